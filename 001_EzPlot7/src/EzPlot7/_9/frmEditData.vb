Namespace EzPlot7._9
Public Class frmEditData

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Sub btCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btCancel.Click
        Me.Close()
    End Sub

    Private Sub btOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btOK.Click
        ' Min and Max let the user enter the two ends in either order.
        Dim I1 As Long = System.Convert.ToInt64(Math.Min(Idx1.Value, Idx2.Value))
        Dim I2 As Long = System.Convert.ToInt64(Math.Max(Idx1.Value, Idx2.Value))
        Dim r As System.Windows.Forms.DialogResult

        If I1 = I2 Then
            r = System.Windows.Forms.MessageBox.Show("Index " & I1 & " data will be deleted.", "EzTrends Warning", System.Windows.Forms.MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Exclamation)
        Else
            r = System.Windows.Forms.MessageBox.Show("Index " & I1 & " to Index " & I2 & " data will be deleted.", "EzTrends Warning", System.Windows.Forms.MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Exclamation)
        End If

        If r = System.Windows.Forms.DialogResult.Yes Then
            DataEdited = True

            MainForm.menuSummary.Enabled = False

            Application.DoEvents()
            Me.TopMost = True
            Me.Hide()
            MainForm.Cursor = System.Windows.Forms.Cursors.WaitCursor

            editCsvsheet(I1, I2)

            ' re-parse the csv sheet as the rawData data structure has been changed
            RawData1.Parsecsvsheet()

            ' This reads the row count from the edited sheet, so it must run after editCsvsheet
            ' and before the graphs are redrawn.
            getDataValues(I1, I2)
            Graph1.Plot()

            OptionGraph1.initPlot()

            MainForm.Cursor = System.Windows.Forms.Cursors.Default
        End If
        Me.Close()
    End Sub


    Private Sub getDataValues(ByVal start_idx As Long, ByVal end_idx As Long)
        Dim i As Integer
        Dim d As DrawData.data_struct
        Dim twin As Boolean

        If RawData1.isTwin Then
            twin = True
        Else
            twin = False
        End If

        ' read in the col data from the csvsheet
        If twin Then
            For i = 0 To 89
                Me.Cursor = Cursors.WaitCursor
                d = getColData(Twin_Title(i))
                RawData1.rawData_struct(i) = d
                Application.DoEvents()
                Me.Cursor = Cursors.Default
                Me.Refresh()
            Next
        Else
            For i = 0 To 56
                Me.Cursor = Cursors.WaitCursor
                d = getColData(Single_Title(i))
                RawData1.rawData_struct(i) = d
                Application.DoEvents()
                Me.Cursor = Cursors.Default
                Me.Refresh()
            Next
        End If
    End Sub

    Private Function getColData(ByVal data_title As String) As DrawData.data_struct
        Dim idx As Integer
        Dim d As DrawData.data_struct

        Dim no_of_row As Integer = RawData1.csvsheet.ActiveSheet.UsedRange.Rows.Count
        Dim row_idx As Long

        ' search for the position of the data_title
        For idx = 2 To 51
            ' if the data is found
            If RawData1.csvsheet.ActiveSheet.Range(Col_Header(idx) & "1").Value = data_title Then
                d.exist = True
                d.title = data_title
                ' There is one slot per data row, with the header row left out.
                ReDim d.data(no_of_row - 2)

                For row_idx = 0 To no_of_row - 2

                    d.data(row_idx) = readDataFromcsvSheet(Col_Header(idx), row_idx + 2)

                Next

                d.max = calMaxData(d.data)

                Exit For
            Else
                ' If no header in the searched columns matches, the title is returned with exist =
                ' False and no data.
                d.exist = False
            End If
        Next

        getColData = d
    End Function

    Private Function readDataFromcsvSheet(ByVal col_title As String, ByVal idx As Long) As Double
        Try
            readDataFromcsvSheet = RawData1.csvsheet.ActiveSheet.Range(col_title & idx).Value
        Catch ex As Exception
            ' An unreadable cell becomes the 2.0E+200 marker, which calMaxData skips.
            readDataFromcsvSheet = 2.0E+200
        End Try
    End Function

    Private Function calMaxData(ByVal data_arr() As Double)
        Dim no_of_row As Integer = RawData1.csvsheet.ActiveSheet.UsedRange.Rows.Count
        Dim row_idx As Long
        Dim max_data As Double

        max_data = -2.0E+200

        For row_idx = 0 To no_of_row - 2
            If data_arr(row_idx) <> 2.0E+200 Then
                max_data = Math.Max(max_data, data_arr(row_idx))
            End If
        Next

        ' If no cell held a usable value, the maximum is also set to the 2.0E+200 marker.
        If max_data = -2.0E+200 Then
            max_data = 2.0E+200
        End If

        calMaxData = max_data
    End Function

    Private Sub editCsvsheet(ByVal idx1 As Long, ByVal idx2 As Long)
        Dim i As Long

        ' The sheet stays unprotected only while rows are deleted and renumbered.
        RawData1.csvsheet.ActiveSheet.Protection.Enabled = False
        AllowCopy = True

        ' Data index n sits on sheet row n + 2, since row 1 holds the headers. Indexes 3 to 5
        ' delete three rows starting at row 5.
        RawData1.csvsheet.ActiveSheet.Range("a" & idx1 + 2).DeleteRows(CInt(idx2 - idx1 + 1))

        AllowCopy = False

        ' Renumber column A from row 2 so the remaining rows again run 0, 1, 2, … without gaps.
        For i = 2 To RawData1.csvsheet.ActiveSheet.UsedRange.Rows.Count
            RawData1.csvsheet.ActiveSheet.Range("a" & i).Value = (i - 2).ToString
        Next

        RawData1.csvsheet.ActiveSheet.Protection.Enabled = True
        RawData1.csvsheet.ActiveSheet.Range("a1").Select()
    End Sub

    Private Sub frmEditData_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Row 1 is the header and indexes start at 0. With 11 used rows there are 10 data rows, so
        ' the highest index is 9.
        Dim rowNo As Long = RawData1.csvsheet.ActiveSheet.UsedRange.Rows.Count - 2

        Idx1.Maximum = rowNo
        Idx1.Minimum = 0
        Idx2.Maximum = rowNo
        Idx2.Minimum = 0
    End Sub
End Class
End Namespace
