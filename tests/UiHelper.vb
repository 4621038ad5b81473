Imports System.Threading
Imports System.Collections.Concurrent
Imports System.Reflection
Imports System.Windows.Forms
Imports X35GR

' The program reaches its main window through the per-thread default instance (My.Forms), so
' every test body runs on one shared thread that shows that window once, in a fixed order.
<Assembly: Xunit.CollectionBehavior(DisableTestParallelization:=True)>
Module UiHelper
    Private ReadOnly queue As New BlockingCollection(Of Action)
    Private uiThread As Thread

    Public Sub RunUi(ByVal body As Action)
        SyncLock queue
            If uiThread Is Nothing Then
                uiThread = New Thread(Sub()
                                          For Each work As Action In queue.GetConsumingEnumerable()
                                              work()
                                          Next
                                      End Sub)
                uiThread.SetApartmentState(ApartmentState.STA)
                uiThread.IsBackground = True
                uiThread.Start()
            End If
        End SyncLock
        Dim failure As Exception = Nothing
        Dim done As New ManualResetEventSlim()
        queue.Add(Sub()
                      Try
                          body()
                      Catch ex As Exception
                          failure = ex
                      End Try
                      done.Set()
                  End Sub)
        done.Wait()
        If failure IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(failure).Throw()
    End Sub

    ' Shows the program's main window (once) and waits until it accepts input.
    Public Function StartMain() As MainForm
        Dim main As MainForm = Global.X35GR.My.MyProject.Forms.MainForm
        If Not main.Visible Then main.Show()
        WaitFor(Function() Not baseButtonFlag)
        Return main
    End Function

    ' Opens the link to the receiver stand-in on COM1 with POWER, if it is not open yet.
    Public Sub PowerOn(ByVal main As MainForm)
        If Not pComOpen Then
            pComPort = 0
            Fire(main.LabelPower, "OnClick", EventArgs.Empty)
        End If
        WaitIdle()
    End Sub

    ' Waits until every queued command is answered and the window takes input again.
    Public Sub WaitIdle()
        WaitFor(Function() pComOpen And keyInputFlag = 1003 And sDataWpoint = sDataRpoint And sDataFlag = 0)
    End Sub

    ' Closes the link with POWER, if it is open.
    Public Sub PowerOff(ByVal main As MainForm)
        If pComOpen Then
            WaitIdle()
            Fire(main.LabelPower, "OnClick", EventArgs.Empty)
        End If
        WaitFor(Function() Not pComOpen And Not baseButtonFlag)
    End Sub

    ' What the comm log window lists ("S:" sent, "R:" received), newest last.
    Public Function ComLog() As List(Of String)
        Return pLogComForm.ListBoxComLog.Items.Cast(Of String)().ToList()
    End Function

    ' Waits until the receiver has acknowledged the command (its "S:" line followed by "R:").
    Public Sub WaitSentAndAnswered(ByVal command As String)
        WaitFor(Function()
                    Dim log As List(Of String) = ComLog()
                    Dim i As Integer = log.LastIndexOf("S:" & command)
                    Return i >= 0 AndAlso log.Skip(i + 1).Any(Function(l) l.StartsWith("R:"))
                End Function)
    End Sub

    ' Clicks a control as a user does, then waits until the receiver has answered the command
    ' that this sends and everything queued with it.
    Public Sub ClickAndWait(ByVal control As Control, ByVal command As String)
        Fire(control, "OnClick", EventArgs.Empty)
        WaitSentAndAnswered(command)
        WaitIdle()
    End Sub

    ' Pumps the message loop until the condition holds; fails the test after the time limit.
    Public Sub WaitFor(ByVal condition As Func(Of Boolean), Optional ByVal seconds As Double = 15)
        Dim limit As Date = Now.AddSeconds(seconds)
        While Not condition()
            If Now > limit Then Throw New TimeoutException("condition not reached")
            Application.DoEvents()
            Thread.Sleep(2)
        End While
    End Sub

    ' Lets the UI run for a while.
    Public Sub Pump(ByVal milliseconds As Integer)
        Dim limit As Date = Now.AddMilliseconds(milliseconds)
        While Now < limit
            Application.DoEvents()
            Thread.Sleep(2)
        End While
    End Sub

    ' Answers the next modal form of type T (shown by what the test does next) with the action.
    Public Sub AnswerDialog(Of T As Form)(ByVal answer As Action(Of T))
        Dim poll As New Windows.Forms.Timer With {.Interval = 50}
        AddHandler poll.Tick, Sub()
                                  For Each f As Form In Application.OpenForms
                                      If TypeOf f Is T AndAlso f.Visible Then
                                          poll.Stop()
                                          poll.Dispose()
                                          answer(DirectCast(f, T))
                                          Exit For
                                      End If
                                  Next
                              End Sub
        poll.Start()
    End Sub

    ' Answers every ErrorForm shown from now on (yes where it asks, else OK) and collects their
    ' messages, until the returned timer is disposed.
    Public Function AnswerErrorForms(ByVal messages As List(Of String)) As Windows.Forms.Timer
        Dim answered As New HashSet(Of Form)
        Dim poll As New Windows.Forms.Timer With {.Interval = 50}
        AddHandler poll.Tick, Sub()
                                  For Each f As Form In Application.OpenForms
                                      Dim dialog As ErrorForm = TryCast(f, ErrorForm)
                                      If dialog IsNot Nothing AndAlso dialog.Visible AndAlso answered.Add(dialog) Then
                                          messages.Add(dialog.LabelErrorMsg.Text)
                                          If dialog.ButtonOK1.Visible Then dialog.ButtonOK1.PerformClick() Else dialog.ButtonOK2.PerformClick()
                                          Exit For
                                      End If
                                  Next
                              End Sub
        poll.Start()
        Return poll
    End Function

    ' Raises a control's event as a user action does, e.g. Fire(label, "OnClick", EventArgs.Empty).
    Public Sub Fire(ByVal target As Object, ByVal onMethod As String, ByVal args As EventArgs)
        target.GetType().GetMethod(onMethod, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public, Nothing, {args.GetType()}, Nothing).Invoke(target, {args})
    End Sub
End Module
