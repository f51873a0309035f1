Imports System.ComponentModel
Imports System.Runtime.InteropServices

' Connection and menu actions against the lamp stand-in.
Public Class ConnectionTests

    ' Lets the form run (timers, dialogs) until the condition holds or ms have passed.
    Friend Shared Sub Wait(ByVal until As Func(Of Boolean), ByVal ms As Integer)
        ' The condition is checked before each pass, so one that already holds returns at once;
        ' otherwise messages are pumped and the thread sleeps 20 ms, letting timers and clicks
        ' queued with BeginInvoke run. When time runs out it returns without failing, so callers
        ' assert afterwards, and passing Function() False turns it into a plain pause of ms
        ' milliseconds.
        Dim clock = Diagnostics.Stopwatch.StartNew()
        While Not until() AndAlso clock.ElapsedMilliseconds < ms
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        End While
    End Sub

    <Fact>
    Public Sub ConnectReadsTimersAndEnablesTabs()
        ' Times are stored as minutes of the day, and the picker order 8, 9, 12, 13, 24, 25, 26,
        ' 27 follows addresses 1100 to 1114 in steps of 2: 450 is 07:30, 1439 is 23:59, and the
        ' unset 1108 gives 00:00. Word 18 is held in seconds, so 3600 shows as 60 in
        ' NumericUpDown5.
        Using line As New LampLine("--version", "2.17", "--state", LampLine.StateFile("18=3600", "1100=450", "1102=605", "1104=60", "1106=1439", "1110=720", "1112=5", "1114=1320"))
            Dim form = line.Connect()
            Assert.Contains("Firmware version: 2.17", form.RTB1.Text)
            Assert.Equal(2.17, form.frmver)
            Assert.Equal(60D, form.Find(Of NumericUpDown)("NumericUpDown5").Value)
            Dim pickers = {form.DateTimePicker8, form.DateTimePicker9, form.DateTimePicker12, form.DateTimePicker13, form.DateTimePicker24, form.DateTimePicker25, form.DateTimePicker26, form.DateTimePicker27}
            Assert.Equal({"07:30", "10:05", "01:00", "23:59", "00:00", "12:00", "00:05", "22:00"}, pickers.Select(Function(p) p.Value.ToString("HH:mm")))
            Assert.True(form.TabPage2.Enabled AndAlso form.TabPage3.Enabled AndAlso form.TabPage5.Enabled AndAlso form.TabPage8.Enabled)
            Assert.True(form.SerialPort1.IsOpen)
        End Using
    End Sub

    <Fact>
    Public Sub ConnectRefusesOtherModelsAndReportsAPortThatWillNotOpen()
        ' Model "Err" with version 0.9 is refused: the version is echoed, the port is closed again
        ' and the tabs stay disabled.
        Using line As New LampLine("--model", "Err", "--version", "0.9")
            Dim form = line.OpenForm()
            form.Button2.PerformClick()
            Assert.Contains("!!Please check manufacturer website for latest firmware/software: 0.9" & vbCr & "Port #" & line.Port & " is closed.", form.RTB1.Text)
            Assert.False(form.SerialPort1.IsOpen)
            Assert.False(form.TabPage2.Enabled)
            ' The user picks a port that does not exist and tries again.
            form.ComboBox1.Text = "/dev/ttyNOWHERE"
            ' With a port that cannot be opened, the log ends with the firmware-upgrades line and
            ' nothing after it.
            form.Button2.PerformClick()
            Assert.EndsWith("Please check manufacturer website for latest firmware upgrades. " & vbCr, form.RTB1.Text)
        End Using
        ' Model "3ch" is refused before any request 88 reaches the line, and Button2 stays enabled
        ' for another attempt.
        Using line As New LampLine("--model", "3ch")
            Dim form = line.OpenForm()
            form.Button2.PerformClick()
            Assert.EndsWith("Port #" & line.Port & " is closed." & vbCr & "Not supported firmware.Connection attempt failed." & vbCr, form.RTB1.Text)
            Assert.False(form.SerialPort1.IsOpen)
            Assert.True(form.Button2.Enabled)
            Assert.DoesNotContain("#88", line.Log())
        End Using
    End Sub

    <Fact>
    Public Sub ConnectWithoutCheckAsksOnlyTheVersion()
        ' Button49 connects even though the model is "Err"; the log shows request 88 answered with
        ' 1.05 and no request 89.
        Using line As New LampLine("--model", "Err")
            Dim form = line.OpenForm()
            form.TabControl1.SelectedTab = form.TabPage9
            Application.DoEvents()
            form.Button49.PerformClick()
            Assert.Contains("Emergency connect the lamp has been completed successfully", form.RTB1.Text)
            Assert.Contains("#88 => 1.05", line.Log())
            Assert.DoesNotContain("#89", line.Log())
            Assert.True(form.TabPage2.Enabled AndAlso form.TabPage3.Enabled AndAlso form.TabPage5.Enabled AndAlso form.TabPage8.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub SendClockSendsNowOrTheTypedTime()
        Using line As New LampLine("--state", LampLine.StateFile("968=5"))
            Dim form = line.Connect()
            form.TabControl1.SelectedTab = form.TabPage2
            ' Lets the form run its timers for 1.2 s on TabPage2 before the click.
            Wait(Function() False, 1200)
            form.Button5.PerformClick()
            Assert.Equal(0, line.Word(968))
            Assert.InRange(Date.Parse(line.State("clock")), Now.AddSeconds(-5), Now)
            ' Ticked, the pickers keep what the user typed.
            form.CheckBox4.Checked = True
            ' With CheckBox4 ticked, the date comes from DateTimePicker4 and the time of day from
            ' DateTimePicker3, giving 2031-05-06 07:08:09 below.
            form.DateTimePicker4.Value = #5/6/2031#
            form.DateTimePicker3.Value = #5/6/2031 7:08:09 AM#
            Wait(Function() False, 1200)
            form.Button5.PerformClick()
            Assert.Equal("2031-05-06 07:08:09", line.State("clock"))
        End Using
    End Sub

    <Fact>
    Public Sub ResetSends100()
        Using line As New LampLine()
            Dim form = line.Connect()
            form.TabControl1.SelectedTab = form.TabPage9
            Application.DoEvents()
            form.Button23.PerformClick()
            Assert.Contains("#100 => Resetting...", line.Log())
            Assert.Equal("Resetting...", form.rx)
        End Using
    End Sub

    <Fact>
    Public Sub TemperaturesArePolledOnlyWhileThePortIsOpen()
        Using line As New LampLine("--temp1", "215", "--temp2", "198")
            ' The first poll comes 10 s after start; with the port closed it asks nothing.
            Dim form = line.OpenForm()
            ' Timer3's interval reaching 100000 marks the first poll as done. Up to that point the
            ' closed port has sent no request 4, and Label42 still shows "--".
            Wait(Function() form.Timer3.Interval = 100000, 15000)
            Assert.Equal(100000, form.Timer3.Interval)
            Assert.DoesNotContain("#4", line.Log())
            Assert.Equal("--", form.Label42.Text)
            form.Close()
            ' The form is reopened and connected. 215 is then shown in tenths as 21.5ºC on
            ' Label42, and 198 as 19.8ºC on Label28.
            form = line.Connect()
            Wait(Function() form.Label28.Text <> "--", 15000)
            Assert.Equal("21.5" & ChrW(&HBA) & "C", form.Label42.Text)
            Assert.Equal("19.8" & ChrW(&HBA) & "C", form.Label28.Text)
        End Using
    End Sub

    ' What an action hands to the system's opener. A fake xdg-open first on PATH records it, so no
    ' browser opens; Mono 6.8 finds it but never runs it and throws, and its process trace shows
    ' the address instead.
    Private Shared Function Opened(ByVal action As Action) As String
        Dim bin As String = Path.Combine(Path.GetTempPath(), "fakeopener")
        Directory.CreateDirectory(bin)
        ' A file left over from an earlier call is deleted so that it cannot be read as this
        ' call's result.
        File.Delete(bin & "/opened")
        File.WriteAllText(bin & "/xdg-open", "#!/bin/sh" & vbLf & "echo ""$@"" > " & bin & "/opened" & vbLf)
        Diagnostics.Process.Start("chmod", "+x " & bin & "/xdg-open").WaitForExit()
        ' The prefix check keeps repeated calls from growing PATH.
        If Not Environment.GetEnvironmentVariable("PATH").StartsWith(bin) Then Environment.SetEnvironmentVariable("PATH", bin & ":" & Environment.GetEnvironmentVariable("PATH"))
        monoLog = New System.Collections.Concurrent.ConcurrentQueue(Of String)
        ' Only the process-related trace messages are captured, at debug level, and only while the
        ' action runs; afterwards level and mask go back to error and all.
        mono_trace_set_log_handler(keepCallback, IntPtr.Zero)
        mono_trace_set_mask_string("io-layer-process")
        mono_trace_set_level_string("debug")
        Dim failure = Record.Exception(action)
        mono_trace_set_level_string("error")
        mono_trace_set_mask_string("all")
        If failure Is Nothing Then
            ' When the action did not throw, the fake opener's output file is awaited for up to 5
            ' s and its trimmed text is returned.
            Wait(Function() File.Exists(bin & "/opened"), 5000)
            Return File.ReadAllText(bin & "/opened").Trim()
        End If
        Assert.IsType(Of Win32Exception)(failure)
        ' When the action threw, the result is the first captured trace text that follows
        ' "Couldn't find executable ".
        Return monoLog.Select(Function(s) Text.RegularExpressions.Regex.Match(s, "Couldn't find executable (.*)").Groups(1).Value).First(Function(s) s <> "")
    End Function

    Private Delegate Sub LogCallback(domain As IntPtr, level As IntPtr, message As IntPtr, fatal As Integer, data As IntPtr)
    <DllImport("__Internal")> Private Shared Sub mono_trace_set_log_handler(callback As LogCallback, data As IntPtr)
    End Sub
    <DllImport("__Internal")> Private Shared Sub mono_trace_set_level_string(level As String)
    End Sub
    <DllImport("__Internal")> Private Shared Sub mono_trace_set_mask_string(mask As String)
    End Sub
    Private Shared monoLog As New System.Collections.Concurrent.ConcurrentQueue(Of String)
    ''' <summary>
    ''' The delegate is held in a shared field so that the garbage collector cannot free it while
    ''' native code still calls it. A fatal message stops the process through FailFast.
    ''' </summary>
    Private Shared ReadOnly keepCallback As LogCallback = Sub(d, l, m, f, u)
                                                              Dim text As String = Marshal.PtrToStringAnsi(m)
                                                              monoLog.Enqueue(text)
                                                              If f <> 0 Then Environment.FailFast(text)
                                                          End Sub

    ' A menu item as the user reaches it: a title on the form's menu strip, then an item under it.
    Private Shared Function Menu(ByVal form As Form, ByVal title As String, ByVal item As String) As ToolStripItem
        ' Single throws if the title or the item is missing or appears twice, and titles are
        ' matched with their & markers, as in "&File".
        Dim top = form.MainMenuStrip.Items.OfType(Of ToolStripMenuItem)().Single(Function(i) i.Text = title)
        Return top.DropDownItems.OfType(Of ToolStripItem)().Single(Function(i) i.Text = item)
    End Function

    <Fact>
    Public Sub ClosingSavesIniAndMenuShowsAboutIniPathAndSupportAddress()
        Using line As New LampLine("--version", "3.4")
            Dim form = line.Connect()
            form.enable_tcrit = 1
            ' The ini file is deleted so that only the Exit path can rewrite it, and the
            ' Enable_tcrit=1 it holds proves the field was saved.
            File.Delete(LampLine.IniPath)
            Menu(form, "&File", "E&xit").PerformClick()
            Assert.True(form.IsDisposed)
            Assert.Equal({"[Settings]", "Comportname=" & line.Port, "Enable_tcrit=1"}, File.ReadAllLines(LampLine.IniPath).Where(Function(s) s <> ""))
            ' The next start reads it back.
            form = DrasaRex.My.MyProject.Forms.Form1
            form.Show()
            Assert.Equal(line.Port, form.ComboBox1.Text)
            Assert.Equal(1, form.enable_tcrit)
            form.Button2.PerformClick()

            Menu(form, "&Help", "&About").PerformClick()
            Dim about = Application.OpenForms.OfType(Of DrasaRex.firmware)().Single()
            Assert.Equal("Lamp firmware version: 3.4", about.Label2.Text)

            Dialogs.Reset()
            ' The answer is queued before the click because the message box is modal and the
            ' Dialogs timer has to press OK while it is open; its text lands in Dialogs.Seen.
            Dialogs.Answer("OK")
            Menu(form, "&Help", "Settings file &location").PerformClick()
            Assert.Equal({Path.GetDirectoryName(LampLine.IniPath) & "\MIREREX.ini"}, Dialogs.Seen)

            Assert.Equal("http://www.lamp-vendor.example/", Opened(Sub() Menu(form, "&Help", "&Technical support").PerformClick()))
        End Using
    End Sub
End Class
