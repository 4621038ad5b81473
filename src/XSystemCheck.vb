' Reads platform facts for the rest of the program. getSystemData sorts the running Windows
' version into pOSFlag and pOSType and stores the default language ID in pDefaultLanguageCode.
' Three functions return standard folder paths from Environment.GetFolderPath, and PrevInstance
' reports whether another process shares this program's process name.
#Region "Import statements"

Imports System
Imports System.Security
Imports System.Security.Permissions
Imports System.Windows.Forms
Imports System.Runtime.InteropServices.Marshal
Imports Microsoft.Win32
Imports Microsoft.Win32.Registry
#End Region

Module XSystemCheck

#Region "Var defs"

    ''' <summary>
    ''' Only getSystemData sets these. pOSFlag True marks a version it recognizes, and pOSType is
    ''' then 1 for NT 5.1 or 2 for NT 6.0; otherwise they stay at their defaults of False and 0.
    ''' </summary>
    Public pOSFlag As Boolean = False
    Public pOSType As Integer = 0
    Public pDefaultLanguageCode As System.UInt16

#End Region '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''' Var defs





    Public Sub getSystemData()

        'The os object contains information about the current platform identifier, version number, service pack number, and operating system name.
        Dim os As System.OperatingSystem = System.Environment.OSVersion
        ' Nothing here resets pOSFlag or pOSType, so an unmatched version keeps whatever the
        ' fields already held. Starting from the defaults, version 6.1 matches Major 6 but not
        ' Minor 0, so the fields stay False and 0. The Win32Windows branch sets neither field.
        Select Case os.Platform
            Case System.PlatformID.Win32NT
                Select Case os.Version.Major
                    Case 5
                        Select Case os.Version.Minor
                            Case 0
                                ' Windows 2000
                            Case 1
                                pOSFlag = True
                                pOSType = 1
                            Case 2
                                ' Windows XP Professional x64 Edition
                        End Select
                    Case 6
                        Select Case os.Version.Minor
                            Case 0
                                pOSFlag = True
                                pOSType = 2
                        End Select
                End Select
            Case System.PlatformID.Win32Windows
                Select Case os.Version.Major
                    Case Is >= 4
                        Select Case os.Version.Minor
                            Case 0
                                ' Windows 95, 95 OSR2
                            Case 10
                                ' Windows 98 and Windows 98 Second edition
                            Case 90
                                ' Windows Me 
                        End Select
                End Select
        End Select

        ' Runs on every platform, after the version checks.
        pDefaultLanguageCode = GetSystemDefaultLangID()

    End Sub



    '====Returns the user desktop directory====
    Public Function GetUserDesktop() As String

        Return System.Environment.GetFolderPath(System.Environment.SpecialFolder.DesktopDirectory)
    End Function

    '====Returns the Windows\System directory====
    Public Function GetWindowsSystem() As String

        Return System.Environment.GetFolderPath(System.Environment.SpecialFolder.System)
    End Function

    '====Returns the All Users directory====
    Public Function GetAllUsersData() As String

        ' CommonApplicationData is the machine-wide data folder shared by all users, not a
        ' per-user folder.
        Return System.Environment.GetFolderPath(System.Environment.SpecialFolder.CommonApplicationData)

    End Function

    '====Returns the True if active====
    Public Function PrevInstance() As Boolean

        ' If the process query raises an error, the assignment is skipped, intCounter stays 0 and
        ' the function returns False.
        On Error Resume Next
        Dim intCounter As Integer
        intCounter = System.Diagnostics.Process.GetProcessesByName(System.Diagnostics.Process.GetCurrentProcess().ProcessName).Length
        ' The count includes the current process, so 1 means only this one is running. A count of
        ' 2 or more means another process has the same name, which could be a different program
        ' with that name.
        If intCounter > 1 Then
            Return True
        Else
            Return False
        End If

    End Function


End Module
