''' <summary>
''' Lists the Categorys table from Data.mdb, next to the executable, in a grid and allows printing
''' only with a matching key file. On load the form sets the query, fills a DataSet through a Jet
''' OLE DB adapter and binds its first table to the grid with a row-count caption. It then checks
''' the key, and a missing file or wrong first line disables Print.
''' </summary>
Public Class View_Categorys
    Inherits System.Windows.Forms.Form

    Public Select1 As String

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private fso As New Scripting.FileSystemObject
    Dim conn As OleDb.OleDbConnection
    Dim connectionString As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "\Data.mdb;"
    Dim sql As String = String.Empty
    Private ds As DataSet
    Private Sub View_Categorys_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Select1 is public and FillDataGrid reads it, so it must be set before the fill runs.
        Select1 = "SELECT * FROM Categorys ORDER BY Category"

        FillDataGrid()

        ' FillDataGrid catches its own errors, so the key check still runs after a failed fill.
        LoadKey()

    End Sub
    Private Sub FillDataGrid()
        Try
            Dim count As Integer
            sql = Select1
            conn = New OleDb.OleDbConnection(connectionString)
            Dim adapter As New OleDb.OleDbDataAdapter(sql, conn)
            ds = New DataSet("Categorys")
            adapter.Fill(ds, "Categorys")
            DataGrid1.DataSource = ds.Tables(0).DefaultView
            DataGrid1.HeaderFont = New Font("Verdana", 8.0F)
            ' The count comes from the grid's binding manager over the bound view, so 12
            ' categories gives "Row Count = 12".
            count = DataGrid1.BindingContext.Item(DataGrid1.DataSource, DataGrid1.DataMember).Count()
            DataGrid1.CaptionText = "Row Count = " & count
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub MenuItem_File_Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem_File_Exit.Click
        Me.Close()
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click

        Dim TheForm As New Print_Report
        Dim Report As New CategorysReport
        TheForm.CrystalReportViewer1.ReportSource = Report

        TheForm.Text = "Print Categorys"
        TheForm.Show()
    End Sub

    Public Sub LoadKey()
        If fso.FileExists(Application.StartupPath & "\Data64.dat") = True Then
            ' Only the first line is compared, and a read error leaves decode unset, so it fails
            ' the comparison.
            On Error Resume Next
            Dim decode As String
            Dim decoding As IO.StreamReader
            decoding = New IO.StreamReader(Application.StartupPath & "\Data64.dat")
            decode = decoding.ReadLine
            decoding.Close()
            If decode = "XXXXX-XXXXX-XXXXX-XXXXX-XXXXXX" Then
                Exit Sub
            Else
                MsgBox("Invalid Key Code")
                SetTry()
            End If
        Else
            SetTry()
        End If
    End Sub

    Public Sub SetTry()
        ' Disabling Print is the only restriction, and the grid stays usable.
        btnPrint.Enabled = False
    End Sub
End Class
