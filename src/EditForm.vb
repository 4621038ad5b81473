Option Explicit On

'-------------------------------------------------------------------------------
'　ＣＯＭポート設定（PortListで選んだpComEditNoをＯＫでpComPortへ）
'-------------------------------------------------------------------------------
Public Class EditForm

    Private Sub EditForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Edits go to the copy pComEditNo, and pComPort changes only in ButtonOK_Click, so Cancel
        ' or closing the window keeps the old port.
        pComEditNo = pComPort
        comEditNoDisp()
    End Sub

    'ポート表示（pComEditNoは0がCOM1）
    Private Sub comEditNoDisp()
        If pComEditNo < 0 Then
            LabelComNo.Text = "なし"
        Else
            ' The stored number is zero-based, so for example 2 shows COM3.
            LabelComNo.Text = "COM" & CStr(pComEditNo + 1)
        End If
    End Sub

    Private Sub ButtonPortList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPortList.Click
        Dim portDialog As New PortList

        portDialog.ShowDialog()
        portDialog.Dispose()
        ' ShowDialog blocks until the list closes, so the label is refreshed afterwards to show
        ' whatever value pComEditNo then holds.
        comEditNoDisp()
    End Sub

    Private Sub ButtonOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonOK.Click
        pComPort = pComEditNo
        Me.Close()
    End Sub

    Private Sub ButtonCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCancel.Click
        Me.Close()
    End Sub

End Class
