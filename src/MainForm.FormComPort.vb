' Runs the main window's lifetime and its serial link. Loading fills the volume, squelch and delay
' lists, then starts the one-shot TimerOpen, which begins dial and meter drawing. Opening and
' closing the port run from one-shot timers that turn themselves off on their first tick. Closing
' stops the port timers, sends a power-off command and resets the receive buffer before the
' display is updated. pComOpen, baseButtonFlag and buttonFlag are shared guards, so closing the
' form or opening setup is refused while the port is open or a base operation runs. Commands go
' out one character at a time, followed by a carriage return.
Option Explicit On

Imports System.Threading
Imports System.IO.Ports

Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    Public WithEvents LabelCw As System.Windows.Forms.Label
    Public WithEvents ComboDelayTime As System.Windows.Forms.ComboBox
    Public WithEvents LabelCwSub As System.Windows.Forms.Label

    ''' <summary>
    ''' Closing is refused while the port is open or a base operation holds baseButtonFlag. When
    ''' pEndFlag is False the user must also confirm. Every periodic timer is then stopped before
    ''' the settings are saved and the child windows are closed, so no tick can touch a control that
    ''' is being disposed.
    ''' </summary>
    Private Sub MainForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        If pComOpen = True Or baseButtonFlag = True Then
            e.Cancel = True
            Exit Sub
        End If

        If pEndFlag = False Then
            If infoSelectDisp("プログラムを終了しますか") = XToolWin7DlalInfo.NO Then
                e.Cancel = True
                Exit Sub
            End If
        End If

        TimerComOpen.Enabled = False
        TimerComClose.Enabled = False
        TimerComCont.Enabled = False
        TimerComErr.Enabled = False
        TimerComLm.Enabled = False
        TimerSendRf.Enabled = False
        TimerDial.Enabled = False
        TimerDialDraw.Enabled = False           'DialCount-2
        TimerSignalMater.Enabled = False
        TimerDialVolDraw.Enabled = False
        TimerDialSqueDraw.Enabled = False
        TimerSearching.Enabled = False          'SearchingEdit
        LabelSearching.Enabled = False          'SearchingEdit
        SpectrumExeStop()
        initEditDataPut()

        pFormVFOMode.Close()

        pFormSearchBank.Close()

        pFormMemoryChannel.Close()
        pLogComForm.Close()

    End Sub

    ''' <summary>
    ''' If PrevInstance reports that another copy is running, End stops the process before any setup
    ''' is done.
    ''' </summary>
    Private Sub MainForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim cnt As Integer

        If (PrevInstance()) Then

            End

        End If

        '配置設定
        Dim myScreenTopLeft As New Point(0, 0)
        ' This records the bounds of the screen that contains point (0,0).
        currentScreenBound = Screen.GetBounds(myScreenTopLeft)


        Me.Top = 8

        'Lineview
        func35GRInitialDate()
        funcAllFolderset()
        '初期処理
        func35GRInitial()
        '初期値ロード
        initEditDataGet()

        ' From here on, any error jumps to errPoint, so TimerOpen is still started even if a combo
        ' box fails to fill. Errors in the earlier initialisation calls are not covered by this
        ' handler.
        On Error GoTo errPoint

        'dbレベル変換テーブルセット
        funcdBLevelChangeTableSet()
        'コンボボックスセット

        'ボリューム
        For cnt = 0 To CGrVolMax
            ComboVol.Items.Add(CStr(cnt))
        Next

        ' This index assumes pGrVol lies between 0 and CGrVolMax, because each item's index equals
        ' its value.
        ComboVol.SelectedIndex = pGrVol

        'スケルチ
        For cnt = 0 To CGrSqueDataMax
            ComboSqueLevel.Items.Add(CStr(cnt))
        Next

        'DELAY TIM
        For cnt = 0 To CGrDelayTimeMax
            ' VB's / operator gives a floating-point result, so each step is a tenth of a second.
            ' For example, cnt = 5 shows as "0.5" and cnt = 0 shows as "0.0".
            ComboDelayTime.Items.Add((cnt / 10).ToString("0.0"))
        Next

        ComboSqueLevel.SelectedIndex = pGrSqueLevelVal
errPoint:
        'チェック・スタート
        TimerOpen.Enabled = True

    End Sub

    ''' <summary>
    ''' This is a one-shot start-up step that turns off its own timer first. Any exception in the
    ''' dial or meter setup closes the form.
    ''' </summary>
    Private Sub TimerOpen_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerOpen.Tick
        Dim dt As Date

        Try
            TimerOpen.Enabled = False


            dt = Now


            ' Clearing baseButtonFlag here is what lets the setup button and form closing work
            ' after start-up.
            baseButtonFlag = False


            dialPointCalc()
            TimerDialDraw.Enabled = True

            signalMaterCalc()
            TimerSignalMater.Enabled = True

            buttonFlag = False

        Catch ex As Exception
            Me.Close()
        End Try
    End Sub

    ''' <summary>
    ''' The drag anchor is stored in screen coordinates. Each later call to funcFormMove moves the
    ''' form by the cursor's offset from this anchor.
    ''' </summary>
    Private Sub LabelMove_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LabelMove.MouseDown
        pFormMove = True

        FormPoint = Cursor.Position 'フォーム上のクリットした位置

        ' TimerMove keeps the form following the cursor even when the label raises no Move events.
        TimerMove.Enabled = True

    End Sub

    Private Sub LabelMove_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LabelMove.MouseUp
        If pFormMove = True Then

            funcFormMove()
            pFormMove = False

            TimerMove.Enabled = False

        End If
    End Sub

    Private Sub LabelMove_Move(ByVal sender As Object, ByVal e As System.EventArgs) Handles LabelMove.Move
        If pFormMove = True Then
            funcFormMove()
        End If
    End Sub

    ''' <summary>
    ''' Leaving the label ends the drag in the same way as releasing the mouse button.
    ''' </summary>
    Private Sub LabelMove_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles LabelMove.Leave
        If pFormMove = True Then
            funcFormMove()
            pFormMove = False

            TimerMove.Enabled = False

        End If

    End Sub

    ''' <summary>
    ''' Once the drag flag is cleared elsewhere, the timer turns itself off on its next tick.
    ''' </summary>
    Private Sub TimerMove_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerMove.Tick

        If pFormMove = True Then
            funcFormMove()
        Else
            TimerMove.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' The form moves by the cursor's offset since the last call. For example, an anchor of
    ''' (100,100) and a cursor at (110,95) add 10 to Left and subtract 5 from Top. The anchor then
    ''' becomes (110,95), so the next call moves only by new motion. Exceptions are ignored.
    ''' </summary>
    Private Sub funcFormMove()

        Dim formPointNew    As New Point
        Dim formMovesX As Integer
        Dim formMovesY As Integer


        Try

            formPointNew = Cursor.Position 'フォーム上のクリットした位置

            formMovesX = formPointNew.X - FormPoint.X
            formMovesY = formPointNew.Y - FormPoint.Y

            Me.Left = Me.Left + formMovesX
            Me.Top = Me.Top + formMovesY

            'SearchingFormMove
            If pFormSearchBankFlag = True Then
                pFormSearchBank.Top = Me.Top + Me.Height + 0
                pFormSearchBank.Left = Me.Left
            ElseIf pFormMemoryChannelFlag = True Then
                pFormMemoryChannel.Top = Me.Top + Me.Height + 0
                pFormMemoryChannel.Left = Me.Left
            End If

            FormPoint = formPointNew

        Catch ex As Exception

        End Try

    End Sub

    Protected Overrides Sub WndProc(ByRef msg As System.Windows.Forms.Message)
        On Error GoTo errMove

        ' Each repaint restarts the dial, meter, volume and squelch draw timers so the graphics
        ' are redrawn after the window is uncovered.
        If msg.Msg = WM_PAINT Then
            TimerDialDraw.Enabled = True

            TimerSignalMater.Enabled = True

            TimerDialVolDraw.Enabled = True
            TimerDialSqueDraw.Enabled = True
        End If

errMove:
        MyBase.WndProc(msg)

    End Sub

    ''' <summary>
    ''' Me.Close raises FormClosing, which may cancel the close or ask for confirmation.
    ''' </summary>
    Private Sub ButtonEND_Click(sender As System.Object, e As System.EventArgs) Handles ButtonEND.Click

        Try

            Me.Close()

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' The setup dialog is refused while the port is open. baseButtonFlag also keeps it from
    ''' starting during another base operation and stays set until the modal dialog returns.
    ''' </summary>
    Private Sub ButtonComSet_Click(sender As System.Object, e As System.EventArgs) Handles ButtonComSet.Click
        Dim editDialog As EditForm

        Try

            If pComOpen = True Then
                Exit Sub
            End If
            If baseButtonFlag = True Then    '排他制御」(基本制御中以外にのみ受付)
                Exit Sub
            End If
            baseButtonFlag = True
            editDialog = New EditForm()

            editDialog.ShowDialog()

            editDialog.Dispose()
            editDialog = Nothing
            baseButtonFlag = False


        Catch ex As Exception

        End Try


    End Sub

    ''' <summary>
    ''' This is a one-shot port open. Controls are locked and the VFO monitor window is started
    ''' before the port is initialised. On any error, pComOpen and both button flags are cleared so
    ''' the user can try again.
    ''' </summary>
    Private Sub TimerComOpen_Tick(sender As System.Object, e As System.EventArgs) Handles TimerComOpen.Tick

        TimerComOpen.Enabled = False

        On Error GoTo errPoint

        'コントロロック
        dispComControlLockUnlock(True)

        'VFOモニター表示
        pFormVFOModeFlag = True
        pFormVFOMode.TimerOpen.Enabled = True

        'COMオープン
        func35GRComInitial()

        'COMオープン表示
        comOpenCloseDispControl()
        'COM監視
        TimerComCont.Enabled = True

        buttonFlag = False

        baseButtonFlag = False

        Exit Sub

errPoint:
        pComOpen = False

        buttonFlag = False
        baseButtonFlag = False

    End Sub

    ''' <summary>
    ''' This is a one-shot close. The port is closed first and the display updated after. If an
    ''' exception escapes, only the meter is zeroed and the button flags are released.
    ''' </summary>
    Private Sub TimerComClose_Tick(sender As System.Object, e As System.EventArgs) Handles TimerComClose.Tick

        Try
            TimerComClose.Enabled = False

            'COMクローズ
            funcComClose()
            'COMクローズ表示
            funcComCloseDisp()

        Catch ex As Exception
            signalMaterZeroSet()  '(元 01/30)

            buttonFlag = False
            baseButtonFlag = False

        End Try


    End Sub

    ''' <summary>
    ''' The port is configured from saved settings and opened. pComPort is zero-based, so 0 opens
    ''' "COM1". pBaudRate 0 to 3 selects 9600, 19200, 38400 or 57600, and any other value gives
    ''' 115200; for example, 2 gives 38400. On success the error flag is cleared, pComOpen is set,
    ''' the monitoring timers start and the function returns True. On failure pCommErrorFlg becomes
    ''' 2 and it returns False.
    ''' </summary>
    Private Function commStartControl() As Boolean
        Dim commMode As Long

        Try

            SerialPort1.PortName = "COM" & CStr(pComPort + 1)

            Select Case pBaudRate

                Case 0
                    commMode = 9600

                Case 1
                    commMode = 19200

                Case 2
                    commMode = 38400

                Case 3
                    commMode = 57600

                Case Else
                    commMode = 115200
            End Select


'BaudRate 設定
            SerialPort1.BaudRate = commMode

            SerialPort1.Parity = Parity.None
            SerialPort1.DataBits = 8
            SerialPort1.ReadBufferSize = 32768
            SerialPort1.WriteBufferSize = 32768
            SerialPort1.ParityReplace = 0
            SerialPort1.DiscardNull = False
            SerialPort1.StopBits = StopBits.One
            SerialPort1.RtsEnable = False
            SerialPort1.DtrEnable = False
            ' The timeouts are short, in milliseconds, so a read or write that stalls fails
            ' quickly. A write that fails this way is retried by commSend.
            SerialPort1.ReadTimeout = 5
            SerialPort1.WriteTimeout = 15

            ' An already open port is closed first so that Open starts a fresh session.
            If SerialPort1.IsOpen = True Then
                SerialPort1.Close()

            End If

            SerialPort1.Open()
            pComNonFlag = False

            pCommErrorFlg = 0

            '交信フラグON
            pComOpen = True

            'COM監視
            TimerComCont.Enabled = True
            TimerComLm.Enabled = True

            Return (True)



        Catch ex As Exception
            SerialPort1.Close()
            pCommErrorFlg = 2
            pComOpen = False

        End Try

        Return (False)
    End Function

    ''' <summary>
    ''' All port timers stop first so no tick writes to the port while it closes. "PW0" is sent only
    ''' when no error has been recorded. The 10 ms pause gives it time to leave before both buffers
    ''' are discarded.
    ''' </summary>
    Private Sub funcComClose()

        Try
            TimerComClose.Enabled = False
            TimerComOpen.Enabled = False
            TimerComCont.Enabled = False
            TimerComLm.Enabled = False
            TimerComErr.Enabled = False
            'パワーオフ送信
            If pCommErrorFlg = 0 Then
                commSend("PW0")
            End If

            Thread.Sleep(10)

            SerialPort1.DiscardInBuffer()
            SerialPort1.DiscardOutBuffer()

            SerialPort1.Close()


            'COM受信フラグOFF
            comMoniDispOff()

            'COM受信フラグACK OFF
            comMoniDispAckOff()

            'COM受信フラグNAK OFF
            comMoniDispNakOff()

            'COMタイマー停止
            TimerComCont.Enabled = False

            '受信バッファクリア
            rDataWpoint = 0
            ' Resetting the read and write positions together with rcvData empties the receive
            ' buffer, so old bytes are not parsed after a reopen.
            rDataRpoint = 0
            rcvData = ""

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' The error state and pComOpen are cleared, the key flags are reset to CSendKeyOnOff, and the
    ''' last settings are saved. Both the success path and the error path zero the meter and release
    ''' the button flags.
    ''' </summary>
    Private Sub funcComCloseDisp()

        Try

            'エラーフラグ（■異常がある）
            pCommErrorFlg = 0

            pComOpen = False

            'COMオープンクローズ表示
            comOpenCloseDispControl()

            'コントロロック
            keyInputBack2Flag = CSendKeyOnOff
            keyInputBack1Flag = CSendKeyOnOff
            keyInputFlag = CSendKeyOnOff

            '変数読込み
            initEditLastDataPut()


            '初期化
            signalMaterZeroSet()
            buttonFlag = False
            baseButtonFlag = False

        Catch ex As Exception
            signalMaterZeroSet()
            buttonFlag = False
            baseButtonFlag = False

        End Try

    End Sub

    ''' <summary>
    ''' Sets sRetSH0Flag only for the exact command "SH0", and logs and displays the command. It
    ''' then writes the command one character at a time and ends it with a carriage return. Each
    ''' character, and the carriage return, is tried up to three times, with a 2 ms pause after the
    ''' first failure. commSendSub catches write errors itself, so pCommErrorFlg = 3 comes from
    ''' exceptions in the other calls here.
    ''' </summary>
    Public Sub commSend(ByRef sendStr As String)
        Dim commCnt As Integer

        Try

            If sendStr = "SH0" Then
                sRetSH0Flag = True
            Else
                sRetSH0Flag = False
            End If

            'デバックモニター
            funcDebugComDisp("S", sendStr)

            'ログに（送信）追加
            comLogSendOut(sendStr)

            For commCnt = 1 To sendStr.Length
                If commSendSub(Mid(sendStr, commCnt, 1)) = False Then
                    'デバックモニター
                    funcDebugComDisp("*", "SEND ERR")
                    Threading.Thread.Sleep(2)

                    If commSendSub(Mid(sendStr, commCnt, 1)) = False Then
                        'デバックモニター
                        funcDebugComDisp("*", "SEND ERR")
                        commSendSub(Mid(sendStr, commCnt, 1))
                    End If
                End If
            Next

            If commSendSub(vbCr) = False Then
                'デバックモニター
                funcDebugComDisp("*", "SEND ERR")
                Threading.Thread.Sleep(2)
                If commSendSub(vbCr) = False Then
                    'デバックモニター
                    funcDebugComDisp("*", "SEND ERR")
                    commSendSub(vbCr)

                End If
            End If

            comMoniDispOn()

        Catch ex As Exception

            'エラーフラグON
            pCommErrorFlg = 3
        End Try

    End Sub

    ''' <summary>
    ''' Sends in the same way as commSend, with the same retries and carriage return. It skips the
    ''' SH0 flag, the debug display and the send log.
    ''' </summary>
    Public Sub commSendLm0(ByRef sendStr As String)
        Dim commCnt As Integer

        Try

            For commCnt = 1 To sendStr.Length
                If commSendSub(Mid(sendStr, commCnt, 1)) = False Then
                    'デバックモニター
                    funcDebugComDisp("*", "SEND ERR")
                    Threading.Thread.Sleep(2)
                    If commSendSub(Mid(sendStr, commCnt, 1)) = False Then
                        'デバックモニター
                        funcDebugComDisp("*", "SEND ERR")
                        commSendSub(Mid(sendStr, commCnt, 1))
                    End If
                End If
            Next

            If commSendSub(vbCr) = False Then
                'デバックモニター
                funcDebugComDisp("*", "SEND ERR")
                Threading.Thread.Sleep(2)
                If commSendSub(vbCr) = False Then
                    'デバックモニター
                    funcDebugComDisp("*", "SEND ERR")
                    commSendSub(vbCr)

                End If
            End If

            comMoniDispOn()

        Catch ex As Exception

            'エラーフラグON
            pCommErrorFlg = 3
        End Try

    End Sub

    ''' <summary>
    ''' Any exception from SerialPort.Write, including a write timeout, is turned into False so the
    ''' callers can retry.
    ''' </summary>
    Private Function commSendSub(ByVal data As String) As Boolean

        Try
            SerialPort1.Write(data)
            Return (True)

        Catch ex As Exception

            Return (False)

        End Try

    End Function


End Class
