' Stand-in for System.Management (WMI), which Mono leaves "not implemented". Only the members that
' EzPlot7/_9/CheckMem.vb and EzTrends/frmAction.vb (getMemDrive) call:
'   New ManagementObjectSearcher("SELECT * FROM Win32_ComputerSystem").Get(), item TotalPhysicalMemory
'   New ManagementObject("Win32_LogicalDisk='C:'"), item DriveType
' Win32_LogicalDisk answers from System.IO.DriveInfo (its DriveType numbers are WMI's: 2 removable,
' 3 fixed, ...); Win32_ComputerSystem answers from Microsoft.VisualBasic.Devices.ComputerInfo.
Imports System.IO

Namespace System.Management

    Public Class ManagementObject
        Private ReadOnly props As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)

        ''' <summary>path is "Class='key'", e.g. Win32_LogicalDisk='C:'; on Linux the key is a mount point.</summary>
        Public Sub New(ByVal path As String)
            Dim q As Integer = path.IndexOf("'"c)
            Dim cls As String = path.Substring(0, q).TrimEnd("="c).Split("."c)(0)
            Dim key As String = path.Substring(q + 1).TrimEnd("'"c)
            If Not cls.Equals("Win32_LogicalDisk", StringComparison.OrdinalIgnoreCase) Then
                Throw New NotSupportedException("Invalid class " & cls)
            End If
            For Each d As DriveInfo In DriveInfo.GetDrives()
                If d.Name = key OrElse d.Name = key & "\" Then
                    props("DeviceID") = key
                    props("DriveType") = CUInt(d.DriveType)
                    Return
                End If
            Next
            Throw New ArgumentException("Not found: " & path)
        End Sub

        Friend Sub New(ByVal values As Dictionary(Of String, Object))
            For Each kv As KeyValuePair(Of String, Object) In values
                props(kv.Key) = kv.Value
            Next
        End Sub

        Default Public ReadOnly Property Item(ByVal propertyName As String) As Object
            Get
                Return props(propertyName)
            End Get
        End Property
    End Class

    Public Class ManagementObjectSearcher
        Private ReadOnly cls As String

        ''' <summary>query is "SELECT * FROM Class".</summary>
        Public Sub New(ByVal queryString As String)
            Dim words() As String = queryString.Split(New Char() {" "c}, StringSplitOptions.RemoveEmptyEntries)
            cls = words(words.Length - 1)
        End Sub

        Public Function [Get]() As List(Of ManagementObject)
            If Not cls.Equals("Win32_ComputerSystem", StringComparison.OrdinalIgnoreCase) Then
                Throw New NotSupportedException("Invalid class " & cls)
            End If
            Dim values As New Dictionary(Of String, Object)
            values("TotalPhysicalMemory") = New Microsoft.VisualBasic.Devices.ComputerInfo().TotalPhysicalMemory
            Return New List(Of ManagementObject) From {New ManagementObject(values)}
        End Function
    End Class

End Namespace
