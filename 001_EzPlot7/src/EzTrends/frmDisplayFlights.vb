' Lists aircraft and their flights from a Jet (.mdb) database in a ListView, and lets the user
' re-sort, plot, inspect or delete flights, build min/max/average trend tables and rescan folders
' to update the database. LoadDatabase only sets up the connection, so it must run before any
' query; loadForm then rebuilds everything in memory. GetAircraftdatafromDB fills the parallel
' AircraftName and aircraft arrays, and addAircraftItem paints them in the order picked by the
' four sort_struct flags. Each flight row carries its key fields in its Tag, joined by Cur_Spr and
' read back by position through tag_order. Every change to the database (delete, update, property
' edit) ends with loadForm, so the list is always rebuilt from the tables.
Namespace EzTrends
''' <summary>
''' Rows for aircraft get an empty Tag and rows for flights get a non-empty Tag, and SelectDelete,
''' SelectDataTrends, selectProperty and cmdPlot_Click all use Tag = "" to tell the two kinds apart.
''' </summary>
Public Class frmDisplayFlights
    Inherits System.Windows.Forms.Form

    'declare data type
    Private cnEzTrendsDB As System.Data.OleDb.OleDbConnection

    ''' <summary>
    ''' Its getUpdateCondition event is handled by update_getUpdateCondition; SelectUpdate assigns a
    ''' new frmUpdate each time, and a WithEvents assignment moves the handler to that newest
    ''' instance.
    ''' </summary>
    Private WithEvents doUpdate As frmUpdate

    ''' <summary>
    ''' Holds the trends form whose GetRanges event starts the trends pipeline; the same object also
    ''' carries trends_flt, fUnit, the header labels and the grid that the pipeline fills.
    ''' </summary>
    Private WithEvents DataRange As frmTrendsRange

    'Separator for the fields in the tag of each flight item
    Private Cur_Spr As String = ";"
    'TrendsRange
    Private start_date As Date
    Private end_date As Date
    ''' <summary>
    ''' Minimum flight duration for trends; collectFlights keeps only flights whose flt_duration is
    ''' at least this value.
    ''' </summary>
    Private duration_val As Double
    ''' <summary>
    ''' Declared as String but assigned TrendsType values, so it holds the enum's number as text
    ''' (for example "3" for ALL) and is converted back when passed to fillDatarange's Integer
    ''' parameter.
    ''' </summary>
    Private report_typ As String
    ''' <summary>
    ''' Text of the aircraft row picked for trends; collectFlights matches it against aircraft_name
    ''' to find that aircraft's flights.
    ''' </summary>
    Private trends_aircraft As String

#Region "public declare data structure"

    'Data structure for Aircraft information
    Private AircraftName() As String
    ''' <summary>
    ''' Parallel to AircraftName: both are ordered by sorted name, so index i in either array names
    ''' the same aircraft, and addAircraftItem relies on that pairing.
    ''' </summary>
    Private aircraft() As aircraft_data
    ''' <summary>
    ''' One aircraft with every flight from every DATAFILE row linked to its Aircraft_ID, gathered
    ''' by WriteFltInfoArr.
    ''' </summary>
    Private Structure aircraft_data
        Dim aircraft_name As String
        Dim aircraft_id As Integer
        ''' <summary>
        ''' Sized by WriteFltInfoArr; an aircraft with no flights gets ReDim (-1), which is an empty
        ''' array, so the listing methods see a Length of 0 and add no rows.
        ''' </summary>
        Dim info_data() As flt_data
    End Structure

    'Data structure for flight data information
    Private Structure flt_data
        Dim flt_file_id As Integer
        Dim data_file_id As Integer
        Dim file_name As String
        Dim file_path As String
        Dim flt_num As Integer
        Dim flt_datetime As DateTime
        Dim flt_duration As Double
        ''' <summary>
        ''' Used with flt_num and flt_datetime by searchSameFlt to decide that two records are
        ''' copies of the same flight.
        ''' </summary>
        Dim flt_interval As Integer
        Dim flt_crew As String
        Dim flt_weather As String
        ''' <summary>
        ''' The flight's Flt_Info text, shown as the row's first column and parsed by parseFltInfo
        ''' when it is first saved.
        ''' </summary>
        Dim flt_info As String
        Dim edm_model As String
    End Structure

    Public Enum SORT_SIGN
        ASCEND = 0
        DESCEND = 1
    End Enum
    'sign requires 0=incrementing sort, 1=decrementing sort
    Private Structure sort_struct
        Dim sign As Integer
        Dim sort As Boolean
    End Structure
    ''' <summary>
    ''' One struct per sortable column; because setSortFalse touches only sort, each column keeps
    ''' its last sign between clicks.
    ''' </summary>
    Private fltnum_sort As sort_struct
    Private duration_sort As sort_struct
    Private model_sort As sort_struct
    Private time_sort As sort_struct
    'Gather the flights for each Aircraft after this form displayed
    Private firstTime As Boolean

    ''' <summary>
    ''' MAX, MIN and AVG are the consecutive values 0 to 2, which lets fillDatarange loop from MAX
    ''' to AVG when ALL is chosen.
    ''' </summary>
    Enum TrendsType
        MAX = 0
        MIN = 1
        AVG = 2
        ALL = 3
    End Enum

    ''' <summary>
    ''' Statistics for one parameter column of one flight; 2.0E+200 in max, min or avg means no
    ''' usable value and is shown as "N/A" by FillOneType.
    ''' </summary>
    Private Structure element
        Dim name As String
        Dim max As Double
        Dim min As Double
        Dim avg As Double
    End Structure
    ''' <summary>
    ''' Trend result for one flight; ele_trends holds one element per parameter column in the file's
    ''' column order, and fillDatarange names its columns from the first flight's list.
    ''' </summary>
    Private Structure Trends_Data
        Dim file_name As String
        Dim file_path As String
        Dim flt_file_id As Integer
        Dim flt_duration As Double
        Dim flt_num As Integer
        Dim flt_date As Date
        Dim ele_trends As ArrayList
    End Structure

    ''' <summary>
    ''' Field positions inside the Tag string built by AddFltItem; the values must keep the same
    ''' order as the concatenation there, or every Split reader gets the wrong field.
    ''' </summary>
    Enum tag_order
        FILE_PATH = 0
        FILE_NAME = 1
        FLT_NUM = 2
        AIR_NAME = 3
        EDM_MODEL = 4
        FLT_DURATION = 5
        FLT_FILE_ID = 6
        FILE_ID = 7
    End Enum
#End Region

    ' This function runs when the application first loads the form
    Public Sub firstLoad()
        ' Load the database and plot the data
        firstTime = True
        ' With firstTime set, PaintFlights makes flight number the starting sort column before
        ' painting.
        loadForm()
    End Sub
    ''' <summary>
    ''' Full rebuild: connection, column headers and progress bar, in-memory aircraft and flight
    ''' arrays, then the list. Every method that changes the database calls it afterwards.
    ''' </summary>
    Private Sub loadForm()
        ' Load the database
        Try
            ' Only the connection string is set here; each OleDbDataAdapter.Fill opens and closes
            ' the connection itself when it is closed.
            LoadDatabase()
        Catch ex As Exception
            MessageBox.Show("Failed loading the database.")
            Exit Sub
        End Try

        initForm()
        Me.Cursor = Cursors.WaitCursor
        'Open Flight info database
        GetAircraftdatafromDB()
        ' initForm must run first because it clears the list and rebuilds the columns that the
        ' flight rows fill.
        PaintFlights()
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Without the first-time step no sort flag would be set, addAircraftItem would run none of the
    ''' listby methods, and only aircraft rows would appear.
    ''' </summary>
    Private Sub PaintFlights()
        ProgressBar1.Value = 0
        If firstTime Then
            setSortFalse(False)
            fltnum_sort.sort = True
            'to draw the flights in the order of aircraft name at the first time of main form loaded
            firstTime = False
        End If
        addAircraftItem()
    End Sub
    ''' <summary>
    ''' Counts every FLTFILE row so the progress bar's Maximum matches the number of PerformStep
    ''' calls that AddFltItem makes, one per listed flight.
    ''' </summary>
    Private Sub initForm()
        'Reinitialize the form for new data each opening the form
        Dim sqlQuery As String
        sqlQuery = "SELECT * FROM FLTFILE"
        Dim daFLTFILE As New OleDb.OleDbDataAdapter(sqlQuery, cnEzTrendsDB)
        Dim dsFLTFILE As New DataSet
        daFLTFILE.Fill(dsFLTFILE, "FLTFILE")

        ' Includes the flights of all aircraft, because the whole list is painted in one pass.
        Dim numrows As Long = dsFLTFILE.Tables("FLTFILE").Rows.Count

        ' Clear removes the columns as well as the items, so DisplayColumn must follow before any
        ' sub-items are added.
        lvwFlights.Clear()
        lvwFlights.View = View.Details
        lvwFlights.SmallImageList = ImageList1

        DisplayColumn()

        ProgressBar1.Visible = True
        ProgressBar1.Value = 0
        ProgressBar1.Maximum = numrows
        ProgressBar1.Minimum = 0
        ProgressBar1.Step = 1
        Me.Refresh()
    End Sub

#Region "Database access"
    ''' <summary>
    ''' Makes a new connection object on each call, pointing the Jet 4.0 OLE DB provider at
    ''' EzTrends.mdb in the application's startup folder, with the database password in the
    ''' connection string.
    ''' </summary>
    Private Sub LoadDatabase()
        ' Load EzTrends.mdb database and connect with a particular
        ' user and password.

        Try
            ' Construct database path
            Dim strDBPath As String = Application.StartupPath & "\EzTrends.mdb"

            ' Open database
            cnEzTrendsDB = New OleDb.OleDbConnection
            cnEzTrendsDB.ConnectionString = _
                    "Provider=Microsoft.Jet.OLEDB.4.0;" & _
                    "Data Source=" & _
                    strDBPath & _
                    ";Persist Security Info=True" & _
                    ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
        Catch ex As Exception
            MessageBox.Show(ex.Message, "EzTrends", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Reads every AIRCRAFT row, sorts the names, finds each name's Aircraft_ID by a linear scan,
    ''' then loads that aircraft's flights. For example rows ("B", 7) and ("A", 4) sort to
    ''' {"A","B"}, so aircraft(0) becomes A with ID 4 and aircraft(1) becomes B with ID 7.
    ''' </summary>
    Private Sub GetAircraftdatafromDB()
        'Read All Aircraft from Aircraft database and display in the ListView 

        Dim sqlQuery As String
        Dim numAircraft As Long
        Dim daAircraftInfo As System.Data.OleDb.OleDbDataAdapter
        Dim dsAircraftInfo As System.Data.DataSet
        Dim i, j As Integer
        Dim aircraft_idx As Integer

        'Read from AIRCRAFT table
        sqlQuery = "SELECT * FROM AIRCRAFT"
        daAircraftInfo = New OleDb.OleDbDataAdapter(sqlQuery, cnEzTrendsDB)
        dsAircraftInfo = New DataSet
        daAircraftInfo.Fill(dsAircraftInfo, "AIRCRAFT")
        numAircraft = dsAircraftInfo.Tables("AIRCRAFT").Rows.Count

        ' With no aircraft rows both arrays become empty (upper bound -1) and the loops below do
        ' not run.
        ReDim AircraftName(numAircraft - 1)
        ReDim aircraft(numAircraft - 1)
        For i = 0 To numAircraft - 1
            AircraftName(i) = dsAircraftInfo.Tables("AIRCRAFT").Rows(i).Item("Aircraft_Name")
        Next
        ' Array.Sort on strings uses the current culture's comparison, so the list order of
        ' aircraft follows that culture.
        Array.Sort(AircraftName)
        For i = 0 To numAircraft - 1
            aircraft(i).aircraft_name = AircraftName(i)
            For j = 0 To numAircraft - 1
                ' The first row with the same name supplies the ID, so two rows sharing a name
                ' both get that first row's ID.
                If dsAircraftInfo.Tables("AIRCRAFT").Rows(j).Item("Aircraft_Name") = AircraftName(i) Then
                    aircraft(i).aircraft_id = dsAircraftInfo.Tables("AIRCRAFT").Rows(j).Item("Aircraft_ID")
                    Exit For
                End If
            Next
            aircraft_idx = i
            ' aircraft(i) must already hold its name and ID, because WriteFltInfoArr writes the
            ' flights straight into aircraft(aircraft_idx).info_data.
            WriteFltInfoArr(aircraft_idx, aircraft(i).aircraft_id)
        Next

    End Sub

    ''' <summary>
    ''' Rebuilds the list from the in-memory arrays without re-reading flights: it adds each
    ''' aircraft row, then lists that aircraft's flights under it using the active sort column.
    ''' </summary>
    Private Sub addAircraftItem()
        Dim numAircraft As Long
        Dim i As Long
        Dim aircraftItem As ListViewItem
        Dim fltItem As ListViewItem
        Dim ex As Exception

        ' The count comes from aircraft while the row text comes from AircraftName; both were
        ' sized from the same row count.
        numAircraft = aircraft.Length
        'Reinsert Aircraft flight data in the ListView each time adding flights
        initForm()

        For i = 0 To numAircraft - 1
            aircraftItem = New ListViewItem
            ' Image index 0 and an empty Tag mark the row as an aircraft, as opposed to flight
            ' rows with image 2.
            aircraftItem = lvwFlights.Items.Add(AircraftName(i), 0)

            ' Only one flag is normally true; if several were set, flight number wins, then model,
            ' duration and time.
            If fltnum_sort.sort Then
                listbyFltNum(aircraft(i))

            ElseIf model_sort.sort Then
                listbyModel(aircraft(i))
            ElseIf duration_sort.sort Then
                listbyDuration(aircraft(i))
            ElseIf time_sort.sort Then
                listbyTime(aircraft(i))
            End If
        Next

        ' Scrolls to the last row; the Try absorbs the error raised when the list is empty and
        ' Count - 1 is -1.
        Try
            fltItem = lvwFlights.Items(lvwFlights.Items.Count - 1)
            fltItem.EnsureVisible()
        Catch ex
        End Try

        ' Resets the bar, which AddFltItem advanced once per flight.
        ProgressBar1.Value = 0
    End Sub

    ''' <summary>
    ''' Gathers the flight numbers, sorts them, removes repeats, then for each distinct number scans
    ''' all flights and adds the matches. For example numbers {5,3,5,7} ascending sort to {3,5,5,7}
    ''' and reduce to {3,5,7}, giving #3, both #5 flights in info_data order, then #7.
    ''' </summary>
    Private Sub listbyFltNum(ByVal cur_aircraft As aircraft_data)
        Dim numflts, total_num As Long
        Dim fltNumArr(), uniqueAS() As Integer
        Dim idx, ii As Long

        Try
            ' Length raises when info_data was never sized; the Catch treats that as an aircraft
            ' with nothing to list.
            numflts = cur_aircraft.info_data.Length
        Catch ex As Exception
            Exit Sub
        End Try
        ' Required because takeoutRedundant reads arr(0) and would fail on an empty array.
        If numflts < 1 Then Exit Sub

        ReDim fltNumArr(numflts - 1)
        For idx = 0 To numflts - 1
            fltNumArr(idx) = cur_aircraft.info_data(idx).flt_num
        Next
        If fltnum_sort.sign = SORT_SIGN.ASCEND Then
            'sign equals 0, sort flights of flight number in increasing order
            Array.Sort(fltNumArr)
        Else
            'sign equals 1, sort flights of flight number in decreasing order
            Dim reverser As New ReverserClass
            Array.Sort(fltNumArr, reverser)
        End If
        'Take out the redundant flight number in the array for sorting
        uniqueAS = takeoutRedundant(fltNumArr)
        ' The nested scan costs distinct keys times flights, but it keeps equal-key flights in
        ' their stored order.
        total_num = uniqueAS.Length
        For ii = 0 To total_num - 1
            For idx = 0 To numflts - 1
                If cur_aircraft.info_data(idx).flt_num = uniqueAS(ii) Then
                    AddFltItem(cur_aircraft.aircraft_name, cur_aircraft.info_data(idx))
                End If
            Next
        Next

    End Sub

    ''' <summary>
    ''' Same method as listbyFltNum, keyed on edm_model text, so flights group by model and flights
    ''' of one model keep their stored order.
    ''' </summary>
    Private Sub listbyModel(ByVal cur_aircraft As aircraft_data)
        Dim numflts, total_num As Long
        Dim modelArr(), uniqueAS() As String
        Dim idx, ii As Long

        Try
            numflts = cur_aircraft.info_data.Length
        Catch ex As Exception
            Exit Sub
        End Try
        If numflts < 1 Then Exit Sub

        ReDim modelArr(numflts - 1)
        For idx = 0 To numflts - 1
            modelArr(idx) = cur_aircraft.info_data(idx).edm_model
        Next
        If model_sort.sign = SORT_SIGN.ASCEND Then
            'sign equals 0, sort flights of Model in increasing order
            Array.Sort(modelArr)
        Else
            'sign equals 1, sort flights of Model in decreasing order
            Dim reverser As New ReverserClass
            Array.Sort(modelArr, reverser)
        End If
        'Take out the redundant Model in the array for sorting
        uniqueAS = takeoutRedundant(modelArr)
        total_num = uniqueAS.Length
        For ii = 0 To total_num - 1
            For idx = 0 To numflts - 1
                If cur_aircraft.info_data(idx).edm_model = uniqueAS(ii) Then
                    AddFltItem(cur_aircraft.aircraft_name, cur_aircraft.info_data(idx))
                End If
            Next
        Next

    End Sub

    ''' <summary>
    ''' Same method keyed on the Double duration; exact equality is enough because the keys are
    ''' copied from the same values they are matched against.
    ''' </summary>
    Private Sub listbyDuration(ByVal cur_aircraft As aircraft_data)
        Dim numflts, total_num As Long
        Dim durationArr(), uniqueAS() As Double
        Dim idx, ii As Long

        Try
            numflts = cur_aircraft.info_data.Length
        Catch ex As Exception
            Exit Sub
        End Try
        If numflts < 1 Then
            Exit Sub
        End If
        'ReDim of Duration Array, its upper bound is the number of flights minus 1
        ReDim durationArr(numflts - 1)
        For idx = 0 To numflts - 1
            durationArr(idx) = cur_aircraft.info_data(idx).flt_duration
        Next
        If duration_sort.sign = SORT_SIGN.ASCEND Then
            'sign equals 0, sort flights of Duration in increasing order
            Array.Sort(durationArr)
        Else
            'sign equals 1, sort flights of Duration in decreasing order
            Dim reverser As New ReverserClass
            Array.Sort(durationArr, reverser)
        End If
        'Take out the redundant duration in the array for sorting
        uniqueAS = takeoutRedundant(durationArr)
        total_num = uniqueAS.Length
        For ii = 0 To total_num - 1
            For idx = 0 To numflts - 1
                If cur_aircraft.info_data(idx).flt_duration = uniqueAS(ii) Then
                    AddFltItem(cur_aircraft.aircraft_name, cur_aircraft.info_data(idx))
                End If
            Next
        Next

    End Sub
    ''' <summary>
    ''' Same method keyed on flt_datetime, which includes the time of day, so two flights on one day
    ''' are ordered by their start times.
    ''' </summary>
    Private Sub listbyTime(ByVal cur_aircraft As aircraft_data)
        Dim numflts, total_num As Long
        Dim timeArr(), uniqueAS() As DateTime
        Dim idx, ii As Long

        Try
            numflts = cur_aircraft.info_data.Length
        Catch ex As Exception
            Exit Sub
        End Try
        If numflts < 1 Then
            Exit Sub
        End If
        'ReDim of Date and Time Array, its upper bound is the number of flights minus 1
        ReDim timeArr(numflts - 1)
        For idx = 0 To numflts - 1
            timeArr(idx) = cur_aircraft.info_data(idx).flt_datetime
        Next
        If time_sort.sign = SORT_SIGN.ASCEND Then
            'sign equals 0, sort flights of Date and Time in increasing order
            Array.Sort(timeArr)
        Else
            'sign equals 1, sort flights of Date and Time in decreasing order
            Dim reverser As New ReverserClass
            Array.Sort(timeArr, reverser)
        End If
        'Take out the redundant date and time in the array for sorting
        uniqueAS = takeoutRedundant(timeArr)

        total_num = uniqueAS.Length
        For ii = 0 To total_num - 1
            For idx = 0 To numflts - 1
                If cur_aircraft.info_data(idx).flt_datetime = uniqueAS(ii) Then
                    AddFltItem(cur_aircraft.aircraft_name, cur_aircraft.info_data(idx))
                End If
            Next
        Next
    End Sub


    ''' <summary>
    ''' Adds one flight row and packs its fields into the Tag in tag_order order, so that
    ''' cmdPlot_Click, DeleteFlight and displayProperties can recover them with Split on Cur_Spr.
    ''' </summary>
    Private Sub AddFltItem(ByVal cur_aircraftname As String, ByVal cur_data As flt_data)

        Dim fltItem As New ListViewItem
        Dim separator As String

        ' Duration is written into the Tag as culture text, so if the decimal separator equals ";"
        ' the field separator changes to "@" to keep the number in one field.
        separator = Threading.Thread.CurrentThread.CurrentCulture.NumberFormat.NumberDecimalSeparator.ToString

        If separator = Cur_Spr Then
            ' Cur_Spr is a field, so the switch lasts for the form's life and every later Split
            ' uses the same separator that built the Tags.
            Cur_Spr = "@"
        End If

        ' Image index 2 and a non-empty Tag mark the row as a flight.
        fltItem = lvwFlights.Items.Add(cur_data.flt_info, 2)
        fltItem.Tag = cur_data.file_path & Cur_Spr & cur_data.file_name & Cur_Spr & cur_data.flt_num _
                       & Cur_Spr & cur_aircraftname & Cur_Spr & cur_data.edm_model _
                       & Cur_Spr & cur_data.flt_duration & Cur_Spr & cur_data.flt_file_id & Cur_Spr _
                       & cur_data.data_file_id
        ' Sub-items must follow DisplayColumn's column order: date and time, duration, model,
        ' crew, weather.
        fltItem.SubItems.Add(cur_data.flt_datetime)
        fltItem.SubItems.Add(cur_data.flt_duration)
        fltItem.SubItems.Add(cur_data.edm_model)
        fltItem.SubItems.Add(cur_data.flt_crew)
        fltItem.SubItems.Add(cur_data.flt_weather)

        ' One step per flight, to match the Maximum set from the FLTFILE row count in initForm.
        ProgressBar1.PerformStep()
        ProgressBar1.Refresh()

    End Sub
    ''' <summary>
    ''' Collapses runs of equal neighbours, so the input must be sorted and non-empty; the Integer
    ''' version shows a worked case.
    ''' </summary>
    Private Function takeoutRedundant(ByVal arr() As DateTime) As DateTime()
        Dim total As Long = arr.Length
        Dim idx, i As Long
        Dim uniqueArr(total - 1) As DateTime

        idx = 0

        uniqueArr(idx) = arr(0)
        For i = 1 To total - 1
            If arr(i) <> arr(i - 1) Then
                idx = idx + 1
                uniqueArr(idx) = arr(i)
            End If
        Next

        'Copy unique array to uniqueAS array
        ReDim Preserve uniqueArr(idx)

        Return uniqueArr

    End Function

    ''' <summary>
    ''' Same run-collapsing as the DateTime version, comparing strings with &lt;&gt;.
    ''' </summary>
    Private Function takeoutRedundant(ByVal arr() As String) As String()
        Dim total As Long = arr.Length
        Dim idx, i As Long
        Dim uniqueArr(total - 1) As String

        idx = 0

        uniqueArr(idx) = arr(0)
        For i = 1 To total - 1
            If arr(i) <> arr(i - 1) Then
                idx = idx + 1
                uniqueArr(idx) = arr(i)
            End If
        Next

        'Copy unique array to uniqueAS array
        ReDim Preserve uniqueArr(idx)

        Return uniqueArr

    End Function
    ''' <summary>
    ''' Example: {1,1,2,3,3} keeps 1, skips the second 1, keeps 2 and 3, skips the last 3, leaving
    ''' idx = 2, so ReDim Preserve cuts the result to {1,2,3}.
    ''' </summary>
    Private Function takeoutRedundant(ByVal arr() As Integer) As Integer()
        Dim total As Long = arr.Length
        Dim idx, i As Long
        Dim uniqueArr(total - 1) As Integer

        idx = 0

        uniqueArr(idx) = arr(0)
        For i = 1 To total - 1
            If arr(i) <> arr(i - 1) Then
                idx = idx + 1
                uniqueArr(idx) = arr(i)
            End If
        Next

        'Copy unique array to uniqueAS array
        ReDim Preserve uniqueArr(idx)

        Return uniqueArr

    End Function

    ''' <summary>
    ''' Same run-collapsing for Double keys; only values exactly equal to their neighbour are
    ''' dropped.
    ''' </summary>
    Private Function takeoutRedundant(ByVal arr() As Double) As Double()
        Dim total As Long = arr.Length
        Dim idx, i As Long
        Dim uniqueArr(total - 1) As Double

        idx = 0


        uniqueArr(idx) = arr(0)
        For i = 1 To total - 1
            If arr(i) <> arr(i - 1) Then
                idx = idx + 1
                uniqueArr(idx) = arr(i)
            End If
        Next

        'Copy unique array to uniqueAS array
        ReDim Preserve uniqueArr(idx)

        Return uniqueArr

    End Function

    ''' <summary>
    ''' Two-level read: every DATAFILE row of the aircraft, then every FLTFILE row of each data
    ''' file. flt_data_item is reused, but ArrayList.Add boxes a copy of the structure, so each
    ''' stored flight keeps its own values along with its parent file's fields.
    ''' </summary>
    Private Sub WriteFltInfoArr(ByVal aircraft_idx As Long, ByVal aircraftid As Long)
        Dim sqlQuery As String
        Dim numFile As Integer
        Dim arrFltInfo As System.Collections.ArrayList
        Dim daFLTFILE As System.Data.OleDb.OleDbDataAdapter
        Dim dsFLTFILE As New DataSet
        Dim flt_data_item As flt_data

        arrFltInfo = New ArrayList()

        Dim i, k As Integer
        Dim count As Long
        Try
            ' The aircraft ID is an Integer, so concatenating it builds a plain numeric WHERE
            ' clause.
            sqlQuery = "SELECT * FROM DATAFILE WHERE Aircraft_ID = " & aircraftid
            daFLTFILE = New OleDb.OleDbDataAdapter(sqlQuery, cnEzTrendsDB)

            daFLTFILE.Fill(dsFLTFILE, "DATAFILE")
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        For i = 0 To dsFLTFILE.Tables("DATAFILE").Rows.Count - 1
            'Fill the structure for data file
            flt_data_item.data_file_id = dsFLTFILE.Tables("DATAFILE").Rows(i).Item("Data_File_ID")
            flt_data_item.file_name = dsFLTFILE.Tables("DATAFILE").Rows(i).Item("File_Name")
            flt_data_item.file_path = dsFLTFILE.Tables("DATAFILE").Rows(i).Item("File_Path")
            flt_data_item.edm_model = dsFLTFILE.Tables("DATAFILE").Rows(i).Item("EDM_Model")

            Dim dsFLTFILE_2 As New DataSet
            ' One extra query per data file, so the load time grows with the number of data files.
            sqlQuery = "SELECT * FROM FLTFILE WHERE Data_File_ID = " & flt_data_item.data_file_id
            daFLTFILE = New OleDb.OleDbDataAdapter(sqlQuery, cnEzTrendsDB)
            daFLTFILE.Fill(dsFLTFILE_2, "FLTFILE")
            numFile = dsFLTFILE_2.Tables("FLTFILE").Rows.Count
            'write data into the array of daFLTFILE
            For k = 0 To numFile - 1
                'Fill the structure for Flight file
                flt_data_item.flt_datetime = dsFLTFILE_2.Tables("FLTFILE").Rows(k).Item("Start_DateTime")
                flt_data_item.flt_duration = dsFLTFILE_2.Tables("FLTFILE").Rows(k).Item("Flt_Duration")
                flt_data_item.flt_file_id = dsFLTFILE_2.Tables("FLTFILE").Rows(k).Item("Flt_File_ID")
                flt_data_item.flt_info = dsFLTFILE_2.Tables("FLTFILE").Rows(k).Item("Flt_Info")
                flt_data_item.flt_num = dsFLTFILE_2.Tables("FLTFILE").Rows(k).Item("Flt_Num")
                flt_data_item.flt_interval = dsFLTFILE_2.Tables("FLTFILE").Rows(k).Item("Flt_Interval")
                'write crew information into data array
                Try
                    ' A missing Crew column or a DBNull value raises on the String assignment, and
                    ' the Catch stores "" instead.
                    flt_data_item.flt_crew = dsFLTFILE_2.Tables("FLTFILE").Rows(k).Item("Crew")
                Catch ex As Exception
                    flt_data_item.flt_crew = ""
                End Try
                'write weather information into data array
                Try
                    flt_data_item.flt_weather = dsFLTFILE_2.Tables("FLTFILE").Rows(k).Item("Weather")
                Catch ex As Exception
                    flt_data_item.flt_weather = ""
                End Try
                ' Boxing copies the structure here, so later changes to flt_data_item do not alter
                ' flights already added.
                arrFltInfo.Add(flt_data_item)
            Next
        Next
        count = arrFltInfo.Count

        ' When count is 0 this is ReDim (-1), an empty array, which the listing methods skip on
        ' numflts < 1.
        ReDim aircraft(aircraft_idx).info_data(count - 1)
        For i = 0 To count - 1
            aircraft(aircraft_idx).info_data(i) = arrFltInfo(i)
        Next

    End Sub


    ''' <summary>
    ''' Adds the headers in the order 0 flight info, 1 date and time, 2 duration, 3 model, 4 crew, 5
    ''' weather; only the active sort column gets [+] for ascending or [-] for descending.
    ''' </summary>
    Private Sub DisplayColumn()
        'Column Heading

        If fltnum_sort.sort Then
            If fltnum_sort.sign = SORT_SIGN.ASCEND Then
                lvwFlights.Columns.Add("Flight Information (with Estimated Duration) [+]", 310, HorizontalAlignment.Left)
            Else
                lvwFlights.Columns.Add("Flight Information (with Estimated Duration) [-]", 310, HorizontalAlignment.Left)
            End If
        Else
            lvwFlights.Columns.Add("Flight Information (with Estimated Duration)", 310, HorizontalAlignment.Left)
        End If

        If time_sort.sort Then
            If time_sort.sign = SORT_SIGN.ASCEND Then
                lvwFlights.Columns.Add("Date and Time [+]", 150, HorizontalAlignment.Left)
            Else
                lvwFlights.Columns.Add("Date and Time [-]", 150, HorizontalAlignment.Left)
            End If
        Else
            lvwFlights.Columns.Add("Date and Time", 150, HorizontalAlignment.Left)
        End If

        If duration_sort.sort Then
            If duration_sort.sign = SORT_SIGN.ASCEND Then
                lvwFlights.Columns.Add("Accurate Duration [+]", 120, HorizontalAlignment.Left)
            Else
                lvwFlights.Columns.Add("Accurate Duration [-]", 120, HorizontalAlignment.Left)
            End If
        Else
            lvwFlights.Columns.Add("Accurate Duration", 120, HorizontalAlignment.Left)
        End If

        If model_sort.sort Then
            If model_sort.sign = SORT_SIGN.ASCEND Then
                lvwFlights.Columns.Add("Model  [+]", 100, HorizontalAlignment.Left)
            Else
                lvwFlights.Columns.Add("Model  [-]", 100, HorizontalAlignment.Left)
            End If
        Else
            lvwFlights.Columns.Add("Model", 100, HorizontalAlignment.Left)
        End If

        lvwFlights.Columns.Add("Crew", 100, HorizontalAlignment.Left)
        lvwFlights.Columns.Add("Weather", 100, HorizontalAlignment.Left)
    End Sub


    ''' <summary>
    ''' Clears all sort flags, makes the clicked column active and flips its direction, then
    ''' repaints. For example, after the first load flight number is ASCEND, so clicking column 0
    ''' lists it in DESCEND order.
    ''' </summary>
    Private Sub lvwFlights_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) _
            Handles lvwFlights.ColumnClick

        setSortFalse(False)

        Select Case e.Column
            Case 0
                fltnum_sort.sort = True
                ' sign requires 0=incrementing sort, 1=decrementing sort
                If fltnum_sort.sign = SORT_SIGN.ASCEND Then
                    fltnum_sort.sign = SORT_SIGN.DESCEND
                Else
                    fltnum_sort.sign = SORT_SIGN.ASCEND
                End If
            Case 1
                time_sort.sort = True
                If time_sort.sign = SORT_SIGN.ASCEND Then
                    time_sort.sign = SORT_SIGN.DESCEND
                Else
                    time_sort.sign = SORT_SIGN.ASCEND
                End If
            Case 2
                duration_sort.sort = True
                ' sign requires 0=incrementing sort, 1=decrementing sort
                If duration_sort.sign = SORT_SIGN.ASCEND Then
                    duration_sort.sign = SORT_SIGN.DESCEND
                Else
                    duration_sort.sign = SORT_SIGN.ASCEND
                End If

            Case 3
                model_sort.sort = True
                ' sign requires 0=incrementing sort, 1=decrementing sort
                If model_sort.sign = SORT_SIGN.ASCEND Then
                    model_sort.sign = SORT_SIGN.DESCEND
                Else
                    model_sort.sign = SORT_SIGN.ASCEND
                End If
            ' Crew (4) and Weather (5) have no sort, so the handler leaves before repainting.
            Case Else
                Exit Sub
        End Select
        ' The repaint uses the arrays already in memory; only initForm queries the database, for
        ' the progress bar count.
        addAircraftItem()

    End Sub

    ''' <summary>
    ''' The single argument lets every flag be cleared (False) in one call before one is set again.
    ''' </summary>
    Private Sub setSortFalse(ByVal flg As Boolean)
        fltnum_sort.sort = flg
        duration_sort.sort = flg
        model_sort.sort = flg
        time_sort.sort = flg
    End Sub

    Private Sub cmdback_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles cmdback.Click
        'Display main menu form
        frmEzSave1.Show()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Runs on every way the form closes, including the window's close box, so frmEzSave1 is shown
    ''' whichever path is taken.
    ''' </summary>
    Private Sub frmDisplayFlights_Closed(ByVal sender As Object, ByVal e As System.EventArgs) _
                Handles MyBase.Closed
        frmEzSave1.Show()
    End Sub

    ''' <summary>
    ''' Uses the first selected row. An aircraft row, or no selection, leaves FltTag empty and shows
    ''' the prompt. A flight row's Tag gives the file, flight number, duration and FLTFILE ID, and a
    ''' file that is gone from disk can be removed from the database instead.
    ''' </summary>
    Private Sub cmdPlot_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
            Handles cmdPlot.Click
        Dim FltTag As String = ""
        Dim FltText As String
        Dim eachItem As ListViewItem = Nothing
        Dim myPath, myFile As String
        Dim myFltDur As Double
        Dim myFltNum As Integer
        Dim myFltFileNum As Integer
        Dim val As DialogResult

        ' After Exit For, eachItem still refers to the selected row, which the delete branch below
        ' reuses.
        For Each eachItem In lvwFlights.Items
            If eachItem.Selected Then
                FltTag = eachItem.Tag
                FltText = eachItem.Text
                Exit For
            End If
        Next eachItem

        If FltTag = "" Then
            MessageBox.Show("Please select a flight.", "EzTrends", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        Dim AllInfo As String() = Split(FltTag, Cur_Spr)

        myFile = AllInfo(tag_order.FILE_NAME)
        myPath = IO.Path.Combine(AllInfo(tag_order.FILE_PATH), myFile)
        ' The Tag fields are text; these assignments rely on implicit conversion to Integer and
        ' Double.
        myFltNum = AllInfo(tag_order.FLT_NUM)
        myFltDur = AllInfo(tag_order.FLT_DURATION)
        myFltFileNum = AllInfo(tag_order.FLT_FILE_ID)
        If Not System.IO.File.Exists(myPath) Then
            val = MessageBox.Show("Could not plot since the file """ & myPath & """ does not exist now." & _
                                  " Do you want to delete this flight in database?", _
                                  "EzTrends", MessageBoxButtons.YesNo, MessageBoxIcon.Information)
            If val = DialogResult.Yes Then
                DeleteFlight(eachItem.Text, eachItem.Tag)
            End If
        Else
            plotFlight(myPath, myFltNum, myFltDur, myFltFileNum)
        End If
    End Sub

    ''' <summary>
    ''' A double-click runs the same code as the Plot button.
    ''' </summary>
    Private Sub lvwFlights_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvwFlights.DoubleClick
        cmdPlot.PerformClick()
    End Sub

#End Region

    'Plot the selected flight
    Public Sub plotFlight(ByVal file_p As String, ByVal flt_num As Integer, _
                          ByVal flt_dur As Double, ByVal flt_file_id As Integer)
        'Decompress
        NewDecomp = New Decomp
        Dim j As Integer
        ' SelectFile runs before any header value is read; if it throws, the method stops with a
        ' message and nothing else changes.
        Try
            NewDecomp.SelectFile(file_p)
        Catch ex As Exception
            MessageBox.Show("Can't find " & file_p & ".", "EzTrends", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try

        ModelNum = NewDecomp.Get_Model
        SWVer = VersionFormat(NewDecomp.Get_SW_Version)
        AircraftID = NewDecomp.Get_AircraftID
        EngUnit = NewDecomp.Get_EngDeg
        CreatedWith = NewDecomp.get_v
        'because i create a new instance of the decomp object, i've got to scan it
        NewDecomp.ScanFile()

        '### this part is to keep all the outstanding variables working within this codes ###
        total_select = 1
        ' Plotting is set up for a single flight, so each per-flight array gets one element and
        ' only index 0 is filled below.
        PlotCSV = False
        AddFlight = False
        ReDim plotFileName(total_select - 1), FltID(total_select - 1), FFUnit(total_select - 1)
        ReDim RecInterval(total_select - 1), FltDate(total_select - 1), FltTime(total_select - 1)
        ReDim FltDuration(total_select - 1), OATUnit(total_select - 1), Flt_File_ID_Arr(total_select - 1)
        For j = 0 To total_select - 1
            FltID(j) = flt_num
        Next
        FltDuration(0) = CStr(flt_dur)
        Flt_File_ID_Arr(0) = flt_file_id
        openMainFormandDetailForm()

        ' Hide instead of Close keeps this form and its list alive and does not raise Closed, so
        ' frmEzSave1 is not shown again here.
        Me.Hide()

    End Sub


    ''' <summary>
    ''' MainForm is created only while MDIFormOpened is False, then reused, while each call makes a
    ''' new Form1 as its MDI child; an error while loading it is shown in a message box.
    ''' </summary>
    Private Sub openMainFormandDetailForm()

        If MDIFormOpened = False Then

            MainForm = New frmMain()
            MDIFormOpened = True
        End If
        MainForm.Show()
        EnableMainMenu(False)

        'actually load the detail form (by calling form1.vb)
        'form1.vb is the platform for the detail form (frmdetail)
        'note that the form1 is now going to be an MDI child of MainForm

        Try
            Dim frmDetail As Form1 = New Form1
            frmDetail.MdiParent = MainForm
            frmDetail.loadDetailform()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "EzTrends", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try


    End Sub

#Region "Add Toolbar"
    ''' <summary>
    ''' Dispatches on the button's Tag text; a Tag matching none of the cases does nothing.
    ''' </summary>
    Private Sub ToolBar1_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles ToolBar1.ButtonClick

        With e.Button
            Select Case .Tag
                Case "Back" : cmdback.PerformClick()
                Case "Property" : selectProperty()
                Case "Delete" : SelectDelete()
                Case "Data Trends" : SelectDataTrends()
                Case "Update" : SelectUpdate()
                Case "Compact DB" : CompactDataBase()
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Each click opens a new frmUpdate; its getUpdateCondition event returns the chosen options to
    ''' update_getUpdateCondition.
    ''' </summary>
    Private Sub SelectUpdate()
        doUpdate = New frmUpdate()
        doUpdate.Show()

    End Sub

    ''' <summary>
    ''' Looks for the first selected aircraft row (empty Tag), skipping selected flight rows, and
    ''' opens the range form with that aircraft's name; the trends themselves start when that form
    ''' raises GetRanges.
    ''' </summary>
    Private Sub SelectDataTrends()
        Dim eachItem As ListViewItem
        Dim selected As Boolean = False
        For Each eachItem In lvwFlights.Items
            If eachItem.Selected Then
                If eachItem.Tag = "" Then
                    selected = True
                    DataRange = New frmTrendsRange()
                    trends_aircraft = eachItem.Text
                    DataRange.txtAircraft.Text = trends_aircraft
                    DataRange.Show()
                    Exit Sub
                End If
            End If
        Next eachItem
        'If do not select any flight but click data trends button
        'Remind the user to select at least one flights or aircraft
        If Not selected Then
            MessageBox.Show("You must select an Aircraft to do multiple flight data trends.", _
                             "EzTrends", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    ''' <summary>
    ''' Acts only on the first selected row, after a Yes/No confirmation: an aircraft row deletes
    ''' the aircraft with all its flights, a flight row deletes one FLTFILE record. Answering No
    ''' leaves before anything is deleted.
    ''' </summary>
    Private Sub SelectDelete()
        'This function is to select one flight or aircraft to delete it or them
        Dim eachItem As ListViewItem
        Dim Response As DialogResult

        For Each eachItem In lvwFlights.Items
            If eachItem.Selected Then
                If eachItem.Tag = "" Then
                    Response = MessageBox.Show("Do you want to delete the Aircraft """ & eachItem.Text & _
                                            """ and its all flights in the database?", _
                                            "EzTrends", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                    If Response = DialogResult.Yes Then
                        Me.Cursor = Cursors.WaitCursor
                        DeleteAircraft(eachItem.Text)
                    Else
                        Exit Sub
                    End If
                Else
                    Response = MessageBox.Show("Do you want to delete the flight """ & eachItem.Text & _
                                               """ in the database?", "EzTrends", MessageBoxButtons.YesNo, _
                                               MessageBoxIcon.Question)
                    If Response = DialogResult.Yes Then
                        DeleteFlight(eachItem.Text, eachItem.Tag)
                    Else
                        Exit Sub
                    End If
                End If
                Exit For
            End If
        Next eachItem
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Loads the whole AIRCRAFT table, marks the last row with the given name as deleted, commits
    ''' the change and returns that row's Aircraft_ID, or 0 when no name matches.
    ''' </summary>
    Private Function DeleteInAIRCRAFTByAircraftName(ByVal cur_aircraft As String) As Integer
        'Delete the aricraft record in Aircraft table
        Dim sqlQuery As String = ""
        Dim aircraft_id As Integer
        sqlQuery = "SELECT * FROM AIRCRAFT"
        Dim daAircraftInfo As New OleDb.OleDbDataAdapter(sqlQuery, cnEzTrendsDB)
        Dim dsAircraftInfo As New DataSet
        Dim cmAircraftInfo As OleDb.OleDbCommandBuilder
        Dim i, num_Aircraft As Integer
        daAircraftInfo.Fill(dsAircraftInfo, "AIRCRAFT")

        i = 0
        num_Aircraft = dsAircraftInfo.Tables("AIRCRAFT").Rows.Count
        ' Row.Delete only marks a row until the changes are committed, so the indexes of the rows
        ' not yet visited stay valid during the backward loop.
        For i = num_Aircraft - 1 To 0 Step -1
            If dsAircraftInfo.Tables("AIRCRAFT").Rows(i).Item("Aircraft_Name") = cur_aircraft Then
                aircraft_id = dsAircraftInfo.Tables("AIRCRAFT").Rows(i).Item("Aircraft_ID")
                dsAircraftInfo.Tables("AIRCRAFT").Rows(i).Delete()
                Exit For
            End If
        Next
        ' The command builder produces the DELETE command from the SELECT, and Update then sends
        ' every row marked as deleted to the database.
        cmAircraftInfo = New OleDb.OleDbCommandBuilder(daAircraftInfo)
        daAircraftInfo.Update(dsAircraftInfo, "AIRCRAFT")
        Return aircraft_id
    End Function

    ''' <summary>
    ''' Marks every DATAFILE row of the aircraft as deleted and collects their Data_File_IDs, which
    ''' DeleteAircraft needs afterwards to remove the matching FLTFILE rows.
    ''' </summary>
    Private Function DeleteInDATAFILEByAircraft_ID(ByVal aircraft_id As Integer) As ArrayList
        'delete the aircraft record in Datafile table 

        Dim sqlQuery As String
        Dim daDataFileInfo As OleDb.OleDbDataAdapter
        Dim dsDataFileInfo As New DataSet
        Dim cmDataFileInfo As OleDb.OleDbCommandBuilder
        Dim i, total_record As Integer
        Dim arrDataFileID As ArrayList = New ArrayList

        sqlQuery = "SELECT * FROM DATAFILE"
        daDataFileInfo = New OleDb.OleDbDataAdapter(sqlQuery, cnEzTrendsDB)
        dsDataFileInfo = New DataSet
        daDataFileInfo.Fill(dsDataFileInfo, "DATAFILE")
        'Initialization the variable i as zero
        i = 0
        'To get the number of records in DATAFILE table
        total_record = dsDataFileInfo.Tables("DATAFILE").Rows.Count
        'Delete all DataFile record with the given aircraft_id
        For i = total_record - 1 To 0 Step -1
            If dsDataFileInfo.Tables("DATAFILE").Rows(i).Item("Aircraft_ID") = aircraft_id Then
                arrDataFileID.Add(dsDataFileInfo.Tables("DATAFILE").Rows(i).Item("Data_File_ID"))
                dsDataFileInfo.Tables("DATAFILE").Rows(i).Delete()
            End If
        Next
        cmDataFileInfo = New OleDb.OleDbCommandBuilder(daDataFileInfo)
        daDataFileInfo.Update(dsDataFileInfo, "DATAFILE")
        Return arrDataFileID
    End Function

    ''' <summary>
    ''' Loads the whole FLTFILE table on each call and removes every flight of one data file.
    ''' </summary>
    Private Sub DeleteFlightInFLTFILEByDataFileID(ByVal file_id As Integer)
        'delete the flight record in Fltfile table in the database
        Dim sqlQuery As String
        Dim daFLTFILE As OleDb.OleDbDataAdapter
        Dim dsFLTFILE As DataSet
        Dim cmFLTFILE As OleDb.OleDbCommandBuilder

        Dim i, total_numfile As Integer

        sqlQuery = "SELECT * FROM FLTFILE"
        daFLTFILE = New OleDb.OleDbDataAdapter(sqlQuery, cnEzTrendsDB)
        dsFLTFILE = New DataSet

        daFLTFILE.Fill(dsFLTFILE, "FLTFILE")
        total_numfile = dsFLTFILE.Tables("FLTFILE").Rows.Count
        'Delete all flight record with the given data_file id (have the same aircraft_file_id)
        For i = total_numfile - 1 To 0 Step -1
            If dsFLTFILE.Tables("FLTFILE").Rows(i).Item("Data_File_ID") = file_id Then
                dsFLTFILE.Tables("FLTFILE").Rows(i).Delete()
            End If
        Next
        cmFLTFILE = New OleDb.OleDbCommandBuilder(daFLTFILE)

        daFLTFILE.Update(dsFLTFILE, "FLTFILE")
    End Sub

    ''' <summary>
    ''' Deletes in the order AIRCRAFT, DATAFILE, FLTFILE, since each step needs the ID returned by
    ''' the one before. Each table is committed on its own, and loadForm rebuilds the list at the
    ''' end.
    ''' </summary>
    Private Sub DeleteAircraft(ByVal cur_aircraft As String)
        'Delete the aircraft and all of its flights

        Dim aircraft_id As Integer
        Dim DataFileID_arr As ArrayList
        Dim j As Integer

        aircraft_id = DeleteInAIRCRAFTByAircraftName(cur_aircraft)
        DataFileID_arr = DeleteInDATAFILEByAircraft_ID(aircraft_id)
        For j = 0 To DataFileID_arr.Count - 1
            DeleteFlightInFLTFILEByDataFileID(DataFileID_arr(j))
            ' Lets the window repaint between data files, as each FLTFILE pass reloads the whole
            ' table.
            Application.DoEvents()
        Next
        loadForm()
        MessageBox.Show("""" & cur_aircraft & """" & " and its flights are deleted from the database.", "EzTrends", MessageBoxButtons.OK)
    End Sub

    ''' <summary>
    ''' Finds the FLTFILE row whose Flt_File_ID equals the Tag's FLT_FILE_ID field (text compared
    ''' with a number by implicit conversion), deletes the first match and reloads the form.
    ''' </summary>
    Private Sub DeleteFlight(ByVal cur_flt As String, ByVal info_tag As String)
        'Delete one flight this info_tag
        Dim allInfo As String() = Split(info_tag, Cur_Spr)
        Dim sqlQuery As String
        Dim daFLTFILE As OleDb.OleDbDataAdapter
        Dim dsFLTFILE As DataSet
        Dim cmFLTFILE As OleDb.OleDbCommandBuilder

        Dim j As Integer
        sqlQuery = "SELECT * FROM FLTFILE"
        daFLTFILE = New OleDb.OleDbDataAdapter(sqlQuery, cnEzTrendsDB)
        dsFLTFILE = New DataSet

        daFLTFILE.Fill(dsFLTFILE, "FLTFILE")
        j = 0
        For j = 0 To dsFLTFILE.Tables("FLTFILE").Rows.Count - 1
            If dsFLTFILE.Tables("FLTFILE").Rows(j).Item("Flt_File_ID") = allInfo(tag_order.FLT_FILE_ID) Then
                dsFLTFILE.Tables("FLTFILE").Rows(j).Delete()
                Exit For
            End If
        Next
        cmFLTFILE = New OleDb.OleDbCommandBuilder(daFLTFILE)
        daFLTFILE.Update(dsFLTFILE, "FLTFILE")

        Me.Cursor = Cursors.WaitCursor
        loadForm()
        Me.Cursor = Cursors.Default

        MessageBox.Show("Flight """ & cur_flt & """ is deleted.", "EzTrends", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    ''' <summary>
    ''' Shows properties only for a flight row: an aircraft row, or no selected row, gets the same
    ''' reminder message.
    ''' </summary>
    Private Sub selectProperty()
        Dim eachItem As ListViewItem
        Dim selected As Boolean = False
        For Each eachItem In lvwFlights.Items
            If eachItem.Selected Then
                If eachItem.Tag = "" Then
                    MessageBox.Show("You must select a flight before Click ""Properties"" button.", "EzTrends", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                Else
                    displayProperties(eachItem.Tag)
                    selected = True
                End If
                Exit For
            End If
        Next eachItem
        If selected = False Then
            MessageBox.Show("You must select a flight before Click ""Properties"" button.", "EzTrends", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub
    ''' <summary>
    ''' Fills the properties dialog from the Tag fields and shows it modally; if the dialog reports
    ''' changePath, the whole list is reloaded so the Tags hold the new path.
    ''' </summary>
    Private Sub displayProperties(ByVal info_tag As String)
        Dim allInfo As String() = Split(info_tag, Cur_Spr)
        Dim frmProperty As New frmProperties()

        With frmProperty
            .txtAircraftID.Text = allInfo(tag_order.AIR_NAME)
            .txtFile.Text = allInfo(tag_order.FILE_NAME)
            .txtPath.Text = allInfo(tag_order.FILE_PATH)
            .txtFltNum.Text = "#" & allInfo(tag_order.FLT_NUM)
            .txtDuration.Text = allInfo(tag_order.FLT_DURATION) & " Hours"
            .txtModel.Text = allInfo(tag_order.EDM_MODEL)
            .ShowDialog()

            If .changePath Then
                loadForm()
            End If
        End With

    End Sub

    'Get the DT report ranges
    Private Sub DataRange_GetRanges(ByVal start_d As Date, ByVal end_d As Date, _
                                    ByVal dur As Double, ByVal r_type As String) Handles DataRange.GetRanges
        ' Stores the range, maps the report type, then runs collectFlights, checkCompat and
        ' fillDatarange in turn, each step running only if the one before succeeded. A type other
        ' than the four cases leaves report_typ unchanged.
        Dim flt_flg As Boolean
        Dim para_flg As Boolean

        start_date = start_d
        end_date = end_d
        duration_val = dur

        Select Case r_type
            Case "All"
                report_typ = TrendsType.ALL
            Case "Max"
                report_typ = TrendsType.MAX
            Case "Min"
                report_typ = TrendsType.MIN
            Case "Avg"
                report_typ = TrendsType.AVG
        End Select

        'Do the Data trends for the parameters
        flt_flg = collectFlights()
        If flt_flg Then
            para_flg = checkCompat()
            If para_flg Then
                fillDatarange(report_typ)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Accepts the flights only if each has as many parameter columns as the first one; only the
    ''' counts are compared, not the names. collectFlights returns False before this point when it
    ''' finds no flights, so trends_flt(0) is present here.
    ''' </summary>
    Private Function checkCompat() As Boolean
        Dim j As Integer
        Dim i, total, numpara As Integer

        total = DataRange.trends_flt.Count
        numpara = DataRange.trends_flt(0).ele_trends.count

        For i = 1 To total - 1
            j = DataRange.trends_flt(i).ele_trends.count
            If j <> numpara Then
                MessageBox.Show("EzTrends detects that these flights contain different measurements " & _
                                "and could not do data trends.", "EzTrends", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
        Next
        Return True
    End Function

    ''' <summary>
    ''' Builds a table with three fixed columns plus one per parameter, named from the first flight;
    ''' for example 4 parameters give 7 columns. ALL fills MAX, then MIN, then AVG rows, so the
    ''' sheet holds three rows per flight in three blocks.
    ''' </summary>
    Private Sub fillDatarange(ByVal r_typ As Integer)
        Dim col1 As DataColumn
        Dim total_col As Integer

        Dim j As Integer
        Dim num_item As Integer = DataRange.trends_flt.Count
        If num_item = 0 Then Exit Sub
        ' The + 3 leaves room for the Flight #, Flight Date and Type columns, so parameter k sits
        ' in column k + 3.
        total_col = DataRange.trends_flt(0).ele_trends.count + 3 'data range column is equal to number of measurement in aircraft

        fillHeader()

        Dim dt As New System.Data.DataTable
        For j = 0 To total_col - 1
            col1 = New DataColumn
            Select Case j
                Case 0 : col1.ColumnName = "Flight #"
                Case 1 : col1.ColumnName = "Flight Date"
                Case 2 : col1.ColumnName = "Type"
                Case Else : col1.ColumnName = DataRange.trends_flt(0).ele_trends.item(j - 3).name
            End Select
            dt.Columns.Add(col1)
        Next
        If r_typ = TrendsType.ALL Then
            'when it selects all flights information, compute in terms of Max, Min, and Avg
            For j = TrendsType.MAX To TrendsType.AVG
                FillOneType(dt, j)
            Next
        Else
            FillOneType(dt, r_typ)
        End If
        ' Clearing the grid's columns before binding lets it build its columns from the new table.
        DataRange.dgvTrendsSheet.Columns.Clear()
        DataRange.dgvTrendsSheet.DataSource = dt
    End Sub

    Private Sub fillHeader()
        DataRange.pnlHeader.Visible = True
        DataRange.lblAircraftID.Text = "Aircraft ID =  " & trends_aircraft
        DataRange.lblStartDate.Text = "Start Date =  " & start_date
        DataRange.lblEndDate.Text = "End Date   =  " & end_date
        ' Shows one decimal place, so a minimum duration of 2 appears as "2.0".
        DataRange.lblMiniDuration.Text = "Minimum Duration (Hr.) =  " & Format(duration_val, "0.0")
        DataRange.lblReportType.Text = "Report Data Type       =  " & DataRange.cboReportData.Text
    End Sub

    ''' <summary>
    ''' Adds one row per flight for a single statistic. The columns were created without a DataType,
    ''' so they are String columns, which lets "N/A" sit beside the numbers.
    ''' </summary>
    Private Sub FillOneType(ByRef dt As DataTable, ByVal type As TrendsType)
        Dim num_flt, col_num, j, i As Integer
        Dim row As DataRow
        Dim val As Double

        num_flt = DataRange.trends_flt.Count
        col_num = dt.Columns.Count
        For i = 0 To num_flt - 1
            row = dt.NewRow
            For j = 0 To col_num - 1
                Select Case j
                    Case 0
                        row.Item(j) = DataRange.trends_flt(i).flt_num
                    Case 1
                        row.Item(j) = DataRange.trends_flt(i).flt_date
                    Case 2
                        If type = TrendsType.MAX Then
                            row.Item(j) = "MAX"
                        ElseIf type = TrendsType.MIN Then
                            row.Item(j) = "MIN"
                        ElseIf type = TrendsType.AVG Then
                            row.Item(j) = "AVG"
                        End If
                    Case Else
                        If type = TrendsType.MAX Then
                            val = DataRange.trends_flt(i).ele_trends.item(j - 3).max
                        ElseIf type = TrendsType.MIN Then
                            val = DataRange.trends_flt(i).ele_trends.item(j - 3).min
                        ElseIf type = TrendsType.AVG Then
                            val = DataRange.trends_flt(i).ele_trends.item(j - 3).avg
                        End If
                        ' 2.0E+200 is the value ParseEachFlt stores when a column had no usable
                        ' number.
                        If val = 2.0E+200 Then
                            row.Item(j) = "N/A"
                        Else
                            row.Item(j) = val
                        End If
                End Select
            Next
            dt.Rows.Add(row)
        Next
    End Sub

#End Region

#Region "Data Trends"

    ' This function collects all the flights from the latest information.
    Private Function collectFlights() As Boolean
        ' Declare variables
        Dim i, j, idx As Integer
        Dim total_flt As Integer
        Dim flt_d As flt_data
        Dim cur_as As aircraft_data

        '###CollectArr contains ALL flights
        Dim collectArr As New ArrayList
        ' Finds the index of the trends aircraft in the aircraft array by counting through For
        ' Each.
        For Each cur_as In aircraft
            If cur_as.aircraft_name = trends_aircraft Then
                idx = i
                Exit For
            End If
            i = i + 1
        Next
        total_flt = aircraft(idx).info_data.Length '#names = #flights

        If total_flt < 1 Then
            MessageBox.Show("No flights for """ & trends_aircraft & """.", "EzTrends") '###this shouldn't happen at this point anyways
            Return False
        End If

        ' The flight's date, without its time of day, is compared with the start and end dates
        ' through implicit conversion, so a flight at any hour on end_date still passes.
        For Each flt_d In aircraft(idx).info_data
            'compare the date and see if it's between start & end date
            If flt_d.flt_datetime.ToShortDateString <= end_date And _
               flt_d.flt_datetime.ToShortDateString >= start_date And _
               flt_d.flt_duration >= duration_val Then
                collectArr.Add(flt_d)
            End If
        Next flt_d

        'Check if the collectArr is zero, if yes, then show no flights between the date and exit program
        Dim total As Integer = collectArr.Count
        ' With no matching flights the user is told why and the pipeline stops before checkCompat.
        If total = 0 Then
            MessageBox.Show("There are No flights """ & "between " & start_date & " and " & end_date & _
            """ in duration ""larger then " & duration_val & """.", _
            "EzTrends", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return False
        End If
        'den create one function to sort flights based on their flight numbers
        Dim sortingArr As New ArrayList
        ' Orders the chosen flights by flight number. For example numbers {7,2,7} sort to {2,7,7}:
        ' i = 0 adds #2, i = 1 adds both #7 flights in collection order, and i = 2 is skipped as a
        ' repeat.
        Dim sortingNum(total - 1) As Integer
        For i = 0 To total - 1
            sortingNum(i) = collectArr(i).flt_num
        Next
        Array.Sort(sortingNum)

        'Add it back to collectTemp in order to calculate it
        For i = 0 To total - 1
            'a flight number that occurs more than once is added only once
            If i > 0 AndAlso sortingNum(i) = sortingNum(i - 1) Then Continue For
            For j = 0 To total - 1
                If sortingNum(i) = collectArr(j).flt_num Then
                    sortingArr.Add(collectArr(j))
                End If
            Next
        Next

        ' sortingArr contains the sorted latest information flights of DT report
        GetTrendsData(sortingArr)
        Return True
    End Function


    ''' <summary>
    ''' Replaces DataRange.trends_flt with one Trends_Data per flight, in the order given, so the
    ''' sheet rows follow collectFlights' flight-number order.
    ''' </summary>
    Private Sub GetTrendsData(ByVal gp_flt As ArrayList)
        Dim ii As Integer
        Dim total_flt As Integer
        Dim trends_d As Trends_Data

        DataRange.trends_flt = New ArrayList
        total_flt = gp_flt.Count

        For ii = 0 To total_flt - 1
            trends_d = ParseEachFlt(gp_flt(ii))
            DataRange.trends_flt.Add(trends_d)
        Next
    End Sub

    'Parse each flight and get its information
    Private Function ParseEachFlt(ByVal cur_flt As flt_data) As Trends_Data
        Dim total_line As Long
        Dim theline As String
        Dim eachPara As String()
        ' Each flight's file is opened and read from the start, so the time spent grows with the
        ' number and size of the selected flights.
        Dim file_path As String = IO.Path.Combine(cur_flt.file_path, cur_flt.file_name)

        Dim theAOS As String()
        Dim total_para As Integer
        Dim fn As Integer
        Dim ds_trends As DataSet
        Dim dt_trends As DataTable

        Dim col1 As DataColumn
        Dim row As DataRow

        Dim tempTrends As ArrayList
        Dim current_trends As Trends_Data

#Region "parse flight info and get all parameters of each aircraft"
        ' Set Initial Value
        total_line = 0
        tempTrends = New ArrayList
        ' The Decomp calls run in a fixed order here: SelectFile, ScanFile, then OpenFlight for
        ' this flight number before any ReadRecord.
        Dim decomp_file As New Decomp
        ' Decompress File
        decomp_file.SelectFile(file_path)
        decomp_file.ScanFile()
        decomp_file.OpenFlight(cur_flt.flt_num)
        ' Set for every parsed flight, so the value left on DataRange comes from the last flight.
        DataRange.fUnit = decomp_file.GetFUnit
        ds_trends = New DataSet
        dt_trends = New DataTable("TrendsData")
        ds_trends.Tables.Add(dt_trends)

        ' Add all column headers into a dataset
        total_line = 0

        ' The first record holds the comma-separated parameter names, which become the column
        ' names. For example "A,B,C,MARK" has UBound 3, and dropping MARK gives total_para 2 with
        ' columns A, B and C.
        theline = decomp_file.ReadRecord '# header line with the parameter names
        theAOS = Split(theline, ",")
        total_para = UBound(theAOS)
        If theAOS(total_para) = "MARK" Then total_para -= 1
        For fn = 0 To total_para
            col1 = New DataColumn
            col1.ColumnName = theAOS(fn)
            'Add column and column header into dataset
            dt_trends.Columns.Add(col1)
        Next

        theline = decomp_file.ReadRecord  '# this is reading the very 1st data
        ' Reads data records until ReadRecord returns an empty string; each value is stored under
        ' its column name, and fields after total_para are ignored.
        While (theline <> "")
            eachPara = Split(theline, ",")
            'Add new data NewRow into dataset
            row = ds_trends.Tables("TrendsData").NewRow
            For fn = 0 To total_para
                'Add each data in row dataset
                row.Item(theAOS(fn)) = eachPara(fn)
            Next
            'Add data Row into dataset
            ds_trends.Tables("TrendsData").Rows.Add(row)
            total_line = total_line + 1
            theline = decomp_file.ReadRecord
        End While
        Dim iLastRec As Integer = total_line - 1
#End Region

        Dim iRec, dta, cnt_flt As Integer
        Dim bnyd, smyd As Double
        Dim tempval As String
        Dim obs_data, av_data As Double
        Dim notyet As Boolean
        Dim str_elements As element
        'start from channel 1 to last channel
        For dta = 1 To total_para
            ' Seed values for the running maximum and minimum; the checks after the loop treat a
            ' seed left unchanged as "no value".
            bnyd = -10000
            smyd = 10000
            av_data = 0
            cnt_flt = 0
            notyet = True
            str_elements.name = dt_trends.Columns(dta).ColumnName
            For iRec = 0 To iLastRec
                tempval = ds_trends.Tables("TrendsData").Rows(iRec).Item(dta)
                Try
                    obs_data = Convert.ToDouble(tempval)
                Catch ex As Exception
                    obs_data = 2.0E+200
                End Try

                If obs_data <> 2.0E+200 Then
                    bnyd = Math.Max(bnyd, obs_data)
                    smyd = Math.Min(smyd, obs_data)
                    av_data = av_data + obs_data
                    cnt_flt = cnt_flt + 1
                    notyet = False
                End If
            Next

            If bnyd <> 10000 * (-1) Then
                str_elements.max = bnyd
            Else
                str_elements.max = 2.0E+200
            End If

            If smyd <> 10000 Then
                str_elements.min = smyd
            Else
                str_elements.min = 2.0E+200
            End If
            ' A zero sum is ambiguous: with no parsed value (notyet still True) the result is N/A,
            ' otherwise the real average is 0.
            If av_data = 0 Then
                If notyet Then 'the data is really 0. don't replace
                    str_elements.avg = 2.0E+200
                Else
                    str_elements.avg = 0
                End If
            Else
                Try
                    ' Convert.ToInt32 rounds to the nearest whole number, with halves going to the
                    ' even one: values 3 and 4 give 3.5, stored as 4, and values 2 and 3 give 2.5,
                    ' stored as 2. A value too large for Int32 lands in the Catch and becomes N/A.
                    str_elements.avg = Convert.ToInt32(av_data / cnt_flt)
                Catch ex As Exception
                    str_elements.avg = 2.0E+200
                End Try
            End If

            tempTrends.Add(str_elements)

        Next
        ' Lets the window process paint messages between flights.
        Application.DoEvents()

        '######################### then save the data #######################################################################
        current_trends.ele_trends = tempTrends
        current_trends.flt_num = cur_flt.flt_num
        current_trends.flt_date = cur_flt.flt_datetime
        current_trends.file_name = cur_flt.file_name
        current_trends.file_path = cur_flt.file_path
        current_trends.flt_duration = cur_flt.flt_duration
        current_trends.flt_file_id = cur_flt.flt_file_id

        Return current_trends
    End Function

#End Region

    ''' <summary>
    ''' When updateSummary is set, the form reloads once on activation and clears the flag, so later
    ''' activations do not reload again.
    ''' </summary>
    Private Sub frmDisplayFlights_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated

        ' if the update summary is called
        ' Then load the form
        If updateSummary Then
            loadForm()
            updateSummary = False
        End If

    End Sub


#Region "Update Database Sub"

    'Update condition Event Routine
    Private Sub update_getUpdateCondition(ByVal root_dir As String, ByVal chk_sub As Boolean, ByVal chk_delete As Boolean, ByVal chk_retrieve As Boolean) Handles doUpdate.getUpdateCondition
        ' Runs up to three steps in a fixed order (scan the folder into the database, drop data
        ' files missing from disk, remove duplicate flights), then reloads the list. A folder that
        ' does not exist skips only the scan.
        Me.Cursor = Cursors.WaitCursor
        If System.IO.Directory.Exists(root_dir) Then
            ' During the scan the bar has a fixed Maximum of 35, and scanFileandDir sends it back
            ' to 0 whenever it fills.
            ProgressBar1.Maximum = 35
            ProgressBar1.Value = 0
            ProgressBar1.Step = 1
            ProgressBar1.Minimum = 0
            txtCheck.Text = "Scan Directory: " & root_dir
            txtCheck.Refresh()
            scanFileandDir(root_dir, chk_sub)
            txtCheck.Text = ""
            txtCheck.Refresh()
            ProgressBar1.Value = 0
        End If


        If chk_delete Then
            txtCheck.Text = "Check if there are not existing data files in the database..."
            txtCheck.Refresh()
            deleteNonExistFileFlights()
            txtCheck.Text = ""
        End If

        If chk_retrieve Then
            txtCheck.Text = "Check and delete duplicated flights in the database..."
            txtCheck.Refresh()
            deleteDuplicatedFlights()
            txtCheck.Text = ""
        End If

        loadForm()
        Me.Cursor = Cursors.Default
    End Sub

    Private Structure dupGroup
        Dim file_name As String
        Dim file_path As String
        Dim flt_num As Integer
        Dim flt_file_id As Integer
    End Structure
    ''' <summary>
    ''' For each aircraft, gathers the flights of all its data files into one list and looks for
    ''' copies within that list, so flights of different aircraft are never compared.
    ''' </summary>
    Private Sub deleteDuplicatedFlights()
        Dim sqlQuery As String
        Dim numAircraft, idx As Integer
        Dim daAircraftInfo As OleDb.OleDbDataAdapter
        Dim dsAircraftInfo As New DataSet
        Dim cur_aircraft_id As Integer

        Dim i, j, k As Long
        'read from AIRCRAFT table
        sqlQuery = "SELECT * FROM AIRCRAFT"
        daAircraftInfo = New OleDb.OleDbDataAdapter(sqlQuery, cnEzTrendsDB)
        daAircraftInfo.Fill(dsAircraftInfo, "AIRCRAFT")
        numAircraft = dsAircraftInfo.Tables("AIRCRAFT").Rows.Count
        ProgressBar1.Maximum = numAircraft
        ProgressBar1.Value = 0

        For i = 0 To numAircraft - 1
            Dim arrFltInfo As New ArrayList
            Dim dupFltArr As New ArrayList
            Dim daFLTFILE As OleDb.OleDbDataAdapter
            Dim dsFLTFILE, dsFLTFILE_2 As DataSet
            Dim numfile As Integer
            Dim cur_data As flt_data
            'read from AIRCRAFT table
            cur_aircraft_id = dsAircraftInfo.Tables("AIRCRAFT").Rows(i).Item("Aircraft_ID")

            dsFLTFILE = New DataSet
            sqlQuery = "SELECT * FROM DATAFILE WHERE AIRCRAFT_ID = " & cur_aircraft_id
            daAircraftInfo = New OleDb.OleDbDataAdapter(sqlQuery, cnEzTrendsDB)
            daAircraftInfo.Fill(dsFLTFILE, "DATAFILE")

            'write data into the array of daFLTFILE
            For j = 0 To dsFLTFILE.Tables("DATAFILE").Rows.Count - 1

                ' A fresh structure for each data file; inside the FLTFILE loop it is reused, and
                ' ArrayList.Add boxes a copy for each flight.
                cur_data = New flt_data
                idx = dsFLTFILE.Tables("DATAFILE").Rows(j).Item("Data_File_ID")
                cur_data.data_file_id = idx
                cur_data.file_name = dsFLTFILE.Tables("DATAFILE").Rows(j).Item("File_Name")
                cur_data.file_path = dsFLTFILE.Tables("DATAFILE").Rows(j).Item("File_Path")

                sqlQuery = "SELECT * FROM FLTFILE WHERE Data_File_ID=" & idx
                dsFLTFILE_2 = New DataSet

                daFLTFILE = New OleDb.OleDbDataAdapter(sqlQuery, cnEzTrendsDB)
                daFLTFILE.Fill(dsFLTFILE_2, "FLTFILE")
                numfile = dsFLTFILE_2.Tables("FLTFILE").Rows.Count

                For k = 0 To numfile - 1
                    cur_data.flt_file_id = dsFLTFILE_2.Tables("FLTFILE").Rows(k).Item("Flt_File_ID")
                    cur_data.flt_num = dsFLTFILE_2.Tables("FLTFILE").Rows(k).Item("Flt_Num")
                    cur_data.flt_interval = dsFLTFILE_2.Tables("FLTFILE").Rows(k).Item("Flt_Interval")
                    cur_data.flt_datetime = dsFLTFILE_2.Tables("FLTFILE").Rows(k).Item("Start_DateTime")

                    dupFltArr.Add(cur_data)
                Next
            Next
            If dupFltArr.Count > 1 Then
                searchSameFlt(dupFltArr)
            End If

            ProgressBar1.PerformStep()
            ProgressBar1.Refresh()

        Next
    End Sub

    ''' <summary>
    ''' Groups records with equal flt_num, flt_interval and flt_datetime. The handled flags keep a
    ''' record from being grouped twice. For records A, B, C where only A and C match, the group is
    ''' {C, A}, C is marked handled, and the outer loop later skips C.
    ''' </summary>
    Private Sub searchSameFlt(ByVal flt_file_arr As ArrayList)
        Dim total_num As Integer
        Dim i, j As Long
        Dim flt_file_1, flt_file_2 As flt_data

        total_num = flt_file_arr.Count
        Dim handled(total_num - 1) As Boolean

        For i = 0 To total_num - 1
            ' A record already placed in an earlier group is not grouped again.
            If handled(i) Then Continue For
            flt_file_1 = flt_file_arr(i)
            Dim dupFlt_arr As New ArrayList
            For j = i + 1 To total_num - 1
                flt_file_2 = flt_file_arr(j)
                If flt_file_1.flt_num = flt_file_2.flt_num And _
                   flt_file_1.flt_interval = flt_file_2.flt_interval And _
                   flt_file_1.flt_datetime = flt_file_2.flt_datetime Then
                    dupFlt_arr.Add(flt_file_2)
                    handled(j) = True
                End If
            Next
            If dupFlt_arr.Count <> 0 Then
                dupFlt_arr.Add(flt_file_1)
                CompareDuplicateFlt(dupFlt_arr)
            End If
        Next


    End Sub

    ''' <summary>
    ''' Reads each copy's records. The first copy whose Decomp reports no error (Get_Err = "") is
    ''' kept at once. When every copy has an error, the one that read the most records is kept and
    ''' good_flt starts at 0.
    ''' </summary>
    Private Sub CompareDuplicateFlt(ByVal dup_flt As ArrayList)
        Dim total_num As Integer
        Dim i, good_flt As Integer
        Dim theline As String
        Dim file_path As String
        Dim cur_flt_num As Integer
        Dim cur_decomp As Decomp
        Dim total_line, max_total As Long

        total_num = dup_flt.Count
        max_total = 0
        For i = 0 To total_num - 1
            file_path = IO.Path.Combine(dup_flt(i).File_Path, dup_flt(i).File_Name)
            cur_flt_num = dup_flt(i).flt_num
            cur_decomp = New Decomp()
            Try
                cur_decomp.SelectFile(file_path)
                cur_decomp.ScanFile()
                cur_decomp.OpenFlight(cur_flt_num)
                total_line = 0
                Do
                    theline = cur_decomp.ReadRecord
                    ' The count includes the final empty read that ends the loop, which is the
                    ' same for every copy, so the comparison is not affected.
                    total_line = total_line + 1
                Loop Until theline = ""
            Catch ex As Exception
            End Try

            If cur_decomp.Get_Err = "" Then
                KeepGoodDeleteBad(dup_flt, i)
                Exit Sub
            Else
                If total_line > max_total Then
                    good_flt = i
                    max_total = total_line
                End If
            End If
        Next
        KeepGoodDeleteBad(dup_flt, good_flt)
    End Sub

    ''' <summary>
    ''' Deletes the FLTFILE row of every copy except good_idx, reloading the whole table for each
    ''' one; a copy that fails to delete is skipped without a message.
    ''' </summary>
    Private Sub KeepGoodDeleteBad(ByVal dup_flt As ArrayList, ByVal good_idx As Integer)
        Dim total_num As Integer
        Dim i, j As Integer
        total_num = dup_flt.Count
        For i = 0 To total_num - 1
            If i <> good_idx Then
                Try
                    Dim sqlQuery As String
                    Dim daFLTFILE As OleDb.OleDbDataAdapter
                    Dim dsFLTFILE As New DataSet
                    Dim cmFLTFILE As OleDb.OleDbCommandBuilder
                    sqlQuery = "SELECT * FROM FLTFILE"
                    daFLTFILE = New OleDb.OleDbDataAdapter(sqlQuery, cnEzTrendsDB)
                    daFLTFILE.Fill(dsFLTFILE, "FLTFILE")

                    For j = dsFLTFILE.Tables("FLTFILE").Rows.Count - 1 To 0 Step -1
                        If dsFLTFILE.Tables("FLTFILE").Rows(j).Item("Flt_File_ID") = dup_flt(i).flt_file_id Then
                            dsFLTFILE.Tables("FLTFILE").Rows(j).Delete()
                            Exit For
                        End If
                    Next

                    'Next, update the information
                    cmFLTFILE = New OleDb.OleDbCommandBuilder(daFLTFILE)
                    daFLTFILE.Update(dsFLTFILE, "FLTFILE")
                Catch ex As Exception
                End Try
            End If
        Next
    End Sub

    ''' <summary>
    ''' Walks DATAFILE backwards. For each row whose file is missing on disk, it deletes that file's
    ''' flights at once (committed inside DeleteFlightInFLTFILEByDataFileID) and marks the DATAFILE
    ''' row as deleted. One Update at the end commits all the DATAFILE deletions.
    ''' </summary>
    Private Sub deleteNonExistFileFlights()
        Dim local_file_id As Integer
        Dim local_file_name, local_file_path, local_file_fullpath As String

        Dim sqlQuery As String
        Dim daDATAFILE As OleDb.OleDbDataAdapter
        Dim dsDATAFILE As DataSet
        Dim cmDATAFILE As OleDb.OleDbCommandBuilder

        Dim j As Long
        Dim total_num As Integer

        sqlQuery = "SELECT * FROM DATAFILE"
        daDATAFILE = New OleDb.OleDbDataAdapter(sqlQuery, cnEzTrendsDB)
        dsDATAFILE = New DataSet

        daDATAFILE.Fill(dsDATAFILE, "DATAFILE")
        total_num = dsDATAFILE.Tables("DATAFILE").Rows.Count
        ProgressBar1.Maximum = total_num
        ProgressBar1.Value = 0
        For j = total_num - 1 To 0 Step -1
            local_file_id = dsDATAFILE.Tables("DATAFILE").Rows(j).Item("Data_File_ID")
            local_file_name = dsDATAFILE.Tables("DATAFILE").Rows(j).Item("File_Name")
            local_file_path = dsDATAFILE.Tables("DATAFILE").Rows(j).Item("File_Path")
            local_file_fullpath = IO.Path.Combine(local_file_path, local_file_name)

            'if the file does not exist any more, delete it
            If Not System.IO.File.Exists(local_file_fullpath) Then
                DeleteFlightInFLTFILEByDataFileID(local_file_id)
                dsDATAFILE.Tables("DATAFILE").Rows(j).Delete()

                ProgressBar1.PerformStep()
                ProgressBar1.Refresh()
            End If
        Next
        'the first thing we need to do is to update those flights
        cmDATAFILE = New OleDb.OleDbCommandBuilder(daDATAFILE)
        daDATAFILE.Update(dsDATAFILE, "DATAFILE")

        ProgressBar1.Value = 0
    End Sub

    ''' <summary>
    ''' Processes each matching file in the folder, then, if chk_sub is set, recurses into each
    ''' subfolder. The progress bar wraps back to 0 when it fills, since the number of files is not
    ''' known in advance.
    ''' </summary>
    Private Sub scanFileandDir(ByVal rootDirectory As String, ByVal chk_sub As Boolean)
        Dim SearchString As String = "*" & ".telveria"
        Dim isProcessingSubDirectories As Boolean = chk_sub
        Dim strFile As String
        Dim strDir As String

        ' The extension is matched in any case, as Windows does (Mono's GetFiles pattern is case-sensitive).
        For Each strFile In Array.FindAll(System.IO.Directory.GetFiles(rootDirectory), Function(f) LCase(f) Like SearchString)
            txtCheck.Text = "Expand File: " & strFile
            txtCheck.Refresh()

            DecompressSaveinDatabase(strFile)

            ProgressBar1.PerformStep()
            If ProgressBar1.Value >= ProgressBar1.Maximum Then
                ProgressBar1.Value = 0
            End If
            ProgressBar1.Refresh()

        Next

        If isProcessingSubDirectories = True Then
            For Each strDir In System.IO.Directory.GetDirectories(rootDirectory)
                ' Subfolders that are reparse points (junctions or symbolic links) are skipped, so
                ' a link pointing back up the tree cannot make the recursion loop.
                If (System.IO.File.GetAttributes(strDir) And System.IO.FileAttributes.ReparsePoint) <> _
                    System.IO.FileAttributes.ReparsePoint Then
                    txtCheck.Text = "Directory: " & strDir
                    txtCheck.Refresh()

                    scanFileandDir(strDir, isProcessingSubDirectories)
                End If
            Next
        End If

    End Sub

    ''' <summary>
    ''' A file whose Get_FltState is -1 is skipped. The flight list from ScanFile is split on CR LF,
    ''' and lines that are empty or contain "BAD" are dropped. For example lines {"#1 …", "BAD …",
    ''' ""} leave one line, which SaveData stores. When no lines remain, nothing is saved.
    ''' </summary>
    Private Sub DecompressSaveinDatabase(ByVal file_path As String)
        Dim cur_Decomp As New Decomp
        Dim cur_model, cur_aircraftID, theline As String
        Dim theAOS() As String
        Dim total_flt() As String
        Dim total_num, j, k As Integer

        cur_Decomp.SelectFile(file_path)
        'if this file is not EzTrends file, don't select the file
        If cur_Decomp.Get_FltState = -1 Then
            Exit Sub
        End If

        cur_model = cur_Decomp.Get_Model
        cur_aircraftID = cur_Decomp.Get_AircraftID

        theline = cur_Decomp.ScanFile
        theAOS = Split(theline, vbCrLf)

        total_num = UBound(theAOS)
        ReDim total_flt(total_num)
        k = 0

        For j = 0 To total_num
            If theAOS(j).IndexOf("BAD") = -1 And theAOS(j) <> "" Then
                total_flt(k) = theAOS(j)
                k = k + 1
            End If
        Next

        ' k counted the kept lines, so k - 1 is the last index used; a negative value means no
        ' flights survived.
        k = k - 1
        If k < 0 Then
            Exit Sub
        Else
            ReDim Preserve total_flt(k)
            SaveData(file_path, cur_aircraftID, total_flt, cur_model)
        End If
    End Sub

    'this function is to save the file by using "append" only 
    Private Sub SaveData(ByVal dataFile As String, ByVal AircraftName As String, ByVal FltArr() As String, ByVal local_model As String)

        ' Makes sure the AIRCRAFT and DATAFILE rows exist, then adds each flight line not yet
        ' stored for that aircraft. The parameter AircraftName hides the form's array field here
        ' and receives the value from Get_AircraftID. Any database error shows a message and stops
        ' the remaining lines.
        Dim sqlQuery As String
        Dim daEzTrends As OleDb.OleDbDataAdapter
        Dim dsEzTrends As New DataSet

        Dim fileExist As Boolean = False
        Dim theFileID As Integer
        Dim i As Integer

        Dim local_file_name, last_file_name As String
        Dim local_file_path As String
        Dim local_aircraft_id As Integer

        'Get file_name from full path name
        last_file_name = IO.Path.GetFileName(dataFile)

        ' dataFile comes from Directory.GetFiles, so it holds a full path. Its folder is stored as
        ' File_Path.
        local_file_path = IO.Path.GetDirectoryName(dataFile)
        local_aircraft_id = 0 'Read from database in the beginning
        local_file_name = last_file_name

        Try 'to open the database and deal with the data
            'Check if AircraftNmae has already existed
            sqlQuery = "SELECT * From AIRCRAFT"

            daEzTrends = New OleDb.OleDbDataAdapter(sqlQuery, cnEzTrendsDB)

            daEzTrends.Fill(dsEzTrends, "AIRCRAFT")

            For i = 0 To dsEzTrends.Tables("AIRCRAFT").Rows.Count - 1
                If dsEzTrends.Tables("AIRCRAFT").Rows(i).Item("Aircraft_Name") = AircraftName Then
                    local_aircraft_id = dsEzTrends.Tables("AIRCRAFT").Rows(i).Item("Aircraft_ID")
                    fileExist = True
                    Exit For
                End If
            Next

            If Not fileExist Then
                Dim cmEzTrends As New OleDb.OleDbCommandBuilder(daEzTrends)
                Dim row As DataRow
                'write the file name and info into the sql files
                row = dsEzTrends.Tables("AIRCRAFT").NewRow()
                row.Item("Aircraft_Name") = AircraftName
                dsEzTrends.Tables("AIRCRAFT").Rows.Add(row)
                ' After the insert, the table is cleared and refilled so that the Aircraft_ID
                ' assigned by the database can be read back by name; the new DataRow does not
                ' receive it.
                daEzTrends.Update(dsEzTrends, "AIRCRAFT")
                dsEzTrends.Clear()
                daEzTrends.Fill(dsEzTrends, "AIRCRAFT")

                For i = 0 To dsEzTrends.Tables("AIRCRAFT").Rows.Count - 1
                    If dsEzTrends.Tables("AIRCRAFT").Rows(i).Item("Aircraft_Name") = AircraftName Then
                        local_aircraft_id = dsEzTrends.Tables("AIRCRAFT").Rows(i).Item("Aircraft_ID")
                        fileExist = True
                        Exit For
                    End If
                Next
            End If

            'to check whether there's the file exist in the database
            fileExist = False

            'Check an existing file in DATAFILE to see if the file exist before
            sqlQuery = "SELECT * FROM DATAFILE"

            daEzTrends = New OleDb.OleDbDataAdapter(sqlQuery, cnEzTrendsDB)

            ' Filled into the same DataSet as AIRCRAFT; each table keeps its own name.
            daEzTrends.Fill(dsEzTrends, "DATAFILE")

            Dim row1 As DataRow
            For i = 0 To dsEzTrends.Tables("DATAFILE").Rows.Count - 1
                row1 = dsEzTrends.Tables("DATAFILE").Rows(i)
                ' A data file counts as already stored only when its name, aircraft, folder and
                ' model all match.
                If row1.Item("File_Name") = local_file_name And _
                   row1.Item("Aircraft_ID") = local_aircraft_id And _
                   row1.Item("File_Path") = local_file_path And _
                   row1.Item("EDM_Model") = local_model Then
                    fileExist = True
                    theFileID = row1.Item("Data_File_ID")
                    Exit For
                End If
            Next

            If Not fileExist Then
                Dim cmEzTrends1 As New OleDb.OleDbCommandBuilder(daEzTrends)
                Dim row2 As DataRow

                row2 = dsEzTrends.Tables("DATAFILE").NewRow()
                row2.Item("File_Name") = local_file_name
                row2.Item("Aircraft_ID") = local_aircraft_id
                row2.Item("File_Path") = local_file_path
                row2.Item("EDM_Model") = local_model

                dsEzTrends.Tables("DATAFILE").Rows.Add(row2)
                daEzTrends.Update(dsEzTrends, "DATAFILE")
                dsEzTrends.Clear()
                ' Refilled for the same reason as AIRCRAFT above: to read back the Data_File_ID
                ' the database assigned to the new row.
                daEzTrends.Fill(dsEzTrends, "DATAFILE")

                For i = 0 To dsEzTrends.Tables("DATAFILE").Rows.Count - 1
                    row1 = dsEzTrends.Tables("DATAFILE").Rows(i)
                    If row1.Item("File_Name") = local_file_name And _
                       row1.Item("Aircraft_ID") = local_aircraft_id And _
                       row1.Item("File_Path") = local_file_path And _
                       row1.Item("EDM_Model") = local_model Then
                        fileExist = True
                        theFileID = row1.Item("Data_File_ID")
                        Exit For
                    End If
                Next
            End If
            ' Each line is checked against every data file of this aircraft, so scanning a copy of
            ' a file already in the database adds no flight whose Flt_Info text is already stored.
            For i = 0 To FltArr.Length - 1

                Dim flt_info_exist As Boolean = checkFltInfoExistence(FltArr(i), local_aircraft_id)

                ' If the flight info does not exist in the table
                ' Then insert the information into the database
                If Not flt_info_exist Then
                    saveFltInfo(theFileID, FltArr(i))
                End If
            Next
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Save Data", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Finds FLTFILE rows with the same Flt_Info text, then checks whether any of them belongs to a
    ''' DATAFILE row of the given aircraft. The OleDb "?" placeholder is bound by position to the
    ''' single parameter, and Nothing is sent as "".
    ''' </summary>
    Private Function checkFltInfoExistence(ByVal local_flt_info As String, ByVal local_aircraft_id As Integer) As Boolean
        Dim sqlQuery As String
        Dim daFLTFILE As OleDb.OleDbDataAdapter
        Dim dsFLTFILE As New DataSet
        Dim total_numfile As Integer
        Dim i As Integer
        Dim fileid_arr() As Integer

        Dim checkExistence As Boolean = False

        Try
            'Check an existing fliht info in FLTFILE to see if the flight info exist before
            sqlQuery = "SELECT * FROM FLTFILE WHERE Flt_Info = ?"

            daFLTFILE = New OleDb.OleDbDataAdapter(sqlQuery, cnEzTrendsDB)
            daFLTFILE.SelectCommand.Parameters.AddWithValue("Flt_Info", If(local_flt_info, ""))

            daFLTFILE.Fill(dsFLTFILE, "FLTFILE")
            total_numfile = dsFLTFILE.Tables("FLTFILE").Rows.Count

            If total_numfile < 1 Then
                checkExistence = False
            Else
                ReDim fileid_arr(total_numfile - 1)
                For i = 0 To total_numfile - 1
                    fileid_arr(i) = dsFLTFILE.Tables("FLTFILE").Rows(i).Item("Data_File_ID")

                    Dim dsDATAFILE As New DataSet
                    sqlQuery = "SELECT * FROM DATAFILE WHERE Aircraft_ID = " & local_aircraft_id & _
                                " AND Data_File_ID = " & fileid_arr(i)
                    daFLTFILE = New OleDb.OleDbDataAdapter(sqlQuery, cnEzTrendsDB)
                    daFLTFILE.Fill(dsDATAFILE, "DATAFILE")

                    If dsDATAFILE.Tables("DATAFILE").Rows.Count >= 1 Then
                        checkExistence = True
                        Exit For
                    End If

                Next
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Check Flight Existence")
        End Try
        Return checkExistence
    End Function

    ''' <summary>
    ''' Rewrites the start time text before storing it: when the culture's date separator is not
    ''' "/", the date parts are rejoined with "/", and a trailing "a.m."/"p.m." (in either case) is
    ''' shortened to "am"/"pm".
    ''' </summary>
    Private Sub saveFltInfo(ByVal cur_file_id As Integer, ByVal cur_flt_info As String)
        ' parseFltInfo runs outside this method's Try, so a malformed line throws to SaveData,
        ' whose handler reports it and skips the remaining lines.
        Dim curFltInfo As flt_data = parseFltInfo(cur_flt_info)
        Dim sqlQuery As String
        Dim startTime, startTime_Local As String

        Dim preSeparator As String = "/"
        Dim curSeparator As String
        curSeparator = Threading.Thread.CurrentThread.CurrentCulture.DateTimeFormat.DateSeparator.ToString

        If curSeparator <> preSeparator Then
            startTime_Local = curFltInfo.flt_datetime.ToString
            Dim allField() As String = Split(startTime_Local, curSeparator)
            ' Only the first three fields are kept; the third holds the year and the whole time
            ' part, because the time uses a different separator.
            startTime_Local = allField(0) & preSeparator & allField(1) & preSeparator & allField(2)
            startTime = startTime_Local
        Else
            startTime = curFltInfo.flt_datetime
        End If

        startTime_Local = curFltInfo.flt_datetime.ToString
        Dim temp As String
        temp = Strings.Right(startTime_Local, 4)
        If temp = "a.m." Or temp = "A.M." Then
            temp = "am"
            startTime_Local = startTime_Local.Substring(0, startTime_Local.Length - 4)
            startTime_Local = startTime_Local & temp
            startTime = startTime_Local
        ElseIf temp = "p.m." Or temp = "P.M." Then
            temp = "pm"
            startTime_Local = startTime_Local.Substring(0, startTime_Local.Length - 4)
            startTime_Local = startTime_Local & temp
            startTime = startTime_Local
        End If
        Try
            sqlQuery = "SELECT * FROM FLTFILE"

            Dim daFLTFILE As New OleDb.OleDbDataAdapter(sqlQuery, cnEzTrendsDB)
            Dim dsFLTFILE As New DataSet
            daFLTFILE.Fill(dsFLTFILE, "FLTFILE")
            ' The command builder supplies the INSERT used by Update for the new row.
            Dim cmFLTFILE As New OleDb.OleDbCommandBuilder(daFLTFILE)

            'write the file name and info into the sql files
            Dim row As DataRow = dsFLTFILE.Tables("FLTFILE").NewRow()
            row.Item("Data_File_ID") = cur_file_id
            row.Item("Flt_Info") = cur_flt_info
            row.Item("Flt_Num") = curFltInfo.flt_num
            row.Item("Flt_Interval") = curFltInfo.flt_interval
            row.Item("Flt_Duration") = curFltInfo.flt_duration
            row.Item("Start_DateTime") = startTime

            dsFLTFILE.Tables("FLTFILE").Rows.Add(row)
            daFLTFILE.Update(dsFLTFILE, "FLTFILE")
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Save Flight Info")
        End Try
    End Sub

    ''' <summary>
    ''' Reads the flight info text as space-separated tokens: the number between "#" and the first
    ''' "-" in token 0 (for example "#12-…" gives 12), the duration in token 1, the interval in
    ''' token 3, and the date and time in tokens 5 and 6. The conversions use the current culture
    ''' and throw on text that does not fit.
    ''' </summary>
    Private Function parseFltInfo(ByVal flt_info As String) As flt_data
        Dim cur_flt As flt_data
        Dim datetime_str As String
        Dim interval_str As String
        Dim duration_str As String
        Dim allInfo() As String = Split(flt_info, " ")

        Dim flt_num As String
        Dim iStart, iEnd As Integer
        flt_num = allInfo(0)
        iStart = flt_num.IndexOf("#")
        iEnd = flt_num.IndexOf("-")
        flt_num = flt_num.Substring(iStart + 1, iEnd - iStart - 1)
        cur_flt.flt_num = Convert.ToInt32(flt_num)

        duration_str = allInfo(1)
        cur_flt.flt_duration = Convert.ToDouble(duration_str)

        interval_str = allInfo(3)
        cur_flt.flt_interval = Convert.ToInt32(interval_str)


        datetime_str = Trim(allInfo(5)) & " " & Trim(allInfo(6))
        cur_flt.flt_datetime = Convert.ToDateTime(datetime_str)

        Return cur_flt
    End Function

#End Region


End Class
End Namespace
