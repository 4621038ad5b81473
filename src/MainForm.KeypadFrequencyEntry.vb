' Turns received frequency and level replies into display updates, and handles the frequency
' keypad, the VFO frequency box and the volume and squelch selectors of the main window. Keypad
' and keyboard input builds a pending string in pDispVFOIn against the committed text in
' pDispVFOBk through frSetNum, frSetMHzEnt and frSetkHzEnt. Committing writes the value in hertz
' to pGrVfo(pGrVfoNo).rf and calls rfSendTimerOn. Most handlers share buttonFlag and
' baseButtonFlag as a busy lock; keypad and frequency-box handlers also refuse input while
' keyInputFlag is below CSendKeyAll, and the volume and squelch controls refuse it while TimerDial
' is enabled. Replies pass through funcLmAutoCheck, which shows them via normalDataSet and then
' either sends another LM0 command or calls func35GRComRcvOk.
Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Called with one received reply. Nothing further happens unless normalDataSet returns True.
    ''' While pComSearch is set, a follow-up command is sent; otherwise func35GRComRcvOk is called.
    ''' Any exception is swallowed, so a failed send leaves the retry counters as they were.
    ''' </summary>
    Public Sub funcLmAutoCheck(ByVal rcvData As String)
        Try
            If normalDataSet(rcvData) Then
                '通信・サーチの判断
                If pComSearch Then
                    System.Threading.Thread.Sleep(2)
                    ' A pGrAttAuto of 0 selects the plain command, and any other value selects the
                    ' form with AT.
                    If pGrAttAuto = 0 Then
                        sDataSnd = "KU LM0"
                    Else
                        sDataSnd = "KU AT LM0"
                    End If
                    '送信処理へ
                    commSend(sDataSnd)
                    '受信待ちのため再度カウント値を入れる
                    sRetCnt = 5
                    sRetTime = 240
                Else
                    func35GRComRcvOk()
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Parses a reply into a raw value (ownerCheck) and a frequency in hertz, then shows the
    ''' frequency; the level label and meter are redrawn only when the derived level changed.
    ''' Returns False when the frequency lies outside 10,000 to 3,600,000,000 Hz. Returns True when
    ''' it is inside that range, and also when any step throws, for example on a non-numeric field,
    ''' so the caller goes on in that case too.
    ''' </summary>
    Public Function normalDataSet(ByVal rcvData As String) As Boolean
        normalDataSet = False
        Try
            Dim ownerCheck As Integer
            Dim rfdData As UInt64
            ' Replies of 21 characters or more have every field one position further right than
            ' shorter replies (Mid is 1-based). Example for the long form: characters 11–14 "0145"
            ' and 16–21 "500000" give 145 × 1,000,000 + 500,000 = 145,500,000 Hz. The short form
            ' reads those fields from 10–13 and 15–20, and the raw value from 3–6 instead of 4–7.
            If rcvData.Length >= 21 Then
                ownerCheck = CInt(CULng(Mid(rcvData, 4, 4)))
                rfdData = CULng(CDbl(Mid(rcvData, 11, 4)) * 1000000.0R) + CULng(Mid(rcvData, 16, 6))
            Else
                ownerCheck = CInt(CULng(Mid(rcvData, 3, 4)))
                rfdData = CULng(CDbl(Mid(rcvData, 10, 4)) * 1000000.0R) + CULng(Mid(rcvData, 15, 6))
            End If
            ' An out-of-range frequency leaves every display untouched, and the function returns
            ' False.
            If rfdData >= 10000& And rfdData <= 3600000000& Then
                TextVfoFreq.Text = rfDataDispChange(rfdData)
                LabelVfoFreq.Text = TextVfoFreq.Text
                funcMHz7Seg(TextVfoFreq.Text)
                '周波数表示を変更したタイミング
                Dim dBth As Short
                ' funcdBlevelChange derives the level from the raw value and the frequency. The
                ' result is kept in tenths (it is divided by 10 for display) and is compared with
                ' the last shown qSrdB, so redrawing happens only on change.
                dBth = funcdBlevelChange(ownerCheck, rfdData)
                If qSrdB <> dBth Then
                    qSrLm = ownerCheck
                    qSrdB = dBth
                    ' Examples: 735 shows "-73.5", -20 shows "2.0", and 1310 or more shows "...".
                    ' In that last case the stored value becomes 1300, so a following reading of
                    ' 1310 again differs from qSrdB and triggers one more redraw.
                    If qSrdB >= 1310 Then
                        LabelLmLevel.Text = "..."
                        qSrdB = 1300
                    ElseIf qSrdB > 0 Then
                        LabelLmLevel.Text = "-" & (qSrdB / 10).ToString("0.0")
                    Else
                        LabelLmLevel.Text = (-qSrdB / 10).ToString("0.0")
                    End If
                    ' The meter calculation runs with the new qSrLm and qSrdB already stored.
                    signalMaterCalc()
                    TimerSignalMater.Enabled = True
                End If
                normalDataSet = True
            End If
        Catch ex As Exception
            normalDataSet = True
        End Try
    End Function

    ''' <summary>
    ''' Stops reception with func35GRComReset. The error message and shutdown are left to the next
    ''' TimerComErr tick rather than run here. If the reset throws, the exception is ignored and the
    ''' timer is not started.
    ''' </summary>
    Private Sub comErrorSet()
        Try
            '受信を止める
            func35GRComReset()
            TimerComErr.Enabled = True
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Performs the same two steps as comErrorSet.
    ''' </summary>
    Private Sub comErrorSetAndDisp()
        Try
            '受信を止める
            func35GRComReset()
            TimerComErr.Enabled = True
        Catch ex As Exception
        End Try
    End Sub

    '通信エラーが発生時
    Private Sub TimerComErr_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TimerComErr.Tick
        ' Disabled first so a single error shows the message only once. The window is then closed
        ' down as a power-off by the user does (funcComCloseMain starts the close timer).
        TimerComErr.Enabled = False
        LabelComMoni.Visible = False
        ErrorControl.errDisp("通信エラーが発生しました" & vbCrLf & "システムの確認を行ってください")
        ' Clearing pComSearch before the close stops funcLmAutoCheck from sending further
        ' follow-up commands.
        pComSearch = False
        funcComCloseMain()
        funcVFODispClear()
    End Sub
    '数字のキー入力時処理
    Private Sub keyInputControl(ByVal inStr As String)
        ' Routes one keypad character, and only in display mode 0. In VFO sub-mode 0, frSetNum
        ' receives the character, pDispVFOBk and pDispVFOIn and returns the new pending string,
        ' which is shown in both the box and the label. In sub-mode 1, the raw character is
        ' appended to TextCommand. A hidden or disabled target ignores the key.
        Select Case pDispMode
            Case 0
                Select Case pDispVFOMode
                    Case 0
                        If TextVfoFreq.Visible And TextVfoFreq.Enabled Then
                            pDispVFOIn = frSetNum(inStr, pDispVFOBk, pDispVFOIn)
                            TextVfoFreq.Text = pDispVFOIn
                            LabelVfoFreq.Text = TextVfoFreq.Text
                        End If
                    Case 1
                        If TextCommand.Visible And TextCommand.Enabled Then
                            TextCommand.Text = TextCommand.Text & inStr
                        End If
                End Select
        End Select
    End Sub

    'ステップ値からステップ数のインデックスを求める
    Private Function funcStepHzIndex(ByVal st As ULong) As Integer
        ' Searches pGrStep at indexes 0 to CGrStepMax inclusive and returns the first index whose
        ' value equals st. Example: if pGrStep(3) equals st and no earlier entry does, the result
        ' is 3. With no match, or if the loop throws (such as on an index past the array), the
        ' current pGrStepNo is returned unchanged.
        Try
            funcStepHzIndex = pGrStepNo
            For iCnt As Integer = 0 To CGrStepMax
                If st = pGrStep(iCnt) Then
                    funcStepHzIndex = iCnt
                    Exit For
                End If
            Next iCnt
        Catch ex As Exception
            funcStepHzIndex = pGrStepNo
        End Try
    End Function

    '数字キー1が押された時の処理
    Private Sub ButtonKeyNo1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonKeyNo1.Click
        ' Refuses the press while another handler holds the busy flags or keyInputFlag is below
        ' CSendKeyAll. Focus is still restored so typing continues in the active box.
        If buttonFlag Or baseButtonFlag Or keyInputFlag < CSendKeyAll Then
            textFocusSet()
            Exit Sub
        End If

        ' Both flags stay set while the key is processed, so a second click, a combo change or a
        ' frequency-box event arriving meanwhile is refused. They are cleared at the end.
        buttonFlag = True
        baseButtonFlag = True
        keyInputControl("1")

        '各テキストボックスのフォーカスセット
        textFocusSet()

        buttonFlag = False
        baseButtonFlag = False

    End Sub

    '数字キー2が押された時の処理
    Private Sub ButtonKeyNo2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonKeyNo2.Click
        If buttonFlag Or baseButtonFlag Or keyInputFlag < CSendKeyAll Then
            textFocusSet()
            Exit Sub
        End If

        buttonFlag = True
        baseButtonFlag = True
        ' Uses the same guard and busy-flag sequence as key 1, passing "2".
        keyInputControl("2")

        '各テキストボックスのフォーカスセット
        textFocusSet()

        buttonFlag = False
        baseButtonFlag = False

    End Sub

    '数字キー3が押された時の処理
    Private Sub ButtonKeyNo3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonKeyNo3.Click
        If buttonFlag Or baseButtonFlag Or keyInputFlag < CSendKeyAll Then
            textFocusSet()
            Exit Sub
        End If

        buttonFlag = True
        baseButtonFlag = True
        keyInputControl("3")

        '各テキストボックスのフォーカスセット
        textFocusSet()

        buttonFlag = False
        baseButtonFlag = False

    End Sub

    '数字キー4が押された時の処理
    Private Sub ButtonKeyNo4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonKeyNo4.Click
        If buttonFlag Or baseButtonFlag Or keyInputFlag < CSendKeyAll Then
            textFocusSet()
            Exit Sub
        End If

        buttonFlag = True
        baseButtonFlag = True
        keyInputControl("4")

        '各テキストボックスのフォーカスセット
        textFocusSet()

        buttonFlag = False
        baseButtonFlag = False

    End Sub

    '数字キー5が押された時の処理
    Private Sub ButtonKeyNo5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonKeyNo5.Click
        If buttonFlag Or baseButtonFlag Or keyInputFlag < CSendKeyAll Then
            textFocusSet()
            Exit Sub
        End If

        buttonFlag = True
        baseButtonFlag = True
        keyInputControl("5")

        '各テキストボックスのフォーカスセット
        textFocusSet()

        buttonFlag = False
        baseButtonFlag = False

    End Sub

    '数字キー6が押された時の処理
    Private Sub ButtonKeyNo6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonKeyNo6.Click
        If buttonFlag Or baseButtonFlag Or keyInputFlag < CSendKeyAll Then
            textFocusSet()
            Exit Sub
        End If

        buttonFlag = True
        baseButtonFlag = True
        keyInputControl("6")

        '各テキストボックスのフォーカスセット
        textFocusSet()

        buttonFlag = False
        baseButtonFlag = False

    End Sub

    '数字キー7が押された時の処理
    Private Sub ButtonKeyNo7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonKeyNo7.Click
        If buttonFlag Or baseButtonFlag Or keyInputFlag < CSendKeyAll Then
            textFocusSet()
            Exit Sub
        End If

        buttonFlag = True
        baseButtonFlag = True
        keyInputControl("7")

        '各テキストボックスのフォーカスセット
        textFocusSet()

        buttonFlag = False
        baseButtonFlag = False

    End Sub

    '数字キー8が押された時の処理
    Private Sub ButtonKeyNo8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonKeyNo8.Click
        If buttonFlag Or baseButtonFlag Or keyInputFlag < CSendKeyAll Then
            textFocusSet()
            Exit Sub
        End If

        buttonFlag = True
        baseButtonFlag = True
        keyInputControl("8")

        '各テキストボックスのフォーカスセット
        textFocusSet()

        buttonFlag = False
        baseButtonFlag = False

    End Sub

    '数字キー9が押された時の処理
    Private Sub ButtonKeyNo9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonKeyNo9.Click
        If buttonFlag Or baseButtonFlag Or keyInputFlag < CSendKeyAll Then
            textFocusSet()
            Exit Sub
        End If

        buttonFlag = True
        baseButtonFlag = True
        keyInputControl("9")

        '各テキストボックスのフォーカスセット
        textFocusSet()

        buttonFlag = False
        baseButtonFlag = False

    End Sub


    'ドット(.)キーが押された時の処理
    Private Sub ButtonKeyNoPoint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonKeyNoPoint.Click
        If buttonFlag Or baseButtonFlag Or keyInputFlag < CSendKeyAll Then
            textFocusSet()
            Exit Sub
        End If

        buttonFlag = True
        baseButtonFlag = True
        ' The decimal point goes to keyInputControl exactly like a digit; only frSetNum decides
        ' what it does to the pending string.
        keyInputControl(".")

        '各テキストボックスのフォーカスセット
        textFocusSet()

        buttonFlag = False
        baseButtonFlag = False

    End Sub

    '数字キー0が押された時の処理
    Private Sub ButtonKeyNo0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonKeyNo0.Click
        If buttonFlag Or baseButtonFlag Or keyInputFlag < CSendKeyAll Then
            textFocusSet()
            Exit Sub
        End If

        buttonFlag = True
        baseButtonFlag = True
        keyInputControl("0")

        '各テキストボックスのフォーカスセット
        textFocusSet()

        buttonFlag = False
        baseButtonFlag = False

    End Sub

    '音量コンボボックス制御
    Private Sub ComboVol_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboVol.SelectedIndexChanged
        Try

            ' While TimerDial runs or another handler is busy, a user change is undone by
            ' restoring pGrVol. That assignment raises this event again, but the index then equals
            ' pGrVol, so nothing further happens.
            If TimerDial.Enabled Or buttonFlag Or baseButtonFlag Then
                If ComboVol.SelectedIndex <> pGrVol Then
                    ComboVol.SelectedIndex = pGrVol
                    textFocusSet()
                End If
            Else
                buttonFlag = True
                baseButtonFlag = True
                If ComboVol.SelectedIndex <> pGrVol Then
                    ' The log line records the previous pGrVol, because it is written before the
                    ' new index is stored.
                    opeLogOut("VOL" & pGrVol.ToString & ":sel")
                    pGrVol = CShort(ComboVol.SelectedIndex)
                    ' grVolSendSet, volPointCalc and the redraw timer all run after pGrVol already
                    ' holds the new index.
                    grVolSendSet()
                    volPointCalc()
                    TimerDialVolDraw.Enabled = True
                End If
                textFocusSet()
                buttonFlag = False
                baseButtonFlag = False
            End If
        Catch ex As Exception
            ' Clearing the busy flags on an exception keeps all later input from being locked out.
            buttonFlag = False
            baseButtonFlag = False
        End Try
    End Sub

    '音量スケルチコンボボックス制御
    Private Sub ComboSqueLevel_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboSqueLevel.SelectedIndexChanged
        Try
            ' The combo shows the noise value when pGrSqueMode is 0 and the level value otherwise.
            ' A refused change restores whichever of the two is current.
            If TimerDial.Enabled Or buttonFlag Or baseButtonFlag Then
                If pGrSqueMode = 0 Then
                    If ComboSqueLevel.SelectedIndex <> pGrSqueNoiseVal Then
                        ComboSqueLevel.SelectedIndex = pGrSqueNoiseVal
                        textFocusSet()
                    End If
                Else
                    If ComboSqueLevel.SelectedIndex <> pGrSqueLevelVal Then
                        ComboSqueLevel.SelectedIndex = pGrSqueLevelVal
                        textFocusSet()
                    End If
                End If
            Else
                buttonFlag = True
                baseButtonFlag = True
                If pGrSqueMode = 0 Then
                    If ComboSqueLevel.SelectedIndex <> pGrSqueNoiseVal Then
                        ' Here the new value is stored before logging, so the log shows the new
                        ' noise value, unlike the volume handler.
                        pGrSqueNoiseVal = CShort(ComboSqueLevel.SelectedIndex)
                        opeLogOut("SQU N" & pGrSqueNoiseVal.ToString & ":sel")
                        grSqueNoiseSendSet()
                        squePointCalc()
                        TimerDialSqueDraw.Enabled = True
                    End If
                Else
                    If ComboSqueLevel.SelectedIndex <> pGrSqueLevelVal Then
                        pGrSqueLevelVal = CShort(ComboSqueLevel.SelectedIndex)
                        opeLogOut("SQU L" & pGrSqueLevelVal.ToString & ":sel")
                        grSqueLevelSendSet()
                        squePointCalc()
                        TimerDialSqueDraw.Enabled = True
                    End If
                End If
                textFocusSet()
                buttonFlag = False
                baseButtonFlag = False
            End If
        Catch ex As Exception
            buttonFlag = False
            baseButtonFlag = False
        End Try
    End Sub

    'ノイズ表示ボタンが押されたら
    Private Sub ButtonSqueModeNoise_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSqueModeNoise.Click
        Try
            ' Exits without restoring focus while the dial timer runs or another handler is busy.
            If TimerDial.Enabled Or buttonFlag Or baseButtonFlag Then Exit Sub
            If pGrSqueMode <> 0 Then
                ' The mode is set before SelectedIndex, so the SelectedIndexChanged event this
                ' assignment raises compares against the noise value, finds it equal and sends
                ' nothing. In the opposite order, that handler would still be in level mode and
                ' would store the noise value as the level and send it.
                pGrSqueMode = 0
                ComboSqueLevel.SelectedIndex = pGrSqueNoiseVal
                ButtonSqueModeNoise.BackColor = pSelectColorOn
                ButtonSqueModeLevel.BackColor = pSelectColorOff
                squePointCalc()
                funcNoiseLevelModeSend()
                TimerDialSqueDraw.Enabled = True
            End If
            textFocusSet()
        Catch ex As Exception
            textFocusSet()
        End Try
    End Sub

    'レベル表示ボタンが押されたら
    Private Sub ButtonSqueModeLevel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSqueModeLevel.Click
        Try
            If TimerDial.Enabled Or buttonFlag Or baseButtonFlag Then Exit Sub
            ' Mirrors the noise button: the mode is set first, then the level value is put into
            ' the combo.
            If pGrSqueMode <> 1 Then
                pGrSqueMode = 1
                ComboSqueLevel.SelectedIndex = pGrSqueLevelVal
                ButtonSqueModeNoise.BackColor = pSelectColorOff
                ButtonSqueModeLevel.BackColor = pSelectColorOn
                squePointCalc()
                funcNoiseLevelModeSend()
                TimerDialSqueDraw.Enabled = True
            End If
            textFocusSet()
        Catch ex As Exception
            textFocusSet()
        End Try
    End Sub
    'スケルチレベル設定
    Private Sub funcNoiseLevelModeSend()
        Try
            ' Both branches send pGrSqueLevelVal. Only the sign after LS follows the mode: + for
            ' level mode 1, - for noise mode 0.
            If pGrSqueMode = 1 Then
                func35GRComDataSet("LS+" & pGrSqueLevelVal.ToString, 0)
            Else
                func35GRComDataSet("LS-" & pGrSqueLevelVal.ToString, 0)
            End If
            ' When no search is running, a second call with an empty string and CSendKeyAll
            ' follows the queued command.
            If pComSearch = False Then
                func35GRComDataSet("", CSendKeyAll)
            End If

        Catch ex As Exception
        End Try
    End Sub

    Private Sub LabelVfoFreq_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LabelVfoFreq.Click
        ' When pDispVFOMode is non-zero, clicking the frequency switches to frequency entry. Both
        ' modes become 0, the shown text becomes the committed pDispVFOBk, and any pending input
        ' is discarded. In sub-mode 0 the click only restores focus.
        Try
            If buttonFlag Or baseButtonFlag Or keyInputFlag < CSendKeyAll Then
                textFocusSet()
                Exit Sub
            End If
            If pDispVFOMode Then
                pDispMode = 0
                pDispVFOMode = 0
                pDispVFOBk = TextVfoFreq.Text
                pDispVFOIn = ""
            End If
            textFocusSet()
        Catch ex As Exception
            textFocusSet()
        End Try
    End Sub

    Private Sub LabelVfoFreq_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles LabelVfoFreq.DoubleClick
        ' Performs the same switch as a single click on the label.
        Try
            If buttonFlag Or baseButtonFlag Or keyInputFlag < CSendKeyAll Then
                textFocusSet()
                Exit Sub
            End If
            If pDispVFOMode Then
                pDispMode = 0
                pDispVFOMode = 0
                pDispVFOBk = TextVfoFreq.Text
                pDispVFOIn = ""
            End If
            textFocusSet()
        Catch ex As Exception
            textFocusSet()
        End Try
    End Sub

    Private Sub TextVfoFreq_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextVfoFreq.Click
        ' Performs the same switch as clicking the label.
        Try
            If buttonFlag Or baseButtonFlag Or keyInputFlag < CSendKeyAll Then
                textFocusSet()
                Exit Sub
            End If
            If pDispVFOMode Then
                pDispMode = 0
                pDispVFOMode = 0
                pDispVFOBk = TextVfoFreq.Text
                pDispVFOIn = ""
            End If
            textFocusSet()
        Catch ex As Exception
            textFocusSet()
        End Try
    End Sub

    Private Sub TextVfoFreq_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextVfoFreq.KeyDown
        ' Refused keys are marked handled so the TextBox does not act on them either.
        If buttonFlag Or baseButtonFlag Or keyInputFlag < CSendKeyAll Then
            e.Handled = True
            textFocusSet()
            Exit Sub
        End If
        Select Case e.KeyCode
            ' Enter and Tab commit in the same way: frSetMHzEnt merges the pending input into the
            ' committed text, which is shown and then stored in hertz. Example: "145.5" ×
            ' 1,000,000 gives 145,500,000. CUInt rounds, and it throws OverflowException for a
            ' result above 4,294,967,295.
            Case Keys.Enter
                dispControlLockUnlock(True)
                pDispVFOBk = frSetMHzEnt(pDispVFOBk, pDispVFOIn)
                TextVfoFreq.Text = pDispVFOBk
                LabelVfoFreq.Text = TextVfoFreq.Text
                pGrVfo(pGrVfoNo).rf = CUInt(CDbl(pDispVFOBk) * 1000000.0R)
                pDispVFOIn = ""
                rfSendTimerOn()
            Case Keys.Tab
                dispControlLockUnlock(True)
                pDispVFOBk = frSetMHzEnt(pDispVFOBk, pDispVFOIn)
                TextVfoFreq.Text = pDispVFOBk
                LabelVfoFreq.Text = TextVfoFreq.Text
                pGrVfo(pGrVfoNo).rf = CUInt(CDbl(pDispVFOBk) * 1000000.0R)
                pDispVFOIn = ""
                rfSendTimerOn()
            Case Keys.Up
                ' A pending entry is committed first, so the step starts from the typed frequency
                ' rather than the previous one.
                If pDispVFOIn <> "" Then
                    pDispVFOBk = frSetMHzEnt(pDispVFOBk, pDispVFOIn)
                    TextVfoFreq.Text = pDispVFOBk
                    LabelVfoFreq.Text = TextVfoFreq.Text
                    pGrVfo(pGrVfoNo).rf = CUInt(CDbl(pDispVFOBk) * 1000000.0R)
                    pDispVFOIn = ""
                End If
                ' frSetUp receives the stored frequency in hertz and 1. Its returned text becomes
                ' the committed pDispVFOBk.
                pDispVFOBk = frSetUp(pGrVfo(pGrVfoNo).rf, 1)
                TextVfoFreq.Text = pDispVFOBk
                LabelVfoFreq.Text = TextVfoFreq.Text
                rfSendTimerOn()
                dispControlLockUnlock(True)
            Case Keys.Down
                If pDispVFOIn <> "" Then
                    pDispVFOBk = frSetMHzEnt(pDispVFOBk, pDispVFOIn)
                    TextVfoFreq.Text = pDispVFOBk
                    LabelVfoFreq.Text = TextVfoFreq.Text
                    pGrVfo(pGrVfoNo).rf = CUInt(CDbl(pDispVFOBk) * 1000000.0R)
                    pDispVFOIn = ""
                End If
                ' Follows the same sequence as Up, using frSetDown.
                pDispVFOBk = frSetDown(pGrVfo(pGrVfoNo).rf, 1)
                TextVfoFreq.Text = pDispVFOBk
                LabelVfoFreq.Text = TextVfoFreq.Text
                rfSendTimerOn()
                dispControlLockUnlock(True)
        End Select
    End Sub

    Private Sub TextVfoFreq_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextVfoFreq.KeyPress
        If buttonFlag Or baseButtonFlag Or keyInputFlag < CSendKeyAll Then
            e.Handled = True
            textFocusSet()
            Exit Sub
        End If
        ' In VB, And binds tighter than Or, so this test accepts '0'–'9', '.' or Backspace and
        ' nothing else.
        If e.KeyChar >= "0" And e.KeyChar <= "9" Or e.KeyChar = "." Or e.KeyChar = vbBack Then
            ' Bank selection, read and write are disabled while an entry is pending. They are
            ' enabled again by Enter, Tab, Up, Down, CE, kHz or MHz.
            Call dispControlLockUnlock(False)
            pDispVFOIn = frSetNum(e.KeyChar, pDispVFOBk, pDispVFOIn)
            ' When the pending string comes back empty, the committed frequency is shown again.
            If pDispVFOIn = "" Then
                TextVfoFreq.Text = pDispVFOBk
            Else
                TextVfoFreq.Text = pDispVFOIn
            End If
            LabelVfoFreq.Text = TextVfoFreq.Text
        End If
        ' Every key is marked handled, so the TextBox never edits its own text; only the code
        ' above sets what it shows.
        e.Handled = True
    End Sub

    ''' <summary>
    ''' Disables (False) or enables (True) bank selection, read and write during frequency entry.
    ''' Enabling also starts TimerDialDraw.
    ''' </summary>
    Private Sub dispControlLockUnlock(ByVal flag As Boolean)
        ComboSearchBank.Enabled = flag
        ButtonBANKRead.Enabled = flag
        ButtonBANKWrite.Enabled = flag
        If flag Then TimerDialDraw.Enabled = True
    End Sub

    ''' <summary>
    ''' A wider lock used around communication. Besides the bank controls, it covers the keypad
    ''' panel, the command box and the VFO, step and control panels, and ButtonStop is visible only
    ''' while locked. Unlocking also enables the VFO and search-bank forms, starts TimerDialDraw and
    ''' clears sComMemChRcv; locking leaves those forms as they are.
    ''' </summary>
    Private Sub dispComControlLockUnlock(ByVal flag As Boolean)
        ComboSearchBank.Enabled = flag
        ButtonBANKRead.Enabled = flag
        ButtonBANKWrite.Enabled = flag
        PanelKeyBack.Enabled = flag
        TextCommand.Enabled = flag
        PanelVfoMode.Visible = flag
        PanelStepMain.Visible = flag
        PanelVfoControlMain.Visible = flag
        If flag = False Then
            ButtonStop.Visible = True
        Else
            ButtonStop.Visible = False
            dispComControlFormLockUnlock(flag)
            If flag Then TimerDialDraw.Enabled = True
            sComMemChRcv = False
        End If
    End Sub


    ''' <summary>
    ''' Sets Enabled to flag on pFormVFOMode and on the search-bank grid and panel.
    ''' </summary>
    Private Sub dispComControlFormLockUnlock(ByVal flag As Boolean)
        If flag = False Then
            pFormVFOMode.Enabled = flag
            pFormSearchBank.DataGridViewBank.Enabled = flag
            pFormSearchBank.PanelDispSearch.Enabled = flag
        Else
            pFormVFOMode.Enabled = flag
            pFormSearchBank.DataGridViewBank.Enabled = flag
            pFormSearchBank.PanelDispSearch.Enabled = flag
        End If

    End Sub

    '数字キーCEが押された時の処理
    Private Sub ButtonKeyCE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonKeyCE.Click
        ' Drops the pending input and shows the committed pDispVFOBk again. The unlock and refocus
        ' run in every mode, and this handler has no busy-flag check.
        Select Case pDispMode
            Case 0
                Select Case pDispVFOMode
                    Case 0
                        If TextVfoFreq.Visible Then
                            pDispVFOIn = ""
                            TextVfoFreq.Text = pDispVFOBk
                            LabelVfoFreq.Text = TextVfoFreq.Text
                        End If
                End Select
        End Select
        dispControlLockUnlock(True)
        textFocusSet()

    End Sub

    '数字キーkHzが押された時の処理
    Private Sub ButtonKeykHz_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonKeykHz.Click
        ' Commits through frSetkHzEnt instead of frSetMHzEnt. The returned text is still read as
        ' megahertz when it is stored in hertz, and the send timer starts as it does for Enter.
        dispControlLockUnlock(True)
        Select Case pDispMode
            Case 0
                Select Case pDispVFOMode
                    Case 0
                        If TextVfoFreq.Visible Then
                            pDispVFOBk = frSetkHzEnt(pDispVFOBk, pDispVFOIn)
                            TextVfoFreq.Text = pDispVFOBk
                            LabelVfoFreq.Text = TextVfoFreq.Text
                            pGrVfo(pGrVfoNo).rf = CUInt(CDbl(pDispVFOBk) * 1000000.0R)
                            pDispVFOIn = ""
                            rfSendTimerOn()
                        End If
                End Select
        End Select
        textFocusSet()
    End Sub

    '数字キーMHzが押された時の処理
    Private Sub ButtonKeyMHz_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonKeyMHz.Click
        ' Performs the same commit as Enter in the frequency box, triggered from the keypad.
        dispControlLockUnlock(True)
        Select Case pDispMode
            Case 0
                Select Case pDispVFOMode
                    Case 0
                        If TextVfoFreq.Visible Then
                            pDispVFOBk = frSetMHzEnt(pDispVFOBk, pDispVFOIn)
                            TextVfoFreq.Text = pDispVFOBk
                            LabelVfoFreq.Text = TextVfoFreq.Text
                            pGrVfo(pGrVfoNo).rf = CUInt(CDbl(pDispVFOBk) * 1000000.0R)
                            pDispVFOIn = ""
                            rfSendTimerOn()
                        End If
                End Select
        End Select
        textFocusSet()
    End Sub

    ''' <summary>
    ''' Turns the dial angle by 10 degrees per unit of pDialUpDown, against its sign, then wraps
    ''' once into 0–359. Example: 5 with pDialUpDown 1 gives -5, then 355; 355 with -1 gives 365,
    ''' then 5. A single wrap keeps the range only if pDialDeg starts in 0–359 and |pDialUpDown| is
    ''' at most 36. A value of zero leaves the angle unchanged.
    ''' </summary>
    Private Sub dialPointUpDownCalc()
        pDialDeg = pDialDeg + (10 * (pDialUpDown * -1))
        If pDialUpDown > 0 Then
            If pDialDeg < 0 Then
                pDialDeg = pDialDeg + 360
            End If
        Else
            If pDialDeg >= 360 Then
                pDialDeg = pDialDeg - 360
            End If
        End If
        dialPointCalc()
    End Sub

    ''' <summary>
    ''' Converts pDialDeg to radians, then to a point on a circle of radius 36 around (59, 59). Y is
    ''' subtracted because screen Y grows downward, so larger angles move counterclockwise. Example:
    ''' 0° gives (95, 59) and 90° gives (59, 23).
    ''' </summary>
    Private Sub dialPointCalc()
        pDialRad = ((2 * Math.PI) * pDialDeg) / 360
        pDialX = CInt(59 + (Math.Cos(pDialRad) * 36))
        pDialY = CInt(59 - (Math.Sin(pDialRad) * 36))
    End Sub


End Class
