''' <summary>
''' The Categorys report: its rows come from the Categorys table of Data.mdb.
''' </summary>
Public Class CategorysReport
    Inherits CrystalDecisions.CrystalReports.Engine.ReportDocument

    Public Sub New()
        MyBase.New()
        Dim ds As New DataSet
        Dim adapter As New OleDb.OleDbDataAdapter("SELECT * FROM Categorys ORDER BY Category", "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "\Data.mdb;")
        adapter.Fill(ds, "Categorys")
        SetDataSource(ds)
    End Sub
End Class
