Imports Microsoft.Win32

''' <summary>
''' Jobs that hand their work to another program or device: the printer, the Run key, the updater,
''' and the end of the program. .ci/run sets up the hosts (see the README).
''' </summary>
<TestFixture>
Public Class HostsTests
    Inherits UiTest

    ''' <summary>
    ''' Every registry check in this fixture opens this path under Registry.CurrentUser, so the
    ''' Options window must write its Run value there for the assertions to see it.
    ''' </summary>
    Private Const RunKey As String = "SOFTWARE\MICROSOFT\WINDOWS\CURRENTVERSION\RUN"

    ''' <summary>Waits for the PDF printer to write one more file than it held before.</summary>
    Private Shared Function PrintedPage(ByVal print As Button) As Boolean
        ' The folder is rebuilt from the user profile on each call; if it does not exist yet,
        ' count reports 0, so the first printed file still counts as one more than before.
        Dim pdfs As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "PDF")
        Dim count = Function() If(Directory.Exists(pdfs), Directory.GetFiles(pdfs, "*.pdf").Length, 0)
        Dim before As Integer = count()
        print.PerformClick()
        ' 600 tries 100 ms apart give the printer about a minute; any rise over the starting count
        ' is taken as the page.
        For attempt As Integer = 1 To 600
            If count() > before Then Return True
            Threading.Thread.Sleep(100)
        Next
        Return False
    End Function

    <Test>
    Public Sub PrintFromSuppliersAndCompanyInfoMakesAPage()
        Dim main As Form1 = StartMain()
        ' MenuItem5 is expected to open the Add_Suppliers window, which is then found by its type.
        main.MenuItem5.PerformClick()
        Assert.That(PrintedPage(Find(Of Add_Suppliers)().btnPrint))
        main.btnCompanyInfo.PerformClick()
        Assert.That(PrintedPage(Find(Of Company_Info)().btnPrint))
        ' Printing from both windows must leave Shown empty.
        Assert.That(Shown, [Is].Empty)
    End Sub

    <Test>
    Public Sub OptionsStartupSavesAndRemovesTheRunValue()
        Dim main As Form1 = StartMain()
        main.tbOptions.PerformClick()
        Dim opts As Options = Find(Of Options)()
        ' Ticking Startup and saving should write a Run value named Inventory.exe that points at
        ' Folder.
        opts.Startup.Checked = True
        ' The current directory is switched to a new folder only while saving; the expected value
        ' still names Folder, so the saved path must not come from the current directory.
        Directory.SetCurrentDirectory(NewFolder())
        opts.Button1.PerformClick()
        Directory.SetCurrentDirectory(Folder)
        Assert.That(Registry.CurrentUser.OpenSubKey(RunKey).GetValue("Inventory.exe"), [Is].EqualTo(Folder & "\Inventory.exe"))
        ' Reopening Options checks that the saved Run value is read back into the Startup box
        ' before it is cleared again.
        main.tbOptions.PerformClick()
        opts = Find(Of Options)()
        Assert.That(opts.Startup.Checked)
        opts.Startup.Checked = False
        opts.Button1.PerformClick()
        Assert.That(Registry.CurrentUser.OpenSubKey(RunKey).GetValueNames(), [Has].No.Member("Inventory.exe"))
        Assert.That(Shown, [Is].Empty)
    End Sub

    <Test>
    Public Sub SavingWithStartupOffWhenNoRunValueExistsChangesNothing()
        Dim main As Form1 = StartMain()
        ' The names are taken before saving and compared as a whole array, order included, so any
        ' added or removed value fails the test.
        Dim before As String() = Registry.CurrentUser.OpenSubKey(RunKey).GetValueNames()
        main.tbOptions.PerformClick()
        Find(Of Options)().Button1.PerformClick()
        Assert.That(Registry.CurrentUser.OpenSubKey(RunKey).GetValueNames(), [Is].EqualTo(before))
        Assert.That(Shown, [Is].Empty)
    End Sub

    ''' <summary>The four web links, with BROWSER set to a script that writes down the address it is given.</summary>
    <Test>
    Public Sub WebLinksHandTheirAddressesToTheBrowser()
        ' The script and its output file sit in two separate new folders; the script appends its
        ' first argument as one line, so the line count equals the number of addresses handed
        ' over.
        Dim opened As String = Path.Combine(NewFolder(), "opened.txt")
        Dim browser As String = Path.Combine(NewFolder(), "browser")
        File.WriteAllText(browser, "#!/bin/sh" & vbLf & "echo ""$1"" >> '" & opened & "'" & vbLf)
        ' WaitForExit makes sure the script is executable before the program can launch it.
        Process.Start("chmod", "+x " & browser).WaitForExit()
        ' BROWSER is set before StartMain and cleared once all four lines are there, so the script
        ' is not used again by later tests.
        Environment.SetEnvironmentVariable("BROWSER", browser)
        Dim main As Form1 = StartMain()
        main.MenuItem14.PerformClick()
        main.MenuItem24.PerformClick()
        Find(Of ZALSANOR.Help)().MenuItem4.PerformClick()
        main.MenuItem16.PerformClick()
        Find(Of Register)().btnPurchase.PerformClick()
        main.MenuItem12.PerformClick()
        Dim link As LinkLabel = Find(Of Email)().LinkLabel1
        ' Only the Email window's link gets a Yes answered first, and Shown ends with a single
        ' confirmation, so only that link asks before opening the browser.
        Answer("Yes")
        ClickLink(link)
        ' Each address is written by its own run of the script, so the lines can arrive in any
        ' order; the check below uses EquivalentTo, which ignores order.
        Assert.That(WaitFor(Function() File.Exists(opened) AndAlso File.ReadAllLines(opened).Length = 4))
        Environment.SetEnvironmentVariable("BROWSER", Nothing)
        Assert.That(File.ReadAllLines(opened), [Is].EquivalentTo({"http://www.software-vendor.example/Products.html", "http://www.vendor.example/Products.html",
                                                                   "https://www.vendor.example/HenrysInventory.html", "http://www.contact.example/Contact%20us.html"}))
        Assert.That(Shown, [Is].EqualTo({"This will open your default Web Browser"}))
    End Sub

    ''' <summary>Runs a job that ends the program in a child process, and returns what it printed.</summary>
    Private Shared Function RunChild(ByVal job As String) As String
        ' The child runs Tests.exe from Folder under mono with the job name as its argument; its
        ' output is read to the end before waiting, so a full output pipe cannot hold the child
        ' up.
        Dim child As Process = Process.Start(New ProcessStartInfo("mono", """" & Path.Combine(Folder, "Tests.exe") & """ " & job) With {.UseShellExecute = False, .RedirectStandardOutput = True})
        Dim printed As String = child.StandardOutput.ReadToEnd()
        ' A 60 second limit and exit code 0 are both required, so a child that hangs or fails
        ' makes the calling test fail.
        Assert.That(child.WaitForExit(60000))
        Assert.That(child.ExitCode, [Is].EqualTo(0))
        Return printed
    End Function

    <Test>
    Public Sub CheckForUpdatesStartsTheUpdaterAndEndsTheProgram()
        ' The child must not print still running; the updater's own log is then awaited.
        Assert.That(RunChild("updates"), Does.Not.Contain("still running"))
        ' Up to 100 tries 100 ms apart, about ten seconds, for the updater to write its log in
        ' Folder; the loop falls through either way, and the read below fails if the file never
        ' appeared.
        For attempt As Integer = 1 To 100
            If File.Exists(Path.Combine(Folder, "Live Update.log")) Then Exit For
            Threading.Thread.Sleep(100)
        Next
        Assert.That(File.ReadAllText(Path.Combine(Folder, "Live Update.log")), Does.Contain("Live Update started"))
    End Sub

    <Test>
    Public Sub ExitEndsTheProgram()
        Assert.That(RunChild("exit"), Does.Not.Contain("still running"))
    End Sub
End Class
