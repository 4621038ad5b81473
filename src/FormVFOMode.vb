''' <summary>
''' Lets the user change the receiver's VFO, tuning step, IF bandwidth, filters, de-emphasis, AGC,
''' delay time, CW speed, audio mode, RF amp and PP settings. Each change is written into a shared
''' module-level value and passed to func35GRComDataSet as command text, followed by an empty call
''' with CSendKeyAll, and then logged through opeLogOut. Load fills the combo boxes from shared name
''' tables and preselects stored indices; TimerOpen later selects the VFO and only then sets
''' openFlag. Every handler returns early while openFlag is False, so selections made during setup
''' issue no commands, and most also return while pComSearch is True. Exceptions in the handlers are
''' caught and dropped.
''' </summary>
Public Class FormVFOMode
    ''' <summary>
    ''' Set True only inside funcVfoModeSet while a mode change is being issued, together with the
    ''' shared baseButtonFlag; while either is set, further mode requests are turned away.
    ''' </summary>
    Private buttonFlag As Boolean = False         'FormModeでボタン動作中
    ''' <summary>
    ''' Gate checked first by every handler and setter here; it becomes True only at the end of
    ''' TimerOpen_Tick, after the initial VFO selection has been made.
    ''' </summary>
    Public openFlag As Boolean = False            'FormMode表示中

    ''-----------------------------------------------------------------------------------------------
    ''     FormVFOModeクローズイベント
    ''-----------------------------------------------------------------------------------------------
    Private Sub FormVFOMode_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
    End Sub
    ''-----------------------------------------------------------------------------------------------
    ''     FormModeロードイベント
    ''-----------------------------------------------------------------------------------------------
    Private Sub FormVFOMode_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim i As Integer
        ' Short counter for the delay-time list, whose entries are built from the counter value
        ' instead of being read from a name table.
        Dim wDy8 As Short

        Me.Top = MainForm.Top + MainForm.Height                 ' VFOフォームの表示位置をメインフォームの下辺に設定

        '--------------------< VFOの選択コンボボックスの設定 >------------------------
        '
        For i = 0 To CGrStepMax                                           ' STEP
            ' Items are added in table order, so a combo index equals the table index that the
            ' handlers write back; the loop adds CGrStepMax + 1 entries.
            ComboHzStep.Items.Add(pStepName(i))
        Next i
        ' Assigning SelectedIndex raises SelectedIndexChanged, but openFlag is still False here,
        ' so the handler returns without sending a step command.
        ComboHzStep.SelectedIndex = pGrStepNo                             'ステップ設定
        ' The IFBW list is filled now but selected only at the end of Load, after every other list
        ' is built.
        For i = 0 To CGrIfbwMax                                           ' IFBW
            ComboIfbw.Items.Add(pGrIfbwName(i))
        Next i
        For i = 0 To CGrHpfMax                                            ' Hpf
            ComboHpf.Items.Add(pGrHpfName(i))
        Next i
        ComboHpf.SelectedIndex = pGrHpf
        For i = 0 To CGrLpfMax                                            ' Lpf
            ComboLpf.Items.Add(pGrLpfName(i))
        Next i
        ComboLpf.SelectedIndex = pGrLpf
        For i = 0 To CGrDeEmphasisMax                                     ' De-E
            ComboDeEmphasis.Items.Add(pGrDeEmphasisName(i))
        Next i
        ComboDeEmphasis.SelectedIndex = pGrDeEmphasis
        For i = 0 To CGrAgcMax                                            ' AGC
            ComboAgc.Items.Add(pGrAgcName(i))
        Next i
        ' Entry text is the index divided by 10 with one decimal, e.g. wDy8 = 7 gives "0.7" and 15
        ' gives "1.5"; the handler stores and sends the index, not this text.
        For wDy8 = 0 To CGrDelayTimeMax
            ComboDelayTime.Items.Add((wDy8 / 10).ToString("0.0"))       ' DT
        Next wDy8
        ' Neither ComboCw nor ComboDelayTime gets a SelectedIndex in this Load.
        For i = 0 To CGrCwMax                                             ' CW
            ComboCw.Items.Add(pGrCwName(i))
        Next i
        ComboAgc.SelectedIndex = pGrAgc                                   'AGC設定
        ' pGrIfbw is kept 1-based while the combo is 0-based, so pGrIfbw = 3 selects index 2; the
        ' IFBW handler adds the 1 back.
        ComboIfbw.SelectedIndex = pGrIfbw - 1

    End Sub
    ''' <summary>
    ''' Runs once after the form opens: it disables itself first so it cannot fire again.
    ''' </summary>
    Private Sub TimerOpen_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerOpen.Tick
        Try
            TimerOpen.Enabled = False
            ' openFlag is cleared before the VFO combo is set so the SelectedIndexChanged this
            ' raises returns without sending a VFO command.
            openFlag = False
            ' If this assignment throws, the catch leaves openFlag False and every handler on the
            ' form stays inactive.
            ComboVFOMode.SelectedIndex = pGrVfoNo           'VFO設定

            '----------------フォームのキー入力のスイッチ設定開始-------------------
            textFocusSet()
            '----------------フォームのキー入力のスイッチ設定終了-------------------
            openFlag = True
        Catch ex As Exception
        End Try
    End Sub

    ''-----------------------------------------------------------------------------------------------
    ''    VFO変更とDISPLAY WINDOWのVFO表示イベント
    ''-----------------------------------------------------------------------------------------------
    Private Sub ComboVFOMode_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboVFOMode.SelectedIndexChanged
        'VFOコンボボックス変更イベント
        Try
            ' Only openFlag is checked here, so a VFO change is sent even while pComSearch is
            ' True.
            If openFlag = False Then Exit Sub
            ' The combo index is used directly as the VFO number and as the index into pGrVfoName.
            pGrVfoNo = ComboVFOMode.SelectedIndex                    'VFO設定
            ' Command text is "V" followed by the VFO's name; the second argument here is 6, where
            ' most handlers in this form pass 0.
            func35GRComDataSet("V" & pGrVfoName(pGrVfoNo), 6)
            ' Each handler here follows its command text with this empty call using CSendKeyAll.
            func35GRComDataSet("", CSendKeyAll)
            viewVfoDataDisp(pGrVfoNo)                      'VFOデータの表示（共通表示関数）
            opeLogOut("VFO" & pGrVfoNo.ToString)
            textFocusSet()
        Catch ex As Exception

        End Try

    End Sub

    ''-----------------------------------------------------------------------------------------------
    ''    STEPコンボボックスイベント
    ''-----------------------------------------------------------------------------------------------
    Private Sub ComboHzStep_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboHzStep.SelectedIndexChanged
        'ステップ変更コンボボックス変更イベント
        Dim newData As ULong
        Try
            ' Unlike the VFO selector, this handler also stays silent while pComSearch is True.
            If (openFlag = False) Or (pComSearch = True) Then Exit Sub
            ' The index selects an entry of pGrStep; that ULong value, not the index, is what gets
            ' formatted, shown and logged.
            pGrStepNo = ComboHzStep.SelectedIndex                    'ステップ設定
            newData = pGrStep(pGrStepNo)
            ' The step value goes through funcStepDispChange for the command, while the log line
            ' below uses its plain ToString form.
            func35GRComDataSet("ST" & funcStepDispChange(newData), 0)
            func35GRComDataSet("", CSendKeyAll)
            viewStepDataDisp(newData)                                  'STEPデータの表示（共通表示関数）
            opeLogOut("STEP" & newData.ToString)
            textFocusSet()
        Catch ex As Exception

        End Try

    End Sub

    ''-----------------------------------------------------------------------------------------------
    ''    モード変更
    ''-----------------------------------------------------------------------------------------------
    Private Sub funcVfoModeSet(ByVal newMode As Integer)
        ' Private and driven by a mode number; nothing happens until the form is open.
        If openFlag = False Then Exit Sub
        ' Asking for the current mode sends nothing and only refocuses.
        If newMode = pGrMode Then
            textFocusSet()
            Exit Sub
        End If
        ' A request is dropped while this form or the shared base flag shows a change in progress,
        ' or while keyInputFlag is below CSendKeyAll.
        If buttonFlag Or baseButtonFlag Or keyInputFlag < CSendKeyAll Then
            If newMode <> pGrMode Then
                textFocusSet()
                Exit Sub
            End If
        Else
            ' Both flags are raised before any command is issued, so a call made during the
            ' sequence is turned away, and they are lowered again at the end.
            buttonFlag = True
            baseButtonFlag = True
            If newMode <> pGrMode Then
                pGrMode = CShort(newMode)
                ' Here the display is refreshed between the mode command and the CSendKeyAll call,
                ' and the mode is stored as Short first.
                func35GRComDataSet("MD" & pGrMode, 0)
                viewMdDataDisp(pGrMode)
                func35GRComDataSet("", CSendKeyAll)
                opeLogOut("MODE" & pGrMode.ToString)
            End If
            textFocusSet()
            buttonFlag = False
            baseButtonFlag = False
        End If
    End Sub

    ''-----------------------------------------------------------------------------------------------
    ''     VFO表示ボタン（AUDIO MODE,RF AMP）の初期設定
    ''-----------------------------------------------------------------------------------------------
    ' AUDIO MODE
    Private Sub RadioAu0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioAu0.Click
        Try
            ' The click acts only if the button ends up checked, so the setter receives 0 or 1
            ' from these buttons.
            If RadioAu0.Checked = True Then funcAuModeSet(0)
        Catch ex As Exception
        End Try
    End Sub
    Private Sub RadioAu1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioAu1.Click
        'AU selectButtonイベント
        Try
            If RadioAu1.Checked = True Then funcAuModeSet(1)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Public, so other code can push an audio mode here; unlike the RF amp and PP setters it is
    ''' not blocked by pComSearch.
    ''' </summary>
    Public Sub funcAuModeSet(ByVal auData As Short)
        Try
            If openFlag = False Then Exit Sub

            ' Only 0 lights RadioAu0; any other value lights RadioAu1, e.g. auData = 2 colours
            ' RadioAu1 and then sends "AU2".
            If auData = 0 Then
                RadioAu0.BackColor = pSelectColorOn                     ' AU0 ON
                RadioAu1.BackColor = pSelectColorOff
            Else
                RadioAu0.BackColor = pSelectColorOff                    ' AU1 ON
                RadioAu1.BackColor = pSelectColorOn
            End If
            ' The colours are refreshed on every call, but a command is issued only when the value
            ' actually changes.
            If pGrAuOnOff <> auData Then
                pGrAuOnOff = auData
                func35GRComDataSet("AU" & pGrAuOnOff, 0)                   ' AU
                func35GRComDataSet("", CSendKeyAll)
                opeLogOut("AU" & pGrAuOnOff.ToString)
            End If
        Catch ex As Exception
        End Try

    End Sub

    ' RF AMP
    Private Sub RadioRfAmp0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioRfAmp0.Click
        Try
            ' Acts only when the clicked button ends up checked.
            If RadioRfAmp0.Checked = True Then funcRfAmpSet(0)
        Catch ex As Exception
        End Try
    End Sub
    Private Sub RadioRfAmp1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioRfAmp1.Click

        Try
            If RadioRfAmp1.Checked = True Then funcRfAmpSet(1)
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Public setter for the RF amp state; it paints the pair of buttons and issues commands only
    ''' on a change.
    ''' </summary>
    Public Sub funcRfAmpSet(ByVal rfAmpData As Short)

        Try
            If openFlag = False Then Exit Sub        'Form表示前
            ' While pComSearch is True even the colour refresh is skipped, so the buttons can show
            ' a state that differs from pGrRfAmpOffOn.
            If pComSearch = True Then Exit Sub      ' Com設定中

            If rfAmpData = 0 Then
                RadioRfAmp0.BackColor = pSelectColorOn                     ' RfAmp0 ON
                RadioRfAmp1.BackColor = pSelectColorOff
            Else
                RadioRfAmp0.BackColor = pSelectColorOff                    ' RfAmp1 ON
                RadioRfAmp1.BackColor = pSelectColorOn
            End If
            If pGrRfAmpOffOn <> rfAmpData Then
                pGrRfAmpOffOn = rfAmpData
                ' The shared display is updated before any command text is passed on.
                viewRfAmpDataDisp(pGrRfAmpOffOn)
                ' Two entries are passed: "AP" with the value and 2, then bare "AP" with 15, and
                ' only then the CSendKeyAll call.
                func35GRComDataSet("AP" & pGrRfAmpOffOn, 2)                   ' RfAmp
                func35GRComDataSet("AP", 15)
                func35GRComDataSet("", CSendKeyAll)
                opeLogOut("AP" & pGrRfAmpOffOn.ToString)

            End If
        Catch ex As Exception
        End Try

    End Sub
    ''-----------------------------------------------------------------------------------------------
    ''     VFO表示コンボボックスの初期設定
    ''-----------------------------------------------------------------------------------------------
    ' IFBW
    Private Sub ComboIfbw_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboIfbw.SelectedIndexChanged
        'ifbw変更コンボボックス変更イベント
        Try
            If (openFlag = False) Or (pComSearch = True) Then Exit Sub
            ' Converts back to the 1-based value that Load subtracted 1 from, e.g. index 0 stores
            ' and sends "BW1".
            pGrIfbw = ComboIfbw.SelectedIndex + 1                    'Ifbw設定
            func35GRComDataSet("BW" & pGrIfbw.ToString, 0)
            func35GRComDataSet("", CSendKeyAll)
            opeLogOut("BW" & pGrIfbw.ToString)
            textFocusSet()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub ComboHpf_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboHpf.SelectedIndexChanged
        'Hpf変更コンボボックス変更イベント
        Try
            If (openFlag = False) Or (pComSearch = True) Then Exit Sub
            ' Unlike IFBW, the HPF value is the 0-based index itself, so index 0 sends "HP0"; LPF,
            ' de-emphasis, AGC and CW follow the same rule.
            pGrHpf = ComboHpf.SelectedIndex               'Hpf設定
            func35GRComDataSet("HP" & pGrHpf.ToString, 0)
            func35GRComDataSet("", CSendKeyAll)
            opeLogOut("HP" & pGrHpf.ToString)
            textFocusSet()
        Catch ex As Exception

        End Try
    End Sub
    ' Lpf
    Private Sub ComboLpf_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboLpf.SelectedIndexChanged
        'Lpf変更コンボボックス変更イベント
        Try
            If (openFlag = False) Or (pComSearch = True) Then Exit Sub
            ' Index 2, for example, is stored as pGrLpf = 2 and sent as "LP2".
            pGrLpf = ComboLpf.SelectedIndex               'Lpf設定
            func35GRComDataSet("LP" & pGrLpf.ToString, 0)
            func35GRComDataSet("", CSendKeyAll)
            opeLogOut("LP" & pGrLpf.ToString)
            textFocusSet()
        Catch ex As Exception

        End Try

    End Sub
    ' De-Emphasis
    Private Sub ComboDeEmphasis_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboDeEmphasis.SelectedIndexChanged
        'DeEmphasis変更コンボボックス変更イベント
        Try
            If (openFlag = False) Or (pComSearch = True) Then Exit Sub
            ' The de-emphasis index is stored as-is and sent after the "EN" prefix.
            pGrDeEmphasis = ComboDeEmphasis.SelectedIndex             'DeEmphasis設定
            func35GRComDataSet("EN" & pGrDeEmphasis.ToString, 0)
            func35GRComDataSet("", CSendKeyAll)
            opeLogOut("EN" & pGrDeEmphasis.ToString)
            textFocusSet()
        Catch ex As Exception
        End Try

    End Sub

    ' AGC 
    Private Sub ComboAgc_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboAgc.SelectedIndexChanged

        'AGC変更コンボボックス変更イベント
        Try
            If (openFlag = False) Or (pComSearch = True) Then Exit Sub
            ' Same index-equals-value rule as the filters; e.g. index 1 sends "AC1".
            pGrAgc = ComboAgc.SelectedIndex                        'AGC設定
            func35GRComDataSet("AC" & pGrAgc.ToString, 0)
            func35GRComDataSet("", CSendKeyAll)
            opeLogOut("AC" & pGrAgc.ToString)
            textFocusSet()
        Catch ex As Exception
        End Try

    End Sub

    ' DT delay time
    Private Sub ComboDelayTime_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboDelayTime.SelectedIndexChanged

        'DT変更コンボボックス変更イベント
        Try
            If (openFlag = False) Or (pComSearch = True) Then Exit Sub
            pGrDelayTime = ComboDelayTime.SelectedIndex                        'DT設定
            ' The delay time is padded to two digits, so index 5 sends "DT05" and index 15 sends
            ' "DT15"; the log line uses the same form.
            func35GRComDataSet("DT" & pGrDelayTime.ToString("00"), 0)
            func35GRComDataSet("", CSendKeyAll)
            opeLogOut("DT" & pGrDelayTime.ToString("00"))
            textFocusSet()
        Catch ex As Exception
        End Try


    End Sub

    ' PP
    Private Sub RadioPp1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioPp1.Click
        'ppボタンイベント
        Try
            ' Acts only when the clicked button ends up checked.
            If RadioPp1.Checked = True Then funcPpModeSet(1)
        Catch ex As Exception
        End Try
    End Sub
    Private Sub RadioPp0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioPp0.Click

        'ppボタンイベント
        Try
            If RadioPp0.Checked = True Then funcPpModeSet(0)
        Catch ex As Exception
        End Try

    End Sub

    Public Sub funcPpModeSet(ByVal ppData As Short)
        Try
            ' Unlike funcAuModeSet, this also does nothing while pComSearch is True, including
            ' the colour refresh.
            If (openFlag = False) Or (pComSearch = True) Then Exit Sub       'Form表示前

            ' Only 0 lights RadioPp0; any other value lights RadioPp1.
            If ppData = 0 Then
                RadioPp0.BackColor = pSelectColorOn                     ' Pp0 ON
                RadioPp1.BackColor = pSelectColorOff
            Else
                RadioPp0.BackColor = pSelectColorOff                    ' Pp1 ON
                RadioPp1.BackColor = pSelectColorOn
            End If
            If pGrPpOnOff <> ppData Then
                pGrPpOnOff = ppData
                ' As with the RF amp, the display is refreshed first, then "PP" with the value and
                ' 2, then bare "PP" with 15, then the CSendKeyAll call.
                viewPpOnOffDataDisp(pGrPpOnOff)
                func35GRComDataSet("PP" & pGrPpOnOff, 2)                   ' pp
                func35GRComDataSet("PP", 15)
                func35GRComDataSet("", CSendKeyAll)
                opeLogOut("PP" & pGrPpOnOff.ToString)
            End If
        Catch ex As Exception
        End Try

    End Sub

    ' CW SPEED
    Private Sub ComboCw_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboCw.SelectedIndexChanged
        'CW SPEED変更コンボボックス変更イベント

        Try
            If (openFlag = False) Or (pComSearch = True) Then Exit Sub
            ' The CW speed index is stored and sent directly, e.g. index 3 sends "CW3".
            pGrCw = ComboCw.SelectedIndex                        'CW設定
            func35GRComDataSet("CW" & pGrCw.ToString, 0)
            func35GRComDataSet("", CSendKeyAll)
            opeLogOut("CW" & pGrCw.ToString)
            textFocusSet()
        Catch ex As Exception
        End Try

    End Sub

    Private Sub textFocusSet()
        Try
        Catch ex As Exception

        End Try
    End Sub

End Class
