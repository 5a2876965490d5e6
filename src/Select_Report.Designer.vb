Partial Class Select_Report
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
    Friend WithEvents tbDate As System.Windows.Forms.TextBox

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents question1 As System.Windows.Forms.Label
    Friend WithEvents btnOpenReport As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Select_Report))
        Me.tbDate = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.btnOpenReport = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.question1 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'tbDate
        '
        Me.tbDate.Location = New System.Drawing.Point(104, 8)
        Me.tbDate.Name = "tbDate"
        Me.tbDate.TabIndex = 2
        Me.tbDate.Text = ""
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(16, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(80, 23)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Report Date"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnOpenReport
        '
        Me.btnOpenReport.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnOpenReport.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOpenReport.Location = New System.Drawing.Point(24, 40)
        Me.btnOpenReport.Name = "btnOpenReport"
        Me.btnOpenReport.Size = New System.Drawing.Size(80, 23)
        Me.btnOpenReport.TabIndex = 1
        Me.btnOpenReport.Text = "Open Report"
        '
        'btnClose
        '
        Me.btnClose.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnClose.Location = New System.Drawing.Point(128, 40)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(80, 23)
        Me.btnClose.TabIndex = 3
        Me.btnClose.Text = "Close"
        '
        'question1
        '
        Me.question1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.question1.Image = CType(resources.GetObject("question1.Image"), System.Drawing.Image)
        Me.question1.Location = New System.Drawing.Point(208, 8)
        Me.question1.Name = "question1"
        Me.question1.Size = New System.Drawing.Size(24, 23)
        Me.question1.TabIndex = 38
        Me.question1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Select_Report
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(234, 72)
        Me.Controls.Add(Me.question1)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnOpenReport)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.tbDate)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Select_Report"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Select Report Date"
        Me.ResumeLayout(False)

    End Sub

End Class
