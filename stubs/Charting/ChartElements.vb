' Stand-in for the .NET Framework chart control (System.Windows.Forms.DataVisualization.Charting),
' which Mono does not implement. Chart elements: areas, axes, series and their points, legends,
' titles, positions and the named collections that hold them. Drawing is in Chart.vb.

Imports System.Collections.ObjectModel

Namespace Global.System.Windows.Forms.DataVisualization.Charting

    ''' <summary>Base of the elements that the chart's collections find by name.</summary>
    Public MustInherit Class ChartNamedElement
        Public Property Name As String = ""
    End Class

    ''' <summary>
    ''' Elements of one kind, in the order added; any change repaints the owning chart.
    ''' </summary>
    Public Class ChartNamedCollection(Of T As ChartNamedElement)
        Inherits Collection(Of T)

        Private ReadOnly myOwner As Chart

        Friend Sub New(ByVal owner As Chart)
            myOwner = owner
        End Sub

        Default Public Overloads ReadOnly Property Item(ByVal name As String) As T
            Get
                For Each element As T In Me
                    If element.Name = name Then Return element
                Next
                Throw New ArgumentException("No chart element named '" & name & "'.")
            End Get
        End Property

        Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As T)
            MyBase.InsertItem(index, item)
            myOwner.Invalidate()
        End Sub

        Protected Overrides Sub SetItem(ByVal index As Integer, ByVal item As T)
            MyBase.SetItem(index, item)
            myOwner.Invalidate()
        End Sub

        Protected Overrides Sub RemoveItem(ByVal index As Integer)
            MyBase.RemoveItem(index)
            myOwner.Invalidate()
        End Sub

        Protected Overrides Sub ClearItems()
            MyBase.ClearItems()
            myOwner.Invalidate()
        End Sub
    End Class

    ''' <summary>
    ''' A rectangle in percent of the chart. While Auto is True the chart places the element itself;
    ''' setting any coordinate turns Auto off.
    ''' </summary>
    Public Class ElementPosition
        Private myX, myY, myWidth, myHeight As Single
        Public Property Auto As Boolean = True

        Public Sub New()
        End Sub

        Public Sub New(ByVal x As Single, ByVal y As Single, ByVal width As Single, ByVal height As Single)
            Me.X = x
            Me.Y = y
            Me.Width = width
            Me.Height = height
        End Sub

        Public Property X As Single
            Get
                Return myX
            End Get
            Set(ByVal value As Single)
                myX = value
                Auto = False
            End Set
        End Property

        Public Property Y As Single
            Get
                Return myY
            End Get
            Set(ByVal value As Single)
                myY = value
                Auto = False
            End Set
        End Property

        Public Property Width As Single
            Get
                Return myWidth
            End Get
            Set(ByVal value As Single)
                myWidth = value
                Auto = False
            End Set
        End Property

        Public Property Height As Single
            Get
                Return myHeight
            End Get
            Set(ByVal value As Single)
                myHeight = value
                Auto = False
            End Set
        End Property

        ''' <summary>This position in the given bounds, in the bounds' own units.</summary>
        Friend Function ToRectangle(ByVal bounds As RectangleF) As RectangleF
            Return New RectangleF(bounds.X + myX * bounds.Width / 100.0F, bounds.Y + myY * bounds.Height / 100.0F, _
                                  myWidth * bounds.Width / 100.0F, myHeight * bounds.Height / 100.0F)
        End Function
    End Class

    Public Class ChartArea
        Inherits ChartNamedElement

        Public ReadOnly Property Position As New ElementPosition
        Public ReadOnly Property AxisX As Axis
        Public ReadOnly Property AxisY As Axis
        Public ReadOnly Property Area3DStyle As New ChartArea3DStyle
        Public ReadOnly Property CursorX As New ChartCursor
        Public ReadOnly Property CursorY As New ChartCursor
        ''' <summary>A border is drawn around the plot unless this is NotSet.</summary>
        Public Property BorderDashStyle As ChartDashStyle = ChartDashStyle.NotSet
        ' Alignment of zoom views and cursors between areas; this stand-in has neither, so these
        ' are only kept.
        Public Property AlignmentOrientation As AreaAlignmentOrientations = AreaAlignmentOrientations.None
        Public Property AlignmentStyle As AreaAlignmentStyles = AreaAlignmentStyles.None
        Public Property AlignWithChartArea As String = ""
        Public Property IsSameFontSizeForAllAxes As Boolean

        ''' <summary>
        ''' The whole area and its plot rectangle as last painted on screen; HitTest and
        ''' PixelPositionToValue read them.
        ''' </summary>
        Friend ScreenRect As RectangleF
        Friend PlotRect As RectangleF

        Public Sub New()
            AxisX = New Axis(True)
            AxisY = New Axis(False)
            AxisX.Area = Me
            AxisY.Area = Me
        End Sub
    End Class

    Public Class ChartArea3DStyle
        ''' <summary>Kept only: this stand-in draws in 2D.</summary>
        Public Property Enable3D As Boolean
    End Class

    Public Class ChartCursor
        ''' <summary>Kept only: this stand-in has no user cursor.</summary>
        Public Property IsUserEnabled As Boolean
    End Class

    Public Class LabelStyle
        ''' <summary>A .NET number format for the axis labels, e.g. "0.0E+00"; empty for automatic.</summary>
        Public Property Format As String = ""
    End Class

    Public Class Axis
        Friend ReadOnly IsX As Boolean
        Public Property Title As String = ""
        ''' <summary>NaN means the chart takes it from the data.</summary>
        Public Property Minimum As Double = Double.NaN
        Public Property Maximum As Double = Double.NaN
        Public Property IsReversed As Boolean
        Public ReadOnly Property LabelStyle As New LabelStyle
        Public Property LabelAutoFitMaxFontSize As Integer = 10
        ''' <summary>Kept only: the label interval is always chosen from the axis length.</summary>
        Public Property IntervalAutoMode As IntervalAutoMode = IntervalAutoMode.FixedCount

        ''' <summary>The range drawn, set by Fit before each drawing.</summary>
        Friend ViewMin As Double = 0.0
        Friend ViewMax As Double = 1.0
        Friend Area As ChartArea

        Friend Sub New(ByVal isX As Boolean)
            Me.IsX = isX
        End Sub

        ''' <summary>
        ''' The axis value at a pixel position (X for the horizontal axis, Y for the vertical one)
        ''' of the chart as last painted on screen; the inverse of ValueToPixel.
        ''' </summary>
        Public Function PixelPositionToValue(ByVal position As Double) As Double
            Dim plot As RectangleF = Area.PlotRect
            Dim fraction As Double
            If IsX Then
                fraction = (position - plot.Left) / plot.Width
            Else
                fraction = (plot.Bottom - position) / plot.Height
            End If
            If IsReversed Then fraction = 1.0 - fraction
            Return ViewMin + fraction * (ViewMax - ViewMin)
        End Function

        Friend Function ValueToPixel(ByVal value As Double, ByVal plot As RectangleF) As Single
            Dim fraction As Double = (value - ViewMin) / (ViewMax - ViewMin)
            If IsReversed Then fraction = 1.0 - fraction
            Dim pixel As Double
            If IsX Then
                pixel = plot.Left + fraction * plot.Width
            Else
                pixel = plot.Bottom - fraction * plot.Height
            End If
            ' GDI+ fails on huge coordinates; anything this far out is clipped anyway.
            Return CSng(Math.Max(-100000.0, Math.Min(100000.0, pixel)))
        End Function

        ''' <summary>
        ''' Sets the drawn range: Minimum and Maximum where set, else from the data, starting at
        ''' zero when the data do not cross it, and rounded out to a tenth of the span, taken as 1, 2
        ''' or 5 times a power of ten.
        ''' </summary>
        Friend Sub Fit(ByVal values As IEnumerable(Of Double))
            Dim low As Double = Double.PositiveInfinity
            Dim high As Double = Double.NegativeInfinity
            For Each v As Double In values
                If Not Double.IsNaN(v) AndAlso Not Double.IsInfinity(v) Then
                    low = Math.Min(low, v)
                    high = Math.Max(high, v)
                End If
            Next
            If low > high Then
                low = 0.0
                high = 1.0
            End If
            If low > 0.0 Then low = 0.0
            If high < 0.0 Then high = 0.0
            Dim dataStep As Double = NiceStep((high - low) / 10.0)
            If Double.IsNaN(Minimum) Then
                ViewMin = Math.Floor(low / dataStep) * dataStep
            Else
                ViewMin = Minimum
            End If
            If Double.IsNaN(Maximum) Then
                If high <= ViewMin Then high = ViewMin + 1.0
                dataStep = NiceStep((high - ViewMin) / 10.0)
                ViewMax = Math.Ceiling(high / dataStep) * dataStep
                If ViewMax <= ViewMin Then ViewMax = ViewMin + dataStep
            Else
                ViewMax = Maximum
            End If
            If Not ViewMax > ViewMin Then ViewMax = ViewMin + 1.0
        End Sub

        ''' <summary>The label values for an axis of the given length, about minSpacing apart.</summary>
        Friend Function LabelValues(ByVal length As Single, ByVal minSpacing As Single) As List(Of Double)
            Dim count As Double = Math.Max(2.0, Math.Floor(length / minSpacing))
            Dim labelStep As Double = NiceStep((ViewMax - ViewMin) / count)
            Dim first As Double = Math.Ceiling(ViewMin / labelStep - 0.000001) * labelStep
            Dim result As New List(Of Double)
            Dim k As Integer = 0
            Do While first + k * labelStep <= ViewMax + labelStep * 0.000001 AndAlso k < 1000
                ' Rounding to the step's decimals drops binary noise such as 0.30000000000000004.
                Dim decimals As Integer = CInt(Math.Min(15, Math.Max(0, -Math.Floor(Math.Log10(labelStep)) + 1)))
                result.Add(Math.Round(first + k * labelStep, decimals))
                k += 1
            Loop
            Return result
        End Function

        Friend Function LabelText(ByVal value As Double) As String
            If LabelStyle.Format <> "" Then Return value.ToString(LabelStyle.Format)
            Return value.ToString()
        End Function

        Private Shared Function NiceStep(ByVal raw As Double) As Double
            If Not raw > 0.0 OrElse Double.IsInfinity(raw) Then Return 1.0
            Dim power As Double = Math.Pow(10.0, Math.Floor(Math.Log10(raw)))
            Dim fraction As Double = raw / power
            If fraction <= 1.0 Then
                Return power
            ElseIf fraction <= 2.0 Then
                Return 2.0 * power
            ElseIf fraction <= 5.0 Then
                Return 5.0 * power
            End If
            Return 10.0 * power
        End Function
    End Class

    Public Class DataPoint
        Public Property XValue As Double
        Friend YValue As Double

        Friend Sub New(ByVal x As Double, ByVal y As Double)
            XValue = x
            YValue = y
        End Sub
    End Class

    Public Class DataPointCollection
        Inherits Collection(Of DataPoint)

        Public Function AddXY(ByVal xValue As Double, ByVal yValue As Double) As Integer
            Add(New DataPoint(xValue, yValue))
            Return Count - 1
        End Function

        ''' <summary>The first point from startIndex on with the smallest "X" or "Y" value; Nothing if none.</summary>
        Public Function FindMinByValue(ByVal valueName As String, ByVal startIndex As Integer) As DataPoint
            Return FindExtreme(valueName, startIndex, -1)
        End Function

        Public Function FindMaxByValue(ByVal valueName As String, ByVal startIndex As Integer) As DataPoint
            Return FindExtreme(valueName, startIndex, 1)
        End Function

        Private Function FindExtreme(ByVal valueName As String, ByVal startIndex As Integer, ByVal sign As Integer) As DataPoint
            Dim found As DataPoint = Nothing
            For i As Integer = startIndex To Count - 1
                Dim v As Double = If(valueName.ToUpperInvariant() = "X", Me(i).XValue, Me(i).YValue)
                If found Is Nothing OrElse sign * v > sign * If(valueName.ToUpperInvariant() = "X", found.XValue, found.YValue) Then
                    found = Me(i)
                End If
            Next
            Return found
        End Function
    End Class

    Public Class Series
        Inherits ChartNamedElement

        Public ReadOnly Property Points As New DataPointCollection
        ''' <summary>Name of the area the series is drawn in.</summary>
        Public Property ChartArea As String = ""
        ''' <summary>Name of the legend that lists the series.</summary>
        Public Property Legend As String = ""
        Public Property ChartType As SeriesChartType = SeriesChartType.Line
        ''' <summary>Empty takes the next colour of the chart's palette.</summary>
        Public Property Color As Color = Color.Empty
        Public Property BorderWidth As Integer = 1
        ''' <summary>Kept only: this stand-in draws no point labels.</summary>
        Public Property Font As Font
    End Class

    Public Class Legend
        Inherits ChartNamedElement

        Public Property Position As New ElementPosition
        Public Property BackColor As Color = Color.Empty
        Public Property Font As New Font(FontFamily.GenericSansSerif, 8.0F)
        ''' <summary>Kept only: this legend has no title.</summary>
        Public Property TitleFont As Font
        Public Property LegendStyle As LegendStyle = LegendStyle.Table
        ''' <summary>Side of the docked area (or of the chart) the legend is placed on while Position is Auto.</summary>
        Public Property Docking As Docking = Docking.Right
        Public Property DockedToChartArea As String = ""
        ' Kept only: the legend always sits outside its area and never shrinks its text.
        Public Property IsDockedInsideChartArea As Boolean = True
        Public Property IsTextAutoFit As Boolean = True
        Public Property MaximumAutoSize As Single = 50.0F
    End Class

    Public Class Title
        Inherits ChartNamedElement

        ''' <summary>An empty title is not drawn.</summary>
        Public Property Text As String = ""
        Public Property Font As New Font(FontFamily.GenericSansSerif, 8.0F)
        ''' <summary>Area above which the title stands; empty places it at the top of the chart.</summary>
        Public Property DockedToChartArea As String = ""
        ''' <summary>Kept only: a docked title always stands above its area.</summary>
        Public Property IsDockedInsideChartArea As Boolean = True
    End Class

    ''' <summary>Kept only: this stand-in draws no frame skin.</summary>
    Public Class BorderSkin
        Public Property BorderWidth As Integer = 1
        Public Property PageColor As Color = Color.White
    End Class

    Public Class HitTestResult
        ''' <summary>The area under the point, or Nothing.</summary>
        Public Property ChartArea As ChartArea
    End Class

End Namespace
