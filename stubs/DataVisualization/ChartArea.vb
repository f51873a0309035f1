' Stand-in for the chart control, written for this project (Mono's version is unusable).

Imports System.Drawing

Namespace System.Windows.Forms.DataVisualization.Charting

    Public Class ChartArea
        Inherits ChartNamedElement

        Private ReadOnly _axisX As Axis
        Private ReadOnly _axisY As Axis
        Private ReadOnly _area3DStyle As New ChartArea3DStyle()

        Public Sub New()
            _axisX = New Axis(Me)
            _axisY = New Axis(Me)
        End Sub

        Public ReadOnly Property AxisX As Axis
            Get
                Return _axisX
            End Get
        End Property

        Public ReadOnly Property AxisY As Axis
            Get
                Return _axisY
            End Get
        End Property

        ''' <summary>Fills the plotting rectangle when not empty or transparent.</summary>
        Public Property BackColor As Color

        ' Kept for the designer; not painted.
        Public Property BorderColor As Color = Color.Black
        Public Property BorderWidth As Integer = 1
        Public Property ShadowColor As Color
        Public Property ShadowOffset As Integer
        Public Property BackGradientStyle As GradientStyle
        Public Property BackImageWrapMode As ChartImageWrapMode
        Public Property BackSecondaryColor As Color

        Public ReadOnly Property Area3DStyle As ChartArea3DStyle
            Get
                Return _area3DStyle
            End Get
        End Property
    End Class

    ''' <summary>Kept for the designer; charts are drawn flat.</summary>
    Public Class ChartArea3DStyle
        Public Property LightStyle As LightStyle
    End Class

End Namespace
