' Stand-in for the chart control, written for this project (Mono's version is unusable).

Imports System.Drawing

Namespace System.Windows.Forms.DataVisualization.Charting

    Public Class Axis
        Private ReadOnly _area As ChartArea
        Private _minimum As Double = Double.NaN
        Private _maximum As Double = Double.NaN
        Private _interval As Double
        Private _intervalOffset As Double
        Private _title As String = ""

        Friend Sub New(area As ChartArea)
            _area = area
        End Sub

        ''' <summary>Lowest value shown; NaN (the default) takes it from the points.</summary>
        Public Property Minimum As Double
            Get
                Return _minimum
            End Get
            Set(value As Double)
                _minimum = value
                Changed()
            End Set
        End Property

        ''' <summary>Highest value shown; NaN (the default) takes it from the points.</summary>
        Public Property Maximum As Double
            Get
                Return _maximum
            End Get
            Set(value As Double)
                _maximum = value
                Changed()
            End Set
        End Property

        ''' <summary>Distance between labels and grid lines; 0 (the default) picks one.</summary>
        Public Property Interval As Double
            Get
                Return _interval
            End Get
            Set(value As Double)
                _interval = value
                Changed()
            End Set
        End Property

        ''' <summary>The first label and grid line sit this far above Minimum.</summary>
        Public Property IntervalOffset As Double
            Get
                Return _intervalOffset
            End Get
            Set(value As Double)
                _intervalOffset = value
                Changed()
            End Set
        End Property

        Public Property Title As String
            Get
                Return _title
            End Get
            Set(value As String)
                _title = If(value, "")
                Changed()
            End Set
        End Property

        Public Property TitleFont As Font = ChartPainter.DefaultFont
        Public Property Enabled As AxisEnabled
        Public Property LineColor As Color = Color.Black
        Public ReadOnly Property LabelStyle As New LabelStyle()
        Public ReadOnly Property MajorGrid As New Grid(True)
        Public ReadOnly Property MinorGrid As New Grid(False)
        Public ReadOnly Property MajorTickMark As New TickMark()
        Public ReadOnly Property CustomLabels As New CustomLabelsCollection()

        ' Kept for the designer; not used in painting.
        Public Property InterlacedColor As Color
        Public Property LabelAutoFitMaxFontSize As Integer = 10
        Public Property LabelAutoFitMinFontSize As Integer = 6
        Public Property IsLabelAutoFit As Boolean = True
        Public Property IntervalAutoMode As IntervalAutoMode
        Public Property MaximumAutoSize As Single = 75.0F
        Public ReadOnly Property ScaleBreakStyle As New AxisScaleBreakStyle()

        Private Sub Changed()
            If _area.Owner IsNot Nothing Then _area.Owner.Invalidate()
        End Sub
    End Class

    ''' <summary>Grid lines across the plot; Interval 0 or NaN follows the axis.</summary>
    Public Class Grid
        Friend Sub New(enabled As Boolean)
            Me.Enabled = enabled
        End Sub

        Public Property Enabled As Boolean
        Public Property Interval As Double = Double.NaN
        Public Property LineDashStyle As ChartDashStyle
    End Class

    ''' <summary>Short marks outside the plot at each label.</summary>
    Public Class TickMark
        Inherits Grid

        Friend Sub New()
            MyBase.New(True)
        End Sub
    End Class

    Public Class LabelStyle
        Public Property Enabled As Boolean = True
        Public Property Font As Font = ChartPainter.DefaultFont
        Public Property ForeColor As Color = Color.Black
        ''' <summary>0 or NaN follows the axis interval.</summary>
        Public Property Interval As Double = Double.NaN
        ''' <summary>Kept for the designer; values are numbers here.</summary>
        Public Property IntervalType As DateTimeIntervalType
    End Class

    ''' <summary>Kept for the designer; axes are not broken.</summary>
    Public Class AxisScaleBreakStyle
        Public Property LineColor As Color = Color.Black
    End Class

    ''' <summary>Text shown at the middle of FromPosition..ToPosition instead of the numbers.</summary>
    Public Class CustomLabel
        Public Property Text As String = ""
        Public Property FromPosition As Double
        Public Property ToPosition As Double
    End Class

End Namespace
