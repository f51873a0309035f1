' Handlers of the main form that talk to a lamp by building command strings whose fields are
' separated by carriage returns. "#2" messages carry a register number and a value, while "#1"
' messages carry only a register number, and the reply is then taken from rx. Button17 and Button4
' mirror each other on registers 12, 14, 16, 932 and 1034, and several handlers wrap their traffic
' in statustx and statusrx. Other handlers push a comma-separated table into registers, read a
' register range into an RTF file and load it back, draw a daily power curve on Chart1, and pick a
' moon-phase picture. Option Compare Text makes string comparisons here, such as the reply test in
' Button12 and the empty-entry test in Button1, ignore case.
Option Compare Text
Imports System
Imports System.IO
Imports System.IO.Ports
Imports System.Data.OleDb
Imports System.Math
Imports VIBlend.Utilities
Imports VIBlend.WinForms.DataGridView
Imports System.Drawing.Drawing2D
Imports VIBlend.WinForms.Controls

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sends the picked date and the register 16 value, then the flags for registers 14, 932 and
    ''' 1034, to the lamp. Between those, it shows a phase estimate for the picked date, so the
    ''' picture is updated before the last register is sent.
    ''' </summary>
    Private Sub Button17_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button17.Click
        statustx()

        Dim dt As DateTime = DateTimePicker5.Value
        ' Subtracting the day before the base date makes the base date count as 1 and the next day
        ' as 2. Button4 undoes this with AddDays(days - 1), so the two must change together.
        Dim days As Integer = dt.Subtract(New DateTime(2000, 1, 1).AddDays(-1)).Days
        'day of year from 1.1.2000.
        write("#2" & Chr(13) & "12" & Chr(13) & days & Chr(13))
        ' The Decimal is joined to the string as text, so its string form in the current culture
        ' is what the lamp receives.
        write("#2" & Chr(13) & "16" & Chr(13) & (NumericUpDown2.Value) & Chr(13))
        ' Each checkbox is sent as "1" or "0", the only two values Button4 maps back.
        If CheckBox7.Checked = True Then
            write("#2" & Chr(13) & "14" & Chr(13) & "1" & Chr(13))
        Else
            write("#2" & Chr(13) & "14" & Chr(13) & "0" & Chr(13))
        End If

        If CheckBox2.Checked = True Then
            write("#2" & Chr(13) & "932" & Chr(13) & "1" & Chr(13))
        Else
            write("#2" & Chr(13) & "932" & Chr(13) & "0" & Chr(13))
        End If

        Dim date1 As Date = Today
        Dim date2 As Date = DateTimePicker5.Value
        Dim diff As TimeSpan = date1 - date2
        Dim days1 As Integer = diff.Days
        ' Mod keeps the sign of the dividend, so a date after today gives zero or a negative
        ' remainder. Those match no Case and no phase test, which leaves the previous image in
        ' PictureBox2 and the raw day difference in Label53.
        days1 = days1 Mod 29

        ' Label53 first receives the raw day difference, and the phase tests below overwrite it
        ' for remainders 1 to 29. Update repaints each label now instead of after the handler
        ' returns.
        Label52.Text = (DateTimePicker5.Value)
        Label52.Update()
        Label53.Text = (diff.Days)
        Label53.Update()
        Label55.Text = (days1)
        Label55.Update()

        ' Each remainder from 1 to 29 selects the resource with the same number.
        Select Case days1
            Case 1
                PictureBox2.Image = My.Resources._1
            Case 2
                PictureBox2.Image = My.Resources._2
            Case 3
                PictureBox2.Image = My.Resources._3
            Case 4
                PictureBox2.Image = My.Resources._4
            Case 5
                PictureBox2.Image = My.Resources._5
            Case 6
                PictureBox2.Image = My.Resources._6
            Case 7
                PictureBox2.Image = My.Resources._7
            Case 8
                PictureBox2.Image = My.Resources._8
            Case 9
                PictureBox2.Image = My.Resources._9
            Case 10
                PictureBox2.Image = My.Resources._10
            Case 11
                PictureBox2.Image = My.Resources._11
            Case 12
                PictureBox2.Image = My.Resources._12
            Case 13
                PictureBox2.Image = My.Resources._13
            Case 14
                PictureBox2.Image = My.Resources._14
            Case 15
                PictureBox2.Image = My.Resources._15
            Case 16
                PictureBox2.Image = My.Resources._16
            Case 17
                PictureBox2.Image = My.Resources._17
            Case 18
                PictureBox2.Image = My.Resources._18
            Case 19
                PictureBox2.Image = My.Resources._19
            Case 20
                PictureBox2.Image = My.Resources._20
            Case 21
                PictureBox2.Image = My.Resources._21
            Case 22
                PictureBox2.Image = My.Resources._22
            Case 23
                PictureBox2.Image = My.Resources._23
            Case 24
                PictureBox2.Image = My.Resources._24
            Case 25
                PictureBox2.Image = My.Resources._25
            Case 26
                PictureBox2.Image = My.Resources._26
            Case 27
                PictureBox2.Image = My.Resources._27
            Case 28
                PictureBox2.Image = My.Resources._28
            Case 29
                PictureBox2.Image = My.Resources._29
        End Select

        PictureBox2.Update()
        Dim s As String
        ' The four tests cover 1–3 with 27–29, then 14–16, 4–13 and 17–26, and none of these
        ' ranges overlap, so at most one of them sets Label53.
        If days1 = 1 Or days1 = 2 Or days1 = 3 Or days1 = 27 Or days1 = 28 Or days1 = 29 Then
            s = "Full moon"
            Label53.Text = (s)
            Label53.Update()
        End If
        If days1 = 14 Or days1 = 15 Or days1 = 16 Then
            s = "New moon"
            Label53.Text = (s)
            Label53.Update()
        End If
        If days1 = 4 Or days1 = 5 Or days1 = 6 Or days1 = 7 Or days1 = 8 Or days1 = 9 Or days1 = 10 Or days1 = 11 Or days1 = 12 Or days1 = 13 Then
            s = "I quarter"
            Label53.Text = (s)
            Label53.Update()
        End If
        If days1 = 17 Or days1 = 18 Or days1 = 19 Or days1 = 20 Or days1 = 21 Or days1 = 22 Or days1 = 23 Or days1 = 24 Or days1 = 25 Or days1 = 26 Then
            s = "II quarter"
            Label53.Text = (s)
            Label53.Update()
        End If
        If CheckBox31.Checked = True Then
            write("#2" & Chr(13) & (1034) & Chr(13) & (1) & Chr(13))
        Else
            write("#2" & Chr(13) & (1034) & Chr(13) & (0) & Chr(13))
        End If
        statusrx()

    End Sub

    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        VProgressBar1.Value = VProgressBar1.Minimum
    End Sub

    ''' <summary>
    ''' Restores defaults by sending 1025 comma-separated values from RichTextBox6 to registers 2 to
    ''' 2050. It then sends a #87 command and runs a 31-step countdown before asking for a restart.
    ''' </summary>
    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        RTB1.Text = RTB1.Text & ("Default settings programming in progress. Please wait...") & Chr(13)
        RTB1.Refresh()

        Dim text As String = RichTextBox6.Text
        Dim chars() As String
        Dim iCounter As Integer
        Dim c As String = RichTextBox6.Text
        ' Empty entries from doubled or trailing commas are dropped by moving each non-empty entry
        ' down to the next free slot. At the end, length holds the index of the last kept entry,
        ' or -1 if none was kept. For example, "a,,b," keeps two entries, so length is 1.
        chars = Strings.Split(c, ",", , CompareMethod.Text)

        Dim length As Integer
        length = -1
        For iCounter = 0 To (chars.Length - 1)
            If Not chars(iCounter) = "" Then
                length = length + 1
                chars(length) = chars(iCounter)
            End If
        Next
        ' The loop below reads entries 0 to 1024, so the box needs at least 1025 non-empty
        ' entries, or chars(entry) throws partway through the writes.
        ReDim Preserve chars(length)
        Dim i As Integer = 0
        ' The maximum equals the last entry index, so the bar is full on the final write.
        VProgressBar1a.Maximum = 1024
        VProgressBar1a.Minimum = 0
        Dim entry As Long = 0
        Do
            VProgressBar1a.Value = CInt(entry)
            VProgressBar1a.Update()
            text = chars(CInt(entry))
            ' Each entry goes to an even register. The register is 2 * entry + 2, so entry 0 goes
            ' to 2 and entry 1024 goes to 2050.
            i = CInt(entry * 2)
            i = (i + 2)
            write("#2" & Chr(13) & i & Chr(13) & text & Chr(13))
            ' This assignment replaces the log on every pass, so the opening message is gone after
            ' the first write.
            RTB1.Text = ("Formatting memory and default settings saving.....") & Chr(13)
            pause(30)
            entry = entry + 1
        Loop Until entry > 1024

        ' This replaces rather than appends, so the log restarts from this message.
        RTB1.Text = ("Lamp default configuration successfully restored!")

        RTB1.Text = RTB1.Text & ("Setting BT name, please wait...") & Chr(13)
        RTB1.Refresh()
        pause(2000)
        ' Sends a #87 command with a fixed name string, then appends whatever rx holds to the log.
        write("#87" & Chr(13) & ("Diuna T5 lamp") & Chr(13))
        RTB1.Text = RTB1.Text & (rx) & Chr(13)
        RTB1.Text = RTB1.Text & ("Factory settings restored") & Chr(13)

        RTB1.Refresh()
        ' The log is captured once so each countdown step rewrites the same base text plus the
        ' current count instead of adding lines. The loop runs 31 times, from 30 down to 0.
        Dim a As String = RTB1.Text
        Dim b As Integer

        For b = 30 To 0 Step -1
            RTB1.Text = a & Chr(13) & ("Data saving in progress. Please wait..  ") & (b)
            RTB1.Refresh()
            pause(1000)

        Next
        RTB1.Text = RTB1.Text & Chr(13) & ("Done. Please restart your lamp and software..") & Chr(13)
        RTB1.Refresh()
    End Sub

    ''' <summary>
    ''' Reads registers 12, 14, 16, 932 and 1034 back into the controls Button17 writes from. Each
    ''' value is taken from rx right after its #1 request, so a request and its rx read must stay
    ''' adjacent.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click

        statustx()

        write("#1" & Chr(13) & "12" & Chr(13))
        Dim a As String = (rx)
        write("#1" & Chr(13) & "14" & Chr(13))
        Dim b As String = (rx)
        write("#1" & Chr(13) & "16" & Chr(13))
        Dim c As String = (rx)
        statusrx()
        ' Val returns 0 for a non-numeric reply, which AddDays(-1) turns into the day before the
        ' base date. A reply of 32 gives the base date plus 31 days, matching what Button17 sent
        ' for that day.
        Dim days As Integer = Val(a)
        Dim date1 As Date = New DateTime(2000, 1, 1).AddDays(days - 1)
        DateTimePicker5.Value = date1
        write("#1" & Chr(13) & "16" & Chr(13))
        ' CDec throws on a non-numeric reply. Assigning a value outside NumericUpDown2's Minimum
        ' to Maximum range throws too.
        NumericUpDown2.Value = CDec(rx)
        NumericUpDown2.Update()

        write("#1" & Chr(13) & "14" & Chr(13))
        ' CByte throws for a reply outside 0 to 255. Any other byte value leaves CheckBox7
        ' unchanged, since only 1 and 0 are handled.
        Dim sync As Byte = CByte(Val(rx))
        If sync = 1 Then
            CheckBox7.Checked = True
            CheckBox7.Update()
        End If

        If sync = 0 Then
            CheckBox7.Checked = False
            CheckBox7.Update()
        End If

        write("#1" & Chr(13) & "932" & Chr(13))
        ' The same rule as register 14 applies: only 1 or 0 changes CheckBox2.
        Dim sync1 As Byte = CByte(Val(rx))

        If sync1 = 1 Then
            CheckBox2.Checked = True
            CheckBox2.Update()
        End If

        If sync1 = 0 Then
            CheckBox2.Checked = False
            CheckBox2.Update()
        End If

        write("#1" & Chr(13) & "1034" & Chr(13))
        ' Only 1 or 0 changes CheckBox31, and other byte values leave it as it was.
        Dim c1 As Byte = CByte(Val(rx))
        If c1 = 1 Then
            CheckBox31.Checked = True
            CheckBox31.Update()
        End If
        If c1 = 0 Then
            CheckBox31.Checked = False
            CheckBox31.Update()
        End If
    End Sub
    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub ListBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox1.Click

    End Sub

    Private Sub Label9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Label17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Button10_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)


    End Sub

    Private Sub VButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub RadPageViewPage2_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)

    End Sub

    Private Sub Label23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Sends NumericUpDown3 to register 920, the register Button13 reads back.
    ''' </summary>
    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
        statustx()
        write("#2" & Chr(13) & (920) & Chr(13) & NumericUpDown3.Value & Chr(13))
        statusrx()
    End Sub

    ''' <summary>
    ''' Sends #202 with no register or value, then keeps reading replies.
    ''' </summary>
    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button12.Click
        RTB1.Text = ("Manual Override light test")
        statustx()
        write("#202" & Chr(13))
        ' Replies are read until the lamp says it resets; a silent lamp makes write close the port.
        Do Until rx = "Resetting..." Or Not SerialPort1.IsOpen
            ' write("") sends nothing new and is called only to take the next reply into rx. The
            ' Until test runs before the first call, so a reply already waiting in rx is checked
            ' too.
            write("")
        Loop

    End Sub


    ''' <summary>
    ''' Val gives 0 for a non-numeric reply, and CInt rounds to the nearest integer. The assignment
    ''' throws if the result is outside NumericUpDown3's range.
    ''' </summary>
    Private Sub Button13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button13.Click
        statustx()
        write("#1" & Chr(13) & (920) & Chr(13))
        Dim val1 As Integer = CInt(Val(rx))
        NumericUpDown3.Value = val1
        statusrx()
        NumericUpDown3.Update()
    End Sub

    ''' <summary>
    ''' Rebuilds the day curve only while CheckBox6 is checked, and otherwise the chart keeps its
    ''' last curve. DateTimePicker2_ValueChanged holds an identical copy, so any change must be made
    ''' in both.
    ''' </summary>
    Private Sub NumericUpDown1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown1.ValueChanged
        If CheckBox6.Checked = True Then

            Chart1.Series("UART").Points.Clear()

            ' convert_time_int leaves its result in the shared int_time. That value must be copied
            ' into sunrise before the sunset conversion overwrites it.
            convert_time_int(DateTimePicker1.Text)
            Dim sunrise_end As Integer
            Dim sunset As Integer
            Dim sunset_end As Integer
            Dim sunrise As Integer
            sunrise = int_time
            ' sunrise_end is the end of the morning ramp, sunrise plus NumericUpDown5.
            ' For example, a sunrise of 480 and a ramp of 60 give full power at 540.
            sunrise_end = CInt(sunrise + NumericUpDown5.Value)
            Label33.Text = CStr(sunrise)
            convert_time_int(DateTimePicker2.Text)
            sunset = int_time
            ' sunset_end is the evening ramp end, sunset plus the same ramp length.
            sunset_end = CInt(sunset + NumericUpDown5.Value)
            ' Points are added in time order, because the line chart joins them in the order they
            ' were added. Together they form a trapezoid: zero, a ramp up to the NumericUpDown1
            ' power, a hold until sunset, a ramp down, then zero until 1440.
            Chart1.Series("UART").Points.AddXY(0, 0)
            ' Points are neither sorted nor clamped, so a sunset before sunrise_end, or a
            ' sunset_end past 1440, makes the line turn back on itself.
            Chart1.Series("UART").Points.AddXY(sunrise, 0)
            Label8.Text = CStr(sunrise_end)

            Chart1.Series("UART").Points.AddXY(sunrise_end, CDbl(NumericUpDown1.Value))
            Chart1.Series("UART").Points.AddXY(sunset, CDbl(NumericUpDown1.Value))
            Label9.Text = CStr(sunset_end)
            Chart1.Series("UART").Points.AddXY(sunset_end, 0)
            Chart1.Series("UART").Points.AddXY(1440, 0)

            ' The axes are set again on every rebuild. X spans 0 to 1440 with a minor grid every
            ' 180 and a major grid every 720. Y is fixed at 0 to 100 in steps of 20, so a power
            ' above 100 falls outside the visible range.
            Chart1.Series("UART").ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
            Chart1.ChartAreas("ChartArea1").AxisX.Minimum = 0
            Chart1.ChartAreas("ChartArea1").AxisX.Maximum = 1440
            Chart1.ChartAreas("ChartArea1").AxisY.Minimum = 0
            Chart1.ChartAreas("ChartArea1").AxisY.Maximum = 100
            Chart1.ChartAreas("ChartArea1").AxisY.Interval = 20
            Chart1.ChartAreas("ChartArea1").AxisY.IntervalOffset = 20
            Chart1.ChartAreas("ChartArea1").AxisY.Title = "power [%]"
            Chart1.ChartAreas("ChartArea1").AxisX.MinorGrid.Enabled = True
            Chart1.ChartAreas("ChartArea1").AxisX.MajorGrid.Enabled = True
            Chart1.ChartAreas("ChartArea1").AxisX.MinorGrid.Interval = 180
            Chart1.ChartAreas("ChartArea1").AxisX.MajorGrid.Interval = 720
            Chart1.ChartAreas("ChartArea1").AxisX.Title = " Day"


        End If


    End Sub

    Private Sub RectangleShape1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Label40_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Runs the same rebuild as NumericUpDown1_ValueChanged when the sunset picker changes.
    ''' </summary>
    Private Sub DateTimePicker2_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateTimePicker2.ValueChanged
        If CheckBox6.Checked = True Then
            Chart1.Series("UART").Points.Clear()

            ' Sunrise is converted and stored first, because the sunset conversion reuses
            ' int_time.
            convert_time_int(DateTimePicker1.Text)
            Dim sunrise_end As Integer
            Dim sunset As Integer
            Dim sunset_end As Integer
            Dim sunrise As Integer
            sunrise = int_time
            sunrise_end = CInt(sunrise + NumericUpDown5.Value)
            Label33.Text = CStr(sunrise)
            convert_time_int(DateTimePicker2.Text)
            sunset = int_time
            sunset_end = CInt(sunset + NumericUpDown5.Value)
            Chart1.Series("UART").Points.AddXY(0, 0)
            Chart1.Series("UART").Points.AddXY(sunrise, 0)
            Label8.Text = CStr(sunrise_end)

            Chart1.Series("UART").Points.AddXY(sunrise_end, CDbl(NumericUpDown1.Value))
            Chart1.Series("UART").Points.AddXY(sunset, CDbl(NumericUpDown1.Value))
            Label9.Text = CStr(sunset_end)
            Chart1.Series("UART").Points.AddXY(sunset_end, 0)
            Chart1.Series("UART").Points.AddXY(1440, 0)

            Chart1.Series("UART").ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
            Chart1.ChartAreas("ChartArea1").AxisX.Minimum = 0
            Chart1.ChartAreas("ChartArea1").AxisX.Maximum = 1440
            Chart1.ChartAreas("ChartArea1").AxisY.Minimum = 0
            Chart1.ChartAreas("ChartArea1").AxisY.Maximum = 100
            Chart1.ChartAreas("ChartArea1").AxisY.Interval = 20
            Chart1.ChartAreas("ChartArea1").AxisY.IntervalOffset = 20
            Chart1.ChartAreas("ChartArea1").AxisY.Title = "power [%]"
            Chart1.ChartAreas("ChartArea1").AxisX.MinorGrid.Enabled = True
            Chart1.ChartAreas("ChartArea1").AxisX.MajorGrid.Enabled = True
            Chart1.ChartAreas("ChartArea1").AxisX.MinorGrid.Interval = 180
            Chart1.ChartAreas("ChartArea1").AxisX.MajorGrid.Interval = 720
            Chart1.ChartAreas("ChartArea1").AxisX.Title = " Day"


        End If
    End Sub

    Private Sub Label40_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Label41_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Button14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
    Private Sub label16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Label43_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)


    End Sub

    Private Sub Button14_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)


    End Sub

    Private Sub Label42_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Label44_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)


    End Sub

    Private Sub Label10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label10.Click

    End Sub

    Private Sub Label33_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Button15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Sends register 8 as 0 when CheckBox1 is checked and 100 otherwise. It then sends register
    ''' 930 as ListBox2's index, which is -1 when nothing is selected. No statustx or statusrx call
    ''' wraps these writes.
    ''' </summary>
    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        If CheckBox1.Checked = True Then
            write("#2" & Chr(13) & (8) & Chr(13) & (0) & Chr(13))
        Else
            write("#2" & Chr(13) & (8) & Chr(13) & (100) & Chr(13))
        End If
        write("#2" & Chr(13) & 930 & Chr(13) & ListBox2.SelectedIndex & Chr(13))

    End Sub

    Private Sub Label48_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)


    End Sub

    Private Sub Label53_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Button19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub RadPageViewPage4_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)

    End Sub

    Private Sub Label55_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label55.Click

    End Sub

    Private Sub Label53_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label53.Click

    End Sub

    Private Sub NumericUpDown2_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown2.ValueChanged

    End Sub

    Private Sub CheckedListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' firmware.Show() runs only when ver equals 1, and any other value does nothing.
        If ver = 1 Then
            firmware.Show()
        End If

    End Sub

    Private Sub CheckBox2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox2.CheckedChanged
        ' The same ver check opens firmware when CheckBox2 changes, before any value is sent.
        If ver = 1 Then
            firmware.Show()
        End If

    End Sub

    Private Sub ComboBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox2.SelectedIndexChanged
        ' A selection change in ComboBox2 opens firmware under the same condition.
        If ver = 1 Then
            firmware.Show()
        End If

    End Sub

    Private Sub Button14_Click_2(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button14.Click
        If ver = 1 Then
            firmware.Show()
        End If
    End Sub

    ''' <summary>
    ''' Reads registers 32 to 352 in steps of 2, which is 161 reads. Each reply is appended with a
    ''' comma, so the text ends with a trailing comma. Then the user is offered a file to save it
    ''' to.
    ''' </summary>
    Private Sub Button19_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        RTB1.Text = RTB1.Text & ("PAR scenario during encoding. Please wait..") & Chr(13)
        RTB1.Refresh()
        RichTextBox1.Clear()

        Dim i As Integer
        ' The bar's range equals the register range, so each register number is used directly as
        ' its Value.
        VProgressBar1.Minimum = 32
        VProgressBar1.Maximum = 352
        For i = 32 To 352 Step 2
            VProgressBar1.Value = i
            VProgressBar1.Refresh()
            write("#1" & Chr(13) & i & Chr(13))
            RichTextBox1.Text = RichTextBox1.Text & rx & ","

        Next

        RTB1.Text = RTB1.Text & ("PAR scenario reading is finished..") & Chr(13) & (" Preparing for file export..") & Chr(13)
        RTB1.Refresh()

        Dim saveFile As New SaveFileDialog
        saveFile.Filter = "DrasaRex Script [*.pss*]|*.pss|All Files [*.*]|*.*"
        saveFile.CheckPathExists = True
        saveFile.Title = "Save PAR scenario "
        saveFile.ShowDialog(Me)

        Try
            ' The box is saved as RTF, not plain text, and Button20 loads it back through the Rtf
            ' property, so both sides must keep that format. CreateText replaces an existing file.
            ' A cancelled dialog leaves FileName empty, and the resulting exception is caught and
            ' logged without writing anything.
            Dim writetoFile As StreamWriter = File.CreateText(saveFile.FileName)
            writetoFile.Write(RichTextBox1.Rtf)
            writetoFile.Flush()
            writetoFile.Close()
        Catch ex As Exception
            RTB1.Text = RTB1.Text & "Cancelled." & Chr(13)
        End Try


    End Sub

    Private Sub MenuStrip1_ItemClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles MenuStrip1.ItemClicked

    End Sub

    ''' <summary>
    ''' Loads a file written by Button19_Click_1 into RichTextBox1, which is cleared before the
    ''' dialog opens.
    ''' </summary>
    Private Sub Button20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button20.Click
        Dim readfromfile As StreamReader
        Dim openFile As New OpenFileDialog
        RichTextBox1.Clear()
        openFile.Filter = "DrasaRex Script [*.pss*]|*.pss|All Files [*.*]|*.*"
        openFile.CheckFileExists = True
        openFile.Title = "Open PAR scenario file"
        openFile.ShowDialog(Me)

        Try
            ' If the dialog was cancelled or the file cannot be read, the exception is caught,
            ' logged, and RichTextBox1 stays cleared.
            openFile.OpenFile().Close()
            readfromfile = File.OpenText(openFile.FileName)
            RichTextBox1.Rtf = readfromfile.ReadToEnd
            readfromfile.Close()
        Catch ex As Exception
            RTB1.Text = RTB1.Text & "Cancelled." & Chr(13)
        End Try
        RichTextBox1.Update()

    End Sub

    Private Sub Button21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)


    End Sub

    Private Sub Button27_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        RichTextBox1.Clear()
    End Sub

    Private Sub Button22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Button21_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Opens firmware without the ver check the other handlers apply.
        firmware.Show()
    End Sub

    Private Sub Button22_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        firmware.Show()
    End Sub

    Private Sub VTabPage1_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs)

    End Sub

    Private Sub PictureBox2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click

    End Sub

    Private Sub Label54_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label54.Click

    End Sub

End Class
