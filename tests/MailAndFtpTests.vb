''' <summary>E-mail to the developer, error reports, registration and the FTP upload, against servers on 127.0.0.1.</summary>
<TestFixture>
Public Class MailAndFtpTests
    Inherits UiTest

    ''' <summary>
    ''' Both servers live for the whole fixture and are shared by all its tests.
    ''' </summary>
    Private smtp As LocalServer
    Private ftp As LocalServer
    Private ftpRoot As String

    <OneTimeSetUp>
    Public Sub StartServers()
        smtp = New LocalServer("aiosmtpd", "-n -l 127.0.0.1:{0}")
        ' The SMTP address goes to the program through this variable as host:port; it is set
        ' before any test starts the program and cleared in teardown.
        Environment.SetEnvironmentVariable("INVENTORY_SMTP_SERVER", "127.0.0.1:" & smtp.Port)
        ftpRoot = NewFolder()
        ' pyftpdlib serves ftpRoot to the single user clerk with write access from -w, so tests
        ' read uploaded files straight from ftpRoot on disk.
        ftp = New LocalServer("pyftpdlib", "-i 127.0.0.1 -p {0} -u clerk -P secret -w -d " & ftpRoot)
    End Sub

    <OneTimeTearDown>
    Public Sub StopServers()
        Environment.SetEnvironmentVariable("INVENTORY_SMTP_SERVER", Nothing)
        smtp.Dispose()
        ftp.Dispose()
    End Sub

    <Test>
    Public Sub EmailDeveloperSendsTheBodyAndKeepsItForNextTime()
        Dim main As Form1 = StartMain()
        main.MenuItem12.PerformClick()
        Dim mail As Email = Find(Of Email)()
        ' The subject starts as the company name and the four attachment controls are disabled.
        Assert.That(mail.tbSubject.Text, [Is].EqualTo("My Company"))
        Assert.That({mail.tbAttachments.Enabled, mail.Button1.Enabled, mail.btnOpen.Enabled, mail.btnSaveAs.Enabled}, [Is].All.False)
        mail.tbBody.Text = "The hammer is broken."
        mail.btnSend.PerformClick()
        Assert.That(Shown, [Is].EqualTo({"Email Sent Successfully Thank you."}))
        ' The body must reach the SMTP sink wrapped in html and body tags, under a subject that
        ' carries the version.
        Dim message As String = smtp.Message("The hammer is broken.")
        Assert.That(message, Does.Contain("Subject: My Company Version=1.0.0.0").And.Contain("To: ""Developer"" <developer@contact.example>"))
        Assert.That(message, Does.Contain("<html><body>The hammer is broken.</body></html>"))
        Assert.That(TodaysLog(), Does.Contain("Email Sent Successfully:  TimeStamp="))
        ' Closing writes the body to lastEmail.txt in Folder and reopening loads it back;
        ' StartWith allows for text after the body.
        mail.btnClose.PerformClick()
        Assert.That(File.ReadAllText(Path.Combine(Folder, "lastEmail.txt")), Does.StartWith("The hammer is broken."))
        main.MenuItem12.PerformClick()
        Assert.That(Find(Of Email)().tbBody.Text, Does.StartWith("The hammer is broken."))
    End Sub

    <Test>
    Public Sub EmailOpensFromHelpAndRegisterToo()
        Dim main As Form1 = StartMain()
        main.MenuItem24.PerformClick()
        Find(Of ZALSANOR.Help)().MenuItem3.PerformClick()
        ' The first Email window is closed before the Register link opens another.
        Find(Of Email)().Close()
        main.MenuItem16.PerformClick()
        Dim link As LinkLabel = Find(Of Register)().LinkLabel1
        ClickLink(link)
        Assert.That(Find(Of Email)().tbSubject.Text, [Is].EqualTo("My Company"))
    End Sub

    <Test>
    Public Sub EmailExitClosesTheWindowAndKeepsTheDraft()
        StartMain().MenuItem12.PerformClick()
        Dim mail As Email = Find(Of Email)()
        mail.tbBody.Text = "half written"
        mail.MenuItem3.PerformClick()
        Assert.That(mail.IsDisposed)
        Assert.That(File.ReadAllText(Path.Combine(Folder, "lastEmail.txt")), Does.StartWith("half written"))
    End Sub

    <Test>
    Public Sub EditMenuActsOnTheBody()
        StartMain().MenuItem12.PerformClick()
        Dim mail As Email = Find(Of Email)()
        mail.tbBody.Text = "first draft"
        ' SelectAll, Copy and Delete empty the body, two pastes double the text, Cut empties it
        ' again and Undo brings the doubled text back; TrimEnd allows for trailing whitespace.
        mail.btnSelectAll.PerformClick()
        Assert.That(mail.tbBody.SelectedText, [Is].EqualTo("first draft"))
        mail.btnCopy.PerformClick()
        mail.btnDelete.PerformClick()
        Assert.That(mail.tbBody.Text, [Is].Empty)
        mail.btnPast.PerformClick()
        mail.btnPast.PerformClick()
        Assert.That(mail.tbBody.Text.TrimEnd(), [Is].EqualTo("first draftfirst draft"))
        mail.btnSelectAll.PerformClick()
        mail.btnCut.PerformClick()
        Assert.That(mail.tbBody.Text, [Is].Empty)
        mail.btnUndo.PerformClick()
        Assert.That(mail.tbBody.Text.TrimEnd(), [Is].EqualTo("first draftfirst draft"))
    End Sub

    <Test>
    Public Sub ErrorReportIsSentWithTheErrorLog()
        Dim main As Form1 = StartMain()
        ' The first export into the new folder succeeds; the second into the same folder fails
        ' because the copy already exists.
        main.FolderBrowserDialog1.SelectedPath = NewFolder()
        main.ExportMDB.PerformClick()
        ' Three replies are queued for the failing export's prompts, the last a Yes that sends the
        ' error report.
        Answer("OK", "OK", "Yes")
        main.ExportMDB.PerformClick()
        Assert.That(Shown.Last(), [Is].EqualTo("Error Report Sent Successfully Thank you."))
        Dim message As String = smtp.Message("Error Report")
        Assert.That(message, Does.Contain("Subject: Oakdale's Inventory Bata1. Demo 100 Item Limit Version=1.0.0.0 Error Report"))
        ' python3 parses the raw message and prints the body text, then the list of attachment
        ' names, so the output must hold the error text and end with ErrorLog.txt as the only
        ' attachment.
        Dim reader As Process = Process.Start(New ProcessStartInfo("/usr/bin/python3", "-c ""import email, email.policy, sys; m = email.message_from_string(sys.stdin.read().lstrip(), policy=email.policy.default); b = m.get_body(); print(b.get_content() if b else ''); print([a.get_filename() for a in m.iter_attachments()])""") With {
            .UseShellExecute = False, .RedirectStandardInput = True, .RedirectStandardOutput = True})
        reader.StandardInput.Write(message)
        reader.StandardInput.Close()
        Assert.That(reader.StandardOutput.ReadToEnd(), Does.Contain("already exists").And.EndWith("['ErrorLog.txt']" & vbLf))
        Assert.That(TodaysLog(), Does.Contain("Error Report Sent Successfully"))
    End Sub

    <Test>
    Public Sub RegisterRefusesAnEmptyNameAndAWrongKey()
        Dim main As Form1 = StartMain()
        main.MenuItem16.PerformClick()
        Dim reg As Register = Find(Of Register)()
        ' The first submit has a key but no name and the second adds a name with a wrong key; each
        ' refusal shows its own message and Data64.dat is never written.
        reg.tbKey.Text = "ABCDE-FGHIJ-KLMNO-PQRST-UVWXYZ"
        reg.btnSubmit.PerformClick()
        reg.tbUser.Text = "Ann"
        reg.btnSubmit.PerformClick()
        Assert.That(Shown, [Is].EqualTo({"You must enter the Name you used to register your software", "Invalid Key Code"}))
        Assert.That(File.Exists(Path.Combine(Folder, "Data64.dat")), [Is].False)
    End Sub

    Private Function OpenFtp(ByVal main As Form1, ByVal password As String) As FTP_Client
        main.btnFTP.PerformClick()
        Dim client As FTP_Client = Find(Of FTP_Client)()
        ' The expected path has only the separator before Data.mdb turned into a backslash, the
        ' form the client's box is expected to hold.
        Assert.That(client.tbLocalF.Text, [Is].EqualTo(Path.Combine(Folder, "Data.mdb").Replace("/Data.mdb", "\Data.mdb")))
        client.tbFTPServer.Text = "127.0.0.1"
        client.tbUserN.Text = "clerk"
        client.tbPassW.Text = password
        client.tbPort.Text = ftp.Port.ToString()
        Return client
    End Function

    <Test>
    Public Sub FtpUploadsTheDatabaseAndManagesRemoteFilesAndFolders()
        Dim client As FTP_Client = OpenFtp(StartMain(), "secret")
        Dim remote As String = Path.Combine(ftpRoot, "backups")
        ' Answer supplies the replies to the prompts that follow, here the name of the new folder.
        Answer("=backups")
        client.btnAddF.PerformClick()
        Assert.That(Directory.Exists(remote))
        client.tbRemote.Text = "/backups"
        client.btnUpload.PerformClick()
        Assert.That(File.ReadAllBytes(Path.Combine(remote, "Data.mdb")), [Is].EqualTo(File.ReadAllBytes(Path.Combine(Folder, "Data.mdb"))))
        ' Rename asks twice, first for the old remote path and then for the new one.
        Answer("=backups/Data.mdb", "=backups/Old.mdb")
        client.btnRenam.PerformClick()
        Assert.That(Directory.GetFiles(remote).Select(AddressOf Path.GetFileName), [Is].EqualTo({"Old.mdb"}))
        Answer("=backups/Old.mdb")
        client.btnDeleteF.PerformClick()
        Assert.That(Directory.GetFiles(remote), [Is].Empty)
        Answer("=backups")
        client.btnDelFolder.PerformClick()
        Assert.That(Directory.Exists(remote), [Is].False)
        ' Shown holds every prompt and result in order, ten messages for the five FTP actions.
        Assert.That(Shown, [Is].EqualTo({"Enter New Folder Name", "New Folder Added to: /backups", "File Uploaded Successfully", "Enter old File to be Renamed", "Enter a new File name", "File has been renamed",
                                         "Enter File Name to Delete", "File has been removed from FTP Site", "Enter Folder Name to Delete", "Directory has been removed"}))
        Assert.That(TodaysLog(), Does.Contain("New Folder added Successfully NewFolderName=backups").And.Contain("File Uploaded to FTP server Successfully FileName=").And.Contain("File has been renamed on FTP Server").And.Contain("File has been removed from FTP Site").And.Contain("Directory has been removed from FTP Site"))
    End Sub

    <Test>
    Public Sub FtpNeedsAServerAndAWrongPasswordUploadsNothing()
        Dim client As FTP_Client = OpenFtp(StartMain(), "wrong")
        ' With the server box empty, each of the four remote actions refuses with the same login
        ' message.
        client.tbFTPServer.Text = ""
        For Each item As MenuItem In {client.btnAddF, client.btnDeleteF, client.btnDelFolder, client.btnRenam}
            item.PerformClick()
        Next
        Assert.That(Shown, [Is].EqualTo(Enumerable.Repeat("You must enter your login info", 4)))
        client.tbFTPServer.Text = "127.0.0.1"
        client.btnUpload.PerformClick()
        ' With the wrong password the upload leaves ftpRoot empty and adds no fifth message.
        Assert.That(Directory.GetFileSystemEntries(ftpRoot), [Is].Empty)
        Assert.That(Shown.Count, [Is].EqualTo(4))
    End Sub
End Class
