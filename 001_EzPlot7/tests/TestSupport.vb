Imports System.Reflection
Imports Mono.Data.Sqlite

' The tests share the program's globals (Module1, Module2, EZP) and its files, so they run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The program keeps EzTrends.mdb, Preferences.xml and DataFolder.CFG beside its exe
''' (Application.StartupPath). The tests run as their own program (xunit v3), so that is the test
''' output folder; each test starts there from the shipped schema, and copies of the data files in tests/data go to a temporary folder.
''' </summary>
Public Module TestSupport
    Public ReadOnly SourceDir As String = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../"))
    Public ReadOnly StartDir As String = Application.StartupPath & "/"
    Public WorkDir As String

    ''' <summary>A fresh database from the schema, no settings, no data folder, an empty work folder.</summary>
    Public Sub FreshProgramFolder()
        For Each f As String In New String() {"EzTrends.mdb", "newEzTrends.mdb", "Preferences.xml", "DataFolder.CFG"}
            File.Delete(StartDir & f)
        Next
        Using cn As New SqliteConnection("Data Source=" & StartDir & "EzTrends.mdb")
            cn.Open()
            Using cmd As New SqliteCommand(File.ReadAllText(SourceDir & "../src/EzTrends.mdb.sql"), cn)
                cmd.ExecuteNonQuery()
            End Using
        End Using
        EZP.Load()
        WorkDir = Path.Combine(Path.GetTempPath(), "eztrends-test-" & Guid.NewGuid().ToString("N")) & "/"
        Directory.CreateDirectory(WorkDir)
        ApplicationDir = StartDir
        PlotDB = False
        PlotCSV = False
        DataFolderDir = WorkDir & "Data/"
        Directory.CreateDirectory(DataFolderDir)
    End Sub

    ''' <summary>Copies tests/data/name into the work folder (as newName when given) and returns its path.</summary>
    Public Function DataFile(ByVal name As String, Optional ByVal newName As String = Nothing) As String
        Dim target As String = WorkDir & If(newName, name)
        File.Copy(SourceDir & "data/" & name, target, True)
        Return target
    End Function

    ''' <summary>
    ''' Rows of a table of the program's database, read straight from the SQLite file.
    ''' </summary>
    Public Function DbRows(ByVal sql As String) As DataTable
        Dim dt As New DataTable
        Using cn As New SqliteConnection("Data Source=" & StartDir & "EzTrends.mdb")
            Using da As New SqliteDataAdapter(sql, cn)
                da.Fill(dt)
            End Using
        End Using
        Return dt
    End Function

    ''' <summary>
    ''' Loads flights of tests/data/name into a fresh program folder, as processCmdLine does for a file
    ''' on the command line: frmArchives lists the file's flights, the ones at indexes are selected
    ''' and Load is clicked.
    ''' </summary>
    Public Sub LoadFlights(ByVal name As String, ByVal ParamArray indexes As Integer())
        FreshProgramFolder()
        LoadFlightsKeepingTheProgramFolder(name, indexes)
    End Sub

    ''' <summary>LoadFlights on the program folder as it is, as a new start of the program finds it.</summary>
    Public Sub LoadFlightsKeepingTheProgramFolder(ByVal name As String, ByVal ParamArray indexes As Integer())
        Dim dat As String = DataFile(name)
        frmEzSave1 = New frmEzSave
        frmArchives1 = New frmArchives
        frmArchives1.txtSource.Text = dat
        NewDecomp = New Decomp
        frmArchives1.Show()
        frmArchives1.ExpandDatFile(dat)
        frmArchives1.lstFlights.ClearSelected() ' the list comes up with the last flight selected
        For Each i As Integer In indexes
            frmArchives1.lstFlights.SetSelected(i, True)
        Next
        frmArchives1.CmdLoadFlight.PerformClick()
    End Sub

    ''' <summary>Closes the loaded flight, if any, the way File > Import does (frmMain.StartAction).</summary>
    Public Sub CloseLoadedFlight()
        If MainForm IsNot Nothing AndAlso RawData1 IsNot Nothing AndAlso Not RawData1.IsDisposed Then
            GetType(frmMain).GetMethod("StartAction", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(MainForm, Nothing)
        End If
    End Sub

    ''' <summary>What a test that loaded flights leaves for the next: no flight loaded, no flight list.</summary>
    Public Sub CloseFlights()
        CloseLoadedFlight()
        frmArchives1?.Close()
    End Sub

    ''' <summary>Lets the program's timers and messages run for ms milliseconds, or until until() holds.</summary>
    Public Sub Pump(ByVal ms As Integer, Optional ByVal until As Func(Of Boolean) = Nothing)
        Dim t As DateTime = Now.AddMilliseconds(ms)
        Do While Now < t AndAlso (until Is Nothing OrElse Not until())
            Application.DoEvents()
        Loop
    End Sub
End Module

''' <summary>
''' Looks at the program's forms while a test runs (the program's modal dialogs hold the test's own
''' code until they close): every 50 ms, Look sees each visible form, until StopLooking or Dispose.
''' </summary>
Public MustInherit Class FormWatcher
    Implements IDisposable

    Private WithEvents tick As New Timer With {.Interval = 50}

    Protected Sub New()
        tick.Start()
    End Sub

    Protected MustOverride Sub Look(ByVal f As Form)

    Protected Sub StopLooking()
        tick.Stop()
    End Sub

    Private Sub tick_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles tick.Tick
        For Each f As Form In Application.OpenForms.Cast(Of Form).Where(Function(x) x.Visible).ToList()
            If tick.Enabled Then Look(f)
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        tick.Dispose()
    End Sub
End Class

''' <summary>
''' Answers the program's modal message boxes while a test runs: each box's text is kept in Seen,
''' and it is closed with the next answer queued in Answers (OK/Yes when none is queued).
''' </summary>
Public Class DialogWatcher
    Inherits FormWatcher

    Public ReadOnly Seen As New List(Of String)
    Public ReadOnly Answers As New Queue(Of DialogResult)

    Protected Overrides Sub Look(ByVal f As Form)
        Dim textField As FieldInfo = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
        If textField IsNot Nothing Then
            Seen.Add(CStr(textField.GetValue(f)))
            f.DialogResult = If(Answers.Count > 0, Answers.Dequeue(), DialogResult.OK)
        End If
    End Sub
End Class

''' <summary>
''' Answers the next file dialog while a test runs. Mono's dialog is a form of its own: the file name
''' goes into its name box (the editable ComboBox), then its button (buttonText: "Open", "Save") is clicked.
''' </summary>
Public Class FileDialogAnswer
    Inherits FormWatcher

    Private ReadOnly fileName, buttonText As String

    Public Sub New(ByVal fileName As String, ByVal buttonText As String)
        Me.fileName = fileName
        Me.buttonText = buttonText
    End Sub

    Private Shared Function All(ByVal c As Control) As IEnumerable(Of Control)
        Return c.Controls.Cast(Of Control).SelectMany(Function(k) {k}.Concat(All(k)))
    End Function

    Protected Overrides Sub Look(ByVal f As Form)
        Dim b As Button = All(f).OfType(Of Button).FirstOrDefault(Function(k) k.Text.Replace("&", "") = buttonText)
        If b IsNot Nothing Then
            StopLooking()
            All(f).OfType(Of ComboBox).First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = fileName
            b.PerformClick()
        End If
    End Sub
End Class
