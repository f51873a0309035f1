' Stand-in for the VIBlend WinForms controls, written for this project from how its forms use
' them: a plain NumericUpDown that keeps the extra style values the designer sets.

Imports System.Drawing
Imports System.Windows.Forms
Imports VIBlend.Utilities

Namespace VIBlend.WinForms.Controls

    Public Class vNumericUpDown
        Inherits NumericUpDown

        Public Property VIBlendTheme As VIBLEND_THEME = VIBLEND_THEME.[DEFAULT]
        Public Property DropDownArrowBackgroundEnabled As Boolean
        Public Property EnableBorderHighlight As Boolean
        Public Property MaxLength As Integer = 32767
        Public Property OverrideBackColor As Color
        Public Property OverrideBorderColor As Color
        Public Property OverrideFont As Font
        Public Property OverrideForeColor As Color
        Public Property UseThemeForeColor As Boolean
    End Class

End Namespace
