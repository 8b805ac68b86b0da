' Form that registers its own window for device-interface notifications while it is being
' constructed. It watches WM_DEVICECHANGE in WndProc and opens a new frmAction when a
' device-interface arrival is reported. The notification handle is kept in mDevNotify and released
' when the window handle is destroyed.
Imports System.Runtime.InteropServices

Namespace EzTrends
Public Class frmMem
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Registration reads Me.Handle, which makes the window handle exist, so notifications
        ' target this form from construction on.
        RegisterHidNotification()
        'Add any initialization after the InitializeComponent() call

    End Sub

    Public Class Win32

#Region " Windows constants"

        Public Const WM_DEVICECHANGE As Integer = &H219
        Public Const DBT_DEVICEARRIVAL As Integer = &H8000
        Public Const DEVICE_NOTIFY_WINDOW_HANDLE As Integer = 0
        Public Const DBT_DEVTYP_DEVICEINTERFACE As Integer = 5

#End Region

        Public Shared GUID_IO_MEDIA_ARRIVAL As System.Guid = New System.Guid("A5DCBF10-6530-11D2-901F-00C04FB951ED")    'GUID->System.Guid

        Public Declare Function RegisterDeviceNotification Lib "user32.DLL" _
           Alias "RegisterDeviceNotification" _
           (IntPtr As System.IntPtr, ByValNotificationFilter As System.IntPtr, Flags As Integer) As System.IntPtr   'HANDLE->System.IntPtr
        Declare Function GetLastError Lib "kernel32.DLL" Alias "GetLastError" () As Integer
        Declare Function UnregisterDeviceNotification Lib "user32.DLL" Alias "UnregisterDeviceNotification" (Handle As System.IntPtr) As Boolean

        ''' <summary>
        ''' Sequential layout mirrors the native broadcast record. dbcc_name is declared as one
        ''' Short, so Marshal.SizeOf counts room for it in dbcc_size.
        ''' </summary>
        <StructLayout(LayoutKind.Sequential)> Public Class DEV_BROADCAST_DEVICEINTERFACE
            Public dbcc_size As Integer
            Public dbcc_devicetype As Integer
            Public dbcc_reserved As Integer
            Public dbcc_classguid As System.Guid      'GUID->System.Guid
            Public dbcc_name As Short                 'char dbcc_name[1] ->short dbcc_name
        End Class
        ''' <summary>
        ''' Header-only view used to read the first three fields of any incoming broadcast, so its
        ''' device type can be checked before anything else is read.
        ''' </summary>
        <StructLayout(LayoutKind.Sequential)> Public Class DEV_BROADCAST_HDR
            Public dbcc_size As Integer
            Public dbcc_devicetype As Integer
            Public dbcc_reserved As Integer
        End Class

    End Class



    ''' <summary>
    ''' Handle returned by RegisterDeviceNotification. Zero means nothing is registered, and it is
    ''' reset to zero after unregistering so the handle is not released twice.
    ''' </summary>
    Private mDevNotify As IntPtr

    Protected Overrides Sub OnHandleDestroyed(ByVal e As EventArgs)
        If mDevNotify <> IntPtr.Zero Then
            frmMem.Win32.UnregisterDeviceNotification(mDevNotify)
            mDevNotify = IntPtr.Zero
        End If
        MyBase.OnHandleDestroyed(e)
    End Sub

    Public Sub RegisterHidNotification()

        Dim Broadcast As New frmMem.Win32.DEV_BROADCAST_DEVICEINTERFACE

        Dim pBroadcast As IntPtr
        Dim devBroadcastDeviceInterface As Integer   'DWORD->Integer

        ' The size comes from the managed layout and is written into dbcc_size, because the native
        ' call reads the record's size from that field.
        devBroadcastDeviceInterface = Marshal.SizeOf(Broadcast)
        Broadcast.dbcc_size = devBroadcastDeviceInterface
        Broadcast.dbcc_devicetype = frmMem.Win32.DBT_DEVTYP_DEVICEINTERFACE
        Broadcast.dbcc_reserved = 0

        Broadcast.dbcc_classguid = frmMem.Win32.GUID_IO_MEDIA_ARRIVAL


        ' This unmanaged buffer exists only for the registration call and is freed a few lines
        ' later.
        pBroadcast = Marshal.AllocHGlobal(devBroadcastDeviceInterface)
        Marshal.StructureToPtr(Broadcast, pBroadcast, True)

        Dim hdevnotify As IntPtr

        hdevnotify = frmMem.Win32.RegisterDeviceNotification(Me.Handle, pBroadcast, frmMem.Win32.DEVICE_NOTIFY_WINDOW_HANDLE)
        ' The error code is captured right after the call, before later calls can replace it.
        Dim lastError As Integer = Marshal.GetLastWin32Error()
        Marshal.PtrToStructure(pBroadcast, Broadcast)
        Marshal.FreeHGlobal(pBroadcast)
        mDevNotify = hdevnotify

        ' A zero handle means registration failed. The error code is shown as a bare number, and
        ' mDevNotify stays zero, so OnHandleDestroyed skips unregistering.
        If hdevnotify.ToInt32 = IntPtr.Zero.ToInt32 Then
            MessageBox.Show(lastError.ToString())
        End If
    End Sub
    '''USB PEN DEVICE
    Protected Overrides Sub WndProc(ByRef m As Message)
        ' Device-change messages are inspected and then still passed on to the base handler.
        If m.Msg = frmMem.Win32.WM_DEVICECHANGE Then
            OnDeviceChange(m)
        End If
        MyBase.WndProc(m)
    End Sub
    Private Sub OnDeviceChange(ByVal msg As Message)
        Dim temp As Integer
        temp = msg.WParam.ToInt32
        ' &H8000 equals DBT_DEVICEARRIVAL, so any other event, such as a removal, is ignored.
        If temp = &H8000 Then
            Dim Dev_BroadCast As frmMem.Win32.DEV_BROADCAST_HDR
            Dev_BroadCast = New frmMem.Win32.DEV_BROADCAST_HDR

            ' For an arrival, LParam points at a broadcast record. Only its header is copied, to
            ' check the type. Each matching arrival opens a separate frmAction, so two arrivals
            ' open two windows.
            Marshal.PtrToStructure(msg.LParam, Dev_BroadCast)
            If Dev_BroadCast.dbcc_devicetype = frmMem.Win32.DBT_DEVTYP_DEVICEINTERFACE Then
                Dim inst As New frmAction
                inst.loadGUI()
                inst.Show()
            End If

        End If
    End Sub


End Class
End Namespace
