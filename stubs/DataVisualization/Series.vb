' Stand-in for the chart control, written for this project (Mono's version is unusable).

Imports System.Drawing

Namespace System.Windows.Forms.DataVisualization.Charting

    Public Class Series
        Inherits ChartNamedElement

        Private ReadOnly _points As DataPointCollection
        Private _chartType As SeriesChartType
        Private _color As Color

        Public Sub New()
            _points = New DataPointCollection(Me)
        End Sub

        ''' <summary>Name of the chart area it is drawn in; empty means the first.</summary>
        Public Property ChartArea As String = ""

        Public Property ChartType As SeriesChartType
            Get
                Return _chartType
            End Get
            Set(value As SeriesChartType)
                _chartType = value
                Changed()
            End Set
        End Property

        ''' <summary>Line or fill colour; empty takes one from the palette.</summary>
        Public Property Color As Color
            Get
                Return _color
            End Get
            Set(value As Color)
                _color = value
                Changed()
            End Set
        End Property

        ''' <summary>Line width; for areas, the width of the outline.</summary>
        Public Property BorderWidth As Integer = 1
        ''' <summary>Outline colour of areas and columns.</summary>
        Public Property BorderColor As Color
        Public Property BorderDashStyle As ChartDashStyle

        ''' <summary>Kept for the designer; images are not loaded.</summary>
        Public Property BackImage As String = ""
        Public Property BackImageTransparentColor As Color
        Public Property ShadowColor As Color
        Public Property ShadowOffset As Integer
        Public Property LabelBorderColor As Color
        Public Property LabelBorderWidth As Integer = 1

        Public ReadOnly Property Points As DataPointCollection
            Get
                Return _points
            End Get
        End Property

        Friend Sub Changed()
            If Owner IsNot Nothing Then Owner.Invalidate()
        End Sub
    End Class

    Public Class DataPoint
        Private _yValues As Double() = {0}

        Public Sub New()
        End Sub

        Public Sub New(xValue As Double, yValue As Double)
            Me.XValue = xValue
            _yValues = {yValue}
        End Sub

        Friend Sub New(xValue As Double, yValues As Double())
            Me.XValue = xValue
            _yValues = yValues
        End Sub

        Public Property XValue As Double

        Public Property YValues As Double()
            Get
                Return _yValues
            End Get
            Set(value As Double())
                _yValues = If(value Is Nothing OrElse value.Length = 0, {0.0}, value)
            End Set
        End Property
    End Class

End Namespace
