' Adds, edits or copies one broken-part record, choosing the mode from the form's caption, which
' the caller must set to "Add Broken Part", "Edit Broken Part" or "Copy Broken Part" before
' showing it. On load it fills the category, manufacturer and vendor lists, and for Edit or Copy
' it fills the controls from xBP. TextChanged handlers keep the derived boxes in step: age, miles
' on part, miles remaining and warranty remaining. LostFocus handlers tidy what was typed. The
' save button runs PartValid, writes a row to the BrokenParts table, rebuilds and reselects the
' list on frmPartsBroken, flags the data as changed and, if set to, saves at once. Timer1 hides
' tooltips and Timer2 selects a box's text just after it gains focus.
Imports AutoMonitor.xDeclare

Public Class frmNewBrokenPart
#Region "Form and Control Events"
    Private Sub frmNewBrokenPart_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The part-time captions and the Created/Modified labels are shown only when
        ' xCS.ShowPartTimes is set.
        Me.Label14.Visible = xCS.ShowPartTimes
        Me.Label18.Visible = xCS.ShowPartTimes
        Me.lblCreated.Visible = xCS.ShowPartTimes
        Me.lblModified.Visible = xCS.ShowPartTimes

        ' The form is cleared before anything is loaded. This sets Condition to "Broken" and
        ' unchecks both check boxes, and if either was checked its CheckedChanged handler disables
        ' and resets the matching fields.
        ClearForm()
        'Load up part types
        Me.txtPartType.Items.Clear()
        Me.txtManufacturer.Items.Clear()
        Me.txtVendors.Items.Clear()

        ' Each drop-down list is filled from one column of its table. For vendors, the Contains
        ' check adds a repeated name only once.
        Dim tblTypes As DataTable = DB.Tables("PartCategories")
        Dim rwType As DataRow
        For Each rwType In tblTypes.Rows
            Me.txtPartType.Items.Add(rwType("Category"))
        Next
        tblTypes = DB.Tables("Manufacturers")
        For Each rwType In tblTypes.Rows
            Me.txtManufacturer.Items.Add(rwType("Manufacturer"))
        Next
        tblTypes = DB.Tables("Vendors")
        For Each rwType In tblTypes.Rows
            If Me.txtVendors.Items.Contains(rwType("Vendor")) = False Then
                Me.txtVendors.Items.Add(rwType("Vendor"))
            End If
        Next

        ' The caption decides the mode. Any caption other than the three below leaves the form
        ' blank.
        Select Case Me.Text
            Case "Add Broken Part"
                Me.cmdBroken.Text = "Create"
                Me.txtPartName.Focus()
            Case "Edit Broken Part"
                Me.cmdBroken.Text = "Save"
                ' The warranty check box is set before its fields so they are enabled. Warranty is
                ' filled before DatePurchased, so the purchase date's TextChanged handler already
                ' sees the warranty type when it works out the time remaining.
                Me.txtPartName.Text = xBP.Name
                Me.txtDescription.Text = xBP.Description
                Me.txtPartType.Text = xBP.Category
                Me.txtManufacturer.Text = xBP.Manufacturer
                Me.txtVendors.Text = xBP.Vendor
                Me.txtPartNumber.Text = xBP.PartNumber
                ' Price is set before Value because every price change copies into Value. Setting
                ' Value second keeps the stored value rather than the price.
                Me.txtPrice.Text = FormatCurrency(xBP.Price, 2)
                Me.txtValue.Text = FormatCurrency(xBP.Value, 2)
                Me.txtCondition.Text = xBP.Condition
                Me.cbHasWarranty.Checked = xBP.HasWarranty
                If xBP.HasWarranty = True Then
                    Me.txtWarranty.Text = xBP.Warranty
                    Me.txtDatePurchased.Text = xBP.DatePurchased
                End If
                ' Installed is set before Broken. The installed date's handler runs the
                ' broken-date check, which leaves Age blank until the broken date arrives on the
                ' next line and fills it in.
                Me.txtDateInstalled.Text = xBP.DateInstalled
                Me.txtDateBroken.Text = xBP.DateBroken
                ' Starting mileage comes first. Setting the ending mileage then works out miles on
                ' part, and that change runs the duration handler. Duration is set after
                ' HasDuration, so miles remaining uses the miles-on-part value already shown.
                Me.txtStartingMileage.Text = Format(xBP.StartingMileage, "###,##0")
                Me.txtEndingMileage.Text = Format(xBP.EndingMileage, "###,##0")
                Me.cbHasDuration.Checked = xBP.HasDuration
                If xBP.HasDuration = True Then
                    Me.txtDuration.Text = Format(xBP.Duration, "###,##0")
                End If
                Me.txtNotes.Text = xBP.Notes
                Me.txtOther.Text = xBP.Other
                'Statistics
                Me.lblCreated.Text = xBP.Created
                Me.lblModified.Text = xBP.Modified
            ' Copy fills the same fields as Edit, but the button reads Create, and cmdBroken_Click
            ' adds a new row for any caption other than Edit. The Created and Modified labels show
            ' the source part's times only; the new row gets its own Created stamp.
            Case "Copy Broken Part"
                Me.cmdBroken.Text = "Create"
                Me.txtPartName.Text = xBP.Name
                Me.txtDescription.Text = xBP.Description
                Me.txtPartType.Text = xBP.Category
                Me.txtManufacturer.Text = xBP.Manufacturer
                Me.txtVendors.Text = xBP.Vendor
                Me.txtPartNumber.Text = xBP.PartNumber
                Me.txtPrice.Text = FormatCurrency(xBP.Price, 2)
                Me.txtValue.Text = FormatCurrency(xBP.Value, 2)
                Me.txtCondition.Text = xBP.Condition
                Me.cbHasWarranty.Checked = xBP.HasWarranty
                If xBP.HasWarranty = True Then
                    Me.txtWarranty.Text = xBP.Warranty
                    Me.txtDatePurchased.Text = xBP.DatePurchased
                End If
                Me.txtDateInstalled.Text = xBP.DateInstalled
                Me.txtDateBroken.Text = xBP.DateBroken
                Me.txtStartingMileage.Text = Format(xBP.StartingMileage, "###,##0")
                Me.txtEndingMileage.Text = Format(xBP.EndingMileage, "###,##0")
                Me.cbHasDuration.Checked = xBP.HasDuration
                If xBP.HasDuration = True Then
                    Me.txtDuration.Text = Format(xBP.Duration, "###,##0")
                End If
                Me.txtNotes.Text = xBP.Notes
                Me.txtOther.Text = xBP.Other
                'Statistics
                Me.lblCreated.Text = xBP.Created
                Me.lblModified.Text = xBP.Modified
        End Select
    End Sub
    ''' <summary>
    ''' Focus returns to the part-name box every time the form closes, including after Cancel.
    ''' </summary>
    Private Sub frmNewBrokenPart_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Me.txtPartName.Focus()
    End Sub
#End Region
    'Start methods
#Region "Methods"
    ''' <summary>
    ''' Returns False until every check passes. Each failing check focuses its control, shows a
    ''' tooltip there and exits at once, so only the first problem found is reported.
    ''' </summary>
    Private Function PartValid() As Boolean
        PartValid = False
        'Verify the data given meets all the requirements for addition to the part list.
        Call Me.txtDatePurchased_LostFocus(Me, Nothing)
        Call Me.txtStartingMileage_LostFocus(Me, Nothing)
        Call Me.txtDateInstalled_LostFocus(Me, Nothing)
        Call Me.txtDuration_LostFocus(Me, Nothing)
        'Be sure enough is entered
        If Me.txtPartName.Text = "" Then
            Me.txtPartName.Focus()
            ' Timer1 turns the tooltip off after each popup, so it must be switched back on before
            ' Show.
            Me.ToolTip1.Active = True
            Me.ToolTip1.Show("Part Name is required", Me.txtPartName)
            Exit Function
        End If
        ' Empty Price and Value become zero currency and an empty Condition becomes "New", so
        ' these fields never block a save.
        If Me.txtPrice.Text = "" Then Me.txtPrice.Text = FormatCurrency(0, 2)
        If Me.txtValue.Text = "" Then Me.txtValue.Text = FormatCurrency(0, 2)
        If Me.txtCondition.Text = "" Then Me.txtCondition.Text = "New"
        ' With a warranty, the type must be something other than "None" and a purchase date is
        ' needed. Lifetime warranties still need the date; only the message differs.
        If Me.cbHasWarranty.Checked = True Then
            If Me.txtWarranty.Text = "None" Then
                Me.txtWarranty.Focus()
                Me.ToolTip1.Active = True
                Me.ToolTip1.Show("Please select a warranty option", Me.txtWarranty)
                Exit Function
            ElseIf Me.txtDatePurchased.Text = "" Then
                Me.txtDatePurchased.Focus()
                Me.ToolTip1.Active = True
                If Me.txtWarranty.Text = "Lifetime" Then
                    Me.ToolTip1.Show("Date of purchase is still required", Me.txtDatePurchased)
                Else
                    Me.ToolTip1.Show("Date of purchase is required", Me.txtDatePurchased)
                End If
                Exit Function
            End If
        End If
        If Me.txtDateInstalled.Text = "" Then
            Me.txtDateInstalled.Focus()
            Me.ToolTip1.Active = True
            Me.ToolTip1.Show("Date Installed is required", Me.txtDateInstalled)
            Exit Function
        ElseIf Me.txtDateBroken.Text = "" Then
            Me.txtDateBroken.Focus()
            Me.ToolTip1.Active = True
            Me.ToolTip1.Show("Date Broken is required", Me.txtDateBroken)
            Exit Function
        ElseIf CDate(Me.txtDateBroken.Text) < CDate(Me.txtDateInstalled.Text) Then
            Me.txtDateBroken.Focus()
            Me.ToolTip1.Active = True
            Me.ToolTip1.Show("Date Broken cannot be less than Date Installed", Me.txtDateBroken)
            Exit Function
        ElseIf CDate(Me.txtDateBroken.Text) > Date.Today Then
            Me.txtDateBroken.Focus()
            Me.ToolTip1.Active = True
            Me.ToolTip1.Show("Date Broken cannot exceed the current date (" & Date.Today & ")", Me.txtDateBroken)
            Exit Function
        End If
        ' Mileage must satisfy start ≤ vehicle mileage, end ≥ start and end ≤ vehicle mileage,
        ' checked in that order. With vehicle mileage 120,000, start 100,000 and end 125,000, the
        ' first two pass and the third reports "cannot exceed 120,000".
        If Me.txtStartingMileage.Text = "" Then
            Me.txtStartingMileage.Focus()
            Me.ToolTip1.Active = True
            Me.ToolTip1.Show("Starting Mileage is required", Me.txtStartingMileage)
            Exit Function
        ElseIf Me.txtEndingMileage.Text = "" Then
            Me.txtEndingMileage.Focus()
            Me.ToolTip1.Active = True
            Me.ToolTip1.Show("Ending Mileage is required", Me.txtEndingMileage)
            Exit Function
        ElseIf CSng(Me.txtStartingMileage.Text) > xCV.CurrentMileage Then
            Me.txtStartingMileage.Focus()
            Me.ToolTip1.Active = True
            Me.ToolTip1.Show("Starting Mileage cannot exceed vehicle mileage", Me.txtStartingMileage)
            Exit Function
        ElseIf CSng(Me.txtEndingMileage.Text) < CSng(Me.txtStartingMileage.Text) Then
            Me.txtEndingMileage.Focus()
            Me.ToolTip1.Active = True
            Me.ToolTip1.Show("Ending Mileage cannot be less than Starting Mileage", Me.txtEndingMileage)
            Exit Function
        ElseIf CSng(Me.txtEndingMileage.Text) > xCV.CurrentMileage Then
            Me.txtEndingMileage.Focus()
            Me.ToolTip1.Active = True
            Me.ToolTip1.Show("Ending Mileage cannot exceed " & Format(xCV.CurrentMileage, "###,##0"), Me.txtEndingMileage)
            Exit Function
        End If
        ' A duration is needed only while the duration box is ticked.
        If Me.cbHasDuration.Checked = True Then
            If Me.txtDuration.Text = "" Then
                Me.txtDuration.Focus()
                Me.ToolTip1.Active = True
                Me.ToolTip1.Show("Duration period in miles is required", Me.txtDuration)
                Exit Function
            End If
        End If
        PartValid = True
    End Function
    ''' <summary>
    ''' Blanks every entry box and derived box, including the read-only age, miles and warranty
    ''' results. Load, and the Clear button through cmdClear_Click, both call it.
    ''' </summary>
    Private Sub ClearForm()
        Me.txtPartName.Text = ""
        Me.txtPartType.Text = ""

        Me.txtDateInstalled.Text = ""
        Me.txtDateBroken.Text = ""
        Me.txtDatePurchased.Text = ""
        Me.txtWarrantyRemaining.Text = ""
        Me.txtExpireDate.Text = ""
        Me.txtDuration.Text = ""

        Me.txtDescription.Text = ""
        Me.txtManufacturer.Text = ""
        Me.txtPartNumber.Text = ""
        Me.txtVendors.Text = ""
        Me.txtPrice.Text = ""
        Me.txtValue.Text = ""
        Me.txtCondition.Text = ""
        Me.txtWarranty.Text = ""

        Me.txtNotes.Text = ""
        Me.txtOther.Text = ""

        Me.txtStartingMileage.Text = ""
        Me.txtEndingMileage.Text = ""
        Me.txtMilesOnPart.Text = ""
        Me.txtAge.Text = ""

        ' Condition was blanked above and ends as "Broken", the default for a new entry.
        Me.txtCondition.Text = "Broken"
        ' Unchecking fires CheckedChanged only when the box was checked, which then disables and
        ' resets the warranty and duration controls.
        Me.cbHasWarranty.Checked = False
        Me.cbHasDuration.Checked = False

        Me.lblCreated.Text = ""
        Me.lblModified.Text = ""
    End Sub
#End Region
    'Start Buttons
#Region "Buttons"
    ''' <summary>
    ''' Shows the wait cursor, validates, then either updates the edited row or adds a new one. The
    ''' cursor is restored on every exit path.
    ''' </summary>
    Private Sub cmdBroken_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBroken.Click
        Me.Cursor = Cursors.WaitCursor
        Dim i As Integer

        'Check if entries are valid
        If Me.PartValid() = False Then
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        'Notify memory that part array will need updating
        pbResetPartMemory = True
        ' pbResetPartMemory is raised before either branch runs. Only the Edit caption updates a
        ' row; Add and Copy both fall through to the add branch.
        If Me.Text = "Edit Broken Part" Then
            'Get current broken part info
            Dim intID As Integer = xBP.ID
            'Find the part being edited
            Dim rwPart As DataRow = DB.Tables("BrokenParts").Rows.Find(xBP.ID)
            ' Rows.Find looks the row up by primary key using xBP.ID. If no row is found, nothing
            ' is written and the form stays open.
            If IsNothing(rwPart) = True Then
                MsgBox("Part could not be found", MsgBoxStyle.Information, "Edit Broken Part")
                Me.Cursor = Cursors.Default
                Exit Sub
            End If

            'Make the required changes to the database table
            rwPart("PartName") = Trim(Me.txtPartName.Text)
            ' Name and type are trimmed; the other text fields are stored exactly as typed.
            rwPart("PartType") = Trim(Me.txtPartType.Text)
            rwPart("Description") = Me.txtDescription.Text
            rwPart("Manufacturer") = Me.txtManufacturer.Text
            rwPart("PartNumber") = Me.txtPartNumber.Text
            rwPart("Vendor") = Me.txtVendors.Text
            ' CSng parses the currency-formatted text that the price and value boxes hold after
            ' their LostFocus handlers.
            rwPart("Price") = CSng(Me.txtPrice.Text)
            rwPart("Value") = CSng(Me.txtValue.Text)
            rwPart("Condition") = Me.txtCondition.Text
            rwPart("HasWarranty") = Me.cbHasWarranty.Checked
            ' Warranty details are written only while the box is ticked. When it is unticked, only
            ' HasWarranty changes and the row's existing DatePurchased and Warranty values stay as
            ' they were.
            If Me.cbHasWarranty.Checked = True Then
                rwPart("DatePurchased") = Me.txtDatePurchased.Text
                rwPart("Warranty") = Me.txtWarranty.Text
            End If
            rwPart("StartingMileage") = CSng(Me.txtStartingMileage.Text)
            rwPart("EndingMileage") = CSng(Me.txtEndingMileage.Text)
            ' LifeTime takes the miles-on-part figure that the mileage TextChanged handlers worked
            ' out.
            rwPart("LifeTime") = CSng(Me.txtMilesOnPart.Text)
            rwPart("DateInstalled") = Me.txtDateInstalled.Text
            rwPart("DateBroken") = Me.txtDateBroken.Text
            ' Age is the whole number of days between the two dates, for example 1 Mar to 31 Mar
            ' gives 30.
            rwPart("Age") = DateDiff(DateInterval.Day, CDate(Me.txtDateInstalled.Text), CDate(Me.txtDateBroken.Text))
            rwPart("HasDuration") = Me.cbHasDuration.Checked
            If Me.cbHasDuration.Checked = True Then
                rwPart("Duration") = CSng(Me.txtDuration.Text)
            End If
            rwPart("Notes") = Me.txtNotes.Text
            rwPart("Other") = Me.txtOther.Text
            ' The stamp is the long date, three spaces, then the short time.
            rwPart("Modified") = FormatDateTime(Date.Today, DateFormat.LongDate) & "   " & Date.Now.ToShortTimeString

            'Accept database changes
            rwPart.AcceptChanges()

            'Update updated broken part in the list
            Me.Hide()
            ' The row's changes are accepted and the form hidden before the list on frmPartsBroken
            ' is rebuilt. The loop then finds the item whose Tag matches the saved ID, makes it
            ' the only selection and scrolls it into view.
            Load_VehicleBrokenParts()
            For i = 0 To frmPartsBroken.lstPartList.Items.Count - 1
                If frmPartsBroken.lstPartList.Items.Item(i).Tag = intID Then
                    With frmPartsBroken.lstPartList
                        .SelectedItems.Clear()
                        .Items.Item(i).Selected = True
                        .EnsureVisible(i)
                    End With
                    Exit For
                End If
            Next
            ' Calling the list's click handler directly refreshes whatever frmPartsBroken shows
            ' for the selected part.
            frmPartsBroken.lstPartList_Click(Me, Nothing)
            'Declare activity info changed
            xActivity.DataChanged = True
            ' DataChanged is set on every save. The database is written straight away only when
            ' xCS.SaveChangesRealtime is on; otherwise changes stay in memory.
            If xCS.SaveChangesRealtime = True Then
                Main.SaveDatabase()
            End If

            'Close this form
            Me.Close()
            'After closing focus on partlist incase people use the keyboard/scroll to move through the list
            frmPartsBroken.lstPartList.Focus()
            ' The cursor is reset after Close, and Exit Sub keeps the add branch from also
            ' running.
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        'Add broken part
        If Me.Text <> "Edit Broken Part" Then
            'Add part and location to the brokenparts table
            Dim rwPart As DataRow = DB.Tables("BrokenParts").NewRow
            ' The new row is tied to the current vehicle through xCV.ID.
            rwPart("Vehicle") = xCV.ID
            rwPart("PartName") = Trim(Me.txtPartName.Text)
            rwPart("PartType") = Trim(Me.txtPartType.Text)
            rwPart("Description") = Me.txtDescription.Text
            rwPart("Manufacturer") = Me.txtManufacturer.Text
            rwPart("PartNumber") = Me.txtPartNumber.Text
            rwPart("Vendor") = Me.txtVendors.Text
            rwPart("Price") = CSng(Me.txtPrice.Text)
            rwPart("Value") = CSng(Me.txtValue.Text)
            rwPart("Condition") = Me.txtCondition.Text
            rwPart("HasWarranty") = Me.cbHasWarranty.Checked
            If Me.cbHasWarranty.Checked = True Then
                rwPart("DatePurchased") = Me.txtDatePurchased.Text
                rwPart("Warranty") = Me.txtWarranty.Text
            End If
            rwPart("StartingMileage") = CSng(Me.txtStartingMileage.Text)
            rwPart("EndingMileage") = CSng(Me.txtEndingMileage.Text)
            rwPart("LifeTime") = CSng(Me.txtMilesOnPart.Text)
            rwPart("DateInstalled") = Me.txtDateInstalled.Text
            rwPart("DateBroken") = Me.txtDateBroken.Text
            rwPart("Age") = DateDiff(DateInterval.Day, CDate(Me.txtDateInstalled.Text), CDate(Me.txtDateBroken.Text))
            rwPart("HasDuration") = Me.cbHasDuration.Checked
            If Me.cbHasDuration.Checked = True Then
                rwPart("Duration") = CSng(Me.txtDuration.Text)
            End If
            rwPart("Notes") = Me.txtNotes.Text
            rwPart("Other") = Me.txtOther.Text
            ' New rows get only a Created stamp, in the same format as Modified above.
            rwPart("Created") = FormatDateTime(Date.Today, DateFormat.LongDate) & "   " & Date.Now.ToShortTimeString
            ' The row is added and the whole table's changes accepted, then the ID is read from
            ' the added row.
            DB.Tables("BrokenParts").Rows.Add(rwPart)
            DB.Tables("BrokenParts").AcceptChanges()

            'Update part list and set new part as active
            Me.Hide()
            ' Unlike an edit, an add also recounts the broken parts and refreshes the overview
            ' before the new item is selected.
            Load_VehicleBrokenParts()
            Count_BrokenParts()
            List_OverView()
            Dim intID As Integer = CInt(rwPart("ID"))

            For i = 0 To frmPartsBroken.lstPartList.Items.Count - 1
                If frmPartsBroken.lstPartList.Items.Item(i).Tag = intID Then
                    frmPartsBroken.lstPartList.Items.Item(i).Selected = True
                    frmPartsBroken.lstPartList.EnsureVisible(i)
                End If
            Next
            ' The new part's details are shown on frmPartsBroken, as after an edit.
            frmPartsBroken.lstPartList_Click(Me, Nothing)
            'Declare activity info changed
            xActivity.DataChanged = True
            If xCS.SaveChangesRealtime = True Then
                Main.SaveDatabase()
            End If

            'Close this form
            Me.Close()
            Me.Cursor = Cursors.Default
        End If
    End Sub
    ''' <summary>
    ''' Closes without writing anything.
    ''' </summary>
    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub
#End Region
    'Start timers
#Region "Timers"
    ''' <summary>
    ''' Timer1 is restarted on each tooltip popup. When it ticks, the tooltip is switched off and
    ''' the timer stops, until PartValid switches it on again.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        'Turn off tooltip messages
        ToolTip1.Active = False
        Timer1.Enabled = False
    End Sub
    ''' <summary>
    ''' GotFocus handlers only enable Timer2. On its tick, the text of whichever listed box holds
    ''' focus is selected, and the timer disables itself so this happens once per focus change.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        'Select all text in box when GotFocus
        If txtPartName.Focused = True Then
            txtPartName.SelectAll()
        ElseIf txtPartType.Focused = True Then
            txtPartType.SelectAll()
        ElseIf txtDateInstalled.Focused = True Then
            txtDateInstalled.SelectAll()
        ElseIf txtDateBroken.Focused = True Then
            txtDateBroken.SelectAll()
        ElseIf txtAge.Focused = True Then
            txtAge.SelectAll()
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
        ElseIf txtCondition.Focused = True Then
            txtCondition.SelectAll()
        ElseIf txtWarranty.Focused = True Then
            txtWarranty.SelectAll()
        ElseIf txtNotes.Focused = True Then
            txtNotes.SelectAll()
        ElseIf txtStartingMileage.Focused = True Then
            txtStartingMileage.SelectAll()
        ElseIf txtEndingMileage.Focused = True Then
            txtEndingMileage.SelectAll()
        ElseIf txtMilesOnPart.Focused = True Then
            txtMilesOnPart.SelectAll()
        ElseIf txtValue.Focused = True Then
            txtValue.SelectAll()
        ElseIf txtDatePurchased.Focused = True Then
            txtDatePurchased.SelectAll()
        ElseIf txtWarrantyRemaining.Focused = True Then
            txtWarrantyRemaining.SelectAll()
        ElseIf txtExpireDate.Focused = True Then
            txtExpireDate.SelectAll()
        ElseIf txtDuration.Focused = True Then
            txtDuration.SelectAll()
        ElseIf txtMilesRemaining.Focused = True Then
            txtMilesRemaining.SelectAll()
        ElseIf txtOther.Focused = True Then
            txtOther.SelectAll()
        End If
        Me.Timer2.Enabled = False
    End Sub
    ''' <summary>
    ''' Disabling then enabling restarts Timer1's countdown from the latest popup.
    ''' </summary>
    Private Sub ToolTip1_Popup(ByVal sender As Object, ByVal e As System.Windows.Forms.PopupEventArgs) Handles ToolTip1.Popup
        Timer1.Enabled = False
        Timer1.Enabled = True
    End Sub
#End Region
    'Start textchanged
#Region "Textboxes"
    ''' <summary>
    ''' One handler serves most boxes. Date Broken and Ending Mileage start Timer2 from their own
    ''' GotFocus handlers.
    ''' </summary>
    Private Sub txtAllTextbox_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txtPartName.GotFocus, txtPartNumber.GotFocus, txtDescription.GotFocus, txtAge.GotFocus, txtMilesRemaining.GotFocus, txtPrice.GotFocus, txtValue.GotFocus, txtCondition.GotFocus, txtDatePurchased.GotFocus, txtExpireDate.GotFocus, txtWarrantyRemaining.GotFocus, txtVendors.GotFocus, txtPartType.GotFocus, txtManufacturer.GotFocus, txtDuration.GotFocus, txtStartingMileage.GotFocus, txtMilesOnPart.GotFocus, txtDateInstalled.GotFocus, txtWarranty.GotFocus
        'Select text from active textbox
        Timer2.Enabled = True
    End Sub
#End Region
    'Start DateInstalled
#Region "DateInstalled"
    Private Sub txtDateInstalled_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDateInstalled.TextChanged
        ' The age runs to the break date, by the same rules as txtDateBroken_TextChanged. Any
        ' error in it or in the date leaves Actual Age blank.
        On Error GoTo L0
        txtDateBroken_TextChanged(sender, e)
        Exit Sub
L0:
        txtAge.Text = ""
    End Sub
    ''' <summary>
    ''' Parsing and writing back puts the date in the system's short date form. An empty or
    ''' unparseable entry becomes today.
    ''' </summary>
    Private Sub txtDateInstalled_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDateInstalled.LostFocus
        On Error GoTo L0
        txtDateInstalled.Text = CDate(txtDateInstalled.Text)
        Exit Sub
L0:
        txtDateInstalled.Text = Date.Today
    End Sub
#End Region
    'Start DatePurchased
#Region "DatePurchased"
    ''' <summary>
    ''' An empty purchase date is filled with today when the box gains focus.
    ''' </summary>
    Private Sub txtDatePurchased_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txtDatePurchased.GotFocus
        If txtDatePurchased.Text.Trim = "" Then txtDatePurchased.Text = Date.Today
    End Sub
    Private Sub txtDatePurchased_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txtDatePurchased.LostFocus
        ' A parsable entry is rewritten as a date. Unlike the installed and broken dates, a bad
        ' entry here is blanked rather than set to today.
        On Error GoTo L0
        txtDatePurchased.Text = CDate(txtDatePurchased.Text)
        Exit Sub
L0:
        'What ever is entered is invalid revert to "" so no SQL errors
        txtDatePurchased.Text = ""
    End Sub
    ''' <summary>
    ''' Warranty remaining depends on the warranty type. "None" clears both boxes and "Lifetime"
    ''' shows Forever and Never. Any other type passes the parsed purchase date and the type text to
    ''' WarrantyLeft. A parse error clears both boxes.
    ''' </summary>
    Private Sub txtDatePurchased_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDatePurchased.TextChanged
        On Error GoTo L0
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
#End Region
    'Start Price
#Region "Price"
    ''' <summary>
    ''' The price is reformatted as currency; anything FormatCurrency rejects becomes zero.
    ''' </summary>
    Private Sub txtPrice_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPrice.LostFocus
        On Error GoTo L0
        txtPrice.Text = FormatCurrency(txtPrice.Text)
        Exit Sub
L0:
        txtPrice.Text = FormatCurrency(0, 2)
    End Sub
    ''' <summary>
    ''' Every price change overwrites Value with the same amount, so Value must be changed after
    ''' Price to differ from it.
    ''' </summary>
    Private Sub txtPrice_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPrice.TextChanged
        On Error GoTo L0
        txtValue.Text = FormatCurrency(txtPrice.Text)
        Exit Sub
L0:
        txtValue.Text = FormatCurrency(0, 2)
    End Sub
#End Region
    'Start Value
#Region "Value"
    ''' <summary>
    ''' Value is tidied the same way as Price, with zero as the fallback.
    ''' </summary>
    Private Sub txtValue_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtValue.LostFocus
        On Error GoTo L0
        txtValue.Text = FormatCurrency(txtValue.Text)
        Exit Sub
L0:
        txtValue.Text = FormatCurrency(0, 2)
    End Sub
#End Region
    'Start StartingMileage
#Region "StartingMileage"
    ''' <summary>
    ''' A non-numeric entry is cleared and "0" is left as typed. Other numbers are rounded to whole
    ''' miles with thousands separators, for example 12345.6 becomes 12,346.
    ''' </summary>
    Private Sub txtStartingMileage_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtStartingMileage.LostFocus
        With txtStartingMileage
            If IsNumeric(.Text) = False Then
                .Clear()
                Exit Sub
            ElseIf .Text = "0" Then
                GoTo L0
            Else
                .Text = Format(CSng(.Text), "###,##0")
            End If
L0:
        End With
    End Sub
    Private Sub txtStartingMileage_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtStartingMileage.TextChanged
        On Error GoTo L0
        ' Miles on part is only computed when the starting mileage is between 0 and both the
        ' vehicle's current mileage and the ending mileage. Otherwise it is cleared.
        If CSng(txtStartingMileage.Text) >= 0 And CSng(txtStartingMileage.Text) <= xCV.CurrentMileage And CSng(txtStartingMileage.Text) <= CSng(txtEndingMileage.Text) Then
            ' For example, start 100,000 and end 103,500 gives 3,500 miles on part. The change
            ' then runs the duration calculation.
            txtMilesOnPart.Text = Format(CSng(txtEndingMileage.Text) - CSng(txtStartingMileage.Text), "###,##0")
        Else
            GoTo L0
        End If
        Exit Sub
L0:
        txtMilesOnPart.Clear()
    End Sub
#End Region
    'Start PartName
#Region "PartName"
    ''' <summary>
    ''' When xCS.AutoCaseParts is on, the typed key is uppercased if the box is empty or its text is
    ''' fully selected. In full mode a key typed after a space is also uppercased. SelectionStart is
    ''' zero-based and Mid is one-based, so Mid reads the character just before the caret. For "oil
    ''' " with the caret at 4 it reads " ". A caret at 0 in non-empty text makes Mid raise an error,
    ''' which the handler ignores, leaving the key unchanged.
    ''' </summary>
    Private Sub txtPartName_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPartName.KeyPress
        On Error GoTo L0
        If xCS.AutoCaseParts = True Then
            If xCS.AutoCasePartsFull = False Then
                'first letter must be Uppercase
                If Len(txtPartName.Text) = 0 Or txtPartName.SelectionLength = Len(txtPartName.Text) Then
                    e.KeyChar = UCase(e.KeyChar)
                End If
            Else
                'make every first letter Uppercase
                If Len(txtPartName.Text) = 0 Or txtPartName.SelectionLength = Len(txtPartName.Text) Then
                    e.KeyChar = UCase(e.KeyChar)
                End If
                If Len(txtPartName.Text) > 0 Then
                    If Mid(txtPartName.Text, txtPartName.SelectionStart, 1) = " " Then
                        e.KeyChar = UCase(e.KeyChar)
                    End If
                End If
            End If
        End If
        Exit Sub
L0:
    End Sub
#End Region
    'Start Duration
#Region "Duration"
    ''' <summary>
    ''' Uses the same rules as the starting mileage: cleared if not numeric, "0" kept, otherwise
    ''' rounded with separators.
    ''' </summary>
    Private Sub txtDuration_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDuration.LostFocus
        With txtDuration
            If IsNumeric(.Text) = False Then
                .Clear()
                Exit Sub
            ElseIf .Text = "0" Then
                GoTo L0
            Else
                .Text = Format(CSng(.Text), "###,##0")
            End If
L0:
        End With
    End Sub
    ''' <summary>
    ''' Miles remaining is duration minus miles on part. For example, 30,000 − 32,500 gives −2,500,
    ''' shown as "2,500" with the label "Miles Over" in red. Exactly zero keeps "Miles Remaining"
    ''' but turns it red. A duration of zero or less, or text that won't parse, clears the result
    ''' and resets the label.
    ''' </summary>
    Private Sub txtDuration_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDuration.TextChanged
        On Error GoTo L0

        If CSng(txtDuration.Text) > 0 Then
            txtMilesRemaining.Text = Format(CSng(txtDuration.Text) - CSng(txtMilesOnPart.Text), "###,##0")
            If CSng(txtMilesRemaining.Text) < 0 Then
                txtMilesRemaining.Text = Format(CSng(txtMilesRemaining.Text) * -1, "###,##0")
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
            GoTo L0
        End If
        Exit Sub
L0:
        txtMilesRemaining.Clear()
        lblMilesRemaining.Text = "Miles Remaining"
        lblMilesRemaining.ForeColor = Color.Black
    End Sub
#End Region
    'Start MilesOnPart
#Region "MilesOnPart"
    ''' <summary>
    ''' Any change in miles on part reruns the miles-remaining calculation.
    ''' </summary>
    Private Sub txtMilesOnPart_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMilesOnPart.TextChanged
        Call txtDuration_TextChanged(txtMilesOnPart, Nothing)
    End Sub
#End Region
    'Start Warranty
#Region "Warranty"
    ''' <summary>
    ''' Choosing a warranty type recalculates the warranty remaining from the current purchase date.
    ''' </summary>
    Private Sub txtWarranty_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtWarranty.SelectedIndexChanged
        Call txtDatePurchased_TextChanged(Me, Nothing)
    End Sub
#End Region
    'Start DateBroken
#Region "DateBroken"
    ''' <summary>
    ''' This box is outside the shared GotFocus list, so it starts the select-all timer here.
    ''' </summary>
    Private Sub txtDateBroken_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDateBroken.GotFocus
        Timer2.Enabled = True
    End Sub
    ''' <summary>
    ''' Same as the installed date: parsed and rewritten, or set to today if empty or invalid.
    ''' </summary>
    Private Sub txtDateBroken_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDateBroken.LostFocus
        On Error GoTo L0
        txtDateBroken.Text = CDate(txtDateBroken.Text)
        Exit Sub
L0:
        txtDateBroken.Text = Date.Today
    End Sub
    ''' <summary>
    ''' Age is worked out by PartAge only when the broken date falls between the installed date and
    ''' today. Otherwise, or if either date fails to parse, it is blank. The installed date's
    ''' handler calls this one too.
    ''' </summary>
    Private Sub txtDateBroken_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDateBroken.TextChanged
        On Error GoTo L0
        If CDate(txtDateBroken.Text) >= CDate(txtDateInstalled.Text) And CDate(txtDateBroken.Text) <= Date.Today Then
            txtAge.Text = PartAge(CDate(txtDateInstalled.Text), CDate(txtDateBroken.Text))
        Else
            GoTo L0
        End If
        Exit Sub
L0:
        'Reset Age with blank time
        txtAge.Text = ""
    End Sub
#End Region
    'Start EndingMileage
#Region "EndingMileage"
    ''' <summary>
    ''' Like Date Broken, this box starts the select-all timer from its own GotFocus handler.
    ''' </summary>
    Private Sub txtEndingMileage_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtEndingMileage.GotFocus
        Timer2.Enabled = True
    End Sub
    ''' <summary>
    ''' Rounds to whole miles with separators. An empty or non-numeric entry becomes the vehicle's
    ''' current mileage.
    ''' </summary>
    Private Sub txtEndingMileage_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtEndingMileage.LostFocus
        On Error GoTo L0
        txtEndingMileage.Text = Format(CSng(txtEndingMileage.Text), "###,##0")
        Exit Sub
L0:
        txtEndingMileage.Text = Format(xCV.CurrentMileage, "###,##0")
    End Sub
    ''' <summary>
    ''' Miles on part is end minus start whenever end is at least start; this handler does not
    ''' compare either figure with the vehicle's mileage. Otherwise it is blanked.
    ''' </summary>
    Private Sub txtEndingMileage_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtEndingMileage.TextChanged
        On Error GoTo L0
        If CSng(txtEndingMileage.Text) >= CSng(txtStartingMileage.Text) Then
            txtMilesOnPart.Text = Format(CSng(txtEndingMileage.Text) - CSng(txtStartingMileage.Text), "###,##0")
        Else
            GoTo L0
        End If
        Exit Sub
L0:
        'Reset MiesOnPart with blank time
        txtMilesOnPart.Text = ""
    End Sub
#End Region
    'Start Checkboxes
#Region "Checkboxes"
    ''' <summary>
    ''' Ticking enables the duration fields and moves focus to Duration. Unticking disables them but
    ''' keeps their text, and a save skips Duration while the box is unticked.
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
            lblDuration.Enabled = False
            lblMilesRemaining.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Ticking enables the warranty fields and focuses the type list. Unticking disables them, sets
    ''' the type to "None" and blanks the purchase date and the warranty result boxes.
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
#End Region
    'Start Clear
#Region "Clear Form"
    ''' <summary>
    ''' Resets every field and returns focus to the part name, leaving the mode and button text
    ''' unchanged.
    ''' </summary>
    Private Sub cmdClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClear.Click
        Call ClearForm()
        Me.txtPartName.Focus()
    End Sub
#End Region
End Class
