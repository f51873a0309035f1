' Drives the device over a serial link and draws the form's charts. Each command is written as
' text fields, each ended by Chr(13), and passed to write. The reply is read from rx straight
' after, so the code treats rx as the answer to the last command. The commands used are #2 with an
' address and a value, #1 with an address, #4, #28, #87, #88 and #89. A connect handshake checks
' the #89 reply and reads a version with #88, which sets ver and frmver for other handlers. Option
' Compare Text makes the = string tests in this file, such as rx = "Err", ignore case.
Option Compare Text
Imports System.ComponentModel
Partial Public Class Form1
    Inherits Form

    ''' <summary>
    ''' Sends the comma-separated values typed in RichTextBox1 to consecutive device addresses, one
    ''' #2 command per value, with a pause of 200 after each so the device is not flooded.
    ''' </summary>
    Private Sub Button27_Click_2(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim address As Integer
        Dim m As Integer
        Dim j As Integer
        Dim code As String

        Dim Words() As String

        Words = Split(RichTextBox1.Text, ",")

        Dim i As Integer = 0
        ' In-place compaction: j marks the last kept slot and starts at -1, so the first non-empty
        ' entry lands at index 0. Empty entries from ",," or a trailing comma are dropped without
        ' a second array.
        j = -1
        For i = 0 To Words.Length - 1
            If Not Words(i) = "" Then
                j += 1
                Words(j) = Words(i)
            End If
        Next

        ' Trims the array to the kept entries. With no non-empty entry j stays -1 and the array
        ' becomes empty, so the send loop below runs zero times.
        ReDim Preserve Words(j)
        address = 0
        VProgressBar1.Maximum = Words.Length - 1
        VProgressBar1.Minimum = 0
        For m = 0 To Words.Length - 1
            ' The progress bar advances one step per value sent.
            VProgressBar1.Value = m
            VProgressBar1.Update()
            code = Words(m)
            ' Addresses step by 2 from the offset 32 added below. For "10,,20,30" the empty entry
            ' is gone, so 10, 20 and 30 go to 32, 34 and 36.
            address = m * 2

            address = address + 32 'offset

            ' The value goes out exactly as typed, untrimmed, so a space after a comma is sent
            ' with it.
            write("#2" & Chr(13) & address & Chr(13) & code & Chr(13))
            ' RTB1 is replaced rather than appended to, so only the last address and value stay
            ' visible.
            RTB1.Text = "Address" & address & "value" & code
            pause(200)
        Next


    End Sub

    Private Sub VToggleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub VToggleButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
    ''' <summary>
    ''' Copies a device value. It sends #1 with address 32, then writes the numeric reply back to
    ''' address 4 with #2.
    ''' </summary>
    Private Sub Button28_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        statustx()

        Dim chk As String
        write("#1" & Chr(13) & 32 & Chr(13))



        chk = Val(rx)
        ' chk holds the Val result as text. A reply with no leading number becomes 0, and 0 is
        ' what gets written.
        write("#2" & Chr(13) & 4 & Chr(13) & chk & Chr(13))
        statusrx()
    End Sub


    Private Sub VToggleButton1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub


    Private Sub DateTimePicker6_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateTimePicker6.ValueChanged

    End Sub

    Private Sub VTrackBar1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub RadHScrollBar1_Scroll(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ScrollEventArgs)

    End Sub

    ''' <summary>
    ''' Rebuilds the spectrum chart from slider values. Each point is a weighted sum: VTrackBar2
    ''' adds to every point from 410 on, and each other slider adds to one band (VTrackBar5 400–440,
    ''' VTrackBar8 430–475, VTrackBar7 440–480, VTrackBar10 450–500, VTrackBar4 500–550, VTrackBar9
    ''' 590–630, VTrackBar6 610–650).
    ''' </summary>
    Private Sub VTabControl1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim start As Integer = 0
        Dim n10g, n20g, n30g, n40g, n50g, n60g, n70g, n80g, n90g, n91g, n92g, n93g, n94g, n95g, n96g, n97g, n98g, n99g, n100g, n101g, n102g, n103g, n104g, n105g, n106g, n107g, nmax As Integer
        start = 0
        ' Storing a Double quotient in an Integer rounds to the nearest whole number, halves to
        ' even. VTrackBar5 = 100 gives 100 / 80 = 1.25 → 1, and 200 / 80 = 2.5 → 2, so small
        ' weights vanish at low slider values.
        n10g = VTrackBar5.Value / 80
        n20g = VTrackBar5.Value / 20 + VTrackBar2.Value / 20
        n30g = VTrackBar5.Value / 3 + VTrackBar2.Value / 10
        n40g = VTrackBar5.Value / 20 + VTrackBar8.Value / 50 + VTrackBar2.Value / 5
        n50g = VTrackBar5.Value / 80 + VTrackBar8.Value / 20 + VTrackBar7.Value / 50 + VTrackBar2.Value / 2
        ' From here on VTrackBar5.Value * 0 adds nothing. Each band peaks where its slider has the
        ' largest weight: VTrackBar8 at full value for 450, VTrackBar7 at full value for 465.
        n60g = VTrackBar5.Value * 0 + VTrackBar8.Value + VTrackBar7.Value / 20 + VTrackBar10.Value / 200 + VTrackBar2.Value
        n70g = VTrackBar5.Value * 0 + VTrackBar8.Value / 20 + VTrackBar7.Value + VTrackBar10.Value / 80 + VTrackBar2.Value / 2
        n80g = VTrackBar5.Value * 0 + VTrackBar8.Value / 50 + VTrackBar7.Value / 20 + VTrackBar10.Value / 2 + VTrackBar2.Value / 2.8
        n90g = VTrackBar5.Value * 0 + VTrackBar7.Value / 50 + VTrackBar10.Value / 60 + VTrackBar2.Value / 3
        n91g = VTrackBar5.Value * 0 + VTrackBar10.Value / 200 + VTrackBar2.Value / 4
        n92g = VTrackBar5.Value * 0 + VTrackBar4.Value / 200 + VTrackBar10.Value / 400 + VTrackBar2.Value / 5
        n93g = VTrackBar5.Value * 0 + VTrackBar4.Value / 100 + VTrackBar2.Value / 4
        n94g = VTrackBar5.Value * 0 + VTrackBar4.Value / 20 + VTrackBar2.Value / 3
        n95g = VTrackBar5.Value * 0 + VTrackBar4.Value / 1.7 + VTrackBar2.Value / 2.7
        n96g = VTrackBar5.Value * 0 + VTrackBar4.Value / 20 + VTrackBar2.Value / 2.4
        n97g = VTrackBar5.Value * 0 + VTrackBar4.Value / 100 + VTrackBar2.Value / 2
        n98g = VTrackBar5.Value * 0 + VTrackBar2.Value / 1.9
        n99g = VTrackBar5.Value * 0 + VTrackBar2.Value / 1.8
        n100g = VTrackBar5.Value * 0 + VTrackBar2.Value / 1.75
        n101g = VTrackBar5.Value * 0 + VTrackBar9.Value / 100 + VTrackBar2.Value / 1.8
        n102g = VTrackBar5.Value * 0 + VTrackBar9.Value / 40 + VTrackBar2.Value / 1.9
        n103g = VTrackBar5.Value * 0 + VTrackBar9.Value / 2.4 + VTrackBar6.Value / 100 + VTrackBar2.Value / 2.2
        n104g = VTrackBar5.Value * 0 + VTrackBar9.Value / 40 + VTrackBar6.Value / 40 + VTrackBar2.Value / 2.9
        n105g = VTrackBar5.Value * 0 + VTrackBar9.Value / 100 + VTrackBar6.Value / 2 + VTrackBar2.Value / 4
        n106g = VTrackBar5.Value * 0 + VTrackBar6.Value / 40 + VTrackBar2.Value / 6
        n107g = VTrackBar5.Value * 0 + VTrackBar6.Value / 100 + VTrackBar2.Value / 15
        ' nmax starts at 0 and keeps the largest point, so the Y maximum set below is never under
        ' 10, even with every slider at 0.
        nmax = start
        If nmax < n10g Then
            nmax = n10g
        End If
        If nmax < n20g Then
            nmax = n20g
        End If

        If nmax < n30g Then
            nmax = n30g
        End If

        If nmax < n40g Then
            nmax = n40g
        End If

        If nmax < n50g Then
            nmax = n50g
        End If
        If nmax < n60g Then
            nmax = n60g
        End If

        If nmax < n70g Then
            nmax = n70g
        End If

        If nmax < n80g Then
            nmax = n80g
        End If

        If nmax < n90g Then
            nmax = n90g
        End If
        If nmax < n91g Then
            nmax = n91g
        End If

        If nmax < n92g Then
            nmax = n92g
        End If

        If nmax < n93g Then
            nmax = n93g
        End If

        If nmax < n94g Then
            nmax = n94g
        End If
        If nmax < n95g Then
            nmax = n95g
        End If

        If nmax < n96g Then
            nmax = n96g
        End If

        If nmax < n97g Then
            nmax = n97g
        End If

        If nmax < n98g Then
            nmax = n98g
        End If
        If nmax < n99g Then
            nmax = n99g
        End If

        If nmax < n100g Then
            nmax = n100g
        End If

        If nmax < n101g Then
            nmax = n101g
        End If

        If nmax < n102g Then
            nmax = n102g
        End If
        If nmax < n103g Then
            nmax = n103g
        End If

        If nmax < n104g Then
            nmax = n104g
        End If

        If nmax < n105g Then
            nmax = n105g
        End If

        If nmax < n106g Then
            nmax = n106g
        End If
        If nmax < n107g Then
            nmax = n107g
        End If

        ' Clearing first leaves exactly one point per X position. The zero points at 390 and 660
        ' pin both ends of the curve to the baseline at the axis limits set below.
        Chart3.Series("spektrum").Points.Clear()

        Chart3.Series("spektrum").Points.AddXY(390, 0)

        Chart3.Series("spektrum").Points.AddXY(400, n10g)
        Chart3.Series("spektrum").Points.AddXY(410, n20g)
        Chart3.Series("spektrum").Points.AddXY(420, n30g)
        Chart3.Series("spektrum").Points.AddXY(430, n40g)
        Chart3.Series("spektrum").Points.AddXY(440, n50g)

        Chart3.Series("spektrum").Points.AddXY(450, n60g)
        ' The X steps are uneven here (450, 465, 475, 480). The chart places points by their X
        ' values, so these bars sit closer together than their order suggests.
        Chart3.Series("spektrum").Points.AddXY(465, n70g)
        Chart3.Series("spektrum").Points.AddXY(475, n80g)
        Chart3.Series("spektrum").Points.AddXY(480, n90g)
        Chart3.Series("spektrum").Points.AddXY(490, n91g)
        Chart3.Series("spektrum").Points.AddXY(500, n92g)
        Chart3.Series("spektrum").Points.AddXY(510, n93g)
        Chart3.Series("spektrum").Points.AddXY(520, n94g)
        Chart3.Series("spektrum").Points.AddXY(530, n95g)
        Chart3.Series("spektrum").Points.AddXY(540, n96g)
        Chart3.Series("spektrum").Points.AddXY(550, n97g)
        Chart3.Series("spektrum").Points.AddXY(560, n98g)
        Chart3.Series("spektrum").Points.AddXY(570, n99g)
        Chart3.Series("spektrum").Points.AddXY(580, n100g)
        Chart3.Series("spektrum").Points.AddXY(590, n101g)
        Chart3.Series("spektrum").Points.AddXY(600, n102g)
        Chart3.Series("spektrum").Points.AddXY(610, n103g)
        Chart3.Series("spektrum").Points.AddXY(620, n104g)
        Chart3.Series("spektrum").Points.AddXY(630, n105g)
        Chart3.Series("spektrum").Points.AddXY(640, n106g)
        Chart3.Series("spektrum").Points.AddXY(650, n107g)

        Chart3.Series("spektrum").Points.AddXY(660, 0)
        Chart3.ChartAreas("ChartArea1").AxisX.Minimum = 390
        Chart3.ChartAreas("ChartArea1").AxisX.Maximum = 660
        Chart3.ChartAreas("ChartArea1").AxisY.Minimum = 0
        ' Adds headroom of 10 above the tallest point. With only VTrackBar4 = 100, n95g = 100 /
        ' 1.7 ≈ 58.8 → 59, so the axis tops out at 69.
        Chart3.ChartAreas("ChartArea1").AxisY.Maximum = 10 + nmax
    End Sub

    Private Sub Button15_Click_2(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
    Private Sub VTrackBar1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub NumericUpDown6_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown6.ValueChanged

    End Sub

    Private Sub GroupBox10_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub CheckBox7_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox7.CheckedChanged

    End Sub

    Private Sub VDataGridViewGroupsHeader1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
    ''' <summary>
    ''' Connect handshake: after connect and a 500 pause, the #89 reply decides the outcome.
    ''' "ABCDEFGH" or "3ch" passes and leaves the link open with no message. "Err" asks for the
    ''' version with #88, shows it, and disconnects. Any other reply disconnects as a failure.
    ''' </summary>
    Private Sub Button24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        RTB1.Text = RTB1.Text + "Attempting to connect with DrasaRex lamp" & Chr(13)
        RTB1.Refresh()
        connect()
        pause(500)
        write("#89" & Chr(13))

        ' Both tests must be true to enter, so a reply matching either accepted value skips the
        ' whole block.
        If Not rx = "ABCDEFGH" And Not rx = "3ch" Then
            If rx = "Err" Then
                pause(200)
                write("#88" & Chr(13))
                ' At this point rx holds the #88 reply, not the #89 result.
                RTB1.Text = RTB1.Text + "The wrong software was detected in the lamp. Upgrade if possible. " & rx & Chr(13)
                RTB1.Refresh()
                disconnect()

            Else
                disconnect()
                RTB1.Text = RTB1.Text + "Connection attempt failed." & Chr(13)
                RTB1.Refresh()
            End If
        Else : End If

    End Sub

    ''' <summary>
    ''' While the port is open, polls two values and shows them in ºC: #4 fills Label42 and #28
    ''' fills Label28. The interval is reset to 100000 ms on every tick, so ticks after the first
    ''' come 100 seconds apart. Nothing is sent while the port is closed.
    ''' </summary>
    Private Sub Timer3_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer3.Tick
        Dim chk As New Decimal
        Timer3.Interval = 100000
        If SerialPort1.IsOpen = True Then
            write("#4" & Chr(13))
            chk = Val(rx)
            ' The reply counts tenths, so "253" shows as 25.3ºC. Val reads only the leading
            ' number, so an empty or non-numeric reply shows 0ºC.
            chk = chk / 10
            Label42.Text = chk & "ºC"
            write("#28" & Chr(13))
            chk = Val(rx)
            chk = chk / 10
            Label28.Text = chk & "ºC"
            Label42.Refresh()
            Label28.Update()

            Label42.Update()

        End If

    End Sub
    Private Sub BackgroundWorker1_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork

    End Sub
    Private Sub GroupBox4_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
    ''' <summary>
    ''' After a 2000 pause, sends #87 with a fixed name string, then appends whatever rx holds as
    ''' the device's answer.
    ''' </summary>
    Private Sub Button24_Click_2(ByVal sender As System.Object, ByVal e As System.EventArgs)
        RTB1.Text = RTB1.Text + "Setting Bluetooth name, please wait..." & Chr(13)
        RTB1.Refresh()


        pause(2000)
        write("#87" & Chr(13) & "DrasaRex LED" & Chr(13))
        RTB1.Text = RTB1.Text + rx & Chr(13)
    End Sub

    Private Sub Button31_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Draws a day schedule as a trapezoid, only while CheckBox6 is checked. The line sits at 0
    ''' until t1, ramps over NumericUpDown5 up to level NumericUpDown1, holds until t2, then ramps
    ''' back to 0 over the same span. For t1 = 480, t2 = 1200, ramp 30 and level 80, the points are
    ''' (0,0), (480,0), (510,80), (1200,80), (1230,0), (1440,0).
    ''' </summary>
    Private Sub DateTimePicker1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateTimePicker1.ValueChanged
        Dim n1, n2, t1, t2 As Integer
        If CheckBox6.Checked Then
            Chart1.Series("UART").Points.Clear()


            ' convert_time_int hands back its result through int_time. Read int_time right after
            ' each call, before the next call overwrites it.
            convert_time_int(DateTimePicker1.Text)
            t1 = int_time
            n1 = t1 + NumericUpDown5.Value
            ' Label33, Label8 and Label9 show t1, n1 and n2, so the computed breakpoints are
            ' visible next to the chart.
            Label33.Text = t1

            convert_time_int(DateTimePicker2.Text)
            t2 = int_time
            n2 = t2 + NumericUpDown5.Value


            ' The outer points at 0 and 1440 stretch the zero level across the whole axis.
            Chart1.Series("UART").Points.AddXY(0, 0)

            Chart1.Series("UART").Points.AddXY(t1, 0)

            Label8.Text = n1
            Chart1.Series("UART").Points.AddXY(n1, NumericUpDown1.Value)

            Chart1.Series("UART").Points.AddXY(t2, NumericUpDown1.Value)

            Label9.Text = n2
            Chart1.Series("UART").Points.AddXY(n2, 0)

            Chart1.Series("UART").Points.AddXY(1440, 0)


            ' The X axis runs 0–1440, with a minor grid every 180 and a major grid every 720,
            ' giving eight minor and two major bands. Y is a 0–100 percentage in steps of 20.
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
            Chart1.ChartAreas("ChartArea1").AxisX.MajorGrid.Interval = 720
            Chart1.ChartAreas("ChartArea1").AxisX.Title = " Day"
        End If
    End Sub

    Private Sub Label47_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label47.Click

    End Sub
    ''' <summary>
    ''' Shows the firmware form on any change of the box, checked or unchecked, but only once
    ''' Button39_Click has set ver to 1.
    ''' </summary>
    Private Sub VCheckBox2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VCheckBox2.CheckedChanged
        If ver = 1 Then

            firmware.Show()

        End If
    End Sub

    Private Sub VCheckBox4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Label14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Button33_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Menu_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs)

    End Sub

    ''' <summary>
    ''' Full connect handshake. Like the one above, it stops on an "Err" or unknown #89 reply. On
    ''' success it also reads the version with #88 and stores it in frmver. Any runtime error jumps
    ''' to Err_Handler.
    ''' </summary>
    Private Sub Button39_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
On Error GoTo Err_Handler  ' Set up an error handler

        RTB1.Text &= "Attempting to connect DrasaRex lamp" & Chr(13)
        RTB1.Refresh()
        connect()
        pause(500)

        write("#89" & Chr(13))
        If Not rx = "ABCDEFGH" And Not rx = "3ch" Then
            If rx = "Err" Then
                pause(200)
                write("#88" & Chr(13))
                RTB1.Text &= "Incorrect version of the firmware. Upgrade if possible: " & rx & Chr(13)
                RTB1.Refresh()
                disconnect()
                Exit Sub
            Else
                disconnect()
                RTB1.Text &= "Connection attempt failed." & Chr(13)
                RTB1.Refresh()
                Exit Sub
            End If
        Else : End If
        ' Of the two accepted replies, only "ABCDEFGH" gets into this branch. That reply sets ver
        ' = 1, which VCheckBox2 checks, and opens the firmware form.
        If Not rx = "3ch" Then
            ver = 1
            firmware.Show()
        End If


        pause(200)
        write("#88" & Chr(13))
        RTB1.Text &= "Attempting to connect the lamp has been completed successfully" & Chr(13) & "Firmware version: " & rx & Chr(13)
        ' Val keeps the leading number of the reply, so "2.1xyz" gives 2.1 and a non-numeric reply
        ' gives 0.
        frmver = Val(rx)
        RTB1.Refresh()
        pause(500)

        Exit Sub
' Shows the error text under the application title and disconnects. The Sub then ends, so no step
' of the handshake resumes after an error.
Err_Handler:
        ' Explain the error
        MsgBox(Err.Description, MsgBoxStyle.Critical, My.Application.Info.Title)
        disconnect()


    End Sub

    Private Sub GroupBox1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Writes 1 to address 2230 with #2. Button40 writes 0 to the same address, so the two buttons
    ''' set and clear it.
    ''' </summary>
    Private Sub Button39_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button39.Click
        write("#2" & Chr(13) & 2230 & Chr(13) & 1 & Chr(13))

    End Sub

    Private Sub Button40_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button40.Click
        write("#2" & Chr(13) & 2230 & Chr(13) & 0 & Chr(13))
    End Sub

    ''' <summary>
    ''' Redraws the spectrum with the same weights as the tab handler and also shows this slider's
    ''' raw value in Label1. Change both copies of the weights together, or the chart will differ
    ''' depending on which event drew it last.
    ''' </summary>
    Private Sub VTrackBar6_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VTrackBar6.ValueChanged
        Dim start As Integer = 0
        Dim n10g, n20g, n30g, n40g, n50g, n60g, n70g, n80g, n90g, n91g, n92g, n93g, n94g, n95g, n96g, n97g, n98g, n99g, n100g, n101g, n102g, n103g, n104g, n105g, n106g, n107g, nmax As Integer
        start = 0
        Label1.Text = VTrackBar6.Value
        Label1.Update()

        n10g = VTrackBar5.Value / 80
        n20g = VTrackBar5.Value / 20 + VTrackBar2.Value / 20
        n30g = VTrackBar5.Value / 3 + VTrackBar2.Value / 10
        n40g = VTrackBar5.Value / 20 + VTrackBar8.Value / 50 + VTrackBar2.Value / 5
        n50g = VTrackBar5.Value / 80 + VTrackBar8.Value / 20 + VTrackBar7.Value / 50 + VTrackBar2.Value / 2
        n60g = VTrackBar5.Value * 0 + VTrackBar8.Value + VTrackBar7.Value / 20 + VTrackBar10.Value / 200 + VTrackBar2.Value
        n70g = VTrackBar5.Value * 0 + VTrackBar8.Value / 20 + VTrackBar7.Value + VTrackBar10.Value / 80 + VTrackBar2.Value / 2
        n80g = VTrackBar5.Value * 0 + VTrackBar8.Value / 50 + VTrackBar7.Value / 20 + VTrackBar10.Value / 2 + VTrackBar2.Value / 2.8
        n90g = VTrackBar5.Value * 0 + VTrackBar7.Value / 50 + VTrackBar10.Value / 60 + VTrackBar2.Value / 3
        n91g = VTrackBar5.Value * 0 + VTrackBar10.Value / 200 + VTrackBar2.Value / 4
        n92g = VTrackBar5.Value * 0 + VTrackBar4.Value / 200 + VTrackBar10.Value / 400 + VTrackBar2.Value / 5
        n93g = VTrackBar5.Value * 0 + VTrackBar4.Value / 100 + VTrackBar2.Value / 4
        n94g = VTrackBar5.Value * 0 + VTrackBar4.Value / 20 + VTrackBar2.Value / 3
        n95g = VTrackBar5.Value * 0 + VTrackBar4.Value / 1.7 + VTrackBar2.Value / 2.7
        n96g = VTrackBar5.Value * 0 + VTrackBar4.Value / 20 + VTrackBar2.Value / 2.4
        n97g = VTrackBar5.Value * 0 + VTrackBar4.Value / 100 + VTrackBar2.Value / 2
        n98g = VTrackBar5.Value * 0 + VTrackBar2.Value / 1.9
        n99g = VTrackBar5.Value * 0 + VTrackBar2.Value / 1.8
        n100g = VTrackBar5.Value * 0 + VTrackBar2.Value / 1.75
        n101g = VTrackBar5.Value * 0 + VTrackBar9.Value / 100 + VTrackBar2.Value / 1.8
        n102g = VTrackBar5.Value * 0 + VTrackBar9.Value / 40 + VTrackBar2.Value / 1.9
        ' VTrackBar6 enters only the points from 610 to 650, and peaks at 630 with half its value.
        n103g = VTrackBar5.Value * 0 + VTrackBar9.Value / 2.4 + VTrackBar6.Value / 100 + VTrackBar2.Value / 2.2
        n104g = VTrackBar5.Value * 0 + VTrackBar9.Value / 40 + VTrackBar6.Value / 40 + VTrackBar2.Value / 2.9
        n105g = VTrackBar5.Value * 0 + VTrackBar9.Value / 100 + VTrackBar6.Value / 2 + VTrackBar2.Value / 4
        n106g = VTrackBar5.Value * 0 + VTrackBar6.Value / 40 + VTrackBar2.Value / 6
        n107g = VTrackBar5.Value * 0 + VTrackBar6.Value / 100 + VTrackBar2.Value / 15
        nmax = start
        If nmax < n10g Then
            nmax = n10g
        End If
        If nmax < n20g Then
            nmax = n20g
        End If

        If nmax < n30g Then
            nmax = n30g
        End If

        If nmax < n40g Then
            nmax = n40g
        End If

        If nmax < n50g Then
            nmax = n50g
        End If
        If nmax < n60g Then
            nmax = n60g
        End If

        If nmax < n70g Then
            nmax = n70g
        End If

        If nmax < n80g Then
            nmax = n80g
        End If

        If nmax < n90g Then
            nmax = n90g
        End If
        If nmax < n91g Then
            nmax = n91g
        End If

        If nmax < n92g Then
            nmax = n92g
        End If

        If nmax < n93g Then
            nmax = n93g
        End If

        If nmax < n94g Then
            nmax = n94g
        End If
        If nmax < n95g Then
            nmax = n95g
        End If

        If nmax < n96g Then
            nmax = n96g
        End If

        If nmax < n97g Then
            nmax = n97g
        End If

        If nmax < n98g Then
            nmax = n98g
        End If
        If nmax < n99g Then
            nmax = n99g
        End If

        If nmax < n100g Then
            nmax = n100g
        End If

        If nmax < n101g Then
            nmax = n101g
        End If

        If nmax < n102g Then
            nmax = n102g
        End If
        If nmax < n103g Then
            nmax = n103g
        End If

        If nmax < n104g Then
            nmax = n104g
        End If

        If nmax < n105g Then
            nmax = n105g
        End If

        If nmax < n106g Then
            nmax = n106g
        End If
        If nmax < n107g Then
            nmax = n107g
        End If

        Chart3.Series("spektrum").Points.Clear()

        Chart3.Series("spektrum").Points.AddXY(390, 0)


        Chart3.Series("spektrum").Points.AddXY(400, n10g)
        Chart3.Series("spektrum").Points.AddXY(410, n20g)
        Chart3.Series("spektrum").Points.AddXY(420, n30g)
        Chart3.Series("spektrum").Points.AddXY(430, n40g)
        Chart3.Series("spektrum").Points.AddXY(440, n50g)

        Chart3.Series("spektrum").Points.AddXY(450, n60g)
        Chart3.Series("spektrum").Points.AddXY(465, n70g)
        Chart3.Series("spektrum").Points.AddXY(475, n80g)
        Chart3.Series("spektrum").Points.AddXY(480, n90g)
        Chart3.Series("spektrum").Points.AddXY(490, n91g)
        Chart3.Series("spektrum").Points.AddXY(500, n92g)
        Chart3.Series("spektrum").Points.AddXY(510, n93g)
        Chart3.Series("spektrum").Points.AddXY(520, n94g)
        Chart3.Series("spektrum").Points.AddXY(530, n95g)
        Chart3.Series("spektrum").Points.AddXY(540, n96g)
        Chart3.Series("spektrum").Points.AddXY(550, n97g)
        Chart3.Series("spektrum").Points.AddXY(560, n98g)
        Chart3.Series("spektrum").Points.AddXY(570, n99g)
        Chart3.Series("spektrum").Points.AddXY(580, n100g)
        Chart3.Series("spektrum").Points.AddXY(590, n101g)
        Chart3.Series("spektrum").Points.AddXY(600, n102g)
        Chart3.Series("spektrum").Points.AddXY(610, n103g)
        Chart3.Series("spektrum").Points.AddXY(620, n104g)
        Chart3.Series("spektrum").Points.AddXY(630, n105g)
        Chart3.Series("spektrum").Points.AddXY(640, n106g)
        Chart3.Series("spektrum").Points.AddXY(650, n107g)

        Chart3.Series("spektrum").Points.AddXY(660, 0)
        Chart3.ChartAreas("ChartArea1").AxisX.Minimum = 390
        Chart3.ChartAreas("ChartArea1").AxisX.Maximum = 660
        Chart3.ChartAreas("ChartArea1").AxisY.Minimum = 0
        ' Same headroom rule: the Y maximum is 10 above the largest point.
        Chart3.ChartAreas("ChartArea1").AxisY.Maximum = 10 + nmax
    End Sub

    ''' <summary>
    ''' Sends only on or off: any value above 0 writes 255 to address 916, and 0 writes 0, so the
    ''' device never sees in-between slider positions. Nothing is sent while the port is closed, but
    ''' the chart redraw still runs.
    ''' </summary>
    Private Sub VTrackBar4_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VTrackBar4.ValueChanged
        If SerialPort1.IsOpen = True Then
            If VTrackBar4.Value > 0 Then
                Label14.Text = "On"
                write("#2" & Chr(13) & 916 & Chr(13) & 255 & Chr(13))

            Else
                Label14.Text = "Off"
                write("#2" & Chr(13) & 916 & Chr(13) & 0 & Chr(13))
            End If
            Label14.Update()
        End If
        ' The switch takes part in the spectrum, so the chart is redrawn as VTrackBar5 draws it.
        VTrackBar5_ValueChanged(sender, e)
    End Sub

    ''' <summary>
    ''' Same on/off scheme as VTrackBar4, for address 908 with Label16. The redraw runs whether or
    ''' not the port is open.
    ''' </summary>
    Private Sub VTrackBar9_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VTrackBar9.ValueChanged
        If SerialPort1.IsOpen = True Then
            If VTrackBar9.Value > 0 Then
                Label16.Text = "On"
                write("#2" & Chr(13) & 908 & Chr(13) & 255 & Chr(13))

            Else
                Label16.Text = "Off"
                write("#2" & Chr(13) & 908 & Chr(13) & 0 & Chr(13))
            End If
            Label16.Update()
        End If
        VTrackBar5_ValueChanged(sender, e)
    End Sub
End Class
