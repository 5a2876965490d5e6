' Lets the user toggle automatic detection and start-with-Windows, stored as "0"/"1" text in the
' Config table of Data.mdb beside the executable. Load reads Config into AutoDete and StartU and
' ticks the matching checkboxes, and each checkbox change is written straight to the database. The
' registry Run entry is only written or removed by Button1, so Button2 closes with the database
' already updated and the registry untouched. Failures are shown to the user and appended to
' Inventory Logs\ErrorLog.txt.
Imports System.IO
Imports System.IO.File
Imports System.Data.OleDB
Public Class Options

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Shared by all handlers; each handler opens a fresh connection into cn and closes it
    ''' afterwards.
    ''' </summary>
    Dim cn As OleDBConnection
    Dim cmd As OleDBCommand
    Dim dr As OleDBDataReader
    Dim icount As Integer
    Dim str As String
    ''' <summary>
    ''' These stay Nothing when Config has no rows or the read fails, so neither checkbox is ticked.
    ''' </summary>
    Public AutoDete, StartU As String
    Dim w As StreamWriter
    Dim r As StreamReader
    Dim fileName As String

    Private Sub Options_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            cn = New OleDBConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" _
            & Application.StartupPath & "\Data.mdb;")
            cn.Open()
            cmd = New OleDBCommand("select * from Config", cn)
            dr = cmd.ExecuteReader

            ' Each row overwrites both fields, so the last row read wins; columns are taken by
            ' position, not by name.
            Do While dr.Read()
                AutoDete = dr(1)
                StartU = dr(2)
            Loop
        Catch ex As Exception
            MessageBox.Show(vbCrLf + ex.Message, "Error accessing logs.", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' AppendText creates ErrorLog.txt when it is missing but needs the Inventory Logs
            ' folder to exist; each entry is the message with a month.day.year 12-hour timestamp,
            ' followed by an "End Error" line.
            w = File.AppendText(Application.StartupPath & "\Inventory Logs\ErrorLog.txt")
            w.WriteLine(ex.Message & " TimeStamp=" & Format(Now(), "MM.dd.yyyy hh:mm:ss:tt"))
            w.WriteLine("End Error")
            w.Close()
        End Try

        If dr IsNot Nothing Then
            dr.Close()
        End If
        cn.Close()
        ' Only "1" ticks a box. Setting Checked raises the matching CheckedChanged handler, which
        ' writes the same "1" back to Config.
        If AutoDete = "0" Then
        ElseIf AutoDete = "1" Then
            AutoDetect.Checked = True
        End If
        If StartU = "0" Then
            Exit Sub
        ElseIf StartU = "1" Then
            Startup.Checked = True
        End If
    End Sub

    Private Sub AutoDetect_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AutoDetect.CheckedChanged
        Try
            Dim checked As String
            If AutoDetect.Checked Then
                checked = "1"
            Else
                checked = "0"
            End If
            cn = New OleDBConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" _
            & Application.StartupPath & "\Data.mdb;")
            cn.Open()
            ' There is no WHERE clause, so every Config row gets the value.
            str = "UPDATE Config SET AutoDetect = '" & checked & "'"
            cmd = New OleDBCommand(str, cn)
            icount = cmd.ExecuteNonQuery
        Catch ex As Exception
            MessageBox.Show(vbCrLf + ex.Message, "Error accessing logs.", MessageBoxButtons.OK, MessageBoxIcon.Error)
            w = File.AppendText(Application.StartupPath & "\Inventory Logs\ErrorLog.txt")
            w.WriteLine(ex.Message & " TimeStamp=" & Format(Now(), "MM.dd.yyyy hh:mm:ss:tt"))
            w.WriteLine("End Error")
            w.Close()
        End Try

        cn.Close()
    End Sub

    Private Sub Startup_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Startup.CheckedChanged
        Try
            Dim checked As String
            If Startup.Checked Then
                checked = "1"
            Else
                checked = "0"
            End If
            cn = New OleDBConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" _
            & Application.StartupPath & "\Data.mdb;")
            cn.Open()
            str = "UPDATE Config SET Startup = '" & checked & "'"
            cmd = New OleDBCommand(str, cn)
            icount = cmd.ExecuteNonQuery
        Catch ex As Exception
            MessageBox.Show(vbCrLf + ex.Message, "Error accessing logs.", MessageBoxButtons.OK, MessageBoxIcon.Error)
            w = File.AppendText(Application.StartupPath & "\Inventory Logs\ErrorLog.txt")
            w.WriteLine(ex.Message & " TimeStamp=" & Format(Now(), "MM.dd.yyyy hh:mm:ss:tt"))
            w.WriteLine("End Error")
            w.Close()
        End Try
        cn.Close()
    End Sub
    Private Sub writeToRegistry()
        Try
            Dim reg As Microsoft.Win32.RegistryKey
            ' Entries under the current user's Run key start at logon; True opens the key writable
            ' so SetValue can be used.
            reg = Microsoft.Win32.Registry.CurrentUser.OpenSubKey( _
                "SOFTWARE\MICROSOFT\WINDOWS\CURRENTVERSION\RUN", True)
            ' The path is built from the program's own folder, whatever the working directory is.
            fileName = Application.StartupPath & "\Inventory.exe"
            ' A fixed value name means repeated saves overwrite one entry instead of adding more.
            reg.SetValue("Inventory.exe", fileName)
            reg.Close()

        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Exclamation + MsgBoxStyle.OKOnly, Me.Text)
            w = File.AppendText(Application.StartupPath & "\Inventory Logs\ErrorLog.txt")
            w.WriteLine(ex.ToString & " TimeStamp=" & Format(Now(), "MM.dd.yyyy hh:mm:ss:tt"))
            w.WriteLine("End Error")
            w.Close()
        End Try
    End Sub

    Private Sub deleteFromRegistry()
        Try
            Dim reg As Microsoft.Win32.RegistryKey
            reg = Microsoft.Win32.Registry.CurrentUser.OpenSubKey( _
                    "SOFTWARE\MICROSOFT\WINDOWS\CURRENTVERSION\RUN", True)
            fileName = Directory.GetCurrentDirectory() & "\Inventory.exe"
            ' An absent value comes back as Nothing, which VB compares equal to "", so DeleteValue
            ' is skipped instead of failing.
            If reg.GetValue("Inventory.exe") <> "" Then
                reg.DeleteValue("Inventory.exe")
            End If
            reg.Close()

        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Exclamation + MsgBoxStyle.OKOnly, Me.Text)
            w = File.AppendText(Application.StartupPath & "\Inventory Logs\ErrorLog.txt")
            w.WriteLine(ex.ToString & " TimeStamp=" & Format(Now(), "MM.dd.yyyy hh:mm:ss:tt"))
            w.WriteLine("End Error")
            w.Close()
        End Try
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' The registry follows the checkbox only on this confirm; Config was already updated when
        ' the box changed.
        If Startup.Checked Then
            writeToRegistry()
        Else
            deleteFromRegistry()
        End If
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Closes without touching the registry; checkbox changes already saved to Config remain.
        Me.Close()
    End Sub
End Class
