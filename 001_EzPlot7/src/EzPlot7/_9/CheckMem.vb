Imports System
Imports System.Management 'need to add a reference to System.Management.dll
Namespace EzPlot7._9
Public Class CheckMem
    ''' <summary>
    ''' Win32_ComputerSystem normally has one instance. If there are several, the last one's value
    ''' is kept.
    ''' </summary>
    Dim objCS As New System.Management.ManagementObjectSearcher("SELECT * FROM Win32_ComputerSystem")
    Dim objMgmt As ManagementObject
    Dim m_strTPM As String

    ''' <summary>
    ''' Holds total memory in bytes as text. It stays Nothing if the query returns no rows.
    ''' </summary>
    Public ReadOnly Property TotalPhysicalMemory()
        Get
            TotalPhysicalMemory = m_strTPM
        End Get
    End Property
    Public Sub New()

        'Unravel the COM objects
        For Each objMgmt In objCS.Get()

            'Assign the values to our class variables
            m_strTPM = objMgmt("totalphysicalmemory").ToString()

        Next
    End Sub

End Class
End Namespace
