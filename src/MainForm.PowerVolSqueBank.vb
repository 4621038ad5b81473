' Drives the device-control side of the main form: it parses level replies into the
' signal-strength labels, opens and closes the COM port, runs the round volume and squelch dials,
' and sends or queues value commands. The COM path runs through funcComOpenClose, which either
' closes the port through funcComCloseMain and funcVFODispClear or retries commStartControl,
' letting the user pick a port in EditForm. Each dial follows the same chain: a mouse handler
' changes the value (dial*PointUpDownCalc), computes a marker point on a 12-pixel circle
' (*PointCalc), and a one-shot timer draws it (*PointDrow). When the user lets go, a *SendSet
' method sends the final value. buttonFlag and baseButtonFlag block re-entry while a COM or mode
' change is running, and keyInputFlag below CSendKeyAll makes the send methods write straight to
' the port instead of queueing.
Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The reply has two layouts. When its third character is "?" or "%", or the reply is at least
    ''' 21 characters long, the level is read from characters 4-7 and the frequency from character
    ''' 11 onward. Otherwise both fields start one character earlier. For example, a 20-character
    ''' reply reads the level from characters 3-6 and the frequency from character 10. The frequency
    ''' text is multiplied by 1,000,000 before it is stored as an integer.
    ''' </summary>
    Private Sub comLmDataSet(ByVal rcvData As String)
        Dim pSrdB As Short
        Dim pSrLm As Short
        Dim wFreq As ULong

        Try
            If Mid(rcvData, 3, 1) = "?" Or Mid(rcvData, 3, 1) = "%" Then
                pSrLm = CShort(Mid(rcvData, 4, 4))
                wFreq = CULng(CDbl(Mid(rcvData, 11)) * 1000000)                                         '+Rev1.03+
            Else
                ' This length test is reached only when the third character is not a marker, so a
                ' 21-character reply without a marker still uses the shifted-right layout.
                If rcvData.Length >= 21 Then
                    pSrLm = CShort(Mid(rcvData, 4, 4))
                    wFreq = CULng(CDbl(Mid(rcvData, 11)) * 1000000)                                     '+Rev1.03+
                Else
                    pSrLm = CShort(Mid(rcvData, 3, 4))
                    wFreq = CULng(CDbl(Mid(rcvData, 10)) * 1000000)                                     '+Rev1.03+
                End If
            End If
            ' The raw level is always shown, even when the converted value matches the cached one
            ' and the dB label is not redrawn.
            LabelInLm.Text = pSrLm.ToString
            pSrdB = funcdBlevelChange(pSrLm, wFreq)
            ' The dB label is redrawn only when the converted value differs from the cached qSrdB,
            ' so repeated identical readings cost no label update.
            If qSrdB <> pSrdB Then
                qSrLm = pSrLm
                qSrdB = pSrdB
                ' Values of 1310 or more show "...", and the cache is clamped to 1300. A following
                ' reading of 1310 or more therefore still differs from the cache and redraws the
                ' same text.
                If qSrdB >= 1310 Then
                    LabelLmLevel.Text = "..."
                    qSrdB = 1300
                ElseIf qSrdB > 0 Then
                    ' Positive tenths are shown negated with one decimal, so 235 becomes "-23.5".
                    ' Zero and negative values take the next branch, so -50 shows "5.0" and 0
                    ' shows "0.0".
                    LabelLmLevel.Text = "-" & (qSrdB / 10.0#).ToString("0.0")
                Else
                    LabelLmLevel.Text = ((-CShort(qSrdB)) / 10.0#).ToString("0.0")
                End If
            Else
            End If
            ' The meter is recalculated and its timer restarted on every parsed reply. A reply
            ' that fails to parse throws before this point, is swallowed, and leaves all labels
            ' and the meter unchanged.
            signalMaterCalc()
            TimerSignalMater.Enabled = True
        Catch ex As System.Exception
        End Try
    End Sub
    ''' <summary>
    ''' Drops the cached level to zero and redraws the meter, without touching the dB cache or
    ''' labels.
    ''' </summary>
    Private Sub signalMaterZeroSet()                                                                    '+Rev1.11+
        qSrLm = 0
        signalMaterCalc()
        TimerSignalMater.Enabled = True
    End Sub

#Region "ＣＯＭタンオープンクローズ"
    '-------------------------------------------------------------------------------
    '　機能：ＣＯＭタンオープンクリックイベント処理
    '　引数：sender:オブジェクト
    '　　　：e　　 :ｅイベントクラス
    '　戻値：無し
    '-------------------------------------------------------------------------------
    Private Sub ButtonButtonCom_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonButtonCom.Click
        ' Both the COM button and the power label run the same open/close toggle, and any
        ' exception is ignored.
        Try
            funcComOpenClose()
        Catch ex As System.Exception
        End Try
    End Sub
    Private Sub LabelPower_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelPower.Click                      '2011/09/21
        Try
            funcComOpenClose()
        Catch ex As System.Exception
        End Try
    End Sub
    '-------------------------------------------------------------------------------
    '　機能：ＣＯＭタンオープンクローズ処理
    '　引数：無し
    '　戻値：無し
    '-------------------------------------------------------------------------------
    Private Sub funcComOpenClose()
        Dim tempForm As EditForm

        Try
            ' Either busy flag means another button action is still running, so a second click is
            ' ignored. Both flags are set here and cleared on each early exit below.
            If buttonFlag Or baseButtonFlag Then
                Exit Sub
            Else
                buttonFlag = True
                baseButtonFlag = True
            End If
            If pComOpen Then
                ' The port is closed only if funcInputCheck agrees. The busy flags are cleared
                ' whether or not it closes.
                If (funcInputCheck()) Then
                    pComSearch = False
                    funcComCloseMain()
                    funcVFODispClear()
                End If
                buttonFlag = False
                baseButtonFlag = False
                Exit Sub                                                                        '2011/08/10
            End If
            Dim dStart As DateTime = Now

            ' A negative pComPort means no port is chosen. The port dialog runs modally, and if
            ' the user still leaves no port, the whole form closes.
            If pComPort < 0 Then
                tempForm = New EditForm()
                tempForm.ShowDialog()
                tempForm.Dispose()
                tempForm = Nothing
                If pComPort < 0 Then
                    buttonFlag = False
                    baseButtonFlag = False
                    Me.Close()
                    Exit Sub
                End If
            End If
            ' Retries the open until commStartControl succeeds. After each failure the user
            ' chooses between picking a port again and closing the form. Choosing a port that
            ' leaves pComPort negative also closes the form.
            Do While True
                If commStartControl() Then
                    Exit Do
                End If
                If errSelectDisp("ＣＯＭポートがオープンできません" & Chr(&HD) & Chr(&HA) & "ＣＯＭポートを選択しますか") Then
                    tempForm = New EditForm()
                    tempForm.ShowDialog()
                    tempForm.Dispose()
                    tempForm = Nothing
                    If pComPort < 0 Then
                        buttonFlag = False
                        baseButtonFlag = False
                        Me.Close()
                        Exit Sub
                    End If
                Else
                    buttonFlag = False
                    baseButtonFlag = False
                    Me.Close()
                    Exit Sub
                End If
            Loop
            ' After a successful open the menu panel is hidden, the error counter is reset, and
            ' TimerComOpen takes over the rest of the start-up. The busy flags are not cleared on
            ' this path.
            Me.PanelMenu.Visible = False
            pCommErrorFlg = 0
            TimerComOpen.Enabled = True
        Catch ex As Exception
        End Try
    End Sub
    '-------------------------------------------------------------------------------
    '　機能：ＣＯＭポートクローズ処理　メイン
    '　引数：なし
    '　戻値：なし
    '-------------------------------------------------------------------------------
    Private Sub funcComCloseMain()
        Try
            ' Reverses the open-state screen: the start button comes back, the stop button and
            ' search indicator go away, and TimerComClose is started. If the bank search form is
            ' open, it is hidden and its button goes back to the dark-blue idle color.
            dispComControlLockUnlock(False)
            ButtonBankStart.Visible = True
            ButtonStop.Visible = False


            LabelComMoni.Enabled = False
            TimerComClose.Enabled = True
            TimerSearching.Enabled = False
            LabelSearching.Visible = False
            If pFormVFOModeFlag Then
                pFormVFOModeFlag = False
            End If
            If pFormSearchBankFlag Then
                pFormSearchBankFlag = False
                ButtonBANK.BackColor = Color.FromArgb(&H0, &H0, &HC0)                               '2011/09/20  
                pFormSearchBank.Hide()
            End If
            Me.PanelMenu.Visible = True

        Catch ex As System.Exception
        End Try
    End Sub
    '---------------------------------------------------------------------------
    '機能：VFO表示クリア処理
    '引数：なし
    '戻値：なし
    '---------------------------------------------------------------------------
    Private Sub funcVFODispClear()
        Try
            ' Switches the screen back to VFO mode and blanks every setting label. The RF amp,
            ' mute and AU values are zeroed and redrawn through their view methods, so the screen
            ' and the stored values match.
            PanelVfoMode.Visible = True                                                                                         '2011/09/22
            PanelBankMode.Visible = False                                                                                       '2011/09/22
            LabelVFO.Text = ""
            LabelVFOSub.Text = ""
            LabelVfoStepFreq.Text = ""
            LabelVfoStepFreqSub.Text = ""
            LabelLmLevel.Text = ""
            qSrdB = CSrLmMax                                    ' so that the next reading redraws the cleared label
            pGrRfAmpOffOn = 0
            viewRfAmpDataDisp(pGrRfAmpOffOn)
            pGrMute = 0
            viewMuteDataDisp(pGrMute)
            pGrAuOnOff = 0
            viewAuOnOffDataDisp(pGrAuOnOff)
            LabelVfoFreq.Text = 0
            LabelVfoFreq.Text = ""
            TextVfoFreq.Text = ""
            LabelLmLevel.Text = ""
            '  測定器
            viewMdDataDisp(-1)
            viewAttDataDisp(0, -1)
            '  ifbw
            LabelIfbw.Text = ""
            LabelIfbwSub.Text = ""
            '  hpf
            LabelHpf.Text = ""
            LabelHpfSub.Text = ""
            '  lpf
            LabelLpf.Text = ""
            LabelLpfSub.Text = ""
            '  de
            LabelDeEmphasis.Text = ""
            LabelDeEmphasisSub.Text = ""
            '  agc
            LabelAgc.Text = ""
            LabelAgcSub.Text = ""
            '  LabelCw
            LabelCw.Text = ""
            LabelCwSub.Text = ""
            '  SqueMode
            pGrSqueMode = -1
            ButtonSqueModeNoise.BackColor = pSelectColorOff
            ButtonSqueModeLevel.BackColor = pSelectColorOff


        Catch ex As System.Exception
        End Try
    End Sub
#End Region

#Region "ダイヤル機能"
#Region "ダイヤル共通処理"
#Region "マウスクリック時処理"
    ''' <summary>
    ''' Maps a volume value to a marker point on a 12-pixel circle centred at (26,26). The angle in
    ''' degrees is 232 minus four times the value. Value 0 gives 232 degrees and the point (19,35),
    ''' and value 58 gives 0 degrees and the point (38,26).
    ''' </summary>
    Private Sub volPointCalc()
        Dim w1 As Double
        Dim y1 As Double

        ' Volume values above 255 wrap to 0, while the squelch dial clamps them to 255 instead.
        If pGrVol > 255 Then
            pGrVol = 0
        End If
        y1 = 232 - (pGrVol * 4)
        ' A single +360 can leave y1 negative: 255 gives -428, which cos and sin treat the same as
        ' 292 degrees.
        If (y1 < 0) Then
            y1 = 360 + y1
        End If
        w1 = (y1 / 180.0#) * Math.PI
        pGrVolX = CInt(26.0# + (Math.Cos(w1) * 12.0#))
        pGrVolY = CInt(26.0# - (Math.Sin(w1) * 12.0#))
    End Sub
    ''' <summary>
    ''' Draws straight onto the picture box through CreateGraphics, so the marker is not kept. The
    ''' next repaint erases it, which the draw timers use to remove the old marker.
    ''' </summary>
    Private Sub volPointDrow()
        Dim gr As Graphics
        Dim pen As Pen

        gr = PictureDialVol.CreateGraphics()
        pen = New Pen(Color.Red, 2)
        gr.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
        gr.DrawEllipse(pen, pGrVolX, pGrVolY, 2, 2)
        gr.DrawEllipse(pen, pGrVolX - 2, pGrVolY - 2, 4, 4)
        pen.Dispose()
        gr.Dispose()
    End Sub
    Private Sub TimerDialSqueDraw_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TimerDialSqueDraw.Tick
        ' This timer fires only once per enable. An X of 0 is treated as "no point computed yet",
        ' so nothing is drawn.
        TimerDialSqueDraw.Enabled = False
        If pGrSqueX <> 0 Then
            ' When the point has moved, the box is hidden and shown again to force a repaint that
            ' wipes the old marker. DoEvents lets that repaint finish before the new marker is
            ' drawn, or the new marker would be erased too.
            If pGrSqueXbk <> pGrSqueX Or pGrSqueYbk <> pGrSqueY Then
                PictureDialSque.Visible = False
                PictureDialSque.Visible = True
                Application.DoEvents()
            End If
            squePointDrow()
            pGrSqueXbk = pGrSqueX
            pGrSqueYbk = pGrSqueY
        End If

    End Sub
    ''' <summary>
    ''' Works like volPointCalc, but reads the noise value when the squelch mode is 0 and the level
    ''' value in any other mode. Values above 255 are clamped to 255.
    ''' </summary>
    Private Sub squePointCalc()
        Dim w1 As Double
        Dim y1 As Double
        Dim D As Short

        If pGrSqueMode = 0 Then
            If pGrSqueNoiseVal > 255 Then
                pGrSqueNoiseVal = 255
            End If
            D = pGrSqueNoiseVal
        Else
            If pGrSqueLevelVal > 255 Then
                pGrSqueLevelVal = 255
            End If
            D = pGrSqueLevelVal
        End If
        y1 = 232 - (D * 4)
        If (y1 < 0) Then
            y1 = 360 + y1
        End If
        w1 = (y1 / 180.0#) * Math.PI
        pGrSqueX = CInt(26.0# + (Math.Cos(w1) * 12.0#))
        pGrSqueY = CInt(26.0# - (Math.Sin(w1) * 12.0#))
    End Sub
    Private Sub squePointDrow()
        Dim gr As Graphics
        Dim pen As Pen

        gr = PictureDialSque.CreateGraphics()
        pen = New Pen(Color.Red, 2)
        gr.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
        gr.DrawEllipse(pen, pGrSqueX, pGrSqueY, 2, 2)
        gr.DrawEllipse(pen, pGrSqueX - 2, pGrSqueY - 2, 4, 4)
        pen.Dispose()
        gr.Dispose()
    End Sub
    Private Sub PictureDialVol_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureDialVol.Click
        ' A plain click ends any repeat: the wait counter is set to -1, a redraw is scheduled, and
        ' if the repeat timer was running the current volume is sent once and the timer stops.
        pTimeDialWait = -1
        TimerDialDraw.Enabled = True
        If TimerDial.Enabled Then
            grVolSendSet()
            TimerDial.Enabled = False
        End If
    End Sub
    Private Sub PictureDialVol_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureDialVol.MouseDown
        ' Only a press inside the dial circle has an effect. The left button turns the volume down
        ' and any other button turns it up, one step per change. A press already at 0 or 255 in
        ' that direction stops the repeat timer and does nothing.
        pDialSelect = 1
        pDialUpDown = calcVolSqueInterval(e.X, e.Y)
        If pDialUpDown <> 0 Then
            pTimeDialWait = CTimeDialWait
            If e.Button = Windows.Forms.MouseButtons.Left Then
                If pGrVol = 0 Then
                    TimerDial.Enabled = False
                    Exit Sub
                End If
                pDialUpDown = -pDialUpDown
            Else
                If pGrVol = 255 Then
                    TimerDial.Enabled = False
                    Exit Sub
                End If
            End If
            ' The order matters here: the value is changed first, then the marker point is
            ' computed from the new value, then the redraw and repeat timers are started.
            dialVolPointUpDownCalc()
            volPointCalc()
            TimerDialVolDraw.Enabled = True
            TimerDial.Enabled = True
        End If
    End Sub
    Private Sub PictureDialVol_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureDialVol.MouseMove
        ' Moving out of the dial circle during a drag ends the repeat: the marker is redrawn and
        ' the current value is sent once.
        If TimerDialDraw.Enabled Then
            pDialUpDown = calcVolSqueInterval(e.X, e.Y)
            If pDialUpDown = 0 Then
                TimerDialVolDraw.Enabled = True
                If TimerDial.Enabled Then
                    grVolSendSet()
                    TimerDial.Enabled = False
                End If
            End If
        End If
    End Sub
    Private Sub PictureDialVol_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureDialVol.MouseUp
        pTimeDialWait = -1
        TimerDialVolDraw.Enabled = True

        If TimerDial.Enabled Then
            grVolSendSet()
            TimerDial.Enabled = False
            ' Setting keyInputFlag to CSendKeyAll after the release makes later send calls go
            ' through the queue instead of writing straight to the port.
            keyInputFlag = CSendKeyAll
        End If
    End Sub
    Private Sub PictureDialSque_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureDialSque.Click
        pTimeDialWait = -1
        TimerDialDraw.Enabled = True
        If TimerDial.Enabled Then
            ' The squelch dial sends the noise value in mode 0 and the level value in any other
            ' mode.
            If pGrSqueMode = 0 Then
                grSqueNoiseSendSet()
            Else
                grSqueLevelSendSet()
            End If
            TimerDial.Enabled = False
        End If
    End Sub
    Private Sub PictureDialSque_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureDialSque.MouseDown
        ' Mirrors the volume press handler, but checks the limits of whichever squelch value the
        ' current mode uses. The upper test uses >= 255 instead of = 255.
        pDialSelect = 2
        pDialUpDown = calcVolSqueInterval(e.X, e.Y)
        If pDialUpDown <> 0 Then
            pTimeDialWait = CTimeDialWait
            If e.Button = Windows.Forms.MouseButtons.Left Then
                If pGrSqueMode = 0 Then
                    If pGrSqueNoiseVal = 0 Then
                        TimerDial.Enabled = False
                        Exit Sub
                    End If
                Else
                    If pGrSqueLevelVal = 0 Then
                        TimerDial.Enabled = False
                        Exit Sub
                    End If
                End If
                pDialUpDown = -pDialUpDown
            Else
                If pGrSqueMode = 0 Then
                    If pGrSqueNoiseVal >= 255 Then
                        TimerDial.Enabled = False
                        Exit Sub
                    End If
                Else
                    If pGrSqueLevelVal >= 255 Then
                        TimerDial.Enabled = False
                        Exit Sub
                    End If
                End If
            End If
            dialSquePointUpDownCalc()
            squePointCalc()
            TimerDialSqueDraw.Enabled = True
            TimerDial.Enabled = True
        End If
    End Sub
    Private Sub PictureDialSque_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureDialSque.MouseMove
        If TimerDialDraw.Enabled Then
            pDialUpDown = calcVolSqueInterval(e.X, e.Y)
            If pDialUpDown = 0 Then
                TimerDialSqueDraw.Enabled = True
                If TimerDial.Enabled Then
                    If pGrSqueMode = 0 Then
                        grSqueNoiseSendSet()
                    Else
                        grSqueLevelSendSet()
                    End If
                    TimerDial.Enabled = False
                End If
            End If
        End If
    End Sub
    Private Sub PictureDialSque_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureDialSque.MouseUp
        pTimeDialWait = -1
        TimerDialSqueDraw.Enabled = True

        If TimerDial.Enabled Then
            If pGrSqueMode = 0 Then
                grSqueNoiseSendSet()
            Else
                grSqueLevelSendSet()
            End If
            TimerDial.Enabled = False
            keyInputFlag = CSendKeyAll

        End If
    End Sub
#End Region
    ''' <summary>
    ''' Returns 1 when the point lies within 24 pixels of the dial centre (26,26) and 0 otherwise,
    ''' and the callers use that result as the step size. The distance is rounded first, so (50,26)
    ''' at distance 24 returns 1, (43,43) at about 24.04 returns 1, and (51,26) at 25 returns 0.
    ''' </summary>
    Private Function calcVolSqueInterval(ByVal x As Integer, ByVal y As Integer) As Integer
        Dim sx, sy As Double
        calcVolSqueInterval = 0
        sx = (x - 26)
        sy = (y - 26)
        Dim aaa As Double
        Dim bbb As Integer

        aaa = (sx * sx) + (sy * sy)
        bbb = CInt(Math.Sqrt(aaa))
        If bbb > 24 Then
            calcVolSqueInterval = 0
        Else
            calcVolSqueInterval = 1
        End If

    End Function
#End Region

    Private Sub TimerDialDraw_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TimerDialDraw.Tick
        TimerDialDraw.Enabled = False
        ' Works like the squelch draw timer, but for the main dial's marker point.
        If pDialX <> 0 Then
            If pDialXbk <> pDialX Or pDialYbk <> pDialY Then
                PictureDial.Visible = False
                PictureDial.Visible = True
                Application.DoEvents()
            End If
            dialPointDrow()
            pDialXbk = pDialX
            pDialYbk = pDialY
        End If
    End Sub
    Private Sub TimerDialVolDraw_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerDialVolDraw.Tick
        TimerDialVolDraw.Enabled = False
        ' Works like the squelch draw timer: it forces a repaint when the marker has moved, draws
        ' the new marker, and remembers where it was drawn.
        If pGrVolX <> 0 Then
            If pGrVolXbk <> pGrVolX Or pGrVolYbk <> pGrVolY Then
                PictureDialVol.Visible = False
                PictureDialVol.Visible = True
                Application.DoEvents()
            End If
            volPointDrow()
            pGrVolXbk = pGrVolX
            pGrVolYbk = pGrVolY
        End If
    End Sub
    ''' <summary>
    ''' Changes the volume by pDialUpDown and mirrors the new value in ComboVol's selected index. It
    ''' returns True only when a change was made. Nothing happens while the combo is disabled or
    ''' hidden, at a limit in the step's direction, or when the step is 0.
    ''' </summary>
    Private Function dialVolPointUpDownCalc() As Boolean
        dialVolPointUpDownCalc = False
        If ComboVol.Enabled And ComboVol.Visible Then
            If pDialUpDown >= 1 Then
                If pGrVol >= 255 Then
                    Exit Function
                End If
                pGrVol = pGrVol + pDialUpDown
                ComboVol.SelectedIndex = pGrVol

            ElseIf pDialUpDown <= -1 Then
                If pGrVol <= 0 Then
                    Exit Function
                End If
                pGrVol = pGrVol + pDialUpDown
                ComboVol.SelectedIndex = pGrVol
            Else
                Exit Function
            End If
            dialVolPointUpDownCalc = True
        Else
            Exit Function
        End If
    End Function
    ''' <summary>
    ''' Does the same for whichever squelch value the mode selects. Both modes share ComboSqueLevel
    ''' for their display, and the function returns True only after a change.
    ''' </summary>
    Private Function dialSquePointUpDownCalc() As Boolean
        If ComboSqueLevel.Enabled And ComboSqueLevel.Visible Then
            If pGrSqueMode = 0 Then
                If pDialUpDown >= 1 Then
                    If pGrSqueNoiseVal >= 255 Then
                        Exit Function
                    End If
                    pGrSqueNoiseVal = pGrSqueNoiseVal + pDialUpDown
                    ComboSqueLevel.SelectedIndex = pGrSqueNoiseVal

                ElseIf pDialUpDown <= -1 Then

                    If pGrSqueNoiseVal <= 0 Then
                        Exit Function
                    End If
                    pGrSqueNoiseVal = pGrSqueNoiseVal + pDialUpDown
                    ComboSqueLevel.SelectedIndex = pGrSqueNoiseVal
                Else
                    Exit Function
                End If
            Else
                If pDialUpDown >= 1 Then
                    If pGrSqueLevelVal >= 255 Then
                        Exit Function
                    End If
                    pGrSqueLevelVal = pGrSqueLevelVal + pDialUpDown
                    ComboSqueLevel.SelectedIndex = pGrSqueLevelVal
                ElseIf pDialUpDown <= -1 Then
                    If pGrSqueLevelVal <= 0 Then
                        Exit Function
                    End If
                    pGrSqueLevelVal = pGrSqueLevelVal + pDialUpDown
                    ComboSqueLevel.SelectedIndex = pGrSqueLevelVal
                Else
                    Exit Function
                End If
            End If
            dialSquePointUpDownCalc = True
        End If
    End Function
#End Region

#Region "ＧＲソースセット処理"
    '-------------------------------------------------------------------------------
    '　機能：制御条項設定処理　ミュート
    '　引数：無し
    '　戻値：無し
    '-------------------------------------------------------------------------------
    Private Sub grMuteSendSet()
        Try
            ' While searching, or while keyInputFlag is below CSendKeyAll, the command is written
            ' straight to the port. Otherwise it is queued with 0 and then flushed by an empty
            ' entry carrying CSendKeyAll. A mute value of 1 becomes "AM1".
            If pComSearch Or keyInputFlag < CSendKeyAll Then                                     '2011/08/02
                commSend("AM" & pGrMute)
            Else
                func35GRComDataSet("AM" & pGrMute, 0)
                func35GRComDataSet("", CSendKeyAll)
            End If

        Catch ex As System.Exception
        End Try
    End Sub
    ''' <summary>
    ''' Sends the volume the same way, as "VL" followed by the value, so a volume of 120 becomes
    ''' "VL120".
    ''' </summary>
    Private Sub grVolSendSet()
        Try
            If pComSearch Or keyInputFlag < CSendKeyAll Then                                     '2011/08/02
                commSend("VL" & pGrVol)
            Else
                func35GRComDataSet("VL" & pGrVol, 0)
                func35GRComDataSet("", CSendKeyAll)
            End If
        Catch ex As System.Exception
        End Try
    End Sub
    ''' <summary>
    ''' Sends the noise squelch value as "RQ" followed by the value.
    ''' </summary>
    Private Sub grSqueNoiseSendSet()
        Try
            If pComSearch Or keyInputFlag < CSendKeyAll Then                                     '2011/08/02
                commSend("RQ" & pGrSqueNoiseVal)
            Else
                func35GRComDataSet("RQ" & pGrSqueNoiseVal, 0)
                func35GRComDataSet("", CSendKeyAll)
            End If
        Catch ex As System.Exception
        End Try
    End Sub
    ''' <summary>
    ''' Sends the level squelch value as "LS" followed by the value.
    ''' </summary>
    Private Sub grSqueLevelSendSet()
        Try
            If pComSearch Or keyInputFlag < CSendKeyAll Then                                     '2011/08/02
                commSend("LS" & pGrSqueLevelVal)
            Else
                func35GRComDataSet("LS" & pGrSqueLevelVal, 0)
                func35GRComDataSet("", CSendKeyAll)
            End If
        Catch ex As System.Exception
        End Try
    End Sub
    ''' <summary>
    ''' Selecting the mode already in use only restores focus. While any busy flag is set, or keys
    ''' are still being sent, the request is dropped. Otherwise pGrMode is updated before "MD" plus
    ''' the mode is queued and flushed, with the busy flags held for that time.
    ''' </summary>
    Private Sub funcModeSet(ByVal newMode As Integer)
        If newMode = pGrMode Then
            textFocusSet()
            Exit Sub
        End If
        If buttonFlag Or baseButtonFlag Or keyInputFlag < CSendKeyAll Then                        '2010/11/17
            If newMode <> pGrMode Then
                textFocusSet()
                Exit Sub
            End If
        Else
            buttonFlag = True
            baseButtonFlag = True
            If newMode <> pGrMode Then
                pGrMode = newMode
                func35GRComDataSet("MD" & pGrMode, 0)
                func35GRComDataSet("", CSendKeyAll)
            End If
            textFocusSet()
            buttonFlag = False
            baseButtonFlag = False
        End If
    End Sub
#End Region
    ''' <summary>
    ''' A double-click shows or hides the communication log form, and pLogComFormFlag tracks whether
    ''' it is currently visible.
    ''' </summary>
    Private Sub LabelDebugDisp_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles LabelDebugDisp.DoubleClick
        Try
            If pLogComFormFlag Then
                pLogComForm.Hide()
                pLogComFormFlag = False
            Else
                pLogComForm.Show()
                pLogComFormFlag = True
            End If
        Catch ex As System.Exception
        End Try
    End Sub
    Private Sub MenuSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If pComOpen Or baseButtonFlag Then
            Exit Sub
        End If

    End Sub
    Private Sub MenuMemoryChannel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If pComOpen Or baseButtonFlag Then
            Exit Sub
        End If
    End Sub
    Private Sub funcMHz7Seg(ByVal pDispMHz As String)
        Dim pDispMHzLen As Integer
        Dim pSetInt As Integer
        Try
            pSetInt = 10
            For pDispMHzLen = pDispMHz.Length To 1 Step -1

            Next pDispMHzLen
        Catch Ex As System.Exception
        End Try
    End Sub
    ''' <summary>
    ''' Opening the bank search form turns its button orange and starts the form's TimerOpen.
    ''' Closing the form needs funcInputCheck to pass first. If it fails, the form stays open and
    ''' the button keeps its orange color.
    ''' </summary>
    Private Sub ButtonBANK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBANK.Click                                         'Rev1.03から 'Rev1.06
        Try
            If pFormSearchBankFlag Then
                If funcInputCheck() Then
                    pFormSearchBankFlag = False
                    ButtonBANK.BackColor = Color.FromArgb(&H0, &H0, &HC0)                               '2011/09/20  
                    pFormSearchBank.Hide()
                Else
                    Exit Sub
                End If
            Else
                pFormSearchBankFlag = True
                ButtonBANK.BackColor = Color.FromArgb(&HFF, &H66, &H33)                                 '2011/09/20  
                pFormSearchBank.Show()
                pFormSearchBank.TimerOpen.Enabled = True
            End If
        Catch ex As System.Exception
        End Try
    End Sub
    Private Sub ComboSearchBank_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboSearchBank.SelectedIndexChanged 'Rev1.06
        Try
            ' The bank number is shown with two digits, so index 3 shows "03". The selection is
            ' also copied to pGrBankNo.
            LabelBank.Text = ComboSearchBank.SelectedIndex.ToString("00")
            pGrBankNo = ComboSearchBank.SelectedIndex
            ' While the bank form is open, its grid cursor moves to row pSelectSetBank in column
            ' 0, and the form reloads that bank's settings.
            If pFormSearchBankFlag Then
                pSelectSetBank = pGrBankNo
                pFormSearchBank.DataGridViewBank.CurrentCell = pFormSearchBank.DataGridViewBank(0, pSelectSetBank)
                pFormSearchBank.func35GRBankSet(pSelectSetBank)
            End If

        Catch ex As System.Exception
        End Try
    End Sub
    Private Sub ButtonBANKRead_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBANKRead.Click                           'Rev1.06
        Dim i As Integer
        Try
            ' After confirmation, queues "SR00" through "SR19", each with 30, and then flushes the
            ' queue with one CSendKeyAll entry.
            If infoSelectDisp("ＢＡＮＫを全て読み込みます") Then
                For i = 0 To 19
                    func35GRComDataSet("SR" & i.ToString("00"), 30)                                             '2011/10/30
                Next i
                func35GRComDataSet("", CSendKeyAll)
            End If
        Catch ex As System.Exception
        End Try
    End Sub
    Private Sub ButtonBANKWrite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBANKWrite.Click                           'Rev1.06
        Dim i As Integer
        Try
            If infoSelectDisp("ＢＡＮＫを全て書き込みます") Then
                ' All 20 banks are checked before anything is sent, and the first bank that fails
                ' shows an error and cancels the whole write. su must be greater than sl and at
                ' least sl + st: with sl=100 and st=5, su=104 is rejected and su=105 passes.
                For i = 0 To 19
                    If pGrBank(i).su <= pGrBank(i).sl Then
                        errDisp("ＢＡＮＫ" & i.ToString("00") & Chr(&HD) & Chr(&HA) & "ＳＴＡＲＴ［ＭＨｚ］よりＥＮＤ［ＭＨｚ］が" & Chr(&HD) & Chr(&HA) & "大きくないといけません" & Chr(&HD) & Chr(&HA) & "設定値を確認してください")
                        Exit Sub
                    End If
                    If pGrBank(i).su < (pGrBank(i).sl + pGrBank(i).st) Then
                        errDisp("ＢＡＮＫ" & i.ToString("00") & Chr(&HD) & Chr(&HA) & "ＥＮＤ［ＭＨｚ］がＳＴＡＲＴ［ＭＨｚ］＋ＳＴＥＰ［ｋＨｚ］" & Chr(&HD) & Chr(&HA) & "以上の値が必要です" & Chr(&HD) & Chr(&HA) & "設定値を確認してください")
                        Exit Sub
                    End If
                Next i
                ' Only when every bank is valid does each one get its data set through
                ' funcSeDataSet. A single flush then sends them all.
                For i = 0 To 19
                    funcSeDataSet(i)                                                                            '2011/10/30
                Next i
                func35GRComDataSet("", CSendKeyAll)
            End If
        Catch ex As System.Exception
        End Try
    End Sub
End Class
