' Handles user interaction with two plot controls and exports the trends grid to a CSV file.
' AxiPlotX1 pairs with FltLabel and AxiPlotX2 with FltLabelR. A mouse-down on a plot stores a
' label position in label_x/label_y or labelR_x/labelR_y, and a later data-point click reads that
' position to place the label. Clicking a channel or opening its popup menu goes through
' highlightChannel, which remembers the last highlighted channel in pre_idx and pre_obj so it can
' be reset or toggled later. The export path runs from the save dialog to the saved preferences
' and then to SaveTrendsData.
Imports GALDALOR.Instruments.LED.Math
Imports System.IO
Namespace EzTrends
Partial Public Class frmTrendsRange
    Inherits System.Windows.Forms.Form

#Region "Private Variables"
#End Region

#Region "Event Handlers"
    ''' <summary>
    ''' Shared handler for the four right-side checkboxes. It passes the box's tag, name and checked
    ''' state with side "R" to setDataChannel, then updates the title and visibility of Y axis 3 and
    ''' hides both floating labels.
    ''' </summary>
    Private Sub RYaxis3Var_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RMAPMax.CheckedChanged, RMAPAvg.CheckedChanged, _
    RFFMax.CheckedChanged, RFFAvg.CheckedChanged

        Dim tmpStr As String = ""
        Dim strRY3v As String = sender.tag
        setDataChannel(sender.tag, sender.name, sender.checked, "R")
        Call TurnOnOffRYaxis3()
        Call invisibleDataPoint()

    End Sub

    ''' <summary>
    ''' Y axis 3 stays visible while at least one of the four boxes is checked. The title is built
    ''' up in two getYaxisTitle calls, one for the MAP boxes and one for the FF boxes. For example,
    ''' with RMAPAvg and RFFMax checked, the first call adds RMAP's name and the second adds RFF's
    ''' name to that result. With none checked the title is cleared.
    ''' </summary>
    Private Sub TurnOnOffRYaxis3()

        Dim tmpStr As String = ""
        If Not RMAPMax.Checked And Not RMAPAvg.Checked And Not RFFMax.Checked And Not RFFAvg.Checked Then
            AxiPlotX2.YAxis(3).Visible = False
        Else
            AxiPlotX2.YAxis(3).Visible = True

            If RMAPMax.Checked Or RMAPAvg.Checked Then
                tmpStr = getYaxisTitle(tmpStr, RMAP.Name)
            End If
            If RFFMax.Checked Or RFFAvg.Checked Then
                tmpStr = getYaxisTitle(tmpStr, RFF.Name)
            End If

        End If
        AxiPlotX2.YAxis(3).Title = tmpStr

    End Sub

    Private Sub AxiPlotX_OnClickChannel(ByVal sender As Object, ByVal e As AxiPlotLibrary.IiPlotXEvents_OnClickChannelEvent) Handles AxiPlotX1.OnClickChannel, AxiPlotX2.OnClickChannel


        Call highlightChannel(sender, e.index)

    End Sub

    Private Sub AxiPlotX_OnPopupMenuChannel(ByVal sender As Object, ByVal e As AxiPlotLibrary.IiPlotXEvents_OnPopupMenuChannelEvent) Handles AxiPlotX1.OnPopupMenuChannel, AxiPlotX2.OnPopupMenuChannel
        Call highlightChannel(sender, e.index)
    End Sub


    ''' <summary>
    ''' When the same channel on the same plot is clicked again, its width toggles between 4 and 2,
    ''' so clicks go highlight, unhighlight, highlight. A click on a different channel first resets
    ''' the earlier one, which is skipped while pre_idx is 1000, and then highlights the new
    ''' channel.
    ''' </summary>
    Private Sub highlightChannel(ByVal cur_object As Object, ByVal cur_index As Integer)
        Dim e As Exception


        If cur_index = pre_idx AndAlso cur_object Is pre_obj Then
            If cur_object.Channel(cur_index).TraceLineWidth = 4 Then
                cur_object.Channel(cur_index).TraceLineWidth = 2
                cur_object.channel(cur_index).MarkersVisible = False
            Else
                cur_object.Channel(cur_index).TraceLineWidth = 4
                Call activeDataPoint(cur_object, cur_index)
            End If
        Else
            If pre_idx <> 1000 Then
                ' A failed reset of the earlier channel is passed over and the new channel is still
                ' highlighted.
                Try
                    pre_obj.Channel(pre_idx).TraceLineWidth = 2
                    ' make Data Point invisible while clicking a different channel
                    pre_obj.channel(pre_idx).MarkersVisible = False
                Catch e
                End Try
            End If
            cur_object.Channel(cur_index).TraceLineWidth = 4
            Call activeDataPoint(cur_object, cur_index)
        End If
        pre_idx = cur_index
        pre_obj = cur_object

    End Sub

    ''' <summary>
    ''' Puts toolbar 0 into select mode when it is not already active, then shows size-4 markers on
    ''' the channel.
    ''' </summary>
    Private Sub activeDataPoint(ByVal cur_obj As Object, ByVal cur_idx As Integer)
        If cur_obj.toolbar(0).selectactive = False Then
            cur_obj.toolbar(0).DoButtonClickSelect()
        End If
        cur_obj.channel(cur_idx).MarkersVisible = True

        cur_obj.channel(cur_idx).MarkersSize = 4
    End Sub

    ''' <summary>
    ''' The label uses the position recorded by the last OnMouseDown on the same plot. dataIndex is
    ''' also used as the index into trends_flt, so plot points must follow the same order as
    ''' trends_flt. Tag keeps that index.
    ''' </summary>
    Private Sub AxiPlotX_OnClickDataPoint(ByVal sender As Object, ByVal e As AxiPlotLibrary.IiPlotXEvents_OnClickDataPointEvent) Handles AxiPlotX1.OnClickDataPoint, AxiPlotX2.OnClickDataPoint

        Dim cur_channel As Integer = e.channelIndex
        Dim cur_index As Integer = e.dataIndex
        Dim chTitle As String = sender.channel(cur_channel).TitleText

        ' Format is picked from the channel title.
        Dim valStr As String = setDecimal(chTitle, sender.channel(cur_channel).DataY(cur_index))

        If sender Is AxiPlotX1 Then
            FltLabel.Left = label_x
            FltLabel.Top = label_y
            FltLabel.Text = String.Concat(chTitle + ": ", valStr) + "; Flight #" & trends_flt(cur_index).flt_num & "; " & Format(trends_flt(cur_index).flt_date, "MM/dd/yy")
            FltLabel.Tag = cur_index
            FltLabel.Visible = True
        Else
            FltLabelR.Left = labelR_x
            FltLabelR.Top = labelR_y
            FltLabelR.Text = String.Concat(chTitle + ": ", valStr) + "; Flight #" & trends_flt(cur_index).flt_num & "; " & Format(trends_flt(cur_index).flt_date, "MM/dd/yy")
            FltLabelR.Tag = cur_index
            FltLabelR.Visible = True

        End If

    End Sub

    ''' <summary>
    ''' Matching is by substring, so "RFFMax" counts as a fuel name because it contains "FF". For
    ''' example, "FFAvg" at 12.34 with fUnit 0 gives "12.3" and with any other fUnit gives "12".
    ''' "MAPMax" at 29.96 gives "30.0". A name containing none of the listed codes, such as "EGT",
    ''' at 1234.6 gives "1235".
    ''' </summary>
    Private Function setDecimal(ByVal cur_name As String, ByVal cur_val As Double) As String
        Dim sNameArr() As String = {"BAT", "FF", "USD", "MAP", "FP", "RFL", "LFL", "NG"}
        Dim len As Integer = sNameArr.Length
        Dim bln As Boolean = False
        Dim valStr As String = ""

        For i As Integer = 0 To len - 1
            If cur_name.IndexOf(sNameArr(i)) <> -1 Then
                bln = True
                Exit For
            End If
        Next

        If bln = True Then
            If cur_name.IndexOf("FF") <> -1 Or cur_name.IndexOf("USD") <> -1 Or cur_name.IndexOf("RFL") <> -1 Or cur_name.IndexOf("LFL") <> -1 Then
                ' Fuel values carry one decimal when fUnit is 0 (tenths); other fuel units are
                ' whole numbers.
                If fUnit = 0 Then
                    valStr = Format(cur_val, "#0.0")
                Else
                    valStr = Format(cur_val, "#0")
                End If
            Else
                valStr = Format(cur_val, "#0.0")
            End If
        Else
            valStr = Format(cur_val, "#0")
        End If
        Return valStr
    End Function

    ''' <summary>
    ''' The label is placed 112 pixels right of the click. If it would run past the plot's right
    ''' edge, it is moved left by its own width. For example, e.x=600 gives 712; with a label width
    ''' of 200 and a plot at Left 10 with Width 800, 912 &gt; 810, so x becomes 512. FltLabel's
    ''' width is used for both plots.
    ''' </summary>
    Private Sub AxiPlotX_OnMouseDown(ByVal sender As Object, ByVal e As AxiPlotLibrary.IiPlotXEvents_OnMouseDownEvent) Handles AxiPlotX1.OnMouseDown, AxiPlotX2.OnMouseDown
        Dim txtBoxWidth As Integer = FltLabel.Width
        Dim cur_x As Integer = e.x + 112
        Dim cur_y As Integer = e.y

        If (cur_x + txtBoxWidth) > sender.Left + sender.Width Then
            cur_x = cur_x - FltLabel.Width
        End If

        If sender Is AxiPlotX1 Then
            label_x = cur_x
            label_y = cur_y
            ' Hidden here so it only reappears after a data-point click sets its text.
            FltLabel.Visible = False
        Else
            labelR_x = cur_x
            labelR_y = cur_y
            FltLabelR.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Resizing hides that plot's label, and its stored position is not recomputed.
    ''' </summary>
    Private Sub AxiPlotX_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles AxiPlotX1.Resize, AxiPlotX2.Resize
        If sender Is AxiPlotX1 Then
            FltLabel.Visible = False
        Else
            FltLabelR.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Whenever a channel gains focus, data cursor 0 of that plot is set to "&lt;All&gt;".
    ''' </summary>
    Private Sub AxiPlotX_OnGotFocusChannel(ByVal sender As Object, ByVal e As AxiPlotLibrary.IiPlotXEvents_OnGotFocusChannelEvent) Handles AxiPlotX1.OnGotFocusChannel, AxiPlotX2.OnGotFocusChannel

        If sender Is AxiPlotX1 Then
            AxiPlotX1.DataCursor(0).ChannelName = "<All>"
        Else
            AxiPlotX2.DataCursor(0).ChannelName = "<All>"
        End If

    End Sub

    Private Sub invisibleDataPoint()
        FltLabel.Visible = False
        FltLabelR.Visible = False
    End Sub

    ''' <summary>
    ''' Printing setup and restore are handed to beforePrintSetting and afterPrintSetting with the
    ''' plot being printed.
    ''' </summary>
    Private Sub AxiPlotX_OnBeforePrint(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AxiPlotX1.OnBeforePrint, AxiPlotX2.OnBeforePrint
        Call beforePrintSetting(sender)
    End Sub

    Private Sub AxiPlotX_OnAfterPrint(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AxiPlotX1.OnAfterPrint, AxiPlotX2.OnAfterPrint
        Call afterPrintSetting(sender)
    End Sub

    ''' <summary>
    ''' Every control in the panel is read as a CheckBox, so the panel must hold only checkboxes.
    ''' Unchecking raises CheckedChanged for each box that was checked, so any handlers wired to
    ''' them run before ClearAllData empties the plot.
    ''' </summary>
    Private Sub Clear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click, btnClearR.Click

        Dim cur_panel As Panel
        Dim cur_axiPlot As AxiPlotLibrary.AxiPlotX
        Dim cur_box As CheckBox
        If sender Is btnClear Then
            cur_panel = Panel1
            cur_axiPlot = AxiPlotX1
        Else
            cur_panel = Panel2
            cur_axiPlot = AxiPlotX2
        End If
        For Each cur_box In cur_panel.Controls
            cur_box.Checked = False
        Next


        cur_axiPlot.ClearAllData()

    End Sub

    ''' <summary>
    ''' Any exception from the dialog, the preference save or the file write ends in the same
    ''' generic message.
    ''' </summary>
    Private Sub btnExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExport.Click


        Try
            Dim sfd As New SaveFileDialog

            sfd.DefaultExt = "csv"
            sfd.AddExtension = True
            sfd.Filter = "CSV files (*.csv)|*.csv"
            sfd.FilterIndex = 1
            sfd.OverwritePrompt = True
            sfd.Title = "Export Data to CSV"
            sfd.FileName = "Trends_" + txtAircraft.Text + ".csv"
            ' An empty export folder preference falls back to DataFolderDir.
            If EZP.Prefs.ExportDir.Length = 0 Then
                EZP.Prefs.ExportDir = DataFolderDir
            End If
            sfd.InitialDirectory = EZP.Prefs.ExportDir
            sfd.RestoreDirectory = True

            If sfd.ShowDialog(Me) <> DialogResult.OK Then
                Return
            End If
            ' The folder part of the chosen path is kept as the next export folder.
            EZP.Prefs.ExportDir = Path.GetDirectoryName(sfd.FileName)
            ' Preferences are saved before the file is written, so the folder is remembered even
            ' if the write fails.
            EZP.Save()
            SaveTrendsData(sfd.FileName)
            MessageBox.Show("Flight Trends data exported to '" + sfd.FileName + "'", "Export Complete", MessageBoxButtons.OK, MessageBoxIcon.Information)

        Catch ex As Exception
            MessageBox.Show("Could not export to CSV", "EzTrends", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return
        End Try

    End Sub

    ''' <summary>
    ''' The file gets the five report labels on separate lines, then one line of column headers,
    ''' then one line per grid row. Cell values are joined with commas and no comma follows the last
    ''' column.
    ''' </summary>
    Private Sub SaveTrendsData(ByVal fileName As String)

        Dim ColCount As Integer = dgvTrendsSheet.Columns.Count
        Dim RowCount As Integer = dgvTrendsSheet.Rows.Count
        Dim SWtrendsData As Integer
        ' open file for saving
        SWtrendsData = FreeFile()
        FileOpen(SWtrendsData, fileName, OpenMode.Output, OpenAccess.Write)

        Dim curStr As String = ""

        curStr = lblAircraftID.Text + vbCrLf + lblStartDate.Text + vbCrLf + lblEndDate.Text + vbCrLf + lblMiniDuration.Text + vbCrLf + lblReportType.Text

        PrintLine(SWtrendsData, curStr)
        curStr = ""

        ' The loop variable here walks columns, building the header line.
        For rowIndex As Integer = 0 To ColCount - 1
            If rowIndex = ColCount - 1 Then
                curStr = curStr + dgvTrendsSheet.Columns.Item(rowIndex).HeaderText
            Else
                curStr = curStr + dgvTrendsSheet.Columns.Item(rowIndex).HeaderText + ","
            End If
        Next

        PrintLine(SWtrendsData, curStr)

        For rowIndex As Integer = 0 To RowCount - 1
            curStr = ""

            For colIndex As Integer = 0 To ColCount - 1
                If colIndex = ColCount - 1 Then ' The last column without comma behind
                    curStr = curStr + dgvTrendsSheet.Rows(rowIndex).Cells(colIndex).Value
                Else
                    curStr = curStr + (dgvTrendsSheet.Rows(rowIndex).Cells(colIndex).Value & ",")
                End If
            Next
            PrintLine(SWtrendsData, curStr)
        Next

        ' close file
        FileClose(SWtrendsData)

    End Sub

#End Region

    ''' <summary>
    ''' Delegate type taking a start date, an end date, a duration and a report type string.
    ''' </summary>
    Public Delegate Sub GetRangesEventHandler(ByVal start_date As DateTime, ByVal end_date As DateTime, ByVal duration As Double, ByVal r_type As String)

End Class
End Namespace
