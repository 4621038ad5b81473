Imports Xunit
Imports X35GR

Public Class SettingsTests

    <Fact>
    Public Sub WrittenSettingsAreReadBackAndMissingKeysGiveDefaults()
        ' The body runs on the shared UI thread from RunUi, and StartMain shows the main window
        ' first, so these settings globals belong to the running program that the other tests also
        ' use.
        RunUi(Sub()
                  StartMain()
                  Dim savedDir As String = IniFileControl.dirCurStr
                  ' A new, uniquely named empty folder has no settings file yet, so the first read
                  ' below can only produce the defaults asserted next.
                  Dim tempDir As String = IO.Path.Combine(IO.Path.GetTempPath(), "x35gr-ini-" & Guid.NewGuid().ToString("N"))
                  IO.Directory.CreateDirectory(tempDir)
                  Try
                      ' Pointing dirCurStr at the temporary folder sends this test's settings
                      ' reads and writes there instead of the real folder.
                      IniFileControl.dirCurStr = tempDir
                      initEditDataGet()
                      Assert.Equal(-1S, pComPort)
                      Assert.Equal(0, pGrVfoNo)
                      Assert.Equal(0, pGrBankNo)

                      pComPort = 2
                      pGrVfoNo = 3
                      pGrBankNo = 7
                      ' Both write routines run before the globals are reset to -1, 0 and 0, so
                      ' reading back 2, 3 and 7 proves the values came from the file.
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
                      ' Re-reading from the restored folder puts the real settings back into the
                      ' globals before the folder is deleted, so later tests don't inherit the
                      ' test values.
                      IniFileControl.dirCurStr = savedDir
                      initEditDataGet()
                      IO.Directory.Delete(tempDir, True)
                  End Try
              End Sub)
    End Sub

    <Fact>
    Public Sub BankSettingsSurviveARestart()
        RunUi(Sub()
                  StartMain()
                  Dim savedDir As String = IniFileControl.dirCurStr
                  Dim savedBank As TGRBANK = pGrBank(3)
                  Dim tempDir As String = IO.Path.Combine(IO.Path.GetTempPath(), "x35gr-ini-" & Guid.NewGuid().ToString("N"))
                  IO.Directory.CreateDirectory(tempDir)
                  Try
                      IniFileControl.dirCurStr = tempDir
                      initEditDataGet()
                      pGrBank(3).sl = 76500000
                      pGrBank(3).st = 1000
                      pGrBank(3).deEmphasis = 4
                      pGrBank(3).tt = "受信テスト"
                      initEditLastDataPut()
                      ' Putting the original bank back in memory first means the asserted values
                      ' can only come from the file written just above.
                      pGrBank(3) = savedBank
                      initEditDataGet()
                      Assert.Equal(76500000UL, pGrBank(3).sl)
                      Assert.Equal(1000UL, pGrBank(3).st)
                      Assert.Equal(4S, pGrBank(3).deEmphasis)
                      Assert.Equal("受信テスト", pGrBank(3).tt)
                      ' Reading the file as Shift_JIS makes this pass only if the Japanese title
                      ' was stored in that encoding.
                      Assert.Contains("受信テスト", IO.File.ReadAllLines(tempDir & IniFileControl.CXComITTFile, Text.Encoding.GetEncoding("shift_jis")))
                  Finally
                      IniFileControl.dirCurStr = savedDir
                      pGrBank(3) = savedBank
                      initEditDataGet()
                      IO.Directory.Delete(tempDir, True)
                  End Try
              End Sub)
    End Sub

End Class
