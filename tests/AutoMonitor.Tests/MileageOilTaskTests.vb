Public Class MileageOilTaskTests

    <Fact>
    Sub Mileage_TypedIntoTheDigits_IsStoredAndMovesTheOilMiles()
        Fresh()
        AddVehicle("2004", "Honda", "Civic", 52000)
        SetupOil(51000)
        TypeMileage("052500")
        Assert.Equal("Save", Forms.Main.cmdUpdateMileage.Text)
        Run(Forms.Main, "cmdUpdateMileage_Click")
        Assert.Equal(52500, CInt(Row("Vehicles", "ID = " & xCV.ID)("CurrentMileage")))
        Assert.Equal(1500, xCV.EngineOil_Mileage)
        Assert.Equal("1,500", Forms.Main.txtOilMilesOnOil.Text)
        Assert.Equal("Update", Forms.Main.cmdUpdateMileage.Text)
        Assert.True(Forms.Main.txtVMiles1.ReadOnly)
    End Sub

    <Fact>
    Sub Mileage_Escape_DropsTheEdit()
        Fresh()
        AddVehicle("2004", "Honda", "Civic", 52000)
        TypeMileage("099999")
        Forms.Main.cmdUpdateMileage.Text = "Cancel"
        Run(Forms.Main, "cmdUpdateMileage_Click")
        Assert.Equal("5", Forms.Main.txtVMiles2.Text)
        Assert.Equal(52000, CInt(Row("Vehicles", "ID = " & xCV.ID)("CurrentMileage")))
        Assert.Equal("Update", Forms.Main.cmdUpdateMileage.Text)
    End Sub

    <Fact>
    Sub Oil_SetupChangeAndClearHistory()
        Fresh()
        AddVehicle("2004", "Honda", "Civic", 52000)
        SetupOil(51000)
        Assert.True(xCV.EngineOil_Setup)
        Assert.Equal("Change Oil", Forms.Main.cmdOilChange.Text)
        TypeMileage("054000")
        Run(Forms.Main, "cmdUpdateMileage_Click")
        SetupOil(54000)
        Assert.Equal(1, Forms.Main.lstOilChange.Items.Count)
        Assert.Equal(54000, CInt(Row("Oil", "Vehicle = " & xCV.ID)("StartingMileage")))
        Answer(Button("Yes"))
        Run(Forms.Main, "cmdOilClearHistory_Click")
        AssertAllAnswered()
        Assert.Empty(DB.Tables("OilChanges").Select("Vehicle = " & xCV.ID))
        Assert.Equal(0, Forms.Main.lstOilChange.Items.Count)
    End Sub

    <Fact>
    Sub Tasks_AddCompleteAndDelete()
        Fresh()
        AddVehicle("2004", "Honda", "Civic", 52000)
        With Forms.Main
            ' Mono counts selected items only in a list that is on screen, as it is for the user.
            .TabControl2.SelectedTab = .Tasks
            Pump()
            .txtTask.Text = "Rotate tires"
            .cbHP.Checked = True
            Run(Forms.Main, "cmdAddTask_Click")
            .txtTask.Text = "Wash"
            Run(Forms.Main, "cmdAddTask_Click")
            Assert.Equal(2, xCV.NumberOfTasks)
            ' Each task shows the date it was added.
            Assert.Equal(CStr(Date.Today), .lstTasks.Items(0).SubItems(1).Text)
            Assert.True(CBool(Row("Tasks", "Task = 'Rotate tires'")("Priority")))
            .lstTasks.Items(0).Checked = True
            Assert.True(CBool(Row("Tasks", "Task = 'Rotate tires'")("Completed")))
            Assert.Equal(Date.Today, CDate(Row("Tasks", "Task = 'Rotate tires'")("DateCompleted")))
            Assert.Equal(1, xCV.NumberOfTasks)
            Assert.Equal(1, .lstTasks.CheckedItems.Count)
            Run(Forms.Main, "mnuTask_DeleteCompleted_Click")
            Assert.Empty(DB.Tables("Tasks").Select("Task = 'Rotate tires'"))
            .lstTasks.Items(0).Selected = True
            Assert.Equal(1, .lstTasks.Items.Count)
            Assert.Equal(1, .lstTasks.SelectedItems.Count)
            Run(Forms.Main, "mnuTask_DeleteHighlighted_Click")
            Assert.Empty(DB.Tables("Tasks").Rows)
        End With
    End Sub

    <Fact>
    Sub Tasks_DeleteKey_DeletesTheHighlightedTasks()
        Fresh()
        AddVehicle("2004", "Honda", "Civic", 52000)
        With Forms.Main
            .TabControl2.SelectedTab = .Tasks
            Pump()
            For Each t As String In New String() {"Rotate tires", "Wash", "Wax"}
                .txtTask.Text = t
                Run(Forms.Main, "cmdAddTask_Click")
            Next
            Run(Forms.Main, "mnuSave_Click")
            .lstTasks.Items(0).Selected = True
            .lstTasks.Items(2).Selected = True
            Run(Forms.Main, "lstTasks_KeyDown", New KeyEventArgs(Keys.Delete))
            Assert.Equal(1, .lstTasks.Items.Count)
            Assert.Equal("Wash", CStr(DB.Tables("Tasks").Rows(0)("Task")))
            Assert.Equal(1, DB.Tables("Tasks").Rows.Count)
            Assert.Equal(1, xCV.NumberOfTasks)
            Assert.True(xActivity.DataChanged)
        End With
    End Sub

End Class
