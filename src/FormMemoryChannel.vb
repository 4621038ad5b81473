''' <summary>
''' Does no work on load or closing; the TimerOpen tick handler only disables the timer, so it fires
''' a single time.
''' </summary>
Public Class FormMemoryChannel

    Private Sub FormMemoryChannel_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
    End Sub

    Private Sub FormMemoryChannel_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
    End Sub

    Private Sub TimerOpen_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerOpen.Tick
        ' Exceptions from disabling the timer are swallowed.
        Try

            '処理が完了したので再度呼ばれないように設定
            Me.TimerOpen.Enabled = False

        Catch ex As Exception

        End Try
    End Sub

End Class
