Module MemoryAndKeys
    ''' <summary>
    ''' Non-zero while the key is down.
    ''' </summary>
    Public Declare Function GetAsyncKeyState Lib "user32" (ByVal vKey As Integer) As Short
    Private Declare Function OpenProcess Lib "kernel32" (ByVal dwDesiredAccess As Integer, ByVal bInheritHandle As Integer, ByVal dwProcessId As Integer) As IntPtr
    Private Declare Function ReadProcessMemory Lib "kernel32" (ByVal hProcess As IntPtr, ByVal lpBaseAddress As Integer, ByVal lpBuffer() As Byte, ByVal nSize As Integer, ByRef lpNumberOfBytesRead As Integer) As Integer
    Private Declare Function CloseHandle Lib "kernel32" (ByVal hObject As IntPtr) As Integer
    Private Const PROCESS_VM_READ As Integer = &H10

    ''' <summary>
    ''' Reads size bytes at address in the first process named processName. While none runs, or
    ''' the read fails, the bytes stay zero.
    ''' </summary>
    Private Function ReadBytes(ByVal processName As String, ByVal address As Integer, ByVal size As Integer) As Byte()
        Dim buffer(size - 1) As Byte
        Dim processes() As Process = Process.GetProcessesByName(processName)
        If processes.Length = 0 Then Return buffer
        Dim handle As IntPtr = OpenProcess(PROCESS_VM_READ, 0, processes(0).Id)
        If handle <> IntPtr.Zero Then
            ReadProcessMemory(handle, address, buffer, size, 0)
            CloseHandle(handle)
        End If
        Return buffer
    End Function

    Public Function ReadInteger(ByVal processName As String, ByVal address As Integer, ByVal size As Integer) As Integer
        Return BitConverter.ToInt32(ReadBytes(processName, address, size), 0)
    End Function

    Public Function ReadFloat(ByVal processName As String, ByVal address As Integer, ByVal size As Integer) As Single
        Return BitConverter.ToSingle(ReadBytes(processName, address, size), 0)
    End Function
End Module
