' Adds and removes trend channels on two plots and keeps their Y axes in step with a set of
' Max/Avg checkboxes. A checkbox handler builds a space-separated string of element names and
' passes it, with the box's Tag and checked state, to DrawChannels. DrawChannels then either adds
' one channel per matching element, with one point per flight in trends_flt, or deletes those
' channels. After that, the matching TurnOnOff routine rebuilds that axis's visibility and title
' from every box in its group. The R-prefixed boxes drive AxiPlotX2 across four Y axes, and the
' others reach AxiPlotX1. Clicking a channel highlights it, and pre_idx and pre_obj remember the
' last highlighted channel so the next click can undo it.
Option Strict Off
Option Explicit On
Namespace EzPlot7._9
Partial Public Class frmNTrendsRange
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Hides AxiPlotX1's first Y axis when none of its ten boxes is checked. Otherwise the title
    ''' lists the Name of each group control with a Max or Avg box checked, always in the order
    ''' EGTs, TITs, RPM, NP, ITT, whatever order the boxes were clicked in.
    ''' </summary>
    Private Sub TurnOnOffYAxis0()
        Dim i As Integer
        Dim temp_title As String = ""

        If (EGTsMax.Checked = False) And (EGTsAvg.Checked = False) And (TITsMax.Checked = False) And (TITsAvg.Checked = False) And (RPMMax.Checked = False) And (RPMAvg.Checked = False) And (NPMax.Checked = False) And (NPAvg.Checked = False) And (ITTMax.Checked = False) And (ITTAvg.Checked = False) Then
            AxiPlotX1.YAxis(0).Visible = False
        Else
            AxiPlotX1.YAxis(0).Visible = True
            If (EGTsMax.Checked = True) Or (EGTsAvg.Checked = True) Then

                temp_title = getYaxisTitle(temp_title, EGTs.Name)
            End If
            If (TITsMax.Checked = True) Or (TITsAvg.Checked = True) Then

                temp_title = getYaxisTitle(temp_title, TITs.Name)
            End If
            If (RPMMax.Checked = True) Or (RPMAvg.Checked = True) Then

                temp_title = getYaxisTitle(temp_title, RPM.Name)

            End If

            If (NPMax.Checked = True) Or (NPAvg.Checked = True) Then

                temp_title = getYaxisTitle(temp_title, NP.Name)
            End If

            If (ITTMax.Checked = True) Or (ITTAvg.Checked = True) Then

                temp_title = getYaxisTitle(temp_title, ITT.Name)
            End If

        End If
        ' Runs in both branches, so hiding the axis also resets its title to the empty string.
        AxiPlotX1.YAxis(0).Title = temp_title
    End Sub
    ''' <summary>
    ''' Takes the part of the control name before its tag as the element prefix and hands it to
    ''' DrawChannels. When e_type is "R" it uses AxiPlotX2; otherwise it uses AxiPlotX1.
    ''' </summary>
    Private Sub setDataChannel(ByVal ctl_tag As String, ByVal ctl_name As String, ByVal ctl_status As Boolean, Optional ByVal e_type As String = "")

        Dim match_idx As Integer
        Dim matchNameStr As String = ctl_name
        Dim beChecked As Boolean = ctl_status
        Dim matchTagStr As String = ctl_tag

        ' The tag must occur in the control name. If IndexOf returns -1, Substring(0, -1) throws
        ' ArgumentOutOfRangeException.
        match_idx = matchNameStr.IndexOf(matchTagStr)
        matchNameStr = matchNameStr.Substring(0, match_idx)

        If (e_type <> "R") Then

            ' For AxiPlotX1 the prefix is written twice, the second copy preceded by L: prefix CLD
            ' gives "CLD LCLD". DrawChannels then matches either form, and on uncheck it tries
            ' both tokens.
            matchNameStr = matchNameStr + " L" & matchNameStr
            DrawChannels(matchTagStr, AxiPlotX1, matchNameStr, beChecked)

        Else

            ' R-prefixed controls keep the prefix unchanged: name RDIFMax with tag Max gives
            ' "RDIF".
            DrawChannels(matchTagStr, AxiPlotX2, matchNameStr, beChecked)

        End If

    End Sub
    ''' <summary>
    ''' When checked, adds a channel for every element of the first flight whose name occurs in
    ''' var_name_str. When unchecked, deletes each channel named after a space-separated token of
    ''' var_name_str plus " " plus typ.
    ''' </summary>
    Private Sub DrawChannels(ByVal typ As String, ByVal axiplotx As AxiPlotLibrary.AxiPlotX, ByVal var_name_str As String, ByVal beChecked As Boolean)

        Dim ic, i, kc As Integer
        Dim ele_itm As Object
        Dim temp_typ As String = " " + typ
        Dim addEleTitle As String
        ' trends_flt must hold at least one flight even when unchecking, because Item(0) is read
        ' before the branch. Index i taken from flight 0 is reused for every flight below, so all
        ' flights are expected to list elements in the same order.
        Dim C_max As Integer = trends_flt.Count
        Dim data_count As Integer = trends_flt.Item(0).ele_trends.count
        If beChecked Then
            For i = 0 To data_count - 1
                ele_itm = trends_flt.Item(0).ele_trends.item(i)
                addEleTitle = ele_itm.name
                ' The match is by substring, so any element whose name is contained anywhere in
                ' the string also gets a channel.
                If (var_name_str.IndexOf(addEleTitle) <> -1) Then ' only show selected channels

                    ic = axiplotx.AddChannel
                    axiplotx.Channel(ic).Visible = True
                    axiplotx.Channel(ic).VisibleInLegend = True
                    ' Channel names take the form "element typ", for example "X Max". The delete
                    ' branch rebuilds the same form to find them again.
                    axiplotx.Channel(ic).Name = addEleTitle + temp_typ
                    axiplotx.Channel(ic).TitleText = addEleTitle + temp_typ
                    axiplotx.Channel(ic).TraceLineWidth = 2
                    axiplotx.Channel(ic).XAxisName = axiplotx.XAxis(0).Name

                    ' The axis is chosen by searching var_name_str, not the element name, and the
                    ' first test that matches wins. For example, "RCLD" fails E1 through DIF and
                    ' hits CLD, so it goes to axis 2. A string matching no test leaves YAxisName
                    ' unset.
                    If var_name_str.IndexOf("E1") <> -1 Then
                        axiplotx.Channel(ic).YAxisName = axiplotx.YAxis(0).Name

                    ElseIf var_name_str.IndexOf("T1") <> -1 Then
                        axiplotx.Channel(ic).YAxisName = axiplotx.YAxis(0).Name
                    ElseIf var_name_str.IndexOf("RPM") <> -1 Then
                        axiplotx.Channel(ic).YAxisName = axiplotx.YAxis(0).Name
                    ElseIf var_name_str.IndexOf("NP") <> -1 Then
                        axiplotx.Channel(ic).YAxisName = axiplotx.YAxis(0).Name
                    ElseIf var_name_str.IndexOf("C1") <> -1 Then
                        axiplotx.Channel(ic).YAxisName = axiplotx.YAxis(1).Name
                    ElseIf var_name_str.IndexOf("OILT") <> -1 Then
                        axiplotx.Channel(ic).YAxisName = axiplotx.YAxis(1).Name
                    ElseIf var_name_str.IndexOf("CDT") <> -1 Then
                        axiplotx.Channel(ic).YAxisName = axiplotx.YAxis(1).Name
                    ElseIf var_name_str.IndexOf("DIF") <> -1 Then
                        axiplotx.Channel(ic).YAxisName = axiplotx.YAxis(1).Name
                    ElseIf var_name_str.IndexOf("CLD") <> -1 Then
                        axiplotx.Channel(ic).YAxisName = axiplotx.YAxis(2).Name
                    ElseIf var_name_str.IndexOf("OAT") <> -1 Then
                        axiplotx.Channel(ic).YAxisName = axiplotx.YAxis(2).Name
                    ElseIf var_name_str.IndexOf("USD") <> -1 Then
                        axiplotx.Channel(ic).YAxisName = axiplotx.YAxis(2).Name
                    ElseIf var_name_str.IndexOf("HP") <> -1 Then
                        axiplotx.Channel(ic).YAxisName = axiplotx.YAxis(2).Name
                    ElseIf var_name_str.IndexOf("FF") <> -1 Then
                        axiplotx.Channel(ic).YAxisName = axiplotx.YAxis(3).Name
                    ElseIf var_name_str.IndexOf("MAP") <> -1 Then
                        axiplotx.Channel(ic).YAxisName = axiplotx.YAxis(3).Name
                    ElseIf var_name_str.IndexOf("BAT") <> -1 Then
                        axiplotx.Channel(ic).YAxisName = axiplotx.YAxis(3).Name
                    ElseIf var_name_str.IndexOf("NG") <> -1 Then
                        axiplotx.Channel(ic).YAxisName = axiplotx.YAxis(3).Name
                    ElseIf var_name_str.IndexOf("TORQ") <> -1 Then
                        axiplotx.Channel(ic).YAxisName = axiplotx.YAxis(3).Name
                    End If

                    ' Plots one point per flight, with x as the 1-based flight position: the third
                    ' flight in trends_flt is drawn at x = 3.
                    For kc = 0 To C_max - 1
                        Dim y_max As Double
                        If typ = "Max" Then
                            y_max = trends_flt.Item(kc).ele_trends.item(i).max
                        ElseIf typ = "Avg" Then
                            y_max = trends_flt.Item(kc).ele_trends.item(i).avg
                        End If


                        ' A value equal to 2.0E+200 is added as a null X point, which leaves a gap
                        ' in the trace instead of plotting it.
                        If y_max = 2.0E+200 Then
                            axiplotx.Channel(ic).AddXNull(kc + 1)
                        Else
                            axiplotx.Channel(ic).AddXY(kc + 1, y_max)
                        End If


                    Next kc
                End If
            Next i
        Else
            Dim num_ch As Integer

            Dim addEleName As String

            num_ch = axiplotx.ChannelCount
            ' GetChannelIndexByName returns -1 for a name with no channel, so tokens that were
            ' never drawn are skipped rather than deleted.
            Dim eleName As String() = Split(var_name_str, " ")

            For kc = 0 To UBound(eleName)
                addEleName = eleName(kc) + temp_typ
                ic = axiplotx.GetChannelIndexByName(addEleName)
                If ic <> -1 Then
                    axiplotx.DeleteChannel(ic)
                End If

            Next
        End If

    End Sub
    ''' <summary>
    ''' Appends a name to a comma-separated title: "" with "EGTs" gives "EGTs", then "EGTs" with
    ''' "TITs" gives "EGTs, TITs".
    ''' </summary>
    Private Function getYaxisTitle(ByVal basic_title As String, ByVal cur_title As String) As String
        If basic_title = "" Then
            Return cur_title
        Else
            Return basic_title & ", " & cur_title

        End If

    End Function
    ''' <summary>
    ''' Handles the AxiPlotX2 axis-0 boxes. The sender is late-bound, and its Tag is passed to
    ''' DrawChannels as typ, which reads values only for "Max" or "Avg". Names come from Twin_Title
    ''' entries 42 to 47 for EGTs, 60 to 61 for TITs, and 67 alone for RPM.
    ''' </summary>
    Private Sub RYAxis0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles REGTsMax.CheckedChanged, REGTsAvg.CheckedChanged, RTITsMax.CheckedChanged, RTITsAvg.CheckedChanged, RRPMMax.CheckedChanged, RRPMAvg.CheckedChanged
        Dim i As Integer
        Dim tempName As String = ""
        Dim tempTag As String = sender.tag

        If (sender Is REGTsMax) Or (sender Is REGTsAvg) Then
            For i = 42 To 47
                tempName = tempName & Twin_Title(i) & " "
            Next

        ElseIf (sender Is RTITsMax) Or (sender Is RTITsAvg) Then
            For i = 60 To 61
                tempName = tempName & Twin_Title(i) & " "
            Next

        ElseIf (sender Is RRPMMax) Or (sender Is RRPMAvg) Then

            tempName = Twin_Title(67)
        End If

        ' Channels are added or removed first, so the axis refresh and invisibleDataPoint see the
        ' updated plot.
        DrawChannels(tempTag, AxiPlotX2, tempName, sender.checked)
        TurnOnOffRYaxis0()
        invisibleDataPoint()
    End Sub
    ''' <summary>
    ''' Same pattern as TurnOnOffYAxis0, for AxiPlotX2's axis 0. The title order is REGTs, RTITs,
    ''' RRPM.
    ''' </summary>
    Private Sub TurnOnOffRYaxis0()
        Dim i As Integer
        Dim temp_title As String = ""

        If (REGTsMax.Checked = False) And (REGTsAvg.Checked = False) And (RTITsMax.Checked = False) And (RTITsAvg.Checked = False) And (RRPMMax.Checked = False) And (RRPMAvg.Checked = False) Then
            AxiPlotX2.YAxis(0).Visible = False
        Else
            AxiPlotX2.YAxis(0).Visible = True
            If (REGTsMax.Checked = True) Or (REGTsAvg.Checked = True) Then

                temp_title = getYaxisTitle(temp_title, REGTs.Name)
            End If
            If (RTITsMax.Checked = True) Or (RTITsAvg.Checked = True) Then

                temp_title = getYaxisTitle(temp_title, RTITs.Name)
            End If

            If (RRPMMax.Checked = True) Or (RRPMAvg.Checked = True) Then

                temp_title = getYaxisTitle(temp_title, RRPM.Name)

            End If
        End If

        AxiPlotX2.YAxis(0).Title = temp_title
    End Sub

    ''' <summary>
    ''' CHTs names come from Twin_Title 51 to 56. DIF, OILT and CDT go through setDataChannel
    ''' instead, which turns for example ROILTAvg with tag Avg into "ROILT". DrawChannels then sends
    ''' that to axis 1 through its OILT test.
    ''' </summary>
    Private Sub RYAxis1Var_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RCHTsMax.CheckedChanged, RCHTsAvg.CheckedChanged, RDIFMax.CheckedChanged, RDIFAvg.CheckedChanged, ROILTMax.CheckedChanged, ROILTAvg.CheckedChanged, RCDTMax.CheckedChanged, RCDTAvg.CheckedChanged
        Dim i As Integer
        Dim tempName As String = ""
        Dim tempTag As String = sender.tag

        If (sender Is RCHTsMax) Or (sender Is RCHTsAvg) Then
            For i = 51 To 56
                tempName = tempName & Twin_Title(i) & " "
            Next

            DrawChannels(tempTag, AxiPlotX2, tempName, sender.checked)
        Else

            setDataChannel(sender.tag, sender.name, sender.checked, "R")
        End If

        TurnOnOffRYaxis1()
        invisibleDataPoint()
    End Sub
    ''' <summary>
    ''' Shows AxiPlotX2's axis 1 while any CHTs, OILT, CDT or DIF box is checked. The title order is
    ''' RCHTs, ROILT, RCDT, RDIF.
    ''' </summary>
    Private Sub TurnOnOffRYaxis1()
        Dim i As Integer
        Dim temp_title As String = ""

        If (RCHTsMax.Checked = False) And (RCHTsAvg.Checked = False) And (ROILTMax.Checked = False) And (ROILTAvg.Checked = False) And (RCDTMax.Checked = False) And (RCDTAvg.Checked = False) And (RDIFMax.Checked = False) And (RDIFAvg.Checked = False) Then
            AxiPlotX2.YAxis(1).Visible = False
        Else
            AxiPlotX2.YAxis(1).Visible = True
            If (RCHTsMax.Checked = True) Or (RCHTsAvg.Checked = True) Then

                temp_title = getYaxisTitle(temp_title, RCHTs.Name)
            End If
            If (ROILTMax.Checked = True) Or (ROILTAvg.Checked = True) Then

                temp_title = getYaxisTitle(temp_title, ROILT.Name)
            End If
            If (RCDTMax.Checked = True) Or (RCDTAvg.Checked = True) Then

                temp_title = getYaxisTitle(temp_title, RCDT.Name)
            End If

            If (RDIFMax.Checked = True) Or (RDIFAvg.Checked = True) Then

                temp_title = getYaxisTitle(temp_title, RDIF.Name)

            End If
        End If

        AxiPlotX2.YAxis(1).Title = temp_title
    End Sub
    ''' <summary>
    ''' CLD and USD boxes pass through setDataChannel as "RCLD" or "RUSD", which DrawChannels places
    ''' on axis 2.
    ''' </summary>
    Private Sub RYaxis2var_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RCLDMax.CheckedChanged, RCLDAvg.CheckedChanged, RUSDMax.CheckedChanged, RUSDAvg.CheckedChanged
        Dim temp_y1 As String = ""
        Dim tempTag As String = sender.tag
        setDataChannel(sender.tag, sender.name, sender.checked, "R")
        TurnOnOffRYaxis2()
        invisibleDataPoint()
    End Sub
    ''' <summary>
    ''' The title puts RUSD before RCLD whichever was checked first.
    ''' </summary>
    Private Sub TurnOnOffRYaxis2()
        Dim i As Integer
        Dim temp_title As String = ""

        If (RUSDMax.Checked = False) And (RUSDAvg.Checked = False) And (RCLDMax.Checked = False) And (RCLDAvg.Checked = False) Then
            AxiPlotX2.YAxis(2).Visible = False
        Else
            AxiPlotX2.YAxis(2).Visible = True
            If (RUSDMax.Checked = True) Or (RUSDAvg.Checked = True) Then

                temp_title = getYaxisTitle(temp_title, RUSD.Name)
            End If

            If (RCLDMax.Checked = True) Or (RCLDAvg.Checked = True) Then

                temp_title = getYaxisTitle(temp_title, RCLD.Name)
            End If


        End If
        AxiPlotX2.YAxis(2).Title = temp_title
    End Sub
    ''' <summary>
    ''' FF and MAP boxes become "RFF" or "RMAP", which DrawChannels places on axis 3 through its FF
    ''' and MAP tests.
    ''' </summary>
    Private Sub RYaxis3Var_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RFFMax.CheckedChanged, RFFAvg.CheckedChanged, RMAPMax.CheckedChanged, RMAPAvg.CheckedChanged

        Dim temp_y1 As String = ""
        Dim tempTag As String = sender.tag
        setDataChannel(sender.tag, sender.name, sender.checked, "R")
        TurnOnOffRYaxis3()
        invisibleDataPoint()
    End Sub
    ''' <summary>
    ''' The title order is RMAP, then RFF.
    ''' </summary>
    Private Sub TurnOnOffRYaxis3()
        Dim i As Integer
        Dim temp_title As String = ""

        If (RMAPMax.Checked = False) And (RMAPAvg.Checked = False) And (RFFMax.Checked = False) And (RFFAvg.Checked = False) Then
            AxiPlotX2.YAxis(3).Visible = False
        Else
            AxiPlotX2.YAxis(3).Visible = True

            If (RMAPMax.Checked = True) Or (RMAPAvg.Checked = True) Then

                temp_title = getYaxisTitle(temp_title, RMAP.Name)
            End If
            If (RFFMax.Checked = True) Or (RFFAvg.Checked = True) Then

                temp_title = getYaxisTitle(temp_title, RFF.Name)
            End If

        End If

        AxiPlotX2.YAxis(3).Title = temp_title
    End Sub

    ''' <summary>
    ''' Left-click and the channel popup menu both go to highlightChannel, so a right-click also
    ''' highlights or toggles a channel.
    ''' </summary>
    Private Sub AxiPlotX_OnClickChannel(ByVal sender As Object, ByVal e As AxiPlotLibrary.IiPlotXEvents_OnClickChannelEvent) Handles AxiPlotX1.OnClickChannel, AxiPlotX2.OnClickChannel

        highlightChannel(sender, e.index)

    End Sub
    Private Sub AxiPlotX_OnPopupMenuChannel(ByVal sender As Object, ByVal e As AxiPlotLibrary.IiPlotXEvents_OnPopupMenuChannelEvent) Handles AxiPlotX1.OnPopupMenuChannel, AxiPlotX2.OnPopupMenuChannel
        highlightChannel(sender, e.index)

    End Sub
    ' The plot that pre_idx belongs to.
    Private pre_obj As Object
    ''' <summary>
    ''' Clicking the channel recorded in pre_idx and pre_obj again toggles it between width 4 with
    ''' markers and width 2 without. Clicking any other channel first returns the recorded one to
    ''' width 2 and then highlights the new one.
    ''' </summary>
    Private Sub highlightChannel(ByVal cur_object As Object, ByVal cur_index As Integer)
        If cur_index = pre_idx AndAlso cur_object Is pre_obj Then
            If cur_object.Channel(cur_index).TraceLineWidth = 4 Then
                cur_object.Channel(cur_index).TraceLineWidth = 2
                cur_object.channel(cur_index).MarkersVisible = False
            Else

                cur_object.Channel(cur_index).TraceLineWidth = 4
                activeDataPoint(cur_object, cur_index)
            End If
        Else
            ' The previous channel is restored only when pre_idx is not 1000.
            If pre_idx <> 1000 Then
                Try 'This covers if a previous selected channel when a new file is opened.
                    pre_obj.Channel(pre_idx).TraceLineWidth = 2
                    pre_obj.channel(pre_idx).MarkersVisible = False
                Catch ex As Exception
                End Try
            End If

            cur_object.Channel(cur_index).TraceLineWidth = 4
            activeDataPoint(cur_object, cur_index)

        End If

        ' Recorded after either branch, so the next click compares against this channel.
        pre_idx = cur_index
        pre_obj = cur_object

    End Sub
    ''' <summary>
    ''' Switches the plot's first toolbar into select mode if it is not already active, by clicking
    ''' its select button. It then shows size-4 markers on the channel.
    ''' </summary>
    Private Sub activeDataPoint(ByVal cur_obj As Object, ByVal cur_idx As Integer)

        If cur_obj.toolbar(0).selectactive = False Then
            cur_obj.toolbar(0).DoButtonClickSelect()

        End If
        cur_obj.channel(cur_idx).MarkersVisible = True
        cur_obj.channel(cur_idx).MarkersSize = 4

    End Sub
End Class
End Namespace
