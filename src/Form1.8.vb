' Handles the form's controls that exchange values with a lamp through the shared write routine: a
' "#1", address frame asks for a value that the code then takes from rx, and a "#2", address,
' value frame stores one. A PAR scenario travels as comma-separated numbers in RichTextBox1. It is
' read from the lamp at addresses 32 to 832, saved to or loaded from a .pss file as RTF, sent back
' to address 32 + 2k, and shown as 40 fixed-column rows in ListBox3 that other handlers parse by
' character position. Eight sliders push channel values to addresses 950 to 964 only while the
' port is open and CheckBox3 is checked, and CheckBox3 and Button99 set address 970 to 1 or 0.
' Button55 exports only when address 948 reads 0, the value Button53 writes after an upload, and
' VCheckBox7 is raised while a scenario is loaded or being exported. Seven adjustment values at
' 972 to 984 are written and read back, with readings above 65500 taken as negative.
Option Compare Text
Imports VIBlend.WinForms.Controls
Imports VIBlend.Utilities
Imports VIBlend.WinForms.DataGridView
Imports System.IO
Imports System.IO.Ports
Imports System.Text


Partial Public Class Form1
    Inherits Form

    ''' <summary>
    ''' Reads the 401 even addresses from 32 to 832 one at a time and appends the value left in rx
    ''' after each read to RichTextBox1, then offers to save the box as RTF. Unlike Button55, it
    ''' does not check address 948 first and leaves VCheckBox7 alone.
    ''' </summary>
    Private Sub Button46_Click(sender As Object, e As EventArgs)
        RTB1.Text = RTB1.Text & "PAR scenario during encoding. Please wait.." & Chr(13)
        RTB1.Refresh()
        RichTextBox1.Clear()
        ' The bar's range equals the address range, so the loop can use the address itself as the
        ' bar value.
        VProgressBar1.Minimum = 32
        VProgressBar1.Maximum = 832

        For n As Integer = 32 To 832 Step 2
            VProgressBar1.Value = n
            VProgressBar1.Refresh()
            write("#1" & Chr(13) & n & Chr(13))
            ' Appending keeps the values in read order, each followed by a comma, so the text ends
            ' in a trailing comma that Button53 later drops as an empty entry.
            RichTextBox1.Text = RichTextBox1.Text & rx & ","

        Next n
        RTB1.Text = RTB1.Text & "PAR scenario reading is finished.." & Chr(13) & " Preparing for file export.." & Chr(13)
        RTB1.Refresh()
        Dim Save_File As SaveFileDialog = New SaveFileDialog()
        Save_File.Filter = "DrasaRex Script [*.pss*]|*.pss|All Files [*.*]|*.*"
        Save_File.CheckPathExists = True
        Save_File.Title = "Save PAR scenario "
        Save_File.ShowDialog(Me)

        Try
            ' CreateText replaces an existing file. A cancelled dialog leaves FileName empty, the
            ' open fails, and the Catch logs it, so nothing is written.
            Dim sw As StreamWriter = File.CreateText(Save_File.FileName)
            ' Saves Rtf, not Text, because Button54 loads the file back through the Rtf property,
            ' so the two must stay paired.
            sw.Write(RichTextBox1.Rtf)
            sw.Flush()
            sw.Close()
        Catch ex As Exception
            RTB1.Text = RTB1.Text & "Cancelled." & Chr(13)
        End Try
    End Sub

    Private Sub NumericUpDown4_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDown4.ValueChanged

    End Sub

    ''' <summary>
    ''' Opens the link through connect and waits with pause(500) and pause(200) before sending
    ''' "#88". The four tab pages are then enabled and success is logged without any look at rx, so
    ''' they unlock whatever the lamp answered.
    ''' </summary>
    Private Sub Button49_Click(sender As Object, e As EventArgs) Handles Button49.Click
        RTB1.Text = RTB1.Text & "Attempting to connect DrasaRex lamp" & Chr(13)
        RTB1.Refresh()


        connect()

        pause(500)
        pause(200)

        write("#88" & Chr(13))

        RTB1.Text = RTB1.Text & "Emergency connect the lamp has been completed successfully" & Chr(13)
        RTB1.Refresh()
        pause(500)
        TabPage2.Enabled = True
        TabPage3.Enabled = True
        TabPage5.Enabled = True
        TabPage8.Enabled = True
    End Sub

    Private Sub NChartControl1_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub Button35_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub Button15_Click_3(sender As Object, e As EventArgs)

    End Sub

    Private Sub Button50_Click(sender As Object, e As EventArgs) Handles Button50.Click
        ' Writes ComboBox3's zero-based index to address 930; with nothing selected, SelectedIndex
        ' is -1 and that is what goes out. This frame carries an extra Chr(13) after the value.
        write("#2" & Chr(13) & 930 & Chr(13) & ComboBox3.SelectedIndex & Chr(13) & Chr(13))
        ' The index is converted to text and replaces the whole log instead of being appended to
        ' it.
        RTB1.Text = ComboBox3.SelectedIndex
    End Sub

    Private Sub Button51_Click(sender As Object, e As EventArgs)

        pointcreator.Show()
    End Sub

    Private Sub VTabPage7_Paint(sender As Object, e As PaintEventArgs)

    End Sub

    Private Sub Button41_Click(sender As Object, e As EventArgs) Handles Button73.Click
        ' Handles Button73.Click. Every label is set to 100, but VTrackBar4, 9, 7 and 8 go to 1
        ' while the other four sliders go to 100. Update repaints each control at once.
        Label1.Text = 100
        VTrackBar6.Value = 100
        Label1.Update()
        VTrackBar6.Update()

        Label14.Text = 100
        VTrackBar4.Value = 1
        Label14.Update()
        VTrackBar4.Update()

        Label16.Text = 100
        VTrackBar9.Value = 1
        Label16.Update()
        VTrackBar9.Update()

        Label23.Text = 100
        VTrackBar5.Value = 100
        Label23.Update()
        VTrackBar5.Update()

        Label38.Text = 100
        VTrackBar2.Value = 100
        Label38.Update()
        VTrackBar2.Update()

        Label40.Text = 100
        VTrackBar7.Value = 1
        Label40.Update()
        VTrackBar7.Update()

        Label43.Text = 100
        VTrackBar8.Value = 1
        Label43.Update()
        VTrackBar8.Update()

        Label37.Text = 100
        VTrackBar10.Value = 100
        Label37.Update()
        VTrackBar10.Update()
    End Sub

    Private Sub VTrackBar19_ValueChanged(sender As Object, e As EventArgs) Handles VTrackBar19.ValueChanged
        ' Dividing by 2.5 gives a Double that the Byte conversion rounds: slider 100 gives 40,
        ' slider 4 gives 1.6 and then 2, and slider 1 gives 0.4 and then 0. A slider above 637
        ' would exceed 255 and overflow. The raw slider value, not this count, is what gets sent.
        Dim count As Byte = VTrackBar19.Value / 2.5
        NumericUpDown4.Value = count

        ' Sending needs both an open port and CheckBox3, whose checking also set address 970 to 1;
        ' otherwise moving the slider only updates its numeric box.
        If SerialPort1.IsOpen = True Then
            If CheckBox3.Checked Then
                write("#2" & Chr(13) & 950 & Chr(13) & VTrackBar19.Value & Chr(13))
            End If

        End If
    End Sub

    Private Sub VTrackBar14_ValueChanged(sender As Object, e As EventArgs) Handles VTrackBar14.ValueChanged
        ' Same scaling and sending rule as VTrackBar19, here for address 952.
        Dim count As Byte = VTrackBar14.Value / 2.5
        NumericUpDown6.Value = count

        If SerialPort1.IsOpen = True Then
            If CheckBox3.Checked Then
                write("#2" & Chr(13) & 952 & Chr(13) & VTrackBar14.Value & Chr(13))
            End If

        End If


    End Sub

    ''' <summary>
    ''' Addresses do not follow handler order: this slider writes 956 while VTrackBar11 writes 954,
    ''' the same pairing Button51_Click_1 uses.
    ''' </summary>
    Private Sub VTrackBar13_ValueChanged(sender As Object, e As EventArgs) Handles VTrackBar13.ValueChanged
        Dim count As Byte = VTrackBar13.Value / 2.5
        NumericUpDown9.Value = count

        If SerialPort1.IsOpen = True Then
            If CheckBox3.Checked Then
                write("#2" & Chr(13) & 956 & Chr(13) & VTrackBar13.Value & Chr(13))
            End If

        End If


    End Sub

    Private Sub VTrackBar11_ValueChanged(sender As Object, e As EventArgs) Handles VTrackBar11.ValueChanged
        Dim count As Byte = VTrackBar11.Value / 2.5
        NumericUpDown8.Value = count

        If SerialPort1.IsOpen = True Then
            If CheckBox3.Checked Then
                write("#2" & Chr(13) & 954 & Chr(13) & VTrackBar11.Value & Chr(13))
            End If

        End If


    End Sub

    Private Sub VTrackBar17_ValueChanged(sender As Object, e As EventArgs) Handles VTrackBar17.ValueChanged
        Dim count As Byte = VTrackBar17.Value / 2.5
        NumericUpDown10.Value = count

        If SerialPort1.IsOpen = True Then
            If CheckBox3.Checked Then
                write("#2" & Chr(13) & 958 & Chr(13) & VTrackBar17.Value & Chr(13))
            End If

        End If


    End Sub

    Private Sub VTrackBar12_ValueChanged(sender As Object, e As EventArgs) Handles VTrackBar12.ValueChanged
        Dim count As Byte = VTrackBar12.Value / 2.5
        NumericUpDown11.Value = count

        If SerialPort1.IsOpen = True Then
            If CheckBox3.Checked Then
                write("#2" & Chr(13) & 960 & Chr(13) & VTrackBar12.Value & Chr(13))
            End If

        End If


    End Sub

    Private Sub VTrackBar18_ValueChanged(sender As Object, e As EventArgs) Handles VTrackBar18.ValueChanged
        Dim count As Byte = VTrackBar18.Value / 2.5
        NumericUpDown12.Value = count

        If SerialPort1.IsOpen = True Then
            If CheckBox3.Checked Then
                write("#2" & Chr(13) & 964 & Chr(13) & VTrackBar18.Value & Chr(13))
            End If

        End If


    End Sub

    Private Sub VTrackBar16_ValueChanged(sender As Object, e As EventArgs) Handles VTrackBar16.ValueChanged
        ' Here the slider value becomes a Byte before the division, so the box receives the
        ' unrounded quotient. Slider 101 gives 40.4 where the other sliders would give 40, and a
        ' slider above 255 overflows at this line.
        Dim count1 As Byte = VTrackBar16.Value
        NumericUpDown13.Value = count1 / 2.5

        If SerialPort1.IsOpen = True Then
            If CheckBox3.Checked Then
                write("#2" & Chr(13) & 962 & Chr(13) & VTrackBar16.Value & Chr(13))
            End If

        End If


    End Sub

    Private Sub Button48_Click(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' Re-encodes the 40 rows of ListBox1 as comma-separated numbers in RichTextBox1, ten per row:
    ''' start and end as minutes since midnight, then eight channel values. ListBox1 must hold at
    ''' least 40 items, or Item(n) throws. Each channel passes through its NumericUpDown, so a value
    ''' outside that control's Minimum and Maximum throws.
    ''' </summary>
    Private Sub Button28_Click_1(sender As Object, e As EventArgs)

        RichTextBox1.Clear()
        VProgressBar1.Maximum = 39
        VProgressBar1.Minimum = 0
        Dim n As Byte
        Dim y As Integer
        Dim rem1 As Integer
        Dim rem2 As Integer

        For n = 0 To 39 Step 1

            VProgressBar1.Value = n
            VProgressBar1.Update()

            Dim buff As String
            buff = ListBox1.Items.Item(n)


            ' The columns are fixed: characters 6–10 and 14–18 hold the two times, and the
            ' three-digit channels start at 22, 28, 34, 40, 46, 52 and 58. This is the layout
            ' Button75 writes. Parsing through the picker turns "07:30" into 60 * 7 + 30 = 450.
            DateTimePicker6.Text = Mid(buff, 6, 5)
            rem1 = 60 * DateTimePicker6.Value.Hour + DateTimePicker6.Value.Minute
            y = n * 20
            y = y + 32
            RichTextBox1.Text = RichTextBox1.Text & rem1 & ","
            DateTimePicker7.Text = Mid(buff, 14, 5)
            rem2 = 60 * DateTimePicker7.Value.Hour + DateTimePicker7.Value.Minute
            y = y + 2
            RichTextBox1.Text = RichTextBox1.Text & rem2 & ","

            NumericUpDown4.Value = Val(Mid(buff, 22, 3))
            y = y + 2
            RichTextBox1.Text = RichTextBox1.Text & NumericUpDown4.Value & ","

            NumericUpDown6.Value = Val(Mid(buff, 28, 3))
            y = y + 2
            RichTextBox1.Text = RichTextBox1.Text & NumericUpDown6.Value & ","


            NumericUpDown9.Value = Val(Mid(buff, 34, 3))
            y = y + 2
            RichTextBox1.Text = RichTextBox1.Text & NumericUpDown9.Value & ","

            NumericUpDown8.Value = Val(Mid(buff, 40, 3))
            y = y + 2
            RichTextBox1.Text = RichTextBox1.Text & NumericUpDown8.Value & ","

            NumericUpDown10.Value = Val(Mid(buff, 46, 3))
            y = y + 2
            RichTextBox1.Text = RichTextBox1.Text & NumericUpDown10.Value & ","

            NumericUpDown11.Value = Val(Mid(buff, 52, 3))
            y = y + 2
            RichTextBox1.Text = RichTextBox1.Text & NumericUpDown11.Value & ","

            NumericUpDown12.Value = Val(Mid(buff, 58, 3))
            y = y + 2
            RichTextBox1.Text = RichTextBox1.Text & NumericUpDown12.Value & ","

            ' The last channel is taken as the final four characters, a separator space plus three
            ' digits; Val skips the space, so " 120" gives 120.
            NumericUpDown13.Value = Val(Strings.Right(buff, 4))
            y = y + 2
            RichTextBox1.Text = RichTextBox1.Text & NumericUpDown13.Value & ","


            RichTextBox1.Update()

        Next n

    End Sub

    ''' <summary>
    ''' Only checking sends a frame. When Button99 clears the box, this handler still runs but
    ''' Checked is False, so no second frame goes out.
    ''' </summary>
    Private Sub CheckBox3_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox3.CheckedChanged
        If CheckBox3.Checked Then
            write("#2" & Chr(13) & 970 & Chr(13) & 1 & Chr(13))

        End If
    End Sub

    ''' <summary>
    ''' Address 970 is turned off first, then CheckBox3 is cleared so the slider handlers stop
    ''' sending.
    ''' </summary>
    Private Sub Button99_Click(sender As Object, e As EventArgs) Handles Button99.Click
        write("#2" & Chr(13) & 970 & Chr(13) & 0 & Chr(13))
        CheckBox3.Checked = False
    End Sub

    Private Sub VTrackBar19_ValueChanged_1(sender As Object, e As EventArgs) Handles VTrackBar19.ValueChanged

    End Sub

    ''' <summary>
    ''' Sends all eight slider values multiplied by 10, whereas the slider handlers send the raw
    ''' value. It then logs, calls statustx and sends "#215" before waiting in the loop below.
    ''' </summary>
    Private Sub Button51_Click_1(sender As Object, e As EventArgs)
        write("#2" & Chr(13) & 950 & Chr(13) & VTrackBar19.Value * 10 & Chr(13))
        write("#2" & Chr(13) & 952 & Chr(13) & VTrackBar14.Value * 10 & Chr(13))
        write("#2" & Chr(13) & 956 & Chr(13) & VTrackBar13.Value * 10 & Chr(13))
        write("#2" & Chr(13) & 954 & Chr(13) & VTrackBar11.Value * 10 & Chr(13))
        write("#2" & Chr(13) & 958 & Chr(13) & VTrackBar17.Value * 10 & Chr(13))
        write("#2" & Chr(13) & 960 & Chr(13) & VTrackBar12.Value * 10 & Chr(13))
        write("#2" & Chr(13) & 964 & Chr(13) & VTrackBar18.Value * 10 & Chr(13))
        write("#2" & Chr(13) & 962 & Chr(13) & VTrackBar16.Value * 10 & Chr(13))

        RTB1.Text = "Manual Override light test"
        statustx()
        If True Then
            write("#215" & Chr(13))
        End If

        ' Option Compare Text makes this comparison ignore case. Replies are read until rx holds
        ' "Resetting..." in any casing; a silent lamp makes write close the port.
        Do While rx <> "Resetting..." And SerialPort1.IsOpen
            write("")
        Loop

    End Sub

    ''' <summary>
    ''' Loads a .pss file into RichTextBox1 through its Rtf property, the counterpart of the RTF
    ''' export. It then sets VCheckBox7 to show that the loaded scenario has not yet been sent.
    ''' </summary>
    Private Sub Button54_Click(sender As Object, e As EventArgs) Handles Button54.Click
        Dim Open_File As New OpenFileDialog()

        RichTextBox1.Clear()

        Open_File.Filter = "DrasaRex Script [*.pss*]|*.pss|All Files [*.*]|*.*"
        Open_File.CheckFileExists = True
        Open_File.Title = "Open PAR scenario file"

        ' The dialog result is not checked here; the Try below deals with a cancel.
        Open_File.ShowDialog(Me)
        Try


            ' A cancelled dialog makes this throw. The box stays cleared and the status lines
            ' below are skipped.
            Open_File.OpenFile().Close()
            Dim sr As StreamReader = File.OpenText(Open_File.FileName)
            RichTextBox1.Rtf = sr.ReadToEnd
            sr.Close()
        Catch ex As Exception
            RTB1.Text = RTB1.Text & "Cancelled." & Chr(13)
            Exit Sub
        End Try

        RichTextBox1.Update()
        VCheckBox7.Checked = True
        VCheckBox7.Update()


        RTB1.Text = "PAR scenario loaded to temporary memory."
        RTB1.Text = RTB1.Text & Chr(13) & "Use 'Send scenario to lamp memory' button for sending program to lamp memory."

    End Sub

    ''' <summary>
    ''' Uploads each non-empty comma-separated entry of RichTextBox1 to successive even addresses
    ''' from 32, then writes 0 to address 948 and clears VCheckBox7.
    ''' </summary>
    Private Sub Button53_Click(sender As Object, e As EventArgs) Handles Button53.Click
        Dim address As Integer
        Dim k As Long
        Dim Index As Integer


        ' Empty entries from doubled or trailing commas are removed in place: each kept entry
        ' moves down to slot Index, so order is preserved.
        Dim out() As String = Split(RichTextBox1.Text, ",")
        Index = -1
        For n = 0 To out.Length - 1
            If out(n) = "" Then
                Continue For
            End If

            Index += 1
            out(Index) = out(n)
        Next
        ' Keeps only the first Index + 1 slots. For example, "10,20,,30," splits into five
        ' entries, leaves Index at 2, and uploads three values.
        ReDim Preserve out(Index)
        address = 0


        VProgressBar2.Maximum = out.Length - 1
        VProgressBar2.Minimum = 0
        For k = 0 To out.Length - 1 Step 1

            VProgressBar2.Value = k
            VProgressBar2.Update()
            ' Entry k goes to 32 + 2k, so k = 0 goes to 32, k = 1 to 34, and 400 entries end at
            ' 830, which inverts the reading loop.
            address = k * 2
            address = address + 32
            write("#2" & Chr(13) & address & Chr(13) & out(k) & Chr(13))
            RTB1.Text = "PAR scenario uploading process. Please wait..."
        Next k

        RTB1.Text = "PAR scenario sended succesfull!"
        VCheckBox7.Checked = False
        VCheckBox7.Update()

        ' This 0 at address 948 is the value Button55 requires before it will export.
        write("#2" & Chr(13) & 948 & Chr(13) & 0 & Chr(13))

    End Sub

    Private Sub Button55_Click(sender As Object, e As EventArgs) Handles Button55.Click

        ' Val of the reply is stored in a Byte, so only a reply of 0, or text Val cannot read,
        ' which also yields 0, lets the export run; a reply above 255 overflows the Byte.
        write("#1" & Chr(13) & "948" & Chr(13))


        Dim PAR_en As Byte

        PAR_en = Val(rx)

        If PAR_en = 0 Then


            RTB1.Text = RTB1.Text & "PAR scenario during encoding. Please wait.." & Chr(13)
            RTB1.Refresh()
            RichTextBox1.Clear()
            VProgressBar2.Minimum = 32
            VProgressBar2.Maximum = 832

            For n As Integer = 32 To 832 Step 2
                VProgressBar2.Value = n
                VProgressBar2.Refresh()
                write("#1" & Chr(13) & n & Chr(13))
                RichTextBox1.Text = RichTextBox1.Text & rx & ","

            Next n
            RTB1.Text = RTB1.Text & "PAR scenario reading is finished.." & Chr(13) & " Preparing for file export.." & Chr(13)
            RTB1.Refresh()
            ' VCheckBox7 stays set while the save dialog is open and is cleared afterwards,
            ' whether or not the file was written.
            VCheckBox7.Checked = True
            VCheckBox7.Update()

            Dim Save_File As SaveFileDialog = New SaveFileDialog()
            Save_File.Filter = "DrasaRex Script [*.pss*]|*.pss|All Files [*.*]|*.*"
            Save_File.CheckPathExists = True
            Save_File.Title = "Save PAR scenario "
            Save_File.ShowDialog(Me)

            Try


                ' CreateText replaces an existing file; a cancelled dialog leaves FileName empty,
                ' the open fails and the Catch logs it, so nothing is written.
                Dim sw As StreamWriter = File.CreateText(Save_File.FileName)
                sw.Write(RichTextBox1.Rtf)
                sw.Flush()
                sw.Close()
                RTB1.Text = RTB1.Text & "PAR scenario exported to file.." & Chr(13) & " Restart app before opening file.." & Chr(13)
            Catch ex As Exception
                RTB1.Text = RTB1.Text & "Cancelled." & Chr(13)
            End Try
            VCheckBox7.Checked = False
            VCheckBox7.Update()
        End If


    End Sub

    ''' <summary>
    ''' Builds 40 display rows in ListBox3 from the comma-separated text. out must hold at least 400
    ''' entries, or the indexing throws.
    ''' </summary>
    Private Sub Button75_Click(sender As Object, e As EventArgs) Handles Button75.Click
        Dim s1 As String
        Dim out() As String = Split(RichTextBox1.Text, ",")
        ' Value k of the scenario belongs to address 32 + 2k, so row lp holds values 10 * lp to
        ' 10 * lp + 9: start, end, then eight channels, as Button6 reads them from the lamp.
        ListBox3.Items.Clear()
        For lp = 0 To 39
            convert_int_time(Val(out(lp * 10)))
            ' convert_int_time leaves its result in str_time, so each call's text must be used
            ' before the next call overwrites it. Format "00" numbers the rows 01 to 40, and "000"
            ' pads each channel so 5 becomes "005", which keeps the columns fixed for the parsers.
            s1 = Format((lp + 1), "00") & "   " & str_time & "   "
            convert_int_time(Val(out(lp * 10 + 1)))
            s1 = s1 & str_time
            For n = 2 To 9
                s1 = s1 & "   " & Format(Val(out(lp * 10 + n)), "000")
            Next
            ListBox3.Items.Add(s1)
        Next
    End Sub

    ''' <summary>
    ''' Reads the selected row back at the same fixed columns into DateTimePicker14 and 15 and
    ''' NumericUpDown14 to 21. It depends on a selected item, since SelectedItem is Nothing without
    ''' one.
    ''' </summary>
    Private Sub ListBox3_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListBox3.SelectedIndexChanged
        Dim s1 As String
        s1 = ListBox3.SelectedItem.ToString
        DateTimePicker14.Text = Mid(s1, 6, 5)
        DateTimePicker15.Text = Mid(s1, 14, 5)
        NumericUpDown14.Value = Val(Mid(s1, 22, 3))
        NumericUpDown15.Value = Val(Mid(s1, 28, 3))
        NumericUpDown16.Value = Val(Mid(s1, 34, 3))
        NumericUpDown17.Value = Val(Mid(s1, 40, 3))
        NumericUpDown18.Value = Val(Mid(s1, 46, 3))
        NumericUpDown19.Value = Val(Mid(s1, 52, 3))
        NumericUpDown20.Value = Val(Mid(s1, 58, 3))
        NumericUpDown21.Value = Val(Microsoft.VisualBasic.Right(s1, 4))
    End Sub

    Private Sub Chart5_Click(sender As Object, e As EventArgs) Handles Chart5.Click

    End Sub

    Private Sub NumericUpDown13_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDown13.ValueChanged

    End Sub

    Private Sub NumericUpDown9_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDown9.ValueChanged

    End Sub

    Private Sub NumericUpDown8_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDown8.ValueChanged

    End Sub

    Private Sub NumericUpDown10_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDown10.ValueChanged

    End Sub

    Private Sub NumericUpDown11_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDown11.ValueChanged

    End Sub

    Private Sub NumericUpDown12_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDown12.ValueChanged

    End Sub

    Private Sub GroupBox16_Enter(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' Writes the seven adjustment values to even addresses 972 to 984. The first is taken from the
    ''' control's Text and the rest from Value, so VNumericUpDown1 sends exactly what it displays.
    ''' </summary>
    Private Sub Button52_Click(sender As Object, e As EventArgs) Handles Button52.Click
        write("#2" & Chr(13) & 972 & Chr(13) & VNumericUpDown1.Text & Chr(13))
        write("#2" & Chr(13) & 974 & Chr(13) & VNumericUpDown2.Value & Chr(13))
        write("#2" & Chr(13) & 976 & Chr(13) & VNumericUpDown3.Value & Chr(13))
        write("#2" & Chr(13) & 978 & Chr(13) & VNumericUpDown4.Value & Chr(13))
        write("#2" & Chr(13) & 980 & Chr(13) & VNumericUpDown5.Value & Chr(13))
        write("#2" & Chr(13) & 982 & Chr(13) & VNumericUpDown6.Value & Chr(13))
        write("#2" & Chr(13) & 984 & Chr(13) & VNumericUpDown7.Value & Chr(13))
    End Sub

    ''' <summary>
    ''' Reads the seven adjustment values back in the same address order and steps the progress bar
    ''' from 1 to 8 between reads.
    ''' </summary>
    Private Sub Button58_Click(sender As Object, e As EventArgs) Handles Button58.Click
        'load ADJ data

        Dim adj As Long
        VProgressBar1.Value = 1
        VProgressBar1.Update()

        write("#1" & Chr(13) & "972" & Chr(13))
        ' Val turns a non-numeric reply into 0, as in the later reads.
        adj = (Val(rx))
        ' Replies above 65500 are treated as 16-bit two's complement: 65535 becomes -1 and 65501
        ' becomes -35, while 65500 stays positive.
        If adj > 65500 Then adj = adj - 65536
        VNumericUpDown1.Value = adj


        write("#1" & Chr(13) & "974" & Chr(13))
        VProgressBar1.Value = 2
        VProgressBar1.Update()
        adj = (Val(rx))
        If adj > 65500 Then adj = adj - 65536
        VNumericUpDown2.Value = adj

        write("#1" & Chr(13) & "976" & Chr(13))
        VProgressBar1.Value = 3
        VProgressBar1.Update()
        adj = (Val(rx))
        If adj > 65500 Then adj = adj - 65536
        VNumericUpDown3.Value = adj

        write("#1" & Chr(13) & "978" & Chr(13))
        VProgressBar1.Value = 4
        VProgressBar1.Update()
        adj = (Val(rx))
        If adj > 65500 Then adj = adj - 65536
        VNumericUpDown4.Value = adj

        write("#1" & Chr(13) & "980" & Chr(13))
        VProgressBar1.Value = 5
        VProgressBar1.Update()
        adj = (Val(rx))
        If adj > 65500 Then adj = adj - 65536
        VNumericUpDown5.Value = adj


        write("#1" & Chr(13) & "982" & Chr(13))
        VProgressBar1.Value = 6
        VProgressBar1.Update()
        adj = (Val(rx))
        If adj > 65500 Then adj = adj - 65536
        VNumericUpDown6.Value = adj


        write("#1" & Chr(13) & "984" & Chr(13))
        VProgressBar1.Value = 7
        VProgressBar1.Update()
        adj = (Val(rx))
        If adj > 65500 Then adj = adj - 65536
        VNumericUpDown7.Value = adj
        VProgressBar1.Value = 8
        VProgressBar1.Update()

    End Sub

    Private Sub Label82_Click(sender As Object, e As EventArgs) Handles Label82.Click

    End Sub
End Class
