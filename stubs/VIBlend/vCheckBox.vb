' Stand-in for the VIBlend WinForms controls, written for this project from how its forms use
' them: a plain CheckBox that keeps the theme value the designer sets.

Imports System.Windows.Forms
Imports VIBlend.Utilities

Namespace VIBlend.WinForms.Controls

    Public Class vCheckBox
        Inherits CheckBox

        Public Sub New()
            MyBase.New()
            ' The designer gives these check boxes BackColor = Transparent.
            SetStyle(ControlStyles.SupportsTransparentBackColor, True)
        End Sub

        Public Property VIBlendTheme As VIBLEND_THEME = VIBLEND_THEME.[DEFAULT]
    End Class

End Namespace
