Imports System.Reflection

<Assembly: Apartment(System.Threading.ApartmentState.STA)>

''' <summary>
''' Drives the program's windows as a user does: answers the modal boxes they open (message boxes,
''' input boxes, folder pickers) by pressing their buttons, and keeps the texts the boxes showed.
''' Every test starts on a clean folder: no Data.mdb, logs, backups or saved e-mail.
''' </summary>
Public Module Ui
    Public ReadOnly Folder As String = Application.StartupPath
    Public ReadOnly Shown As New List(Of String)
    Private ReadOnly answers As New Queue(Of String)
    Private WithEvents watcher As New Timer With {.Interval = 50}

    ''' <summary>Queues the buttons to press in the next boxes; "=text" types text into an input box, then OK.</summary>
    Public Sub Answer(ByVal ParamArray buttons() As String)
        For Each b As String In buttons
            answers.Enqueue(b)
        Next
    End Sub

    ''' <summary>A box with no answer queued gets OK, else No, else Cancel.</summary>
    Private Sub watcher_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles watcher.Tick
        For Each box As Form In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Modal).ToList()
            Dim message As FieldInfo = box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
            Dim prompt As Label = box.Controls.OfType(Of Label)().FirstOrDefault()
            Shown.Add(If(message IsNot Nothing, CStr(message.GetValue(box)), If(prompt Is Nothing, box.Text, prompt.Text)))
            Dim wanted As String = If(answers.Count > 0, answers.Dequeue(), "")
            If wanted.StartsWith("=") Then
                box.Controls.OfType(Of TextBox)().First().Text = wanted.Substring(1)
                wanted = "OK"
            End If
            Dim buttons As List(Of Button) = box.Controls.OfType(Of Button)().ToList()
            For Each choice As String In {wanted, "OK", "No", "Cancel"}
                Dim b As Button = buttons.FirstOrDefault(Function(x) x.Text.Replace("&", "") = choice)
                If b IsNot Nothing Then b.PerformClick() : Exit For
            Next
        Next
    End Sub

    ''' <summary>Lets the program's timers and queued events run for a while.</summary>
    Public Sub Pump(Optional ByVal milliseconds As Integer = 300)
        Dim until As Date = Now.AddMilliseconds(milliseconds)
        Do While Now < until
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
    End Sub

    ''' <summary>Lets the program's timers run until the condition holds, for ten seconds at most.</summary>
    Public Function WaitFor(ByVal condition As Func(Of Boolean)) As Boolean
        Dim until As Date = Now.AddSeconds(10)
        Do Until condition() OrElse Now > until
            Pump(20)
        Loop
        Return condition()
    End Function

    ''' <summary>Closes every window and removes what an earlier run left beside the program.</summary>
    Public Sub Reset()
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
            f.Dispose()
        Next
        answers.Clear()
        Shown.Clear()
        watcher.Start()
        For Each name As String In {"Data.mdb", "lastEmail.txt", "Live Update.log"}
            File.Delete(Path.Combine(Folder, name))
        Next
        For Each name As String In {"Inventory Logs", "Inventory Backup"}
            If Directory.Exists(Path.Combine(Folder, name)) Then Directory.Delete(Path.Combine(Folder, name), True)
        Next
    End Sub

    ''' <summary>Starts the program's main window, as Inventory.exe does.</summary>
    Public Function StartMain() As Form1
        Dim main As New Form1
        main.Show()
        Pump(100)
        Return main
    End Function

    ''' <summary>Opens one of the program's windows, as its menu item does.</summary>
    Public Function Open(Of T As {Form, New})() As T
        Dim f As New T
        f.Show()
        Pump(100)
        Return f
    End Function

    ''' <summary>The window of that type that a click opened.</summary>
    Public Function Find(Of T As Form)() As T
        Pump(100)
        Return Application.OpenForms.OfType(Of T)().Last()
    End Function

    ''' <summary>Clicks a link label's first link, as a user does.</summary>
    Public Sub ClickLink(ByVal link As LinkLabel)
        GetType(LinkLabel).GetMethod("OnLinkClicked", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(link, {New LinkLabelLinkClickedEventArgs(link.Links(0))})
    End Sub

    ''' <summary>Runs SQL on Data.mdb itself, as another program might, and returns each row's first column.</summary>
    Public Function Sql(ByVal statement As String) As String()
        Using db As New Mono.Data.Sqlite.SqliteConnection("Data Source=" & Path.Combine(Folder, "Data.mdb"))
            db.Open()
            Using command As New Mono.Data.Sqlite.SqliteCommand(statement, db), reader As Mono.Data.Sqlite.SqliteDataReader = command.ExecuteReader()
                Dim values As New List(Of String)
                Do While reader.Read()
                    values.Add(Convert.ToString(reader(0)))
                Loop
                Return values.ToArray()
            End Using
        End Using
    End Function

    Public Function TodaysLog() As String
        Return File.ReadAllText(Path.Combine(Folder, "Inventory Logs", Format(Now, "MM.dd.yyyy") & " InventoryLog.txt"))
    End Function

    Public Function NewFolder() As String
        Dim dir As String = Path.Combine(Path.GetTempPath(), "inventory-test-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(dir)
        Return dir
    End Function
End Module

''' <summary>Every fixture begins on a clean folder and closes its windows after each test.</summary>
Public MustInherit Class UiTest
    <SetUp>
    Public Sub CleanFolder()
        Reset()
    End Sub

    <TearDown>
    Public Sub CloseWindows()
        Reset()
    End Sub
End Class

''' <summary>
''' Entry point for jobs that end the program: the tests run them in a child process, "Tests.exe
''' exit" for File > Exit and "Tests.exe updates" for Help > Check for Updates.
''' </summary>
Public Module Child
    Public Function Main(ByVal args() As String) As Integer
        Dim window As Form1 = StartMain()
        If args(0) = "exit" Then window.MenuItem2.PerformClick() Else window.btnUpdates.PerformClick()
        Console.WriteLine("still running")
        Return 1
    End Function
End Module
