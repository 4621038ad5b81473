'-------------------------------------------------------------------------------
' Stand-in for the receiver that the program controls (there is none here). The
' serial port stand-in hands it each CR-terminated line; it answers with one line
' (without its CR), as the program's own code expects (../shared/receiver-protocol.md,
' section 10): an empty line for a set, the value from its own state for a query,
' "?" for what it does not know. A search reports with LC lines, or with Nothing
' while no step passes. Its state starts as a receiver just switched on and is changed
' only by the program's commands.
'
' Signal rule: a carrier sits at every whole MHz. The raw level (the LM/LC scale,
' 250 = no signal) is 950, less 1 for every 100 Hz away from the nearest whole MHz,
' less 70 for every 10 dB of attenuation, and never below 250. A search stops on a
' step whose level is above 250 + 3 x the level squelch value (LS).
'-------------------------------------------------------------------------------
Imports System.Globalization

Public Class Receiver

    Private Class VfoState
        Public rf As Double = 25.0          'MHz
        Public md As Integer = 0
        Public st As Double = 12.5          'kHz
        Public att As Integer = 0
        Public attAuto As Integer = 0
        Public au As Integer = 0
    End Class

    Private Class BankState
        Public sl, su, st As Double         'MHz, MHz, kHz
        Public fields As String             'SJ MD BW HP LP EN AC as sent
        Public at As Integer
        Public tt As String
    End Class

    Private ReadOnly vfos() As VfoState = {New VfoState, New VfoState, New VfoState, New VfoState, New VfoState, New VfoState}
    Private vfo As VfoState = vfos(0)
    Private ReadOnly banks(19) As BankState

    ' Values set by "<XX><n>" and read back by "<XX>".
    Private ReadOnly values As New Dictionary(Of String, Integer) From {
        {"VL", 128}, {"AM", 0}, {"RQ", 0}, {"AP", 0}, {"BW", 4}, {"HP", 2}, {"LP", 0},
        {"EN", 3}, {"AC", 2}, {"PP", 0}, {"CW", 0}, {"SJ", 0}, {"DT", 0}}
    Private squeLevel As Integer = 0
    Private squeLevelMode As Boolean = True
    Private lcReport As Boolean = False

    Private searching As Boolean = False
    Private searchBank As BankState
    Private searchStep As Integer

    Public Function Receive(ByVal line As String) As String
        Dim cmd As String = line.Trim()
        Dim head As String = If(cmd.Length >= 2, cmd.Substring(0, 2), cmd)
        Dim arg As String = If(cmd.Length > 2, cmd.Substring(2), "")
        Dim n As Double

        ' Several commands on one line (the command box) are each applied; one reply answers them.
        If cmd.Contains(" ") AndAlso Array.IndexOf({"SE", "KU", "KD"}, head) < 0 Then
            Return If(cmd.Split(" "c).All(Function(part) Receive(part) = ""), "", "?")
        End If

        ' The next ordinary command ends a search; these go on with it.
        If searching And Array.IndexOf({"KU", "KD", "VL", "RQ", "LS", "AM", "LM"}, head) < 0 Then searching = False

        If cmd.Length = 2 AndAlso cmd(0) = "V"c AndAlso "ABCDEF".IndexOf(cmd(1)) >= 0 Then
            vfo = vfos("ABCDEF".IndexOf(cmd(1)))
            Return vfoLine(cmd)
        End If

        Select Case head
            Case "PW", "EX", "SC"
                If isNum(arg, n) Then Return ""
            Case "LC"
                If isNum(arg, n) Then
                    lcReport = (n = 1)
                    Return ""
                End If
            Case "RF"
                If arg = "" Then Return vfoLine("V" & "ABCDEF"(Array.IndexOf(vfos, vfo)))
                If isNum(arg, n) Then
                    vfo.rf = n
                    Return ""
                End If
            Case "MD"
                If arg = "" Then Return "MD" & vfo.md.ToString("00")
                If isNum(arg, n) Then
                    vfo.md = CInt(n)
                    Return ""
                End If
            Case "ST"
                If arg = "" Then Return "ST" & vfo.st.ToString("0000.000", CultureInfo.InvariantCulture)
                If isNum(arg, n) Then
                    vfo.st = n
                    Return ""
                End If
            Case "AT"
                If arg = "" Then Return attLine()
                If isNum(arg, n) AndAlso n >= 0 AndAlso n <= 4 Then
                    vfo.attAuto = If(n = 4, 1, 0)
                    If n < 4 Then vfo.att = CInt(n)
                    Return ""
                End If
            Case "AU"
                If isNum(arg, n) Then
                    vfo.au = CInt(n)
                    Return ""
                End If
            Case "LS"
                If arg = "" Then Return "LS" & If(squeLevelMode, "+", "-") & squeLevel.ToString("000")
                If arg.StartsWith("+") Or arg.StartsWith("-") Then
                    squeLevelMode = arg.StartsWith("+")
                    arg = arg.Substring(1)
                End If
                If isNum(arg, n) Then
                    squeLevel = CInt(n)
                    Return ""
                End If
            Case "DT"
                If arg = "" Then Return "DT" & (values(head) \ 10) & "." & (values(head) Mod 10)
                If isNum(arg, n) Then
                    values(head) = CInt(n)
                    Return ""
                End If
            Case "SE"
                If bankSet(cmd) Then Return ""
            Case "SR"
                If isNum(arg, n) AndAlso n >= 0 AndAlso n <= 19 Then Return bankLine(CInt(n))
            Case "SS"
                If isNum(arg, n) AndAlso n >= 0 AndAlso n <= 19 Then
                    searchBank = banks(CInt(n))
                    searching = searchBank IsNot Nothing
                    searchStep = 0
                    Return searchNext(1, True)
                End If
            Case "KU", "KD"
                If Not searching Then Return ""
                Dim found As String = searchNext(If(head = "KU", 1, -1), False)
                If arg.Trim() <> "AT" Then Return found
                Return attLine() & If(found Is Nothing, "", ControlChars.Cr & found)
            Case "LM"
                If arg = "0" Then
                    Dim rf As Double = If(searching, searchFreq(searchStep), vfo.rf)
                    Return "LM0" & level(rf).ToString("0000") & " RF" & mhzText(rf)
                End If
            Case Else
                If values.ContainsKey(head) Then
                    If arg = "" Then Return head & values(head).ToString(If(head = "VL" Or head = "RQ", "000", "0"))
                    If isNum(arg, n) Then
                        values(head) = CInt(n)
                        Return ""
                    End If
                End If
        End Select
        Return "?"
    End Function

    Private Function vfoLine(ByVal name As String) As String
        Return name & " RF" & mhzText(vfo.rf) & " MD" & vfo.md.ToString("00") & " ST" & vfo.st.ToString("0000.000", CultureInfo.InvariantCulture) & " " & attLine() & " AU" & vfo.au
    End Function

    Private Function attLine() As String
        Return "AT" & vfo.attAuto & vfo.att
    End Function

    ' "SEnn SL<MHz> SU<MHz> SJn ST<kHz> MDn BWn HPn LPn ENn ACn ATn TT<title>"
    Private Function bankSet(ByVal cmd As String) As Boolean
        Dim titlePos As Integer = cmd.IndexOf(" TT")
        Dim bank As New BankState With {.tt = If(titlePos < 0, "", cmd.Substring(titlePos + 3)), .fields = ""}
        Dim tokens() As String = If(titlePos < 0, cmd, cmd.Substring(0, titlePos)).Split(" "c)
        Dim bankNo, n As Double

        If Not isNum(tokens(0).Substring(2), bankNo) OrElse bankNo < 0 OrElse bankNo > 19 Then Return False
        For Each token As String In tokens.Skip(1)
            If token = "" Then Continue For
            If token.Length < 3 OrElse Not isNum(token.Substring(2), n) Then Return False
            Select Case token.Substring(0, 2)
                Case "SL" : bank.sl = n
                Case "SU" : bank.su = n
                Case "ST" : bank.st = n
                Case "AT" : bank.at = CInt(n)
                Case Else : bank.fields &= " " & token
            End Select
        Next
        banks(CInt(bankNo)) = bank
        Return True
    End Function

    Private Function bankLine(ByVal bankNo As Integer) As String
        Dim bank As BankState = banks(bankNo)
        If bank Is Nothing Then Return "SR" & bankNo.ToString("00") & " ---"
        Return "SR" & bankNo.ToString("00") & " SL" & bank.sl.ToString("0.000000", CultureInfo.InvariantCulture) & " SU" & bank.su.ToString("0.000000", CultureInfo.InvariantCulture) &
            " ST" & bank.st.ToString("0.000", CultureInfo.InvariantCulture) & bank.fields & " TT" & bank.tt & " AT" & bank.at
    End Function

    ' Moves the search from its current step (or from it, when first) to the next step in the
    ' direction whose level passes the level squelch, wrapping at the ends of the bank; reports
    ' it with an LC line, or Nothing when no step passes.
    Private Function searchNext(ByVal direction As Integer, ByVal first As Boolean) As String
        If Not searching OrElse searchBank.st <= 0 OrElse searchBank.su < searchBank.sl Then Return Nothing
        Dim count As Integer = CInt(Math.Floor((searchBank.su - searchBank.sl) * 1000 / searchBank.st + 0.000001)) + 1
        For k As Integer = If(first, 0, 1) To count
            Dim stepNo As Integer = ((searchStep + direction * k) Mod count + count) Mod count
            If level(searchFreq(stepNo)) > 250 + 3 * squeLevel Then
                searchStep = stepNo
                If Not lcReport Then Return Nothing
                Return "LC0" & level(searchFreq(stepNo)).ToString("0000") & " RF" & mhzText(searchFreq(stepNo))
            End If
        Next
        Return Nothing
    End Function

    Private Function searchFreq(ByVal stepNo As Integer) As Double
        Return Math.Round(searchBank.sl + stepNo * searchBank.st / 1000, 6)
    End Function

    Private Function level(ByVal mhz As Double) As Integer
        Dim hzAway As Double = Math.Abs(mhz - Math.Round(mhz)) * 1000000
        Return Math.Max(250, CInt(950 - hzAway / 100 - 70 * vfo.att))
    End Function

    Private Function mhzText(ByVal mhz As Double) As String
        Return mhz.ToString("0000.000000", CultureInfo.InvariantCulture)
    End Function

    Private Function isNum(ByVal text As String, ByRef n As Double) As Boolean
        Return Double.TryParse(text, NumberStyles.AllowLeadingSign Or NumberStyles.AllowDecimalPoint, CultureInfo.InvariantCulture, n)
    End Function

End Class
