''' <summary>
''' Shows one row of the Parts table, found by xCP.ID, and on confirmation moves it into the
''' BrokenParts table. Load clears every box and then fills them from the row, taking the ending
''' mileage from xCV.CurrentMileage and the broken date from today. The TextChanged and LostFocus
''' handlers keep the derived boxes (miles on part, age, miles remaining, warranty remaining) in
''' step as the user edits. cmdBroken_Click runs InfoValid, asks for confirmation, builds the
''' BrokenParts row from the boxes, deletes the Parts row and refreshes the main window. Timer1
''' hides validation tooltips after an interval, and Timer2 selects the focused box's text once.
''' </summary>
Public Class frmMarkBroken

    Private Sub frmMarkBroken_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Clearing first resets both check boxes to False, so setting either to True below always
        ' raises its CheckedChanged handler and enables the dependent boxes.
        ClearForm()

        ' From here any line that fails, for example one that assigns a DBNull to Text, is skipped
        ' and loading goes on, so the user sees a partly filled form rather than an error.
        On Error Resume Next

        ' Rows.Find needs Parts to have a primary key; if no row matches, partRow is Nothing and
        ' every read below fails and is skipped.
        Dim partRow As DataRow = DB.Tables("Parts").Rows.Find(xCP.ID)

        cbHasWarranty.Checked = partRow("HasWarranty")
        cbHasDuration.Checked = partRow("HasDuration")

        txtPartName.Text = partRow("PartName")
        txtCategory.Text = partRow("PartType")
        txtDateInstalled.Text = partRow("DateInstalled")
        ' This is done after DateInstalled because the new text raises txtDateBroken_TextChanged,
        ' which compares the two dates to fill txtAge.
        txtDateBroken.Text = Date.Today

        If IsDBNull(partRow("Description")) = False Then
            txtDescription.Text = partRow("Description")
        End If

        If IsDBNull(partRow("Manufacturer")) = False Then
            txtManufacturer.Text = partRow("Manufacturer")
        End If

        If IsDBNull(partRow("PartNumber")) = False Then
            txtPartNumber.Text = partRow("PartNumber")
        End If

        If IsDBNull(partRow("Vendor")) = False Then
            txtVendors.Text = partRow("Vendor")
        End If

        txtPrice.Text = FormatCurrency(partRow("Price"))
        txtValue.Text = FormatCurrency(partRow("Value"))

        ' A stored "None" is treated as no condition, so the box stays empty.
        If partRow("Condition") <> "None" Then
            txtCondition.Text = partRow("Condition")
        End If

        If cbHasWarranty.Checked = True Then
            ' Warranty must be set before DatePurchased, because the purchase date's TextChanged
            ' handler reads txtWarranty to work out the warranty remaining.
            txtWarranty.Text = partRow("Warranty")
            txtDatePurchased.Text = partRow("DatePurchased")
        End If

        If IsDBNull(partRow("Notes")) = False Then
            txtNotes.Text = partRow("Notes")
        End If

        If IsDBNull(partRow("Other")) = False Then
            txtOther.Text = partRow("Other")
        End If

        ' The "###,##0" format adds group separators, for example 12345 becomes "12,345"; CSng
        ' parses this back on the next lines.
        txtStartingMileage.Text = Format(partRow("StartingMileage"), "###,##0")

        txtEndingMileage.Text = Format(xCV.CurrentMileage, "###,##0")

        ' Setting txtEndingMileage already raised its TextChanged handler, which does the same
        ' subtraction, for example 50,000 - 12,345 = 37,655.
        txtMilesOnPart.Text = Format(CSng(txtEndingMileage.Text) - CSng(txtStartingMileage.Text), "###,##0")

        If cbHasDuration.Checked = True Then
            ' This has to follow the miles on part, because txtDuration_TextChanged subtracts
            ' txtMilesOnPart from the duration.
            txtDuration.Text = Format(partRow("Duration"), "###,##0")
        End If

        txtAge.Text = xFunction.PartAge(txtDateInstalled.Text, txtDateBroken.Text)

        lblCreated.Text = xCP.Created
        lblModified.Text = xCP.Modified

    End Sub

    Private Sub frmMarkBroken_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        txtDateBroken.Focus()
    End Sub

    ''' <summary>
    ''' Runs the checks in order and stops at the first failure, putting focus on the offending box
    ''' and showing a tooltip; Exit Function leaves the Boolean return value at its default of
    ''' False.
    ''' </summary>
    Private Function InfoValid() As Boolean

        Dim valid As Boolean = False

        If CSng(txtEndingMileage.Text) < CSng(txtStartingMileage.Text) Then
            txtEndingMileage.Focus()

            ' Timer1_Tick leaves the tooltip inactive, so it is switched back on before each Show;
            ' Show raises Popup, which restarts Timer1.
            ToolTip1.Active = True
            ToolTip1.Show("Ending Mileage cannot be less than Starting Mileage", txtEndingMileage)

            Exit Function

        ElseIf CSng(txtEndingMileage.Text) > xCV.CurrentMileage Then
            txtEndingMileage.Focus()
            ToolTip1.Active = True
            ToolTip1.Show("Ending Mileage cannot exceed " & Format(xCV.CurrentMileage, "###,##0"), txtEndingMileage)

            Exit Function

        ElseIf CDate(txtDateBroken.Text) < CDate(txtDateInstalled.Text) Then
            txtDateBroken.Focus()
            ToolTip1.Active = True
            ToolTip1.Show("Date Broken cannot be less than Date Installed", txtDateBroken)

            Exit Function

        ElseIf CDate(txtDateBroken.Text) > Date.Today Then
            txtDateBroken.Focus()
            ToolTip1.Active = True
            ToolTip1.Show("Date Broken cannot exceed the current date (" & Date.Today & ")", txtDateBroken)

            Exit Function

        End If

        valid = True

        Return valid

    End Function

    Private Sub ClearForm()
        txtPartName.Text = ""
        txtCategory.Text = ""
        txtDateInstalled.Text = ""
        txtDateBroken.Text = ""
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
        txtEndingMileage.Text = ""
        txtMilesOnPart.Text = ""
        txtAge.Text = ""

        cbHasWarranty.Checked = False
        cbHasDuration.Checked = False

        lblCreated.Text = ""
        lblModified.Text = ""
    End Sub

    ''' <summary>
    ''' Only when InfoValid and Ask_BrokenPart both return True is the part moved; otherwise the
    ''' form stays open with nothing changed.
    ''' </summary>
    Private Sub cmdBroken_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBroken.Click

        ' The wait cursor is put back at the end on both the accepted and rejected paths.
        Cursor = Cursors.WaitCursor

        If InfoValid() Then

            If Ask_BrokenPart() Then

                Dim xBP As DataRow = DB.Tables("BrokenParts").NewRow

                xBP("Vehicle") = xCV.ID

                xBP("PartName") = txtPartName.Text
                xBP("PartType") = txtCategory.Text
                xBP("Description") = txtDescription.Text
                xBP("Manufacturer") = txtManufacturer.Text
                xBP("PartNumber") = txtPartNumber.Text
                xBP("Vendor") = txtVendors.Text
                xBP("Price") = CSng(txtPrice.Text)
                xBP("Value") = CSng(txtValue.Text)
                xBP("Condition") = txtCondition.Text
                xBP("HasWarranty") = cbHasWarranty.Checked

                ' The purchase date and warranty are written only for a part with a warranty;
                ' otherwise those columns keep whatever NewRow gave them.
                If cbHasWarranty.Checked = True Then
                    xBP("DatePurchased") = txtDatePurchased.Text
                    xBP("Warranty") = txtWarranty.Text
                End If

                xBP("StartingMileage") = CSng(txtStartingMileage.Text)
                xBP("EndingMileage") = CSng(txtEndingMileage.Text)
                xBP("LifeTime") = CSng(txtMilesOnPart.Text)
                xBP("DateInstalled") = txtDateInstalled.Text
                xBP("DateBroken") = txtDateBroken.Text
                ' Age is stored as whole days, for example installed 1/1 and broken 1/31 gives 30.
                xBP("Age") = DateDiff(DateInterval.Day, CDate(txtDateInstalled.Text), CDate(txtDateBroken.Text))
                xBP("HasDuration") = cbHasDuration.Checked

                If cbHasDuration.Checked = True Then
                    xBP("Duration") = CSng(txtDuration.Text)
                    ' Warning is taken from xCP, not from a box on this form.
                    xBP("Warning") = CSng(xCP.Warning)
                End If

                xBP("Notes") = txtNotes.Text
                xBP("Other") = txtOther.Text

                ' Created is copied so the broken record keeps the part's first creation stamp,
                ' while Modified gets today's long date, three spaces and the short time.
                xBP("Created") = xCP.Created

                xBP("Modified") = FormatDateTime(Date.Today, DateFormat.LongDate) & "   " & Now.ToShortTimeString()

                DB.Tables("BrokenParts").Rows.Add(xBP)
                ' AcceptChanges marks the new row as Unchanged, so the table keeps no record of it
                ' as an added row.
                DB.Tables("BrokenParts").AcceptChanges()

                ' Delete followed by AcceptChanges removes the row from Parts at once, rather than
                ' leaving it marked Deleted.
                DB.Tables("Parts").Rows.Find(xCP.ID).Delete()
                DB.Tables("Parts").AcceptChanges()

                Hide()

                ' Removes whichever item is first in the main list's selection; nothing here
                ' checks that it is the item for xCP.
                Main.lstPartList.SelectedItems.Item(0).Remove()

                ' The count goes down by one but never below zero.
                If xCV.NumberOfParts > 0 Then
                    xCV.NumberOfParts -= 1
                Else
                    xCV.NumberOfParts = 0
                End If

                Load_VehicleBrokenParts()
                Count_BrokenParts()
                List_OverView()

                ' DataChanged marks unsaved changes; the database is saved now only when
                ' xCS.SaveChangesRealtime is set.
                xActivity.DataChanged = True

                If xCS.SaveChangesRealtime = True Then
                    Main.SaveDatabase()
                End If

                Me.Close()

            End If

        End If

        Cursor = Cursors.Default

    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' One shot: the tooltip goes inactive, and the timer stops until the next Popup starts it
    ''' again.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        ToolTip1.Active = False
        Timer1.Enabled = False

    End Sub

    ''' <summary>
    ''' Runs once after a text box gets focus or a mouse press; deferring SelectAll until then keeps
    ''' the click from placing the caret after the text has been selected. It selects the text of
    ''' the focused box, if any, and then stops itself.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick

        If txtPartName.Focused Then
            txtPartName.SelectAll()
        ElseIf txtCategory.Focused Then
            txtCategory.SelectAll()
        ElseIf txtDateInstalled.Focused Then
            txtDateInstalled.SelectAll()
        ElseIf txtDateBroken.Focused Then
            txtDateBroken.SelectAll()
        ElseIf txtAge.Focused Then
            txtAge.SelectAll()
        ElseIf txtDescription.Focused Then
            txtDescription.SelectAll()
        ElseIf txtManufacturer.Focused Then
            txtManufacturer.SelectAll()
        ElseIf txtPartNumber.Focused Then
            txtPartNumber.SelectAll()
        ElseIf txtVendors.Focused Then
            txtVendors.SelectAll()
        ElseIf txtPrice.Focused Then
            txtPrice.SelectAll()
        ElseIf txtCondition.Focused Then
            txtCondition.SelectAll()
        ElseIf txtWarranty.Focused Then
            txtWarranty.SelectAll()
        ElseIf txtNotes.Focused Then
            txtNotes.SelectAll()
        ElseIf txtStartingMileage.Focused Then
            txtStartingMileage.SelectAll()
        ElseIf txtEndingMileage.Focused Then
            txtEndingMileage.SelectAll()
        ElseIf txtMilesOnPart.Focused Then
            txtMilesOnPart.SelectAll()
        ElseIf txtValue.Focused Then
            txtValue.SelectAll()
        ElseIf txtDatePurchased.Focused Then
            txtDatePurchased.SelectAll()
        ElseIf txtWarrantyRemaining.Focused Then
            txtWarrantyRemaining.SelectAll()
        ElseIf txtExpireDate.Focused Then
            txtExpireDate.SelectAll()
        ElseIf txtDuration.Focused Then
            txtDuration.SelectAll()
        ElseIf txtMilesRemaining.Focused Then
            txtMilesRemaining.SelectAll()
        ElseIf txtOther.Focused Then
            txtOther.SelectAll()
        End If

        Timer2.Enabled = False

    End Sub

    ''' <summary>
    ''' Turning the timer off and on restarts its interval, so each tooltip gets the full time
    ''' before Timer1_Tick hides it.
    ''' </summary>
    Private Sub ToolTip1_Popup(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PopupEventArgs) Handles ToolTip1.Popup

        Timer1.Enabled = False
        Timer1.Enabled = True

    End Sub

    ''' <summary>
    ''' txtEndingMileage and txtDateBroken have their own GotFocus handlers that do the same thing.
    ''' </summary>
    Private Sub txtAllTextbox_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtWarranty.GotFocus, txtCondition.GotFocus, txtVendors.GotFocus, txtManufacturer.GotFocus, txtCategory.GotFocus, txtExpireDate.GotFocus, txtPrice.GotFocus, txtWarrantyRemaining.GotFocus, txtPartName.GotFocus, txtPartNumber.GotFocus, txtValue.GotFocus, txtDatePurchased.GotFocus, txtDescription.GotFocus, txtDuration.GotFocus, txtStartingMileage.GotFocus, txtMilesRemaining.GotFocus, txtMilesOnPart.GotFocus, txtDateInstalled.GotFocus, txtAge.GotFocus
        Timer2.Enabled = True
    End Sub

    Private Sub txtAllTextbox_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtWarranty.MouseDown, txtCondition.MouseDown, txtVendors.MouseDown, txtManufacturer.MouseDown, txtCategory.MouseDown, txtExpireDate.MouseDown, txtPrice.MouseDown, txtWarrantyRemaining.MouseDown, txtPartName.MouseDown, txtPartNumber.MouseDown, txtValue.MouseDown, txtDatePurchased.MouseDown, txtDescription.MouseDown, txtDuration.MouseDown, txtStartingMileage.MouseDown, txtMilesRemaining.MouseDown, txtMilesOnPart.MouseDown, txtDateInstalled.MouseDown, txtAge.MouseDown
        Timer2.Enabled = True
    End Sub

    Private Sub txtEndingMileage_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtEndingMileage.GotFocus
        Timer2.Enabled = True
    End Sub

    ''' <summary>
    ''' Miles on part is shown only when both mileages parse and ending is not below starting; for
    ''' example "12,000" against a start of "12,345" clears it, and so does text that cannot be
    ''' parsed, which jumps to L0.
    ''' </summary>
    Private Sub txtEndingMileage_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtEndingMileage.TextChanged

        On Error GoTo L0
        If CSng(txtEndingMileage.Text) >= CSng(txtStartingMileage.Text) Then
            txtMilesOnPart.Text = Format(CSng(txtEndingMileage.Text) - CSng(txtStartingMileage.Text), "###,##0")
        Else
L0:
            txtMilesOnPart.Text = ""
        End If

    End Sub

    ''' <summary>
    ''' Reformats the mileage with separators, for example "50000" becomes "50,000"; text that
    ''' cannot be parsed is replaced with xCV.CurrentMileage.
    ''' </summary>
    Private Sub txtEndingMileage_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtEndingMileage.LostFocus

        On Error GoTo L0
        txtEndingMileage.Text = Format(CSng(txtEndingMileage.Text), "###,##0")
        Exit Sub

L0:
        txtEndingMileage.Text = Format(xCV.CurrentMileage, "###,##0")

    End Sub

    Private Sub txtDateBroken_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDateBroken.GotFocus
        Timer2.Enabled = True
    End Sub

    ''' <summary>
    ''' Normalizes any date text CDate accepts to the short date form; text that does not parse
    ''' becomes today.
    ''' </summary>
    Private Sub txtDateBroken_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDateBroken.LostFocus

        On Error GoTo L0
        txtDateBroken.Text = CDate(txtDateBroken.Text)
        Exit Sub

L0:
        txtDateBroken.Text = Date.Today

    End Sub

    ''' <summary>
    ''' Age is shown only when the broken date lies between the installed date and today inclusive;
    ''' a later date, an earlier date or text that does not parse leaves it empty.
    ''' </summary>
    Private Sub txtDateBroken_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDateBroken.TextChanged

        On Error GoTo L0
        If CDate(txtDateBroken.Text) >= CDate(txtDateInstalled.Text) And CDate(txtDateBroken.Text) <= Date.Today Then
            txtAge.Text = xFunction.PartAge(txtDateInstalled.Text, txtDateBroken.Text)
        Else
            txtAge.Text = ""
        End If

        Exit Sub

L0:
        txtAge.Text = ""

    End Sub

    ''' <summary>
    ''' A purchase date that does not parse is cleared rather than kept.
    ''' </summary>
    Private Sub txtDatePurchased_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDatePurchased.LostFocus

        On Error GoTo L0
        txtDatePurchased.Text = CDate(txtDatePurchased.Text)
        Exit Sub

L0:
        txtDatePurchased.Text = ""

    End Sub

    Private Sub txtDatePurchased_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDatePurchased.TextChanged

        On Error GoTo L0

        ' "None" and "Lifetime" are handled here; any other warranty text is passed with the
        ' purchase date to xFunction.WarrantyLeft, and any error clears both boxes.
        Select Case txtWarranty.Text
            Case "None"
                txtWarrantyRemaining.Text = ""
                txtExpireDate.Text = ""
            Case "Lifetime"
                txtWarrantyRemaining.Text = "Forever"
                txtExpireDate.Text = "Never"
            Case Else
                txtWarrantyRemaining.Text = xFunction.WarrantyLeft(txtDatePurchased.Text, txtWarranty.Text)
        End Select

        Exit Sub

L0:
        txtWarrantyRemaining.Text = ""
        txtExpireDate.Text = ""
    End Sub

    ''' <summary>
    ''' For example, a duration of 60,000 with 37,655 miles on the part shows 22,345 in black. A
    ''' duration of 30,000 gives -7,655, which is shown as 7,655 under "Miles Over" in red, and
    ''' exactly zero shows in red under "Miles Remaining". A duration of zero or less, or text that
    ''' cannot be parsed, clears the box.
    ''' </summary>
    Private Sub txtDuration_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDuration.TextChanged

        On Error GoTo L0
        If CSng(txtDuration.Text) > 0 Then

            txtMilesRemaining.Text = Format(CSng(txtDuration.Text) - CSng(txtMilesOnPart.Text), "###,##0")

            ' The formatted result is parsed back with CSng, so the separators added by "###,##0"
            ' must be ones CSng accepts.
            If CSng(txtMilesRemaining.Text) < 0 Then
                txtMilesRemaining.Text = Format(0 - CSng(txtMilesRemaining.Text), "###,##0")
                lblMilesRemaining.Text = "Miles Over"
                lblMilesRemaining.ForeColor = Color.Red
            ElseIf CSng(txtMilesRemaining.Text) = 0 Then
                lblMilesRemaining.Text = "Miles Remaining"
                lblMilesRemaining.ForeColor = Color.Red
            Else
                lblMilesRemaining.Text = "Miles Remaining"
                lblMilesRemaining.ForeColor = Color.Black
            End If

        Else
L0:
            txtMilesRemaining.Clear()
            lblMilesRemaining.Text = "Miles Remaining"
            lblMilesRemaining.ForeColor = Color.Black
        End If

    End Sub

    ''' <summary>
    ''' Unchecking clears the duration and miles remaining, so nothing stale is left for
    ''' cmdBroken_Click; checking moves focus to the duration box.
    ''' </summary>
    Private Sub cbHasDuration_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbHasDuration.CheckedChanged

        If cbHasDuration.Checked = True Then

            txtDuration.Enabled = True
            txtMilesRemaining.Enabled = True
            lblDuration.Enabled = True
            lblMilesRemaining.Enabled = True

            txtDuration.Focus()

        Else

            txtDuration.Enabled = False
            txtMilesRemaining.Enabled = False

            txtDuration.Text = ""
            txtMilesRemaining.Text = ""

            lblDuration.Enabled = False
            lblMilesRemaining.Enabled = False

        End If

    End Sub

    ''' <summary>
    ''' Unchecking leaves the warranty as "None" and the purchase date, warranty remaining and
    ''' expiry boxes empty; checking moves focus to the warranty box.
    ''' </summary>
    Private Sub cbHasWarranty_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbHasWarranty.CheckedChanged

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

End Class
