Imports System.Reflection
Imports VIBlend.WinForms.Controls

' Lamp settings, ADJ, clouds, lock, tube counters, channel switches and the spectrum, and the
' point creator, against the lamp stand-in.
Public Class SettingsTests

    ' A lamp holding the given words (ADDR=VALUE).
    Private Shared Function Lamp(ParamArray words As String()) As LampLine
        ' Each word is given as "ADDR=VALUE".
        Return New LampLine("--state", LampLine.StateFile(words))
    End Function

    ' The "#2" writes the lamp logged after the first `skip` log characters, as "ADDR=VALUE".
    Private Shared Function Sent(line As LampLine, skip As Integer) As String
        ' The log is split at line feeds, and only lines matching the write pattern are kept; the
        ' value may be negative. The result keeps log order, for example "940=1 4=600".
        Return String.Join(" ", line.Log().Substring(skip).Split(ControlChars.Lf).
            Select(Function(l) Text.RegularExpressions.Regex.Match(l, " #2 (\d+) (-?\d+) => ")).
            Where(Function(m) m.Success).Select(Function(m) m.Groups(1).Value & "=" & m.Groups(2).Value))
    End Function

    ' A key pressed on the focused control (Mono's TrackBar moves on KeyDown and raises Scroll).
    Private Shared Sub Press(control As Control, key As Keys)
        control.Focus()
        ' OnKeyDown is protected, so it is called through reflection.
        GetType(Control).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(control, {New KeyEventArgs(key)})
    End Sub

    <Fact>
    Public Sub SettingsTabSendsReadsPresetsAndLightTest()
        Using line = Lamp()
            Dim form = line.Connect("TabPage2")
            form.NumericUpDown3.Value = 45
            form.Button11.PerformClick()
            ' Button11 writes NumericUpDown3 to word 920; Button13 reads it back over the 10.
            Assert.Equal(45, line.Word(920))
            form.NumericUpDown3.Value = 10
            form.Button13.PerformClick()
            Assert.Equal(45D, form.NumericUpDown3.Value)

            form.CheckBox1.Checked = True
            form.ListBox2.SelectedIndex = 2
            ' With CheckBox1 ticked, Button9 writes 0 to word 8 and the ListBox2 index to 930.
            form.Button9.PerformClick()
            Assert.Equal({0, 2}, {line.Word(8), line.Word(930)})
            form.ComboBox7.SelectedIndex = 1
            ' Label121 echoes the ComboBox7 index, and Button15 writes it to word 2220.
            Assert.Equal("1", form.Label121.Text)
            form.Button15.PerformClick()
            Assert.Equal(1, line.Word(2220))
            form.NumericUpDown23.Value = -12
            form.Button33.PerformClick()
            ' −12 is written as a 16-bit two's complement: 65536 − 12 = 65524.
            Assert.Equal(65524, line.Word(1040))

            ' Writes that bracket each preset: 940 on, then words 4, 6 and 18.
            Dim common = "940=1 4=600 6=1080 18=7200"
            form.VCheckBox8.Checked = True
            form.ListBox2.SelectedIndex = 1
            Dim mark = line.Log().Length
            form.Button32.PerformClick()
            ' Preset 1 writes 942 and 944, then the eight levels in the order 906, 908, 904, 902,
            ' 910, 912, 914, 916, then the common writes again.
            Assert.Equal(common & " 942=40 944=1 906=100 908=100 904=100 902=100 910=100 912=80 914=70 916=60 " & common, Sent(line, mark))
            Assert.Equal("1", form.Label88.Text)
            form.VCheckBox8.Checked = False
            mark = line.Log().Length
            form.Button32.PerformClick()
            ' With VCheckBox8 unticked, only 940=0 is sent.
            Assert.Equal("940=0", Sent(line, mark))

            form.Button12.PerformClick()
            Assert.Equal("Manual Override light test", form.RTB1.Text)
            ' The light test sends command #202.
            Assert.Contains("#202 => Resetting...", line.Log())

            form.TabControl1.SelectedTab = form.TabPage8
            form.ComboBox3.SelectedIndex = 3
            ' On TabPage8, Button50 writes the ComboBox3 index to word 930.
            form.Button50.PerformClick()
            Assert.Equal(3, line.Word(930))
        End Using
        ' A lamp that answers the light test with anything else: after the 10 s read timeout the
        ' program reports the error and closes the port.
        Using line As New LampLine("--answer", "#202=Busy")
            Dim form = line.Connect("TabPage2")
            Dialogs.Reset()
            Dialogs.Answer("OK")
            ' A wrong reply waits out the read timeout, shows one error dialog and closes the
            ' port.
            Assert.InRange(LampLine.Seconds(form, AddressOf form.Button12.PerformClick), 5, 25)
            Assert.Equal("Connection attempt error.", Dialogs.Seen.Single())
            Assert.False(form.SerialPort1.IsOpen)
        End Using
    End Sub

    <Fact>
    Public Sub OutputLevelUntickedSends100AndPresetsWithoutPickSendCommonOnce()
        Using line = Lamp()
            Dim form = line.Connect("TabPage2")
            form.CheckBox1.Checked = False
            form.Button9.PerformClick()
            ' With CheckBox1 unticked, Button9 writes 100 to word 8.
            Assert.Equal(100, line.Word(8))
            form.VCheckBox8.Checked = True
            form.ListBox2.SelectedIndex = -1
            Dim mark = line.Log().Length
            form.Button32.PerformClick()
            ' With no preset picked, the common writes are sent only once and no preset words
            ' follow.
            Assert.Equal("940=1 4=600 6=1080 18=7200", Sent(line, mark))
        End Using
    End Sub

    <Fact>
    Public Sub AdjSendsAllAndReadsNegativesBack()
        Using line = Lamp()
            Dim form = line.Connect("TabPage2")
            ' VNumericUpDown1–7 map to words 972, 974, ..., 984.
            Dim boxes = Enumerable.Range(1, 7).Select(Function(i) form.Find(Of vNumericUpDown)("VNumericUpDown" & i)).ToArray()
            Dim values As Decimal() = {-5, -4, -1, 0, 1, 3, 5}
            For i = 0 To 6 : boxes(i).Value = values(i) : Next
            form.Button52.PerformClick()
            ' Negatives are written as 65536 + v: −5 gives 65531 and −1 gives 65535.
            Assert.Equal({65531, 65532, 65535, 0, 1, 3, 5}, Enumerable.Range(0, 7).Select(Function(i) line.Word(972 + 2 * i)).ToArray())
            For Each b In boxes : b.Value = 2 : Next
            form.Button58.PerformClick()
            ' Button58 reads the words back and turns them into the original negatives.
            Assert.Equal(values, boxes.Select(Function(b) b.Value).ToArray())
        End Using
        ' Empty replies read as 0.
        Using line As New LampLine("--answer", "#1=")
            Dim form = line.Connect("TabPage2")
            Dim boxes = Enumerable.Range(1, 7).Select(Function(i) form.Find(Of vNumericUpDown)("VNumericUpDown" & i)).ToArray()
            For Each b In boxes : b.Value = 2 : Next
            form.Button58.PerformClick()
            Assert.All(boxes, Sub(b) Assert.Equal(0D, b.Value))
        End Using
    End Sub

    <Fact>
    Public Sub CloudsSendReadStartAndScroll()
        Using line = Lamp()
            Dim form = line.Connect()
            form.TrackBar1.Value = 50
            form.TrackBar2.Value = 30
            form.ComboBox5.SelectedIndex = 2
            Assert.True(form.NumericUpDown22.Enabled)
            form.NumericUpDown22.Value = 7
            form.VCheckBox2.Checked = True
            form.Button71.PerformClick()
            ' Button71 writes the two sliders to 936 and 938, the NumericUpDown22 value to 968,
            ' and 1 to 934 for the ticked VCheckBox2.
            Assert.Equal({50, 30, 7, 1}, {line.Word(936), line.Word(938), line.Word(968), line.Word(934)})

            form.TrackBar1.Value = 0 : form.TrackBar2.Value = 0 : form.NumericUpDown22.Value = 0 : form.VCheckBox2.Checked = False
            ' Button70 reads back all four. Label97 names intensity 50 "moderate" and Label98
            ' shows 30.
            form.Button70.PerformClick()
            Assert.Equal({50, 30}, {form.TrackBar1.Value, form.TrackBar2.Value})
            Assert.Equal({"moderate", "30"}, {form.Label97.Text, form.Label98.Text})
            Assert.Equal(7D, form.NumericUpDown22.Value)
            Assert.True(form.VCheckBox2.Checked)

            ' 100 - 50 / 1.3 (38.46, stored as 38)
            form.Button72.PerformClick()
            ' Button72 writes word 968 again before 1022 and 1024.
            Assert.Contains("#2 968 7 => OK", line.Log())
            ' 1022 gets 100 − 38 = 62, and 1024 gets 1.
            Assert.Equal({62, 1}, {line.Word(1022), line.Word(1024)})

            form.ComboBox5.SelectedIndex = 1
            ' Index 1 sets NumericUpDown22 to 1 and disables it.
            Assert.Equal(1D, form.NumericUpDown22.Value)
            Assert.False(form.NumericUpDown22.Enabled)

            ' The sliders show their value while the user moves them.
            form.TrackBar1.Value = 19
            ' The key press raises Scroll, which refreshes the label: 20 reads as "weak".
            Press(form.TrackBar1, Keys.Right)
            Assert.Equal(20, form.TrackBar1.Value)
            Assert.Equal("weak", form.Label97.Text)
            ' End moves TrackBar2 to 100.
            Press(form.TrackBar2, Keys.End)
            Assert.Equal("100", form.Label98.Text)
        End Using
    End Sub

    <Fact>
    Public Sub CloudsReadCustomOffsetAndRoundStart()
        ' 968=2 reads back as ComboBox5 index 2 with NumericUpDown22 enabled, and 934=0 unticks
        ' VCheckBox2.
        Using line = Lamp("936=85", "938=0", "968=2", "934=0")
            Dim form = line.Connect()
            form.ComboBox5.SelectedIndex = 0
            form.VCheckBox2.Checked = True
            form.Button70.PerformClick()
            Assert.Equal("overcast", form.Label97.Text)
            Assert.Equal(2, form.ComboBox5.SelectedIndex)
            Assert.True(form.NumericUpDown22.Enabled)
            Assert.False(form.VCheckBox2.Checked)
            ' 100 - 100 / 1.3 (76.92, stored as 77)
            form.TrackBar1.Value = 100
            form.Button72.PerformClick()
            ' 100 − 77 = 23.
            Assert.Equal(23, line.Word(1022))
        End Using
    End Sub

    <Fact>
    Public Sub LockTabAndManualMode()
        Using line = Lamp()
            Dim form = line.Connect("TabPage5")
            ' Button39 writes 1 to word 2230, and Button40 writes 0.
            form.Button39.PerformClick()
            Assert.Equal(1, line.Word(2230))
            form.Button40.PerformClick()
            Assert.Contains("#2 2230 0 => OK", line.Log())
            ' Ticking CheckBox32 writes 1 to 2210 and disables TabPage5; unticking writes 0 and
            ' enables it again.
            form.CheckBox32.Checked = True
            Assert.Equal(1, line.Word(2210))
            Assert.False(form.TabPage5.Enabled)
            form.CheckBox32.Checked = False
            Assert.Contains("#2 2210 0 => OK", line.Log())
            Assert.True(form.TabPage5.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub TubeCountersShowHoursLeftAndResetTicked()
        Using line = Lamp("2100=500", "2102=2000", "2104=100", "2106=1800")
            Dim form = line.Connect("TabPage5")
            ' Button51 reads words 2100–2106 and each bar shows 1800 minus the count, never below
            ' 0: 500 gives 1300 and 2000 gives 0.
            form.Button51.PerformClick()
            Assert.Equal({1300, 0, 1700, 0}, {form.ProgressBar5.Value, form.ProgressBar2.Value, form.ProgressBar3.Value, form.ProgressBar4.Value})

            Dim boxes = {form.CheckBox30, form.CheckBox29, form.CheckBox28, form.CheckBox27, form.CheckBox33, form.CheckBox34, form.CheckBox35, form.CheckBox36}
            ' Pickers pair with boxes by index, and each box enables only its own picker.
            Dim pickers = {19, 18, 17, 16, 20, 21, 22, 23}.Select(Function(n) form.Find(Of DateTimePicker)("DateTimePicker" & n)).ToArray()
            For Each b In boxes : b.Checked = True : Next
            Assert.True(pickers.All(Function(p) p.Enabled))
            For Each i In {1, 3, 4, 6} : boxes(i).Checked = False : Next
            Assert.Equal({True, False, True, False, False, True, False, True}, pickers.Select(Function(p) p.Enabled).ToArray())

            ' Only boxes 0 and 2 of the first four are ticked, so 2100 and 2104 become 0 while
            ' 2102 and 2106 are kept.
            form.Button10.PerformClick()
            Assert.Equal({0, 2000, 0, 1800}, {line.Word(2100), line.Word(2102), line.Word(2104), line.Word(2106)})
        End Using
    End Sub

    <Fact>
    Public Sub SwitchesSendAndSlidersRedrawSpectrum()
        Using line = Lamp()
            Dim form = line.Connect("TabPage5")
            Dim switches = {form.VTrackBar4, form.VTrackBar7, form.VTrackBar8, form.VTrackBar9}
            Dim labels = {form.Label14, form.Label40, form.Label43, form.Label16}
            ' The word each switch writes: On sends 255 and Off sends 0.
            Dim words = {916, 914, 904, 908}
            For i = 0 To 3
                switches(i).Value = 0
                Assert.Equal("Off", labels(i).Text)
                Assert.Contains("#2 " & words(i) & " 0 => OK", line.Log())
                switches(i).Value = 1
                Assert.Equal("On", labels(i).Text)
                Assert.Equal(255, line.Word(words(i)))
            Next

            ' Button74 sets all eight to 0 (the switches Off), Button73 to 100 (the switches On).
            form.Button74.PerformClick()
            Assert.Equal({0, 0, 0, 0}, words.Select(Function(w) line.Word(w)).ToArray())
            ' Label1, 23, 37 and 38 show the four sliders.
            Assert.Equal({"0", "0", "0", "0", "Off", "Off", "Off", "Off"}, {form.Label1, form.Label23, form.Label37, form.Label38}.Concat(labels).Select(Function(l) l.Text).ToArray())
            Dim spectrum = form.Chart3.Series("spektrum").Points
            Assert.True(spectrum.All(Function(p) p.YValues(0) = 0))
            ' An all-zero spectrum gets an axis maximum of 10.
            Assert.Equal(10.0, form.Chart3.ChartAreas("ChartArea1").AxisY.Maximum)

            form.VTrackBar2.Value = 100
            form.VTrackBar5.Value = 80
            form.VTrackBar10.Value = 60
            form.VTrackBar6.Value = 40
            ' Label1 shows VTrackBar6, Label23 VTrackBar5, Label37 VTrackBar10 and Label38
            ' VTrackBar2.
            Assert.Equal({"40", "80", "60", "100"}, {form.Label1, form.Label23, form.Label37, form.Label38}.Select(Function(l) l.Text).ToArray())
            Dim y = Function(x As Double) spectrum.Single(Function(p) p.XValue = x).YValues(0)
            Assert.Equal(28, spectrum.Count)
            Assert.Equal({1.0, 37, 100, 66, 45}, {y(400), y(420), y(450), y(475), y(630)})
            ' A peak of 100 at 450 gives an axis maximum of 110.
            Assert.Equal(110.0, form.Chart3.ChartAreas("ChartArea1").AxisY.Maximum)
            ' The switches weigh in too: switch 8 On adds 1 at 450.
            form.VTrackBar8.Value = 1
            Assert.Equal(101.0, y(450))
            form.VTrackBar8.Value = 0

            form.Button73.PerformClick()
            ' Button73 switches all four On (255) and sets the four sliders to 100.
            Assert.Equal({255, 255, 255, 255}, words.Select(Function(w) line.Word(w)).ToArray())
            Assert.Equal({100, 100, 100, 100, 1, 1, 1, 1}, {form.VTrackBar6, form.VTrackBar5, form.VTrackBar10, form.VTrackBar2}.Concat(switches).Select(Function(t) t.Value).ToArray())
            Assert.Equal({"100", "100", "100", "100", "On", "On", "On", "On"}, {form.Label1, form.Label23, form.Label37, form.Label38}.Concat(labels).Select(Function(l) l.Text).ToArray())
        End Using
    End Sub

    <Fact>
    Public Sub SwitchesWithPortClosedSendNothing()
        Using line = Lamp()
            Dim form = line.OpenForm()
            ' With the port closed, Label14 still reads "On" after the slider moves to 0.
            form.VTrackBar4.Value = 0
            Assert.Equal("On", form.Label14.Text)
            ' Button73 still moves the switches, but no "#2" write is logged.
            form.Button73.PerformClick()
            Assert.Equal(1, form.VTrackBar4.Value)
            Assert.DoesNotContain("#2", line.Log())
        End Using
    End Sub

    <Fact>
    Public Sub PointCreatorSendsUvThroughFormWrite()
        Using line = Lamp()
            Dim form = line.Connect()
            ' Button1 on the point creator writes its VTrackBar5 value through the main form to
            ' word 902.
            Dim creator = DrasaRex.My.MyProject.Forms.pointcreator
            creator.Show()
            creator.VTrackBar5.Value = 40
            creator.Button1.PerformClick()
            Assert.Equal(40, line.Word(902))
        End Using
    End Sub
End Class
