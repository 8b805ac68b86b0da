' A form for downloading data over a serial port, using the port and baud rate from preferences.
' is900 decides whether the Start button or the New and All buttons are shown. Each button raises
' the process priority, runs newDownload with its own signal (empty, "$DN" or "$DA") and then
' restores the saved priority. newDownload runs a modal DataTransfer dialog. On success it opens
' frmArchives on the downloaded file; otherwise, or if the port fails to open, it returns to
' frmEzSave1.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.Windows.Forms
Namespace EzPlot7._9
Partial Public Class frmDownload

	Public Sub New()
		MyBase.New()
		
		'This call is required by the Windows Form Designer.
		InitializeComponent()
		
	End Sub

    ''' <summary>
    ''' Load reads this to choose the button layout, so a caller must set it before the form is
    ''' shown; the click handlers overwrite it only afterwards.
    ''' </summary>
    Public is900 As Boolean

    Public portName As String
    Private baudRate As String

    Private cur_priority As System.Diagnostics.ProcessPriorityClass

    Private Sub frmDownload_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Frame1.Parent = PictureBox1
        Label1.Parent = PictureBox1
        label2.Parent = PictureBox1
        lblFolder.Parent = PictureBox1
        portName = EZP.Prefs.ComPort
        baudRate = CStr(EZP.Prefs.BaudRate)
        Me.Text = "Downloading Data - Port: " & portName & " and Baud Rate: " & baudRate
        If is900 Then
            toggle_NEWALL(True)
            cmdNew.Focus()
        Else
            toggle_NEWALL(False)
            cmdStart.Focus()
        End If
        lblFolder.Text = DataFolderDir
    End Sub

    ''' <summary>
    ''' True shows the New and All buttons with lbl_str6 and hides Start with lbl_str1 to lbl_str5;
    ''' False does the reverse, so only one set is usable at a time.
    ''' </summary>
    Private Sub toggle_NEWALL(ByVal flg As Boolean)
        cmdNew.Visible = flg
        cmdAll.Visible = flg
        cmdNew.Enabled = flg
        cmdAll.Enabled = flg
        lbl_str6.Visible = flg

        cmdStart.Visible = Not flg
        cmdStart.Enabled = Not flg
        lbl_str1.Visible = Not flg
        lbl_str2.Visible = Not flg
        lbl_str3.Visible = Not flg
        lbl_str4.Visible = Not flg
        lbl_str5.Visible = Not flg
    End Sub

    Private Sub cmdBack_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdback.Click

        Me.Close()
        frmEzSave1.Show()
    End Sub

    Private Sub cmdStart_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdStart.Click

        Dim sigData As String = ""

        is900 = False

        ' The current priority is saved before raising it so it can be put back once newDownload
        ' returns, which happens only after the modal transfer dialog closes.
        cur_priority = ChildProcess.GetMyPriority()
        ChildProcess.SetMyPriority(ProcessPriorityClass.High)

        newDownload(sigData)

        ChildProcess.SetMyPriority(cur_priority)

    End Sub

    Private Sub cmdNew_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdNew.Click
        Dim sigData As String = "$DN"

        is900 = True

        cur_priority = ChildProcess.GetMyPriority()
        ChildProcess.SetMyPriority(ProcessPriorityClass.High)

        newDownload(sigData)

        ChildProcess.SetMyPriority(cur_priority)


    End Sub

    Private Sub cmdAll_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAll.Click
        Dim sigNum As String = "$DA"

        is900 = True

        cur_priority = ChildProcess.GetMyPriority()
        ChildProcess.SetMyPriority(ProcessPriorityClass.High)

        newDownload(sigNum)

        ChildProcess.SetMyPriority(cur_priority)


    End Sub

    Private Sub newDownload(ByVal signal As String)
        Dim dataFile As String
        Dim dtLoad As DataTransfer
        Dim success As Boolean = False
        dtLoad = New DataTransfer
        dtLoad.PortName = portName
        dtLoad.BaudRate = baudRate
        dtLoad.DataFilePath = DataFolderDir
        dtLoad.isSuccess = False
        ' DataFilePath starts as the folder and is read back after the dialog as the path of the
        ' file to expand.
        dtLoad.CreateDataFileName()

        If Not dtLoad.OpenPort Then
            Me.Close()
            frmEzSave1.Show()
            Exit Sub
        End If

        dtLoad.SendSignal(signal)
        ' ShowDialog blocks until the transfer dialog closes; isSuccess then decides which form is
        ' shown next.
        dtLoad.ShowDialog()

        Try
            success = dtLoad.isSuccess
        Catch ex As Exception
            MessageBox.Show(ex.Message, "EzTrends")
            Me.Close()
            frmEzSave1.Show()
        End Try

        If success Then
            Me.Close()
            dataFile = dtLoad.DataFilePath

            frmArchives1 = New frmArchives
            frmArchives1.txtSource.Text = dataFile
            frmArchives1.Show()

            ' A new Decomp is created before each expansion, so every download is expanded with a
            ' fresh instance.
            If Not NewDecomp Is Nothing Then NewDecomp = Nothing
            NewDecomp = New Decomp

            frmArchives1.ExpandDatFile(dataFile)

        Else
            Me.Close()
            MessageBox.Show("Download failed.", "EzTrends", MessageBoxButtons.OK, MessageBoxIcon.Information)
            frmEzSave1.Show()
        End If
        dtLoad.Dispose()
    End Sub

End Class
End Namespace
