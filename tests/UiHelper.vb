Imports System.Threading
Imports System.Collections.Concurrent
Imports System.Reflection
Imports System.Windows.Forms
Imports X35GR

' The program reaches its main window through the per-thread default instance (My.Forms), so
' every test body runs on one shared thread that shows that window once.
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

    ' Raises a control's event as a user action does, e.g. Fire(label, "OnClick", EventArgs.Empty).
    Public Sub Fire(ByVal target As Object, ByVal onMethod As String, ByVal args As EventArgs)
        target.GetType().GetMethod(onMethod, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public, Nothing, {args.GetType()}, Nothing).Invoke(target, {args})
    End Sub
End Module
