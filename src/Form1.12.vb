Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Declared WithEvents so the Handles clauses can attach to its CheckedChanged event. In the
    ''' plotting loop it gates the green series, read from characters 58 to 60, not the red one.
    ''' </summary>
    Friend WithEvents CheckBox26 As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' Gates the red series. Red's value is the last four characters of each row rather than a
    ''' fixed column.
    ''' </summary>
    Friend WithEvents CheckBox25 As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' Gates the orange series, read from characters 52 to 54 of each row.
    ''' </summary>
    Friend WithEvents CheckBox24 As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' Gates the uv series, read from characters 46 to 48 of each row.
    ''' </summary>
    Friend WithEvents CheckBox23 As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' Gates the blue3 series, read from characters 40 to 42.
    ''' </summary>
    Friend WithEvents CheckBox22 As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' Gates the blue2 series, read from characters 34 to 36.
    ''' </summary>
    Friend WithEvents CheckBox21 As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' Gates the blue1 series, read from characters 28 to 30.
    ''' </summary>
    Friend WithEvents CheckBox20 As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' Gates the white series, read from characters 22 to 24. Its value is read back through the
    ''' control's Text rather than Value.
    ''' </summary>
    Friend WithEvents CheckBox19 As System.Windows.Forms.CheckBox

    ''' <summary>
    ''' Rebuilds the whole Chart5 day profile from the first 40 rows of ListBox3 when this box is
    ''' toggled, but only while VCheckBox7 is checked. Every series is cleared and only the checked
    ''' channels are re-added, so unticking a box removes its line and ticking it brings the line
    ''' back.
    ''' </summary>
    Private Sub CheckBox20_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox20.CheckedChanged
        If VCheckBox7.Checked = True Then
            ' Clearing all eight series first stops points piling up. Without it, each toggle
            ' would append another copy of every checked line.
            Chart5.Series("white").Points.Clear()
            Chart5.Series("blue1").Points.Clear()
            Chart5.Series("blue2").Points.Clear()
            Chart5.Series("blue3").Points.Clear()
            Chart5.Series("uv").Points.Clear()
            Chart5.Series("orange").Points.Clear()
            Chart5.Series("green").Points.Clear()
            Chart5.Series("red").Points.Clear()
            ' The X axis spans 0 to 1440 minutes, one full day, with a label every 60 minutes. The
            ' T2 values plotted below fall in 0 to 1439.
            Chart5.ChartAreas("ChartArea1").AxisX.Minimum = 0
            Chart5.ChartAreas("ChartArea1").AxisX.Maximum = 1440
            Chart5.ChartAreas("ChartArea1").AxisX.Interval = 60
            ' The Y axis is fixed at 0 to 100 to match the percent values read from the rows, with
            ' ticks every 20.
            Chart5.ChartAreas("ChartArea1").AxisY.Minimum = 0
            Chart5.ChartAreas("ChartArea1").AxisY.Maximum = 100
            Chart5.ChartAreas("ChartArea1").AxisY.Interval = 20
            Chart5.ChartAreas("ChartArea1").AxisY.IntervalOffset = 20
            Chart5.ChartAreas("ChartArea1").AxisY.Title = "power [%]"
            Chart5.ChartAreas("ChartArea1").AxisX.MinorGrid.Enabled = True
            Chart5.ChartAreas("ChartArea1").AxisX.MajorGrid.Enabled = True
            Chart5.ChartAreas("ChartArea1").AxisX.MinorGrid.Interval = 60
            ' With the major grid interval at 1440, only the day boundaries get major lines, while
            ' the minor grid marks each hour.
            Chart5.ChartAreas("ChartArea1").AxisX.MajorGrid.Interval = 1440

            Dim I, stop_zczytywania As Byte
            Dim Blue1nowX, Blue2nowX, Blue3nowX, GreennowX, OrangenowX, UVnowX, WhitenowX, RednowX As Integer
            Dim st As String
            Dim flag, T1, T2 As Integer

            ' stop_zczytywania works as a latch. Once it is 40, no later row in this pass is
            ' plotted, and it is reset only here at the start of each redraw.
            stop_zczytywania = 0
            I = 0
            ' The row count is fixed at 40. ListBox3 must hold at least 40 items, or Items(I)
            ' raises ArgumentOutOfRangeException partway through a redraw.
            Do Until I > 39
                st = ListBox3.Items(I)
                ' Mid$ is 1-based, so characters 6 to 10 form the row's first time field. It is
                ' parsed by handing it to DateTimePicker14 and reading Hour and Minute back. For
                ' example, "07:30" gives T1 = 60*7+30 = 450.
                DateTimePicker14.Text = Mid$(st, 6, 5)
                T1 = 60 * DateTimePicker14.Value.Hour + DateTimePicker14.Value.Minute
                ' A start time of 00:00 sets the latch. That row and every row after it add no
                ' points.
                If T1 = 0 Then
                    stop_zczytywania = 40
                End If
                ' Characters 14 to 18 hold the second time, which becomes the X coordinate of
                ' every point from this row. For example, "08:15" gives T2 = 495.
                DateTimePicker15.Text = Mid$(st, 14, 5)
                T2 = 60 * DateTimePicker15.Value.Hour + DateTimePicker15.Value.Minute

                ' A row is plotted only if all three conditions hold. Row 0 is never plotted, the
                ' latch must still be clear, and an end time of 00:00 is skipped. And evaluates
                ' all three operands, which is harmless because none of them has side effects.
                If I > 0 And stop_zczytywania < 40 And T2 > 0 Then

                    If CheckBox19.Checked = True Then
                        ' Val turns the three characters into a number, so "050" becomes 50 and
                        ' text with no leading digits becomes 0. Assigning that to
                        ' NumericUpDown.Value raises ArgumentOutOfRangeException if it falls
                        ' outside the control's Minimum to Maximum range.
                        NumericUpDown14.Value = Val(Mid$(st, 22, 3))
                        ' The white value is taken from the control's displayed Text, which CInt
                        ' parses into the Y value.
                        WhitenowX = CInt(NumericUpDown14.Text)
                        ' Each point is (end minute, percent). The row above with "050" at
                        ' character 22 plots (495, 50).
                        Chart5.Series("white").Points.AddXY(T2, WhitenowX)
                    End If

                    If CheckBox20.Checked = True Then
                        ' Channel columns step by six characters, starting at 22: 22, 28, 34, 40,
                        ' 46, 52, 58. Each is three characters wide.
                        NumericUpDown15.Value = Val(Mid$(st, 28, 3))
                        Blue1nowX = CInt(NumericUpDown15.Value)
                        Chart5.Series("blue1").Points.AddXY(T2, Blue1nowX)
                    End If

                    If CheckBox21.Checked = True Then
                        NumericUpDown16.Value = Val(Mid$(st, 34, 3))
                        Blue2nowX = CInt(NumericUpDown16.Value)
                        Chart5.Series("blue2").Points.AddXY(T2, Blue2nowX)
                    End If

                    If CheckBox22.Checked = True Then
                        NumericUpDown17.Value = Val(Mid$(st, 40, 3))
                        Blue3nowX = CInt(NumericUpDown17.Value)
                        Chart5.Series("blue3").Points.AddXY(T2, Blue3nowX)
                    End If

                    If CheckBox23.Checked = True Then
                        NumericUpDown18.Value = Val(Mid$(st, 46, 3))
                        UVnowX = CInt(NumericUpDown18.Value)
                        Chart5.Series("uv").Points.AddXY(T2, UVnowX)
                    End If

                    If CheckBox24.Checked = True Then
                        NumericUpDown19.Value = Val(Mid$(st, 52, 3))
                        OrangenowX = CInt(NumericUpDown19.Value)
                        Chart5.Series("orange").Points.AddXY(T2, OrangenowX)
                    End If

                    ' CheckBox26 gates green here and CheckBox25 gates red below. Their numbers
                    ' run opposite to the order of the blocks.
                    If CheckBox26.Checked = True Then
                        NumericUpDown20.Value = Val(Mid$(st, 58, 3))
                        GreennowX = CInt(NumericUpDown20.Value)
                        Chart5.Series("green").Points.AddXY(T2, GreennowX)
                    End If

                    If CheckBox25.Checked = True Then
                        ' Red is located by counting from the end of the row, so its position
                        ' moves with the row length. For example, a row ending " 075" gives 75.
                        NumericUpDown21.Value = Val(Microsoft.VisualBasic.Right$(st, 4))
                        RednowX = CInt(NumericUpDown21.Value)
                        Chart5.Series("red").Points.AddXY(T2, RednowX)
                    End If

                    flag = T2
                End If
                ' 1439 is 23:59, the last minute of the day. The check runs after plotting, so the
                ' 23:59 row is still drawn and only the rows after it are cut off.
                If T2 = 1439 Then
                    stop_zczytywania = 40
                End If


                ' The loop keeps going after the latch is set. The remaining rows are still parsed
                ' through the pickers but add nothing.
                I += 1
            Loop
        End If

    End Sub

    ''' <summary>
    ''' Performs the same full redraw as the blue1 handler, triggered by the blue2 box. Whichever
    ''' channel box is toggled, the result depends only on the current state of every box and on
    ''' ListBox3.
    ''' </summary>
    Private Sub CheckBox21_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox21.CheckedChanged
        If VCheckBox7.Checked = True Then
            ' All series are reset, not just blue2, because the loop below re-adds every checked
            ' channel from scratch.
            Chart5.Series("white").Points.Clear()
            Chart5.Series("blue1").Points.Clear()
            Chart5.Series("blue2").Points.Clear()
            Chart5.Series("blue3").Points.Clear()
            Chart5.Series("uv").Points.Clear()
            Chart5.Series("orange").Points.Clear()
            Chart5.Series("green").Points.Clear()
            Chart5.Series("red").Points.Clear()
            Chart5.ChartAreas("ChartArea1").AxisX.Minimum = 0
            Chart5.ChartAreas("ChartArea1").AxisX.Maximum = 1440
            Chart5.ChartAreas("ChartArea1").AxisX.Interval = 60
            Chart5.ChartAreas("ChartArea1").AxisY.Minimum = 0
            Chart5.ChartAreas("ChartArea1").AxisY.Maximum = 100
            Chart5.ChartAreas("ChartArea1").AxisY.Interval = 20
            Chart5.ChartAreas("ChartArea1").AxisY.IntervalOffset = 20
            Chart5.ChartAreas("ChartArea1").AxisY.Title = "power [%]"
            Chart5.ChartAreas("ChartArea1").AxisX.MinorGrid.Enabled = True
            Chart5.ChartAreas("ChartArea1").AxisX.MajorGrid.Enabled = True
            Chart5.ChartAreas("ChartArea1").AxisX.MinorGrid.Interval = 60
            Chart5.ChartAreas("ChartArea1").AxisX.MajorGrid.Interval = 1440

            ' These are locals, so each redraw starts with a fresh counter and latch. Nothing
            ' carries over from the previous toggle.
            Dim I, stop_zczytywania As Byte
            Dim Blue1nowX, Blue2nowX, Blue3nowX, GreennowX, OrangenowX, UVnowX, WhitenowX, RednowX As Integer
            Dim st As String
            Dim flag, T1, T2 As Integer

            stop_zczytywania = 0
            I = 0
            Do Until I > 39
                st = ListBox3.Items(I)
                ' Parsing goes through DateTimePicker14 and DateTimePicker15, which are changed as
                ' a side effect. After a redraw they show the times of row 39.
                DateTimePicker14.Text = Mid$(st, 6, 5)
                T1 = 60 * DateTimePicker14.Value.Hour + DateTimePicker14.Value.Minute
                If T1 = 0 Then
                    stop_zczytywania = 40
                End If
                DateTimePicker15.Text = Mid$(st, 14, 5)
                ' T2 is computed even for rows that end up skipped, because the 23:59 check after
                ' the plotting block needs it.
                T2 = 60 * DateTimePicker15.Value.Hour + DateTimePicker15.Value.Minute

                ' Because of the I > 0 test, row 0 can only affect the result by setting the
                ' latch. If its start time is 00:00, the whole pass plots nothing.
                If I > 0 And stop_zczytywania < 40 And T2 > 0 Then

                    If CheckBox19.Checked = True Then
                        NumericUpDown14.Value = Val(Mid$(st, 22, 3))
                        WhitenowX = CInt(NumericUpDown14.Text)
                        Chart5.Series("white").Points.AddXY(T2, WhitenowX)
                    End If

                    If CheckBox20.Checked = True Then
                        NumericUpDown15.Value = Val(Mid$(st, 28, 3))
                        Blue1nowX = CInt(NumericUpDown15.Value)
                        Chart5.Series("blue1").Points.AddXY(T2, Blue1nowX)
                    End If

                    If CheckBox21.Checked = True Then
                        ' Characters 34 to 36 hold the blue2 percentage. Like the other channel
                        ' controls, NumericUpDown16 keeps the last plotted value when the loop
                        ' finishes.
                        NumericUpDown16.Value = Val(Mid$(st, 34, 3))
                        Blue2nowX = CInt(NumericUpDown16.Value)
                        Chart5.Series("blue2").Points.AddXY(T2, Blue2nowX)
                    End If

                    If CheckBox22.Checked = True Then
                        NumericUpDown17.Value = Val(Mid$(st, 40, 3))
                        Blue3nowX = CInt(NumericUpDown17.Value)
                        Chart5.Series("blue3").Points.AddXY(T2, Blue3nowX)
                    End If

                    If CheckBox23.Checked = True Then
                        NumericUpDown18.Value = Val(Mid$(st, 46, 3))
                        UVnowX = CInt(NumericUpDown18.Value)
                        Chart5.Series("uv").Points.AddXY(T2, UVnowX)
                    End If

                    If CheckBox24.Checked = True Then
                        NumericUpDown19.Value = Val(Mid$(st, 52, 3))
                        OrangenowX = CInt(NumericUpDown19.Value)
                        Chart5.Series("orange").Points.AddXY(T2, OrangenowX)
                    End If

                    If CheckBox26.Checked = True Then
                        NumericUpDown20.Value = Val(Mid$(st, 58, 3))
                        GreennowX = CInt(NumericUpDown20.Value)
                        Chart5.Series("green").Points.AddXY(T2, GreennowX)
                    End If

                    ' The red value comes from the row's final four characters, so a row with
                    ' trailing spaces shifts what is read.
                    If CheckBox25.Checked = True Then
                        NumericUpDown21.Value = Val(Microsoft.VisualBasic.Right$(st, 4))
                        RednowX = CInt(NumericUpDown21.Value)
                        Chart5.Series("red").Points.AddXY(T2, RednowX)
                    End If

                    flag = T2
                End If
                If T2 = 1439 Then
                    stop_zczytywania = 40
                End If


                I += 1
            Loop
        End If

    End Sub

    ''' <summary>
    ''' Same redraw as the other channel handlers, fired by the blue3 box. It plots nothing unless
    ''' VCheckBox7 is checked.
    ''' </summary>
    Private Sub CheckBox22_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox22.CheckedChanged
        If VCheckBox7.Checked = True Then
            Chart5.Series("white").Points.Clear()
            Chart5.Series("blue1").Points.Clear()
            Chart5.Series("blue2").Points.Clear()
            Chart5.Series("blue3").Points.Clear()
            Chart5.Series("uv").Points.Clear()
            Chart5.Series("orange").Points.Clear()
            Chart5.Series("green").Points.Clear()
            Chart5.Series("red").Points.Clear()
            ' The axis settings are re-applied on every redraw, so any zoom or range change made
            ' elsewhere to ChartArea1 is overwritten here.
            Chart5.ChartAreas("ChartArea1").AxisX.Minimum = 0
            Chart5.ChartAreas("ChartArea1").AxisX.Maximum = 1440
            Chart5.ChartAreas("ChartArea1").AxisX.Interval = 60
            Chart5.ChartAreas("ChartArea1").AxisY.Minimum = 0
            Chart5.ChartAreas("ChartArea1").AxisY.Maximum = 100
            Chart5.ChartAreas("ChartArea1").AxisY.Interval = 20
            Chart5.ChartAreas("ChartArea1").AxisY.IntervalOffset = 20
            Chart5.ChartAreas("ChartArea1").AxisY.Title = "power [%]"
            Chart5.ChartAreas("ChartArea1").AxisX.MinorGrid.Enabled = True
            Chart5.ChartAreas("ChartArea1").AxisX.MajorGrid.Enabled = True
            Chart5.ChartAreas("ChartArea1").AxisX.MinorGrid.Interval = 60
            Chart5.ChartAreas("ChartArea1").AxisX.MajorGrid.Interval = 1440

            Dim I, stop_zczytywania As Byte
            Dim Blue1nowX, Blue2nowX, Blue3nowX, GreennowX, OrangenowX, UVnowX, WhitenowX, RednowX As Integer
            Dim st As String
            Dim flag, T1, T2 As Integer

            stop_zczytywania = 0
            I = 0
            ' Exactly 40 rows are read whether or not the latch trips early.
            Do Until I > 39
                st = ListBox3.Items(I)
                DateTimePicker14.Text = Mid$(st, 6, 5)
                T1 = 60 * DateTimePicker14.Value.Hour + DateTimePicker14.Value.Minute
                If T1 = 0 Then
                    stop_zczytywania = 40
                End If
                DateTimePicker15.Text = Mid$(st, 14, 5)
                ' For example, "23:59" gives 60*23+59 = 1439, which is the end-of-day marker
                ' tested after the plotting block.
                T2 = 60 * DateTimePicker15.Value.Hour + DateTimePicker15.Value.Minute

                If I > 0 And stop_zczytywania < 40 And T2 > 0 Then

                    If CheckBox19.Checked = True Then
                        NumericUpDown14.Value = Val(Mid$(st, 22, 3))
                        WhitenowX = CInt(NumericUpDown14.Text)
                        Chart5.Series("white").Points.AddXY(T2, WhitenowX)
                    End If

                    If CheckBox20.Checked = True Then
                        NumericUpDown15.Value = Val(Mid$(st, 28, 3))
                        Blue1nowX = CInt(NumericUpDown15.Value)
                        Chart5.Series("blue1").Points.AddXY(T2, Blue1nowX)
                    End If

                    If CheckBox21.Checked = True Then
                        NumericUpDown16.Value = Val(Mid$(st, 34, 3))
                        Blue2nowX = CInt(NumericUpDown16.Value)
                        Chart5.Series("blue2").Points.AddXY(T2, Blue2nowX)
                    End If

                    ' Characters 40 to 42 hold the blue3 percentage. The point is added only while
                    ' its box is checked at the moment of this redraw.
                    If CheckBox22.Checked = True Then
                        NumericUpDown17.Value = Val(Mid$(st, 40, 3))
                        Blue3nowX = CInt(NumericUpDown17.Value)
                        Chart5.Series("blue3").Points.AddXY(T2, Blue3nowX)
                    End If

                    If CheckBox23.Checked = True Then
                        NumericUpDown18.Value = Val(Mid$(st, 46, 3))
                        UVnowX = CInt(NumericUpDown18.Value)
                        Chart5.Series("uv").Points.AddXY(T2, UVnowX)
                    End If

                    If CheckBox24.Checked = True Then
                        NumericUpDown19.Value = Val(Mid$(st, 52, 3))
                        OrangenowX = CInt(NumericUpDown19.Value)
                        Chart5.Series("orange").Points.AddXY(T2, OrangenowX)
                    End If

                    If CheckBox26.Checked = True Then
                        NumericUpDown20.Value = Val(Mid$(st, 58, 3))
                        GreennowX = CInt(NumericUpDown20.Value)
                        Chart5.Series("green").Points.AddXY(T2, GreennowX)
                    End If

                    If CheckBox25.Checked = True Then
                        NumericUpDown21.Value = Val(Microsoft.VisualBasic.Right$(st, 4))
                        RednowX = CInt(NumericUpDown21.Value)
                        Chart5.Series("red").Points.AddXY(T2, RednowX)
                    End If

                    flag = T2
                End If
                ' Only an exact 1439 stops reading. An end time of 23:58 followed by further rows
                ' keeps plotting.
                If T2 = 1439 Then
                    stop_zczytywania = 40
                End If


                I += 1
            Loop
        End If

    End Sub

    ''' <summary>
    ''' Same redraw as the other channel handlers, fired by the uv box, rebuilding every checked
    ''' series from ListBox3 rows 1 to 39.
    ''' </summary>
    Private Sub CheckBox23_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox23.CheckedChanged
        If VCheckBox7.Checked = True Then
            Chart5.Series("white").Points.Clear()
            Chart5.Series("blue1").Points.Clear()
            Chart5.Series("blue2").Points.Clear()
            Chart5.Series("blue3").Points.Clear()
            Chart5.Series("uv").Points.Clear()
            Chart5.Series("orange").Points.Clear()
            Chart5.Series("green").Points.Clear()
            Chart5.Series("red").Points.Clear()
            ' X values are minutes since midnight, so hour h appears at 60*h. For example, noon is
            ' at 720.
            Chart5.ChartAreas("ChartArea1").AxisX.Minimum = 0
            Chart5.ChartAreas("ChartArea1").AxisX.Maximum = 1440
            Chart5.ChartAreas("ChartArea1").AxisX.Interval = 60
            Chart5.ChartAreas("ChartArea1").AxisY.Minimum = 0
            Chart5.ChartAreas("ChartArea1").AxisY.Maximum = 100
            Chart5.ChartAreas("ChartArea1").AxisY.Interval = 20
            Chart5.ChartAreas("ChartArea1").AxisY.IntervalOffset = 20
            Chart5.ChartAreas("ChartArea1").AxisY.Title = "power [%]"
            Chart5.ChartAreas("ChartArea1").AxisX.MinorGrid.Enabled = True
            Chart5.ChartAreas("ChartArea1").AxisX.MajorGrid.Enabled = True
            Chart5.ChartAreas("ChartArea1").AxisX.MinorGrid.Interval = 60
            Chart5.ChartAreas("ChartArea1").AxisX.MajorGrid.Interval = 1440

            Dim I, stop_zczytywania As Byte
            Dim Blue1nowX, Blue2nowX, Blue3nowX, GreennowX, OrangenowX, UVnowX, WhitenowX, RednowX As Integer
            Dim st As String
            Dim flag, T1, T2 As Integer

            stop_zczytywania = 0
            I = 0
            Do Until I > 39
                st = ListBox3.Items(I)
                DateTimePicker14.Text = Mid$(st, 6, 5)
                T1 = 60 * DateTimePicker14.Value.Hour + DateTimePicker14.Value.Minute
                ' The latch is set from the start time but tested only in the plotting condition.
                ' On the row where it trips, the end time is still parsed and still checked
                ' against 1439.
                If T1 = 0 Then
                    stop_zczytywania = 40
                End If
                DateTimePicker15.Text = Mid$(st, 14, 5)
                T2 = 60 * DateTimePicker15.Value.Hour + DateTimePicker15.Value.Minute

                ' Rows are plotted in list order, with no sorting by T2. Points appear on the
                ' chart in ListBox3 order along each line.
                If I > 0 And stop_zczytywania < 40 And T2 > 0 Then

                    If CheckBox19.Checked = True Then
                        NumericUpDown14.Value = Val(Mid$(st, 22, 3))
                        WhitenowX = CInt(NumericUpDown14.Text)
                        Chart5.Series("white").Points.AddXY(T2, WhitenowX)
                    End If

                    If CheckBox20.Checked = True Then
                        NumericUpDown15.Value = Val(Mid$(st, 28, 3))
                        Blue1nowX = CInt(NumericUpDown15.Value)
                        Chart5.Series("blue1").Points.AddXY(T2, Blue1nowX)
                    End If

                    If CheckBox21.Checked = True Then
                        NumericUpDown16.Value = Val(Mid$(st, 34, 3))
                        Blue2nowX = CInt(NumericUpDown16.Value)
                        Chart5.Series("blue2").Points.AddXY(T2, Blue2nowX)
                    End If

                    If CheckBox22.Checked = True Then
                        NumericUpDown17.Value = Val(Mid$(st, 40, 3))
                        Blue3nowX = CInt(NumericUpDown17.Value)
                        Chart5.Series("blue3").Points.AddXY(T2, Blue3nowX)
                    End If

                    ' Characters 46 to 48 hold the uv percentage. For example, "100" plots at the
                    ' top of the Y axis.
                    If CheckBox23.Checked = True Then
                        NumericUpDown18.Value = Val(Mid$(st, 46, 3))
                        UVnowX = CInt(NumericUpDown18.Value)
                        Chart5.Series("uv").Points.AddXY(T2, UVnowX)
                    End If

                    If CheckBox24.Checked = True Then
                        NumericUpDown19.Value = Val(Mid$(st, 52, 3))
                        OrangenowX = CInt(NumericUpDown19.Value)
                        Chart5.Series("orange").Points.AddXY(T2, OrangenowX)
                    End If

                    If CheckBox26.Checked = True Then
                        NumericUpDown20.Value = Val(Mid$(st, 58, 3))
                        GreennowX = CInt(NumericUpDown20.Value)
                        Chart5.Series("green").Points.AddXY(T2, GreennowX)
                    End If

                    ' Red is the only channel not read from a three-character column. Its
                    ' four-character slice allows four-digit text, but the NumericUpDown range
                    ' still limits the value.
                    If CheckBox25.Checked = True Then
                        NumericUpDown21.Value = Val(Microsoft.VisualBasic.Right$(st, 4))
                        RednowX = CInt(NumericUpDown21.Value)
                        Chart5.Series("red").Points.AddXY(T2, RednowX)
                    End If

                    flag = T2
                End If
                If T2 = 1439 Then
                    stop_zczytywania = 40
                End If


                I += 1
            Loop
        End If

    End Sub

    ''' <summary>
    ''' Same redraw as the other channel handlers, fired by the orange box. The chart is left
    ''' untouched while VCheckBox7 is unchecked, even if the box changes.
    ''' </summary>
    Private Sub CheckBox24_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox24.CheckedChanged
        If VCheckBox7.Checked = True Then
            Chart5.Series("white").Points.Clear()
            Chart5.Series("blue1").Points.Clear()
            Chart5.Series("blue2").Points.Clear()
            Chart5.Series("blue3").Points.Clear()
            Chart5.Series("uv").Points.Clear()
            Chart5.Series("orange").Points.Clear()
            Chart5.Series("green").Points.Clear()
            Chart5.Series("red").Points.Clear()
            ' The X range 0 to 1440 leaves one spare minute past the largest T2 of 1439.
            Chart5.ChartAreas("ChartArea1").AxisX.Minimum = 0
            Chart5.ChartAreas("ChartArea1").AxisX.Maximum = 1440
            Chart5.ChartAreas("ChartArea1").AxisX.Interval = 60
            Chart5.ChartAreas("ChartArea1").AxisY.Minimum = 0
            Chart5.ChartAreas("ChartArea1").AxisY.Maximum = 100
            Chart5.ChartAreas("ChartArea1").AxisY.Interval = 20
            Chart5.ChartAreas("ChartArea1").AxisY.IntervalOffset = 20
            Chart5.ChartAreas("ChartArea1").AxisY.Title = "power [%]"
            Chart5.ChartAreas("ChartArea1").AxisX.MinorGrid.Enabled = True
            Chart5.ChartAreas("ChartArea1").AxisX.MajorGrid.Enabled = True
            Chart5.ChartAreas("ChartArea1").AxisX.MinorGrid.Interval = 60
            Chart5.ChartAreas("ChartArea1").AxisX.MajorGrid.Interval = 1440

            Dim I, stop_zczytywania As Byte
            Dim Blue1nowX, Blue2nowX, Blue3nowX, GreennowX, OrangenowX, UVnowX, WhitenowX, RednowX As Integer
            Dim st As String
            Dim flag, T1, T2 As Integer

            stop_zczytywania = 0
            I = 0
            ' Each pass reads ListBox3 directly, so any edit to rows 0 to 39 shows up the next
            ' time a channel box is toggled.
            Do Until I > 39
                st = ListBox3.Items(I)
                DateTimePicker14.Text = Mid$(st, 6, 5)
                T1 = 60 * DateTimePicker14.Value.Hour + DateTimePicker14.Value.Minute
                ' This test is separate from the T2 > 0 test. A midnight start ends the pass,
                ' while a midnight end skips only that row.
                If T1 = 0 Then
                    stop_zczytywania = 40
                End If
                DateTimePicker15.Text = Mid$(st, 14, 5)
                T2 = 60 * DateTimePicker15.Value.Hour + DateTimePicker15.Value.Minute

                ' For example, a row ending at "00:00" gives T2 = 0 and is skipped without setting
                ' the latch, so the following rows are still plotted.
                If I > 0 And stop_zczytywania < 40 And T2 > 0 Then

                    If CheckBox19.Checked = True Then
                        NumericUpDown14.Value = Val(Mid$(st, 22, 3))
                        WhitenowX = CInt(NumericUpDown14.Text)
                        Chart5.Series("white").Points.AddXY(T2, WhitenowX)
                    End If

                    If CheckBox20.Checked = True Then
                        NumericUpDown15.Value = Val(Mid$(st, 28, 3))
                        Blue1nowX = CInt(NumericUpDown15.Value)
                        Chart5.Series("blue1").Points.AddXY(T2, Blue1nowX)
                    End If

                    If CheckBox21.Checked = True Then
                        NumericUpDown16.Value = Val(Mid$(st, 34, 3))
                        Blue2nowX = CInt(NumericUpDown16.Value)
                        Chart5.Series("blue2").Points.AddXY(T2, Blue2nowX)
                    End If

                    If CheckBox22.Checked = True Then
                        NumericUpDown17.Value = Val(Mid$(st, 40, 3))
                        Blue3nowX = CInt(NumericUpDown17.Value)
                        Chart5.Series("blue3").Points.AddXY(T2, Blue3nowX)
                    End If

                    If CheckBox23.Checked = True Then
                        NumericUpDown18.Value = Val(Mid$(st, 46, 3))
                        UVnowX = CInt(NumericUpDown18.Value)
                        Chart5.Series("uv").Points.AddXY(T2, UVnowX)
                    End If

                    ' Characters 52 to 54 hold the orange percentage, and the point uses the same
                    ' T2 as every other channel in the row.
                    If CheckBox24.Checked = True Then
                        NumericUpDown19.Value = Val(Mid$(st, 52, 3))
                        OrangenowX = CInt(NumericUpDown19.Value)
                        Chart5.Series("orange").Points.AddXY(T2, OrangenowX)
                    End If

                    ' Green is taken from characters 58 to 60, the last fixed column before the
                    ' red value at the row's end.
                    If CheckBox26.Checked = True Then
                        NumericUpDown20.Value = Val(Mid$(st, 58, 3))
                        GreennowX = CInt(NumericUpDown20.Value)
                        Chart5.Series("green").Points.AddXY(T2, GreennowX)
                    End If

                    If CheckBox25.Checked = True Then
                        NumericUpDown21.Value = Val(Microsoft.VisualBasic.Right$(st, 4))
                        RednowX = CInt(NumericUpDown21.Value)
                        Chart5.Series("red").Points.AddXY(T2, RednowX)
                    End If

                    flag = T2
                End If
                ' After the 23:59 row is plotted, the latch stays at 40 for the rest of the pass.
                If T2 = 1439 Then
                    stop_zczytywania = 40
                End If


                I += 1
            Loop
        End If

    End Sub

End Class
