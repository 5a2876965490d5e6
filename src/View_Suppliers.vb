''' <summary>
''' Tools > View Suppliers: every Suppliers row in the grid, with the row count.
''' </summary>
Public Class View_Suppliers
    Inherits View_Inventory

    Public Sub New()
        MyBase.New()
        Text = "View Suppliers"
    End Sub

    Protected Overrides Sub LoadRows()
        FillDataGrid("SELECT * FROM Suppliers ORDER BY SupplierName")
    End Sub
End Class
