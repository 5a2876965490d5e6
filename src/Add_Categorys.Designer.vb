Partial Public Class Add_Categorys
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
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents tbdate As System.Windows.Forms.TextBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents tbCategory As System.Windows.Forms.TextBox
    Friend WithEvents btnAddNew As System.Windows.Forms.Button
    Friend WithEvents EditCategory As System.Windows.Forms.ComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents btnUpdate As System.Windows.Forms.Button
    Friend WithEvents tbdelete As System.Windows.Forms.Button
    Friend WithEvents tbIDNum As System.Windows.Forms.TextBox
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.Label16 = New System.Windows.Forms.Label
        Me.tbCategory = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.tbdate = New System.Windows.Forms.TextBox
        Me.btnAddNew = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.EditCategory = New System.Windows.Forms.ComboBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.btnUpdate = New System.Windows.Forms.Button
        Me.tbdelete = New System.Windows.Forms.Button
        Me.tbIDNum = New System.Windows.Forms.TextBox
        Me.SuspendLayout()
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(16, 32)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(88, 23)
        Me.Label16.TabIndex = 37
        Me.Label16.Text = "Category Name"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbCategory
        '
        Me.tbCategory.Location = New System.Drawing.Point(104, 32)
        Me.tbCategory.MaxLength = 50
        Me.tbCategory.Name = "tbCategory"
        Me.tbCategory.Size = New System.Drawing.Size(168, 20)
        Me.tbCategory.TabIndex = 2
        Me.tbCategory.Text = ""
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(16, 56)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(88, 23)
        Me.Label1.TabIndex = 35
        Me.Label1.Text = "Date"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbdate
        '
        Me.tbdate.Location = New System.Drawing.Point(104, 56)
        Me.tbdate.Name = "tbdate"
        Me.tbdate.Size = New System.Drawing.Size(112, 20)
        Me.tbdate.TabIndex = 3
        Me.tbdate.Text = ""
        '
        'btnAddNew
        '
        Me.btnAddNew.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAddNew.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnAddNew.Location = New System.Drawing.Point(8, 88)
        Me.btnAddNew.Name = "btnAddNew"
        Me.btnAddNew.TabIndex = 4
        Me.btnAddNew.Text = "Add New"
        '
        'Button2
        '
        Me.Button2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Button2.Location = New System.Drawing.Point(248, 88)
        Me.Button2.Name = "Button2"
        Me.Button2.TabIndex = 7
        Me.Button2.Text = "Close"
        '
        'EditCategory
        '
        Me.EditCategory.Location = New System.Drawing.Point(104, 8)
        Me.EditCategory.Name = "EditCategory"
        Me.EditCategory.Size = New System.Drawing.Size(168, 21)
        Me.EditCategory.TabIndex = 1
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(16, 8)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(88, 23)
        Me.Label11.TabIndex = 41
        Me.Label11.Text = "Edit Category"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnUpdate
        '
        Me.btnUpdate.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnUpdate.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnUpdate.Location = New System.Drawing.Point(88, 88)
        Me.btnUpdate.Name = "btnUpdate"
        Me.btnUpdate.TabIndex = 5
        Me.btnUpdate.Text = "UpdateItem"
        '
        'tbdelete
        '
        Me.tbdelete.Cursor = System.Windows.Forms.Cursors.Hand
        Me.tbdelete.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.tbdelete.Location = New System.Drawing.Point(168, 88)
        Me.tbdelete.Name = "tbdelete"
        Me.tbdelete.TabIndex = 6
        Me.tbdelete.Text = "Delete"
        '
        'tbIDNum
        '
        Me.tbIDNum.Location = New System.Drawing.Point(336, 32)
        Me.tbIDNum.Name = "tbIDNum"
        Me.tbIDNum.Size = New System.Drawing.Size(40, 20)
        Me.tbIDNum.TabIndex = 42
        Me.tbIDNum.Text = ""
        '
        'Add_Categorys
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(330, 120)
        Me.Controls.Add(Me.tbIDNum)
        Me.Controls.Add(Me.tbdelete)
        Me.Controls.Add(Me.btnUpdate)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.EditCategory)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.btnAddNew)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.tbCategory)
        Me.Controls.Add(Me.tbdate)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.Name = "Add_Categorys"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Add Categorys"
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
