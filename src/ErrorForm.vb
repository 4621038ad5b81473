''' <summary>
''' Shows ErrorControl.popupDispMsg in a topmost popup nudged 25 pixels up; ButtonOK1 sets
''' popupDispFlag to 1 before closing, while ButtonOK2 closes and leaves that flag untouched.
''' </summary>
Public Class ErrorForm

    Private Sub ErrorForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        '前面表示
        Me.TopMost = True

        '画面の大きさ、位置が一定でないため決め打ち変更
        Me.Top = Me.Top - 25

        '一度プロパティを設定するだけでフォームに反映されるよう変更
        LabelErrorMsg.Text = ErrorControl.popupDispMsg + vbCrLf

        ' popupDispControl 0 makes a one-button notice; any other value shows both buttons, with
        ' ButtonOK2 as the refusal.
        If ErrorControl.popupDispControl = 0 Then
            ButtonOK1.Visible = False
            ButtonOK2.Text = "Ｏ Ｋ"
        Else
            ButtonOK2.Text = "いいえ"
        End If

    End Sub

    Private Sub ButtonOK1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonOK1.Click

        'ボタンを押した
        popupDispFlag = 1
        Me.Close()

    End Sub

    Private Sub ButtonOK2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonOK2.Click
        ' ボタンを押した
        Me.Close()

    End Sub

End Class
