Imports System.Windows.Forms
Imports Xunit
Imports X35GR

' Search banks (main list, bank window, WRITE, READ, search), the command box and the comm log.
Public Class BankTests

    Private Function OpenBankWindow(ByVal main As MainForm) As FormSearchBank
        If Not pFormSearchBankFlag Then main.ButtonBANK.PerformClick()
        WaitFor(Function() Not pFormSearchBank.TimerOpen.Enabled)
        Pump(50)
        Return pFormSearchBank
    End Function

    Private Sub SelectBank(ByVal bankWindow As FormSearchBank, ByVal bank As Integer)
        bankWindow.DataGridViewBank.CurrentCell = bankWindow.DataGridViewBank(0, bank)
        Fire(bankWindow.DataGridViewBank, "OnCellClick", New DataGridViewCellEventArgs(0, bank))
    End Sub

    ''' <summary>
    ''' Replaces the box's whole text, then fires Enter. The bank tests treat Enter as the step that
    ''' commits the typed value to the chosen bank.
    ''' </summary>
    Private Sub EnterText(ByVal box As TextBox, ByVal text As String)
        box.Text = text
        Fire(box, "OnKeyDown", New KeyEventArgs(Keys.Enter))
    End Sub

    ''' <summary>
    ''' Clicks READ, waits until the SR19 exchange has been sent and answered, and then waits for
    ''' idle, so later asserts see the finished read.
    ''' </summary>
    Private Sub ReadAll(ByVal main As MainForm)
        main.ButtonBANKRead.PerformClick()
        WaitSentAndAnswered("SR19")
        WaitIdle()
    End Sub

    ''' <summary>
    ''' Choosing a bank in the main list must also move the open bank window to that bank. Bank 2 is
    ''' edited, the window is left on bank 3, and then the main list picks bank 2 again.
    ''' </summary>
    <Fact>
    Public Sub BankChoiceInTheMainListMovesTheOpenBankWindow()
        RunUi(Sub()
                  Dim main As MainForm = StartMain()
                  PowerOn(main)
                  Dim w As FormSearchBank = OpenBankWindow(main)
                  SelectBank(w, 2)
                  EnterText(w.TextBankLFreq, "30.5")
                  SelectBank(w, 3)
                  ' Setting index 2 is expected to set LabelBank to "02", set pGrBankNo and
                  ' pSelectSetBank to 2, and reload the window's start box with bank 2's value,
                  ' shown to six decimals: 30.5 becomes 30.500000.
                  main.ComboSearchBank.SelectedIndex = 2
                  Assert.Equal("02", main.LabelBank.Text)
                  Assert.Equal(2, pGrBankNo)
                  Assert.Equal(2, pSelectSetBank)
                  Assert.Equal("30.500000", w.TextBankLFreq.Text)
                  ' Pressing Enter again on the reloaded text must keep the same value, 30.5 ×
                  ' 1,000,000 = 30500000, so the six-decimal display reads back without change.
                  Fire(w.TextBankLFreq, "OnKeyDown", New KeyEventArgs(Keys.Enter))
                  Assert.Equal(30500000UL, pGrBank(2).sl)
              End Sub)
    End Sub

    ''' <summary>
    ''' Every edit field and radio of bank 4 is set once. The test then checks the stored TGRBANK,
    ''' the grid row and the main list entry.
    ''' </summary>
    <Fact>
    Public Sub BankWindowEditsEveryFieldOfTheChosenBank()
        RunUi(Sub()
                  Dim main As MainForm = StartMain()
                  PowerOn(main)
                  Dim w As FormSearchBank = OpenBankWindow(main)
                  SelectBank(w, 4)
                  Assert.Equal(4, main.ComboSearchBank.SelectedIndex)
                  EnterText(w.TextBankLFreq, "144.98")
                  EnterText(w.TextBankHFreq, "145.02")
                  ' Step index 6 is expected to store 5000 and to show as "5.000" in the grid. The
                  ' search test relies on the same index when UP moves 144.980000 to 144.985000.
                  w.ComboBankHzStep.SelectedIndex = 6
                  Fire(w.RadioBankMode5, "OnClick", EventArgs.Empty)
                  Fire(w.RadioBankAtt10, "OnClick", EventArgs.Empty)
                  w.ComboBankIfbw.SelectedIndex = 2
                  w.ComboBankHpf.SelectedIndex = 1
                  w.ComboBankLpf.SelectedIndex = 3
                  w.ComboBankDeEmphasis.SelectedIndex = 4
                  w.ComboBankAgc.SelectedIndex = 0
                  Fire(w.RadioBankSj1, "OnClick", EventArgs.Empty)
                  EnterText(w.TextBankText, "FOUR")
                  Dim bank As TGRBANK = pGrBank(4)
                  Assert.Equal({144980000UL, 145020000UL, 5000UL}, {bank.sl, bank.su, bank.st})
                  ' These values must follow the controls: 5 from RadioBankMode5, 1 from
                  ' RadioBankAtt10, the combo indexes copied as they are (2, 1, 3, 4, 0), and 1
                  ' from RadioBankSj1.
                  Assert.Equal({5S, 1S, 3S, 1S, 3S, 4S, 0S, 1S}, {bank.md, bank.at, bank.ifbw, bank.hpf, bank.lpf, bank.deEmphasis, bank.agc, bank.sj})
                  Assert.Equal("FOUR", bank.tt)
                  ' Every cell is read as text. Cell 3 is skipped in the comparison below, so both
                  ' arrays hold 13 entries.
                  Dim cells As String() = w.DataGridViewBank.Rows(4).Cells.Cast(Of DataGridViewCell)().Select(Function(c) CStr(c.Value)).ToArray()
                  ' The grid shows names, not indexes: frequencies to six decimals, the step to
                  ' three, "USB", "5.5", "0.2", "15", "750us", "FAST", "10", and cell 4 reads
                  ' "ON".
                  Assert.Equal({"04", "144.980000", "145.020000", "ON", "5.000", "USB", "5.5", "0.2", "15", "750us", "FAST", "10", "FOUR"},
                               {cells(0), cells(1), cells(2), cells(4), cells(5), cells(6), cells(7), cells(8), cells(9), cells(10), cells(11), cells(12), cells(13)})
                  ' The bank's text also replaces bank 4's entry in the main list.
                  Assert.Equal("FOUR", main.ComboSearchBank.Items(4))
              End Sub)
    End Sub

    ''' <summary>
    ''' The SAdj radio is stored for each bank. Banks 10 and 11 get opposite settings, and
    ''' reselecting each one must bring back its own radio, not the one left from the other bank.
    ''' </summary>
    <Fact>
    Public Sub ChoosingABankShowsItsSAdjInTheWindow()
        RunUi(Sub()
                  Dim main As MainForm = StartMain()
                  PowerOn(main)
                  Dim w As FormSearchBank = OpenBankWindow(main)
                  SelectBank(w, 10)
                  Fire(w.RadioBankSj1, "OnClick", EventArgs.Empty)
                  SelectBank(w, 11)
                  Fire(w.RadioBankSj0, "OnClick", EventArgs.Empty)
                  SelectBank(w, 10)
                  Assert.True(w.RadioBankSj1.Checked)
                  SelectBank(w, 11)
                  Assert.True(w.RadioBankSj0.Checked)
              End Sub)
    End Sub

    <Fact>
    Public Sub FocusOnSAdjOffEndsTextEntry()
        RunUi(Sub()
                  Dim main As MainForm = StartMain()
                  PowerOn(main)
                  Dim w As FormSearchBank = OpenBankWindow(main)
                  SelectBank(w, 1)
                  ' Right after bank 1 is selected, pDispFFTMode is 0. Focus entering RadioBankSj0
                  ' must change it to -2.
                  Assert.Equal(0S, pDispFFTMode)
                  Fire(w.RadioBankSj0, "OnEnter", EventArgs.Empty)
                  Assert.Equal(-2S, pDispFFTMode)
              End Sub)
    End Sub

    ''' <summary>
    ''' A single key press in a bank frequency box disables the main bank list, READ, WRITE and the
    ''' grid. Enter turns all four back on.
    ''' </summary>
    <Fact>
    Public Sub TypingInTheBankWindowLocksBankChoiceReadAndWrite()
        RunUi(Sub()
                  Dim main As MainForm = StartMain()
                  PowerOn(main)
                  Dim w As FormSearchBank = OpenBankWindow(main)
                  SelectBank(w, 1)
                  Fire(w.TextBankLFreq, "OnKeyPress", New KeyPressEventArgs("1"c))
                  ' The non-short-circuit Or joins all four flags, so the assert fails if even one
                  ' of them stayed enabled.
                  Assert.False(main.ComboSearchBank.Enabled Or main.ButtonBANKRead.Enabled Or main.ButtonBANKWrite.Enabled Or w.DataGridViewBank.Enabled)
                  Fire(w.TextBankLFreq, "OnKeyDown", New KeyEventArgs(Keys.Enter))
                  Assert.True(main.ComboSearchBank.Enabled And main.ButtonBANKRead.Enabled And main.ButtonBANKWrite.Enabled And w.DataGridViewBank.Enabled)
              End Sub)
    End Sub

    <Fact>
    Public Sub WriteAllIsCheckedAndReadAllBringsTheBanksBackIntoBothWindows()
        RunUi(Sub()
                  Dim main As MainForm = StartMain()
                  PowerOn(main)
                  Dim messages As New List(Of String)
                  ' AnswerErrorForms collects each message shown while the Using block is open.
                  ' The asserts read the last one or the last two in order.
                  Using answering As Timer = AnswerErrorForms(messages)
                  Dim w As FormSearchBank = OpenBankWindow(main)
                  SelectBank(w, 7)
                  EnterText(w.TextBankLFreq, "50")
                  EnterText(w.TextBankHFreq, "40")
                  ' Bank 7 now starts at 50 and ends at 40. WRITE is expected to show the
                  ' write-all message and then one that names bank 07, and no SE07 line carrying
                  ' SL50.000000 may be sent.
                  main.ButtonBANKWrite.PerformClick()
                  Assert.Contains("ＢＡＮＫを全て書き込みます", messages(messages.Count - 2))
                  Assert.Contains("ＢＡＮＫ07", messages.Last())
                  Assert.DoesNotContain(ComLog(), Function(l) l.StartsWith("S:SE07 SL50.000000"))

                  ' Raising bank 7's end to 60 makes its range valid. Bank 6 then gets 100 to 101
                  ' MHz, which the next WRITE must send.
                  EnterText(w.TextBankHFreq, "60")
                  SelectBank(w, 6)
                  EnterText(w.TextBankLFreq, "100")
                  EnterText(w.TextBankHFreq, "101")
                  main.ButtonBANKWrite.PerformClick()
                  ' The write is waited on until an SE19 line appears in the log. The SE06 line
                  ' must carry both frequencies to six decimals.
                  WaitFor(Function() ComLog().Any(Function(l) l.StartsWith("S:SE19")))
                  WaitIdle()
                  Assert.Contains(ComLog(), Function(l) l.StartsWith("S:SE06 SL100.000000 SU101.000000"))

                  ' 100.5 is committed only locally. The BANK click then hides the window without
                  ' writing it.
                  EnterText(w.TextBankLFreq, "100.5")
                  main.ButtonBANK.PerformClick()
                  Assert.False(w.Visible)
                  ReadAll(main)
                  Assert.Contains("ＢＡＮＫを全て読み込みます", messages.Last())
                  ' READ replaces the local 100.5 with the 100 MHz written earlier, so sl is back
                  ' to 100000000 and the main list shows bank 6's text.
                  Assert.Equal(100000000UL, pGrBank(6).sl)
                  Assert.Equal(pGrBank(6).tt, main.ComboSearchBank.Items(6))
                  ' The reopened window must show the read-back value both in grid row 6 and, once
                  ' bank 6 is chosen, in the start box.
                  w = OpenBankWindow(main)
                  Assert.Equal("100.000000", w.DataGridViewBank.Rows(6).Cells(1).Value)
                  SelectBank(w, 6)
                  Assert.Equal("100.000000", w.TextBankLFreq.Text)
                  ' An SR06 reply is fed in directly. Since bank 6 is the one shown, its start box
                  ' must follow the reply and show 100.500000.
                  srDataSet("SR06 SL100.500000")
                  Assert.Equal("100.500000", w.TextBankLFreq.Text)
                  End Using
              End Sub)
    End Sub

    ''' <summary>
    ''' After a READ, Enter on the start box must commit bank 12's own start, not a value left over
    ''' from an earlier edit.
    ''' </summary>
    <Fact>
    Public Sub ReadAllLeavesTheShownBankToBeEditedFromItsOwnStart()
        RunUi(Sub()
                  Dim main As MainForm = StartMain()
                  PowerOn(main)
                  Using answering As Timer = AnswerErrorForms(New List(Of String))
                      Dim w As FormSearchBank = OpenBankWindow(main)
                      SelectBank(w, 12)
                      ReadAll(main)
                      Dim start As ULong = pGrBank(12).sl
                      ' su / 1000000 turns the end into MHz, and subtracting 0.5 lowers it. For
                      ' example, su 146000000 gives "145.5". This change is made so the second
                      ' READ has something to overwrite.
                      EnterText(w.TextBankHFreq, CStr(pGrBank(12).su / 1000000 - 0.5))
                      Fire(w.TextBankText, "OnKeyDown", New KeyEventArgs(Keys.Enter))
                      ReadAll(main)
                      Fire(w.TextBankLFreq, "OnKeyDown", New KeyEventArgs(Keys.Enter))
                      Assert.Equal(start, pGrBank(12).sl)
                  End Using
              End Sub)
    End Sub

    ''' <summary>
    ''' Search is set up on bank 8 from 144.98 to 145.02 MHz with a 5 kHz step and automatic
    ''' attenuation. UP and DOWN are tried, and STOP is expected to return to the VFO.
    ''' </summary>
    <Fact>
    Public Sub SearchStopsOnSignalsGoesUpAndDownAndStopsBackToTheVfo()
        RunUi(Sub()
                  Dim main As MainForm = StartMain()
                  PowerOn(main)
                  ' Squelch is put in level mode (pGrSqueMode 1) with level index 0 before the
                  ' search starts.
                  If pGrSqueMode <> 1 Then main.ButtonSqueModeLevel.PerformClick()
                  WaitIdle()
                  main.ComboSqueLevel.SelectedIndex = 0
                  WaitIdle()
                  Dim w As FormSearchBank = OpenBankWindow(main)
                  SelectBank(w, 8)
                  EnterText(w.TextBankLFreq, "144.98")
                  EnterText(w.TextBankHFreq, "145.02")
                  w.ComboBankHzStep.SelectedIndex = 6
                  Fire(w.RadioBankAttAuto, "OnClick", EventArgs.Empty)
                  ' START must set pComSearch, send SS08 with a two-digit bank number, show the
                  ' band start 144.980000 on the VFO label, and fill the level meter.
                  main.ButtonBankStart.PerformClick()
                  WaitFor(Function() main.LabelVfoFreq.Text = "144.980000" And main.ButtonBankUP.Enabled)
                  Assert.True(pComSearch)
                  Assert.Contains("S:SS08", ComLog())
                  Assert.NotEqual("", main.LabelLmLevel.Text)
                  main.ButtonBankUP.PerformClick()
                  ' UP and DOWN each move one 5000 step: 144.980000 goes to 144.985000 and back.
                  ' Each move waits for its button to be enabled again.
                  WaitFor(Function() main.LabelVfoFreq.Text = "144.985000" And main.ButtonBankUP.Enabled)
                  main.ButtonBankDOWN.PerformClick()
                  WaitFor(Function() main.LabelVfoFreq.Text = "144.980000" And main.ButtonBankDOWN.Enabled)
                  ' Because RadioBankAttAuto was chosen for the bank, an "S:KD AT" line is
                  ' expected in the log.
                  Assert.Contains("S:KD AT", ComLog())
                  ' STOP must clear pComSearch and swap the bank panel for the VFO panel. The log
                  ' must hold a VFO reply: in Like, "?" matches the one character after "R:V".
                  main.ButtonStop.PerformClick()
                  WaitIdle()
                  Assert.False(pComSearch)
                  Assert.True(main.PanelVfoMode.Visible And main.ButtonBankStart.Visible)
                  Assert.False(main.PanelBankMode.Visible)
                  Assert.Contains(ComLog(), Function(l) l Like "R:V? RF*")
              End Sub)
    End Sub

    ''' <summary>
    ''' START must refuse a bank whose end is less than one step above its start. Here the span is
    ''' 50 to 50.001 MHz with step index 11.
    ''' </summary>
    <Fact>
    Public Sub SearchStartRefusesABankNarrowerThanOneStep()
        RunUi(Sub()
                  Dim main As MainForm = StartMain()
                  PowerOn(main)
                  Dim w As FormSearchBank = OpenBankWindow(main)
                  SelectBank(w, 9)
                  EnterText(w.TextBankLFreq, "50")
                  EnterText(w.TextBankHFreq, "50.001")
                  w.ComboBankHzStep.SelectedIndex = 11
                  Dim messages As New List(Of String)
                  Using answering As Timer = AnswerErrorForms(messages)
                      main.ButtonBankStart.PerformClick()
                  End Using
                  ' messages.Single() below is checked after this edit, so changing the end to 60
                  ' must not raise a second message.
                  EnterText(w.TextBankHFreq, "60")
                  Assert.Contains("ＥＮＤ［ＭＨｚ］がＳＴＡＲＴ［ＭＨｚ］＋ＳＴＥＰ［ｋＨｚ］", messages.Single())
                  Assert.False(pComSearch)
                  ' After the refusal, no search may be running and no SS09 may be sent.
                  Assert.DoesNotContain("S:SS09", ComLog())
              End Sub)
    End Sub

    <Fact>
    Public Sub CommandBoxSendsAndReadsTheReceiverBackButRefusesPower()
        RunUi(Sub()
                  Dim main As MainForm = StartMain()
                  PowerOn(main)
                  ' (pGrCw + 3) Mod 8 always gives a different pitch in 0 to 7; for example, 6
                  ' becomes 1. 1 - pGrPpOnOff switches between 0 and 1.
                  Dim cw As Integer = (pGrCw + 3) Mod 8
                  Dim pp As Integer = 1 - pGrPpOnOff
                  main.TextCommand.Text = "CW" & cw & " PP" & pp
                  ' Enter sends the typed text exactly as it is. The receiver's reply must then
                  ' update LabelCw and pGrPpOnOff.
                  Fire(main.TextCommand, "OnKeyDown", New KeyEventArgs(Keys.Enter))
                  WaitSentAndAnswered("CW")
                  WaitIdle()
                  Assert.Contains("S:CW" & cw & " PP" & pp, ComLog())
                  Assert.Equal(pGrCwName(cw), main.LabelCw.Text)
                  Assert.Equal(CShort(pp), pGrPpOnOff)

                  Dim messages As New List(Of String)
                  Using answering As Timer = AnswerErrorForms(messages)
                      ' A line that contains PW0 is refused as a whole. One message is expected,
                      ' the port stays open, the last sent line has no PW0, funcCommandSend("PW0")
                      ' returns False, and the VFO mode form stays closed.
                      main.TextCommand.Text = "CW" & cw & " PW0"
                      Fire(main.TextCommand, "OnKeyDown", New KeyEventArgs(Keys.Enter))
                  End Using
                  Assert.Contains("送信不可能なコマンドです", messages.Single())
                  Assert.True(pComOpen)
                  Assert.DoesNotContain("PW0", ComLog().Last(Function(l) l.StartsWith("S:")))
                  Assert.False(main.funcCommandSend("PW0"))
                  Assert.False(pFormVFOMode.openFlag)
              End Sub)
    End Sub

    <Fact>
    Public Sub CommLogWindowListsTheTraffic()
        RunUi(Sub()
                  Dim main As MainForm = StartMain()
                  PowerOn(main)
                  ' A double-click on LabelDebugDisp toggles the log window. If it is already
                  ' open, it is closed first so that the next double-click opens it.
                  If pLogComFormFlag Then Fire(main.LabelDebugDisp, "OnDoubleClick", EventArgs.Empty)
                  Fire(main.LabelDebugDisp, "OnDoubleClick", EventArgs.Empty)
                  Assert.True(pLogComForm.Visible)
                  ' The power-on traffic must already be listed: the PW1 sent and a VL reply
                  ' received.
                  Assert.Contains("S:PW1", ComLog())
                  Assert.Contains(ComLog(), Function(l) l.StartsWith("R:VL"))
                  Fire(main.LabelDebugDisp, "OnDoubleClick", EventArgs.Empty)
                  Assert.False(pLogComForm.Visible)
              End Sub)
    End Sub

End Class
