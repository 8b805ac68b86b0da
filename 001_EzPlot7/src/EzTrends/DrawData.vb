' Loads a flight-data CSV into the dgvCsvsheet grid's DataTable, edits that table's columns and
' cells in place, and then parses the grid into per-row arrays and per-column data_struct series
' for plotting. LoadCSV fills the grid. The header, decimal, turbine, fuel-level, Hobbs and factor
' routines rename, reformat, rescale or drop columns. Parsecsvsheet then builds data_idx,
' time_arr, time_arr_s, cylNum and star_idx from the grid's current row order, so those arrays
' match the grid only as it stood when it ran. GetColData turns one column into a data_struct,
' GetVariables stores it in single_var or twin_var as twinEngine selects, and GetPlotDataSeries
' collects those entries per cylinder. Unreadable numbers and times are held as 2.0E+200, which
' calMaxData skips.
Option Explicit On


Namespace EzTrends
Public Class DrawData

    ''' <summary>
    ''' Holds 53 entries, indexes 0 to 52, used when twinEngine is False. GetPlotDataSeries reads
    ''' fixed positions from it.
    ''' </summary>
    Private single_var(52) As data_struct
    ''' <summary>
    ''' Holds 90 entries, indexes 0 to 89, for twin engines. The right-engine slots
    ''' GetPlotDataSeries reads sit 42 above the matching left-engine slots.
    ''' </summary>
    Private twin_var(89) As data_struct
    ''' <summary>
    ''' Row count captured by getDataIndex(). It sizes the time arrays, and every row scan in the
    ''' parser uses it.
    ''' </summary>
    Private total_rec As Integer
    ''' <summary>
    ''' INDEX-column value of each grid row, in row order.
    ''' </summary>
    Private data_idx() As Integer
    ''' <summary>
    ''' Per-row time as an OLE Automation date (days as a Double). Rows whose time could not be read
    ''' hold 2.0E+200.
    ''' </summary>
    Private time_arr() As Double
    ''' <summary>
    ''' Per-row whole seconds since the first readable row. Unreadable rows hold 2.0E+200.
    ''' </summary>
    Private time_arr_s() As Double
    ''' <summary>
    ''' INDEX values of the rows whose time cell is "*", filled by GetStarIndex.
    ''' </summary>
    Private star_idx() As Integer
    Private twinEngine As Boolean
    Private cylNum As Integer
    ''' <summary>
    ''' One plotted channel: exist is True only when a column with that exact title was found, data
    ''' has one value per grid row, and max is the largest readable value.
    ''' </summary>
    Structure data_struct
        Dim exist As Boolean
        Dim data() As Double
        Dim max As Double
        Dim title As String
    End Structure

    Public ReadOnly Property IsTwin() As Boolean
        Get
            Return twinEngine
        End Get
    End Property

    Public ReadOnly Property Cyl_Num() As Integer
        Get
            Return cylNum
        End Get
    End Property

    Public ReadOnly Property GetStarIndexArr() As Integer()
        Get
            Return star_idx
        End Get
    End Property
    ''' <summary>
    ''' Default property, so obj(n) returns the INDEX value stored for row n. It throws if n is
    ''' outside data_idx.
    ''' </summary>
    Default Public ReadOnly Property GetIndex(ByVal idx As Long) As Long
        Get
            Return data_idx(CInt(idx))
        End Get
    End Property
    Public ReadOnly Property GetTotalRec() As Long
        Get
            Return total_rec
        End Get
    End Property

    Public ReadOnly Property GetTIME(ByVal idx As Long) As Double
        Get
            Return time_arr(CInt(idx))
        End Get
    End Property
    Public ReadOnly Property GetTimeS(ByVal idx As Long) As Double
        Get
            Return time_arr_s(CInt(idx))
        End Get
    End Property
    ' The time on the plots' X axis: seconds with ShowSeconds, else GetTIME.
    Friend ReadOnly Property GetPlotTime(ByVal idx As Long) As Double
        Get
            Return If(ShowSeconds, GetTimeS(idx), GetTIME(idx))
        End Get
    End Property
    ''' <summary>
    ''' data_struct is a Structure, so Get hands back a copy. Changes to the returned value reach
    ''' the array only when they are written back through Set. Valid indexes are 0 to 52 for single
    ''' engines and 0 to 89 for twin engines.
    ''' </summary>
    Public Property GetVariables(ByVal idx As Integer) As data_struct
        Get
            If Not twinEngine Then
                Return single_var(idx)
            Else
                Return twin_var(CInt(idx))
            End If
        End Get
        Set(ByVal Value As data_struct)
            If Not twinEngine Then
                single_var(idx) = CType(Value, data_struct)
            Else
                twin_var(CInt(idx)) = CType(Value, data_struct)
            End If
        End Set
    End Property
    ''' <summary>
    ''' Disabling sorting keeps grid rows in file order, and the row-position lookups in this code
    ''' depend on that order. Column 1 gets width 110 and the others 70, but FormatTimeColumn later
    ''' switches every column to AllCells autosizing.
    ''' </summary>
    Public Sub ConfigDataGridView()

        Dim col_num As Integer
        col_num = dgvCsvsheet.Columns.Count
        Dim i, row_num As Integer
        For i = 0 To col_num - 1
            dgvCsvsheet.Columns(i).SortMode = DataGridViewColumnSortMode.NotSortable
            If (i = 1) Then dgvCsvsheet.Columns(i).Width = 110 Else dgvCsvsheet.Columns(i).Width = 70
        Next
        row_num = dgvCsvsheet.Rows.Count
        ' With an empty grid there is no row 0 to select, so header renaming and time formatting
        ' are skipped as well.
        If row_num = 0 Then Return
        dgvCsvsheet.Rows(0).Selected = True
        ModifyHeader()
        ' A time cell that CDate cannot read throws inside FormatTimeColumn. It is swallowed here,
        ' which leaves the later rows and the autosizing step of that call undone.
        Try
            FormatTimeColumn()
        Catch ex As Exception

        End Try

        dgvCsvsheet.Refresh()
    End Sub
    ''' <summary>
    ''' Rewrites each time cell in column 1 as a date string, except cells holding "*" (the
    ''' unreadable-time mark) or nothing.
    ''' </summary>
    Private Sub FormatTimeColumn()
        Dim row As Integer
        Dim rec_num As Integer
        rec_num = dgvCsvsheet.Rows.Count
        For row = 0 To rec_num - 1
            If dgvCsvsheet.Rows(row).Cells(1).Value <> "*" And dgvCsvsheet.Rows(row).Cells(1).Value <> "" Then
                Dim tm As Date
                ' CDate parses using the current culture. It sits outside the inner Try, so a
                ' failure here ends the whole loop.
                tm = CDate(dgvCsvsheet.Rows(row).Cells(1).Value)
                Try
                    dgvCsvsheet.Rows(row).Cells(1).Value = Format(tm, "MM/dd/yy HH:mm:ss")
                Catch ex As Exception
                    dgvCsvsheet.Rows(row).Cells(1).Value = Format(tm, "HH:mm:ss")
                End Try
            End If

        Next
        For row = 0 To dgvCsvsheet.Columns.Count - 1
            dgvCsvsheet.Columns(row).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
        Next

    End Sub
    ''' <summary>
    ''' Only exact header matches are renamed. For example "OIL" becomes "OILT", while "OIL2" is
    ''' left as it is.
    ''' </summary>
    Private Sub ModifyHeader()
        Dim i, col_num As Integer
        col_num = dgvCsvsheet.Columns.Count
        For i = 0 To col_num - 1
            Dim col_head As String
            col_head = dgvCsvsheet.Columns(i).HeaderText
            Select Case col_head
                Case "OIL"
                    col_head = "OILT"
                Case "LOIL"
                    col_head = "LOILT"
                Case "ROIL"
                    col_head = "ROILT"
                Case "F-P"
                    col_head = "FP"
            End Select
            dgvCsvsheet.Columns(i).HeaderText = col_head
        Next
    End Sub
    ''' <summary>
    ''' For each column, the first entry of Num_str found as a substring of the header decides the
    ''' format. For example "VFQ1" matches "FQ" and then the VFQ branch, so its cells get three
    ''' decimals.
    ''' </summary>
    Public Sub CheckColumnDecimal()
        Dim n_col As Integer
        n_col = dgvCsvsheet.Columns.Count
        Dim Num_str() As String
        Num_str = New String() {"BAT", "FF", "USD", "MAP", "FP", "RFL", "LFL", "NG", "FQ"}

        Dim i, j, k As Integer
        Dim rec_count As Long
        rec_count = dgvCsvsheet.Rows.Count
        If rec_count = 0 Then Return
        Dim data As Double
        Dim col_title As String
        For i = 0 To n_col - 1
            col_title = dgvCsvsheet.Columns(i).HeaderText
            For j = 0 To Num_str.Length - 1
                Try
                    If col_title.IndexOf(Num_str(j)) <> -1 Then
                        ' Fuel-flow style columns are rounded to one decimal only when
                        ' NewDecomp.GetFUnit is 0. Otherwise Exit For leaves the column as loaded.
                        If (col_title.IndexOf("FF") <> -1) Or (col_title.IndexOf("USD") <> -1) Or (col_title.IndexOf("LFL") <> -1) Or (col_title.IndexOf("RFL") <> -1) Then
                            If NewDecomp.GetFUnit <> 0 Then Exit For
                            For k = 0 To rec_count - 1
                                data = CDbl(dgvCsvsheet.Rows(k).Cells(i).Value)
                                dgvCsvsheet.Rows(k).Cells(i).Value = CStr(Format(data, "0.0"))
                            Next
                        ElseIf (col_title.IndexOf("VFQ") <> -1) Then
                            For k = 0 To rec_count - 1
                                data = CDbl(dgvCsvsheet.Rows(k).Cells(i).Value)
                                dgvCsvsheet.Rows(k).Cells(i).Value = CStr(Format(data, "0.000"))
                            Next
                        ElseIf (col_title.IndexOf("HFQ") <> -1) Then
                            For k = 0 To rec_count - 1
                                data = CDbl(dgvCsvsheet.Rows(k).Cells(i).Value)
                                dgvCsvsheet.Rows(k).Cells(i).Value = CStr(Format(data, "0"))
                            Next
                        Else
                            For k = 0 To rec_count - 1
                                data = CDbl(dgvCsvsheet.Rows(k).Cells(i).Value)
                                dgvCsvsheet.Rows(k).Cells(i).Value = CStr(Format(data, "0.0"))
                            Next
                        End If
                        ' Stops at the first matching name, so a column is never formatted twice.
                        Exit For
                    End If
                Catch ex As Exception

                End Try
            Next
        Next
    End Sub
    ''' <summary>
    ''' Turbine data is recognised by an exact "NG" or "NP" header. When found, the columns named by
    ''' fixed Single_Title or Twin_Title positions are dropped from the bound DataTable, and the
    ''' table is rebound.
    ''' </summary>
    Public Sub CheckTurbineData()
        Dim i, n_col As Integer
        i = 0
        n_col = dgvCsvsheet.Columns.Count
        For i = 0 To n_col - 1
            Dim col_head As String
            col_head = dgvCsvsheet.Columns(i).HeaderText
            If (col_head = "NG") Or (col_head = "NP") Then
                isTurbine = True
                Exit For
            End If
        Next
        ' isTurbine is only ever set True here. If it is False after the scan, the grid is left
        ' untouched.
        If Not isTurbine Then Return
        Dim DataSer As New DataTable
        DataSer = CType(dgvCsvsheet.DataSource, DataTable)
        'delete the specified columns
        If RawData1.IsTwin = False Then
            For i = 0 To 17
                DeleteSpecifiedDataColumn(Single_Title(i), DataSer)
            Next
            DeleteSpecifiedDataColumn(Single_Title(19), DataSer)
            DeleteSpecifiedDataColumn(Single_Title(31), DataSer)
            DeleteSpecifiedDataColumn(Single_Title(20), DataSer)
        Else
            For i = 0 To 17
                DeleteSpecifiedDataColumn(Twin_Title(i), DataSer)
            Next
            For i = 42 To 50
                DeleteSpecifiedDataColumn(Twin_Title(i), DataSer)
            Next
            DeleteSpecifiedDataColumn(Twin_Title(19), DataSer)
            DeleteSpecifiedDataColumn(Twin_Title(61), DataSer)
            DeleteSpecifiedDataColumn(Twin_Title(20), DataSer)
            DeleteSpecifiedDataColumn(Twin_Title(62), DataSer)
            DeleteSpecifiedDataColumn(Twin_Title(26), DataSer)
            DeleteSpecifiedDataColumn(Twin_Title(68), DataSer)
        End If
        dgvCsvsheet.DataSource = DataSer
        dgvCsvsheet.Refresh()
    End Sub
    ''' <summary>
    ''' Removes rows idx1 through idx2 inclusive, then renumbers the INDEX column. For example,
    ''' deleting 2..4 from 10 rows leaves 7 rows numbered 0..6. When idx1 &gt; idx2, no rows are
    ''' removed but the renumbering still runs.
    ''' </summary>
    Public Sub DeleteSpecifiedDataRows(ByVal idx1 As Integer, ByVal idx2 As Integer)
        Dim i, rc_cnt As Integer
        Dim dtseries As New DataTable
        dtseries = CType(dgvCsvsheet.DataSource, DataTable)
        rc_cnt = dtseries.Rows.Count
        ' Walking backwards means each RemoveAt only shifts rows that have already been checked.
        For i = rc_cnt - 1 To 0 Step -1
            If (i <= idx2) And (i >= idx1) Then dtseries.Rows.RemoveAt(i)
        Next
        rc_cnt = dtseries.Rows.Count
        ' Keeps INDEX equal to the row position, which getDataIndex() later copies into data_idx.
        For i = 0 To rc_cnt - 1
            dtseries.Rows(i).Item(0) = i
        Next
        dgvCsvsheet.DataSource = dtseries
        dgvCsvsheet.Refresh()
    End Sub
    ''' <summary>
    ''' Drops the first column whose name matches exactly. An absent name, or a table with no rows,
    ''' leaves the table unchanged.
    ''' </summary>
    Private Sub DeleteSpecifiedDataColumn(ByVal name As String, ByRef dt As DataTable)
        Dim j, col_cnt As Integer
        col_cnt = dt.Columns.Count

        Dim row_cnt As Integer
        row_cnt = dt.Rows.Count
        If row_cnt = 0 Then Return
        For j = 0 To col_cnt - 1
            If dt.Columns(j).ColumnName = name Then
                dt.Columns.RemoveAt(j)
                Exit For
            End If
        Next
    End Sub
    ''' <summary>
    ''' Records the start and end values of the LHRS/HRS columns in slot 0 and of the RHRS column in
    ''' slot 1, then removes those columns from the bound table. Start is the first non-zero value,
    ''' or row 0's value if every value is zero. End is the last row's value.
    ''' </summary>
    Public Sub FindHobbs()
        Dim i, n_col, n_row As Integer
        Dim dtseries As New DataTable
        dtseries = CType(dgvCsvsheet.DataSource, DataTable)
        n_col = dtseries.Columns.Count
        n_row = dtseries.Rows.Count
        If n_row = 0 Then Return
        For i = 0 To 1
            HobsFound(i) = False
            StartHobbs(i) = ""
            EndHobbs(i) = ""
        Next
        ' Scanning columns from last to first lets RemoveAt(i) run without shifting the columns
        ' still to be visited. If both LHRS and HRS exist, the leftmost one is processed last and
        ' its values end up in slot 0.
        For i = n_col - 1 To 0 Step -1

            If dtseries.Columns(i).ColumnName = "LHRS" Or dtseries.Columns(i).ColumnName = "HRS" Then
                HobsFound(0) = True
                StartHobbs(0) = CStr(dtseries.Rows(0).Item(i))
                Dim j As Integer
                For j = 0 To n_row - 1

                    If dtseries.Rows(j).Item(i) <> 0 Then
                        StartHobbs(0) = CStr(dtseries.Rows(j).Item(i))
                        Exit For
                    End If

                Next
                EndHobbs(0) = CStr(dtseries.Rows(n_row - 1).Item(i))
                dtseries.Columns.RemoveAt(i)
            ElseIf dtseries.Columns(i).ColumnName = "RHRS" Then
                HobsFound(1) = True
                StartHobbs(1) = CStr(dtseries.Rows(0).Item(i))
                Dim j As Integer
                For j = 0 To n_row - 1

                    If dtseries.Rows(j).Item(i) <> 0 Then
                        StartHobbs(1) = CStr(dtseries.Rows(j).Item(i))
                        Exit For
                    End If

                Next
                EndHobbs(1) = CStr(dtseries.Rows(n_row - 1).Item(i))
                dtseries.Columns.RemoveAt(i)
            End If
        Next
        dgvCsvsheet.DataSource = dtseries
        dgvCsvsheet.Refresh()
    End Sub
    ''' <summary>
    ''' Runs only when isEDM950 is set. Every cell of a column whose header contains FF or USD is
    ''' multiplied by 10000 / KF_ff, so with KF_ff = 20000 a value of 30 becomes 15. Columns
    ''' containing RPM are multiplied by 4 / RF_rpm.
    ''' </summary>
    Public Sub CalculateUSDFFRPMbyFactors()
        If Not isEDM950 Then Return
        Dim n_col, rec_num As Integer
        n_col = dgvCsvsheet.Columns.Count
        Dim str() As String
        str = New String() {"FF", "USD"}
        Dim i, j, k As Integer
        rec_num = dgvCsvsheet.Rows.Count
        Dim col_title As String
        For i = 0 To n_col - 1
            col_title = dgvCsvsheet.Columns(i).HeaderText
            For j = 0 To str.Length - 1
                If col_title.IndexOf(str(j)) <> -1 Then
                    For k = 0 To rec_num - 1
                        ' Cells whose value cannot be multiplied are left unchanged, and the loop
                        ' moves on to the next cell.
                        Try
                            With dgvCsvsheet.Item(i, k)
                                .Value = .Value * (10000 / KF_ff)
                            End With
                        Catch ex As Exception

                        End Try
                    Next
                End If
            Next
            If col_title.IndexOf("RPM") <> -1 Then
                For k = 0 To rec_num - 1
                    Try
                        With dgvCsvsheet.Item(i, k)
                            .Value = .Value * (4 / RF_rpm)
                        End With
                    Catch ex As Exception

                    End Try
                Next
            End If
        Next

    End Sub

    ''' <summary>
    ''' Runs only when isEDM950 is set. The two-character bit string from NewDecomp picks the title
    ''' prefix "VFQ", "OFQ" or "HFQ". Any other value leaves the grid alone.
    ''' </summary>
    Public Sub CheckFuelLevel()
        If Not isEDM950 Then Return
        Dim fb As String
        fb = NewDecomp.GetFuelLevelBit
        Dim new_title As String
        new_title = ""
        Select Case fb
            Case "11"
                'one connected and other disconnected 
                'in cylinder channel 2
                new_title = "VFQ"
            Case "10"
                'top two connected
                ' bottom two disconnected
                ' in cylinder channel 2 
                new_title = "OFQ"
            Case "01"
                'bottom two connected
                ' top two disconnected
                'in cylinder channel 2 
                new_title = "HFQ"
        End Select
        If new_title = "" Then Return
        Dim n_col, i, j As Integer
        Dim rec_num As Long
        Dim col_title As String


        n_col = dgvCsvsheet.Columns.Count
        rec_num = dgvCsvsheet.Rows.Count
        For i = 0 To n_col - 1
            col_title = dgvCsvsheet.Columns(i).HeaderText
            ' LFL becomes prefix & "1" and RFL becomes prefix & "2". For example "01" turns LFL
            ' into HFQ1. Each cell is then rewritten by PadValues with 3, 1 or 0 decimals
            ' according to the prefix.
            If col_title.IndexOf("FL") <> -1 Then
                If col_title = "LFL" Then col_title = new_title & "1"
                If col_title = "RFL" Then col_title = new_title & "2"
                dgvCsvsheet.Columns(i).HeaderText = col_title
                For j = 0 To rec_num - 1
                    Dim tmp_dbl As Double
                    tmp_dbl = CDbl(dgvCsvsheet.Item(i, j).Value)
                    Dim str_pad As String
                    str_pad = ""
                    If col_title.IndexOf("VFQ") <> -1 Then
                        str_pad = PadValues(tmp_dbl, 3)
                    ElseIf col_title.IndexOf("OFQ") <> -1 Then
                        str_pad = PadValues(tmp_dbl, 1)
                    ElseIf col_title.IndexOf("HFQ") <> -1 Then
                        str_pad = PadValues(tmp_dbl, 0)
                    End If
                    dgvCsvsheet.Item(i, j).Value = str_pad
                Next
            End If
        Next
    End Sub
    ''' <summary>
    ''' Builds a fixed-decimal string from integer digits. When GetFUnit is 0 the value is first
    ''' scaled by 10. CInt rounds half to even. Example with GetFUnit 0: value 1.234 becomes 12;
    ''' with dec 1 the result is "1.2", and with dec 3 it is padded to "012" and returned as
    ''' "0.012".
    ''' </summary>
    Private Function PadValues(ByVal value As Double, ByVal dec As Integer) As String
        Dim lg, int_value As Integer

        If NewDecomp.GetFUnit = 0 Then
            int_value = CInt(value * 10)
        Else
            int_value = CInt(value)
        End If
        If dec = 0 Then Return Convert.ToString(int_value)
        Dim str_value As String
        str_value = Convert.ToString(int_value)
        lg = str_value.Length
        ' A point is inserted dec digits from the right, so 1234 with dec 3 becomes "1.234".
        If dec < lg Then
            str_value = str_value.Insert(lg - dec, ".")
        ElseIf dec = lg Then
            str_value = "0." & str_value
        ElseIf dec > lg Then
            Dim i As Integer
            For i = 1 To dec - lg
                str_value = "0" & str_value
            Next
            str_value = "0." & str_value
        End If

        Return str_value
    End Function

    Public Function LoadCSV(ByVal csvFile As String) As String()
        Dim dtseries As New DataTable
        Dim i, n_col, fileID, lineNum As Integer
        Dim str_line As String
        Dim tmp_buf(5) As String
        Dim str_arr() As String
        Dim dt_col As DataColumn
        Dim dr_row As DataRow
        'load the content of flight line from the csv file
        ' Open the csv data file.
        Try
            fileID = FreeFile()
            FileSystem.FileOpen(fileID, csvFile, OpenMode.Input, OpenAccess.Read)

            lineNum = 0
            ' Read the csv file.

            Do While Not EOF(fileID)

                str_line = LineInput(fileID)

                If lineNum < 6 Then
                    tmp_buf(lineNum) = str_line

                ElseIf lineNum = 6 Then
                    str_arr = str_line.Split(New Char() {","c})
                    n_col = str_arr.Length
                    ' The loop runs n_col + 1 times: position 0 is INDEX, and position i takes
                    ' field i - 1.
                    For i = 0 To n_col
                        dt_col = New DataColumn
                        If i = 0 Then
                            dt_col.ColumnName = "INDEX"
                        Else
                            If str_arr(i - 1).IndexOf("""") <> -1 Then
                                str_arr(i - 1) = Trim(str_arr(i - 1).Replace("""", ""))
                            End If
                            dt_col.ColumnName = str_arr(i - 1)
                        End If

                        dtseries.Columns.Add(dt_col)
                    Next

                ElseIf lineNum > 6 Then ' specifically for EDM800, the lineNum is assumed to start from 7
                    str_arr = str_line.Split(New Char() {","c})
                    n_col = str_arr.Length
                    dr_row = dtseries.NewRow
                    ' A data line with more fields than there are columns makes dr_row(i) throw,
                    ' which sends control to the error handler below.
                    For i = 0 To n_col
                        If i = 0 Then
                            dr_row(i) = lineNum - 7
                        Else
                            If str_arr(i - 1).IndexOf("""") <> -1 Then
                                str_arr(i - 1) = Trim(str_arr(i - 1).Replace("""", ""))
                            End If
                            dr_row(i) = str_arr(i - 1)
                        End If
                    Next
                    dtseries.Rows.Add(dr_row)
                End If

                lineNum += 1
            Loop
            FileSystem.FileClose(fileID)
        Catch ex As Exception
            ' After the message, End terminates the whole application.
            System.Windows.Forms.MessageBox.Show("Load the flight data failed!", "EzTrends", _
                    MessageBoxButtons.OK, MessageBoxIcon.Error)
            End
            Return Nothing
        End Try

        n_col = dtseries.Columns.Count
        dtseries.Columns.RemoveAt(n_col - 1)  'the last column creates some problem that is un-resolved

        dgvCsvsheet.DataSource = dtseries
        Return tmp_buf
    End Function

    ''' <summary>
    ''' The order matters. getDataIndex() sets total_rec, which sizes and bounds the loops that
    ''' follow. GetTimeData writes "*" into unreadable time cells, and GetStarIndex then collects
    ''' those rows. GetEngineCylNumber fills cylNum before CheckCHTExistence reads it through
    ''' Cyl_Num.
    ''' </summary>
    Public Sub Parsecsvsheet()
        getDataIndex()
        GetTimeData()
        GetEngineCylNumber()
        GetStarIndex()
    End Sub
    ''' <summary>
    ''' Collects the INDEX of every row whose time cell is "*"; the array is sized for total_select
    ''' - 1 of them and grows when unreadable times add more.
    ''' </summary>
    Private Sub GetStarIndex()
        ' With total_select of 1 or less, star_idx is not reallocated and keeps whatever it held
        ' before.
        If total_select > 1 Then
            ReDim star_idx(CInt(total_select - 2))
            Dim idx, rec_num As Integer
            rec_num = 0
            For idx = 0 To total_rec - 1
                If dgvCsvsheet.Item(1, idx).Value = CStr("*") Then
                    ' Grows the array by exactly one slot when more starred rows exist than
                    ' total_select - 1.
                    If rec_num > UBound(star_idx) Then ReDim Preserve star_idx(rec_num)
                    star_idx(rec_num) = CInt(dgvCsvsheet.Item(0, idx).Value)
                    rec_num += 1
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' A header exactly equal to "LE1", or ModelNum 960, marks the engine as twin. Turbines get
    ''' cylNum 0 and skip both the cylinder count and the CHT check.
    ''' </summary>
    Private Sub GetEngineCylNumber()
        Dim i, n_col As Integer
        i = 0
        n_col = dgvCsvsheet.Columns.Count
        twinEngine = False
        For i = 0 To n_col - 1
            If dgvCsvsheet.Columns(i).HeaderText = "LE1" Then twinEngine = True : Exit For
        Next
        If ModelNum = CDbl(960) Then twinEngine = True

        If isTurbine Then cylNum = 0 : Return

        Dim cyl_text As String
        cyl_text = ""
        ' Headers are joined with spaces so the substring tests can see every column at once.
        For i = 0 To n_col - 1
            cyl_text = cyl_text & dgvCsvsheet.Columns(i).HeaderText & " "
        Next


        ' Testing from E9 downwards makes the highest cylinder number present win. For example,
        ' headers E1..E6 (or LE1..LE6) give 6. If none is found, cylNum keeps its previous value
        ' after the message.
        If cyl_text.IndexOf("E9") <> -1 Then
            cylNum = 9
        ElseIf cyl_text.IndexOf("E8") <> -1 Then
            cylNum = 8
        ElseIf cyl_text.IndexOf("E7") <> -1 Then
            cylNum = 7
        ElseIf cyl_text.IndexOf("E6") <> -1 Then
            cylNum = 6
        ElseIf cyl_text.IndexOf("E5") <> -1 Then
            cylNum = 5
        ElseIf cyl_text.IndexOf("E4") <> -1 Then
            cylNum = 4
        ElseIf cyl_text.IndexOf("E3") <> -1 Then
            cylNum = 3
        ElseIf cyl_text.IndexOf("E2") <> -1 Then
            cylNum = 2
        ElseIf cyl_text.IndexOf("E1") <> -1 Then
            cylNum = 1
        Else
            System.Windows.Forms.MessageBox.Show("Don't know How many cylinders and can't plot.", "EzTrends", _
                MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
        ' Check if it's EDM730
        NoCHT = CBool(CheckCHTExistence)

    End Sub
    ''' <summary>
    ''' Joins all headers without separators and returns True when "C" followed by the cylinder
    ''' count appears nowhere. For example, 6 cylinders with no "C6" in any header gives True.
    ''' </summary>
    Private Function CheckCHTExistence()
        Dim i, n_col As Integer
        Dim b_cht As Boolean
        b_cht = False
        n_col = dgvCsvsheet.Columns.Count
        Dim ColText, str_cht As String
        ColText = ""
        str_cht = "C" & CStr(Cyl_Num)
        For i = 0 To n_col - 1
            ColText = ColText & dgvCsvsheet.Columns(i).HeaderText
        Next
        If ColText.IndexOf(str_cht) = -1 Then
            b_cht = True
        End If
        Return b_cht
    End Function
    ''' <summary>
    ''' An empty grid gives total_rec 0, and ReDim with -1 then yields a zero-length array.
    ''' </summary>
    Private Sub getDataIndex()
        Dim idx As Integer
        total_rec = CInt(dgvCsvsheet.Rows.Count)
        ReDim data_idx(total_rec - 1)
        For idx = 0 To total_rec - 1
            data_idx(idx) = CInt(dgvCsvsheet.Item(0, idx).Value)
        Next
    End Sub
    ''' <summary>
    ''' Returns the first record whose time (seconds when ShowSeconds, as the plots use) is at or
    ''' after TimeVal, or -1 when every time is earlier.
    ''' </summary>
    Public Function getDataIndex(ByVal TimeVal As Double) As Integer
        ' The scan is linear. Rows with unreadable times hold 2.0E+200, so such a row matches any
        ' TimeVal reached before it. For example, with plot times 0, 5, 10 and TimeVal 6, the
        ' result is 2.
        For i As Integer = 0 To total_rec - 1
            If TimeVal <= GetPlotTime(i) Then Return i
        Next
        Return -1 'index not found
    End Function
    ''' <summary>
    ''' Swaps the first two parts around the culture's date separator, so "13/05/21" with "/"
    ''' becomes "05/13/21", and parses again. A string with fewer than three parts is passed to
    ''' CDate unchanged.
    ''' </summary>
    Private Function ChangeDateFormat(ByVal dateString As String) As Date
        Dim separator As String
        Dim date_arr() As String
        separator = System.Threading.Thread.CurrentThread.CurrentCulture.DateTimeFormat.DateSeparator.ToString
        date_arr = dateString.Split(CChar(separator))
        Try
            dateString = date_arr(1) & separator & date_arr(0) & separator & date_arr(2)
        Catch ex As Exception

        End Try

        Return CDate(dateString)
    End Function
    Private Sub GetTimeData()
        Dim idx As Integer
        ReDim time_arr(total_rec - 1)
        ReDim time_arr_s(total_rec - 1)
        Dim dt_first, dt_xtr As Date
        ' The first successfully parsed row becomes the zero of time_arr_s. dt_first starts as
        ' Date.MinValue because a Date variable defaults to that value. For example, rows at
        ' 10:00:00 and 10:01:30 give 0 and 90.
        For idx = 0 To total_rec - 1
            Try
                Dim dif As TimeSpan
                Try
                    ' The time is parsed as it stands first. If that fails, it is retried with the
                    ' day and month swapped.
                    dt_xtr = CDate(dgvCsvsheet.Item(1, idx).Value)
                Catch ex As Exception
                    Dim tmp_str As String
                    tmp_str = CStr(dgvCsvsheet.Item(1, idx).Value)
                    dt_xtr = ChangeDateFormat(tmp_str)
                End Try

                time_arr(idx) = CDbl(dt_xtr.ToOADate)
                If dt_first = Date.MinValue Then
                    dt_first = CDate(dt_xtr)
                    time_arr_s(idx) = 0
                Else
                    dif = CDate(dt_xtr).Subtract(dt_first)
                    time_arr_s(idx) = GetSeconds(dif)
                End If
            Catch ex1 As Exception
                time_arr(idx) = 2.0E+200
                time_arr_s(idx) = 2.0E+200
                dgvCsvsheet.Item(1, idx).Value = CStr("*")
            End Try

        Next

    End Sub
    ''' <summary>
    ''' Sums the whole-unit components and drops the milliseconds. For example, 1 day 2 h 3 min 4.9
    ''' s gives 93784.
    ''' </summary>
    Private Function GetSeconds(ByVal dif As TimeSpan) As Double
        Dim s As Double
        s = dif.Days * 24 * 3600 + dif.Hours * 3600 + dif.Minutes * 60 + dif.Seconds
        Return s
    End Function
    ''' <summary>
    ''' GetTimeS holds whole seconds, so the total is a whole number of seconds between the first and
    ''' last rows.
    ''' </summary>
    Public Function CalculateTotalSeconds() As Long
        ' When row 0's time was readable, GetTimeS(0) is 0, so the result is just the last row's
        ' offset. For example, a last offset of 3600 returns 3600.
        Dim secs, last_idx, first_idx As Integer
        last_idx = CInt(GetTotalRec)
        first_idx = CInt(GetTimeS(0))
        secs = CInt(GetTimeS(last_idx - 1)) - first_idx
        Return secs
    End Function
    ''' <summary>
    ''' The search starts at column 2, which skips INDEX and the time column. The MARK column is
    ''' decoded from symbols, and any other column is read as numbers. With no rows, the returned
    ''' struct is the default one: exist False and title unset.
    ''' </summary>
    Public Function GetColData(ByVal data_title As String) As data_struct
        Dim n_col, i, n_row As Integer

        n_col = dgvCsvsheet.Columns.Count
        Dim dat_str As New data_struct

        n_row = dgvCsvsheet.Rows.Count
        If n_row = 0 Then Return dat_str
        dat_str.exist = False
        dat_str.title = data_title
        For i = 2 To n_col - 1
            If dgvCsvsheet.Columns(i).HeaderText = data_title Then
                dat_str.exist = True
                ReDim dat_str.data(n_row - 1)
                If Not data_title = "MARK" Then
                    dat_str.data = readDataFromcsvsheet(data_title)

                Else
                    dat_str.data = readMarkFromcsvsheet(data_title)


                End If
                dat_str.max = CDbl(calMaxData(dat_str.data))
                Exit For
            End If
        Next
        Return dat_str
    End Function
    ''' <summary>
    ''' Ignores 2.0E+200 entries. For example [3, 2.0E+200, 7] gives 7. An array that is empty or
    ''' all sentinel returns 2.0E+200 itself.
    ''' </summary>
    Private Function calMaxData(ByVal data_arr() As Double)
        Dim data_len As Integer
        data_len = data_arr.Length
        Dim i As Long
        Dim max_data As Double
        max_data = -2.0E+200
        For i = 0 To data_len - 1
            If data_arr(CInt(i)) = 2.0E+200 Then Continue For
            max_data = Math.Max(max_data, data_arr(CInt(i)))
        Next
        If max_data = -2.0E+200 Then max_data = 2.0E+200
        Return max_data
    End Function
    ''' <summary>
    ''' Cells that CDbl cannot convert become 2.0E+200, so one bad value does not stop the column.
    ''' If no header matches, every entry stays 0.
    ''' </summary>
    Private Function readDataFromcsvsheet(ByVal col_title) As Double()
        Dim n_col, i, j, n_row As Integer

        n_col = dgvCsvsheet.Columns.Count
        n_row = dgvCsvsheet.Rows.Count
        Dim dat_list(n_row - 1) As Double

        For i = 0 To n_col - 1
            If dgvCsvsheet.Columns(i).HeaderText = col_title Then
                For j = 0 To n_row - 1

                    Try
                        'For EDM800 and smaller
                        dat_list(j) = CDbl(dgvCsvsheet.Item(i, j).Value)

                    Catch ex As Exception
                        dat_list(j) = 2.0E+200

                    End Try
                Next
                Exit For
            End If
        Next
        Return dat_list
    End Function

    ''' <summary>
    ''' Maps mark symbols to codes: X → 1, [ → 2, ] → 3, &lt; → 4, &gt; → 5. Empty or any other text
    ''' gives 0.
    ''' </summary>
    Private Function readMarkFromcsvsheet(ByVal col_title As String) As Double()
        Dim n_col, i, j, n_row As Integer

        n_col = dgvCsvsheet.Columns.Count
        n_row = dgvCsvsheet.Rows.Count
        Dim dat_list(n_row - 1) As Double
        Dim tmp_str As String
        For i = 0 To n_col - 1
            If dgvCsvsheet.Columns(i).HeaderText = col_title Then
                For j = 0 To n_row - 1
                    tmp_str = CStr(dgvCsvsheet.Item(i, j).Value)

                    Select Case tmp_str
                        Case ""
                            dat_list(j) = CDbl(0)
                        Case "X"
                            dat_list(j) = CDbl(1)
                        Case "<"
                            dat_list(j) = CDbl(4)
                        Case ">"
                            dat_list(j) = CDbl(5)
                        Case "["
                            dat_list(j) = CDbl(2)
                        Case "]"
                            dat_list(j) = CDbl(3)
                        Case Else
                            dat_list(j) = CDbl(0)
                    End Select

                Next
                Exit For
            End If
        Next
        Return dat_list
    End Function
    ''' <summary>
    ''' Returns data_structs in a fixed order: cylNum entries from the first block, then cylNum from
    ''' the second block, then up to two optional channels that are added only when they exist. For
    ''' example, cylNum 6 with "main" gives single_var 0..5, then 9..14, then 18 and 19. An unknown
    ''' type string returns an empty list.
    ''' </summary>
    Public Function GetPlotDataSeries(ByVal type As String) As ArrayList
        Dim i, num_cyl As Integer
        num_cyl = 0
        Dim arr_list As New ArrayList


        ' cylNum 0 is the turbine case from GetEngineCylNumber. It always yields four entries,
        ' from single_var 40..43 or twin_var 36..39 / 78..81.
        If cylNum = 0 Then
            num_cyl = 4 'Lycoming only got four cylinders
            For i = 0 To num_cyl - 1
                Select Case type


                    Case "main"
                        arr_list.Add(Me.single_var(40 + i))

                    Case "left" 'LCHT T EGT
                        arr_list.Add(Me.twin_var(36 + i))
                    Case "right" 'RCHT T EGT
                        arr_list.Add(Me.twin_var(78 + i))
                End Select
            Next
        Else
            For i = 0 To cylNum - 1
                Select Case type
                    Case "main" 'CHT EGT

                        arr_list.Add(Me.single_var(0 + i))
                    Case "left" 'LCHT  EGT 
                        arr_list.Add(Me.twin_var(0 + i))
                    Case "right" 'RCHT  EGT 
                        arr_list.Add(Me.twin_var(42 + i))
                End Select
            Next
            For i = cylNum To cylNum * 2 - 1
                Select Case type

                    Case "main" 'TIT T
                        arr_list.Add(Me.single_var(9 + i - cylNum))
                    Case "left" 'LTIT T
                        arr_list.Add(Me.twin_var(9 + i - cylNum))
                    Case "right" 'RTIT T
                        arr_list.Add(Me.twin_var(51 + i - cylNum))
                End Select
            Next
            Select Case type

                Case "main"
                    If Me.single_var(18).exist Then arr_list.Add(Me.single_var(18))
                    If Me.single_var(19).exist Then arr_list.Add(Me.single_var(19))
                Case "left"
                    If Me.twin_var(18).exist Then arr_list.Add(Me.twin_var(18)) 'VPOR
                    If Me.twin_var(19).exist Then arr_list.Add(Me.twin_var(19)) 'oat
                Case "right"
                    If Me.twin_var(60).exist Then arr_list.Add(Me.twin_var(60)) ' VPOR
                    If Me.twin_var(61).exist Then arr_list.Add(Me.twin_var(61)) ' FF
            End Select
        End If
        Return arr_list
    End Function
    ''' <summary>
    ''' The clicked row index, which is -1 for a header click, is passed unchanged to the graph
    ''' cursor and to MainForm.MoveSimulators.
    ''' </summary>
    Private Sub dgvCsvsheet_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvCsvsheet.CellClick
        Dim row_idx As Integer
        row_idx = CInt(e.RowIndex)
        ChangeGraphCursorPosition(row_idx)
        MainForm.MoveSimulators(row_idx)
    End Sub
    ''' <summary>
    ''' Returns the first row whose time (seconds with ShowSeconds) equals x_value, or the row just after the interval holding
    ''' it; with no match the result is row 0. When AddFlight is set, x_value is taken as the row
    ''' index, rounded.
    ''' </summary>
    Public Function highlightCsvsheetByvalue(ByVal x_value As Double) As Integer
        ' idx starts at 0, which is why an unmatched x_value selects row 0.
        Dim i, idx, rec_count As Integer

        rec_count = Me.dgvCsvsheet.Rows.Count
        If Not AddFlight Then
            For i = 0 To rec_count - 1
                If RawData1.GetPlotTime(i) = x_value Then
                    idx = i
                    Exit For
                ElseIf i < rec_count - 1 AndAlso RawData1.GetPlotTime(i) <= x_value AndAlso RawData1.GetPlotTime(i + 1) >= x_value Then
                    idx = i + 1
                    Exit For
                End If
            Next
        Else

            ' Convert.ToInt64 rounds half to even, so 2.5 selects row 2 and 3.5 selects row 4.
            idx = CInt(Convert.ToInt64(x_value))
        End If

        'get the row
        HighlightDataRow(idx)
        Return idx
    End Function
End Class
End Namespace
