' Launches external programs or documents and reads or changes process priorities. Start
' optionally wires an exit callback, hands existing non-.exe files on Unix to the desktop opener,
' and on Windows keeps the UI message loop running until the child responds. The priority helpers
' get processes from FindProcess, either by a given name or for this program, and then read or set
' their PriorityClass. Reads use only the first match. Depending on the method, failures are
' ignored, returned as False or shown in a message box.
Imports System.Security.Permissions
Imports System.Threading
Imports System.Diagnostics

Namespace EzPlot7._9
Module ChildProcess
    Public Function Start(ByVal ProcName As String, ByVal args As String, Optional ByVal ExitHandler As EventHandler = Nothing) As Boolean
        Dim proc As New Process
        'assign exit event handler if any.
        If Not ExitHandler Is Nothing Then
            ' The handler must be attached and EnableRaisingEvents set before Start, or Exited
            ' will not fire when the child ends. Any failure here is ignored and the launch still
            ' goes ahead.
            Try
                AddHandler proc.Exited, ExitHandler
                proc.EnableRaisingEvents = True
            Catch ex As Exception
            End Try
        End If

        proc.StartInfo.FileName = ProcName
        proc.StartInfo.Arguments = args
        ' Mono does not hand a document to its viewer: on Linux the desktop's opener (xdg-open) takes it.
        If Environment.OSVersion.Platform = PlatformID.Unix AndAlso IO.File.Exists(ProcName) AndAlso Not ProcName.ToLower.EndsWith(".exe") Then
            proc.StartInfo.FileName = "xdg-open"
            proc.StartInfo.Arguments = Chr(34) & IO.Path.GetFullPath(ProcName).Replace("\", "/") & Chr(34)
        End If
        Try
            proc.Start()
            ' Messages keep being pumped until the child reports responding. A process with no
            ' main window reports responding at once. Mono never reports it, so only Windows waits.
            Do While proc.Responding = False AndAlso Environment.OSVersion.Platform = PlatformID.Win32NT
                Application.DoEvents()
            Loop
        Catch ex As Exception
            ' A failed launch is reported only as False, with no message box, unlike the priority
            ' helpers.
            Return False
        End Try
        Return True
    End Function

    Public Function SetPriority(ByVal ProgName As String, ByVal priority As ProcessPriorityClass)
        Try
            Dim processes As Process() = FindProcess.ByName(ProgName)
            For Each proc As Process In processes
                proc.PriorityClass = priority
            Next
        Catch ex As Exception
            MessageBox.Show("Unable to set process priority")
        End Try
    End Function
    Public Function SetMyPriority(ByVal priority As ProcessPriorityClass)
        Try
            Dim threads_prior As ThreadPriorityLevel
            Dim processes As Process() = FindProcess.MyName
            For Each proc As Process In processes
                proc.PriorityClass = priority
                Try
                    ' AboveNormal and BelowNormal map to the thread levels of the same name, High
                    ' to TimeCritical, RealTime to Highest, and any other class to Normal. A
                    ' failure on one process's threads is ignored and the loop moves on to the
                    ' next process.
                    Select Case priority
                        Case ProcessPriorityClass.AboveNormal
                            threads_prior = ThreadPriorityLevel.AboveNormal
                        Case ProcessPriorityClass.BelowNormal
                            threads_prior = ThreadPriorityLevel.BelowNormal
                        Case ProcessPriorityClass.High
                            threads_prior = ThreadPriorityLevel.TimeCritical
                        Case ProcessPriorityClass.RealTime
                            threads_prior = ThreadPriorityLevel.Highest
                        Case Else
                            threads_prior = ThreadPriorityLevel.Normal
                    End Select
                    'set  priority for its threads.
                    Dim thread As ProcessThread
                    For Each thread In proc.Threads
                        thread.PriorityLevel = threads_prior
                    Next
                Catch ex As Exception

                End Try
            Next
        Catch ex As Exception
        End Try
    End Function

    Public Function GetPriority(ByVal ProgName As String) As ProcessPriorityClass
        Try
            Dim processes As Process() = FindProcess.ByName(ProgName)
            ' Only the first match is read. An empty result throws, is reported in a message box
            ' and is answered with -1 cast to the enum.
            Return processes(0).PriorityClass
        Catch ex As Exception
            MessageBox.Show("Unable to get process priority")
            Return -1
        End Try
    End Function
    Public Function GetMyPriority() As ProcessPriorityClass
        Try
            Dim processes As Process() = FindProcess.MyName
            Return processes(0).PriorityClass
        Catch ex As Exception
            MessageBox.Show("Unable to get process priority")
        End Try
    End Function

End Module
End Namespace
