' Drives a serial line to a device it calls the EDM, built on CommBase.CommLine. FindEDM probes
' COM1 to COM12 with Ready, which sends carriage returns while the receive callback OnRxChar
' watches for a '?' reply; the two share RxState. After Open, each received byte is raised as
' RxChar and scanned for the end-of-data line, which raises EoData. Receive errors show a message
' box, then the port is closed and reopened.
Option Compare Text

Namespace EzPlot7._9

Public Class ComPort
    Inherits CommBase.CommLine
    Public Enum COM_STATE
        RxUnknown
        CheckReady
        RxIdle
        RxWaitString
        RxWaitBytes
        RxWaitSTX
        RxWaitETX
    End Enum
    ''' <summary>
    ''' The port opened by CommSettings; FindEDM overwrites it with each port it probes.
    ''' </summary>
    Public Name As String = "Com1:"
    Public BaudRate As Integer = 19200
    Public Event RxChar(ByVal c As Byte)
    Public Event EoData()
    Public Event StatusOut(ByVal msg As String)
    Private Const BLKSIZ = 16
    Private Opened As Boolean = False

    Private ExpectedChrs As Integer
    ''' <summary>
    ''' Nine characters long; OnRxChar compares the last received line against it.
    ''' </summary>
    Private Const EoDStr As String = "$E,4*5D" + vbCrLf
    Private RecentRx As String = ""

    Public ReadOnly Property IsOpen() As Boolean
        Get
            Return Opened
        End Get
    End Property
    Public Function FindEDM() As String
        RaiseEvent StatusOut("Searching for EDM")
        ' Any exception while probing a port closes that port quietly, and the search moves on to
        ' the next number.
        For i As Integer = 1 To 12
            Name = "COM" & CInt(i)
            RaiseEvent StatusOut("Checking for EDM on " & Name)
            Try
                If MyBase.Open Then
                    If Ready(2) Then
                        RaiseEvent StatusOut("EDM found on " & Name)
                        MyBase.Close()
                        Sleep(1000)
                        Return Name
                    Else
                        RaiseEvent StatusOut("EDM not found")
                        MyBase.Close()
                    End If
                End If
            Catch ex As Exception
                Try
                    MyBase.Close()
                Catch
                End Try
            End Try
        Next
        Return ""
    End Function
    ''' <summary>
    ''' Busy-waits until OnRxChar switches RxState to RxIdle. compare.Seconds is only the seconds
    ''' component of the elapsed time, so with wait_seconds = 2 it returns False after 3 seconds.
    ''' </summary>
    Public Function Ready(ByVal wait_seconds As Integer) As Boolean
        Dim starttime As DateTime = Now
        Try
            RxState = COM_STATE.CheckReady
            Do While RxState = COM_STATE.CheckReady
                Send(Chr(13))
                Sleep(60)
                Dim compare As TimeSpan = Now.Subtract(starttime)
                If compare.Seconds > wait_seconds Then
                    Return False
                End If
            Loop
            Sleep(40)
        Catch Ex As Exception
            RaiseEvent StatusOut(Ex.ToString)
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Returns False when the base open fails; any exception is replaced by a generic "INVALID COM
    ''' PORT" exception.
    ''' </summary>
    Public Function Open() As Boolean
        Try
            If MyBase.Open Then
                Opened = True
                RaiseEvent StatusOut(Name & " opened")
                ByteCount = 0
            Else
                RaiseEvent StatusOut("Cannot open " & Name)
            End If
            Return Opened
        Catch ex As Exception
            Throw New Exception("INVALID COM PORT")
        End Try
    End Function
    Public Shadows Sub Close()
        MyBase.Close()
        Opened = False
        RaiseEvent StatusOut(Name & " closed")
    End Sub
    ''' <summary>
    ''' Runs no handshake and no terminators, so bytes reach OnRxChar one at a time; the receive
    ''' queue is 65536 bytes.
    ''' </summary>
    Protected Overrides Function CommSettings() As CommBase.CommBase.CommBaseSettings
        Dim S As New CommBase.CommLine.CommLineSettings
        S.SetStandard(Name, BaudRate, CommBase.CommBase.Handshake.none)
        S.rxFilter = Nothing
        S.rxTerminator = Nothing
        S.txTerminator = Nothing
        S.rxTerminatorRetured = True
        S.rxQueue = 2 ^ 16
        Me.Setup(S)
        Return S

    End Function
    ''' <summary>
    ''' Appends a carriage return only when S contains none anywhere; nothing is sent unless the
    ''' port is open.
    ''' </summary>
    Public Sub SendCommand(ByVal S As String)
        If Opened Then
            PacketIndex = 0
            Do While PacketIndex < Packet.Length
                Packet(PacketIndex) = 0
                PacketIndex += 1
            Loop
            PacketIndex = 0
            If InStr(S, vbCr) > 0 Then
                Send(S)
            Else
                Send(S & vbCr)
            End If
        End If
    End Sub
#Region " Rx Serial Port"
    ''' <summary>
    ''' A VB array bound is the upper index, so this holds 1025 bytes.
    ''' </summary>
    Private Packet(2 ^ 10) As Byte
    Private PacketIndex As Integer
    Private ByteCount As Long
    Private RxState As COM_STATE
    Protected Overrides Sub OnRxChar(ByVal ch As Byte)
        ' While probing, bytes are only checked for '?' and are never forwarded or counted.
        If RxState = COM_STATE.CheckReady Then
            If ch = 63 Then ' "?"
                RxState = COM_STATE.RxIdle
            End If
            Exit Sub
        End If

        Try
            RaiseEvent RxChar(ch)
            ByteCount += 1
        Catch ex As Exception
            RaiseEvent StatusOut("Error writing to output file")
        End Try
        Try
            ' '$' restarts capture. Example: after '$', the characters E , 4 * 5 D CR bring the
            ' length to 8, and LF then makes 9, is compared with EoDStr, matches, and the buffer
            ' is cleared.
            If ch = &H24 Then ' $
                RecentRx = "$"
            Else
                Dim L = RecentRx.Length
                If L = EoDStr.Length - 1 Then
                    RecentRx &= Chr(ch)
                    If String.Compare(RecentRx, EoDStr) = 0 Then
                        RaiseEvent EoData()
                    End If
                    RecentRx = ""
                ElseIf L > EoDStr.Length Then
                    RecentRx = ""
                Else
                    RecentRx &= Chr(ch)
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    Protected Overrides Sub OnRxException(ByVal e As System.Exception)
        ' Only a message containing ": FRAMING" past its first character counts as a speed
        ' mismatch; any other error is reported as low memory.
        If e.Message.ToUpper.IndexOf(": FRAMING") > 0 Then
            MsgBox("Wrong download speed selected.  Capture stopped.", _
                   MsgBoxStyle.Critical, "Communications Error")
        Else
            MsgBox("Low memory.  Capture stopped.", MsgBoxStyle.Critical, _
                   "Communications Error")
        End If
        ' Reopens the same Name after closing, so capture can resume on that port.
        Close()
        Opened = False
        Open()
    End Sub
#End Region
End Class

End Namespace
