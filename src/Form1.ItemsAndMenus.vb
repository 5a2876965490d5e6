' Drives the main inventory form's item editing and menus against the Jet database Data.mdb in the
' application's startup folder. Choosing an item in EditItem, or entering a code in BarCode,
' copies one Inventory row into the edit fields by column position. Update and Delete write back
' by item number, append a line to a per-day log file and clear the form, and the ReloadInven
' timer then refreshes the item lists. The database methods share the cn, cmd and dr variables:
' each opens a new connection into cn and closes it before returning, so their calls must not
' overlap. Failures follow one pattern of message box, ErrorLog.txt entry and optional error
' report.
Imports System.Data.OleDb
Imports System.Drawing.Printing
Imports System.IO
Imports System.IO.FileStream
Imports System.Runtime.InteropServices

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Loads the item chosen in the EditItem list into the edit fields, so that btnUpdate_Click and
    ''' Delete can act on it.
    ''' </summary>
    Private Sub EditItem_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditItem.SelectedIndexChanged
        Dim ItemSelect As String
        Dim Category As String
        Dim Supplier As String

        Try
            ItemSelect = CType(EditItem.SelectedItem, String)
            cn = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "\Data.mdb;")
            cn.Open()
            cmd = New OleDbCommand("select * from Inventory WHERE ItemNumber = ?", cn)
            ' If nothing is selected, the parameter is sent as an empty string instead of a null
            ' value. OleDb binds "?" placeholders by position, so the parameter name is only a
            ' label.
            cmd.Parameters.AddWithValue("@ItemNumber", If(ItemSelect, ""))
            dr = cmd.ExecuteReader
            While dr.Read()
                ' Columns are read by ordinal: 0 is skipped, 1 is the item number and 15 is the
                ' date stamp. This is the same order that the UPDATE in btnUpdate_Click writes, so
                ' a change to the table layout breaks both. If several rows share the number, the
                ' last row read stays on screen.
                Me.tbSK.Text = (dr(1))
                Me.Description.Text = (dr(2))
                Me.TotalAvailable.Text = (dr(3))
                ' Category and Supplier are held in locals and only copied to the combo boxes
                ' after the loop, which sets their Text whether or not the value is among the
                ' loaded items.
                Category = (dr(4))
                Me.Manufacturer.Text = (dr(5))
                Supplier = (dr(6))
                Me.Cost.Text = (dr(7))
                Me.AvgCost.Text = (dr(8))
                Me.UnitOfMeasure.Text = (dr(9))
                Me.ReorderQty.Text = (dr(10))
                Me.AltltemNumber.Text = (dr(11))
                Me.ListPrice.Text = (dr(12))
                Me.MinStockLevel.Text = (dr(13))
                Me.MaxStockLevel.Text = (dr(14))
                Me.tbdate.Text = (dr(15))
             End While
            Me.Category1.Text = Category
            Me.Supplier1.Text = Supplier
        Catch ex As Exception
            ' Standard failure path: show the message, append it with a timestamp and an "End
            ' Error" marker to ErrorLog.txt, keep it in SendError, and call SendEmail only if the
            ' user answers Yes.
            MessageBox.Show(vbCrLf & ex.Message, "Error accessing logs.", MessageBoxButtons.OK, MessageBoxIcon.Error)
            w = File.AppendText(Application.StartupPath & "\Inventory Logs\ErrorLog.txt")
            w.WriteLine(ex.Message & " TimeStamp=" & Format(Now, "MM.dd.yyyy hh:mm:ss:tt"))
            w.WriteLine("End Error")
            w.Close()
            SendError = ex.Message
            If MessageBox.Show("Send Error Report to Developer", "Stockroom inventory", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then SendEmail()
        End Try
        ' Runs after both the success path and the error path, so the reader and connection are
        ' released before the next handler reuses dr and cn.
        dr.Close()
        cn.Close()
    End Sub

''' <summary>
''' Fills the Category1 drop-down with every category name in ascending order.
''' </summary>
Public Sub CategoryItems()
    Dim sqlCategory As String = Nothing
    Dim r As OleDbDataReader
    Dim dBcmd As OleDbCommand
    Dim i As Integer = 0
    Dim value1 As String = Nothing
    ' Clearing first lets btnRefreshCat_Click call this again without duplicating entries.
    Category1.Items.Clear()
    Dim dBcon As New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Application.StartupPath & "\Data.mdb")
    sqlCategory = "SELECT Category FROM Categorys ORDER BY Category Asc" '--Writes query to retrieve values from the database--'
    dBcmd = New OleDbCommand(sqlCategory, dBcon)
    ' The connection opens before the Try, so a failed Open goes to the caller without reaching
    ' the Finally.
    dBcon.Open()
    Try
        r = dBcmd.ExecuteReader
        While r.Read()
            ' The query selects one column, so FieldCount is 1 and value1 is column 0. With more
            ' columns only the last one would be added. CStr raises an exception on a null name,
            ' and the Finally still closes the connection.
            For i = 0 To r.FieldCount - 1
                value1 = CStr(r.Item(i))
            Next
            Category1.Items.Add(value1)
        End While
    Finally
        ' Closing the connection also ends the reader, which is never closed on its own.
        dBcon.Close()
    End Try
End Sub

''' <summary>
''' Mirrors CategoryItems for the Supplier1 drop-down, using supplier names from Suppliers.
''' </summary>
Public Sub SupplierItems()
        Dim sqlSupplier As String = Nothing
        Dim r As OleDbDataReader
        Dim dBcmd As OleDbCommand
        Dim i As Integer = 0
        Dim value1 As String = Nothing
        Supplier1.Items.Clear()
        Dim dBcon As New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Application.StartupPath & "\Data.mdb")
        sqlSupplier = "SELECT SupplierName FROM Suppliers ORDER BY SupplierName Asc" '--Writes query to retrieve values from the database--'
        dBcmd = New OleDbCommand(sqlSupplier, dBcon)
        dBcon.Open()
        Try
            r = dBcmd.ExecuteReader
            While r.Read()
                For i = 0 To r.FieldCount - 1
                    value1 = CStr(r.Item(i))
                Next
                Supplier1.Items.Add(value1)
            End While
        Finally
            dBcon.Close()
        End Try
    End Sub

    Public Sub load_Company()
        Try
            cn = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "\Data.mdb;")
            cn.Open()
            cmd = New OleDbCommand("select * from CompanyInfo", cn)
            dr = cmd.ExecuteReader
            While dr.Read()
                ' Sets the window title to column 1 of CompanyInfo plus a fixed suffix. With
                ' several rows, the last one read wins.
                Me.Text = dr(1) + " Bata1"
            End While
        Catch ex As Exception
            MessageBox.Show(vbCrLf & ex.Message, "Error accessing logs.", MessageBoxButtons.OK, MessageBoxIcon.Error)
            w = File.AppendText(Application.StartupPath & "\Inventory Logs\ErrorLog.txt")
            w.WriteLine(ex.Message & " TimeStamp=" & Format(Now, "MM.dd.yyyy hh:mm:ss:tt"))
            w.WriteLine("End Error")
            w.Close()
            SendError = ex.Message
            If MessageBox.Show("Send Error Report to Developer", "Stockroom inventory", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then SendEmail()
        End Try
        dr.Close()
        cn.Close()
    End Sub

    ''' <summary>
    ''' Reads the Config table into AutoDete and StartU. Only AutoDete is acted on here.
    ''' </summary>
    Private Sub Options_Load()
        Try
            cn = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "\Data.mdb;")
            cn.Open()
            cmd = New OleDbCommand("select * from Config", cn)
            dr = cmd.ExecuteReader
            While dr.Read()
                ' With several Config rows, the last row's values are kept.
                Me.AutoDete = (dr(1))
                Me.StartU = (dr(2))
            End While
            ' A stored "0" turns automatic detection off by disabling the AutoIN and AutoOUT
            ' controls. Any other value leaves them as they were.
            If Me.AutoDete = "0" Then
                Me.AutoIN.Enabled = False
                Me.AutoOUT.Enabled = False
            End If

        Catch ex As Exception
            MessageBox.Show(vbCrLf & ex.Message, "Error accessing logs.", MessageBoxButtons.OK, MessageBoxIcon.Error)
            w = File.AppendText(Application.StartupPath & "\Inventory Logs\ErrorLog.txt")
            w.WriteLine(ex.Message & " TimeStamp=" & Format(Now, "MM.dd.yyyy hh:mm:ss:tt"))
            w.WriteLine("End Error")
            w.Close()
            SendError = ex.Message
            If MessageBox.Show("Send Error Report to Developer", "Stockroom inventory", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then SendEmail()
        End Try
        dr.Close()
        cn.Close()
    End Sub


Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' CreateMDB runs before any method here opens Data.mdb. The list loads then run in a fixed
        ' order: items, categories, suppliers.
        CreateMDB()
        load_Inventory()
        ItemLoad()
        CategoryItems()
        SupplierItems()
        ' Prefills today's date in the same MM/dd/yyyy form that btnclearF_Click and
        ' btnUpdate_Click use.
        tbdate.Text = Format(Now, "MM/dd/yyyy")
        AddNewFolders()
        load_Company()
        Options_Load()
        AddLogFolders()

        ' From here on, a failure in any line, including LoadKey, is skipped silently and the next
        ' line runs.
        On Error Resume Next
        PCUser = SystemInformation.UserName
        StatusBarPanel1.Text = "User: " & SystemInformation.UserName
        StatusBarPanel2.Text = "Time: " & Format(Now, "hh:mm:ss:tt")
    LoadKey()
End Sub

 ''' <summary>
 ''' Keeps the clock panel current. Errors are ignored so that a timer tick never raises a dialog.
 ''' </summary>
 Private Sub Time_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Time.Tick
        On Error Resume Next
        StatusBarPanel2.Text = "Time: " & Format(Now, "hh:mm:ss:tt")
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        ' Delete runs only when the user confirms with Yes.
        If MessageBox.Show("This will Delete the selected item. Do you wont to continuo?", "ZALSANOR Inventory", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then Delete()
    End Sub

    Sub Delete()
        Dim selectedOption As String
        ' The key is the EditItem selection, not the BarCode/SN# text box, so changing tbSK by
        ' hand does not change which row is deleted.
        selectedOption = CType(EditItem.SelectedItem, String)
        Try
            cn = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "\Data.mdb;")
            cn.Open()
            str = "DELETE FROM Inventory WHERE ItemNumber = ?"
            cmd = New OleDbCommand(str, cn)
            cmd.Parameters.AddWithValue("@ItemNumber", If(selectedOption, ""))
            ' icount is the number of rows removed, normally 0 or 1. Deletelog writes it as
            ' NumberOFItems.
            icount = cmd.ExecuteNonQuery()
            StatusBarPanel3.Text = "Items Deleted " & icount
            ' The log is written before btnclearF is clicked, because Deletelog reads tbSK and
            ' Description, which still hold the deleted item's values at this point.
            Deletelog()
            ' Starts the one-shot ReloadInven timer, which refreshes the lists once more and
            ' re-enables btnAddItem.
            ReloadInven.Enabled = True
            btnclearF.PerformClick()
        Catch ex As Exception
            MessageBox.Show(vbCrLf & ex.Message, "Error accessing logs.", MessageBoxButtons.OK, MessageBoxIcon.Error)
            w = File.AppendText(Application.StartupPath & "\Inventory Logs\ErrorLog.txt")
            w.WriteLine(ex.Message & " TimeStamp=" & Format(Now, "MM.dd.yyyy hh:mm:ss:tt"))
            w.WriteLine("End Error")
            w.Close()
            SendError = ex.Message
            If MessageBox.Show("Send Error Report to Developer", "Stockroom inventory", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then SendEmail()
        End Try
        cn.Close()
    End Sub

    Public Sub Deletelog()
        ' Logging failures are ignored so that they cannot undo or interrupt a delete that already
        ' succeeded.
        On Error Resume Next
        ' Each day gets its own file, named with MM.dd.yyyy followed by " InventoryLog.txt".
        ' AppendText creates the file on its first write of the day.
        w = File.AppendText(Application.StartupPath & "\Inventory Logs\" & Format(Now, "MM.dd.yyyy") & " InventoryLog.txt")
        w.WriteLine("Inventory Item Deleted By " & PCUser & ": " & "SN#=" & tbSK.Text & " " & "Description=" & Description.Text & " NumberOFItems=" & icount.ToString() & " TimeStamp=" & Format(Now, "hh:mm:ss:tt"))
        w.Close()
    End Sub

    ''' <summary>
    ''' Writes the edit fields back to the row selected in EditItem, which lets the item number
    ''' itself change.
    ''' </summary>
    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdate.Click
        Dim selectedOption As String
        Dim selectedOption2 As String
        Dim selectedOption3 As String
        Try
            selectedOption = CType(Category1.SelectedItem, String)
            selectedOption3 = CType(Supplier1.SelectedItem, String)
            ' The date stamp is reset to today before it is bound, so every update records when it
            ' happened, as the question_Click help text describes.
            tbdate.Text = Format(Now, "MM/dd/yyyy")
            selectedOption2 = CType(EditItem.SelectedItem, String)
            cn = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "\Data.mdb;")
            cn.Open()
            ' Sixteen positional placeholders: fifteen new values, then the old item number for
            ' the WHERE clause. The AddWithValue calls below must stay in this exact order.
            str = "UPDATE Inventory SET ItemNumber = ?, Description = ?, TotalAvailable = ?, Category = ?, Manufacturer = ?, Supplier = ?, Cost = ?, AvgCost = ?, UnitOfMeasure = ?, ReorderQty = ?, AltltemNumber = ?, ListPrice = ?, MinStockLevel = ?, MaxStockLevel = ?, DateStamp = ? WHERE ItemNumber = ?"
            cmd = New OleDbCommand(str, cn)
            ' All values are bound as text from the boxes, so the database converts them into the
            ' column types. A value it cannot convert ends in the Catch.
            cmd.Parameters.AddWithValue("@ItemNumber", tbSK.Text)
            cmd.Parameters.AddWithValue("@Description", Description.Text)
            cmd.Parameters.AddWithValue("@TotalAvailable", TotalAvailable.Text)
            cmd.Parameters.AddWithValue("@Category", If(selectedOption, ""))
            cmd.Parameters.AddWithValue("@Manufacturer", Manufacturer.Text)
            cmd.Parameters.AddWithValue("@Supplier", If(selectedOption3, ""))
            cmd.Parameters.AddWithValue("@Cost", Cost.Text)
            cmd.Parameters.AddWithValue("@AvgCost", AvgCost.Text)
            cmd.Parameters.AddWithValue("@UnitOfMeasure", UnitOfMeasure.Text)
            cmd.Parameters.AddWithValue("@ReorderQty", ReorderQty.Text)
            cmd.Parameters.AddWithValue("@AltltemNumber", AltltemNumber.Text)
            cmd.Parameters.AddWithValue("@ListPrice", ListPrice.Text)
            cmd.Parameters.AddWithValue("@MinStockLevel", MinStockLevel.Text)
            cmd.Parameters.AddWithValue("@MaxStockLevel", MaxStockLevel.Text)
            cmd.Parameters.AddWithValue("@DateStamp", tbdate.Text)
            ' Example: with EditItem on "A1" and tbSK changed to "A2", the row found by "A1" now
            ' gets "A2" as its item number.
            cmd.Parameters.AddWithValue("@OldItemNumber", If(selectedOption2, ""))
            icount = cmd.ExecuteNonQuery()
            StatusBarPanel3.Text = "Updates Saved " & icount
            ' As in Delete, the log line is written before the fields are cleared, so it shows the
            ' saved values.
            Updatelog()
            btnclearF.PerformClick()
            ReloadInven.Enabled = True
        Catch ex As Exception
            MessageBox.Show(vbCrLf & ex.Message, "Error accessing logs.", MessageBoxButtons.OK, MessageBoxIcon.Error)
            w = File.AppendText(Application.StartupPath & "\Inventory Logs\ErrorLog.txt")
            w.WriteLine(ex.Message & " TimeStamp=" & Format(Now, "MM.dd.yyyy hh:mm:ss:tt"))
            w.WriteLine("End Error")
            w.Close()
            SendError = ex.Message
            If MessageBox.Show("Send Error Report to Developer", "Stockroom inventory", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then SendEmail()
        End Try
        cn.Close()
    End Sub

    Public Sub Updatelog()
        On Error Resume Next
        ' Shares the per-day file with Deletelog and differs only in the wording of the action.
        w = File.AppendText(Application.StartupPath & "\Inventory Logs\" & Format(Now, "MM.dd.yyyy") & " InventoryLog.txt")
        w.WriteLine("Inventory Item Updated By " & PCUser & ": " & "SN#=" & tbSK.Text & " " & "Description=" & Description.Text & " NumberOFItems=" & icount.ToString() & " TimeStamp=" & Format(Now, "hh:mm:ss:tt"))
        w.Close()
    End Sub


    ''' <summary>
    ''' Also runs through PerformClick after each delete and update, so the reloads below happen
    ''' after every change.
    ''' </summary>
    Private Sub btnclearF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnclearF.Click
        tbSK.Text = ""
        Description.Text = ""
        TotalAvailable.Text = ""
        Manufacturer.Text = ""
        Cost.Text = ""
        AvgCost.Text = ""
        UnitOfMeasure.Text = ""
        ReorderQty.Text = ""
        AltltemNumber.Text = ""
        ListPrice.Text = ""
        MinStockLevel.Text = ""
        MaxStockLevel.Text = ""
        ' The date box is refilled with today rather than blanked, ready for a new item.
        tbdate.Text = Format(Now, "MM/dd/yyyy")
        Category1.Text = ""
        Supplier1.Text = ""
        load_Inventory()
        ItemLoad()
    End Sub


    Private Sub btnAddCategory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddCategory.Click
        ' Add_Categorys opens without blocking. Categories it adds appear in Category1 only after
        ' btnRefreshCat_Click runs CategoryItems.
        Dim x As New Add_Categorys()
        x.Show()
    End Sub

    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem4.Click
        Dim y As New Add_Categorys()
        y.Show()
    End Sub

    Private Sub btnAddSupplier_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddSupplier.Click
        ' Like the category form, suppliers added here appear only after btnRefreshSup_Click.
        Dim S1 As New Add_Suppliers()
        S1.Show()
    End Sub


    Private Sub MenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem5.Click
        Dim y1 As New Add_Suppliers()
        y1.Show()
    End Sub

    Private Sub btnRefreshCat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefreshCat.Click
        ' Reloads the item lists together with the category list.
        load_Inventory()
        ItemLoad()
        CategoryItems()
    End Sub

    Private Sub btnRefreshSup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefreshSup.Click
        load_Inventory()
        ItemLoad()
        SupplierItems()
    End Sub

    Private Sub MenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem8.Click
        Dim b1 As New AboutBox1()
        b1.Show()
    End Sub

    ''' <summary>
    ''' End stops the whole application at once. It does not close the form in the usual way.
    ''' </summary>
    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        End
    End Sub

    Private Sub btnViewInventory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnViewInventory.Click
        Dim v1 As New View_Inventory()
        v1.Show()
    End Sub

    Private Sub MenuItem9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem9.Click
        Dim x1 As New Select_Report()
        x1.Show()
    End Sub

    Private Sub btnInveReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInveReport.Click
        Dim y1 As New Select_Report()
        y1.Show()
    End Sub

    Private Sub btnCompanyInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCompanyInfo.Click
        Dim i1 As New Company_Info()
        i1.Show()
    End Sub

    Private Sub MenuItem12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem12.Click
        Dim EM As New Email()
        EM.Show()
    End Sub

    Private Sub MenuItem14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem14.Click
        System.Diagnostics.Process.Start("http://www.software-vendor.example/Products.html")
    End Sub

    Private Sub question_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles question.Click
        MessageBox.Show("The date Stamp box automatically sets the Data for every new item and when you update an item the date is updated so will the Check IN & Check OUT Buttons this is dun for the reporting system.", "Stockroom inventory", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Private Sub question1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles question1.Click
        MessageBox.Show("The Edit Item dropdown box is used to edit existing items in the data base it should not be used for Checking items IN or OUT of inventory.", "Stockroom inventory", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Private Sub SNHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SNHelp.Click
        MessageBox.Show("The BarCode/SN# is your item number/Barcode and should be different for each item in your Inventory.", "Stockroom inventory", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Private Sub btnUpdates_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdates.Click
        ' CallProcess ends this application after starting the updater.
        CallProcess(Application.StartupPath & "\Live Update.exe")
    End Sub
    'Void to start any process from the file path
    Private Sub CallProcess(ByVal path As String)
        ' Starts the program at path. Close only releases this Process object and leaves the
        ' started program running. The End that follows then exits this application.
        Dim p As New Process()
        p.StartInfo.FileName = path
        p.Start()
        p.Close()
        End
    End Sub

    Private Sub tbOptions_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbOptions.Click
        Dim x As New Options()
        x.Show()
    End Sub

    Private Sub btnViewSupp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnViewSupp.Click
        Dim v As New View_Suppliers()
        v.Show()
    End Sub

    Private Sub btnViewCat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnViewCat.Click
        Dim v As New View_Categorys()
        v.Show()
    End Sub

    Public Sub AddLogFolders()
        ' MkDir raises an error when the folder already exists, and Resume Next skips it, so
        ' repeated startups are harmless.
        On Error Resume Next
        Dim nFolder As String = Application.StartupPath & "\Inventory Logs"
        MkDir(nFolder)
    End Sub

    Private Sub MenuItem20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem20.Click
        Dim v As New View_Logs()
        v.Show()
    End Sub

    Private Sub ReloadInven_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReloadInven.Tick
        ' Stopping first makes the timer fire once for each time Delete or btnUpdate_Click enables
        ' it.
        ReloadInven.Stop()
        load_Inventory()
        ItemLoad()
        ' Puts btnAddItem back into an enabled state after the lists have been reloaded.
        btnAddItem.Enabled = True
    End Sub
    

    Private Sub btnSuppReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSuppReport.Click
        Dim P As New Print_Report
        Dim CR As New SuppliersReport
        ' The report object is attached before Show, so the viewer has it when the form opens.
        P.CrystalReportViewer1.ReportSource = CR
        P.Text = "Print Suppliers"
        P.Show()
    End Sub

    Private Sub btnCatReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCatReport.Click
        Dim P As New Print_Report
        Dim CR2 As New CategorysReport
        P.CrystalReportViewer1.ReportSource = CR2
        P.Text = "Print Categorys"
        P.Show()
    End Sub

    Private Sub btnFTP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFTP.Click
        Dim x As New FTP_Client
        x.Show()
    End Sub

    Private Sub MenuItem24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem24.Click
        Dim x As New Help
        x.Show()
    End Sub

    ''' <summary>
    ''' Same lookup as EditItem_SelectedIndexChanged, but keyed by the text typed or scanned into
    ''' BarCode, with the same column layout.
    ''' </summary>
    Private Sub tbnCheckIN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbnCheckIN.Click
        Dim Category As String
        Dim Supplier As String

        Try
            cn = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "\Data.mdb;")
            cn.Open()
            cmd = New OleDbCommand("select * from Inventory WHERE ItemNumber = ?", cn)
            cmd.Parameters.AddWithValue("@ItemNumber", BarCode.Text)
            dr = cmd.ExecuteReader
            While dr.Read()
                Me.tbSK.Text = (dr(1))
                Me.Description.Text = (dr(2))
                Me.TotalAvailable.Text = (dr(3))
                Category = (dr(4))
                Me.Manufacturer.Text = (dr(5))
                Supplier = (dr(6))
                Me.Cost.Text = (dr(7))
                Me.AvgCost.Text = (dr(8))
                Me.UnitOfMeasure.Text = (dr(9))
                Me.ReorderQty.Text = (dr(10))
                Me.AltltemNumber.Text = (dr(11))
                Me.ListPrice.Text = (dr(12))
                Me.MinStockLevel.Text = (dr(13))
                Me.MaxStockLevel.Text = (dr(14))
                Me.tbdate.Text = (dr(15))
            End While
            Me.Category1.Text = Category
            Me.Supplier1.Text = Supplier
            ' CheckinTimer ticks only after the reader and the connection have been closed, and
            ' a lookup that fails leaves it off.
            CheckinTimer.Enabled = True
        Catch ex As Exception
            MessageBox.Show(vbCrLf & ex.Message, "Error accessing logs.", MessageBoxButtons.OK, MessageBoxIcon.Error)
            w = File.AppendText(Application.StartupPath & "\Inventory Logs\ErrorLog.txt")
            w.WriteLine(ex.Message & " TimeStamp=" & Format(Now, "MM.dd.yyyy hh:mm:ss:tt"))
            w.WriteLine("End Error")
            w.Close()
            SendError = ex.Message
            If MessageBox.Show("Send Error Report to Developer", "Stockroom inventory", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then SendEmail()
        End Try
        ' Both the reader and the connection are closed after either path, before CheckinTimer
        ' next ticks.
        dr.Close()
        cn.Close()
    End Sub

End Class
