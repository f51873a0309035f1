<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' Start: the main form as the program creates and loads it.
Public Class StartTests

    <Fact>
    Public Sub StartShowsTitleDefaultRowsAndIniPortAndClosingSavesIni()
        ' Writes the ini beside the tested assembly so the form starts from known settings.
        Dim ini As String = Path.Combine(Path.GetDirectoryName(GetType(DrasaRex.Form1).Assembly.Location), "MIREREX.ini")
        File.WriteAllLines(ini, {"[Settings]", "Comportname=/dev/ttyTEST", "Enable_tcrit=1"})
        Dim form As DrasaRex.Form1 = DrasaRex.My.MyProject.Forms.Form1
        form.Show()
        ' Pumps pending messages so the form finishes loading before the asserts.
        Application.DoEvents()
        Assert.Equal("DrasaRex 1.0", form.Text)
        Assert.Equal(40, form.ListBox1.Items.Count)
        ' Rows carry two-digit numbers, so rows 0 and 39 check both ends of 01 to 40.
        Assert.Equal("01   00:00   23:59   100   100   100   100   100   100   100   100", form.ListBox1.Items(0))
        Assert.Equal("40   00:00   23:59   100   100   100   100   100   100   100   100", form.ListBox1.Items(39))
        Assert.Equal("/dev/ttyTEST", form.ComboBox1.Text)
        Assert.Equal(1, form.enable_tcrit)
        ' Changed after load, so the saved file must show the current value rather than the one
        ' read in.
        form.portcomname = "/dev/ttyOTHER"
        form.Close()
        Application.DoEvents()
        Dim lines As String() = File.ReadAllLines(ini)
        Assert.Contains("Comportname=/dev/ttyOTHER", lines)
        Assert.Contains("Enable_tcrit=1", lines)

        ' Without the file, the port reads "no data".
        File.Delete(ini)
        ' The default instance was closed, so this yields a fresh form that reloads.
        form = DrasaRex.My.MyProject.Forms.Form1
        form.Show()
        Application.DoEvents()
        Assert.Equal("no data", form.ComboBox1.Text)
        form.Close()
        ' Closing saved the ini again, so it is removed once more.
        File.Delete(ini)
    End Sub
End Class
