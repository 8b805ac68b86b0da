' Lets the user pick a date range, a minimum duration and a report-data choice, then plots flight
' trend values against flight sequence number. Analyze raises getRanges with those filters, clears
' both plots and every checkbox, and then enables only the checkbox pairs whose parameter names
' appear in the first flight's element list in trends_flt. Each checkbox handler adds or removes
' channels on the first plot and recomputes which of its four Y axes is visible and what its title
' reads. Export writes the spreadsheet's active sheet to an .xls file and remembers the chosen
' folder in the saved preferences.
Imports ADODB
Imports System.IO
Imports System.Exception

Namespace EzPlot7._9
Partial Public Class frmNTrendsRange
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' RaiseEvent runs the getRanges handlers synchronously, so the wait cursor covers them. By the
    ''' time clearScreen and EnableCheckbox run, whatever the handlers left in trends_flt is what
    ''' gets read.
    ''' </summary>
    Private Sub btnAnalyze_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim dtStart As System.DateTime
        Dim dtEnd As System.DateTime
        Dim lDuration As Double
        Dim sReportData As String

        dtStart = StartDate.Value
        dtEnd = EndDate.Value
        lDuration = Convert.ToDouble(valDuration.Value)
        sReportData = cboReportData.Text

        Me.Cursor = Cursors.WaitCursor

        RaiseEvent getRanges(dtStart, dtEnd, lDuration, sReportData)

        Me.Cursor = Cursors.Default
        ' Unchecking the boxes here fires their CheckedChanged handlers with Checked False before
        ' clearGraph removes all channels. Clearing must come before EnableCheckbox so no
        ' selection from a previous analysis survives.
        clearScreen()

        ' Any exception from EnableCheckbox is swallowed, for example when trends_flt holds no
        ' flights. The screen then stays as clearScreen left it, with every box disabled and both
        ' plots blank.
        Try
            EnableCheckbox()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' The default file name is built from the aircraft text box. An empty ExportDir preference
    ''' falls back to DataFolderDir before it becomes the dialog's starting folder.
    ''' </summary>
    Private Sub btnExport_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        'Export the spreadsheet to a file
        Try

            Dim objSaveFileDlg As New SaveFileDialog

            With objSaveFileDlg
                .DefaultExt = "xls"
                .AddExtension = True
                .Filter = "Excel files (*.xls)|*.xls"
                .FilterIndex = 1
                .OverwritePrompt = True
                .Title = "Export Data to Excel"

                .FileName = "Trends_" & txtAircraft.Text & ".xls"
                If EZP.Prefs.ExportDir.Length = 0 Then
                    EZP.Prefs.ExportDir = DataFolderDir
                End If
                .InitialDirectory = EZP.Prefs.ExportDir

                .RestoreDirectory = True
                ' Cancelling the dialog leaves the preferences and the file system untouched.
                If .ShowDialog(Me) <> DialogResult.OK Then
                    Exit Sub
                End If

            End With

            ' Keeps everything before the last backslash as the remembered folder, e.g.
            ' "C:\Data\Trends_N1.xls" gives "C:\Data". Preferences are saved before the export, so
            ' the folder is kept even if the export then fails.
            EZP.Prefs.ExportDir = objSaveFileDlg.FileName.Substring(0, objSaveFileDlg.FileName.LastIndexOf("\"))
            EZP.Save()
            Trendssheet.ActiveSheet.Export(objSaveFileDlg.FileName, OWC.SheetExportActionEnum.ssExportActionNone)
            MessageBox.Show("Trends report exported to '" & objSaveFileDlg.FileName & "'", "Export Complete", MessageBoxButtons.OK, MessageBoxIcon.Information)

        Catch e1 As Exception
            ' The same message is shown for any failure inside the Try, including the dialog or
            ' the preference save, not only the export itself.
            MessageBox.Show("Could not export to Excel", "Check Excel installation", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    ''' <summary>
    ''' Defaults to a single-day range of today with no minimum duration, then blanks the plots and
    ''' checkboxes until Analyze is pressed.
    ''' </summary>
    Private Sub frmNTrendsRange_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        StartDate.Value = Today
        EndDate.Value = Today
        valDuration.Value = 0
        cboReportData.Text = "All"
        btnAnalyze.Enabled = True
        btnExport.Enabled = True

        clearScreen()
    End Sub

    Private Sub clearScreen()
        DisableCheckBox(Panel1)
        DisableCheckBox(Panel2)

        clearGraph(AxiPlotX1)
        clearGraph(AxiPlotX2)
    End Sub

    ''' <summary>
    ''' Hides Y axes 0 to 3, which are the four axes the checkbox handlers turn on and off, plus the
    ''' X axis. SetXAxis later makes the X axis visible again.
    ''' </summary>
    Private Sub clearGraph(ByVal plotx As AxiPlotLibrary.AxiPlotX)
        Dim i As Int16

        plotx.RemoveAllChannels()
        For i = 0 To 3
            plotx.YAxis(i).Visible = False
        Next
        plotx.XAxis(0).Visible = False
        plotx.TitleText = ""

    End Sub

    ''' <summary>
    ''' Each control in the panel is cast to CheckBox by the loop variable, so the panel must
    ''' contain only checkboxes. Disabling them keeps parameters absent from the data from being
    ''' chosen.
    ''' </summary>
    Private Sub DisableCheckBox(ByVal pl As Panel)
        Dim chkBox As CheckBox

        For Each chkBox In pl.Controls
            chkBox.Checked = False
            chkBox.Enabled = False
        Next
    End Sub

    ''' <summary>
    ''' Only the first flight's element list decides which checkbox pairs are enabled. The number of
    ''' flights sets the X axis length on both plots.
    ''' </summary>
    Private Sub EnableCheckbox()
        Dim ii As Integer, cnt As Integer, lCount As Integer
        Dim sVar As String

        lCount = trends_flt.Count()
        cnt = trends_flt(0).ele_trends.count()
        sVar = trends_flt(0).ele_trends.item(0).name

        Call SetXAxis(AxiPlotX1, lCount)
        ' The second plot gets an X axis only when the first element's name contains "LE1"
        ' anywhere as a substring.
        If sVar.IndexOf("LE1") <> -1 Then
            Call SetXAxis(AxiPlotX2, lCount)
        End If

        For ii = 0 To cnt - 1
            Select Case trends_flt(0).ele_trends.item(ii).name
                ' Names with an L prefix enable the same Max/Avg pair as the plain name, while
                ' R-prefixed names further down have their own pairs. A name matching no case
                ' enables nothing.
                Case "E1", "E2", "E3", "E4", "E5", "E6", "E7", "E8", "E9", "LE1", "LE2", "LE3", "LE4", "LE5", "LE6"
                    EGTsMax.Enabled = True
                    EGTsAvg.Enabled = True
                Case "C1", "C2", "C3", "C4", "C5", "C6", "C7", "C8", "C9", "LC1", "LC2", "LC3", "LC4", "LC5", "LC6"
                    CHTsMax.Enabled = True
                    CHTsAvg.Enabled = True
                Case "T1", "T2", "LT1", "LT2"
                    TITsMax.Enabled = True
                    TITsAvg.Enabled = True
                Case "CDT", "LCDT"
                    CDTMax.Enabled = True
                    CDTAvg.Enabled = True
                Case "CLD", "LCLD"
                    CLDMax.Enabled = True
                    CLDAvg.Enabled = True
                Case "DIF", "LDIF"
                    DIFMax.Enabled = True
                    DIFAvg.Enabled = True
                Case "FF", "LFF"
                    FFMax.Enabled = True
                    FFAvg.Enabled = True
                Case "MAP", "LMAP"
                    MAPMax.Enabled = True
                    MAPAvg.Enabled = True
                Case "OILT", "LOILT"
                    OILTMax.Enabled = True
                    OILTAvg.Enabled = True
                Case "RPM", "LRPM"
                    RPMMax.Enabled = True
                    RPMAvg.Enabled = True
                Case "USD", "LUSD"
                    USDMax.Enabled = True
                    USDAvg.Enabled = True
                Case "BAT"
                    BATMax.Enabled = True
                    BATAvg.Enabled = True
                Case "OAT"
                    OATMax.Enabled = True
                    OATAvg.Enabled = True
                Case "HP"
                    HPMax.Enabled = True
                    HPAvg.Enabled = True
                Case "ITT"
                    ITTMax.Enabled = True
                    ITTAvg.Enabled = True
                Case "TORQ"
                    TORQMax.Enabled = True
                    TORQAvg.Enabled = True
                Case "NG"
                    NGMax.Enabled = True
                    NGAvg.Enabled = True
                Case "NP"
                    NPMax.Enabled = True
                    NPAvg.Enabled = True

                    'for RE1
                Case "RE1", "RE2", "RE3", "RE4", "RE5", "RE6"
                    REGTsMax.Enabled = True
                    REGTsAvg.Enabled = True

                Case "RC1", "RC2", "RC3", "RC4", "RC5", "RC6"
                    RCHTsMax.Enabled = True
                    RCHTsAvg.Enabled = True

                Case "RT1", "RT2"
                    RTITsMax.Enabled = True
                    RTITsAvg.Enabled = True

                Case "RCLD"
                    RCLDMax.Enabled = True
                    RCLDAvg.Enabled = True

                Case "RFF"
                    RFFMax.Enabled = True
                    RFFAvg.Enabled = True

                Case "RMAP"
                    RMAPMax.Enabled = True
                    RMAPAvg.Enabled = True

                Case "RDIF"
                    RDIFMax.Enabled = True
                    RDIFAvg.Enabled = True

                Case "RUSD"
                    RUSDMax.Enabled = True
                    RUSDAvg.Enabled = True

                Case "ROILT"
                    ROILTMax.Enabled = True
                    ROILTAvg.Enabled = True

                Case "RCDT"
                    RCDTMax.Enabled = True
                    RCDTAvg.Enabled = True

                Case "RRPM"
                    RRPMMax.Enabled = True
                    RRPMAvg.Enabled = True


            End Select

        Next ii

    End Sub

    ''' <summary>
    ''' The title repeats the current filter values, so it reflects the controls at call time rather
    ''' than at the time of the getRanges call.
    ''' </summary>
    Private Sub SetXAxis(ByVal xplot As AxiPlotLibrary.AxiPlotX, ByVal cnt As Integer)

        xplot.TitleText = txtAircraft.Text & ", Flight from """ & StartDate.Value & " to " & EndDate.Value & """, Minimum duration " & valDuration.Value

        'Set up XAxis attributes
        With xplot

            .XAxis(0).LabelsFormatStyle = iPlotLibrary.TxiPlotTextFormat.iptfValue
            .XAxis(0).Min = 1
            ' With Min 1 and Span cnt - 1 the axis runs from 1 to cnt. For example, 5 flights give
            ' an axis from 1 to 5 with ticks every 1, and a single flight gives a zero span.
            .XAxis(0).Span = cnt - 1
            .XAxis(0).Title = "Flight Sequence Number"
            .XAxis(0).DesiredIncrement = 1
            .XAxis(0).DesiredStart = 1
            .XAxis(0).LabelsPrecision = 0
            .XAxis(0).Visible = True
        End With

    End Sub

    ''' <summary>
    ''' The checkbox Tag is passed to DrawChannels as the variable name. sVarNameChoice is a
    ''' space-separated list of titles taken from Single_Title and Twin_Title, and the checked state
    ''' tells DrawChannels whether to add or remove. Everything is drawn on the first plot against Y
    ''' axis 0.
    ''' </summary>
    Private Sub YAxis0Var_checkedChange(ByVal sender As Object, ByVal e As System.EventArgs) Handles EGTsMax.CheckedChanged, RPMMax.CheckedChanged, ITTMax.CheckedChanged, NPMax.CheckedChanged, NPAvg.CheckedChanged, ITTAvg.CheckedChanged, RPMAvg.CheckedChanged, TITsAvg.CheckedChanged, EGTsAvg.CheckedChanged
        Dim sVarName As String, sVar As String
        Dim ii As Integer, jj As Integer
        Dim sVarNameChoice As String = ""

        ' sender is typed Object, so Tag and Checked are read through late binding.
        sVarName = sender.tag

        If sender Is EGTsMax Or sender Is EGTsAvg Then
            ' Per the inline notes, Single_Title indices 0-8 hold E1-E9 and Twin_Title indices 0-5
            ' hold LE1-LE6. One checkbox therefore draws every EGT channel at once.
            For ii = 0 To 8   'E1-E9
                sVarNameChoice &= Single_Title(ii) & " "
            Next

            For jj = 0 To 5  'LE1-LE6
                sVarNameChoice &= Twin_Title(jj) & " "
            Next

        ElseIf sender Is TITsMax Or sender Is TITsAvg Then
            For ii = 18 To 19  'T1-T2
                sVarNameChoice &= Single_Title(ii) & " "
            Next

            For jj = 18 To 19   'LT1-LT2
                sVarNameChoice &= Twin_Title(jj) & " "
            Next

        ElseIf sender Is RPMMax Or sender Is RPMAvg Then
            ' RPM and the other single-variable groups use fixed indices into the title arrays
            ' instead of a range.
            sVarNameChoice = Single_Title(29) & " " & Twin_Title(25)
        ElseIf sender Is NPMax Or sender Is NPAvg Then
            sVarNameChoice = Single_Title(41)
        ElseIf sender Is ITTMax Or sender Is ITTAvg Then
            sVarNameChoice = Single_Title(43)
        End If

        ' Axis visibility is recomputed only after the channels change, so the axis state follows
        ' the new checkbox state.
        Call DrawChannels(sVarName, Me.AxiPlotX1, sVarNameChoice, sender.checked)

        Call TurnOnOffYAxis0()

        Call invisibleDataPoint()
        Return
    End Sub

    ''' <summary>
    ''' Same flow as the Y axis 0 handler, but for the group shown on Y axis 1. CHT titles come from
    ''' Single_Title 9-17 and Twin_Title 9-14.
    ''' </summary>
    Private Sub YAxis1Var_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DIFMax.CheckedChanged, OILTMax.CheckedChanged, OILTAvg.CheckedChanged, DIFAvg.CheckedChanged, CDTAvg.CheckedChanged, CHTsAvg.CheckedChanged
        Dim sVarName As String, sVar As String
        Dim ii As Integer, jj As Integer
        Dim sVarNameChoice As String = ""

        sVarName = sender.tag

        If sender Is CHTsMax Or sender Is CHTsAvg Then
            For ii = 9 To 17   'C1-C9
                sVarNameChoice &= Single_Title(ii) & " "
            Next

            For jj = 9 To 14   'LC1-LC6
                sVarNameChoice &= Twin_Title(jj) & " "
            Next

        ElseIf sender Is DIFMax Or sender Is DIFAvg Then
            sVarNameChoice = Single_Title(31) & " " & Twin_Title(26)
        ElseIf sender Is CDTMax Or sender Is CDTAvg Then
            sVarNameChoice = Single_Title(23) & " " & Twin_Title(22)
        ElseIf sender Is OILTMax Or sender Is OILTAvg Then
            sVarNameChoice = Single_Title(21) & " " & Twin_Title(21)
        End If

        Call DrawChannels(sVarName, Me.AxiPlotX1, sVarNameChoice, sender.checked)

        Call turnOnOffYAxis1()
        Call invisibleDataPoint()
        Return

    End Sub


    ''' <summary>
    ''' This group and the Y axis 3 group go through setDataChannel with the checkbox name and an
    ''' empty choice string rather than DrawChannels, then refresh their own axis.
    ''' </summary>
    Private Sub Yaxis2Var_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles USDMax.CheckedChanged, OATMax.CheckedChanged, HPMax.CheckedChanged, HPAvg.CheckedChanged, OATAvg.CheckedChanged, USDAvg.CheckedChanged, CLDAvg.CheckedChanged
        setDataChannel(sender.tag, sender.name, sender.checked, "")
        Call turnOnOffYAxis2()
        Call invisibleDataPoint()
        Return
    End Sub

    Private Sub Yaxis3Var_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles FFMax.CheckedChanged, MAPMax.CheckedChanged, BATMax.CheckedChanged, TORQMax.CheckedChanged, NGMax.CheckedChanged, TORQAvg.CheckedChanged, BATAvg.CheckedChanged, MAPAvg.CheckedChanged, FFAvg.CheckedChanged, NGAvg.CheckedChanged
        setDataChannel(sender.tag, sender.name, sender.checked, "")
        Call turnOnOffYaxis3()
        Call invisibleDataPoint()
        Return
    End Sub
    ''' <summary>
    ''' Axis 3 is visible only if at least one of its ten boxes is checked. The title is built by
    ''' feeding the running string back through getYaxisTitle in the fixed order FF, MAP, BAT, NG,
    ''' TORQ. For example, with FFAvg and BATMax checked it calls getYaxisTitle("", "FF") and then
    ''' passes that result with "BAT".
    ''' </summary>
    Private Sub turnOnOffYaxis3()
        Dim sTitle As String = ""

        If FFMax.Checked = False And FFAvg.Checked = False And MAPMax.Checked = False And MAPAvg.Checked = False And BATMax.Checked = False And BATAvg.Checked = False And NGMax.Checked = False And NGAvg.Checked = False And TORQMax.Checked = False And TORQAvg.Checked = False Then
            AxiPlotX1.YAxis(3).Visible = False
        Else
            AxiPlotX1.YAxis(3).Visible = True

            If FFMax.Checked Or FFAvg.Checked Then
                sTitle = getYaxisTitle(sTitle, "FF")

            End If

            If MAPMax.Checked Or MAPAvg.Checked Then
                sTitle = getYaxisTitle(sTitle, "MAP")

            End If

            If BATMax.Checked Or BATAvg.Checked Then
                sTitle = getYaxisTitle(sTitle, "BAT")

            End If

            If NGMax.Checked Or NGAvg.Checked Then
                sTitle = getYaxisTitle(sTitle, "NG")

            End If

            If TORQMax.Checked Or TORQAvg.Checked Then
                sTitle = getYaxisTitle(sTitle, "TORQ")

            End If
        End If

        ' The title is assigned in both branches, so hiding the axis also clears any stale title.
        AxiPlotX1.YAxis(3).Title = sTitle

    End Sub

    ''' <summary>
    ''' Same rule as axis 3 for CLD, OAT, USD and HP. The order of the getYaxisTitle calls fixes the
    ''' order of names in the title.
    ''' </summary>
    Private Sub turnOnOffYAxis2()
        Dim sTitle As String = ""

        If CLDMax.Checked = False And CLDAvg.Checked = False And OATMax.Checked = False And OATAvg.Checked = False And USDMax.Checked = False And USDAvg.Checked = False And HPMax.Checked = False And HPAvg.Checked = False Then
            AxiPlotX1.YAxis(2).Visible = False
        Else
            AxiPlotX1.YAxis(2).Visible = True

            If CLDMax.Checked Or CLDAvg.Checked Then
                sTitle = getYaxisTitle(sTitle, "CLD")

            End If

            If OATMax.Checked Or OATAvg.Checked Then
                sTitle = getYaxisTitle(sTitle, "OAT")

            End If

            If USDMax.Checked Or USDAvg.Checked Then
                sTitle = getYaxisTitle(sTitle, "USD")

            End If

            If HPMax.Checked Or HPAvg.Checked Then
                sTitle = getYaxisTitle(sTitle, "HP")

            End If
        End If

        AxiPlotX1.YAxis(2).Title = sTitle

    End Sub

    ''' <summary>
    ''' Same rule for CHTs, OILT, CDT and DIF on axis 1. Both the Max and Avg box of a group count
    ''' as a reason to show the axis and add its name once.
    ''' </summary>
    Private Sub turnOnOffYAxis1()

        Dim sTitle As String = ""

        If CHTsMax.Checked = False And CHTsAvg.Checked = False And OILTMax.Checked = False And OILTAvg.Checked = False And CDTMax.Checked = False And CDTAvg.Checked = False And DIFMax.Checked = False And DIFAvg.Checked = False Then
            AxiPlotX1.YAxis(1).Visible = False
        Else
            AxiPlotX1.YAxis(1).Visible = True

            If CHTsMax.Checked Or CHTsAvg.Checked Then
                sTitle = getYaxisTitle(sTitle, "CHTs")

            End If

            If OILTMax.Checked Or OILTAvg.Checked Then
                sTitle = getYaxisTitle(sTitle, "OILT")

            End If

            If CDTMax.Checked Or CDTAvg.Checked Then
                sTitle = getYaxisTitle(sTitle, "CDT")

            End If

            If DIFMax.Checked Or DIFAvg.Checked Then
                sTitle = getYaxisTitle(sTitle, "DIF")

            End If
        End If

        AxiPlotX1.YAxis(1).Title = sTitle

    End Sub
End Class
End Namespace
