Imports System.Windows.Forms.DataVisualization.Charting

' PAR table editor, its charts, scenarios (.pss) and the BALI program, against the lamp stand-in.
Public Class ParTableTests

    ''' <summary>
    ''' Numeric editors for the eight channel levels. Index k of Levels, Sliders and Channels
    ''' belongs to the same channel, so Values(form, Levels) reads the editors back in row order.
    ''' </summary>
    Private Shared ReadOnly Levels As String() = {"NumericUpDown4", "NumericUpDown6", "NumericUpDown9", "NumericUpDown8", "NumericUpDown10", "NumericUpDown11", "NumericUpDown12", "NumericUpDown13"}

    ''' <summary>
    ''' Each slider runs at 2.5 steps per level point: a level of 10 shows as 25, and a slider at
    ''' 125 sets its editor to 50.
    ''' </summary>
    Private Shared ReadOnly Sliders As String() = {"VTrackBar19", "VTrackBar14", "VTrackBar13", "VTrackBar11", "VTrackBar17", "VTrackBar12", "VTrackBar18", "VTrackBar16"}
    ''' <summary>
    ''' Chart series names, in the same channel order as Levels and Sliders; Chart2 and Chart5 are
    ''' read by these names.
    ''' </summary>
    Private Shared ReadOnly Channels As String() = {"white", "blue1", "blue2", "blue3", "uv", "orange", "green", "red"}

    ' A row as ListBox1 shows it: number, start, end, eight levels.
    Private Shared Function Row(n As Integer, t1 As String, t2 As String, ParamArray v As Integer()) As String
        ' The number is padded to two digits and each level to three, joined by three spaces.
        ' Row(3, "06:30", "09:15", 10, 20, ...) gives "03   06:30   09:15   010   020 ...". The
        ' asserts compare whole strings, so a change to the list format must be made here too.
        Return n.ToString("00") & "   " & t1 & "   " & t2 & String.Concat(v.Select(Function(x) "   " & x.ToString("000")))
    End Function

    Private Shared Function Values(form As Form, names As IEnumerable(Of String)) As Decimal()
        ' Returns the Value of each named NumericUpDown, in the order of the names.
        Return names.Select(Function(n) form.Find(Of NumericUpDown)(n).Value).ToArray()
    End Function

    Private Shared Function Points(chart As Chart, name As String) As String
        ' Each point is written as "X:Y", separated by spaces, and an empty series gives "". Two
        ' points at minutes 720 and 1080 with levels 11 and 21 give "720:11 1080:21".
        Return String.Join(" ", chart.Series(name).Points.Select(Function(p) p.XValue & ":" & p.YValues(0)))
    End Function

    ''' <summary>
    ''' Selecting a row parses it into the two time pickers, the level editors, the sliders (level ×
    ''' 2.5, so 80 shows as 200) and four labels that echo the last four levels.
    ''' </summary>
    <Fact>
    Public Sub PickRowFillsEditorsSlidersAndLabels()
        Using line As New LampLine()
            Dim form = line.OpenForm()
            form.ListBox1.Items(2) = Row(3, "06:30", "09:15", 10, 20, 30, 40, 50, 60, 70, 80)
            form.ListBox1.SelectedIndex = 2
            Assert.Equal("06:30", form.DateTimePicker6.Value.ToString("HH:mm"))
            Assert.Equal("09:15", form.DateTimePicker7.Value.ToString("HH:mm"))
            Assert.Equal({10D, 20D, 30D, 40D, 50D, 60D, 70D, 80D}, Values(form, Levels))
            Assert.Equal({25, 50, 75, 100, 125, 150, 175, 200}, Sliders.Select(Function(n) form.Find(Of TrackBar)(n).Value))
            Assert.Equal({"50", "60", "70", "80"}, {"Label72", "Label73", "Label74", "Label75"}.Select(Function(n) form.Find(Of Label)(n).Text))
        End Using
    End Sub

    <Fact>
    Public Sub ApplyRowSetsNextStartWrapsAfter2359AndWantsAPick()
        Using line As New LampLine()
            Dim form = line.OpenForm()
            ' Reset clears what was seen. The queued answers go to the message boxes in the order
            ' they appear.
            Dialogs.Reset()
            Dialogs.Answer("OK")
            ' With no row selected, Apply only shows "Select item!" and changes nothing.
            form.Button3.PerformClick()
            Assert.Equal({"Select item!"}, Dialogs.Seen)
            form.ListBox1.SelectedIndex = 4
            form.DateTimePicker6.Value = New Date(2012, 1, 1, 7, 0, 0)
            form.DateTimePicker7.Value = New Date(2012, 1, 1, 7, 30, 0)
            form.Find(Of NumericUpDown)("NumericUpDown4").Value = 55
            form.Find(Of NumericUpDown)("NumericUpDown13").Value = 5
            form.Button3.PerformClick()
            ' Selecting row 5 loaded a default row into the editors, so the six levels that were
            ' not touched are still 100.
            Assert.Equal(Row(5, "07:00", "07:30", 55, 100, 100, 100, 100, 100, 100, 5), form.ListBox1.Items(4))
            ' Apply also moves the next row's start to one minute after the applied end (07:30
            ' gives 07:31). That row keeps its end and its levels.
            Assert.Equal(Row(6, "07:31", "23:59", 100, 100, 100, 100, 100, 100, 100, 100), form.ListBox1.Items(5))
            Assert.Equal(4, form.ListBox1.SelectedIndex)

            ' An end of 23:59 starts the next row at 00:00; the last row has no next row.
            form.ListBox1.Items(39) = Row(40, "23:00", "23:59", 1, 1, 1, 1, 1, 1, 1, 1)
            ' Row 39 is still a default 00:00–23:59 row, so selecting it puts 23:59 into the end
            ' picker. Only the start changes before Apply.
            form.ListBox1.SelectedIndex = 38
            form.DateTimePicker6.Value = New Date(2012, 1, 1, 22, 0, 0)
            form.Button3.PerformClick()
            ' An end of 23:59 plus one minute gives 00:00, not 24:00. The next row's levels and
            ' end are left as they were.
            Assert.Equal(Row(40, "00:00", "23:59", 1, 1, 1, 1, 1, 1, 1, 1), form.ListBox1.Items(39))
            form.ListBox1.SelectedIndex = 39
            form.Find(Of NumericUpDown)("NumericUpDown4").Value = 7
            form.Button3.PerformClick()
            ' Applying the last row writes only that row: no row is added and the table stays at
            ' 40.
            Assert.Equal(Row(40, "00:00", "23:59", 7, 1, 1, 1, 1, 1, 1, 1), form.ListBox1.Items(39))
            Assert.Equal(40, form.ListBox1.Items.Count)
        End Using
    End Sub

    <Fact>
    Public Sub InsertAndDeleteRenumberTheRowsAfterAndDefaultsRestoreTheTable()
        Using line As New LampLine()
            Dim form = line.OpenForm()
            ' Row i+1 carries level i on every channel, so each row can be traced after the shifts
            ' below.
            For i = 0 To 39
                form.ListBox1.Items(i) = Row(i + 1, "00:00", "23:59", i, i, i, i, i, i, i, i)
            Next
            Dim before = form.ListBox1.Items.Cast(Of String).ToArray()
            Dialogs.Reset()
            Dialogs.Answer("OK")
            Dialogs.Answer("OK")
            ' Button19 inserts and Button21 deletes. Each refuses without a selection, and each
            ' uses one of the two queued OK answers.
            form.Find(Of Button)("Button19").PerformClick()
            form.Find(Of Button)("Button21").PerformClick()
            Assert.Equal({"Select item!", "Select item!"}, Dialogs.Seen)
            Assert.Equal(before, form.ListBox1.Items.Cast(Of String))

            ' Insert doubles the picked row below itself; Delete removes the picked row.
            form.ListBox1.SelectedIndex = 4
            ' After the duplicate at index 4, every later row moves down one and is renumbered.
            ' The old last row drops off, so the table stays at 40 rows and item 39 now holds
            ' levels 38.
            form.Find(Of Button)("Button19").PerformClick()
            Assert.Equal(Row(5, "00:00", "23:59", 4, 4, 4, 4, 4, 4, 4, 4), form.ListBox1.Items(4))
            Assert.Equal(Row(6, "00:00", "23:59", 4, 4, 4, 4, 4, 4, 4, 4), form.ListBox1.Items(5))
            Assert.Equal(Row(7, "00:00", "23:59", 5, 5, 5, 5, 5, 5, 5, 5), form.ListBox1.Items(6))
            Assert.Equal(Row(40, "00:00", "23:59", 38, 38, 38, 38, 38, 38, 38, 38), form.ListBox1.Items(39))

            form.ListBox1.SelectedIndex = 6
            ' Index 6 holds levels 5 after the insert. Deleting it pulls the later rows up, and
            ' the last row then carries the deleted row's levels (5), renumbered 40.
            form.Find(Of Button)("Button21").PerformClick()
            Assert.Equal(Row(6, "00:00", "23:59", 4, 4, 4, 4, 4, 4, 4, 4), form.ListBox1.Items(5))
            Assert.Equal(Row(7, "00:00", "23:59", 6, 6, 6, 6, 6, 6, 6, 6), form.ListBox1.Items(6))
            Assert.Equal(Row(39, "00:00", "23:59", 38, 38, 38, 38, 38, 38, 38, 38), form.ListBox1.Items(38))
            Assert.Equal(Row(40, "00:00", "23:59", 5, 5, 5, 5, 5, 5, 5, 5), form.ListBox1.Items(39))
            ' Every number is rewritten from the row's position, so the numbers run 01 to 40 with
            ' no gap after either edit.
            Assert.Equal(Enumerable.Range(1, 40).Select(Function(n) n.ToString("00")), form.ListBox1.Items.Cast(Of String).Select(Function(r) r.Substring(0, 2)))

            ' Button8 restores the default table: 40 rows of 00:00–23:59 with every level at 100.
            form.Find(Of Button)("Button8").PerformClick()
            Assert.Equal(Enumerable.Range(1, 40).Select(Function(n) Row(n, "00:00", "23:59", 100, 100, 100, 100, 100, 100, 100, 100)), form.ListBox1.Items.Cast(Of String))
        End Using
    End Sub

    ''' <summary>
    ''' Moving a slider always updates its level editor. Live values are written to the lamp only
    ''' while the port is open and CheckBox3 is ticked.
    ''' </summary>
    <Fact>
    Public Sub SlidersSetLevelsAndSendLiveValuesOnlyWhilePortIsOpenAndLivePreviewOn()
        Using line As New LampLine()
            Dim form = line.OpenForm()
            ' 125 / 2.5 = 50.
            form.Find(Of TrackBar)("VTrackBar19").Value = 125
            Assert.Equal(50D, form.Find(Of NumericUpDown)("NumericUpDown4").Value)
            ' Button2 opens the port. Live preview is still off, so moving the slider logs no
            ' write to word 950.
            form.Button2.PerformClick()
            form.Find(Of TrackBar)("VTrackBar19").Value = 100
            Assert.DoesNotContain("#2 950", line.Log())

            form.CheckBox3.Checked = True
            ' Ticking CheckBox3 writes 1 to word 970.
            Assert.Equal(1, line.Word(970))
            For k = 0 To 7
                form.Find(Of TrackBar)(Sliders(k)).Value = 5 * (k + 1)
            Next
            Assert.Equal({2D, 4D, 6D, 8D, 10D, 12D, 14D, 16D}, Values(form, Levels))
            ' Words 950 + 2k receive the raw slider values, not the levels. The third and fourth
            ' sliders go to each other's words, as do the seventh and eighth: 15 lands at 956 and
            ' 20 at 954.
            Assert.Equal({5, 10, 20, 15, 25, 30, 40, 35}, Enumerable.Range(0, 8).Select(Function(k) line.Word(950 + 2 * k)))
            ' Button99 writes 0 to word 970 and unticks CheckBox3.
            form.Find(Of Button)("Button99").PerformClick()
            Assert.Equal(0, line.Word(970))
            Assert.False(form.CheckBox3.Checked)
        End Using
    End Sub

    <Fact>
    Public Sub ReadAndSendTableThroughRowAddresses()
        ' Row n sits at words 32 + 20(n − 1): start, end, then eight levels, with times in minutes
        ' since midnight. 32=600 is 10:00 and 34=660 is 11:00. Row 40 spans 812–830, so 826, 828
        ' and 830 are its last three levels.
        Using line As New LampLine("--state", LampLine.StateFile("32=600", "34=660", "36=10", "38=20", "40=30", "42=40", "44=50", "46=60", "48=70", "50=80", "826=99", "828=1", "830=7"))
            Dim form = line.Connect()
            ' Button6 reads all 40 rows. Words missing from the state read as 0, which shows as
            ' 00:00 and level 0.
            form.Button6.PerformClick()
            Assert.Equal(Row(1, "10:00", "11:00", 10, 20, 30, 40, 50, 60, 70, 80), form.ListBox1.Items(0))
            Assert.Equal(Row(2, "00:00", "00:00", 0, 0, 0, 0, 0, 0, 0, 0), form.ListBox1.Items(1))
            Assert.Equal(Row(40, "00:00", "00:00", 0, 0, 0, 0, 0, 99, 1, 7), form.ListBox1.Items(39))
            Assert.Contains("PAR table loaded..", form.RTB1.Text)

            form.ListBox1.Items(1) = Row(2, "11:01", "23:59", 1, 2, 3, 4, 5, 6, 7, 8)
            ' Button7 writes every row back. Row 2 goes to words 52–70, with 11:01 = 661 and 23:59
            ' = 1439.
            form.Button7.PerformClick()
            Assert.Equal({661, 1439, 1, 2, 3, 4, 5, 6, 7, 8}, Enumerable.Range(0, 10).Select(Function(k) line.Word(52 + 2 * k)))
            ' Rows that were not edited are written back with the values read, so rows 1 and 40
            ' keep their words.
            Assert.Equal({600, 80, 7}, {line.Word(32), line.Word(50), line.Word(830)})
            ' The upload leaves word 948 at 0.
            Assert.Equal("0", line.State("948"))
            Assert.Contains("PAR table uploaded..", form.RTB1.Text)
        End Using
    End Sub

    <Fact>
    Public Sub ChartsDrawTickedChannelsAndSpectrumAndFirstStartComesFromAddress4()
        ' Word 4 holds 450 minutes; Button63 reads it below.
        Using line As New LampLine("--state", LampLine.StateFile("4=450"))
            Dim form = line.OpenForm()
            form.ListBox1.Items(0) = Row(1, "06:00", "08:00", 5, 5, 5, 5, 5, 5, 5, 5)
            form.ListBox1.Items(1) = Row(2, "08:01", "12:00", 11, 12, 13, 14, 15, 16, 17, 18)
            form.ListBox1.Items(2) = Row(3, "12:01", "18:00", 21, 22, 23, 24, 25, 26, 27, 28)
            ' Unticking CheckBox11 leaves the blue1 series, Channels(1), empty.
            form.Find(Of CheckBox)("CheckBox11").Checked = False
            ' Button28 plots each level at its row's end minute: 12:00 is 720 and 18:00 is 1080.
            ' In this table the 06:00–08:00 row and the default rows add no point.
            form.Button28.PerformClick()
            Assert.Equal(Enumerable.Range(0, 8).Select(Function(k) If(k = 1, "", "720:" & 11 + k & " 1080:" & 21 + k)), Channels.Select(Function(c) Points(form.Chart2, c)))

            For Each n In Levels
                form.Find(Of NumericUpDown)(n).Value = 0
            Next
            ' Only white is at 100; every other channel is at 0.
            form.Find(Of NumericUpDown)("NumericUpDown4").Value = 100
            ' Button60 draws the spectrum from the editor levels into Chart4's "spektrum" series.
            form.Find(Of Button)("Button60").PerformClick()
            Dim spectrum = Points(form.Chart4, "spektrum")
            Assert.StartsWith("390:0 400:0 410:5 420:10 430:20 440:50 450:100 465:50 ", spectrum)
            Assert.EndsWith(" 650:7 660:0", spectrum)
            ' With a peak of 100, the Y axis maximum is 110.
            Assert.Equal(110, form.Chart4.ChartAreas("ChartArea1").AxisY.Maximum)

            form.Button2.PerformClick()
            ' With the port open, Button63 reads word 4 (450 = 7 × 60 + 30) and makes it row 1's
            ' start, 07:30. The end and levels are kept.
            form.Button63.PerformClick()
            Assert.Equal(Row(1, "07:30", "08:00", 5, 5, 5, 5, 5, 5, 5, 5), form.ListBox1.Items(0))
        End Using
    End Sub

    <Fact>
    Public Sub ScenarioIsSavedFromLampOpenedLoadedAndSent()
        ' A unique temporary name keeps runs from sharing one file.
        Dim pss As String = Path.Combine(Path.GetTempPath(), "scenario" & Guid.NewGuid().ToString("N") & ".pss")
        Using line As New LampLine("--state", LampLine.StateFile("32=600", "34=660", "36=10", "832=3"))
            Dim form = line.Connect()
            ' Cancelling the save still fills RichTextBox1 with the words read from the lamp, and
            ' no file is written.
            Dialogs.Answer("Cancel")
            form.Find(Of Button)("Button55").PerformClick()
            Dim text As String = form.RichTextBox1.Text
            Assert.False(File.Exists(pss))
            ' A file with other content already exists, so the save must write over it.
            File.WriteAllText(pss, New RichTextBox With {.Text = "111,222,"}.Rtf)
            Dialogs.Answer("Save", pss)
            Dialogs.Answer("OK")
            ' This OK answers the message box that follows the save.
            form.Find(Of Button)("Button55").PerformClick()
            Assert.Equal(text, form.RichTextBox1.Text)
            Assert.StartsWith("600,660,10,0,", text)
            Assert.EndsWith(",0,3,", text)
            ' 40 rows × 10 words (32 to 830) plus word 832 make 401 values, and the trailing comma
            ' adds a 402nd empty piece. "600,660,10,0" are words 32–38, and the ending "0,3" is
            ' words 830 and 832.
            Assert.Equal(402, text.Split(","c).Length)
            ' The file holds the RichTextBox's RTF, not plain text.
            Assert.StartsWith("{\rtf", File.ReadAllText(pss))
            Assert.False(form.VCheckBox7.Checked)

            Dialogs.Answer("Cancel")
            ' Cancelling the Button20 open clears RichTextBox1.
            form.Button20.PerformClick()
            Assert.Equal("", form.RichTextBox1.Text)
            Dialogs.Answer("Open", pss)
            form.Button20.PerformClick()
            ' The loaded text ends with extra whitespace, so it is compared after TrimEnd.
            Assert.Equal(text, form.RichTextBox1.Text.TrimEnd())
            ' Each open lets go of the file again, so it can be saved over.
            File.Open(pss, FileMode.Open, FileAccess.ReadWrite).Close()
            Dialogs.Answer("Cancel")
            ' Button54 loads the same file, and after it VCheckBox7 is ticked.
            form.Find(Of Button)("Button54").PerformClick()
            Assert.Equal("", form.RichTextBox1.Text)
            Dialogs.Answer("Open", pss)
            form.Find(Of Button)("Button54").PerformClick()
            Assert.Equal(text, form.RichTextBox1.Text.TrimEnd())
            File.Open(pss, FileMode.Open, FileAccess.ReadWrite).Close()
            Assert.True(form.VCheckBox7.Checked)

            form.RichTextBox1.Text = "700,,720,5,"
            ' Button53 writes the values from word 32 on and skips empty pieces, so 720 goes to 34
            ' and 5 to 36. Word 38 is still 0, 948 ends at 0 and VCheckBox7 is cleared.
            form.Find(Of Button)("Button53").PerformClick()
            Assert.Equal({700, 720, 5, 0}, {line.Word(32), line.Word(34), line.Word(36), line.Word(38)})
            Assert.Equal("0", line.State("948"))
            Assert.False(form.VCheckBox7.Checked)
        End Using
        ' The file is deleted only after the Using block has disposed the form and the lamp.
        File.Delete(pss)
    End Sub

    <Fact>
    Public Sub ScenarioRowsFillListBox3AndCheckBoxesDrawThemOnChart5()
        Using line As New LampLine()
            Dim form = line.OpenForm()
            ' Each scenario row is a start minute, an end minute and eight levels.
            Dim rows As New List(Of String) From {"360,480,10,20,30,40,50,60,70,80", "481,720,15,25,35,45,55,65,75,85", "721,1080,90,90,90,90,90,90,90,90"}
            rows.AddRange(Enumerable.Repeat("0,1439,100,100,100,100,100,100,100,100", 37))
            ' The trailing "832" follows the 400 row values, yet the conversion yields exactly 40
            ' rows.
            form.RichTextBox1.Text = String.Join(",", rows) & ",832,"
            ' Button75 turns the text into ListBox3 rows in ListBox1's format: 360 is 06:00, 480
            ' is 08:00 and 721 is 12:01.
            form.Button75.PerformClick()
            Assert.Equal(40, form.ListBox3.Items.Count)
            Assert.Equal(Row(1, "06:00", "08:00", 10, 20, 30, 40, 50, 60, 70, 80), form.ListBox3.Items(0))
            Assert.Equal(Row(3, "12:01", "18:00", 90, 90, 90, 90, 90, 90, 90, 90), form.ListBox3.Items(2))
            Assert.Equal(Row(40, "00:00", "23:59", 100, 100, 100, 100, 100, 100, 100, 100), form.ListBox3.Items(39))

            form.ListBox3.SelectedIndex = 1
            ' Selecting a ListBox3 row fills DateTimePicker14 and 15 and NumericUpDown14–21.
            Assert.Equal({"08:01", "12:00"}, {form.DateTimePicker14.Value.ToString("HH:mm"), form.DateTimePicker15.Value.ToString("HH:mm")})
            Assert.Equal({15D, 25D, 35D, 45D, 55D, 65D, 75D, 85D}, Values(form, Enumerable.Range(14, 8).Select(Function(n) "NumericUpDown" & n)))

            ' While a scenario is loaded the check boxes redraw Chart5; otherwise they leave it.
            form.VCheckBox7.Checked = True
            ' Unticking CheckBox20 and CheckBox21 empties the blue1 and blue2 series.
            form.CheckBox20.Checked = False
            form.CheckBox21.Checked = False
            ' White has 15 at 720 (row 2 ends at 12:00) and 90 at 1080 (row 3 ends at 18:00); row
            ' 1 adds no point.
            Dim drawn = {"720:15 1080:90", "", "", "720:45 1080:90", "720:55 1080:90", "720:65 1080:90", "720:75 1080:90", "720:85 1080:90"}
            Assert.Equal(drawn, Channels.Select(Function(c) Points(form.Chart5, c)))
            form.VCheckBox7.Checked = False
            form.CheckBox20.Checked = True
            ' With VCheckBox7 off, ticking CheckBox20 does not refill blue1, so Chart5 is
            ' unchanged.
            Assert.Equal(drawn, Channels.Select(Function(c) Points(form.Chart5, c)))

            ' A second conversion replaces the rows.
            form.Button75.PerformClick()
            ' The count is 40, not 80, because the old rows are cleared first.
            Assert.Equal(40, form.ListBox3.Items.Count)
        End Using
    End Sub

    <Fact>
    Public Sub BaliProgramMountsBlocksTableReadAndUnmounts()
        Using line As New LampLine()
            Dim form = line.Connect()
            form.RichTextBox2.Text = "600,660,10,20,"
            ' Button24 writes 480 (08:00) to word 4, 1224 (20:24) to 6, 0 to 18 and 100 to 8. It
            ' then writes RichTextBox2's values from word 32 on, sets 948 to 1 and 940 to 0.
            form.Button24.PerformClick()
            Assert.Equal({480, 1224, 0, 100}, {line.Word(4), line.Word(6), line.Word(18), line.Word(8)})
            Assert.Equal({600, 660, 10, 20, 1, 0}, {line.Word(32), line.Word(34), line.Word(36), line.Word(38), line.Word(948), line.Word(940)})
            Assert.Equal("0", line.State("18"))
            ' Both boxes are left ticked while the program is mounted.
            Assert.True(form.CheckBox5.Checked And form.VCheckBox7.Checked)

            ' While mounted, neither the table read nor the scenario export reads the rows.
            form.Button6.PerformClick()
            ' Button6 replaces RTB1's text with this notice and reads nothing.
            Assert.Equal("Bali PAR Program mounted. Reading PAR table from lamp disabled." & vbCr, form.RTB1.Text)
            form.Find(Of Button)("Button55").PerformClick()
            ' The export logs no read of word 32 while mounted.
            Assert.DoesNotContain("#1 32 ", line.Log())

            ' The picker is disabled here so the test can show that unmounting enables it again.
            form.DateTimePicker1.Enabled = False
            form.RichTextBox3.Text = "0,1439,"
            ' Button34 writes RichTextBox3 from word 32 (36 keeps its 10) and clears 948. It sets
            ' 4=600, 6=1080 and 18=3600, and unticks CheckBox5.
            form.Button34.PerformClick()
            Assert.Equal({0, 1439, 10, 0}, {line.Word(32), line.Word(34), line.Word(36), line.Word(948)})
            Assert.Equal({600, 1080, 3600}, {line.Word(4), line.Word(6), line.Word(18)})
            Assert.False(form.CheckBox5.Checked)
            Assert.True(form.DateTimePicker1.Enabled)
        End Using
    End Sub
End Class
