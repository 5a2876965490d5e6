''' <summary>
''' The inventory report that Select_Report opens: the items stamped on SelectDate (MM/dd/yyyy),
''' or every item when SelectDate is blank.
''' </summary>
Public Class View_Reports
    Inherits View_Inventory

    Public SelectDate As String

    Public Sub New()
        MyBase.New()
        Text = "Inventory Report"
    End Sub

    Protected Overrides Sub LoadRows()
        If SelectDate = "" Then
            MyBase.LoadRows()
        Else
            FillDataGrid("SELECT * FROM Inventory WHERE DateStamp = ? ORDER BY ItemNumber", SelectDate)
        End If
    End Sub
End Class
