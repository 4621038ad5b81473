Option Strict Off
Option Explicit On

Imports X35GR.XCommonControl
Imports X35GR.XCommonDispControl


Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    '=========================================================
    'コマンド列送信 @return True 送信たTrue:異常終了False
    '=========================================================
    Public Function funcCommandSend(ByVal cmdStrIn As String) As Boolean
        Dim lcount As Integer
        Dim lCmdStr As String
        Dim lCmdSet As Boolean
        Dim lCmdGet As Boolean
        Dim lstationNo As Integer
        Dim lbankNo As Integer
        Dim lVfoNo As Integer
        Dim lBuf As String
        Dim lIndex As Integer
        Dim cmdBuf As String
        Try
            'パネル操作中、継続中契約
            pFormVFOMode.openFlag = True
            ' The three numbers start at -1, which means no token has set them. Only lbankNo is
            ' read after the loop, and its final value picks the refresh. A later token can
            ' overwrite an earlier one: in "SS3 VB" a matching VB puts it back to -1, while "VB
            ' SS3" ends with 3.
            lstationNo = -1
            lbankNo = -1
            lVfoNo = -1
            lCmdGet = False
            lCmdSet = False
            'チェック
            lCmdStr = Trim(cmdStrIn) & " "
            ' A space is appended after Trim, so the length is at least 1. It falls below 2 only
            ' when the input was empty or held nothing but spaces: "   " trims to "" and becomes "
            ' ".
            If lCmdStr.Length < 2 Then
                GoTo CONTIME2
            End If
            'コマンド毎に送信
            cmdBuf = ""
            ' Characters are read one at a time and all checks run only when a space is reached.
            ' Each branch then jumps to CONTIME, which clears cmdBuf for the next command; the
            ' whole line, spaces included, is sent once every command has passed.
            For lIndex = 1 To lCmdStr.Length
                '区切り有り
                If (Mid(lCmdStr, lIndex, 1) = " ") Then
                    ' A token shorter than two characters rejects the whole line, and nothing is
                    ' sent. Two spaces in a row count too: in "VA  RF" the second space ends an
                    ' empty token, so the function returns False even though both real tokens are
                    ' valid.
                    If (cmdBuf.Length >= 2) Then
                        lBuf = Mid(cmdBuf, 1, 2)
                        'パスワード入力BP
                        If (lBuf = "PW" Or lBuf = "BP") Then
                            ' Sending waits until after the loop, so a PW or BP token anywhere,
                            ' even last, stops the whole line. openFlag is put back to False on
                            ' this exit and on every other one, so the flag set at the start never
                            ' outlasts the call.
                            pFormVFOMode.openFlag = False
                            funcCommandSend = False
                            Exit Function
                        End If
                        'メモリーBANKの書き込み
                        If (lBuf = "SS") Then
                            If (cmdBuf.Length >= 3) Then
                                ' funcCommandNoGet reads from the third character, so "SS3" gives
                                ' bank 3. A tail that is not a number, such as "SSX", gives -1,
                                ' which keeps the full read-back instead of a bank refresh.
                                lbankNo = funcCommandNoGet(cmdBuf)
                            Else
                                lbankNo = 99
                            End If
                            GoTo CONTIME
                        End If
                        'メモリーの書き込み
                        If (lBuf = "SE") Then
                            If (cmdBuf.Length >= 4) Then
                                ' A length of 4 or more means at least two characters after SE, so
                                ' "SE12" gives 12 while "SE1" leaves lstationNo at -1. The value
                                ' has no effect on which refresh runs.
                                lstationNo = funcCommandNoGet(cmdBuf)
                            End If
                            GoTo CONTIME
                        End If
                        '単純なデータ
                        If (cmdBuf.Length = 2) Then
                            ' A bare two-letter VFO token such as "VB" looks up "B" in pGrVfoName.
                            ' A match switches the current VFO and the screen, and clears lbankNo
                            ' so the full refresh runs, not the bank one.
                            If (lBuf = "VA" Or lBuf = "VB" Or lBuf = "VC" Or lBuf = "VD" Or lBuf = "VE" Or lBuf = "VF") Then
                                ' funcCommandVfoGet switches the VFO and redraws before the line
                                ' is even sent. A name with no pGrVfoName match returns -1 and
                                ' leaves lbankNo as the earlier tokens set it.
                                lVfoNo = funcCommandVfoGet(lBuf)
                                If lVfoNo >= 0 Then
                                    lbankNo = -1
                                End If
                            End If
                            ' Any other two-character token, such as "RF", is accepted unchecked
                            ' and goes out as part of the line.
                            GoTo CONTIME
                        End If
                        '=の後にVを持つデータ
                        If (cmdBuf.Length >= 3) Then
                            ' A longer token starting with VA to VF switches the VFO the same way.
                            If (lBuf = "VA" Or lBuf = "VB" Or lBuf = "VC" Or lBuf = "VD" Or lBuf = "VE" Or lBuf = "VF") Then
                                lVfoNo = funcCommandVfoGet(lBuf)
                                lCmdSet = True
                                If lVfoNo >= 0 Then
                                    lbankNo = -1
                                End If
                            End If
                        End If
                        ' Three or more characters with any other prefix, such as "MD1", are
                        ' accepted as they stand. Only SS, SE and the VA to VF prefixes are
                        ' parsed, and only PW and BP are refused.
                        GoTo CONTIME
                    Else
                        pFormVFOMode.openFlag = False
                        funcCommandSend = False
                        Exit Function
                    End If
                End If
                ' Non-space characters build the current token. The space appended earlier makes
                ' sure the last token is checked too: "MD1" becomes "MD1 ", and the space at index
                ' 4 triggers the check on "MD1".
                cmdBuf = cmdBuf & Mid(lCmdStr, lIndex, 1)
                Continue For
CONTIME:
                cmdBuf = ""
            Next lIndex
            '送信
            commSend(Trim(cmdStrIn))
            ' lbankNo decides which refresh follows the send. Zero or more means a bank refresh,
            ' and -1 means every item below is read back.
            If (lbankNo >= 0) Then
                ' 99 is the marker for bare "SS", so the combo keeps its current index.
                If (lbankNo <> 99) Then
                    ' The bank number is used as the index without a range check. If the control
                    ' rejects it and throws, the Catch turns that into False after the line has
                    ' already gone out.
                    ComboSearchBank.SelectedIndex = lbankNo
                End If
                '単チャンネル画面の最初以降を取得する
                bankSendControl(2)
            Else
                '全部取得するコマンド
                'コマンドは逐次取得
                func35GRComDataSet("RF", 9)
                ' This fixed sequence runs whenever no bank number was parsed. Each call passes an
                ' item name and a number, and the items and their order are the same whatever the
                ' command line contained.
                func35GRComDataSet("AT", 11)
                func35GRComDataSet("VL", 12)
                func35GRComDataSet("AM", 13)
                '各項目
                func35GRComDataSet("AP", 15)
                func35GRComDataSet("HP", 17)
                func35GRComDataSet("LP", 18)
                func35GRComDataSet("EN", 19)
                func35GRComDataSet("AC", 20)
                func35GRComDataSet("DT", 21)
                func35GRComDataSet("PP", 22)
                func35GRComDataSet("CW", 23)
                ' RQ passes 13, the same number as AM above. LC1 passes 0, the number the setting
                ' routines in this class pass with their set items.
                func35GRComDataSet("RQ", 13)
                func35GRComDataSet("LS", 14)
                func35GRComDataSet("LC1", 0)
                func35GRComDataSet("", CSendKeyAll)
            End If
' Empty input jumps straight here, so the function returns True without sending.
CONTIME2:
            'パネル操作中、継続中契約
            pFormVFOMode.openFlag = False
            ' True only says that no token was refused and no exception was thrown. It carries
            ' nothing back from the sent line.
            funcCommandSend = True
            Exit Function
        Catch ex As Exception
            'パネル操作中、継続中契約
            pFormVFOMode.openFlag = False
            ' Any exception from the send or the refresh calls ends here with False, though the
            ' line may already have gone out and the combo may already have moved.
            funcCommandSend = False
            Exit Function
        End Try
    End Function
    '=========================================================
    'コマンドのVFO取得 @return Vの後ろの値
    '=========================================================
    Private Function funcCommandVfoGet(ByVal cmdStr As String) As Integer
        Dim lCmdData As String
        Dim lcount As Integer
        Try
            ' -1 is preset, so leaving the loop without a match reports no VFO, the same value the
            ' Catch returns.
            funcCommandVfoGet = -1
            lCmdData = Mid(cmdStr, 2)
            ' The loop runs up to and including CGrVfoMax, so pGrVfoName must have at least
            ' CGrVfoMax + 1 entries. The first matching index is taken.
            For lcount = 0 To CGrVfoMax
                If (lCmdData = pGrVfoName(lcount)) Then
                    funcCommandVfoGet = lcount
                    ' pGrVfoNo is set first because the combo index and viewVfoDataDisp both take
                    ' their value from it.
                    pGrVfoNo = lcount
                    pFormVFOMode.ComboVFOMode.SelectedIndex = pGrVfoNo
                    '各部表示
                    Call viewVfoDataDisp(pGrVfoNo)
                    Exit Function
                End If
            Next lcount
        Catch ex As Exception
            ' An exception from the combo or the display still returns -1, with pGrVfoNo already
            ' holding the new index.
            funcCommandVfoGet = -1
            Exit Function
        End Try
    End Function
    '=========================================================
    'コマンドの数字取得
    '=========================================================
    Private Function funcCommandNoGet(ByVal cmdStr As String) As Integer
        Dim lCmdData As String
        Try
            ' Mid from position 3 skips the two letters of the command, and CInt turns the rest
            ' into a number: "SS12" gives 12. Text that CInt cannot convert, such as "SSX", throws
            ' and gives -1, which both callers treat as no number.
            funcCommandNoGet = CInt(Mid(cmdStr, 3))
        Catch ex As Exception
            funcCommandNoGet = -1
            Exit Function
        End Try
    End Function

    '=========================================================
    '周波数変更
    '=========================================================
    Private Sub LabelDispVfoMsg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelDispVfoMsg.Click
        ' Any exception from the change routine is caught here, and only focus is restored.
        Try
            funcVfoChange()
        Catch ex As Exception
            textFocusSet()
        End Try
    End Sub

    '=========================================================
    '周波数変更
    '=========================================================
    Private Sub LabelVFO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelVFO.Click
        Try
            ' This is the same routine as LabelDispVfoMsg, so clicking either label steps to the
            ' next VFO.
            funcVfoChange()
        Catch ex As Exception
            textFocusSet()
        End Try
    End Sub

    '=========================================================
    '周波数変更メニュー
    '=========================================================
    Private Sub ContextMenuStripVFO_ItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles ContextMenuStripVFO.ItemClicked
        Dim lToolItems As ToolStripMenuItem
        Dim lVfoNo As Integer
        Try
            '通信OFF,
            If pComOpen = True And pComSearch = False Then
                ' With Option Strict Off, ClickedItem is cast to ToolStripMenuItem at run time. An
                ' item of another type throws and ends in the Catch, which only restores focus.
                lToolItems = e.ClickedItem
                ' The Tag must parse as a number. Otherwise CInt throws and the Catch only
                ' restores focus.
                lVfoNo = CInt(lToolItems.Tag)
                '現在のモードと異なる
                If pGrVfoNo <> lVfoNo Then
                    ' The Tag is taken as the new index without a range check, so each menu item's
                    ' Tag must be a valid pGrVfoName index.
                    pGrVfoNo = lVfoNo
                    ' The command is V followed by the pGrVfoName entry for the chosen index.
                    func35GRComDataSet("V" & pGrVfoName(pGrVfoNo), 6)
                    ' The order matches funcVfoChange: the V item, then func35GRComModeChange,
                    ' then the send call, then the display and the log.
                    Call func35GRComModeChange()
                    '送信
                    func35GRComDataSet("", CSendKeyAll)
                    '各部表示
                    Call viewVfoDataDisp(pGrVfoNo)
                    ' The log records the index, such as "VFO2", not the pGrVfoName text.
                    Call opeLogOut("VFO" & pGrVfoNo.ToString())
                End If
            End If
            ' Focus is restored on every path, also when the port is closed or the same VFO was
            ' picked.
            Call textFocusSet()
        Catch ex As Exception
            textFocusSet()
        End Try
    End Sub

    '=========================================================
    '周波数変更
    '=========================================================
    Private Sub funcVfoChange()
        ' Both VFO labels share this routine. It steps from the current pGrVfoNo instead of taking
        ' an index from a menu Tag.
        Try
            ' Both debug flags are cleared on entry to every change routine.
            pDebug1 = False
            pDebug2 = False
            '通信OFF,
            If pComOpen = True And pComSearch = False Then
                ' Steps through VFO 0 to 5, wrapping from 5 or above back to 0.
                If pGrVfoNo >= 5 Then
                    pGrVfoNo = 0
                Else
                    pGrVfoNo = pGrVfoNo + 1
                End If
                ' The display and the log come after the send call, so the screen changes only
                ' once that call returns. An exception in the send leaves pGrVfoNo already
                ' advanced while the screen still shows the old VFO.
                func35GRComDataSet("V" & pGrVfoName(pGrVfoNo), 6)
                Call func35GRComModeChange()
                '送信
                func35GRComDataSet("", CSendKeyAll)
                '各部表示
                Call viewVfoDataDisp(pGrVfoNo)
                Call opeLogOut("VFO" & pGrVfoNo.ToString())
            End If
            Call textFocusSet()
        Catch ex As Exception
            textFocusSet()
        End Try
    End Sub

    '=========================================================
    'ＲＦ-AMPオフ　オン
    '=========================================================
    Private Sub LabelRfAmp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelRfAmp.Click
        Try
            funcRfAmpChange()
        Catch ex As Exception
            textFocusSet()
        End Try
    End Sub
    '=========================================================
    'ＲＦ-AMPオフ　オン
    '=========================================================
    Private Sub funcRfAmpChange()
        Try
            pDebug1 = False
            pDebug2 = False
            ' The toggle acts only while the port is open, no search runs and the current VFO's
            ' rf is at most 30000000. Otherwise a click only restores focus.
            If pGrVfo(pGrVfoNo).rf <= 30000000UL And pComOpen = True And pComSearch = False Then
                '通信OFF,
                If pGrRfAmpOffOn = 0 Then
                    ' pGrRfAmpOffOn flips between 0 and 1, and any other stored value becomes 0,
                    ' so the item is always AP0 or AP1.
                    pGrRfAmpOffOn = 1
                Else
                    pGrRfAmpOffOn = 0
                End If
                ' Only the AP item is passed before the send. No func35GRComModeChange call is
                ' made, unlike the VFO, mode and IF bandwidth changes.
                func35GRComDataSet("AP" & pGrRfAmpOffOn.ToString(), 0)
                '送信
                func35GRComDataSet("", CSendKeyAll)
                '各部表示
                Call rfAmpDataDisp(pGrRfAmpOffOn)
                Call opeLogOut("RF-AMP" & pGrRfAmpOffOn.ToString.ToString())
            End If
            Call textFocusSet()
        Catch ex As Exception
            textFocusSet()
        End Try
    End Sub

    '=========================================================
    'ステップ
    '=========================================================
    Private Sub LabelDispVfoStepMsg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelDispVfoStepMsg.Click
        Try
            funcStepChange()
        Catch ex As Exception
            textFocusSet()
        End Try
    End Sub

    '=========================================================
    'ステップ
    '=========================================================
    Private Sub LabelVfoStepFreq_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelVfoStepFreq.Click
        Try
            funcStepChange()
        Catch ex As Exception
            textFocusSet()
        End Try
    End Sub

    '=========================================================
    'ステップメニュー
    '=========================================================
    Private Sub ContextMenuStripStep_ItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles ContextMenuStripStep.ItemClicked
        Dim lToolItems As ToolStripMenuItem
        Dim lStepNo As Short
        Dim lStep As ULong
        Try
            '通信OFF,
            If pComOpen = True And pComSearch = False Then
                lToolItems = e.ClickedItem
                ' CShort converts the Tag, so a non-numeric Tag throws and only focus is restored.
                ' The number must also be a valid pGrStep index.
                lStepNo = CShort(lToolItems.Tag)
                '現在のモードと異なる
                If pGrStepNo <> lStepNo Then
                    pGrStepNo = lStepNo
                    ' The menu picks a step number, and pGrStep turns it into the step value used
                    ' for the command, the display and the log.
                    lStep = pGrStep(pGrStepNo)
                    func35GRComDataSet("ST" & funcStepDispChange(lStep), 0)
                    '送信
                    func35GRComDataSet("", CSendKeyAll)
                    '各部表示
                    Call viewStepDataDisp(lStep)
                    Call opeLogOut("STEP" & lStep.ToString())
                End If
            End If
            Call textFocusSet()
        Catch ex As Exception
            textFocusSet()
        End Try
    End Sub
    '=========================================================
    'ステップ
    '=========================================================
    Private Sub funcStepChange()
        ' Only the ST item is sent, with no func35GRComModeChange call, the same as in the menu
        ' path above.
        Dim lStep As ULong
        Try
            pDebug1 = False
            pDebug2 = False
            '通信OFF,
            If pComOpen = True And pComSearch = False Then
                ' Cycles through 18 step entries, 0 to 17, and wraps to 0, so pGrStep needs at
                ' least 18 entries.
                If pGrStepNo >= 17 Then
                    pGrStepNo = 0
                Else
                    pGrStepNo = pGrStepNo + 1
                End If
                lStep = pGrStep(pGrStepNo)
                ' The command carries funcStepDispChange's text for the step, while the log keeps
                ' the raw step value.
                func35GRComDataSet("ST" & funcStepDispChange(lStep), 0)
                '送信
                func35GRComDataSet("", CSendKeyAll)
                '各部表示
                Call viewStepDataDisp(lStep)
                Call opeLogOut("STEP" & lStep.ToString())
            End If
            Call textFocusSet()
        Catch ex As Exception
            textFocusSet()
        End Try
    End Sub

    '=========================================================
    'モード変更
    '=========================================================
    Private Sub LabelDispVfoModeMsg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelDispVfoModeMsg.Click
        Dim lMD As Short

        Try
            ' A click follows 0, 1, 5, 6, 7 and back to 0: 1 jumps to 5, and 7 or above wraps. A
            ' stored 2, 3 or 4 is not redirected and simply moves up by one, so 2 becomes 3.
            lMD = pGrMode
            '4,9は使用しない
            If lMD >= 7 Then
                lMD = 0
            ElseIf lMD = 1 Then
                lMD = 5
            Else
                lMD = lMD + 1
            End If
            ' The port and search checks happen inside funcModeChange, so with the port closed
            ' this click changes nothing.
            Call funcModeChange(lMD)
        Catch ex As Exception
            textFocusSet()
        End Try
    End Sub
    '=========================================================
    'モードハンドラ
    '=========================================================
    Private Sub LabelMode0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelMode0.Click
        Try
            ' The five labels pass 0, 1, 5, 6 and 7, the same values the click cycle visits.
            Call funcModeChange(0)
        Catch ex As Exception
            textFocusSet()
        End Try
    End Sub
    Private Sub LabelMode1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelMode1.Click
        Try
            Call funcModeChange(1)
        Catch ex As Exception
            textFocusSet()
        End Try
    End Sub
    Private Sub LabelMode5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelMode5.Click
        Try
            Call funcModeChange(5)
        Catch ex As Exception
            textFocusSet()
        End Try
    End Sub
    Private Sub LabelMode6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelMode6.Click
        Try
            Call funcModeChange(6)
        Catch ex As Exception
            textFocusSet()
        End Try
    End Sub
    Private Sub LabelMode7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelMode7.Click
        Try
            Call funcModeChange(7)
        Catch ex As Exception
            textFocusSet()
        End Try
    End Sub
    '=========================================================
    'モードメニュー
    '=========================================================
    Private Sub ContextMenuStripMode_ItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles ContextMenuStripMode.ItemClicked
        Dim lToolItems As ToolStripMenuItem
        Try
            '通信OFF,
            If pComOpen = True And pComSearch = False Then
                lToolItems = e.ClickedItem
                ' The Tag goes to funcModeChange after CShort with no range check. Any Short that
                ' differs from pGrMode is sent as MD followed by that number.
                Call funcModeChange(CShort(lToolItems.Tag))
            End If
            Call textFocusSet()
        Catch ex As Exception
            textFocusSet()
        End Try
    End Sub
    '=========================================================
    'モードハンドラ
    '=========================================================
    Private Sub funcModeChange(ByVal wMode As Short)
        Try
            pDebug1 = False
            pDebug2 = False
            '通信OFF,
            If pComOpen = True And pComSearch = False Then
                ' Nothing is sent or logged when the mode is already selected.
                If pGrMode <> wMode Then
                    pGrMode = wMode
                    ' CStr gives the plain number, so mode 5 becomes the item "MD5".
                    func35GRComDataSet("MD" & CStr(pGrMode), 0)
                    ' The display is updated before the send here, while the VFO and step paths
                    ' update it after the send.
                    Call viewMdDataDisp(pGrMode)
                    ' The follow-up queries go before the closing 1003, as in funcVfoChange.
                    Call func35GRComModeChange()
                    '送信
                    func35GRComDataSet("", CSendKeyAll)
                    Call opeLogOut("MODE" & pGrMode.ToString())
                    ' Mode 0 hides AGC items 0 and 2, and any other mode shows them again.
                    If pGrMode = 0 Then
                        ' The AGC items change only on an actual mode change. Picking the mode
                        ' already set leaves their visibility as it was.
                        ToolStripMenuItemAgc0.Visible = False
                        ToolStripMenuItemAgc2.Visible = False
                    Else
                        ToolStripMenuItemAgc0.Visible = True
                        ToolStripMenuItemAgc2.Visible = True
                    End If
                End If
            End If
            Call textFocusSet()
        Catch ex As Exception
            textFocusSet()
        End Try
    End Sub
    '=========================================================
    'アテネータ
    '=========================================================
    Private Sub LabelDispVfoMsg4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelDispVfoMsg4.Click
        Dim lAtt As Short
        Try
            ' A click steps 0, 1, 2, 3, 4 and back to 0, so auto is part of the cycle. Any stored
            ' value of 4 or above goes to 0.
            lAtt = pGrAtt
            '4たてはAT
            If lAtt >= 4 Then
                lAtt = 0
            Else
                lAtt = lAtt + 1
            End If
            Call funcAttChange(lAtt)
        Catch ex As Exception
            textFocusSet()
        End Try
    End Sub
    '=========================================================
    'アッテネータ
    '=========================================================
    Private Sub LabelAtt0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelAtt0.Click
        Try
            Call funcAttChange(0)
        Catch ex As Exception
            textFocusSet()
        End Try
    End Sub
    Private Sub LabelAtt10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelAtt10.Click
        Try
            ' The labels pass indexes 1, 2 and 3, and funcAttChange sends the index as it is, so
            ' LabelAtt20 sends AT2.
            Call funcAttChange(1)
        Catch ex As Exception
            textFocusSet()
        End Try
    End Sub
    Private Sub LabelAtt20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelAtt20.Click
        Try
            Call funcAttChange(2)
        Catch ex As Exception
            textFocusSet()
        End Try
    End Sub
    Private Sub LabelAtt30_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelAtt30.Click
        Try
            Call funcAttChange(3)
        Catch ex As Exception
            textFocusSet()
        End Try
    End Sub
    Private Sub LabelAttAuto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelAttAuto.Click
        Try
            Call funcAttChange(4)
        Catch ex As Exception
            textFocusSet()
        End Try
    End Sub
    '=========================================================
    'アテネータメニュー
    '=========================================================
    Private Sub ContextMenuStripAtt_ItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles ContextMenuStripAtt.ItemClicked
        Dim lToolItems As ToolStripMenuItem

        Try
            '通信OFF,
            If pComOpen = True And pComSearch = False Then
                ' Focus is restored here only on error, because funcAttChange restores it itself
                ' when called.
                lToolItems = e.ClickedItem
                ' The Tag is not range-checked. A value above 4, say 5, sets pGrAttAuto to 0 and
                ' goes out as AT5 through the manual branch.
                Call funcAttChange(CShort(lToolItems.Tag))
            End If
        Catch ex As Exception
            textFocusSet()
        End Try
    End Sub

    '=========================================================
    'アッテネータ設定
    '=========================================================
    Private Sub funcAttChange(ByVal wAtt As Short)
        Try
            pDebug1 = False
            pDebug2 = False
            '通信OFF,
            If pComOpen = True And pComSearch = False Then
                ' The second condition lets a manual level 0 to 3 go out while auto is on, even
                ' when pGrAtt already holds that level. This way picking a level sets auto off.
                If (pGrAtt <> wAtt) Or (wAtt <= 3 And pGrAttAuto = 1) Then
                    ' For example, with pGrAtt = 2 and pGrAttAuto = 1, choosing 2 still passes,
                    ' sets pGrAttAuto to 0 and sends AT2. With pGrAttAuto = 0 the same choice does
                    ' nothing.
                    pGrAtt = wAtt
                    ' 4 is the auto setting, the value LabelAttAuto passes. 0 to 3 come from the
                    ' four fixed-level labels.
                    If (pGrAtt = 4) Then
                        pGrAttAuto = 1
                    Else
                        pGrAttAuto = 0
                    End If
                    ' The display gets both the auto flag and the level. It is redrawn before any
                    ' AT item is passed, so it shows the new state even if sending then fails.
                    Call viewAttDataDisp(pGrAttAuto, pGrAtt)
                    ' After the lines above, pGrAttAuto is 1 exactly when wAtt is 4, so this
                    ' branch is the auto case. It sends AT4, then makes the same ("AT", 11) call
                    ' found in the read-back list of funcCommandSend.
                    If ((pGrAttAuto <> 0) Or (wAtt = 4)) Then
                        pGrAttAuto = 1
                        Call opeLogOut("AT4")
                        func35GRComDataSet("AT4", 0)
                        func35GRComDataSet("AT", 11)
                    Else
                        ' The manual branch logs and passes one item, AT followed by the level,
                        ' such as AT3, with no read-back call.
                        Call opeLogOut("AT" & pGrAtt.ToString())
                        func35GRComDataSet("AT" & pGrAtt.ToString(), 0)
                    End If
                    'データ送信
                    func35GRComDataSet("", CSendKeyAll)
                End If
            End If
            Call textFocusSet()
        Catch ex As Exception
            textFocusSet()
        End Try
    End Sub

    '=========================================================
    'モニタ
    '=========================================================
    Private Sub LabelMute_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelMute.Click
        Dim lMute As Short

        Try
            lMute = pGrMute
            ' Toggles between 0 and 1, and any other stored value goes to 0.
            If lMute = 0 Then
                lMute = 1
            Else
                lMute = 0
            End If
            ' The toggled value always differs from pGrMute, so funcMuteChange's own comparison
            ' lets it through whenever the port is open and no search runs.
            Call funcMuteChange(lMute)
        Catch ex As Exception
            textFocusSet()
        End Try
    End Sub
    '=========================================================
    'モニター
    '=========================================================
    Private Sub funcMuteChange(ByVal wMute As Short)
        Try
            pDebug1 = False
            pDebug2 = False
            '通信OFF,
            If pComOpen = True And pComSearch = False Then
                If pGrMute <> wMute Then
                    pGrMute = wMute
                    ' The mute item is set through grMuteSendSet before the shared send call, and
                    ' the log uses the AM prefix.
                    grMuteSendSet()
                    '送信
                    func35GRComDataSet("", CSendKeyAll)
                    '各部表示
                    Call viewMuteDataDisp(pGrMute)
                    Call opeLogOut("AM" & pGrMute.ToString())
                End If
            End If
            Call textFocusSet()
        Catch ex As Exception
            textFocusSet()
        End Try
    End Sub
    '=========================================================
    'VFOオートオンオフ
    '=========================================================
    Private Sub LabelVFOAuto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelVFOAuto.Click
        Dim lAuOnOff As Short

        Try
            lAuOnOff = pGrAuOnOff
            ' Toggles between 0 and 1, and any other stored value goes to 0.
            If lAuOnOff = 0 Then
                lAuOnOff = 1
            Else
                lAuOnOff = 0
            End If
            ' As with mute, the toggled value never equals pGrAuOnOff, so funcAuOnOffChange passes
            ' it on whenever the port is open and no search runs.
            Call funcAuOnOffChange(lAuOnOff)
        Catch ex As Exception
            textFocusSet()
        End Try
    End Sub
    '=========================================================
    'オートオンオフ
    '=========================================================
    Private Sub funcAuOnOffChange(ByVal wAuOnOff As Short)
        Try
            pDebug1 = False
            pDebug2 = False
            '通信OFF,
            If pComOpen = True And pComSearch = False Then
                ' A call with the value already set does nothing, so only a real change is sent,
                ' shown and logged.
                If pGrAuOnOff <> wAuOnOff Then
                    pGrAuOnOff = wAuOnOff
                    ' Sends AU0 or AU1 depending on the new state.
                    func35GRComDataSet("AU" & CStr(pGrAuOnOff), 0)
                    '送信
                    func35GRComDataSet("", CSendKeyAll)
                    '各部表示
                    Call viewAuOnOffDataDisp(pGrAuOnOff)
                    Call opeLogOut("AU" & pGrAuOnOff.ToString())
                End If
            End If
            Call textFocusSet()
        Catch ex As Exception
            textFocusSet()
        End Try
    End Sub
    '=========================================================
    'ＩＦ切り替え
    '=========================================================
    Private Sub LabelDispVfoIfbwMsg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelDispVfoIfbwMsg.Click
        Try
            Call funcIfbwChange()
        Catch ex As Exception
            textFocusSet()
        End Try
    End Sub

    '=========================================================
    'ＩＦ切り替え
    '=========================================================
    Private Sub LabelIfbw_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelIfbw.Click
        Try
            Call funcIfbwChange()
        Catch ex As Exception
            textFocusSet()
        End Try
    End Sub
    '=========================================================
    'ＩＦ切り替えメニュー
    '=========================================================
    Private Sub ContextMenuStripIfbw_ItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles ContextMenuStripIfbw.ItemClicked
        Dim lToolItems As ToolStripMenuItem
        Dim lIfbw As Short
        Try
            '通信OFF,
            If pComOpen = True And pComSearch = False Then
                lToolItems = e.ClickedItem
                lIfbw = CShort(lToolItems.Tag)
                '現在のモードと異なる
                If pGrIfbw <> lIfbw Then
                    pGrIfbw = lIfbw
                    func35GRComDataSet("BW" & pGrIfbw.ToString(), 0)
                    ' The BW item, func35GRComModeChange and the send come in the same order as in
                    ' funcIfbwChange. Only the source of the value differs.
                    Call func35GRComModeChange()
                    '送信
                    func35GRComDataSet("", CSendKeyAll)
                    '各部表示
                    Call viewIfbwDataDisp(pGrIfbw)
                    Call opeLogOut("BW" & pGrIfbw.ToString())
                End If
            End If
            Call textFocusSet()
        Catch ex As Exception
            textFocusSet()
        End Try
    End Sub
    '=========================================================
    'ＩＦ切り替え
    '=========================================================
    Private Sub funcIfbwChange()
        Try
            pDebug1 = False
            pDebug2 = False
            '通信OFF,
            If pComOpen = True And pComSearch = False Then
                ' Cycles 1 to 7 and wraps to 1, so a click never selects 0. The menu sets whatever
                ' value its Tag holds.
                If pGrIfbw >= 7 Then
                    ' For example, 3 becomes 4, 7 becomes 1, and a stored 0 also becomes 1.
                    pGrIfbw = 1
                Else
                    pGrIfbw = pGrIfbw + 1
                End If
                func35GRComDataSet("BW" & pGrIfbw.ToString(), 0)
                ' The follow-up queries go before the closing 1003, as in the menu handler.
                Call func35GRComModeChange()
                '送信
                func35GRComDataSet("", CSendKeyAll)
                '各部表示
                Call viewIfbwDataDisp(pGrIfbw)
                Call opeLogOut("BW" & pGrIfbw.ToString())
            End If
            Call textFocusSet()
        Catch ex As Exception
            textFocusSet()
        End Try
    End Sub
    '=========================================================
    'ＨＰＦ変更
    '=========================================================
    Private Sub LabelDispVfoHpfMsg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelDispVfoHpfMsg.Click
        Try
            ' Both HPF labels call funcHpfChange, and an exception from it only restores focus
            ' here.
            funcHpfChange()
        Catch ex As Exception
            textFocusSet()
        End Try
    End Sub
    '=========================================================
    'ＨＰＦ
    '=========================================================
    Private Sub LabelHpf_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelHpf.Click
        Try
            funcHpfChange()
        Catch ex As Exception
            textFocusSet()
        End Try
    End Sub
End Class
