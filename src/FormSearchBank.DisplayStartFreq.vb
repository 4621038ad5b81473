' Keeps the bank settings screen in sync: it highlights one radio button per group (mode 0–7, AU
' 0–1, SJ 0–1, attenuator 0–4) and handles editing of the low and high frequency text boxes. Both
' boxes share the fields pDispFFTIn (the text currently typed), pDispFFTBk (the last committed
' text) and pDispFFTMode (0 for low, 1 for high). Committed values go into pGrBank(pSelectSetBank)
' in units of the typed MHz value times 1,000,000. Focus or a click activates a box only when the
' two shared strings match. Enter or Tab commits the value, and Up or Down steps it. All key and
' click input is refused while buttonFlag, baseButtonFlag or keyInputFlag < CSendKeyAll blocks it.
Partial Public Class FormSearchBank
    Inherits System.Windows.Forms.Form

#Region "DISPLAY SUB FUNCTIONS"
    'BANK Modeの表示
    Private Sub bankModeDispSelectSet(ByVal mdData As Short, ByVal mdDataOld As Short)
        ' Any runtime error jumps to the exit label and ends the routine silently, so a
        ' half-updated set of colours can remain on screen.
        On Error GoTo exitBankModeDispSet

        ' Values outside 0–7 match no Case, and the controls are left as they were.
        Select Case mdData
            Case 0
                ' Nothing is repainted when the new mode equals mdDataOld, so the caller must pass
                ' the value actually on screen as the old one, or the highlight can fall out of
                ' step.
                If mdDataOld = mdData Then Exit Sub
                ' Only the chosen button gets pSelectColorOn, and the other seven are set to
                ' pSelectColorOff, so exactly one mode is highlighted after any case runs.
                RadioBankMode0.Checked = True
                RadioBankMode0.BackColor = pSelectColorOn
                RadioBankMode1.BackColor = pSelectColorOff
                RadioBankMode2.BackColor = pSelectColorOff
                RadioBankMode3.BackColor = pSelectColorOff
                RadioBankMode4.BackColor = pSelectColorOff
                RadioBankMode5.BackColor = pSelectColorOff
                RadioBankMode6.BackColor = pSelectColorOff
                RadioBankMode7.BackColor = pSelectColorOff
            Case 1
                If mdDataOld = mdData Then Exit Sub
                RadioBankMode1.Checked = True
                RadioBankMode0.BackColor = pSelectColorOff
                RadioBankMode1.BackColor = pSelectColorOn
                RadioBankMode2.BackColor = pSelectColorOff
                RadioBankMode3.BackColor = pSelectColorOff
                RadioBankMode4.BackColor = pSelectColorOff
                RadioBankMode5.BackColor = pSelectColorOff
                RadioBankMode6.BackColor = pSelectColorOff
                RadioBankMode7.BackColor = pSelectColorOff
            Case 2
                If mdDataOld = mdData Then Exit Sub
                RadioBankMode2.Checked = True
                RadioBankMode0.BackColor = pSelectColorOff
                RadioBankMode1.BackColor = pSelectColorOff
                RadioBankMode2.BackColor = pSelectColorOn
                RadioBankMode3.BackColor = pSelectColorOff
                RadioBankMode4.BackColor = pSelectColorOff
                RadioBankMode5.BackColor = pSelectColorOff
                RadioBankMode6.BackColor = pSelectColorOff
                RadioBankMode7.BackColor = pSelectColorOff
            Case 3
                If mdDataOld = mdData Then Exit Sub
                RadioBankMode3.Checked = True
                RadioBankMode0.BackColor = pSelectColorOff
                RadioBankMode1.BackColor = pSelectColorOff
                RadioBankMode2.BackColor = pSelectColorOff
                RadioBankMode3.BackColor = pSelectColorOn
                RadioBankMode4.BackColor = pSelectColorOff
                RadioBankMode5.BackColor = pSelectColorOff
                RadioBankMode6.BackColor = pSelectColorOff
                RadioBankMode7.BackColor = pSelectColorOff
            Case 4
                If mdDataOld = mdData Then Exit Sub
                RadioBankMode4.Checked = True
                RadioBankMode0.BackColor = pSelectColorOff
                RadioBankMode1.BackColor = pSelectColorOff
                RadioBankMode2.BackColor = pSelectColorOff
                RadioBankMode3.BackColor = pSelectColorOff
                RadioBankMode4.BackColor = pSelectColorOn
                RadioBankMode5.BackColor = pSelectColorOff
                RadioBankMode6.BackColor = pSelectColorOff
                RadioBankMode7.BackColor = pSelectColorOff
            Case 5
                If mdDataOld = mdData Then Exit Sub
                RadioBankMode5.Checked = True
                RadioBankMode0.BackColor = pSelectColorOff
                RadioBankMode1.BackColor = pSelectColorOff
                RadioBankMode2.BackColor = pSelectColorOff
                RadioBankMode3.BackColor = pSelectColorOff
                RadioBankMode4.BackColor = pSelectColorOff
                RadioBankMode5.BackColor = pSelectColorOn
                RadioBankMode6.BackColor = pSelectColorOff
                RadioBankMode7.BackColor = pSelectColorOff
            Case 6
                If mdDataOld = mdData Then Exit Sub
                RadioBankMode6.Checked = True
                RadioBankMode0.BackColor = pSelectColorOff
                RadioBankMode1.BackColor = pSelectColorOff
                RadioBankMode2.BackColor = pSelectColorOff
                RadioBankMode3.BackColor = pSelectColorOff
                RadioBankMode4.BackColor = pSelectColorOff
                RadioBankMode5.BackColor = pSelectColorOff
                RadioBankMode6.BackColor = pSelectColorOn
                RadioBankMode7.BackColor = pSelectColorOff
            Case 7
                If mdDataOld = mdData Then Exit Sub
                RadioBankMode7.Checked = True
                RadioBankMode0.BackColor = pSelectColorOff
                RadioBankMode1.BackColor = pSelectColorOff
                RadioBankMode2.BackColor = pSelectColorOff
                RadioBankMode3.BackColor = pSelectColorOff
                RadioBankMode4.BackColor = pSelectColorOff
                RadioBankMode5.BackColor = pSelectColorOff
                RadioBankMode6.BackColor = pSelectColorOff
                RadioBankMode7.BackColor = pSelectColorOn
        End Select
exitBankModeDispSet:
    End Sub

    'BANK AT表示設定
    Private Sub funBankAttSet(ByVal newAtt As Short)

        ' The stored value is read before it is overwritten, because the display routine compares
        ' new against old. With at = 2 and newAtt = 3, RadioBankAtt30 is highlighted and then 3 is
        ' stored. Storing first would make old equal new, and nothing would be repainted.
        bankAttDispSelectSet(newAtt, pGrBank(pSelectSetBank).at)
        'バックデータ
        pGrBank(pSelectSetBank).at = newAtt

    End Sub
    'BANK  AU表示
    Private Sub bankAuDispSelectSet(ByVal auData As Short, ByVal auDataOld As Short)
        ' Same pattern as the mode group, but only 0 and 1 are handled. Any other value leaves
        ' both AU buttons unchanged.
        On Error GoTo exitBankAuDispSet

        Select Case auData
            Case 0
                If auDataOld = auData Then Exit Sub
                RadioBankAu0.Checked = True
                RadioBankAu0.BackColor = pSelectColorOn
                RadioBankAu1.BackColor = pSelectColorOff
            Case 1
                If auDataOld = auData Then Exit Sub
                RadioBankAu1.Checked = True
                RadioBankAu0.BackColor = pSelectColorOff
                RadioBankAu1.BackColor = pSelectColorOn
        End Select
exitBankAuDispSet:
    End Sub


    'BANK  SJ表示
    Private Sub bankSjDispSelectSet(ByVal sjData As Short, ByVal sjDataOld As Short)
        On Error GoTo exitBankSjDispSet

        ' Only 0 and 1 are handled, and an unchanged value (sjDataOld = sjData) exits without
        ' touching the controls.
        Select Case sjData
            Case 0
                If sjDataOld = sjData Then Exit Sub
                RadioBankSj0.Checked = True
                RadioBankSj0.BackColor = pSelectColorOn
                RadioBankSj1.BackColor = pSelectColorOff
            Case 1
                If sjDataOld = sjData Then Exit Sub
                RadioBankSj1.Checked = True
                RadioBankSj0.BackColor = pSelectColorOff
                RadioBankSj1.BackColor = pSelectColorOn
        End Select
exitBankSjDispSet:
    End Sub

    'BANK AT表示設定
    Private Sub bankAttDispSet(ByVal attData As Short)
        ' Unlike bankAttDispSelectSet, this variant needs no old value. It tests whether the
        ' target button is already Checked, so it repaints whenever the screen disagrees with
        ' attData.
        On Error GoTo exitBankAttDispSet

        ' 0 through 3 select RadioBankAtt0, RadioBankAtt10, RadioBankAtt20 and RadioBankAtt30, and
        ' 4 selects RadioBankAttAuto. Other values change nothing.
        Select Case attData
            Case 0
                If RadioBankAtt0.Checked = False Then
                    RadioBankAtt0.Checked = True
                    RadioBankAtt0.BackColor = pSelectColorOn
                    RadioBankAtt10.BackColor = pSelectColorOff
                    RadioBankAtt20.BackColor = pSelectColorOff
                    RadioBankAtt30.BackColor = pSelectColorOff
                    RadioBankAttAuto.BackColor = pSelectColorOff
                End If
            Case 1
                If RadioBankAtt10.Checked = False Then
                    RadioBankAtt10.Checked = True
                    RadioBankAtt0.BackColor = pSelectColorOff
                    RadioBankAtt10.BackColor = pSelectColorOn
                    RadioBankAtt20.BackColor = pSelectColorOff
                    RadioBankAtt30.BackColor = pSelectColorOff
                    RadioBankAttAuto.BackColor = pSelectColorOff
                End If
            Case 2
                If RadioBankAtt20.Checked = False Then
                    RadioBankAtt20.Checked = True
                    RadioBankAtt0.BackColor = pSelectColorOff
                    RadioBankAtt10.BackColor = pSelectColorOff
                    RadioBankAtt20.BackColor = pSelectColorOn
                    RadioBankAtt30.BackColor = pSelectColorOff
                    RadioBankAttAuto.BackColor = pSelectColorOff
                End If
            Case 3
                If RadioBankAtt30.Checked = False Then
                    RadioBankAtt30.Checked = True
                    RadioBankAtt0.BackColor = pSelectColorOff
                    RadioBankAtt10.BackColor = pSelectColorOff
                    RadioBankAtt20.BackColor = pSelectColorOff
                    RadioBankAtt30.BackColor = pSelectColorOn
                    RadioBankAttAuto.BackColor = pSelectColorOff
                End If
            Case 4
                If RadioBankAttAuto.Checked = False Then
                    RadioBankAttAuto.Checked = True
                    RadioBankAtt0.BackColor = pSelectColorOff
                    RadioBankAtt10.BackColor = pSelectColorOff
                    RadioBankAtt20.BackColor = pSelectColorOff
                    RadioBankAtt30.BackColor = pSelectColorOff
                    RadioBankAttAuto.BackColor = pSelectColorOn
                End If
        End Select
exitBankAttDispSet:
    End Sub

    ''' <summary>
    ''' Value-based version used by funBankAttSet. It skips all work when attDataOld equals attData,
    ''' whatever the controls currently show.
    ''' </summary>
    Private Sub bankAttDispSelectSet(ByVal attData As Short, ByVal attDataOld As Short)
        On Error GoTo exitBankAttDispSet

        Select Case attData
            Case 0
                If attDataOld = attData Then Exit Sub
                RadioBankAtt0.Checked = True
                RadioBankAtt0.BackColor = pSelectColorOn
                RadioBankAtt10.BackColor = pSelectColorOff
                RadioBankAtt20.BackColor = pSelectColorOff
                RadioBankAtt30.BackColor = pSelectColorOff
                RadioBankAttAuto.BackColor = pSelectColorOff
            Case 1
                If attDataOld = attData Then Exit Sub
                RadioBankAtt10.Checked = True
                RadioBankAtt0.BackColor = pSelectColorOff
                RadioBankAtt10.BackColor = pSelectColorOn
                RadioBankAtt20.BackColor = pSelectColorOff
                RadioBankAtt30.BackColor = pSelectColorOff
                RadioBankAttAuto.BackColor = pSelectColorOff
            Case 2
                If attDataOld = attData Then Exit Sub
                RadioBankAtt20.Checked = True
                RadioBankAtt0.BackColor = pSelectColorOff
                RadioBankAtt10.BackColor = pSelectColorOff
                RadioBankAtt20.BackColor = pSelectColorOn
                RadioBankAtt30.BackColor = pSelectColorOff
                RadioBankAttAuto.BackColor = pSelectColorOff
            Case 3
                If attDataOld = attData Then Exit Sub
                RadioBankAtt30.Checked = True
                RadioBankAtt0.BackColor = pSelectColorOff
                RadioBankAtt10.BackColor = pSelectColorOff
                RadioBankAtt20.BackColor = pSelectColorOff
                RadioBankAtt30.BackColor = pSelectColorOn
                RadioBankAttAuto.BackColor = pSelectColorOff
            Case 4
                If attDataOld = attData Then Exit Sub
                RadioBankAttAuto.Checked = True
                RadioBankAtt0.BackColor = pSelectColorOff
                RadioBankAtt10.BackColor = pSelectColorOff
                RadioBankAtt20.BackColor = pSelectColorOff
                RadioBankAtt30.BackColor = pSelectColorOff
                RadioBankAttAuto.BackColor = pSelectColorOn
        End Select
exitBankAttDispSet:
    End Sub
#End Region

#Region "TextBankLfreq 動作処理関数群"

    Private Sub TextBankLFreq_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBankLFreq.Click

        ' While input is blocked, a click only sends focus away through textFocusSet and does not
        ' activate the box.
        If buttonFlag Or _
            baseButtonFlag Or _
            keyInputFlag < CSendKeyAll Then
            textFocusSet()
            Return
        End If

        ' A white foreground marks the box as inactive, because funcTextBankLFreq turns it black
        ' when activating. Clicking an already active box therefore does not reset pDispFFTBk and
        ' pDispFFTIn.
        If TextBankLFreq.ForeColor = Color.White Then
            funcTextBankLFreq()
        End If

    End Sub

    Private Sub TextBankLFreq_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBankLFreq.Enter

        ' Exceptions are caught and ignored, so a failure leaves the colours and shared state as
        ' far as they got.
        Try
            ' pDispFFTIn and pDispFFTBk are shared by both boxes. Entering while they differ would
            ' overwrite an uncommitted edit, so focus is moved away instead.
            If pDispFFTIn = "" Or _
               pDispFFTIn = pDispFFTBk Then
                funcTextBankLFreq()
            Else
                textFocusSet()
            End If

        Catch ex As Exception

        End Try

    End Sub

    Private Sub funcTextBankLFreq()

        Try
            ' Active box: black on white. Inactive boxes: white on dark grey (64,64,64). The white
            ' foreground is what the Click handler tests.
            TextBankLFreq.ForeColor = Color.Black
            TextBankLFreq.BackColor = Color.White

            TextBankHFreq.ForeColor = Color.White
            TextBankHFreq.BackColor = Color.FromArgb(64, 64, 64)

            TextBankText.ForeColor = Color.White
            TextBankText.BackColor = Color.FromArgb(64, 64, 64)

            ' pDispFFTMode 0 marks the low box as the one being edited.
            pDispFFTMode = 0    'LowMode
            ' Setting both strings to the box text records that nothing is pending, which is the
            ' condition the Enter handlers check.
            pDispFFTBk = TextBankLFreq.Text
            pDispFFTIn = pDispFFTBk

        Catch ex As Exception

        End Try

    End Sub

    Private Sub TextBankLFreq_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBankLFreq.KeyDown

        If buttonFlag Or _
            baseButtonFlag Or _
            keyInputFlag < CSendKeyAll Then
            ' Handled = True drops the key so the text cannot change while input is blocked.
            e.Handled = True
            textFocusSet()
            Return
        End If


        Dim twChar As Keys
        'パターンにマッチした場合の処理
        twChar = e.KeyCode
        ' Enter and Tab both commit the typed value through funcBankLFreqEnt. Other keys fall
        ' through to normal text editing.
        Select Case twChar
            Case Keys.Enter
                funcBankLFreqEnt()
            Case Keys.Tab
                funcBankLFreqEnt()

            ' Any pending typed text is first folded into .sl, and then .sl is stepped. For
            ' "100.5", CDbl gives 100.5 and the stored value is 100500000. Unlike
            ' funcBankLFreqEnt, this path stores the value without the 10000–3600000000 range
            ' check.
            Case Keys.Up
                'Up Key(Stepup)
                If pDispFFTIn <> "" Then
                    'MHz設定データがある？
                    pDispFFTBk = frSetMHzEnt(pDispFFTBk, pDispFFTIn)
                    'データをセットする
                    TextBankLFreq.Text = pDispFFTBk
                    'バックアップ領域にセットする
                    pGrBank(pSelectSetBank).sl = CUInt(CDbl(pDispFFTBk) * 1000000)
                    '入力バックデータと同じにする
                    pDispFFTIn = pDispFFTBk
                End If
                'Stepupする
                pDispFFTBk = frSetUp(pGrBank(pSelectSetBank).sl, 1)
                'データをセットする
                TextBankLFreq.Text = pDispFFTBk
                'LISTボックスのデータをセットする
                listSetBankLRf(pSelectSetBank, pGrBank(pSelectSetBank).sl)

                'コントロールのロックを解除する
                dispControlLockUnlock(True)

            ' Mirror of the Up case, using frSetDown. Assigning TextBankLFreq.Text raises
            ' TextChanged, which copies the new text into pDispFFTIn.
            Case Keys.Down
                'Down Key(StepDown)
                If pDispFFTIn <> "" Then
                    'MHz設定データがある？
                    pDispFFTBk = frSetMHzEnt(pDispFFTBk, pDispFFTIn)
                    'データをセットする
                    TextBankLFreq.Text = pDispFFTBk
                    'バックアップ領域にセットする
                    pGrBank(pSelectSetBank).sl = CUInt(CDbl(pDispFFTBk) * 1000000)
                    '入力バックデータと同じにする
                    pDispFFTIn = pDispFFTBk
                End If
                'Stepdownする
                pDispFFTBk = frSetDown(pGrBank(pSelectSetBank).sl, 1)
                'データをセットする
                TextBankLFreq.Text = pDispFFTBk
                'LISTボックスデータをセットする
                listSetBankLRf(pSelectSetBank, pGrBank(pSelectSetBank).sl)

                'コントロールのロックを解除する
                dispControlLockUnlock(True)

        End Select

    End Sub

    ''' <summary>
    ''' Returns True even when the value is rejected by the range check. False comes back only when
    ''' an exception is caught, for example from CUInt.
    ''' </summary>
    Private Function funcBankLFreqEnt() As Boolean

        Try
            Dim ufAns As UInt32
            Dim stAns As String
            ' Passes True here. KeyPress passes False on every accepted character, so typing and
            ' committing switch this state back and forth.
            dispControlLockUnlock(True)
            'MHz設定データがある？
            stAns = frSetMHzEnt(pDispFFTBk, pDispFFTIn)
            ' An empty result skips storing, focus moving and the pDispFFTIn reset.
            If stAns <> "" Then
                ' Example: "0.005" gives 5000, below 10000, so it is rejected. "3600" gives
                ' exactly 3600000000 and is accepted. "5000" gives 5000000000, which exceeds
                ' UInt32, so CUInt throws and the Catch returns False.
                ufAns = CUInt(CDbl(stAns) * 1000000)
                If (ufAns >= 10000) And (ufAns <= 3600000000) Then
                    'データをセットする
                    pDispFFTBk = frSetMHzEnt(pDispFFTBk, pDispFFTIn)
                    ' Assigning Text raises TextChanged, which sets pDispFFTIn to this same
                    ' string. After an accepted value the two shared strings therefore match and
                    ' the next check passes.
                    TextBankLFreq.Text = pDispFFTBk
                    'バックアップ領域にセットする
                    pGrBank(pSelectSetBank).sl = CUInt(CDbl(pDispFFTBk) * 1000000)
                    'LISTボックスデータをセットする
                    listSetBankLRf(pSelectSetBank, pGrBank(pSelectSetBank).sl)
                End If
                ' Focus moves on to the high box only when nothing is pending. After a rejected
                ' value pDispFFTIn still holds the typed text, so the low box stays active.
                If (pDispFFTIn = "") Or (pDispFFTIn = pDispFFTBk) Then
                    funcTextBankHFreq()
                    textFocusSet()
                End If
                ' Aligns the typed text with the committed text in both cases. After a rejection
                ' the box still shows the typed text, while the shared state holds the last
                ' committed value.
                pDispFFTIn = pDispFFTBk
            End If
            Return True
        Catch ex As Exception
            Return False
        End Try

    End Function

    Private Sub TextBankLFreq_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBankLFreq.KeyPress

        If buttonFlag Or _
            baseButtonFlag Or _
            keyInputFlag < CSendKeyAll Then
            e.Handled = True
            textFocusSet()
            Return
        End If

        ' Only digits, "." and Backspace get through. Every other character is suppressed with
        ' Handled = True, including the character events of Enter and Tab, which KeyDown already
        ' acted on.
        If (((e.KeyChar >= "0" And e.KeyChar <= "9")) Or _
            (e.KeyChar = ".") Or _
            (e.KeyChar = ChrW(Keys.Back))) Then
            dispControlLockUnlock(False)
        Else
            e.Handled = True
        End If

    End Sub

    Private Sub TextBankLFreq_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBankLFreq.TextChanged

        Try
            ' Every edit, including ones made by code, is mirrored into pDispFFTIn. That string is
            ' how the Enter handlers and funcBankLFreqEnt detect an uncommitted change.
            pDispFFTIn = TextBankLFreq.Text
            If pDispFFTIn <> Trim(pDispFFTIn) Then
                ' Writing the trimmed text back raises TextChanged once more. On that second pass
                ' the text already equals its trim, so the handler stops after one extra call.
                pDispFFTIn = Trim(pDispFFTIn)
                TextBankLFreq.Text = pDispFFTIn
            End If
        Catch ex As Exception

        End Try

    End Sub
#End Region

#Region "TextBankHfreq 動作処理関数群"

    Private Sub TextBankHFreq_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBankHFreq.Click

        ' Unlike the low box, a click here never activates the box. With input allowed it does
        ' nothing, so activation relies on the Enter event or on funcBankLFreqEnt.
        If buttonFlag Or _
            baseButtonFlag Or _
            keyInputFlag < CSendKeyAll Then
            textFocusSet()
            Return
        End If

    End Sub

    Private Sub TextBankHFreq_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBankHFreq.Enter

        Try
            ' Same rule as the low box: the box is activated only when pDispFFTIn is empty or
            ' equals pDispFFTBk. Otherwise focus is sent away to protect the pending edit.
            If pDispFFTIn = "" Or _
               pDispFFTIn = pDispFFTBk Then
                funcTextBankHFreq()
            Else
                textFocusSet()
            End If

        Catch ex As Exception

        End Try

    End Sub

    Private Sub funcTextBankHFreq()

        Try
            ' Colour roles are the reverse of funcTextBankLFreq: the high box becomes black on
            ' white, and the low box and TextBankText become white on dark grey.
            TextBankLFreq.ForeColor = Color.White
            TextBankLFreq.BackColor = Color.FromArgb(64, 64, 64)

            TextBankHFreq.ForeColor = Color.Black
            TextBankHFreq.BackColor = Color.White

            TextBankText.ForeColor = Color.White
            TextBankText.BackColor = Color.FromArgb(64, 64, 64)

            ' pDispFFTMode 1 marks the high box. The two strings below are reset to its text so
            ' that no edit counts as pending.
            pDispFFTMode = 1   'HIGHMode
            pDispFFTBk = TextBankHFreq.Text
            pDispFFTIn = pDispFFTBk

        Catch ex As Exception

        End Try

    End Sub

#End Region


End Class
