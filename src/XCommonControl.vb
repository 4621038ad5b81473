' Holds the shared state of a receiver controller: name tables for modes, filters and steps, 20
' search banks, six VFOs, a 1000-slot memory channel table, and the send and receive ring buffers
' with their retry counters. At startup funcAllFolderset prepares the data folders and rotates the
' logs, func35GRInitial fills the name tables and default data, and func35GRComInitial clears the
' queues and enqueues the opening command sequence. Every outgoing command enters through
' func35GRComDataSet, which stores the command text in sData and its mode code in sDataRet at
' sDataWpoint; the queue is consumed through sDataRpoint. func35GRComReset and func35GRComRcvOk
' reset pointers and retry counters, and the log helpers append timestamped lines to the files
' whose paths funcAllFolderset stored in IniFileControl.
Option Explicit On
Module XCommonControl

    ' screen
    Public currentScreenBound As Rectangle

    ' system
#Region "API Local variables"
    ''' <summary>
    ''' These three values are the standard Win32 message identifiers for key-down, character and
    ''' paint messages.
    ''' </summary>
    Public Const WM_KEYDOWN As Integer = &H100
    Public Const WM_CHAR As Integer = &H102
    Public Const WM_PAINT As Integer = &HF
#End Region

    ' common
    Public Const CStreamFont As String = "Unicode"

    ' dial
    Public pDialRad As Double
    Public pDialX As Integer ' center
    Public pDialY As Integer

    '------------------------
    ' Com
    Public pComSearch As Boolean = False

    ' CommonDispControl
    Public pFormVFOModeFlag As Boolean = False
    Public pFormSearchBankFlag As Boolean = False
    Public pFormMemoryChannelFlag As Boolean = False

    ''' <summary>
    ''' The three forms and the log window are created once with the module and reused for the whole
    ''' run; funcInputCheck reads pFormSearchBankFlag and pFormMemoryChannelFlag to decide which
    ''' form's check applies.
    ''' </summary>
    Public pFormVFOMode As New FormVFOMode
    Public pFormSearchBank As New FormSearchBank
    Public pFormMemoryChannel As New FormMemoryChannel

    Public pLogComFormFlag As Boolean = False
    Public pLogComForm As New LogComForm

    '------------------------
    '---------------------------------------------------------------------------
    ' Com
    Public Const CBugOK As Integer = 0
    Public Const CBugOpenErr As Integer = 2
    Public Const CBugSndErr As Integer = 3
    Public Const CBugRcvErr As Integer = 4
    Public Const CBugOff As Integer = 9

    Public pCommErrorFlg As Integer
    Public pComNonFlag As Boolean


    'com rce
    Public Const CRByteMax As Short = 32764

    ''' <summary>
    ''' Receive ring of CRByteMax + 1 = 32765 string slots; rDataWpoint and rDataRpoint are Short,
    ''' and 32764 stays below the Short limit of 32767, so every index fits. func35GRComInitial and
    ''' func35GRComReset both return the pointers to 0 and empty rcvData.
    ''' </summary>
    Public rData(CRByteMax) As String
    Public rcvData As String
    Public rDataWpoint As Short = 0
    Public rDataRpoint As Short = 0

    Public Const CSByteMax As Short = 1200

    ''' <summary>
    ''' Send queue of 1201 slots, 0 to CSByteMax: sData holds the command text and sDataRet, at the
    ''' same index, the mode code given to func35GRComDataSet. The queue is empty when sDataWpoint
    ''' equals sDataRpoint, the test func35GRComRcvOk uses.
    ''' </summary>
    Public sData(CSByteMax) As String
    Public sDataRet(CSByteMax) As Integer
    Public sDataWpoint As Short = 0
    Public sDataRpoint As Short = 0

    Public sDataFlag As Short = 0
    Public sDataSnd As String
    Public sDataSndRet As Integer
    Public sRetSH0Flag As Boolean = False
    ''' <summary>
    ''' sRetCnt and sRetTime are cleared together by func35GRComInitial, func35GRComReset and every
    ''' func35GRComRcvOk call, so they count only from the latest of those calls.
    ''' </summary>
    Public sRetCnt As Short = 0
    Public sRetTime As Short = 0
    Public sComMemChRcv As Boolean = False

    Public Const CRetCntMax As Short = 5
    Public Const CRetTimeMax As Short = 60 * 4
    Public Const CRetWait As Short = 4
    Public Const CRetRsTimeMax As Short = 500
    Public Const CRetRsWait As Short = 12
    Public Const CSsWait As Short = 2

    '　送信シーケンスのコマンドは下記モード以降11個 'UP/DO/..........
    Public Const CSendACK As Short = 0
    Public Const CSendACKEND As Short = 1
    Public Const CSendACKNACK As Short = 2
    '------------------------
    Public Const CSendSS As Short = 3
    Public Const CSendMS As Short = 4
    Public Const CSendSM As Short = 5
    Public Const CSendVFO As Short = 6
    Public Const CSendVFO2 As Short = 7
    Public Const CSendMD As Short = 8
    Public Const CSendRF As Short = 9
    Public Const CSendST As Short = 10
    Public Const CSendAT As Short = 11
    Public Const CSendVL As Short = 12
    Public Const CSendAM As Short = 13
    Public Const CSendRQ As Short = 13
    Public Const CSendLS As Short = 14
    Public Const CSendAP As Short = 15
    Public Const CSendBW As Short = 16
    Public Const CSendHP As Short = 17
    Public Const CSendLP As Short = 18
    Public Const CSendEN As Short = 19
    Public Const CSendAC As Short = 20
    Public Const CSendDT As Short = 21
    Public Const CSendPP As Short = 22
    Public Const CSendCW As Short = 23
    Public Const CSendSR As Short = 30
    Public Const CSendMA As Short = 40

    '　受信完了の種別（送信コマンドの種別と同じ値）
    Public Const LM0_ON As Short = 0
    Public Const LM3_ON As Short = 3
    Public Const LM4_ON As Short = 4
    Public Const LM5_ON As Short = 5
    Public Const LM7_ON As Short = 7
    Public Const LM11_ON As Short = 11
    Public Const LM40_ON As Short = 40

    Public Const CSendLM As Short = 99
    ''' <summary>
    ''' CSendKeyCom and CSendKeyAll are written to keyInputFlag by func35GRComDataSet and
    ''' func35GRComReset; CSendKeyAll is also the mode of the empty last entry func35GRComInitial
    ''' queues. At 1000 and up they sit above every command mode code.
    ''' </summary>
    Public Const CSendKeyOnOff As Short = 1000
    Public Const CSendKeyCom As Short = 1001
    Public Const CSendKeyRcv As Short = 1002
    Public Const CSendKeyAll As Short = 1003

    ' commMoni
    Public pComOpen As Boolean = False
    Public pComMoniPoint As Integer = 0
    Public pComMoniLR As Boolean = True
    Public pComMoniDispCnt As Short = 0
    Public pComMoniDispAckCnt As Short = 0
    Public pComMoniDispNakCnt As Short = 0
    Public Const CComMoniDispMax As Short = 5

    ' Lm
    Public pCommLmFlg As Boolean = False
    Public pCommLmCnt As Integer = 0
    '---------------------------------------------------------------------------

#Region "Defines"
    ''' <summary>
    ''' Most CGr...Max values are highest indexes, not counts: arrays declared with them hold one
    ''' more element, so CGrBankMax 19 gives banks 0 to 19 and CGrModeMax 7 gives eight modes.
    ''' </summary>
    Public Const CGrBankMax As Integer = 19
    Public Const COnOffMax As Short = 1
    Public Const CGrModeMax As Short = 7
    Public Const CGrIfbwMax As Short = 7
    Public Const CGrHpfMax As Short = 3
    Public Const CGrLpfMax As Short = 3
    Public Const CGrDeEmphasisMax As Short = 4
    Public Const CGrAgcMax As Short = 3
    Public Const CGrDelayTimeMini As Short = 0
    Public Const CGrDelayTimeMax As Short = 99
    Public Const CGrCwMax As Short = 7

    ''' <summary>
    ''' CGrVfoMax 5 gives six VFOs, but CGrMemMax and CGrChannelMax are counts, used as loop bounds
    ''' minus one: 10 memories times 100 channels fill slots 0 to 999, the last being
    ''' CGrMemChannelMax.
    ''' </summary>
    Public Const CGrVfoMax As Integer = 5
    Public Const CGrMemMax As Integer = 10
    Public Const CGrChannelMax As Integer = 100
    Public Const CGrMemChannelMax As Integer = 999

    Public Const CGrStepMax As Short = 17
    Public Const CGrAttMax As Short = 4
    Public Const CGrVolMax As Short = 255
    Public Const CGrVolDefDeg As Short = 232

    Public Const CGrVolCenterX As Integer = 26
    Public Const CGrVolCenterY As Integer = 26
    Public Const CGrVolSize As Integer = 12

    Public Const CGrMuteMax As Short = 4

    Public Const CGrSqueDataMax As Short = 255
    Public Const CGrSqueDefDeg As Short = 232

    Public Const CGrSqueCenterX As Integer = 26
    Public Const CGrSqueCenterY As Integer = 26
    Public Const CGrSqueSize As Integer = 12

    Public Const CSrLmChange As Short = 1000
    Public Const CSrdBChange As Short = 600
    ''' <summary>
    ''' CSrLmMax is 255 * 10 = 2550 and CSrdBCut is 18 * 10 = 180; qSrdB and qSrdBMater start at
    ''' CSrLmMax.
    ''' </summary>
    Public Const CSrLmMax As Short = 255 * 10
    Public Const CSrdBCut As Short = 18 * 10
    Public Const CSrdBMax As Short = 1000

    Public Const CSrdBPiMax As Double = 0.74176493209759

    Public Const CSrdBCenterX As Integer = 91
    Public Const CSrdBCenterY As Integer = 140
    Public Const CSrdBSize As Integer = 125

#End Region

    '---------------------------------------------------------------------------
    ' bank
    Public Structure TGRBANK
        ''' <summary>
        ''' funcBankClear sets flag to 1 for every bank it resets.
        ''' </summary>
        Public flag As Short
        Public sl As ULong          'frequency low
        Public su As ULong          'frequency Up
        Public au As Short          'auto
        Public sj As Short          'jump
        ''' <summary>
        ''' funcSeDataSet sends st divided by 1000 with three decimals, so 12500 goes out as
        ''' ST12.500.
        ''' </summary>
        Public st As ULong          'step
        ''' <summary>
        ''' md, ifbw, hpf, lpf, deEmphasis, agc and at are indexes into the name tables
        ''' func35GRInitial fills: pModeName, pGrIfbwName, pGrHpfName, pGrLpfName,
        ''' pGrDeEmphasisName, pGrAgcName and pGrAttName.
        ''' </summary>
        Public md As Short          'mode
        Public ifbw As Short        ' passbank
        ' functions
        Public hpf As Short
        Public lpf As Short
        Public deEmphasis As Short
        Public agc As Short
        Public at As Short          'att
        'title Max 10
        Public rtt As String      'title
        ''' <summary>
        ''' funcBankClear sets rtt equal to tt; funcSearchBankTextComboSet lists tt while
        ''' funcSeDataSet sends rtt in the TT field.
        ''' </summary>
        Public tt As String

    End Structure
    ' bank
    Public pGrBankNo As Integer = 0
    Public qGrBankNo As Integer = 0

    Public pSelectSetBank As Integer = 0
    ''' <summary>
    ''' 20 banks, 0 to CGrBankMax, each reset by funcBankClear during func35GRInitial.
    ''' </summary>
    Public pGrBank(CGrBankMax) As TGRBANK
    Public qGrBank(CGrBankMax) As TGRBANK

    Public pOnOffName(COnOffMax) As String

    Public pOffOn As Short = 0
    Public pOffOnName(COnOffMax) As String

    ' AU
    Public pGrAuOnOff As Short = 0

    ' Mode
    Public pGrMode As Short = 0
    ''' <summary>
    ''' The As String clause applies to both arrays, so each is a String array of eight entries
    ''' indexed by the mode value 0 to 7.
    ''' </summary>
    Public pModeName(CGrModeMax), pModeFullName(CGrModeMax) As String

    ' IFBW
    Public pGrIfbw As Short = 0
    Public pGrIfbwName(CGrIfbwMax) As String

    ' Filter
    Public pGrHpf As Short = 0
    Public pGrHpfName(CGrHpfMax) As String
    Public pGrLpf As Short = 0
    Public pGrLpfName(CGrLpfMax) As String

    ' DE
    Public pGrDeEmphasis As Short = 0
    Public pGrDeEmphasisName(CGrDeEmphasisMax) As String

    ' AGC
    Public pGrAgc As Short = 0
    Public pGrAgcName(CGrAgcMax) As String

    ' DT
    Public pGrDelayTime As Short = 0

    ' PP
    Public pGrPpOnOff As Short = 0
    ' CW
    Public pGrCw As Short = 0
    Public pGrCwName(CGrCwMax) As String
    '---------------------------------------------------------------------------
    ' No band

    ' VFO MODE
    ' vfo
    Public Structure TGrVfo
        ''' <summary>
        ''' flag starts False and rf at 25000000 for all six VFOs; func35GRComInitial selects the
        ''' current one by sending V and its letter from pGrVfoName, such as VA for pGrVfoNo 0.
        ''' </summary>
        Public flag As Boolean
        Public rf As ULong          'RF     frequency
    End Structure

    Public pGrVfo(CGrVfoMax) As TGrVfo
    Public pGrVfoName(CGrVfoMax) As String
    Public pGrVfoNo As Integer = 0
    Public qGrVfoNo As Integer = 0

    ' Search MODE
    ' memory
    Public Structure TSRMEMCHANNEL
        ''' <summary>
        ''' One slot per memory channel; the slot index is memory * 100 + channel, so memory 3
        ''' channel 7 is slot 307.
        ''' </summary>
        Public flag As Boolean        'dataSet flag
        'Title
        Public ari As Short         'ari ri
        Public ga As Short          'ga ri
        'Common
        Public rf As ULong          'RF     frequency
        Public md As Short          'mode
        Public at As Short          'att
        Public tt As String
    End Structure

    Public pGrMemChannel(CGrMemChannelMax) As TSRMEMCHANNEL
    Public qGrMemChannel(CGrMemChannelMax) As TSRMEMCHANNEL

    Public pSelectMem As Integer = 0
    Public pSelectCh As Integer = 0

    '-----------------------------------------------------
    ' steg
    Public pGrStepNo As Short = 8
    ''' <summary>
    ''' 18 step sizes, index 0 to 17, filled by func35GRInitial; the default pGrStepNo of 8 selects
    ''' 8300, shown as 8.3.
    ''' </summary>
    Public pGrStep(CGrStepMax) As ULong
    Public pStepName(CGrStepMax) As String
    ' att 'AU/O/10/20/30
    Public pGrAttAuto As Short = 0
    Public pGrAtt As Short = 0
    ''' <summary>
    ''' Index 4 reads AUTO, and 0 to 3 read 0, 10, 20 and 30.
    ''' </summary>
    Public pGrAttName(CGrAttMax) As String

    Public pGrRfAmpOffOn As Integer = 0

    ' Dial
    Public pDialDeg As Integer = 220
    Public pDialXbk As Integer = 0
    Public pDialYbk As Integer = 0
    Public pDialUpDown As Integer = 1

    ' vol
    Public pGrVol As Short = 0
    Public pGrVolX As Integer = 0
    Public pGrVolY As Integer = 0
    Public pGrVolXbk As Integer = 0
    Public pGrVolYbk As Integer = 0

    ' Mute
    Public pGrMute As Short = 0

    ' sque
    Public pGrSqueMode As Short = -1
    Public pGrSqueNoiseVal As Short = 0
    Public pGrSqueLevelVal As Short = 0
    Public pGrSqueX As Integer = 0
    Public pGrSqueY As Integer = 0
    Public pGrSqueXbk As Integer = 0
    Public pGrSqueYbk As Integer = 0

    'Sr
    Public qSrdB As Short = CSrLmMax
    Public qSrdBMater As Short = CSrLmMax
    Public qSrLm As Short = 0

    Public pSrdBX As Integer = 0
    Public pSrdBY As Integer = 0
    Public pSrdBXbk As Integer = 0
    Public pSrdBYbk As Integer = 0
    '---------------------------------------------------------------------------
    'start 
    Public Sub funcAllFolderset()

        ' Builds every data and log path under the all-users data folder, creates the X35GR, set
        ' and log folders when missing, and rotates both log sets by one generation. One Try
        ' covers all steps, so an exception silently stops the remaining ones and later paths stay
        ' unset.
        Try

            IniFileControl.dirCurDesktopStr = XSystemCheck.GetUserDesktop()
            IniFileControl.dirWindowsSystemStr = XSystemCheck.GetWindowsSystem()
            ' GetCurrentDirectory is the process working directory, which need not be the
            ' executable's folder.
            IniFileControl.dirProgStr = System.IO.Directory.GetCurrentDirectory

            ' AllUsersActive Data 
            IniFileControl.dirProgDataStr = XSystemCheck.GetAllUsersData()
            'ProgData-Folder
            IniFileControl.dirProgDataProgStr = IniFileControl.dirProgDataStr + "\X35GR"
            ' The X35GR folder is created first so the set and log subfolders have their parent.
            setUseFolder(IniFileControl.dirProgDataProgStr)

            'set-Folder
            IniFileControl.dirCurStr = IniFileControl.dirProgDataProgStr + "\set"

            setUseFolder(IniFileControl.dirCurStr)

            'log-Folder
            IniFileControl.dirLogStr = IniFileControl.dirProgDataProgStr + "\log"
            setUseFolder(IniFileControl.dirLogStr)
            ' ope_change_Log-File
            IniFileControl.dirLogFileStr = IniFileControl.dirLogStr + "\OpeLog.txt"
            ' After rotation at most three generations of each log exist: current, Old1 and Old2.
            IniFileControl.dirLogFileOld1Str = IniFileControl.dirLogStr + "\OpeLogOld1.txt"
            IniFileControl.dirLogFileOld2Str = IniFileControl.dirLogStr + "\OpeLogOld2.txt"
            ' com_Log-File
            IniFileControl.dirComLogFileStr = IniFileControl.dirLogStr + "\ComLog.txt"
            IniFileControl.dirComLogFileOld1Str = IniFileControl.dirLogStr + "\ComLogOld1.txt"
            IniFileControl.dirComLogFileOld2Str = IniFileControl.dirLogStr + "\ComLogOld2.txt"

            ' del
            fileDelete((IniFileControl.dirLogFileOld2Str))
            ' Both log sets rotate in this order: remove Old2, move Old1 to Old2, then move the
            ' current log to Old1. Rename fails when the target exists, so the delete must come
            ' first. The double parentheses pass a copy, so fileDelete's ByRef clearing does not
            ' blank the stored path.
            fileDelete((IniFileControl.dirComLogFileOld2Str))

            ' rename
            fileRename(IniFileControl.dirLogFileOld1Str, IniFileControl.dirLogFileOld2Str)
            fileRename(IniFileControl.dirComLogFileOld1Str, IniFileControl.dirComLogFileOld2Str)

            ' rename
            fileRename(IniFileControl.dirLogFileStr, IniFileControl.dirLogFileOld1Str)
            ' No current log is left after this step; opeLogOut and comLogOut recreate it on their
            ' first append, since Append mode creates a missing file.
            fileRename(IniFileControl.dirComLogFileStr, IniFileControl.dirComLogFileOld1Str)

        Catch ex As Exception
        End Try

    End Sub
    ' initial
    Public Sub func35GRInitial()

        '---------------------------
        ' On/Off
        pOnOffName(0) = "ON"
        ' Fills the name tables before anything indexes them; func35GRComInitial builds its V
        ' command from pGrVfoName, so this must run first. pOnOffName puts ON at index 0 while
        ' pOffOnName puts OFF there, so a value must be shown with the table matching its sense.
        pOnOffName(1) = "OFF"

        '---------------------------------------------------------------------------
        ' Off/On
        pOffOnName(0) = "OFF"
        pOffOnName(1) = "ON"

        '---------------------------------------------------------------------------
        'mode
        pModeFullName(0) = "FM"
        pModeFullName(1) = "AM"
        pModeFullName(2) = "SYNC AM"
        pModeFullName(3) = "SYNC USB"
        pModeFullName(4) = "SYNC LSB"
        pModeFullName(5) = "USB"
        pModeFullName(6) = "LSB"
        pModeFullName(7) = "CW"

        '---------------------------------------------------------------------------
        'mode
        pModeName(0) = "FM"
        ' Short names share the indexes of pModeFullName, so index 2 is SAM here and SYNC AM
        ' there.
        pModeName(1) = "AM"
        pModeName(2) = "SAM"
        pModeName(3) = "SUSB"
        pModeName(4) = "SLSB"
        pModeName(5) = "USB"
        pModeName(6) = "LSB"
        pModeName(7) = "CW"

        '---------------------------------------------------------------------------
        'ifbw
        pGrIfbwName(0) = "0.5"
        pGrIfbwName(1) = "2.4"
        pGrIfbwName(2) = "5.5"
        pGrIfbwName(3) = "7"
        pGrIfbwName(4) = "15"
        pGrIfbwName(5) = "30"
        pGrIfbwName(6) = "110"
        pGrIfbwName(7) = "220"

        '---------------------------------------------------------------------------
        'Filter
        pGrHpfName(0) = "0.05"
        pGrHpfName(1) = "0.2"
        pGrHpfName(2) = "0.3"
        pGrHpfName(3) = "0.4"

        pGrLpfName(0) = "3"
        pGrLpfName(1) = "4"
        pGrLpfName(2) = "6"
        pGrLpfName(3) = "15"

        '---------------------------------------------------------------------------
        ' De
        pGrDeEmphasisName(0) = "THRU"
        pGrDeEmphasisName(1) = "25us"
        pGrDeEmphasisName(2) = "50us"
        pGrDeEmphasisName(3) = "75us"
        pGrDeEmphasisName(4) = "750us"

        '---------------------------------------------------------------------------
        ' AGC
        pGrAgcName(0) = "FAST"
        pGrAgcName(1) = "MD"
        pGrAgcName(2) = "SLOW"
        pGrAgcName(3) = "OFF"

        '---------------------------------------------------------------------------
        ' PP
        ' CW 
        pGrCwName(0) = "400Hz"
        pGrCwName(1) = "500Hz"
        pGrCwName(2) = "600Hz"
        pGrCwName(3) = "700Hz"
        pGrCwName(4) = "800Hz"
        pGrCwName(5) = "900Hz"
        pGrCwName(6) = "1kHz"
        pGrCwName(7) = "12kHz"

        '---------------------------------------------------------------------------
        ' vfo name
        pGrVfoName(0) = "A"
        pGrVfoName(1) = "B"
        pGrVfoName(2) = "C"
        pGrVfoName(3) = "D"
        pGrVfoName(4) = "E"
        pGrVfoName(5) = "F"

        Dim i As Integer
        Dim j As Integer
        Dim t As String
        Dim k As Integer
        Dim kk As Integer

        '---------------------------------------------------------------------------
        ' bank
        For i = 0 To CGrBankMax
            ' Each of the 20 banks gets funcBankClear's defaults.
            funcBankClear(i)
        Next
        '---------------------------------------------------------------------------
        ' No band

        ' vfo
        For i = 0 To CGrVfoMax
            With pGrVfo(i)
                .flag = False
                .rf = 25000000
            End With
        Next

        ' memory
        For j = 0 To CGrMemMax - 1
            For i = 0 To CGrChannelMax - 1
                ' Worked example: j = 2, i = 5 gives kk = 2 * 100 + 5 = 205; j runs 0 to 9 and i 0
                ' to 99, so kk covers 0 to 999 once each.
                kk = j * CGrChannelMax + i
                With pGrMemChannel(kk)
                    .flag = False
                    .ari = 0
                    .ga = 0
                    .rf = 25000000
                    .md = 0
                    .at = 0
                    ' Channel numbers below 10 get a leading zero, so i = 5 in memory 2 gives the
                    ' title Memory 2-05 and i = 42 gives Memory 2-42.
                    If i < CGrMemMax Then
                        t = "0" + CStr(i)
                    Else
                        t = CStr(i)
                    End If
                    .tt = "Memory " + CStr(j) + "-" + t
                End With
            Next
        Next

        '-----------------------------------------------------
        ' steg
        k = 0
        ' Each step pairs a value with a name one thousandth its size, for example 6250 with 6.25;
        ' CStr uses the current culture's decimal separator.
        pGrStep(k) = 1
        pStepName(k) = CStr(0.001)
        k += 1
        pGrStep(k) = 10
        pStepName(k) = CStr(0.01)
        k += 1
        pGrStep(k) = 50        ' rev49
        pStepName(k) = CStr(0.05)
        k += 1
        pGrStep(k) = 100
        pStepName(k) = CStr(0.1)
        k += 1
        pGrStep(k) = 500
        pStepName(k) = CStr(0.5)
        k += 1
        pGrStep(k) = 1000
        pStepName(k) = CStr(1)
        k += 1
        pGrStep(k) = 5000
        pStepName(k) = CStr(5)
        k += 1
        pGrStep(k) = 6250       ' rev49
        pStepName(k) = CStr(6.25)
        k += 1
        pGrStep(k) = 8300       ' rev49
        pStepName(k) = CStr(8.3)
        k += 1
        pGrStep(k) = 9000       ' rev49
        pStepName(k) = CStr(9)
        k += 1
        pGrStep(k) = 10000
        pStepName(k) = CStr(10)
        k += 1
        pGrStep(k) = 12500      ' rev49
        pStepName(k) = CStr(12.5)
        k += 1
        pGrStep(k) = 20000      ' rev49
        pStepName(k) = CStr(20)
        k += 1
        pGrStep(k) = 25000
        pStepName(k) = CStr(25)
        k += 1
        pGrStep(k) = 30000      ' rev49
        pStepName(k) = CStr(30)
        k += 1
        pGrStep(k) = 50000
        pStepName(k) = CStr(50)
        k += 1
        pGrStep(k) = 100000
        pStepName(k) = CStr(100)
        k += 1
        pGrStep(k) = 500000
        ' k ends at 17, the last index of both pGrStep and pStepName.
        pStepName(k) = CStr(500)

        ' att
        pGrAttName(0) = "0"
        pGrAttName(1) = "10"
        pGrAttName(2) = "20"
        pGrAttName(3) = "30"
        pGrAttName(4) = "AUTO"

    End Sub
    ' bank clear
    Public Sub funcBankClear(ByVal bank As Integer)

        '----------------
        With pGrBank(bank)
            ' bank must be 0 to CGrBankMax; with no Try here, any other index raises
            ' IndexOutOfRangeException to the caller. Bank 0 gets range 65000 to 450000, step 5000
            ' and at 3 (30 in pGrAttName); every other bank gets 10000 to 3600000000, step 12500
            ' and at 0. The shared defaults read through the name tables as FM, IFBW 15, HPF 0.3,
            ' LPF 3, de-emphasis 75us and AGC SLOW.
            .flag = 1
            If bank = 0 Then
                .sl = 65000
                .su = 450000
                .st = 5000
                .at = 3
            Else
                .sl = 10000
                .su = 3600000000
                .st = 12500
                .at = 0
            End If
            .au = 0
            .sj = 0
            .md = 0
            .ifbw = 4
            .hpf = 2
            .lpf = 0
            .deEmphasis = 3
            .agc = 2

            ' Two-digit format: bank 7 becomes BANK07, and rtt copies it.
            .tt = "BANK" + bank.ToString("00")
            .rtt = .tt
        End With

    End Sub

    '-----------------------------------------------------------------------
    Public Sub func35GRComInitial()

        ' Clears both ring buffers and retry counters, then queues the start-up sequence in order:
        ' power on, EX0, VFO select, AU0, the ST, AT, VL and remaining queries, LC1, and a final
        ' empty entry with CSendKeyAll. Because the pointers restart at 0, anything still queued
        ' is discarded.
        Try
            'RECE

            rDataWpoint = 0
            rDataRpoint = 0
            rcvData = ""

            'SEND

            sDataWpoint = 0
            sDataRpoint = 0

            sDataFlag = 0
            sDataSnd = ""
            sDataSndRet = 0

            sRetCnt = 0
            sRetTime = 0

            ' The first call here moves keyInputFlag to CSendKeyCom and shows the monitor label;
            ' later calls find it already set.
            func35GRComDataSet("PW1", CSendACKNACK)             'power
            func35GRComDataSet("EX0", 0)             'Ex Mode OFF
            ' Relies on pGrVfoName being filled by func35GRInitial; with pGrVfoNo 2 this queues
            ' VC.
            func35GRComDataSet("V" + pGrVfoName(pGrVfoNo), CSendVFO)             'vfo?
            viewVfoDataDisp(pGrVfoNo)
            func35GRComDataSet("AU0", 0)           'AU

            ' The mode passed is CGrMemMax, whose value 10 equals CSendST.
            func35GRComDataSet("ST", CGrMemMax)             'memoryst Data
            func35GRComDataSet("AT", CSendAT)               'att(0)
            func35GRComDataSet("VL", CSendVL)               'volum(1)
            func35GRComDataSet("AM", CSendAM)               'AMGC(2)
            func35GRComDataSet("AP", CSendAP)               'AMPC(3)
            func35GRComDataSet("BW", CSendBW)               'IFBW(4)
            func35GRComDataSet("HP", CSendHP)               'ft_hp(5)
            func35GRComDataSet("LP", CSendLP)               'ft_lp(6)
            func35GRComDataSet("EN", CSendEN)               'DE(7)
            func35GRComDataSet("AC", CSendAC)               'AGC(8)
            func35GRComDataSet("DT", CSendDT)               'Delata(9)
            func35GRComDataSet("PP", CSendPP)               'PP(10)
            func35GRComDataSet("CW", CSendCW)               'CW(11)
            func35GRComDataSet("RQ", CSendRQ)               'Rq?
            func35GRComDataSet("LS", CSendLS)                 'LS0 off

            func35GRComDataSet("LC1", CSendACK)                 'LC1 on lcd mute cntrol

            func35GRComDataSet("", CSendKeyAll)           'DataSet

        Catch ex As Exception
        End Try

    End Sub
    ' mode change initial
    Public Sub func35GRComModeChange()
        ' Queues six queries, AP through AC, with the same mode codes func35GRComInitial uses, but
        ' leaves the pointers alone so they follow whatever is already pending.
        Try

            func35GRComDataSet("AP", CSendAP)               'AMPC(3)
            func35GRComDataSet("BW", CSendBW)               'IFBW(4)
            func35GRComDataSet("HP", CSendHP)               'ft_hp(5)
            func35GRComDataSet("LP", CSendLP)               'ft_lp(6)
            func35GRComDataSet("EN", CSendEN)               'DE(7)
            func35GRComDataSet("AC", CSendAC)               'AGC(8)

        Catch ex As Exception
        End Try
    End Sub

    '-----------------------------------------------------------------------
    ' com datas set 
    Public Sub func35GRComDataSet(ByVal sndStr As String, ByVal sndRcvMode As Short)

        ' Appends one command to the send queue; any exception is swallowed, so a failed call
        ' leaves the caller no sign.
        Try

            ' Only the first of a run of calls shifts the key history: Back1 goes to Back2, the
            ' current flag to Back1, and the flag becomes CSendKeyCom.
            If keyInputFlag <> CSendKeyCom Then
                MainForm.LabelComMoni.Visible = True
                keyInputBack2Flag = keyInputBack1Flag
                keyInputBack1Flag = keyInputFlag
                keyInputFlag = CSendKeyCom
            End If

            sData(sDataWpoint) = sndStr
            sDataRet(sDataWpoint) = sndRcvMode
            ' The write pointer wraps after filling the last slot: writing at 1200 sets it to 0,
            ' while any lower index just increments, for example 37 to 38.
            If sDataWpoint >= CSByteMax Then
                sDataWpoint = 0
            Else
                sDataWpoint = sDataWpoint + 1
            End If

        Catch ex As Exception
        End Try

    End Sub
    '-------------------------------------------------------------------
    ' com reset
    Public Sub func35GRComReset()
        ' Same clearing as func35GRComInitial but queues nothing; setting keyInputFlag to
        ' CSendKeyAll means the next func35GRComDataSet call shows the monitor label and shifts
        ' the key history again.
        Try

            ' RCVE
            rDataWpoint = 0
            rDataRpoint = 0
            rcvData = ""

            'SEND

            sDataWpoint = 0
            sDataRpoint = 0

            sDataFlag = 0
            sDataSnd = ""
            sDataSndRet = 0

            sRetCnt = 0
            sRetTime = 0

            keyInputFlag = CSendKeyAll

        Catch ex As Exception
        End Try

    End Sub

    '-----------------------------------------------------------------------
    ' com open
    Public Sub comOpenCloseDispControl()

        Dim OpenFlag As Boolean
        Dim CloseFlag As Boolean

        Try    'pwr
            ' With the port open the power label takes pSelectColorOn and the four panels are
            ' enabled; closed, the label turns dark blue (0, 0, 0xC0) and the panels are disabled.
            If pComOpen = True Then
                MainForm.LabelPower.BackColor = pSelectColorOn
                OpenFlag = True
                CloseFlag = False
            Else
                MainForm.LabelPower.BackColor = Color.FromArgb(0, 0, &HC0)
                OpenFlag = False
                CloseFlag = True
            End If

            MainForm.PanelVol.Enabled = OpenFlag
            MainForm.PanelControl.Enabled = OpenFlag
            MainForm.PanelKeyBack.Enabled = OpenFlag
            MainForm.PanelMater.Enabled = OpenFlag

        Catch ex As Exception
        End Try

    End Sub

    '-----------------------------------------------------------------------
    ' 
    Public Sub func35GRComRcvOk()

        Try
            ' Clears the retry count and timer so the next command starts both from zero.
            sRetCnt = 0
            sRetTime = 0
            '-4	rec ok wait next data 
            sDataFlag = -4
            sDataFlag = 0

            ' When more commands wait, the calling thread blocks for 50 ms before returning; an
            ' empty queue returns at once.
            If sDataWpoint <> sDataRpoint Then

                System.Threading.Thread.Sleep(50)
            End If


        Catch ex As Exception
        End Try

    End Sub

    '-----------------------------------------------------------------------
    Public Function strMemChSt(ByVal mem As Short, ByVal ch As Short) As String


        Try
            ' The memory number then the channel padded to two digits: mem 3, ch 7 gives 307 and
            ' ch 45 gives 345. If formatting throws, 000 is returned.
            strMemChSt = mem.ToString() + ch.ToString("00")
        Catch ex As Exception
            strMemChSt = "000"
        End Try

    End Function

    '----------------------------------------------------------------------------
    Public Function checkUseFolder(ByVal folderName As String) As Boolean

        ' Exists returns False for a missing path, and any exception also yields False, so False
        ' does not distinguish absent from unreadable.
        Try

            If System.IO.Directory.Exists(folderName) Then
                checkUseFolder = True
            Else
                checkUseFolder = False

            End If

        Catch ex As Exception
            checkUseFolder = False
        End Try

    End Function

    ''' <summary>
    ''' Creates folderName only when checkUseFolder reports it absent; MkDir errors are swallowed,
    ''' so the caller cannot tell whether the folder now exists.
    ''' </summary>
    Public Sub setUseFolder(ByVal folderName As String)
        Dim flag As Boolean

        Try
            flag = checkUseFolder(folderName)


            If flag = False Then
                MkDir(folderName)
            End If

        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' True only when File.Exists finds the file; a directory path or an exception gives False.
    ''' </summary>
    Public Function fileFindCheck(ByVal fileName As String) As Boolean

        Try
            If System.IO.File.Exists(fileName) Then
                fileFindCheck = True
            Else
                fileFindCheck = False

            End If
        Catch ex As Exception
            fileFindCheck = False
        End Try
    End Function

    ''' <summary>
    ''' Returns True only when Kill succeeded; any exception, such as no matching file, gives False.
    ''' fileName is passed ByRef and emptied in every case after the result is set.
    ''' </summary>
    Public Function fileDelete(ByRef fileName As String) As Boolean

        Dim flag As Boolean

        Try
            Kill(fileName)
            flag = True
        Catch ex As Exception
            flag = False
        End Try

        fileDelete = flag
        fileName = ""
    End Function

    ''' <summary>
    ''' Errors from Rename, such as a missing source, are swallowed, so the caller gets no sign that
    ''' the move did not happen.
    ''' </summary>
    Public Sub fileRename(ByVal oldFileName As String, ByVal newFileName As String)

        Try
            Rename(oldFileName, newFileName)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' No Try here: the copy overwrites an existing target, and any failure raises to the caller.
    ''' </summary>
    Public Sub fileDebugCopy(ByRef oldFileName As String, ByRef newFileName As String)
        System.IO.File.Copy(oldFileName, newFileName, True)

    End Sub

    '--------------------------------------------------------------------------
    'se 
    Public Sub funcSeDataSet(ByVal selectBank As Integer)

        ' Builds one SE line from bank selectBank and queues it with CSendACK. For bank 3 after
        ' funcBankClear it reads SE03, the SL and SU parts from rfDataDispChange, then SJ0
        ' ST12.500 MD0 BW4 HP2 LP0 EN3 AC2 AT0 TTBANK03.
        Dim str As String

        str = "SE" + (selectBank).ToString("00")
        str = str + " SL" + rfDataDispChange(pGrBank(selectBank).sl)
        str = str + " SU" + rfDataDispChange(pGrBank(selectBank).su)
        str = str + " SJ" + pGrBank(selectBank).sj.ToString()
        ' st / 1000 is a Double; 5000 gives 5.000 and 12500 gives 12.500.
        str = str + " ST" + (pGrBank(selectBank).st / 1000).ToString("0.000")
        str = str + " MD" + pGrBank(selectBank).md.ToString()

        ' FT
        str += " BW" + pGrBank(selectBank).ifbw.ToString()
        str = str + " HP" + pGrBank(selectBank).hpf.ToString() + " LP" + pGrBank(selectBank).lpf.ToString() + " EN" + pGrBank(selectBank).deEmphasis.ToString() + " AC" + pGrBank(selectBank).agc.ToString()
        str = str + " AT" + pGrBank(selectBank).at.ToString()
        str = str + " TT" + pGrBank(selectBank).rtt
        func35GRComDataSet(str, CSendACK)

    End Sub

    ' dispoutwright
    Public Sub opeLogOut(ByVal outStr As String)
        Dim mystr As String
        Dim mdatetime As Date
        Dim datetimeStr As String

        Dim freeno As Integer

        Try
            ' FreeFile picks an unused file number so this handle does not clash with others open.
            ' LockReadWrite keeps other openers out until FileClose; if the open fails, the line
            ' is dropped silently.
            freeno = FreeFile()

            mdatetime = Now
            ' op_eLog out
            FileOpen(freeno, IniFileControl.dirLogFileStr, OpenMode.Append, OpenAccess.Write, OpenShare.LockReadWrite)

            datetimeStr = Format(mdatetime, "yyyy/MM/dd HH:mm:ss")
            ' Line layout: timestamp, one space, then the text.
            mystr = datetimeStr + " " + outStr
            PrintLine(freeno, mystr)

            FileClose(freeno)
        Catch ex As Exception
        End Try

    End Sub
    ''' <summary>
    ''' The s: and r: prefixes carry their own leading space, so comLogOut adds none after the
    ''' timestamp; a sent PW1 logs as the timestamp followed by " s:PW1".
    ''' </summary>
    Public Sub comLogSendOut(ByVal outStr As String)
        comLogOut(" s:" + outStr)
    End Sub
    Public Sub comLogRcvdOut(ByVal outStr As String)
        comLogOut(" r:" + outStr)
    End Sub
    Public Sub comLogOut(ByVal outStr As String)
        Dim mystr As String
        Dim mdatetime As Date
        Dim datetimeStr As String

        Dim freeno As Integer

        Try
            freeno = FreeFile()

            mdatetime = Now
            ' com_Log out
            FileOpen(freeno, IniFileControl.dirComLogFileStr, OpenMode.Append, OpenAccess.Write, OpenShare.LockReadWrite)
            datetimeStr = Format(mdatetime, "yyyy/MM/dd HH:mm:ss")
            ' No separator is added here, unlike opeLogOut.
            mystr = datetimeStr + outStr
            PrintLine(freeno, mystr)

            FileClose(freeno)

        Catch ex As Exception
        End Try

    End Sub
    '---------------------------------------------------------------------------
    Public Sub funcSearchBankTextComboSet()
        ' Refills the bank combo with the 20 bank titles and selects pGrBankNo, then moves the
        ' search-bank grid to row pSelectSetBank, column 0. Setting SelectedIndex raises the
        ' combo's SelectedIndexChanged event; an exception at any step skips the steps after it.
        Dim i As Integer

        Try
            MainForm.ComboSearchBank.Items.Clear()

            For i = 0 To CGrBankMax
                MainForm.ComboSearchBank.Items.Add(pGrBank(i).tt)
            Next
            MainForm.ComboSearchBank.SelectedIndex = pGrBankNo
            pFormSearchBank.DataGridViewBank.CurrentCell = pFormSearchBank.DataGridViewBank(0, pSelectSetBank)
        Catch ex As Exception

        End Try

    End Sub

    '---------------------------------------------------------------------------
    Public Function funcInputCheck() As Boolean

        ' Only the search-bank form validates: when pFormSearchBankFlag is set its
        ' funcBankInputCheck decides, otherwise the result is True, including when the
        ' memory-channel form is active. An exception gives False.
        Try
            If pFormSearchBankFlag = True Then
                funcInputCheck = pFormSearchBank.funcBankInputCheck
            ElseIf pFormMemoryChannelFlag = True Then
                funcInputCheck = True
            Else
                funcInputCheck = True
            End If
        Catch ex As Exception
            funcInputCheck = False
        End Try

    End Function
End Module
