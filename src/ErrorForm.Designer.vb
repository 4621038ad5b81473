<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ErrorForm
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ErrorForm))
        Me.ButtonOK2 = New System.Windows.Forms.Button
        Me.ButtonOK1 = New System.Windows.Forms.Button
        Me.ErrBox = New System.Windows.Forms.PictureBox
        Me.InfoBox = New System.Windows.Forms.PictureBox
        Me.LabelErrorMsg = New System.Windows.Forms.Label
        CType(Me.ErrBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.InfoBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ButtonOK2
        '
        Me.ButtonOK2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonOK2.BackColor = System.Drawing.SystemColors.Control
        Me.ButtonOK2.BackgroundImage = CType(resources.GetObject("ButtonOK2.BackgroundImage"), System.Drawing.Image)
        Me.ButtonOK2.Cursor = System.Windows.Forms.Cursors.Default
        Me.ButtonOK2.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ButtonOK2.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ButtonOK2.ForeColor = System.Drawing.Color.White
        Me.ButtonOK2.Image = My.Resources.Resources.BackXSys
        Me.ButtonOK2.Location = New System.Drawing.Point(316, 84)
        Me.ButtonOK2.Name = "ButtonOK2"
        Me.ButtonOK2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ButtonOK2.Size = New System.Drawing.Size(104, 39)
        Me.ButtonOK2.TabIndex = 2
        Me.ButtonOK2.UseVisualStyleBackColor = False
        '
        'ButtonOK1
        '
        Me.ButtonOK1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonOK1.BackColor = System.Drawing.SystemColors.Control
        Me.ButtonOK1.BackgroundImage = CType(resources.GetObject("ButtonOK1.BackgroundImage"), System.Drawing.Image)
        Me.ButtonOK1.Cursor = System.Windows.Forms.Cursors.Default
        Me.ButtonOK1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ButtonOK1.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ButtonOK1.ForeColor = System.Drawing.Color.White
        Me.ButtonOK1.Image = My.Resources.Resources.BackXSys
        Me.ButtonOK1.Location = New System.Drawing.Point(203, 84)
        Me.ButtonOK1.Name = "ButtonOK1"
        Me.ButtonOK1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ButtonOK1.Size = New System.Drawing.Size(104, 39)
        Me.ButtonOK1.TabIndex = 1
        Me.ButtonOK1.Text = "は い"
        Me.ButtonOK1.UseVisualStyleBackColor = False
        '
        'ErrBox
        '
        Me.ErrBox.BackgroundImage = My.Resources.Resources.BackXSys
        Me.ErrBox.Image = CType(resources.GetObject("ErrBox.Image"), System.Drawing.Image)
        Me.ErrBox.Location = New System.Drawing.Point(22, 83)
        Me.ErrBox.Name = "ErrBox"
        Me.ErrBox.Size = New System.Drawing.Size(43, 38)
        Me.ErrBox.TabIndex = 13
        Me.ErrBox.TabStop = False
        Me.ErrBox.Visible = False
        '
        'InfoBox
        '
        Me.InfoBox.BackgroundImage = My.Resources.Resources.BackXSys
        Me.InfoBox.Image = CType(resources.GetObject("InfoBox.Image"), System.Drawing.Image)
        Me.InfoBox.Location = New System.Drawing.Point(22, 84)
        Me.InfoBox.Name = "InfoBox"
        Me.InfoBox.Size = New System.Drawing.Size(43, 38)
        Me.InfoBox.TabIndex = 14
        Me.InfoBox.TabStop = False
        Me.InfoBox.Visible = False
        '
        'LabelErrorMsg
        '
        Me.LabelErrorMsg.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelErrorMsg.BackColor = System.Drawing.Color.Transparent
        Me.LabelErrorMsg.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LabelErrorMsg.ForeColor = System.Drawing.Color.White
        Me.LabelErrorMsg.Location = New System.Drawing.Point(-4, 6)
        Me.LabelErrorMsg.Name = "LabelErrorMsg"
        Me.LabelErrorMsg.Size = New System.Drawing.Size(433, 73)
        Me.LabelErrorMsg.TabIndex = 15
        Me.LabelErrorMsg.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ErrorForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = My.Resources.Resources.BackXSys
        Me.ClientSize = New System.Drawing.Size(427, 140)
        Me.ControlBox = False
        Me.Controls.Add(Me.LabelErrorMsg)
        Me.Controls.Add(Me.ButtonOK1)
        Me.Controls.Add(Me.ButtonOK2)
        Me.Controls.Add(Me.InfoBox)
        Me.Controls.Add(Me.ErrBox)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ErrorForm"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = " "
        Me.TopMost = True
        CType(Me.ErrBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.InfoBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ErrBox As System.Windows.Forms.PictureBox
    Friend WithEvents InfoBox As System.Windows.Forms.PictureBox
    Friend WithEvents ButtonOK2 As System.Windows.Forms.Button
    Friend WithEvents ButtonOK1 As System.Windows.Forms.Button
    Friend WithEvents LabelErrorMsg As System.Windows.Forms.Label
End Class
