Imports Xunit
Imports X35GR

Public Class SettingsTests

    <Fact>
    Public Sub WrittenSettingsAreReadBackAndMissingKeysGiveDefaults()
        RunUi(Sub()
                  StartMain()
                  Dim savedDir As String = IniFileControl.dirCurStr
                  Dim tempDir As String = IO.Path.Combine(IO.Path.GetTempPath(), "x35gr-ini-" & Guid.NewGuid().ToString("N"))
                  IO.Directory.CreateDirectory(tempDir)
                  Try
                      IniFileControl.dirCurStr = tempDir
                      initEditDataGet()
                      Assert.Equal(-1S, pComPort)
                      Assert.Equal(0, pGrVfoNo)
                      Assert.Equal(0, pGrBankNo)

                      pComPort = 2
                      pGrVfoNo = 3
                      pGrBankNo = 7
                      initEditLastDataPut()
                      initEditDataPut()
                      pComPort = -1
                      pGrVfoNo = 0
                      pGrBankNo = 0
                      initEditDataGet()
                      Assert.Equal(2S, pComPort)
                      Assert.Equal(3, pGrVfoNo)
                      Assert.Equal(7, pGrBankNo)
                  Finally
                      IniFileControl.dirCurStr = savedDir
                      initEditDataGet()
                      IO.Directory.Delete(tempDir, True)
                  End Try
              End Sub)
    End Sub

End Class
