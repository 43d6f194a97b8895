''' <summary>
''' Options dialog that loads the applied settings xCS into check boxes, radio buttons and text
''' boxes, and keeps a working copy xNew that the control handlers update. Apply is enabled only
''' while xNew differs from xCS by Equals. Apply writes each setting to the RegOptions registry key,
''' assigns xNew to xCS, calls Apply_Options and then expands or collapses the quick-find areas on
''' Main and frmPartsBroken. Setting controls during load fires their handlers, so load overwrites
''' xNew with xCS afterwards and turns Apply off. Several handlers call one another directly to pass
''' enabled states along the quick-search controls, because changing Enabled raises no
''' CheckedChanged.
''' </summary>
Public Class frmOptions

    ''' <summary>
    ''' Pending settings edited by the handlers. They are compared against xCS to decide whether
    ''' Apply is enabled, and set back to xCS at the end of each load.
    ''' </summary>
    Private xNew As AutoMonitorSettings

    ''' <summary>
    ''' Also runs on Reset and after Apply to resync the controls with xCS. The assignments below
    ''' fire change handlers that write into xNew and may enable Apply, so xNew is replaced and
    ''' Apply disabled only after every control is set.
    ''' </summary>
    Private Sub frmOptions_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        cbRememberWindowPos.Checked = xCS.RememberWindowPosition
        cbRememberVehicle.Checked = xCS.RememberLastVehicle
        cbRememberVehicleWindow.Checked = xCS.RememberLastVehicleWindow
        cbHideWhenMinimized.Checked = xCS.HideWhenMinimized
        cbNotifyOil.Checked = xCS.NotifyOil

        rbSaveChangesRealtime.Checked = xCS.SaveChangesRealtime
        ' Manual is the complement of realtime, so one stored flag sets both radios of the pair.
        rbSaveChangesManually.Checked = Not rbSaveChangesRealtime.Checked

        cbAutoCaseTasks.Checked = xCS.AutoCaseTasks
        rbEveryWordTasks.Checked = xCS.AutoCaseTasksFull

        cbAutoCaseParts.Checked = xCS.AutoCaseParts
        cbShowPartTimes.Checked = xCS.ShowPartTimes
        rbEveryWordParts.Checked = xCS.AutoCasePartsFull

        ' The first-word radios are set to the opposite of the every-word ones explicitly, so a
        ' false Full flag still leaves one case style checked on every load.
        If Not rbEveryWordTasks.Checked Then rbFirstWordTasks.Checked = True Else rbFirstWordTasks.Checked = False
        If Not rbEveryWordParts.Checked Then rbFirstWordParts.Checked = True Else rbFirstWordParts.Checked = False

        If xCS.QuickSearchSingle Then rbSearchSingle.Checked = True Else rbSearchMultiple.Checked = True
        cmbSearchType.Text = xCS.QuickSearchType
        cbColorResults.Checked = xCS.QuickSearchColor

        cbQuickSearchBrowser.Checked = xCS.QuickSearchBrowser
        rbQuickBrowseAlwaysShow.Checked = xCS.QuickSearchAlways
        If Not rbQuickBrowseAlwaysShow.Checked Then rbQuickBrowseConditionalShow.Checked = True
        cbQuickBrowseAnimate.Checked = xCS.QuickSearchAnimate
        udAnimate.Value = xCS.QuickSearchAnimateSpeed
        txtResultsFound.Text = xCS.QuickSearchResultsFound
        txtPartsListed.Text = xCS.QuickSearchPartsListed

        ' Called directly so the browser, display and animate controls get enabled states that
        ' match the loaded values, even when rbSearchMultiple.Checked did not change and raised no
        ' event.
        rbSearchMultiple_CheckedChanged(Me, Nothing)

        xNew = xCS

        ' When Apply was enabled, disabling it raises cmdApply_EnabledChanged, which disables
        ' Reset and Cancel too.
        cmdApply.Enabled = False
        cmdReset.Enabled = False

    End Sub

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        ' Pending changes exist only while Apply is enabled, so OK saves through the same Apply
        ' path before closing; with nothing pending it just closes.
        If cmdApply.Enabled Then cmdApply_Click(cmdOK, Nothing)
        Me.Close()
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

    Private Sub cmdReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdReset.Click
        ' Discards the edits held in xNew by reloading every control from xCS.
        frmOptions_Load(cmdReset, Nothing)
    End Sub

    Private Sub cmdApply_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdApply.EnabledChanged
        ' Reset and Cancel mirror Apply, so both are usable only while xNew differs from xCS.
        cmdReset.Enabled = cmdApply.Enabled
        cmdCancel.Enabled = cmdApply.Enabled
    End Sub

    ''' <summary>
    ''' Registry values come from two sources. The general and case options come from xNew, and the
    ''' quick-search options are read straight from the controls. The two threshold boxes are
    ''' converted with CInt; their TextChanged and LostFocus handlers normalize that text to whole
    ''' numbers.
    ''' </summary>
    Private Sub cmdApply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdApply.Click
        Me.Cursor = Cursors.WaitCursor
        'Save Registry
        RegOptions.SetValue("RememberWindowPosition", xNew.RememberWindowPosition)
        RegOptions.SetValue("RememberLastVehicle", xNew.RememberLastVehicle)
        RegOptions.SetValue("RememberLastVehicleWindow", xNew.RememberLastVehicleWindow)
        RegOptions.SetValue("HideWhenMinimized", xNew.HideWhenMinimized)
        RegOptions.SetValue("NotifyOil", xNew.NotifyOil)

        RegOptions.SetValue("SaveChangesRealtime", xNew.SaveChangesRealtime)

        RegOptions.SetValue("TaskListStandard", xNew.TaskListStandard)
        RegOptions.SetValue("AutoCaseTasks", xNew.AutoCaseTasks)
        RegOptions.SetValue("AutoCaseTasksFull", xNew.AutoCaseTasksFull)

        RegOptions.SetValue("AutoCaseParts", xNew.AutoCaseParts)
        RegOptions.SetValue("AutoCasePartsFull", xNew.AutoCasePartsFull)
        RegOptions.SetValue("ShowPartTimes", xNew.ShowPartTimes)

        RegOptions.SetValue("QuickSearchSingle", rbSearchSingle.Checked)
        RegOptions.SetValue("QuickSearchType", cmbSearchType.Text)
        RegOptions.SetValue("QuickSearchBrowser", cbQuickSearchBrowser.Checked)
        RegOptions.SetValue("QuickSearchColor", cbColorResults.Checked)
        RegOptions.SetValue("QuickSearchAlways", rbQuickBrowseAlwaysShow.Checked)
        RegOptions.SetValue("QuickSearchAnimate", cbQuickBrowseAnimate.Checked)
        RegOptions.SetValue("QuickSearchAnimateSpeed", udAnimate.Value)
        ' Stores the Conditional radio as its own value, although xNew tracks only
        ' QuickSearchAlways.
        RegOptions.SetValue("QuickSearchConditional", rbQuickBrowseConditionalShow.Checked)
        RegOptions.SetValue("QuickSearchResultsFound", CInt(txtResultsFound.Text))
        RegOptions.SetValue("QuickSearchPartsListed", CInt(txtPartsListed.Text))

        'Save Structure
        xCS = xNew

        'Apply Options
        pbResetQuickSearch = True
        ' xCS already holds the new values and pbResetQuickSearch is set when Apply_Options runs.
        Apply_Options()

        'Turn off Results Listbox if always and browse is off
        If Not xCS.QuickSearchBrowser Or xCS.QuickSearchSingle Then
            ' Not binds tighter than Or, so this runs when the browser is off or single-search
            ' mode is on. It collapses quick find on both forms.
            Main.Collapse_QuickFind(False)
            frmPartsBroken.Collapse_QuickFind(False)
        End If

        'Collapse the QuickFind textbox if there are no results and the user has always
        If xCS.QuickSearchBrowser And Not xCS.QuickSearchSingle Then
            ' In multiple mode with the browser on, Always expands each form's quick find if its
            ' text box is visible. Conditional collapses a form's quick find only when that form's
            ' result list is empty.
            If xCS.QuickSearchAlways And Main.txtFindPart.Visible Then Main.Expand_QuickFind(False)
            If xCS.QuickSearchAlways And frmPartsBroken.txtFindPart.Visible Then frmPartsBroken.Expand_QuickFind(False)
            If Not xCS.QuickSearchAlways And Main.lstResults.Items.Count = 0 Then Main.Collapse_QuickFind(False)
            If Not xCS.QuickSearchAlways And frmPartsBroken.lstResults.Items.Count = 0 Then frmPartsBroken.Collapse_QuickFind(False)
        End If

        'Disable buttons
        frmOptions_Load(Me, Nothing)

        ' Reached after the reload above has resynced xNew with the new xCS and disabled Apply.
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Like every settings handler here, this copies the control into xNew and enables Apply only
    ''' while xNew differs from xCS. Toggling back to the saved value disables Apply again, and with
    ''' it Reset and Cancel.
    ''' </summary>
    Private Sub cbRememberWindowPos_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbRememberWindowPos.CheckedChanged

        xNew.RememberWindowPosition = cbRememberWindowPos.Checked

        If Not xNew.Equals(xCS) Then cmdApply.Enabled = True Else cmdApply.Enabled = False

    End Sub

    Private Sub cbRememberVehicle_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbRememberVehicle.CheckedChanged

        xNew.RememberLastVehicle = cbRememberVehicle.Checked

        If Not xNew.Equals(xCS) Then cmdApply.Enabled = True Else cmdApply.Enabled = False

        ' The vehicle-window option can be changed only while the last vehicle is remembered. Its
        ' checked value is kept either way.
        If cbRememberVehicle.Checked Then cbRememberVehicleWindow.Enabled = True Else cbRememberVehicleWindow.Enabled = False

    End Sub

    Private Sub cbRememberVehicleWindow_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbRememberVehicleWindow.CheckedChanged

        xNew.RememberLastVehicleWindow = cbRememberVehicleWindow.Checked

        If Not xNew.Equals(xCS) Then cmdApply.Enabled = True Else cmdApply.Enabled = False

    End Sub

    Private Sub cbHideWhenMinimized_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbHideWhenMinimized.CheckedChanged

        xNew.HideWhenMinimized = cbHideWhenMinimized.Checked

        If Not xNew.Equals(xCS) Then cmdApply.Enabled = True Else cmdApply.Enabled = False

    End Sub

    Private Sub cbNotifyOil_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbNotifyOil.CheckedChanged

        xNew.NotifyOil = cbNotifyOil.Checked

        If Not xNew.Equals(xCS) Then cmdApply.Enabled = True Else cmdApply.Enabled = False

    End Sub

    Private Sub cbAutoCaseTasks_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbAutoCaseTasks.CheckedChanged

        xNew.AutoCaseTasks = cbAutoCaseTasks.Checked

        If Not xNew.Equals(xCS) Then cmdApply.Enabled = True Else cmdApply.Enabled = False
        ' Both case-style radios follow the auto-case box. The colon-joined statements before Else
        ' all belong to the Then branch.
        If cbAutoCaseTasks.Checked Then rbFirstWordTasks.Enabled = True : rbEveryWordTasks.Enabled = True Else rbFirstWordTasks.Enabled = False : rbEveryWordTasks.Enabled = False

    End Sub

    Private Sub cbAutoCaseParts_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbAutoCaseParts.CheckedChanged

        xNew.AutoCaseParts = cbAutoCaseParts.Checked

        If Not xNew.Equals(xCS) Then cmdApply.Enabled = True Else cmdApply.Enabled = False
        ' Same rule for the parts case-style radios.
        If cbAutoCaseParts.Checked Then rbFirstWordParts.Enabled = True : rbEveryWordParts.Enabled = True Else rbFirstWordParts.Enabled = False : rbEveryWordParts.Enabled = False

    End Sub

    Private Sub cbShowPartTimes_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbShowPartTimes.CheckedChanged

        xNew.ShowPartTimes = cbShowPartTimes.Checked

        If Not xNew.Equals(xCS) Then cmdApply.Enabled = True Else cmdApply.Enabled = False

    End Sub

    ''' <summary>
    ''' Click is handled rather than CheckedChanged, so only user clicks change AutoCaseTasksFull;
    ''' the programmatic checks in load leave it alone.
    ''' </summary>
    Private Sub rbFirstWordTasks_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbFirstWordTasks.Click

        xNew.AutoCaseTasksFull = False

        If Not xNew.Equals(xCS) Then cmdApply.Enabled = True Else cmdApply.Enabled = False

    End Sub

    Private Sub rbEveryWordTasks_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbEveryWordTasks.Click

        xNew.AutoCaseTasksFull = True

        If Not xNew.Equals(xCS) Then cmdApply.Enabled = True Else cmdApply.Enabled = False

    End Sub

    ''' <summary>
    ''' Same Click-only rule for the parts case style.
    ''' </summary>
    Private Sub rbFirstWordParts_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbFirstWordParts.Click

        xNew.AutoCasePartsFull = False

        If Not xNew.Equals(xCS) Then cmdApply.Enabled = True Else cmdApply.Enabled = False

    End Sub

    Private Sub rbEveryWordParts_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbEveryWordParts.Click

        xNew.AutoCasePartsFull = True

        If Not xNew.Equals(xCS) Then cmdApply.Enabled = True Else cmdApply.Enabled = False

    End Sub

    Private Sub rbSaveChangesRealtime_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbSaveChangesRealtime.CheckedChanged

        xNew.SaveChangesRealtime = rbSaveChangesRealtime.Checked

        If Not xNew.Equals(xCS) Then cmdApply.Enabled = True Else cmdApply.Enabled = False

    End Sub

    ''' <summary>
    ''' Handles both typing and list selection, so any change to the combo text is tracked.
    ''' </summary>
    Private Sub cmbSearchType_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbSearchType.TextChanged, cmbSearchType.SelectedIndexChanged

        xNew.QuickSearchType = cmbSearchType.Text

        If Not xNew.Equals(xCS) Then cmdApply.Enabled = True Else cmdApply.Enabled = False

    End Sub

    Private Sub rbSearchSingle_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbSearchSingle.CheckedChanged

        xNew.QuickSearchSingle = rbSearchSingle.Checked

        If Not xNew.Equals(xCS) Then cmdApply.Enabled = True Else cmdApply.Enabled = False

    End Sub

    ''' <summary>
    ''' Also called from load. Changing the browser box's Enabled raises no CheckedChanged, so that
    ''' handler is called directly to recompute the dependent controls.
    ''' </summary>
    Private Sub rbSearchMultiple_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbSearchMultiple.CheckedChanged

        'If the user selects FindPart mode enable that option
        cbQuickSearchBrowser.Enabled = rbSearchMultiple.Checked
        cbQuickSearchBrowser_CheckedChanged(Me, Nothing)

        'Disable Animate if Multiple is off
        If Not rbSearchMultiple.Checked Then cbQuickBrowseAnimate.Enabled = False

    End Sub

    Private Sub cbQuickSearchBrowser_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbQuickSearchBrowser.CheckedChanged

        xNew.QuickSearchBrowser = cbQuickSearchBrowser.Checked

        If Not xNew.Equals(xCS) Then cmdApply.Enabled = True Else cmdApply.Enabled = False

        ' While the browser box is enabled, the display radios and the animate box follow its
        ' check. When it is disabled, only animate is turned off here; the radios are handled by
        ' the EnabledChanged call below.
        If cbQuickSearchBrowser.Enabled Then
            rbQuickBrowseAlwaysShow.Enabled = cbQuickSearchBrowser.Checked
            rbQuickBrowseConditionalShow.Enabled = cbQuickSearchBrowser.Checked
            cbQuickBrowseAnimate.Enabled = cbQuickSearchBrowser.Checked
        Else
            cbQuickBrowseAnimate.Enabled = False
        End If
        ' Called directly because Enabled may not have changed, yet the radios and threshold boxes
        ' still need refreshing after a check change.
        cbQuickSearchBrowser_EnabledChanged(Me, Nothing)

    End Sub

    Private Sub cbQuickSearchBrowser_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbQuickSearchBrowser.EnabledChanged

        ' Neither branch runs when the box is enabled but unchecked, because the caller has
        ' already disabled the radios in that case.
        If Not cbQuickSearchBrowser.Enabled Then
            rbQuickBrowseAlwaysShow.Enabled = False
            rbQuickBrowseConditionalShow.Enabled = False
            ' Both handlers are called directly because the radios' Enabled or Checked may be
            ' unchanged, which would raise no event.
            rbQuickBrowseConditionalShow_EnabledChanged(Me, Nothing)
            rbQuickBrowseConditionalShow_CheckedChanged(Me, Nothing)
        ElseIf cbQuickSearchBrowser.Enabled And cbQuickSearchBrowser.Checked Then
            rbQuickBrowseAlwaysShow.Enabled = True
            rbQuickBrowseConditionalShow.Enabled = True
            rbQuickBrowseConditionalShow_EnabledChanged(Me, Nothing)
            rbQuickBrowseConditionalShow_CheckedChanged(Me, Nothing)
        End If

    End Sub

    Private Sub rbQuickBrowseConditionalShow_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbQuickBrowseConditionalShow.CheckedChanged

        ' Stores the Always radio's state rather than this radio's own, so QuickSearchAlways is
        ' true only while Always is checked.
        xNew.QuickSearchAlways = rbQuickBrowseAlwaysShow.Checked

        If Not xNew.Equals(xCS) Then cmdApply.Enabled = True Else cmdApply.Enabled = False

        ' Thresholds are editable only while Conditional is both enabled and checked. The disabled
        ' case is covered by the EnabledChanged handler below.
        If rbQuickBrowseConditionalShow.Enabled Then
            txtResultsFound.Enabled = rbQuickBrowseConditionalShow.Checked
            txtPartsListed.Enabled = rbQuickBrowseConditionalShow.Checked
            Label2.Enabled = rbQuickBrowseConditionalShow.Checked
            Label3.Enabled = rbQuickBrowseConditionalShow.Checked
            Label4.Enabled = rbQuickBrowseConditionalShow.Checked
        End If

    End Sub

    Private Sub rbQuickBrowseConditionalShow_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbQuickBrowseConditionalShow.EnabledChanged

        ' Only disables the controls. Re-enabling is left to the CheckedChanged handler, which the
        ' callers above run right after this one.
        If Not rbQuickBrowseConditionalShow.Enabled Then
            txtResultsFound.Enabled = False
            txtPartsListed.Enabled = False
            Label2.Enabled = False
            Label3.Enabled = False
            Label4.Enabled = False
        End If

    End Sub

    Private Sub cbQuickBrowseAnimate_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbQuickBrowseAnimate.CheckedChanged

        xNew.QuickSearchAnimate = cbQuickBrowseAnimate.Checked

        If Not xNew.Equals(xCS) Then cmdApply.Enabled = True Else cmdApply.Enabled = False
        ' The speed controls need the box both checked and enabled. A checked box that is disabled
        ' because of single mode or an unchecked browser option still greys them out.
        If cbQuickBrowseAnimate.Checked And cbQuickBrowseAnimate.Enabled Then lblAnimate.Enabled = True : udAnimate.Enabled = True Else lblAnimate.Enabled = False : udAnimate.Enabled = False

    End Sub

    Private Sub cbQuickBrowseAnimate_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbQuickBrowseAnimate.EnabledChanged
        ' Reruns the check logic so the speed controls follow Enabled. This also rewrites
        ' QuickSearchAnimate and re-evaluates Apply.
        cbQuickBrowseAnimate_CheckedChanged(Me, Nothing)
    End Sub

    Private Sub cbColorResults_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbColorResults.CheckedChanged

        xNew.QuickSearchColor = cbColorResults.Checked

        If Not xNew.Equals(xCS) Then cmdApply.Enabled = True Else cmdApply.Enabled = False

    End Sub

    ''' <summary>
    ''' Selecting all on focus and on mouse-up lets a typed number replace the old one instead of
    ''' being inserted at the caret.
    ''' </summary>
    Private Sub txtPartsListed_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPartsListed.GotFocus
        txtPartsListed.SelectAll()
    End Sub

    Private Sub txtPartsListed_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPartsListed.LostFocus
        ' Empty text falls back to the stored registry value, or 50 if none is stored, and values
        ' below 10 are raised to 10: 5 becomes 10, while 120 is kept. xNew changes only while the
        ' browser option is enabled and checked.
        If Trim(txtPartsListed.Text) = "" Then txtPartsListed.Text = RegOptions.GetValue("QuickSearchPartsListed", 50)
        If CInt(txtPartsListed.Text) < 10 Then txtPartsListed.Text = "10"
        If cbQuickSearchBrowser.Enabled And cbQuickSearchBrowser.Checked Then
            xNew.QuickSearchPartsListed = CInt(txtPartsListed.Text)
            If Not xNew.Equals(xCS) Then cmdApply.Enabled = True Else cmdApply.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Mouse-up reselects because the click itself would otherwise place the caret and drop the
    ''' focus selection.
    ''' </summary>
    Private Sub txtPartsListed_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtPartsListed.MouseUp
        txtPartsListed.SelectAll()
    End Sub

    Private Sub txtPartsListed_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPartsListed.TextChanged

        On Error GoTo ErrorNAN 'Execute ErrorNAN code if data input is not numeric
        If txtPartsListed.Text = "" Then Exit Sub 'If the user backspaces everything, don't do anything
        If Not IsNumeric(CInt(Trim(txtPartsListed.Text))) Then txtPartsListed.Text = RegOptions.GetValue("QuickSearchPartsListed", 50) 'If input is not numeric throw an error..
        ' Rewrites the text as its integer form: " 025" becomes "25" and "12.6" becomes "13". Text
        ' that CInt cannot convert raises an error and jumps to ErrorNAN.
        txtPartsListed.Text = CInt(Trim(txtPartsListed.Text))
        ' As in LostFocus, xNew is updated only while the browser option is enabled and checked.
        If cbQuickSearchBrowser.Enabled And cbQuickSearchBrowser.Checked Then
            xNew.QuickSearchPartsListed = CInt(txtPartsListed.Text)
            If Not xNew.Equals(xCS) Then cmdApply.Enabled = True Else cmdApply.Enabled = False
        End If
        Exit Sub

ErrorNAN: 'Error if data is not numeric
        ' Clearing the text raises TextChanged again, which exits at the empty check; LostFocus
        ' later restores a value.
        txtPartsListed.Text = ""

    End Sub

    Private Sub txtResultsFound_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtResultsFound.GotFocus
        txtResultsFound.SelectAll()
    End Sub

    Private Sub txtResultsFound_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtResultsFound.LostFocus
        ' Same rules as the parts box, with a fallback and minimum of 2: 1 becomes 2, while 7 is
        ' kept.
        If txtResultsFound.Text = "" Then txtResultsFound.Text = RegOptions.GetValue("QuickSearchResultsFound", 2)
        If CInt(txtResultsFound.Text) < 2 Then txtResultsFound.Text = "2"
        If cbQuickSearchBrowser.Enabled And cbQuickSearchBrowser.Checked Then
            xNew.QuickSearchResultsFound = CInt(txtResultsFound.Text)
            If Not xNew.Equals(xCS) Then cmdApply.Enabled = True Else cmdApply.Enabled = False
        End If
    End Sub

    Private Sub txtResultsFound_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtResultsFound.MouseUp
        txtResultsFound.SelectAll()
    End Sub

    Private Sub txtResultsFound_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtResultsFound.TextChanged

        On Error GoTo ErrorNAN 'Execute ErrorNAN code if data input is not numeric
        If txtResultsFound.Text = "" Then Exit Sub 'If the user backspaces everything, don't do anything
        If Not IsNumeric(CInt(Trim(txtResultsFound.Text))) Then txtResultsFound.Text = RegOptions.GetValue("QuickSearchResultsFound", 2) 'If input is not numeric throw an error..
        ' Same normalization as the parts box, so "3.4" becomes "3".
        txtResultsFound.Text = CInt(Trim(txtResultsFound.Text))
        If cbQuickSearchBrowser.Enabled And cbQuickSearchBrowser.Checked Then
            xNew.QuickSearchResultsFound = CInt(txtResultsFound.Text)
            If Not xNew.Equals(xCS) Then cmdApply.Enabled = True Else cmdApply.Enabled = False
        End If
        Exit Sub

ErrorNAN: 'Error if data is not numeric
        ' The cleared box is refilled by the LostFocus handler when focus leaves it.
        txtResultsFound.Text = ""

    End Sub

    ''' <summary>
    ''' One-shot: selects all text in whichever threshold box holds focus, then turns itself off, so
    ''' it fires once per enabling.
    ''' </summary>
    Private Sub TimerSetFocus_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerSetFocus.Tick
        If txtPartsListed.ContainsFocus Then
            txtPartsListed.SelectAll()
        End If
        If txtResultsFound.ContainsFocus Then
            txtResultsFound.SelectAll()
        End If
        TimerSetFocus.Enabled = False
    End Sub

    Private Sub udAnimate_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles udAnimate.ValueChanged

        ' Apply is enabled only while the spin value differs from the saved speed.
        xNew.QuickSearchAnimateSpeed = udAnimate.Value

        If Not xNew.Equals(xCS) Then cmdApply.Enabled = True Else cmdApply.Enabled = False

    End Sub

End Class
