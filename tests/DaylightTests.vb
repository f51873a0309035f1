' Daylight curve, timers, moon and the on/off timer, driven through Form1 against the lamp stand-in.
Public Class DaylightTests

    ' Timers 1100..1114: 08:00-10:00, 12:00-13:00, 15:00-16:00, 18:00-20:00; ramp 18 = 1800 s.
    Private Shared ReadOnly Timers As String = Path.Combine(LampLine.RepoRoot, "tests", "data", "daylight.state")

    ''' <summary>
    ''' Keeps the picker's date and replaces only its time of day, so "08:00" gives 8 hours past
    ''' midnight.
    ''' </summary>
    Private Shared Sub SetTime(ByVal picker As DateTimePicker, ByVal hhmm As String)
        picker.Value = picker.Value.Date + TimeSpan.Parse(hhmm)
    End Sub

    ''' <summary>
    ''' Each point becomes "x,y", with x in minutes of the day from 0 to 1440.
    ''' </summary>
    Private Shared Function Points(ByVal form As DrasaRex.Form1, ByVal name As String) As String
        Return String.Join(" ", form.Chart1.Series(name).Points.Select(Function(p) p.XValue & "," & p.YValues(0)))
    End Function

    <Fact>
    Public Sub DaylightCurveFollowsItsInputsAndClears()
        Using line As New LampLine("--state", Timers)
            Dim form = line.Connect("TabPage3")
            Dim ramp = form.Find(Of NumericUpDown)("NumericUpDown5")
            Dim check6 = form.Find(Of CheckBox)("CheckBox6")
            ' daylight.state stores 1800 s in word 18, which the form shows as 30 minutes.
            Assert.Equal(30D, ramp.Value)
            ' Unticked, the inputs draw nothing.
            SetTime(form.DateTimePicker1, "08:00")
            SetTime(form.DateTimePicker2, "20:00")
            form.NumericUpDown1.Value = 80
            Assert.Empty(form.Chart1.Series("UART").Points)

            check6.Checked = True
            ' With start 08:00 (480), ramp 30 and power 80, the curve rises from 480 to 510, holds
            ' at 80 until the end at 1200 (20:00), then falls to 1230 and stays at 0 until 1440.
            Assert.Equal("0,0 480,0 510,80 1200,80 1230,0 1440,0", Points(form, "UART"))

            ramp.Value = 60
            Assert.Equal("0,0 480,0 540,80 1200,80 1260,0 1440,0", Points(form, "UART"))
            ' The three labels show the start, start plus ramp, and end plus ramp: 480, 540 and
            ' 1260 for a 60-minute ramp.
            Assert.Equal({"480", "540", "1260"}, {form.Label33.Text, form.Label8.Text, form.Label9.Text})
            SetTime(form.DateTimePicker1, "07:00")
            Assert.Equal("0,0 420,0 480,80 1200,80 1260,0 1440,0", Points(form, "UART"))
            Assert.Equal("420", form.Label33.Text)
            SetTime(form.DateTimePicker2, "21:00")
            ' End 21:00 is 1260, so the fall now ends at 1320.
            Assert.Equal("0,0 420,0 480,80 1260,80 1320,0 1440,0", Points(form, "UART"))
            Assert.Equal("1320", form.Label9.Text)
            form.NumericUpDown1.Value = 50
            ' Changing only the power moves the plateau from 80 to 50 and leaves every x where it
            ' was.
            Assert.Equal("0,0 420,0 480,50 1260,50 1320,0 1440,0", Points(form, "UART"))

            check6.Checked = False
            Assert.Empty(form.Chart1.Series("UART").Points)
        End Using
    End Sub

    <Fact>
    Public Sub TimersReadWriteAndDrawFourPulses()
        Using line As New LampLine("--state", Timers)
            Dim form = line.Connect("TabPage3")
            Dim ramp = form.Find(Of NumericUpDown)("NumericUpDown5")
            Dim check8 = form.Find(Of CheckBox)("CheckBox8")
            Dim button16 = form.Find(Of Button)("Button16")
            Dim button18 = form.Find(Of Button)("Button18")

            ' Button18 writes the eight pickers as minutes; Button16 reads them (and 18) back.
            SetTime(form.DateTimePicker27, "23:59")
            SetTime(form.DateTimePicker8, "06:15")
            ' Pickers 8 and 27 become 06:15 = 375 and 23:59 = 1439; the others keep their values
            ' from the state file. The 30-minute ramp is written back as 1800 seconds.
            button18.PerformClick()
            Assert.Equal({375, 600, 720, 780, 900, 960, 1080, 1439},
                         {1100, 1102, 1104, 1106, 1108, 1110, 1112, 1114}.Select(Function(a) line.Word(a)))
            Assert.Equal(1800, line.Word(18))
            ramp.Value = 45
            SetTime(form.DateTimePicker8, "09:00")
            SetTime(form.DateTimePicker27, "21:00")
            button16.PerformClick()
            Assert.Equal(30D, ramp.Value)
            Assert.Equal("06:15", form.DateTimePicker8.Value.ToString("HH:mm"))
            Assert.Equal("23:59", form.DateTimePicker27.Value.ToString("HH:mm"))

            check8.Checked = True
            ' Each pulse steps straight to 100 and back, so every edge x appears twice. T5 uses
            ' pickers 8 and 9, T5_2 uses 24 and 25, T5_3 uses 12 and 13, and T5_4 uses 26 and 27.
            Assert.Equal("0,0 375,0 375,100 600,100 600,0 1440,0", Points(form, "T5"))
            Assert.Equal("0,0 900,0 900,100 960,100 960,0 1440,0", Points(form, "T5_2"))
            Assert.Equal("0,0 720,0 720,100 780,100 780,0 1440,0", Points(form, "T5_3"))
            Assert.Equal("0,0 1080,0 1080,100 1439,100 1439,0 1440,0", Points(form, "T5_4"))
            check8.Checked = False
            For Each s In {"T5", "T5_2", "T5_3", "T5_4"}
                Assert.Empty(form.Chart1.Series(s).Points)
            Next
        End Using
    End Sub

    ' Each end picker set before its start, and each start moved past its end, is pulled to the
    ' start and the pulses are redrawn at once.
    <Fact>
    Public Sub TimerEndsStayNoEarlierThanStartsAndRedraw()
        Using line As New LampLine("--state", Timers)
            Dim form = line.Connect("TabPage3")
            form.Find(Of CheckBox)("CheckBox8").Checked = True

            SetTime(form.DateTimePicker13, "11:00")
            ' The end 11:00 is earlier than the start 12:00, so it is pulled up to 12:00 and T5_3
            ' shrinks to zero width at 720.
            Assert.Equal("12:00", form.DateTimePicker13.Value.ToString("HH:mm"))
            Assert.Equal("0,0 720,0 720,100 720,100 720,0 1440,0", Points(form, "T5_3"))
            ' A start of 12:30 is past the current end of 12:00, so the end moves along to 12:30,
            ' which is 750.
            SetTime(form.DateTimePicker12, "12:30")
            Assert.Equal("12:30", form.DateTimePicker13.Value.ToString("HH:mm"))
            Assert.Equal("0,0 750,0 750,100 750,100 750,0 1440,0", Points(form, "T5_3"))

            SetTime(form.DateTimePicker9, "07:00")
            ' An end of 07:00 is before the start of 08:00, so the pulse collapses at 480.
            Assert.Equal("0,0 480,0 480,100 480,100 480,0 1440,0", Points(form, "T5"))
            SetTime(form.DateTimePicker8, "09:00")
            Assert.Equal("0,0 540,0 540,100 540,100 540,0 1440,0", Points(form, "T5"))
            SetTime(form.DateTimePicker25, "14:00")
            Assert.Equal("0,0 900,0 900,100 900,100 900,0 1440,0", Points(form, "T5_2"))
            SetTime(form.DateTimePicker24, "15:30")
            Assert.Equal("0,0 930,0 930,100 930,100 930,0 1440,0", Points(form, "T5_2"))
            SetTime(form.DateTimePicker27, "17:00")
            Assert.Equal("0,0 1080,0 1080,100 1080,100 1080,0 1440,0", Points(form, "T5_4"))
            SetTime(form.DateTimePicker26, "18:30")
            Assert.Equal("0,0 1110,0 1110,100 1110,100 1110,0 1440,0", Points(form, "T5_4"))
        End Using
    End Sub

    <Fact>
    Public Sub MoonSendsDayCountAndSwitchesAndReadsThemBack()
        Using line As New LampLine()
            Dim form = line.Connect("TabPage8")
            Dim picker5 = form.Find(Of DateTimePicker)("DateTimePicker5")
            Dim moonPower = form.Find(Of NumericUpDown)("NumericUpDown2")
            Dim boxes = {"CheckBox7", "CheckBox2", "CheckBox31"}.Select(Function(n) form.Find(Of CheckBox)(n)).ToArray()
            Dim button17 = form.Find(Of Button)("Button17")

            picker5.Value = Today.AddDays(-30)
            moonPower.Value = 25
            boxes(0).Checked = True : boxes(1).Checked = False : boxes(2).Checked = True
            button17.PerformClick()
            ' Word 12 counts days from 31 December 1999; the power goes to word 16, and the three
            ' boxes go to 14, 932 and 1034 as 1 or 0.
            Assert.Equal((Today.AddDays(-30) - New Date(1999, 12, 31)).Days, line.Word(12))
            Assert.Equal({25, 1, 0, 1}, {16, 14, 932, 1034}.Select(Function(a) line.Word(a)))
            Assert.Equal("1", form.Label55.Text)
            ' 30 days ago gives Full moon, the same as 1 day ago, because 30 mod 29 is 1.
            Assert.Equal("Full moon", form.Label53.Text)
            Assert.NotNull(form.PictureBox2.Image)

            picker5.Value = New Date(2000, 1, 1)
            moonPower.Value = 3
            boxes(0).Checked = False : boxes(1).Checked = True : boxes(2).Checked = False
            ' Button4 reads the words back, undoing the changes made just before.
            form.Find(Of Button)("Button4").PerformClick()
            Assert.Equal(Today.AddDays(-30), picker5.Value.Date)
            Assert.Equal(25D, moonPower.Value)
            Assert.Equal({True, False, True}, boxes.Select(Function(b) b.Checked))

            ' 1 January 2000 is day 1.
            picker5.Value = New Date(2000, 1, 1)
            button17.PerformClick()
            Assert.Equal(1, line.Word(12))
        End Using
    End Sub

    ' The phase name follows the date's distance from today modulo 29; today itself and later
    ' dates keep the raw day difference.
    <Fact>
    Public Sub MoonPhaseNamesByDistanceFromToday()
        Using line As New LampLine()
            Dim form = line.Connect("TabPage8")
            Dim picker5 = form.Find(Of DateTimePicker)("DateTimePicker5")
            For Each c In {New With {.Ago = 3, .Text = "Full moon"}, New With {.Ago = 15, .Text = "New moon"},
                           New With {.Ago = 33, .Text = "I quarter"}, New With {.Ago = 20, .Text = "II quarter"},
                           New With {.Ago = 0, .Text = "0"}, New With {.Ago = -4, .Text = "-4"}}
                picker5.Value = Today.AddDays(-c.Ago)
                form.Find(Of Button)("Button17").PerformClick()
                Assert.Equal(c.Text, form.Label53.Text)
            Next
        End Using
    End Sub

    <Fact>
    Public Sub OnOffTimerWritesAndReadsBack()
        Using line As New LampLine()
            Dim form = line.Connect("TabPage8")
            Dim check9 = form.Find(Of CheckBox)("CheckBox9")
            Dim button64 = form.Find(Of Button)("Button64")
            Dim button65 = form.Find(Of Button)("Button65")

            SetTime(form.DateTimePicker10, "21:30")
            SetTime(form.DateTimePicker11, "06:05")
            check9.Checked = True
            button64.PerformClick()
            ' 21:30 is 1290 minutes and 06:05 is 365; the ticked box writes 1 to word 994.
            Assert.Equal({1290, 365, 1}, {996, 998, 994}.Select(Function(a) line.Word(a)))
            Assert.Equal("on:1290off:365", form.RTB1.Text)

            SetTime(form.DateTimePicker10, "10:00")
            SetTime(form.DateTimePicker11, "11:00")
            check9.Checked = False
            ' Button65 reads the words back, undoing the changes made just before it was clicked.
            button65.PerformClick()
            Assert.Equal("21:30", form.DateTimePicker10.Value.ToString("HH:mm"))
            Assert.Equal("06:05", form.DateTimePicker11.Value.ToString("HH:mm"))
            Assert.True(check9.Checked)

            ' Unticked, 994 goes to 0 and reads back unticked.
            check9.Checked = False
            button64.PerformClick()
            Assert.Equal(0, line.Word(994))
            check9.Checked = True
            button65.PerformClick()
            Assert.False(check9.Checked)
        End Using
    End Sub
End Class
