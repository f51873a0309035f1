' Stand-in for the VIBlend WinForms controls, written for this project from how its forms use
' them: a plain TrackBar that keeps the extra style values the designer sets.

Imports System.Drawing
Imports System.Windows.Forms
Imports VIBlend.Utilities

Namespace VIBlend.WinForms.Controls

    Public Class vTrackBar
        Inherits TrackBar

        Public Sub New()
            MyBase.New()
            ' The designer gives some sliders BackColor = Transparent.
            SetStyle(ControlStyles.SupportsTransparentBackColor, True)
            ' The designer sets Value = 100 without setting Maximum, so the range starts at 0..100.
            Maximum = 100
            ' Keep the Size the designer gives (30 px wide vertical sliders) and draw no ticks.
            AutoSize = False
            TickStyle = TickStyle.None
        End Sub

        Public Property VIBlendTheme As VIBLEND_THEME = VIBLEND_THEME.[DEFAULT]
        Public Property RoundedCornersMask As Byte = 15
        Public Property RoundedCornersMaskThumb As Byte = 15
        Public Property RoundedCornersRadius As Integer
        Public Property ThumbSize As Size
    End Class

End Namespace
