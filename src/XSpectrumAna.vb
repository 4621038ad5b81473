' Declares the kernel32 process functions CreateProcess, TerminateProcess, CloseHandle and
' OpenProcess, with the flag constants, the access-right constants and the two structures these
' functions take. CreateProcess reads a STARTUPINFO and fills a PROCESS_INFORMATION. The process
' handle it returns, or a handle from OpenProcess, is what TerminateProcess and CloseHandle take.
' Module-wide fields hold a run flag and copies of both structures, so every member of the module
' can reach them, and SpectrumExeStop only clears that flag.
Imports System
Imports Microsoft.VisualBasic
Imports System.Runtime.InteropServices

Module XSpectrumAna

    ''' <summary>
    ''' Binds the ANSI entry point, so String arguments are marshaled as ANSI text. It returns
    ''' nonzero on success and zero on failure. lpStartupInfo.cb must hold the structure size before
    ''' the call. On success lpProcessInformation receives the new process and thread handles and
    ''' their IDs, and the caller owns both handles until it passes them to CloseHandle.
    ''' </summary>
    Public Declare Function CreateProcess Lib _
                                  "kernel32.dll" Alias "CreateProcessA" _
                                 (ByVal lpApplicationName As String, _
                                  ByVal lpCommandLine As String, ByVal _
                                  lpProcessAttributes As IntPtr, ByVal _
                                  lpThreadAttributes As IntPtr, ByVal _
                                  bInheritHandles As Integer, ByVal _
                                  dwCreationFlags As Integer, ByVal _
                                  lpEnvironment As Integer, ByVal _
                                  lpCurrentDirectory As String, ByRef _
                                  lpStartupInfo As STARTUPINFO, ByRef _
                                  lpProcessInformation As PROCESS_INFORMATION _
                                 ) As Integer

    ''' <summary>
    ''' Needs a process handle opened with PROCESS_TERMINATE access. uExitCode becomes the exit code
    ''' of the process, and a nonzero return means the request succeeded.
    ''' </summary>
    Declare Function TerminateProcess Lib "kernel32" (ByVal _
                               hProcess As Integer, ByVal _
        uExitCode As Integer) As Integer

    Declare Function CloseHandle Lib "kernel32" (ByVal _
                                hObject As Integer) As Integer

    ''' <summary>
    ''' Returns a handle to dwProcessId with the rights in dwDesiredAccess, or zero on failure. For
    ''' example, PROCESS_TERMINATE Or SYNCHRONIZE gives &amp;H100001. A nonzero result must later go
    ''' to CloseHandle.
    ''' </summary>
    Declare Function OpenProcess Lib "kernel32" (ByVal _
                                dwDesiredAccess As Integer, ByVal _
        bInheritHandle As Integer, ByVal _
                                   dwProcessId As Integer) As Integer

    ''' <summary>
    ''' The creation flags below are bit values combined with Or into dwCreationFlags. Only one of
    ''' the *_PRIORITY_CLASS values should be set at a time.
    ''' </summary>
    Public Const LOGON_NETCREDENTIALS_ONLY As Integer = &H2
    ''' <summary>
    ''' Example: NORMAL_PRIORITY_CLASS Or CREATE_NEW_CONSOLE = &amp;H20 Or &amp;H10 = &amp;H30,
    ''' which starts a new console window at normal priority.
    ''' </summary>
    Public Const DEBUG_PROCESS As Integer = (&H1)
    Public Const DEBUG_ONLY_THIS_PROCESS As Integer = (&H2)
    Public Const CREATE_SUSPENDED As Integer = (&H4)
    Public Const DETACHED_PROCESS As Integer = (&H8)
    Public Const CREATE_NEW_CONSOLE As Integer = (&H10)
    Public Const NORMAL_PRIORITY_CLASS As Integer = (&H20)
    Public Const IDLE_PRIORITY_CLASS As Integer = (&H40)
    Public Const HIGH_PRIORITY_CLASS As Integer = (&H80)
    Public Const REALTIME_PRIORITY_CLASS As Integer = (&H100)
    Public Const CREATE_NEW_PROCESS_GROUP As Integer = (&H200)
    Public Const CREATE_UNICODE_ENVIRONMENT As Integer = (&H400)
    Public Const CREATE_SEPARATE_WOW_VDM As Integer = (&H800)
    Public Const CREATE_SHARED_WOW_VDM As Integer = (&H1000)
    Public Const CREATE_FORCEDOS As Integer = (&H2000)
    Public Const BELOW_NORMAL_PRIORITY_CLASS As Integer = (&H4000)
    Public Const ABOVE_NORMAL_PRIORITY_CLASS As Integer = (&H8000)
    Public Const STACK_SIZE_PARAM_IS_A_RESERVATION As Integer = (&H10000)
    Public Const CREATE_BREAKAWAY_FROM_JOB As Integer = (&H1000000)
    Public Const CREATE_PRESERVE_CODE_AUTHZ_LEVEL As Integer = (&H2000000)
    Public Const CREATE_DEFAULT_ERROR_MODE As Integer = (&H4000000)
    Public Const CREATE_NO_WINDOW As Integer = (&H8000000)
    Public Const PROFILE_USER As Integer = (&H10000000)
    Public Const PROFILE_KERNEL As Integer = (&H20000000)
    Public Const PROFILE_SERVER As Integer = (&H40000000)
    ''' <summary>
    ''' &amp;H80000000 sets only the sign bit, so as an Integer it equals -2147483648. Or-ing it
    ''' with the other flags still sets just that one bit.
    ''' </summary>
    Public Const CREATE_IGNORE_SYSTEM_DEFAULT As Integer = (&H80000000)
    ''' <summary>
    ''' LOGON_WITH_PROFILE and LOGON_NETCREDENTIALS_ONLY are logon options, not creation flags.
    ''' Their values 1 and 2 overlap DEBUG_PROCESS and DEBUG_ONLY_THIS_PROCESS, so mixing them into
    ''' dwCreationFlags would request debugging instead.
    ''' </summary>
    Public Const LOGON_WITH_PROFILE As Integer = 1

    ''' <summary>
    ''' Standard access rights shared by all object types; they combine with the PROCESS_* rights
    ''' below into one dwDesiredAccess mask.
    ''' </summary>
    Public Const DELETE As Integer = (&H10000)
    Public Const READ_CONTROL As Integer = (&H20000)
    Public Const WRITE_DAC As Integer = (&H40000)
    Public Const WRITE_OWNER As Integer = (&H80000)
    Public Const SYNCHRONIZE As Integer = (&H100000)
    Public Const PROCESS_TERMINATE As Integer = (&H1)
    Public Const PROCESS_CREATE_THREAD As Integer = (&H2)
    Public Const PROCESS_SET_SESSIONID As Integer = (&H4)
    Public Const PROCESS_VM_OPERATION As Integer = (&H8)
    Public Const PROCESS_VM_READ As Integer = (&H10)
    Public Const PROCESS_VM_WRITE As Integer = (&H20)
    Public Const PROCESS_DUP_HANDLE As Integer = (&H40)
    Public Const PROCESS_CREATE_PROCESS As Integer = (&H80)
    Public Const PROCESS_SET_QUOTA As Integer = (&H100)
    Public Const PROCESS_SET_INFORMATION As Integer = (&H200)
    Public Const PROCESS_QUERY_INFORMATION As Integer = (&H400)
    Public Const PROCESS_SUSPEND_RESUME As Integer = (&H800)

    ''' <summary>
    ''' Starts False and is cleared by SpectrumExeStop.
    ''' </summary>
    Public XSpectrumFlag As Boolean = False

    Public OsFlag As Integer = 0
    ''' <summary>
    ''' These are module-wide, so whatever is last stored in them stays visible to every member of
    ''' the module until it is overwritten.
    ''' </summary>
    Public udtProcInfo As PROCESS_INFORMATION
    Public udtStartInfo As STARTUPINFO
    Public lngret As Long
    Public hWndProg As Integer

    Sub SpectrumExeStart(ByVal mode As Integer, ByVal leftInt As Integer, ByVal topInt As Integer)

    End Sub

    Public Sub SpectrumExeStop()
        XSpectrumFlag = False
    End Sub

    ''' <summary>
    ''' The layout matches the Win32 PROCESS_INFORMATION that CreateProcess writes into. Dim fields
    ''' inside a Structure are Public.
    ''' </summary>
    Public Structure PROCESS_INFORMATION
        Dim hProcess As Integer
        Dim hThread As Integer
        Dim dwProcessId As Integer
        Dim dwThreadId As Integer
    End Structure

    ''' <summary>
    ''' The fields follow the Win32 STARTUPINFO order, which marshaling depends on. dwX, dwY,
    ''' dwXSize and dwYSize take effect only when dwFlags includes the position and size flags, and
    ''' wShowWindow only when it includes the show-window flag.
    ''' </summary>
    Public Structure STARTUPINFO
        Public cb As UInteger
        Public lpReserved As String
        Public lpDesktop As String
        Public lpTitle As String
        Public dwX As UInteger
        Public dwY As UInteger
        Public dwXSize As UInteger
        Public dwYSize As UInteger
        Public dwXCountChars As UInteger
        Public dwYCountChars As UInteger
        Public dwFillAttribute As UInteger
        Public dwFlags As UInteger
        Public wShowWindow As Short
        Public cbReserved2 As Short
        Public lpReserved2 As Integer
        Public hStdInput As Integer
        Public hStdOutput As Integer
        Public hStdError As Integer
    End Structure

End Module
