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
End Class
