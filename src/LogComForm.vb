''' <summary>
''' On load, places the form so its right edge sits at currentScreenBound's width.
''' </summary>
Public Class LogComForm
    Private Sub LogComForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Left = XCommonControl.currentScreenBound.Width - Me.Width
    End Sub
End Class
