<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOptions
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmOptions))
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.rbSaveChangesManually = New System.Windows.Forms.RadioButton
        Me.rbSaveChangesRealtime = New System.Windows.Forms.RadioButton
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.cbNotifyOil = New System.Windows.Forms.CheckBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.cbHideWhenMinimized = New System.Windows.Forms.CheckBox
        Me.cbRememberVehicleWindow = New System.Windows.Forms.CheckBox
        Me.cbRememberVehicle = New System.Windows.Forms.CheckBox
        Me.cbRememberWindowPos = New System.Windows.Forms.CheckBox
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.rbEveryWordTasks = New System.Windows.Forms.RadioButton
        Me.rbFirstWordTasks = New System.Windows.Forms.RadioButton
        Me.cbAutoCaseTasks = New System.Windows.Forms.CheckBox
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.rbEveryWordParts = New System.Windows.Forms.RadioButton
        Me.rbFirstWordParts = New System.Windows.Forms.RadioButton
        Me.cbAutoCaseParts = New System.Windows.Forms.CheckBox
        Me.TabQuickFind = New System.Windows.Forms.TabPage
        Me.gbDisplayOptions = New System.Windows.Forms.GroupBox
        Me.cbColorResults = New System.Windows.Forms.CheckBox
        Me.gbQuickFindBrowser = New System.Windows.Forms.GroupBox
        Me.udAnimate = New System.Windows.Forms.TrackBar
        Me.lblAnimate = New System.Windows.Forms.Label
        Me.rbQuickBrowseConditionalShow = New System.Windows.Forms.RadioButton
        Me.rbQuickBrowseAlwaysShow = New System.Windows.Forms.RadioButton
        Me.cbQuickBrowseAnimate = New System.Windows.Forms.CheckBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.cbQuickSearchBrowser = New System.Windows.Forms.CheckBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtResultsFound = New System.Windows.Forms.TextBox
        Me.txtPartsListed = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.cmbSearchType = New System.Windows.Forms.ComboBox
        Me.gbDisplayTechnique = New System.Windows.Forms.GroupBox
        Me.rbSearchSingle = New System.Windows.Forms.RadioButton
        Me.rbSearchMultiple = New System.Windows.Forms.RadioButton
        Me.Label14 = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.cmdReset = New System.Windows.Forms.Button
        Me.cmdOK = New System.Windows.Forms.Button
        Me.cmdApply = New System.Windows.Forms.Button
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.TimerSetFocus = New System.Windows.Forms.Timer(Me.components)
        Me.cbShowPartTimes = New System.Windows.Forms.CheckBox
        Me.TabControl1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.TabQuickFind.SuspendLayout()
        Me.gbDisplayOptions.SuspendLayout()
        Me.gbQuickFindBrowser.SuspendLayout()
        CType(Me.udAnimate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbDisplayTechnique.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabQuickFind)
        Me.TabControl1.Location = New System.Drawing.Point(6, 12)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(445, 372)
        Me.TabControl1.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.TabControl1.TabIndex = 1
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.GroupBox4)
        Me.TabPage2.Controls.Add(Me.GroupBox2)
        Me.TabPage2.Controls.Add(Me.GroupBox1)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(437, 346)
        Me.TabPage2.TabIndex = 3
        Me.TabPage2.Text = "General"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.rbSaveChangesManually)
        Me.GroupBox4.Controls.Add(Me.rbSaveChangesRealtime)
        Me.GroupBox4.Location = New System.Drawing.Point(6, 175)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(425, 69)
        Me.GroupBox4.TabIndex = 11
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Database File"
        '
        'rbSaveChangesManually
        '
        Me.rbSaveChangesManually.AutoSize = True
        Me.rbSaveChangesManually.Location = New System.Drawing.Point(12, 42)
        Me.rbSaveChangesManually.Name = "rbSaveChangesManually"
        Me.rbSaveChangesManually.Size = New System.Drawing.Size(274, 17)
        Me.rbSaveChangesManually.TabIndex = 1
        Me.rbSaveChangesManually.TabStop = True
        Me.rbSaveChangesManually.Text = "Only save the database when I click the save button"
        Me.rbSaveChangesManually.UseVisualStyleBackColor = True
        '
        'rbSaveChangesRealtime
        '
        Me.rbSaveChangesRealtime.AutoSize = True
        Me.rbSaveChangesRealtime.Location = New System.Drawing.Point(12, 19)
        Me.rbSaveChangesRealtime.Name = "rbSaveChangesRealtime"
        Me.rbSaveChangesRealtime.Size = New System.Drawing.Size(191, 17)
        Me.rbSaveChangesRealtime.TabIndex = 0
        Me.rbSaveChangesRealtime.TabStop = True
        Me.rbSaveChangesRealtime.Text = "Save database changes in realtime"
        Me.rbSaveChangesRealtime.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.cbNotifyOil)
        Me.GroupBox2.Location = New System.Drawing.Point(6, 123)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(425, 46)
        Me.GroupBox2.TabIndex = 10
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Warnings"
        '
        'cbNotifyOil
        '
        Me.cbNotifyOil.AutoSize = True
        Me.cbNotifyOil.Checked = True
        Me.cbNotifyOil.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbNotifyOil.Location = New System.Drawing.Point(12, 19)
        Me.cbNotifyOil.Name = "cbNotifyOil"
        Me.cbNotifyOil.Size = New System.Drawing.Size(345, 17)
        Me.cbNotifyOil.TabIndex = 0
        Me.cbNotifyOil.Text = "Notify me if my oil exceeds its lifetime and the main window is closed"
        Me.cbNotifyOil.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.cbHideWhenMinimized)
        Me.GroupBox1.Controls.Add(Me.cbRememberVehicleWindow)
        Me.GroupBox1.Controls.Add(Me.cbRememberVehicle)
        Me.GroupBox1.Controls.Add(Me.cbRememberWindowPos)
        Me.GroupBox1.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(425, 111)
        Me.GroupBox1.TabIndex = 7
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Startup Mode"
        '
        'cbHideWhenMinimized
        '
        Me.cbHideWhenMinimized.AutoSize = True
        Me.cbHideWhenMinimized.Location = New System.Drawing.Point(12, 88)
        Me.cbHideWhenMinimized.Name = "cbHideWhenMinimized"
        Me.cbHideWhenMinimized.Size = New System.Drawing.Size(189, 17)
        Me.cbHideWhenMinimized.TabIndex = 11
        Me.cbHideWhenMinimized.Text = "Hide main window when minimized"
        Me.cbHideWhenMinimized.UseVisualStyleBackColor = True
        '
        'cbRememberVehicleWindow
        '
        Me.cbRememberVehicleWindow.AutoSize = True
        Me.cbRememberVehicleWindow.Checked = True
        Me.cbRememberVehicleWindow.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbRememberVehicleWindow.Location = New System.Drawing.Point(32, 65)
        Me.cbRememberVehicleWindow.Name = "cbRememberVehicleWindow"
        Me.cbRememberVehicleWindow.Size = New System.Drawing.Size(199, 17)
        Me.cbRememberVehicleWindow.TabIndex = 10
        Me.cbRememberVehicleWindow.Text = "Remember last vehicle window open"
        Me.cbRememberVehicleWindow.UseVisualStyleBackColor = True
        '
        'cbRememberVehicle
        '
        Me.cbRememberVehicle.AutoSize = True
        Me.cbRememberVehicle.Checked = True
        Me.cbRememberVehicle.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbRememberVehicle.Location = New System.Drawing.Point(12, 42)
        Me.cbRememberVehicle.Name = "cbRememberVehicle"
        Me.cbRememberVehicle.Size = New System.Drawing.Size(176, 17)
        Me.cbRememberVehicle.TabIndex = 9
        Me.cbRememberVehicle.Text = "Remember last vehicle selected"
        Me.cbRememberVehicle.UseVisualStyleBackColor = True
        '
        'cbRememberWindowPos
        '
        Me.cbRememberWindowPos.AutoSize = True
        Me.cbRememberWindowPos.Location = New System.Drawing.Point(12, 19)
        Me.cbRememberWindowPos.Name = "cbRememberWindowPos"
        Me.cbRememberWindowPos.Size = New System.Drawing.Size(155, 17)
        Me.cbRememberWindowPos.TabIndex = 8
        Me.cbRememberWindowPos.Text = "Remember window position"
        Me.cbRememberWindowPos.UseVisualStyleBackColor = True
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.GroupBox3)
        Me.TabPage3.Controls.Add(Me.GroupBox5)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(437, 346)
        Me.TabPage3.TabIndex = 4
        Me.TabPage3.Text = "Input"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.rbEveryWordTasks)
        Me.GroupBox3.Controls.Add(Me.rbFirstWordTasks)
        Me.GroupBox3.Controls.Add(Me.cbAutoCaseTasks)
        Me.GroupBox3.Location = New System.Drawing.Point(6, 117)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(425, 84)
        Me.GroupBox3.TabIndex = 17
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Task Input Options"
        '
        'rbEveryWordTasks
        '
        Me.rbEveryWordTasks.AutoSize = True
        Me.rbEveryWordTasks.Enabled = False
        Me.rbEveryWordTasks.Location = New System.Drawing.Point(32, 57)
        Me.rbEveryWordTasks.Name = "rbEveryWordTasks"
        Me.rbEveryWordTasks.Size = New System.Drawing.Size(129, 17)
        Me.rbEveryWordTasks.TabIndex = 26
        Me.rbEveryWordTasks.TabStop = True
        Me.rbEveryWordTasks.Text = "Capitalize Every Word"
        Me.rbEveryWordTasks.UseVisualStyleBackColor = True
        '
        'rbFirstWordTasks
        '
        Me.rbFirstWordTasks.AutoSize = True
        Me.rbFirstWordTasks.Enabled = False
        Me.rbFirstWordTasks.Location = New System.Drawing.Point(32, 38)
        Me.rbFirstWordTasks.Name = "rbFirstWordTasks"
        Me.rbFirstWordTasks.Size = New System.Drawing.Size(115, 17)
        Me.rbFirstWordTasks.TabIndex = 25
        Me.rbFirstWordTasks.TabStop = True
        Me.rbFirstWordTasks.Text = "Capitalize first word"
        Me.rbFirstWordTasks.UseVisualStyleBackColor = True
        '
        'cbAutoCaseTasks
        '
        Me.cbAutoCaseTasks.AutoSize = True
        Me.cbAutoCaseTasks.Location = New System.Drawing.Point(12, 19)
        Me.cbAutoCaseTasks.Name = "cbAutoCaseTasks"
        Me.cbAutoCaseTasks.Size = New System.Drawing.Size(191, 17)
        Me.cbAutoCaseTasks.TabIndex = 24
        Me.cbAutoCaseTasks.Text = "Use auto-casing when typing tasks"
        Me.cbAutoCaseTasks.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.cbShowPartTimes)
        Me.GroupBox5.Controls.Add(Me.rbEveryWordParts)
        Me.GroupBox5.Controls.Add(Me.rbFirstWordParts)
        Me.GroupBox5.Controls.Add(Me.cbAutoCaseParts)
        Me.GroupBox5.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(425, 105)
        Me.GroupBox5.TabIndex = 12
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Part Input Options"
        '
        'rbEveryWordParts
        '
        Me.rbEveryWordParts.AutoSize = True
        Me.rbEveryWordParts.Enabled = False
        Me.rbEveryWordParts.Location = New System.Drawing.Point(32, 57)
        Me.rbEveryWordParts.Name = "rbEveryWordParts"
        Me.rbEveryWordParts.Size = New System.Drawing.Size(129, 17)
        Me.rbEveryWordParts.TabIndex = 27
        Me.rbEveryWordParts.TabStop = True
        Me.rbEveryWordParts.Text = "Capitalize Every Word"
        Me.rbEveryWordParts.UseVisualStyleBackColor = True
        '
        'rbFirstWordParts
        '
        Me.rbFirstWordParts.AutoSize = True
        Me.rbFirstWordParts.Enabled = False
        Me.rbFirstWordParts.Location = New System.Drawing.Point(32, 38)
        Me.rbFirstWordParts.Name = "rbFirstWordParts"
        Me.rbFirstWordParts.Size = New System.Drawing.Size(115, 17)
        Me.rbFirstWordParts.TabIndex = 28
        Me.rbFirstWordParts.TabStop = True
        Me.rbFirstWordParts.Text = "Capitalize first word"
        Me.rbFirstWordParts.UseVisualStyleBackColor = True
        '
        'cbAutoCaseParts
        '
        Me.cbAutoCaseParts.AutoSize = True
        Me.cbAutoCaseParts.Location = New System.Drawing.Point(12, 19)
        Me.cbAutoCaseParts.Name = "cbAutoCaseParts"
        Me.cbAutoCaseParts.Size = New System.Drawing.Size(189, 17)
        Me.cbAutoCaseParts.TabIndex = 0
        Me.cbAutoCaseParts.Text = "Use auto-casing when typing parts"
        Me.cbAutoCaseParts.UseVisualStyleBackColor = True
        '
        'TabQuickFind
        '
        Me.TabQuickFind.Controls.Add(Me.gbDisplayOptions)
        Me.TabQuickFind.Controls.Add(Me.gbQuickFindBrowser)
        Me.TabQuickFind.Controls.Add(Me.Label15)
        Me.TabQuickFind.Controls.Add(Me.cmbSearchType)
        Me.TabQuickFind.Controls.Add(Me.gbDisplayTechnique)
        Me.TabQuickFind.Controls.Add(Me.Label14)
        Me.TabQuickFind.Controls.Add(Me.PictureBox1)
        Me.TabQuickFind.Location = New System.Drawing.Point(4, 22)
        Me.TabQuickFind.Name = "TabQuickFind"
        Me.TabQuickFind.Size = New System.Drawing.Size(437, 346)
        Me.TabQuickFind.TabIndex = 5
        Me.TabQuickFind.Text = "Quick Find"
        Me.TabQuickFind.UseVisualStyleBackColor = True
        '
        'gbDisplayOptions
        '
        Me.gbDisplayOptions.Controls.Add(Me.cbColorResults)
        Me.gbDisplayOptions.Location = New System.Drawing.Point(6, 284)
        Me.gbDisplayOptions.Name = "gbDisplayOptions"
        Me.gbDisplayOptions.Size = New System.Drawing.Size(425, 57)
        Me.gbDisplayOptions.TabIndex = 70
        Me.gbDisplayOptions.TabStop = False
        Me.gbDisplayOptions.Text = "Display Options"
        '
        'cbColorResults
        '
        Me.cbColorResults.AutoSize = True
        Me.cbColorResults.Location = New System.Drawing.Point(12, 26)
        Me.cbColorResults.Name = "cbColorResults"
        Me.cbColorResults.Size = New System.Drawing.Size(219, 17)
        Me.cbColorResults.TabIndex = 9
        Me.cbColorResults.Text = "Show results in color for easy referencing"
        Me.cbColorResults.UseVisualStyleBackColor = True
        '
        'gbQuickFindBrowser
        '
        Me.gbQuickFindBrowser.Controls.Add(Me.udAnimate)
        Me.gbQuickFindBrowser.Controls.Add(Me.lblAnimate)
        Me.gbQuickFindBrowser.Controls.Add(Me.rbQuickBrowseConditionalShow)
        Me.gbQuickFindBrowser.Controls.Add(Me.rbQuickBrowseAlwaysShow)
        Me.gbQuickFindBrowser.Controls.Add(Me.cbQuickBrowseAnimate)
        Me.gbQuickFindBrowser.Controls.Add(Me.Label4)
        Me.gbQuickFindBrowser.Controls.Add(Me.cbQuickSearchBrowser)
        Me.gbQuickFindBrowser.Controls.Add(Me.Label3)
        Me.gbQuickFindBrowser.Controls.Add(Me.txtResultsFound)
        Me.gbQuickFindBrowser.Controls.Add(Me.txtPartsListed)
        Me.gbQuickFindBrowser.Controls.Add(Me.Label2)
        Me.gbQuickFindBrowser.Location = New System.Drawing.Point(6, 143)
        Me.gbQuickFindBrowser.Name = "gbQuickFindBrowser"
        Me.gbQuickFindBrowser.Size = New System.Drawing.Size(425, 135)
        Me.gbQuickFindBrowser.TabIndex = 69
        Me.gbQuickFindBrowser.TabStop = False
        Me.gbQuickFindBrowser.Text = "Quick Find Browser"
        '
        'udAnimate
        '
        Me.udAnimate.AutoSize = False
        Me.udAnimate.LargeChange = 1
        Me.udAnimate.Location = New System.Drawing.Point(238, 108)
        Me.udAnimate.Maximum = 8
        Me.udAnimate.Minimum = 1
        Me.udAnimate.Name = "udAnimate"
        Me.udAnimate.Size = New System.Drawing.Size(80, 21)
        Me.udAnimate.TabIndex = 70
        Me.udAnimate.Value = 1
        '
        'lblAnimate
        '
        Me.lblAnimate.AutoSize = True
        Me.lblAnimate.Location = New System.Drawing.Point(191, 112)
        Me.lblAnimate.Name = "lblAnimate"
        Me.lblAnimate.Size = New System.Drawing.Size(41, 13)
        Me.lblAnimate.TabIndex = 11
        Me.lblAnimate.Text = "Speed:"
        '
        'rbQuickBrowseConditionalShow
        '
        Me.rbQuickBrowseConditionalShow.AutoSize = True
        Me.rbQuickBrowseConditionalShow.Location = New System.Drawing.Point(31, 63)
        Me.rbQuickBrowseConditionalShow.Name = "rbQuickBrowseConditionalShow"
        Me.rbQuickBrowseConditionalShow.Size = New System.Drawing.Size(75, 17)
        Me.rbQuickBrowseConditionalShow.TabIndex = 5
        Me.rbQuickBrowseConditionalShow.TabStop = True
        Me.rbQuickBrowseConditionalShow.Text = "Only when"
        Me.rbQuickBrowseConditionalShow.UseVisualStyleBackColor = True
        '
        'rbQuickBrowseAlwaysShow
        '
        Me.rbQuickBrowseAlwaysShow.AutoSize = True
        Me.rbQuickBrowseAlwaysShow.Location = New System.Drawing.Point(31, 40)
        Me.rbQuickBrowseAlwaysShow.Name = "rbQuickBrowseAlwaysShow"
        Me.rbQuickBrowseAlwaysShow.Size = New System.Drawing.Size(175, 17)
        Me.rbQuickBrowseAlwaysShow.TabIndex = 4
        Me.rbQuickBrowseAlwaysShow.TabStop = True
        Me.rbQuickBrowseAlwaysShow.Text = "Always Use Quick Find Browser"
        Me.rbQuickBrowseAlwaysShow.UseVisualStyleBackColor = True
        '
        'cbQuickBrowseAnimate
        '
        Me.cbQuickBrowseAnimate.AutoSize = True
        Me.cbQuickBrowseAnimate.Location = New System.Drawing.Point(12, 111)
        Me.cbQuickBrowseAnimate.Name = "cbQuickBrowseAnimate"
        Me.cbQuickBrowseAnimate.Size = New System.Drawing.Size(159, 17)
        Me.cbQuickBrowseAnimate.TabIndex = 8
        Me.cbQuickBrowseAnimate.Text = "Animate Quick Find Browser"
        Me.cbQuickBrowseAnimate.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Enabled = False
        Me.Label4.Location = New System.Drawing.Point(141, 88)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(156, 13)
        Me.Label4.TabIndex = 69
        Me.Label4.Text = "or more parts to browse through"
        '
        'cbQuickSearchBrowser
        '
        Me.cbQuickSearchBrowser.AutoSize = True
        Me.cbQuickSearchBrowser.Location = New System.Drawing.Point(12, 19)
        Me.cbQuickSearchBrowser.Name = "cbQuickSearchBrowser"
        Me.cbQuickSearchBrowser.Size = New System.Drawing.Size(260, 17)
        Me.cbQuickSearchBrowser.TabIndex = 3
        Me.cbQuickSearchBrowser.Text = "Use Quick Find Browser to browse search results:"
        Me.cbQuickSearchBrowser.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Enabled = False
        Me.Label3.Location = New System.Drawing.Point(54, 88)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(49, 13)
        Me.Label3.TabIndex = 68
        Me.Label3.Text = "there are"
        '
        'txtResultsFound
        '
        Me.txtResultsFound.Enabled = False
        Me.txtResultsFound.Location = New System.Drawing.Point(107, 63)
        Me.txtResultsFound.MaxLength = 3
        Me.txtResultsFound.Name = "txtResultsFound"
        Me.txtResultsFound.Size = New System.Drawing.Size(30, 20)
        Me.txtResultsFound.TabIndex = 6
        Me.txtResultsFound.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtPartsListed
        '
        Me.txtPartsListed.Enabled = False
        Me.txtPartsListed.Location = New System.Drawing.Point(107, 85)
        Me.txtPartsListed.MaxLength = 3
        Me.txtPartsListed.Name = "txtPartsListed"
        Me.txtPartsListed.Size = New System.Drawing.Size(30, 20)
        Me.txtPartsListed.TabIndex = 7
        Me.txtPartsListed.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Enabled = False
        Me.Label2.Location = New System.Drawing.Point(141, 66)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(126, 13)
        Me.Label2.TabIndex = 12
        Me.Label2.Text = "or more results found and"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(12, 47)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(131, 13)
        Me.Label15.TabIndex = 65
        Me.Label15.Text = "Type of search to perform:"
        '
        'cmbSearchType
        '
        Me.cmbSearchType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSearchType.FormattingEnabled = True
        Me.cmbSearchType.Items.AddRange(New Object() {"Begins With", "Contains Text"})
        Me.cmbSearchType.Location = New System.Drawing.Point(151, 44)
        Me.cmbSearchType.Name = "cmbSearchType"
        Me.cmbSearchType.Size = New System.Drawing.Size(139, 21)
        Me.cmbSearchType.TabIndex = 0
        '
        'gbDisplayTechnique
        '
        Me.gbDisplayTechnique.Controls.Add(Me.rbSearchSingle)
        Me.gbDisplayTechnique.Controls.Add(Me.rbSearchMultiple)
        Me.gbDisplayTechnique.Location = New System.Drawing.Point(6, 68)
        Me.gbDisplayTechnique.Name = "gbDisplayTechnique"
        Me.gbDisplayTechnique.Size = New System.Drawing.Size(425, 69)
        Me.gbDisplayTechnique.TabIndex = 68
        Me.gbDisplayTechnique.TabStop = False
        Me.gbDisplayTechnique.Text = "Display Technique"
        '
        'rbSearchSingle
        '
        Me.rbSearchSingle.AutoSize = True
        Me.rbSearchSingle.Checked = True
        Me.rbSearchSingle.Location = New System.Drawing.Point(12, 19)
        Me.rbSearchSingle.Name = "rbSearchSingle"
        Me.rbSearchSingle.Size = New System.Drawing.Size(287, 17)
        Me.rbSearchSingle.TabIndex = 1
        Me.rbSearchSingle.TabStop = True
        Me.rbSearchSingle.Text = "Search through list highlighting one occurance at a time"
        Me.rbSearchSingle.UseVisualStyleBackColor = True
        '
        'rbSearchMultiple
        '
        Me.rbSearchMultiple.AutoSize = True
        Me.rbSearchMultiple.Location = New System.Drawing.Point(12, 42)
        Me.rbSearchMultiple.Name = "rbSearchMultiple"
        Me.rbSearchMultiple.Size = New System.Drawing.Size(277, 17)
        Me.rbSearchMultiple.TabIndex = 2
        Me.rbSearchMultiple.TabStop = True
        Me.rbSearchMultiple.Text = "Search entire list and highlight all occurances at once"
        Me.rbSearchMultiple.UseVisualStyleBackColor = True
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(34, 13)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(397, 31)
        Me.Label14.TabIndex = 64
        Me.Label14.Text = "Quick Find will search all parts listed in the part list for matches to your quer" & _
            "y.  Only fields shown in the part list will be searched.  These fields are fully" & _
            " customizable."
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(15, 12)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 65
        Me.PictureBox1.TabStop = False
        '
        'cmdReset
        '
        Me.cmdReset.Location = New System.Drawing.Point(12, 392)
        Me.cmdReset.Name = "cmdReset"
        Me.cmdReset.Size = New System.Drawing.Size(75, 25)
        Me.cmdReset.TabIndex = 10
        Me.cmdReset.Text = "Reject"
        Me.cmdReset.UseVisualStyleBackColor = True
        '
        'cmdOK
        '
        Me.cmdOK.Location = New System.Drawing.Point(206, 392)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(75, 25)
        Me.cmdOK.TabIndex = 9
        Me.cmdOK.Text = "OK"
        Me.cmdOK.UseVisualStyleBackColor = True
        '
        'cmdApply
        '
        Me.cmdApply.Location = New System.Drawing.Point(368, 392)
        Me.cmdApply.Name = "cmdApply"
        Me.cmdApply.Size = New System.Drawing.Size(75, 25)
        Me.cmdApply.TabIndex = 8
        Me.cmdApply.Text = "Apply"
        Me.cmdApply.UseVisualStyleBackColor = True
        '
        'cmdCancel
        '
        Me.cmdCancel.Location = New System.Drawing.Point(287, 392)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(75, 25)
        Me.cmdCancel.TabIndex = 7
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'cbShowPartTimes
        '
        Me.cbShowPartTimes.AutoSize = True
        Me.cbShowPartTimes.Location = New System.Drawing.Point(12, 80)
        Me.cbShowPartTimes.Name = "cbShowPartTimes"
        Me.cbShowPartTimes.Size = New System.Drawing.Size(224, 17)
        Me.cbShowPartTimes.TabIndex = 29
        Me.cbShowPartTimes.Text = "Show part created and modified date/time"
        Me.cbShowPartTimes.UseVisualStyleBackColor = True
        '
        'frmOptions
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(455, 429)
        Me.Controls.Add(Me.cmdReset)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.cmdApply)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.TabControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmOptions"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Options"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.TabQuickFind.ResumeLayout(False)
        Me.TabQuickFind.PerformLayout()
        Me.gbDisplayOptions.ResumeLayout(False)
        Me.gbDisplayOptions.PerformLayout()
        Me.gbQuickFindBrowser.ResumeLayout(False)
        Me.gbQuickFindBrowser.PerformLayout()
        CType(Me.udAnimate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbDisplayTechnique.ResumeLayout(False)
        Me.gbDisplayTechnique.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents cbAutoCaseParts As System.Windows.Forms.CheckBox
    Friend WithEvents cmdReset As System.Windows.Forms.Button
    Friend WithEvents cmdOK As System.Windows.Forms.Button
    Friend WithEvents cmdApply As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents cbRememberVehicle As System.Windows.Forms.CheckBox
    Friend WithEvents cbRememberWindowPos As System.Windows.Forms.CheckBox
    Friend WithEvents rbEveryWordParts As System.Windows.Forms.RadioButton
    Friend WithEvents rbFirstWordParts As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents cbNotifyOil As System.Windows.Forms.CheckBox
    Friend WithEvents cbRememberVehicleWindow As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents rbEveryWordTasks As System.Windows.Forms.RadioButton
    Friend WithEvents rbFirstWordTasks As System.Windows.Forms.RadioButton
    Friend WithEvents cbAutoCaseTasks As System.Windows.Forms.CheckBox
    Friend WithEvents cbHideWhenMinimized As System.Windows.Forms.CheckBox
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TabQuickFind As System.Windows.Forms.TabPage
    Friend WithEvents gbDisplayTechnique As System.Windows.Forms.GroupBox
    Friend WithEvents rbSearchSingle As System.Windows.Forms.RadioButton
    Friend WithEvents rbSearchMultiple As System.Windows.Forms.RadioButton
    Friend WithEvents cbQuickSearchBrowser As System.Windows.Forms.CheckBox
    Friend WithEvents cmbSearchType As System.Windows.Forms.ComboBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents cbColorResults As System.Windows.Forms.CheckBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtPartsListed As System.Windows.Forms.TextBox
    Friend WithEvents txtResultsFound As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TimerSetFocus As System.Windows.Forms.Timer
    Friend WithEvents gbQuickFindBrowser As System.Windows.Forms.GroupBox
    Friend WithEvents gbDisplayOptions As System.Windows.Forms.GroupBox
    Friend WithEvents cbQuickBrowseAnimate As System.Windows.Forms.CheckBox
    Friend WithEvents rbQuickBrowseConditionalShow As System.Windows.Forms.RadioButton
    Friend WithEvents rbQuickBrowseAlwaysShow As System.Windows.Forms.RadioButton
    Friend WithEvents lblAnimate As System.Windows.Forms.Label
    Friend WithEvents udAnimate As System.Windows.Forms.TrackBar
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents rbSaveChangesRealtime As System.Windows.Forms.RadioButton
    Friend WithEvents rbSaveChangesManually As System.Windows.Forms.RadioButton
    Friend WithEvents cbShowPartTimes As System.Windows.Forms.CheckBox
End Class
