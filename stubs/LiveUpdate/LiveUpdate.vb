' Stand-in for "Live Update.exe", the updater that Help > Check for Updates starts beside
' Inventory.exe. It checks nothing: it shows that it ran, on its console and as a line in
' "Live Update.log" beside itself, and ends.
Module LiveUpdate
    Sub Main()
        Dim line As String = DateTime.Now.ToString("MM.dd.yyyy hh:mm:ss:tt") & " Live Update started"
        Console.WriteLine(line)
        System.IO.File.AppendAllText(System.IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Live Update.log"), line & Environment.NewLine)
    End Sub
End Module
