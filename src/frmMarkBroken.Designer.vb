<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMarkBroken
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMarkBroken))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.txtDateBroken = New System.Windows.Forms.TextBox
        Me.txtEndingMileage = New System.Windows.Forms.TextBox
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.txtWarranty = New System.Windows.Forms.TextBox
        Me.txtCondition = New System.Windows.Forms.TextBox
        Me.txtVendors = New System.Windows.Forms.TextBox
        Me.txtManufacturer = New System.Windows.Forms.TextBox
        Me.txtCategory = New System.Windows.Forms.TextBox
        Me.lblExpireDate = New System.Windows.Forms.Label
        Me.txtExpireDate = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtPrice = New System.Windows.Forms.TextBox
        Me.lblWarrantyRemaining = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.txtWarrantyRemaining = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtPartName = New System.Windows.Forms.TextBox
        Me.cbHasWarranty = New System.Windows.Forms.CheckBox
        Me.txtPartNumber = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.txtValue = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.lblDatePurchased = New System.Windows.Forms.Label
        Me.txtDatePurchased = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtDescription = New System.Windows.Forms.TextBox
        Me.lblWarranty = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtDuration = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.lblMilesRemaining = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.txtStartingMileage = New System.Windows.Forms.TextBox
        Me.txtNotes = New System.Windows.Forms.TextBox
        Me.cbHasDuration = New System.Windows.Forms.CheckBox
        Me.txtOther = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.txtMilesRemaining = New System.Windows.Forms.TextBox
        Me.txtMilesOnPart = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtDateInstalled = New System.Windows.Forms.TextBox
        Me.lblDuration = New System.Windows.Forms.Label
        Me.txtAge = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.cmdBroken = New System.Windows.Forms.Button
        Me.lblModified = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.lblCreated = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolTip1
        '
        Me.ToolTip1.Active = False
        Me.ToolTip1.AutoPopDelay = 5000
        Me.ToolTip1.InitialDelay = 0
        Me.ToolTip1.IsBalloon = True
        Me.ToolTip1.ReshowDelay = 100
        Me.ToolTip1.ToolTipIcon = System.Windows.Forms.ToolTipIcon.[Error]
        Me.ToolTip1.ToolTipTitle = "Invalid Entry"
        '
        'txtDateBroken
        '
        Me.txtDateBroken.BackColor = System.Drawing.SystemColors.Window
        Me.txtDateBroken.Location = New System.Drawing.Point(90, 33)
        Me.txtDateBroken.MaxLength = 25
        Me.txtDateBroken.Name = "txtDateBroken"
        Me.txtDateBroken.Size = New System.Drawing.Size(75, 20)
        Me.txtDateBroken.TabIndex = 73
        Me.ToolTip1.SetToolTip(Me.txtDateBroken, "Invalid")
        '
        'txtEndingMileage
        '
        Me.txtEndingMileage.BackColor = System.Drawing.SystemColors.Window
        Me.txtEndingMileage.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtEndingMileage.Location = New System.Drawing.Point(115, 73)
        Me.txtEndingMileage.MaxLength = 255
        Me.txtEndingMileage.Name = "txtEndingMileage"
        Me.txtEndingMileage.Size = New System.Drawing.Size(100, 20)
        Me.txtEndingMileage.TabIndex = 13
        Me.txtEndingMileage.TabStop = False
        Me.ToolTip1.SetToolTip(Me.txtEndingMileage, "Invalid")
        '
        'Timer1
        '
        Me.Timer1.Interval = 3000
        '
        'Timer2
        '
        Me.Timer2.Interval = 10
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtWarranty)
        Me.GroupBox1.Controls.Add(Me.txtCondition)
        Me.GroupBox1.Controls.Add(Me.txtVendors)
        Me.GroupBox1.Controls.Add(Me.txtManufacturer)
        Me.GroupBox1.Controls.Add(Me.txtCategory)
        Me.GroupBox1.Controls.Add(Me.lblExpireDate)
        Me.GroupBox1.Controls.Add(Me.txtExpireDate)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.txtPrice)
        Me.GroupBox1.Controls.Add(Me.lblWarrantyRemaining)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.txtWarrantyRemaining)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.txtPartName)
        Me.GroupBox1.Controls.Add(Me.cbHasWarranty)
        Me.GroupBox1.Controls.Add(Me.txtPartNumber)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.txtValue)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.lblDatePurchased)
        Me.GroupBox1.Controls.Add(Me.txtDatePurchased)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.txtDescription)
        Me.GroupBox1.Controls.Add(Me.lblWarranty)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.Label15)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(330, 304)
        Me.GroupBox1.TabIndex = 55
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Part Information"
        '
        'txtWarranty
        '
        Me.txtWarranty.BackColor = System.Drawing.SystemColors.Control
        Me.txtWarranty.Cursor = System.Windows.Forms.Cursors.Default
        Me.txtWarranty.Enabled = False
        Me.txtWarranty.Location = New System.Drawing.Point(115, 235)
        Me.txtWarranty.Name = "txtWarranty"
        Me.txtWarranty.ReadOnly = True
        Me.txtWarranty.Size = New System.Drawing.Size(101, 20)
        Me.txtWarranty.TabIndex = 66
        '
        'txtCondition
        '
        Me.txtCondition.BackColor = System.Drawing.SystemColors.Control
        Me.txtCondition.Cursor = System.Windows.Forms.Cursors.Default
        Me.txtCondition.Location = New System.Drawing.Point(220, 194)
        Me.txtCondition.Name = "txtCondition"
        Me.txtCondition.ReadOnly = True
        Me.txtCondition.Size = New System.Drawing.Size(101, 20)
        Me.txtCondition.TabIndex = 65
        '
        'txtVendors
        '
        Me.txtVendors.BackColor = System.Drawing.SystemColors.Control
        Me.txtVendors.Cursor = System.Windows.Forms.Cursors.Default
        Me.txtVendors.Location = New System.Drawing.Point(9, 154)
        Me.txtVendors.Name = "txtVendors"
        Me.txtVendors.ReadOnly = True
        Me.txtVendors.Size = New System.Drawing.Size(206, 20)
        Me.txtVendors.TabIndex = 64
        '
        'txtManufacturer
        '
        Me.txtManufacturer.BackColor = System.Drawing.SystemColors.Control
        Me.txtManufacturer.Cursor = System.Windows.Forms.Cursors.Default
        Me.txtManufacturer.Location = New System.Drawing.Point(168, 113)
        Me.txtManufacturer.Name = "txtManufacturer"
        Me.txtManufacturer.ReadOnly = True
        Me.txtManufacturer.Size = New System.Drawing.Size(153, 20)
        Me.txtManufacturer.TabIndex = 63
        '
        'txtCategory
        '
        Me.txtCategory.BackColor = System.Drawing.SystemColors.Control
        Me.txtCategory.Cursor = System.Windows.Forms.Cursors.Default
        Me.txtCategory.Location = New System.Drawing.Point(9, 113)
        Me.txtCategory.Name = "txtCategory"
        Me.txtCategory.ReadOnly = True
        Me.txtCategory.Size = New System.Drawing.Size(153, 20)
        Me.txtCategory.TabIndex = 62
        '
        'lblExpireDate
        '
        Me.lblExpireDate.AutoSize = True
        Me.lblExpireDate.Enabled = False
        Me.lblExpireDate.Location = New System.Drawing.Point(218, 261)
        Me.lblExpireDate.Margin = New System.Windows.Forms.Padding(3)
        Me.lblExpireDate.Name = "lblExpireDate"
        Me.lblExpireDate.Size = New System.Drawing.Size(62, 13)
        Me.lblExpireDate.TabIndex = 61
        Me.lblExpireDate.Text = "Expire Date"
        '
        'txtExpireDate
        '
        Me.txtExpireDate.BackColor = System.Drawing.SystemColors.Control
        Me.txtExpireDate.Cursor = System.Windows.Forms.Cursors.Default
        Me.txtExpireDate.Enabled = False
        Me.txtExpireDate.Location = New System.Drawing.Point(221, 275)
        Me.txtExpireDate.MaxLength = 25
        Me.txtExpireDate.Name = "txtExpireDate"
        Me.txtExpireDate.ReadOnly = True
        Me.txtExpireDate.Size = New System.Drawing.Size(100, 20)
        Me.txtExpireDate.TabIndex = 60
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 19)
        Me.Label1.Margin = New System.Windows.Forms.Padding(3)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(57, 13)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "Part Name"
        '
        'txtPrice
        '
        Me.txtPrice.BackColor = System.Drawing.SystemColors.Control
        Me.txtPrice.Cursor = System.Windows.Forms.Cursors.Default
        Me.txtPrice.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.txtPrice.Location = New System.Drawing.Point(9, 194)
        Me.txtPrice.MaxLength = 15
        Me.txtPrice.Name = "txtPrice"
        Me.txtPrice.ReadOnly = True
        Me.txtPrice.Size = New System.Drawing.Size(100, 20)
        Me.txtPrice.TabIndex = 6
        '
        'lblWarrantyRemaining
        '
        Me.lblWarrantyRemaining.AutoSize = True
        Me.lblWarrantyRemaining.Enabled = False
        Me.lblWarrantyRemaining.Location = New System.Drawing.Point(6, 261)
        Me.lblWarrantyRemaining.Margin = New System.Windows.Forms.Padding(3)
        Me.lblWarrantyRemaining.Name = "lblWarrantyRemaining"
        Me.lblWarrantyRemaining.Size = New System.Drawing.Size(103, 13)
        Me.lblWarrantyRemaining.TabIndex = 53
        Me.lblWarrantyRemaining.Text = "Warranty Remaining"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(6, 140)
        Me.Label12.Margin = New System.Windows.Forms.Padding(3)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(41, 13)
        Me.Label12.TabIndex = 20
        Me.Label12.Text = "Vendor"
        '
        'txtWarrantyRemaining
        '
        Me.txtWarrantyRemaining.BackColor = System.Drawing.SystemColors.Control
        Me.txtWarrantyRemaining.Cursor = System.Windows.Forms.Cursors.Default
        Me.txtWarrantyRemaining.Enabled = False
        Me.txtWarrantyRemaining.Location = New System.Drawing.Point(9, 275)
        Me.txtWarrantyRemaining.MaxLength = 255
        Me.txtWarrantyRemaining.Name = "txtWarrantyRemaining"
        Me.txtWarrantyRemaining.ReadOnly = True
        Me.txtWarrantyRemaining.Size = New System.Drawing.Size(206, 20)
        Me.txtWarrantyRemaining.TabIndex = 52
        Me.txtWarrantyRemaining.TabStop = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(218, 180)
        Me.Label7.Margin = New System.Windows.Forms.Padding(3)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(51, 13)
        Me.Label7.TabIndex = 15
        Me.Label7.Text = "Condition"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(6, 181)
        Me.Label8.Margin = New System.Windows.Forms.Padding(3)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(31, 13)
        Me.Label8.TabIndex = 16
        Me.Label8.Text = "Price"
        '
        'txtPartName
        '
        Me.txtPartName.BackColor = System.Drawing.SystemColors.Control
        Me.txtPartName.Cursor = System.Windows.Forms.Cursors.Default
        Me.txtPartName.Location = New System.Drawing.Point(9, 33)
        Me.txtPartName.MaxLength = 255
        Me.txtPartName.Name = "txtPartName"
        Me.txtPartName.ReadOnly = True
        Me.txtPartName.Size = New System.Drawing.Size(312, 20)
        Me.txtPartName.TabIndex = 0
        '
        'cbHasWarranty
        '
        Me.cbHasWarranty.AutoSize = True
        Me.cbHasWarranty.Enabled = False
        Me.cbHasWarranty.Location = New System.Drawing.Point(9, 234)
        Me.cbHasWarranty.Name = "cbHasWarranty"
        Me.cbHasWarranty.Size = New System.Drawing.Size(91, 17)
        Me.cbHasWarranty.TabIndex = 9
        Me.cbHasWarranty.Text = "Has Warranty"
        Me.cbHasWarranty.UseVisualStyleBackColor = True
        '
        'txtPartNumber
        '
        Me.txtPartNumber.BackColor = System.Drawing.SystemColors.Control
        Me.txtPartNumber.Cursor = System.Windows.Forms.Cursors.Default
        Me.txtPartNumber.Location = New System.Drawing.Point(221, 154)
        Me.txtPartNumber.MaxLength = 255
        Me.txtPartNumber.Name = "txtPartNumber"
        Me.txtPartNumber.ReadOnly = True
        Me.txtPartNumber.Size = New System.Drawing.Size(100, 20)
        Me.txtPartNumber.TabIndex = 5
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(6, 59)
        Me.Label13.Margin = New System.Windows.Forms.Padding(3)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(60, 13)
        Me.Label13.TabIndex = 21
        Me.Label13.Text = "Description"
        '
        'txtValue
        '
        Me.txtValue.BackColor = System.Drawing.SystemColors.Control
        Me.txtValue.Cursor = System.Windows.Forms.Cursors.Default
        Me.txtValue.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.txtValue.Location = New System.Drawing.Point(115, 194)
        Me.txtValue.MaxLength = 15
        Me.txtValue.Name = "txtValue"
        Me.txtValue.ReadOnly = True
        Me.txtValue.Size = New System.Drawing.Size(100, 20)
        Me.txtValue.TabIndex = 7
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 99)
        Me.Label2.Margin = New System.Windows.Forms.Padding(3)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(49, 13)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "Category"
        '
        'lblDatePurchased
        '
        Me.lblDatePurchased.AutoSize = True
        Me.lblDatePurchased.Enabled = False
        Me.lblDatePurchased.Location = New System.Drawing.Point(218, 221)
        Me.lblDatePurchased.Margin = New System.Windows.Forms.Padding(3)
        Me.lblDatePurchased.Name = "lblDatePurchased"
        Me.lblDatePurchased.Size = New System.Drawing.Size(84, 13)
        Me.lblDatePurchased.TabIndex = 50
        Me.lblDatePurchased.Text = "Date Purchased"
        '
        'txtDatePurchased
        '
        Me.txtDatePurchased.BackColor = System.Drawing.SystemColors.Control
        Me.txtDatePurchased.Cursor = System.Windows.Forms.Cursors.Default
        Me.txtDatePurchased.Enabled = False
        Me.txtDatePurchased.Location = New System.Drawing.Point(221, 235)
        Me.txtDatePurchased.MaxLength = 25
        Me.txtDatePurchased.Name = "txtDatePurchased"
        Me.txtDatePurchased.ReadOnly = True
        Me.txtDatePurchased.Size = New System.Drawing.Size(100, 20)
        Me.txtDatePurchased.TabIndex = 11
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(218, 140)
        Me.Label9.Margin = New System.Windows.Forms.Padding(3)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(66, 13)
        Me.Label9.TabIndex = 17
        Me.Label9.Text = "Part Number"
        '
        'txtDescription
        '
        Me.txtDescription.BackColor = System.Drawing.SystemColors.Control
        Me.txtDescription.Cursor = System.Windows.Forms.Cursors.Default
        Me.txtDescription.Location = New System.Drawing.Point(9, 73)
        Me.txtDescription.MaxLength = 255
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.ReadOnly = True
        Me.txtDescription.Size = New System.Drawing.Size(312, 20)
        Me.txtDescription.TabIndex = 1
        '
        'lblWarranty
        '
        Me.lblWarranty.AutoSize = True
        Me.lblWarranty.Enabled = False
        Me.lblWarranty.Location = New System.Drawing.Point(112, 221)
        Me.lblWarranty.Margin = New System.Windows.Forms.Padding(3)
        Me.lblWarranty.Name = "lblWarranty"
        Me.lblWarranty.Size = New System.Drawing.Size(50, 13)
        Me.lblWarranty.TabIndex = 14
        Me.lblWarranty.Text = "Warranty"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(165, 99)
        Me.Label10.Margin = New System.Windows.Forms.Padding(3)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(70, 13)
        Me.Label10.TabIndex = 18
        Me.Label10.Text = "Manufacturer"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(112, 180)
        Me.Label15.Margin = New System.Windows.Forms.Padding(3)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(34, 13)
        Me.Label15.TabIndex = 46
        Me.Label15.Text = "Value"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.txtDateBroken)
        Me.GroupBox2.Controls.Add(Me.txtDuration)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.lblMilesRemaining)
        Me.GroupBox2.Controls.Add(Me.Label21)
        Me.GroupBox2.Controls.Add(Me.txtStartingMileage)
        Me.GroupBox2.Controls.Add(Me.txtNotes)
        Me.GroupBox2.Controls.Add(Me.cbHasDuration)
        Me.GroupBox2.Controls.Add(Me.txtOther)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.GroupBox2.Controls.Add(Me.txtMilesRemaining)
        Me.GroupBox2.Controls.Add(Me.txtMilesOnPart)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.txtDateInstalled)
        Me.GroupBox2.Controls.Add(Me.lblDuration)
        Me.GroupBox2.Controls.Add(Me.txtEndingMileage)
        Me.GroupBox2.Controls.Add(Me.txtAge)
        Me.GroupBox2.Controls.Add(Me.Label17)
        Me.GroupBox2.Controls.Add(Me.Label16)
        Me.GroupBox2.Location = New System.Drawing.Point(348, 12)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(330, 304)
        Me.GroupBox2.TabIndex = 56
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Detailed Information"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(87, 19)
        Me.Label6.Margin = New System.Windows.Forms.Padding(3)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(67, 13)
        Me.Label6.TabIndex = 72
        Me.Label6.Text = "Date Broken"
        '
        'txtDuration
        '
        Me.txtDuration.BackColor = System.Drawing.SystemColors.Control
        Me.txtDuration.Cursor = System.Windows.Forms.Cursors.Default
        Me.txtDuration.Enabled = False
        Me.txtDuration.Location = New System.Drawing.Point(115, 113)
        Me.txtDuration.MaxLength = 7
        Me.txtDuration.Name = "txtDuration"
        Me.txtDuration.ReadOnly = True
        Me.txtDuration.Size = New System.Drawing.Size(100, 20)
        Me.txtDuration.TabIndex = 15
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(6, 19)
        Me.Label3.Margin = New System.Windows.Forms.Padding(3)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(72, 13)
        Me.Label3.TabIndex = 11
        Me.Label3.Text = "Date Installed"
        '
        'lblMilesRemaining
        '
        Me.lblMilesRemaining.AutoSize = True
        Me.lblMilesRemaining.Enabled = False
        Me.lblMilesRemaining.Location = New System.Drawing.Point(217, 99)
        Me.lblMilesRemaining.Margin = New System.Windows.Forms.Padding(3)
        Me.lblMilesRemaining.Name = "lblMilesRemaining"
        Me.lblMilesRemaining.Size = New System.Drawing.Size(84, 13)
        Me.lblMilesRemaining.TabIndex = 57
        Me.lblMilesRemaining.Text = "Miles Remaining"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(6, 221)
        Me.Label21.Margin = New System.Windows.Forms.Padding(3)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(204, 13)
        Me.Label21.TabIndex = 21
        Me.Label21.Text = "Any other information like 'Tools Required'"
        '
        'txtStartingMileage
        '
        Me.txtStartingMileage.BackColor = System.Drawing.SystemColors.Control
        Me.txtStartingMileage.Cursor = System.Windows.Forms.Cursors.Default
        Me.txtStartingMileage.Location = New System.Drawing.Point(9, 73)
        Me.txtStartingMileage.MaxLength = 7
        Me.txtStartingMileage.Name = "txtStartingMileage"
        Me.txtStartingMileage.ReadOnly = True
        Me.txtStartingMileage.Size = New System.Drawing.Size(100, 20)
        Me.txtStartingMileage.TabIndex = 13
        '
        'txtNotes
        '
        Me.txtNotes.BackColor = System.Drawing.SystemColors.Window
        Me.txtNotes.Location = New System.Drawing.Point(9, 155)
        Me.txtNotes.MaxLength = 5000
        Me.txtNotes.Multiline = True
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNotes.Size = New System.Drawing.Size(312, 60)
        Me.txtNotes.TabIndex = 16
        '
        'cbHasDuration
        '
        Me.cbHasDuration.AutoSize = True
        Me.cbHasDuration.Enabled = False
        Me.cbHasDuration.Location = New System.Drawing.Point(9, 110)
        Me.cbHasDuration.Name = "cbHasDuration"
        Me.cbHasDuration.Size = New System.Drawing.Size(88, 17)
        Me.cbHasDuration.TabIndex = 14
        Me.cbHasDuration.Text = "Has Duration"
        Me.cbHasDuration.UseVisualStyleBackColor = True
        '
        'txtOther
        '
        Me.txtOther.BackColor = System.Drawing.SystemColors.Window
        Me.txtOther.Location = New System.Drawing.Point(9, 235)
        Me.txtOther.MaxLength = 5000
        Me.txtOther.Multiline = True
        Me.txtOther.Name = "txtOther"
        Me.txtOther.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtOther.Size = New System.Drawing.Size(312, 60)
        Me.txtOther.TabIndex = 17
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(6, 59)
        Me.Label5.Margin = New System.Windows.Forms.Padding(3)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(83, 13)
        Me.Label5.TabIndex = 13
        Me.Label5.Text = "Starting Mileage"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(6, 141)
        Me.Label11.Margin = New System.Windows.Forms.Padding(3)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(35, 13)
        Me.Label11.TabIndex = 19
        Me.Label11.Text = "Notes"
        '
        'txtMilesRemaining
        '
        Me.txtMilesRemaining.BackColor = System.Drawing.SystemColors.Control
        Me.txtMilesRemaining.Cursor = System.Windows.Forms.Cursors.Default
        Me.txtMilesRemaining.Enabled = False
        Me.txtMilesRemaining.Location = New System.Drawing.Point(221, 113)
        Me.txtMilesRemaining.MaxLength = 255
        Me.txtMilesRemaining.Name = "txtMilesRemaining"
        Me.txtMilesRemaining.ReadOnly = True
        Me.txtMilesRemaining.Size = New System.Drawing.Size(100, 20)
        Me.txtMilesRemaining.TabIndex = 56
        Me.txtMilesRemaining.TabStop = False
        '
        'txtMilesOnPart
        '
        Me.txtMilesOnPart.BackColor = System.Drawing.SystemColors.Control
        Me.txtMilesOnPart.Cursor = System.Windows.Forms.Cursors.Default
        Me.txtMilesOnPart.Location = New System.Drawing.Point(221, 73)
        Me.txtMilesOnPart.MaxLength = 255
        Me.txtMilesOnPart.Name = "txtMilesOnPart"
        Me.txtMilesOnPart.ReadOnly = True
        Me.txtMilesOnPart.Size = New System.Drawing.Size(100, 20)
        Me.txtMilesOnPart.TabIndex = 14
        Me.txtMilesOnPart.TabStop = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(112, 59)
        Me.Label4.Margin = New System.Windows.Forms.Padding(3)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(80, 13)
        Me.Label4.TabIndex = 12
        Me.Label4.Text = "Ending Mileage"
        '
        'txtDateInstalled
        '
        Me.txtDateInstalled.BackColor = System.Drawing.SystemColors.Control
        Me.txtDateInstalled.Cursor = System.Windows.Forms.Cursors.Default
        Me.txtDateInstalled.Location = New System.Drawing.Point(9, 33)
        Me.txtDateInstalled.MaxLength = 25
        Me.txtDateInstalled.Name = "txtDateInstalled"
        Me.txtDateInstalled.ReadOnly = True
        Me.txtDateInstalled.Size = New System.Drawing.Size(75, 20)
        Me.txtDateInstalled.TabIndex = 12
        '
        'lblDuration
        '
        Me.lblDuration.AutoSize = True
        Me.lblDuration.Enabled = False
        Me.lblDuration.Location = New System.Drawing.Point(112, 99)
        Me.lblDuration.Margin = New System.Windows.Forms.Padding(3)
        Me.lblDuration.Name = "lblDuration"
        Me.lblDuration.Size = New System.Drawing.Size(47, 13)
        Me.lblDuration.TabIndex = 54
        Me.lblDuration.Text = "Duration"
        '
        'txtAge
        '
        Me.txtAge.BackColor = System.Drawing.SystemColors.Control
        Me.txtAge.Cursor = System.Windows.Forms.Cursors.Default
        Me.txtAge.Location = New System.Drawing.Point(171, 33)
        Me.txtAge.MaxLength = 255
        Me.txtAge.Name = "txtAge"
        Me.txtAge.ReadOnly = True
        Me.txtAge.Size = New System.Drawing.Size(150, 20)
        Me.txtAge.TabIndex = 11
        Me.txtAge.TabStop = False
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(167, 19)
        Me.Label17.Margin = New System.Windows.Forms.Padding(3)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(59, 13)
        Me.Label17.TabIndex = 37
        Me.Label17.Text = "Actual Age"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(217, 59)
        Me.Label16.Margin = New System.Windows.Forms.Padding(3)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(70, 13)
        Me.Label16.TabIndex = 30
        Me.Label16.Text = "Miles On Part"
        '
        'cmdCancel
        '
        Me.cmdCancel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdCancel.Location = New System.Drawing.Point(573, 326)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(105, 32)
        Me.cmdCancel.TabIndex = 5
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'cmdBroken
        '
        Me.cmdBroken.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdBroken.Location = New System.Drawing.Point(462, 326)
        Me.cmdBroken.Name = "cmdBroken"
        Me.cmdBroken.Size = New System.Drawing.Size(105, 32)
        Me.cmdBroken.TabIndex = 4
        Me.cmdBroken.Text = "Broken"
        Me.cmdBroken.UseVisualStyleBackColor = True
        '
        'lblModified
        '
        Me.lblModified.AutoSize = True
        Me.lblModified.Location = New System.Drawing.Point(78, 343)
        Me.lblModified.Name = "lblModified"
        Me.lblModified.Size = New System.Drawing.Size(73, 13)
        Me.lblModified.TabIndex = 81
        Me.lblModified.Text = "Date Modified"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(20, 326)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(47, 13)
        Me.Label14.TabIndex = 78
        Me.Label14.Text = "Created:"
        '
        'lblCreated
        '
        Me.lblCreated.AutoSize = True
        Me.lblCreated.Location = New System.Drawing.Point(78, 326)
        Me.lblCreated.Name = "lblCreated"
        Me.lblCreated.Size = New System.Drawing.Size(70, 13)
        Me.lblCreated.TabIndex = 80
        Me.lblCreated.Text = "Date Created"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(20, 343)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(50, 13)
        Me.Label18.TabIndex = 79
        Me.Label18.Text = "Modified:"
        '
        'frmMarkBroken
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(690, 368)
        Me.Controls.Add(Me.lblModified)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.lblCreated)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdBroken)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMarkBroken"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Broken Part"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmdBroken As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtWarranty As System.Windows.Forms.TextBox
    Friend WithEvents txtCondition As System.Windows.Forms.TextBox
    Friend WithEvents txtVendors As System.Windows.Forms.TextBox
    Friend WithEvents txtManufacturer As System.Windows.Forms.TextBox
    Friend WithEvents txtCategory As System.Windows.Forms.TextBox
    Friend WithEvents lblExpireDate As System.Windows.Forms.Label
    Friend WithEvents txtExpireDate As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtPrice As System.Windows.Forms.TextBox
    Friend WithEvents lblWarrantyRemaining As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtWarrantyRemaining As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtPartName As System.Windows.Forms.TextBox
    Friend WithEvents cbHasWarranty As System.Windows.Forms.CheckBox
    Friend WithEvents txtPartNumber As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtValue As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblDatePurchased As System.Windows.Forms.Label
    Friend WithEvents txtDatePurchased As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtDescription As System.Windows.Forms.TextBox
    Friend WithEvents lblWarranty As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtDateBroken As System.Windows.Forms.TextBox
    Friend WithEvents txtDuration As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblMilesRemaining As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents txtStartingMileage As System.Windows.Forms.TextBox
    Friend WithEvents txtNotes As System.Windows.Forms.TextBox
    Friend WithEvents cbHasDuration As System.Windows.Forms.CheckBox
    Friend WithEvents txtOther As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtMilesRemaining As System.Windows.Forms.TextBox
    Friend WithEvents txtMilesOnPart As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtDateInstalled As System.Windows.Forms.TextBox
    Friend WithEvents lblDuration As System.Windows.Forms.Label
    Friend WithEvents txtEndingMileage As System.Windows.Forms.TextBox
    Friend WithEvents txtAge As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents lblModified As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents lblCreated As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label

End Class
