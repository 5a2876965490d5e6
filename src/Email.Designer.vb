Partial Public Class Email
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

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
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents tbBody As System.Windows.Forms.RichTextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents tbAttachments As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents btnSend As System.Windows.Forms.Button
    Friend WithEvents tbSubject As System.Windows.Forms.TextBox
    Friend WithEvents tbFromName As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents btnSaveAs As System.Windows.Forms.MenuItem
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents btnUndo As System.Windows.Forms.MenuItem
    Friend WithEvents btnRedo As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
    Friend WithEvents btnCut As System.Windows.Forms.MenuItem
    Friend WithEvents btnCopy As System.Windows.Forms.MenuItem
    Friend WithEvents btnPast As System.Windows.Forms.MenuItem
    Friend WithEvents btnDelete As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem5 As System.Windows.Forms.MenuItem
    Friend WithEvents btnSelectAll As System.Windows.Forms.MenuItem
    Friend WithEvents btnOpen As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem7 As System.Windows.Forms.MenuItem
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label
        Me.tbBody = New System.Windows.Forms.RichTextBox
        Me.tbAttachments = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Button1 = New System.Windows.Forms.Button
        Me.btnSend = New System.Windows.Forms.Button
        Me.tbSubject = New System.Windows.Forms.TextBox
        Me.tbFromName = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.btnClose = New System.Windows.Forms.Button
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel
        Me.MainMenu1 = New System.Windows.Forms.MainMenu
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.btnOpen = New System.Windows.Forms.MenuItem
        Me.btnSaveAs = New System.Windows.Forms.MenuItem
        Me.MenuItem7 = New System.Windows.Forms.MenuItem
        Me.MenuItem3 = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.btnUndo = New System.Windows.Forms.MenuItem
        Me.btnRedo = New System.Windows.Forms.MenuItem
        Me.MenuItem4 = New System.Windows.Forms.MenuItem
        Me.btnCut = New System.Windows.Forms.MenuItem
        Me.btnCopy = New System.Windows.Forms.MenuItem
        Me.btnPast = New System.Windows.Forms.MenuItem
        Me.btnDelete = New System.Windows.Forms.MenuItem
        Me.MenuItem5 = New System.Windows.Forms.MenuItem
        Me.btnSelectAll = New System.Windows.Forms.MenuItem
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 32)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(64, 23)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Subject"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbBody
        '
        Me.tbBody.Location = New System.Drawing.Point(8, 56)
        Me.tbBody.Name = "tbBody"
        Me.tbBody.Size = New System.Drawing.Size(440, 200)
        Me.tbBody.TabIndex = 3
        Me.tbBody.Text = ""
        '
        'tbAttachments
        '
        Me.tbAttachments.Location = New System.Drawing.Point(80, 264)
        Me.tbAttachments.Name = "tbAttachments"
        Me.tbAttachments.Size = New System.Drawing.Size(336, 20)
        Me.tbAttachments.TabIndex = 4
        Me.tbAttachments.Text = ""
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(8, 264)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(72, 23)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Attachments"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Button1
        '
        Me.Button1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Button1.Location = New System.Drawing.Point(416, 264)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(22, 20)
        Me.Button1.TabIndex = 5
        Me.Button1.Text = "..."
        '
        'btnSend
        '
        Me.btnSend.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSend.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSend.Location = New System.Drawing.Point(16, 296)
        Me.btnSend.Name = "btnSend"
        Me.btnSend.TabIndex = 6
        Me.btnSend.Text = "Send"
        '
        'tbSubject
        '
        Me.tbSubject.Location = New System.Drawing.Point(72, 32)
        Me.tbSubject.Name = "tbSubject"
        Me.tbSubject.Size = New System.Drawing.Size(192, 20)
        Me.tbSubject.TabIndex = 2
        Me.tbSubject.Text = ""
        '
        'tbFromName
        '
        Me.tbFromName.Location = New System.Drawing.Point(72, 8)
        Me.tbFromName.Name = "tbFromName"
        Me.tbFromName.Size = New System.Drawing.Size(192, 20)
        Me.tbFromName.TabIndex = 1
        Me.tbFromName.Text = ""
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(8, 8)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(64, 23)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "From Email"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(272, 8)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(176, 40)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "We welcome all of your comments and suggestions."
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnClose
        '
        Me.btnClose.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnClose.Location = New System.Drawing.Point(112, 296)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.TabIndex = 7
        Me.btnClose.Text = "Close"
        '
        'LinkLabel1
        '
        Me.LinkLabel1.Location = New System.Drawing.Point(200, 296)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(248, 23)
        Me.LinkLabel1.TabIndex = 8
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "Developer Contact Page"
        Me.LinkLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem1, Me.MenuItem2})
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 0
        Me.MenuItem1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.btnOpen, Me.btnSaveAs, Me.MenuItem7, Me.MenuItem3})
        Me.MenuItem1.Text = "File"
        '
        'btnOpen
        '
        Me.btnOpen.Index = 0
        Me.btnOpen.Text = "Open"
        '
        'btnSaveAs
        '
        Me.btnSaveAs.Index = 1
        Me.btnSaveAs.Text = "Save As"
        '
        'MenuItem7
        '
        Me.MenuItem7.Index = 2
        Me.MenuItem7.Text = "-"
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 3
        Me.MenuItem3.Text = "Exit"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 1
        Me.MenuItem2.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.btnUndo, Me.btnRedo, Me.MenuItem4, Me.btnCut, Me.btnCopy, Me.btnPast, Me.btnDelete, Me.MenuItem5, Me.btnSelectAll})
        Me.MenuItem2.Text = "Edit"
        '
        'btnUndo
        '
        Me.btnUndo.Index = 0
        Me.btnUndo.Text = "Undo"
        '
        'btnRedo
        '
        Me.btnRedo.Index = 1
        Me.btnRedo.Text = "Redo"
        '
        'MenuItem4
        '
        Me.MenuItem4.Index = 2
        Me.MenuItem4.Text = "-"
        '
        'btnCut
        '
        Me.btnCut.Index = 3
        Me.btnCut.Text = "Cut"
        '
        'btnCopy
        '
        Me.btnCopy.Index = 4
        Me.btnCopy.Text = "Copy"
        '
        'btnPast
        '
        Me.btnPast.Index = 5
        Me.btnPast.Text = "Past"
        '
        'btnDelete
        '
        Me.btnDelete.Index = 6
        Me.btnDelete.Text = "Delete"
        '
        'MenuItem5
        '
        Me.MenuItem5.Index = 7
        Me.MenuItem5.Text = "-"
        '
        'btnSelectAll
        '
        Me.btnSelectAll.Index = 8
        Me.btnSelectAll.Text = "Select All"
        '
        'Email
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(456, 326)
        Me.Controls.Add(Me.LinkLabel1)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.tbFromName)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.tbSubject)
        Me.Controls.Add(Me.btnSend)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.tbAttachments)
        Me.Controls.Add(Me.tbBody)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Menu = Me.MainMenu1
        Me.Name = "Email"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Email Client"
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
