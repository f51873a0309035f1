' Event handlers here send frames through write, keep a list of at least 40 schedule rows in
' ListBox1, and keep progress bars and a chart in step with the form's controls. Each frame is a
' series of fields, each ended by Chr(13). A "#1" frame carries only a code and is followed at
' once by reading rx. A "#2" frame carries a code and a value, and a "#87" frame carries text. The
' insert and delete buttons rewrite and renumber ListBox1 rows in place, holding lc at 1 while
' they run and calling read_item before and after. The time-picker handlers draw four on/off
' series on Chart1 from pairs of times passed through convert_time_int, whose result is read back
' from the shared field int_time.
Option Compare Text
Imports System.IO.Ports
Imports System.Drawing.Printing
Imports System.Math
Imports System
Imports System.Windows.Forms
Imports VIBlend.Utilities
Imports VIBlend.WinForms.Controls
Imports VIBlend.WinForms.DataGridView
Imports System.Security.Permissions
Imports System.Windows.Forms.DataVisualization.Charting
Partial Public Class Form1
    Inherits Form

    ''' <summary>
    ''' Reads four values, for codes 2100, 2102, 2104 and 2106, and shows how much of a limit of
    ''' 1800 each has left. Each write is followed at once by reading rx, so PC1 to PC4 pair with
    ''' the codes in that order. statustx and statusrx bracket the whole exchange.
    ''' </summary>
    Private Sub Button51_Click_3(sender As Object, e As EventArgs) Handles Button51.Click
        statustx()
        write("#1" + Chr(13) + "2100" + Chr(13))
        Dim PC1 = rx
        write("#1" + Chr(13) + "2102" + Chr(13))
        Dim PC2 = rx
        write("#1" + Chr(13) + "2104" + Chr(13))
        Dim PC3 = rx
        write("#1" + Chr(13) + "2106" + Chr(13))
        Dim PC4 = rx
        statusrx()

        ' All four results start at 1800 (60 * 30), which equals each bar's Maximum. The first
        ' branch of each If below is therefore not taken, and the Else branch runs.
        Dim result1 As Integer = 60 * 30
        Dim result2 As Integer = 60 * 30
        Dim result3 As Integer = 60 * 30
        Dim result4 As Integer = 60 * 30
        ProgressBar5.Maximum = 60 * 30
        ProgressBar5.Minimum = 0
        If result1 > ProgressBar5.Maximum Then
            ProgressBar5.Value = 60 * 30
        Else
            ' The bar shows 1800 minus the value read back, floored at 0. A reading of 600 gives
            ' 1200, and a reading of 2000 gives -200, which is clamped to 0.
            result1 = result1 - PC1
            If result1 < 0 Then
                result1 = 0
            End If
            ProgressBar5.Value = result1
        End If
        ProgressBar2.Maximum = 60 * 30
        ProgressBar2.Minimum = 0
        If result2 > ProgressBar2.Maximum Then
            ProgressBar2.Value = 60 * 30
        Else
            result2 = result2 - PC2
            If result2 < 0 Then
                result2 = 0
            End If
            ProgressBar2.Value = result2
        End If
        ProgressBar3.Maximum = 60 * 30
        ProgressBar3.Minimum = 0
        If result3 > ProgressBar3.Maximum Then
            ProgressBar3.Value = 60 * 30
        Else
            result3 = result3 - PC3
            If result3 < 0 Then
                result3 = 0
            End If
            ProgressBar3.Value = result3
        End If
        ProgressBar4.Maximum = 60 * 30
        ProgressBar4.Minimum = 0
        If result4 > ProgressBar4.Maximum Then
            ProgressBar4.Value = 60 * 30
        Else
            result4 = result4 - PC4
            If result4 < 0 Then
                result4 = 0
            End If
            ProgressBar4.Value = result4
        End If
        ' Refresh repaints each bar immediately instead of waiting for the next paint message.
        ProgressBar5.Refresh()
        ProgressBar2.Refresh()
        ProgressBar3.Refresh()
        ProgressBar4.Refresh()
    End Sub

    Private Sub Button10_Click_2(sender As Object, e As EventArgs) Handles Button10.Click
        ' Each ticked box sends a "#2" frame that writes 0 to one of the codes read by Button51.
        ' Boxes 30, 29, 28 and 27 map to 2100, 2102, 2104 and 2106 in that order.
        If CheckBox30.Checked Then write("#2" & Chr(13) & "2100" & Chr(13) & 0 & Chr(13))
        If CheckBox29.Checked Then write("#2" & Chr(13) & "2102" & Chr(13) & 0 & Chr(13))
        If CheckBox28.Checked Then write("#2" & Chr(13) & "2104" & Chr(13) & 0 & Chr(13))
        If CheckBox27.Checked Then write("#2" & Chr(13) & "2106" & Chr(13) & 0 & Chr(13))
    End Sub

    Private Sub ComboBox7_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox7.SelectedIndexChanged
        ' SelectedIndex is 0-based and is -1 when nothing is selected, so the label can show -1.
        Label121.Text = ComboBox7.SelectedIndex
    End Sub


    Private Sub Button15_Click_4(sender As Object, e As EventArgs) Handles Button15.Click
        Label121.Text = ComboBox7.SelectedIndex
        ' The 0-based index of ComboBox7 is sent as the value for code 2220. If nothing is
        ' selected, -1 is sent.
        write("#2" & Chr(13) & 2220 & Chr(13) & ComboBox7.SelectedIndex & Chr(13))
    End Sub

    Private Sub Button19_Click_2(sender As Object, e As EventArgs) Handles Button19.Click
        Dim sX As String
        Dim xh As Integer
        Dim txt As String
        Dim w As String
        Dim x As Integer

        Dim pozycja As Integer
        ' lc stays 1 while rows are rewritten and returns to 0 at the end.
        lc = 1
        ' With nothing selected only the message is shown and lc is reset.
        If ListBox1.SelectedItem = Nothing Then
            MsgBox("Select item!")
        Else
            ' pozycja is the 1-based number of the selected row. It is echoed to RTB1 and sets the
            ' lower end of the shift loop.
            pozycja = ListBox1.SelectedIndex + 1
            txt = ListBox1.SelectedItem.ToString
            RTB1.Text = RTB1.Text & " pozycja:" & pozycja

            read_item()

            ' Walking from 38 down to pozycja - 1 copies each entry one slot lower before its old slot
            ' is rewritten; counting upward would copy one entry over all the rest. Index 39
            ' receives entry 38, so the list must already hold at least 40 items, and the former
            ' last entry drops off.
            For x = 38 To pozycja - 1 Step -1

                w = ListBox1.Items(x)
                ' Mid from character 3 drops the two-digit row number and keeps up to 71
                ' characters after it. The row is then renumbered x + 2, its 1-based number at its
                ' new index x + 1. Example: with index 4 selected, the loop runs from 38 down to
                ' 4, and the row at index 4, numbered 05, moves to index 5 as 06.
                sX = Mid(w, 3, 71)
                txt = Format(x + 2, "00") + sX
                ListBox1.Items(x + 1) = txt

            Next

            ' The selected slot, now duplicated one row lower, is overwritten with a row built
            ' from the editor controls. The row holds the two-digit number xh + 1, both picker
            ' texts, and eight values padded to three digits, all separated by three spaces. A
            ' value of 7 becomes 007; a value of 1000 or more takes four digits and widens that
            ' field.
            xh = ListBox1.SelectedIndex
            txt = Format(xh + 1, "00") & "   "
            txt = txt & DateTimePicker6.Text & "   " & DateTimePicker7.Text & "   "
            txt = txt & Format(NumericUpDown4.Value, "000") & "   "
            txt = txt & Format(NumericUpDown6.Value, "000") & "   "
            txt = txt & Format(NumericUpDown9.Value, "000") & "   "
            txt = txt & Format(NumericUpDown8.Value, "000") & "   "
            txt = txt & Format(NumericUpDown10.Value, "000") & "   "
            txt = txt & Format(NumericUpDown11.Value, "000") & "   "
            txt = txt & Format(NumericUpDown12.Value, "000") & "   "
            txt = txt & Format(NumericUpDown13.Value, "000")
            ListBox1.Items(xh) = txt
            read_item()
        End If
        lc = 0
    End Sub


    Private Sub Button21_Click_2(sender As Object, e As EventArgs) Handles Button21.Click
        Dim pozycja As Integer
        Dim sX As String, sX2 As String, txt As String
        Dim w As String, x As Integer, max As Byte
        ' As in the insert button, lc is 1 while rows are rewritten and goes back to 0 at the end,
        ' including when nothing is selected.
        lc = 1
        If ListBox1.SelectedItem = Nothing Then
            MsgBox("Select item!")
        Else
            ' pozycja is the 1-based number of the selected row, so pozycja - 1 is the index where
            ' the loop starts.
            pozycja = ListBox1.SelectedIndex + 1
            txt = ListBox1.SelectedItem.ToString

            max = 1
            RTB1.Text = RTB1.Text & " pozycja:" & pozycja
            read_item()
            ' The picked entry is removed: each entry after it moves up one index and is
            ' renumbered to match its new 1-based position.
            For x = pozycja - 1 To 38
                ' Reading index x + 1 up to 39 requires at least 40 rows. Mid again strips the old
                ' two-digit number, and the row is renumbered x + 1, its 1-based number at index
                ' x. Example: deleting index 2 copies index 3 to 2 as 03, and so on up to index
                ' 39, which is copied to 38 as 39.
                w = ListBox1.Items(x + 1)
                sX = Mid(w, 3, 71)
                txt = Format(x + 1, "00") + sX
                ListBox1.Items(x) = txt
                If max = 1 Then
                    sX2 = txt
                    max = 0
                End If
            Next
            ' When the For loop ends, x is 39, one past its end value of 38. The freed last slot,
            ' index 39, therefore gets a new row numbered 40, built from the editor controls in
            ' the same layout the insert button uses.
            txt = Format(x + 1, "00") & "   "
            txt = txt & DateTimePicker6.Text & "   " & DateTimePicker7.Text & "   "
            txt = txt & Format(NumericUpDown4.Value, "000") & "   "
            txt = txt & Format(NumericUpDown6.Value, "000") & "   "
            txt = txt & Format(NumericUpDown9.Value, "000") & "   "
            txt = txt & Format(NumericUpDown8.Value, "000") & "   "
            txt = txt & Format(NumericUpDown10.Value, "000") & "   "
            txt = txt & Format(NumericUpDown11.Value, "000") & "   "
            txt = txt & Format(NumericUpDown12.Value, "000") & "   "
            txt = txt & Format(NumericUpDown13.Value, "000")
            ListBox1.Items(x) = txt
            read_item()
        End If
        lc = 0
    End Sub

    Private Sub Button22_Click_2(sender As Object, e As EventArgs) Handles Button22.Click
        ' Sends a "#87" frame with fixed text, then appends the contents of rx and a confirmation
        ' line to the log box.
        write("#87" + Chr(13) + "PS Diuna T5 lamp" + Chr(13))
        RTB1.Text = RTB1.Text & rx & Chr(13)
        RTB1.Text = RTB1.Text & "Factory settings restored" & Chr(13)
        ' Refresh shows the new log text at once rather than after the handler returns.
        RTB1.Refresh()
    End Sub

    Private Sub CheckBox4_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox4.CheckedChanged

    End Sub


    Private Sub ProgressBar9_Click(sender As Object, e As EventArgs) Handles ProgressBar9.Click

    End Sub

    Private Sub ProgressBar8_Click(sender As Object, e As EventArgs) Handles ProgressBar8.Click

    End Sub

    Private Sub ProgressBar7_Click(sender As Object, e As EventArgs) Handles ProgressBar7.Click

    End Sub

    Private Sub ProgressBar6_Click(sender As Object, e As EventArgs) Handles ProgressBar6.Click

    End Sub

    Private Sub ProgressBar4_Click(sender As Object, e As EventArgs) Handles ProgressBar4.Click

    End Sub

    Private Sub ProgressBar3_Click(sender As Object, e As EventArgs) Handles ProgressBar3.Click

    End Sub

    Private Sub ProgressBar2_Click(sender As Object, e As EventArgs) Handles ProgressBar2.Click

    End Sub

    Private Sub ProgressBar5_Click(sender As Object, e As EventArgs) Handles ProgressBar5.Click

    End Sub



    Private Sub GroupBox4_Enter_1(sender As Object, e As EventArgs) Handles GroupBox4.Enter

    End Sub

    ''' <summary>
    ''' Keeps end picker 25 no earlier than start picker 24. When CheckBox8 is ticked, it redraws
    ''' all four series from the eight time pickers. Assigning DateTimePicker25.Value here raises
    ''' that picker's own handler, which also redraws. Its clamp then finds the pair in order and
    ''' does not assign again, so the nesting stops after one level.
    ''' </summary>
    Private Sub DateTimePicker24_ValueChanged(sender As Object, e As EventArgs) Handles DateTimePicker24.ValueChanged
        Dim st1, st2, st7, st8 As Integer
        Dim et1, et2, et7, et8 As Integer
        If (DateTimePicker25.Value < DateTimePicker24.Value) Then
            DateTimePicker25.Value = DateTimePicker24.Value
        End If
        If CheckBox8.Checked Then
            ' Clearing first is needed because AddXY appends; without it each change would add
            ' another outline on top of the old points.
            Chart1.Series("T5").Points.Clear()
            Chart1.Series("T5_2").Points.Clear()
            Chart1.Series("T5_3").Points.Clear()
            Chart1.Series("T5_4").Points.Clear()
            ' convert_time_int hands back its result only through int_time. Each call must be read
            ' into its local variable before the next call overwrites it.
            convert_time_int(DateTimePicker8.Text)
            st1 = int_time
            convert_time_int(DateTimePicker9.Text)
            et1 = int_time
            convert_time_int(DateTimePicker12.Text)
            st2 = int_time
            convert_time_int(DateTimePicker13.Text)
            et2 = int_time
            convert_time_int(DateTimePicker24.Text)
            st7 = int_time
            convert_time_int(DateTimePicker25.Text)
            et7 = int_time
            convert_time_int(DateTimePicker26.Text)
            st8 = int_time
            convert_time_int(DateTimePicker27.Text)
            et8 = int_time
            ' Each series is a pulse: 0 from X = 0 to the start, 100 from start to end, and 0
            ' again up to 1440. Example: st1 = 480 and et1 = 1200 give the points (0,0), (480,0),
            ' (480,100), (1200,100), (1200,0), (1440,0). Because X repeats at the start and end,
            ' the edges are drawn vertical.
            Chart1.Series("T5").Points.AddXY(0, 0)
            Chart1.Series("T5").Points.AddXY(st1, 0)
            Chart1.Series("T5").Points.AddXY(st1, 100)
            Chart1.Series("T5").Points.AddXY(et1, 100)
            Chart1.Series("T5").Points.AddXY(et1, 0)
            Chart1.Series("T5").Points.AddXY(1440, 0)

            ' Series names do not follow picker order. T5 uses pickers 8/9, T5_3 uses 12/13, T5_2
            ' uses 24/25, and T5_4 uses 26/27.
            Chart1.Series("T5_3").Points.AddXY(0, 0)
            Chart1.Series("T5_3").Points.AddXY(st2, 0)
            Chart1.Series("T5_3").Points.AddXY(st2, 100)
            Chart1.Series("T5_3").Points.AddXY(et2, 100)
            Chart1.Series("T5_3").Points.AddXY(et2, 0)
            Chart1.Series("T5_3").Points.AddXY(1440, 0)


            Chart1.Series("T5_2").Points.AddXY(0, 0)
            Chart1.Series("T5_2").Points.AddXY(st7, 0)
            Chart1.Series("T5_2").Points.AddXY(st7, 100)
            Chart1.Series("T5_2").Points.AddXY(et7, 100)
            Chart1.Series("T5_2").Points.AddXY(et7, 0)
            Chart1.Series("T5_2").Points.AddXY(1440, 0)

            Chart1.Series("T5_4").Points.AddXY(0, 0)
            Chart1.Series("T5_4").Points.AddXY(st8, 0)
            Chart1.Series("T5_4").Points.AddXY(st8, 100)
            Chart1.Series("T5_4").Points.AddXY(et8, 100)
            Chart1.Series("T5_4").Points.AddXY(et8, 0)
            Chart1.Series("T5_4").Points.AddXY(1440, 0)


            ' The line type joins the points in the order they were added, which turns each
            ' six-point list into a step outline.
            Chart1.Series("T5").ChartType = SeriesChartType.Line
            Chart1.Series("T5_2").ChartType = SeriesChartType.Line
            Chart1.Series("T5_3").ChartType = SeriesChartType.Line
            Chart1.Series("T5_4").ChartType = SeriesChartType.Line
        End If

    End Sub

    ''' <summary>
    ''' Performs the same clamp and redraw as the DateTimePicker24 handler, triggered by the end
    ''' time. If the clamp fires, this handler re-enters itself once and draws twice, and both
    ''' drawings give the same result.
    ''' </summary>
    Private Sub DateTimePicker25_ValueChanged(sender As Object, e As EventArgs) Handles DateTimePicker25.ValueChanged
        Dim st1, st2, st7, st8 As Integer
        Dim et1, et2, et7, et8 As Integer
        If (DateTimePicker25.Value < DateTimePicker24.Value) Then
            DateTimePicker25.Value = DateTimePicker24.Value
        End If
        If CheckBox8.Checked Then
            Chart1.Series("T5").Points.Clear()
            Chart1.Series("T5_2").Points.Clear()
            Chart1.Series("T5_3").Points.Clear()
            Chart1.Series("T5_4").Points.Clear()
            convert_time_int(DateTimePicker8.Text)
            st1 = int_time
            convert_time_int(DateTimePicker9.Text)
            et1 = int_time
            convert_time_int(DateTimePicker12.Text)
            st2 = int_time
            convert_time_int(DateTimePicker13.Text)
            et2 = int_time
            convert_time_int(DateTimePicker24.Text)
            st7 = int_time
            convert_time_int(DateTimePicker25.Text)
            et7 = int_time
            convert_time_int(DateTimePicker26.Text)
            st8 = int_time
            convert_time_int(DateTimePicker27.Text)
            et8 = int_time
            Chart1.Series("T5").Points.AddXY(0, 0)
            Chart1.Series("T5").Points.AddXY(st1, 0)
            Chart1.Series("T5").Points.AddXY(st1, 100)
            Chart1.Series("T5").Points.AddXY(et1, 100)
            Chart1.Series("T5").Points.AddXY(et1, 0)
            Chart1.Series("T5").Points.AddXY(1440, 0)

            Chart1.Series("T5_3").Points.AddXY(0, 0)
            Chart1.Series("T5_3").Points.AddXY(st2, 0)
            Chart1.Series("T5_3").Points.AddXY(st2, 100)
            Chart1.Series("T5_3").Points.AddXY(et2, 100)
            Chart1.Series("T5_3").Points.AddXY(et2, 0)
            Chart1.Series("T5_3").Points.AddXY(1440, 0)


            Chart1.Series("T5_2").Points.AddXY(0, 0)
            Chart1.Series("T5_2").Points.AddXY(st7, 0)
            Chart1.Series("T5_2").Points.AddXY(st7, 100)
            Chart1.Series("T5_2").Points.AddXY(et7, 100)
            Chart1.Series("T5_2").Points.AddXY(et7, 0)
            Chart1.Series("T5_2").Points.AddXY(1440, 0)

            Chart1.Series("T5_4").Points.AddXY(0, 0)
            Chart1.Series("T5_4").Points.AddXY(st8, 0)
            Chart1.Series("T5_4").Points.AddXY(st8, 100)
            Chart1.Series("T5_4").Points.AddXY(et8, 100)
            Chart1.Series("T5_4").Points.AddXY(et8, 0)
            Chart1.Series("T5_4").Points.AddXY(1440, 0)


            Chart1.Series("T5").ChartType = SeriesChartType.Line
            Chart1.Series("T5_2").ChartType = SeriesChartType.Line
            Chart1.Series("T5_3").ChartType = SeriesChartType.Line
            Chart1.Series("T5_4").ChartType = SeriesChartType.Line
        End If

    End Sub

    ''' <summary>
    ''' Applies the same clamp to the second pair, keeping picker 27 no earlier than picker 26, then
    ''' redraws all four series.
    ''' </summary>
    Private Sub DateTimePicker26_ValueChanged(sender As Object, e As EventArgs) Handles DateTimePicker26.ValueChanged
        Dim st1, st2, st7, st8 As Integer
        Dim et1, et2, et7, et8 As Integer
        If (DateTimePicker27.Value < DateTimePicker26.Value) Then
            DateTimePicker27.Value = DateTimePicker26.Value
        End If
        If CheckBox8.Checked Then
            Chart1.Series("T5").Points.Clear()
            Chart1.Series("T5_2").Points.Clear()
            Chart1.Series("T5_3").Points.Clear()
            Chart1.Series("T5_4").Points.Clear()
            convert_time_int(DateTimePicker8.Text)
            st1 = int_time
            convert_time_int(DateTimePicker9.Text)
            et1 = int_time
            convert_time_int(DateTimePicker12.Text)
            st2 = int_time
            convert_time_int(DateTimePicker13.Text)
            et2 = int_time
            convert_time_int(DateTimePicker24.Text)
            st7 = int_time
            convert_time_int(DateTimePicker25.Text)
            et7 = int_time
            convert_time_int(DateTimePicker26.Text)
            st8 = int_time
            convert_time_int(DateTimePicker27.Text)
            et8 = int_time
            Chart1.Series("T5").Points.AddXY(0, 0)
            Chart1.Series("T5").Points.AddXY(st1, 0)
            Chart1.Series("T5").Points.AddXY(st1, 100)
            Chart1.Series("T5").Points.AddXY(et1, 100)
            Chart1.Series("T5").Points.AddXY(et1, 0)
            Chart1.Series("T5").Points.AddXY(1440, 0)

            Chart1.Series("T5_3").Points.AddXY(0, 0)
            Chart1.Series("T5_3").Points.AddXY(st2, 0)
            Chart1.Series("T5_3").Points.AddXY(st2, 100)
            Chart1.Series("T5_3").Points.AddXY(et2, 100)
            Chart1.Series("T5_3").Points.AddXY(et2, 0)
            Chart1.Series("T5_3").Points.AddXY(1440, 0)


            Chart1.Series("T5_2").Points.AddXY(0, 0)
            Chart1.Series("T5_2").Points.AddXY(st7, 0)
            Chart1.Series("T5_2").Points.AddXY(st7, 100)
            Chart1.Series("T5_2").Points.AddXY(et7, 100)
            Chart1.Series("T5_2").Points.AddXY(et7, 0)
            Chart1.Series("T5_2").Points.AddXY(1440, 0)

            Chart1.Series("T5_4").Points.AddXY(0, 0)
            Chart1.Series("T5_4").Points.AddXY(st8, 0)
            Chart1.Series("T5_4").Points.AddXY(st8, 100)
            Chart1.Series("T5_4").Points.AddXY(et8, 100)
            Chart1.Series("T5_4").Points.AddXY(et8, 0)
            Chart1.Series("T5_4").Points.AddXY(1440, 0)


            Chart1.Series("T5").ChartType = SeriesChartType.Line
            Chart1.Series("T5_2").ChartType = SeriesChartType.Line
            Chart1.Series("T5_3").ChartType = SeriesChartType.Line
            Chart1.Series("T5_4").ChartType = SeriesChartType.Line
        End If
    End Sub

    ''' <summary>
    ''' Performs the same clamp and redraw, but does not set ChartType, so each series keeps the
    ''' type it was last given.
    ''' </summary>
    Private Sub DateTimePicker27_ValueChanged(sender As Object, e As EventArgs) Handles DateTimePicker27.ValueChanged
        Dim st1, st2, st7, st8 As Integer
        Dim et1, et2, et7, et8 As Integer
        If (DateTimePicker27.Value < DateTimePicker26.Value) Then
            DateTimePicker27.Value = DateTimePicker26.Value
        End If
        If CheckBox8.Checked Then
            Chart1.Series("T5").Points.Clear()
            Chart1.Series("T5_2").Points.Clear()
            Chart1.Series("T5_3").Points.Clear()
            Chart1.Series("T5_4").Points.Clear()
            convert_time_int(DateTimePicker8.Text)
            st1 = int_time
            convert_time_int(DateTimePicker9.Text)
            et1 = int_time
            convert_time_int(DateTimePicker12.Text)
            st2 = int_time
            convert_time_int(DateTimePicker13.Text)
            et2 = int_time
            convert_time_int(DateTimePicker24.Text)
            st7 = int_time
            convert_time_int(DateTimePicker25.Text)
            et7 = int_time
            convert_time_int(DateTimePicker26.Text)
            st8 = int_time
            convert_time_int(DateTimePicker27.Text)
            et8 = int_time
            Chart1.Series("T5").Points.AddXY(0, 0)
            Chart1.Series("T5").Points.AddXY(st1, 0)
            Chart1.Series("T5").Points.AddXY(st1, 100)
            Chart1.Series("T5").Points.AddXY(et1, 100)
            Chart1.Series("T5").Points.AddXY(et1, 0)
            Chart1.Series("T5").Points.AddXY(1440, 0)

            Chart1.Series("T5_3").Points.AddXY(0, 0)
            Chart1.Series("T5_3").Points.AddXY(st2, 0)
            Chart1.Series("T5_3").Points.AddXY(st2, 100)
            Chart1.Series("T5_3").Points.AddXY(et2, 100)
            Chart1.Series("T5_3").Points.AddXY(et2, 0)
            Chart1.Series("T5_3").Points.AddXY(1440, 0)


            Chart1.Series("T5_2").Points.AddXY(0, 0)
            Chart1.Series("T5_2").Points.AddXY(st7, 0)
            Chart1.Series("T5_2").Points.AddXY(st7, 100)
            Chart1.Series("T5_2").Points.AddXY(et7, 100)
            Chart1.Series("T5_2").Points.AddXY(et7, 0)
            Chart1.Series("T5_2").Points.AddXY(1440, 0)

            Chart1.Series("T5_4").Points.AddXY(0, 0)
            Chart1.Series("T5_4").Points.AddXY(st8, 0)
            Chart1.Series("T5_4").Points.AddXY(st8, 100)
            Chart1.Series("T5_4").Points.AddXY(et8, 100)
            Chart1.Series("T5_4").Points.AddXY(et8, 0)
            Chart1.Series("T5_4").Points.AddXY(1440, 0)

        End If
    End Sub

    Private Sub Button27_Click_3(sender As Object, e As EventArgs)
    End Sub

    Private Sub Button31_Click_1(sender As Object, e As EventArgs)
    End Sub

    Private Sub VProgressBar1a_ValueChanged(sender As Object, e As EventArgs) Handles VProgressBar1a.ValueChanged

    End Sub

    Private Sub GroupBox26_Enter(sender As Object, e As EventArgs) Handles GroupBox26.Enter

    End Sub

    Private Sub CheckBox33_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox33.CheckedChanged
        ' Picker 20 is enabled exactly while box 33 is ticked. The next three handlers pair boxes
        ' 34 to 36 with pickers 21 to 23 in the same way.
        If CheckBox33.Checked = True Then
            DateTimePicker20.Enabled = True
        Else
            DateTimePicker20.Enabled = False

        End If
    End Sub

    Private Sub CheckBox34_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox34.CheckedChanged
        If CheckBox34.Checked = True Then
            DateTimePicker21.Enabled = True
        Else
            DateTimePicker21.Enabled = False

        End If
    End Sub

    Private Sub CheckBox35_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox35.CheckedChanged
        If CheckBox35.Checked = True Then
            DateTimePicker22.Enabled = True
        Else
            DateTimePicker22.Enabled = False

        End If
    End Sub

    Private Sub CheckBox36_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox36.CheckedChanged
        If CheckBox36.Checked = True Then
            DateTimePicker23.Enabled = True
        Else
            DateTimePicker23.Enabled = False

        End If
    End Sub

    Private Sub Button27_Click_4(sender As Object, e As EventArgs) Handles Button27.Click
        ' The "#87" frame is sent only when MaskedTextBox1 matches the fixed service code. On a
        ' mismatch, RTB1 is replaced rather than appended to, so earlier log text is lost.
        If MaskedTextBox1.Text = "123456" Then
            write("#87" + Chr(13) + "PS Diuna T5 lamp" + Chr(13))
            RTB1.Text = RTB1.Text & rx & Chr(13)
        Else
            RTB1.Text = "Wrong service code.."
        End If
    End Sub

    Private Sub Button31_Click_2(sender As Object, e As EventArgs) Handles Button31.Click
        ' The ComboBox8 selection is sent as the "#87" text. With nothing selected, SelectedItem
        ' is Nothing, which & joins as an empty field. RTB1 is then replaced by the same text.
        write("#87" & Chr(13) & ComboBox8.SelectedItem & Chr(13))
        RTB1.Text = ComboBox8.SelectedItem & Chr(13)
    End Sub



    Private Sub Button33_Click_1(sender As Object, e As EventArgs) Handles Button33.Click
        ' Text is sent rather than Value, so code 1040 receives the number exactly as the control
        ' displays it.
        write("#2" & Chr(13) & 1040 & Chr(13) & NumericUpDown23.Text & Chr(13))
    End Sub
End Class
