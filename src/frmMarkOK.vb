''' <summary>
''' Shows a broken part's stored details, read only from xBP with vehicle mileage from xCV, and lets
''' the user put that part back on the vehicle. Load fills the three pick lists from the DB tables
''' and then copies the part into the controls. Restore checks the form with InfoValid, copies the
''' controls into a new Parts row and deletes the matching BrokenParts row. That row is found
''' through the item selected in frmPartsBroken, so that list must still have a selection. Two
''' timers close the tooltip and select the text of a box after it gets focus.
''' </summary>
Public Class frmMarkOK

    Private Sub frmMarkOK_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        '
        '  Show or hide the part times
        '
        Me.Label6.Visible = xCS.ShowPartTimes
        Me.Label16.Visible = xCS.ShowPartTimes
        Me.lblCreated.Visible = xCS.ShowPartTimes
        Me.lblModified.Visible = xCS.ShowPartTimes

        '
        '  Clear Form
        '
        Call ClearForm()
        '
        '  Clear combo boxes
        '
        txtPartType.Items.Clear()
        txtManufacturer.Items.Clear()
        txtVendors.Items.Clear()
        '
        '  Add currently existing categories from database
        '
        Dim xTable As DataTable
        xTable = DB.Tables("PartCategories")
        '
        'Display the data in the data table.  
        '
        Dim xRow As DataRow

        ' Categories are added as they come, so a repeated category would be listed twice.
        For Each xRow In xTable.Rows
            txtPartType.Items.Add(xRow("Category"))
        Next xRow
        '
        '  Add currently existing manufacturers from database
        '
        xTable = DB.Tables("Manufacturers")
        '
        'Display the data in the data table.  
        '
        Dim xRow2 As DataRow

        For Each xRow2 In xTable.Rows
            txtManufacturer.Items.Add(xRow2("Manufacturer"))
        Next xRow2
        '
        '  Add currently existing vendors from database
        '
        xTable = DB.Tables("Vendors")
        '
        'Display the data in the data table.  
        '
        Dim xRow3 As DataRow

        ' A vendor name can appear in several rows, so each name is added only the first time it
        ' is seen.
        For Each xRow3 In xTable.Rows
            If txtVendors.Items.Contains(xRow3("Vendor")) Then
            Else
                txtVendors.Items.Add(xRow3("Vendor"))
            End If
        Next xRow3
        '
        '  Add part data
        '
        cbHasWarranty.Checked = xBP.HasWarranty
        cbHasDuration.Checked = xBP.HasDuration
        txtPartName.Text = xBP.Name
        txtPartType.Text = xBP.Category
        txtDateInstalled.Text = xBP.DateInstalled
        txtDescription.Text = xBP.Description
        txtManufacturer.Text = xBP.Manufacturer
        txtPartNumber.Text = xBP.PartNumber
        txtVendors.Text = xBP.Vendor
        txtPrice.Text = FormatCurrency(xBP.Price, 2)
        txtValue.Text = FormatCurrency(xBP.Value, 2)
        txtCondition.Text = xBP.Condition
        If cbHasWarranty.Checked = True Then
            ' The warranty must be set before the purchase date, because setting the date fires
            ' txtDatePurchased_TextChanged, which reads txtWarranty to work out the time
            ' remaining.
            txtWarranty.Text = xBP.Warranty
            txtDatePurchased.Text = xBP.DatePurchased
        End If
        txtNotes.Text = xBP.Notes
        txtOther.Text = xBP.Other
        txtStartingMileage.Text = Format(xBP.StartingMileage, "###,##0")
        ' Miles on the part is the vehicle's current mileage less the mileage when the part went
        ' in, e.g. 52300 - 40000 shows as "12,300".
        txtMilesOnPart.Text = Format(xCV.CurrentMileage - xBP.StartingMileage, "###,##0")
        If cbHasDuration.Checked = True Then
            txtDuration.Text = Format(xBP.Duration, "###,##0")
            txtWarn.Text = xBP.Warning
        End If
        ' InfoValid asks a part with a duration for its warning, so the user must be able to give it.
        txtWarn.Enabled = cbHasDuration.Checked
        ' The age is worked out from the install date text just written, not from xBP directly.
        txtAge.Text = PartAge(CDate(txtDateInstalled.Text), Nothing)
        lblCreated.Text = xBP.Created
        lblModified.Text = xBP.Modified

    End Sub

    Private Sub frmMarkOK_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        txtNotes.Focus()
    End Sub

    ''' <summary>
    ''' The result starts out False and only becomes True at the end, so every Exit Function above
    ''' it reports the form as invalid. The warning is only checked when the part has a duration.
    ''' </summary>
    Private Function InfoValid() As Boolean
        Dim xValid As Boolean = False

        If cbHasDuration.Checked = True Then
            ' An empty or non-numeric warning is cleared before the tip is shown, so the user
            ' starts again.
            If txtWarn.Text = "" Then
                txtWarn.Focus()
                txtWarn.Text = ""
                ToolTip1.Active = True
                ToolTip1.Show("Warning must be between 1 and 99", txtWarn)
                Exit Function
            ElseIf Not IsNumeric(txtWarn.Text) Then
                txtWarn.Focus()
                txtWarn.Text = ""
                ToolTip1.Active = True
                ToolTip1.Show("Warning must be between 1 and 99", txtWarn)
                Exit Function
            ElseIf CSng(txtWarn.Text) < 1 Or CSng(txtWarn.Text) > 99 Or txtWarn.Text = "" Or Not IsNumeric(txtWarn.Text) Then
                txtWarn.Focus()
                ToolTip1.Active = True
                ToolTip1.Show("Warning must be between 1 and 99", txtWarn)
                Exit Function
            End If
        End If

        xValid = True
        InfoValid = xValid

    End Function

    ''' <summary>
    ''' Setting txtDatePurchased to empty fires its TextChanged handler, where CDate fails and the
    ''' warranty fields are blanked.
    ''' </summary>
    Private Sub ClearForm()
        txtPartName.Text = ""
        txtPartType.Text = ""
        txtDateInstalled.Text = ""
        txtDatePurchased.Text = ""
        txtWarrantyRemaining.Text = ""
        txtExpireDate.Text = ""
        txtDuration.Text = ""
        txtDescription.Text = ""
        txtManufacturer.Text = ""
        txtPartNumber.Text = ""
        txtVendors.Text = ""
        txtPrice.Text = ""
        txtValue.Text = ""
        txtCondition.Text = ""
        txtWarranty.Text = ""
        txtNotes.Text = ""
        txtOther.Text = ""
        txtStartingMileage.Text = ""
        txtVehicleMileage.Text = ""
        txtMilesOnPart.Text = ""
        txtAge.Text = ""
        txtWarn.Text = ""
        cbHasWarranty.Checked = False
        cbHasDuration.Checked = False
        lblCreated.Text = ""
        lblModified.Text = ""
    End Sub

    Private Sub cmdRestore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRestore.Click
        Me.Cursor = Cursors.WaitCursor

        ' Nothing is written unless the form is valid and the user confirms the restore.
        If InfoValid() = True Then
            If Ask_RestorePart() = True Then
                Dim xPartsRow As DataRow = DB.Tables("Parts").NewRow()

                xPartsRow.Item("Vehicle") = xCV.ID
                xPartsRow.Item("PartName") = txtPartName.Text
                xPartsRow.Item("PartType") = txtPartType.Text
                xPartsRow.Item("Description") = txtDescription.Text
                xPartsRow.Item("Manufacturer") = txtManufacturer.Text
                xPartsRow.Item("PartNumber") = txtPartNumber.Text
                xPartsRow.Item("Vendor") = txtVendors.Text
                xPartsRow.Item("Price") = CSng(txtPrice.Text)
                xPartsRow.Item("Value") = CSng(txtValue.Text)
                xPartsRow.Item("Condition") = txtCondition.Text
                xPartsRow.Item("HasWarranty") = cbHasWarranty.Checked
                ' Warranty and duration columns are only filled when their boxes are checked;
                ' otherwise the new row keeps the table's defaults.
                If cbHasWarranty.Checked = True Then
                    xPartsRow.Item("DatePurchased") = txtDatePurchased.Text
                    xPartsRow.Item("Warranty") = txtWarranty.Text
                End If
                xPartsRow.Item("StartingMileage") = CSng(txtStartingMileage.Text)
                xPartsRow.Item("DateInstalled") = txtDateInstalled.Text
                xPartsRow.Item("HasDuration") = cbHasDuration.Checked
                If cbHasDuration.Checked = True Then
                    xPartsRow.Item("Duration") = CSng(txtDuration.Text)
                    ' The warning is stored only if it reads as a number.
                    If IsNumeric(txtWarn.Text) Then _
                        xPartsRow.Item("Warning") = CSng(txtWarn.Text)
                End If
                xPartsRow.Item("Notes") = txtNotes.Text
                xPartsRow.Item("Other") = txtOther.Text
                ' The new row keeps the broken part's creation stamp; only the modified stamp is
                ' set to now.
                xPartsRow.Item("Created") = xBP.Created
                xPartsRow.Item("Modified") = (FormatDateTime(Date.Today, DateFormat.LongDate) & "   " & DateTime.Now.ToShortTimeString)
                DB.Tables("Parts").Rows.Add(xPartsRow)
                DB.Tables("Parts").AcceptChanges()

                ' The list item's Tag holds the key that Rows.Find uses to locate the broken
                ' part's row.
                DB.Tables("BrokenParts").Rows.Find(frmPartsBroken.lstPartList.SelectedItems(0).Tag).Delete()
                DB.Tables("BrokenParts").AcceptChanges()
                ' The form is hidden before the list item is removed and the lists and counts are
                ' rebuilt, and it closes only after the optional save.
                Me.Hide()
                frmPartsBroken.lstPartList.SelectedItems(0).Remove()
                Load_VehicleParts()
                Count_BrokenParts()
                List_OverView()
                xActivity.DataChanged = True
                If xCS.SaveChangesRealtime = True Then Main.SaveDatabase()
                Me.Close()
            End If
        End If

        ' The cursor is reset whether or not the restore went ahead.
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Timer1 limits how long the validation tip stays up. It runs once and then turns itself off.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ToolTip1.Active = False
        Timer1.Enabled = False
    End Sub

    ''' <summary>
    ''' Text is selected on the tick rather than in GotFocus, so the select-all happens after the
    ''' focus change is finished. Only the box that currently has focus is selected.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        If txtWarn.Focused = True Then
            txtWarn.SelectAll()
        ElseIf txtNotes.Focused = True Then
            txtNotes.SelectAll()
        ElseIf txtOther.Focused = True Then
            txtOther.SelectAll()
        End If
        Timer2.Enabled = False
    End Sub

    Private Sub ToolTip1_Popup(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PopupEventArgs) Handles ToolTip1.Popup
        ' Turning the timer off and on again restarts its count, so each new tip gets the full
        ' interval.
        Timer1.Enabled = False
        Timer1.Enabled = True
    End Sub

    Private Sub txtAll_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtWarn.GotFocus, txtNotes.GotFocus, txtOther.GotFocus
        Timer2.Enabled = True
    End Sub

    Private Sub txtDatePurchased_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDatePurchased.TextChanged
        ' Any error, such as purchase date text that is not a date, goes to L0 and blanks both
        ' result fields.
        On Error GoTo L0
        Select Case txtWarranty.Text
            ' "None" and "Lifetime" are handled by name; any other warranty text is passed to
            ' WarrantyLeft with the purchase date.
            Case "None"
                txtWarrantyRemaining.Text = ""
                txtExpireDate.Text = ""
                Exit Sub
            Case "Lifetime"
                txtWarrantyRemaining.Text = "Forever"
                txtExpireDate.Text = "Never"
                Exit Sub
            Case Else
                txtWarrantyRemaining.Text = WarrantyLeft(CDate(txtDatePurchased.Text), txtWarranty.Text)
        End Select
        Exit Sub

L0:
        txtWarrantyRemaining.Text = ""
        txtExpireDate.Text = ""
    End Sub

    Private Sub txtWarn_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtWarn.TextChanged
        ' A lone "0" is blanked straight away, so InfoValid sees it as an empty warning.
        If txtWarn.Text = "0" Then
            txtWarn.Text = ""
        End If
    End Sub

End Class
