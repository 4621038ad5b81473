<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PortList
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PortList))
        Me.PanelOK = New System.Windows.Forms.Panel
        Me.ButtonCancel = New System.Windows.Forms.Button
        Me.ButtonImport = New System.Windows.Forms.Button
        Me.ButtonDataSet = New System.Windows.Forms.Button
        Me.ListBox1 = New System.Windows.Forms.ListBox
        Me.PanelOK.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelOK
        '
        Me.PanelOK.BackgroundImage = My.Resources.Resources.BackXSys
        Me.PanelOK.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelOK.Controls.Add(Me.ButtonCancel)
        Me.PanelOK.Controls.Add(Me.ButtonImport)
        Me.PanelOK.Controls.Add(Me.ButtonDataSet)
        Me.PanelOK.Location = New System.Drawing.Point(83, 94)
        Me.PanelOK.Name = "PanelOK"
        Me.PanelOK.Size = New System.Drawing.Size(319, 61)
        Me.PanelOK.TabIndex = 34
        '
        'ButtonCancel
        '
        Me.ButtonCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonCancel.BackColor = System.Drawing.Color.White
        Me.ButtonCancel.BackgroundImage = My.Resources.Resources.BackXSys
        Me.ButtonCancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonCancel.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ButtonCancel.ForeColor = System.Drawing.Color.White
        Me.ButtonCancel.Location = New System.Drawing.Point(10, 11)
        Me.ButtonCancel.Name = "ButtonCancel"
        Me.ButtonCancel.Size = New System.Drawing.Size(92, 33)
        Me.ButtonCancel.TabIndex = 3
        Me.ButtonCancel.Text = "キャンセル"
        Me.ButtonCancel.UseVisualStyleBackColor = False
        '
        'ButtonImport
        '
        Me.ButtonImport.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonImport.BackColor = System.Drawing.Color.White
        Me.ButtonImport.BackgroundImage = My.Resources.Resources.BackXSys
        Me.ButtonImport.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonImport.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ButtonImport.ForeColor = System.Drawing.Color.White
        Me.ButtonImport.Location = New System.Drawing.Point(112, 11)
        Me.ButtonImport.Name = "ButtonImport"
        Me.ButtonImport.Size = New System.Drawing.Size(92, 33)
        Me.ButtonImport.TabIndex = 1
        Me.ButtonImport.Text = "選 択"
        Me.ButtonImport.UseVisualStyleBackColor = False
        '
        'ButtonDataSet
        '
        Me.ButtonDataSet.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonDataSet.BackColor = System.Drawing.SystemColors.Control
        Me.ButtonDataSet.BackgroundImage = My.Resources.Resources.BackXSys
        Me.ButtonDataSet.Cursor = System.Windows.Forms.Cursors.Default
        Me.ButtonDataSet.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonDataSet.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ButtonDataSet.ForeColor = System.Drawing.Color.White
        Me.ButtonDataSet.Location = New System.Drawing.Point(213, 11)
        Me.ButtonDataSet.Name = "ButtonDataSet"
        Me.ButtonDataSet.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ButtonDataSet.Size = New System.Drawing.Size(92, 33)
        Me.ButtonDataSet.TabIndex = 2
        Me.ButtonDataSet.Text = "O  K"
        Me.ButtonDataSet.UseVisualStyleBackColor = False
        '
        'ListBox1
        '
        Me.ListBox1.BackColor = System.Drawing.Color.Gray
        Me.ListBox1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ListBox1.ForeColor = System.Drawing.Color.White
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.ItemHeight = 12
        Me.ListBox1.Location = New System.Drawing.Point(5, 12)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(397, 76)
        Me.ListBox1.TabIndex = 0
        '
        'PortList
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = My.Resources.Resources.BackXSys
        Me.ClientSize = New System.Drawing.Size(409, 173)
        Me.Controls.Add(Me.ListBox1)
        Me.Controls.Add(Me.PanelOK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "PortList"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Tag = ""
        Me.Text = "シリアルポート一覧"
        Me.TopMost = True
        Me.PanelOK.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelOK As System.Windows.Forms.Panel
    Public WithEvents ButtonDataSet As System.Windows.Forms.Button
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents ButtonImport As System.Windows.Forms.Button
    Friend WithEvents ButtonCancel As System.Windows.Forms.Button
End Class
