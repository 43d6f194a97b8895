<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Main
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim ListViewGroup1 As System.Windows.Forms.ListViewGroup = New System.Windows.Forms.ListViewGroup("High", System.Windows.Forms.HorizontalAlignment.Left)
        Dim ListViewItem1 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"12/28/2008", "12/12/2006", "1 year, 11 months, 17 days", "150,000"}, -1)
        Dim ListViewItem2 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Test", 0)
        Dim ListViewGroup2 As System.Windows.Forms.ListViewGroup = New System.Windows.Forms.ListViewGroup("High Priority", System.Windows.Forms.HorizontalAlignment.Left)
        Dim ListViewGroup3 As System.Windows.Forms.ListViewGroup = New System.Windows.Forms.ListViewGroup("To-Do", System.Windows.Forms.HorizontalAlignment.Left)
        Dim ListViewGroup4 As System.Windows.Forms.ListViewGroup = New System.Windows.Forms.ListViewGroup("Completed Tasks", System.Windows.Forms.HorizontalAlignment.Left)
        Dim ListViewItem3 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"Test 1", "Test 1", "3/18/1984"}, -1, System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer)), System.Drawing.Color.Empty, Nothing)
        Dim ListViewItem4 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"Test 2", "Test 2", "2/16/2006"}, -1)
        Dim ListViewItem5 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"Test 3"}, -1, System.Drawing.Color.Green, System.Drawing.Color.Empty, Nothing)
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Main))
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.mnuFile = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuNewDatabase = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuOpenDatabase = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuSave = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSaveAs = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuExit = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuView = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuBrokenParts = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuCenterScreen = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuAlwaysOnTop = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHideWhenMinimized = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuTools = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuPartSetup = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuCustomize = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuOptions = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHelp = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuAbout = New System.Windows.Forms.ToolStripMenuItem
        Me.SB1 = New System.Windows.Forms.StatusStrip
        Me.lblCurrentDatabase = New System.Windows.Forms.ToolStripStatusLabel
        Me.lblStatus = New System.Windows.Forms.ToolStripStatusLabel
        Me.PB1 = New System.Windows.Forms.ToolStripProgressBar
        Me.ToolStrip_Vehicle = New System.Windows.Forms.ToolStrip
        Me.tsbVehicle_Add = New System.Windows.Forms.ToolStripButton
        Me.tsbVehicle_Edit = New System.Windows.Forms.ToolStripButton
        Me.tsbVehicle_Delete = New System.Windows.Forms.ToolStripButton
        Me.gbVehicle = New System.Windows.Forms.GroupBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblOilMileage = New System.Windows.Forms.Label
        Me.cmdSetupOil = New System.Windows.Forms.Button
        Me.txtOMiles6 = New System.Windows.Forms.TextBox
        Me.txtOMiles5 = New System.Windows.Forms.TextBox
        Me.cmbVehicles = New System.Windows.Forms.ComboBox
        Me.txtOMiles4 = New System.Windows.Forms.TextBox
        Me.txtOMiles3 = New System.Windows.Forms.TextBox
        Me.txtOMiles2 = New System.Windows.Forms.TextBox
        Me.txtOMiles1 = New System.Windows.Forms.TextBox
        Me.cmdUpdateMileage = New System.Windows.Forms.Button
        Me.txtVMiles6 = New System.Windows.Forms.TextBox
        Me.txtVMiles5 = New System.Windows.Forms.TextBox
        Me.txtVMiles4 = New System.Windows.Forms.TextBox
        Me.txtVMiles3 = New System.Windows.Forms.TextBox
        Me.txtVMiles2 = New System.Windows.Forms.TextBox
        Me.txtVMiles1 = New System.Windows.Forms.TextBox
        Me.gbOverview = New System.Windows.Forms.GroupBox
        Me.cmdTest = New System.Windows.Forms.Button
        Me.lstOverview = New System.Windows.Forms.ListView
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader20 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.gbSummary = New System.Windows.Forms.GroupBox
        Me.lstVehicleInfo = New System.Windows.Forms.ListView
        Me.ColumnHeader13 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader14 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.cmdHide = New System.Windows.Forms.Button
        Me.TabControl2 = New System.Windows.Forms.TabControl
        Me.Parts = New System.Windows.Forms.TabPage
        Me.gbPartList = New System.Windows.Forms.GroupBox
        Me.lstResults = New System.Windows.Forms.ListView
        Me.ColumnHeader22 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader23 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader24 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader25 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader26 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.QuickFindMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuQuickFindBrowser_Close = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip
        Me.tsbPart_Add = New System.Windows.Forms.ToolStripButton
        Me.tsbPart_Edit = New System.Windows.Forms.ToolStripButton
        Me.tsbPart_Copy = New System.Windows.Forms.ToolStripButton
        Me.tsbPart_Delete = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator
        Me.tsbPart_Find = New System.Windows.Forms.ToolStripSplitButton
        Me.QuickFindToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.QuickFindOptionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripTextBox2 = New System.Windows.Forms.ToolStripTextBox
        Me.ToolStripButton6 = New System.Windows.Forms.ToolStripButton
        Me.txtFindPart = New System.Windows.Forms.ToolStripTextBox
        Me.tsbFind = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator
        Me.tsbPart_Broken = New System.Windows.Forms.ToolStripButton
        Me.tsbPart_ViewBroken = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator
        Me.tsbPart_Setup = New System.Windows.Forms.ToolStripButton
        Me.tsbPart_View = New System.Windows.Forms.ToolStripButton
        Me.lstPartList = New System.Windows.Forms.ListView
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader21 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader17 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.PartListMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuPart_Edit = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuPart_Copy = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuPart_Broken = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuPart_Delete = New System.Windows.Forms.ToolStripMenuItem
        Me.imgStatus = New System.Windows.Forms.ImageList(Me.components)
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.ToolStripButton4 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton8 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton7 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton5 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator
        Me.gbPartInfo = New System.Windows.Forms.GroupBox
        Me.cmdValueParts = New System.Windows.Forms.Button
        Me.lstPartInfo2 = New System.Windows.Forms.ListView
        Me.ColumnHeader15 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader16 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.lstPartInfo = New System.Windows.Forms.ListView
        Me.ColumnHeader11 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader12 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.EngineOil = New System.Windows.Forms.TabPage
        Me.picEngineNotSetup = New System.Windows.Forms.PictureBox
        Me.picEngineError = New System.Windows.Forms.PictureBox
        Me.gbOilHistory = New System.Windows.Forms.GroupBox
        Me.lstOilChange = New System.Windows.Forms.ListView
        Me.ColumnHeader6 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader8 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader18 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader19 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader7 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.cmdOilEdit = New System.Windows.Forms.Button
        Me.gbCurrentOil = New System.Windows.Forms.GroupBox
        Me.lblMilesLeft = New System.Windows.Forms.Label
        Me.txtOilAge = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.txtOilMilesLeft = New System.Windows.Forms.TextBox
        Me.txtOilDateInstalled = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtOilMilesOnOil = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.txtOilStartingMileage = New System.Windows.Forms.TextBox
        Me.txtOilLifeTime = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.cmdOilClearHistory = New System.Windows.Forms.Button
        Me.cmdOilChange = New System.Windows.Forms.Button
        Me.picEngine = New System.Windows.Forms.PictureBox
        Me.Tasks = New System.Windows.Forms.TabPage
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.cbHP = New System.Windows.Forms.CheckBox
        Me.lstTasks = New System.Windows.Forms.ListView
        Me.ColumnHeader9 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader10 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.TaskListMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuCustomizeTaskView = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator15 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuTask_DeleteCompleted = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuTask_DeleteHighlighted = New System.Windows.Forms.ToolStripMenuItem
        Me.cmdAddTask = New System.Windows.Forms.Button
        Me.txtTask = New System.Windows.Forms.TextBox
        Me.cmdCancelTask = New System.Windows.Forms.Button
        Me.dlgOpen = New System.Windows.Forms.OpenFileDialog
        Me.dlgSave = New System.Windows.Forms.SaveFileDialog
        Me.TimerLoadVehicle = New System.Windows.Forms.Timer(Me.components)
        Me.SystemTrayMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuOpenMain = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuSystemTrayUpdateMileage = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripTextBox1 = New System.Windows.Forms.ToolStripTextBox
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuSystemTrayExit = New System.Windows.Forms.ToolStripMenuItem
        Me.TimerSaveColumnSizes = New System.Windows.Forms.Timer(Me.components)
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.TimerEngine = New System.Windows.Forms.Timer(Me.components)
        Me.TimerSystemTray = New System.Windows.Forms.Timer(Me.components)
        Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.Track_Opacity = New System.Windows.Forms.TrackBar
        Me.MenuStrip1.SuspendLayout()
        Me.SB1.SuspendLayout()
        Me.ToolStrip_Vehicle.SuspendLayout()
        Me.gbVehicle.SuspendLayout()
        Me.gbOverview.SuspendLayout()
        Me.gbSummary.SuspendLayout()
        Me.TabControl2.SuspendLayout()
        Me.Parts.SuspendLayout()
        Me.gbPartList.SuspendLayout()
        Me.QuickFindMenu.SuspendLayout()
        Me.ToolStrip2.SuspendLayout()
        Me.PartListMenu.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.gbPartInfo.SuspendLayout()
        Me.EngineOil.SuspendLayout()
        CType(Me.picEngineNotSetup, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picEngineError, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbOilHistory.SuspendLayout()
        Me.gbCurrentOil.SuspendLayout()
        CType(Me.picEngine, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tasks.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.TaskListMenu.SuspendLayout()
        Me.SystemTrayMenu.SuspendLayout()
        CType(Me.Track_Opacity, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.BackColor = System.Drawing.Color.Transparent
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile, Me.mnuView, Me.mnuTools, Me.mnuHelp})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(780, 24)
        Me.MenuStrip1.TabIndex = 0
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'mnuFile
        '
        Me.mnuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuNewDatabase, Me.mnuOpenDatabase, Me.ToolStripSeparator1, Me.mnuSave, Me.mnuSaveAs, Me.ToolStripSeparator2, Me.mnuExit})
        Me.mnuFile.Name = "mnuFile"
        Me.mnuFile.Size = New System.Drawing.Size(35, 20)
        Me.mnuFile.Text = "File"
        '
        'mnuNewDatabase
        '
        Me.mnuNewDatabase.Image = My.Resources.Resources.File_New_16
        Me.mnuNewDatabase.Name = "mnuNewDatabase"
        Me.mnuNewDatabase.Size = New System.Drawing.Size(192, 22)
        Me.mnuNewDatabase.Text = "New Database"
        '
        'mnuOpenDatabase
        '
        Me.mnuOpenDatabase.Image = My.Resources.Resources.openHS
        Me.mnuOpenDatabase.Name = "mnuOpenDatabase"
        Me.mnuOpenDatabase.Size = New System.Drawing.Size(192, 22)
        Me.mnuOpenDatabase.Text = "Open Database"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(189, 6)
        '
        'mnuSave
        '
        Me.mnuSave.Image = My.Resources.Resources.saveHS
        Me.mnuSave.Name = "mnuSave"
        Me.mnuSave.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.mnuSave.Size = New System.Drawing.Size(192, 22)
        Me.mnuSave.Text = "Save Changes"
        '
        'mnuSaveAs
        '
        Me.mnuSaveAs.Name = "mnuSaveAs"
        Me.mnuSaveAs.Size = New System.Drawing.Size(192, 22)
        Me.mnuSaveAs.Text = "Save Database As..."
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(189, 6)
        '
        'mnuExit
        '
        Me.mnuExit.Name = "mnuExit"
        Me.mnuExit.Size = New System.Drawing.Size(192, 22)
        Me.mnuExit.Text = "Exit"
        '
        'mnuView
        '
        Me.mnuView.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuBrokenParts, Me.ToolStripSeparator4, Me.mnuCenterScreen, Me.ToolStripSeparator3, Me.mnuAlwaysOnTop, Me.mnuHideWhenMinimized})
        Me.mnuView.Name = "mnuView"
        Me.mnuView.Size = New System.Drawing.Size(41, 20)
        Me.mnuView.Text = "View"
        '
        'mnuBrokenParts
        '
        Me.mnuBrokenParts.Image = My.Resources.Resources._24_Part_View_BrokenParts2
        Me.mnuBrokenParts.Name = "mnuBrokenParts"
        Me.mnuBrokenParts.Size = New System.Drawing.Size(185, 22)
        Me.mnuBrokenParts.Text = "Broken Parts..."
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(182, 6)
        '
        'mnuCenterScreen
        '
        Me.mnuCenterScreen.Image = My.Resources.Resources.View_CenterScreen_16
        Me.mnuCenterScreen.Name = "mnuCenterScreen"
        Me.mnuCenterScreen.Size = New System.Drawing.Size(185, 22)
        Me.mnuCenterScreen.Text = "Center Screen"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(182, 6)
        '
        'mnuAlwaysOnTop
        '
        Me.mnuAlwaysOnTop.CheckOnClick = True
        Me.mnuAlwaysOnTop.Name = "mnuAlwaysOnTop"
        Me.mnuAlwaysOnTop.Size = New System.Drawing.Size(185, 22)
        Me.mnuAlwaysOnTop.Text = "Always On Top"
        '
        'mnuHideWhenMinimized
        '
        Me.mnuHideWhenMinimized.CheckOnClick = True
        Me.mnuHideWhenMinimized.Name = "mnuHideWhenMinimized"
        Me.mnuHideWhenMinimized.Size = New System.Drawing.Size(185, 22)
        Me.mnuHideWhenMinimized.Text = "Hide When Minimized"
        '
        'mnuTools
        '
        Me.mnuTools.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuPartSetup, Me.ToolStripSeparator5, Me.mnuCustomize, Me.mnuOptions})
        Me.mnuTools.Name = "mnuTools"
        Me.mnuTools.Size = New System.Drawing.Size(44, 20)
        Me.mnuTools.Text = "Tools"
        '
        'mnuPartSetup
        '
        Me.mnuPartSetup.Image = My.Resources.Resources._24_Part_Configure
        Me.mnuPartSetup.Name = "mnuPartSetup"
        Me.mnuPartSetup.Size = New System.Drawing.Size(171, 22)
        Me.mnuPartSetup.Text = "Part Setup..."
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(168, 6)
        '
        'mnuCustomize
        '
        Me.mnuCustomize.Image = My.Resources.Resources.View_24
        Me.mnuCustomize.Name = "mnuCustomize"
        Me.mnuCustomize.Size = New System.Drawing.Size(171, 22)
        Me.mnuCustomize.Text = "Customize View..."
        '
        'mnuOptions
        '
        Me.mnuOptions.Image = My.Resources.Resources.Configure_16
        Me.mnuOptions.Name = "mnuOptions"
        Me.mnuOptions.Size = New System.Drawing.Size(171, 22)
        Me.mnuOptions.Text = "Options..."
        '
        'mnuHelp
        '
        Me.mnuHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuAbout})
        Me.mnuHelp.Name = "mnuHelp"
        Me.mnuHelp.Size = New System.Drawing.Size(40, 20)
        Me.mnuHelp.Text = "Help"
        '
        'mnuAbout
        '
        Me.mnuAbout.Name = "mnuAbout"
        Me.mnuAbout.Size = New System.Drawing.Size(126, 22)
        Me.mnuAbout.Text = "About..."
        '
        'SB1
        '
        Me.SB1.Dock = System.Windows.Forms.DockStyle.Top
        Me.SB1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblCurrentDatabase, Me.lblStatus, Me.PB1})
        Me.SB1.Location = New System.Drawing.Point(0, 24)
        Me.SB1.Name = "SB1"
        Me.SB1.Size = New System.Drawing.Size(780, 22)
        Me.SB1.SizingGrip = False
        Me.SB1.TabIndex = 1
        Me.SB1.Text = "StatusStrip1"
        '
        'lblCurrentDatabase
        '
        Me.lblCurrentDatabase.Name = "lblCurrentDatabase"
        Me.lblCurrentDatabase.Size = New System.Drawing.Size(765, 17)
        Me.lblCurrentDatabase.Spring = True
        Me.lblCurrentDatabase.Text = "Database:"
        Me.lblCurrentDatabase.TextAlign = System.Drawing.ContentAlignment.TopLeft
        '
        'lblStatus
        '
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(42, 17)
        Me.lblStatus.Text = "Status:"
        Me.lblStatus.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblStatus.Visible = False
        '
        'PB1
        '
        Me.PB1.Name = "PB1"
        Me.PB1.Size = New System.Drawing.Size(103, 16)
        Me.PB1.Step = 1
        Me.PB1.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.PB1.Value = 100
        Me.PB1.Visible = False
        '
        'ToolStrip_Vehicle
        '
        Me.ToolStrip_Vehicle.AutoSize = False
        Me.ToolStrip_Vehicle.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip_Vehicle.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip_Vehicle.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbVehicle_Add, Me.tsbVehicle_Edit, Me.tsbVehicle_Delete})
        Me.ToolStrip_Vehicle.Location = New System.Drawing.Point(12, 46)
        Me.ToolStrip_Vehicle.Name = "ToolStrip_Vehicle"
        Me.ToolStrip_Vehicle.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStrip_Vehicle.Size = New System.Drawing.Size(301, 63)
        Me.ToolStrip_Vehicle.TabIndex = 2
        Me.ToolStrip_Vehicle.Text = "ToolStrip1"
        '
        'tsbVehicle_Add
        '
        Me.tsbVehicle_Add.AutoSize = False
        Me.tsbVehicle_Add.AutoToolTip = False
        Me.tsbVehicle_Add.Image = My.Resources.Resources.Vehicle_32_Add
        Me.tsbVehicle_Add.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbVehicle_Add.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbVehicle_Add.Name = "tsbVehicle_Add"
        Me.tsbVehicle_Add.Size = New System.Drawing.Size(100, 55)
        Me.tsbVehicle_Add.Text = "Add Vehicle"
        Me.tsbVehicle_Add.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'tsbVehicle_Edit
        '
        Me.tsbVehicle_Edit.AutoSize = False
        Me.tsbVehicle_Edit.AutoToolTip = False
        Me.tsbVehicle_Edit.Image = My.Resources.Resources.Vehicle_32_Edit
        Me.tsbVehicle_Edit.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbVehicle_Edit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbVehicle_Edit.Name = "tsbVehicle_Edit"
        Me.tsbVehicle_Edit.Size = New System.Drawing.Size(100, 55)
        Me.tsbVehicle_Edit.Text = "Edit Vehicle"
        Me.tsbVehicle_Edit.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'tsbVehicle_Delete
        '
        Me.tsbVehicle_Delete.AutoSize = False
        Me.tsbVehicle_Delete.AutoToolTip = False
        Me.tsbVehicle_Delete.Image = My.Resources.Resources.Vehicle_32_Delete
        Me.tsbVehicle_Delete.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbVehicle_Delete.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbVehicle_Delete.Name = "tsbVehicle_Delete"
        Me.tsbVehicle_Delete.Size = New System.Drawing.Size(100, 55)
        Me.tsbVehicle_Delete.Text = "Delete Vehicle"
        Me.tsbVehicle_Delete.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'gbVehicle
        '
        Me.gbVehicle.Controls.Add(Me.Label1)
        Me.gbVehicle.Controls.Add(Me.lblOilMileage)
        Me.gbVehicle.Controls.Add(Me.cmdSetupOil)
        Me.gbVehicle.Controls.Add(Me.txtOMiles6)
        Me.gbVehicle.Controls.Add(Me.txtOMiles5)
        Me.gbVehicle.Controls.Add(Me.cmbVehicles)
        Me.gbVehicle.Controls.Add(Me.txtOMiles4)
        Me.gbVehicle.Controls.Add(Me.txtOMiles3)
        Me.gbVehicle.Controls.Add(Me.txtOMiles2)
        Me.gbVehicle.Controls.Add(Me.txtOMiles1)
        Me.gbVehicle.Controls.Add(Me.cmdUpdateMileage)
        Me.gbVehicle.Controls.Add(Me.txtVMiles6)
        Me.gbVehicle.Controls.Add(Me.txtVMiles5)
        Me.gbVehicle.Controls.Add(Me.txtVMiles4)
        Me.gbVehicle.Controls.Add(Me.txtVMiles3)
        Me.gbVehicle.Controls.Add(Me.txtVMiles2)
        Me.gbVehicle.Controls.Add(Me.txtVMiles1)
        Me.gbVehicle.Location = New System.Drawing.Point(12, 112)
        Me.gbVehicle.Name = "gbVehicle"
        Me.gbVehicle.Size = New System.Drawing.Size(301, 113)
        Me.gbVehicle.TabIndex = 5
        Me.gbVehicle.TabStop = False
        Me.gbVehicle.Text = "Current Vehicle"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 56)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(85, 13)
        Me.Label1.TabIndex = 41
        Me.Label1.Text = "Vehicle Mileage:"
        '
        'lblOilMileage
        '
        Me.lblOilMileage.AutoSize = True
        Me.lblOilMileage.Enabled = False
        Me.lblOilMileage.Location = New System.Drawing.Point(29, 82)
        Me.lblOilMileage.Name = "lblOilMileage"
        Me.lblOilMileage.Size = New System.Drawing.Size(62, 13)
        Me.lblOilMileage.TabIndex = 40
        Me.lblOilMileage.Text = "Oil Mileage:"
        '
        'cmdSetupOil
        '
        Me.cmdSetupOil.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdSetupOil.Location = New System.Drawing.Point(213, 77)
        Me.cmdSetupOil.Name = "cmdSetupOil"
        Me.cmdSetupOil.Size = New System.Drawing.Size(79, 24)
        Me.cmdSetupOil.TabIndex = 39
        Me.cmdSetupOil.TabStop = False
        Me.cmdSetupOil.Text = "Setup"
        Me.cmdSetupOil.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdSetupOil.UseVisualStyleBackColor = True
        '
        'txtOMiles6
        '
        Me.txtOMiles6.BackColor = System.Drawing.SystemColors.WindowText
        Me.txtOMiles6.Cursor = System.Windows.Forms.Cursors.Default
        Me.txtOMiles6.Enabled = False
        Me.txtOMiles6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOMiles6.ForeColor = System.Drawing.SystemColors.Window
        Me.txtOMiles6.Location = New System.Drawing.Point(186, 79)
        Me.txtOMiles6.MaxLength = 1
        Me.txtOMiles6.Name = "txtOMiles6"
        Me.txtOMiles6.Size = New System.Drawing.Size(15, 20)
        Me.txtOMiles6.TabIndex = 38
        Me.txtOMiles6.TabStop = False
        Me.txtOMiles6.Tag = "6"
        Me.txtOMiles6.Text = "0"
        Me.txtOMiles6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtOMiles5
        '
        Me.txtOMiles5.BackColor = System.Drawing.SystemColors.WindowText
        Me.txtOMiles5.Cursor = System.Windows.Forms.Cursors.Default
        Me.txtOMiles5.Enabled = False
        Me.txtOMiles5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOMiles5.ForeColor = System.Drawing.SystemColors.Window
        Me.txtOMiles5.Location = New System.Drawing.Point(170, 79)
        Me.txtOMiles5.MaxLength = 1
        Me.txtOMiles5.Name = "txtOMiles5"
        Me.txtOMiles5.Size = New System.Drawing.Size(15, 20)
        Me.txtOMiles5.TabIndex = 37
        Me.txtOMiles5.TabStop = False
        Me.txtOMiles5.Tag = "5"
        Me.txtOMiles5.Text = "0"
        Me.txtOMiles5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cmbVehicles
        '
        Me.cmbVehicles.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbVehicles.FormattingEnabled = True
        Me.cmbVehicles.Location = New System.Drawing.Point(9, 19)
        Me.cmbVehicles.Name = "cmbVehicles"
        Me.cmbVehicles.Size = New System.Drawing.Size(283, 21)
        Me.cmbVehicles.Sorted = True
        Me.cmbVehicles.TabIndex = 15
        '
        'txtOMiles4
        '
        Me.txtOMiles4.BackColor = System.Drawing.SystemColors.WindowText
        Me.txtOMiles4.Cursor = System.Windows.Forms.Cursors.Default
        Me.txtOMiles4.Enabled = False
        Me.txtOMiles4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOMiles4.ForeColor = System.Drawing.SystemColors.Window
        Me.txtOMiles4.Location = New System.Drawing.Point(154, 79)
        Me.txtOMiles4.MaxLength = 1
        Me.txtOMiles4.Name = "txtOMiles4"
        Me.txtOMiles4.Size = New System.Drawing.Size(15, 20)
        Me.txtOMiles4.TabIndex = 36
        Me.txtOMiles4.TabStop = False
        Me.txtOMiles4.Tag = "4"
        Me.txtOMiles4.Text = "0"
        Me.txtOMiles4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtOMiles3
        '
        Me.txtOMiles3.BackColor = System.Drawing.SystemColors.WindowText
        Me.txtOMiles3.Cursor = System.Windows.Forms.Cursors.Default
        Me.txtOMiles3.Enabled = False
        Me.txtOMiles3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOMiles3.ForeColor = System.Drawing.SystemColors.Window
        Me.txtOMiles3.Location = New System.Drawing.Point(138, 79)
        Me.txtOMiles3.MaxLength = 1
        Me.txtOMiles3.Name = "txtOMiles3"
        Me.txtOMiles3.Size = New System.Drawing.Size(15, 20)
        Me.txtOMiles3.TabIndex = 35
        Me.txtOMiles3.TabStop = False
        Me.txtOMiles3.Tag = "3"
        Me.txtOMiles3.Text = "0"
        Me.txtOMiles3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtOMiles2
        '
        Me.txtOMiles2.BackColor = System.Drawing.SystemColors.WindowText
        Me.txtOMiles2.Cursor = System.Windows.Forms.Cursors.Default
        Me.txtOMiles2.Enabled = False
        Me.txtOMiles2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOMiles2.ForeColor = System.Drawing.SystemColors.Window
        Me.txtOMiles2.Location = New System.Drawing.Point(122, 79)
        Me.txtOMiles2.MaxLength = 1
        Me.txtOMiles2.Name = "txtOMiles2"
        Me.txtOMiles2.Size = New System.Drawing.Size(15, 20)
        Me.txtOMiles2.TabIndex = 34
        Me.txtOMiles2.TabStop = False
        Me.txtOMiles2.Tag = "2"
        Me.txtOMiles2.Text = "0"
        Me.txtOMiles2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtOMiles1
        '
        Me.txtOMiles1.BackColor = System.Drawing.SystemColors.WindowText
        Me.txtOMiles1.Cursor = System.Windows.Forms.Cursors.Default
        Me.txtOMiles1.Enabled = False
        Me.txtOMiles1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOMiles1.ForeColor = System.Drawing.SystemColors.Window
        Me.txtOMiles1.Location = New System.Drawing.Point(106, 79)
        Me.txtOMiles1.MaxLength = 1
        Me.txtOMiles1.Name = "txtOMiles1"
        Me.txtOMiles1.Size = New System.Drawing.Size(15, 20)
        Me.txtOMiles1.TabIndex = 33
        Me.txtOMiles1.TabStop = False
        Me.txtOMiles1.Tag = "1"
        Me.txtOMiles1.Text = "0"
        Me.txtOMiles1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cmdUpdateMileage
        '
        Me.cmdUpdateMileage.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdUpdateMileage.Location = New System.Drawing.Point(213, 51)
        Me.cmdUpdateMileage.Name = "cmdUpdateMileage"
        Me.cmdUpdateMileage.Size = New System.Drawing.Size(79, 24)
        Me.cmdUpdateMileage.TabIndex = 7
        Me.cmdUpdateMileage.TabStop = False
        Me.cmdUpdateMileage.Text = "Update"
        Me.cmdUpdateMileage.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdUpdateMileage.UseVisualStyleBackColor = True
        '
        'txtVMiles6
        '
        Me.txtVMiles6.BackColor = System.Drawing.SystemColors.WindowText
        Me.txtVMiles6.Cursor = System.Windows.Forms.Cursors.Default
        Me.txtVMiles6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVMiles6.ForeColor = System.Drawing.SystemColors.Window
        Me.txtVMiles6.Location = New System.Drawing.Point(186, 53)
        Me.txtVMiles6.MaxLength = 1
        Me.txtVMiles6.Name = "txtVMiles6"
        Me.txtVMiles6.ReadOnly = True
        Me.txtVMiles6.Size = New System.Drawing.Size(15, 20)
        Me.txtVMiles6.TabIndex = 6
        Me.txtVMiles6.Tag = "6"
        Me.txtVMiles6.Text = "0"
        Me.txtVMiles6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtVMiles5
        '
        Me.txtVMiles5.BackColor = System.Drawing.SystemColors.WindowText
        Me.txtVMiles5.Cursor = System.Windows.Forms.Cursors.Default
        Me.txtVMiles5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVMiles5.ForeColor = System.Drawing.SystemColors.Window
        Me.txtVMiles5.Location = New System.Drawing.Point(170, 53)
        Me.txtVMiles5.MaxLength = 1
        Me.txtVMiles5.Name = "txtVMiles5"
        Me.txtVMiles5.ReadOnly = True
        Me.txtVMiles5.Size = New System.Drawing.Size(15, 20)
        Me.txtVMiles5.TabIndex = 5
        Me.txtVMiles5.Tag = "5"
        Me.txtVMiles5.Text = "0"
        Me.txtVMiles5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtVMiles4
        '
        Me.txtVMiles4.BackColor = System.Drawing.SystemColors.WindowText
        Me.txtVMiles4.Cursor = System.Windows.Forms.Cursors.Default
        Me.txtVMiles4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVMiles4.ForeColor = System.Drawing.SystemColors.Window
        Me.txtVMiles4.Location = New System.Drawing.Point(154, 53)
        Me.txtVMiles4.MaxLength = 1
        Me.txtVMiles4.Name = "txtVMiles4"
        Me.txtVMiles4.ReadOnly = True
        Me.txtVMiles4.Size = New System.Drawing.Size(15, 20)
        Me.txtVMiles4.TabIndex = 4
        Me.txtVMiles4.Tag = "4"
        Me.txtVMiles4.Text = "0"
        Me.txtVMiles4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtVMiles3
        '
        Me.txtVMiles3.BackColor = System.Drawing.SystemColors.WindowText
        Me.txtVMiles3.Cursor = System.Windows.Forms.Cursors.Default
        Me.txtVMiles3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVMiles3.ForeColor = System.Drawing.SystemColors.Window
        Me.txtVMiles3.Location = New System.Drawing.Point(138, 53)
        Me.txtVMiles3.MaxLength = 1
        Me.txtVMiles3.Name = "txtVMiles3"
        Me.txtVMiles3.ReadOnly = True
        Me.txtVMiles3.Size = New System.Drawing.Size(15, 20)
        Me.txtVMiles3.TabIndex = 3
        Me.txtVMiles3.Tag = "3"
        Me.txtVMiles3.Text = "0"
        Me.txtVMiles3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtVMiles2
        '
        Me.txtVMiles2.BackColor = System.Drawing.SystemColors.WindowText
        Me.txtVMiles2.Cursor = System.Windows.Forms.Cursors.Default
        Me.txtVMiles2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVMiles2.ForeColor = System.Drawing.SystemColors.Window
        Me.txtVMiles2.Location = New System.Drawing.Point(122, 53)
        Me.txtVMiles2.MaxLength = 1
        Me.txtVMiles2.Name = "txtVMiles2"
        Me.txtVMiles2.ReadOnly = True
        Me.txtVMiles2.Size = New System.Drawing.Size(15, 20)
        Me.txtVMiles2.TabIndex = 2
        Me.txtVMiles2.Tag = "2"
        Me.txtVMiles2.Text = "0"
        Me.txtVMiles2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtVMiles1
        '
        Me.txtVMiles1.BackColor = System.Drawing.SystemColors.WindowText
        Me.txtVMiles1.Cursor = System.Windows.Forms.Cursors.Default
        Me.txtVMiles1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVMiles1.ForeColor = System.Drawing.SystemColors.Window
        Me.txtVMiles1.Location = New System.Drawing.Point(106, 53)
        Me.txtVMiles1.MaxLength = 1
        Me.txtVMiles1.Name = "txtVMiles1"
        Me.txtVMiles1.ReadOnly = True
        Me.txtVMiles1.Size = New System.Drawing.Size(15, 20)
        Me.txtVMiles1.TabIndex = 1
        Me.txtVMiles1.Tag = "1"
        Me.txtVMiles1.Text = "0"
        Me.txtVMiles1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'gbOverview
        '
        Me.gbOverview.Controls.Add(Me.cmdTest)
        Me.gbOverview.Controls.Add(Me.lstOverview)
        Me.gbOverview.Location = New System.Drawing.Point(12, 231)
        Me.gbOverview.Name = "gbOverview"
        Me.gbOverview.Size = New System.Drawing.Size(301, 97)
        Me.gbOverview.TabIndex = 11
        Me.gbOverview.TabStop = False
        Me.gbOverview.Text = "Overview"
        '
        'cmdTest
        '
        Me.cmdTest.Location = New System.Drawing.Point(215, 17)
        Me.cmdTest.Name = "cmdTest"
        Me.cmdTest.Size = New System.Drawing.Size(75, 23)
        Me.cmdTest.TabIndex = 10
        Me.cmdTest.Text = "Test"
        Me.cmdTest.UseVisualStyleBackColor = True
        Me.cmdTest.Visible = False
        '
        'lstOverview
        '
        Me.lstOverview.BackColor = System.Drawing.SystemColors.Control
        Me.lstOverview.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lstOverview.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader5, Me.ColumnHeader20})
        Me.lstOverview.FullRowSelect = True
        Me.lstOverview.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.lstOverview.Location = New System.Drawing.Point(6, 17)
        Me.lstOverview.MultiSelect = False
        Me.lstOverview.Name = "lstOverview"
        Me.lstOverview.Size = New System.Drawing.Size(287, 74)
        Me.lstOverview.TabIndex = 0
        Me.lstOverview.UseCompatibleStateImageBehavior = False
        Me.lstOverview.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "Name"
        Me.ColumnHeader5.Width = 125
        '
        'ColumnHeader20
        '
        Me.ColumnHeader20.Text = "Value"
        Me.ColumnHeader20.Width = 150
        '
        'gbSummary
        '
        Me.gbSummary.Controls.Add(Me.lstVehicleInfo)
        Me.gbSummary.Location = New System.Drawing.Point(12, 334)
        Me.gbSummary.Name = "gbSummary"
        Me.gbSummary.Size = New System.Drawing.Size(301, 210)
        Me.gbSummary.TabIndex = 10
        Me.gbSummary.TabStop = False
        Me.gbSummary.Text = "Vehicle Summary"
        '
        'lstVehicleInfo
        '
        Me.lstVehicleInfo.BackColor = System.Drawing.SystemColors.Control
        Me.lstVehicleInfo.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lstVehicleInfo.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader13, Me.ColumnHeader14})
        Me.lstVehicleInfo.ForeColor = System.Drawing.Color.Navy
        Me.lstVehicleInfo.FullRowSelect = True
        Me.lstVehicleInfo.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.lstVehicleInfo.Location = New System.Drawing.Point(6, 19)
        Me.lstVehicleInfo.MultiSelect = False
        Me.lstVehicleInfo.Name = "lstVehicleInfo"
        Me.lstVehicleInfo.Size = New System.Drawing.Size(287, 90)
        Me.lstVehicleInfo.TabIndex = 14
        Me.lstVehicleInfo.TabStop = False
        Me.lstVehicleInfo.UseCompatibleStateImageBehavior = False
        Me.lstVehicleInfo.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader13
        '
        Me.ColumnHeader13.Text = "ID"
        Me.ColumnHeader13.Width = 125
        '
        'ColumnHeader14
        '
        Me.ColumnHeader14.Text = "Value"
        Me.ColumnHeader14.Width = 155
        '
        'cmdHide
        '
        Me.cmdHide.Location = New System.Drawing.Point(227, 162)
        Me.cmdHide.Name = "cmdHide"
        Me.cmdHide.Size = New System.Drawing.Size(75, 23)
        Me.cmdHide.TabIndex = 11
        Me.cmdHide.Text = "Hide"
        Me.cmdHide.UseVisualStyleBackColor = True
        '
        'TabControl2
        '
        Me.TabControl2.Controls.Add(Me.Parts)
        Me.TabControl2.Controls.Add(Me.EngineOil)
        Me.TabControl2.Controls.Add(Me.Tasks)
        Me.TabControl2.ImageList = Me.imgStatus
        Me.TabControl2.Location = New System.Drawing.Point(325, 49)
        Me.TabControl2.Name = "TabControl2"
        Me.TabControl2.SelectedIndex = 0
        Me.TabControl2.Size = New System.Drawing.Size(455, 505)
        Me.TabControl2.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.TabControl2.TabIndex = 12
        Me.TabControl2.TabStop = False
        '
        'Parts
        '
        Me.Parts.Controls.Add(Me.gbPartList)
        Me.Parts.Controls.Add(Me.gbPartInfo)
        Me.Parts.ImageIndex = 0
        Me.Parts.Location = New System.Drawing.Point(4, 23)
        Me.Parts.Name = "Parts"
        Me.Parts.Padding = New System.Windows.Forms.Padding(3)
        Me.Parts.Size = New System.Drawing.Size(447, 478)
        Me.Parts.TabIndex = 0
        Me.Parts.Text = "Parts"
        Me.Parts.UseVisualStyleBackColor = True
        '
        'gbPartList
        '
        Me.gbPartList.Controls.Add(Me.lstResults)
        Me.gbPartList.Controls.Add(Me.ToolStrip2)
        Me.gbPartList.Controls.Add(Me.lstPartList)
        Me.gbPartList.Controls.Add(Me.ToolStrip1)
        Me.gbPartList.Location = New System.Drawing.Point(6, 6)
        Me.gbPartList.Name = "gbPartList"
        Me.gbPartList.Size = New System.Drawing.Size(435, 319)
        Me.gbPartList.TabIndex = 10
        Me.gbPartList.TabStop = False
        Me.gbPartList.Text = "Part List"
        '
        'lstResults
        '
        Me.lstResults.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader22, Me.ColumnHeader23, Me.ColumnHeader24, Me.ColumnHeader25, Me.ColumnHeader26})
        Me.lstResults.ContextMenuStrip = Me.QuickFindMenu
        Me.lstResults.FullRowSelect = True
        Me.lstResults.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lstResults.HideSelection = False
        Me.lstResults.Location = New System.Drawing.Point(6, 51)
        Me.lstResults.Name = "lstResults"
        Me.lstResults.ShowGroups = False
        Me.lstResults.ShowItemToolTips = True
        Me.lstResults.Size = New System.Drawing.Size(423, 110)
        Me.lstResults.TabIndex = 15
        Me.lstResults.TabStop = False
        Me.lstResults.UseCompatibleStateImageBehavior = False
        Me.lstResults.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader22
        '
        Me.ColumnHeader22.Text = "Part Name"
        Me.ColumnHeader22.Width = 161
        '
        'ColumnHeader23
        '
        Me.ColumnHeader23.Text = "Age"
        Me.ColumnHeader23.Width = 120
        '
        'ColumnHeader24
        '
        Me.ColumnHeader24.Text = "Mileage"
        '
        'ColumnHeader25
        '
        Me.ColumnHeader25.Text = "Price"
        '
        'ColumnHeader26
        '
        Me.ColumnHeader26.Text = "Value"
        Me.ColumnHeader26.Width = 0
        '
        'QuickFindMenu
        '
        Me.QuickFindMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuQuickFindBrowser_Close})
        Me.QuickFindMenu.Name = "ContextMenuStrip1"
        Me.QuickFindMenu.Size = New System.Drawing.Size(112, 26)
        '
        'mnuQuickFindBrowser_Close
        '
        Me.mnuQuickFindBrowser_Close.Name = "mnuQuickFindBrowser_Close"
        Me.mnuQuickFindBrowser_Close.Size = New System.Drawing.Size(111, 22)
        Me.mnuQuickFindBrowser_Close.Text = "Close"
        '
        'ToolStrip2
        '
        Me.ToolStrip2.AutoSize = False
        Me.ToolStrip2.BackColor = System.Drawing.Color.Transparent
        Me.ToolStrip2.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip2.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbPart_Add, Me.tsbPart_Edit, Me.tsbPart_Copy, Me.tsbPart_Delete, Me.ToolStripSeparator6, Me.tsbPart_Find, Me.ToolStripTextBox2, Me.ToolStripButton6, Me.txtFindPart, Me.tsbFind, Me.ToolStripSeparator10, Me.tsbPart_Broken, Me.tsbPart_ViewBroken, Me.ToolStripSeparator7, Me.tsbPart_Setup, Me.tsbPart_View})
        Me.ToolStrip2.Location = New System.Drawing.Point(6, 13)
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStrip2.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.ToolStrip2.Size = New System.Drawing.Size(423, 35)
        Me.ToolStrip2.TabIndex = 13
        Me.ToolStrip2.Text = "ToolStrip2"
        '
        'tsbPart_Add
        '
        Me.tsbPart_Add.AutoSize = False
        Me.tsbPart_Add.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbPart_Add.Image = My.Resources.Resources._24_Part_Add
        Me.tsbPart_Add.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbPart_Add.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbPart_Add.Name = "tsbPart_Add"
        Me.tsbPart_Add.Size = New System.Drawing.Size(32, 32)
        Me.tsbPart_Add.Text = "New Part"
        '
        'tsbPart_Edit
        '
        Me.tsbPart_Edit.AutoSize = False
        Me.tsbPart_Edit.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbPart_Edit.Enabled = False
        Me.tsbPart_Edit.Image = My.Resources.Resources._24_Part_Edit
        Me.tsbPart_Edit.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbPart_Edit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbPart_Edit.Name = "tsbPart_Edit"
        Me.tsbPart_Edit.Size = New System.Drawing.Size(32, 32)
        Me.tsbPart_Edit.Text = "Edit Part"
        '
        'tsbPart_Copy
        '
        Me.tsbPart_Copy.AutoSize = False
        Me.tsbPart_Copy.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbPart_Copy.Enabled = False
        Me.tsbPart_Copy.Image = My.Resources.Resources._24_Part_Edit_Copy
        Me.tsbPart_Copy.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbPart_Copy.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbPart_Copy.Name = "tsbPart_Copy"
        Me.tsbPart_Copy.Size = New System.Drawing.Size(32, 32)
        Me.tsbPart_Copy.Text = "Copy Part"
        '
        'tsbPart_Delete
        '
        Me.tsbPart_Delete.AutoSize = False
        Me.tsbPart_Delete.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbPart_Delete.Enabled = False
        Me.tsbPart_Delete.Image = My.Resources.Resources._24_Part_Edit_Delete
        Me.tsbPart_Delete.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbPart_Delete.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbPart_Delete.Name = "tsbPart_Delete"
        Me.tsbPart_Delete.Size = New System.Drawing.Size(32, 32)
        Me.tsbPart_Delete.Text = "Delete Part"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 35)
        '
        'tsbPart_Find
        '
        Me.tsbPart_Find.AutoToolTip = False
        Me.tsbPart_Find.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbPart_Find.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.QuickFindToolStripMenuItem, Me.QuickFindOptionsToolStripMenuItem})
        Me.tsbPart_Find.Image = My.Resources.Resources._24_Part_Find
        Me.tsbPart_Find.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbPart_Find.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbPart_Find.Name = "tsbPart_Find"
        Me.tsbPart_Find.Size = New System.Drawing.Size(40, 32)
        Me.tsbPart_Find.Text = "Quick Find"
        Me.tsbPart_Find.ToolTipText = "Find Part"
        '
        'QuickFindToolStripMenuItem
        '
        Me.QuickFindToolStripMenuItem.CheckOnClick = True
        Me.QuickFindToolStripMenuItem.Image = My.Resources.Resources.File_Find_16
        Me.QuickFindToolStripMenuItem.Name = "QuickFindToolStripMenuItem"
        Me.QuickFindToolStripMenuItem.Size = New System.Drawing.Size(174, 22)
        Me.QuickFindToolStripMenuItem.Text = "Quick Find"
        '
        'QuickFindOptionsToolStripMenuItem
        '
        Me.QuickFindOptionsToolStripMenuItem.Image = My.Resources.Resources.OptionsHS
        Me.QuickFindOptionsToolStripMenuItem.Name = "QuickFindOptionsToolStripMenuItem"
        Me.QuickFindOptionsToolStripMenuItem.Size = New System.Drawing.Size(174, 22)
        Me.QuickFindOptionsToolStripMenuItem.Text = "Quick Find Options"
        '
        'ToolStripTextBox2
        '
        Me.ToolStripTextBox2.Name = "ToolStripTextBox2"
        Me.ToolStripTextBox2.Size = New System.Drawing.Size(150, 35)
        Me.ToolStripTextBox2.Visible = False
        '
        'ToolStripButton6
        '
        Me.ToolStripButton6.Image = My.Resources.Resources.Find_16
        Me.ToolStripButton6.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton6.Name = "ToolStripButton6"
        Me.ToolStripButton6.Size = New System.Drawing.Size(47, 32)
        Me.ToolStripButton6.Text = "Find"
        Me.ToolStripButton6.ToolTipText = "Find (F3)"
        Me.ToolStripButton6.Visible = False
        '
        'txtFindPart
        '
        Me.txtFindPart.Name = "txtFindPart"
        Me.txtFindPart.Size = New System.Drawing.Size(150, 35)
        Me.txtFindPart.Visible = False
        '
        'tsbFind
        '
        Me.tsbFind.Image = My.Resources.Resources.Find_16
        Me.tsbFind.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbFind.Name = "tsbFind"
        Me.tsbFind.Size = New System.Drawing.Size(47, 32)
        Me.tsbFind.Text = "Find"
        Me.tsbFind.ToolTipText = "Find (F3)"
        Me.tsbFind.Visible = False
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(6, 35)
        '
        'tsbPart_Broken
        '
        Me.tsbPart_Broken.AutoSize = False
        Me.tsbPart_Broken.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbPart_Broken.Enabled = False
        Me.tsbPart_Broken.Image = My.Resources.Resources._24_Part_Status_Error
        Me.tsbPart_Broken.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbPart_Broken.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbPart_Broken.Name = "tsbPart_Broken"
        Me.tsbPart_Broken.Size = New System.Drawing.Size(32, 32)
        Me.tsbPart_Broken.Text = "Mark Broken"
        '
        'tsbPart_ViewBroken
        '
        Me.tsbPart_ViewBroken.AutoSize = False
        Me.tsbPart_ViewBroken.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbPart_ViewBroken.Image = My.Resources.Resources._24_Part_View_BrokenParts2
        Me.tsbPart_ViewBroken.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbPart_ViewBroken.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbPart_ViewBroken.Name = "tsbPart_ViewBroken"
        Me.tsbPart_ViewBroken.Size = New System.Drawing.Size(32, 32)
        Me.tsbPart_ViewBroken.Text = "View Broken Parts"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(6, 35)
        '
        'tsbPart_Setup
        '
        Me.tsbPart_Setup.AutoSize = False
        Me.tsbPart_Setup.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbPart_Setup.Image = My.Resources.Resources._24_Part_Configure
        Me.tsbPart_Setup.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbPart_Setup.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbPart_Setup.Name = "tsbPart_Setup"
        Me.tsbPart_Setup.Size = New System.Drawing.Size(32, 32)
        Me.tsbPart_Setup.Text = "Part Setup"
        '
        'tsbPart_View
        '
        Me.tsbPart_View.AutoSize = False
        Me.tsbPart_View.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbPart_View.Image = My.Resources.Resources._24_Part_View
        Me.tsbPart_View.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbPart_View.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbPart_View.Name = "tsbPart_View"
        Me.tsbPart_View.Size = New System.Drawing.Size(32, 32)
        Me.tsbPart_View.Text = "Customize View"
        '
        'lstPartList
        '
        Me.lstPartList.AllowColumnReorder = True
        Me.lstPartList.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader21, Me.ColumnHeader17})
        Me.lstPartList.ContextMenuStrip = Me.PartListMenu
        Me.lstPartList.FullRowSelect = True
        Me.lstPartList.GridLines = True
        Me.lstPartList.HideSelection = False
        Me.lstPartList.Items.AddRange(New System.Windows.Forms.ListViewItem() {ListViewItem2})
        Me.lstPartList.Location = New System.Drawing.Point(6, 51)
        Me.lstPartList.Name = "lstPartList"
        Me.lstPartList.ShowGroups = False
        Me.lstPartList.ShowItemToolTips = True
        Me.lstPartList.Size = New System.Drawing.Size(423, 262)
        Me.lstPartList.SmallImageList = Me.imgStatus
        Me.lstPartList.TabIndex = 12
        Me.lstPartList.TabStop = False
        Me.lstPartList.UseCompatibleStateImageBehavior = False
        Me.lstPartList.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Part Name"
        Me.ColumnHeader2.Width = 161
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Age"
        Me.ColumnHeader3.Width = 120
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Mileage"
        '
        'ColumnHeader21
        '
        Me.ColumnHeader21.Text = "Price"
        '
        'ColumnHeader17
        '
        Me.ColumnHeader17.Text = "Value"
        Me.ColumnHeader17.Width = 0
        '
        'PartListMenu
        '
        Me.PartListMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuPart_Edit, Me.mnuPart_Copy, Me.ToolStripSeparator13, Me.mnuPart_Broken, Me.ToolStripSeparator14, Me.mnuPart_Delete})
        Me.PartListMenu.Name = "ContextMenuStrip1"
        Me.PartListMenu.Size = New System.Drawing.Size(163, 104)
        '
        'mnuPart_Edit
        '
        Me.mnuPart_Edit.Image = CType(resources.GetObject("mnuPart_Edit.Image"), System.Drawing.Image)
        Me.mnuPart_Edit.Name = "mnuPart_Edit"
        Me.mnuPart_Edit.Size = New System.Drawing.Size(162, 22)
        Me.mnuPart_Edit.Text = "Edit"
        '
        'mnuPart_Copy
        '
        Me.mnuPart_Copy.Image = CType(resources.GetObject("mnuPart_Copy.Image"), System.Drawing.Image)
        Me.mnuPart_Copy.Name = "mnuPart_Copy"
        Me.mnuPart_Copy.Size = New System.Drawing.Size(162, 22)
        Me.mnuPart_Copy.Text = "Copy"
        '
        'ToolStripSeparator13
        '
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        Me.ToolStripSeparator13.Size = New System.Drawing.Size(159, 6)
        '
        'mnuPart_Broken
        '
        Me.mnuPart_Broken.Image = CType(resources.GetObject("mnuPart_Broken.Image"), System.Drawing.Image)
        Me.mnuPart_Broken.Name = "mnuPart_Broken"
        Me.mnuPart_Broken.Size = New System.Drawing.Size(162, 22)
        Me.mnuPart_Broken.Text = "Broken..."
        '
        'ToolStripSeparator14
        '
        Me.ToolStripSeparator14.Name = "ToolStripSeparator14"
        Me.ToolStripSeparator14.Size = New System.Drawing.Size(159, 6)
        '
        'mnuPart_Delete
        '
        Me.mnuPart_Delete.Image = CType(resources.GetObject("mnuPart_Delete.Image"), System.Drawing.Image)
        Me.mnuPart_Delete.Name = "mnuPart_Delete"
        Me.mnuPart_Delete.Size = New System.Drawing.Size(162, 22)
        Me.mnuPart_Delete.Text = "Delete Selection"
        '
        'imgStatus
        '
        Me.imgStatus.ImageStream = CType(resources.GetObject("imgStatus.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgStatus.TransparentColor = System.Drawing.Color.Transparent
        Me.imgStatus.Images.SetKeyName(0, "Status_OK_16.png")
        Me.imgStatus.Images.SetKeyName(1, "Status_Alert_Security_16.png")
        Me.imgStatus.Images.SetKeyName(2, "Status_Error_16.png")
        Me.imgStatus.Images.SetKeyName(3, "Status_Question_16.png")
        Me.imgStatus.Images.SetKeyName(4, "TaskHS.png")
        '
        'ToolStrip1
        '
        Me.ToolStrip1.AutoSize = False
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton4, Me.ToolStripButton3, Me.ToolStripButton2, Me.ToolStripButton1, Me.ToolStripSeparator8, Me.ToolStripButton8, Me.ToolStripButton7, Me.ToolStripButton5, Me.ToolStripSeparator9})
        Me.ToolStrip1.Location = New System.Drawing.Point(3, 16)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.ToolStrip1.Size = New System.Drawing.Size(429, 30)
        Me.ToolStrip1.Stretch = True
        Me.ToolStrip1.TabIndex = 14
        Me.ToolStrip1.Text = "ToolStrip1"
        Me.ToolStrip1.Visible = False
        '
        'ToolStripButton4
        '
        Me.ToolStripButton4.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton4.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton4.Name = "ToolStripButton4"
        Me.ToolStripButton4.Size = New System.Drawing.Size(23, 27)
        Me.ToolStripButton4.Text = "New Part"
        '
        'ToolStripButton3
        '
        Me.ToolStripButton3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Size = New System.Drawing.Size(23, 27)
        Me.ToolStripButton3.Text = "New Part"
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Size = New System.Drawing.Size(23, 27)
        Me.ToolStripButton2.Text = "New Part"
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(23, 27)
        Me.ToolStripButton1.Text = "New Part"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(6, 30)
        '
        'ToolStripButton8
        '
        Me.ToolStripButton8.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton8.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton8.Name = "ToolStripButton8"
        Me.ToolStripButton8.Size = New System.Drawing.Size(23, 27)
        Me.ToolStripButton8.Text = "New Part"
        '
        'ToolStripButton7
        '
        Me.ToolStripButton7.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton7.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton7.Name = "ToolStripButton7"
        Me.ToolStripButton7.Size = New System.Drawing.Size(23, 27)
        Me.ToolStripButton7.Text = "New Part"
        '
        'ToolStripButton5
        '
        Me.ToolStripButton5.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton5.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton5.Name = "ToolStripButton5"
        Me.ToolStripButton5.Size = New System.Drawing.Size(23, 27)
        Me.ToolStripButton5.Text = "New Part"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(6, 30)
        '
        'gbPartInfo
        '
        Me.gbPartInfo.Controls.Add(Me.cmdValueParts)
        Me.gbPartInfo.Controls.Add(Me.lstPartInfo2)
        Me.gbPartInfo.Controls.Add(Me.lstPartInfo)
        Me.gbPartInfo.Location = New System.Drawing.Point(6, 329)
        Me.gbPartInfo.Name = "gbPartInfo"
        Me.gbPartInfo.Size = New System.Drawing.Size(435, 143)
        Me.gbPartInfo.TabIndex = 9
        Me.gbPartInfo.TabStop = False
        Me.gbPartInfo.Text = "Part Information"
        '
        'cmdValueParts
        '
        Me.cmdValueParts.Location = New System.Drawing.Point(10, 37)
        Me.cmdValueParts.Name = "cmdValueParts"
        Me.cmdValueParts.Size = New System.Drawing.Size(90, 26)
        Me.cmdValueParts.TabIndex = 16
        Me.cmdValueParts.Text = "Value Parts"
        Me.cmdValueParts.UseVisualStyleBackColor = True
        Me.cmdValueParts.Visible = False
        '
        'lstPartInfo2
        '
        Me.lstPartInfo2.BackColor = System.Drawing.SystemColors.Control
        Me.lstPartInfo2.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader15, Me.ColumnHeader16})
        Me.lstPartInfo2.FullRowSelect = True
        Me.lstPartInfo2.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.lstPartInfo2.Location = New System.Drawing.Point(220, 19)
        Me.lstPartInfo2.MultiSelect = False
        Me.lstPartInfo2.Name = "lstPartInfo2"
        Me.lstPartInfo2.ShowItemToolTips = True
        Me.lstPartInfo2.Size = New System.Drawing.Size(209, 118)
        Me.lstPartInfo2.TabIndex = 19
        Me.lstPartInfo2.TabStop = False
        Me.lstPartInfo2.UseCompatibleStateImageBehavior = False
        Me.lstPartInfo2.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader15
        '
        Me.ColumnHeader15.Text = "ID"
        Me.ColumnHeader15.Width = 100
        '
        'ColumnHeader16
        '
        Me.ColumnHeader16.Text = "Value"
        '
        'lstPartInfo
        '
        Me.lstPartInfo.BackColor = System.Drawing.SystemColors.Control
        Me.lstPartInfo.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader11, Me.ColumnHeader12})
        Me.lstPartInfo.FullRowSelect = True
        Me.lstPartInfo.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.lstPartInfo.Location = New System.Drawing.Point(6, 19)
        Me.lstPartInfo.MultiSelect = False
        Me.lstPartInfo.Name = "lstPartInfo"
        Me.lstPartInfo.ShowItemToolTips = True
        Me.lstPartInfo.Size = New System.Drawing.Size(209, 118)
        Me.lstPartInfo.TabIndex = 13
        Me.lstPartInfo.TabStop = False
        Me.lstPartInfo.UseCompatibleStateImageBehavior = False
        Me.lstPartInfo.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader11
        '
        Me.ColumnHeader11.Text = "ID"
        Me.ColumnHeader11.Width = 100
        '
        'ColumnHeader12
        '
        Me.ColumnHeader12.Text = "Value"
        '
        'EngineOil
        '
        Me.EngineOil.Controls.Add(Me.picEngineNotSetup)
        Me.EngineOil.Controls.Add(Me.picEngineError)
        Me.EngineOil.Controls.Add(Me.gbOilHistory)
        Me.EngineOil.Controls.Add(Me.cmdOilEdit)
        Me.EngineOil.Controls.Add(Me.gbCurrentOil)
        Me.EngineOil.Controls.Add(Me.cmdOilClearHistory)
        Me.EngineOil.Controls.Add(Me.cmdOilChange)
        Me.EngineOil.Controls.Add(Me.picEngine)
        Me.EngineOil.ImageIndex = 0
        Me.EngineOil.Location = New System.Drawing.Point(4, 23)
        Me.EngineOil.Name = "EngineOil"
        Me.EngineOil.Size = New System.Drawing.Size(447, 478)
        Me.EngineOil.TabIndex = 2
        Me.EngineOil.Text = "Engine Oil"
        Me.EngineOil.UseVisualStyleBackColor = True
        '
        'picEngineNotSetup
        '
        Me.picEngineNotSetup.Image = My.Resources.Resources.Status_Question_32
        Me.picEngineNotSetup.Location = New System.Drawing.Point(87, 25)
        Me.picEngineNotSetup.Name = "picEngineNotSetup"
        Me.picEngineNotSetup.Size = New System.Drawing.Size(32, 32)
        Me.picEngineNotSetup.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picEngineNotSetup.TabIndex = 45
        Me.picEngineNotSetup.TabStop = False
        Me.picEngineNotSetup.Visible = False
        '
        'picEngineError
        '
        Me.picEngineError.Image = My.Resources.Resources.Status_Error_32
        Me.picEngineError.Location = New System.Drawing.Point(87, 25)
        Me.picEngineError.Name = "picEngineError"
        Me.picEngineError.Size = New System.Drawing.Size(32, 32)
        Me.picEngineError.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picEngineError.TabIndex = 44
        Me.picEngineError.TabStop = False
        '
        'gbOilHistory
        '
        Me.gbOilHistory.Controls.Add(Me.lstOilChange)
        Me.gbOilHistory.Location = New System.Drawing.Point(6, 181)
        Me.gbOilHistory.Margin = New System.Windows.Forms.Padding(6)
        Me.gbOilHistory.Name = "gbOilHistory"
        Me.gbOilHistory.Size = New System.Drawing.Size(435, 291)
        Me.gbOilHistory.TabIndex = 19
        Me.gbOilHistory.TabStop = False
        Me.gbOilHistory.Text = "Oil Change History"
        '
        'lstOilChange
        '
        Me.lstOilChange.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader6, Me.ColumnHeader8, Me.ColumnHeader1, Me.ColumnHeader18, Me.ColumnHeader19, Me.ColumnHeader7})
        Me.lstOilChange.FullRowSelect = True
        Me.lstOilChange.GridLines = True
        ListViewGroup1.Header = "High"
        ListViewGroup1.Name = "High"
        Me.lstOilChange.Groups.AddRange(New System.Windows.Forms.ListViewGroup() {ListViewGroup1})
        Me.lstOilChange.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lstOilChange.Items.AddRange(New System.Windows.Forms.ListViewItem() {ListViewItem1})
        Me.lstOilChange.Location = New System.Drawing.Point(6, 19)
        Me.lstOilChange.Name = "lstOilChange"
        Me.lstOilChange.ShowGroups = False
        Me.lstOilChange.Size = New System.Drawing.Size(423, 266)
        Me.lstOilChange.TabIndex = 0
        Me.lstOilChange.TabStop = False
        Me.lstOilChange.UseCompatibleStateImageBehavior = False
        Me.lstOilChange.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "Start Date"
        Me.ColumnHeader6.Width = 80
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.Text = "End Date"
        Me.ColumnHeader8.Width = 80
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Oil Age"
        Me.ColumnHeader1.Width = 150
        '
        'ColumnHeader18
        '
        Me.ColumnHeader18.Text = "Start"
        '
        'ColumnHeader19
        '
        Me.ColumnHeader19.Text = "End"
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = "Mileage"
        '
        'cmdOilEdit
        '
        Me.cmdOilEdit.Location = New System.Drawing.Point(42, 107)
        Me.cmdOilEdit.Name = "cmdOilEdit"
        Me.cmdOilEdit.Size = New System.Drawing.Size(120, 26)
        Me.cmdOilEdit.TabIndex = 5
        Me.cmdOilEdit.TabStop = False
        Me.cmdOilEdit.Text = "Edit Current Oil"
        Me.cmdOilEdit.UseVisualStyleBackColor = True
        '
        'gbCurrentOil
        '
        Me.gbCurrentOil.Controls.Add(Me.lblMilesLeft)
        Me.gbCurrentOil.Controls.Add(Me.txtOilAge)
        Me.gbCurrentOil.Controls.Add(Me.Label14)
        Me.gbCurrentOil.Controls.Add(Me.txtOilMilesLeft)
        Me.gbCurrentOil.Controls.Add(Me.txtOilDateInstalled)
        Me.gbCurrentOil.Controls.Add(Me.Label2)
        Me.gbCurrentOil.Controls.Add(Me.txtOilMilesOnOil)
        Me.gbCurrentOil.Controls.Add(Me.Label9)
        Me.gbCurrentOil.Controls.Add(Me.Label11)
        Me.gbCurrentOil.Controls.Add(Me.txtOilStartingMileage)
        Me.gbCurrentOil.Controls.Add(Me.txtOilLifeTime)
        Me.gbCurrentOil.Controls.Add(Me.Label10)
        Me.gbCurrentOil.Location = New System.Drawing.Point(202, 6)
        Me.gbCurrentOil.Name = "gbCurrentOil"
        Me.gbCurrentOil.Size = New System.Drawing.Size(239, 172)
        Me.gbCurrentOil.TabIndex = 2
        Me.gbCurrentOil.TabStop = False
        Me.gbCurrentOil.Text = "Current Oil"
        '
        'lblMilesLeft
        '
        Me.lblMilesLeft.Location = New System.Drawing.Point(24, 137)
        Me.lblMilesLeft.Name = "lblMilesLeft"
        Me.lblMilesLeft.Size = New System.Drawing.Size(92, 13)
        Me.lblMilesLeft.TabIndex = 22
        Me.lblMilesLeft.Text = "Miles Remaining"
        Me.lblMilesLeft.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtOilAge
        '
        Me.txtOilAge.BackColor = System.Drawing.SystemColors.Control
        Me.txtOilAge.Cursor = System.Windows.Forms.Cursors.Default
        Me.txtOilAge.Location = New System.Drawing.Point(120, 46)
        Me.txtOilAge.Margin = New System.Windows.Forms.Padding(1)
        Me.txtOilAge.Name = "txtOilAge"
        Me.txtOilAge.ReadOnly = True
        Me.txtOilAge.Size = New System.Drawing.Size(100, 20)
        Me.txtOilAge.TabIndex = 21
        Me.txtOilAge.TabStop = False
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(24, 49)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(92, 13)
        Me.Label14.TabIndex = 20
        Me.Label14.Text = "Actual Age"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtOilMilesLeft
        '
        Me.txtOilMilesLeft.BackColor = System.Drawing.SystemColors.Control
        Me.txtOilMilesLeft.Cursor = System.Windows.Forms.Cursors.Default
        Me.txtOilMilesLeft.Location = New System.Drawing.Point(120, 134)
        Me.txtOilMilesLeft.Margin = New System.Windows.Forms.Padding(1)
        Me.txtOilMilesLeft.Name = "txtOilMilesLeft"
        Me.txtOilMilesLeft.ReadOnly = True
        Me.txtOilMilesLeft.Size = New System.Drawing.Size(100, 20)
        Me.txtOilMilesLeft.TabIndex = 19
        Me.txtOilMilesLeft.TabStop = False
        '
        'txtOilDateInstalled
        '
        Me.txtOilDateInstalled.BackColor = System.Drawing.SystemColors.Control
        Me.txtOilDateInstalled.Cursor = System.Windows.Forms.Cursors.Default
        Me.txtOilDateInstalled.Location = New System.Drawing.Point(120, 24)
        Me.txtOilDateInstalled.Margin = New System.Windows.Forms.Padding(1)
        Me.txtOilDateInstalled.Name = "txtOilDateInstalled"
        Me.txtOilDateInstalled.ReadOnly = True
        Me.txtOilDateInstalled.Size = New System.Drawing.Size(100, 20)
        Me.txtOilDateInstalled.TabIndex = 7
        Me.txtOilDateInstalled.TabStop = False
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(24, 93)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(92, 13)
        Me.Label2.TabIndex = 18
        Me.Label2.Text = "Miles On Oil"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtOilMilesOnOil
        '
        Me.txtOilMilesOnOil.BackColor = System.Drawing.SystemColors.Control
        Me.txtOilMilesOnOil.Cursor = System.Windows.Forms.Cursors.Default
        Me.txtOilMilesOnOil.Location = New System.Drawing.Point(120, 90)
        Me.txtOilMilesOnOil.Margin = New System.Windows.Forms.Padding(1)
        Me.txtOilMilesOnOil.Name = "txtOilMilesOnOil"
        Me.txtOilMilesOnOil.ReadOnly = True
        Me.txtOilMilesOnOil.Size = New System.Drawing.Size(100, 20)
        Me.txtOilMilesOnOil.TabIndex = 17
        Me.txtOilMilesOnOil.TabStop = False
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(24, 115)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(92, 13)
        Me.Label9.TabIndex = 14
        Me.Label9.Text = "Estimated Lifetime"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(24, 71)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(92, 13)
        Me.Label11.TabIndex = 10
        Me.Label11.Text = "Starting Mileage"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtOilStartingMileage
        '
        Me.txtOilStartingMileage.BackColor = System.Drawing.SystemColors.Control
        Me.txtOilStartingMileage.Cursor = System.Windows.Forms.Cursors.Default
        Me.txtOilStartingMileage.Location = New System.Drawing.Point(120, 68)
        Me.txtOilStartingMileage.Margin = New System.Windows.Forms.Padding(1)
        Me.txtOilStartingMileage.Name = "txtOilStartingMileage"
        Me.txtOilStartingMileage.ReadOnly = True
        Me.txtOilStartingMileage.Size = New System.Drawing.Size(100, 20)
        Me.txtOilStartingMileage.TabIndex = 13
        Me.txtOilStartingMileage.TabStop = False
        '
        'txtOilLifeTime
        '
        Me.txtOilLifeTime.BackColor = System.Drawing.SystemColors.Control
        Me.txtOilLifeTime.Cursor = System.Windows.Forms.Cursors.Default
        Me.txtOilLifeTime.Location = New System.Drawing.Point(120, 112)
        Me.txtOilLifeTime.Margin = New System.Windows.Forms.Padding(1)
        Me.txtOilLifeTime.Name = "txtOilLifeTime"
        Me.txtOilLifeTime.ReadOnly = True
        Me.txtOilLifeTime.Size = New System.Drawing.Size(100, 20)
        Me.txtOilLifeTime.TabIndex = 11
        Me.txtOilLifeTime.TabStop = False
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(24, 27)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(92, 13)
        Me.Label10.TabIndex = 12
        Me.Label10.Text = "Date Installed"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmdOilClearHistory
        '
        Me.cmdOilClearHistory.Location = New System.Drawing.Point(42, 139)
        Me.cmdOilClearHistory.Name = "cmdOilClearHistory"
        Me.cmdOilClearHistory.Size = New System.Drawing.Size(120, 26)
        Me.cmdOilClearHistory.TabIndex = 7
        Me.cmdOilClearHistory.TabStop = False
        Me.cmdOilClearHistory.Text = "Clear History"
        Me.cmdOilClearHistory.UseVisualStyleBackColor = True
        '
        'cmdOilChange
        '
        Me.cmdOilChange.BackColor = System.Drawing.Color.Transparent
        Me.cmdOilChange.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdOilChange.Location = New System.Drawing.Point(42, 75)
        Me.cmdOilChange.Name = "cmdOilChange"
        Me.cmdOilChange.Size = New System.Drawing.Size(120, 26)
        Me.cmdOilChange.TabIndex = 4
        Me.cmdOilChange.TabStop = False
        Me.cmdOilChange.Text = "Change Oil"
        Me.cmdOilChange.UseVisualStyleBackColor = False
        '
        'picEngine
        '
        Me.picEngine.Enabled = False
        Me.picEngine.Image = My.Resources.Resources.Engine
        Me.picEngine.Location = New System.Drawing.Point(87, 25)
        Me.picEngine.Name = "picEngine"
        Me.picEngine.Size = New System.Drawing.Size(32, 32)
        Me.picEngine.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picEngine.TabIndex = 43
        Me.picEngine.TabStop = False
        '
        'Tasks
        '
        Me.Tasks.Controls.Add(Me.GroupBox3)
        Me.Tasks.ImageIndex = 4
        Me.Tasks.Location = New System.Drawing.Point(4, 23)
        Me.Tasks.Name = "Tasks"
        Me.Tasks.Padding = New System.Windows.Forms.Padding(3)
        Me.Tasks.Size = New System.Drawing.Size(447, 478)
        Me.Tasks.TabIndex = 1
        Me.Tasks.Text = "Tasks"
        Me.Tasks.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.cbHP)
        Me.GroupBox3.Controls.Add(Me.lstTasks)
        Me.GroupBox3.Controls.Add(Me.cmdAddTask)
        Me.GroupBox3.Controls.Add(Me.txtTask)
        Me.GroupBox3.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(435, 466)
        Me.GroupBox3.TabIndex = 0
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Tasks"
        '
        'cbHP
        '
        Me.cbHP.Location = New System.Drawing.Point(291, 18)
        Me.cbHP.Name = "cbHP"
        Me.cbHP.Size = New System.Drawing.Size(58, 30)
        Me.cbHP.TabIndex = 1
        Me.cbHP.Text = "High Priority"
        Me.cbHP.UseVisualStyleBackColor = True
        '
        'lstTasks
        '
        Me.lstTasks.AutoArrange = False
        Me.lstTasks.CheckBoxes = True
        Me.lstTasks.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader9, Me.ColumnHeader10})
        Me.lstTasks.ContextMenuStrip = Me.TaskListMenu
        Me.lstTasks.FullRowSelect = True
        Me.lstTasks.GridLines = True
        ListViewGroup2.Header = "High Priority"
        ListViewGroup2.Name = "lvgHighPriority"
        ListViewGroup3.Header = "To-Do"
        ListViewGroup3.Name = "lvgToDoTasks"
        ListViewGroup4.Header = "Completed Tasks"
        ListViewGroup4.Name = "lvgCompletedTasks"
        Me.lstTasks.Groups.AddRange(New System.Windows.Forms.ListViewGroup() {ListViewGroup2, ListViewGroup3, ListViewGroup4})
        Me.lstTasks.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lstTasks.ImeMode = System.Windows.Forms.ImeMode.[On]
        ListViewItem3.Group = ListViewGroup2
        ListViewItem3.StateImageIndex = 0
        ListViewItem4.Group = ListViewGroup3
        ListViewItem4.StateImageIndex = 0
        ListViewItem5.Checked = True
        ListViewItem5.Group = ListViewGroup4
        ListViewItem5.StateImageIndex = 1
        Me.lstTasks.Items.AddRange(New System.Windows.Forms.ListViewItem() {ListViewItem3, ListViewItem4, ListViewItem5})
        Me.lstTasks.LabelEdit = True
        Me.lstTasks.Location = New System.Drawing.Point(6, 49)
        Me.lstTasks.Name = "lstTasks"
        Me.lstTasks.ShowItemToolTips = True
        Me.lstTasks.Size = New System.Drawing.Size(423, 411)
        Me.lstTasks.TabIndex = 5
        Me.lstTasks.TabStop = False
        Me.lstTasks.UseCompatibleStateImageBehavior = False
        Me.lstTasks.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader9
        '
        Me.ColumnHeader9.Text = "Task"
        Me.ColumnHeader9.Width = 272
        '
        'ColumnHeader10
        '
        Me.ColumnHeader10.Text = "Date"
        Me.ColumnHeader10.Width = 100
        '
        'TaskListMenu
        '
        Me.TaskListMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuCustomizeTaskView, Me.ToolStripSeparator15, Me.mnuTask_DeleteCompleted, Me.mnuTask_DeleteHighlighted})
        Me.TaskListMenu.Name = "TaskListMenu"
        Me.TaskListMenu.Size = New System.Drawing.Size(173, 76)
        '
        'mnuCustomizeTaskView
        '
        Me.mnuCustomizeTaskView.Image = My.Resources.Resources.View_24
        Me.mnuCustomizeTaskView.Name = "mnuCustomizeTaskView"
        Me.mnuCustomizeTaskView.Size = New System.Drawing.Size(172, 22)
        Me.mnuCustomizeTaskView.Text = "Customize View..."
        '
        'ToolStripSeparator15
        '
        Me.ToolStripSeparator15.Name = "ToolStripSeparator15"
        Me.ToolStripSeparator15.Size = New System.Drawing.Size(169, 6)
        '
        'mnuTask_DeleteCompleted
        '
        Me.mnuTask_DeleteCompleted.Image = My.Resources.Resources.CheckBoxHS
        Me.mnuTask_DeleteCompleted.Name = "mnuTask_DeleteCompleted"
        Me.mnuTask_DeleteCompleted.Size = New System.Drawing.Size(172, 22)
        Me.mnuTask_DeleteCompleted.Text = "Delete Completed"
        '
        'mnuTask_DeleteHighlighted
        '
        Me.mnuTask_DeleteHighlighted.Image = CType(resources.GetObject("mnuTask_DeleteHighlighted.Image"), System.Drawing.Image)
        Me.mnuTask_DeleteHighlighted.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.mnuTask_DeleteHighlighted.Name = "mnuTask_DeleteHighlighted"
        Me.mnuTask_DeleteHighlighted.Size = New System.Drawing.Size(172, 22)
        Me.mnuTask_DeleteHighlighted.Text = "Delete Highlighted"
        '
        'cmdAddTask
        '
        Me.cmdAddTask.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Lime
        Me.cmdAddTask.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdAddTask.Location = New System.Drawing.Point(354, 21)
        Me.cmdAddTask.Name = "cmdAddTask"
        Me.cmdAddTask.Size = New System.Drawing.Size(75, 22)
        Me.cmdAddTask.TabIndex = 2
        Me.cmdAddTask.Text = "Add Task"
        Me.cmdAddTask.UseVisualStyleBackColor = True
        '
        'txtTask
        '
        Me.txtTask.Location = New System.Drawing.Point(6, 22)
        Me.txtTask.MaxLength = 255
        Me.txtTask.Name = "txtTask"
        Me.txtTask.Size = New System.Drawing.Size(274, 20)
        Me.txtTask.TabIndex = 0
        '
        'cmdCancelTask
        '
        Me.cmdCancelTask.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.cmdCancelTask.Location = New System.Drawing.Point(695, 45)
        Me.cmdCancelTask.Name = "cmdCancelTask"
        Me.cmdCancelTask.Size = New System.Drawing.Size(83, 23)
        Me.cmdCancelTask.TabIndex = 11
        Me.cmdCancelTask.Text = "Cancel"
        Me.cmdCancelTask.UseVisualStyleBackColor = True
        Me.cmdCancelTask.Visible = False
        '
        'dlgOpen
        '
        Me.dlgOpen.Filter = "Vehicle Database (*.amd)|*.amd|All Files (*.*)|*.*"
        '
        'dlgSave
        '
        Me.dlgSave.Filter = "Vehicle Database (*.amd)|*.amd|All Files (*.*)|*.*"
        '
        'SystemTrayMenu
        '
        Me.SystemTrayMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuOpenMain, Me.ToolStripSeparator11, Me.mnuSystemTrayUpdateMileage, Me.ToolStripSeparator12, Me.mnuSystemTrayExit})
        Me.SystemTrayMenu.Name = "ContextMenuStrip1"
        Me.SystemTrayMenu.Size = New System.Drawing.Size(160, 82)
        '
        'mnuOpenMain
        '
        Me.mnuOpenMain.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuOpenMain.Name = "mnuOpenMain"
        Me.mnuOpenMain.Size = New System.Drawing.Size(159, 22)
        Me.mnuOpenMain.Text = "Open"
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(156, 6)
        '
        'mnuSystemTrayUpdateMileage
        '
        Me.mnuSystemTrayUpdateMileage.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripTextBox1})
        Me.mnuSystemTrayUpdateMileage.Name = "mnuSystemTrayUpdateMileage"
        Me.mnuSystemTrayUpdateMileage.Size = New System.Drawing.Size(159, 22)
        Me.mnuSystemTrayUpdateMileage.Text = "Update Mileage"
        '
        'ToolStripTextBox1
        '
        Me.ToolStripTextBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ToolStripTextBox1.MaxLength = 7
        Me.ToolStripTextBox1.Name = "ToolStripTextBox1"
        Me.ToolStripTextBox1.Size = New System.Drawing.Size(100, 21)
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(156, 6)
        '
        'mnuSystemTrayExit
        '
        Me.mnuSystemTrayExit.Name = "mnuSystemTrayExit"
        Me.mnuSystemTrayExit.Size = New System.Drawing.Size(159, 22)
        Me.mnuSystemTrayExit.Text = "Exit"
        '
        'TimerEngine
        '
        Me.TimerEngine.Interval = 50
        '
        'TimerSystemTray
        '
        Me.TimerSystemTray.Interval = 10
        '
        'NotifyIcon1
        '
        Me.NotifyIcon1.ContextMenuStrip = Me.SystemTrayMenu
        Me.NotifyIcon1.Icon = CType(resources.GetObject("NotifyIcon1.Icon"), System.Drawing.Icon)
        Me.NotifyIcon1.Text = "Auto Monitor"
        '
        'Track_Opacity
        '
        Me.Track_Opacity.AutoSize = False
        Me.Track_Opacity.Location = New System.Drawing.Point(706, 0)
        Me.Track_Opacity.Maximum = 100
        Me.Track_Opacity.Minimum = 1
        Me.Track_Opacity.Name = "Track_Opacity"
        Me.Track_Opacity.Size = New System.Drawing.Size(78, 18)
        Me.Track_Opacity.TabIndex = 13
        Me.Track_Opacity.TickStyle = System.Windows.Forms.TickStyle.None
        Me.Track_Opacity.Value = 100
        Me.Track_Opacity.Visible = False
        '
        'Main
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(780, 554)
        Me.Controls.Add(Me.gbSummary)
        Me.Controls.Add(Me.gbOverview)
        Me.Controls.Add(Me.Track_Opacity)
        Me.Controls.Add(Me.cmdCancelTask)
        Me.Controls.Add(Me.TabControl2)
        Me.Controls.Add(Me.gbVehicle)
        Me.Controls.Add(Me.ToolStrip_Vehicle)
        Me.Controls.Add(Me.SB1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.cmdHide)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MinimumSize = New System.Drawing.Size(725, 500)
        Me.Name = "Main"
        Me.Text = "Auto Monitor"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.SB1.ResumeLayout(False)
        Me.SB1.PerformLayout()
        Me.ToolStrip_Vehicle.ResumeLayout(False)
        Me.ToolStrip_Vehicle.PerformLayout()
        Me.gbVehicle.ResumeLayout(False)
        Me.gbVehicle.PerformLayout()
        Me.gbOverview.ResumeLayout(False)
        Me.gbSummary.ResumeLayout(False)
        Me.TabControl2.ResumeLayout(False)
        Me.Parts.ResumeLayout(False)
        Me.gbPartList.ResumeLayout(False)
        Me.QuickFindMenu.ResumeLayout(False)
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
        Me.PartListMenu.ResumeLayout(False)
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.gbPartInfo.ResumeLayout(False)
        Me.EngineOil.ResumeLayout(False)
        Me.EngineOil.PerformLayout()
        CType(Me.picEngineNotSetup, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picEngineError, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbOilHistory.ResumeLayout(False)
        Me.gbCurrentOil.ResumeLayout(False)
        Me.gbCurrentOil.PerformLayout()
        CType(Me.picEngine, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tasks.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.TaskListMenu.ResumeLayout(False)
        Me.SystemTrayMenu.ResumeLayout(False)
        CType(Me.Track_Opacity, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents lstResults As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader22 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader23 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader24 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader25 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader26 As System.Windows.Forms.ColumnHeader
    Friend WithEvents QuickFindMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuQuickFindBrowser_Close As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents QuickFindOptionsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripTextBox2 As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents ToolStripButton6 As System.Windows.Forms.ToolStripButton
    Friend WithEvents TaskListMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuCustomizeTaskView As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator15 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuTask_DeleteCompleted As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuTask_DeleteHighlighted As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TimerSaveColumnSizes As System.Windows.Forms.Timer
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents NotifyIcon1 As System.Windows.Forms.NotifyIcon
    Friend WithEvents Track_Opacity As System.Windows.Forms.TrackBar
    Friend WithEvents mnuSave As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuAlwaysOnTop As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPart_Delete As System.Windows.Forms.ToolStripMenuItem
End Class
