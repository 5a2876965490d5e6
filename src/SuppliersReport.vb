''' <summary>
''' The Suppliers report: its rows come from the Suppliers table of Data.mdb.
''' </summary>
Public Class SuppliersReport
    Inherits CrystalDecisions.CrystalReports.Engine.ReportDocument

    Public Sub New()
        MyBase.New()
        Dim ds As New DataSet
        Dim adapter As New OleDb.OleDbDataAdapter("SELECT * FROM Suppliers ORDER BY SupplierName", "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "\Data.mdb;")
        adapter.Fill(ds, "Suppliers")
        SetDataSource(ds)
    End Sub
End Class
