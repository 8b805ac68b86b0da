' Builds read-only summary tables from the column data held by RawData1's CSV grid and binds them
' to DataGridViews. FillSummary turns each selected source column into MIN, AVG and MAX rows, a
' LIMITS row and two percent-of-limit rows. FillDelta then reads the AVG row of such a summary
' grid and lists how far each cylinder's "EGT" and "CHT" average is from the mean of all
' cylinders. The two RGB_selection overloads write a colour into the shared module fields R, G and
' B, so callers must read those fields right after the call. ConvertPercenttoDouble turns a
' percent string back into a fraction.
Option Strict Off
Option Explicit On
Namespace EzTrends
    Module modSummary

        Public Summary1 As FormSummary
        Public SummaryTwin1 As FormSummaryTwin
        ''' <summary>
        ''' Fahrenheit and Celsius pairs. For example 1650 F is (1650-32)*5/9 = 898.9, stored as
        ''' 899, and 450 F is 232. DIF and CLD are differences, so only the 5/9 applies: 300 F is 167.
        ''' </summary>
        Const EGTLIMITF = 1650
        Const CHTLIMITF = 450
        Const OILLIMITF = 230
        Const DIFLIMITF = 300
        Const CLDLIMITF = -60
        Const CHTLOWF = 150
        Const EGTLIMITC = 899
        Const CHTLIMITC = 232
        Const OILLIMITC = 110
        Const DIFLIMITC = 167
        Const CLDLIMITC = -33
        Const CHTLOWC = 66
        ''' <summary>
        ''' Output fields shared by both RGB_selection overloads; each call overwrites all three.
        ''' </summary>
        Public R As Integer
        Public G As Integer
        Public B As Integer
        Public colorValue As Integer
        ''' <summary>
        ''' Reads the shared colorValue rather than a parameter. Select Case takes the first clause
        ''' that matches, so 0 gives 255,255,255, any positive value gives 128,0,0 and any negative
        ''' value gives 0,0,153.
        ''' </summary>
        Public Sub RGB_selection()
            'INPUT VALUE WILL RETURN RGB VALUES

            Select Case colorValue
                Case 0 To 0
                    R = 255 : G = 255 : B = 255
                Case 0 To 0
                    R = 204 : G = 51 : B = 153
                Case 0 To 0
                    R = 255 : G = 0 : B = 102
                Case 0 To 0
                    R = 255 : G = 51 : B = 0
                Case 0 To 0
                    R = 255 : G = 0 : B = 0
                Case Is >= 0
                    R = 128 : G = 0 : B = 0
                Case 0 To 0
                    R = 255 : G = 255 : B = 255
                Case 0 To 0
                    R = 153 : G = 204 : B = 255
                Case 0 To 0
                    R = 102 : G = 153 : B = 255
                Case 0 To 0
                    R = 51 : G = 51 : B = 255
                Case 0 To 0
                    R = 0 : G = 0 : B = 204
                Case Is < 0
                    R = 0 : G = 0 : B = 153
            End Select

        End Sub
        ''' <summary>
        ''' Rebuilds osheet's data source from scratch on every call. The type argument "left" keeps
        ''' the columns before the one headed "RE1", "right" keeps that column and those after it,
        ''' and any other value keeps every column from index 2 on. The blank label column and the
        ''' LIMITS and percent rows depend on dt's column positions, so the column order of the
        ''' source grid matters.
        ''' </summary>
        Public Sub FillSummary(ByRef osheet As DataGridView, Optional ByVal type As String = "")

            Dim i, j, Index1, k, n, cylnum_cnt_data, colIndex, startCol, endCol As Integer
            Dim Index_1, Limit_r, Dif_limit, Cld_limit As Integer
            Dim max_val, min_val, avg_val As Integer
            Dim start_col_item As String = ""

            ' Without PlotCSV the limits come from NewDecomp and Dif_limit and Cld_limit stay 0,
            ' which is harmless because they are read only in the PlotCSV branches below.
            If Not PlotCSV Then
                Limit_r = NewDecomp.Get_EgtLimit()

                ' A returned value whose text contains "-999" falls back to the Fahrenheit EGT
                ' constant.
                If Convert.ToString(Limit_r).IndexOf("-999") <> -1 Then
                    Limit_r = EGTLIMITF

                End If

                Index1 = NewDecomp.Get_ChtLimit()
                Index_1 = NewDecomp.Get_OilLimit

                n = NewDecomp.Get_BatLimit

            Else

                ' With PlotCSV, EngUnit "F" selects the Fahrenheit set; any other value selects
                ' the Celsius set.
                If EngUnit = "F" Then
                    Limit_r = EGTLIMITF
                    Index1 = CHTLIMITF
                    Dif_limit = DIFLIMITF
                    Cld_limit = CLDLIMITF
                    Index_1 = OILLIMITF
                Else
                    Limit_r = EGTLIMITC
                    Index1 = CHTLIMITC
                    Dif_limit = DIFLIMITC
                    Cld_limit = CLDLIMITC
                    Index_1 = OILLIMITC

                End If

            End If

            Dim dt As New DataTable

            Dim dc As DataColumn

            colIndex = RawData1.dgvCsvsheet.Columns.Count

            ' A trailing "MARK" column is left out of the summary.
            If RawData1.dgvCsvsheet.Columns.Item(colIndex - 1).HeaderText = "MARK" Then
                endCol = colIndex - 2
            Else
                endCol = colIndex - 1
            End If

            ' Source columns 0 and 1 are never summarised.
            startCol = 2

            Select Case type

                Case "left"
                    For i = startCol To endCol
                        If RawData1.dgvCsvsheet.Columns.Item(i).HeaderText = "RE1" Then
                            endCol = i - 1
                            Exit For
                        End If
                    Next i

                Case "right"

                    For i = startCol To endCol

                        If RawData1.dgvCsvsheet.Columns.Item(i).HeaderText = "RE1" Then
                            startCol = i
                            Exit For
                        End If

                    Next i

            End Select


            ' Column 0 holds the row labels, so data column k of dt maps to source column startCol
            ' + k - 1.
            dc = New DataColumn
            dc.ColumnName = ""
            dt.Columns.Add(dc)


            For i = startCol To endCol

                ' DataTable rejects a duplicate column name by throwing, so a repeated header is
                ' silently dropped and later columns shift left by one.
                Try
                    dc = New DataColumn

                    dc.ColumnName = RawData1.dgvCsvsheet.Columns.Item(i).HeaderText

                    dt.Columns.Add(dc)
                Catch ex As Exception

                End Try


            Next

            colIndex = dt.Columns.Count

            ' Used as a position boundary: dt columns 1 to Cyl_Num count as the first cylinder
            ' group and the next Cyl_Num columns as the second.
            cylnum_cnt_data = RawData1.Cyl_Num

            ' Eight rows: 0 MIN, 1 AVG, 2 MAX, 4 LIMITS, 6 AVG in%, 7 MAX in%. Rows 3 and 5 match
            ' no case, so their cells end up blank as spacers.
            For j = 0 To 7

                Dim dr As DataRow = dt.NewRow()


                For k = 0 To colIndex - 1

                    If k = 0 Then


                        Select Case j

                            Case 0

                                dr.Item(k) = "MIN"
                            Case 1

                                dr.Item(k) = "AVG"
                            Case 2

                                dr.Item(k) = "MAX"
                            Case 4

                                dr.Item(k) = "LIMITS"
                            Case 6

                                dr.Item(k) = "AVG in%"
                            Case 7

                                dr.Item(k) = "MAX in%"


                        End Select

                    Else
                        start_col_item = dt.Columns.Item(k).ColumnName

                        ' The column data is fetched and all three statistics are recomputed for
                        ' every row j, even though each row uses at most one of them.
                        Dim ncol_data As DrawData.data_struct = RawData1.GetColData(start_col_item)

                        ' A failed statistic is replaced by its sentinel, 10000 for MIN and AVG
                        ' and -10000 for MAX. The rows below turn a sentinel into a blank cell.
                        Try
                            max_val = Convert.ToInt32(ncol_data.max)

                        Catch ex As Exception
                            max_val = -10000
                        End Try

                        Try
                            min_val = Convert.ToInt32(calMinData(ncol_data.data))

                        Catch ex As Exception
                            min_val = 10000
                        End Try

                        Try
                            avg_val = Convert.ToInt32(calAvgData(ncol_data.data))

                        Catch ex As Exception
                            avg_val = 10000
                        End Try

                        Try
                            Select Case j

                                Case 0

                                    dr.Item(k) = min_val

                                    If min_val = 10000 Then
                                        dr.Item(k) = DBNull.Value
                                    End If
                                Case 1

                                    dr.Item(k) = avg_val
                                    If avg_val = 10000 Then
                                        dr.Item(k) = DBNull.Value

                                    End If
                                Case 2

                                    dr.Item(k) = max_val
                                    If max_val = -10000 Then
                                        dr.Item(k) = DBNull.Value
                                    End If
                                Case 4

                                    ' The first branch already claims k = Cyl_Num, so with 6
                                    ' cylinders columns 1 to 6 get Limit_r and columns 7 to 12 get
                                    ' Index1. After these, name matches decide the cell, and
                                    ' anything unmatched is left empty.
                                    If k >= 1 And k <= cylnum_cnt_data Then

                                        dr.Item(k) = Limit_r

                                    ElseIf k >= cylnum_cnt_data And k <= cylnum_cnt_data * 2 Then

                                        dr.Item(k) = Index1

                                    ElseIf start_col_item.IndexOf("T1") <> -1 Or start_col_item.IndexOf("T2") <> -1 Then

                                        dr.Item(k) = Limit_r
                                    ElseIf start_col_item.IndexOf("OIL") <> -1 Then
                                        dr.Item(k) = Index_1
                                    Else

                                        dr.Item(k) = DBNull.Value

                                    End If

                                    ' These checks run after the position checks and overwrite
                                    ' them, so a "BAT", "DIF" or "CLD" column gets its own limit
                                    ' whatever its position.
                                    If Not PlotCSV Then

                                        If start_col_item.IndexOf("BAT") <> -1 Then

                                            dr.Item(k) = n
                                        End If

                                    Else

                                        If start_col_item.IndexOf("DIF") <> -1 Then
                                            dr.Item(k) = Dif_limit

                                        ElseIf start_col_item.IndexOf("CLD") <> -1 Then
                                            dr.Item(k) = Cld_limit
                                        End If

                                    End If


                                ' Percent rows divide the already stored AVG (row 1) or MAX (row
                                ' 2) cell by the same limit the LIMITS row chose. For example, an
                                ' AVG of 1400 against a limit of 1650 gives 1400/1650*100 = 84.85,
                                ' which rounds to 85.
                                Case 6

                                    If k >= 1 And k <= cylnum_cnt_data Then
                                        dr.Item(k) = Math.Round((Convert.ToInt32(dt.Rows(1).Item(k)) / Limit_r * 100), 0)

                                    ElseIf k > cylnum_cnt_data And k <= cylnum_cnt_data * 2 Then
                                        dr.Item(k) = Math.Round((Convert.ToInt32(dt.Rows(1).Item(k)) / Index1 * 100), 0)

                                    ElseIf start_col_item.IndexOf("T1") <> -1 Or start_col_item.IndexOf("T2") <> -1 Then
                                        dr.Item(k) = Math.Round((Convert.ToInt32(dt.Rows(1).Item(k)) / Limit_r * 100), 0)

                                    ElseIf start_col_item.IndexOf("OIL") <> -1 Then
                                        dr.Item(k) = Math.Round((Convert.ToInt32(dt.Rows(1).Item(k)) / Index_1 * 100), 0)

                                    End If

                                    If Not PlotCSV Then

                                        If start_col_item.IndexOf("BAT") <> -1 Then
                                            dr.Item(k) = Math.Round((Convert.ToInt32(dt.Rows(1).Item(k)) / n * 100), 0)
                                        End If
                                    Else

                                        If start_col_item.IndexOf("DIF") <> -1 Then
                                            dr.Item(k) = Math.Round((Convert.ToInt32(dt.Rows(1).Item(k)) / Dif_limit * 100), 0)

                                        ElseIf start_col_item.IndexOf("CLD") <> -1 Then
                                            dr.Item(k) = Math.Round((Convert.ToInt32(dt.Rows(1).Item(k)) / Cld_limit * 100), 0)

                                        End If

                                    End If

                                Case 7

                                    If k >= 1 And k <= cylnum_cnt_data Then
                                        dr.Item(k) = Math.Round((Convert.ToInt32(dt.Rows(2).Item(k)) / Limit_r * 100), 0)

                                    ElseIf k > cylnum_cnt_data And k <= cylnum_cnt_data * 2 Then
                                        dr.Item(k) = Math.Round((Convert.ToInt32(dt.Rows(2).Item(k)) / Index1 * 100), 0)

                                    ElseIf start_col_item.IndexOf("T1") <> -1 Or start_col_item.IndexOf("T2") <> -1 Then
                                        dr.Item(k) = Math.Round((Convert.ToInt32(dt.Rows(2).Item(k)) / Limit_r * 100), 0)

                                    ElseIf start_col_item.IndexOf("OIL") <> -1 Then
                                        dr.Item(k) = Math.Round((Convert.ToInt32(dt.Rows(2).Item(k)) / Index_1 * 100), 0)

                                    End If

                                    If Not PlotCSV Then

                                        If start_col_item.IndexOf("BAT") <> -1 Then
                                            dr.Item(k) = Math.Round((Convert.ToInt32(dt.Rows(2).Item(k)) / n * 100), 0)

                                        End If
                                    Else

                                        If start_col_item.IndexOf("DIF") <> -1 Then
                                            dr.Item(k) = Math.Round((Convert.ToInt32(dt.Rows(2).Item(k)) / Dif_limit * 100), 0)

                                        ElseIf start_col_item.IndexOf("CLD") <> -1 Then
                                            dr.Item(k) = Math.Round((Convert.ToInt32(dt.Rows(2).Item(k)) / Cld_limit * 100), 0)

                                        End If

                                    End If
                            End Select

                        Catch ex As Exception

                            ' An empty AVG or MAX cell makes Convert.ToInt32 throw, and that
                            ' exception lands here, so the percent cell stays blank too.
                            dr.Item(k) = DBNull.Value
                        End Try

                        ' Every DBNull data cell is stored as "", which DeltaAverage and
                        ' DeltaCylinder test for.
                        If dr.Item(k) Is DBNull.Value Then
                            dr.Item(k) = ""
                        End If


                    End If

                Next
                dt.Rows.Add(dr)

            Next j

            osheet.DataSource = dt

            ' Sorting is disabled and column 0 is frozen so the row labels stay visible while
            ' scrolling.
            For i = 0 To osheet.Columns.Count - 1

                osheet.Columns(i).SortMode = DataGridViewColumnSortMode.NotSortable

                If i = 0 Then
                    osheet.Columns(i).Width = 60
                    osheet.Columns(i).Frozen = True
                Else
                    osheet.Columns(i).Width = 45
                End If
            Next

            osheet.Columns(0).HeaderText = ""

        End Sub

        ''' <summary>
        ''' sSheet must already hold a FillSummary layout. Row 1 is the AVG row, and cylinder i's
        ''' "EGT" value sits in column i and its "CHT" value in column Cyl_Num + i.
        ''' </summary>
        Public Sub FillDelta(ByRef deltaSheet As DataGridView, ByVal sSheet As DataGridView)

            Dim dTable As DataTable = New DataTable()
            Dim Cell_val_egt, Cell_val_cht As Double
            Dim i As Integer
            Dim arr(2) As String
            arr(0) = "Deltas"
            arr(1) = "EGT"
            arr(2) = "CHT"

            Dim columnArr() As String = arr


            deltaSheet.Columns.Clear()

            Dim dc As DataColumn

            For k As Integer = 0 To columnArr.Length - 1

                dc = New DataColumn

                dc.ColumnName = columnArr(k)

                dTable.Columns.Add(dc)

            Next

            ' The table gets an empty first row, then the AVERAGE row, then another empty row,
            ' then one row per cylinder.
            Dim dr As DataRow = dTable.NewRow()

            dTable.Rows.Add(dr)

            ' DeltaAverage returns formatted text, and Option Strict Off lets it convert
            ' implicitly to Double here.
            Cell_val_egt = DeltaAverage(sSheet, "EGT")
            Cell_val_cht = DeltaAverage(sSheet, "CHT")

            dr = dTable.NewRow()

            For k As Integer = 0 To columnArr.Length - 1


                Select Case k
                    Case 0
                        dr.Item(k) = "AVERAGE"
                    Case 1
                        dr.Item(k) = Cell_val_egt
                    Case 2
                        dr.Item(k) = Cell_val_cht
                End Select


            Next


            dTable.Rows.Add(dr)

            dr = dTable.NewRow()

            dTable.Rows.Add(dr)

            ' Each cylinder row is compared with the average computed above. A cylinder whose AVG
            ' cell is empty gets "".
            For i = 1 To RawData1.Cyl_Num
                dr = dTable.NewRow()
                For k As Integer = 0 To columnArr.Length - 1


                    Select Case k
                        Case 0
                            dr.Item(k) = "DELTA CYL " & Convert.ToString(i)
                        Case 1
                            dr.Item(k) = DeltaCylinder(i, Cell_val_egt, sSheet, "EGT")
                        Case 2
                            dr.Item(k) = DeltaCylinder(i, Cell_val_cht, sSheet, "CHT")
                    End Select


                Next
                dTable.Rows.Add(dr)
            Next


            deltaSheet.DataSource = dTable

            For i = 0 To deltaSheet.Columns.Count - 1

                deltaSheet.Columns(i).SortMode = DataGridViewColumnSortMode.NotSortable

                If i = 0 Then
                    deltaSheet.Columns(i).Width = 100

                Else
                    deltaSheet.Columns(i).Width = 80
                End If

            Next

        End Sub

        ''' <summary>
        ''' Gives the fractional deviation from avg as percent text. For example, 1420 against an
        ''' average of 1400 gives 20/1400 = 0.01428, which formats as "1.4 %" because the % format
        ''' multiplies by 100.
        ''' </summary>
        Private Function DeltaCylinder(ByVal cylIndex As Integer, ByVal avg As Double, ByVal ssheet As DataGridView, ByVal flag As String) As String
            Dim dell As Double
            Dim delta_avg As String


            If flag = "EGT" Then

                ' An empty summary cell returns "" at once instead of being converted.
                If Convert.ToString(ssheet.Item(cylIndex, 1).Value) = "" Then Return ""
                dell = (Convert.ToDouble(ssheet.Item(cylIndex, 1).Value) - avg) / avg

            ElseIf flag = "CHT" Then
                Dim indexC As Integer = RawData1.Cyl_Num + cylIndex
                If Convert.ToString(ssheet.Item(indexC, 1).Value) = "" Then Return ""
                dell = (Convert.ToDouble(ssheet.Item(indexC, 1).Value) - avg) / avg

            End If

            delta_avg = Format(dell, "0.# %")
            DeltaCylinder = delta_avg

        End Function

        ''' <summary>
        ''' Averages the non-empty AVG cells of one cylinder group. For example, 1400, 1420 and 1380
        ''' give 4200/3 = 1400, which formats as "1400".
        ''' </summary>
        Private Function DeltaAverage(ByVal sSheet As DataGridView, ByVal flag As String) As String


            Dim sum As Double = 0.0
            Dim cylNum As Integer = RawData1.Cyl_Num
            Dim cnt As Integer = 0
            Dim i As Integer
            If flag = "EGT" Then
                For i = 1 To cylNum
                    If Convert.ToString(sSheet.Item(i, 1).Value) <> "" Then
                        sum = sum + Convert.ToInt32(sSheet.Item(i, 1).Value)
                        cnt += 1
                    End If
                Next

            ElseIf flag = "CHT" Then

                For i = cylNum + 1 To 2 * cylNum
                    If Convert.ToString(sSheet.Item(i, 1).Value) <> "" Then
                        sum = sum + Convert.ToInt32(sSheet.Item(i, 1).Value)
                        cnt += 1
                    End If
                Next

            End If

            ' cnt counts only non-empty cells, so a cylinder without data does not pull the mean
            ' down.
            sum /= cnt

            DeltaAverage = Format(sum, "#.##")

        End Function

        ''' <summary>
        ''' Skips elements equal to 2.0E+200. The result starts at 10000, so with no usable element,
        ''' or only values of 10000 or more, it returns 10000, which FillSummary treats as missing.
        ''' </summary>
        Private Function calMinData(ByVal data_arr() As Double) As Double
            Dim minData As Double = 10000

            For i As Long = 0 To data_arr.Length - 1

                If data_arr(i) = 2.0E+200 Then

                    Continue For
                End If
                minData = Math.Min(minData, data_arr(i))

            Next

            Return minData


        End Function

        ''' <summary>
        ''' Elements equal to 2.0E+200 are excluded from both the sum and the divisor.
        ''' </summary>
        Private Function calAvgData(ByVal data_arr() As Double) As Double
            Dim avgData As Double = 0, i As Long, count As Long = 0

            For i = 0 To data_arr.Length - 1

                If data_arr(i) = 2.0E+200 Then

                    count += 1
                    Continue For
                End If
                avgData += data_arr(i)

            Next

            ' With an empty array, or one where every element is skipped, this is 0/0 = NaN.
            ' Convert.ToInt32 then throws in FillSummary, and the cell becomes blank.
            avgData = avgData / (data_arr.Length - count)

            Return avgData
        End Function

        ''' <summary>
        ''' Maps a fractional delta to a colour band 0.02 wide, reds for positive and blues for
        ''' negative. The first matching clause wins, so a boundary such as 0.02 falls in the lower
        ''' band (white), 0.05 gives 255,0,102 and -0.05 gives 102,153,255.
        ''' </summary>
        Public Sub RGB_selection(ByVal Col As Object)
            'INPUT VALUE WILL RETURN RGB VALUES

            Select Case Col
                Case 0 To 0.02
                    R = 255 : G = 255 : B = 255
                Case 0.02 To 0.04
                    R = 204 : G = 51 : B = 153
                Case 0.04 To 0.06
                    R = 255 : G = 0 : B = 102
                Case 0.06 To 0.08
                    R = 255 : G = 51 : B = 0
                Case 0.08 To 0.1
                    R = 255 : G = 0 : B = 0
                Case Is >= 0.1
                    R = 128 : G = 0 : B = 0
                Case -0.02 To 0
                    R = 255 : G = 255 : B = 255
                Case -0.04 To -0.02
                    R = 153 : G = 204 : B = 255
                Case -0.06 To -0.04
                    R = 102 : G = 153 : B = 255
                Case -0.08 To -0.06
                    R = 51 : G = 51 : B = 255
                Case -0.1 To -0.08
                    R = 0 : G = 0 : B = 204
                Case Is < -0.1
                    R = 0 : G = 0 : B = 153
            End Select

        End Sub

        ''' <summary>
        ''' Empty text gives 0. Otherwise the last character is dropped, the rest trimmed and
        ''' divided by 100. For example, "1.4 %" becomes "1.4", which becomes 0.014.
        ''' </summary>
        Public Function ConvertPercenttoDouble(ByVal str As String) As Double
            If str = "" Then Return 0
            str = Trim(str.Substring(0, str.Length - 1))

            Return Convert.ToDouble(str) / 100
        End Function

    End Module
End Namespace
