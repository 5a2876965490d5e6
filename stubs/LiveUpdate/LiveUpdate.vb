' Stand-in for "Live Update.exe", the updater that Help > Check for Updates starts beside
' Inventory.exe. It checks nothing: it shows that it ran, on its console and as a line in
' "Live Update.log" beside itself, and ends.
Module LiveUpdate
    Sub Main()
        Dim line As String = DateTime.Now.ToString("MM.dd.yyyy hh:mm:ss:tt") & " Live Update started"
        Console.WriteLine(line)
        ' Inventory.exe starts it as "folder\Live Update.exe"; on Linux the backslash is turned round first.
        Dim folder As String = System.IO.Path.GetDirectoryName(Reflection.Assembly.GetEntryAssembly().Location.Replace("\", "/"))
        System.IO.File.AppendAllText(System.IO.Path.Combine(folder, "Live Update.log"), line & Environment.NewLine)
    End Sub
End Module
