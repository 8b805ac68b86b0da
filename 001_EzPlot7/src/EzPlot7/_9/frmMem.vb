' Watches for device-arrival broadcasts and opens a new frmAction window for each one whose header
' reports the device-interface type. The constructor registers the form's window handle through
' RegisterDeviceNotification, using a DEV_BROADCAST_DEVICEINTERFACE filter copied to unmanaged
' memory. WM_DEVICECHANGE messages then reach the overridden WndProc, which passes them to
' OnDeviceChange before the default processing. The nested Win32 class holds the constants,
' P/Invoke declarations and sequential-layout classes that mirror the native broadcast structures.
Option Explicit On 

Imports Microsoft.Win32
Imports System.Windows.Forms
Imports System.Runtime.InteropServices

Namespace EzPlot7._9
Public Class frmMem
    Inherits System.Windows.Forms.Form

    Public Class Win32

        Public Const WM_DEVICECHANGE As Integer = &H219 '/* device change event
        Public Const DBT_DEVICEARRIVAL As Integer = &H8000 '/* system detected a new device;value = 32768
        Public Const DEVICE_NOTIFY_WINDOW_HANDLE As Integer = &H0
        Public Const DBT_DEVTYP_DEVICEINTERFACE As Integer = 5 '/* device interface class
        Public Shared GUID_IO_MEDIA_ARRIVAL As Guid = New Guid("A5DCBF10-6530-11D2-901F-00C04FB951ED")

        <DllImport("user32.DLL", SetLastError:=True)> _
        Public Overloads Shared Function RegisterDeviceNotification( _
            ByVal IntPtr As IntPtr, _
            ByVal ByValNotificationFilter As IntPtr, _
            ByVal Flags As Integer) As IntPtr
        End Function

        <DllImport("kernel32.DLL")> _
        Public Overloads Shared Function GetLastError() As Integer
        End Function

        ''' <summary>
        ''' Sequential layout makes Marshal copy the fields in declaration order, so
        ''' DEV_BROADCAST_HDR matches the first three integers that begin every broadcast.
        ''' </summary>
        <StructLayout(LayoutKind.Sequential)> _
        Public Class DEV_BROADCAST_HDR
            Public dbcc_size As Integer
            Public dbcc_devicetype As Integer
            Public dbcc_reserved As Integer
        End Class

        <StructLayout(LayoutKind.Sequential)> _
        Public Class DEV_BROADCAST_DEVICEINTERFACE
            Public dbcc_size As Integer
            Public dbcc_devicetype As Integer
            Public dbcc_reserved As Integer
            Public dbcc_classguid As Guid
            Public dbcc_name As Short 'one char
        End Class

    End Class 'End Win32

    'Constructor
    Public Sub New()
        InitializeComponent()
        Try
            RegisterHidNotification()
        Catch ex As TypeLoadException ' no user32 RegisterDeviceNotification (Mono): Me.Handle is made, so a delivered WM_DEVICECHANGE still reaches WndProc
        End Try
    End Sub

    Public Sub RegisterHidNotification()

        ' Register for Hid Class Notification
        Dim DevBroadcastDeviceInterface As Win32.DEV_BROADCAST_DEVICEINTERFACE = New Win32.DEV_BROADCAST_DEVICEINTERFACE()

        Dim DevBroadcastDeviceInterfaceBuffer As IntPtr
        Dim Size As Integer

        ' The fields are three 4-byte integers, a 16-byte Guid and a 2-byte Short, which is 30
        ' bytes, padded to 32; dbcc_size must carry this marshaled size.
        Size = Marshal.SizeOf(DevBroadcastDeviceInterface)
        DevBroadcastDeviceInterface.dbcc_size = Size
        DevBroadcastDeviceInterface.dbcc_devicetype = Win32.DBT_DEVTYP_DEVICEINTERFACE
        DevBroadcastDeviceInterface.dbcc_reserved = 0
        DevBroadcastDeviceInterface.dbcc_classguid = Win32.GUID_IO_MEDIA_ARRIVAL
        ' The API reads the filter from unmanaged memory, so the filter is copied there; the
        ' buffer is freed at the end of this method whether or not registration succeeds.
        DevBroadcastDeviceInterfaceBuffer = Marshal.AllocHGlobal(Size)

        'This opens the DevBroadCastDeviceInterfaceBuffer structure to be
        'used by RegisterDeviceNotification
        Marshal.StructureToPtr(DevBroadcastDeviceInterface, DevBroadcastDeviceInterfaceBuffer, True)
        Dim RegistrationHandleTest As IntPtr
        RegistrationHandleTest = Win32.RegisterDeviceNotification(Me.Handle, _
                                                                  DevBroadcastDeviceInterfaceBuffer, _
                                                                  Win32.DEVICE_NOTIFY_WINDOW_HANDLE)

        Marshal.PtrToStructure(DevBroadcastDeviceInterfaceBuffer, DevBroadcastDeviceInterface)

        Dim LastError As Integer
        ' A zero handle means registration failed; SetLastError on the declaration lets
        ' GetLastWin32Error return the code, which is shown raw in a message box.
        If (RegistrationHandleTest.ToInt32 = IntPtr.Zero.ToInt32) Then
            LastError = Marshal.GetLastWin32Error()
            MessageBox.Show(LastError.ToString)
        End If

        Marshal.FreeHGlobal(DevBroadcastDeviceInterfaceBuffer)

    End Sub

    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)

        Select Case m.Msg
            'Detects if a usb device has been plugged in
            Case Win32.WM_DEVICECHANGE

                OnDeviceChange(m)    'Declare a procedure to handle the event

            Case Else
                'Other messages ignored
        End Select

        ' Every message, including WM_DEVICECHANGE, still goes to the base WndProc after any
        ' handling, so normal form behaviour is kept.
        MyBase.WndProc(m)

    End Sub

    Private Sub OnDeviceChange(ByVal msg As Windows.Forms.Message)
        'Get the WParam parameter, 32768 = Arrival

        Select Case msg.WParam.ToInt32()
            Case Win32.DBT_DEVICEARRIVAL

                'check the lParam.dbcc_devicetype
                'we are expecting a typeof Win32.DBT_DEVTYP_DEVICEINTERFACE
                Dim lParam As New Win32.DEV_BROADCAST_HDR()
                ' The structure LParam points to depends on its type, so only the common header is
                ' read first to learn the device type.
                Marshal.PtrToStructure(msg.LParam, lParam)

                If lParam.dbcc_devicetype = Win32.DBT_DEVTYP_DEVICEINTERFACE Then
                    ' Each qualifying arrival creates a separate frmAction, calling loadGUI before
                    ' Show.
                    Dim i As New frmAction()
                    i.loadGUI()
                    i.Show()
                End If

        End Select

    End Sub


End Class
End Namespace
