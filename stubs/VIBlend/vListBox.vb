' Stand-in for the VIBlend WinForms controls, written for this project from how its forms use
' them: a plain ListBox, and ListItem, the item class the designer adds to it.

Imports System.Drawing
Imports System.Windows.Forms
Imports VIBlend.Utilities

Namespace VIBlend.WinForms.Controls

    Public Class vListBox
        Inherits ListBox

        Public Property VIBlendTheme As VIBLEND_THEME = VIBLEND_THEME.[DEFAULT]
        Public Property VIBlendScrollBarsTheme As VIBLEND_THEME = VIBLEND_THEME.[DEFAULT]
        Public Property RoundedCornersMaskListItem As Byte = 15
    End Class

    ''' <summary>An entry of a vListBox; the list shows its Text.</summary>
    Public Class ListItem
        Public Property Text As String = ""
        Public Property Font As Font
        Public Property RoundedCornersMask As Byte = 15

        Public Overrides Function ToString() As String
            Return If(Text, "")
        End Function
    End Class

End Namespace
