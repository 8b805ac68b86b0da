' Turns a flight-record spreadsheet held in the csvsheet control into arrays that plots can use,
' and links plot positions back to sheet rows. Row 1 holds headers, column A holds a record index
' and column B holds a time. Parsecsvsheet must run before the getters, lookups or
' AddVerticalLines are used, because it fills the record count, the index and time arrays, the
' engine type, the cylinder count and the star list. Time parsing rewrites column B and writes "*"
' where a time cannot be read. getStarIndex then collects those rows, and AddVerticalLines draws
' them as vertical lines on a plot.
Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic
Imports AxOWC

Namespace EzPlot7._9
Partial Public Class DrawData

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Public Event SelectionChange(ByVal index As Integer)
    ''' <summary>
    ''' Set to True by a click on the sheet and back to False when the pointer leaves it.
    ''' </summary>
    Dim csvClick As Boolean = False

#Region "Properties"
    Private twinEngine As Boolean, cylNum As Integer
    Private total_rec As Long, data_idx() As Long, time_arr() As Double, time_arr_s() As Double
    ''' <summary>
    ''' Fixed per-variable slots: 57 for a single engine and 90 for a twin. isTwin decides which
    ''' array the default property uses.
    ''' </summary>
    Private single_var(56) As data_struct, twin_var(89) As data_struct
    Private star_idx() As Long
    Private hobs As Double
#End Region

    ''' <summary>
    ''' A value type, so the default property returns a copy. A changed copy must be written back
    ''' through the setter before it reaches the array.
    ''' </summary>
    Structure data_struct
        Dim exist As Boolean, data() As Double
        Dim max As Double, title As String
    End Structure

    Public ReadOnly Property getTotalRec() As Long
        Get
            Return total_rec
        End Get
    End Property

    Default Public Property getVariables(ByVal idx As Integer) As data_struct
        Get
            If twinEngine = False Then
                Return single_var(idx)
            Else
                Return twin_var(idx)
            End If
        End Get
        Set(ByVal Value As data_struct)
            If twinEngine = False Then
                single_var(idx) = Value
            Else
                twin_var(idx) = Value
            End If
        End Set
    End Property
    'Properties used for VB.Net project

    Public ReadOnly Property getIndex(ByVal idx As Long) As Long
        Get
            Return data_idx(idx)
        End Get
    End Property

    Public ReadOnly Property getTIME(ByVal idx As Long) As Double
        Get
            Return time_arr(idx)
        End Get
    End Property

    Public ReadOnly Property getTimeS(ByVal idx As Long) As Double
        Get
            Return time_arr_s(idx)
        End Get
    End Property

    Public ReadOnly Property isTwin() As Boolean
        Get
            Return twinEngine
        End Get
    End Property

    Public ReadOnly Property Cyl_Num() As Integer
        Get
            Return cylNum
        End Get
    End Property

    Public ReadOnly Property StarIndex(ByVal idx As Integer) As Long
        Get
            Return star_idx(idx)
        End Get
    End Property

    ''' <summary>
    ''' The order matters. getTimeData writes the "*" marks that getStarIndex searches for, and
    ''' getEngineCylNumber needs cylNum set before CheckCHTExistence uses it. The minus 1 leaves out
    ''' the header row.
    ''' </summary>
    Public Sub Parsecsvsheet()
        'Initiate engine type, cylinder number, data index, and time array
        total_rec = csvsheet.ActiveSheet.UsedRange.Rows.Count - 1
        getDataIndex()
        getTimeData()
        getEngineCylNumber()
        getStarIndex()
    End Sub

    Private Sub getStarIndex()
        ' star_idx gets total_select - 1 slots. cnt stops at the last slot, so any further starred
        ' rows overwrite that slot. Each slot stores the column A index of a starred row, not its
        ' sheet row.
        If total_select > 1 Then
            ReDim star_idx(total_select - 2)
            Dim i As Long, cnt As Integer = 0
            For i = 0 To total_rec - 1
                If Convert.ToString(csvsheet.ActiveSheet.Range("b" & (i + 2)).Value()) = "*" Then
                    star_idx(cnt) = csvsheet.ActiveSheet.Range("a" & i + 2).Value
                    If cnt < (total_select - 2) Then cnt = cnt + 1
                End If
            Next
        End If
    End Sub

    Private Sub getEngineCylNumber()
        'Check if the engine is twin or single
        If csvsheet.ActiveSheet.Range("C1").Value = "LE1" Then
            twinEngine = True
        ElseIf ModelNum = 960 Then
            twinEngine = True
        Else
            twinEngine = False
        End If
        ' For a turbine the sub returns here, so cylNum stays 0 and NoCHT is not updated.
        If isTurbine Then
            cylNum = 0
            Exit Sub
        End If
        'Identify how many cylinders the engine has and get cylNum
        Dim colMax As Integer = csvsheet.ActiveSheet.UsedRange.Columns.Count
        Dim i As Integer, allHeader As String = ""
        For i = 0 To colMax - 1
            allHeader = allHeader & csvsheet.ActiveSheet.Range(Col_Header(i) & CStr(1)).Value & " "
        Next
        ' The checks run from E9 down, so the highest cylinder tag found in the joined headers
        ' wins. For example, headers containing E1 to E6 give 6.
        If allHeader.IndexOf("E9") <> -1 Then
            cylNum = 9
        ElseIf allHeader.IndexOf("E8") <> -1 Then
            cylNum = 8
        ElseIf allHeader.IndexOf("E7") <> -1 Then
            cylNum = 7
        ElseIf allHeader.IndexOf("E6") <> -1 Then
            cylNum = 6
        ElseIf allHeader.IndexOf("E5") <> -1 Then
            cylNum = 5
        ElseIf allHeader.IndexOf("E4") <> -1 Then
            cylNum = 4
        ElseIf allHeader.IndexOf("E3") <> -1 Then
            cylNum = 3
        ElseIf allHeader.IndexOf("E2") <> -1 Then
            cylNum = 2
        ElseIf allHeader.IndexOf("E1") <> -1 Then
            cylNum = 1
        Else
            MessageBox.Show("Don't know How many cylinders and can't plot.", _
                "EzTrends", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
        'Check CHT variables existence.  Have set NoCHT default as false
        NoCHT = CheckCHTExistence()
    End Sub

    ''' <summary>
    ''' Returns True when no header contains "C" followed by the cylinder count, for example "C6".
    ''' It reads the headers from RawData1's sheet.
    ''' </summary>
    Private Function CheckCHTExistence()
        Dim CHTFound As Boolean = False
        Dim colMax As Integer = RawData1.csvsheet.ActiveSheet.UsedRange.Columns.Count
        Dim i As Integer, allHeader As String = "", CHTHeader As String = "C" & Cyl_Num
        For i = 0 To colMax - 1
            allHeader = allHeader & RawData1.csvsheet.ActiveSheet.Range(Col_Header(i) & CStr(1)).Value & " "
        Next
        If allHeader.IndexOf(CHTHeader) = -1 Then
            CHTFound = True                'CHT doesn't exist.  Set no_CHT mode.
        End If
        Return CHTFound
    End Function

    Private Sub getDataIndex()
        Dim data_record As Long
        ReDim data_idx(total_rec - 1)
        For data_record = 0 To total_rec - 1
            data_idx(data_record) = csvsheet.ActiveSheet.Range("a" & CStr(data_record + 2)).Value
        Next
    End Sub

    ''' <summary>
    ''' Protection is turned off only while column B is rewritten as HH:mm:ss text. Each row sits in
    ''' its own Try, so one unreadable time does not stop the loop.
    ''' </summary>
    Private Sub getTimeData()
        'Go over "csvsheet" column B to get the time array, and convert it into double
        Dim temp_str As String, time As DateTime, time_0 As DateTime, format_time As DateTime
        Dim dif_second As TimeSpan  'second difference between two record times
        Dim i As Long

        ReDim time_arr(total_rec - 1)
        ReDim time_arr_s(total_rec - 1)
        'Disable "csvsheet" protection
        csvsheet.ActiveSheet.Protection.Enabled = False
        For i = 0 To total_rec - 1
            Try
                time = csvsheet.ActiveSheet.Range("b" & CStr(i + 2)).Value
                temp_str = String.Format("{0:HH:mm:ss}", time)
                csvsheet.ActiveSheet.Range("b" & CStr(i + 2)).Value = temp_str

                'Change time format on csvsheet and convert "csvsheet" time to time array
                format_time = ChangeDateFormat(time)
                time_arr(i) = format_time.ToOADate
                ' time_0 still holds MinValue until the first row that parses. That row becomes
                ' second 0, and each later row is measured from it. For example, 10:00:00 then
                ' 10:00:05 give 0 and 5.
                If time_0 = DateTime.MinValue Then  'Calculate the following data point time in seconds.
                    time_0 = time
                    time_arr_s(i) = 0
                Else
                    ' Seconds are measured from the first readable record, which gets 0.
                    dif_second = time.Subtract(time_0)
                    time_arr_s(i) = GetSeconds(dif_second)
                End If
            Catch err As Exception
                'Can not find the correct time format.
                time_arr(i) = 2.0E+200
                time_arr_s(i) = 2.0E+200
                csvsheet.ActiveSheet.Range("b" & CStr(i + 2)).Value = "*"           'Make a star sign when there is no time record. 
            End Try
        Next
        csvsheet.ActiveSheet.Protection.Enabled = True
        'Enable "csvsheet" protection
    End Sub

    ''' <summary>
    ''' Rebuilds the time as month/day/year text and parses it with the current culture. If that
    ''' fails, it tries day/month order. For example, month 4 and day 13 fail as "4/13" under
    ''' day-first parsing but succeed as "13/4". A second failure reaches the caller's Catch.
    ''' </summary>
    Private Function ChangeDateFormat(ByVal d As DateTime) As DateTime
        Dim formated_st, temp_month, temp_day, temp_yr, temp_hr, temp_min, temp_sec As String
        Dim temp_time As DateTime

        temp_month = Convert.ToString(d.Month)
        temp_day = Convert.ToString(d.Day)
        temp_yr = Convert.ToString(d.Year)
        temp_hr = Convert.ToString(d.Hour)
        temp_min = Convert.ToString(d.Minute)
        temp_sec = Convert.ToString(d.Second)

        formated_st = temp_month & "/" & temp_day & "/" & temp_yr & " " & temp_hr & ":" & _
            temp_min & ":" & temp_sec
        Try
            temp_time = Convert.ToDateTime(formated_st)
        Catch Err As Exception
            'Convert.ToDateTime function fails.  Try switching the month/day
            formated_st = temp_day & "/" & temp_month & "/" & temp_yr & " " & temp_hr & ":" & _
                temp_min & ":" & temp_sec
            temp_time = Convert.ToDateTime(formated_st)
        End Try
        Return temp_time
    End Function

    Private Function GetSeconds(ByVal dif As TimeSpan) As Double
        'Change the TimeSpan to seconds
        Dim time_in_second As Double
        ' Fractional seconds are dropped. For example, 1 day, 2 h, 3 min and 4.7 s give 86400 +
        ' 7200 + 180 + 4 = 93784.
        time_in_second = dif.Days * 24 * 3600 + dif.Hours * 3600 + _
        dif.Minutes * 60 + dif.Seconds
        Return time_in_second
    End Function

    ''' <summary>
    ''' Returns the first record whose OADate time is at or above TimeVal, or -1 when every time is
    ''' below it. For example, times 1, 3 and 5 with TimeVal 2 return 1.
    ''' </summary>
    Public Function getDataIndex(ByRef TimeVal As Double) As Integer
        'Simply go through the "csvsheet" column to look for the unit time
        Dim i As Long
        ' A missing array or a zero first time is taken to mean the sheet has not been parsed yet.
        If time_arr Is Nothing OrElse time_arr(0) = 0 Then Parsecsvsheet()

        For i = 0 To time_arr.Length - 1
            Try
                If TimeVal <= getTIME(i) Then
                    Return i
                End If
            Catch err As Exception
            End Try
        Next
        Return -1 'index not found
    End Function

    Public Sub AddVerticalLines(ByVal axiplot As AxiPlotLibrary.AxiPlotX, ByVal chl_idx As Integer)
        Dim str_idx, k As Integer, temp_plot As iPlotLibrary.iPlotAnnotationX
        axiplot.RemoveAllAnnotations()
        ' Each star_idx value is used as a point index into the channel's DataX. This places a
        ' full-height line at that point's x position.
        For k = 0 To UBound(star_idx)
            str_idx = axiplot.AddAnnotation
            temp_plot = axiplot.Annotation(str_idx)
            temp_plot.Reference = CType(1, iPlotLibrary.TxiPlotReferenceType)
            temp_plot.Style = CType(3, iPlotLibrary.TxiPlotAnnotationStyle)
            temp_plot.PenColor = Convert.ToUInt32(ColorTranslator.ToOle(Color.White))
            temp_plot.PenStyle = iPlotLibrary.TxPenStyle.psSolid
            temp_plot.PenWidth = 1
            temp_plot.BrushStyle = CType(3, iPlotLibrary.TxBrushStyle)
            temp_plot.ChannelName = axiplot.Channel(chl_idx).Name
            temp_plot.X = axiplot.Channel(chl_idx).DataX(star_idx(k))
            temp_plot = Nothing
        Next
    End Sub

    ''' <summary>
    ''' Builds the aircraft text and then "Flt #id date time,  " for each selected flight. A line
    ''' break follows the 4th flight and then every 5th flight after that (i = 8, 13, and so on),
    ''' but never the last one. The trailing ",  " is trimmed away, so two flights end as "...Flt #b
    ''' date time".
    ''' </summary>
    Public Function GetPlotTitle() As String
        Dim i, temp As Integer, title As String
        Dim tmp_str() As String
        temp = 0
        title = "Aircraft Number: " & AircraftID.Trim("_"c) & " "
        For i = 0 To total_select - 1
            ReDim tmp_str(7)
            tmp_str(0) = title
            tmp_str(1) = "Flt #"
            tmp_str(2) = CStr(FltID(i))
            tmp_str(3) = " "
            tmp_str(4) = FltDate(i)
            tmp_str(5) = " "
            tmp_str(6) = FltTime(i)
            tmp_str(7) = ",  "
            title = String.Concat(tmp_str)
            If i = 3 And i <> total_select - 1 Then title = title & vbCrLf
            If i > 3 Then
                temp = temp + 1
                If (temp Mod 5) = 0 And i <> total_select - 1 Then title = title & vbCrLf
            End If
        Next
        title = (Microsoft.VisualBasic.Trim(title))
        If (title.EndsWith(",")) Then
            title = title.Substring(0, Microsoft.VisualBasic.Len(title) - 1)
        End If
        Return title
    End Function

    ''' <summary>
    ''' The local total_rec counts the header row too, so sheet row x matches record x - 2.
    ''' </summary>
    Public Function highlightCsvsheetByvalue(ByVal x_value As Double) As Long
        Dim x As Long, total_rec As Long = csvsheet.ActiveSheet.UsedRange.Rows.Count
        Dim index As Long
        If Not AddFlight Then
            For x = 2 To total_rec
                'go thrrough the total records to find time
                If RawData1.getTIME(x - 2) = x_value Then
                    index = x
                    Exit For
                ElseIf x < total_rec AndAlso RawData1.getTIME(x - 2) < x_value AndAlso RawData1.getTIME(x - 1) >= x_value Then
                    index = x + 1
                    Exit For
                End If
            Next
        Else
            ' When adding flights, x_value is treated as a record number rounded to the nearest
            ' integer, so row = value + 2.
            Dim temp As Long
            temp = Convert.ToInt64(x_value)
            index = temp + 2
        End If
        Application.DoEvents()
        highlightCsvsheetRow(index)     'Highlight the row in "csvsheet"
        ' Returns the record index. If no row matched, index stays 0, so row 0 is passed on and -2
        ' is returned.
        highlightCsvsheetByvalue = index - 2
    End Function

    ''' <summary>
    ''' Ignores 2.0E+200 entries. If every entry is 2.0E+200, or total_rec is 0, the result is
    ''' 2.0E+200 rather than the starting -2.0E+200.
    ''' </summary>
    Private Function calMaxData(ByVal data_arr() As Double)
        Dim i As Long, total As Long, max As Double
        total = total_rec
        max = -2.0E+200
        For i = 0 To total - 1
            If data_arr(i) <> 2.0E+200 Then
                max = Math.Max(max, data_arr(i))
            End If
        Next
        If max = -2.0E+200 Then max = 2.0E+200
        calMaxData = max
    End Function

    Private Sub DrawData_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        'User can not close down this display
        If Not ClickImport Then
            ' Hiding instead of closing keeps the form and its parsed arrays alive for the next
            ' use.
            e.Cancel = True
            Me.Hide()
        Else
            e.Cancel = False
        End If
    End Sub

    Private Sub csvsheet_BeforeCommand(ByVal sender As System.Object, ByVal e As AxOWC.IWebCalcEventSink_BeforeCommandEvent) Handles csvsheet.BeforeCommand
        If e.eventInfo.Command = CType(7, OWC.SheetCommandEnum) Then
            If Not AllowCopy Then   'Don't Allow "copy" command in the "csvsheet"
                ' Setting ReturnValue to False blocks the command. Only command 7 is checked, and
                ' every other command passes through unchanged.
                e.eventInfo.ReturnValue = False
            Else
                e.eventInfo.ReturnValue = True
            End If
        End If
    End Sub

    Private Sub csvsheet_SelectionChange(ByVal sender As System.Object, ByVal e As AxOWC.IWebCalcEventSink_SelectionChangeEvent) Handles csvsheet.SelectionChange
        Dim ActiveCell As OWC.Range, index As Integer
        ActiveCell = csvsheet.ActiveCell
        index = ActiveCell.Row
        If index = 1 Then Exit Sub          'This is the header. No need to do anything
        ' Subscribers receive the 1-based sheet row, so the record index is row - 2.
        RaiseEvent SelectionChange(index)
    End Sub

    Private Sub csvsheet_ClickEvent(ByVal sender As System.Object, ByVal e As AxOWC.IWebCalcEventSink_ClickEvent) Handles csvsheet.ClickEvent
        csvClick = True
    End Sub

    Private Sub csvsheet_MouseOut(ByVal sender As System.Object, ByVal e As AxOWC.IWebCalcEventSink_MouseOutEvent) Handles csvsheet.MouseOut
        csvClick = False
    End Sub
End Class
End Namespace
