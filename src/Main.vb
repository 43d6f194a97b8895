Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.Data.OleDb
Partial Public Class Main
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	''' <summary>
	''' The Windows Forms designer rewrites this region, so hand edits here can be lost. The fields
	''' are declared WithEvents so handler methods can bind to them with Handles clauses. Assigning
	''' a different control to one of these fields moves those handlers onto the new instance and
	''' detaches them from the old one.
	''' </summary>
	Friend WithEvents Label10 As System.Windows.Forms.Label
	Friend WithEvents cmdOilClearHistory As System.Windows.Forms.Button
	Friend WithEvents cmdOilChange As System.Windows.Forms.Button
	Friend WithEvents picEngine As System.Windows.Forms.PictureBox
	Friend WithEvents Tasks As System.Windows.Forms.TabPage
	Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
	Friend WithEvents cbHP As System.Windows.Forms.CheckBox
	Friend WithEvents lstTasks As System.Windows.Forms.ListView
	Friend WithEvents ColumnHeader9 As System.Windows.Forms.ColumnHeader
	Friend WithEvents ColumnHeader10 As System.Windows.Forms.ColumnHeader
	Friend WithEvents cmdAddTask As System.Windows.Forms.Button
	Friend WithEvents txtTask As System.Windows.Forms.TextBox
	Friend WithEvents ToolStrip2 As System.Windows.Forms.ToolStrip
	Friend WithEvents tsbPart_Add As System.Windows.Forms.ToolStripButton
	Friend WithEvents tsbPart_Edit As System.Windows.Forms.ToolStripButton
	Friend WithEvents tsbPart_Copy As System.Windows.Forms.ToolStripButton
	Friend WithEvents tsbPart_Delete As System.Windows.Forms.ToolStripButton
	Friend WithEvents tsbPart_View As System.Windows.Forms.ToolStripButton
	Friend WithEvents tsbPart_Setup As System.Windows.Forms.ToolStripButton
	Friend WithEvents tsbPart_ViewBroken As System.Windows.Forms.ToolStripButton
	Friend WithEvents tsbPart_Broken As System.Windows.Forms.ToolStripButton
	Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
	Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
	Friend WithEvents txtFindPart As System.Windows.Forms.ToolStripTextBox
	Friend WithEvents tsbFind As System.Windows.Forms.ToolStripButton
	Friend WithEvents cmdCancelTask As System.Windows.Forms.Button
	''' <summary>
	''' dlgOpen, dlgSave and imgStatus are Public, not Friend, so code outside this assembly can
	''' reach them. Narrowing their access would break any such caller.
	''' </summary>
	Public WithEvents dlgOpen As System.Windows.Forms.OpenFileDialog
	Public WithEvents dlgSave As System.Windows.Forms.SaveFileDialog
	Friend WithEvents tsbPart_Find As System.Windows.Forms.ToolStripSplitButton
	Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
	Friend WithEvents TimerLoadVehicle As System.Windows.Forms.Timer
	Friend WithEvents SystemTrayMenu As System.Windows.Forms.ContextMenuStrip
	Friend WithEvents mnuOpenMain As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents ToolStripSeparator11 As System.Windows.Forms.ToolStripSeparator
	Friend WithEvents mnuSystemTrayUpdateMileage As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents ToolStripTextBox1 As System.Windows.Forms.ToolStripTextBox
	Friend WithEvents ToolStripSeparator12 As System.Windows.Forms.ToolStripSeparator
	Friend WithEvents mnuSystemTrayExit As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents imgStatus As System.Windows.Forms.ImageList
	Friend WithEvents PartListMenu As System.Windows.Forms.ContextMenuStrip
	Friend WithEvents mnuPart_Edit As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents mnuPart_Copy As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents ToolStripSeparator13 As System.Windows.Forms.ToolStripSeparator
	Friend WithEvents mnuPart_Broken As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents ToolStripSeparator14 As System.Windows.Forms.ToolStripSeparator
#End Region 

#Region "Start and Database"

    ''' <summary>
    ''' Startup runs in a fixed order: settings, then the database, then pbStartupComplete, then the
    ''' last tab and the update check. lstPartList_ColumnWidthChanged stores widths only once
    ''' pbStartupComplete is True, so width changes made while the window is being built are never
    ''' written to the registry.
    ''' </summary>
    Private Sub Main_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The results browser starts collapsed, as frmPartsBroken's does.
        lstResults.Height = 0
        Call LoadSettings()
        Me.TopMost = xCS.AlwaysOnTop

        ' The remembered database opens directly. Without one, or when its file is gone, the user
        ' creates or opens one first.
        DBfile = CStr(RegSettings.GetValue("DBfile", ""))
        If DBfile <> "" AndAlso My.Computer.FileSystem.FileExists(DBfile) Then
            Call ActivateConnection()
        Else
            ' If the dialog ends without DBfile naming an existing file, the window stays as
            ' Disable_MainWindow left it and DB stays Nothing. The File and Tools menus,
            ' FormClosing and the Save As item all test DB for Nothing before using it.
            Call Disable_MainWindow()
            Call frmNoDatabase.ShowDialog()
            ' Create writes the new file without loading it; Open has already loaded its file.
            If IsNothing(DB) AndAlso My.Computer.FileSystem.FileExists(DBfile) Then Call ActivateConnection()
        End If

        ' The flag is set only after the database step, whichever branch ran. Handlers that must
        ' not act during loading test it.
        pbStartupComplete = True
        ' ActivateConnection ran before startup was complete, so the remembered tab is chosen now.
        If Not IsNothing(DB) And xCS.RememberLastVehicle And xCS.RememberLastVehicleWindow Then Call Select_LastVehicleWindow()
        ' A new version is looked for once, when the window has had time to come up.
        Call Updater.CheckUpdates(5000)
    End Sub

    ''' <summary>
    ''' Writes the whole DataSet over DBfile and clears the dirty flag. Every handler that sets
    ''' xActivity.DataChanged calls this at once when xCS.SaveChangesRealtime is True. Otherwise the
    ''' change waits for File &gt; Save or for the prompt in Main_FormClosing.
    ''' </summary>
    Public Sub SaveDatabase()
        ' The schema goes with the data, so ActivateConnection reads keys, auto-increment and the
        ' cascade relations back.
        DB.WriteXml(DBfile, XmlWriteMode.WriteSchema)
        ' mnuFile_DropDownOpening enables Save from this flag, so clearing it greys Save out until
        ' the next change.
        xActivity.DataChanged = False
    End Sub

    ''' <summary>
    ''' pbCancelSave is set True before the dialog, and only dlgSave_FileOk sets it False. Closing
    ''' the dialog with Cancel leaves it True, and the method exits without touching DBfile.
    ''' </summary>
    Private Sub mnuNewDatabase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuNewDatabase.Click
        pbCancelSave = True
        dlgSave.FileName = "New Vehicle Database"
        dlgSave.ShowDialog()
        If pbCancelSave Then Exit Sub
        DBfile = dlgSave.FileName
        CreateDatabase(DBfile)
        ' The new path is stored before activation, so it is the file Main_Load finds at the next
        ' start.
        RegSettings.SetValue("DBfile", DBfile)
        Call ActivateConnection()
    End Sub

    ''' <summary>
    ''' Same flag pattern as New. pbCancelOpen stays True unless dlgOpen_FileOk accepted a file,
    ''' which happens only after VerifyDatabase passes.
    ''' </summary>
    Private Sub mnuOpenDatabase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOpenDatabase.Click
        pbCancelOpen = True
        If DBfile <> "" Then
            ' With a current database the dialog starts in that file's folder with its name filled
            ' in. Otherwise GetFile is called with no arguments.
            GetFile(My.Computer.FileSystem.GetParentPath(DBfile), My.Computer.FileSystem.GetName(DBfile))
        Else
            GetFile()
        End If
        If pbCancelOpen = True Then Exit Sub
        ' dlgOpen_FileOk stored the accepted path in the settings.
        DBfile = RegSettings.GetValue("DBfile")
        Call ActivateConnection()
    End Sub

    ''' <summary>
    ''' Runs before the open dialog closes. A file that is not a database keeps the dialog open for
    ''' another choice.
    ''' </summary>
    Private Sub dlgOpen_FileOk(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles dlgOpen.FileOk
        If VerifyDatabase(dlgOpen.FileName) = False Then
            MsgBox("This is not an Auto Monitor database", MsgBoxStyle.Critical, "Invalid Database")
            e.Cancel = True
            Exit Sub
        End If
        RegSettings.SetValue("DBfile", dlgOpen.FileName)
        ' Clearing the flag is the only way mnuOpenDatabase_Click goes on past its check.
        pbCancelOpen = False
    End Sub

    ''' <summary>
    ''' FileOk fires only when the user confirms a name, so pbCancelSave turns False only on a real
    ''' choice. New and Save As both depend on this.
    ''' </summary>
    Private Sub dlgSave_FileOk(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles dlgSave.FileOk
        pbCancelSave = False
    End Sub

    Private Sub mnuSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSave.Click
        Call SaveDatabase()
    End Sub

    ''' <summary>
    ''' The copy is written before frmSelectFileCopy is shown, so the file exists whichever choice
    ''' the user makes there.
    ''' </summary>
    Private Sub mnuSaveAs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSaveAs.Click
        pbCancelSave = True
        dlgSave.FileName = My.Computer.FileSystem.GetName(DBfile)
        dlgSave.ShowDialog()
        If pbCancelSave Then Exit Sub
        DB.WriteXml(dlgSave.FileName, XmlWriteMode.WriteSchema)
        ' Only "New Copy" moves DBfile to the copy, which then holds every change.
        Call frmSelectFileCopy.ShowDialog()
        ' DataChanged is cleared only when DBfile now names the copy just written, since only then
        ' does the file behind DBfile match memory. If DBfile still names the old file, its
        ' unsaved changes stay flagged.
        If DBfile = dlgSave.FileName Then xActivity.DataChanged = False
        ' The registry and the status bar always show DBfile, whichever of the two files it names
        ' after the choice.
        RegSettings.SetValue("DBfile", DBfile)
        SB1.Items(0).Text = "   " & DBfile
    End Sub

    Private Sub mnuExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' There are three outcomes. Unsaved changes with realtime saving off prompt Yes/No/Cancel.
    ''' Nothing pending with a database open saves anyway. Unsaved changes with realtime saving on
    ''' fall through with no save. Cancel stops the close before any window bounds are stored.
    ''' </summary>
    Private Sub Main_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If xActivity.DataChanged = True And xCS.SaveChangesRealtime = False Then
            Select Case MsgBox("Save changes to the database before closing?", MsgBoxStyle.Question Or MsgBoxStyle.YesNoCancel, "Auto Monitor")
                Case MsgBoxResult.Yes : Call SaveDatabase()
                Case MsgBoxResult.Cancel : e.Cancel = True : Exit Sub
            End Select
        ElseIf xActivity.DataChanged = False And Not IsNothing(DB) Then
            ' Nothing is pending, but the vehicle chosen last lives in the file's Settings table.
            Call SaveDatabase()
        End If
        ' A minimized or maximized window keeps the last normal bounds in the registry.
        If Me.WindowState = FormWindowState.Normal Then
            RegSettings.SetValue("WindowWidth", Me.Width)
            RegSettings.SetValue("WindowHeight", Me.Height)
            RegSettings.SetValue("WindowLeft", Me.Left)
            RegSettings.SetValue("WindowTop", Me.Top)
            ' Flush pushes the four bounds to the registry now, rather than whenever the key is
            ' closed.
            RegSettings.Flush()
        End If
        ' Hiding the tray icon on exit removes it from the notification area at once.
        NotifyIcon1.Visible = False
    End Sub

    ''' <summary>
    ''' Both items are re-evaluated each time the File menu opens, so they track the current flag
    ''' and database.
    ''' </summary>
    Private Sub mnuFile_DropDownOpening(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuFile.DropDownOpening
        mnuSave.Enabled = xActivity.DataChanged
        mnuSaveAs.Enabled = Not IsNothing(DB)
    End Sub

#End Region

#Region "Menus"

    Private Sub mnuView_DropDownOpening(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuView.DropDownOpening
        ' xCV.ID of 0 stands for no current vehicle, the same test the vehicle, oil and mileage
        ' handlers use to refuse work.
        mnuBrokenParts.Enabled = (xCV.ID <> 0)
        mnuCenterScreen.Enabled = (Me.WindowState = FormWindowState.Normal)
        ' The checks are refreshed from xCS each time the menu opens, so they reflect the setting
        ' even if it changed elsewhere.
        mnuAlwaysOnTop.Checked = xCS.AlwaysOnTop
        mnuHideWhenMinimized.Checked = xCS.HideWhenMinimized
    End Sub

    Private Sub mnuTools_DropDownOpening(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuTools.DropDownOpening
        mnuPartSetup.Enabled = Not IsNothing(DB)
        mnuCustomize.Enabled = Not IsNothing(DB)
    End Sub

    ''' <summary>
    ''' Menu items reuse the toolbar handlers, passing Me and Nothing as the sender and event
    ''' arguments.
    ''' </summary>
    Private Sub mnuBrokenParts_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuBrokenParts.Click
        Call tsbBrokenParts_Click(Me, Nothing)
    End Sub

    Private Sub mnuCenterScreen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCenterScreen.Click
        Call CenterScreen()
    End Sub

    Private Sub mnuAlwaysOnTop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAlwaysOnTop.Click
        ' CheckOnClick has already flipped the check.
        xCS.AlwaysOnTop = mnuAlwaysOnTop.Checked
        Me.TopMost = xCS.AlwaysOnTop
        RegOptions.SetValue("AlwaysOnTop", xCS.AlwaysOnTop)
    End Sub

    ''' <summary>
    ''' The option takes effect at the next minimize, where Main_Resize reads it; as with
    ''' AlwaysOnTop, CheckOnClick has already flipped the check.
    ''' </summary>
    Private Sub mnuHideWhenMinimized_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHideWhenMinimized.Click
        xCS.HideWhenMinimized = mnuHideWhenMinimized.Checked
        RegOptions.SetValue("HideWhenMinimized", xCS.HideWhenMinimized)
    End Sub

    Private Sub mnuPartSetup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPartSetup.Click
        Call tsbPartSetup_Click(Me, Nothing)
    End Sub

    Private Sub mnuCustomize_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCustomize.Click
        Call tsbPartView_Click(Me, Nothing)
    End Sub

    Private Sub mnuOptions_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOptions.Click
        ' No dialog is opened while a delete is running. Most handlers in this class begin with
        ' the same pbDeleteInProgress guard.
        If pbDeleteInProgress = True Then Exit Sub
        Me.Cursor = Cursors.WaitCursor
        Call frmOptions.ShowDialog()
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub mnuAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAbout.Click
        MsgBox(My.Application.Info.Title & " " & My.Application.Info.Version.ToString, MsgBoxStyle.Information, "About")
    End Sub

#End Region

#Region "Window"

    ''' <summary>
    ''' Minimizing with HideWhenMinimized on swaps the taskbar window for the tray icon. Any other
    ''' state hides the icon again, so the icon is only ever visible while the window is hidden.
    ''' </summary>
    Private Sub Main_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        If Me.WindowState = FormWindowState.Minimized Then
            If xCS.HideWhenMinimized = True Then
                NotifyIcon1.Visible = True
                Me.Hide()
            End If
        Else
            ' The tray brings the window back to the state it had before it was minimized.
            pbMainWindowMaximized = (Me.WindowState = FormWindowState.Maximized)
            NotifyIcon1.Visible = False
        End If
    End Sub

    Private Sub PB1_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles PB1.VisibleChanged
        ' The cancel button and status label appear only while the progress bar is visible.
        cmdCancelTask.Visible = PB1.Visible
        cmdCancelTask.Enabled = PB1.Visible
        lblStatus.Visible = PB1.Visible
    End Sub

    Private Sub cmdCancelTask_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancelTask.Click
        cmdCancelTask.Enabled = False
        ' The running task reads pbCancelTask and stops.
        pbCancelTask = True
        lblStatus.Text = "Canceling..."
        ' SB1 is repainted at once so the new status text shows without waiting for the next
        ' normal paint.
        SB1.Refresh()
    End Sub

    Private Sub Track_Opacity_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles Track_Opacity.Scroll
        ' The track bar value is read as a percentage: a value of 75 gives an Opacity of 0.75.
        Me.Opacity = Track_Opacity.Value / 100
    End Sub

#End Region

#Region "Vehicles"

    ''' <summary>
    ''' The item count before the dialog tells whether a vehicle was created. Only a longer list
    ''' leads to a selection.
    ''' </summary>
    Private Sub tsbVehicle_Add_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbVehicle_Add.Click
        If pbDeleteInProgress = True Then Exit Sub
        Dim intCount As Integer = cmbVehicles.Items.Count
        Me.Cursor = Cursors.WaitCursor
        frmNewVehicle.Text = "New Vehicle"
        frmNewVehicle.cmdAdd.Text = "Create"
        Call frmNewVehicle.ShowDialog()
        Me.Cursor = Cursors.Default
        ' The form adds the vehicle to the list without selecting it. The newest VehicleList row
        ' is the one just created.
        If cmbVehicles.Items.Count > intCount Then
            With DB.Tables("VehicleList")
                ' Setting SelectedItem raises cmbVehicles_SelectedIndexChanged, which starts
                ' TimerLoadVehicle, so the new vehicle is loaded through the usual path.
                cmbVehicles.SelectedItem = .Rows(.Rows.Count - 1).Item("Name")
            End With
        End If
    End Sub

    ''' <summary>
    ''' The same frmNewVehicle instance serves Add and Edit. Only the caption and the button text
    ''' set before ShowDialog differ here.
    ''' </summary>
    Private Sub tsbVehicle_Edit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbVehicle_Edit.Click
        If pbDeleteInProgress = True Or xCV.ID = 0 Then Exit Sub
        Me.Cursor = Cursors.WaitCursor
        frmNewVehicle.Text = "Modify Vehicle"
        frmNewVehicle.cmdAdd.Text = "Save"
        Call frmNewVehicle.ShowDialog()
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub tsbVehicle_Delete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbVehicle_Delete.Click
        If pbDeleteInProgress = True Or xCV.ID = 0 Then Exit Sub
        If Ask_DeleteVehicle() = False Then Exit Sub
        ' The relations cascade the delete to the vehicle's list entry, parts, broken parts, tasks
        ' and oil records.
        DB.Tables("Vehicles").Rows.Find(xCV.ID).Delete()
        ' AcceptChanges commits the delete at once, so the row and its cascaded children leave
        ' their tables rather than staying marked Deleted.
        DB.AcceptChanges()
        Call Load_AllVehicles()
        Call Clear_CurrentVehicle()
        Call Disable_MainWindow()
        ' No vehicle is selected now, so none is restored at the next open.
        Call Save_LastVehicleSelected()
        xActivity.DataChanged = True
        If xCS.SaveChangesRealtime = True Then Call SaveDatabase()
    End Sub

    Private Sub cmbVehicles_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbVehicles.SelectedIndexChanged
        ' Index -1 means nothing is selected, so there is nothing to load.
        If cmbVehicles.SelectedIndex = -1 Then Exit Sub
        ' The load waits for the timer so the drop-down has closed before the window fills.
        TimerLoadVehicle.Enabled = True
    End Sub

    Private Sub TimerLoadVehicle_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerLoadVehicle.Tick
        ' The timer is stopped first so each selection produces one load. The index is checked
        ' again because the selection can be cleared while the timer waits.
        TimerLoadVehicle.Enabled = False
        If cmbVehicles.SelectedIndex = -1 Then Exit Sub
        Call Load_CurrentVehicle()
        Call Enable_MainWindow()
        ' This save runs after every load, so the Settings table always names the vehicle last
        ' shown. Main_FormClosing writes the file even when nothing else changed.
        Call Save_LastVehicleSelected()
    End Sub

    Private Sub TabControl2_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabControl2.SelectedIndexChanged
        ' Stored on every tab change. Main_Load restores it only when a database is open and both
        ' remember options are on.
        RegSettings.SetValue("LastVehicleWindow", TabControl2.SelectedIndex)
    End Sub

#End Region

#Region "Mileage"

    ''' <summary>
    ''' "Update" starts an edit of the six digit boxes, "Cancel" drops it, and any other caption
    ''' applies the digits as the vehicle's mileage.
    ''' </summary>
    Private Sub cmdUpdateMileage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUpdateMileage.Click
        ' Mileage cannot be edited with no vehicle loaded.
        If xCV.ID = 0 Then Exit Sub
        Select Case cmdUpdateMileage.Text
            Case "Update"
                ' The six boxes together hold the mileage. For the edit they are made writable and
                ' given normal black-on-white colors.
                For Each Box As TextBox In New TextBox() {txtVMiles1, txtVMiles2, txtVMiles3, txtVMiles4, txtVMiles5, txtVMiles6}
                    Box.ReadOnly = False
                    Box.BackColor = Color.White
                    Box.ForeColor = Color.Black
                Next
                ' With the caption now Save, the next click falls to the Case Else branch and
                ' applies the digits.
                cmdUpdateMileage.Text = "Save"
                txtVMiles1.Focus()
            ' Whatever sets the caption to Cancel, this branch discards the edited digits and
            ' reloads the stored mileage into the boxes.
            Case "Cancel"
                Call Clear_CurrentMileage()
                Call Load_CurrentMileage()
            ' Any caption other than Update and Cancel, Save included, applies the digits.
            Case Else
                Call Apply_CurrentMileage()
                ' The parts' mileage, the oil miles and the summary follow the new mileage.
                Call Load_CurrentVehicle()
        End Select
    End Sub

#End Region

#Region "Engine Oil"

    ''' <summary>
    ''' cmdOilChange and cmdSetupOil share this handler. The same frmOilChange is shown either way,
    ''' captioned by whether oil is already set up for the current vehicle.
    ''' </summary>
    Private Sub cmdOilChange_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOilChange.Click, cmdSetupOil.Click
        If pbDeleteInProgress = True Or xCV.ID = 0 Then Exit Sub
        Me.Cursor = Cursors.WaitCursor
        If xCV.EngineOil_Setup = True Then
            frmOilChange.Text = "Oil Change"
        Else
            frmOilChange.Text = "Oil Setup"
        End If
        Call frmOilChange.ShowDialog()
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' The same frmOilChange instance is reused here with a third caption.
    ''' </summary>
    Private Sub cmdOilEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOilEdit.Click
        If pbDeleteInProgress = True Then Exit Sub
        Me.Cursor = Cursors.WaitCursor
        frmOilChange.Text = "Edit Current Oil"
        Call frmOilChange.ShowDialog()
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub cmdOilClearHistory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOilClearHistory.Click
        ' Nothing is deleted unless the user confirms. Afterwards the oil list is rebuilt from the
        ' table and the usual change-and-save steps follow.
        If Ask_ClearOil() = False Then Exit Sub
        Call Delete_OilHistory()
        Call Load_OilChanges()
        xActivity.DataChanged = True
        If xCS.SaveChangesRealtime = True Then Call SaveDatabase()
    End Sub

#End Region

#Region "Tasks"

    Private Sub cmdAddTask_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAddTask.Click
        Call AddTask()
        ' This is the common change pattern: flag the data as changed, then save at once only when
        ' realtime saving is on.
        xActivity.DataChanged = True
        If xCS.SaveChangesRealtime = True Then Call SaveDatabase()
    End Sub

    Private Sub cbHP_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbHP.GotFocus
        ' While cbHP has focus, Enter clicks cmdAddTask. When it loses focus the form has no
        ' accept button, so Enter elsewhere does nothing special.
        Me.AcceptButton = cmdAddTask
    End Sub

    Private Sub cbHP_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbHP.LostFocus
        Me.AcceptButton = Nothing
    End Sub

    Private Sub lstTasks_ItemChecked(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckedEventArgs) Handles lstTasks.ItemChecked
        ' Checks made while the loader builds the list are not the user's.
        If xActivity.LoadingTaskList = True Then Exit Sub
        ' The item's Tag holds the task row's primary key, which Rows.Find needs.
        With DB.Tables("Tasks").Rows.Find(e.Item.Tag)
            .Item("Completed") = e.Item.Checked
            ' Checking stamps today's date. Unchecking stores DBNull, so the column is empty
            ' rather than holding an old completion date.
            If e.Item.Checked Then .Item("DateCompleted") = Date.Today Else .Item("DateCompleted") = DBNull.Value
            ' Accepting the row's changes commits them at once, as the vehicle delete does for the
            ' whole DataSet.
            .AcceptChanges()
        End With
        ' Rebuilding the list sets item checks again, which is what the LoadingTaskList guard at
        ' the top is for.
        Call Load_VehicleTasks()
        Call List_OverView()
        xActivity.DataChanged = True
        If xCS.SaveChangesRealtime = True Then Call SaveDatabase()
    End Sub

    Private Sub lstTasks_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lstTasks.KeyDown
        ' Delete does what the list's menu item "Delete Highlighted" does.
        If e.KeyCode = Keys.Delete Then Call Delete_HighLightedTasks()
    End Sub

    Private Sub mnuTask_DeleteCompleted_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTask_DeleteCompleted.Click
        Call Delete_CompletedTasks()
    End Sub

    Private Sub mnuCustomizeTaskView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCustomizeTaskView.Click
        If pbDeleteInProgress = True Then Exit Sub
        Me.Cursor = Cursors.WaitCursor
        ' The Tasks page is found by its Name rather than a fixed index, so the right page opens
        ' even if frmCustomize's tabs are reordered.
        For X As Integer = 0 To frmCustomize.TabControl1.TabCount - 1
            If frmCustomize.TabControl1.TabPages(X).Name = "TabPage4" Then frmCustomize.TabControl1.SelectedIndex = X
        Next
        Call frmCustomize.ShowDialog()
        Me.Cursor = Cursors.Default
    End Sub

#End Region

#Region "Part List"

    ''' <summary>
    ''' Set by lstPartList_ColumnReordered and consumed by TimerSaveColumnSizes_Tick. The tick
    ''' rewrites the stored column order only while this is True.
    ''' </summary>
    Dim PartListReorder As Boolean
    ''' <summary>
    ''' True when a reorder moved a column into or out of display position 0. The timer tick then
    ''' reloads the settings and rebuilds the part list.
    ''' </summary>
    Dim FirstHeader As Boolean
    ''' <summary>
    ''' Column index and direction of the last header sort. Both are also written to the registry
    ''' for the next rebuild.
    ''' </summary>
    Dim psPartListSortColumn As Integer
    Dim psPartListSortOrder As SortOrder
    ''' <summary>
    ''' Each quick-find mode remembers its last search text, and the in-string modes also a start
    ''' row. Repeating the same text continues from there, while new text restarts at row 0.
    ''' </summary>
    Dim psPartQuickFind_InString_Single As String
    Dim psPartQuickFind_InString_Multiple As String
    Dim piPartQuickFind_InString_Single As Integer
    Dim piPartQuickFind_InString_Multiple As Integer
    Dim psPartQuickFind_Single As String

    ''' <summary>
    ''' With no selection the menu does not open. Edit, Copy and Broken are enabled only for exactly
    ''' one part. Delete is enabled in that case and otherwise left as it was.
    ''' </summary>
    Private Sub mnuPartListMenu_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles PartListMenu.Opening
        If lstPartList.SelectedItems.Count = 0 Then e.Cancel = True
        If lstPartList.SelectedItems.Count > 1 Then
            mnuPart_Edit.Enabled = False
            mnuPart_Copy.Enabled = False
            mnuPart_Broken.Enabled = False
        Else
            mnuPart_Edit.Enabled = True
            mnuPart_Copy.Enabled = True
            mnuPart_Broken.Enabled = True
            mnuPart_Delete.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Each menu item forwards to the matching toolbar handler with Me and Nothing.
    ''' </summary>
    Private Sub mnuPartEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPart_Edit.Click
        tsbEditPart_Click(Me, Nothing)
    End Sub
    Private Sub mnuPartCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPart_Copy.Click
        tsbCopyPart_Click(Me, Nothing)
    End Sub
    Private Sub mnuPartBroken_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPart_Broken.Click
        tsbMarkBroken_Click(Me, Nothing)
    End Sub
    Private Sub mnuPartDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPart_Delete.Click
        tsbDeletePart_Click(Me, Nothing)
    End Sub
    ''' <summary>
    ''' Loads the one selected part into xCP and the info panes, as frmPartsBroken's
    ''' ItemSelectionChanged does for xBP. frmNewPart calls this after an add or an edit.
    ''' </summary>
    Public Sub lstPartList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstPartList.Click, lstPartList.ItemSelectionChanged
        If pbDeleteInProgress = True Then Exit Sub
        If lstPartList.SelectedItems.Count = 1 Then
            ' cmdValueParts shows only while several parts are selected. A single selection hides
            ' it.
            If cmdValueParts.Visible = True Then cmdValueParts.Visible = False
            Clear_PartInfo()
            ' A different part, or a forced reset through pbResetPartMemory, reloads xCP from the
            ' table row. The same part keeps the xCP already in memory and only redraws the panes.
            If xCP.ID <> lstPartList.SelectedItems.Item(0).Tag Or pbResetPartMemory = True Then
                Call Get_Part(lstPartList.SelectedItems.Item(0).Tag)
                pbResetPartMemory = False
            Else
                Call Get_SamePart(lstPartList.SelectedItems.Item(0).Tag)
            End If
        End If
        ' With several parts selected the panes are emptied and the button that totals their price
        ' and value appears.
        If lstPartList.SelectedItems.Count > 1 Then
            Clear_PartInfo()
            If cmdValueParts.Visible = False Then cmdValueParts.Visible = True
        End If
    End Sub
    Private Sub lstPartList_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstPartList.DoubleClick
        ' Double-click opens the editor only for exactly one part.
        If lstPartList.SelectedItems.Count <> 1 Or pbDeleteInProgress = True Then Exit Sub
        tsbEditPart_Click(Me, Nothing)
    End Sub
    ''' <summary>
    ''' The toolbar buttons follow the selection count. Zero disables all four, one enables all
    ''' four, and several leave only Delete enabled. Each button is written only when its state
    ''' differs.
    ''' </summary>
    Public Sub lstPartList_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstPartList.SelectedIndexChanged
        If pbDeleteInProgress = True Then Exit Sub
        If lstPartList.SelectedItems.Count > 1 Then
            If tsbPart_Edit.Enabled = True Then tsbPart_Edit.Enabled = False
            If tsbPart_Copy.Enabled = True Then tsbPart_Copy.Enabled = False
            If tsbPart_Broken.Enabled = True Then tsbPart_Broken.Enabled = False
            If tsbPart_Delete.Enabled = False Then tsbPart_Delete.Enabled = True
        ElseIf lstPartList.SelectedItems.Count = 1 Then
            If tsbPart_Edit.Enabled = False Then tsbPart_Edit.Enabled = True
            If tsbPart_Copy.Enabled = False Then tsbPart_Copy.Enabled = True
            If tsbPart_Broken.Enabled = False Then tsbPart_Broken.Enabled = True
            If tsbPart_Delete.Enabled = False Then tsbPart_Delete.Enabled = True
        ElseIf lstPartList.SelectedItems.Count = 0 Then
            If tsbPart_Edit.Enabled = True Then tsbPart_Edit.Enabled = False
            If tsbPart_Copy.Enabled = True Then tsbPart_Copy.Enabled = False
            If tsbPart_Broken.Enabled = True Then tsbPart_Broken.Enabled = False
            If tsbPart_Delete.Enabled = True Then tsbPart_Delete.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Clicking the column already sorted flips the direction. Any other column starts ascending.
    ''' </summary>
    Private Sub lstPartList_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lstPartList.ColumnClick
        If lstPartList.Items.Count = 0 Then Exit Sub
        If pbDeleteInProgress = True Then Exit Sub
        Me.Cursor = Cursors.WaitCursor
        If IsNothing(psPartListSortColumn) Then
            psPartListSortOrder = SortOrder.Ascending
            psPartListSortColumn = e.Column
        ElseIf psPartListSortColumn = e.Column Then
            If psPartListSortOrder = SortOrder.Ascending Then
                psPartListSortOrder = SortOrder.Descending
            Else
                psPartListSortOrder = SortOrder.Ascending
            End If
        Else
            psPartListSortOrder = SortOrder.Ascending
            psPartListSortColumn = e.Column
        End If
        Dim lv As ListView = CType(sender, ListView)
        ' Load_VehicleParts sorts the list by these again the next time it is built.
        RegSettings.SetValue("SortColumn", psPartListSortColumn)
        RegSettings.SetValue("SortOrder", CInt(psPartListSortOrder))
        ' Assigning the comparer sorts the items at once. Clearing it right after stops later
        ' inserts from re-sorting, so this order holds until the list is rebuilt.
        lv.ListViewItemSorter = New ListViewItemComparer(e.Column, psPartListSortOrder)
        lv.ListViewItemSorter = Nothing
        ' The first selected part is scrolled back into view after the sort moved it.
        If lv.SelectedItems.Count > 0 Then lv.EnsureVisible(lv.SelectedItems.Item(0).Index)
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' lstResults mirrors lstPartList's columns, so the reorder is copied there. The stored order
    ''' is written later by TimerSaveColumnSizes_Tick, not here.
    ''' </summary>
    Private Sub lstPartList_ColumnReordered(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnReorderedEventArgs) Handles lstPartList.ColumnReordered
        If pbDeleteInProgress = True Or xActivity.LoadingViewSettings = True Then Exit Sub
        FirstHeader = False
        PartListReorder = True
        If e.NewDisplayIndex = 0 Or e.OldDisplayIndex = 0 Then FirstHeader = True
        lstResults.Columns.Item(e.Header.Index).DisplayIndex = e.NewDisplayIndex
        TimerSaveColumnSizes.Enabled = True
    End Sub
    ''' <summary>
    ''' While the user drags a border, the results list follows the new width live. Loads of view
    ''' settings are skipped.
    ''' </summary>
    Private Sub lstPartList_ColumnWidthChanging(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnWidthChangingEventArgs) Handles lstPartList.ColumnWidthChanging
        If xActivity.LoadingViewSettings Then Exit Sub
        lstResults.Columns.Item(e.ColumnIndex).Width = e.NewWidth
    End Sub
    ''' <summary>
    ''' The results list always takes the new width. Widths are stored by column caption, one
    ''' registry value per column, but only after startup, with autosizing off and no settings save
    ''' running.
    ''' </summary>
    Public Sub lstPartList_ColumnWidthChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnWidthChangedEventArgs) Handles lstPartList.ColumnWidthChanged
        If xActivity.LoadingViewSettings Then Exit Sub
        lstResults.Columns.Item(e.ColumnIndex).Width = lstPartList.Columns.Item(e.ColumnIndex).Width
        If pbStartupComplete = True And xCS.AutosizePartColumns = False And xActivity.SavingSettings = False Then
            If lstPartList.Columns.Count = 0 Then Exit Sub
            Dim i As Integer
            For i = 0 To lstPartList.Columns.Count - 1
                RegPLC_Sizes.SetValue(lstPartList.Columns.Item(i).Text, lstPartList.Columns.Item(i).Width)
            Next
        End If
    End Sub
    Private Sub lstPartList_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lstPartList.KeyDown
        If pbDeleteInProgress = True Then Exit Sub
        ' F3 repeats the search through whichever Find button is currently showing.
        If e.KeyCode = Keys.F3 Then
            If tsbFind.Visible = True Then tsbFind_Click(Me, Nothing) Else tsbFindPart_ButtonClick(Me, Nothing)
        End If
        ' Space reloads the panes for the selected part and Enter opens the editor. Up and Down
        ' clear the panes on key down, and lstPartList_KeyUp then loads the newly selected part.
        If lstPartList.SelectedItems.Count = 1 And e.KeyCode = Keys.Space Then
            lstPartList_Click(Me, Nothing)
        ElseIf lstPartList.SelectedItems.Count = 1 And e.KeyCode = Keys.Enter Then
            lstPartList_DoubleClick(Me, Nothing)
        ElseIf e.KeyCode = Keys.Down Or e.KeyCode = Keys.Up Then
            Clear_PartInfo()
        End If
    End Sub
    Public Sub lstPartList_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lstPartList.MouseMove
        If pbDeleteInProgress = True Then Exit Sub
        ' Any mouse move over the list with nothing selected clears the panes and disables the
        ' four part buttons.
        If lstPartList.SelectedItems.Count = 0 Then
            Clear_PartInfo()
            If tsbPart_Edit.Enabled = True Then tsbPart_Edit.Enabled = False
            If tsbPart_Copy.Enabled = True Then tsbPart_Copy.Enabled = False
            If tsbPart_Broken.Enabled = True Then tsbPart_Broken.Enabled = False
            If tsbPart_Delete.Enabled = True Then tsbPart_Delete.Enabled = False
        End If
    End Sub
    Private Sub lstPartList_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lstPartList.KeyUp
        If pbDeleteInProgress = True Then Exit Sub
        ' After keyboard navigation the selection has already moved, so the click handler loads
        ' the part now selected.
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Up Or e.KeyCode = Keys.Home Or e.KeyCode = Keys.End Then
            lstPartList_Click(Me, Nothing)
        End If
    End Sub
    Private Sub Get_Part(ByVal intPartID As Integer)
        ' Both loaders act only on a single selection.
        If lstPartList.SelectedItems.Count <> 1 Then Exit Sub
        ' xCP is refreshed from the row first, so the panes show the part held in memory.
        SavePartItem_ToMemory(DB.Tables("Parts").Rows.Find(intPartID))
        Get_SamePart(intPartID)
    End Sub
    ''' <summary>
    ''' The two panes are built from the field lists chosen in xPLV. Each entry becomes a "Name:"
    ''' row with its value. A "&lt;&lt; Space &gt;&gt;" entry becomes a blank spacer, and an entry
    ''' whose value is empty or "None" is left out.
    ''' </summary>
    Private Sub Get_SamePart(ByVal intPartID As Integer)
        If lstPartList.SelectedItems.Count <> 1 Then Exit Sub
        Dim Row As DataRow, InfoItem As ListViewItem, LV As ListView, n As Integer
        Row = DB.Tables("Parts").Rows.Find(intPartID)
        LV = lstPartInfo
        Clear_PartInfo()
        For n = 0 To xPLV.PartListColumns_Info1.Items.Count - 1
            InfoItem = New ListViewItem
            InfoItem.Text = xPLV.PartListColumns_Info1.Items.Item(n) & ":"
            If InfoItem.Text = "<< Space >>:" Then
                InfoItem.Text = ""
            Else
                InfoItem.SubItems.Add(GetPartItem(Row, xPLV.PartListColumns_Info1.Items.Item(n), 1))
                ' An empty or "None" value skips the Add below, so that field does not appear at
                ' all rather than showing blank.
                If GetPartItem(Row, xPLV.PartListColumns_Info1.Items.Item(n), 1) = "" Or GetPartItem(Row, xPLV.PartListColumns_Info1.Items.Item(n), 1) = "None" Then Continue For
            End If
            LV.Items.Add(InfoItem)
        Next
        For n = 0 To xPLV.PartListColumns_Info2.Items.Count - 1
            InfoItem = New ListViewItem
            InfoItem.Text = xPLV.PartListColumns_Info2.Items.Item(n) & ":"
            If InfoItem.Text = "<< Space >>:" Then
                InfoItem.Text = ""
            Else
                InfoItem.SubItems.Add(GetPartItem(Row, xPLV.PartListColumns_Info2.Items.Item(n), 1))
                If GetPartItem(Row, xPLV.PartListColumns_Info2.Items.Item(n), 1) = "" Or GetPartItem(Row, xPLV.PartListColumns_Info2.Items.Item(n), 1) = "None" Then Continue For
            End If
            lstPartInfo2.Items.Add(InfoItem)
        Next
        ' A spacer left at the top or bottom of a pane is removed, for example when the fields
        ' next to it were skipped. Only one spacer is removed at each end.
        If lstPartInfo.Items.Count > 0 Then If lstPartInfo.Items.Item(0).Text = "" Then lstPartInfo.Items.Item(0).Remove()
        If lstPartInfo.Items.Count > 0 Then If lstPartInfo.Items.Item(lstPartInfo.Items.Count - 1).Text = "" Then lstPartInfo.Items.Item(lstPartInfo.Items.Count - 1).Remove()
        If lstPartInfo2.Items.Count > 0 Then If lstPartInfo2.Items.Item(0).Text = "" Then lstPartInfo2.Items.Item(0).Remove()
        If lstPartInfo2.Items.Count > 0 Then If lstPartInfo2.Items.Item(lstPartInfo2.Items.Count - 1).Text = "" Then lstPartInfo2.Items.Item(lstPartInfo2.Items.Count - 1).Remove()
        ' The value column is sized to its content after the rows are in.
        lstPartInfo.Columns.Item(1).AutoResize(ColumnHeaderAutoResizeStyle.ColumnContent)
        lstPartInfo2.Columns.Item(1).AutoResize(ColumnHeaderAutoResizeStyle.ColumnContent)
        LV = Nothing
    End Sub
    ''' <summary>
    ''' xCP is reset before the copy so no field from the previous part is carried over by these
    ''' assignments. On Error Resume Next lets the copy go on past any field whose assignment fails,
    ''' such as a DBNull that cannot be converted.
    ''' </summary>
    Public Sub SavePartItem_ToMemory(ByRef Row As DataRow)
        On Error Resume Next
        xCP = Nothing
        xCP.ID = Row.Item("ID")
        xCP.Vehicle = Row.Item("Vehicle")
        xCP.Name = Row.Item("PartName")
        xCP.Description = Row.Item("Description")
        xCP.Category = Row.Item("PartType")
        xCP.Manufacturer = Row.Item("Manufacturer")
        xCP.Vendor = Row.Item("Vendor")
        xCP.PartNumber = Row.Item("PartNumber")
        xCP.Price = Row.Item("Price")
        xCP.Value = Row.Item("Value")
        xCP.Condition = Row.Item("Condition")
        xCP.DateInstalled = Row.Item("DateInstalled")
        xCP.Age = PartAge(Row.Item("DateInstalled"))
        xCP.StartingMileage = Row.Item("StartingMileage")
        ' Miles on the part, as the Mileage column shows them.
        xCP.CurrentMileage = xCV.CurrentMileage - Row.Item("StartingMileage")
        xCP.HasWarranty = Row.Item("HasWarranty")
        xCP.HasDuration = Row.Item("HasDuration")
        ' Duration, miles remaining and the warning are read only for parts with a duration. The
        ' warranty fields are read only for parts with a warranty, and are otherwise not assigned.
        If Row.Item("HasDuration") = True Then
            xCP.Duration = Row.Item("Duration")
            ' Miles remaining is the duration less the miles on the part. A 30000-mile duration
            ' installed at 50000, with the vehicle now at 62000, leaves 30000 - 12000 = 18000.
            xCP.MilesRemaining = Row.Item("Duration") - (xCV.CurrentMileage - Row.Item("StartingMileage"))
        End If
        If Row.Item("HasWarranty") = True Then
            xCP.DatePurchased = Row.Item("DatePurchased")
            xCP.Warranty = Row.Item("Warranty")
            xCP.WarrantyTimeRemaining = WarrantyLeft(Row.Item("DatePurchased"), Row.Item("Warranty"))
        End If
        xCP.Notes = Row.Item("Notes")
        xCP.Other = Row.Item("Other")
        If xCP.HasDuration = True Then xCP.Warning = Row.Item("Warning")
        ' Created and Modified are tested for DBNull before assignment.
        If IsDBNull(Row.Item("Created")) = False Then xCP.Created = Row.Item("Created")
        If IsDBNull(Row.Item("Modified")) = False Then xCP.Modified = Row.Item("Modified")
    End Sub
    Private Sub lstPartInfo_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstPartInfo.Resize
        On Error Resume Next
        ' The label column takes half of the pane's width, and the value column is autosized after
        ' each fill.
        lstPartInfo.Columns(0).Width = lstPartInfo.Width * 0.5
    End Sub
    Private Sub lstPartInfo2_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstPartInfo2.Resize
        lstPartInfo2.Columns(0).Width = lstPartInfo2.Width * 0.5
    End Sub
    ''' <summary>
    ''' 1000 marks a column that was not found. Price and Value are located by header caption, so a
    ''' total appears only for a column the current view shows.
    ''' </summary>
    Private Sub ValueSelectedParts()
        If pbDeleteInProgress = True Then Exit Sub
        Me.Cursor = Cursors.WaitCursor
        Dim n As Integer = 0, PriceColumn As Integer = 1000, ValueColumn As Integer = 1000, TotalValue As Single = 0, TotalPrice As Single = 0
        For n = 0 To lstPartList.Columns.Count - 1
            If lstPartList.Columns(n).Text = "Price" Then PriceColumn = n
            If lstPartList.Columns(n).Text = "Value" Then ValueColumn = n
        Next
        For n = 0 To lstPartList.SelectedItems.Count - 1
            If PriceColumn <> 1000 Then TotalPrice = TotalPrice + CSng(lstPartList.SelectedItems.Item(n).SubItems.Item(PriceColumn).Text)
            If ValueColumn <> 1000 Then TotalValue = TotalValue + CSng(lstPartList.SelectedItems.Item(n).SubItems.Item(ValueColumn).Text)
        Next
        Clear_PartInfo()
        ' With three parts selected and both columns shown, the rows are "3 Parts Selected", a
        ' blank spacer, the price total at index 2 and the value total at index 3.
        lstPartInfo.Items.Add(Format(lstPartList.SelectedItems.Count, "###,##0") & " Parts Selected")
        If PriceColumn <> 1000 Or ValueColumn <> 1000 Then lstPartInfo.Items.Add("")
        If PriceColumn <> 1000 Then
            lstPartInfo.Items.Add("Total Price of Selection:")
            ' Index 2 is the price line because the spacer is always added first whenever a Price
            ' column exists.
            lstPartInfo.Items.Item(2).SubItems.Add(FormatCurrency(TotalPrice, 2))
        End If
        If ValueColumn <> 1000 Then
            lstPartInfo.Items.Add("Total Value of Selection:")
            lstPartInfo.Items.Item(lstPartInfo.Items.Count - 1).SubItems.Add(FormatCurrency(TotalValue, 2))
        End If
        Me.Cursor = Cursors.Default
        lstPartInfo.Columns.Item(1).AutoResize(ColumnHeaderAutoResizeStyle.ColumnContent)
    End Sub
    Private Sub cmdValueParts_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdValueParts.Click
        ' The list gets focus back and the form repaints with the button hidden before the totals
        ' are worked out.
        lstPartList.Focus()
        cmdValueParts.Visible = False
        Me.Refresh()
        ValueSelectedParts()
    End Sub
    Private Sub TimerSaveColumnSizes_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerSaveColumnSizes.Tick
        ' A tick is skipped while the wait cursor is showing. The timer stays enabled, so the next
        ' tick tries again.
        If Me.Cursor = Cursors.WaitCursor Then Exit Sub
        Me.Cursor = Cursors.WaitCursor
        If PartListReorder = True Then
            Dim x As Integer
            For x = 0 To RegPLC.ValueCount - 1
                RegPLC.DeleteValue(x)
            Next
            If lstPartList.Columns.Count <> 0 Then
                ' For each display position x, the column shown there is found and its caption
                ' stored under name x. RegPLC then lists captions in display order, with 0 naming
                ' the first column shown.
                For x = 0 To lstPartList.Columns.Count - 1
                    Dim y As Integer
                    For y = 0 To lstPartList.Columns.Count - 1
                        If x = lstPartList.Columns.Item(y).DisplayIndex Then
                            RegPLC.SetValue(x, lstPartList.Columns.Item(y).Text)
                            Exit For
                        End If
                    Next
                Next
            End If
            PartListReorder = False
        End If
        ' A reorder involving the first displayed column also reloads the settings and rebuilds
        ' the part list, not only the stored order.
        If FirstHeader = True Then Call LoadSettings() : Call Load_VehicleParts() : FirstHeader = False
        TimerSaveColumnSizes.Enabled = False
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Finds the next row whose text or any subitem contains the search text, ignoring case,
    ''' starting after the current selection. New text or pbResetQuickSearch restarts at row 0 and
    ''' uncolors the list.
    ''' </summary>
    Private Sub SearchParts_InString_Single()
        If Trim(txtFindPart.Text) = "" Then
            txtFindPart.Clear()
            txtFindPart.Focus()
            psPartQuickFind_InString_Single = ""
            piPartQuickFind_InString_Single = 0
            lstResults.Items.Clear()
            Exit Sub
        End If
        If lstPartList.Items.Count = 0 Then lstResults.Items.Clear() : Exit Sub
        Me.Cursor = Cursors.WaitCursor
        If lstPartList.SelectedItems.Count = 0 Then
            lstResults.Items.Clear()
            piPartQuickFind_InString_Single = 0
        Else
            piPartQuickFind_InString_Single = lstPartList.SelectedItems.Item(0).Index + 1
        End If
        If psPartQuickFind_InString_Single <> txtFindPart.Text Then
            lstResults.Items.Clear()
            Call UnColorPartList()
            piPartQuickFind_InString_Single = 0
        End If
        If pbResetQuickSearch = True Then
            lstResults.Items.Clear()
            UnColorPartList()
            pbResetQuickSearch = False
            piPartQuickFind_InString_Single = 0  'Reset Search position
        End If
        txtFindPart.Text = Trim(txtFindPart.Text)
        psPartQuickFind_InString_Single = txtFindPart.Text
        Dim blFound As Boolean = False
        ' The scan runs from the start row to the end of the list and does not wrap. blFound may
        ' be set by any column and is checked once per row.
        For n As Integer = piPartQuickFind_InString_Single To lstPartList.Items.Count - 1
            For m As Integer = 0 To lstPartList.Columns.Count - 1
                If m = 0 Then
                    If InStr(UCase(lstPartList.Items(n).Text), UCase(psPartQuickFind_InString_Single)) > 0 Then blFound = True
                Else
                    If InStr(UCase(lstPartList.Items(n).SubItems(m).Text), UCase(psPartQuickFind_InString_Single)) > 0 Then blFound = True
                End If
            Next
            Dim lvItem As New ListViewItem
            If blFound = True Then
                blFound = False
                lstPartList.SelectedItems.Clear()
                lstPartList.Items.Item(n).Selected = True
                ' In browser mode each newly found row is colored blue and cloned into lstResults,
                ' with its Tag pointing back to the part item. A row already blue is not added a
                ' second time.
                If xCS.QuickSearchBrowser = True And xCS.QuickSearchSingle = False Then
                    If lstPartList.Items.Item(n).ForeColor <> Color.Blue Then
                        lstPartList.Items.Item(n).ForeColor = Color.Blue
                        lvItem = lstPartList.Items.Item(n).Clone
                        lvItem.Tag = lstPartList.Items.Item(n)
                        lstResults.Items.Add(lvItem)
                    End If
                End If
                If xCS.QuickSearchColor = True Then lstPartList.Items.Item(n).ForeColor = Color.Blue
                lstPartList.Focus()
                lstPartList.EnsureVisible(n)
                lstPartList_Click(Me, Nothing)
                Me.Cursor = Cursors.Default
                Exit Sub
            End If
        Next
        Me.Cursor = Cursors.Default
        MsgBox("No Results Found", vbInformation, "Quick Find")
        txtFindPart.SelectAll()
        txtFindPart.Focus()
    End Sub
    ''' <summary>
    ''' Selects every row whose text or any subitem contains the search text, ignoring case. Old
    ''' colors are cleared first, and the start row resets when the text changes.
    ''' </summary>
    Private Sub SearchParts_InString_Multiple()
        Call UnColorPartList()
        If psPartQuickFind_InString_Multiple <> txtFindPart.Text Then piPartQuickFind_InString_Multiple = 0
        If Trim(txtFindPart.Text) = "" Then
            txtFindPart.Clear()
            txtFindPart.Focus()
            psPartQuickFind_InString_Multiple = ""
            piPartQuickFind_InString_Multiple = 0
            Exit Sub
        End If
        If lstPartList.Items.Count = 0 Then Exit Sub
        Me.Cursor = Cursors.WaitCursor
        txtFindPart.Text = Trim(txtFindPart.Text)
        psPartQuickFind_InString_Multiple = txtFindPart.Text
        ' The previous selection and results are cleared so only this search's matches end up
        ' selected.
        lstPartList.SelectedItems.Clear()
        lstResults.Items.Clear()
        Dim blFound As Boolean, lvItem As ListViewItem
        Dim n As Integer, m As Integer
        blFound = False
        For n = piPartQuickFind_InString_Multiple To lstPartList.Items.Count - 1
            For m = 0 To lstPartList.Columns.Count - 1
                If m = 0 Then
                    If InStr(UCase(lstPartList.Items(n).Text), UCase(psPartQuickFind_InString_Multiple)) > 0 Then blFound = True
                Else
                    If InStr(UCase(lstPartList.Items(n).SubItems(m).Text), UCase(psPartQuickFind_InString_Multiple)) > 0 Then blFound = True
                End If
            Next
            If blFound = True Then
                blFound = False
                lstPartList.Items.Item(n).Selected = True
                If xCS.QuickSearchColor = True Then lstPartList.Items.Item(n).ForeColor = Color.Blue
            End If
        Next
        ' In browser mode every selected match is cloned into lstResults, each Tag pointing back
        ' to its part item.
        If xCS.QuickSearchBrowser = True And xCS.QuickSearchSingle = False Then
            lvItem = New ListViewItem
            lstResults.BeginUpdate()
            lstResults.Items.Clear()
            For n = 0 To lstPartList.SelectedItems.Count - 1
                lvItem = lstPartList.SelectedItems.Item(n).Clone
                lvItem.Tag = lstPartList.SelectedItems.Item(n)
                lstResults.Items.Add(lvItem)
            Next
            lstResults.EndUpdate()
        End If
        If lstPartList.SelectedItems.Count > 0 Then
            lstPartList.Focus()
            lstPartList.EnsureVisible(lstPartList.SelectedItems.Item(0).Index)
            lstPartList_Click(Me, Nothing)
            Me.Cursor = Cursors.Default
            If xCS.QuickSearchBrowser = True And xCS.QuickSearchSingle = False Then
                ' The browser expands only when the matches reach xCS.QuickSearchResultsFound and
                ' the list holds at least xCS.QuickSearchPartsListed parts. With thresholds of 5
                ' and 50, four matches leave it closed.
                If lstResults.Items.Count >= xCS.QuickSearchResultsFound And lstPartList.Items.Count >= xCS.QuickSearchPartsListed And xCS.QuickSearchBrowser = True Then Expand_QuickFind()
            End If
        Else
            Me.Cursor = Cursors.Default
            MsgBox("No Results Found", vbInformation, "Quick Find")
            txtFindPart.SelectAll()
            txtFindPart.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Finds the next item with a prefix match on its text or subitems through FindItemWithText,
    ''' starting one past the current selection. Repeated text moves on, while new text or a reset
    ''' restarts at row 0.
    ''' </summary>
    Private Sub SearchParts_Single()
        Dim n As Integer = 0
        ' Any error jumps to breakOut, which reports the end of the list. One example is a start
        ' index past the last row when the final item is selected.
        On Error GoTo breakOut
        If Trim(txtFindPart.Text) = "" Then
            txtFindPart.Clear()
            txtFindPart.Focus()
            psPartQuickFind_Single = ""
            Exit Sub
        End If
        If lstPartList.Items.Count = 0 Then lstResults.Items.Clear() : Exit Sub
        Me.Cursor = Cursors.WaitCursor
        If lstPartList.SelectedItems.Count = 0 Then
            n = 0
            lstResults.Items.Clear()
        Else
            n = lstPartList.SelectedItems.Item(0).Index + 1
        End If
        If psPartQuickFind_Single <> txtFindPart.Text Then
            lstResults.Items.Clear()
            UnColorPartList()
            n = 0
        End If
        If pbResetQuickSearch = True Then
            lstResults.Items.Clear()
            UnColorPartList()
            pbResetQuickSearch = False
            n = 0       'Reset Search position
        End If
        txtFindPart.Text = Trim(txtFindPart.Text)
        psPartQuickFind_Single = Trim(txtFindPart.Text)
        If IsNothing(lstPartList.FindItemWithText(Trim(txtFindPart.Text), True, n, True)) Then
            MsgBox("No Results Found", vbInformation, "Quick Find")
            txtFindPart.SelectAll()
            txtFindPart.Focus()
        Else
            Dim lvItem As New ListViewItem
            lstPartList.SelectedItems.Clear()
            Dim m As Integer = lstPartList.FindItemWithText(Trim(txtFindPart.Text), True, n, True).Index
            lstPartList.Items.Item(m).Selected = True
            ' As in the in-string search, a row already blue is not added to the results browser
            ' again.
            If xCS.QuickSearchBrowser = True And xCS.QuickSearchSingle = False Then
                If lstPartList.Items.Item(m).ForeColor <> Color.Blue Then
                    lstPartList.Items.Item(m).ForeColor = Color.Blue
                    lvItem = lstPartList.Items.Item(m).Clone
                    lvItem.Tag = lstPartList.Items.Item(m)
                    lstResults.Items.Add(lvItem)
                End If
            End If
            If xCS.QuickSearchColor = True Then lstPartList.Items.Item(m).ForeColor = Color.Blue
            lstPartList.Focus()
            lstPartList.EnsureVisible(m)
            lstPartList_Click(Me, Nothing)
        End If
        Me.Cursor = Cursors.Default
        Exit Sub
breakOut:
        Me.Cursor = Cursors.Default
        MsgBox("No Results Found. End of list", vbInformation, "Quick Find")
    End Sub
    ''' <summary>
    ''' Selects every item with a prefix match by calling FindItemWithText repeatedly. Each call
    ''' starts one past the last selected item.
    ''' </summary>
    Private Sub SearchParts_Multiple()
        Dim n As Integer = 0
        Call UnColorPartList()
        If Trim(txtFindPart.Text) = "" Then
            txtFindPart.Clear()
            txtFindPart.Focus()
            Exit Sub
        End If
        If lstPartList.Items.Count = 0 Then Exit Sub
        txtFindPart.Text = Trim(txtFindPart.Text)
        If IsNothing(lstPartList.FindItemWithText(Trim(txtFindPart.Text), True, n, True)) Then
            MsgBox("No Results Found", vbInformation, "Quick Find")
            txtFindPart.SelectAll()
            txtFindPart.Focus()
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor
        lstPartList.SelectedItems.Clear()
        lstResults.Items.Clear()
        Dim m As Integer
        ' Each pass moves the start index past the last item selected so far, so every match is
        ' selected once and the loop ends when none is left.
        While Not IsNothing(lstPartList.FindItemWithText(Trim(txtFindPart.Text), True, n, True))
            If lstPartList.SelectedItems.Count > 0 Then
                n = lstPartList.SelectedItems.Item(lstPartList.SelectedItems.Count - 1).Index + 1
            Else
                n = 0
            End If
            ' The loop stops when the last selected item is the final row, before a start index
            ' past the end is passed to FindItemWithText.
            If n > lstPartList.Items.Count - 1 Then Exit While
            If IsNothing(lstPartList.FindItemWithText(Trim(txtFindPart.Text), True, n, True)) Then Exit While
            m = lstPartList.FindItemWithText(Trim(txtFindPart.Text), True, n).Index
            txtFindPart.SelectAll()
            lstPartList.Items.Item(m).Selected = True
            If xCS.QuickSearchColor = True Then lstPartList.Items.Item(m).ForeColor = Color.Blue
        End While
        ' The results browser is filled only when it is on and single mode is off.
        If xCS.QuickSearchBrowser = True Then
            Dim lvItem As New ListViewItem
            lstResults.BeginUpdate()
            lstResults.Items.Clear()
            If xCS.QuickSearchBrowser = True And xCS.QuickSearchSingle = False Then
                For m = 0 To lstPartList.SelectedItems.Count - 1
                    lvItem = lstPartList.SelectedItems.Item(m).Clone
                    lvItem.Tag = lstPartList.SelectedItems.Item(m)
                    lstResults.Items.Add(lvItem)
                Next
                lstResults.EndUpdate()
            End If
        End If
        If lstPartList.SelectedItems.Count > 0 Then
            lstPartList.Focus()
            lstPartList.EnsureVisible(lstPartList.SelectedItems.Item(0).Index)
            lstPartList_Click(Me, Nothing)
            Me.Cursor = Cursors.Default
            If xCS.QuickSearchBrowser = True And xCS.QuickSearchSingle = False Then
                If lstResults.Items.Count >= xCS.QuickSearchResultsFound And lstPartList.Items.Count >= xCS.QuickSearchPartsListed And xCS.QuickSearchBrowser = True Then Expand_QuickFind()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Resets every row to black, writing a row's color only when it differs.
    ''' </summary>
    Public Sub UnColorPartList()
        For n As Integer = 0 To lstPartList.Items.Count - 1
            If lstPartList.Items.Item(n).ForeColor <> Color.Black Then lstPartList.Items.Item(n).ForeColor = Color.Black
        Next
    End Sub
    Private Sub lstResults_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstResults.Click
        ' A click in the results list does what activating an item does.
        lstResults_ItemActivate(Me, Nothing)
    End Sub
    Private Sub mnuQuickFindBrowser_Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuQuickFindBrowser_Close.Click
        lstResults.Items.Clear()
        Collapse_QuickFind()
    End Sub
    Private Sub lstResults_ItemActivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstResults.ItemActivate
        Dim n As Integer
        lstPartList.SelectedItems.Clear()
        For n = 0 To lstResults.SelectedItems.Count - 1
            ' Each result's Tag is the original part item, so selecting through it selects the
            ' matching row in lstPartList.
            CType(lstResults.SelectedItems.Item(n).Tag, ListViewItem).Selected = True
        Next
        lstPartList.EnsureVisible(lstPartList.SelectedItems.Item(0).Index)
        lstPartList_Click(Me, Nothing)
    End Sub
    ''' <summary>
    ''' Opens lstResults to 110 pixels. lstPartList is moved to start below it and resized to end 6
    ''' pixels above the bottom of gbPartList.
    ''' </summary>
    Public Sub Expand_QuickFind(Optional ByVal Animate As Boolean = True)
        ' A height of 110 means the browser is already open, so the animation is not replayed.
        If lstResults.Height = 110 Then Exit Sub
        If xCS.QuickSearchAnimate = True And Animate = True Then
            Dim n As Integer
            ' Speed 0 jumps straight to the open size. Speeds 1 to 8 grow the height in steps;
            ' with speed 7 it runs 0, 7, ..., 105 over 16 steps and is then set to 110.
            Select Case xCS.QuickSearchAnimateSpeed
                Case 0 'Faster
                    lstResults.Height = 110
                    lstPartList.Top = lstResults.Top + lstResults.Height + 4
                    lstPartList.Height = gbPartList.Height - lstPartList.Top - 6
                Case 1
                    For n = 0 To 110
                        lstResults.Height = n
                        lstPartList.Top = lstResults.Top + lstResults.Height + 1
                        lstPartList.Height = gbPartList.Height - lstPartList.Top - 6
                        ' Update repaints each step at once, because the loop runs on the UI
                        ' thread without returning to the message loop.
                        lstResults.Update()
                        lstPartList.Update()
                    Next
                Case 2
                    For n = 0 To 75
                        lstResults.Height = n * 1.5
                        lstPartList.Top = lstResults.Top + lstResults.Height + 1
                        lstPartList.Height = gbPartList.Height - lstPartList.Top - 6
                        lstResults.Update()
                        lstPartList.Update()
                    Next
                Case 3
                    For n = 0 To 55
                        lstResults.Height = n * 2
                        lstPartList.Top = lstResults.Top + lstResults.Height + 1
                        lstPartList.Height = gbPartList.Height - lstPartList.Top - 6
                        lstResults.Update()
                        lstPartList.Update()
                    Next
                Case 4
                    For n = 0 To 36
                        lstResults.Height = n * 3
                        lstPartList.Top = lstResults.Top + lstResults.Height + 1
                        lstPartList.Height = gbPartList.Height - lstPartList.Top - 6
                        lstResults.Update()
                        lstPartList.Update()
                    Next
                    lstResults.Height = 110
                Case 5
                    For n = 0 To 27
                        lstResults.Height = n * 4
                        lstPartList.Top = lstResults.Top + lstResults.Height + 1
                        lstPartList.Height = gbPartList.Height - lstPartList.Top - 6
                        lstResults.Update()
                        lstPartList.Update()
                    Next
                    lstResults.Height = 110
                Case 6
                    For n = 0 To 22
                        lstResults.Height = n * 5
                        lstPartList.Top = lstResults.Top + lstResults.Height + 1
                        lstPartList.Height = gbPartList.Height - lstPartList.Top - 6
                        lstResults.Update()
                        lstPartList.Update()
                    Next
                Case 7
                    For n = 0 To 15
                        lstResults.Height = n * 7
                        lstPartList.Top = lstResults.Top + lstResults.Height + 1
                        lstPartList.Height = gbPartList.Height - lstPartList.Top - 6
                        lstResults.Update()
                        lstPartList.Update()
                    Next
                    lstResults.Height = 110
                Case 8 'Slowest
                    For n = 0 To 10
                        lstResults.Height = n * 11
                        lstPartList.Top = lstResults.Top + lstResults.Height + 1
                        lstPartList.Height = gbPartList.Height - lstPartList.Top - 6
                        lstResults.Update()
                        lstPartList.Update()
                    Next
            End Select
            ' The final placement leaves a 4-pixel gap, against 1 pixel during the steps.
            lstPartList.Top = lstResults.Top + lstResults.Height + 4
            lstPartList.Height = gbPartList.Height - lstPartList.Top - 6
        Else
            lstResults.Height = 110
            lstPartList.Top = lstResults.Top + lstResults.Height + 4
            lstPartList.Height = gbPartList.Height - lstPartList.Top - 6
        End If
        lstResults.Update()
        lstPartList.Update()
    End Sub
    ''' <summary>
    ''' Reverse of Expand_QuickFind. A height of 0 means closed, and lstPartList moves up to
    ''' lstResults.Top and takes the freed space.
    ''' </summary>
    Public Sub Collapse_QuickFind(Optional ByVal Animate As Boolean = True)
        If lstResults.Height = 0 Then Exit Sub
        If xCS.QuickSearchAnimate = True And Animate = True Then
            Dim n As Integer
            ' Speeds 1 to 8 shrink the height in steps from 110. With speed 4 it runs 110, 107,
            ' ..., 2 and is then set to 0.
            Select Case xCS.QuickSearchAnimateSpeed
                Case 0  'Faster
                    lstResults.Height = 0
                    lstPartList.Top = lstResults.Top
                    lstPartList.Height = gbPartList.Height - lstPartList.Top - 6
                Case 1
                    For n = 0 To 110
                        lstResults.Height = 110 - n
                        lstPartList.Top = lstResults.Top + lstResults.Height
                        lstPartList.Height = gbPartList.Height - lstPartList.Top - 6
                        lstResults.Update()
                        lstPartList.Update()
                    Next
                Case 2
                    For n = 0 To 75
                        lstResults.Height = 110 - (n * 1.5)
                        lstPartList.Top = lstResults.Top + lstResults.Height
                        lstPartList.Height = gbPartList.Height - lstPartList.Top - 6
                        lstResults.Update()
                        lstPartList.Update()
                    Next
                Case 3
                    For n = 0 To 55
                        lstResults.Height = 110 - (n * 2)
                        lstPartList.Top = lstResults.Top + lstResults.Height
                        lstPartList.Height = gbPartList.Height - lstPartList.Top - 6
                        lstResults.Update()
                        lstPartList.Update()
                    Next
                Case 4
                    For n = 0 To 36
                        lstResults.Height = 110 - (n * 3)
                        lstPartList.Top = lstResults.Top + lstResults.Height
                        lstPartList.Height = gbPartList.Height - lstPartList.Top - 6
                        lstResults.Update()
                        lstPartList.Update()
                    Next
                    lstResults.Height = 0
                Case 5
                    For n = 0 To 27
                        lstResults.Height = 110 - (n * 4)
                        lstPartList.Top = lstResults.Top + lstResults.Height
                        lstPartList.Height = gbPartList.Height - lstPartList.Top - 6
                        lstResults.Update()
                        lstPartList.Update()
                    Next
                    lstResults.Height = 0
                Case 6
                    For n = 0 To 22
                        lstResults.Height = 110 - (n * 5)
                        lstPartList.Top = lstResults.Top + lstResults.Height
                        lstPartList.Height = gbPartList.Height - lstPartList.Top - 6
                        lstResults.Update()
                        lstPartList.Update()
                    Next
                Case 7
                    For n = 0 To 15
                        lstResults.Height = 110 - (n * 7)
                        lstPartList.Top = lstResults.Top + lstResults.Height
                        lstPartList.Height = gbPartList.Height - lstPartList.Top - 6
                        lstResults.Update()
                        lstPartList.Update()
                    Next
                    lstResults.Height = 0
                Case 8 'Slowest
                    For n = 0 To 10
                        lstResults.Height = 110 - (n * 11)
                        lstPartList.Top = lstResults.Top + lstResults.Height
                        lstPartList.Height = gbPartList.Height - lstPartList.Top - 6
                        lstResults.Update()
                        lstPartList.Update()
                    Next
            End Select
            ' Whatever height the steps ended at, the part list is finally placed at
            ' lstResults.Top and sized to end 6 pixels above the bottom of gbPartList.
            lstPartList.Top = lstResults.Top
            lstPartList.Height = gbPartList.Height - lstPartList.Top - 6
        Else
            lstResults.Height = 0
            lstPartList.Top = lstResults.Top
            lstPartList.Height = gbPartList.Height - lstPartList.Top - 6
        End If
        lstResults.Update()
        lstPartList.Update()
    End Sub

#End Region

End Class
