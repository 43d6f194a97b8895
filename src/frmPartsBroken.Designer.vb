<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPartsBroken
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPartsBroken))
        Me.gbPartlist = New System.Windows.Forms.GroupBox
        Me.lstResults = New System.Windows.Forms.ListView
        Me.ColumnHeader22 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader23 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader24 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader25 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader26 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip
        Me.cmdCancel = New System.Windows.Forms.ToolStripButton
        Me.PB1 = New System.Windows.Forms.ToolStripProgressBar
        Me.lblStatus = New System.Windows.Forms.ToolStripLabel
        Me.tsbPart_Add = New System.Windows.Forms.ToolStripButton
        Me.tsbPart_Edit = New System.Windows.Forms.ToolStripButton
        Me.tsbPart_Copy = New System.Windows.Forms.ToolStripButton
        Me.tsbPart_Delete = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator
        Me.tsbPart_Find = New System.Windows.Forms.ToolStripSplitButton
        Me.QuickFindToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.QuickFindOptionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.txtFindPart = New System.Windows.Forms.ToolStripTextBox
        Me.tsbFind = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator
        Me.tsbPart_Broken = New System.Windows.Forms.ToolStripSplitButton
        Me.mnuRestorePart = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuReplacePart = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.tsbPart_Setup = New System.Windows.Forms.ToolStripButton
        Me.tsbPart_View = New System.Windows.Forms.ToolStripButton
        Me.tsbCenterScreen = New System.Windows.Forms.ToolStripButton
        Me.cmdBrokenParts = New System.Windows.Forms.Button
        Me.cmdPartSetup = New System.Windows.Forms.Button
        Me.cmdNewPart = New System.Windows.Forms.Button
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
        Me.mnuRestorePart2 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuReplacePart2 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuPart_Delete = New System.Windows.Forms.ToolStripMenuItem
        Me.imgStatus = New System.Windows.Forms.ImageList(Me.components)
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.cmdValueParts = New System.Windows.Forms.Button
        Me.lstPartInfo2 = New System.Windows.Forms.ListView
        Me.ColumnHeader15 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader16 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.lstPartInfo = New System.Windows.Forms.ListView
        Me.ColumnHeader11 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader12 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.TimerSaveColumnSizes = New System.Windows.Forms.Timer(Me.components)
        Me.gbPartlist.SuspendLayout()
        Me.ToolStrip2.SuspendLayout()
        Me.PartListMenu.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.SuspendLayout()
        '
        'gbPartlist
        '
        Me.gbPartlist.Controls.Add(Me.lstResults)
        Me.gbPartlist.Controls.Add(Me.ToolStrip2)
        Me.gbPartlist.Controls.Add(Me.cmdBrokenParts)
        Me.gbPartlist.Controls.Add(Me.cmdPartSetup)
        Me.gbPartlist.Controls.Add(Me.cmdNewPart)
        Me.gbPartlist.Controls.Add(Me.lstPartList)
        Me.gbPartlist.Location = New System.Drawing.Point(12, 12)
        Me.gbPartlist.Name = "gbPartlist"
        Me.gbPartlist.Size = New System.Drawing.Size(737, 322)
        Me.gbPartlist.TabIndex = 12
        Me.gbPartlist.TabStop = False
        Me.gbPartlist.Text = "Part List"
        '
        'lstResults
        '
        Me.lstResults.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader22, Me.ColumnHeader23, Me.ColumnHeader24, Me.ColumnHeader25, Me.ColumnHeader26})
        Me.lstResults.FullRowSelect = True
        Me.lstResults.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lstResults.HideSelection = False
        Me.lstResults.Location = New System.Drawing.Point(6, 54)
        Me.lstResults.Name = "lstResults"
        Me.lstResults.ShowGroups = False
        Me.lstResults.ShowItemToolTips = True
        Me.lstResults.Size = New System.Drawing.Size(725, 107)
        Me.lstResults.TabIndex = 16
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
        'ToolStrip2
        '
        Me.ToolStrip2.AutoSize = False
        Me.ToolStrip2.BackColor = System.Drawing.Color.Transparent
        Me.ToolStrip2.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip2.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmdCancel, Me.PB1, Me.lblStatus, Me.tsbPart_Add, Me.tsbPart_Edit, Me.tsbPart_Copy, Me.tsbPart_Delete, Me.ToolStripSeparator7, Me.tsbPart_Find, Me.txtFindPart, Me.tsbFind, Me.ToolStripSeparator6, Me.tsbPart_Broken, Me.ToolStripSeparator1, Me.tsbPart_Setup, Me.tsbPart_View, Me.tsbCenterScreen})
        Me.ToolStrip2.Location = New System.Drawing.Point(6, 16)
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStrip2.Size = New System.Drawing.Size(725, 35)
        Me.ToolStrip2.TabIndex = 15
        Me.ToolStrip2.Text = "ToolStrip2"
        '
        'cmdCancel
        '
        Me.cmdCancel.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.cmdCancel.AutoToolTip = False
        Me.cmdCancel.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.cmdCancel.Image = CType(resources.GetObject("cmdCancel.Image"), System.Drawing.Image)
        Me.cmdCancel.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(43, 32)
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.Visible = False
        '
        'PB1
        '
        Me.PB1.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.PB1.AutoSize = False
        Me.PB1.Name = "PB1"
        Me.PB1.Size = New System.Drawing.Size(101, 16)
        Me.PB1.Step = 1
        Me.PB1.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.PB1.Visible = False
        '
        'lblStatus
        '
        Me.lblStatus.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(42, 32)
        Me.lblStatus.Text = "Status:"
        Me.lblStatus.Visible = False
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
        Me.tsbPart_Add.Text = "Add Broken Part"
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
        Me.tsbPart_Edit.Text = "Edit Broken Part"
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
        Me.tsbPart_Copy.Text = "Copy Broken Part"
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
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(6, 35)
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
        Me.tsbPart_Find.Text = "Find Part"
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
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 35)
        '
        'tsbPart_Broken
        '
        Me.tsbPart_Broken.AutoToolTip = False
        Me.tsbPart_Broken.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbPart_Broken.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuRestorePart, Me.mnuReplacePart})
        Me.tsbPart_Broken.Enabled = False
        Me.tsbPart_Broken.Image = My.Resources.Resources._24_Part_Status_OK
        Me.tsbPart_Broken.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbPart_Broken.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbPart_Broken.Name = "tsbPart_Broken"
        Me.tsbPart_Broken.Size = New System.Drawing.Size(40, 32)
        Me.tsbPart_Broken.Text = "Restore Part"
        Me.tsbPart_Broken.ToolTipText = "Restore/Replace Part"
        '
        'mnuRestorePart
        '
        Me.mnuRestorePart.Image = My.Resources.Resources.Status_OK_16
        Me.mnuRestorePart.Name = "mnuRestorePart"
        Me.mnuRestorePart.Size = New System.Drawing.Size(218, 22)
        Me.mnuRestorePart.Text = "Restore Broken Part..."
        '
        'mnuReplacePart
        '
        Me.mnuReplacePart.Image = CType(resources.GetObject("mnuReplacePart.Image"), System.Drawing.Image)
        Me.mnuReplacePart.Name = "mnuReplacePart"
        Me.mnuReplacePart.Size = New System.Drawing.Size(218, 22)
        Me.mnuReplacePart.Text = "Create Replacement Part..."
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 35)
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
        'tsbCenterScreen
        '
        Me.tsbCenterScreen.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.tsbCenterScreen.AutoSize = False
        Me.tsbCenterScreen.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbCenterScreen.Image = My.Resources.Resources.View_CenterScreen_24
        Me.tsbCenterScreen.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbCenterScreen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbCenterScreen.Name = "tsbCenterScreen"
        Me.tsbCenterScreen.Size = New System.Drawing.Size(32, 32)
        Me.tsbCenterScreen.Text = "Center Window"
        '
        'cmdBrokenParts
        '
        Me.cmdBrokenParts.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdBrokenParts.Location = New System.Drawing.Point(149, 18)
        Me.cmdBrokenParts.Name = "cmdBrokenParts"
        Me.cmdBrokenParts.Size = New System.Drawing.Size(137, 33)
        Me.cmdBrokenParts.TabIndex = 13
        Me.cmdBrokenParts.TabStop = False
        Me.cmdBrokenParts.Text = "Broken Parts"
        Me.cmdBrokenParts.UseVisualStyleBackColor = True
        '
        'cmdPartSetup
        '
        Me.cmdPartSetup.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdPartSetup.Location = New System.Drawing.Point(292, 18)
        Me.cmdPartSetup.Name = "cmdPartSetup"
        Me.cmdPartSetup.Size = New System.Drawing.Size(137, 33)
        Me.cmdPartSetup.TabIndex = 10
        Me.cmdPartSetup.TabStop = False
        Me.cmdPartSetup.Text = "Part Setup"
        Me.cmdPartSetup.UseVisualStyleBackColor = True
        '
        'cmdNewPart
        '
        Me.cmdNewPart.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Lime
        Me.cmdNewPart.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdNewPart.Location = New System.Drawing.Point(6, 18)
        Me.cmdNewPart.Name = "cmdNewPart"
        Me.cmdNewPart.Size = New System.Drawing.Size(137, 33)
        Me.cmdNewPart.TabIndex = 9
        Me.cmdNewPart.TabStop = False
        Me.cmdNewPart.Text = "New Part"
        Me.cmdNewPart.UseVisualStyleBackColor = True
        '
        'lstPartList
        '
        Me.lstPartList.AllowColumnReorder = True
        Me.lstPartList.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader21, Me.ColumnHeader17})
        Me.lstPartList.ContextMenuStrip = Me.PartListMenu
        Me.lstPartList.FullRowSelect = True
        Me.lstPartList.GridLines = True
        Me.lstPartList.HideSelection = False
        Me.lstPartList.Location = New System.Drawing.Point(6, 54)
        Me.lstPartList.Name = "lstPartList"
        Me.lstPartList.ShowGroups = False
        Me.lstPartList.ShowItemToolTips = True
        Me.lstPartList.Size = New System.Drawing.Size(725, 262)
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
        Me.mnuPart_Edit.Image = My.Resources.Resources.Edit_16
        Me.mnuPart_Edit.Name = "mnuPart_Edit"
        Me.mnuPart_Edit.Size = New System.Drawing.Size(162, 22)
        Me.mnuPart_Edit.Text = "Edit"
        '
        'mnuPart_Copy
        '
        Me.mnuPart_Copy.Image = My.Resources.Resources.Edit_Copy_16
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
        Me.mnuPart_Broken.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuRestorePart2, Me.mnuReplacePart2})
        Me.mnuPart_Broken.Image = My.Resources.Resources.Status_OK_16
        Me.mnuPart_Broken.Name = "mnuPart_Broken"
        Me.mnuPart_Broken.Size = New System.Drawing.Size(162, 22)
        Me.mnuPart_Broken.Text = "Restore"
        '
        'mnuRestorePart2
        '
        Me.mnuRestorePart2.Image = CType(resources.GetObject("mnuRestorePart2.Image"), System.Drawing.Image)
        Me.mnuRestorePart2.Name = "mnuRestorePart2"
        Me.mnuRestorePart2.Size = New System.Drawing.Size(218, 22)
        Me.mnuRestorePart2.Text = "Restore Broken Part..."
        '
        'mnuReplacePart2
        '
        Me.mnuReplacePart2.Image = CType(resources.GetObject("mnuReplacePart2.Image"), System.Drawing.Image)
        Me.mnuReplacePart2.Name = "mnuReplacePart2"
        Me.mnuReplacePart2.Size = New System.Drawing.Size(218, 22)
        Me.mnuReplacePart2.Text = "Create Replacement Part..."
        '
        'ToolStripSeparator14
        '
        Me.ToolStripSeparator14.Name = "ToolStripSeparator14"
        Me.ToolStripSeparator14.Size = New System.Drawing.Size(159, 6)
        '
        'mnuPart_Delete
        '
        Me.mnuPart_Delete.Image = My.Resources.Resources.Edit_Delete_16
        Me.mnuPart_Delete.Name = "mnuPart_Delete"
        Me.mnuPart_Delete.Size = New System.Drawing.Size(162, 22)
        Me.mnuPart_Delete.Text = "Delete Selection"
        '
        'imgStatus
        '
        Me.imgStatus.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.imgStatus.ImageSize = New System.Drawing.Size(16, 16)
        Me.imgStatus.TransparentColor = System.Drawing.Color.Transparent
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.cmdValueParts)
        Me.GroupBox5.Controls.Add(Me.lstPartInfo2)
        Me.GroupBox5.Controls.Add(Me.lstPartInfo)
        Me.GroupBox5.Location = New System.Drawing.Point(12, 340)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(737, 143)
        Me.GroupBox5.TabIndex = 11
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Part Information"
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
        Me.lstPartInfo2.Location = New System.Drawing.Point(372, 19)
        Me.lstPartInfo2.MultiSelect = False
        Me.lstPartInfo2.Name = "lstPartInfo2"
        Me.lstPartInfo2.ShowItemToolTips = True
        Me.lstPartInfo2.Size = New System.Drawing.Size(359, 118)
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
        Me.lstPartInfo.Size = New System.Drawing.Size(359, 118)
        Me.lstPartInfo.TabIndex = 13
        Me.lstPartInfo.TabStop = False
        Me.lstPartInfo.UseCompatibleStateImageBehavior = False
        Me.lstPartInfo.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader11
        '
        Me.ColumnHeader11.Text = "ID"
        Me.ColumnHeader11.Width = 150
        '
        'ColumnHeader12
        '
        Me.ColumnHeader12.Text = "Value"
        '
        'frmPartsBroken
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(761, 495)
        Me.Controls.Add(Me.gbPartlist)
        Me.Controls.Add(Me.GroupBox5)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(600, 409)
        Me.Name = "frmPartsBroken"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Broken Parts"
        Me.gbPartlist.ResumeLayout(False)
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
        Me.PartListMenu.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents gbPartlist As System.Windows.Forms.GroupBox
    Friend WithEvents ToolStrip2 As System.Windows.Forms.ToolStrip
    Friend WithEvents cmdBrokenParts As System.Windows.Forms.Button
    Friend WithEvents cmdPartSetup As System.Windows.Forms.Button
    Friend WithEvents cmdNewPart As System.Windows.Forms.Button
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader21 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader17 As System.Windows.Forms.ColumnHeader
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents cmdValueParts As System.Windows.Forms.Button
    Friend WithEvents lstPartInfo2 As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader15 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader16 As System.Windows.Forms.ColumnHeader
    Friend WithEvents lstPartInfo As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader11 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader12 As System.Windows.Forms.ColumnHeader
    Friend WithEvents TimerSaveColumnSizes As System.Windows.Forms.Timer
    Friend WithEvents PB1 As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents lblStatus As System.Windows.Forms.ToolStripLabel
    Friend WithEvents tsbPart_Add As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbPart_Copy As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbPart_Edit As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbPart_Delete As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbPart_Find As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents txtFindPart As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents tsbFind As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbPart_Setup As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbPart_View As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents QuickFindToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents QuickFindOptionsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsbCenterScreen As System.Windows.Forms.ToolStripButton
    Friend WithEvents imgStatus As System.Windows.Forms.ImageList
    Friend WithEvents tsbPart_Broken As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents mnuRestorePart As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuReplacePart As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PartListMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuPart_Edit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPart_Copy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator13 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuPart_Broken As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuRestorePart2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator14 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuPart_Delete As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuReplacePart2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmdCancel As System.Windows.Forms.ToolStripButton
    Public WithEvents lstResults As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader22 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader23 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader24 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader25 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader26 As System.Windows.Forms.ColumnHeader
    Public WithEvents lstPartList As System.Windows.Forms.ListView
End Class
