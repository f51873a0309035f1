' Form1's handlers here talk to the lamp through the `write` helper, with the reply taken from
' `rx`. A read sends "#1", CR, address, CR, and the reply is then taken from `rx`. A store sends
' "#2", CR, address, CR, value, CR. The handlers plot the day schedule held in ListBox3 on Chart5,
' copy the lamp memory to an RTF file and back, and read and write the cloud, echo and offset
' settings at fixed addresses. Option Compare Text makes string comparisons such as
' `values(counter) = ""` case-insensitive.
Option Compare Text
Imports System.Net.Sockets
Imports System.Text
Imports System.IO.Ports
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Toggling the red channel box rebuilds Chart5 from scratch when VCheckBox7 is checked: every
    ''' series is cleared, and then each checked channel is plotted again from ListBox3. The
    ''' CheckBox26 handler below does the same work, so switching either the green or the red
    ''' channel redraws the whole chart.
    ''' </summary>
    Private Sub CheckBox25_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox25.CheckedChanged
        Dim green As Integer
        Dim blue3 As Integer
        Dim red As Integer
        Dim counter As Byte
        Dim poprzednia As Integer
        Dim orange As Integer
        Dim wartoscdnia_g As Integer
        Dim godzina1 As Integer
        Dim string1 As String
        Dim stop_zczytywania As Byte
        Dim white As Integer
        Dim blue1 As Integer
        Dim blue2 As Integer
        Dim uv As Integer
        ' When VCheckBox7 is unchecked the handler does nothing, and the chart keeps whatever
        ' points it had.
        If VCheckBox7.Checked = True Then
            Chart5.Series("white").Points.Clear()
            Chart5.Series("blue1").Points.Clear()
            Chart5.Series("blue2").Points.Clear()
            Chart5.Series("blue3").Points.Clear()
            Chart5.Series("uv").Points.Clear()
            Chart5.Series("orange").Points.Clear()
            Chart5.Series("green").Points.Clear()
            Chart5.Series("red").Points.Clear()
            ' The X axis counts minutes of the day, from 0 to 1440, with a grid line every hour.
            ' The Y axis is percent power, from 0 to 100.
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

            ' Rows 0 through 39 are read without checking the item count, so ListBox3 must hold at
            ' least 40 items. counter is a Byte, which is enough for this range.
            stop_zczytywania = 0
            counter = 0
            Do
                ' Each row is fixed-width. Characters 6–10 hold the start time as HH:mm and 14–18
                ' the end time. Channel values are 3-character fields starting at 22, 28, 34, 40,
                ' 46, 52 and 58, and red is taken from the last 4 characters.
                string1 = ListBox3.Items(counter)
                ' The time text is parsed by assigning it to a DateTimePicker and turned into
                ' minutes of the day. For example, "07:30" gives 60*7+30 = 450.
                DateTimePicker14.Text = Mid(string1, 6, 5)
                godzina1 = 60 * DateTimePicker14.Value.Hour + DateTimePicker14.Value.Minute
                If godzina1 = 0 Then stop_zczytywania = 40
                DateTimePicker15.Text = Mid(string1, 14, 5)
                ' The end time in minutes is the X coordinate of every point on this row. For
                ' example, an end of "18:00" plots at X = 1080.
                wartoscdnia_g = 60 * DateTimePicker15.Value.Hour + DateTimePicker15.Value.Minute
                ' Row 0 is never plotted. Once a row starting at 00:00 has been read,
                ' stop_zczytywania stays at 40 for the rest of the loop, so that row and every
                ' later one are skipped. A row ending at 23:59 is still drawn, and sets the latch
                ' for the rows after it.
                If counter > 0 And stop_zczytywania < 40 And wartoscdnia_g > 0 Then
                    ' Each channel is plotted only when its own check box is checked. The value
                    ' goes through a NumericUpDown, so a field read by Val that lies outside that
                    ' control's Minimum–Maximum range raises an exception here.
                    If CheckBox19.Checked = True Then
                        NumericUpDown14.Value = Val(Mid(string1, 22, 3))
                        ' White takes the control's Text, converted implicitly to Integer. The
                        ' other channels take Value.
                        white = NumericUpDown14.Text
                        Chart5.Series("white").Points.AddXY(wartoscdnia_g, white)
                    End If
                    If CheckBox20.Checked = True Then
                        NumericUpDown15.Value = Val(Mid(string1, 28, 3))
                        blue1 = NumericUpDown15.Value
                        Chart5.Series("blue1").Points.AddXY(wartoscdnia_g, blue1)
                    End If
                    If CheckBox21.Checked = True Then
                        NumericUpDown16.Value = Val(Mid(string1, 34, 3))
                        blue2 = NumericUpDown16.Value
                        Chart5.Series("blue2").Points.AddXY(wartoscdnia_g, blue2)
                    End If
                    If CheckBox22.Checked = True Then
                        NumericUpDown17.Value = Val(Mid(string1, 40, 3))
                        blue3 = NumericUpDown17.Value
                        Chart5.Series("blue3").Points.AddXY(wartoscdnia_g, blue3)
                    End If
                    If CheckBox23.Checked = True Then
                        NumericUpDown18.Value = Val(Mid(string1, 46, 3))
                        uv = NumericUpDown18.Value
                        Chart5.Series("uv").Points.AddXY(wartoscdnia_g, uv)
                    End If
                    If CheckBox24.Checked = True Then
                        NumericUpDown19.Value = Val(Mid(string1, 52, 3))
                        orange = NumericUpDown19.Value
                        Chart5.Series("orange").Points.AddXY(wartoscdnia_g, orange)
                    End If
                    If CheckBox26.Checked = True Then
                        NumericUpDown20.Value = Val(Mid(string1, 58, 3))
                        green = NumericUpDown20.Value
                        Chart5.Series("green").Points.AddXY(wartoscdnia_g, green)
                    End If
                    If CheckBox25.Checked = True Then
                        ' Val skips leading spaces, so a field such as " 75" in the last four
                        ' characters gives 75.
                        NumericUpDown21.Value = Val(Strings.Right(string1, 4))
                        red = NumericUpDown21.Value
                        Chart5.Series("red").Points.AddXY(wartoscdnia_g, red)
                    End If
                    poprzednia = wartoscdnia_g
                End If
                ' 1439 is 23:59, the last minute of the day.
                If wartoscdnia_g = 1439 Then stop_zczytywania = 40
                counter = counter + 1
            Loop While (counter < 39 + 1)
        End If
    End Sub
    ''' <summary>
    ''' Mirrors the CheckBox25 handler line for line, so a change to the row layout or the plotting
    ''' rules must be made in both.
    ''' </summary>
    Private Sub CheckBox26_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox26.CheckedChanged
        Dim green As Integer
        Dim blue3 As Integer
        Dim red As Integer
        Dim counter As Byte
        Dim poprzednia As Integer
        Dim orange As Integer
        Dim wartoscdnia_g As Integer
        Dim godzina1 As Integer
        Dim string1 As String
        Dim stop_zczytywania As Byte
        Dim white As Integer
        Dim blue1 As Integer
        Dim blue2 As Integer
        Dim uv As Integer
        If VCheckBox7.Checked = True Then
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

            stop_zczytywania = 0
            counter = 0
            Do
                ' The row is parsed with the same fixed column layout as in the CheckBox25
                ' handler.
                string1 = ListBox3.Items(counter)
                DateTimePicker14.Text = Mid(string1, 6, 5)
                godzina1 = 60 * DateTimePicker14.Value.Hour + DateTimePicker14.Value.Minute
                If godzina1 = 0 Then stop_zczytywania = 40
                DateTimePicker15.Text = Mid(string1, 14, 5)
                wartoscdnia_g = 60 * DateTimePicker15.Value.Hour + DateTimePicker15.Value.Minute
                If counter > 0 And stop_zczytywania < 40 And wartoscdnia_g > 0 Then
                    If CheckBox19.Checked = True Then
                        NumericUpDown14.Value = Val(Mid(string1, 22, 3))
                        white = NumericUpDown14.Text
                        Chart5.Series("white").Points.AddXY(wartoscdnia_g, white)
                    End If
                    If CheckBox20.Checked = True Then
                        NumericUpDown15.Value = Val(Mid(string1, 28, 3))
                        blue1 = NumericUpDown15.Value
                        Chart5.Series("blue1").Points.AddXY(wartoscdnia_g, blue1)
                    End If
                    If CheckBox21.Checked = True Then
                        NumericUpDown16.Value = Val(Mid(string1, 34, 3))
                        blue2 = NumericUpDown16.Value
                        Chart5.Series("blue2").Points.AddXY(wartoscdnia_g, blue2)
                    End If
                    If CheckBox22.Checked = True Then
                        NumericUpDown17.Value = Val(Mid(string1, 40, 3))
                        blue3 = NumericUpDown17.Value
                        Chart5.Series("blue3").Points.AddXY(wartoscdnia_g, blue3)
                    End If
                    If CheckBox23.Checked = True Then
                        NumericUpDown18.Value = Val(Mid(string1, 46, 3))
                        uv = NumericUpDown18.Value
                        Chart5.Series("uv").Points.AddXY(wartoscdnia_g, uv)
                    End If
                    If CheckBox24.Checked = True Then
                        NumericUpDown19.Value = Val(Mid(string1, 52, 3))
                        orange = NumericUpDown19.Value
                        Chart5.Series("orange").Points.AddXY(wartoscdnia_g, orange)
                    End If
                    If CheckBox26.Checked = True Then
                        NumericUpDown20.Value = Val(Mid(string1, 58, 3))
                        green = NumericUpDown20.Value
                        Chart5.Series("green").Points.AddXY(wartoscdnia_g, green)
                    End If
                    If CheckBox25.Checked = True Then
                        NumericUpDown21.Value = Val(Strings.Right(string1, 4))
                        red = NumericUpDown21.Value
                        Chart5.Series("red").Points.AddXY(wartoscdnia_g, red)
                    End If
                    poprzednia = wartoscdnia_g
                End If
                If wartoscdnia_g = 1439 Then stop_zczytywania = 40
                counter = counter + 1
            Loop While (counter < 39 + 1)
        End If
    End Sub

    ''' <summary>
    ''' Reads lamp memory at every even address from 2 to 2048, which is 1024 reads. Each reply is
    ''' collected as comma-separated text in RichTextBox5, and that box's RTF is then saved to a
    ''' .mbf file.
    ''' </summary>
    Private Sub Button59_Click(sender As Object, e As EventArgs) Handles Button59.Click
        RTB1.Text = RTB1.Text & "Memory backup encoding. Please wait.." & vbCr
        RTB1.Refresh()

        RichTextBox5.Clear()
        ' The progress bar range matches the address range, so assigning the address to Value
        ' stays in bounds.
        VProgressBar1a.Minimum = 2
        VProgressBar1a.Maximum = 2048
        GroupBox26.Text = "Memory backup progress"
        Dim address As Integer
        address = 2
        Do
            VProgressBar1a.Value = address
            VProgressBar1a.Refresh()
            ' The reply is read from rx right after write returns, so each stored value is
            ' whatever rx holds at that moment.
            write("#1" & Chr(13) & address & Chr(13))
            ' Every reply gets a trailing comma. For example, replies 12 and 7 build "12,7,", so
            ' the restore has to drop the empty piece after the last comma.
            RichTextBox5.Text = RichTextBox5.Text & rx & ","
            ' The condition is address < 2049, so the last read is at 2048.
            address = address + 2
        Loop While (address < 2048 + 1)
        RTB1.Text = RTB1.Text & "Memory backup is finished.." & vbCr & "After file export application will shutdown - please start it again" & vbCr & " Preparing for file export.." & vbCr
        RTB1.Refresh()
        Dim saver As New SaveFileDialog
        Dim writer As IO.StreamWriter

        saver.Filter = "DrasaRex Script [*.mbf*]|*.mbf|All Files [*.*]|*.*"
        saver.CheckPathExists = True
        saver.Title = "Save backup file "
        ' The dialog's result is not checked, and the file name it leaves behind decides what the
        ' Try below does.
        saver.ShowDialog(Me)
        Try
            ' File.CreateText replaces an existing file. RTF markup is written, not plain text, so
            ' the restore must load it back through a RichTextBox's Rtf property.
            writer = IO.File.CreateText(saver.FileName)
            writer.Write(RichTextBox5.Rtf)
            writer.Flush()
            writer.Close()
        Catch ex As Exception
            ' A cancelled dialog or a file that cannot be written: the form stays open.
            RTB1.Text = RTB1.Text & "Cancelled." & vbCr
            Exit Sub
        End Try

        ' The form closes once the file is written.
        Me.Close()

    End Sub

    ''' <summary>
    ''' Restores a .mbf backup. It loads the RTF, splits the text on commas, drops empty pieces, and
    ''' stores the first 1024 values at addresses 2, 4, … 2048, the same addresses the backup read.
    ''' </summary>
    Private Sub Button78_Click(sender As Object, e As EventArgs) Handles Button78.Click
        Dim address As Integer
        Dim openfile As New OpenFileDialog
        RichTextBox5.Clear()
        Dim reader As IO.StreamReader
        Dim currentline As String
        Dim temp As String
        openfile.Filter = "DrasaRex Script [*.mbf*]|*.mbf|All Files [*.*]|*.*"
        openfile.CheckFileExists = True
        openfile.Title = "Open backup file"
        openfile.ShowDialog(Me)
        Try
            ' Opening and at once closing the chosen file makes a bad choice fail inside the Try,
            ' before any text is read.
            openfile.OpenFile().Close()

            reader = IO.File.OpenText(openfile.FileName)
            ' The file must hold RTF, like the backup writes, because it is assigned to the Rtf
            ' property rather than to Text.
            RichTextBox5.Rtf = reader.ReadToEnd()
            reader.Close()
        Catch ex As Exception
            ' A cancelled dialog or a file that cannot be read: nothing is sent.
            RTB1.Text = RTB1.Text & "Cancelled." & vbCr
            Exit Sub
        End Try
        RichTextBox5.Update()
        currentline = RichTextBox5.Text
        temp = RichTextBox5.Text
        ' A backup built as "12,7," splits into "12", "7" and "".
        Dim values As String() = Split(temp, ",")
        Dim nowy_counter As Integer
        Dim counter As Integer
        Dim line_counter As Long
        nowy_counter = -1
        ' Non-empty pieces are moved to the front in their original order. For example, "5,,7,"
        ' gives {"5","","7",""}, which compacts to {"5","7"}. Pieces holding only whitespace are
        ' not empty and are kept.
        For counter = 0 To values.Length - 1
            If values(counter) = "" Then
            Else
                nowy_counter = nowy_counter + 1
                values(nowy_counter) = values(counter)
            End If
        Next
        ' The array keeps nowy_counter+1 elements. If every piece was empty, nowy_counter is -1
        ' and the array becomes empty.
        ReDim Preserve values(nowy_counter)
        address = 0
        VProgressBar1a.Maximum = 1024
        VProgressBar1a.Minimum = 0
        ' Indexes 0 through 1023 are read unconditionally, so the file must yield at least 1024
        ' non-empty values. The address is 2*index+2, so index 0 goes to 2 and index 1023 goes to
        ' 2048.
        For line_counter = 0 To 1023
            VProgressBar1a.Value = line_counter
            VProgressBar1a.Update()
            currentline = values(line_counter)
            address = line_counter * 2
            address = address + 2
            write("#2" & Chr(13) & address & Chr(13) & currentline & Chr(13))
            ' The status text is replaced rather than appended, so only one line shows while
            ' values are sent.
            RTB1.Text = "Sending backup file to lamp memory..." & vbCr
        Next
        ' The success text is set once the loop ends. No reply from the lamp is checked.
        RTB1.Text = "Lamp configuration successfully restored!"

    End Sub

    Private Sub Label106_Click(sender As Object, e As EventArgs) Handles Label106.Click

    End Sub

    Private Sub VButton2_Click(sender As Object, e As EventArgs) Handles VButton2.Click

    End Sub

    Private Sub GroupBox35_Enter(sender As Object, e As EventArgs) Handles GroupBox35.Enter

    End Sub

    Private Sub Label103_Click(sender As Object, e As EventArgs) Handles Label103.Click

    End Sub

    Private Sub CheckBox18_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox18.CheckedChanged

    End Sub

    ''' <summary>
    ''' Stores the cloud strength (TrackBar1) at 936, the echo (TrackBar2) at 938, the offset at
    ''' 968, and the cloud check box as 1 or 0 at 934. Button70 reads these same four addresses
    ''' back.
    ''' </summary>
    Private Sub Button71_Click(sender As Object, e As EventArgs) Handles Button71.Click
        write("#2" & Chr(13) & 936 & Chr(13) & TrackBar1.Value & Chr(13))
        write("#2" & Chr(13) & 938 & Chr(13) & TrackBar2.Value & Chr(13))
        write("#2" & Chr(13) & 968 & Chr(13) & NumericUpDown22.Value & Chr(13))
        If VCheckBox2.Checked = True Then
            write("#2" & Chr(13) & 934 & Chr(13) & 1 & Chr(13))
        Else
            write("#2" & Chr(13) & 934 & Chr(13) & 0 & Chr(13))
        End If
    End Sub

    Private Sub Button70_Click(sender As Object, e As EventArgs) Handles Button70.Click
        write("#1" & Chr(13) & 936 & Chr(13))
        ' Val(rx) is stored in a Byte, so a reply above 255 overflows. A value outside TrackBar1's
        ' range is rejected by the Value setter.
        Dim stan_cloudmode As Byte = Val(rx)
        TrackBar1.Value = stan_cloudmode
        TrackBar1.Update()
        ' The bands are 1–19 negligible, 20–39 weak, 40–59 moderate, 60–79 strong and 80–99
        ' overcast. A value of 0, or 100 and above, leaves Label97 unchanged.
        If TrackBar1.Value > 0 And TrackBar1.Value < 20 Then Label97.Text = "negligible"
        If TrackBar1.Value >= 20 And TrackBar1.Value < 40 Then Label97.Text = "weak"
        If TrackBar1.Value >= 40 And TrackBar1.Value < 60 Then Label97.Text = "moderate"
        If TrackBar1.Value >= 60 And TrackBar1.Value < 80 Then Label97.Text = "strong"
        If TrackBar1.Value >= 80 And TrackBar1.Value < 100 Then Label97.Text = "overcast"
        write("#1" & Chr(13) & 938 & Chr(13))
        Dim stan_echo As Byte = Val(rx)
        TrackBar2.Value = stan_echo
        TrackBar2.Update()
        Label98.Text = TrackBar2.Value
        write("#1" & Chr(13) & 968 & Chr(13))
        Dim stan_offset As Byte = Val(rx)
        NumericUpDown22.Value = stan_offset
        ' Only offsets 0, 1 and 2 pick a ComboBox5 entry. Changing SelectedIndex raises
        ' ComboBox5_SelectedIndexChanged, which sets NumericUpDown22 and whether it is enabled.
        If stan_offset = 0 Then ComboBox5.SelectedIndex = 0
        If stan_offset = 1 Then ComboBox5.SelectedIndex = 1
        If stan_offset = 2 Then ComboBox5.SelectedIndex = 2
        write("#1" & Chr(13) & 934 & Chr(13))
        Dim cloud_disable As Byte = Val(rx)
        ' In a single-line If, both statements after the colon depend on the condition. A reply
        ' other than 0 or 1 leaves the check box as it was.
        If cloud_disable = 1 Then VCheckBox2.Checked = True : VCheckBox2.Update()
        If cloud_disable = 0 Then VCheckBox2.Checked = False : VCheckBox2.Update()


    End Sub

    ''' <summary>
    ''' Stores the offset at 968, a value derived from the cloud strength at 1022, and 1 at 1024.
    ''' </summary>
    Private Sub Button72_Click(sender As Object, e As EventArgs) Handles Button72.Click
        write("#2" & Chr(13) & 968 & Chr(13) & NumericUpDown22.Value & Chr(13))
        Dim wyslac As Integer
        Dim zmiana As Integer
        ' Assigning the Double result to an Integer rounds it. For example, 50/1.3 = 38.46 becomes
        ' 38, so 62 is sent; 100 gives 77, so 23 is sent; 0 sends 100.
        zmiana = TrackBar1.Value / 1.3
        wyslac = 100 - zmiana
        write("#2" & Chr(13) & 1022 & Chr(13) & wyslac & Chr(13))
        write("#2" & Chr(13) & 1024 & Chr(13) & 1 & Chr(13))

    End Sub

    ''' <summary>
    ''' Uses the same bands as Button70, so the label follows the slider while it is dragged.
    ''' </summary>
    Private Sub TrackBar1_Scroll(sender As Object, e As EventArgs) Handles TrackBar1.Scroll
        If TrackBar1.Value > 0 And TrackBar1.Value < 20 Then Label97.Text = "negligible"
        If TrackBar1.Value >= 20 And TrackBar1.Value < 40 Then Label97.Text = "weak"
        If TrackBar1.Value >= 40 And TrackBar1.Value < 60 Then Label97.Text = "moderate"
        If TrackBar1.Value >= 60 And TrackBar1.Value < 80 Then Label97.Text = "strong"
        If TrackBar1.Value >= 80 And TrackBar1.Value < 100 Then Label97.Text = "overcast"
    End Sub

    Private Sub TrackBar2_Scroll(sender As Object, e As EventArgs) Handles TrackBar2.Scroll
        Label98.Text = TrackBar2.Value
    End Sub

    ''' <summary>
    ''' Has no Handles clause. It stores 100 at 1022, which is what Button72 sends for a cloud
    ''' strength of 0, but stores 0 at 1024 where Button72 stores 1.
    ''' </summary>
    Private Sub Button81_Click(sender As Object, e As EventArgs)
        write("#2" & Chr(13) & 1022 & Chr(13) & 100 & Chr(13))
        write("#2" & Chr(13) & 1024 & Chr(13) & 0 & Chr(13))

    End Sub

    ''' <summary>
    ''' Entries 0 and 1 fix the offset at 0 or 1. Only entry 2 lets the offset be typed, and any
    ''' other index, including -1, disables NumericUpDown22.
    ''' </summary>
    Private Sub ComboBox5_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox5.SelectedIndexChanged
        If ComboBox5.SelectedIndex = 0 Then NumericUpDown22.Value = 0
        If ComboBox5.SelectedIndex = 1 Then NumericUpDown22.Value = 1
        If ComboBox5.SelectedIndex = 2 Then NumericUpDown22.Enabled = True Else NumericUpDown22.Enabled = False

    End Sub

    Private Sub VGroupBox2_Enter(sender As Object, e As EventArgs) Handles VGroupBox2.Enter

    End Sub

    ''' <summary>
    ''' Has no Handles clause. It works like the memory backup but reads only addresses 2 through
    ''' 1024, which is 512 values, and saves them as a .bsf file. The progress bar runs from 2 to
    ''' 1224, while the addresses stop at 1024.
    ''' </summary>
    Private Sub Button76_Click(sender As Object, e As EventArgs)
        RTB1.Text = RTB1.Text & "Export settings in progress. Please wait.." & vbCr
        RTB1.Refresh()


        RichTextBox5.Clear()
        VProgressBar1a.Minimum = 2
        VProgressBar1a.Maximum = 1224
        GroupBox26.Text = "Export settings progress"
        Dim address As Integer
        address = 2
        Do
            VProgressBar1a.Value = address
            VProgressBar1a.Refresh()
            write("#1" & Chr(13) & address & Chr(13))
            RichTextBox5.Text = RichTextBox5.Text & rx & ","
            address = address + 2
        Loop While (address < 1024 + 1)
        RTB1.Text = RTB1.Text & "Export settings is finished.." & vbCr & "After file export application will shutdown - please start it again" & vbCr & " Preparing for file export.." & vbCr
        RTB1.Refresh()
        Dim saver As New SaveFileDialog
        Dim writer As IO.StreamWriter

        saver.Filter = "Basic Settings File [*.bsf*]|*.bsf|All Files [*.*]|*.*"
        saver.CheckPathExists = True
        saver.Title = "Save settings file "
        saver.ShowDialog(Me)
        Try
            writer = IO.File.CreateText(saver.FileName)
            writer.Write(RichTextBox5.Rtf)
            writer.Flush()
            writer.Close()
        Catch ex As Exception
            RTB1.Text = RTB1.Text & "Cancelled." & vbCr
            Exit Sub
        End Try
        Me.Close()
    End Sub

    ''' <summary>
    ''' Has no Handles clause. It restores a .bsf file with the same load, split and compaction
    ''' steps as the backup restore.
    ''' </summary>
    Private Sub Button77_Click(sender As Object, e As EventArgs)
        Dim address As Integer
        Dim openfile As New OpenFileDialog
        RichTextBox5.Clear()
        Dim reader As IO.StreamReader
        Dim currentline As String
        Dim temp As String
        openfile.Filter = "Basic Settings File [*.bsf*]|*.bsf|All Files [*.*]|*.*"
        openfile.CheckFileExists = True
        openfile.Title = "Open .bsf file"
        openfile.ShowDialog(Me)
        Try
            openfile.OpenFile().Close()

            reader = IO.File.OpenText(openfile.FileName)
            RichTextBox5.Rtf = reader.ReadToEnd()
            reader.Close()
        Catch ex As Exception
            ' A cancelled dialog or a file that cannot be read: nothing is sent.
            RTB1.Text = RTB1.Text & "Cancelled." & vbCr
            Exit Sub
        End Try
        RichTextBox5.Update()
        currentline = RichTextBox5.Text
        temp = RichTextBox5.Text
        Dim values As String() = Split(temp, ",")
        Dim nowy_counter As Integer
        Dim counter As Integer
        Dim line_counter As Long
        nowy_counter = -1
        For counter = 0 To values.Length - 1
            If values(counter) = "" Then
            Else
                nowy_counter = nowy_counter + 1
                values(nowy_counter) = values(counter)
            End If
        Next
        ReDim Preserve values(nowy_counter)
        address = 0
        VProgressBar1a.Maximum = 510
        VProgressBar1a.Minimum = 0
        ' Indexes 0 through 510 are sent, which is 511 values at addresses 2 through 1022. The
        ' file must yield at least 511 non-empty values.
        For line_counter = 0 To 510
            VProgressBar1a.Value = line_counter
            VProgressBar1a.Update()
            currentline = values(line_counter)
            address = line_counter * 2
            address = address + 2
            write("#2" & Chr(13) & address & Chr(13) & currentline & Chr(13))
            RTB1.Text = "Sending settings file to lamp memory..." & vbCr
        Next
        RTB1.Text = "Lamp settings successfully imported!"
    End Sub

    Private Sub VCheckBox8_CheckedChanged(sender As Object, e As EventArgs) Handles VCheckBox8.CheckedChanged

    End Sub

    Private Sub ComboBox4_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox4.SelectedIndexChanged, ComboBox6.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' While the box is checked, TabPage5 is disabled and 1 is stored at 2210; unchecking it
    ''' re-enables the tab and stores 0.
    ''' </summary>
    Private Sub CheckBox32_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox32.CheckedChanged
        If CheckBox32.Checked = True Then
            TabPage5.Enabled = False
            write("#2" & Chr(13) & 2210 & Chr(13) & 1 & Chr(13))
        Else
            TabPage5.Enabled = True
            write("#2" & Chr(13) & 2210 & Chr(13) & 0 & Chr(13))
        End If
    End Sub

    ''' <summary>
    ''' Each of CheckBox27 to CheckBox30 only enables or disables its own DateTimePicker. Nothing is
    ''' sent to the lamp.
    ''' </summary>
    Private Sub CheckBox30_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox30.CheckedChanged
        If CheckBox30.Checked = True Then
            DateTimePicker19.Enabled = True
        Else
            DateTimePicker19.Enabled = False
        End If
    End Sub

    Private Sub CheckBox29_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox29.CheckedChanged
        If CheckBox29.Checked = True Then
            DateTimePicker18.Enabled = True
        Else
            DateTimePicker18.Enabled = False
        End If
    End Sub

    Private Sub CheckBox28_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox28.CheckedChanged
        If CheckBox28.Checked = True Then
            DateTimePicker17.Enabled = True
        Else
            DateTimePicker17.Enabled = False
        End If
    End Sub

    Private Sub CheckBox27_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox27.CheckedChanged
        If CheckBox27.Checked = True Then
            DateTimePicker16.Enabled = True
        Else
            DateTimePicker16.Enabled = False
        End If
    End Sub

End Class
