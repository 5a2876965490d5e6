' Stand-in for the Crystal Reports renderer: a report document holds the rows given to it with
' SetDataSource, and the viewer shows the rows of the report put into ReportSource in a grid.
Namespace Global.CrystalDecisions.CrystalReports.Engine

    Public Class ReportDocument
        Friend Rows As DataTable

        Public Sub SetDataSource(ByVal dataSet As DataSet)
            Rows = dataSet.Tables(0)
        End Sub
    End Class

End Namespace

Namespace Global.CrystalDecisions.Windows.Forms

    Public Class CrystalReportViewer
        Inherits UserControl

        Private ReadOnly grid As New DataGrid()
        Private source As Object

        Public Sub New()
            grid.Dock = DockStyle.Fill
            Controls.Add(grid)
        End Sub

        Public Property ReportSource As Object
            Get
                Return source
            End Get
            Set(ByVal value As Object)
                source = value
                Dim report As CrystalReports.Engine.ReportDocument = TryCast(value, CrystalReports.Engine.ReportDocument)
                grid.DataSource = If(report Is Nothing, Nothing, report.Rows)
            End Set
        End Property

        Public Property ActiveViewIndex As Integer
        Public Property DisplayGroupTree As Boolean
        Public Property ShowGroupTreeButton As Boolean
        Public Property ShowPrintButton As Boolean = True
        Public Property ShowTextSearchButton As Boolean = True
        Public Property ShowZoomButton As Boolean = True
        Public Property ShowExportButton As Boolean = True
    End Class

End Namespace
