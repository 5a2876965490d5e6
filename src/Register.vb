Option Strict Off
Option Explicit On

Imports System.IO
Imports Scripting
Imports Quiksoft.FreeSMTP

Partial Public Class Register
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

    ''' <summary>
    ''' Used only to test whether the saved key file exists before it is read.
    ''' </summary>
    Dim fso As New FileSystemObject
    Private w As StreamWriter
    Private r As StreamReader
    ''' <summary>
    ''' PCUser and PCName are filled in by SendEmail from the Windows session user and the machine
    ''' name. They appear in the sender name, the subject and the body of the report.
    ''' </summary>
    Public PCUser As String
    Public PCName As String
    ''' <summary>
    ''' On load, the key box is pre-filled from the first line of Data64.dat in the startup folder
    ''' when that file exists. Under On Error Resume Next, a failure to open or read the file is
    ''' skipped and the box keeps its designer value.
    ''' </summary>
    Private Sub Register_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If fso.FileExists(Application.StartupPath & "\Data64.dat") Then
            On Error Resume Next
            r = New StreamReader(Application.StartupPath & "\Data64.dat")
            tbKey.Text = r.ReadLine
            r.Close()
        Else

        End If
    End Sub
    ''' <summary>
    ''' A user name is required first. Then only the exact fixed key literal is accepted. On a
    ''' match, the key overwrites Data64.dat and then the registration report is mailed.
    ''' </summary>
    Private Sub btnSubmit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSubmit.Click

        If tbUser.Text = "" Then
            MsgBox("You must enter the Name you used to register your software")
            Exit Sub
        End If

        If tbKey.Text = "XXXXX-XXXXX-XXXXX-XXXXX-XXXXXX" Then
            ' Any error while the file is written, or any error SendEmail does not catch itself,
            ' jumps silently to EndApp. If the write fails, no report is sent.
            On Error GoTo EndApp
            w = New StreamWriter(Application.StartupPath & "\Data64.dat")
            w.WriteLine(tbKey.Text)
            w.Close()
            SendEmail()
        Else
            MsgBox("Invalid Key Code")
        End If
    EndApp:

    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Each click opens a new, non-modal Email form.
    ''' </summary>
    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked

        Dim emailForm As New Email
        emailForm.Show()
    End Sub

    ''' <summary>
    ''' Pastes the clipboard text into the key box.
    ''' </summary>
    Private Sub btnPast_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles btnPast.LinkClicked

        tbKey.Paste()
    End Sub

    Private Sub btnPurchase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPurchase.Click
        System.Diagnostics.Process.Start("https://www.vendor.example/HenrysInventory.html")
    End Sub
    ''' <summary>
    ''' Builds and mails a report with the user name, computer name, key and local time, as both
    ''' HTML and plain text body parts. On success it starts the main executable and ends this
    ''' process. On a send failure the key is already saved and the form stays open.
    ''' </summary>
    Sub SendEmail()
        Dim Version As String
        Dim myVersion As System.Diagnostics.FileVersionInfo
        ' This call sits outside the Try. If the executable is missing, the exception goes back to
        ' btnSubmit_Click's On Error handler.
        myVersion = System.Diagnostics.FileVersionInfo.GetVersionInfo(Application.StartupPath & "\Inventory.exe")
        Version = myVersion.FileVersion


        PCUser = System.Windows.Forms.SystemInformation.UserName
        PCName = System.Windows.Forms.SystemInformation.ComputerName
        Dim _DateTime As String
        ' Uses a 12-hour clock with an AM/PM marker. For example, 2:05:09 in the afternoon gives
        ' the time part 02:05:09:PM.
        _DateTime = Format(Now(), "MM.dd.yyyy hh:mm:ss:tt")

        Try
            Dim Message As New EmailMessage

            ' Specify sender, recipient and subject.
            Message.From.Email = "registration@vendor.example"
            Message.From.Name = "Register PCUser=" & PCUser
            Message.Recipients.Add("registration@vendor.example", "Support", RecipientType.To)
            Message.Subject = " Version=" & Version & " PCUser=" & PCUser & " Register Report"
            ' Provide both HTML and plain text views of the body.
            Message.BodyParts.Add("<html><body>User Name=" + tbUser.Text + " ComputerName=" + PCName + " Key=" + tbKey.Text + " DateTime=" + _DateTime + "</body></html>", BodyPartFormat.HTML)
            Message.BodyParts.Add("User Name=" + tbUser.Text + " ComputerName=" + PCName + " Key=" + tbKey.Text + " DateTime=" + _DateTime, BodyPartFormat.Plain)

            ' To send messages with FreeSMTP you must specify an
            ' SMTP server.  FreeSMTP will resolve this address to
            ' the appropriate IP addresses automatically.
            Dim SMTP As New SMTP("mail.vendor.example")

            ' Send the email message.
            SMTP.Send(Message)
            MsgBox("Registration complete Report Sent Successfully Thank you.", MsgBoxStyle.Information + MsgBoxStyle.OKOnly, "Garvedex's Inventory")


            ' End stops the whole application at once, without running the usual form closing
            ' events.
            System.Diagnostics.Process.Start(Application.StartupPath & "\Inventory.exe")
            End
        Catch ex As Exception
            ' The leading line break shows the error text on its own line below an empty caption.
            MessageBox.Show(vbCrLf & ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try
    End Sub
End Class
