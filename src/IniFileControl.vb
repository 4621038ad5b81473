' Loads and saves the receiver's settings in an INI file under dirCurStr, using the Windows
' profile calls GetPrivateProfileInt, GetPrivateProfileString and WritePrivateProfileString. Bank
' titles are kept in a second file with one line per bank. Every setting has a p field that holds
' the live value and a q field that holds the value last loaded or saved. initEditDataGet must run
' first: it fills the p fields, repairs values that are out of range, and then copies p into q.
' initEditDataPut and initEditLastDataPut later write only the keys whose p value differs from q,
' and update q as they go.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic

Friend Module IniFileControl

	
	''' <summary>
	''' Both file names begin with a backslash because they are joined straight onto the directory
	''' string, as in dirCurStr &amp; CXComIFile.
	''' </summary>
	Public Const CXComIFile As String = "\X-35GR.Ini"					'Event and last select data
	Public Const CXComITTFile As String = "\X-35GRTT.Ini"				'Bank Title
	
	
	''※ＩＮＩフアイルキーワード（データー）
	Public Const CSetData As String = "SETDATA"						'（データー範囲）
	Public Const CSetComData As String = "COMNO"					'（COMポート）
	Public Const CSetVfoNo As String = "VFONO"						'（実ＶＦＯ）
	
	Public Const CSetBankNo As String = "BANKNO"					'（実メモリKANO）
	Public Const CSetBank As String = "BANK"						'（実メモリＢＡＮＫ１０１〜１２０）
	Public Const CSetFlag As String = "FLAG"						'（ベリファイフラグ）
	Public Const CSetLHz As String = "LHZ"							'（下位周波数）
	Public Const CSetHHz As String = "HHZ"							'（上位周波数）
	Public Const CSetMode As String = "MODE"						'（モード）
	Public Const CSetStep As String = "STEP"						'（ステップ）
	Public Const CSetSaj As String = "SAJ"							'（ＳＡＪ）
	Public Const CSetIfbw As String = "IFBW"						'（ＩＦＢＷ）
	Public Const CSetHpf As String = "HPF"							'（ＨＰＦ）
	Public Const CSetLpf As String = "LPF"							'（ＬＰＦ）
    Public Const CSetDeEmphasis As String = "DEEMPHASIS"			'（De-Emphasis）
	Public Const CSetAgc As String = "AGC"							'（ＡＧＣ）
	Public Const CSetAtt As String = "ATT"							'（ＡＴＴ）
	Public Const CSetRText As String = "RTEXT"						'（テキスト）
	
	Public Const CSetMem As String = "MEM"                          '（メモリー）
	Public Const CSetHz As String = "HZ"							'（周波数）
	
	Public Const CSetScanAutoSet As String = "SCANAUTOSET"			'（スキャン自動設定）
	
	'変更無
	
	Public pComPort As Short						'（ＸＭＯＤＥ ＣＯＭポート）
	''' <summary>
	''' The q fields keep the value from the last load or save. The save routines compare each p
	''' field with its q field so that unchanged keys are never rewritten.
	''' </summary>
	Public qComPort As Short						'（ＸＭＯＤＥ ＣＯＭポート）
	
	Public pComEditNo As Short						'（ＸＭＯＤＥ ＣＯＭバンク）
	
	''' <summary>
	''' pBaudRate is not stored in the INI file, and initEditDataGet sets it back to 4 on every
	''' load.
	''' </summary>
	Public pBaudRate As Short = 4					'（ＸＭＯＤＥ 速度）
	Public qBaudRate As Short = 4					'（ＸＭＯＤＥ 速度）
	Public baudRateNo As Integer = 4				'（ＸＭＯＤＥ ベストレート）
	Public pSetHzStartCom As Short					' 'hz設定時の周波数Com
	Public pSetHzEndCom As Short					' 'hz設定時の周波数Com
	
	Public pScanAutoSet As Short					'（スキャン自動設定）
	Public qScanAutoSet As Short					'（スキャン自動設定）
	
	'----------------------------------------------------------
	'定数定義
	'----------------------------------------------------------
	'周波数範囲
	Public Const CMst3_6GHz As ULong = 3600000000
	Public Const CMst3GHz As ULong = 3000000000
	Public Const CMst1GHz As ULong = 1000000000
	
    Public Const CMst100MHz As ULong = 100000000
    Public Const CMst30MHz As ULong = 30000000
    Public Const CMst25MHz As ULong = 25000000
    Public Const CMst10MHz As ULong = 10000000
	Public Const CMst1MHz As ULong = 1000000
	Public Const CMst100KHz As ULong = 100000
	
	Public Const CMst10KHz As ULong = 10000
	Public Const CMst1KHz As ULong = 1000
	'前回
	Public Const CMstMaxHz As ULong = 3600000000
	Public Const CMstMiniHz As ULong = 10000
	
	''スッテプレート
	Public Const CMstStep1Hz As ULong = 1
	Public Const CMstStep10Hz As ULong = 10
	Public Const CMstStep50Hz As ULong = 50
	Public Const CMstStep100Hz As ULong = 100
	
	Public Const CMstStep500Hz As ULong = 500
	Public Const CMstStep1KHz As ULong = 1000
	Public Const CMstStep5KHz As ULong = 5000
	Public Const CMstStep6_25KHz As ULong = 6250
	Public Const CMstStep8_3KHz As ULong = 8300
	
	Public Const CMstStep9KHz As ULong = 9000
	
	Public Const CMstStep10KHz As ULong = 10000
	
	Public Const CMstStep12_5KHz As ULong = 12500
	Public Const CMstStep20KHz As ULong = 20000
	Public Const CMstStep25KHz As ULong = 25000
	Public Const CMstStep30KHz As ULong = 30000
	Public Const CMstStep50KHz As ULong = 50000
	Public Const CMstStep100KHz As ULong = 100000
	Public Const CMstStep500KHz As ULong = 500000
	
	''' <summary>
	''' The loader accepts a bank step only from CMstStepMiniHz to CMstStepMaxHz. Any other value is
	''' replaced by CMstStepDefHz.
	''' </summary>
	Public Const CMstStepMaxHz As ULong = 999999
	Public Const CMstStepMiniHz As ULong = 1
	Public Const CMstStepDefHz As ULong = 12500
	
	'----------------------------------------------------------
	'ツール側情報
	'----------------------------------------------------------
	Public pToolComPort As Short						'（ＣＯＭポート）
	Public qToolComPort As Short						'（ＣＯＭポート）
	
	'壱
	Private Declare Function GetSystemDirectory Lib "kernel32"  Alias "GetSystemDirectoryA"(ByVal lpBuffer As String, ByVal nSize As Long) As Long
	
	Public Declare Sub GetSystemInfo Lib "kernel32" (ByVal lpSystemInfo As SYSTEM_INFO)
	Public dirCurDesktopStr As String				'　動作Diレクトリー
	Public dirWindowsSystemStr As String			'　動作Diレクトリー
	Public dirProgStr As String						'　動作Diレクトリー
	Public dirProgDataStr As String					'　動作Diレクトリー
	Public dirProgDataProgStr As String				'　動作Diレクトリー
	Public dirCurStr As String						'　動作Diレクトリー
	Public dirLogStr As String						'　動作Diレクトリー
	Public dirLogFileStr As String					'　動作Diレクトリー
	Public dirLogFileOld1Str As String					'　動作Diレクトリー
	Public dirLogFileOld2Str As String					'　動作Diレクトリー
	Public dirComLogFileStr As String					'　動作Diレクトリー
	Public dirComLogFileOld1Str As String					'　動作Diレクトリー
	Public dirComLogFileOld2Str As String					'　動作Diレクトリー
	'時刻
	
	Public Declare Sub GetLocalTime Lib "kernel32" (ByRef lpSystem As SYSTEMTIME)
	Public Declare Function SetLocalTime Lib "kernel32" (ByRef lpSystem As SYSTEMTIME) As Integer
	
	Public Declare Function FindWindow Lib "user32"  Alias "FindWindowA"(ByVal lpClassName As String, ByVal lpWindowName As String) As Long
	
	Public Declare Function BeepAPI Lib "kernel32.dll" Alias "Beep" (ByVal dwFreq As Integer, ByVal dwDuration As Integer) As Integer
	
	Public Structure TSearchHz
        Public db As Byte
		Public cnt As UShort
	End Structure

	Public Structure SYSTEM_INFO
		Dim dwOemID As Long
		Dim dwPageSize As Long
		Dim lpMinimumApplicationAddress As Long
		Dim lpMaximumApplicationAddress As Long
		Dim dwActiveProcessorMask As Long
		Dim dwNumberOfProcessors As Long
		Dim dwProcessorType As Long
		Dim dwAllocationGranularity As Long
		Dim dwReserved As Long
	End Structure
	
	Public Structure SYSTEMTIME
		Dim wYear As Short
		Dim wMonth As Short
		Dim wDayOfWeek As Short
		Dim wDay As Short
		Dim wHour As Short
		Dim wMinute As Short
		Dim wSecond As Short
		Dim wMilliseconds As Short
	End Structure
	
	'----------------------------------------------------------------------
	'　処理名：Ｍｅｔｈｏｄ機能名／関数名等
	'　機能　：処理概要
	'　備考　：
	'　引数　：　In :
	'　　　　：　Out:
	'　　　　：　Return: 
	'----------------------------------------------------------------------
	Public Sub initEditDataGet()
		
		Dim ScData As String
		Dim ScDataPoint As String
		Dim ret As Short
		
		Dim ii As Short
		Dim bankNo As String
		Dim ldata As String
		Dim wdata As String
		Dim mlDatalen As Short
		Dim wdatalen As Short
		Dim wdataPoint As String
		
		
		' Each setting has its own On Error GoTo, and its label begins the next step. A failing
		' read therefore skips only the rest of that setting, and its q copy is still taken
		' afterwards.
		On Error GoTo ErrorGWCom
		'ＣＯＭポート番号
		pComPort = - 1
		' A missing key returns the default -1. Any value outside 0 to 26 is forced to -1 and
		' written back, so COMNO=30 in the file becomes COMNO=-1.
		pComPort = CShort(GetPrivateProfileInt(CSetData,  CSetComData, -1, dirCurStr & CXComIFile))
		If pComPort < 0 Or pComPort > 26 Then
			pComPort = - 1
			ret = WritePrivateProfileString(CSetData, CSetComData, CStr(pComPort), dirCurStr & CXComIFile)
		End If
		
ErrorGWCom: 
		qComPort = pComPort
		
		On Error GoTo ErrorBaudRate
		'通信速度
		pBaudRate = 4
		
ErrorBaudRate: 
		qBaudRate = pBaudRate

        On Error GoTo ErrorGrVfo
        'ＶＦＯ番号
		XCommonControl.pGrVfoNo = GetPrivateProfileInt(CSetData,  CSetVfoNo, 0, dirCurStr & CXComIFile)
		If XCommonControl.pGrVfoNo > 5 Then 
			XCommonControl.pGrVfoNo = 0
		End If
		
ErrorGrVfo: 
		XCommonControl.qGrVfoNo = XCommonControl.pGrVfoNo
		
		On Error GoTo ErrorGrBankNo
		'メモリーバンク番号
		XCommonControl.pGrBankNo = GetPrivateProfileInt(CSetData,  CSetBankNo, 0, dirCurStr & CXComIFile)
		' A stored bank number above 19 is clamped to 19, so 25 loads as 19.
		If XCommonControl.pGrBankNo > 19 Then 
			XCommonControl.pGrBankNo = 19
		End If
		
ErrorGrBankNo: 
		XCommonControl.qGrBankNo = XCommonControl.pGrBankNo
		
		' The selected bank starts as the restored bank number.
		XCommonControl.pSelectSetBank = XCommonControl.pGrBankNo
		
		' The label is one-based with two digits: ii=0 gives BANK01, ii=8 gives BANK09 and ii=9
		' gives BANK10. initEditLastDataPut builds the same labels, so the keys it saves match the
		' keys read here.
		For ii = 0 To XCommonControl.CGrBankMax
			
			If ii < 9 Then 
				bankNo = CSetBank & "0" & CStr(ii + 1)
			Else
				bankNo = CSetBank & CStr(ii + 1)
			End If
			
			On Error GoTo ErrorQGrBankflag
			'ベリファイフラクの取り込み
            XCommonControl.pGrBank(ii).flag = CShort(GetPrivateProfileInt(CSetData, bankNo & CSetFlag, CInt(XCommonControl.pGrBank(ii).flag), dirCurStr & CXComIFile))
            If XCommonControl.pGrBank(ii).flag < 0 Or XCommonControl.pGrBank(ii).flag > 1 Then
                XCommonControl.pGrBank(ii).flag = 0
            End If
			
            '下位周波数
ErrorQGrBankflag:
            On Error GoTo ErrorQGrBanksl
			
			' The 12-space buffer receives the text. GetPrivateProfileString returns the number of
			' characters copied, without the terminator, so at most 11 digits fit, which is enough
			' for 3600000000.
			ScData = New String(" ", 12)
            ldata = CStr(XCommonControl.pGrBank(ii).sl)
            mlDatalen = CShort(ScData.length)
			' The default is the current lower limit as text, so a missing key returns that same
			' value. ret is 0 only when the result is empty, and then sl is left unchanged.
			ret = GetPrivateProfileString(CSetData, bankNo & CSetLHz, ldata, ScData, mlDatalen, dirCurStr & CXComIFile)
			If ret <> 0 Then 
				ScDataPoint = Mid(ScData, 1, ret)
                ' If the text is not numeric, CLng raises an error, control jumps to
                ' ErrorQGrBanksl, and sl keeps its earlier value.
                XCommonControl.pGrBank(ii).sl = CLng(ScDataPoint)
                ' A lower limit below 10 kHz or above 3.6 GHz falls back to 10000, so 5000 loads
                ' as 10000.
                If XCommonControl.pGrBank(ii).sl < 10000 Or XCommonControl.pGrBank(ii).sl > 3600000000 Then
                    XCommonControl.pGrBank(ii).sl = 10000
                End If
			End If
			
ErrorQGrBanksl: 
			On Error GoTo ErrorQGrBanksu
			
			'上位周波数
			ScData = New String(" ", 12)
            wdata = CStr(XCommonControl.pGrBank(ii).su)
            wdatalen = CShort(ScData.length)
			ret = GetPrivateProfileString(CSetData, bankNo & CSetHHz, wdata, ScData, wdatalen, dirCurStr & CXComIFile)
			If ret <> 0 Then 
				wdataPoint = Mid(ScData, 1, ret)
                ' The upper limit is parsed the same way as the lower one. A non-numeric value
                ' jumps to ErrorQGrBanksu and keeps the old su.
                XCommonControl.pGrBank(ii).su = CLng(wdataPoint)
                ' An out-of-range upper limit is replaced by the top of the window, so 4000000000
                ' loads as 3600000000.
                If XCommonControl.pGrBank(ii).su < 10000 Or XCommonControl.pGrBank(ii).su > 3600000000 Then
                    XCommonControl.pGrBank(ii).su = 3600000000
                End If
			End If
			
ErrorQGrBanksu: 
			On Error GoTo ErrorQGrBankmd
			'ＭＯＤＥ
            XCommonControl.pGrBank(ii).md = CShort(GetPrivateProfileInt(CSetData, bankNo & CSetMode, CInt(XCommonControl.pGrBank(ii).md), dirCurStr & CXComIFile))
            ' Modes 0 to 7 are kept and anything else becomes 0. Each field after this one follows
            ' the same pattern: the current value is the default, then a range check with its own
            ' fallback.
            If XCommonControl.pGrBank(ii).md < 0 Or XCommonControl.pGrBank(ii).md > 7 Then
                XCommonControl.pGrBank(ii).md = 0
            End If
			
ErrorQGrBankmd: 
			On Error GoTo ErrorQGrBankst
            'ステップ
            XCommonControl.pGrBank(ii).st = GetPrivateProfileInt(CSetData, bankNo & CSetStep, CInt(XCommonControl.pGrBank(ii).st), dirCurStr & CXComIFile)
            ' Steps are accepted from 1 to 999999 Hz; anything else is replaced by the default
            ' 12500.
            If XCommonControl.pGrBank(ii).st < CMstStepMiniHz Or XCommonControl.pGrBank(ii).st > CMstStepMaxHz Then
                XCommonControl.pGrBank(ii).st = CMstStepDefHz
            End If
			
ErrorQGrBankst: 
			On Error GoTo ErrorQGrBanksj
            'ＳＡＪ
            XCommonControl.pGrBank(ii).sj = CShort(GetPrivateProfileInt(CSetData, bankNo & CSetSaj, CInt(XCommonControl.pGrBank(ii).sj), dirCurStr & CXComIFile))
            If XCommonControl.pGrBank(ii).sj < 0 Or XCommonControl.pGrBank(ii).sj > 1 Then
                XCommonControl.pGrBank(ii).sj = 0
            End If
			
ErrorQGrBanksj: 
			On Error GoTo ErrorQGrBankifbw
            'IFBW
            XCommonControl.pGrBank(ii).ifbw = CShort(GetPrivateProfileInt(CSetData, bankNo & CSetIfbw, CInt(XCommonControl.pGrBank(ii).ifbw), dirCurStr & CXComIFile))
            ' IFBW is valid only from 1 to 8. A stored 0 or 9 becomes 4.
            If XCommonControl.pGrBank(ii).ifbw < 1 Or XCommonControl.pGrBank(ii).ifbw > 8 Then
                XCommonControl.pGrBank(ii).ifbw = 4
            End If
			
ErrorQGrBankifbw: 
			On Error GoTo ErrorQGrBankhpf
            'HPF
            XCommonControl.pGrBank(ii).hpf = CShort(GetPrivateProfileInt(CSetData, bankNo & CSetHpf, CInt(XCommonControl.pGrBank(ii).hpf), dirCurStr & CXComIFile))
            ' HPF is valid from 0 to 3 and falls back to 2, while LPF below falls back to 0 for
            ' the same range.
            If XCommonControl.pGrBank(ii).hpf < 0 Or XCommonControl.pGrBank(ii).hpf > 3 Then
                XCommonControl.pGrBank(ii).hpf = 2
            End If
			
ErrorQGrBankhpf: 
			On Error GoTo ErrorQGrBanklpf
            'LPF

            XCommonControl.pGrBank(ii).lpf = CShort(GetPrivateProfileInt(CSetData, bankNo & CSetLpf, CInt(XCommonControl.pGrBank(ii).lpf), dirCurStr & CXComIFile))
            If XCommonControl.pGrBank(ii).lpf < 0 Or XCommonControl.pGrBank(ii).lpf > 3 Then
                XCommonControl.pGrBank(ii).lpf = 0
            End If

ErrorQGrBanklpf:
            On Error GoTo ErrorQGrBankdeEmphasis
            'deEmphasis

            XCommonControl.pGrBank(ii).deEmphasis = CShort(GetPrivateProfileInt(CSetData, bankNo & CSetDeEmphasis, CInt(XCommonControl.pGrBank(ii).deEmphasis), dirCurStr & CXComIFile))
            ' De-emphasis is valid from 0 to 4 and defaults to 3.
            If XCommonControl.pGrBank(ii).deEmphasis < 0 Or XCommonControl.pGrBank(ii).deEmphasis > CGrDeEmphasisMax Then
                XCommonControl.pGrBank(ii).deEmphasis = 3
            End If

ErrorQGrBankdeEmphasis:
            On Error GoTo ErrorQGrBankagc
            'AGC
            XCommonControl.pGrBank(ii).agc = CShort(GetPrivateProfileInt(CSetData, bankNo & CSetAgc, CInt(XCommonControl.pGrBank(ii).agc), dirCurStr & CXComIFile))
            ' AGC is valid from 0 to 3, with 2 as its fallback. ATT below accepts 0 to 4 and falls
            ' back to 0.
            If XCommonControl.pGrBank(ii).agc < 0 Or XCommonControl.pGrBank(ii).agc > 3 Then
                XCommonControl.pGrBank(ii).agc = 2
            End If
			
ErrorQGrBankagc: 
			On Error GoTo ErrorQGrBankat
            'ATT
            XCommonControl.pGrBank(ii).at = CShort(GetPrivateProfileInt(CSetData, bankNo & CSetAtt, CInt(XCommonControl.pGrBank(ii).at), dirCurStr & CXComIFile))
            If XCommonControl.pGrBank(ii).at < 0 Or XCommonControl.pGrBank(ii).at > 4 Then
                XCommonControl.pGrBank(ii).at = 0
            End If
			
ErrorQGrBankat: 
			On Error GoTo ErrorQGrBankrtt
			
            'テキスト
            ScData = New String(" ", 13)
	
			' The text buffer holds 13 characters, so at most 12 characters of the stored text are
			' kept.
			mlDatalen = CShort(ScData.length)
			ret = GetPrivateProfileString(CSetData, bankNo & CSetRText, XCommonControl.pGrBank(ii).rtt, ScData, mlDatalen, dirCurStr & CXComIFile)
			' A non-empty result is cut to the returned length, which drops the unused padding
			' spaces.
			If ret <> 0 Then 
                XCommonControl.pGrBank(ii).rtt = Mid(ScData, 1, ret)
			Else
                ' An empty result gets a generated name that uses the zero-based index, so bank 0
                ' gets BANK00 while its keys use BANK01.
                XCommonControl.pGrBank(ii).rtt = CSetBank & ii.ToString("00")
			End If
			
ErrorQGrBankrtt: 
		Next 
		
		' Titles are loaded after the per-bank INI values and before the snapshot below, so the q
		' copy includes them for funcBankTitleWrite to compare later.
		funcBankTitleRead()
		
		' This snapshot becomes the baseline that initEditLastDataPut compares against when it
		' decides which keys to write.
		For ii = 0 To XCommonControl.CGrBankMax
            XCommonControl.qGrBank(ii) = XCommonControl.pGrBank(ii)
        Next ii
		
		
		On Error GoTo ErrorScanAutoSet
		'スキャン自動設定
		pScanAutoSet = CShort(GetPrivateProfileInt(CSetData, CSetScanAutoSet, 0, dirCurStr & CXComIFile))
		If pScanAutoSet < 0 Or pScanAutoSet > 1 Then
			pScanAutoSet = 0
		End If
		
ErrorScanAutoSet: 
		qScanAutoSet = pScanAutoSet
		
		
	End Sub
	
    ''' <summary>
    ''' Reads one title per line into banks 0 to 19 in file order. A shorter file leaves the later
    ''' titles as they were, and any error is ignored. The file is read in Shift-JIS, as
    ''' funcBankTitleWrite writes it.
    ''' </summary>
    Private Sub funcBankTitleRead()

        Try
            ' The titles live in their own file next to the INI file, not inside SETDATA.
            Dim kakuFile As String = dirCurStr & CXComITTFile
            Dim ii As Integer
			
            ' If the file is not found, every title keeps the value it had before.
            If XCommonControl.fileFindCheck(kakuFile) Then
                Dim SR As New System.IO.StreamReader(kakuFile, System.Text.Encoding.GetEncoding("shift_jis"))
                For ii = 0 To XCommonControl.CGrBankMax
                    ' Peek returns a negative number at end of file, so reading stops once the
                    ' lines run out.
                    If SR.Peek() < 0 Then Exit For
                    XCommonControl.pGrBank(ii).tt = SR.ReadLine()
                Next
                SR.Close()
            End If
				
        Catch ex As Exception

        End Try
		
    End Sub
	
	'----------------------------------------------------------------------
	'　処理名：Ｍｅｔｈｏｄ機能名／関数名等
	'　機能　：処理概要
	'　備考　：
	'　引数　：　In :
	'　　　　：　Out:
	'　　　　：　Return: 
	'----------------------------------------------------------------------
	Public Sub initEditDataPut()
		
		Dim ret As Integer
		
		' Only the COM port is saved here. It is written only when it differs from the value last
		' loaded or saved.
		On Error GoTo ErrorQCom
		'ＣＯＭポート番号
		If qComPort <> pComPort Then 
			' q is updated before the write, so a write that returns 0 is not tried again unless
			' the port changes once more.
			qComPort = pComPort
			ret = WritePrivateProfileString(CSetData, CSetComData, CStr(pComPort), dirCurStr & CXComIFile)
		End If
		
ErrorQCom: 
		' q is set again after the label, so a raised error also leaves the port counted as saved.
		qComPort = pComPort
		
	End Sub
	
	'----------------------------------------------------------------------
	'　処理名：Ｍｅｔｈｏｄ機能名／関数名等
	'　機能　：処理概要
	'　備考　：
	'　引数　：　In :
	'　　　　：　Out:
	'　　　　：　Return: 
	'----------------------------------------------------------------------
	Public Sub initEditLastDataPut()
		
		Dim ii As Short
		Dim ret As Integer
		Dim bankNo As String
		
		' This saves everything except the COM port: the VFO, the bank number, each bank's fields,
		' the titles and scan auto-set. Each key uses the same change check as the COM port.
		On Error GoTo ErrorQGrVfo
		'ＶＦＯ番号
		If XCommonControl.qGrVfoNo <> XCommonControl.pGrVfoNo Then 
			XCommonControl.qGrVfoNo = XCommonControl.pGrVfoNo
			ret = WritePrivateProfileString(CSetData, CSetVfoNo, CStr(XCommonControl.pGrVfoNo), dirCurStr & CXComIFile)
		End If
		
ErrorQGrVfo: 
		On Error GoTo ErrorQGrBankNo
		
		'メモリーバンク
		If XCommonControl.qGrBankNo <> XCommonControl.pGrBankNo Then 
			' The bank number is written as given. The clamp to 19 happens only when the file is
			' loaded.
			XCommonControl.qGrBankNo = XCommonControl.pGrBankNo
			ret = WritePrivateProfileString(CSetData, CSetBankNo, CStr(XCommonControl.pGrBankNo), dirCurStr & CXComIFile)
		End If
		
ErrorQGrBankNo: 
		' The bank labels are built exactly as in initEditDataGet, so each key written here is the
		' key read back on the next load.
		For ii = 0 To XCommonControl.CGrBankMax
			
			If ii < 9 Then 
				bankNo = CSetBank & "0" & CStr(ii + 1)
			Else
				bankNo = CSetBank & CStr(ii + 1)
			End If
			
			On Error GoTo ErrorQGrBankflag
			'ベリファイフラグの取り込み
			If XCommonControl.qGrBank(ii).flag <> XCommonControl.pGrBank(ii).flag Then 
                XCommonControl.qGrBank(ii).flag = XCommonControl.pGrBank(ii).flag
				ret = WritePrivateProfileString(CSetData, bankNo & CSetFlag, CStr(XCommonControl.pGrBank(ii).flag), dirCurStr & CXComIFile)
			End If
			
ErrorQGrBankflag: 
			On Error GoTo ErrorQGrBanksl
            'リミットの取り込み
            If XCommonControl.qGrBank(ii).sl <> XCommonControl.pGrBank(ii).sl Then
                ' Each field updates q before it writes, the same as the COM port does. A key is
                ' written again only when its p value changes once more.
                XCommonControl.qGrBank(ii).sl = XCommonControl.pGrBank(ii).sl
                ret = WritePrivateProfileString(CSetData, bankNo & CSetLHz, CStr(XCommonControl.pGrBank(ii).sl), dirCurStr & CXComIFile)
            End If
			
ErrorQGrBanksl: 
			On Error GoTo ErrorQGrBanksu
            If XCommonControl.qGrBank(ii).su <> XCommonControl.pGrBank(ii).su Then
                XCommonControl.qGrBank(ii).su = XCommonControl.pGrBank(ii).su
                ret = WritePrivateProfileString(CSetData, bankNo & CSetHHz, CStr(XCommonControl.pGrBank(ii).su), dirCurStr & CXComIFile)
            End If
			
ErrorQGrBanksu: 
			On Error GoTo ErrorQGrBankmd
            If XCommonControl.qGrBank(ii).md <> XCommonControl.pGrBank(ii).md Then
                XCommonControl.qGrBank(ii).md = XCommonControl.pGrBank(ii).md
                ret = WritePrivateProfileString(CSetData, bankNo & CSetMode, CStr(XCommonControl.pGrBank(ii).md), dirCurStr & CXComIFile)
            End If
			
ErrorQGrBankmd: 
			On Error GoTo ErrorQGrBankst
            If XCommonControl.qGrBank(ii).st <> XCommonControl.pGrBank(ii).st Then
                XCommonControl.qGrBank(ii).st = XCommonControl.pGrBank(ii).st

                ret = WritePrivateProfileString(CSetData, bankNo & CSetStep, CStr(XCommonControl.pGrBank(ii).st), dirCurStr & CXComIFile)
            End If
			
ErrorQGrBankst: 
			On Error GoTo ErrorQGrBanksj
            If XCommonControl.qGrBank(ii).sj <> XCommonControl.pGrBank(ii).sj Then
                XCommonControl.qGrBank(ii).sj = XCommonControl.pGrBank(ii).sj
                ret = WritePrivateProfileString(CSetData, bankNo & CSetSaj, CStr(XCommonControl.pGrBank(ii).sj), dirCurStr & CXComIFile)
            End If
			
ErrorQGrBanksj: 
			On Error GoTo ErrorQGrBankifbw
            If XCommonControl.qGrBank(ii).ifbw <> XCommonControl.pGrBank(ii).ifbw Then
                XCommonControl.qGrBank(ii).ifbw = XCommonControl.pGrBank(ii).ifbw
                ret = WritePrivateProfileString(CSetData, bankNo & CSetIfbw, CStr(XCommonControl.pGrBank(ii).ifbw), dirCurStr & CXComIFile)
            End If
			
ErrorQGrBankifbw: 
			On Error GoTo ErrorQGrBankhpf
            If XCommonControl.qGrBank(ii).hpf <> XCommonControl.pGrBank(ii).hpf Then
                XCommonControl.qGrBank(ii).hpf = XCommonControl.pGrBank(ii).hpf
                ret = WritePrivateProfileString(CSetData, bankNo & CSetHpf, CStr(XCommonControl.pGrBank(ii).hpf), dirCurStr & CXComIFile)
            End If
			
ErrorQGrBankhpf: 
			On Error GoTo ErrorQGrBanklpf
            If XCommonControl.qGrBank(ii).lpf <> XCommonControl.pGrBank(ii).lpf Then
                XCommonControl.qGrBank(ii).lpf = XCommonControl.pGrBank(ii).lpf
                ret = WritePrivateProfileString(CSetData, bankNo & CSetLpf, CStr(XCommonControl.pGrBank(ii).lpf), dirCurStr & CXComIFile)
            End If

ErrorQGrBanklpf:
            On Error GoTo ErrorQGrBankdeEmphasis
            If XCommonControl.qGrBank(ii).deEmphasis <> XCommonControl.pGrBank(ii).deEmphasis Then
                XCommonControl.qGrBank(ii).deEmphasis = XCommonControl.pGrBank(ii).deEmphasis
                ret = WritePrivateProfileString(CSetData, bankNo & CSetDeEmphasis, CStr(XCommonControl.pGrBank(ii).deEmphasis), dirCurStr & CXComIFile)
            End If

ErrorQGrBankdeEmphasis:
            On Error GoTo ErrorQGrBankagc
            If XCommonControl.qGrBank(ii).agc <> XCommonControl.pGrBank(ii).agc Then
                XCommonControl.qGrBank(ii).agc = XCommonControl.pGrBank(ii).agc
                ret = WritePrivateProfileString(CSetData, bankNo & CSetAgc, CStr(XCommonControl.pGrBank(ii).agc), dirCurStr & CXComIFile)
            End If
			
ErrorQGrBankagc: 
			On Error GoTo ErrorQGrBankat
            If XCommonControl.qGrBank(ii).at <> XCommonControl.pGrBank(ii).at Then
                XCommonControl.qGrBank(ii).at = XCommonControl.pGrBank(ii).at
                ret = WritePrivateProfileString(CSetData, bankNo & CSetAtt, CStr(XCommonControl.pGrBank(ii).at), dirCurStr & CXComIFile)
            End If
			
ErrorQGrBankat: 
			On Error GoTo ErrorQGrBankrtt
            ' The text is compared as a string and written without the 12-character limit that
            ' applies when it is read back.
            If XCommonControl.qGrBank(ii).rtt <> XCommonControl.pGrBank(ii).rtt Then
                XCommonControl.qGrBank(ii).rtt = XCommonControl.pGrBank(ii).rtt
                ret = WritePrivateProfileString(CSetData, bankNo & CSetRText, XCommonControl.pGrBank(ii).rtt, dirCurStr & CXComIFile)
            End If
			
ErrorQGrBankrtt: 
		Next 
		
		' Titles are saved after the INI keys. The title routine compares the tt fields itself.
		funcBankTitleWrite()
		
		On Error GoTo ErrorScanAutoSet
		'スキャン自動設定
		If qScanAutoSet <> pScanAutoSet Then 
			qScanAutoSet = pScanAutoSet
			' Scan auto-set is written last and only when it changed. The method then ends at its
			' label.
			ret = WritePrivateProfileString(CSetData, CSetScanAutoSet, CStr(pScanAutoSet), dirCurStr & CXComIFile)
		End If
ErrorScanAutoSet: 
		
	End Sub

    Private Sub funcBankTitleWrite()

        Try
            Dim kakuFile As String
            Dim comrevFlag As Boolean
            Dim ii As Integer

            ' If any single title differs from its saved copy, the whole title file is rewritten.
            comrevFlag = False
            For ii = 0 To XCommonControl.CGrBankMax
                If XCommonControl.qGrBank(ii).tt <> XCommonControl.pGrBank(ii).tt Then
                    comrevFlag = True
                End If
            Next
			
            If comrevFlag Then
                kakuFile = dirCurStr & CXComITTFile
                ' Passing False overwrites the file. It gets one line per bank in bank order, in
                ' Shift-JIS, which is the order and encoding funcBankTitleRead expects.
                Using wfilenum As New System.IO.StreamWriter(kakuFile, False, System.Text.Encoding.GetEncoding("shift_jis"))
                    For ii = 0 To XCommonControl.CGrBankMax
                        wfilenum.WriteLine(XCommonControl.pGrBank(ii).tt)
                    Next
                End Using
                ' Only a written file counts as saved; after a failure the next save tries again.
                For ii = 0 To XCommonControl.CGrBankMax
                    XCommonControl.qGrBank(ii).tt = XCommonControl.pGrBank(ii).tt
                Next
            End If
		
        Catch ex As Exception

        End Try
		
    End Sub
	
End Module
