' Draws a day-long power profile on Chart1 and sends groups of numbered parameter settings through
' write. When NumericUpDown5 changes and CheckBox6 is checked, the UART series is rebuilt from the
' start and stop times in DateTimePicker1 and DateTimePicker2. Those times are shifted by
' NumericUpDown5 and the curve is raised to NumericUpDown1's level. Button32 sends a fixed group
' of four settings plus the preset chosen in ListBox2, or only sets parameter 940 to 0 when
' VCheckBox8 is off. Time text is turned into numbers by convert_time_int together with the shared
' int_time field, and replies are read back from rx.
Imports System.Data.SqlClient
Imports System
Imports System.Drawing.Image
Imports System.Windows
Imports System.Windows.Forms
Imports System.Windows.Forms.DataVisualization.Charting

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Declared WithEvents so that the Handles clauses in this class can bind to these controls.
    ''' DateTimePicker1 and DateTimePicker2 give the start and stop times of the profile, and
    ''' NumericUpDown1 gives its height.
    ''' </summary>
    Friend WithEvents DateTimePicker5 As System.Windows.Forms.DateTimePicker
    Friend WithEvents DateTimePicker1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents DateTimePicker2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents NumericUpDown1 As System.Windows.Forms.NumericUpDown

    ''' <summary>
    ''' Counts days from 31 December 1999, so 1 January 2000 gives 1 and 1 February 2000 gives 32.
    ''' Because the year is fixed at 2000 rather than taken from the picked date, the count keeps
    ''' growing across later years. Subtract includes the time of day, and .Days keeps only whole
    ''' days, so any hours past midnight are dropped.
    ''' </summary>
    Private Sub DateTimePicker5_ValueChanged(sender As Object, e As EventArgs) Handles DateTimePicker5.ValueChanged
        Dim nowDate As Date = DateTimePicker5.Value
        Dim currentYear As Integer = 2000
        Dim firstDayOfYear As Date = New Date(currentYear, 1, 1)
        Dim doy As Integer = nowDate.Subtract(firstDayOfYear.AddDays(-1)).Days
    End Sub

    Private Sub ComboBox3_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox3.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Runs only while CheckBox6 is checked and redraws the whole UART series each time. Points are
    ''' cleared first, so repeated changes replace the curve instead of adding more points to it.
    ''' </summary>
    Private Sub NumericUpDown5_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDown5.ValueChanged
        If CheckBox6.Checked = True Then
            Chart1.Series("UART").Points.Clear()
            Dim start_time As Integer
            ' The code reads int_time straight after each convert_time_int call. The two steps
            ' must stay together and in this order, or one time would be read in place of the
            ' other.
            convert_time_int(DateTimePicker1.Text)
            start_time = int_time
            Dim start_time_prog As Integer
            ' NumericUpDown5.Value is a Decimal, and assigning the sum to an Integer rounds it.
            ' With a start of 360 and an offset of 30, start_time_prog becomes 390.
            start_time_prog = start_time + NumericUpDown5.Value
            Label33.Text = start_time
            Dim stop_time As Integer
            convert_time_int(DateTimePicker2.Text)
            stop_time = int_time
            Dim stop_time_prog As Integer
            stop_time_prog = stop_time + NumericUpDown5.Value

            ' Builds a trapezoid over the span 0 to 1440. Take start 360, stop 1080, offset 30 and
            ' NumericUpDown1 at 80. The points are (0,0), (360,0), (390,80), (1080,80), (1110,0)
            ' and (1440,0). The line rises over the offset after the start and falls over the same
            ' offset after the stop.
            Chart1.Series("UART").Points.AddXY(0, 0)
            Chart1.Series("UART").Points.AddXY(start_time, 0)
            Label8.Text = start_time_prog
            Chart1.Series("UART").Points.AddXY(start_time_prog, NumericUpDown1.Value)

            Chart1.Series("UART").Points.AddXY(stop_time, NumericUpDown1.Value)
            Label9.Text = stop_time_prog
            Chart1.Series("UART").Points.AddXY(stop_time_prog, 0)
            Chart1.Series("UART").Points.AddXY(1440, 0)

            ' Axis settings are applied again on every redraw. X is fixed to 0–1440, with minor
            ' grid lines every 180 and major ones every 720. Y is fixed to 0–100 with labels every
            ' 20, so NumericUpDown1 values above 100 are drawn past the top of the axis.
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

    ''' <summary>
    ''' Each write sends "#2", a parameter number and a value, each followed by a carriage return.
    ''' When VCheckBox8 is checked, the base group of four (940, 4, 6, 18) goes out first. Then, if
    ''' ListBox2's index is 0 through 7, that index's preset for parameters 942, 944 and 906–916 is
    ''' sent, followed by the base group again. Any other index, including -1 when nothing is
    ''' selected, sends only the first base group.
    ''' </summary>
    Private Sub Button32_Click(sender As Object, e As EventArgs) Handles Button32.Click


        If VCheckBox8.Checked = True Then
            write("#2" & vbCr & 940 & vbCr & 1 & vbCr) 'ET produkce
            write("#2" & vbCr & 4 & vbCr & 600 & vbCr) 'Off/On
            write("#2" & vbCr & 6 & vbCr & 1080 & vbCr) 'ON/OFF
            write("#2" & vbCr & 18 & vbCr & 7200 & vbCr) 'AVG

            ' The eight index blocks differ only in the values sent for 942, 944, 908 and 910–916.
            ' The order inside each block is the same, so a new preset should follow that pattern.
            If ListBox2.SelectedIndex = 0 Then
                write("#2" & vbCr & 942 & vbCr & 30 & vbCr) 'uhel sklonu systemu
                write("#2" & vbCr & 944 & vbCr & 1 & vbCr) 'pohonu osa
                ' The checkbox is already checked on this path, so setting it again only forces a
                ' repaint through Update. Because this branch never clears it, the check at the
                ' end of the method can only fire if the box was unchecked on entry.
                VCheckBox8.Checked = True
                VCheckBox8.Update()
                write("#2" & vbCr & 906 & vbCr & 100 & vbCr) 'AutoCosTheta
                write("#2" & vbCr & 908 & vbCr & 90 & vbCr) 'MinCosTheta
                write("#2" & vbCr & 904 & vbCr & 100 & vbCr) 'v rano
                write("#2" & vbCr & 902 & vbCr & 100 & vbCr) 'v poledne
                write("#2" & vbCr & 910 & vbCr & 100 & vbCr) 'v odpoledne
                write("#2" & vbCr & 912 & vbCr & 100 & vbCr) 'v podvecer
                write("#2" & vbCr & 914 & vbCr & 40 & vbCr) 'v rano
                write("#2" & vbCr & 916 & vbCr & 40 & vbCr) 'v poledne
                ' Update repaints Label88 at once, so the chosen index shows before the remaining
                ' writes in this handler finish.
                Label88.Text = ListBox2.SelectedIndex
                Label88.Update()

                write("#2" & vbCr & 940 & vbCr & 1 & vbCr) 'ET produkce
                write("#2" & vbCr & 4 & vbCr & 600 & vbCr) 'Off/On
                write("#2" & vbCr & 6 & vbCr & 1080 & vbCr) 'ON/OFF
                write("#2" & vbCr & 18 & vbCr & 7200 & vbCr) 'AVG
            End If
            If ListBox2.SelectedIndex = 1 Then
                write("#2" & vbCr & 942 & vbCr & 40 & vbCr) 'uhel sklonu systemu
                write("#2" & vbCr & 944 & vbCr & 1 & vbCr) 'pohonu osa
                VCheckBox8.Checked = True
                VCheckBox8.Update()
                write("#2" & vbCr & 906 & vbCr & 100 & vbCr) 'AutoCosTheta
                write("#2" & vbCr & 908 & vbCr & 100 & vbCr) 'MinCosTheta
                write("#2" & vbCr & 904 & vbCr & 100 & vbCr) 'v rano
                write("#2" & vbCr & 902 & vbCr & 100 & vbCr) 'v poledne
                write("#2" & vbCr & 910 & vbCr & 100 & vbCr) 'v odpoledne
                write("#2" & vbCr & 912 & vbCr & 80 & vbCr) 'v rano
                write("#2" & vbCr & 914 & vbCr & 70 & vbCr) 'v poledne
                write("#2" & vbCr & 916 & vbCr & 60 & vbCr) 'v odpoledne
                Label88.Text = ListBox2.SelectedIndex
                Label88.Update()

                write("#2" & vbCr & 940 & vbCr & 1 & vbCr) 'ET produkce
                write("#2" & vbCr & 4 & vbCr & 600 & vbCr) 'Off/On
                write("#2" & vbCr & 6 & vbCr & 1080 & vbCr) 'ON/OFF
                write("#2" & vbCr & 18 & vbCr & 7200 & vbCr) 'AVG
            End If
            If ListBox2.SelectedIndex = 2 Then
                write("#2" & vbCr & 942 & vbCr & 50 & vbCr) 'uhel sklonu systemu
                write("#2" & vbCr & 944 & vbCr & 2 & vbCr) 'pohonu osa
                VCheckBox8.Checked = True
                VCheckBox8.Update()
                write("#2" & vbCr & 906 & vbCr & 100 & vbCr) 'AutoCosTheta
                write("#2" & vbCr & 908 & vbCr & 100 & vbCr) 'MinCosTheta
                write("#2" & vbCr & 904 & vbCr & 100 & vbCr) 'v rano
                write("#2" & vbCr & 902 & vbCr & 100 & vbCr) 'v poledne
                write("#2" & vbCr & 910 & vbCr & 80 & vbCr) 'v odpoledne
                write("#2" & vbCr & 912 & vbCr & 100 & vbCr) 'v rano
                write("#2" & vbCr & 914 & vbCr & 40 & vbCr) 'v poledne
                write("#2" & vbCr & 916 & vbCr & 90 & vbCr) 'v odpoledne
                Label88.Text = ListBox2.SelectedIndex
                Label88.Update()

                write("#2" & vbCr & 940 & vbCr & 1 & vbCr) 'ET produkce
                write("#2" & vbCr & 4 & vbCr & 600 & vbCr) 'Off/On
                write("#2" & vbCr & 6 & vbCr & 1080 & vbCr) 'ON/OFF
                write("#2" & vbCr & 18 & vbCr & 7200 & vbCr) 'AVG
            End If
            If ListBox2.SelectedIndex = 3 Then
                write("#2" & vbCr & 942 & vbCr & 45 & vbCr) 'uhel sklonu systemu
                write("#2" & vbCr & 944 & vbCr & 1 & vbCr) 'pohonu osa
                VCheckBox8.Checked = True
                VCheckBox8.Update()
                write("#2" & vbCr & 906 & vbCr & 100 & vbCr) 'AutoCosTheta
                write("#2" & vbCr & 908 & vbCr & 100 & vbCr) 'MinCosTheta
                write("#2" & vbCr & 904 & vbCr & 100 & vbCr) 'v rano
                write("#2" & vbCr & 902 & vbCr & 100 & vbCr) 'v poledne
                write("#2" & vbCr & 910 & vbCr & 100 & vbCr) 'v odpoledne
                write("#2" & vbCr & 912 & vbCr & 60 & vbCr) 'v rano
                write("#2" & vbCr & 914 & vbCr & 100 & vbCr) 'v poledne
                write("#2" & vbCr & 916 & vbCr & 100 & vbCr) 'v odpoledne
                Label88.Text = ListBox2.SelectedIndex
                Label88.Update()

                write("#2" & vbCr & 940 & vbCr & 1 & vbCr) 'ET produkce
                write("#2" & vbCr & 4 & vbCr & 600 & vbCr) 'Off/On
                write("#2" & vbCr & 6 & vbCr & 1080 & vbCr) 'ON/OFF
                write("#2" & vbCr & 18 & vbCr & 7200 & vbCr) 'AVG
            End If
            If ListBox2.SelectedIndex = 4 Then
                write("#2" & vbCr & 942 & vbCr & 40 & vbCr) 'uhel sklonu systemu
                write("#2" & vbCr & 944 & vbCr & 1 & vbCr) 'pohonu osa
                VCheckBox8.Checked = True
                VCheckBox8.Update()
                write("#2" & vbCr & 906 & vbCr & 100 & vbCr) 'AutoCosTheta
                write("#2" & vbCr & 908 & vbCr & 90 & vbCr) 'MinCosTheta
                write("#2" & vbCr & 904 & vbCr & 100 & vbCr) 'v rano
                write("#2" & vbCr & 902 & vbCr & 100 & vbCr) 'v poledne
                write("#2" & vbCr & 910 & vbCr & 50 & vbCr) 'v odpoledne
                write("#2" & vbCr & 912 & vbCr & 70 & vbCr) 'v rano
                write("#2" & vbCr & 914 & vbCr & 20 & vbCr) 'v poledne
                write("#2" & vbCr & 916 & vbCr & 100 & vbCr) 'v odpoledne
                Label88.Text = ListBox2.SelectedIndex
                Label88.Update()

                write("#2" & vbCr & 940 & vbCr & 1 & vbCr) 'ET produkce
                write("#2" & vbCr & 4 & vbCr & 600 & vbCr) 'Off/On
                write("#2" & vbCr & 6 & vbCr & 1080 & vbCr) 'ON/OFF
                write("#2" & vbCr & 18 & vbCr & 7200 & vbCr) 'AVG
            End If
            If ListBox2.SelectedIndex = 5 Then
                write("#2" & vbCr & 942 & vbCr & 50 & vbCr) 'uhel sklonu systemu
                write("#2" & vbCr & 944 & vbCr & 3 & vbCr) 'pohonu osa
                VCheckBox8.Checked = True
                VCheckBox8.Update()
                write("#2" & vbCr & 906 & vbCr & 100 & vbCr) 'AutoCosTheta
                write("#2" & vbCr & 908 & vbCr & 100 & vbCr) 'MinCosTheta
                write("#2" & vbCr & 904 & vbCr & 100 & vbCr) 'v rano
                write("#2" & vbCr & 902 & vbCr & 100 & vbCr) 'v poledne
                write("#2" & vbCr & 910 & vbCr & 100 & vbCr) 'v odpoledne
                write("#2" & vbCr & 912 & vbCr & 100 & vbCr) 'v rano
                write("#2" & vbCr & 914 & vbCr & 100 & vbCr) 'v poledne
                write("#2" & vbCr & 916 & vbCr & 100 & vbCr) 'v odpoledne
                Label88.Text = ListBox2.SelectedIndex
                Label88.Update()

                write("#2" & vbCr & 940 & vbCr & 1 & vbCr) 'ET produkce
                write("#2" & vbCr & 4 & vbCr & 600 & vbCr) 'Off/On
                write("#2" & vbCr & 6 & vbCr & 1080 & vbCr) 'ON/OFF
                write("#2" & vbCr & 18 & vbCr & 7200 & vbCr) 'AVG
            End If
            If ListBox2.SelectedIndex = 6 Then
                write("#2" & vbCr & 942 & vbCr & 40 & vbCr) 'uhel sklonu systemu
                write("#2" & vbCr & 944 & vbCr & 2 & vbCr) 'pohonu osa
                VCheckBox8.Checked = True
                VCheckBox8.Update()
                write("#2" & vbCr & 906 & vbCr & 100 & vbCr) 'AutoCosTheta
                write("#2" & vbCr & 908 & vbCr & 100 & vbCr) 'MinCosTheta
                write("#2" & vbCr & 904 & vbCr & 100 & vbCr) 'v rano
                write("#2" & vbCr & 902 & vbCr & 100 & vbCr) 'v poledne
                write("#2" & vbCr & 910 & vbCr & 100 & vbCr) 'v odpoledne
                write("#2" & vbCr & 912 & vbCr & 70 & vbCr) 'v rano
                write("#2" & vbCr & 914 & vbCr & 100 & vbCr) 'v poledne
                write("#2" & vbCr & 916 & vbCr & 100 & vbCr) 'v odpoledne
                Label88.Text = ListBox2.SelectedIndex
                Label88.Update()

                write("#2" & vbCr & 940 & vbCr & 1 & vbCr) 'ET produkce
                write("#2" & vbCr & 4 & vbCr & 600 & vbCr) 'Off/On
                write("#2" & vbCr & 6 & vbCr & 1080 & vbCr) 'ON/OFF
                write("#2" & vbCr & 18 & vbCr & 7200 & vbCr) 'AVG
            End If
            If ListBox2.SelectedIndex = 7 Then
                write("#2" & vbCr & 942 & vbCr & 40 & vbCr) 'uhel sklonu systemu
                write("#2" & vbCr & 944 & vbCr & 3 & vbCr) 'pohonu osa
                VCheckBox8.Checked = True
                VCheckBox8.Update()
                write("#2" & vbCr & 906 & vbCr & 100 & vbCr) 'AutoCosTheta
                write("#2" & vbCr & 908 & vbCr & 100 & vbCr) 'MinCosTheta
                write("#2" & vbCr & 904 & vbCr & 100 & vbCr) 'v rano
                write("#2" & vbCr & 902 & vbCr & 100 & vbCr) 'v poledne
                write("#2" & vbCr & 910 & vbCr & 100 & vbCr) 'v odpoledne
                write("#2" & vbCr & 912 & vbCr & 70 & vbCr) 'v rano
                write("#2" & vbCr & 914 & vbCr & 100 & vbCr) 'v poledne
                write("#2" & vbCr & 916 & vbCr & 100 & vbCr) 'v odpoledne
                Label88.Text = ListBox2.SelectedIndex
                Label88.Update()

                write("#2" & vbCr & 940 & vbCr & 1 & vbCr) 'ET produkce
                write("#2" & vbCr & 4 & vbCr & 600 & vbCr) 'Off/On
                write("#2" & vbCr & 6 & vbCr & 1080 & vbCr) 'ON/OFF
                write("#2" & vbCr & 18 & vbCr & 7200 & vbCr) 'AVG
            End If
        End If


        ' With VCheckBox8 unchecked, only parameter 940 is written, and its value is 0. All the
        ' other parameters keep whatever values they last received.
        If Not VCheckBox8.Checked Then
            write("#2" & vbCr & 940 & vbCr & 0 & vbCr) 'ET produkce

        End If

    End Sub

    ''' <summary>
    ''' Has no Handles clause, so it runs only if it is attached to an event elsewhere. It sends
    ''' "#1" with parameter 942 and no value, unlike the "#2" writes that carry a value.
    ''' </summary>
    Private Sub Button24_Click_3(sender As Object, e As EventArgs)
        statustx()
        write("#1" & vbCr & "942" & vbCr)
        ' Val reads the leading numeric part of rx and returns 0 if there is none. The resulting
        ' Double is rounded when it is stored in the Integer.
        Dim tmp As Integer = Val(rx)
    End Sub

    Private Sub GroupBox23_Enter(sender As Object, e As EventArgs) Handles GroupBox23.Enter

    End Sub
End Class
