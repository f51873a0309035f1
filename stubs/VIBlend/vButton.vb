' Stand-in for the VIBlend WinForms controls, written for this project from how its forms use
' them: a plain Button that keeps the extra style values the designer sets.

Imports System.Windows.Forms
Imports VIBlend.Utilities

Namespace VIBlend.WinForms.Controls

    Public Class vButton
        Inherits Button

        Public Sub New()
            MyBase.New()
            ' The designer gives these buttons BackColor = Transparent.
            SetStyle(ControlStyles.SupportsTransparentBackColor, True)
        End Sub

        Public Property VIBlendTheme As VIBLEND_THEME = VIBLEND_THEME.[DEFAULT]
        Public Property AllowAnimations As Boolean
        Public Property RoundedCornersMask As Byte = 15
    End Class

End Namespace
