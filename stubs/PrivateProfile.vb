'-------------------------------------------------------------------------------
' Stand-in for kernel32's GetPrivateProfileInt, GetPrivateProfileString and
' WritePrivateProfileString, which this platform lacks. It reads and writes the
' same INI format ([section] lines followed by key=value lines) for real; keys and
' sections match without regard to case, as on Windows.
'-------------------------------------------------------------------------------
Option Explicit On

Module PrivateProfile

    Public Function GetPrivateProfileInt(ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal nDefault As Integer, ByVal lpFileName As String) As Integer
        Dim value As String = funcProfileRead(lpApplicationName, lpKeyName, lpFileName)

        If value Is Nothing Then Return nDefault
        ' Only the leading number counts, as on Windows: "12ab" gives 12.
        Return CInt(Val(value))
    End Function

    ''' <summary>
    ''' Copies the value (or lpDefault) into lpReturnedString, at most nSize - 1 characters, and
    ''' returns the number of characters copied.
    ''' </summary>
    Public Function GetPrivateProfileString(ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpDefault As String, ByRef lpReturnedString As String, ByVal nSize As Integer, ByVal lpFileName As String) As Integer
        Dim value As String = funcProfileRead(lpApplicationName, lpKeyName, lpFileName)

        If value Is Nothing Then value = lpDefault
        If value.Length > nSize - 1 Then value = value.Substring(0, nSize - 1)
        lpReturnedString = value
        Return value.Length
    End Function

    ''' <summary>
    ''' Replaces the key in place, adds it at the end of its section, or adds the section at the
    ''' end of the file; the file is created when absent. Returns 0 on failure.
    ''' </summary>
    Public Function WritePrivateProfileString(ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpString As String, ByVal lpFileName As String) As Integer
        Try
            Dim lines As New List(Of String)
            If System.IO.File.Exists(lpFileName) Then
                lines.AddRange(System.IO.File.ReadAllLines(lpFileName))
            End If

            Dim sectionLine As Integer = -1
            Dim insertLine As Integer = -1
            For i As Integer = 0 To lines.Count - 1
                Dim line As String = lines(i).Trim()
                If line.StartsWith("[") Then
                    If sectionLine >= 0 Then Exit For
                    If String.Compare(line, "[" & lpApplicationName & "]", True) = 0 Then
                        sectionLine = i
                        insertLine = i + 1
                    End If
                ElseIf sectionLine >= 0 Then
                    If funcKeyMatch(line, lpKeyName) Then
                        lines.RemoveAt(i)
                        insertLine = i
                        Exit For
                    End If
                    If line <> "" Then insertLine = i + 1
                End If
            Next

            If sectionLine < 0 Then
                lines.Add("[" & lpApplicationName & "]")
                insertLine = lines.Count
            End If
            lines.Insert(insertLine, lpKeyName & "=" & lpString)
            System.IO.File.WriteAllLines(lpFileName, lines.ToArray())
            Return 1
        Catch ex As Exception
            Return 0
        End Try
    End Function

    ' Returns the key's value, or Nothing when the file, section or key is missing.
    Private Function funcProfileRead(ByVal section As String, ByVal key As String, ByVal fileName As String) As String
        Dim inSection As Boolean = False

        Try
            If Not System.IO.File.Exists(fileName) Then Return Nothing
            For Each line As String In System.IO.File.ReadAllLines(fileName)
                line = line.Trim()
                If line.StartsWith("[") Then
                    inSection = (String.Compare(line, "[" & section & "]", True) = 0)
                ElseIf inSection And funcKeyMatch(line, key) Then
                    Return line.Substring(line.IndexOf("=") + 1).Trim()
                End If
            Next
        Catch ex As Exception
        End Try
        Return Nothing
    End Function

    Private Function funcKeyMatch(ByVal line As String, ByVal key As String) As Boolean
        Dim pos As Integer = line.IndexOf("=")
        Return pos > 0 AndAlso String.Compare(line.Substring(0, pos).Trim(), key, True) = 0
    End Function

End Module
