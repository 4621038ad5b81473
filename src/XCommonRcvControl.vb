''' <summary>
''' Turns text replies from a receiver into shared program state and screen updates. A reply holds
''' space-separated tokens, each starting with a two-letter code. vfoDataLoopSet, rfDataLoopSet and
''' srDataSet cut the reply at spaces and pass each token to a dispatcher, which picks a setter by
''' that code. Each setter converts the characters after the code and stores the value in a
''' module-level pGr variable or a pGrBank entry. Most setters turn out-of-range values into 0, call
''' display routines, and catch and drop conversion errors, so a bad token leaves earlier state in
''' place.
''' </summary>
Module XCommonRcvControl

    '   (The frequency when SRAV (Memo scan) stops.)
    Public Sub memScanDataSet(ByVal rcvData As String)
        Dim memRf As ULong

        ' The frequency is read as ten characters from position 21. If the reply is shorter than
        ' that, or holds non-digits there, CULng fails and On Error jumps to e_Exit.
        On Error GoTo e_Exit

        '   MS <CR>
        '   MS 145057250 <CR>
        memRf = CULng(Mid$(rcvData, 21, 10))

e_Exit:
    End Sub

    '   VFO Data loop Set
    Public Sub vfoDataLoopSet(ByVal rcvData As String, ByVal flag As Boolean)
        Dim i As Integer
        Dim onCmdString As String
        Dim cmdString As String

        Try
            ' Characters build up in onCmdString until a space. Only a non-empty token is
            ' dispatched, so a run of spaces yields no empty tokens. For example, "MD3  RF145.0"
            ' gives "MD3" and then "RF145.0".
            onCmdString = ""
            For i = 1 To rcvData.Length
                cmdString = Mid$(rcvData, i, 1)
                If cmdString = " " Then
                    If onCmdString <> "" Then
                        Call funcVfoRcvDataSet(onCmdString, flag)
                    End If
                    onCmdString = ""
                Else
                    onCmdString = onCmdString & cmdString
                End If
            Next
            ' The last token has no trailing space, so it is dispatched here after the loop.
            If onCmdString <> "" Then
                Call funcVfoRcvDataSet(onCmdString, flag)
            End If
        Catch ex As Exception

        End Try
    End Sub

    '   VFO communication data receiving analysis and set
    Public Sub funcVfoRcvDataSet(ByVal dataStr As String, ByVal flag As Boolean)
        Dim cmdVal As String

        Try
            ' Tokens shorter than three characters have no value after the code and are ignored,
            ' as are codes not listed below.
            If dataStr.Length >= 3 Then
                cmdVal = Mid$(dataStr, 1, 2)
                If cmdVal = "MD" Then
                    Call mdDataSet(dataStr)
                ElseIf cmdVal = "RF" Or cmdVal = "RX" Then
                    ' RF and RX tokens change the frequency only when flag is True. Mode, step,
                    ' attenuator and AU tokens in the same reply are applied either way. BW is not
                    ' handled here, unlike in funcRfRcvDataSet.
                    If flag = True Then
                        Call rfDataSet(dataStr)
                    End If
                ElseIf cmdVal = "ST" Then
                    Call stepDataSet(dataStr)
                ElseIf cmdVal = "AT" Then
                    Call attDataSet(dataStr)
                ElseIf cmdVal = "AU" Then
                    Call auDataSet(dataStr)
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    '   VFO mode Data Set
    Public Sub vfoDataSet(ByVal rcvData As String)
        Dim cnt As Integer
        Dim dataStr As String

        Try
            ' The second character names the VFO and is compared with the six entries of
            ' pGrVfoName. The matching index becomes pGrVfoNo, which later RF tokens write into.
            ' With no match, pGrVfoNo and the combo box stay as they were.
            dataStr = Mid(rcvData, 2, 1)
            For cnt = 0 To 5
                If dataStr = pGrVfoName(cnt) Then
                    pGrVfoNo = cnt
                    pFormVFOMode.ComboVFOMode.SelectedIndex = pGrVfoNo
                    Call viewVfoDataDisp(CShort(pGrVfoNo))
                    Exit For
                End If
            Next
        Catch ex As Exception

        End Try
    End Sub

    '   MD Data Set
    Public Sub mdDataSet(ByVal rcvData As String)
        Dim mdNo As Short

        Try
            mdNo = 0
            ' A token of four or more characters gives a two-digit mode from position 3; a shorter
            ' one gives a single digit. For example, "MD05" gives 5 and "MD3" gives 3. A mode
            ' above 7 becomes 0, and a failed conversion leaves pGrMode unchanged.
            If rcvData.Length >= 4 Then
                mdNo = CShort(Mid$(rcvData, 3, 2))
            Else
                mdNo = CShort(Mid$(rcvData, 3, 1))
            End If
            If mdNo > 7 Then
                mdNo = 0
            End If
            pGrMode = mdNo
            Call viewMdDataDisp(pGrMode)
        Catch ex As Exception

        End Try
    End Sub

    '   RF Data Set
    Public Sub rfDataLoopSet(ByVal rcvData As String)
        Dim i As Integer
        Dim onCmdString As String
        Dim cmdString As String

        Try
            ' Splits the reply the same way as vfoDataLoopSet. Every token goes to
            ' funcRfRcvDataSet, which always applies RF and RX and also handles BW.
            onCmdString = ""
            For i = 1 To rcvData.Length
                cmdString = Mid$(rcvData, i, 1)
                If cmdString = " " Then
                    If onCmdString <> "" Then
                        Call funcRfRcvDataSet(onCmdString)
                    End If
                    onCmdString = ""
                Else
                    onCmdString = onCmdString & cmdString
                End If
            Next
            If onCmdString <> "" Then
                Call funcRfRcvDataSet(onCmdString)
            End If
        Catch ex As Exception

        End Try
    End Sub

    '   RF Data Set
    Public Sub funcRfRcvDataSet(ByVal dataStr As String)
        Dim cmdVal As String

        Try
            If dataStr.Length >= 3 Then
                cmdVal = Mid$(dataStr, 1, 2)
                If cmdVal = "MD" Then
                    Call mdDataSet(dataStr)
                ElseIf cmdVal = "RF" Or cmdVal = "RX" Then
                    Call rfDataSet(dataStr)
                ElseIf cmdVal = "ST" Then
                    Call stepDataSet(dataStr)
                ElseIf cmdVal = "AT" Then
                    Call attDataSet(dataStr)
                ElseIf cmdVal = "AU" Then
                    Call auDataSet(dataStr)
                ElseIf cmdVal = "BW" Then
                    Call ifbwDataSet(dataStr)
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    '   RF Data Set
    Public Sub rfDataSet(ByVal rcvData As String)
        Try
            ' Eleven characters after the code are read as MHz and scaled to Hz, so
            ' "RF145.0572500" gives 145057250. The value is stored in the pGrVfo entry that
            ' vfoDataSet last selected through pGrVfoNo.
            pGrVfo(pGrVfoNo).rf = CULng(Mid$(rcvData, 3, 11) * 1000000)
            ' The entry's flag is set whenever a frequency is stored in it.
            pGrVfo(pGrVfoNo).flag = True
            Call rfDataDisp(pGrVfo(pGrVfoNo).rf)
        Catch ex As Exception

        End Try
    End Sub

    '   Step Data Set
    Public Sub stepDataSet(ByVal rcvData As String)
        Dim hzUlong As ULong

        Try
            ' pGrStepNo is set to 8 before parsing. If a conversion below fails, the Catch shows
            ' step index 8 rather than an older value.
            pGrStepNo = 8
            '	 STEP change the number of receiving
            '	 Analyze the first two characters "SJSTnnnnnnn"  -> "STnnnnnnn"
            If rcvData.Length >= 13 Then
                If (Mid$(rcvData, 1, 2) = "SJ") Then
                    rcvData = Mid$(rcvData, 5)
                End If
            End If

            ' Eight characters after ST are kHz, scaled to Hz. For example, "ST0012.50" gives 12.5
            ' * 1000 = 12500.
            hzUlong = CULng(Mid$(rcvData, 3, 8) * 1000)

            '   Step No. change
            pGrStepNo = funcStepToNoChange(hzUlong)
            ' The display receives the Hz value, while pGrStepNo holds the table index found by
            ' funcStepToNoChange.
            Call viewStepDataDisp(hzUlong)
        Catch ex As Exception
            Call stepDataDisp(pGrStepNo)
        End Try

    End Sub

    '   function Step Data to No change
    Public Function funcStepToNoChange(ByVal hzUlong As ULong) As Short
        Dim cnt As Integer

        Try
            ' Searches pGrStep(0) to pGrStep(17), 18 entries, for an exact match in Hz. A step not
            ' in the table returns index 0, the same result as a match on the first entry.
            For cnt = 0 To 17
                If pGrStep(cnt) = hzUlong Then
                    funcStepToNoChange = CShort(cnt)
                    Exit Function
                End If
            Next
            funcStepToNoChange = 0
        Catch ex As Exception
            Return 0
        End Try
    End Function

    '   ATT Data Set
    Public Sub attDataSet(ByVal rcvData As String)
        Try
            ' Two digits are split. The units digit is the attenuator setting and the tens digit
            ' is the auto flag. For example, "AT13" gives pGrAtt 3 and pGrAttAuto (13 - 3) / 10 =
            ' 1. An attenuator above 4, or an auto value above 1, becomes 0.
            pGrAttAuto = CShort(Mid$(rcvData, 3, 2))
            pGrAtt = CShort(pGrAttAuto Mod 10)
            pGrAttAuto = CShort((pGrAttAuto - pGrAtt) / 10)
            If pGrAtt > 4 Then
                pGrAtt = 0
            End If
            If pGrAttAuto > 1 Then
                pGrAttAuto = 0
            End If
            Call viewAttDataDisp(pGrAttAuto, pGrAtt)
        Catch ex As Exception

        End Try
    End Sub

    '   VOL Data Set
    Public Sub volDataSet(ByVal rcvData As String)
        Try
            ' A reply of exactly five characters gives a three-digit volume from positions 3 to 5;
            ' any other length gives two digits from position 3. A volume above 255 becomes 0.
            If rcvData.Length = 5 Then
                pGrVol = CShort(Mid$(rcvData, 3, 3))
            Else
                pGrVol = CShort(Mid$(rcvData, 3, 2))
            End If
            If pGrVol > 255 Then
                pGrVol = 0
            End If
            Call volDataDisp(pGrVol)
        Catch ex As Exception

        End Try
    End Sub

    '   MUTE status Data Set
    Public Sub muteDataSet(ByVal rcvData As String)
        Try
            ' Everything after the first two characters is the mute status, stored with no range
            ' check.
            pGrMute = CShort(Mid$(rcvData, 3))
            Call viewMuteDataDisp(pGrMute)
        Catch ex As Exception

        End Try
    End Sub

    '   5GR memory contents Set
    '	 Call at Start
    Public Sub srDataSet(ByVal rcvData As String)
        Dim i As Integer
        Dim bnk As Integer
        Dim onStr As String
        Dim bnkRead As Boolean
        Dim bnkRSet As String

        Try
            ' The first non-empty token names the bank, and every later token is a field of that
            ' bank. A "---" token clears the bank and sets its flag to 0. Any other token sets the
            ' flag to 1 and goes to funcSrRcvDataSet. If the reply has no tokens, bnk stays 0, and
            ' bank 0 is the one refreshed below.
            onStr = ""
            bnk = 0
            bnkRead = False
            For i = 1 To rcvData.Length
                bnkRSet = Mid$(rcvData, i, 1)
                If bnkRSet = " " Then
                    If onStr <> "" Then
                        If bnkRead = False Then
                            bnk = funcSrRcvBankaSet(onStr)
                            bnkRead = True
                        Else
                            If onStr = "---" Then
                                Call funcBankClear(bnk)
                                pGrBank(bnk).flag = 0
                                pGrBank(bnk).flag = 0
                            Else
                                pGrBank(bnk).flag = 1
                                Call funcSrRcvDataSet(bnk, onStr)
                            End If
                        End If
                    End If
                    onStr = ""
                Else
                    onStr = onStr & bnkRSet
                End If
            Next
            ' Text after the last space is a field of the bank like the others. "---" clears the
            ' bank, and anything else leaves the bank marked in use.
            If onStr <> "" And bnkRead Then
                pGrBank(bnk).flag = 1
                If onStr = "---" Then
                    Call funcBankClear(bnk)
                    pGrBank(bnk).flag = 0
                Else
                    Call funcSrRcvDataSet(bnk, onStr)
                End If
            End If
            ' While the search bank form is open, its list row for this bank is refreshed. The
            ' bank's full contents are reloaded into the form only when it is the currently
            ' selected bank.
            If pFormSearchBankFlag = True Then
                pFormSearchBank.pGrBankList1DataSet(bnk)
                If bnk = pSelectSetBank Then
                    pFormSearchBank.func35GRBankSet(bnk)
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    '   screen update Banka No. Get
    Public Function funcSrRcvBankaSet(ByVal dataStr As String) As Integer
        Try
            ' The bank number is everything after the first two characters; for example, "12" from
            ' position 3 gives bank 12. Both branches and the Catch convert the same text. Text
            ' that fails CInt therefore fails again in the Catch, and srDataSet's Catch abandons
            ' the rest of the reply.
            If dataStr.Length >= 5 Then
                funcSrRcvBankaSet = CInt(Mid$(dataStr, 3))
            Else
                funcSrRcvBankaSet = CInt(Mid$(dataStr, 3))
            End If
        Catch ex As Exception
            Return CInt(Mid$(dataStr, 3))
        End Try
    End Function

    '   screen update Data Set
    Public Sub funcSrRcvDataSet(ByVal bank As Integer, ByVal dataStr As String)
        Dim cmdVal As String

        Try
            ' Tokens shorter than three characters, or with codes not listed, are ignored, and the
            ' bank field keeps its value.
            If dataStr.Length >= 3 Then
                cmdVal = Mid$(dataStr, 1, 2)
                If cmdVal = "SL" Then
                    '   SL nnn.nnnn
                    Call bankSlDataSet(bank, dataStr)
                ElseIf cmdVal = "SU" Then
                    '   SU nnn.nnnn
                    Call bankSuDataSet(bank, dataStr)
                ElseIf cmdVal = "AU" Then
                    '   AU n
                    Call bankAuDataSet(bank, dataStr)
                ElseIf cmdVal = "SJ" Then
                    '   SJ n
                    Call bankSjDataSet(bank, dataStr)
                ElseIf cmdVal = "ST" Then
                    '   ST nnnnnnnn
                    Call bankStDataSet(bank, dataStr)
                ElseIf cmdVal = "MD" Then
                    '   MD n
                    Call bankMdDataSet(bank, dataStr)
                ElseIf cmdVal = "BW" Then
                    '   BW nnn
                    Call bankIfbwDataSet(bank, dataStr)
                ElseIf cmdVal = "HP" Then
                    '   HP n
                    Call bankHpfDataSet(bank, dataStr)
                ElseIf cmdVal = "LP" Then
                    '   LP n
                    Call bankLpfDataSet(bank, dataStr)
                ElseIf cmdVal = "EN" Then
                    '   EN n
                    Call bankDeEmphasisDataSet(bank, dataStr)
                ElseIf cmdVal = "AC" Then
                    '   AC n
                    Call bankAccDataSet(bank, dataStr)
                ElseIf cmdVal = "TT" Then
                    '   TT character string
                    Call bankTtDataSet(bank, dataStr)
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    '   Screen Update the bank Hz stage data setting
    Public Sub bankSlDataSet(ByVal bank As Integer, ByVal dataStr As String)
        Dim dataMHz As Double

        Try
            ' The text after the code is a decimal MHz value. For example, "SL145.0500" gives
            ' 145.05 * 1000000 = 145050000 Hz.
            dataMHz = CDbl(Mid$(dataStr, 3))
            pGrBank(bank).sl = CULng(dataMHz * 1000000)
        Catch ex As Exception

        End Try
    End Sub

    '   Screen Update bank Hz upper step data setting
    Public Sub bankSuDataSet(ByVal bank As Integer, ByVal dataStr As String)
        Dim dataMHz As Double

        Try
            ' Uses the same MHz-to-Hz scaling as bankSlDataSet and stores the result in su.
            dataMHz = CDbl(Mid$(dataStr, 3))
            pGrBank(bank).su = CULng(dataMHz * 1000000)
        Catch ex As Exception

        End Try
    End Sub

    '   Screen Update the bank auto chan
    Public Sub bankAuDataSet(ByVal bank As Integer, ByVal dataStr As String)
        Dim dataVal As Integer
        Try
            ' The value is converted to Integer and then to Short. A number beyond the Short range
            ' fails at CShort and is dropped by the Catch.
            dataVal = CInt(Mid$(dataStr, 3))
            pGrBank(bank).au = CShort(dataVal)
        Catch ex As Exception

        End Try
    End Sub

    '   Screen Update the bank jump chan
    Public Sub bankSjDataSet(ByVal bank As Integer, ByVal dataStr As String)
        Dim dataVal As Integer
        Try
            ' Uses the same two-step conversion as bankAuDataSet and stores the result in sj.
            dataVal = CInt(Mid$(dataStr, 3))
            pGrBank(bank).sj = CShort(dataVal)
        Catch ex As Exception

        End Try
    End Sub

    '   Screen Update Step resolution data setting
    Public Sub bankStDataSet(ByVal bank As Integer, ByVal dataStr As String)
        Dim dataVal As Double

        Try
            ' The text is in kHz and is scaled to Hz, so "ST12.5" gives 12500, the same scaling
            ' stepDataSet uses.
            dataVal = CDbl(Mid$(dataStr, 3))
            pGrBank(bank).st = CULng(dataVal * 1000)
        Catch ex As Exception

        End Try
    End Sub

    '   Screen Update the bank modulation mode
    Public Sub bankMdDataSet(ByVal bank As Integer, ByVal dataStr As String)
        Dim dataVal As Integer

        Try
            ' Converting through CDbl first lets decimal text such as "3.0" be accepted; CInt then
            ' rounds to an integer. Unlike mdDataSet, there is no range check. The next four
            ' setters convert their values the same way.
            dataVal = CInt(CDbl(Mid$(dataStr, 3)))
            pGrBank(bank).md = CShort(dataVal)
        Catch ex As Exception

        End Try
    End Sub

    '   Screen Update the bank IFBW
    Public Sub bankIfbwDataSet(ByVal bank As Integer, ByVal dataStr As String)
        Dim dataVal As Integer

        Try
            dataVal = CInt(CDbl(Mid$(dataStr, 3)))
            pGrBank(bank).ifbw = CShort(dataVal)
        Catch ex As Exception

        End Try
    End Sub

    '   Screen Update the bank HPF
    Public Sub bankHpfDataSet(ByVal bank As Integer, ByVal dataStr As String)
        Dim dataVal As Integer

        Try
            dataVal = CInt(CDbl(Mid$(dataStr, 3)))
            pGrBank(bank).hpf = CShort(dataVal)
        Catch ex As Exception

        End Try
    End Sub

    '   Screen Update the bank LPF
    Public Sub bankLpfDataSet(ByVal bank As Integer, ByVal dataStr As String)
        Dim dataVal As Integer

        Try
            dataVal = CInt(CDbl(Mid$(dataStr, 3)))
            pGrBank(bank).lpf = CShort(dataVal)
        Catch ex As Exception

        End Try
    End Sub

    '   Screen update the bank deemphasis
    Public Sub bankDeEmphasisDataSet(ByVal bank As Integer, ByVal dataStr As String)
        Dim dataVal As Integer

        Try
            dataVal = CInt(CDbl(Mid$(dataStr, 3)))
            pGrBank(bank).deEmphasis = CShort(dataVal)
        Catch ex As Exception

        End Try
    End Sub

    '   Screen Update of the bank AGC
    Public Sub bankAccDataSet(ByVal bank As Integer, ByVal dataStr As String)
        Dim dataVal As Integer

        Try
            dataVal = CInt(CDbl(Mid$(dataStr, 3)))
            pGrBank(bank).agc = CShort(dataVal)
        Catch ex As Exception

        End Try
    End Sub

    '   Screen update bank memo
    Public Sub bankTtDataSet(ByVal bank As Integer, ByVal dataStr As String)
        Try
            ' The raw text after the code is kept in rtt and copied to tt. If this fails, tt is
            ' set to an empty string.
            pGrBank(bank).rtt = Mid$(dataStr, 3)
            pGrBank(bank).tt = pGrBank(bank).rtt
        Catch ex As Exception
            pGrBank(bank).tt = ""
        End Try
    End Sub

    '   Square Noise Data Set
    Public Sub squeNoiseDataSet(ByVal rcvData As String)
        Try
            ' The reply length decides where the number starts. Seven or more characters read from
            ' position 5, six from position 4, and shorter replies from position 3. A value above
            ' 255 becomes 0.
            If rcvData.Length >= 7 Then
                pGrSqueNoiseVal = CShort(Mid$(rcvData, 5))
            ElseIf rcvData.Length = 6 Then
                pGrSqueNoiseVal = CShort(Mid$(rcvData, 4))
            Else
                pGrSqueNoiseVal = CShort(Mid$(rcvData, 3))
            End If
            If pGrSqueNoiseVal > 255 Then
                pGrSqueNoiseVal = 0
            End If
            '   Noise level Set
            If pGrSqueMode = 0 Then
                ' The shared combo box shows the noise value only in noise mode (pGrSqueMode 0);
                ' in level mode the value is stored but not shown. An index the combo box lacks
                ' throws, and the Catch drops it.
                MainForm.ComboSqueLevel.SelectedIndex = pGrSqueNoiseVal
            End If
        Catch ex As Exception

        End Try
    End Sub

    '   Square Level Data Set
    Public Sub squeLevelDataSet(ByVal rcvData As String)
        Dim onOffsetCode As Short

        Try
            onOffsetCode = 0
            ' A "+" just before the number marks level mode 1: at position 4 for seven or more
            ' characters, or position 3 for six. Without it, or for shorter replies, the mode is
            ' 0. For example, a seven-character reply with "+" at position 4 and "120" after it
            ' sets level 120 and mode 1.
            If rcvData.Length >= 7 Then
                pGrSqueLevelVal = CShort(Mid$(rcvData, 5))
                If Mid$(rcvData, 4, 1) = "+" Then
                    onOffsetCode = 1
                End If
            ElseIf rcvData.Length = 6 Then
                pGrSqueLevelVal = CShort(Mid$(rcvData, 4))
                If Mid$(rcvData, 3, 1) = "+" Then
                    onOffsetCode = 1
                End If
            Else
                pGrSqueLevelVal = CShort(Mid$(rcvData, 3))
            End If
            If pGrSqueLevelVal > 255 Then
                pGrSqueLevelVal = 0
            End If
            ' The button colours change only when the mode actually changes, so a repeated reply
            ' does not repaint them. Level mode highlights the level button, and noise mode the
            ' noise button.
            If pGrSqueMode <> onOffsetCode Then
                pGrSqueMode = onOffsetCode
                If pGrSqueMode = 1 Then
                    MainForm.ButtonSqueModeNoise.BackColor = pSelectColorOff
                    MainForm.ButtonSqueModeLevel.BackColor = pSelectColorOn
                Else
                    MainForm.ButtonSqueModeNoise.BackColor = pSelectColorOn
                    MainForm.ButtonSqueModeLevel.BackColor = pSelectColorOff
                End If
            End If
            If pGrSqueMode <> 0 Then
                ' The level appears in the shared combo box only in level mode, mirroring the
                ' noise-mode check in squeNoiseDataSet.
                MainForm.ComboSqueLevel.SelectedIndex = pGrSqueLevelVal
            End If
        Catch ex As Exception

        End Try
    End Sub

    '   RF Amp Data Set
    Public Sub rfAmpDataSet(ByVal rcvData As String)
        Try
            ' Two characters are converted through CDbl and CInt. Any value above 1 becomes 0, so
            ' rfAmpDataDisp receives only 0 or 1.
            pGrRfAmpOffOn = CInt(CDbl(Mid$(rcvData, 3, 2)))
            If pGrRfAmpOffOn > 1 Then
                pGrRfAmpOffOn = 0
            End If
            Call rfAmpDataDisp(CShort(pGrRfAmpOffOn))
        Catch ex As Exception

        End Try
    End Sub


    '   AU Data Set
    Public Sub auDataSet(ByVal rcvData As String)
        Try
            ' A token shorter than three characters keeps the previous pGrAuOnOff, which is still
            ' displayed again. One digit is read, and 2 or more becomes 0.
            If rcvData.Length >= 3 Then
                pGrAuOnOff = CShort(Mid$(rcvData, 3, 1))
            End If
            If pGrAuOnOff >= 2 Then
                pGrAuOnOff = 0
            End If
            Call auDataDisp(pGrAuOnOff)
            Call viewAuOnOffDataDisp(pGrAuOnOff)
        Catch ex As Exception

        End Try
    End Sub

    '   BFBW Data Set
    Public Sub ifbwDataSet(ByVal rcvData As String)
        Try
            If rcvData.Length >= 3 Then
                ' Up to three characters are read from position 3. An index above 7 becomes 0, and
                ' both display routines receive the result.
                pGrIfbw = CShort(Mid$(rcvData, 3, 3))
            End If
            If pGrIfbw > 7 Then
                pGrIfbw = 0
            End If
            Call ifbwDataDisp(pGrIfbw)
            Call viewIfbwDataDisp(pGrIfbw)
        Catch ex As Exception

        End Try
    End Sub

    '   HPF Data Set
    Public Sub hpfDataSet(ByVal rcvData As String)
        Try
            If rcvData.Length >= 3 Then
                pGrHpf = CShort(Mid$(rcvData, 3, 3))
            End If
            ' The HPF, LPF and AGC indexes are limited to 0..3 (de-emphasis to 0..4), and anything
            ' higher becomes 0.
            If pGrHpf > 3 Then
                pGrHpf = 0
            End If
            Call hpfDataDisp(pGrHpf)
            Call viewHpfDataDisp(pGrHpf)
        Catch ex As Exception

        End Try
    End Sub

    '   LPF Data Set
    Public Sub lpfDataSet(ByVal rcvData As String)
        Try
            If rcvData.Length >= 3 Then
                pGrLpf = CShort(Mid$(rcvData, 3, 3))
            End If
            If pGrLpf > 3 Then
                pGrLpf = 0
            End If
            Call lpfDataDisp(pGrLpf)
            Call viewLpfDataDisp(pGrLpf)
        Catch ex As Exception

        End Try
    End Sub

    '   Deemphasis Data Set
    Public Sub deEmphasisDataSet(ByVal rcvData As String)
        Try
            If rcvData.Length >= 3 Then
                pGrDeEmphasis = CShort(Mid$(rcvData, 3, 3))
            End If
            If pGrDeEmphasis > CGrDeEmphasisMax Then
                pGrDeEmphasis = 0
            End If
            Call deEmphasisDataDisp(pGrDeEmphasis)
            Call viewDeEmphasisDataDisp(pGrDeEmphasis)
        Catch ex As Exception

        End Try
    End Sub

    '   AGC Data Set
    Public Sub agcDataSet(ByVal rcvData As String)
        Try
            If rcvData.Length >= 3 Then
                pGrAgc = CShort(Mid$(rcvData, 3, 3))
            End If
            If pGrAgc > 3 Then
                pGrAgc = 0
            End If
            Call agcDataDisp(pGrAgc)
            Call viewAgcDataDisp(pGrAgc)
        Catch ex As Exception

        End Try
    End Sub

    '   Delay Time Data Set
    Public Sub dtDataSet(ByVal rcvData As String)
        If rcvData.Length >= 5 Then
            ' The tens digit is at position 3 and the units digit at position 5; position 4 is
            ' skipped. For example, "1.5" starting at position 3 gives 1 * 10 + 5 = 15. There is
            ' no Try here, so a non-digit sends the conversion exception to the caller. A value
            ' outside 0 to 99 becomes 0.
            pGrDelayTime = CShort(CInt(Mid$(rcvData, 3, 1)) * 10 + CInt(Mid$(rcvData, 5, 1)))
        End If
        If pGrDelayTime < 0 Or pGrDelayTime > 99 Then
            pGrDelayTime = 0
        End If
        Call dtDataDisp(pGrDelayTime)
        Call viewDtDataDisp(pGrDelayTime)
    End Sub

    '   Preamp OnOff Data Set
    Public Sub ppDataSet(ByVal rcvData As String)
        Try
            If rcvData.Length >= 3 Then
                ' One digit is read, and 2 or more becomes 0, so the stored state is 0 or 1. A
                ' short token keeps the previous value.
                pGrPpOnOff = CShort(Mid$(rcvData, 3, 1))
            End If
            If pGrPpOnOff >= 2 Then
                pGrPpOnOff = 0
            End If
            Call ppDataDisp(pGrPpOnOff)
            Call viewPpOnOffDataDisp(pGrPpOnOff)
        Catch ex As Exception

        End Try
    End Sub

    '   CW  Data Set
    Public Sub cwDataSet(ByVal rcvData As String)
        Try
            If rcvData.Length >= 3 Then
                ' One digit is read, and a value above 7 becomes 0. A token shorter than three
                ' characters keeps the previous pGrCw, which is displayed again.
                pGrCw = CShort(Mid$(rcvData, 3, 1))
            End If
            If pGrCw > 7 Then
                pGrCw = 0
            End If
            Call cwDataDisp(pGrCw)
            Call viewCwDataDisp(pGrCw)
        Catch ex As Exception

        End Try
    End Sub

End Module
