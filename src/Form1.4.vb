' Edits, resets and transfers a 40-row table held in ListBox1 as fixed-width strings, each row a
' start time, an end time and eight three-digit values, plus a separate set of eight times. Rows
' are parsed into the pickers and numeric boxes and rebuilt from them, so the column positions
' used by read_item and Button7 must match the layout built in Button3, Button6 and Button8.
' Device access goes through write: "#1", address asks for a value that the code then takes from
' rx, and "#2", address, value stores one. Times travel as minutes since midnight, converted
' through str_time and int_time. Option Compare Text makes this file's string comparisons
' case-insensitive.
Option Compare Text

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reply text from the device; each read sends a "#1" request through write and immediately
    ''' parses this with Val, so it is taken to hold the answer to the latest request.
    ''' </summary>
    Public rx As String
    ''' <summary>
    ''' Result of convert_int_time, read straight after each call because the next conversion
    ''' overwrites it.
    ''' </summary>
    Public str_time As String
    ''' <summary>
    ''' Result of convert_time_int, consumed by the very next write in Button18.
    ''' </summary>
    Public int_time As Integer
    ''' <summary>
    ''' Set to 1 while Button3 rewrites list items so that SelectedIndexChanged skips read_item and
    ''' does not overwrite the controls mid-edit; set back to 0 afterwards.
    ''' </summary>
    Public lc As Byte

    Friend WithEvents RTB1 As System.Windows.Forms.RichTextBox
    Private WithEvents NumericUpDown6 As System.Windows.Forms.NumericUpDown
    Private WithEvents NumericUpDown4 As System.Windows.Forms.NumericUpDown
    Friend WithEvents DateTimePicker7 As System.Windows.Forms.DateTimePicker
    Friend WithEvents DateTimePicker6 As System.Windows.Forms.DateTimePicker
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents DateTimePicker9 As System.Windows.Forms.DateTimePicker
    Friend WithEvents DateTimePicker8 As System.Windows.Forms.DateTimePicker
    Private WithEvents NumericUpDown5 As System.Windows.Forms.NumericUpDown


    ''' <summary>
    ''' Writes the controls back into the selected row, then makes the next row start one minute
    ''' after this row ends while keeping the rest of that next row.
    ''' </summary>
    Private Sub Button3_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim s1, s2 As String
        Dim strup As String
        Dim strdown As String
        Dim sel_line, Temp_min As Integer
        Dim sttdown As String
        lc = 1
        If ListBox1.SelectedItem = Nothing Then
            MsgBox("Select item!")
        Else
            sel_line = ListBox1.SelectedIndex

            ' Row layout with three-space separators: number at column 1, start at 6, end at 14,
            ' values at 22, 28, 34, 40, 46, 52, 58 and 64, for 66 characters in all.
            s1 = Format((sel_line + 1), "00") & "   "
            s1 = s1 & DateTimePicker6.Text & "   " & DateTimePicker7.Text & "   "
            s1 = s1 & Format(NumericUpDown4.Value, "000") & "   "
            s1 = s1 & Format(NumericUpDown6.Value, "000") & "   "
            s1 = s1 & Format(NumericUpDown9.Value, "000") & "   "
            s1 = s1 & Format(NumericUpDown8.Value, "000") & "   "
            s1 = s1 & Format(NumericUpDown10.Value, "000") & "   "
            s1 = s1 & Format(NumericUpDown11.Value, "000") & "   "
            s1 = s1 & Format(NumericUpDown12.Value, "000") & "   "
            s1 = s1 & Format(NumericUpDown13.Value, "000")
            ListBox1.Items.Item(sel_line) = s1

            ' An end of 23:59 gives 1439, so 1440 is converted; if that comes back as "24:00" it
            ' is wrapped to "00:00".
            Temp_min = ((60 * DateTimePicker7.Value.Hour) + DateTimePicker7.Value.Minute)
            convert_int_time(Temp_min + 1)
            s2 = str_time
            If s2 = "24:00" Then
                s2 = "00:00"
            End If

            ' Within the 40-row table (indices 0 to 39), only indices up to 38 have a following
            ' row.
            If sel_line <= 38 Then
                strdown = ListBox1.Items.Item(sel_line + 1)
                ' The rightmost 53 of 66 characters begin at column 14, the end time, so the next
                ' row keeps its end time and values and only its number and start time are
                ' replaced.
                sttdown = Microsoft.VisualBasic.Right(strdown, 53)
                strup = Format((sel_line + 2), "00") & "   "
                strup = strup & s2 & "   " & sttdown
                ListBox1.Items.Item(sel_line + 1) = strup
            End If
        End If
        lc = 0
        ' Reloads the controls from the updated row, since the selection event was suppressed
        ' while lc was 1.
        If ListBox1.SelectedItem <> Nothing Then
            read_item()
        End If

    End Sub
    ''' <summary>
    ''' Fills the controls from the selected row by fixed column positions. Track bars get value
    ''' times 2.5, so 100 becomes 250, and the last four values are also shown in labels.
    ''' </summary>
    Private Sub read_item()
        Dim s1 As String
        s1 = ListBox1.SelectedItem.ToString
        DateTimePicker6.Text = Mid(s1, 6, 5)
        DateTimePicker7.Text = Mid(s1, 14, 5)

        NumericUpDown4.Value = Val(Mid(s1, 22, 3))
        VTrackBar19.Value = CInt(Val(Mid(s1, 22, 3)) * 2.5)
        NumericUpDown6.Value = Val(Mid(s1, 28, 3))
        VTrackBar14.Value = CInt(Val(Mid(s1, 28, 3)) * 2.5)
        NumericUpDown9.Value = Val(Mid(s1, 34, 3))
        VTrackBar13.Value = CInt(Val(Mid(s1, 34, 3)) * 2.5)
        NumericUpDown8.Value = Val(Mid(s1, 40, 3))
        VTrackBar11.Value = CInt(Val(Mid(s1, 40, 3)) * 2.5)
        NumericUpDown10.Value = Val(Mid(s1, 46, 3))
        Label72.Text = Val(Mid(s1, 46, 3))
        VTrackBar17.Value = CInt(Val(Mid(s1, 46, 3)) * 2.5)
        NumericUpDown11.Value = Val(Mid(s1, 52, 3))
        Label73.Text = Val(Mid(s1, 52, 3))
        VTrackBar12.Value = CInt(Val(Mid(s1, 52, 3)) * 2.5)
        NumericUpDown12.Value = Val(Mid(s1, 58, 3))
        Label74.Text = Val(Mid(s1, 58, 3))
        VTrackBar18.Value = CInt(Val(Mid(s1, 58, 3)) * 2.5)
        ' Right(s1, 4) yields a space plus the last three digits; Val ignores the leading space.
        NumericUpDown13.Value = Val(Microsoft.VisualBasic.Right(s1, 4))
        Label75.Text = Val(Microsoft.VisualBasic.Right(s1, 4))
        VTrackBar16.Value = CInt(Val(Microsoft.VisualBasic.Right(s1, 4)) * 2.5)
    End Sub

    Private Sub ListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox1.SelectedIndexChanged
        ' Ignores selection changes raised while Button3 is rewriting items.
        If lc = 1 Then
            Exit Sub
        End If
        read_item()


    End Sub

    ''' <summary>
    ''' Reads address 948 first; a reply of 1 leaves the list untouched and only reports that
    ''' reading is disabled.
    ''' </summary>
    Private Sub Button6_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Dim value, lp, addr As Integer
        Dim s1 As String
        Dim k As Byte
        write("#1" & Chr(13) & 948 & Chr(13))
        k = Val(rx)
        If Not (k = 1) Then
            lp = 0
            VProgressBar1.Minimum = 0
            VProgressBar1.Maximum = 39

            ' Row lp occupies 20 bytes starting at 32 + lp * 20: start, end, then eight values at
            ' 2-byte steps, so row 0 spans 32 to 50 and row 39 spans 812 to 830.
            For lp = 0 To 39
                VProgressBar1.Value = lp
                VProgressBar1.Update()
                addr = lp * 20
                addr = addr + 32
                write("#1" & Chr(13) & addr & Chr(13))
                value = Val(rx)
                ' Device times are minutes; they go through the picker's Text and are read back
                ' from it to build the row.
                convert_int_time(value)
                DateTimePicker6.Text = str_time
                addr = addr + 2
                write("#1" & Chr(13) & addr & Chr(13))
                value = Val(rx)
                convert_int_time(value)
                DateTimePicker7.Text = str_time
                addr = addr + 2
                write("#1" & Chr(13) & addr & Chr(13))
                value = Val(rx)
                NumericUpDown4.Value = value
                addr = addr + 2
                write("#1" & Chr(13) & addr & Chr(13))
                value = Val(rx)
                NumericUpDown6.Value = value
                addr = addr + 2
                write("#1" & Chr(13) & addr & Chr(13))
                value = Val(rx)
                NumericUpDown9.Value = value

                addr = addr + 2
                write("#1" & Chr(13) & addr & Chr(13))
                value = Val(rx)
                NumericUpDown8.Value = value

                addr = addr + 2
                write("#1" & Chr(13) & addr & Chr(13))
                value = Val(rx)
                NumericUpDown10.Value = value
                addr = addr + 2
                write("#1" & Chr(13) & addr & Chr(13))
                value = Val(rx)
                NumericUpDown11.Value = value
                addr = addr + 2
                write("#1" & Chr(13) & addr & Chr(13))
                value = Val(rx)
                NumericUpDown12.Value = value
                addr = addr + 2
                write("#1" & Chr(13) & addr & Chr(13))
                value = Val(rx)
                NumericUpDown13.Value = value

                ' Same layout as Button3, so read_item and Button7 can parse rows loaded from the
                ' device.
                s1 = Format((lp + 1), "00") & "   "
                s1 = s1 & DateTimePicker6.Text & "   " & DateTimePicker7.Text & "   "
                s1 = s1 & Format(NumericUpDown4.Value, "000") & "   "
                s1 = s1 & Format(NumericUpDown6.Value, "000") & "   "
                s1 = s1 & Format(NumericUpDown9.Value, "000") & "   "
                s1 = s1 & Format(NumericUpDown8.Value, "000") & "   "
                s1 = s1 & Format(NumericUpDown10.Value, "000") & "   "
                s1 = s1 & Format(NumericUpDown11.Value, "000") & "   "
                s1 = s1 & Format(NumericUpDown12.Value, "000") & "   "
                s1 = s1 & Format(NumericUpDown13.Value, "000")
                ListBox1.Items.Item(lp) = s1
                ListBox1.Update()
                ' addr is now the row's last address, e.g. 50 for row 0.
                ProgressBar1.Value = addr

            Next
            RTB1.Text = RTB1.Text & "PAR table loaded.." & Chr(13)
            RTB1.Refresh()
        End If
        If k = 1 Then
            RTB1.Clear()
            RTB1.Text = RTB1.Text & "Bali PAR Program mounted. Reading PAR table from lamp disabled." & Chr(13)
            RTB1.Refresh()
        End If
    End Sub


    ''' <summary>
    ''' Replaces the list with 40 default rows covering 00:00 to 23:59 with every value at 100.
    ''' </summary>
    Private Sub Button8_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        Dim j As Byte
        Dim s1 As String
        ListBox1.Items.Clear()
        j = 1
        For j = 1 To 40
            s1 = Format(j, "00") & "   00:00   23:59   " & Format(100, "000") & "   " & Format(100, "000") & "   " & Format(100, "000") & "   " & Format(100, "000") & "   " & Format(100, "000") & "   " & Format(100, "000") & "   " & Format(100, "000") & "   " & Format(100, "000")
            ListBox1.Items.Add(s1)
        Next
    End Sub

    ''' <summary>
    ''' Uploads all 40 rows using the address layout Button6 reads, passing each row through the
    ''' controls and sending "#2", address, value for each field.
    ''' </summary>
    Private Sub Button7_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        Dim i As Byte
        Dim s1 As String
        Dim Temp_min As Integer
        Dim addr As Integer
        VProgressBar1.Maximum = 39
        VProgressBar1.Minimum = 0
        For i = 0 To 39
            VProgressBar1.Value = i
            VProgressBar1.Update()

            s1 = ListBox1.Items.Item(i)
            ' The picker parses the text so its Value gives minutes, e.g. "06:30" becomes 6 * 60 +
            ' 30 = 390.
            DateTimePicker6.Text = Mid(s1, 6, 5)
            Temp_min = ((60 * DateTimePicker6.Value.Hour) + DateTimePicker6.Value.Minute)
            addr = i * 20
            addr = addr + 32
            write("#2" & Chr(13) & addr & Chr(13) & Temp_min & Chr(13))
            DateTimePicker7.Text = Mid(s1, 14, 5)
            Temp_min = ((60 * DateTimePicker7.Value.Hour) + DateTimePicker7.Value.Minute)
            addr = addr + 2
            write("#2" & Chr(13) & addr & Chr(13) & Temp_min & Chr(13))
            ' Values pass through the numeric boxes, so the controls end up showing the last row
            ' sent.
            NumericUpDown4.Value = Val(Mid(s1, 22, 3))
            addr = addr + 2
            write("#2" & Chr(13) & addr & Chr(13) & NumericUpDown4.Value & Chr(13))
            NumericUpDown6.Value = Val(Mid(s1, 28, 3))
            addr = addr + 2
            write("#2" & Chr(13) & addr & Chr(13) & NumericUpDown6.Value & Chr(13))
            NumericUpDown9.Value = Val(Mid(s1, 34, 3))
            addr = addr + 2
            write("#2" & Chr(13) & addr & Chr(13) & NumericUpDown9.Value & Chr(13))
            NumericUpDown8.Value = Val(Mid(s1, 40, 3))
            addr = addr + 2
            write("#2" & Chr(13) & addr & Chr(13) & NumericUpDown8.Value & Chr(13))
            NumericUpDown10.Value = Val(Mid(s1, 46, 3))
            addr = addr + 2
            write("#2" & Chr(13) & addr & Chr(13) & NumericUpDown10.Value & Chr(13))
            NumericUpDown11.Value = Val(Mid(s1, 52, 3))
            addr = addr + 2
            write("#2" & Chr(13) & addr & Chr(13) & NumericUpDown11.Value & Chr(13))
            NumericUpDown12.Value = Val(Mid(s1, 58, 3))
            addr = addr + 2
            write("#2" & Chr(13) & addr & Chr(13) & NumericUpDown12.Value & Chr(13))
            NumericUpDown13.Value = Val(Microsoft.VisualBasic.Right(s1, 4))
            addr = addr + 2
            write("#2" & Chr(13) & addr & Chr(13) & NumericUpDown13.Value & Chr(13))
            ' After every row, writes 0 to address 948, the same address Button6 checks before
            ' reading, where a 1 stops the read.
            write("#2" & Chr(13) & 948 & Chr(13) & 0 & Chr(13))
            ProgressBar1.Value = addr
        Next
        RTB1.Text = RTB1.Text & "PAR table uploaded.." & Chr(13)
        RTB1.Refresh()
        ' ProgressBar1 is left at 50 once the loop ends.
        ProgressBar1.Value = 50
    End Sub

    Private Sub Button15_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Button9_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub


    ''' <summary>
    ''' Reads address 18 and shows it divided by 60. Assigning the result to an Integer rounds
    ''' halves to even, so 90 gives 2 and 150 also gives 2. It then reads eight times from addresses
    ''' 1100 to 1114 in steps of 2 into eight pickers.
    ''' </summary>
    Private Sub Button16_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button16.Click
        Dim rv, temp_val As Integer
        statustx()

        ' Each read follows the same pattern: request the address, parse rx, convert the minutes
        ' to text through str_time.
        write("#1" & Chr(13) & 18 & Chr(13))
        rv = Val(rx)
        temp_val = rv / 60
        NumericUpDown5.Value = temp_val

        write("#1" & Chr(13) & 1100 & Chr(13))
        rv = Val(rx)
        convert_int_time(rv)
        DateTimePicker8.Text = str_time

        write("#1" & Chr(13) & 1102 & Chr(13))
        rv = Val(rx)
        convert_int_time(rv)
        DateTimePicker9.Text = str_time

        write("#1" & Chr(13) & 1104 & Chr(13))
        rv = Val(rx)
        convert_int_time(rv)
        DateTimePicker12.Text = str_time

        write("#1" & Chr(13) & 1106 & Chr(13))
        rv = Val(rx)
        convert_int_time(rv)
        DateTimePicker13.Text = str_time

        write("#1" & Chr(13) & 1108 & Chr(13))
        rv = Val(rx)
        convert_int_time(rv)
        DateTimePicker24.Text = str_time

        write("#1" & Chr(13) & 1110 & Chr(13))
        rv = Val(rx)
        convert_int_time(rv)
        DateTimePicker25.Text = str_time

        write("#1" & Chr(13) & 1112 & Chr(13))
        rv = Val(rx)
        convert_int_time(rv)
        DateTimePicker26.Text = str_time

        write("#1" & Chr(13) & 1114 & Chr(13))
        rv = Val(rx)
        convert_int_time(rv)
        DateTimePicker27.Text = str_time
    End Sub

    ''' <summary>
    ''' Writes the eight pickers from Button16 back to addresses 1100 to 1114 as minutes since
    ''' midnight, in the same order Button16 reads them. Address 18 is only read, never written, in
    ''' this file.
    ''' </summary>
    Private Sub Button18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button18.Click
        convert_time_int(DateTimePicker8.Text)

        ' int_time comes from the convert_time_int call just before, so each conversion must
        ' precede its write.
        write("#2" & Chr(13) & 1100 & Chr(13) & int_time & Chr(13))
        convert_time_int(DateTimePicker9.Text)

        write("#2" & Chr(13) & 1102 & Chr(13) & int_time & Chr(13))
        convert_time_int(DateTimePicker12.Text)

        write("#2" & Chr(13) & 1104 & Chr(13) & int_time & Chr(13))
        convert_time_int(DateTimePicker13.Text)

        write("#2" & Chr(13) & 1106 & Chr(13) & int_time & Chr(13))
        convert_time_int(DateTimePicker24.Text)

        write("#2" & Chr(13) & 1108 & Chr(13) & int_time & Chr(13))
        convert_time_int(DateTimePicker25.Text)

        write("#2" & Chr(13) & 1110 & Chr(13) & int_time & Chr(13))
        convert_time_int(DateTimePicker26.Text)

        write("#2" & Chr(13) & 1112 & Chr(13) & int_time & Chr(13))
        convert_time_int(DateTimePicker27.Text)

        write("#2" & Chr(13) & 1114 & Chr(13) & int_time & Chr(13))
    End Sub

End Class
