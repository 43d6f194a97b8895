''' <summary>
''' Collects a vehicle's details and either adds a new record or overwrites the current one. The
''' form caption chosen on load and the button caption on click decide which. Each field's LostFocus
''' handler normalizes or clears its own text, and VehicleValid runs them all before checking
''' fields, so checks see normalized text. A failed check shows a tooltip that Timer1 hides again. A
''' new vehicle becomes a Vehicles row, a VehicleList row with the same ID and display name, and an
''' entry in Main.cmbVehicles, while a save rewrites both rows found by xCV.ID and replaces the
''' combo entry.
''' </summary>
Public Class frmNewVehicle

    ' * * * Check for Vehicle Validity * * * '
    Private Function VehicleValid() As Boolean
        ' Starts False so each Exit Function below reports failure; only reaching the last line
        ' returns True.
        VehicleValid = False
        ' Ensure certain fields are updated incase LostFocus didn't catch the change
        Call txtYear_LostFocus(Me, Nothing)
        Call txtMake_LostFocus(Me, Nothing)
        Call txtModel_LostFocus(Me, Nothing)
        Call txtDatePurchased_LostFocus(Me, Nothing)
        Call txtPrice_LostFocus(Me, Nothing)
        Call txtStartingMileage_LostFocus(Me, Nothing)
        Call txtCurrentMileage_LostFocus(Me, Nothing)
        ' Check for valid field entries
        If txtYear.Text = "" Then
            ' Year is also empty here when its LostFocus cleared a bad entry, e.g. "04" is cleared
            ' and then reported as required.
            txtYear.Focus()
            ' Active is set True before each message because Timer1_Tick turns the tooltip off
            ' after the previous one.
            ToolTip1.Active = True
            ToolTip1.Show("Year is required (yyyy)", txtYear)
            Exit Function
        End If
        If txtMake.Text = "" Then
            txtMake.Focus()
            ToolTip1.Active = True
            ToolTip1.Show("Make of vehicle is required", txtMake)
            Exit Function
        End If
        If txtModel.Text = "" Then
            txtModel.Focus()
            ToolTip1.Active = True
            ToolTip1.Show("Model of vehicle is required", txtModel)
            Exit Function
        End If
        ' Transmission is optional: a blank becomes "Automatic" and that default is what gets
        ' stored; a blank price likewise becomes zero currency.
        If txtTransmission.Text = "" Then txtTransmission.Text = "Automatic"
        If txtDatePurchased.Text = "" Then
            txtDatePurchased.Focus()
            ToolTip1.Active = True
            ToolTip1.Show("Date of purchase is required", txtDatePurchased)
            Exit Function
        End If
        If txtPrice.Text = "" Then txtPrice.Text = FormatCurrency(0, 2)
        If txtStartingMileage.Text = "" Then
            txtStartingMileage.Focus()
            ToolTip1.Active = True
            ToolTip1.Show("Starting Mileage is required", txtStartingMileage)
            Exit Function
        End If
        ' After LostFocus the mileage is empty, "0" or grouped text such as "12,345", which CType
        ' parses back to a number, so 1,000,000 is rejected here.
        If CType(txtStartingMileage.Text, Single) > 999999 Then
            txtStartingMileage.Focus()
            ToolTip1.Active = True
            ToolTip1.Show("Starting Mileage cannot exceed 999,999", txtStartingMileage)
            Exit Function
        End If
        If CType(txtStartingMileage.Text, Single) < 0 Then
            txtStartingMileage.Focus()
            ToolTip1.Active = True
            ToolTip1.Show("Starting Mileage cannot be less than 0", txtStartingMileage)
            Exit Function
        End If
        If txtCurrentMileage.Text = "" Then
            txtCurrentMileage.Focus()
            ToolTip1.Active = True
            ToolTip1.Show("Current Mileage is required", txtCurrentMileage)
            Exit Function
        End If
        If CType(txtCurrentMileage.Text, Single) > 999999 Then
            txtCurrentMileage.Focus()
            ToolTip1.Active = True
            ToolTip1.Show("Current Mileage cannot exceed 999,999", txtCurrentMileage)
            Exit Function
        End If
        If CType(txtCurrentMileage.Text, Single) < 0 Then
            txtCurrentMileage.Focus()
            ToolTip1.Active = True
            ToolTip1.Show("Current Mileage cannot be less than 0", txtCurrentMileage)
            Exit Function
        End If
        ' Compares numbers, not text: starting 50,000 with current 49,999 fails, while equal
        ' values pass.
        If CType(txtCurrentMileage.Text, Single) < CType(txtStartingMileage.Text, Single) Then
            txtCurrentMileage.Focus()
            ToolTip1.Active = True
            ToolTip1.Show("Current Mileage cannot be less than Starting Mileage", txtCurrentMileage)
            Exit Function
        End If
        VehicleValid = True
    End Function

    ' * * * Check if Vehicle Exists * * * '
    Private Function VehicleExists() As Boolean
        On Error Resume Next
        Dim VehicleName As String
        VehicleExists = False
        ' Built like VehicleList.Name: year, make and model joined by single spaces, e.g. "2004
        ' Honda Civic".
        VehicleName = txtYear.Text & " " & txtMake.Text & " " & txtModel.Text
        ' Single quotes are doubled so a model with an apostrophe stays inside the Select filter's
        ' string literal; any matching row counts as a duplicate.
        If DB.Tables("VehicleList").Select("Name = '" & VehicleName.Replace("'", "''") & "'").Length > 0 Then
            VehicleExists = True
        Else
            VehicleExists = False
        End If
    End Function

    ' * * * Clear Form Fields * * * '
    Private Sub ClearForm()
        txtYear.Text = ""
        txtMake.Text = ""
        txtModel.Text = ""
        txtEngine.Text = ""
        txtTransmission.Text = ""
        txtVIN.Text = ""
        txtDatePurchased.Text = ""
        txtPrice.Text = ""
        txtStartingMileage.Text = ""
        txtCurrentMileage.Text = ""
        txtNotes.Text = ""
    End Sub

    ' * * * Load new vehicle form * * * '
    Private Sub frmNewVehicle_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Clearing first means nothing typed earlier remains when the form loads.
        ClearForm()
        ' The caller chooses the mode through the form caption; only "Modify Vehicle" fills the
        ' boxes from xCV, any other caption leaves them blank.
        Select Case Me.Text
            Case "New Vehicle"
                ' Do nothing
            Case "Modify Vehicle"
                ' Read from xCV
                txtYear.Text = xCV.Year
                txtMake.Text = xCV.Make
                txtModel.Text = xCV.Model
                txtEngine.Text = xCV.Engine
                txtTransmission.Text = xCV.Transmission
                txtVIN.Text = xCV.VIN
                txtDatePurchased.Text = xCV.DatePurchased
                ' Price and mileages are shown in the formats their LostFocus handlers produce,
                ' e.g. 12345 becomes 12,345, so revalidation reads them back as the same numbers.
                txtPrice.Text = FormatCurrency(xCV.Price, 2)
                txtStartingMileage.Text = Format(xCV.StartingMileage, "###,##0")
                txtCurrentMileage.Text = Format(xCV.CurrentMileage, "###,##0")
                txtNotes.Text = xCV.Notes
        End Select
        txtYear.Focus()
    End Sub

    ' * * * Add Vehicle to Database * * * '
    Private Sub cmdAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAdd.Click
        ' Every exit path below sets the cursor back to Default.
        Cursor = Cursors.WaitCursor
        ' Creating new vehicle record
        If cmdAdd.Text = "Create" Then
            ' First check if duplicate exists
            If VehicleExists() = True Then
                ' Reached only when the button reads Create and VehicleList already has this name;
                ' the form stays open so Year, Make or Model can be changed.
                MsgBox("'" & txtYear.Text & " " & txtMake.Text & " " & txtModel.Text & "' already exists." & vbNewLine & "Please change one of the following: Year, Make, Model", MsgBoxStyle.Exclamation, "Vehicle Exists")
                txtModel.Focus()
                Cursor = Cursors.Default
                Exit Sub
            End If
        End If
        ' Check the entered values
        If VehicleValid() = False Then
            ' VehicleValid has already focused the failing field and shown its message.
            Cursor = Cursors.Default
            Exit Sub
        End If

        ' Add values from form to Vehicles table - New Record
        If Not cmdAdd.Text = "Save" Then
            ' Any caption other than Save takes this create path, which ends in Exit Sub, so the
            ' Save block below never runs after it.
            Dim newVehicleRow As DataRow
            newVehicleRow = DB.Tables("Vehicles").NewRow
            newVehicleRow("Year") = txtYear.Text
            newVehicleRow("Make") = Trim(txtMake.Text)
            newVehicleRow("Model") = Trim(txtModel.Text)
            newVehicleRow("Engine") = Verify(Trim(txtEngine.Text))
            newVehicleRow("Transmission") = Trim(txtTransmission.Text)
            newVehicleRow("VIN") = Verify(Trim(txtVIN.Text))
            newVehicleRow("DatePurchased") = Trim(txtDatePurchased.Text)
            newVehicleRow("DateAdded") = Date.Today
            newVehicleRow("Price") = CType(txtPrice.Text, Single)
            newVehicleRow("StartingMileage") = CType(Trim(txtStartingMileage.Text), Single)
            newVehicleRow("CurrentMileage") = CType(Trim(txtCurrentMileage.Text), Single)
            newVehicleRow("Notes") = Verify(txtNotes.Text)
            DB.Tables("Vehicles").Rows.Add(newVehicleRow)
            ' AcceptChanges marks the new row unchanged right after it is added.
            DB.Tables("Vehicles").AcceptChanges()

            Dim newVehicleListRow As DataRow
            newVehicleListRow = DB.Tables("VehicleList").NewRow
            ' The ID is taken from the new Vehicles row, so VehicleList pairs each display name
            ' with that same ID.
            newVehicleListRow("ID") = newVehicleRow("ID")
            newVehicleListRow("Name") = txtYear.Text & " " & Trim(txtMake.Text) & " " & Trim(txtModel.Text)
            DB.Tables("VehicleList").Rows.Add(newVehicleListRow)
            DB.Tables("VehicleList").AcceptChanges()
            ' Only the display name goes into the combo box; the matching ID is looked up through
            ' VehicleList by name.
            Main.cmbVehicles.Items.Add(txtYear.Text & " " & Trim(txtMake.Text) & " " & Trim(txtModel.Text))

            MsgBox("Vehicle created successfully", MsgBoxStyle.Information, "Done")
            Me.Hide()
            txtYear.Focus()
            ' Set after both tables and the combo box are updated; the database is saved at once
            ' only when SaveChangesRealtime is True.
            xActivity.DataChanged = True
            If xCS.SaveChangesRealtime = True Then
                Main.SaveDatabase()
            End If

            Cursor = Cursors.Default
            Me.Close()
            Exit Sub

        End If

        ' Add values from form to Vehicles table - Saving an existing record
        If cmdAdd.Text = "Save" Then
            Dim row As DataRow
            Dim CurrentSelectedVehicleIndex As Integer
            row = DB.Tables("Vehicles").Rows.Find(xCV.ID)
            row("Year") = txtYear.Text
            row("Make") = Trim(txtMake.Text)
            row("Model") = Trim(txtModel.Text)
            row("Engine") = Verify(Trim(txtEngine.Text))
            row("Transmission") = Trim(txtTransmission.Text)
            row("VIN") = Verify(Trim(txtVIN.Text))
            row("DatePurchased") = Trim(txtDatePurchased.Text)
            row("DateAdded") = Date.Today
            row("Price") = CType(txtPrice.Text, Single)
            row("StartingMileage") = CType(Trim(txtStartingMileage.Text), Single)
            row("CurrentMileage") = CType(Trim(txtCurrentMileage.Text), Single)
            row("Notes") = Verify(txtNotes.Text)
            ' Commits the edits in place, the same way the create path commits its new row.
            row.AcceptChanges()
            ' Update current vehicle (xCV)
            Dim rowVehicleList As DataRow
            rowVehicleList = DB.Tables("VehicleList").Rows.Find(xCV.ID)
            rowVehicleList("Name") = txtYear.Text & " " & Trim(txtMake.Text) & " " & Trim(txtModel.Text)
            ' xCV.Name takes the new name so the combo entry added below matches the updated list
            ' row.
            xCV.Name = rowVehicleList("Name")
            rowVehicleList.AcceptChanges()
            ' The edited vehicle is removed and added again, then selected again by its name: the
            ' list is sorted, so a rename can move it away from the old index.
            CurrentSelectedVehicleIndex = Main.cmbVehicles.SelectedIndex
            ' Relies on the combo's selected index still pointing at the vehicle this form was
            ' opened for.
            Main.cmbVehicles.Items.RemoveAt(CurrentSelectedVehicleIndex)
            Main.cmbVehicles.Items.Add(xCV.Name)
            Main.cmbVehicles.SelectedItem = xCV.Name
            txtYear.Focus()
            xActivity.DataChanged = True
            If xCS.SaveChangesRealtime = True Then
                Main.SaveDatabase()
            End If

            Cursor = Cursors.Default
            Me.Close()

        End If

    End Sub

    ' * * * Cancel Adding Vehicle * * * '
    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        txtYear.Focus()
        Me.Close()
    End Sub

    ' * * * Timers * * * '
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Runs one interval after the latest tooltip popup and then stops itself until
        ' ToolTip1_Popup restarts it.
        ToolTip1.Active = False
        Timer1.Enabled = False
    End Sub
    ''' <summary>
    ''' Runs once per GotFocus: whichever listed box has focus when it fires gets all its text
    ''' selected, then the timer disables itself.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        ' Select the text in any given box
        If txtYear.Focused Then txtYear.SelectAll()
        If txtMake.Focused Then txtMake.SelectAll()
        If txtModel.Focused Then txtModel.SelectAll()
        If txtEngine.Focused Then txtEngine.SelectAll()
        If txtVIN.Focused Then txtVIN.SelectAll()
        If txtDatePurchased.Focused Then txtDatePurchased.SelectAll()
        If txtPrice.Focused Then txtPrice.SelectAll()
        If txtStartingMileage.Focused Then txtStartingMileage.SelectAll()
        If txtCurrentMileage.Focused Then txtCurrentMileage.SelectAll()
        If txtNotes.Focused Then txtNotes.SelectAll()

        Timer2.Enabled = False
    End Sub

    ' * * * Select all text on GotFocus * * * '
    Private Sub txtAllTextbox_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtStartingMileage.GotFocus, txtCurrentMileage.GotFocus, txtDatePurchased.GotFocus, txtYear.GotFocus, txtPrice.GotFocus, txtModel.GotFocus, txtMake.GotFocus, txtVIN.GotFocus, txtEngine.GotFocus, txtNotes.GotFocus
        ' Wired to every text box except Transmission; selection happens on the next Timer2 tick,
        ' not here.
        Timer2.Enabled = True
    End Sub

    ' * * * TextChanged, GotFocus, LostFocus Events * * * '
    Private Sub txtDatePurchased_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDatePurchased.LostFocus
        On Error GoTo ErrorHandler
        ' Parses the text as a date and writes it back in the default date format; text that
        ' cannot be parsed, including an empty box, becomes today's date.
        txtDatePurchased.Text = CType(txtDatePurchased.Text, Date)
        Exit Sub
ErrorHandler:
        txtDatePurchased.Text = Date.Today
    End Sub
    Private Sub txtPrice_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPrice.LostFocus
        On Error GoTo ErrorHandler
        ' Numeric text becomes currency with two decimals, and negatives keep a minus sign instead
        ' of parentheses; text that is not a number is replaced by zero currency.
        txtPrice.Text = FormatCurrency(txtPrice.Text, 2, , TriState.False)
        Exit Sub
ErrorHandler:
        txtPrice.Text = FormatCurrency(0, 2)
    End Sub
    Private Sub txtYear_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtYear.LostFocus
        ' A year must be numeric and exactly four characters, e.g. 2004; "20a4" or "204" is
        ' cleared, which VehicleValid reports as missing.
        If Not IsNumeric(txtYear.Text) Or Not Len(txtYear.Text) = 4 Then
            txtYear.Clear()
            Exit Sub
        End If
    End Sub
    Private Sub txtYear_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtYear.TextChanged
        ' Typing the fourth character moves focus to Make, which also fires the year's LostFocus
        ' check.
        If Len(txtYear.Text) = 4 Then txtMake.Focus()
    End Sub
    Private Sub txtMake_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMake.LostFocus
        On Error Resume Next
        ' The Mid statement swaps in the uppercase first character, e.g. "honda" becomes "Honda"
        ' and the rest is untouched; on an empty box Mid raises an error that Resume Next ignores.
        Mid(txtMake.Text, 1, 1) = UCase(Mid(txtMake.Text, 1, 1))
    End Sub
    Private Sub txtModel_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtModel.LostFocus
        On Error Resume Next
        Mid(txtModel.Text, 1, 1) = UCase(Mid(txtModel.Text, 1, 1))
    End Sub
    Private Sub txtNotes_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNotes.LostFocus
        On Error Resume Next
        Mid(txtNotes.Text, 1, 1) = UCase(Mid(txtNotes.Text, 1, 1))
    End Sub
    Private Sub txtStartingMileage_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtStartingMileage.LostFocus
        With txtStartingMileage
            ' Non-numeric and negative entries are cleared; "0" stays as typed, and any other
            ' number is rounded to whole miles with separators, e.g. 12345.6 becomes 12,346.
            If Not IsNumeric(.Text) Then
                .Clear()
            Else
                If CType(.Text, Single) < 0 Then
                    .Clear()
                ElseIf Not .Text = "0" Then
                    .Text = Format(CType(.Text, Single), "###,##0")
                End If
            End If
        End With
    End Sub
    Private Sub txtCurrentMileage_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCurrentMileage.LostFocus
        With txtCurrentMileage
            ' Same normalization as starting mileage, so VehicleValid sees the same formats in
            ' both boxes.
            If Not IsNumeric(.Text) Then
                .Clear()
            Else
                If CType(.Text, Single) < 0 Then
                    .Clear()
                ElseIf Not .Text = "0" Then
                    .Text = Format(CType(.Text, Single), "###,##0")
                End If
            End If
        End With
    End Sub
    Private Sub txtCurrentMileage_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCurrentMileage.TextChanged
        ' Be sure to NOT code anything that may call txtCurrentMileage_LostFocus here
    End Sub
    Private Sub ToolTip1_Popup(ByVal sender As Object, ByVal e As System.Windows.Forms.PopupEventArgs) Handles ToolTip1.Popup
        ' Disabling and re-enabling restarts Timer1's interval, so each new message gets the full
        ' delay before Timer1_Tick turns the tooltip off.
        Timer1.Enabled = False
        Timer1.Enabled = True
    End Sub
    Private Sub txtStartingMileage_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtStartingMileage.TextChanged
        ' Be sure to NOT code anything that may call txtStartingMileage_LostFocus here
    End Sub

End Class
