' Stand-in for the VIBlend WinForms controls, written for this project from how its forms use
' them: plain ProgressBars that keep the extra style values the designer sets. vProgressBar
' also raises ValueChanged, which the program handles and the base ProgressBar lacks.

Imports System
Imports System.Windows.Forms
Imports VIBlend.Utilities

Namespace VIBlend.WinForms.Controls

    Public Class vProgressBar
        Inherits ProgressBar

        Public Enum vProgressBarFillStyle
            Horizontal
        End Enum

        Public Sub New()
            MyBase.New()
            ' The designer gives these bars BackColor = Transparent.
            SetStyle(ControlStyles.SupportsTransparentBackColor, True)
        End Sub

        Public Property VIBlendTheme As VIBLEND_THEME = VIBLEND_THEME.[DEFAULT]
        Public Property ProgressBarFillStyle As vProgressBarFillStyle = vProgressBarFillStyle.Horizontal
        Public Property RoundedCornersMask As Byte = 15

        Public Event ValueChanged As EventHandler

        ''' <summary>The base Value (same range check), raising ValueChanged when it changes.</summary>
        Public Shadows Property Value As Integer
            Get
                Return MyBase.Value
            End Get
            Set(value As Integer)
                Dim old As Integer = MyBase.Value
                MyBase.Value = value
                If MyBase.Value <> old Then OnValueChanged(EventArgs.Empty)
            End Set
        End Property

        Protected Overridable Sub OnValueChanged(e As EventArgs)
            RaiseEvent ValueChanged(Me, e)
        End Sub
    End Class

    Public Class vCircularProgressBar
        Inherits ProgressBar

        Public Property VIBlendTheme As VIBLEND_THEME = VIBLEND_THEME.[DEFAULT]
        Public Property AllowAnimations As Boolean
        Public Property IndicatorsCount As Integer = 8
        Public Property UseThemeBackground As Boolean = True
    End Class

End Namespace
