' Start screen that sends the user to one of the program's tools, then hides or ends itself. Each
' button sets the shared PlotDB flag before opening the next form, and only Compare sets it to
' True. The Activated and Shown handlers keep the data folder label in step with the shared
' DataFolderDir. The shared lowMemory flag disables the four viewer buttons and changes the
' arguments passed to Download.exe. The Download path, the exit button and closing the form all
' end the whole process.
Imports System.IO
Imports System.ComponentModel

Namespace EzPlot7._9
Public Class frmEzSave

    Private Sub ExitButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ExitButton.Click
        'end program
        End
    End Sub

    Private Sub cmdBrowse_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdBrowse.Click
        Dim frmFolder As New frmDataFolder()
        frmFolder.ShowDialog()
        ' Without a window manager (Mono under X) Activated does not follow the dialog, so the label is refreshed here.
        frmEzSave_Activated(Me, EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' Runs on both Shown and Activated so the label is set on first display and again after other
    ''' windows return focus. setDataFolder must run before DataFolderDir is read.
    ''' </summary>
    Private Sub frmEzSave_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated, MyBase.Shown
        setDataFolder()
        Dim DataDir As String = DataFolderDir
        If Directory.Exists(DataDir) Then
            lblDataFolder.Text = DataDir
        Else
            ' Overwrites the shared DataFolderDir, so later code also uses the fallback folder.
            ' The plain concatenation assumes ApplicationDir already ends with a separator.
            DataFolderDir = ApplicationDir & "Data\"
            lblDataFolder.Text = DataFolderDir
        End If
    End Sub

    ' This command is only for databases created to save the data as downloaded from the EDM instruments
    Private Sub cmdDownload_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdDownload.Click
        Me.Hide()

        PlotDB = False

        Dim frmReadMe As New frmReadMeBeforeDownload
        ' Lets the pending repaint after Hide finish before the modal dialog blocks the message
        ' loop.
        Application.DoEvents()

        frmReadMe.ShowDialog()

        ' Runs however the dialog was closed, and does not return, because callDownload always
        ' ends the process.
        callDownload()

    End Sub

    Private Sub callDownload()
        '*********************
        '   Download.exe gets called from here (EzSave) and a parameter is passed.
        '   The parameter is the name of the program to which it will return
        '   after downloading completion.

        ' Start the child process.
        Dim ExeName As String = Path.Combine(Application.StartupPath, "Download.exe")
        ' The /C= value names EzTrends.exe in the startup folder, the program Download.exe returns
        ' to when it finishes.
        Dim ParamString As String = "/C=" & Path.Combine(Application.StartupPath, "EzTrends.exe")
        ' Success and failure both end this process; on failure the message is shown first.
        Try
            ' In low memory mode Download.exe gets no arguments, so it has no program to return
            ' to.
            If lowMemory Then
                Process.Start(ExeName, "")
            Else
                Process.Start(ExeName, ParamString)
            End If
            End

        Catch ex As Exception
            MessageBox.Show(ex.Message, "EzTrends")
            End
        End Try

    End Sub

    Private Sub cmdDatCsv_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdDatCsv.Click
        PlotDB = False
        Me.Hide()
        ' Each click builds a new frmArchives in the shared frmArchives1. It is shown before
        ' SelectDecompFile, which picks the file type to open.
        frmArchives1 = New frmArchives()
        frmArchives1.Show()
        frmArchives1.SelectDecompFile(frmArchives.FileType.DAT_CSV)
    End Sub

    Private Sub cmdPDB_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdPDB.Click
        PlotDB = False
        Me.Hide()
        frmArchives1 = New frmArchives()
        frmArchives1.Show()
        frmArchives1.SelectDecompFile(frmArchives.FileType.PDB)
    End Sub

    Private Sub cmdCompare_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCompare.Click
        ' The only button that sets PlotDB to True, because it plots from the database.
        PlotDB = True
        Me.Hide()
        frmdisplayflights1 = New frmDisplayFlights()
        frmdisplayflights1.Show()
        ' Called after Show, so the form is already visible when its first load runs.
        frmdisplayflights1.firstLoad()
    End Sub

    Private Sub cmdMemStick_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdMemStick.Click
        PlotDB = False
        Me.Hide()
        frmArchives1 = New frmArchives()
        frmArchives1.Show()
        frmArchives1.SelectDecompFile(frmArchives.FileType.STICK)
    End Sub

    Private Sub frmEzSave_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Reparenting the labels onto the picture makes their Transparent background show the
        ' image instead of the form.
        Label1.Parent = Me.PictureBox1
        lblDataFolder.Parent = Me.PictureBox1
        Label1.BackColor = Color.Transparent
        lblDataFolder.BackColor = Color.Transparent
        ' Only the four viewer buttons are disabled, so Download stays usable in low memory mode.
        If lowMemory Then
            activeButtons(False)
        Else
            activeButtons(True)
        End If
    End Sub

    Private Sub activeButtons(ByVal flg As Boolean)
        cmdDatCsv.Enabled = flg
        cmdPDB.Enabled = flg
        cmdCompare.Enabled = flg
        cmdMemStick.Enabled = flg
    End Sub

    ''' <summary>
    ''' Closing this form terminates the whole application, including any other open forms.
    ''' </summary>
    Private Sub frmEzSave_Closing(ByVal sender As Object, ByVal e As CancelEventArgs) Handles MyBase.Closing
        End
    End Sub

    ' ****************************************************************************************************************************
    ' Menu Code Commands
    Private Sub menuHelpDoc_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuHelpDoc.Click
        'show the help documentation, shows an error if the user does not have a PDF viewer
        If Not ChildProcess.Start(ApplicationDir & "EzTrendsHelp.pdf", "", Nothing) Then
            ' Shown only when ChildProcess.Start reports that the help PDF could not be opened.
            MessageBox.Show("Unable to show Help.  Help requires Adobe Acrobat Reader.", "No PDF viewer?", _
                MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

    Private Sub menuUpdate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuUpdate.Click
        ' Chr(34) wraps the name and executable path in quotes so paths with spaces reach
        ' EzUpdate.exe as single arguments. The start result is ignored here.
        ChildProcess.Start(Path.Combine(Application.StartupPath, "EzUpdate.exe"), "/C /PROG=EzTrends /APP=" & Chr(34) & "EzTrends" & Chr(34) & _
            " /IDIR=" & Chr(34) & Application.ExecutablePath & Chr(34), Nothing)
    End Sub

    Private Sub menuAbout_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuAbout.Click
        Dim f As New frmAbout()
        f.ShowDialog()
    End Sub
End Class
End Namespace
