<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmNewVehicle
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmNewVehicle))
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.txtYear = New System.Windows.Forms.TextBox
        Me.txtTransmission = New System.Windows.Forms.ComboBox
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.cmdAdd = New System.Windows.Forms.Button
        Me.txtMake = New System.Windows.Forms.TextBox
        Me.txtModel = New System.Windows.Forms.TextBox
        Me.txtEngine = New System.Windows.Forms.TextBox
        Me.txtVIN = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.txtStartingMileage = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.txtCurrentMileage = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.txtPrice = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.txtDatePurchased = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.txtNotes = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.SuspendLayout()
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(221, 9)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(36, 13)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "Model"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(95, 9)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(34, 13)
        Me.Label7.TabIndex = 6
        Me.Label7.Text = "Make"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(261, 46)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(34, 13)
        Me.Label8.TabIndex = 7
        Me.Label8.Text = "V.I.N."
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(9, 46)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(40, 13)
        Me.Label9.TabIndex = 8
        Me.Label9.Text = "Engine"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(9, 9)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(29, 13)
        Me.Label10.TabIndex = 9
        Me.Label10.Text = "Year"
        '
        'txtYear
        '
        Me.txtYear.Location = New System.Drawing.Point(12, 23)
        Me.txtYear.MaxLength = 4
        Me.txtYear.Name = "txtYear"
        Me.txtYear.Size = New System.Drawing.Size(80, 20)
        Me.txtYear.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.txtYear, "Required")
        '
        'txtTransmission
        '
        Me.txtTransmission.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtTransmission.FormattingEnabled = True
        Me.txtTransmission.Items.AddRange(New Object() {"Automatic", "Manual"})
        Me.txtTransmission.Location = New System.Drawing.Point(138, 59)
        Me.txtTransmission.Name = "txtTransmission"
        Me.txtTransmission.Size = New System.Drawing.Size(120, 21)
        Me.txtTransmission.TabIndex = 4
        '
        'cmdCancel
        '
        Me.cmdCancel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdCancel.Location = New System.Drawing.Point(307, 138)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(92, 32)
        Me.cmdCancel.TabIndex = 12
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'cmdAdd
        '
        Me.cmdAdd.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdAdd.Location = New System.Drawing.Point(209, 138)
        Me.cmdAdd.Name = "cmdAdd"
        Me.cmdAdd.Size = New System.Drawing.Size(92, 32)
        Me.cmdAdd.TabIndex = 11
        Me.cmdAdd.Text = "Create"
        Me.cmdAdd.UseVisualStyleBackColor = True
        '
        'txtMake
        '
        Me.txtMake.Location = New System.Drawing.Point(98, 23)
        Me.txtMake.MaxLength = 255
        Me.txtMake.Name = "txtMake"
        Me.txtMake.Size = New System.Drawing.Size(120, 20)
        Me.txtMake.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.txtMake, "Required")
        '
        'txtModel
        '
        Me.txtModel.Location = New System.Drawing.Point(224, 23)
        Me.txtModel.MaxLength = 255
        Me.txtModel.Name = "txtModel"
        Me.txtModel.Size = New System.Drawing.Size(175, 20)
        Me.txtModel.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.txtModel, "Required")
        '
        'txtEngine
        '
        Me.txtEngine.Location = New System.Drawing.Point(12, 60)
        Me.txtEngine.MaxLength = 255
        Me.txtEngine.Name = "txtEngine"
        Me.txtEngine.Size = New System.Drawing.Size(120, 20)
        Me.txtEngine.TabIndex = 3
        '
        'txtVIN
        '
        Me.txtVIN.Location = New System.Drawing.Point(264, 60)
        Me.txtVIN.MaxLength = 255
        Me.txtVIN.Name = "txtVIN"
        Me.txtVIN.Size = New System.Drawing.Size(135, 20)
        Me.txtVIN.TabIndex = 5
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(135, 46)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(68, 13)
        Me.Label11.TabIndex = 19
        Me.Label11.Text = "Transmission"
        '
        'txtStartingMileage
        '
        Me.txtStartingMileage.Location = New System.Drawing.Point(233, 97)
        Me.txtStartingMileage.MaxLength = 7
        Me.txtStartingMileage.Name = "txtStartingMileage"
        Me.txtStartingMileage.Size = New System.Drawing.Size(80, 20)
        Me.txtStartingMileage.TabIndex = 8
        Me.ToolTip1.SetToolTip(Me.txtStartingMileage, "Required")
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(230, 83)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(83, 13)
        Me.Label12.TabIndex = 21
        Me.Label12.Text = "Starting Mileage"
        '
        'txtCurrentMileage
        '
        Me.txtCurrentMileage.Location = New System.Drawing.Point(319, 97)
        Me.txtCurrentMileage.MaxLength = 7
        Me.txtCurrentMileage.Name = "txtCurrentMileage"
        Me.txtCurrentMileage.Size = New System.Drawing.Size(80, 20)
        Me.txtCurrentMileage.TabIndex = 9
        Me.ToolTip1.SetToolTip(Me.txtCurrentMileage, "Required")
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(316, 83)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(81, 13)
        Me.Label13.TabIndex = 23
        Me.Label13.Text = "Current Mileage"
        '
        'txtPrice
        '
        Me.txtPrice.Location = New System.Drawing.Point(138, 97)
        Me.txtPrice.MaxLength = 15
        Me.txtPrice.Name = "txtPrice"
        Me.txtPrice.Size = New System.Drawing.Size(89, 20)
        Me.txtPrice.TabIndex = 7
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(135, 83)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(31, 13)
        Me.Label14.TabIndex = 25
        Me.Label14.Text = "Price"
        '
        'txtDatePurchased
        '
        Me.txtDatePurchased.Location = New System.Drawing.Point(12, 97)
        Me.txtDatePurchased.MaxLength = 15
        Me.txtDatePurchased.Name = "txtDatePurchased"
        Me.txtDatePurchased.Size = New System.Drawing.Size(120, 20)
        Me.txtDatePurchased.TabIndex = 6
        Me.ToolTip1.SetToolTip(Me.txtDatePurchased, "Required")
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(9, 83)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(84, 13)
        Me.Label15.TabIndex = 27
        Me.Label15.Text = "Date Purchased"
        '
        'txtNotes
        '
        Me.txtNotes.Location = New System.Drawing.Point(12, 134)
        Me.txtNotes.MaxLength = 5000
        Me.txtNotes.Multiline = True
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNotes.Size = New System.Drawing.Size(191, 40)
        Me.txtNotes.TabIndex = 10
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(9, 120)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(35, 13)
        Me.Label16.TabIndex = 29
        Me.Label16.Text = "Notes"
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
        Me.ToolTip1.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Error
        Me.ToolTip1.ToolTipTitle = "Required Field"
        '
        'Timer2
        '
        Me.Timer2.Interval = 10
        '
        'frmNewVehicle
        '
        Me.AcceptButton = Me.cmdAdd
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(411, 186)
        Me.Controls.Add(Me.txtNotes)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.txtDatePurchased)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.txtPrice)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.txtCurrentMileage)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.txtStartingMileage)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.txtVIN)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.txtEngine)
        Me.Controls.Add(Me.txtModel)
        Me.Controls.Add(Me.txtMake)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdAdd)
        Me.Controls.Add(Me.txtTransmission)
        Me.Controls.Add(Me.txtYear)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmNewVehicle"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "New Vehicle"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtYear As System.Windows.Forms.TextBox
    Friend WithEvents txtTransmission As System.Windows.Forms.ComboBox
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents cmdAdd As System.Windows.Forms.Button
    Friend WithEvents txtMake As System.Windows.Forms.TextBox
    Friend WithEvents txtModel As System.Windows.Forms.TextBox
    Friend WithEvents txtEngine As System.Windows.Forms.TextBox
    Friend WithEvents txtVIN As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtStartingMileage As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtCurrentMileage As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtPrice As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtDatePurchased As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtNotes As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Timer2 As System.Windows.Forms.Timer

End Class
