''' <summary>
''' Eight vertical track bars each mirror their current value into a paired label as they move, and
''' one button sends the value of VTrackBar5 through Form1.write. The other track bars feed only
''' their labels here, and the handlers share no state beyond the form's controls.
''' </summary>
Public Class pointcreator

    Private Sub VTrackBar2_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles VTrackBar2.ValueChanged
        ' The Integer value is converted implicitly to the label's text.
        Label38.Text = VTrackBar2.Value
        ' Update repaints the label immediately instead of waiting for the next paint message.
        Label38.Update()
    End Sub

    Private Sub VTrackBar7_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles VTrackBar7.ValueChanged
        Label40.Text = VTrackBar7.Value
        Label40.Update()
    End Sub

    Private Sub VTrackBar8_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles VTrackBar8.ValueChanged
        Label43.Text = VTrackBar8.Value
        Label43.Update()
    End Sub

    Private Sub VTrackBar10_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles VTrackBar10.ValueChanged
        Label37.Text = VTrackBar10.Value
        Label37.Update()

        ' Form1 is reached through its default instance, and its pending invalidated areas are
        ' repainted too.
        Form1.Update()
    End Sub

    Private Sub VTrackBar5_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles VTrackBar5.ValueChanged
        Label23.Text = VTrackBar5.Value
        Label23.Update()
    End Sub

    Private Sub VTrackBar9_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles VTrackBar9.ValueChanged
        Label16.Text = VTrackBar9.Value
        Label16.Update()
    End Sub

    Private Sub VTrackBar4_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles VTrackBar4.ValueChanged
        Label14.Text = VTrackBar4.Value
        Label14.Update()
    End Sub

    Private Sub VTrackBar6_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles VTrackBar6.ValueChanged
        Label1.Text = VTrackBar6.Value
        Label1.Update()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Fields end with carriage returns, so with VTrackBar5 at 40 the string sent is "#2", CR,
        ' "902", CR, "40", CR.
        Form1.write("#2" & Chr(13) & 902 & Chr(13) & VTrackBar5.Value & Chr(13))
    End Sub
End Class
