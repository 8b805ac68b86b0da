Imports System.Reflection
Imports System.Runtime.InteropServices

''' <summary>
''' Memory stick: the host's arrival message goes to frmMem as Windows sends it, frmMem opens frmAction,
''' and the store runs through frmAction's own code. No removable drive can exist here (Mono lists none),
''' so the test hands frmAction's OK step the stick folder that its getMemDrive would have found.
''' </summary>
Public Class DeviceTests
    ''' <summary>
    ''' Arrive sets this for each test; Store and the assertions then read the stick files from it.
    ''' </summary>
    Private stick As String

    ''' <summary>
    ''' Prepares a fresh program folder and a stick folder holding two data files, then sends frmMem
    ''' a device-arrival message. The frmAction that frmMem opened last is returned.
    ''' </summary>
    Private Function Arrive() As frmAction
        FreshProgramFolder()
        stick = WorkDir & "stick/"
        Directory.CreateDirectory(stick)
        File.Copy(SourceDir & "data/single.dat", stick & "R1.TELVERIA")
        File.Copy(SourceDir & "data/single4.dat", stick & "R2.TELVERIA")
        Dim mem As New frmMem ' as the splash makes it
        ' dbcc_size and the buffer allocated next agree at 12 bytes; only the size and the
        ' device-interface type are filled.
        Dim hdr As New frmMem.Win32.DEV_BROADCAST_HDR With {.dbcc_size = 12, .dbcc_devicetype = frmMem.Win32.DBT_DEVTYP_DEVICEINTERFACE}
        Dim p As IntPtr = Marshal.AllocHGlobal(12)
        Marshal.StructureToPtr(hdr, p, False)
        Dim m As Message = Message.Create(mem.Handle, frmMem.Win32.WM_DEVICECHANGE, New IntPtr(frmMem.Win32.DBT_DEVICEARRIVAL), p)
        ' WndProc is not public, so reflection calls it. The buffer is freed only after the call
        ' returns, so the header stays readable while WndProc runs.
        GetType(frmMem).GetMethod("WndProc", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(mem, New Object() {m})
        Marshal.FreeHGlobal(p)
        Return Application.OpenForms.OfType(Of frmAction)().Last()
    End Function

    ''' <summary>What btnOK does once getMemDrive has answered: the selected choice runs on the stick.</summary>
    Private Sub Store(ByVal f As frmAction, ByVal mode As String)
        ' First throws when no item's Tag equals mode, so a wrong mode fails the test here. The
        ' item is selected before dealwithJPIfile runs, as btnOK would leave it.
        Dim item As ListViewItem = f.lvwAction.Items.Cast(Of ListViewItem)().First(Function(i) CStr(i.Tag) = mode)
        item.Selected = True
        GetType(frmAction).GetMethod("dealwithJPIfile", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, New Object() {stick, CStr(item.Tag)})
        f.Close()
    End Sub

    <Theory>
    <InlineData("Copy", True, False)>
    <InlineData("Move", False, False)>
    <InlineData("Copy and Decompress", True, True)>
    <InlineData("Move and Decompress", False, True)>
    Public Sub ArrivalStoresTheStickFilesAsTheChoiceSays(ByVal mode As String, ByVal kept As Boolean, ByVal inDb As Boolean)
        ' Seen must stay empty, so a plain store raises no dialog.
        Using w As New DialogWatcher
            Store(Arrive(), mode)
            Assert.Empty(w.Seen)
        End Using
        ' Each file ends up in its aircraft's folder in every mode; kept tells whether the stick
        ' copies remain.
        Assert.True(File.Exists(DataFolderDir & "N12345/R1.TELVERIA"))
        Assert.True(File.Exists(DataFolderDir & "N4CYL/R2.TELVERIA"))
        Assert.Equal(kept, File.Exists(stick & "R1.TELVERIA"))
        Assert.Equal(kept, File.Exists(stick & "R2.TELVERIA"))
        Dim flights As DataTable = DbRows("SELECT a.Aircraft_Name, d.File_Name, d.File_Path, f.Flt_Num FROM FLTFILE f JOIN DATAFILE d ON d.Data_File_ID = f.Data_File_ID JOIN AIRCRAFT a ON a.Aircraft_ID = d.Aircraft_ID ORDER BY f.Flt_Num")
        ' Only the Decompress modes add flights; with plain Copy or Move the join returns no row.
        If Not inDb Then
            Assert.Equal(0, flights.Rows.Count)
            Return
        End If
        ' Flights come ordered by number, so row 4 is flight 103, which must come from R1 in the
        ' N12345 folder.
        Assert.Equal("7 8 101 102 103", String.Join(" ", flights.Rows.Cast(Of DataRow).Select(Function(r) CStr(r("Flt_Num")))))
        Assert.Equal("N12345", flights.Rows(4)("Aircraft_Name"))
        Assert.Equal("R1.TELVERIA", flights.Rows(4)("File_Name"))
        ' Both paths go through GetFullPath, so separators or relative parts cannot cause a
        ' mismatch.
        Assert.Equal(Path.GetFullPath(DataFolderDir & "N12345"), Path.GetFullPath(CStr(flights.Rows(4)("File_Path"))))
    End Sub

    <Fact>
    Public Sub StartTimesKeepTheirMinutesWhereTimeAndDateShareASeparator()
        Dim culture As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
        ' The culture is switched before Arrive so the store runs under it, and Finally restores
        ' it even if the store throws.
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("fi-FI") ' 17.3.2024 16.05.20
        Using w As New DialogWatcher
            Try
                Store(Arrive(), "Copy and Decompress")
            Finally
                Threading.Thread.CurrentThread.CurrentCulture = culture
            End Try
            Assert.Empty(w.Seen)
        End Using
        Dim starts As DataTable = DbRows("SELECT Start_DateTime FROM FLTFILE WHERE Flt_Num = 102")
        ' The stored time is formatted with a fixed pattern, so the check does not depend on the
        ' culture.
        Assert.Equal("2024-03-16 14:30:20", CDate(starts.Rows(0)(0)).ToString("yyyy-MM-dd HH:mm:ss"))
    End Sub

    <Fact>
    Public Sub MoveKeepsTheStickFileWhenTheUserDeclinesTheNewName()
        Dim f As frmAction = Arrive()
        Directory.CreateDirectory(DataFolderDir & "N12345")
        ' The clashing file is placed after Arrive has prepared the fresh program folder.
        File.Copy(SourceDir & "data/single4.dat", DataFolderDir & "N12345/R1.TELVERIA") ' another download
        Using w As New DialogWatcher
            ' The single queued No answers the rename prompt; Single also fails if any other
            ' dialog appeared.
            w.Answers.Enqueue(DialogResult.No)
            Store(f, "Move and Decompress")
            Assert.Contains("will be given a new name", w.Seen.Single())
        End Using
        Assert.True(File.Exists(stick & "R1.TELVERIA"))
        Assert.False(File.Exists(DataFolderDir & "N12345/R1A.TELVERIA"))
        ' Declining leaves no aircraft row for N12345, and the stick file stays even under Move.
        Assert.Equal(0, DbRows("SELECT * FROM AIRCRAFT WHERE Aircraft_Name = 'N12345'").Rows.Count)
        Assert.False(File.Exists(stick & "R2.TELVERIA")) ' the other file is moved as usual
    End Sub
End Class
