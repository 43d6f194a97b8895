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

End Class
