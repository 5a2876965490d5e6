''' <summary>
''' Tools > View Log Files: the files in the Inventory Logs folder, and the text of the one picked.
''' </summary>
Public Class View_Logs
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' FileListBox1 shows only names matching its Pattern, so both ErrorLog.txt and the daily
    ''' InventoryLog files are listed.
    ''' </summary>
    Friend WithEvents FileListBox1 As New Microsoft.VisualBasic.Compatibility.VB6.FileListBox
    Friend WithEvents TextBox1 As New TextBox

    Public Sub New()
        MyBase.New()
        TextBox1.Dock = DockStyle.Fill
        TextBox1.Multiline = True
        TextBox1.ReadOnly = True
        TextBox1.ScrollBars = ScrollBars.Both
        FileListBox1.Dock = DockStyle.Left
        FileListBox1.Width = 200
        FileListBox1.Pattern = "*.txt"
        ' TextBox1 is added first, so it is docked last and fills the space the left-docked list
        ' leaves.
        Controls.Add(TextBox1)
        Controls.Add(FileListBox1)
        ClientSize = New Size(760, 440)
        Text = "View Log Files"
    End Sub

    Private Sub View_Logs_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        FileListBox1.Path = Application.StartupPath & "\Inventory Logs"
    End Sub

    Private Sub FileListBox1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles FileListBox1.SelectedIndexChanged
        ' SelectedItem holds only the file name, so the folder Path and a backslash are joined in
        ' front of it.
        TextBox1.Text = IO.File.ReadAllText(FileListBox1.Path & "\" & FileListBox1.SelectedItem)
    End Sub
End Class
