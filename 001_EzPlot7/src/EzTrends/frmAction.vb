' Imports .TELVERIA files from a removable drive. It finds the first removable drive whose root
' holds such files, lets the user pick one of four actions, and copies or moves each file into a
' per-aircraft subfolder of the data folder. Name clashes are settled by comparing download times
' read through Decomp, which leads to an overwrite or a lettered new name. The decompress actions
' then scan the stored copy and write AIRCRAFT, DATAFILE and FLTFILE rows to the .mdb database in
' that order, each step looking up the key the step before produced. Every query replaces the
' shared adapter field da.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Microsoft.Win32
Imports System.Threading
Imports System.IO
Imports System.Data.OleDb

Namespace EzTrends
Public Class frmAction
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Used by getMemDrive with SEM_FAILCRITICALERRORS so that drives with no media can be probed
    ''' without raising a system error dialog.
    ''' </summary>
    Public Declare Function SetErrorMode Lib "kernel32.DLL" (ByVal uMode As Integer) As Integer
    Private Const SEM_FAILCRITICALERRORS As Integer = 1
    ''' <summary>
    ''' Target root for imported files. It is set from DataFolderDir in loadGUI or from the browse
    ''' dialog, and an empty value stops btnOK once an item is selected.
    ''' </summary>
    Dim trans_folder As String

    ''' <summary>
    ''' Built in the Load handler and never opened explicitly; each adapter's Fill and Update open
    ''' and close it themselves.
    ''' </summary>
    Dim cnEzTrendsDB As OleDbConnection
    ''' <summary>
    ''' Shared by all database methods and overwritten before each query, so an OleDbCommandBuilder
    ''' must be created right after the adapter it is meant to serve.
    ''' </summary>
    Dim da As OleDbDataAdapter

    Public Sub loadGUI()
        ' The list text embeds trans_folder, so it is set before drawGUI builds the rows.
        trans_folder = DataFolderDir
        Call drawGUI()
    End Sub

    Private Sub drawGUI()
        Dim arrFilesType(3) As String
        Dim nA As Integer
        Dim arrTrans_Tag(3) As String

        arrFilesType(0) = "Move all TELVERIA files to the folder """ & trans_folder & """"
        arrFilesType(1) = "Copy all TELVERIA files to the folder """ & trans_folder & """"
        arrFilesType(2) = arrFilesType(0) & " , decompress and save in the database"
        arrFilesType(3) = arrFilesType(1) & " , decompress and save in the database"

        ' These tags must match the Select Case strings in CopyorMove exactly; a tag that matched
        ' none would only copy.
        arrTrans_Tag(0) = "Move"
        arrTrans_Tag(1) = "Copy"
        arrTrans_Tag(2) = "Move and Decompress"
        arrTrans_Tag(3) = "Copy and Decompress"

        lvwAction.Clear()
        lvwAction.View = System.Windows.Forms.View.Details
        lvwAction.SmallImageList = ImageList1
        ' A single column with a blank header, wide enough for the long action descriptions.
        lvwAction.Columns.Add("", 1000, HorizontalAlignment.Left)

        For nA = 0 To 3
            Dim item As New ListViewItem()
            ' The image index equals the row index, so each row shows the ImageList1 image at the
            ' same position.
            item = lvwAction.Items.Add(arrFilesType(nA), nA)
            item.Tag = arrTrans_Tag(nA)
        Next nA
        lvwAction.Refresh()

        lblDataFolder.Text = trans_folder
    End Sub

    Private Sub btnCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub btnOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnOK.Click
        Dim mass_drive As String
        Dim cur_item As ListViewItem
        Dim tmp_trans_mode As String

        ' The drive is searched before the selection is read, so with no matching stick the form
        ' closes even when nothing is selected.
        mass_drive = getMemDrive()
        If mass_drive = "" Then
            MessageBox.Show("No TELVERIA files found in memory stick.", "EzTrends")
            Me.Close()
            Exit Sub
        End If

        ' Each selected item runs its own full pass over the drive, in list order. With nothing
        ' selected the form simply closes.
        For Each cur_item In lvwAction.Items
            If cur_item.Selected = True Then
                If trans_folder = "" Then
                    MessageBox.Show("Please go to menu page to check your data folder setting and plug in memory stick again.", "EzTrends")
                    Me.Close()
                    Exit Sub
                End If
                tmp_trans_mode = cur_item.Tag
                Call dealwithJPIfile(mass_drive, tmp_trans_mode)
            End If
        Next cur_item

        Me.Close()
    End Sub

    Private Sub dealwithJPIfile(ByVal m_drive As String, ByVal a_mode As String) 'will deal with all files
        Dim cur_file_ext As String
        Dim local_file_list As String()
        Dim cur_file As String
        Dim local_file_ext_TELVERIA As String = ".TELVERIA"
        Dim local_file_ext_telveria_lower As String = ".telveria"

        ' Only files in the drive root are read, not subfolders. The extension test is
        ' case-sensitive and accepts exactly the two spellings below.
        local_file_list = Directory.GetFiles(m_drive)
        For Each cur_file In local_file_list
            cur_file_ext = Path.GetExtension(cur_file)
            If cur_file_ext = local_file_ext_TELVERIA Or cur_file_ext = local_file_ext_telveria_lower Then
                Me.lblStatus.Text = a_mode & " " & cur_file & " ..."
                Me.lblStatus.Refresh()
                CopyorMove(cur_file, a_mode)
            End If
        Next
    End Sub

    Private Sub CopyorMove(ByVal j_file As String, ByVal a_mode As String)
        Dim local_decomp As New Decomp
        Dim lErr As String
        Dim local_aircraftID As String
        Dim local_path As String
        Dim local_file As String

        local_decomp.SelectFile(j_file)

        ' The file is abandoned only when the state is -1 and Get_Err returns text; any other
        ' state continues with the import.
        If local_decomp.Get_FltState = -1 Then
            lErr = local_decomp.Get_Err
            If lErr <> "" Then
                MessageBox.Show(j_file & " get error: " & lErr, "EzTrends", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
        End If

        'decide the folder name
        local_aircraftID = local_decomp.Get_AircraftID
        ' With trans_folder "D:\Data\" and ID "N123" this gives "D:\Data\N123". A rooted ID
        ' replaces the base entirely, which the next check rejects.
        local_path = System.IO.Path.Combine(trans_folder, local_aircraftID)

        If Not IsInsideFolder(trans_folder, local_path) Then
            MessageBox.Show(j_file & " get error: invalid aircraft ID """ & local_aircraftID & """", "EzTrends", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        If Not System.IO.Directory.Exists(local_path) Then
            System.IO.Directory.CreateDirectory(local_path)
        End If

        'decide the file name
        local_file = System.IO.Path.Combine(local_path, System.IO.Path.GetFileName(j_file))

        'begin to move/copy
        Try
            ' Copy without the overwrite flag throws when the target exists. Any exception, not
            ' only a clash, is routed to DealwithSameFiles.
            System.IO.File.Copy(j_file, local_file)
        Catch ex As Exception
            ' DealwithSameFiles takes local_file ByRef, so a renamed target flows back here and
            ' the decompress steps below read the renamed copy; Nothing means it was not stored.
            Call DealwithSameFiles(j_file, local_file)
        End Try
        If local_file Is Nothing Then Exit Sub ' the source stays on the stick

        ' The source is deleted only after a copy has been stored. Decompression reads local_file,
        ' so a renamed target is the file that gets scanned.
        Select Case a_mode
            Case "Copy"

            Case "Move"
                System.IO.File.Delete(j_file)
            Case "Copy and Decompress"
                Me.lblStatus.Text = "Expand and save " & j_file & " ..."
                Me.lblStatus.Refresh()
                Call DecompMemFile(local_file)
            Case "Move and Decompress"
                System.IO.File.Delete(j_file)
                Me.lblStatus.Text = "Expand and save " & j_file & " ..."
                Me.lblStatus.Refresh()
                Call DecompMemFile(local_file)
        End Select

    End Sub

    ''' <summary>
    ''' Returns True when candidate is the base folder itself or lies beneath it, comparing full
    ''' paths case-insensitively.
    ''' </summary>
    Private Function IsInsideFolder(ByVal baseFolder As String, ByVal candidate As String) As Boolean
        Try
            ' The trailing separator makes "C:\Data" fail to match "C:\Data2\x". An ID that is rooted or
            ' climbs with ".." resolves outside the base and is rejected, while an empty ID
            ' resolves to the base itself and passes. Any path error returns False.
            Dim base_full As String = Path.GetFullPath(If(String.IsNullOrEmpty(baseFolder), ".", baseFolder)).TrimEnd("\"c, "/"c) & Path.DirectorySeparatorChar
            Dim cand_full As String = Path.GetFullPath(If(String.IsNullOrEmpty(candidate), ".", candidate)).TrimEnd("\"c, "/"c) & Path.DirectorySeparatorChar
            Return cand_full.StartsWith(base_full, StringComparison.OrdinalIgnoreCase)
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Reports its outcome through d_file. It is left unchanged when both files have the same
    ''' download time, whether or not the user overwrites. It becomes a new lettered name when the
    ''' times differ and the user accepts, or Nothing when the user declines or no name is free.
    ''' </summary>
    Private Sub DealwithSameFiles(ByRef s_file As String, ByRef d_file As String)
        Dim cur_file As String
        Dim exist_file As String = d_file
        Dim bSameFile As Boolean

        cur_file = s_file
        bSameFile = compareTwoDataFile(cur_file, exist_file)
        If bSameFile Then
            ' Declining keeps d_file pointing at the existing file, so the caller carries on with
            ' that earlier copy.
            If MessageBox.Show("""" & d_file & """ already exists, overwrite?", "EzTrends", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                System.IO.File.Delete(d_file)
                System.IO.File.Copy(s_file, d_file)
            End If
        Else
            d_file = CreateNewFileName(exist_file)
            If d_file Is Nothing Then Exit Sub ' no free name left
            If MessageBox.Show("""" & s_file & """ will be given a new name """ & d_file & """.", "EzTrends", MessageBoxButtons.YesNo) = DialogResult.Yes Then
                ' CreateNewFileName already created an empty file at d_file, so the copy must
                ' overwrite it.
                System.IO.File.Copy(s_file, d_file, True)
            Else
                System.IO.File.Delete(d_file) ' the empty placeholder CreateNewFileName made
                d_file = Nothing
            End If
        End If
    End Sub

    ''' <summary>
    ''' Reserves and returns the first free name in the source file's folder. For "R1234.TELVERIA"
    ''' it tries R1234, then R1234A to R1234Z, then R1234AA to R1234AZ. After 53 failed tries it
    ''' shows a message and returns Nothing.
    ''' </summary>
    Private Function CreateNewFileName(ByVal eFile As String) As String
        Dim sTmp As String = ""
        Dim st As FileStream
        Dim suffix_name As String = "R"
        Dim file_ext As String = ".TELVERIA"
        Dim bContinue As Boolean = True

        Dim nTry As Integer = 0
        Dim cTmp As String
        suffix_name = Path.GetFileNameWithoutExtension(eFile)

        Do While bContinue
            Select Case nTry
                Case 0
                    cTmp = "" 'file name RXXXX.TELVERIA
                Case 1 To 26
                    ' Chr(64 + n) gives "A" for 1 through "Z" for 26.
                    cTmp = Chr(64 + nTry) 'file name RXXXXA.TELVERIA
                Case 27 To 52
                    ' 27 gives "AA" and 52 gives "AZ".
                    cTmp = "A" & Chr(64 + nTry - 26) 'file name RXXXXAA.TELVERIA
                Case Else
                    MessageBox.Show("Remove multiple flight files named: " & suffix_name & "*" & file_ext)
                    bContinue = False
                    Return Nothing
            End Select
            ' The extension is always written in upper case, whatever the source spelling.
            sTmp = Path.Combine(Path.GetDirectoryName(eFile), suffix_name & cTmp & file_ext)

            Try
                ' FileMode.CreateNew fails when the name exists, so a successful open also
                ' reserves the name at once. Any failure moves on to the next suffix.
                st = New FileStream(sTmp, FileMode.CreateNew, FileAccess.ReadWrite)
                st.Close()
                bContinue = False
            Catch ex As Exception
                nTry += 1
                bContinue = True
            End Try
        Loop

        Return sTmp
    End Function

    ''' <summary>
    ''' Two files count as the same when their download times, read through separate Decomp
    ''' instances, are equal strings.
    ''' </summary>
    Private Function compareTwoDataFile(ByVal cFile As String, ByVal eFile As String) As Boolean
        'use the download time to compare it is the same file or not
        Dim cur_dnTime As String
        Dim exist_dnTime As String

        exist_dnTime = getDownloadTime(eFile)
        cur_dnTime = getDownloadTime(cFile)
        If exist_dnTime = cur_dnTime Then
            compareTwoDataFile = True
        Else
            compareTwoDataFile = False
        End If
    End Function

    Private Function getDownloadTime(ByVal dataFile As String) As String
        Dim local_decomp As New Decomp
        local_decomp.SelectFile(dataFile)
        getDownloadTime = local_decomp.get_dnTime
    End Function

    ''' <summary>
    ''' Scans a stored file, keeps its usable flight lines and passes them with the aircraft ID and
    ''' model to SaveData.
    ''' </summary>
    Private Sub DecompMemFile(ByVal cur_file As String)
        Dim local_decomp As New Decomp
        Dim rtn_str As String
        Dim rtn_line() As String
        Dim LR As Integer
        Dim I, J As Integer
        Dim G_FltNumStr As String
        Dim lErr As String
        Dim iMod As Integer
        Dim G_FLTS() As String

        J = 0
        local_decomp.SelectFile(cur_file)

        If local_decomp.Get_FltState = -1 Then
            lErr = local_decomp.Get_Err
            If lErr <> "" Then
                MessageBox.Show(cur_file & " has error: " & lErr, "EzTrends", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
        End If
        ' The model is converted to an integer here and back to text with CStr for SaveData's
        ' EDM_Model comparison.
        iMod = CInt(local_decomp.Get_Model)

        G_FltNumStr = local_decomp.Get_AircraftID
        rtn_str = local_decomp.ScanFile

        ' An empty scan with no error text is not treated as a failure; it yields no flights.
        If rtn_str = "" Then
            lErr = local_decomp.Get_Err
            If lErr <> "" Then
                MessageBox.Show(cur_file & " has error: " & lErr, "EzTrends", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
        End If

        rtn_line = Split(rtn_str, vbCrLf, , CompareMethod.Binary)
        LR = UBound(rtn_line)
        ReDim G_FLTS(LR)

        For I = 0 To LR
            ' Lines "L1", "", "BAD x", "L2" produce G_FLTS = {"L1", "L2"} with J = 2.
            If rtn_line(I).IndexOf("BAD") = -1 And rtn_line(I) <> "" Then
                G_FLTS(J) = rtn_line(I)
                ' Reassigning LR does not change the loop's end, which VB evaluates once on entry.
                LR = J
                J = J + 1
            End If
        Next I

        ' When J is 0 this resizes to -1, an empty array. SaveData still records the aircraft and
        ' the file, but no flights.
        ReDim Preserve G_FLTS(J - 1)
        Call SaveData(cur_file, G_FltNumStr, G_FLTS, CStr(iMod))
    End Sub

    ''' <summary>
    ''' Finds or inserts the aircraft, then finds or inserts the data file row for that aircraft,
    ''' then adds each flight line not already stored for the aircraft.
    ''' </summary>
    Private Sub SaveData(ByVal dataFile As String, ByVal AircraftName As String, ByVal FltArr() As String, ByVal local_model As String)
        Dim dtset As New DataSet
        Dim bFoundAircraft As Boolean = False
        Dim bFoundDataFile As Boolean = False
        Dim index As Integer
        Dim local_aircraft_id As Integer
        Dim local_data_file_id As Integer

        Dim local_telveria_file As String
        Dim local_telveria_file_path As String

        Dim rst, test_rst As DataRow
        Dim bExistSameFltInfo As Boolean

        'separate local_telveria_file and local_telveria_file_path
        local_telveria_file = Path.GetFileName(dataFile)
        local_telveria_file_path = Path.GetDirectoryName(dataFile)

        Try
            Dim strSQL As String
            Dim local_cb As OleDbCommandBuilder

            'First, get AIRCRAFT ID from AIRCRAFT
            strSQL = "SELECT * FROM AIRCRAFT"
            da = New OleDbDataAdapter(strSQL, cnEzTrendsDB)
            da.Fill(dtset, "AIRCRAFT")

            For index = 0 To dtset.Tables("AIRCRAFT").Rows.Count - 1
                ' The linear scan returns the first row whose name matches. Comparisons are
                ' late-bound because Option Strict is Off.
                If dtset.Tables("AIRCRAFT").Rows(index)("Aircraft_Name") = AircraftName Then
                    local_aircraft_id = dtset.Tables("AIRCRAFT").Rows(index)("Aircraft_ID")
                    bFoundAircraft = True
                    Exit For
                End If
            Next
            If bFoundAircraft = False Then
                ' The builder generates the INSERT from the SELECT that da currently holds.
                local_cb = New OleDbCommandBuilder(da)
                rst = dtset.Tables("AIRCRAFT").NewRow()
                rst("Aircraft_Name") = AircraftName
                dtset.Tables("AIRCRAFT").Rows.Add(rst) 'update DataTable of DataSet
                da.Update(dtset, "AIRCRAFT") 'update database
                ' Clear empties every table in dtset. The refill and rescan read back the
                ' Aircraft_ID the database assigned to the new row.
                dtset.Clear()
                da.Fill(dtset, "AIRCRAFT")
                For index = 0 To dtset.Tables("AIRCRAFT").Rows.Count - 1
                    If dtset.Tables("AIRCRAFT").Rows(index)("Aircraft_Name") = AircraftName Then
                        local_aircraft_id = dtset.Tables("AIRCRAFT").Rows(index)("Aircraft_ID")
                        bFoundAircraft = True
                        Exit For
                    End If
                Next
            End If

            'Second, get the DATAFILE info from DATAFILE table
            bFoundDataFile = False
            strSQL = "SELECT * FROM DATAFILE"
            da = New OleDbDataAdapter(strSQL, cnEzTrendsDB)
            ' DATAFILE goes into the same DataSet as AIRCRAFT.
            da.Fill(dtset, "DATAFILE")
            For index = 0 To dtset.Tables("DATAFILE").Rows.Count - 1
                test_rst = dtset.Tables("DATAFILE").Rows(index)
                ' All four columns must match. The same file name under another folder, aircraft
                ' or model gets a row of its own.
                If (test_rst("File_Name") = local_telveria_file) And (test_rst("Aircraft_ID") = local_aircraft_id) And (test_rst("File_Path") = local_telveria_file_path) And (test_rst("EDM_Model") = local_model) Then
                    bFoundDataFile = True
                    local_data_file_id = test_rst("Data_File_ID")
                    Exit For
                End If
            Next
            If bFoundDataFile = False Then
                local_cb = New OleDbCommandBuilder(da)
                rst = dtset.Tables("DATAFILE").NewRow()
                rst("File_Name") = local_telveria_file
                rst("Aircraft_ID") = local_aircraft_id
                rst("File_Path") = local_telveria_file_path
                rst("EDM_Model") = local_model
                dtset.Tables("DATAFILE").Rows.Add(rst) 'update DataTable of DataSet
                da.Update(dtset, "DATAFILE") 'update database
                dtset.Clear()
                da.Fill(dtset, "DATAFILE")
                For index = 0 To dtset.Tables("DATAFILE").Rows.Count - 1
                    test_rst = dtset.Tables("DATAFILE").Rows(index)
                    If (test_rst("File_Name") = local_telveria_file) And (test_rst("Aircraft_ID") = local_aircraft_id) And (test_rst("File_Path") = local_telveria_file_path) And (test_rst("EDM_Model") = local_model) Then
                        bFoundDataFile = True
                        local_data_file_id = test_rst("Data_File_ID")
                        Exit For
                    End If
                Next
            End If

            'Third, capture FLTFILE info
            For index = 0 To FltArr.Length - 1
                ' A flight line is skipped when the same Flt_Info text is already stored under any
                ' data file of this aircraft, so re-importing a file adds no duplicate flights.
                bExistSameFltInfo = checkFltInfoExistence(FltArr(index), local_aircraft_id)
                If (bExistSameFltInfo = False) Then
                    SaveFltInfo(local_data_file_id, FltArr(index))
                End If
            Next

        Catch eDB As Exception
            ' Any error, including one thrown while parsing a flight, ends the whole save after
            ' the message. Rows already written stay in the database.
            MessageBox.Show(eDB.Message, "EzTrends", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
        End Try

    End Sub

    ''' <summary>
    ''' Returns True when a FLTFILE row with this exact Flt_Info belongs to a DATAFILE row of the
    ''' given aircraft.
    ''' </summary>
    Private Function checkFltInfoExistence(ByVal local_flt_info As String, ByVal local_aircraft_id As Integer) As Boolean
        Dim detect_same_telveria_info As Boolean = False
        Dim ds_fltfile As New DataSet

        Try
            Dim strSQL As String
            Dim iTotalRows As Integer
            Dim i As Integer
            Dim data_file_id_set() As Integer
            Dim ds_datafile As DataSet

            ' OleDb placeholders are positional, so the parameter name added below does not
            ' matter.
            strSQL = "SELECT * FROM FLTFILE WHERE Flt_Info = ?"
            da = New OleDbDataAdapter(strSQL, cnEzTrendsDB)
            da.SelectCommand.Parameters.AddWithValue("@Flt_Info", local_flt_info)
            da.Fill(ds_fltfile, "FLTFILE")
            iTotalRows = ds_fltfile.Tables("FLTFILE").Rows.Count

            If iTotalRows < 1 Then
                detect_same_telveria_info = False
                Exit Try
            Else
                ReDim data_file_id_set(iTotalRows - 1)
                For i = 0 To (iTotalRows - 1)
                    data_file_id_set(i) = ds_fltfile.Tables("FLTFILE").Rows(i)("Data_File_ID")
                    ds_datafile = New DataSet
                    ' One query runs per matching FLTFILE row, and the loop stops at the first
                    ' hit.
                    strSQL = "SELECT * FROM DATAFILE WHERE Aircraft_ID = " & local_aircraft_id & " AND Data_File_ID = " & data_file_id_set(i)
                    da = New OleDbDataAdapter(strSQL, cnEzTrendsDB)
                    da.Fill(ds_datafile, "DATAFILE")
                    If ds_datafile.Tables("DATAFILE").Rows.Count >= 1 Then
                        detect_same_telveria_info = True
                        Exit For
                    End If
                Next
            End If
        Catch eFlightInfo As Exception
            ' On error the function returns False, so the caller goes on to insert the flight.
            MessageBox.Show(eFlightInfo.Message, "Check Flight Existence")
        End Try

        Return detect_same_telveria_info
    End Function

    ''' <summary>
    ''' Produces the text stored as Start_DateTime: the culture's date separator is replaced by "/",
    ''' and a trailing "a.m."/"p.m." becomes "am"/"pm".
    ''' </summary>
    Private Function ChangeFltTimeFormat(ByVal cur_flt_data As FltData) As String
        Dim date_separator, datetime, cur_system_date_separator As String
        Dim standard_date_separator As String = "/"
        Dim date_format As String

        date_separator = Nothing
        cur_system_date_separator = System.Threading.Thread.CurrentThread.CurrentCulture.DateTimeFormat.DateSeparator.ToString
        ' Rebuilds the date with "/" from the first three pieces split on the culture separator;
        ' the third keeps the rest, so a time with the same separator stays whole.
        ' For separator ".", "d.m.yyyy h.mm.ss" becomes "d/m/yyyy h.mm.ss".
        If cur_system_date_separator <> standard_date_separator Then
            datetime = cur_flt_data.flt_datetime.ToString
            Dim date_array As String()
            date_array = Split(datetime, cur_system_date_separator, 3, CompareMethod.Binary)
            datetime = date_array(0) & standard_date_separator & date_array(1) & standard_date_separator & date_array(2)
            date_separator = datetime
        Else
            date_separator = cur_flt_data.flt_datetime
        End If

        'change date format - a.m. to am
        datetime = cur_flt_data.flt_datetime.ToString
        ' "10:05:00 a.m." ends in "a.m." and becomes "10:05:00 am".
        date_format = Strings.Right(datetime, 4)
        If date_format = "a.m." Or date_format = "A.M." Then
            date_format = "am"
            datetime = datetime.Substring(0, datetime.Length - 4)
            datetime = datetime & date_format
            date_separator = datetime
        ElseIf date_format = "p.m." Or date_format = "P.M." Then
            date_format = "pm"
            datetime = datetime.Substring(0, datetime.Length - 4)
            datetime = datetime & date_format
            date_separator = datetime
        End If

        ChangeFltTimeFormat = date_separator
    End Function

    Private Sub SaveFltInfo(ByVal cur_file_id As Integer, ByVal cur_flt_info As String)
        ' Lines containing "EMPTY" are skipped here as well as lines containing "BAD".
        If (cur_flt_info.IndexOf("BAD") <> -1) Or (cur_flt_info.IndexOf("EMPTY") <> -1) Then
            Exit Sub
        End If

        ' Parsing runs outside the Try, so a malformed line throws into SaveData's handler and
        ' stops the rest of that file's save.
        Dim cur_flt_data As FltData = parseFltInfo(cur_flt_info)
        Dim fixed_start_datetime As String = ChangeFltTimeFormat(cur_flt_data)

        Try
            Dim strSQl As String
            Dim local_cb As OleDbCommandBuilder
            Dim ds_fltfile As DataSet
            Dim rst As DataRow

            strSQl = "SELECT * FROM FLTFILE"
            da = New OleDbDataAdapter(strSQl, cnEzTrendsDB)
            ds_fltfile = New DataSet
            da.Fill(ds_fltfile, "FLTFILE")
            ' The whole table is loaded only so that the builder and NewRow have the schema. One
            ' row is inserted per call.
            local_cb = New OleDbCommandBuilder(da)
            rst = ds_fltfile.Tables("FLTFILE").NewRow()
            rst("Data_File_ID") = cur_file_id
            rst("Flt_Info") = cur_flt_info
            rst("Flt_Num") = cur_flt_data.flt_num
            rst("Flt_Interval") = cur_flt_data.flt_interval
            rst("Flt_Duration") = cur_flt_data.flt_duration
            rst("Start_DateTime") = fixed_start_datetime
            ds_fltfile.Tables("FLTFILE").Rows.Add(rst)
            da.Update(ds_fltfile, "FLTFILE")
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Save Flight Info")
        End Try
    End Sub

    ''' <summary>
    ''' Splits the line on single spaces. In field 0 the flight number lies between "#" and "-", so
    ''' "x#12-y" gives 12. Field 1 is the duration, field 3 the interval, and fields 5 and 6 the
    ''' date and time; fields 2 and 4 are not read.
    ''' </summary>
    Private Function parseFltInfo(ByVal flt_info As String) As FltData
        Dim dTime As String
        Dim str_duration As String
        Dim str_flt_num As String
        Dim str_interval As String
        Dim s As FltData
        Dim dtArr() As String
        Dim iStart As Integer
        Dim iEnd As Integer

        dtArr = Split(flt_info, " ", , CompareMethod.Binary)
        str_flt_num = dtArr(0)

        iStart = str_flt_num.IndexOf("#")
        iEnd = str_flt_num.IndexOf("-")
        str_flt_num = str_flt_num.Substring(iStart + 1, iEnd - iStart - 1)
        s.flt_num = Convert.ToInt32(str_flt_num)

        str_duration = dtArr(1)
        ' Both conversions use the current culture, so the decimal mark and date order must match
        ' the system settings.
        s.flt_duration = Convert.ToDouble(str_duration)

        str_interval = dtArr(3)
        s.flt_interval = Convert.ToInt32(str_interval)

        dTime = Trim(dtArr(5)) & " " & Trim(dtArr(6))
        s.flt_datetime = Convert.ToDateTime(dTime)

        Return s
    End Function

    ''' <summary>
    ''' One parsed flight line, filled by parseFltInfo and written by SaveFltInfo.
    ''' </summary>
    Private Structure FltData
        Dim flt_num As Integer
        Dim flt_datetime As DateTime
        Dim flt_duration As Double
        Dim flt_interval As Integer
    End Structure

    ''' <summary>
    ''' Returns the root of the first removable drive, such as "E:\", whose root holds a .TELVERIA
    ''' or .telveria file. Returns "" when there is none.
    ''' </summary>
    Private Function getMemDrive() As String
        Dim local_drives_array() As String
        Dim local_drv As String
        Dim memdrive As Boolean = False
        Dim dir_upper As String = ""

        local_drives_array = Directory.GetLogicalDrives
        ' Suppresses the system error dialog on drives with no media. The call is made only on
        ' NT-family platforms.
        If Environment.OSVersion.Platform = PlatformID.Win32NT Then Call SetErrorMode(SEM_FAILCRITICALERRORS)

        For Each local_drv In local_drives_array
            Try
                Dim drvSubstring As String = local_drv.TrimEnd("\"c) ' "C:\" gives "C:"; a Linux mount point stays whole
                Dim drvPath As String = "Win32_LogicalDisk='" & drvSubstring & "'"
                ' WMI keys Win32_LogicalDisk by a drive letter without the trailing backslash,
                ' such as "C:".
                Dim obj As New System.Management.ManagementObject(drvPath)
                Dim drvType As UInteger = obj.Item("DriveType")
                If drvType.ToString = 2 Then 'means removable disk
                    Dim local_file_list() As String = Directory.GetFiles(local_drv)
                    For Each cur_file As String In local_file_list
                        If Path.GetExtension(cur_file) = ".TELVERIA" Or Path.GetExtension(cur_file) = ".telveria" Then
                            dir_upper = local_drv
                            memdrive = True
                            Exit For
                        End If
                    Next
                End If
            Catch eMemDrive As Exception
            End Try

            If memdrive Then
                Exit For
            End If
        Next

        getMemDrive = dir_upper
    End Function

    ''' <summary>
    ''' Changes the target only for this form. DataFolderDir is left as it was, and the list is
    ''' redrawn so its text names the new folder.
    ''' </summary>
    Private Sub btnBrowse_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
        Dim message As String = "Set the data folder you want to put data files."

        Dim fd As New FolderBrowserDialog
        fd.Description = message
        fd.RootFolder = System.Environment.SpecialFolder.MyComputer
        fd.ShowNewFolderButton = False
        fd.SelectedPath = DataFolderDir

        If fd.ShowDialog() = DialogResult.OK Then
            trans_folder = fd.SelectedPath
            ' A trailing backslash keeps the list text in the same form as a folder ending in "\".
            If Not trans_folder.EndsWith("\") Then trans_folder = trans_folder & "\"

            Call drawGUI()
            MyBase.Refresh()
        End If
    End Sub

    ''' <summary>
    ''' Points the connection at EzTrends.mdb in the application folder. If setup fails it shows the
    ''' message and End terminates the whole application.
    ''' </summary>
    Private Sub frmAction_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Dim filePath As String
            filePath = Application.StartupPath & "\EzTrends.mdb"

            cnEzTrendsDB = New OleDbConnection
            cnEzTrendsDB.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & filePath & ";Persist Security Info=True;Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
        Catch ex As Exception
            MessageBox.Show(ex.Message, "EzTrends", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End
        End Try
    End Sub

End Class
End Namespace
