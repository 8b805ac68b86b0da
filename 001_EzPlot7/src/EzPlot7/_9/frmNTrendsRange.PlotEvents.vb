' Handles events from two plot controls, each paired by sender with its own flight label, checkbox
' panel and stored label position. A mouse-down on a plot stores where that plot's label should
' appear and hides the label. A data-point click then fills the label with the channel title, the
' formatted value, and the flight number and date from trends_flt at the same index, and shows it
' at the position the last mouse-down on that plot stored. Resizing hides the label, Clear
' unchecks the panel and empties the plot, and print events go to Module1 helpers.
Imports AxiPlotLibrary
Namespace EzPlot7._9
Partial Public Class frmNTrendsRange
    Inherits System.Windows.Forms.Form

    Friend WithEvents Panel1 As System.Windows.Forms.Panel

    ''' <summary>
    ''' Indexed by the plot's data index, so entry i must describe data point i; each element's
    ''' flt_num and flt_date are read late-bound.
    ''' </summary>
    Public trends_flt As ArrayList
    Private label_x, label_y As Integer
    Private labelR_x, labelR_y As Integer

    ''' <summary>
    ''' Read by setDecimal: 0 gives FF, USD, RFL and LFL values one decimal place, and any other
    ''' value rounds them to whole numbers.
    ''' </summary>
    Public fUnit As Integer

    Private Sub AxiPlotX_OnClickDataPoint(ByVal sender As Object, ByVal e As AxiPlotLibrary.IiPlotXEvents_OnClickDataPointEvent) Handles AxiPlotX1.OnClickDataPoint, AxiPlotX2.OnClickDataPoint
        Dim index As Integer = e.dataIndex
        Dim channel As Integer = e.channelIndex
        Dim name, cur_val As String
        name = sender.Channel(channel).TitleText
        ' Decimal places are chosen from the channel title, not from the value.
        cur_val = setDecimal(name, sender.Channel(channel).DataY(index))

        If sender Is AxiPlotX1 Then
            FltLabel.Left = label_x
            FltLabel.Top = label_y
            FltLabel.Text = name & ": " & cur_val & "; Flight #" & trends_flt(index).flt_num & "; " & Format(trends_flt(index).flt_date, "MM/dd/yy")
            ' Keeps the data index, so later code can tell which flight the label shows.
            FltLabel.Tag = index
            FltLabel.Visible = True
        Else
            FltLabelR.Left = labelR_x
            FltLabelR.Top = labelR_y
            FltLabelR.Text = name & ": " & cur_val & "; Flight #" & trends_flt(index).flt_num & "; " & Format(trends_flt(index).flt_date, "MM/dd/yy")
            FltLabelR.Tag = index
            FltLabelR.Visible = True
        End If
      
    End Sub

    'convert to correct decimal
    Private Function setDecimal(ByVal cur_name As String, ByVal cur_val As Double) As String

        ' Titles are matched by substring, so a title only has to contain a code. For example,
        ' "RFL Qty" with fUnit 0 formats 12.34 as "12.3", and with fUnit 1 as "12". A "BAT" title
        ' always gets one decimal. A title containing no code formats 12.6 as "13".
        Dim validType As String() = {"BAT", "FF", "USD", "MAP", "FP", "RFL", "LFL", "NG"}
        Dim count As Integer = validType.Length
        Dim match As Boolean = False
        Dim i As Integer
        For i = 0 To count - 1
            If cur_name.IndexOf(validType(i)) <> -1 Then
                match = True
                Exit For
            End If
        Next
        If match Then
            If cur_name.IndexOf("FF") <> -1 _
                Or cur_name.IndexOf("USD") <> -1 _
                Or cur_name.IndexOf("RFL") <> -1 _
                Or cur_name.IndexOf("LFL") <> -1 _
                     Then
                If (fUnit = 0) Then
                    Return Format(cur_val, "#0.0")
                Else
                    Return Format(cur_val, "#0")
                End If


            Else
                Return Format(cur_val, "#0.0")
            End If
        Else
            Return Format(cur_val, "#0")
        End If

    End Function

    Private Sub AxiPlotX_OnMouseDown(ByVal sender As Object, ByVal e As AxiPlotLibrary.IiPlotXEvents_OnMouseDownEvent) Handles AxiPlotX1.OnMouseDown, AxiPlotX2.OnMouseDown
        Dim labW As Integer = Me.FltLabel.Width
        ' The label goes 112 pixels right of the cursor. If its right edge would pass the plot's
        ' right edge, it moves left by its width. For example, with e.x 500, width 150 and a plot
        ' spanning 0 to 700, 612+150 exceeds 700, so labX becomes 462. FltLabel's width is used
        ' for both plots.
        Dim labX As Integer = e.x + 112
        Dim labY As Integer = e.y
        If (labX + labW) > sender.Left + sender.Width Then
            labX = labX - Me.FltLabel.Width
        End If
        If sender Is AxiPlotX1 Then
            label_x = labX
            label_y = labY
            FltLabel.Visible = False
        Else
            labelR_x = labX
            labelR_y = labY
            FltLabelR.Visible = False
        End If
       
    End Sub

    Private Sub AxiPlotX_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles AxiPlotX1.Resize, AxiPlotX2.Resize
        If sender Is AxiPlotX1 Then
            FltLabel.Visible = False
        Else
            FltLabelR.Visible = False
        End If
    End Sub

    Private Sub AxiPlotX_OnGotFocusChannel(ByVal sender As Object, ByVal e As AxiPlotLibrary.IiPlotXEvents_OnGotFocusChannelEvent) Handles AxiPlotX1.OnGotFocusChannel, AxiPlotX2.OnGotFocusChannel
        If sender Is AxiPlotX1 Then
            ' Focusing any channel resets cursor 0 so it follows every channel again.
            AxiPlotX1.DataCursor(0).ChannelName = "<All>"
        Else
            AxiPlotX2.DataCursor(0).ChannelName = "<All>"
        End If
    End Sub

    Private Sub invisibleDataPoint()
        FltLabel.Visible = False
        FltLabelR.Visible = False
    End Sub

    Private Sub AxiPlotX_OnBeforePrint(ByVal sender As Object, ByVal e As EventArgs) Handles AxiPlotX1.OnBeforePrint, AxiPlotX2.OnBeforePrint
        Module1.beforePrintSetting(sender)
    End Sub

    Private Sub AxiPlotX_OnAfterPrint(ByVal sender As Object, ByVal e As EventArgs) Handles AxiPlotX1.OnAfterPrint, AxiPlotX2.OnAfterPrint
        Module1.afterPrintSetting(sender)
    End Sub

    Private Sub Clear_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnClear.Click, btnClearR.Click
        Dim p As Panel
        Dim px As AxiPlotX
        If (sender Is btnClear) Then
            p = Panel1
            px = AxiPlotX1
        Else
            p = Panel2
            px = AxiPlotX2
        End If
        Dim cbox As CheckBox
        For Each cbox In p.Controls
            cbox.Checked = False
        Next
        'Delete existing graph
        'reset all channel's data
        px.ClearAllData()

    End Sub

    ''' <summary>
    ''' Signature for handlers that receive a chosen range as start and end dates, a duration and a
    ''' range type string.
    ''' </summary>
    Public Delegate Sub getRangesEventHandler(ByVal start_date As DateTime, ByVal end_date As DateTime, ByVal duration As Double, ByVal r_type As String)

End Class
End Namespace
