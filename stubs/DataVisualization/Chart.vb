' Stand-in for the chart control, written for this project (Mono's version is unusable).
' A control that paints its chart areas, axes and series itself (see ChartPainter).

Imports System.ComponentModel
Imports System.Drawing

Namespace System.Windows.Forms.DataVisualization.Charting

    Public Class Chart
        Inherits Control
        Implements ISupportInitialize

        Private ReadOnly _chartAreas As ChartAreaCollection
        Private ReadOnly _series As SeriesCollection

        Public Sub New()
            SetStyle(ControlStyles.SupportsTransparentBackColor Or ControlStyles.UserPaint Or
                     ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or
                     ControlStyles.ResizeRedraw, True)
            BackColor = Color.White
            _chartAreas = New ChartAreaCollection(Me)
            _series = New SeriesCollection(Me)
        End Sub

        Public ReadOnly Property ChartAreas As ChartAreaCollection
            Get
                Return _chartAreas
            End Get
        End Property

        Public ReadOnly Property Series As SeriesCollection
            Get
                Return _series
            End Get
        End Property

        ' Kept for the designer; painting uses one built-in palette.
        Public Property Palette As ChartColorPalette
        Public Property BorderlineWidth As Integer = 1
        Public Property BackGradientStyle As GradientStyle
        Public Property BackSecondaryColor As Color
        Public Property BackImageTransparentColor As Color

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            Invalidate()
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            ' Everything is drawn by ChartPainter from the areas and series alone; unlike the
            ' library's Chart, this stub has no Titles, Legends or Annotations collections to
            ' paint.
            ChartPainter.Paint(Me, e.Graphics)
        End Sub
    End Class

End Namespace
