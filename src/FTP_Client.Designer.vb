Partial Class FTP_Client
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents btnUpload As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents tbFTPServer As System.Windows.Forms.TextBox
    Friend WithEvents tbUserN As System.Windows.Forms.TextBox
    Friend WithEvents tbPassW As System.Windows.Forms.TextBox
    Friend WithEvents tbRemote As System.Windows.Forms.TextBox
    Friend WithEvents tbLocalF As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents tbPort As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents question1 As System.Windows.Forms.Label
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents btnExit As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents btnAddF As System.Windows.Forms.MenuItem
    Friend WithEvents btnDeleteF As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents btnDelFolder As System.Windows.Forms.MenuItem
    Friend WithEvents btnRenam As System.Windows.Forms.MenuItem
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(FTP_Client))
        Me.btnUpload = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.tbFTPServer = New System.Windows.Forms.TextBox
        Me.tbUserN = New System.Windows.Forms.TextBox
        Me.tbPassW = New System.Windows.Forms.TextBox
        Me.tbRemote = New System.Windows.Forms.TextBox
        Me.tbLocalF = New System.Windows.Forms.TextBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.tbPort = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.question1 = New System.Windows.Forms.Label
        Me.MainMenu1 = New System.Windows.Forms.MainMenu
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.btnExit = New System.Windows.Forms.MenuItem
        Me.MenuItem3 = New System.Windows.Forms.MenuItem
        Me.btnAddF = New System.Windows.Forms.MenuItem
        Me.btnDelFolder = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.btnDeleteF = New System.Windows.Forms.MenuItem
        Me.btnRenam = New System.Windows.Forms.MenuItem
        Me.SuspendLayout()
        '
        'btnUpload
        '
        Me.btnUpload.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnUpload.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnUpload.Location = New System.Drawing.Point(72, 136)
        Me.btnUpload.Name = "btnUpload"
        Me.btnUpload.TabIndex = 0
        Me.btnUpload.Text = "Upload"
        '
        'btnClose
        '
        Me.btnClose.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnClose.Location = New System.Drawing.Point(200, 136)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.TabIndex = 1
        Me.btnClose.Text = "Close"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(0, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(72, 23)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "FTP Server"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(0, 32)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(72, 23)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "User Name"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(0, 56)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(72, 23)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Password"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(0, 80)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(72, 23)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "Remote DIR."
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(0, 104)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(72, 23)
        Me.Label5.TabIndex = 6
        Me.Label5.Text = "Upload File"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbFTPServer
        '
        Me.tbFTPServer.Location = New System.Drawing.Point(72, 8)
        Me.tbFTPServer.Name = "tbFTPServer"
        Me.tbFTPServer.Size = New System.Drawing.Size(216, 20)
        Me.tbFTPServer.TabIndex = 7
        Me.tbFTPServer.Text = ""
        '
        'tbUserN
        '
        Me.tbUserN.Location = New System.Drawing.Point(72, 32)
        Me.tbUserN.Name = "tbUserN"
        Me.tbUserN.Size = New System.Drawing.Size(216, 20)
        Me.tbUserN.TabIndex = 8
        Me.tbUserN.Text = ""
        '
        'tbPassW
        '
        Me.tbPassW.Location = New System.Drawing.Point(72, 56)
        Me.tbPassW.Name = "tbPassW"
        Me.tbPassW.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.tbPassW.Size = New System.Drawing.Size(216, 20)
        Me.tbPassW.TabIndex = 9
        Me.tbPassW.Text = ""
        '
        'tbRemote
        '
        Me.tbRemote.Location = New System.Drawing.Point(72, 80)
        Me.tbRemote.Name = "tbRemote"
        Me.tbRemote.Size = New System.Drawing.Size(216, 20)
        Me.tbRemote.TabIndex = 10
        Me.tbRemote.Text = "/"
        '
        'tbLocalF
        '
        Me.tbLocalF.Location = New System.Drawing.Point(72, 104)
        Me.tbLocalF.Name = "tbLocalF"
        Me.tbLocalF.Size = New System.Drawing.Size(256, 20)
        Me.tbLocalF.TabIndex = 11
        Me.tbLocalF.Text = ""
        '
        'Button1
        '
        Me.Button1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button1.Location = New System.Drawing.Point(328, 104)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(22, 20)
        Me.Button1.TabIndex = 12
        Me.Button1.Text = "..."
        '
        'tbPort
        '
        Me.tbPort.Location = New System.Drawing.Point(296, 32)
        Me.tbPort.Name = "tbPort"
        Me.tbPort.Size = New System.Drawing.Size(48, 20)
        Me.tbPort.TabIndex = 13
        Me.tbPort.Text = "21"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(296, 8)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(48, 23)
        Me.Label6.TabIndex = 14
        Me.Label6.Text = "Port"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'question1
        '
        Me.question1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.question1.Image = CType(resources.GetObject("question1.Image"), System.Drawing.Image)
        Me.question1.Location = New System.Drawing.Point(288, 80)
        Me.question1.Name = "question1"
        Me.question1.Size = New System.Drawing.Size(24, 23)
        Me.question1.TabIndex = 38
        Me.question1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem1, Me.MenuItem3})
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 0
        Me.MenuItem1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.btnExit})
        Me.MenuItem1.Text = "File"
        '
        'btnExit
        '
        Me.btnExit.Index = 0
        Me.btnExit.Text = "Exit"
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 1
        Me.MenuItem3.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.btnAddF, Me.btnDelFolder, Me.MenuItem2, Me.btnRenam, Me.btnDeleteF})
        Me.MenuItem3.Text = "Tools"
        '
        'btnAddF
        '
        Me.btnAddF.Index = 0
        Me.btnAddF.Text = "Add new Folder"
        '
        'btnDelFolder
        '
        Me.btnDelFolder.Index = 1
        Me.btnDelFolder.Text = "Delete Folder"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 2
        Me.MenuItem2.Text = "-"
        '
        'btnDeleteF
        '
        Me.btnDeleteF.Index = 4
        Me.btnDeleteF.Text = "Delete File"
        '
        'btnRenam
        '
        Me.btnRenam.Index = 3
        Me.btnRenam.Text = "Renam File"
        '
        'FTP_Client
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(352, 168)
        Me.Controls.Add(Me.question1)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.tbPort)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.tbLocalF)
        Me.Controls.Add(Me.tbRemote)
        Me.Controls.Add(Me.tbPassW)
        Me.Controls.Add(Me.tbUserN)
        Me.Controls.Add(Me.tbFTPServer)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnUpload)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Menu = Me.MainMenu1
        Me.Name = "FTP_Client"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "FTP Client"
        Me.ResumeLayout(False)

    End Sub

End Class
