''' <summary>Jobs several tests need first, done through the program's own windows.</summary>
Module Steps

    Sub AddVehicle(ByVal year As String, ByVal make As String, ByVal model As String, ByVal mileage As Integer)
        Answer(Sub(f)
                   With Forms.frmNewVehicle
                       .txtYear.Text = year
                       .txtMake.Text = make
                       .txtModel.Text = model
                       .txtDatePurchased.Text = "1/1/2020"
                       .txtStartingMileage.Text = "1000"
                       .txtCurrentMileage.Text = CStr(mileage)
                   End With
                   Press(f, "Create")
               End Sub, Button("OK"))
        Run(Forms.Main, "tsbVehicle_Add_Click")
        Pump()
        AssertAllAnswered()
    End Sub

    Sub SetupOil(ByVal startingMileage As Integer)
        Answer(Sub(f)
                   Forms.frmOilChange.txtStartingMileage.Text = CStr(startingMileage)
                   Press(f, Forms.frmOilChange.cmdChange.Text)
               End Sub)
        Run(Forms.Main, "cmdOilChange_Click")
        AssertAllAnswered()
    End Sub

    Sub TypeMileage(ByVal digits As String)
        Run(Forms.Main, "cmdUpdateMileage_Click")
        With Forms.Main
            Dim boxes() As TextBox = {.txtVMiles1, .txtVMiles2, .txtVMiles3, .txtVMiles4, .txtVMiles5, .txtVMiles6}
            For i As Integer = 0 To 5
                boxes(i).Text = digits.Substring(i, 1)
            Next
        End With
    End Sub

    Function Row(ByVal table As String, ByVal filter As String) As DataRow
        Return DB.Tables(table).Select(filter)(0)
    End Function

End Module
