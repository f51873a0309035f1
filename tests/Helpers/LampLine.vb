Imports System.Diagnostics

' A serial line with the lamp stand-in (stubs/lamp) on one end, and the main form opened on the
' other, as a user starts the program with MIREREX.ini pointing at the port.
Public Class LampLine
    Implements IDisposable

    Public ReadOnly Port As String
    Public ReadOnly LogPath As String
    Public ReadOnly StatePath As String
    Private ReadOnly pids As String

    Public Shared ReadOnly Property RepoRoot As String
        Get
            Dim d As String = Path.GetDirectoryName(GetType(LampLine).Assembly.Location)
            While Not File.Exists(Path.Combine(d, "stubs", "lamp", "line.sh"))
                d = Path.GetDirectoryName(d)
            End While
            Return d
        End Get
    End Property

    Public Shared ReadOnly Property IniPath As String
        Get
            Return Path.Combine(Path.GetDirectoryName(GetType(DrasaRex.Form1).Assembly.Location), "MIREREX.ini")
        End Get
    End Property

    ' options go to the stand-in, e.g. "--model", "Err".
    Public Sub New(ParamArray options As String())
        Dim info As New ProcessStartInfo("bash", Path.Combine(RepoRoot, "stubs", "lamp", "line.sh") & " " & String.Join(" ", options))
        info.UseShellExecute = False
        info.RedirectStandardOutput = True
        Using p As Process = Process.Start(info)
            For Each line As String In p.StandardOutput.ReadToEnd().Split(ControlChars.Lf)
                Dim m = System.Text.RegularExpressions.Regex.Match(line, "^export (\w+)=""?([^""]*)""?$")
                If Not m.Success Then Continue For
                Select Case m.Groups(1).Value
                    Case "LAMP_PORT" : Port = m.Groups(2).Value
                    Case "LAMP_LOG" : LogPath = m.Groups(2).Value
                    Case "LAMP_STATE" : StatePath = m.Groups(2).Value
                    Case "LAMP_PIDS" : pids = m.Groups(2).Value
                End Select
            Next
            p.WaitForExit()
        End Using
        If Port Is Nothing Then Throw New InvalidOperationException("the lamp line did not start")
    End Sub

    ' A state file for the stand-in's initial words, lines ADDRESS=VALUE.
    Public Shared Function StateFile(ParamArray lines As String()) As String
        Dim file As String = Path.GetTempFileName()
        IO.File.WriteAllLines(file, lines)
        Return file
    End Function

    ' Opens the main form (the program's default instance) with MIREREX.ini pointing at the line.
    Public Function OpenForm() As DrasaRex.Form1
        File.WriteAllLines(IniPath, {"[Settings]", "Comportname=" & Port, "Enable_tcrit=0"})
        Dim form As DrasaRex.Form1 = DrasaRex.My.MyProject.Forms.Form1
        form.Show()
        Application.DoEvents()
        Return form
    End Function

    ' The main form, connected with the Connect button, showing the given tab page.
    Public Function Connect(Optional ByVal page As String = Nothing) As DrasaRex.Form1
        Dim form As DrasaRex.Form1 = OpenForm()
        form.Button2.PerformClick()
        Assert.Contains("Lamp ready to use", form.RTB1.Text)
        If page IsNot Nothing Then form.TabControl1.SelectedTab = form.Find(Of TabPage)(page)
        Application.DoEvents()
        Return form
    End Function

    ' The seconds a click takes. A click still running after 30 s hangs: a watchdog then sets rx
    ' and closes the port, which ends the program's waits, so the test fails instead of hanging.
    Public Shared Function Seconds(ByVal form As DrasaRex.Form1, ByVal click As Action) As Double
        Dim watch = Stopwatch.StartNew()
        Using watchdog As New Threading.Timer(Sub(state)
                                                   form.rx = "Resetting..."
                                                   form.SerialPort1.Close()
                                               End Sub, Nothing, 30000, Threading.Timeout.Infinite)
            click()
        End Using
        Return watch.Elapsed.TotalSeconds
    End Function

    ' The stand-in's word at an address (0 when never written).
    Public Function Word(ByVal address As Integer) As Integer
        Dim v As String = State(address.ToString())
        Return If(v Is Nothing, 0, CInt(v))
    End Function

    ' A line "key=value" of the stand-in's state file, or Nothing.
    Public Function State(ByVal key As String) As String
        If Not File.Exists(StatePath) Then Return Nothing
        For Each line As String In File.ReadAllLines(StatePath)
            If line.StartsWith(key & "=") Then Return line.Substring(key.Length + 1)
        Next
        Return Nothing
    End Function

    Public Function Log() As String
        Return File.ReadAllText(LogPath)
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray()
            f.Close()
        Next
        Application.DoEvents()
        Process.Start("kill", pids).WaitForExit()
    End Sub
End Class

Public Module Ui
    ' A control of the form by its name, for the ones the form keeps Private.
    <System.Runtime.CompilerServices.Extension>
    Public Function Find(Of T As Control)(ByVal form As Form, ByVal name As String) As T
        Return CType(form.Controls.Find(name, True).Single(), T)
    End Function
End Module
