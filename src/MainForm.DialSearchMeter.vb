' Handles the receiver's front-panel controls on the main form: a circular tuning dial that steps
' the VFO frequency, bank and memory-channel search start and stop, a periodic level poll, and an
' analog signal meter needle. Mouse handlers on the dial pick a signed step from the pointer's
' distance to the centre and arm TimerDial, whose ticks repeat the step after an initial wait and
' hand the frequency to TimerSendRf for a deferred send. Commands are queued through
' func35GRComDataSet, and an empty entry carrying CSendKeyAll follows many of the batches.
' buttonFlag and baseButtonFlag are set around each batch so that a second click is ignored while
' one is being built. A search locks the controls and swaps panels until ButtonStop restores the
' VFO settings.
Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

#Region "Form Member "
    '
#End Region

#Region "Form Process"
    'Dial Point Drow
    Private Sub dialPointDrow()

        ' Draws the dial position marker straight onto the control surface with CreateGraphics, so
        ' the marker is not retained and disappears at the next repaint of PictureDial.
        Dim g As Graphics = PictureDial.CreateGraphics()
        Dim p1 As Pen = New Pen(Color.Red, 2)
        g.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
        g.DrawEllipse(p1, pDialX, pDialY, 2, 2)
        g.DrawEllipse(p1, pDialX - 2, pDialY - 2, 4, 4)
        p1.Dispose()
        g.Dispose()

    End Sub
    'Dial PictureBox Events Functions
    Private Sub PictureDial_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureDial.MouseDown

        ' Selects the frequency branch of TimerDial_Tick; 1 and 2 select the volume and squelch
        ' branches there.
        pDialSelect = 0

        ' The step size comes from the ring under the pointer: 0 outside the dial, and 1 to 3 from
        ' the inner ring to the outer ring.
        pDialUpDown = calcInterval(e.X, e.Y)

        If pDialUpDown <> 0 Then
            ' Loads the delay that TimerDial_Tick counts down before repeating, so a press gives
            ' one immediate step and holding the button auto-repeats later.
            pTimeDialWait = CTimeDialWait
            ' The left button tunes down with a negative step and any other button tunes up; for
            ' example, a left press on the outer ring gives -3.
            If e.Button = Windows.Forms.MouseButtons.Left Then
                pDialUpDown = 0 - pDialUpDown
            Else
                pDialUpDown = pDialUpDown
            End If
            dialPointUpDownCalc()
            dialPointUpDownHzCalc()
            TimerDialDraw.Enabled = True
            TimerDial.Enabled = True
        Else
            ' A press outside the dial stops any repeating.
            TimerDial.Enabled = False
        End If

    End Sub
    Private Sub PictureDial_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureDial.MouseUp

        ' -1 lets a later TimerDial tick act at once if the timer is re-enabled, instead of
        ' waiting out a leftover delay.
        pTimeDialWait = -1
        TimerDialDraw.Enabled = True
        TimerDial.Enabled = False
        ' Returns keyInputFlag to CSendKeyAll, the value that the bank and scan guards and the
        ' level poll in TimerComLm_Tick require before they run.
        keyInputFlag = CSendKeyAll

    End Sub
    Private Sub PictureDial_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureDial.MouseMove

        ' Runs only while TimerDialDraw is on, which the press, release and click handlers all
        ' switch on.
        If TimerDialDraw.Enabled = True Then
            ' Re-reads the ring while dragging so the step follows the pointer; leaving the dial
            ' (result 0) stops the repeat, and otherwise the sign is taken from the button as on a
            ' press.
            pDialUpDown = calcInterval(e.X, e.Y)
            If pDialUpDown = 0 Then
                TimerDialDraw.Enabled = True
                TimerDial.Enabled = False
            Else
                If e.Button = Windows.Forms.MouseButtons.Left Then
                    pDialUpDown = 0 - pDialUpDown
                End If
            End If
        End If

    End Sub
    Private Sub PictureDial_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureDial.Click
        pTimeDialWait = -1
        TimerDialDraw.Enabled = True
        TimerDial.Enabled = False
    End Sub
    'Interval Value Calucuration
    Private Function calcInterval(ByVal x As Integer, ByVal y As Integer) As Integer

        ' Gives the distance of the point from the dial centre at (59,59), rounded to an Integer.
        ' For example, (59,10) gives 49, which falls in the 47..57 band and yields step 3; (80,59)
        ' gives 21, which yields step 1.
        Dim xgn As Double = x - 59
        Dim ygn As Double = y - 59
        Dim Cn As Double = xgn * xgn + ygn * ygn
        Dim Dn As Integer = Math.Sqrt(Cn)

        If Dn > 57 Then
            calcInterval = 0
        ElseIf Dn >= 47 Then
            calcInterval = 3
        ElseIf Dn >= 37 Then
            calcInterval = 2
        Else
            calcInterval = 1
        End If

    End Function
    'Dial Point Up Down Hz Calc
    Private Sub dialPointUpDownHzCalc()

        ' Acts only in display mode 0 and VFO mode 0 with the frequency text box visible; in any
        ' other state only the focus is reset.
        Select Case pDispMode
            Case 0
                Select Case pDispVFOMode
                    Case 0
                        If TextVfoFreq.Visible Then
                            '10Hz Value Set
                            If pDispVFOIn <> "" Then
                                pDispVFOBk = frSetMHzEnt(pDispVFOBk, pDispVFOIn)
                                TextVfoFreq.Text = pDispVFOBk
                                pGrVfo(pGrVfoNo).rf = CType(pDispVFOBk, Double) * 1000000
                                pDispVFOIn = ""
                            End If
                            '10Hz Value Calculate
                            If pDialUpDown >= 1 Then
                                pDispVFOBk = frSetUp(pGrVfo(pGrVfoNo).rf, pDialUpDown)
                            Else
                                pDispVFOBk = frSetDown(pGrVfo(pGrVfoNo).rf, pDialUpDown)
                            End If
                            TextVfoFreq.Text = pDispVFOBk
                            LabelVfoFreq.Text = TextVfoFreq.Text
                            opeLogOut("HZ" & pDispVFOBk.ToString & ":DL")
                            ' The RF command is not sent here; TimerSendRf sends
                            ' pGrVfo(pGrVfoNo).rf as it stands when the timer ticks.
                            rfSendTimerOn()
                            dispControlLockUnlock(True)
                        End If
                End Select
        End Select

        textFocusSet()

    End Sub
    'Rf Data Send Timer Set
    Private Sub rfSendTimerOn()

        ' Pushes the current key-input state into a two-deep history (Back1, Back2) before marking
        ' a communication send as pending. The check stops repeated calls from overwriting the
        ' saved history with CSendKeyCom.
        If keyInputFlag <> CSendKeyCom Then
            keyInputBack2Flag = keyInputBack1Flag
            keyInputBack1Flag = keyInputFlag
            keyInputFlag = CSendKeyCom
        End If
        ' Setting Enabled on a timer that is already running does not restart it, so several quick
        ' dial steps share one pending tick.
        TimerSendRf.Enabled = True

    End Sub
    'Rf Data Send
    Private Sub TimerSendRf_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerSendRf.Tick

        Try

            ' The timer is one-shot: it is disabled first so that each enable from rfSendTimerOn
            ' produces exactly one send.
            TimerSendRf.Enabled = False
            ' rfDataDispChange turns the Hz value into the text used for both the RF command and
            ' the seven-segment display.
            Dim s As String = rfDataDispChange(pGrVfo(pGrVfoNo).rf)
            func35GRComDataSet("RF" & s, LM0_ON)
            funcMHz7Seg(s)
            func35GRComDataSet("", CSendKeyAll)
        Catch ex As Exception
        End Try

    End Sub
    'Dial Control
    Private Sub TimerDial_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerDial.Tick

        ' While the delay loaded on a press is positive, each tick only counts it down. With a
        ' delay of N, the step repeats from tick N+1 onward, once per tick.
        If pTimeDialWait <= 0 Then
            Select Case pDialSelect
                Case 0
                    ' Frequency branch: repeats the same signed step on each tick and redraws the
                    ' dial marker.
                    dialPointUpDownCalc()
                    dialPointUpDownHzCalc()
                    TimerDialDraw.Enabled = True
                Case 1
                    ' Volume and squelch keep moving while their calculation returns True. When it
                    ' returns False, the final value is sent and logged once, and the timer stops
                    ' itself.
                    If dialVolPointUpDownCalc() Then
                        volPointCalc()
                        TimerDialVolDraw.Enabled = True
                    Else
                        grVolSendSet()
                        opeLogOut("VOL" & pGrVol.ToString & ":DL")
                        TimerDial.Enabled = False
                    End If
                Case 2
                    If dialSquePointUpDownCalc() Then
                        squePointCalc()
                        TimerDialSqueDraw.Enabled = True
                    Else
                        If pGrSqueMode = 0 Then
                            grSqueNoiseSendSet()
                        Else
                            grSqueLevelSendSet()
                        End If
                        ' The logged value follows the squelch mode: the noise value in mode 0 and
                        ' the level value otherwise.
                        opeLogOut("SQU" & If(pGrSqueMode = 0, pGrSqueNoiseVal, pGrSqueLevelVal).ToString & ":DL")
                        TimerDial.Enabled = False
                    End If
            End Select
        Else
            pTimeDialWait = pTimeDialWait - 1
        End If

    End Sub
    'Bank Search Start Button Push Events
    Private Sub ButtonBankSend_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Flag 0 only stores and shows the bank; any other value, such as 2 from the Start button,
        ' also sends the full search command set.
        bankSendControl(0)
    End Sub
    Private Sub ButtonBankStart_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonBankStart.Click
        bankSendControl(2)

    End Sub
    'Bank Control
    Private Sub bankSendControl(ByVal flag As Integer)

        ' The request is ignored while another button batch is being built or while keyInputFlag
        ' is below CSendKeyAll; the flags set further down form the other half of this guard.
        If buttonFlag Or baseButtonFlag Or keyInputFlag < CSendKeyAll Then
            textFocusSet()
            Exit Sub
        End If
        If funcInputCheck() = False Then Exit Sub
        ' With nothing selected in the combo box, the previously used bank number stays in effect.
        If ComboSearchBank.SelectedIndex >= 0 Then
            pGrBankNo = ComboSearchBank.SelectedIndex
        End If
        '
        If pGrBank(pGrBankNo).su <= pGrBank(pGrBankNo).sl Then
            errDisp("ＳＴＡＲＴ［ＭＨｚ］よりＥＮＤ［ＭＨｚ］が" & vbCrLf & "大きくないといけません" & vbCrLf & "設定値を確認してください")
            Exit Sub
        End If
        If pGrBank(pGrBankNo).su < pGrBank(pGrBankNo).sl + pGrBank(pGrBankNo).st Then
            errDisp("ＥＮＤ［ＭＨｚ］がＳＴＡＲＴ［ＭＨｚ］＋ＳＴＥＰ［ｋＨｚ］" & vbCrLf & "以上の値が必要です" & vbCrLf & "設定値を確認してください")
            Exit Sub
        End If
        ' The guards are set only after validation, so an error exit leaves them cleared.
        buttonFlag = True
        baseButtonFlag = True
        pGrBank(pGrBankNo).flag = 1
        '
        Select Case flag
            Case 0
                funcSeDataSet(pGrBankNo)
                funcViewBankDisp(pGrBankNo)
                func35GRComDataSet("", CSendKeyAll)
                textFocusSet()
            Case Else
                ' pComSearch suspends the periodic level poll in TimerComLm_Tick until ButtonStop
                ' clears it.
                pComSearch = True
                funcSeDataSet(pGrBankNo)
                funcViewBankDisp(pGrBankNo)
                ' Copies the bank settings into the VFO state first; the attenuator values set
                ' there are then overridden at the check below.
                funcVfoModeDataSet()
                func35GRComDataSet("RF" & rfDataDispChange(pGrBank(pGrBankNo).sl), LM0_ON)
                func35GRComDataSet("SJ" & pGrBank(pGrBankNo).sj.ToString, LM0_ON)
                ' The step is divided by 1000 and formatted to three decimals; for example, st
                ' 12500 gives "ST12.500".
                func35GRComDataSet("ST" & (pGrBank(pGrBankNo).st / 1000).ToString("0.000"), LM0_ON)
                func35GRComDataSet("MD" & pGrBank(pGrBankNo).md.ToString, LM0_ON)
                func35GRComDataSet("BW" & pGrBank(pGrBankNo).ifbw.ToString, LM0_ON)
                func35GRComDataSet("HP" & pGrBank(pGrBankNo).hpf.ToString, LM0_ON)
                func35GRComDataSet("LP" & pGrBank(pGrBankNo).lpf.ToString, LM0_ON)
                func35GRComDataSet("EN" & pGrBank(pGrBankNo).deEmphasis.ToString, LM0_ON)
                func35GRComDataSet("AC" & pGrBank(pGrBankNo).agc.ToString, LM0_ON)
                ' Attenuator value 4 is treated as automatic: manual level 0 with the auto flag
                ' set. That flag also makes the bank step buttons and the level poll add AT
                ' requests.
                If pGrBank(pGrBankNo).at = 4 Then
                    pGrAtt = 0
                    pGrAttAuto = 1
                Else
                    pGrAtt = pGrBank(pGrBankNo).at
                    pGrAttAuto = 0
                End If
                func35GRComDataSet("AT" & pGrBank(pGrBankNo).at.ToString, LM0_ON)
                func35GRComDataSet("AP", 15)
                func35GRComDataSet("AT", LM11_ON)
                func35GRComDataSet("LC1", LM0_ON)
                func35GRComDataSet("SC1", LM0_ON)
                ' The bank number is sent as two digits; for example, bank 3 is sent as "SS03".
                func35GRComDataSet("SS" & pGrBankNo.ToString("00"), LM3_ON)
                ' Locks the controls and swaps the VFO panel for the bank panel and the Stop
                ' button; ButtonStop_Click reverses these changes.
                dispComControlLockUnlock(False)
                dispComControlFormLockUnlock(False)
                ButtonBankStart.Visible = False
                PanelVfoMode.Visible = False
                PanelBankMode.Visible = True
                TimerSearching.Enabled = True
                ButtonStop.Visible = True
                signalMaterZeroSet()
        End Select


        buttonFlag = False
        baseButtonFlag = False

    End Sub
    'Funciton VFO Mode Disp Data Set
    Private Sub funcVfoModeDataSet()

        Try
            ' Mirrors the bank into the VFO state and displays. The frequency becomes the bank
            ' start, and the step is converted to a step index. Mode, IF bandwidth, filters,
            ' de-emphasis, AGC and attenuator are copied, and their displays are refreshed.
            pGrVfo(pGrVfoNo).rf = pGrBank(pGrBankNo).sl
            rfDataDisp(pGrVfo(pGrVfoNo).rf)
            pGrStepNo = funcStepToNoChange(pGrBank(pGrBankNo).st)
            viewStepDataDisp(pGrBank(pGrBankNo).st)
            pGrMode = pGrBank(pGrBankNo).md
            viewMdDataDisp(pGrMode)
            pGrIfbw = pGrBank(pGrBankNo).ifbw
            viewIfbwDataDisp(pGrIfbw)
            pGrHpf = pGrBank(pGrBankNo).hpf
            viewHpfDataDisp(pGrHpf)
            pGrLpf = pGrBank(pGrBankNo).lpf
            viewLpfDataDisp(pGrLpf)
            pGrDeEmphasis = pGrBank(pGrBankNo).deEmphasis
            viewDeEmphasisDataDisp(pGrDeEmphasis)
            pGrAgc = pGrBank(pGrBankNo).agc
            viewAgcDataDisp(pGrAgc)
            pGrAtt = pGrBank(pGrBankNo).at
            Dim st As Short
            st = 0
            ' viewAttDataDisp receives 1 as its first argument when the attenuator value is 4, and
            ' 0 otherwise.
            If pGrAtt = 4 Then st = 1
            viewAttDataDisp(st, pGrAtt)
        Catch ex As Exception
        End Try

    End Sub
    'VFO Freq UP Dawn Button Control
    Private Sub ButtonBankUP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBankUP.Click
        Try
            ' The up command goes straight to the port through commSend rather than the queue,
            ' with " AT" appended when the automatic attenuator is on.
            If pGrAttAuto = 0 Then
                sDataSnd = "KU"
            Else
                sDataSnd = "KU AT"
            End If
            commSend(sDataSnd)
            ' Loads sRetCnt and sRetTime with 5 and 240, then disables both step buttons and shows
            ' the searching label while TimerSearching runs.
            sRetCnt = 5
            sRetTime = 240
            ButtonBankUP.Enabled = False
            ButtonBankDOWN.Enabled = False
            LabelSearching.Visible = True
            TimerSearching.Enabled = True
        Catch ex As Exception
        End Try
    End Sub
    Private Sub ButtonBankDOWN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBankDOWN.Click
        Try
            ' Same as the up button, but with the KD command.
            If pGrAttAuto = 0 Then
                sDataSnd = "KD"
            Else
                sDataSnd = "KD AT"
            End If
            commSend(sDataSnd)
            sRetCnt = 5
            sRetTime = 240
            ButtonBankUP.Enabled = False
            ButtonBankDOWN.Enabled = False
            LabelSearching.Visible = True
            TimerSearching.Enabled = True
        Catch ex As Exception
        End Try
    End Sub
    'Scan Search Start Button Push Events
    Private Sub ButtonScanSend_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Flag 0 only writes the channel. Flag 1 then sends LC1, SP0.1 and MS with the group
        ' number, and flag 2 sends LC1, SP0.1 and SM. Any other value advances to the next
        ' channel.
        scanSendControl(0)
    End Sub
    Private Sub ButtonScanStart_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        scanSendControl(1)
    End Sub
    Private Sub ButtonScanSelectStart_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        scanSendControl(2)
    End Sub
    'Scan Data Send Control
    Private Sub scanSendControl(ByVal flag As Integer)

        If buttonFlag Or baseButtonFlag Or keyInputFlag < CSendKeyAll Then
            textFocusSet()
            Exit Sub
        End If
        buttonFlag = True
        baseButtonFlag = True
        Dim i As Integer
        Dim s1 As String
        ' Channels are addressed as group*100+channel, so group 3 channel 7 is index 307 and the
        ' command is "MX307"; channels below 10 are zero-padded to two digits.
        i = pSelectMem * 100 + pSelectCh
        If pSelectCh < 10 Then
            s1 = "MX" & CStr(pSelectMem) & "0" & CStr(pSelectCh)
        Else
            s1 = "MX" & CStr(pSelectMem) & CStr(pSelectCh)
        End If
        ' A single MX line carries the channel's GA, RF (formatted from Hz), MD with a leading 0,
        ' AT and TM values.
        s1 = s1 & " GA" & CStr(pGrMemChannel(i).ga) & " RF" & rfDataDispChange(pGrMemChannel(i).rf)
        s1 = s1 & " MD0" & CStr(pGrMemChannel(i).md) & " AT" & CStr(pGrMemChannel(i).at)
        s1 = s1 & " TM" & pGrMemChannel(i).tt
        func35GRComDataSet(s1, LM0_ON)
        Select Case flag
            Case 0
                func35GRComDataSet("", CSendKeyAll)
                textFocusSet()
            Case 1
                func35GRComDataSet("LC1", LM0_ON)
                func35GRComDataSet("SP0.1", LM0_ON)
                func35GRComDataSet("MS" & CStr(pSelectMem), LM4_ON)
                dispComControlLockUnlock(False)
                signalMaterZeroSet()
            Case 2
                func35GRComDataSet("LC1", LM0_ON)
                func35GRComDataSet("SP0.1", LM0_ON)
                func35GRComDataSet("SM", LM5_ON)
                dispComControlLockUnlock(False)
                signalMaterZeroSet()
            Case Else
                ' Moving to the next channel wraps channel 99 to channel 0 of the next group and
                ' group 9 back to group 0; for example, group 9 channel 99 becomes index 0.
                If pSelectCh >= 99 Then
                    If pSelectMem >= 9 Then
                        pSelectMem = 0
                    Else
                        pSelectMem = pSelectMem + 1
                    End If
                    pSelectCh = 0
                Else
                    pSelectCh = pSelectCh + 1
                End If
                i = pSelectMem * 100 + pSelectCh
                ' A channel whose flag is False gets an MA request queued.
                If Not pGrMemChannel(i).flag Then
                    If pSelectCh < 10 Then
                        s1 = "MA" & CStr(pSelectMem) & "0" & CStr(pSelectCh)
                    Else
                        s1 = "MA" & CStr(pSelectMem) & CStr(pSelectCh)
                    End If
                    func35GRComDataSet(s1, LM40_ON)
                End If
                func35GRComDataSet("", CSendKeyAll)
        End Select
        buttonFlag = False
        baseButtonFlag = False

    End Sub
    'Scan All Vfile Acsees
    Private Sub ButtonScanAllGet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If buttonFlag Or baseButtonFlag Or keyInputFlag < CSendKeyAll Then
            textFocusSet()
            Exit Sub
        End If
        buttonFlag = True
        baseButtonFlag = True
        Dim i, j As Integer
        Dim f As Boolean
        f = False
        ' Visits all 1000 channels (groups 0 to 9, channels 0 to 99) and queues an MA request for
        ' each one whose flag is False.
        For i = 0 To 9
            For j = 0 To 99
                If Not pGrMemChannel(i * 100 + j).flag Then
                    func35GRComDataSet("MA" & strMemChSt(i, j), LM40_ON)
                    f = True
                End If
            Next
        Next
        '
        If f Then
            func35GRComDataSet("", CSendKeyAll)
            ' sComMemChRcv tells ButtonStop_Click to discard the queued entries instead of
            ' restoring the VFO.
            sComMemChRcv = True
            dispComControlLockUnlock(False)
        End If
        textFocusSet()
        buttonFlag = False
        baseButtonFlag = False

    End Sub
    '
    Private Sub ButtonStop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonStop.Click

        ' Unlike the start handlers, keyInputFlag is not checked here, so Stop is accepted while
        ' commands are still queued.
        If buttonFlag Or baseButtonFlag Then
            textFocusSet()
            Exit Sub
        End If
        buttonFlag = True
        baseButtonFlag = True
        pComSearch = False
        If sComMemChRcv Then
            ' Moves the read position up to the write position, so entries that have not been read
            ' yet are skipped.
            sDataRpoint = sDataWpoint
            func35GRComDataSet("", CSendKeyAll)
        Else
            ' Otherwise restores the VFO by sending again the mode, VFO name, the frequency shown
            ' in LabelVfoFreq, the volume and both squelch values.
            func35GRComDataSet("MD" & pGrMode.ToString, LM0_ON)
            func35GRComDataSet("V" & pGrVfoName(pGrVfoNo), LM7_ON)
            func35GRComDataSet("RF" & LabelVfoFreq.Text, LM0_ON)
            func35GRComDataSet("VL" & pGrVol.ToString, LM0_ON)
            func35GRComDataSet("RQ" & pGrSqueNoiseVal.ToString, LM0_ON)
            func35GRComDataSet("LS" & pGrSqueLevelVal.ToString, LM0_ON)
            func35GRComDataSet("", CSendKeyAll)
        End If
        ' Restores the VFO layout and stops TimerSearching; the bank step buttons stay disabled.
        ButtonBankUP.Enabled = False
        ButtonBankDOWN.Enabled = False
        dispComControlLockUnlock(True)
        ButtonStop.Visible = False
        ButtonBankStart.Visible = True
        PanelVfoMode.Visible = True
        PanelBankMode.Visible = False
        LabelSearching.Visible = False
        TimerSearching.Enabled = False
        textFocusSet()
        buttonFlag = False
        baseButtonFlag = False

    End Sub
    'Rcv Hz Data Set
    Private Sub rcvHzDataSet(ByVal rfStr As String)

        ' Any failure, such as text that does not parse as a number, jumps to L0 and leaves
        ' everything unchanged.
        On Error GoTo L0

        If rfStr <> "" Then
            ' The text is in MHz and is converted to Hz; for example, "145.5" gives 145500000.
            Dim r As ULong = CType(rfStr, Double) * 1000000
            Dim f As Boolean
            Select Case pDispMode
                Case 0
                    If TextVfoFreq.Visible Then
                        f = False
                        ' Only a changed frequency updates the displays and queues an RF command
                        ' plus the closing entry; an unchanged value sends nothing.
                        If pGrVfo(pGrVfoNo).rf <> r Then
                            pGrVfo(pGrVfoNo).rf = r
                            TextVfoFreq.Text = rfDataDispChange(pGrVfo(pGrVfoNo).rf)
                            LabelVfoFreq.Text = TextVfoFreq.Text
                            Select Case pDispVFOMode
                                Case 0
                                    ' pDispVFOBk is refreshed in VFO mode 0, so the dial steps
                                    ' from the received value.
                                    pDispVFOBk = TextVfoFreq.Text
                            End Select
                            func35GRComDataSet("RF" & rfDataDispChange(pGrVfo(pGrVfoNo).rf), LM0_ON)
                            f = True
                        End If
                        If f Then
                            func35GRComDataSet("", CSendKeyAll)
                        End If
                    End If
            End Select
        End If
L0:
    End Sub
    Private Sub TimerComLm_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerComLm.Tick

        Try
            ' One-shot timer that re-arms itself at the end while the port is open, including
            ' after an exception.
            TimerComLm.Enabled = False
            ' Polls only when no key send is pending and no bank search is running.
            If keyInputFlag = CSendKeyAll And Not pComSearch Then
                ' After each poll the counter is reset to 10, so a poll goes out on every 11th
                ' idle tick.
                If pCommLmCnt <= 0 Then
                    If pGrAttAuto = 0 Then
                        commSendLm0("LM0")
                    Else
                        ' With the automatic attenuator, pLmAtFlag cycles through 0, 1 and 2: AT
                        ' is sent on 0 and LM0 on 1 and 2, giving the repeating order AT, LM0,
                        ' LM0.
                        If pLmAtFlag = 0 Then
                            commSendLm0("AT")
                            pLmAtFlag = 1
                        Else
                            commSendLm0("LM0")
                            pLmAtFlag = pLmAtFlag + 1
                            If pLmAtFlag = 3 Then pLmAtFlag = 0
                        End If
                    End If
                    pCommLmCnt = 10
                    pCommLmFlg = True
                Else
                    pCommLmCnt = pCommLmCnt - 1
                End If
            Else
                ' While busy, the counter is set to 3, so the first poll goes out on the fourth
                ' idle tick.
                pCommLmFlg = False
                pCommLmCnt = 3
            End If
            If pComOpen Then
                TimerComLm.Enabled = True
            End If
        Catch ex As Exception
            If pComOpen Then
                TimerComLm.Enabled = True
            End If
        End Try

    End Sub
    '
    Private Sub TimerSignalMater_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerSignalMater.Tick

        ' Redraws only when the needle has a position. If the position changed, hiding and showing
        ' the picture box repaints its background and erases the old needle, and DoEvents lets
        ' that repaint finish before the new line is drawn.
        TimerSignalMater.Enabled = False
        If pSrdBX <> 0 Or pSrdBY <> 0 Then
            If pSrdBXbk <> pSrdBX Or pSrdBYbk <> pSrdBY Then
                PictureSignalMater.Visible = False
                PictureSignalMater.Visible = True
                Application.DoEvents()
                pSrdBXbk = pSrdBX
                pSrdBYbk = pSrdBY
            End If
            signalMaterDrow()

        End If

    End Sub
    'S/RF Data Calucuration
    Public Sub signalMaterCalc()

        Dim l As Double  'Length
        Dim a As Double
        Dim c As Short
        ' Scales the reading. Above 1060 the excess over 1060 is added again, so 1100 becomes
        ' 1140. Below 500 the distance to 500 is halved, so 180 becomes 340. The result is capped
        ' at 1180.
        qSrdBMater = qSrdB
        If qSrdBMater > 1060 Then
            Dim st As Short
            st = qSrdBMater Mod 1060
            qSrdBMater = qSrdBMater + st
        End If
        If qSrdBMater < 500 Then
            Dim st As Short
            st = (500 - qSrdBMater) / 2
            qSrdBMater = 500 - st
        End If
        If qSrdBMater > 1180 Then
            qSrdBMater = 1180
        End If

        ' c counts down from the top of the scale: 0 at 1180 and 600 at 580, capped at 1000. At c
        ' 600 the needle points straight up, 125 pixels above the pivot at (91,140).
        c = 1180 - qSrdBMater
        If c > 1000 Then
            c = 1000
        End If
        If c = 600 Then
            pSrdBX = 91
            pSrdBY = 15
        ElseIf c < 600 Then
            '項目５０％
            l = 600 - c
            a = l * 0.74176493209759 / 600 + 1.5707963267948966
            pSrdBX = 91 + (Math.Cos(a) * 125)
            pSrdBY = 140 - (Math.Sin(a) * 125)
        Else
            '項目１００％
            l = c - 600
            a = 1.5707963267948966 - 0.74176493209759 * l / 400
            pSrdBX = 91 + (Math.Cos(a) * 125)
            pSrdBY = 140 - (Math.Sin(a) * 125)
        End If

    End Sub
    'Meter Point Draw
    Private Sub signalMaterDrow()

        ' Draws a line from the tip to the pivot at (91,140), only while the port is open; like
        ' the dial marker, it is not kept across repaints.
        If pComOpen Then
            Dim pg As Graphics = PictureSignalMater.CreateGraphics()
            Dim p1 As Pen = New Pen(Color.Green, 2)
            pg.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
            pg.DrawLine(p1, pSrdBX, pSrdBY, 91, 140)
            p1.Dispose()
            pg.Dispose()
        End If


    End Sub
#End Region
End Class
