''' <summary>
''' Help > About: the program's name and version.
''' </summary>
Public Class AboutBox1
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label1 As New Label
    Friend WithEvents OKButton As New Button

    Public Sub New()
        MyBase.New()
        Label1.Dock = DockStyle.Fill
        Label1.TextAlign = ContentAlignment.MiddleCenter
        ' Name and version come from the assembly at run time, one per line, so the dialog needs
        ' no edit when the version changes.
        Label1.Text = Application.ProductName & vbCrLf & "Version " & Application.ProductVersion
        OKButton.Dock = DockStyle.Bottom
        OKButton.Text = "OK"
        ' OKButton, added last, is docked first, so it takes the bottom strip and Label1 fills the
        ' rest.
        Controls.Add(Label1)
        Controls.Add(OKButton)
        FormBorderStyle = FormBorderStyle.FixedDialog
        MaximizeBox = False
        ClientSize = New Size(300, 140)
        StartPosition = FormStartPosition.CenterParent
        Text = "About " & Application.ProductName
    End Sub

    Private Sub OKButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OKButton.Click
        Me.Close()
    End Sub
End Class
