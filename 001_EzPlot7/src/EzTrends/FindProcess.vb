' Looks up running processes by program name, matching on Unix either the process name or the
' runtime's first argument; MyName applies this to the current process.
Imports System
Namespace EzTrends
Module FindProcess
    Function ByName(ByVal ProgramName As String) As Process()
        ' The two appended null characters make sure Split always has an element at index 1, even
        ' when the command line is empty.
        Try
            ' Mono names every other managed process after the runtime; the program it runs is its first argument.
            If Environment.OSVersion.Platform = PlatformID.Unix Then Return Process.GetProcesses().Where(Function(p) p.ProcessName = ProgramName OrElse _
                (IO.File.Exists("/proc/" & p.Id & "/cmdline") AndAlso IO.Path.GetFileNameWithoutExtension((IO.File.ReadAllText("/proc/" & p.Id & "/cmdline") & vbNullChar & vbNullChar).Split(vbNullChar)(1)) = ProgramName)).ToArray()
            Return Process.GetProcessesByName(ProgramName)
        Catch
        End Try
        ' Any exception ends here, so callers get Nothing rather than an empty array.
        Return Nothing
    End Function
    Function MyName() As Process()
        Try
            Return ByName(Process.GetCurrentProcess.ProcessName)
        Catch ex As Exception
        End Try
        Return Nothing
    End Function
End Module
End Namespace
