' Declares the main window as a Windows Forms Form subclass: the constructor builds its controls
' through InitializeComponent, and Dispose releases the component container before passing control
' to the base form. The designer region holds the control fields, each declared WithEvents so
' methods of the class can bind to their events with Handles clauses. After the region come
' private fields for one OleDb connection, command and reader, a file system object, and a stream
' writer and reader, all shared by every member of the instance. Four public strings follow, which
' any holder of the form can read or set.
Imports ADOX
Imports FreeSMTP.Net
Imports System.Drawing
Imports System.Web
Imports System.Windows.Forms
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System.Data.Sql
Imports ADODB
Imports XPExplorerBar
Imports System.IO.Path
Imports System.Drawing.Imaging
Imports System.Drawing.Printing
Imports System.threading

Partial Public Class Form1
    Inherits System.Windows.Forms.Form
#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' Control fields stay Nothing until InitializeComponent assigns them, so no control may be
    ''' touched before that call; field initializers such as the one for fso run right after
    ''' MyBase.New and before it.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' The disposing flag is True for an explicit Dispose and False from the finalizer; managed
    ''' objects such as the component container are released only in the True case, because during
    ''' finalization they may already have been collected.
    ''' </summary>
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            ' components stays Nothing when the form registers no container-owned components, so
            ' this check prevents a NullReferenceException.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' Runs whether or not disposing is set, so the base Form always gets to free its window
        ' handle and child controls.
        MyBase.Dispose(disposing)
    End Sub

    ''' <summary>
    ''' With WithEvents, methods that name one of these fields in a Handles clause receive its
    ''' events, and assigning a new object to the field moves those handlers to it.
    ''' </summary>
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Category1 As System.Windows.Forms.ComboBox
    Friend WithEvents btnAddCategory As XPExplorerBar.TaskItem
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Expando2 As XPExplorerBar.Expando
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents TotalAvailable As System.Windows.Forms.TextBox
    Friend WithEvents MaxStockLevel As System.Windows.Forms.TextBox
    Friend WithEvents MinStockLevel As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ListPrice As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents AltltemNumber As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents ReorderQty As System.Windows.Forms.TextBox
    Friend WithEvents UnitOfMeasure As System.Windows.Forms.TextBox
    Friend WithEvents Supplier1 As System.Windows.Forms.ComboBox
    Friend WithEvents Cost As System.Windows.Forms.TextBox
    Friend WithEvents AvgCost As System.Windows.Forms.TextBox
    Friend WithEvents Manufacturer As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents btnclearF As XPExplorerBar.TaskItem
    Friend WithEvents btnAddItem As XPExplorerBar.TaskItem
    Friend WithEvents Expando1 As XPExplorerBar.Expando
    Friend WithEvents TaskPane1 As XPExplorerBar.TaskPane
    ''' <summary>
    ''' Container released by Dispose; it is the only field in this region not declared WithEvents.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    Friend WithEvents Description As System.Windows.Forms.TextBox
    Friend WithEvents tbSK As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnRefreshCat As System.Windows.Forms.Button
    Friend WithEvents btnRefreshSup As System.Windows.Forms.Button
    Friend WithEvents Expando3 As XPExplorerBar.Expando
    Friend WithEvents tbnCheckIN As XPExplorerBar.TaskItem
    Friend WithEvents btnCheckOUT As XPExplorerBar.TaskItem
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents BarCode As System.Windows.Forms.TextBox
    Friend WithEvents QtyBox As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Windows Forms timers raise Tick on the UI thread, so their handlers may touch controls
    ''' directly but freeze the window while they run.
    ''' </summary>
    Friend WithEvents CheckinTimer As System.Windows.Forms.Timer
    Friend WithEvents CheckOUTTimer As System.Windows.Forms.Timer
    Friend WithEvents MenuItem6 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem24 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem8 As System.Windows.Forms.MenuItem
    Friend WithEvents btnViewInventory As System.Windows.Forms.MenuItem
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents MenuItem10 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem9 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem11 As System.Windows.Forms.MenuItem
    Friend WithEvents btnFTP As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem13 As System.Windows.Forms.MenuItem
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents ExportMDB As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents ExporttoXML As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' DataGrid is the older Windows Forms grid; it shows rows through its DataSource or
    ''' SetDataBinding rather than storing them itself.
    ''' </summary>
    Friend WithEvents DataGrid1 As System.Windows.Forms.DataGrid
    Friend WithEvents btnCompanyInfo As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem15 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents MenuItem12 As System.Windows.Forms.MenuItem
    Friend WithEvents tbIDCount As System.Windows.Forms.TextBox
    Friend WithEvents btnCatReport As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem14 As System.Windows.Forms.MenuItem
    Friend WithEvents btnSuppReport As System.Windows.Forms.MenuItem
    Friend WithEvents btnInveReport As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem23 As System.Windows.Forms.MenuItem
    Friend WithEvents ReloadInven As System.Windows.Forms.Timer
    Friend WithEvents btBackup As System.Windows.Forms.MenuItem
    Friend WithEvents btnBackup As System.Windows.Forms.MenuItem
    Friend WithEvents StatusBarPanel3 As System.Windows.Forms.StatusBarPanel
    Friend WithEvents Time As System.Windows.Forms.Timer
    Friend WithEvents StatusBarPanel2 As System.Windows.Forms.StatusBarPanel
    Friend WithEvents StatusBarPanel1 As System.Windows.Forms.StatusBarPanel
    Friend WithEvents btnDelete As XPExplorerBar.TaskItem
    Friend WithEvents StatusBar1 As System.Windows.Forms.StatusBar
    Friend WithEvents MenuItem17 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem5 As System.Windows.Forms.MenuItem
    Friend WithEvents question As System.Windows.Forms.Label
    Friend WithEvents SNHelp As System.Windows.Forms.Label
    Friend WithEvents btnUpdate As XPExplorerBar.TaskItem
    Friend WithEvents MenuItem22 As System.Windows.Forms.MenuItem
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents MenuItem20 As System.Windows.Forms.MenuItem
    Friend WithEvents EditItem As System.Windows.Forms.ComboBox
    Friend WithEvents btnViewCat As System.Windows.Forms.MenuItem
    Friend WithEvents btnViewSupp As System.Windows.Forms.MenuItem
    Friend WithEvents question1 As System.Windows.Forms.Label
    Friend WithEvents lbInfoBox As System.Windows.Forms.Label
    Friend WithEvents AutoOUT As System.Windows.Forms.CheckBox
    Friend WithEvents tbdate As System.Windows.Forms.TextBox
    Friend WithEvents AutoIN As System.Windows.Forms.CheckBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents btnUpdates As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem21 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem7 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem18 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem19 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem16 As System.Windows.Forms.MenuItem
    Friend WithEvents tbOptions As System.Windows.Forms.MenuItem
    Friend WithEvents btnAddSupplier As XPExplorerBar.TaskItem
#End Region

    ''' <summary>
    ''' One connection, command and reader are kept per form instance; while dr is open, cn cannot
    ''' run another command, so the reader must be closed before cmd is executed again.
    ''' </summary>
    Private cn As Data.OleDb.OleDbConnection
    Private cmd As Data.OleDb.OleDbCommand
    Private dr As OleDb.OleDbDataReader
    Private icount As Integer
    Private str As String
    ''' <summary>
    ''' Created by its initializer when the form is constructed, so it exists before any control
    ''' does; it is a COM object from the Windows Scripting runtime.
    ''' </summary>
    Private fso As New Scripting.FileSystemObject
    ''' <summary>
    ''' A stream keeps its file open until Close or Dispose is called, so each use of w or r must
    ''' close it before the same path is opened again.
    ''' </summary>
    Private w As System.IO.StreamWriter
    Private r As System.IO.StreamReader

    ''' <summary>
    ''' Public String fields start as Nothing, not an empty string, until some code assigns them.
    ''' </summary>
    Public PCUser As String
    Public AutoDete As String
    Public StartU As String
    Public SendError As String
End Class
