''' <summary>
''' On load, hides the report viewer's print, text search, zoom and export buttons unless the first
''' line of Data64.dat beside the executable matches a fixed key string. A missing file leads
''' straight to hiding them, and a wrong key also shows a message first.
''' </summary>
Public Class Print_Report

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Dim fso As New Scripting.FileSystemObject

    Private Sub Print_Report_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadKey()
    End Sub

    Sub LoadKey()
        If fso.FileExists(Application.StartupPath & "\Data64.dat") Then
            ' Read errors are ignored, which leaves strdata as Nothing; that fails the comparison
            ' and ends in SetTry.
            On Error Resume Next
            Dim strdata As String
            Dim ReadFile As New System.IO.StreamReader(Application.StartupPath & "\Data64.dat")
            strdata = ReadFile.ReadLine
            ReadFile.Close()
            If strdata = "92kfx-rzpyg-zkhwm-d3uvm-gx2dce" Then
                Exit Sub
            Else
                MsgBox("Invalid Key Code")
                SetTry()
            End If

        Else
            SetTry()
        End If
    End Sub

    Sub SetTry()
        CrystalReportViewer1.ShowPrintButton = False
        CrystalReportViewer1.ShowTextSearchButton = False
        CrystalReportViewer1.ShowZoomButton = False
        CrystalReportViewer1.ShowExportButton = False
    End Sub
End Class
