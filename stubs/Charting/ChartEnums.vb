' Stand-in for the .NET Framework chart control (System.Windows.Forms.DataVisualization.Charting),
' which Mono does not implement. Enumerations: only the values that frmGraph and its designer use,
' plus a default where the caller relies on one.

Namespace Global.System.Windows.Forms.DataVisualization.Charting

    Public Enum SeriesChartType
        Line
    End Enum

    Public Enum ChartDashStyle
        NotSet
        Solid
        DashDotDot
    End Enum

    Public Enum Docking
        Top
        Right
    End Enum

    Public Enum LegendStyle
        Row
        Table
    End Enum

    <Flags()> Public Enum AntiAliasingStyles
        None = 0
        Text = 1
        Graphics = 2
        All = 3
    End Enum

    Public Enum TextAntiAliasingQuality
        High
        SystemDefault
    End Enum

    Public Enum ChartHatchStyle
        None
        DashedHorizontal
    End Enum

    Public Enum GradientStyle
        None
        DiagonalRight
    End Enum

    <Flags()> Public Enum AreaAlignmentOrientations
        None = 0
        Horizontal = 2
    End Enum

    <Flags()> Public Enum AreaAlignmentStyles
        None = 0
        Position = 1
        AxesView = 4
        Cursor = 8
    End Enum

    Public Enum IntervalAutoMode
        FixedCount
        VariableCount
    End Enum

    Public Enum ChartColorPalette
        Pastel
    End Enum

End Namespace
