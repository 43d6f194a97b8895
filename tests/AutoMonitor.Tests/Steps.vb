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

Module PartSteps

    ''' <summary>A vehicle with three parts, on the Parts tab as the user sees it.</summary>
    Sub VehicleWithParts()
        Fresh()
        AddVehicle("2004", "Honda", "Civic", 52000)
        Forms.Main.TabControl2.SelectedTab = Forms.Main.Parts
        AddPart("Brake Pads", 40, "50000")
        AddPart("Alternator", 150, "51000")
        AddPart("Battery", 90, "52000")
    End Sub

    Sub AddPart(ByVal name As String, ByVal price As Single, ByVal mileage As String)
        Answer(Sub(f)
                   With Forms.frmNewPart
                       .txtPartName.Text = name
                       .txtPrice.Text = FormatCurrency(price, 2)
                       .txtValue.Text = FormatCurrency(price, 2)
                       .txtStartingMileage.Text = mileage
                   End With
                   Press(f, "Create Part")
               End Sub)
        Run(Forms.Main, "tsbNewPart_Click")
        Pump(100)
        AssertAllAnswered()
    End Sub

    Sub SelectParts(ByVal ParamArray names() As String)
        With Forms.Main.lstPartList
            .SelectedItems.Clear()
            For Each item As ListViewItem In .Items
                If Array.IndexOf(names, item.Text) >= 0 Then item.Selected = True
            Next
        End With
        Pump(100)
    End Sub

    Function PartNames() As String()
        Return Forms.Main.lstPartList.Items.Cast(Of ListViewItem).Select(Function(i) i.Text).ToArray()
    End Function

    Function InfoValue(ByVal label As String) As String
        For Each item As ListViewItem In Forms.Main.lstPartInfo.Items.Cast(Of ListViewItem).Concat(Forms.Main.lstPartInfo2.Items.Cast(Of ListViewItem))
            If item.Text = label & ":" Then Return item.SubItems(1).Text
        Next
        Return Nothing
    End Function

End Module
