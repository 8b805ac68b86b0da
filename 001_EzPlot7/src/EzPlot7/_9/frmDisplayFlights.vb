' Display Flights and Plot selected Flight
'
' This form defines the interface for:
'   1. collecting all the flights according to the selected aircraft and listing them.
'   2. Let user make properties, update, compact and delete actions on the database.
'   3. Let user select one flight and plot it.
'   4. Let user do data trends for the flights of the selected aircraft.

Imports System.Data.OleDb
Imports System.IO

Namespace EzPlot7._9
Public Class frmDisplayFlights
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' One entry per aircraft, built by GetAircraftdatafromDB at the same index as its name in
    ''' AircraftName. info_data holds every flight of every data file belonging to the aircraft,
    ''' flattened into one array by WriteFltInfoArr.
    ''' </summary>
    Private Structure aircraft_data
        Dim aircraft_name As String
        Dim aircraft_id As Integer
        ''' <summary>
        ''' Zero-length when the aircraft has no flights, because WriteFltInfoArr redimensions it to
        ''' count - 1 = -1. The listing methods also guard against it being Nothing.
        ''' </summary>
        Dim info_data() As flt_data
    End Structure
    ''' <summary>
    ''' One flight as listed. The data file fields (id, path, name, model) come from a DATAFILE row,
    ''' and the rest come from one of its FLTFILE rows.
    ''' </summary>
    Private Structure flt_data
        Dim flt_file_id As Integer
        Dim data_file_id As Integer
        Dim file_name As String
        Dim file_path As String
        Dim flt_num As Integer
        Dim flt_datetime As DateTime
        Dim flt_duration As Double
        Dim flt_interval As Integer
        Dim flt_crew As String
        Dim flt_weather As String
        Dim flt_info As String
        Dim edm_model As String
    End Structure
    ''' <summary>
    ''' Position of each field in the list item Tag written by AddFltItem. The order here must match
    ''' the concatenation order there, because cmdPlot_Click, deleteFlight and displayProperties
    ''' read the fields back by these indexes after splitting on Cur_Spr.
    ''' </summary>
    Public Enum tag_order
        FILE_PATH
        FILE_NAME
        FLT_NUM
        AIR_NAME
        EDM_MODEL
        FLT_DURATION
        FLT_FILE_ID
        FILE_ID
    End Enum
    ''' <summary>
    ''' Result of ParseEachFlt for one flight: the identifying fields copied from flt_data, plus
    ''' ele_trends, an ArrayList of element values with one entry per parameter column of the
    ''' flight's records.
    ''' </summary>
    Private Structure Trends_Data
        Dim file_name As String
        Dim file_path As String
        Dim flt_file_id As Integer
        Dim flt_duration As Double
        Dim flt_num As Integer
        Dim flt_date As DateTime
        Dim ele_trends As ArrayList
    End Structure
    Public Enum SORT_SIGN
        ASCEND
        DESCEND
    End Enum
    ''' <summary>
    ''' sort is True only for the column that currently orders the list, since every change first
    ''' clears all four flags with setSortFalse. sign keeps a SORT_SIGN value per column and
    ''' survives while other columns are active.
    ''' </summary>
    Private Structure sort_struct
        Dim sign As Integer
        Dim sort As Boolean
    End Structure
    Private Structure dupGroup
        Dim file_name As String
        Dim file_path As String
        Dim flt_num As Integer
        Dim flt_file_id As Integer
    End Structure
    ''' <summary>
    ''' The numeric values MAX = 0, MIN = 1 and AVG = 2 double as loop indexes in fillDatarange,
    ''' which for ALL fills one block for each of j = 0 to 2.
    ''' </summary>
    Public Enum TrendsType
        MAX
        MIN
        AVG
        ALL
    End Enum
    ''' <summary>
    ''' Statistics for one parameter column of one flight. ParseEachFlt sets any of the three to 2.0
    ''' * 10 ^ 200 when the column had nothing to compute it from.
    ''' </summary>
    Private Structure element
        Dim name As String
        Dim max As Double
        Dim min As Double
        Dim avg As Double
    End Structure
    ''' <summary>
    ''' The range chosen in the trends range form, stored by DataRange_getRanges; collectFlights
    ''' filters on these values and fillHeader prints them.
    ''' </summary>
    Private start_date As DateTime
    Private end_date As DateTime
    Private duration_val As Double
    ''' <summary>
    ''' Holds a TrendsType value as its digit text, for example "3" for ALL, and is converted back
    ''' to Integer when passed to fillDatarange.
    ''' </summary>
    Private report_typ As String
    Private trends_aircraft As String
    ''' <summary>
    ''' Separator between the fields of a flight item's Tag. AddFltItem switches it to "@" when the
    ''' culture's decimal separator is ";", so that a duration written as 1;5 is not split into two
    ''' fields.
    ''' </summary>
    Private Cur_Spr As String = ";"
    ''' <summary>
    ''' Sorted aircraft names; index i here and index i in aircraft() refer to the same aircraft.
    ''' </summary>
    Private AircraftName() As String
    Private aircraft() As aircraft_data
    Private fltnum_sort As sort_struct
    Private duration_sort As sort_struct
    Private model_sort As sort_struct
    Private time_sort As sort_struct
    ''' <summary>
    ''' Set by firstLoad and consumed once by PaintFlights to make flight number the initial sort.
    ''' </summary>
    Private firstTime As Boolean

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Declared WithEvents so update_getUpdateCondition runs when the update form raises
    ''' getUpdateCondition.
    ''' </summary>
    Private WithEvents doUpdate As frmUpdate
    ''' <summary>
    ''' WithEvents source for DataRange_getRanges. The trends code also uses this form as shared
    ''' storage, reading and writing its trends_flt list, its fUnit value and its Trendssheet
    ''' spreadsheet.
    ''' </summary>
    Private WithEvents DataRange As frmNTrendsRange
#Region "Public Sub"
    ''' <summary>
    ''' Entry point used when the form is first shown: it forces the flight-number sort, then loads.
    ''' </summary>
    Public Sub firstLoad()
        firstTime = True
        loadForm()
    End Sub
#End Region
#Region "private sub routines"
    ''' <summary>
    ''' Rebuilds everything from the database in order: connection and dataset fill, list view reset
    ''' (which needs the FLTFILE row count for the progress bar), the in-memory aircraft array, then
    ''' the list. Every delete, update and path change calls this again. If the database cannot be
    ''' loaded, the list is left as it was.
    ''' </summary>
    Private Sub loadForm()
        Try
            LoadDatabase()
        Catch ex As Exception
            MessageBox.Show("Failed loading the database.")
            Exit Sub
        End Try

        ' initForm runs after fillDataset, so the progress bar maximum equals the freshly loaded
        ' number of FLTFILE rows, one step per listed flight.
        initForm()
        Cursor = Cursors.WaitCursor
        GetAircraftdatafromDB()
        PaintFlights()
        Cursor = Cursors.Default

    End Sub
    ''' <summary>
    ''' Paints the list with whichever sort flag is set. On the first call after firstLoad, it
    ''' clears every flag and selects the flight-number column.
    ''' </summary>
    Private Sub PaintFlights()
        ProgressBar1.Value = 0
        If firstTime Then
            setSortFalse(False)
            fltnum_sort.sort = True
            firstTime = False
        End If
        addAircraftItem()

    End Sub
    ''' <summary>
    ''' ListView.Clear removes both the items and the column headers, so DisplayColumn has to run
    ''' again to restore the headers with the current sort markers.
    ''' </summary>
    Private Sub initForm()
        Dim num_record As Long = DsFLTFILE1.FLTFILE.Rows.Count
        lvwFlights.Clear()
        lvwFlights.View = View.Details
        lvwFlights.SmallImageList = ImageList1
        DisplayColumn()
        ProgressBar1.Visible = True
        ProgressBar1.Value = 0
        ProgressBar1.Maximum = num_record
        ProgressBar1.Minimum = 0
        ProgressBar1.Step = 1
        Me.Refresh()
    End Sub
    ''' <summary>
    ''' Points the shared connection at EzTrends.mdb in the application's startup folder through the
    ''' Jet 4.0 OLE DB provider, with Share Deny None so other processes can open the file too. It
    ''' then refills the three form datasets.
    ''' </summary>
    Private Sub LoadDatabase()
        Dim EzTrends_Path As String
        Try
            EzTrends_Path = System.Windows.Forms.Application.StartupPath & "\" & "EzTrends.mdb"
            cnEzTrendsDB.ConnectionString = "Jet OLEDB:Global Partial Bulk Ops=2;Jet OLEDB:Registry Path=;Jet OLEDB:Database Locking Mode=1;" & _
            "Jet OLEDB:Database Password=YOUR_DB_PASSWORD;Data Source=" & EzTrends_Path & ";Password=;Jet OLEDB:Engine Type=5;Jet OLEDB:Global Bulk Transactions=1;Provider=""Microsoft.Jet.OLEDB.4.0"";Jet OLEDB:System database=;Jet OLEDB:SFP=False;Extended Pr" & _
        "operties=;Mode=Share Deny None;Jet OLEDB:New Database Password=;Jet OLEDB:Create System Database=False;Jet OLEDB:Don't Copy Locale on Compact=F" & _
        "alse;Jet OLEDB:Compact Without Replica Repair=False;User ID=Admin;Jet OLEDB:Encrypt Database=False"
        Catch ex As Exception
            MessageBox.Show(ex.Message, "EzTrends", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        ' fillDataset sits outside the Try, so its exceptions reach loadForm, which shows the load
        ' failure and stops.
        fillDataset()
    End Sub
    ''' <summary>
    ''' Fills aircraft() in alphabetical name order. Names are copied from the AIRCRAFT table and
    ''' sorted, then each name is looked up again to get its ID, and WriteFltInfoArr loads that
    ''' aircraft's flights into the same index.
    ''' </summary>
    Private Sub GetAircraftdatafromDB()

        Dim num_acrft As Long = DsAIRCRAFT1.AIRCRAFT.Rows.Count
        Dim i As Integer
        Dim acrft_id As Integer
        Dim idx As Integer
        Dim acrftrow As dsAIRCRAFT.AIRCRAFTRow
        Dim dsacrft As dsAIRCRAFT
        'create AircraftName array and store aircraft data array
        ReDim AircraftName(num_acrft - 1)
        ' With no aircraft rows, both arrays become zero-length (upper bound -1) and the loop
        ' below does not run.
        ReDim aircraft(num_acrft - 1)
        i = 0
        For Each acrftrow In DsAIRCRAFT1.AIRCRAFT.Rows
            AircraftName(i) = acrftrow.Aircraft_Name
            i = i + 1
        Next
        System.Array.Sort(AircraftName)
        For i = 0 To num_acrft - 1
            ' Get the aircraft id from table 'AIRCRAFT' 
            dsacrft = New dsAIRCRAFT
            Try
                ' The name is embedded as a quoted literal, so sqlStr doubles any apostrophe in it
                ' first.
                daAIRCRAFT.SelectCommand.CommandText = "select * from AIRCRAFT where Aircraft_Name =" & _
                                    "'" & sqlStr(AircraftName(i)) & "'"
                daAIRCRAFT.Fill(dsacrft)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
            ' When several rows share a name, the first row's ID is used.
            acrftrow = dsacrft.AIRCRAFT.Rows(0)
            acrft_id = acrftrow.Aircraft_ID

            aircraft(i).aircraft_name = AircraftName(i)
            aircraft(i).aircraft_id = acrft_id
            idx = i
            ' write the information of flights for current aircraft to the aircraft structure
            WriteFltInfoArr(idx, acrft_id)
        Next
    End Sub
    ''' <summary>
    ''' Adds one header item per aircraft (image 0, no Tag), followed by its flights in the active
    ''' sort order. The unset Tag is how SelectDataTrends, SelectDelete and selectProperty tell an
    ''' aircraft row from a flight row.
    ''' </summary>
    Private Sub addAircraftItem()

        Dim num_acrft As Long = aircraft.Length()
        Dim i As Long
        Dim lvwItem As ListViewItem
        'first initial List View
        initForm()

        For i = 0 To num_acrft - 1
            lvwItem = New ListViewItem

            lvwItem = lvwFlights.Items.Add(AircraftName(i), 0)

            ' Only the first set flag is honoured; if none is set, only the aircraft rows appear.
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
        'ensure the last visible item
        Dim itm As ListViewItem
        ' The Try absorbs the empty-list case, where Count - 1 is -1.
        Try
            itm = lvwFlights.Items(lvwFlights.Items.Count - 1)
            itm.EnsureVisible()
        Catch ex As Exception

        End Try

        ProgressBar1.Value = 0
        Exit Sub
    End Sub
    ''' <summary>
    ''' Lists one aircraft's flights by flight number. The numbers are sorted and collapsed to
    ''' distinct values, then for each value in that order every flight with that number is added,
    ''' keeping their order in info_data. Example: numbers 3, 1, 3 sort to 1, 3, 3 and collapse to
    ''' 1, 3, so flight 1 is listed first, then both flights 3 in stored order.
    ''' </summary>
    Private Sub listbyFltNum(ByVal cur_aircraft As aircraft_data)

        Dim i As Long
        Dim idx As Long
        Dim num_rec As Long
        Dim fltnum_arr() As Integer
        Dim compress_fltnum() As Integer
        Dim num_flt As Long
        ' calculate the size of flt info.
        Try
            ' Length throws when info_data was never assigned; that case is treated as an aircraft
            ' with no flights.
            num_rec = cur_aircraft.info_data.Length
        Catch ex As Exception
            Exit Sub
        End Try

        'if there is no flt info for current aircraft,then return
        If num_rec < 1 Then
            ' takeoutRedundant reads arr(0) unconditionally, so an empty array must never reach
            ' it.
            Exit Sub
        Else
            ReDim fltnum_arr(num_rec - 1)
        End If
        'For each aircraft, put all its flt numbers in one array 
        For i = 0 To num_rec - 1
            fltnum_arr(i) = cur_aircraft.info_data(i).flt_num
        Next
        'Sorting the array
        If fltnum_sort.sign = SORT_SIGN.ASCEND Then
            System.Array.Sort(fltnum_arr)
        Else
            ' The DESCEND branch sorts with a ReverserClass comparer instead of the default order.
            ' takeoutRedundant handles either order because it only compares neighbours.
            Dim RClass As New ReverserClass
            System.Array.Sort(fltnum_arr, RClass)
        End If

        'Take out the same flt num in the array
        compress_fltnum = takeoutRedundant(fltnum_arr)
        ' compress_fltnum holds each flight number once, in the chosen direction. The nested loop
        ' below costs the number of distinct keys times the number of flights.
        num_flt = compress_fltnum.Length()
        For idx = 0 To num_flt - 1
            For i = 0 To num_rec - 1
                If cur_aircraft.info_data(i).flt_num = compress_fltnum(idx) Then
                    'Add the flt info to listview
                    AddFltItem(cur_aircraft.aircraft_name, cur_aircraft.info_data(i))
                End If
            Next
        Next
        Exit Sub
    End Sub
    ''' <summary>
    ''' Same sort, collapse and match scheme as listbyFltNum, keyed on the model text, so flights
    ''' with the same model appear together.
    ''' </summary>
    Private Sub listbyModel(ByVal cur_aircraft As aircraft_data)

        Dim i As Long
        Dim idx As Long
        Dim num_rec As Long
        Dim model_arr() As String
        Dim compress_model() As String
        Dim num_model As Long
        ' calculate the size of flt info.
        Try
            num_rec = cur_aircraft.info_data.Length
        Catch ex As Exception
            Exit Sub
        End Try

        'if there is no flt info for current aircraft,then return
        If num_rec < 1 Then
            Exit Sub
        Else
            ReDim model_arr(num_rec - 1)
        End If

        'For each aircraft, put all its EDM models in one array 
        For i = 0 To num_rec - 1
            model_arr(i) = cur_aircraft.info_data(i).edm_model
        Next
        ' Sorting the array
        If model_sort.sign = SORT_SIGN.ASCEND Then
            System.Array.Sort(model_arr)
        Else
            Dim RClass As New ReverserClass
            System.Array.Sort(model_arr, RClass)
        End If


        'Take out the same EDM model in the array 
        compress_model = takeoutRedundant(model_arr)
        num_model = compress_model.Length()
        For idx = 0 To num_model - 1
            For i = 0 To num_rec - 1
                If cur_aircraft.info_data(i).edm_model = compress_model(idx) Then
                    'Add the flt info to listview
                    AddFltItem(cur_aircraft.aircraft_name, cur_aircraft.info_data(i))
                End If
            Next
        Next
        Exit Sub
    End Sub
    ''' <summary>
    ''' Same scheme keyed on flight duration. Matching uses exact Double equality, which works
    ''' because the distinct keys are copies of the stored values themselves.
    ''' </summary>
    Private Sub listbyDuration(ByVal cur_aircraft As aircraft_data)
        Dim i As Long
        Dim idx As Long
        Dim num_rec As Long
        Dim dur_arr() As Double
        Dim compress_dur() As Double
        Dim num_dur As Long
        ' calculate the size of flt info.
        Try
            num_rec = cur_aircraft.info_data.Length
        Catch ex As Exception
            Exit Sub
        End Try

        'if there is no flt info for current aircraft,then return
        If num_rec < 1 Then
            Exit Sub
        Else
            ReDim dur_arr(num_rec - 1)
        End If

        'For each aircraft, put all its flt durations in one array 
        For i = 0 To num_rec - 1
            dur_arr(i) = cur_aircraft.info_data(i).flt_duration
        Next

        'Sorting the array
        If duration_sort.sign = SORT_SIGN.ASCEND Then
            System.Array.Sort(dur_arr)
        Else
            Dim RClass As New ReverserClass
            System.Array.Sort(dur_arr, RClass)
        End If

        'Take out the same duration in the array
        compress_dur = takeoutRedundant(dur_arr)
        num_dur = compress_dur.Length()
        For idx = 0 To num_dur - 1
            For i = 0 To num_rec - 1

                If cur_aircraft.info_data(i).flt_duration = compress_dur(idx) Then

                    'Add the flt info to listview
                    AddFltItem(cur_aircraft.aircraft_name, cur_aircraft.info_data(i))
                End If
            Next
        Next
        Exit Sub
    End Sub
    ''' <summary>
    ''' Same scheme keyed on the start date and time; two flights fall into one group only when
    ''' their DateTime values are identical.
    ''' </summary>
    Private Sub listbyTime(ByVal cur_aircraft As aircraft_data)

        Dim i As Long
        Dim idx As Long
        Dim num_rec As Long
        Dim time_arr() As DateTime
        Dim compress_time() As DateTime
        Dim num_time As Long
        ' calculate the size of flt info.
        Try
            num_rec = cur_aircraft.info_data.Length
        Catch ex As Exception
            Exit Sub
        End Try

        'if there is no flt info for current aircraft,then return
        If num_rec < 1 Then
            Exit Sub
        Else
            ReDim time_arr(num_rec - 1)
        End If

        'For each aircraft, put all its flt start times in one array 
        For i = 0 To num_rec - 1
            time_arr(i) = cur_aircraft.info_data(i).flt_datetime
        Next
        ' Sorting the array
        If time_sort.sign = SORT_SIGN.ASCEND Then
            System.Array.Sort(time_arr)
        Else
            Dim RClass As New ReverserClass
            System.Array.Sort(time_arr, RClass)
        End If


        'Take out the identical time in the array
        compress_time = takeoutRedundant(time_arr)
        num_time = compress_time.Length()

        For idx = 0 To num_time - 1
            For i = 0 To num_rec - 1
                If cur_aircraft.info_data(i).flt_datetime = compress_time(idx) Then
                    'Add the flt info to listview
                    AddFltItem(cur_aircraft.aircraft_name, cur_aircraft.info_data(i))
                End If
            Next
        Next
        Exit Sub
    End Sub
    ' This function is used to display the flt information in the list view
    Private Sub AddFltItem(ByVal cur_aircraftname As String, ByVal cur_data As flt_data)

        Dim lvwItem As New ListViewItem
        ' The decimal separator is read on every call because the duration is written into the Tag
        ' in the current culture's format.
        Dim tmp As String = System.Threading.Thread.CurrentThread.CurrentCulture.NumberFormat.NumberDecimalSeparator.ToString
        If tmp = Cur_Spr Then
            Cur_Spr = "@"
        End If

        ' Image index 2 marks a flight row; the row text is the flight summary line stored in
        ' Flt_Info.
        lvwItem = lvwFlights.Items.Add(cur_data.flt_info, 2)  'flt info.
        ' Example: path C:\logs, file a.jpi, flight 12, aircraft AC1, model M1, duration 1.5,
        ' flight id 40 and file id 7 give "C:\logs;a.jpi;12;AC1;M1;1.5;40;7". Its split fields 0
        ' to 7 line up with tag_order; a field containing Cur_Spr would shift every later
        ' position.
        lvwItem.Tag = cur_data.file_path & Cur_Spr & cur_data.file_name & Cur_Spr & cur_data.flt_num & _
                Cur_Spr & cur_aircraftname & Cur_Spr & cur_data.edm_model & Cur_Spr & cur_data.flt_duration & Cur_Spr & cur_data.flt_file_id & Cur_Spr & cur_data.data_file_id ' add the tag

        ' Sub-items follow the column order built by DisplayColumn: sub-item 1 is the date, 2 the
        ' duration and 3 the model, matching the column indexes handled in lvwFlights_ColumnClick.
        lvwItem.SubItems.Add(cur_data.flt_datetime) 'access date time
        lvwItem.SubItems.Add(cur_data.flt_duration) 'access flt duration
        lvwItem.SubItems.Add(cur_data.edm_model) 'access model name 
        lvwItem.SubItems.Add(cur_data.flt_crew) 'access flt crew 
        lvwItem.SubItems.Add(cur_data.flt_weather) 'access flt weather 

        ' One step per flight; initForm set the maximum to the total FLTFILE row count.
        ProgressBar1.PerformStep()
        ProgressBar1.Refresh()

    End Sub
    ''' <summary>
    ''' Collapses runs of equal neighbours into one value, so a sorted input in either direction
    ''' comes out with each value once. The input must hold at least one element. Example: 1, 3, 3,
    ''' 5 leaves indx at 2, and ReDim Preserve trims tempArr to 1, 3, 5.
    ''' </summary>
    Private Function takeoutRedundant(ByVal arr() As DateTime) As DateTime()
        Dim num As Long = arr.Length()
        Dim indx As Long
        Dim i As Long
        Dim tempArr(num - 1) As DateTime
        indx = 0 'index of new array
        tempArr(indx) = arr(0)
        For i = 1 To num - 1
            If arr(i) <> arr(i - 1) Then
                indx = indx + 1
                tempArr(indx) = arr(i)
            End If
        Next
        ReDim Preserve tempArr(indx)
        Return tempArr
    End Function
    ''' <summary>
    ''' String overload of the same neighbour collapse, used by listbyModel.
    ''' </summary>
    Private Function takeoutRedundant(ByVal arr() As String) As String()
        Dim num As Long = arr.Length()
        Dim indx As Long
        Dim i As Long
        Dim tempArr(num - 1) As String
        indx = 0 'index of new array
        tempArr(indx) = arr(0)
        For i = 1 To num - 1
            If arr(i) <> arr(i - 1) Then
                indx = indx + 1
                tempArr(indx) = arr(i)
            End If
        Next
        ReDim Preserve tempArr(indx)
        Return tempArr
    End Function
    ''' <summary>
    ''' Integer overload, used by listbyFltNum and collectFlights. It returns through the function
    ''' name, which has the same effect as Return.
    ''' </summary>
    Private Function takeoutRedundant(ByVal arr() As Integer) As Integer()
        Dim num As Long = arr.Length()
        Dim indx As Long
        Dim i As Long
        Dim tempArr(num - 1) As Integer
        indx = 0 'index of new array
        tempArr(indx) = arr(0)
        For i = 1 To num - 1
            If arr(i) <> arr(i - 1) Then
                indx = indx + 1
                tempArr(indx) = arr(i)
            End If
        Next
        ReDim Preserve tempArr(indx)
        takeoutRedundant = tempArr
    End Function
    ''' <summary>
    ''' Double overload, used by listbyDuration. Equality is exact, so 1.5 and 1.50000001 stay
    ''' separate values.
    ''' </summary>
    Private Function takeoutRedundant(ByVal arr() As Double) As Double()
        Dim num As Long = arr.Length()
        Dim indx As Long
        Dim i As Long
        Dim tempArr(num - 1) As Double
        indx = 0 'index of new array
        tempArr(indx) = arr(0)
        For i = 1 To num - 1
            If arr(i) <> arr(i - 1) Then
                indx = indx + 1
                tempArr(indx) = arr(i)
            End If
        Next
        ReDim Preserve tempArr(indx)
        Return tempArr
    End Function
    ''' <summary>
    ''' Loads one aircraft's flights. It queries the DATAFILE rows with the aircraft's ID, then the
    ''' FLTFILE rows of each data file, and copies them into aircraft(aircraft_idx).info_data. The
    ''' data structure is reused: file fields are set once per data file and flight fields once per
    ''' flight row. ArrayList.Add stores a boxed copy, so later assignments do not change earlier
    ''' entries.
    ''' </summary>
    Private Sub WriteFltInfoArr(ByVal aircraft_idx As Long, ByVal aircraftid As Long)
        Dim dr As dsDATAFILE.DATAFILERow
        Dim ds As dsFLTFILE
        Dim data As flt_data
        Dim arr As ArrayList
        Dim count As Long
        Dim i As Integer, j As Integer
        Dim fltfilerow As dsFLTFILE.FLTFILERow
        Dim dsDF As dsDATAFILE

        arr = New ArrayList
        ' using the dependent data module to get all the flights of the corresponding aircraft.
        dsDF = New dsDATAFILE
        Try
            ' The adapters are shared across the form, so each query sets its own CommandText
            ' before calling Fill.
            daDATAFILE.SelectCommand.CommandText = "select * from DATAFILE where Aircraft_ID = " & aircraftid
            daDATAFILE.Fill(dsDF)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        For Each dr In dsDF.DATAFILE.Rows
            ' Get the flt details from table 'FLTFILE' using the corresponding flt file ID
            data.data_file_id = dr.Data_File_ID
            data.file_path = dr.File_Path
            data.file_name = dr.File_Name
            data.edm_model = dr.EDM_Model
            ds = New dsFLTFILE
            daFLTFILE.SelectCommand.CommandText = "select * from FLTFILE where Data_File_ID = " & data.data_file_id
            daFLTFILE.Fill(ds)
            ' j only serves to skip data files that have no flights; such files add nothing to the
            ' list.
            j = ds.FLTFILE.Rows.Count
            If j >= 1 Then
                For Each fltfilerow In ds.FLTFILE.Rows
                    data.flt_datetime = fltfilerow.Start_DateTime
                    data.flt_duration = fltfilerow.Flt_Duration
                    data.flt_file_id = fltfilerow.Flt_File_ID
                    data.flt_info = fltfilerow.Flt_Info
                    data.flt_num = fltfilerow.Flt_Num
                    data.flt_interval = fltfilerow.Flt_Interval
                    ' A typed-dataset row property throws when its column holds DBNull, so empty
                    ' Crew and Weather cells are read as empty strings here.
                    Try
                        data.flt_crew = fltfilerow.Crew
                    Catch ex As Exception
                        data.flt_crew = ""
                    End Try
                    Try
                        data.flt_weather = fltfilerow.Weather
                    Catch ex As Exception
                        data.flt_weather = ""
                    End Try
                    arr.Add(data)
                Next
            End If
        Next

        count = arr.Count
        ' With no flights, count - 1 is -1, giving a zero-length array that the listing methods
        ' treat as no flights.
        ReDim aircraft(aircraft_idx).info_data(count - 1)
        For i = 0 To count - 1
            aircraft(aircraft_idx).info_data(i) = arr(i)
        Next

        Exit Sub
    End Sub
    ''' <summary>
    ''' Rebuilds the headers in the order Flight Information, Date and Time, Accurate Duration,
    ''' Model, Crew, Weather. The active sort column gets [+] for ascending or [-] for descending.
    ''' This order must match AddFltItem's sub-items and the indexes in lvwFlights_ColumnClick.
    ''' </summary>
    Private Sub DisplayColumn()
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
                lvwFlights.Columns.Add("Date and Time  [+]", 150, HorizontalAlignment.Left)
            Else
                lvwFlights.Columns.Add("Date and Time  [-]", 150, HorizontalAlignment.Left)
            End If
        Else
            lvwFlights.Columns.Add("Date and Time", 150, HorizontalAlignment.Left)
        End If

        If duration_sort.sort Then
            If duration_sort.sign = SORT_SIGN.ASCEND Then
                lvwFlights.Columns.Add("Accurate Duration  [+]", 120, HorizontalAlignment.Left)
            Else
                lvwFlights.Columns.Add("Accurate Duration  [-]", 120, HorizontalAlignment.Left)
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
    ''' Clicking column 0 to 3 makes that column the only active sort, flips its own stored
    ''' direction, then repaints. A column's direction persists, so returning to it flips from where
    ''' it was last left. The first click on a column that has never been used gives DESCEND,
    ''' because sign starts at 0, which is ASCEND.
    ''' </summary>
    Private Sub lvwFlights_ColumnClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lvwFlights.ColumnClick
        setSortFalse(False)
        Select Case e.Column
            Case 0
                'if current column is flt num column
                fltnum_sort.sort = True
                If fltnum_sort.sign = SORT_SIGN.ASCEND Then
                    fltnum_sort.sign = SORT_SIGN.DESCEND
                Else
                    fltnum_sort.sign = SORT_SIGN.ASCEND
                End If
            Case 1
                'if current column is date/time column
                time_sort.sort = True
                If time_sort.sign = SORT_SIGN.ASCEND Then
                    time_sort.sign = SORT_SIGN.DESCEND
                Else
                    time_sort.sign = SORT_SIGN.ASCEND
                End If
            Case 2
                'if current column is duration column

                duration_sort.sort = True
                If duration_sort.sign = SORT_SIGN.ASCEND Then
                    duration_sort.sign = SORT_SIGN.DESCEND
                Else
                    duration_sort.sign = SORT_SIGN.ASCEND
                End If
            Case 3
                'if current column is model column
                model_sort.sort = True
                If model_sort.sign = SORT_SIGN.ASCEND Then
                    model_sort.sign = SORT_SIGN.DESCEND
                Else
                    model_sort.sign = SORT_SIGN.ASCEND
                End If
            ' Crew and Weather (columns 4 and 5) have no sort, and no repaint happens for them.
            Case Else
                Exit Sub
        End Select
        addAircraftItem()
    End Sub
    ''' <summary>
    ''' Passing False clears every column; the caller then sets the one it wants.
    ''' </summary>
    Private Sub setSortFalse(ByVal flg As Boolean)
        fltnum_sort.sort = flg
        duration_sort.sort = flg
        model_sort.sort = flg
        time_sort.sort = flg
    End Sub
    'Resume actions for being pressed the 'back' button.
    Private Sub cmdback_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdback.Click
        ' Closing also raises Closed, whose handler shows frmEzSave1 as well.
        frmEzSave1.Show()
        Me.Close()
    End Sub
    ''' <summary>
    ''' Runs for every way the form closes, including the title bar button, so the previous form
    ''' comes back each time.
    ''' </summary>
    Private Sub frmDisplayFlights_Closed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        frmEzSave1.Show()
    End Sub
    ''' <summary>
    ''' Plots the first selected flight. CStr of an unset Tag gives an empty string, so selecting an
    ''' aircraft row and selecting nothing lead to the same prompt.
    ''' </summary>
    Private Sub cmdPlot_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPlot.Click
        Dim lvwitm As ListViewItem
        Dim info_tag As String
        Dim txt As String
        Dim file_name As String
        Dim file_path As String
        Dim flt_num As Integer
        Dim flt_dur As Double
        Dim flt_file_id As Integer
        Dim res As DialogResult
        Dim splt() As String

        'Get the selected flight's information
        info_tag = ""
        For Each lvwitm In lvwFlights.Items
            If lvwitm.Selected Then
                info_tag = CStr(lvwitm.Tag)
                txt = lvwitm.Text
                ' lvwitm keeps the selected item after this early exit, which the delete offer
                ' below relies on.
                Exit For
            End If
        Next
        If info_tag = "" Then
            MessageBox.Show("Please select a flight.", "EzTrends", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        ' Fields come back by tag_order position. The implicit conversions of flight number,
        ' duration and ID from text run under the current culture, the same culture that wrote
        ' them into the Tag.
        splt = Split(info_tag, Cur_Spr)
        file_name = splt(tag_order.FILE_NAME)

        file_path = splt(tag_order.FILE_PATH) & "\" & file_name
        flt_num = splt(tag_order.FLT_NUM)
        flt_dur = splt(tag_order.FLT_DURATION)
        flt_file_id = splt(tag_order.FLT_FILE_ID)

        'Check if the data file exists
        If Not File.Exists(file_path) Then
            ' When the data file has moved or is gone, the user may remove the flight's FLTFILE
            ' row instead of plotting it.
            res = MessageBox.Show("Could not plot since the file """ & file_path & _
            """ does not exist now. Do you want to delete this flight in database?", "EzTrends", MessageBoxButtons.YesNo, MessageBoxIcon.Information)
            If res = DialogResult.Yes Then
                deleteFlight(lvwitm.Text, info_tag)
            End If
        Else
            plotFlight(file_path, flt_num, flt_dur, flt_file_id)
        End If

    End Sub
    ''' <summary>
    ''' A double-click acts exactly like the Plot button.
    ''' </summary>
    Private Sub lvwFlights_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvwFlights.DoubleClick
        cmdPlot.PerformClick()
    End Sub

    ''' <summary>
    ''' Prepares the shared plotting state for a single flight and hands over to the main window.
    ''' The data file is opened, its header values are read into shared variables, ScanFile runs,
    ''' and the per-flight arrays are sized for one entry and filled at index 0. The form then hides
    ''' rather than closes, so it can be shown again.
    ''' </summary>
    Public Sub plotFlight(ByVal file_p As String, ByVal flt_num As Integer, ByVal flt_dur As Double, ByVal flt_file_id As Integer)
        Dim i As Integer
        ' NewDecomp here is the shared instance used by the plotting forms, not a local variable.
        NewDecomp = New Decomp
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
        NewDecomp.ScanFile()

        ' One flight is selected, so every per-flight array below gets upper bound 0, and PlotCSV
        ' and AddFlight are cleared for this path.
        total_select = 1
        PlotCSV = False
        AddFlight = False
        ReDim plotFileName(total_select - 1)
        ReDim FltID(total_select - 1)
        ReDim FFUnit(total_select - 1)
        ReDim RecInterval(total_select - 1)
        ReDim FltDate(total_select - 1)
        ReDim FltTime(total_select - 1)
        ReDim FltDuration(total_select - 1)
        ReDim OATUnit(total_select - 1)
        ReDim Flt_File_ID_Arr(total_select - 1)

        For i = 0 To total_select - 1
            FltID(i) = flt_num
        Next

        FltDuration(0) = flt_dur
        Flt_File_ID_Arr(0) = flt_file_id


        openMainFormandDetailForm()
        Me.Hide()

    End Sub
    ''' <summary>
    ''' MDIFormOpened ensures only one frmMain is created; later plots reuse it and add another
    ''' Form1 child to it.
    ''' </summary>
    Private Sub openMainFormandDetailForm()
        If Not MDIFormOpened Then
            MainForm = New frmMain
            MDIFormOpened = True
        End If
        MainForm.Show()
        EnableMainMenu(False)

        Try
            Dim Frm As Form1 = New Form1()
            Frm.MdiParent = MainForm
            Frm.loadDetailform()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "EzTrends", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub
    ''' <summary>
    ''' Dispatches on the button's Tag text, so each toolbar button's Tag must equal one of these
    ''' strings exactly; any other Tag does nothing.
    ''' </summary>
    Private Sub ToolBar1_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles ToolBar1.ButtonClick
        Dim tbn As ToolBarButton
        tbn = CType(e.Button, ToolBarButton)
        Select Case tbn.Tag
            Case "Back" : Me.cmdback.PerformClick()
            Case "Property" : Me.selectProperty()
            Case "Delete" : Me.SelectDelete()
            Case "Data Trends" : Me.SelectDataTrends()
            Case "Update" : Me.SelectUpdate()
            Case "Compact DB" : CompactDataBase()
        End Select
    End Sub
    ''' <summary>
    ''' A new update form is created on each call. Its getUpdateCondition event reaches
    ''' update_getUpdateCondition because doUpdate is declared WithEvents.
    ''' </summary>
    Private Sub SelectUpdate()
        doUpdate = New frmUpdate
        doUpdate.Show()
    End Sub

    ''' <summary>
    ''' Only opens the trends dialog for a selected aircraft row. The report itself is produced
    ''' later, in DataRange_getRanges, when that dialog raises getRanges.
    ''' </summary>
    Private Sub SelectDataTrends()
        Dim lvwitem As ListViewItem
        Dim res As Boolean = False

        For Each lvwitem In lvwFlights.Items
            If lvwitem.Selected AndAlso lvwitem.Tag = "" Then
                res = True
                DataRange = New frmNTrendsRange

                'finished get aircraft
                trends_aircraft = lvwitem.Text
                DataRange.txtAircraft.Text = trends_aircraft
                DataRange.Show()
                Exit Sub
            End If
        Next

        If Not res Then
            MessageBox.Show("You must select an Aircraft to do multiple flight data trends.", "EzTrends", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Sub
    ''' <summary>
    ''' Acts on the first selected row only. An aircraft row removes the aircraft with all its data
    ''' files and flights, and a flight row removes that one flight. With nothing selected, nothing
    ''' happens.
    ''' </summary>
    Private Sub SelectDelete()
        Dim lvwitem As ListViewItem
        Dim res As DialogResult
        For Each lvwitem In lvwFlights.Items
            If lvwitem.Selected Then
                If lvwitem.Tag = "" Then
                    res = MessageBox.Show("Do you want to delete the Aircraft """ & lvwitem.Text & """ and its all flights in the database?", "EzTrends", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                    If res = DialogResult.Yes Then
                        Cursor = Cursors.WaitCursor
                        deleteAircraft(lvwitem.Text)
                    Else
                        Exit Sub
                    End If
                Else
                    res = MessageBox.Show("Do you want to delete the flight """ & lvwitem.Text & """ in the database?", "EzTrends", MessageBoxButtons.YesNo, MessageBoxIcon.Question)

                    If res = DialogResult.Yes Then
                        deleteFlight(lvwitem.Text, lvwitem.Tag)
                    Else
                        Exit Sub
                    End If
                End If
                Exit For
            End If
        Next
        Cursor = Cursors.Default
        Exit Sub

    End Sub
    ''' <summary>
    ''' Deletes in three dependent steps: collect the aircraft IDs for the name and remove the
    ''' AIRCRAFT rows, collect those aircraft's data file IDs and remove the DATAFILE rows, then
    ''' remove those files' FLTFILE rows. Each ID list is read before its delete because the next
    ''' WHERE clause is built from it. Any exception ends the work without a message, and the form
    ''' reloads only if some row was removed.
    ''' </summary>
    Private Sub deleteAircraft(ByVal cur_aircraft As String)
        Dim arr As New ArrayList
        Dim arr_acrft_id As New ArrayList
        Dim strSQL As String
        Dim i As Integer
        Dim rows_deleted_acrft As Integer
        Dim rows_deleted_data As Integer
        Dim rows_deleted_flt As Integer

        'Delete all the information about this aircraft from database
        Try
            ' The connection is opened for the direct ExecuteNonQuery calls below, which, unlike
            ' Fill, do not open a closed connection themselves.
            cnEzTrendsDB.Open()
            Dim dsAcrft As New dsAIRCRAFT
            daAIRCRAFT.SelectCommand.CommandText = "select * from AIRCRAFT where Aircraft_Name = '" & sqlStr(cur_aircraft) & "'"
            daAIRCRAFT.Fill(dsAcrft)
            If dsAcrft.AIRCRAFT.Rows.Count >= 1 Then
                For Each dacrftrow As dsAIRCRAFT.AIRCRAFTRow In dsAcrft.AIRCRAFT.Rows
                    arr_acrft_id.Add(dacrftrow.Aircraft_ID)
                Next
                daAIRCRAFT.DeleteCommand.CommandText = "delete from AIRCRAFT where Aircraft_Name = '" & sqlStr(cur_aircraft) & "'"
                rows_deleted_acrft = daAIRCRAFT.DeleteCommand.ExecuteNonQuery()
            End If

            Dim dsDF As New dsDATAFILE
            ' The IDs become an OR chain: IDs 4 and 9 give "Aircraft_ID = 4 or Aircraft_ID = 9".
            ' With no IDs, arr_acrft_id(0) throws and the Catch ends the method.
            strSQL = "Aircraft_ID = " & arr_acrft_id(0)
            For i = 1 To arr_acrft_id.Count - 1
                strSQL = strSQL & " or Aircraft_ID = " & arr_acrft_id(i)
            Next
            daDATAFILE.SelectCommand.CommandText = "select * from DATAFILE where " & strSQL
            daDATAFILE.Fill(dsDF)
            If dsDF.DATAFILE.Rows.Count >= 1 Then
                For Each dfilerow As dsDATAFILE.DATAFILERow In dsDF.DATAFILE.Rows
                    arr.Add(dfilerow.Data_File_ID)
                Next
                daDATAFILE.DeleteCommand.CommandText = "delete from DATAFILE where " & strSQL
                rows_deleted_data = daDATAFILE.DeleteCommand.ExecuteNonQuery()

            End If
            ' Same OR chain over the data file IDs. For an aircraft without data files, arr(0)
            ' throws here, after the AIRCRAFT delete has already counted toward the reload check.
            strSQL = "Data_File_ID =" & arr(0)
            For i = 1 To arr.Count - 1
                strSQL = strSQL & " or Data_File_ID = " & arr(i)
            Next

            daFLTFILE.DeleteCommand.CommandText = "delete from FLTFILE where " & strSQL
            rows_deleted_flt = daFLTFILE.DeleteCommand.ExecuteNonQuery()

            cnEzTrendsDB.Close()
        Catch ex As Exception
            If cnEzTrendsDB.State = ConnectionState.Open Then
                cnEzTrendsDB.Close()
            End If

        End Try
        If (rows_deleted_acrft > 0 Or rows_deleted_data > 0 Or rows_deleted_flt > 0) Then
            loadForm()
            MessageBox.Show("""" & cur_aircraft & """ and its flights are deleted from the database.", "EzTrends", MessageBoxButtons.OK)
        End If

    End Sub
    ''' <summary>
    ''' Removes one FLTFILE row by the flight ID stored in the Tag; its DATAFILE row remains even if
    ''' no other flights use it. The list reloads only when exactly one row was deleted.
    ''' </summary>
    Private Sub deleteFlight(ByVal cur_flt As String, ByVal info_tag As String)
        Dim rows_deleted_flt As Integer

        Dim splt() As String
        splt = Split(info_tag, Cur_Spr)
        Try
            cnEzTrendsDB.Open()
            daFLTFILE.DeleteCommand.CommandText = "delete from FLTFILE where FLT_File_ID =" & splt(tag_order.FLT_FILE_ID)
            rows_deleted_flt = daFLTFILE.DeleteCommand.ExecuteNonQuery()
            cnEzTrendsDB.Close()
            If rows_deleted_flt = 1 Then
                Cursor = Cursors.WaitCursor
                loadForm()
                Cursor = Cursors.Default
                MessageBox.Show("Flight """ & cur_flt & """ is deleted.", "EzTrends", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

        Catch ex As Exception
            If cnEzTrendsDB.State = ConnectionState.Open Then
                cnEzTrendsDB.Close()
            End If
            MessageBox.Show(ex.Message, "EzTrends")
        End Try

    End Sub
    ''' <summary>
    ''' Opens properties for the first selected row, which must be a flight row; an aircraft row and
    ''' an empty selection both show the same message.
    ''' </summary>
    Private Sub selectProperty()
        Dim lvwitm As ListViewItem
        Dim found As Boolean = False
        For Each lvwitm In lvwFlights.Items
            If lvwitm.Selected Then
                If lvwitm.Tag = "" Then
                    MessageBox.Show("You must select a flight before Click ""Properties"" button.", "EzTrends", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                Else
                    displayProperties(lvwitm.Tag)
                    found = True
                    Exit For
                End If
            End If
        Next
        If Not found Then
            MessageBox.Show("You must select a flight before Click ""Properties"" button.", "EzTrends", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Sub
    ''' <summary>
    ''' Shows the Tag fields in a modal properties form. When that form reports a changed path
    ''' through changePath, the list is reloaded so the new path is used.
    ''' </summary>
    Private Sub displayProperties(ByVal info_tag As String)
        Dim splt() As String
        Dim frmprop As frmProperties
        splt = Split(info_tag, Cur_Spr)
        frmprop = New frmProperties
        frmprop.txtAircraftID.Text = splt(tag_order.AIR_NAME)
        frmprop.txtFile.Text = splt(tag_order.FILE_NAME)
        frmprop.txtPath.Text = splt(tag_order.FILE_PATH)
        frmprop.txtFltNum.Text = "#" & splt(tag_order.FLT_NUM)
        frmprop.txtDuration.Text = splt(tag_order.FLT_DURATION) & " Hours"
        frmprop.txtModel.Text = splt(tag_order.EDM_MODEL)
        frmprop.ShowDialog()
        If frmprop.changePath Then
            loadForm()
        End If
    End Sub
    ''' <summary>
    ''' Each table is cleared before Fill so repeated loads do not accumulate rows. Each
    ''' SelectCommand is reset to the whole table because other methods leave filtered queries in
    ''' the shared adapters.
    ''' </summary>
    Private Sub fillDataset()
        Me.DsDATAFILE1.DATAFILE.Rows.Clear()
        Me.daDATAFILE.SelectCommand.CommandText = "select * from DATAFILE"
        Me.daDATAFILE.Fill(Me.DsDATAFILE1)

        Me.DsFLTFILE1.FLTFILE.Rows.Clear()
        Me.daFLTFILE.SelectCommand.CommandText = "select * from FLTFILE"
        Me.daFLTFILE.Fill(Me.DsFLTFILE1)

        Me.DsAIRCRAFT1.AIRCRAFT.Rows.Clear()
        Me.daAIRCRAFT.SelectCommand.CommandText = "select * from AIRCRAFT"
        Me.daAIRCRAFT.Fill(Me.DsAIRCRAFT1)
    End Sub

    ''' <summary>
    ''' Runs the trends pipeline when the range form raises getRanges. The range is stored and the
    ''' report type mapped, then collectFlights, checkCompat and fillDatarange run in order, each
    ''' stage stopping the chain when it returns False. An unknown r_type leaves report_typ at its
    ''' previous value.
    ''' </summary>
    Private Sub DataRange_getRanges(ByVal start_d As Date, ByVal end_d As Date, ByVal dur As Double, ByVal r_type As String) Handles DataRange.getRanges
        Dim flg1 As Boolean
        Dim flg2 As Boolean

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
        flg1 = collectFlights()
        If flg1 Then
            flg2 = checkCompat()
            If flg2 Then
                fillDatarange(report_typ)
            End If
        End If


    End Sub

    ''' <summary>
    ''' Trends rows can only be laid side by side when every flight has the same number of
    ''' parameters. Only the counts are compared, so two flights with 10 parameters each pass even
    ''' if the names differ. trends_flt(0) exists because collectFlights returns True only after
    ''' finding at least one flight.
    ''' </summary>
    Private Function checkCompat() As Boolean
        Dim flt_no, tmp_fltno As Integer
        Dim count As Integer = DataRange.trends_flt.Count
        Dim i As Integer

        flt_no = DataRange.trends_flt(0).ele_trends.count
        For i = 1 To count - 1
            tmp_fltno = DataRange.trends_flt(i).ele_trends.count
            If tmp_fltno <> flt_no Then
                MessageBox.Show("EzTrends detects that these flights contain different measurements and could not do data trends.", "EzTrends", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
        Next
        Return True
    End Function

    ''' <summary>
    ''' Writes the report. Rows 1 to 3 and cells d1 and d2 hold the header text, row 5 holds the
    ''' column titles (Flight#, Flight Date, Type, then one per parameter, hence count + 3 cells),
    ''' and data starts at row 6. Protection is lifted and the sheet hidden while writing; both are
    ''' restored at the end.
    ''' </summary>
    Private Sub fillDatarange(ByVal r_typ As Integer)
        Dim noofcell, flt_no, index, start_row As Integer
        flt_no = DataRange.trends_flt.Count
        noofcell = DataRange.trends_flt(0).ele_trends.count + 3
        DataRange.Trendssheet.ActiveSheet.Protection.Enabled = False
        DataRange.Trendssheet.ActiveSheet.Cells.Clear()
        DataRange.Trendssheet.Visible = False
        fillHeader()
        Dim j As Integer
        Dim line As Long = 5
        For j = 0 To noofcell - 1
            Select Case j
                Case 0
                    DataRange.Trendssheet.ActiveSheet.Range(Col_Header(j) & line).Value = "Flight#"
                Case 1
                    DataRange.Trendssheet.ActiveSheet.Range(Col_Header(j) & line).Value = "Flight Date"
                Case 2
                    DataRange.Trendssheet.ActiveSheet.Range(Col_Header(j) & line).Value = "Type"
                Case Else
                    ' Parameter titles come from the first flight; checkCompat has ensured the
                    ' other flights have as many.
                    DataRange.Trendssheet.ActiveSheet.Range(Col_Header(j) & line).Value = DataRange.trends_flt(0).ele_trends(j - 3).name
            End Select
        Next

        line = line + 1
        start_row = line
        ' index is the last row of a block holding one row per flight; with 4 flights and start
        ' row 6, it is 9.
        index = DataRange.trends_flt.Count + line - 1
        If (r_typ <> TrendsType.ALL) Then
            start_row = fillOneType(start_row, index, noofcell, r_typ)
        Else
            ' For ALL, three blocks are written in TrendsType order Max, Min, Avg. Each block
            ' starts at the row fillOneType returns and spans Count rows, so a returned 10 with 4
            ' flights gives index 13.
            For j = 0 To 2
                start_row = fillOneType(start_row, index, noofcell, j)
                index = start_row + DataRange.trends_flt.Count - 1
            Next
        End If
        ' 5 is the row holding the column titles written above.
        configcsvsheet(5)
        DataRange.Trendssheet.Visible = True
        DataRange.Trendssheet.ActiveSheet.Protection.Enabled = True
    End Sub
    ''' <summary>
    ''' The header cells show the values stored by DataRange_getRanges; the report type is copied
    ''' from the range form's combo box text.
    ''' </summary>
    Private Sub fillHeader()
        DataRange.Trendssheet.ActiveSheet.Range("a1").Value = "Aircraft ID       =  " & trends_aircraft
        DataRange.Trendssheet.ActiveSheet.Range("a2").Value = "Flight Start Date =  " & CStr(start_date)
        DataRange.Trendssheet.ActiveSheet.Range("a3").Value = "Flight End Date   =  " & CStr(end_date)
        DataRange.Trendssheet.ActiveSheet.Range("d1").Value = "Minimum Duration (Hr.) =  " & Format(duration_val, "0.0")
        DataRange.Trendssheet.ActiveSheet.Range("d2").Value = "Report Data Type       =  " & DataRange.cboReportData.Text
    End Sub

    ''' <summary>
    ''' Formats the finished sheet. The visible area is limited to the used range, widths and an
    ''' 8-point font are set, the title row at start_row is bolded with the panes frozen below it,
    ''' each data column gets a number format, and columns whose title contains "HRS" are removed.
    ''' </summary>
    Private Sub configcsvsheet(ByVal start_row As Integer)
        Dim cols As Integer = DataRange.Trendssheet.ActiveSheet.UsedRange.Columns.Count
        Dim rows As Long
        ' Columns whose titles contain any of these codes get one decimal place; all other numeric
        ' columns get whole numbers.
        Dim fuel() As String = New String() {"BAT", "FF", "USD", "MAP", "FP", "RFL", "LFL", "NG"}

        Dim j As Long
        Dim meaning As String
        Dim in_bracket As String
        Dim found_flag As Boolean
        Dim fUnit As Integer
        Dim k, n As Long

        rows = DataRange.Trendssheet.ActiveSheet.UsedRange.Rows.Count


        DataRange.Trendssheet.ActiveSheet.ViewableRange = "a1:" & Col_Header(cols - 1) & rows
        DataRange.Trendssheet.ActiveSheet.Range("a1").ColumnWidth = 45
        DataRange.Trendssheet.ActiveSheet.Range("b1").ColumnWidth = 100
        DataRange.Trendssheet.ActiveSheet.Range("c1:" & Col_Header(cols + 1) & 1).ColumnWidth = 35
        DataRange.Trendssheet.ActiveSheet.Range("a1:" & Col_Header(cols + 1) & rows).Font.Size = 8

        DataRange.Trendssheet.ActiveSheet.Range("a" & start_row).EntireRow.Font.Bold = True
        DataRange.Trendssheet.ActiveSheet.Range("a" & start_row).Select()
        DataRange.Trendssheet.ActiveSheet.Range("a" & start_row + 1).FreezePanes(OWC.SheetFreezePanesEnum.owcActiveCell)

        fUnit = DataRange.fUnit
        For j = 0 To cols - 1
            ' Column index 1 is Flight Date and gets a date-time format instead.
            If (j <> 1) Then
                found_flag = False
                meaning = CStr(DataRange.Trendssheet.ActiveSheet.Range(Col_Header(j) & start_row).Value)

                For n = 0 To fuel.Length - 1
                    ' IndexOf here is a case-sensitive substring test, so a title such as "FF2"
                    ' also matches the code "FF".
                    If (meaning.IndexOf(fuel(n)) <> -1) Then
                        If (Not meaning.IndexOf("FF") = -1) Or (Not meaning.IndexOf("USD") = -1) Or (Not meaning.IndexOf("RFL") = -1) Or (Not meaning.IndexOf("LFL") = -1) Then
                            If fUnit = 0 Then
                                DataRange.Trendssheet.ActiveSheet.Range(Col_Header(j) & start_row + 1 & ":" & Col_Header(j) & rows).NumberFormat = "0.0"
                                found_flag = True
                                Exit For
                            Else
                                DataRange.Trendssheet.ActiveSheet.Range(Col_Header(j) & start_row + 1 & ":" & Col_Header(j) & rows).NumberFormat = "0.0"
                                found_flag = True
                                Exit For
                            End If
                        Else
                            DataRange.Trendssheet.ActiveSheet.Range(Col_Header(j) & start_row + 1 & ":" & Col_Header(j) & rows).NumberFormat = "0.0"
                            found_flag = True
                            Exit For
                        End If
                    End If
                Next
                ' Example: a title containing none of the codes, such as "X1", gets the format
                ' "0".
                If Not found_flag Then
                    DataRange.Trendssheet.ActiveSheet.Range(Col_Header(j) & start_row + 1 & ":" & Col_Header(j) & rows).NumberFormat = "0"
                End If
            Else
                DataRange.Trendssheet.ActiveSheet.Range(Col_Header(j) & start_row + 1 & ":" & Col_Header(j) & rows).NumberFormat = "MM/dd/yy HH:mm:ss"
            End If
        Next

        ' Columns are visited from right to left so that deleting one does not shift the columns
        ' still to be checked; a failing read or delete is skipped.
        For k = cols - 1 To 0 Step -1

            Try
                in_bracket = CStr(DataRange.Trendssheet.ActiveSheet.Range(Col_Header(k) & start_row).Value)
                If in_bracket.IndexOf("HRS") <> -1 Then
                    DataRange.Trendssheet.ActiveSheet.Range(Col_Header(k) & 1).DeleteColumns(1)
                End If
            Catch ex As Exception

            End Try
        Next

    End Sub

    ''' <summary>
    ''' Selects the flights for the report. It finds the chosen aircraft by name, keeps flights
    ''' inside the date range that last at least the minimum duration, orders them by flight number
    ''' and passes them to GetTrendsData. It shows a message and returns False when the aircraft has
    ''' no flights or none pass the filter.
    ''' </summary>
    Private Function collectFlights() As Boolean
        Dim loc_flight As New ArrayList
        Dim data As flt_data
        Dim data_arr As aircraft_data
        Dim row_count, i, j, aircraft_idx, aircraft_no(), k As Integer
        ' row_count counts the aircraft passed before the match, which makes it the match's index
        ' in aircraft().
        For Each data_arr In aircraft
            If (data_arr.aircraft_name = trends_aircraft) Then
                aircraft_idx = row_count
                Exit For
            Else
                row_count = row_count + 1
            End If
        Next
        j = aircraft(aircraft_idx).info_data.Length
        If j < 1 Then
            MessageBox.Show("No flights for """ & trends_aircraft & """.", "EzTrends")
            Return False
        End If

        For Each data In aircraft(aircraft_idx).info_data
            ' The end test compares the full date and time, while the start test compares only the
            ' flight's date, so a flight at any time on the start day passes.
            If ((data.flt_datetime <= end_date) And (CDate(data.flt_datetime.ToShortDateString) >= start_date) And data.flt_duration >= duration_val) Then
                loc_flight.Add(data)
            End If
        Next
        j = loc_flight.Count
        If j = 0 Then
            MessageBox.Show("There are No flights """ & "between " & CStr(start_date) & " and " & CStr(end_date) & """ in duration """ & "larger then " & CStr(duration_val) & """.", "EzTrends", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return False
        End If
        Dim dist_flt As New ArrayList
        ReDim aircraft_no(j - 1)

        For i = 0 To j - 1
            ' Same distinct-key scheme as listbyFltNum: flight numbers are sorted ascending and
            ' collapsed, then flights are collected per number, keeping stored order for equal
            ' numbers.
            aircraft_no(i) = loc_flight(i).flt_num
        Next

        System.Array.Sort(aircraft_no)
        aircraft_no = takeoutRedundant(aircraft_no)

        For i = 0 To aircraft_no.Length - 1
            For k = 0 To j - 1
                If aircraft_no(i) = loc_flight(k).flt_num Then
                    dist_flt.Add(loc_flight(k))
                End If
            Next
        Next
        GetTrendsData(dist_flt)
        Return True
    End Function


    ''' <summary>
    ''' Replaces DataRange.trends_flt with one Trends_Data per flight, in the order given;
    ''' checkCompat and fillDatarange read that list.
    ''' </summary>
    Private Sub GetTrendsData(ByVal gp_flt As ArrayList)
        Dim num_of_select_flts As Integer
        Dim trends As Trends_Data
        Dim i As Integer
        DataRange.trends_flt = New ArrayList
        num_of_select_flts = gp_flt.Count
        For i = 0 To num_of_select_flts - 1
            trends = ParseEachFlt(gp_flt(i))
            DataRange.trends_flt.Add(trends)
        Next

    End Sub

    ''' <summary>
    ''' Reads one flight's records from its data file into a table and computes, for every column
    ''' after the first, the maximum, minimum and average over the numeric cells. The first record
    ''' read supplies the column names and is also stored as row 0, so the statistics start from row
    ''' 1. The value 2.0 * 10 ^ 200 marks a statistic that could not be computed.
    ''' </summary>
    Private Function ParseEachFlt(ByVal cur_flt As flt_data) As Trends_Data

        Dim maxdim As Integer
        Dim elements As element
        Dim elements_arr As ArrayList
        Dim trend As Trends_Data
        Dim row As Object()
        Dim zstr As String
        Dim ds As DataSet
        Dim tbl As DataTable
        Dim numrec As Long = 0
        Dim decomp_file As String = System.IO.Path.Combine(cur_flt.file_path, cur_flt.file_name)
        Dim splt() As String
        Dim i, j As Integer

        'From csv file get the data and parse each column for set of
        'parameters and fill that into a typed dataset

        elements_arr = New ArrayList
        Dim NewDecomp As Decomp
        NewDecomp = New Decomp()
        ' SelectFile, ScanFile and OpenFlight are called in this order before any ReadRecord.
        NewDecomp.SelectFile(decomp_file)
        NewDecomp.ScanFile()
        NewDecomp.OpenFlight(cur_flt.flt_num)
        ' Each flight overwrites fUnit, so configcsvsheet sees the value from the last flight
        ' parsed.
        DataRange.fUnit = NewDecomp.GetFUnit
        ds = New DataSet
        tbl = New DataTable
        ds.Tables.Add(tbl)
        numrec = 0
        ' Create the column structure of the data table
        zstr = NewDecomp.ReadRecord
        splt = Split(zstr, ",")
        ' maxdim is the index of the last name, so the table gets maxdim + 1 columns.
        maxdim = UBound(splt, 1)
        ' The ",MARK" at the endof the record is to ensure 'marked' frames
        ' are as a signal for the delay function not to transfer
        ' non-sequential data. However, this extra trailing column from the
        ' csv file has to be discarded from the table.
        If splt(maxdim) = "MARK" Then maxdim = maxdim - 1
        Dim dc As DataColumn
        Dim dr As DataRow
        For i = 0 To maxdim
            dc = New DataColumn
            dc.ColumnName = splt(i)
            tbl.Columns.Add(dc)
        Next
        ' scan and place the values into the columns
        Do Until zstr = ""
            ' Each record is split on commas and its fields are stored in column order; the header
            ' record itself becomes row 0.
            row = Split(zstr, ",")
            dr = tbl.NewRow
            For i = 0 To maxdim
                dr(splt(i)) = row(i)
            Next
            tbl.Rows.Add(dr)
            numrec = numrec + 1
            zstr = NewDecomp.ReadRecord
        Loop
        '  End of zstr - empty string means end of file.
        Dim nr As Integer = numrec
        ' The grid shows the raw table of the last flight parsed.
        dgData.DataSource = tbl

        ' Go through each column obtaining the values and computing the
        ' Max, Min and Avg for that column
        'For each parameter we will perform max, min and avg Trends calculation
        'each yields 1 value per flight
        'so for each parameter we will have 3 values from this flight
        'We repeat this process for all selected flights
        For i = 1 To maxdim
            Dim maxx, minn, sum, tmp As Double
            Dim nval As Integer
            Dim ok As Boolean
            ok = True
            maxx = -10000.0
            minn = 10000.0
            sum = 0.0 'sum of elements in the coulmn
            nval = 0 'number of elements in column
            ' The column loop starts at 1, so column 0 is left out; the name is taken from the
            ' table column, which came from the header record.
            elements.name = tbl.Columns(i).ColumnName 'Name of the ith paramter
            For j = 1 To nr - 1
                zstr = tbl.Rows(j).Item(i)
                Try
                    tmp = Convert.ToDouble(zstr)
                Catch ex As Exception
                    tmp = 2.0 * (10 ^ 200)
                End Try
                If tmp <> 2.0 * (10 ^ 200) Then
                    maxx = Math.Max(maxx, tmp)
                    minn = Math.Min(minn, tmp)
                    sum = sum + tmp
                    nval = nval + 1
                    ok = False
                End If
            Next
            ' Example: cells "5", "x" and "7" give max 7, min 5, and a sum of 12 over 2 values, so
            ' the average is 6. A column with no numeric cell keeps the starting -10000 and 10000,
            ' and both get the marker.
            If maxx <> -10000 Then
                elements.max = maxx
            Else
                elements.max = 2.0 * (10 ^ 200)
            End If

            If minn <> 10000 Then
                elements.min = minn
            Else
                elements.min = 2.0 * (10 ^ 200)
            End If

            ' A zero sum is ambiguous. If ok is still True, no numeric cell was seen and the
            ' marker is used; numeric cells that sum to 0 give an average of 0.
            If sum = 0.0 Then
                If ok Then
                    elements.avg = 2.0 * (10 ^ 200)
                Else
                    elements.avg = 0.0
                End If
            Else
                Try
                    elements.avg = sum / nval
                Catch ex As Exception
                    elements.avg = 2.0 * (10 ^ 200)
                End Try

            End If
            elements_arr.Add(elements)
        Next i 'End of column for ...

        'Now we have 3 data measurements for each paramter...
        trend.ele_trends = elements_arr 'set of parameters all trends
        trend.flt_num = cur_flt.flt_num
        trend.flt_date = cur_flt.flt_datetime
        trend.file_name = cur_flt.file_name
        trend.file_path = cur_flt.file_path
        trend.flt_duration = cur_flt.flt_duration
        trend.flt_file_id = cur_flt.flt_file_id
        Return trend

    End Function
    ''' <summary>
    ''' updateSummary is set elsewhere to request a reload. It is cleared after one reload so later
    ''' activations do not reload again.
    ''' </summary>
    Private Sub frmDisplayFlights_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        If updateSummary Then
            loadForm()
            updateSummary = False
        End If
    End Sub
#End Region
#Region "Update related"
    ''' <summary>
    ''' Runs the chosen maintenance steps in order: import every data file under root_dir (including
    ''' subfolders when chk_sub is set), delete entries whose files are gone, delete duplicated
    ''' flights, then reload the list. A root_dir that does not exist skips only the import.
    ''' </summary>
    Private Sub update_getUpdateCondition(ByVal root_dir As String, ByVal chk_sub As Boolean, ByVal chk_delete As Boolean, ByVal chk_retrieve As Boolean) Handles doUpdate.getUpdateCondition
        Cursor = Cursors.WaitCursor
        If Directory.Exists(root_dir) Then
            ' The bar serves as a 35-step activity indicator here; scanFileandDir wraps it back to
            ' 0 when it fills.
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
        Cursor = Cursors.Default

    End Sub
    ''' <summary>
    ''' For each aircraft, gathers every flight from all its data files into one list and hands it
    ''' to searchSameFlt, so duplicates are only looked for within one aircraft. The connection is
    ''' opened first for the direct deletes in KeepGoodDeleteBad and closed in Finally even when a
    ''' step throws.
    ''' </summary>
    Private Sub deleteDuplicatedFlights()

        cnEzTrendsDB.Open()
        Try
        Dim cur_aircraftid As Integer
        Dim dr As dsAIRCRAFT.AIRCRAFTRow
        Dim rows_count As Long
        Dim i, j As Long

        'Group the flts by file name, path, flt num, compare the flt info and make one decision
        Dim ds_acrft As New dsAIRCRAFT
        daAIRCRAFT.SelectCommand.CommandText = "select * from AIRCRAFT"
        daAIRCRAFT.Fill(ds_acrft)

        rows_count = ds_acrft.AIRCRAFT.Rows.Count
        ProgressBar1.Maximum = rows_count
        ProgressBar1.Value = 0


        Dim dsDF As dsDATAFILE
        Dim dr_df As dsDATAFILE.DATAFILERow
        Dim dsFF As dsFLTFILE
        Dim dr_ff As dsFLTFILE.FLTFILERow
        Dim loc_flt_arr As ArrayList
        Dim k As Long
        Dim flt As flt_data
        Dim local_array As ArrayList
        For i = 0 To rows_count - 1
            loc_flt_arr = New ArrayList
            local_array = New ArrayList
            dr = ds_acrft.AIRCRAFT.Rows(i)
            cur_aircraftid = dr.Aircraft_ID
            dsDF = New dsDATAFILE
            daDATAFILE.SelectCommand.CommandText = "select * from DATAFILE where Aircraft_ID = " & cur_aircraftid
            daDATAFILE.Fill(dsDF)
            For j = 0 To dsDF.DATAFILE.Rows.Count - 1
                dr_df = dsDF.DATAFILE.Rows(j)
                ' From here on, cur_aircraftid holds the data file ID, used both in the flight
                ' record and in the FLTFILE query.
                cur_aircraftid = dr_df.Data_File_ID
                flt.data_file_id = cur_aircraftid
                flt.file_name = dr_df.File_Name
                flt.file_path = dr_df.File_Path
                dsFF = New dsFLTFILE
                daFLTFILE.SelectCommand.CommandText = "select * from FLTFILE where Data_File_ID = " & cur_aircraftid
                daFLTFILE.Fill(dsFF)
                Dim rec_count As Long = dsFF.FLTFILE.Rows.Count
                For k = 0 To rec_count - 1
                    dr_ff = dsFF.FLTFILE.Rows(k)
                    flt.flt_file_id = dr_ff.Flt_File_ID
                    flt.flt_num = dr_ff.Flt_Num
                    flt.flt_interval = dr_ff.Flt_Interval
                    flt.flt_datetime = dr_ff.Start_DateTime
                    local_array.Add(flt)
                Next
                'End of aircraft_id
            Next
            'determine each flt
            If local_array.Count > 1 Then
                ' A single flight cannot have a duplicate.
                searchSameFlt(local_array)
            End If
            'End of aircraft id
            ProgressBar1.PerformStep()
            ProgressBar1.Refresh()
        Next

        Finally
            cnEzTrendsDB.Close()
        End Try
    End Sub
    'group the same flts into an array
    Private Sub searchSameFlt(ByVal flt_file_arr As ArrayList)
        ' Groups flights that share flight number, record interval and start time. grouped records
        ' the indexes already placed in a group, and a flight already grouped cannot start a new
        ' group. Example: identical flights at 0, 2 and 5 form one group when i = 0 (2 and 5 are
        ' added, then flight 0 is appended last); at i = 2 and i = 5 nothing is gathered.
        Dim i, j As Long
        Dim num As Integer
        Dim tmp_flt As flt_data
        Dim cur_flt As flt_data
        Dim grouped As New ArrayList
        num = flt_file_arr.Count
        For i = 0 To num - 1
            cur_flt = flt_file_arr(i)
            Dim dup_flt As New ArrayList
            For j = i + 1 To num - 1
                tmp_flt = flt_file_arr(j)
                If (cur_flt.flt_num = tmp_flt.flt_num And cur_flt.flt_interval = tmp_flt.flt_interval And cur_flt.flt_datetime = tmp_flt.flt_datetime) And Not grouped.Contains(i) Then
                    dup_flt.Add(tmp_flt)
                    grouped.Add(j)
                End If
            Next
            If dup_flt.Count <> 0 Then
                dup_flt.Add(cur_flt)
                CompareDuplicateFlt(dup_flt)
            End If
        Next

    End Sub
    ''' <summary>
    ''' Picks the copy to keep. Each flight is opened and read to the end, and the first copy whose
    ''' Decomp reports no error is kept at once. If every copy reports an error, the one that
    ''' yielded the most records is kept, with the earlier copy winning a tie. KeepGoodDeleteBad
    ''' then deletes all the others.
    ''' </summary>
    Private Sub CompareDuplicateFlt(ByVal dup_flt As ArrayList)
        Dim i As Integer
        Dim num As Integer = dup_flt.Count

        Dim strline As String
        Dim fp, fn As String
        Dim flt_n As Integer
        Dim newDecomp As Decomp
        Dim line_count As Long = 0
        Dim longest_flt As Long
        Dim good_index As Integer
        'Check how many corrupted records this file has

        For i = 0 To num - 1
            ' Members are read late-bound from the boxed flt_data, and VB late-bound name lookup
            ' ignores case, so File_Path resolves to file_path.
            fp = dup_flt(i).File_Path
            fn = dup_flt(i).File_Name
            fp = Path.Combine(fp, fn)
            flt_n = dup_flt(i).flt_num
            newDecomp = New Decomp()
            Try
                newDecomp.SelectFile(fp)
                newDecomp.ScanFile()
                newDecomp.OpenFlight(flt_n)
                line_count = 0
                ' line_count also counts the final empty read; a read that throws leaves the count
                ' reached so far.
                Do
                    strline = newDecomp.ReadRecord
                    line_count = line_count + 1
                Loop Until strline = ""
            Catch ex As Exception
            End Try
            If newDecomp.Get_Err = "" Then
                KeepGoodDeleteBad(dup_flt, i)
                Exit Sub
            Else
                If line_count > longest_flt Then
                    good_index = i
                    longest_flt = line_count
                End If
            End If
        Next
        KeepGoodDeleteBad(dup_flt, good_index)


        Exit Sub
    End Sub
    ''' <summary>
    ''' Deletes the FLTFILE row of every flight in the group except the one at good_idx; a failed
    ''' delete is skipped. It needs the connection opened by deleteDuplicatedFlights.
    ''' </summary>
    Private Sub KeepGoodDeleteBad(ByVal dup_flt As ArrayList, ByVal good_idx As Integer)
        Dim i As Integer
        Dim num As Integer
        num = dup_flt.Count

        For i = 0 To num - 1
            If i <> good_idx Then
                Try
                    daFLTFILE.DeleteCommand.CommandText = "delete from FLTFILE where Flt_File_ID = " & dup_flt(i).flt_file_id
                    daFLTFILE.DeleteCommand.ExecuteNonQuery()
                Catch ex As Exception

                End Try
            End If
        Next
    End Sub
    ''' <summary>
    ''' For every DATAFILE row whose file no longer exists on disk, deletes its flights and then the
    ''' row itself. Each delete has its own Try, so a failure in the first does not stop the second.
    ''' AIRCRAFT rows are kept even when nothing is left under them.
    ''' </summary>
    Private Sub deleteNonExistFileFlights()
        cnEzTrendsDB.Open()
        Dim dr As dsDATAFILE.DATAFILERow
        Dim local_datafile As New dsDATAFILE
        daDATAFILE.SelectCommand.CommandText = "select * from DATAFILE"
        daDATAFILE.Fill(local_datafile)
        Dim rows_count As Long = local_datafile.DATAFILE.Rows.Count
        Dim data_file_id As Integer
        Dim file_name As String
        Dim file_path As String
        Dim fullfilename As String
        Dim i As Long
        ProgressBar1.Maximum = rows_count
        ProgressBar1.Value = 0

        For i = 0 To rows_count - 1
            dr = local_datafile.DATAFILE.Rows(i)
            data_file_id = dr.Data_File_ID
            file_name = dr.File_Name
            file_path = dr.File_Path
            fullfilename = Path.Combine(file_path, file_name)
            If Not File.Exists(fullfilename) Then

                'Delete the FltFile if the data file does not exist
                Try
                    daFLTFILE.DeleteCommand.CommandText = "delete from FLTFILE where Data_File_ID = " & data_file_id
                    daFLTFILE.DeleteCommand.ExecuteNonQuery()
                Catch ex As Exception
                End Try
                Try
                    daDATAFILE.DeleteCommand.CommandText = "delete from DATAFILE where Data_File_ID = " & data_file_id
                    daDATAFILE.DeleteCommand.ExecuteNonQuery()
                Catch ex As Exception
                End Try
            End If
            ProgressBar1.PerformStep()
            ProgressBar1.Refresh()
        Next
        ProgressBar1.Value = 0
        cnEzTrendsDB.Close()
    End Sub
    ''' <summary>
    ''' Imports every *.jpi file in rootDirectory, then, when chk_sub is set, recurses into each
    ''' subdirectory. The bar advances once per file and wraps to 0 at its maximum.
    ''' </summary>
    Private Sub scanFileandDir(ByVal rootDirectory As String, ByVal chk_sub As Boolean)
        Dim strFileName As String
        Dim strDirname As String
        Dim dirs() As String
        Dim files() As String
        Dim searchpattern As String = "*.jpi"
        Dim recursive As Boolean = chk_sub

        files = Directory.GetFiles(rootDirectory, searchpattern)
        For Each strFileName In files
            txtCheck.Text = "Expand File: " & strFileName
            txtCheck.Refresh()
            DecompandSaveinDatabase(strFileName)
            ProgressBar1.PerformStep()
            If ProgressBar1.Value >= ProgressBar1.Maximum Then
                ProgressBar1.Value = 0
            End If
            ProgressBar1.Refresh()
        Next

        'Scan the sub directories, skipping reparse points
        If recursive Then
            dirs = Directory.GetDirectories(rootDirectory)
            For Each strDirname In dirs
                ' 1024 is the value of FileAttributes.ReparsePoint. Such directories are passed
                ' over so that a link back to a parent cannot make the recursion loop.
                If (File.GetAttributes(strDirname) And 1024) <> 1024 Then
                    txtCheck.Text = "Directory: " & strDirname
                    txtCheck.Refresh()
                    scanFileandDir(strDirname, chk_sub)
                End If
            Next
        End If

    End Sub
    ''' <summary>
    ''' Turns one data file into database rows. A file whose flight state is -1 is skipped.
    ''' Otherwise ScanFile's output is split into lines, lines containing "BAD" and empty lines are
    ''' dropped, and the rest go to saveData. The aircraft value read from the file header is used
    ''' as the aircraft name.
    ''' </summary>
    Private Sub DecompandSaveinDatabase(ByVal file_path As String)
        Dim i As Integer
        Dim num_rows As Integer
        Dim outstr As String
        Dim lines() As String
        Dim newLines() As String
        Dim aircraftid As String
        Dim Local_Model As String
        Dim newDecomp As Decomp
        newDecomp = New Decomp()
        newDecomp.SelectFile(file_path)
        ' return, if the data file is corrupt
        If newDecomp.Get_FltState = -1 Then
            Exit Sub
        End If
        Local_Model = newDecomp.Get_Model
        aircraftid = newDecomp.Get_AircraftID
        outstr = newDecomp.ScanFile
        lines = Split(outstr, vbCrLf)
        num_rows = UBound(lines, 1)
        ReDim newLines(num_rows)
        num_rows = 0
        ' Example: the lines "a", "BAD b" and "" leave newLines holding only "a", and num_rows
        ' ends at 0 after the decrement below.
        For i = 0 To UBound(lines, 1)
            If lines(i).IndexOf("BAD") = -1 And lines(i) <> "" Then
                newLines(num_rows) = lines(i)
                num_rows = num_rows + 1
            End If
        Next
        num_rows = num_rows - 1
        ' No usable flight lines means nothing is written, not even the aircraft or data file row.
        If num_rows < 0 Then Exit Sub
        ReDim Preserve newLines(num_rows)
        saveData(file_path, aircraftid, newLines, Local_Model)

    End Sub

    'Double the single quotes of a value placed in a SQL string literal
    Private Function sqlStr(ByVal value As String) As String
        ' Example: AB'C becomes AB''C, which Jet reads back as AB'C inside a quoted literal.
        Return Replace(value, "'", "''")
    End Function

    'Save the flights of one specific aircraft
    Private Sub saveData(ByVal dataFile As String, ByVal AircraftName As String, ByVal FltArr() As String, ByVal local_model As String)
        ' Saves one file. The path is split at its last backslash, the aircraft and data file rows
        ' are created if missing and their IDs looked up, then each flight line not yet stored for
        ' this aircraft is inserted. All steps share one connection, closed in Finally; any error
        ' is shown and stops the remaining steps.
        Dim i As Integer
        Dim num As Integer
        Dim aircraftId As Integer
        Dim msg As String
        Dim data_file_id As Integer
        Dim local_filename As String
        Dim local_filepath As String
        Dim flg As Boolean
        Dim strCnt As Integer = dataFile.LastIndexOf("\")
        ' Example: C:\logs\a.jpi gives the file name a.jpi and the path C:\logs.
        local_filename = dataFile.Substring(strCnt + 1)
        local_filepath = dataFile.Substring(0, strCnt)

        msg = AircraftName
        Try
            cnEzTrendsDB.Open()

            ' An update that sets the name to itself changes nothing but reports how many rows
            ' have that name. A count of 0 means the aircraft is new, so it is inserted.
            daAIRCRAFT.UpdateCommand.CommandText = "update AIRCRAFT set Aircraft_Name = '" & sqlStr(AircraftName) & "' where Aircraft_Name = '" & sqlStr(AircraftName) & "'"
            num = daAIRCRAFT.UpdateCommand.ExecuteNonQuery
            If num = 0 Then
                daAIRCRAFT.InsertCommand.CommandText = "insert into AIRCRAFT(Aircraft_Name) values ('" & sqlStr(AircraftName) & "')"
                daAIRCRAFT.InsertCommand.ExecuteNonQuery()
            End If
            ' Get the aircraft id from table 'AIRCRAFT' for a specific aircraft name
            Dim dsacrft As New dsAIRCRAFT
            daAIRCRAFT.SelectCommand.CommandText = "Select * from AIRCRAFT where Aircraft_Name = '" & sqlStr(AircraftName) & "'"
            daAIRCRAFT.Fill(dsacrft)
            Dim drAcrft As dsAIRCRAFT.AIRCRAFTRow
            If dsacrft.AIRCRAFT.Rows.Count >= 1 Then
                drAcrft = dsacrft.AIRCRAFT.Rows(0)
                ' aircraftId stays 0 if the lookup finds nothing.
                aircraftId = drAcrft.Aircraft_ID
            End If
            ' Database insert/update process for 'DATAFILE' for the given aircraft id and data file
            daDATAFILE.UpdateCommand.CommandText = "update DATAFILE set File_Name = '" & sqlStr(local_filename) & "', Aircraft_ID = " & aircraftId & ", File_Path = '" & sqlStr(local_filepath) & "', EDM_Model = '" & sqlStr(local_model) & "' where File_Name = '" & sqlStr(local_filename) & "' and Aircraft_ID = " & aircraftId & " and File_path = '" & sqlStr(local_filepath) & "' and EDM_Model = '" & sqlStr(local_model) & "'"
            ' Same existence test for the data file, matched on all four fields, so the same file
            ' under a different model is inserted as a new row.
            num = daDATAFILE.UpdateCommand.ExecuteNonQuery
            If num = 0 Then
                daDATAFILE.InsertCommand.CommandText = "insert into DATAFILE(File_Name, Aircraft_ID, File_Path, EDM_Model)values ('" & sqlStr(local_filename) & "', " & aircraftId & ", '" & sqlStr(local_filepath) & "', '" & sqlStr(local_model) & "')"
                daDATAFILE.InsertCommand.ExecuteNonQuery()
            End If
            ' Get the data file id from table 'DATAFILE' for a specific file name and specific aircraft
            Dim dsdf As New dsDATAFILE
            ' This lookup matches on file name, aircraft and path, and takes the first row found.
            daDATAFILE.SelectCommand.CommandText = "select * from DATAFILE where File_Name = '" & sqlStr(local_filename) & "' and Aircraft_ID =" & aircraftId & " and File_Path = '" & sqlStr(local_filepath) & "'"
            daDATAFILE.Fill(dsdf)
            Dim draft As dsDATAFILE.DATAFILERow
            If dsdf.DATAFILE.Rows.Count >= 1 Then
                draft = dsdf.DATAFILE.Rows(0)
                data_file_id = draft.Data_File_ID
            End If

            For i = 0 To FltArr.Length - 1
                ' Check if the flight info already existed in the database
                flg = checkFltInfoExistence(FltArr(i), aircraftId)
                'save data if flight info not existed
                If Not flg Then
                    saveFltInfo(data_file_id, FltArr(i))
                End If
            Next

        Catch ex As Exception
            MessageBox.Show(ex.Message, "EzTrends", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            cnEzTrendsDB.Close()
        End Try

    End Sub


    ''' <summary>
    ''' A flight line counts as stored only when a FLTFILE row has exactly the same Flt_Info text
    ''' and that row's data file belongs to this aircraft. The same line under another aircraft does
    ''' not count. The search stops at the first match.
    ''' </summary>
    Private Function checkFltInfoExistence(ByVal local_flt_info As String, ByVal local_aircraft_id As Integer) As Boolean
        Dim res As Boolean = False
        Dim data_file_id() As Integer
        Dim num_r As Integer
        Dim i As Integer
        Dim drflt As dsFLTFILE.FLTFILERow
        Dim ds As New dsFLTFILE
        daFLTFILE.SelectCommand.CommandText = "select * from FLTFILE where Flt_Info = '" & sqlStr(local_flt_info) & "'"
        daFLTFILE.Fill(ds)

        num_r = ds.FLTFILE.Rows.Count
        If num_r < 1 Then
            res = False
        Else
            ReDim data_file_id(num_r - 1)
            For i = 0 To num_r - 1
                drflt = ds.FLTFILE.Rows(i)
                data_file_id(i) = drflt.Data_File_ID


                'check if current data file's aircraft is the same as the given aircraft_id
                Dim localDsDATAFILE As New dsDATAFILE
                daDATAFILE.SelectCommand.CommandText = "select * from DATAFILE where Aircraft_ID = " & local_aircraft_id & " and Data_File_ID = " & data_file_id(i)
                daDATAFILE.Fill(localDsDATAFILE)
                If localDsDATAFILE.DATAFILE.Rows.Count >= 1 Then
                    'found
                    res = True
                    Exit For
                End If
            Next
        End If

        Return res

    End Function

    'Save the information of flights of one specific data file
    Private Sub saveFltInfo(ByVal cur_file_id As Integer, ByVal cur_flt_info As String)
        ' Builds the insert statement for one flight line and runs it. Start_DateTime goes in as a
        ' # date literal, and the duration goes in as quoted text formatted by the current
        ' culture.
        Dim cmd As String
        Dim temp As String
        Dim dateformat As String
        Dim hr_meri As String
        Dim flt_info As flt_data
        flt_info = parseFltInfo(cur_flt_info)

        'store the character of date separator
        dateformat = System.Threading.Thread.CurrentThread.CurrentCulture.DateTimeFormat.DateSeparator.ToString()

        ' The # date literal is written with "/" separators, month first, in the invariant
        ' culture. For example, 25 November 2002 at 14:30 gives "11/25/2002 14:30:00".
        If dateformat <> "/" Then
            temp = flt_info.flt_datetime.ToString("MM/dd/yyyy HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)
            cmd = "insert into FLTFILE(Data_File_ID, Flt_Info,Flt_Num, Flt_Interval, Flt_Duration, Start_DateTime)" & _
            "values ( " & cur_file_id & ", '" & sqlStr(cur_flt_info) & "', " & flt_info.flt_num & ", " & flt_info.flt_interval & _
            ", '" & flt_info.flt_duration & "', " & "#" & temp & "#" & ")"
        Else
            cmd = "insert into FLTFILE(Data_File_ID, Flt_Info,Flt_Num, Flt_Interval, Flt_Duration, Start_DateTime)" & _
            "values ( " & cur_file_id & ", '" & sqlStr(cur_flt_info) & "', " & flt_info.flt_num & ", " & flt_info.flt_interval & _
            ", '" & flt_info.flt_duration & "', " & "#" & flt_info.flt_datetime.ToString("MM/dd/yyyy HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) & "#" & ")"
        End If

        ' When the culture's default date-time text ends in "a.m." or "p.m.", the statement is
        ' rebuilt with that text, its suffix shortened to "am" or "pm", replacing the invariant
        ' literal built above.
        temp = flt_info.flt_datetime.ToString()
        hr_meri = Microsoft.VisualBasic.Right(temp, 4)
        If hr_meri = "a.m." Or hr_meri = "A.M." Then
            hr_meri = "am"
            temp = temp.Substring(0, temp.Length - 4) & hr_meri
            cmd = "insert into FLTFILE(Data_File_ID, Flt_Info,Flt_Num, Flt_Interval, Flt_Duration, Start_DateTime)" & _
                        "values ( " & cur_file_id & ", '" & sqlStr(cur_flt_info) & "', " & flt_info.flt_num & ", " & flt_info.flt_interval & _
                        ", '" & flt_info.flt_duration & "', " & "#" & temp & "#" & ")"
        ElseIf hr_meri = "p.m." Or hr_meri = "P.M." Then
            hr_meri = "pm"
            temp = temp.Substring(0, temp.Length - 4) & hr_meri
            cmd = "insert into FLTFILE(Data_File_ID, Flt_Info,Flt_Num, Flt_Interval, Flt_Duration, Start_DateTime)" & _
                        "values ( " & cur_file_id & ", '" & sqlStr(cur_flt_info) & "', " & flt_info.flt_num & ", " & flt_info.flt_interval & _
                        ", '" & flt_info.flt_duration & "', " & "#" & temp & "#" & ")"
        End If

        ' Errors are shown per flight, so one failed insert does not stop the caller's loop over
        ' the remaining lines.
        Try
            daFLTFILE.InsertCommand.CommandText = cmd
            daFLTFILE.InsertCommand.ExecuteNonQuery()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Save Flight Info")
        End Try

    End Sub
    ''' <summary>
    ''' Expects the flight line's fields to be separated by single spaces. Field 0 holds the flight
    ''' number between "#" and "-", field 1 the duration, field 3 the record interval, and fields 5
    ''' and 6 the date and time. Example: "#12-A 1.5 x 6 x D T" gives flight 12, duration 1.5,
    ''' interval 6 and the date-time parsed from "D T". A doubled space would create an empty field
    ''' and shift the indexes.
    ''' </summary>
    Private Function parseFltInfo(ByVal flt_info As String) As flt_data
        'first obtain flight num, its duration and its datetime
        Dim temp As String
        Dim num_str As String
        Dim dur_str As String
        Dim interval_str As String
        Dim indx1 As Integer
        Dim indx2 As Integer

        Dim splt_arr() As String
        Dim data As flt_data

        splt_arr = Split(flt_info, " ")
        'first the numStr 
        num_str = splt_arr(0)
        indx1 = num_str.IndexOf("#")
        indx2 = num_str.IndexOf("-")
        ' For "#12-A", indx1 is 0 and indx2 is 3, so Substring(1, 2) gives "12".
        num_str = num_str.Substring(indx1 + 1, indx2 - indx1 - 1)
        data.flt_num = Convert.ToInt32(num_str)

        'now duration_str
        dur_str = splt_arr(1)
        data.flt_duration = Convert.ToDouble(dur_str)

        'now intervalstr
        interval_str = splt_arr(3)
        data.flt_interval = Convert.ToInt32(interval_str)

        'now datetime..
        temp = Trim(splt_arr(5)) & " " & Trim(splt_arr(6))
        data.flt_datetime = Convert.ToDateTime(temp)

        'output (num, duration, datetime)
        Return data
    End Function

#End Region

End Class
End Namespace
