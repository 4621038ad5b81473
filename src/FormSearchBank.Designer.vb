Partial Class FormSearchBank
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormSearchBank))
        Me.DataGridViewBank = New System.Windows.Forms.DataGridView
        Me.seSearchBk = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.seSearchSL = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.seSearchSU = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.seSearchAU = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.seSearchSJ = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.seSearchST = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.seSearchMD = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.seSearchBW = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.seSearchHP = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.seSearchLP = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.seSearchEN = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.seSearchAC = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PanelDispSearch = New System.Windows.Forms.Panel
        Me.TextBankText = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.PanelBankSj = New System.Windows.Forms.Panel
        Me.RadioBankSj0 = New System.Windows.Forms.RadioButton
        Me.RadioBankSj1 = New System.Windows.Forms.RadioButton
        Me.ComboBankAgc = New System.Windows.Forms.ComboBox
        Me.LabelSearchMsg17 = New System.Windows.Forms.Label
        Me.ComboBankDeEmphasis = New System.Windows.Forms.ComboBox
        Me.LabelSearchMsg16 = New System.Windows.Forms.Label
        Me.ComboBankLpf = New System.Windows.Forms.ComboBox
        Me.LabelSearchMsg15 = New System.Windows.Forms.Label
        Me.ComboBankHpf = New System.Windows.Forms.ComboBox
        Me.LabelSearchMsg14 = New System.Windows.Forms.Label
        Me.ComboBankIfbw = New System.Windows.Forms.ComboBox
        Me.LabelSearchMsg12 = New System.Windows.Forms.Label
        Me.LabelSearchMsg18 = New System.Windows.Forms.Label
        Me.PanelBankAu = New System.Windows.Forms.Panel
        Me.RadioBankAu0 = New System.Windows.Forms.RadioButton
        Me.RadioBankAu1 = New System.Windows.Forms.RadioButton
        Me.TextBankHFreq = New System.Windows.Forms.TextBox
        Me.TextBankLFreq = New System.Windows.Forms.TextBox
        Me.LabelSearchMsg10 = New System.Windows.Forms.Label
        Me.LabelSearchMsg9 = New System.Windows.Forms.Label
        Me.LabelSearchMsg8 = New System.Windows.Forms.Label
        Me.LabelSearchMsg2 = New System.Windows.Forms.Label
        Me.LabelSearchMsg7 = New System.Windows.Forms.Label
        Me.ComboBankHzStep = New System.Windows.Forms.ComboBox
        Me.LabelSearchMsg5 = New System.Windows.Forms.Label
        Me.LabelSearchMsg6 = New System.Windows.Forms.Label
        Me.LabelSearchMsg4 = New System.Windows.Forms.Label
        Me.LabelSearchMsg3 = New System.Windows.Forms.Label
        Me.PanelBankMode = New System.Windows.Forms.Panel
        Me.RadioBankMode1 = New System.Windows.Forms.RadioButton
        Me.RadioBankMode7 = New System.Windows.Forms.RadioButton
        Me.RadioBankMode6 = New System.Windows.Forms.RadioButton
        Me.RadioBankMode5 = New System.Windows.Forms.RadioButton
        Me.RadioBankMode4 = New System.Windows.Forms.RadioButton
        Me.RadioBankMode3 = New System.Windows.Forms.RadioButton
        Me.RadioBankMode2 = New System.Windows.Forms.RadioButton
        Me.RadioBankMode0 = New System.Windows.Forms.RadioButton
        Me.PanelBankAtt = New System.Windows.Forms.Panel
        Me.RadioBankAttAuto = New System.Windows.Forms.RadioButton
        Me.RadioBankAtt30 = New System.Windows.Forms.RadioButton
        Me.RadioBankAtt20 = New System.Windows.Forms.RadioButton
        Me.RadioBankAtt0 = New System.Windows.Forms.RadioButton
        Me.RadioBankAtt10 = New System.Windows.Forms.RadioButton
        Me.ButtonBankSend = New System.Windows.Forms.Button
        Me.TimerOpen = New System.Windows.Forms.Timer(Me.components)
        Me.LabelBer = New System.Windows.Forms.Label
        CType(Me.DataGridViewBank, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelDispSearch.SuspendLayout()
        Me.PanelBankSj.SuspendLayout()
        Me.PanelBankAu.SuspendLayout()
        Me.PanelBankMode.SuspendLayout()
        Me.PanelBankAtt.SuspendLayout()
        Me.SuspendLayout()
        '
        'DataGridViewBank
        '
        Me.DataGridViewBank.AllowUserToAddRows = False
        Me.DataGridViewBank.AllowUserToDeleteRows = False
        Me.DataGridViewBank.AllowUserToResizeColumns = False
        Me.DataGridViewBank.AllowUserToResizeRows = False
        Me.DataGridViewBank.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DataGridViewBank.BackgroundColor = System.Drawing.Color.Gainsboro
        Me.DataGridViewBank.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DataGridViewBank.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        Me.DataGridViewBank.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DataGridViewBank.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.seSearchBk, Me.seSearchSL, Me.seSearchSU, Me.seSearchAU, Me.seSearchSJ, Me.seSearchST, Me.seSearchMD, Me.seSearchBW, Me.seSearchHP, Me.seSearchLP, Me.seSearchEN, Me.seSearchAC, Me.Column2, Me.Column3})
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewBank.DefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridViewBank.Location = New System.Drawing.Point(12, 10)
        Me.DataGridViewBank.MultiSelect = False
        Me.DataGridViewBank.Name = "DataGridViewBank"
        Me.DataGridViewBank.ReadOnly = True
        Me.DataGridViewBank.RowHeadersVisible = False
        Me.DataGridViewBank.RowTemplate.Height = 21
        Me.DataGridViewBank.RowTemplate.ReadOnly = True
        Me.DataGridViewBank.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridViewBank.ShowEditingIcon = False
        Me.DataGridViewBank.Size = New System.Drawing.Size(817, 151)
        Me.DataGridViewBank.TabIndex = 0
        Me.DataGridViewBank.TabStop = False
        '
        'seSearchBk
        '
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Black
        Me.seSearchBk.DefaultCellStyle = DataGridViewCellStyle2
        Me.seSearchBk.FillWeight = 6.906139!
        Me.seSearchBk.HeaderText = "BK"
        Me.seSearchBk.MaxInputLength = 2
        Me.seSearchBk.Name = "seSearchBk"
        Me.seSearchBk.ReadOnly = True
        '
        'seSearchSL
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Black
        Me.seSearchSL.DefaultCellStyle = DataGridViewCellStyle3
        Me.seSearchSL.FillWeight = 18.0!
        Me.seSearchSL.HeaderText = "START[MHz]"
        Me.seSearchSL.MaxInputLength = 11
        Me.seSearchSL.Name = "seSearchSL"
        Me.seSearchSL.ReadOnly = True
        Me.seSearchSL.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'seSearchSU
        '
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.Black
        Me.seSearchSU.DefaultCellStyle = DataGridViewCellStyle4
        Me.seSearchSU.FillWeight = 18.0!
        Me.seSearchSU.HeaderText = "END[MHz]"
        Me.seSearchSU.MaxInputLength = 11
        Me.seSearchSU.Name = "seSearchSU"
        Me.seSearchSU.ReadOnly = True
        '
        'seSearchAU
        '
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.Black
        Me.seSearchAU.DefaultCellStyle = DataGridViewCellStyle5
        Me.seSearchAU.FillWeight = 10.0!
        Me.seSearchAU.HeaderText = "AUTO"
        Me.seSearchAU.MaxInputLength = 3
        Me.seSearchAU.Name = "seSearchAU"
        Me.seSearchAU.ReadOnly = True
        Me.seSearchAU.Visible = False
        '
        'seSearchSJ
        '
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle6.ForeColor = System.Drawing.Color.Black
        Me.seSearchSJ.DefaultCellStyle = DataGridViewCellStyle6
        Me.seSearchSJ.FillWeight = 11.51023!
        Me.seSearchSJ.HeaderText = "S.ADJ"
        Me.seSearchSJ.MaxInputLength = 3
        Me.seSearchSJ.Name = "seSearchSJ"
        Me.seSearchSJ.ReadOnly = True
        '
        'seSearchST
        '
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle7.ForeColor = System.Drawing.Color.Black
        Me.seSearchST.DefaultCellStyle = DataGridViewCellStyle7
        Me.seSearchST.FillWeight = 14.7773!
        Me.seSearchST.HeaderText = "STEP[kHz]"
        Me.seSearchST.MaxInputLength = 8
        Me.seSearchST.Name = "seSearchST"
        Me.seSearchST.ReadOnly = True
        '
        'seSearchMD
        '
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle8.ForeColor = System.Drawing.Color.Black
        Me.seSearchMD.DefaultCellStyle = DataGridViewCellStyle8
        Me.seSearchMD.FillWeight = 13.81227!
        Me.seSearchMD.HeaderText = "MODE"
        Me.seSearchMD.MaxInputLength = 4
        Me.seSearchMD.Name = "seSearchMD"
        Me.seSearchMD.ReadOnly = True
        '
        'seSearchBW
        '
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle9.ForeColor = System.Drawing.Color.Black
        Me.seSearchBW.DefaultCellStyle = DataGridViewCellStyle9
        Me.seSearchBW.FillWeight = 13.81227!
        Me.seSearchBW.HeaderText = "IFBW[kHz]"
        Me.seSearchBW.MaxInputLength = 3
        Me.seSearchBW.Name = "seSearchBW"
        Me.seSearchBW.ReadOnly = True
        '
        'seSearchHP
        '
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle10.ForeColor = System.Drawing.Color.Black
        Me.seSearchHP.DefaultCellStyle = DataGridViewCellStyle10
        Me.seSearchHP.FillWeight = 13.81227!
        Me.seSearchHP.HeaderText = "HPF[kHz]"
        Me.seSearchHP.MaxInputLength = 6
        Me.seSearchHP.Name = "seSearchHP"
        Me.seSearchHP.ReadOnly = True
        '
        'seSearchLP
        '
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle11.ForeColor = System.Drawing.Color.Black
        Me.seSearchLP.DefaultCellStyle = DataGridViewCellStyle11
        Me.seSearchLP.FillWeight = 13.81227!
        Me.seSearchLP.HeaderText = "LPF[kHz]"
        Me.seSearchLP.MaxInputLength = 4
        Me.seSearchLP.Name = "seSearchLP"
        Me.seSearchLP.ReadOnly = True
        '
        'seSearchEN
        '
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle12.ForeColor = System.Drawing.Color.Black
        Me.seSearchEN.DefaultCellStyle = DataGridViewCellStyle12
        Me.seSearchEN.FillWeight = 11.51023!
        Me.seSearchEN.HeaderText = "DE-E"
        Me.seSearchEN.MaxInputLength = 5
        Me.seSearchEN.Name = "seSearchEN"
        Me.seSearchEN.ReadOnly = True
        '
        'seSearchAC
        '
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle13.ForeColor = System.Drawing.Color.Black
        Me.seSearchAC.DefaultCellStyle = DataGridViewCellStyle13
        Me.seSearchAC.FillWeight = 9.208184!
        Me.seSearchAC.HeaderText = "AGC"
        Me.seSearchAC.MaxInputLength = 5
        Me.seSearchAC.Name = "seSearchAC"
        Me.seSearchAC.ReadOnly = True
        '
        'Column2
        '
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle14.ForeColor = System.Drawing.Color.Black
        Me.Column2.DefaultCellStyle = DataGridViewCellStyle14
        Me.Column2.FillWeight = 9.170095!
        Me.Column2.HeaderText = "ATT"
        Me.Column2.MaxInputLength = 4
        Me.Column2.Name = "Column2"
        Me.Column2.ReadOnly = True
        '
        'Column3
        '
        DataGridViewCellStyle15.ForeColor = System.Drawing.Color.Black
        Me.Column3.DefaultCellStyle = DataGridViewCellStyle15
        Me.Column3.FillWeight = 22.0!
        Me.Column3.HeaderText = "Text"
        Me.Column3.MaxInputLength = 24
        Me.Column3.Name = "Column3"
        Me.Column3.ReadOnly = True
        '
        'PanelDispSearch
        '
        Me.PanelDispSearch.BackColor = System.Drawing.Color.Black
        Me.PanelDispSearch.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelDispSearch.Controls.Add(Me.TextBankText)
        Me.PanelDispSearch.Controls.Add(Me.Label1)
        Me.PanelDispSearch.Controls.Add(Me.PanelBankSj)
        Me.PanelDispSearch.Controls.Add(Me.ComboBankAgc)
        Me.PanelDispSearch.Controls.Add(Me.LabelSearchMsg17)
        Me.PanelDispSearch.Controls.Add(Me.ComboBankDeEmphasis)
        Me.PanelDispSearch.Controls.Add(Me.LabelSearchMsg16)
        Me.PanelDispSearch.Controls.Add(Me.ComboBankLpf)
        Me.PanelDispSearch.Controls.Add(Me.LabelSearchMsg15)
        Me.PanelDispSearch.Controls.Add(Me.ComboBankHpf)
        Me.PanelDispSearch.Controls.Add(Me.LabelSearchMsg14)
        Me.PanelDispSearch.Controls.Add(Me.ComboBankIfbw)
        Me.PanelDispSearch.Controls.Add(Me.LabelSearchMsg12)
        Me.PanelDispSearch.Controls.Add(Me.LabelSearchMsg18)
        Me.PanelDispSearch.Controls.Add(Me.PanelBankAu)
        Me.PanelDispSearch.Controls.Add(Me.TextBankHFreq)
        Me.PanelDispSearch.Controls.Add(Me.TextBankLFreq)
        Me.PanelDispSearch.Controls.Add(Me.LabelSearchMsg10)
        Me.PanelDispSearch.Controls.Add(Me.LabelSearchMsg9)
        Me.PanelDispSearch.Controls.Add(Me.LabelSearchMsg8)
        Me.PanelDispSearch.Controls.Add(Me.LabelSearchMsg2)
        Me.PanelDispSearch.Controls.Add(Me.LabelSearchMsg7)
        Me.PanelDispSearch.Controls.Add(Me.ComboBankHzStep)
        Me.PanelDispSearch.Controls.Add(Me.LabelSearchMsg5)
        Me.PanelDispSearch.Controls.Add(Me.LabelSearchMsg6)
        Me.PanelDispSearch.Controls.Add(Me.LabelSearchMsg4)
        Me.PanelDispSearch.Controls.Add(Me.LabelSearchMsg3)
        Me.PanelDispSearch.Controls.Add(Me.PanelBankMode)
        Me.PanelDispSearch.Controls.Add(Me.PanelBankAtt)
        Me.PanelDispSearch.Location = New System.Drawing.Point(12, 172)
        Me.PanelDispSearch.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.PanelDispSearch.Name = "PanelDispSearch"
        Me.PanelDispSearch.Size = New System.Drawing.Size(817, 111)
        Me.PanelDispSearch.TabIndex = 1
        Me.PanelDispSearch.TabStop = True
        '
        'TextBankText
        '
        Me.TextBankText.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TextBankText.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBankText.ForeColor = System.Drawing.Color.White
        Me.TextBankText.Location = New System.Drawing.Point(485, 72)
        Me.TextBankText.MaxLength = 24
        Me.TextBankText.Name = "TextBankText"
        Me.TextBankText.Size = New System.Drawing.Size(206, 26)
        Me.TextBankText.TabIndex = 11
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(402, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(46, 16)
        Me.Label1.TabIndex = 84
        Me.Label1.Text = "S-ADJ"
        '
        'PanelBankSj
        '
        Me.PanelBankSj.Controls.Add(Me.RadioBankSj0)
        Me.PanelBankSj.Controls.Add(Me.RadioBankSj1)
        Me.PanelBankSj.Location = New System.Drawing.Point(455, 8)
        Me.PanelBankSj.Name = "PanelBankSj"
        Me.PanelBankSj.Size = New System.Drawing.Size(96, 28)
        Me.PanelBankSj.TabIndex = 2
        '
        'RadioBankSj0
        '
        Me.RadioBankSj0.Appearance = System.Windows.Forms.Appearance.Button
        Me.RadioBankSj0.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.RadioBankSj0.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.RadioBankSj0.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioBankSj0.ForeColor = System.Drawing.Color.White
        Me.RadioBankSj0.Location = New System.Drawing.Point(0, 0)
        Me.RadioBankSj0.Name = "RadioBankSj0"
        Me.RadioBankSj0.Size = New System.Drawing.Size(45, 25)
        Me.RadioBankSj0.TabIndex = 0
        Me.RadioBankSj0.TabStop = True
        Me.RadioBankSj0.Text = "OFF"
        Me.RadioBankSj0.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RadioBankSj0.UseVisualStyleBackColor = False
        '
        'RadioBankSj1
        '
        Me.RadioBankSj1.Appearance = System.Windows.Forms.Appearance.Button
        Me.RadioBankSj1.BackColor = System.Drawing.Color.Gray
        Me.RadioBankSj1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.RadioBankSj1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioBankSj1.ForeColor = System.Drawing.Color.White
        Me.RadioBankSj1.Location = New System.Drawing.Point(44, 0)
        Me.RadioBankSj1.Name = "RadioBankSj1"
        Me.RadioBankSj1.Size = New System.Drawing.Size(45, 25)
        Me.RadioBankSj1.TabIndex = 1
        Me.RadioBankSj1.TabStop = True
        Me.RadioBankSj1.Text = "ON"
        Me.RadioBankSj1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RadioBankSj1.UseVisualStyleBackColor = False
        '
        'ComboBankAgc
        '
        Me.ComboBankAgc.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ComboBankAgc.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBankAgc.ForeColor = System.Drawing.Color.White
        Me.ComboBankAgc.FormattingEnabled = True
        Me.ComboBankAgc.Location = New System.Drawing.Point(63, 70)
        Me.ComboBankAgc.Name = "ComboBankAgc"
        Me.ComboBankAgc.Size = New System.Drawing.Size(66, 24)
        Me.ComboBankAgc.TabIndex = 9
        '
        'LabelSearchMsg17
        '
        Me.LabelSearchMsg17.AutoSize = True
        Me.LabelSearchMsg17.BackColor = System.Drawing.Color.Transparent
        Me.LabelSearchMsg17.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelSearchMsg17.ForeColor = System.Drawing.Color.White
        Me.LabelSearchMsg17.Location = New System.Drawing.Point(10, 75)
        Me.LabelSearchMsg17.Name = "LabelSearchMsg17"
        Me.LabelSearchMsg17.Size = New System.Drawing.Size(36, 16)
        Me.LabelSearchMsg17.TabIndex = 81
        Me.LabelSearchMsg17.Text = "AGC"
        '
        'ComboBankDeEmphasis
        '
        Me.ComboBankDeEmphasis.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ComboBankDeEmphasis.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBankDeEmphasis.ForeColor = System.Drawing.Color.White
        Me.ComboBankDeEmphasis.FormattingEnabled = True
        Me.ComboBankDeEmphasis.Location = New System.Drawing.Point(723, 39)
        Me.ComboBankDeEmphasis.Name = "ComboBankDeEmphasis"
        Me.ComboBankDeEmphasis.Size = New System.Drawing.Size(66, 24)
        Me.ComboBankDeEmphasis.TabIndex = 8
        '
        'LabelSearchMsg16
        '
        Me.LabelSearchMsg16.AutoSize = True
        Me.LabelSearchMsg16.BackColor = System.Drawing.Color.Transparent
        Me.LabelSearchMsg16.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelSearchMsg16.ForeColor = System.Drawing.Color.White
        Me.LabelSearchMsg16.Location = New System.Drawing.Point(683, 44)
        Me.LabelSearchMsg16.Name = "LabelSearchMsg16"
        Me.LabelSearchMsg16.Size = New System.Drawing.Size(37, 16)
        Me.LabelSearchMsg16.TabIndex = 79
        Me.LabelSearchMsg16.Text = "DE-E"
        '
        'ComboBankLpf
        '
        Me.ComboBankLpf.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ComboBankLpf.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBankLpf.ForeColor = System.Drawing.Color.White
        Me.ComboBankLpf.FormattingEnabled = True
        Me.ComboBankLpf.Location = New System.Drawing.Point(602, 38)
        Me.ComboBankLpf.Name = "ComboBankLpf"
        Me.ComboBankLpf.Size = New System.Drawing.Size(66, 24)
        Me.ComboBankLpf.TabIndex = 7
        '
        'LabelSearchMsg15
        '
        Me.LabelSearchMsg15.AutoSize = True
        Me.LabelSearchMsg15.BackColor = System.Drawing.Color.Transparent
        Me.LabelSearchMsg15.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelSearchMsg15.ForeColor = System.Drawing.Color.White
        Me.LabelSearchMsg15.Location = New System.Drawing.Point(562, 43)
        Me.LabelSearchMsg15.Name = "LabelSearchMsg15"
        Me.LabelSearchMsg15.Size = New System.Drawing.Size(33, 16)
        Me.LabelSearchMsg15.TabIndex = 77
        Me.LabelSearchMsg15.Text = "LPF"
        '
        'ComboBankHpf
        '
        Me.ComboBankHpf.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ComboBankHpf.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBankHpf.ForeColor = System.Drawing.Color.White
        Me.ComboBankHpf.FormattingEnabled = True
        Me.ComboBankHpf.Location = New System.Drawing.Point(482, 38)
        Me.ComboBankHpf.Name = "ComboBankHpf"
        Me.ComboBankHpf.Size = New System.Drawing.Size(66, 24)
        Me.ComboBankHpf.TabIndex = 6
        '
        'LabelSearchMsg14
        '
        Me.LabelSearchMsg14.AutoSize = True
        Me.LabelSearchMsg14.BackColor = System.Drawing.Color.Transparent
        Me.LabelSearchMsg14.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelSearchMsg14.ForeColor = System.Drawing.Color.White
        Me.LabelSearchMsg14.Location = New System.Drawing.Point(442, 43)
        Me.LabelSearchMsg14.Name = "LabelSearchMsg14"
        Me.LabelSearchMsg14.Size = New System.Drawing.Size(34, 16)
        Me.LabelSearchMsg14.TabIndex = 75
        Me.LabelSearchMsg14.Text = "HPF"
        '
        'ComboBankIfbw
        '
        Me.ComboBankIfbw.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ComboBankIfbw.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBankIfbw.ForeColor = System.Drawing.Color.White
        Me.ComboBankIfbw.FormattingEnabled = True
        Me.ComboBankIfbw.Location = New System.Drawing.Point(364, 39)
        Me.ComboBankIfbw.Name = "ComboBankIfbw"
        Me.ComboBankIfbw.Size = New System.Drawing.Size(66, 24)
        Me.ComboBankIfbw.TabIndex = 5
        '
        'LabelSearchMsg12
        '
        Me.LabelSearchMsg12.AutoSize = True
        Me.LabelSearchMsg12.BackColor = System.Drawing.Color.Transparent
        Me.LabelSearchMsg12.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelSearchMsg12.ForeColor = System.Drawing.Color.White
        Me.LabelSearchMsg12.Location = New System.Drawing.Point(314, 44)
        Me.LabelSearchMsg12.Name = "LabelSearchMsg12"
        Me.LabelSearchMsg12.Size = New System.Drawing.Size(42, 16)
        Me.LabelSearchMsg12.TabIndex = 73
        Me.LabelSearchMsg12.Text = "IFBW"
        '
        'LabelSearchMsg18
        '
        Me.LabelSearchMsg18.AutoSize = True
        Me.LabelSearchMsg18.BackColor = System.Drawing.Color.Transparent
        Me.LabelSearchMsg18.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelSearchMsg18.ForeColor = System.Drawing.Color.White
        Me.LabelSearchMsg18.Location = New System.Drawing.Point(638, 77)
        Me.LabelSearchMsg18.Name = "LabelSearchMsg18"
        Me.LabelSearchMsg18.Size = New System.Drawing.Size(44, 16)
        Me.LabelSearchMsg18.TabIndex = 72
        Me.LabelSearchMsg18.Text = "AUTO"
        Me.LabelSearchMsg18.Visible = False
        '
        'PanelBankAu
        '
        Me.PanelBankAu.Controls.Add(Me.RadioBankAu0)
        Me.PanelBankAu.Controls.Add(Me.RadioBankAu1)
        Me.PanelBankAu.Location = New System.Drawing.Point(688, 71)
        Me.PanelBankAu.Name = "PanelBankAu"
        Me.PanelBankAu.Size = New System.Drawing.Size(118, 28)
        Me.PanelBankAu.TabIndex = 12
        Me.PanelBankAu.Visible = False
        '
        'RadioBankAu0
        '
        Me.RadioBankAu0.Appearance = System.Windows.Forms.Appearance.Button
        Me.RadioBankAu0.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.RadioBankAu0.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.RadioBankAu0.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioBankAu0.ForeColor = System.Drawing.Color.White
        Me.RadioBankAu0.Location = New System.Drawing.Point(0, 0)
        Me.RadioBankAu0.Name = "RadioBankAu0"
        Me.RadioBankAu0.Size = New System.Drawing.Size(58, 25)
        Me.RadioBankAu0.TabIndex = 0
        Me.RadioBankAu0.Text = "ON"
        Me.RadioBankAu0.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RadioBankAu0.UseVisualStyleBackColor = False
        '
        'RadioBankAu1
        '
        Me.RadioBankAu1.Appearance = System.Windows.Forms.Appearance.Button
        Me.RadioBankAu1.BackColor = System.Drawing.Color.Gray
        Me.RadioBankAu1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.RadioBankAu1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioBankAu1.ForeColor = System.Drawing.Color.White
        Me.RadioBankAu1.Location = New System.Drawing.Point(56, 0)
        Me.RadioBankAu1.Name = "RadioBankAu1"
        Me.RadioBankAu1.Size = New System.Drawing.Size(58, 25)
        Me.RadioBankAu1.TabIndex = 1
        Me.RadioBankAu1.Text = "OFF"
        Me.RadioBankAu1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RadioBankAu1.UseVisualStyleBackColor = False
        '
        'TextBankHFreq
        '
        Me.TextBankHFreq.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TextBankHFreq.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBankHFreq.ForeColor = System.Drawing.Color.White
        Me.TextBankHFreq.Location = New System.Drawing.Point(248, 6)
        Me.TextBankHFreq.MaxLength = 11
        Me.TextBankHFreq.Name = "TextBankHFreq"
        Me.TextBankHFreq.Size = New System.Drawing.Size(104, 26)
        Me.TextBankHFreq.TabIndex = 1
        Me.TextBankHFreq.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBankLFreq
        '
        Me.TextBankLFreq.BackColor = System.Drawing.Color.White
        Me.TextBankLFreq.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBankLFreq.Location = New System.Drawing.Point(62, 6)
        Me.TextBankLFreq.MaxLength = 11
        Me.TextBankLFreq.Name = "TextBankLFreq"
        Me.TextBankLFreq.Size = New System.Drawing.Size(104, 26)
        Me.TextBankLFreq.TabIndex = 0
        Me.TextBankLFreq.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LabelSearchMsg10
        '
        Me.LabelSearchMsg10.AutoSize = True
        Me.LabelSearchMsg10.BackColor = System.Drawing.Color.Transparent
        Me.LabelSearchMsg10.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelSearchMsg10.ForeColor = System.Drawing.Color.White
        Me.LabelSearchMsg10.Location = New System.Drawing.Point(12, 43)
        Me.LabelSearchMsg10.Name = "LabelSearchMsg10"
        Me.LabelSearchMsg10.Size = New System.Drawing.Size(46, 16)
        Me.LabelSearchMsg10.TabIndex = 38
        Me.LabelSearchMsg10.Text = "MODE"
        '
        'LabelSearchMsg9
        '
        Me.LabelSearchMsg9.AutoSize = True
        Me.LabelSearchMsg9.BackColor = System.Drawing.Color.Transparent
        Me.LabelSearchMsg9.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelSearchMsg9.ForeColor = System.Drawing.Color.White
        Me.LabelSearchMsg9.Location = New System.Drawing.Point(213, 11)
        Me.LabelSearchMsg9.Name = "LabelSearchMsg9"
        Me.LabelSearchMsg9.Size = New System.Drawing.Size(34, 16)
        Me.LabelSearchMsg9.TabIndex = 35
        Me.LabelSearchMsg9.Text = "END"
        '
        'LabelSearchMsg8
        '
        Me.LabelSearchMsg8.AutoSize = True
        Me.LabelSearchMsg8.BackColor = System.Drawing.Color.Transparent
        Me.LabelSearchMsg8.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelSearchMsg8.ForeColor = System.Drawing.Color.White
        Me.LabelSearchMsg8.Location = New System.Drawing.Point(12, 10)
        Me.LabelSearchMsg8.Name = "LabelSearchMsg8"
        Me.LabelSearchMsg8.Size = New System.Drawing.Size(50, 16)
        Me.LabelSearchMsg8.TabIndex = 32
        Me.LabelSearchMsg8.Text = "START"
        '
        'LabelSearchMsg2
        '
        Me.LabelSearchMsg2.AutoSize = True
        Me.LabelSearchMsg2.BackColor = System.Drawing.Color.Transparent
        Me.LabelSearchMsg2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelSearchMsg2.ForeColor = System.Drawing.Color.White
        Me.LabelSearchMsg2.Location = New System.Drawing.Point(144, 73)
        Me.LabelSearchMsg2.Name = "LabelSearchMsg2"
        Me.LabelSearchMsg2.Size = New System.Drawing.Size(32, 16)
        Me.LabelSearchMsg2.TabIndex = 43
        Me.LabelSearchMsg2.Text = "ATT"
        '
        'LabelSearchMsg7
        '
        Me.LabelSearchMsg7.AutoSize = True
        Me.LabelSearchMsg7.BackColor = System.Drawing.Color.Transparent
        Me.LabelSearchMsg7.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelSearchMsg7.ForeColor = System.Drawing.Color.White
        Me.LabelSearchMsg7.Location = New System.Drawing.Point(436, 76)
        Me.LabelSearchMsg7.Name = "LabelSearchMsg7"
        Me.LabelSearchMsg7.Size = New System.Drawing.Size(41, 16)
        Me.LabelSearchMsg7.TabIndex = 45
        Me.LabelSearchMsg7.Text = "TEXT"
        '
        'ComboBankHzStep
        '
        Me.ComboBankHzStep.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ComboBankHzStep.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBankHzStep.ForeColor = System.Drawing.Color.White
        Me.ComboBankHzStep.FormattingEnabled = True
        Me.ComboBankHzStep.Location = New System.Drawing.Point(614, 8)
        Me.ComboBankHzStep.Name = "ComboBankHzStep"
        Me.ComboBankHzStep.Size = New System.Drawing.Size(108, 24)
        Me.ComboBankHzStep.TabIndex = 3
        '
        'LabelSearchMsg5
        '
        Me.LabelSearchMsg5.AutoSize = True
        Me.LabelSearchMsg5.BackColor = System.Drawing.Color.Transparent
        Me.LabelSearchMsg5.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelSearchMsg5.ForeColor = System.Drawing.Color.White
        Me.LabelSearchMsg5.Location = New System.Drawing.Point(572, 12)
        Me.LabelSearchMsg5.Name = "LabelSearchMsg5"
        Me.LabelSearchMsg5.Size = New System.Drawing.Size(42, 16)
        Me.LabelSearchMsg5.TabIndex = 40
        Me.LabelSearchMsg5.Text = "STEP"
        '
        'LabelSearchMsg6
        '
        Me.LabelSearchMsg6.AutoSize = True
        Me.LabelSearchMsg6.BackColor = System.Drawing.Color.Transparent
        Me.LabelSearchMsg6.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelSearchMsg6.ForeColor = System.Drawing.Color.White
        Me.LabelSearchMsg6.Location = New System.Drawing.Point(724, 13)
        Me.LabelSearchMsg6.Name = "LabelSearchMsg6"
        Me.LabelSearchMsg6.Size = New System.Drawing.Size(31, 16)
        Me.LabelSearchMsg6.TabIndex = 42
        Me.LabelSearchMsg6.Text = "kHz"
        '
        'LabelSearchMsg4
        '
        Me.LabelSearchMsg4.AutoSize = True
        Me.LabelSearchMsg4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelSearchMsg4.ForeColor = System.Drawing.Color.White
        Me.LabelSearchMsg4.Location = New System.Drawing.Point(351, 11)
        Me.LabelSearchMsg4.Name = "LabelSearchMsg4"
        Me.LabelSearchMsg4.Size = New System.Drawing.Size(31, 15)
        Me.LabelSearchMsg4.TabIndex = 37
        Me.LabelSearchMsg4.Text = "MHz"
        '
        'LabelSearchMsg3
        '
        Me.LabelSearchMsg3.AutoSize = True
        Me.LabelSearchMsg3.BackColor = System.Drawing.Color.Transparent
        Me.LabelSearchMsg3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelSearchMsg3.ForeColor = System.Drawing.Color.White
        Me.LabelSearchMsg3.Location = New System.Drawing.Point(165, 10)
        Me.LabelSearchMsg3.Name = "LabelSearchMsg3"
        Me.LabelSearchMsg3.Size = New System.Drawing.Size(31, 15)
        Me.LabelSearchMsg3.TabIndex = 34
        Me.LabelSearchMsg3.Text = "MHz"
        '
        'PanelBankMode
        '
        Me.PanelBankMode.Controls.Add(Me.RadioBankMode1)
        Me.PanelBankMode.Controls.Add(Me.RadioBankMode7)
        Me.PanelBankMode.Controls.Add(Me.RadioBankMode6)
        Me.PanelBankMode.Controls.Add(Me.RadioBankMode5)
        Me.PanelBankMode.Controls.Add(Me.RadioBankMode4)
        Me.PanelBankMode.Controls.Add(Me.RadioBankMode3)
        Me.PanelBankMode.Controls.Add(Me.RadioBankMode2)
        Me.PanelBankMode.Controls.Add(Me.RadioBankMode0)
        Me.PanelBankMode.Location = New System.Drawing.Point(62, 39)
        Me.PanelBankMode.Name = "PanelBankMode"
        Me.PanelBankMode.Size = New System.Drawing.Size(235, 31)
        Me.PanelBankMode.TabIndex = 4
        Me.PanelBankMode.TabStop = True
        '
        'RadioBankMode1
        '
        Me.RadioBankMode1.Appearance = System.Windows.Forms.Appearance.Button
        Me.RadioBankMode1.BackColor = System.Drawing.Color.Gray
        Me.RadioBankMode1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.RadioBankMode1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioBankMode1.ForeColor = System.Drawing.Color.White
        Me.RadioBankMode1.Location = New System.Drawing.Point(44, 0)
        Me.RadioBankMode1.Name = "RadioBankMode1"
        Me.RadioBankMode1.Size = New System.Drawing.Size(45, 25)
        Me.RadioBankMode1.TabIndex = 1
        Me.RadioBankMode1.TabStop = True
        Me.RadioBankMode1.Text = "AM"
        Me.RadioBankMode1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RadioBankMode1.UseVisualStyleBackColor = False
        '
        'RadioBankMode7
        '
        Me.RadioBankMode7.Appearance = System.Windows.Forms.Appearance.Button
        Me.RadioBankMode7.BackColor = System.Drawing.Color.Gray
        Me.RadioBankMode7.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.RadioBankMode7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioBankMode7.ForeColor = System.Drawing.Color.White
        Me.RadioBankMode7.Location = New System.Drawing.Point(176, 0)
        Me.RadioBankMode7.Name = "RadioBankMode7"
        Me.RadioBankMode7.Size = New System.Drawing.Size(45, 25)
        Me.RadioBankMode7.TabIndex = 7
        Me.RadioBankMode7.TabStop = True
        Me.RadioBankMode7.Text = "CW"
        Me.RadioBankMode7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RadioBankMode7.UseVisualStyleBackColor = False
        '
        'RadioBankMode6
        '
        Me.RadioBankMode6.Appearance = System.Windows.Forms.Appearance.Button
        Me.RadioBankMode6.BackColor = System.Drawing.Color.Gray
        Me.RadioBankMode6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.RadioBankMode6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioBankMode6.ForeColor = System.Drawing.Color.White
        Me.RadioBankMode6.Location = New System.Drawing.Point(132, 0)
        Me.RadioBankMode6.Name = "RadioBankMode6"
        Me.RadioBankMode6.Size = New System.Drawing.Size(45, 25)
        Me.RadioBankMode6.TabIndex = 6
        Me.RadioBankMode6.TabStop = True
        Me.RadioBankMode6.Text = "LSB"
        Me.RadioBankMode6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RadioBankMode6.UseVisualStyleBackColor = False
        '
        'RadioBankMode5
        '
        Me.RadioBankMode5.Appearance = System.Windows.Forms.Appearance.Button
        Me.RadioBankMode5.BackColor = System.Drawing.Color.Gray
        Me.RadioBankMode5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.RadioBankMode5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioBankMode5.ForeColor = System.Drawing.Color.White
        Me.RadioBankMode5.Location = New System.Drawing.Point(88, 0)
        Me.RadioBankMode5.Name = "RadioBankMode5"
        Me.RadioBankMode5.Size = New System.Drawing.Size(45, 25)
        Me.RadioBankMode5.TabIndex = 5
        Me.RadioBankMode5.TabStop = True
        Me.RadioBankMode5.Text = "USB"
        Me.RadioBankMode5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RadioBankMode5.UseVisualStyleBackColor = False
        '
        'RadioBankMode4
        '
        Me.RadioBankMode4.Appearance = System.Windows.Forms.Appearance.Button
        Me.RadioBankMode4.BackColor = System.Drawing.Color.Gray
        Me.RadioBankMode4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.RadioBankMode4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioBankMode4.ForeColor = System.Drawing.Color.White
        Me.RadioBankMode4.Location = New System.Drawing.Point(280, 0)
        Me.RadioBankMode4.Name = "RadioBankMode4"
        Me.RadioBankMode4.Size = New System.Drawing.Size(45, 25)
        Me.RadioBankMode4.TabIndex = 4
        Me.RadioBankMode4.Text = "SYNC LSB"
        Me.RadioBankMode4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RadioBankMode4.UseVisualStyleBackColor = False
        Me.RadioBankMode4.Visible = False
        '
        'RadioBankMode3
        '
        Me.RadioBankMode3.Appearance = System.Windows.Forms.Appearance.Button
        Me.RadioBankMode3.BackColor = System.Drawing.Color.Gray
        Me.RadioBankMode3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.RadioBankMode3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioBankMode3.ForeColor = System.Drawing.Color.White
        Me.RadioBankMode3.Location = New System.Drawing.Point(235, 0)
        Me.RadioBankMode3.Name = "RadioBankMode3"
        Me.RadioBankMode3.Size = New System.Drawing.Size(45, 25)
        Me.RadioBankMode3.TabIndex = 3
        Me.RadioBankMode3.Text = "SYNC USB"
        Me.RadioBankMode3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RadioBankMode3.UseVisualStyleBackColor = False
        Me.RadioBankMode3.Visible = False
        '
        'RadioBankMode2
        '
        Me.RadioBankMode2.Appearance = System.Windows.Forms.Appearance.Button
        Me.RadioBankMode2.BackColor = System.Drawing.Color.Gray
        Me.RadioBankMode2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.RadioBankMode2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioBankMode2.ForeColor = System.Drawing.Color.White
        Me.RadioBankMode2.Location = New System.Drawing.Point(191, 0)
        Me.RadioBankMode2.Name = "RadioBankMode2"
        Me.RadioBankMode2.Size = New System.Drawing.Size(45, 25)
        Me.RadioBankMode2.TabIndex = 2
        Me.RadioBankMode2.Text = "SYNC AM"
        Me.RadioBankMode2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RadioBankMode2.UseVisualStyleBackColor = False
        Me.RadioBankMode2.Visible = False
        '
        'RadioBankMode0
        '
        Me.RadioBankMode0.Appearance = System.Windows.Forms.Appearance.Button
        Me.RadioBankMode0.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.RadioBankMode0.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.RadioBankMode0.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioBankMode0.ForeColor = System.Drawing.Color.White
        Me.RadioBankMode0.Location = New System.Drawing.Point(0, 0)
        Me.RadioBankMode0.Name = "RadioBankMode0"
        Me.RadioBankMode0.Size = New System.Drawing.Size(45, 25)
        Me.RadioBankMode0.TabIndex = 0
        Me.RadioBankMode0.TabStop = True
        Me.RadioBankMode0.Text = "FM"
        Me.RadioBankMode0.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RadioBankMode0.UseVisualStyleBackColor = False
        '
        'PanelBankAtt
        '
        Me.PanelBankAtt.Controls.Add(Me.RadioBankAttAuto)
        Me.PanelBankAtt.Controls.Add(Me.RadioBankAtt30)
        Me.PanelBankAtt.Controls.Add(Me.RadioBankAtt20)
        Me.PanelBankAtt.Controls.Add(Me.RadioBankAtt0)
        Me.PanelBankAtt.Controls.Add(Me.RadioBankAtt10)
        Me.PanelBankAtt.Location = New System.Drawing.Point(179, 70)
        Me.PanelBankAtt.Name = "PanelBankAtt"
        Me.PanelBankAtt.Size = New System.Drawing.Size(235, 31)
        Me.PanelBankAtt.TabIndex = 10
        Me.PanelBankAtt.TabStop = True
        '
        'RadioBankAttAuto
        '
        Me.RadioBankAttAuto.Appearance = System.Windows.Forms.Appearance.Button
        Me.RadioBankAttAuto.BackColor = System.Drawing.Color.Gray
        Me.RadioBankAttAuto.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.RadioBankAttAuto.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioBankAttAuto.ForeColor = System.Drawing.Color.White
        Me.RadioBankAttAuto.Location = New System.Drawing.Point(176, 0)
        Me.RadioBankAttAuto.Name = "RadioBankAttAuto"
        Me.RadioBankAttAuto.Size = New System.Drawing.Size(45, 25)
        Me.RadioBankAttAuto.TabIndex = 4
        Me.RadioBankAttAuto.TabStop = True
        Me.RadioBankAttAuto.Text = "AUTO"
        Me.RadioBankAttAuto.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.RadioBankAttAuto.UseVisualStyleBackColor = False
        '
        'RadioBankAtt30
        '
        Me.RadioBankAtt30.Appearance = System.Windows.Forms.Appearance.Button
        Me.RadioBankAtt30.BackColor = System.Drawing.Color.Gray
        Me.RadioBankAtt30.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.RadioBankAtt30.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioBankAtt30.ForeColor = System.Drawing.Color.White
        Me.RadioBankAtt30.Location = New System.Drawing.Point(132, 0)
        Me.RadioBankAtt30.Name = "RadioBankAtt30"
        Me.RadioBankAtt30.Size = New System.Drawing.Size(45, 25)
        Me.RadioBankAtt30.TabIndex = 3
        Me.RadioBankAtt30.TabStop = True
        Me.RadioBankAtt30.Text = "30dB"
        Me.RadioBankAtt30.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.RadioBankAtt30.UseVisualStyleBackColor = False
        '
        'RadioBankAtt20
        '
        Me.RadioBankAtt20.Appearance = System.Windows.Forms.Appearance.Button
        Me.RadioBankAtt20.BackColor = System.Drawing.Color.Gray
        Me.RadioBankAtt20.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.RadioBankAtt20.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioBankAtt20.ForeColor = System.Drawing.Color.White
        Me.RadioBankAtt20.Location = New System.Drawing.Point(88, 0)
        Me.RadioBankAtt20.Name = "RadioBankAtt20"
        Me.RadioBankAtt20.Size = New System.Drawing.Size(45, 25)
        Me.RadioBankAtt20.TabIndex = 2
        Me.RadioBankAtt20.TabStop = True
        Me.RadioBankAtt20.Text = "20dB"
        Me.RadioBankAtt20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.RadioBankAtt20.UseVisualStyleBackColor = False
        '
        'RadioBankAtt0
        '
        Me.RadioBankAtt0.Appearance = System.Windows.Forms.Appearance.Button
        Me.RadioBankAtt0.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.RadioBankAtt0.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.RadioBankAtt0.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioBankAtt0.ForeColor = System.Drawing.Color.White
        Me.RadioBankAtt0.Location = New System.Drawing.Point(0, 0)
        Me.RadioBankAtt0.Name = "RadioBankAtt0"
        Me.RadioBankAtt0.Size = New System.Drawing.Size(45, 25)
        Me.RadioBankAtt0.TabIndex = 0
        Me.RadioBankAtt0.TabStop = True
        Me.RadioBankAtt0.Text = "0dB"
        Me.RadioBankAtt0.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.RadioBankAtt0.UseVisualStyleBackColor = False
        '
        'RadioBankAtt10
        '
        Me.RadioBankAtt10.Appearance = System.Windows.Forms.Appearance.Button
        Me.RadioBankAtt10.BackColor = System.Drawing.Color.Gray
        Me.RadioBankAtt10.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.RadioBankAtt10.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioBankAtt10.ForeColor = System.Drawing.Color.White
        Me.RadioBankAtt10.Location = New System.Drawing.Point(44, 0)
        Me.RadioBankAtt10.Name = "RadioBankAtt10"
        Me.RadioBankAtt10.Size = New System.Drawing.Size(45, 25)
        Me.RadioBankAtt10.TabIndex = 1
        Me.RadioBankAtt10.TabStop = True
        Me.RadioBankAtt10.Text = "10dB"
        Me.RadioBankAtt10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.RadioBankAtt10.UseVisualStyleBackColor = False
        '
        'ButtonBankSend
        '
        Me.ButtonBankSend.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ButtonBankSend.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonBankSend.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonBankSend.ForeColor = System.Drawing.Color.White
        Me.ButtonBankSend.Location = New System.Drawing.Point(747, 177)
        Me.ButtonBankSend.Name = "ButtonBankSend"
        Me.ButtonBankSend.Size = New System.Drawing.Size(75, 38)
        Me.ButtonBankSend.TabIndex = 2
        Me.ButtonBankSend.TabStop = False
        Me.ButtonBankSend.Text = "SET"
        Me.ButtonBankSend.UseVisualStyleBackColor = False
        Me.ButtonBankSend.Visible = False
        '
        'LabelBer
        '
        Me.LabelBer.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelBer.BackColor = System.Drawing.Color.Black
        Me.LabelBer.Location = New System.Drawing.Point(0, 0)
        Me.LabelBer.Name = "LabelBer"
        Me.LabelBer.Size = New System.Drawing.Size(841, 2)
        Me.LabelBer.TabIndex = 3
        '
        'FormSearchBank
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.BackgroundImage = Global.X35GR.My.Resources.Resources.BackXSys
        Me.ClientSize = New System.Drawing.Size(841, 296)
        Me.ControlBox = False
        Me.Controls.Add(Me.LabelBer)
        Me.Controls.Add(Me.PanelDispSearch)
        Me.Controls.Add(Me.DataGridViewBank)
        Me.Controls.Add(Me.ButtonBankSend)
        Me.ForeColor = System.Drawing.Color.White
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormSearchBank"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "サーチバンク設定"
        CType(Me.DataGridViewBank, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelDispSearch.ResumeLayout(False)
        Me.PanelDispSearch.PerformLayout()
        Me.PanelBankSj.ResumeLayout(False)
        Me.PanelBankAu.ResumeLayout(False)
        Me.PanelBankMode.ResumeLayout(False)
        Me.PanelBankAtt.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
