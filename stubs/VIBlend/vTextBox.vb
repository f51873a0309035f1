' Stand-in for the VIBlend WinForms controls, written for this project from how its forms use
' them: a plain TextBox that keeps the extra values the designer sets. DefaultText (the hint
' text) is only kept; it is not drawn and never becomes the Text.

Imports System.Drawing
Imports System.Windows.Forms
Imports VIBlend.Utilities

Namespace VIBlend.WinForms.Controls

    Public Class vTextBox
        Inherits TextBox

        Public Property VIBlendTheme As VIBLEND_THEME = VIBLEND_THEME.[DEFAULT]
        Public Property BoundsOffset As Size
        Public Property ControlBorderColor As Color
        Public Property DefaultText As String = ""
        Public Property DefaultTextFont As Font
    End Class

End Namespace
