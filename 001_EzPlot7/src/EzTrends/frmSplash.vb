' Runs the program's startup checks from the splash form's Load handler, then decides which form
' takes over. In order, it shows the file version, prepares the Data folder and its sample files,
' and offers the help file on the first run. It then ends the process if another copy or a
' Download process is running, or if the database VERSION table is unreadable or not at version 1.
' A command line naming a data file goes to frmArchives and sets callCmdline, which suppresses the
' splash choice. Otherwise the saved notShowSplash preference either opens frmEzSave at once or
' leaves the splash up for Continue or Exit.
Imports System.IO
Imports System.Windows.Forms
Imports System.Data.OleDb

Namespace EzTrends
Public Class frmSplash

    Private loaded As Boolean

    Private Sub frmSplash_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Mono raises Load again when ShowInTaskbar is set below; the start runs once.
        If loaded Then Return
        loaded = True

        'hard code form and control size -- to reduce .jpg size
        Me.Size = New Size(610, 320)
        Me.PictureBox1.Size = New Size(610, 320)
        Me.btnContinue.Location = New Point(337, 271)
        Me.btnContinue.Size = New Size(88, 23)
        Me.btnExit.Size = Me.btnContinue.Size
        Me.btnExit.Location = New Point(433, 271)
        Me.lblVersion.Location = New Point(409, 73)
        Me.lblVersion.Size = New Size(68, 19)

        ' The order matters: GetCmdLine must run before the callCmdline test below, and each check
        ' that calls End stops every later step.
        Call DispProgramVer()
        Call setDataFolder()
        Call CopySamples()
        Call RunUpdateandAdobe()
        Call CheckRunOne()
        Call CheckDBVersion()

        frmMem1 = New frmMem

        Call GetCmdLine()

        ' GetCmdLine sets callCmdline to True only after it has handed a data file to frmArchives,
        ' so the splash preference is consulted only for a plain start.
        If callCmdline = False Then
            Call CheckShowSplash()
        End If

    End Sub

    Private Sub CheckDBVersion()
        Dim sDQLString As String
        Dim db_ver As String
        Dim dsPosnData As DataSet
        Dim daPosnData As OleDbDataAdapter
        Dim dbPath As String = System.IO.Path.Combine(Application.StartupPath, "EzTrends.mdb")

        db_ver = Nothing

        Dim sMsg As String

        sMsg = "EzTrends detected old version database. Please delete " & Chr(34) & dbPath & Chr(34) & " and reinstall EzTrends program."

        Try

            Dim cnDatabase As New OleDbConnection

            cnDatabase.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & dbPath & _
                ";Persist Security Info=True;" & _
                "Jet OLEDB:Database Password=YOUR_DB_PASSWORD"

            sDQLString = "SELECT * FROM VERSION"

            daPosnData = New OleDbDataAdapter(sDQLString, cnDatabase)
            dsPosnData = New DataSet

            ' Fill opens and closes the connection itself. A missing file, a wrong password or a
            ' missing table all throw and reach the Catch.
            daPosnData.Fill(dsPosnData, "VERSION")
            ' An empty VERSION table makes Rows(0) throw, which also ends the program through the
            ' Catch, but with the exception text rather than sMsg.
            db_ver = CStr(dsPosnData.Tables("VERSION").Rows(0).Item("DB_Ver"))

            ' Stored "1" or "1.0" both convert to 1 and pass, while "2" shows sMsg and ends. Text
            ' that is not numeric throws inside CDbl instead.
            If CDbl(db_ver) <> 1 Then
                MessageBox.Show(sMsg, "EzTrends", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "EzTrends", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End
        End Try

    End Sub

    Private Sub CheckShowSplash()

        ' Assigning Checked here raises CheckStateChanged when the value differs, which saves the
        ' preference again.
        chkNotShowSplash.Checked = EZP.Prefs.notShowSplash

        If chkNotShowSplash.Checked = True Then
            Me.ShowInTaskbar = False
            Me.Opacity = 0
            frmEzSave1 = New frmEzSave
            frmEzSave1.Show()
            Me.Hide()
        End If

    End Sub

    Private Sub GetCmdLine()

        Dim cmdline As String

        Try
            cmdline = Command()
            Dim q As String = Chr(34)
            ' Strips quotes only when they wrap the whole line, so "C:\x\a.dat" in quotes becomes
            ' C:\x\a.dat.
            If cmdline.StartsWith(q) And cmdline.EndsWith(q) Then
                cmdline = cmdline.Substring(1, cmdline.Length - 2)
            End If

            ' These are substring tests in exact upper or lower case only, so a name containing
            ' ".Dat" is not treated as a data file.
            If cmdline.IndexOf(".TELVERIA") <> -1 Or cmdline.IndexOf(".telveria") <> -1 _
               Or cmdline.IndexOf(".DAT") <> -1 Or cmdline.IndexOf(".dat") <> -1 Then
                Call processCmdLine(cmdline)
                callCmdline = True
                Me.Hide()
            End If

        Catch ex As Exception
            ' do nothing
        End Try

    End Sub

    Private Sub processCmdLine(ByVal datafile As String)

        ' Rebuilds the same paths as CopySamples. For example, "C:\EzTrends" gains a trailing
        ' backslash, and the Data folder becomes "C:\EzTrends\Data\".
        ApplicationDir = Application.StartupPath
        If Not ApplicationDir.EndsWith("\") Then
            ApplicationDir = ApplicationDir & "\"
        End If

        DataFolderDir = ApplicationDir & "Data\"
        If Not Directory.Exists(DataFolderDir) Then
            MkDir(DataFolderDir)
        End If

        frmEzSave1 = New frmEzSave
        frmArchives1 = New frmArchives
        frmArchives1.txtSource.Text = datafile

        NewDecomp = New Decomp
        frmArchives1.Show()
        frmArchives1.ExpandDatFile(datafile)

        ' A zero opacity with no taskbar button keeps the splash out of view while frmArchives
        ' works; frmSplash_Shown then hides it outright.
        Me.Opacity = 0
        Me.ShowInTaskbar = False

    End Sub

    Private Sub CheckRunOne()

        Dim pList() As Process

        Try
            pList = FindProcess.MyName()

            ' A count above one is read as another copy running. For Download, a single match is
            ' enough to exit.
            If pList.Length > 1 Then
                MessageBox.Show("Another copy of EzTrends is running.  Only one copy may be run at one time.", "Exiting", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End
                Me.Close()
            End If

        Catch ex As Exception
            ' do nothing
        End Try

        Try

            pList = FindProcess.ByName("Download")

            If pList.Length >= 1 Then
                MessageBox.Show("Download is running. Exit the download before running EzTrends.", "Exiting", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End
                Me.Close()
            End If

        Catch ex As Exception
            ' do nothing
        End Try

    End Sub

    Private Sub RunUpdateandAdobe()

        Try
            If EZP.Prefs.InitialRun = True Then
                Dim sdr As DialogResult = MessageBox.Show("Would you like to show EzTrends Help file?", "EzTrends", MessageBoxButtons.YesNo)

                If sdr = Windows.Forms.DialogResult.Yes Then

                    Dim bFound As Boolean
                    ' ChildProcess.Start returns False when the PDF could not be opened, and
                    ' frmAdobe is then shown modally instead.
                    bFound = ChildProcess.Start(Module1.ApplicationDir & "EzTrendsHelp.pdf", "", Nothing)

                    If bFound = False Then
                        Dim frm2 As New frmAdobe
                        frm2.ShowDialog()
                    End If

                End If
                ' Cleared whatever the answer, so the question appears once. If anything above
                ' throws, the flag stays set and the question repeats at the next start.
                EZP.Prefs.InitialRun = False
                EZP.Save()
            End If

        Catch ex As Exception
            ' do nothing
        End Try

    End Sub

    Private Sub CopySamples()

        Dim fn As String

        ApplicationDir = Application.StartupPath
        If Not ApplicationDir.EndsWith("\") Then
            ApplicationDir = ApplicationDir & "\"
        End If

        DataFolderDir = ApplicationDir & "Data\"
        If Not Directory.Exists(DataFolderDir) Then
            MkDir(DataFolderDir)
        End If

        Try


            ' The Data copies are deleted first and then re-copied from the application folder, so
            ' the samples are refreshed on every start. File.Delete does not throw for a file that
            ' is absent.
            If Directory.Exists(DataFolderDir) Then
                fn = ApplicationDir & "Data\NineCylSample.dat"
                File.Delete(fn)
                fn = ApplicationDir & "Data\SixCylSample.dat"
                File.Delete(fn)
                fn = ApplicationDir & "Data\TwinSample.dat"
                File.Delete(fn)

                If File.Exists(ApplicationDir & "NineCylSample.dat") Then
                    fn = ApplicationDir & "Data\NineCylSample.dat"
                    FileCopy(ApplicationDir & "NineCylSample.dat", fn)
                End If
                If File.Exists(ApplicationDir & "SixCylSample.dat") Then
                    fn = ApplicationDir & "Data\SixCylSample.dat"
                    FileCopy(ApplicationDir & "SixCylSample.dat", fn)
                End If
                If File.Exists(ApplicationDir & "TwinSample.dat") Then
                    fn = ApplicationDir & "Data\TwinSample.dat"
                    FileCopy(ApplicationDir & "TwinSample.dat", fn)
                End If

            End If


        Catch ex As Exception
            ' do nothing
        End Try

    End Sub

    Private Sub DispProgramVer()

        Try

            Dim myFVI As FileVersionInfo = FileVersionInfo.GetVersionInfo _
            (System.Windows.Forms.Application.ExecutablePath)

            ' Parenting the label to the picture makes the Transparent back colour show the
            ' picture rather than the form.
            lblVersion.Parent = PictureBox1
            lblVersion.BackColor = Color.Transparent
            lblVersion.ForeColor = System.Drawing.Color.Yellow
            lblVersion.Text = "Version " + myFVI.FileMajorPart.ToString + "." + myFVI.FileMinorPart.ToString + "." + myFVI.FileBuildPart.ToString

        Catch ex As Exception
            ' do nothing
        End Try

    End Sub

    ''' <summary>
    ''' End stops the process immediately without closing the other forms.
    ''' </summary>
    ' Opacity 0 does not hide a window under Mono, so a splash made transparent in Load is hidden once shown.
    Private Sub frmSplash_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        If Me.Opacity = 0 Then Me.Hide()
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        End
    End Sub

    Private Sub btnContinue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnContinue.Click

        ' Each click builds a new frmEzSave, and the splash is only hidden, not closed.
        frmEzSave1 = New frmEzSave
        frmEzSave1.Show()
        Me.Hide()

    End Sub

    Private Sub chkNotShowSplash_CheckStateChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkNotShowSplash.CheckStateChanged

        ' The preference is saved on every change, so it applies from the next start.
        EZP.Prefs.notShowSplash = chkNotShowSplash.Checked
        EZP.Save()

    End Sub

End Class
End Namespace
