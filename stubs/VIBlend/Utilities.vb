' Stand-in for the VIBlend WinForms controls, written for this project from how its forms use
' them. It only keeps the values the forms set; it draws no themes and checks no licence.

Namespace VIBlend.Utilities

    ''' <summary>The colour themes the forms name. The stand-in keeps the value only.</summary>
    Public Enum VIBLEND_THEME
        [DEFAULT]
        ARCTIC
        ENERGYBLUE
        OFFICE2010BLACK
    End Enum

    ''' <summary>Holds the licence text the program sets at start-up; nothing checks it.</summary>
    Public NotInheritable Class Licensing
        Private Sub New()
        End Sub

        Public Shared Property LicenseContent As String
    End Class

End Namespace
