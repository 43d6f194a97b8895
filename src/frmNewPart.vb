' Edits one vehicle part record in a form that runs in one of four modes picked from its caption:
' new, replacement, modify or copy. The Load handler resets the fields, fills the category,
' manufacturer and vendor lists, and then fills the fields from xBP for a replacement or from the
' "Parts" row matching xCP.ID for modify and copy. Field handlers normalize dates, money and
' mileage when focus leaves a box. They also chain TextChanged events, so that starting mileage
' updates miles on the part, which in turn updates miles remaining. cmdAdd_Click runs PartValid
' first, then either adds a new row and list item or rewrites the existing row and the selected
' list item, and closes the form.
Imports System.Windows.Forms
Imports System.Math
Public Class frmNewPart
    ''' <summary>
    ''' Returns True only when every required field passes. On the first failure it focuses that
    ''' control, shows a tooltip beside it and returns False.
    ''' </summary>
    Private Function PartValid() As Boolean
        PartValid = False
        ' The four LostFocus handlers run first so the checks see normalized text: a bad starting
        ' mileage or duration is cleared to empty and a bad install date becomes today, which lets
        ' the later CSng calls here and in cmdAdd_Click parse their input.
        txtDatePurchased_LostFocus(Me, Nothing)
        txtStartingMileage_LostFocus(Me, Nothing)
        txtDateInstalled_LostFocus(Me, Nothing)
        txtDuration_LostFocus(Me, Nothing)
        If txtPartName.Text = "" Then
            txtPartName.Focus()
            ' The tooltip is switched back on before each message because Timer1_Tick turns it off
            ' after the previous one.
            ToolTip1.Active = True
            ToolTip1.Show("Part Name is required", txtPartName)
        ElseIf txtDateInstalled.Text = "" Then
            txtDateInstalled.Focus()
            ToolTip1.Active = True
            ToolTip1.Show("Date Installed is required", txtDateInstalled)
        Else
            ' Blank money fields are filled with a zero currency string and a blank condition with
            ' "New", so the conversions in cmdAdd_Click have text to read.
            If txtPrice.Text = "" Then txtPrice.Text = FormatCurrency(0, 2)
            If txtValue.Text = "" Then txtValue.Text = FormatCurrency(0, 2)
            If txtCondition.Text = "" Then txtCondition.Text = "New"
            ' Warranty rules apply only when the box is checked: "None" is rejected, and a
            ' purchase date is required even for "Lifetime", where only the tooltip wording
            ' changes.
            If cbHasWarranty.Checked = True Then
                If txtWarranty.Text = "None" Then
                    txtWarranty.Focus()
                    ToolTip1.Active = True
                    ToolTip1.Show("Please select a warranty option", txtWarranty)
                    Exit Function
                ElseIf txtDatePurchased.Text = "" Then
                    txtDatePurchased.Focus()
                    ToolTip1.Active = True
                    If txtWarranty.Text = "Lifetime" Then
                        ToolTip1.Show("Date of purchase is still required", txtDatePurchased)
                    Else
                        ToolTip1.Show("Date of purchase is required", txtDatePurchased)
                    End If
                    Exit Function
                End If
            End If
            If txtDateInstalled.Text = "" Then
                txtDateInstalled.Focus()
                ToolTip1.Active = True
                ToolTip1.Show("Date Installed is required", txtDateInstalled)
            ElseIf txtStartingMileage.Text = "" Then
                txtStartingMileage.Focus()
                ToolTip1.Active = True
                ToolTip1.Show("Starting Mileage is required", txtStartingMileage)
            ElseIf CSng(txtStartingMileage.Text) > xCV.CurrentMileage Then
                txtStartingMileage.Focus()
                ToolTip1.Active = True
                ToolTip1.Show("Starting Mileage cannot exceed vehicle mileage", txtStartingMileage)
            Else
                ' Duration and warning are required only when cbHasDuration is checked; otherwise
                ' cmdAdd_Click stores a duration of 0.
                If cbHasDuration.Checked = True Then
                    If txtDuration.Text = "" Then
                        txtDuration.Focus()
                        ToolTip1.Active = True
                        ToolTip1.Show("Duration period in miles is required", txtDuration)
                        Exit Function
                    ElseIf txtWarn.Text = "" Then
                        txtWarn.Focus()
                        ToolTip1.Active = True
                        ToolTip1.Show("Warning must be between 1 and 99", txtWarn)
                        Exit Function
                    End If
                End If
                PartValid = True
            End If
        End If
    End Function
    ''' <summary>
    ''' Resets every field to new-part defaults: today as install date, "New" condition, "None"
    ''' warranty, and the vehicle's current mileage as starting mileage, which through
    ''' txtStartingMileage_TextChanged gives 0 miles on the part. Unchecking the two boxes fires
    ''' their CheckedChanged handlers only if they were checked, and those handlers also clear the
    ''' warranty and duration fields.
    ''' </summary>
    Private Sub ClearForm()
        txtPartName.Text = ""
        txtPartType.Text = ""
        txtDateInstalled.Text = DateTime.Today
        txtDescription.Text = ""
        txtManufacturer.Text = ""
        txtPartNumber.Text = ""
        txtVendors.Text = ""
        txtPrice.Text = ""
        txtValue.Text = ""
        txtCondition.Text = "New"
        txtWarranty.Text = "None"
        txtNotes.Text = ""
        txtOther.Text = ""
        txtStartingMileage.Text = Format(xCV.CurrentMileage, "###,##0")
        txtMilesOnPart.Text = "0"
        cbHasWarranty.Checked = False
        cbHasDuration.Checked = False
        txtWarn.Text = ""
        lblCreated.Text = ""
        lblModified.Text = ""
    End Sub
    Private Sub frmNewPart_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim partRow, manufacturersRow, vendorRow, j As DataRow
        ' The created and modified stamps and their captions are shown or hidden together
        ' according to xCS.ShowPartTimes.
        Label6.Visible = xCS.ShowPartTimes
        Label16.Visible = xCS.ShowPartTimes
        lblCreated.Visible = xCS.ShowPartTimes
        lblModified.Visible = xCS.ShowPartTimes
        ' Clear the form the first time
        ClearForm()

        'Clear all category items
        txtPartType.Items.Clear()
        txtManufacturer.Items.Clear()
        txtVendors.Items.Clear()
        ' Add Categories into the form
        For Each partRow In DB.Tables("PartCategories").Rows
            txtPartType.Items.Add(partRow.Item("Category"))
        Next
        'Add Manufacturers into the form
        For Each manufacturersRow In DB.Tables("Manufacturers").Rows
            txtManufacturer.Items.Add(manufacturersRow.Item("Manufacturer"))
        Next
        'Add Vendors into the form
        For Each vendorRow In DB.Tables("Vendors").Rows
            ' A vendor name found in several rows is listed once; categories and manufacturers are
            ' added as they come.
            If txtVendors.Items.Contains(vendorRow.Item("Vendor")) = False Then
                txtVendors.Items.Add(vendorRow.Item("Vendor"))
            End If
        Next
        'Enable the clear button
        cmdClear.Enabled = True
        'Set the form up depending on what we are trying to do
        If Text = "New Part" Then
            ' No preferences to worry about already set up in clear form section.

            ' Setup the form as a replacement part
        ElseIf Text = "Replacement Part" Then
            ' In replacement mode the clear button is disabled so the copied details cannot be
            ' wiped, and fields come from xBP with today as the new install date. The check boxes
            ' are set before the text fields because their CheckedChanged handlers enable the
            ' related controls and, when unchecking, clear them.
            cmdClear.Enabled = False
            cbHasWarranty.Checked = xBP.HasWarranty
            cbHasDuration.Checked = xBP.HasDuration
            txtPartName.Text = xBP.Name
            txtPartType.Text = xBP.Category
            txtDateInstalled.Text = DateTime.Today
            txtDescription.Text = xBP.Description
            txtManufacturer.Text = xBP.Manufacturer
            txtPartNumber.Text = xBP.PartNumber
            txtVendors.Text = xBP.Vendor
            txtPrice.Text = FormatCurrency(xBP.Price, 2)
            txtValue.Text = FormatCurrency(xBP.Value, 2)
            txtCondition.Text = xBP.Condition
            If cbHasWarranty.Checked = True Then
                txtWarranty.Text = xBP.Warranty
            End If
            txtNotes.Text = xBP.Notes
            ' Prefixes the other notes with a header naming the replaced part and its installed
            ' and broken dates: "Replacement Part For:", a new line, for example "Brake pads
            ' (first date to second date)", a new line, then the old part's own Other text.
            txtOther.Text = "Replacement Part For:" & vbNewLine & xBP.Name & " (" & xBP.DateInstalled & " to " & xBP.DateBroken & ")" & vbNewLine & xBP.Other
            txtStartingMileage.Text = Format(xCV.CurrentMileage, "###,##0")
            txtMilesOnPart.Text = "0"
            If cbHasDuration.Checked = True Then
                txtDuration.Text = Format(xBP.Duration, "###,##0")
                txtWarn.Text = xBP.Warning
            End If
            ' Age is computed from the install date just set, which is today.
            txtAge.Text = PartAge(CDate(txtDateInstalled.Text), DateTime.MinValue)
            'Setup form as a modify or copy form
        ElseIf Text = "Modify Part" Or Text = "Copy Part" Then
            'Set up as modify form
            j = DB.Tables("Parts").Rows.Find(xCP.ID)
            ' Rows.Find looks up the part by its primary key value xCP.ID and gives Nothing when
            ' no row matches. In that case the user is warned, and Load exits with ClearForm's
            ' defaults still showing and the vehicle mileage box left unfilled.
            If IsNothing(j) = True Then MsgBox("Currently selected part is not activated.", MsgBoxStyle.Exclamation, "Active Part") : Exit Sub
            cbHasWarranty.Checked = j.Item("HasWarranty")
            cbHasDuration.Checked = j.Item("HasDuration")
            txtPartName.Text = j.Item("PartName")
            txtPartType.Text = j.Item("PartType")
            txtDateInstalled.Text = j.Item("DateInstalled")
            ' Optional columns are copied only when not DBNull; any field left unset keeps the
            ' value ClearForm gave it.
            If IsDBNull(j("Description")) = False Then txtDescription.Text = j.Item("Description")
            If IsDBNull(j.Item("Manufacturer")) = False Then txtManufacturer.Text = j.Item("Manufacturer")
            If IsDBNull(j.Item("PartNumber")) = False Then txtPartNumber.Text = j.Item("PartNumber")
            If IsDBNull(j.Item("Vendor")) = False Then txtVendors.Text = j.Item("Vendor")
            If IsDBNull(j.Item("Price")) = False Then txtPrice.Text = FormatCurrency(j.Item("Price"), 2)
            If IsDBNull(j.Item("Value")) = False Then txtValue.Text = FormatCurrency(j.Item("Value"), 2)
            ' A stored condition of "None" is skipped, leaving the "New" default from ClearForm.
            If j.Item("Condition") <> "None" Then txtCondition.Text = j.Item("Condition")
            If cbHasWarranty.Checked = True Then
                txtWarranty.Text = j.Item("Warranty")
                txtDatePurchased.Text = j.Item("DatePurchased")
            End If
            If cbHasDuration.Checked = True Then
                If IsDBNull(j.Item("Duration")) = False Then txtDuration.Text = Format(j.Item("Duration"), "###,##0")
                If IsDBNull(j.Item("Warning")) = False Then txtWarn.Text = Format(j.Item("Warning"), "###,##0")
            End If
            If IsDBNull(j("Notes")) = False Then txtNotes.Text = j.Item("Notes")
            If IsDBNull(j("Other")) = False Then txtOther.Text = j.Item("Other")
            ' Starting mileage comes from the row rather than the vehicle, so miles on the part
            ' compares the stored start with current mileage.
            txtStartingMileage.Text = Format(j.Item("StartingMileage"), "###,##0")
            If IsDBNull(j("Created")) = False Then lblCreated.Text = j.Item("Created")
            If IsDBNull(j("Modified")) = False Then lblModified.Text = j.Item("Modified")
        End If
        ' The vehicle's current mileage is shown with thousands separators in every mode that gets
        ' this far.
        txtVehicleMileage.Text = Format(xCV.CurrentMileage, "###,##0")
    End Sub
    ''' <summary>
    ''' Chooses its path from the button caption, not the form caption: "Save" jumps to partEdit to
    ''' rewrite the existing row, and any other caption, including "Create Part", adds a new row.
    ''' Both paths end in Me.Close, and only the add path raises the vehicle's part count.
    ''' </summary>
    Private Sub cmdAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAdd.Click
        If PartValid() = False Then Exit Sub
        Cursor = Cursors.WaitCursor
        If Trim(cmdAdd.Text) = "Create Part" Then
            'Make it as a part add
        ElseIf Trim(cmdAdd.Text) = "Save" Then
            GoTo partEdit
        End If
        If Text = "Replacement Part" Then
            ' A replacement is confirmed through Ask_ReplacePart first; on False the wait cursor
            ' set above is restored before leaving.
            If Ask_ReplacePart() = False Then Cursor = Cursors.Default : Exit Sub
        End If
        Dim partNewListViewItem As New ListViewItem
        Dim listV As ListView
        Dim expRow As DataRow
        Dim iCount As Integer
        ' The new row takes its vehicle from xCV.ID and every field from the form; CSng reads back
        ' into a number the currency text written by txtPrice_LostFocus, txtValue_LostFocus or
        ' PartValid.
        expRow = DB.Tables("Parts").NewRow
        expRow("Vehicle") = xCV.ID
        expRow("PartName") = Trim(txtPartName.Text)
        expRow("PartType") = Trim(txtPartType.Text)
        expRow("DateInstalled") = txtDateInstalled.Text
        expRow("Description") = Trim(txtDescription.Text)
        expRow("Manufacturer") = Trim(txtManufacturer.Text)
        expRow("PartNumber") = Trim(txtPartNumber.Text)
        expRow("Vendor") = Trim(txtVendors.Text)
        expRow("Price") = CSng(txtPrice.Text)
        expRow("Value") = CSng(txtValue.Text)
        expRow("Condition") = txtCondition.Text
        expRow("HasDuration") = cbHasDuration.Checked
        ' Without a duration only Duration is set, to 0, and Warning stays unset in the new row.
        If cbHasDuration.Checked = True Then
            expRow("Duration") = CSng(txtDuration.Text)
            expRow("Warning") = CSng(txtWarn.Text)
        Else
            expRow("Duration") = 0
        End If
        expRow("HasWarranty") = cbHasWarranty.Checked
        expRow("Warranty") = txtWarranty.Text
        If cbHasWarranty.Checked = True Then
            expRow("DatePurchased") = CDate(txtDatePurchased.Text)
        End If
        expRow("Notes") = Trim(txtNotes.Text)
        expRow("Other") = Trim(txtOther.Text)
        expRow("StartingMileage") = CSng(Trim(txtStartingMileage.Text))
        ' The creation stamp is stored as text: the long date, three spaces, then the short time.
        expRow("Created") = FormatDateTime(DateTime.Today, DateFormat.LongDate) & "   " & DateTime.Now.ToShortTimeString
        DB.Tables("Parts").Rows.Add(expRow)
        ' AcceptChanges marks the new row as unchanged right after it is added, so the table's row
        ' states do not record it as an insert.
        DB.Tables("Parts").AcceptChanges()
        ' Addup part detail process
        listV = Main.lstPartList
        ' Each list column's header text tells GetPartItem which value to show; column 0 becomes
        ' the item's text and the rest become subitems in column order.
        partNewListViewItem.Text = GetPartItem(expRow, listV.Columns(0).Text, 0)
        ' The tag holds the row's ID, which this code never sets, so it is whatever value the
        ' table gave the row on adding.
        partNewListViewItem.Tag = expRow("ID")
        partNewListViewItem.ImageIndex = GetPartImageID(expRow)
        For iCount = 1 To listV.Columns.Count - 1
            partNewListViewItem.SubItems.Add(GetPartItem(expRow, listV.Columns(iCount).Text, 0))
        Next
        listV.Items.Add(partNewListViewItem)
        ' set the focus on our new part
        listV.SelectedItems.Clear()
        ' The new item is last in the list, so it is selected by index Count - 1 and scrolled into
        ' view, and lstPartList_Click is then run as if the user had clicked it.
        listV.Items(listV.Items.Count - 1).Selected = True
        ' make sure it is visible in the listview
        listV.EnsureVisible(listV.Items.Count - 1)
        Main.lstPartList_Click(Me, Nothing)
        listV = Nothing
        txtPartName.Focus()
        ' The form is hidden before the part count, vehicle details and optional save run, and
        ' closed only after them.
        Me.Hide()
        xCV.NumberOfParts += 1
        List_VehicleInformation()
        xActivity.DataChanged = True
        ' DataChanged is set in every case; the database is written at once only when
        ' xCS.SaveChangesRealtime is on.
        If xCS.SaveChangesRealtime = True Then Main.SaveDatabase()
        Cursor = Cursors.Default
        Me.Close()
        Exit Sub

partEdit:
        ' Edits the row whose ID is xCP.ID in place; Vehicle and Created are not touched, and
        ' Modified gets a stamp in the same format as Created.
        expRow = DB.Tables("Parts").Rows.Find(xCP.ID)
        expRow("PartName") = Trim(txtPartName.Text)
        expRow("PartType") = Trim(txtPartType.Text)
        expRow("DateInstalled") = txtDateInstalled.Text
        expRow("Description") = Trim(txtDescription.Text)
        expRow("Manufacturer") = Trim(txtManufacturer.Text)
        expRow("PartNumber") = Trim(txtPartNumber.Text)
        expRow("Vendor") = Trim(txtVendors.Text)
        expRow("Price") = CSng(txtPrice.Text)
        expRow("Value") = CSng(txtValue.Text)
        expRow("Condition") = txtCondition.Text
        expRow("HasDuration") = cbHasDuration.Checked
        If cbHasDuration.Checked = True Then
            expRow("Duration") = CSng(txtDuration.Text)
            expRow("Warning") = CSng(txtWarn.Text)
        Else
            expRow("Duration") = 0
        End If
        expRow("HasWarranty") = cbHasWarranty.Checked
        expRow("Warranty") = txtWarranty.Text
        If cbHasWarranty.Checked = True Then
            expRow("DatePurchased") = CDate(txtDatePurchased.Text)
        End If
        expRow("Warranty") = Trim(txtWarranty.Text)
        expRow("Notes") = Trim(txtNotes.Text)
        expRow("Other") = Trim(txtOther.Text)
        expRow("StartingMileage") = CSng(Trim(txtStartingMileage.Text))
        expRow("Modified") = FormatDateTime(DateTime.Today, DateFormat.LongDate) & "   " & DateTime.Now.ToShortTimeString
        expRow.AcceptChanges()
        ' Modify listview
        listV = Main.lstPartList
        ' Updates the list's first selected item in place, which must be the part being edited and
        ' must already have one subitem per column, since SubItems(iCount) is indexed, not added.
        listV.SelectedItems(0).Text = GetPartItem(expRow, listV.Columns(0).Text, 0)
        listV.SelectedItems(0).ImageIndex = GetPartImageID(expRow)
        For iCount = 1 To listV.Columns.Count - 1
            listV.SelectedItems(0).SubItems(iCount).Text = GetPartItem(expRow, listV.Columns(iCount).Text, 0)
        Next
        ' pbResetPartMemory is set before lstPartList_Click runs so that call sees it.
        pbResetPartMemory = True
        Main.lstPartList_Click(Me, Nothing)
        listV = Nothing
        txtPartName.Focus()
        xActivity.DataChanged = True
        If xCS.SaveChangesRealtime = True Then Main.SaveDatabase()
        Cursor = Cursors.Default
        Me.Close()
    End Sub
    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        txtPartName.Focus()
        Me.Close()
    End Sub
    Private Sub cmdClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClear.Click
        ClearForm()
    End Sub
    ''' <summary>
    ''' Focus on any of these boxes starts Timer2, whose tick selects the focused box's whole text;
    ''' doing it from the tick lets the selection happen after the focus event has finished rather
    ''' than inside it.
    ''' </summary>
    Private Sub txtAllTextbox_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPartNumber.GotFocus, txtPartName.GotFocus, txtDescription.GotFocus, txtManufacturer.GotFocus, txtVendors.GotFocus, txtPrice.GotFocus, txtCondition.GotFocus, txtNotes.GotFocus, txtOther.GotFocus, txtDuration.GotFocus, txtStartingMileage.GotFocus, txtMilesOnPart.GotFocus, txtVehicleMileage.GotFocus, txtDatePurchased.GotFocus, txtDatePurchased.GotFocus, txtMilesRemaining.GotFocus, txtWarranty.GotFocus, txtExpireDate.GotFocus, txtWarrantyRemaining.GotFocus, txtWarn.GotFocus, txtValue.GotFocus, txtPartType.GotFocus, txtDateInstalled.GotFocus, txtAge.GotFocus
        Timer2.Enabled = True
    End Sub
    ''' <summary>
    ''' Age is recomputed on every edit; text CDate cannot read, such as a partly typed date, raises
    ''' an error and clears the age box.
    ''' </summary>
    Private Sub txtDateInstalled_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDateInstalled.TextChanged
        On Error GoTo dateError
        txtAge.Text = PartAge(CDate(txtDateInstalled.Text), DateTime.MinValue)
        Exit Sub
dateError:
        txtAge.Text = ""
    End Sub
    Private Sub txtDateInstalled_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDateInstalled.LostFocus
        On Error GoTo L0
        ' Round-tripping through CDate rewrites any accepted entry in the short date form;
        ' unreadable or empty text becomes today instead of staying invalid.
        txtDateInstalled.Text = CDate(txtDateInstalled.Text)
        Exit Sub
L0:
        txtDateInstalled.Text = DateTime.Today
    End Sub
    Private Sub txtDatePurchased_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDatePurchased.GotFocus
        ' An empty purchase date is filled with today on entry, as a starting point to edit.
        If txtDatePurchased.Text.Trim = "" Then
            txtDatePurchased.Text = DateTime.Today
        End If
    End Sub
    Private Sub txtDatePurchased_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDatePurchased.LostFocus
        On Error GoTo L0
        ' Unlike the install date, an unreadable purchase date is cleared, which PartValid then
        ' reports as missing when a warranty is checked.
        txtDatePurchased.Text = CDate(txtDatePurchased.Text)
        Exit Sub
L0:
        txtDatePurchased.Text = ""
    End Sub
    Private Sub txtDatePurchased_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDatePurchased.TextChanged
        On Error GoTo L0
        ' "None" clears both summary boxes and "Lifetime" shows fixed text. Any other choice asks
        ' WarrantyLeft for the time left from the purchase date. An empty or unreadable date makes
        ' CDate fail, and L0 clears both boxes.
        Select Case txtWarranty.Text
            Case "None"
                txtWarrantyRemaining.Text = ""
                txtExpireDate.Text = ""
            Case "Lifetime"
                txtWarrantyRemaining.Text = "Forever"
                txtExpireDate.Text = "Never"
            Case Else
                txtWarrantyRemaining.Text = WarrantyLeft(CDate(txtDatePurchased.Text), txtWarranty.Text)
        End Select
        Exit Sub
L0:
        txtWarrantyRemaining.Text = ""
        txtExpireDate.Text = ""
    End Sub
    Private Sub txtPrice_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPrice.LostFocus
        Try
            ' Two decimals with a minus sign rather than parentheses for negatives, so "12.5"
            ' becomes "$12.50" under a US culture; text FormatCurrency cannot read becomes zero
            ' currency.
            txtPrice.Text = FormatCurrency(txtPrice.Text, 2, TriState.UseDefault, TriState.False)
        Catch ex As Exception
            txtPrice.Text = FormatCurrency(0, 2)
        End Try
        ' A blank value takes the price just formatted, so a part's value defaults to what was
        ' paid.
        If txtValue.Text.Trim = "" Then txtValue.Text = txtPrice.Text
    End Sub
    Private Sub txtValue_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtValue.LostFocus
        On Error GoTo L0
        ' Same formatting as the price, with the error path turning unreadable text into zero
        ' currency.
        txtValue.Text = FormatCurrency(txtValue.Text, 2, TriState.UseDefault, TriState.False)
        Exit Sub
L0:
        txtValue.Text = FormatCurrency(0, 2)
    End Sub
    ''' <summary>
    ''' Non-numeric text is cleared so PartValid reports the field as missing. A plain "0" is kept
    ''' as is, and other numbers are rounded to whole miles with thousands separators, so "12345.6"
    ''' becomes "12,346".
    ''' </summary>
    Private Sub txtStartingMileage_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtStartingMileage.LostFocus
        With txtStartingMileage
            If IsNumeric(.Text) = False Then
                .Clear()
            Else
                If .Text <> "0" Then
                    .Text = Format(CSng(.Text), "###,##0")
                End If
            End If
        End With
    End Sub
    Private Sub txtStartingMileage_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtStartingMileage.TextChanged
        On Error GoTo L0
        ' Miles on the part are current mileage minus starting mileage, only when the start lies
        ' from 0 up to the current mileage: 50,000 and 42,500 give "7,500". Out-of-range or
        ' unreadable text falls to L0 and clears the box, which through txtMilesOnPart_TextChanged
        ' also clears miles remaining.
        If CSng(txtStartingMileage.Text) >= 0 And CSng(txtStartingMileage.Text) <= xCV.CurrentMileage Then
            txtMilesOnPart.Text = Format(xCV.CurrentMileage - CSng(txtStartingMileage.Text), "###,##0")
            Exit Sub
        End If
L0:
        txtMilesOnPart.Clear()
    End Sub
    Private Sub txtPartName_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPartName.KeyPress
        On Error GoTo L0
        ' With AutoCaseParts off nothing changes. With AutoCasePartsFull off only the first
        ' character is raised to upper case, that is, when the box is empty or its whole text is
        ' selected. With both on, every character typed after a space is raised as well.
        If xCS.AutoCaseParts = False Then
        ElseIf xCS.AutoCasePartsFull = False Then
            If Len(txtPartName.Text) = 0 Or txtPartName.SelectionLength = Len(txtPartName.Text) Then
                e.KeyChar = UCase(e.KeyChar)
            End If
        Else
            If Len(txtPartName.Text) = 0 Or txtPartName.SelectionLength = Len(txtPartName.Text) Then
                e.KeyChar = UCase(e.KeyChar)
            End If
            If Len(txtPartName.Text) > 0 Then
                ' Mid is 1-based and SelectionStart is 0-based, so this reads the character just
                ' before the caret; at the very start SelectionStart is 0, Mid raises an error and
                ' L0 leaves the key unchanged.
                If Mid(txtPartName.Text, txtPartName.SelectionStart, 1) = " " Then e.KeyChar = UCase(e.KeyChar)
            End If
        End If
L0:
    End Sub
    ''' <summary>
    ''' Same rule as starting mileage: non-numeric text is cleared, "0" is kept, other numbers get
    ''' whole-mile thousands formatting.
    ''' </summary>
    Private Sub txtDuration_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDuration.LostFocus
        With txtDuration
            If IsNumeric(.Text) = False Then
                .Clear()
            Else
                If .Text <> "0" Then
                    .Text = Format(CSng(.Text), "###,##0")
                End If
            End If
        End With
    End Sub
    Private Sub txtDuration_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDuration.TextChanged
        On Error GoTo textBoxError
        ' Miles remaining are duration minus miles on the part, shown only for a duration above 0.
        ' A duration of 5,000 with 7,500 miles on the part gives -2,500, shown as "2,500" under a
        ' red "Miles Over" label. Exactly 0 keeps "Miles Remaining" in red, and a positive result
        ' shows it in black.
        If CSng(txtDuration.Text) > 0 Then
            txtMilesRemaining.Text = Format(CSng(txtDuration.Text) - CSng(txtMilesOnPart.Text), "###,##0")
            If CSng(txtMilesRemaining.Text) < 0 Then
                txtMilesRemaining.Text = Format(-CSng(txtMilesRemaining.Text), "###,##0")
                lblMilesRemaining.Text = "Miles Over"
                lblMilesRemaining.ForeColor = Color.Red
            ElseIf CSng(txtMilesRemaining.Text) = 0 Then
                lblMilesRemaining.Text = "Miles Remaining"
                lblMilesRemaining.ForeColor = Color.Red
            Else
                lblMilesRemaining.Text = "Miles Remaining"
                lblMilesRemaining.ForeColor = Color.Black
            End If
            Exit Sub
        End If
' A duration of 0 or less, or text unreadable in either box, lands here and resets the box and
' label.
textBoxError:
        txtMilesRemaining.Clear()
        lblMilesRemaining.Text = "Miles Remaining"
        lblMilesRemaining.ForeColor = Color.Black
    End Sub

    Private Sub txtMilesOnPart_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMilesOnPart.TextChanged
        ' Miles on the part feed the same calculation, so a change to starting mileage flows on to
        ' miles remaining.
        txtDuration_TextChanged(txtMilesOnPart, Nothing)
    End Sub

    Private Sub txtWarn_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtWarn.LostFocus
        ' Non-numeric text, "0" and "00" are blanked so PartValid asks for a value, while other
        ' numbers are only trimmed.
        If IsNumeric(txtWarn.Text) = False Or txtWarn.Text = "0" Or txtWarn.Text = "00" Then
            txtWarn.Text = ""
        Else
            txtWarn.Text = Trim(txtWarn.Text)
        End If
    End Sub
    Private Sub txtWarranty_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtWarranty.SelectedIndexChanged
        ' A new warranty choice reruns the summary with the existing purchase date.
        txtDatePurchased_TextChanged(Me, Nothing)
    End Sub
    Private Sub cbHasWarranty_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbHasWarranty.CheckedChanged
        ' Checking enables the warranty controls and moves focus to the warranty choice.
        ' Unchecking disables them, resets the choice to "None" and empties the date and
        ' summaries, so a part saved without a warranty stores "None".
        If cbHasWarranty.Checked = True Then
            txtDatePurchased.Enabled = True
            txtWarranty.Enabled = True
            txtWarrantyRemaining.Enabled = True
            txtExpireDate.Enabled = True
            lblExpireDate.Enabled = True
            lblDatePurchased.Enabled = True
            lblWarranty.Enabled = True
            lblWarrantyRemaining.Enabled = True
            txtWarranty.Focus()
        Else
            txtDatePurchased.Enabled = False
            txtWarranty.Enabled = False
            txtWarranty.Text = ""
            txtWarrantyRemaining.Enabled = False
            txtExpireDate.Enabled = False
            txtDatePurchased.Text = ""
            txtWarranty.Text = "None"
            txtWarrantyRemaining.Text = ""
            txtExpireDate.Text = ""
            lblExpireDate.Enabled = False
            lblDatePurchased.Enabled = False
            lblWarranty.Enabled = False
            lblWarrantyRemaining.Enabled = False
        End If
    End Sub
    Private Sub cbHasDuration_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbHasDuration.CheckedChanged
        ' Same pattern for the duration controls; unchecking clears duration and miles remaining
        ' but leaves the warning text as typed.
        If cbHasDuration.Checked = True Then
            txtDuration.Enabled = True
            txtMilesRemaining.Enabled = True
            lblDuration.Enabled = True
            lblMilesRemaining.Enabled = True
            txtWarn.Enabled = True
            lblWarn1.Enabled = True
            lblWarn2.Enabled = True
            txtDuration.Focus()
        Else
            txtDuration.Enabled = False
            txtMilesRemaining.Enabled = False
            txtDuration.Text = ""
            txtMilesRemaining.Text = ""
            lblDuration.Enabled = False
            lblMilesRemaining.Enabled = False
            txtWarn.Enabled = False
            lblWarn1.Enabled = False
            lblWarn2.Enabled = False
        End If
    End Sub
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Ends a validation tooltip by turning it off and stopping the timer, so each message
        ' shows for one timer interval.
        ToolTip1.Active = False
        Timer1.Enabled = False
    End Sub
    ''' <summary>
    ''' Only the box focused when the timer fires is selected, and the timer stops itself so it runs
    ''' once per focus change.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        If txtPartName.Focused = True Then
            txtPartName.SelectAll()
        ElseIf txtPartType.Focused = True Then
            txtPartType.SelectAll()
        ElseIf txtDateInstalled.Focused = True Then
            txtDateInstalled.SelectAll()
        ElseIf txtDescription.Focused = True Then
            txtDescription.SelectAll()
        ElseIf txtManufacturer.Focused = True Then
            txtManufacturer.SelectAll()
        ElseIf txtPartNumber.Focused = True Then
            txtPartNumber.SelectAll()
        ElseIf txtVendors.Focused = True Then
            txtVendors.SelectAll()
        ElseIf txtPrice.Focused = True Then
            txtPrice.SelectAll()
        ElseIf txtNotes.Focused = True Then
            txtNotes.SelectAll()
        ElseIf txtStartingMileage.Focused = True Then
            txtStartingMileage.SelectAll()
        ElseIf txtVehicleMileage.Focused = True Then
            txtVehicleMileage.SelectAll()
        ElseIf txtMilesOnPart.Focused = True Then
            txtMilesOnPart.SelectAll()
        ElseIf txtDatePurchased.Focused = True Then
            txtDatePurchased.SelectAll()
        ElseIf txtDuration.Focused = True Then
            txtDuration.SelectAll()
        ElseIf txtWarrantyRemaining.Focused = True Then
            txtWarrantyRemaining.SelectAll()
        ElseIf txtExpireDate.Focused = True Then
            txtExpireDate.SelectAll()
        ElseIf txtMilesRemaining.Focused = True Then
            txtMilesRemaining.SelectAll()
        ElseIf txtOther.Focused = True Then
            txtOther.SelectAll()
        ElseIf txtValue.Focused = True Then
            txtValue.SelectAll()
        ElseIf txtAge.Focused = True Then
            txtAge.SelectAll()
        ElseIf txtWarn.Focused = True Then
            txtWarn.SelectAll()
        End If
        Timer2.Enabled = False
    End Sub
    Private Sub ToolTip1_Popup(ByVal sender As Object, ByVal e As System.Windows.Forms.PopupEventArgs) Handles ToolTip1.Popup
        ' Turning the timer off and on restarts its interval, so a tooltip shown while another is
        ' still up gets the full display time.
        Timer1.Enabled = False
        Timer1.Enabled = True
    End Sub

    Private Sub txtWarn_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtWarn.TextChanged
        ' A lone "0" is blanked as soon as it is typed, matching the rule in txtWarn_LostFocus.
        If txtWarn.Text = "0" Then txtWarn.Text = ""
    End Sub

    Private Sub txtPrice_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPrice.TextChanged

    End Sub
End Class
