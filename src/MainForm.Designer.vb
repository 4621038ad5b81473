Partial Class MainForm
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainForm))
        Me.TimerComOpen = New System.Windows.Forms.Timer(Me.components)
        Me.TimerComClose = New System.Windows.Forms.Timer(Me.components)
        Me.TimerComCont = New System.Windows.Forms.Timer(Me.components)
        Me.TimerComErr = New System.Windows.Forms.Timer(Me.components)
        Me.TimerOpen = New System.Windows.Forms.Timer(Me.components)
        Me.TimerDialDraw = New System.Windows.Forms.Timer(Me.components)
        Me.TimerDial = New System.Windows.Forms.Timer(Me.components)
        Me.TimerSendRf = New System.Windows.Forms.Timer(Me.components)
        Me.TimerComLm = New System.Windows.Forms.Timer(Me.components)
        Me.TimerSignalMater = New System.Windows.Forms.Timer(Me.components)
        Me.TimerDialVolDraw = New System.Windows.Forms.Timer(Me.components)
        Me.TimerDialSqueDraw = New System.Windows.Forms.Timer(Me.components)
        Me.ButtonStop = New System.Windows.Forms.Button
        Me.ButtonBankStart = New System.Windows.Forms.Button
        Me.LabelbaseMsg11 = New System.Windows.Forms.Label
        Me.TextCommand = New System.Windows.Forms.TextBox
        Me.ContextMenuSpace = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.PanelHz7Seg = New System.Windows.Forms.Panel
        Me.PanelSelectMode = New System.Windows.Forms.Panel
        Me.LabelMode7 = New System.Windows.Forms.Label
        Me.ContextMenuStripMode = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItemMode0 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItemMode1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItemMode5 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItemMode6 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItemMode7 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItemMode2 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItemMode3 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItemMode4 = New System.Windows.Forms.ToolStripMenuItem
        Me.LabelMode0 = New System.Windows.Forms.Label
        Me.LabelMode1 = New System.Windows.Forms.Label
        Me.LabelMode5 = New System.Windows.Forms.Label
        Me.LabelMode6 = New System.Windows.Forms.Label
        Me.LabelMode2 = New System.Windows.Forms.Label
        Me.LabelMode3 = New System.Windows.Forms.Label
        Me.LabelMode4 = New System.Windows.Forms.Label
        Me.LabelSearching = New System.Windows.Forms.Label
        Me.PanelStepMain = New System.Windows.Forms.Panel
        Me.LabelVfoStepFreq = New System.Windows.Forms.Label
        Me.ContextMenuStripStep = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItemStep0 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItemStep1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItemStep2 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItemStep3 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItemStep4 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItemStep5 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItemStep6 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItemStep7 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItemStep8 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItemStep9 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItemStep10 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItemStep11 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItemStep12 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItemStep13 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItemStep14 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItemStep15 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItemStep16 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItemStep17 = New System.Windows.Forms.ToolStripMenuItem
        Me.LabelDispVfoStepMsg = New System.Windows.Forms.Label
        Me.PanelStepSub = New System.Windows.Forms.Panel
        Me.LabelVfoStepFreqSub = New System.Windows.Forms.Label
        Me.LabelDispVfoMsg2Sub = New System.Windows.Forms.Label
        Me.LabelLmLevel = New System.Windows.Forms.Label
        Me.LabelDispVfoMsg1 = New System.Windows.Forms.Label
        Me.LabelVFOAuto = New System.Windows.Forms.Label
        Me.LabelMsgCom = New System.Windows.Forms.Label
        Me.LabelVfoFreq = New System.Windows.Forms.Label
        Me.LabelMsgAck = New System.Windows.Forms.Label
        Me.PanelSelectAtt = New System.Windows.Forms.Panel
        Me.LabelAttAuto = New System.Windows.Forms.Label
        Me.ContextMenuStripAtt = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItemAtt0 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItemAtt1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItemAtt2 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItemAtt3 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItemAtt4 = New System.Windows.Forms.ToolStripMenuItem
        Me.LabelAtt30 = New System.Windows.Forms.Label
        Me.LabelAtt20 = New System.Windows.Forms.Label
        Me.LabelAtt10 = New System.Windows.Forms.Label
        Me.LabelAtt0 = New System.Windows.Forms.Label
        Me.LabelMHz = New System.Windows.Forms.Label
        Me.LabelMute = New System.Windows.Forms.Label
        Me.LabelMsgNak = New System.Windows.Forms.Label
        Me.LabelRfAmp = New System.Windows.Forms.Label
        Me.LabelStepKHz = New System.Windows.Forms.Label
        Me.TextVfoFreq = New System.Windows.Forms.TextBox
        Me.LabelDispVfoMsg4 = New System.Windows.Forms.Label
        Me.LabelDispVfoModeMsg = New System.Windows.Forms.Label
        Me.TextVfoStepFreq = New System.Windows.Forms.TextBox
        Me.PanelVfoMode = New System.Windows.Forms.Panel
        Me.LabelVFO = New System.Windows.Forms.Label
        Me.ContextMenuStripVFO = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItemA = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItemB = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItemC = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItemD = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItemE = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItemF = New System.Windows.Forms.ToolStripMenuItem
        Me.LabelDispVfoMsg = New System.Windows.Forms.Label
        Me.PanelBankMode = New System.Windows.Forms.Panel
        Me.LabelBank = New System.Windows.Forms.Label
        Me.LabelDispBankMsg0 = New System.Windows.Forms.Label
        Me.PanelVfoModeSub = New System.Windows.Forms.Panel
        Me.LabelVFOSub = New System.Windows.Forms.Label
        Me.LabelDispVfoMsgSub = New System.Windows.Forms.Label
        Me.PanelVfoControlMain = New System.Windows.Forms.Panel
        Me.LabelDispDelayTime = New System.Windows.Forms.Label
        Me.PanelSelectCw = New System.Windows.Forms.Panel
        Me.LabelCw = New System.Windows.Forms.Label
        Me.ContextMenuStripCw = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItemCw0 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItemCw1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItemCw2 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItemCw3 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItemCw4 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItemCw5 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItemCw6 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItemCw7 = New System.Windows.Forms.ToolStripMenuItem
        Me.ComboDelayTime = New System.Windows.Forms.ComboBox
        Me.LabelDispPriorityReceive = New System.Windows.Forms.Label
        Me.PanelSelectDeEmphasis = New System.Windows.Forms.Panel
        Me.LabelDeEmphasis = New System.Windows.Forms.Label
        Me.ContextMenuStripDeEmphasis = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItemDeEmphasis0 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItemDeEmphasis1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItemDeEmphasis2 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItemDeEmphasis3 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItemDeEmphasis4 = New System.Windows.Forms.ToolStripMenuItem
        Me.LabelDispVfoIfbwMsg = New System.Windows.Forms.Label
        Me.ContextMenuStripIfbw = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ContextMenuStripIfbw1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ContextMenuStripIfbw2 = New System.Windows.Forms.ToolStripMenuItem
        Me.ContextMenuStripIfbw3 = New System.Windows.Forms.ToolStripMenuItem
        Me.ContextMenuStripIfbw4 = New System.Windows.Forms.ToolStripMenuItem
        Me.ContextMenuStripIfbw5 = New System.Windows.Forms.ToolStripMenuItem
        Me.ContextMenuStripIfbw6 = New System.Windows.Forms.ToolStripMenuItem
        Me.ContextMenuStripIfbw7 = New System.Windows.Forms.ToolStripMenuItem
        Me.LabelDispCw = New System.Windows.Forms.Label
        Me.LabelDispVfoAgcMsg = New System.Windows.Forms.Label
        Me.ContextMenuStripAgc = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItemAgc0 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItemAgc1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItemAgc2 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItemAgc3 = New System.Windows.Forms.ToolStripMenuItem
        Me.PanelSelectIfbw = New System.Windows.Forms.Panel
        Me.LabelIfbw = New System.Windows.Forms.Label
        Me.LabelDispVfoHpfMsg = New System.Windows.Forms.Label
        Me.ContextMenuStripHpf = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItemHpf0 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItemHpf1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItemHpf2 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItemHpf3 = New System.Windows.Forms.ToolStripMenuItem
        Me.PanelSelectHpf = New System.Windows.Forms.Panel
        Me.LabelHpf = New System.Windows.Forms.Label
        Me.LabelDispVfoLpfMsg = New System.Windows.Forms.Label
        Me.ContextMenuStripLpf = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItemLpf0 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItemLpf1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItemLpf2 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItemLpf3 = New System.Windows.Forms.ToolStripMenuItem
        Me.LabelDispVfoDeEmphasisMsg = New System.Windows.Forms.Label
        Me.PanelSelectLpf = New System.Windows.Forms.Panel
        Me.LabelLpf = New System.Windows.Forms.Label
        Me.PanelSelectAgc = New System.Windows.Forms.Panel
        Me.LabelAgc = New System.Windows.Forms.Label
        Me.PanelVfoControlSub = New System.Windows.Forms.Panel
        Me.PanelSelectCwSub = New System.Windows.Forms.Panel
        Me.LabelCwSub = New System.Windows.Forms.Label
        Me.LabelDispDelayTimeSub = New System.Windows.Forms.Label
        Me.LabelDispPriorityReceiveSub = New System.Windows.Forms.Label
        Me.LabelDispCwSub = New System.Windows.Forms.Label
        Me.PanelSelectDeEmphasisSub = New System.Windows.Forms.Panel
        Me.LabelDeEmphasisSub = New System.Windows.Forms.Label
        Me.LabelDispVfoIfbwMsgSub = New System.Windows.Forms.Label
        Me.LabelDispVfoAgcMsgSub = New System.Windows.Forms.Label
        Me.PanelSelectIfbwSub = New System.Windows.Forms.Panel
        Me.LabelIfbwSub = New System.Windows.Forms.Label
        Me.LabelDispVfoHpfMsgSub = New System.Windows.Forms.Label
        Me.PanelSelectHpfSub = New System.Windows.Forms.Panel
        Me.LabelHpfSub = New System.Windows.Forms.Label
        Me.LabelDispVfoLpfMsgSub = New System.Windows.Forms.Label
        Me.LabelDispVfoDeEmphasisMsgSub = New System.Windows.Forms.Label
        Me.PanelSelectLpfSub = New System.Windows.Forms.Panel
        Me.LabelLpfSub = New System.Windows.Forms.Label
        Me.PanelSelectAgcSub = New System.Windows.Forms.Panel
        Me.LabelAgcSub = New System.Windows.Forms.Label
        Me.LabelComACK = New System.Windows.Forms.Label
        Me.LabelCom = New System.Windows.Forms.Label
        Me.LabelComNAK = New System.Windows.Forms.Label
        Me.PanelMenu = New System.Windows.Forms.Panel
        Me.ButtonComSet = New System.Windows.Forms.Button
        Me.ButtonEND = New System.Windows.Forms.Button
        Me.PanelMater = New System.Windows.Forms.Panel
        Me.PictureSignalMater = New System.Windows.Forms.PictureBox
        Me.PictureSignalMaterBk = New System.Windows.Forms.PictureBox
        Me.PanelControl = New System.Windows.Forms.Panel
        Me.ButtonBANKWrite = New System.Windows.Forms.Button
        Me.ButtonBANKRead = New System.Windows.Forms.Button
        Me.ButtonMemCh = New System.Windows.Forms.Button
        Me.ButtonBankDOWN = New System.Windows.Forms.Button
        Me.ButtonBankUP = New System.Windows.Forms.Button
        Me.ButtonBANK = New System.Windows.Forms.Button
        Me.ComboSearchBank = New System.Windows.Forms.ComboBox
        Me.LabelBankMsg = New System.Windows.Forms.Label
        Me.PanelVol = New System.Windows.Forms.Panel
        Me.ComboVol = New System.Windows.Forms.ComboBox
        Me.PanelSqueMode = New System.Windows.Forms.Panel
        Me.ButtonSqueModeLevel = New System.Windows.Forms.Button
        Me.ButtonSqueModeNoise = New System.Windows.Forms.Button
        Me.PictureDialSque = New System.Windows.Forms.PictureBox
        Me.PictureDialVol = New System.Windows.Forms.PictureBox
        Me.ComboSqueLevel = New System.Windows.Forms.ComboBox
        Me.LabelbaseMsg6 = New System.Windows.Forms.Label
        Me.LabelbaseMsg5 = New System.Windows.Forms.Label
        Me.PanelComMoni = New System.Windows.Forms.Panel
        Me.LabelComMoni = New System.Windows.Forms.Label
        Me.LabelDebugDisp = New System.Windows.Forms.Label
        Me.PanelKeyBack = New System.Windows.Forms.Panel
        Me.ButtonKeyMHz = New System.Windows.Forms.Button
        Me.ButtonKeykHz = New System.Windows.Forms.Button
        Me.ButtonKeyCE = New System.Windows.Forms.Button
        Me.ButtonKeyNo0 = New System.Windows.Forms.Button
        Me.ButtonKeyNoPoint = New System.Windows.Forms.Button
        Me.ButtonKeyNo9 = New System.Windows.Forms.Button
        Me.ButtonKeyNo8 = New System.Windows.Forms.Button
        Me.ButtonKeyNo7 = New System.Windows.Forms.Button
        Me.ButtonKeyNo6 = New System.Windows.Forms.Button
        Me.ButtonKeyNo5 = New System.Windows.Forms.Button
        Me.ButtonKeyNo4 = New System.Windows.Forms.Button
        Me.ButtonKeyNo3 = New System.Windows.Forms.Button
        Me.ButtonKeyNo2 = New System.Windows.Forms.Button
        Me.ButtonKeyNo1 = New System.Windows.Forms.Button
        Me.PictureDial = New System.Windows.Forms.PictureBox
        Me.PictureDialBack = New System.Windows.Forms.PictureBox
        Me.SerialPort1 = New System.IO.Ports.SerialPort(Me.components)
        Me.ButtonButtonCom = New System.Windows.Forms.Button
        Me.TimerSearching = New System.Windows.Forms.Timer(Me.components)
        Me.LabelPower = New System.Windows.Forms.Label
        Me.LabelMove = New System.Windows.Forms.Label
        Me.TimerMove = New System.Windows.Forms.Timer(Me.components)
        Me.LinkLabelVer = New System.Windows.Forms.LinkLabel
        Me.LabelProgVer = New System.Windows.Forms.Label
        Me.TimerBankUpDownOK = New System.Windows.Forms.Timer(Me.components)
        Me.LabelInLm = New System.Windows.Forms.Label
        Me.PanelHz7Seg.SuspendLayout()
        Me.PanelSelectMode.SuspendLayout()
        Me.ContextMenuStripMode.SuspendLayout()
        Me.PanelStepMain.SuspendLayout()
        Me.ContextMenuStripStep.SuspendLayout()
        Me.PanelStepSub.SuspendLayout()
        Me.PanelSelectAtt.SuspendLayout()
        Me.ContextMenuStripAtt.SuspendLayout()
        Me.PanelVfoMode.SuspendLayout()
        Me.ContextMenuStripVFO.SuspendLayout()
        Me.PanelBankMode.SuspendLayout()
        Me.PanelVfoModeSub.SuspendLayout()
        Me.PanelVfoControlMain.SuspendLayout()
        Me.PanelSelectCw.SuspendLayout()
        Me.ContextMenuStripCw.SuspendLayout()
        Me.PanelSelectDeEmphasis.SuspendLayout()
        Me.ContextMenuStripDeEmphasis.SuspendLayout()
        Me.ContextMenuStripIfbw.SuspendLayout()
        Me.ContextMenuStripAgc.SuspendLayout()
        Me.PanelSelectIfbw.SuspendLayout()
        Me.ContextMenuStripHpf.SuspendLayout()
        Me.PanelSelectHpf.SuspendLayout()
        Me.ContextMenuStripLpf.SuspendLayout()
        Me.PanelSelectLpf.SuspendLayout()
        Me.PanelSelectAgc.SuspendLayout()
        Me.PanelVfoControlSub.SuspendLayout()
        Me.PanelSelectCwSub.SuspendLayout()
        Me.PanelSelectDeEmphasisSub.SuspendLayout()
        Me.PanelSelectIfbwSub.SuspendLayout()
        Me.PanelSelectHpfSub.SuspendLayout()
        Me.PanelSelectLpfSub.SuspendLayout()
        Me.PanelSelectAgcSub.SuspendLayout()
        Me.PanelMenu.SuspendLayout()
        Me.PanelMater.SuspendLayout()
        CType(Me.PictureSignalMater, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureSignalMaterBk, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl.SuspendLayout()
        Me.PanelVol.SuspendLayout()
        Me.PanelSqueMode.SuspendLayout()
        CType(Me.PictureDialSque, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureDialVol, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelComMoni.SuspendLayout()
        Me.PanelKeyBack.SuspendLayout()
        CType(Me.PictureDial, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureDialBack, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TimerComOpen
        '
        Me.TimerComOpen.Interval = 10
        '
        'TimerComClose
        '
        Me.TimerComClose.Interval = 10
        '
        'TimerComCont
        '
        Me.TimerComCont.Interval = 3
        '
        'TimerComErr
        '
        Me.TimerComErr.Interval = 10
        '
        'TimerDialDraw
        '
        Me.TimerDialDraw.Interval = 10
        '
        'TimerDial
        '
        Me.TimerDial.Interval = 60
        '
        'TimerSendRf
        '
        Me.TimerSendRf.Interval = 30
        '
        'TimerComLm
        '
        Me.TimerComLm.Interval = 80
        '
        'TimerSignalMater
        '
        Me.TimerSignalMater.Interval = 10
        '
        'TimerDialVolDraw
        '
        Me.TimerDialVolDraw.Interval = 10
        '
        'TimerDialSqueDraw
        '
        Me.TimerDialSqueDraw.Interval = 10
        '
        'ButtonStop
        '
        Me.ButtonStop.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ButtonStop.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonStop.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonStop.ForeColor = System.Drawing.Color.White
        Me.ButtonStop.Location = New System.Drawing.Point(154, 0)
        Me.ButtonStop.Name = "ButtonStop"
        Me.ButtonStop.Size = New System.Drawing.Size(70, 27)
        Me.ButtonStop.TabIndex = 102
        Me.ButtonStop.TabStop = False
        Me.ButtonStop.Text = "STOP"
        Me.ButtonStop.UseVisualStyleBackColor = False
        Me.ButtonStop.Visible = False
        '
        'ButtonBankStart
        '
        Me.ButtonBankStart.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ButtonBankStart.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonBankStart.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonBankStart.ForeColor = System.Drawing.Color.White
        Me.ButtonBankStart.Location = New System.Drawing.Point(154, 0)
        Me.ButtonBankStart.Name = "ButtonBankStart"
        Me.ButtonBankStart.Size = New System.Drawing.Size(70, 27)
        Me.ButtonBankStart.TabIndex = 1
        Me.ButtonBankStart.TabStop = False
        Me.ButtonBankStart.Text = "START"
        Me.ButtonBankStart.UseVisualStyleBackColor = False
        '
        'LabelbaseMsg11
        '
        Me.LabelbaseMsg11.AutoSize = True
        Me.LabelbaseMsg11.BackColor = System.Drawing.Color.Gray
        Me.LabelbaseMsg11.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelbaseMsg11.ForeColor = System.Drawing.Color.White
        Me.LabelbaseMsg11.Image = CType(resources.GetObject("LabelbaseMsg11.Image"), System.Drawing.Image)
        Me.LabelbaseMsg11.Location = New System.Drawing.Point(683, 148)
        Me.LabelbaseMsg11.Name = "LabelbaseMsg11"
        Me.LabelbaseMsg11.Size = New System.Drawing.Size(118, 16)
        Me.LabelbaseMsg11.TabIndex = 108
        Me.LabelbaseMsg11.Text = "INPUT-COMMAND"
        '
        'TextCommand
        '
        Me.TextCommand.ContextMenuStrip = Me.ContextMenuSpace
        Me.TextCommand.Enabled = False
        Me.TextCommand.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextCommand.Location = New System.Drawing.Point(686, 168)
        Me.TextCommand.MaxLength = 9
        Me.TextCommand.Name = "TextCommand"
        Me.TextCommand.Size = New System.Drawing.Size(110, 26)
        Me.TextCommand.TabIndex = 106
        '
        'ContextMenuSpace
        '
        Me.ContextMenuSpace.Name = "ContextMenuSpace"
        Me.ContextMenuSpace.Size = New System.Drawing.Size(61, 4)
        '
        'PanelHz7Seg
        '
        Me.PanelHz7Seg.BackColor = System.Drawing.Color.Black
        Me.PanelHz7Seg.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelHz7Seg.Controls.Add(Me.PanelSelectMode)
        Me.PanelHz7Seg.Controls.Add(Me.LabelSearching)
        Me.PanelHz7Seg.Controls.Add(Me.PanelStepMain)
        Me.PanelHz7Seg.Controls.Add(Me.PanelStepSub)
        Me.PanelHz7Seg.Controls.Add(Me.LabelLmLevel)
        Me.PanelHz7Seg.Controls.Add(Me.LabelDispVfoMsg1)
        Me.PanelHz7Seg.Controls.Add(Me.LabelVFOAuto)
        Me.PanelHz7Seg.Controls.Add(Me.LabelMsgCom)
        Me.PanelHz7Seg.Controls.Add(Me.LabelVfoFreq)
        Me.PanelHz7Seg.Controls.Add(Me.LabelMsgAck)
        Me.PanelHz7Seg.Controls.Add(Me.PanelSelectAtt)
        Me.PanelHz7Seg.Controls.Add(Me.LabelMHz)
        Me.PanelHz7Seg.Controls.Add(Me.LabelMute)
        Me.PanelHz7Seg.Controls.Add(Me.LabelMsgNak)
        Me.PanelHz7Seg.Controls.Add(Me.LabelRfAmp)
        Me.PanelHz7Seg.Controls.Add(Me.LabelStepKHz)
        Me.PanelHz7Seg.Controls.Add(Me.TextVfoFreq)
        Me.PanelHz7Seg.Controls.Add(Me.LabelDispVfoMsg4)
        Me.PanelHz7Seg.Controls.Add(Me.LabelDispVfoModeMsg)
        Me.PanelHz7Seg.Controls.Add(Me.TextVfoStepFreq)
        Me.PanelHz7Seg.Controls.Add(Me.PanelVfoMode)
        Me.PanelHz7Seg.Controls.Add(Me.PanelBankMode)
        Me.PanelHz7Seg.Controls.Add(Me.PanelVfoModeSub)
        Me.PanelHz7Seg.Controls.Add(Me.PanelVfoControlMain)
        Me.PanelHz7Seg.Controls.Add(Me.PanelVfoControlSub)
        Me.PanelHz7Seg.Controls.Add(Me.LabelComACK)
        Me.PanelHz7Seg.Controls.Add(Me.LabelCom)
        Me.PanelHz7Seg.Controls.Add(Me.LabelComNAK)
        Me.PanelHz7Seg.Location = New System.Drawing.Point(6, 12)
        Me.PanelHz7Seg.Name = "PanelHz7Seg"
        Me.PanelHz7Seg.Size = New System.Drawing.Size(387, 252)
        Me.PanelHz7Seg.TabIndex = 0
        '
        'PanelSelectMode
        '
        Me.PanelSelectMode.Controls.Add(Me.LabelMode7)
        Me.PanelSelectMode.Controls.Add(Me.LabelMode0)
        Me.PanelSelectMode.Controls.Add(Me.LabelMode1)
        Me.PanelSelectMode.Controls.Add(Me.LabelMode5)
        Me.PanelSelectMode.Controls.Add(Me.LabelMode6)
        Me.PanelSelectMode.Controls.Add(Me.LabelMode2)
        Me.PanelSelectMode.Controls.Add(Me.LabelMode3)
        Me.PanelSelectMode.Controls.Add(Me.LabelMode4)
        Me.PanelSelectMode.Location = New System.Drawing.Point(45, 123)
        Me.PanelSelectMode.Name = "PanelSelectMode"
        Me.PanelSelectMode.Size = New System.Drawing.Size(282, 24)
        Me.PanelSelectMode.TabIndex = 115
        '
        'LabelMode7
        '
        Me.LabelMode7.AutoSize = True
        Me.LabelMode7.BackColor = System.Drawing.Color.Transparent
        Me.LabelMode7.ContextMenuStrip = Me.ContextMenuStripMode
        Me.LabelMode7.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelMode7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.LabelMode7.Location = New System.Drawing.Point(148, 4)
        Me.LabelMode7.Name = "LabelMode7"
        Me.LabelMode7.Size = New System.Drawing.Size(30, 16)
        Me.LabelMode7.TabIndex = 48
        Me.LabelMode7.Text = "CW"
        '
        'ContextMenuStripMode
        '
        Me.ContextMenuStripMode.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItemMode0, Me.ToolStripMenuItemMode1, Me.ToolStripMenuItemMode5, Me.ToolStripMenuItemMode6, Me.ToolStripMenuItemMode7, Me.ToolStripMenuItemMode2, Me.ToolStripMenuItemMode3, Me.ToolStripMenuItemMode4})
        Me.ContextMenuStripMode.Name = "ContextMenuStripVFO"
        Me.ContextMenuStripMode.Size = New System.Drawing.Size(139, 180)
        '
        'ToolStripMenuItemMode0
        '
        Me.ToolStripMenuItemMode0.Name = "ToolStripMenuItemMode0"
        Me.ToolStripMenuItemMode0.Size = New System.Drawing.Size(138, 22)
        Me.ToolStripMenuItemMode0.Tag = "0"
        Me.ToolStripMenuItemMode0.Text = "FM"
        '
        'ToolStripMenuItemMode1
        '
        Me.ToolStripMenuItemMode1.Name = "ToolStripMenuItemMode1"
        Me.ToolStripMenuItemMode1.Size = New System.Drawing.Size(138, 22)
        Me.ToolStripMenuItemMode1.Tag = "1"
        Me.ToolStripMenuItemMode1.Text = "AM"
        '
        'ToolStripMenuItemMode5
        '
        Me.ToolStripMenuItemMode5.Name = "ToolStripMenuItemMode5"
        Me.ToolStripMenuItemMode5.ShortcutKeyDisplayString = ""
        Me.ToolStripMenuItemMode5.Size = New System.Drawing.Size(138, 22)
        Me.ToolStripMenuItemMode5.Tag = "5"
        Me.ToolStripMenuItemMode5.Text = "USB"
        '
        'ToolStripMenuItemMode6
        '
        Me.ToolStripMenuItemMode6.Name = "ToolStripMenuItemMode6"
        Me.ToolStripMenuItemMode6.ShortcutKeyDisplayString = ""
        Me.ToolStripMenuItemMode6.Size = New System.Drawing.Size(138, 22)
        Me.ToolStripMenuItemMode6.Tag = "6"
        Me.ToolStripMenuItemMode6.Text = "LSB"
        '
        'ToolStripMenuItemMode7
        '
        Me.ToolStripMenuItemMode7.Name = "ToolStripMenuItemMode7"
        Me.ToolStripMenuItemMode7.ShortcutKeyDisplayString = ""
        Me.ToolStripMenuItemMode7.Size = New System.Drawing.Size(138, 22)
        Me.ToolStripMenuItemMode7.Tag = "7"
        Me.ToolStripMenuItemMode7.Text = "CW"
        '
        'ToolStripMenuItemMode2
        '
        Me.ToolStripMenuItemMode2.Name = "ToolStripMenuItemMode2"
        Me.ToolStripMenuItemMode2.Size = New System.Drawing.Size(138, 22)
        Me.ToolStripMenuItemMode2.Tag = "2"
        Me.ToolStripMenuItemMode2.Text = "SYNC AM"
        Me.ToolStripMenuItemMode2.Visible = False
        '
        'ToolStripMenuItemMode3
        '
        Me.ToolStripMenuItemMode3.Name = "ToolStripMenuItemMode3"
        Me.ToolStripMenuItemMode3.Size = New System.Drawing.Size(138, 22)
        Me.ToolStripMenuItemMode3.Tag = "3"
        Me.ToolStripMenuItemMode3.Text = "SYNC USB"
        Me.ToolStripMenuItemMode3.Visible = False
        '
        'ToolStripMenuItemMode4
        '
        Me.ToolStripMenuItemMode4.Name = "ToolStripMenuItemMode4"
        Me.ToolStripMenuItemMode4.ShortcutKeyDisplayString = ""
        Me.ToolStripMenuItemMode4.Size = New System.Drawing.Size(138, 22)
        Me.ToolStripMenuItemMode4.Tag = "4"
        Me.ToolStripMenuItemMode4.Text = "SYNC LSB"
        Me.ToolStripMenuItemMode4.Visible = False
        '
        'LabelMode0
        '
        Me.LabelMode0.AutoSize = True
        Me.LabelMode0.BackColor = System.Drawing.Color.Transparent
        Me.LabelMode0.ContextMenuStrip = Me.ContextMenuStripMode
        Me.LabelMode0.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelMode0.ForeColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.LabelMode0.Location = New System.Drawing.Point(4, 4)
        Me.LabelMode0.Name = "LabelMode0"
        Me.LabelMode0.Size = New System.Drawing.Size(27, 16)
        Me.LabelMode0.TabIndex = 41
        Me.LabelMode0.Text = "FM"
        '
        'LabelMode1
        '
        Me.LabelMode1.AutoSize = True
        Me.LabelMode1.BackColor = System.Drawing.Color.Transparent
        Me.LabelMode1.ContextMenuStrip = Me.ContextMenuStripMode
        Me.LabelMode1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelMode1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.LabelMode1.Location = New System.Drawing.Point(37, 4)
        Me.LabelMode1.Name = "LabelMode1"
        Me.LabelMode1.Size = New System.Drawing.Size(28, 16)
        Me.LabelMode1.TabIndex = 42
        Me.LabelMode1.Text = "AM"
        '
        'LabelMode5
        '
        Me.LabelMode5.AutoSize = True
        Me.LabelMode5.BackColor = System.Drawing.Color.Transparent
        Me.LabelMode5.ContextMenuStrip = Me.ContextMenuStripMode
        Me.LabelMode5.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelMode5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.LabelMode5.Location = New System.Drawing.Point(71, 4)
        Me.LabelMode5.Name = "LabelMode5"
        Me.LabelMode5.Size = New System.Drawing.Size(35, 16)
        Me.LabelMode5.TabIndex = 46
        Me.LabelMode5.Text = "USB"
        '
        'LabelMode6
        '
        Me.LabelMode6.AutoSize = True
        Me.LabelMode6.BackColor = System.Drawing.Color.Transparent
        Me.LabelMode6.ContextMenuStrip = Me.ContextMenuStripMode
        Me.LabelMode6.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelMode6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.LabelMode6.Location = New System.Drawing.Point(111, 4)
        Me.LabelMode6.Name = "LabelMode6"
        Me.LabelMode6.Size = New System.Drawing.Size(33, 16)
        Me.LabelMode6.TabIndex = 47
        Me.LabelMode6.Text = "LSB"
        '
        'LabelMode2
        '
        Me.LabelMode2.AutoSize = True
        Me.LabelMode2.BackColor = System.Drawing.Color.Transparent
        Me.LabelMode2.ContextMenuStrip = Me.ContextMenuStripMode
        Me.LabelMode2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelMode2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.LabelMode2.Location = New System.Drawing.Point(183, 4)
        Me.LabelMode2.Name = "LabelMode2"
        Me.LabelMode2.Size = New System.Drawing.Size(41, 16)
        Me.LabelMode2.TabIndex = 43
        Me.LabelMode2.Text = "S-AM"
        Me.LabelMode2.Visible = False
        '
        'LabelMode3
        '
        Me.LabelMode3.AutoSize = True
        Me.LabelMode3.BackColor = System.Drawing.Color.Transparent
        Me.LabelMode3.ContextMenuStrip = Me.ContextMenuStripMode
        Me.LabelMode3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelMode3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.LabelMode3.Location = New System.Drawing.Point(276, 4)
        Me.LabelMode3.Name = "LabelMode3"
        Me.LabelMode3.Size = New System.Drawing.Size(48, 16)
        Me.LabelMode3.TabIndex = 44
        Me.LabelMode3.Text = "S-USB"
        Me.LabelMode3.Visible = False
        '
        'LabelMode4
        '
        Me.LabelMode4.AutoSize = True
        Me.LabelMode4.BackColor = System.Drawing.Color.Transparent
        Me.LabelMode4.ContextMenuStrip = Me.ContextMenuStripMode
        Me.LabelMode4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelMode4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.LabelMode4.Location = New System.Drawing.Point(224, 4)
        Me.LabelMode4.Name = "LabelMode4"
        Me.LabelMode4.Size = New System.Drawing.Size(46, 16)
        Me.LabelMode4.TabIndex = 45
        Me.LabelMode4.Text = "S-LSB"
        Me.LabelMode4.Visible = False
        '
        'LabelSearching
        '
        Me.LabelSearching.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LabelSearching.AutoSize = True
        Me.LabelSearching.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelSearching.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.LabelSearching.Location = New System.Drawing.Point(8, 228)
        Me.LabelSearching.Name = "LabelSearching"
        Me.LabelSearching.Size = New System.Drawing.Size(73, 15)
        Me.LabelSearching.TabIndex = 133
        Me.LabelSearching.Text = "SEARCHING"
        Me.LabelSearching.Visible = False
        '
        'PanelStepMain
        '
        Me.PanelStepMain.Controls.Add(Me.LabelVfoStepFreq)
        Me.PanelStepMain.Controls.Add(Me.LabelDispVfoStepMsg)
        Me.PanelStepMain.Location = New System.Drawing.Point(8, 80)
        Me.PanelStepMain.Name = "PanelStepMain"
        Me.PanelStepMain.Size = New System.Drawing.Size(170, 37)
        Me.PanelStepMain.TabIndex = 131
        Me.PanelStepMain.Visible = False
        '
        'LabelVfoStepFreq
        '
        Me.LabelVfoStepFreq.ContextMenuStrip = Me.ContextMenuStripStep
        Me.LabelVfoStepFreq.Font = New System.Drawing.Font("ＭＳ ゴシック", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LabelVfoStepFreq.ForeColor = System.Drawing.Color.Cyan
        Me.LabelVfoStepFreq.Location = New System.Drawing.Point(44, 6)
        Me.LabelVfoStepFreq.Name = "LabelVfoStepFreq"
        Me.LabelVfoStepFreq.Size = New System.Drawing.Size(122, 28)
        Me.LabelVfoStepFreq.TabIndex = 62
        Me.LabelVfoStepFreq.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ContextMenuStripStep
        '
        Me.ContextMenuStripStep.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItemStep0, Me.ToolStripMenuItemStep1, Me.ToolStripMenuItemStep2, Me.ToolStripMenuItemStep3, Me.ToolStripMenuItemStep4, Me.ToolStripMenuItemStep5, Me.ToolStripMenuItemStep6, Me.ToolStripMenuItemStep7, Me.ToolStripMenuItemStep8, Me.ToolStripMenuItemStep9, Me.ToolStripMenuItemStep10, Me.ToolStripMenuItemStep11, Me.ToolStripMenuItemStep12, Me.ToolStripMenuItemStep13, Me.ToolStripMenuItemStep14, Me.ToolStripMenuItemStep15, Me.ToolStripMenuItemStep16, Me.ToolStripMenuItemStep17})
        Me.ContextMenuStripStep.Name = "ContextMenuStripVFO"
        Me.ContextMenuStripStep.Size = New System.Drawing.Size(116, 400)
        '
        'ToolStripMenuItemStep0
        '
        Me.ToolStripMenuItemStep0.Name = "ToolStripMenuItemStep0"
        Me.ToolStripMenuItemStep0.Size = New System.Drawing.Size(115, 22)
        Me.ToolStripMenuItemStep0.Tag = "0"
        Me.ToolStripMenuItemStep0.Text = "0.001k"
        '
        'ToolStripMenuItemStep1
        '
        Me.ToolStripMenuItemStep1.Name = "ToolStripMenuItemStep1"
        Me.ToolStripMenuItemStep1.Size = New System.Drawing.Size(115, 22)
        Me.ToolStripMenuItemStep1.Tag = "1"
        Me.ToolStripMenuItemStep1.Text = "0.01k"
        '
        'ToolStripMenuItemStep2
        '
        Me.ToolStripMenuItemStep2.Name = "ToolStripMenuItemStep2"
        Me.ToolStripMenuItemStep2.Size = New System.Drawing.Size(115, 22)
        Me.ToolStripMenuItemStep2.Tag = "2"
        Me.ToolStripMenuItemStep2.Text = "0.05k"
        '
        'ToolStripMenuItemStep3
        '
        Me.ToolStripMenuItemStep3.Name = "ToolStripMenuItemStep3"
        Me.ToolStripMenuItemStep3.Size = New System.Drawing.Size(115, 22)
        Me.ToolStripMenuItemStep3.Tag = "3"
        Me.ToolStripMenuItemStep3.Text = "0.1k"
        '
        'ToolStripMenuItemStep4
        '
        Me.ToolStripMenuItemStep4.Name = "ToolStripMenuItemStep4"
        Me.ToolStripMenuItemStep4.Size = New System.Drawing.Size(115, 22)
        Me.ToolStripMenuItemStep4.Tag = "4"
        Me.ToolStripMenuItemStep4.Text = "0.5k"
        '
        'ToolStripMenuItemStep5
        '
        Me.ToolStripMenuItemStep5.Name = "ToolStripMenuItemStep5"
        Me.ToolStripMenuItemStep5.Size = New System.Drawing.Size(115, 22)
        Me.ToolStripMenuItemStep5.Tag = "5"
        Me.ToolStripMenuItemStep5.Text = "1k"
        '
        'ToolStripMenuItemStep6
        '
        Me.ToolStripMenuItemStep6.Name = "ToolStripMenuItemStep6"
        Me.ToolStripMenuItemStep6.Size = New System.Drawing.Size(115, 22)
        Me.ToolStripMenuItemStep6.Tag = "6"
        Me.ToolStripMenuItemStep6.Text = "5k"
        '
        'ToolStripMenuItemStep7
        '
        Me.ToolStripMenuItemStep7.Name = "ToolStripMenuItemStep7"
        Me.ToolStripMenuItemStep7.Size = New System.Drawing.Size(115, 22)
        Me.ToolStripMenuItemStep7.Tag = "7"
        Me.ToolStripMenuItemStep7.Text = "6.25k"
        '
        'ToolStripMenuItemStep8
        '
        Me.ToolStripMenuItemStep8.Name = "ToolStripMenuItemStep8"
        Me.ToolStripMenuItemStep8.Size = New System.Drawing.Size(115, 22)
        Me.ToolStripMenuItemStep8.Tag = "8"
        Me.ToolStripMenuItemStep8.Text = "8.3k"
        '
        'ToolStripMenuItemStep9
        '
        Me.ToolStripMenuItemStep9.Name = "ToolStripMenuItemStep9"
        Me.ToolStripMenuItemStep9.Size = New System.Drawing.Size(115, 22)
        Me.ToolStripMenuItemStep9.Tag = "9"
        Me.ToolStripMenuItemStep9.Text = "9k"
        '
        'ToolStripMenuItemStep10
        '
        Me.ToolStripMenuItemStep10.Name = "ToolStripMenuItemStep10"
        Me.ToolStripMenuItemStep10.Size = New System.Drawing.Size(115, 22)
        Me.ToolStripMenuItemStep10.Tag = "10"
        Me.ToolStripMenuItemStep10.Text = "10k"
        '
        'ToolStripMenuItemStep11
        '
        Me.ToolStripMenuItemStep11.Name = "ToolStripMenuItemStep11"
        Me.ToolStripMenuItemStep11.Size = New System.Drawing.Size(115, 22)
        Me.ToolStripMenuItemStep11.Tag = "11"
        Me.ToolStripMenuItemStep11.Text = "12.5k"
        '
        'ToolStripMenuItemStep12
        '
        Me.ToolStripMenuItemStep12.Name = "ToolStripMenuItemStep12"
        Me.ToolStripMenuItemStep12.Size = New System.Drawing.Size(115, 22)
        Me.ToolStripMenuItemStep12.Tag = "12"
        Me.ToolStripMenuItemStep12.Text = "20k"
        '
        'ToolStripMenuItemStep13
        '
        Me.ToolStripMenuItemStep13.Name = "ToolStripMenuItemStep13"
        Me.ToolStripMenuItemStep13.Size = New System.Drawing.Size(115, 22)
        Me.ToolStripMenuItemStep13.Tag = "13"
        Me.ToolStripMenuItemStep13.Text = "25k"
        '
        'ToolStripMenuItemStep14
        '
        Me.ToolStripMenuItemStep14.Name = "ToolStripMenuItemStep14"
        Me.ToolStripMenuItemStep14.ShortcutKeyDisplayString = ""
        Me.ToolStripMenuItemStep14.Size = New System.Drawing.Size(115, 22)
        Me.ToolStripMenuItemStep14.Tag = "14"
        Me.ToolStripMenuItemStep14.Text = "30k"
        '
        'ToolStripMenuItemStep15
        '
        Me.ToolStripMenuItemStep15.Name = "ToolStripMenuItemStep15"
        Me.ToolStripMenuItemStep15.ShortcutKeyDisplayString = ""
        Me.ToolStripMenuItemStep15.Size = New System.Drawing.Size(115, 22)
        Me.ToolStripMenuItemStep15.Tag = "15"
        Me.ToolStripMenuItemStep15.Text = "50k"
        '
        'ToolStripMenuItemStep16
        '
        Me.ToolStripMenuItemStep16.Name = "ToolStripMenuItemStep16"
        Me.ToolStripMenuItemStep16.ShortcutKeyDisplayString = ""
        Me.ToolStripMenuItemStep16.Size = New System.Drawing.Size(115, 22)
        Me.ToolStripMenuItemStep16.Tag = "16"
        Me.ToolStripMenuItemStep16.Text = "100k"
        '
        'ToolStripMenuItemStep17
        '
        Me.ToolStripMenuItemStep17.Name = "ToolStripMenuItemStep17"
        Me.ToolStripMenuItemStep17.ShortcutKeyDisplayString = ""
        Me.ToolStripMenuItemStep17.Size = New System.Drawing.Size(115, 22)
        Me.ToolStripMenuItemStep17.Tag = "17"
        Me.ToolStripMenuItemStep17.Text = "500k"
        '
        'LabelDispVfoStepMsg
        '
        Me.LabelDispVfoStepMsg.AutoSize = True
        Me.LabelDispVfoStepMsg.ContextMenuStrip = Me.ContextMenuStripStep
        Me.LabelDispVfoStepMsg.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDispVfoStepMsg.ForeColor = System.Drawing.Color.White
        Me.LabelDispVfoStepMsg.Location = New System.Drawing.Point(0, 12)
        Me.LabelDispVfoStepMsg.Name = "LabelDispVfoStepMsg"
        Me.LabelDispVfoStepMsg.Size = New System.Drawing.Size(37, 15)
        Me.LabelDispVfoStepMsg.TabIndex = 36
        Me.LabelDispVfoStepMsg.Text = "STEP"
        '
        'PanelStepSub
        '
        Me.PanelStepSub.Controls.Add(Me.LabelVfoStepFreqSub)
        Me.PanelStepSub.Controls.Add(Me.LabelDispVfoMsg2Sub)
        Me.PanelStepSub.Location = New System.Drawing.Point(8, 80)
        Me.PanelStepSub.Name = "PanelStepSub"
        Me.PanelStepSub.Size = New System.Drawing.Size(170, 37)
        Me.PanelStepSub.TabIndex = 132
        '
        'LabelVfoStepFreqSub
        '
        Me.LabelVfoStepFreqSub.Font = New System.Drawing.Font("ＭＳ ゴシック", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LabelVfoStepFreqSub.ForeColor = System.Drawing.Color.Cyan
        Me.LabelVfoStepFreqSub.Location = New System.Drawing.Point(44, 6)
        Me.LabelVfoStepFreqSub.Name = "LabelVfoStepFreqSub"
        Me.LabelVfoStepFreqSub.Size = New System.Drawing.Size(122, 28)
        Me.LabelVfoStepFreqSub.TabIndex = 62
        Me.LabelVfoStepFreqSub.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelDispVfoMsg2Sub
        '
        Me.LabelDispVfoMsg2Sub.AutoSize = True
        Me.LabelDispVfoMsg2Sub.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDispVfoMsg2Sub.ForeColor = System.Drawing.Color.White
        Me.LabelDispVfoMsg2Sub.Location = New System.Drawing.Point(0, 12)
        Me.LabelDispVfoMsg2Sub.Name = "LabelDispVfoMsg2Sub"
        Me.LabelDispVfoMsg2Sub.Size = New System.Drawing.Size(37, 15)
        Me.LabelDispVfoMsg2Sub.TabIndex = 36
        Me.LabelDispVfoMsg2Sub.Text = "STEP"
        '
        'LabelLmLevel
        '
        Me.LabelLmLevel.Font = New System.Drawing.Font("ＭＳ ゴシック", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LabelLmLevel.ForeColor = System.Drawing.Color.Lime
        Me.LabelLmLevel.Location = New System.Drawing.Point(225, 89)
        Me.LabelLmLevel.Name = "LabelLmLevel"
        Me.LabelLmLevel.Size = New System.Drawing.Size(107, 29)
        Me.LabelLmLevel.TabIndex = 32
        Me.LabelLmLevel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelDispVfoMsg1
        '
        Me.LabelDispVfoMsg1.AutoSize = True
        Me.LabelDispVfoMsg1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDispVfoMsg1.ForeColor = System.Drawing.Color.White
        Me.LabelDispVfoMsg1.Location = New System.Drawing.Point(329, 96)
        Me.LabelDispVfoMsg1.Name = "LabelDispVfoMsg1"
        Me.LabelDispVfoMsg1.Size = New System.Drawing.Size(45, 19)
        Me.LabelDispVfoMsg1.TabIndex = 33
        Me.LabelDispVfoMsg1.Text = "dBm"
        '
        'LabelVFOAuto
        '
        Me.LabelVFOAuto.AutoSize = True
        Me.LabelVFOAuto.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelVFOAuto.ForeColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.LabelVFOAuto.Location = New System.Drawing.Point(50, 127)
        Me.LabelVFOAuto.Name = "LabelVFOAuto"
        Me.LabelVFOAuto.Size = New System.Drawing.Size(39, 15)
        Me.LabelVFOAuto.TabIndex = 121
        Me.LabelVFOAuto.Text = "AUTO"
        Me.LabelVFOAuto.Visible = False
        '
        'LabelMsgCom
        '
        Me.LabelMsgCom.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LabelMsgCom.AutoSize = True
        Me.LabelMsgCom.BackColor = System.Drawing.Color.Transparent
        Me.LabelMsgCom.Font = New System.Drawing.Font("Arial Narrow", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelMsgCom.ForeColor = System.Drawing.Color.White
        Me.LabelMsgCom.Location = New System.Drawing.Point(242, 228)
        Me.LabelMsgCom.Name = "LabelMsgCom"
        Me.LabelMsgCom.Size = New System.Drawing.Size(29, 15)
        Me.LabelMsgCom.TabIndex = 112
        Me.LabelMsgCom.Text = "COM"
        '
        'LabelVfoFreq
        '
        Me.LabelVfoFreq.Font = New System.Drawing.Font("ＭＳ ゴシック", 36.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelVfoFreq.ForeColor = System.Drawing.Color.Cyan
        Me.LabelVfoFreq.Location = New System.Drawing.Point(-2, 34)
        Me.LabelVfoFreq.Name = "LabelVfoFreq"
        Me.LabelVfoFreq.Size = New System.Drawing.Size(302, 50)
        Me.LabelVfoFreq.TabIndex = 61
        Me.LabelVfoFreq.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelMsgAck
        '
        Me.LabelMsgAck.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LabelMsgAck.AutoSize = True
        Me.LabelMsgAck.BackColor = System.Drawing.Color.Transparent
        Me.LabelMsgAck.Font = New System.Drawing.Font("Arial Narrow", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelMsgAck.ForeColor = System.Drawing.Color.White
        Me.LabelMsgAck.Location = New System.Drawing.Point(295, 227)
        Me.LabelMsgAck.Name = "LabelMsgAck"
        Me.LabelMsgAck.Size = New System.Drawing.Size(20, 15)
        Me.LabelMsgAck.TabIndex = 106
        Me.LabelMsgAck.Text = "OK"
        '
        'PanelSelectAtt
        '
        Me.PanelSelectAtt.Controls.Add(Me.LabelAttAuto)
        Me.PanelSelectAtt.Controls.Add(Me.LabelAtt30)
        Me.PanelSelectAtt.Controls.Add(Me.LabelAtt20)
        Me.PanelSelectAtt.Controls.Add(Me.LabelAtt10)
        Me.PanelSelectAtt.Controls.Add(Me.LabelAtt0)
        Me.PanelSelectAtt.Location = New System.Drawing.Point(44, 151)
        Me.PanelSelectAtt.Name = "PanelSelectAtt"
        Me.PanelSelectAtt.Size = New System.Drawing.Size(235, 24)
        Me.PanelSelectAtt.TabIndex = 116
        '
        'LabelAttAuto
        '
        Me.LabelAttAuto.AutoSize = True
        Me.LabelAttAuto.BackColor = System.Drawing.Color.Transparent
        Me.LabelAttAuto.ContextMenuStrip = Me.ContextMenuStripAtt
        Me.LabelAttAuto.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelAttAuto.ForeColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.LabelAttAuto.Location = New System.Drawing.Point(177, 4)
        Me.LabelAttAuto.Name = "LabelAttAuto"
        Me.LabelAttAuto.Size = New System.Drawing.Size(43, 16)
        Me.LabelAttAuto.TabIndex = 53
        Me.LabelAttAuto.Text = "AUTO"
        '
        'ContextMenuStripAtt
        '
        Me.ContextMenuStripAtt.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItemAtt0, Me.ToolStripMenuItemAtt1, Me.ToolStripMenuItemAtt2, Me.ToolStripMenuItemAtt3, Me.ToolStripMenuItemAtt4})
        Me.ContextMenuStripAtt.Name = "ContextMenuStripVFO"
        Me.ContextMenuStripAtt.Size = New System.Drawing.Size(111, 114)
        '
        'ToolStripMenuItemAtt0
        '
        Me.ToolStripMenuItemAtt0.Name = "ToolStripMenuItemAtt0"
        Me.ToolStripMenuItemAtt0.Size = New System.Drawing.Size(110, 22)
        Me.ToolStripMenuItemAtt0.Tag = "0"
        Me.ToolStripMenuItemAtt0.Text = "0dB"
        '
        'ToolStripMenuItemAtt1
        '
        Me.ToolStripMenuItemAtt1.Name = "ToolStripMenuItemAtt1"
        Me.ToolStripMenuItemAtt1.Size = New System.Drawing.Size(110, 22)
        Me.ToolStripMenuItemAtt1.Tag = "1"
        Me.ToolStripMenuItemAtt1.Text = "10dB"
        '
        'ToolStripMenuItemAtt2
        '
        Me.ToolStripMenuItemAtt2.Name = "ToolStripMenuItemAtt2"
        Me.ToolStripMenuItemAtt2.Size = New System.Drawing.Size(110, 22)
        Me.ToolStripMenuItemAtt2.Tag = "2"
        Me.ToolStripMenuItemAtt2.Text = "20dB"
        '
        'ToolStripMenuItemAtt3
        '
        Me.ToolStripMenuItemAtt3.Name = "ToolStripMenuItemAtt3"
        Me.ToolStripMenuItemAtt3.Size = New System.Drawing.Size(110, 22)
        Me.ToolStripMenuItemAtt3.Tag = "3"
        Me.ToolStripMenuItemAtt3.Text = "30dB"
        '
        'ToolStripMenuItemAtt4
        '
        Me.ToolStripMenuItemAtt4.Name = "ToolStripMenuItemAtt4"
        Me.ToolStripMenuItemAtt4.Size = New System.Drawing.Size(110, 22)
        Me.ToolStripMenuItemAtt4.Tag = "4"
        Me.ToolStripMenuItemAtt4.Text = "AUTO"
        '
        'LabelAtt30
        '
        Me.LabelAtt30.AutoSize = True
        Me.LabelAtt30.BackColor = System.Drawing.Color.Transparent
        Me.LabelAtt30.ContextMenuStrip = Me.ContextMenuStripAtt
        Me.LabelAtt30.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelAtt30.ForeColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.LabelAtt30.Location = New System.Drawing.Point(133, 4)
        Me.LabelAtt30.Name = "LabelAtt30"
        Me.LabelAtt30.Size = New System.Drawing.Size(38, 16)
        Me.LabelAtt30.TabIndex = 52
        Me.LabelAtt30.Text = "30dB"
        '
        'LabelAtt20
        '
        Me.LabelAtt20.AutoSize = True
        Me.LabelAtt20.BackColor = System.Drawing.Color.Transparent
        Me.LabelAtt20.ContextMenuStrip = Me.ContextMenuStripAtt
        Me.LabelAtt20.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelAtt20.ForeColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.LabelAtt20.Location = New System.Drawing.Point(89, 4)
        Me.LabelAtt20.Name = "LabelAtt20"
        Me.LabelAtt20.Size = New System.Drawing.Size(38, 16)
        Me.LabelAtt20.TabIndex = 51
        Me.LabelAtt20.Text = "20dB"
        '
        'LabelAtt10
        '
        Me.LabelAtt10.AutoSize = True
        Me.LabelAtt10.BackColor = System.Drawing.Color.Transparent
        Me.LabelAtt10.ContextMenuStrip = Me.ContextMenuStripAtt
        Me.LabelAtt10.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelAtt10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.LabelAtt10.Location = New System.Drawing.Point(43, 4)
        Me.LabelAtt10.Name = "LabelAtt10"
        Me.LabelAtt10.Size = New System.Drawing.Size(38, 16)
        Me.LabelAtt10.TabIndex = 50
        Me.LabelAtt10.Text = "10dB"
        '
        'LabelAtt0
        '
        Me.LabelAtt0.AutoSize = True
        Me.LabelAtt0.BackColor = System.Drawing.Color.Transparent
        Me.LabelAtt0.ContextMenuStrip = Me.ContextMenuStripAtt
        Me.LabelAtt0.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelAtt0.ForeColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.LabelAtt0.Location = New System.Drawing.Point(4, 4)
        Me.LabelAtt0.Name = "LabelAtt0"
        Me.LabelAtt0.Size = New System.Drawing.Size(31, 16)
        Me.LabelAtt0.TabIndex = 49
        Me.LabelAtt0.Text = "0dB"
        '
        'LabelMHz
        '
        Me.LabelMHz.AutoSize = True
        Me.LabelMHz.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelMHz.ForeColor = System.Drawing.Color.White
        Me.LabelMHz.Location = New System.Drawing.Point(295, 45)
        Me.LabelMHz.Name = "LabelMHz"
        Me.LabelMHz.Size = New System.Drawing.Size(63, 29)
        Me.LabelMHz.TabIndex = 34
        Me.LabelMHz.Text = "MHz"
        '
        'LabelMute
        '
        Me.LabelMute.AutoSize = True
        Me.LabelMute.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelMute.ForeColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.LabelMute.Location = New System.Drawing.Point(215, 12)
        Me.LabelMute.Name = "LabelMute"
        Me.LabelMute.Size = New System.Drawing.Size(39, 15)
        Me.LabelMute.TabIndex = 56
        Me.LabelMute.Text = "MUTE"
        '
        'LabelMsgNak
        '
        Me.LabelMsgNak.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LabelMsgNak.AutoSize = True
        Me.LabelMsgNak.BackColor = System.Drawing.Color.Transparent
        Me.LabelMsgNak.Font = New System.Drawing.Font("Arial Narrow", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelMsgNak.ForeColor = System.Drawing.Color.White
        Me.LabelMsgNak.Location = New System.Drawing.Point(334, 227)
        Me.LabelMsgNak.Name = "LabelMsgNak"
        Me.LabelMsgNak.Size = New System.Drawing.Size(21, 15)
        Me.LabelMsgNak.TabIndex = 110
        Me.LabelMsgNak.Text = "NG"
        '
        'LabelRfAmp
        '
        Me.LabelRfAmp.AutoSize = True
        Me.LabelRfAmp.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelRfAmp.ForeColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.LabelRfAmp.Location = New System.Drawing.Point(144, 12)
        Me.LabelRfAmp.Name = "LabelRfAmp"
        Me.LabelRfAmp.Size = New System.Drawing.Size(51, 15)
        Me.LabelRfAmp.TabIndex = 38
        Me.LabelRfAmp.Text = "RF-AMP"
        '
        'LabelStepKHz
        '
        Me.LabelStepKHz.AutoSize = True
        Me.LabelStepKHz.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelStepKHz.ForeColor = System.Drawing.Color.White
        Me.LabelStepKHz.Location = New System.Drawing.Point(177, 91)
        Me.LabelStepKHz.Name = "LabelStepKHz"
        Me.LabelStepKHz.Size = New System.Drawing.Size(47, 24)
        Me.LabelStepKHz.TabIndex = 40
        Me.LabelStepKHz.Text = "kHz"
        '
        'TextVfoFreq
        '
        Me.TextVfoFreq.BackColor = System.Drawing.Color.Black
        Me.TextVfoFreq.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextVfoFreq.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextVfoFreq.ForeColor = System.Drawing.Color.Cyan
        Me.TextVfoFreq.Location = New System.Drawing.Point(16, 46)
        Me.TextVfoFreq.MaxLength = 11
        Me.TextVfoFreq.Name = "TextVfoFreq"
        Me.TextVfoFreq.Size = New System.Drawing.Size(54, 13)
        Me.TextVfoFreq.TabIndex = 0
        Me.TextVfoFreq.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LabelDispVfoMsg4
        '
        Me.LabelDispVfoMsg4.AutoSize = True
        Me.LabelDispVfoMsg4.ContextMenuStrip = Me.ContextMenuStripAtt
        Me.LabelDispVfoMsg4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDispVfoMsg4.ForeColor = System.Drawing.Color.White
        Me.LabelDispVfoMsg4.Location = New System.Drawing.Point(8, 153)
        Me.LabelDispVfoMsg4.Name = "LabelDispVfoMsg4"
        Me.LabelDispVfoMsg4.Size = New System.Drawing.Size(28, 15)
        Me.LabelDispVfoMsg4.TabIndex = 37
        Me.LabelDispVfoMsg4.Text = "ATT"
        '
        'LabelDispVfoModeMsg
        '
        Me.LabelDispVfoModeMsg.AutoSize = True
        Me.LabelDispVfoModeMsg.ContextMenuStrip = Me.ContextMenuStripMode
        Me.LabelDispVfoModeMsg.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDispVfoModeMsg.ForeColor = System.Drawing.Color.White
        Me.LabelDispVfoModeMsg.Location = New System.Drawing.Point(8, 127)
        Me.LabelDispVfoModeMsg.Name = "LabelDispVfoModeMsg"
        Me.LabelDispVfoModeMsg.Size = New System.Drawing.Size(41, 15)
        Me.LabelDispVfoModeMsg.TabIndex = 35
        Me.LabelDispVfoModeMsg.Text = "MODE"
        '
        'TextVfoStepFreq
        '
        Me.TextVfoStepFreq.BackColor = System.Drawing.Color.Black
        Me.TextVfoStepFreq.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextVfoStepFreq.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextVfoStepFreq.ForeColor = System.Drawing.Color.Cyan
        Me.TextVfoStepFreq.Location = New System.Drawing.Point(53, 90)
        Me.TextVfoStepFreq.MaxLength = 9
        Me.TextVfoStepFreq.Name = "TextVfoStepFreq"
        Me.TextVfoStepFreq.Size = New System.Drawing.Size(88, 11)
        Me.TextVfoStepFreq.TabIndex = 39
        Me.TextVfoStepFreq.TabStop = False
        Me.TextVfoStepFreq.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'PanelVfoMode
        '
        Me.PanelVfoMode.Controls.Add(Me.LabelVFO)
        Me.PanelVfoMode.Controls.Add(Me.LabelDispVfoMsg)
        Me.PanelVfoMode.Location = New System.Drawing.Point(11, 12)
        Me.PanelVfoMode.Name = "PanelVfoMode"
        Me.PanelVfoMode.Size = New System.Drawing.Size(87, 26)
        Me.PanelVfoMode.TabIndex = 63
        Me.PanelVfoMode.Visible = False
        '
        'LabelVFO
        '
        Me.LabelVFO.AutoSize = True
        Me.LabelVFO.BackColor = System.Drawing.Color.Transparent
        Me.LabelVFO.ContextMenuStrip = Me.ContextMenuStripVFO
        Me.LabelVFO.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelVFO.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.LabelVFO.Location = New System.Drawing.Point(52, 0)
        Me.LabelVFO.Name = "LabelVFO"
        Me.LabelVFO.Size = New System.Drawing.Size(17, 19)
        Me.LabelVFO.TabIndex = 60
        Me.LabelVFO.Text = "  "
        '
        'ContextMenuStripVFO
        '
        Me.ContextMenuStripVFO.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItemA, Me.ToolStripMenuItemB, Me.ToolStripMenuItemC, Me.ToolStripMenuItemD, Me.ToolStripMenuItemE, Me.ToolStripMenuItemF})
        Me.ContextMenuStripVFO.Name = "ContextMenuStripVFO"
        Me.ContextMenuStripVFO.Size = New System.Drawing.Size(86, 136)
        '
        'ToolStripMenuItemA
        '
        Me.ToolStripMenuItemA.Name = "ToolStripMenuItemA"
        Me.ToolStripMenuItemA.Size = New System.Drawing.Size(85, 22)
        Me.ToolStripMenuItemA.Tag = "0"
        Me.ToolStripMenuItemA.Text = "A"
        '
        'ToolStripMenuItemB
        '
        Me.ToolStripMenuItemB.Name = "ToolStripMenuItemB"
        Me.ToolStripMenuItemB.Size = New System.Drawing.Size(85, 22)
        Me.ToolStripMenuItemB.Tag = "1"
        Me.ToolStripMenuItemB.Text = "B"
        '
        'ToolStripMenuItemC
        '
        Me.ToolStripMenuItemC.Name = "ToolStripMenuItemC"
        Me.ToolStripMenuItemC.Size = New System.Drawing.Size(85, 22)
        Me.ToolStripMenuItemC.Tag = "2"
        Me.ToolStripMenuItemC.Text = "C"
        '
        'ToolStripMenuItemD
        '
        Me.ToolStripMenuItemD.Name = "ToolStripMenuItemD"
        Me.ToolStripMenuItemD.Size = New System.Drawing.Size(85, 22)
        Me.ToolStripMenuItemD.Tag = "3"
        Me.ToolStripMenuItemD.Text = "D"
        '
        'ToolStripMenuItemE
        '
        Me.ToolStripMenuItemE.Name = "ToolStripMenuItemE"
        Me.ToolStripMenuItemE.Size = New System.Drawing.Size(85, 22)
        Me.ToolStripMenuItemE.Tag = "4"
        Me.ToolStripMenuItemE.Text = "E"
        '
        'ToolStripMenuItemF
        '
        Me.ToolStripMenuItemF.Name = "ToolStripMenuItemF"
        Me.ToolStripMenuItemF.Size = New System.Drawing.Size(85, 22)
        Me.ToolStripMenuItemF.Tag = "5"
        Me.ToolStripMenuItemF.Text = "F"
        '
        'LabelDispVfoMsg
        '
        Me.LabelDispVfoMsg.AutoSize = True
        Me.LabelDispVfoMsg.ContextMenuStrip = Me.ContextMenuStripVFO
        Me.LabelDispVfoMsg.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDispVfoMsg.ForeColor = System.Drawing.Color.White
        Me.LabelDispVfoMsg.Location = New System.Drawing.Point(0, 0)
        Me.LabelDispVfoMsg.Name = "LabelDispVfoMsg"
        Me.LabelDispVfoMsg.Size = New System.Drawing.Size(40, 15)
        Me.LabelDispVfoMsg.TabIndex = 59
        Me.LabelDispVfoMsg.Text = "ＤＩＡＬ"
        '
        'PanelBankMode
        '
        Me.PanelBankMode.Controls.Add(Me.LabelBank)
        Me.PanelBankMode.Controls.Add(Me.LabelDispBankMsg0)
        Me.PanelBankMode.Location = New System.Drawing.Point(11, 12)
        Me.PanelBankMode.Name = "PanelBankMode"
        Me.PanelBankMode.Size = New System.Drawing.Size(87, 26)
        Me.PanelBankMode.TabIndex = 64
        Me.PanelBankMode.Visible = False
        '
        'LabelBank
        '
        Me.LabelBank.BackColor = System.Drawing.Color.Transparent
        Me.LabelBank.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelBank.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.LabelBank.Location = New System.Drawing.Point(52, 0)
        Me.LabelBank.Name = "LabelBank"
        Me.LabelBank.Size = New System.Drawing.Size(27, 19)
        Me.LabelBank.TabIndex = 60
        '
        'LabelDispBankMsg0
        '
        Me.LabelDispBankMsg0.AutoSize = True
        Me.LabelDispBankMsg0.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDispBankMsg0.ForeColor = System.Drawing.Color.White
        Me.LabelDispBankMsg0.Location = New System.Drawing.Point(0, 0)
        Me.LabelDispBankMsg0.Name = "LabelDispBankMsg0"
        Me.LabelDispBankMsg0.Size = New System.Drawing.Size(47, 15)
        Me.LabelDispBankMsg0.TabIndex = 59
        Me.LabelDispBankMsg0.Text = "ＢＡＮＫ"
        '
        'PanelVfoModeSub
        '
        Me.PanelVfoModeSub.Controls.Add(Me.LabelVFOSub)
        Me.PanelVfoModeSub.Controls.Add(Me.LabelDispVfoMsgSub)
        Me.PanelVfoModeSub.Location = New System.Drawing.Point(11, 12)
        Me.PanelVfoModeSub.Name = "PanelVfoModeSub"
        Me.PanelVfoModeSub.Size = New System.Drawing.Size(87, 26)
        Me.PanelVfoModeSub.TabIndex = 64
        '
        'LabelVFOSub
        '
        Me.LabelVFOSub.AutoSize = True
        Me.LabelVFOSub.BackColor = System.Drawing.Color.Transparent
        Me.LabelVFOSub.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelVFOSub.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.LabelVFOSub.Location = New System.Drawing.Point(52, 0)
        Me.LabelVFOSub.Name = "LabelVFOSub"
        Me.LabelVFOSub.Size = New System.Drawing.Size(17, 19)
        Me.LabelVFOSub.TabIndex = 60
        Me.LabelVFOSub.Text = "  "
        '
        'LabelDispVfoMsgSub
        '
        Me.LabelDispVfoMsgSub.AutoSize = True
        Me.LabelDispVfoMsgSub.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDispVfoMsgSub.ForeColor = System.Drawing.Color.White
        Me.LabelDispVfoMsgSub.Location = New System.Drawing.Point(0, 0)
        Me.LabelDispVfoMsgSub.Name = "LabelDispVfoMsgSub"
        Me.LabelDispVfoMsgSub.Size = New System.Drawing.Size(40, 15)
        Me.LabelDispVfoMsgSub.TabIndex = 59
        Me.LabelDispVfoMsgSub.Text = "ＤＩＡＬ"
        '
        'PanelVfoControlMain
        '
        Me.PanelVfoControlMain.Controls.Add(Me.LabelDispDelayTime)
        Me.PanelVfoControlMain.Controls.Add(Me.PanelSelectCw)
        Me.PanelVfoControlMain.Controls.Add(Me.ComboDelayTime)
        Me.PanelVfoControlMain.Controls.Add(Me.LabelDispPriorityReceive)
        Me.PanelVfoControlMain.Controls.Add(Me.PanelSelectDeEmphasis)
        Me.PanelVfoControlMain.Controls.Add(Me.LabelDispVfoIfbwMsg)
        Me.PanelVfoControlMain.Controls.Add(Me.LabelDispCw)
        Me.PanelVfoControlMain.Controls.Add(Me.LabelDispVfoAgcMsg)
        Me.PanelVfoControlMain.Controls.Add(Me.PanelSelectIfbw)
        Me.PanelVfoControlMain.Controls.Add(Me.LabelDispVfoHpfMsg)
        Me.PanelVfoControlMain.Controls.Add(Me.PanelSelectHpf)
        Me.PanelVfoControlMain.Controls.Add(Me.LabelDispVfoLpfMsg)
        Me.PanelVfoControlMain.Controls.Add(Me.LabelDispVfoDeEmphasisMsg)
        Me.PanelVfoControlMain.Controls.Add(Me.PanelSelectLpf)
        Me.PanelVfoControlMain.Controls.Add(Me.PanelSelectAgc)
        Me.PanelVfoControlMain.Location = New System.Drawing.Point(8, 176)
        Me.PanelVfoControlMain.Name = "PanelVfoControlMain"
        Me.PanelVfoControlMain.Size = New System.Drawing.Size(380, 49)
        Me.PanelVfoControlMain.TabIndex = 109
        Me.PanelVfoControlMain.Visible = False
        '
        'LabelDispDelayTime
        '
        Me.LabelDispDelayTime.AutoSize = True
        Me.LabelDispDelayTime.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDispDelayTime.ForeColor = System.Drawing.Color.White
        Me.LabelDispDelayTime.Location = New System.Drawing.Point(0, 32)
        Me.LabelDispDelayTime.Name = "LabelDispDelayTime"
        Me.LabelDispDelayTime.Size = New System.Drawing.Size(37, 15)
        Me.LabelDispDelayTime.TabIndex = 131
        Me.LabelDispDelayTime.Text = "DT[s]"
        '
        'PanelSelectCw
        '
        Me.PanelSelectCw.Controls.Add(Me.LabelCw)
        Me.PanelSelectCw.Location = New System.Drawing.Point(218, 28)
        Me.PanelSelectCw.Name = "PanelSelectCw"
        Me.PanelSelectCw.Size = New System.Drawing.Size(45, 27)
        Me.PanelSelectCw.TabIndex = 135
        '
        'LabelCw
        '
        Me.LabelCw.AutoSize = True
        Me.LabelCw.ContextMenuStrip = Me.ContextMenuStripCw
        Me.LabelCw.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCw.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.LabelCw.Location = New System.Drawing.Point(4, 4)
        Me.LabelCw.Name = "LabelCw"
        Me.LabelCw.Size = New System.Drawing.Size(13, 15)
        Me.LabelCw.TabIndex = 114
        Me.LabelCw.Text = "  "
        '
        'ContextMenuStripCw
        '
        Me.ContextMenuStripCw.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItemCw0, Me.ToolStripMenuItemCw1, Me.ToolStripMenuItemCw2, Me.ToolStripMenuItemCw3, Me.ToolStripMenuItemCw4, Me.ToolStripMenuItemCw5, Me.ToolStripMenuItemCw6, Me.ToolStripMenuItemCw7})
        Me.ContextMenuStripCw.Name = "ContextMenuStripVFO"
        Me.ContextMenuStripCw.Size = New System.Drawing.Size(113, 180)
        '
        'ToolStripMenuItemCw0
        '
        Me.ToolStripMenuItemCw0.Name = "ToolStripMenuItemCw0"
        Me.ToolStripMenuItemCw0.Size = New System.Drawing.Size(112, 22)
        Me.ToolStripMenuItemCw0.Tag = "0"
        Me.ToolStripMenuItemCw0.Text = "400Hz"
        '
        'ToolStripMenuItemCw1
        '
        Me.ToolStripMenuItemCw1.Name = "ToolStripMenuItemCw1"
        Me.ToolStripMenuItemCw1.Size = New System.Drawing.Size(112, 22)
        Me.ToolStripMenuItemCw1.Tag = "1"
        Me.ToolStripMenuItemCw1.Text = "500Hz"
        '
        'ToolStripMenuItemCw2
        '
        Me.ToolStripMenuItemCw2.Name = "ToolStripMenuItemCw2"
        Me.ToolStripMenuItemCw2.Size = New System.Drawing.Size(112, 22)
        Me.ToolStripMenuItemCw2.Tag = "2"
        Me.ToolStripMenuItemCw2.Text = "600Hz"
        '
        'ToolStripMenuItemCw3
        '
        Me.ToolStripMenuItemCw3.Name = "ToolStripMenuItemCw3"
        Me.ToolStripMenuItemCw3.Size = New System.Drawing.Size(112, 22)
        Me.ToolStripMenuItemCw3.Tag = "3"
        Me.ToolStripMenuItemCw3.Text = "700Hz"
        '
        'ToolStripMenuItemCw4
        '
        Me.ToolStripMenuItemCw4.Name = "ToolStripMenuItemCw4"
        Me.ToolStripMenuItemCw4.Size = New System.Drawing.Size(112, 22)
        Me.ToolStripMenuItemCw4.Tag = "4"
        Me.ToolStripMenuItemCw4.Text = "800Hz"
        '
        'ToolStripMenuItemCw5
        '
        Me.ToolStripMenuItemCw5.Name = "ToolStripMenuItemCw5"
        Me.ToolStripMenuItemCw5.Size = New System.Drawing.Size(112, 22)
        Me.ToolStripMenuItemCw5.Tag = "5"
        Me.ToolStripMenuItemCw5.Text = "900Hz"
        '
        'ToolStripMenuItemCw6
        '
        Me.ToolStripMenuItemCw6.Name = "ToolStripMenuItemCw6"
        Me.ToolStripMenuItemCw6.Size = New System.Drawing.Size(112, 22)
        Me.ToolStripMenuItemCw6.Tag = "6"
        Me.ToolStripMenuItemCw6.Text = "1kHz"
        '
        'ToolStripMenuItemCw7
        '
        Me.ToolStripMenuItemCw7.Name = "ToolStripMenuItemCw7"
        Me.ToolStripMenuItemCw7.Size = New System.Drawing.Size(112, 22)
        Me.ToolStripMenuItemCw7.Tag = "7"
        Me.ToolStripMenuItemCw7.Text = "12kHz"
        '
        'ComboDelayTime
        '
        Me.ComboDelayTime.FormattingEnabled = True
        Me.ComboDelayTime.Location = New System.Drawing.Point(37, 27)
        Me.ComboDelayTime.Name = "ComboDelayTime"
        Me.ComboDelayTime.Size = New System.Drawing.Size(42, 22)
        Me.ComboDelayTime.TabIndex = 132
        '
        'LabelDispPriorityReceive
        '
        Me.LabelDispPriorityReceive.AutoSize = True
        Me.LabelDispPriorityReceive.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDispPriorityReceive.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelDispPriorityReceive.Location = New System.Drawing.Point(85, 32)
        Me.LabelDispPriorityReceive.Name = "LabelDispPriorityReceive"
        Me.LabelDispPriorityReceive.Size = New System.Drawing.Size(23, 15)
        Me.LabelDispPriorityReceive.TabIndex = 133
        Me.LabelDispPriorityReceive.Text = "PP"
        '
        'PanelSelectDeEmphasis
        '
        Me.PanelSelectDeEmphasis.Controls.Add(Me.LabelDeEmphasis)
        Me.PanelSelectDeEmphasis.Location = New System.Drawing.Point(248, 0)
        Me.PanelSelectDeEmphasis.Name = "PanelSelectDeEmphasis"
        Me.PanelSelectDeEmphasis.Size = New System.Drawing.Size(49, 27)
        Me.PanelSelectDeEmphasis.TabIndex = 128
        '
        'LabelDeEmphasis
        '
        Me.LabelDeEmphasis.AutoSize = True
        Me.LabelDeEmphasis.ContextMenuStrip = Me.ContextMenuStripDeEmphasis
        Me.LabelDeEmphasis.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDeEmphasis.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.LabelDeEmphasis.Location = New System.Drawing.Point(4, 4)
        Me.LabelDeEmphasis.Name = "LabelDeEmphasis"
        Me.LabelDeEmphasis.Size = New System.Drawing.Size(13, 15)
        Me.LabelDeEmphasis.TabIndex = 114
        Me.LabelDeEmphasis.Text = "  "
        '
        'ContextMenuStripDeEmphasis
        '
        Me.ContextMenuStripDeEmphasis.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItemDeEmphasis0, Me.ToolStripMenuItemDeEmphasis1, Me.ToolStripMenuItemDeEmphasis2, Me.ToolStripMenuItemDeEmphasis3, Me.ToolStripMenuItemDeEmphasis4})
        Me.ContextMenuStripDeEmphasis.Name = "ContextMenuStripVFO"
        Me.ContextMenuStripDeEmphasis.Size = New System.Drawing.Size(111, 114)
        '
        'ToolStripMenuItemDeEmphasis0
        '
        Me.ToolStripMenuItemDeEmphasis0.Name = "ToolStripMenuItemDeEmphasis0"
        Me.ToolStripMenuItemDeEmphasis0.Size = New System.Drawing.Size(110, 22)
        Me.ToolStripMenuItemDeEmphasis0.Tag = "0"
        Me.ToolStripMenuItemDeEmphasis0.Text = "THRU"
        '
        'ToolStripMenuItemDeEmphasis1
        '
        Me.ToolStripMenuItemDeEmphasis1.Name = "ToolStripMenuItemDeEmphasis1"
        Me.ToolStripMenuItemDeEmphasis1.Size = New System.Drawing.Size(110, 22)
        Me.ToolStripMenuItemDeEmphasis1.Tag = "1"
        Me.ToolStripMenuItemDeEmphasis1.Text = "25ns"
        '
        'ToolStripMenuItemDeEmphasis2
        '
        Me.ToolStripMenuItemDeEmphasis2.Name = "ToolStripMenuItemDeEmphasis2"
        Me.ToolStripMenuItemDeEmphasis2.Size = New System.Drawing.Size(110, 22)
        Me.ToolStripMenuItemDeEmphasis2.Tag = "2"
        Me.ToolStripMenuItemDeEmphasis2.Text = "50ns"
        '
        'ToolStripMenuItemDeEmphasis3
        '
        Me.ToolStripMenuItemDeEmphasis3.Name = "ToolStripMenuItemDeEmphasis3"
        Me.ToolStripMenuItemDeEmphasis3.Size = New System.Drawing.Size(110, 22)
        Me.ToolStripMenuItemDeEmphasis3.Tag = "3"
        Me.ToolStripMenuItemDeEmphasis3.Text = "75ns"
        '
        'ToolStripMenuItemDeEmphasis4
        '
        Me.ToolStripMenuItemDeEmphasis4.Name = "ToolStripMenuItemDeEmphasis4"
        Me.ToolStripMenuItemDeEmphasis4.Size = New System.Drawing.Size(110, 22)
        Me.ToolStripMenuItemDeEmphasis4.Tag = "4"
        Me.ToolStripMenuItemDeEmphasis4.Text = "750ns"
        '
        'LabelDispVfoIfbwMsg
        '
        Me.LabelDispVfoIfbwMsg.AutoSize = True
        Me.LabelDispVfoIfbwMsg.ContextMenuStrip = Me.ContextMenuStripIfbw
        Me.LabelDispVfoIfbwMsg.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDispVfoIfbwMsg.ForeColor = System.Drawing.Color.White
        Me.LabelDispVfoIfbwMsg.Location = New System.Drawing.Point(0, 4)
        Me.LabelDispVfoIfbwMsg.Name = "LabelDispVfoIfbwMsg"
        Me.LabelDispVfoIfbwMsg.Size = New System.Drawing.Size(36, 15)
        Me.LabelDispVfoIfbwMsg.TabIndex = 113
        Me.LabelDispVfoIfbwMsg.Text = "IFBW"
        '
        'ContextMenuStripIfbw
        '
        Me.ContextMenuStripIfbw.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ContextMenuStripIfbw1, Me.ContextMenuStripIfbw2, Me.ContextMenuStripIfbw3, Me.ContextMenuStripIfbw4, Me.ContextMenuStripIfbw5, Me.ContextMenuStripIfbw6, Me.ContextMenuStripIfbw7})
        Me.ContextMenuStripIfbw.Name = "ContextMenuStripVFO"
        Me.ContextMenuStripIfbw.Size = New System.Drawing.Size(105, 158)
        Me.ContextMenuStripIfbw.Tag = ""
        '
        'ContextMenuStripIfbw1
        '
        Me.ContextMenuStripIfbw1.Name = "ContextMenuStripIfbw1"
        Me.ContextMenuStripIfbw1.Size = New System.Drawing.Size(104, 22)
        Me.ContextMenuStripIfbw1.Tag = "1"
        Me.ContextMenuStripIfbw1.Text = "2.4k"
        '
        'ContextMenuStripIfbw2
        '
        Me.ContextMenuStripIfbw2.Name = "ContextMenuStripIfbw2"
        Me.ContextMenuStripIfbw2.Size = New System.Drawing.Size(104, 22)
        Me.ContextMenuStripIfbw2.Tag = "2"
        Me.ContextMenuStripIfbw2.Text = "5.5k"
        '
        'ContextMenuStripIfbw3
        '
        Me.ContextMenuStripIfbw3.Name = "ContextMenuStripIfbw3"
        Me.ContextMenuStripIfbw3.Size = New System.Drawing.Size(104, 22)
        Me.ContextMenuStripIfbw3.Tag = "3"
        Me.ContextMenuStripIfbw3.Text = "7k"
        '
        'ContextMenuStripIfbw4
        '
        Me.ContextMenuStripIfbw4.Name = "ContextMenuStripIfbw4"
        Me.ContextMenuStripIfbw4.Size = New System.Drawing.Size(104, 22)
        Me.ContextMenuStripIfbw4.Tag = "4"
        Me.ContextMenuStripIfbw4.Text = "15k"
        '
        'ContextMenuStripIfbw5
        '
        Me.ContextMenuStripIfbw5.Name = "ContextMenuStripIfbw5"
        Me.ContextMenuStripIfbw5.Size = New System.Drawing.Size(104, 22)
        Me.ContextMenuStripIfbw5.Tag = "5"
        Me.ContextMenuStripIfbw5.Text = "30k"
        '
        'ContextMenuStripIfbw6
        '
        Me.ContextMenuStripIfbw6.Name = "ContextMenuStripIfbw6"
        Me.ContextMenuStripIfbw6.Size = New System.Drawing.Size(104, 22)
        Me.ContextMenuStripIfbw6.Tag = "6"
        Me.ContextMenuStripIfbw6.Text = "110k"
        '
        'ContextMenuStripIfbw7
        '
        Me.ContextMenuStripIfbw7.Name = "ContextMenuStripIfbw7"
        Me.ContextMenuStripIfbw7.Size = New System.Drawing.Size(104, 22)
        Me.ContextMenuStripIfbw7.Tag = "7"
        Me.ContextMenuStripIfbw7.Text = "220k"
        '
        'LabelDispCw
        '
        Me.LabelDispCw.AutoSize = True
        Me.LabelDispCw.ContextMenuStrip = Me.ContextMenuStripCw
        Me.LabelDispCw.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDispCw.ForeColor = System.Drawing.Color.White
        Me.LabelDispCw.Location = New System.Drawing.Point(156, 32)
        Me.LabelDispCw.Name = "LabelDispCw"
        Me.LabelDispCw.Size = New System.Drawing.Size(65, 15)
        Me.LabelDispCw.TabIndex = 134
        Me.LabelDispCw.Text = "CW-PITCH"
        '
        'LabelDispVfoAgcMsg
        '
        Me.LabelDispVfoAgcMsg.AutoSize = True
        Me.LabelDispVfoAgcMsg.ContextMenuStrip = Me.ContextMenuStripAgc
        Me.LabelDispVfoAgcMsg.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDispVfoAgcMsg.ForeColor = System.Drawing.Color.White
        Me.LabelDispVfoAgcMsg.Location = New System.Drawing.Point(298, 4)
        Me.LabelDispVfoAgcMsg.Name = "LabelDispVfoAgcMsg"
        Me.LabelDispVfoAgcMsg.Size = New System.Drawing.Size(31, 15)
        Me.LabelDispVfoAgcMsg.TabIndex = 129
        Me.LabelDispVfoAgcMsg.Text = "AGC"
        '
        'ContextMenuStripAgc
        '
        Me.ContextMenuStripAgc.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItemAgc0, Me.ToolStripMenuItemAgc1, Me.ToolStripMenuItemAgc2, Me.ToolStripMenuItemAgc3})
        Me.ContextMenuStripAgc.Name = "ContextMenuStripVFO"
        Me.ContextMenuStripAgc.Size = New System.Drawing.Size(113, 92)
        '
        'ToolStripMenuItemAgc0
        '
        Me.ToolStripMenuItemAgc0.Name = "ToolStripMenuItemAgc0"
        Me.ToolStripMenuItemAgc0.Size = New System.Drawing.Size(112, 22)
        Me.ToolStripMenuItemAgc0.Tag = "0"
        Me.ToolStripMenuItemAgc0.Text = "FAST"
        '
        'ToolStripMenuItemAgc1
        '
        Me.ToolStripMenuItemAgc1.Name = "ToolStripMenuItemAgc1"
        Me.ToolStripMenuItemAgc1.Size = New System.Drawing.Size(112, 22)
        Me.ToolStripMenuItemAgc1.Tag = "1"
        Me.ToolStripMenuItemAgc1.Text = "MD"
        '
        'ToolStripMenuItemAgc2
        '
        Me.ToolStripMenuItemAgc2.Name = "ToolStripMenuItemAgc2"
        Me.ToolStripMenuItemAgc2.Size = New System.Drawing.Size(112, 22)
        Me.ToolStripMenuItemAgc2.Tag = "2"
        Me.ToolStripMenuItemAgc2.Text = "SLOW"
        '
        'ToolStripMenuItemAgc3
        '
        Me.ToolStripMenuItemAgc3.Name = "ToolStripMenuItemAgc3"
        Me.ToolStripMenuItemAgc3.Size = New System.Drawing.Size(112, 22)
        Me.ToolStripMenuItemAgc3.Tag = "3"
        Me.ToolStripMenuItemAgc3.Text = "OFF"
        '
        'PanelSelectIfbw
        '
        Me.PanelSelectIfbw.Controls.Add(Me.LabelIfbw)
        Me.PanelSelectIfbw.Location = New System.Drawing.Point(36, 0)
        Me.PanelSelectIfbw.Name = "PanelSelectIfbw"
        Me.PanelSelectIfbw.Size = New System.Drawing.Size(44, 27)
        Me.PanelSelectIfbw.TabIndex = 117
        '
        'LabelIfbw
        '
        Me.LabelIfbw.AutoSize = True
        Me.LabelIfbw.ContextMenuStrip = Me.ContextMenuStripIfbw
        Me.LabelIfbw.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelIfbw.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.LabelIfbw.Location = New System.Drawing.Point(4, 4)
        Me.LabelIfbw.Name = "LabelIfbw"
        Me.LabelIfbw.Size = New System.Drawing.Size(13, 15)
        Me.LabelIfbw.TabIndex = 114
        Me.LabelIfbw.Text = "  "
        '
        'LabelDispVfoHpfMsg
        '
        Me.LabelDispVfoHpfMsg.AutoSize = True
        Me.LabelDispVfoHpfMsg.ContextMenuStrip = Me.ContextMenuStripHpf
        Me.LabelDispVfoHpfMsg.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDispVfoHpfMsg.ForeColor = System.Drawing.Color.White
        Me.LabelDispVfoHpfMsg.Location = New System.Drawing.Point(84, 4)
        Me.LabelDispVfoHpfMsg.Name = "LabelDispVfoHpfMsg"
        Me.LabelDispVfoHpfMsg.Size = New System.Drawing.Size(29, 15)
        Me.LabelDispVfoHpfMsg.TabIndex = 123
        Me.LabelDispVfoHpfMsg.Text = "HPF"
        '
        'ContextMenuStripHpf
        '
        Me.ContextMenuStripHpf.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItemHpf0, Me.ToolStripMenuItemHpf1, Me.ToolStripMenuItemHpf2, Me.ToolStripMenuItemHpf3})
        Me.ContextMenuStripHpf.Name = "ContextMenuStripVFO"
        Me.ContextMenuStripHpf.Size = New System.Drawing.Size(109, 92)
        '
        'ToolStripMenuItemHpf0
        '
        Me.ToolStripMenuItemHpf0.Name = "ToolStripMenuItemHpf0"
        Me.ToolStripMenuItemHpf0.Size = New System.Drawing.Size(108, 22)
        Me.ToolStripMenuItemHpf0.Tag = "0"
        Me.ToolStripMenuItemHpf0.Text = "0.05k"
        '
        'ToolStripMenuItemHpf1
        '
        Me.ToolStripMenuItemHpf1.Name = "ToolStripMenuItemHpf1"
        Me.ToolStripMenuItemHpf1.Size = New System.Drawing.Size(108, 22)
        Me.ToolStripMenuItemHpf1.Tag = "1"
        Me.ToolStripMenuItemHpf1.Text = "0.2k"
        '
        'ToolStripMenuItemHpf2
        '
        Me.ToolStripMenuItemHpf2.Name = "ToolStripMenuItemHpf2"
        Me.ToolStripMenuItemHpf2.Size = New System.Drawing.Size(108, 22)
        Me.ToolStripMenuItemHpf2.Tag = "2"
        Me.ToolStripMenuItemHpf2.Text = "0.3k"
        '
        'ToolStripMenuItemHpf3
        '
        Me.ToolStripMenuItemHpf3.Name = "ToolStripMenuItemHpf3"
        Me.ToolStripMenuItemHpf3.Size = New System.Drawing.Size(108, 22)
        Me.ToolStripMenuItemHpf3.Tag = "3"
        Me.ToolStripMenuItemHpf3.Text = "0.4k"
        '
        'PanelSelectHpf
        '
        Me.PanelSelectHpf.Controls.Add(Me.LabelHpf)
        Me.PanelSelectHpf.Location = New System.Drawing.Point(109, 0)
        Me.PanelSelectHpf.Name = "PanelSelectHpf"
        Me.PanelSelectHpf.Size = New System.Drawing.Size(43, 27)
        Me.PanelSelectHpf.TabIndex = 124
        '
        'LabelHpf
        '
        Me.LabelHpf.AutoSize = True
        Me.LabelHpf.ContextMenuStrip = Me.ContextMenuStripHpf
        Me.LabelHpf.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelHpf.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.LabelHpf.Location = New System.Drawing.Point(4, 4)
        Me.LabelHpf.Name = "LabelHpf"
        Me.LabelHpf.Size = New System.Drawing.Size(13, 15)
        Me.LabelHpf.TabIndex = 114
        Me.LabelHpf.Text = "  "
        '
        'LabelDispVfoLpfMsg
        '
        Me.LabelDispVfoLpfMsg.AutoSize = True
        Me.LabelDispVfoLpfMsg.ContextMenuStrip = Me.ContextMenuStripLpf
        Me.LabelDispVfoLpfMsg.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDispVfoLpfMsg.ForeColor = System.Drawing.Color.White
        Me.LabelDispVfoLpfMsg.Location = New System.Drawing.Point(156, 4)
        Me.LabelDispVfoLpfMsg.Name = "LabelDispVfoLpfMsg"
        Me.LabelDispVfoLpfMsg.Size = New System.Drawing.Size(28, 15)
        Me.LabelDispVfoLpfMsg.TabIndex = 125
        Me.LabelDispVfoLpfMsg.Text = "LPF"
        '
        'ContextMenuStripLpf
        '
        Me.ContextMenuStripLpf.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItemLpf0, Me.ToolStripMenuItemLpf1, Me.ToolStripMenuItemLpf2, Me.ToolStripMenuItemLpf3})
        Me.ContextMenuStripLpf.Name = "ContextMenuStripVFO"
        Me.ContextMenuStripLpf.Size = New System.Drawing.Size(98, 92)
        '
        'ToolStripMenuItemLpf0
        '
        Me.ToolStripMenuItemLpf0.Name = "ToolStripMenuItemLpf0"
        Me.ToolStripMenuItemLpf0.Size = New System.Drawing.Size(97, 22)
        Me.ToolStripMenuItemLpf0.Tag = "0"
        Me.ToolStripMenuItemLpf0.Text = "3k"
        '
        'ToolStripMenuItemLpf1
        '
        Me.ToolStripMenuItemLpf1.Name = "ToolStripMenuItemLpf1"
        Me.ToolStripMenuItemLpf1.Size = New System.Drawing.Size(97, 22)
        Me.ToolStripMenuItemLpf1.Tag = "1"
        Me.ToolStripMenuItemLpf1.Text = "4k"
        '
        'ToolStripMenuItemLpf2
        '
        Me.ToolStripMenuItemLpf2.Name = "ToolStripMenuItemLpf2"
        Me.ToolStripMenuItemLpf2.Size = New System.Drawing.Size(97, 22)
        Me.ToolStripMenuItemLpf2.Tag = "2"
        Me.ToolStripMenuItemLpf2.Text = "6k"
        '
        'ToolStripMenuItemLpf3
        '
        Me.ToolStripMenuItemLpf3.Name = "ToolStripMenuItemLpf3"
        Me.ToolStripMenuItemLpf3.Size = New System.Drawing.Size(97, 22)
        Me.ToolStripMenuItemLpf3.Tag = "3"
        Me.ToolStripMenuItemLpf3.Text = "15k"
        '
        'LabelDispVfoDeEmphasisMsg
        '
        Me.LabelDispVfoDeEmphasisMsg.AutoSize = True
        Me.LabelDispVfoDeEmphasisMsg.ContextMenuStrip = Me.ContextMenuStripDeEmphasis
        Me.LabelDispVfoDeEmphasisMsg.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDispVfoDeEmphasisMsg.ForeColor = System.Drawing.Color.White
        Me.LabelDispVfoDeEmphasisMsg.Location = New System.Drawing.Point(217, 4)
        Me.LabelDispVfoDeEmphasisMsg.Name = "LabelDispVfoDeEmphasisMsg"
        Me.LabelDispVfoDeEmphasisMsg.Size = New System.Drawing.Size(33, 15)
        Me.LabelDispVfoDeEmphasisMsg.TabIndex = 127
        Me.LabelDispVfoDeEmphasisMsg.Text = "DE-E"
        '
        'PanelSelectLpf
        '
        Me.PanelSelectLpf.Controls.Add(Me.LabelLpf)
        Me.PanelSelectLpf.Location = New System.Drawing.Point(183, 0)
        Me.PanelSelectLpf.Name = "PanelSelectLpf"
        Me.PanelSelectLpf.Size = New System.Drawing.Size(34, 27)
        Me.PanelSelectLpf.TabIndex = 126
        '
        'LabelLpf
        '
        Me.LabelLpf.AutoSize = True
        Me.LabelLpf.ContextMenuStrip = Me.ContextMenuStripLpf
        Me.LabelLpf.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelLpf.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.LabelLpf.Location = New System.Drawing.Point(4, 4)
        Me.LabelLpf.Name = "LabelLpf"
        Me.LabelLpf.Size = New System.Drawing.Size(13, 15)
        Me.LabelLpf.TabIndex = 114
        Me.LabelLpf.Text = "  "
        '
        'PanelSelectAgc
        '
        Me.PanelSelectAgc.Controls.Add(Me.LabelAgc)
        Me.PanelSelectAgc.Location = New System.Drawing.Point(328, 0)
        Me.PanelSelectAgc.Name = "PanelSelectAgc"
        Me.PanelSelectAgc.Size = New System.Drawing.Size(49, 27)
        Me.PanelSelectAgc.TabIndex = 130
        '
        'LabelAgc
        '
        Me.LabelAgc.AutoSize = True
        Me.LabelAgc.ContextMenuStrip = Me.ContextMenuStripAgc
        Me.LabelAgc.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelAgc.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.LabelAgc.Location = New System.Drawing.Point(4, 4)
        Me.LabelAgc.Name = "LabelAgc"
        Me.LabelAgc.Size = New System.Drawing.Size(13, 15)
        Me.LabelAgc.TabIndex = 114
        Me.LabelAgc.Text = "  "
        '
        'PanelVfoControlSub
        '
        Me.PanelVfoControlSub.Controls.Add(Me.PanelSelectCwSub)
        Me.PanelVfoControlSub.Controls.Add(Me.LabelDispDelayTimeSub)
        Me.PanelVfoControlSub.Controls.Add(Me.LabelDispPriorityReceiveSub)
        Me.PanelVfoControlSub.Controls.Add(Me.LabelDispCwSub)
        Me.PanelVfoControlSub.Controls.Add(Me.PanelSelectDeEmphasisSub)
        Me.PanelVfoControlSub.Controls.Add(Me.LabelDispVfoIfbwMsgSub)
        Me.PanelVfoControlSub.Controls.Add(Me.LabelDispVfoAgcMsgSub)
        Me.PanelVfoControlSub.Controls.Add(Me.PanelSelectIfbwSub)
        Me.PanelVfoControlSub.Controls.Add(Me.LabelDispVfoHpfMsgSub)
        Me.PanelVfoControlSub.Controls.Add(Me.PanelSelectHpfSub)
        Me.PanelVfoControlSub.Controls.Add(Me.LabelDispVfoLpfMsgSub)
        Me.PanelVfoControlSub.Controls.Add(Me.LabelDispVfoDeEmphasisMsgSub)
        Me.PanelVfoControlSub.Controls.Add(Me.PanelSelectLpfSub)
        Me.PanelVfoControlSub.Controls.Add(Me.PanelSelectAgcSub)
        Me.PanelVfoControlSub.Location = New System.Drawing.Point(8, 176)
        Me.PanelVfoControlSub.Name = "PanelVfoControlSub"
        Me.PanelVfoControlSub.Size = New System.Drawing.Size(380, 49)
        Me.PanelVfoControlSub.TabIndex = 110
        '
        'PanelSelectCwSub
        '
        Me.PanelSelectCwSub.Controls.Add(Me.LabelCwSub)
        Me.PanelSelectCwSub.Location = New System.Drawing.Point(218, 28)
        Me.PanelSelectCwSub.Name = "PanelSelectCwSub"
        Me.PanelSelectCwSub.Size = New System.Drawing.Size(43, 27)
        Me.PanelSelectCwSub.TabIndex = 138
        '
        'LabelCwSub
        '
        Me.LabelCwSub.AutoSize = True
        Me.LabelCwSub.ContextMenuStrip = Me.ContextMenuStripCw
        Me.LabelCwSub.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCwSub.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.LabelCwSub.Location = New System.Drawing.Point(4, 4)
        Me.LabelCwSub.Name = "LabelCwSub"
        Me.LabelCwSub.Size = New System.Drawing.Size(13, 15)
        Me.LabelCwSub.TabIndex = 114
        Me.LabelCwSub.Text = "  "
        '
        'LabelDispDelayTimeSub
        '
        Me.LabelDispDelayTimeSub.AutoSize = True
        Me.LabelDispDelayTimeSub.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDispDelayTimeSub.ForeColor = System.Drawing.Color.White
        Me.LabelDispDelayTimeSub.Location = New System.Drawing.Point(0, 32)
        Me.LabelDispDelayTimeSub.Name = "LabelDispDelayTimeSub"
        Me.LabelDispDelayTimeSub.Size = New System.Drawing.Size(37, 15)
        Me.LabelDispDelayTimeSub.TabIndex = 135
        Me.LabelDispDelayTimeSub.Text = "DT[s]"
        '
        'LabelDispPriorityReceiveSub
        '
        Me.LabelDispPriorityReceiveSub.AutoSize = True
        Me.LabelDispPriorityReceiveSub.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDispPriorityReceiveSub.ForeColor = System.Drawing.Color.White
        Me.LabelDispPriorityReceiveSub.Location = New System.Drawing.Point(85, 32)
        Me.LabelDispPriorityReceiveSub.Name = "LabelDispPriorityReceiveSub"
        Me.LabelDispPriorityReceiveSub.Size = New System.Drawing.Size(23, 15)
        Me.LabelDispPriorityReceiveSub.TabIndex = 136
        Me.LabelDispPriorityReceiveSub.Text = "PP"
        '
        'LabelDispCwSub
        '
        Me.LabelDispCwSub.AutoSize = True
        Me.LabelDispCwSub.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDispCwSub.ForeColor = System.Drawing.Color.White
        Me.LabelDispCwSub.Location = New System.Drawing.Point(156, 32)
        Me.LabelDispCwSub.Name = "LabelDispCwSub"
        Me.LabelDispCwSub.Size = New System.Drawing.Size(65, 15)
        Me.LabelDispCwSub.TabIndex = 137
        Me.LabelDispCwSub.Text = "CW-PITCH"
        '
        'PanelSelectDeEmphasisSub
        '
        Me.PanelSelectDeEmphasisSub.Controls.Add(Me.LabelDeEmphasisSub)
        Me.PanelSelectDeEmphasisSub.Location = New System.Drawing.Point(248, 0)
        Me.PanelSelectDeEmphasisSub.Name = "PanelSelectDeEmphasisSub"
        Me.PanelSelectDeEmphasisSub.Size = New System.Drawing.Size(49, 27)
        Me.PanelSelectDeEmphasisSub.TabIndex = 128
        '
        'LabelDeEmphasisSub
        '
        Me.LabelDeEmphasisSub.AutoSize = True
        Me.LabelDeEmphasisSub.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDeEmphasisSub.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.LabelDeEmphasisSub.Location = New System.Drawing.Point(4, 4)
        Me.LabelDeEmphasisSub.Name = "LabelDeEmphasisSub"
        Me.LabelDeEmphasisSub.Size = New System.Drawing.Size(13, 15)
        Me.LabelDeEmphasisSub.TabIndex = 114
        Me.LabelDeEmphasisSub.Text = "  "
        '
        'LabelDispVfoIfbwMsgSub
        '
        Me.LabelDispVfoIfbwMsgSub.AutoSize = True
        Me.LabelDispVfoIfbwMsgSub.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDispVfoIfbwMsgSub.ForeColor = System.Drawing.Color.White
        Me.LabelDispVfoIfbwMsgSub.Location = New System.Drawing.Point(0, 4)
        Me.LabelDispVfoIfbwMsgSub.Name = "LabelDispVfoIfbwMsgSub"
        Me.LabelDispVfoIfbwMsgSub.Size = New System.Drawing.Size(36, 15)
        Me.LabelDispVfoIfbwMsgSub.TabIndex = 113
        Me.LabelDispVfoIfbwMsgSub.Text = "IFBW"
        '
        'LabelDispVfoAgcMsgSub
        '
        Me.LabelDispVfoAgcMsgSub.AutoSize = True
        Me.LabelDispVfoAgcMsgSub.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDispVfoAgcMsgSub.ForeColor = System.Drawing.Color.White
        Me.LabelDispVfoAgcMsgSub.Location = New System.Drawing.Point(298, 4)
        Me.LabelDispVfoAgcMsgSub.Name = "LabelDispVfoAgcMsgSub"
        Me.LabelDispVfoAgcMsgSub.Size = New System.Drawing.Size(31, 15)
        Me.LabelDispVfoAgcMsgSub.TabIndex = 129
        Me.LabelDispVfoAgcMsgSub.Text = "AGC"
        '
        'PanelSelectIfbwSub
        '
        Me.PanelSelectIfbwSub.Controls.Add(Me.LabelIfbwSub)
        Me.PanelSelectIfbwSub.Location = New System.Drawing.Point(36, 0)
        Me.PanelSelectIfbwSub.Name = "PanelSelectIfbwSub"
        Me.PanelSelectIfbwSub.Size = New System.Drawing.Size(44, 27)
        Me.PanelSelectIfbwSub.TabIndex = 117
        '
        'LabelIfbwSub
        '
        Me.LabelIfbwSub.AutoSize = True
        Me.LabelIfbwSub.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelIfbwSub.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.LabelIfbwSub.Location = New System.Drawing.Point(4, 4)
        Me.LabelIfbwSub.Name = "LabelIfbwSub"
        Me.LabelIfbwSub.Size = New System.Drawing.Size(13, 15)
        Me.LabelIfbwSub.TabIndex = 114
        Me.LabelIfbwSub.Text = "  "
        '
        'LabelDispVfoHpfMsgSub
        '
        Me.LabelDispVfoHpfMsgSub.AutoSize = True
        Me.LabelDispVfoHpfMsgSub.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDispVfoHpfMsgSub.ForeColor = System.Drawing.Color.White
        Me.LabelDispVfoHpfMsgSub.Location = New System.Drawing.Point(84, 4)
        Me.LabelDispVfoHpfMsgSub.Name = "LabelDispVfoHpfMsgSub"
        Me.LabelDispVfoHpfMsgSub.Size = New System.Drawing.Size(29, 15)
        Me.LabelDispVfoHpfMsgSub.TabIndex = 123
        Me.LabelDispVfoHpfMsgSub.Text = "HPF"
        '
        'PanelSelectHpfSub
        '
        Me.PanelSelectHpfSub.Controls.Add(Me.LabelHpfSub)
        Me.PanelSelectHpfSub.Location = New System.Drawing.Point(109, 0)
        Me.PanelSelectHpfSub.Name = "PanelSelectHpfSub"
        Me.PanelSelectHpfSub.Size = New System.Drawing.Size(43, 27)
        Me.PanelSelectHpfSub.TabIndex = 124
        '
        'LabelHpfSub
        '
        Me.LabelHpfSub.AutoSize = True
        Me.LabelHpfSub.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelHpfSub.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.LabelHpfSub.Location = New System.Drawing.Point(4, 4)
        Me.LabelHpfSub.Name = "LabelHpfSub"
        Me.LabelHpfSub.Size = New System.Drawing.Size(13, 15)
        Me.LabelHpfSub.TabIndex = 114
        Me.LabelHpfSub.Text = "  "
        '
        'LabelDispVfoLpfMsgSub
        '
        Me.LabelDispVfoLpfMsgSub.AutoSize = True
        Me.LabelDispVfoLpfMsgSub.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDispVfoLpfMsgSub.ForeColor = System.Drawing.Color.White
        Me.LabelDispVfoLpfMsgSub.Location = New System.Drawing.Point(156, 4)
        Me.LabelDispVfoLpfMsgSub.Name = "LabelDispVfoLpfMsgSub"
        Me.LabelDispVfoLpfMsgSub.Size = New System.Drawing.Size(28, 15)
        Me.LabelDispVfoLpfMsgSub.TabIndex = 125
        Me.LabelDispVfoLpfMsgSub.Text = "LPF"
        '
        'LabelDispVfoDeEmphasisMsgSub
        '
        Me.LabelDispVfoDeEmphasisMsgSub.AutoSize = True
        Me.LabelDispVfoDeEmphasisMsgSub.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDispVfoDeEmphasisMsgSub.ForeColor = System.Drawing.Color.White
        Me.LabelDispVfoDeEmphasisMsgSub.Location = New System.Drawing.Point(217, 4)
        Me.LabelDispVfoDeEmphasisMsgSub.Name = "LabelDispVfoDeEmphasisMsgSub"
        Me.LabelDispVfoDeEmphasisMsgSub.Size = New System.Drawing.Size(33, 15)
        Me.LabelDispVfoDeEmphasisMsgSub.TabIndex = 127
        Me.LabelDispVfoDeEmphasisMsgSub.Text = "DE-E"
        '
        'PanelSelectLpfSub
        '
        Me.PanelSelectLpfSub.Controls.Add(Me.LabelLpfSub)
        Me.PanelSelectLpfSub.Location = New System.Drawing.Point(183, 0)
        Me.PanelSelectLpfSub.Name = "PanelSelectLpfSub"
        Me.PanelSelectLpfSub.Size = New System.Drawing.Size(34, 27)
        Me.PanelSelectLpfSub.TabIndex = 126
        '
        'LabelLpfSub
        '
        Me.LabelLpfSub.AutoSize = True
        Me.LabelLpfSub.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelLpfSub.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.LabelLpfSub.Location = New System.Drawing.Point(4, 4)
        Me.LabelLpfSub.Name = "LabelLpfSub"
        Me.LabelLpfSub.Size = New System.Drawing.Size(13, 15)
        Me.LabelLpfSub.TabIndex = 114
        Me.LabelLpfSub.Text = "  "
        '
        'PanelSelectAgcSub
        '
        Me.PanelSelectAgcSub.Controls.Add(Me.LabelAgcSub)
        Me.PanelSelectAgcSub.Location = New System.Drawing.Point(328, 0)
        Me.PanelSelectAgcSub.Name = "PanelSelectAgcSub"
        Me.PanelSelectAgcSub.Size = New System.Drawing.Size(49, 27)
        Me.PanelSelectAgcSub.TabIndex = 130
        '
        'LabelAgcSub
        '
        Me.LabelAgcSub.AutoSize = True
        Me.LabelAgcSub.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelAgcSub.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.LabelAgcSub.Location = New System.Drawing.Point(4, 4)
        Me.LabelAgcSub.Name = "LabelAgcSub"
        Me.LabelAgcSub.Size = New System.Drawing.Size(13, 15)
        Me.LabelAgcSub.TabIndex = 114
        Me.LabelAgcSub.Text = "  "
        '
        'LabelComACK
        '
        Me.LabelComACK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LabelComACK.BackColor = System.Drawing.Color.Transparent
        Me.LabelComACK.Font = New System.Drawing.Font("Arial", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelComACK.ForeColor = System.Drawing.Color.Blue
        Me.LabelComACK.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.LabelComACK.Location = New System.Drawing.Point(311, 215)
        Me.LabelComACK.Name = "LabelComACK"
        Me.LabelComACK.Size = New System.Drawing.Size(29, 34)
        Me.LabelComACK.TabIndex = 108
        '
        'LabelCom
        '
        Me.LabelCom.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LabelCom.BackColor = System.Drawing.Color.Transparent
        Me.LabelCom.Font = New System.Drawing.Font("Arial", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCom.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.LabelCom.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.LabelCom.Location = New System.Drawing.Point(265, 216)
        Me.LabelCom.Name = "LabelCom"
        Me.LabelCom.Size = New System.Drawing.Size(29, 34)
        Me.LabelCom.TabIndex = 111
        '
        'LabelComNAK
        '
        Me.LabelComNAK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LabelComNAK.BackColor = System.Drawing.Color.Transparent
        Me.LabelComNAK.Font = New System.Drawing.Font("Arial", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelComNAK.ForeColor = System.Drawing.Color.Red
        Me.LabelComNAK.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.LabelComNAK.Location = New System.Drawing.Point(351, 214)
        Me.LabelComNAK.Name = "LabelComNAK"
        Me.LabelComNAK.Size = New System.Drawing.Size(29, 34)
        Me.LabelComNAK.TabIndex = 109
        '
        'PanelMenu
        '
        Me.PanelMenu.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.PanelMenu.BackColor = System.Drawing.Color.Transparent
        Me.PanelMenu.Controls.Add(Me.ButtonComSet)
        Me.PanelMenu.Controls.Add(Me.ButtonEND)
        Me.PanelMenu.Location = New System.Drawing.Point(664, 266)
        Me.PanelMenu.Name = "PanelMenu"
        Me.PanelMenu.Size = New System.Drawing.Size(177, 32)
        Me.PanelMenu.TabIndex = 106
        '
        'ButtonComSet
        '
        Me.ButtonComSet.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonComSet.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ButtonComSet.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonComSet.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonComSet.ForeColor = System.Drawing.Color.White
        Me.ButtonComSet.Location = New System.Drawing.Point(0, 5)
        Me.ButtonComSet.Name = "ButtonComSet"
        Me.ButtonComSet.Size = New System.Drawing.Size(74, 27)
        Me.ButtonComSet.TabIndex = 105
        Me.ButtonComSet.Text = "COM SET"
        Me.ButtonComSet.UseVisualStyleBackColor = False
        '
        'ButtonEND
        '
        Me.ButtonEND.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonEND.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ButtonEND.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonEND.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonEND.ForeColor = System.Drawing.Color.White
        Me.ButtonEND.Location = New System.Drawing.Point(95, 5)
        Me.ButtonEND.Name = "ButtonEND"
        Me.ButtonEND.Size = New System.Drawing.Size(74, 27)
        Me.ButtonEND.TabIndex = 104
        Me.ButtonEND.Text = "END"
        Me.ButtonEND.UseVisualStyleBackColor = False
        '
        'PanelMater
        '
        Me.PanelMater.BackColor = System.Drawing.Color.Transparent
        Me.PanelMater.Controls.Add(Me.PictureSignalMater)
        Me.PanelMater.Controls.Add(Me.PictureSignalMaterBk)
        Me.PanelMater.Location = New System.Drawing.Point(645, 11)
        Me.PanelMater.Name = "PanelMater"
        Me.PanelMater.Size = New System.Drawing.Size(196, 115)
        Me.PanelMater.TabIndex = 107
        '
        'PictureSignalMater
        '
        Me.PictureSignalMater.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureSignalMater.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureSignalMater.Image = CType(resources.GetObject("PictureSignalMater.Image"), System.Drawing.Image)
        Me.PictureSignalMater.InitialImage = CType(resources.GetObject("PictureSignalMater.InitialImage"), System.Drawing.Image)
        Me.PictureSignalMater.Location = New System.Drawing.Point(5, 3)
        Me.PictureSignalMater.Name = "PictureSignalMater"
        Me.PictureSignalMater.Size = New System.Drawing.Size(183, 109)
        Me.PictureSignalMater.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureSignalMater.TabIndex = 83
        Me.PictureSignalMater.TabStop = False
        '
        'PictureSignalMaterBk
        '
        Me.PictureSignalMaterBk.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureSignalMaterBk.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureSignalMaterBk.InitialImage = CType(resources.GetObject("PictureSignalMaterBk.InitialImage"), System.Drawing.Image)
        Me.PictureSignalMaterBk.Location = New System.Drawing.Point(5, 3)
        Me.PictureSignalMaterBk.Name = "PictureSignalMaterBk"
        Me.PictureSignalMaterBk.Size = New System.Drawing.Size(183, 109)
        Me.PictureSignalMaterBk.TabIndex = 84
        Me.PictureSignalMaterBk.TabStop = False
        '
        'PanelControl
        '
        Me.PanelControl.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.PanelControl.BackColor = System.Drawing.Color.Transparent
        Me.PanelControl.Controls.Add(Me.ButtonBANKWrite)
        Me.PanelControl.Controls.Add(Me.ButtonBANKRead)
        Me.PanelControl.Controls.Add(Me.ButtonMemCh)
        Me.PanelControl.Controls.Add(Me.ButtonBankDOWN)
        Me.PanelControl.Controls.Add(Me.ButtonBankUP)
        Me.PanelControl.Controls.Add(Me.ButtonBANK)
        Me.PanelControl.Controls.Add(Me.ComboSearchBank)
        Me.PanelControl.Controls.Add(Me.ButtonBankStart)
        Me.PanelControl.Controls.Add(Me.ButtonStop)
        Me.PanelControl.Enabled = False
        Me.PanelControl.Location = New System.Drawing.Point(52, 270)
        Me.PanelControl.Name = "PanelControl"
        Me.PanelControl.Size = New System.Drawing.Size(606, 34)
        Me.PanelControl.TabIndex = 4
        '
        'ButtonBANKWrite
        '
        Me.ButtonBANKWrite.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ButtonBANKWrite.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonBANKWrite.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonBANKWrite.ForeColor = System.Drawing.Color.White
        Me.ButtonBANKWrite.Location = New System.Drawing.Point(465, 0)
        Me.ButtonBANKWrite.Name = "ButtonBANKWrite"
        Me.ButtonBANKWrite.Size = New System.Drawing.Size(55, 27)
        Me.ButtonBANKWrite.TabIndex = 104
        Me.ButtonBANKWrite.TabStop = False
        Me.ButtonBANKWrite.Text = "WRITE"
        Me.ButtonBANKWrite.UseVisualStyleBackColor = False
        '
        'ButtonBANKRead
        '
        Me.ButtonBANKRead.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ButtonBANKRead.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonBANKRead.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonBANKRead.ForeColor = System.Drawing.Color.White
        Me.ButtonBANKRead.Location = New System.Drawing.Point(408, 0)
        Me.ButtonBANKRead.Name = "ButtonBANKRead"
        Me.ButtonBANKRead.Size = New System.Drawing.Size(55, 27)
        Me.ButtonBANKRead.TabIndex = 103
        Me.ButtonBANKRead.TabStop = False
        Me.ButtonBANKRead.Text = "READ"
        Me.ButtonBANKRead.UseVisualStyleBackColor = False
        '
        'ButtonMemCh
        '
        Me.ButtonMemCh.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ButtonMemCh.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonMemCh.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonMemCh.ForeColor = System.Drawing.Color.White
        Me.ButtonMemCh.Location = New System.Drawing.Point(526, 0)
        Me.ButtonMemCh.Name = "ButtonMemCh"
        Me.ButtonMemCh.Size = New System.Drawing.Size(55, 27)
        Me.ButtonMemCh.TabIndex = 5
        Me.ButtonMemCh.TabStop = False
        Me.ButtonMemCh.Text = "MEM"
        Me.ButtonMemCh.UseVisualStyleBackColor = False
        Me.ButtonMemCh.Visible = False
        '
        'ButtonBankDOWN
        '
        Me.ButtonBankDOWN.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ButtonBankDOWN.Enabled = False
        Me.ButtonBankDOWN.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonBankDOWN.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonBankDOWN.ForeColor = System.Drawing.Color.White
        Me.ButtonBankDOWN.Location = New System.Drawing.Point(286, 1)
        Me.ButtonBankDOWN.Name = "ButtonBankDOWN"
        Me.ButtonBankDOWN.Size = New System.Drawing.Size(50, 27)
        Me.ButtonBankDOWN.TabIndex = 3
        Me.ButtonBankDOWN.TabStop = False
        Me.ButtonBankDOWN.Text = "▼"
        Me.ButtonBankDOWN.UseVisualStyleBackColor = False
        '
        'ButtonBankUP
        '
        Me.ButtonBankUP.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ButtonBankUP.Enabled = False
        Me.ButtonBankUP.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonBankUP.Font = New System.Drawing.Font("Arial Black", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonBankUP.ForeColor = System.Drawing.Color.White
        Me.ButtonBankUP.Location = New System.Drawing.Point(233, 1)
        Me.ButtonBankUP.Name = "ButtonBankUP"
        Me.ButtonBankUP.Size = New System.Drawing.Size(50, 27)
        Me.ButtonBankUP.TabIndex = 2
        Me.ButtonBankUP.TabStop = False
        Me.ButtonBankUP.Text = "▲"
        Me.ButtonBankUP.UseVisualStyleBackColor = False
        '
        'ButtonBANK
        '
        Me.ButtonBANK.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ButtonBANK.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonBANK.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonBANK.ForeColor = System.Drawing.Color.White
        Me.ButtonBANK.Location = New System.Drawing.Point(347, 0)
        Me.ButtonBANK.Name = "ButtonBANK"
        Me.ButtonBANK.Size = New System.Drawing.Size(55, 27)
        Me.ButtonBANK.TabIndex = 4
        Me.ButtonBANK.TabStop = False
        Me.ButtonBANK.Text = "BANK"
        Me.ButtonBANK.UseVisualStyleBackColor = False
        '
        'ComboSearchBank
        '
        Me.ComboSearchBank.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ComboSearchBank.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboSearchBank.ForeColor = System.Drawing.Color.White
        Me.ComboSearchBank.FormattingEnabled = True
        Me.ComboSearchBank.Location = New System.Drawing.Point(3, 1)
        Me.ComboSearchBank.Name = "ComboSearchBank"
        Me.ComboSearchBank.Size = New System.Drawing.Size(146, 24)
        Me.ComboSearchBank.TabIndex = 0
        Me.ComboSearchBank.TabStop = False
        '
        'LabelBankMsg
        '
        Me.LabelBankMsg.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LabelBankMsg.AutoSize = True
        Me.LabelBankMsg.BackColor = System.Drawing.Color.Gray
        Me.LabelBankMsg.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelBankMsg.ForeColor = System.Drawing.Color.White
        Me.LabelBankMsg.Image = CType(resources.GetObject("LabelBankMsg.Image"), System.Drawing.Image)
        Me.LabelBankMsg.Location = New System.Drawing.Point(7, 275)
        Me.LabelBankMsg.Name = "LabelBankMsg"
        Me.LabelBankMsg.Size = New System.Drawing.Size(44, 16)
        Me.LabelBankMsg.TabIndex = 107
        Me.LabelBankMsg.Text = "BANK"
        '
        'PanelVol
        '
        Me.PanelVol.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelVol.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.PanelVol.BackgroundImage = My.Resources.Resources.BackXSys
        Me.PanelVol.Controls.Add(Me.ComboVol)
        Me.PanelVol.Controls.Add(Me.PanelSqueMode)
        Me.PanelVol.Controls.Add(Me.PictureDialSque)
        Me.PanelVol.Controls.Add(Me.PictureDialVol)
        Me.PanelVol.Controls.Add(Me.ComboSqueLevel)
        Me.PanelVol.Enabled = False
        Me.PanelVol.Location = New System.Drawing.Point(401, 43)
        Me.PanelVol.Name = "PanelVol"
        Me.PanelVol.Size = New System.Drawing.Size(245, 84)
        Me.PanelVol.TabIndex = 2
        Me.PanelVol.TabStop = True
        '
        'ComboVol
        '
        Me.ComboVol.BackColor = System.Drawing.Color.Gray
        Me.ComboVol.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboVol.ForeColor = System.Drawing.Color.White
        Me.ComboVol.FormattingEnabled = True
        Me.ComboVol.Location = New System.Drawing.Point(-1, 26)
        Me.ComboVol.Name = "ComboVol"
        Me.ComboVol.Size = New System.Drawing.Size(58, 24)
        Me.ComboVol.TabIndex = 0
        Me.ComboVol.TabStop = False
        '
        'PanelSqueMode
        '
        Me.PanelSqueMode.BackColor = System.Drawing.Color.Transparent
        Me.PanelSqueMode.Controls.Add(Me.ButtonSqueModeLevel)
        Me.PanelSqueMode.Controls.Add(Me.ButtonSqueModeNoise)
        Me.PanelSqueMode.Location = New System.Drawing.Point(122, 54)
        Me.PanelSqueMode.Name = "PanelSqueMode"
        Me.PanelSqueMode.Size = New System.Drawing.Size(113, 24)
        Me.PanelSqueMode.TabIndex = 1
        '
        'ButtonSqueModeLevel
        '
        Me.ButtonSqueModeLevel.BackColor = System.Drawing.Color.Gray
        Me.ButtonSqueModeLevel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonSqueModeLevel.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonSqueModeLevel.ForeColor = System.Drawing.Color.White
        Me.ButtonSqueModeLevel.Location = New System.Drawing.Point(57, 0)
        Me.ButtonSqueModeLevel.Name = "ButtonSqueModeLevel"
        Me.ButtonSqueModeLevel.Size = New System.Drawing.Size(56, 23)
        Me.ButtonSqueModeLevel.TabIndex = 6
        Me.ButtonSqueModeLevel.TabStop = False
        Me.ButtonSqueModeLevel.Text = "LEVEL"
        Me.ButtonSqueModeLevel.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ButtonSqueModeLevel.UseVisualStyleBackColor = False
        '
        'ButtonSqueModeNoise
        '
        Me.ButtonSqueModeNoise.BackColor = System.Drawing.Color.Gray
        Me.ButtonSqueModeNoise.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonSqueModeNoise.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonSqueModeNoise.ForeColor = System.Drawing.Color.White
        Me.ButtonSqueModeNoise.Location = New System.Drawing.Point(0, 0)
        Me.ButtonSqueModeNoise.Name = "ButtonSqueModeNoise"
        Me.ButtonSqueModeNoise.Size = New System.Drawing.Size(56, 23)
        Me.ButtonSqueModeNoise.TabIndex = 5
        Me.ButtonSqueModeNoise.TabStop = False
        Me.ButtonSqueModeNoise.Text = "NOISE"
        Me.ButtonSqueModeNoise.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ButtonSqueModeNoise.UseVisualStyleBackColor = False
        '
        'PictureDialSque
        '
        Me.PictureDialSque.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.PictureDialSque.Image = CType(resources.GetObject("PictureDialSque.Image"), System.Drawing.Image)
        Me.PictureDialSque.InitialImage = CType(resources.GetObject("PictureDialSque.InitialImage"), System.Drawing.Image)
        Me.PictureDialSque.Location = New System.Drawing.Point(184, -1)
        Me.PictureDialSque.Name = "PictureDialSque"
        Me.PictureDialSque.Size = New System.Drawing.Size(52, 52)
        Me.PictureDialSque.TabIndex = 26
        Me.PictureDialSque.TabStop = False
        '
        'PictureDialVol
        '
        Me.PictureDialVol.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.PictureDialVol.Image = CType(resources.GetObject("PictureDialVol.Image"), System.Drawing.Image)
        Me.PictureDialVol.InitialImage = CType(resources.GetObject("PictureDialVol.InitialImage"), System.Drawing.Image)
        Me.PictureDialVol.Location = New System.Drawing.Point(59, -1)
        Me.PictureDialVol.Name = "PictureDialVol"
        Me.PictureDialVol.Size = New System.Drawing.Size(52, 52)
        Me.PictureDialVol.TabIndex = 25
        Me.PictureDialVol.TabStop = False
        '
        'ComboSqueLevel
        '
        Me.ComboSqueLevel.BackColor = System.Drawing.Color.Gray
        Me.ComboSqueLevel.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboSqueLevel.ForeColor = System.Drawing.Color.White
        Me.ComboSqueLevel.FormattingEnabled = True
        Me.ComboSqueLevel.Location = New System.Drawing.Point(121, 26)
        Me.ComboSqueLevel.Name = "ComboSqueLevel"
        Me.ComboSqueLevel.Size = New System.Drawing.Size(58, 24)
        Me.ComboSqueLevel.TabIndex = 1
        Me.ComboSqueLevel.TabStop = False
        '
        'LabelbaseMsg6
        '
        Me.LabelbaseMsg6.AutoSize = True
        Me.LabelbaseMsg6.BackColor = System.Drawing.Color.Gray
        Me.LabelbaseMsg6.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelbaseMsg6.ForeColor = System.Drawing.Color.White
        Me.LabelbaseMsg6.Image = CType(resources.GetObject("LabelbaseMsg6.Image"), System.Drawing.Image)
        Me.LabelbaseMsg6.Location = New System.Drawing.Point(520, 48)
        Me.LabelbaseMsg6.Name = "LabelbaseMsg6"
        Me.LabelbaseMsg6.Size = New System.Drawing.Size(44, 16)
        Me.LabelbaseMsg6.TabIndex = 20
        Me.LabelbaseMsg6.Text = "SQUE"
        '
        'LabelbaseMsg5
        '
        Me.LabelbaseMsg5.AutoSize = True
        Me.LabelbaseMsg5.BackColor = System.Drawing.Color.Gray
        Me.LabelbaseMsg5.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelbaseMsg5.ForeColor = System.Drawing.Color.White
        Me.LabelbaseMsg5.Image = CType(resources.GetObject("LabelbaseMsg5.Image"), System.Drawing.Image)
        Me.LabelbaseMsg5.Location = New System.Drawing.Point(400, 48)
        Me.LabelbaseMsg5.Name = "LabelbaseMsg5"
        Me.LabelbaseMsg5.Size = New System.Drawing.Size(35, 16)
        Me.LabelbaseMsg5.TabIndex = 17
        Me.LabelbaseMsg5.Text = "VOL"
        '
        'PanelComMoni
        '
        Me.PanelComMoni.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelComMoni.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.PanelComMoni.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelComMoni.Controls.Add(Me.LabelComMoni)
        Me.PanelComMoni.Location = New System.Drawing.Point(503, 24)
        Me.PanelComMoni.Name = "PanelComMoni"
        Me.PanelComMoni.Size = New System.Drawing.Size(64, 10)
        Me.PanelComMoni.TabIndex = 3
        Me.PanelComMoni.Visible = False
        '
        'LabelComMoni
        '
        Me.LabelComMoni.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelComMoni.BackColor = System.Drawing.Color.Red
        Me.LabelComMoni.Location = New System.Drawing.Point(0, 0)
        Me.LabelComMoni.Name = "LabelComMoni"
        Me.LabelComMoni.Size = New System.Drawing.Size(21, 7)
        Me.LabelComMoni.TabIndex = 4
        Me.LabelComMoni.Visible = False
        '
        'LabelDebugDisp
        '
        Me.LabelDebugDisp.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelDebugDisp.BackColor = System.Drawing.Color.Transparent
        Me.LabelDebugDisp.Location = New System.Drawing.Point(752, 126)
        Me.LabelDebugDisp.Name = "LabelDebugDisp"
        Me.LabelDebugDisp.Size = New System.Drawing.Size(81, 57)
        Me.LabelDebugDisp.TabIndex = 86
        '
        'PanelKeyBack
        '
        Me.PanelKeyBack.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelKeyBack.BackgroundImage = CType(resources.GetObject("PanelKeyBack.BackgroundImage"), System.Drawing.Image)
        Me.PanelKeyBack.Controls.Add(Me.ButtonKeyMHz)
        Me.PanelKeyBack.Controls.Add(Me.ButtonKeykHz)
        Me.PanelKeyBack.Controls.Add(Me.ButtonKeyCE)
        Me.PanelKeyBack.Controls.Add(Me.ButtonKeyNo0)
        Me.PanelKeyBack.Controls.Add(Me.ButtonKeyNoPoint)
        Me.PanelKeyBack.Controls.Add(Me.ButtonKeyNo9)
        Me.PanelKeyBack.Controls.Add(Me.ButtonKeyNo8)
        Me.PanelKeyBack.Controls.Add(Me.ButtonKeyNo7)
        Me.PanelKeyBack.Controls.Add(Me.ButtonKeyNo6)
        Me.PanelKeyBack.Controls.Add(Me.ButtonKeyNo5)
        Me.PanelKeyBack.Controls.Add(Me.ButtonKeyNo4)
        Me.PanelKeyBack.Controls.Add(Me.ButtonKeyNo3)
        Me.PanelKeyBack.Controls.Add(Me.ButtonKeyNo2)
        Me.PanelKeyBack.Controls.Add(Me.ButtonKeyNo1)
        Me.PanelKeyBack.Controls.Add(Me.PictureDial)
        Me.PanelKeyBack.Controls.Add(Me.PictureDialBack)
        Me.PanelKeyBack.Enabled = False
        Me.PanelKeyBack.Location = New System.Drawing.Point(400, 142)
        Me.PanelKeyBack.Name = "PanelKeyBack"
        Me.PanelKeyBack.Size = New System.Drawing.Size(246, 124)
        Me.PanelKeyBack.TabIndex = 3
        '
        'ButtonKeyMHz
        '
        Me.ButtonKeyMHz.BackColor = System.Drawing.Color.Gray
        Me.ButtonKeyMHz.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonKeyMHz.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonKeyMHz.ForeColor = System.Drawing.Color.White
        Me.ButtonKeyMHz.Location = New System.Drawing.Point(75, 62)
        Me.ButtonKeyMHz.Name = "ButtonKeyMHz"
        Me.ButtonKeyMHz.Size = New System.Drawing.Size(40, 52)
        Me.ButtonKeyMHz.TabIndex = 95
        Me.ButtonKeyMHz.TabStop = False
        Me.ButtonKeyMHz.Text = "MHz" & ChrW(13) & ChrW(10) & "ENT"
        Me.ButtonKeyMHz.UseVisualStyleBackColor = False
        '
        'ButtonKeykHz
        '
        Me.ButtonKeykHz.BackColor = System.Drawing.Color.Gray
        Me.ButtonKeykHz.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonKeykHz.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonKeykHz.ForeColor = System.Drawing.Color.White
        Me.ButtonKeykHz.Location = New System.Drawing.Point(75, 34)
        Me.ButtonKeykHz.Name = "ButtonKeykHz"
        Me.ButtonKeykHz.Size = New System.Drawing.Size(40, 24)
        Me.ButtonKeykHz.TabIndex = 94
        Me.ButtonKeykHz.TabStop = False
        Me.ButtonKeykHz.Text = "kHz"
        Me.ButtonKeykHz.UseVisualStyleBackColor = False
        '
        'ButtonKeyCE
        '
        Me.ButtonKeyCE.BackColor = System.Drawing.Color.Gray
        Me.ButtonKeyCE.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonKeyCE.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonKeyCE.ForeColor = System.Drawing.Color.White
        Me.ButtonKeyCE.Location = New System.Drawing.Point(75, 6)
        Me.ButtonKeyCE.Name = "ButtonKeyCE"
        Me.ButtonKeyCE.Size = New System.Drawing.Size(40, 24)
        Me.ButtonKeyCE.TabIndex = 93
        Me.ButtonKeyCE.TabStop = False
        Me.ButtonKeyCE.Text = "CE"
        Me.ButtonKeyCE.UseVisualStyleBackColor = False
        '
        'ButtonKeyNo0
        '
        Me.ButtonKeyNo0.BackColor = System.Drawing.Color.Gray
        Me.ButtonKeyNo0.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonKeyNo0.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonKeyNo0.ForeColor = System.Drawing.Color.White
        Me.ButtonKeyNo0.Location = New System.Drawing.Point(3, 90)
        Me.ButtonKeyNo0.Name = "ButtonKeyNo0"
        Me.ButtonKeyNo0.Size = New System.Drawing.Size(45, 24)
        Me.ButtonKeyNo0.TabIndex = 91
        Me.ButtonKeyNo0.TabStop = False
        Me.ButtonKeyNo0.Text = "0"
        Me.ButtonKeyNo0.UseVisualStyleBackColor = False
        '
        'ButtonKeyNoPoint
        '
        Me.ButtonKeyNoPoint.BackColor = System.Drawing.Color.Gray
        Me.ButtonKeyNoPoint.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonKeyNoPoint.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonKeyNoPoint.ForeColor = System.Drawing.Color.White
        Me.ButtonKeyNoPoint.Location = New System.Drawing.Point(51, 90)
        Me.ButtonKeyNoPoint.Name = "ButtonKeyNoPoint"
        Me.ButtonKeyNoPoint.Size = New System.Drawing.Size(21, 24)
        Me.ButtonKeyNoPoint.TabIndex = 92
        Me.ButtonKeyNoPoint.TabStop = False
        Me.ButtonKeyNoPoint.Text = "・"
        Me.ButtonKeyNoPoint.UseVisualStyleBackColor = False
        '
        'ButtonKeyNo9
        '
        Me.ButtonKeyNo9.BackColor = System.Drawing.Color.Gray
        Me.ButtonKeyNo9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonKeyNo9.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonKeyNo9.ForeColor = System.Drawing.Color.White
        Me.ButtonKeyNo9.Location = New System.Drawing.Point(51, 62)
        Me.ButtonKeyNo9.Name = "ButtonKeyNo9"
        Me.ButtonKeyNo9.Size = New System.Drawing.Size(21, 24)
        Me.ButtonKeyNo9.TabIndex = 90
        Me.ButtonKeyNo9.TabStop = False
        Me.ButtonKeyNo9.Text = "9"
        Me.ButtonKeyNo9.UseVisualStyleBackColor = False
        '
        'ButtonKeyNo8
        '
        Me.ButtonKeyNo8.BackColor = System.Drawing.Color.Gray
        Me.ButtonKeyNo8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonKeyNo8.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonKeyNo8.ForeColor = System.Drawing.Color.White
        Me.ButtonKeyNo8.Location = New System.Drawing.Point(27, 62)
        Me.ButtonKeyNo8.Name = "ButtonKeyNo8"
        Me.ButtonKeyNo8.Size = New System.Drawing.Size(21, 24)
        Me.ButtonKeyNo8.TabIndex = 89
        Me.ButtonKeyNo8.TabStop = False
        Me.ButtonKeyNo8.Text = "8"
        Me.ButtonKeyNo8.UseVisualStyleBackColor = False
        '
        'ButtonKeyNo7
        '
        Me.ButtonKeyNo7.BackColor = System.Drawing.Color.Gray
        Me.ButtonKeyNo7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonKeyNo7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonKeyNo7.ForeColor = System.Drawing.Color.White
        Me.ButtonKeyNo7.Location = New System.Drawing.Point(3, 62)
        Me.ButtonKeyNo7.Name = "ButtonKeyNo7"
        Me.ButtonKeyNo7.Size = New System.Drawing.Size(21, 24)
        Me.ButtonKeyNo7.TabIndex = 88
        Me.ButtonKeyNo7.TabStop = False
        Me.ButtonKeyNo7.Text = "7"
        Me.ButtonKeyNo7.UseVisualStyleBackColor = False
        '
        'ButtonKeyNo6
        '
        Me.ButtonKeyNo6.BackColor = System.Drawing.Color.Gray
        Me.ButtonKeyNo6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonKeyNo6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonKeyNo6.ForeColor = System.Drawing.Color.White
        Me.ButtonKeyNo6.Location = New System.Drawing.Point(51, 34)
        Me.ButtonKeyNo6.Name = "ButtonKeyNo6"
        Me.ButtonKeyNo6.Size = New System.Drawing.Size(21, 24)
        Me.ButtonKeyNo6.TabIndex = 87
        Me.ButtonKeyNo6.TabStop = False
        Me.ButtonKeyNo6.Text = "6"
        Me.ButtonKeyNo6.UseVisualStyleBackColor = False
        '
        'ButtonKeyNo5
        '
        Me.ButtonKeyNo5.BackColor = System.Drawing.Color.Gray
        Me.ButtonKeyNo5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonKeyNo5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonKeyNo5.ForeColor = System.Drawing.Color.White
        Me.ButtonKeyNo5.Location = New System.Drawing.Point(27, 34)
        Me.ButtonKeyNo5.Name = "ButtonKeyNo5"
        Me.ButtonKeyNo5.Size = New System.Drawing.Size(21, 24)
        Me.ButtonKeyNo5.TabIndex = 86
        Me.ButtonKeyNo5.TabStop = False
        Me.ButtonKeyNo5.Text = "5"
        Me.ButtonKeyNo5.UseVisualStyleBackColor = False
        '
        'ButtonKeyNo4
        '
        Me.ButtonKeyNo4.BackColor = System.Drawing.Color.Gray
        Me.ButtonKeyNo4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonKeyNo4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonKeyNo4.ForeColor = System.Drawing.Color.White
        Me.ButtonKeyNo4.Location = New System.Drawing.Point(3, 34)
        Me.ButtonKeyNo4.Name = "ButtonKeyNo4"
        Me.ButtonKeyNo4.Size = New System.Drawing.Size(21, 24)
        Me.ButtonKeyNo4.TabIndex = 85
        Me.ButtonKeyNo4.TabStop = False
        Me.ButtonKeyNo4.Text = "4"
        Me.ButtonKeyNo4.UseVisualStyleBackColor = False
        '
        'ButtonKeyNo3
        '
        Me.ButtonKeyNo3.BackColor = System.Drawing.Color.Gray
        Me.ButtonKeyNo3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonKeyNo3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonKeyNo3.ForeColor = System.Drawing.Color.White
        Me.ButtonKeyNo3.Location = New System.Drawing.Point(51, 6)
        Me.ButtonKeyNo3.Name = "ButtonKeyNo3"
        Me.ButtonKeyNo3.Size = New System.Drawing.Size(21, 24)
        Me.ButtonKeyNo3.TabIndex = 84
        Me.ButtonKeyNo3.TabStop = False
        Me.ButtonKeyNo3.Text = "3"
        Me.ButtonKeyNo3.UseVisualStyleBackColor = False
        '
        'ButtonKeyNo2
        '
        Me.ButtonKeyNo2.BackColor = System.Drawing.Color.Gray
        Me.ButtonKeyNo2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonKeyNo2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonKeyNo2.ForeColor = System.Drawing.Color.White
        Me.ButtonKeyNo2.Location = New System.Drawing.Point(27, 6)
        Me.ButtonKeyNo2.Name = "ButtonKeyNo2"
        Me.ButtonKeyNo2.Size = New System.Drawing.Size(21, 24)
        Me.ButtonKeyNo2.TabIndex = 83
        Me.ButtonKeyNo2.TabStop = False
        Me.ButtonKeyNo2.Text = "2"
        Me.ButtonKeyNo2.UseVisualStyleBackColor = False
        '
        'ButtonKeyNo1
        '
        Me.ButtonKeyNo1.BackColor = System.Drawing.Color.Gray
        Me.ButtonKeyNo1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonKeyNo1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonKeyNo1.ForeColor = System.Drawing.Color.White
        Me.ButtonKeyNo1.Location = New System.Drawing.Point(3, 6)
        Me.ButtonKeyNo1.Name = "ButtonKeyNo1"
        Me.ButtonKeyNo1.Size = New System.Drawing.Size(21, 24)
        Me.ButtonKeyNo1.TabIndex = 82
        Me.ButtonKeyNo1.TabStop = False
        Me.ButtonKeyNo1.Text = "1"
        Me.ButtonKeyNo1.UseVisualStyleBackColor = False
        '
        'PictureDial
        '
        Me.PictureDial.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureDial.ErrorImage = Nothing
        Me.PictureDial.Image = CType(resources.GetObject("PictureDial.Image"), System.Drawing.Image)
        Me.PictureDial.InitialImage = CType(resources.GetObject("PictureDial.InitialImage"), System.Drawing.Image)
        Me.PictureDial.Location = New System.Drawing.Point(120, 0)
        Me.PictureDial.Name = "PictureDial"
        Me.PictureDial.Size = New System.Drawing.Size(118, 118)
        Me.PictureDial.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureDial.TabIndex = 60
        Me.PictureDial.TabStop = False
        '
        'PictureDialBack
        '
        Me.PictureDialBack.ErrorImage = Nothing
        Me.PictureDialBack.Location = New System.Drawing.Point(120, 0)
        Me.PictureDialBack.Name = "PictureDialBack"
        Me.PictureDialBack.Size = New System.Drawing.Size(118, 118)
        Me.PictureDialBack.TabIndex = 63
        Me.PictureDialBack.TabStop = False
        '
        'ButtonButtonCom
        '
        Me.ButtonButtonCom.BackColor = System.Drawing.Color.Gray
        Me.ButtonButtonCom.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonButtonCom.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonButtonCom.ForeColor = System.Drawing.Color.White
        Me.ButtonButtonCom.Location = New System.Drawing.Point(399, 12)
        Me.ButtonButtonCom.Name = "ButtonButtonCom"
        Me.ButtonButtonCom.Size = New System.Drawing.Size(98, 27)
        Me.ButtonButtonCom.TabIndex = 108
        Me.ButtonButtonCom.TabStop = False
        Me.ButtonButtonCom.Text = "    POWER"
        Me.ButtonButtonCom.UseVisualStyleBackColor = False
        '
        'TimerSearching
        '
        Me.TimerSearching.Interval = 500
        '
        'LabelPower
        '
        Me.LabelPower.BackColor = System.Drawing.Color.Blue
        Me.LabelPower.Location = New System.Drawing.Point(408, 21)
        Me.LabelPower.Name = "LabelPower"
        Me.LabelPower.Size = New System.Drawing.Size(18, 11)
        Me.LabelPower.TabIndex = 109
        '
        'LabelMove
        '
        Me.LabelMove.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelMove.BackColor = System.Drawing.Color.Transparent
        Me.LabelMove.Location = New System.Drawing.Point(0, 0)
        Me.LabelMove.Name = "LabelMove"
        Me.LabelMove.Size = New System.Drawing.Size(841, 12)
        Me.LabelMove.TabIndex = 110
        '
        'TimerMove
        '
        Me.TimerMove.Interval = 50
        '
        'LinkLabelVer
        '
        Me.LinkLabelVer.AutoSize = True
        Me.LinkLabelVer.BackColor = System.Drawing.Color.Transparent
        Me.LinkLabelVer.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabelVer.Location = New System.Drawing.Point(582, 20)
        Me.LinkLabelVer.Name = "LinkLabelVer"
        Me.LinkLabelVer.Size = New System.Drawing.Size(57, 14)
        Me.LinkLabelVer.TabIndex = 27
        Me.LinkLabelVer.TabStop = True
        Me.LinkLabelVer.Text = "バージョン"
        '
        'LabelProgVer
        '
        Me.LabelProgVer.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelProgVer.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LabelProgVer.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelProgVer.ForeColor = System.Drawing.Color.White
        Me.LabelProgVer.Location = New System.Drawing.Point(620, 33)
        Me.LabelProgVer.Name = "LabelProgVer"
        Me.LabelProgVer.Size = New System.Drawing.Size(83, 31)
        Me.LabelProgVer.TabIndex = 111
        Me.LabelProgVer.Text = "Ver.1111a"
        Me.LabelProgVer.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.LabelProgVer.Visible = False
        '
        'LabelInLm
        '
        Me.LabelInLm.Font = New System.Drawing.Font("Arial Narrow", 11.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelInLm.ForeColor = System.Drawing.Color.White
        Me.LabelInLm.Location = New System.Drawing.Point(420, 113)
        Me.LabelInLm.Name = "LabelInLm"
        Me.LabelInLm.Size = New System.Drawing.Size(38, 20)
        Me.LabelInLm.TabIndex = 27
        Me.LabelInLm.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.LabelInLm.Visible = False
        '
        'MainForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.BackgroundImage = My.Resources.Resources.BackXSys
        Me.ClientSize = New System.Drawing.Size(841, 305)
        Me.Controls.Add(Me.LabelInLm)
        Me.Controls.Add(Me.LabelProgVer)
        Me.Controls.Add(Me.LinkLabelVer)
        Me.Controls.Add(Me.LabelPower)
        Me.Controls.Add(Me.LabelBankMsg)
        Me.Controls.Add(Me.LabelbaseMsg6)
        Me.Controls.Add(Me.LabelbaseMsg5)
        Me.Controls.Add(Me.ButtonButtonCom)
        Me.Controls.Add(Me.LabelbaseMsg11)
        Me.Controls.Add(Me.TextCommand)
        Me.Controls.Add(Me.PanelHz7Seg)
        Me.Controls.Add(Me.PanelKeyBack)
        Me.Controls.Add(Me.PanelMenu)
        Me.Controls.Add(Me.LabelDebugDisp)
        Me.Controls.Add(Me.PanelMater)
        Me.Controls.Add(Me.PanelControl)
        Me.Controls.Add(Me.PanelComMoni)
        Me.Controls.Add(Me.PanelVol)
        Me.Controls.Add(Me.LabelMove)
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "MainForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "X35GR"
        Me.PanelHz7Seg.ResumeLayout(False)
        Me.PanelHz7Seg.PerformLayout()
        Me.PanelSelectMode.ResumeLayout(False)
        Me.PanelSelectMode.PerformLayout()
        Me.ContextMenuStripMode.ResumeLayout(False)
        Me.PanelStepMain.ResumeLayout(False)
        Me.PanelStepMain.PerformLayout()
        Me.ContextMenuStripStep.ResumeLayout(False)
        Me.PanelStepSub.ResumeLayout(False)
        Me.PanelStepSub.PerformLayout()
        Me.PanelSelectAtt.ResumeLayout(False)
        Me.PanelSelectAtt.PerformLayout()
        Me.ContextMenuStripAtt.ResumeLayout(False)
        Me.PanelVfoMode.ResumeLayout(False)
        Me.PanelVfoMode.PerformLayout()
        Me.ContextMenuStripVFO.ResumeLayout(False)
        Me.PanelBankMode.ResumeLayout(False)
        Me.PanelBankMode.PerformLayout()
        Me.PanelVfoModeSub.ResumeLayout(False)
        Me.PanelVfoModeSub.PerformLayout()
        Me.PanelVfoControlMain.ResumeLayout(False)
        Me.PanelVfoControlMain.PerformLayout()
        Me.PanelSelectCw.ResumeLayout(False)
        Me.PanelSelectCw.PerformLayout()
        Me.ContextMenuStripCw.ResumeLayout(False)
        Me.PanelSelectDeEmphasis.ResumeLayout(False)
        Me.PanelSelectDeEmphasis.PerformLayout()
        Me.ContextMenuStripDeEmphasis.ResumeLayout(False)
        Me.ContextMenuStripIfbw.ResumeLayout(False)
        Me.ContextMenuStripAgc.ResumeLayout(False)
        Me.PanelSelectIfbw.ResumeLayout(False)
        Me.PanelSelectIfbw.PerformLayout()
        Me.ContextMenuStripHpf.ResumeLayout(False)
        Me.PanelSelectHpf.ResumeLayout(False)
        Me.PanelSelectHpf.PerformLayout()
        Me.ContextMenuStripLpf.ResumeLayout(False)
        Me.PanelSelectLpf.ResumeLayout(False)
        Me.PanelSelectLpf.PerformLayout()
        Me.PanelSelectAgc.ResumeLayout(False)
        Me.PanelSelectAgc.PerformLayout()
        Me.PanelVfoControlSub.ResumeLayout(False)
        Me.PanelVfoControlSub.PerformLayout()
        Me.PanelSelectCwSub.ResumeLayout(False)
        Me.PanelSelectCwSub.PerformLayout()
        Me.PanelSelectDeEmphasisSub.ResumeLayout(False)
        Me.PanelSelectDeEmphasisSub.PerformLayout()
        Me.PanelSelectIfbwSub.ResumeLayout(False)
        Me.PanelSelectIfbwSub.PerformLayout()
        Me.PanelSelectHpfSub.ResumeLayout(False)
        Me.PanelSelectHpfSub.PerformLayout()
        Me.PanelSelectLpfSub.ResumeLayout(False)
        Me.PanelSelectLpfSub.PerformLayout()
        Me.PanelSelectAgcSub.ResumeLayout(False)
        Me.PanelSelectAgcSub.PerformLayout()
        Me.PanelMenu.ResumeLayout(False)
        Me.PanelMater.ResumeLayout(False)
        CType(Me.PictureSignalMater, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureSignalMaterBk, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl.ResumeLayout(False)
        Me.PanelVol.ResumeLayout(False)
        Me.PanelSqueMode.ResumeLayout(False)
        CType(Me.PictureDialSque, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureDialVol, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelComMoni.ResumeLayout(False)
        Me.PanelKeyBack.ResumeLayout(False)
        CType(Me.PictureDial, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureDialBack, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
