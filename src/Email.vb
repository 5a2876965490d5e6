' Composes a feedback email to a fixed developer address and keeps the draft body between
' sessions. On load, the subject comes from the CompanyInfo table, the body is restored from
' lastEmail.txt, and LoadKey runs last; if the key check fails, LoadKey disables the attachment
' and file open/save controls. Closing the form writes the body back to lastEmail.txt. SendEmail
' builds the message, attaches an optional file and logs its outcome to text files under the
' Inventory Logs folder. The w and r fields are shared by every handler that writes or reads a
' text file.
Imports SYSWIN = System.Windows.Forms
Imports Quiksoft.FreeSMTP
Partial Public Class Email

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' cn, cmd and dr are opened and closed within Email_Load only.
    ''' </summary>
    Dim cn As OleDb.OleDbConnection
    Dim cmd As OleDb.OleDbCommand
    Dim dr As OleDb.OleDbDataReader
    ''' <summary>
    ''' Used for the file-existence checks in SendEmail and LoadKey.
    ''' </summary>
    Dim fso As New Scripting.FileSystemObject
    Dim w As System.IO.StreamWriter
    Dim r As System.IO.StreamReader

    Private Sub Email_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            cn = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "\Data.mdb;")
            cn.Open()
            cmd = New OleDb.OleDbCommand("select * from CompanyInfo", cn)
            dr = cmd.ExecuteReader

            ' Each row overwrites tbSubject, so if CompanyInfo has several rows the last one read
            ' wins; dr(1) is the row's second column.
            While dr.Read
                tbSubject.Text = dr(1)
            End While
        Catch ex As Exception
            ' The message is shown first, then appended with a timestamp to ErrorLog.txt, with
            ' "End Error" marking where each entry stops.
            MessageBox.Show(vbCrLf & ex.Message, "Error accessing logs.", MessageBoxButtons.OK, MessageBoxIcon.Error)
            w = System.IO.File.AppendText(Application.StartupPath & "\Inventory Logs\ErrorLog.txt")
            w.WriteLine(ex.Message & " TimeStamp=" & Format(Now, "MM.dd.yyyy hh:mm:ss:tt"))
            w.WriteLine("End Error")
            w.Close()
        End Try

        ' The Nothing check covers a failure before ExecuteReader ran, when dr was never assigned.
        If Not dr Is Nothing Then dr.Close()
        cn.Close()
        ' The body is restored before the key check, so a restricted session still sees the saved
        ' draft.
        loadlastemail()
        LoadKey()
    End Sub
    Sub loadlastemail()
        ' A missing or unreadable lastEmail.txt is ignored and the body stays as the designer left
        ' it.
        On Error Resume Next
        r = New System.IO.StreamReader(Application.StartupPath & "\lastEmail.txt")
        tbBody.Text = r.ReadToEnd
        r.Close()
    End Sub
    Private Sub Email_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' Saving on every close is what lets loadlastemail restore the draft the next time the
        ' form opens.
        On Error Resume Next
        w = New System.IO.StreamWriter(Application.StartupPath & "\lastEmail.txt")
        w.WriteLine(tbBody.Text)
        w.Close()
    End Sub
    Public Sub SendEmail()
        Dim oFVI As FileVersionInfo
        oFVI = FileVersionInfo.GetVersionInfo(Application.StartupPath & "\Inventory.exe")
        Dim MyVersion As String
        MyVersion = oFVI.FileVersion
        Try
            Dim objEmail As EmailMessage
            objEmail = New EmailMessage
            ' Sender and recipient addresses are fixed; the user only supplies the display name
            ' shown as sender.
            objEmail.From.Email = "developer@contact.example"
            objEmail.From.Name = tbFromName.Text
            objEmail.Recipients.Add("developer@contact.example", "Developer", Quiksoft.FreeSMTP.RecipientType.To)
            objEmail.Subject = tbSubject.Text & " Version=" & MyVersion
            ' The same body text goes out as both an HTML part, escaped and with its line breaks
            ' kept, and a plain-text part.
            objEmail.BodyParts.Add("<html><body>" & Net.WebUtility.HtmlEncode(tbBody.Text).Replace(vbLf, "<br>") & "</body></html>", Quiksoft.FreeSMTP.BodyPartFormat.HTML)
            objEmail.BodyParts.Add(tbBody.Text, Quiksoft.FreeSMTP.BodyPartFormat.Text)

            ' An empty box sends with no attachment, while a path that no longer exists aborts
            ' before anything is sent and writes no log entry.
            If tbAttachments.Text = "" Then
            Else
                If fso.FileExists(tbAttachments.Text) Then
                    objEmail.Attachments.Add(tbAttachments.Text)
                Else
                    MessageBox.Show("Invalid attachment path End Email.", "Error accessing logs.", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub

                End If

            End If

            ' Send the message to the mail server
            Dim oMail As SMTP
            ' Send runs synchronously, and any exception jumps to Catch, so the success message
            ' and daily log line appear only after Send returns.
            oMail = New SMTP("mail.contact.example")
            oMail.Send(objEmail)
            MsgBox("Email Sent Successfully Thank you.", vbInformation + vbOKOnly, "Inventory Manager")
            ' The log file name starts with the current date in MM.dd.yyyy form, so each day gets
            ' its own InventoryLog file.
            w = System.IO.File.AppendText(Application.StartupPath & "\Inventory Logs\" & Format(Now, "MM.dd.yyyy") & " InventoryLog.txt")
            w.WriteLine("Email Sent Successfully:  TimeStamp=" & Format(Now, "hh:mm:ss:tt"))
            w.Close()
        Catch ex As Exception
            MessageBox.Show(vbCrLf & ex.Message, "Error accessing logs.", MessageBoxButtons.OK, MessageBoxIcon.Error)

            w = System.IO.File.AppendText(Application.StartupPath & "\Inventory Logs\ErrorLog.txt")
            w.WriteLine(ex.Message & " TimeStamp=" & Format(Now, "MM.dd.yyyy hh:mm:ss:tt"))
            w.WriteLine("End Error")
            w.Close()

        End Try

    End Sub

    Private Sub btnSend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSend.Click
        SendEmail()
    End Sub

    ''' <summary>
    ''' Lets the user browse for an attachment, then rejects files that are too large.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim attachment As Object, fileSystem As Object
        Dim openFileDialog1 As OpenFileDialog = New OpenFileDialog()
        Dim sParse As cFilenameParse = New cFilenameParse

        With openFileDialog1
            ' The dialog opens in the folder of whatever path is already in the box.
            sParse.sFolderAndName = tbAttachments.Text
            .InitialDirectory = sParse.AddBackslash(sParse.sFolder)
            .RestoreDirectory = True
            .CheckFileExists = True
            .ReadOnlyChecked = True
            .ShowReadOnly = True
            .Title = "Select a File"
            If .ShowDialog() = DialogResult.OK Then
                tbAttachments.Text = .FileName
            Else
                ' Cancelling keeps the previous path and skips the size check.
                Exit Sub
            End If
        End With

        fileSystem = CreateObject("Scripting.FileSystemObject")
        attachment = fileSystem.GetFile(tbAttachments.Text)
        ' Size is in bytes, so dividing by 1024 gives KB; for example, a 15,000,000-byte file is
        ' about 14,648 KB, which is at least 12000, so it is rejected and the box is cleared.
        If attachment.Size / 1024 >= 12000 Then
            MsgBox("Attachment exceeds 12 MB size limit: " & Format(attachment.Size / 1024, "###,###,###") & " KB")
            tbAttachments.Text = ""
        End If
    End Sub


    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem3.Click
        Me.Close()
    End Sub
    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        If MessageBox.Show("This will open your default Web Browser", "Inventory manager", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
            System.Diagnostics.Process.Start("http://www.contact.example/Contact%20us.html")
        End If


    End Sub

    ''' <summary>
    ''' Only the body text is saved, not the subject, sender name or attachment path.
    ''' </summary>
    Private Sub btnSaveAs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveAs.Click
        SaveFileDialog1.Filter = "Text Files (*.txt)|*.txt"
        SaveFileDialog1.FileName = "Email1"
        SaveFileDialog1.AddExtension = True
        If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Dim OutputFilePath As String = SaveFileDialog1.FileName
            w = New System.IO.StreamWriter(OutputFilePath)

            w.WriteLine(tbBody.Text)
            w.Close()

        End If
    End Sub

    Private Sub btnUndo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUndo.Click
        tbBody.Undo()
    End Sub

    Private Sub btnRedo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRedo.Click
        tbBody.Redo()
    End Sub

    Private Sub btnCut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCut.Click
        tbBody.Cut()
    End Sub

    Private Sub btnCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopy.Click
        tbBody.Copy()
    End Sub

    Private Sub btnPast_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPast.Click
        tbBody.Paste()
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        tbBody.Clear()
    End Sub

    Private Sub btnSelectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectAll.Click
        tbBody.SelectAll()

    End Sub

    ''' <summary>
    ''' The chosen file's whole contents replace the body.
    ''' </summary>
    Private Sub btnOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpen.Click
        OpenFileDialog1.Filter = "Text Files (*.txt)|*.txt| All Files (*.*)|*.*"
        OpenFileDialog1.FileName = "Email1"
        OpenFileDialog1.Multiselect = False
        If OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            Dim CurFile As String = OpenFileDialog1.FileName
            r = New System.IO.StreamReader(CurFile)
            tbBody.Text = r.ReadToEnd
            r.Close()
        End If

    End Sub
    ''' <summary>
    ''' Reads only the first line of Data64.dat and compares it to the built-in key. A mismatch
    ''' shows a message before restricting the form, while a missing file restricts it silently.
    ''' </summary>
    Sub LoadKey()
        If fso.FileExists(Application.StartupPath & "\Data64.dat") Then
            ' With errors resumed, a read failure leaves DataKey empty, so the comparison fails
            ' and the form is restricted.
            On Error Resume Next
            Dim DataKey As String
            Dim keyReader As System.IO.StreamReader = New System.IO.StreamReader(Application.StartupPath & "\Data64.dat")
            DataKey = keyReader.ReadLine
            keyReader.Close()

            If DataKey = "XXXXX-XXXXX-XXXXX-XXXXX-XXXXXX" Then
            Else
                MsgBox("Invalid Key Code")
                SetTry()
            End If
        Else
            SetTry()
        End If
    End Sub
    ''' <summary>
    ''' Disables the attachment box, the browse button, and Open and Save As; sending and the body
    ''' editing buttons stay available.
    ''' </summary>
    Sub SetTry()
        tbAttachments.Enabled = False
        Button1.Enabled = False
        btnOpen.Enabled = False
        btnSaveAs.Enabled = False
    End Sub
End Class
