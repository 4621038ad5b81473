' Lets the user change several device settings held in form fields (pGrHpf, pGrLpf, pGrDeEmphasis,
' pGrAgc, pGrDelayTime, pGrPpOnOff, pGrCw). A setting can be picked from a context menu, whose
' item Tag holds the value, or stepped by clicking a label, which moves it to the next value and
' wraps around. A change is made only while pComOpen is True and pComSearch is False, and it
' always follows the same order: store the value, call func35GRComDataSet with a two-letter prefix
' plus the value and 0, call it again with an empty string and CSendKeyAll, refresh the display,
' and log the same text. textFocusSet then returns focus to the frequency box or the command box,
' depending on pDispVFOMode. A few small handlers blink a searching label, show a version label on
' hover, and reveal LabelInLm after two double-clicks.
Option Strict On
Imports System.Windows.Forms
Imports System
Imports System.IO.Ports


Partial Public Class MainForm
    Inherits System.Windows.Forms.Form


#Region "フォームメニュー"
    ''' <summary>
    ''' The clicked item's Tag is converted with CShort, so every item needs a Tag that converts to
    ''' Short; if it does not, the exception goes to the catch, which only restores focus, and
    ''' nothing is sent. Picking the value already in pGrHpf sends nothing.
    ''' </summary>
    Private Sub ContextMenuStripHpf_ItemClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles ContextMenuStripHpf.ItemClicked

        Try

            ' When the port is closed or pComSearch is True, the click only restores focus below.
            If pComOpen = True And pComSearch = False Then

                Dim lToolItems As ToolStripMenuItem
                Dim lHpf As Short

                lToolItems = CType(e.ClickedItem, ToolStripMenuItem)
                lHpf = CShort(lToolItems.Tag)

                If pGrHpf <> lHpf Then
                    pGrHpf = lHpf

                    ' Every change in this file makes this pair of calls in this order: first the
                    ' prefixed command text with 0, then an empty string with CSendKeyAll.
                    func35GRComDataSet("HP" & pGrHpf.ToString, 0)
                    func35GRComDataSet("", CSendKeyAll)
                    viewHpfDataDisp(pGrHpf)
                    opeLogOut("HP" & pGrHpf.ToString)
                End If

            End If

            Me.textFocusSet()

        Catch ex As Exception
            textFocusSet()
        End Try

    End Sub
    ''' <summary>
    ''' Steps pGrHpf through 0, 1, 2, 3 and back to 0; for example 3 becomes 0 and "HP0" is sent. It
    ''' sends even though the value always changes, and it clears the two pDebug flags first.
    ''' </summary>
    Private Sub funcHpfChange()

        Try

            ' Clearing both flags means the double-click reveal of LabelInLm must start over after
            ' any stepped change; menu picks leave the flags alone.
            pDebug1 = False
            pDebug2 = False

            If pComOpen = True And pComSearch = False Then

                ' Using >= rather than = also wraps a value above 3, such as one set from a menu
                ' Tag, back to 0.
                If pGrHpf >= 3 Then
                    pGrHpf = 0
                Else
                    pGrHpf = CShort(pGrHpf + 1)
                End If

                func35GRComDataSet("HP" & pGrHpf.ToString, 0)
                func35GRComDataSet("", CSendKeyAll)
                viewHpfDataDisp(pGrHpf)
                opeLogOut("HP" & pGrHpf.ToString)

            End If

            Me.textFocusSet()

        Catch ex As Exception
            textFocusSet()
        End Try

    End Sub

    ''' <summary>
    ''' This label and LabelLpf both step the value through funcLpfChange.
    ''' </summary>
    Private Sub LabelDispVfoLpfMsg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelDispVfoLpfMsg.Click

        Try
            funcLpfChange()
        Catch ex As Exception
            textFocusSet()
        End Try

    End Sub
    Private Sub LabelLpf_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelLpf.Click

        Try
            funcLpfChange()
        Catch ex As Exception
            textFocusSet()
        End Try

    End Sub
    Private Sub ContextMenuStripLpf_ItemClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles ContextMenuStripLpf.ItemClicked

        Try

            If pComOpen = True And pComSearch = False Then

                Dim lToolItems As ToolStripMenuItem
                Dim lLpf As Short

                lToolItems = CType(e.ClickedItem, ToolStripMenuItem)
                lLpf = CShort(lToolItems.Tag)

                If pGrLpf <> lLpf Then
                    pGrLpf = lLpf

                    func35GRComDataSet("LP" & pGrLpf.ToString, 0)
                    func35GRComDataSet("", CSendKeyAll)
                    viewLpfDataDisp(pGrLpf)
                    opeLogOut("LP" & pGrLpf.ToString)
                End If

            End If

            Me.textFocusSet()

        Catch ex As Exception
            textFocusSet()
        End Try


    End Sub
    ''' <summary>
    ''' Same 0 to 3 cycle as funcHpfChange, applied to pGrLpf with the "LP" prefix; for example 2
    ''' becomes 3 and "LP3" is sent.
    ''' </summary>
    Private Sub funcLpfChange()

        Try

            pDebug1 = False
            pDebug2 = False

            If pComOpen = True And pComSearch = False Then

                If pGrLpf >= 3 Then
                    pGrLpf = 0
                Else
                    pGrLpf = CShort(pGrLpf + 1)
                End If

                func35GRComDataSet("LP" & pGrLpf.ToString, 0)
                func35GRComDataSet("", CSendKeyAll)
                viewLpfDataDisp(pGrLpf)
                opeLogOut("LP" & pGrLpf.ToString)

            End If

            Me.textFocusSet()

        Catch ex As Exception
            textFocusSet()
        End Try

    End Sub
    ''' <summary>
    ''' This label and LabelDeEmphasis both step the value through funcDeEmphasisChange.
    ''' </summary>
    Private Sub LabelDispVfoDeEmphasisMsg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelDispVfoDeEmphasisMsg.Click

        Try
            funcDeEmphasisChange()
        Catch ex As Exception
            textFocusSet()
        End Try

    End Sub
    Private Sub LabelDeEmphasis_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelDeEmphasis.Click

        Try
            funcDeEmphasisChange()
        Catch ex As Exception
            textFocusSet()
        End Try

    End Sub
    Private Sub ContextMenuStripDeEmphasis_ItemClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles ContextMenuStripDeEmphasis.ItemClicked


        Try

            If pComOpen = True And pComSearch = False Then

                Dim lToolItems As ToolStripMenuItem
                Dim lDeEmphasis As Short

                lToolItems = CType(e.ClickedItem, ToolStripMenuItem)
                lDeEmphasis = CShort(lToolItems.Tag)

                If pGrDeEmphasis <> lDeEmphasis Then
                    pGrDeEmphasis = lDeEmphasis


                    func35GRComDataSet("EN" & pGrDeEmphasis.ToString, 0)
                    func35GRComDataSet("", CSendKeyAll)
                    viewDeEmphasisDataDisp(pGrDeEmphasis)
                    opeLogOut("EN" & pGrDeEmphasis.ToString)
                End If

            End If

            Me.textFocusSet()

        Catch ex As Exception
            textFocusSet()
        End Try

    End Sub
    ''' <summary>
    ''' Five-step cycle 0 to 4 for pGrDeEmphasis; 4 wraps to 0 and sends "EN0".
    ''' </summary>
    Private Sub funcDeEmphasisChange()

        Try

            pDebug1 = False
            pDebug2 = False

            If pComOpen = True And pComSearch = False Then

                If pGrDeEmphasis >= 4 Then
                    pGrDeEmphasis = 0
                Else
                    pGrDeEmphasis = CShort(pGrDeEmphasis + 1)
                End If

                func35GRComDataSet("EN" & pGrDeEmphasis.ToString, 0)
                func35GRComDataSet("", CSendKeyAll)
                viewDeEmphasisDataDisp(pGrDeEmphasis)
                opeLogOut("EN" & pGrDeEmphasis.ToString)

            End If

            Me.textFocusSet()

        Catch ex As Exception
            textFocusSet()
        End Try

    End Sub
    ''' <summary>
    ''' This label and LabelAgc both step the value through funcAgcChange.
    ''' </summary>
    Private Sub LabelDispVfoAgcMsg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelDispVfoAgcMsg.Click

        Try
            funcAgcChange()
        Catch ex As Exception
            textFocusSet()
        End Try

    End Sub
    Private Sub LabelAgc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelAgc.Click

        Try
            funcAgcChange()
        Catch ex As Exception
            textFocusSet()
        End Try

    End Sub
    ''' <summary>
    ''' The menu pick depends on pGrMode, checked below.
    ''' </summary>
    Private Sub ContextMenuStripAgc_ItemClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles ContextMenuStripAgc.ItemClicked


        Try

            If pComOpen = True And pComSearch = False Then

                Dim lToolItems As ToolStripMenuItem
                Dim lAgc As Short

                lToolItems = CType(e.ClickedItem, ToolStripMenuItem)
                lAgc = CShort(lToolItems.Tag)

                ' When pGrMode is 0, only 1 and 3 are accepted. Any other Tag is replaced by the
                ' current pGrAgc, so the next check sees no change and nothing is sent. Example:
                ' pGrAgc is 1 and the clicked Tag is 2, so lAgc becomes 1 and no command goes out.
                If pGrMode = 0 Then
                    If lAgc <> 1 And lAgc <> 3 Then
                        lAgc = pGrAgc
                    End If
                End If

                If pGrAgc <> lAgc Then
                    pGrAgc = lAgc

                    func35GRComDataSet("AC" & pGrAgc.ToString, 0)
                    func35GRComDataSet("", CSendKeyAll)
                    viewAgcDataDisp(pGrAgc)
                    opeLogOut("AC" & pGrAgc.ToString)
                End If

            End If

            Me.textFocusSet()

        Catch ex As Exception
            textFocusSet()
        End Try

    End Sub
    ''' <summary>
    ''' With pGrMode 0 the value toggles between 1 and 3, and any value other than 1 becomes 1 (0
    ''' gives 1, 1 gives 3, 3 gives 1). In any other mode it cycles 0 to 3 like the filters.
    ''' </summary>
    Private Sub funcAgcChange()

        Try

            pDebug1 = False
            pDebug2 = False

            If pComOpen = True And pComSearch = False Then

                If pGrMode = 0 Then
                    If pGrAgc = 1 Then
                        pGrAgc = 3
                    Else
                        pGrAgc = 1
                    End If
                Else
                    If pGrAgc >= 3 Then
                        pGrAgc = 0
                    Else
                        pGrAgc = CShort(pGrAgc + 1)
                    End If
                End If


                func35GRComDataSet("AC" & pGrAgc.ToString, 0)
                func35GRComDataSet("", CSendKeyAll)
                viewAgcDataDisp(pGrAgc)
                opeLogOut("AC" & pGrAgc.ToString)

            End If

            Me.textFocusSet()

        Catch ex As Exception
            textFocusSet()
        End Try

    End Sub
    ''' <summary>
    ''' SelectedIndexChanged also fires when code sets SelectedIndex, so doing that while the port
    ''' is open sends a DT command as well.
    ''' </summary>
    Private Sub ComboDelayTime_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboDelayTime.SelectedIndexChanged

        Try
            funcDtChange()
        Catch ex As Exception
            textFocusSet()
        End Try

    End Sub
    Private Sub ComboDelayTime_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboDelayTime.Click

        Try
        Catch ex As Exception
        End Try

    End Sub
    Private Sub funcDtChange()

        Try

            pDebug1 = False
            pDebug2 = False

            If pComOpen = True And pComSearch = False Then

                ' The combo index is used directly as the value, so the order of the combo's items
                ' fixes what is sent. There is no check for an unchanged value here.
                pGrDelayTime = CShort(ComboDelayTime.SelectedIndex)

                ' Two-digit format: index 5 sends "DT05" and index 12 sends "DT12".
                func35GRComDataSet("DT" & pGrDelayTime.ToString("00"), 0)
                func35GRComDataSet("", CSendKeyAll)
                viewDtDataDisp(pGrDelayTime)
                opeLogOut("DT" & pGrDelayTime.ToString("00"))

            End If

            Me.textFocusSet()

        Catch ex As Exception
            textFocusSet()
        End Try

    End Sub
    ''' <summary>
    ''' Computes the opposite of pGrPpOnOff (0 gives 1, any other value gives 0) and leaves the port
    ''' guard and the send to funcPpOnOffChange.
    ''' </summary>
    Private Sub LabelDispPriorityReceive_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelDispPriorityReceive.Click


        Try

            Dim wGrPpOnOff As Short

            wGrPpOnOff = pGrPpOnOff
            If wGrPpOnOff = 0 Then
                wGrPpOnOff = 1
            Else
                wGrPpOnOff = 0
            End If

            funcPpOnOffChange(wGrPpOnOff)

        Catch ex As Exception
            textFocusSet()
        End Try

    End Sub
    ''' <summary>
    ''' Unlike the stepping functions, this one sends only when wPpOnOff differs from pGrPpOnOff.
    ''' The pDebug flags are still cleared either way.
    ''' </summary>
    Private Sub funcPpOnOffChange(ByVal wPpOnOff As Short)

        Try

            pDebug1 = False
            pDebug2 = False

            If pComOpen = True And pComSearch = False Then
                If pGrPpOnOff <> wPpOnOff Then

                    pGrPpOnOff = wPpOnOff

                    ' CStr and ToString give the same digits for a Short, so the sent text and the
                    ' logged text match.
                    func35GRComDataSet("PP" & CStr(wPpOnOff), 0)
                    func35GRComDataSet("", CSendKeyAll)
                    viewPpOnOffDataDisp(wPpOnOff)
                    opeLogOut("PP" & wPpOnOff.ToString)

                End If
            End If

            Me.textFocusSet()

        Catch ex As Exception
            textFocusSet()
        End Try

    End Sub

    ''' <summary>
    ''' This label and LabelCw both step the value through funcCwChange.
    ''' </summary>
    Private Sub LabelDispCw_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelDispCw.Click
        Try
            funcCwChange()
        Catch ex As Exception
            textFocusSet()
        End Try
    End Sub
    Private Sub LabelCw_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelCw.Click
        Try
            funcCwChange()
        Catch ex As Exception
            textFocusSet()
        End Try
    End Sub
    ''' <summary>
    ''' Same menu pattern as the filters, applied to pGrCw with the "CW" prefix.
    ''' </summary>
    Private Sub ContextMenuStripCw_ItemClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles ContextMenuStripCw.ItemClicked
        Try
            If pComOpen = True And pComSearch = False Then

                Dim lToolItems As ToolStripMenuItem
                Dim lCw As Short

                lToolItems = CType(e.ClickedItem, ToolStripMenuItem)
                lCw = CShort(lToolItems.Tag)

                If pGrCw <> lCw Then
                    pGrCw = lCw


                    func35GRComDataSet("CW" & pGrCw.ToString, 0)
                    func35GRComDataSet("", CSendKeyAll)
                    viewCwDataDisp(pGrCw)
                    opeLogOut("CW" & pGrCw.ToString)
                End If

            End If

            Me.textFocusSet()

        Catch ex As Exception
            textFocusSet()
        End Try
    End Sub
    ''' <summary>
    ''' Eight-step cycle 0 to 7 for pGrCw; 7 wraps to 0 and sends "CW0".
    ''' </summary>
    Private Sub funcCwChange()

        Try
            pDebug1 = False
            pDebug2 = False

            If pComOpen = True And pComSearch = False Then

                If pGrCw >= 7 Then
                    pGrCw = 0
                Else
                    pGrCw = CShort(pGrCw + 1)
                End If

                func35GRComDataSet("CW" & pGrCw.ToString, 0)
                func35GRComDataSet("", CSendKeyAll)
                viewCwDataDisp(pGrCw)
                opeLogOut("CW" & pGrCw.ToString)

            End If

            Me.textFocusSet()

        Catch ex As Exception
            textFocusSet()
        End Try
    End Sub

    ''' <summary>
    ''' With pDispVFOMode at 1, textFocusSet keeps returning focus to TextCommand instead of
    ''' TextVfoFreq.
    ''' </summary>
    Private Sub TextCommand_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextCommand.Click
        Try

            'パラメータモードに移行

            pDispVFOMode = 1

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Submits the typed command on Return.
    ''' </summary>
    Private Sub TextCommand_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextCommand.KeyDown
        Try

            Dim wfreq As String

            'パラメータモード中の送信部

            If buttonFlag = True Or baseButtonFlag = True Or keyInputFlag < CSendKeyAll Then
                ' Reached while buttonFlag or baseButtonFlag is set or keyInputFlag is below
                ' CSendKeyAll; the key is marked handled and focus is reset, so nothing is sent.
                e.Handled = True
                textFocusSet()
                Exit Sub
            End If


            ' Only Return acts; other keys fall through to normal text-box handling.
            Select Case e.KeyCode
                Case System.Windows.Forms.Keys.Return
                    ' Trimmed text goes to funcCommandSend, and a False result shows an error
                    ' message. Empty or whitespace-only text sends nothing. In every case the mode
                    ' returns to 0, which moves focus back to the frequency box, and the command
                    ' text is not cleared here.
                    wfreq = Trim(TextCommand.Text)
                    If wfreq <> "" Then
                        If funcCommandSend(wfreq) = False Then
                            errDisp("送信不可能なコマンドです")
                        End If
                    End If
                    pDispVFOMode = 0
                    Me.textFocusSet()
            End Select

        Catch ex As Exception
        End Try
    End Sub


    ''' <summary>
    ''' Mode 0 focuses TextVfoFreq and mode 1 focuses TextCommand, each only if that box is visible
    ''' and enabled, with ButtonButtonCom as the fallback. Any other pDispVFOMode value leaves focus
    ''' where it is. Nearly every handler and catch block in this file ends here.
    ''' </summary>
    Private Sub textFocusSet()

        Select Case pDispVFOMode
            Case 0
                If Me.TextVfoFreq.Visible = True And Me.TextVfoFreq.Enabled = True Then
                    Me.TextVfoFreq.Focus()
                Else
                    Me.ButtonButtonCom.Focus()
                End If
            Case 1
                If Me.TextCommand.Visible = True And Me.TextCommand.Enabled = True Then
                    Me.TextCommand.Focus()
                Else
                    Me.ButtonButtonCom.Focus()
                End If
        End Select
    End Sub


#End Region

    ''' <summary>
    ''' Each tick flips LabelSearching's visibility, so it blinks at the timer's interval.
    ''' </summary>
    Private Sub TimerSearching_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerSearching.Tick

        Try

            If Me.LabelSearching.Visible = True Then
                Me.LabelSearching.Visible = False
            Else
                Me.LabelSearching.Visible = True
            End If

        Catch ex As Exception
        End Try


    End Sub

    Private Sub LinkLabelVer_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LinkLabelVer.MouseMove
        Try
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Together with the hover handler, LabelProgVer is shown while the pointer rests on the
    ''' version link and hidden when it leaves.
    ''' </summary>
    Private Sub LinkLabelVer_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LinkLabelVer.MouseLeave
        Try

            Me.LabelProgVer.Visible = False

        Catch ex As Exception
        End Try

    End Sub

    Private Sub LinkLabelVer_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LinkLabelVer.MouseHover
        Try

            Me.LabelProgVer.Visible = True

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Mouse-up on the form or on the display labels below sends focus back, so keyboard input
    ''' keeps reaching the active text box.
    ''' </summary>
    Private Sub MainForm_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseUp
        Me.textFocusSet()
    End Sub
    Private Sub LabelVfoFreq_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LabelVfoFreq.MouseUp
        Me.textFocusSet()
    End Sub
    Private Sub LabelMHz_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LabelMHz.MouseUp
        Me.textFocusSet()
    End Sub
    Private Sub LabelLmLevel_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LabelLmLevel.MouseUp
        Me.textFocusSet()
    End Sub
    Private Sub LabelStepKHz_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LabelStepKHz.MouseUp
        Me.textFocusSet()
    End Sub
    Private Sub LabelDispVfoMsg1_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LabelDispVfoMsg1.MouseUp
        Me.textFocusSet()
    End Sub

    ''' <summary>
    ''' LabelInLm appears once both LabelBankMsg and LabelbaseMsg5 have been double-clicked, in
    ''' either order, with no stepped change in between, since those changes clear both flags.
    ''' Nothing here hides it again.
    ''' </summary>
    Private Sub LabelBankMsg_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelBankMsg.DoubleClick
        pDebug1 = True
        If pDebug1 = True And pDebug2 = True Then
            Me.LabelInLm.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Second half of the same reveal; this sets pDebug2 where the LabelBankMsg handler sets
    ''' pDebug1.
    ''' </summary>
    Private Sub LabelbaseMsg5_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelbaseMsg5.DoubleClick
        pDebug2 = True
        If pDebug1 = True And pDebug2 = True Then
            Me.LabelInLm.Visible = True
        End If
    End Sub


End Class
