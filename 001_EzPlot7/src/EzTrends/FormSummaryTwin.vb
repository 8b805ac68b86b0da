' Shows a side-by-side "left" and "right" engine summary: two grids of summary values, two delta
' grids, and two rows of nine cylinder panels colored from the deltas. On load, SignatureArray
' gathers every panel and hides it. CreateSummary then has modSummary fill the summary and delta
' grids, and FillSignature shows and colors only RawData1.Cyl_Num panels per side. The delta grids
' must be filled before FillSignature reads them. State comes from shared values (PlotCSV,
' AircraftID, FltID, total_select, RawData1, R/G/B) and from MainForm's engine-type menus.
Option Strict Off
Option Explicit On
Namespace EzTrends
Public Class FormSummaryTwin

	''' <summary>
	''' The nine left-side panels in cylinder order, so index i is cylinder i+1; FillSignature
	''' relies on that order.
	''' </summary>
	Dim tubes, tours As ArrayList
    ''' <summary>
    ''' The same nine-panel lists for the right-hand side, indexed in parallel with tubes and tours.
    ''' </summary>
    Dim tubesR, toursR As ArrayList

    Private Sub FormSummaryTwin_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SignatureArray()
        CreateSummary()  'modSummary.vb Sub
        ' Shows the form only after all grids and panels are filled.
        Me.Show()
    End Sub

    ''' <summary>
    ''' Builds the four panel lists and hides all nine of each kind, so unused cylinders stay hidden
    ''' once FillSignature reveals the first Cyl_Num.
    ''' </summary>
    Private Sub SignatureArray()
        Dim i As Integer

        tubes = New ArrayList
        tubes.Add(cylTube1)
        tubes.Add(cylTube2)
        tubes.Add(cylTube3)
        tubes.Add(cylTube4)
        tubes.Add(cylTube5)
        tubes.Add(cylTube6)
        tubes.Add(cylTube7)
        tubes.Add(cylTube8)
        tubes.Add(cylTube9)

        tours = New ArrayList
        tours.Add(cylTour1)
        tours.Add(cylTour2)
        tours.Add(cylTour3)
        tours.Add(cylTour4)
        tours.Add(cylTour5)
        tours.Add(cylTour6)
        tours.Add(cylTour7)
        tours.Add(cylTour8)
        tours.Add(cylTour9)

        Dim tube, tour As Object
        For i = 0 To tours.Count - 1
            tube = tubes(i)
            ' The elements are typed Object, so Visible is set late-bound; Option Strict Off
            ' allows this.
            tube.visible() = False
            tour = tours(i)
            tour.visible() = False
        Next i

        tubesR = New ArrayList
        tubesR.Add(cylTube1R)
        tubesR.Add(cylTube2R)
        tubesR.Add(cylTube3R)
        tubesR.Add(cylTube4R)
        tubesR.Add(cylTube5R)
        tubesR.Add(cylTube6R)
        tubesR.Add(cylTube7R)
        tubesR.Add(cylTube8R)
        tubesR.Add(cylTube9R)

        toursR = New ArrayList
        toursR.Add(cylTour1R)
        toursR.Add(cylTour2R)
        toursR.Add(cylTour3R)
        toursR.Add(cylTour4R)
        toursR.Add(cylTour5R)
        toursR.Add(cylTour6R)
        toursR.Add(cylTour7R)
        toursR.Add(cylTour8R)
        toursR.Add(cylTour9R)

        Dim tubeR, tourR As Object
        ' tours.Count is 9, which also bounds the right-side lists since they hold nine panels
        ' each.
        For i = 0 To tours.Count - 1
            tubeR = tubesR(i)
            tubeR.visible() = False
            tourR = toursR(i)
            tourR.visible() = False
        Next i
    End Sub
    ''' <summary>
    ''' Sets up the header and the edit button, fills all four grids, then colors the cylinder
    ''' panels.
    ''' </summary>
    Private Sub CreateSummary()
        ' The edit button is shown only when PlotCSV is false.
        If PlotCSV Then
            cmdEdit.Visible = False
        Else
            cmdEdit.Visible = True
        End If

        ' Trim("_"c) strips underscores from both ends only, e.g. "__AB__" becomes "AB".
        Label2.Text = "Aircraft Number: " & AircraftID.Trim("_"c)
        Dim temp As String = ""
        Dim i As Integer
        For i = 0 To total_select - 1
            temp = temp & FltID(i) & ", "
        Next i
        ' Drops the trailing ", ". For IDs "A" and "B", temp is "A, B, " (length 6) and
        ' Substring(0, 4) of the trimmed "A, B," gives "A, B".
        temp = Trim(temp).Substring(0, temp.Length - 2)
		TextBox1.Text = temp
		' Call subroutine in modSummary.vb file - actual work of filling cells
		modSummary.FillSummary(SummarySheet, "left")
		modSummary.FillSummary(SummarySheetR, "right")
		' Each delta grid is built from its own side's summary grid, so the two FillSummary calls
		' must come first.
		modSummary.FillDelta(deltaSheet, SummarySheet)
        modSummary.FillDelta(deltaSheetR, SummarySheetR)
        FillSignature()
    End Sub

    ''' <summary>
    ''' Colors each shown cylinder from its delta-grid row. Item(column, row) reads row i+3, so
    ''' cylinder 1 uses row 3. Column 2 drives the tour panel and column 1 the tube panel. The
    ''' percent text becomes a Double, and RGB_selection turns it into the shared R, G, B used right
    ''' after each call.
    ''' </summary>
    Private Sub FillSignature()
        Dim i, delta As Integer
        Dim index As Integer
        Dim rgb As Double

        ' Runs first so the picture and layout match the engine type before the panels are shown.
        ShowEngineType() 'sub below
        For i = 0 To RawData1.Cyl_Num - 1
            index = i + 3
            tours(i).Visible = True
            delta = 2 'Left
            rgb = modSummary.ConvertPercenttoDouble(deltaSheet.Item(delta, index).value)
            modSummary.RGB_selection(rgb)
            tours(i).BackColor = Color.FromArgb(R, G, B)
            toursR(i).Visible = True
            delta = 2 'Right
            rgb = modSummary.ConvertPercenttoDouble(deltaSheetR.Item(delta, index).value)
            modSummary.RGB_selection(rgb)
            toursR(i).BackColor = Color.FromArgb(R, G, B)
            tubes(i).Visible = True
            delta = 1 'Left
            rgb = modSummary.ConvertPercenttoDouble(deltaSheet.Item(delta, index).value)
            modSummary.RGB_selection(rgb)
            tubes(i).backcolor = Color.FromArgb(R, G, B)
            tubesR(i).Visible = True
            delta = 1 'Right
            rgb = modSummary.ConvertPercenttoDouble(deltaSheetR.Item(delta, index).value)
            modSummary.RGB_selection(rgb)
            tubesR(i).backcolor = Color.FromArgb(R, G, B)
        Next i
    End Sub
    ''' <summary>
    ''' Picks the picture pair and the stacking of the Lpl/Rpl rows for the engine type and cylinder
    ''' count. Lycoming stacks rows 1..n from the top (32, 72, 112 ...); otherwise the order is
    ''' reversed. For example, with 6 cylinders, Lpl1 sits at 32 or at 112.
    ''' </summary>
    Public Sub ShowEngineType() 'called from modSummary too
        ' Show first pictures if Lycoming, second pics if Continental
        If MainForm.menuLycoming.Checked Then
            LPictureBox1.Visible = True
            LPictureBox2.Visible = False
            RPictureBox1.Visible = True
            RPictureBox2.Visible = False
        Else
            LPictureBox1.Visible = False
            LPictureBox2.Visible = True
            RPictureBox1.Visible = False
            RPictureBox2.Visible = True
        End If

        ' Show or hide columns depending on number of cylinders
        Lpl1.Visible = True : Lpl2.Visible = True
        Rpl1.Visible = True : Rpl2.Visible = True
        Lpl3.Visible = False : Rpl3.Visible = False
        Lpl4.Visible = False : Rpl4.Visible = False
        Lpl5.Visible = False : Rpl5.Visible = False
        ' Only 4, 6 and 9 change heights and positions; any other count keeps the current layout
        ' with only rows 1 and 2 visible.
        Select Case RawData1.Cyl_Num
            Case 4
                GroupBox1.Height = 120
                GroupBox2.Height = 120
                If MainForm.menuLycoming.Checked Then
                    Lpl1.Top = 32
                    Lpl2.Top = 72
                    Rpl1.Top = 32
                    Rpl2.Top = 72
                Else
                    Lpl1.Top = 72
                    Lpl2.Top = 32
                    Rpl1.Top = 72
                    Rpl2.Top = 32
                End If
            Case 6  '6-cylinder aircraft
                Lpl3.Visible = True : Rpl3.Visible = True
                GroupBox1.Height = 160
                GroupBox2.Height = 160
                If MainForm.menuLycoming.Checked Then
                    Lpl1.Top = 32
                    Lpl2.Top = 72
                    Lpl3.Top = 112
                    Rpl1.Top = 32
                    Rpl2.Top = 72
                    Rpl3.Top = 112
                Else
                    Lpl1.Top = 112
                    Lpl2.Top = 72
                    Lpl3.Top = 32
                    Rpl1.Top = 112
                    Rpl2.Top = 72
                    Rpl3.Top = 32
                End If
            Case 9
                Lpl3.Visible = True : Rpl3.Visible = True
                Lpl4.Visible = True : Rpl4.Visible = True
                Lpl5.Visible = True : Rpl5.Visible = True
                GroupBox1.Height = 242
                GroupBox2.Height = 242
                If MainForm.menuLycoming.Checked Then
                    Lpl1.Top = 32
                    Lpl2.Top = 72
                    Lpl3.Top = 112
                    Lpl4.Top = 152
                    Lpl5.Top = 192
                    Rpl1.Top = 32
                    Rpl2.Top = 72
                    Rpl3.Top = 112
                    Rpl4.Top = 152
                    Rpl5.Top = 192
                Else
                    Lpl1.Top = 192
                    Lpl2.Top = 152
                    Lpl3.Top = 112
                    Lpl4.Top = 72
                    Lpl5.Top = 32
                    Rpl1.Top = 192
                    Rpl2.Top = 152
                    Rpl3.Top = 112
                    Rpl4.Top = 72
                    Rpl5.Top = 32
                End If
        End Select
    End Sub
    ''' <summary>
    ''' Clicking either side's picture switches the engine type through MainForm's menu. A visible
    ''' first picture means Lycoming is showing, so Continental is chosen, and the reverse.
    ''' </summary>
    Private Sub toggleEngineType(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LPictureBox1.Click, LPictureBox2.Click, RPictureBox1.Click, RPictureBox2.Click
        If LPictureBox1.Visible = True Or RPictureBox1.Visible = True Then
            MainForm.menuContinental.PerformClick()
        Else
            MainForm.menuLycoming.PerformClick()
        End If
    End Sub
    ''' <summary>
    ''' The left grid spans from x=2 up to the LineMID divider, and the right grid starts one pixel
    ''' past it with the same width.
    ''' </summary>
    Private Sub FormSummaryTwin_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        SummarySheet.Left = 2
        Dim newRight As Integer = LineMID.Left - SummarySheet.Left
        SummarySheet.Width = newRight
        SummarySheetR.Left = LineMID.Left + 1
        SummarySheetR.Width = SummarySheet.Width
    End Sub

    Private Sub cmdEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEdit.Click
        ' The flight-info dialog is modal and disposed when it closes.
        Using fm As New frmFltInfo
            fm.ShowDialog()
        End Using
    End Sub

    Private Sub SummarySheet_CellPainting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellPaintingEventArgs) Handles SummarySheet.CellPainting, SummarySheetR.CellPainting
        ' Color CHT grid to red if certain cylinders exceed higher limit
        ' Everything else is default black?
        Dim col As Integer = e.ColumnIndex
        ' The check runs only while painting the row 4 cells after the first column. It colors row
        ' 2 of that same column, not the painted cell.
        If col > 0 And e.RowIndex = 4 Then   'index starts at 0, EGT=3, CHT=4
            Dim HighLimit As Integer
            Dim LowLimit As Integer
            Try
                ' sender is late-bound as the DataGridView being painted, so both grids share this
                ' handler. For example, row 2 = 450 and row 4 = 400 turns the row 2 cell red;
                ' nothing here sets it back.
                HighLimit = Convert.ToInt32(sender.Item(col, 2).Value)
                LowLimit = Convert.ToInt32(sender.Item(col, 4).Value)
            Catch ex As Exception  ' Value may not be convertible if blank string
                Exit Sub
            End Try
            If HighLimit > LowLimit Then
                sender.item(col, 2).Style.ForeColor = Color.Red
            End If
        End If
    End Sub

    Private Sub FormSummaryTwin_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        ' The X only hides the form, which the Summary menus show again; StartAction sets
        ' ClickImport before it closes the views for good.
        If Not ClickImport Then
            e.Cancel = True
            Me.Hide()
        Else
            e.Cancel = False
        End If
    End Sub
    
End Class
End Namespace
