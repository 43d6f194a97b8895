''' <summary>
''' Drives the program's dialog windows the way a user would. Each test starts from a new database
''' with Fresh. It queues one answer per modal window it expects with Answer, then invokes the
''' handler that opens them with Run. AssertAllAnswered then confirms that every queued step ran
''' without failure, and the test checks the data tables, registry values and controls. The harness
''' timer hands out steps strictly in queue order, one to each modal window as it appears, so the
''' answers must be queued in the order the windows open. Broken, SelectBroken and AddBrokenPart all
''' work on the one broken parts window held by Forms, and the tests call Broken before the other
''' two.
''' </summary>
Public Class DialogTests

    ''' <summary>The broken parts window of the current vehicle, opened from the main window.</summary>
    Private Function Broken() As AutoMonitor.frmPartsBroken
        ' Runs the main window's toolbar handler with no event arguments, then pumps 100 ms so the
        ' window can show before its default instance is returned.
        Run(Forms.Main, "tsbBrokenParts_Click")
        Pump(100)
        Return Forms.frmPartsBroken
    End Function

    ''' <summary>
    ''' Selects every list item whose text is one of the names. A name that matches no item is
    ''' ignored, and if two items share a name both are selected.
    ''' </summary>
    Private Sub SelectBroken(ByVal ParamArray names() As String)
        With Forms.frmPartsBroken.lstPartList
            ' Clearing first keeps an earlier selection from carrying into the next action.
            .SelectedItems.Clear()
            For Each item As ListViewItem In .Items
                If Array.IndexOf(names, item.Text) >= 0 Then item.Selected = True
            Next
        End With
        ' The pump lets the selection-change events run before the caller invokes a handler that
        ' reads the selection.
        Pump(100)
    End Sub

    ''' <summary>
    ''' The answer is queued before Run so the harness timer finds it when the new broken part
    ''' window appears. Every part gets a price and value of 20, mileage 50000 to 51000 and today's
    ''' date. An empty duration leaves the duration box unchecked.
    ''' </summary>
    Private Sub AddBrokenPart(ByVal name As String, ByVal duration As String)
        Answer(Sub(f)
                   With Forms.frmNewBrokenPart
                       .txtPartName.Text = name
                       .txtPrice.Text = FormatCurrency(20, 2)
                       .txtValue.Text = FormatCurrency(20, 2)
                       .txtStartingMileage.Text = "50000"
                       .txtEndingMileage.Text = "51000"
                       .txtDateBroken.Text = CStr(Date.Today)
                       ' The colon puts both statements under the single-line If, so the duration
                       ' text is only typed when the box is checked.
                       If duration <> "" Then .cbHasDuration.Checked = True : .txtDuration.Text = duration
                   End With
                   Press(f, "Create")
               End Sub)
        Run(Forms.frmPartsBroken, "tsbNewPart_Click")
        ' Checking at once makes a window that never opened fail here rather than in a later step.
        AssertAllAnswered()
    End Sub

    <Fact>
    Sub OilEdit_WritesThePreviousOilIntoTheLastHistoryRow()
        ' Three oil setups at 51000, 52000 and 53000, with the mileage raised between them.
        ' Editing and saving the last one should leave the two earlier setups as history rows.
        Fresh()
        AddVehicle("2004", "Honda", "Civic", 52000)
        SetupOil(51000)
        SetupOil(52000)
        TypeMileage("053000")
        Run(Forms.Main, "cmdUpdateMileage_Click")
        SetupOil(53000)
        ' The Save answer is queued before the edit handler runs, because the handler opens the
        ' modal window that consumes it.
        Answer(Button("Save"))
        Run(Forms.Main, "cmdOilEdit_Click")
        AssertAllAnswered()
        ' These are the history rows of the current vehicle only. The first two must carry the
        ' starting mileages of the earlier setups, 51000 then 52000.
        Dim history() As DataRow = DB.Tables("OilChanges").Select("Vehicle = " & xCV.ID)
        Assert.Equal(51000, CInt(history(0)("StartingMileage")))
        Assert.Equal(52000, CInt(history(1)("StartingMileage")))
    End Sub

    <Fact>
    Sub ModifyVehicle_ARenameThatMovesItInTheList_KeepsItShown()
        ' The Ranger, added last, is the one edited. Changing its year from 1999 to 2009 changes
        ' where its name falls beside "2004 Honda Civic".
        Fresh()
        AddVehicle("2004", "Honda", "Civic", 52000)
        AddVehicle("1999", "Ford", "Ranger", 90000)
        Answer(Sub(f)
                   Forms.frmNewVehicle.txtYear.Text = "2009"
                   Press(f, "Save")
               End Sub)
        Run(Forms.Main, "tsbVehicle_Edit_Click")
        ' The default 300 ms pump lets the list refill and the selection settle before the combo
        ' box text is read.
        Pump()
        AssertAllAnswered()
        ' The combo box text, the current vehicle's name and its mileage of 90000 must all still
        ' follow the edited Ranger, not the Civic.
        Assert.Equal("2009 Ford Ranger", Forms.Main.cmbVehicles.Text)
        Assert.Equal("2009 Ford Ranger", xCV.Name)
        Assert.Equal(90000, xCV.CurrentMileage)
    End Sub

    <Fact>
    Sub BrokenPartWithADuration_CanBeRestored_WithTheWarningTheUserGives()
        ' A part broken with a duration of 60000 is restored. The restore window must offer the
        ' warning box, and the value 80 typed there must reach the restored part.
        Fresh()
        AddVehicle("2004", "Honda", "Civic", 52000)
        Broken()
        AddBrokenPart("Timing Belt", "60000")
        SelectBroken("Timing Belt")
        Answer(Sub(f)
                   ' An assertion failing inside a step is caught by the harness timer, recorded
                   ' as a failure and the window is closed, so AssertAllAnswered reports it.
                   Assert.True(Forms.frmMarkOK.txtWarn.Enabled)
                   Forms.frmMarkOK.txtWarn.Text = "80"
                   Press(f, "Restore")
               End Sub, Button("Yes"))
        Run(Forms.frmPartsBroken, "mnuRestorePart_Click")
        AssertAllAnswered()
        ' The restore moves the record: the broken parts table ends empty and the Parts table
        ' gains the row with Warning 80.
        Assert.Empty(DB.Tables("BrokenParts").Rows)
        Assert.Equal(80, CInt(Row("Parts", "PartName = 'Timing Belt'")("Warning")))
        Assert.Equal(New String() {"Timing Belt"}, PartNames())
        ' Hiding, rather than closing, leaves the window held by Forms out of view for the later
        ' tests.
        Forms.frmPartsBroken.Hide()
    End Sub

    <Fact>
    Sub BrokenParts_AddEditCopyReplaceAndDelete()
        ' Walks one vehicle's broken parts through edit, copy, replace and delete, checking the
        ' table after each step.
        Fresh()
        AddVehicle("2004", "Honda", "Civic", 52000)
        Broken()
        AddBrokenPart("Fuel Pump", "")
        AddBrokenPart("Starter", "")
        Assert.Equal(2, Forms.frmPartsBroken.lstPartList.Items.Count)
        ' Reloading the list must show the same two entries, neither doubled nor dropped.
        Load_VehicleBrokenParts_Main()
        Assert.Equal(2, Forms.frmPartsBroken.lstPartList.Items.Count)
        ' Edit acts on the selected item, so Starter is selected before the handler runs.
        SelectBroken("Starter")
        Answer(Sub(f)
                   Forms.frmNewBrokenPart.txtPartName.Text = "Starter Motor"
                   Press(f, "Save")
               End Sub)
        Run(Forms.frmPartsBroken, "tsbEditPart_Click")
        AssertAllAnswered()
        Assert.Equal(1, DB.Tables("BrokenParts").Select("PartName = 'Starter Motor'").Length)
        SelectBroken("Starter Motor")
        Answer(Button("Create"))
        Run(Forms.frmPartsBroken, "tsbCopyPart_Click")
        AssertAllAnswered()
        ' The copy adds a second record with the same name, giving a count of 2.
        Assert.Equal(2, DB.Tables("BrokenParts").Select("PartName = 'Starter Motor'").Length)
        ' A replacement installs a new part and keeps the broken record.
        SelectBroken("Fuel Pump")
        Answer(Button("Create Part"), Button("Yes"))
        Run(Forms.frmPartsBroken, "mnuReplacePart_Click")
        AssertAllAnswered()
        ' The installed part starts at 52000, the mileage the vehicle was added with.
        Assert.Equal(52000, CInt(Row("Parts", "PartName = 'Fuel Pump'")("StartingMileage")))
        ' The broken record of the replaced part is still there, one row.
        Assert.Equal(1, DB.Tables("BrokenParts").Select("PartName = 'Fuel Pump'").Length)
        SelectBroken("Fuel Pump")
        Answer(Button("Yes"))
        Run(Forms.frmPartsBroken, "tsbDeletePart_Click")
        ' Both Starter Motor records from the copy share the name, so SelectBroken selects both.
        ' One delete, answered by one Yes, must remove both for the table to end empty.
        SelectBroken("Starter Motor")
        Answer(Button("Yes"))
        Run(Forms.frmPartsBroken, "tsbDeletePart_Click")
        AssertAllAnswered()
        Assert.Empty(DB.Tables("BrokenParts").Rows)
        Assert.Equal(0, xCV.NumberOfBrokenParts)
        Forms.frmPartsBroken.Hide()
    End Sub

    <Fact>
    Sub BrokenParts_SortValueFindAndItsToolbarDialogs()
        ' Covers sorting, valuing a selection, quick find with its results list, the two toolbar
        ' dialogs and the window's closing rule.
        Fresh()
        AddVehicle("2004", "Honda", "Civic", 52000)
        With Broken()
            AddBrokenPart("Water Pump", "")
            AddBrokenPart("Alternator", "")
            ' The list control is passed as sender. Clicking column 0 sorts by name, putting
            ' Alternator before Water Pump.
            Run(.lstPartList, Forms.frmPartsBroken, "lstPartList_ColumnClick", New ColumnClickEventArgs(0))
            Assert.Equal("Alternator", .lstPartList.Items(0).Text)
            SelectBroken("Water Pump", "Alternator")
            Run(Forms.frmPartsBroken, "cmdValueParts_Click")
            ' Both selected parts were created with a value of 20, so the value shown for the pair
            ' is 40.
            Assert.Equal(FormatCurrency(40, 2), .lstPartInfo.Items(2).SubItems(1).Text)
            ' The search settings are set directly so the find below matches text anywhere in a
            ' name and lists every hit in the results.
            xCS.QuickSearchType = "Contains Text"
            xCS.QuickSearchSingle = False
            .QuickFindToolStripMenuItem.Checked = True
            .txtFindPart.Text = "pump"
            Run(Forms.frmPartsBroken, "tsbFind_Click")
            ' Only Water Pump contains "pump", so one result, and that part is selected in the
            ' main list.
            Assert.Equal(1, .lstResults.Items.Count)
            Assert.Equal("Water Pump", .lstPartList.SelectedItems(0).Text)
            ' A result still picks its own part after the list is sorted again.
            .txtFindPart.Text = "a"
            ' Both names contain "a", so both are listed before the list is sorted again and the
            ' first result is clicked.
            Run(Forms.frmPartsBroken, "tsbFind_Click")
            Run(.lstPartList, Forms.frmPartsBroken, "lstPartList_ColumnClick", New ColumnClickEventArgs(0))
            .lstResults.SelectedItems.Clear()
            .lstResults.Items(0).Selected = True
            Run(Forms.frmPartsBroken, "lstResults_Click", EventArgs.Empty)
            Assert.Equal(.lstResults.Items(0).Text, .lstPartList.SelectedItems(0).Text)
            .QuickFindToolStripMenuItem.Checked = False
            ' Two steps, one per handler below: Done closes the window opened by tsbPartSetup,
            ' then the window opened by tsbPartView must open on the tab named TabPage3 before OK.
            Answer(Button("Done"), Sub(f)
                                       Assert.Equal("TabPage3", Forms.frmCustomize.TabControl1.SelectedTab.Name)
                                       Press(f, "OK")
                                   End Sub)
            Run(Forms.frmPartsBroken, "tsbPartSetup_Click")
            Run(Forms.frmPartsBroken, "tsbPartView_Click")
            AssertAllAnswered()
            ' The user's close only hides the window; an application exit is let through.
            Dim closing As New FormClosingEventArgs(CloseReason.UserClosing, False)
            Run(Forms.frmPartsBroken, "frmPartsBroken_FormClosing", closing)
            ' On a user close the handler must cancel the close and hide the window.
            Assert.True(closing.Cancel And Not .Visible)
            closing = New FormClosingEventArgs(CloseReason.ApplicationExitCall, False)
            Run(Forms.frmPartsBroken, "frmPartsBroken_FormClosing", closing)
            Assert.False(closing.Cancel)
        End With
    End Sub

    <Fact>
    Sub PartSetup_CategoriesManufacturersAndVendors_ReachTheNewPartForm()
        Fresh()
        AddVehicle("2004", "Honda", "Civic", 52000)
        Answer(Sub(f)
                   With Forms.frmPartSetup
                       .txtCategory.Text = "Brakes" : .cmdCategory.PerformClick()
                       .txtCategory.Text = "Engine" : .cmdCategory.PerformClick()
                       .txtManufacturer.Text = "Bosch" : .cmdManufacturer.PerformClick()
                       .lstCategories.Focus()
                       .lstCategories.SelectedItem = "Engine"
                       ' The Delete key handler removes the selected category, Engine, so only
                       ' Brakes is left.
                       Run(Forms.frmPartSetup, "lstCategories_KeyDown", New KeyEventArgs(Keys.Delete))
                       .cmdNewVendor.PerformClick()
                       ' The vendor just added is the only row, so index 0 is the one edited to
                       ' contact 555-0100.
                       .lstVendors.Items(0).Selected = True
                       .cmdEditVendor.PerformClick()
                       .txtFind.Text = "Parts"
                       .cmdFind.PerformClick()
                       ' Finding "Parts" selects the Parts Plus row, and its third column shows
                       ' the contact saved by the edit.
                       Assert.Equal("Parts Plus", .lstVendors.SelectedItems(0).Text)
                       Assert.Equal("555-0100", .lstVendors.SelectedItems(0).SubItems(2).Text)
                   End With
                   Press(f, "Done")
               End Sub,
               Sub(f)
                   Forms.frmNewVendor.txtVendor.Text = "Parts Plus"
                   Forms.frmNewVendor.txtLocation.Text = "Main Street"
                   Press(f, "Add")
               End Sub,
               Sub(f)
                   Forms.frmNewVendor.txtContact.Text = "555-0100"
                   Press(f, "Save")
               End Sub)
        Run(Forms.Main, "tsbPartSetup_Click")
        AssertAllAnswered()
        Assert.Equal(New Object() {"Brakes"}, DB.Tables("PartCategories").Rows.Cast(Of DataRow).Select(Function(r) r("Category")).ToArray())
        ' The new part form offers them; its warranty and duration boxes are stored.
        Answer(Sub(f)
                   With Forms.frmNewPart
                       Assert.Equal(New Object() {"Brakes"}, .txtPartType.Items.Cast(Of Object).ToArray())
                       Assert.True(.txtManufacturer.Items.Contains("Bosch"))
                       Assert.True(.txtVendors.Items.Contains("Parts Plus"))
                       .txtPartName.Text = "Rotors"
                       .txtPartType.Text = "Brakes"
                       .cbHasWarranty.Checked = True
                       .txtWarranty.Text = "1 Year"
                       .txtDatePurchased.Text = CStr(Date.Today)
                       .cbHasDuration.Checked = True
                       .txtDuration.Text = "30000"
                       .txtWarn.Text = "80"
                   End With
                   Press(f, "Create Part")
               End Sub)
        Run(Forms.Main, "tsbNewPart_Click")
        AssertAllAnswered()
        With Row("Parts", "PartName = 'Rotors'")
            Assert.True(CBool(.Item("HasWarranty")) And CBool(.Item("HasDuration")))
            Assert.Equal(30000, CInt(.Item("Duration")))
        End With
        Assert.Equal(New String() {"Rotors"}, PartNames())
    End Sub

    <Fact>
    Sub PartSetup_Vendors_OfOneName_AreEditedAndDeletedByTheirOwnRow()
        Fresh()
        ' A file may hold one vendor twice, with another contact.
        DB.Tables("Vendors").Rows.Add(Nothing, "Parts Plus", "Oak Avenue", "555-0101")
        DB.Tables("Vendors").Rows.Add(Nothing, "Parts Plus", "Oak Avenue", "555-0102")
        ' Accepting the changes leaves the added rows unchanged, as if they had been read from the
        ' file.
        DB.AcceptChanges()
        ' Sets each item's selection to whether its location (column 1) or its contact (column 2)
        ' equals the key, so every other item is deselected.
        Dim pick = Sub(key As String)
                       For Each item As ListViewItem In Forms.frmPartSetup.lstVendors.Items
                           item.Selected = item.SubItems(1).Text = key Or item.SubItems(2).Text = key
                       Next
                   End Sub
        Dim shown As String = ""
        ' Step one drives the setup window. Step two adds the new vendor, step three saves contact
        ' 555-0100 on the picked Main Street row, and step four only records the contact the
        ' second edit loaded, then cancels.
        Answer(Sub(f)
                   With Forms.frmPartSetup
                       .cmdNewVendor.PerformClick()
                       pick("Main Street")
                       .cmdEditVendor.PerformClick()
                       pick("555-0102")
                       .cmdEditVendor.PerformClick()
                       pick("555-0102")
                       .cmdDelVendor.PerformClick()
                   End With
                   Press(f, "Done")
               End Sub,
               Sub(f)
                   Forms.frmNewVendor.txtVendor.Text = "Parts Plus"
                   Forms.frmNewVendor.txtLocation.Text = "Main Street"
                   Press(f, "Add")
               End Sub,
               Sub(f)
                   Forms.frmNewVendor.txtContact.Text = "555-0100"
                   Press(f, "Save")
                   Assert.False(f.Visible)
               End Sub,
               Sub(f)
                   shown = Forms.frmNewVendor.txtContact.Text
                   Press(f, "Cancel")
               End Sub)
        Run(Forms.Main, "tsbPartSetup_Click")
        AssertAllAnswered()
        ' The edit opened on the 555-0102 row, not the first "Parts Plus" row.
        Assert.Equal("555-0102", shown)
        Assert.Equal("555-0100", Row("Vendors", "Location = 'Main Street'")("Contact"))
        ' Of the two Oak Avenue rows, only the one picked for deletion is gone.
        Assert.Equal(New Object() {"555-0101"}, DB.Tables("Vendors").Select("Location = 'Oak Avenue'").Select(Function(r) r("Contact")).ToArray())
    End Sub

    <Fact>
    Sub Customize_ColumnsAndTaskList_ApplyToTheWindowsAndSurviveARestart()
        Fresh()
        AddVehicle("2004", "Honda", "Civic", 52000)
        Dim before As Integer = Forms.Main.lstPartList.Columns.Count
        Answer(Sub(f)
                   With Forms.frmCustomize
                       .lstColumns_All.SelectedItem = "Vendor"
                       .cmdMoveTo_PartList.PerformClick()
                       .rbGroupingTaskList.PerformClick()
                   End With
                   Press(f, "OK")
               End Sub)
        Run(Forms.Main, "tsbPartView_Click")
        AssertAllAnswered()
        Assert.Equal(before + 1, Forms.Main.lstPartList.Columns.Count)
        Assert.True(Forms.Main.lstTasks.ShowGroups)
        Call LoadSettings()
        ' The added column comes after the original ones, at index before.
        Assert.Equal("Vendor", Forms.Main.lstPartList.Columns(before).Text)
        Assert.False(xCS.TaskListStandard)
        ' Back to the standard view for the other tests.
        Answer(Sub(f)
                   Forms.frmCustomize.rbStandardTaskList.PerformClick()
                   Forms.frmCustomize.lstColumns_PartList.SelectedItem = "Vendor"
                   Forms.frmCustomize.cmdDeleteFrom_PartList.PerformClick()
                   Press(f, "OK")
               End Sub)
        ' The customize window is opened again here through the menu handler instead of the
        ' toolbar.
        Run(Forms.Main, "mnuCustomize_Click")
        AssertAllAnswered()
        Assert.Equal(before, Forms.Main.lstPartList.Columns.Count)
    End Sub

    <Fact>
    Sub Customize_AnInfoPanelOfSpacesOnly_IsSavedEmpty()
        Fresh()
        Answer(Sub(f)
                   With Forms.frmCustomize
                       .lstColumns_All.SelectedItem = "<< Space >>"
                       .cmdMoveTo_PartInfo2.PerformClick()
                       ' The upper bound is read once when the loop starts, so a panel of 4
                       ' entries runs i = 2 to 4 and deletes three times from index 0. That leaves
                       ' the one entry moved in last.
                       For i As Integer = 2 To .lstColumns_PartInfo2.Items.Count
                           .lstColumns_PartInfo2.SelectedIndex = 0
                           .cmdDeleteFrom_PartInfo2.PerformClick()
                       Next
                       .TabControl1.SelectedTab = .TabPage3
                       .lstColumns_BrokenAll.SelectedItem = "<< Space >>"
                       .cmdMoveTo_BrokenPartInfo2.PerformClick()
                       For i As Integer = 2 To .lstColumns_BrokenPartInfo2.Items.Count
                           .lstColumns_BrokenPartInfo2.SelectedIndex = 0
                           .cmdDeleteFrom_BrokenPartInfo2.PerformClick()
                       Next
                       Assert.Equal(1, .lstColumns_PartInfo2.Items.Count)
                       Assert.Equal(1, .lstColumns_BrokenPartInfo2.Items.Count)
                   End With
                   Press(f, "OK")
               End Sub)
        Run(Forms.Main, "mnuCustomize_Click")
        AssertAllAnswered()
        ' A panel of only spaces is saved as a count of -1 and loads with no entries.
        Assert.Equal(-1, CInt(RegColumnSettings.GetValue("PartInfo2Count")))
        Assert.Equal(-1, CInt(RegColumnSettings.GetValue("BrokenPartInfo2Count")))
        Assert.Equal(0, xPLV.PartListColumns_Info2.Items.Count)
        ' Back to the default panels for the other tests.
        RegColumnSettings.DeleteValue("PartInfo2Count")
        RegColumnSettings.DeleteValue("BrokenPartInfo2Count")
        Call LoadSettings()
    End Sub

    <Fact>
    Sub Options_AreWrittenAndAct()
        Dim path As String = Fresh()
        AddVehicle("2004", "Honda", "Civic", 52000)
        Answer(Sub(f)
                   Forms.frmOptions.rbSaveChangesRealtime.Checked = True
                   Forms.frmOptions.cbRememberWindowPos.Checked = True
                   Press(f, "OK")
               End Sub)
        Run(Forms.Main, "mnuOptions_Click")
        AssertAllAnswered()
        Assert.True(CBool(RegOptions.GetValue("SaveChangesRealtime")))
        Assert.True(CBool(RegOptions.GetValue("RememberWindowPosition")))
        ' With realtime saving on, a new task is in the file at once.
        Forms.Main.txtTask.Text = "Check tire pressure"
        Run(Forms.Main, "cmdAddTask_Click")
        ' No save command runs, so the task can only be in the file because realtime saving wrote
        ' it.
        Assert.Contains("Check tire pressure", IO.File.ReadAllText(path))
        Answer(Sub(f)
                   Forms.frmOptions.rbSaveChangesManually.Checked = True
                   Forms.frmOptions.cbRememberWindowPos.Checked = False
                   Press(f, "OK")
               End Sub)
        Run(Forms.Main, "mnuOptions_Click")
        AssertAllAnswered()
        Assert.False(xCS.SaveChangesRealtime)
    End Sub

    <Fact>
    Sub Options_QuickFindSearchType_PickedFromTheList_IsTaken()
        VehicleWithParts()
        Dim applyEnabled As Boolean, shown As String = ""
        Answer(Sub(f)
                   Forms.frmOptions.cmbSearchType.SelectedItem = "Begins With"
                   applyEnabled = Forms.frmOptions.cmdApply.Enabled
                   Press(f, "OK")
               End Sub)
        Run(Forms.Main, "mnuOptions_Click")
        AssertAllAnswered()
        Assert.True(applyEnabled)
        Assert.Equal("Begins With", xCS.QuickSearchType)
        Forms.Main.txtFindPart.Text = "tor"
        Answer(Button("OK"))
        Run(Forms.Main, "tsbFind_Click")
        AssertAllAnswered()
        ' The harness records each answered window's title, so the last one seen must be the Quick
        ' Find message that the "tor" search opened.
        Assert.Equal("Quick Find", Seen.Last())
        Forms.Main.txtFindPart.Text = "alt"
        Run(Forms.Main, "tsbFind_Click")
        ' With "Begins With", "alt" selects Alternator and no other part.
        Assert.Equal(New String() {"Alternator"}, Forms.Main.lstPartList.SelectedItems.Cast(Of ListViewItem).Select(Function(i) i.Text).ToArray())
        Answer(Sub(f)
                   shown = Forms.frmOptions.cmbSearchType.Text
                   Press(f, "OK")
               End Sub)
        Run(Forms.Main, "mnuOptions_Click")
        AssertAllAnswered()
        Assert.Equal("Begins With", shown)
    End Sub

End Class
