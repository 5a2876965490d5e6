Partial Class Add_Suppliers
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents tbdelete As System.Windows.Forms.Button
    Friend WithEvents btnUpdate As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents btnAddNew As System.Windows.Forms.Button
    Friend WithEvents tbCountry As System.Windows.Forms.TextBox
    Friend WithEvents tbState As System.Windows.Forms.TextBox
    Friend WithEvents tbPhone As System.Windows.Forms.TextBox
    Friend WithEvents tbCity As System.Windows.Forms.TextBox
    Friend WithEvents tbFax As System.Windows.Forms.TextBox
    Friend WithEvents tbEmail As System.Windows.Forms.TextBox
    Friend WithEvents tbPayment As System.Windows.Forms.TextBox
    Friend WithEvents tbNotes As System.Windows.Forms.TextBox
    Friend WithEvents tbAddress As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents EditSupplier As System.Windows.Forms.ComboBox
    Friend WithEvents tbContactTitle As System.Windows.Forms.TextBox
    Friend WithEvents tbPostal As System.Windows.Forms.TextBox
    Friend WithEvents tbContact As System.Windows.Forms.TextBox
    Friend WithEvents tbSupplier As System.Windows.Forms.TextBox
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents tbIDNum1 As System.Windows.Forms.TextBox

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.tbCountry = New System.Windows.Forms.TextBox
        Me.tbState = New System.Windows.Forms.TextBox
        Me.tbPhone = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.tbCity = New System.Windows.Forms.TextBox
        Me.tbContactTitle = New System.Windows.Forms.TextBox
        Me.tbContact = New System.Windows.Forms.TextBox
        Me.tbSupplier = New System.Windows.Forms.TextBox
        Me.tbPostal = New System.Windows.Forms.TextBox
        Me.tbFax = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.tbEmail = New System.Windows.Forms.TextBox
        Me.tbPayment = New System.Windows.Forms.TextBox
        Me.tbNotes = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.tbAddress = New System.Windows.Forms.TextBox
        Me.tbdelete = New System.Windows.Forms.Button
        Me.btnUpdate = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.btnAddNew = New System.Windows.Forms.Button
        Me.Label11 = New System.Windows.Forms.Label
        Me.EditSupplier = New System.Windows.Forms.ComboBox
        Me.btnPrint = New System.Windows.Forms.Button
        Me.tbIDNum1 = New System.Windows.Forms.TextBox
        Me.SuspendLayout()
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(8, 192)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(88, 23)
        Me.Label14.TabIndex = 53
        Me.Label14.Text = "Country"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(8, 168)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(88, 23)
        Me.Label15.TabIndex = 52
        Me.Label15.Text = "StateOrProvince"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(8, 216)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(88, 23)
        Me.Label16.TabIndex = 51
        Me.Label16.Text = "Phone Number"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbCountry
        '
        Me.tbCountry.Location = New System.Drawing.Point(96, 192)
        Me.tbCountry.MaxLength = 50
        Me.tbCountry.Name = "tbCountry"
        Me.tbCountry.Size = New System.Drawing.Size(40, 20)
        Me.tbCountry.TabIndex = 9
        Me.tbCountry.Text = ""
        '
        'tbState
        '
        Me.tbState.Location = New System.Drawing.Point(96, 168)
        Me.tbState.MaxLength = 50
        Me.tbState.Name = "tbState"
        Me.tbState.Size = New System.Drawing.Size(40, 20)
        Me.tbState.TabIndex = 8
        Me.tbState.Text = ""
        '
        'tbPhone
        '
        Me.tbPhone.Location = New System.Drawing.Point(96, 216)
        Me.tbPhone.MaxLength = 50
        Me.tbPhone.Name = "tbPhone"
        Me.tbPhone.Size = New System.Drawing.Size(112, 20)
        Me.tbPhone.TabIndex = 10
        Me.tbPhone.Text = ""
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(8, 120)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(88, 23)
        Me.Label10.TabIndex = 47
        Me.Label10.Text = "City"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(8, 72)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(88, 23)
        Me.Label9.TabIndex = 46
        Me.Label9.Text = "Contact Title"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(8, 48)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(88, 23)
        Me.Label8.TabIndex = 45
        Me.Label8.Text = "Contact Name"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(8, 24)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(88, 23)
        Me.Label7.TabIndex = 44
        Me.Label7.Text = "Supplier Name"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(8, 144)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(88, 23)
        Me.Label3.TabIndex = 43
        Me.Label3.Text = "Postal Code"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 240)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(88, 23)
        Me.Label1.TabIndex = 42
        Me.Label1.Text = "Fax Number"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbCity
        '
        Me.tbCity.Location = New System.Drawing.Point(96, 120)
        Me.tbCity.MaxLength = 50
        Me.tbCity.Name = "tbCity"
        Me.tbCity.Size = New System.Drawing.Size(112, 20)
        Me.tbCity.TabIndex = 6
        Me.tbCity.Text = ""
        '
        'tbContactTitle
        '
        Me.tbContactTitle.Location = New System.Drawing.Point(96, 72)
        Me.tbContactTitle.MaxLength = 50
        Me.tbContactTitle.Name = "tbContactTitle"
        Me.tbContactTitle.Size = New System.Drawing.Size(224, 20)
        Me.tbContactTitle.TabIndex = 4
        Me.tbContactTitle.Text = ""
        '
        'tbContact
        '
        Me.tbContact.Location = New System.Drawing.Point(96, 48)
        Me.tbContact.MaxLength = 50
        Me.tbContact.Name = "tbContact"
        Me.tbContact.Size = New System.Drawing.Size(224, 20)
        Me.tbContact.TabIndex = 3
        Me.tbContact.Text = ""
        '
        'tbSupplier
        '
        Me.tbSupplier.Location = New System.Drawing.Point(96, 24)
        Me.tbSupplier.MaxLength = 50
        Me.tbSupplier.Name = "tbSupplier"
        Me.tbSupplier.Size = New System.Drawing.Size(224, 20)
        Me.tbSupplier.TabIndex = 2
        Me.tbSupplier.Text = ""
        '
        'tbPostal
        '
        Me.tbPostal.Location = New System.Drawing.Point(96, 144)
        Me.tbPostal.MaxLength = 50
        Me.tbPostal.Name = "tbPostal"
        Me.tbPostal.Size = New System.Drawing.Size(40, 20)
        Me.tbPostal.TabIndex = 7
        Me.tbPostal.Text = ""
        '
        'tbFax
        '
        Me.tbFax.Location = New System.Drawing.Point(96, 240)
        Me.tbFax.MaxLength = 50
        Me.tbFax.Name = "tbFax"
        Me.tbFax.Size = New System.Drawing.Size(112, 20)
        Me.tbFax.TabIndex = 11
        Me.tbFax.Text = ""
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(8, 288)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(88, 23)
        Me.Label2.TabIndex = 61
        Me.Label2.Text = "Email Address"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(8, 264)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(88, 23)
        Me.Label4.TabIndex = 60
        Me.Label4.Text = "Payment Terms"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(8, 312)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(88, 23)
        Me.Label5.TabIndex = 59
        Me.Label5.Text = "Notes"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbEmail
        '
        Me.tbEmail.Location = New System.Drawing.Point(96, 288)
        Me.tbEmail.MaxLength = 50
        Me.tbEmail.Name = "tbEmail"
        Me.tbEmail.Size = New System.Drawing.Size(168, 20)
        Me.tbEmail.TabIndex = 13
        Me.tbEmail.Text = ""
        '
        'tbPayment
        '
        Me.tbPayment.Location = New System.Drawing.Point(96, 264)
        Me.tbPayment.MaxLength = 50
        Me.tbPayment.Name = "tbPayment"
        Me.tbPayment.Size = New System.Drawing.Size(168, 20)
        Me.tbPayment.TabIndex = 12
        Me.tbPayment.Text = ""
        '
        'tbNotes
        '
        Me.tbNotes.Location = New System.Drawing.Point(96, 312)
        Me.tbNotes.MaxLength = 100
        Me.tbNotes.Multiline = True
        Me.tbNotes.Name = "tbNotes"
        Me.tbNotes.Size = New System.Drawing.Size(224, 40)
        Me.tbNotes.TabIndex = 14
        Me.tbNotes.Text = ""
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(8, 96)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(88, 23)
        Me.Label6.TabIndex = 55
        Me.Label6.Text = "Address"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbAddress
        '
        Me.tbAddress.Location = New System.Drawing.Point(96, 96)
        Me.tbAddress.MaxLength = 50
        Me.tbAddress.Name = "tbAddress"
        Me.tbAddress.Size = New System.Drawing.Size(224, 20)
        Me.tbAddress.TabIndex = 5
        Me.tbAddress.Text = ""
        '
        'tbdelete
        '
        Me.tbdelete.Cursor = System.Windows.Forms.Cursors.Hand
        Me.tbdelete.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.tbdelete.Location = New System.Drawing.Point(80, 360)
        Me.tbdelete.Name = "tbdelete"
        Me.tbdelete.Size = New System.Drawing.Size(80, 23)
        Me.tbdelete.TabIndex = 17
        Me.tbdelete.Text = "Delete"
        '
        'btnUpdate
        '
        Me.btnUpdate.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnUpdate.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnUpdate.Location = New System.Drawing.Point(8, 360)
        Me.btnUpdate.Name = "btnUpdate"
        Me.btnUpdate.Size = New System.Drawing.Size(72, 23)
        Me.btnUpdate.TabIndex = 16
        Me.btnUpdate.Text = "UpdateItem"
        '
        'Button2
        '
        Me.Button2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Button2.Location = New System.Drawing.Point(240, 360)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(80, 23)
        Me.Button2.TabIndex = 18
        Me.Button2.Text = "Close"
        '
        'btnAddNew
        '
        Me.btnAddNew.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAddNew.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnAddNew.Location = New System.Drawing.Point(8, 336)
        Me.btnAddNew.Name = "btnAddNew"
        Me.btnAddNew.Size = New System.Drawing.Size(72, 23)
        Me.btnAddNew.TabIndex = 15
        Me.btnAddNew.Text = "Add New"
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(8, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(88, 23)
        Me.Label11.TabIndex = 67
        Me.Label11.Text = "Edit Supplier"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'EditSupplier
        '
        Me.EditSupplier.Location = New System.Drawing.Point(96, 0)
        Me.EditSupplier.Name = "EditSupplier"
        Me.EditSupplier.Size = New System.Drawing.Size(224, 21)
        Me.EditSupplier.TabIndex = 1
        '
        'btnPrint
        '
        Me.btnPrint.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPrint.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnPrint.Location = New System.Drawing.Point(160, 360)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(80, 23)
        Me.btnPrint.TabIndex = 68
        Me.btnPrint.Text = "Print Info"
        '
        'tbIDNum1
        '
        Me.tbIDNum1.Location = New System.Drawing.Point(328, 152)
        Me.tbIDNum1.Name = "tbIDNum1"
        Me.tbIDNum1.Size = New System.Drawing.Size(56, 20)
        Me.tbIDNum1.TabIndex = 69
        Me.tbIDNum1.Text = ""
        '
        'Add_Suppliers
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(322, 384)
        Me.Controls.Add(Me.tbIDNum1)
        Me.Controls.Add(Me.btnPrint)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.EditSupplier)
        Me.Controls.Add(Me.tbdelete)
        Me.Controls.Add(Me.btnUpdate)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.btnAddNew)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.tbEmail)
        Me.Controls.Add(Me.tbPayment)
        Me.Controls.Add(Me.tbNotes)
        Me.Controls.Add(Me.tbAddress)
        Me.Controls.Add(Me.tbCountry)
        Me.Controls.Add(Me.tbState)
        Me.Controls.Add(Me.tbPhone)
        Me.Controls.Add(Me.tbCity)
        Me.Controls.Add(Me.tbContactTitle)
        Me.Controls.Add(Me.tbContact)
        Me.Controls.Add(Me.tbSupplier)
        Me.Controls.Add(Me.tbPostal)
        Me.Controls.Add(Me.tbFax)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.Name = "Add_Suppliers"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Add Suppliers"
        Me.ResumeLayout(False)

    End Sub

End Class
