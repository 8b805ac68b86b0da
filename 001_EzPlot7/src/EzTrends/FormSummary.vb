' Builds a summary window for the selected flights. It shows the aircraft and the flight list,
' fills SummarySheet and deltaSheet, and colours one pair of controls per cylinder from the
' deltaSheet percentages. Load first runs SignatureArray, which gathers the nine tube controls and
' nine tour controls into two parallel lists and hides them all. It then runs CreateSummary, whose
' last step, FillSignature, shows and colours the first Cyl_Num pairs. ShowEngineType lays out the
' cylinder panels by count and by the Lycoming menu choice, and clicking the picture boxes flips
' that choice through the main form's menus.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System.Data.oledb
Imports System.Data.sqlClient

Namespace EzTrends
Public Class FormSummary
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Index i in tubes and in tours refers to the same cylinder, so the two lists must keep the
	''' same order and length.
	''' </summary>
	Private tubes As Collections.ArrayList
	Private tours As Collections.ArrayList

	Private Sub FormSummary_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

		' SignatureArray has to run before CreateSummary, because FillSignature indexes the tubes
		' and tours lists that it builds.
		SignatureArray()
		CreateSummary()

		Me.Show()

	End Sub

	Private Sub SignatureArray()
		tubes = New Collections.ArrayList()
		tubes.Add(cylTube1)
		tubes.Add(cylTube2)
		tubes.Add(cylTube3)
		tubes.Add(cylTube4)
		tubes.Add(cylTube5)
		tubes.Add(cylTube6)
		tubes.Add(cylTube7)
		tubes.Add(cylTube8)
		tubes.Add(cylTube9)

		tours = New Collections.ArrayList()
		tours.Add(cylTour1)
		tours.Add(cylTour2)
		tours.Add(cylTour3)
		tours.Add(cylTour4)
		tours.Add(CylTour5)
		tours.Add(cylTour6)
		tours.Add(cylTour7)
		tours.Add(cylTour8)
		tours.Add(cylTour9)

        ' Every pair starts hidden, and FillSignature shows only the first Cyl_Num pairs, so
        ' controls for cylinders the engine lacks stay invisible.
        For i As Integer = 0 To tours.Count - 1
            tubes.Item(i).visible = False
            tours.Item(i).visible = False
        Next

	End Sub

	Private Sub CreateSummary()

		' The edit button that opens frmFltInfo is offered only when PlotCSV is false.
		If PlotCSV Then
			cmdEdit.Visible = False
		Else
			cmdEdit.Visible = True
		End If

		Label2.Text = "Aircraft Number: " & AircraftID.Trim("_"c)

		Dim flights As String = ""
		For i = 0 To total_select - 1
			flights = flights & FltID(i) & ", "
		Next
		' Trim drops the trailing space and Substring drops the comma: for flights 12 and 15 the
		' text "12, 15, " (8 characters) trims to 7, and Substring(0, 6) gives "12, 15".
		flights = Trim(flights).Substring(0, flights.Length - 2)
		TextBox1.Text = flights

		Dim numcols As Integer
        numcols = RawData1.dgvCsvsheet.Columns.Count

		Dim colscreated As Integer = numcols - 1
		FillSummary(SummarySheet, "")
		FillDelta(deltaSheet, SummarySheet)
		FillSignature()

	End Sub

	Private Sub FillSignature()
		Dim deltacol As Integer
		Dim deltarow As Integer = 0
		Dim pctDelta As Double

		ShowEngineType()

		' Cylinder i reads deltaSheet row i + 3, so the first cylinder uses row 3; column 2
		' colours its tour control and column 1 colours its tube control.
		For i = 0 To RawData1.Cyl_Num - 1
			deltarow = i + 3
			tours.Item(i).Visible = True
			deltacol = 2
			pctDelta = ConvertPercenttoDouble(deltaSheet.Item(deltacol, deltarow).Value)
			' RGB_selection is called right before each Color.FromArgb(R, G, B), so the colour
			' built there comes from that cell's percentage and not from the previous cell.
			RGB_selection(pctDelta)
			tours.Item(i).BackColor = Color.FromArgb(R, G, B)
			tubes.Item(i).Visible = True
			deltacol = 1
			pctDelta = ConvertPercenttoDouble(deltaSheet.Item(deltacol, deltarow).Value)
			RGB_selection(pctDelta)
			tubes.Item(i).backcolor = Color.FromArgb(R, G, B)
		Next

	End Sub

    Public Sub ShowEngineType()
        If MainForm.menuLycoming.Checked Then
            PictureBox1.Visible = True
            PictureBox2.Visible = False
        Else
            PictureBox1.Visible = False
            PictureBox2.Visible = True
        End If

        Panel1.Visible = True
        Panel2.Visible = True
        ' Panels sit 40 pixels apart starting at 40. With Lycoming checked Panel1 is at the top,
        ' otherwise the order is reversed. For 6 cylinders without Lycoming: Panel3 is at 40,
        ' Panel2 at 80, Panel1 at 120, and the group box height is 170. Counts other than 4, 6, 7,
        ' 8 and 9 leave the layout as it was.
        Select Case RawData1.Cyl_Num
            Case 4
                Panel3.Visible = False
                Panel4.Visible = False
                Panel5.Visible = False
                GroupBox1.Height = 130
                If MainForm.menuLycoming.Checked Then
                    Panel1.Top = 80 / 2
                    Panel2.Top = 80 / 2 + 40
                Else
                    Panel1.Top = 80 / 2 + 40
                    Panel2.Top = 80 / 2
                End If
            Case 6
                Panel3.Visible = True
                Panel4.Visible = False
                Panel5.Visible = False
                GroupBox1.Height = 80 / 2 + 130
                If MainForm.menuLycoming.Checked Then
                    Panel1.Top = 80 / 2
                    Panel2.Top = Panel1.Top + 40
                    Panel3.Top = Panel2.Top + 40
                Else
                    Panel1.Top = 80 / 2 + 80
                    Panel2.Top = 80 / 2 + 40
                    Panel3.Top = 80 / 2
                End If
            Case 7, 8
                Panel3.Visible = True
                Panel4.Visible = True
                Panel5.Visible = False
                GroupBox1.Height = 80 / 2 + 170
                If MainForm.menuLycoming.Checked Then
                    Panel1.Top = 80 / 2
                    Panel2.Top = Panel1.Top + 40
                    Panel3.Top = Panel2.Top + 40
                    Panel4.Top = Panel3.Top + 40
                Else
                    Panel1.Top = 80 / 2 + 120
                    Panel2.Top = 80 / 2 + 80
                    Panel3.Top = 80 / 2 + 40
                    Panel4.Top = 80 / 2
                End If
            Case 9
                Panel3.Visible = True
                Panel4.Visible = True
                Panel5.Visible = True
                GroupBox1.Height = 80 / 2 + 208
                If MainForm.menuLycoming.Checked Then
                    Panel1.Top = 80 / 2
                    Panel2.Top = Panel1.Top + 40
                    Panel3.Top = Panel2.Top + 40
                    Panel4.Top = Panel3.Top + 40
                    Panel5.Top = Panel4.Top + 40
                Else
                    Panel1.Top = 80 / 2 + 160
                    Panel2.Top = 80 / 2 + 120
                    Panel3.Top = 80 / 2 + 80
                    Panel4.Top = 80 / 2 + 40
                    Panel5.Top = 80 / 2
                End If
        End Select

    End Sub

	Private Sub toggleEngineType(ByVal sender As System.Object, ByVal e As System.EventArgs) _
	Handles PictureBox1.Click, PictureBox2.Click
		' ShowEngineType makes PictureBox1 visible exactly when Lycoming is checked, so a click
		' selects the other engine's menu.
		If PictureBox1.Visible Then
			MainForm.menuContinental.PerformClick()
		Else
			MainForm.menuLycoming.PerformClick()
		End If
	End Sub

	Private Sub cmdEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEdit.Click
		' Using disposes the dialog once it closes, so each click makes a new one.
		Using FltInfo As New frmFltInfo
			FltInfo.ShowDialog()
		End Using
	End Sub

    Private Sub SummarySheet_CellPainting(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellPaintingEventArgs) Handles SummarySheet.CellPainting
        ' While row 4 is painted, the time values in rows 2 and 4 of the same column
        ' are compared; if the value in row 2 is the greater one, row 2 is shown in red.

        ' Column index for current cell being painted
        Dim FlightStartColumn = e.ColumnIndex

        ' Column 0 holds the summary descriptions and is not checked.
        If FlightStartColumn > 0 And e.RowIndex = 4 Then

            Dim CurrentFlightStartTime As Int32
            Dim PreviousFlightStartTime As Int32
            Dim reason As Exception

            ' If either cell fails to convert, for example a value with a colon, the handler
            ' leaves and the column is not coloured.
            Try
                ' Convert.ToInt32 won't parse "12:34" but will parse "1234"
                CurrentFlightStartTime = Convert.ToInt32(sender.Item(FlightStartColumn, 2).Value)
                PreviousFlightStartTime = Convert.ToInt32(sender.Item(FlightStartColumn, 4).Value)
            Catch reason
                Exit Sub
            End Try

            If (CurrentFlightStartTime > PreviousFlightStartTime) Then
                ' The colour is set on row 2's style while row 4 is being painted.
                sender.item(FlightStartColumn, 2).Style.ForeColor = Color.Red
            End If

        End If

    End Sub

    Private Sub FormSummary_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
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
