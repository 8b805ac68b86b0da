Namespace EzPlot7._9
Friend Module FindProcess
   'PURPOSE: Returns ProcessSet Of the requested name
   'ACCEPTS: ProgramName As String - Name of program requested
   'RETURNS: ProcessSet (Array Of Processes)
   'CREATES: Nothing   'DESTROYS: Nothing
   'NOTES:   Also returns NULL on Try-Catch condition
   'SEE ALSO: MyName()
   Function ByName(ByVal ProgramName As String) As Process()
      Dim P As Process()
      Try
         ' An unmatched name gives an empty array, not Nothing; Nothing only means the lookup
         ' failed.
         P = Process.GetProcessesByName(ProgramName)
         Return P
      Catch
      End Try
      Return Nothing
   End Function
   '********************************************************************************8
   'PURPOSE: Returns ProcessSet of current program running
   'ACCEPTS: Nothing
   'RETURNS: ProcessSet (Array Of Processes)
   'CREATES: Nothing   'DESTROYS: Nothing
   'NOTES:   Also returns NULL on Try-Catch condition
   'SEE ALSO: ByName()
   Function MyName() As Process()
      Dim P As Process()
      Try
         ' The result includes this process itself, so a second running copy shows as a length
         ' above one.
         P = ByName(Process.GetCurrentProcess.ProcessName)
         Return P
      Catch ex As Exception
      End Try
      Return Nothing
   End Function
End Module
End Namespace
