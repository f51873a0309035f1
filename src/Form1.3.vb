' Drives a serial-connected lamp from the main form, keeping the port name and enable_tcrit in an
' ini file beside the executable. Command exchanges go through write, which sends an ASCII command
' and blocks until a reply ending in byte 26 arrives in the shared field rx. Button2 opens the
' port through connect, checks the firmware reply and reads stored times into pickers before
' unlocking the tabs; later handlers send their commands on that open port. Firmware upload pads a
' .bin file to 128-byte blocks and sends them byte by byte, each block waiting for ASCII ACK.
' Failures inside write close the port through disconnect, so callers test SerialPort1.IsOpen, and
' Option Compare Text makes string tests such as rx = "8chb" ignore case.
Option Compare Text

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Saves the last port name and enable_tcrit so Form1_Load can restore them. Errors are shown
    ''' and cleared, and the form still closes because e.Cancel is never set.
    ''' </summary>
    Private Sub Form1_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        On Error GoTo sclo
        Dim myIniFile As New IniFile(My.Application.Info.DirectoryPath & "\MIREREX.ini")
        ' An empty port name is stored as "null", so the next load puts that text in ComboBox1
        ' rather than the "no data" default used when the key is missing.
        If portcomname = "" Then portcomname = "null"
        myIniFile.WriteString("Settings", "Comportname", portcomname)
        myIniFile.WriteString("Settings", "Enable_tcrit", enable_tcrit)
        Exit Sub
sclo:
        MsgBox(Err.Description)
        Err.Clear()
    End Sub

    ''' <summary>
    ''' Called from RTB1_TextChanged after every append; setting SelectionStart to the text length
    ''' puts the caret after the last character.
    ''' </summary>
    Public Sub scrolldown()
        On Error GoTo scros
        RTB1.SelectionStart = RTB1.Text.Length
        Exit Sub
scros:
        MsgBox(Err.Description)
        Err.Clear()
    End Sub

    ''' <summary>
    ''' Prepares the form before any lamp is connected: lists serial ports, fills the 40-row
    ''' schedule list with defaults, restores ini settings and resets the schedule arrays. Tabs 2,
    ''' 3, 5 and 8 stay locked until Button2_Click connects.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        VIBlend.Utilities.Licensing.LicenseContent = "YOUR_VIBLEND_LICENSE_KEY"

        ' Starting the timer here fills yr through sd, which Button5 later sends to the lamp.
        Timer1.Enabled = True

        Me.Text = My.Application.Info.Title & " " & My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor
        Dim a As Byte
        Dim item As String
        For Each item In System.IO.Ports.SerialPort.GetPortNames
            ComboBox1.Items.Add(item)
        Next
        ListBox1.Items.Clear()

        ' Each row is fixed-width text, e.g. row 7 reads "07   00:00   23:59   100   100 ..." with
        ' eight fields of 100; a is a Byte, which holds 40.
        For a = 1 To 40
            item = Format(a, "00") & "   " & "00:00   23:59   " & Format(100, "000") & "   " & Format(100, "000") & "   " & Format(100, "000") & "   " & Format(100, "000") & "   " & Format(100, "000") & "   " & Format(100, "000") & "   " & Format(100, "000") & "   " & Format(100, "000")
            ListBox1.Items.Add(item)
        Next

        Dim myIniFile As New IniFile(My.Application.Info.DirectoryPath & "\MIREREX.ini")
        Dim tmpStr As String
        tmpStr = myIniFile.GetString("Settings", "Comportname", "no data")
        portcomname = tmpStr
        ComboBox1.Text = tmpStr
        tmpStr = myIniFile.GetString("Settings", "Enable_tcrit", "no data")
        ' Val returns 0 for the "no data" default, so a missing key leaves enable_tcrit at 0.
        enable_tcrit = Val(tmpStr)
        styczen = 100
        luty = 100
        marzec = 100
        kwiecien = 100
        maj = 100
        czerwiec = 100
        lipiec = 100
        sierpien = 100
        wrzesien = 100
        pazdziernik = 100
        listopad = 100
        grudzien = 100

        ' monthday is filled from index 1 to 31, and timeofday and levelofday from 1 to 40, one
        ' per list row; index 0 is not touched here.
        For a = 1 To 31
            monthday(a) = 100
        Next
        For a = 1 To 40
            timeofday(a) = 0
            levelofday(a) = 100
        Next
        TabPage2.Enabled = False
        TabPage3.Enabled = False
        TabPage5.Enabled = False
        TabPage8.Enabled = False
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Close()
    End Sub

    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        firmware.Show()
    End Sub

    Private Sub TechnicalSupportToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TechnicalSupportToolStripMenuItem.Click
        Dim proc = New System.Diagnostics.Process

        Dim procStartInfo = New System.Diagnostics.ProcessStartInfo
        procStartInfo.FileName = "http://www.lamp-vendor.example/"

        proc.StartInfo = procStartInfo
        proc.Start()
    End Sub

    ''' <summary>
    ''' Connect sequence: connect opens the port, "#89" must be answered "8chb" in any case, then
    ''' "#88" returns the firmware version and eight stored values are read. Errors raised here,
    ''' such as Open failing in connect or a value outside a control's range, jump to opnk, which
    ''' only prints a message; failures inside write are handled there and show only as a closed
    ''' port.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        On Error GoTo opnk
        Dim dmppower As Integer
        RTB1.Text = RTB1.Text & "Attempting to connect DrasaRex lamp. Please wait..." & vbCr
        RTB1.Refresh()
        connect()
        pause(20)
        write("#89" & vbCr)
        ' An "Err" reply gets one more "#88", whose reply is shown before closing; any other reply
        ' closes at once.
        If rx <> "8chb" Then
            If rx = "Err" Then
                pause(100)
                write("#88" & vbCr)
                RTB1.Text = RTB1.Text & "!!Please check manufacturer website for latest firmware/software: " & rx & vbCr
                RTB1.Refresh()
                disconnect()
                Exit Sub
            Else
                disconnect()
                RTB1.Text = RTB1.Text & "Not supported firmware.Connection attempt failed." & vbCr
                RTB1.Refresh()
                Exit Sub
            End If
        End If
        pause(50)
        write("#88" & vbCr)
        RTB1.Text = RTB1.Text & "Attempting to connect the lamp has been completed successfully. Refreshing the settings in progress.Please wait .." & vbCr & "Firmware version: " & rx & vbCr
        ' Val takes the leading number of the reply, so "1.25x" gives 1.25 and text with no
        ' leading digits gives 0.
        frmver = Val(rx)
        RTB1.Refresh()
        pause(5)
        statustx()
        write("#1" & vbCr & 18 & vbCr)
        dmppower = Val(rx)
        ' Assigning the Double quotient to an Integer rounds to nearest with halves to even: a
        ' reply of 150 gives 2.5 and then 2, while 210 gives 3.5 and then 4.
        dmppower = dmppower / 60
        NumericUpDown5.Value = dmppower

        ' The eight requests use 1100 to 1114 in steps of 2; each reply is read as minutes since
        ' midnight and turned into HH:MM by convert_int_time through the shared str_time.
        write("#1" & vbCr & 1100 & vbCr)
        convert_int_time(Val(rx))
        DateTimePicker8.Text = str_time
        write("#1" & vbCr & 1102 & vbCr)
        convert_int_time(Val(rx))
        DateTimePicker9.Text = str_time
        DateTimePicker9.Update()
        write("#1" & vbCr & 1104 & vbCr)
        convert_int_time(Val(rx))
        DateTimePicker12.Text = str_time
        write("#1" & vbCr & 1106 & vbCr)
        convert_int_time(Val(rx))
        DateTimePicker13.Text = str_time
        DateTimePicker13.Update()
        write("#1" & vbCr & 1108 & vbCr)
        convert_int_time(Val(rx))
        DateTimePicker24.Text = str_time
        write("#1" & vbCr & 1110 & vbCr)
        convert_int_time(Val(rx))
        DateTimePicker25.Text = str_time
        DateTimePicker25.Update()
        write("#1" & vbCr & 1112 & vbCr)
        convert_int_time(Val(rx))
        DateTimePicker26.Text = str_time
        write("#1" & vbCr & 1114 & vbCr)
        convert_int_time(Val(rx))
        DateTimePicker27.Text = str_time
        DateTimePicker27.Update()
        ' A reply that did not come closed the port in write; the tabs then stay locked.
        If Not SerialPort1.IsOpen Then Exit Sub
        TabPage2.Enabled = True
        TabPage3.Enabled = True
        TabPage5.Enabled = True
        TabPage8.Enabled = True
        RTB1.Text = RTB1.Text & "Connected and settings refreshed. Lamp ready to use. .." & vbCr & vbCr
        RTB1.Refresh()

        Exit Sub
opnk:
        RTB1.Text = RTB1.Text & "Please check manufacturer website for latest firmware upgrades. " & vbCr
        RTB1.Refresh()
    End Sub

    ''' <summary>
    ''' Opens ComboBox1's port at 19200 baud, 8 data bits, no parity and one stop bit, with 10 s
    ''' read and write timeouts. It has no error handler, so a failing Open goes to the caller's
    ''' handler before any button changes. portcomname is taken first, so FormClosing saves the last
    ''' port tried even if Open fails.
    ''' </summary>
    Private Sub connect()
        portcomname = ComboBox1.Text
        SerialPort1.PortName = portcomname
        SerialPort1.BaudRate = 19200
        SerialPort1.Parity = System.IO.Ports.Parity.None
        SerialPort1.DataBits = 8
        SerialPort1.StopBits = System.IO.Ports.StopBits.One
        SerialPort1.ReadTimeout = 10000
        SerialPort1.ReadBufferSize = 128000
        SerialPort1.WriteBufferSize = 128000
        SerialPort1.WriteTimeout = 10000
        SerialPort1.Open()
        SerialPort1.RtsEnable = True
        SerialPort1.DtrEnable = False
        ' Discarding both buffers after Open drops bytes left from before, so the first reply read
        ' by write starts clean.
        SerialPort1.DiscardInBuffer()
        SerialPort1.DiscardOutBuffer()
        TSL2.Text = "Connected"
        Button5.Enabled = True
        Button16.Enabled = True
        Button17.Enabled = True
        Button18.Enabled = True
        Button23.Enabled = True
        Button25.Enabled = True
        Button49.Enabled = True
        Button26.Enabled = True
        Button6.Enabled = True
        Button7.Enabled = True
        Button1.Enabled = True
        ' Button2 and ComboBox1 stay locked while the port is open; disconnect unlocks them.
        Button2.Enabled = False
        ComboBox1.Enabled = False
        pause(2000)
    End Sub

    ''' <summary>
    ''' Sends str_write as ASCII and builds rx from single bytes until byte 26 (ASCII SUB) arrives,
    ''' then drops that 26, so a reply "12" followed by 26 leaves rx = "12". An empty str_write
    ''' sends nothing and only reads the next reply, as the upload's reset wait does. Every caller
    ''' reads its answer from rx, so each must take it before the next call overwrites it.
    ''' </summary>
    Public Sub write(ByVal str_write As String)
        On Error GoTo opk
        Dim tmp_data() As Byte
        tmp_data = System.Text.Encoding.ASCII.GetBytes(str_write)
        pause(2)
        SerialPort1.Write(tmp_data, 0, tmp_data.Length)
        Dim sdata(4000) As Byte
        rx = ""
        ' Repaints the form before the read loop blocks the UI thread.
        Me.Refresh()
        ' Only sdata(0) is used; the rest of the 4001-byte buffer stays zero.
        Do Until sdata(0) = 26
            ' Read waits for the next byte no longer than ReadTimeout (10 s, set in connect); a
            ' silent lamp then raises a TimeoutException, which goes to opk below.
            SerialPort1.Read(sdata, 0, 1)
            rx = rx & System.Text.Encoding.ASCII.GetString(sdata, 0, 1)
        Loop
        rx = Microsoft.VisualBasic.Left(rx, Len(rx) - 1)
        TS3.Text = rx
        StatusStrip1.Refresh()
        Exit Sub
' Any error closes the port and resets the buttons. Callers see the failure only as a closed
' port, and rx keeps whatever was read before it.
opk:
        Err.Clear()
        disconnect()
        TSL2.Text = "Disconnected."
        MsgBox("Connection attempt error.", MsgBoxStyle.Critical, "Transmission error.")
    End Sub

    ''' <summary>
    ''' Reverses connect: closes the port, re-enables Button2 and ComboBox1, disables the command
    ''' buttons and logs the closed port name.
    ''' </summary>
    Private Sub disconnect()
        SerialPort1.Close()
        Button2.Enabled = True
        Button5.Enabled = False
        ComboBox1.Enabled = True

        Button16.Enabled = False
        Button18.Enabled = False
        Button23.Enabled = False
        Button17.Enabled = False
        Button25.Enabled = False
        Button26.Enabled = False
        Button6.Enabled = False
        Button7.Enabled = False
        Button1.Enabled = False
        RTB1.Text = RTB1.Text & "Port #" & portcomname & " is closed." & vbCr
        RTB1.Refresh()
    End Sub

    ''' <summary>
    ''' The first tick uses the designer interval, and each tick then sets 1000 ms. While CheckBox4
    ''' is clear both pickers track the clock; when checked they keep a time the user set. The date
    ''' comes from DateTimePicker4 and the time from DateTimePicker3.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Timer1.Interval = 1000
        If Not (CheckBox4.Checked) Then
            DateTimePicker3.Value = Now
            DateTimePicker4.Value = Now
        End If
        yr = DateTimePicker4.Value.Year
        mh = DateTimePicker4.Value.Month
        dy = DateTimePicker4.Value.Day
        hr = DateTimePicker3.Value.Hour
        mt = DateTimePicker3.Value.Minute
        sd = DateTimePicker3.Value.Second
    End Sub

    ''' <summary>
    ''' statustx and statusrx set the bar to 100 and 190 of 200, marking a send in progress and a
    ''' reply received around each exchange.
    ''' </summary>
    Public Sub statustx()
        VProgressBar1.Minimum = 0
        VProgressBar1.Maximum = 200
        VProgressBar1.Value = 100
        VProgressBar1.Update()
    End Sub

    Public Sub statusrx()
        VProgressBar1.Minimum = 0
        VProgressBar1.Maximum = 200
        VProgressBar1.Value = 190
        VProgressBar1.Update()
    End Sub

    ''' <summary>
    ''' Writes "#2", 968, 0, then "#3" with the date and time from Timer1_Tick, each field ending in
    ''' a carriage return; the year goes as yr - 2000, so 2025 is sent as 25.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        statustx()

        write("#2" & vbCr & 968 & vbCr & 0 & vbCr)
        write("#3" & vbCr & yr - 2000 & vbCr & mh & vbCr & dy & vbCr & hr & vbCr & mt & vbCr & sd & vbCr)
        statusrx()
    End Sub

    ''' <summary>
    ''' Reads the two leading and two trailing characters as hours and minutes: "07:45" gives
    ''' 7*60+45 = 465 in int_time. Val stops at the colon, so "7:45" also gives 465.
    ''' </summary>
    Public Sub convert_time_int(ByVal czas As String)
        On Error GoTo opnk
        Dim dmhours As Integer
        Dim dmminutes As Integer
        dmhours = Val(Microsoft.VisualBasic.Left(czas, 2))
        dmminutes = Val(Microsoft.VisualBasic.Right(czas, 2))
        int_time = (60 * dmhours) + dmminutes

        Exit Sub
opnk:
        MsgBox(Err.Description)
        Err.Clear()

    End Sub

    ''' <summary>
    ''' Inverse of convert_time_int: 465 gives 7 hours and 45 minutes, and the four branches pad
    ''' each part to two digits, so str_time is "07:45". Hours do not wrap, so 1500 gives "25:00".
    ''' </summary>
    Public Sub convert_int_time(ByVal time As Integer)
        On Error GoTo opnk
        Dim dmhours, dmminutes As Integer
        dmhours = Int(time / 60)
        dmminutes = time - dmhours * 60
        If dmhours <= 9 And dmminutes <= 9 Then
            str_time = "0" & dmhours & ":" & "0" & dmminutes
            Exit Sub
        End If
        If dmhours <= 9 And dmminutes > 9 Then
            str_time = "0" & dmhours & ":" & dmminutes
            Exit Sub
        End If
        If dmhours > 9 And dmminutes <= 9 Then
            str_time = dmhours & ":" & "0" & dmminutes
            Exit Sub
        End If
        str_time = dmhours & ":" & dmminutes
        Exit Sub
opnk:
        MsgBox(Err.Description)
        Err.Clear()

    End Sub

    Private Sub get_ssperiod()
        statustx()
        write("#1" & vbCr & 500 & vbCr)
        ' Unlike Button2's Integer assignment this keeps the fraction, so a reply of 90 is passed
        ' on as 1.5.
        NumericUpDown5.Value = (Val(rx) / 60)
        statusrx()
    End Sub

    ''' <summary>
    ''' Reads five settings one after another; each reader sends through write and uses rx before
    ''' the next call overwrites it.
    ''' </summary>
    Public Sub get_data()
        get_sunrise()
        get_dpower()
        get_sunset()
        get_moonpower()
        get_ssperiod()
    End Sub

    Private Sub get_moonpower()
        statustx()
        write("#5" & vbCr)
        Dim dmppower As Integer = Val(rx)
        NumericUpDown2.Value = dmppower
        statusrx()
    End Sub

    Private Sub get_sunrise()
        statustx()
        write("#1" & vbCr & 10 & vbCr)
        Dim dmppower As Integer = Val(rx)
        convert_int_time(dmppower)
        DateTimePicker1.Text = str_time
        statusrx()
    End Sub

    Private Sub get_dpower()
        statustx()
        write("#4" & vbCr)
        Dim dmppower As Integer = Val(rx)
        NumericUpDown1.Value = dmppower
        statusrx()
    End Sub

    Private Sub get_sunset()
        statustx()
        write("#1" & vbCr & 12 & vbCr)
        Dim dmppower As Integer = Val(rx)
        convert_int_time(dmppower)
        DateTimePicker2.Text = str_time
        statusrx()
    End Sub

    Private Sub PołożeniePlikuiniToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PołożeniePlikuiniToolStripMenuItem.Click
        MsgBox(My.Application.Info.DirectoryPath & "\MIREREX.ini")
    End Sub

    ''' <summary>
    ''' "#100" is the same request the firmware upload sends before waiting for "Resetting...".
    ''' </summary>
    Private Sub Button23_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button23.Click
        write("#100" & vbCr)
    End Sub

    ''' <summary>
    ''' Reads 256 values, for 0 to 510 in steps of 2, appending each reply to RTB1 and moving the
    ''' bar toward 512.
    ''' </summary>
    Private Sub Button24_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim i As Integer
        RTB1.Text = RTB1.Text & "Memory saving in progress, please wait..." & vbCr
        RTB1.Refresh()
        VProgressBar1.Minimum = 0
        VProgressBar1.Maximum = 512
        For i = 0 To 510 Step 2
            VProgressBar1.Value = i
            VProgressBar1.Refresh()
            write("#1" & vbCr & i & vbCr)
            RTB1.Text = RTB1.Text & " " & rx
            RTB1.Refresh()

        Next
        RTB1.Text = RTB1.Text & "Done." & vbCr
        RTB1.Refresh()

    End Sub

    ''' <summary>
    ''' Uploads a .bin image: pads it to whole 128-byte blocks with byte 26, resets the lamp or
    ''' opens the port, waits for byte 21, then sends each block as SOH, block number, its
    ''' 255-complement, 128 data bytes and a one-byte sum. It stops at the first reply other than 6;
    ''' after the last block it sends EOT and writes "#2", 2, 1.
    ''' </summary>
    Private Sub Button25_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button25.Click
        RTB1.Text = RTB1.Text & "Choose firmware file for uploading... " & vbCr
        RTB1.Refresh()
        open_flash()
        If str_filename = "" Then
            RTB1.Text = RTB1.Text & "Cancelled." & vbCr
            RTB1.Refresh()
            Exit Sub
        End If
        '*POBRANIE STRUMIENIA W POSTACI TABLICY BAJTOW
        Dim myFileStream As New System.IO.FileStream(str_filename, IO.FileMode.Open, IO.FileAccess.Read)
        Dim binReader As New System.IO.BinaryReader(myFileStream)
        Dim dataout(0 To binReader.BaseStream.Length + 128) As Byte
        RTB1.Text = RTB1.Text & "Firmware image choosed. CRC calculating..." & vbCr
        RTB1.Refresh()
        '****WYZNACZENIE DLUGOSCI TABLICY ORAZ UZUPELNIENIE TABLICY DO  MOD 128
        Dim pf As Long
        Dim i As Long

        ' After the loop pf equals the file length, which becomes lendfile.
        For pf = 0 To binReader.BaseStream.Length - 1
            dataout(pf) = binReader.ReadByte
        Next
        Dim lendfile As Long = pf
        binReader.Close()
        Dim blocks As Long
        ' The Double quotient is rounded when stored in a Long, so it can land one too high: 300
        ' bytes give 2 blocks and resid 44, while 200 bytes give 1.5625, rounded to 2, resid -56,
        ' so blocks drops to 1 and resid becomes 72.
        blocks = lendfile / 128
        Dim resid As Long
        resid = lendfile - blocks * 128
        If resid < 0 Then
            blocks = blocks - 1
            resid = lendfile - blocks * 128
        End If
        ' resid now counts padding bytes: 300 bytes get 84 (to 384) and 200 get 56 (to 256). A
        ' length already a multiple of 128, such as 256, gets a whole block of 128, so pakiet is
        ' 3.
        resid = 128 - resid
        ' The loop runs to lendfile + resid inclusive, so it writes one byte past the padded end.
        ' dataout holds the file length plus 129 bytes, room for that padding.
        For i = lendfile To lendfile + resid
            dataout(i) = 26
        Next
        Dim pakiet As Long
        ' pakiet is the number of blocks to send.
        pakiet = ((lendfile + resid) / 128)
        lendfile = lendfile + resid
        VProgressBar1.Minimum = 0
        VProgressBar1.Maximum = lendfile
        VProgressBar1a.Minimum = 0
        VProgressBar1a.Maximum = lendfile
        Dim pPack1, pPack2, acked As Long
        pPack1 = 0
        pPack2 = 0
        acked = 1
        RTB1.Text = RTB1.Text & "Temporary memory preparing... " & vbCr
        RTB1.Refresh()
        If SerialPort1.IsOpen = True Then
            SerialPort1.DiscardInBuffer()
            SerialPort1.DiscardOutBuffer()
            ' With the port already open, "#2", 2, 0 is written and "#100" requests the reset; a
            ' closed port is just opened, with no reset request.
            write("#2" & vbCr & 2 & vbCr & 0 & vbCr)
            pause(1000)
            RTB1.Text = RTB1.Text & "Sending RESET request to communication port... " & SerialPort1.PortName & vbCr
            RTB1.Refresh()
            write("#100" & vbCr)
            ' Replies are read until the lamp says it resets. A lamp that stays silent makes write
            ' close the port, and the upload stops there.
            Do Until rx = "Resetting..." Or Not SerialPort1.IsOpen
                write("")
            Loop
            If Not SerialPort1.IsOpen Then Exit Sub
            RTB1.Text = RTB1.Text & "Lamp resetted, firmware update in progress... Used file - " & str_filename & "  Please wait..." & vbCr
            RTB1.Refresh()
        Else
            connect()
        End If


        ' "{" is written repeatedly until any byte is waiting; then bytes are read and dropped
        ' until 21 (ASCII NAK), the go-ahead for block 1, whose SOH (1) goes out right away.
        Do
            SerialPort1.Write("{")
        Loop While SerialPort1.BytesToRead <= 0
        Do
        Loop Until SerialPort1.ReadByte = 21
        SerialPort1.Write(Chr(&H1))
        acked = 0
        pPack1 = 1
        pPack2 = 1
        Dim reply As Object
        Do
            ' The counters advance only after the previous block got 6 (ASCII ACK). acked is 0
            ' on the first pass, so block 1 is sent without incrementing.
            ' pPack1 is the block number byte, so it goes on from 255 to 0.
            If acked = 1 Then
                pPack1 = (pPack1 + 1) Mod 256
                pPack2 = pPack2 + 1
            End If
            ' Block 1's SOH was sent before the loop, so SOH is written here only from block 2 on;
            ' once pPack2 passes pakiet, EOT (4) ends the transfer.
            If pPack2 > 1 And pPack2 <= pakiet Then SerialPort1.Write(Chr(&H1))
            If pPack2 > pakiet Then
                SerialPort1.Write(Chr(&H4))
                RTB1.Text = RTB1.Text & "Saving configuration..." & vbCr
                RTB1.Refresh()
                pause(5000)
                write("#2" & vbCr & 2 & vbCr & 1 & vbCr)
                RTB1.Text = RTB1.Text & "Firmware updated" & vbCr
                VProgressBar1.Value = 0
                VProgressBar1.Refresh()
                VProgressBar1a.Value = 0
                VProgressBar1a.Refresh()
                Exit Sub
            End If

            Dim ssent1(0) As Byte
            ssent1(0) = pPack1
            SerialPort1.Write(ssent1, 0, 1)


            Dim idx, idx2 As Long
            ' Block n covers bytes (n-1)*128 to n*128-1, so block 3 sends dataout(256) to
            ' dataout(383).
            idx2 = pPack2 * 128
            idx = idx2 - 128
            Dim ssent2(0) As Byte
            ' With pPack1 = 3 this byte is 252.
            ssent2(0) = 255 - pPack1
            SerialPort1.Write(ssent2, 0, 1)
            Dim tmp_data() As Byte
            Dim crc1 As Long
            crc1 = 0
            For i = idx To idx2 - 1
                Dim ssent(0) As Byte
                ssent(0) = dataout(i)
                SerialPort1.Write(ssent, 0, 1)
                crc1 = crc1 + dataout(i)
                VProgressBar1.Value = i
                VProgressBar1.Update()
                VProgressBar1a.Value = i
                VProgressBar1a.Update()
            Next

            ' The checksum byte is the low byte of the 128-byte sum on a little-endian machine, so
            ' a sum of 300 sends 44.
            tmp_data = BitConverter.GetBytes(crc1)
            Dim ssent3(0) As Byte
            ssent3(0) = tmp_data(0)
            SerialPort1.Write(ssent3, 0, 1)
            crc1 = 0
            ' ReadByte waits no longer than ReadTimeout; no reply by then counts as -1.
            Try
                reply = SerialPort1.ReadByte
            Catch ex As TimeoutException
                reply = -1
            End Try
            ' reply is an Object, so the comparison is late bound; -1 from a timeout or any byte
            ' but 6 leaves the loop.
            If reply = 6 Then acked = 1 Else Exit Do
        Loop
        ' Reached only when a block was refused or timed out; the log shows both block counters
        ' and the reply before the port is closed and disposed.
        RTB1.Text = RTB1.Text & pPack1 & " " & pPack2 & " " & reply & " CRC ERROR" & vbCr
        SerialPort1.Close()
        SerialPort1.Dispose()
    End Sub

    ''' <summary>
    ''' Clearing FileName first makes a cancelled dialog leave str_filename empty, which Button25
    ''' treats as cancelled.
    ''' </summary>
    Public Sub open_flash()
        OpenFileDialog1.FileName = ""
        OpenFileDialog1.Filter = "DrasaRex LED flash files (*.bin)|*.BIN"
        OpenFileDialog1.ShowDialog()
        str_filename = OpenFileDialog1.FileName
        If str_filename = "" Then Exit Sub
        Me.Refresh()
        Button18.Enabled = True
    End Sub

    ''' <summary>
    ''' After a Yes, sends 1001 "#2" writes for 0 to 2000 in steps of 2, value 1 at 2 and 0
    ''' elsewhere, then "#2", 2, 1 once more and "#100". Any other answer only logs Cancelled.
    ''' </summary>
    Private Sub Button26_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button26.Click
        Dim i As Integer
        Dim answr As Integer = 0
        answr = MsgBox("Are you sure that you want to erase lamp memory. After this operation your lamp will not work properly and it will work only in service mode.", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Confirm action")
        Me.Refresh()
        If answr = MsgBoxResult.Yes Then
            answr = 0
            RTB1.Text = RTB1.Text & "Memory erasing, please wait..." & vbCr
            RTB1.Refresh()
            VProgressBar1.Minimum = 0
            VProgressBar1.Maximum = 2000
            VProgressBar1a.Minimum = 0
            VProgressBar1a.Maximum = 2000
            Label89.Text = " Memory cleaning process in progress..."
            Label89.Update()
            For i = 0 To 2000 Step 2

                If i = 2 Then
                    write("#2" & vbCr & i & vbCr & 1 & vbCr)

                Else
                    write("#2" & vbCr & i & vbCr & 0 & vbCr)

                End If
                VProgressBar1.Value = i
                VProgressBar1.Update()
                VProgressBar1a.Value = i
                VProgressBar1a.Update()
                Me.Refresh()
            Next
            write("#2" & vbCr & 2 & vbCr & 1 & vbCr)
            RTB1.Text = RTB1.Text & "Done." & vbCr
            RTB1.Refresh()
            write("#100" & vbCr)
            Exit Sub
        End If
        RTB1.Text = RTB1.Text & "Cancelled." & vbCr
        RTB1.Refresh()
    End Sub

    ''' <summary>
    ''' Runs get_data between two log lines.
    ''' </summary>
    Private Sub Button27_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        RTB1.Text = RTB1.Text & "Reading lamp setting process in progress. Please wait..." & vbCr
        RTB1.Refresh()
        get_data()
        RTB1.Text = RTB1.Text & "Done." & vbCr
        RTB1.Refresh()
    End Sub

    ''' <summary>
    ''' RTB1.Text is reassigned on every append, so this fires each time and keeps the caret at the
    ''' end.
    ''' </summary>
    Private Sub RTB1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RTB1.TextChanged
        scrolldown()
    End Sub

    ''' <summary>
    ''' Sends "#1" with 410 and converts the reply with Val into a local string.
    ''' </summary>
    Private Sub VTrackBar1_Scroll_1(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ScrollEventArgs)
        write("#1" & vbCr & 410 & vbCr)
        Dim dm2 As String = Val(rx)
    End Sub
End Class
