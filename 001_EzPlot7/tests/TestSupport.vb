Imports System.Reflection
Imports Mono.Data.Sqlite

' The tests share the program's globals (Module1, Module2, EZP) and its files, so they run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The program keeps EzTrends.mdb, Preferences.xml and DataFolder.CFG beside its exe
''' (Application.StartupPath). Under the test host that is the host's folder, so each test starts
''' there from the shipped schema, and copies of the data files in tests/data go to a temporary folder.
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
End Module

''' <summary>
''' Answers the program's modal message boxes while a test runs: each box's text is kept in Seen,
''' and it is closed with the next answer queued in Answers (OK/Yes when none is queued).
''' </summary>
Public Class DialogWatcher
    Implements IDisposable

    Public ReadOnly Seen As New List(Of String)
    Public ReadOnly Answers As New Queue(Of DialogResult)
    Private WithEvents tick As New Timer With {.Interval = 50}

    Public Sub New()
        tick.Start()
    End Sub

    Private Sub tick_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles tick.Tick
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            Dim textField As FieldInfo = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
            If textField IsNot Nothing AndAlso f.Visible Then
                Seen.Add(CStr(textField.GetValue(f)))
                f.DialogResult = If(Answers.Count > 0, Answers.Dequeue(), DialogResult.OK)
            End If
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        tick.Dispose()
    End Sub
End Class
