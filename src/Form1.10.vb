' Turns text and control values on Form1 into two things: messages passed to write, and curves
' drawn on three charts. Every write message is "#2", an address and a value, each followed by a
' carriage return. The mount and unmount buttons send a comma-separated list of values to
' consecutive even addresses, with fixed address/value pairs sent before and after. The schedule
' charts plot times on an X axis from 0 to 1440 and power from 0 to 100 on Y. Times come from
' convert_time_int, which leaves its result in the shared field int_time, so each call's result
' must be read before the next call. The T5 handlers share one set of time pickers and redraw only
' while CheckBox8 is checked.
Option Compare Text

Imports System.Data.SqlClient
Imports System.IO.Ports

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes four fixed address/value pairs and checks CheckBox5. It then sends every non-empty
    ''' entry of RichTextBox2, in order, starting at address 32. It ends with two more fixed pairs,
    ''' and the unmount handler later writes address 948 back to 0.
    ''' </summary>
    Private Sub Button24_Click_4(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button24.Click
        'speed zoom
        write("#2" & Chr(13) & 4 & Chr(13) & 480 & Chr(13))
        write("#2" & Chr(13) & 6 & Chr(13) & 1224 & Chr(13))

        write("#2" & Chr(13) & 18 & Chr(13) & 0 & Chr(13))
        write("#2" & Chr(13) & 8 & Chr(13) & 100 & Chr(13))
        CheckBox5.Checked = True

        ' Split keeps empty pieces, so the next loop packs the non-empty ones to the front of the
        ' array. For example, "10,,20," splits into {"10","","20",""} and becomes {"10","20"} with
        ' j = 1. Entries are not trimmed, so spaces or line breaks around commas are sent as they
        ' are.
        Dim wholeString As String = RichTextBox2.Text
        Dim commaStr() As String = Split(wholeString, ",")
        Dim j As Integer = -1

        For m = 0 To commaStr.Length - 1
            If commaStr(m) = "" Then Continue For
            j += 1
            commaStr(j) = commaStr(m)
        Next
        ' j is the index of the last entry kept. If the text has no non-empty entries, j stays -1,
        ' the array becomes empty and the write loop does not run.
        ReDim Preserve commaStr(j)

        Dim address As Integer, Code As String
        Dim j2 As Long

        address = 0

        ' The maximum is the last index, so the bar reaches its maximum on the final entry.
        VProgressBar2.Maximum = commaStr.Length - 1
        VProgressBar2.Minimum = 0

        For j2 = 0 To commaStr.Length - 1
            VProgressBar2.Value = j2
            VProgressBar2.Update()

            Code = commaStr(j2)

            ' Entry n goes to address 32 + 2n. For example, entry 0 goes to 32, entry 1 to 34 and
            ' entry 5 to 42, so a list of k entries fills addresses 32 through 30 + 2k.
            address = j2 * 2
            address = address + 32

            write("#2" & Chr(13) & address & Chr(13) & Code & Chr(13)) '3 eleResult
            ' This status text is set on every pass. The completion message replaces it after the
            ' loop.
            RTB1.Text = "BALI PAR Program mounting procedure started.. Please wait..."
        Next
        RTB1.Text = "BALI Program properly mounted!"
        VCheckBox7.Checked = True
        VCheckBox7.Update()
        write("#2" & Chr(13) & 948 & Chr(13) & 1 & Chr(13))
        write("#2" & Chr(13) & 940 & Chr(13) & 0 & Chr(13))
    End Sub

    ''' <summary>
    ''' Sends RichTextBox3 through the same packing and addressing as the mount handler, starting at
    ''' address 32. It then writes 948 = 0 and unchecks CheckBox5. It rewrites addresses 4, 6 and 18
    ''' with 600, 1080 and 3600, where mount sent 480, 1224 and 0. Address 8 is not written here.
    ''' </summary>
    Private Sub Button34_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button34.Click

        Dim wholeString As String = RichTextBox3.Text

        Dim commaStr() As String = Split(wholeString, ",")
        Dim j As Integer = -1

        For m = 0 To commaStr.Length - 1
            If commaStr(m) = "" Then Continue For
            j += 1
            commaStr(j) = commaStr(m)
        Next
        ReDim Preserve commaStr(j)

        Dim address As Integer, Code As String
        Dim j2 As Long

        address = 0

        VProgressBar2.Maximum = commaStr.Length - 1
        VProgressBar2.Minimum = 0

        For j2 = 0 To commaStr.Length - 1
            VProgressBar2.Value = j2
            VProgressBar2.Update()

            Code = commaStr(j2)

            ' Same mapping as in mount: entry n goes to address 32 + 2n.
            address = j2 * 2
            address = address + 32

            write("#2" & Chr(13) & address & Chr(13) & Code & Chr(13)) '3 eleResult
            RTB1.Text = "BALI PAR Program unmounting procedure started.. Please wait..."
        Next

        RTB1.Text = "BALI Program Properly unmounted!"

        write("#2" & Chr(13) & 948 & Chr(13) & 0 & Chr(13))
        CheckBox5.Checked = False

        write("#2" & Chr(13) & 4 & Chr(13) & 600 & Chr(13))
        write("#2" & Chr(13) & 6 & Chr(13) & 1080 & Chr(13))
        write("#2" & Chr(13) & 18 & Chr(13) & 3600 & Chr(13))

        ' Turns the schedule inputs back on after the unmount sequence has been sent.
        DateTimePicker1.Enabled = True
        DateTimePicker2.Enabled = True
        NumericUpDown5.Enabled = True

        DateTimePicker1.Update()
        DateTimePicker2.Update()

        ' UpButton raises NumericUpDown5 by one Increment step, unless it is already at its
        ' Maximum, and raises ValueChanged if the value changes.
        NumericUpDown5.UpButton()
    End Sub

    Private Sub Chart1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Button57_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button57.Click

    End Sub

    Private Sub Button56_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button56.Click

    End Sub

    Private Sub Chart1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub RichTextBox2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RichTextBox2.TextChanged

    End Sub

    Private Sub VNumericUpDown1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VNumericUpDown1.ValueChanged

    End Sub

    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged

    End Sub

    Private Sub Chart1_Click_2(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chart1.Click

    End Sub

    ''' <summary>
    ''' Draws one trapezoid on series UART: rise from 0 at start_time to NumericUpDown1 at end_time,
    ''' hold until start_time2, then fall to 0 at end_time2. For example, with start 480, start2 900
    ''' and NumericUpDown5 = 60, the points are (0,0), (480,0), (540,level), (900,level), (960,0)
    ''' and (1440,0). No Handles clause connects it to a control here.
    ''' </summary>
    Private Sub Button51_Click_2(ByVal sender As System.Object, ByVal e As System.EventArgs)
        'chart dashboard
        Dim end_time, end_time2 As Integer

        Chart1.Series("UART").Points.Clear()

        ' convert_time_int returns its result through int_time, so int_time is copied into a local
        ' straight away, before the next call overwrites it.
        convert_time_int(DateTimePicker1.Text)
        Dim start_time As Integer = int_time

        ' The same NumericUpDown5 value is the ramp width for both the rise and the fall.
        end_time = start_time + NumericUpDown5.Value

        convert_time_int(DateTimePicker2.Text)
        Dim start_time2 As Integer = int_time

        end_time2 = start_time2 + NumericUpDown5.Value

        Chart1.Series("UART").Points.AddXY(0, 0)
        Chart1.Series("UART").Points.AddXY(start_time, 0)
        Chart1.Series("UART").Points.AddXY(end_time, NumericUpDown1.Value)
        Chart1.Series("UART").Points.AddXY(start_time2, NumericUpDown1.Value)
        Chart1.Series("UART").Points.AddXY(end_time2, 0)
        Chart1.Series("UART").Points.AddXY(1440, 0)

        Chart1.Series("UART").ChartType = DataVisualization.Charting.SeriesChartType.Line

        Chart1.ChartAreas("ChartArea1").AxisX.Minimum = 0
        Chart1.ChartAreas("ChartArea1").AxisX.Maximum = 1440
        Chart1.ChartAreas("ChartArea1").AxisY.Minimum = 0
        Chart1.ChartAreas("ChartArea1").AxisY.Maximum = 100
        Chart1.ChartAreas("ChartArea1").AxisY.Interval = 20
        ' With both Interval and IntervalOffset at 20, Y labels and gridlines sit at 20, 40, 60,
        ' 80 and 100.
        Chart1.ChartAreas("ChartArea1").AxisY.IntervalOffset = 20
        Chart1.ChartAreas("ChartArea1").AxisY.Title = "power [%]"

        Chart1.ChartAreas("ChartArea1").AxisX.MinorGrid.Enabled = True
        Chart1.ChartAreas("ChartArea1").AxisX.MajorGrid.Enabled = True
        Chart1.ChartAreas("ChartArea1").AxisX.MinorGrid.Interval = 180
        ' On the 0–1440 axis, minor gridlines fall every 180 units and major gridlines every 720,
        ' which splits the axis into two halves.
        Chart1.ChartAreas("ChartArea1").AxisX.MajorGrid.Interval = 12 * 60

        Chart1.ChartAreas("ChartArea1").AxisX.Title = " Day"
    End Sub

    Private Sub GroupBox1_Enter_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox1.Enter

    End Sub

    Private Sub Chart2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chart2.Click

    End Sub

    ''' <summary>
    ''' Clears all eight channel series and sets the axes (major X grid every 1440 here, not 720).
    ''' It then rebuilds the curves from the first 40 rows of ListBox1. Each checked channel gets
    ''' one point per accepted row, placed at that row's end time, so the series join row ends into
    ''' a line. ListBox1 must hold at least 40 items, or reading row j throws.
    ''' </summary>
    Private Sub Button28_Click_2(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button28.Click
        'clear chart
        Chart2.Series("white").Points.Clear()
        Chart2.Series("blue1").Points.Clear()
        Chart2.Series("blue2").Points.Clear()
        Chart2.Series("blue3").Points.Clear()
        Chart2.Series("uv").Points.Clear()
        Chart2.Series("orange").Points.Clear()
        Chart2.Series("green").Points.Clear()
        Chart2.Series("red").Points.Clear()


        Chart2.ChartAreas("ChartArea1").AxisX.Minimum = 0
        Chart2.ChartAreas("ChartArea1").AxisX.Maximum = 1440
        Chart2.ChartAreas("ChartArea1").AxisY.Minimum = 0
        Chart2.ChartAreas("ChartArea1").AxisY.Maximum = 100
        Chart2.ChartAreas("ChartArea1").AxisY.Interval = 20
        Chart2.ChartAreas("ChartArea1").AxisY.IntervalOffset = 20
        Chart2.ChartAreas("ChartArea1").AxisY.Title = "power [%]"

        Chart2.ChartAreas("ChartArea1").AxisX.MinorGrid.Enabled = True
        Chart2.ChartAreas("ChartArea1").AxisX.MajorGrid.Enabled = True
        Chart2.ChartAreas("ChartArea1").AxisX.MinorGrid.Interval = 180
        Chart2.ChartAreas("ChartArea1").AxisX.MajorGrid.Interval = 1440


        'looping row 
        Dim i, end_time, white, blue1, blue2, blue3, uv, orange, green, red As Integer
        Dim j As Byte
        Dim rowText As String
        Dim flag = 0
        j = 0
        For j = 0 To 39
            ' Each row is fixed-width, and Mid is 1-based. Characters 6–10 hold the start time and
            ' 14–18 the end time. Three-character values start at positions 22, 28, 34, 40, 46, 52
            ' and 58, and the last four characters hold red.
            rowText = ListBox1.Items(j)

            ' The time text is parsed through DateTimePicker6, so it must match that picker's
            ' format. The result is converted to minutes: 08:30 gives 60*8 + 30 = 510.
            DateTimePicker6.Text = Mid(rowText, 6, 5)
            Dim start_time As Integer = 60 * DateTimePicker6.Value.Hour + DateTimePicker6.Value.Minute


            ' flag is never reset. The first row that starts at 00:00 is skipped, and so is every
            ' row after it or after the first row that ends at 23:59.
            If start_time = 0 Then
                flag = 40
            End If

            'end
            DateTimePicker7.Text = Mid(rowText, 14, 5)
            ' The end time is parsed the same way through DateTimePicker7, so 23:59 gives 1439.
            end_time = 60 * DateTimePicker7.Value.Hour + DateTimePicker7.Value.Minute


            ' Row 0 is never plotted, because j > 0 is required. A row is also skipped when its
            ' end time is 00:00 (end_time = 0), or once flag has reached 40.
            If j > 0 And flag < 40 And end_time > 0 Then

                '======================================================
                If CheckBox10.Checked Then
                    'white
                    NumericUpDown4.Value = Val(Mid(rowText, 22, 3))
                    white = NumericUpDown4.Value
                    Chart2.Series("white").Points.AddXY(end_time, white)

                End If
                If CheckBox11.Checked Then
                    'blue1
                    NumericUpDown6.Value = Val(Mid(rowText, 28, 3))
                    blue1 = NumericUpDown6.Value
                    Chart2.Series("blue1").Points.AddXY(end_time, blue1)
                End If
                If CheckBox12.Checked Then
                    'blue2
                    NumericUpDown9.Value = Val(Mid(rowText, 34, 3))
                    blue2 = NumericUpDown9.Value
                    Chart2.Series("blue2").Points.AddXY(end_time, blue2)
                End If

                If CheckBox13.Checked Then
                    'blue3
                    NumericUpDown8.Value = Val(Mid(rowText, 40, 3))
                    blue3 = NumericUpDown8.Value
                    Chart2.Series("blue3").Points.AddXY(end_time, blue3)
                End If
                If CheckBox14.Checked Then
                    ' The uv field at positions 46–48 follows the same parse-and-plot step as the
                    ' other channels.
                    NumericUpDown10.Value = Val(Mid(rowText, 46, 3))

                    uv = NumericUpDown10.Value
                    Chart2.Series("uv").Points.AddXY(end_time, uv)
                End If
                If CheckBox15.Checked Then
                    'orange
                    NumericUpDown11.Value = Val(Mid(rowText, 52, 3))
                    orange = NumericUpDown11.Value
                    Chart2.Series("orange").Points.AddXY(end_time, orange)
                End If
                If CheckBox16.Checked Then

                    'green
                    NumericUpDown12.Value = Val(Mid(rowText, 58, 3))
                    green = NumericUpDown12.Value
                    Chart2.Series("green").Points.AddXY(end_time, green)
                End If
                If CheckBox17.Checked Then

                    'red
                    NumericUpDown13.Value = Val(Strings.Right(rowText, 4))
                    red = NumericUpDown13.Value
                    Chart2.Series("red").Points.AddXY(end_time, red)
                End If
                '=============================================================
                i = end_time


            End If
            ' This check runs after the row is plotted, so the row ending at 23:59 is still drawn
            ' before flag stops the rest.
            If end_time = 1439 Then
                flag = 40
            End If

        Next
    End Sub

    ''' <summary>
    ''' Unchecking clears series UART. Checking redraws the same trapezoid as Button51_Click_2, from
    ''' DateTimePicker1, DateTimePicker2, NumericUpDown5 and NumericUpDown1, and sets the same axes.
    ''' Any change to the curve shape should be made in both places.
    ''' </summary>
    Private Sub CheckBox6_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox6.CheckedChanged
        Dim end_time, end_time2 As Integer
        Dim start_time, start_time2 As Integer
        If CheckBox6.Checked = False Then
            Chart1.Series("UART").Points.Clear()
        End If
        If CheckBox6.Checked = True Then
            'all day
            Chart1.Series("UART").Points.Clear()

            convert_time_int(DateTimePicker1.Text)
            start_time = int_time

            ' end_time is start_time plus the ramp width. For example, 480 + 60 = 540, where the
            ' curve reaches NumericUpDown1.
            end_time = NumericUpDown5.Value + start_time

            convert_time_int(DateTimePicker2.Text)
            start_time2 = int_time

            end_time2 = NumericUpDown5.Value + start_time2

            Chart1.Series("UART").Points.AddXY(0, 0)


            Chart1.Series("UART").Points.AddXY(start_time, 0)
            Chart1.Series("UART").Points.AddXY(end_time, NumericUpDown1.Value)


            Chart1.Series("UART").Points.AddXY(start_time2, NumericUpDown1.Value)

            Chart1.Series("UART").Points.AddXY(end_time2, 0)
            Chart1.Series("UART").Points.AddXY(1440, 0)


            Chart1.Series("UART").ChartType = DataVisualization.Charting.SeriesChartType.Line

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
            Chart1.ChartAreas("ChartArea1").AxisX.MajorGrid.Interval = 12 * 60

            Chart1.ChartAreas("ChartArea1").AxisX.Title = " Day"
        End If
    End Sub

    ''' <summary>
    ''' Keeps DateTimePicker9 no earlier than DateTimePicker8 and, while CheckBox8 is checked,
    ''' redraws the four T5 series. The comparison uses the full DateTime values, date part
    ''' included. Assigning DateTimePicker9.Value raises its ValueChanged, so the handler below also
    ''' redraws before this one continues.
    ''' </summary>
    Private Sub DateTimePicker8_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateTimePicker8.ValueChanged
        Dim start_time, start_time2, start_hour, start_hour2 As Integer
        Dim end_time, end_time2, end_hour, end_hour2 As Integer

        If DateTimePicker9.Value < DateTimePicker8.Value Then
            DateTimePicker9.Value = DateTimePicker8.Value
        End If

        If CheckBox8.Checked = True Then
            Chart1.Series("T5").Points.Clear()
            Chart1.Series("T5_2").Points.Clear()
            Chart1.Series("T5_3").Points.Clear()
            Chart1.Series("T5_4").Points.Clear()

            ' Four start/end pairs feed four series: 8/9 feed T5, 12/13 feed T5_3, 24/25 feed T5_2
            ' and 26/27 feed T5_4. Only the 8/9 and 12/13 pairs are clamped by these handlers.
            convert_time_int(DateTimePicker8.Text)
            start_time = int_time

            convert_time_int(DateTimePicker9.Text)
            end_time = int_time

            convert_time_int(DateTimePicker12.Text)
            start_time2 = int_time

            convert_time_int(DateTimePicker13.Text)
            end_time2 = int_time

            convert_time_int(DateTimePicker24.Text)
            start_hour = int_time

            convert_time_int(DateTimePicker25.Text)
            end_hour = int_time

            convert_time_int(DateTimePicker26.Text)
            start_hour2 = int_time

            convert_time_int(DateTimePicker27.Text)
            end_hour2 = int_time

            ' Each series is a rectangular pulse, with vertical edges made by repeating the X
            ' value. For example, start 360 and end 1080 give (0,0), (360,0), (360,100),
            ' (1080,100), (1080,0) and (1440,0).
            Chart1.Series("T5").Points.AddXY(0, 0)
            Chart1.Series("T5").Points.AddXY(start_time, 0)
            Chart1.Series("T5").Points.AddXY(start_time, 100)
            Chart1.Series("T5").Points.AddXY(end_time, 100)
            Chart1.Series("T5").Points.AddXY(end_time, 0)
            Chart1.Series("T5").Points.AddXY(1440, 0)


            Chart1.Series("T5_3").Points.AddXY(0, 0)
            Chart1.Series("T5_3").Points.AddXY(start_time2, 0)
            Chart1.Series("T5_3").Points.AddXY(start_time2, 100)
            Chart1.Series("T5_3").Points.AddXY(end_time2, 100)
            Chart1.Series("T5_3").Points.AddXY(end_time2, 0)
            Chart1.Series("T5_3").Points.AddXY(1440, 0)

            Chart1.Series("T5_2").Points.AddXY(0, 0)
            Chart1.Series("T5_2").Points.AddXY(start_hour, 0)
            Chart1.Series("T5_2").Points.AddXY(start_hour, 100)
            Chart1.Series("T5_2").Points.AddXY(end_hour, 100)
            Chart1.Series("T5_2").Points.AddXY(end_hour, 0)
            Chart1.Series("T5_2").Points.AddXY(1440, 0)

            Chart1.Series("T5_4").Points.AddXY(0, 0)
            Chart1.Series("T5_4").Points.AddXY(start_hour2, 0)
            Chart1.Series("T5_4").Points.AddXY(start_hour2, 100)
            Chart1.Series("T5_4").Points.AddXY(end_hour2, 100)
            Chart1.Series("T5_4").Points.AddXY(end_hour2, 0)
            Chart1.Series("T5_4").Points.AddXY(1440, 0)


            Chart1.Series("T5").ChartType = DataVisualization.Charting.SeriesChartType.Line
            Chart1.Series("T5_2").ChartType = DataVisualization.Charting.SeriesChartType.Line
            Chart1.Series("T5_3").ChartType = DataVisualization.Charting.SeriesChartType.Line
            Chart1.Series("T5_4").ChartType = DataVisualization.Charting.SeriesChartType.Line
        End If


    End Sub

    ''' <summary>
    ''' Clamps DateTimePicker13 to DateTimePicker12 first, then DateTimePicker9 to DateTimePicker8.
    ''' Raising DateTimePicker9 re-enters this handler through ValueChanged. That inner run finds 9
    ''' &gt;= 8 and does not clamp again, so the recursion stops after one level. The pulses are
    ''' then drawn exactly as in the DateTimePicker8 handler.
    ''' </summary>
    Private Sub DateTimePicker9_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateTimePicker9.ValueChanged
        Dim start_time, start_time2, start_hour, start_hour2 As Integer
        Dim end_time, end_time2, end_hour, end_hour2 As Integer

        If DateTimePicker13.Value < DateTimePicker12.Value Then
            DateTimePicker13.Value = DateTimePicker12.Value
        End If
        If DateTimePicker9.Value < DateTimePicker8.Value Then
            DateTimePicker9.Value = DateTimePicker8.Value
        End If

        If CheckBox8.Checked = True Then
            Chart1.Series("T5").Points.Clear()
            Chart1.Series("T5_2").Points.Clear()
            Chart1.Series("T5_3").Points.Clear()
            Chart1.Series("T5_4").Points.Clear()

            convert_time_int(DateTimePicker8.Text)
            start_time = int_time

            convert_time_int(DateTimePicker9.Text)
            end_time = int_time

            convert_time_int(DateTimePicker12.Text)
            start_time2 = int_time

            convert_time_int(DateTimePicker13.Text)
            end_time2 = int_time

            convert_time_int(DateTimePicker24.Text)
            start_hour = int_time

            convert_time_int(DateTimePicker25.Text)
            end_hour = int_time

            convert_time_int(DateTimePicker26.Text)
            start_hour2 = int_time

            convert_time_int(DateTimePicker27.Text)
            end_hour2 = int_time

            ' The pulse construction matches the other two T5 handlers, so a change to the pulse
            ' shape must be repeated in all three.
            Chart1.Series("T5").Points.AddXY(0, 0)
            Chart1.Series("T5").Points.AddXY(start_time, 0)
            Chart1.Series("T5").Points.AddXY(start_time, 100)
            Chart1.Series("T5").Points.AddXY(end_time, 100)
            Chart1.Series("T5").Points.AddXY(end_time, 0)
            Chart1.Series("T5").Points.AddXY(1440, 0)

            Chart1.Series("T5_3").Points.AddXY(0, 0)
            Chart1.Series("T5_3").Points.AddXY(start_time2, 0)
            Chart1.Series("T5_3").Points.AddXY(start_time2, 100)
            Chart1.Series("T5_3").Points.AddXY(end_time2, 100)
            Chart1.Series("T5_3").Points.AddXY(end_time2, 0)
            Chart1.Series("T5_3").Points.AddXY(1440, 0)

            Chart1.Series("T5_2").Points.AddXY(0, 0)
            Chart1.Series("T5_2").Points.AddXY(start_hour, 0)
            Chart1.Series("T5_2").Points.AddXY(start_hour, 100)
            Chart1.Series("T5_2").Points.AddXY(end_hour, 100)
            Chart1.Series("T5_2").Points.AddXY(end_hour, 0)
            Chart1.Series("T5_2").Points.AddXY(1440, 0)

            Chart1.Series("T5_4").Points.AddXY(0, 0)
            Chart1.Series("T5_4").Points.AddXY(start_hour2, 0)
            Chart1.Series("T5_4").Points.AddXY(start_hour2, 100)
            Chart1.Series("T5_4").Points.AddXY(end_hour2, 100)
            Chart1.Series("T5_4").Points.AddXY(end_hour2, 0)
            Chart1.Series("T5_4").Points.AddXY(1440, 0)

            Chart1.Series("T5").ChartType = DataVisualization.Charting.SeriesChartType.Line
            Chart1.Series("T5_2").ChartType = DataVisualization.Charting.SeriesChartType.Line
            Chart1.Series("T5_3").ChartType = DataVisualization.Charting.SeriesChartType.Line
            Chart1.Series("T5_4").ChartType = DataVisualization.Charting.SeriesChartType.Line
        End If

    End Sub

    ''' <summary>
    ''' Both states clear the four T5 series. Checking then redraws them from the same eight
    ''' pickers, so turning CheckBox8 on shows the current picker values without touching a picker.
    ''' </summary>
    Private Sub CheckBox8_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox8.CheckedChanged
        Dim start_time, start_time2, start_hour, start_hour2 As Integer
        Dim end_time, end_time2, end_hour, end_hour2 As Integer

        If CheckBox8.Checked = False Then
            Chart1.Series("T5").Points.Clear()
            Chart1.Series("T5_2").Points.Clear()
            Chart1.Series("T5_3").Points.Clear()
            Chart1.Series("T5_4").Points.Clear()

        End If

        If CheckBox8.Checked = True Then
            Chart1.Series("T5").Points.Clear()
            Chart1.Series("T5_2").Points.Clear()
            Chart1.Series("T5_3").Points.Clear()
            Chart1.Series("T5_4").Points.Clear()

            convert_time_int(DateTimePicker8.Text)
            start_time = int_time

            convert_time_int(DateTimePicker9.Text)
            end_time = int_time

            convert_time_int(DateTimePicker12.Text)
            start_time2 = int_time

            convert_time_int(DateTimePicker13.Text)
            end_time2 = int_time

            convert_time_int(DateTimePicker24.Text)
            start_hour = int_time

            convert_time_int(DateTimePicker25.Text)
            end_hour = int_time

            convert_time_int(DateTimePicker26.Text)
            start_hour2 = int_time

            convert_time_int(DateTimePicker27.Text)
            end_hour2 = int_time

            ' T5 spans DateTimePicker8 to DateTimePicker9, from 0 up to 100 and back down, as in
            ' the picker handlers.
            Chart1.Series("T5").Points.AddXY(0, 0)
            Chart1.Series("T5").Points.AddXY(start_time, 0)
            Chart1.Series("T5").Points.AddXY(start_time, 100)
            Chart1.Series("T5").Points.AddXY(end_time, 100)
            Chart1.Series("T5").Points.AddXY(end_time, 0)
            Chart1.Series("T5").Points.AddXY(1440, 0)

            Chart1.Series("T5_3").Points.AddXY(0, 0)
            Chart1.Series("T5_3").Points.AddXY(start_time2, 0)
            Chart1.Series("T5_3").Points.AddXY(start_time2, 100)
            Chart1.Series("T5_3").Points.AddXY(end_time2, 100)
            Chart1.Series("T5_3").Points.AddXY(end_time2, 0)
            Chart1.Series("T5_3").Points.AddXY(1440, 0)

            Chart1.Series("T5_2").Points.AddXY(0, 0)
            Chart1.Series("T5_2").Points.AddXY(start_hour, 0)
            Chart1.Series("T5_2").Points.AddXY(start_hour, 100)
            Chart1.Series("T5_2").Points.AddXY(end_hour, 100)
            Chart1.Series("T5_2").Points.AddXY(end_hour, 0)
            Chart1.Series("T5_2").Points.AddXY(1440, 0)

            Chart1.Series("T5_4").Points.AddXY(0, 0)
            Chart1.Series("T5_4").Points.AddXY(start_hour2, 0)
            Chart1.Series("T5_4").Points.AddXY(start_hour2, 100)
            Chart1.Series("T5_4").Points.AddXY(end_hour2, 100)
            Chart1.Series("T5_4").Points.AddXY(end_hour2, 0)
            Chart1.Series("T5_4").Points.AddXY(1440, 0)

            Chart1.Series("T5").ChartType = DataVisualization.Charting.SeriesChartType.Line
            Chart1.Series("T5_2").ChartType = DataVisualization.Charting.SeriesChartType.Line
            Chart1.Series("T5_3").ChartType = DataVisualization.Charting.SeriesChartType.Line
            Chart1.Series("T5_4").ChartType = DataVisualization.Charting.SeriesChartType.Line
        End If
    End Sub

    Private Sub Chart3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chart3.Click

    End Sub

    ''' <summary>
    ''' Rebuilds series spektrum from the trackbars, placing points at fixed X positions between 390
    ''' and 720. No Handles clause connects it to a control here.
    ''' </summary>
    Private Sub Button62_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Chart3.Series("spektrum").Points.Clear()
        Chart3.Series("spektrum").Points.AddXY(390, 0)

        Dim spot1, spot2 As Integer


        ' The / operator yields a Double, and storing it in an Integer rounds half to even. For
        ' example, 50 gives spot1 = 5 and spot2 = 25, while 25 gives spot1 = 2 (2.5 rounds down)
        ' and 35 gives 4.
        spot1 = VTrackBar5.Value / 10
        spot2 = VTrackBar5.Value / 2

        ' The points at 410 and 430 share spot1 around the spot2 value at 420, which forms a small
        ' peak.
        Chart3.Series("spektrum").Points.AddXY(410, spot1)
        Chart3.Series("spektrum").Points.AddXY(420, spot2)
        Chart3.Series("spektrum").Points.AddXY(430, spot1)

        ' These values are passed as Doubles, not rounded. For example, VTrackBar8 = 55 gives 5.5
        ' at 440, 55 at 450 and 5.5 at 460.
        Chart3.Series("spektrum").Points.AddXY(440, VTrackBar8.Value / 10)
        Chart3.Series("spektrum").Points.AddXY(450, VTrackBar8.Value)
        Chart3.Series("spektrum").Points.AddXY(460, VTrackBar8.Value / 10)

        Chart3.Series("spektrum").Points.AddXY(465, VTrackBar7.Value)
        Chart3.Series("spektrum").Points.AddXY(475, VTrackBar10.Value)
        Chart3.Series("spektrum").Points.AddXY(530, VTrackBar4.Value)

        Chart3.Series("spektrum").Points.AddXY(610, VTrackBar9.Value)
        Chart3.Series("spektrum").Points.AddXY(630, VTrackBar6.Value)
        ' The last two points are constants (12 at 660 and 0 at 720), not trackbar values.
        Chart3.Series("spektrum").Points.AddXY(660, 12)
        Chart3.Series("spektrum").Points.AddXY(720, 0)

        Chart3.ChartAreas("ChartArea1").AxisX.Minimum = 390
        ' The X axis stops at 700, so the segment that ends at 720 is cut at the chart edge.
        Chart3.ChartAreas("ChartArea1").AxisX.Maximum = 700
        Chart3.ChartAreas("ChartArea1").AxisY.Minimum = 0
        Chart3.ChartAreas("ChartArea1").AxisY.Maximum = 100
    End Sub

End Class
