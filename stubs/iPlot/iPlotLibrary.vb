' Stand-in for the iPlot ActiveX chart library (iPlotLibrary): the channel, axis, cursor, toolbar, limit,
' label, legend, annotation and data-view objects and the enums that the program calls, written from
' the program's calls. Each object keeps what the program sets and asks its chart to redraw; the chart
' (AxiPlotLibrary.AxiPlotX) draws them and works the toolbar modes.
Namespace iPlotLibrary

    Public Enum TxiPlotTextFormat
        iptfValue = 0
        tpfNumber = 0
        xfNumber3 = 0
        iptfDateTime = 3
        tpfTime = 3
        xfDateTime = 3
    End Enum

    Public Enum TxiPrecisionStyle
        tpsFixedPrecision = 0
        psNumInteger = 0
        tpsFloatingPrecision = 1
        psNumNormalized = 1
    End Enum

    Public Enum TxiPlotLimitStyle
        tplLine = 1
    End Enum

    Public Enum TxiPlotMarkerStyle
        tpsEllipse = 6
        tpsPinDown = 7
        tpsPinUp = 8
    End Enum

    ' The program only passes numbers (CType(1, …)); the stand-in draws every annotation as a
    ' vertical line at X.
    Public Enum TxiPlotReferenceType
        AxisReference = 0
        ChannelReference = 1
    End Enum

    Public Enum TxiPlotAnnotationStyle
        VerticalLine = 3
    End Enum

    Public Enum TxPenStyle
        psSolid = 0
    End Enum

    Public Enum TxBrushStyle
        Clear = 3
    End Enum

    Public Enum TxiPlotDataCursorStyle
        iPlotCursorOff = 0
        iPlotCursorVertical = 1
    End Enum

    Public Enum TxiPlotInterpolationStyle
        ipsNone = 0
        ipsLinear = 1
    End Enum

    ''' <summary>Base of the chart's parts: a change asks the chart to redraw.</summary>
    Public MustInherit Class iPlotPart
        Friend Owner As AxiPlotLibrary.AxiPlotX
        Protected Sub Changed()
            If Owner IsNot Nothing Then Owner.RequestRedraw()
        End Sub
    End Class

    ''' <summary>One trace: its points in order (point index = order of AddXY/AddXNull).</summary>
    Public Class iPlotChannelX
        Inherits iPlotPart
        Friend Xs As New List(Of Double)
        Friend Ys As New List(Of Double)
        Friend Nulls As New List(Of Boolean)
        Friend MarkerStyles As New Dictionary(Of Integer, TxiPlotMarkerStyle)
        Private _traceLineWidth As Integer = 1
        Private _color As UInteger
        Private _visible As Boolean = True
        Private _traceVisible As Boolean = True
        Private _markersVisible As Boolean

        Public Property Name As String = ""
        Public Property TitleText As String = ""
        Public Property XAxisName As String = ""
        Public Property YAxisName As String = ""
        Public Property MarkersSize As Integer = 3
        Public Property MarkersAllowIndividual As Boolean
        Public Property VisibleInLegend As Boolean = True
        Public Property InterpolationStyle As TxiPlotInterpolationStyle = TxiPlotInterpolationStyle.ipsLinear

        Public Property TraceLineWidth As Integer
            Get
                Return _traceLineWidth
            End Get
            Set(value As Integer)
                _traceLineWidth = value : Changed()
            End Set
        End Property

        ''' <summary>OLE colour (0x00BBGGRR), as ColorTranslator.ToOle gives it.</summary>
        Public Property Color As UInteger
            Get
                Return _color
            End Get
            Set(value As UInteger)
                _color = value : Changed()
            End Set
        End Property

        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(value As Boolean)
                _visible = value : Changed()
            End Set
        End Property

        Public Property TraceVisible As Boolean
            Get
                Return _traceVisible
            End Get
            Set(value As Boolean)
                _traceVisible = value : Changed()
            End Set
        End Property

        Public Property MarkersVisible As Boolean
            Get
                Return _markersVisible
            End Get
            Set(value As Boolean)
                _markersVisible = value : Changed()
            End Set
        End Property

        Public Sub AddXY(ByVal x As Double, ByVal y As Double)
            Xs.Add(x) : Ys.Add(y) : Nulls.Add(False)
            If Owner IsNot Nothing Then Owner.Track(Me, x, y)
            Changed()
        End Sub

        ''' <summary>A point with no value: it takes a point index and breaks the line; its Y reads back as 0.</summary>
        Public Sub AddXNull(ByVal x As Double)
            Xs.Add(x) : Ys.Add(0) : Nulls.Add(True)
            If Owner IsNot Nothing Then Owner.Track(Me, x, Double.NaN)
            Changed()
        End Sub

        Public Function DataX(ByVal index As Integer) As Double
            Return Xs(index)
        End Function

        Public Function DataY(ByVal index As Integer) As Double
            Return Ys(index)
        End Function

        Public Property DataMarkerStyle(ByVal index As Integer) As TxiPlotMarkerStyle
            Get
                Return MarkerStyles(index)
            End Get
            Set(value As TxiPlotMarkerStyle)
                MarkerStyles(index) = value : Changed()
            End Set
        End Property

        Friend Sub Clear()
            Xs.Clear() : Ys.Clear() : Nulls.Clear() : MarkerStyles.Clear()
        End Sub
    End Class

    ''' <summary>An X or a Y axis: the value range Min..Min+Span and how its labels look.</summary>
    Public Class iPlotAxisX
        Inherits iPlotPart
        Private _min As Double = 0
        Private _span As Double = 100
        Private _visible As Boolean = True
        Private _title As String = ""
        ''' <summary>Set when the program changes Min or Span itself (the chart's Resume then has no zoom to undo).</summary>
        Friend ProgramSet As Boolean

        Public Property Name As String = ""
        Public Property TitleShow As Boolean = True
        ' A tracking axis widens its range to take in each point added on it.
        Public Property TrackingEnabled As Boolean = True
        Public Property LabelsFormatStyle As TxiPlotTextFormat = TxiPlotTextFormat.iptfValue
        Public Property DateTimeFormat As String = "hh:mm:ss"
        Public Property LabelsPrecision As Integer = 0
        Public Property LabelsPrecisionStyle As TxiPrecisionStyle = TxiPrecisionStyle.tpsFixedPrecision
        Public Property DesiredIncrement As Double
        Public Property DesiredStart As Double
        Public Property LabelsMargin As Double
        Public Property LabelsFontColor As UInteger = &HFFFFFFUI
        Public Property TitleFontColor As UInteger = &HFFFFFFUI
        Public Property ScaleLinesColor As UInteger = &HFFFFFFUI

        Public Property Min As Double
            Get
                Return _min
            End Get
            Set(value As Double)
                Dim moved As Boolean = (value <> _min)
                _min = value : ProgramSet = True : Changed()
                If moved AndAlso Owner IsNot Nothing Then Owner.AxisSet(Me, True)
            End Set
        End Property

        Public Property Span As Double
            Get
                Return _span
            End Get
            Set(value As Double)
                Dim moved As Boolean = (value <> _span)
                _span = value : ProgramSet = True : Changed()
                If moved AndAlso Owner IsNot Nothing Then Owner.AxisSet(Me, False)
            End Set
        End Property

        Friend Sub Include(ByVal v As Double)
            If Not TrackingEnabled OrElse Double.IsNaN(v) Then Return
            If v < _min Then _span += _min - v : _min = v
            If v > _min + _span Then _span = v - _min
        End Sub

        Public ReadOnly Property Max As Double
            Get
                Return _min + _span
            End Get
        End Property

        Public Property Title As String
            Get
                Return _title
            End Get
            Set(value As String)
                _title = value : Changed()
            End Set
        End Property

        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(value As Boolean)
                _visible = value : Changed()
            End Set
        End Property

        ''' <summary>Where a value lies along the axis: 0 at Min, 1 at Max (outside the axis: below 0 or above 1).</summary>
        Public Function PositionToPercent(ByVal value As Double) As Double
            Return (value - _min) / _span
        End Function

        ''' <summary>Range change made by the chart itself (zoom), not by the program.</summary>
        Friend Sub SetRange(ByVal newMin As Double, ByVal newSpan As Double)
            _min = newMin : _span = newSpan : Changed()
        End Sub

        Friend Function LabelText(ByVal value As Double) As String
            If LabelsFormatStyle = TxiPlotTextFormat.iptfDateTime Then
                Try
                    ' "hh" in the chart's format is the 24-hour clock.
                    Return DateTime.FromOADate(value).ToString(DateTimeFormat.Replace("hh", "HH"))
                Catch ex As Exception
                    Return value.ToString()
                End Try
            End If
            If LabelsPrecisionStyle = TxiPrecisionStyle.tpsFixedPrecision Then Return value.ToString("F" & Math.Max(0, LabelsPrecision))
            Return value.ToString("G" & Math.Max(1, LabelsPrecision + 3))
        End Function
    End Class

    Public Class iPlotDataCursorX
        Inherits iPlotPart
        Private _visible As Boolean
        Private _pos As Double = 50
        Private _style As TxiPlotDataCursorStyle = TxiPlotDataCursorStyle.iPlotCursorVertical
        Friend Chart As AxiPlotLibrary.AxiPlotX

        Public Property ChannelName As String = "<All>"

        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(value As Boolean)
                _visible = value : Changed()
            End Set
        End Property

        Public Property Style As TxiPlotDataCursorStyle
            Get
                Return _style
            End Get
            Set(value As TxiPlotDataCursorStyle)
                _style = value : Changed()
            End Set
        End Property

        ''' <summary>Cursor place in percent (0-100) across the X axis.</summary>
        Public Property Pointer1Position As Double
            Get
                Return _pos
            End Get
            Set(value As Double)
                _pos = value : Changed()
            End Set
        End Property

        ''' <summary>X value under the cursor, kept inside the X range of the data.</summary>
        Public ReadOnly Property ValueX As Double
            Get
                Dim ax As iPlotAxisX = Chart.XAxis(0)
                Dim v As Double = ax.Min + ax.Span * _pos / 100
                Dim lo As Double = Double.MaxValue, hi As Double = Double.MinValue
                For i As Integer = 0 To Chart.ChannelCount - 1
                    For Each x As Double In Chart.Channel(i).Xs
                        If x < lo Then lo = x
                        If x > hi Then hi = x
                    Next
                Next
                If lo > hi Then Return v
                Return Math.Max(lo, Math.Min(hi, v))
            End Get
        End Property
    End Class

    ''' <summary>The chart's toolbar state: select mode, cursor mode, and which buttons show.</summary>
    Public Class iPlotToolBarX
        Inherits iPlotPart
        Friend Chart As AxiPlotLibrary.AxiPlotX
        Private _zoomInOut As Boolean = True
        Private _zoomBox As Boolean = True

        Public Property SelectActive As Boolean
        Public Property CursorActive As Boolean
        Public Property ShowAxesModeButtons As Boolean = True

        ''' <summary>While False, a drag on the plot does not zoom.</summary>
        Public Property ShowZoomBoxButton As Boolean
            Get
                Return _zoomBox
            End Get
            Set(value As Boolean)
                _zoomBox = value : Changed()
            End Set
        End Property

        Public Property ShowZoomInOutButtons As Boolean
            Get
                Return _zoomInOut
            End Get
            Set(value As Boolean)
                _zoomInOut = value : Changed()
            End Set
        End Property

        ''' <summary>Select mode: a movable limit line can be dragged.</summary>
        Public Sub DoButtonClickSelect()
            SelectActive = True
            CursorActive = False
            Changed()
        End Sub

        ''' <summary>Cursor mode on/off; the data cursor shows while it is on.</summary>
        Public Sub DoButtonClickCursor()
            CursorActive = Not CursorActive
            If CursorActive Then SelectActive = False
            Chart.DataCursor(0).Visible = CursorActive
            Changed()
        End Sub

        ''' <summary>Back to the view the program set before the user zoomed.</summary>
        Public Sub DoButtonClickResume()
            SelectActive = False
            Chart.RestoreView()
            Changed()
        End Sub
    End Class

    ''' <summary>A horizontal line at Line1Position on the Y axis named YAxisName.</summary>
    Public Class iPlotLimitX
        Inherits iPlotPart
        Private _pos As Double
        Private _visible As Boolean = True

        Public Property Style As TxiPlotLimitStyle = TxiPlotLimitStyle.tplLine
        Public Property XAxisName As String = ""
        Public Property YAxisName As String = ""
        Public Property LineStyle As TxPenStyle = TxPenStyle.psSolid
        Public Property LineWidth As Integer = 1
        Public Property Color As UInteger = &HFFFFUI
        Public Property UserCanMove As Boolean

        Public Property Line1Position As Double
            Get
                Return _pos
            End Get
            Set(value As Double)
                _pos = value : Changed()
            End Set
        End Property

        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(value As Boolean)
                _visible = value : Changed()
            End Set
        End Property
    End Class

    ''' <summary>A named text line shown under the title.</summary>
    Public Class iPlotLabelX
        Inherits iPlotPart
        Private _caption As String = ""
        Friend Name As String

        Public Property Caption As String
            Get
                Return _caption
            End Get
            Set(value As String)
                _caption = value : Changed()
            End Set
        End Property
    End Class

    Public Class iPlotLegendX
        Inherits iPlotPart
        Private _fontColor As UInteger = &HFFFFFFUI

        Public Property FontColor As UInteger
            Get
                Return _fontColor
            End Get
            Set(value As UInteger)
                _fontColor = value : Changed()
            End Set
        End Property
    End Class

    ''' <summary>The plot area; the program only fetches it.</summary>
    Public Class iPlotDataViewX
        Inherits iPlotPart
    End Class

    ''' <summary>A vertical line at X (on the X axis of the channel named ChannelName).</summary>
    Public Class iPlotAnnotationX
        Inherits iPlotPart
        Public Property Reference As TxiPlotReferenceType = TxiPlotReferenceType.ChannelReference
        Public Property Style As TxiPlotAnnotationStyle = TxiPlotAnnotationStyle.VerticalLine
        Public Property PenColor As UInteger = &HFFFFFFUI
        Public Property PenStyle As TxPenStyle = TxPenStyle.psSolid
        Public Property PenWidth As Integer = 1
        Public Property BrushStyle As TxBrushStyle = TxBrushStyle.Clear
        Public Property ChannelName As String = ""
        Public Property X As Double
    End Class

End Namespace
