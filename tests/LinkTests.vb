Imports System.Windows.Forms
Imports Xunit
Imports X35GR

''' <summary>
''' Covers serial link behaviour: choosing the port, powering on and off, entering frequencies by
''' keypad, typing and dial, the signal meter, and the two error paths.
''' </summary>
Public Class LinkTests

    ''' <summary>
    ''' With pComPort -1, clicking power opens EditForm. Its port list comes from WmiStandIn's
    ''' GetObject, which adds one entity per SerialPort.GetPortNames port, each name ending in
    ''' "(port)".
    ''' </summary>
    <Fact>
    Public Sub FirstPowerOnChoosesCom1FromThePortListAndShowsTheReceiver()
        RunUi(Sub()
                  Dim main As MainForm = StartMain()
                  PowerOff(main)
                  pComPort = -1
                  Dim listed As New List(Of String)
                  Dim chosen As String = Nothing
                  ' Each dialog's answer is registered before the click that shows it. The
                  ' PortList answer sits inside the EditForm answer, just before ButtonPortList is
                  ' clicked.
                  AnswerDialog(Of EditForm)(Sub(f)
                                                AnswerDialog(Of PortList)(Sub(p)
                                                                              listed.AddRange(p.ListBox1.Items.Cast(Of String)())
                                                                              ' Picking the first list entry and importing it must
                                                                              ' put COM1 into LabelComNo. This relies on COM1
                                                                              ' being listed first, which the asserts check.
                                                                              p.ListBox1.SelectedIndex = 0
                                                                              p.ButtonImport.PerformClick()
                                                                          End Sub)
                                                f.ButtonPortList.PerformClick()
                                                chosen = f.LabelComNo.Text
                                                f.ButtonOK.PerformClick()
                                            End Sub)
                  Fire(main.LabelPower, "OnClick", EventArgs.Empty)
                  PowerOn(main)
                  Assert.Contains(listed, Function(l) l.EndsWith("(COM1)"))
                  Assert.Equal("COM1", chosen)
                  Assert.Equal(0S, pComPort)
                  Dim vfoReply As String = ComLog().Last(Function(l) l Like "R:V? RF*")
                  ' In a reply line, characters 8 to 18 hold the frequency, reformatted here to
                  ' six decimals, and characters 22 and 23 hold the mode index. That mode's label
                  ' must be lit with pDispForeColorOn.
                  Assert.Equal(CDbl(Mid(vfoReply, 8, 11)).ToString("0.000000"), main.LabelVfoFreq.Text)
                  Assert.Equal(pGrModeToLabelColor(main, CInt(Mid(vfoReply, 22, 2))), pDispForeColorOn)
                  Assert.NotEqual("", main.LabelIfbw.Text)
                  Assert.False(main.PanelMenu.Visible)
              End Sub)
    End Sub

    ''' <summary>
    ''' Indexes the eight mode labels in order, so a mode outside 0 to 7 throws
    ''' IndexOutOfRangeException.
    ''' </summary>
    Private Function pGrModeToLabelColor(ByVal main As MainForm, ByVal mode As Integer) As Drawing.Color
        Return {main.LabelMode0, main.LabelMode1, main.LabelMode2, main.LabelMode3, main.LabelMode4, main.LabelMode5, main.LabelMode6, main.LabelMode7}(mode).ForeColor
    End Function

    ''' <summary>
    ''' pComPort 5 asks for COM6, which the test expects cannot be opened. The error is answered
    ''' with ButtonOK1, the port dialog must open again, and choosing index 0 there opens COM1.
    ''' </summary>
    <Fact>
    Public Sub MissingPortIsReportedAndYesReopensTheDialog()
        RunUi(Sub()
                  Dim main As MainForm = StartMain()
                  PowerOff(main)
                  pComPort = 5
                  Dim message As String = Nothing
                  Dim reopened As Boolean = False
                  AnswerDialog(Of ErrorForm)(Sub(f)
                                                 message = f.LabelErrorMsg.Text
                                                 f.ButtonOK1.PerformClick()
                                             End Sub)
                  AnswerDialog(Of EditForm)(Sub(f)
                                                reopened = True
                                                pComEditNo = 0
                                                f.ButtonOK.PerformClick()
                                            End Sub)
                  Fire(main.LabelPower, "OnClick", EventArgs.Empty)
                  PowerOn(main)
                  Assert.Contains("ＣＯＭポートがオープンできません", message)
                  Assert.True(reopened)
                  Assert.Equal("COM1", main.SerialPort1.PortName)
              End Sub)
    End Sub

    ''' <summary>
    ''' Power off must send PW0 as the last command and write the VFO chosen by one LabelVFO click
    ''' to the settings file. That VFO is (pGrVfoNo + 1) Mod 6, so 5 becomes 0.
    ''' </summary>
    <Fact>
    Public Sub PowerOffSendsPw0AndSavesTheSettings()
        RunUi(Sub()
                  Dim main As MainForm = StartMain()
                  PowerOn(main)
                  Dim vfo As Integer = (pGrVfoNo + 1) Mod 6
                  Fire(main.LabelVFO, "OnClick", EventArgs.Empty)
                  PowerOff(main)
                  Assert.Equal("S:PW0", ComLog().Last(Function(l) l.StartsWith("S:")))
                  Assert.Contains("VFONO=" & vfo, IO.File.ReadAllText(IniFileControl.dirCurStr & IniFileControl.CXComIFile))
                  Assert.True(main.PanelMenu.Visible)
                  Assert.Equal("", main.LabelVfoFreq.Text)
              End Sub)
    End Sub

    <Fact>
    Public Sub FrequencyByKeypadReachesTheReceiver()
        RunUi(Sub()
                  Dim main As MainForm = StartMain()
                  PowerOn(main)
                  ' The keys 1, 4, 5, point and 2 build "145.2". MHz then sends RF145.200000, and
                  ' the VFO's rf becomes 145200000.
                  For Each key As Button In {main.ButtonKeyNo1, main.ButtonKeyNo4, main.ButtonKeyNo5, main.ButtonKeyNoPoint, main.ButtonKeyNo2}
                      key.PerformClick()
                  Next
                  Assert.Equal("145.2", main.TextVfoFreq.Text)
                  main.ButtonKeyMHz.PerformClick()
                  WaitSentAndAnswered("RF145.200000")
                  Assert.Equal("145.200000", main.LabelVfoFreq.Text)
                  Assert.Equal(145200000UL, pGrVfo(pGrVfoNo).rf)
              End Sub)
    End Sub

    <Fact>
    Public Sub FrequencyByTypingAndArrowKeysReachesTheReceiver()
        RunUi(Sub()
                  Dim main As MainForm = StartMain()
                  PowerOn(main)
                  For Each c As Char In "7.05"
                      Fire(main.TextVfoFreq, "OnKeyPress", New KeyPressEventArgs(c))
                  Next
                  Fire(main.TextVfoFreq, "OnKeyDown", New KeyEventArgs(Keys.Enter))
                  WaitSentAndAnswered("RF7.050000")
                  Dim stepHz As ULong = pGrStep(pGrStepNo)
                  ' Each arrow key is fired only after keyInputFlag is back at 1003. Up adds one
                  ' step: with a 5000 step, 7.050000 becomes 7.055000.
                  WaitFor(Function() keyInputFlag = 1003)
                  Fire(main.TextVfoFreq, "OnKeyDown", New KeyEventArgs(Keys.Up))
                  Dim up As String = ((7050000UL + stepHz) / 1000000.0).ToString("0.000000")
                  WaitSentAndAnswered("RF" & up)
                  Assert.Equal(up, main.LabelVfoFreq.Text)
                  WaitFor(Function() keyInputFlag = 1003)
                  Fire(main.TextVfoFreq, "OnKeyDown", New KeyEventArgs(Keys.Down))
                  WaitFor(Function() main.LabelVfoFreq.Text = "7.050000")
                  ' Clicks the step label until the step is above 20000. Each click is expected to
                  ' send the next of the 18 steps as kHz with three decimals.
                  While pGrStep(pGrStepNo) <= 20000
                      ClickAndWait(main.LabelVfoStepFreq, "ST" & (pGrStep((pGrStepNo + 1) Mod 18) / 1000.0).ToString("0.000"))
                  End While
                  For Each c As Char In "0.02"
                      Fire(main.TextVfoFreq, "OnKeyPress", New KeyPressEventArgs(c))
                  Next
                  Fire(main.TextVfoFreq, "OnKeyDown", New KeyEventArgs(Keys.Enter))
                  WaitSentAndAnswered("RF0.020000")
                  WaitFor(Function() keyInputFlag = 1003)
                  ' With a step above 20000, Down from 0.020000 is expected to land on 0.010000,
                  ' so rf becomes 10000.
                  Fire(main.TextVfoFreq, "OnKeyDown", New KeyEventArgs(Keys.Down))
                  WaitSentAndAnswered("RF0.010000")
                  Assert.Equal(10000UL, pGrVfo(pGrVfoNo).rf)
              End Sub)
    End Sub

    <Fact>
    Public Sub FrequencyByTheDialReachesTheReceiver()
        RunUi(Sub()
                  Dim main As MainForm = StartMain()
                  PowerOn(main)
                  Dim before As ULong = pGrVfo(pGrVfoNo).rf
                  ' A right click on the dial at (79, 59) is expected to raise the frequency by
                  ' one step. For example, 7050000 with a 5000 step gives "7.055000".
                  Dim expected As String = ((before + pGrStep(pGrStepNo)) / 1000000.0).ToString("0.000000")
                  Fire(main.PictureDial, "OnMouseDown", New MouseEventArgs(MouseButtons.Right, 1, 79, 59, 0))
                  Fire(main.PictureDial, "OnMouseUp", New MouseEventArgs(MouseButtons.Right, 1, 79, 59, 0))
                  WaitSentAndAnswered("RF" & expected)
                  Assert.Equal(expected, main.LabelVfoFreq.Text)
              End Sub)
    End Sub

    <Fact>
    Public Sub SignalMeterShowsTheReceiverLevelInDb()
        RunUi(Sub()
                  Dim main As MainForm = StartMain()
                  PowerOn(main)
                  ' LabelInLm is cleared first, so waiting until both labels are non-empty yields
                  ' a fresh reading rather than the one already shown.
                  Dim levelShown = Function() As Double
                                       WaitIdle()
                                       main.LabelInLm.Text = ""
                                       WaitFor(Function() main.LabelInLm.Text <> "" And main.LabelLmLevel.Text <> "")
                                       Return CDbl(main.LabelLmLevel.Text)
                                   End Function
                  ' Types the key, presses Enter, and waits for the RF reply in six-decimal form:
                  ' "21" waits for RF21.000000. It then returns the fresh level.
                  Dim levelAt = Function(key As String) As Double
                                    main.TextVfoFreq.Text = ""
                                    For Each c As Char In key
                                        Fire(main.TextVfoFreq, "OnKeyPress", New KeyPressEventArgs(c))
                                    Next
                                    Fire(main.TextVfoFreq, "OnKeyDown", New KeyEventArgs(Keys.Enter))
                                    WaitSentAndAnswered("RF" & CDbl(key).ToString("0.000000"))
                                    Return levelShown()
                                End Function
                  Dim onCarrier As Double = levelAt("21")
                  ' Powered off and on again at the same level, the cleared label is shown again.
                  PowerOff(main)
                  PowerOn(main)
                  Assert.Equal(onCarrier, levelShown())
                  ' The level at 21 MHz must be higher than the level 20 kHz away at 21.02.
                  Dim offCarrier As Double = levelAt("21.02")
                  Assert.True(onCarrier > offCarrier, onCarrier & " <= " & offCarrier)
              End Sub)
    End Sub

    <Fact>
    Public Sub LinkErrorIsReportedAndLeavesTheWindowPoweredOff()
        RunUi(Sub()
                  Dim main As MainForm = StartMain()
                  PowerOn(main)
                  Dim message As String = Nothing
                  AnswerDialog(Of ErrorForm)(Sub(f)
                                                 message = f.LabelErrorMsg.Text
                                                 f.ButtonOK2.PerformClick()
                                             End Sub)
                  ' Closing SerialPort1 while powered on must raise the receive-error message. The
                  ' wait ends only once pComOpen and baseButtonFlag are both false.
                  main.SerialPort1.Close()
                  WaitFor(Function() message IsNot Nothing And Not pComOpen And Not baseButtonFlag)
                  Pump(200)
                  Assert.Contains("伝送（受信）エラーが発生しました", message)
                  Assert.True(main.PanelMenu.Visible And main.ButtonComSet.Visible And main.ButtonEND.Visible)
                  Assert.False(pComSearch)
              End Sub)
    End Sub

    <Fact>
    Public Sub ReceiverSilenceIsReportedAndLeavesTheWindowPoweredOff()
        RunUi(Sub()
                  Dim main As MainForm = StartMain()
                  PowerOn(main)
                  Dim message As String = Nothing
                  AnswerDialog(Of ErrorForm)(Sub(f)
                                                 message = f.LabelErrorMsg.Text
                                                 f.ButtonOK2.PerformClick()
                                             End Sub)
                  ' pComSearch is set first so the final assert can show that the error path
                  ' clears it. EX0 is sent and, per the test name, gets no answer, so the wait is
                  ' given 60.
                  pComSearch = True
                  func35GRComDataSet("EX0", CSendACKEND)
                  WaitFor(Function() message IsNot Nothing And Not pComOpen And Not baseButtonFlag, 60)
                  Pump(200)
                  Assert.Contains("通信エラーが発生しました", message)
                  Assert.True(main.PanelMenu.Visible And main.ButtonComSet.Visible And main.ButtonEND.Visible)
                  Assert.False(pComSearch)
              End Sub)
    End Sub

End Class
