''' <summary>
''' Start-up: the splash's Load as the program runs it, "Do not show this window", and the start
''' menu's Browse.
''' </summary>
Public Class StartTests
    <Fact>
    Public Sub FirstStartAsksForHelpOnceThenDoNotShowGoesStraightToTheStartMenu()
        ' FreshProgramFolder deletes Preferences.xml and reloads EZP, so the splash below meets
        ' the settings of a first start.
        FreshProgramFolder()
        Using w As New DialogWatcher
            ' Only one answer is queued: No goes to the first box, and any later box would be
            ' closed with OK.
            w.Answers.Enqueue(DialogResult.No)
            Dim splash As New frmSplash
            splash.Show()
            ' The splash's Load runs its checks and its message box in here, while the watcher
            ' answers from its own timer.
            Pump(300)
            ' The database check passed (it ends the program otherwise) and the help prompt came once.
            Assert.Equal({"Would you like to show EzTrends Help file?"}, w.Seen.ToArray())
            Assert.True(splash.Visible)
            Assert.Equal(ApplicationDir & "Data\", DataFolderDir)
            splash.chkNotShowSplash.CheckState = CheckState.Checked
            splash.Close()
        End Using
        ' Reloading reads Preferences.xml back from disk, so the two asserts check what the splash
        ' wrote there.
        EZP.Load()
        Assert.False(EZP.Prefs.InitialRun)
        Assert.True(EZP.Prefs.notShowSplash)

        ' Counted before the second start so the assert below checks that it adds exactly one
        ' start menu, whatever is already open.
        Dim menusBefore As Integer = Application.OpenForms.OfType(Of frmEzSave).Count()
        Using w As New DialogWatcher
            Dim splash As New frmSplash
            splash.Show()
            Pump(300)
            Assert.Empty(w.Seen)
            Assert.False(splash.Visible)
            Assert.True(frmEzSave1.Visible)
            Assert.Equal(menusBefore + 1, Application.OpenForms.OfType(Of frmEzSave).Count())
            frmEzSave1.Dispose()
            splash.Dispose()
        End Using
    End Sub

    <Fact>
    Public Sub BrowseWritesTheDataFolderAndTheStartMenuShowsIt()
        FreshProgramFolder()
        Dim chosen As String = WorkDir & "MyData"
        Directory.CreateDirectory(chosen)
        Dim menu As New frmEzSave
        menu.Show()
        ' While Browse's folder window is open, this timer fills in the chosen folder and clicks
        ' OK on it.
        Dim answer As New Timer With {.Interval = 100}
        AddHandler answer.Tick, Sub()
                                    For Each f As frmDataFolder In Application.OpenForms.OfType(Of frmDataFolder).ToList()
                                        f.txtFolder.Text = chosen
                                        f.btnOK.PerformClick()
                                    Next
                                End Sub
        answer.Start()
        menu.cmdBrowse.PerformClick()
        answer.Dispose()
        ' The file keeps the folder as typed, while the label shows it with a trailing backslash.
        Assert.Equal(chosen, File.ReadAllLines(StartDir & "DataFolder.CFG")(0))
        Assert.Equal(chosen & "\", menu.lblDataFolder.Text)
        menu.Dispose()
    End Sub
End Class
