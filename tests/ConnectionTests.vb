' Connection and service jobs against the lamp stand-in.
Public Class ConnectionTests

    <Fact>
    Public Sub ConnectReadsTimersAndEnablesTabs()
        Using line As New LampLine("--state", Path.Combine(LampLine.RepoRoot, "tests", "data", "timers.state"))
            Dim form = line.OpenForm()
            form.Button2.PerformClick()
            Assert.Contains("Firmware version: 1.05", form.RTB1.Text)
            Assert.Equal(60D, form.Find(Of NumericUpDown)("NumericUpDown5").Value)
            Assert.Equal("07:30", form.DateTimePicker8.Value.ToString("HH:mm"))
            Assert.Equal("22:00", form.DateTimePicker27.Value.ToString("HH:mm"))
            Assert.True(form.TabPage2.Enabled)
            Assert.True(form.TabPage8.Enabled)
        End Using
    End Sub
End Class
