' Declares the main window's controls and components as fields of a designer-generated partial
' class, so handler methods elsewhere in the class can reach them by name. Nearly every field is
' Friend WithEvents, which lets any method with a Handles clause naming the field subscribe to its
' events. Reassigning such a field moves those subscriptions to the new object. The serial port,
' timer and context menu are components rather than visible controls. The last field, a private
' Point, holds plain state with no event wiring.
<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class MainForm
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' As a reference field it is Nothing until assigned; non-visual components such as the timer
	''' are tracked here only if they are added to it.
	''' </summary>
	Private components As System.ComponentModel.IContainer
	
	Friend WithEvents ComboSearchBank As System.Windows.Forms.ComboBox
	Friend WithEvents PanelControl As System.Windows.Forms.Panel
	Friend WithEvents ButtonBANK As System.Windows.Forms.Button
	Friend WithEvents LabelDispVfoModeMsg As System.Windows.Forms.Label
	Friend WithEvents ButtonEND As System.Windows.Forms.Button
	Friend WithEvents ButtonComSet As System.Windows.Forms.Button
	Friend WithEvents LabelDispVfoMsg4 As System.Windows.Forms.Label
	Friend WithEvents LabelDispVfoStepMsg As System.Windows.Forms.Label
	Friend WithEvents LabelStepKHz As System.Windows.Forms.Label
	Friend WithEvents LabelDispVfoMsg As System.Windows.Forms.Label
	Friend WithEvents PanelMenu As System.Windows.Forms.Panel
	Friend WithEvents PanelMater As System.Windows.Forms.Panel
	Friend WithEvents LabelVfoFreq As System.Windows.Forms.Label
	Friend WithEvents LabelVfoStepFreq As System.Windows.Forms.Label
	Friend WithEvents PanelBankMode As System.Windows.Forms.Panel
	Friend WithEvents LabelDispBankMsg0 As System.Windows.Forms.Label
	Friend WithEvents PanelVfoMode As System.Windows.Forms.Panel
	''' <summary>
	''' SerialPort raises DataReceived on a worker thread, not the UI thread, so a handler that
	''' updates these labels or panels has to marshal through Invoke or BeginInvoke first.
	''' </summary>
	Friend WithEvents SerialPort1 As System.IO.Ports.SerialPort
	Friend WithEvents PanelSqueMode As System.Windows.Forms.Panel
	Friend WithEvents ButtonBankUP As System.Windows.Forms.Button
	Friend WithEvents ButtonBankDOWN As System.Windows.Forms.Button
	Friend WithEvents LabelComACK As System.Windows.Forms.Label
	Friend WithEvents LabelComNAK As System.Windows.Forms.Label
	Friend WithEvents LabelMsgAck As System.Windows.Forms.Label
	Friend WithEvents LabelMsgNak As System.Windows.Forms.Label
	Friend WithEvents LabelDispVfoIfbwMsg As System.Windows.Forms.Label
	Friend WithEvents LabelMsgCom As System.Windows.Forms.Label
	Friend WithEvents LabelCom As System.Windows.Forms.Label
	Friend WithEvents TextCommand As System.Windows.Forms.TextBox
	Friend WithEvents LabelbaseMsg11 As System.Windows.Forms.Label
	Friend WithEvents PanelSelectMode As System.Windows.Forms.Panel
	Friend WithEvents PanelSelectAtt As System.Windows.Forms.Panel
	Friend WithEvents LabelDispDelayTime As System.Windows.Forms.Label
	Friend WithEvents LabelDispCw As System.Windows.Forms.Label
	Friend WithEvents PanelSelectCw As System.Windows.Forms.Panel
	Friend WithEvents LabelDispPriorityReceive As System.Windows.Forms.Label
	''' <summary>
	''' The eight items Cw0 through Cw7 below are entries of this menu only once added to its Items
	''' collection; declaring them here only gives them field names.
	''' </summary>
	Friend WithEvents ContextMenuStripCw As System.Windows.Forms.ContextMenuStrip
	Friend WithEvents ToolStripMenuItemCw0 As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents ToolStripMenuItemCw1 As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents ToolStripMenuItemCw2 As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents ToolStripMenuItemCw3 As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents ToolStripMenuItemCw4 As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents ToolStripMenuItemCw5 As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents ToolStripMenuItemCw6 As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents ToolStripMenuItemCw7 As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents LabelDispDelayTimeSub As System.Windows.Forms.Label
	Friend WithEvents LabelDispPriorityReceiveSub As System.Windows.Forms.Label
	Friend WithEvents LabelDispCwSub As System.Windows.Forms.Label
	Friend WithEvents PanelSelectCwSub As System.Windows.Forms.Panel
	Friend WithEvents LinkLabelVer As System.Windows.Forms.LinkLabel
	Friend WithEvents LabelProgVer As System.Windows.Forms.Label
	''' <summary>
	''' A Windows Forms Timer raises Tick on the UI thread, so its handler may touch controls
	''' directly, and it raises nothing until Enabled is true or Start is called.
	''' </summary>
	Friend WithEvents TimerBankUpDownOK As System.Windows.Forms.Timer
	Friend WithEvents ButtonBANKWrite As System.Windows.Forms.Button
	Friend WithEvents ButtonBANKRead As System.Windows.Forms.Button
	Friend WithEvents ToolStripMenuItemStep15 As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents ToolStripMenuItemStep16 As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents ToolStripMenuItemStep17 As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents LabelInLm As System.Windows.Forms.Label
	''' <summary>
	''' Point is a Structure, so this field starts at (0, 0) rather than Nothing, and code that
	''' reads it before any assignment sees the origin.
	''' </summary>
	Private FormPoint As System.Drawing.Point
End Class
