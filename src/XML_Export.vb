' Exports rows of the Inventory table in Data.mdb, found in the application's startup folder, to
' an XML file in a folder the user picks. There are three ways to choose the rows: a single date,
' a date range, or all rows. The single-date and all-rows buttons set Select1 and m_SelectParams
' and then call ExportData. The range button builds its own query and repeats the same export
' steps inline. After a successful write, log appends a line to a daily log; on failure the
' exception is shown and appended to ErrorLog.txt.
Imports System.Data.OleDb
Imports System.IO
Imports System.Data.odbc

Partial Public Class XML_Export

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

    ''' <summary>
    ''' Shared by log and both error handlers; each of them opens it, writes and closes it again.
    ''' </summary>
    Private w As System.IO.StreamWriter
    Private r As System.IO.StreamReader

    Public PCUser As String
    Private DateM1 As String
    Public Select1 As String
    Private m_DataSet As DataSet
    ''' <summary>
    ''' Values bound to the ? placeholders of Select1. OleDb matches parameters by position, not
    ''' name, so the list order must follow the placeholder order.
    ''' </summary>
    Private m_SelectParams As New List(Of String)

    Private Sub XML_Export_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Defaults are yesterday for the single date and range start, and today for the range end.
        ' If today is the 15th, the range is the 14th through the 15th.
        tbDate.Text = Format(Now().AddDays(-1), "MM/dd/yyyy")
        tbStartD.Text = Format(Now().AddDays(-1), "MM/dd/yyyy")
        tbEndD.Text = Format(Now, "MM/dd/yyyy")
        DateM1 = tbDate.Text
        ' If reading the user name fails, PCUser stays empty and log writes a blank name.
        On Error Resume Next
        PCUser = SystemInformation.UserName    'User Name to do reports

    End Sub

    Public Sub ExportData()

        ' Choosing Cancel skips the export, but m_SelectParams is still cleared below.
        If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then

            'Declare the variables. 
            Dim strFolderPath As String = FolderBrowserDialog1.SelectedPath
            Dim XMLtableWriteFilePath As String

            Try
                'Export the DataTable content to the XML file. 
                Dim adapter As New OleDbDataAdapter(Select1, _
                "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & _
                Application.StartupPath & "\Data.mdb;")
                For Each paramValue As String In m_SelectParams
                    adapter.SelectCommand.Parameters.AddWithValue("?", paramValue)
                Next
                'Get the data from database into datatable 
                adapter.TableMappings.Add("Table", "inventoryItem")
                m_DataSet = New DataSet
                adapter.Fill(m_DataSet)
                ' The name is the form caption, a space and today's date with dots. A second
                ' export on the same day to the same folder replaces the earlier file.
                XMLtableWriteFilePath = strFolderPath & "\" & Me.Text & " " & Format(Now, "MM.dd.yyyy") & ".xml"
                m_DataSet.WriteXml(XMLtableWriteFilePath)

                'Message 
                MessageBox.Show("XML File exported sucessfully.", "Exporting done", MessageBoxButtons.OK, MessageBoxIcon.Information)
                log()
            Catch ex As Exception
                MsgBox(" " & ex.ToString, MsgBoxStyle.Exclamation, Me.Text)
                ' The Inventory Logs folder must already exist for this append to succeed.
                w = File.AppendText(Application.StartupPath & "\Inventory Logs\" & "ErrorLog.txt")
                w.WriteLine(ex.ToString & " TimeStamp=" & Format(Now, "MM.dd.yyyy hh:mm:ss:tt"))
                w.WriteLine("End Error")
                w.Close()
            End Try

        Else

        End If
        ' Runs after success, failure and cancel alike, so no values carry into the next query.
        ' Button1 relies on this because it adds no parameters.
        m_SelectParams.Clear()
    End Sub

    Public Sub log()
        On Error Resume Next
        ' Writes one log file per day; On Error Resume Next keeps a logging failure from
        ' interrupting the export.
        w = File.AppendText(Application.StartupPath & "\Inventory Logs\" & Format(Now, "MM.dd.yyyy") & " InventoryLog.txt")
        w.WriteLine("XML File exported sucessfully By " & PCUser & ": " & " TimeStamp=" & Format(Now, "hh:mm:ss:tt"))
        w.Close()
    End Sub

    Private Sub btnOpenReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpenReport.Click
        DateM1 = tbDate.Text
        ' DateStamp is compared with the date text as typed, in MM/dd/yyyy form.
        Select1 = "select * from Inventory WHERE DateStamp=? ORDER BY ItemNumber"
        ' Clearing first leaves exactly one value for the one placeholder.
        m_SelectParams.Clear()
        m_SelectParams.Add(DateM1)
        ExportData()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        ' When checked, only Button1 (export all rows) is usable and the date inputs and date
        ' buttons are disabled; unchecking reverses this.
        If CheckBox1.Checked = True Then
            tbDate.Enabled = False
            tbStartD.Enabled = False
            tbEndD.Enabled = False
            btnExportB.Enabled = False
            btnOpenReport.Enabled = False
            Button1.Enabled = True
        ElseIf CheckBox1.Checked = False Then
            tbDate.Enabled = True
            tbStartD.Enabled = True
            tbEndD.Enabled = True
            btnExportB.Enabled = True
            btnOpenReport.Enabled = True
            Button1.Enabled = False
        End If
    End Sub

    Private Sub btnExportB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExportB.Click

        ' This local variable hides the Select1 field, so the range export leaves the field
        ' unchanged.
        Dim Select1 As String = "SELECT * FROM Inventory WHERE DateStamp BETWEEN ? and ? ORDER BY ItemNumber"

        If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then

            'Declare the variables. 
            Dim strFolderPath As String = FolderBrowserDialog1.SelectedPath
            Dim XMLtableWriteFilePath As String

            Try
                'Export the DataTable content to the XML file. 
                Dim adapter As New OleDbDataAdapter(Select1, _
                "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & _
                Application.StartupPath & "\Data.mdb;")
                ' The start value is added before the end value to match the order of BETWEEN ?
                ' and ?, which includes both ends.
                adapter.SelectCommand.Parameters.AddWithValue("?", tbStartD.Text)
                adapter.SelectCommand.Parameters.AddWithValue("?", tbEndD.Text)
                'Get the data from database into datatable 
                adapter.TableMappings.Add("Table", "inventoryItem")
                m_DataSet = New DataSet
                adapter.Fill(m_DataSet)
                XMLtableWriteFilePath = strFolderPath & "\" & Me.Text & " " & Format(Now, "MM.dd.yyyy") & ".xml"
                m_DataSet.WriteXml(XMLtableWriteFilePath)

                'Message 
                MessageBox.Show("XML File exported sucessfully.", "Exporting done", MessageBoxButtons.OK, MessageBoxIcon.Information)
                log()
            Catch ex As Exception
                MsgBox(" " & ex.ToString, MsgBoxStyle.Exclamation, Me.Text)
                w = File.AppendText(Application.StartupPath & "\Inventory Logs\" & "ErrorLog.txt")
                w.WriteLine(ex.ToString & " TimeStamp=" & Format(Now, "MM.dd.yyyy hh:mm:ss:tt"))
                w.WriteLine("End Error")
                w.Close()
            End Try

        Else

        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Has no placeholders, so it needs m_SelectParams to be empty, which ExportData ensures.
        Select1 = "select * from Inventory ORDER BY ItemNumber"
        ExportData()
    End Sub

    Private Sub question_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles question.Click
        MessageBox.Show("select the date you want to export. Export Date Format=MM/dd/yyyy.", "Sample Store stock", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Private Sub Label5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label5.Click
        MessageBox.Show("select the date range you want to export. Export Date Format=MM/dd/yyyy.", "Sample Store stock", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub
End Class
