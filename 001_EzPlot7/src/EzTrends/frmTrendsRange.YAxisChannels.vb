' Plots per-flight trend values on two AxiPlotX charts, driven by Max/Avg checkbox pairs, with
' AxiPlotX1 using Y axes 0–3 and AxiPlotX2 using Y axes 0–2. Each CheckedChanged handler builds a
' space-separated string of trend names, from fixed Single_Title/Twin_Title index ranges or from
' the sender's control name. DrawChannels then adds or deletes the matching channels, using the
' shared trends_flt records. After that, a TurnOnOff routine for the affected axis recomputes its
' visibility and title from every checkbox of that group, and invisibleDataPoint runs last.
' SetXAxis numbers the X axis from 1 to cnt, which matches the X values idx + 1 that DrawChannels
' plots.
Imports AxiPlotLibrary

Namespace EzTrends
Partial Public Class frmTrendsRange
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Prepares X axis 0 so that each flight sequence number from 1 to cnt gets one
    ''' integer-labelled tick, and sets the chart title from the aircraft, date range and
    ''' minimum-duration inputs.
    ''' </summary>
    Private Sub SetXAxis(ByVal xplot As AxiPlotX, ByVal cnt As Integer)
        xplot.TitleText = txtAircraft.Text & ", Flight from """ & StartDate.Value & " to " & EndDate.Value & """, Minimum duration " & valDuration.Value

        xplot.XAxis(0).LabelsFormatStyle = iPlotLibrary.TxiPlotTextFormat.iptfValue
        xplot.XAxis(0).Min = 1.0
        ' Span is cnt - 1 because Min is already 1; for example, cnt = 10 gives an axis from 1 to
        ' 10, matching the last X value regxs_cnt that DrawChannels adds.
        xplot.XAxis(0).Span = cnt - 1
        xplot.XAxis(0).Title = "Flight Sequence Number"
        xplot.XAxis(0).DesiredIncrement = 1.0
        xplot.XAxis(0).DesiredStart = 1.0
        xplot.XAxis(0).LabelsPrecision = 0
        xplot.XAxis(0).Visible = True
    End Sub

    ''' <summary>
    ''' Left-chart handler for the Y axis 0 groups, where both checkboxes of a pair produce the same
    ''' name list and differ only in their Tag.
    ''' </summary>
    Private Sub YAxis0Var_checkedChange(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
                                            EGTsMax.CheckedChanged, EGTsAvg.CheckedChanged, _
                                            TITsMax.CheckedChanged, TITsAvg.CheckedChanged, _
                                            RPMMax.CheckedChanged, RPMAvg.CheckedChanged, _
                                            NPMax.CheckedChanged, NPAvg.CheckedChanged, _
                                            ITTMax.CheckedChanged, ITTAvg.CheckedChanged

        Dim typ As String
        Dim var_name As String = ""
        Dim idx As Integer

        ' Tag is read late-bound and is expected to be "Max" or "Avg"; it both chooses the value
        ' DrawChannels plots and becomes the channel-name suffix, so the Max and Avg channels of
        ' one group can coexist and be removed separately.
        typ = sender.tag
        If sender Is EGTsMax Or sender Is EGTsAvg Then
            ' Names are joined with a trailing space each, giving a string such as "a b c ";
            ' DrawChannels looks for trend names inside it by substring search, so only the
            ' contained text matters, not the separators.
            For idx = 0 To 8
                var_name = var_name & Single_Title(idx) & " "
            Next

            For idx = 0 To 5
                var_name = var_name & Twin_Title(idx) & " "
            Next
        ElseIf sender Is TITsMax Or sender Is TITsAvg Then
            For idx = 18 To 19
                var_name = var_name & Single_Title(idx) & " "
            Next

            For idx = 18 To 19
                var_name = var_name & Twin_Title(idx) & " "
            Next
        ElseIf sender Is RPMMax Or sender Is RPMAvg Then
            ' For single-valued groups, one name from each title table is enough.
            var_name = Single_Title(29) & " " & Twin_Title(25)
        ElseIf sender Is NPMax Or sender Is NPAvg Then
            var_name = Single_Title(41)
        ElseIf sender Is ITTMax Or sender Is ITTAvg Then
            var_name = Single_Title(43)
        End If

        ' The current Checked state decides whether DrawChannels adds or removes the channels; the
        ' axis refresh comes afterwards so that its title reflects the new state.
        DrawChannels(typ, AxiPlotX1, var_name, sender.checked)
        TurnOnOffYAxis0()
        invisibleDataPoint()
    End Sub
    '
    ' Type - Avg, Max
    '
    Private Sub YAxis1Var_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
                                            CHTsMax.CheckedChanged, CHTsAvg.CheckedChanged, _
                                            OILTMax.CheckedChanged, OILTAvg.CheckedChanged, _
                                            CDTMax.CheckedChanged, CDTAvg.CheckedChanged, _
                                            DIFMax.CheckedChanged, DIFAvg.CheckedChanged

        Dim typ As String
        Dim var_name As String = ""
        Dim index As Integer

        ' Same pattern as the Y axis 0 handler, but for the groups that TurnOnOffYAxis1 shows on
        ' axis 1 (CHTs, OILT, CDT, DIF).
        typ = sender.tag
        If sender Is CHTsMax Or sender Is CHTsAvg Then
            For index = 9 To 17
                var_name = var_name & Single_Title(index) & " "
            Next

            For index = 9 To 14
                var_name = var_name & Twin_Title(index) & " "
            Next
        ElseIf sender Is DIFMax Or sender Is DIFAvg Then
            ' DIF, CDT and OILT each take one Single_Title and one Twin_Title entry, joined by a
            ' space.
            var_name = Single_Title(31) & " " & Twin_Title(26)
        ElseIf sender Is CDTMax Or sender Is CDTAvg Then
            var_name = Single_Title(23) & " " & Twin_Title(22)
        ElseIf sender Is OILTMax Or sender Is OILTAvg Then
            var_name = Single_Title(21) & " " & Twin_Title(21)
        End If

        DrawChannels(typ, AxiPlotX1, var_name, sender.checked)
        turnOnOffYAxis1()
        invisibleDataPoint()
    End Sub
    '
    ' Type - Avg, Max
    '
    Private Sub Yaxis2Var_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
                                                HPMax.CheckedChanged, HPAvg.CheckedChanged, _
                                                OATMax.CheckedChanged, OATAvg.CheckedChanged, _
                                                USDMax.CheckedChanged, USDAvg.CheckedChanged, _
                                                CLDMax.CheckedChanged, CLDAvg.CheckedChanged

        ' These groups have no title-table entry here; setDataChannel derives the trend name from
        ' the control name itself, for example HPMax with Tag "Max" becomes "HP LHP".
        setDataChannel(sender.tag, sender.name, sender.checked)
        turnOnOffYAxis2()
        invisibleDataPoint()
    End Sub
    '
    ' Type - Avg, Max
    '
    Private Sub Yaxis3Var_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
                                                FFMax.CheckedChanged, FFAvg.CheckedChanged, _
                                                TORQMax.CheckedChanged, TORQAvg.CheckedChanged, _
                                                MAPMax.CheckedChanged, MAPAvg.CheckedChanged, _
                                                BATMax.CheckedChanged, BATAvg.CheckedChanged, _
                                                NGMax.CheckedChanged, NGAvg.CheckedChanged

        ' Same derivation as the axis 2 handler; for example, TORQAvg with Tag "Avg" becomes "TORQ
        ' LTORQ", which DrawChannels routes to Y axis 3.
        setDataChannel(sender.tag, sender.name, sender.checked)
        turnOnOffYaxis3()
        invisibleDataPoint()
    End Sub

    ''' <summary>
    ''' Turns a checkbox name into a trend-name string by stripping the Tag suffix. The Tag must
    ''' occur in the name, because IndexOf returns -1 otherwise and Substring(0, -1) throws. Without
    ''' e_type "R" it targets AxiPlotX1 with a base name plus its L-prefixed twin; with "R" it
    ''' targets AxiPlotX2 with the prefix only.
    ''' </summary>
    Private Sub setDataChannel(ByVal ctl_tag As String, ByVal ctl_name As String, ByVal ctl_status As Boolean, Optional ByVal e_type As String = "")
        Dim typ As String
        Dim var_name As String
        Dim var As Boolean
        Dim idx As Integer

        typ = ctl_tag
        var_name = ctl_name
        var = ctl_status

        ' IndexOf finds the first occurrence, case-sensitive: "MAPMax" with "Max" gives 3, so
        ' var_name becomes "MAP".
        idx = var_name.IndexOf(typ)
        var_name = var_name.Substring(0, idx)
        If e_type <> "R" Then
            ' Produces, for example, "MAP LMAP", so any trend whose name appears in either part is
            ' plotted.
            var_name = var_name & " L" & var_name
            DrawChannels(typ, AxiPlotX1, var_name, var)
        Else
            ' For the right chart, the name keeps its leading R (for example "ROILT"), and
            ' DrawChannels still finds an axis through the substring check, here "OILT".
            DrawChannels(typ, AxiPlotX2, var_name, var)
        End If
    End Sub

    ''' <summary>
    ''' Shows Y axis 0 only when at least one of its ten checkboxes is checked, and rebuilds its
    ''' title from scratch on every call, so the title always matches the current checkbox state.
    ''' </summary>
    Private Sub TurnOnOffYAxis0()
        Dim yaxis0_title As String = ""

        If EGTsMax.Checked <> True And EGTsAvg.Checked <> True And
        TITsMax.Checked <> True And TITsAvg.Checked <> True And
        RPMMax.Checked <> True And RPMAvg.Checked <> True And
        NPMax.Checked <> True And NPAvg.Checked <> True And
        ITTMax.Checked <> True And ITTAvg.Checked <> True Then
            AxiPlotX1.YAxis(0).Visible = False
        Else
            AxiPlotX1.YAxis(0).Visible = True
            ' Title parts are appended in this fixed order whatever order the user clicked in; for
            ' example, checking RPMAvg then EGTsMax gives "<EGTs name>, <RPM name>".
            If EGTsMax.Checked = True Or EGTsAvg.Checked = True Then
                yaxis0_title = getYaxisTitle(yaxis0_title, EGTs.Name)
            End If
            If TITsMax.Checked = True Or TITsAvg.Checked = True Then
                yaxis0_title = getYaxisTitle(yaxis0_title, TITs.Name)
            End If
            If RPMMax.Checked = True Or RPMAvg.Checked = True Then
                yaxis0_title = getYaxisTitle(yaxis0_title, RPM.Name)
            End If
            If NPMax.Checked = True Or NPAvg.Checked = True Then
                yaxis0_title = getYaxisTitle(yaxis0_title, NP.Name)
            End If
            If ITTMax.Checked = True Or ITTAvg.Checked = True Then
                yaxis0_title = getYaxisTitle(yaxis0_title, ITT.Name)
            End If
        End If
        ' When every box is cleared, the title is reset to the empty string along with hiding the
        ' axis.
        AxiPlotX1.YAxis(0).Title = yaxis0_title
    End Sub

    ''' <summary>
    ''' Axis 1 counterpart using literal group labels; for example, CHTsMax and DIFAvg checked gives
    ''' "CHTs, DIF".
    ''' </summary>
    Private Sub turnOnOffYAxis1()
        Dim yaxis1_title As String = ""

        If CHTsMax.Checked <> True And CHTsAvg.Checked <> True And
        OILTMax.Checked <> True And OILTAvg.Checked <> True And
        CDTMax.Checked <> True And CDTAvg.Checked <> True And
        DIFMax.Checked <> True And DIFAvg.Checked <> True Then
            AxiPlotX1.YAxis(1).Visible = False
        Else
            AxiPlotX1.YAxis(1).Visible = True
            If CHTsMax.Checked = True Or CHTsAvg.Checked = True Then
                yaxis1_title = getYaxisTitle(yaxis1_title, "CHTs")
            End If
            If OILTMax.Checked = True Or OILTAvg.Checked = True Then
                yaxis1_title = getYaxisTitle(yaxis1_title, "OILT")
            End If
            If CDTMax.Checked = True Or CDTAvg.Checked = True Then
                yaxis1_title = getYaxisTitle(yaxis1_title, "CDT")
            End If
            If DIFMax.Checked = True Or DIFAvg.Checked = True Then
                yaxis1_title = getYaxisTitle(yaxis1_title, "DIF")
            End If
        End If
        AxiPlotX1.YAxis(1).Title = yaxis1_title
    End Sub

    ''' <summary>
    ''' Axis 2 counterpart; the label order here is CLD, OAT, USD, HP.
    ''' </summary>
    Private Sub turnOnOffYAxis2()
        Dim yaxis2_title As String = ""

        If CLDMax.Checked <> True And CLDAvg.Checked <> True And
        OATMax.Checked <> True And OATAvg.Checked <> True And
        USDMax.Checked <> True And USDAvg.Checked <> True And
        HPMax.Checked <> True And HPAvg.Checked <> True Then
            AxiPlotX1.YAxis(2).Visible = False
        Else
            AxiPlotX1.YAxis(2).Visible = True
            If CLDMax.Checked = True Or CLDAvg.Checked = True Then
                yaxis2_title = getYaxisTitle(yaxis2_title, "CLD")
            End If
            If OATMax.Checked = True Or OATAvg.Checked = True Then
                yaxis2_title = getYaxisTitle(yaxis2_title, "OAT")
            End If
            If USDMax.Checked = True Or USDAvg.Checked = True Then
                yaxis2_title = getYaxisTitle(yaxis2_title, "USD")
            End If
            If HPMax.Checked = True Or HPAvg.Checked = True Then
                yaxis2_title = getYaxisTitle(yaxis2_title, "HP")
            End If
        End If
        AxiPlotX1.YAxis(2).Title = yaxis2_title
    End Sub

    ''' <summary>
    ''' Axis 3 counterpart; for example, FFAvg and TORQMax checked gives "FF, TORQ".
    ''' </summary>
    Private Sub turnOnOffYaxis3()
        Dim yaxis3_title As String = ""

        If FFMax.Checked <> True And FFAvg.Checked <> True And
        MAPMax.Checked <> True And MAPAvg.Checked <> True And
        BATMax.Checked <> True And BATAvg.Checked <> True And
        NGMax.Checked <> True And NGAvg.Checked <> True And
        TORQMax.Checked <> True And TORQAvg.Checked <> True Then
            AxiPlotX1.YAxis(3).Visible = False
        Else
            AxiPlotX1.YAxis(3).Visible = True
            If FFMax.Checked = True Or FFAvg.Checked = True Then
                yaxis3_title = getYaxisTitle(yaxis3_title, "FF")
            End If
            If MAPMax.Checked = True Or MAPAvg.Checked = True Then
                yaxis3_title = getYaxisTitle(yaxis3_title, "MAP")
            End If
            If BATMax.Checked = True Or BATAvg.Checked = True Then
                yaxis3_title = getYaxisTitle(yaxis3_title, "BAT")
            End If
            If NGMax.Checked = True Or NGAvg.Checked = True Then
                yaxis3_title = getYaxisTitle(yaxis3_title, "NG")
            End If
            If TORQMax.Checked = True Or TORQAvg.Checked = True Then
                yaxis3_title = getYaxisTitle(yaxis3_title, "TORQ")
            End If
        End If
        AxiPlotX1.YAxis(3).Title = yaxis3_title
    End Sub

    '
    ' typ - Max - maximum data channel value
    ' typ - Avg - average data channel value
    ' name - variable name of controls
    ' beChecked - true - will add this data channel
    ' beChecked - false - will remove this data channel
    '
    Private Sub DrawChannels(ByVal typ As String, ByVal axiplotx As AxiPlotX, ByVal var_name_str As String, ByVal beChecked As Boolean)
        ' Adds or removes one channel per trend whose name occurs in var_name_str. Channels are
        ' named "<trend> <typ>", which is also the name the remove branch rebuilds, so the naming
        ' on both branches must stay identical.
        Dim desByVal_title As String
        Dim regxs_cnt As Integer
        Dim trends_cnt As Integer
        Dim instr_cnt As Integer
        Dim variable_name As String
        Dim graphChannelIndex As Integer
        Dim dataValue As Double
        Dim idx As Integer

        '
        ' construct desByVal_title
        '
        desByVal_title = " " & typ
        '
        ' add variables
        '
        regxs_cnt = trends_flt.Count
        ' Trend names and their positions are taken from the first record, and every record is
        ' then indexed by the same instr_cnt position. trends_flt must therefore be non-empty, and
        ' all records must list their trends in the same order.
        trends_cnt = trends_flt(0).ele_trends.count
        If beChecked = True Then    ' add channels
            For instr_cnt = 0 To trends_cnt - 1
                variable_name = trends_flt(0).ele_trends.Item(instr_cnt).name

                ' This is a substring test against the whole list, so a trend name contained
                ' inside another listed name is also plotted.
                If var_name_str.IndexOf(variable_name) <> -1 Then
                    ' A new channel is added on every check event, so the remove branch must have
                    ' deleted the earlier channel of the same name for names to stay unique.
                    graphChannelIndex = axiplotx.AddChannel
                    axiplotx.Channel(graphChannelIndex).Visible = True
                    axiplotx.Channel(graphChannelIndex).VisibleInLegend = True
                    axiplotx.Channel(graphChannelIndex).Name = variable_name & desByVal_title
                    axiplotx.Channel(graphChannelIndex).TitleText = variable_name & desByVal_title
                    axiplotx.Channel(graphChannelIndex).TraceLineWidth = 2
                    axiplotx.Channel(graphChannelIndex).XAxisName = axiplotx.XAxis(0).Name
                    ' The axis is chosen from the whole var_name_str, not from variable_name, and
                    ' the first matching token wins, so every channel added in one call lands on
                    ' the same axis. For example, "HP LHP" matches none of E1 through USD and goes
                    ' to Y axis 2. If no token matches, YAxisName is left unchanged.
                    If var_name_str.IndexOf("E1") <> -1 Then
                        axiplotx.Channel(graphChannelIndex).YAxisName = axiplotx.YAxis(0).Name
                    ElseIf var_name_str.IndexOf("T1") <> -1 Then
                        axiplotx.Channel(graphChannelIndex).YAxisName = axiplotx.YAxis(0).Name
                    ElseIf var_name_str.IndexOf("RPM") <> -1 Then
                        axiplotx.Channel(graphChannelIndex).YAxisName = axiplotx.YAxis(0).Name
                    ElseIf var_name_str.IndexOf("NP") <> -1 Then
                        axiplotx.Channel(graphChannelIndex).YAxisName = axiplotx.YAxis(0).Name
                    ElseIf var_name_str.IndexOf("C1") <> -1 Then
                        axiplotx.Channel(graphChannelIndex).YAxisName = axiplotx.YAxis(1).Name
                    ElseIf var_name_str.IndexOf("OILT") <> -1 Then
                        axiplotx.Channel(graphChannelIndex).YAxisName = axiplotx.YAxis(1).Name
                    ElseIf var_name_str.IndexOf("CDT") <> -1 Then
                        axiplotx.Channel(graphChannelIndex).YAxisName = axiplotx.YAxis(1).Name
                    ElseIf var_name_str.IndexOf("DIF") <> -1 Then
                        axiplotx.Channel(graphChannelIndex).YAxisName = axiplotx.YAxis(1).Name
                    ElseIf var_name_str.IndexOf("CLD") <> -1 Then
                        axiplotx.Channel(graphChannelIndex).YAxisName = axiplotx.YAxis(2).Name
                    ElseIf var_name_str.IndexOf("OAT") <> -1 Then
                        axiplotx.Channel(graphChannelIndex).YAxisName = axiplotx.YAxis(2).Name
                    ElseIf var_name_str.IndexOf("USD") <> -1 Then
                        axiplotx.Channel(graphChannelIndex).YAxisName = axiplotx.YAxis(2).Name
                    ElseIf var_name_str.IndexOf("HP") <> -1 Then
                        axiplotx.Channel(graphChannelIndex).YAxisName = axiplotx.YAxis(2).Name
                    ElseIf var_name_str.IndexOf("FF") <> -1 Then
                        axiplotx.Channel(graphChannelIndex).YAxisName = axiplotx.YAxis(3).Name
                    ElseIf var_name_str.IndexOf("MAP") <> -1 Then
                        axiplotx.Channel(graphChannelIndex).YAxisName = axiplotx.YAxis(3).Name
                    ElseIf var_name_str.IndexOf("BAT") <> -1 Then
                        axiplotx.Channel(graphChannelIndex).YAxisName = axiplotx.YAxis(3).Name
                    ElseIf var_name_str.IndexOf("NG") <> -1 Then
                        axiplotx.Channel(graphChannelIndex).YAxisName = axiplotx.YAxis(3).Name
                    ElseIf var_name_str.IndexOf("TORQ") <> -1 Then
                        axiplotx.Channel(graphChannelIndex).YAxisName = axiplotx.YAxis(3).Name
                    End If
                    ' Each flight record becomes one point at X = idx + 1, so flight 1 sits at X =
                    ' 1, matching the X axis range that SetXAxis sets.
                    For idx = 0 To regxs_cnt - 1
                        If typ = "Max" Then
                            dataValue = trends_flt.Item(idx).ele_trends.item(instr_cnt).max
                        ElseIf typ = "Avg" Then
                            dataValue = trends_flt.Item(idx).ele_trends.item(instr_cnt).avg
                        End If
                        ' Values equal to 2.0E+200 are treated as missing and added with AddXNull,
                        ' which leaves a gap in the trace instead of plotting a point.
                        If dataValue = 2.0E+200 Then
                            axiplotx.Channel(graphChannelIndex).AddXNull(idx + 1)
                        Else
                            axiplotx.Channel(graphChannelIndex).AddXY(idx + 1, dataValue)
                        End If
                    Next
                End If
            Next
        Else    ' remove channels
            Dim cur_cnt As Integer = axiplotx.ChannelCount()
            ' The list is split on spaces; a trailing space produces an empty last element, whose
            ' lookup name " <typ>" is simply skipped if no channel has that name.
            Dim varname() As String = Split(var_name_str, " ")
            Dim graphchannelname As String

            For idx = 0 To UBound(varname)
                graphchannelname = varname(idx) & desByVal_title
                ' The lookup uses the same "<trend> <typ>" format as the add branch, so only the
                ' Max or only the Avg channel of a trend is removed, and missing channels (-1) are
                ' ignored.
                graphChannelIndex = axiplotx.GetChannelIndexByName(graphchannelname)
                If graphChannelIndex <> -1 Then
                    axiplotx.DeleteChannel(graphChannelIndex)
                End If
            Next
        End If
    End Sub

    Private Function getYaxisTitle(ByVal basic_title As String, ByVal cur_title As String) As String
        ' Joins title parts with ", ": ("", "FF") returns "FF", and ("FF", "MAP") returns "FF,
        ' MAP".
        If basic_title = "" Then
            getYaxisTitle = cur_title
        Else
            getYaxisTitle = basic_title & ", " & cur_title
        End If
    End Function
    '
    ' draw data channels into right area
    '
    Private Sub RYAxis0_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
                                            REGTsMax.CheckedChanged, REGTsAvg.CheckedChanged, _
                                            RTITsMax.CheckedChanged, RTITsAvg.CheckedChanged, _
                                            RRPMMax.CheckedChanged, RRPMAvg.CheckedChanged

        Dim typ As String
        Dim var_name As String = ""
        Dim idx As Integer

        ' Right-chart handler for Y axis 0 groups; it uses only Twin_Title entries, at indices
        ' above those the left handlers use.
        typ = sender.tag
        If sender Is REGTsMax Or sender Is REGTsAvg Then
            For idx = 42 To 47
                var_name = var_name & Twin_Title(idx) & " "
            Next
        ElseIf sender Is RTITsMax Or sender Is RTITsAvg Then
            For idx = 60 To 61
                var_name = var_name & Twin_Title(idx) & " "
            Next
        ElseIf sender Is RRPMMax Or sender Is RRPMAvg Then
            var_name = Twin_Title(67)
        End If

        ' Channels go to AxiPlotX2, and only the right chart's axis 0 is refreshed.
        DrawChannels(typ, AxiPlotX2, var_name, sender.checked)
        TurnOnOffRYaxis0()
        invisibleDataPoint()
    End Sub

    Private Sub TurnOnOffRYaxis0()
        Dim yaxis0_title As String = ""

        ' Same rule as the left axis 0, but the title parts come from the Name of the REGTs, RTITs
        ' and RRPM controls, in that order.
        If REGTsMax.Checked <> True And REGTsAvg.Checked <> True And
            RTITsMax.Checked <> True And RTITsAvg.Checked <> True And
            RRPMMax.Checked <> True And RRPMAvg.Checked <> True Then
            AxiPlotX2.YAxis(0).Visible = False
        Else
            AxiPlotX2.YAxis(0).Visible = True
            If REGTsMax.Checked = True Or REGTsAvg.Checked = True Then
                yaxis0_title = getYaxisTitle(yaxis0_title, REGTs.Name)
            End If
            If RTITsMax.Checked = True Or RTITsAvg.Checked = True Then
                yaxis0_title = getYaxisTitle(yaxis0_title, RTITs.Name)
            End If
            If RRPMMax.Checked = True Or RRPMAvg.Checked = True Then
                yaxis0_title = getYaxisTitle(yaxis0_title, RRPM.Name)
            End If
        End If
        AxiPlotX2.YAxis(0).Title = yaxis0_title
    End Sub

    Private Sub RYAxis1Var_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
                                                RCHTsMax.CheckedChanged, RCHTsAvg.CheckedChanged, _
                                                ROILTMax.CheckedChanged, ROILTAvg.CheckedChanged, _
                                                RCDTMax.CheckedChanged, RCDTAvg.CheckedChanged, _
                                                RDIFMax.CheckedChanged, RDIFAvg.CheckedChanged

        Dim typ As String
        Dim var_name As String = ""
        Dim idx As Integer

        typ = sender.tag
        ' Only CHTs uses a Twin_Title range; the other pairs derive the name from the control
        ' through setDataChannel with "R", for example RCDTMax becomes "RCDT", which DrawChannels
        ' routes to Y axis 1.
        If sender Is RCHTsMax Or sender Is RCHTsAvg Then
            For idx = 51 To 56
                var_name = var_name & Twin_Title(idx) & " "
            Next
            DrawChannels(typ, AxiPlotX2, var_name, sender.checked)
        Else
            ' The "R" argument sends the channels to AxiPlotX2 without adding the L-prefixed twin
            ' used on the left chart.
            setDataChannel(sender.tag, sender.name, sender.checked, "R")
        End If
        TurnOnOffRYaxis1()
        invisibleDataPoint()
    End Sub

    Private Sub TurnOnOffRYaxis1()
        Dim yaxis1_title As String = ""

        ' Right axis 1 is visible when any of its eight boxes is checked, with title parts in the
        ' order RCHTs, ROILT, RCDT, RDIF.
        If RCHTsMax.Checked <> True And RCHTsAvg.Checked <> True And
            ROILTMax.Checked <> True And ROILTAvg.Checked <> True And
            RCDTMax.Checked <> True And RCDTAvg.Checked <> True And
            RDIFMax.Checked <> True And RDIFAvg.Checked <> True Then
            AxiPlotX2.YAxis(1).Visible = False
        Else
            AxiPlotX2.YAxis(1).Visible = True
            If RCHTsMax.Checked = True Or RCHTsAvg.Checked = True Then
                yaxis1_title = getYaxisTitle(yaxis1_title, RCHTs.Name)
            End If
            If ROILTMax.Checked = True Or ROILTAvg.Checked = True Then
                yaxis1_title = getYaxisTitle(yaxis1_title, ROILT.Name)
            End If
            If RCDTMax.Checked = True Or RCDTAvg.Checked = True Then
                yaxis1_title = getYaxisTitle(yaxis1_title, RCDT.Name)
            End If
            If RDIFMax.Checked = True Or RDIFAvg.Checked = True Then
                yaxis1_title = getYaxisTitle(yaxis1_title, RDIF.Name)
            End If
        End If
        AxiPlotX2.YAxis(1).Title = yaxis1_title
    End Sub

    Private Sub RYaxis2var_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
                                            RCLDMax.CheckedChanged, RCLDAvg.CheckedChanged, _
                                            RUSDMax.CheckedChanged, RUSDAvg.CheckedChanged

        Dim typ As String
        Dim var_name As String = ""

        typ = sender.tag
        ' For example, RUSDAvg with Tag "Avg" becomes "RUSD", which contains "USD" and is
        ' therefore placed on Y axis 2 of AxiPlotX2.
        setDataChannel(sender.tag, sender.name, sender.checked, "R")
        TurnOnOffRYaxis2()
        invisibleDataPoint()
    End Sub

    Private Sub TurnOnOffRYaxis2()
        Dim yaxis2_title As String = ""

        ' Right axis 2 has only the USD and CLD pairs, and its title lists USD before CLD, unlike
        ' the left axis 2.
        If RUSDMax.Checked <> True And RUSDAvg.Checked <> True And
        RCLDMax.Checked <> True And RCLDAvg.Checked <> True Then
            AxiPlotX2.YAxis(2).Visible = False
        Else
            AxiPlotX2.YAxis(2).Visible = True
            If RUSDMax.Checked = True Or RUSDAvg.Checked = True Then
                yaxis2_title = getYaxisTitle(yaxis2_title, RUSD.Name)
            End If
            If RCLDMax.Checked = True Or RCLDAvg.Checked = True Then
                yaxis2_title = getYaxisTitle(yaxis2_title, RCLD.Name)
            End If
        End If
        AxiPlotX2.YAxis(2).Title = yaxis2_title
    End Sub

End Class
End Namespace
