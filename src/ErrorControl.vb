Option Explicit On

'-------------------------------------------------------------------------------
'　エラー・確認メッセージ表示（ErrorFormをモーダル表示する）
'-------------------------------------------------------------------------------
Module ErrorControl

    Public Enum XToolWin7DlalInfo
        NO = 0
    End Enum

    ''' <summary>
    ''' funcPopupDisp fills these before ShowDialog and reads popupDispFlag after it returns, so
    ''' they carry the message, the button layout and the answer to and from the dialog.
    ''' </summary>
    Public popupDispMsg As String = ""          '表示メッセージ
    Public popupDispControl As Integer = 0      '0:ＯＫのみ　0以外:はい／いいえ
    Public popupDispFlag As Integer = 0         '1:はいが押された

    'エラー表示（ＯＫのみ）
    Public Sub errDisp(ByVal msg As String)
        funcPopupDisp(msg, 0, True)
    End Sub

    'エラー選択表示（はい:True）
    Public Function errSelectDisp(ByVal msg As String) As Boolean
        Return funcPopupDisp(msg, 1, True)
    End Function

    '情報選択表示（はい:True）
    Public Function infoSelectDisp(ByVal msg As String) As Boolean
        Return funcPopupDisp(msg, 1, False)
    End Function

    Private Function funcPopupDisp(ByVal msg As String, ByVal dispControl As Integer, ByVal errFlag As Boolean) As Boolean
        Dim dispForm As New ErrorForm

        popupDispMsg = msg
        popupDispControl = dispControl
        ' The flag is cleared for every popup so an earlier answer is never reused, and if the
        ' dialog closes without setting it to 1 the result is False.
        popupDispFlag = 0

        ' Exactly one of the two boxes is visible, chosen by errFlag.
        dispForm.ErrBox.Visible = errFlag
        dispForm.InfoBox.Visible = Not errFlag
        dispForm.ShowDialog()
        dispForm.Dispose()

        Return (popupDispFlag = 1)
    End Function

End Module
