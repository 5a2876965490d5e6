Option Strict Off
Option Explicit On
Imports XPExplorerBar
Imports System.Xml
Imports System.IO
Imports System.Drawing.Printing
Imports System.Windows.Forms
Imports System.ComponentModel
Imports System.Data.OleDb
Imports System.Drawing
Imports ZALSANOR.GlobalModule
Imports ZALSANOR.clsPrinter
Imports ZALSANOR.clsStockOut
Imports ZALSANOR.SQL_Manager
Imports ZALSANOR.clsBarCode
Imports System.web.Mail
Imports System.Runtime.InteropServices
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Windows.Forms
Imports ADOX


Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Form1))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.tbIDCount = New System.Windows.Forms.TextBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.SNHelp = New System.Windows.Forms.Label
        Me.question1 = New System.Windows.Forms.Label
        Me.question = New System.Windows.Forms.Label
        Me.btnRefreshSup = New System.Windows.Forms.Button
        Me.btnRefreshCat = New System.Windows.Forms.Button
        Me.Category1 = New System.Windows.Forms.ComboBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.MinStockLevel = New System.Windows.Forms.TextBox
        Me.ListPrice = New System.Windows.Forms.TextBox
        Me.MaxStockLevel = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.Supplier1 = New System.Windows.Forms.ComboBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.EditItem = New System.Windows.Forms.ComboBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.ReorderQty = New System.Windows.Forms.TextBox
        Me.UnitOfMeasure = New System.Windows.Forms.TextBox
        Me.AvgCost = New System.Windows.Forms.TextBox
        Me.Cost = New System.Windows.Forms.TextBox
        Me.Manufacturer = New System.Windows.Forms.TextBox
        Me.TotalAvailable = New System.Windows.Forms.TextBox
        Me.Description = New System.Windows.Forms.TextBox
        Me.AltltemNumber = New System.Windows.Forms.TextBox
        Me.tbSK = New System.Windows.Forms.TextBox
        Me.tbdate = New System.Windows.Forms.TextBox
        Me.TaskPane1 = New XPExplorerBar.TaskPane
        Me.Expando1 = New XPExplorerBar.Expando
        Me.btnAddItem = New XPExplorerBar.TaskItem
        Me.btnUpdate = New XPExplorerBar.TaskItem
        Me.btnDelete = New XPExplorerBar.TaskItem
        Me.btnclearF = New XPExplorerBar.TaskItem
        Me.Expando2 = New XPExplorerBar.Expando
        Me.btnAddCategory = New XPExplorerBar.TaskItem
        Me.btnAddSupplier = New XPExplorerBar.TaskItem
        Me.Expando3 = New XPExplorerBar.Expando
        Me.tbnCheckIN = New XPExplorerBar.TaskItem
        Me.btnCheckOUT = New XPExplorerBar.TaskItem
        Me.BarCode = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.QtyBox = New System.Windows.Forms.TextBox
        Me.AutoIN = New System.Windows.Forms.CheckBox
        Me.AutoOUT = New System.Windows.Forms.CheckBox
        Me.lbInfoBox = New System.Windows.Forms.Label
        Me.CheckinTimer = New System.Windows.Forms.Timer(Me.components)
        Me.CheckOUTTimer = New System.Windows.Forms.Timer(Me.components)
        Me.MainMenu1 = New System.Windows.Forms.MainMenu
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.MenuItem9 = New System.Windows.Forms.MenuItem
        Me.MenuItem11 = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.MenuItem3 = New System.Windows.Forms.MenuItem
        Me.btnViewInventory = New System.Windows.Forms.MenuItem
        Me.btnViewSupp = New System.Windows.Forms.MenuItem
        Me.btnViewCat = New System.Windows.Forms.MenuItem
        Me.MenuItem10 = New System.Windows.Forms.MenuItem
        Me.MenuItem4 = New System.Windows.Forms.MenuItem
        Me.MenuItem5 = New System.Windows.Forms.MenuItem
        Me.MenuItem15 = New System.Windows.Forms.MenuItem
        Me.btnCompanyInfo = New System.Windows.Forms.MenuItem
        Me.MenuItem6 = New System.Windows.Forms.MenuItem
        Me.btBackup = New System.Windows.Forms.MenuItem
        Me.btnBackup = New System.Windows.Forms.MenuItem
        Me.MenuItem17 = New System.Windows.Forms.MenuItem
        Me.MenuItem13 = New System.Windows.Forms.MenuItem
        Me.ExportMDB = New System.Windows.Forms.MenuItem
        Me.ExporttoXML = New System.Windows.Forms.MenuItem
        Me.btnFTP = New System.Windows.Forms.MenuItem
        Me.MenuItem21 = New System.Windows.Forms.MenuItem
        Me.MenuItem20 = New System.Windows.Forms.MenuItem
        Me.MenuItem22 = New System.Windows.Forms.MenuItem
        Me.tbOptions = New System.Windows.Forms.MenuItem
        Me.MenuItem23 = New System.Windows.Forms.MenuItem
        Me.btnInveReport = New System.Windows.Forms.MenuItem
        Me.btnSuppReport = New System.Windows.Forms.MenuItem
        Me.btnCatReport = New System.Windows.Forms.MenuItem
        Me.MenuItem7 = New System.Windows.Forms.MenuItem
        Me.MenuItem24 = New System.Windows.Forms.MenuItem
        Me.MenuItem8 = New System.Windows.Forms.MenuItem
        Me.MenuItem19 = New System.Windows.Forms.MenuItem
        Me.MenuItem12 = New System.Windows.Forms.MenuItem
        Me.MenuItem14 = New System.Windows.Forms.MenuItem
        Me.MenuItem18 = New System.Windows.Forms.MenuItem
        Me.btnUpdates = New System.Windows.Forms.MenuItem
        Me.MenuItem16 = New System.Windows.Forms.MenuItem
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog
        Me.StatusBar1 = New System.Windows.Forms.StatusBar
        Me.StatusBarPanel1 = New System.Windows.Forms.StatusBarPanel
        Me.StatusBarPanel2 = New System.Windows.Forms.StatusBarPanel
        Me.StatusBarPanel3 = New System.Windows.Forms.StatusBarPanel
        Me.Time = New System.Windows.Forms.Timer(Me.components)
        Me.ReloadInven = New System.Windows.Forms.Timer(Me.components)
        Me.DataGrid1 = New System.Windows.Forms.DataGrid
        Me.GroupBox1.SuspendLayout()
        CType(Me.TaskPane1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TaskPane1.SuspendLayout()
        CType(Me.Expando1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Expando1.SuspendLayout()
        CType(Me.Expando2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Expando2.SuspendLayout()
        CType(Me.Expando3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Expando3.SuspendLayout()
        CType(Me.StatusBarPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StatusBarPanel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StatusBarPanel3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGrid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.tbIDCount)
        Me.GroupBox1.Controls.Add(Me.Label19)
        Me.GroupBox1.Controls.Add(Me.SNHelp)
        Me.GroupBox1.Controls.Add(Me.question1)
        Me.GroupBox1.Controls.Add(Me.question)
        Me.GroupBox1.Controls.Add(Me.btnRefreshSup)
        Me.GroupBox1.Controls.Add(Me.btnRefreshCat)
        Me.GroupBox1.Controls.Add(Me.Category1)
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Controls.Add(Me.Label15)
        Me.GroupBox1.Controls.Add(Me.Label16)
        Me.GroupBox1.Controls.Add(Me.MinStockLevel)
        Me.GroupBox1.Controls.Add(Me.ListPrice)
        Me.GroupBox1.Controls.Add(Me.MaxStockLevel)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.Supplier1)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.EditItem)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.ReorderQty)
        Me.GroupBox1.Controls.Add(Me.UnitOfMeasure)
        Me.GroupBox1.Controls.Add(Me.AvgCost)
        Me.GroupBox1.Controls.Add(Me.Cost)
        Me.GroupBox1.Controls.Add(Me.Manufacturer)
        Me.GroupBox1.Controls.Add(Me.TotalAvailable)
        Me.GroupBox1.Controls.Add(Me.Description)
        Me.GroupBox1.Controls.Add(Me.AltltemNumber)
        Me.GroupBox1.Controls.Add(Me.tbSK)
        Me.GroupBox1.Controls.Add(Me.tbdate)
        Me.GroupBox1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox1.Location = New System.Drawing.Point(185, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(383, 432)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Add Delete Update Inventory Items"
        '
        'tbIDCount
        '
        Me.tbIDCount.Location = New System.Drawing.Point(296, 32)
        Me.tbIDCount.MaxLength = 50
        Me.tbIDCount.Name = "tbIDCount"
        Me.tbIDCount.Size = New System.Drawing.Size(72, 20)
        Me.tbIDCount.TabIndex = 39
        Me.tbIDCount.Text = ""
        '
        'Label19
        '
        Me.Label19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label19.Location = New System.Drawing.Point(288, 16)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(88, 40)
        Me.Label19.TabIndex = 40
        Me.Label19.Text = "# of Items"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'SNHelp
        '
        Me.SNHelp.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SNHelp.Image = CType(resources.GetObject("SNHelp.Image"), System.Drawing.Image)
        Me.SNHelp.Location = New System.Drawing.Point(264, 40)
        Me.SNHelp.Name = "SNHelp"
        Me.SNHelp.Size = New System.Drawing.Size(24, 23)
        Me.SNHelp.TabIndex = 38
        Me.SNHelp.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'question1
        '
        Me.question1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.question1.Image = CType(resources.GetObject("question1.Image"), System.Drawing.Image)
        Me.question1.Location = New System.Drawing.Point(264, 16)
        Me.question1.Name = "question1"
        Me.question1.Size = New System.Drawing.Size(24, 23)
        Me.question1.TabIndex = 37
        Me.question1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'question
        '
        Me.question.Cursor = System.Windows.Forms.Cursors.Hand
        Me.question.Image = CType(resources.GetObject("question.Image"), System.Drawing.Image)
        Me.question.Location = New System.Drawing.Point(208, 400)
        Me.question.Name = "question"
        Me.question.Size = New System.Drawing.Size(24, 23)
        Me.question.TabIndex = 36
        Me.question.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnRefreshSup
        '
        Me.btnRefreshSup.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnRefreshSup.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnRefreshSup.Location = New System.Drawing.Point(296, 184)
        Me.btnRefreshSup.Name = "btnRefreshSup"
        Me.btnRefreshSup.TabIndex = 22
        Me.btnRefreshSup.Text = "Refresh"
        '
        'btnRefreshCat
        '
        Me.btnRefreshCat.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnRefreshCat.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnRefreshCat.Location = New System.Drawing.Point(296, 136)
        Me.btnRefreshCat.Name = "btnRefreshCat"
        Me.btnRefreshCat.TabIndex = 21
        Me.btnRefreshCat.Text = "Refresh"
        '
        'Category1
        '
        Me.Category1.Location = New System.Drawing.Point(96, 136)
        Me.Category1.Name = "Category1"
        Me.Category1.Size = New System.Drawing.Size(192, 21)
        Me.Category1.TabIndex = 5
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(8, 352)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(88, 23)
        Me.Label14.TabIndex = 35
        Me.Label14.Text = "Min Stock Level"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(8, 328)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(88, 23)
        Me.Label15.TabIndex = 34
        Me.Label15.Text = "List Price"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(8, 376)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(88, 23)
        Me.Label16.TabIndex = 33
        Me.Label16.Text = "Max Stock Level"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'MinStockLevel
        '
        Me.MinStockLevel.Location = New System.Drawing.Point(96, 352)
        Me.MinStockLevel.MaxLength = 50
        Me.MinStockLevel.Name = "MinStockLevel"
        Me.MinStockLevel.Size = New System.Drawing.Size(192, 20)
        Me.MinStockLevel.TabIndex = 14
        Me.MinStockLevel.Text = ""
        '
        'ListPrice
        '
        Me.ListPrice.Location = New System.Drawing.Point(96, 328)
        Me.ListPrice.MaxLength = 50
        Me.ListPrice.Name = "ListPrice"
        Me.ListPrice.Size = New System.Drawing.Size(192, 20)
        Me.ListPrice.TabIndex = 13
        Me.ListPrice.Text = ""
        '
        'MaxStockLevel
        '
        Me.MaxStockLevel.Location = New System.Drawing.Point(96, 376)
        Me.MaxStockLevel.MaxLength = 50
        Me.MaxStockLevel.Name = "MaxStockLevel"
        Me.MaxStockLevel.Size = New System.Drawing.Size(192, 20)
        Me.MaxStockLevel.TabIndex = 15
        Me.MaxStockLevel.Text = ""
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(8, 184)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(88, 23)
        Me.Label13.TabIndex = 29
        Me.Label13.Text = "Supplier"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Supplier1
        '
        Me.Supplier1.Location = New System.Drawing.Point(96, 184)
        Me.Supplier1.Name = "Supplier1"
        Me.Supplier1.Size = New System.Drawing.Size(192, 21)
        Me.Supplier1.TabIndex = 7
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(8, 136)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(88, 23)
        Me.Label12.TabIndex = 27
        Me.Label12.Text = "Category"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(8, 16)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(88, 23)
        Me.Label11.TabIndex = 25
        Me.Label11.Text = "Edit Item"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'EditItem
        '
        Me.EditItem.Location = New System.Drawing.Point(96, 16)
        Me.EditItem.Name = "EditItem"
        Me.EditItem.Size = New System.Drawing.Size(168, 21)
        Me.EditItem.TabIndex = 1
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(8, 280)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(88, 23)
        Me.Label10.TabIndex = 22
        Me.Label10.Text = "Reorder Qty"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(8, 256)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(88, 23)
        Me.Label9.TabIndex = 21
        Me.Label9.Text = "Unit Of Measure"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(8, 232)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(88, 23)
        Me.Label8.TabIndex = 20
        Me.Label8.Text = "Avg Cost"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(8, 208)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(88, 23)
        Me.Label7.TabIndex = 19
        Me.Label7.Text = "Cost"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(8, 160)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(88, 23)
        Me.Label6.TabIndex = 18
        Me.Label6.Text = "Manufacturer"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(8, 112)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(88, 23)
        Me.Label5.TabIndex = 17
        Me.Label5.Text = "Total Available"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(8, 64)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(88, 23)
        Me.Label4.TabIndex = 16
        Me.Label4.Text = "Description"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(8, 304)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(88, 23)
        Me.Label3.TabIndex = 15
        Me.Label3.Text = "Altltem Number"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(8, 40)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(88, 23)
        Me.Label2.TabIndex = 14
        Me.Label2.Text = "BarCode/SN#"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 400)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(88, 23)
        Me.Label1.TabIndex = 13
        Me.Label1.Text = "Date Stamp"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ReorderQty
        '
        Me.ReorderQty.Location = New System.Drawing.Point(96, 280)
        Me.ReorderQty.MaxLength = 50
        Me.ReorderQty.Name = "ReorderQty"
        Me.ReorderQty.Size = New System.Drawing.Size(192, 20)
        Me.ReorderQty.TabIndex = 11
        Me.ReorderQty.Text = ""
        '
        'UnitOfMeasure
        '
        Me.UnitOfMeasure.Location = New System.Drawing.Point(96, 256)
        Me.UnitOfMeasure.MaxLength = 50
        Me.UnitOfMeasure.Name = "UnitOfMeasure"
        Me.UnitOfMeasure.Size = New System.Drawing.Size(192, 20)
        Me.UnitOfMeasure.TabIndex = 10
        Me.UnitOfMeasure.Text = ""
        '
        'AvgCost
        '
        Me.AvgCost.Location = New System.Drawing.Point(96, 232)
        Me.AvgCost.MaxLength = 50
        Me.AvgCost.Name = "AvgCost"
        Me.AvgCost.Size = New System.Drawing.Size(192, 20)
        Me.AvgCost.TabIndex = 9
        Me.AvgCost.Text = ""
        '
        'Cost
        '
        Me.Cost.Location = New System.Drawing.Point(96, 208)
        Me.Cost.MaxLength = 50
        Me.Cost.Name = "Cost"
        Me.Cost.Size = New System.Drawing.Size(192, 20)
        Me.Cost.TabIndex = 8
        Me.Cost.Text = ""
        '
        'Manufacturer
        '
        Me.Manufacturer.Location = New System.Drawing.Point(96, 160)
        Me.Manufacturer.MaxLength = 50
        Me.Manufacturer.Name = "Manufacturer"
        Me.Manufacturer.Size = New System.Drawing.Size(192, 20)
        Me.Manufacturer.TabIndex = 6
        Me.Manufacturer.Text = ""
        '
        'TotalAvailable
        '
        Me.TotalAvailable.Location = New System.Drawing.Point(96, 112)
        Me.TotalAvailable.MaxLength = 50
        Me.TotalAvailable.Name = "TotalAvailable"
        Me.TotalAvailable.Size = New System.Drawing.Size(192, 20)
        Me.TotalAvailable.TabIndex = 4
        Me.TotalAvailable.Text = ""
        '
        'Description
        '
        Me.Description.Location = New System.Drawing.Point(96, 64)
        Me.Description.MaxLength = 100
        Me.Description.Multiline = True
        Me.Description.Name = "Description"
        Me.Description.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Description.Size = New System.Drawing.Size(280, 44)
        Me.Description.TabIndex = 3
        Me.Description.Text = ""
        '
        'AltltemNumber
        '
        Me.AltltemNumber.Location = New System.Drawing.Point(96, 304)
        Me.AltltemNumber.MaxLength = 50
        Me.AltltemNumber.Name = "AltltemNumber"
        Me.AltltemNumber.Size = New System.Drawing.Size(192, 20)
        Me.AltltemNumber.TabIndex = 12
        Me.AltltemNumber.Text = ""
        '
        'tbSK
        '
        Me.tbSK.Location = New System.Drawing.Point(96, 40)
        Me.tbSK.MaxLength = 50
        Me.tbSK.Name = "tbSK"
        Me.tbSK.Size = New System.Drawing.Size(168, 20)
        Me.tbSK.TabIndex = 2
        Me.tbSK.Text = ""
        '
        'tbdate
        '
        Me.tbdate.Location = New System.Drawing.Point(96, 400)
        Me.tbdate.Name = "tbdate"
        Me.tbdate.ReadOnly = True
        Me.tbdate.Size = New System.Drawing.Size(112, 20)
        Me.tbdate.TabIndex = 16
        Me.tbdate.Text = ""
        '
        'TaskPane1
        '
        Me.TaskPane1.AutoScrollMargin = New System.Drawing.Size(12, 12)
        Me.TaskPane1.Expandos.AddRange(New XPExplorerBar.Expando() {Me.Expando1, Me.Expando2, Me.Expando3})
        Me.TaskPane1.Location = New System.Drawing.Point(0, 0)
        Me.TaskPane1.Name = "TaskPane1"
        Me.TaskPane1.Size = New System.Drawing.Size(184, 432)
        Me.TaskPane1.TabIndex = 1
        Me.TaskPane1.Text = "TaskPane1"
        '
        'Expando1
        '
        Me.Expando1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Expando1.ExpandedHeight = 120
        Me.Expando1.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Expando1.Items.AddRange(New System.Windows.Forms.Control() {Me.btnAddItem, Me.btnUpdate, Me.btnDelete, Me.btnclearF})
        Me.Expando1.Location = New System.Drawing.Point(12, 12)
        Me.Expando1.Name = "Expando1"
        Me.Expando1.Size = New System.Drawing.Size(160, 120)
        Me.Expando1.TabIndex = 0
        Me.Expando1.Text = "Inventory"
        '
        'btnAddItem
        '
        Me.btnAddItem.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAddItem.BackColor = System.Drawing.Color.Transparent
        Me.btnAddItem.Image = CType(resources.GetObject("btnAddItem.Image"), System.Drawing.Image)
        Me.btnAddItem.Location = New System.Drawing.Point(8, 24)
        Me.btnAddItem.Name = "btnAddItem"
        Me.btnAddItem.Size = New System.Drawing.Size(128, 16)
        Me.btnAddItem.TabIndex = 17
        Me.btnAddItem.Text = "Add New Item"
        Me.btnAddItem.TextAlign = System.Drawing.ContentAlignment.TopLeft
        '
        'btnUpdate
        '
        Me.btnUpdate.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnUpdate.BackColor = System.Drawing.Color.Transparent
        Me.btnUpdate.Image = CType(resources.GetObject("btnUpdate.Image"), System.Drawing.Image)
        Me.btnUpdate.Location = New System.Drawing.Point(8, 48)
        Me.btnUpdate.Name = "btnUpdate"
        Me.btnUpdate.Size = New System.Drawing.Size(128, 16)
        Me.btnUpdate.TabIndex = 18
        Me.btnUpdate.Text = "Update Item"
        Me.btnUpdate.TextAlign = System.Drawing.ContentAlignment.TopLeft
        '
        'btnDelete
        '
        Me.btnDelete.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDelete.BackColor = System.Drawing.Color.Transparent
        Me.btnDelete.Image = CType(resources.GetObject("btnDelete.Image"), System.Drawing.Image)
        Me.btnDelete.Location = New System.Drawing.Point(8, 96)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(128, 16)
        Me.btnDelete.TabIndex = 20
        Me.btnDelete.Text = "Delete"
        Me.btnDelete.TextAlign = System.Drawing.ContentAlignment.TopLeft
        '
        'btnclearF
        '
        Me.btnclearF.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnclearF.BackColor = System.Drawing.Color.Transparent
        Me.btnclearF.Image = CType(resources.GetObject("btnclearF.Image"), System.Drawing.Image)
        Me.btnclearF.Location = New System.Drawing.Point(8, 72)
        Me.btnclearF.Name = "btnclearF"
        Me.btnclearF.Size = New System.Drawing.Size(160, 16)
        Me.btnclearF.TabIndex = 19
        Me.btnclearF.Text = "Clear Form"
        Me.btnclearF.TextAlign = System.Drawing.ContentAlignment.TopLeft
        '
        'Expando2
        '
        Me.Expando2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Expando2.ExpandedHeight = 70
        Me.Expando2.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Expando2.Items.AddRange(New System.Windows.Forms.Control() {Me.btnAddCategory, Me.btnAddSupplier})
        Me.Expando2.Location = New System.Drawing.Point(12, 144)
        Me.Expando2.Name = "Expando2"
        Me.Expando2.Size = New System.Drawing.Size(160, 70)
        Me.Expando2.TabIndex = 1
        Me.Expando2.Text = "Options"
        '
        'btnAddCategory
        '
        Me.btnAddCategory.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAddCategory.BackColor = System.Drawing.Color.Transparent
        Me.btnAddCategory.Image = CType(resources.GetObject("btnAddCategory.Image"), System.Drawing.Image)
        Me.btnAddCategory.Location = New System.Drawing.Point(8, 24)
        Me.btnAddCategory.Name = "btnAddCategory"
        Me.btnAddCategory.TabIndex = 23
        Me.btnAddCategory.Text = "Add or Edit Categorys"
        Me.btnAddCategory.TextAlign = System.Drawing.ContentAlignment.TopLeft
        '
        'btnAddSupplier
        '
        Me.btnAddSupplier.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAddSupplier.BackColor = System.Drawing.Color.Transparent
        Me.btnAddSupplier.Image = CType(resources.GetObject("btnAddSupplier.Image"), System.Drawing.Image)
        Me.btnAddSupplier.Location = New System.Drawing.Point(8, 48)
        Me.btnAddSupplier.Name = "btnAddSupplier"
        Me.btnAddSupplier.TabIndex = 24
        Me.btnAddSupplier.Text = "Add or Edit Suppliers"
        Me.btnAddSupplier.TextAlign = System.Drawing.ContentAlignment.TopLeft
        '
        'Expando3
        '
        Me.Expando3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Expando3.ExpandedHeight = 195
        Me.Expando3.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Expando3.Items.AddRange(New System.Windows.Forms.Control() {Me.tbnCheckIN, Me.btnCheckOUT, Me.BarCode, Me.Label17, Me.Label18, Me.QtyBox, Me.AutoIN, Me.AutoOUT, Me.lbInfoBox})
        Me.Expando3.Location = New System.Drawing.Point(12, 226)
        Me.Expando3.Name = "Expando3"
        Me.Expando3.Size = New System.Drawing.Size(160, 195)
        Me.Expando3.TabIndex = 2
        Me.Expando3.Text = "Check In/Out"
        '
        'tbnCheckIN
        '
        Me.tbnCheckIN.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbnCheckIN.BackColor = System.Drawing.Color.Transparent
        Me.tbnCheckIN.Image = CType(resources.GetObject("tbnCheckIN.Image"), System.Drawing.Image)
        Me.tbnCheckIN.Location = New System.Drawing.Point(8, 24)
        Me.tbnCheckIN.Name = "tbnCheckIN"
        Me.tbnCheckIN.Size = New System.Drawing.Size(88, 16)
        Me.tbnCheckIN.TabIndex = 25
        Me.tbnCheckIN.Text = "Check IN"
        Me.tbnCheckIN.TextAlign = System.Drawing.ContentAlignment.TopLeft
        '
        'btnCheckOUT
        '
        Me.btnCheckOUT.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCheckOUT.BackColor = System.Drawing.Color.Transparent
        Me.btnCheckOUT.Image = CType(resources.GetObject("btnCheckOUT.Image"), System.Drawing.Image)
        Me.btnCheckOUT.Location = New System.Drawing.Point(8, 48)
        Me.btnCheckOUT.Name = "btnCheckOUT"
        Me.btnCheckOUT.Size = New System.Drawing.Size(88, 16)
        Me.btnCheckOUT.TabIndex = 26
        Me.btnCheckOUT.Text = "Check OUT"
        Me.btnCheckOUT.TextAlign = System.Drawing.ContentAlignment.TopLeft
        '
        'BarCode
        '
        Me.BarCode.Location = New System.Drawing.Point(8, 88)
        Me.BarCode.MaxLength = 50
        Me.BarCode.Name = "BarCode"
        Me.BarCode.Size = New System.Drawing.Size(144, 21)
        Me.BarCode.TabIndex = 27
        Me.BarCode.Text = ""
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(16, 72)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(128, 16)
        Me.Label17.TabIndex = 28
        Me.Label17.Text = "Enter BarCode/SN#"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(16, 112)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(128, 16)
        Me.Label18.TabIndex = 30
        Me.Label18.Text = "Enter QTY"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'QtyBox
        '
        Me.QtyBox.Location = New System.Drawing.Point(8, 128)
        Me.QtyBox.MaxLength = 50
        Me.QtyBox.Name = "QtyBox"
        Me.QtyBox.Size = New System.Drawing.Size(144, 21)
        Me.QtyBox.TabIndex = 29
        Me.QtyBox.Text = "1"
        '
        'AutoIN
        '
        Me.AutoIN.Location = New System.Drawing.Point(104, 24)
        Me.AutoIN.Name = "AutoIN"
        Me.AutoIN.Size = New System.Drawing.Size(56, 16)
        Me.AutoIN.TabIndex = 31
        Me.AutoIN.Text = "Auto"
        '
        'AutoOUT
        '
        Me.AutoOUT.Location = New System.Drawing.Point(104, 48)
        Me.AutoOUT.Name = "AutoOUT"
        Me.AutoOUT.Size = New System.Drawing.Size(56, 16)
        Me.AutoOUT.TabIndex = 32
        Me.AutoOUT.Text = "Auto"
        '
        'lbInfoBox
        '
        Me.lbInfoBox.Location = New System.Drawing.Point(8, 152)
        Me.lbInfoBox.Name = "lbInfoBox"
        Me.lbInfoBox.Size = New System.Drawing.Size(144, 40)
        Me.lbInfoBox.TabIndex = 33
        Me.lbInfoBox.Text = "Item Info"
        Me.lbInfoBox.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem1, Me.MenuItem3, Me.MenuItem23, Me.MenuItem7})
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 0
        Me.MenuItem1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem9, Me.MenuItem11, Me.MenuItem2})
        Me.MenuItem1.Text = "&File"
        '
        'MenuItem9
        '
        Me.MenuItem9.Index = 0
        Me.MenuItem9.Text = "View Inventory Report"
        '
        'MenuItem11
        '
        Me.MenuItem11.Index = 1
        Me.MenuItem11.Text = "-"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 2
        Me.MenuItem2.Text = "Exit"
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 1
        Me.MenuItem3.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.btnViewInventory, Me.btnViewSupp, Me.btnViewCat, Me.MenuItem10, Me.MenuItem4, Me.MenuItem5, Me.MenuItem15, Me.btnCompanyInfo, Me.MenuItem6, Me.btBackup, Me.MenuItem13, Me.btnFTP, Me.MenuItem21, Me.MenuItem20, Me.MenuItem22, Me.tbOptions})
        Me.MenuItem3.Text = "&Tools"
        '
        'btnViewInventory
        '
        Me.btnViewInventory.Index = 0
        Me.btnViewInventory.Text = "View Inventory"
        '
        'btnViewSupp
        '
        Me.btnViewSupp.Index = 1
        Me.btnViewSupp.Text = "View Suppliers"
        '
        'btnViewCat
        '
        Me.btnViewCat.Index = 2
        Me.btnViewCat.Text = "View Categorys"
        '
        'MenuItem10
        '
        Me.MenuItem10.Index = 3
        Me.MenuItem10.Text = "-"
        '
        'MenuItem4
        '
        Me.MenuItem4.Index = 4
        Me.MenuItem4.Text = "Add or Edit Categorys"
        '
        'MenuItem5
        '
        Me.MenuItem5.Index = 5
        Me.MenuItem5.Text = "Add or Edit Suppliers"
        '
        'MenuItem15
        '
        Me.MenuItem15.Index = 6
        Me.MenuItem15.Text = "-"
        '
        'btnCompanyInfo
        '
        Me.btnCompanyInfo.Index = 7
        Me.btnCompanyInfo.Text = "Edit Company Info"
        '
        'MenuItem6
        '
        Me.MenuItem6.Index = 8
        Me.MenuItem6.Text = "-"
        '
        'btBackup
        '
        Me.btBackup.Index = 9
        Me.btBackup.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.btnBackup, Me.MenuItem17})
        Me.btBackup.Text = "Backup"
        '
        'btnBackup
        '
        Me.btnBackup.Index = 0
        Me.btnBackup.Text = "Backup Inventory"
        '
        'MenuItem17
        '
        Me.MenuItem17.Index = 1
        Me.MenuItem17.Text = "Restore Backup"
        '
        'MenuItem13
        '
        Me.MenuItem13.Index = 10
        Me.MenuItem13.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.ExportMDB, Me.ExporttoXML})
        Me.MenuItem13.Text = "Export Inventory"
        '
        'ExportMDB
        '
        Me.ExportMDB.Index = 0
        Me.ExportMDB.Text = "Export .MDB"
        '
        'ExporttoXML
        '
        Me.ExporttoXML.Index = 1
        Me.ExporttoXML.Text = "Export to XML"
        '
        'btnFTP
        '
        Me.btnFTP.Index = 11
        Me.btnFTP.Text = "Upload DataBase to FTP Server"
        '
        'MenuItem21
        '
        Me.MenuItem21.Index = 12
        Me.MenuItem21.Text = "-"
        '
        'MenuItem20
        '
        Me.MenuItem20.Index = 13
        Me.MenuItem20.Text = "View Log Files"
        '
        'MenuItem22
        '
        Me.MenuItem22.Index = 14
        Me.MenuItem22.Text = "-"
        '
        'tbOptions
        '
        Me.tbOptions.Index = 15
        Me.tbOptions.Text = "Options"
        '
        'MenuItem23
        '
        Me.MenuItem23.Index = 2
        Me.MenuItem23.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.btnInveReport, Me.btnSuppReport, Me.btnCatReport})
        Me.MenuItem23.Text = "&Reports"
        '
        'btnInveReport
        '
        Me.btnInveReport.Index = 0
        Me.btnInveReport.Text = "Inventory"
        '
        'btnSuppReport
        '
        Me.btnSuppReport.Index = 1
        Me.btnSuppReport.Text = "Suppliers"
        '
        'btnCatReport
        '
        Me.btnCatReport.Index = 2
        Me.btnCatReport.Text = "Categorys"
        '
        'MenuItem7
        '
        Me.MenuItem7.Index = 3
        Me.MenuItem7.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem24, Me.MenuItem19, Me.MenuItem12, Me.MenuItem14, Me.MenuItem18, Me.btnUpdates, Me.MenuItem16, Me.MenuItem8})
        Me.MenuItem7.Text = "&Help"
        '
        'MenuItem24
        '
        Me.MenuItem24.Index = 0
        Me.MenuItem24.Text = "Help"
        '
        'MenuItem8
        '
        Me.MenuItem8.Index = 7
        Me.MenuItem8.Text = "About"
        '
        'MenuItem19
        '
        Me.MenuItem19.Index = 1
        Me.MenuItem19.Text = "-"
        '
        'MenuItem12
        '
        Me.MenuItem12.Index = 2
        Me.MenuItem12.Text = "Email Developer"
        '
        'MenuItem14
        '
        Me.MenuItem14.Index = 3
        Me.MenuItem14.Text = "Developer Web Site"
        '
        'MenuItem18
        '
        Me.MenuItem18.Index = 4
        Me.MenuItem18.Text = "-"
        '
        'btnUpdates
        '
        Me.btnUpdates.Index = 5
        Me.btnUpdates.Text = "Check for Updates"
        '
        'MenuItem16
        '
        Me.MenuItem16.Index = 6
        Me.MenuItem16.Text = "Register"
        '
        'StatusBar1
        '
        Me.StatusBar1.Location = New System.Drawing.Point(0, 433)
        Me.StatusBar1.Name = "StatusBar1"
        Me.StatusBar1.Panels.AddRange(New System.Windows.Forms.StatusBarPanel() {Me.StatusBarPanel1, Me.StatusBarPanel2, Me.StatusBarPanel3})
        Me.StatusBar1.ShowPanels = True
        Me.StatusBar1.Size = New System.Drawing.Size(570, 22)
        Me.StatusBar1.TabIndex = 2
        '
        'StatusBarPanel1
        '
        Me.StatusBarPanel1.AutoSize = System.Windows.Forms.StatusBarPanelAutoSize.Contents
        Me.StatusBarPanel1.Text = "User"
        Me.StatusBarPanel1.ToolTipText = "Name of PC User"
        Me.StatusBarPanel1.Width = 38
        '
        'StatusBarPanel2
        '
        Me.StatusBarPanel2.AutoSize = System.Windows.Forms.StatusBarPanelAutoSize.Contents
        Me.StatusBarPanel2.Text = "Time"
        Me.StatusBarPanel2.ToolTipText = "System Time"
        Me.StatusBarPanel2.Width = 39
        '
        'StatusBarPanel3
        '
        Me.StatusBarPanel3.AutoSize = System.Windows.Forms.StatusBarPanelAutoSize.Contents
        Me.StatusBarPanel3.Text = "Info"
        Me.StatusBarPanel3.ToolTipText = "Info"
        Me.StatusBarPanel3.Width = 33
        '
        'Time
        '
        Me.Time.Enabled = True
        Me.Time.Interval = 1000
        '
        'ReloadInven
        '
        Me.ReloadInven.Interval = 500
        '
        'DataGrid1
        '
        Me.DataGrid1.DataMember = ""
        Me.DataGrid1.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGrid1.Location = New System.Drawing.Point(424, 280)
        Me.DataGrid1.Name = "DataGrid1"
        Me.DataGrid1.TabIndex = 41
        '
        'Form1
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(570, 455)
        Me.Controls.Add(Me.StatusBar1)
        Me.Controls.Add(Me.TaskPane1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.DataGrid1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Menu = Me.MainMenu1
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.TaskPane1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TaskPane1.ResumeLayout(False)
        CType(Me.Expando1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Expando1.ResumeLayout(False)
        CType(Me.Expando2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Expando2.ResumeLayout(False)
        CType(Me.Expando3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Expando3.ResumeLayout(False)
        CType(Me.StatusBarPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StatusBarPanel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StatusBarPanel3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGrid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

#End Region


End Class
