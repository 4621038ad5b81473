' Turns the serial link into a timer-driven request and reply exchange for the main form. On each
' TimerComCont tick, commReceive moves the bytes waiting on SerialPort1 into a ring of
' CR-terminated lines (rData, rDataWpoint, rDataRpoint). The tick handler then routes each line by
' its prefix and by the reply kind sDataSndRet of the command in flight. Once the link is idle it
' sends the next command from the sData and sDataRet ring, while sDataFlag, sRetCnt and sRetTime
' track the send state and the NAK and timeout retries. The comMoniDisp On methods light the
' traffic, ACK and NAK labels, and comMoniControl counts each one down to blank; a nonzero
' pCommErrorFlg makes the next tick close the port and show an error.
Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Appends "com:data" to the communication log list and swallows any exception, so logging
    ''' never breaks the timer-driven receive path that calls it.
    ''' </summary>
    Private Sub funcDebugComDisp(ByVal com As String, ByVal data As String)

        Try
            pLogComForm.ListBoxComLog.Items.Add(com & ":" & data)
            ' Selecting the last index scrolls the list so the newest entry stays visible.
            pLogComForm.ListBoxComLog.SelectedIndex = pLogComForm.ListBoxComLog.Items.Count - 1
        Catch ex As Exception
            Exit Sub
        End Try

    End Sub

    ''' <summary>
    ''' Uses the same pattern as funcDebugComDisp but writes to the error list; the reply path calls
    ''' it with strMode "NAK" and the unanswered command once the NAK retries are used up.
    ''' </summary>
    Private Sub funcLogComErr(ByVal strMode As String, ByVal strData As String)

        Try
            pLogComForm.ListBoxComError.Items.Add(strMode & ":" & strData)
            pLogComForm.ListBoxComError.SelectedIndex = pLogComForm.ListBoxComError.Items.Count - 1
        Catch ex As Exception
            Exit Sub
        End Try

    End Sub

    ''' <summary>
    ''' Moves every byte waiting on SerialPort1 into complete lines. The field rcvData keeps its
    ''' partial text between calls, so a line split across two ticks is joined. A CR stores the line
    ''' at rData(rDataWpoint), an LF is dropped, and any other byte is appended. Example: the bytes
    ''' A, T, 0, 5, CR, LF store the line "AT05" and leave rcvData empty. Any exception sets
    ''' pCommErrorFlg to 4, and the next TimerComCont tick turns that into a port close and a
    ''' receive error message.
    ''' </summary>
    Private Sub commReceive()

        Dim data As String
        Dim loopCnt As Integer
        Dim err As Exception
        Dim byteNo As Integer

        Try
            ' The count is read once, so bytes that arrive during the loop are left for the next
            ' tick, and the loop reads exactly this many bytes.
            byteNo = SerialPort1.BytesToRead

            ' Lights the traffic lamp only when something arrived; comMoniControl blanks it after
            ' five of its calls.
            If byteNo >= 1 Then comMoniDispOn()

            For loopCnt = 1 To byteNo

                ' Each byte becomes one character through Chr, so every byte is handled as a
                ' separate character.
                data = Chr(SerialPort1.ReadByte)

                ' Only a CR ends a line. A CR LF pair gives one line because the LF is dropped,
                ' and a lone LF never ends a line.
                If data = vbCr Then
                    ' A CR with nothing before it stores an empty line, which the dispatcher
                    ' treats as an ACK.
                    rData(rDataWpoint) = rcvData
                    rcvData = ""
                    ' The write index wraps after 32764, so the ring uses indices 0 to 32764.
                    ' Example: a line stored at 32764 sends the next line to index 0.
                    If rDataWpoint >= 32764 Then
                        rDataWpoint = 0
                    Else
                        rDataWpoint += 1
                    End If
                ElseIf data <> vbLf Then
                    rcvData &= data
                End If
            Next

        Catch err
            pCommErrorFlg = 4
        End Try

    End Sub

    ''' <summary>
    ''' Counts down the three lamps. Each On method sets its counter to 5, each call here lowers a
    ''' nonzero counter by one, and the label is blanked when the counter reaches 0. Example: after
    ''' comMoniDispAckOn, the fifth call takes pComMoniDispAckCnt from 1 to 0 and clears
    ''' LabelComACK. It runs once per tick and again every 21 lines routed, so the lamps still go
    ''' out during a long burst.
    ''' </summary>
    Private Sub comMoniControl()

        Try

            ' A counter of zero means the lamp is already off; skipping it keeps the counter from
            ' going negative.
            If pComMoniDispCnt <> 0 Then
                pComMoniDispCnt -= 1
                If pComMoniDispCnt <= 0 Then
                    LabelCom.Text = ""
                End If
            End If

            If pComMoniDispAckCnt <> 0 Then
                pComMoniDispAckCnt -= 1
                If pComMoniDispAckCnt <= 0 Then
                    LabelComACK.Text = ""
                End If
            End If

            If pComMoniDispNakCnt <> 0 Then
                pComMoniDispNakCnt -= 1
                If pComMoniDispNakCnt <= 0 Then
                    LabelComNAK.Text = ""
                End If
            End If

        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Lights the traffic lamp and restarts its five-call countdown, so repeated arrivals keep it
    ''' lit.
    ''' </summary>
    Public Sub comMoniDispOn()

        Try
            pComMoniDispCnt = 5
            LabelCom.Text = "●"
        Catch ex As Exception
            Exit Sub
        End Try

    End Sub

    ''' <summary>
    ''' Blanks the lamp at once; a zero counter makes comMoniControl leave it alone.
    ''' </summary>
    Public Sub comMoniDispOff()

        Try
            pComMoniDispCnt = 0
            LabelCom.Text = ""
        Catch ex As Exception
            Exit Sub
        End Try

    End Sub

    ''' <summary>
    ''' The ACK lamp works the same way; the dispatcher lights it when an empty reply line arrives.
    ''' </summary>
    Public Sub comMoniDispAckOn()

        Try
            pComMoniDispAckCnt = 5
            LabelComACK.Text = "●"
        Catch ex As Exception
            Exit Sub
        End Try

    End Sub

    ''' <summary>
    ''' Blanks the ACK lamp at once and stops its countdown.
    ''' </summary>
    Public Sub comMoniDispAckOff()

        Try
            pComMoniDispAckCnt = 0
            LabelComACK.Text = ""
        Catch ex As Exception
            Exit Sub
        End Try

    End Sub

    ''' <summary>
    ''' The NAK lamp works the same way; the dispatcher lights it for replies that start with "?".
    ''' </summary>
    Public Sub comMoniDispNakOn()

        Try
            pComMoniDispNakCnt = 5
            LabelComNAK.Text = "●"
        Catch ex As Exception
            Exit Sub
        End Try

    End Sub

    ''' <summary>
    ''' Blanks the NAK lamp at once and stops its countdown.
    ''' </summary>
    Public Sub comMoniDispNakOff()

        Try
            pComMoniDispNakCnt = 0
            LabelComNAK.Text = ""
        Catch ex As Exception
            Exit Sub
        End Try

    End Sub

    ''' <summary>
    ''' Runs the whole link loop. It disables its own timer on entry so that a long pass, including
    ''' the 50 ms sleep before a NAK resend, cannot overlap the next tick. It re-enables the timer
    ''' at the end only while pComOpen is True. With no error flag it runs four stages in order:
    ''' count down the lamps, read the port, route every unread line, then either count down the
    ''' reply timeout or send the next queued command. A set error flag instead closes the port and
    ''' resets the displays.
    ''' </summary>
    Private Sub TimerComCont_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerComCont.Tick
        Dim cnt As Integer
        Dim n As String
        Dim err As Exception

        ' cnt counts the lines routed, so the lamps can be counted down during long bursts.
        cnt = 0

        Try
            TimerComCont.Enabled = False

            ' The error branch below gives flag 2 the open message, 3 the send message, 4 the
            ' receive message, and any other nonzero value a general message.
            If pCommErrorFlg = 0 Then

                comMoniControl()

                ' Must run before the pointer test so lines completed in this tick are routed in
                ' the same pass.
                commReceive()

                ' Equal pointers mean no complete line is waiting, so the tick goes to the timeout
                ' countdown instead.
                If rDataWpoint <> rDataRpoint Then
                    Do

                        ' cnt rises from 1 to 20 and the 21st line resets it, so comMoniControl
                        ' runs once for every 21 lines. Example: a burst of 42 lines counts the
                        ' lamps down twice inside the loop.
                        If cnt = 20 Then
                            cnt = 0
                            comMoniControl()
                        Else
                            cnt += 1
                        End If

                        ' sDataFlag 0 means no command is waiting for a reply, so this line was
                        ' not asked for. It is handled once, and the jump at the end of the branch
                        ' skips any other lines read in the same tick.
                        If sDataFlag = 0 Then
                            ' Trim removes surrounding spaces before the prefix and length tests.
                            n = Trim(rData(rDataRpoint))
                            comLogRcvdOut(n)
                            ' While pCommLmFlg is set, a line of 19 or more characters is routed
                            ' by prefix. LM goes to comLmDataSet, clears the flag and sets
                            ' pCommLmCnt to 3. LC goes to the bank search when the last reply kind
                            ' was 3 and to funcLcAutoCheck otherwise. Any other long line is only
                            ' logged as "R1".
                            If pCommLmFlg Then
                                If n.Length >= 19 Then
                                    If Mid(n, 1, 2) = "LM" Then
                                        comLmDataSet(n)
                                        pCommLmFlg = False
                                        pCommLmCnt = 3
                                    ElseIf Mid(n, 1, 2) = "LC" Then
                                        If sDataSndRet = 3 Then
                                            funcComSearchBank(n)
                                        Else
                                            funcLcAutoCheck(n)
                                        End If
                                    Else
                                        funcDebugComDisp("R1", n)
                                    End If
                                ElseIf n.Length >= 2 Then
                                    If n.Length >= 4 And Mid(n, 1, 2) = "AT" Then
                                        attDataSet(n)
                                    Else
                                        funcDebugComDisp("R", n)
                                        If Mid(n, 1, 1) = "?" Then
                                            n = "?"
                                            comMoniDispNakOn()
                                        End If
                                    End If
                                Else
                                    ' A line shorter than two characters is logged, and an empty
                                    ' one lights the ACK lamp.
                                    funcDebugComDisp("R", n)
                                    If n = "" Then
                                        comMoniDispAckOn()
                                    End If
                                End If
                            Else
                                ' With pCommLmFlg off, such lines are logged. An empty one lights
                                ' the ACK lamp, and when the last reply kind was 3 the line goes
                                ' to funcComSearchBank so bank scan data is still taken in.
                                funcDebugComDisp("R", n)
                                If n = "" Then
                                    comMoniDispAckOn()
                                ElseIf sDataSndRet = 3 Then
                                    funcComSearchBank(n)
                                End If
                            End If
                            ' Moves the read pointer up to the write pointer, which drops the
                            ' other lines of this tick and ends the Do loop.
                            rDataRpoint = rDataWpoint
                        Else
                            ' Reply path, taken while a command is being sent or awaits its
                            ' answer; every line is logged and passed to comLogRcvdOut before
                            ' matching.
                            n = Trim(rData(rDataRpoint))
                            funcDebugComDisp("R", n)
                            comLogRcvdOut(n)

                            If n.Length >= 2 Then
                                ' Any reply that starts with "?" becomes exactly "?", so the NAK
                                ' test below is a plain equality.
                                If Mid(n, 1, 1) = "?" Then
                                    n = "?"
                                    comMoniDispNakOn()
                                End If
                            End If

                            ' sDataFlag reaches 2 only after commSend has returned, so lines read
                            ' while sDataFlag is 1 are only logged and skipped.
                            If sDataFlag >= 2 Then
                                Select Case sDataSndRet
                                    ' Kind 3 is the bank search, where replies keep coming in.
                                    ' Nothing is retried or completed here: AT lines go to
                                    ' attDataSet and all others go to funcComSearchBank.
                                    Case 3
                                        If n.Length >= 4 And Mid(n, 1, 2) = "AT" Then
                                            ' openFlag is set True both before and after each
                                            ' handler call, so it is True while the handler runs
                                            ' and stays True whatever the handler does to it.
                                            pFormVFOMode.openFlag = True
                                            attDataSet(n)
                                            pFormVFOMode.openFlag = True
                                        Else
                                            funcComSearchBank(n)
                                        End If
                                    ' Kind 4 takes only AT lines of at least 20 characters; any
                                    ' other line is used up with no action.
                                    Case 4
                                        If n.Length >= 20 Then
                                            If Mid(n, 1, 2) = "AT" Then
                                                pFormVFOMode.openFlag = True
                                                attDataSet(n)
                                                pFormVFOMode.openFlag = True
                                            End If
                                        End If
                                    ' Kind 5 uses up lines with no action, and like kinds 3 and 4
                                    ' it is left out of the timeout countdown.
                                    Case 5
                                    Case Else
                                        ' A NAK for any kind but 2 uses one retry. sRetCnt starts
                                        ' at 5, so the first four NAKs each resend the command
                                        ' after a 50 ms pause and a fresh 240-tick timeout. The
                                        ' fifth NAK logs the command to the error list and ends it
                                        ' through func35GRComRcvOk.
                                        If sDataSndRet <> 2 And n = "?" Then
                                            sRetCnt -= 1
                                            If sRetCnt <= 0 Then
                                                funcLogComErr("NAK", sDataSnd)
                                                func35GRComRcvOk()
                                            Else
                                                Threading.Thread.Sleep(50)
                                                commSend(sDataSnd)
                                                sRetTime = 240
                                            End If
                                        Else
                                            ' Otherwise the reply is matched by kind. A line that
                                            ' does not match is used up, and the command keeps
                                            ' waiting for a valid reply or its timeout.
                                            Select Case sDataSndRet
                                                Case 0
                                                    ' Kind 0 ends only on a bare ACK, which is an empty
                                                    ' line.
                                                    If n = "" Then
                                                        func35GRComRcvOk()
                                                        comMoniDispAckOn()
                                                    End If
                                                Case 2
                                                    ' Kind 2 takes either an ACK or a NAK as its end,
                                                    ' which is why it is left out of the NAK retry test
                                                    ' above.
                                                    If n = "" Or n = "?" Then
                                                        func35GRComRcvOk()
                                                    End If
                                                Case 6

                                                    ' Kinds 6 to 23 share one pattern. A minimum length
                                                    ' makes sure there is data after the two-character
                                                    ' prefix, and the prefix must equal sDataSnd before
                                                    ' the handler runs and func35GRComRcvOk ends the
                                                    ' command. Because Mid takes two characters, only a
                                                    ' two-character sDataSnd can match.
                                                    If n.Length < 3 Then
                                                        Exit Select
                                                    End If

                                                    If Mid(n, 1, 2) = sDataSnd Then
                                                        pFormVFOMode.openFlag = True
                                                        ' Kinds 6 and 7 differ only in the True or False
                                                        ' passed to vfoDataLoopSet.
                                                        vfoDataLoopSet(n, True)
                                                        func35GRComRcvOk()
                                                        pFormVFOMode.openFlag = True
                                                    End If
                                                Case 7

                                                    If n.Length < 3 Then
                                                        Exit Select
                                                    End If

                                                    If Mid(n, 1, 2) = sDataSnd Then
                                                        pFormVFOMode.openFlag = True
                                                        vfoDataLoopSet(n, False)
                                                        func35GRComRcvOk()
                                                        pFormVFOMode.openFlag = True
                                                    End If
                                                Case 8

                                                    If n.Length < 3 Then
                                                        Exit Select
                                                    End If

                                                    If Mid(n, 1, 2) = sDataSnd Then
                                                        pFormVFOMode.openFlag = True
                                                        mdDataSet(n)
                                                        func35GRComRcvOk()
                                                        pFormVFOMode.openFlag = True
                                                    End If
                                                Case 9
                                                    ' Kind 9 matches any line of at least 11 characters
                                                    ' that starts with "V", not the command that was
                                                    ' sent.
                                                    If n.Length < 11 Then
                                                        Exit Select
                                                    End If
                                                    If Mid(n, 1, 1) = "V" Then
                                                        pFormVFOMode.openFlag = True
                                                        rfDataLoopSet(n)
                                                        func35GRComRcvOk()
                                                        pFormVFOMode.openFlag = True
                                                    End If
                                                Case 10
                                                    If n.Length < 8 Then
                                                        Exit Select
                                                    End If
                                                    ' Kind 10 needs at least 8 characters and also
                                                    ' accepts a reply that starts with "SJ", even if a
                                                    ' different command was sent.
                                                    If Mid(n, 1, 2) = sDataSnd Or Mid(n, 1, 2) = "SJ" Then
                                                        pFormVFOMode.openFlag = True
                                                        stepDataSet(n)
                                                        func35GRComRcvOk()
                                                        pFormVFOMode.openFlag = True
                                                    End If
                                                Case 11
                                                    If n.Length < 3 Then
                                                        Exit Select
                                                    End If

                                                    If Mid(n, 1, 2) = sDataSnd Then
                                                        pFormVFOMode.openFlag = True
                                                        attDataSet(n)
                                                        func35GRComRcvOk()
                                                        pFormVFOMode.openFlag = True
                                                    End If

                                                ' Kind 12 also recalculates the volume dial position
                                                ' and starts its redraw timer once the command has
                                                ' ended.
                                                Case 12

                                                    If n.Length < 4 Then Exit Select
                                                    If Mid(n, 1, 2) = sDataSnd Then
                                                        pFormVFOMode.openFlag = True
                                                        volDataSet(n)
                                                        func35GRComRcvOk()
                                                        volPointCalc()
                                                        TimerDialVolDraw.Enabled = True
                                                        pFormVFOMode.openFlag = True
                                                    End If

                                                Case 13

                                                    If n.Length < 3 Then
                                                        Exit Select
                                                    End If

                                                    If Mid(n, 1, 2) = sDataSnd Then
                                                        pFormVFOMode.openFlag = True
                                                        ' AM and RQ share kind 13; the prefix tells them apart.
                                                        If Mid(n, 1, 2) = "RQ" Then
                                                            squeNoiseDataSet(n)
                                                        Else
                                                            muteDataSet(n)
                                                        End If
                                                        func35GRComRcvOk()
                                                        pFormVFOMode.openFlag = True
                                                    End If

                                                Case 14

                                                    If n.Length < 4 Then
                                                        Exit Select
                                                    End If

                                                    If Mid(n, 1, 2) = sDataSnd Then
                                                        pFormVFOMode.openFlag = True
                                                        squeLevelDataSet(n)
                                                        func35GRComRcvOk()
                                                        ' Kind 14 redraws the squelch dial only while
                                                        ' pGrSqueMode is set.
                                                        If pGrSqueMode Then
                                                            squePointCalc()
                                                            TimerDialSqueDraw.Enabled = True
                                                        End If
                                                    End If
                                                    ' This line is outside the prefix test, so it also
                                                    ' runs for a line that does not match.
                                                    pFormVFOMode.openFlag = True
                                                Case 15
                                                    If n.Length < 3 Then
                                                        Exit Select
                                                    End If

                                                    If Mid(n, 1, 2) = sDataSnd Then
                                                        pFormVFOMode.openFlag = True
                                                        rfAmpDataSet(n)
                                                        func35GRComRcvOk()
                                                        pFormVFOMode.openFlag = True
                                                    End If
                                                Case 16

                                                    If n.Length < 3 Then
                                                        Exit Select
                                                    End If

                                                    If Mid(n, 1, 2) = sDataSnd Then
                                                        pFormVFOMode.openFlag = True
                                                        ifbwDataSet(n)
                                                        func35GRComRcvOk()
                                                        pFormVFOMode.openFlag = True
                                                    End If
                                                Case 17

                                                    If n.Length < 3 Then
                                                        Exit Select
                                                    End If

                                                    If Mid(n, 1, 2) = sDataSnd Then
                                                        pFormVFOMode.openFlag = True
                                                        hpfDataSet(n)
                                                        func35GRComRcvOk()
                                                        pFormVFOMode.openFlag = True
                                                    End If

                                                Case 18

                                                    If n.Length < 3 Then
                                                        Exit Select
                                                    End If

                                                    If Mid(n, 1, 2) = sDataSnd Then
                                                        pFormVFOMode.openFlag = True
                                                        lpfDataSet(n)
                                                        func35GRComRcvOk()
                                                        pFormVFOMode.openFlag = True
                                                    End If
                                                Case 19

                                                    If n.Length < 3 Then
                                                        Exit Select
                                                    End If

                                                    If Mid(n, 1, 2) = sDataSnd Then
                                                        pFormVFOMode.openFlag = True
                                                        deEmphasisDataSet(n)
                                                        func35GRComRcvOk()
                                                        pFormVFOMode.openFlag = True
                                                    End If

                                                Case 20

                                                    If n.Length < 3 Then
                                                        Exit Select
                                                    End If

                                                    If Mid(n, 1, 2) = sDataSnd Then
                                                        pFormVFOMode.openFlag = True
                                                        agcDataSet(n)
                                                        func35GRComRcvOk()
                                                        pFormVFOMode.openFlag = True
                                                    End If

                                                Case 21

                                                    If n.Length < 5 Then
                                                        Exit Select
                                                    End If

                                                    If Mid(n, 1, 2) = sDataSnd Then
                                                        pFormVFOMode.openFlag = True
                                                        dtDataSet(n)
                                                        func35GRComRcvOk()
                                                        pFormVFOMode.openFlag = True
                                                    End If

                                                Case 22

                                                    If n.Length < 3 Then
                                                        Exit Select
                                                    End If

                                                    If Mid(n, 1, 2) = sDataSnd Then
                                                        pFormVFOMode.openFlag = True
                                                        ppDataSet(n)
                                                        func35GRComRcvOk()
                                                        pFormVFOMode.openFlag = True
                                                    End If

                                                Case 23

                                                    If n.Length < 3 Then
                                                        Exit Select
                                                    End If

                                                    If Mid(n, 1, 2) = sDataSnd Then
                                                        pFormVFOMode.openFlag = True
                                                        cwDataSet(n)
                                                        func35GRComRcvOk()
                                                        pFormVFOMode.openFlag = True
                                                    End If

                                                ' Kind 30 needs at least 8 characters and compares
                                                ' four, so it matches only when sDataSnd is four
                                                ' characters long.
                                                Case 30

                                                    If n.Length < 8 Then
                                                        Exit Select
                                                    End If

                                                    If Mid(n, 1, 4) = sDataSnd Then
                                                        pFormVFOMode.openFlag = True
                                                        srDataSet(n)
                                                        func35GRComRcvOk()
                                                        pFormVFOMode.openFlag = True
                                                    End If

                                                ' Kind 40 uses up lines with no action.
                                                Case 40

                                                ' Kind 99 only watches for an LM line of 19 or more
                                                ' characters and calls no completion here, so it
                                                ' takes part in the timeout countdown like any other
                                                ' kind outside 3, 4 and 5.
                                                Case 99
                                                    If n.Length >= 19 Then
                                                        If Mid(n, 1, 2) = "LM" Then
                                                            comLmDataSet(n)
                                                            pCommLmFlg = False
                                                            pCommLmCnt = 3
                                                        End If
                                                    End If
                                            End Select
                                        End If
                                End Select
                            End If

                            ' Moves the read pointer on with the same wrap at 32764 as the write
                            ' side; the loop runs until the two meet.
                            If rDataRpoint >= 32764 Then
                                rDataRpoint = 0
                            Else
                                rDataRpoint += 1
                            End If
                        End If
                    Loop While rDataWpoint <> rDataRpoint
                Else
                    ' No new line this tick: while a command awaits its reply, sRetTime drops by
                    ' one per tick. Kinds 3, 4 and 5 do not count down.
                    If sDataFlag >= 2 And sRetTime >= 1 Then
                        Select Case sDataSndRet
                            Case 3
                            Case 4
                            Case 5
                            Case Else
                                sRetTime -= 1
                                ' Example: after a send sRetTime is 240. After 240 quiet ticks it
                                ' reaches 0, sRetCnt drops from 5 to 4, and the command is resent
                                ' with a fresh 240. On the fifth expiry sRetCnt reaches 0 and
                                ' comErrorSet is called instead.
                                If sRetTime = 0 Then
                                    sRetCnt -= 1
                                    If sRetCnt <= 0 Then
                                        comErrorSet()
                                    Else
                                        commSend(sDataSnd)
                                        sRetTime = 240
                                    End If
                                End If
                        End Select
                    End If
                End If

                ' The next command is taken from the send ring only when the link is idle, or
                ' while a kind 3 bank search is running, since a search must not hold up the
                ' queue.
                If (sDataSndRet = 3 Or sDataFlag = 0) And sDataWpoint <> sDataRpoint Then

                    sDataSnd = sData(sDataRpoint)
                    sDataSndRet = sDataRet(sDataRpoint)
                    ' Entries whose kind is at or above CSendKeyOnOff are not sent. Such an entry
                    ' records its kind in the three-level keyInputFlag history, turns the panels
                    ' and text input back on, redraws the dials, and returns the link to idle.
                    If sDataSndRet >= CSendKeyOnOff Then
                        ' The history shifts only when the kind changes, so repeated markers of
                        ' the same kind keep the older entries.
                        If Not keyInputFlag = sDataSndRet Then
                            keyInputBack2Flag = keyInputBack1Flag
                            keyInputBack1Flag = keyInputFlag
                            keyInputFlag = sDataSndRet
                            If sComMemChRcv Then dispComControlLockUnlock(True)
                        End If

                        PanelVol.Visible = True
                        PanelVol.Enabled = True
                        PanelControl.Enabled = True

                        PanelKeyBack.Visible = True
                        PanelKeyBack.Enabled = True

                        TextCommand.Enabled = True

                        PanelMater.Visible = True

                        TimerDialDraw.Enabled = True

                        volPointCalc()
                        TimerDialVolDraw.Enabled = True

                        squePointCalc()
                        TimerDialSqueDraw.Enabled = True

                        funcSearchBankTextComboSet()

                        textFocusSet()

                        ' Clearing the command and the retry state leaves the next tick free to
                        ' send.
                        sDataSnd = ""
                        sDataFlag = 0

                        sRetCnt = 0
                        sRetTime = 0
                    Else
                        ' A real command records CSendKeyCom in the history with the same shift
                        ' before it is sent.
                        If Not keyInputFlag = CSendKeyCom Then
                            keyInputBack2Flag = keyInputBack1Flag
                            keyInputBack1Flag = keyInputFlag
                            keyInputFlag = CSendKeyCom
                        End If

                        ' sDataFlag is 1 while commSend runs and 2 afterwards, and only a value of
                        ' 2 lets the reply path complete or retry the command.
                        sDataFlag = 1
                        commSend(sDataSnd)
                        sDataFlag = 2

                        ' Gives five attempts in all, each allowed 240 quiet ticks.
                        sRetCnt = 5
                        sRetTime = 240

                    End If

                    ' The send ring wraps after 1200, so it uses indices 0 to 1200.
                    If sDataRpoint >= 1200 Then
                        sDataRpoint = 0
                    Else
                        sDataRpoint += 1
                    End If
                    ' Drops received lines that have not been read yet, so lines that came in
                    ' before this send are not matched against it.
                    rDataRpoint = rDataWpoint
                Else
                    ' A negative sDataFlag holds the queue back. It rises by one per tick, and
                    ' sending resumes at 0 unless kind 3 is active. Example: a value of -3 holds
                    ' back the next send for three ticks.
                    If sDataFlag < 0 Then
                        sDataFlag += 1
                    End If
                End If

                ' The timer is re-armed only while the port is open; otherwise the loop stops
                ' here.
                If pComOpen = True Then
                    TimerComCont.Enabled = True
                End If
            Else
                ' Error path: closes the port, shows the message for the flag, and clears the
                ' search and display state; the timer is not re-armed here.
                funcComClose()
                If pCommErrorFlg = 3 Then
                    errDisp("伝送（送信）エラーが発生しました")
                ElseIf pCommErrorFlg = 4 Then
                    errDisp("伝送（受信）エラーが発生しました")
                ElseIf pCommErrorFlg = 2 Then
                    errDisp("伝送（オープン）エラーが発生しました")
                Else
                    errDisp("伝送エラーが発生しました")
                End If
                funcComCloseDisp()
                pComSearch = False
                funcComCloseMain()
                funcVFODispClear()
            End If

        Catch err

            ' An exception skips the rest of the pass but still re-arms the timer while the port
            ' is open, so the next tick carries on.
            If pComOpen = True Then
                TimerComCont.Enabled = True
            End If

        End Try

    End Sub

    ''' <summary>
    ''' Routes bank search replies. A line of 19 or more characters that starts with LC goes to
    ''' funcLcAutoCheck, and a shorter AT line of at least 4 characters goes to memScanDataSet. Any
    ''' other line is ignored, and that includes an AT line of 19 or more characters, because the
    ''' first length test takes it. rcvData has no declared type, so Length and Mid are bound at run
    ''' time.
    ''' </summary>
    Private Sub funcComSearchBank(ByVal rcvData)

        Try
            If rcvData.Length >= 19 Then
                If Mid(rcvData, 1, 2) = "LC" Then
                    funcLcAutoCheck(rcvData)
                    Exit Sub
                End If
            ElseIf rcvData.Length >= 4 And Mid(rcvData, 1, 2) = "AT" Then
                memScanDataSet(rcvData)
            End If

        Catch ex As Exception
            Exit Sub
        End Try

    End Sub

    ''' <summary>
    ''' Ends an LC reply. The Boolean from normalDataSet decides whether the line was accepted.
    ''' During a bank search (pComSearch) the finish waits for TimerBankUpDownOK; otherwise
    ''' func35GRComRcvOk runs at once.
    ''' </summary>
    Public Sub funcLcAutoCheck(ByVal rcvData As String)

        Try
            If normalDataSet(rcvData) Then
                If pComSearch Then
                    TimerBankUpDownOK.Enabled = True
                Else
                    func35GRComRcvOk()
                End If
            End If

        Catch ex As Exception
            Exit Sub
        End Try

    End Sub

    ''' <summary>
    ''' Runs once: it disables itself first, then turns the bank up and down buttons back on, hides
    ''' the searching label and stops TimerSearching.
    ''' </summary>
    Private Sub TimerBankUpDownOK_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerBankUpDownOK.Tick

        Try
            TimerBankUpDownOK.Enabled = False
            ButtonBankUP.Enabled = True
            ButtonBankDOWN.Enabled = True
            LabelSearching.Visible = False
            TimerSearching.Enabled = False

        Catch ex As Exception
            Exit Sub
        End Try

    End Sub

End Class
