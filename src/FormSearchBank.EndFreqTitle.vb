' Handles keyboard and mouse input for the end-frequency and title text boxes of the search-bank
' panel, committing typed values into the selected pGrBank entry and its DataGridViewBank row.
' Editing state is shared through three fields: pDispFFTMode picks the active field (0, 1 or 2 for
' TextBankLFreq, TextBankHFreq or TextBankText), pDispFFTIn mirrors the text being typed, and
' pDispFFTBk holds the last accepted value. Each key handler first refuses input while buttonFlag
' or baseButtonFlag is set or keyInputFlag is below CSendKeyAll. Enter or Tab then commits through
' the ...Ent functions, which validate, store, write to the grid and log through the listSetBank
' helpers, and move focus on. Typing an accepted digit locks the grid and the main-form bank
' controls until a commit releases them.
Partial Public Class FormSearchBank
    Inherits System.Windows.Forms.Form

    Private Sub TextBankHFreq_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBankHFreq.KeyDown

        ' While busy, the key is swallowed and focus returns to the active field, so no edit
        ' happens during a send or other operation.
        If buttonFlag Or baseButtonFlag Or XCommonDispControl.keyInputFlag < CSendKeyAll Then
            e.Handled = True
            textFocusSet()
            Exit Sub
        End If

        'Return キー処理
        Select Case e.KeyCode
            ' Tab is treated like Enter, so leaving the box with Tab still commits the typed
            ' value.
            Case Keys.Enter
                funcBankHFreqEnt()
            Case Keys.Tab
                funcBankHFreqEnt()
            Case Keys.Up
                ' Pending typed text is stored in su first, so the step below starts from what was
                ' typed rather than the old value; no range check is applied on this path.
                If pDispFFTIn <> "" Then
                    pDispFFTBk = frSetMHzEnt(pDispFFTBk, pDispFFTIn)
                    TextBankHFreq.Text = pDispFFTBk
                    'データに代入
                    pGrBank(pSelectSetBank).su = CUInt(pDispFFTBk * 1000000)
                    'RFカウンタ入力一旦リセット
                    pDispFFTIn = ""
                End If
                ' Steps the stored end frequency by one unit through frSetUp and shows it, then
                ' refreshes the grid row and releases the locks.
                pDispFFTBk = frSetUp(pGrBank(pSelectSetBank).su, 1)

                TextBankHFreq.Text = pDispFFTBk
                listSetBankHRf(pSelectSetBank, pGrBank(pSelectSetBank).su)
                'キー入力制御ロック解除
                dispControlLockUnlock(True)
            Case Keys.Down
                If pDispFFTIn <> "" Then
                    pDispFFTBk = frSetMHzEnt(pDispFFTBk, pDispFFTIn)
                    TextBankHFreq.Text = pDispFFTBk
                    'データに代入
                    pGrBank(pSelectSetBank).su = CUInt(pDispFFTBk * 1000000)
                    'RFカウンタ入力一旦リセット
                    pDispFFTIn = ""
                End If
                ' Same as the Up case, stepping down through frSetDown.
                pDispFFTBk = frSetDown(pGrBank(pSelectSetBank).su, 1)

                TextBankHFreq.Text = pDispFFTBk
                listSetBankHRf(pSelectSetBank, pGrBank(pSelectSetBank).su)
                'キー入力制御ロック解除
                dispControlLockUnlock(True)
        End Select
    End Sub


    ''' <summary>
    ''' Commits the end frequency. Returns True on success, when the end-not-above-start error is
    ''' shown, and when an out-of-range value is ignored; returns False only when an exception, such
    ''' as a conversion overflow, is caught.
    ''' </summary>
    Private Function funcBankHFreqEnt() As Boolean
        Dim vStr As String
        Dim vFFT As UInteger
        Try
            'キー入力制御ロック解除
            dispControlLockUnlock(True)

            vStr = frSetMHzEnt(pDispFFTBk, pDispFFTIn)

            If vStr <> "" Then
                ' Input is in MHz and is compared in Hz: 100.5 becomes 100500000, inside the 10000
                ' to 3600000000 range, while 0.005 gives 5000 and is ignored without a message,
                ' leaving su unchanged.
                vFFT = vStr * 1000000

                If vFFT >= 10000UL And vFFT <= 3600000000UL Then
                    pDispFFTBk = frSetMHzEnt(pDispFFTBk, pDispFFTIn)
                    TextBankHFreq.Text = pDispFFTBk
                    'データに代入
                    pGrBank(pSelectSetBank).su = CUInt(pDispFFTBk * 1000000)
                    '終了周波数登録
                    listSetBankHRf(pSelectSetBank, pGrBank(pSelectSetBank).su)

                    '終了周波数<=開始周波数ならエラー
                    If pGrBank(pSelectSetBank).su <= pGrBank(pSelectSetBank).sl Then
                        ' The value is already stored and shown when this check fails, so only the
                        ' message appears and focus stays on the end-frequency box.
                        funcBankHFreqEnt = True
                        errDisp("ＳＴＡＲＴ［ＭＨｚ］よりＥＮＤ［ＭＨｚ］が" & vbCrLf & "大きくないといけません" & vbCrLf & "設定値を確認してください")
                        Exit Function
                    End If
                End If
            End If

            ' Focus moves to the title box only when nothing is pending or the typed text matches
            ' the accepted value. Writing TextBankHFreq.Text above raises TextChanged, which
            ' copies the text into pDispFFTIn, so a successful commit normally passes this test.
            If pDispFFTIn = "" Or pDispFFTIn = pDispFFTBk Then
                funcTextBankText()
                textFocusSet()
            End If
            ' After a rejected value, this makes pDispFFTIn equal pDispFFTBk, so the test above
            ' passes on the next commit.
            pDispFFTIn = pDispFFTBk
            funcBankHFreqEnt = True
        Catch ex As Exception
            funcBankHFreqEnt = False
        End Try
    End Function

    Private Sub TextBankHFreq_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBankHFreq.KeyPress

        If buttonFlag Or baseButtonFlag Or XCommonDispControl.keyInputFlag < CSendKeyAll Then
            e.Handled = True
            textFocusSet()
            Exit Sub
        End If

        '0～9 .（ピリオド) BackSpaceをゆるす
        If e.KeyChar >= "0" And e.KeyChar <= "9" Or e.KeyChar = "." Or e.KeyChar = vbBack Then
            'キー入力制御ロック
            dispControlLockUnlock(False)
            ' Because And binds tighter than Or, the test accepts a digit, a period or backspace.
            ' Accepted keys lock the grid and bank controls until a commit unlocks them.
            Exit Sub
        End If
        ' Every other character is discarded.
        e.Handled = True
    End Sub

    Private Sub TextBankHFreq_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBankHFreq.TextChanged
        Try
            pDispFFTIn = TextBankHFreq.Text

            ' Surrounding spaces are stripped back into the box; the reassignment raises
            ' TextChanged again, which then finds nothing to trim.
            If pDispFFTIn <> Trim(pDispFFTIn) Then
                pDispFFTIn = Trim(pDispFFTIn)
                TextBankHFreq.Text = pDispFFTIn
            End If
        Catch ex As Exception

        End Try
    End Sub


    Private Sub TextBankText_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBankText.Click
        If buttonFlag Or baseButtonFlag Or XCommonDispControl.keyInputFlag < CSendKeyAll Then
            textFocusSet()
            Exit Sub
        End If

        ' White text marks an inactive field, because funcTextBankText paints the active title box
        ' black. A click therefore activates the title box only when it is not already the edit
        ' target.
        If TextBankText.ForeColor = Color.White Then
            funcTextBankText()
        End If
    End Sub

    Private Sub TextBankText_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBankText.Enter
        Try
            ' While an uncommitted frequency edit is pending, entering the title box sends focus
            ' back to the active field instead of switching modes.
            If pDispFFTIn = "" Or pDispFFTIn = pDispFFTBk Then
                funcTextBankText()
            Else
                textFocusSet()
            End If
        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Makes the title box active: it is highlighted, the mode becomes 2, and both edit strings
    ''' start from its current text, so an immediate commit changes nothing.
    ''' </summary>
    Private Sub funcTextBankText()
        Try
            TextBankLFreq.ForeColor = Color.White
            TextBankLFreq.BackColor = Color.FromArgb(64, 64, 64)
            TextBankHFreq.ForeColor = Color.White
            TextBankHFreq.BackColor = Color.FromArgb(64, 64, 64)
            TextBankText.ForeColor = Color.Black
            TextBankText.BackColor = Color.White
            pDispFFTMode = 2
            pDispFFTBk = TextBankText.Text
            pDispFFTIn = pDispFFTBk
        Catch ex As Exception

        End Try
    End Sub

    Private Sub TextBankText_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBankText.KeyDown

        If buttonFlag Or baseButtonFlag Or XCommonDispControl.keyInputFlag < CSendKeyAll Then
            e.Handled = True
            textFocusSet()
            Exit Sub
        End If

        'Return キー処理
        Select Case e.KeyCode
            Case Keys.Enter
                funcBankTextEnt()
            Case Keys.Tab
                funcBankTextEnt()
        End Select
    End Sub

    ''' <summary>
    ''' Commits the title. Returns True even when an exception is caught.
    ''' </summary>
    Private Function funcBankTextEnt() As Boolean
        Try
            pDispFFTIn = Trim(pDispFFTIn)
            pDispFFTBk = frSetTextEnt(pDispFFTBk, pDispFFTIn)
            ' Setting the text raises TextChanged, which refills pDispFFTIn, so clearing it has to
            ' come after this line.
            TextBankText.Text = pDispFFTBk
            ' Only a changed title is stored, written to the grid and pushed to the search-bank
            ' combo list.
            If pGrBank(pSelectSetBank).tt <> pDispFFTBk Then
                pGrBank(pSelectSetBank).tt = pDispFFTBk
                listSetBankTt(pSelectSetBank, pGrBank(pSelectSetBank).tt)
                funcSearchBankTextComboSet()
            End If
            pDispFFTIn = ""
            'キー入力制御ロック解除
            dispControlLockUnlock(True)

            ' Runs before textFocusSet, so the focus call sees whatever mode this call leaves in
            ' pDispFFTMode.
            funcTextBankLFreq()

            textFocusSet()
            funcBankTextEnt = True
        Catch ex As Exception
            funcBankTextEnt = True
        End Try
    End Function

    Private Sub TextBankText_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBankText.KeyPress

        ' Only the busy check applies here; unlike the frequency box, any character may be typed
        ' and no controls are locked.
        If buttonFlag Or baseButtonFlag Or XCommonDispControl.keyInputFlag < CSendKeyAll Then
            e.Handled = True
            textFocusSet()
            Exit Sub
        End If
    End Sub

    Private Sub TextBankText_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBankText.TextChanged
        Try
            ' No trimming here; surrounding spaces are removed when the title is committed.
            pDispFFTIn = TextBankText.Text
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Focuses the field for the current mode, or ButtonBankSend when that field is hidden; any
    ''' other mode leaves focus where it is.
    ''' </summary>
    Private Sub textFocusSet()
        Select Case pDispFFTMode
            Case 0
                If TextBankLFreq.Visible = True Then
                    TextBankLFreq.Focus()
                Else
                    ButtonBankSend.Focus()
                End If

            Case 1
                If TextBankHFreq.Visible = True Then
                    TextBankHFreq.Focus()
                Else
                    ButtonBankSend.Focus()
                End If

            Case 2
                If TextBankText.Visible = True Then
                    TextBankText.Focus()
                Else
                    ButtonBankSend.Focus()
                End If
        End Select
    End Sub

    '********************************************
    '*  機能     ：    パネル内キー入力制御ロックスルー用関数
    '*  
    '*              引数
    '*                  flag：True(ロック解除）／False(ロック)
    '*              戻り値
    '*                  なし
    '********************************************
    Private Sub dispControlLockUnlock(ByVal flag As Boolean)
        ' Disabling these keeps the bank grid, bank selection and read/write actions out of use
        ' while an edit is in progress.
        DataGridViewBank.Enabled = flag
        MainForm.ComboSearchBank.Enabled = flag
        MainForm.ButtonBANKRead.Enabled = flag
        MainForm.ButtonBANKWrite.Enabled = flag
    End Sub

    '********************************************
    '*  機能     ：    コントロールパネル　ＳＥＮＤボタンコントロールロック用関数
    '*              引数
    '*                  flag：True(ロック解除）／False(ロック)
    '*              戻り値
    '*                  なし
    '********************************************
    Private Sub dispComControlLockUnlock(ByVal flag As Boolean)
        ' Visibility is the inverse of flag: False shows ButtonBankSend and the main form's
        ' ButtonStop, and True hides both.
        If flag = False Then
            Me.ButtonBankSend.Visible = True
            MainForm.ButtonStop.Visible = True
        Else
            Me.ButtonBankSend.Visible = False
            MainForm.ButtonStop.Visible = False
        End If
    End Sub

    Private Sub listSetBankLRf(ByVal bank As Short, ByVal sl As ULong)
        ' The row index equals the bank number, and column 1 holds the start frequency as
        ' formatted by rfDataDispChange; each write is also logged.
        DataGridViewBank.Rows(bank).Cells(1).Value = rfDataDispChange(sl)
        opeLogOut("BK" & bank.ToString & " LHz" & sl.ToString)
    End Sub
    Private Sub listSetBankHRf(ByVal bank As Short, ByVal su As ULong)
        ' Same pattern for the end frequency in column 2.
        DataGridViewBank.Rows(bank).Cells(2).Value = rfDataDispChange(su)
        opeLogOut("BK" & bank.ToString & " UHz" & su.ToString)
    End Sub
    Public Sub listSetBankTt(ByVal bank As Short, ByVal tt As String)
        ' The title goes to column 13 unformatted.
        DataGridViewBank.Rows(bank).Cells(13).Value = tt
        opeLogOut("BK" & bank.ToString & " TT" & tt)
    End Sub


    ''' <summary>
    ''' Dims all three fields and clears both edit strings without changing pDispFFTMode.
    ''' </summary>
    Private Sub funcTextNoInput()
        Try

            TextBankLFreq.ForeColor = Color.White
            TextBankLFreq.BackColor = Color.FromArgb(64, 64, 64)
            TextBankHFreq.ForeColor = Color.White
            TextBankHFreq.BackColor = Color.FromArgb(64, 64, 64)
            TextBankText.ForeColor = Color.White
            TextBankText.BackColor = Color.FromArgb(64, 64, 64)
            pDispFFTBk = ""
            pDispFFTIn = pDispFFTBk
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Commits whichever field is active, so pending input can be flushed by a caller outside this
    ''' code. Modes outside 0 to 2 count as success, and False comes from the called function or
    ''' from a caught exception.
    ''' </summary>
    Public Function funcBankInputCheck() As Boolean
        Try
            Select Case pDispFFTMode
                Case 0
                    funcBankInputCheck = funcBankLFreqEnt()
                Case 1
                    funcBankInputCheck = funcBankHFreqEnt()
                Case 2
                    funcBankInputCheck = funcBankTextEnt()
                Case Else
                    funcBankInputCheck = True
            End Select
        Catch ex As Exception
            funcBankInputCheck = False
        End Try
    End Function


End Class
