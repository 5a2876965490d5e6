Imports System.Data.OleDb
Imports System.Net.Mail
Imports FreeSMTP
Imports System.Data.SqlClient
Imports System.Data.SqlTypes
Imports System.Web.Services
Imports FTP_NET

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs first at start: when Data.mdb is missing beside the program, creates it with its tables,
    ''' and the one CompanyInfo row and one Config row that their UPDATEs change. Later starts leave
    ''' the file alone. The columns follow the order in which the forms read them by index.
    ''' </summary>
    Public Sub CreateMDB()
        Dim FilePath As String = Application.StartupPath & "\Data.mdb"
        If fso.FileExists(FilePath) Then Exit Sub
        Dim ConnString As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FilePath & ";"
        Dim cat As New ADOX.Catalog()
        cat.Create(ConnString)
        cn = New OleDbConnection(ConnString)
        cn.Open()
        For Each str In New String() { _
            "CREATE TABLE Inventory (ID INTEGER, ItemNumber TEXT(255), Description TEXT(255), TotalAvailable TEXT(255), Category TEXT(255), Manufacturer TEXT(255), Supplier TEXT(255), Cost TEXT(255), AvgCost TEXT(255), UnitOfMeasure TEXT(255), ReorderQty TEXT(255), AltltemNumber TEXT(255), ListPrice TEXT(255), MinStockLevel TEXT(255), MaxStockLevel TEXT(255), DateStamp TEXT(255))", _
            "CREATE TABLE Categorys (ID INTEGER, Category TEXT(255), DateStamp TEXT(255))", _
            "CREATE TABLE Suppliers (ID INTEGER, SupplierName TEXT(255), ContactName TEXT(255), ContactTitle TEXT(255), Address TEXT(255), City TEXT(255), PostalCode TEXT(255), StateOrProvince TEXT(255), Country TEXT(255), PhoneNumber TEXT(255), FaxNumber TEXT(255), PaymentTerms TEXT(255), EmailAddress TEXT(255), Notes LONGTEXT)", _
            "CREATE TABLE CompanyInfo (ID INTEGER, CompanyName TEXT(255), Address TEXT(255), City TEXT(255), PostalCode TEXT(255), StateOrProvince TEXT(255), Country TEXT(255), PhoneNumber TEXT(255), FaxNumber TEXT(255), Notes LONGTEXT)", _
            "CREATE TABLE Config (ID INTEGER, AutoDetect TEXT(255), Startup TEXT(255))"}
            cmd = New OleDbCommand(str, cn)
            cmd.ExecuteNonQuery()
        Next
        ' Every column gets a value, because the forms put each one into a text box.
        cmd = New OleDbCommand("INSERT INTO CompanyInfo VALUES (?,?,?,?,?,?,?,?,?,?)", cn)
        cmd.Parameters.AddWithValue("@ID", 1)
        cmd.Parameters.AddWithValue("@CompanyName", "My Company")
        For i As Integer = 1 To 8
            cmd.Parameters.AddWithValue("?", "")
        Next
        cmd.ExecuteNonQuery()
        ' AutoDetect starts on and Startup off, as the "1" and "0" text that Options saves.
        cmd = New OleDbCommand("INSERT INTO Config VALUES (?,?,?)", cn)
        cmd.Parameters.AddWithValue("@ID", 1)
        cmd.Parameters.AddWithValue("@AutoDetect", "1")
        cmd.Parameters.AddWithValue("@Startup", "0")
        cmd.ExecuteNonQuery()
        cn.Close()
    End Sub

    ''' <summary>
    ''' Puts the number of Inventory rows into "# of Items"; SetTry reads it for the demo limit.
    ''' </summary>
    Public Sub load_Inventory()
        Dim dBcon As New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Application.StartupPath & "\Data.mdb")
        Dim dBcmd As New OleDbCommand("select COUNT(*) from Inventory", dBcon)
        dBcon.Open()
        Dim r As OleDbDataReader = dBcmd.ExecuteReader
        While r.Read()
            tbIDCount.Text = r(0)
        End While
        dBcon.Close()
    End Sub

    ''' <summary>
    ''' Rebuilds the Edit Item dropdown from the item numbers, in order. It keeps its own connection,
    ''' because it also runs inside handlers that are still using cn.
    ''' </summary>
    Public Sub ItemLoad()
        EditItem.Items.Clear()
        Dim dBcon As New OleDbConnection("Provider=Microsoft.Jet.OleDb.4.0;data source=" & Application.StartupPath & "\Data.mdb")
        Dim dBcmd As New OleDbCommand("SELECT ItemNumber FROM Inventory ORDER BY ItemNumber Asc", dBcon)
        dBcon.Open()
        Dim r As OleDbDataReader = dBcmd.ExecuteReader
        While r.Read()
            EditItem.Items.Add(CStr(r(0)))
        End While
        dBcon.Close()
    End Sub

    ''' <summary>
    ''' Adds the item in the fields as a new Inventory row, with the ID after the item count and
    ''' today's date. The button stays off until ReloadInven has reloaded the lists.
    ''' </summary>
    Private Sub btnAddItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddItem.Click
        btnAddItem.Enabled = False
        Try
            Dim Cat As String = Category1.SelectedItem
            Dim Supp As String = Supplier1.SelectedItem
            tbdate.Text = Format(Now, "MM/dd/yyyy")
            cn = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "\Data.mdb;")
            cn.Open()
            ' OleDb binds parameters by position, so these follow the table's column order.
            str = "INSERT INTO Inventory VALUES (?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?)"
            cmd = New OleDbCommand(str, cn)
            cmd.Parameters.AddWithValue("@ID", CInt(tbIDCount.Text) + 1)
            cmd.Parameters.AddWithValue("@ItemNumber", tbSK.Text)
            cmd.Parameters.AddWithValue("@Description", Description.Text)
            cmd.Parameters.AddWithValue("@TotalAvailable", TotalAvailable.Text)
            cmd.Parameters.AddWithValue("@Category", If(Cat, ""))
            cmd.Parameters.AddWithValue("@Manufacturer", Manufacturer.Text)
            cmd.Parameters.AddWithValue("@Supplier", If(Supp, ""))
            cmd.Parameters.AddWithValue("@Cost", Cost.Text)
            cmd.Parameters.AddWithValue("@AvgCost", AvgCost.Text)
            cmd.Parameters.AddWithValue("@UnitOfMeasure", UnitOfMeasure.Text)
            cmd.Parameters.AddWithValue("@ReorderQty", ReorderQty.Text)
            cmd.Parameters.AddWithValue("@AltltemNumber", AltltemNumber.Text)
            cmd.Parameters.AddWithValue("@ListPrice", ListPrice.Text)
            cmd.Parameters.AddWithValue("@MinStockLevel", MinStockLevel.Text)
            cmd.Parameters.AddWithValue("@MaxStockLevel", MaxStockLevel.Text)
            cmd.Parameters.AddWithValue("@DateStamp", tbdate.Text)
            icount = cmd.ExecuteNonQuery()
            StatusBarPanel3.Text = "Items Added " & icount
            ' The log reads tbSK and Description, so it runs before the form is cleared.
            Addlog()
            btnclearF.PerformClick()
        Catch ex As Exception
            MessageBox.Show(vbCrLf & ex.Message, "Error accessing logs.", MessageBoxButtons.OK, MessageBoxIcon.Error)
            w = IO.File.AppendText(Application.StartupPath & "\Inventory Logs\ErrorLog.txt")
            w.WriteLine(ex.Message & " TimeStamp=" & Format(Now, "MM.dd.yyyy hh:mm:ss:tt"))
            w.WriteLine("End Error")
            w.Close()
            SendError = ex.Message
            If MessageBox.Show("Send Error Report to Developer", "Stockroom inventory", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then SendEmail()
        End Try
        ReloadInven.Enabled = True
        cn.Close()
    End Sub

    Public Sub Addlog()
        On Error Resume Next
        w = IO.File.AppendText(Application.StartupPath & "\Inventory Logs\" & Format(Now, "MM.dd.yyyy") & " InventoryLog.txt")
        w.WriteLine("Inventory Item Added By " & PCUser & ": " & "SN#=" & tbSK.Text & " " & "Description=" & Description.Text & " NumberOFItems=" & TotalAvailable.Text & " TimeStamp=" & Format(Now, "hh:mm:ss:tt"))
        w.Close()
    End Sub

End Class
