' Stand-in for the VIBlend WinForms controls, written for this project from how its forms use
' them: a plain GroupBox that keeps the extra style values the designer sets.

Imports System.Windows.Forms
Imports VIBlend.Utilities

Namespace VIBlend.WinForms.Controls

    Public Class vGroupBox
        Inherits GroupBox

        Public Sub New()
            MyBase.New()
            ' The designer gives these group boxes BackColor = Transparent.
            SetStyle(ControlStyles.SupportsTransparentBackColor, True)
        End Sub

        Public Property VIBlendTheme As VIBLEND_THEME = VIBLEND_THEME.[DEFAULT]
        Public Property UseThemeBorderColor As Boolean
    End Class

End Namespace
