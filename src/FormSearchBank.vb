' Designer-side part of a Windows form that declares two radio buttons, a send button, two labels,
' fourteen grid text columns and a Boolean flag, builds the controls in its constructor, and
' releases its component container when the form is disposed.
Imports VB = Microsoft.VisualBasic
Imports System.Threading
Imports System.Windows.Forms


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FormSearchBank
    Inherits System.Windows.Forms.Form

    'Windows フォーム デザイナに必要です。
    Private components As System.ComponentModel.IContainer

    Friend WithEvents RadioBankAtt0 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioBankAtt10 As System.Windows.Forms.RadioButton
    Friend WithEvents ButtonBankSend As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents LabelBer As System.Windows.Forms.Label
    Friend WithEvents seSearchBk As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents seSearchSL As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents seSearchSU As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents seSearchAU As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents seSearchSJ As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents seSearchST As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents seSearchMD As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents seSearchBW As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents seSearchHP As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents seSearchLP As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents seSearchEN As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents seSearchAC As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn

    Private buttonFlag As Boolean = True 'パネルボタンと関連コントロールの使用可不可切り替えフラグ

    ''' <summary>
    ''' Calls InitializeComponent first so the declared controls exist before the form is used.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes the base Dispose run even if disposing the container throws, so the
        ' form's own resources are still released.
        Try
            ' Managed components are released only on an explicit Dispose, when disposing is True,
            ' and only if the container was created. From a finalizer, disposing is False and they
            ' are left alone.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
