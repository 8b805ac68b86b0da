' Lets the user pick a flight data file, decompress it through Decomp, list its flights, and
' record the file and its flights in a Jet database through the shared data adapters.
' SelectDecompFile dispatches on fType to one of three selectors. Each selector that reaches a
' data file ends in ExpandDatFile, which scans the file, fills lstFlights and calls saveData.
' saveData leaves the file's database ID in cur_data_file_id, which writetoFltFileIDArr reads when
' the user loads flights, so a file must be expanded before flights are loaded. Loading fills
' module-level per-flight arrays, then hides this form and opens the main and detail forms. Other
' buttons export each flight to CSV, or write and print the file's configuration header through
' PrintDocument1 and streamToPrint.
Option Strict Off
Option Explicit On
Imports System.Data.OleDb
Imports Microsoft.Win32
Imports System.IO

Namespace EzPlot7._9
Public Class frmArchives

    ' Global Variables for this procedure
    Public fType As FileType
    ''' <summary>
    ''' Folder of the last picked file, used as the next dialog's start folder. While it is empty,
    ''' each selector falls back to its own default folder.
    ''' </summary>
    Public fileOpenInitDir As String = ""
    ''' <summary>
    ''' Created anew by openMainFormandDetailForm on every load and parented to MainForm.
    ''' </summary>
    Private detailform As Form1
    Private csvSelFile As String
    Private csvFileChksum() As Double
    ''' <summary>
    ''' Data_File_ID of the DATAFILE row that saveData matched or inserted for the current file.
    ''' writetoFltFileIDArr uses it to find the aircraft. It keeps its previous value when saveData
    ''' finds no row.
    ''' </summary>
    Private cur_data_file_id As Integer

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

#Region "Windows Event Handler "
    ''' <summary>
    ''' Stores the kind in fType before dispatching, so the open button repeats it later. A value
    ''' outside the three enum members does nothing.
    ''' </summary>
    Public Sub SelectDecompFile(ByVal type As FileType)
        fType = type
        Select Case type
            Case FileType.DAT_CSV
                SelectDATCSVFile(fileOpenInitDir)
            Case FileType.PDB
                SelectPDBFile(fileOpenInitDir)
            Case FileType.STICK
                SelectMemStick(fileOpenInitDir)
        End Select
    End Sub
    ''' <summary>
    ''' Lets the user pick a .DAT or .JPI file and copies it into DataFolderDir plus the aircraft id
    ''' folder, keeping the name or taking a fresh one. It then expands the copy. The picked file
    ''' itself is never modified; only the copy is decompressed and registered.
    ''' </summary>
    Private Sub SelectMemStick(Optional ByVal initDir As String = "")
        Dim MemStickCFGPath, main_dir, CSV_PATH As String
        Dim cur_data_file_path, existing_data_file_path As String
        Dim pFile As Integer
        Dim chkResult As Boolean
        Dim defContent As String

        ' memStick.CFG holds a start folder on its first line. A missing file, an unreadable file
        ' or a folder that does not exist all fall back to the same fixed start location.
        MemStickCFGPath = ApplicationDir + "memStick.CFG"

        ' Clears the list and disables the flight controls before the dialog, so a cancelled pick
        ' leaves an empty form rather than the previous file's flights.
        initStatus(False)

        If IO.File.Exists(MemStickCFGPath) = True Then
            pFile = FreeFile()
            Try
                FileOpen(pFile, MemStickCFGPath, OpenMode.Input, OpenAccess.Read)
                defContent = LineInput(pFile)
                FileClose(pFile)
                If IO.Directory.Exists(defContent) = False Then
                    defContent = "::{20D04FE0-3AEA-1069-A2D8-08002B30309D}"
                End If
            Catch ex As Exception
                defContent = "::{20D04FE0-3AEA-1069-A2D8-08002B30309D}"
            End Try
        Else
            defContent = "::{20D04FE0-3AEA-1069-A2D8-08002B30309D}"
        End If

        Me.OpenFileDialog1.Reset()
        Me.OpenFileDialog1.Title = "Open a Data File"
        ' An explicit initDir, normally the last used folder, takes priority over the configured
        ' one.
        If initDir = "" Then
            Me.OpenFileDialog1.InitialDirectory = defContent
        Else
            Me.OpenFileDialog1.InitialDirectory = initDir
        End If
        Me.OpenFileDialog1.Filter = "Data files (*.DAT; *.JPI)|*.DAT; *.JPI|" & _
        "All Files (*.*)|*.*"
        Me.OpenFileDialog1.RestoreDirectory = True

        If Me.OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            cur_data_file_path = Me.OpenFileDialog1.FileName
            ' A .DAT or .JPI pick is never plotted as CSV, so the shared flag is reset before
            ' decompressing.
            PlotCSV = False
            If Not NewDecomp Is Nothing Then
                NewDecomp = Nothing
            End If
            ' This Decomp is opened on the picked file to read its aircraft id and error state.
            ' ExpandDatFile later reopens the same object on the archived copy.
            NewDecomp = New Decomp
            NewDecomp.SelectFile(cur_data_file_path)

            ' Error Checking
            If NewDecomp.Get_FltState = -1 Then
                ' Get_FltState -1 signals an open failure. If the error text is empty, the state
                ' is not treated as fatal and the copy goes ahead.
                Dim ErrStr As String = NewDecomp.Get_Err
                If Not ErrStr = "" Then
                    MessageBox.Show(ErrStr, "EzTrends", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If
            End If

            ' Start decompression at this point
            main_dir = NewDecomp.Get_AircraftID
            ' The aircraft id names the subfolder, e.g. id N123 gives DataFolderDir & "N123\". No
            ' separator is inserted, so DataFolderDir must end in a backslash, as recordDataFolder
            ' stores it.
            CSV_PATH = DataFolderDir & main_dir & "\"
            If Not IO.Directory.Exists(CSV_PATH) = True Then
                IO.Directory.CreateDirectory(CSV_PATH)
            End If

            ' When the file exists, Dir returns only its file name, so the destination keeps the
            ' picked file's name inside the aircraft folder.
            existing_data_file_path = CSV_PATH & Dir(cur_data_file_path)
            If IO.File.Exists(existing_data_file_path) Then
                ' Same-named files count as the same download only when their download times
                ' match; then the user is asked to overwrite. Otherwise the copy gets a new
                ' suffixed name so both downloads are kept.
                chkResult = compareTwoDataFile(cur_data_file_path, existing_data_file_path)
                If chkResult = True Then
                    'file is exist
                    If MessageBox.Show("""" & existing_data_file_path & """ already exists, overwrite and decompress?", "EzTrends", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                        ' The old copy is deleted first because File.Copy without the overwrite
                        ' flag throws when the target exists.
                        IO.File.Delete(existing_data_file_path)
                        Try
                            IO.File.Copy(cur_data_file_path, existing_data_file_path)
                        Catch ex As Exception
                            MessageBox.Show("Copy file failed.", "EzTrends")
                            Exit Sub
                        End Try
                    Else
                        Exit Sub
                    End If
                Else
                    ' CreateNewFileName reserves the chosen name by creating an empty file there,
                    ' which is why the copy below passes overwrite True. When every suffix is
                    ' taken it returns Nothing.
                    existing_data_file_path = CreateNewFileName(existing_data_file_path)
                    If MessageBox.Show("""" & cur_data_file_path & """ will copy to """ & existing_data_file_path & """ and decompress.", "EzTrends", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
                        Try
                            ' the new name was reserved by an empty file, so overwrite it
                            IO.File.Copy(cur_data_file_path, existing_data_file_path, True)
                        Catch ex As Exception
                            ' Unlike the overwrite branch, execution continues after this message.
                            MessageBox.Show("Copy file failed.", "EzTrends")
                        End Try
                    Else
                        Exit Sub
                    End If
                End If
            Else
                If MessageBox.Show("""" & cur_data_file_path & """ will be copied to """ & existing_data_file_path & """ and decompress.", "EzTrends", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    Try
                        IO.File.Copy(cur_data_file_path, existing_data_file_path)
                    Catch ex As Exception
                        MessageBox.Show("Copy file failed.", "EzTrends")
                    End Try
                Else
                    Exit Sub
                End If
            End If

            ' The box shows the archived copy's path, not the picked one. cmdSaveCSV and
            ' btnPrintConfig read their file from this box.
            txtSource.Text = existing_data_file_path
            Me.Refresh()
            ' The next dialog reopens in the folder the file was picked from, not in the archive
            ' folder.
            fileOpenInitDir = System.IO.Path.GetDirectoryName(cur_data_file_path)
            ExpandDatFile(existing_data_file_path)
        End If
    End Sub
    ''' <summary>
    ''' Two files count as the same download when Decomp reports equal download-time strings for
    ''' both; two empty strings also compare equal.
    ''' </summary>
    Private Function compareTwoDataFile(ByVal cFile As String, ByVal eFile As String) As Boolean
        Dim cDnTime, eDnTime As String

        eDnTime = getDownloadTime(eFile)
        cDnTime = getDownloadTime(cFile)

        If eDnTime = cDnTime Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Uses its own short-lived Decomp, so the shared NewDecomp is left untouched.
    ''' </summary>
    Private Function getDownloadTime(ByVal dataFile As String) As String
        Dim NewDecomp As New Decomp
        NewDecomp.SelectFile(dataFile)
        Dim resultStr As String = NewDecomp.get_dnTime
        Return resultStr
    End Function
    ''' <summary>
    ''' Finds the first free name of the form folder, base name, suffix, ".JPI", trying no suffix,
    ''' then A..Z, then AA..AZ, 53 candidates in all. Each candidate is opened with CreateNew, which
    ''' fails when the file exists, so the winning name is reserved as an empty file in one step.
    ''' Any exception, not only an existing file, moves on to the next suffix. Example: with X.JPI
    ''' and XA.JPI present the result is XB.JPI. The original extension is always replaced by .JPI.
    ''' </summary>
    Private Function CreateNewFileName(ByVal eFile As String) As String
        Dim new_NameStr_ext As String

        Dim NameStr As String = "R"
        Dim ext As String = ".JPI"
        Dim fs As System.IO.FileStream
        Dim NewNameStr As String
        Dim editor As String
        Dim stringEntry As Boolean = True
        Dim cnt As Integer = 0

        NameStr = System.IO.Path.Combine(System.IO.Path.GetDirectoryName(eFile), System.IO.Path.GetFileNameWithoutExtension(eFile))

        While (stringEntry = True)
            Select Case cnt
                Case 0
                    editor = ""
                Case 1 To 26
                    ' cnt 1..26 maps to Chr(65)..Chr(90), i.e. A..Z.
                    editor = Chr(64 + cnt)
                Case 27 To 52
                    ' cnt 27..52 maps to A followed by a letter: 27 gives AA and 52 gives AZ.
                    editor = "A" + Chr(64 + cnt - 26)
                Case Else
                    ' After 53 taken names the user is warned and control jumps to done. There
                    ' new_NameStr_ext, never assigned, is returned as Nothing.
                    MessageBox.Show("Remove multiple flight files named: " + NameStr + "*" + ext)
                    stringEntry = False
                    GoTo done
            End Select

            NewNameStr = NameStr & editor & ext
            Try
                fs = New System.IO.FileStream(NewNameStr, IO.FileMode.CreateNew, IO.FileAccess.ReadWrite)
                fs.Close()
                stringEntry = False
            Catch ex As Exception
                cnt = cnt + 1
                stringEntry = True
            End Try
        End While

        Return NewNameStr
done:
        Return new_NameStr_ext
    End Function
    ''' <summary>
    ''' Opens a .DAT, .CSV or .JPI file where it lies, without copying it. CSV files skip
    ''' decompression and go straight to plotting; the others are expanded and registered.
    ''' </summary>
    Private Sub SelectDATCSVFile(Optional ByVal initDir As String = "")

        initStatus(False)

        OpenFileDialog1.Reset()
        OpenFileDialog1.Title = "Open a Data File"
        If initDir <> "" Then
            OpenFileDialog1.InitialDirectory = initDir
        Else
            ' Without a last-used folder, the dialog starts in the data folder.
            OpenFileDialog1.InitialDirectory = DataFolderDir
        End If
        OpenFileDialog1.Filter = "Data files (*.DAT; *.CSV; *.JPI)|*.DAT; *.CSV; *.JPI|" & _
            "All files (*.*)|*.*"
        OpenFileDialog1.RestoreDirectory = True

        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            Dim OpenedFileName As String = OpenFileDialog1.FileName

            ' The test matches only the exact spellings .csv or .CSV, anywhere in the full path.
            If (OpenedFileName.IndexOf(".csv") <> -1) Or (OpenedFileName.IndexOf(".CSV") <> -1) Then
                PlotCSV = True
            Else
                PlotCSV = False
            End If
            txtSource.Text = OpenedFileName

            Me.Refresh()
            If PlotCSV = False Then
                If Not NewDecomp Is Nothing Then
                    NewDecomp = Nothing
                End If
                NewDecomp = New Decomp
                ' ExpandDatFile calls SelectFile itself, so a fresh Decomp instance is all it
                ' needs here.
                ExpandDatFile(OpenedFileName)
            Else
                doPlotCSV(OpenedFileName)
            End If
            ' Set after the work returns, so an early error exit inside ExpandDatFile still
            ' updates the start folder.
            fileOpenInitDir = System.IO.Path.GetDirectoryName(OpenedFileName)
        End If
    End Sub
    ''' <summary>
    ''' Asks for the PDB folder once and stores it in palmUser.CFG, then lets the user pick a .PDB
    ''' file. It expects a .JPI with the same base name beside the PDB and moves that .JPI into
    ''' DataFolderDir plus the aircraft id folder before expanding it.
    ''' </summary>
    Private Sub SelectPDBFile(Optional ByVal initDir As String = "")
        Dim filename, filename1, filename2 As String
        Dim idx, pFile1 As Integer
        Dim userDefFN, palmUserCFG As String

        initStatus(False)
        palmUserCFG = ApplicationDir + "palmUser.CFG"
        ' Once palmUser.CFG exists, the folder browser is not shown again; deleting the file
        ' brings it back.
        If IO.File.Exists(palmUserCFG) Then
            pFile1 = FreeFile()
            FileOpen(pFile1, palmUserCFG, OpenMode.Input)
            userDefFN = LineInput(pFile1)
            FileClose(pFile1)
        Else
            Dim fof As New System.Windows.Forms.FolderBrowserDialog()
            fof.Description = "Find Location of .PDB files: " & vbCrLf & "Select ""Palm\MyName\BackUp\"" subdirectory and Click OK."
            fof.ShowNewFolderButton = False
            fof.RootFolder = Environment.SpecialFolder.MyComputer
            If fof.ShowDialog() = Windows.Forms.DialogResult.OK Then
                userDefFN = fof.SelectedPath
                Me.Refresh()
                pFile1 = FreeFile()
                ' Print writes the path without a line break, and LineInput above still reads it
                ' back as the first line.
                FileOpen(pFile1, palmUserCFG, OpenMode.Output)
                Print(pFile1, userDefFN)
                FileClose(pFile1)
            Else
                MessageBox.Show("Sorry, You did not find the palm data files directory.", "EzTrends")
                Exit Sub
            End If
        End If

        'PALM Device
        OpenFileDialog1.Reset()
        OpenFileDialog1.Title = "Open a PDB File"
        If initDir = "" Then
            OpenFileDialog1.InitialDirectory = userDefFN
        Else
            OpenFileDialog1.InitialDirectory = initDir
        End If
        OpenFileDialog1.Filter = "PDB files (* .PDB)|*.PDB|" & _
            "All files (*.*)|*.*"
        OpenFileDialog1.RestoreDirectory = True

        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            PlotCSV = False
            filename = OpenFileDialog1.FileName
            Me.Refresh()
            If Not NewDecomp Is Nothing Then
                NewDecomp = Nothing
            End If
            NewDecomp = New Decomp
            ' The Decomp is opened on the .PDB itself to get the aircraft id that names the
            ' destination folder.
            NewDecomp.SelectFile(filename)

            ' Error Checking
            If NewDecomp.Get_FltState = -1 Then
                Dim ErrStr As String = NewDecomp.Get_Err
                If Not ErrStr = "" Then
                    MessageBox.Show(ErrStr, "EzTrends", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If
            End If

            idx = filename.LastIndexOf(".")
            ' Swaps the extension for the sibling file, e.g. C:\B\X.PDB becomes C:\B\X.JPI.
            filename1 = filename.Substring(0, idx) & ".JPI"


            'Storage device
            idx = filename1.LastIndexOf("\")
            filename2 = DataFolderDir & NewDecomp.Get_AircraftID & "\"
            If Not IO.Directory.Exists(filename2) = True Then
                IO.Directory.CreateDirectory(filename2)
            End If

            ' idx is the last backslash of the .JPI path, so only its file name is appended, e.g.
            ' DataFolderDir & "N123\" & "X.JPI".
            filename = filename2 & filename1.Substring(idx + 1)
            If IO.File.Exists(filename) = True Then
                If MessageBox.Show("""" & filename & """ already exists, overwrite?", "EzTrends", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    IO.File.Delete(filename)
                    ' Move, not copy: after this the .JPI no longer sits beside the PDB.
                    IO.File.Move(filename1, filename)
                Else
                    Exit Sub
                End If
            Else
                IO.File.Move(filename1, filename)
            End If

            txtSource.Text = filename
            Me.Refresh()
            ' Read back from the dialog because filename now holds the destination path, not the
            ' PDB's.
            fileOpenInitDir = System.IO.Path.GetDirectoryName(OpenFileDialog1.FileName)
            ExpandDatFile(filename)
        End If
    End Sub
    ''' <summary>
    ''' flg False disables the flight controls, empties the list and the source box and greys the
    ''' hint labels. True enables the controls and turns the labels black. Both reset the status
    ''' text and the progress bar.
    ''' </summary>
    Private Sub initStatus(ByVal flg As Boolean)
        lstFlights.Enabled = flg
        btnSelectAll.Enabled = flg
        btnClearAll.Enabled = flg
        CmdLoadFlight.Enabled = flg
        cmdSaveCSV.Enabled = flg
        lblstatus.Text = ""
        ProgressBar1.Value = 0
        If flg = False Then
            lstFlights.Items.Clear()
            txtSource.Text = ""
            lblSelectAll.ForeColor = Color.DarkGray
            lblClearAll.ForeColor = Color.DarkGray
            lblNote.ForeColor = Color.DarkGray
        Else
            lblSelectAll.ForeColor = Color.Black
            lblClearAll.ForeColor = Color.Black
            lblNote.ForeColor = Color.Black
        End If
    End Sub
    ''' <summary>
    ''' Loads header values from NewDecomp into shared globals and scans the file into one flight
    ''' line per CRLF. It then lists the lines, selects the last one and records the file and its
    ''' flights in the database. The caller must already have assigned a Decomp instance to
    ''' NewDecomp. datFile is untyped and passed straight to SelectFile.
    ''' </summary>
    Public Sub ExpandDatFile(ByVal datFile)

        Dim FltStateStr As String
        Dim FltStrs() As String
        Dim ErrStr As String
        Dim Flt_Info_Arr() As String
        Dim i, Flt_Arr_Index As Integer
        Dim lastId As Integer = 0

        NewDecomp.SelectFile(datFile)

        ' Error Checking
        If NewDecomp.Get_FltState = -1 Then
            ErrStr = NewDecomp.Get_Err
            If Not ErrStr = "" Then
                MessageBox.Show(ErrStr, "EzTrends", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
        End If

        ' get values from Decomp 
        ModelNum = NewDecomp.Get_Model
        ' These globals describe the current file; they are set even when the scan below finds no
        ' flights.
        SWVer = VersionFormat(NewDecomp.Get_SW_Version)
        BuildNum = NewDecomp.Get_BuildNum
        BetaNum = NewDecomp.Get_BetaNum
        AircraftID = NewDecomp.Get_AircraftID
        EngUnit = NewDecomp.Get_EngDeg
        CreatedWith = NewDecomp.get_v

        '-- Here scan the file
        FltStateStr = NewDecomp.ScanFile()
        ' An empty scan result is fatal only when Decomp also supplies error text. Otherwise
        ' execution falls through and ends in the no-data message.
        If FltStateStr = "" Then
            ErrStr = NewDecomp.Get_Err
            If Not ErrStr = "" Then
                MessageBox.Show(ErrStr, "EzTrends", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
        End If

        ' Splitting on CRLF yields empty pieces, e.g. after a trailing line break. Those are
        ' skipped, and the non-empty lines are packed to the front of Flt_Info_Arr, with lastId
        ' counting them.
        FltStrs = Split(FltStateStr, vbCrLf)
        ReDim Flt_Info_Arr(UBound(FltStrs))

        For i = 0 To UBound(FltStrs)
            ' In VB a String compared with Nothing using = also matches the empty string, so this
            ' test drops empty lines.
            If Not FltStrs(i) = Nothing Then
                AddFlighttoListBox(FltStrs(i))
                Flt_Info_Arr(lastId) = FltStrs(i)
                Flt_Arr_Index = lastId
                lastId = lastId + 1
            End If
        Next

        If lstFlights.Items.Count = 0 Then
            MessageBox.Show("File """ & datFile & """ has no data!", "EzTrends")
            initStatus(False)
        Else
            initStatus(True)
            ' Flt_Arr_Index is the last filled slot. Every stored line was also added to the list
            ' in the same order, so it is also the newest flight's list position, and that flight
            ' is preselected.
            lstFlights.SetSelected(Flt_Arr_Index, True)
            ' Trims the array to the flights kept, e.g. three lines plus a trailing empty piece
            ' give UBound 3 before this line and 2 after it.
            ReDim Preserve Flt_Info_Arr(lastId - 1)
            ' Registration runs after the list is filled, so a database error is reported while
            ' the flights stay listed.
            saveData(datFile, AircraftID, Flt_Info_Arr, ModelNum)
        End If
    End Sub
    ''' <summary>
    ''' Re-joins a normal flight line word by word, inserting "@ " before the fourth word; lines
    ''' containing BAD or EMPTY are listed unchanged. Every word gets a trailing space, e.g. "a b c
    ''' d" becomes "a b c @ d ". TakeOutSign later strips the inserted marker.
    ''' </summary>
    Private Sub AddFlighttoListBox(ByVal flight_str As String)
        Dim str, abv As String
        Dim retrunStr() As String
        Dim i As Integer
        Dim delims() As Char = {" "c}

        If (flight_str.IndexOf("BAD") = -1) And (flight_str.IndexOf("EMPTY") = -1) Then
            retrunStr = flight_str.Split(delims)
            str = ""
            For i = 0 To retrunStr.Length - 1
                abv = retrunStr(i)
                If i = 3 Then
                    str = str & "@ " & abv & " "
                Else
                    str = str & abv & " "
                End If
            Next
            lstFlights.Items.Add(str)
        Else
            lstFlights.Items.Add(flight_str)
        End If
    End Sub
    ''' <summary>
    ''' Upserts in three stages on one open connection: AIRCRAFT by name, DATAFILE by file name
    ''' within that aircraft, then one FLTFILE row per flight not yet stored for that aircraft. Each
    ''' upsert runs an UPDATE that writes the same values back and inserts only when zero rows were
    ''' affected, then re-selects to read the generated ID. Any exception shows a message and skips
    ''' the remaining stages; Finally always closes the connection.
    ''' </summary>
    Private Sub saveData(ByVal dataFile As String, ByVal AircraftName As String, ByVal FltArr() As String, ByVal local_model As String)
        Dim file_path_string As String
        Dim file_name_string As String
        Dim i, aircraft_id As Integer

        ' Splits at the last backslash: C:\Data\N123\X.JPI gives the name X.JPI and the path
        ' C:\Data\N123, without a trailing backslash.
        Dim index As Integer = dataFile.LastIndexOf("\")
        file_name_string = dataFile.Substring(index + 1)
        file_path_string = dataFile.Substring(0, index)

        Dim local_AircraftName As String = AircraftName

        Try
            cnEzTrendsDB.Open()

            ' Add Aircraft_Name
            Dim rowsAffected As Integer
            ' Setting the name to itself serves only as an existence test, read through the
            ' affected-row count.
            daAIRCRAFT.UpdateCommand.CommandText = "update AIRCRAFT set Aircraft_Name = ? where Aircraft_Name = ?"
            daAIRCRAFT.UpdateCommand.Parameters.Clear()
            ' OleDb binds ? markers by position, not by parameter name, so the order of the
            ' AddWithValue calls must follow the markers. If() turns a Nothing name into an empty
            ' string.
            daAIRCRAFT.UpdateCommand.Parameters.AddWithValue("Aircraft_Name", If(AircraftName, ""))
            daAIRCRAFT.UpdateCommand.Parameters.AddWithValue("Original_Aircraft_Name", If(AircraftName, ""))
            rowsAffected = daAIRCRAFT.UpdateCommand.ExecuteNonQuery()
            If rowsAffected = 0 Then
                daAIRCRAFT.InsertCommand.CommandText = "insert into AIRCRAFT(Aircraft_Name) values (?)"
                daAIRCRAFT.InsertCommand.Parameters.Clear()
                daAIRCRAFT.InsertCommand.Parameters.AddWithValue("Aircraft_Name", If(AircraftName, ""))
                daAIRCRAFT.InsertCommand.ExecuteNonQuery()
            End If

            ' Query AIRCRAFT_ID
            Dim dsAIRCRAFT1 As New dsAIRCRAFT
            Dim drAIRCRAFT As dsAIRCRAFT.AIRCRAFTRow
            daAIRCRAFT.SelectCommand.CommandText = "Select * from AIRCRAFT where Aircraft_Name = ?"
            daAIRCRAFT.SelectCommand.Parameters.Clear()
            daAIRCRAFT.SelectCommand.Parameters.AddWithValue("Aircraft_Name", If(AircraftName, ""))
            daAIRCRAFT.Fill(dsAIRCRAFT1)
            ' When no AIRCRAFT row comes back, aircraft_id stays 0 and the DATAFILE statements
            ' below use 0.
            If dsAIRCRAFT1.AIRCRAFT.Rows.Count >= 1 Then
                drAIRCRAFT = dsAIRCRAFT1.AIRCRAFT.Rows(0)
                aircraft_id = drAIRCRAFT.Aircraft_ID
            End If

            ' Add File_Path & File_Name & Aircraft_ID
            daDATAFILE.UpdateCommand.CommandText = "update DATAFILE set File_Name = ?, Aircraft_ID = " + aircraft_id.ToString + ", File_Path = ?, EDM_Model = ? where File_Name = ? and Aircraft_ID = " & aircraft_id.ToString
            daDATAFILE.UpdateCommand.Parameters.Clear()
            daDATAFILE.UpdateCommand.Parameters.AddWithValue("File_Name", file_name_string)
            daDATAFILE.UpdateCommand.Parameters.AddWithValue("File_Path", file_path_string)
            daDATAFILE.UpdateCommand.Parameters.AddWithValue("EDM_Model", If(local_model, ""))
            daDATAFILE.UpdateCommand.Parameters.AddWithValue("Original_File_Name", file_name_string)
            rowsAffected = daDATAFILE.UpdateCommand.ExecuteNonQuery()
            If rowsAffected = 0 Then
                daDATAFILE.InsertCommand.CommandText = "insert into DATAFILE(File_Name, Aircraft_ID, File_Path, EDM_Model)values (?, " + aircraft_id.ToString + ", ?, ?)"
                daDATAFILE.InsertCommand.Parameters.Clear()
                daDATAFILE.InsertCommand.Parameters.AddWithValue("File_Name", file_name_string)
                daDATAFILE.InsertCommand.Parameters.AddWithValue("File_Path", file_path_string)
                daDATAFILE.InsertCommand.Parameters.AddWithValue("EDM_Model", If(local_model, ""))
                daDATAFILE.InsertCommand.ExecuteNonQuery()
            End If
            Dim dsDATAFILE1 As New dsDATAFILE
            Dim drDATAFILE As dsDATAFILE.DATAFILERow
            daDATAFILE.SelectCommand.CommandText = "select * from DATAFILE where File_Name = ? and Aircraft_ID =" & aircraft_id.ToString
            daDATAFILE.SelectCommand.Parameters.Clear()
            daDATAFILE.SelectCommand.Parameters.AddWithValue("File_Name", file_name_string)
            daDATAFILE.Fill(dsDATAFILE1)
            ' When no row comes back, cur_data_file_id keeps its previous value.
            If dsDATAFILE1.DATAFILE.Rows.Count >= 1 Then
                drDATAFILE = dsDATAFILE1.DATAFILE.Rows(0)
                cur_data_file_id = drDATAFILE.Data_File_ID
            End If


            ' Add individual flight info to FLTFILE
            Dim info_exist_flg As Boolean
            For i = 0 To FltArr.Length - 1
                ' A flight already stored under any data file of this aircraft is skipped, so
                ' re-importing the same file, or a renamed copy of it, adds no duplicate flights.
                info_exist_flg = checkFltInfoExistence(FltArr(i), aircraft_id)
                If info_exist_flg = False Then
                    saveFltInfo(cur_data_file_id, FltArr(i))
                End If
            Next
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Save Data", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            cnEzTrendsDB.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Returns True when some FLTFILE row with exactly this Flt_Info text belongs to a DATAFILE of
    ''' the given aircraft. It loads every row with that text, then checks each row's Data_File_ID
    ''' against DATAFILE with one query per row, stopping at the first hit. The same text under
    ''' another aircraft does not count. A database error is shown and yields False, so the caller
    ''' goes on to insert.
    ''' </summary>
    Private Function checkFltInfoExistence(ByVal local_flt_info As String, ByVal local_aircraft_id As Integer) As Boolean

        ' If flt_info found is same return false 
        Dim existence_flag As Boolean = False
        Dim dsFLTFLE1 As New dsFLTFILE
        Dim drFLTFILE As dsFLTFILE.FLTFILERow
        Try
            'check flt_info in FLTFILE table
            daFLTFILE.SelectCommand.CommandText = "select * from FLTFILE where Flt_Info = ?"
            daFLTFILE.SelectCommand.Parameters.Clear()
            daFLTFILE.SelectCommand.Parameters.AddWithValue("Flt_Info", local_flt_info)
            daFLTFILE.Fill(dsFLTFLE1)
            Dim FltFile_rows_count As Integer = dsFLTFLE1.FLTFILE.Rows.Count
            ' if flt_info is included in FLTFILE 
            If FltFile_rows_count < 1 Then
                existence_flag = False
            Else
                ' check all data_file_id match with aircraft_id

                Dim data_file_id(FltFile_rows_count - 1) As Integer
                Dim i As Integer
                For i = 0 To FltFile_rows_count - 1
                    drFLTFILE = dsFLTFLE1.FLTFILE.Rows(i)
                    data_file_id(i) = drFLTFILE.Data_File_ID
                    ' check one data_file_id to find if current aircraft for this data_file_id  
                    Dim dsDATAFILE1 As New dsDATAFILE
                    ' Overwrites the shared daDATAFILE select text. saveData and
                    ' writetoFltFileIDArr each set their own text again before using it.
                    daDATAFILE.SelectCommand.CommandText = "select * from DATAFILE where Aircraft_ID = " + local_aircraft_id.ToString + " and Data_File_ID = " + data_file_id(i).ToString
                    daDATAFILE.SelectCommand.Parameters.Clear()
                    daDATAFILE.Fill(dsDATAFILE1)
                    Dim DataFile_rows_count As Integer = dsDATAFILE1.DATAFILE.Rows.Count
                    If DataFile_rows_count >= 1 Then
                        existence_flag = True
                        GoTo alldone
                    End If
                Next
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Check Flight Existence")
        End Try
alldone:
        Return existence_flag
    End Function
    ''' <summary>
    ''' Builds and runs one FLTFILE INSERT for a parsed flight. Flt_Info is bound as the only ?
    ''' parameter, while the numbers, the duration and the start time are written into the SQL text,
    ''' the time as a Jet #...# date literal.
    ''' </summary>
    Private Sub saveFltInfo(ByVal cur_file_id As Integer, ByVal cur_flt_info As String)
        Dim ins_Str, separator As String
        Dim read_datetime, day_str As String

        ' BAD and EMPTY lines are listed but never stored, so parseFltInfo receives only
        ' well-formed lines.
        If (cur_flt_info.IndexOf("BAD") <> -1) Or (cur_flt_info.IndexOf("EMPTY") <> -1) Then
            Exit Sub
        End If

        Dim oneFlt As FltData = parseFltInfo(cur_flt_info)
        Dim slash_str As String = "/"

        ' Jet date literals between # marks are built with "/" in month-first order, e.g.
        ' "MM/dd/yyyy HH:mm:ss", whatever the culture's separator and order.
        separator = Threading.Thread.CurrentThread.CurrentCulture.DateTimeFormat.DateSeparator.ToString()
        ' Both branches format the time the same way with the invariant culture, month first: the
        ' third day of the second month gives 02/03, never 03/02.
        If separator <> slash_str Then

            read_datetime = oneFlt.flt_datetime.ToString("MM/dd/yyyy HH:mm:ss", Globalization.CultureInfo.InvariantCulture)


            ' CStr(flt_duration) follows the current culture, so a comma decimal separator ends up
            ' inside the quoted Flt_Duration value.
            ins_Str = "insert into FLTFILE(Data_File_ID, Flt_Info,Flt_Num, Flt_Interval, Flt_Duration, Start_DateTime)values ( " & cur_file_id.ToString & ", ?, " & oneFlt.flt_num.ToString & ", " & oneFlt.flt_interval.ToString & ", '" & CStr(oneFlt.flt_duration) & "', #" & read_datetime & "#)"
        Else
            ins_Str = "insert into FLTFILE(Data_File_ID, Flt_Info,Flt_Num, Flt_Interval, Flt_Duration, Start_DateTime)values ( " & cur_file_id.ToString & ", ?, " & oneFlt.flt_num.ToString & ", " & oneFlt.flt_interval.ToString & ", '" & CStr(oneFlt.flt_duration) & "', #" & oneFlt.flt_datetime.ToString("MM/dd/yyyy HH:mm:ss", Globalization.CultureInfo.InvariantCulture) & "#)"
        End If

        'extreme case
        read_datetime = oneFlt.flt_datetime.ToString()
        ' Right takes the last four characters: text ending "9:05:00 p.m." gives "p.m.", and the
        ' literal becomes "...9:05:00 pm".
        day_str = Microsoft.VisualBasic.Right(read_datetime, 4)
        If day_str = "a.m." Or day_str = "A.M." Then
            day_str = "am"
            read_datetime = read_datetime.Substring(0, read_datetime.Length - 4) & day_str
            ins_Str = "insert into FLTFILE(Data_File_ID, Flt_Info,Flt_Num, Flt_Interval, Flt_Duration, Start_DateTime)values ( " & cur_file_id.ToString & ", ?, " & oneFlt.flt_num.ToString & ", " & oneFlt.flt_interval.ToString & ", '" & CStr(oneFlt.flt_duration) & "', #" & read_datetime & "#)"
        ElseIf day_str = "p.m." Or day_str = "P.M." Then
            day_str = "pm"
            read_datetime = read_datetime.Substring(0, read_datetime.Length - 4) & day_str
            ins_Str = "insert into FLTFILE(Data_File_ID, Flt_Info,Flt_Num, Flt_Interval, Flt_Duration, Start_DateTime)values ( " & cur_file_id.ToString & ", ?, " & oneFlt.flt_num.ToString & ", " & oneFlt.flt_interval.ToString & ", '" & CStr(oneFlt.flt_duration) & "', #" & read_datetime & "#)"
        End If


        ' Runs on the connection saveData opened. A failure is shown for that flight only, and
        ' saveData's loop carries on.
        Try
            daFLTFILE.InsertCommand.CommandText = ins_Str
            daFLTFILE.InsertCommand.Parameters.Clear()
            daFLTFILE.InsertCommand.Parameters.AddWithValue("Flt_Info", cur_flt_info)
            daFLTFILE.InsertCommand.ExecuteNonQuery()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Save Flight Info")
        End Try
    End Sub
    ''' <summary>
    ''' Parses a space-separated flight line: word 0 holds the flight number between # and -, word 1
    ''' the duration, word 3 the interval, and words 5 onward the start date and time. For example,
    ''' a first word "#12-" gives flight 12, and a word 3 of "6" gives interval 6.
    ''' </summary>
    Private Function parseFltInfo(ByVal flt_info As String) As FltData
        Dim oneFlt As FltData
        Dim date_str As String = ""
        Dim j, index_1, index_2 As Integer
        Dim strs() As String
        Dim v_str, dur_str, itv_str As String


        strs = Split(flt_info, " ")
        v_str = strs(0)
        index_1 = v_str.IndexOf("#")
        index_2 = v_str.IndexOf("-")
        ' Takes the text strictly between the first # and the first -, so "#12-" yields "12".
        ' Without both marks, Substring throws back to the caller.
        v_str = v_str.Substring(index_1 + 1, index_2 - index_1 - 1)
        oneFlt.flt_num = Convert.ToInt32(v_str)

        dur_str = strs(1)
        oneFlt.flt_duration = CDbl(dur_str)

        itv_str = strs(3)
        oneFlt.flt_interval = Convert.ToInt32(itv_str)

        ' Re-joins the date and time words with single spaces; ToDateTime ignores the trailing
        ' space left behind.
        For j = 5 To strs.Length - 1
            date_str = date_str & Trim(strs(j)) & " "
        Next j

        ' An unparsable date is swallowed and leaves flt_datetime at DateTime's default value,
        ' which then goes into the INSERT.
        Try
            oneFlt.flt_datetime = Convert.ToDateTime(date_str)
        Catch ex As Exception

        End Try

        Return oneFlt
    End Function
    ''' <summary>
    ''' Cuts file_path back to its folder, trailing backslash included, and writes that as the only
    ''' line of ApplicationDir &amp; CFG_name. For DataFolder.CFG it also updates DataFolderDir. The
    ''' kept backslash is what lets the selectors append an aircraft folder name directly.
    ''' </summary>
    Private Sub recordDataFolder(ByVal file_path As String, ByVal CFG_name As String)
        Dim pFile As Integer
        Dim CFGFullPath As String

        Dim idx As Integer = file_path.LastIndexOf("\")
        file_path = file_path.Substring(0, idx + 1)

        If CFG_name = "DataFolder.CFG" Then
            DataFolderDir = file_path
        End If

        pFile = FreeFile()
        CFGFullPath = ApplicationDir & CFG_name
        FileOpen(pFile, CFGFullPath, OpenMode.Output, OpenAccess.Write)
        PrintLine(pFile, file_path)
        ' FileClose with no argument closes every file opened with FileOpen, not only pFile.
        FileClose()

    End Sub
    ''' <summary>
    ''' Repeats the last source kind, reopening the dialog in the last used folder.
    ''' </summary>
    Private Sub btnOpenFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpenFile.Click
        SelectDecompFile(fType)
    End Sub
    Private Sub menuFileOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuFileOpen.Click
        btnOpenFile.PerformClick()
    End Sub
    Private Sub cmdBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBack.Click
        Me.Close()
    End Sub
    Private Sub menuBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuBack.Click
        cmdBack.PerformClick()
    End Sub
    ''' <summary>
    ''' Closing this form shows frmEzSave1 again.
    ''' </summary>
    Private Sub frmArchives_Closed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        frmEzSave1.Show()
    End Sub
    ''' <summary>
    ''' Runs the PDB selector with its default start folder.
    ''' </summary>
    Private Sub menuSelectPalm_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        SelectPDBFile()
    End Sub
    ''' <summary>
    ''' Scans the .PDB byte by byte for the sequence $U, and copies from the $ onward into a .DAT of
    ''' the same base name. It copies 4096-byte blocks and drops 8 bytes after each block. Returns
    ''' False when the extension is not .PDB or the marker scan throws.
    ''' </summary>
    Private Function DecompressPalm(ByVal p_path As String) As Boolean
        Dim oneByte As Byte
        Dim inFile As Integer
        Dim writer As BinaryWriter
        Dim dat_ext As String = ".DAT"
        Dim pdb_ext As String = ".PDB"
        Dim file_stream As FileStream
        Dim pdb_inFile2 As String
        Dim ii, jj, buf_size, discard_size, buf_changed As Integer
        Dim endflg As Boolean = False
        Dim ret As Boolean = False

        buf_size = 4096
        discard_size = 8
        buf_changed = 0

        Dim i As Integer
        i = p_path.LastIndexOf(".")
        ' The extension test is case-sensitive, so only an upper-case .PDB passes.
        If Not p_path.Substring(i) = pdb_ext Then
            MessageBox.Show(p_path & " is not a correct palm file.")
            Return endflg
        End If

        pdb_inFile2 = p_path.Substring(0, i) & dat_ext
        inFile = FreeFile()
        ' Read one byte at a time
        Try
            FileOpen(inFile, p_path, OpenMode.Binary, OpenAccess.Read)
            Do While Not EOF(inFile)
                FileGet(inFile, oneByte)
                buf_changed += 1
                ' Matching the three bytes $, U and comma in turn leaves Seek at the 1-based
                ' position just after the comma.
                If Convert.ToChar(oneByte) = "$" Then
                    FileGet(inFile, oneByte)
                    If Convert.ToChar(oneByte) = "U" Then
                        FileGet(inFile, oneByte)
                        If Convert.ToChar(oneByte) = "," Then
                            i = Seek(inFile)
                            GoTo step2
                        End If
                    End If
                End If
            Loop
        Catch
            MessageBox.Show(p_path & " is not a correct palm file.")
            Return endflg
        End Try
step2:
        file_stream = New FileStream(pdb_inFile2, FileMode.Create, FileAccess.Write)
        writer = New BinaryWriter(file_stream)
        ' Stepping back three bytes from that position lands on the $, so the output starts with
        ' the marker itself.
        i = i - 3
        If i < 0 Then
            MessageBox.Show(p_path & " is not a correct palm file.")
            Return endflg
        End If
        Seek(inFile, i)
        Try
            While Not EOF(inFile)
                ' Each pass copies buf_size bytes and then skips discard_size. Reading past the
                ' end throws; the handler below closes all streams and returns True.
                For ii = 0 To buf_size - 1
                    FileGet(inFile, oneByte)
                    writer.Write(oneByte)
                Next
                For jj = 0 To discard_size - 1
                    FileGet(inFile, oneByte)
                Next
            End While
        Catch
            FileClose(inFile)
            writer.Close()
            file_stream.Close()
            Dim ret1 As Boolean = True
            Return ret1
        End Try
        FileClose(inFile)
        writer.Close()
        file_stream.Close()

        ret = True
        Return ret
    End Function
#End Region

#Region "New Sub Files Reader"
    ''' <summary>
    ''' Sizes the shared per-flight arrays to the selection count and fills plotFileName, FltID,
    ''' FltDuration and Flt_File_ID_Arr for each selected item. It then hides this form and opens
    ''' the plotting forms. A BAD or EMPTY selection stops before any form opens, leaving the arrays
    ''' partly filled. AddFlight is True only when more than one flight is loaded.
    ''' </summary>
    Private Sub cmdLoadFlight_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdLoadFlight.Click
        Dim i, j As Integer
        total_select = lstFlights.SelectedIndices.Count
        If total_select = 0 Then
            MessageBox.Show("Please select a flight.", "EzTrends", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        Else
            ReDim plotFileName(total_select - 1)
            Dim targetoffile(total_select - 1) As Integer
            ReDim FltID(total_select - 1)
            ReDim FFUnit(total_select - 1)
            ReDim RecInterval(total_select - 1)
            ReDim FltDate(total_select - 1)
            ReDim FltTime(total_select - 1)
            ReDim FltDuration(total_select - 1)
            ReDim OATUnit(total_select - 1)
            ReDim Flt_File_ID_Arr(total_select - 1)

            For i = 0 To total_select - 1
                targetoffile(i) = lstFlights.SelectedIndices.Item(i)
                j = targetoffile(i)
                ' The item text is copied here, and TakeOutSign then strips the "@ " that
                ' AddFlighttoListBox inserted.
                plotFileName(i) = lstFlights.Items.Item(j)

                TakeOutSign(plotFileName(i))
                If plotFileName(i).IndexOf("BAD") <> -1 Then
                    MessageBox.Show("Invalid Flight Data.", "EzTrends", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If
                If plotFileName(i).IndexOf("EMPTY") <> -1 Then
                    MessageBox.Show("Empty flight.", "EzTrends", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                Else
                    Dim cur_str As String = plotFileName(i)
                    FltID(i) = findFlightID(plotFileName(i), i)
                    ' From here plotFileName holds the flight number as text instead of the item
                    ' text.
                    plotFileName(i) = CStr(FltID(i))
                    ' cur_str is the item text without the marker; it is used to look up this
                    ' flight's FLTFILE row.
                    Flt_File_ID_Arr(i) = writetoFltFileIDArr(cur_str)
                End If
            Next
        End If
        If total_select = 1 Then
            AddFlight = False
        Else
            AddFlight = True
        End If
        Me.Hide()
        openMainFormandDetailForm()
    End Sub
    ''' <summary>
    ''' Removes the first "@" together with the character after it, so "a b c @ d " becomes "a b c d
    ''' ". Text without "@" is left unchanged.
    ''' </summary>
    Private Sub TakeOutSign(ByRef flt_info_str As String)
        Dim seperater_str As String = "@"
        Dim idx As Integer = flt_info_str.IndexOf(seperater_str)
        If idx <> -1 Then
            flt_info_str = flt_info_str.Substring(0, idx) & flt_info_str.Substring(idx + 2, (flt_info_str.Length - idx - 2))
        End If
    End Sub
    ''' <summary>
    ''' Returns the Flt_File_ID of the FLTFILE row with this exact text whose data file belongs to
    ''' the same aircraft as cur_data_file_id. Errors in the lookups are ignored; with no matching
    ''' row the result is 0.
    ''' </summary>
    Private Function writetoFltFileIDArr(ByVal flt_info_str As String) As Integer
        Dim aircraft_id As Integer
        Dim dsDATAFILE1 As New dsDATAFILE
        Dim drDATAFILE As dsDATAFILE.DATAFILERow
        Try
            daDATAFILE.SelectCommand.CommandText = "select * from DATAFILE where Data_File_ID = " + cur_data_file_id.ToString
            daDATAFILE.SelectCommand.Parameters.Clear()
            daDATAFILE.Fill(dsDATAFILE1)
            drDATAFILE = dsDATAFILE1.DATAFILE.Rows(0)
            aircraft_id = drDATAFILE.Aircraft_ID
        Catch ex As Exception
        End Try

        Dim dsFLTFILE1 As New dsFLTFILE
        Try
            daFLTFILE.SelectCommand.CommandText = "select * from FLTFILE where Flt_Info = ?"
            daFLTFILE.SelectCommand.Parameters.Clear()
            daFLTFILE.SelectCommand.Parameters.AddWithValue("Flt_Info", flt_info_str)
            daFLTFILE.Fill(dsFLTFILE1)
        Catch ex As Exception
        End Try

        Dim drFLTFILE As dsFLTFILE.FLTFILERow
        Dim flt_file_id As Integer
        For Each drFLTFILE In dsFLTFILE1.FLTFILE.Rows
            Dim data_file_id As Integer = drFLTFILE.Data_File_ID
            Dim dsDATAFILE2 As New dsDATAFILE
            Try
                daDATAFILE.SelectCommand.CommandText = "select * from DATAFILE where Data_File_ID = " + data_file_id.ToString
                daDATAFILE.SelectCommand.Parameters.Clear()
                daDATAFILE.Fill(dsDATAFILE2)
            Catch ex As Exception
            End Try
            Dim drDATAFILE2 As dsDATAFILE.DATAFILERow
            drDATAFILE2 = dsDATAFILE2.DATAFILE.Rows(0)
            ' The first row for the same aircraft wins; rows with identical text under other
            ' aircraft are skipped.
            If drDATAFILE2.Aircraft_ID = aircraft_id Then
                flt_file_id = drFLTFILE.Flt_File_ID
                GoTo done
            End If
        Next
done:
        Return flt_file_id
    End Function
    ''' <summary>
    ''' Creates frmMain only once per session, tracked by MDIFormOpened, but a new Form1 child on
    ''' every call. Callers fill the shared plot arrays before calling. A failure while loading the
    ''' child is shown, and the main form stays open.
    ''' </summary>
    Private Sub openMainFormandDetailForm()

        If MDIFormOpened = False Then
            MainForm = New frmMain
            MDIFormOpened = True
        End If
        MainForm.Show()
        EnableMainMenu(False)

        Try
            detailform = New Form1
            detailform.MdiParent = MainForm
            detailform.loadDetailform()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "EzTrends")
        End Try

    End Sub
    ''' <summary>
    ''' Parses the number between the first # and the first - (InStr is 1-based), and stores the
    ''' duration text between that - and the word Hours in FltDuration(i). Example: "#12- 1.5 Hours"
    ''' gives 12 and "1.5". Val stops at the first non-numeric character and yields 0 for text with
    ''' no leading number.
    ''' </summary>
    Private Function findFlightID(ByVal cur_str As String, ByVal i As Integer) As Integer
        Dim ID As Integer
        Dim idx, jdx As Integer
        Dim dur As String
        idx = InStr(cur_str, "#")
        jdx = InStr(cur_str, "-")

        If idx <> 0 And jdx <> 0 Then
            ID = CInt(Val(Mid(cur_str, idx + 1, jdx - idx - 1)))
        End If

        ' Retrieve Duration
        idx = InStr(cur_str, "Hours")
        ' The duration is set only when both "-" and "Hours" appear; otherwise FltDuration(i)
        ' stays Nothing from the ReDim.
        If idx <> 0 And jdx <> 0 Then
            dur = Trim(Mid(cur_str, jdx + 1, idx - jdx - 1))
            FltDuration(i) = dur
        End If

        Return ID
    End Function
    Private Sub MenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem5.Click
        Dim About As New frmAbout
        About.ShowDialog()
    End Sub
    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem4.Click
        Dim helpForm As New frmArchiveInstruct
        helpForm.Show()
    End Sub
    ''' <summary>
    ''' Prepares the shared arrays for a single CSV plot: one slot, with plotFileName holding the
    ''' full CSV path rather than a flight number, and CreatedWith set to N/A. FltID is sized but
    ''' not filled, and Flt_File_ID_Arr is not resized. total_select is fixed at 1, so AddFlight
    ''' always ends up False.
    ''' </summary>
    Private Sub doPlotCSV(ByVal filename As String)
        CreatedWith = "N/A"
        total_select = 1
        ReDim plotFileName(total_select - 1)
        ReDim FltID(total_select - 1)
        ReDim FFUnit(total_select - 1)
        ReDim RecInterval(total_select - 1)
        ReDim FltDate(total_select - 1)
        ReDim FltTime(total_select - 1)
        ReDim FltDuration(total_select - 1)
        ReDim OATUnit(total_select - 1)
        plotFileName(total_select - 1) = filename

        If total_select = 1 Then
            AddFlight = False
        Else
            AddFlight = True
        End If

        Me.Hide()
        openMainFormandDetailForm()
    End Sub
#End Region

    ''' <summary>
    ''' Points cnEzTrendsDB at the .mdb file in the startup folder through the Jet 4.0 OLE DB
    ''' provider. Only the connection string is set here; saveData opens the connection when needed.
    ''' A failure here ends the whole program through End.
    ''' </summary>
    Private Sub frmArchives_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim openFileForm As New OpenFileDialog()

        Try
            Dim eztrendsFilename As String = Application.StartupPath & "\EzTrends.mdb"
            cnEzTrendsDB.ConnectionString = "Jet OLEDB:Global Partial Bulk Ops=2;Jet OLEDB:Registry Path=;Jet OLEDB:Database Locking Mode=1;Jet OLEDB:Database Password=DB_PASSWORD_PLACEHOLDER;Data Source=" & eztrendsFilename & ";Password=;Jet OLEDB:Engine Type=5;Jet OLEDB:Global Bulk Transactions=1;Provider=""Microsoft.Jet.OLEDB.4.0"";Jet OLEDB:System database=;Jet OLEDB:SFP=False;Extended Properties=;Mode=Share Deny None;Jet OLEDB:New Database Password=;Jet OLEDB:Create System Database=False;Jet OLEDB:Don't Copy Locale on Compact=False;Jet OLEDB:Compact Without Replica Repair=False;User ID=Admin;Jet OLEDB:Encrypt Database=False"

        Catch ex As Exception
            MessageBox.Show(ex.Message, "EzTrends", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End
        End Try

    End Sub
    ''' <summary>
    ''' A double-click behaves like the load button for the current selection.
    ''' </summary>
    Private Sub lstFlights_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstFlights.DoubleClick
        CmdLoadFlight.PerformClick()
    End Sub
    Private Sub btnSelectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectAll.Click
        Dim i As Integer
        For i = 0 To lstFlights.Items.Count - 1
            lstFlights.SetSelected(i, True)
        Next
    End Sub
    Private Sub btnClearAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearAll.Click
        lstFlights.ClearSelected()
    End Sub

    ''' <summary>
    ''' Exports every listed flight of the file named in txtSource to its own CSV file. A separate
    ''' Decomp is opened and scanned for this, so NewDecomp and the list are not touched. The loop
    ''' expects Flt_State_Array to hold at least as many entries as the list has items.
    ''' </summary>
    Private Sub cmdSaveCSV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSaveCSV.Click
        Dim datafile_dir, CSV_fname, selectedFile As String
        Dim flight_cnt, i As Integer
        Dim MDSWVer$, local_modelNum$
        Dim EngDeg$, OATDeg$
        Dim aircraft_id As String

        flight_cnt = lstFlights.Items.Count
        selectedFile = txtSource.Text
        With ProgressBar1
            .Maximum = flight_cnt
            .Minimum = 0
            .Value = 0
            .Step = 1
        End With

        Dim myDecomp As New Decomp
        Try
            ' Open errors are ignored here, and the header values below are read regardless.
            myDecomp.SelectFile(selectedFile)
        Catch ex As Exception
        End Try

        ' Next line gets the general info from the flight file
        aircraft_id = myDecomp.Get_AircraftID
        local_modelNum = myDecomp.Get_Model
        MDSWVer = VersionFormat(myDecomp.Get_SW_Version)
        EngDeg = myDecomp.Get_EngDeg
        OATDeg = myDecomp.Get_OATDeg

        ' Path.Combine adds a separator when needed, unlike the plain concatenation the selectors
        ' use.
        datafile_dir = IO.Path.Combine(DataFolderDir, aircraft_id)
        ' MessageBox.Show returns a DialogResult, which is compared with MsgBoxResult.Yes; both
        ' have the same numeric value.
        Dim answer As MsgBoxResult = MessageBox.Show("The CSV files will be in folder """ & datafile_dir & """", "EzTrends", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If answer = MsgBoxResult.Yes Then
            If Not IO.Directory.Exists(datafile_dir) = True Then
                IO.Directory.CreateDirectory(datafile_dir)
            End If
        Else
            ' Declining the default folder opens a folder browser, and cancelling that aborts the
            ' export.
            Dim fof As New System.Windows.Forms.FolderBrowserDialog()
            fof.Description = "Which floder do you want CSV files in?"
            fof.RootFolder = Environment.SpecialFolder.MyComputer
            fof.SelectedPath = DataFolderDir
            fof.ShowNewFolderButton = True
            If (fof.ShowDialog() = Windows.Forms.DialogResult.OK) Then
                datafile_dir = fof.SelectedPath
            Else
                Exit Sub
            End If
        End If

        Me.Refresh()
        Try
            myDecomp.ScanFile()
        Catch ex As Exception
        End Try

        Me.Cursor = Cursors.WaitCursor

        For i = 0 To flight_cnt - 1
            ' Each flight gets a freshly reserved name, so existing CSV files are never
            ' overwritten.
            CSV_fname = createCSVFileName(datafile_dir, myDecomp.Flt_State_Array(i).id)
            lblstatus.Text = "Creating " & CSV_fname
            lblstatus.Refresh()
            writeCSVfile(myDecomp, CSV_fname, myDecomp.Flt_State_Array(i), aircraft_id, local_modelNum, MDSWVer, EngDeg, OATDeg)
            ProgressBar1.PerformStep()
            ProgressBar1.Refresh()
        Next

        Me.Cursor = Cursors.Default
        ProgressBar1.Value = 0
        lblstatus.Text = ""
        MessageBox.Show("The CSV files of data file """ & selectedFile & """ are in the folder """ & datafile_dir & """", "EzTrends", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub
    ''' <summary>
    ''' Builds F plus the flight id padded with zeros to five digits, then tries the suffixes none,
    ''' A..Z and AA..AZ, as CreateNewFileName does, reserving the first free name as an empty file.
    ''' Example: id 42 gives F00042.CSV, or F00042A.CSV when that file exists. Ids of more than five
    ''' digits get no padding. cnt starts at Integer's default of 0, and after 53 taken names the
    ''' user is warned and Nothing is returned.
    ''' </summary>
    Private Function createCSVFileName(ByVal f_dir As String, ByVal flt_id As Integer) As String

        Dim ext As String = ".CSV"

        Dim CSVFullName As String
        Dim CSVName As String
        Dim fs As System.IO.FileStream
        Dim cnt As Integer
        Dim editor As String
        Dim stringEntry As Boolean
        Dim ID_LEN As Integer = 5
        Dim id_len_diff As Integer
        Dim match_len As Integer
        Dim j As Integer


        ' Str puts a leading space before a non-negative number, hence Trim: Str(42) is " 42",
        ' length 2, so three zeros are added.
        match_len = Len(Trim(Str(flt_id)))
        id_len_diff = ID_LEN - match_len
        stringEntry = True
        CSVName = "F"

        For j = 0 To id_len_diff - 1
            CSVName = CSVName & "0"
        Next

        CSVName = CSVName & Trim(Str(flt_id))
        CSVName = IO.Path.Combine(f_dir, CSVName)
        While (stringEntry = True)
            Select Case cnt
                Case 0
                    editor = ""
                Case 1 To 26
                    editor = Chr(64 + cnt)
                Case 27 To 52
                    editor = "A" + Chr(64 + cnt - 26)
                Case Else
                    ' CSVFullName here holds the last name tried, the AZ variant.
                    MessageBox.Show("Remove multiple flight files named: " + CSVFullName + "*" + ext)
                    stringEntry = False
                    GoTo done
            End Select

            CSVFullName = CSVName & editor & ext
            Try
                fs = New System.IO.FileStream(CSVFullName, IO.FileMode.CreateNew, IO.FileAccess.ReadWrite)
                fs.Close()
                stringEntry = False
            Catch ex As Exception

                cnt = cnt + 1
                stringEntry = True
            End Try
        End While

        Return CSVFullName
done:
        Return Nothing
    End Function
    ''' <summary>
    ''' Writes six quoted header lines, then every record ReadRecord returns after OpenFlight. Each
    ''' record's first field is reshaped by formatTime, and any HRS column is removed. The HRS
    ''' position is taken once, from the first record, and applied to every record. If Decomp cannot
    ''' open the flight, the file keeps only its header.
    ''' </summary>
    Private Sub writeCSVfile(ByVal csv_decomp As Decomp, ByVal filename As String, ByVal flt_data As Decomp.flight_record_struct, ByVal user_id As String, ByVal model_num As String, ByVal sw_ver As String, ByVal eng_unit As String, ByVal oat_unit As String)
        Dim rec_data As String
        Dim time_str, Fuel_str, err_str As String
        Dim prefix_str As String = "EZSave     "
        Dim fnum As Integer
        Dim dbl_star As String = """"
        Dim csv_Time_Str As String
        Dim flt_user_txt As String = "Aircraft Number "
        Dim flt_num_txt As String = "Flight #"
        Dim eng_end_txt As String = "Eng Deg "
        Dim OAT_end_txt As String = "     OAT Deg "
        Dim flt_f_text As String = "     F/F GPH"
        Dim flt_p_text As String = "     F/F PPH"
        Dim flt_l_text As String = "     F/F LPH"
        Dim flt_k_text As String = "     F/F KPH"
        Dim flt_dur_txt As String = "Duration "
        Dim flt_int_txt As String = " Seconds"
        Dim startDate_str As String = DateString
        ' DateString is MM-dd-yyyy, so its last four characters are the current year used in the
        ' version line.
        Dim CurrentYear As String = Microsoft.VisualBasic.Right(DateAndTime.DateString, 4)
        Dim flt_version_txt As String = """EDM-" & model_num & " V" & sw_ver & " J.P.Instruments (C) " & CurrentYear & dbl_star
        Dim Hobidx As Integer


        ' Reshapes MM-dd-yyyy into MM/dd/yy by taking characters 0-1, 3-4 and 8-9.
        startDate_str = startDate_str.Substring(0, 2) & "/" & startDate_str.Substring(3, 2) & "/" & startDate_str.Substring(8, 2)

        ' Fuel unit codes 0..3 pick GPH, PPH, LPH or KPH. Any other code leaves Fuel_str as
        ' Nothing, which concatenates as empty, as does time_str in the same header line.
        Select Case flt_data.fuelunit
            Case 0
                Fuel_str = flt_f_text
            Case 1
                Fuel_str = flt_p_text
            Case 2
                Fuel_str = flt_l_text
            Case 3
                Fuel_str = flt_k_text
        End Select

        fnum = FreeFile()
        FileOpen(fnum, filename, OpenMode.Output, OpenAccess.Write)
        PrintLine(fnum, dbl_star & prefix_str & startDate_str & dbl_star)
        PrintLine(fnum, flt_version_txt)
        PrintLine(fnum, dbl_star & flt_user_txt & user_id & dbl_star)
        PrintLine(fnum, dbl_star & flt_num_txt & Trim(Str(flt_data.id)) & " " & flt_data.dat_e & " " & flt_data.time & dbl_star)
        PrintLine(fnum, dbl_star & eng_end_txt & eng_unit & OAT_end_txt & oat_unit & Fuel_str & time_str & dbl_star)
        PrintLine(fnum, dbl_star & flt_dur_txt & flt_data.duration & " Hours Interval " & CStr(flt_data.interval) & flt_int_txt & dbl_star)


        ' The next lines make csv_decomp open the flight file specified

        csv_decomp.OpenFlight(flt_data.id)
        err_str = csv_decomp.Get_Err
        If csv_decomp.Get_FltState = -1 Then
            MessageBox.Show(err_str, "EzTrends", MessageBoxButtons.OK, MessageBoxIcon.Error)
            FileClose(fnum)
            Exit Sub
        End If


        ' Then the next few lines print out the data in the flight file in CSV

        Try
            rec_data = csv_decomp.ReadRecord()
            ' Hobidx 0 means the first record had no HRS field, so no column is removed.
            Hobidx = checkHobs(rec_data)
        Catch ex As Exception
        End Try

        ' The loop ends when ReadRecord returns Nothing or an empty string, or when it throws.
        While Not rec_data = Nothing
            csv_Time_Str = formatTime(rec_data)
            If Hobidx <> 0 Then
                csv_Time_Str = takeoutHOBCol(Hobidx, csv_Time_Str)
            End If
            PrintLine(fnum, csv_Time_Str)
            Try
                rec_data = csv_decomp.ReadRecord()
            Catch ex As Exception
                rec_data = Nothing
            End Try
        End While

        FileClose(fnum)


    End Sub
    ''' <summary>
    ''' Re-joins the comma-separated fields, leaving out field Hobidx: "a,b,HRS,c" with index 2
    ''' gives "a,b,c". Left then cuts the trailing comma the join leaves.
    ''' </summary>
    Private Function takeoutHOBCol(ByVal Hobidx As Integer, ByVal d_str As String) As String
        Dim arr() As String
        Dim j, i As Integer
        Dim tempstr, returnstr As String

        tempstr = d_str
        arr = Split(tempstr, ",")
        j = UBound(arr)
        returnstr = ""
        For i = 0 To j
            If i <> Hobidx Then
                returnstr = returnstr + arr(i) + ","
            End If
        Next
        returnstr = Microsoft.VisualBasic.Left(returnstr, Len(returnstr) - 1)

        Return returnstr
    End Function
    ''' <summary>
    ''' Returns the index of the first field exactly equal to HRS, or 0 when there is none;
    ''' "TIME,E1,HRS" gives 2.
    ''' </summary>
    Private Function checkHobs(ByVal d_str As String) As Integer
        Dim arr() As String
        Dim j, i As Integer
        Dim delims As String = ","
        Dim idx As Integer = 0

        arr = Split(d_str, delims)
        j = UBound(arr)
        For i = 0 To j
            If arr(i) = "HRS" Then
                idx = i
                Exit For
            End If
        Next
        Return idx
    End Function
    ''' <summary>
    ''' A header row whose first field is TIME is returned unchanged. Otherwise only the part of the
    ''' first field after its first space is kept: "12 10:05:00,1,2" becomes "10:05:00,1,2". A first
    ''' field with no space stays whole, since IndexOf -1 plus 1 is 0. A record with no comma makes
    ''' Substring throw.
    ''' </summary>
    Private Function formatTime(ByVal d_str As String) As String
        Dim time_str As String
        Dim idx, jdx As Integer

        idx = d_str.IndexOf(",")
        time_str = d_str.Substring(0, idx)

        If time_str = "TIME" Then
            Return d_str
        Else
            jdx = time_str.IndexOf(" ")
            time_str = time_str.Substring(jdx + 1)
            d_str = time_str & d_str.Substring(idx)

            Return d_str
        End If
    End Function

    ''' <summary>
    ''' Writes the configuration summary next to the file named in txtSource, then offers to print
    ''' it.
    ''' </summary>
    Private Sub btnPrintConfig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrintConfig.Click
        Dim datFile, cfgFile As String

        datFile = txtSource.Text
        If datFile = "" Then
            MessageBox.Show("Please select a .DAT file.", "EzTrends")
            Exit Sub
        Else
            cfgFile = getConfiguration(datFile)
            printConfigFile(cfgFile)
        End If

    End Sub
    Dim intArr As ArrayList
    ''' <summary>
    ''' Opened by printConfigFile and read by the print handlers; BeginPrint rewinds it so each
    ''' print pass starts from the first line.
    ''' </summary>
    Dim streamToPrint As StreamReader

    ''' <summary>
    ''' Reads the data file's leading text lines, up to and including the first line that starts
    ''' with $L. It writes a banner plus one formatted entry per recognised record into a sibling
    ''' file and returns that file's path. Example: C:\X\R1.JPI gives C:\X\R1.ifo. Finally closes
    ''' both files even when reading fails.
    ''' </summary>
    Private Function getConfiguration(ByVal datFile As String) As String
        Dim dash As String
        Dim cFile1 As Integer
        Dim cfgStr, titleline As String
        Dim cfgFile, str1 As String
        Dim delimiter As String = "*********************************************"

        ' Drops the last three characters, so the data file must have a three-letter extension for
        ' the name to come out as base.ifo.
        cfgFile = datFile.Substring(0, datFile.Length - 3) & "ifo"
        dash = System.IO.Path.GetFileName(datFile)
        titleline = "  "" " & dash & " "" Configuration Data"

        Dim FreeFileIndex As Integer = FreeFile()
        FileOpen(FreeFileIndex, datFile, OpenMode.Input)
        cFile1 = FreeFile()
        FileOpen(cFile1, cfgFile, OpenMode.Output)
        PrintLine(cFile1, delimiter)
        PrintLine(cFile1)
        PrintLine(cFile1, titleline)
        PrintLine(cFile1)
        PrintLine(cFile1, delimiter)
        PrintLine(cFile1)
        intArr = New ArrayList

        Try
        ' str1 starts as Nothing, so the first pass always runs. A line shorter than two
        ' characters makes Substring throw, and the exception propagates after Finally has closed
        ' both files.
        While Not str1 = "$L"
            cfgStr = LineInput(FreeFileIndex)
            str1 = cfgStr.Substring(0, 2)

            parseEachLine(cFile1, cfgStr)
        End While

        Finally
        FileClose(FreeFileIndex)
        FileClose(cFile1)
        End Try
        getConfiguration = cfgFile
    End Function
    Private Sub parseEachLine(ByVal fileNum As Integer, ByVal oneLine As String)
        Dim lineArr() As String
        Dim i, j, ix, strLen As Integer
        Dim hdStr As String

        lineArr = Split(oneLine, ",")
        ix = UBound(lineArr)
        strLen = lineArr(ix).IndexOf("*")
        hdStr = lineArr(ix).Substring(0, strLen)
        Select Case lineArr(0)
            Case "$U"
                Dim aircraft_ID As String = Trim(hdStr)
                PrintLine(fileNum, "Aircraft ID: " & aircraft_ID)
            Case "$T"
                Dim dateLine As String
                Dim Ricord_year, Ricord_month, Ricord_day As String
                Dim Ricord_hour, Ricord_min As String
                ' Format(Val(x), "00") pads a single digit, so "3" becomes "03".
                Ricord_month = Format(Val(lineArr(1)), "00")
                Ricord_day = Format(Val(lineArr(2)), "00")
                Ricord_year = Format(Val(lineArr(3)), "00")
                Ricord_hour = Format(Val(lineArr(4)), "00")
                Ricord_min = Format(Val(lineArr(5)), "00")
                dateLine = Ricord_month & "/" & Ricord_day & "/" & Ricord_year & ", " & Ricord_hour & ":" & Ricord_min
                PrintLine(fileNum, "Record Time: " & dateLine)
            Case "$C"
                Dim EDM_model As String = lineArr(1)
                ' hdStr "250" gives Str(2.5), which is " 2.5" with Str's leading space.
                Dim EDM_sw_version As String = Str(Val(hdStr) * 0.01)
                PrintLine(fileNum, "EDM Model Number: " & EDM_model)
                PrintLine(fileNum, "EDM Software Number: " & EDM_sw_version)
                PrintLine(fileNum)
            Case "$I"
                ' Fields 2 to ix-1, followed by hdStr, are printed comma-separated on one line;
                ' field 1 is skipped.
                For j = 2 To ix - 1
                    intArr.Add(Val(lineArr(j)))
                    i = intArr.Count - 1
                    Print(fileNum, intArr(i) & ", ")
                Next j
                intArr.Add(Val(hdStr))
                i = intArr.Count - 1
                Print(fileNum, intArr(i) & vbCrLf)
        End Select
    End Sub
    ''' <summary>
    ''' Once the print dialog is accepted, opens the file into streamToPrint and shows a maximized
    ''' preview. The preview raises BeginPrint and PrintPage, so printing goes through the preview
    ''' window. The stream is closed when the preview closes, and errors here are ignored.
    ''' </summary>
    Private Sub printConfigFile(ByVal f_name As String)
        Dim PrintDialog1 As New PrintDialog()
        Dim PrintPreviewDialog1 As New PrintPreviewDialog()
        Dim PageSetupDialog1 As New PageSetupDialog()

        PrintDialog1.Document = Me.PrintDocument1
        PrintPreviewDialog1.Document = Me.PrintDocument1
        PageSetupDialog1.Document = Me.PrintDocument1

        ' PageSetupDialog is not shown, so these are its default page settings.
        PrintDocument1.DefaultPageSettings = PageSetupDialog1.PageSettings
        PrintDialog1.AllowSelection = True
        PrintDialog1.AllowSomePages = True

        If PrintDialog1.ShowDialog = DialogResult.OK Then
            Try
                streamToPrint = New StreamReader(f_name)
                PrintPreviewDialog1.WindowState = FormWindowState.Maximized
                PrintPreviewDialog1.ShowDialog()
                streamToPrint.Close()
            Catch ex As Exception
            End Try
        End If


    End Sub
    ''' <summary>
    ''' Draws lines from streamToPrint in 10 pt Arial, one font height apart, starting 75 units left
    ''' of and 50 units above the margin corner. Lines per page is (margin height + 80) divided by
    ''' the font height: a height of 900 with a line height of 16 gives 61.25, so 62 lines are
    ''' drawn. HasMorePages stays True unless the stream ran out during this page.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        Dim linesPerPage As Single = 0
        Dim leftMargin As Single = 0
        Dim topMargin As Single = 0
        Dim line As String = Nothing
        Dim yPos As Single = 0
        Dim lines As Integer = 0
        Dim fonts As System.Drawing.Font

        lines = 0
        leftMargin = e.MarginBounds.Left - 75
        topMargin = e.MarginBounds.Top - 50
        line = Nothing
        fonts = New Font("Arial", 10)

        ' Calculate the number of lines per page.
        linesPerPage = (e.MarginBounds.Height + 80) / fonts.GetHeight(e.Graphics)

        ' Print each line of the file.
        While lines < linesPerPage
            line = streamToPrint.ReadLine()
            If line Is Nothing Then
                Exit While
            End If
            yPos = topMargin + (lines * fonts.GetHeight(e.Graphics))
            e.Graphics.DrawString(line, fonts, System.Drawing.Brushes.Black, leftMargin, yPos, New StringFormat())
            lines = lines + 1
        End While

        ' If more lines exist, print another page.
        If (line Is Nothing) Then
            e.HasMorePages = False
        Else
            e.HasMorePages = True
        End If
    End Sub
    ''' <summary>
    ''' Preview and the actual print each raise BeginPrint, so rewinding here lets the one stream
    ''' serve both passes.
    ''' </summary>
    Private Sub PrintDocument1_BeginPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles PrintDocument1.BeginPrint
        ' Start at the beginning of the text file.
        streamToPrint.BaseStream.Position = 0
    End Sub
    ''' <summary>
    ''' Values match the Select Case branches in SelectDecompFile.
    ''' </summary>
    Public Enum FileType
        DAT_CSV = 0
        PDB = 1
        STICK = 2
    End Enum
    ''' <summary>
    ''' Parsed form of one flight line, filled by parseFltInfo for the FLTFILE insert.
    ''' </summary>
    Private Structure FltData
        Public flt_num As Integer
        Public flt_datetime As DateTime
        Public flt_duration As Double
        Public flt_interval As Integer
    End Structure
End Class
End Namespace
