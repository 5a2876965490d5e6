' Shows help pages from the Help folder beside the executable. The list box lists that folder's
' files, Welcome.rtf opens first, and picking an entry loads that file into the rich text box. The
' menu items open an Email window or a product web page.
Imports System.IO
Public Class Help

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Sub Help_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' A missing Help folder or Welcome.rtf is ignored, leaving the list or the text box empty.
        On Error Resume Next
        FileListBox1.Path = Application.StartupPath & "\Help"
        RichTextBox1.LoadFile(Application.StartupPath & "\Help\Welcome.rtf")
    End Sub

    Private Sub FileListBox1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles FileListBox1.SelectedIndexChanged
        Dim index As Integer
        index = FileListBox1.SelectedIndex
        If index >= 0 Then
            ' LoadFile with only a path expects RTF content, so every file listed here must be
            ' RTF.
            RichTextBox1.LoadFile(Application.StartupPath & "\Help\" & FileListBox1.Items(index))
        End If
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem3.Click
        Dim em As New Email
        em.Show()

    End Sub

    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem4.Click
        System.Diagnostics.Process.Start("http://www.vendor.example/Products.html")

    End Sub
End Class
