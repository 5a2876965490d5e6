''' <summary>The database and the windows that keep categories, suppliers, company info and options.</summary>
<TestFixture>
Public Class DatabaseTests
    Inherits UiTest

    ''' <summary>
    ''' Clicks MenuItem4, takes the Add_Categorys window it opened, saves one category and closes
    ''' the window, so the test that calls it goes on with that row in the database and no category
    ''' window left open.
    ''' </summary>
    Friend Shared Sub AddCategory(ByVal main As Form1, ByVal name As String)
        main.MenuItem4.PerformClick()
        Dim cats As Add_Categorys = Find(Of Add_Categorys)()
        cats.tbCategory.Text = name
        cats.btnAddNew.PerformClick()
        cats.Close()
    End Sub

    ''' <summary>
    ''' Same steps as AddCategory but through MenuItem5 and Add_Suppliers, leaving one supplier row
    ''' named name.
    ''' </summary>
    Friend Shared Sub AddSupplier(ByVal main As Form1, ByVal name As String)
        main.MenuItem5.PerformClick()
        Dim sup As Add_Suppliers = Find(Of Add_Suppliers)()
        sup.tbSupplier.Text = name
        sup.btnAddNew.PerformClick()
        sup.Close()
    End Sub

    <Test>
    Public Sub StartCreatesTheDatabaseFoldersTitleAndStatusBar()
        Dim main As Form1 = StartMain()
        Assert.That(File.Exists(Path.Combine(Folder, "Data.mdb")))
        Assert.That(Directory.Exists(Path.Combine(Folder, "Inventory Logs")))
        Assert.That(Directory.Exists(Path.Combine(Folder, "Inventory Backup")))
        Assert.That(main.Text, [Is].EqualTo("Oakdale's Inventory Bata1. Demo 100 Item Limit"))
        Assert.That(main.StatusBarPanel1.Text, [Is].EqualTo("User: " & SystemInformation.UserName))
        ' The panel shows a 12-hour clock with the AM/PM mark after a colon, such as "Time:
        ' 09:05:33:PM".
        Assert.That(main.StatusBarPanel2.Text, Does.Match("^Time: \d\d:\d\d:\d\d:(AM|PM)$"))
        ' A new database holds no items, so the count box reads 0.
        Assert.That(main.tbIDCount.Text, [Is].EqualTo("0"))
        Assert.That(main.AutoIN.Enabled And main.AutoOUT.Enabled)
        ' load_Company swaps the demo title for the stored company name, which a new database
        ' holds as "My Company" (CompanyInfoShowsTheRowAndTheDemoCannotSave reads the same row).
        main.load_Company()
        Assert.That(main.Text, [Is].EqualTo("My Company Bata1"))
    End Sub

    <Test>
    Public Sub LaterStartKeepsTheDatabase()
        AddCategory(StartMain(), "Tools")
        ' The second start uses the same Folder, so it must open the Data.mdb left by the first
        ' start and not make a new one, or the "Tools" row would be gone.
        Dim again As Form1 = StartMain()
        Assert.That(again.Category1.Items, [Is].EqualTo({"Tools"}))
    End Sub

    <Test>
    Public Sub CategoryIsAddedPickedRenamedAndDeleted()
        Dim main As Form1 = StartMain()
        main.btnAddCategory.PerformClick()
        Dim cats As Add_Categorys = Find(Of Add_Categorys)()
        cats.tbCategory.Text = "Tools"
        cats.btnAddNew.PerformClick()
        cats.tbCategory.Text = "Paint"
        cats.btnAddNew.PerformClick()
        ' The list comes back in name order: "Paint" is added after "Tools" but listed first.
        Assert.That(cats.EditCategory.Items, [Is].EqualTo({"Paint", "Tools"}))
        cats.EditCategory.SelectedItem = "Tools"
        Assert.That(cats.tbCategory.Text, [Is].EqualTo("Tools"))
        ' Picking a category fills the date box with today's date in MM/dd/yyyy form.
        Assert.That(cats.tbdate.Text, [Is].EqualTo(Format(Now, "MM/dd/yyyy")))
        cats.tbCategory.Text = "Hand Tools"
        cats.btnUpdate.PerformClick()
        Assert.That(cats.EditCategory.Items, [Is].EqualTo({"Hand Tools", "Paint"}))
        ' The main window's Category1 list is checked only after btnRefreshCat, which loads it
        ' again from the table.
        main.btnRefreshCat.PerformClick()
        Assert.That(main.Category1.Items, [Is].EqualTo({"Hand Tools", "Paint"}))
        cats.EditCategory.SelectedItem = "Paint"
        cats.tbdelete.PerformClick()
        Assert.That(cats.EditCategory.Items, [Is].EqualTo({"Hand Tools"}))
        ' Messages are kept in the order they were shown: two adds and one rename each report 1,
        ' then the delete reports 1; the delete with nothing picked in
        ' DeletingWithNoCategoryPickedDeletesNothing reports 0.
        Assert.That(Shown, [Is].EqualTo({"Updates Saved 1", "Updates Saved 1", "Updates Saved 1", "EMP Deleted 1"}))
    End Sub

    <Test>
    Public Sub NewCategoryAndSupplierIdsFollowTheHighestAfterAnOlderOneIsDeleted()
        Dim main As Form1 = StartMain()
        AddCategory(main, "Tools")
        AddCategory(main, "Paint")
        AddSupplier(main, "Acme")
        AddSupplier(main, "Bolts Ltd")
        Dim cats As Add_Categorys = Open(Of Add_Categorys)()
        cats.EditCategory.SelectedItem = "Tools"
        cats.tbdelete.PerformClick()
        cats.tbCategory.Text = "Glue"
        cats.btnAddNew.PerformClick()
        Dim sup As Add_Suppliers = Open(Of Add_Suppliers)()
        sup.EditSupplier.SelectedItem = "Acme"
        sup.tbdelete.PerformClick()
        sup.tbSupplier.Text = "Nails Inc"
        sup.btnAddNew.PerformClick()
        ' Tools=1 and Paint=2 are added, then Tools is deleted; Glue gets 3, one past the highest
        ' ID left, where one past the row count would give 2 again and reusing the freed ID would
        ' give 1.
        Assert.That(Sql("SELECT Category || '=' || ID FROM Categorys ORDER BY ID"), [Is].EqualTo({"Paint=2", "Glue=3"}))
        Assert.That(Sql("SELECT SupplierName || '=' || ID FROM Suppliers ORDER BY ID"), [Is].EqualTo({"Bolts Ltd=2", "Nails Inc=3"}))
    End Sub

    ''' <summary>Adding, renaming and deleting leave no connection to Data.mdb open behind them.</summary>
    <Test>
    Public Sub CategoryAndSupplierChangesCloseTheirConnections()
        Dim main As Form1 = StartMain()
        Dim cats As Add_Categorys = Open(Of Add_Categorys)()
        Dim sup As Add_Suppliers = Open(Of Add_Suppliers)()
        ' The boxes are empty and nothing is picked, so the clicks may save or change nothing; the
        ' test looks only at what they leave open.
        For Each click As Button In {cats.btnAddNew, cats.btnUpdate, cats.tbdelete, sup.btnAddNew, sup.btnUpdate, sup.tbdelete}
            click.PerformClick()
        Next
        ' Lists this process's open file handles under /proc whose link target ends in Data.mdb;
        ' any output means some connection or reader still holds the file. This check needs Linux.
        Dim find As Process = Process.Start(New ProcessStartInfo("find", "/proc/" & Process.GetCurrentProcess().Id & "/fd -lname *Data.mdb") With {.UseShellExecute = False, .RedirectStandardOutput = True})
        Assert.That(find.StandardOutput.ReadToEnd(), [Is].Empty)
    End Sub

    ''' <summary>With Data.mdb gone, each window reports the error and still opens.</summary>
    <Test>
    Public Sub CategorysSuppliersAndCompanyInfoOpenWhenTheDatabaseIsMissing()
        ' The start creates Data.mdb; deleting it after makes every later load in these windows
        ' fail.
        StartMain().Close()
        File.Delete(Path.Combine(Folder, "Data.mdb"))
        Assert.That(Open(Of Add_Categorys)().Visible And Open(Of Add_Suppliers)().Visible And Open(Of Company_Info)().Visible)
        ' The three windows together must show five messages, each naming the database file, and
        ' still end up visible.
        Assert.That(Shown, [Has].Count.EqualTo(5).And.All.Contain("database file"))
    End Sub

    <Test>
    Public Sub DeletingWithNoCategoryPickedDeletesNothing()
        AddCategory(StartMain(), "Tools")
        Dim cats As Add_Categorys = Open(Of Add_Categorys)()
        ' No category is picked, so the delete has no row to match.
        cats.tbdelete.PerformClick()
        Assert.That(Shown.Last(), [Is].EqualTo("EMP Deleted 0"))
        Assert.That(cats.EditCategory.Items, [Is].EqualTo({"Tools"}))
    End Sub

    <Test>
    Public Sub SupplierIsAddedPickedUpdatedAndDeleted()
        Dim main As Form1 = StartMain()
        main.btnAddSupplier.PerformClick()
        Dim sup As Add_Suppliers = Find(Of Add_Suppliers)()
        Dim boxes As TextBox() = {sup.tbSupplier, sup.tbContact, sup.tbContactTitle, sup.tbAddress, sup.tbCity, sup.tbPostal, sup.tbState, sup.tbCountry, sup.tbPhone, sup.tbFax, sup.tbPayment, sup.tbEmail, sup.tbNotes}
        ' Each box gets its own value, "value0" to "value12", so two fields swapped in the save or
        ' the load would fail the check after the pick.
        For i As Integer = 0 To boxes.Length - 1
            boxes(i).Text = "value" & i
        Next
        sup.btnAddNew.PerformClick()
        ' A successful add clears every box.
        Assert.That(boxes.All(Function(b) b.Text = ""))
        sup.EditSupplier.SelectedItem = "value0"
        Assert.That(boxes.Select(Function(b) b.Text), [Is].EqualTo(Enumerable.Range(0, boxes.Length).Select(Function(i) "value" & i)))
        sup.tbSupplier.Text = "Acme"
        sup.tbCity.Text = "Springfield"
        sup.btnUpdate.PerformClick()
        sup.EditSupplier.SelectedItem = "Acme"
        Assert.That(sup.tbCity.Text, [Is].EqualTo("Springfield"))
        ' The update keeps the fields that were not edited, such as Notes.
        Assert.That(sup.tbNotes.Text, [Is].EqualTo("value12"))
        main.btnRefreshSup.PerformClick()
        Assert.That(main.Supplier1.Items, [Is].EqualTo({"Acme"}))
        ' The delete removes the supplier still picked, Acme, the only row, which leaves the list
        ' empty.
        sup.tbdelete.PerformClick()
        Assert.That(sup.EditSupplier.Items, [Is].Empty)
        Assert.That(Shown, [Is].EqualTo({"Updates Saved 1", "Updates Saved 1", "EMP Deleted 1"}))
    End Sub

    <Test>
    Public Sub CompanyInfoShowsTheRowAndTheDemoCannotSave()
        Dim main As Form1 = StartMain()
        ' A NULL FaxNumber must show as an empty box, not an error message.
        Sql("UPDATE CompanyInfo SET FaxNumber = NULL, Notes = 'Closed Sundays'")
        main.btnCompanyInfo.PerformClick()
        Dim info As Company_Info = Find(Of Company_Info)()
        Assert.That(info.tbCompanyName.Text, [Is].EqualTo("My Company"))
        Assert.That(info.tbFax.Text, [Is].Empty)
        Assert.That(info.tbNotes.Text, [Is].EqualTo("Closed Sundays"))
        ' Loading the row shows no message.
        Assert.That(Shown, [Is].Empty)
        ' In the demo the Update button stays disabled and Label2 is shown.
        Assert.That(info.btnUpdate.Enabled, [Is].False)
        Assert.That(info.Label2.Visible)
    End Sub

    <Test>
    Public Sub OptionsShowAndSaveTheConfigFlags()
        Dim main As Form1 = StartMain()
        main.tbOptions.PerformClick()
        Dim opts As Options = Find(Of Options)()
        Assert.That(opts.AutoDetect.Checked, [Is].True)
        Assert.That(opts.Startup.Checked, [Is].False)
        opts.AutoDetect.Checked = False
        opts.Startup.Checked = True
        ' Button2 saves the flags; the window opened again must read them back.
        opts.Button2.PerformClick()
        opts = Open(Of Options)()
        Assert.That(opts.AutoDetect.Checked, [Is].False)
        Assert.That(opts.Startup.Checked, [Is].True)
        Dim again As Form1 = StartMain()
        ' With AutoDetect saved off, a new start leaves AutoIN and AutoOUT disabled, where the
        ' default in StartCreatesTheDatabaseFoldersTitleAndStatusBar leaves both enabled.
        Assert.That(again.AutoIN.Enabled Or again.AutoOUT.Enabled, [Is].False)
    End Sub

    <Test>
    Public Sub ViewCategorysShowsTheRowsAndTheirCount()
        Dim main As Form1 = StartMain()
        AddCategory(main, "Tools")
        AddCategory(main, "Paint")
        main.btnViewCat.PerformClick()
        Dim view As View_Categorys = Find(Of View_Categorys)()
        ' The grid caption carries the row count, 2 for the two categories added.
        Assert.That(view.DataGrid1.CaptionText, [Is].EqualTo("Row Count = 2"))
        ' The grid's data source is read as a DataView, whose rows come in category name order.
        Dim rows As DataView = view.DataGrid1.DataSource
        Assert.That(rows.Cast(Of DataRowView)().Select(Function(r) r("Category")), [Is].EqualTo({"Paint", "Tools"}))
    End Sub
End Class
