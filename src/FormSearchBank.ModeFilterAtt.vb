' Handles the edit controls for one bank entry on the search bank form: six mode radio buttons,
' combo boxes for IFBW, HPF, LPF, de-emphasis and AGC, and five attenuator radio buttons. Each
' control has two paths. On Enter, the handler checks the shared string
' XCommonDispControl.pDispFFTIn. If it is empty or equals pDispFFTBk, a select routine empties
' both strings, sets pDispFFTMode to a negative code for that group (-3 for mode up to -9 for
' attenuator) and calls funcTextNoInput; otherwise only textFocusSet runs. On Click or
' SelectedIndexChanged, the new value goes into XCommonControl.pGrBank at index pSelectSetBank,
' its name goes into the same-numbered row of DataGridViewBank (cells 6 to 12), a line such as
' "BK3 MD5" goes to opeLogOut, and textFocusSet runs. Every handler catches and discards all
' exceptions.
Partial Public Class FormSearchBank
    Inherits System.Windows.Forms.Form

#Region "MD設定"
    '--------------------------------------------------------------------------------
    '   機能      : ラジオボタンmodeの入力
    '   返り値    : なし
    '   機能説明  : なし
    '   備考      : なし
    '   変更来歴  : 
    '--------------------------------------------------------------------------------
    Private Sub RadioBankMode2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioBankMode2.Click
        ' Any exception from here or from inside funcBankMdSet is caught and dropped without a
        ' message, so steps that finished before the failure stay finished.
        Try
            ' The handler acts only for a checked button. Clicking the mode already chosen still
            ' rewrites, re-shows and re-logs the same md, because nothing compares it with the
            ' stored value first.
            If RadioBankMode2.Checked Then
                ' MDの設定
                funcBankMdSet(2)
            End If
        Catch ex As Exception
        End Try
    End Sub
    '--------------------------------------------------------------------------------
    '   機能      : ラジオボタンmodeのフォーカス設定
    '   返り値    : なし
    '   機能説明  : なし
    '   備考      : なし
    '   変更来歴  : 
    '--------------------------------------------------------------------------------
    Private Sub RadioBankMode2_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioBankMode2.Enter
        ' Every Enter handler in this file uses this same test; only the select routine it calls
        ' differs per control group.
        Try
            ' VB Or evaluates both sides before combining. Example: pDispFFTIn "" runs the select
            ' path; pDispFFTIn and pDispFFTBk both "12" also run it; pDispFFTIn "12" with
            ' pDispFFTBk "" only calls textFocusSet, and pDispFFTMode keeps its earlier code.
            If XCommonDispControl.pDispFFTIn = "" Or XCommonDispControl.pDispFFTIn = XCommonDispControl.pDispFFTBk Then
                ' mode選択処理
                funcSearchBankModeSelect()
            Else
                ' 検索個所
                textFocusSet()
            End If
        Catch ex As Exception
        End Try
    End Sub
    '--------------------------------------------------------------------------------
    '   機能      : ラジオボタンmodeの入力
    '   返り値    : なし
    '   機能説明  : なし
    '   備考      : なし
    '   変更来歴  : 
    '--------------------------------------------------------------------------------
    Private Sub RadioBankMode3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioBankMode3.Click
        ' Mode 3 follows the same Click path as mode 2; only the number handed to funcBankMdSet
        ' changes.
        Try
            ' Passes 3, so the bank's md becomes 3 and cell 6 of its row shows pModeName(3).
            If RadioBankMode3.Checked Then
                ' MDの設定
                funcBankMdSet(3)
            End If
        Catch ex As Exception
        End Try
    End Sub

    '--------------------------------------------------------------------------------
    '   機能      : ラジオボタンmodeのフォーカス設定
    '   返り値    : なし
    '   機能説明  : なし
    '   備考      : なし
    '   変更来歴  : 
    '--------------------------------------------------------------------------------
    Private Sub RadioBankMode3_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioBankMode3.Enter
        ' Focus on this button leads to the same select routine as the other mode buttons, so the
        ' resulting state does not depend on which one was entered.
        Try
            ' The select path empties both strings. Later Enter events therefore pass the
            ' empty-string test and run it again, unless pDispFFTIn has been set to something else
            ' in between.
            If XCommonDispControl.pDispFFTIn = "" Or XCommonDispControl.pDispFFTIn = XCommonDispControl.pDispFFTBk Then
                ' mode選択処理
                funcSearchBankModeSelect()
            Else
                ' 検索個所
                textFocusSet()
            End If
        Catch ex As Exception
        End Try
    End Sub
    '--------------------------------------------------------------------------------
    '   機能      : ラジオボタンmodeの入力
    '   返り値    : なし
    '   機能説明  : なし
    '   備考      : なし
    '   変更来歴  : 
    '--------------------------------------------------------------------------------
    Private Sub RadioBankMode4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioBankMode4.Click
        ' Like its siblings, this Click handler holds no state of its own; everything it changes
        ' lives in XCommonControl and the grid.
        Try
            ' Passes 4. The number is the button's suffix and is used directly as the md value and
            ' the pModeName index, with no table in between.
            If RadioBankMode4.Checked Then
                ' MDの設定
                funcBankMdSet(4)
            End If
        Catch ex As Exception
        End Try
    End Sub

    '--------------------------------------------------------------------------------
    '   機能      : ラジオボタンmodeのフォーカス設定
    '   返り値    : なし
    '   機能説明  : なし
    '   備考      : なし
    '   変更来歴  : 
    '--------------------------------------------------------------------------------
    Private Sub RadioBankMode4_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioBankMode4.Enter
        ' Enter on mode button 4 repeats the guard; a change to the guard should be made in all
        ' Enter handlers of this file to keep them consistent.
        Try
            ' Whichever of the six mode buttons takes focus, a passing test always writes -3 to
            ' pDispFFTMode through funcSearchBankModeSelect.
            If XCommonDispControl.pDispFFTIn = "" Or XCommonDispControl.pDispFFTIn = XCommonDispControl.pDispFFTBk Then
                ' mode選択処理
                funcSearchBankModeSelect()
            Else
                ' 検索個所
                textFocusSet()
            End If
        Catch ex As Exception
        End Try
    End Sub
    '--------------------------------------------------------------------------------
    '   機能      : ラジオボタンmodeの入力
    '   返り値    : なし
    '   機能説明  : なし
    '   備考      : なし
    '   変更来歴  : 
    '--------------------------------------------------------------------------------
    Private Sub RadioBankMode5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioBankMode5.Click
        ' Same Click path as the other mode buttons.
        Try
            ' Passes 5, so md becomes 5 and pModeName(5) is shown in cell 6.
            If RadioBankMode5.Checked Then
                ' MDの設定
                funcBankMdSet(5)
            End If
        Catch ex As Exception
        End Try
    End Sub

    '--------------------------------------------------------------------------------
    '   機能      : ラジオボタンmodeのフォーカス設定
    '   返り値    : なし
    '   機能説明  : なし
    '   備考      : なし
    '   変更来歴  : 
    '--------------------------------------------------------------------------------
    Private Sub RadioBankMode5_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioBankMode5.Enter
        Try
            ' Entering mode button 5 runs the same two-way choice between resetting the shared
            ' strings and calling textFocusSet alone.
            If XCommonDispControl.pDispFFTIn = "" Or XCommonDispControl.pDispFFTIn = XCommonDispControl.pDispFFTBk Then
                ' mode選択処理
                funcSearchBankModeSelect()
            Else
                ' 検索個所
                textFocusSet()
            End If
        Catch ex As Exception
        End Try
    End Sub
    '--------------------------------------------------------------------------------
    '   機能      : ラジオボタンmodeの入力
    '   返り値    : なし
    '   機能説明  : なし
    '   備考      : なし
    '   変更来歴  : 
    '--------------------------------------------------------------------------------
    Private Sub RadioBankMode6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioBankMode6.Click
        ' Mode 6 Click handler; its only difference from the others is the constant passed.
        Try
            ' Passes 6; the pModeName table must have an entry at index 6 for the grid cell to be
            ' filled.
            If RadioBankMode6.Checked Then
                ' MDの設定
                funcBankMdSet(6)
            End If
        Catch ex As Exception
        End Try
    End Sub
    '--------------------------------------------------------------------------------
    '   機能      : ラジオボタンmodeのフォーカス設定
    '   返り値    : なし
    '   機能説明  : なし
    '   備考      : なし
    '   変更来歴  : 
    '--------------------------------------------------------------------------------
    Private Sub RadioBankMode6_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioBankMode6.Enter
        Try
            ' Same guard as the other mode buttons; on failure nothing in XCommonDispControl is
            ' touched.
            If XCommonDispControl.pDispFFTIn = "" Or XCommonDispControl.pDispFFTIn = XCommonDispControl.pDispFFTBk Then
                ' mode選択処理
                funcSearchBankModeSelect()
            Else
                ' 検索個所
                textFocusSet()
            End If
        Catch ex As Exception
        End Try
    End Sub
    '--------------------------------------------------------------------------------
    '   機能      : ラジオボタンmodeの入力
    '   返り値    : なし
    '   機能説明  : なし
    '   備考      : なし
    '   変更来歴  : 
    '--------------------------------------------------------------------------------
    Private Sub RadioBankMode7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioBankMode7.Click
        ' Mode 7 Click handler, last of the six.
        Try
            ' Passes 7, the highest md these buttons produce. Across this file the mode values
            ' written to pGrBank range from 2 to 7.
            If RadioBankMode7.Checked Then
                ' MDの設定
                funcBankMdSet(7)
            End If
        Catch ex As Exception
        End Try
    End Sub

    '--------------------------------------------------------------------------------
    '   機能      : ラジオボタンmodeのフォーカス設定
    '   返り値    : なし
    '   機能説明  : なし
    '   備考      : なし
    '   変更来歴  : 
    '--------------------------------------------------------------------------------
    Private Sub RadioBankMode7_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioBankMode7.Enter
        Try
            ' Entering mode button 7 behaves exactly as for buttons 2 to 6.
            If XCommonDispControl.pDispFFTIn = "" Or XCommonDispControl.pDispFFTIn = XCommonDispControl.pDispFFTBk Then
                ' mode選択処理
                funcSearchBankModeSelect()
            Else
                ' 検索個所
                textFocusSet()
            End If
        Catch ex As Exception
        End Try
    End Sub
    '--------------------------------------------------------------------------------
    '   機能      : mode選択処理
    '   返り値    : なし
    '   機能説明  : なし
    '   備考      : なし
    '   変更来歴  : 
    '--------------------------------------------------------------------------------
    Private Sub funcSearchBankModeSelect()
        ' All six mode buttons share this routine. It only resets shared display state and clears
        ' the input; it does not touch pGrBank or the grid.
        Try
            ' 受信周波数切り替え用パラメータ
            XCommonDispControl.pDispFFTIn = ""
            ' Both strings end up empty, so right after this call the first part of every Enter
            ' test in this file is true.
            XCommonDispControl.pDispFFTBk = ""
            ' The group codes are -3 for mode and, in the sibling routines, -4 IFBW, -5 HPF, -6
            ' LPF, -7 de-emphasis, -8 AGC and -9 attenuator. The value therefore tells which
            ' group's select path ran last.
            XCommonDispControl.pDispFFTMode = -3

            ' 画面クリア
            funcTextNoInput()

        Catch ex As Exception
        End Try
    End Sub
    '--------------------------------------------------------------------------------
    '   機能      : mode設定表示処理
    '   返り値    : なし
    '   機能説明  : なし
    '   備考      : なし
    '   変更来歴  : 
    '--------------------------------------------------------------------------------
    Private Sub funcBankMdSet(ByVal mdData As Short)
        ' The display call gets the new mdData and the old md, so it must stay before the
        ' assignment; moved after it, both arguments would be equal. Example: bank 3 has md 2 and
        ' mode 5 is clicked. bankModeDispSelectSet(5, 2) runs, md becomes 5, cell 6 shows
        ' pModeName(5), and the log reads "BK3 MD5".
        Try
            ' FFT画面での表示
            bankModeDispSelectSet(mdData, XCommonControl.pGrBank(XCommonControl.pSelectSetBank).md)

            ' MDの設定
            XCommonControl.pGrBank(XCommonControl.pSelectSetBank).md = CShort(mdData)

            ' メインの周波数表示（MD）
            DataGridViewBank.Rows(XCommonControl.pSelectSetBank).Cells(6).Value = XCommonControl.pModeName(XCommonControl.pGrBank(XCommonControl.pSelectSetBank).md)

            ' メインの画面上表示（MD）
            'MDの設定
            Call XCommonControl.opeLogOut("BK" & XCommonControl.pSelectSetBank.ToString & " MD" & XCommonControl.pGrBank(XCommonControl.pSelectSetBank).md.ToString)

            ' メインのテキスト表示（未入力）
            textFocusSet()
        Catch ex As Exception
        End Try
    End Sub
#End Region
#Region "IFBW設定"
    '--------------------------------------------------------------------------------
    '   機能      : collectionIfbwBoxのフォーカス設定
    '   返り値    : なし
    '   機能説明  : なし
    '   備考      : なし
    '   変更来歴  : 
    '--------------------------------------------------------------------------------
    Private Sub ComboBankIfbw_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBankIfbw.Enter
        ' Focus on the IFBW combo box uses the same guard as the mode buttons, with
        ' funcSearchBankIfbwSelect on success.
        Try
            ' When the test fails, the combo box keeps the focus logic of textFocusSet only, and
            ' pDispFFTMode is left as it was.
            If (XCommonDispControl.pDispFFTIn = "") Or (XCommonDispControl.pDispFFTIn = XCommonDispControl.pDispFFTBk) Then
                ' IFBW選択時の処理
                funcSearchBankIfbwSelect()
            Else
                ' 検索個所
                textFocusSet()
            End If
        Catch ex As Exception
        End Try
    End Sub
    '--------------------------------------------------------------------------------
    '   機能      : IFBW選択処理
    '   返り値    : なし
    '   機能説明  : なし
    '   備考      : なし
    '   変更来歴  : 
    '--------------------------------------------------------------------------------
    Private Sub funcSearchBankIfbwSelect()
        ' This routine has the same shape as funcSearchBankModeSelect and differs only in the code
        ' written to pDispFFTMode.
        Try
            ' 受信周波数切り替え用パラメータ
            XCommonDispControl.pDispFFTIn = ""
            ' Emptying pDispFFTBk together with pDispFFTIn makes the next Enter pass the test
            ' through its empty-string side.
            XCommonDispControl.pDispFFTBk = ""
            ' -4 marks the IFBW group.
            XCommonDispControl.pDispFFTMode = -4

            ' 画面クリア
            funcTextNoInput()

        Catch ex As Exception
        End Try
    End Sub
    '--------------------------------------------------------------------------------
    '   機能      : collectionIfbwBoxの入力時処理
    '   返り値    : なし
    '   機能説明  : なし
    '   備考      : なし
    '   変更来歴  : 
    '--------------------------------------------------------------------------------
    Private Sub ComboBankIfbw_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBankIfbw.SelectedIndexChanged
        ' SelectedIndexChanged fires when code sets SelectedIndex as well as when the user picks.
        ' Any code that sets this combo box's index therefore also writes pGrBank and adds a log
        ' line.
        Try
            ' Holds the one-based IFBW value derived from the zero-based SelectedIndex.
            Dim ifbwData As Integer

            'IFBWの更新（SelectedIndexは0から始まる）
            ifbwData = ComboBankIfbw.SelectedIndex + 1
            ' IFBW is stored one-based, unlike HPF, LPF, de-emphasis and AGC, and the name lookup
            ' below subtracts the 1 again. Example: SelectedIndex 2 stores ifbw 3, cell 7 shows
            ' pGrIfbwName(2), and the log reads "BK<bank> BW3". A cleared selection (-1) stores 0.
            XCommonControl.pGrBank(XCommonControl.pSelectSetBank).ifbw = CShort(ifbwData)

            'メインの周波数情報表示（IFBW）
            DataGridViewBank.Rows(XCommonControl.pSelectSetBank).Cells(7).Value = XCommonControl.pGrIfbwName(ifbwData - 1)

            'メインの画面上表示（IFBW)
            Call XCommonControl.opeLogOut("BK" & XCommonControl.pSelectSetBank.ToString & " BW" & XCommonControl.pGrBank(XCommonControl.pSelectSetBank).ifbw.ToString)

            'テキストの表示（入力なし）
            textFocusSet()

        Catch ex As Exception
        End Try
    End Sub
#End Region
#Region "Hpf設定"
    '--------------------------------------------------------------------------------
    '   機能      : collection_Hpf_Boxのフォーカス設定
    '   返り値    : なし
    '   機能説明  : なし
    '   備考      : なし
    '   変更来歴  : 
    '--------------------------------------------------------------------------------
    Private Sub ComboBankHpf_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBankHpf.Enter
        ' Focus on the HPF combo box uses the shared guard, with funcSearchBankHpfSelect on
        ' success.
        Try
            ' When both sides of the test are false, only textFocusSet runs.
            If (XCommonDispControl.pDispFFTIn = "") Or (XCommonDispControl.pDispFFTIn = XCommonDispControl.pDispFFTBk) Then
                ' Hpf選択時の処理
                funcSearchBankHpfSelect()
            Else
                ' 検索個所
                textFocusSet()
            End If
        Catch ex As Exception
        End Try
    End Sub
    '--------------------------------------------------------------------------------
    '   機能      : Hpf選択処理
    '   返り値    : なし
    '   機能説明  : なし
    '   備考      : なし
    '   変更来歴  : 
    '--------------------------------------------------------------------------------
    Private Sub funcSearchBankHpfSelect()
        ' This routine has the same shape as the other select routines; only the code differs.
        Try
            ' 受信周波数切り替え用パラメータ
            XCommonDispControl.pDispFFTIn = ""
            ' Both shared strings are emptied here, as in every select routine in this file.
            XCommonDispControl.pDispFFTBk = ""
            ' -5 marks the HPF group.
            XCommonDispControl.pDispFFTMode = -5

            ' 画面クリア
            funcTextNoInput()

        Catch ex As Exception
        End Try
    End Sub
    '--------------------------------------------------------------------------------
    '   機能      : collection_Hpf_Boxの入力時処理
    '   返り値    : なし
    '   機能説明  : なし
    '   備考      : なし
    '   変更来歴  : 
    '--------------------------------------------------------------------------------
    Private Sub ComboBankHpf_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBankHpf.SelectedIndexChanged
        ' This variable is declared outside the Try, but it is only read inside it.
        Dim ngWk As Integer

        ' An exception from the grid or the name table is discarded. If the lookup fails, pGrBank
        ' already holds the new hpf while the grid cell and the log do not.
        Try
            'Hpfの更新（SelectedIndexは0から始まる）
            ngWk = ComboBankHpf.SelectedIndex
            ' HPF is stored zero-based, and the same number indexes pGrHpfName and appears in the
            ' log. Example: SelectedIndex 1 stores hpf 1, cell 8 shows pGrHpfName(1), and the log
            ' reads "BK<bank> HPF1". A cleared selection stores -1.
            XCommonControl.pGrBank(XCommonControl.pSelectSetBank).hpf = CShort(ngWk)

            'メインの周波数情報表示（Hpf）
            DataGridViewBank.Rows(XCommonControl.pSelectSetBank).Cells(8).Value = XCommonControl.pGrHpfName(ngWk)

            'メインの画面上表示（Hpf)
            Call XCommonControl.opeLogOut("BK" & XCommonControl.pSelectSetBank.ToString & " HPF" & XCommonControl.pGrBank(XCommonControl.pSelectSetBank).hpf.ToString)

            'テキストの表示（入力なし）
            textFocusSet()

        Catch ex As Exception
        End Try
    End Sub
#End Region
#Region "Lpf設定"
    '--------------------------------------------------------------------------------
    '   機能      : collection_Lpf_Boxのフォーカス設定
    '   返り値    : なし
    '   機能説明  : なし
    '   備考      : なし
    '   変更来歴  : 
    '--------------------------------------------------------------------------------
    Private Sub ComboBankLpf_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBankLpf.Enter
        ' Focus on the LPF combo box uses the shared guard, with funcSearchBankLpfSelect on
        ' success.
        Try
            ' The guard is the same two-sided test as in every other Enter handler.
            If (XCommonDispControl.pDispFFTIn = "") Or (XCommonDispControl.pDispFFTIn = XCommonDispControl.pDispFFTBk) Then
                ' Lpf選択時の処理
                funcSearchBankLpfSelect()
            Else
                ' 検索個所
                textFocusSet()
            End If
        Catch ex As Exception
        End Try
    End Sub
    '--------------------------------------------------------------------------------
    '   機能      : Lpf選択処理
    '   返り値    : なし
    '   機能説明  : なし
    '   備考      : なし
    '   変更来歴  : 
    '--------------------------------------------------------------------------------
    Private Sub funcSearchBankLpfSelect()
        ' This routine is identical in shape to the HPF one apart from its code.
        Try
            ' 受信周波数切り替え用パラメータ
            XCommonDispControl.pDispFFTIn = ""
            ' Clearing pDispFFTBk here keeps the two shared strings equal, both empty, after the
            ' call.
            XCommonDispControl.pDispFFTBk = ""
            ' -6 marks the LPF group.
            XCommonDispControl.pDispFFTMode = -6

            ' 画面クリア
            funcTextNoInput()

        Catch ex As Exception
        End Try
    End Sub
    '--------------------------------------------------------------------------------
    '   機能      : collection_Lpf_Boxの入力時処理
    '   返り値    : なし
    '   機能説明  : なし
    '   備考      : なし
    '   変更来歴  : 
    '--------------------------------------------------------------------------------
    Private Sub ComboBankLpf_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBankLpf.SelectedIndexChanged
        ' This variable holds the zero-based LPF index used for storage, lookup and log.
        Dim ngWk As Integer

        ' The order inside the Try is store, show, log, then focus; a failure stops the later
        ' steps only.
        Try
            'Lpfの更新（SelectedIndexは0から始まる）
            ngWk = ComboBankLpf.SelectedIndex
            ' LPF is stored zero-based. Example: SelectedIndex 0 stores lpf 0, cell 9 shows
            ' pGrLpfName(0), and the log reads "BK<bank> LPF0".
            XCommonControl.pGrBank(XCommonControl.pSelectSetBank).lpf = CShort(ngWk)

            'メインの周波数情報表示（Lpf）
            DataGridViewBank.Rows(XCommonControl.pSelectSetBank).Cells(9).Value = XCommonControl.pGrLpfName(ngWk)

            'メインの画面上表示（Lpf)
            Call XCommonControl.opeLogOut("BK" & XCommonControl.pSelectSetBank.ToString & " LPF" & XCommonControl.pGrBank(XCommonControl.pSelectSetBank).lpf.ToString)

            'テキストの表示（入力なし）
            textFocusSet()

        Catch ex As Exception
        End Try
    End Sub
#End Region
#Region "DeEmphasis設定"
    '--------------------------------------------------------------------------------
    '   機能      : collection_DeEmphasis_Boxのフォーカス設定
    '   返り値    : なし
    '   機能説明  : なし
    '   備考      : なし
    '   変更来歴  : 
    '--------------------------------------------------------------------------------
    Private Sub ComboBankDeEmphasis_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBankDeEmphasis.Enter
        ' Focus on the de-emphasis combo box uses the shared guard, with
        ' funcSearchBankDeEmphasisSelect on success.
        Try
            ' Same test as above; the else branch leaves all shared state unchanged.
            If (XCommonDispControl.pDispFFTIn = "") Or (XCommonDispControl.pDispFFTIn = XCommonDispControl.pDispFFTBk) Then
                ' DeEmphasis選択時の処理
                funcSearchBankDeEmphasisSelect()
            Else
                ' 検索個所
                textFocusSet()
            End If
        Catch ex As Exception
        End Try
    End Sub
    '--------------------------------------------------------------------------------
    '   機能      : DeEmphasis選択処理
    '   返り値    : なし
    '   機能説明  : なし
    '   備考      : なし
    '   変更来歴  : 
    '--------------------------------------------------------------------------------
    Private Sub funcSearchBankDeEmphasisSelect()
        ' This routine has the same shape as the other select routines.
        Try
            ' 受信周波数切り替え用パラメータ
            XCommonDispControl.pDispFFTIn = ""
            ' Both strings are emptied so that later Enter events pass the guard.
            XCommonDispControl.pDispFFTBk = ""
            ' -7 marks the de-emphasis group.
            XCommonDispControl.pDispFFTMode = -7

            ' 画面クリア
            funcTextNoInput()

        Catch ex As Exception
        End Try
    End Sub
    '--------------------------------------------------------------------------------
    '   機能      : collection_DeEmphasis_Boxの入力時処理
    '   返り値    : なし
    '   機能説明  : なし
    '   備考      : なし
    '   変更来歴  : 
    '--------------------------------------------------------------------------------
    Private Sub ComboBankDeEmphasis_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBankDeEmphasis.SelectedIndexChanged
        ' This variable holds the zero-based de-emphasis index.
        Dim ngWk As Integer

        ' Exceptions from any of the steps below are discarded.
        Try
            'DeEmphasisの更新（SelectedIndexは0から始まる）
            ngWk = ComboBankDeEmphasis.SelectedIndex
            ' De-emphasis is stored zero-based and shown in cell 10; the log tag is " DE-E".
            ' Example: SelectedIndex 1 gives the log "BK<bank> DE-E1".
            XCommonControl.pGrBank(XCommonControl.pSelectSetBank).deEmphasis = CShort(ngWk)

            'メインの周波数情報表示（DeEmphasis）
            DataGridViewBank.Rows(XCommonControl.pSelectSetBank).Cells(10).Value = XCommonControl.pGrDeEmphasisName(ngWk)

            'メインの画面上表示（DeEmphasis)
            Call XCommonControl.opeLogOut("BK" & XCommonControl.pSelectSetBank.ToString & " DE-E" & XCommonControl.pGrBank(XCommonControl.pSelectSetBank).deEmphasis.ToString)

            'テキストの表示（入力なし）
            textFocusSet()

        Catch ex As Exception
        End Try
    End Sub
#End Region
#Region "AGC設定"
    '--------------------------------------------------------------------------------
    '   機能      : collection_Agc_Boxのフォーカス設定
    '   返り値    : なし
    '   機能説明  : なし
    '   備考      : なし
    '   変更来歴  : 
    '--------------------------------------------------------------------------------
    Private Sub ComboBankAgc_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBankAgc.Enter
        ' Focus on the AGC combo box uses the shared guard, with funcSearchBankAgcSelect on
        ' success.
        Try
            ' Same two-sided test; only the routine reached on success differs.
            If (XCommonDispControl.pDispFFTIn = "") Or (XCommonDispControl.pDispFFTIn = XCommonDispControl.pDispFFTBk) Then
                ' Agc選択時の処理
                funcSearchBankAgcSelect()
            Else
                ' 検索個所
                textFocusSet()
            End If
        Catch ex As Exception
        End Try
    End Sub
    '--------------------------------------------------------------------------------
    '   機能      : Agc選択処理
    '   返り値    : なし
    '   機能説明  : なし
    '   備考      : なし
    '   変更来歴  : 
    '--------------------------------------------------------------------------------
    Private Sub funcSearchBankAgcSelect()
        ' This routine has the same shape as the other select routines.
        Try
            ' 受信周波数切り替え用パラメータ
            XCommonDispControl.pDispFFTIn = ""
            ' Emptying both strings follows the same pattern as every other group.
            XCommonDispControl.pDispFFTBk = ""
            ' -8 marks the AGC group.
            XCommonDispControl.pDispFFTMode = -8

            ' 画面クリア
            funcTextNoInput()

        Catch ex As Exception
        End Try
    End Sub
    '--------------------------------------------------------------------------------
    '   機能      : collection_Agc_Boxの入力時処理
    '   返り値    : なし
    '   機能説明  : なし
    '   備考      : なし
    '   変更来歴  : 
    '--------------------------------------------------------------------------------
    Private Sub ComboBankAgc_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBankAgc.SelectedIndexChanged
        ' This variable holds the zero-based AGC index.
        Dim ngWk As Integer

        ' The store, show, log and focus steps run in that order; an exception skips whatever
        ' follows it.
        Try
            'Agcの更新（SelectedIndexは0から始まる）
            ngWk = ComboBankAgc.SelectedIndex
            ' AGC is stored zero-based and shown in cell 11. Example: SelectedIndex 2 stores agc 2
            ' and logs "BK<bank> AGC2".
            XCommonControl.pGrBank(XCommonControl.pSelectSetBank).agc = CShort(ngWk)

            'メインの周波数情報表示（Agc）
            DataGridViewBank.Rows(XCommonControl.pSelectSetBank).Cells(11).Value = XCommonControl.pGrAgcName(ngWk)

            'メインの画面上表示（Agc)
            Call XCommonControl.opeLogOut("BK" & XCommonControl.pSelectSetBank.ToString & " AGC" & XCommonControl.pGrBank(XCommonControl.pSelectSetBank).agc.ToString)

            'テキストの表示（入力なし）
            textFocusSet()

        Catch ex As Exception
        End Try
    End Sub
#End Region
#Region "Att設定"
    '--------------------------------------------------------------------------------
    '   機能      : RadioBankAtt0のフォーカス設定
    '   返り値    : なし
    '   機能説明  : なし
    '   備考      : なし
    '   変更来歴  : 
    '--------------------------------------------------------------------------------
    Private Sub RadioBankAtt0_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioBankAtt0.Enter
        ' The attenuator buttons follow the same focus guard as the other groups.
        Try
            ' All five attenuator buttons share funcSearchBankAttSelect, so they all set the same
            ' code, -9, whichever button gains focus.
            If XCommonDispControl.pDispFFTIn = "" Or XCommonDispControl.pDispFFTIn = XCommonDispControl.pDispFFTBk Then
                ' Att選択処理
                funcSearchBankAttSelect()

            Else
                ' 検索個所
                textFocusSet()
            End If
        Catch ex As Exception
        End Try
    End Sub
    '--------------------------------------------------------------------------------
    '   機能      : att0ボタンイベントトリガー
    '   返り値    : なし
    '   機能説明  : なし
    '   備考      : なし
    '   変更来歴  : 
    '--------------------------------------------------------------------------------
    Private Sub RadioBankAtt0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioBankAtt0.Click
        ' The five attenuator Click handlers differ only in the code passed to funcBankAttSet.
        Try
            ' The buttons map to codes 0 to 4: Att0 gives 0, Att10 gives 1, Att20 gives 2, Att30
            ' gives 3 and AttAuto gives 4. The code, not the number in the button's name, is what
            ' gets stored, looked up and logged.
            If RadioBankAtt0.Checked Then
                ' attData = 0
                funcBankAttSet(0)

            End If
        Catch ex As Exception
        End Try
    End Sub
    '--------------------------------------------------------------------------------
    '   機能      : RadioBankAtt10のフォーカス設定
    '   返り値    : なし
    '   機能説明  : なし
    '   備考      : なし
    '   変更来歴  : 
    '--------------------------------------------------------------------------------
    Private Sub RadioBankAtt10_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioBankAtt10.Enter
        ' Entering this button triggers the same reset path as entering Att0.
        Try
            ' The test and both branches are the same as for every other Enter handler here.
            If XCommonDispControl.pDispFFTIn = "" Or XCommonDispControl.pDispFFTIn = XCommonDispControl.pDispFFTBk Then
                ' Att選択処理
                funcSearchBankAttSelect()

            Else
                ' 検索個所
                textFocusSet()
            End If
        Catch ex As Exception
        End Try
    End Sub
    '--------------------------------------------------------------------------------
    '   機能      : att10ボタンイベントトリガー
    '   返り値    : なし
    '   機能説明  : なし
    '   備考      : なし
    '   変更来歴  : 
    '--------------------------------------------------------------------------------
    Private Sub RadioBankAtt10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioBankAtt10.Click
        ' Click handler for the button whose code is 1.
        Try
            ' Passes 1, not 10, so at becomes 1 and the log reads "BK<bank> ATT1".
            If RadioBankAtt10.Checked Then
                ' attData = 1
                funcBankAttSet(1)
            End If
        Catch ex As Exception
        End Try
    End Sub
    '--------------------------------------------------------------------------------
    '   機能      : RadioBankAtt20のフォーカス設定
    '   返り値    : なし
    '   機能説明  : なし
    '   備考      : なし
    '   変更来歴  : 
    '--------------------------------------------------------------------------------
    Private Sub RadioBankAtt20_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioBankAtt20.Enter
        ' Entering this button behaves exactly as for the other attenuator buttons.
        Try
            ' When the guard passes, the attenuator select routine resets the shared strings and
            ' input.
            If XCommonDispControl.pDispFFTIn = "" Or XCommonDispControl.pDispFFTIn = XCommonDispControl.pDispFFTBk Then
                ' Att選択処理
                funcSearchBankAttSelect()
            Else
                ' 検索個所
                textFocusSet()
            End If
        Catch ex As Exception
        End Try
    End Sub
    '--------------------------------------------------------------------------------
    '   機能      : att20ボタンイベントトリガー
    '   返り値    : なし
    '   機能説明  : なし
    '   備考      : なし
    '   変更来歴  : 
    '--------------------------------------------------------------------------------
    Private Sub RadioBankAtt20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioBankAtt20.Click
        ' Click handler for the button whose code is 2.
        Try
            ' Passes 2, so cell 12 shows pGrAttName(2).
            If RadioBankAtt20.Checked Then
                ' attData = 2
                funcBankAttSet(2)
            End If
        Catch ex As Exception
        End Try
    End Sub
    '--------------------------------------------------------------------------------
    '   機能      : RadioBankAtt30のフォーカス設定
    '   返り値    : なし
    '   機能説明  : なし
    '   備考      : なし
    '   変更来歴  : 
    '--------------------------------------------------------------------------------
    Private Sub RadioBankAtt30_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioBankAtt30.Enter
        ' Entering this button behaves exactly as for the other attenuator buttons.
        Try
            ' Same two-sided test as the rest.
            If XCommonDispControl.pDispFFTIn = "" Or XCommonDispControl.pDispFFTIn = XCommonDispControl.pDispFFTBk Then
                ' Att選択処理
                funcSearchBankAttSelect()
            Else
                ' 検索個所
                textFocusSet()
            End If
        Catch ex As Exception
        End Try
    End Sub
    '--------------------------------------------------------------------------------
    '   機能      : att30ボタンイベントトリガー
    '   返り値    : なし
    '   機能説明  : なし
    '   備考      : なし
    '   変更来歴  : 
    '--------------------------------------------------------------------------------
    Private Sub RadioBankAtt30_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioBankAtt30.Click
        ' Click handler for the button whose code is 3.
        Try
            ' Passes 3, so at becomes 3 and pGrAttName(3) is shown.
            If RadioBankAtt30.Checked Then
                ' attData = 3
                funcBankAttSet(3)
            End If
        Catch ex As Exception
        End Try
    End Sub
    '--------------------------------------------------------------------------------
    '   機能      : RadioBankAttAutoのフォーカス設定
    '   返り値    : なし
    '   機能説明  : なし
    '   備考      : なし
    '   変更来歴  : 
    '--------------------------------------------------------------------------------
    Private Sub RadioBankAttAuto_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioBankAttAuto.Enter
        ' Entering the Auto button follows the same guard as the numbered attenuator buttons.
        Try
            ' The choice made here does not depend on which attenuator button took focus.
            If XCommonDispControl.pDispFFTIn = "" Or XCommonDispControl.pDispFFTIn = XCommonDispControl.pDispFFTBk Then
                ' Att選択処理
                funcSearchBankAttSelect()
            Else
                ' 検索個所
                textFocusSet()
            End If
        Catch ex As Exception
        End Try
    End Sub
    '--------------------------------------------------------------------------------
    '   機能      : attAutoボタンイベントトリガー
    '   返り値    : なし
    '   機能説明  : なし
    '   備考      : なし
    '   変更来歴  : 
    '--------------------------------------------------------------------------------
    Private Sub RadioBankAttAuto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioBankAttAuto.Click
        ' Click handler for the Auto button.
        Try
            ' Passes 4, the highest attenuator code, so pGrAttName is read at index 4.
            If RadioBankAttAuto.Checked Then
                ' attData = 4
                funcBankAttSet(4)
            End If
        Catch ex As Exception
        End Try
    End Sub
    '--------------------------------------------------------------------------------
    '   機能      : att表示設定処理
    '   返り値    : なし
    '   機能説明  : なし
    '   備考      : なし
    '   変更来歴  : 
    '--------------------------------------------------------------------------------
    Private Sub funcBankAttSet(ByVal attData As Short)
        ' This mirrors funcBankMdSet: the display call receives the new code and the old at, so it
        ' must stay before the assignment. Example: bank 0 has at 1 and the button with code 3 is
        ' clicked. bankAttDispSelectSet(3, 1) runs, at becomes 3, cell 12 shows pGrAttName(3), and
        ' the log reads "BK0 ATT3".
        Try
            ' FFT画面での表示
            bankAttDispSelectSet(attData, XCommonControl.pGrBank(XCommonControl.pSelectSetBank).at)

            ' ATTの設定
            XCommonControl.pGrBank(XCommonControl.pSelectSetBank).at = CShort(attData)

            ' メインの周波数表示（ATT）
            DataGridViewBank.Rows(XCommonControl.pSelectSetBank).Cells(12).Value = XCommonControl.pGrAttName(XCommonControl.pGrBank(XCommonControl.pSelectSetBank).at)

            ' メインの画面上表示（ATT）
            'ATTの設定
            Call XCommonControl.opeLogOut("BK" & XCommonControl.pSelectSetBank.ToString & " ATT" & XCommonControl.pGrBank(XCommonControl.pSelectSetBank).at.ToString)


            ' メインのテキスト表示（未入力）
            textFocusSet()

        Catch ex As Exception
        End Try
    End Sub
    '--------------------------------------------------------------------------------
    '   機能      : Att選択処理
    '   返り値    : なし
    '   機能説明  : なし
    '   備考      : なし
    '   変更来歴  : 
    '--------------------------------------------------------------------------------
    Private Sub funcSearchBankAttSelect()
        ' All five attenuator Enter handlers reach this single routine.
        Try
            ' 受信周波数切り替え用パラメータ
            XCommonDispControl.pDispFFTIn = ""
            ' Both strings are emptied, as in the other select routines, so the next Enter passes
            ' the guard.
            XCommonDispControl.pDispFFTBk = ""
            ' -9 closes the range of group codes that starts at -3 for mode.
            XCommonDispControl.pDispFFTMode = -9

            ' 画面クリア
            funcTextNoInput()

        Catch ex As Exception
        End Try
    End Sub
#End Region
End Class
