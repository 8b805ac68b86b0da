Imports System
Namespace EzTrends
Module FindProcess
    Function ByName(ByVal ProgramName As String) As Process()
        Try
            Return Process.GetProcessesByName(ProgramName)
        Catch
        End Try
        ' Failure returns Nothing; no match returns an empty array.
        Return Nothing
    End Function
    Function MyName() As Process()
        Try
            ' The result includes this process itself.
            Return ByName(Process.GetCurrentProcess.ProcessName)
        Catch ex As Exception
        End Try
        Return Nothing
    End Function
End Module
End Namespace
