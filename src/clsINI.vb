Imports System.Text
Imports System.Runtime.InteropServices

Public Class clsINI

    Public Sub New(ByVal Filename As String)
        strFilename = Filename
    End Sub

    Private strFilename As String

    Public ReadOnly Property FileName() As String
        Get
            Return strFilename
        End Get
    End Property

    Public Function GetString(ByVal Section As String, ByVal Key As String, ByVal [Default] As String) As String
        Dim intCharCount As Integer
        Dim objResult As New StringBuilder(256)
        ' The buffer holds 255 characters plus the terminator, so longer values come back cut
        ' short; a missing key yields Default instead.
        intCharCount = GetPrivateProfileString(Section, Key, [Default], objResult, objResult.Capacity, strFilename)
        If intCharCount > 0 Then
            GetString = Left(objResult.ToString, intCharCount)
        Else
            ' An empty value, or an empty Default for a missing key, gives a count of 0.
            GetString = ""
        End If
    End Function

    Public Function GetInteger(ByVal Section As String, ByVal Key As String, ByVal [Default] As Integer) As Integer
        Return GetPrivateProfileInt(Section, Key, [Default], strFilename)
    End Function

    Public Function GetBoolean(ByVal Section As String, ByVal Key As String, ByVal [Default] As Boolean) As Boolean
        Return (GetPrivateProfileInt(Section, Key, CInt([Default]), strFilename) <> 0)
    End Function

    Public Sub WriteString(ByVal Section As String, ByVal Key As String, ByVal Value As String)
        WritePrivateProfileString(Section, Key, Value, strFilename)
        Me.Flush()
    End Sub

    Public Sub WriteInteger(ByVal Section As String, ByVal Key As String, ByVal Value As Integer)
        WriteString(Section, Key, CStr(Value))
        Me.Flush()
    End Sub

    Public Sub WriteBoolean(ByVal Section As String, ByVal Key As String, ByVal Value As Boolean)
        ' CInt(True) is -1 in Visual Basic, so True is stored as "-1" and False as "0"; GetBoolean
        ' treats any nonzero value as True.
        WriteString(Section, Key, CStr(CInt(Value)))
        Me.Flush()
    End Sub

    Private Sub Flush()
        FlushPrivateProfileString(Nothing, Nothing, Nothing, strFilename)
    End Sub

    Public Structure FLASHWINFO
        ''' <summary>
        ''' The size of the structure in bytes.
        ''' </summary>
        Public cbSize As UInteger
        ''' <summary>
        ''' A Handle to the Window to be Flashed. The window can be either opened or minimized.
        ''' </summary>
        Public hwnd As IntPtr
        ''' <summary>
        ''' The Flash Status.
        ''' </summary>
        Public dwFlags As FlashWindowFlags
        ''' <summary>
        ''' The number of times to Flash the window.
        ''' </summary>
        Public uCount As UInteger
        ''' <summary>
        ''' The rate at which the Window is to be flashed, in milliseconds. If Zero, the function uses the default cursor blink rate.
        ''' </summary>
        Public dwTimeout As UInteger
    End Structure

    ''' <summary>
    ''' Flash the specified Window (form) until it comes into the foreground.
    ''' </summary>
    ''' <param name="handle">Handle to Window to be flashed</param>
    ''' <param name="FlashTitleBar">Flash Title?</param>
    ''' <param name="FlashTray">Flash Taskbar?</param>
    ''' <param name="FlashCount">Number of times to flash Title, taskbar Or both per Call.   Pass 0 And the Status in dwFlags And the 
    ''' specified flash count will be returned by the FlashWindowinfo hwnd. So you can call FlashWindowinfo with the hwnd again after the 
    ''' period of one timed flash (specified in dwTimeout), with dwFlags set to 3 (flash both taskbar & title bar) to continue the flash. 
    ''' 0 If flashing should be stopped.</param>
    ''' <returns>The Function returns a Boolean False if the call fails.</returns>
    Public Shared Function FlashWindow(ByRef handle As IntPtr, ByVal FlashTitleBar As Boolean, ByVal FlashTray As Boolean, ByVal FlashCount As Integer) As Boolean
        Dim ret As Boolean = False
        ' No window handle: no call, and the result is False.
        If handle = Nothing Then
            Return ret
        End If
        Try
            Dim fi As New FLASHWINFO
            fi.hwnd = handle
            If FlashTitleBar Then fi.dwFlags = fi.dwFlags Or FlashWindowFlags.FLASHW_CAPTION
            If FlashTray Then fi.dwFlags = fi.dwFlags Or FlashWindowFlags.FLASHW_TRAY
            ' A negative FlashCount overflows CUInt and throws, which the Catch turns into a False
            ' result.
            fi.uCount = CUInt(FlashCount)
            ' FLASHW_TIMERNOFG (12) includes the FLASHW_TIMER bit, so a count of 0 keeps flashing
            ' until the window comes to the foreground; caption plus tray gives 1 Or 2 Or 12 = 15.
            If FlashCount = 0 Then fi.dwFlags = fi.dwFlags Or FlashWindowFlags.FLASHW_TIMERNOFG
            fi.dwTimeout = 0
            ' cbSize must be the marshalled size of the structure, including padding, or
            ' FlashWindowEx rejects the call.
            fi.cbSize = CType(Marshal.SizeOf(fi), UInteger)
            ret = FlashWindowEx(fi)
        Catch
            ret = False
        End Try
        Return ret
    End Function

    Private Declare Function FlashWindowEx Lib "User32" (ByRef fwInfo As FLASHWINFO) As Boolean

    Public Enum FlashWindowFlags As UInteger
        ''' <summary>
        ''' Stop flashing.
        ''' </summary>
        FLASHW_STOP = 0
        ''' <summary>
        ''' Flash the title.
        ''' </summary>
        FLASHW_CAPTION = 1
        ''' <summary>
        ''' Flash the taskbar.
        ''' </summary>
        FLASHW_TRAY = 2
        ''' <summary>
        ''' Flash both the title And taskbar.
        ''' </summary>
        FLASHW_ALL = 3
        ''' <summary>
        ''' Flash the window.
        ''' </summary>
        FLASHW_TIMER = 4
        ''' <summary>
        ''' Flash until the window comes to the foreground.
        ''' </summary>
        FLASHW_TIMERNOFG = 12
    End Enum

    ''' <summary>
    ''' Ansi marshalling sends text through the system code page, so characters outside it are not
    ''' kept.
    ''' </summary>
    Private Declare Ansi Function GetPrivateProfileString Lib "kernel32.dll" Alias "GetPrivateProfileStringA" (ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpDefault As String, ByVal lpReturnedString As StringBuilder, ByVal nSize As Integer, ByVal lpFileName As String) As Integer

    Private Declare Ansi Function WritePrivateProfileString Lib "kernel32.dll" Alias "WritePrivateProfileStringA" (ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpString As String, ByVal lpFileName As String) As Integer

    Private Declare Ansi Function GetPrivateProfileInt Lib "kernel32.dll" Alias "GetPrivateProfileIntA" (ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal nDefault As Integer, ByVal lpFileName As String) As Integer

    ''' <summary>
    ''' Integer parameters let Nothing pass as null pointers; a write call with section, key and
    ''' value all null flushes the cached copy of the file to disk.
    ''' </summary>
    Private Declare Ansi Function FlushPrivateProfileString Lib "kernel32.dll" Alias "WritePrivateProfileStringA" (ByVal lpApplicationName As Integer, ByVal lpKeyName As Integer, ByVal lpString As Integer, ByVal lpFileName As String) As Integer

End Class
