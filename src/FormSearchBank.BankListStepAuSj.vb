' Shows every search bank as a row of a grid mirroring the shared pGrBank array, plus edit
' controls for the one bank held in pSelectSetBank. Loading fills the grid and combo lists, then
' func35GRBankSet copies the selected bank into the controls. Clicking a row moves the selection
' unless buttonFlag, baseButtonFlag or keyInputFlag block it, in which case the grid snaps back to
' the current bank. Radio and step edits write straight into pGrBank, refresh the matching grid
' cell and log through opeLogOut. Enter handlers compare pDispFFTIn with pDispFFTBk, and while
' typed input is pending they send focus back to the text entry through textFocusSet.
Partial Public Class FormSearchBank
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' TimerOpen acts as a one-shot: its Tick handler turns the timer off before anything else.
    ''' </summary>
    Public WithEvents TimerOpen As System.Windows.Forms.Timer
    Public WithEvents DataGridViewBank As System.Windows.Forms.DataGridView
    Public WithEvents PanelDispSearch As System.Windows.Forms.Panel

    Private Sub FormSearchBank_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        '（フォームが閉じられる前に発生）
    End Sub

    '************************************************************
    'Procedure Name : FormSearchBank_Load
    'Function       : フォームロード処理
    '************************************************************
    Private Sub FormSearchBank_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'MainFormと一緒にする
        Me.Top = MainForm.Top + MainForm.Height
        ' With the Top line above, this puts the form directly under MainForm, with the left edges
        ' lined up.
        Me.Left = MainForm.Left

        pGrBankListSet()

        '########## コンボボックス設定 ##########
        '周波数ステップをコンボボックス設定
        Dim loopIndex As Integer

        ' The inclusive bounds add Max+1 items, so combo index i always shows table entry i.
        ' func35GRBankSet depends on this when it assigns stored values straight to SelectedIndex.
        For loopIndex = 0 To CGrStepMax
            Me.ComboBankHzStep.Items.Add(pStepName(loopIndex))
        Next

        'IFBWをコンボボックス設定
        For loopIndex = 0 To CGrIfbwMax
            ' IFBW is stored 1-based. Item 0 here shows the name for stored value 1, which is why
            ' the code reading ifbw subtracts 1.
            Me.ComboBankIfbw.Items.Add(pGrIfbwName(loopIndex))
        Next

        'HPFをコンボボックス設定
        For loopIndex = 0 To CGrHpfMax
            Me.ComboBankHpf.Items.Add(pGrHpfName(loopIndex))
        Next

        'LPFをコンボボックス設定
        For loopIndex = 0 To CGrLpfMax
            Me.ComboBankLpf.Items.Add(pGrLpfName(loopIndex))
        Next

        'DE-EMP.をコンボボックス設定 
        For loopIndex = 0 To CGrDeEmphasisMax
            Me.ComboBankDeEmphasis.Items.Add(pGrDeEmphasisName(loopIndex))
        Next

        'AGCをコンボボックス設定
        For loopIndex = 0 To CGrAgcMax
            Me.ComboBankAgc.Items.Add(pGrAgcName(loopIndex))
        Next


        'バンク選択
        DataGridViewBank.FirstDisplayedScrollingRowIndex = pSelectSetBank
        ' Row index equals bank number, so column 0 of row pSelectSetBank marks the bank that
        ' func35GRBankSet then loads into the controls.
        DataGridViewBank.CurrentCell = DataGridViewBank.Item(0, pSelectSetBank)
        ''バンク設定
        func35GRBankSet(pSelectSetBank)
    End Sub

    '************************************************************
    'Procedure Name : pGrBankListSet
    'Function       : バンクデータ設定
    '************************************************************
    Private Sub pGrBankListSet()
        Dim bankIndex As Integer
        Try

            ' Only rows whose column 1 is still blank are filled, so rows already written are left
            ' alone. Any exception ends the loop quietly.
            DataGridViewBank.RowCount = 20
            For bankIndex = 0 To CGrBankMax
                ' Under VB comparison rules a Nothing cell value equals "", so a fresh,
                ' never-written row counts as blank.
                If DataGridViewBank.Rows(bankIndex).Cells(1).Value = "" Then
                    ''バンクデータ設定
                    pGrBankList1DataSet(bankIndex)
                End If
            Next
        Catch ex As Exception
        End Try
    End Sub

    '************************************************************
    'Procedure Name : pGrBankList1DataSet
    'Function       : 1Row詳細データ設定
    'Argument       : bank バンク番号
    '************************************************************
    Sub pGrBankList1DataSet(ByVal bank As Integer)
        Dim bankDataList As DataGridViewRow
        Try

            ' Columns are 0 number, 1-2 lower and upper frequency, 3 AU, 4 SJ, 5 step, 6 mode,
            ' 7-12 IFBW, HPF, LPF, de-emphasis, AGC, ATT, and 13 text.
            bankDataList = DataGridViewBank.Rows(bank)

            ' Two-digit bank number, e.g. 7 becomes "07" and 12 stays "12".
            bankDataList.Cells(0).Value = bank.ToString("00")

            bankDataList.Cells(1).Value = rfDataDispChange(pGrBank(bank).sl)

            bankDataList.Cells(2).Value = rfDataDispChange(pGrBank(bank).su)

            bankDataList.Cells(3).Value = pOnOffName(pGrBank(bank).au)

            bankDataList.Cells(4).Value = pOffOnName(pGrBank(bank).sj)

            bankDataList.Cells(5).Value = funcStepDispChange(pGrBank(bank).st)

            bankDataList.Cells(6).Value = pModeName(pGrBank(bank).md)

            '自分で追記したソコ（chr$)
            If pGrBank(bank).ifbw <= 0 Then
                pGrBank(bank).ifbw = 1
            End If
            bankDataList.Cells(7).Value = pGrIfbwName(pGrBank(bank).ifbw - 1)

            bankDataList.Cells(8).Value = pGrHpfName(pGrBank(bank).hpf)

            bankDataList.Cells(9).Value = pGrLpfName(pGrBank(bank).lpf)

            bankDataList.Cells(10).Value = pGrDeEmphasisName(pGrBank(bank).deEmphasis)

            bankDataList.Cells(11).Value = pGrAgcName(pGrBank(bank).agc)

            bankDataList.Cells(12).Value = pGrAttName(pGrBank(bank).at)

            bankDataList.Cells(13).Value = pGrBank(bank).tt

            ' Drops the local row reference once all cells are written.
            bankDataList = Nothing
        Catch ex As Exception
        End Try
    End Sub

    '************************************************************
    'Procedure Name : TimerOpen.Tick
    '************************************************************
    Private Sub TimerOpen_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerOpen.Tick
        Try
            ' Clearing buttonFlag lifts one of the conditions that makes funcSearchBankSelect
            ' refuse a row change.
            TimerOpen.Enabled = False
            buttonFlag = False
            'MainFormと一緒にする
            Me.Top = MainForm.Top + MainForm.Height
            Me.Left = MainForm.Left

            ' 閉じている間に読み込んだバンクを表示し直す
            For bankIndex As Integer = 0 To CGrBankMax
                ' Every row is rewritten whatever its column 1 holds, unlike pGrBankListSet, which
                ' skips filled rows.
                pGrBankList1DataSet(bankIndex)
            Next
            ' Reloads the edit controls for the bank that is still selected.
            func35GRBankSet(pSelectSetBank)

            funcTextBankLFreq()

            textFocusSet()
        Catch ex As Exception
        End Try
    End Sub

    '**********************************************
    '   バンクセット確定化
    '**********************************************
    Private Sub ButtonBankSend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBankSend.Click
        Try
            ' The selected bank's data goes through funcSeDataSet before func35GRComDataSet is
            ' called with CSendKeyAll. Focus then returns to the text entry.
            funcSeDataSet(pSelectSetBank)

            func35GRComDataSet("", CSendKeyAll)

            textFocusSet()
        Catch ex As Exception
        End Try
    End Sub

    '**********************************************
    'バンク選択
    '**********************************************
    Private Sub DataGridViewBank_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridViewBank.CellClick
        ' CellClick and CellContentClick both route here. A click on cell content can run the
        ' selection twice, and the second run reloads the same row.
        Try
            funcSearchBankSelect()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Same path as CellClick, so clicks on content and on the cell background behave alike.
    ''' </summary>
    Private Sub DataGridViewBank_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridViewBank.CellContentClick
        Try
            funcSearchBankSelect()
        Catch ex As Exception
        End Try
    End Sub

    '************************************************************
    'Procedure Name : funcSearchBankSelect
    'Function       : バンク選択処理
    '************************************************************
    Private Sub funcSearchBankSelect()
        Try
            '誤操作予防
            If buttonFlag Or baseButtonFlag Or keyInputFlag < CSendKeyAll Then
                If DataGridViewBank.CurrentCell.RowIndex <> pSelectSetBank Then
                    DataGridViewBank.CurrentCell = DataGridViewBank.Item(0, pSelectSetBank)
                    textFocusSet()
                End If
                Exit Sub
            End If

            '選択バンク
            pSelectSetBank = DataGridViewBank.CurrentCell.RowIndex

            ''バンク設定
            func35GRBankSet(pSelectSetBank)
            ' Keeps MainForm's bank combo on the same bank. This assumes its items follow the same
            ' bank order.
            MainForm.ComboSearchBank.SelectedIndex = pSelectSetBank
            ''FFT表示変数クリア
            pDispFFTIn = ""
            ' With both buffers empty, the Enter handlers' test passes, so the next control
            ' entered is not pulled back to the text entry.
            pDispFFTBk = ""
            funcTextBankLFreq()

            textFocusSet()
        Catch ex As Exception
        End Try
    End Sub

    '************************************************************
    'Procedure Name : DataGridViewBank.Enter
    'Function       : データグリッドバンクフォーカス
    '************************************************************
    Private Sub DataGridViewBank_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridViewBank.Enter
        Try
            '数値入力
            If pDispFFTIn = "" Or pDispFFTIn = pDispFFTBk Then
                funcSearchBankSelect()
            Else
                textFocusSet()
            End If

        Catch ex As Exception
        End Try
    End Sub

    '************************************************************
    'Procedure Name : func35GRBankSet
    'Function       : 35GRのバンクデータ設定処理
    'Argument       : selectBank バンク番号
    '************************************************************
    Sub func35GRBankSet(ByVal selectBank As Integer)
        ' Set first so that any handler fired by the control assignments below, such as the step
        ' combo's, writes into this bank.
        pSelectSetBank = selectBank
        TextBankLFreq.Text = rfDataDispChange(pGrBank(selectBank).sl)
        TextBankHFreq.Text = rfDataDispChange(pGrBank(selectBank).su)

        ' Where funcBankAuSet passes the bank's current AU as the second argument, loading passes
        ' -1 in that place. The same holds for SJ and mode.
        bankAuDispSelectSet(pGrBank(selectBank).au, -1)

        bankSjDispSelectSet(pGrBank(selectBank).sj, -1)

        ' st holds the step value taken from pGrStep, not a combo index, so the combo is matched
        ' by its display text.
        ComboBankHzStep.Text = funcStepDispChange(pGrBank(selectBank).st)

        bankModeDispSelectSet(pGrBank(selectBank).md, -1)


        ' IFBW is 1-based, hence the -1. HPF, LPF, de-emphasis and AGC are stored as direct
        ' indexes matching the list order built in Load.
        ComboBankIfbw.SelectedIndex = pGrBank(selectBank).ifbw - 1
        ComboBankHpf.SelectedIndex = pGrBank(selectBank).hpf
        ComboBankLpf.SelectedIndex = pGrBank(selectBank).lpf
        ComboBankDeEmphasis.SelectedIndex = pGrBank(selectBank).deEmphasis
        ComboBankAgc.SelectedIndex = pGrBank(selectBank).agc


        bankAttDispSet(pGrBank(selectBank).at)

        TextBankText.Text = pGrBank(selectBank).tt

        ' The TextChanged handlers above leave another box's text in pDispFFTIn, so editing
        ' starts again from this bank's START with nothing pending.
        funcTextBankLFreq()
    End Sub

    '************************************************************
    'Procedure Name : STEP
    'Sub Name       : ComboBankHzStep_Enter
    'Function       : STEP
    '************************************************************
    Private Sub ComboBankHzStep_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBankHzStep.Enter
        Try
            '数値入力
            If pDispFFTIn = "" Or pDispFFTIn = pDispFFTBk Then
                ' Same pending-input gate as the grid's Enter handler.
                funcSearchBankStepSelect()
            Else
                textFocusSet()
            End If
        Catch ex As Exception
        End Try
    End Sub

    '************************************************************
    'Procedure Name : funcSearchBankStepSelect
    'Function       : バンクステップ処理
    '************************************************************
    Private Sub funcSearchBankStepSelect()
        Try


            pDispFFTIn = ""
            pDispFFTBk = ""
            ' Clears both input buffers so the gate passes afterwards. The mode is set to -3 here
            ' and -2 on the SJ path before funcTextNoInput runs.
            pDispFFTMode = -3       '-1ではダメだった


            funcTextNoInput()

        Catch ex As Exception
        End Try
    End Sub

    Private Sub ComboBankHzStep_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBankHzStep.SelectedIndexChanged
        Try
            Dim selectIndex As Integer
            Dim hzStep As Long

            ' Items came from pStepName 0..CGrStepMax, so the selected index i picks pGrStep(i) as
            ' the step value.
            selectIndex = ComboBankHzStep.SelectedIndex

            hzStep = pGrStep(selectIndex)
            pGrBank(pSelectSetBank).st = hzStep
            DataGridViewBank.Rows(pSelectSetBank).Cells(5).Value = funcStepDispChange(hzStep)

            ' For bank 3 with a step of 12500 the log line reads "BK3 STEP12500".
            opeLogOut("BK" & pSelectSetBank.ToString & " STEP" & hzStep.ToString)

            textFocusSet()
        Catch ex As Exception
        End Try
    End Sub


    Private Sub RadioBankAu0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioBankAu0.Click
        Try
            ' The Checked test means only a click that leaves this button selected writes AU 0.
            If RadioBankAu0.Checked Then
                funcBankAuSet(0)
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub RadioBankAu1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioBankAu1.Click
        Try
            If RadioBankAu1.Checked Then
                funcBankAuSet(1)
            End If
        Catch ex As Exception
        End Try
    End Sub

    '************************************************************
    'Procedure Name : funcBankAuSet
    'Function       : auデータをセットする処理
    'Argument       : auData OFF:0 ON:1
    '************************************************************
    Private Sub funcBankAuSet(ByVal auData As Short)
        Try


            ' The display helper receives the new and the old value. The old value must be read
            ' before the next line overwrites it in pGrBank.
            bankAuDispSelectSet(auData, pGrBank(pSelectSetBank).au)

            pGrBank(pSelectSetBank).au = auData
            DataGridViewBank.Rows(pSelectSetBank).Cells(3).Value = pOnOffName(pGrBank(pSelectSetBank).au)

            ' For bank 2 switched on, the log reads "BK2 AU1".
            opeLogOut("BK" & pSelectSetBank.ToString & " AU" & pGrBank(pSelectSetBank).au.ToString)

            textFocusSet()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub RadioBankSj0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioBankSj0.Click
        Try
            If RadioBankSj0.Checked Then
                funcBankSjSet(0)
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Entering either SJ button goes through the same pending-input gate before
    ''' funcSearchBankSjSelect runs.
    ''' </summary>
    Private Sub RadioBankSj0_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioBankSj0.Enter
        Try
            '数値入力
            If pDispFFTIn = "" Or pDispFFTIn = pDispFFTBk Then
                funcSearchBankSjSelect()
            Else
                textFocusSet()
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub RadioBankSj1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioBankSj1.Click
        Try
            If RadioBankSj1.Checked Then
                funcBankSjSet(1)
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub RadioBankSj1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioBankSj1.Enter
        Try
            '数値入力
            If pDispFFTIn = "" Or pDispFFTIn = pDispFFTBk Then
                funcSearchBankSjSelect()
            Else
                textFocusSet()
            End If
        Catch ex As Exception
        End Try
    End Sub

    '************************************************************
    'Procedure Name : funcBankSjSet
    'Function       : スケルチデータセット処理
    'Argument       : sjData OFF:0 ON:1
    '************************************************************
    Private Sub funcBankSjSet(ByVal sjData As Short)
        Try
            ' Same order as AU: refresh the display with new and old value, then store, update
            ' cell 4 and log.
            bankSjDispSelectSet(sjData, pGrBank(pSelectSetBank).sj)

            pGrBank(pSelectSetBank).sj = sjData
            ' SJ uses pOffOnName, while AU uses pOnOffName for its cell.
            DataGridViewBank.Rows(pSelectSetBank).Cells(4).Value = pOffOnName(pGrBank(pSelectSetBank).sj)

            opeLogOut("BK" & pSelectSetBank.ToString & " SJ" & pGrBank(pSelectSetBank).sj.ToString)

            textFocusSet()
        Catch ex As Exception
        End Try
    End Sub

    '************************************************************
    'Procedure Name : funcSearchBankSjSelect
    'Function       : バンクSJ処理
    '************************************************************
    Private Sub funcSearchBankSjSelect()
        Try

            pDispFFTIn = ""
            pDispFFTBk = ""
            ' Clears pending input and sets mode -2, where the step path uses -3, before
            ' funcTextNoInput.
            pDispFFTMode = -2       '-1ではダメだった

            funcTextNoInput()

        Catch ex As Exception
        End Try
    End Sub


    Private Sub RadioBankMode0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioBankMode0.Click
        Try
            ' Stores mode 0 for the selected bank through funcBankMdSet, only when the click
            ' leaves this button checked.
            If RadioBankMode0.Checked Then
                funcBankMdSet(0)
            End If
        Catch ex As Exception
        End Try
    End Sub

    '************************************************************
    'Procedure Name : MODE
    'Sub Name       : RadioBankMode0_Enter
    '              : RadioBankMode1_Enter
    'Function       : MODE
    '************************************************************
    Private Sub RadioBankMode0_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioBankMode0.Enter
        ' Mode buttons share the Enter gate. funcSearchBankModeSelect runs only when no typed
        ' input is pending.
        Try
            '数値入力
            If pDispFFTIn = "" Or pDispFFTIn = pDispFFTBk Then
                funcSearchBankModeSelect()
            Else
                textFocusSet()
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub RadioBankMode1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioBankMode1.Click
        Try
            ' Mode 1 counterpart of RadioBankMode0_Click.
            If RadioBankMode1.Checked Then
                funcBankMdSet(1)
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub RadioBankMode1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioBankMode1.Enter
        Try
            '数値入力
            If pDispFFTIn = "" Or pDispFFTIn = pDispFFTBk Then
                funcSearchBankModeSelect()
            Else
                textFocusSet()
            End If
        Catch ex As Exception
        End Try
    End Sub

End Class
