Imports System.Windows.Forms
Imports Xunit
Imports X35GR

''' <summary>
''' Main window checks made while powered off: start-up settings and lists, END confirmation, and
''' the port settings dialog.
''' </summary>
Public Class MainWindowTests

    <Fact>
    Public Sub StartReadsSettingsAndFillsLists()
        RunUi(Sub()
                  Dim main As MainForm = StartMain()
                  PowerOff(main)
                  ' Start-up must leave the settings file in place. The delay list maps index to
                  ' tenths: index 35 reads "3.5".
                  Assert.True(IO.File.Exists(IniFileControl.dirCurStr & IniFileControl.CXComIFile))
                  Assert.Equal(256, main.ComboVol.Items.Count)
                  Assert.Equal(256, main.ComboSqueLevel.Items.Count)
                  Assert.Equal(100, main.ComboDelayTime.Items.Count)
                  Assert.Equal("3.5", main.ComboDelayTime.Items(35))
                  Assert.True(main.ButtonComSet.Visible And main.ButtonEND.Visible)
              End Sub)
    End Sub

    <Fact>
    Public Sub EndAsksAndNoKeepsTheWindow()
        RunUi(Sub()
                  Dim main As MainForm = StartMain()
                  PowerOff(main)
                  Dim asked As String = Nothing
                  ' ButtonOK2 answers the END question. The window must stay open and not be
                  ' disposed.
                  AnswerDialog(Of ErrorForm)(Sub(f)
                                                 asked = f.LabelErrorMsg.Text
                                                 f.ButtonOK2.PerformClick()
                                             End Sub)
                  main.ButtonEND.PerformClick()
                  Assert.Contains("プログラムを終了しますか", asked)
                  Assert.False(main.IsDisposed)
                  Assert.True(main.Visible)
              End Sub)
    End Sub

    <Fact>
    Public Sub ComSetOpensEditFormAndCancelKeepsThePort()
        RunUi(Sub()
                  Dim main As MainForm = StartMain()
                  PowerOff(main)
                  Dim savedPort As Short = pComPort
                  Dim shown As String = Nothing
                  ' pComPort 4 must show as COM5. Cancel keeps 4 even though pComEditNo was
                  ' changed. pComPort is restored at the end because it is shared state.
                  pComPort = 4
                  AnswerDialog(Of EditForm)(Sub(f)
                                                shown = f.LabelComNo.Text
                                                pComEditNo = 1
                                                f.ButtonCancel.PerformClick()
                                            End Sub)
                  main.ButtonComSet.PerformClick()
                  Assert.Equal("COM5", shown)
                  Assert.Equal(4S, pComPort)
                  Assert.False(baseButtonFlag)
                  pComPort = savedPort
              End Sub)
    End Sub

End Class
