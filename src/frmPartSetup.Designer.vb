<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPartSetup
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPartSetup))
        Me.GroupBox9 = New System.Windows.Forms.GroupBox
        Me.cmdFind = New System.Windows.Forms.Button
        Me.txtFind = New System.Windows.Forms.TextBox
        Me.lstVendors = New System.Windows.Forms.ListView
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader4 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader5 = New System.Windows.Forms.ColumnHeader
        Me.cmdEditVendor = New System.Windows.Forms.Button
        Me.cmdDelVendor = New System.Windows.Forms.Button
        Me.cmdNewVendor = New System.Windows.Forms.Button
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.cmdManufacturer = New System.Windows.Forms.Button
        Me.txtManufacturer = New System.Windows.Forms.TextBox
        Me.lstManufacturers = New System.Windows.Forms.ListBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.cmdCategory = New System.Windows.Forms.Button
        Me.txtCategory = New System.Windows.Forms.TextBox
        Me.lstCategories = New System.Windows.Forms.ListBox
        Me.cmdDone = New System.Windows.Forms.Button
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Label14 = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.GroupBox9.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.cmdFind)
        Me.GroupBox9.Controls.Add(Me.txtFind)
        Me.GroupBox9.Controls.Add(Me.lstVendors)
        Me.GroupBox9.Controls.Add(Me.cmdEditVendor)
        Me.GroupBox9.Controls.Add(Me.cmdDelVendor)
        Me.GroupBox9.Controls.Add(Me.cmdNewVendor)
        Me.GroupBox9.Location = New System.Drawing.Point(12, 164)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(456, 174)
        Me.GroupBox9.TabIndex = 10
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "Vendors"
        '
        'cmdFind
        '
        Me.cmdFind.Location = New System.Drawing.Point(405, 17)
        Me.cmdFind.Name = "cmdFind"
        Me.cmdFind.Size = New System.Drawing.Size(45, 23)
        Me.cmdFind.TabIndex = 11
        Me.cmdFind.Text = "Find"
        Me.cmdFind.UseVisualStyleBackColor = True
        '
        'txtFind
        '
        Me.txtFind.Location = New System.Drawing.Point(234, 19)
        Me.txtFind.MaxLength = 255
        Me.txtFind.Name = "txtFind"
        Me.txtFind.Size = New System.Drawing.Size(165, 20)
        Me.txtFind.TabIndex = 10
        Me.ToolTip1.SetToolTip(Me.txtFind, "Required")
        '
        'lstVendors
        '
        Me.lstVendors.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5})
        Me.lstVendors.FullRowSelect = True
        Me.lstVendors.GridLines = True
        Me.lstVendors.HideSelection = False
        Me.lstVendors.Location = New System.Drawing.Point(6, 47)
        Me.lstVendors.MultiSelect = False
        Me.lstVendors.Name = "lstVendors"
        Me.lstVendors.Size = New System.Drawing.Size(444, 121)
        Me.lstVendors.TabIndex = 9
        Me.lstVendors.UseCompatibleStateImageBehavior = False
        Me.lstVendors.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Vendor"
        Me.ColumnHeader3.Width = 150
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Location"
        Me.ColumnHeader4.Width = 130
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "Contact"
        Me.ColumnHeader5.Width = 125
        '
        'cmdEditVendor
        '
        Me.cmdEditVendor.Location = New System.Drawing.Point(82, 16)
        Me.cmdEditVendor.Name = "cmdEditVendor"
        Me.cmdEditVendor.Size = New System.Drawing.Size(70, 25)
        Me.cmdEditVendor.TabIndex = 7
        Me.cmdEditVendor.Text = "Edit"
        Me.cmdEditVendor.UseVisualStyleBackColor = True
        '
        'cmdDelVendor
        '
        Me.cmdDelVendor.Location = New System.Drawing.Point(158, 16)
        Me.cmdDelVendor.Name = "cmdDelVendor"
        Me.cmdDelVendor.Size = New System.Drawing.Size(70, 25)
        Me.cmdDelVendor.TabIndex = 8
        Me.cmdDelVendor.Text = "Delete"
        Me.cmdDelVendor.UseVisualStyleBackColor = True
        '
        'cmdNewVendor
        '
        Me.cmdNewVendor.Location = New System.Drawing.Point(6, 16)
        Me.cmdNewVendor.Name = "cmdNewVendor"
        Me.cmdNewVendor.Size = New System.Drawing.Size(70, 25)
        Me.cmdNewVendor.TabIndex = 6
        Me.cmdNewVendor.Text = "New"
        Me.cmdNewVendor.UseVisualStyleBackColor = True
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.cmdManufacturer)
        Me.GroupBox6.Controls.Add(Me.txtManufacturer)
        Me.GroupBox6.Controls.Add(Me.lstManufacturers)
        Me.GroupBox6.Location = New System.Drawing.Point(243, 12)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(225, 146)
        Me.GroupBox6.TabIndex = 9
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Manufacturers"
        '
        'cmdManufacturer
        '
        Me.cmdManufacturer.Location = New System.Drawing.Point(177, 17)
        Me.cmdManufacturer.Name = "cmdManufacturer"
        Me.cmdManufacturer.Size = New System.Drawing.Size(42, 23)
        Me.cmdManufacturer.TabIndex = 4
        Me.cmdManufacturer.Text = "Add"
        Me.cmdManufacturer.UseVisualStyleBackColor = True
        '
        'txtManufacturer
        '
        Me.txtManufacturer.Location = New System.Drawing.Point(6, 19)
        Me.txtManufacturer.MaxLength = 255
        Me.txtManufacturer.Name = "txtManufacturer"
        Me.txtManufacturer.Size = New System.Drawing.Size(165, 20)
        Me.txtManufacturer.TabIndex = 3
        '
        'lstManufacturers
        '
        Me.lstManufacturers.FormattingEnabled = True
        Me.lstManufacturers.Location = New System.Drawing.Point(6, 45)
        Me.lstManufacturers.Name = "lstManufacturers"
        Me.lstManufacturers.Size = New System.Drawing.Size(213, 95)
        Me.lstManufacturers.Sorted = True
        Me.lstManufacturers.TabIndex = 5
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.cmdCategory)
        Me.GroupBox3.Controls.Add(Me.txtCategory)
        Me.GroupBox3.Controls.Add(Me.lstCategories)
        Me.GroupBox3.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(225, 146)
        Me.GroupBox3.TabIndex = 8
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Categories"
        '
        'cmdCategory
        '
        Me.cmdCategory.Location = New System.Drawing.Point(177, 17)
        Me.cmdCategory.Name = "cmdCategory"
        Me.cmdCategory.Size = New System.Drawing.Size(42, 23)
        Me.cmdCategory.TabIndex = 1
        Me.cmdCategory.Text = "Add"
        Me.cmdCategory.UseVisualStyleBackColor = True
        '
        'txtCategory
        '
        Me.txtCategory.Location = New System.Drawing.Point(6, 19)
        Me.txtCategory.MaxLength = 255
        Me.txtCategory.Name = "txtCategory"
        Me.txtCategory.Size = New System.Drawing.Size(165, 20)
        Me.txtCategory.TabIndex = 0
        '
        'lstCategories
        '
        Me.lstCategories.FormattingEnabled = True
        Me.lstCategories.Location = New System.Drawing.Point(6, 45)
        Me.lstCategories.Name = "lstCategories"
        Me.lstCategories.Size = New System.Drawing.Size(213, 95)
        Me.lstCategories.Sorted = True
        Me.lstCategories.TabIndex = 2
        '
        'cmdDone
        '
        Me.cmdDone.Location = New System.Drawing.Point(377, 350)
        Me.cmdDone.Name = "cmdDone"
        Me.cmdDone.Size = New System.Drawing.Size(91, 25)
        Me.cmdDone.TabIndex = 10
        Me.cmdDone.Text = "Done"
        Me.cmdDone.UseVisualStyleBackColor = True
        '
        'Timer1
        '
        Me.Timer1.Interval = 3000
        '
        'ToolTip1
        '
        Me.ToolTip1.Active = False
        Me.ToolTip1.AutoPopDelay = 5000
        Me.ToolTip1.InitialDelay = 0
        Me.ToolTip1.IsBalloon = True
        Me.ToolTip1.ReshowDelay = 100
        Me.ToolTip1.ToolTipIcon = System.Windows.Forms.ToolTipIcon.[Error]
        Me.ToolTip1.ToolTipTitle = "Required Field"
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(55, 348)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(238, 29)
        Me.Label14.TabIndex = 55
        Me.Label14.Text = "These items will be provided to you in an autocomplete list while typing your new" & _
            " part info"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.Status_Information_16
        Me.PictureBox1.Location = New System.Drawing.Point(38, 348)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 59
        Me.PictureBox1.TabStop = False
        '
        'frmPartSetup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(480, 387)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.cmdDone)
        Me.Controls.Add(Me.GroupBox9)
        Me.Controls.Add(Me.GroupBox6)
        Me.Controls.Add(Me.GroupBox3)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPartSetup"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Part Setup"
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents lstVendors As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents cmdDelVendor As System.Windows.Forms.Button
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents cmdManufacturer As System.Windows.Forms.Button
    Friend WithEvents txtManufacturer As System.Windows.Forms.TextBox
    Friend WithEvents lstManufacturers As System.Windows.Forms.ListBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents cmdCategory As System.Windows.Forms.Button
    Friend WithEvents txtCategory As System.Windows.Forms.TextBox
    Friend WithEvents lstCategories As System.Windows.Forms.ListBox
    Friend WithEvents cmdDone As System.Windows.Forms.Button
    Friend WithEvents cmdEditVendor As System.Windows.Forms.Button
    Friend WithEvents cmdNewVendor As System.Windows.Forms.Button
    Friend WithEvents cmdFind As System.Windows.Forms.Button
    Friend WithEvents txtFind As System.Windows.Forms.TextBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
End Class
