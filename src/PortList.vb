' A dialog that scans Windows Plug and Play devices through WMI for serial ports, sorts them by
' COM number and lists them in ListBox1. The Load handler calls deviceComSet to fill the parallel
' arrays comStr and comNo and the count comNum. It then sorts both arrays together and preselects
' the entry matching IniFileControl.pComEditNo. Choosing an entry writes the zero-based port
' number back to pComEditNo and closes the form.
Option Explicit On

Imports System.Windows.Forms

Public Class PortList

    Private Const CComMax As Integer = 30  'シリアルポート最大数
    ''' <summary>
    ''' Only indices 0 to comNum-1 hold valid entries, and comStr(i) always pairs with comNo(i).
    ''' </summary>
    Private comStr(CComMax) As String
    Private comNo(CComMax) As Integer
    Private comNum As Integer = 0


    Private Sub PortList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


        Dim i As Integer
        Dim flg As Boolean = True  'ソートしなおし判定

        Call deviceComSet()

        ' Sorting is not skipped here: flg starts True, so nextx jumps straight to check after the
        ' second scan.
        If comNum = 0 Then
            Call deviceComSet()
            GoTo nextx
        End If

' Bubble sort, repeated until a pass makes no swap, moving names with their numbers; {5,3} becomes
' {3,5}, then a clean pass ends it.
check:
        flg = False
        For i = 0 To comNum - 2
            If comNo(i) > comNo(i + 1) Then
                flg = True
                Dim nnn As Integer
                Dim sss As String
                nnn = comNo(i + 1)
                comNo(i + 1) = comNo(i)
                comNo(i) = nnn
                sss = comStr(i + 1)
                comStr(i + 1) = comStr(i)
                comStr(i) = sss
            End If
        Next

nextx:
        If flg Then GoTo check


        Dim sel As Integer = -1

        For i = 0 To comNum - 1
            ListBox1.Items.Add(comStr(i))
            ' pComEditNo is zero-based, so a value of 2 selects COM3.
            If (IniFileControl.pComEditNo + 1) = comNo(i) Then sel = i
        Next

        If sel >= 0 Then ListBox1.SelectedIndex = sel


    End Sub

    Private Function serialNameCheck(ByVal str1 As String, ByVal str2 As String) As Boolean
        Dim i As Integer
        ' Covers every 6-character window; strings shorter than 6 skip the loop. The caller
        ' lowercases both strings first.
        For i = 1 To str1.Length - 5
            If Mid(str1, i, 6) = "serial" Then Return True
        Next
        For i = 1 To str2.Length - 5
            If Mid(str2, i, 6) = "serial" Then Return True
        Next
        Return False
    End Function


    '機種仕様チェック
    Private Function checkService(ByVal obj As Object) As Boolean

        ' Returns True only if both late-bound properties can be read; an error leaves False.
        On Error GoTo errorEx

        checkService = False

        Dim sStr1 As String
        Dim sStr2 As String
        sStr1 = obj.Service
        sStr2 = obj.Manufacturer

        Return True
errorEx:
    End Function

    Private Function comNoStrToInt(ByVal comStr As String) As Integer


        Dim commStr As String = comStr.ToLower

        comNoStrToInt = -1

        On Error GoTo caseEx

        Dim kk As Integer

        ' Scans backward for ")" and reads the 5 characters before it: "(COM12)" gives "com12", so
        ' 12, and "(COM3)" gives "(com3", trimmed to "com3", so 3. Longer numbers do not fit the
        ' window, and any failure returns -1.
        For kk = commStr.Length To 5 Step -1

            If Mid(commStr, kk, 1) = ")" Then

                Dim ss As String = Mid(commStr, kk - 5, 5)

                If Mid(ss, 1, 1) = "(" Then ss = Mid(ss, 2)

                If Mid(ss, 1, 3) = "com" Then
                    Dim c As String = Mid(ss, 4)

                    Return CInt(c)

                End If

            End If

        Next

caseEx:

    End Function


    Private Sub ButtonDataSet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonDataSet.Click
        Me.Close()
    End Sub

    Private Sub ButtonImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonImport.Click

        If commPortSelect() Then
            Me.Close()
        Else
            errDisp("ポートを選択してください")
        End If
    End Sub

    Private Sub ListBox1_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox1.DoubleClick

        If commPortSelect() Then
            Me.Close()
        End If

    End Sub

    Private Function commPortSelect() As Boolean
        Dim sno As Integer = ListBox1.SelectedIndex
        If sno >= 0 Then
            ' Converts back to zero-based, so COM3 stores 2.
            pComEditNo = CShort(comNo(sno) - 1)
            Return True
        End If
        Return False
    End Function

    Private Sub deviceComSet()
        Dim objWMIService As Object
        Dim ObjPort As Object
        Dim queryCollection As Object
        objWMIService = GetObject("winmgmts:\\.\root\cimv2")
        queryCollection = objWMIService.ExecQuery("Select * from Win32_PnPEntity")

        For Each ObjPort In queryCollection

            ' Any error during the scan discards every port found so far by resetting comNum to 0.
            On Error GoTo errL

            If Not checkService(ObjPort) Then GoTo continu

            Dim str1 As String

            str1 = ObjPort.Service
            str1 = Trim(str1.ToLower)
            Dim str2 As String
            str2 = ObjPort.Name
            str2 = Trim(str2.ToLower)

            If Not serialNameCheck(str1, str2) Then GoTo continu

            comStr(comNum) = ObjPort.Name
            comStr(comNum) = Trim(comStr(comNum))
            comNo(comNum) = comNoStrToInt(comStr(comNum))

            ' Without advancing comNum, the next match overwrites this slot.
            If comNo(comNum) < 1 Then GoTo continu

            comNum = comNum + 1

continu:
        Next

        Exit Sub

errL:
        comNum = 0

    End Sub

    ''' <summary>
    ''' Closes without changing pComEditNo.
    ''' </summary>
    Private Sub ButtonCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCancel.Click
        Me.Close()
    End Sub
End Class
