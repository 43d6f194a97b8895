''' <summary>
''' Tests the main window's file commands, its closing prompt and its view and progress-bar
''' controls. Each test starts from a new database file written by Fresh. File dialogs are answered
''' with ChooseFile, which types a path and presses Save or Open according to the dialog's title.
''' Results are checked in DBfile, in the registry's DBfile value and in the file's own contents.
''' </summary>
Public Class FileWindowTests

    <Fact>
    Sub NewDatabase_IsCreatedLoadedAndRemembered()
        Fresh()
        AddVehicle("2004", "Honda", "Civic", 52000)
        Dim path As String = TempFile("new.amd")
        Answer(ChooseFile(path))
        Run(Forms.Main, "mnuNewDatabase_Click")
        AssertAllAnswered()
        ' The new file is a valid database and becomes the current one. It holds no vehicles,
        ' although the previous database had one.
        Assert.True(VerifyDatabase(path))
        Assert.Equal(path, DBfile)
        Assert.Equal(path, RegSettings.GetValue("DBfile"))
        Assert.Equal(0, Forms.Main.cmbVehicles.Items.Count)
    End Sub

    <Fact>
    Sub OpenDatabase_RefusesAForeignFile_ThenOpensTheChosenOne()
        ' The first file is saved with a vehicle before a second Fresh switches away from it, so
        ' it can be opened again later.
        Dim first As String = Fresh()
        AddVehicle("2004", "Honda", "Civic", 52000)
        Run(Forms.Main, "mnuSave_Click")
        Fresh()
        Dim junk As String = TempFile("junk.amd")
        IO.File.WriteAllText(junk, "<nothing/>")
        ' Three steps: choose the junk file, answer the error window with OK, then choose the
        ' first file in the dialog that opens next.
        Answer(ChooseFile(junk), Button("OK"), ChooseFile(first))
        Run(Forms.Main, "mnuOpenDatabase_Click")
        AssertAllAnswered()
        Assert.Contains("Invalid Database", Seen)
        Assert.Equal(first, DBfile)
        Assert.Equal(first, RegSettings.GetValue("DBfile"))
        Assert.Equal("2004 Honda Civic", Forms.Main.cmbVehicles.Items(0))
    End Sub

    <Fact>
    Sub SaveChanges_WithRealtimeOff_KeepsTheChangeAfterARestart()
        Fresh()
        AddVehicle("2004", "Honda", "Civic", 52000)
        Dim menu As Object = Forms.Main.mnuSave
        ' The dropdown handler enables Save only while there are unsaved changes: on after
        ' AddVehicle, off after the save clears DataChanged.
        Run(Forms.Main, "mnuFile_DropDownOpening", EventArgs.Empty)
        Assert.True(Forms.Main.mnuSave.Enabled)
        Run(Forms.Main, "mnuSave_Click")
        Assert.False(xActivity.DataChanged)
        Run(Forms.Main, "mnuFile_DropDownOpening", EventArgs.Empty)
        Assert.False(Forms.Main.mnuSave.Enabled)
        ' A restart reads the file again, with its keys and relations.
        Run(Forms.Main, "Main_Load", EventArgs.Empty)
        Pump()
        Assert.Equal("2004 Honda Civic", xCV.Name)
        ' Rows.Find needs a primary key, so finding the vehicle by its ID shows the key was read
        ' back from the file.
        Assert.NotNull(DB.Tables("Vehicles").Rows.Find(xCV.ID))
    End Sub

    <Fact>
    Sub SaveAs_NewCopy_GoesOnWithTheCopy_AndLeavesTheOriginal()
        Dim original As String = Fresh()
        Dim before As String = IO.File.ReadAllText(original)
        AddVehicle("2004", "Honda", "Civic", 52000)
        Dim copy As String = TempFile("copy.amd")
        Answer(ChooseFile(copy), Sub(f)
                                     ' Choosing the new-copy option makes the program go on with
                                     ' the copy while the original file stays as it was.
                                     Forms.frmSelectFileCopy.rbNew.Checked = True
                                     Press(f, "OK")
                                 End Sub)
        Run(Forms.Main, "mnuSaveAs_Click")
        AssertAllAnswered()
        Assert.Equal(copy, DBfile)
        Assert.Equal(copy, RegSettings.GetValue("DBfile"))
        ' The status bar shows the current path after three spaces.
        Assert.Equal("   " & copy, Forms.Main.SB1.Items(0).Text)
        Assert.Equal(before, IO.File.ReadAllText(original))
        Assert.Equal(1, Forms.Main.cmbVehicles.Items.Count)
        Dim saved As New DataSet
        saved.ReadXml(copy, XmlReadMode.ReadSchema)
        Assert.Equal(1, saved.Tables("Vehicles").Rows.Count)
    End Sub

    <Fact>
    Sub Exit_AsksAboutUnsavedChanges_AndKeepsTheWindowSize()
        Dim path As String = Fresh()
        AddVehicle("2004", "Honda", "Civic", 52000)
        Dim closing As New FormClosingEventArgs(CloseReason.UserClosing, False)
        Answer(Button("Cancel"))
        ' Cancel on the unsaved-changes prompt must cancel the close.
        Run(Forms.Main, "Main_FormClosing", closing)
        AssertAllAnswered()
        Assert.True(closing.Cancel)
        Forms.Main.Width = 800
        closing = New FormClosingEventArgs(CloseReason.UserClosing, False)
        ' Yes saves before closing, so the file holds the vehicle and DataChanged is cleared.
        Answer(Button("Yes"))
        Run(Forms.Main, "Main_FormClosing", closing)
        AssertAllAnswered()
        Assert.False(closing.Cancel)
        Assert.False(xActivity.DataChanged)
        Assert.Contains("2004 Honda Civic", IO.File.ReadAllText(path))
        ' The 800 width set before closing is written to the registry.
        Assert.Equal(800, CInt(RegSettings.GetValue("WindowWidth")))
    End Sub

    <Fact>
    Sub ViewMenu_AlwaysOnTopAndHideWhenMinimized_AreKept()
        Fresh()
        With Forms.Main
            ' Each menu click toggles the option, so a second click turns it off again.
            .mnuAlwaysOnTop.PerformClick()
            Assert.True(.TopMost)
            Assert.True(CBool(RegOptions.GetValue("AlwaysOnTop")))
            .mnuAlwaysOnTop.PerformClick()
            Assert.False(.TopMost)
            .mnuHideWhenMinimized.PerformClick()
            Assert.True(xCS.HideWhenMinimized)
            Assert.True(CBool(RegOptions.GetValue("HideWhenMinimized")))
            ' Hidden in the tray, the tray's double click brings the window back. (Xvfb has no
            ' window manager to minimize it.)
            AddVehicle("2004", "Honda", "Civic", 52000)
            .Hide()
            Run(Forms.Main, "NotifyIcon1_MouseDoubleClick")
            Pump()
            Assert.True(.Visible)
            Assert.Equal(FormWindowState.Normal, .WindowState)
            .mnuHideWhenMinimized.PerformClick()
            Assert.False(xCS.HideWhenMinimized)
        End With
    End Sub

    <Fact>
    Sub ProgressBar_ShowsTheCancelButton_WhichSetsTheCancelFlag()
        Fresh()
        With Forms.Main
            ' Mono raises no VisibleChanged when a tool strip item is shown, so the handler is run.
            .PB1.Visible = True
            ' The handler shows the cancel button only while the progress bar is visible.
            Run(Forms.Main, "PB1_VisibleChanged")
            Assert.True(.cmdCancelTask.Visible)
            Run(Forms.Main, "cmdCancelTask_Click")
            ' The flag is reset by hand so it does not carry into later tests.
            Assert.True(pbCancelTask)
            pbCancelTask = False
            .PB1.Visible = False
            Run(Forms.Main, "PB1_VisibleChanged")
            Assert.False(.cmdCancelTask.Visible)
        End With
    End Sub

End Class
