<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCustomize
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
        Dim ListViewGroup1 As System.Windows.Forms.ListViewGroup = New System.Windows.Forms.ListViewGroup("High Priority", System.Windows.Forms.HorizontalAlignment.Left)
        Dim ListViewGroup2 As System.Windows.Forms.ListViewGroup = New System.Windows.Forms.ListViewGroup("To-Do", System.Windows.Forms.HorizontalAlignment.Left)
        Dim ListViewGroup3 As System.Windows.Forms.ListViewGroup = New System.Windows.Forms.ListViewGroup("Completed", System.Windows.Forms.HorizontalAlignment.Left)
        Dim ListViewItem1 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"High Priority Task", "3/18/1984"}, -1, System.Drawing.Color.Blue, System.Drawing.Color.Empty, CType(Nothing, System.Drawing.Font))
        Dim ListViewItem2 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"To-Do Task", "3/18/1984"}, -1)
        Dim ListViewItem3 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"Completed Task", "3/18/1984"}, -1, System.Drawing.Color.Green, System.Drawing.Color.Empty, CType(Nothing, System.Drawing.Font))
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCustomize))
        Me.cmdReset = New System.Windows.Forms.Button
        Me.cmdOK = New System.Windows.Forms.Button
        Me.cmdApply = New System.Windows.Forms.Button
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.cbAutosizePartColumns = New System.Windows.Forms.CheckBox
        Me.cmdItemDown_PartInfo2 = New System.Windows.Forms.Button
        Me.cmdItemUp_PartInfo2 = New System.Windows.Forms.Button
        Me.cmdItemDown_PartInfo1 = New System.Windows.Forms.Button
        Me.cmdItemUp_PartInfo1 = New System.Windows.Forms.Button
        Me.cmdItemDown_PartList = New System.Windows.Forms.Button
        Me.cmdItemUp_PartList = New System.Windows.Forms.Button
        Me.cmdDeleteFrom_PartInfo2 = New System.Windows.Forms.Button
        Me.cmdMoveTo_PartInfo2 = New System.Windows.Forms.Button
        Me.cmdDeleteFrom_PartInfo1 = New System.Windows.Forms.Button
        Me.cmdMoveTo_PartInfo1 = New System.Windows.Forms.Button
        Me.cmdDeleteFrom_PartList = New System.Windows.Forms.Button
        Me.cmdMoveTo_PartList = New System.Windows.Forms.Button
        Me.Label7 = New System.Windows.Forms.Label
        Me.lstColumns_PartInfo2 = New System.Windows.Forms.ListBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.lstColumns_PartInfo1 = New System.Windows.Forms.ListBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.lstColumns_PartList = New System.Windows.Forms.ListBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.lstColumns_All = New System.Windows.Forms.ListBox
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.cbAutosizeBrokenPartColumns = New System.Windows.Forms.CheckBox
        Me.cmdItemDown_BrokenPartInfo2 = New System.Windows.Forms.Button
        Me.cmdItemUp_BrokenPartInfo2 = New System.Windows.Forms.Button
        Me.cmdItemDown_BrokenPartInfo1 = New System.Windows.Forms.Button
        Me.cmdItemUp_BrokenPartInfo1 = New System.Windows.Forms.Button
        Me.cmdItemDown_BrokenPartList = New System.Windows.Forms.Button
        Me.cmdItemUp_BrokenPartList = New System.Windows.Forms.Button
        Me.cmdDeleteFrom_BrokenPartInfo2 = New System.Windows.Forms.Button
        Me.cmdMoveTo_BrokenPartInfo2 = New System.Windows.Forms.Button
        Me.cmdDeleteFrom_BrokenPartInfo1 = New System.Windows.Forms.Button
        Me.cmdMoveTo_BrokenPartInfo1 = New System.Windows.Forms.Button
        Me.cmdDeleteFrom_BrokenPartList = New System.Windows.Forms.Button
        Me.cmdMoveTo_BrokenPartList = New System.Windows.Forms.Button
        Me.Label12 = New System.Windows.Forms.Label
        Me.lstColumns_BrokenPartInfo2 = New System.Windows.Forms.ListBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.lstColumns_BrokenPartInfo1 = New System.Windows.Forms.ListBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.lstColumns_BrokenPartList = New System.Windows.Forms.ListBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.lstColumns_BrokenAll = New System.Windows.Forms.ListBox
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.GroupBox8 = New System.Windows.Forms.GroupBox
        Me.lstExample = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.rbStandardTaskList = New System.Windows.Forms.RadioButton
        Me.rbGroupingTaskList = New System.Windows.Forms.RadioButton
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.Button3 = New System.Windows.Forms.Button
        Me.Button4 = New System.Windows.Forms.Button
        Me.Button5 = New System.Windows.Forms.Button
        Me.Button6 = New System.Windows.Forms.Button
        Me.Button7 = New System.Windows.Forms.Button
        Me.Button8 = New System.Windows.Forms.Button
        Me.Button9 = New System.Windows.Forms.Button
        Me.Button10 = New System.Windows.Forms.Button
        Me.Button11 = New System.Windows.Forms.Button
        Me.Button12 = New System.Windows.Forms.Button
        Me.Label8 = New System.Windows.Forms.Label
        Me.ListBox1 = New System.Windows.Forms.ListBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.ListBox2 = New System.Windows.Forms.ListBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.ListBox3 = New System.Windows.Forms.ListBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.ListBox4 = New System.Windows.Forms.ListBox
        Me.imgTabs = New System.Windows.Forms.ImageList(Me.components)
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdReset
        '
        Me.cmdReset.Location = New System.Drawing.Point(12, 388)
        Me.cmdReset.Name = "cmdReset"
        Me.cmdReset.Size = New System.Drawing.Size(75, 25)
        Me.cmdReset.TabIndex = 15
        Me.cmdReset.Text = "Reset"
        Me.cmdReset.UseVisualStyleBackColor = True
        '
        'cmdOK
        '
        Me.cmdOK.Location = New System.Drawing.Point(206, 388)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(75, 25)
        Me.cmdOK.TabIndex = 14
        Me.cmdOK.Text = "OK"
        Me.cmdOK.UseVisualStyleBackColor = True
        '
        'cmdApply
        '
        Me.cmdApply.Location = New System.Drawing.Point(368, 388)
        Me.cmdApply.Name = "cmdApply"
        Me.cmdApply.Size = New System.Drawing.Size(75, 25)
        Me.cmdApply.TabIndex = 13
        Me.cmdApply.Text = "Apply"
        Me.cmdApply.UseVisualStyleBackColor = True
        '
        'cmdCancel
        '
        Me.cmdCancel.Location = New System.Drawing.Point(287, 388)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(75, 25)
        Me.cmdCancel.TabIndex = 12
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.ImageList = Me.imgTabs
        Me.TabControl1.Location = New System.Drawing.Point(6, 12)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(445, 372)
        Me.TabControl1.TabIndex = 11
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.GroupBox4)
        Me.TabPage1.ImageIndex = 0
        Me.TabPage1.Location = New System.Drawing.Point(4, 23)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(437, 345)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Part List"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.cbAutosizePartColumns)
        Me.GroupBox4.Controls.Add(Me.cmdItemDown_PartInfo2)
        Me.GroupBox4.Controls.Add(Me.cmdItemUp_PartInfo2)
        Me.GroupBox4.Controls.Add(Me.cmdItemDown_PartInfo1)
        Me.GroupBox4.Controls.Add(Me.cmdItemUp_PartInfo1)
        Me.GroupBox4.Controls.Add(Me.cmdItemDown_PartList)
        Me.GroupBox4.Controls.Add(Me.cmdItemUp_PartList)
        Me.GroupBox4.Controls.Add(Me.cmdDeleteFrom_PartInfo2)
        Me.GroupBox4.Controls.Add(Me.cmdMoveTo_PartInfo2)
        Me.GroupBox4.Controls.Add(Me.cmdDeleteFrom_PartInfo1)
        Me.GroupBox4.Controls.Add(Me.cmdMoveTo_PartInfo1)
        Me.GroupBox4.Controls.Add(Me.cmdDeleteFrom_PartList)
        Me.GroupBox4.Controls.Add(Me.cmdMoveTo_PartList)
        Me.GroupBox4.Controls.Add(Me.Label7)
        Me.GroupBox4.Controls.Add(Me.lstColumns_PartInfo2)
        Me.GroupBox4.Controls.Add(Me.Label6)
        Me.GroupBox4.Controls.Add(Me.lstColumns_PartInfo1)
        Me.GroupBox4.Controls.Add(Me.Label5)
        Me.GroupBox4.Controls.Add(Me.lstColumns_PartList)
        Me.GroupBox4.Controls.Add(Me.Label4)
        Me.GroupBox4.Controls.Add(Me.lstColumns_All)
        Me.GroupBox4.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(425, 334)
        Me.GroupBox4.TabIndex = 13
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Part List Columns"
        '
        'cbAutosizePartColumns
        '
        Me.cbAutosizePartColumns.AutoSize = True
        Me.cbAutosizePartColumns.Location = New System.Drawing.Point(190, 304)
        Me.cbAutosizePartColumns.Name = "cbAutosizePartColumns"
        Me.cbAutosizePartColumns.Size = New System.Drawing.Size(210, 17)
        Me.cbAutosizePartColumns.TabIndex = 31
        Me.cbAutosizePartColumns.Text = "Always autosize columns to fit contents"
        Me.cbAutosizePartColumns.UseVisualStyleBackColor = True
        '
        'cmdItemDown_PartInfo2
        '
        Me.cmdItemDown_PartInfo2.Image = CType(resources.GetObject("cmdItemDown_PartInfo2.Image"), System.Drawing.Image)
        Me.cmdItemDown_PartInfo2.Location = New System.Drawing.Point(370, 243)
        Me.cmdItemDown_PartInfo2.Name = "cmdItemDown_PartInfo2"
        Me.cmdItemDown_PartInfo2.Size = New System.Drawing.Size(20, 20)
        Me.cmdItemDown_PartInfo2.TabIndex = 30
        Me.cmdItemDown_PartInfo2.UseVisualStyleBackColor = True
        '
        'cmdItemUp_PartInfo2
        '
        Me.cmdItemUp_PartInfo2.Image = CType(resources.GetObject("cmdItemUp_PartInfo2.Image"), System.Drawing.Image)
        Me.cmdItemUp_PartInfo2.Location = New System.Drawing.Point(370, 223)
        Me.cmdItemUp_PartInfo2.Name = "cmdItemUp_PartInfo2"
        Me.cmdItemUp_PartInfo2.Size = New System.Drawing.Size(20, 20)
        Me.cmdItemUp_PartInfo2.TabIndex = 29
        Me.cmdItemUp_PartInfo2.UseVisualStyleBackColor = True
        '
        'cmdItemDown_PartInfo1
        '
        Me.cmdItemDown_PartInfo1.Image = CType(resources.GetObject("cmdItemDown_PartInfo1.Image"), System.Drawing.Image)
        Me.cmdItemDown_PartInfo1.Location = New System.Drawing.Point(370, 157)
        Me.cmdItemDown_PartInfo1.Name = "cmdItemDown_PartInfo1"
        Me.cmdItemDown_PartInfo1.Size = New System.Drawing.Size(20, 20)
        Me.cmdItemDown_PartInfo1.TabIndex = 28
        Me.cmdItemDown_PartInfo1.UseVisualStyleBackColor = True
        '
        'cmdItemUp_PartInfo1
        '
        Me.cmdItemUp_PartInfo1.Image = CType(resources.GetObject("cmdItemUp_PartInfo1.Image"), System.Drawing.Image)
        Me.cmdItemUp_PartInfo1.Location = New System.Drawing.Point(370, 137)
        Me.cmdItemUp_PartInfo1.Name = "cmdItemUp_PartInfo1"
        Me.cmdItemUp_PartInfo1.Size = New System.Drawing.Size(20, 20)
        Me.cmdItemUp_PartInfo1.TabIndex = 27
        Me.cmdItemUp_PartInfo1.UseVisualStyleBackColor = True
        '
        'cmdItemDown_PartList
        '
        Me.cmdItemDown_PartList.Image = CType(resources.GetObject("cmdItemDown_PartList.Image"), System.Drawing.Image)
        Me.cmdItemDown_PartList.Location = New System.Drawing.Point(370, 58)
        Me.cmdItemDown_PartList.Name = "cmdItemDown_PartList"
        Me.cmdItemDown_PartList.Size = New System.Drawing.Size(20, 20)
        Me.cmdItemDown_PartList.TabIndex = 26
        Me.cmdItemDown_PartList.UseVisualStyleBackColor = True
        '
        'cmdItemUp_PartList
        '
        Me.cmdItemUp_PartList.Image = CType(resources.GetObject("cmdItemUp_PartList.Image"), System.Drawing.Image)
        Me.cmdItemUp_PartList.Location = New System.Drawing.Point(370, 38)
        Me.cmdItemUp_PartList.Name = "cmdItemUp_PartList"
        Me.cmdItemUp_PartList.Size = New System.Drawing.Size(20, 20)
        Me.cmdItemUp_PartList.TabIndex = 25
        Me.cmdItemUp_PartList.UseVisualStyleBackColor = True
        '
        'cmdDeleteFrom_PartInfo2
        '
        Me.cmdDeleteFrom_PartInfo2.Image = CType(resources.GetObject("cmdDeleteFrom_PartInfo2.Image"), System.Drawing.Image)
        Me.cmdDeleteFrom_PartInfo2.Location = New System.Drawing.Point(189, 246)
        Me.cmdDeleteFrom_PartInfo2.Name = "cmdDeleteFrom_PartInfo2"
        Me.cmdDeleteFrom_PartInfo2.Size = New System.Drawing.Size(23, 23)
        Me.cmdDeleteFrom_PartInfo2.TabIndex = 24
        Me.cmdDeleteFrom_PartInfo2.UseVisualStyleBackColor = True
        '
        'cmdMoveTo_PartInfo2
        '
        Me.cmdMoveTo_PartInfo2.Image = CType(resources.GetObject("cmdMoveTo_PartInfo2.Image"), System.Drawing.Image)
        Me.cmdMoveTo_PartInfo2.Location = New System.Drawing.Point(189, 223)
        Me.cmdMoveTo_PartInfo2.Name = "cmdMoveTo_PartInfo2"
        Me.cmdMoveTo_PartInfo2.Size = New System.Drawing.Size(23, 23)
        Me.cmdMoveTo_PartInfo2.TabIndex = 23
        Me.cmdMoveTo_PartInfo2.UseVisualStyleBackColor = True
        '
        'cmdDeleteFrom_PartInfo1
        '
        Me.cmdDeleteFrom_PartInfo1.Image = CType(resources.GetObject("cmdDeleteFrom_PartInfo1.Image"), System.Drawing.Image)
        Me.cmdDeleteFrom_PartInfo1.Location = New System.Drawing.Point(189, 160)
        Me.cmdDeleteFrom_PartInfo1.Name = "cmdDeleteFrom_PartInfo1"
        Me.cmdDeleteFrom_PartInfo1.Size = New System.Drawing.Size(23, 23)
        Me.cmdDeleteFrom_PartInfo1.TabIndex = 22
        Me.cmdDeleteFrom_PartInfo1.UseVisualStyleBackColor = True
        '
        'cmdMoveTo_PartInfo1
        '
        Me.cmdMoveTo_PartInfo1.Image = CType(resources.GetObject("cmdMoveTo_PartInfo1.Image"), System.Drawing.Image)
        Me.cmdMoveTo_PartInfo1.Location = New System.Drawing.Point(189, 137)
        Me.cmdMoveTo_PartInfo1.Name = "cmdMoveTo_PartInfo1"
        Me.cmdMoveTo_PartInfo1.Size = New System.Drawing.Size(23, 23)
        Me.cmdMoveTo_PartInfo1.TabIndex = 21
        Me.cmdMoveTo_PartInfo1.UseVisualStyleBackColor = True
        '
        'cmdDeleteFrom_PartList
        '
        Me.cmdDeleteFrom_PartList.Image = CType(resources.GetObject("cmdDeleteFrom_PartList.Image"), System.Drawing.Image)
        Me.cmdDeleteFrom_PartList.Location = New System.Drawing.Point(189, 61)
        Me.cmdDeleteFrom_PartList.Name = "cmdDeleteFrom_PartList"
        Me.cmdDeleteFrom_PartList.Size = New System.Drawing.Size(23, 23)
        Me.cmdDeleteFrom_PartList.TabIndex = 20
        Me.cmdDeleteFrom_PartList.UseVisualStyleBackColor = True
        '
        'cmdMoveTo_PartList
        '
        Me.cmdMoveTo_PartList.Image = CType(resources.GetObject("cmdMoveTo_PartList.Image"), System.Drawing.Image)
        Me.cmdMoveTo_PartList.Location = New System.Drawing.Point(189, 38)
        Me.cmdMoveTo_PartList.Name = "cmdMoveTo_PartList"
        Me.cmdMoveTo_PartList.Size = New System.Drawing.Size(23, 23)
        Me.cmdMoveTo_PartList.TabIndex = 19
        Me.cmdMoveTo_PartList.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(215, 209)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(81, 13)
        Me.Label7.TabIndex = 18
        Me.Label7.Text = "Part Info - Right"
        '
        'lstColumns_PartInfo2
        '
        Me.lstColumns_PartInfo2.FormattingEnabled = True
        Me.lstColumns_PartInfo2.Location = New System.Drawing.Point(218, 223)
        Me.lstColumns_PartInfo2.Name = "lstColumns_PartInfo2"
        Me.lstColumns_PartInfo2.Size = New System.Drawing.Size(150, 69)
        Me.lstColumns_PartInfo2.TabIndex = 17
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(215, 123)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(74, 13)
        Me.Label6.TabIndex = 16
        Me.Label6.Text = "Part Info - Left"
        '
        'lstColumns_PartInfo1
        '
        Me.lstColumns_PartInfo1.FormattingEnabled = True
        Me.lstColumns_PartInfo1.Location = New System.Drawing.Point(218, 137)
        Me.lstColumns_PartInfo1.Name = "lstColumns_PartInfo1"
        Me.lstColumns_PartInfo1.Size = New System.Drawing.Size(150, 69)
        Me.lstColumns_PartInfo1.TabIndex = 15
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(215, 24)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(45, 13)
        Me.Label5.TabIndex = 14
        Me.Label5.Text = "Part List"
        '
        'lstColumns_PartList
        '
        Me.lstColumns_PartList.FormattingEnabled = True
        Me.lstColumns_PartList.Location = New System.Drawing.Point(218, 38)
        Me.lstColumns_PartList.Name = "lstColumns_PartList"
        Me.lstColumns_PartList.Size = New System.Drawing.Size(150, 82)
        Me.lstColumns_PartList.TabIndex = 13
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(3, 24)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(93, 13)
        Me.Label4.TabIndex = 12
        Me.Label4.Text = "Available Columns"
        '
        'lstColumns_All
        '
        Me.lstColumns_All.BackColor = System.Drawing.SystemColors.Window
        Me.lstColumns_All.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lstColumns_All.FormattingEnabled = True
        Me.lstColumns_All.Location = New System.Drawing.Point(6, 38)
        Me.lstColumns_All.Name = "lstColumns_All"
        Me.lstColumns_All.Size = New System.Drawing.Size(150, 290)
        Me.lstColumns_All.TabIndex = 11
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.GroupBox1)
        Me.TabPage3.ImageIndex = 1
        Me.TabPage3.Location = New System.Drawing.Point(4, 23)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(437, 345)
        Me.TabPage3.TabIndex = 4
        Me.TabPage3.Text = "Broken Part List"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.cbAutosizeBrokenPartColumns)
        Me.GroupBox1.Controls.Add(Me.cmdItemDown_BrokenPartInfo2)
        Me.GroupBox1.Controls.Add(Me.cmdItemUp_BrokenPartInfo2)
        Me.GroupBox1.Controls.Add(Me.cmdItemDown_BrokenPartInfo1)
        Me.GroupBox1.Controls.Add(Me.cmdItemUp_BrokenPartInfo1)
        Me.GroupBox1.Controls.Add(Me.cmdItemDown_BrokenPartList)
        Me.GroupBox1.Controls.Add(Me.cmdItemUp_BrokenPartList)
        Me.GroupBox1.Controls.Add(Me.cmdDeleteFrom_BrokenPartInfo2)
        Me.GroupBox1.Controls.Add(Me.cmdMoveTo_BrokenPartInfo2)
        Me.GroupBox1.Controls.Add(Me.cmdDeleteFrom_BrokenPartInfo1)
        Me.GroupBox1.Controls.Add(Me.cmdMoveTo_BrokenPartInfo1)
        Me.GroupBox1.Controls.Add(Me.cmdDeleteFrom_BrokenPartList)
        Me.GroupBox1.Controls.Add(Me.cmdMoveTo_BrokenPartList)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.lstColumns_BrokenPartInfo2)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.lstColumns_BrokenPartInfo1)
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Controls.Add(Me.lstColumns_BrokenPartList)
        Me.GroupBox1.Controls.Add(Me.Label15)
        Me.GroupBox1.Controls.Add(Me.lstColumns_BrokenAll)
        Me.GroupBox1.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(425, 334)
        Me.GroupBox1.TabIndex = 14
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Broken Part List Columns"
        '
        'cbAutosizeBrokenPartColumns
        '
        Me.cbAutosizeBrokenPartColumns.AutoSize = True
        Me.cbAutosizeBrokenPartColumns.Location = New System.Drawing.Point(190, 304)
        Me.cbAutosizeBrokenPartColumns.Name = "cbAutosizeBrokenPartColumns"
        Me.cbAutosizeBrokenPartColumns.Size = New System.Drawing.Size(210, 17)
        Me.cbAutosizeBrokenPartColumns.TabIndex = 31
        Me.cbAutosizeBrokenPartColumns.Text = "Always autosize columns to fit contents"
        Me.cbAutosizeBrokenPartColumns.UseVisualStyleBackColor = True
        '
        'cmdItemDown_BrokenPartInfo2
        '
        Me.cmdItemDown_BrokenPartInfo2.Image = CType(resources.GetObject("cmdItemDown_BrokenPartInfo2.Image"), System.Drawing.Image)
        Me.cmdItemDown_BrokenPartInfo2.Location = New System.Drawing.Point(370, 243)
        Me.cmdItemDown_BrokenPartInfo2.Name = "cmdItemDown_BrokenPartInfo2"
        Me.cmdItemDown_BrokenPartInfo2.Size = New System.Drawing.Size(20, 20)
        Me.cmdItemDown_BrokenPartInfo2.TabIndex = 30
        Me.cmdItemDown_BrokenPartInfo2.UseVisualStyleBackColor = True
        '
        'cmdItemUp_BrokenPartInfo2
        '
        Me.cmdItemUp_BrokenPartInfo2.Image = CType(resources.GetObject("cmdItemUp_BrokenPartInfo2.Image"), System.Drawing.Image)
        Me.cmdItemUp_BrokenPartInfo2.Location = New System.Drawing.Point(370, 223)
        Me.cmdItemUp_BrokenPartInfo2.Name = "cmdItemUp_BrokenPartInfo2"
        Me.cmdItemUp_BrokenPartInfo2.Size = New System.Drawing.Size(20, 20)
        Me.cmdItemUp_BrokenPartInfo2.TabIndex = 29
        Me.cmdItemUp_BrokenPartInfo2.UseVisualStyleBackColor = True
        '
        'cmdItemDown_BrokenPartInfo1
        '
        Me.cmdItemDown_BrokenPartInfo1.Image = CType(resources.GetObject("cmdItemDown_BrokenPartInfo1.Image"), System.Drawing.Image)
        Me.cmdItemDown_BrokenPartInfo1.Location = New System.Drawing.Point(370, 157)
        Me.cmdItemDown_BrokenPartInfo1.Name = "cmdItemDown_BrokenPartInfo1"
        Me.cmdItemDown_BrokenPartInfo1.Size = New System.Drawing.Size(20, 20)
        Me.cmdItemDown_BrokenPartInfo1.TabIndex = 28
        Me.cmdItemDown_BrokenPartInfo1.UseVisualStyleBackColor = True
        '
        'cmdItemUp_BrokenPartInfo1
        '
        Me.cmdItemUp_BrokenPartInfo1.Image = CType(resources.GetObject("cmdItemUp_BrokenPartInfo1.Image"), System.Drawing.Image)
        Me.cmdItemUp_BrokenPartInfo1.Location = New System.Drawing.Point(370, 137)
        Me.cmdItemUp_BrokenPartInfo1.Name = "cmdItemUp_BrokenPartInfo1"
        Me.cmdItemUp_BrokenPartInfo1.Size = New System.Drawing.Size(20, 20)
        Me.cmdItemUp_BrokenPartInfo1.TabIndex = 27
        Me.cmdItemUp_BrokenPartInfo1.UseVisualStyleBackColor = True
        '
        'cmdItemDown_BrokenPartList
        '
        Me.cmdItemDown_BrokenPartList.Image = CType(resources.GetObject("cmdItemDown_BrokenPartList.Image"), System.Drawing.Image)
        Me.cmdItemDown_BrokenPartList.Location = New System.Drawing.Point(370, 58)
        Me.cmdItemDown_BrokenPartList.Name = "cmdItemDown_BrokenPartList"
        Me.cmdItemDown_BrokenPartList.Size = New System.Drawing.Size(20, 20)
        Me.cmdItemDown_BrokenPartList.TabIndex = 26
        Me.cmdItemDown_BrokenPartList.UseVisualStyleBackColor = True
        '
        'cmdItemUp_BrokenPartList
        '
        Me.cmdItemUp_BrokenPartList.Image = CType(resources.GetObject("cmdItemUp_BrokenPartList.Image"), System.Drawing.Image)
        Me.cmdItemUp_BrokenPartList.Location = New System.Drawing.Point(370, 38)
        Me.cmdItemUp_BrokenPartList.Name = "cmdItemUp_BrokenPartList"
        Me.cmdItemUp_BrokenPartList.Size = New System.Drawing.Size(20, 20)
        Me.cmdItemUp_BrokenPartList.TabIndex = 25
        Me.cmdItemUp_BrokenPartList.UseVisualStyleBackColor = True
        '
        'cmdDeleteFrom_BrokenPartInfo2
        '
        Me.cmdDeleteFrom_BrokenPartInfo2.Image = CType(resources.GetObject("cmdDeleteFrom_BrokenPartInfo2.Image"), System.Drawing.Image)
        Me.cmdDeleteFrom_BrokenPartInfo2.Location = New System.Drawing.Point(189, 246)
        Me.cmdDeleteFrom_BrokenPartInfo2.Name = "cmdDeleteFrom_BrokenPartInfo2"
        Me.cmdDeleteFrom_BrokenPartInfo2.Size = New System.Drawing.Size(23, 23)
        Me.cmdDeleteFrom_BrokenPartInfo2.TabIndex = 24
        Me.cmdDeleteFrom_BrokenPartInfo2.UseVisualStyleBackColor = True
        '
        'cmdMoveTo_BrokenPartInfo2
        '
        Me.cmdMoveTo_BrokenPartInfo2.Image = CType(resources.GetObject("cmdMoveTo_BrokenPartInfo2.Image"), System.Drawing.Image)
        Me.cmdMoveTo_BrokenPartInfo2.Location = New System.Drawing.Point(189, 223)
        Me.cmdMoveTo_BrokenPartInfo2.Name = "cmdMoveTo_BrokenPartInfo2"
        Me.cmdMoveTo_BrokenPartInfo2.Size = New System.Drawing.Size(23, 23)
        Me.cmdMoveTo_BrokenPartInfo2.TabIndex = 23
        Me.cmdMoveTo_BrokenPartInfo2.UseVisualStyleBackColor = True
        '
        'cmdDeleteFrom_BrokenPartInfo1
        '
        Me.cmdDeleteFrom_BrokenPartInfo1.Image = CType(resources.GetObject("cmdDeleteFrom_BrokenPartInfo1.Image"), System.Drawing.Image)
        Me.cmdDeleteFrom_BrokenPartInfo1.Location = New System.Drawing.Point(189, 160)
        Me.cmdDeleteFrom_BrokenPartInfo1.Name = "cmdDeleteFrom_BrokenPartInfo1"
        Me.cmdDeleteFrom_BrokenPartInfo1.Size = New System.Drawing.Size(23, 23)
        Me.cmdDeleteFrom_BrokenPartInfo1.TabIndex = 22
        Me.cmdDeleteFrom_BrokenPartInfo1.UseVisualStyleBackColor = True
        '
        'cmdMoveTo_BrokenPartInfo1
        '
        Me.cmdMoveTo_BrokenPartInfo1.Image = CType(resources.GetObject("cmdMoveTo_BrokenPartInfo1.Image"), System.Drawing.Image)
        Me.cmdMoveTo_BrokenPartInfo1.Location = New System.Drawing.Point(189, 137)
        Me.cmdMoveTo_BrokenPartInfo1.Name = "cmdMoveTo_BrokenPartInfo1"
        Me.cmdMoveTo_BrokenPartInfo1.Size = New System.Drawing.Size(23, 23)
        Me.cmdMoveTo_BrokenPartInfo1.TabIndex = 21
        Me.cmdMoveTo_BrokenPartInfo1.UseVisualStyleBackColor = True
        '
        'cmdDeleteFrom_BrokenPartList
        '
        Me.cmdDeleteFrom_BrokenPartList.Image = CType(resources.GetObject("cmdDeleteFrom_BrokenPartList.Image"), System.Drawing.Image)
        Me.cmdDeleteFrom_BrokenPartList.Location = New System.Drawing.Point(189, 61)
        Me.cmdDeleteFrom_BrokenPartList.Name = "cmdDeleteFrom_BrokenPartList"
        Me.cmdDeleteFrom_BrokenPartList.Size = New System.Drawing.Size(23, 23)
        Me.cmdDeleteFrom_BrokenPartList.TabIndex = 20
        Me.cmdDeleteFrom_BrokenPartList.UseVisualStyleBackColor = True
        '
        'cmdMoveTo_BrokenPartList
        '
        Me.cmdMoveTo_BrokenPartList.Image = CType(resources.GetObject("cmdMoveTo_BrokenPartList.Image"), System.Drawing.Image)
        Me.cmdMoveTo_BrokenPartList.Location = New System.Drawing.Point(189, 38)
        Me.cmdMoveTo_BrokenPartList.Name = "cmdMoveTo_BrokenPartList"
        Me.cmdMoveTo_BrokenPartList.Size = New System.Drawing.Size(23, 23)
        Me.cmdMoveTo_BrokenPartList.TabIndex = 19
        Me.cmdMoveTo_BrokenPartList.UseVisualStyleBackColor = True
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(215, 209)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(118, 13)
        Me.Label12.TabIndex = 18
        Me.Label12.Text = "Broken Part Info - Right"
        '
        'lstColumns_BrokenPartInfo2
        '
        Me.lstColumns_BrokenPartInfo2.FormattingEnabled = True
        Me.lstColumns_BrokenPartInfo2.Location = New System.Drawing.Point(218, 223)
        Me.lstColumns_BrokenPartInfo2.Name = "lstColumns_BrokenPartInfo2"
        Me.lstColumns_BrokenPartInfo2.Size = New System.Drawing.Size(150, 69)
        Me.lstColumns_BrokenPartInfo2.TabIndex = 17
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(215, 123)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(111, 13)
        Me.Label13.TabIndex = 16
        Me.Label13.Text = "Broken Part Info - Left"
        '
        'lstColumns_BrokenPartInfo1
        '
        Me.lstColumns_BrokenPartInfo1.FormattingEnabled = True
        Me.lstColumns_BrokenPartInfo1.Location = New System.Drawing.Point(218, 137)
        Me.lstColumns_BrokenPartInfo1.Name = "lstColumns_BrokenPartInfo1"
        Me.lstColumns_BrokenPartInfo1.Size = New System.Drawing.Size(150, 69)
        Me.lstColumns_BrokenPartInfo1.TabIndex = 15
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(215, 24)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(82, 13)
        Me.Label14.TabIndex = 14
        Me.Label14.Text = "Broken Part List"
        '
        'lstColumns_BrokenPartList
        '
        Me.lstColumns_BrokenPartList.FormattingEnabled = True
        Me.lstColumns_BrokenPartList.Location = New System.Drawing.Point(218, 38)
        Me.lstColumns_BrokenPartList.Name = "lstColumns_BrokenPartList"
        Me.lstColumns_BrokenPartList.Size = New System.Drawing.Size(150, 82)
        Me.lstColumns_BrokenPartList.TabIndex = 13
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(3, 24)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(93, 13)
        Me.Label15.TabIndex = 12
        Me.Label15.Text = "Available Columns"
        '
        'lstColumns_BrokenAll
        '
        Me.lstColumns_BrokenAll.BackColor = System.Drawing.SystemColors.Window
        Me.lstColumns_BrokenAll.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lstColumns_BrokenAll.FormattingEnabled = True
        Me.lstColumns_BrokenAll.Location = New System.Drawing.Point(6, 38)
        Me.lstColumns_BrokenAll.Name = "lstColumns_BrokenAll"
        Me.lstColumns_BrokenAll.Size = New System.Drawing.Size(150, 290)
        Me.lstColumns_BrokenAll.TabIndex = 11
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.GroupBox8)
        Me.TabPage4.Controls.Add(Me.GroupBox7)
        Me.TabPage4.ImageIndex = 2
        Me.TabPage4.Location = New System.Drawing.Point(4, 23)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(437, 345)
        Me.TabPage4.TabIndex = 2
        Me.TabPage4.Text = "Task List"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.lstExample)
        Me.GroupBox8.Location = New System.Drawing.Point(6, 81)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(425, 259)
        Me.GroupBox8.TabIndex = 7
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Example"
        '
        'lstExample
        '
        Me.lstExample.CheckBoxes = True
        Me.lstExample.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2})
        Me.lstExample.FullRowSelect = True
        Me.lstExample.GridLines = True
        ListViewGroup1.Header = "High Priority"
        ListViewGroup1.Name = "lvgHigh"
        ListViewGroup2.Header = "To-Do"
        ListViewGroup2.Name = "lvgToDo"
        ListViewGroup3.Header = "Completed"
        ListViewGroup3.Name = "lvgCompleted"
        Me.lstExample.Groups.AddRange(New System.Windows.Forms.ListViewGroup() {ListViewGroup1, ListViewGroup2, ListViewGroup3})
        Me.lstExample.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        ListViewItem1.Group = ListViewGroup1
        ListViewItem1.StateImageIndex = 0
        ListViewItem2.Group = ListViewGroup2
        ListViewItem2.StateImageIndex = 0
        ListViewItem3.Checked = True
        ListViewItem3.Group = ListViewGroup3
        ListViewItem3.StateImageIndex = 1
        Me.lstExample.Items.AddRange(New System.Windows.Forms.ListViewItem() {ListViewItem1, ListViewItem2, ListViewItem3})
        Me.lstExample.Location = New System.Drawing.Point(6, 19)
        Me.lstExample.Name = "lstExample"
        Me.lstExample.Size = New System.Drawing.Size(413, 234)
        Me.lstExample.TabIndex = 0
        Me.lstExample.UseCompatibleStateImageBehavior = False
        Me.lstExample.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Task"
        Me.ColumnHeader1.Width = 283
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Date"
        Me.ColumnHeader2.Width = 89
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.rbStandardTaskList)
        Me.GroupBox7.Controls.Add(Me.rbGroupingTaskList)
        Me.GroupBox7.Controls.Add(Me.PictureBox3)
        Me.GroupBox7.Controls.Add(Me.PictureBox2)
        Me.GroupBox7.Controls.Add(Me.PictureBox1)
        Me.GroupBox7.Controls.Add(Me.Label3)
        Me.GroupBox7.Controls.Add(Me.Label2)
        Me.GroupBox7.Controls.Add(Me.Label1)
        Me.GroupBox7.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(425, 69)
        Me.GroupBox7.TabIndex = 6
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "View"
        '
        'rbStandardTaskList
        '
        Me.rbStandardTaskList.AutoSize = True
        Me.rbStandardTaskList.Location = New System.Drawing.Point(25, 19)
        Me.rbStandardTaskList.Name = "rbStandardTaskList"
        Me.rbStandardTaskList.Size = New System.Drawing.Size(118, 17)
        Me.rbStandardTaskList.TabIndex = 18
        Me.rbStandardTaskList.Text = "Use a Standard List"
        Me.rbStandardTaskList.UseVisualStyleBackColor = True
        '
        'rbGroupingTaskList
        '
        Me.rbGroupingTaskList.AutoSize = True
        Me.rbGroupingTaskList.Checked = True
        Me.rbGroupingTaskList.Location = New System.Drawing.Point(25, 42)
        Me.rbGroupingTaskList.Name = "rbGroupingTaskList"
        Me.rbGroupingTaskList.Size = New System.Drawing.Size(149, 17)
        Me.rbGroupingTaskList.TabIndex = 17
        Me.rbGroupingTaskList.TabStop = True
        Me.rbGroupingTaskList.Text = "Use a Visual Grouping List"
        Me.rbGroupingTaskList.UseVisualStyleBackColor = True
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.Green
        Me.PictureBox3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox3.Location = New System.Drawing.Point(254, 47)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox3.TabIndex = 16
        Me.PictureBox3.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.Black
        Me.PictureBox2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox2.Location = New System.Drawing.Point(254, 30)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox2.TabIndex = 15
        Me.PictureBox2.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Blue
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox1.Location = New System.Drawing.Point(254, 13)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox1.TabIndex = 14
        Me.PictureBox1.TabStop = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(276, 49)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(106, 13)
        Me.Label3.TabIndex = 13
        Me.Label3.Text = "Completed task color"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(276, 15)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(112, 13)
        Me.Label2.TabIndex = 12
        Me.Label2.Text = "High Priority task color"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(276, 32)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(89, 13)
        Me.Label1.TabIndex = 11
        Me.Label1.Text = "To-Do  task color"
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(190, 304)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(210, 17)
        Me.CheckBox1.TabIndex = 31
        Me.CheckBox1.Text = "Always autosize columns to fit contents"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Image = My.Resources.Resources.Arrow_Down_HS
        Me.Button1.Location = New System.Drawing.Point(370, 243)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(20, 20)
        Me.Button1.TabIndex = 30
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Image = My.Resources.Resources.Arrow_Up_HS
        Me.Button2.Location = New System.Drawing.Point(370, 223)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(20, 20)
        Me.Button2.TabIndex = 29
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Image = My.Resources.Resources.Arrow_Down_HS
        Me.Button3.Location = New System.Drawing.Point(370, 157)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(20, 20)
        Me.Button3.TabIndex = 28
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.Image = My.Resources.Resources.Arrow_Up_HS
        Me.Button4.Location = New System.Drawing.Point(370, 137)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(20, 20)
        Me.Button4.TabIndex = 27
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.Image = My.Resources.Resources.Arrow_Down_HS
        Me.Button5.Location = New System.Drawing.Point(370, 58)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(20, 20)
        Me.Button5.TabIndex = 26
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Button6
        '
        Me.Button6.Image = My.Resources.Resources.Arrow_Up_HS
        Me.Button6.Location = New System.Drawing.Point(370, 38)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(20, 20)
        Me.Button6.TabIndex = 25
        Me.Button6.UseVisualStyleBackColor = True
        '
        'Button7
        '
        Me.Button7.Image = My.Resources.Resources.Arrow_Left_HS
        Me.Button7.Location = New System.Drawing.Point(189, 246)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(23, 23)
        Me.Button7.TabIndex = 24
        Me.Button7.UseVisualStyleBackColor = True
        '
        'Button8
        '
        Me.Button8.Image = My.Resources.Resources.Arrow_Right_HS
        Me.Button8.Location = New System.Drawing.Point(189, 223)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(23, 23)
        Me.Button8.TabIndex = 23
        Me.Button8.UseVisualStyleBackColor = True
        '
        'Button9
        '
        Me.Button9.Image = My.Resources.Resources.Arrow_Left_HS
        Me.Button9.Location = New System.Drawing.Point(189, 160)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(23, 23)
        Me.Button9.TabIndex = 22
        Me.Button9.UseVisualStyleBackColor = True
        '
        'Button10
        '
        Me.Button10.Image = My.Resources.Resources.Arrow_Right_HS
        Me.Button10.Location = New System.Drawing.Point(189, 137)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(23, 23)
        Me.Button10.TabIndex = 21
        Me.Button10.UseVisualStyleBackColor = True
        '
        'Button11
        '
        Me.Button11.Image = My.Resources.Resources.Arrow_Left_HS
        Me.Button11.Location = New System.Drawing.Point(189, 61)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(23, 23)
        Me.Button11.TabIndex = 20
        Me.Button11.UseVisualStyleBackColor = True
        '
        'Button12
        '
        Me.Button12.Image = My.Resources.Resources.Arrow_Right_HS
        Me.Button12.Location = New System.Drawing.Point(189, 38)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(23, 23)
        Me.Button12.TabIndex = 19
        Me.Button12.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(215, 209)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(81, 13)
        Me.Label8.TabIndex = 18
        Me.Label8.Text = "Part Info - Right"
        '
        'ListBox1
        '
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.Location = New System.Drawing.Point(218, 223)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(150, 69)
        Me.ListBox1.TabIndex = 17
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(215, 123)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(74, 13)
        Me.Label9.TabIndex = 16
        Me.Label9.Text = "Part Info - Left"
        '
        'ListBox2
        '
        Me.ListBox2.FormattingEnabled = True
        Me.ListBox2.Location = New System.Drawing.Point(218, 137)
        Me.ListBox2.Name = "ListBox2"
        Me.ListBox2.Size = New System.Drawing.Size(150, 69)
        Me.ListBox2.TabIndex = 15
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(215, 24)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(45, 13)
        Me.Label10.TabIndex = 14
        Me.Label10.Text = "Part List"
        '
        'ListBox3
        '
        Me.ListBox3.FormattingEnabled = True
        Me.ListBox3.Location = New System.Drawing.Point(218, 38)
        Me.ListBox3.Name = "ListBox3"
        Me.ListBox3.Size = New System.Drawing.Size(150, 82)
        Me.ListBox3.TabIndex = 13
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(3, 24)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(93, 13)
        Me.Label11.TabIndex = 12
        Me.Label11.Text = "Available Columns"
        '
        'ListBox4
        '
        Me.ListBox4.BackColor = System.Drawing.SystemColors.Window
        Me.ListBox4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ListBox4.FormattingEnabled = True
        Me.ListBox4.Location = New System.Drawing.Point(6, 38)
        Me.ListBox4.Name = "ListBox4"
        Me.ListBox4.Size = New System.Drawing.Size(150, 290)
        Me.ListBox4.TabIndex = 11
        '
        'imgTabs
        '
        Me.imgTabs.ImageStream = CType(resources.GetObject("imgTabs.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgTabs.TransparentColor = System.Drawing.Color.Transparent
        Me.imgTabs.Images.SetKeyName(0, "16_Part.png")
        Me.imgTabs.Images.SetKeyName(1, "16_Part_Status_Error.png")
        Me.imgTabs.Images.SetKeyName(2, "TaskHS.png")
        '
        'frmCustomize
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(455, 425)
        Me.Controls.Add(Me.cmdReset)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.cmdApply)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.TabControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCustomize"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Customize View"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cmdReset As System.Windows.Forms.Button
    Friend WithEvents cmdOK As System.Windows.Forms.Button
    Friend WithEvents cmdApply As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents cbAutosizePartColumns As System.Windows.Forms.CheckBox
    Friend WithEvents cmdItemDown_PartInfo2 As System.Windows.Forms.Button
    Friend WithEvents cmdItemUp_PartInfo2 As System.Windows.Forms.Button
    Friend WithEvents cmdItemDown_PartInfo1 As System.Windows.Forms.Button
    Friend WithEvents cmdItemUp_PartInfo1 As System.Windows.Forms.Button
    Friend WithEvents cmdItemDown_PartList As System.Windows.Forms.Button
    Friend WithEvents cmdItemUp_PartList As System.Windows.Forms.Button
    Friend WithEvents cmdDeleteFrom_PartInfo2 As System.Windows.Forms.Button
    Friend WithEvents cmdMoveTo_PartInfo2 As System.Windows.Forms.Button
    Friend WithEvents cmdDeleteFrom_PartInfo1 As System.Windows.Forms.Button
    Friend WithEvents cmdMoveTo_PartInfo1 As System.Windows.Forms.Button
    Friend WithEvents cmdDeleteFrom_PartList As System.Windows.Forms.Button
    Friend WithEvents cmdMoveTo_PartList As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents lstColumns_PartInfo2 As System.Windows.Forms.ListBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lstColumns_PartInfo1 As System.Windows.Forms.ListBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lstColumns_PartList As System.Windows.Forms.ListBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lstColumns_All As System.Windows.Forms.ListBox
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents lstExample As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents rbStandardTaskList As System.Windows.Forms.RadioButton
    Friend WithEvents rbGroupingTaskList As System.Windows.Forms.RadioButton
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents cbAutosizeBrokenPartColumns As System.Windows.Forms.CheckBox
    Friend WithEvents cmdItemDown_BrokenPartInfo2 As System.Windows.Forms.Button
    Friend WithEvents cmdItemUp_BrokenPartInfo2 As System.Windows.Forms.Button
    Friend WithEvents cmdItemDown_BrokenPartInfo1 As System.Windows.Forms.Button
    Friend WithEvents cmdItemUp_BrokenPartInfo1 As System.Windows.Forms.Button
    Friend WithEvents cmdItemDown_BrokenPartList As System.Windows.Forms.Button
    Friend WithEvents cmdItemUp_BrokenPartList As System.Windows.Forms.Button
    Friend WithEvents cmdDeleteFrom_BrokenPartInfo2 As System.Windows.Forms.Button
    Friend WithEvents cmdMoveTo_BrokenPartInfo2 As System.Windows.Forms.Button
    Friend WithEvents cmdDeleteFrom_BrokenPartInfo1 As System.Windows.Forms.Button
    Friend WithEvents cmdMoveTo_BrokenPartInfo1 As System.Windows.Forms.Button
    Friend WithEvents cmdDeleteFrom_BrokenPartList As System.Windows.Forms.Button
    Friend WithEvents cmdMoveTo_BrokenPartList As System.Windows.Forms.Button
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents lstColumns_BrokenPartInfo2 As System.Windows.Forms.ListBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents lstColumns_BrokenPartInfo1 As System.Windows.Forms.ListBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents lstColumns_BrokenPartList As System.Windows.Forms.ListBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents lstColumns_BrokenAll As System.Windows.Forms.ListBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents Button12 As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents ListBox2 As System.Windows.Forms.ListBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents ListBox3 As System.Windows.Forms.ListBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents ListBox4 As System.Windows.Forms.ListBox
    Public WithEvents imgTabs As System.Windows.Forms.ImageList
End Class
