Public Class PartTests

    <Fact>
    Sub SelectingAPart_LoadsItAndEnablesTheRowActions()
        VehicleWithParts()
        SelectParts("Alternator")
        Assert.Equal("Alternator", xCP.Name)
        Assert.Equal(1000, xCP.CurrentMileage)
        Assert.Equal("Alternator", InfoValue("Part Name"))
        With Forms.Main
            Assert.True(.tsbPart_Edit.Enabled And .tsbPart_Copy.Enabled And .tsbPart_Broken.Enabled And .tsbPart_Delete.Enabled)
            SelectParts()
            Run(Forms.Main, "lstPartList_MouseMove")
            Assert.False(.tsbPart_Edit.Enabled Or .tsbPart_Delete.Enabled)
            Assert.Equal(0, .lstPartInfo.Items.Count)
        End With
    End Sub

    <Fact>
    Sub EditAndCopy_FromTheToolbarAndTheMenu()
        VehicleWithParts()
        SelectParts("Battery")
        Answer(Sub(f)
                   Forms.frmNewPart.txtPartName.Text = "Battery 12V"
                   Press(f, "Save")
               End Sub)
        Run(Forms.Main, "mnuPartEdit_Click")
        AssertAllAnswered()
        Assert.Equal("Battery 12V", CStr(DB.Tables("Parts").Rows.Find(xCP.ID)("PartName")))
        Assert.Equal("Battery 12V", xCP.Name)
        Assert.Equal("Battery 12V", InfoValue("Part Name"))
        Answer(Sub(f) Press(f, "Create Part"))
        Run(Forms.Main, "tsbCopyPart_Click")
        AssertAllAnswered()
        Assert.Equal(2, DB.Tables("Parts").Select("PartName = 'Battery 12V'").Length)
        Assert.Equal(4, xCV.NumberOfParts)
    End Sub

    <Fact>
    Sub Delete_OneFromTheMenu_AndSeveralFromTheToolbar()
        VehicleWithParts()
        SelectParts("Battery")
        Answer(Button("Yes"))
        Run(Forms.Main, "mnuPartDelete_Click")
        AssertAllAnswered()
        Assert.Equal(New String() {"Brake Pads", "Alternator"}, PartNames())
        SelectParts("Brake Pads", "Alternator")
        Answer(Button("Yes"))
        Run(Forms.Main, "tsbDeletePart_Click")
        AssertAllAnswered()
        Assert.Empty(DB.Tables("Parts").Rows)
        Assert.Equal(0, xCV.NumberOfParts)
    End Sub

    <Fact>
    Sub MarkBroken_FromTheMenu_MovesThePart()
        VehicleWithParts()
        SelectParts("Alternator")
        Answer(Button("Broken"), Button("Yes"))
        Run(Forms.Main, "mnuPartBroken_Click")
        AssertAllAnswered()
        Assert.Empty(DB.Tables("Parts").Select("PartName = 'Alternator'"))
        Assert.Equal(52000, CInt(Row("BrokenParts", "PartName = 'Alternator'")("EndingMileage")))
        Assert.Equal(1, xCV.NumberOfBrokenParts)
    End Sub

    <Fact>
    Sub PartListMenu_NeedsASelection_AndOnePartForEdit()
        VehicleWithParts()
        SelectParts()
        Dim opening As New ComponentModel.CancelEventArgs
        Run(Forms.Main, "mnuPartListMenu_Opening", opening)
        Assert.True(opening.Cancel)
        SelectParts("Battery", "Alternator")
        opening = New ComponentModel.CancelEventArgs
        Run(Forms.Main, "mnuPartListMenu_Opening", opening)
        Assert.False(opening.Cancel)
        Assert.False(Forms.Main.mnuPart_Edit.Enabled)
    End Sub

    <Fact>
    Sub ValueParts_TotalsTheSelection()
        VehicleWithParts()
        SelectParts("Battery", "Alternator")
        Assert.True(Forms.Main.cmdValueParts.Visible)
        Run(Forms.Main, "cmdValueParts_Click")
        Assert.Equal("2 Parts Selected", Forms.Main.lstPartInfo.Items(0).Text)
        Assert.Equal(FormatCurrency(240, 2), Forms.Main.lstPartInfo.Items(2).SubItems(1).Text)
    End Sub

    <Fact>
    Sub ColumnClick_SortsAndTheOrderIsBackAfterARestart()
        VehicleWithParts()
        Run(Forms.Main.lstPartList, Forms.Main, "lstPartList_ColumnClick", New ColumnClickEventArgs(0))
        Assert.Equal(New String() {"Alternator", "Battery", "Brake Pads"}, PartNames())
        Run(Forms.Main.lstPartList, Forms.Main, "lstPartList_ColumnClick", New ColumnClickEventArgs(0))
        Assert.Equal(New String() {"Brake Pads", "Battery", "Alternator"}, PartNames())
        Assert.Equal(CInt(SortOrder.Descending), CInt(RegSettings.GetValue("SortOrder")))
        Run(Forms.Main, "mnuSave_Click")
        Run(Forms.Main, "Main_Load", EventArgs.Empty)
        Pump()
        Assert.Equal(New String() {"Brake Pads", "Battery", "Alternator"}, PartNames())
    End Sub

    <Fact>
    Sub ColumnWidths_AreKept_AndTheResultsListFollows()
        VehicleWithParts()
        xCS.AutosizePartColumns = False
        With Forms.Main.lstPartList
            .Columns(0).Width = 222
            Assert.Equal(222, CInt(RegPLC_Sizes.GetValue(.Columns(0).Text)))
            Assert.Equal(222, Forms.Main.lstResults.Columns(0).Width)
        End With
    End Sub

    <Fact>
    Sub QuickFind_BeginsWithAndContainsText_SingleAndMultiple()
        VehicleWithParts()
        With Forms.Main
            .QuickFindToolStripMenuItem.Checked = True
            Assert.True(.txtFindPart.Visible)
            xCS.QuickSearchType = "Begins With"
            xCS.QuickSearchSingle = True
            .txtFindPart.Text = "b"
            Run(Forms.Main, "tsbFind_Click")
            Assert.Equal("Brake Pads", xCP.Name)
            Run(Forms.Main, "tsbFind_Click")
            Assert.Equal("Battery|Battery", xCP.Name & "|" & .lstPartList.SelectedItems(0).Text)
            xCS.QuickSearchSingle = False
            xCS.QuickSearchPartsListed = 2
            Run(Forms.Main, "tsbFind_Click")
            Assert.Equal(2, .lstPartList.SelectedItems.Count)
            Assert.Equal(2, .lstResults.Items.Count)
            Assert.Equal(110, .lstResults.Height)
            xCS.QuickSearchType = "Contains Text"
            .txtFindPart.Text = "ter"
            Run(Forms.Main, "tsbFind_Click")
            Assert.Equal(New String() {"Alternator", "Battery"}, .lstResults.Items.Cast(Of ListViewItem).Select(Function(i) i.Text).ToArray())
            ' A result in the browser selects its part.
            .lstResults.SelectedItems.Clear()
            .lstResults.Items(1).Selected = True
            Run(Forms.Main, "lstResults_Click")
            Assert.Equal("Battery|1", xCP.Name & "|" & .lstResults.SelectedItems.Count)
            xCS.QuickSearchSingle = True
            .txtFindPart.Text = "pad"
            Run(Forms.Main, "tsbFind_Click")
            Assert.Equal("Brake Pads", xCP.Name)
            Run(Forms.Main, "mnuQuickFindBrowser_Close_Click")
            Assert.Equal(0, .lstResults.Height)
            .QuickFindToolStripMenuItem.Checked = False
            Assert.False(.txtFindPart.Visible)
        End With
    End Sub

End Class
