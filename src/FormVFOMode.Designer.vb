<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormVFOMode
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormVFOMode))
        Me.TimerOpen = New System.Windows.Forms.Timer(Me.components)
        Me.LabelBer = New System.Windows.Forms.Label()
        Me.ComboVFOMode = New System.Windows.Forms.ComboBox()
        Me.LabelDispVfoMsg3 = New System.Windows.Forms.Label()
        Me.LabelDispVfoMsg1 = New System.Windows.Forms.Label()
        Me.LabelDispVfoMsg2 = New System.Windows.Forms.Label()
        Me.ComboHzStep = New System.Windows.Forms.ComboBox()
        Me.PanelAuMode = New System.Windows.Forms.Panel()
        Me.RadioAu0 = New System.Windows.Forms.RadioButton()
        Me.RadioAu1 = New System.Windows.Forms.RadioButton()
        Me.LabelDispVfoMsg7 = New System.Windows.Forms.Label()
        Me.ComboIfbw = New System.Windows.Forms.ComboBox()
        Me.LabelDispVfoMsg6 = New System.Windows.Forms.Label()
        Me.PanelRfAmp = New System.Windows.Forms.Panel()
        Me.RadioRfAmp1 = New System.Windows.Forms.RadioButton()
        Me.RadioRfAmp0 = New System.Windows.Forms.RadioButton()
        Me.LabelDispVfoMsg4 = New System.Windows.Forms.Label()
        Me.PanelDispVFO = New System.Windows.Forms.Panel()
        Me.ComboCw = New System.Windows.Forms.ComboBox()
        Me.LabelDispVfoMsg14 = New System.Windows.Forms.Label()
        Me.LabelDispVfoMsg13 = New System.Windows.Forms.Label()
        Me.PanelPpMode = New System.Windows.Forms.Panel()
        Me.RadioPp1 = New System.Windows.Forms.RadioButton()
        Me.RadioPp0 = New System.Windows.Forms.RadioButton()
        Me.ComboDelayTime = New System.Windows.Forms.ComboBox()
        Me.LabelDispVfoMsg12 = New System.Windows.Forms.Label()
        Me.ComboHpf = New System.Windows.Forms.ComboBox()
        Me.LabelDispVfoMsg8 = New System.Windows.Forms.Label()
        Me.ComboAgc = New System.Windows.Forms.ComboBox()
        Me.LabelDispVfoMsg11 = New System.Windows.Forms.Label()
        Me.ComboDeEmphasis = New System.Windows.Forms.ComboBox()
        Me.LabelDispVfoMsg10 = New System.Windows.Forms.Label()
        Me.ComboLpf = New System.Windows.Forms.ComboBox()
        Me.LabelDispVfoMsg9 = New System.Windows.Forms.Label()
        Me.PanelAuMode.SuspendLayout()
        Me.PanelRfAmp.SuspendLayout()
        Me.PanelDispVFO.SuspendLayout()
        Me.PanelPpMode.SuspendLayout()
        Me.SuspendLayout()
        '
        'LabelBer
        '
        Me.LabelBer.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelBer.BackColor = System.Drawing.Color.Black
        Me.LabelBer.Location = New System.Drawing.Point(0, 0)
        Me.LabelBer.Name = "LabelBer"
        Me.LabelBer.Size = New System.Drawing.Size(841, 2)
        Me.LabelBer.TabIndex = 1
        '
        'ComboVFOMode
        '
        Me.ComboVFOMode.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ComboVFOMode.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboVFOMode.ForeColor = System.Drawing.Color.White
        Me.ComboVFOMode.FormattingEnabled = True
        Me.ComboVFOMode.ItemHeight = 16
        Me.ComboVFOMode.Items.AddRange(New Object() {"A", "B", "C", "D", "E", "F"})
        Me.ComboVFOMode.Location = New System.Drawing.Point(49, 8)
        Me.ComboVFOMode.Name = "ComboVFOMode"
        Me.ComboVFOMode.Size = New System.Drawing.Size(45, 24)
        Me.ComboVFOMode.TabIndex = 0
        Me.ComboVFOMode.TabStop = False
        '
        'LabelDispVfoMsg3
        '
        Me.LabelDispVfoMsg3.AutoSize = True
        Me.LabelDispVfoMsg3.BackColor = System.Drawing.Color.Transparent
        Me.LabelDispVfoMsg3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDispVfoMsg3.ForeColor = System.Drawing.Color.White
        Me.LabelDispVfoMsg3.Location = New System.Drawing.Point(243, 12)
        Me.LabelDispVfoMsg3.Name = "LabelDispVfoMsg3"
        Me.LabelDispVfoMsg3.Size = New System.Drawing.Size(31, 16)
        Me.LabelDispVfoMsg3.TabIndex = 13
        Me.LabelDispVfoMsg3.Text = "kHz"
        '
        'LabelDispVfoMsg1
        '
        Me.LabelDispVfoMsg1.AutoSize = True
        Me.LabelDispVfoMsg1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDispVfoMsg1.ForeColor = System.Drawing.Color.White
        Me.LabelDispVfoMsg1.Location = New System.Drawing.Point(7, 11)
        Me.LabelDispVfoMsg1.Name = "LabelDispVfoMsg1"
        Me.LabelDispVfoMsg1.Size = New System.Drawing.Size(35, 16)
        Me.LabelDispVfoMsg1.TabIndex = 24
        Me.LabelDispVfoMsg1.Text = "VFO"
        '
        'LabelDispVfoMsg2
        '
        Me.LabelDispVfoMsg2.AutoSize = True
        Me.LabelDispVfoMsg2.BackColor = System.Drawing.Color.Transparent
        Me.LabelDispVfoMsg2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDispVfoMsg2.ForeColor = System.Drawing.Color.White
        Me.LabelDispVfoMsg2.Location = New System.Drawing.Point(111, 13)
        Me.LabelDispVfoMsg2.Name = "LabelDispVfoMsg2"
        Me.LabelDispVfoMsg2.Size = New System.Drawing.Size(42, 16)
        Me.LabelDispVfoMsg2.TabIndex = 11
        Me.LabelDispVfoMsg2.Text = "STEP"
        '
        'ComboHzStep
        '
        Me.ComboHzStep.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ComboHzStep.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboHzStep.ForeColor = System.Drawing.Color.White
        Me.ComboHzStep.FormattingEnabled = True
        Me.ComboHzStep.Location = New System.Drawing.Point(154, 9)
        Me.ComboHzStep.Name = "ComboHzStep"
        Me.ComboHzStep.Size = New System.Drawing.Size(89, 24)
        Me.ComboHzStep.TabIndex = 1
        Me.ComboHzStep.TabStop = False
        '
        'PanelAuMode
        '
        Me.PanelAuMode.Controls.Add(Me.RadioAu0)
        Me.PanelAuMode.Controls.Add(Me.RadioAu1)
        Me.PanelAuMode.Location = New System.Drawing.Point(322, 9)
        Me.PanelAuMode.Name = "PanelAuMode"
        Me.PanelAuMode.Size = New System.Drawing.Size(98, 28)
        Me.PanelAuMode.TabIndex = 3
        '
        'RadioAu0
        '
        Me.RadioAu0.Appearance = System.Windows.Forms.Appearance.Button
        Me.RadioAu0.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.RadioAu0.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.RadioAu0.Checked = True
        Me.RadioAu0.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioAu0.ForeColor = System.Drawing.Color.White
        Me.RadioAu0.Location = New System.Drawing.Point(0, 0)
        Me.RadioAu0.Name = "RadioAu0"
        Me.RadioAu0.Size = New System.Drawing.Size(47, 25)
        Me.RadioAu0.TabIndex = 0
        Me.RadioAu0.TabStop = True
        Me.RadioAu0.Text = "ON"
        Me.RadioAu0.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RadioAu0.UseVisualStyleBackColor = False
        '
        'RadioAu1
        '
        Me.RadioAu1.Appearance = System.Windows.Forms.Appearance.Button
        Me.RadioAu1.BackColor = System.Drawing.Color.Gray
        Me.RadioAu1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.RadioAu1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioAu1.ForeColor = System.Drawing.Color.White
        Me.RadioAu1.Location = New System.Drawing.Point(44, 0)
        Me.RadioAu1.Name = "RadioAu1"
        Me.RadioAu1.Size = New System.Drawing.Size(47, 25)
        Me.RadioAu1.TabIndex = 1
        Me.RadioAu1.Text = "OFF"
        Me.RadioAu1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RadioAu1.UseVisualStyleBackColor = False
        '
        'LabelDispVfoMsg7
        '
        Me.LabelDispVfoMsg7.AutoSize = True
        Me.LabelDispVfoMsg7.BackColor = System.Drawing.Color.Transparent
        Me.LabelDispVfoMsg7.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDispVfoMsg7.ForeColor = System.Drawing.Color.White
        Me.LabelDispVfoMsg7.Location = New System.Drawing.Point(431, 11)
        Me.LabelDispVfoMsg7.Name = "LabelDispVfoMsg7"
        Me.LabelDispVfoMsg7.Size = New System.Drawing.Size(42, 16)
        Me.LabelDispVfoMsg7.TabIndex = 71
        Me.LabelDispVfoMsg7.Text = "IFBW"
        '
        'ComboIfbw
        '
        Me.ComboIfbw.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ComboIfbw.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboIfbw.ForeColor = System.Drawing.Color.White
        Me.ComboIfbw.FormattingEnabled = True
        Me.ComboIfbw.ItemHeight = 16
        Me.ComboIfbw.Location = New System.Drawing.Point(473, 8)
        Me.ComboIfbw.Name = "ComboIfbw"
        Me.ComboIfbw.Size = New System.Drawing.Size(66, 24)
        Me.ComboIfbw.TabIndex = 5
        Me.ComboIfbw.TabStop = False
        '
        'LabelDispVfoMsg6
        '
        Me.LabelDispVfoMsg6.AutoSize = True
        Me.LabelDispVfoMsg6.BackColor = System.Drawing.Color.Transparent
        Me.LabelDispVfoMsg6.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDispVfoMsg6.ForeColor = System.Drawing.Color.White
        Me.LabelDispVfoMsg6.Location = New System.Drawing.Point(281, 12)
        Me.LabelDispVfoMsg6.Name = "LabelDispVfoMsg6"
        Me.LabelDispVfoMsg6.Size = New System.Drawing.Size(44, 16)
        Me.LabelDispVfoMsg6.TabIndex = 73
        Me.LabelDispVfoMsg6.Text = "AUTO"
        '
        'PanelRfAmp
        '
        Me.PanelRfAmp.Controls.Add(Me.RadioRfAmp1)
        Me.PanelRfAmp.Controls.Add(Me.RadioRfAmp0)
        Me.PanelRfAmp.Location = New System.Drawing.Point(692, 42)
        Me.PanelRfAmp.Name = "PanelRfAmp"
        Me.PanelRfAmp.Size = New System.Drawing.Size(101, 28)
        Me.PanelRfAmp.TabIndex = 4
        Me.PanelRfAmp.Visible = False
        '
        'RadioRfAmp1
        '
        Me.RadioRfAmp1.Appearance = System.Windows.Forms.Appearance.Button
        Me.RadioRfAmp1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.RadioRfAmp1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.RadioRfAmp1.Checked = True
        Me.RadioRfAmp1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioRfAmp1.ForeColor = System.Drawing.Color.White
        Me.RadioRfAmp1.Location = New System.Drawing.Point(0, 0)
        Me.RadioRfAmp1.Name = "RadioRfAmp1"
        Me.RadioRfAmp1.Size = New System.Drawing.Size(47, 25)
        Me.RadioRfAmp1.TabIndex = 0
        Me.RadioRfAmp1.TabStop = True
        Me.RadioRfAmp1.Text = "ON"
        Me.RadioRfAmp1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RadioRfAmp1.UseVisualStyleBackColor = False
        '
        'RadioRfAmp0
        '
        Me.RadioRfAmp0.Appearance = System.Windows.Forms.Appearance.Button
        Me.RadioRfAmp0.BackColor = System.Drawing.Color.Gray
        Me.RadioRfAmp0.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.RadioRfAmp0.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioRfAmp0.ForeColor = System.Drawing.Color.White
        Me.RadioRfAmp0.Location = New System.Drawing.Point(45, 0)
        Me.RadioRfAmp0.Name = "RadioRfAmp0"
        Me.RadioRfAmp0.Size = New System.Drawing.Size(47, 25)
        Me.RadioRfAmp0.TabIndex = 1
        Me.RadioRfAmp0.Text = "OFF"
        Me.RadioRfAmp0.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RadioRfAmp0.UseVisualStyleBackColor = False
        '
        'LabelDispVfoMsg4
        '
        Me.LabelDispVfoMsg4.AutoSize = True
        Me.LabelDispVfoMsg4.BackColor = System.Drawing.Color.Transparent
        Me.LabelDispVfoMsg4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDispVfoMsg4.ForeColor = System.Drawing.Color.White
        Me.LabelDispVfoMsg4.Location = New System.Drawing.Point(636, 45)
        Me.LabelDispVfoMsg4.Name = "LabelDispVfoMsg4"
        Me.LabelDispVfoMsg4.Size = New System.Drawing.Size(58, 16)
        Me.LabelDispVfoMsg4.TabIndex = 76
        Me.LabelDispVfoMsg4.Text = "RF AMP"
        Me.LabelDispVfoMsg4.Visible = False
        '
        'PanelDispVFO
        '
        Me.PanelDispVFO.BackColor = System.Drawing.Color.Black
        Me.PanelDispVFO.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelDispVFO.Controls.Add(Me.ComboCw)
        Me.PanelDispVFO.Controls.Add(Me.LabelDispVfoMsg14)
        Me.PanelDispVFO.Controls.Add(Me.LabelDispVfoMsg13)
        Me.PanelDispVFO.Controls.Add(Me.PanelPpMode)
        Me.PanelDispVFO.Controls.Add(Me.ComboDelayTime)
        Me.PanelDispVFO.Controls.Add(Me.LabelDispVfoMsg12)
        Me.PanelDispVFO.Controls.Add(Me.ComboHpf)
        Me.PanelDispVFO.Controls.Add(Me.LabelDispVfoMsg8)
        Me.PanelDispVFO.Controls.Add(Me.ComboAgc)
        Me.PanelDispVFO.Controls.Add(Me.LabelDispVfoMsg11)
        Me.PanelDispVFO.Controls.Add(Me.ComboDeEmphasis)
        Me.PanelDispVFO.Controls.Add(Me.LabelDispVfoMsg10)
        Me.PanelDispVFO.Controls.Add(Me.ComboLpf)
        Me.PanelDispVFO.Controls.Add(Me.LabelDispVfoMsg9)
        Me.PanelDispVFO.Controls.Add(Me.LabelDispVfoMsg4)
        Me.PanelDispVFO.Controls.Add(Me.PanelRfAmp)
        Me.PanelDispVFO.Controls.Add(Me.LabelDispVfoMsg6)
        Me.PanelDispVFO.Controls.Add(Me.ComboIfbw)
        Me.PanelDispVFO.Controls.Add(Me.LabelDispVfoMsg7)
        Me.PanelDispVFO.Controls.Add(Me.PanelAuMode)
        Me.PanelDispVFO.Controls.Add(Me.ComboHzStep)
        Me.PanelDispVFO.Controls.Add(Me.LabelDispVfoMsg2)
        Me.PanelDispVFO.Controls.Add(Me.LabelDispVfoMsg1)
        Me.PanelDispVFO.Controls.Add(Me.LabelDispVfoMsg3)
        Me.PanelDispVFO.Controls.Add(Me.ComboVFOMode)
        Me.PanelDispVFO.Location = New System.Drawing.Point(12, 7)
        Me.PanelDispVFO.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.PanelDispVFO.Name = "PanelDispVFO"
        Me.PanelDispVFO.Size = New System.Drawing.Size(817, 76)
        Me.PanelDispVFO.TabIndex = 0
        '
        'ComboCw
        '
        Me.ComboCw.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ComboCw.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboCw.ForeColor = System.Drawing.Color.White
        Me.ComboCw.FormattingEnabled = True
        Me.ComboCw.ItemHeight = 16
        Me.ComboCw.Location = New System.Drawing.Point(545, 42)
        Me.ComboCw.Name = "ComboCw"
        Me.ComboCw.Size = New System.Drawing.Size(66, 24)
        Me.ComboCw.TabIndex = 94
        Me.ComboCw.TabStop = False
        '
        'LabelDispVfoMsg14
        '
        Me.LabelDispVfoMsg14.AutoSize = True
        Me.LabelDispVfoMsg14.BackColor = System.Drawing.Color.Transparent
        Me.LabelDispVfoMsg14.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDispVfoMsg14.ForeColor = System.Drawing.Color.White
        Me.LabelDispVfoMsg14.Location = New System.Drawing.Point(513, 45)
        Me.LabelDispVfoMsg14.Name = "LabelDispVfoMsg14"
        Me.LabelDispVfoMsg14.Size = New System.Drawing.Size(30, 16)
        Me.LabelDispVfoMsg14.TabIndex = 95
        Me.LabelDispVfoMsg14.Text = "CW"
        '
        'LabelDispVfoMsg13
        '
        Me.LabelDispVfoMsg13.AutoSize = True
        Me.LabelDispVfoMsg13.BackColor = System.Drawing.Color.Transparent
        Me.LabelDispVfoMsg13.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDispVfoMsg13.ForeColor = System.Drawing.Color.White
        Me.LabelDispVfoMsg13.Location = New System.Drawing.Point(373, 45)
        Me.LabelDispVfoMsg13.Name = "LabelDispVfoMsg13"
        Me.LabelDispVfoMsg13.Size = New System.Drawing.Size(26, 16)
        Me.LabelDispVfoMsg13.TabIndex = 93
        Me.LabelDispVfoMsg13.Text = "PP"
        '
        'PanelPpMode
        '
        Me.PanelPpMode.Controls.Add(Me.RadioPp1)
        Me.PanelPpMode.Controls.Add(Me.RadioPp0)
        Me.PanelPpMode.Location = New System.Drawing.Point(399, 42)
        Me.PanelPpMode.Name = "PanelPpMode"
        Me.PanelPpMode.Size = New System.Drawing.Size(98, 28)
        Me.PanelPpMode.TabIndex = 92
        '
        'RadioPp1
        '
        Me.RadioPp1.Appearance = System.Windows.Forms.Appearance.Button
        Me.RadioPp1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.RadioPp1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.RadioPp1.Checked = True
        Me.RadioPp1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioPp1.ForeColor = System.Drawing.Color.White
        Me.RadioPp1.Location = New System.Drawing.Point(0, 0)
        Me.RadioPp1.Name = "RadioPp1"
        Me.RadioPp1.Size = New System.Drawing.Size(47, 25)
        Me.RadioPp1.TabIndex = 0
        Me.RadioPp1.TabStop = True
        Me.RadioPp1.Text = "ON"
        Me.RadioPp1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RadioPp1.UseVisualStyleBackColor = False
        '
        'RadioPp0
        '
        Me.RadioPp0.Appearance = System.Windows.Forms.Appearance.Button
        Me.RadioPp0.BackColor = System.Drawing.Color.Gray
        Me.RadioPp0.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.RadioPp0.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioPp0.ForeColor = System.Drawing.Color.White
        Me.RadioPp0.Location = New System.Drawing.Point(44, 0)
        Me.RadioPp0.Name = "RadioPp0"
        Me.RadioPp0.Size = New System.Drawing.Size(47, 25)
        Me.RadioPp0.TabIndex = 1
        Me.RadioPp0.Text = "OFF"
        Me.RadioPp0.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RadioPp0.UseVisualStyleBackColor = False
        '
        'ComboDelayTime
        '
        Me.ComboDelayTime.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ComboDelayTime.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboDelayTime.ForeColor = System.Drawing.Color.White
        Me.ComboDelayTime.FormattingEnabled = True
        Me.ComboDelayTime.ItemHeight = 16
        Me.ComboDelayTime.Location = New System.Drawing.Point(290, 42)
        Me.ComboDelayTime.Name = "ComboDelayTime"
        Me.ComboDelayTime.Size = New System.Drawing.Size(66, 24)
        Me.ComboDelayTime.TabIndex = 90
        Me.ComboDelayTime.TabStop = False
        '
        'LabelDispVfoMsg12
        '
        Me.LabelDispVfoMsg12.AutoSize = True
        Me.LabelDispVfoMsg12.BackColor = System.Drawing.Color.Transparent
        Me.LabelDispVfoMsg12.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDispVfoMsg12.ForeColor = System.Drawing.Color.White
        Me.LabelDispVfoMsg12.Location = New System.Drawing.Point(250, 45)
        Me.LabelDispVfoMsg12.Name = "LabelDispVfoMsg12"
        Me.LabelDispVfoMsg12.Size = New System.Drawing.Size(39, 16)
        Me.LabelDispVfoMsg12.TabIndex = 91
        Me.LabelDispVfoMsg12.Text = "DT[s]"
        '
        'ComboHpf
        '
        Me.ComboHpf.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ComboHpf.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboHpf.ForeColor = System.Drawing.Color.White
        Me.ComboHpf.FormattingEnabled = True
        Me.ComboHpf.ItemHeight = 16
        Me.ComboHpf.Location = New System.Drawing.Point(593, 8)
        Me.ComboHpf.Name = "ComboHpf"
        Me.ComboHpf.Size = New System.Drawing.Size(66, 24)
        Me.ComboHpf.TabIndex = 6
        Me.ComboHpf.TabStop = False
        '
        'LabelDispVfoMsg8
        '
        Me.LabelDispVfoMsg8.AutoSize = True
        Me.LabelDispVfoMsg8.BackColor = System.Drawing.Color.Transparent
        Me.LabelDispVfoMsg8.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDispVfoMsg8.ForeColor = System.Drawing.Color.White
        Me.LabelDispVfoMsg8.Location = New System.Drawing.Point(557, 11)
        Me.LabelDispVfoMsg8.Name = "LabelDispVfoMsg8"
        Me.LabelDispVfoMsg8.Size = New System.Drawing.Size(34, 16)
        Me.LabelDispVfoMsg8.TabIndex = 89
        Me.LabelDispVfoMsg8.Text = "HPF"
        '
        'ComboAgc
        '
        Me.ComboAgc.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ComboAgc.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboAgc.ForeColor = System.Drawing.Color.White
        Me.ComboAgc.FormattingEnabled = True
        Me.ComboAgc.ItemHeight = 16
        Me.ComboAgc.Location = New System.Drawing.Point(168, 42)
        Me.ComboAgc.Name = "ComboAgc"
        Me.ComboAgc.Size = New System.Drawing.Size(66, 24)
        Me.ComboAgc.TabIndex = 9
        Me.ComboAgc.TabStop = False
        '
        'LabelDispVfoMsg11
        '
        Me.LabelDispVfoMsg11.AutoSize = True
        Me.LabelDispVfoMsg11.BackColor = System.Drawing.Color.Transparent
        Me.LabelDispVfoMsg11.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDispVfoMsg11.ForeColor = System.Drawing.Color.White
        Me.LabelDispVfoMsg11.Location = New System.Drawing.Point(132, 45)
        Me.LabelDispVfoMsg11.Name = "LabelDispVfoMsg11"
        Me.LabelDispVfoMsg11.Size = New System.Drawing.Size(36, 16)
        Me.LabelDispVfoMsg11.TabIndex = 87
        Me.LabelDispVfoMsg11.Text = "AGC"
        '
        'ComboDeEmphasis
        '
        Me.ComboDeEmphasis.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ComboDeEmphasis.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboDeEmphasis.ForeColor = System.Drawing.Color.White
        Me.ComboDeEmphasis.FormattingEnabled = True
        Me.ComboDeEmphasis.ItemHeight = 16
        Me.ComboDeEmphasis.Location = New System.Drawing.Point(48, 42)
        Me.ComboDeEmphasis.Name = "ComboDeEmphasis"
        Me.ComboDeEmphasis.Size = New System.Drawing.Size(66, 24)
        Me.ComboDeEmphasis.TabIndex = 8
        Me.ComboDeEmphasis.TabStop = False
        '
        'LabelDispVfoMsg10
        '
        Me.LabelDispVfoMsg10.AutoSize = True
        Me.LabelDispVfoMsg10.BackColor = System.Drawing.Color.Transparent
        Me.LabelDispVfoMsg10.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDispVfoMsg10.ForeColor = System.Drawing.Color.White
        Me.LabelDispVfoMsg10.Location = New System.Drawing.Point(8, 45)
        Me.LabelDispVfoMsg10.Name = "LabelDispVfoMsg10"
        Me.LabelDispVfoMsg10.Size = New System.Drawing.Size(37, 16)
        Me.LabelDispVfoMsg10.TabIndex = 86
        Me.LabelDispVfoMsg10.Text = "DE-E"
        '
        'ComboLpf
        '
        Me.ComboLpf.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ComboLpf.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboLpf.ForeColor = System.Drawing.Color.White
        Me.ComboLpf.FormattingEnabled = True
        Me.ComboLpf.ItemHeight = 16
        Me.ComboLpf.Location = New System.Drawing.Point(708, 8)
        Me.ComboLpf.Name = "ComboLpf"
        Me.ComboLpf.Size = New System.Drawing.Size(66, 24)
        Me.ComboLpf.TabIndex = 7
        Me.ComboLpf.TabStop = False
        '
        'LabelDispVfoMsg9
        '
        Me.LabelDispVfoMsg9.AutoSize = True
        Me.LabelDispVfoMsg9.BackColor = System.Drawing.Color.Transparent
        Me.LabelDispVfoMsg9.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDispVfoMsg9.ForeColor = System.Drawing.Color.White
        Me.LabelDispVfoMsg9.Location = New System.Drawing.Point(672, 11)
        Me.LabelDispVfoMsg9.Name = "LabelDispVfoMsg9"
        Me.LabelDispVfoMsg9.Size = New System.Drawing.Size(33, 16)
        Me.LabelDispVfoMsg9.TabIndex = 85
        Me.LabelDispVfoMsg9.Text = "LPF"
        '
        'FormVFOMode
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.BackgroundImage = My.Resources.Resources.BackXSys
        Me.ClientSize = New System.Drawing.Size(841, 92)
        Me.ControlBox = False
        Me.Controls.Add(Me.LabelBer)
        Me.Controls.Add(Me.PanelDispVFO)
        Me.Enabled = False
        Me.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ForeColor = System.Drawing.Color.White
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormVFOMode"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ＶＦＯ設定"
        Me.PanelAuMode.ResumeLayout(False)
        Me.PanelRfAmp.ResumeLayout(False)
        Me.PanelDispVFO.ResumeLayout(False)
        Me.PanelDispVFO.PerformLayout()
        Me.PanelPpMode.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents TimerOpen As System.Windows.Forms.Timer
    Friend WithEvents LabelBer As System.Windows.Forms.Label
    Friend WithEvents LabelDispVfoMsg3 As System.Windows.Forms.Label
    Friend WithEvents LabelDispVfoMsg1 As System.Windows.Forms.Label
    Friend WithEvents LabelDispVfoMsg2 As System.Windows.Forms.Label
    Friend WithEvents ComboHzStep As System.Windows.Forms.ComboBox
    Friend WithEvents PanelAuMode As System.Windows.Forms.Panel
    Friend WithEvents RadioAu0 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioAu1 As System.Windows.Forms.RadioButton
    Friend WithEvents LabelDispVfoMsg7 As System.Windows.Forms.Label
    Friend WithEvents ComboIfbw As System.Windows.Forms.ComboBox
    Friend WithEvents LabelDispVfoMsg6 As System.Windows.Forms.Label
    Friend WithEvents PanelRfAmp As System.Windows.Forms.Panel
    Friend WithEvents RadioRfAmp1 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioRfAmp0 As System.Windows.Forms.RadioButton
    Friend WithEvents LabelDispVfoMsg4 As System.Windows.Forms.Label
    Friend WithEvents PanelDispVFO As System.Windows.Forms.Panel
    Friend WithEvents ComboAgc As System.Windows.Forms.ComboBox
    Friend WithEvents LabelDispVfoMsg11 As System.Windows.Forms.Label
    Friend WithEvents ComboDeEmphasis As System.Windows.Forms.ComboBox
    Friend WithEvents LabelDispVfoMsg10 As System.Windows.Forms.Label
    Friend WithEvents ComboLpf As System.Windows.Forms.ComboBox
    Friend WithEvents LabelDispVfoMsg9 As System.Windows.Forms.Label
    Friend WithEvents ComboHpf As System.Windows.Forms.ComboBox
    Friend WithEvents LabelDispVfoMsg8 As System.Windows.Forms.Label
    Public WithEvents ComboVFOMode As System.Windows.Forms.ComboBox
    Friend WithEvents ComboDelayTime As System.Windows.Forms.ComboBox
    Friend WithEvents LabelDispVfoMsg12 As System.Windows.Forms.Label
    Friend WithEvents LabelDispVfoMsg13 As System.Windows.Forms.Label
    Friend WithEvents PanelPpMode As System.Windows.Forms.Panel
    Friend WithEvents RadioPp1 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioPp0 As System.Windows.Forms.RadioButton
    Friend WithEvents ComboCw As System.Windows.Forms.ComboBox
    Friend WithEvents LabelDispVfoMsg14 As System.Windows.Forms.Label
End Class
