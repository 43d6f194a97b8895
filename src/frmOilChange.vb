''' <summary>
''' Records engine oil for the vehicle in xCV in one of three modes chosen by the form's caption:
''' "Oil Setup", "Oil Change" or "Edit Current Oil". Load resets the fields through Clear_Form and
''' then fills them for the mode, and the TextChanged and LostFocus handlers keep the derived boxes
''' (miles on oil, miles left, age) in step as the user types. cmdChange_Click runs OilValid first,
''' then writes to the "Oil" and "OilChanges" tables of DB, refreshes through Load_VehicleOil and
''' List_OverView, and saves if xCS.SaveChangesRealtime is set. Whether gbCurrentOil is enabled
''' tells the validation, the handlers and the save code whether an older oil record is being
''' compared and written.
''' </summary>
Public Class frmOilChange

#Region "Validation"
    ''' <summary>
    ''' Checks the fields in a fixed order and stops at the first failure, which gets focus and a
    ''' tooltip. The result is True only when every check passes. Empty checks come before each
    ''' CSng, and the LostFocus handlers clear non-numeric mileage text and reset a bad date, so the
    ''' conversions normally see parseable text.
    ''' </summary>
    Private Function OilValid() As Boolean
        OilValid = False
        If txtDateChanged.Text = "" Then
            txtDateChanged.Focus()
            ToolTip1.Active = True : ToolTip1.Show("Date Changed is required", txtDateChanged)
        ElseIf CDate(txtDateChanged.Text) > Date.Today Then
            txtDateChanged.Focus()
            ToolTip1.Active = True : ToolTip1.Show("Date cannot exceed the current date", txtDateChanged)
        ElseIf gbCurrentOil.Enabled = True AndAlso CDate(txtDateChanged.Text) < CDate(txtOldDateInstalled.Text) Then
            txtDateChanged.Focus()
            ToolTip1.Active = True : ToolTip1.Show("Date must be greater than current oil install date", txtDateChanged)
        ElseIf txtStartingMileage.Text = "" Then
            txtStartingMileage.Focus()
            ToolTip1.Active = True : ToolTip1.Show("Starting Mileage is required", txtStartingMileage)
        ElseIf CSng(txtStartingMileage.Text) > CSng(txtVehicleMileage.Text) Then
            txtStartingMileage.Focus()
            ToolTip1.Active = True : ToolTip1.Show("Starting Mileage cannot exceed current vehicle mileage", txtStartingMileage)
        ElseIf gbCurrentOil.Enabled = True AndAlso CSng(txtStartingMileage.Text) <= CSng(txtOldStartingMileage.Text) Then
            txtStartingMileage.Focus()
            ToolTip1.Active = True : ToolTip1.Show("Starting Mileage cannot be less than that of current oil", txtStartingMileage)
        ElseIf CDbl(txtStartingMileage.Text) < 0 Then
            txtStartingMileage.Focus()
            ToolTip1.Active = True : ToolTip1.Show("Starting Mileage cannot be negative", txtStartingMileage)
        ElseIf txtLifeTime.Text = "" Then
            txtLifeTime.Focus()
            ToolTip1.Active = True : ToolTip1.Show("Estimated Lifetime is required", txtLifeTime)
        ElseIf CSng(txtLifeTime.Text) <= 0 Then
            txtLifeTime.Focus()
            ToolTip1.Active = True : ToolTip1.Show("Estimated Lifetime must be greater than 0", txtLifeTime)
        ElseIf CSng(txtLifeTime.Text) > 999999 Then
            txtLifeTime.Focus()
            ToolTip1.Active = True : ToolTip1.Show("Estimated Lifetime must be less than 999,999", txtLifeTime)
        Else
            OilValid = True
        End If
    End Function
#End Region

    Private Sub frmOilChange_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        txtDateChanged.Focus()
    End Sub
    ''' <summary>
    ''' Clear_Form runs first so that every mode starts from the defaults. The caller must set Text
    ''' to one of the three captions, because any other caption leaves the defaults in place and the
    ''' button text unchanged.
    ''' </summary>
    Private Sub frmOilChange_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        Clear_Form()
        Select Case Me.Text
            Case "Oil Change"
                cmdChange.Text = "Change"
                gbCurrentOil.Enabled = True
                gbCurrentOil.Text = "Current Oil"
                gbNewOil.Text = "New Oil"
                txtOldDateInstalled.Text = xCV.EngineOil_DateInstalled
                txtOldStartingMileage.Text = Format(xCV.EngineOil_StartingMileage, "###,##0")
                txtOldEndingMileage.Text = Format(xCV.CurrentMileage, "###,##0")
                ' Miles on the old oil run up to today's mileage. For example, 52,000 minus a
                ' start of 49,000 shows 3,000.
                txtOldMilesOnOil.Text = Format((xCV.CurrentMileage - xCV.EngineOil_StartingMileage), "###,##0")
                txtOldLifeTime.Text = Format(xCV.EngineOil_LifeTime, "###,##0")
                txtOldMilesLeft.Text = Format(xCV.EngineOil_MilesLeft, "###,##0")
                txtOldActualAge.Text = xCV.EngineOil_Age
            Case "Oil Setup"
                cmdChange.Text = "OK"
                gbCurrentOil.Enabled = False
                gbCurrentOil.Text = "Current Oil"
                gbNewOil.Text = "New Oil"
            ' Here the lower group edits the current oil and the upper group shows the previous
            ' change. That group is enabled only if GetPreviousOil returns True.
            Case "Edit Current Oil"
                txtDateChanged.Text = xCV.EngineOil_DateInstalled
                txtStartingMileage.Text = Format(xCV.EngineOil_StartingMileage, "###,##0")
                txtLifeTime.Text = Format(xCV.EngineOil_LifeTime, "###,##0")
                txtActualAge.Text = xCV.EngineOil_Age
                ' The mileage and lifetime boxes are filled first because these derived values
                ' parse their formatted text back through CSng.
                txtMilesOnOil.Text = Format((xCV.CurrentMileage - CSng(txtStartingMileage.Text)), "###,##0")
                txtMilesLeft.Text = Format((CSng(txtLifeTime.Text) - CSng(txtMilesOnOil.Text)), "###,##0")
                If GetPreviousOil() = True Then gbCurrentOil.Enabled = True Else gbCurrentOil.Enabled = False
                gbCurrentOil.Text = "Previous Oil"
                gbNewOil.Text = "Current Oil"
                cmdChange.Text = "Save"
        End Select
    End Sub

#Region "Subs"
    ''' <summary>
    ''' Empties the old-oil boxes and sets the new-oil defaults: today's date, a start at the
    ''' current mileage and a lifetime of 3,000. That gives 0 miles on oil and 3,000 miles left.
    ''' </summary>
    Private Sub Clear_Form()
        txtVehicleMileage.Text = Format(xCV.CurrentMileage, "###,##0")
        txtOldDateInstalled.Text = ""
        txtOldStartingMileage.Text = ""
        txtOldEndingMileage.Text = ""
        txtOldMilesOnOil.Text = ""
        txtOldLifeTime.Text = ""
        txtOldMilesLeft.Text = ""
        txtOldActualAge.Text = ""
        txtDateChanged.Text = Date.Today
        txtStartingMileage.Text = Format(xCV.CurrentMileage, "###,##0")
        txtLifeTime.Text = "3,000"
        txtActualAge.Text = PartAge(CDate(txtDateChanged.Text))
        txtMilesOnOil.Text = xCV.CurrentMileage - CSng(txtStartingMileage.Text)
        txtMilesLeft.Text = Format((CSng(txtLifeTime.Text) - CSng(txtMilesOnOil.Text)), "###,##0")
    End Sub
#End Region

#Region "Form - DB"
    ''' <summary>
    ''' Each branch that fails shows a message, rejects its pending rows and jumps to Finish, which
    ''' skips the refresh and the save. Only the end of a successful branch reaches Load_VehicleOil,
    ''' List_OverView and the DataChanged flag.
    ''' </summary>
    Private Sub cmdChange_Click(sender As System.Object, e As System.EventArgs) Handles cmdChange.Click
        If OilValid() = False Then Exit Sub
        Me.Cursor = Cursors.WaitCursor
        Dim DR As DataRow = Nothing
        Select Case Me.Text
            Case "Oil Setup"
                Try
                    ' Setup adds the vehicle's single row to the Oil table, with nothing archived.
                    DR = DB.Tables("Oil").NewRow
                    DR("Vehicle") = xCV.ID
                    DR("DateInstalled") = txtDateChanged.Text
                    DR("StartingMileage") = CSng(txtStartingMileage.Text)
                    DR("LifeTime") = CSng(txtLifeTime.Text)
                    DB.Tables("Oil").Rows.Add(DR)
                    DB.Tables("Oil").AcceptChanges()
                Catch ex As Exception
                    MsgBox("Error setting up oil: " & ex.Message, vbCritical)
                    If Not IsNothing(DR) Then DR.RejectChanges()
                    DB.Tables("Oil").RejectChanges()
                    GoTo Finish
                End Try
            ' Archives the outgoing oil as a new OilChanges row built from xCV's values, then
            ' overwrites the vehicle's Oil row with the new entries.
            Case "Oil Change"
                Try
                    DR = DB.Tables("OilChanges").NewRow
                    DR("Vehicle") = xCV.ID
                    DR("DateInstalled") = xCV.EngineOil_DateInstalled
                    DR("DateChanged") = txtDateChanged.Text
                    DR("StartingMileage") = xCV.EngineOil_StartingMileage
                    DR("EndingMileage") = CSng(txtStartingMileage.Text)
                    ' txtOldMilesOnOil has already been recomputed against the entered starting
                    ' mileage through txtStartingMileage_LostFocus and
                    ' txtOldEndingMileage_TextChanged.
                    DR("MilesOnOil") = CSng(txtOldMilesOnOil.Text)
                    DR("Lifetime") = xCV.EngineOil_LifeTime
                    ' The box always shows a positive number and marks an overage in red, so the
                    ' sign is restored here: 500 shown in red is stored as -500.
                    If txtOldMilesLeft.ForeColor = Color.Black Then
                        DR("MilesRemaining") = CSng(txtOldMilesLeft.Text)
                    Else
                        DR("MilesRemaining") = (CSng(txtOldMilesLeft.Text) * -1)
                    End If
                    DR("Age") = PartAge(CDate(xCV.EngineOil_DateInstalled), CDate(txtDateChanged.Text))
                    DB.Tables("OilChanges").Rows.Add(DR)
                    DB.Tables("OilChanges").AcceptChanges()
                    ' Takes the first Oil row whose Vehicle matches xCV.ID, so a row must already
                    ' exist for this vehicle.
                    DR = DB.Tables("Oil").Select("Vehicle = " & xCV.ID)(0)
                    DR("DateInstalled") = txtDateChanged.Text
                    DR("StartingMileage") = CSng(txtStartingMileage.Text)
                    DR("LifeTime") = CSng(txtLifeTime.Text)
                    DR.AcceptChanges()
                Catch ex As Exception
                    MsgBox("Error changing oil: " & ex.Message, vbCritical)
                    If Not IsNothing(DR) Then DR.RejectChanges()
                    DB.Tables("OilChanges").RejectChanges()
                    GoTo Finish
                End Try
            Case "Edit Current Oil"
                Try
                    DR = DB.Tables("Oil").Select("Vehicle = " & xCV.ID)(0)
                    DR("DateInstalled") = txtDateChanged.Text
                    DR("StartingMileage") = CSng(txtStartingMileage.Text)
                    DR("LifeTime") = CSng(txtLifeTime.Text)
                    DR.AcceptChanges()
                    If gbCurrentOil.Enabled = True Then
                        ' Treats the last OilChanges row that matches the vehicle filter as the
                        ' previous change and rewrites it from the upper group.
                        DR = DB.Tables("OilChanges").Select("Vehicle = " & xCV.ID)(DB.Tables("OilChanges").Select("Vehicle = " & xCV.ID).Length - 1)
                        DR("DateInstalled") = txtOldDateInstalled.Text
                        DR("DateChanged") = txtDateChanged.Text
                        DR("StartingMileage") = CSng(txtOldStartingMileage.Text)
                        DR("EndingMileage") = CSng(txtOldEndingMileage.Text)
                        DR("MilesOnOil") = CSng(txtOldMilesOnOil.Text)
                        DR("LifeTime") = CSng(txtOldLifeTime.Text)
                        If txtOldMilesLeft.ForeColor = Color.Black Then
                            DR("MilesRemaining") = CSng(txtOldMilesLeft.Text)
                        Else
                            DR("MilesRemaining") = (CSng(txtOldMilesLeft.Text) * -1)
                        End If
                        DR("Age") = txtOldActualAge.Text
                        DB.Tables("OilChanges").AcceptChanges()
                    End If
                    Me.Hide()
                Catch ex As Exception
                    MsgBox("Error modifying current oil: " & ex.Message, vbCritical)
                    If Not IsNothing(DR) Then DR.RejectChanges()
                    DB.Tables("OilChanges").RejectChanges()
                    GoTo Finish
                End Try
        End Select
        Load_VehicleOil()
        List_OverView()
        xActivity.DataChanged = True
        If xCS.SaveChangesRealtime = True Then Main.SaveDatabase()
' Reached after success and after every error, so the cursor is always restored and the form
' closed.
Finish:
        Me.Cursor = Cursors.Default
        Me.Close()
    End Sub
    Private Sub cmdCancel_Click(sender As System.Object, e As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub
#End Region

#Region "Control - Leave"
    ''' <summary>
    ''' Turns on TimerGotFocus, which selects the text of whichever of the three boxes has focus
    ''' when it ticks and then turns itself off.
    ''' </summary>
    Private Sub txtAllTextbox_GotFocus(sender As Object, e As System.EventArgs) Handles txtStartingMileage.GotFocus, txtLifeTime.GotFocus, txtDateChanged.GotFocus
        TimerGotFocus.Enabled = True
    End Sub

    ''' <summary>
    ''' CDate rewrites the typed date in normal form, and any conversion error jumps to setToday. A
    ''' future date, or one before the old install date, blanks the age so that OilValid reports it.
    ''' </summary>
    Private Sub txtDateChanged_LostFocus(sender As Object, e As System.EventArgs) Handles txtDateChanged.LostFocus
        On Error GoTo setToday
        txtDateChanged.Text = CDate(txtDateChanged.Text)
        If CDate(txtDateChanged.Text) > Date.Today Then txtActualAge.Text = "" : Exit Sub _
        Else If gbCurrentOil.Enabled = True AndAlso CDate(txtDateChanged.Text) < CDate(txtOldDateInstalled.Text) Then txtActualAge.Text = "" : Exit Sub
        txtActualAge.Text = PartAge(CDate(txtDateChanged.Text))
        ' The old oil's age runs from its install date up to the new change date.
        If gbCurrentOil.Enabled = True Then txtOldActualAge.Text = PartAge(CDate(txtOldDateInstalled.Text), CDate(txtDateChanged.Text))
        Exit Sub
setToday:
        txtDateChanged.Text = Date.Today
        txtActualAge.Text = PartAge(CDate(txtDateChanged.Text))
        If gbCurrentOil.Enabled = True Then txtOldActualAge.Text = PartAge(CDate(txtOldDateInstalled.Text))
    End Sub
    ''' <summary>
    ''' Text that is not numeric is cleared, and the old ending mileage falls back to the vehicle
    ''' mileage. A numeric value gets thousands separators unless it is "0". The old ending mileage
    ''' follows the entry only when it is above the old start, and that fires
    ''' txtOldEndingMileage_TextChanged.
    ''' </summary>
    Private Sub txtStartingMileage_LostFocus(sender As Object, e As System.EventArgs) Handles txtStartingMileage.LostFocus
        With txtStartingMileage
            If Not IsNumeric(.Text) Then
                .Clear()
                If gbCurrentOil.Enabled = True Then txtOldEndingMileage.Text = txtVehicleMileage.Text
                Exit Sub
            ElseIf .Text <> "0" Then
                .Text = Format(CSng(.Text), "###,##0")
            End If
            If gbCurrentOil.Enabled = True AndAlso CSng(txtStartingMileage.Text) > CSng(txtOldStartingMileage.Text) Then
                txtOldEndingMileage.Text = .Text
            End If
        End With
    End Sub
    ''' <summary>
    ''' Recomputes miles on oil, then calls the lifetime handler so that miles left follows. On bad
    ''' text the miles box is cleared, so the chained call fails its conversion too and clears miles
    ''' left. For example, 52,000 current with a 50,000 start gives 2,000 on the oil, and a 3,000
    ''' lifetime leaves 1,000.
    ''' </summary>
    Private Sub txtStartingMileage_TextChanged(sender As Object, e As System.EventArgs) Handles txtStartingMileage.TextChanged
        On Error GoTo BadData
        txtMilesOnOil.Text = Format((xCV.CurrentMileage - CSng(txtStartingMileage.Text)), "###,##0")
        txtLifeTime_TextChanged(txtStartingMileage, Nothing)
        Exit Sub
BadData:
        txtMilesOnOil.Clear()
        txtLifeTime_TextChanged(txtStartingMileage, Nothing)
    End Sub
    Private Sub txtOldEndingMileage_TextChanged(sender As Object, e As System.EventArgs) Handles txtOldEndingMileage.TextChanged
        On Error GoTo BadData
        ' For example, an old start of 49,000 and an end of 52,000 give 3,000 miles. With a 3,000
        ' lifetime, 0 are left.
        txtOldMilesOnOil.Text = Format((CSng(txtOldEndingMileage.Text) - CSng(txtOldStartingMileage.Text)), "###,##0")
        txtOldMilesLeft.Text = Format((CSng(txtOldLifeTime.Text) - CSng(txtOldMilesOnOil.Text)), "###,##0")
        Exit Sub
BadData:
        txtOldMilesOnOil.Clear()
    End Sub
    Private Sub txtLifeTime_LostFocus(sender As Object, e As System.EventArgs) Handles txtLifeTime.LostFocus
        With txtLifeTime
            If Not IsNumeric(.Text) Then
                .Clear() : Exit Sub
            ElseIf .Text <> "0" Then
                .Text = Format(CSng(.Text), "###,##0")
            End If
        End With
    End Sub
    ''' <summary>
    ''' Lifetime minus miles on oil. For example, 3,000 - 3,500 gives -500, which
    ''' txtMilesLeft_TextChanged then shows as 500 over.
    ''' </summary>
    Private Sub txtLifeTime_TextChanged(sender As Object, e As System.EventArgs) Handles txtLifeTime.TextChanged
        On Error GoTo BadData
        txtMilesLeft.Text = Format((CSng(txtLifeTime.Text) - CSng(txtMilesOnOil.Text)), "###,##0")
        Exit Sub
BadData:
        txtMilesLeft.Clear()
    End Sub
    ''' <summary>
    ''' Rewriting the text re-enters this handler with the positive value, which falls through to
    ''' BadData and resets the colour and label. The red colour and "Miles Over" are set after that
    ''' rewrite, so they are the final state. Values that are non-negative or unparseable end as
    ''' black "Miles Remaining".
    ''' </summary>
    Private Sub txtMilesLeft_TextChanged(sender As Object, e As System.EventArgs) Handles txtMilesLeft.TextChanged
        On Error GoTo BadData
        With txtMilesLeft
            If CSng(.Text) < 0 Then
                .Text = Format(CSng(.Text) * -1, "###,##0")
                .ForeColor = Color.Red
                Label7.Text = "Miles Over"
                Exit Sub
            End If
        End With
BadData:
        Label7.Text = "Miles Remaining"
        txtMilesLeft.ForeColor = Color.Black
    End Sub
    ''' <summary>
    ''' Works the same way for the old oil. cmdChange_Click reads this box's red colour to store the
    ''' overage as a negative value.
    ''' </summary>
    Private Sub txtOldMilesLeft_TextChanged(sender As Object, e As System.EventArgs) Handles txtOldMilesLeft.TextChanged
        On Error GoTo BadData
        With txtOldMilesLeft
            If CSng(.Text) < 0 Then
                .Text = Format(CSng(.Text) * -1, "###,##0")
                .ForeColor = Color.Red
                Label13.Text = "Miles Over"
                Exit Sub
            End If
        End With
BadData:
        Label13.Text = "Miles Remaining"
        txtOldMilesLeft.ForeColor = Color.Black
    End Sub
#End Region

#Region "Control - Timers"
    ''' <summary>
    ''' Switching Timer1 off and on restarts its interval for each new tooltip. On the tick,
    ''' Timer1_Tick deactivates the tooltip, and OilValid activates it again before its next Show.
    ''' </summary>
    Private Sub ToolTip1_Popup(ByVal sender As Object, ByVal e As System.Windows.Forms.PopupEventArgs) Handles ToolTip1.Popup
        Timer1.Enabled = False
        Timer1.Enabled = True
    End Sub
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ToolTip1.Active = False
        Timer1.Enabled = False
    End Sub
    Private Sub TimerGotFocus_Tick(sender As Object, e As System.EventArgs) Handles TimerGotFocus.Tick
        If txtDateChanged.Focused Then
            txtDateChanged.SelectAll()
        ElseIf txtStartingMileage.Focused Then
            txtStartingMileage.SelectAll()
        ElseIf txtLifeTime.Focused Then
            txtLifeTime.SelectAll()
        End If
        TimerGotFocus.Enabled = False
    End Sub
#End Region

#Region "UNUSED"
    Private Sub txtOldMilesOnOil_TextChanged(sender As Object, e As System.EventArgs) Handles txtOldMilesOnOil.TextChanged
    End Sub
    Private Sub txtOldLifeTime_TextChanged(sender As Object, e As System.EventArgs) Handles txtOldLifeTime.TextChanged
    End Sub
#End Region

End Class
