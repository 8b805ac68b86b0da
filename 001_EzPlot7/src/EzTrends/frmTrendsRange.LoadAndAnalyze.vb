' Runs a trends-range form. On load and after each analysis, every checkbox in the two panels is
' unchecked and disabled, and both plots are emptied. Analyze raises GetRanges with the chosen
' dates, duration and data choice. It then formats the grid and re-enables the Max/Avg checkbox
' pairs for element names found in trends_flt. clearScreen must run before EnableCheckbox, or
' boxes from an earlier analysis would stay enabled.
Imports AxiPlotLibrary
Imports iPlotLibrary

Namespace EzTrends
Partial Public Class frmTrendsRange
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Raised only from btnAnalyze_Click. Its handlers run synchronously, so the grid and
    ''' trends_flt are read only after every handler has returned.
    ''' </summary>
    Public Event GetRanges As GetRangesEventHandler

    ''' <summary>
    ''' Defaults: both dates are today, duration is 0 and the data choice is "All".
    ''' </summary>
    Private Sub frmTrendsRange_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.StartDate.Value = Today
        Me.EndDate.Value = Today

        Me.valDuration.Value = 0

        Me.cboReportData.Text = "All"
        Me.btnAnalyze.Enabled = True
        Me.btnExport.Enabled = True

        ' Leaves every checkbox disabled until an analysis finds matching element names.
        Call clearScreen()
    End Sub

    ''' <summary>
    ''' Resets both checkbox panels and both plots. Load calls it, and Analyze calls it just before
    ''' EnableCheckbox.
    ''' </summary>
    Private Sub clearScreen()
        Call DisableCheckBox(Me.Panel1)
        Call DisableCheckBox(Me.Panel2)

        Call clearGraph(AxiPlotX1)
        Call clearGraph(AxiPlotX2)
    End Sub

    Private Sub DisableCheckBox(ByVal pl As Panel)
        ' The loop casts each child control to CheckBox, so any other control type in the panel
        ' throws InvalidCastException.
        For Each ctrl As CheckBox In pl.Controls
            ctrl.Checked = False
            ctrl.Enabled = False
        Next ctrl
    End Sub

    Private Sub clearGraph(ByVal plotx As AxiPlotX)
        ' Removes all channels, hides Y axes 0 to 3 and X axis 0, and blanks the title.
        plotx.RemoveAllChannels()

        For i As Integer = 0 To 3
            plotx.YAxis(i).Visible = False
        Next

        plotx.XAxis(0).Visible = False
        plotx.TitleText = ""
    End Sub

    Private Sub btnAnalyze_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnalyze.Click
        Dim StartDate As Date = Me.StartDate.Value
        Dim EndDate As Date = Me.EndDate.Value
        Dim duration As Double = Me.valDuration.Value
        Dim data_flag As String = Me.cboReportData.Text

        Me.Cursor = Cursors.WaitCursor
        ' If no handler is attached, nothing runs and the grid keeps its previous contents.
        RaiseEvent GetRanges(StartDate, EndDate, duration, data_flag)
        Me.Cursor = System.Windows.Forms.Cursors.Default

        Call ConfigDataGridView()

        Call clearScreen()
        ' Any exception from EnableCheckbox is swallowed. Boxes it enabled before the failure stay
        ' enabled, and the rest stay disabled.
        Try
            Call EnableCheckbox()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub ConfigDataGridView()
        Dim dt_grid As New System.Data.DataTable
        ' The DataTable created on the line above is replaced by the grid's own DataSource cast to
        ' DataTable.
        dt_grid = CType(dgvTrendsSheet.DataSource, System.Data.DataTable)

        Dim Rows As Integer = Me.dgvTrendsSheet.Rows.Count
        ' An empty grid gets no freezing, widths or formatting.
        If Rows = 0 Then
            Exit Sub
        End If
        Dim Cols As Integer = dgvTrendsSheet.Columns.Count
        Dim date_Item As Date
        Dim type_item As String

        ' Freezes the first three columns, so the grid needs at least three columns whenever it
        ' has rows.
        Me.dgvTrendsSheet.Columns.Item(0).Frozen = True
        Me.dgvTrendsSheet.Columns.Item(1).Frozen = True
        Me.dgvTrendsSheet.Columns.Item(2).Frozen = True

        ' Every column becomes unsortable. Widths are 55 for column 0, 110 for column 1 and 45 for
        ' all others.
        For i As Integer = 0 To Cols - 1
            Me.dgvTrendsSheet.Columns.Item(i).SortMode = DataGridViewColumnSortMode.NotSortable
            If i = 0 Then
                Me.dgvTrendsSheet.Columns.Item(i).Width = 55
            ElseIf i = 1 Then
                Me.dgvTrendsSheet.Columns.Item(i).Width = 110
            Else
                Me.dgvTrendsSheet.Columns.Item(i).Width = 45
            End If
        Next

        For i As Integer = 0 To Rows - 1
            ' Column 1 is read as a date and written back as text with a two-digit year and
            ' 24-hour time. A value at 2:05:09 PM therefore shows as 14:05:09.
            date_Item = CDate(Me.dgvTrendsSheet.Rows(i).Cells(1).Value)
            Me.dgvTrendsSheet.Rows(i).Cells(1).Value = Format(date_Item, "MM/dd/yy HH:mm:ss")

            type_item = CStr(Me.dgvTrendsSheet.Rows(i).Cells(2).Value)
            ' Column 2 selects the row colour: white for MAX, light yellow for MIN, antique white
            ' for AVG. Any other value keeps the default style.
            Select Case type_item
                Case "MAX"
                    Me.dgvTrendsSheet.Rows(i).DefaultCellStyle.BackColor = Color.White
                Case "MIN"
                    Me.dgvTrendsSheet.Rows(i).DefaultCellStyle.BackColor = Color.LightYellow
                Case "AVG"
                    Me.dgvTrendsSheet.Rows(i).DefaultCellStyle.BackColor = Color.AntiqueWhite

            End Select
        Next
    End Sub

    Private Sub EnableCheckbox()
        ' If trends_flt is empty, every checkbox stays disabled.
        If Me.trends_flt.Count = 0 Then
            Exit Sub
        End If

        Dim name As String
        ' Only the first entry of trends_flt is scanned, and the name used for the plot check is
        ' its first element's name.
        Dim count As Integer = Me.trends_flt(0).ele_trends.count
        name = Me.trends_flt(0).ele_trends.item(0).name

        Call SetXAxis(AxiPlotX1, trends_flt.Count)
        ' IndexOf looks for a substring, so a first name of "LE1" gives the second plot an X axis,
        ' while "E1" leaves it alone.
        If name.IndexOf("LE1") <> -1 Then
            Call SetXAxis(AxiPlotX2, trends_flt.Count)
        End If

        For i As Integer = 0 To count - 1
            name = Me.trends_flt(0).ele_trends.item(i).name

            ' Names must match exactly. Each matching name enables its Max and Avg pair, a
            ' repeated name just sets the same flags again, and names not listed enable nothing.
            Select Case name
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
                ' R-prefixed names enable a separate set of boxes from the plain and L-prefixed
                ' names above.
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
        Next
    End Sub

End Class
End Namespace
