' Stand-in for the chart control, written for this project (Mono's version is unusable).
' Collections looked up by index or by name; an unknown name throws ArgumentException.
' Changes to chart areas, series and points repaint the owning chart.

Imports System.Collections.ObjectModel

Namespace System.Windows.Forms.DataVisualization.Charting

    ' A chart area or a series: named, and repainting the chart that holds it.
    Public MustInherit Class ChartNamedElement
        Friend Owner As Chart

        Public Property Name As String = ""
    End Class

    Public Class ChartNamedElementCollection(Of T As ChartNamedElement)
        Inherits Collection(Of T)

        Private ReadOnly _chart As Chart

        Friend Sub New(chart As Chart)
            _chart = chart
        End Sub

        Default Public Overloads ReadOnly Property Item(name As String) As T
            Get
                For Each element In Me
                    If element.Name = name Then Return element
                Next
                Throw New ArgumentException("No " & GetType(T).Name & " named '" & name & "'.", NameOf(name))
            End Get
        End Property

        Protected Overrides Sub InsertItem(index As Integer, item As T)
            MyBase.InsertItem(index, item)
            item.Owner = _chart
            _chart.Invalidate()
        End Sub
    End Class

    Public Class ChartAreaCollection
        Inherits ChartNamedElementCollection(Of ChartArea)

        Friend Sub New(chart As Chart)
            MyBase.New(chart)
        End Sub
    End Class

    Public Class SeriesCollection
        Inherits ChartNamedElementCollection(Of Series)

        Friend Sub New(chart As Chart)
            MyBase.New(chart)
        End Sub
    End Class

    Public Class DataPointCollection
        Inherits Collection(Of DataPoint)

        Private ReadOnly _series As Series

        Friend Sub New(series As Series)
            _series = series
        End Sub

        ''' <summary>Adds a point; returns its index.</summary>
        Public Function AddXY(xValue As Object, ParamArray yValue As Object()) As Integer
            Dim ys(Math.Max(0, yValue.Length - 1)) As Double
            For i = 0 To yValue.Length - 1
                ys(i) = ToDouble(yValue(i), 0)
            Next
            Add(New DataPoint(ToDouble(xValue, Count + 1), ys))
            Return Count - 1
        End Function

        ''' <summary>Adds a point whose X is its position (1, 2, 3 ...); returns its index.</summary>
        Public Function AddY(ParamArray yValue As Object()) As Integer
            Return AddXY(Count + 1, yValue)
        End Function

        Protected Overrides Sub InsertItem(index As Integer, item As DataPoint)
            MyBase.InsertItem(index, item)
            _series.Changed()
        End Sub

        Protected Overrides Sub ClearItems()
            MyBase.ClearItems()
            _series.Changed()
        End Sub

        ' Numbers of any type, dates as OLE dates; text that is no number counts as "fallback".
        Private Shared Function ToDouble(value As Object, fallback As Double) As Double
            If value Is Nothing OrElse TypeOf value Is DBNull Then Return fallback
            If TypeOf value Is DateTime Then Return DirectCast(value, DateTime).ToOADate()
            If TypeOf value Is String Then
                Dim d As Double
                Return If(Double.TryParse(DirectCast(value, String), d), d, fallback)
            End If
            Return Convert.ToDouble(value, Globalization.CultureInfo.InvariantCulture)
        End Function
    End Class

    Public Class CustomLabelsCollection
        Inherits Collection(Of CustomLabel)
    End Class

End Namespace
