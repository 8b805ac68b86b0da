' Lets the user open a recording file, a PDB file, a file on removable media or a CSV, decodes
' recordings through a Decomp object, lists their flights and hands the chosen flights to the
' plotting forms. The PDB and removable-media paths first move or copy the recording into
' DataFolderDir under a subfolder named after the aircraft id that Decomp reports, and then expand
' that copy. ExpandDatFile stores the aircraft, the data file and each new flight in EzTrends.mdb
' through OleDb, and keeps the data file's key in cur_data_file_id for the later flight lookup.
' Loading flights fills shared module-level arrays sized to the selection, then opens the main MDI
' form and a new detail child. A file must be opened before loading, because both the list and
' cur_data_file_id come from that step.
#Region " IMPORTS "

Imports System.IO
Imports System.Threading
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Data.OleDb
Imports Microsoft.VisualBasic.FileIO.FileSystem

#End Region

Namespace EzTrends
Public Class frmArchives

#Region "ENUM AND STRUCTURES"

    ''' <summary>
    ''' Parsed fields of one flight line from the decoder. parseFltInfo fills this structure and
    ''' saveFltInfo copies it into a new FLTFILE row.
    ''' </summary>
    Private Structure FltData

        Dim flt_num As Integer
        Dim flt_datetime As DateTime
        Dim flt_duration As Double
        Dim flt_interval As Integer

    End Structure

#End Region

#Region "MEMBER VARIABLES"

    ''' <summary>
    ''' Source kind chosen last through SelectDecompFile. btnOpenFile passes it back, so the same
    ''' kind of file is asked for again.
    ''' </summary>
    Public fType As FileType
    ''' <summary>
    ''' Folder where the next file dialog opens. Each successful selection sets it to the folder of
    ''' the file the user picked, which is the source location and not the copy in the data folder.
    ''' </summary>
    Public fileOpenInitDir As String = ""

    ''' <summary>
    ''' A new detail child is created on each load, and only the latest one is referenced here.
    ''' </summary>
    Private detailform As Form1

    Private csvSelFile As String
    Private csvFileChksum() As Double


    ''' <summary>
    ''' Data_File_ID of the DATAFILE row that the last SaveData found or added. writetoFltFileIDArr
    ''' reads it to learn which aircraft the listed flights belong to.
    ''' </summary>
    Private cur_data_file_id As Integer
    Private streamToPrint As StreamReader
    Private intArr As ArrayList
    ''' <summary>
    ''' Created in the Load handler and never opened explicitly here. OleDbDataAdapter.Fill and
    ''' Update open and close a closed connection themselves.
    ''' </summary>
    Private cnEzTrendsDB As OleDbConnection
    ''' <summary>
    ''' Shared adapter, replaced before every query. An OleDbCommandBuilder attached to it builds
    ''' the INSERT that Update runs, so the builder must sit on the adapter whose SELECT read the
    ''' table being updated.
    ''' </summary>
    Private da As OleDbDataAdapter

#End Region

#Region "METHODS FOR ACCESSING DATAFILE AND FLTFILE TABLESS"

    ''' <summary>
    ''' Only builds the connection to EzTrends.mdb in the application folder. No database access
    ''' happens until a file is expanded.
    ''' </summary>
    Private Sub frmArchives_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim path_to_database As String = Path.Combine(Application.StartupPath, "EzTrends.mdb")
        Try

            cnEzTrendsDB = New OleDbConnection
            cnEzTrendsDB.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" _
                                             & path_to_database _
                                             & ";Persist Security Info=True;" _
                                             & "Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
        Catch ex As Exception

            MessageBox.Show(ex.Message, "EzTrends", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try


    End Sub

#Region "SAVE DATAFILE AND FLTFILE DATA RECORD"

    ''' <summary>
    ''' Registers one expanded recording in three steps. It finds or inserts the AIRCRAFT row by
    ''' name, then finds or inserts the DATAFILE row matching file name, folder, aircraft id and
    ''' model, then inserts a FLTFILE row for each flight string not yet stored for that aircraft.
    ''' Ids generated by the database are learned by refilling the table after Update and searching
    ''' it again. Any exception shows a message and skips every remaining step.
    ''' </summary>
    Private Sub SaveData(ByVal dataFile As String, ByVal AircraftName As String, ByVal FltArr() As String, ByVal local_model As String)
        '初始化变量
        Dim DataSet As New DataSet
        ' Reused for both the aircraft search and the data file search.
        Dim found As Boolean = False
        Dim loopvar As Integer
        Dim cur_aircraft_id As Integer
        ' dataFile is expected to be a full path. The file name becomes File_Name and its folder
        ' becomes File_Path. For example "X\N1\R1.JPI" gives "X\N1" and "R1.JPI".
        Dim local_filename As String = Path.GetFileName(dataFile)
        Dim local_folder As String = Path.GetDirectoryName(dataFile)
        Dim local_aircraft_name As String = AircraftName

        Try

            '数据库中已经有该飞机了吗
            Dim AircraftSQLQuery As String = "SELECT * From AIRCRAFT"

            ' The whole AIRCRAFT table is read and scanned in memory. The first row whose name
            ' equals AircraftName wins, so a duplicate name further down is never used.
            da = New OleDbDataAdapter(AircraftSQLQuery, cnEzTrendsDB)
            da.Fill(DataSet, "AIRCRAFT")

            For loopvar = 0 To DataSet.Tables("AIRCRAFT").Rows.Count - 1 Step 1

                If DataSet.Tables("AIRCRAFT").Rows(loopvar)("Aircraft_Name") = AircraftName Then

                    cur_aircraft_id = CInt(DataSet.Tables("AIRCRAFT").Rows(loopvar)("Aircraft_ID"))
                    found = True
                    Exit For

                End If
            Next

            '没有: 则新加
            If Not found Then

                ' Creating the builder on da lets Update turn the added row into an INSERT derived
                ' from the SELECT text.
                Dim AircraftCommand As New OleDbCommandBuilder(da)
                Dim AircraftDr As DataRow

                AircraftDr = DataSet.Tables("AIRCRAFT").NewRow
                AircraftDr("Aircraft_Name") = AircraftName
                '创建一个新行，设好数值
                DataSet.Tables("AIRCRAFT").Rows.Add(AircraftDr)
                da.Update(DataSet, "AIRCRAFT")
                '将update好的DATA SET从ms access中打出来
                ' fill the dataset with AIRCRAFT table data.
                DataSet.Clear()
                ' Clear empties every table in the DataSet. The refill brings back the new row
                ' with its database-assigned Aircraft_ID, which the in-memory row lacked.
                da.Fill(DataSet, "AIRCRAFT")

                '重新读, 找同一ACFT_NM
                For loopvar = 0 To DataSet.Tables("AIRCRAFT").Rows.Count - 1 Step 1

                    If DataSet.Tables("AIRCRAFT").Rows(loopvar)("Aircraft_Name") = AircraftName Then

                        cur_aircraft_id = CInt(DataSet.Tables("AIRCRAFT").Rows(loopvar)("Aircraft_ID"))
                        found = True
                        Exit For

                    End If
                Next

            End If

            ' Reset here because the aircraft step leaves it True.
            found = False

            Dim DatafileQuery As String = "SELECT * FROM DATAFILE"
            da = New OleDbDataAdapter(DatafileQuery, cnEzTrendsDB)
            da.Fill(DataSet, "DATAFILE")

            Dim DatafileRow As DataRow

            For loopvar = 0 To DataSet.Tables("DATAFILE").Rows.Count - 1 Step 1

                DatafileRow = DataSet.Tables("DATAFILE").Rows(loopvar)

                ' A recording counts as stored only when all four fields match. The same file name
                ' in another folder, or under another model, gets its own DATAFILE row.
                If ((DatafileRow("File_Name") = local_filename) And (DatafileRow("Aircraft_ID") = cur_aircraft_id) _
                    And (DatafileRow("File_Path") = local_folder) And (DatafileRow("EDM_Model") = local_model)) Then

                    found = True
                    cur_data_file_id = CInt(DatafileRow("Data_File_ID"))
                    Exit For

                End If
            Next

            If Not found Then

                Dim DatafileCommand As New OleDbCommandBuilder(da)
                Dim NewDatafileRow As DataRow

                NewDatafileRow = DataSet.Tables("DATAFILE").NewRow
                NewDatafileRow("File_Name") = local_filename
                NewDatafileRow("Aircraft_ID") = cur_aircraft_id
                NewDatafileRow("File_Path") = local_folder
                NewDatafileRow("EDM_Model") = local_model

                DataSet.Tables("DATAFILE").Rows.Add(NewDatafileRow)
                da.Update(DataSet, "DATAFILE")

                DataSet.Clear()
                ' Clear also wipes the AIRCRAFT rows. Only DATAFILE is needed from here on.
                da.Fill(DataSet, "DATAFILE")

                For loopvar = 0 To DataSet.Tables("DATAFILE").Rows.Count - 1 Step 1

                    Dim FoundDatafileRow As DataRow = DataSet.Tables("DATAFILE").Rows(loopvar)

                    If ((FoundDatafileRow("File_Name") = local_filename) And (FoundDatafileRow("Aircraft_ID") = cur_aircraft_id) _
                    And (FoundDatafileRow("File_Path") = local_folder) And (FoundDatafileRow("EDM_Model") = local_model)) Then

                        found = True
                        cur_data_file_id = FoundDatafileRow("Data_File_ID")
                        Exit For

                    End If
                Next
            End If

            ' Each flight string is checked against flights already stored for this aircraft in
            ' any of its data files. Reopening the same recording, or a copy of it, therefore adds
            ' no second FLTFILE row.
            For loopvar = 0 To FltArr.Length - 1 Step 1

                Dim bl_fltinfo_exists As Boolean = checkFltInfoExistence(FltArr(loopvar), cur_aircraft_id)
                If Not bl_fltinfo_exists Then

                    saveFltInfo(cur_data_file_id, FltArr(loopvar))

                End If

            Next

        Catch ex As Exception

            MessageBox.Show(ex.Message, "Save Data", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try

    End Sub

    ''' <summary>
    ''' Returns True when some FLTFILE row with exactly this Flt_Info text belongs to a DATAFILE row
    ''' of the given aircraft. Each matching FLTFILE row costs one more DATAFILE query, and the
    ''' search stops at the first hit. No match returns False, and so does any exception once its
    ''' message is shown.
    ''' </summary>
    Private Function checkFltInfoExistence(ByVal local_flt_info As String, ByVal local_aircraft_id As Integer) As Boolean

        checkFltInfoExistence = False

        Dim DataSet As New DataSet
        Dim fltFileSQLQuery As String

        Dim total_rows_fltfile As Integer
        Dim loopvar_fltfile As Integer
        Dim cur_data_file_indexs() As Integer
        Try

            fltFileSQLQuery = "SELECT * FROM FLTFILE WHERE Flt_Info = ?"
            da = New OleDbDataAdapter(fltFileSQLQuery, cnEzTrendsDB)
            ' OleDb binds parameters by position to the ? marker, so the name given is not used
            ' for matching. A Nothing string is sent as empty text.
            da.SelectCommand.Parameters.AddWithValue("@Flt_Info", If(local_flt_info, ""))
            da.Fill(DataSet, "FLTFILE")
            total_rows_fltfile = DataSet.Tables("FLTFILE").Rows.Count

            If total_rows_fltfile < 1 Then

                Return False

            End If

            ReDim cur_data_file_indexs(total_rows_fltfile - 1)

            For loopvar_fltfile = 0 To total_rows_fltfile - 1 Step 1

                cur_data_file_indexs(loopvar_fltfile) = DataSet.Tables("FLTFILE").Rows(loopvar_fltfile)("Data_File_ID")
                Dim datafileSet As New DataSet
                ' Both values are integers, so concatenating them produces plain numeric literals
                ' in the SQL.
                fltFileSQLQuery = "SELECT * FROM DATAFILE WHERE Aircraft_ID = " & local_aircraft_id _
                                    & " AND Data_File_ID = " & cur_data_file_indexs(loopvar_fltfile)

                da = New OleDbDataAdapter(fltFileSQLQuery, cnEzTrendsDB)
                da.Fill(datafileSet, "DATAFILE")

                If datafileSet.Tables("DATAFILE").Rows.Count >= 1 Then

                    Return True

                End If

            Next

        Catch ex As Exception

            MessageBox.Show(ex.Message, "Check Flight Existence")

        End Try

    End Function

    ''' <summary>
    ''' Inserts one FLTFILE row for a flight string and links it to cur_file_id. Lines marked BAD or
    ''' EMPTY are not stored. The start time is stored as text built from the parsed DateTime and
    ''' adjusted by the two steps below.
    ''' </summary>
    Private Sub saveFltInfo(ByVal cur_file_id As Integer, ByVal cur_flt_info As String)

        Dim time_string As String
        Dim cur_flt_data As FltData
        Dim flightdatetime_str As String

        ' Or evaluates both sides. Either marker anywhere in the text is enough to skip the line.
        If cur_flt_info.IndexOf("BAD") <> -1 Or cur_flt_info.IndexOf("EMPTY") <> -1 Then

            'bad flight for decompress dat file
            Exit Sub

        End If

        ' Parsing runs before the Try, so a malformed number in the string throws up to SaveData,
        ' whose handler ends the whole save.
        cur_flt_data = parseFltInfo(cur_flt_info)

        '时间格式处理
        Dim local_format As String
        Dim new_date_separator As String = "/"
        Dim local_format_date_separator As String = Thread.CurrentThread.CurrentCulture.DateTimeFormat.DateSeparator.ToString
        ' When the culture's date separator is not a slash, the culture's DateTime text is split
        ' on that separator and the first three pieces are rejoined with slashes. For a pattern
        ' like d.M.yyyy H:mm:ss the result reads d/M/yyyy H:mm:ss. Any pieces after the third are
        ' dropped.
        If (local_format_date_separator <> new_date_separator) Then

            time_string = cur_flt_data.flt_datetime.ToString
            Dim dates As String() = Split(time_string, local_format_date_separator)
            time_string = dates(0) & new_date_separator & dates(1) & new_date_separator & dates(2)
            flightdatetime_str = time_string

        Else

            ' When the separator already is a slash, the implicit conversion gives the culture's
            ' ToString text unchanged.
            flightdatetime_str = cur_flt_data.flt_datetime

        End If

        time_string = cur_flt_data.flt_datetime.ToString
        ' For cultures that write the designator as a.m. or p.m., the text is rebuilt from a fresh
        ' ToString with those last four characters replaced by am or pm.
        local_format = Strings.Right(time_string, 4)

        If local_format = "a.m." Or local_format = "A.M." Then

            local_format = "am"
            time_string = time_string.Substring(0, time_string.Length - 4) & local_format
            flightdatetime_str = time_string

        ElseIf local_format = "p.m." Or local_format = "P.M." Then

            local_format = "pm"
            time_string = time_string.Substring(0, time_string.Length - 4) & local_format
            flightdatetime_str = time_string

        End If

        Try


            Dim datafileSQLQuery As String = "SELECT * FROM FLTFILE"

            da = New OleDbDataAdapter(datafileSQLQuery, cnEzTrendsDB)
            Dim Dataset As New DataSet
            ' The whole FLTFILE table is filled only so that NewRow gets the table's columns and
            ' the builder gets its SELECT. One row is then added, and Update inserts just that
            ' row.
            da.Fill(Dataset, "FLTFILE")

            Dim CurRow As DataRow

            Dim cmd As New OleDbCommandBuilder(da)

            CurRow = Dataset.Tables("FLTFILE").NewRow

            CurRow("Data_File_ID") = cur_file_id
            CurRow("Flt_Info") = cur_flt_info
            CurRow("Flt_Num") = cur_flt_data.flt_num
            CurRow("Flt_Interval") = cur_flt_data.flt_interval
            CurRow("Flt_Duration") = cur_flt_data.flt_duration
            CurRow("Start_DateTime") = flightdatetime_str

            Dataset.Tables("FLTFILE").Rows.Add(CurRow)
            da.Update(Dataset, "FLTFILE")


        Catch ex As Exception

            MessageBox.Show(ex.Message, "Save Flight Info")

        End Try

    End Sub

#End Region

#End Region

#Region "BEGIN DECOMPRESSION ARCHIVED RECORDER DATA FILES"

    ''' <summary>
    ''' The three source kinds dispatched by SelectDecompFile.
    ''' </summary>
    Public Enum FileType As Integer
        DAT_CSV = 0
        PDB = 1
        STICK = 2
    End Enum

    ' NOTE: 用户选择不同Decompress file type
    Public Sub SelectDecompFile(ByVal type As FileType)

        ' Stored so that btnOpenFile_Click repeats the same kind of selection.
        fType = type
        Me.Cursor = Cursors.WaitCursor

        ' Each branch receives fileOpenInitDir, so its dialog opens where the last chosen file
        ' was.
        Select Case type

            Case FileType.DAT_CSV
                SelectDATCSVFile(fileOpenInitDir)

            Case FileType.PDB
                SelectPDBFile(fileOpenInitDir)

            Case FileType.STICK
                SelectMemStick(fileOpenInitDir)

        End Select

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Opens a recording or CSV where the user picked it, without copying it. A path containing
    ''' .csv or .CSV anywhere, not only as its extension, is plotted as CSV. Anything else goes
    ''' through a new Decomp and ExpandDatFile, which records this original path in the database.
    ''' </summary>
    Private Sub SelectDATCSVFile(Optional ByVal initDir As String = "")

        Dim userfile As String

        ' Clears the flight list first. ExpandDatFile relies on an empty list so that its indexes
        ' line up with the flights it adds.
        initStatus(False)

        OpenFileDialog1.Reset()
        OpenFileDialog1.Title = "Open a Data File"
        ' An explicit folder wins. Otherwise the dialog starts in DataFolderDir.
        If initDir <> "" Then

            OpenFileDialog1.InitialDirectory = initDir

        Else

            OpenFileDialog1.InitialDirectory = DataFolderDir

        End If

        ' Patterns match case-sensitively on Linux, so both cases are listed.
        OpenFileDialog1.Filter = _
        "Data files (*.TELVERIA;*.DAT;*.JPI;*.CSV)|*.TELVERIA;*.telveria;*.DAT;*.dat;*.JPI;*.jpi;*.CSV;*.csv" & "|All files (*.*)|*.*"

        OpenFileDialog1.RestoreDirectory = True

        If OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then

            userfile = OpenFileDialog1.FileName
            ' Mixed case such as .Csv matches neither test and is treated as a recording.
            If CBool(userfile.IndexOf(".csv") <> -1 Or userfile.IndexOf(".CSV") <> -1) Then

                PlotCSV = True

            Else

                PlotCSV = False

            End If

            txtSource.Text = userfile
            Me.Refresh()

            If Not PlotCSV Then

                ' DAT Files Process: read flight file list from user's .dat file.

                If NewDecomp IsNot Nothing Then

                    NewDecomp = Nothing

                End If

                ' A fresh decoder is used for each file, because ExpandDatFile reads every header
                ' value from NewDecomp.
                NewDecomp = New Decomp()

                Me.Cursor = Cursors.WaitCursor

                ExpandDatFile(userfile)

                Me.Cursor = Cursors.Default

            Else

                ' CSV Files Process:
                doPlotCSV(userfile)

            End If

            fileOpenInitDir = IO.Path.GetDirectoryName(userfile)

        End If

    End Sub

#Region "Expand DAT file"

    ''' <summary>
    ''' Decodes datFile with the current NewDecomp, copies its header values into shared globals,
    ''' lists its flights and saves them. Callers must create NewDecomp and clear the list
    ''' beforehand. A -1 state stops the method only when Decomp also reports a non-empty error
    ''' text; otherwise it carries on.
    ''' </summary>
    Public Sub ExpandDatFile(ByVal datFile As Object)

        Dim last_flt_index As Integer
        Dim loopvar As Integer
        Dim flt_file_total As Integer
        Dim allFltData As String
        Dim errorData As String
        Dim sarr() As String
        Dim total_nonull_flts As Integer = 0
        Dim nonull_selarr() As String

        NewDecomp.SelectFile(datFile)

        If NewDecomp.Get_FltState = -1 Then

            errorData = NewDecomp.Get_Err

            If errorData <> "" Then

                MessageBox.Show(errorData, "EzTrends", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return

            End If

        End If

        'Set flight data common properties
        ModelNum = NewDecomp.Get_Model
        SWVer = VersionFormat(NewDecomp.Get_SW_Version)
        BuildNum = NewDecomp.Get_BuildNum
        BetaNum = NewDecomp.Get_BetaNum
        AircraftID = NewDecomp.Get_AircraftID
        EngUnit = NewDecomp.Get_EngDeg
        CreatedWith = NewDecomp.get_v

        ' ScanFile returns one text line per flight, with the lines joined by CR LF.
        allFltData = NewDecomp.ScanFile

        ' An empty result with no error text still continues. The split then yields one empty
        ' line, nothing is listed, and the no-data message appears.
        If allFltData = "" Then

            errorData = NewDecomp.Get_Err

            If errorData <> "" Then

                MessageBox.Show(errorData, "EzTrends", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return

            End If

        End If

        sarr = Split(allFltData, vbCrLf)   		'Split rest data according "Chr$(13) & Chr$(10)"


        '------------add all flights into the listbox lstFlights

        flt_file_total = UBound(sarr)
        ' Sized for every split line and trimmed later to the lines actually kept.
        ReDim nonull_selarr(flt_file_total)

        For loopvar = 0 To flt_file_total Step 1

            ' Comparing a String to Nothing in VB treats Nothing as empty text, so empty lines are
            ' skipped, including the one after a trailing CR LF. Each kept line goes to the list
            ' and to nonull_selarr at the same index, so last_flt_index is also the list index of
            ' the last flight.
            If sarr(loopvar) <> Nothing Then

                AddFlighttoListBox(sarr(loopvar))
                nonull_selarr(total_nonull_flts) = sarr(loopvar)
                last_flt_index = total_nonull_flts
                total_nonull_flts = total_nonull_flts + 1

            End If

        Next

        If lstFlights.Items.Count = 0 Then

            MessageBox.Show("File """ & datFile & """ has no data!", "EzTrends")
            initStatus(False)

        Else

            initStatus(True)
            ' The last listed flight is preselected, so Load Flight works straight away.
            lstFlights.SetSelected(last_flt_index, True)


            ' Trims the array to the kept count. For example, 5 split lines with 4 non-empty leave
            ' indexes 0 to 3. The list is non-empty in this branch, so the bound is never -1.
            ReDim Preserve nonull_selarr(total_nonull_flts - 1)

            ' datFile is a full path, which SaveData splits into folder and file name. AircraftID
            ' and ModelNum are the values just read from the decoder.
            SaveData(datFile, AircraftID, nonull_selarr, ModelNum)

        End If

    End Sub

#End Region


    ''' <summary>
    ''' Prepares the shared per-flight arrays for a single CSV flight and opens the plotting forms.
    ''' Only plotFileName gets a value, the CSV path; the other arrays keep their default values.
    ''' </summary>
    Private Sub doPlotCSV(ByVal filename As String)

        CreatedWith = "N/A"

        total_select = 1

        ReDim plotFileName(total_select - 1)
        ReDim FltID(total_select - 1)

        'FF Unit for each flight
        ReDim FFUnit(total_select - 1)

        'RecInterval for each flight
        ReDim RecInterval(total_select - 1)

        ReDim FltDate(total_select - 1)
        ReDim FltTime(total_select - 1)

        ReDim FltDuration(total_select - 1)

        'OAT unit for each flight
        ReDim OATUnit(total_select - 1)

        ' A CSV flight has no FLTFILE row: id 0.
        ReDim Flt_File_ID_Arr(total_select - 1)

        plotFileName(total_select - 1) = filename

        ' total_select is fixed at 1 on this path, so AddFlight is always False here.
        If total_select = 1 Then

            AddFlight = False

        Else

            AddFlight = True

        End If

        ' The form is hidden rather than closed, so the Closed handlers that show frmEzSave1 do
        ' not run.
        Me.Hide()

        openMainFormandDetailForm()

    End Sub

    ''' <summary>
    ''' Adds one decoder line to lstFlights. A normal line is split on single spaces and rejoined
    ''' with "@ " placed before the fourth token, with a space after every token. Tokens a b c d e
    ''' therefore show as "a b c @ d e ", including the trailing space. BAD or EMPTY lines are
    ''' listed unchanged.
    ''' </summary>
    Private Sub AddFlighttoListBox(ByVal flight_str As String)
        '判断flight str里是否全是数字还是内有good/faulty | bad | empty
        If (flight_str.IndexOf("BAD") = -1 And flight_str.IndexOf("EMPTY") = -1) Then
            Dim temp_str As String
            Dim loopvar As Integer
            Dim show_str As String
            Dim tempArr() As String

            temp_str = flight_str

            tempArr = temp_str.Split(New [Char]() {" "c})
            show_str = ""

            For loopvar = 0 To tempArr.Length - 1 Step 1

                If loopvar = 3 Then

                    show_str = show_str & "@ " & tempArr(loopvar) & " "

                Else

                    show_str = show_str & tempArr(loopvar) & " "

                End If

            Next

            lstFlights.Items.Add(show_str)

        Else

            lstFlights.Items.Add(flight_str)

        End If

    End Sub

    ' initialize status for files which was decom
    Private Sub initStatus(ByVal flg As Boolean)

        ' True enables the list and its buttons and darkens the labels. False also empties the
        ' list and the source box, which every selection path does before a new file is chosen.
        ' Both settings reset the status label and the progress bar.
        lstFlights.Enabled = flg
        btnSelectAll.Enabled = flg
        btnClearAll.Enabled = flg
        CmdLoadFlight.Enabled = flg

        ' NOTE: for user can look up real quick result.
        lblstatus.Text = ""

        ' initialize progress bar
        ProgressBar1.Value = 0

        ' if enabled flag == false, delete everthing. 
        If flg = False Then

            ' NOTE: every time decompress or reload a file, apply the new flight list.
            lstFlights.Items.Clear()

            txtSource.Text = ""

            ' initiliaze mutli-select option status: Grey
            lblSelectAll.ForeColor = Color.DarkGray
            lblClearAll.ForeColor = Color.DarkGray
            lblNote.ForeColor = Color.DarkGray

        Else

            lblSelectAll.ForeColor = Color.Black
            lblClearAll.ForeColor = Color.Black
            lblNote.ForeColor = Color.Black

        End If

    End Sub

#Region "OPEN FILE CODE TO ACCESS AND COPY DATA RECORD LOG TO DIC FILE"

    ''' <summary>
    ''' Lets the user pick a PDB file and decodes it. It then moves the .JPI file at the same path,
    ''' extension replaced, into DataFolderDir\&lt;aircraft id&gt;\ and expands the moved file. The
    ''' PDB folder is remembered as the first line of palmUser.CFG in ApplicationDir; if that file
    ''' is missing, the user picks the folder and it is written there. Declining any dialog ends the
    ''' method with nothing loaded.
    ''' </summary>
    Private Sub SelectPDBFile(Optional ByVal initDir As String = "")

        Dim pdbFile, jpiFile, Samepath, Dataname, folder_path As String
        Dim number As Integer

        initStatus(False)

        Dim memStick As String = ApplicationDir & "palmUser.CFG"
        Dim DataFolder As String
        Dim filenum As Integer

        If IO.File.Exists(memStick) Then

            filenum = FreeFile()
            FileOpen(filenum, memStick, OpenMode.Input)
            DataFolder = LineInput(filenum)
            FileClose(filenum)

        Else

            Dim folderDlg As New FolderBrowserDialog

            With folderDlg

                .Description = "Find Location of .PDB files: " & vbCrLf & _
                               "Select ""Palm\MyName\BackUp\"" subdirectory and Click OK."
                .ShowNewFolderButton = False
                .RootFolder = Environment.SpecialFolder.MyComputer

            End With

            If folderDlg.ShowDialog = Windows.Forms.DialogResult.OK Then

                DataFolder = folderDlg.SelectedPath
                Me.Refresh()
                number = FreeFile()
                FileOpen(number, memStick, OpenMode.Output)
                ' Print writes the path without a line terminator, and LineInput reads that whole
                ' first line back.
                Print(number, DataFolder)
                FileClose(number)

            Else

                MessageBox.Show("Sorry, You did not find the palm data files directory.", "EzTrends")
                Exit Sub

            End If

        End If

        OpenFileDialog1.Reset()
        OpenFileDialog1.Title = "Open a PDB File"

        ' An explicit initDir wins. Otherwise the dialog starts in the remembered PDB folder.
        If initDir = "" Then

            OpenFileDialog1.InitialDirectory = DataFolder

        Else

            OpenFileDialog1.InitialDirectory = initDir

        End If

        OpenFileDialog1.Filter = "PDB files (* .PDB)|*.PDB;*.pdb" & "|All files (*.*)|*.*"
        OpenFileDialog1.RestoreDirectory = True

        If OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then

            PlotCSV = False
            pdbFile = OpenFileDialog1.FileName
            Me.Refresh()

            ' NOTE: initialize decompression object .
            If Not NewDecomp Is Nothing Then

                ' then re-create new decomp.
                NewDecomp = Nothing

            End If

            NewDecomp = New Decomp

            NewDecomp.SelectFile(pdbFile)

            If NewDecomp.Get_FltState = -1 Then

                Dataname = NewDecomp.Get_Err

                If Dataname <> "" Then

                    MessageBox.Show(Dataname, "EzTrends", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Return

                End If

            End If

            number = pdbFile.LastIndexOf(".")

            ' The name keeps everything up to the last dot. For example, ...\X.PDB gives
            ' ...\X.JPI.
            jpiFile = pdbFile.Substring(0, number) & ".JPI"

            Dataname = NewDecomp.Get_AircraftID

            ' Parts are joined by plain concatenation, so DataFolderDir must end with a path
            ' separator.
            folder_path = DataFolderDir & Dataname & "\"

            If Not (Directory.Exists(folder_path)) Then

                Directory.CreateDirectory(folder_path)

            End If

            Samepath = folder_path & Path.GetFileName(jpiFile)

            ' An existing file of that name is replaced only after the user agrees. Answering No
            ' leaves both files in place and expands nothing.
            If IO.File.Exists(Samepath) Then

                If MessageBox.Show("""" & Samepath & """ already exists, overwrite?", _
                                   "EzTrends", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = _
                  System.Windows.Forms.DialogResult.Yes Then

                    ' delete the old one.

                    IO.File.Delete(Samepath)
                    IO.File.Move(jpiFile, Samepath)

                Else

                    Exit Sub

                End If

            Else

                IO.File.Move(jpiFile, Samepath)

            End If

            ' save new file path into text box of souce file, in Archive form file operation bar
            ' and update the status of textbox 
            txtSource.Text = Samepath
            Me.Refresh()

            ' ExpandDatFile then reuses the same NewDecomp on the moved file, so the database
            ' records the path under the data folder. The remembered folder stays the PDB's own.
            fileOpenInitDir = System.IO.Path.GetDirectoryName(pdbFile)

            ' NOW Decompress Datafile.
            ' file is on the Datafolder directory

            ExpandDatFile(Samepath)

        End If

    End Sub

    ''' <summary>
    ''' Lets the user pick a recording on removable media, copies it into DataFolderDir\&lt;aircraft
    ''' id&gt;\ and expands the copy. The dialog's default start is the first line of memStick.CFG
    ''' in ApplicationDir. If that file is missing or unreadable, or names a folder that no longer
    ''' exists, a fixed path string is used instead.
    ''' </summary>
    Private Sub SelectMemStick(Optional ByVal initDir As String = "")

        Dim memStick As String = ApplicationDir & "memStick.CFG"
        Dim FileName As String
        Dim Dataname As String
        Dim folder_path As String
        Dim AbstractFileName As String
        Dim InitPath As String

        initStatus(False)

        If IO.File.Exists(memStick) Then

            Dim filenum As Integer = FreeFile()

            Try

                FileOpen(filenum, memStick, OpenMode.Input, OpenAccess.Read)
                InitPath = LineInput(filenum)
                FileClose(filenum)

                If Not Directory.Exists(InitPath) Then

                    ' NOTE: if once copy data file from usb to e drive and then copy back to C:, this situation is helpful to prevent program crash.
                    ' use this default path to instead.
                    InitPath = "::{20D04FE0-3AEA-1069-A2D8-08002B30309D}"

                End If

            Catch ex As Exception

                InitPath = "::{20D04FE0-3AEA-1069-A2D8-08002B30309D}"

            End Try

        Else

            InitPath = "::{20D04FE0-3AEA-1069-A2D8-08002B30309D}"

        End If

        OpenFileDialog1.Reset()
        OpenFileDialog1.Title = "Open a Data File"

        If initDir = "" Then

            OpenFileDialog1.InitialDirectory = InitPath


        Else

            OpenFileDialog1.InitialDirectory = initDir

        End If

        OpenFileDialog1.Filter = "Data files (*.TELVERIA; *.DAT; *.JPI)|*.TELVERIA;*.telveria;*.DAT;*.dat;*.JPI;*.jpi|All Files (*.*)|*.*"
        OpenFileDialog1.RestoreDirectory = True

        If OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then

            ' copy data file & save to our program folder (Datafolder)

            FileName = OpenFileDialog1.FileName

            PlotCSV = False

            If NewDecomp IsNot Nothing Then

                NewDecomp = Nothing

            End If

            NewDecomp = New Decomp
            ' The source is decoded in place first, only to learn its aircraft id before copying.
            NewDecomp.SelectFile(FileName)

            If NewDecomp.Get_FltState = -1 Then

                Dataname = NewDecomp.Get_Err

                If Dataname <> "" Then

                    MessageBox.Show(Dataname, "EzTrends", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub

                End If

            End If

            Dataname = NewDecomp.Get_AircraftID

            folder_path = DataFolderDir & Dataname & "\"

            ' NOTE: creating second folder level
            If Not (Directory.Exists(folder_path)) Then

                Directory.CreateDirectory(folder_path)

            End If


            ' Dir returns only the file name of an existing path, so the copy keeps the source's
            ' name inside the aircraft folder.
            AbstractFileName = folder_path & Dir(FileName)

            'remote the old one and write in the new one
            If System.IO.File.Exists(AbstractFileName) Then

                Dim originalFile As String = AbstractFileName
                ' A file already at the target counts as the same recording when both report the
                ' same download time, and the user may then overwrite it. Otherwise the source is
                ' copied under a new name from CreateNewFileName, so two different recordings with
                ' one name both survive.
                Dim copyFile As String = FileName

                ' if both of files are the same one.
                If compareTwoDataFile(copyFile, originalFile) Then

                    If MessageBox.Show("""" & AbstractFileName & """ already exists, overwrite and decompress?", _
                                       "EzTrends", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = _
                    System.Windows.Forms.DialogResult.Yes Then

                        ' Deleted first because File.Copy without the overwrite flag throws when
                        ' the target exists.
                        System.IO.File.Delete(AbstractFileName)

                        'copy again
                        Try

                            System.IO.File.Copy(FileName, AbstractFileName)

                        Catch EX As Exception

                            MessageBox.Show("Copy file failed.", "EzTrends")
                            Exit Sub
                        End Try


                    Else

                        Exit Sub

                    End If

                Else

                    AbstractFileName = CreateNewFileName(originalFile)

                    If MessageBox.Show("""" & copyFile & """ will copy to """ & _
                                       AbstractFileName & """ and decompress.", _
                                       "EzTrends", MessageBoxButtons.YesNo) = _
                        System.Windows.Forms.DialogResult.Yes Then

                        'copy again
                        Try

                            ' Overwrite is required here because CreateNewFileName has already
                            ' created an empty file at that name to reserve it.
                            System.IO.File.Copy(copyFile, AbstractFileName, True)

                        Catch EX As Exception

                            MessageBox.Show("Copy file failed.", "EzTrends")

                        End Try

                    Else

                        Exit Sub

                    End If

                End If

            Else

                'e drive --> datafolder
                If MessageBox.Show("""" & FileName & """ will be copied to """ & _
                                   AbstractFileName & """ and decompress.", _
                                   "EzTrends", MessageBoxButtons.YesNo, MessageBoxIcon.Question) _
                                   = DialogResult.Yes Then

                    Try

                        System.IO.File.Copy(FileName, AbstractFileName)

                    Catch EX As Exception

                        MessageBox.Show("Copy file failed.", "EzTrends")

                    End Try


                Else

                    Exit Sub

                End If

            End If

            ' NOW Decompress Datafile.
            ' file is on the Datafolder directory
            txtSource.Text = AbstractFileName
            Me.Refresh()
            ' The remembered folder is the source folder, not the data folder copy.
            fileOpenInitDir = System.IO.Path.GetDirectoryName(FileName)

            ExpandDatFile(AbstractFileName)

        End If

    End Sub

    ''' <summary>
    ''' Two recordings match when Decomp reports equal download-time text for both; file contents
    ''' are not compared. Each call decodes both files once more.
    ''' </summary>
    Private Function compareTwoDataFile(ByVal cFile As String, ByVal eFile As String) As Boolean

        Dim eFileTime As String = getDownloadTime(eFile)
        Dim cFileTime As String = getDownloadTime(cFile)

        If eFileTime = cFileTime Then

            Return True

        Else

            Return False

        End If

    End Function

    ''' <summary>
    ''' Uses a throwaway Decomp, so NewDecomp is left untouched.
    ''' </summary>
    Private Function getDownloadTime(ByVal dataFile As String) As String

        Dim tempDecomp As New Decomp
        tempDecomp.SelectFile(dataFile)

        Return tempDecomp.get_dnTime


    End Function

    ''' <summary>
    ''' Finds and reserves a free .JPI name in eFile's folder, built from eFile's base name plus a
    ''' suffix: none, then A to Z, then AA to AZ. Each try creates the file with FileMode.CreateNew,
    ''' which fails if the name exists, so success leaves an empty file that claims the name. For
    ''' X\R1.JPI the first try hits R1.JPI itself, then R1A.JPI, R1B.JPI and so on. After 53 failed
    ''' tries it shows a message and returns an empty string.
    ''' </summary>
    Private Function CreateNewFileName(ByVal eFile As String) As String

        Dim fNumber As String
        Dim fs As FileStream
        Dim fName As String = ""
        Dim DataName As String = "R"
        Dim Ext As String = ".JPI"
        Dim bContinue As Boolean = True
        Dim iCount As Integer = 0

        DataName = Path.GetFileNameWithoutExtension(eFile)

        Do While bContinue

            Select Case iCount
                Case 0
                    fNumber = ""
                Case 1 To 26
                    ' Chr(64 + n) gives A for n = 1 up to Z for n = 26.
                    fNumber = Chr(64 + iCount)
                Case 27 To 52
                    fNumber = "A" & Chr(64 + iCount - 26)
                Case Else
                    MessageBox.Show("Remove multiple flight files named: " & DataName & "*" & Ext)
                    bContinue = False
                    Return ""
            End Select

            ' The new name goes in the folder of eFile, the aircraft folder.
            fName = Path.Combine(Path.GetDirectoryName(eFile), DataName & fNumber & Ext)

            Try
                fs = New FileStream([fName], FileMode.CreateNew, FileAccess.ReadWrite)
                fs.Close()
                bContinue = False
            Catch Ex As Exception
                ' Any exception, not only an existing file, moves on to the next suffix.
                iCount = iCount + 1
                bContinue = True
            End Try


        Loop
        Return fName

    End Function

    ''' <summary>
    ''' Splits a decoder flight line on single spaces and reads tokens by position. Token 0 holds
    ''' the flight number between # and -, token 1 the duration, token 3 the interval, and tokens 5
    ''' onward the start date and time. Number conversion errors throw to the caller. A start time
    ''' that does not parse leaves flt_datetime at its default value.
    ''' </summary>
    Private Function parseFltInfo(ByVal flt_info As String) As FltData

        Dim time_str As String = ""
        Dim number_str As String
        Dim duration_str As String
        Dim interval_str As String
        Dim startaddr As Integer
        Dim endaddr As Integer
        Dim str As String
        Dim idx As Integer

        str = flt_info
        Dim tokens As String() = Split(str, " ")

        '----------------------------flight number
        number_str = tokens(0)
        startaddr = number_str.IndexOf("#")
        endaddr = number_str.IndexOf("-")
        ' For a token 0 of "#12-", IndexOf gives 0 and 3, so Substring(1, 2) yields "12".
        number_str = number_str.Substring(startaddr + 1, endaddr - startaddr - 1)
        parseFltInfo.flt_num = Convert.ToInt32(number_str)

        '----------------------------flight duration
        duration_str = tokens(1)
        parseFltInfo.flt_duration = CDbl(duration_str)

        '----------------------------flight interval
        interval_str = tokens(3)
        parseFltInfo.flt_interval = Convert.ToInt32(interval_str)

        '----------------------------flight start date time
        For idx = 5 To tokens.Length - 1 Step 1

            ' Rejoins the date and time tokens with one space after each, which drops any spaces
            ' left inside a token.
            time_str = time_str + Trim(tokens(idx)) + " "

        Next

        Try

            parseFltInfo.flt_datetime = Convert.ToDateTime(time_str)

        Catch ex As Exception

        End Try

    End Function

    ''' <summary>
    ''' Closing the archive form brings frmEzSave1 back. Hiding the form for plotting does not raise
    ''' this event.
    ''' </summary>
    Private Sub frmArchives_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        frmEzSave1.Show()

    End Sub

#End Region

    ''' <summary>
    ''' Repeats the selection for the source kind last passed to SelectDecompFile.
    ''' </summary>
    Private Sub btnOpenFile_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOpenFile.Click

        SelectDecompFile(fType)

    End Sub

    Private Sub cmdBack_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdBack.Click

        Me.Close()

    End Sub

    ''' <summary>
    ''' Does the same as the FormClosed handler; both events are raised when the form closes.
    ''' </summary>
    Private Sub frmArchives_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed

        frmEzSave1.Show()

    End Sub

#Region "MENU ITEM CLICK EVENT"

    Private Sub menuFileOpen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuFileOpen.Click

        ' Menu items delegate to the buttons, so each action's logic stays in one handler.
        btnOpenFile.PerformClick()

    End Sub

    Private Sub menuBack_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuBack.Click

        cmdBack.PerformClick()

    End Sub

    Private Sub MenuItem4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem4.Click
        Dim tmpInstructDlg As New frmArchiveInstruct

        tmpInstructDlg.Show()

    End Sub

    Private Sub MenuItem5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem5.Click
        ' Shown modally, unlike the instructions window above.
        Dim tmpAboutDlg As New frmAbout

        tmpAboutDlg.ShowDialog()
    End Sub

#End Region

#Region "BUTTON CLICK EVENT"

    'select all the flight if mouse click it
    Private Sub btnSelectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectAll.Click
        Dim loopvar As Integer
        ' Selecting each index in turn keeps them all selected only when the list allows multiple
        ' selection.
        For loopvar = 0 To lstFlights.Items.Count - 1 Step 1
            lstFlights.SetSelected(loopvar, True)
        Next
    End Sub

    'clear all the selected flight if mouse click it
    Private Sub btnClearAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearAll.Click
        lstFlights.ClearSelected()
    End Sub

	''' <summary>
	''' Turns the selected list entries into the shared per-flight arrays and opens the plotting
	''' forms. Every selected entry must be a real flight: a BAD or EMPTY entry stops the whole load
	''' with a message.
	''' </summary>
	Private Sub CmdLoadFlight_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdLoadFlight.Click
		Dim loopvar As Integer
		Dim cur_select As Integer
		Dim temp_sels() As Integer
		Dim temp_str As String
        Dim local_flt_id As Integer

        Me.Cursor = Cursors.WaitCursor

        '1. 选择的航班数 判断是否0
        total_select = lstFlights.SelectedIndices.Count

        If total_select = 0 Then
            MessageBox.Show("Please select a flight.", "EzTrends", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        ReDim plotFileName(total_select - 1)
        ReDim temp_sels(total_select - 1)
        ReDim FltID(total_select - 1)

        'FF Unit for each flight
        ReDim FFUnit(total_select - 1)

        'RecInterval for each flight
        ReDim RecInterval(total_select - 1)

        ' This is date part
        ReDim FltDate(total_select - 1)
        ReDim FltTime(total_select - 1)

        ' flight duration
        ReDim FltDuration(total_select - 1)

        ReDim OATUnit(total_select - 1)

        ReDim Flt_File_ID_Arr(total_select - 1)

        For loopvar = 0 To total_select - 1 Step 1

            ' SelectedIndices is ordered by list position, so flights are stored top to bottom
            ' whatever order they were clicked in.
            temp_sels(loopvar) = lstFlights.SelectedIndices(loopvar)
            cur_select = temp_sels(loopvar)

            '将全部航班名放入 plotFileName 
            plotFileName(loopvar) = lstFlights.Items(cur_select)

            '去掉@符号
            TakeOutSign(plotFileName(loopvar))

            ' TakeOutSign has just removed the "@ " that AddFlighttoListBox inserted, which gives
            ' back the decoder line plus a trailing space.
            If plotFileName(loopvar).IndexOf("BAD") <> -1 Then

                MessageBox.Show("Invalid Flight Data.", "EzTrends", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.Cursor = Cursors.Default
                Exit Sub

            End If

            If plotFileName(loopvar).IndexOf("EMPTY") <> -1 Then

                MessageBox.Show("Empty flight.", "EzTrends", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.Cursor = Cursors.Default
                Exit Sub

            End If

            ' Keeps the cleaned text, because plotFileName is overwritten with the flight number
            ' below.
            temp_str = plotFileName(loopvar)

            ' NOTE: get flight file id etc...
            local_flt_id = findFlightID(plotFileName(loopvar), loopvar)
            ' plotFileName is overwritten with the flight number as text, for example "12".
            ' doPlotCSV puts a file path in this same slot.
            plotFileName(loopvar) = local_flt_id
            FltID(loopvar) = local_flt_id

            'During compare data, FltID and Flt_File_ID_Arr are used, so we need store the value of Fltfile.ID and CurDatafileID to FilIDAr() array.
            'for cross plot. The list text ends with a space that the stored Flt_Info lacks.
            Flt_File_ID_Arr(loopvar) = writetoFltFileIDArr(Trim(temp_str))

        Next loopvar

        Me.Cursor = Cursors.Default

        ' AddFlight is True only when more than one flight is selected.
        If total_select = 1 Then

            AddFlight = False

        Else

            AddFlight = True

        End If

        Me.Hide()
        openMainFormandDetailForm()

    End Sub

    ''' <summary>
    ''' Returns the Flt_File_ID of the stored flight whose Flt_Info equals the given text and whose
    ''' data file belongs to the same aircraft as cur_data_file_id. If no row qualifies, the
    ''' function ends without assigning and returns 0. cur_data_file_id must name an existing
    ''' DATAFILE row, as set by SaveData during the last expand.
    ''' </summary>
    Private Function writetoFltFileIDArr(ByVal flt_info_str As String) As Integer

        Dim cur_data_file_id1 As Integer
        Dim cur_aircraft_id As Integer
        Dim DataSet As New DataSet
        Dim loop_fltFileindex As Integer
        Dim fltFileSQLQuery As String
        Dim total_rows_fltfile As Integer

        'Fetch the current Data_file_id 
        fltFileSQLQuery = "SELECT * FROM DATAFILE WHERE Data_File_ID=" & cur_data_file_id
        da = New OleDbDataAdapter(fltFileSQLQuery, cnEzTrendsDB)
        da.Fill(DataSet, "DATAFILE")

        ' The aircraft of the file currently listed. Flights with the same text from another
        ' aircraft are passed over below.
        cur_aircraft_id = CInt(DataSet.Tables("DATAFILE").Rows(0)("Aircraft_ID"))

        fltFileSQLQuery = "SELECT * FROM FLTFILE WHERE Flt_Info = ?"
        da = New OleDbDataAdapter(fltFileSQLQuery, cnEzTrendsDB)
        da.SelectCommand.Parameters.AddWithValue("@Flt_Info", If(flt_info_str, ""))
        da.Fill(DataSet, "FLTFILE")
        total_rows_fltfile = DataSet.Tables("FLTFILE").Rows.Count

        For loop_fltFileindex = 0 To total_rows_fltfile - 1 Step 1

            cur_data_file_id1 = CInt(DataSet.Tables("FLTFILE").Rows(loop_fltFileindex)("Data_File_ID"))
            Dim tmp_dataset As New DataSet
            Try


                fltFileSQLQuery = "select * from DATAFILE where Data_File_ID = " & cur_data_file_id1
                da = New OleDbDataAdapter(fltFileSQLQuery, cnEzTrendsDB)
                da.Fill(tmp_dataset, "DATAFILE")

            Catch ex As Exception

            End Try

            ' The first FLTFILE row whose data file has this aircraft wins.
            If tmp_dataset.Tables("DATAFILE").Rows(0)("Aircraft_ID") = cur_aircraft_id Then

                Return CInt(DataSet.Tables("FLTFILE").Rows(loop_fltFileindex)("Flt_File_ID"))

            End If

        Next loop_fltFileindex


    End Function

    Private Sub lstFlights_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstFlights.DoubleClick

        CmdLoadFlight.PerformClick()

    End Sub

#End Region

#Region "PUBLIC FUNCTION "

    ''' <summary>
    ''' Removes the first "@" and the one character after it, which undoes AddFlighttoListBox. For
    ''' example, "a b c @ d " becomes "a b c d ". Text without "@" is left as it is.
    ''' </summary>
    Private Sub TakeOutSign(ByRef flt_info_str As String)
        Dim temp_str As String
        Dim loc As Integer

        temp_str = "@"

        loc = flt_info_str.IndexOf(temp_str)

        If loc <> -1 Then

            flt_info_str = flt_info_str.Substring(0, loc) & flt_info_str.Substring(loc + 2, flt_info_str.Length - loc - 2)

        End If

    End Sub

    ''' <summary>
    ''' Reads the flight number between the first # and the first -. As a side effect, it stores in
    ''' FltDuration(i) the trimmed text between that - and the word Hours. For "#12- 1.5 Hours",
    ''' InStr gives 1 and 4, Mid takes "12", and the duration slot gets "1.5". Val turns non-numeric
    ''' text into 0, and a missing # or - also leaves the id at 0.
    ''' </summary>
    Private Function findFlightID(ByVal cur_str As String, ByVal i As Integer) As Integer

        Dim loc_first As Integer
        Dim loc_sec As Integer
        Dim flight_ID As Integer


        loc_first = InStr(cur_str, "#")
        loc_sec = InStr(cur_str, "-")
        If ((loc_first <> 0) And (loc_sec <> 0)) Then

            flight_ID = CInt(Val(Mid(cur_str, loc_first + 1, loc_sec - loc_first - 1)))

        End If

        loc_first = InStr(cur_str, "Hours")
        If ((loc_first <> 0) And (loc_sec <> 0)) Then

            FltDuration(i) = Trim(Mid(cur_str, loc_sec + 1, loc_first - loc_sec - 1))

        End If

        findFlightID = flight_ID

    End Function

#End Region

#Region "INITIALZE RELATIVE PROPERTIES OF MAINFORM AND SUBFORM"

    ''' <summary>
    ''' Creates frmMain only once, tracked by the shared MDIFormOpened flag, so each load adds
    ''' another Form1 child to the same MDI parent. The main menu is disabled before the child
    ''' loads, after the caller has filled the shared arrays and AddFlight. An error while creating
    ''' the child shows a message and leaves the main form shown.
    ''' </summary>
    Private Sub openMainFormandDetailForm()

        If Not MDIFormOpened Then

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

#End Region

#End Region

End Class
End Namespace
