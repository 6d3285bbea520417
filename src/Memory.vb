''' <summary>
''' Reads and writes single floats in the game's memory through kernel32. With the game not
''' running, or a call failing, nothing is read or written.
''' </summary>
Module Memory
    ''' <summary>The game's process name.</summary>
    Public Const AppName As String = "bio4"

    Private Const PROCESS_VM_OPERATION As Integer = &H8
    Private Const PROCESS_VM_READ As Integer = &H10
    Private Const PROCESS_VM_WRITE As Integer = &H20

    Private Declare Function OpenProcess Lib "kernel32" (ByVal dwDesiredAccess As Integer, ByVal bInheritHandle As Boolean, ByVal dwProcessId As Integer) As IntPtr
    Private Declare Function ReadProcessMemory Lib "kernel32" (ByVal hProcess As IntPtr, ByVal lpBaseAddress As IntPtr, ByRef lpBuffer As Single, ByVal nSize As IntPtr, ByVal lpNumberOfBytesRead As IntPtr) As Boolean
    Private Declare Function WriteProcessMemory Lib "kernel32" (ByVal hProcess As IntPtr, ByVal lpBaseAddress As IntPtr, ByRef lpBuffer As Single, ByVal nSize As IntPtr, ByVal lpNumberOfBytesWritten As IntPtr) As Boolean
    Private Declare Function CloseHandle Lib "kernel32" (ByVal hObject As IntPtr) As Boolean

    ' A process lookup is slow next to a read, and one refresh makes a few hundred reads, so the
    ' id found is kept and looked up again at most once a second.
    Private LookedUpName As String
    Private LookedUpAt As Date
    Private ProcessId As Integer

    Private Function OpenGame(ByVal name As String, ByVal access As Integer) As IntPtr
        If name <> LookedUpName OrElse (Date.UtcNow - LookedUpAt).TotalSeconds >= 1 Then
            Dim Found() As Process = Process.GetProcessesByName(name)
            ProcessId = If(Found.Length > 0, Found(0).Id, 0)
            LookedUpName = name
            LookedUpAt = Date.UtcNow
        End If
        If ProcessId = 0 Then Return IntPtr.Zero
        Return OpenProcess(access, False, ProcessId)
    End Function

    ''' <summary>
    ''' Reads the float at address in the process called name. Leaves value as it was when no such
    ''' process runs or the read fails.
    ''' </summary>
    Public Sub ReadSingle(ByVal name As String, ByVal address As Integer, ByRef value As Single)
        Dim Handle As IntPtr = OpenGame(name, PROCESS_VM_READ)
        If Handle = IntPtr.Zero Then Exit Sub
        Dim x As Single
        If ReadProcessMemory(Handle, New IntPtr(address), x, New IntPtr(4), IntPtr.Zero) Then value = x
        CloseHandle(Handle)
    End Sub

    ''' <summary>Writes value as a float at address in the process called name, if it runs.</summary>
    Public Sub WriteSingle(ByVal name As String, ByVal address As Integer, ByVal value As Single)
        Dim Handle As IntPtr = OpenGame(name, PROCESS_VM_WRITE Or PROCESS_VM_OPERATION)
        If Handle = IntPtr.Zero Then Exit Sub
        WriteProcessMemory(Handle, New IntPtr(address), value, New IntPtr(4), IntPtr.Zero)
        CloseHandle(Handle)
    End Sub
End Module
