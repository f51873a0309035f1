' Stand-in for the VIBlend WinForms controls, written for this project from how its forms use
' them. The program only imports this namespace; this one type makes the namespace exist.

Namespace VIBlend.WinForms.DataGridView

    ''' <summary>Empty marker type so that "Imports VIBlend.WinForms.DataGridView" compiles.</summary>
    Public NotInheritable Class StandInMarker
        Private Sub New()
        End Sub
    End Class

End Namespace
