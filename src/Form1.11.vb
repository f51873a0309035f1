' Event handlers on Form1 that reset sliders, exchange timer settings with the lamp, draw two
' charts and upload a firmware image over SerialPort1. Settings go out through write as "#1" or
' "#2" frames, with each field ended by a carriage return. Replies are taken from rx once write
' returns. Times pass between text and integers through convert_time_int and convert_int_time,
' which return their results in the shared int_time and str_time, so each result must be read
' before the next call. The firmware upload pads the file into a buffer and then sends it as
' numbered 128-byte packets, each of which must be answered with 6. Option Compare Text makes
' every string comparison in this file case-insensitive.
Option Compare Text

Imports System
Imports System.IO.Ports
Imports System.Drawing
Imports System.Drawing.Printing
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.Runtime.InteropServices.Marshal

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds the path of the firmware image. VButton1_Click_1 reads it straight after open_flash
    ''' and opens it with FileMode.Open, so by then it must name an existing, readable file.
    ''' </summary>
    Public str_filename As String

    ''' <summary>
    ''' A second progress bar that moves in step with VProgressBar1 during the upload. It is given
    ''' the same 0 to pointer range and is set back to 0 when the upload finishes.
    ''' </summary>
    Friend WithEvents VProgressBar1a As VIBlend.WinForms.Controls.vProgressBar

    ''' <summary>
    ''' Runs on Button74's click. It sets eight trackbars to 0 and their labels to the text "0",
    ''' because the Integer 0 is converted implicitly. The Update calls repaint the controls at once
    ''' rather than waiting for the next pass of the message loop.
    ''' </summary>
    Private Sub Button42_Click(sender As System.Object, e As System.EventArgs) Handles Button74.Click
        Label1.Text = 0
        VTrackBar6.Value = 0
        Label1.Update()
        VTrackBar6.Update()
        Label14.Text = 0
        VTrackBar4.Value = 0
        Label14.Update()
        VTrackBar4.Update()
        Label16.Text = 0
        VTrackBar9.Value = 0
        Label16.Update()
        VTrackBar9.Update()
        Label23.Text = 0
        VTrackBar5.Value = 0
        Label23.Update()
        VTrackBar5.Update()

        Label38.Text = 0
        VTrackBar2.Value = 0
        Label23.Update()
        VTrackBar5.Update()

        Label40.Text = 0
        VTrackBar7.Value = 0
        Label23.Update()
        VTrackBar5.Update()

        Label43.Text = 0
        VTrackBar8.Value = 0
        Label43.Update()
        VTrackBar8.Update()

        Label37.Text = 0
        VTrackBar10.Value = 0
        Label23.Update()
        VTrackBar5.Update()
    End Sub

    ''' <summary>
    ''' Sends a "#1" request for number 4 and then reads rx as it stands. Val returns 0 for text
    ''' that has no leading number, so an empty reply reaches convert_int_time as 0.
    ''' </summary>
    Private Sub Button63_Click(sender As System.Object, e As System.EventArgs) Handles Button63.Click
        statustx()
        write("#1" & Chr(&HD) & 4 & Chr(&HD))
        Dim i As Integer
        Dim a As String
        Dim b As String
        Dim c As String
        i = Val(rx)
        convert_int_time(i)
        b = str_time
        ' Rebuilds list entry 0 as "01", three spaces, the time text T, three spaces and the last
        ' 53 characters of the old entry, giving "01   T   " followed by those characters. Item(0)
        ' throws if the list is empty, and Strings.Right returns the whole entry if it is shorter
        ' than 53 characters.
        a = ListBox1.Items.Item(0)
        c = Strings.Right(a, 53)
        a = Format(1, "00") & Chr(&H20) & Chr(&H20) & Chr(&H20)
        a = a & b & Chr(&H20) & Chr(&H20) & Chr(&H20) & c
        ListBox1.Items.Item(0) = a
    End Sub

    Private Sub Label92_Click(sender As System.Object, e As System.EventArgs) Handles Label92.Click

    End Sub

    ''' <summary>
    ''' convert_time_int must run just before each write, because both frames read the shared
    ''' int_time. RTB1 is overwritten with the two values joined without a separator, for example
    ''' "on:480off:1200". The frame for 994 carries 1 or 0 according to CheckBox9.
    ''' </summary>
    Private Sub Button64_Click(sender As System.Object, e As System.EventArgs) Handles Button64.Click
        convert_time_int(DateTimePicker10.Text)
        write("#2" & Chr(&HD) & 996 & Chr(&HD) & int_time & Chr(&HD))
        RTB1.Text = "on:" & int_time
        convert_time_int(DateTimePicker11.Text)
        write("#2" & Chr(&HD) & 998 & Chr(&HD) & int_time & Chr(&HD))
        RTB1.Text = RTB1.Text & "off:" & int_time
        If CheckBox9.Checked = True Then
            write("#2" & Chr(&HD) & "994" & Chr(&HD) & "1" & Chr(&HD))
        Else
            write("#2" & Chr(&HD) & "994" & Chr(&HD) & "0" & Chr(&HD))
        End If
    End Sub

    ''' <summary>
    ''' Reads back 996, 998 and 994 with "#1" frames. Each Val(rx) must follow its own write,
    ''' because the next request leaves a new reply in rx. Only a reply that Val turns into exactly
    ''' 1 checks CheckBox9; any other value, including an empty reply, unchecks it.
    ''' </summary>
    Private Sub Button65_Click(sender As System.Object, e As System.EventArgs) Handles Button65.Click
        write("#1" & Chr(&HD) & 996 & Chr(&HD))
        Dim i As Integer
        i = Val(rx)
        convert_int_time(i)
        DateTimePicker10.Text = str_time

        write("#1" & Chr(&HD) & 998 & Chr(&HD))
        i = Val(rx)
        convert_int_time(i)
        DateTimePicker11.Text = str_time

        write("#1" & Chr(&HD) & 994 & Chr(&HD))
        i = Val(rx)
        If i = 1 Then
            CheckBox9.Checked = True
        Else
            CheckBox9.Checked = False
        End If
        CheckBox9.Update()
    End Sub

    ''' <summary>
    ''' Connects, waits with pause(500) and pause(200), sends "#88", and then sends "#2" frames that
    ''' set numbers 1 and 2 to 0. The completion message is logged without reading any reply.
    ''' </summary>
    Private Sub Button66_Click(sender As System.Object, e As System.EventArgs)
        RTB1.Text = RTB1.Text & "Attempting to emergency connect DrasaRex lamp and deleting memory!" & Chr(&HD)
        RTB1.Refresh()
        connect()
        pause(500)
        pause(200)
        write("#88" & Chr(&HD))
        RTB1.Text = RTB1.Text & "Emergency connect the lamp has been completed successfully" & Chr(&HD)
        RTB1.Refresh()
        pause(500)
        write("#2" & Chr(&HD) & 1 & Chr(&HD) & 0 & Chr(&HD))

        write("#2" & Chr(&HD) & 2 & Chr(&HD) & 0 & Chr(&HD))
    End Sub

    Private Sub Chart4_Click(sender As System.Object, e As System.EventArgs) Handles Chart4.Click

    End Sub

    ''' <summary>
    ''' Builds an estimated output curve on Chart4 from seven NumericUpDown inputs. The value at
    ''' each point from 400 to 650 is a weighted sum of the inputs.
    ''' </summary>
    Private Sub Button60_Click(sender As System.Object, e As System.EventArgs) Handles Button60.Click

        ' max starts at 0, so the top of the Y axis is never below 10, even when every sum is 0 or
        ' negative.
        Dim max As Integer = 0
        ' CInt rounds to the nearest integer, with ties going to the even number. NumericUpDown10
        ' at 100 gives 100/80 = 1.25, which becomes 1, and at 120 gives 1.5, which becomes 2.
        Dim v400 As Integer = CInt(NumericUpDown10.Value / 80)
        Dim v410 As Integer = CInt(NumericUpDown10.Value / 20 + NumericUpDown4.Value / 20)
        Dim v420 As Integer = CInt(NumericUpDown10.Value / 3 + NumericUpDown4.Value / 10)
        Dim v430 As Integer = CInt(NumericUpDown10.Value / 20 + NumericUpDown6.Value / 50 + NumericUpDown4.Value / 5)
        Dim v440 As Integer = CInt(NumericUpDown10.Value / 80 + NumericUpDown6.Value / 20 + NumericUpDown9.Value / 50 + NumericUpDown4.Value / 2)

        ' The "* 0" terms add nothing, so from 450 upward NumericUpDown10 has no effect. With
        ' NumericUpDown4 at 100 and every other input at 0, v450 is 100, v580 is CInt(57.14) = 57
        ' and v650 is CInt(6.67) = 7, so max ends up as 100.
        Dim v450 As Integer = CInt(NumericUpDown10.Value * 0 + NumericUpDown6.Value + NumericUpDown9.Value / 20 + NumericUpDown8.Value / 200 + NumericUpDown4.Value)

        Dim v465 As Integer = CInt(NumericUpDown10.Value * 0 + NumericUpDown6.Value / 20 + NumericUpDown9.Value + NumericUpDown8.Value / 80 + NumericUpDown4.Value / 2)
        Dim v475 As Integer = CInt(NumericUpDown10.Value * 0 + NumericUpDown6.Value / 50 + NumericUpDown9.Value / 20 + NumericUpDown8.Value / 2 + NumericUpDown4.Value / 2.8)
        Dim v480 As Integer = CInt(NumericUpDown10.Value * 0 + NumericUpDown9.Value / 50 + NumericUpDown8.Value / 60 + NumericUpDown4.Value / 3)
        Dim v490 As Integer = CInt(NumericUpDown10.Value * 0 + NumericUpDown8.Value / 200 + NumericUpDown4.Value / 4)
        Dim v500 As Integer = CInt(NumericUpDown10.Value * 0 + NumericUpDown12.Value / 200 + NumericUpDown8.Value / 400 + NumericUpDown4.Value / 5)
        Dim v510 As Integer = CInt(NumericUpDown10.Value * 0 + NumericUpDown12.Value / 100 + NumericUpDown4.Value / 4)
        Dim v520 As Integer = CInt(NumericUpDown10.Value * 0 + NumericUpDown12.Value / 20 + NumericUpDown4.Value / 3)
        Dim v530 As Integer = CInt(NumericUpDown10.Value * 0 + NumericUpDown12.Value / 1.7 + NumericUpDown4.Value / 2.7)
        Dim v540 As Integer = CInt(NumericUpDown10.Value * 0 + NumericUpDown12.Value / 20 + NumericUpDown4.Value / 2.4)
        Dim v550 As Integer = CInt(NumericUpDown10.Value * 0 + NumericUpDown12.Value / 100 + NumericUpDown4.Value / 2)
        Dim v560 As Integer = CInt(NumericUpDown10.Value * 0 + NumericUpDown4.Value / 1.9)
        Dim v570 As Integer = CInt(NumericUpDown10.Value * 0 + NumericUpDown4.Value / 1.8)
        Dim v580 As Integer = CInt(NumericUpDown10.Value * 0 + NumericUpDown4.Value / 1.75)

        Dim v590 As Integer = CInt(NumericUpDown10.Value * 0 + NumericUpDown11.Value / 100 + NumericUpDown4.Value / 1.8)
        Dim v600 As Integer = CInt(NumericUpDown10.Value * 0 + NumericUpDown11.Value / 40 + NumericUpDown4.Value / 1.9)
        Dim v610 As Integer = CInt(NumericUpDown10.Value * 0 + NumericUpDown11.Value / 2.4 + NumericUpDown13.Value / 100 + NumericUpDown4.Value / 2.2)
        Dim v620 As Integer = CInt(NumericUpDown10.Value * 0 + NumericUpDown11.Value / 40 + NumericUpDown13.Value / 40 + NumericUpDown4.Value / 2.9)
        Dim v630 As Integer = CInt(NumericUpDown10.Value * 0 + NumericUpDown11.Value / 100 + NumericUpDown13.Value / 2 + NumericUpDown4.Value / 4)
        Dim v640 As Integer = CInt(NumericUpDown10.Value * 0 + NumericUpDown11.Value / 40 + NumericUpDown4.Value / 6)
        Dim v650 As Integer = CInt(NumericUpDown10.Value * 0 + NumericUpDown11.Value / 100 + NumericUpDown4.Value / 15)
        ' Takes a running maximum over all 26 sums; it sets the top of the Y axis below.
        If max < v400 Then max = v400
        If max < v410 Then max = v410
        If max < v420 Then max = v420
        If max < v430 Then max = v430
        If max < v440 Then max = v440
        If max < v450 Then max = v450
        If max < v465 Then max = v465
        If max < v475 Then max = v475
        If max < v480 Then max = v480
        If max < v490 Then max = v490
        If max < v500 Then max = v500
        If max < v510 Then max = v510
        If max < v520 Then max = v520
        If max < v530 Then max = v530
        If max < v540 Then max = v540
        If max < v550 Then max = v550
        If max < v560 Then max = v560
        If max < v570 Then max = v570
        If max < v580 Then max = v580
        If max < v590 Then max = v590
        If max < v600 Then max = v600
        If max < v610 Then max = v610
        If max < v620 Then max = v620
        If max < v630 Then max = v630
        If max < v640 Then max = v640
        If max < v650 Then max = v650
        ' Clearing first stops repeated clicks from piling up points. The series "spektrum" and
        ' the area "ChartArea1" must exist on Chart4, or the indexers throw.
        Chart4.Series.Item("spektrum").Points.Clear()

        ' The zero points at 390 and 660 bring the curve down to the baseline at both ends,
        ' matching the fixed X range set below. Points are added in increasing X order, and the
        ' spacing changes to 15 and 10 around 465.
        Chart4.Series.Item("spektrum").Points.AddXY(390, 0)
        Chart4.Series.Item("spektrum").Points.AddXY(400, v400)
        Chart4.Series.Item("spektrum").Points.AddXY(410, v410)
        Chart4.Series.Item("spektrum").Points.AddXY(420, v420)
        Chart4.Series.Item("spektrum").Points.AddXY(430, v430)
        Chart4.Series.Item("spektrum").Points.AddXY(440, v440)
        Chart4.Series.Item("spektrum").Points.AddXY(450, v450)
        Chart4.Series.Item("spektrum").Points.AddXY(465, v465)
        Chart4.Series.Item("spektrum").Points.AddXY(475, v475)
        Chart4.Series.Item("spektrum").Points.AddXY(480, v480)
        Chart4.Series.Item("spektrum").Points.AddXY(490, v490)
        Chart4.Series.Item("spektrum").Points.AddXY(500, v500)
        Chart4.Series.Item("spektrum").Points.AddXY(510, v510)
        Chart4.Series.Item("spektrum").Points.AddXY(520, v520)
        Chart4.Series.Item("spektrum").Points.AddXY(530, v530)
        Chart4.Series.Item("spektrum").Points.AddXY(540, v540)
        Chart4.Series.Item("spektrum").Points.AddXY(550, v550)
        Chart4.Series.Item("spektrum").Points.AddXY(560, v560)
        Chart4.Series.Item("spektrum").Points.AddXY(570, v570)
        Chart4.Series.Item("spektrum").Points.AddXY(580, v580)
        Chart4.Series.Item("spektrum").Points.AddXY(590, v590)
        Chart4.Series.Item("spektrum").Points.AddXY(600, v600)
        Chart4.Series.Item("spektrum").Points.AddXY(610, v610)
        Chart4.Series.Item("spektrum").Points.AddXY(620, v620)
        Chart4.Series.Item("spektrum").Points.AddXY(630, v630)
        Chart4.Series.Item("spektrum").Points.AddXY(640, v640)
        Chart4.Series.Item("spektrum").Points.AddXY(650, v650)
        Chart4.Series.Item("spektrum").Points.AddXY(660, 0)
        Chart4.ChartAreas("ChartArea1").AxisX.Minimum = 390
        Chart4.ChartAreas("ChartArea1").AxisX.Maximum = 660
        Chart4.ChartAreas("ChartArea1").AxisY.Minimum = 0
        ' In the example above, the Y axis runs from 0 to 110.
        Chart4.ChartAreas("ChartArea1").AxisY.Maximum = 10 + max
    End Sub

    Private Sub CheckBox10_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox10.CheckedChanged

    End Sub

    Private Sub CheckBox11_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox11.CheckedChanged

    End Sub

    Private Sub CheckBox12_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox12.CheckedChanged

    End Sub

    Private Sub GroupBox21_Enter(sender As Object, e As EventArgs) Handles GroupBox21.Enter

    End Sub

    Private Sub CheckBox13_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox13.CheckedChanged

    End Sub

    Private Sub CheckBox14_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox14.CheckedChanged

    End Sub

    Private Sub CheckBox15_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox15.CheckedChanged

    End Sub

    Private Sub CheckBox16_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox16.CheckedChanged

    End Sub

    Private Sub CheckBox17_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox17.CheckedChanged

    End Sub

    Private Sub Button61_Click(sender As Object, e As EventArgs)

    End Sub


    Sub Button61_Click_1(sender As System.Object, e As System.EventArgs)

    End Sub

    Private Sub Button67_Click_1(sender As Object, e As EventArgs)

    End Sub

    Private Sub VButton1_Click_1(sender As System.Object, e As System.EventArgs) Handles VButton1.Click
        RTB1.Text = RTB1.Text & "Choose firmware file for uploading... " & Chr(&HD)
        RTB1.Refresh()
        Label89.Text = " Firmware upgrade progress bar..."
        Label89.Update()
        ' The upload continues only when str_filename holds a name after open_flash.
        open_flash()
        If str_filename = "" Then
            RTB1.Text = RTB1.Text & "Cancelled." & Chr(&HD)
            RTB1.Refresh()
        Else
            Dim checksum As Integer
            Dim packet_end As Integer
            Dim br As System.IO.BinaryReader

            Dim output() As Byte
            Dim temp() As Byte
            Dim packet_start As Integer
            Dim reply As Object
            Dim pointer, i As Integer
            Dim send_byte As Byte
            Dim packet_no As Integer

            Dim extrabytes, leftbytes As Integer
            Dim temp_byte() As Byte
            Dim myStream As New System.IO.FileStream(str_filename, IO.FileMode.Open, System.IO.FileAccess.Read)
            br = New System.IO.BinaryReader(myStream)
            ' The whole image is held in output, which has room for the file plus its padding.
            ReDim output(0 To br.BaseStream.Length + 128)

            RTB1.Text = RTB1.Text & "Firmware image choosed. CRC calculating..." & Chr(&HD)
            RTB1.Refresh()
            ' Copies the file byte by byte. After the loop, i equals the file length, and that
            ' length becomes pointer.
            For i = 0 To br.BaseStream.Length - 1
                output(i) = br.ReadByte
            Next
            pointer = i
            br.Close()
            ' CInt rounds the packet count to the nearest integer, which can round up. A 300-byte
            ' file gives 2.34, so 2 packets with 44 extra bytes. A 350-byte file gives 2.73, so 3,
            ' which makes extrabytes -34; the correction below turns that into 2 packets with 94
            ' extra bytes.
            packet_no = CInt(pointer / 128)
            extrabytes = pointer - packet_no * 128
            If extrabytes < 0 Then
                packet_no = packet_no - 1
                extrabytes = pointer - packet_no * 128
            End If
            ' The 300-byte file gets 84 bytes of padding and the 350-byte file gets 34, so both
            ' reach 384. A 256-byte file has extrabytes 0, so leftbytes is 128 and a whole packet
            ' of &H1A is added, making 384 bytes in all.
            leftbytes = 128 - extrabytes
            ' The loop is inclusive, so it writes leftbytes + 1 bytes. The last index, pointer +
            ' leftbytes, is at most length + 128, which is the top index of output. That final
            ' byte lies past the padded end and is never sent.
            For i = pointer To pointer + leftbytes
                output(i) = &H1A
            Next i
            ' After padding, pointer is a multiple of 128, so packet_no is exactly pointer / 128.
            packet_no = CInt((pointer + leftbytes) / 128)
            pointer = pointer + leftbytes
            VProgressBar1.Minimum = 0
            VProgressBar1.Maximum = pointer
            VProgressBar1a.Minimum = 0
            VProgressBar1a.Maximum = pointer

            Dim packet_byte As Byte, packet_index As Integer, acked As Byte
            packet_byte = 0
            packet_index = 0
            acked = 1
            RTB1.Text = RTB1.Text & "Temporary memory preparing... " & Chr(&HD)
            RTB1.Refresh()
            ' Sends "{" repeatedly until at least one byte is waiting to be read.
            Do
                SerialPort1.Write("{")
            Loop Until SerialPort1.BytesToRead > 0
            ' Reads and discards bytes until &H15 arrives. This ReadByte is not inside a Try, so a
            ' TimeoutException here is not caught in this method.
            Do
            Loop Until SerialPort1.ReadByte = &H15
            ' The first &H1 header is sent here, which is why the loop sends &H1 only when
            ' packet_index is above 1.
            SerialPort1.Write(Chr(&H1))
            ' packet_byte is the one-byte packet number sent on the wire, starting at 1.
            ' packet_index counts packets against packet_no. acked stays 0 on the first pass so
            ' packet 1 is not skipped.
            acked = 0
            packet_byte = 1
            packet_index = 1
            Do While (True)
                ' Both counters move on only after an ACK, which sets acked. packet_byte goes on
                ' from 255 to 0.
                If acked = 1 Then
                    packet_byte = (packet_byte + 1) Mod 256
                    packet_index = packet_index + 1
                End If
                If packet_index > 1 And packet_index <= packet_no Then
                    SerialPort1.Write(Chr(&H1))
                End If
                ' After the last packet, this sends &H4, waits with pause(5000), sends a "#2"
                ' frame that sets number 2 to 1, and returns. On this path SerialPort1 is left
                ' open, because the Close below runs only when the loop is left.
                If packet_index > packet_no Then

                    SerialPort1.Write(Chr(&H4))
                    RTB1.Text = RTB1.Text + "Saving configuration..." & Chr(&HD)
                    RTB1.Refresh()
                    Call pause(5000)
                    write("#2" & Chr(&HD) & 2 & Chr(&HD) & 1 & Chr(&HD))
                    RTB1.Text = RTB1.Text & "Firmware updated" & Chr(&HD)
                    VProgressBar1.Value = 0
                    VProgressBar1.Refresh()
                    VProgressBar1a.Value = 0
                    VProgressBar1a.Refresh()
                    Exit Sub
                End If
                temp_byte = New Byte(0 To 0) {}
                temp_byte(0) = packet_byte
                SerialPort1.Write(temp_byte, 0, 1) 'package number
                ' Packet k carries bytes (k-1)*128 through k*128-1 of output; packet 3, for
                ' example, sends bytes 256 to 383.
                packet_end = packet_index * 128
                packet_start = packet_end - 128
                ' Sends 255 minus the packet number: packet_byte 3 gives 252, and packet_byte 0
                ' gives 255.
                send_byte = 255 - packet_byte
                temp_byte = New Byte(0 To 0) {}
                temp_byte(0) = send_byte
                SerialPort1.Write(temp_byte, 0, 1) 'send complement
                send_byte = 0
                checksum = 0

                ' Writes one byte at a time. The progress bars show i, which reaches pointer - 1
                ' on the last byte, one below Maximum.
                For i = packet_start To packet_end - 1
                    temp_byte = New Byte(0 To 0) {}
                    temp_byte(0) = output(i)
                    SerialPort1.Write(temp_byte, 0, 1)  'send byte
                    ' checksum is an Integer, so the largest possible packet sum, 128 × 255 =
                    ' 32640, cannot overflow it.
                    checksum = checksum + output(i)
                    VProgressBar1.Value = i
                    VProgressBar1.Update()
                    VProgressBar1a.Value = i
                    VProgressBar1a.Update()
                Next
                ' checksum is the plain sum of the packet bytes, and temp(0) is its low byte, so the
                ' byte sent is the sum mod 256. For a sum of 1000 the byte sent is 232.
                temp = BitConverter.GetBytes(checksum)
                temp_byte = New Byte(0 To 0) {}
                temp_byte(0) = temp(0)
                SerialPort1.Write(temp_byte, 0, 1) 'send crc
                checksum = 0
                ' This waits for the lamp's reply to the packet no longer than ReadTimeout; no
                ' reply by then counts as -1.
                Try
                    reply = SerialPort1.ReadByte
                Catch ex As TimeoutException
                    reply = -1
                End Try
                ' reply is compared with 6 through late binding. Only 6 moves the upload on to the
                ' next packet. Any other byte, or -1 after a timeout, leaves the loop, and the
                ' packet is not sent again.
                If reply = 6 Then
                    acked = 1
                Else
                    Exit Do
                End If
            Loop
            ' Reached only when a packet gets a reply other than 6. The log shows the packet
            ' number that was sent, the packet count reached and the reply, and then SerialPort1
            ' is closed and disposed.
            RTB1.Text = RTB1.Text & packet_byte & " " & packet_index & " " & reply & " CRC ERROR" & Chr(&HD)
            SerialPort1.Close()
            SerialPort1.Dispose()
        End If
    End Sub

    Private Sub Button68_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub Button67_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub Button69_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub Button67_Click_2(sender As System.Object, e As System.EventArgs)

    End Sub

    Private Sub GroupBox3_Enter(sender As Object, e As EventArgs) Handles GroupBox3.Enter

    End Sub

    Private Sub VTabPage2_Paint(sender As Object, e As PaintEventArgs)

    End Sub

    Private Sub StatusStrip1_ItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles StatusStrip1.ItemClicked

    End Sub

    Private Sub PictureBox6_Click(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' Runs when either DateTimePicker12 or DateTimePicker13 changes. Setting
    ''' DateTimePicker13.Value raises ValueChanged again, so the handler runs once more inside
    ''' itself. On that inner pass the dates are equal, so it draws the chart, and the outer call
    ''' then draws it a second time.
    ''' </summary>
    Private Sub DateTimePicker12_ValueChanged(sender As System.Object, e As System.EventArgs) Handles DateTimePicker12.ValueChanged, DateTimePicker13.ValueChanged
        If DateTimePicker13.Value < DateTimePicker12.Value Then
            DateTimePicker13.Value = DateTimePicker12.Value
        End If
        ' The four series are redrawn only while CheckBox8 is checked; otherwise they keep their
        ' last points.
        If CheckBox8.Checked = True Then
            Dim start_time, start_time2, start_hour, start_hour2, end_hour2, end_time, end_time2, end_hour As Integer
            Chart1.Series.Item("T5").Points.Clear()
            Chart1.Series.Item("T5_2").Points.Clear()
            Chart1.Series.Item("T5_3").Points.Clear()
            Chart1.Series.Item("T5_4").Points.Clear()
            ' Each convert_time_int call overwrites int_time, so each value is copied into its own
            ' local before the next conversion.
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
            ' Each series forms a step: 0 until the start, 100 from start to end, then 0 again up
            ' to 1440. For a start of 480 and an end of 1200 the points are (0,0), (480,0),
            ' (480,100), (1200,100), (1200,0) and (1440,0). Points are added in this fixed order,
            ' so an end earlier than its start makes the line double back. Only the 12/13 pair is
            ' kept in order above.
            Chart1.Series.Item("T5").Points.AddXY(0, 0)
            Chart1.Series.Item("T5").Points.AddXY(start_time, 0)
            Chart1.Series.Item("T5").Points.AddXY(start_time, 100)
            Chart1.Series.Item("T5").Points.AddXY(end_time, 100)
            Chart1.Series.Item("T5").Points.AddXY(end_time, 0)
            Chart1.Series.Item("T5").Points.AddXY(1440, 0)

            Chart1.Series.Item("T5_3").Points.AddXY(0, 0)
            Chart1.Series.Item("T5_3").Points.AddXY(start_time2, 0)
            Chart1.Series.Item("T5_3").Points.AddXY(start_time2, 100)
            Chart1.Series.Item("T5_3").Points.AddXY(end_time2, 100)
            Chart1.Series.Item("T5_3").Points.AddXY(end_time2, 0)
            Chart1.Series.Item("T5_3").Points.AddXY(1440, 0)

            ' T5_2 uses pickers 24 and 25, and T5_4 uses pickers 26 and 27, while T5 and T5_3 use
            ' pickers 8/9 and 12/13.
            Chart1.Series.Item("T5_2").Points.AddXY(0, 0)
            Chart1.Series.Item("T5_2").Points.AddXY(start_hour, 0)
            Chart1.Series.Item("T5_2").Points.AddXY(start_hour, 100)
            Chart1.Series.Item("T5_2").Points.AddXY(end_hour, 100)
            Chart1.Series.Item("T5_2").Points.AddXY(end_hour, 0)
            Chart1.Series.Item("T5_2").Points.AddXY(1440, 0)

            Chart1.Series.Item("T5_4").Points.AddXY(0, 0)
            Chart1.Series.Item("T5_4").Points.AddXY(start_hour2, 0)
            Chart1.Series.Item("T5_4").Points.AddXY(start_hour2, 100)
            Chart1.Series.Item("T5_4").Points.AddXY(end_hour2, 100)
            Chart1.Series.Item("T5_4").Points.AddXY(end_hour2, 0)
            Chart1.Series.Item("T5_4").Points.AddXY(1440, 0)
            ' The line type joins the points with straight segments, so each pair of points with
            ' the same X draws a vertical edge.
            Chart1.Series.Item("T5").ChartType = DataVisualization.Charting.SeriesChartType.Line
            Chart1.Series.Item("T5_2").ChartType = DataVisualization.Charting.SeriesChartType.Line
            Chart1.Series.Item("T5_3").ChartType = DataVisualization.Charting.SeriesChartType.Line
            Chart1.Series.Item("T5_4").ChartType = DataVisualization.Charting.SeriesChartType.Line
        End If
    End Sub
End Class
