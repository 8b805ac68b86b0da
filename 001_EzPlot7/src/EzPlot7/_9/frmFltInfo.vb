' Shows the Flt_Info, Crew and Weather of the flights whose IDs are in Flt_File_ID_Arr and lets
' the user edit Crew and Weather. On load the form points cnEzTrendsDB at the .mdb file in the
' startup folder, then FillDataGrid copies the matching rows into a three-column display table. It
' also records each row's Flt_File_ID in GridFltFileID, in the same order as the table. Saving
' walks the table by index and writes each row back under the ID at that index, so the two must
' stay aligned. updateSummary is cleared on load and set when a save changes at least one record.
Option Strict Off
Option Explicit On

Namespace EzPlot7._9
Public Class frmFltInfo

    ' The Flt_File_ID of each row of the grid's table, in the table's row order.
    Private GridFltFileID As New List(Of Object)

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Private Sub FillDataGrid()

        Dim i As Integer
        Dim dsFLTINFO As dsFLTFILE = New dsFLTFILE()
        Dim sql As String = "select Flt_Info, Crew, Weather, Flt_File_ID from FLTFILE where "
        ' Builds one OR clause per ID, with no OR after the last one; for IDs {5, 9} the filter
        ' becomes "Flt_File_ID = 5 or Flt_File_ID = 9".
        For i = 0 To UBound(Flt_File_ID_Arr, 1)

            If i <> UBound(Flt_File_ID_Arr, 1) Then 'if not last val
                sql = sql & "Flt_File_ID = " & Flt_File_ID_Arr(i) & " or "
            Else
                sql = sql & "Flt_File_ID = " & Flt_File_ID_Arr(i)
            End If
        Next

        Try
            daFLTFILE.SelectCommand.CommandText = sql
            daFLTFILE.Fill(dsFLTINFO)

        Catch err As Exception
            MessageBox.Show(err.Message, "EzTrends", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try


        'create table to display

        Dim TempTable As DataTable = New DataTable("InfoData")
        Dim ColNames() As String = {"Flt_Info", "Crew", "Weather"}

        ' Add columns to the DataTable.
        Dim loopCounter As Integer
        ' Only the three display columns are added; the ID is kept outside the table in a parallel
        ' list.
        For loopCounter = 0 To 2
            Dim col As DataColumn = New DataColumn()
            col.ColumnName = ColNames(loopCounter)
            TempTable.Columns.Add(col)
        Next
        Dim RowFltFileID As New List(Of Object)

        Dim FltInfoRow As dsFLTFILE.FLTFILERow

        Try
            For Each FltInfoRow In dsFLTINFO.FLTFILE.Rows

                Dim Row As DataRow = TempTable.NewRow()
                Row(ColNames(0)) = FltInfoRow.Flt_Info

                ' The typed row property throws when the column holds DBNull, so an empty string
                ' is shown instead.
                Try
                    Row(ColNames(1)) = FltInfoRow.Crew
                Catch c As Exception
                    Row(ColNames(1)) = ""
                Finally

                End Try
                Try
                    Row(ColNames(2)) = FltInfoRow.Weather
                Catch w As Exception
                    Row(ColNames(2)) = ""
                Finally

                End Try

                TempTable.Rows.Add(Row)
                ' Added right after its row so index k of the list matches row k of the table.
                RowFltFileID.Add(FltInfoRow("Flt_File_ID"))
            Next
        Catch ex As Exception
            MessageBox.Show(ex.Message, "EzTrends", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' Leaves before the DataSource and GridFltFileID are replaced, so the grid keeps its
            ' previous contents.
            Exit Sub
        End Try

        dgFltInfo.DataSource = TempTable
        ' Replaced only after the whole loop succeeds, together with the DataSource, keeping rows
        ' and IDs in step.
        GridFltFileID = RowFltFileID
        'adjust the column styles

        formatColumnWidth(ColNames)


    End Sub


    Private Sub formatColumnWidth(ByVal col_name() As String)

        dgFltInfo.TableStyles.Clear()
        Dim NumCol As Integer = UBound(col_name)
        Dim TextCol(NumCol) As DataGridTextBoxColumn

        Dim ts As New DataGridTableStyle()
        ' Must equal the DataTable's name ("InfoData"), or the grid ignores this style and falls
        ' back to default columns.
        ts.MappingName = "InfoData"
        Dim i As Integer
        For i = 0 To NumCol
            TextCol(i) = New DataGridTextBoxColumn()
            TextCol(i).HeaderText = col_name(i)
            TextCol(i).MappingName = col_name(i)
            ' Flt_Info gets 220, Crew gets 80, and any other column, here Weather, gets 170.
            If col_name(i) = "Flt_Info" Then
                TextCol(i).Width = 220
            ElseIf col_name(i) = "Crew" Then
                TextCol(i).Width = 80
            Else
                TextCol(i).Width = 170
            End If

            ts.GridColumnStyles.Add(TextCol(i))
        Next

        ts.RowHeadersVisible = False
        dgFltInfo.TableStyles.Add(ts)

    End Sub


    Private Sub savetoFLTFILE()

        'save the Crew and Weather into FLTFILE based on the Flt_File_ID
        Dim DBTest As DataTable = New DataTable()
        Dim crewstring(), Weatherstring() As String 'to hold the text
        Dim rows_affected As Integer
        DBTest = dgFltInfo.DataSource
        Dim numflight As Integer = DBTest.Rows.Count
        Dim k As Integer
        ReDim crewstring(numflight - 1)
        ReDim Weatherstring(numflight - 1)

        ' Row k is written back to the Flt_File_ID read with it (GridFltFileID).
        For k = 0 To numflight - 1

            ' Items 1 and 2 are the Crew and Weather columns, in the order FillDataGrid created
            ' them.
            crewstring(k) = DBTest.Rows(k).Item(1)
            Weatherstring(k) = DBTest.Rows(k).Item(2)

            Try
                ' The connection is opened and closed once per row, so one failing row is reported
                ' and the rest are still tried.
                cnEzTrendsDB.Open()
                daFLTFILE.UpdateCommand.CommandText = "update FLTFILE set Crew = ?, Weather = ? where Flt_File_ID = ?"
                daFLTFILE.UpdateCommand.Parameters.Clear()
                ' The OLE DB parameters are matched to the ? marks by position, not by name, so
                ' they must be added as Crew, Weather, ID.
                daFLTFILE.UpdateCommand.Parameters.AddWithValue("Crew", crewstring(k))
                daFLTFILE.UpdateCommand.Parameters.AddWithValue("Weather", Weatherstring(k))
                daFLTFILE.UpdateCommand.Parameters.AddWithValue("Flt_File_ID", GridFltFileID(k))
                rows_affected = daFLTFILE.UpdateCommand.ExecuteNonQuery
                ' A single changed record is enough to flag the summary for refresh; rows that
                ' match nothing leave the flag alone.
                If rows_affected > 0 Then
                    updateSummary = True 'update Summary form
                End If


            Catch ex As Exception
                MessageBox.Show(ex.Message)
            Finally
                cnEzTrendsDB.Close()
            End Try
        Next k
    End Sub

    Private Sub frmFltInfo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        updateSummary = False
        Try
            Dim DBPath As String = Application.StartupPath + "\EzTrends.mdb" 'get the path to EzTrends.mdb
            cnEzTrendsDB.ConnectionString = "Jet OLEDB:Global Partial Bulk Ops=2;Jet OLEDB:Registry Path=;Jet OLEDB:Database Locking Mode=1;Jet OLEDB:Database Password=YOUR_DB_PASSWORD;Data Source=" + DBPath + _
";Password=;Jet OLEDB:Engine Type=5;Jet OLEDB:Global Bulk Transactions=1;Provider=""Microsoft.Jet.OLEDB.4.0"";Jet OLEDB" & _
":System database=;Jet OLEDB:SFP=False;Extended Properties=;Mode=Share Deny None;Jet OLEDB:New Database Password=" & _
";Jet OLEDB:Create System Database=False;Jet OLEDB:Don't Copy Locale on Compact=False;Jet OLEDB:Compact Without Rep" & _
"lica Repair=False;User ID=Admin;Jet OLEDB:Encrypt Database=False"

        Catch ex As Exception
            MessageBox.Show(ex.Message, "EzTrends", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End
        Finally

        End Try


        FillDataGrid()
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        savetoFLTFILE()
        Me.Close()
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        ' Reloads from the database, discarding unsaved grid edits before the form closes.
        FillDataGrid()
        Me.Close()
    End Sub

End Class
End Namespace
