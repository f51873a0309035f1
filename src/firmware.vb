Public Class firmware

    Private Sub firmware_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The program's title and version, and the lamp firmware version read at connection.
        Label1.Text = My.Application.Info.Title & " " & My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor
        Label2.Text = "Lamp firmware version: " & Form1.frmver
    End Sub
End Class
