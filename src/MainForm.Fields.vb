' Holds the form's private state flags, builds its controls in the constructor, and releases the
' component container on disposal before the base Form cleans up.
Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

#Region " Fields "

    Private buttonFlag As Boolean = True
    Private pFormMove As Boolean = False
    Private pEndFlag As Boolean = False
    Private pLmAtFlag As Integer = 0
    Private pDebug1 As Boolean = False
    Private pDebug2 As Boolean = False
#End Region

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The component container is released only on an explicit Dispose call, not from the
        ' finalizer path where disposing is False.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

End Class
