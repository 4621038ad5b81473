<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EditForm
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.LabelComMsg = New System.Windows.Forms.Label
        Me.LabelComNo = New System.Windows.Forms.Label
        Me.ButtonPortList = New System.Windows.Forms.Button
        Me.ButtonCancel = New System.Windows.Forms.Button
        Me.ButtonOK = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'LabelComMsg
        '
        Me.LabelComMsg.BackColor = System.Drawing.Color.Transparent
        Me.LabelComMsg.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LabelComMsg.ForeColor = System.Drawing.Color.White
        Me.LabelComMsg.Location = New System.Drawing.Point(12, 20)
        Me.LabelComMsg.Name = "LabelComMsg"
        Me.LabelComMsg.Size = New System.Drawing.Size(110, 24)
        Me.LabelComMsg.Text = "ＣＯＭポート"
        Me.LabelComMsg.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelComNo
        '
        Me.LabelComNo.BackColor = System.Drawing.Color.Gray
        Me.LabelComNo.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LabelComNo.ForeColor = System.Drawing.Color.White
        Me.LabelComNo.Location = New System.Drawing.Point(128, 20)
        Me.LabelComNo.Name = "LabelComNo"
        Me.LabelComNo.Size = New System.Drawing.Size(100, 24)
        Me.LabelComNo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ButtonPortList
        '
        Me.ButtonPortList.BackgroundImage = My.Resources.Resources.BackXSys
        Me.ButtonPortList.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonPortList.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ButtonPortList.ForeColor = System.Drawing.Color.White
        Me.ButtonPortList.Location = New System.Drawing.Point(240, 16)
        Me.ButtonPortList.Name = "ButtonPortList"
        Me.ButtonPortList.Size = New System.Drawing.Size(110, 33)
        Me.ButtonPortList.TabIndex = 0
        Me.ButtonPortList.Text = "ポート一覧"
        '
        'ButtonCancel
        '
        Me.ButtonCancel.BackgroundImage = My.Resources.Resources.BackXSys
        Me.ButtonCancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonCancel.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ButtonCancel.ForeColor = System.Drawing.Color.White
        Me.ButtonCancel.Location = New System.Drawing.Point(146, 70)
        Me.ButtonCancel.Name = "ButtonCancel"
        Me.ButtonCancel.Size = New System.Drawing.Size(92, 33)
        Me.ButtonCancel.TabIndex = 2
        Me.ButtonCancel.Text = "キャンセル"
        '
        'ButtonOK
        '
        Me.ButtonOK.BackgroundImage = My.Resources.Resources.BackXSys
        Me.ButtonOK.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonOK.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ButtonOK.ForeColor = System.Drawing.Color.White
        Me.ButtonOK.Location = New System.Drawing.Point(258, 70)
        Me.ButtonOK.Name = "ButtonOK"
        Me.ButtonOK.Size = New System.Drawing.Size(92, 33)
        Me.ButtonOK.TabIndex = 1
        Me.ButtonOK.Text = "O  K"
        '
        'EditForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = My.Resources.Resources.BackXSys
        Me.ClientSize = New System.Drawing.Size(364, 118)
        Me.Controls.Add(Me.LabelComMsg)
        Me.Controls.Add(Me.LabelComNo)
        Me.Controls.Add(Me.ButtonPortList)
        Me.Controls.Add(Me.ButtonCancel)
        Me.Controls.Add(Me.ButtonOK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "EditForm"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "ＣＯＭポート設定"
        Me.TopMost = True
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LabelComMsg As System.Windows.Forms.Label
    Friend WithEvents LabelComNo As System.Windows.Forms.Label
    Friend WithEvents ButtonPortList As System.Windows.Forms.Button
    Friend WithEvents ButtonCancel As System.Windows.Forms.Button
    Friend WithEvents ButtonOK As System.Windows.Forms.Button
End Class
