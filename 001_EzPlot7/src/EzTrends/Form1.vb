' Loads the selected flights into one shared data grid, shows their header lines in a status list,
' and then opens the plot windows. loadDetailform is the entry point. For decoded flights it
' writes the header lines itself and prepareData reads each flight record by record into a
' DataTable. For a CSV file it reads the file through RawData1.LoadCSV, and GetCSVDetails and
' parseDetail fill the shared header globals. Both paths then have RawData1 check, configure and
' parse the sheet, and startPlot creates the graph, option and summary windows, enables menus and
' closes this form.
Imports System
Imports System.Windows.Forms
Namespace EzTrends
Public Class Form1

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' One row per selected flight, with columns 0 to 5. Column 0 is the first word of a CSV file's
    ''' first line, columns 1 and 2 hold the header and aircraft lines, and columns 3 to 5 hold the
    ''' flight, units and duration lines.
    ''' </summary>
    Private FltDetail(,) As String
    ''' <summary>
    ''' Index of the next list item that movecursor selects; prepareData also advances it by hand
    ''' for the blank line it adds without selecting.
    ''' </summary>
    Private line_idx As Integer = 0

    ''' <summary>
    ''' The array is sized and RawData1 is created before either branch runs, because the CSV branch
    ''' calls RawData1.LoadCSV and prepareData hands its table to RawData1's grid.
    ''' </summary>
    Public Sub loadDetailform()

        Dim i, j As Integer
        Dim rec_data As String
        Dim csvline() As String


        ReDim FltDetail(total_select - 1, 5)

        ControlBox = False
        StartPosition = FormStartPosition.CenterScreen
        RawData1 = New DrawData
        RawData1.MdiParent = MainForm
        Cursor = Cursors.WaitCursor
        LstDetails.Items.Clear()
        lblDetail.Text = "Loading Status:"

        ' For decoded flights, the same model/software line and aircraft line are copied into
        ' columns 1 and 2 of every selected flight's row.
        If PlotCSV = False Then
            rec_data = "EDM - " & ModelNum & " " & SWVer & " Northwind Avionics © 1999 - 2011"
            LstDetails.Items.Add(rec_data)
            movecursor()
            For j = 0 To total_select - 1
                FltDetail(j, 1) = rec_data
            Next
            ' Underscores are trimmed from both ends only, so "_N12_" becomes "N12".
            rec_data = "Aircraft Number: " & AircraftID.Trim(New Char() {"_"c})
            LstDetails.Items.Add(rec_data)
            movecursor()
            For j = 0 To total_select - 1
                FltDetail(j, 2) = rec_data
            Next

            LstDetails.Items.Add("~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~")
            movecursor()
            LstDetails.Items.Add("")
            movecursor()
            ' The form is shown and repainted before prepareData so the list and progress bar are
            ' visible during the long record loop.
            Show()
            Refresh()
            prepareData()
            Cursor = Cursors.Default
        Else
            ' csv file start
            Show()
            Refresh()
            'plotFileName(total_select - 1) is the current file name
            csvline = RawData1.LoadCSV(plotFileName(total_select - 1))
            ' Fills row 0 of FltDetail and the model, aircraft, flight, unit and duration globals
            ' from the file's first six lines.
            GetCSVDetails(csvline)
            ' A line that failed to parse leaves Nothing in FltDetail, and ListBox.Items.Add
            ' throws on Nothing, so the empty Catch stops adding at the first missing line.
            Try
                LstDetails.Items.Add(FltDetail(0, 1))
                LstDetails.Items.Add(FltDetail(0, 2))
                LstDetails.Items.Add("~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~")
                LstDetails.Items.Add("")
                LstDetails.Items.Add(FltDetail(0, 3))
                LstDetails.Items.Add(FltDetail(0, 4))
                LstDetails.Items.Add(FltDetail(0, 5))
            Catch ex As Exception
            End Try
        End If
        Cursor = Cursors.WaitCursor

        ' Both branches meet here; the turbine check and grid setup come before Parsecsvsheet, and
        ' getDataValues runs after it.
        RawData1.CheckTurbineData()
        RawData1.ConfigDataGridView()

        Label1.Text = "Parsing data ..."
        ProgressBar1.Value = 0
        Refresh()
        RawData1.Parsecsvsheet()
        ' Setting Value above Maximum throws, so if Maximum is below 2 the Catch puts the bar back
        ' to 0.
        Try
            ProgressBar1.Value = ProgressBar1.Value + 2
        Catch ex As Exception
            ProgressBar1.Value = 0
        End Try

        Refresh()
        getDataValues()

        Label1.Text = ""
        ProgressBar1.Value = 0
        Cursor = Cursors.Default
        ' startPlot ends by closing this form, so nothing may follow it here.
        startPlot()
    End Sub

    ''' <summary>
    ''' Rejects the file when its first word contains "EzSave"; End then terminates the whole
    ''' application.
    ''' </summary>
    Private Sub GetCSVDetails(ByVal line() As String)
        Dim cnt As Integer = 0
        Dim det() As String
        det = line(0).Split(New Char() {" "c})
        FltDetail(0, 0) = det(0)
        If FltDetail(0, 0).IndexOf("EzSave") <> -1 Then
            MessageBox.Show("Sorry, this is not a proper TELVERIA flight data, Load failed!", "EzTrends", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End
            Exit Sub
        End If
        For cnt = 1 To 5
            Try
                ' The export writes its info lines in quotes, which LoadCSV keeps.
                FltDetail(0, cnt) = line(cnt).Replace("""", "")
                parseDetail(FltDetail(0, cnt))
            Catch ex As Exception
            End Try
        Next
    End Sub

    ''' <summary>
    ''' Must be called right after each Add so line_idx matches the item just added; SetSelected
    ''' throws if the index is past the list's end.
    ''' </summary>
    Private Sub movecursor()
        LstDetails.SetSelected(line_idx, True)
        line_idx = line_idx + 1
    End Sub

    ''' <summary>
    ''' The first matching keyword wins, so a line containing "EDM" or "VM" is always treated as the
    ''' header line. For "EDM - 830 V 3.11 J", ModelNum is the text between the first "-" and the
    ''' first "V" ("830"), and SWVer is the text before the first "J" ("3.11") before it is passed
    ''' through VersionFormat.
    ''' </summary>
    Private Sub parseDetail(ByVal detail_str As String)
        If (detail_str.IndexOf("EDM") <> -1) Or (detail_str.IndexOf("VM") <> -1) Then
            Dim idx1, idx2, idx3 As Integer
            idx1 = detail_str.IndexOf("-")
            idx2 = detail_str.IndexOf("V")
            ModelNum = Trim(detail_str.Substring(idx1 + 1, idx2 - idx1 - 1)) ' get the edm number from this string
            idx3 = detail_str.IndexOf("J")
            SWVer = Trim(detail_str.Substring(idx2 + 1, idx3 - idx2 - 1))
            SWVer = VersionFormat(SWVer)
        ElseIf (detail_str.IndexOf("Aircraft Number") <> -1) Then
            ' Takes the text after the last space, so an ID containing spaces keeps only its last
            ' word.
            Dim index As Integer = detail_str.LastIndexOf(" ")
            AircraftID = Trim(detail_str.Substring(index + 1))
        ElseIf (detail_str.IndexOf("Flight") <> -1) Then

            Dim index1, index2 As Integer
            Dim fltstr1, fltstr2 As String

            ' For "Flight #<id> <date> <time>", Mid is 1-based, so index1 + 2 starts just after
            ' "#". The ID runs to the next space, the date to the following space, and the time is
            ' the rest. With fewer than two spaces after the ID, Substring gets a length of -1 and
            ' throws; the Catch in GetCSVDetails absorbs it.
            index1 = detail_str.IndexOf("#")
            fltstr1 = Trim(Mid(detail_str, index1 + 2))
            index2 = fltstr1.IndexOf(" ")
            FltID(0) = Val(fltstr1.Substring(0, index2))

            fltstr1 = Trim(Mid(fltstr1, index2 + 1))
            index2 = fltstr1.IndexOf(" ")
            FltDate(0) = Trim(fltstr1.Substring(0, index2))
            FltTime(0) = Trim(fltstr1.Substring(index2 + 1))
        ElseIf (detail_str.IndexOf("Eng") <> -1) Then

            Dim index1, index2 As Integer
            Dim fltstr1 As String

            ' For the line built in prepareData, "Eng Deg F  OAT Deg C  F/F GPH", the text after
            ' the first "Deg" gives EngUnit "F". The remainder "OAT Deg C  F/F GPH" gives OATUnit
            ' "C" (between "Deg" and "F/F") and FFUnit "GPH". The four branches cover every
            ' presence combination of the OAT and F/F parts.
            index1 = InStr(detail_str, "Deg")
            fltstr1 = Trim(Mid(detail_str, index1 + 3))
            index1 = InStr(fltstr1, " ")
            EngUnit = Trim(Mid(fltstr1, 1, index1 - 1))

            fltstr1 = Trim(Mid(fltstr1, index1 + 1))
            If ((fltstr1.IndexOf("Deg") <> -1) And (fltstr1.IndexOf("F/F") <> -1)) Then
                index1 = InStr(fltstr1, "Deg")
                index2 = InStr(fltstr1, "F/F")
                OATUnit(0) = Trim(Mid(fltstr1, index1 + 3, index2 - index1 - 3))
                FFUnit(0) = Trim(Mid(fltstr1, index2 + 3))
            ElseIf ((fltstr1.IndexOf("Deg") <> -1) And (fltstr1.IndexOf("F/F") = -1)) Then
                FFUnit(0) = ""
                index1 = InStr(fltstr1, "Deg")
                OATUnit(0) = Trim(Mid(fltstr1, index1 + 3))
            ElseIf ((fltstr1.IndexOf("Deg") = -1) And (fltstr1.IndexOf("F/F") <> -1)) Then
                OATUnit(0) = ""
                index2 = InStr(fltstr1, "F/F")
                FFUnit(0) = Trim(Mid(fltstr1, index2 + 3))
            ElseIf ((fltstr1.IndexOf("Deg") = -1) And (fltstr1.IndexOf("F/F") = -1)) Then
                OATUnit(0) = ""
                FFUnit(0) = ""
            End If

        ElseIf (detail_str.IndexOf("Duration") <> -1) Then
            Dim index1, index2 As Integer
            Dim fltstr1 As String

            ' For "Duration 1.50 Hours Interval 6 Seconds", "tion" is at position 5, so Mid starts
            ' at 9 with length 15 - 5 - 5 = 5, giving " 1.50" and, after Trim, "1.50". The
            ' interval is the first word after "Interval", so the line needs a space after that
            ' value.
            index1 = InStr(detail_str, "tion")
            index2 = InStr(detail_str, "Hours")
            FltDuration(0) = Trim(Mid(detail_str, index1 + 4, index2 - index1 - 4 - 1))

            index1 = InStr(detail_str, "Interval")
            fltstr1 = Trim(Mid(detail_str, index1 + 8))
            index1 = InStr(fltstr1, " ")
            RecInterval(0) = Trim(Mid(fltstr1, 1, index1 - 1))
        End If

    End Sub

    ''' <summary>
    ''' Opens each selected flight through NewDecomp, copies its header fields, writes three detail
    ''' lines, and appends its records to one DataTable shared by all flights. RecordCount numbers
    ''' the INDEX column across flights. Columns are built only while no row has been added, and
    ''' each later flight starts with a separator row.
    ''' </summary>
    Private Sub prepareData()

        Dim i As Integer
        Dim el_Count As Integer
        Dim csvline() As String
        Dim colNames() As String
        Dim details(2) As String
        Dim strLine As String
        Dim FristRec As String = ""
        Dim strError As String
        Dim RecordCount As Integer
        Dim recordEnd As String = ""
        Dim IsFirst As Boolean = False

        Dim dtCsvsheet As New DataTable

        Dim hp_str As String
        RecordCount = 0

        For i = 0 To total_select - 1
            'added new functions for import data.
            NewDecomp.OpenFlight(FltID(i))
            strError = NewDecomp.Get_Err()
            ' A flight that fails to open gets an error box and a jump to Notthing, so nothing
            ' from it reaches the table.
            If (NewDecomp.Get_FltState = -1) Then
                MessageBox.Show(strError, "EzTrends", MessageBoxButtons.OK, MessageBoxIcon.Error)
                GoTo Notthing
            End If

            'Flight Header Section
            Dim j As Integer
            ' Exit For leaves j on the first entry whose ID equals this flight's ID, and the
            ' header fields below are read from that entry.
            For j = 0 To 500
                If FltID(i) = NewDecomp(j).ID Then Exit For
            Next
            FFUnit(i) = getFFDeg(NewDecomp(j).fuelunit)
            hp_str = Trim(NewDecomp(j).horsepower)
            RecInterval(i) = Trim(NewDecomp(j).interval)
            FltDate(i) = Trim(NewDecomp(j).dat_e)
            FltTime(i) = Trim(NewDecomp(j).time)

            ' Below model 900 the OAT unit comes from a bit in the horsepower field; otherwise the
            ' decoder reports it.
            If Val(ModelNum) < 900 Then
                OATUnit(i) = getOATDeg(hp_str)
            Else
                OATUnit(i) = NewDecomp.Get_OATDeg
            End If

            Label1.Text = "Load Flight #" & FltID(i) & " ..."
            ProgressBar1.Maximum = NewDecomp(j).rec_cont
            ProgressBar1.Value = 0

            details(0) = "Flight #" & FltID(i) & " " & FltDate(i) & " " & FltTime(i)
            details(1) = "Eng Deg " & EngUnit & "  OAT Deg " & OATUnit(i) & "  F/F " & FFUnit(i)
            details(2) = "Duration " & FltDuration(i) & " Hours Interval " & RecInterval(i) & " Seconds"

            For j = 0 To 2
                LstDetails.Items.Add(details(j))
                movecursor()
            Next
            Refresh()
            ' The blank line is added without movecursor, so line_idx is advanced by hand to stay
            ' aligned with the list.
            LstDetails.Items.Add("")
            line_idx = line_idx + 1
            LstDetails.ClearSelected()

            FltDetail(i, 3) = details(0)
            FltDetail(i, 4) = details(1)
            FltDetail(i, 5) = details(2)


            IsFirst = True
            FristRec = ""
            recordEnd = ""
            'get the colomn name at the frist line
            strLine = NewDecomp.ReadRecord
            ' The first record is the column-name line. For "TIME,E1,E2", UBound is 2, so the loop
            ' below runs j from 0 to 3: INDEX plus three named columns.
            colNames = Split(strLine, ",")
            el_Count = UBound(colNames)
            ' If earlier flights added no rows, the columns they built are dropped and rebuilt
            ' from this flight's names.
            If RecordCount = 0 And i > 0 Then
                dtCsvsheet.Columns.Clear()
            End If

            If RecordCount = 0 Then
                Dim newColumn As DataColumn
                For j = 0 To el_Count + 1
                    newColumn = New DataColumn
                    If j = 0 Then
                        newColumn.ColumnName = "INDEX"
                    Else
                        newColumn.ColumnName = Trim(colNames(j - 1))
                    End If
                    dtCsvsheet.Columns.Add(newColumn)
                Next

            Else
                ' Later flights begin with a row holding its own INDEX and "*" in every named
                ' column, marking the boundary between flights in the grid.
                Dim newRow As DataRow
                newRow = dtCsvsheet.NewRow
                For j = 0 To el_Count + 1
                    If (j = 0) Then
                        newRow.Item("INDEX") = RecordCount
                    Else
                        newRow.Item(colNames(j - 1)) = "*"
                    End If
                Next
                dtCsvsheet.Rows.Add(newRow)
                RecordCount = RecordCount + 1

            End If

            ProgressBar1.PerformStep()
            Try
                ' The flag is True for the first data record read and is set False after each
                ' record is added.
                NewDecomp.firstHOBRec = True
                strLine = NewDecomp.ReadRecord()
                Do While strLine <> ""
                    ' The first data record is kept in FristRec and every later one overwrites
                    ' recordEnd, so recordEnd ends as the last record; with a single record it
                    ' stays "".
                    If IsFirst Then
                        FristRec = strLine
                        IsFirst = False
                    Else
                        recordEnd = strLine

                    End If

                    csvline = Split(strLine, ",")
                    el_Count = UBound(csvline)

                    Dim newRow As DataRow = dtCsvsheet.NewRow
                    ' The loop follows this record's field count. A record with more fields than
                    ' there are column names throws at colNames(j - 1), and the Catch ends this
                    ' flight's reading with strLine still non-empty.
                    For j = 0 To el_Count + 1

                        If (j = 0) Then
                            newRow.Item("INDEX") = RecordCount

                        Else
                            newRow.Item(colNames(j - 1)) = csvline(j - 1)

                        End If
                    Next
                    dtCsvsheet.Rows.Add(newRow)
                    ProgressBar1.PerformStep()
                    RecordCount = RecordCount + 1
                    NewDecomp.firstHOBRec = False
                    strLine = NewDecomp.ReadRecord()
                Loop
            Catch ex As Exception
                MessageBox.Show(ex.Message, "EzTrends")
            End Try

            ' Duration is recomputed only when the loop reached the end; after an exception
            ' strLine still holds the failed record.
            If (strLine = "") Then
                Dim cur_duration As String
                If (FristRec = "") Then
                    cur_duration = 0
                Else
                    cur_duration = AccurateDuration(FristRec, recordEnd)
                End If
                ' cur_duration is a String compared with numbers. A parse failure returns -1,
                ' which skips the update, as does a single-record flight, because GetTime("")
                ' fails.
                If (cur_duration <> FltDuration(i) And cur_duration <> -1) Then
                    FltDuration(i) = cur_duration
                    UpdateDuration(Flt_File_ID_Arr(i), FltDuration(i))
                End If
                strError = NewDecomp.Get_Err()
                If (strError <> "") Then
                    MessageBox.Show(strError, "EzTrends", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
            End If
Notthing:
        Next
        ' Only after every flight is loaded is the table bound to the grid, followed by RawData1's
        ' post-processing steps in this order.
        RawData1.dgvCsvsheet.DataSource = dtCsvsheet
        RawData1.CalculateUSDFFRPMbyFactors()
        RawData1.CheckFuelLevel()
        RawData1.FindHobbs()
        RawData1.CheckColumnDecimal()
    End Sub
    ''' <summary>
    ''' Loads the whole FLTFILE table and finds the row whose Flt_File_ID matches. If the duration
    ''' parsed from Flt_Info already equals the new one, it returns without writing; otherwise it
    ''' sets Flt_Duration and writes it back. Any exception shows a message and End terminates the
    ''' application.
    ''' </summary>
    Private Sub UpdateDuration(ByVal cur_Flt_ID As Integer, ByVal cur_duration As String)
        Dim adoCon As New OleDb.OleDbConnection
        Dim adoDa As OleDb.OleDbDataAdapter
        Dim adoDs As New DataSet
        Dim adoDc As OleDb.OleDbCommandBuilder
        Dim StrSql, Flt_Info As String
        Dim OleDBpath As String
        Dim i As Integer
        Dim old_duration, new_duration As String

        Try
            OleDBpath = Application.StartupPath & "\EzTrends.mdb"
            adoCon.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & OleDBpath & ";Persist Security Info=True;Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
            StrSql = "SELECT  * FROM FLTFILE"

            adoDa = New OleDb.OleDbDataAdapter(StrSql, adoCon)
            adoDa.Fill(adoDs, "FLTFILE")


            'Get the old duration from flt_info.
            For i = 0 To adoDs.Tables("FLTFILE").Rows.Count - 1
                If adoDs.Tables("FLTFILE").Rows(i).Item("Flt_File_ID") = cur_Flt_ID Then
                    Flt_Info = adoDs.Tables("FLTFILE").Rows(i).Item("Flt_Info")
                    old_duration = GetOldDuration(Flt_Info)
                    If old_duration = cur_duration Then
                        Exit Sub
                    Else
                        adoDs.Tables("FLTFILE").Rows(i).Item("Flt_Duration") = cur_duration
                    End If
                    Exit For
                End If
            Next
            ' The command builder must exist before Update so the adapter can generate an UPDATE
            ' from the SELECT. That needs the table to have a primary key or unique column.
            adoDc = New OleDb.OleDbCommandBuilder(adoDa)

            adoDa.Update(adoDs, "FLTFILE")

        Catch ex As Exception
            MessageBox.Show(ex.Message, "EzTrends", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End
        End Try
    End Sub
    ''' <summary>
    ''' Returns the text between the first "-" and "Hours" without trimming, so surrounding spaces
    ''' take part in the comparison in UpdateDuration. If "Hours" is missing or comes before "-",
    ''' Substring throws into UpdateDuration's Catch.
    ''' </summary>
    Private Function GetOldDuration(ByVal flt_info As String) As String
        Dim index1, index2 As Integer
        index1 = flt_info.IndexOf("-")
        index2 = flt_info.IndexOf("Hours")
        Return flt_info.Substring(index1 + 1, index2 - index1 - 1)
    End Function
    ''' <summary>
    ''' The hours between the timestamps in the first field of two records. Example: 10:00:00 to
    ''' 11:30:36 gives 1 + 30/60 + 36/3600 = 1.51, formatted "1.51". A parse failure returns -1,
    ''' converted to the string "-1".
    ''' </summary>
    Private Function AccurateDuration(ByVal first_data_str As String, ByVal last_data_str As String) As String
        Dim first_time, last_time As DateTime
        Dim diff_time As TimeSpan
        Dim TotalHours As Double
        Dim duration_str As String

        Try
            first_time = GetTime(first_data_str)
            last_time = GetTime(last_data_str)
            diff_time = last_time.Subtract(first_time)
            TotalHours = diff_time.Days * 24 + diff_time.Hours + diff_time.Minutes / 60.0 + diff_time.Seconds / 3600
            duration_str = Format(TotalHours, "#0.00")
            Return duration_str
        Catch ex As Exception
            Return -1
        End Try

    End Function
    ''' <summary>
    ''' Converts the first comma-separated field with CDate, which follows the current culture's
    ''' date and time format.
    ''' </summary>
    Private Function GetTime(ByVal data_str As String) As DateTime
        Dim str, temp() As String
        str = data_str
        temp = str.Split(","c)
        Return (CDate(temp(0)))
    End Function

    ''' <summary>
    ''' Options are loaded before the graph windows are created and initialised. Twin-engine data
    ''' gets left and right graphs and a twin summary; otherwise there is one maximised main graph
    ''' and a single summary.
    ''' </summary>
    Private Sub startPlot()
        Cursor = Cursors.WaitCursor

        ClickImport = False
        DataEdited = False

        'init twin efficiency mode variables
        InitMoveAvgFlg()

        OptionCfg = New frmOptionConfig
        Label2.Text = "Plotting:"
        Label1.Text = "Loading configuration..."
        ProgressBar1.PerformStep()
        Refresh()

        OptionCfg.loadOption()
        Cursor = Cursors.Default

        Graph1 = New Graph()

        Graph1.MdiParent = MainForm

        ProgressBar1.PerformStep()

        Cursor = Cursors.WaitCursor
        OptionGraph1 = New frmOption()
        OptionGraph1.MdiParent = MainForm
        ProgressBar1.PerformStep()

        Label1.Text = "Loading Option Graph..."
        Refresh()

        OptionGraph1.initPlot()
        Cursor = Cursors.Default
        ProgressBar1.PerformStep()

        Refresh()

        If RawData1.IsTwin Then  ' is twin engine?
            RightGraph1 = New RightGraph()

            RightGraph1.MdiParent = MainForm
            SummaryTwin1 = New FormSummaryTwin
            SummaryTwin1.MdiParent = MainForm
        Else
            Summary1 = New FormSummary
            Summary1.MdiParent = MainForm
        End If
        ProgressBar1.PerformStep()
        Refresh()
        Cursor = Cursors.WaitCursor
        ProgressBar1.PerformStep()
        ' The empty Catch ignores any layout or show error, so the code after it still resets the
        ' labels, enables menus and closes this form.
        Try
            If RawData1.IsTwin Then  ' is twin engine?
                ProgressBar1.PerformStep()
                Refresh()
                ' For a client area of 1200 by 800, each graph is 600 by 400 across the top. The
                ' option graph is 1200 wide and 400 - 75 = 325 high, starting at top 400.
                Graph1.Width = Math.Round(MainForm.ClientSize.Width / 2)
                Graph1.Height = Math.Round(MainForm.ClientSize.Height / 2)
                RightGraph1.Width = Graph1.Width
                RightGraph1.Height = Graph1.Height
                OptionGraph1.Width = MainForm.ClientSize.Width
                OptionGraph1.Height = Math.Round(MainForm.ClientSize.Height / 2 - 75)
                Graph1.Left = 0
                Graph1.Top = 0
                RightGraph1.Left = Graph1.Left + Graph1.Width
                RightGraph1.Top = Graph1.Top
                OptionGraph1.Left = Graph1.Left
                OptionGraph1.Top = Graph1.Top + Graph1.Height
                Graph1.Text = "Left Graph"
                MainForm.ToolBar1.Buttons(0).Text = "Left"
                ProgressBar1.PerformStep()
                Label1.Text = "Loading Left Graph..."
                Refresh()
                ProgressBar1.PerformStep()

                Label1.Text = "Loading Right Graph..."
                Refresh()
                ProgressBar1.PerformStep()
                Refresh()
                ProgressBar1.Value = ProgressBar1.Maximum
                Refresh()
                ' Lets pending repaints and messages run before the child windows are shown.
                Application.DoEvents()
                Graph1.Show()
                RightGraph1.Show()

                OptionGraph1.Show()
                EnabledTwinMenu(True)
                EnabledSingleMenu(False)
            Else
                Graph1.WindowState = FormWindowState.Maximized
                Graph1.Text = "Main Graph"
                MainForm.ToolBar1.Buttons(0).Text = "Main"
                ProgressBar1.Value = ProgressBar1.Maximum
                Label1.Text = "Loading Main Graph..."
                Refresh()
                ' Mono copies the menu bar once, when a maximized MDI child is first shown, so the
                ' menus are enabled before Show.
                EnableMainMenu(True)
                EnabledSingleMenu(True)
                EnabledTwinMenu(False)
                Graph1.Show()
            End If
        Catch ex As Exception

        End Try
        Label1.Text = ""
        Label2.Text = ""
        Cursor = Cursors.Default
        EnableMainMenu(True)
        EnabledToolBarButtons()
        Me.Close()
    End Sub

    ''' <summary>
    ''' The summary items follow flg only when Cyl_Num is non-zero; otherwise they are always
    ''' disabled.
    ''' </summary>
    Private Sub EnabledSingleMenu(ByVal flg As Boolean)
        MainForm.menuSingleData.Enabled = flg
        MainForm.menuSingleDataMain.Enabled = flg
        MainForm.menuSingleDataOption.Enabled = flg
        MainForm.menuSingleMain.Enabled = flg
        MainForm.menuSingleOption.Enabled = flg
        MainForm.menuSingleMO.Enabled = flg
        If RawData1.Cyl_Num <> 0 Then
            MainForm.menuSingleSummary.Enabled = flg
            MainForm.menuSSumData.Enabled = flg
        Else
            MainForm.menuSingleSummary.Enabled = False
            MainForm.menuSSumData.Enabled = False
        End If
    End Sub

    Private Sub EnabledTwinMenu(ByVal flg As Boolean)
        MainForm.menuTwinData.Enabled = flg
        MainForm.menuTwinDataLeft.Enabled = flg
        MainForm.menuTwinDataRight.Enabled = flg
        MainForm.menuTwinDataOption.Enabled = flg
        MainForm.menuTwinDataLR.Enabled = flg
        MainForm.menuTwinLeft.Enabled = flg
        MainForm.menuTwinRight.Enabled = flg
        MainForm.menuTwinOption.Enabled = flg
        MainForm.menuTwinLRO.Enabled = flg
        MainForm.menuTwinLeftOption.Enabled = flg
        MainForm.menuTwinRightOption.Enabled = flg
        If RawData1.Cyl_Num <> 0 Then
            MainForm.MenuTwinSummary.Enabled = flg
            MainForm.menuTSumData.Enabled = flg
        Else
            MainForm.MenuTwinSummary.Enabled = False
            MainForm.menuTSumData.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Later checks override earlier ones. The simulator ends up enabled only when Cyl_Num is 4 or
    ''' 6, NoCHT is False and ModelNum is neither 930 nor 1000. The LF report is disabled only by
    ''' NoCHT, and New File is disabled while PlotDB is set.
    ''' </summary>
    Private Sub EnabledToolBarButtons()
        MainForm.tbSimulator.Enabled = True
        MainForm.menuViewSimulator.Enabled = True
        MainForm.tbLFReport.Enabled = True
        MainForm.mnuLFData.Enabled = True
        If RawData1.IsTwin Then
            MainForm.tbPlotRight.Enabled = True
        Else
            MainForm.tbPlotRight.Enabled = False
        End If

        If RawData1.Cyl_Num = 4 Or RawData1.Cyl_Num = 6 Then
            MainForm.tbSimulator.Enabled = True
            MainForm.menuViewSimulator.Enabled = True
        Else
            MainForm.tbSimulator.Enabled = False
            MainForm.menuViewSimulator.Enabled = False
        End If

        If NoCHT Then
            MainForm.tbSimulator.Enabled = False
            MainForm.menuViewSimulator.Enabled = False
            MainForm.tbLFReport.Enabled = False
            MainForm.mnuLFData.Enabled = False
        End If

        If PlotDB Then
            MainForm.tbNewFile.Enabled = False
        Else
            MainForm.tbNewFile.Enabled = True
        End If
        If (ModelNum = 930 Or ModelNum = 1000) Then
            MainForm.tbSimulator.Enabled = False
            MainForm.menuViewSimulator.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Maps codes "0" to "3" to GPH, PPH, LPH and KPH; any other code returns Nothing.
    ''' </summary>
    Private Function getFFDeg(ByVal ff_str As String) As String
        Dim result As String = Nothing
        Dim ff_unit_str As String = Trim(ff_str)
        If ff_unit_str = CStr(0) Then
            result = "GPH"
        ElseIf ff_unit_str = CStr(1) Then
            result = "PPH"
        ElseIf ff_unit_str = CStr(2) Then
            result = "LPH"
        ElseIf ff_unit_str = CStr(3) Then
            result = "KPH"
        End If

        Return result
    End Function
    ''' <summary>
    ''' pow(i) is 2^i, so pow(5) is 32 and the test reads bit 5 of the horsepower value. For
    ''' example, "40" (32 + 8) gives "F" and "8" gives "C".
    ''' </summary>
    Private Function getOATDeg(ByVal h_power As String) As String
        Dim i As Integer
        Dim pow(7) As Long
        Dim hpVal As Long

        pow(0) = 1
        For i = 1 To 7
            pow(i) = pow(i - 1) * 2
        Next
        hpVal = Val(h_power)
        If (hpVal And pow(5)) Then
            Return ("F")
        Else
            Return ("C")
        End If
    End Function
End Class

End Namespace
