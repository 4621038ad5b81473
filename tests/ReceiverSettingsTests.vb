Imports System.Drawing
Imports System.Windows.Forms
Imports Xunit
Imports X35GR

' Each receiver setting changed in the main window reaches the receiver stand-in and is shown.
Public Class ReceiverSettingsTests

    <Fact>
    Public Sub ModeChangeIsShownAndTheKeypadWorksRightAfter()
        RunUi(Sub()
                  Dim main As MainForm = StartMain()
                  PowerOn(main)
                  ' Switches between modes 5 and 6 so the click is always a change. After the MD
                  ' reply, keyInputFlag must be 1003 and the keypad must take a digit at once. CE
                  ' then clears it.
                  Dim mode As Integer = If(pGrMode = 5, 6, 5)
                  ClickAndWait(If(mode = 5, main.LabelMode5, main.LabelMode6), "MD" & mode)
                  Assert.Equal(pDispForeColorOn, If(mode = 5, main.LabelMode5, main.LabelMode6).ForeColor)
                  Assert.Equal(1003S, keyInputFlag)
                  main.ButtonKeyNo7.PerformClick()
                  Assert.Equal("7", main.TextVfoFreq.Text)
                  main.ButtonKeyCE.PerformClick()
              End Sub)
    End Sub

    <Fact>
    Public Sub AttenuatorLevelsAndAuto()
        RunUi(Sub()
                  Dim main As MainForm = StartMain()
                  PowerOn(main)
                  ' Auto is expected to send AT4 and to be read back with AT. Choosing 20 sends
                  ' AT2, which turns the Auto label off.
                  ClickAndWait(main.LabelAttAuto, "AT4")
                  WaitSentAndAnswered("AT")
                  Assert.Equal(1S, pGrAttAuto)
                  Assert.Equal(pDispForeColorOn, main.LabelAttAuto.ForeColor)
                  ClickAndWait(main.LabelAtt20, "AT2")
                  Assert.Equal(pDispForeColorOn, main.LabelAtt20.ForeColor)
                  Assert.Equal(pDispForeColorOff, main.LabelAttAuto.ForeColor)
                  ClickAndWait(main.LabelAtt0, "AT0")
              End Sub)
    End Sub

    <Fact>
    Public Sub IfBandwidthIsReadBackAndInputStaysOpen()
        RunUi(Sub()
                  Dim main As MainForm = StartMain()
                  PowerOn(main)
                  ' Cycles 1 to 7 and never picks 0: 7 or more goes to 1, otherwise it adds 1, so
                  ' 3 becomes 4. The label shows the name plus "k".
                  Dim ifbw As Integer = If(pGrIfbw >= 7, 1, pGrIfbw + 1)
                  ClickAndWait(main.LabelIfbw, "BW" & ifbw)
                  WaitSentAndAnswered("BW")
                  Assert.Equal(pGrIfbwName(ifbw) & "k", main.LabelIfbw.Text)
                  Assert.Equal(1003S, keyInputFlag)
              End Sub)
    End Sub

    <Fact>
    Public Sub HighAndLowPassFilters()
        RunUi(Sub()
                  Dim main As MainForm = StartMain()
                  PowerOn(main)
                  ' Both filters cycle through 0 to 3. The label shows the name plus "k".
                  Dim hpf As Integer = (pGrHpf + 1) Mod 4
                  ClickAndWait(main.LabelHpf, "HP" & hpf)
                  Assert.Equal(pGrHpfName(hpf) & "k", main.LabelHpf.Text)
                  Dim lpf As Integer = (pGrLpf + 1) Mod 4
                  ClickAndWait(main.LabelLpf, "LP" & lpf)
                  Assert.Equal(pGrLpfName(lpf) & "k", main.LabelLpf.Text)
              End Sub)
    End Sub

    <Fact>
    Public Sub DeEmphasis750StaysAfterAVfoChangeReadsItBack()
        RunUi(Sub()
                  Dim main As MainForm = StartMain()
                  PowerOn(main)
                  ' Sets 0 first when the value is already 4, so that choosing menu item 4 is a
                  ' real change. After switching VFO, the EN read-back must still show 750us.
                  If pGrDeEmphasis = 4 Then ClickAndWait(main.LabelDeEmphasis, "EN0")
                  Fire(main.ContextMenuStripDeEmphasis, "OnItemClicked", New ToolStripItemClickedEventArgs(main.ToolStripMenuItemDeEmphasis4))
                  WaitSentAndAnswered("EN4")
                  Assert.Equal("750us", main.LabelDeEmphasis.Text)
                  ClickAndWait(main.LabelVFO, "V" & pGrVfoName((pGrVfoNo + 1) Mod 6))
                  WaitSentAndAnswered("EN")
                  Assert.Equal("750us", main.LabelDeEmphasis.Text)
              End Sub)
    End Sub

    <Fact>
    Public Sub Agc()
        RunUi(Sub()
                  Dim main As MainForm = StartMain()
                  PowerOn(main)
                  ' In mode 0 only 1 or 3 is chosen: 1 goes to 3, and anything else goes to 1.
                  ' Other modes cycle with Mod 4, so 3 becomes 0.
                  Dim agc As Integer = If(pGrMode = 0, If(pGrAgc = 1, 3, 1), (pGrAgc + 1) Mod 4)
                  ClickAndWait(main.LabelAgc, "AC" & agc)
                  Assert.Equal(pGrAgcName(agc), main.LabelAgc.Text)
              End Sub)
    End Sub

    <Fact>
    Public Sub TuningStep()
        RunUi(Sub()
                  Dim main As MainForm = StartMain()
                  PowerOn(main)
                  ' The next of the 18 steps, in kHz with three decimals. For example, 12500 gives
                  ' "12.500".
                  Dim stepText As String = (pGrStep((pGrStepNo + 1) Mod 18) / 1000.0).ToString("0.000")
                  ClickAndWait(main.LabelVfoStepFreq, "ST" & stepText)
                  Assert.Equal(stepText, main.LabelVfoStepFreq.Text)
              End Sub)
    End Sub

    <Fact>
    Public Sub VfoChangeShowsThatVfo()
        RunUi(Sub()
                  Dim main As MainForm = StartMain()
                  PowerOn(main)
                  Dim vfo As String = pGrVfoName((pGrVfoNo + 1) Mod 6)
                  ClickAndWait(main.LabelVFO, "V" & vfo)
                  Assert.Equal(vfo, main.LabelVFO.Text)
                  ' The reply for that VFO is parsed the same way as at power on: characters 8 to
                  ' 18 hold the frequency.
                  Dim reply As String = ComLog().Last(Function(l) l Like "R:V" & vfo & " RF*")
                  Assert.Equal(CDbl(Mid(reply, 8, 11)).ToString("0.000000"), main.LabelVfoFreq.Text)
              End Sub)
    End Sub

    <Fact>
    Public Sub RfAmpBelow30MHz()
        RunUi(Sub()
                  Dim main As MainForm = StartMain()
                  PowerOn(main)
                  ' Tunes to 21 MHz first, then flips the RF amplifier between 0 and 1. The test
                  ' name ties the amplifier to frequencies below 30 MHz.
                  For Each key As Button In {main.ButtonKeyNo2, main.ButtonKeyNo1}
                      key.PerformClick()
                  Next
                  main.ButtonKeyMHz.PerformClick()
                  WaitSentAndAnswered("RF21.000000")
                  WaitIdle()
                  Dim amp As Integer = 1 - pGrRfAmpOffOn
                  ClickAndWait(main.LabelRfAmp, "AP" & amp)
                  Assert.Equal(If(amp = 1, pDispForeColorOn, pDispForeColorOff), main.LabelRfAmp.ForeColor)
              End Sub)
    End Sub

    <Fact>
    Public Sub Mute()
        RunUi(Sub()
                  Dim main As MainForm = StartMain()
                  PowerOn(main)
                  Dim mute As Integer = If(pGrMute = 0, 1, 0)
                  ClickAndWait(main.LabelMute, "AM" & mute)
                  Assert.Equal(If(mute = 1, pDispForeColorOn, pDispForeColorOff), main.LabelMute.ForeColor)
              End Sub)
    End Sub

    <Fact>
    Public Sub VolumeByListAndDial()
        RunUi(Sub()
                  Dim main As MainForm = StartMain()
                  PowerOn(main)
                  ' Mod 250 keeps vol at 249 or below, so vol + 1 is still inside the 256 entries.
                  ' A right click on the volume dial raises it by one.
                  Dim vol As Integer = (pGrVol + 10) Mod 250
                  main.ComboVol.SelectedIndex = vol
                  WaitSentAndAnswered("VL" & vol)
                  WaitIdle()
                  Fire(main.PictureDialVol, "OnMouseDown", New MouseEventArgs(MouseButtons.Right, 1, 26, 26, 0))
                  Fire(main.PictureDialVol, "OnMouseUp", New MouseEventArgs(MouseButtons.Right, 1, 26, 26, 0))
                  WaitSentAndAnswered("VL" & vol + 1)
                  Assert.Equal(vol + 1, main.ComboVol.SelectedIndex)
              End Sub)
    End Sub

    <Fact>
    Public Sub SquelchModeValueAndDial()
        RunUi(Sub()
                  Dim main As MainForm = StartMain()
                  PowerOn(main)
                  ' Level mode sends LS+ with the level and a new level as LS plus its value.
                  ' Switching to noise sends LS- with the current level, and a noise value sends
                  ' RQ. Mod 200 keeps both values and +1 inside the list.
                  If pGrSqueMode <> 1 Then
                      main.ButtonSqueModeLevel.PerformClick()
                      WaitSentAndAnswered("LS+" & pGrSqueLevelVal)
                      WaitIdle()
                  End If
                  Dim level As Integer = (pGrSqueLevelVal + 7) Mod 200
                  main.ComboSqueLevel.SelectedIndex = level
                  WaitSentAndAnswered("LS" & level)
                  WaitIdle()
                  main.ButtonSqueModeNoise.PerformClick()
                  WaitSentAndAnswered("LS-" & level)
                  WaitIdle()
                  Assert.Equal(pSelectColorOn, main.ButtonSqueModeNoise.BackColor)
                  Dim noise As Integer = (pGrSqueNoiseVal + 5) Mod 200
                  main.ComboSqueLevel.SelectedIndex = noise
                  WaitSentAndAnswered("RQ" & noise)
                  WaitIdle()
                  Fire(main.PictureDialSque, "OnMouseDown", New MouseEventArgs(MouseButtons.Right, 1, 26, 26, 0))
                  Fire(main.PictureDialSque, "OnMouseUp", New MouseEventArgs(MouseButtons.Right, 1, 26, 26, 0))
                  WaitSentAndAnswered("RQ" & noise + 1)
                  Assert.Equal(noise + 1, main.ComboSqueLevel.SelectedIndex)
              End Sub)
    End Sub

    <Fact>
    Public Sub NoiseSquelchIsNotReadBackAsMute()
        RunUi(Sub()
                  Dim main As MainForm = StartMain()
                  PowerOn(main)
                  ' With mute off, a noise squelch value of 40 or 41 (different from the current
                  ' one) must come back after a power cycle. Mute must stay at 0 and its label
                  ' unlit.
                  If pGrMute <> 0 Then ClickAndWait(main.LabelMute, "AM0")
                  If pGrSqueMode <> 0 Then
                      main.ButtonSqueModeNoise.PerformClick()
                      WaitIdle()
                  End If
                  Dim noise As Integer = If(pGrSqueNoiseVal = 40, 41, 40)
                  main.ComboSqueLevel.SelectedIndex = noise
                  WaitSentAndAnswered("RQ" & noise)
                  PowerOff(main)
                  PowerOn(main)
                  Assert.Equal(0S, pGrMute)
                  Assert.Equal(pDispForeColorOff, main.LabelMute.ForeColor)
                  Assert.Equal(CShort(noise), pGrSqueNoiseVal)
                  Assert.Equal(noise, main.ComboSqueLevel.SelectedIndex)
              End Sub)
    End Sub

    <Fact>
    Public Sub DelayTime()
        RunUi(Sub()
                  Dim main As MainForm = StartMain()
                  PowerOn(main)
                  ' Delay 35 or 36 is sent as two digits, such as DT35, and shown in tenths as
                  ' "3.5".
                  Dim delay As Integer = If(pGrDelayTime = 35, 36, 35)
                  main.ComboDelayTime.SelectedIndex = delay
                  WaitSentAndAnswered("DT" & delay.ToString("00"))
                  Assert.Equal((delay / 10).ToString("0.0"), main.ComboDelayTime.Text)
              End Sub)
    End Sub

    <Fact>
    Public Sub PriorityReceive()
        RunUi(Sub()
                  Dim main As MainForm = StartMain()
                  PowerOn(main)
                  ' Flips priority receive between 0 and 1. The label must be lit only for 1.
                  Dim pp As Integer = If(pGrPpOnOff = 0, 1, 0)
                  ClickAndWait(main.LabelDispPriorityReceive, "PP" & pp)
                  Assert.Equal(If(pp = 1, pDispForeColorOn, pDispForeColorOff), main.LabelDispPriorityReceive.ForeColor)
              End Sub)
    End Sub

    <Fact>
    Public Sub CwPitch()
        RunUi(Sub()
                  Dim main As MainForm = StartMain()
                  PowerOn(main)
                  ' Moves to the next of the eight CW pitches, and the label must show that
                  ' pitch's name.
                  Dim cw As Integer = (pGrCw + 1) Mod 8
                  ClickAndWait(main.LabelCw, "CW" & cw)
                  Assert.Equal(pGrCwName(cw), main.LabelCw.Text)
              End Sub)
    End Sub

End Class
