' Stand-in for the radio on the program's USB serial line. It speaks the radio's serial protocol as
' the program's code speaks it (Comm.vb, TuningComm.vb, Flashing_Firmware.vb, diaRecMsg.vb,
' frmMessages.vb, diaDotSndSave.vb) on its standard input and output, raw bytes, answering each byte
' at once in one write. socat joins it to a pseudo-terminal that the program opens as its COM port:
'     socat pty,link=COM3,raw,echo=0 EXEC:"mono radio.exe --memory=memory.bin ..."
' It keeps the radio's state: its 1024-byte memory (a file: *02 writes it, *08 reads it), its voice
' messages (files in a folder), its live tune values, and the flash behind its boot loader (a file).
' Options, all optional:
'   --memory=FILE      the memory image (default radio-memory.bin; when the file is missing, the
'                      memory the radio leaves the factory with, see FactoryMemory)
'   --messages=DIR     the voice messages, message1.bin to message4.bin (default radio-messages)
'   --flash=FILE       the flash image (default radio-flash.bin; zeros when missing)
'   --model=vhf|uhf|HH the model byte: vhf &H80 (default), uhf &H81, or two hex digits
'   --family=56|32     type &H38 with firmware 56.5 (default), or type &H20 with firmware 32.5
'   --corrupt          starts with corrupt firmware: only the boot loader answers
'   --devices=FILE     the device list file: on *04 the radio's line leaves it and comes back
'   --com=N            the COM number of that line (default 3)
'   --sound=FILE       what the PC's sound output plays (stubs/sound), which *600N records
'   --press=MS         time until the radio's Program button is pushed when recording (default 1000)
'   --replug=MS        time off the USB bus after *04 (default 2000)
'   --log=FILE         one line for each thing the radio does (default: standard error)
Imports System.Collections.Concurrent
Imports System.Collections.Generic
Imports System.IO
Imports System.Linq
Imports System.Text
Imports System.Threading

Module Radio
    Private Const CRLF As String = vbCr & vbLf
    Private ReadOnly Latin1 As Encoding = Encoding.GetEncoding(28591)
    Private Const FlashBase As Integer = &H10000000
    Private Const FlashSize As Integer = &H80000

    ' Identity: RadioList's RadioType, ModelInfo and the firmware revision's digits.
    Private typeValue As Integer = &H38
    Private model As Integer = &H80
    Private rev As String = "50"

    Private memoryPath As String = "radio-memory.bin"
    Private messagesDir As String = "radio-messages"
    Private flashPath As String = "radio-flash.bin"
    Private devicesPath As String
    Private deviceLine As String
    Private soundPath As String
    Private pressMs As Integer = 1000
    Private replugMs As Integer = 2000
    Private log As TextWriter = Console.Error

    Private ReadOnly memory(1023) As Byte
    Private ReadOnly received As New BlockingCollection(Of Integer)
    Private output As Stream

    Private Enum Modes
        Firmware
        Writing      ' *02: a 4-digit address, then bytes as hex pairs, until CR
        Adjusting    ' *13 *14 *16 *17 *24: values as hex pairs, until CR
        Uploading    ' *96N: a voice message in 16-byte blocks
        BootLoader
    End Enum
    Private mode As Modes = Modes.Firmware
    Private command As String = ""
    Private swallowLf As Boolean

    Private writeAddress As String
    Private address As Integer
    Private highNibble As Integer
    Private writeSum As Integer
    Private writtenCount As Integer

    Private adjust As String
    Private ReadOnly live As New Dictionary(Of String, Integer)

    Private recordMessage As Integer = -1
    Private recordFromWav As Boolean
    Private recording As Boolean
    Private recordStart As DateTime
    Private uploadMessage As Integer
    Private upload As MemoryStream

    Private bootCommand As String = ""

    ' One timed action at a time: the Program button, the end of an upload, coming back on the bus.
    Private due As Action
    Private dueAt As DateTime

    Sub Main(ByVal args As String())
        Dim com = "3"
        For Each arg In args.Where(Function(a) a <> "")
            Dim eq = arg.IndexOf("="c)
            Dim value = If(eq < 0, "", arg.Substring(eq + 1))
            Select Case If(eq < 0, arg, arg.Substring(0, eq))
                Case "--memory" : memoryPath = value
                Case "--messages" : messagesDir = value
                Case "--flash" : flashPath = value
                Case "--model" : model = If(value = "vhf", &H80, If(value = "uhf", &H81, Convert.ToInt32(value, 16)))
                Case "--family" : typeValue = If(value = "32", &H20, &H38)
                Case "--corrupt" : mode = Modes.BootLoader
                Case "--devices" : devicesPath = value
                Case "--com" : com = value
                Case "--sound" : soundPath = value
                Case "--press" : pressMs = CInt(value)
                Case "--replug" : replugMs = CInt(value)
                Case "--log" : log = TextWriter.Synchronized(New StreamWriter(value, True) With {.AutoFlush = True})
                Case Else
                    Console.Error.WriteLine("radio: unknown option " & arg)
                    Environment.Exit(2)
            End Select
        Next
        deviceLine = "USB\VID_0425&PID_041C\0001" & vbTab & "USB Serial Port (COM" & com & ")"
        If File.Exists(memoryPath) Then
            Dim image = File.ReadAllBytes(memoryPath)
            Array.Copy(image, memory, Math.Min(image.Length, memory.Length))
        Else
            FactoryMemory()
        End If
        SaveMemory()
        Directory.CreateDirectory(messagesDir)
        Note(If(mode = Modes.BootLoader, "started with corrupt firmware", "started") & ": type " & typeValue.ToString("X2") & " model " & model.ToString("X2"))

        output = Console.OpenStandardOutput()
        Dim reader As New Thread(AddressOf ReadInput) With {.IsBackground = True}
        reader.Start()
        Do
            Dim b As Integer
            Dim wait = If(due Is Nothing, Timeout.Infinite, CInt(Math.Max(0, (dueAt - DateTime.UtcNow).TotalMilliseconds)))
            If received.TryTake(b, wait) Then
                Receive(ChrW(b))
            ElseIf received.IsCompleted Then
                Exit Do
            End If
            If due IsNot Nothing AndAlso DateTime.UtcNow >= dueAt Then
                Dim action = due
                due = Nothing
                action()
            End If
        Loop
    End Sub

    Private Sub ReadInput()
        Dim input = Console.OpenStandardInput()
        Dim buffer(4095) As Byte
        Do
            Dim n = input.Read(buffer, 0, buffer.Length)
            If n <= 0 Then Exit Do
            For i = 0 To n - 1
                received.Add(buffer(i))
            Next
        Loop
        received.CompleteAdding()
    End Sub

    Private Sub Later(ByVal milliseconds As Integer, ByVal action As Action)
        dueAt = DateTime.UtcNow.AddMilliseconds(milliseconds)
        due = action
    End Sub

    Private Sub Send(ByVal bytes As Byte())
        output.Write(bytes, 0, bytes.Length)
        output.Flush()
    End Sub

    Private Sub Send(ByVal text As String)
        Send(Latin1.GetBytes(text))
    End Sub

    Private Sub Note(ByVal text As String)
        log.WriteLine("radio: " & text)
        log.Flush()
    End Sub

    Private Sub Receive(ByVal c As Char)
        Select Case mode
            Case Modes.Writing : Writing(c)
            Case Modes.Adjusting : Adjusting(c)
            Case Modes.Uploading : Uploading(c)
            Case Modes.BootLoader : BootLoader(c)
            Case Else : Firmware(c)
        End Select
    End Sub

    ''' <summary>
    ''' The normal firmware. Every character comes back twice ("?" gives "??") except the last one of
    ''' a command, which gets the command's answer: its character twice, then what it reports.
    ''' </summary>
    Private Sub Firmware(ByVal c As Char)
        If swallowLf AndAlso c = vbLf Then
            swallowLf = False
            Return
        End If
        swallowLf = False
        If command = "" Then
            If c = "0"c AndAlso recordMessage >= 0 Then
                ' The PC ends a recording: from a .wav it keeps what was played, from the
                ' microphone it cancels.
                StopRecording(recordFromWav)
                Return
            End If
            If c = "*"c Then command = "*"
            Send(c & c)
            Return
        End If
        Dim cmd = command & c
        command = ""
        If cmd = "*07" Then
            Send("77" & TypeChars() & model.ToString("X2") & CRLF)
            Note("identity read")
        ElseIf cmd = "*06" Then
            Send("66" & rev & CRLF)
        ElseIf cmd = "*08" Then
            Send(Latin1.GetBytes("88").Concat(memory).Concat({CByte(Sum(memory))}).Concat(Latin1.GetBytes(CRLF)).ToArray())
            Note("memory read")
        ElseIf cmd = "*00" Then
            ' Back to normal mode: answers with the count of bytes written since and the memory's sum.
            Send("00" & writtenCount.ToString("X4") & Sum(memory).ToString("X2") & CRLF)
            writtenCount = 0
            Note("normal mode")
        ElseIf cmd = "*04" Then
            Send("44" & vbCr)
            EnterBootLoader()
        ElseIf cmd = "*02" Then
            Send(c & c)
            mode = Modes.Writing
            writeAddress = ""
            highNibble = -1
            writeSum = 0
        ElseIf cmd Like "[*]91[01]" Then
            Send(c & c & vbCr)
            Note(If(c = "1"c, "transmitter on", "transmitter off"))
        ElseIf cmd Like "[*]62[01]" Then
            Send(c & c & "0" & c & CRLF)
            Note(If(c = "1"c, "2 kHz tone on", "2 kHz tone off"))
        ElseIf cmd Like "[*]1[3467]" OrElse cmd = "*24" Then
            adjust = cmd
            mode = Modes.Adjusting
            highNibble = -1
            Send(c & c & LiveValue().ToString("X2") & CRLF)
            Note("adjust " & cmd & " from " & LiveValue().ToString("X2"))
        ElseIf cmd = "*53" Then
            Send(c & c & "01" & CRLF)
            Note("digital deviation")
        ElseIf cmd Like "[*]77??" Then
            Send(c & c & CRLF)
            Note("channel " & cmd.Substring(3))
        ElseIf cmd Like "[*]82????" Then
            Send(c & c & CRLF)
            Note("DTMF tune " & cmd.Substring(3))
        ElseIf cmd Like "[*]61#" Then
            Send(c)
            Note("play message " & c & " (" & Message(Val(c)).Count(Function(x) x <> 0) & " non-zero bytes)")
        ElseIf cmd Like "[*]600#" OrElse cmd Like "[*]601#" Then
            ' From a .wav the radio answers at once; from the microphone it only says "1" and "0".
            If cmd(3) = "0"c Then Send(c)
            StartRecording(CInt(Val(c)), cmd(3) = "0"c)
        ElseIf cmd Like "[*]96#" Then
            Send(c)
            uploadMessage = CInt(Val(c))
            upload = New MemoryStream()
            mode = Modes.Uploading
            Later(3000, AddressOf EndUpload)
        ElseIf cmd Like "[*]97#" Then
            Dim data = If(c = "0"c, Enumerable.Range(1, 4).SelectMany(AddressOf Message).ToArray(), Message(CInt(Val(c))))
            Send(Latin1.GetBytes(c & c).Concat(data).Concat({CByte(Sum(data))}).Concat(Latin1.GetBytes(CRLF)).ToArray())
            Note("message " & c & " sent, " & data.Length & " bytes")
        ElseIf cmd Like "[*]#" OrElse cmd Like "[*]9[167]" OrElse cmd Like "[*]6[0-2]" OrElse cmd Like "[*]60[01]" OrElse cmd Like "[*]77*" OrElse cmd Like "[*]82*" Then
            command = cmd
            Send(c & c)
        Else
            Send(c & c)
        End If
    End Sub

    ''' <summary>
    ''' *02aaaa: writes memory from address aaaa, a byte for each two hex digits. The CR that ends it
    ''' answers with the sum of the bytes written (two hex digits); an LF right after it is part of it.
    ''' </summary>
    Private Sub Writing(ByVal c As Char)
        Dim digit = "0123456789ABCDEF".IndexOf(Char.ToUpperInvariant(c))
        If c = vbCr Then
            Send(vbCr & vbCr & (writeSum And &HFF).ToString("X2"))
            EndWriting()
            swallowLf = True
        ElseIf digit < 0 Then
            EndWriting()
            Firmware(c)
        ElseIf writeAddress.Length < 4 Then
            writeAddress &= c
            If writeAddress.Length = 4 Then address = Convert.ToInt32(writeAddress, 16)
            Send(c & c)
        ElseIf highNibble < 0 Then
            highNibble = digit
            Send(c & c)
        Else
            If address < memory.Length Then memory(address) = CByte(highNibble * 16 + digit)
            writeSum += highNibble * 16 + digit
            address += 1
            writtenCount += 1
            highNibble = -1
            Send(c & c)
        End If
    End Sub

    Private Sub EndWriting()
        mode = Modes.Firmware
        SaveMemory()
        If writeAddress.Length = 4 AndAlso address > Convert.ToInt32(writeAddress, 16) Then
            Note("memory written " & writeAddress & "-" & (address - 1).ToString("X4"))
        End If
    End Sub

    ''' <summary>
    ''' The memory a radio of this model leaves the factory with, as InBuftoExpRadioData (Comm.vb)
    ''' reads it. A model byte with bit 0 set is a UHF one (450-470 MHz), else VHF (150-174 MHz).
    ''' </summary>
    Private Sub FactoryMemory()
        Dim uhf = (model And 1) = 1
        Dim word = Sub(at As Integer, value As Integer)
                       memory(at) = CByte(value \ 256) : memory(at + 1) = CByte(value Mod 256)
                   End Sub
        ' Both channels on the first value of the model's frequency table: 9 for UHF, but 1 for
        ' the Canadian (bit 6) models and for VHF.
        memory(1) = CByte(If(uhf AndAlso (model And &H40) = 0, 9, 1))
        memory(14) = memory(1)
        ' Assist message said twice, 1 minute apart, sent 3 times; 0.5 s delay before it on transmit.
        memory(4) = &H14 : memory(6) = 2 : memory(143) = 2
        ' FCC ID 2A7C1; the rest of 81-85 zero, so the serial numbers are those at 480-499.
        memory(81) = &H2A : memory(82) = &H7C : memory(83) = &H10
        ' Range and alignment frequency in kHz, coded as steps of 2.5 kHz (VHF) or 6.25 kHz (UHF) less 47616.
        Dim kHzStep = If(uhf, 6.25, 2.5)
        word(86, CInt(If(uhf, 450000, 150000) / kHzStep) - 47616)
        word(88, CInt(If(uhf, 470000, 174000) / kHzStep) - 47616)
        word(90, CInt(If(uhf, 460000, 160000) / kHzStep) - 47616)
        Latin1.GetBytes("001").CopyTo(memory, 92)
        ' Made in week 12 of 2026, both in BCD.
        memory(132) = &H26 : memory(133) = &H12
        ' Alignment (160-184) and its factory copy 32 above: frequency, voice, QC, power and DTMF.
        Dim alignAt = {160, 161, 162, 163, 164, 165, 170, 171, 172, 177, 178, 184}
        Dim alignValue = {128, 160, 80, 72, 32, 16, 40, 8, 8, 120, 60, 150}
        For i = 0 To alignAt.Length - 1
            memory(alignAt(i)) = CByte(alignValue(i)) : memory(alignAt(i) + 32) = CByte(alignValue(i))
        Next
        ' DTMF start delay, on and off times in 1/32 s (500, 93, 93 ms).
        memory(224) = 16 : memory(225) = 3 : memory(226) = 3
        ' Selcall: ID delay and duration in 1/32 s, then the 15 ID tones in tenths of Hz, in the
        ' table (410) and its factory copy (440).
        memory(327) = 10 : memory(328) = 3
        Dim tones = {1981, 1124, 1197, 1275, 1358, 1446, 1540, 1640, 1747, 1860, 1055, 930, 2247, 991, 2110}
        For i = 0 To 14
            word(410 + i * 2, tones(i) * 10) : word(440 + i * 2, tones(i) * 10)
        Next
        Latin1.GetBytes("C261200001B261200001").CopyTo(memory, 480)
    End Sub

    Private Sub SaveMemory()
        File.WriteAllBytes(memoryPath, memory)
    End Sub

    ''' <summary>
    ''' A live adjust: each value comes as two hex digits and is answered with the value now in force;
    ''' a CR ends it.
    ''' </summary>
    Private Sub Adjusting(ByVal c As Char)
        Dim digit = "0123456789ABCDEF".IndexOf(Char.ToUpperInvariant(c))
        If c = vbCr Then
            mode = Modes.Firmware
            Send(vbCr & vbCr)
        ElseIf digit < 0 Then
            mode = Modes.Firmware
            Firmware(c)
        ElseIf highNibble < 0 Then
            highNibble = digit
            Send(c & c)
        Else
            live(adjust) = highNibble * 16 + digit
            highNibble = -1
            Send(c & c & LiveValue().ToString("X2") & CRLF)
            Note("adjust " & adjust & " = " & LiveValue().ToString("X2"))
        End If
    End Sub

    Private Function LiveValue() As Integer
        Return If(live.ContainsKey(adjust), live(adjust), 0)
    End Function

    ''' <summary>Voice messages 1 and 2 hold 12 seconds, the others 4.</summary>
    Private Function MessageSize(ByVal number As Integer) As Integer
        Return If(number = 1 OrElse number = 2, 196608, 65536)
    End Function

    Private Function MessagePath(ByVal number As Integer) As String
        Return Path.Combine(messagesDir, "message" & number & ".bin")
    End Function

    Private Function Message(ByVal number As Integer) As Byte()
        Dim data(MessageSize(number) - 1) As Byte
        If File.Exists(MessagePath(number)) Then
            Dim kept = File.ReadAllBytes(MessagePath(number))
            Array.Copy(kept, data, Math.Min(kept.Length, data.Length))
        End If
        Return data
    End Function

    ''' <summary>Stores what was recorded or uploaded as message number (0: messages 1 to 4 in a row),
    ''' cut to the message's size or filled up with silence.</summary>
    Private Sub StoreMessage(ByVal number As Integer, ByVal data As Byte())
        Dim from = 0
        For Each n In If(number = 0, {1, 2, 3, 4}, {number})
            Dim kept(MessageSize(n) - 1) As Byte
            If from < data.Length Then Array.Copy(data, from, kept, 0, Math.Min(kept.Length, data.Length - from))
            File.WriteAllBytes(MessagePath(n), kept)
            from += kept.Length
        Next
        Note("message " & number & " stored, " & data.Length & " bytes received")
    End Sub

    Private Sub StartRecording(ByVal number As Integer, ByVal fromWav As Boolean)
        recordMessage = number
        recordFromWav = fromWav
        recording = False
        ' The Program button is pushed: the radio says "1" and records its audio input. From the
        ' microphone (silent here) it records until the button is let go, then says "0".
        Later(pressMs, Sub()
                           recording = True
                           recordStart = DateTime.UtcNow
                           Send("1")
                           Note("recording message " & number & If(fromWav, " from the audio input", " from the microphone"))
                           If Not fromWav Then Later(pressMs, Sub() StopRecording(True))
                       End Sub)
    End Sub

    Private Sub StopRecording(ByVal keep As Boolean)
        due = Nothing
        If recording AndAlso keep Then
            Dim samples As Byte() = {}
            ' The audio input is the PC's sound output: what it played since the recording began.
            If recordFromWav AndAlso soundPath IsNot Nothing AndAlso File.Exists(soundPath) AndAlso File.GetLastWriteTimeUtc(soundPath) >= recordStart Then
                samples = File.ReadAllBytes(soundPath)
            End If
            StoreMessage(recordMessage, samples)
        Else
            Note("recording of message " & recordMessage & " cancelled")
        End If
        Send("0")
        recordMessage = -1
        recording = False
    End Sub

    ''' <summary>*96N: the message streams in; each 16-byte block is acknowledged with one byte. It
    ''' ends when the message (0: all four) is full, or when the PC stops sending for longer than it
    ''' waits for an acknowledgement (2 s).</summary>
    Private Sub Uploading(ByVal c As Char)
        upload.WriteByte(CByte(AscW(c)))
        If upload.Length Mod 16 = 0 Then Send("1")
        Later(3000, AddressOf EndUpload)
        If upload.Length = If(uploadMessage = 0, 524288, MessageSize(uploadMessage)) Then due = Nothing : EndUpload()
    End Sub

    Private Sub EndUpload()
        mode = Modes.Firmware
        StoreMessage(uploadMessage, upload.ToArray())
    End Sub

    ''' <summary>The radio's type as the program reads it: two characters of "0123456789*#ABCD" whose
    ''' hex value read as decimal is the type, so &amp;H38 (56) goes out as "56".</summary>
    Private Function TypeChars() As String
        Dim raw = Convert.ToInt32(typeValue.ToString(), 16)
        Return "0123456789*#ABCD"(raw \ 16) & "0123456789*#ABCD"(raw Mod 16)
    End Function

    Private Function Sum(ByVal data As Byte()) As Integer
        Dim total = 0
        For Each b In data
            total += b
        Next
        Return total And &HFF
    End Function

    ''' <summary>*04: the radio restarts into its boot loader, leaving the USB bus and coming back.</summary>
    Private Sub EnterBootLoader()
        mode = Modes.BootLoader
        bootCommand = ""
        Note("boot loader")
        If devicesPath IsNot Nothing Then
            SetDeviceLine(False)
            Later(replugMs, Sub() SetDeviceLine(True))
        End If
    End Sub

    Private Sub SetDeviceLine(ByVal present As Boolean)
        Dim lines = If(File.Exists(devicesPath), File.ReadAllLines(devicesPath).ToList(), New List(Of String))
        lines.RemoveAll(Function(l) l = deviceLine)
        If present Then lines.Add(deviceLine)
        ' Replaced in one step, so a reader never sees it half written.
        File.WriteAllLines(devicesPath & ".new", lines)
        If File.Exists(devicesPath) Then File.Replace(devicesPath & ".new", devicesPath, Nothing) Else File.Move(devicesPath & ".new", devicesPath)
        Note(If(present, "back on the USB bus", "off the USB bus"))
    End Sub

    ''' <summary>
    ''' The boot loader: "?" gives "!!", "7" its type, "3" + address + CRC erases a 1024-byte sector,
    ''' "2" + address + 2048 hex digits + CRC writes one (each 16 characters acknowledged "2P"), "4"
    ''' starts the firmware, "9" powers off. Addresses are six hex digits of a flash address / 256; the
    ''' CRC is 8 hex digits, CRC-32 of the characters before it. Results: "1" done, "0" refused.
    ''' </summary>
    Private Sub BootLoader(ByVal c As Char)
        If bootCommand = "" Then
            Select Case c
                Case "?"c : Send("!!")
                Case "7"c : Send("7" & TypeChars() & rev & CRLF)
                Case "2"c, "3"c : bootCommand = c
                Case "4"c
                    Send("41" & CRLF)
                    mode = Modes.Firmware
                    Note("firmware started")
                Case "9"c
                    Send("91" & CRLF)
                    Note("power off")
                Case Else : Send(c & c)
            End Select
            Return
        End If
        bootCommand &= c
        If bootCommand(0) = "3"c AndAlso bootCommand.Length = 15 Then
            Send("3" & FlashCommand() & CRLF)
        ElseIf bootCommand(0) = "2"c AndAlso bootCommand.Length = 2063 Then
            Send("2P" & CRLF & "2" & FlashCommand() & CRLF)
        ElseIf bootCommand(0) = "2"c AndAlso bootCommand.Length Mod 16 = 0 Then
            Send("2P" & CRLF)
        End If
    End Sub

    Private Function FlashCommand() As String
        Dim cmd = bootCommand
        bootCommand = ""
        Dim what = If(cmd(0) = "3"c, "erase ", "write ") & cmd.Substring(1, 6)
        Try
            If Crc32(cmd.Substring(0, cmd.Length - 8)).ToString("X8") <> cmd.Substring(cmd.Length - 8) Then
                Note(what & " refused: wrong CRC")
                Return "0"
            End If
            Dim offset = Convert.ToInt32(cmd.Substring(1, 6), 16) * 256 - FlashBase
            If offset < 0 OrElse offset + 1024 > FlashSize Then
                Note(what & " refused: outside the flash")
                Return "0"
            End If
            Dim sector(1023) As Byte
            If cmd(0) = "2"c Then
                For i = 0 To 1023
                    sector(i) = Convert.ToByte(cmd.Substring(7 + i * 2, 2), 16)
                Next
            End If
            Using flash As New FileStream(flashPath, FileMode.OpenOrCreate)
                If flash.Length < FlashSize Then flash.SetLength(FlashSize)
                flash.Position = offset
                flash.Write(sector, 0, sector.Length)
            End Using
            Note(what)
            Return "1"
        Catch ex As FormatException
            Note(what & " refused: " & ex.Message)
            Return "0"
        End Try
    End Function

    ''' <summary>CRC-32 as zlib computes it, over the characters' byte values.</summary>
    Private Function Crc32(ByVal text As String) As UInteger
        Dim crc = &HFFFFFFFFUI
        For Each ch In text
            crc = crc Xor CUInt(AscW(ch) And &HFF)
            For bit = 1 To 8
                crc = If((crc And 1UI) <> 0, (crc >> 1) Xor &HEDB88320UI, crc >> 1)
            Next
        Next
        Return Not crc
    End Function
End Module
