' Downloads a data file from a serial device into a dialog-driven file, then files it by user. The
' caller sets PortName, BaudRate and DataFilePath (a folder), calls CreateDataFileName to reserve
' an empty unique file there, and opens the port. Once the form loads, every byte raised by
' Port.RxChar is written to that file. Header lines are parsed until a "$L," line starts the data
' phase. Timer1 ends the download on end-of-data or ten idle seconds, and closeALL then deletes
' short files or moves the file into a per-user or BadData folder, reporting the outcome through
' isSuccess.
Option Strict Off
Option Explicit On
Namespace EzPlot7._9
Public Class DataTransfer

    ''' <summary>
    ''' WithEvents connects the RxChar, EoData and StatusOut events of ComPort to the handlers at
    ''' the end of this class.
    ''' </summary>
    Private WithEvents Port As New ComPort
    Private port_name As String
    Private baud_rate As String

    Private sPath As String

    ''' <summary>
    ''' Time of the most recent received byte; Timer1 stops the download ten seconds after it once
    ''' data bytes have arrived.
    ''' </summary>
    Private LastData As Date
    ''' <summary>
    ''' True until a line starting "$L," is seen; while true, bytes are gathered into LineBuf and
    ''' examined one line at a time.
    ''' </summary>
    Private InHeader As Boolean
    Private LineBuf As String = ""
    Private EndOfData As Boolean
    Private newDatFile As System.IO.FileStream
    Private DatBinaryWriter As System.IO.BinaryWriter
    ''' <summary>
    ''' Data-phase byte count, reset to zero at the "$L," line, shown in lblBytes and used for the
    ''' progress bar.
    ''' </summary>
    Private ReadBytes As Long = 0
    ''' <summary>
    ''' Sum of the "$D," byte counts doubled, used as the progress bar maximum.
    ''' </summary>
    Private total_bytes As Long

    Private num_line As Integer
    Private downloadSuccess As Boolean

    WriteOnly Property PortName() As String
        Set(ByVal Value As String)
            port_name = Value
        End Set
    End Property

    WriteOnly Property BaudRate() As String
        Set(ByVal Value As String)
            baud_rate = Value
        End Set
    End Property

    ''' <summary>
    ''' Holds a folder before CreateDataFileName runs and the full file path afterwards;
    ''' ChangeFileDir rewrites it again after the move.
    ''' </summary>
    Property DataFilePath() As String
        Get
            Return sPath
        End Get
        Set(ByVal Value As String)
            sPath = Value
        End Set
    End Property

    ''' <summary>
    ''' Left true only when ChangeFileDir moves the file into a user folder; every other outcome
    ''' sets it false.
    ''' </summary>
    Property isSuccess() As Boolean
        Get
            Return downloadSuccess
        End Get
        Set(ByVal value As Boolean)
            downloadSuccess = value
        End Set
    End Property

    Public Function OpenPort() As Boolean

        'comm port name comes in like COM2  
        'so get last part of string
        Dim port_parm As Integer
        port_parm = System.Convert.ToInt32(port_name.Substring(Len(port_name) - 1))
        Port.Name = port_name
        Port.BaudRate = baud_rate
        If Not Port.Open Then
            MessageBox.Show(port_name & "already opened.")
            Return False
        End If

        Return True

    End Function

    Public Sub ClosePort()
        If Port.IsOpen Then Port.Close()
    End Sub

    Public Sub SendSignal(ByVal signal As String)
        Try
            Port.SendCommand(signal)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Send Signal")
        End Try
    End Sub

    Private Sub DataTransfer_Load(ByVal sender As System.Object, _
                                  ByVal e As System.EventArgs) Handles MyBase.Load
        ProgressBar1.Value = 0
        ProgressBar1.Visible = True
        lblDownload.Visible = False
        lblBytes.Visible = False
        lblbyt.Visible = False
        EndOfData = False
        ' FileMode.Open needs the file to exist, so CreateDataFileName must have run first to
        ' create it and store its path in sPath.
        newDatFile = New System.IO.FileStream(sPath, IO.FileMode.Open, IO.FileAccess.Write)
        ' Binary writer used to slam the trace sample into the file
        DatBinaryWriter = New System.IO.BinaryWriter(newDatFile)
        total_bytes = 0
        num_line = 0
        InHeader = True
        ' The timer only polls the stop conditions; the bytes themselves arrive through
        ' Port_RxChar.
        Timer1.Interval = 1
        Timer1.Enabled = True
    End Sub

    Public Function CreateDataFileName() As String
        Dim fileBase As String = "R"
        ' DateString is month-day-year with a four-digit year, so the three substrings give the
        ' name R + yy + MM + dd.
        Dim dateStr As String = DateString
        fileBase = fileBase & dateStr.Substring(8, 2) & dateStr.Substring(0, 2) & _
        dateStr.Substring(3, 2)

        Dim c As Char
        Dim Suffix As String = ".JPI"
        Dim Looking As Boolean = True
        Dim FileNum As Integer = 0

        Dim newFilePath As String
        Dim letters As String

        ' Tries the bare name first, then suffixes A to Z, then AA to AZ; for example FileNum 28
        ' gives Chr(66), so the suffix is "AB". Past 52 it exits without a name and leaves sPath
        ' unchanged.
        Do While Looking = True
            Select Case FileNum
                Case 0
                    letters = ""
                Case 1 To 26
                    c = Chr(64 + FileNum)

                    letters = c

                Case 27 To 52
                    c = Chr(64 + FileNum - 26)

                    letters = "A" & c

                Case Else
                    MessageBox.Show("Remove multiple flight files named: " & fileBase & "*" & Suffix)
                    Looking = False
                    Exit Function
            End Select
            newFilePath = System.IO.Path.Combine(sPath, fileBase + letters + Suffix)
            ' CreateNew throws when the name already exists, so the first name that creates
            ' cleanly is kept as an empty file.
            Try
                Dim newFile As System.IO.FileStream = _
                New System.IO.FileStream(newFilePath, System.IO.FileMode.CreateNew, _
                System.IO.FileAccess.ReadWrite)
                newFile.Close()
                Looking = False
            Catch ex As Exception
                FileNum = FileNum + 1
                Looking = True
            End Try
        Loop
        sPath = newFilePath
        Return sPath
    End Function

    Private Sub Timer1_Tick(ByVal sender As System.Object, _
                            ByVal e As System.EventArgs) Handles Timer1.Tick
        Dim DownloadStop As Boolean = False

        ' Two stop conditions: the port signalled end of data, or no byte has arrived for ten
        ' seconds after data started.
        If EndOfData Then DownloadStop = True

        If ReadBytes > 0 Then
            Dim WaitTo As Date = LastData.AddSeconds(10)
            If Now() > WaitTo Then

                DownloadStop = True
            End If
        End If

        If DownloadStop Then

            lblDownload.Visible = False
            lblBytes.Visible = False
            lblBytes.Visible = False

            closeALL()

        End If
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, _
                                ByVal e As System.EventArgs) _
                                    Handles cmdCancel.Click
        closeALL()
    End Sub

    Private Sub closeALL()
        ' Disabling the timer first keeps DataTransfer_Closing, which Me.Close raises below, from
        ' calling closeALL a second time.
        Timer1.Enabled = False
        Try
            newDatFile.Close()
            DatBinaryWriter.Close()
        Catch ex As Exception
            MessageBox.Show("Error closing output file", "Download error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Me.Close()
        Try
            ' Output under 25 bytes is treated as no real download. ReadBytes tells an empty
            ' transfer apart from one that stopped in the header or early in the data.
            If FileLen(sPath) < 25 Then
                System.IO.File.Delete(sPath)

                If ReadBytes = 0 Then
                    MessageBox.Show("No data downloaded.", "Download")
                Else
                    MessageBox.Show("File: " & sPath & " is too short and will be deleted.")
                End If
                downloadSuccess = False
            Else
                ChangeFileDir()
            End If
        Catch ex As Exception
            MessageBox.Show("Error closing output file", "Download error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Reads the file's first line. A line like "$U,ABC*9" yields the user id "ABC", and the file
    ''' moves into a subfolder of that name beside its current location.
    ''' </summary>
    Private Sub ChangeFileDir()   ' userID is a new folder which use userID as its name.
        Dim f As Integer = FreeFile()
        Dim FileCreatorVal, NewPathFolderPath, SplitLine, CreatorVal, FileName As String
        Dim SplitAry() As String

        FileCreatorVal = sPath
        SplitAry = Split(sPath, "\")
        FileName = SplitAry(UBound(SplitAry))
        FileOpen(f, sPath, OpenMode.Input, OpenAccess.Read, OpenShare.Default)
        SplitLine = LineInput(f)
        FileClose(f)

        SplitAry = Split(SplitLine, ",")

        Dim HasUserID As Boolean = False
        If Trim(SplitAry(0)) = "$U" AndAlso UBound(SplitAry) >= 1 AndAlso SplitAry(1).IndexOf("*") >= 0 Then
            Dim SplitByToken As String
            SplitByToken = SplitAry(1)
            CreatorVal = SplitByToken.Substring(0, SplitByToken.IndexOf("*"))
            NewPathFolderPath = sPath.Substring(0, sPath.LastIndexOf("\") + 1) & CreatorVal & "\"
            ' An id that resolves outside the file's own folder, for example one made of "..",
            ' counts as no user id and sends the file to BadData.
            HasUserID = IsInsideFolder(sPath.Substring(0, sPath.LastIndexOf("\") + 1), NewPathFolderPath)
        End If

        If HasUserID Then
            downloadSuccess = True
        Else
            'no userID, CreatorVal = "BadData"  
            NewPathFolderPath = sPath.Substring(0, sPath.LastIndexOf("\") + 1) & "BadData"
            MessageBox.Show(FileName & " has no UserID and move to ""BadData"" folder.", "EzTrends")

            downloadSuccess = False
        End If

        Try
            If Not System.IO.Directory.Exists(NewPathFolderPath) Then
                System.IO.Directory.CreateDirectory(NewPathFolderPath)
            End If
            sPath = NewPathFolderPath
            ' CreateDataFileName reserves a unique empty name in the target folder. That
            ' placeholder is deleted so File.Move can take the name for the downloaded file.
            sPath = CreateDataFileName()
            If System.IO.File.Exists(sPath) Then System.IO.File.Delete(sPath)
            System.IO.File.Move(FileCreatorVal, sPath)

        Catch ex As Exception
            MessageBox.Show("Error when change " & FileName & " folder.", "EzTrends", MessageBoxButtons.OK, MessageBoxIcon.Error)
            downloadSuccess = False
        End Try

    End Sub

    Private Function IsInsideFolder(ByVal baseFolder As String, ByVal folderPath As String) As Boolean
        Try
            ' Both paths are made absolute, with an empty base taken as the current directory. The
            ' added trailing backslash stops a folder such as "data2" from matching the base
            ' "data". Any path error returns False.
            Dim fullBase As String = System.IO.Path.GetFullPath(If(baseFolder = "", ".", baseFolder))
            If Not fullBase.EndsWith("\") Then fullBase = fullBase & "\"
            Dim fullFolder As String = System.IO.Path.GetFullPath(folderPath)
            Return fullFolder.StartsWith(fullBase, StringComparison.OrdinalIgnoreCase)
        Catch ex As Exception
            Return False
        End Try
    End Function

    Private Sub ExamineLineBuf()
        ' A line is examined when its Cr arrives, so the Lf that follows lands at the start of the
        ' next line. The two trims strip the leading Lf and the trailing Cr.
        LineBuf = LineBuf.Trim(ControlChars.Lf) 'cr, lf combination
        LineBuf = LineBuf.Trim(ControlChars.Cr)

        If LineBuf.StartsWith("$D,") Then
            Try
                Dim aStr As String() = LineBuf.Split(",")
                ' The third field is the count; longer than four characters, its last three are
                ' dropped, so "12345" becomes "12" and adds 24. A missing field is ignored by the
                ' empty Catch.
                Dim byteCnt As String = aStr(2)
                If byteCnt.Length > 4 Then byteCnt = byteCnt.Substring(0, byteCnt.Length - 3)
                total_bytes = total_bytes + Val(byteCnt) * 2
            Catch ex As Exception
            End Try
        End If

        If LineBuf.StartsWith("$L,") Then
            InHeader = False
            ' At "$L," the data phase begins, so counters, idle time and progress bar restart from
            ' zero.
            ReadBytes = 0
            LastData = Now()
            lblbyt.Text = "Bytes"
            lblBytes.Text = ""
            lblDownload.Text = "Downloading Flight Data ..."
            ProgressBar1.Maximum = total_bytes
            ProgressBar1.Minimum = 0
            ProgressBar1.Value = 0
        Else
            ' Every other header line, "$D," lines included, only advances the line counter.
            num_line = num_line + 1
            lblDownload.Text = "Downloading File Header ..."
            lblbyt.Text = "Lines"
            lblBytes.Text = CStr(num_line)
        End If

        LineBuf = ""
    End Sub

    Private Sub Port_RxChar(ByVal c As Byte) Handles Port.RxChar
        'show labels
        lblDownload.Visible = True
        lblBytes.Visible = True
        lblbyt.Visible = True

        ' slam the text to disk, all data gets stored

        newDatFile.WriteByte(c)

        LastData = Now()


        ' All bytes reach the file, header included; only the header bytes are parsed, while data
        ' bytes are only counted.
        If InHeader Then
            LineBuf = LineBuf & Chr(c)
            If Chr(c) = ControlChars.Cr Then
                ExamineLineBuf()
            End If
        Else

            ReadBytes = ReadBytes + 1
            lblBytes.Text = ReadBytes.ToString
            ' When more bytes arrive than the header announced, the bar returns to zero instead of
            ' going past its Maximum.
            If ReadBytes <= total_bytes Then
                ProgressBar1.Value = ReadBytes
            Else
                ProgressBar1.Value = 0
            End If

        End If

        ' DoEvents lets the labels repaint and Timer1 tick while bytes keep arriving.
        System.Windows.Forms.Application.DoEvents()

    End Sub

    Private Sub Port_EoData() Handles Port.EoData
        lblDownload.Visible = False
        lblBytes.Visible = False
        lblBytes.Visible = False
        ProgressBar1.Value = ProgressBar1.Maximum
        ' Only sets the flag; the next Timer1 tick does the closing.
        EndOfData = True
    End Sub

    Private Sub Port_StatusOut(ByVal msg As String) Handles Port.StatusOut
        lblDownload.Text = msg
    End Sub

    Private Sub DataTransfer_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Try
            Port.Close() 'close port from . net
        Catch ex As Exception
        End Try
        ' When the window is closed directly while the timer is still running, this still closes
        ' and files the output.
        If Timer1.Enabled Then closeALL()
    End Sub

End Class
End Namespace
