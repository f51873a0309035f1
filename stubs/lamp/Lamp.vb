' Lamp.vb - a stand-in for the lamp (the LED aquarium lamp, a device), written for this project's
' tests. It is not the lamp's firmware and copies nothing from it: it plays the lamp's side of the
' serial line as DrasaRex's own code speaks it, on one end of a pty pair, keeping the lamp's
' state itself.
'
'   mono lamp.exe PORT [options]        PORT: the pty (or socat link) the stand-in listens on
'
' Commands are CR-terminated fields; every answered command gets one reply ending in byte 26.
' An empty field where a command would start (Button50's extra CR) is ignored, not answered.
' "{" where a command would start begins a firmware upload (XMODEM-like, 128-byte blocks,
' one-byte sum): one NAK, then blocks SOH n 255-n data(128) sum, each answered ACK or NAK, EOT ends.
' Every command, reply and upload step is logged (stdout unless --quiet, and --log FILE), flushed
' per line, before the reply is sent; --dump FILE is rewritten (atomically) before the reply of
' every command that changes state and after an upload.

Option Strict On
Option Infer On

Imports System.Collections.Generic
Imports System.Globalization
Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Text

Module Lamp
    Private Const SOH As Integer = 1, EOT As Integer = 4, ACK As Byte = 6, NAK As Byte = 21, SUB_ As Byte = 26, CR As Integer = 13

    ' What this lamp model reports (options).
    Private Model As String = "8chb"
    Private FwVersion As String = "1.05"
    Private Temp1 As String = "235"
    Private Temp2 As String = "240"
    Private Const Moon As String = "10"
    Private LogPath, DumpPath, StatePath, ImagePath As String
    Private NakBlock As Integer = 0
    Private NakDone As Boolean = False          ' --nak-block acts once per run
    Private MuteBlock As Integer = 0
    Private ReadOnly Answers As New Dictionary(Of String, String)   ' --answer CMD=TEXT
    Private Quiet As Boolean = False
    Private Const IdleMs As Integer = 10000     ' silence that drops a half-received command or block

    ' The lamp's state.
    Private ReadOnly Words As New SortedDictionary(Of Long, Integer)
    Private Clock As String = ""
    Private BtName As String = ""
    Private Uploads, UploadBlocks, UploadBytes As Integer

    Private LogWriter As StreamWriter
    Private ReadOnly Latin1 As Encoding = Encoding.GetEncoding(28591)

    <DllImport("libc", EntryPoint:="rename", SetLastError:=True)>
    Private Function c_rename(from As String, [to] As String) As Integer
    End Function

    Private Const Usage As String =
"usage: mono lamp.exe PORT [options]
  --model TEXT       reply to #89 (default 8chb; Err = firmware mismatch; ABCDEFGH, 3ch, ...)
  --version TEXT     reply to #88 (default 1.05)
  --temp1 N          reply to #4, tenths of a degree (default 235)
  --temp2 N          reply to #28 (default 240)
  --state FILE       initial words, lines ADDRESS=VALUE (a --dump file can be fed back)
  --dump FILE        state file rewritten before each state-changing reply and after an upload
  --log FILE         log file (truncated at start), one line per command/upload step
  --image FILE       write the received firmware image (padded, as sent) at EOT
  --nak-block N      answer NAK to upload block N (1-based), once per run (CRC ERROR branch)
  --mute-block N     answer nothing to upload block N (the lamp falls silent)
  --answer CMD=TEXT  reply TEXT to CMD instead of the usual reply (#100=Busy)
  --quiet            log to the --log file only, not stdout"

    Function Main(argv As String()) As Integer
        Dim port As String = Nothing
        Try
            Dim i = 0
            While i < argv.Length
                Dim a = argv(i)
                Dim nextArg = Function() As String
                                  i += 1
                                  If i >= argv.Length Then Throw New ArgumentException(a & " needs a value")
                                  Return argv(i)
                              End Function
                Select Case a
                    Case "--model" : Model = nextArg()
                    Case "--version" : FwVersion = nextArg()
                    Case "--temp1" : Temp1 = nextArg()
                    Case "--temp2" : Temp2 = nextArg()
                    Case "--state" : StatePath = nextArg()
                    Case "--dump" : DumpPath = nextArg()
                    Case "--log" : LogPath = nextArg()
                    Case "--image" : ImagePath = nextArg()
                    Case "--nak-block" : NakBlock = Integer.Parse(nextArg(), CultureInfo.InvariantCulture)
                    Case "--mute-block" : MuteBlock = Integer.Parse(nextArg(), CultureInfo.InvariantCulture)
                    Case "--answer"
                        Dim kv = nextArg().Split({"="c}, 2)
                        If kv.Length < 2 Then Throw New ArgumentException("--answer needs CMD=TEXT")
                        Answers(kv(0)) = kv(1)
                    Case "--quiet" : Quiet = True
                    Case Else
                        If a.StartsWith("--", StringComparison.Ordinal) OrElse port IsNot Nothing Then Throw New ArgumentException("unknown argument " & a)
                        port = a
                End Select
                i += 1
            End While
            If port Is Nothing Then Throw New ArgumentException("no PORT given")
        Catch ex As Exception When TypeOf ex Is ArgumentException OrElse TypeOf ex Is FormatException
            Console.Error.WriteLine("lamp: " & ex.Message)
            Console.Error.WriteLine(Usage)
            Return 2
        End Try

        If LogPath IsNot Nothing Then LogWriter = New StreamWriter(LogPath, False, Latin1) With {.AutoFlush = True}
        If StatePath IsNot Nothing Then LoadState(StatePath)
        Dim line As Pty
        Try
            line = New Pty(port)
        Catch ex As IOException
            Log("lamp: " & ex.Message)
            Return 1
        End Try
        Dump()
        Log("ready on " & port & " (model " & Model & ", version " & FwVersion & ")")
        Try
            Run(line)
        Finally
            line.Close()
        End Try
        Return 0
    End Function

    ''' <summary>Reads commands field by field and answers each from the lamp's state.</summary>
    Private Sub Run(line As Pty)
        Dim field As New List(Of Byte)
        Dim cmd As String = Nothing              ' command whose fields are still arriving
        Dim args As New List(Of String)
        Do
            Dim busy = cmd IsNot Nothing OrElse field.Count > 0
            Dim b = line.ReadByte(If(busy, IdleMs, -1))
            If b = -2 Then Log("line closed") : Return
            If b = -1 Then
                Log("dropped half-received input after " & IdleMs & " ms: " & Show(If(cmd, "") & " " & String.Join(" ", args) & " " & Latin1.GetString(field.ToArray())))
                field.Clear() : args.Clear() : cmd = Nothing
                Continue Do
            End If
            If Not busy AndAlso b = AscW("{"c) Then
                b = Receive(line)
                If b = -2 Then Log("line closed") : Return
                If b < 0 Then Continue Do
            End If
            If b <> CR Then field.Add(CByte(b)) : Continue Do

            Dim text = Latin1.GetString(field.ToArray())
            field.Clear()
            If cmd Is Nothing Then
                If text.Length = 0 Then Log("(empty field ignored)") : Continue Do
                If Not text.StartsWith("#", StringComparison.Ordinal) Then Log("(stray field ignored: " & Show(text) & ")") : Continue Do
                cmd = text
                args.Clear()
            Else
                args.Add(text)
            End If
            If args.Count < FieldCount(cmd) Then Continue Do

            Dim reply = Answer(cmd, args)
            Log(cmd & If(args.Count > 0, " ", "") & String.Join(" ", args.ConvertAll(Function(s) If(s.Length = 0, """""", Show(s)))) & " => " & Show(reply))
            Dim bytes = Latin1.GetBytes(reply)
            Dim framed(bytes.Length) As Byte
            bytes.CopyTo(framed, 0)
            framed(bytes.Length) = SUB_
            line.Write(framed)
            cmd = Nothing
        Loop
    End Sub

    ''' <summary>How many fields follow each command.</summary>
    Private Function FieldCount(cmd As String) As Integer
        Select Case cmd
            Case "#1", "#87" : Return 1
            Case "#2" : Return 2
            Case "#3" : Return 6
            Case Else : Return 0
        End Select
    End Function

    ''' <summary>Applies a command to the state and returns the reply (without the 26).</summary>
    Private Function Answer(cmd As String, args As List(Of String)) As String
        Dim reply As String = Nothing
        If Answers.TryGetValue(cmd, reply) Then Return reply
        Select Case cmd
            Case "#1" : reply = Word(Number(args(0))).ToString(CultureInfo.InvariantCulture)
            Case "#2"
                Words(Number(args(0))) = CInt(((Number(args(1)) Mod 65536) + 65536) Mod 65536)
                Dump()
                reply = "OK"
            Case "#3"
                Dim f = args.ConvertAll(Function(s) Number(s))
                Clock = String.Format(CultureInfo.InvariantCulture, "{0:0000}-{1:00}-{2:00} {3:00}:{4:00}:{5:00}", 2000 + f(0), f(1), f(2), f(3), f(4), f(5))
                Dump()
                reply = "OK"
            Case "#4" : reply = Temp1
            Case "#28" : reply = Temp2
            Case "#5" : reply = Moon
            Case "#87"
                BtName = args(0)
                Dump()
                reply = "OK"
            Case "#88" : reply = FwVersion
            Case "#89" : reply = Model
            Case "#100", "#202", "#215" : reply = "Resetting..."
            Case Else : reply = "Unknown command"
        End Select
        Return reply
    End Function

    Private Function Word(address As Long) As Integer
        Dim v As Integer
        Return If(Words.TryGetValue(address, v), v, 0)
    End Function

    ''' <summary>The leading number of a field, like VB's Val, truncated ("-5" gives -5, "" gives 0).</summary>
    Private Function Number(s As String) As Long
        Dim v = Microsoft.VisualBasic.Conversion.Val(s)
        If Double.IsNaN(v) OrElse Math.Abs(v) > 1.0E+18 Then Return 0
        Return CLng(Math.Truncate(v))
    End Function

    ''' <summary>The firmware receiver, entered on "{" outside a command. Returns -1 when the
    ''' upload ended (EOT, timeout), -2 when the line closed, or a byte that was not part of an
    ''' upload, which the caller then takes as command input.</summary>
    Private Function Receive(line As Pty) As Integer
        Dim braces = 1
        Log("upload: ""{"" received, NAK sent")
        line.Write({NAK})
        Dim image As New MemoryStream()
        Dim expected = 1, blocks = 0, handled = 0
        Do
            Dim b = line.ReadByte(IdleMs)
            If b = -2 Then Return -2
            If b = -1 Then
                Log("upload: nothing for " & IdleMs & " ms after " & blocks & " blocks; receiver left")
                Return -1
            End If
            If b = AscW("{"c) Then
                If handled = 0 Then braces += 1 : Continue Do
                ' A new attempt after blocks were answered (the program closed after a NAK).
                Log("upload: ""{"" after " & handled & " blocks, restarting; NAK sent")
                line.Write({NAK})
                image.SetLength(0) : expected = 1 : blocks = 0 : handled = 0 : braces = 1
                Continue Do
            End If
            If b = EOT Then
                Dim data = image.ToArray()
                Dim unpadded = data.Length
                While unpadded > 0 AndAlso data(unpadded - 1) = SUB_ : unpadded -= 1 : End While
                Uploads += 1 : UploadBlocks = blocks : UploadBytes = data.Length
                If ImagePath IsNot Nothing Then File.WriteAllBytes(ImagePath, data)
                Dump()
                Log("upload done: " & blocks & " blocks, " & data.Length & " bytes (" & unpadded & " before trailing 26 padding; " & braces & " ""{"" taken)")
                Return -1
            End If
            If b <> SOH Then
                Log("upload: byte " & b & " where SOH/EOT was expected; receiver left after " & blocks & " blocks")
                Return b
            End If

            ' SOH: number, complement, 128 data bytes, checksum.
            Dim blk(130) As Byte
            For k = 0 To 130
                Dim c = line.ReadByte(IdleMs)
                If c = -2 Then Return -2
                If c = -1 Then
                    Log("upload: block " & (blocks + 1) & " cut off after " & k & " of 131 bytes; receiver left")
                    Return -1
                End If
                blk(k) = CByte(c)
            Next
            handled += 1
            If blocks + 1 = MuteBlock Then Log("upload: block " & MuteBlock & " not answered (--mute-block)") : Continue Do
            Dim sum = 0
            For k = 2 To 129 : sum += blk(k) : Next
            Dim num = CInt(blk(0)), cmpl = CInt(blk(1)), ck = CInt(blk(130))
            Dim why As String = Nothing
            If cmpl <> 255 - num Then
                why = "complement " & cmpl & " <> 255-" & num
            ElseIf ck <> (sum And 255) Then
                why = "checksum " & ck & " <> " & (sum And 255)
            ElseIf num = ((expected - 1) And 255) AndAlso blocks > 0 Then
                Log("upload: block number " & num & " repeated; ACK, not stored")
                line.Write({ACK})
                Continue Do
            ElseIf num <> expected Then
                why = "number " & num & " <> expected " & expected
            ElseIf blocks + 1 = NakBlock AndAlso Not NakDone Then
                NakDone = True
                why = "--nak-block " & NakBlock
            End If
            If why IsNot Nothing Then
                Log("upload: block " & (blocks + 1) & " NAK (" & why & ")")
                line.Write({NAK})
                Continue Do
            End If
            image.Write(blk, 2, 128)
            blocks += 1
            expected = (expected + 1) And 255
            Log("upload: block " & blocks & " ACK (number " & num & ", sum " & ck & ")")
            line.Write({ACK})
        Loop
    End Function

    Private Sub LoadState(path As String)
        For Each raw In File.ReadAllLines(path)
            Dim s = raw.Trim()
            Dim eq = s.IndexOf("="c)
            If s.Length = 0 OrElse s.StartsWith("#", StringComparison.Ordinal) OrElse eq <= 0 Then Continue For
            Dim key = s.Substring(0, eq).Trim(), value = s.Substring(eq + 1)
            Dim address As Long
            If Long.TryParse(key, NumberStyles.Integer, CultureInfo.InvariantCulture, address) Then
                Words(address) = CInt(((Number(value) Mod 65536) + 65536) Mod 65536)
            ElseIf key = "btname" Then
                BtName = value
            ElseIf key = "clock" Then
                Clock = value
            End If
        Next
    End Sub

    ''' <summary>Writes the state as KEY=VALUE lines: model, version, clock, btname, uploads,
    ''' upload_blocks, upload_bytes, then one ADDRESS=VALUE line per word ever written or loaded.</summary>
    Private Sub Dump()
        If DumpPath Is Nothing Then Return
        Dim sb As New StringBuilder()
        sb.Append("model=").Append(Model).Append(vbLf)
        sb.Append("version=").Append(FwVersion).Append(vbLf)
        sb.Append("clock=").Append(Clock).Append(vbLf)
        sb.Append("btname=").Append(BtName).Append(vbLf)
        sb.Append("uploads=").Append(Uploads).Append(vbLf)
        sb.Append("upload_blocks=").Append(UploadBlocks).Append(vbLf)
        sb.Append("upload_bytes=").Append(UploadBytes).Append(vbLf)
        For Each kv In Words
            sb.Append(kv.Key.ToString(CultureInfo.InvariantCulture)).Append("="c).Append(kv.Value.ToString(CultureInfo.InvariantCulture)).Append(vbLf)
        Next
        Dim tmp = DumpPath & ".tmp"
        File.WriteAllText(tmp, sb.ToString(), Latin1)
        If c_rename(tmp, DumpPath) <> 0 Then File.Copy(tmp, DumpPath, True)
    End Sub

    ''' <summary>Printable text; other bytes as &lt;n&gt;.</summary>
    Private Function Show(s As String) As String
        Dim sb As New StringBuilder()
        For Each ch In s
            If AscW(ch) >= 32 AndAlso AscW(ch) < 127 Then sb.Append(ch) Else sb.Append("<"c).Append(AscW(ch)).Append(">"c)
        Next
        Return sb.ToString()
    End Function

    Private Sub Log(message As String)
        Dim text = DateTime.Now.ToString("HH:mm:ss.fff", CultureInfo.InvariantCulture) & " " & message
        ' One Write per line, so a reader never sees a line without its end.
        If Not Quiet Then Console.Out.Write(text & vbLf) : Console.Out.Flush()
        If LogWriter IsNot Nothing Then LogWriter.Write(text & vbLf)
    End Sub
End Module
