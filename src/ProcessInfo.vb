''' <summary>
''' The PROCESS_INFORMATION that Common.CreateProcess fills in: the new process's and its first
''' thread's handles and IDs.
''' </summary>
Public Class ProcessInfo
    Public hProcess As IntPtr
    Public hThread As IntPtr
    Public ProcessID As Integer
    Public ThreadID As Integer
End Class
