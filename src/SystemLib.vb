''' <summary>
''' Declares the Windows ANSI INI-file read and write calls and provides Wait, which loops until
''' msec milliseconds by Now have passed, calling DoEvents on each pass so the interface keeps
''' responding; a zero or negative msec returns at once.
''' </summary>
Module SystemLib
    Public Declare Function GetPrivateProfileString Lib "kernel32" Alias "GetPrivateProfileStringA" (ByVal lpAppName As String, ByVal lpKeyName As String, ByVal lpDefault As String, ByVal lpReturnedString As String, ByVal nSize As Integer, ByVal lpFileName As String) As Integer
    Public Declare Function WritePrivateProfileString Lib "kernel32" Alias "WritePrivateProfileStringA" (ByVal lpAppName As String, ByVal lpKeyName As String, ByVal lpString As String, ByVal lpFileName As String) As Integer

    Public Sub Wait(ByVal msec As Integer)
        Dim StartWait As DateTime = Now
        Do While Math.Abs((StartWait.Subtract(Now)).TotalMilliseconds) < msec
            System.Windows.Forms.Application.DoEvents()
        Loop
    End Sub
End Module
