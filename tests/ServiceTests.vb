' The service tab's actions against the lamp stand-in.
Public Class ServiceTests

    ' All words of the stand-in's state file.
    Private Shared Function Memory(ByVal line As LampLine) As Dictionary(Of Integer, Integer)
        ' Only lines that begin with a digit are address words, so named entries such as btname
        ' are skipped. Each line is split at "=" into address and value.
        Return File.ReadAllLines(line.StatePath).Where(Function(s) Char.IsDigit(s(0))).ToDictionary(Function(s) CInt(s.Split("="c)(0)), Function(s) CInt(s.Split("="c)(1)))
    End Function

    Private Shared Function Count(ByVal text As String, ByVal part As String) As Integer
        ' Removing every occurrence shortens the text by count × length: two copies of "#2 "
        ' remove 6 characters, and 6 \ 3 = 2.
        Return (text.Length - text.Replace(part, "").Length) \ part.Length
    End Function

    ' A firmware file of the given size, and the image the lamp gets: padded with 26 to whole blocks.
    Private Shared Function Firmware(ByVal size As Integer, ByRef padded As Byte()) As String
        ' An upper bound of size − 1 gives exactly size bytes.
        Dim bytes(size - 1) As Byte
        ' Seeding with the size makes the same size give the same bytes every time.
        Dim random As New Random(size)
        random.NextBytes(bytes)
        Dim file As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".bin")
        IO.File.WriteAllBytes(file, bytes)
        ' 32900 Mod 128 = 4, so 124 bytes of 26 are added, making 33024 = 258 × 128.
        padded = bytes.Concat(Enumerable.Repeat(CByte(26), 128 - size Mod 128)).ToArray()
        Return file
    End Function

    <Fact>
    Public Sub FirmwareUploadWithAndWithoutResetSendsEveryBlock()
        ' The lamp writes the bytes it receives into this image file.
        Dim image As String = Path.GetTempFileName(), padded As Byte() = Nothing
        Using line As New LampLine("--image", image, "--state", LampLine.StateFile("2=7"))
            Dim form = line.Connect("TabPage9")
            ' Without the reset, 32900 bytes: 258 blocks, numbered on from 255 to 0, 1 and 2.
            Dialogs.Answer("Open", Firmware(32900, padded))
            ' VButton1 uploads without resetting the lamp first.
            form.VButton1.PerformClick()
            Assert.EndsWith("Saving configuration..." & vbCr & "Firmware updated" & vbCr, form.RTB1.Text)
            ' The received image must equal the padded bytes exactly.
            Assert.Equal(padded, File.ReadAllBytes(image))
            Assert.Equal("258", line.State("upload_blocks"))
            ' Word 2 was 7 before the upload and is 1 after it.
            Assert.Equal(1, line.Word(2))
            ' This path sends no reset command.
            Assert.DoesNotContain("#100", line.Log())
            ' With the reset, 32800 bytes: 257 blocks.
            Dialogs.Answer("Open", Firmware(32800, padded))
            ' Button25 resets the lamp before uploading.
            form.Button25.PerformClick()
            Assert.EndsWith("Firmware updated" & vbCr, form.RTB1.Text)
            Assert.Contains("Lamp resetted, firmware update in progress...", form.RTB1.Text)
            Assert.Equal(padded, File.ReadAllBytes(image))
            Assert.Equal("257", line.State("upload_blocks"))
            Assert.Equal(1, line.Word(2))
            Dim log As String = line.Log()
            Dim steps = {"#2 2 0 => OK", "#100 => Resetting...", "upload: block 1 ACK", "upload: block 2 ACK", "upload done: 257 blocks", "#2 2 1 => OK"}
            ' The last position of each step in the log must rise through the list, and none may
            ' be missing. The order is: word 2 cleared, reset, blocks, done, word 2 set to 1.
            Dim at = steps.Select(Function(s) log.LastIndexOf(s)).ToArray()
            Assert.Equal(at.OrderBy(Function(i) i), at)
            Assert.DoesNotContain(-1, at)
            ' A cancelled dialog sends nothing.
            Dialogs.Answer("Cancel")
            form.Button25.PerformClick()
            Assert.EndsWith("Cancelled." & vbCr, form.RTB1.Text)
            ' Only the part of the log written after the earlier snapshot is checked.
            Assert.DoesNotMatch("#2 |#100|upload", line.Log().Substring(log.Length))
        End Using
    End Sub

    <Fact>
    Public Sub FirmwareBlockRefusedOrUnansweredOrResetRefusedStopsAndClosesThePort()
        Dim padded As Byte() = Nothing
        ' The lamp refuses the second block.
        Using line As New LampLine("--nak-block", "2")
            Dim form = line.Connect("TabPage9")
            Dialogs.Answer("Open", Firmware(300, padded))
            form.VButton1.PerformClick()
            ' RTB1 ends with the lamp's answer, the port is closed and no upload is counted.
            Assert.EndsWith("2 2 21 CRC ERROR" & vbCr, form.RTB1.Text)
            Assert.False(form.SerialPort1.IsOpen)
            Assert.Equal("0", line.State("uploads"))
        End Using
        ' A lamp that falls silent after block 1: each upload waits the port's 10 s read timeout.
        Using line As New LampLine("--mute-block", "2")
            Dim form = line.Connect("TabPage9")
            Dialogs.Answer("Open", Firmware(300, padded))
            ' Seconds times the click; the 5–25 s band allows for the 10 s read timeout.
            Assert.InRange(LampLine.Seconds(form, AddressOf form.VButton1.PerformClick), 5, 25)
            ' With no answer, the message shows −1 where a refusal showed the lamp's reply.
            Assert.EndsWith("2 2 -1 CRC ERROR" & vbCr, form.RTB1.Text)
            Assert.False(form.SerialPort1.IsOpen)
            ' Button2 reopens the port before the second try.
            form.Button2.PerformClick()
            Dialogs.Answer("Open", Firmware(300, padded))
            Assert.InRange(LampLine.Seconds(form, AddressOf form.Button25.PerformClick), 5, 25)
            Assert.EndsWith("2 2 -1 CRC ERROR" & vbCr, form.RTB1.Text)
            Assert.False(form.SerialPort1.IsOpen)
            Assert.Equal("0", line.State("uploads"))
        End Using
        ' A lamp that answers the reset with anything else: no upload starts.
        Using line As New LampLine("--answer", "#100=Busy")
            Dim form = line.Connect("TabPage9")
            Dialogs.Reset()
            Dialogs.Answer("Open", Firmware(300, padded))
            Dialogs.Answer("OK")
            ' Waiting for the expected reply runs into the read timeout, and then exactly one
            ' dialog appears.
            Assert.InRange(LampLine.Seconds(form, AddressOf form.Button25.PerformClick), 5, 25)
            Assert.Equal("Connection attempt error.", Dialogs.Seen.Single())
            Assert.DoesNotContain("Lamp resetted", form.RTB1.Text)
            Assert.False(form.SerialPort1.IsOpen)
            Assert.DoesNotContain("upload", line.Log())
        End Using
    End Sub

    <Fact>
    Public Sub EraseAsksThenZeroesEvenAddressesAndResets()
        Using line As New LampLine("--state", LampLine.StateFile("0=9", "2=9", "4=9", "1001=9", "2000=9", "2002=9"))
            Dim form = line.Connect("TabPage9")
            Dialogs.Reset()
            Dialogs.Answer("No")
            ' "No" cancels the erase, so word 4 keeps its 9.
            form.Button26.PerformClick()
            Assert.EndsWith("Cancelled." & vbCr, form.RTB1.Text)
            Assert.StartsWith("Are you sure that you want to erase lamp memory.", Dialogs.Seen.Single())
            Assert.Equal(9, line.Word(4))
            Dialogs.Answer("Yes")
            form.Button26.PerformClick()
            Dim words = Memory(line)
            ' Every even address from 0 to 2000 becomes 0, except word 2, which ends as 1. Odd
            ' address 1001 and word 2002 keep their 9.
            Assert.All(Enumerable.Range(0, 1001), Sub(k) Assert.Equal(If(k = 1, 1, 0), words(2 * k)))
            Assert.Equal(9, words(1001))
            Assert.Equal(9, words(2002))
            Assert.EndsWith("Done." & vbCr, form.RTB1.Text)
            ' The reset is the last command in the log.
            Assert.EndsWith("#100 => Resetting..." & vbLf, line.Log())
        End Using
    End Sub

    <Fact>
    Public Sub BackupSavesOverAnOlderFileAndClosesAndRestoreWritesTheValuesBack()
        Dim mbf As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".mbf")
        ' An older backup of 1024 fives, which the backup must write over.
        File.WriteAllText(mbf, New RichTextBox With {.Text = String.Join(",", Enumerable.Repeat("5", 1024)) & ","}.Rtf)
        Using line As New LampLine("--state", LampLine.StateFile("2=11", "4=22", "2048=99", "2050=77"))
            Dim form = line.Connect("TabPage9")
            ' A cancelled save keeps the form open; the next backup holds the values once.
            Dialogs.Answer("Cancel")
            ' Button59 is the backup; a cancelled save writes no file.
            form.Button59.PerformClick()
            Assert.False(form.IsDisposed)
            Assert.EndsWith("Cancelled." & vbCr, form.RTB1.Text)
            Dialogs.Answer("Save", mbf)
            Dialogs.Answer("OK")
            form.Button59.PerformClick()
            ' A successful backup closes the form.
            Assert.True(form.IsDisposed)
            ' The backup lets go of the file it saved.
            File.Open(mbf, FileMode.Open, FileAccess.ReadWrite).Close()
            Assert.StartsWith("{\rtf", File.ReadAllText(mbf))
            ' Loading the RTF into a RichTextBox recovers the plain comma list.
            Dim values = New RichTextBox With {.Rtf = File.ReadAllText(mbf)}.Text.Split(","c)
            ' 1024 values plus the empty piece after the last comma. Value k holds word 2(k + 1):
            ' the first three are words 2, 4 and 6, index 1023 is word 2048, and 2050 is not
            ' saved.
            Assert.Equal(1025, values.Length)
            Assert.Equal({"11", "22", "0"}, values.Take(3))
            Assert.Equal("99", values(1023))
        End Using
        Using line As New LampLine("--state", LampLine.StateFile("2050=77"))
            Dim form = line.Connect("TabPage9")
            Dialogs.Answer("Cancel")
            ' Button78 restores; a cancelled open sends no write.
            form.Button78.PerformClick()
            Assert.EndsWith("Cancelled." & vbCr, form.RTB1.Text)
            Assert.DoesNotContain("#2 ", line.Log())
            Dialogs.Answer("Open", mbf)
            form.Button78.PerformClick()
            ' RTB1's text is replaced with this message.
            Assert.Equal("Lamp configuration successfully restored!", form.RTB1.Text)
            ' Word 2050 keeps its 77 because the file only reaches word 2048.
            Assert.Equal({11, 22, 0, 99, 77}, {2, 4, 6, 2048, 2050}.Select(AddressOf line.Word))
            ' Exactly one write is logged for each of the 1024 values.
            Assert.Equal(1024, Count(line.Log(), "#2 "))
            ' The restore lets go of the file it read.
            File.Open(mbf, FileMode.Open, FileAccess.ReadWrite).Close()
        End Using
    End Sub

    <Fact>
    Public Sub DefaultsWriteTheShippedImageThenNameAndCountdown()
        Using line As New LampLine("--state", LampLine.StateFile("btname=old", "32=9", "2050=77"))
            Dim form = line.Connect("TabPage9")
            ' The shipped default image is kept so it can be put back after the short test.
            Dim shipped As String = form.RichTextBox6.Text
            ' Empty pieces are dropped; fewer than 1025 values throw once they run out.
            form.RichTextBox6.Text = "5,,6,7,"
            ' 5, 6 and 7 reach words 2, 4 and 6 before the exception, so word 8 stays 0 and the
            ' name step never runs.
            Assert.Throws(Of IndexOutOfRangeException)(Sub() form.Button1.PerformClick())
            Assert.Equal({5, 6, 7, 0}, {2, 4, 6, 8}.Select(AddressOf line.Word))
            Assert.Equal("old", line.State("btname"))
            form.RichTextBox6.Text = shipped
            form.Button1.PerformClick()
            ' The shipped image sets 2=1, makes row 1 a 0–1439 day at level 100 and zeroes 830,
            ' 832 and 1000. It also reaches word 2050, which a backup does not cover.
            Assert.Equal({1, 0, 1439, 100, 100, 0, 0, 0}, {2, 32, 34, 36, 830, 832, 1000, 2050}.Select(AddressOf line.Word))
            Assert.NotEqual("old", line.State("btname"))
            ' RTB1 shows the restore, then the name, then a countdown that ends at 0.
            Assert.StartsWith("Lamp default configuration successfully restored!Setting BT name, please wait..." & vbCr & "OK" & vbCr, form.RTB1.Text)
            Assert.EndsWith("Data saving in progress. Please wait..  0" & vbCr & "Done. Please restart your lamp and software.." & vbCr, form.RTB1.Text)
        End Using
    End Sub

    <Fact>
    Public Sub BluetoothNameFromButtonsServiceCodeAndList()
        Using line As New LampLine("--state", LampLine.StateFile("btname=old"))
            Dim form = line.Connect("TabPage9")
            ' Button22 writes a factory name that differs from "old".
            form.Button22.PerformClick()
            Assert.EndsWith("OK" & vbCr & "Factory settings restored" & vbCr, form.RTB1.Text)
            Dim restored As String = line.State("btname")
            Assert.NotEqual("old", restored)
            ' DoEvents lets the tab change be handled before its controls are used.
            form.TabControl1.SelectedTab = form.TabPage1
            Application.DoEvents()
            ' ComboBox8 index 2 is the name "DrasaRex LED 3", and Button31 writes it.
            form.ComboBox8.SelectedIndex = 2
            form.Button31.PerformClick()
            Assert.Equal("DrasaRex LED 3", line.State("btname"))
            Assert.Equal("DrasaRex LED 3" & vbCr, form.RTB1.Text)
            form.TabControl1.SelectedTab = form.TabPage9
            Application.DoEvents()
            form.MaskedTextBox1.Text = "654321"
            form.Button27.PerformClick()
            ' A wrong code writes nothing and leaves the name as it was.
            Assert.Equal("Wrong service code..", form.RTB1.Text)
            Assert.Equal("DrasaRex LED 3", line.State("btname"))
            form.MaskedTextBox1.Text = "123456"
            ' The right code restores the same name Button22 wrote. RTB1 is not cleared in
            ' between, so the OK is appended to the earlier message.
            form.Button27.PerformClick()
            Assert.Equal(restored, line.State("btname"))
            Assert.Equal("Wrong service code..OK" & vbCr, form.RTB1.Text)
        End Using
    End Sub

    ' The contact group has no use in the program: its button, its label and entering it do nothing.
    <Fact>
    Public Sub ContactSupportGroupDoesNothing()
        Using line As New LampLine()
            Dim form = line.Connect("TabPage9")
            Dim log As String = line.Log(), text As String = form.RTB1.Text
            form.TextBox5.Focus()
            ' OnClick is protected, so it is called through reflection to raise Label103's Click.
            GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(form.Label103, {EventArgs.Empty})
            form.VButton2.PerformClick()
            Application.DoEvents()
            Assert.Equal(text, form.RTB1.Text)
            Assert.Equal(log, line.Log())
            ' No second form was opened.
            Assert.Equal(1, Application.OpenForms.Count)
        End Using
    End Sub
End Class
