Public Class VehicleTests

    <Fact>
    Sub AddVehicle_SelectsAndShowsIt()
        Fresh()
        AddVehicle("2004", "Honda", "Civic", 52000)
        Assert.Equal("2004 Honda Civic", Forms.Main.cmbVehicles.Text)
        Assert.Equal("2004 Honda Civic", xCV.Name)
        Assert.Equal("052000", String.Concat(Forms.Main.txtVMiles1.Text, Forms.Main.txtVMiles2.Text, Forms.Main.txtVMiles3.Text, Forms.Main.txtVMiles4.Text, Forms.Main.txtVMiles5.Text, Forms.Main.txtVMiles6.Text))
        Assert.True(Forms.Main.tsbVehicle_Edit.Enabled)
        Assert.True(xActivity.DataChanged)
    End Sub

    <Fact>
    Sub EditVehicle_SavesTheNewValues()
        Fresh()
        AddVehicle("2004", "Honda", "Civic", 52000)
        Answer(Sub(f)
                   Forms.frmNewVehicle.txtCurrentMileage.Text = "53000"
                   Press(f, "Save")
               End Sub)
        Run(Forms.Main, "tsbVehicle_Edit_Click")
        Pump()
        AssertAllAnswered()
        Assert.Equal(53000, CInt(Row("Vehicles", "ID = " & xCV.ID)("CurrentMileage")))
        Assert.Equal(53000, xCV.CurrentMileage)
    End Sub

    <Fact>
    Sub DeleteVehicle_TakesItsPartsAndTasksAlong()
        Fresh()
        AddVehicle("2004", "Honda", "Civic", 52000)
        AddVehicle("1999", "Ford", "Ranger", 90000)
        Forms.Main.txtTask.Text = "Wash"
        Run(Forms.Main, "cmdAddTask_Click")
        Dim id As Long = xCV.ID
        Answer(Button("Yes"))
        Run(Forms.Main, "tsbVehicle_Delete_Click")
        AssertAllAnswered()
        Assert.Null(DB.Tables("Vehicles").Rows.Find(id))
        Assert.Empty(DB.Tables("Tasks").Select("Vehicle = " & id))
        Assert.Equal(New Object() {"2004 Honda Civic"}, Forms.Main.cmbVehicles.Items.Cast(Of Object).ToArray())
        Assert.Equal(-1, Forms.Main.cmbVehicles.SelectedIndex)
        Assert.False(Forms.Main.tsbVehicle_Delete.Enabled)
        ' The next open restores no vehicle instead of an index past the end.
        Assert.Equal("-1", CStr(Row("Settings", "Setting = 'Last Vehicle'")("Value")))
    End Sub

    <Fact>
    Sub TabChoice_IsRemembered()
        Fresh()
        AddVehicle("2004", "Honda", "Civic", 52000)
        Forms.Main.TabControl2.SelectedIndex = 2
        Assert.Equal("2", CStr(RegSettings.GetValue("LastVehicleWindow")))
    End Sub

    <Fact>
    Sub LastVehicle_ChosenBeforeExit_IsSelectedAtTheNextStart()
        Dim path As String = Fresh()
        AddVehicle("2004", "Honda", "Civic", 52000)
        AddVehicle("1999", "Ford", "Ranger", 90000)
        Forms.Main.cmbVehicles.SelectedItem = "2004 Honda Civic"
        Pump()
        Run(Forms.Main, "mnuSave_Click")
        ' Only another vehicle is chosen: the close keeps it without asking.
        Forms.Main.cmbVehicles.SelectedItem = "1999 Ford Ranger"
        Pump()
        Run(Forms.Main, "Main_FormClosing", New FormClosingEventArgs(CloseReason.UserClosing, False))
        AssertAllAnswered()
        Run(Forms.Main, "Main_Load", EventArgs.Empty)
        Pump()
        Assert.Equal("1999 Ford Ranger", Forms.Main.cmbVehicles.Text)
        ' Answering No to the question writes nothing.
        Dim before As String = IO.File.ReadAllText(path)
        Forms.Main.cmbVehicles.SelectedItem = "2004 Honda Civic"
        Pump()
        Forms.Main.txtTask.Text = "Wash"
        Run(Forms.Main, "cmdAddTask_Click")
        Answer(Button("No"))
        Run(Forms.Main, "Main_FormClosing", New FormClosingEventArgs(CloseReason.UserClosing, False))
        AssertAllAnswered()
        Assert.Equal(before, IO.File.ReadAllText(path))
    End Sub

End Class
