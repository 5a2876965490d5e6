''' <summary>The main window's inventory jobs: items, check in and out, backup, restore and exports.</summary>
<TestFixture>
Public Class InventoryTests
    Inherits UiTest

    ''' <summary>Waits until the check in and out timers and the list reload have run.</summary>
    Friend Shared Sub Settle(ByVal main As Form1)
        ' The condition is true only once all three timers are off; Or reads every flag each time
        ' it is checked.
        Assert.That(WaitFor(Function() Not (main.CheckinTimer.Enabled Or main.CheckOUTTimer.Enabled Or main.ReloadInven.Enabled)))
    End Sub

    ''' <summary>Fills the fields and presses Add New Item; the button comes back once the lists reload.</summary>
    Friend Shared Sub AddItem(ByVal main As Form1, ByVal barcode As String, ByVal description As String, ByVal quantity As String)
        ' Only bar code, description and quantity are set; every other field keeps whatever the
        ' form already holds, such as a selected category.
        main.tbSK.Text = barcode
        main.Description.Text = description
        main.TotalAvailable.Text = quantity
        main.btnAddItem.PerformClick()
        ' Waiting here means the next step sees the reloaded lists and the Add button enabled
        ' again.
        Settle(main)
    End Sub

    Private Shared Function Pick(ByVal main As Form1, ByVal barcode As String) As Form1
        ' Setting SelectedItem is what loads the item's fields into the form; the same form is
        ' returned so calls can chain, as in Pick(main, "100").TotalAvailable.
        main.EditItem.SelectedItem = barcode
        Return main
    End Function

    Private Shared Function StartWithCategoryAndSupplier() As Form1
        Dim main As Form1 = StartMain()
        ' Rows go in through DatabaseTests' helpers, then the refresh buttons reload both combo
        ' boxes so the names can be selected.
        DatabaseTests.AddCategory(main, "Tools")
        DatabaseTests.AddSupplier(main, "Acme")
        main.btnRefreshCat.PerformClick()
        main.btnRefreshSup.PerformClick()
        main.Category1.SelectedItem = "Tools"
        main.Supplier1.SelectedItem = "Acme"
        Return main
    End Function

    <Test>
    Public Sub AddNewItemAddsRowsCountsAndLogsThem()
        Dim main As Form1 = StartWithCategoryAndSupplier()
        AddItem(main, "100", "Hammer", "12")
        ' Adding empties the fields, as the empty tbSK below shows, so the category is picked
        ' again for the second item.
        main.Category1.SelectedItem = "Tools"
        AddItem(main, "200", "Saw", "3")
        ' EditItem lists bar codes in the order they were added, and tbIDCount holds the row
        ' count.
        Assert.That(main.EditItem.Items, [Is].EqualTo({"100", "200"}))
        Assert.That(main.tbIDCount.Text, [Is].EqualTo("2"))
        Assert.That(main.tbSK.Text, [Is].Empty)
        Assert.That(main.btnAddItem.Enabled)
        ' The log line carries the user name, the bar code and the description.
        Assert.That(TodaysLog(), Does.Contain("Inventory Item Added By " & SystemInformation.UserName & ": SN#=100 Description=Hammer"))
        Assert.That(TodaysLog(), Does.Contain("SN#=200 Description=Saw"))
    End Sub

    <Test>
    Public Sub EditItemFillsEveryField()
        Dim main As Form1 = StartWithCategoryAndSupplier()
        ' Each of the 12 boxes gets v plus its index, so v0 is the bar code used to pick the item
        ' back and each value tells which field it came from.
        Dim boxes As TextBox() = {main.tbSK, main.Description, main.TotalAvailable, main.Manufacturer, main.Cost, main.AvgCost, main.UnitOfMeasure, main.ReorderQty, main.AltltemNumber, main.ListPrice, main.MinStockLevel, main.MaxStockLevel}
        For i As Integer = 0 To boxes.Length - 1
            boxes(i).Text = "v" & i
        Next
        main.btnAddItem.PerformClick()
        Settle(main)
        Pick(main, "v0")
        ' Comparing in order catches values saved into the wrong column, for example Cost coming
        ' back as v5, AvgCost's value, instead of v4.
        Assert.That(boxes.Select(Function(b) b.Text), [Is].EqualTo(Enumerable.Range(0, boxes.Length).Select(Function(i) "v" & i)))
        Assert.That(main.Category1.Text, [Is].EqualTo("Tools"))
        Assert.That(main.Supplier1.Text, [Is].EqualTo("Acme"))
        Assert.That(main.tbdate.Text, [Is].EqualTo(Format(Now, "MM/dd/yyyy")))
    End Sub

    <Test>
    Public Sub UpdateItemSavesTheChangesAndLogsThem()
        Dim main As Form1 = StartMain()
        AddItem(main, "100", "Hammer", "12")
        Pick(main, "100")
        main.Description.Text = "Claw hammer"
        main.TotalAvailable.Text = "15"
        main.btnUpdate.PerformClick()
        Settle(main)
        ' The status panel reports how many rows the update changed, here 1.
        Assert.That(main.StatusBarPanel3.Text, [Is].EqualTo("Updates Saved 1"))
        Pick(main, "100")
        Assert.That(main.Description.Text, [Is].EqualTo("Claw hammer"))
        Assert.That(main.TotalAvailable.Text, [Is].EqualTo("15"))
        Assert.That(TodaysLog(), Does.Contain("Inventory Item Updated By " & SystemInformation.UserName & ": SN#=100 Description=Claw hammer"))
    End Sub

    <Test>
    Public Sub DeleteRemovesThePickedItemAndLogsIt()
        Dim main As Form1 = StartMain()
        AddItem(main, "100", "Hammer", "12")
        AddItem(main, "200", "Saw", "3")
        Pick(main, "100")
        ' Yes is queued before the click so the delete's confirmation is answered.
        Answer("Yes")
        main.btnDelete.PerformClick()
        Settle(main)
        Assert.That(main.StatusBarPanel3.Text, [Is].EqualTo("Items Deleted 1"))
        Assert.That(main.EditItem.Items, [Is].EqualTo({"200"}))
        Assert.That(main.tbIDCount.Text, [Is].EqualTo("1"))
        Assert.That(TodaysLog(), Does.Contain("Inventory Item Deleted By " & SystemInformation.UserName & ": SN#=100 Description=Hammer"))
    End Sub

    <Test>
    Public Sub DemoStopsAddingAndMovingStockAtOneHundredItems()
        ' The first start creates Data.mdb and is closed at once, so the Inventory table exists
        ' before rows are written straight into the file.
        StartMain().Close()
        ' The file keeps its .mdb name but is opened here as a SQLite database.
        Using db As New Mono.Data.Sqlite.SqliteConnection("Data Source=" & Path.Combine(Folder, "Data.mdb"))
            db.Open()
            ' 100 rows, exactly the demo limit; each row is the number, item plus the number, and
            ' 14 empty strings, 16 values for the 16 placeholders.
            For i As Integer = 1 To 100
                Using insert As New Mono.Data.Sqlite.SqliteCommand("INSERT INTO Inventory VALUES (?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?)", db)
                    For Each value As Object In New Object() {i, "item" & i}.Concat(Enumerable.Repeat("", 14))
                        insert.Parameters.Add(New Mono.Data.Sqlite.SqliteParameter With {.Value = value})
                    Next
                    insert.ExecuteNonQuery()
                End Using
            Next
        End Using
        ' This second start finds 100 rows, shows the limit message once and disables the five
        ' controls checked below.
        Dim main As Form1 = StartMain()
        Assert.That(Shown, [Is].EqualTo({"You have reached the 100 item limit for this Demo."}))
        Assert.That(main.tbIDCount.Text, [Is].EqualTo("100"))
        Assert.That({main.btnAddItem.Enabled, main.btnDelete.Enabled, main.Expando3.Enabled, main.btBackup.Enabled, main.MenuItem13.Enabled}, [Is].All.False)
    End Sub

    <Test>
    Public Sub DeleteWithNoItemPickedDeletesNothing()
        Dim main As Form1 = StartMain()
        AddItem(main, "100", "Hammer", "12")
        Answer("Yes")
        ' Nothing is picked, so even with Yes answered no row goes and the status reads Items
        ' Deleted 0.
        main.btnDelete.PerformClick()
        Assert.That(main.StatusBarPanel3.Text, [Is].EqualTo("Items Deleted 0"))
        Assert.That(main.EditItem.Items, [Is].EqualTo({"100"}))
    End Sub

    <Test>
    Public Sub ClearFormEmptiesTheFields()
        Dim main As Form1 = StartWithCategoryAndSupplier()
        AddItem(main, "100", "Hammer", "12")
        Pick(main, "100")
        ' Clearing must empty the bar code, description and quantity and the text of both combo
        ' boxes.
        main.btnclearF.PerformClick()
        Assert.That({main.tbSK.Text, main.Description.Text, main.TotalAvailable.Text, main.Category1.Text, main.Supplier1.Text}, [Is].All.Empty)
    End Sub

    <Test>
    Public Sub CheckInAddsAndCheckOutTakesAwayTheQuantity()
        Dim main As Form1 = StartWithCategoryAndSupplier()
        AddItem(main, "100", "Hammer", "12")
        ' BarCode and QtyBox drive check in and out, apart from the edit fields.
        main.BarCode.Text = "100"
        main.QtyBox.Text = "5"
        main.tbnCheckIN.PerformClick()
        Settle(main)
        Assert.That(main.lbInfoBox.Text, [Is].EqualTo("5 Checked IN"))
        ' 12 + 5 = 17 after check in; checking out with the same boxes still filled takes 5 away
        ' again, back to 12.
        Assert.That(Pick(main, "100").TotalAvailable.Text, [Is].EqualTo("17"))
        ' The picked item must still show its Tools category after check in rewrote its row.
        Assert.That(main.Category1.Text, [Is].EqualTo("Tools"))
        Assert.That(TodaysLog(), Does.Contain("Item Checked IN By " & SystemInformation.UserName & ": SN#=100 Description=Hammer Number OF Items Checked IN=5"))
        main.btnCheckOUT.PerformClick()
        Settle(main)
        Assert.That(main.lbInfoBox.Text, [Is].EqualTo("5 Checked OUT"))
        Assert.That(Pick(main, "100").TotalAvailable.Text, [Is].EqualTo("12"))
        Assert.That(TodaysLog(), Does.Contain("Number OF Items Checked OUT=5"))
    End Sub

    <Test>
    Public Sub AnEmptyQuantityOrStockCountsAsZero()
        Dim main As Form1 = StartMain()
        ' The item starts with an empty quantity; checking in 5 gives 5, so the empty stock
        ' counted as 0.
        AddItem(main, "100", "Hammer", "")
        main.BarCode.Text = "100"
        main.QtyBox.Text = "5"
        main.tbnCheckIN.PerformClick()
        Settle(main)
        Assert.That(Pick(main, "100").TotalAvailable.Text, [Is].EqualTo("5"))
        main.BarCode.Text = "100"
        ' Checking out an empty quantity leaves the stock at 5, and the info box shows the empty
        ' number in front of Checked OUT.
        main.QtyBox.Text = ""
        main.btnCheckOUT.PerformClick()
        Settle(main)
        Assert.That(Pick(main, "100").TotalAvailable.Text, [Is].EqualTo("5"))
        Assert.That(main.lbInfoBox.Text, [Is].EqualTo(" Checked OUT"))
        Assert.That(Shown, [Is].Empty)
    End Sub

    <Test>
    Public Sub AutoChecksInOrOutAsSoonAsAKnownBarcodeIsTyped()
        Dim main As Form1 = StartMain()
        AddItem(main, "100", "Hammer", "12")
        main.QtyBox.Text = "5"
        main.AutoIN.Checked = True
        ' 10 is a prefix of 100 that matches no item; Shown stays empty, so a partly typed code
        ' neither checks in nor shows a message.
        main.BarCode.Text = "10"
        main.BarCode.Text = "100"
        Settle(main)
        Assert.That(Pick(main, "100").TotalAvailable.Text, [Is].EqualTo("17"))
        main.BarCode.Text = ""
        Settle(main)
        ' Splitting on Checked IN= gives two pieces only if the phrase occurs once, so clearing
        ' the box made no second check in.
        Assert.That(TodaysLog().Split({"Checked IN="}, StringSplitOptions.None), [Has].Length.EqualTo(2))
        Assert.That(Shown, [Is].Empty)
        ' AutoIN is turned off and BarCode emptied before AutoOUT is ticked; typing 100 again then
        ' takes the 5 back out, 17 - 5 = 12.
        main.AutoIN.Checked = False
        main.BarCode.Text = ""
        main.AutoOUT.Checked = True
        main.BarCode.Text = "100"
        Settle(main)
        Assert.That(Pick(main, "100").TotalAvailable.Text, [Is].EqualTo("12"))
    End Sub

    ''' <summary>An unknown bar code, or a row that cannot be read whole, changes and logs nothing.</summary>
    <Test>
    Public Sub CheckInAndOutOfAnUnknownOrUnreadableItemWriteNothing()
        Dim main As Form1 = StartMain()
        AddItem(main, "100", "Hammer", "12")
        main.QtyBox.Text = "5"
        ' The unknown code 999 is tried with both buttons, and each must show one message naming
        ' it.
        For Each click As Button In {main.tbnCheckIN, main.btnCheckOUT}
            main.BarCode.Text = "999"
            click.PerformClick()
            Settle(main)
        Next
        Assert.That(Shown.Where(Function(s) s.Contains("No item has the bar code 999")).Count(), [Is].EqualTo(2))
        ' Setting Manufacturer to NULL in every row leaves the item's row unreadable for the check
        ' out below.
        Sql("UPDATE Inventory SET Manufacturer = NULL")
        main.BarCode.Text = "100"
        main.btnCheckOUT.PerformClick()
        Settle(main)
        Assert.That(Sql("SELECT TotalAvailable FROM Inventory"), [Is].EqualTo({"12"}))
        ' The log must hold neither phrase, which also covers both unknown-code attempts.
        Assert.That(TodaysLog(), Does.Not.Contain("Checked IN").And.Not.Contain("Checked OUT"))
    End Sub

    ''' <summary>Restore with no backup keeps Data.mdb; a backup with no Data.mdb keeps the old backup.</summary>
    <Test>
    Public Sub BackupAndRestoreKeepTheOnlyCopyWhenTheOtherIsMissing()
        Dim main As Form1 = StartMain()
        AddItem(main, "100", "Hammer", "12")
        ' Restore runs before any backup exists; with Yes answered, Data.mdb and its row must
        ' stay.
        Answer("Yes")
        main.MenuItem17.PerformClick()
        Assert.That(Sql("SELECT ItemNumber FROM Inventory"), [Is].EqualTo({"100"}))
        main.btnBackup.PerformClick()
        ' With Data.mdb removed, a second backup must leave the earlier Inventory.mdb in the
        ' backup folder.
        File.Delete(Path.Combine(Folder, "Data.mdb"))
        main.btnBackup.PerformClick()
        Assert.That(File.Exists(Path.Combine(Folder, "Inventory Backup", "Inventory.mdb")))
    End Sub

    <Test>
    Public Sub RestorePutsTheBackupBackOverTheDatabase()
        Dim main As Form1 = StartMain()
        AddItem(main, "100", "Hammer", "12")
        main.btnBackup.PerformClick()
        Assert.That(File.Exists(Path.Combine(Folder, "Inventory Backup", "Inventory.mdb")))
        Assert.That(main.StatusBarPanel3.Text, [Is].EqualTo("File Copied Successfully"))
        ' Saw is added after the backup, so once restored only 100 should remain.
        AddItem(main, "200", "Saw", "3")
        Answer("Yes")
        main.MenuItem17.PerformClick()
        Assert.That(main.StatusBarPanel3.Text, [Is].EqualTo("File Restored Successfully"))
        ' EditItem is read after the clear button and then lists only 100, the single row in the
        ' backup.
        main.btnclearF.PerformClick()
        Assert.That(main.EditItem.Items, [Is].EqualTo({"100"}))
        Assert.That(TodaysLog(), Does.Contain("New Backup Copied Successfully By").And.Contain("Backup File Restored Successfully By"))
    End Sub

    <Test>
    Public Sub ExportMdbCopiesTheDatabaseNamedAfterTheTitle()
        Dim main As Form1 = StartMain()
        AddItem(main, "100", "Hammer", "12")
        Dim target As String = NewFolder()
        main.FolderBrowserDialog1.SelectedPath = target
        main.ExportMDB.PerformClick()
        ' The copy is named after the window title plus .mdb and must match Data.mdb byte for
        ' byte.
        Dim copy As String = Path.Combine(target, main.Text & ".mdb")
        Assert.That(File.ReadAllBytes(copy), [Is].EqualTo(File.ReadAllBytes(Path.Combine(Folder, "Data.mdb"))))
        Assert.That(main.StatusBarPanel3.Text, [Is].EqualTo("Data File Copied Successfully"))
    End Sub

    <Test>
    Public Sub ExportToXmlWritesTheMatchingRows()
        Dim main As Form1 = StartMain()
        AddItem(main, "100", "Hammer", "12")
        AddItem(main, "200", "Saw", "3")
        main.ExporttoXML.PerformClick()
        Dim export As XML_Export = Find(Of XML_Export)()
        ' Each call uses a fresh folder, presses the given button and reads the file named with
        ' today's date; a file with no tables counts as no rows, otherwise the ItemNumber of each
        ' inventoryItem row is returned.
        Dim exported = Function(click As Button) As String()
                           Dim target As String = NewFolder()
                           export.FolderBrowserDialog1.SelectedPath = target
                           click.PerformClick()
                           Dim data As New DataSet
                           data.ReadXml(Path.Combine(target, "XML Export " & Format(Now, "MM.dd.yyyy") & ".xml"))
                           If data.Tables.Count = 0 Then Return {}
                           Return data.Tables("inventoryItem").Rows.Cast(Of DataRow)().Select(Function(r) CStr(r("ItemNumber"))).ToArray()
                       End Function
        Assert.That(exported(export.Button1), [Is].EqualTo({"100", "200"}))
        ' With CheckBox1 unticked, btnOpenReport filters on tbDate: today matches both items and a
        ' past date matches none.
        export.CheckBox1.Checked = False
        export.tbDate.Text = Format(Now, "MM/dd/yyyy")
        Assert.That(exported(export.btnOpenReport), [Is].EqualTo({"100", "200"}))
        export.tbDate.Text = "01/01/2020"
        Assert.That(exported(export.btnOpenReport), [Is].Empty)
        ' btnExportB takes the range from tbStartD to tbEndD; ending on the start date yields no
        ' rows, and ending today yields both.
        export.tbEndD.Text = export.tbStartD.Text
        Assert.That(exported(export.btnExportB), [Is].Empty)
        export.tbEndD.Text = Format(Now, "MM/dd/yyyy")
        Assert.That(exported(export.btnExportB), [Is].EqualTo({"100", "200"}))
        Assert.That(TodaysLog(), Does.Contain("XML File exported sucessfully By " & SystemInformation.UserName))
    End Sub
End Class
