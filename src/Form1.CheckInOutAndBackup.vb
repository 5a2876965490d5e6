' Records stock moving in and out of the Access file Data.mdb, which sits beside the executable,
' and keeps one backup copy of that file, exports it and restores it. Check-out first loads the
' item matching the bar code into the form's fields, then starts CheckOUTTimer, whose tick
' recomputes TotalAvailable and writes every field back with one UPDATE. CheckinTimer's tick does
' the same write with the quantity added instead of subtracted. The form-level cn, cmd, dr, w and
' SendError are shared by these methods, so each one opens its own new connection and overwrites
' them. Errors are shown, appended to ErrorLog.txt and kept in SendError, which SendEmail can send
' on request.
Imports System
Imports System.ComponentModel
Imports System.Windows.Forms
Imports System.Data.OleDb
Imports System.IO
Imports System.Runtime.Serialization.Formatters.Binary
Imports Scripting
Imports Quiksoft.FreeSMTP
Imports System.Security.Cryptography

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs once per start because it stops its own timer first. It sets the date stamp to today,
    ''' computes the new total from QtyBox, and writes all fields of the matching row back to
    ''' Inventory.
    ''' </summary>
    Private Sub CheckinTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckinTimer.Tick
        CheckinTimer.Stop()
        tbdate.Text = Format$(Now(), "MM/dd/yyyy")
        Dim calculate As New mcCalc
        Dim NewTotal As Double
        ' An empty or "0" bar code replaces the total with the quantity instead of adding to it.
        If BarCode.Text = "" Then
            TotalAvailable.Text = ""
            TotalAvailable.Text = QtyBox.Text
        Else
            If BarCode.Text = "0" Then
                TotalAvailable.Text = ""
                TotalAvailable.Text = QtyBox.Text
            Else
                ' The sum is built as text for mcCalc.evaluate. With QtyBox "5" and TotalAvailable
                ' "12", the string passed is "5+12". The Double returned is written back into
                ' TotalAvailable and then sent as the new total.
                NewTotal = calculate.evaluate(QtyBox.Text & "+" & TotalAvailable.Text)
                TotalAvailable.Text = NewTotal
            End If
        End If
        Try
            ' SelectedItem is Nothing when no list entry is selected. The If(Cat, "") and If(Supp,
            ' "") below then store an empty string instead of a null.
            Dim Cat As String = Category1.SelectedItem
            Dim Supp As String = Supplier1.SelectedItem

            cn = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "\Data.mdb;")
            cn.Open()
            ' OLE DB binds "?" placeholders by position, not by name. The sixteen AddWithValue
            ' calls must follow the SET list in order and end with the WHERE value, or values land
            ' in the wrong columns.
            str = "UPDATE Inventory SET ItemNumber = ?, Description = ?, TotalAvailable = ?, Category = ?, Manufacturer = ?, Supplier = ?, Cost = ?, AvgCost = ?, UnitOfMeasure = ?, ReorderQty = ?, AltltemNumber = ?, ListPrice = ?, MinStockLevel = ?, MaxStockLevel = ?, DateStamp = ? WHERE ItemNumber = ?"

            cmd = New OleDbCommand(str, cn)
            ' ItemNumber is rewritten from tbSK, while the row is found by BarCode in the last
            ' parameter. The two can differ, so the item number can change here.
            cmd.Parameters.AddWithValue("?", tbSK.Text)
            cmd.Parameters.AddWithValue("?", Description.Text)
            cmd.Parameters.AddWithValue("?", TotalAvailable.Text)
            cmd.Parameters.AddWithValue("?", If(Cat, ""))
            cmd.Parameters.AddWithValue("?", Manufacturer.Text)
            cmd.Parameters.AddWithValue("?", If(Supp, ""))
            cmd.Parameters.AddWithValue("?", Cost.Text)
            cmd.Parameters.AddWithValue("?", AvgCost.Text)
            cmd.Parameters.AddWithValue("?", UnitOfMeasure.Text)
            cmd.Parameters.AddWithValue("?", ReorderQty.Text)
            cmd.Parameters.AddWithValue("?", AltltemNumber.Text)
            cmd.Parameters.AddWithValue("?", ListPrice.Text)
            cmd.Parameters.AddWithValue("?", MinStockLevel.Text)
            cmd.Parameters.AddWithValue("?", MaxStockLevel.Text)
            cmd.Parameters.AddWithValue("?", tbdate.Text)
            cmd.Parameters.AddWithValue("?", BarCode.Text)
            ' icount is the number of rows changed. When it is 0 no item has that bar code, and the
            ' error goes to the Catch instead of the label and log below.
            icount = cmd.ExecuteNonQuery()
            If icount = 0 Then Throw New Exception("No item has the bar code " & BarCode.Text)
            ' These steps run only after a row was really updated: label, daily log, form clear
            ' and reload. Focus and SelectAll make the next scan replace the old bar code.
            lbInfoBox.Text = QtyBox.Text & " Checked IN"
            CheckINlog()
            btnclearF.PerformClick()
            ReloadInven.Enabled = True
            BarCode.Focus()
            BarCode.SelectAll()
        Catch ex As Exception
            ' The same handler pattern is used throughout. It shows the message, appends it with a
            ' timestamp and an "End Error" line to ErrorLog.txt, and keeps it in SendError.
            ' SendEmail reads that value when the user answers Yes.
            MessageBox.Show(vbCrLf & ex.Message, "Error accessing logs.", MessageBoxButtons.OK, MessageBoxIcon.Error)
            w = File.AppendText(Application.StartupPath & "\Inventory Logs\ErrorLog" & ".txt")
            w.WriteLine(ex.Message & " TimeStamp=" & Format$(Now(), "MM.dd.yyyy hh:mm:ss:tt"))
            w.WriteLine("End Error")
            w.Close()
            SendError = ex.Message

            If MessageBox.Show("Send Error Report to Developer", "Oakdale's inventory", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = vbYes Then
                SendEmail()
            End If
        End Try
        ' Outside the Try, so the connection is closed whether the update worked or failed.
        cn.Close()

    End Sub
    ''' <summary>
    ''' Appends one line to a log file named for the current day, "MM.dd.yyyy InventoryLog.txt". On
    ''' Error Resume Next means a log write that fails does not interrupt the check-in.
    ''' </summary>
    Sub CheckINlog()
        On Error Resume Next
        w = File.AppendText(Application.StartupPath & "\Inventory Logs\" & Format$(Now(), "MM.dd.yyyy") & " InventoryLog" & ".txt")
        w.WriteLine("Item Checked IN By " & PCUser & ": " & "SN#=" & tbSK.Text & " " & "Description=" & Description.Text & " Number OF Items Checked IN=" & QtyBox.Text & " TimeStamp=" & Format$(Now(), "hh:mm:ss:tt"))
        w.Close()
    End Sub
    ''' <summary>
    ''' Loads columns 1 to 15 of the matching row into the form; column 0 is not read. If several
    ''' rows match, the last one wins. If none match, the fields keep their old values, the timer
    ''' still starts, and its UPDATE then changes no row and reports the missing bar code.
    ''' </summary>
    Private Sub btnCheckOUT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCheckOUT.Click

        Try
            Dim strCategory As String
            Dim strSupplier As String

            cn = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "\Data.mdb;")
            cn.Open()
            cmd = New OleDbCommand("select * from Inventory WHERE ItemNumber = ?", cn)
            cmd.Parameters.AddWithValue("?", BarCode.Text)
            dr = cmd.ExecuteReader

            While dr.Read()
                ' A null column cannot be converted to a String, so it throws
                ' InvalidCastException. That jumps to the Catch before the timer is enabled.
                tbSK.Text = dr(1)
                Description.Text = dr(2)
                TotalAvailable.Text = dr(3)
                strCategory = dr(4)
                Manufacturer.Text = dr(5)
                strSupplier = dr(6)
                Cost.Text = dr(7)
                AvgCost.Text = dr(8)
                UnitOfMeasure.Text = dr(9)
                ReorderQty.Text = dr(10)
                AltltemNumber.Text = dr(11)
                ListPrice.Text = dr(12)
                MinStockLevel.Text = dr(13)
                MaxStockLevel.Text = dr(14)
                tbdate.Text = dr(15)
            End While
            ' The tick later reads SelectedItem, not Text, from these two lists when it builds the
            ' update.
            Category1.Text = strCategory
            Supplier1.Text = strSupplier
            ' The check-out update runs from this timer's tick, after the fields are loaded. A
            ' lookup that fails leaves the timer off, so no partly loaded fields are written.
            CheckOUTTimer.Enabled = True
        Catch ex As Exception
            MessageBox.Show(vbCrLf & ex.Message, "Error accessing logs.", MessageBoxButtons.OK, MessageBoxIcon.Error)
            w = File.AppendText(Application.StartupPath & "\Inventory Logs\ErrorLog" & ".txt")
            w.WriteLine(ex.Message & " TimeStamp=" & Format$(Now(), "MM.dd.yyyy hh:mm:ss:tt"))
            w.WriteLine("End Error")
            w.Close()
            SendError = ex.Message

            If MessageBox.Show("Send Error Report to Developer", "Oakdale's inventory", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = vbYes Then
                SendEmail()
            End If
        End Try
        ' The reader and the connection are closed after the Try on both paths.
        dr.Close()
        cn.Close()
    End Sub
    ''' <summary>
    ''' The check-out version of CheckinTimer_Tick. When the bar code is empty or "0", the total is
    ''' left as loaded instead of being reduced.
    ''' </summary>
    Private Sub CheckOUTTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckOUTTimer.Tick
        CheckOUTTimer.Stop()
        tbdate.Text = Format$(Now(), "MM/dd/yyyy")
        Dim calculate As New mcCalc
        Dim NewTotal As Double
        If BarCode.Text = "" Then

        Else
            If BarCode.Text = "0" Then

            Else
                ' The difference is built as text. With TotalAvailable "12" and QtyBox "5", the
                ' string passed is "12-5", and the result becomes the new TotalAvailable.
                NewTotal = calculate.evaluate(TotalAvailable.Text & "-" & QtyBox.Text)
                TotalAvailable.Text = NewTotal
            End If
        End If
        Try
            Dim Cat As String = Category1.SelectedItem
            Dim Supp As String = Supplier1.SelectedItem

            cn = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "\Data.mdb;")
            cn.Open()
            ' Same statement and the same positional parameter order as in the check-in tick.
            str = "UPDATE Inventory SET ItemNumber = ?, Description = ?, TotalAvailable = ?, Category = ?, Manufacturer = ?, Supplier = ?, Cost = ?, AvgCost = ?, UnitOfMeasure = ?, ReorderQty = ?, AltltemNumber = ?, ListPrice = ?, MinStockLevel = ?, MaxStockLevel = ?, DateStamp = ? WHERE ItemNumber = ?"

            cmd = New OleDbCommand(str, cn)
            cmd.Parameters.AddWithValue("?", tbSK.Text)
            cmd.Parameters.AddWithValue("?", Description.Text)
            cmd.Parameters.AddWithValue("?", TotalAvailable.Text)
            cmd.Parameters.AddWithValue("?", If(Cat, ""))
            cmd.Parameters.AddWithValue("?", Manufacturer.Text)
            cmd.Parameters.AddWithValue("?", If(Supp, ""))
            cmd.Parameters.AddWithValue("?", Cost.Text)
            cmd.Parameters.AddWithValue("?", AvgCost.Text)
            cmd.Parameters.AddWithValue("?", UnitOfMeasure.Text)
            cmd.Parameters.AddWithValue("?", ReorderQty.Text)
            cmd.Parameters.AddWithValue("?", AltltemNumber.Text)
            cmd.Parameters.AddWithValue("?", ListPrice.Text)
            cmd.Parameters.AddWithValue("?", MinStockLevel.Text)
            cmd.Parameters.AddWithValue("?", MaxStockLevel.Text)
            cmd.Parameters.AddWithValue("?", tbdate.Text)
            cmd.Parameters.AddWithValue("?", BarCode.Text)
            icount = cmd.ExecuteNonQuery()
            If icount = 0 Then Throw New Exception("No item has the bar code " & BarCode.Text)
            lbInfoBox.Text = QtyBox.Text & " Checked OUT"
            CheckOUTlog()
            btnclearF.PerformClick()
            ReloadInven.Enabled = True
            BarCode.Focus()
            BarCode.SelectAll()
        Catch ex As Exception
            MessageBox.Show(vbCrLf & ex.Message, "Error accessing logs.", MessageBoxButtons.OK, MessageBoxIcon.Error)
            w = File.AppendText(Application.StartupPath & "\Inventory Logs\ErrorLog" & ".txt")
            w.WriteLine(ex.Message & " TimeStamp=" & Format$(Now(), "MM.dd.yyyy hh:mm:ss:tt"))
            w.WriteLine("End Error")
            w.Close()
            SendError = ex.Message

            If MessageBox.Show("Send Error Report to Developer", "Oakdale's inventory", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = vbYes Then
                SendEmail()
            End If
        End Try
        cn.Close()
    End Sub
    ''' <summary>
    ''' The check-out line goes into the same daily log file as check-ins, so one file holds both
    ''' kinds of movement in time order.
    ''' </summary>
    Sub CheckOUTlog()
        On Error Resume Next
        w = File.AppendText(Application.StartupPath & "\Inventory Logs\" & Format$(Now(), "MM.dd.yyyy") & " InventoryLog" & ".txt")
        w.WriteLine("Item Checked OUT By " & PCUser & ": " & "SN#=" & tbSK.Text & " " & "Description=" & Description.Text & " Number OF Items Checked OUT=" & QtyBox.Text & " TimeStamp=" & Format$(Now(), "hh:mm:ss:tt"))
        w.Close()
    End Sub
    Private Sub btnBackup_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBackup.Click
        Backup()
    End Sub
    ''' <summary>
    ''' MkDir raises an error when the folder already exists. On Error Resume Next ignores it, so
    ''' calling this again is harmless.
    ''' </summary>
    Sub AddNewFolders()
        On Error Resume Next
        MkDir(Application.StartupPath & "\Inventory Backup")
    End Sub
    ''' <summary>
    ''' Backup cases: with both files present, the old backup is deleted and replaced. With only
    ''' Data.mdb, it is copied. With no Data.mdb, nothing is deleted or copied.
    ''' </summary>
    Private Sub Backup()
        Dim FilePath As String = Application.StartupPath & "\Inventory Backup\Inventory.mdb"
        ' File.Copy does not overwrite, so the old backup is removed first, but only when there is
        ' a Data.mdb to replace it. Only one backup is ever kept.
        If fso.FileExists(FilePath) And fso.FileExists(Application.StartupPath & "\Data.mdb") Then
            Kill(Application.StartupPath & "\Inventory Backup\Inventory.mdb")
        Else

        End If
        Try

            Dim f1 As String = Application.StartupPath & "\Data.mdb"
            Dim f2 As String = Application.StartupPath & "\Inventory Backup\Inventory.mdb"

            If System.IO.File.Exists(f1) Then
                System.IO.File.Copy(f1, f2)
                ' The log and the status text are updated only after File.Copy returns without
                ' error.
                Backuplog()
                StatusBarPanel3.Text = "File Copied Successfully"
            End If

        Catch ex As Exception
            ' This handler logs and sends ex.ToString, which includes the stack trace. The
            ' check-in and check-out handlers keep only ex.Message.
            MsgBox(ex.ToString(), (MsgBoxStyle.Information + MsgBoxStyle.OkOnly), Me.Text)
            w = File.AppendText(Application.StartupPath & "\Inventory Logs\ErrorLog" & ".txt")
            w.WriteLine(ex.ToString & " TimeStamp=" & Format$(Now(), "MM.dd.yyyy hh:mm:ss:tt"))
            w.WriteLine("End Error")
            w.Close()
            SendError = ex.ToString()

            If MessageBox.Show("Send Error Report to Developer", "Oakdale's inventory", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = vbYes Then
                SendEmail()
            End If
        End Try
    End Sub
    Sub Backuplog()
        On Error Resume Next
        w = File.AppendText(Application.StartupPath & "\Inventory Logs\" & Format$(Now(), "MM.dd.yyyy") & " InventoryLog" & ".txt")
        w.WriteLine("New Backup Copied Successfully By " & PCUser & ": " & Format$(Now(), "MM.dd.yyyy"))
        w.Close()
    End Sub
    ''' <summary>
    ''' Restore runs only after the user answers Yes to the warning.
    ''' </summary>
    Private Sub MenuItem17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem17.Click
        If MessageBox.Show("This will delete your database and Restore your last backup", "Oakdale's inventory", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = vbYes Then
            Restore()
        End If
    End Sub
    ''' <summary>
    ''' The mirror of Backup: the backup is copied over Data.mdb. The same delete-then-copy order is
    ''' needed because File.Copy will not replace an existing file.
    ''' </summary>
    Private Sub Restore()
        Try
            Dim FilePath As String = Application.StartupPath & "\Data.mdb"
            ' Data.mdb is deleted only when there is a backup to copy over it. If no backup
            ' exists, the copy is skipped and Data.mdb stays.
            If fso.FileExists(FilePath) And fso.FileExists(Application.StartupPath & "\Inventory Backup\Inventory.mdb") Then
                Kill(Application.StartupPath & "\Data.mdb")
            Else

            End If
            Dim f1 As String = Application.StartupPath & "\Inventory Backup\Inventory.mdb"
            Dim f2 As String = Application.StartupPath & "\Data.mdb"

            If System.IO.File.Exists(f1) Then
                ' When no backup exists, this copy is skipped. Data.mdb was not deleted in that
                ' case, so it stays in place.
                System.IO.File.Copy(f1, f2)
                Restorelog()
                StatusBarPanel3.Text = "File Restored Successfully"
            End If
        Catch ex As Exception
            MsgBox(ex.ToString(), (MsgBoxStyle.Information + MsgBoxStyle.OkOnly), Me.Text)
            w = File.AppendText(Application.StartupPath & "\Inventory Logs\ErrorLog" & ".txt")
            w.WriteLine(ex.ToString & " TimeStamp=" & Format$(Now(), "MM.dd.yyyy hh:mm:ss:tt"))
            w.WriteLine("End Error")
            w.Close()
            SendError = ex.ToString()

            If MessageBox.Show("Send Error Report to Developer", "Oakdale's inventory", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = vbYes Then
                SendEmail()
            End If
        End Try
    End Sub
    Sub Restorelog()
        On Error Resume Next
        w = File.AppendText(Application.StartupPath & "\Inventory Logs\" & Format$(Now(), "MM.dd.yyyy") & " InventoryLog" & ".txt")
        w.WriteLine("Backup File Restored Successfully By " & PCUser & ": " & Format$(Now(), "MM.dd.yyyy"))
        w.Close()
    End Sub
    ''' <summary>
    ''' Copies Data.mdb into the folder the user picks, named after the form's title plus ".mdb". If
    ''' a file of that name is already there, File.Copy throws and the error goes through the usual
    ''' handler. Cancelling the dialog does nothing.
    ''' </summary>
    Private Sub ExportMDB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExportMDB.Click
        If FolderBrowserDialog1.ShowDialog() = DialogResult.OK Then


            Dim FilePath As String = FolderBrowserDialog1.SelectedPath
            Try

                Dim f1 As String = Application.StartupPath & "\Data.mdb"
                ' Me.Text is set by SetTry, so the exported file name follows whatever title is
                ' showing.
                Dim f2 As String = Path.Combine(FilePath, Me.Text & ".mdb")

                If System.IO.File.Exists(f1) Then
                    System.IO.File.Copy(f1, f2)
                    StatusBarPanel3.Text = "Data File Copied Successfully"
                End If

            Catch ex As Exception
                MsgBox(ex.ToString(), (MsgBoxStyle.Information + MsgBoxStyle.OkOnly), Me.Text)
                w = File.AppendText(Application.StartupPath & "\Inventory Logs\ErrorLog" & ".txt")
                w.WriteLine(ex.ToString & " TimeStamp=" & Format$(Now(), "MM.dd.yyyy hh:mm:ss:tt"))
                w.WriteLine("End Error")
                w.Close()
                SendError = ex.ToString()

                If MessageBox.Show("Send Error Report to Developer", "Oakdale's inventory", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = vbYes Then
                    SendEmail()
                End If
            End Try
        Else

        End If
    End Sub
    ''' <summary>
    ''' Opens the XML export window without blocking this form.
    ''' </summary>
    Private Sub ExporttoXML_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExporttoXML.Click
        Dim NewXMLFrom As New XML_Export
        NewXMLFrom.Show()
    End Sub
    ''' <summary>
    ''' Opens the Register window without blocking. LoadKey hides this menu item once a matching key
    ''' is found.
    ''' </summary>
    Private Sub MenuItem16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem16.Click
        Dim NewRegFrom As New Register
        NewRegFrom.Show()
    End Sub
    ''' <summary>
    ''' Reads only the first line of Data64.dat and compares it with a fixed key. A match hides the
    ''' register menu item. A mismatch, or a missing file, falls to SetTry. If the read fails under
    ''' On Error Resume Next, RegCode stays Nothing and takes the mismatch path.
    ''' </summary>
    Sub LoadKey()
        Dim FilePath As String = Application.StartupPath & "\Data64.dat"
        If fso.FileExists(FilePath) Then
            On Error Resume Next
            Dim RegCode As String
            Dim MyStreamReader As New StreamReader(Application.StartupPath + "\Data64.dat")
            RegCode = MyStreamReader.ReadLine()
            MyStreamReader.Close()
            If RegCode = "YOUR-REGISTRATION-KEY" Then
                MenuItem16.Visible = False
            Else
                MsgBox("Invalid Key Code")
                SetTry()
            End If
        Else
            SetTry()
        End If
    End Sub
    ''' <summary>
    ''' tbIDCount is converted with CDbl and compared with 100. At "100" or more, adding, deleting,
    ''' backup, check-in, check-out and all scanning input are disabled. At "99", only the window
    ''' title is set.
    ''' </summary>
    Sub SetTry()
        If CDbl(tbIDCount.Text) >= 100 Then
            MessageBox.Show("You have reached the 100 item limit for this Demo.")
            btnAddItem.Enabled = False
            btnDelete.Enabled = False
            btBackup.Enabled = False
            MenuItem13.Enabled = False
            tbnCheckIN.Enabled = False
            btnCheckOUT.Enabled = False
            BarCode.Enabled = False
            QtyBox.Enabled = False
            Expando3.Enabled = False
            AutoIN.Enabled = False
            AutoOUT.Enabled = False
            MenuItem20.Enabled = False
            tbIDCount.Enabled = False
            Me.Text = "Oakdale's Inventory Bata1. Demo 100 Item Limit"
        Else
            Me.Text = "Oakdale's Inventory Bata1. Demo 100 Item Limit"
        End If
    End Sub
    ''' <summary>
    ''' Runs on every change to the bar code text, so each character typed or scanned does a lookup.
    ''' It does nothing when AutoDete is "0" or when neither auto box is checked.
    ''' </summary>
    Private Sub BarCode_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles BarCode.TextChanged
        Try

            If AutoDete = "0" Then
                Exit Sub
            End If

            If AutoIN.Checked = False And AutoOUT.Checked = False Then
                Exit Sub
            End If

            ' Its own connection, command and reader: the check in or out that it starts below
            ' replaces Form1's shared ones before these are closed.
            Dim str As String, cn As OleDbConnection, cmd As OleDbCommand, dr As OleDbDataReader
            cn = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "\Data.mdb;")
            cn.Open()

            cmd = New OleDbCommand("select * from Inventory WHERE ItemNumber = ?", cn)
            cmd.Parameters.AddWithValue("?", BarCode.Text)
            dr = cmd.ExecuteReader
            ' dr(1) is the ItemNumber column. It is compared below with the full bar code text, so
            ' partial entries that match no row do not start a check.
            While dr.Read()
                str = dr(1)
            End While
            ' VB compares a Nothing string as if it were empty. When no row matches, str stays
            ' Nothing, so it is tested first, else an empty BarCode would pass.
            If Not str Is Nothing And BarCode.Text = str Then
                ' Clicking the button starts the same path as a manual click: for check-out, the
                ' load and then the timer.
                If AutoIN.Checked = True Then
                    tbnCheckIN.PerformClick()
                End If
                If AutoOUT.Checked = True Then
                    btnCheckOUT.PerformClick()
                End If
            End If
            ' These close the local reader and connection opened above, not the form-level ones
            ' that the clicked handler may have replaced.
            dr.Close()
            cn.Close()
        Catch ex As Exception
            MessageBox.Show(vbCrLf & ex.Message, "Error accessing logs.", MessageBoxButtons.OK, MessageBoxIcon.Error)
            w = File.AppendText(Application.StartupPath & "\Inventory Logs\ErrorLog" & ".txt")
            w.WriteLine(ex.Message & " TimeStamp=" & Format$(Now(), "MM.dd.yyyy hh:mm:ss:tt"))
            w.WriteLine("End Error")
            w.Close()
            SendError = ex.Message

            If MessageBox.Show("Send Error Report to Developer", "Oakdale's inventory", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = vbYes Then
                SendEmail()
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Clearing AutoOUT raises its CheckedChanged handler, which reads AutoIN. Focus goes back to
    ''' the bar code box so the next scan lands there.
    ''' </summary>
    Private Sub AutoIN_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AutoIN.CheckedChanged
        If AutoOUT.Checked = True Then
            AutoOUT.Checked = False
        End If
        BarCode.Focus()
    End Sub

    ''' <summary>
    ''' The counterpart of AutoIN_CheckedChanged, with the roles of the two boxes swapped.
    ''' </summary>
    Private Sub AutoOUT_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AutoOUT.CheckedChanged
        If AutoIN.Checked = True Then
            AutoIN.Checked = False
        End If
        BarCode.Focus()
    End Sub
    ''' <summary>
    ''' Emails SendError with ErrorLog.txt attached, through the SMTP host named below. The subject
    ''' carries the form title and the file version of Inventory.exe. A send that succeeds is logged
    ''' to the daily log and clears SendError. A send that fails is logged to ErrorLog.txt and
    ''' leaves SendError unchanged.
    ''' </summary>
    Sub SendEmail()
        Dim FileVersionInfo As FileVersionInfo = FileVersionInfo.GetVersionInfo(Application.StartupPath + "\Inventory.exe")
        Dim ProductVersion As String = FileVersionInfo.FileVersion
        Try

            ' create a new message...
            Dim oMessage As New EmailMessage()
            ' set some basic properties...
            oMessage.From.Email = "reports@mailhost.example"
            ' The sender name and the subject both use the window title, so reports show which
            ' title was active when the error happened.
            oMessage.From.Name = Me.Text
            oMessage.Recipients.Add("reports@mailhost.example", "Support", RecipientType.To)
            oMessage.Subject = Me.Text + " Version=" & ProductVersion & " Error Report"
            ' write the body of the message to the email, as HTML and as plain text...
            oMessage.BodyParts.Add("<html><body>" & Net.WebUtility.HtmlEncode(SendError).Replace(vbLf, "<br>") & "</body></html>", BodyPartFormat.HTML)
            oMessage.BodyParts.Add(SendError, BodyPartFormat.Plain)
            ' let's add an attachment to the message...
            oMessage.Attachments.Add(Application.StartupPath & "\Inventory Logs\ErrorLog" & ".txt")

            ' create a connection object...
            Dim oSMTP As New SMTP("mail.mailhost.example")
            ' send the message...
            oSMTP.Send(oMessage)
            ' tell the user...
            MsgBox("Error Report Sent Successfully Thank you.", vbOKOnly + vbInformation, "Oakdale's Inventory")
            ' The success entry goes to the daily inventory log, not the error log.
            w = File.AppendText(Application.StartupPath & "\Inventory Logs\" & Format$(Now(), "MM.dd.yyyy") & " InventoryLog" & ".txt")
            w.WriteLine("Error Report Sent Successfully: " & " TimeStamp=" & Format$(Now(), "hh:mm:ss:tt"))
            w.Close()
            SendError = ""
        Catch ex As System.Exception
            ' A failure here is shown and logged but not offered for sending again, which avoids a
            ' loop of reports about reports.
            MessageBox.Show(vbCrLf & ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            w = File.AppendText(Application.StartupPath & "\Inventory Logs\ErrorLog" & ".txt")
            w.WriteLine(ex.Message & " TimeStamp=" & Format$(Now(), "MM.dd.yyyy hh:mm:ss:tt"))
            w.WriteLine("End Error")
            w.Close()
        End Try
    End Sub
End Class
