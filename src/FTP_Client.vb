Imports FTP
Imports System.IO
''' <summary>
''' Window for uploading the local database and managing remote folders and files. Every action
''' builds its own FTP session from the text boxes and writes one line to a log under the "Inventory
''' Logs" folder.
''' </summary>
Public Class FTP_Client

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Replaced by a new instance on every action, so no connection or login state carries over
    ''' from one menu item to the next.
    ''' </summary>
    Private ff As FTP.clsFTP
    ''' <summary>
    ''' Shared writer; every handler opens it with File.AppendText and closes it before leaving.
    ''' </summary>
    Private w As StreamWriter, r As StreamReader
    Private Sub FTP_Client_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Default upload source is Data.mdb in the program folder; the "..." button can replace
        ' it.
        tbLocalF.Text = Application.StartupPath & "\" & "Data.mdb"
    End Sub

    Private Sub btnUpload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpload.Click
        Call Upload()
    End Sub

    ''' <summary>
    ''' Order matters: log in, change to the remote folder, switch to binary, then upload. If Login
    ''' returns False, it leaves with no message and no log line.
    ''' </summary>
    Protected Sub Upload()

        Try 'Dimension FTP object
            ff = New FTP.clsFTP
            ff.RemoteHost = tbFTPServer.Text 'enter your own host name here
            ff.RemoteUser = tbUserN.Text 'enter your own user name here
            ff.RemotePassword = tbPassW.Text 'enter your own password here
            ff.RemotePort = tbPort.Text

            If Not ff.Login() Then ' no connection made to host
                Exit Sub
            Else
                ff.ChangeDirectory(tbRemote.Text) 'change to "home" directory (pub by default)

                ' Binary mode keeps the .mdb bytes unchanged; ASCII mode could translate line
                ' endings and alter the file.
                ff.SetBinaryMode(True) 'set file mode to Binary
                ff.UploadFile(tbLocalF.Text)  'upload file
                MessageBox.Show("File Uploaded Successfully")
                ' Reached only if the upload returned without throwing.
                Call log()
                ff.CloseConnection()  'close the connection
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            MessageBox.Show("Error Message from FTP Server was: " & ff.MessageString)
            ff.CloseConnection()
            ' AppendText creates ErrorLog.txt if it is missing, but the "Inventory Logs" folder
            ' must already exist or this throws from inside the catch.
            w = File.AppendText(Application.StartupPath & "\Inventory Logs\ErrorLog.txt")
            ' "hh:mm:ss:tt" is a 12-hour clock with AM/PM after a colon, e.g. 02:05:09:PM.
            w.WriteLine(ex.Message & " TimeStamp=" & Format(Now, ("MM.dd.yyyy hh:mm:ss:tt")))
            w.WriteLine("End Error")
            w.Close()
        End Try

    End Sub

    Private Sub btnAddF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddF.Click

        ' Only the server box is checked; user, password and port are passed as typed.
        If tbFTPServer.Text = "" Then
            MsgBox("You must enter your login info")
        Else
            Try
                ff = New FTP.clsFTP

                Dim newfolder$
                newfolder = InputBox("Enter New Folder Name")  'prompt To enter New folder name
                ' InputBox returns "" both for Cancel and for a blank entry, so either one stops
                ' here before any connection is made.
                If newfolder = "" Then
                    MsgBox("You must enter a folder name")
                    Exit Sub
                End If

                ff.RemoteHost = tbFTPServer.Text 'enter your own host name here
                ff.RemoteUser = tbUserN.Text 'enter your own user name here
                ff.RemotePassword = tbPassW.Text 'enter your own password here
                ff.RemotePort = tbPort.Text

                ' The folder is made under the remote folder, and a refused one goes to the Catch.
                ff.ChangeDirectory(tbRemote.Text)
                If Not ff.CreateDirectory(newfolder) Then Throw New IOException("Unable to add the folder.")
                ff.CloseConnection()
                ' The remote folder text and the new name are joined with no separator, e.g. "/" &
                ' "Backup" shows "/Backup".
                MessageBox.Show("New Folder Added to: " & tbRemote.Text & newfolder)

                ' The file name starts with MM.dd.yyyy, so each day gets its own log file.
                w = File.AppendText(Application.StartupPath & "\Inventory Logs\" & (Format(Now, "MM.dd.yyyy")) & " InventoryLog.txt")
                w.WriteLine("New Folder added Successfully " & "NewFolderName=" & newfolder & " TimeStamp=" & Format(Now, ("hh:mm:ss:tt")))
                w.Close()


            Catch ex As Exception
                MessageBox.Show(ex.Message)
                MessageBox.Show("Error Message from FTP Server was: " & ff.MessageString)
                ff.CloseConnection()
                w = File.AppendText(Application.StartupPath & "\Inventory Logs\ErrorLog.txt")
                w.WriteLine(ex.Message & " TimeStamp=" & Format(Now, ("MM.dd.yyyy hh:mm:ss:tt")))
                w.WriteLine("End Error")
                w.Close()
            End Try
        End If

    End Sub

    Private Sub btnDeleteF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteF.Click

        If tbFTPServer.Text = "" Then
            MsgBox("You must enter your login info")
        Else
            Try
                ff = New FTP.clsFTP

                Dim oldfile$
                oldfile = InputBox("Enter File Name to Delete")  'prompt To enter the file name to be deleted
                If oldfile = "" Then
                    MsgBox("You must enter a File Name to Delete")
                    Exit Sub
                End If

                ff.RemoteHost = tbFTPServer.Text 'enter your own host name here
                ff.RemoteUser = tbUserN.Text 'enter your own user name here
                ff.RemotePassword = tbPassW.Text 'enter your own password here
                ff.RemotePort = tbPort.Text

                If ff.DeleteFile(oldfile) Then
                    MessageBox.Show("File has been removed from FTP Site")
                    w = File.AppendText(Application.StartupPath & "\Inventory Logs\" & (Format(Now, "MM.dd.yyyy")) & " InventoryLog.txt")
                    w.WriteLine("File has been removed from FTP Site" & " TimeStamp=" & Format(Now, ("hh:mm:ss:tt")))
                    w.Close()
                Else
                    MessageBox.Show("Unable to remove file from FTP Site")
                End If
                ff.CloseConnection()

            Catch ex As Exception
                MessageBox.Show(ex.Message)
                MessageBox.Show("Error Message from FTP Server was: " & ff.MessageString)
                ff.CloseConnection()
                w = File.AppendText(Application.StartupPath & "\Inventory Logs\ErrorLog.txt")
                w.WriteLine(ex.Message & " TimeStamp=" & Format(Now, ("MM.dd.yyyy hh:mm:ss:tt")))
                w.WriteLine("End Error")
                w.Close()
            End Try
        End If


    End Sub

    Private Sub btnDelFolder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelFolder.Click

        If tbFTPServer.Text = "" Then
            MsgBox("You must enter your login info")
        Else
            Try
                ff = New FTP.clsFTP

                Dim oldfolder$
                oldfolder = InputBox("Enter Folder Name to Delete")  'prompt To enter the folder name to be removed
                If oldfolder = "" Then
                    MsgBox("You must enter a folder name to Delete")
                    Exit Sub
                End If

                ff.RemoteHost = tbFTPServer.Text 'enter your own host name here
                ff.RemoteUser = tbUserN.Text 'enter your own user name here
                ff.RemotePassword = tbPassW.Text 'enter your own password here
                ff.RemotePort = tbPort.Text
                If ff.RemoveDirectory(oldfolder) Then
                    MessageBox.Show("Directory has been removed")
                    w = File.AppendText(Application.StartupPath & "\Inventory Logs\" & (Format(Now, "MM.dd.yyyy")) & " InventoryLog.txt")
                    w.WriteLine("Directory has been removed from FTP Site" & " TimeStamp=" & Format(Now, ("hh:mm:ss:tt")))
                    w.Close()
                Else
                    MessageBox.Show("Unable to remove the directory.")
                End If
                ff.CloseConnection()

            Catch ex As Exception
                MessageBox.Show(ex.Message)
                MessageBox.Show("Error Message from FTP Server was: " & ff.MessageString)
                ff.CloseConnection()
                w = File.AppendText(Application.StartupPath & "\Inventory Logs\ErrorLog.txt")
                w.WriteLine(ex.Message & " TimeStamp=" & Format(Now, ("MM.dd.yyyy hh:mm:ss:tt")))
                w.WriteLine("End Error")
                w.Close()
            End Try
        End If

    End Sub

    Private Sub btnRenam_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRenam.Click
        If tbFTPServer.Text = "" Then
            MsgBox("You must enter your login info")
        Else
            Try
                ff = New FTP.clsFTP

                Dim oldfile$, newfile$
                oldfile = InputBox("Enter old File to be Renamed")  'prompt To enter the file name to be renamed
                newfile = InputBox("Enter a new File name")  'prompt To enter renamed file name
                ' Both prompts appear before this check, and an empty old or new name stops the
                ' rename.
                If oldfile = "" Or newfile = "" Then
                    MsgBox("You must Enter a File Name to be Renamed")
                    Exit Sub
                End If

                ff.RemoteHost = tbFTPServer.Text 'enter your own host name here
                ff.RemoteUser = tbUserN.Text 'enter your own user name here
                ff.RemotePassword = tbPassW.Text 'enter your own password here
                ff.RemotePort = tbPort.Text

                If ff.RenameFile(oldfile, newfile) Then
                    MessageBox.Show("File has been renamed")
                    w = File.AppendText(Application.StartupPath & "\Inventory Logs\" & (Format(Now, "MM.dd.yyyy")) & " InventoryLog.txt")
                    w.WriteLine("File has been renamed on FTP Server" & " TimeStamp=" & Format(Now, ("hh:mm:ss:tt")))
                    w.Close()
                Else
                    MessageBox.Show("Unable to rename the file.")
                End If
                ff.CloseConnection()

            Catch ex As Exception
                MessageBox.Show(ex.Message)
                MessageBox.Show("Error Message from FTP Server was: " & ff.MessageString)
                ff.CloseConnection()
                w = File.AppendText(Application.StartupPath & "\Inventory Logs\ErrorLog.txt")
                w.WriteLine(ex.Message & " TimeStamp=" & Format(Now, ("MM.dd.yyyy hh:mm:ss:tt")))
                w.WriteLine("End Error")
                w.Close()
            End Try
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim OpenFileDialog1 As New OpenFileDialog
        ' Splits the current path so the dialog can open in the folder of the file already chosen.
        Dim Parse As New cFilenameParse

        With OpenFileDialog1
            Parse.sFolderAndName = tbLocalF.Text
            .InitialDirectory = Parse.AddBackslash(Parse.sFolder)
            ' Puts the process current directory back after the dialog, so relative paths used
            ' elsewhere keep working.
            .RestoreDirectory = True
            ' Only an existing file can be picked.
            .CheckFileExists = True
            .ReadOnlyChecked = True
            .ShowReadOnly = True
            .Title = "Select a File"
            If .ShowDialog = DialogResult.OK Then
                tbLocalF.Text = .FileName 'User selected a valid file
            Else
                ' Cancel leaves the current path unchanged.
                Exit Sub
            End If
        End With

    End Sub

    Sub log()
        ' Log failures are ignored here, so a logging error cannot reach the catch in Upload
        ' after a successful upload, and the connection is still closed.
        On Error Resume Next
        w = File.AppendText(Application.StartupPath & "\Inventory Logs\" & (Format(Now, "MM.dd.yyyy")) & " InventoryLog.txt")
        w.WriteLine("File Uploaded to FTP server Successfully FileName=" & tbLocalF.Text & " TimeStamp=" & Format(Now, ("hh:mm:ss:tt")))
        w.Close()
    End Sub

    Private Sub question1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles question1.Click
        ' Explains that "/" in the remote folder box means the FTP root.
        MessageBox.Show("/ = FTP root Directory.", "Marla's inventory", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

End Class
