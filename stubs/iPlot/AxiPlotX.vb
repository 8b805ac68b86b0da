' Stand-in for the iPlot ActiveX chart control (AxiPlotLibrary.AxiPlotX) and its event argument
' classes, written from the program's calls. A WinForms control that keeps every channel, axis,
' cursor, limit, label and annotation the program sets and draws them plainly: the visible channels
' as lines on their axes, the title and labels, a legend, the limit lines and the data cursor.
' The user's actions raise the events the program handles: a click on the plot places the data
' cursor (OnClickDataCursor; on a point also OnClickDataPoint), a drag on the cursor moves it
' (OnMouseMoveDataCursor), a drag on a movable limit in select mode moves it
' (OnLimitLine1PositionChange), any other drag is the zoom box (OnBeforeZoomBox, then the axes take
' the box, then OnYAxisMinChange/OnYAxisMinSpanChange), a click on a legend entry clicks the channel
' (right button: OnPopupMenuChannel), and the toolbar buttons raise OnToolBarButtonClick. A Y axis
' range changed by the program or by Resume raises OnYAxisMinChange/OnYAxisMinSpanChange as well.
Imports System.ComponentModel
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports System.Linq
Imports iPlotLibrary

Namespace AxiPlotLibrary

    Public Class IiPlotXEvents_OnClickChannelEvent
        Inherits EventArgs
        Public index As Integer
        Public Sub New(ByVal index As Integer)
            Me.index = index
        End Sub
    End Class

    Public Class IiPlotXEvents_OnPopupMenuChannelEvent
        Inherits EventArgs
        Public index As Integer
        Public Sub New(ByVal index As Integer)
            Me.index = index
        End Sub
    End Class

    Public Class IiPlotXEvents_OnGotFocusChannelEvent
        Inherits EventArgs
    End Class

    Public Class IiPlotXEvents_OnClickDataPointEvent
        Inherits EventArgs
        Public channelIndex As Integer
        Public dataIndex As Integer
        Public Sub New(ByVal channelIndex As Integer, ByVal dataIndex As Integer)
            Me.channelIndex = channelIndex
            Me.dataIndex = dataIndex
        End Sub
    End Class

    Public Class IiPlotXEvents_OnMouseDownEvent
        Inherits EventArgs
        Public x As Integer
        Public y As Integer
        Public Sub New(ByVal x As Integer, ByVal y As Integer)
            Me.x = x
            Me.y = y
        End Sub
    End Class

    Public Class IiPlotXEvents_OnToolBarButtonClickEvent
        Inherits EventArgs
    End Class

    Public Class IiPlotXEvents_OnBeforeZoomBoxEvent
        Inherits EventArgs
    End Class

    Public Class IiPlotXEvents_OnYAxisMinSpanChangeEvent
        Inherits EventArgs
    End Class

    Public Class IiPlotXEvents_OnYAxisMinChangeEvent
        Inherits EventArgs
    End Class

    Public Class IiPlotXEvents_OnClickDataCursorEvent
        Inherits EventArgs
    End Class

    Public Class IiPlotXEvents_OnMouseMoveDataCursorEvent
        Inherits EventArgs
    End Class

    Public Class IiPlotXEvents_OnLimitLine1PositionChangeEvent
        Inherits EventArgs
    End Class

    ''' <summary>
    ''' Derives from Control and paints the chart itself in managed code, unlike the AxImp-generated
    ''' AxiPlotLibrary.AxiPlotX, which derives from AxHost and hosts the iPlot ActiveX control. So
    ''' the drawing, layout and mouse handling below are this class's own and not iPlot's.
    ''' </summary>
    Public Class AxiPlotX
        Inherits Control
        Implements ISupportInitialize

        Private ReadOnly channels As New List(Of iPlotChannelX)
        Private ReadOnly xAxes As New List(Of iPlotAxisX)
        Private ReadOnly yAxes As New List(Of iPlotAxisX)
        Private ReadOnly limits As New List(Of iPlotLimitX)
        Private ReadOnly plotLabels As New List(Of iPlotLabelX)
        Private ReadOnly annotations As New List(Of iPlotAnnotationX)
        Private ReadOnly cursor0 As New iPlotDataCursorX
        Private ReadOnly toolBar0 As New iPlotToolBarX
        Private ReadOnly legend0 As New iPlotLegendX
        Private ReadOnly dataView0 As New iPlotDataViewX
        Private _titleText As String = ""
        Private _titleVisible As Boolean = True
        Private _titleFontColor As Color = Color.White
        Private _backGroundColor As Color = Color.Black
        ''' <summary>Axis ranges before the user's first zoom (X axes then Y axes), for Resume.</summary>
        Private savedView As List(Of Double())

        Public Event OnClickChannel(ByVal sender As Object, ByVal e As IiPlotXEvents_OnClickChannelEvent)
        Public Event OnPopupMenuChannel(ByVal sender As Object, ByVal e As IiPlotXEvents_OnPopupMenuChannelEvent)
        Public Event OnGotFocusChannel(ByVal sender As Object, ByVal e As IiPlotXEvents_OnGotFocusChannelEvent)
        Public Event OnClickDataPoint(ByVal sender As Object, ByVal e As IiPlotXEvents_OnClickDataPointEvent)
        Public Shadows Event OnMouseDown(ByVal sender As Object, ByVal e As IiPlotXEvents_OnMouseDownEvent)
        Public Event OnToolBarButtonClick(ByVal sender As Object, ByVal e As IiPlotXEvents_OnToolBarButtonClickEvent)
        Public Event OnBeforeZoomBox(ByVal sender As Object, ByVal e As IiPlotXEvents_OnBeforeZoomBoxEvent)
        Public Event OnYAxisMinSpanChange(ByVal sender As Object, ByVal e As IiPlotXEvents_OnYAxisMinSpanChangeEvent)
        Public Event OnYAxisMinChange(ByVal sender As Object, ByVal e As IiPlotXEvents_OnYAxisMinChangeEvent)
        Public Event OnClickDataCursor(ByVal sender As Object, ByVal e As IiPlotXEvents_OnClickDataCursorEvent)
        Public Event OnMouseMoveDataCursor(ByVal sender As Object, ByVal e As IiPlotXEvents_OnMouseMoveDataCursorEvent)
        Public Event OnLimitLine1PositionChange(ByVal sender As Object, ByVal e As IiPlotXEvents_OnLimitLine1PositionChangeEvent)
        Public Event OnBeforePrint(ByVal sender As Object, ByVal e As EventArgs)
        Public Event OnAfterPrint(ByVal sender As Object, ByVal e As EventArgs)

        Public Sub New()
            SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.UserPaint Or ControlStyles.ResizeRedraw, True)
            ' First state: one X axis, five Y axes (Y0 and Y1 shown), labels lblHobs and lblMax.
            xAxes.Add(NewAxis("X-Axis 1"))
            For i As Integer = 0 To 4
                Dim ax As iPlotAxisX = NewAxis("Y-Axis " & (i + 1))
                ax.Visible = (i < 2)
                yAxes.Add(ax)
            Next
            For Each n As String In New String() {"lblHobs", "lblMax"}
                Dim lbl As New iPlotLabelX With {.Owner = Me}
                lbl.Name = n
                plotLabels.Add(lbl)
            Next
            cursor0.Owner = Me : cursor0.Chart = Me
            toolBar0.Owner = Me : toolBar0.Chart = Me
            legend0.Owner = Me : dataView0.Owner = Me
        End Sub

        Private Function NewAxis(ByVal axisName As String) As iPlotAxisX
            Dim ax As New iPlotAxisX With {.Owner = Me, .Name = axisName}
            Return ax
        End Function

        ' ---- design-time members ----
        Public Property OcxState As AxHost.State
        ''' <summary>
        ''' OcxState and this property are plain stored values that nothing in this class reads. In
        ''' an AxHost wrapper, the OcxState set by the designer carries the control's persisted
        ''' design-time settings. Here the starting axes and labels come only from the constructor.
        ''' </summary>
        Public Property ContainingControl As ContainerControl

        ''' <summary>
        ''' BeginInit and EndInit do nothing here, unlike AxHost's implementations, which take part
        ''' in initializing the hosted ActiveX control.
        ''' </summary>
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        ' ---- indexed parts (each also as get_X, the form the program uses as well) ----
        Public Function Channel(ByVal index As Integer) As iPlotChannelX
            Return channels(index)
        End Function
        Public Function get_Channel(ByVal index As Integer) As iPlotChannelX
            Return channels(index)
        End Function
        Public Function XAxis(ByVal index As Integer) As iPlotAxisX
            Return xAxes(index)
        End Function
        Public Function get_XAxis(ByVal index As Integer) As iPlotAxisX
            Return xAxes(index)
        End Function
        Public Function YAxis(ByVal index As Integer) As iPlotAxisX
            Return yAxes(index)
        End Function
        Public Function get_YAxis(ByVal index As Integer) As iPlotAxisX
            Return yAxes(index)
        End Function
        Public Function DataCursor(ByVal index As Integer) As iPlotDataCursorX
            If index <> 0 Then Throw New ArgumentOutOfRangeException("index")
            Return cursor0
        End Function
        Public Function get_DataCursor(ByVal index As Integer) As iPlotDataCursorX
            Return DataCursor(index)
        End Function
        Public Function ToolBar(ByVal index As Integer) As iPlotToolBarX
            If index <> 0 Then Throw New ArgumentOutOfRangeException("index")
            Return toolBar0
        End Function
        Public Function get_ToolBar(ByVal index As Integer) As iPlotToolBarX
            Return ToolBar(index)
        End Function
        Public Function Limit(ByVal index As Integer) As iPlotLimitX
            Return limits(index)
        End Function
        Public Function get_Limit(ByVal index As Integer) As iPlotLimitX
            Return limits(index)
        End Function
        Public Function Labels(ByVal index As Integer) As iPlotLabelX
            Return plotLabels(index)
        End Function
        Public Function get_Labels(ByVal index As Integer) As iPlotLabelX
            Return plotLabels(index)
        End Function
        Public Function Annotation(ByVal index As Integer) As iPlotAnnotationX
            Return annotations(index)
        End Function
        Public Function get_Annotation(ByVal index As Integer) As iPlotAnnotationX
            Return annotations(index)
        End Function
        Public Function Legend(ByVal index As Integer) As iPlotLegendX
            If index <> 0 Then Throw New ArgumentOutOfRangeException("index")
            Return legend0
        End Function
        Public Function get_Legend(ByVal index As Integer) As iPlotLegendX
            Return Legend(index)
        End Function
        Public Function DataView(ByVal index As Integer) As iPlotDataViewX
            If index <> 0 Then Throw New ArgumentOutOfRangeException("index")
            Return dataView0
        End Function
        Public Function get_DataView(ByVal index As Integer) As iPlotDataViewX
            Return DataView(index)
        End Function

        ' ---- channels, limits, annotations, labels ----
        Public ReadOnly Property ChannelCount As Integer
            Get
                Return channels.Count
            End Get
        End Property

        ''' <summary>Adds a channel on X axis 0 / Y axis 0 and returns its index (0, 1, 2… after RemoveAllChannels).</summary>
        Public Function AddChannel() As Integer
            Dim ch As New iPlotChannelX With {.Owner = Me}
            ch.Name = "Channel " & (channels.Count + 1)
            ch.TitleText = ch.Name
            ch.XAxisName = xAxes(0).Name
            ch.YAxisName = yAxes(0).Name
            Dim palette() As Color = {Color.Red, Color.Lime, Color.Blue, Color.Yellow, Color.Aqua, Color.Fuchsia, Color.Orange, Color.White}
            ch.Color = CUInt(ColorTranslator.ToOle(palette(channels.Count Mod palette.Length)))
            channels.Add(ch)
            RequestRedraw()
            Return channels.Count - 1
        End Function

        Public Sub RemoveAllChannels()
            channels.Clear()
            RequestRedraw()
        End Sub

        Public Sub DeleteChannel(ByVal index As Integer)
            channels.RemoveAt(index)
            RequestRedraw()
        End Sub

        Public Sub ClearAllData()
            For Each ch As iPlotChannelX In channels
                ch.Clear()
            Next
            RequestRedraw()
        End Sub

        Public Function GetChannelIndexByName(ByVal channelName As String) As Integer
            For i As Integer = 0 To channels.Count - 1
                If channels(i).Name = channelName Then Return i
            Next
            Return -1
        End Function

        Public Function GetLabelIndexByName(ByVal labelName As String) As Integer
            For i As Integer = 0 To plotLabels.Count - 1
                If plotLabels(i).Name = labelName Then Return i
            Next
            Return -1
        End Function

        Public Function AddLimit() As Integer
            limits.Add(New iPlotLimitX With {.Owner = Me, .XAxisName = xAxes(0).Name, .YAxisName = yAxes(0).Name})
            RequestRedraw()
            Return limits.Count - 1
        End Function

        Public Sub RemoveAllLimits()
            limits.Clear()
            RequestRedraw()
        End Sub

        Public Function AddAnnotation() As Integer
            annotations.Add(New iPlotAnnotationX With {.Owner = Me})
            RequestRedraw()
            Return annotations.Count - 1
        End Function

        Public Sub RemoveAllAnnotations()
            annotations.Clear()
            RequestRedraw()
        End Sub

        ' ---- title and colours ----
        Public Property TitleText As String
            Get
                Return _titleText
            End Get
            Set(value As String)
                _titleText = If(value, "") : RequestRedraw()
            End Set
        End Property

        Public Property TitleVisible As Boolean
            Get
                Return _titleVisible
            End Get
            Set(value As Boolean)
                _titleVisible = value : RequestRedraw()
            End Set
        End Property

        Public Property TitleFontColor As Color
            Get
                Return _titleFontColor
            End Get
            Set(value As Color)
                _titleFontColor = value : RequestRedraw()
            End Set
        End Property

        ''' <summary>Kept as given (compared with Color.White/Black by the program).</summary>
        Public Property BackGroundColor As Color
            Get
                Return _backGroundColor
            End Get
            Set(value As Color)
                _backGroundColor = value : RequestRedraw()
            End Set
        End Property

        ' ---- zoom memory for the toolbar's Resume ----
        Private Sub SaveViewOnce()
            ' A range the program set since the last save (e.g. its own zoom back) is the view to resume to.
            If savedView IsNot Nothing AndAlso Not xAxes.Concat(yAxes).Any(Function(a) a.ProgramSet) Then Exit Sub
            For Each ax As iPlotAxisX In xAxes.Concat(yAxes)
                ax.ProgramSet = False
            Next
            savedView = New List(Of Double())
            For Each ax As iPlotAxisX In xAxes.Concat(yAxes)
                savedView.Add(New Double() {ax.Min, ax.Span})
            Next
        End Sub

        ''' <summary>Undoes the user's zooms, unless the program has set an axis range since.</summary>
        Friend Sub RestoreView()
            If savedView Is Nothing Then Exit Sub
            Dim all As List(Of iPlotAxisX) = xAxes.Concat(yAxes).ToList()
            If Not all.Any(Function(a) a.ProgramSet) Then
                For i As Integer = 0 To all.Count - 1
                    all(i).SetRange(savedView(i)(0), savedView(i)(1))
                Next
                RaiseEvent OnYAxisMinChange(Me, New IiPlotXEvents_OnYAxisMinChangeEvent())
                RaiseEvent OnYAxisMinSpanChange(Me, New IiPlotXEvents_OnYAxisMinSpanChangeEvent())
            End If
            savedView = Nothing
        End Sub

        ' ---- layout ----
        Private Const ToolBarHeight As Integer = 22
        Private Const YAxisWidth As Integer = 58
        Private Const LegendWidth As Integer = 110
        Private Const XAxisHeight As Integer = 36
        Private ReadOnly toolButtons As New List(Of KeyValuePair(Of String, Rectangle))

        Private Function TextLines() As List(Of String)
            Dim lines As New List(Of String)
            If _titleVisible AndAlso _titleText <> "" Then lines.AddRange(_titleText.Replace(vbCrLf, vbLf).Split(CChar(vbLf)))
            For Each lbl As iPlotLabelX In plotLabels
                If lbl.Caption <> "" Then lines.Add(lbl.Caption)
            Next
            Return lines
        End Function

        Private Function PlotRect() As Rectangle
            Dim top As Integer = ToolBarHeight + 4 + TextLines().Count * (Font.Height + 1) + 6
            Dim left As Integer = 8 + yAxes.Where(Function(a) a.Visible).Count() * YAxisWidth
            Return New Rectangle(left, top, Math.Max(10, Width - LegendWidth - left - 8), Math.Max(10, Height - XAxisHeight - top))
        End Function

        Private Function LegendEntries() As List(Of Integer)
            Dim list As New List(Of Integer)
            For i As Integer = 0 To channels.Count - 1
                If channels(i).Visible AndAlso channels(i).VisibleInLegend Then list.Add(i)
            Next
            Return list
        End Function

        Private Function LegendRect(ByVal k As Integer) As Rectangle
            Dim p As Rectangle = PlotRect()
            Return New Rectangle(p.Right + 8, p.Top + k * (Font.Height + 2), LegendWidth - 8, Font.Height + 2)
        End Function

        Private Function AxisByName(ByVal list As List(Of iPlotAxisX), ByVal axisName As String) As iPlotAxisX
            For Each ax As iPlotAxisX In list
                If ax.Name = axisName Then Return ax
            Next
            Return list(0)
        End Function

        Private Shared Function ToPx(ByVal ax As iPlotAxisX, ByVal v As Double, ByVal a As Integer, ByVal length As Integer, ByVal invert As Boolean) As Single
            Dim span As Double = If(ax.Span = 0, 1, ax.Span)
            Dim f As Double = (v - ax.Min) / span
            If invert Then f = 1 - f
            Return CSng(Math.Max(-100000.0, Math.Min(100000.0, a + f * length)))
        End Function

        Private Function XPx(ByVal ax As iPlotAxisX, ByVal v As Double, ByVal p As Rectangle) As Single
            Return ToPx(ax, v, p.Left, p.Width, False)
        End Function

        Private Function YPx(ByVal ax As iPlotAxisX, ByVal v As Double, ByVal p As Rectangle) As Single
            Return ToPx(ax, v, p.Top, p.Height, True)
        End Function

        Private Shared Function Ole(ByVal c As UInteger) As Color
            Return ColorTranslator.FromOle(CInt(c And &HFFFFFFUI))
        End Function

        ' ---- painting ----
        Private redrawPending As Boolean

        ''' <summary>A point added widens its axes; a zoom of the user stops that until Resume.</summary>
        Friend Sub Track(ByVal ch As iPlotChannelX, ByVal x As Double, ByVal y As Double)
            If savedView IsNot Nothing Then Exit Sub
            AxisByName(xAxes, ch.XAxisName).Include(x)
            AxisByName(yAxes, ch.YAxisName).Include(y)
        End Sub

        ''' <summary>The program changed a Y axis range: it raises the events a zoom raises.</summary>
        Friend Sub AxisSet(ByVal ax As iPlotAxisX, ByVal minChanged As Boolean)
            If Not yAxes.Contains(ax) Then Exit Sub
            If minChanged Then RaiseEvent OnYAxisMinChange(Me, New IiPlotXEvents_OnYAxisMinChangeEvent())
            RaiseEvent OnYAxisMinSpanChange(Me, New IiPlotXEvents_OnYAxisMinSpanChangeEvent())
        End Sub

        ''' <summary>Asks for one repaint however many parts change before it (points are added one by one).</summary>
        Friend Sub RequestRedraw()
            If redrawPending Then Exit Sub
            redrawPending = True
            Invalidate()
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            redrawPending = False
            Dim g As Graphics = e.Graphics
            g.Clear(_backGroundColor)
            Dim p As Rectangle = PlotRect()
            DrawToolBar(g)
            Dim y As Integer = ToolBarHeight + 4
            Using b As New SolidBrush(_titleFontColor)
                Dim sf As New StringFormat With {.Alignment = StringAlignment.Center}
                For Each line As String In TextLines()
                    g.DrawString(line, Font, b, New RectangleF(0, y, Width, Font.Height + 1), sf)
                    y += Font.Height + 1
                Next
            End Using
            DrawAxes(g, p)
            g.SetClip(p)
            For Each a As iPlotAnnotationX In annotations
                Dim ci As Integer = GetChannelIndexByName(a.ChannelName)
                Dim ax As iPlotAxisX = If(ci >= 0, AxisByName(xAxes, channels(ci).XAxisName), xAxes(0))
                Using pen As New Pen(Ole(a.PenColor), Math.Max(1, a.PenWidth))
                    Dim x As Single = XPx(ax, a.X, p)
                    g.DrawLine(pen, x, p.Top, x, p.Bottom)
                End Using
            Next
            For Each ch As iPlotChannelX In channels
                If ch.Visible Then DrawChannel(g, p, ch)
            Next
            For Each lim As iPlotLimitX In limits
                If lim.Visible Then
                    Using pen As New Pen(Ole(lim.Color), Math.Max(1, lim.LineWidth))
                        Dim ly As Single = YPx(AxisByName(yAxes, lim.YAxisName), lim.Line1Position, p)
                        g.DrawLine(pen, p.Left, ly, p.Right, ly)
                    End Using
                End If
            Next
            If CursorShown() Then
                Dim cx As Single = CSng(p.Left + cursor0.Pointer1Position / 100 * p.Width)
                Using pen As New Pen(Color.Gray, 1) With {.DashStyle = DashStyle.Dash}
                    g.DrawLine(pen, cx, p.Top, cx, p.Bottom)
                End Using
                Using b As New SolidBrush(Ole(xAxes(0).LabelsFontColor))
                    g.DrawString(xAxes(0).LabelText(cursor0.ValueX), Font, b, cx + 2, p.Top + 2)
                End Using
            End If
            If dragMode = DragKind.Zoom Then
                Using pen As New Pen(Color.Gray, 1) With {.DashStyle = DashStyle.Dot}
                    g.DrawRectangle(pen, Rectangle.FromLTRB(Math.Min(downAt.X, dragAt.X), Math.Min(downAt.Y, dragAt.Y), Math.Max(downAt.X, dragAt.X), Math.Max(downAt.Y, dragAt.Y)))
                End Using
            End If
            g.ResetClip()
            DrawLegend(g)
            MyBase.OnPaint(e)
        End Sub

        Private Function CursorShown() As Boolean
            Return cursor0.Visible AndAlso cursor0.Style <> TxiPlotDataCursorStyle.iPlotCursorOff
        End Function

        Private Sub DrawChannel(ByVal g As Graphics, ByVal p As Rectangle, ByVal ch As iPlotChannelX)
            Dim xa As iPlotAxisX = AxisByName(xAxes, ch.XAxisName)
            Dim ya As iPlotAxisX = AxisByName(yAxes, ch.YAxisName)
            Dim col As Color = Ole(ch.Color)
            Dim run As New List(Of PointF)
            Using pen As New Pen(col, Math.Max(1, ch.TraceLineWidth))
                For i As Integer = 0 To ch.Xs.Count
                    If i = ch.Xs.Count OrElse ch.Nulls(i) Then
                        If ch.TraceVisible Then
                            If run.Count > 1 Then g.DrawLines(pen, run.ToArray())
                        End If
                        run.Clear()
                    Else
                        run.Add(New PointF(XPx(xa, ch.Xs(i), p), YPx(ya, ch.Ys(i), p)))
                    End If
                Next
            End Using
            If Not ch.MarkersVisible Then Exit Sub
            Dim s As Single = Math.Max(2, ch.MarkersSize)
            Using b As New SolidBrush(col)
                For i As Integer = 0 To ch.Xs.Count - 1
                    If ch.Nulls(i) Then Continue For
                    Dim px As Single = XPx(xa, ch.Xs(i), p), py As Single = YPx(ya, ch.Ys(i), p)
                    Dim style As TxiPlotMarkerStyle = TxiPlotMarkerStyle.tpsEllipse
                    If ch.MarkersAllowIndividual AndAlso ch.MarkerStyles.ContainsKey(i) Then style = ch.MarkerStyles(i)
                    Select Case style
                        Case TxiPlotMarkerStyle.tpsPinUp
                            g.FillPolygon(b, New PointF() {New PointF(px, py - 3 * s), New PointF(px - s, py - s), New PointF(px + s, py - s)})
                            g.DrawLine(Pens.Gray, px, py, px, py - s)
                        Case TxiPlotMarkerStyle.tpsPinDown
                            g.FillPolygon(b, New PointF() {New PointF(px, py + 3 * s), New PointF(px - s, py + s), New PointF(px + s, py + s)})
                            g.DrawLine(Pens.Gray, px, py, px, py + s)
                        Case Else
                            g.FillEllipse(b, px - s, py - s, 2 * s, 2 * s)
                    End Select
                Next
            End Using
        End Sub

        Private Function Ticks(ByVal ax As iPlotAxisX) As List(Of Double)
            Dim list As New List(Of Double)
            If ax.DesiredIncrement > 0 AndAlso ax.Span / ax.DesiredIncrement <= 50 Then
                Dim v As Double = ax.DesiredStart + Math.Ceiling((ax.Min - ax.DesiredStart) / ax.DesiredIncrement) * ax.DesiredIncrement
                While v <= ax.Max + ax.DesiredIncrement * 0.000001
                    list.Add(v) : v += ax.DesiredIncrement
                End While
            Else
                For k As Integer = 0 To 5
                    list.Add(ax.Min + ax.Span * k / 5)
                Next
            End If
            Return list
        End Function

        Private Sub DrawAxes(ByVal g As Graphics, ByVal p As Rectangle)
            Dim xa As iPlotAxisX = xAxes(0)
            Using pen As New Pen(Ole(xa.ScaleLinesColor)), lb As New SolidBrush(Ole(xa.LabelsFontColor)), tb As New SolidBrush(Ole(xa.TitleFontColor))
                g.DrawLine(pen, p.Left, p.Bottom, p.Right, p.Bottom)
                Dim sf As New StringFormat With {.Alignment = StringAlignment.Center}
                For Each v As Double In Ticks(xa)
                    Dim x As Single = XPx(xa, v, p)
                    g.DrawLine(pen, x, p.Bottom, x, p.Bottom + 4)
                    g.DrawString(xa.LabelText(v), Font, lb, x, p.Bottom + 5, sf)
                Next
                If xa.TitleShow AndAlso xa.Title <> "" Then g.DrawString(xa.Title, Font, tb, CSng(p.Left + p.Width / 2), p.Bottom + 5 + Font.Height, sf)
            End Using
            Dim k As Integer = 0
            For Each ya As iPlotAxisX In yAxes
                If Not ya.Visible Then Continue For
                Dim ax As Integer = p.Left - k * YAxisWidth
                k += 1
                Using pen As New Pen(Ole(ya.ScaleLinesColor)), lb As New SolidBrush(Ole(ya.LabelsFontColor)), tb As New SolidBrush(Ole(ya.TitleFontColor))
                    g.DrawLine(pen, ax, p.Top, ax, p.Bottom)
                    Dim sf As New StringFormat With {.Alignment = StringAlignment.Far, .LineAlignment = StringAlignment.Center}
                    For Each v As Double In Ticks(ya)
                        Dim y As Single = YPx(ya, v, p)
                        g.DrawLine(pen, ax - 4, y, ax, y)
                        g.DrawString(ya.LabelText(v), Font, lb, ax - 5, y, sf)
                    Next
                    If ya.TitleShow AndAlso ya.Title <> "" Then
                        Dim st As Drawing2D.GraphicsState = g.Save()
                        g.TranslateTransform(ax - YAxisWidth + 2, CSng(p.Top + p.Height / 2))
                        g.RotateTransform(-90)
                        g.DrawString(ya.Title, Font, tb, 0, 0, New StringFormat With {.Alignment = StringAlignment.Center})
                        g.Restore(st)
                    End If
                End Using
            Next
        End Sub

        Private Sub DrawLegend(ByVal g As Graphics)
            Dim entries As List(Of Integer) = LegendEntries()
            Using fb As New SolidBrush(Ole(legend0.FontColor)), boldFont As New Font(Font, FontStyle.Bold)
                For k As Integer = 0 To entries.Count - 1
                    Dim ch As iPlotChannelX = channels(entries(k))
                    Dim r As Rectangle = LegendRect(k)
                    Using b As New SolidBrush(Ole(ch.Color))
                        g.FillRectangle(b, r.Left, r.Top + 3, 10, r.Height - 6)
                    End Using
                    Dim f As Font = If(ch.TraceLineWidth > 1, boldFont, Font)
                    g.DrawString(If(ch.TitleText <> "", ch.TitleText, ch.Name), f, fb, r.Left + 13, r.Top)
                Next
            End Using
        End Sub

        Private Sub DrawToolBar(ByVal g As Graphics)
            toolButtons.Clear()
            Dim names As New List(Of String) From {"Resume"}
            If toolBar0.ShowZoomInOutButtons Then names.AddRange({"Zoom In", "Zoom Out"})
            names.AddRange({"Select", "Cursor", "Print"})
            Dim x As Integer = 2
            For Each n As String In names
                Dim w As Integer = CInt(g.MeasureString(n, Font).Width) + 10
                Dim r As New Rectangle(x, 2, w, ToolBarHeight - 4)
                toolButtons.Add(New KeyValuePair(Of String, Rectangle)(n, r))
                Dim down As Boolean = (n = "Select" AndAlso toolBar0.SelectActive) OrElse (n = "Cursor" AndAlso toolBar0.CursorActive)
                g.FillRectangle(If(down, Brushes.DarkGray, Brushes.LightGray), r)
                g.DrawRectangle(Pens.Gray, r)
                g.DrawString(n, Font, Brushes.Black, r.Left + 5, r.Top + 2)
                x += w + 3
            Next
        End Sub

        ' ---- mouse ----
        Private Enum DragKind
            None
            Pending
            Zoom
            Cursor
            LimitLine
        End Enum
        Private dragMode As DragKind = DragKind.None
        Private downAt, dragAt As Point
        Private dragLimit As Integer

        Private Sub Chart_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles MyBase.MouseDown
            Dim p As Rectangle = PlotRect()
            downAt = e.Location : dragAt = e.Location
            dragMode = DragKind.None
            If e.Y < ToolBarHeight Then
                For Each b As KeyValuePair(Of String, Rectangle) In toolButtons
                    If b.Value.Contains(e.Location) Then ToolButtonClick(b.Key)
                Next
                Exit Sub
            End If
            Dim entries As List(Of Integer) = LegendEntries()
            For k As Integer = 0 To entries.Count - 1
                If LegendRect(k).Contains(e.Location) Then
                    RaiseEvent OnGotFocusChannel(Me, New IiPlotXEvents_OnGotFocusChannelEvent())
                    If e.Button = MouseButtons.Right Then
                        RaiseEvent OnPopupMenuChannel(Me, New IiPlotXEvents_OnPopupMenuChannelEvent(entries(k)))
                    Else
                        RaiseEvent OnClickChannel(Me, New IiPlotXEvents_OnClickChannelEvent(entries(k)))
                    End If
                    Exit Sub
                End If
            Next
            If Not p.Contains(e.Location) OrElse e.Button <> MouseButtons.Left Then Exit Sub
            RaiseEvent OnMouseDown(Me, New IiPlotXEvents_OnMouseDownEvent(e.X, e.Y))
            dragMode = DragKind.Pending
            If CursorShown() AndAlso Math.Abs(e.X - (p.Left + cursor0.Pointer1Position / 100 * p.Width)) <= 4 Then
                dragMode = DragKind.Cursor
            ElseIf toolBar0.SelectActive Then
                For i As Integer = 0 To limits.Count - 1
                    Dim lim As iPlotLimitX = limits(i)
                    If lim.Visible AndAlso lim.UserCanMove AndAlso Math.Abs(e.Y - YPx(AxisByName(yAxes, lim.YAxisName), lim.Line1Position, p)) <= 4 Then
                        dragMode = DragKind.LimitLine : dragLimit = i
                        Exit For
                    End If
                Next
            End If
        End Sub

        Private Sub Chart_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles MyBase.MouseMove
            If dragMode = DragKind.None Then Exit Sub
            Dim p As Rectangle = PlotRect()
            dragAt = e.Location
            Select Case dragMode
                Case DragKind.Pending
                    If (Math.Abs(e.X - downAt.X) > 3 OrElse Math.Abs(e.Y - downAt.Y) > 3) AndAlso toolBar0.ShowZoomBoxButton Then dragMode = DragKind.Zoom
                    RequestRedraw()
                Case DragKind.Zoom
                    RequestRedraw()
                Case DragKind.Cursor
                    cursor0.Pointer1Position = Math.Max(0, Math.Min(100, (e.X - p.Left) / p.Width * 100))
                    RaiseEvent OnMouseMoveDataCursor(Me, New IiPlotXEvents_OnMouseMoveDataCursorEvent())
                Case DragKind.LimitLine
                    Dim ya As iPlotAxisX = AxisByName(yAxes, limits(dragLimit).YAxisName)
                    limits(dragLimit).Line1Position = ya.Min + (p.Bottom - e.Y) / p.Height * ya.Span
                    RaiseEvent OnLimitLine1PositionChange(Me, New IiPlotXEvents_OnLimitLine1PositionChangeEvent())
            End Select
        End Sub

        Private Sub Chart_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles MyBase.MouseUp
            Dim mode As DragKind = dragMode
            dragMode = DragKind.None
            Dim p As Rectangle = PlotRect()
            If mode = DragKind.Zoom Then
                Dim r As Rectangle = Rectangle.Intersect(p, Rectangle.FromLTRB(Math.Min(downAt.X, e.X), Math.Min(downAt.Y, e.Y), Math.Max(downAt.X, e.X), Math.Max(downAt.Y, e.Y)))
                If r.Width > 3 AndAlso r.Height > 3 Then ZoomTo(p, r)
                RequestRedraw()
            ElseIf mode = DragKind.Pending OrElse (mode = DragKind.Cursor AndAlso e.Location = downAt) Then
                ClickOnPlot(p, e.Location)
            End If
        End Sub

        ''' <summary>The axes take the box: each axis maps the box's edges to its own values.</summary>
        Private Sub ZoomTo(ByVal p As Rectangle, ByVal r As Rectangle)
            RaiseEvent OnBeforeZoomBox(Me, New IiPlotXEvents_OnBeforeZoomBoxEvent())
            SaveViewOnce()
            For Each xa As iPlotAxisX In xAxes
                xa.SetRange(xa.Min + (r.Left - p.Left) / p.Width * xa.Span, r.Width / p.Width * xa.Span)
            Next
            For Each ya As iPlotAxisX In yAxes
                ya.SetRange(ya.Min + (p.Bottom - r.Bottom) / p.Height * ya.Span, r.Height / p.Height * ya.Span)
            Next
            RaiseEvent OnYAxisMinChange(Me, New IiPlotXEvents_OnYAxisMinChangeEvent())
            RaiseEvent OnYAxisMinSpanChange(Me, New IiPlotXEvents_OnYAxisMinSpanChangeEvent())
            ' What the program's handlers set in answer (the mark axis pinned at 0) is part of the zoom.
            For Each ax As iPlotAxisX In xAxes.Concat(yAxes)
                ax.ProgramSet = False
            Next
        End Sub

        ''' <summary>A click: a data point under it is clicked, then the data cursor goes there and is clicked.</summary>
        Private Sub ClickOnPlot(ByVal p As Rectangle, ByVal at As Point)
            For ci As Integer = 0 To channels.Count - 1
                Dim ch As iPlotChannelX = channels(ci)
                If Not ch.Visible Then Continue For
                Dim xa As iPlotAxisX = AxisByName(xAxes, ch.XAxisName), ya As iPlotAxisX = AxisByName(yAxes, ch.YAxisName)
                For i As Integer = 0 To ch.Xs.Count - 1
                    If Not ch.Nulls(i) AndAlso Math.Abs(XPx(xa, ch.Xs(i), p) - at.X) <= 4 AndAlso Math.Abs(YPx(ya, ch.Ys(i), p) - at.Y) <= 4 Then
                        RaiseEvent OnClickDataPoint(Me, New IiPlotXEvents_OnClickDataPointEvent(ci, i))
                        ci = channels.Count
                        Exit For
                    End If
                Next
            Next
            cursor0.Pointer1Position = (at.X - p.Left) / p.Width * 100
            cursor0.Visible = True
            RaiseEvent OnClickDataCursor(Me, New IiPlotXEvents_OnClickDataCursorEvent())
        End Sub

        Private Sub ToolButtonClick(ByVal button As String)
            Select Case button
                Case "Resume"
                    toolBar0.DoButtonClickResume()
                Case "Zoom In", "Zoom Out"
                    SaveViewOnce()
                    Dim f As Double = If(button = "Zoom In", 0.5, 2.0)
                    For Each xa As iPlotAxisX In xAxes
                        xa.SetRange(xa.Min + xa.Span * (1 - f) / 2, xa.Span * f)
                    Next
                Case "Select"
                    toolBar0.DoButtonClickSelect()
                Case "Cursor"
                    toolBar0.DoButtonClickCursor()
                Case "Print"
                    PrintChart()
            End Select
            RaiseEvent OnToolBarButtonClick(Me, New IiPlotXEvents_OnToolBarButtonClickEvent())
        End Sub

        ''' <summary>Prints the chart as drawn, between OnBeforePrint and OnAfterPrint.</summary>
        Private Sub PrintChart()
            RaiseEvent OnBeforePrint(Me, EventArgs.Empty)
            Try
                Using bmp As New Bitmap(Math.Max(1, Width), Math.Max(1, Height)), doc As New PrintDocument()
                    DrawToBitmap(bmp, New Rectangle(0, 0, bmp.Width, bmp.Height))
                    AddHandler doc.PrintPage, Sub(s As Object, pe As PrintPageEventArgs) pe.Graphics.DrawImage(bmp, pe.MarginBounds.Location)
                    doc.Print()
                End Using
            Catch ex As Exception
                MessageBox.Show("Could not print the chart: " & ex.Message, "Print")
            End Try
            RaiseEvent OnAfterPrint(Me, EventArgs.Empty)
        End Sub
    End Class

End Namespace
