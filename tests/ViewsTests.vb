''' <summary>The views, reports, logs, help and about windows.</summary>
<TestFixture>
Public Class ViewsTests
    Inherits UiTest

    ''' <summary>
    ''' Reads the grid's DataSource as a DataTable, unlike the view tests, which cast theirs to a
    ''' DataView, so a grid bound any other way fails the cast; returns the named column's values in
    ''' table order.
    ''' </summary>
    Private Shared Function Rows(ByVal grid As DataGrid, ByVal column As String) As Object()
        Return CType(grid.DataSource, DataTable).Rows.Cast(Of DataRow)().Select(Function(r) r(column)).ToArray()
    End Function

    ''' <summary>
    ''' Adds one category, two suppliers and item 100, so the tests below expect one inventory row,
    ''' two supplier rows and one category row.
    ''' </summary>
    Private Shared Function StartWithRows() As Form1
        Dim main As Form1 = StartMain()
        DatabaseTests.AddCategory(main, "Tools")
        DatabaseTests.AddSupplier(main, "Acme")
        DatabaseTests.AddSupplier(main, "Bolts Ltd")
        InventoryTests.AddItem(main, "100", "Hammer", "12")
        Return main
    End Function

    <Test>
    Public Sub ViewInventoryAndViewSuppliersShowTheRowsAndTheirCount()
        Dim main As Form1 = StartWithRows()
        main.btnViewInventory.PerformClick()
        ' Find pumps for 100 ms and then takes the last open View_Inventory, which is the window
        ' this click opened.
        Dim items As View_Inventory = Find(Of View_Inventory)()
        Assert.That(items.DataGrid1.CaptionText, [Is].EqualTo("Row Count = 1"))
        Assert.That(CType(items.DataGrid1.DataSource, DataView)(0)("Description"), [Is].EqualTo("Hammer"))
        main.btnViewSupp.PerformClick()
        Dim suppliers As View_Suppliers = Find(Of View_Suppliers)()
        Assert.That(suppliers.DataGrid1.CaptionText, [Is].EqualTo("Row Count = 2"))
        ' The supplier names must match in exactly this order.
        Assert.That(CType(suppliers.DataGrid1.DataSource, DataView).Cast(Of DataRowView)().Select(Function(r) r("SupplierName")), [Is].EqualTo({"Acme", "Bolts Ltd"}))
    End Sub

    ''' <summary>Opens the report picker from the menu item, types the date, and returns the item numbers shown.</summary>
    Private Shared Function Report(ByVal menu As MenuItem, ByVal day As String) As IEnumerable(Of Object)
        menu.PerformClick()
        Dim pick As Select_Report = Find(Of Select_Report)()
        pick.tbDate.Text = day
        pick.btnOpenReport.PerformClick()
        Dim view As View_Reports = Find(Of View_Reports)()
        ' The caption is checked against the DataView's own count, so the check also holds when
        ' the report has no rows.
        Assert.That(view.DataGrid1.CaptionText, [Is].EqualTo("Row Count = " & CType(view.DataGrid1.DataSource, DataView).Count))
        Return CType(view.DataGrid1.DataSource, DataView).Cast(Of DataRowView)().Select(Function(r) r("ItemNumber"))
    End Function

    <Test>
    Public Sub InventoryReportShowsTheItemsOfTheDateOrAllWhenBlank()
        Dim main As Form1 = StartWithRows()
        InventoryTests.AddItem(main, "200", "Saw", "3")
        ' Both items were added today, so today's date in MM/dd/yyyy selects 100 and 200; the
        ' second call goes through the menu item with a blank date and expects the same two rows.
        Assert.That(Report(main.btnInveReport, Format(Now, "MM/dd/yyyy")), [Is].EqualTo({"100", "200"}))
        Assert.That(Report(main.MenuItem9, ""), [Is].EqualTo({"100", "200"}))
        ' Neither picker may stay open after its report opens.
        Assert.That(Application.OpenForms.OfType(Of Select_Report)(), [Is].Empty)
    End Sub

    <Test>
    Public Sub InventoryReportOfADayWithNoItemsIsEmpty()
        Dim main As Form1 = StartWithRows()
        ' No item was added on this past date, so the report view has no rows.
        Assert.That(Report(main.btnInveReport, "01/01/2020"), [Is].Empty)
    End Sub

    <Test>
    Public Sub SuppliersAndCategorysReportsShowTheirRows()
        Dim main As Form1 = StartWithRows()
        main.btnSuppReport.PerformClick()
        Dim suppliers As Print_Report = Find(Of Print_Report)()
        Assert.That(suppliers.Text, [Is].EqualTo("Print Suppliers"))
        Assert.That(Rows(suppliers.CrystalReportViewer1.Controls.OfType(Of DataGrid)().Single(), "SupplierName"), [Is].EqualTo({"Acme", "Bolts Ltd"}))
        ' The suppliers report must open with its print button hidden.
        Assert.That(suppliers.CrystalReportViewer1.ShowPrintButton, [Is].False)
        main.btnCatReport.PerformClick()
        Dim categorys As Print_Report = Find(Of Print_Report)()
        Assert.That(categorys.Text, [Is].EqualTo("Print Categorys"))
        Assert.That(Rows(categorys.CrystalReportViewer1.Controls.OfType(Of DataGrid)().Single(), "Category"), [Is].EqualTo({"Tools"}))
    End Sub

    <Test>
    Public Sub ViewLogFilesListsTheLogsAndShowsTheirText()
        Dim main As Form1 = StartWithRows()
        ' Setting SelectedPath to a fresh temporary folder gives both exports the same target; the
        ' test expects the second one to log an "already exists" error.
        main.FolderBrowserDialog1.SelectedPath = NewFolder()
        main.ExportMDB.PerformClick()
        main.ExportMDB.PerformClick()
        main.MenuItem20.PerformClick()
        Dim logs As View_Logs = Find(Of View_Logs)()
        ' The expected files are today's inventory log, which holds the item-added entry checked
        ' below, and ErrorLog.txt, in that order.
        Assert.That(logs.FileListBox1.Items, [Is].EqualTo({Format(Now, "MM.dd.yyyy") & " InventoryLog.txt", "ErrorLog.txt"}))
        ' The log text is read right after selection, with no pumping, so selecting an item must
        ' load its text at once.
        logs.FileListBox1.SelectedItem = "ErrorLog.txt"
        Assert.That(logs.TextBox1.Text, Does.Contain("already exists").And.Contain("End Error"))
        logs.FileListBox1.SelectedIndex = 0
        Assert.That(logs.TextBox1.Text, Does.Contain("Inventory Item Added By"))
    End Sub

    <Test>
    Public Sub HelpListsWelcomeAndShowsItsTextAndAboutShowsNameAndVersion()
        Dim main As Form1 = StartMain()
        main.MenuItem24.PerformClick()
        Dim help As ZALSANOR.Help = Find(Of ZALSANOR.Help)()
        Assert.That(help.FileListBox1.Items, [Is].EqualTo({"Welcome.rtf"}))
        Assert.That(help.RichTextBox1.Text, Does.StartWith("Welcome to Inventory"))
        ' Clearing the box first proves that selecting index 0 reloads the file, rather than
        ' leaving text from when the window opened.
        help.RichTextBox1.Clear()
        help.FileListBox1.SelectedIndex = 0
        Assert.That(help.RichTextBox1.Text, Does.Contain("Check IN or Check OUT"))
        ' Zebra.rtf sorts after Welcome.rtf, so it becomes index 1 in the reopened window; it is
        ' deleted after selection, which shows the text was loaded at that moment.
        Dim second As String = Path.Combine(Folder, "Help", "Zebra.rtf")
        File.WriteAllText(second, "{\rtf1 Scanning a bar code.}")
        main.MenuItem24.PerformClick()
        help = Find(Of ZALSANOR.Help)()
        help.FileListBox1.SelectedIndex = 1
        File.Delete(second)
        Assert.That(help.RichTextBox1.Text, Does.StartWith("Scanning a bar code."))
        main.MenuItem8.PerformClick()
        Dim about As AboutBox1 = Find(Of AboutBox1)()
        Assert.That(about.Label1.Text, [Is].EqualTo("Inventory" & vbCrLf & "Version 1.0.0"))
        ' Pressing OK must dispose the about box, not just hide it.
        about.OKButton.PerformClick()
        Assert.That(about.IsDisposed)
    End Sub
End Class
