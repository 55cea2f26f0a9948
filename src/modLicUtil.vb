Option Strict Off
Option Explicit On 
''' <summary>
''' Reverses the first 256 bytes of a file in place. It reads them one byte at a time through a
''' random-access file of record length 1, then writes them back from the end of the buffer, so byte
''' 0 swaps with byte 255. Running it twice restores the original bytes.
''' </summary>
Module modLicUtil


    Private Const NORMAL_PRIORITY_CLASS As Long = &H20
    Private Const INFINITE As Long = -1

    Private Declare Function WaitForSingleObject Lib "kernel32" (ByVal hHandle As Long, ByVal dwMilliseconds As Long) As Long

    Private Declare Function CreateProcessA Lib "kernel32" (ByVal lpApplicationName As Long, ByVal lpCommandLine As String, ByVal lpProcessAttributes As Long, ByVal lpThreadAttributes As Long, ByVal bInheritHandles As Long, ByVal dwCreationFlags As Long, ByVal lpEnvironment As Long, ByVal lpCurrentDirectory As Long, ByVal lpStartupInfo As STARTUPINFO, ByVal lpProcessInformation As PROCESS_INFORMATION) As Long

    Private Declare Function CloseHandle Lib "kernel32" (ByVal hObject As Long) As Long

    Public Structure STARTUPINFO
        Dim cb As Long
        Dim lpReserved As String
        Dim lpDesktop As String
        Dim lpTitle As String
        Dim dwX As Long
        Dim dwY As Long
        Dim dwXSize As Long
        Dim dwYSize As Long
        Dim dwXCountChars As Long
        Dim dwYCountChars As Long
        Dim dwFillAttribute As Long
        Dim dwFlags As Long
        Dim wShowWindow As Integer
        Dim cbReserved2 As Integer
        Dim lpReserved2 As Long
        Dim hStdInput As Long
        Dim hStdOutput As Long
        Dim hStdError As Long
    End Structure

    Public Structure PROCESS_INFORMATION
        Dim hProcess As Long
        Dim hThread As Long
        Dim dwProcessID As Long
        Dim dwThreadID As Long
    End Structure

    Function encrypt(ByRef fileName As String)
        Dim messageByteSerial(255) As Byte
        ' Random mode with record length 1 makes each FileGet and FilePut move exactly one byte,
        ' and Seek(1, 1) returns to the first record before each pass.
        FileOpen(1, fileName, OpenMode.Random, , , 1)
        Dim n As Short
        Seek(1, 1)
        For n = 0 To 255 Step 1
            FileGet(1, messageByteSerial(n))
        Next n
        Seek(1, 1)
        For n = 0 To 255 Step 1
            FilePut(1, messageByteSerial(255 - n))
        Next n
        FileClose(1)
    End Function
End Module
