' Stand-in for the Office Web Components spreadsheet control (AxOWC.AxSpreadsheet), written from the
' program's calls: a WinForms control holding one worksheet (OWC.Worksheet, a real cell store) that it
' draws as a grid with column letters and row numbers, frozen rows/columns kept in view, scroll bars.
Imports System.ComponentModel

Namespace AxOWC

    Public Class AxSpreadsheet
        Inherits Control
        Implements ISupportInitialize

        Private ReadOnly sheet As New OWC.Worksheet
        Private ReadOnly vScroll As New VScrollBar With {.Dock = DockStyle.Right, .Maximum = 200, .LargeChange = 10}
        ''' <summary>
        ''' This maximum never changes, and a WinForms scroll bar's value tops out at Maximum -
        ''' LargeChange + 1, here 56, so scrolling stops 56 columns past the frozen ones. OnPaint
        ''' later raises only the vertical maximum.
        ''' </summary>
        Private ReadOnly hScroll As New HScrollBar With {.Dock = DockStyle.Bottom, .Maximum = 60, .LargeChange = 5}
        Private Const HeaderHeight As Integer = 18
        Private Const RowHeaderWidth As Integer = 40

        Public Sub New()
            SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.UserPaint Or ControlStyles.ResizeRedraw, True)
            BackColor = Color.White
            sheet.Owner = Me
            Controls.Add(vScroll)
            Controls.Add(hScroll)
            AddHandler vScroll.ValueChanged, Sub() Invalidate()
            AddHandler hScroll.ValueChanged, Sub() Invalidate()
        End Sub

        ''' <summary>
        ''' OcxState is only stored here and never read, whereas the real wrapper, built on AxHost,
        ''' restores the control's saved settings from it, so settings saved with the form have no
        ''' effect in this stub.
        ''' </summary>
        Public Property OcxState As AxHost.State
        Public Property ContainingControl As ContainerControl

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        Public ReadOnly Property ActiveSheet As OWC.Worksheet
            Get
                Return sheet
            End Get
        End Property

        Private Shared Function ColumnName(ByVal col As Integer) As String
            Dim s As String = ""
            While col > 0
                s = ChrW(AscW("A"c) + (col - 1) Mod 26) & s
                col = (col - 1) \ 26
            End While
            Return s
        End Function

        ''' <summary>Rows and columns drawn: the frozen ones, then from the scroll position on.</summary>
        Private Function Shown(ByVal frozen As Integer, ByVal scroll As Integer, ByVal max As Integer) As List(Of Integer)
            Dim list As New List(Of Integer)
            For i As Integer = 1 To frozen
                list.Add(i)
            Next
            For i As Integer = frozen + 1 + scroll To Math.Min(max, frozen + scroll + 200)
                list.Add(i)
            Next
            Return list
        End Function

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            Dim g As Graphics = e.Graphics
            g.Clear(Color.White)
            Dim areaW As Integer = Width - vScroll.Width, areaH As Integer = Height - hScroll.Height
            Dim cols As New List(Of Integer), xs As New List(Of Integer)
            Dim x As Integer = RowHeaderWidth
            For Each c As Integer In Shown(sheet.FrozenColumns, hScroll.Value, OWC.Worksheet.MaxColumns)
                If x >= areaW Then Exit For
                cols.Add(c) : xs.Add(x)
                x += Math.Max(8, CInt(sheet.ColumnWidthOf(c)))
            Next
            xs.Add(x)
            Dim y As Integer = HeaderHeight
            Dim sfLeft As New StringFormat With {.LineAlignment = StringAlignment.Center, .Trimming = StringTrimming.Character, .FormatFlags = StringFormatFlags.NoWrap}
            Dim sfMid As New StringFormat With {.Alignment = StringAlignment.Center, .LineAlignment = StringAlignment.Center}
            vScroll.Maximum = Math.Max(200, sheet.UsedRange.R2 + 50)
            Dim frozenY As Integer = -1
            For Each r As Integer In Shown(sheet.FrozenRows, vScroll.Value, OWC.Worksheet.MaxRows)
                If y >= areaH Then Exit For
                Dim h As Integer = 18
                For Each c As Integer In cols
                    If sheet.CellText(r, c) <> "" Then h = Math.Max(h, CInt(CDbl(sheet.FormatOf(r, c, "Size", 10.0)) * 1.7))
                Next
                g.FillRectangle(Brushes.Gainsboro, 0, y, RowHeaderWidth, h)
                g.DrawString(r.ToString(), Font, Brushes.Black, New RectangleF(0, y, RowHeaderWidth, h), sfMid)
                For k As Integer = 0 To cols.Count - 1
                    Dim cell As New Rectangle(xs(k), y, xs(k + 1) - xs(k), h)
                    g.DrawRectangle(Pens.LightGray, cell)
                    Dim text As String = sheet.CellText(r, cols(k))
                    If text = "" Then Continue For
                    Dim size As Single = CSng(sheet.FormatOf(r, cols(k), "Size", 10.0))
                    Dim bold As Boolean = CBool(sheet.FormatOf(r, cols(k), "Bold", False))
                    Dim top As Boolean = sheet.FormatOf(r, cols(k), "VAlignment", Nothing) IsNot Nothing
                    sfLeft.LineAlignment = If(top, StringAlignment.Near, StringAlignment.Center)
                    Using f As New Font(Font.FontFamily, Math.Max(4.0F, size), If(bold, FontStyle.Bold, FontStyle.Regular))
                        ' Text runs on over empty cells to its right, as in a spreadsheet.
                        Dim last As Integer = k
                        While last + 1 < cols.Count AndAlso sheet.CellText(r, cols(last + 1)) = ""
                            last += 1
                        End While
                        g.DrawString(text, f, Brushes.Black, New RectangleF(cell.Left + 2, cell.Top, xs(last + 1) - cell.Left - 3, h), sfLeft)
                    End Using
                Next
                Dim sel As OWC.Range = sheet.Selection
                If sel IsNot Nothing AndAlso r >= sel.R1 AndAlso r <= sel.R2 Then
                    For k As Integer = 0 To cols.Count - 1
                        If cols(k) >= sel.C1 AndAlso cols(k) <= sel.C2 Then g.DrawRectangle(Pens.Black, xs(k), y, xs(k + 1) - xs(k), h)
                    Next
                End If
                y += h
                If r = sheet.FrozenRows Then frozenY = y
            Next
            If frozenY > 0 Then g.DrawLine(Pens.Black, 0, frozenY, areaW, frozenY)
            g.FillRectangle(Brushes.Gainsboro, 0, 0, areaW, HeaderHeight)
            For k As Integer = 0 To cols.Count - 1
                g.DrawRectangle(Pens.Gray, xs(k), 0, xs(k + 1) - xs(k), HeaderHeight)
                g.DrawString(ColumnName(cols(k)), Font, Brushes.Black, New RectangleF(xs(k), 0, xs(k + 1) - xs(k), HeaderHeight), sfMid)
                If cols(k) = sheet.FrozenColumns Then g.DrawLine(Pens.Black, xs(k + 1), 0, xs(k + 1), areaH)
            Next
            MyBase.OnPaint(e)
        End Sub

        Protected Overrides Sub OnMouseWheel(ByVal e As MouseEventArgs)
            vScroll.Value = Math.Max(0, Math.Min(vScroll.Maximum, vScroll.Value - Math.Sign(e.Delta) * 3))
            MyBase.OnMouseWheel(e)
        End Sub
    End Class

End Namespace
