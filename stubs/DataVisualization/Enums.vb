' Stand-in for the chart control, written for this project (Mono's version is unusable).
' Only the enum values the program's designer and code use, plus each enum's default.

Namespace System.Windows.Forms.DataVisualization.Charting

    Public Enum SeriesChartType
        Column
        Line
        FastLine
        SplineArea
    End Enum

    Public Enum ChartDashStyle
        Solid
        Dash
        Dot
    End Enum

    Public Enum AxisEnabled
        Auto
        [True]
        [False]
    End Enum

    Public Enum ChartColorPalette
        None
        Berry
    End Enum

    Public Enum GradientStyle
        None
        HorizontalCenter
        VerticalCenter
    End Enum

    Public Enum IntervalAutoMode
        FixedCount
        VariableCount
    End Enum

    Public Enum DateTimeIntervalType
        NotSet
        Minutes
    End Enum

    Public Enum LightStyle
        Simplistic
        Realistic
    End Enum

    Public Enum ChartImageWrapMode
        Tile
        TileFlipX
    End Enum

End Namespace
