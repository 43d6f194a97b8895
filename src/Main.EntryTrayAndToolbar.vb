' Event handlers on the main form for the engine-oil tab, the six one-digit odometer boxes, the
' system tray icon and its menu, and the parts toolbar with its quick-find box. The form's cursor
' doubles as a busy flag: dialog-opening handlers set WaitCursor before a modal ShowDialog and
' Default after it, while the tray and odometer handlers ignore input whenever the cursor is not
' Default. The shared pbDeleteInProgress flag makes most toolbar and tray actions do nothing while
' a delete runs. Odometer digits are typed one per box, each digit moving focus rightward, and
' Enter, Escape or a click on a box hands control to cmdUpdateMileage_Click. A mileage typed in
' the tray menu is written straight into the Vehicles table row for xCV.ID, flagged through
' xActivity.DataChanged, optionally saved, and then reloaded with Load_CurrentVehicle.
Imports System.Drawing.Drawing2D
Imports System.Data.OleDb
Imports System.Runtime.InteropServices
Imports System.ComponentModel

Partial Public Class Main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each tick repaints picEngine; picEngine_EnabledChanged starts this timer only while
    ''' picEngine is enabled and stops it otherwise.
    ''' </summary>
    Friend WithEvents TimerEngine As System.Windows.Forms.Timer
    ''' <summary>
    ''' One-shot timer: ToolStripTextBox1 gaining focus enables it, and the first tick selects the
    ''' box's text and turns it off again, so the SelectAll runs in a later pass of the message loop
    ''' than the GotFocus event.
    ''' </summary>
    Friend WithEvents TimerSystemTray As System.Windows.Forms.Timer
    ''' <summary>
    ''' Its Checked state drives whether the quick-find box and search button are shown; the split
    ''' button's main part toggles it.
    ''' </summary>
    Friend WithEvents QuickFindToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' The number of selected items here decides whether edit, copy and delete act at all.
    ''' </summary>
    Public WithEvents lstPartList As System.Windows.Forms.ListView

#Region "Engine Timers"

    ''' <summary>
    ''' The oil display boxes never keep focus; it is handed to cmdHide at once, so the user cannot
    ''' leave a caret in them.
    ''' </summary>
    Private Sub TextBoxOil_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtOilAge.GotFocus, txtOilMilesLeft.GotFocus, _
        txtOilDateInstalled.GotFocus, txtOilMilesOnOil.GotFocus, txtOilStartingMileage.GotFocus, txtOilLifeTime.GotFocus

        cmdHide.Focus()

    End Sub

    ''' <summary>
    ''' Despite the handler's name, the styling is decided by xCV.EngineOil_MilesLeft and applied to
    ''' txtOilMilesLeft. For example, -250 gives the label "Miles Over", red text and a box showing
    ''' "250"; 0 keeps "Miles Remaining" but turns both red; any positive value shows black.
    ''' </summary>
    Public Sub txtOilMilesOnOil_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtOilMilesOnOil.TextChanged
        With txtOilMilesLeft
            ' A blank or non-numeric miles-left box leaves the colours and label as they are.
            If Not IsNumeric(.Text) Then Exit Sub

            If xCV.EngineOil_MilesLeft > 0 Then
                lblMilesLeft.Text = "Miles Remaining"
                lblMilesLeft.ForeColor = Color.Black
                .ForeColor = Color.Black
            ElseIf xCV.EngineOil_MilesLeft = 0 Then
                lblMilesLeft.Text = "Miles Remaining"
                lblMilesLeft.ForeColor = Color.Red
                .ForeColor = Color.Red
            ElseIf xCV.EngineOil_MilesLeft < 0 Then
                lblMilesLeft.Text = "Miles Over"
                lblMilesLeft.ForeColor = Color.Red
                .ForeColor = Color.Red
                ' Only the size of the overrun is shown, for example -1250 becomes "1,250",
                ' because the label already says the miles are over. The positive and zero
                ' branches never rewrite the text.
                .Text = Format(-1 * xCV.EngineOil_MilesLeft, "###,##0")
            End If
        End With
    End Sub
    ''' <summary>
    ''' While txtTask has focus, Enter presses cmdAddTask; txtTask_LostFocus clears AcceptButton
    ''' again.
    ''' </summary>
    Private Sub txtTask_GotFocus(sender As Object, e As System.EventArgs) Handles txtTask.GotFocus
        Me.AcceptButton = cmdAddTask
    End Sub
    ''' <summary>
    ''' Auto-capitalises task text as it is typed, only when AutoCaseTasks is on. In both modes the
    ''' first character of an empty box, or one whose whole text is selected, is upper-cased. With
    ''' AutoCaseTasksFull, a character typed straight after a space is upper-cased as well.
    ''' </summary>
    Private Sub txtTask_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtTask.KeyPress
        ' Any runtime error jumps to L0, so the key goes through with whatever KeyChar it has at
        ' that moment.
        On Error GoTo L0

        If xCS.AutoCaseTasks = True Then

            If xCS.AutoCaseTasksFull = False Then
                If Len(txtTask.Text) = 0 Or txtTask.SelectionLength = Len(txtTask.Text) Then
                    e.KeyChar = UCase(e.KeyChar)
                End If
            Else
                If Len(txtTask.Text) = 0 Or txtTask.SelectionLength = Len(txtTask.Text) Then
                    e.KeyChar = UCase(e.KeyChar)
                End If
                If Len(txtTask.Text) > 0 Then
                    ' Mid is 1-based, so position SelectionStart is the character just before the
                    ' caret: with "fix " and the caret at 4, Mid returns " " and the next key
                    ' becomes a capital. With the caret at 0, Mid raises an error, which the On
                    ' Error handler turns into a silent exit.
                    If Mid(txtTask.Text, txtTask.SelectionStart, 1) = " " Then
                        e.KeyChar = UCase(e.KeyChar)
                    End If
                End If
            End If

        End If
L0:
    End Sub
    Private Sub txtTask_LostFocus(sender As Object, e As System.EventArgs) Handles txtTask.LostFocus
        Me.AcceptButton = Nothing
    End Sub

    ''' <summary>
    ''' Shared GotFocus for the six odometer digit boxes, which tell their position through Tag
    ''' values 1 to 6; any other Tag does nothing. While the form shows WaitCursor, focus is bounced
    ''' to cmdHide. A read-only box passes focus on so it ends on cmdUpdateMileage, and an editable
    ''' one selects its digit so the next keystroke replaces it.
    ''' </summary>
    Private Sub txtVMiles_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles txtVMiles6.GotFocus, txtVMiles5.GotFocus, txtVMiles4.GotFocus, _
        txtVMiles3.GotFocus, txtVMiles2.GotFocus, txtVMiles1.GotFocus

        If Me.Cursor Is Cursors.WaitCursor Then
            cmdHide.Focus()
            Exit Sub
        End If

        Select Case CType(sender, TextBox).Tag
            Case 1
                If txtVMiles1.ReadOnly Then
                    cmdHide.Focus()
                    cmdUpdateMileage.Focus()
                Else
                    txtVMiles1.SelectAll()
                End If
            Case 2
                If txtVMiles2.ReadOnly Then
                    cmdHide.Focus()
                    cmdUpdateMileage.Focus()
                Else
                    txtVMiles2.SelectAll()
                End If
            Case 3
                If txtVMiles3.ReadOnly Then
                    cmdHide.Focus()
                    cmdUpdateMileage.Focus()
                Else
                    txtVMiles3.SelectAll()
                End If
            Case 4
                If txtVMiles4.ReadOnly Then
                    cmdHide.Focus()
                    cmdUpdateMileage.Focus()
                Else
                    txtVMiles4.SelectAll()
                End If
            Case 5
                If txtVMiles5.ReadOnly Then
                    cmdHide.Focus()
                    cmdUpdateMileage.Focus()
                Else
                    txtVMiles5.SelectAll()
                End If
            Case 6
                If txtVMiles6.ReadOnly Then
                    cmdHide.Focus()
                    cmdUpdateMileage.Focus()
                Else
                    txtVMiles6.SelectAll()
                End If
        End Select

    End Sub
    Private Sub txtOMiles_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtOMiles6.GotFocus, txtOMiles5.GotFocus, txtOMiles4.GotFocus, _
        txtOMiles3.GotFocus, txtOMiles2.GotFocus, txtOMiles1.GotFocus
        cmdHide.Focus()
    End Sub

    ''' <summary>
    ''' Keyboard control for digit box 1. Escape relabels cmdUpdateMileage "Cancel" before calling
    ''' its click handler; Enter calls it with the label unchanged. Right moves to box 2. A digit is
    ''' not suppressed, enables the update button and moves focus to box 2, so typing six digits
    ''' walks through the boxes left to right.
    ''' </summary>
    Private Sub txtVMiles1_KeyDown( _
        ByVal sender As Object, ByVal e As KeyEventArgs) Handles txtVMiles1.KeyDown

        If e.KeyCode = Keys.Escape Then
            cmdUpdateMileage.Focus()
            cmdUpdateMileage.Text = "Cancel"
            Call cmdUpdateMileage_Click(txtVMiles1, Nothing)
        ElseIf e.KeyCode = Keys.Enter Then
            cmdUpdateMileage.Focus()
            Call cmdUpdateMileage_Click(txtVMiles1, Nothing)
        ElseIf e.KeyCode = Keys.Right Then
            txtVMiles2.Focus()
        ElseIf (e.KeyCode < Keys.D0 Or e.KeyCode > Keys.D9) AndAlso (e.KeyCode < Keys.NumPad0 Or e.KeyCode > Keys.NumPad9) Then
            e.SuppressKeyPress = True
        Else
            cmdUpdateMileage.Enabled = True
            txtVMiles2.Focus()
        End If

    End Sub
    ''' <summary>
    ''' Same pattern as box 1, with Left going back to box 1 and digits advancing to box 3. Every
    ''' box passes txtVMiles1 as the sender on Escape and Enter.
    ''' </summary>
    Private Sub txtVMiles2_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles txtVMiles2.KeyDown

        If e.KeyCode = Keys.Escape Then
            cmdUpdateMileage.Focus()
            cmdUpdateMileage.Text = "Cancel"
            Call cmdUpdateMileage_Click(txtVMiles1, Nothing)
        ElseIf e.KeyCode = Keys.Enter Then
            cmdUpdateMileage.Focus()
            Call cmdUpdateMileage_Click(txtVMiles1, Nothing)
        ElseIf e.KeyCode = Keys.Left Then
            txtVMiles1.Focus()
        ElseIf e.KeyCode = Keys.Right Then
            txtVMiles3.Focus()
        ElseIf (e.KeyCode < Keys.D0 Or e.KeyCode > Keys.D9) AndAlso (e.KeyCode < Keys.NumPad0 Or e.KeyCode > Keys.NumPad9) Then
            e.SuppressKeyPress = True
        Else
            cmdUpdateMileage.Enabled = True
            txtVMiles3.Focus()
        End If

    End Sub
    ''' <summary>
    ''' Box 3: Left goes to box 2; Right and digits go to box 4.
    ''' </summary>
    Private Sub txtVMiles3_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles txtVMiles3.KeyDown

        If e.KeyCode = Keys.Escape Then
            cmdUpdateMileage.Focus()
            cmdUpdateMileage.Text = "Cancel"
            Call cmdUpdateMileage_Click(txtVMiles1, Nothing)
        ElseIf e.KeyCode = Keys.Enter Then
            cmdUpdateMileage.Focus()
            Call cmdUpdateMileage_Click(txtVMiles1, Nothing)
        ElseIf e.KeyCode = Keys.Left Then
            txtVMiles2.Focus()
        ElseIf e.KeyCode = Keys.Right Then
            txtVMiles4.Focus()
        ElseIf (e.KeyCode < Keys.D0 Or e.KeyCode > Keys.D9) AndAlso (e.KeyCode < Keys.NumPad0 Or e.KeyCode > Keys.NumPad9) Then
            e.SuppressKeyPress = True
        Else
            cmdUpdateMileage.Enabled = True
            txtVMiles4.Focus()
        End If

    End Sub
    ''' <summary>
    ''' Box 4: Left goes to box 3; Right and digits go to box 5.
    ''' </summary>
    Private Sub txtVMiles4_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles txtVMiles4.KeyDown

        If e.KeyCode = Keys.Escape Then
            cmdUpdateMileage.Focus()
            cmdUpdateMileage.Text = "Cancel"
            Call cmdUpdateMileage_Click(txtVMiles1, Nothing)
        ElseIf e.KeyCode = Keys.Enter Then
            cmdUpdateMileage.Focus()
            Call cmdUpdateMileage_Click(txtVMiles1, Nothing)
        ElseIf e.KeyCode = Keys.Left Then
            txtVMiles3.Focus()
        ElseIf e.KeyCode = Keys.Right Then
            txtVMiles5.Focus()
        ElseIf (e.KeyCode < Keys.D0 Or e.KeyCode > Keys.D9) AndAlso (e.KeyCode < Keys.NumPad0 Or e.KeyCode > Keys.NumPad9) Then
            e.SuppressKeyPress = True
        Else
            cmdUpdateMileage.Enabled = True
            txtVMiles5.Focus()
        End If

    End Sub
    ''' <summary>
    ''' Box 5: Left goes to box 4; Right and digits go to box 6.
    ''' </summary>
    Private Sub txtVMiles5_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles txtVMiles5.KeyDown

        If e.KeyCode = Keys.Escape Then
            cmdUpdateMileage.Focus()
            cmdUpdateMileage.Text = "Cancel"
            Call cmdUpdateMileage_Click(txtVMiles1, Nothing)
        ElseIf e.KeyCode = Keys.Enter Then
            cmdUpdateMileage.Focus()
            Call cmdUpdateMileage_Click(txtVMiles1, Nothing)
        ElseIf e.KeyCode = Keys.Left Then
            txtVMiles4.Focus()
        ElseIf e.KeyCode = Keys.Right Then
            txtVMiles6.Focus()
        ElseIf (e.KeyCode < Keys.D0 Or e.KeyCode > Keys.D9) AndAlso (e.KeyCode < Keys.NumPad0 Or e.KeyCode > Keys.NumPad9) Then
            e.SuppressKeyPress = True
        Else
            cmdUpdateMileage.Enabled = True
            txtVMiles6.Focus()
        End If

    End Sub
    ''' <summary>
    ''' Last box: Right and digits move focus to cmdUpdateMileage instead of to a seventh box.
    ''' </summary>
    Private Sub txtVMiles6_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles txtVMiles6.KeyDown

        If e.KeyCode = Keys.Escape Then
            cmdUpdateMileage.Focus()
            cmdUpdateMileage.Text = "Cancel"
            Call cmdUpdateMileage_Click(txtVMiles1, Nothing)
        ElseIf e.KeyCode = Keys.Enter Then
            cmdUpdateMileage.Focus()
            Call cmdUpdateMileage_Click(txtVMiles1, Nothing)
        ElseIf e.KeyCode = Keys.Left Then
            txtVMiles5.Focus()
        ElseIf e.KeyCode = Keys.Right Then
            cmdUpdateMileage.Focus()
        ElseIf (e.KeyCode < Keys.D0 Or e.KeyCode > Keys.D9) AndAlso (e.KeyCode < Keys.NumPad0 Or e.KeyCode > Keys.NumPad9) Then
            e.SuppressKeyPress = True
        Else
            cmdUpdateMileage.Enabled = True
            cmdUpdateMileage.Focus()
        End If


    End Sub

    ''' <summary>
    ''' While busy, the click is bounced to cmdHide. If the update button is enabled and still reads
    ''' "Update", cmdUpdateMileage_Click is called first with this box as sender, and focus then
    ''' returns here. The digit is selected in every case that gets past the busy check.
    ''' </summary>
    Private Sub txtVMiles1_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles txtVMiles1.MouseDown

        If Me.Cursor Is Cursors.WaitCursor Then
            cmdHide.Focus()
            Exit Sub
        End If

        If cmdUpdateMileage.Enabled And cmdUpdateMileage.Text = "Update" Then
            Call cmdUpdateMileage_Click(txtVMiles1, Nothing)
            txtVMiles1.Focus()
            txtVMiles1.SelectAll()
        End If
        txtVMiles1.SelectAll()


    End Sub
    ''' <summary>
    ''' Same as box 1's MouseDown, for box 2.
    ''' </summary>
    Private Sub txtVMiles2_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles txtVMiles2.MouseDown

        If Me.Cursor Is Cursors.WaitCursor Then
            cmdHide.Focus()
            Exit Sub
        End If

        If cmdUpdateMileage.Enabled And cmdUpdateMileage.Text = "Update" Then
            Call cmdUpdateMileage_Click(txtVMiles2, Nothing)
            txtVMiles2.Focus()
            txtVMiles2.SelectAll()
        End If
        txtVMiles2.SelectAll()

    End Sub
    ''' <summary>
    ''' Same as box 1's MouseDown, for box 3.
    ''' </summary>
    Private Sub txtVMiles3_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles txtVMiles3.MouseDown

        If Me.Cursor Is Cursors.WaitCursor Then
            cmdHide.Focus()
            Exit Sub
        End If

        If cmdUpdateMileage.Enabled And cmdUpdateMileage.Text = "Update" Then
            Call cmdUpdateMileage_Click(txtVMiles3, Nothing)
            txtVMiles3.Focus()
            txtVMiles3.SelectAll()
        End If
        txtVMiles3.SelectAll()

    End Sub
    ''' <summary>
    ''' Same as box 1's MouseDown, for box 4.
    ''' </summary>
    Private Sub txtVMiles4_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles txtVMiles4.MouseDown

        If Me.Cursor Is Cursors.WaitCursor Then
            cmdHide.Focus()
            Exit Sub
        End If

        If cmdUpdateMileage.Enabled And cmdUpdateMileage.Text = "Update" Then
            Call cmdUpdateMileage_Click(txtVMiles4, Nothing)
            txtVMiles4.Focus()
            txtVMiles4.SelectAll()
        End If
        txtVMiles4.SelectAll()

    End Sub
    ''' <summary>
    ''' Same as box 1's MouseDown, for box 5.
    ''' </summary>
    Private Sub txtVMiles5_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles txtVMiles5.MouseDown

        If Me.Cursor Is Cursors.WaitCursor Then
            cmdHide.Focus()
            Exit Sub
        End If

        If cmdUpdateMileage.Enabled And cmdUpdateMileage.Text = "Update" Then
            Call cmdUpdateMileage_Click(txtVMiles5, Nothing)
            txtVMiles5.Focus()
            txtVMiles5.SelectAll()
        End If
        txtVMiles5.SelectAll()

    End Sub
    ''' <summary>
    ''' Same as box 1's MouseDown, for box 6.
    ''' </summary>
    Private Sub txtVMiles6_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles txtVMiles6.MouseDown

        If Me.Cursor Is Cursors.WaitCursor Then
            cmdHide.Focus()
            Exit Sub
        End If

        If cmdUpdateMileage.Enabled And cmdUpdateMileage.Text = "Update" Then
            Call cmdUpdateMileage_Click(txtVMiles6, Nothing)
            txtVMiles6.Focus()
            txtVMiles6.SelectAll()
        End If
        txtVMiles6.SelectAll()

    End Sub

    Private Sub mnuTask_DeleteHighlighted_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuTask_DeleteHighlighted.Click
        Call Delete_HighLightedTasks()
    End Sub

    Private Sub TimerEngine_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerEngine.Tick

        Call picEngine.Refresh()

    End Sub
    ''' <summary>
    ''' Setting picEngine.Enabled is the single switch for the engine tab. Enabled shows the gauge,
    ''' runs TimerEngine and uses tab icon 0. Disabled hides both and picks a placeholder: not set
    ''' up gives picEngineNotSetup and icon 3, while set up gives picEngineError and icon 2. The tab
    ''' is addressed by index 1, so TabControl2 must have at least two pages.
    ''' </summary>
    Private Sub picEngine_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles picEngine.EnabledChanged
        If picEngine.Enabled = True Then
            TimerEngine.Enabled = True
            picEngine.Visible = True
            picEngineError.Visible = False
            picEngineNotSetup.Visible = False
            TabControl2.TabPages.Item(1).ImageIndex = 0
        Else
            TimerEngine.Enabled = False
            picEngine.Visible = False
            If xCV.EngineOil_Setup = False Then
                picEngineError.Visible = False
                picEngineNotSetup.Visible = True
                ' Refresh paints the placeholder at once rather than on a later paint cycle.
                picEngineNotSetup.Refresh()
                TabControl2.TabPages.Item(1).ImageIndex = 3
            Else
                picEngineError.Visible = True
                picEngineError.Refresh()
                picEngineNotSetup.Visible = False
                TabControl2.TabPages.Item(1).ImageIndex = 2
            End If
        End If
    End Sub
    ''' <summary>
    ''' Reapplies icon 3 whenever the not-set-up picture becomes visible while oil is not set up, by
    ''' whatever path it was shown.
    ''' </summary>
    Private Sub picEngineNotSetup_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles picEngineNotSetup.VisibleChanged
        If picEngineNotSetup.Visible = True And xCV.EngineOil_Setup = False Then
            TabControl2.TabPages.Item(1).ImageIndex = 3
        End If
    End Sub

#End Region

#Region "System Tray"

    ''' <summary>
    ''' The overview list never keeps focus; it is handed to cmdHide.
    ''' </summary>
    Private Sub lstOverview_GotFocus(sender As Object, e As System.EventArgs) Handles lstOverview.GotFocus
        cmdHide.Focus()
    End Sub

    'Main Form
    Private Sub NotifyIcon1_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NotifyIcon1.MouseDoubleClick

        ' Ignored when no vehicle is loaded (ID 0), none is selected in the combo, a delete is
        ' running or the form is busy. These are the same four tests SystemTrayMenu_Opening uses,
        ' so the double-click and the Open menu item agree. The window is restored to its
        ' remembered maximized or normal state and then activated.
        If xCV.ID = 0 Or cmbVehicles.SelectedIndex = -1 Or pbDeleteInProgress = True Or Me.Cursor <> Cursors.Default Then Exit Sub

        Me.Show()
        If pbMainWindowMaximized Then
            WindowState = FormWindowState.Maximized
        Else
            WindowState = FormWindowState.Normal
        End If
        Me.Activate()

    End Sub

    Private Sub mnuSystemTrayExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSystemTrayExit.Click
        Application.Exit()
    End Sub

    ''' <summary>
    ''' Rechecked each time the tray menu opens. When blocked, the mileage item gets the generic
    ''' caption and is disabled. Otherwise it shows the vehicle name, and the text box is refilled
    ''' with the current mileage, for example 123456 shown as "123,456".
    ''' </summary>
    Private Sub SystemTrayMenu_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles SystemTrayMenu.Opening
        If xCV.ID = 0 Or cmbVehicles.SelectedIndex = -1 Or pbDeleteInProgress = True Or Me.Cursor <> Cursors.Default Then
            mnuSystemTrayUpdateMileage.Enabled = False
            mnuSystemTrayUpdateMileage.Text = "Update Mileage"
            mnuOpenMain.Enabled = False
        Else
            mnuSystemTrayUpdateMileage.Enabled = True
            ToolStripTextBox1.Text = Format(xCV.CurrentMileage, "###,##0")
            mnuSystemTrayUpdateMileage.Text = xCV.Name
            mnuOpenMain.Enabled = True
        End If

    End Sub

    Private Sub ToolStripTextBox1_GotFocus(sender As Object, e As System.EventArgs) Handles ToolStripTextBox1.GotFocus
        ' SelectAll is deferred to TimerSystemTray rather than done here.
        TimerSystemTray.Enabled = True
    End Sub
    ''' <summary>
    ''' Enter commits the tray mileage. Non-numeric text is replaced by the current mileage, which
    ''' is reselected, and the menu stays open. Otherwise the value is stored, the vehicle row is
    ''' updated, the data is flagged as changed, it is saved if realtime saving is on, the vehicle
    ''' is reloaded and the menu closes.
    ''' </summary>
    Private Sub ToolStripTextBox1_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles ToolStripTextBox1.KeyDown

        If e.KeyCode = Keys.Enter Then

            If IsNumeric(ToolStripTextBox1.Text) = False Then
                ToolStripTextBox1.Text = Format(xCV.CurrentMileage, "###,##0")
                ToolStripTextBox1.SelectAll()
                Exit Sub
            End If
            ' CSng accepts the grouped text, so "123,456" becomes 123456; Single holds whole
            ' numbers exactly only up to 16,777,216.
            xCV.CurrentMileage = CSng(ToolStripTextBox1.Text)

            Dim FindVehicleRow As DataRow

            ' Rows.Find looks the row up by primary key, so the Vehicles table needs a primary key
            ' on the vehicle ID.
            FindVehicleRow = DB.Tables("Vehicles").Rows.Find(xCV.ID)
            FindVehicleRow("CurrentMileage") = xCV.CurrentMileage
            ' AcceptChanges leaves the row Unchanged straight after the edit, so the change is
            ' tracked through xActivity.DataChanged rather than through the row's state.
            FindVehicleRow.AcceptChanges()

            xActivity.DataChanged = True
            If xCS.SaveChangesRealtime = True Then Call SaveDatabase()
            Call Load_CurrentVehicle()
            SystemTrayMenu.Close()
        End If
    End Sub
    Private Sub ToolStripTextBox1_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles ToolStripTextBox1.KeyPress
        ' Stops the Enter character reaching the box after KeyDown has already acted on it.
        If e.KeyChar = ChrW(13) Then e.Handled = True
    End Sub
    Private Sub TimerSystemTray_Tick(sender As System.Object, e As System.EventArgs) Handles TimerSystemTray.Tick
        Call ToolStripTextBox1.SelectAll()
        TimerSystemTray.Enabled = False
    End Sub
    Private Sub mnuOpenMain_Click(sender As System.Object, e As System.EventArgs) Handles mnuOpenMain.Click
        ' Reuses the double-click handler, which never reads its event args, so passing Nothing is
        ' harmless.
        Call NotifyIcon1_MouseDoubleClick(Me, Nothing)
    End Sub

#End Region

#Region "Controls"

#Region "Toolstrip"

    ''' <summary>
    ''' The same frmNewPart instance serves new, modify and copy, differing only in the caption and
    ''' button text set here before it is shown. Because ShowDialog blocks, the WaitCursor stays on
    ''' Main until the dialog closes, and the tray and odometer guards treat the form as busy
    ''' meanwhile.
    ''' </summary>
    Private Sub tsbNewPart_Click(sender As System.Object, e As System.EventArgs) Handles tsbPart_Add.Click

        If pbDeleteInProgress = True Then Exit Sub
        Me.Cursor = Cursors.WaitCursor

        frmNewPart.Text = "New Part"
        frmNewPart.cmdAdd.Text = "  Create Part"
        Call frmNewPart.ShowDialog()

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Modify needs exactly one selected part; none or several do nothing.
    ''' </summary>
    Private Sub tsbEditPart_Click(sender As System.Object, e As System.EventArgs) Handles tsbPart_Edit.Click

        If pbDeleteInProgress = True Then Exit Sub
        If lstPartList.SelectedItems.Count <> 1 Then Exit Sub

        Me.Cursor = Cursors.WaitCursor

        frmNewPart.Text = "Modify Part"
        frmNewPart.cmdAdd.Text = "Save"
        Call frmNewPart.ShowDialog()

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Copy, like modify, needs exactly one selected part.
    ''' </summary>
    Private Sub tsbCopyPart_Click(sender As System.Object, e As System.EventArgs) Handles tsbPart_Copy.Click

        If pbDeleteInProgress = True Then Exit Sub
        If lstPartList.SelectedItems.Count <> 1 Then Exit Sub

        Me.Cursor = Cursors.WaitCursor

        frmNewPart.Text = "Copy Part"
        frmNewPart.cmdAdd.Text = "  Create Part"
        Call frmNewPart.ShowDialog()

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' With one part selected, the single-part prompt is used. With several, the multi-part prompt
    ''' is used, and the count picks the routine: 499 deletes directly and 500 or more uses the
    ''' progress version. The part details are cleared and cmdValueParts is hidden even when the
    ''' user declines.
    ''' </summary>
    Private Sub tsbDeletePart_Click(sender As System.Object, e As System.EventArgs) Handles tsbPart_Delete.Click

        If pbDeleteInProgress = True Then Exit Sub
        If lstPartList.SelectedItems.Count = 0 Then Exit Sub

        If lstPartList.SelectedItems.Count = 1 Then
            If Ask_DeletePart() = True Then Call Delete_SelectedPart()
        ElseIf lstPartList.SelectedItems.Count > 1 Then
            If Ask_DeleteParts() = True Then
                If lstPartList.SelectedItems.Count < 500 Then
                    Call Delete_SelectedPart()
                Else
                    Call Delete_SelectedPart_Progress()
                End If
            End If
        End If

        Call Clear_PartInfo()
        Me.cmdValueParts.Visible = False

    End Sub

    ''' <summary>
    ''' Modal dialog under the busy cursor, blocked during a delete.
    ''' </summary>
    Private Sub tsbMarkBroken_Click(sender As System.Object, e As System.EventArgs) Handles tsbPart_Broken.Click

        If pbDeleteInProgress = True Then Exit Sub
        Me.Cursor = Cursors.WaitCursor
        Call frmMarkBroken.ShowDialog()
        Me.Cursor = Cursors.Default

    End Sub

    Private Sub tsbPartSetup_Click(sender As System.Object, e As System.EventArgs) Handles tsbPart_Setup.Click

        If pbDeleteInProgress = True Then Exit Sub

        Me.Cursor = Cursors.WaitCursor
        Call frmPartSetup.ShowDialog()
        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Selects the customise tab by its Name "TabPage1" rather than by position, so reordering tabs
    ''' keeps this working. If no tab has that name, the dialog opens on whichever tab was last
    ''' selected.
    ''' </summary>
    Private Sub tsbPartView_Click(sender As System.Object, e As System.EventArgs) Handles tsbPart_View.Click

        If pbDeleteInProgress = True Then Exit Sub

        Me.Cursor = Cursors.WaitCursor

        For X As Integer = 0 To frmCustomize.TabControl1.TabCount - 1
            If frmCustomize.TabControl1.TabPages(X).Name = "TabPage1" Then
                frmCustomize.TabControl1.SelectedIndex = X
            End If
        Next
        Call frmCustomize.ShowDialog()

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Shown modelessly, so the cursor returns to Default straight away. A window already open but
    ''' minimized is restored and activated instead of staying hidden.
    ''' </summary>
    Private Sub tsbBrokenParts_Click(sender As System.Object, e As System.EventArgs) Handles tsbPart_ViewBroken.Click

        If pbDeleteInProgress = True Then Exit Sub
        Me.Cursor = Cursors.WaitCursor

        frmPartsBroken.Text = "Broken Parts - " & xCV.Name
        Call frmPartsBroken.Show()
        If frmPartsBroken.WindowState = FormWindowState.Minimized Then frmPartsBroken.WindowState = FormWindowState.Normal
        Call frmPartsBroken.Activate()

        Me.Cursor = Cursors.Default

    End Sub

#End Region

#Region "Quick Find"

#Region "Operation"

    ''' <summary>
    ''' Marks the main list as the search source in shared state, then dispatches on two settings.
    ''' QuickSearchType must be exactly "Begins With" or "Contains Text"; any other value searches
    ''' nothing. This handler does not check pbDeleteInProgress.
    ''' </summary>
    Private Sub tsbFind_Click(sender As System.Object, e As System.EventArgs) Handles tsbFind.Click
        psQuickSearchList = "Main"
        Select Case xCS.QuickSearchType
            Case "Begins With"
                If xCS.QuickSearchSingle = True Then
                    Call SearchParts_Single()
                Else
                    Call SearchParts_Multiple()
                End If
            Case "Contains Text"
                If xCS.QuickSearchSingle = True Then
                    Call SearchParts_InString_Single()
                Else
                    Call SearchParts_InString_Multiple()
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Only toggles the menu item; QuickFindToolStripMenuItem_CheckedChanged does the showing and
    ''' hiding.
    ''' </summary>
    Private Sub tsbFindPart_ButtonClick(sender As Object, e As System.EventArgs) Handles tsbPart_Find.ButtonClick

        If pbDeleteInProgress = True Then Exit Sub

        If QuickFindToolStripMenuItem.Checked = True Then
            QuickFindToolStripMenuItem.Checked = False
        Else
            QuickFindToolStripMenuItem.Checked = True
        End If

    End Sub

    ''' <summary>
    ''' The tooltip is blanked while the drop-down is open and restored here when it closes.
    ''' </summary>
    Private Sub tsbFindPart_DropDownClosed(sender As Object, e As System.EventArgs) Handles tsbPart_Find.DropDownClosed
        tsbPart_Find.ToolTipText = "Quick Find"
    End Sub

    Private Sub tsbFindPart_DropDownOpening(sender As Object, e As System.EventArgs) Handles tsbPart_Find.DropDownOpening
        tsbPart_Find.ToolTipText = ""
    End Sub

    ''' <summary>
    ''' During a delete, the quick-find box is forced hidden whatever the checked state. Otherwise,
    ''' checking shows and focuses the box and, when always-search is on in multiple mode, expands
    ''' the results; unchecking hides it and collapses them. DoEvents lets the visibility change be
    ''' processed before the expand or collapse runs, and pbResetQuickSearch is set afterwards on
    ''' both paths.
    ''' </summary>
    Private Sub QuickFindToolStripMenuItem_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles QuickFindToolStripMenuItem.CheckedChanged

        If pbDeleteInProgress = True Then
            lstPartList.Focus()
            txtFindPart.Visible = False
            tsbFind.Visible = False
            Exit Sub
        End If

        If QuickFindToolStripMenuItem.Checked = True Then
            txtFindPart.Visible = True
            tsbFind.Visible = True
            txtFindPart.Focus()
            Application.DoEvents()
            If xCS.QuickSearchAlways = True And xCS.QuickSearchSingle = False Then Call Expand_QuickFind(True)
        Else
            lstPartList.Focus()
            txtFindPart.Visible = False
            tsbFind.Visible = False
            Application.DoEvents()
            Call Collapse_QuickFind(True)
        End If
        pbResetQuickSearch = True

    End Sub

    Private Sub QuickFindOptionsToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles QuickFindOptionsToolStripMenuItem.Click
        If pbDeleteInProgress = True Then Exit Sub
        Me.Cursor = Cursors.WaitCursor

        ' Same tab-by-name lookup as the part view button, here for the tab named "TabQuickFind".
        For X As Integer = 0 To frmOptions.TabControl1.TabCount - 1
            If frmOptions.TabControl1.TabPages(X).Name = "TabQuickFind" Then
                frmOptions.TabControl1.SelectedIndex = X
            End If
        Next
        Call frmOptions.ShowDialog()

        Me.Cursor = Cursors.Default
    End Sub

#End Region

    Private Sub txtFindPart_GotFocus(sender As Object, e As System.EventArgs) Handles txtFindPart.GotFocus
        txtFindPart.SelectAll()
    End Sub
    ''' <summary>
    ''' Enter runs the same search as the Find button; other keys pass through untouched.
    ''' </summary>
    Private Sub txtFindPart_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtFindPart.KeyDown
        If e.KeyCode <> Keys.Return Then Exit Sub
        Call tsbFind_Click(Me, Nothing)
        e.Handled = True
    End Sub
    Private Sub txtFindPart_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtFindPart.KeyPress
        ' Swallows the Enter character that follows the KeyDown search.
        If e.KeyChar = ChrW(13) Then e.Handled = True
    End Sub
    Private Sub txtFindPart_TextChanged(sender As Object, e As System.EventArgs) Handles txtFindPart.TextChanged
        ' Trim makes a box holding only spaces count as empty, which also triggers
        ' UnColorPartList.
        If Trim(txtFindPart.Text) = "" Then Call UnColorPartList()
    End Sub

#End Region

#End Region

End Class
