<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOilChange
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmOilChange))
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.cmdChange = New System.Windows.Forms.Button
        Me.gbNewOil = New System.Windows.Forms.GroupBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtMilesOnOil = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtMilesLeft = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtActualAge = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtLifeTime = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtStartingMileage = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtDateChanged = New System.Windows.Forms.TextBox
        Me.gbCurrentOil = New System.Windows.Forms.GroupBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.txtOldActualAge = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.txtOldMilesLeft = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtOldMilesOnOil = New System.Windows.Forms.TextBox
        Me.txtVehicleMileage = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtOldStartingMileage = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.txtOldLifeTime = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.txtOldEndingMileage = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.txtOldDateInstalled = New System.Windows.Forms.TextBox
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.TimerGotFocus = New System.Windows.Forms.Timer(Me.components)
        Me.gbNewOil.SuspendLayout()
        Me.gbCurrentOil.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdCancel
        '
        Me.cmdCancel.Location = New System.Drawing.Point(358, 191)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(90, 25)
        Me.cmdCancel.TabIndex = 4
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'cmdChange
        '
        Me.cmdChange.Location = New System.Drawing.Point(262, 191)
        Me.cmdChange.Name = "cmdChange"
        Me.cmdChange.Size = New System.Drawing.Size(90, 25)
        Me.cmdChange.TabIndex = 3
        Me.cmdChange.Text = "Change"
        Me.cmdChange.UseVisualStyleBackColor = True
        '
        'gbNewOil
        '
        Me.gbNewOil.Controls.Add(Me.Label1)
        Me.gbNewOil.Controls.Add(Me.txtMilesOnOil)
        Me.gbNewOil.Controls.Add(Me.Label7)
        Me.gbNewOil.Controls.Add(Me.txtMilesLeft)
        Me.gbNewOil.Controls.Add(Me.Label5)
        Me.gbNewOil.Controls.Add(Me.txtActualAge)
        Me.gbNewOil.Controls.Add(Me.Label6)
        Me.gbNewOil.Controls.Add(Me.txtLifeTime)
        Me.gbNewOil.Controls.Add(Me.Label3)
        Me.gbNewOil.Controls.Add(Me.txtStartingMileage)
        Me.gbNewOil.Controls.Add(Me.Label4)
        Me.gbNewOil.Controls.Add(Me.txtDateChanged)
        Me.gbNewOil.Location = New System.Drawing.Point(243, 12)
        Me.gbNewOil.Name = "gbNewOil"
        Me.gbNewOil.Size = New System.Drawing.Size(224, 168)
        Me.gbNewOil.TabIndex = 15
        Me.gbNewOil.TabStop = False
        Me.gbNewOil.Text = "New Oil"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(112, 72)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(63, 13)
        Me.Label1.TabIndex = 18
        Me.Label1.Text = "Miles On Oil"
        '
        'txtMilesOnOil
        '
        Me.txtMilesOnOil.BackColor = System.Drawing.SystemColors.Control
        Me.txtMilesOnOil.Location = New System.Drawing.Point(115, 88)
        Me.txtMilesOnOil.Name = "txtMilesOnOil"
        Me.txtMilesOnOil.ReadOnly = True
        Me.txtMilesOnOil.Size = New System.Drawing.Size(100, 20)
        Me.txtMilesOnOil.TabIndex = 17
        Me.txtMilesOnOil.TabStop = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(112, 120)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(84, 13)
        Me.Label7.TabIndex = 16
        Me.Label7.Text = "Miles Remaining"
        '
        'txtMilesLeft
        '
        Me.txtMilesLeft.BackColor = System.Drawing.SystemColors.Control
        Me.txtMilesLeft.Location = New System.Drawing.Point(115, 136)
        Me.txtMilesLeft.Name = "txtMilesLeft"
        Me.txtMilesLeft.ReadOnly = True
        Me.txtMilesLeft.Size = New System.Drawing.Size(100, 20)
        Me.txtMilesLeft.TabIndex = 15
        Me.txtMilesLeft.TabStop = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(6, 120)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(92, 13)
        Me.Label5.TabIndex = 14
        Me.Label5.Text = "Estimated Lifetime"
        '
        'txtActualAge
        '
        Me.txtActualAge.BackColor = System.Drawing.SystemColors.Control
        Me.txtActualAge.Location = New System.Drawing.Point(115, 40)
        Me.txtActualAge.Name = "txtActualAge"
        Me.txtActualAge.ReadOnly = True
        Me.txtActualAge.Size = New System.Drawing.Size(100, 20)
        Me.txtActualAge.TabIndex = 13
        Me.txtActualAge.TabStop = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(6, 24)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(72, 13)
        Me.Label6.TabIndex = 12
        Me.Label6.Text = "Date Installed"
        '
        'txtLifeTime
        '
        Me.txtLifeTime.Location = New System.Drawing.Point(9, 136)
        Me.txtLifeTime.MaxLength = 7
        Me.txtLifeTime.Name = "txtLifeTime"
        Me.txtLifeTime.Size = New System.Drawing.Size(100, 20)
        Me.txtLifeTime.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.txtLifeTime, "Required")
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(6, 72)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(83, 13)
        Me.Label3.TabIndex = 10
        Me.Label3.Text = "Starting Mileage"
        '
        'txtStartingMileage
        '
        Me.txtStartingMileage.Location = New System.Drawing.Point(9, 88)
        Me.txtStartingMileage.MaxLength = 7
        Me.txtStartingMileage.Name = "txtStartingMileage"
        Me.txtStartingMileage.Size = New System.Drawing.Size(100, 20)
        Me.txtStartingMileage.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.txtStartingMileage, "Required")
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(112, 24)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(59, 13)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "Actual Age"
        '
        'txtDateChanged
        '
        Me.txtDateChanged.BackColor = System.Drawing.SystemColors.Window
        Me.txtDateChanged.Location = New System.Drawing.Point(9, 40)
        Me.txtDateChanged.MaxLength = 15
        Me.txtDateChanged.Name = "txtDateChanged"
        Me.txtDateChanged.Size = New System.Drawing.Size(100, 20)
        Me.txtDateChanged.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.txtDateChanged, "Required")
        '
        'gbCurrentOil
        '
        Me.gbCurrentOil.Controls.Add(Me.Label8)
        Me.gbCurrentOil.Controls.Add(Me.Label13)
        Me.gbCurrentOil.Controls.Add(Me.txtOldActualAge)
        Me.gbCurrentOil.Controls.Add(Me.Label14)
        Me.gbCurrentOil.Controls.Add(Me.txtOldMilesLeft)
        Me.gbCurrentOil.Controls.Add(Me.Label2)
        Me.gbCurrentOil.Controls.Add(Me.txtOldMilesOnOil)
        Me.gbCurrentOil.Controls.Add(Me.txtVehicleMileage)
        Me.gbCurrentOil.Controls.Add(Me.Label9)
        Me.gbCurrentOil.Controls.Add(Me.txtOldStartingMileage)
        Me.gbCurrentOil.Controls.Add(Me.Label10)
        Me.gbCurrentOil.Controls.Add(Me.txtOldLifeTime)
        Me.gbCurrentOil.Controls.Add(Me.Label11)
        Me.gbCurrentOil.Controls.Add(Me.txtOldEndingMileage)
        Me.gbCurrentOil.Controls.Add(Me.Label12)
        Me.gbCurrentOil.Controls.Add(Me.txtOldDateInstalled)
        Me.gbCurrentOil.Enabled = False
        Me.gbCurrentOil.Location = New System.Drawing.Point(12, 12)
        Me.gbCurrentOil.Name = "gbCurrentOil"
        Me.gbCurrentOil.Size = New System.Drawing.Size(225, 204)
        Me.gbCurrentOil.TabIndex = 18
        Me.gbCurrentOil.TabStop = False
        Me.gbCurrentOil.Text = "Current Oil"
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(20, 21)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(92, 13)
        Me.Label8.TabIndex = 23
        Me.Label8.Text = "Vehicle Mileage"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(20, 153)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(92, 13)
        Me.Label13.TabIndex = 22
        Me.Label13.Text = "Miles Remaining"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtOldActualAge
        '
        Me.txtOldActualAge.BackColor = System.Drawing.SystemColors.Control
        Me.txtOldActualAge.Cursor = System.Windows.Forms.Cursors.Default
        Me.txtOldActualAge.Location = New System.Drawing.Point(116, 172)
        Me.txtOldActualAge.Margin = New System.Windows.Forms.Padding(1)
        Me.txtOldActualAge.Name = "txtOldActualAge"
        Me.txtOldActualAge.ReadOnly = True
        Me.txtOldActualAge.Size = New System.Drawing.Size(100, 20)
        Me.txtOldActualAge.TabIndex = 21
        Me.txtOldActualAge.TabStop = False
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(20, 175)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(92, 13)
        Me.Label14.TabIndex = 20
        Me.Label14.Text = "Actual Age"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtOldMilesLeft
        '
        Me.txtOldMilesLeft.BackColor = System.Drawing.SystemColors.Control
        Me.txtOldMilesLeft.Cursor = System.Windows.Forms.Cursors.Default
        Me.txtOldMilesLeft.Location = New System.Drawing.Point(116, 150)
        Me.txtOldMilesLeft.Margin = New System.Windows.Forms.Padding(1)
        Me.txtOldMilesLeft.Name = "txtOldMilesLeft"
        Me.txtOldMilesLeft.ReadOnly = True
        Me.txtOldMilesLeft.Size = New System.Drawing.Size(100, 20)
        Me.txtOldMilesLeft.TabIndex = 19
        Me.txtOldMilesLeft.TabStop = False
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(20, 109)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(92, 13)
        Me.Label2.TabIndex = 18
        Me.Label2.Text = "Miles On Oil"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtOldMilesOnOil
        '
        Me.txtOldMilesOnOil.BackColor = System.Drawing.SystemColors.Control
        Me.txtOldMilesOnOil.Cursor = System.Windows.Forms.Cursors.Default
        Me.txtOldMilesOnOil.Location = New System.Drawing.Point(116, 106)
        Me.txtOldMilesOnOil.Margin = New System.Windows.Forms.Padding(1)
        Me.txtOldMilesOnOil.Name = "txtOldMilesOnOil"
        Me.txtOldMilesOnOil.ReadOnly = True
        Me.txtOldMilesOnOil.Size = New System.Drawing.Size(100, 20)
        Me.txtOldMilesOnOil.TabIndex = 17
        Me.txtOldMilesOnOil.TabStop = False
        '
        'txtVehicleMileage
        '
        Me.txtVehicleMileage.BackColor = System.Drawing.SystemColors.Control
        Me.txtVehicleMileage.Cursor = System.Windows.Forms.Cursors.Default
        Me.txtVehicleMileage.ForeColor = System.Drawing.Color.Navy
        Me.txtVehicleMileage.Location = New System.Drawing.Point(116, 18)
        Me.txtVehicleMileage.Margin = New System.Windows.Forms.Padding(1)
        Me.txtVehicleMileage.Name = "txtVehicleMileage"
        Me.txtVehicleMileage.ReadOnly = True
        Me.txtVehicleMileage.Size = New System.Drawing.Size(100, 20)
        Me.txtVehicleMileage.TabIndex = 15
        Me.txtVehicleMileage.TabStop = False
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(20, 131)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(92, 13)
        Me.Label9.TabIndex = 14
        Me.Label9.Text = "Estimated Lifetime"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtOldStartingMileage
        '
        Me.txtOldStartingMileage.BackColor = System.Drawing.SystemColors.Control
        Me.txtOldStartingMileage.Cursor = System.Windows.Forms.Cursors.Default
        Me.txtOldStartingMileage.Location = New System.Drawing.Point(116, 62)
        Me.txtOldStartingMileage.Margin = New System.Windows.Forms.Padding(1)
        Me.txtOldStartingMileage.Name = "txtOldStartingMileage"
        Me.txtOldStartingMileage.ReadOnly = True
        Me.txtOldStartingMileage.Size = New System.Drawing.Size(100, 20)
        Me.txtOldStartingMileage.TabIndex = 13
        Me.txtOldStartingMileage.TabStop = False
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(20, 43)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(92, 13)
        Me.Label10.TabIndex = 12
        Me.Label10.Text = "Date Installed"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtOldLifeTime
        '
        Me.txtOldLifeTime.BackColor = System.Drawing.SystemColors.Control
        Me.txtOldLifeTime.Cursor = System.Windows.Forms.Cursors.Default
        Me.txtOldLifeTime.Location = New System.Drawing.Point(116, 128)
        Me.txtOldLifeTime.Margin = New System.Windows.Forms.Padding(1)
        Me.txtOldLifeTime.Name = "txtOldLifeTime"
        Me.txtOldLifeTime.ReadOnly = True
        Me.txtOldLifeTime.Size = New System.Drawing.Size(100, 20)
        Me.txtOldLifeTime.TabIndex = 11
        Me.txtOldLifeTime.TabStop = False
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(20, 65)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(92, 13)
        Me.Label11.TabIndex = 10
        Me.Label11.Text = "Starting Mileage"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtOldEndingMileage
        '
        Me.txtOldEndingMileage.BackColor = System.Drawing.SystemColors.Control
        Me.txtOldEndingMileage.Cursor = System.Windows.Forms.Cursors.Default
        Me.txtOldEndingMileage.Location = New System.Drawing.Point(116, 84)
        Me.txtOldEndingMileage.Margin = New System.Windows.Forms.Padding(1)
        Me.txtOldEndingMileage.Name = "txtOldEndingMileage"
        Me.txtOldEndingMileage.ReadOnly = True
        Me.txtOldEndingMileage.Size = New System.Drawing.Size(100, 20)
        Me.txtOldEndingMileage.TabIndex = 9
        Me.txtOldEndingMileage.TabStop = False
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(20, 87)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(92, 13)
        Me.Label12.TabIndex = 8
        Me.Label12.Text = "Ending Mileage"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtOldDateInstalled
        '
        Me.txtOldDateInstalled.BackColor = System.Drawing.SystemColors.Control
        Me.txtOldDateInstalled.Cursor = System.Windows.Forms.Cursors.Default
        Me.txtOldDateInstalled.Location = New System.Drawing.Point(116, 40)
        Me.txtOldDateInstalled.Margin = New System.Windows.Forms.Padding(1)
        Me.txtOldDateInstalled.Name = "txtOldDateInstalled"
        Me.txtOldDateInstalled.ReadOnly = True
        Me.txtOldDateInstalled.Size = New System.Drawing.Size(100, 20)
        Me.txtOldDateInstalled.TabIndex = 7
        Me.txtOldDateInstalled.TabStop = False
        '
        'Timer1
        '
        Me.Timer1.Interval = 4000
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
        'TimerGotFocus
        '
        Me.TimerGotFocus.Interval = 10
        '
        'frmOilChange
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(480, 228)
        Me.Controls.Add(Me.gbCurrentOil)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdChange)
        Me.Controls.Add(Me.gbNewOil)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmOilChange"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Oil Change"
        Me.gbNewOil.ResumeLayout(False)
        Me.gbNewOil.PerformLayout()
        Me.gbCurrentOil.ResumeLayout(False)
        Me.gbCurrentOil.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents cmdChange As System.Windows.Forms.Button
    Friend WithEvents gbNewOil As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtMilesOnOil As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtMilesLeft As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtActualAge As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtLifeTime As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtStartingMileage As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtDateChanged As System.Windows.Forms.TextBox
    Friend WithEvents gbCurrentOil As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtOldMilesOnOil As System.Windows.Forms.TextBox
    Friend WithEvents txtVehicleMileage As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtOldStartingMileage As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtOldLifeTime As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtOldEndingMileage As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtOldDateInstalled As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtOldMilesLeft As System.Windows.Forms.TextBox
    Friend WithEvents txtOldActualAge As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents TimerGotFocus As System.Windows.Forms.Timer
End Class
