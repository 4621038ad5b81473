' Holds the shared display state and the helpers that turn receiver values into text and control
' states on MainForm and pFormVFOMode. Frequencies are handled as UInt64 hertz. The entry helpers
' scale typed MHz or kHz text, and the step helpers add or subtract pGrStep(pGrStepNo) times a
' multiplier. Each accepted value is then formatted by rfDataDispChange, which clamps it to 10 kHz
' through 3.6 GHz and shows it in MHz. The *Disp routines set a control from a value, often
' storing it in a pGr variable first, while funcAuModeSet and funcIfbwDataDisp also queue a
' command through func35GRComDataSet when the value changes. Highlight colours are only filled in
' by func35GRInitialDate, so it has to run before any routine that paints a label or radio button.
Option Strict Off
Option Explicit On

Module XCommonDispControl
    '外部定数定義
    Public Const CDispListLineMax As Integer = 14 'リストボックス最大表示数
    Public Const CDispLineMax As Integer = 13 '一覧取得最大数

    Public Const CDispVFO As Short = 0          'VFOモード時
    Public Const CDispFFT As Short = 1          'FFTモード時
    Public Const CDispSCAN As Short = 2         'SCANモード時

    Public Const CDispCDispFFTSearchCom As Short = 0 'CDispのFFTモードSEARCHダイアログ初期コマンド

    '外部変数定義


    Public pSelectColorOn As Color      '基本ボタン設定色（ON時）
    Public pSelectColorOff As Color     '基本ボタン設定色（OFF時）

    ''' <summary>
    ''' The On/Off pairs are what the view* routines use to show one label as selected and the rest
    ''' as dimmed; Off keeps the same black background and only darkens the text.
    ''' </summary>
    Public pDispForeColorOn As Color    '表示文字反転色(ON)
    Public pDispBackColorOn As Color    '表示文字反転色(ON)
    Public pDispForeColorOff As Color   '表示文字反転色(OFF)
    Public pDispBackColorOff As Color   '表示文字反転色(OFF)

    ''' <summary>
    ''' All three key-history values start at CSendKeyOnOff rather than at zero.
    ''' </summary>
    Public keyInputBack2Flag As Short = CSendKeyOnOff '二つ前のキー入力値
    Public keyInputBack1Flag As Short = CSendKeyOnOff '一つ前のキー入力値
    Public keyInputFlag As Short = CSendKeyOnOff 'キー入力値
    Public keyFuncFlag As Boolean = False    'キー押下中フラグ
    Public baseButtonFlag As Boolean = True  '基本ボタン操作可否フラグ

    Public pDialSelect As Integer = 0
    Public pTimeDialWait As Integer = 0
    ''' <summary>
    ''' CTimeDialWait is a variable despite its constant-style prefix, so other code can change it
    ''' at run time.
    ''' </summary>
    Public CTimeDialWait As Integer = 5

    '表示モード(0:VFO..)
    Public pDispMode As Short = 0               'CDispのFFTモード前回機能選択位置

    '表示モード(0:VFO)
    Public pDispVFOMode As Short = 0            'CDispのVFOモードカーソル位置
    ''' <summary>
    ''' pDispVFOBk is rewritten by rfDataDisp every time a frequency is shown, and pDispVFOIn is
    ''' cleared at the same moment.
    ''' </summary>
    Public pDispVFOBk As String = ""            'CDispのVFOモード前回表示一時変数
    Public pDispVFOIn As String = ""            'CDispのVFOモード入力表示一時変数

    'FFTモード
    Public pDispFFTMode As Short = 0            'CDispのFFTモードカーソル位置
    Public pDispFFTBk As String = ""            'CDispのFFTモード前回表示一時変数
    Public pDispFFTIn As String = ""            'CDispのFFTモード入力表示一時変数

    'SCANモード
    Public pDispSCANMode As Short = 0           'CDispのSCANモードカーソル位置
    Public pDispSCANBk As String = ""           'CDispのSCANモード前回表示一時変数
    Public pDispSCANIn As String = ""           'CDispのSCANモード入力表示一時変数

    'CDispの初期化
    Public Sub func35GRInitialDate()

        '表示色設定
        pSelectColorOn = System.Drawing.Color.FromArgb(&HFF, &H66, &H33)
        ' Until this runs, every colour field still holds the default empty Color, so the display
        ' routines would paint with it.
        pSelectColorOff = System.Drawing.Color.Gray

        pDispForeColorOn = System.Drawing.Color.FromArgb(&HFF, &H66, &H33)
        pDispBackColorOn = System.Drawing.Color.Black
        pDispForeColorOff = System.Drawing.Color.FromArgb(&H30, &H30, &H30)
        pDispBackColorOff = System.Drawing.Color.Black

    End Sub

    'rfDataの表示
    Public Sub rfDataDisp(ByVal rfData As UInt64)

        '表示データ保存
        pDispVFOBk = rfDataDispChange(rfData)

        'ＶＦＯ表示
        MainForm.TextVfoFreq.Text = pDispVFOBk
        ' The label copies the text box instead of calling the formatter twice, so both controls
        ' always show the same string.
        MainForm.LabelVfoFreq.Text = MainForm.TextVfoFreq.Text
        ' Clearing the pending input here means a frequency shown from outside discards any
        ' half-typed entry.
        pDispVFOIn = ""

    End Sub

    'ダイヤル入力追加
    'rfData表示用データ返信
    Public Function rfDataDispChange(ByVal rfData As UInt64) As String

        ' Works in hertz: the value is clamped to 10 000 through 3 600 000 000 and then shown in
        ' MHz with six decimals, e.g. 145500000 gives "145.500000" and 5000 is raised to 10000,
        ' giving "0.010000".
        Try
            If (rfData < 10000) Then
                rfData = 10000
            ElseIf (rfData > 3600000000) Then
                rfData = 3600000000
            End If
            ' The division by a Double literal produces a Double, so the format string controls
            ' the rounding and padding of the six decimals.
            rfDataDispChange = (rfData / 1000000.0).ToString("0.000000")
        Catch ex As Exception
            ' If formatting fails, the clamped hertz value is formatted as it is, without the MHz
            ' scaling.
            rfDataDispChange = rfData.ToString("0.000000")
        End Try

    End Function

    'stepの表示データ変換関数
    'データ返信
    Public Function funcStepDispChange(ByVal st As UInt64) As String

        Dim er As Exception
        Try
            ' Converts hertz to kHz with three decimals, e.g. 12500 gives "12.500" and 100 gives
            ' "0.100".
            funcStepDispChange = (st / 1000.0).ToString("0.000")
        Catch er
            funcStepDispChange = "0.000"
        End Try

    End Function

    'stepDataの表示
    Public Sub stepDataDisp(ByVal stepData As Short)
        Dim er As Exception

        Try
            ' The step code is used directly as the combo index; an index outside the list throws
            ' and is dropped, so the combo keeps its previous selection.
            pFormVFOMode.ComboHzStep.SelectedIndex = stepData
        Catch er
        End Try
    End Sub

    'rfAmpDataの表示
    Public Sub rfAmpDataDisp(ByVal pGrRfAmp As Short)
        Dim er As Exception

        Try
            ' Zero selects RfAmp0 and any other value selects RfAmp1; the BackColor swap keeps
            ' exactly one of the pair highlighted.
            If (pGrRfAmp = 0) Then
                pFormVFOMode.RadioRfAmp0.Checked = True
                pFormVFOMode.RadioRfAmp0.BackColor = pSelectColorOn
                pFormVFOMode.RadioRfAmp1.BackColor = pSelectColorOff
            Else
                pFormVFOMode.RadioRfAmp1.Checked = True
                pFormVFOMode.RadioRfAmp0.BackColor = pSelectColorOff
                pFormVFOMode.RadioRfAmp1.BackColor = pSelectColorOn
            End If
            ' The MainForm RF amp indicator is updated as well, so the two forms stay in step.
            viewRfAmpDataDisp(pGrRfAmp)
        Catch er
        End Try

    End Sub


    'auDataの表示
    Public Sub auDataDisp(ByVal sauData As Short)
        Dim er As Exception

        Try
            ' Display only: unlike funcAuModeSet, this neither stores pGrAuOnOff nor sends a
            ' command.
            If (sauData = 0) Then
                pFormVFOMode.RadioAu0.Checked = True
                pFormVFOMode.RadioAu0.BackColor = pSelectColorOn
                pFormVFOMode.RadioAu1.BackColor = pSelectColorOff
            Else
                pFormVFOMode.RadioAu1.Checked = True
                pFormVFOMode.RadioAu0.BackColor = pSelectColorOff
                pFormVFOMode.RadioAu1.BackColor = pSelectColorOn
            End If
        Catch er
        End Try
    End Sub

    'auData受信設定
    Public Sub funcAuModeSet(ByVal auData As Short)
        Dim er As Exception

        Try
            If (auData = 0) Then
                pFormVFOMode.RadioAu0.Checked = True
                pFormVFOMode.RadioAu0.BackColor = pSelectColorOn
                pFormVFOMode.RadioAu1.BackColor = pSelectColorOff
            Else
                pFormVFOMode.RadioAu1.Checked = True
                pFormVFOMode.RadioAu0.BackColor = pSelectColorOff
                pFormVFOMode.RadioAu1.BackColor = pSelectColorOn
            End If
            ' The command is sent only when the value really changes, so repeating the current
            ' setting causes no traffic.
            If (pGrAuOnOff <> auData) Then
                pGrAuOnOff = auData
                '５ｍｓ以内に送信処理を!!"AU+pGrAuOnOff + pGrCrCr
                Call func35GRComDataSet("AU" & pGrAuOnOff, 0)
                ' The empty string with CSendKeyAll follows the AU command, so the two calls must
                ' stay in this order.
                Call func35GRComDataSet("", CSendKeyAll)
            End If
        Catch er
        End Try
    End Sub

    'ifbwDataの表示
    Public Sub ifbwDataDisp(ByVal ifbwData As Short)
        Dim er As Exception

        Try
            ' pGrIfbw is stored before the combo is touched, so it keeps the new value even when
            ' the index below is out of range and the exception is dropped.
            pGrIfbw = ifbwData
            ' The combo is zero-based while the value is one-based: a value of 1 selects index 0,
            ' and 0 gives -1, which clears the selection.
            pFormVFOMode.ComboIfbw.SelectedIndex = ifbwData - 1
        Catch er
        End Try
    End Sub

    'hpfDataの表示
    Public Sub hpfDataDisp(ByVal hpfData As Short)
        Dim er As Exception

        Try
            pGrHpf = hpfData
            ' Unlike ifbw, hpf, lpf, de-emphasis, AGC, delay time and CW values are used as the
            ' combo index without an offset.
            pFormVFOMode.ComboHpf.SelectedIndex = hpfData
        Catch er
        End Try
    End Sub

    'lpfDataの表示
    Public Sub lpfDataDisp(ByVal lpfData As Short)
        Dim er As Exception

        Try
            pGrLpf = lpfData
            pFormVFOMode.ComboLpf.SelectedIndex = lpfData
        Catch er
        End Try
    End Sub

    'deEmphasisDataの表示
    Public Sub deEmphasisDataDisp(ByVal deEmphasisData As Short)
        Dim er As Exception

        Try
            pGrDeEmphasis = deEmphasisData
            pFormVFOMode.ComboDeEmphasis.SelectedIndex = deEmphasisData
        Catch er
        End Try
    End Sub

    'agcDataの表示
    Public Sub agcDataDisp(ByVal agcData As Short)
        Dim er As Exception

        Try
            pGrAgc = agcData
            pFormVFOMode.ComboAgc.SelectedIndex = agcData
        Catch er
        End Try
    End Sub

    'dtDataの表示
    Public Sub dtDataDisp(ByVal dtData As Short)
        Dim er As Exception

        Try
            pGrDelayTime = dtData
            ' The index is read back from pGrDelayTime, which was just set to dtData.
            pFormVFOMode.ComboDelayTime.SelectedIndex = pGrDelayTime
        Catch er
        End Try
    End Sub

    'ppDataの表示
    Public Sub ppDataDisp(ByVal auData As Short)
        Dim er As Exception

        Try
            ' Same pattern as auDataDisp: zero selects Pp0 and anything else selects Pp1.
            If (auData = 0) Then
                pFormVFOMode.RadioPp0.Checked = True
                pFormVFOMode.RadioPp0.BackColor = pSelectColorOn
                pFormVFOMode.RadioPp1.BackColor = pSelectColorOff
            Else
                pFormVFOMode.RadioPp1.Checked = True
                pFormVFOMode.RadioPp0.BackColor = pSelectColorOff
                pFormVFOMode.RadioPp1.BackColor = pSelectColorOn
            End If
        Catch er
        End Try
    End Sub

    'cwDataの表示
    Public Sub cwDataDisp(ByVal cwData As Short)
        Dim er As Exception

        Try
            pGrCw = cwData
            pFormVFOMode.ComboCw.SelectedIndex = pGrCw
        Catch er
        End Try
    End Sub

    'ifbwData受信設定
    Public Sub funcIfbwDataDisp(ByVal ifbwData As Integer)
        Dim er As Exception

        Try
            ' Same change check as funcAuModeSet, but this routine does not touch the ComboIfbw
            ' selection; pair it with ifbwDataDisp when the combo must follow.
            If (pGrIfbw <> ifbwData) Then
                pGrIfbw = ifbwData
                '５ｍｓ以内に送信処理を!!"BW"+ifbwData + pGrCrCr
                Call func35GRComDataSet("BW" & ifbwData, 0)
                Call func35GRComDataSet("", CSendKeyAll)
            End If
        Catch er
        End Try
    End Sub

    'volData受信設定
    Public Sub volDataDisp(ByVal volData As Short)
        Dim er As Exception
        Try

            ' Only the volume combo is set here; no pGr variable is stored and no command is sent.
            MainForm.ComboVol.SelectedIndex = volData
        Catch er
        End Try

    End Sub

    '周波数MHZ入力
    Public Function frSetMHzEnt(ByVal bkStr As String, ByVal inStr As String) As String
        ' Errors jump to ErrFile, so text that cannot be converted, or a negative value too large
        ' for UInt64, returns bkStr instead of throwing.
        On Error GoTo ErrFile
        Dim rf As Double
        Dim rfk As UInt64

        'ボタンを離した処理
        If inStr = "" Then
            ' Empty input means nothing was typed, so the current display text is kept.
            frSetMHzEnt = bkStr
            Exit Function
        End If

        '周波数に変換
        rf = inStr
        ' The typed string is converted implicitly, which Option Strict Off allows, and is then
        ' scaled from MHz to hertz, e.g. "145.5" gives 145500000 and the result "145.500000".
        rfk = rf * 1000000
        '周波数チェック
        If (rfk < 10000) Or (rfk > 3600000000) Then
            '現在表示に戻す
            frSetMHzEnt = bkStr
        Else
            '入れ替え表示
            frSetMHzEnt = rfDataDispChange(rfk)
        End If
        ' Out-of-range input is not clamped here but rejected, e.g. "4000" gives 4000000000 Hz, so
        ' bkStr comes back unchanged.
        Exit Function
ErrFile:
        '現在表示に戻す
        frSetMHzEnt = bkStr
    End Function

    '周波数kHZ入力
    Public Function frSetkHzEnt(ByVal bkStr As String, ByVal inStr As String) As String
        On Error GoTo ErrFile
        Dim rf As Double
        Dim rfk As UInt64
        'ボタンを離した処理
        If inStr = "" Then
            frSetkHzEnt = bkStr
            Exit Function
        End If

        '周波数に変換
        rf = inStr
        ' Same rules as frSetMHzEnt with kHz scaling, e.g. "7100" gives 7100000 Hz and "7.100000";
        ' "5" gives 5000 Hz, below the floor, so bkStr is kept.
        rfk = rf * 1000
        '周波数チェック
        If (rfk < 10000) Or (rfk > 3600000000) Then
            '現在表示に戻す
            frSetkHzEnt = bkStr
        Else
            '入れ替え表示
            frSetkHzEnt = rfDataDispChange(rfk)
        End If
        Exit Function
ErrFile:
        '現在表示に戻す
        frSetkHzEnt = bkStr
    End Function

    '周波数ステップ増加用
    Public Function frSetUp(ByRef rf As UInt64, ByVal mul As Integer) As String
        ' rf is passed ByRef and is written only after the new value is computed; the formatted
        ' string of that value is returned.
        On Error GoTo ErrFile
        Dim r As UInt64
        '増やした場合
        r = rf + (pGrStep(pGrStepNo) * mul)
        ' The 3.6 GHz ceiling takes priority, so a clamped value never goes through the
        ' final-digit adjustment below.
        If (r > 3600000000) Then
            r = 3600000000

        ElseIf (r Mod 100 = 70) Then
            ' A result whose last two digits are 70 is moved down by 10, e.g. 100170 becomes
            ' 100160.
            r = r - 10
        End If
        rf = r
' The label is reached on success too, by falling through. If the addition raises an error, rf
' stays unchanged and r is still 0, which rfDataDispChange shows as "0.010000".
ErrFile:
        frSetUp = rfDataDispChange(r)

    End Function

    '周波数ステップ減用
    Public Function frSetDown(ByRef rf As UInt64, ByVal mul As Integer) As String
        On Error GoTo ErrFile
        Dim r As UInt64
        ' Math.Abs makes a negative mul still step down. A result below zero is taken as zero,
        ' so it stops at the 10 kHz floor like any other result below it.
        r = Math.Max(rf - (pGrStep(pGrStepNo) * Math.Abs(mul)), 0)
        ' The 10 kHz floor takes priority over the final-digit adjustment, mirroring frSetUp.
        If (r < 10000) Then
            r = 10000
        ElseIf (r Mod 100 = 90) Then
            ' A result whose last two digits are 90 is moved up by 10, e.g. 100190 becomes 100200.
            r = r + 10
        End If
        rf = r
' Falls through on success as in frSetUp, so an error before r is assigned leaves rf unchanged and
' returns the floor text.
ErrFile:
        frSetDown = rfDataDispChange(r)
    End Function

    ''' <summary>
    ''' Builds the typed frequency one keypress at a time: nowStr is the key, inStr is the text
    ''' typed so far and bkStr is the text on display.
    ''' </summary>
    Public Function frSetNum(ByVal nowStr As String, ByVal bkStr As String, ByVal inStr As String) As String
        ' Chr(8) is the backspace character.
        If (nowStr = Chr(8)) Then
            ' Backspace before anything is typed starts editing from the displayed text, e.g.
            ' bkStr "145.500000" gives "145.50000".
            If (inStr.Length = 0) Then
                If (bkStr.Length <= 1) Then
                    frSetNum = ""
                Else
                    frSetNum = Mid(bkStr, 1, bkStr.Length - 1)
                End If
            ElseIf (inStr.Length <= 1) Then
                frSetNum = ""
            Else
                frSetNum = Mid(inStr, 1, inStr.Length - 1)
            End If
        Else
            ' Input is capped at nine characters; further keys are ignored rather than replacing
            ' the last one.
            If (inStr.Length >= 9) Then
                frSetNum = inStr
            Else
                frSetNum = inStr & nowStr
            End If
        End If
    End Function

    'CALLSIGN用の関数
    Public Function frSetTextChar(ByVal nowStr As String, ByVal bkStr As String, ByVal inStr As String) As String
        ' Works like frSetNum, but backspace never empties the text: with one character left it
        ' falls back to bkStr.
        If (nowStr = Chr(8)) Then
            ' While the input still differs from bkStr, backspace trims bkStr instead of inStr,
            ' e.g. bkStr "ABCD" gives "ABC".
            If (inStr <> bkStr) Then
                If (bkStr.Length <= 1) Then
                    frSetTextChar = bkStr
                Else
                    frSetTextChar = Mid(bkStr, 1, bkStr.Length - 1)
                End If
            Else
                If (inStr.Length = 1) Then
                    frSetTextChar = bkStr
                Else
                    frSetTextChar = Mid(inStr, 1, inStr.Length - 1)
                End If

            End If
        Else
            ' Text input is capped at twelve characters.
            If (inStr.Length >= 12) Then
                frSetTextChar = inStr
            Else
                frSetTextChar = inStr & nowStr
            End If
        End If
    End Function

    ''' <summary>
    ''' Commits typed text: an empty entry keeps bkStr, anything else replaces it.
    ''' </summary>
    Public Function frSetTextEnt(ByVal bkStr As String, ByVal inStr As String) As String
        'ボタンを離した処理
        If inStr = "" Then
            frSetTextEnt = bkStr
            Exit Function
        End If
        frSetTextEnt = inStr
    End Function

    'VFO Ａ／Ｂの表示
    Public Sub viewVfoDataDisp(ByVal vfoData As Short)
        Dim er As Exception
        Try
            '表示データ保存
            MainForm.LabelVFO.Text = pGrVfoName(vfoData)
            ' The sub label copies the main label so both always show the same VFO name.
            MainForm.LabelVFOSub.Text = MainForm.LabelVFO.Text
        Catch er
        End Try
    End Sub

    'バンク番号、VFOの切り替
    Public Sub funcViewBankDisp(ByVal bank As Integer)
        ' Shows the mode, step and attenuator stored for one bank entry on MainForm; an invalid
        ' bank index throws, and the exception is dropped, possibly after only part of the display
        ' was updated.
        Dim er As Exception
        'Bankに対する値を反映させる
        Try
            viewMdDataDisp(pGrBank(bank).md)
            viewStepDataDisp(pGrBank(bank).st)
            Dim at As Short
            at = 0
            ' An at value of 4 also sets the auto flag, so LabelAttAuto is highlighted; for 0 to 3
            ' it comes from attData alone.
            If (pGrBank(bank).at = 4) Then at = 1
            viewAttDataDisp(at, pGrBank(bank).at)
        Catch er

        End Try

    End Sub

    'MDの表示
    Public Sub viewMdDataDisp(ByVal mdData As Short)
        Dim er As Exception
        Try
            ' Each of the eight mode labels is tested on its own, so a value from 0 to 7
            ' highlights exactly one of them and any other value leaves all eight dimmed.
            If (mdData = 0) Then
                MainForm.LabelMode0.BackColor = pDispBackColorOn
                MainForm.LabelMode0.ForeColor = pDispForeColorOn
            Else
                MainForm.LabelMode0.BackColor = pDispBackColorOff
                MainForm.LabelMode0.ForeColor = pDispForeColorOff
            End If
            If (mdData = 1) Then
                MainForm.LabelMode1.BackColor = pDispBackColorOn
                MainForm.LabelMode1.ForeColor = pDispForeColorOn
            Else
                MainForm.LabelMode1.BackColor = pDispBackColorOff
                MainForm.LabelMode1.ForeColor = pDispForeColorOff
            End If
            If (mdData = 2) Then
                MainForm.LabelMode2.BackColor = pDispBackColorOn
                MainForm.LabelMode2.ForeColor = pDispForeColorOn
            Else
                MainForm.LabelMode2.BackColor = pDispBackColorOff
                MainForm.LabelMode2.ForeColor = pDispForeColorOff
            End If
            If (mdData = 3) Then
                MainForm.LabelMode3.BackColor = pDispBackColorOn
                MainForm.LabelMode3.ForeColor = pDispForeColorOn
            Else
                MainForm.LabelMode3.BackColor = pDispBackColorOff
                MainForm.LabelMode3.ForeColor = pDispForeColorOff
            End If
            If (mdData = 4) Then
                MainForm.LabelMode4.BackColor = pDispBackColorOn
                MainForm.LabelMode4.ForeColor = pDispForeColorOn
            Else
                MainForm.LabelMode4.BackColor = pDispBackColorOff
                MainForm.LabelMode4.ForeColor = pDispForeColorOff
            End If
            If (mdData = 5) Then
                MainForm.LabelMode5.BackColor = pDispBackColorOn
                MainForm.LabelMode5.ForeColor = pDispForeColorOn
            Else
                MainForm.LabelMode5.BackColor = pDispBackColorOff
                MainForm.LabelMode5.ForeColor = pDispForeColorOff
            End If
            If (mdData = 6) Then
                MainForm.LabelMode6.BackColor = pDispBackColorOn
                MainForm.LabelMode6.ForeColor = pDispForeColorOn
            Else
                MainForm.LabelMode6.BackColor = pDispBackColorOff
                MainForm.LabelMode6.ForeColor = pDispForeColorOff
            End If
            If (mdData = 7) Then
                MainForm.LabelMode7.BackColor = pDispBackColorOn
                MainForm.LabelMode7.ForeColor = pDispForeColorOn
            Else
                MainForm.LabelMode7.BackColor = pDispBackColorOff
                MainForm.LabelMode7.ForeColor = pDispForeColorOff
            End If
        Catch er

        End Try

    End Sub

    'AU ON/OFFの表示
    Public Sub viewAuOnOffDataDisp(ByVal wAuOnOff As Short)
        Dim er As Exception
        Try
            If (wAuOnOff = 0) Then
                MainForm.LabelVFOAuto.BackColor = pDispBackColorOff
                MainForm.LabelVFOAuto.ForeColor = pDispForeColorOff
            Else
                MainForm.LabelVFOAuto.BackColor = pDispBackColorOn
                MainForm.LabelVFOAuto.ForeColor = pDispForeColorOn
            End If
        Catch er
        End Try
    End Sub
    'ifbwの表示
    Public Sub viewIfbwDataDisp(ByVal wIfbw As Short)
        Dim er As Exception
        Try
            ' Both branches set the same text; "k" is appended to the name from pGrIfbwName, e.g.
            ' a name of "15" shows as "15k".
            If (wIfbw = 0) Then
                MainForm.LabelIfbw.Text = pGrIfbwName(wIfbw) + "k"
                MainForm.LabelIfbwSub.Text = MainForm.LabelIfbw.Text
            Else
                MainForm.LabelIfbw.Text = pGrIfbwName(wIfbw) & "k"
                MainForm.LabelIfbwSub.Text = MainForm.LabelIfbw.Text
            End If

        Catch er
        End Try
    End Sub
    'hpfの表示
    Public Sub viewHpfDataDisp(ByVal wHpf As Short)
        Dim er As Exception
        Try
            MainForm.LabelHpf.Text = pGrHpfName(wHpf) + "k"
            MainForm.LabelHpfSub.Text = MainForm.LabelHpf.Text

        Catch er
        End Try
    End Sub
    'lpfの表示
    Public Sub viewLpfDataDisp(ByVal wLpf)
        ' The parameter has no type, so under Option Strict Off it is an Object and the array
        ' index is resolved at run time.
        Dim er As Exception
        Try
            MainForm.LabelLpf.Text = pGrLpfName(wLpf) & "k"
            MainForm.LabelLpfSub.Text = MainForm.LabelLpf.Text

        Catch er
        End Try
    End Sub
    'deEmphasisの表示
    Public Sub viewDeEmphasisDataDisp(ByVal wDeEmphasis)
        Dim er As Exception
        Try
            MainForm.LabelDeEmphasis.Text = pGrDeEmphasisName(wDeEmphasis)
            MainForm.LabelDeEmphasisSub.Text = MainForm.LabelDeEmphasis.Text

        Catch er
        End Try
    End Sub
    'agcの表示
    Public Sub viewAgcDataDisp(ByVal wAgc)
        Dim er As Exception
        Try
            MainForm.LabelAgc.Text = pGrAgcName(wAgc)
            MainForm.LabelAgcSub.Text = MainForm.LabelAgc.Text

        Catch er
        End Try
    End Sub
    'Dtの表示
    Public Sub viewDtDataDisp(ByVal wGrDelayTime)
        Dim er As Exception
        Try
            ' Unlike the other view routines, this sets a combo selection on MainForm rather than
            ' a label.
            MainForm.ComboDelayTime.SelectedIndex = wGrDelayTime

        Catch er
        End Try
    End Sub
    'PP ON/OFFの表示
    Public Sub viewPpOnOffDataDisp(ByVal wPpOnOff As Short)
        Dim er As Exception
        Try
            If (wPpOnOff = 0) Then
                MainForm.LabelDispPriorityReceive.BackColor = pDispBackColorOff
                MainForm.LabelDispPriorityReceive.ForeColor = pDispForeColorOff
            Else
                MainForm.LabelDispPriorityReceive.BackColor = pDispBackColorOn
                MainForm.LabelDispPriorityReceive.ForeColor = pDispForeColorOn
            End If
        Catch er
        End Try
    End Sub
    'cw型番の表示
    Public Sub viewCwDataDisp(ByVal wCw)
        Dim er As Exception
        Try
            MainForm.LabelCw.Text = pGrCwName(wCw)
            ' Both labels are read from pGrCwName separately rather than the second copying the
            ' first.
            MainForm.LabelCwSub.Text = pGrCwName(wCw)
        Catch er
        End Try

    End Sub
    'ATTの表示
    Public Sub viewAttDataDisp(ByVal attAuto As Short, ByVal attData As Short)
        Dim er As Exception
        Try
            ' Indexes 0 to 3 each light one fixed label. With attData 4 all four stay dimmed and
            ' only the auto label is lit, and any nonzero attAuto lights the auto label next to a
            ' fixed one.
            If (attData = 0) Then
                MainForm.LabelAtt0.BackColor = pDispBackColorOn
                MainForm.LabelAtt0.ForeColor = pDispForeColorOn
            Else
                MainForm.LabelAtt0.BackColor = pDispBackColorOff
                MainForm.LabelAtt0.ForeColor = pDispForeColorOff
            End If
            If (attData = 1) Then
                MainForm.LabelAtt10.BackColor = pDispBackColorOn
                MainForm.LabelAtt10.ForeColor = pDispForeColorOn
            Else
                MainForm.LabelAtt10.BackColor = pDispBackColorOff
                MainForm.LabelAtt10.ForeColor = pDispForeColorOff
            End If
            If (attData = 2) Then
                MainForm.LabelAtt20.BackColor = pDispBackColorOn
                MainForm.LabelAtt20.ForeColor = pDispForeColorOn
            Else
                MainForm.LabelAtt20.BackColor = pDispBackColorOff
                MainForm.LabelAtt20.ForeColor = pDispForeColorOff
            End If
            If (attData = 3) Then
                MainForm.LabelAtt30.BackColor = pDispBackColorOn
                MainForm.LabelAtt30.ForeColor = pDispForeColorOn
            Else
                MainForm.LabelAtt30.BackColor = pDispBackColorOff
                MainForm.LabelAtt30.ForeColor = pDispForeColorOff
            End If
            If ((attAuto <> 0) Or (attData = 4)) Then
                MainForm.LabelAttAuto.BackColor = pDispBackColorOn
                MainForm.LabelAttAuto.ForeColor = pDispForeColorOn
            Else
                MainForm.LabelAttAuto.BackColor = pDispBackColorOff
                MainForm.LabelAttAuto.ForeColor = pDispForeColorOff
            End If

        Catch er
        End Try

    End Sub

    'MUTEの表示
    Public Sub viewMuteDataDisp(ByVal muteData As Short)
        Dim er As Exception
        Try
            ' Only the text colour changes; the background is left as it is.
            If (muteData = 0) Then
                MainForm.LabelMute.ForeColor = pDispForeColorOff
            Else
                MainForm.LabelMute.ForeColor = pDispForeColorOn
            End If
        Catch er
        End Try

    End Sub

    'RF_AMPの表示
    Public Sub viewRfAmpDataDisp(ByVal rfAmpData As Short)
        Dim er As Exception
        Try
            If (rfAmpData = 0) Then
                MainForm.LabelRfAmp.ForeColor = pDispForeColorOff
            Else
                MainForm.LabelRfAmp.ForeColor = pDispForeColorOn
            End If
        Catch er
        End Try

    End Sub

    'STEPの表示
    Public Sub viewStepDataDisp(ByVal stepHz As UInt64)
        Dim er As Exception

        Try
            ' One formatted string feeds three controls in a chain, e.g. a step of 12500 shows
            ' "12.500" on each of them.
            MainForm.TextVfoStepFreq.Text = funcStepDispChange(stepHz)
            MainForm.LabelVfoStepFreq.Text = MainForm.TextVfoStepFreq.Text
            MainForm.LabelVfoStepFreqSub.Text = MainForm.LabelVfoStepFreq.Text
        Catch er
        End Try

    End Sub

End Module
