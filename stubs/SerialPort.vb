'-------------------------------------------------------------------------------
' Stand-in for System.IO.Ports.SerialPort (this machine has no serial port, and
' Mono's cannot open a pseudo-terminal). Declared in the program's own source, it
' is bound in place of the framework's class, so SerialPort1 uses it unchanged.
' One port, COM1, is wired to the receiver stand-in (Receiver.vb): each line the
' program writes goes to the receiver, and its replies come back through
' BytesToRead and ReadByte. Opening any other port fails as a missing port does.
'-------------------------------------------------------------------------------
Namespace Global.System.IO.Ports

    Public Class SerialPort
        Inherits System.ComponentModel.Component

        Private Const CReceiverPort As String = "COM1"
        Private Shared ReadOnly receiver As New Global.X35GR.Receiver
        Private ReadOnly inBuffer As New Queue(Of Byte)
        Private lineBuffer As String = ""
        Private portOpen As Boolean = False

        Public Sub New(ByVal container As System.ComponentModel.IContainer)
            container.Add(Me)
        End Sub

        Public Property PortName As String = CReceiverPort
        Public Property BaudRate As Integer = 9600
        Public Property Parity As Parity = Parity.None
        Public Property DataBits As Integer = 8
        Public Property ReadBufferSize As Integer = 4096
        Public Property WriteBufferSize As Integer = 2048
        Public Property ParityReplace As Byte = 63
        Public Property DiscardNull As Boolean = False
        Public Property StopBits As StopBits = StopBits.One
        Public Property RtsEnable As Boolean = False
        Public Property DtrEnable As Boolean = False
        Public Property ReadTimeout As Integer = -1
        Public Property WriteTimeout As Integer = -1

        Public Shared Function GetPortNames() As String()
            Return {CReceiverPort}
        End Function

        Public ReadOnly Property IsOpen As Boolean
            Get
                Return portOpen
            End Get
        End Property

        Public Sub Open()
            If portOpen Then Throw New InvalidOperationException("The port is already open.")
            If PortName <> CReceiverPort Then Throw New IOException("The port '" & PortName & "' does not exist.")
            portOpen = True
        End Sub

        Public Sub Close()
            portOpen = False
            inBuffer.Clear()
            lineBuffer = ""
        End Sub

        ' Text goes out as ASCII, as with the real port's default encoding; CR ends a line.
        Public Sub Write(ByVal text As String)
            checkOpen()
            For Each c As Char In Global.System.Text.Encoding.ASCII.GetString(Global.System.Text.Encoding.ASCII.GetBytes(text))
                If c = ControlChars.Cr Then
                    Dim reply As String = receiver.Receive(lineBuffer)
                    If reply IsNot Nothing Then
                        For Each b As Byte In Global.System.Text.Encoding.ASCII.GetBytes(reply & ControlChars.Cr)
                            inBuffer.Enqueue(b)
                        Next
                    End If
                    lineBuffer = ""
                Else
                    lineBuffer &= c
                End If
            Next
        End Sub

        Public ReadOnly Property BytesToRead As Integer
            Get
                checkOpen()
                Return inBuffer.Count
            End Get
        End Property

        Public Function ReadByte() As Integer
            checkOpen()
            If inBuffer.Count = 0 Then Throw New TimeoutException("The operation has timed out.")
            Return inBuffer.Dequeue()
        End Function

        Public Sub DiscardInBuffer()
            checkOpen()
            inBuffer.Clear()
        End Sub

        Public Sub DiscardOutBuffer()
            checkOpen()
        End Sub

        Private Sub checkOpen()
            If Not portOpen Then Throw New InvalidOperationException("The port is closed.")
        End Sub

    End Class

End Namespace
