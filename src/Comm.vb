Imports System.IO.Ports

Module Comm
    ''' <summary>
    ''' Holds the next outBuf index ProgramRadio will send. It is left at or past endingAddr when
    ''' programming ends.
    ''' </summary>
    Public outBufCtr As Integer

    ''' <summary>
    ''' Blocks the calling thread, so the window does not repaint during the wait.
    ''' </summary>
    Public Sub Sleep(ByVal dwMilliseconds As Integer)
        Threading.Thread.Sleep(dwMilliseconds)
    End Sub

    ''' <summary>
    ''' Sends "?" and needs four consecutive "??" echoes within a 4-second window. A "!!" echo means
    ''' bad firmware.
    ''' </summary>
    Public Function PingRadio() As Boolean

        Dim timeout As Short
        Dim Start As Single
        Dim handshakes As Short
        timeout = 0
        PingRadio = False
        InBoot = False
        Start = DateAndTime.Timer
        Do
            'Radio NOT responding scenario
            If Not SendChar("?", 2, 1, Echo) Then
                ' Reached only when the port could not be opened. A silent radio still makes
                ' SendChar return True with Echo empty, which falls into the reset branch below.
                If FrmMain.lblComStatus.Text = "Dis-Connected" Then
                    PingRadio = False
                    Exit Function
                Else
                    MsgBox("Try unplugging and plugging back in the USB cable") 'Radio not responding, BAD FG!
                    ' Restarting Start gives each failure a fresh 4-second window. Four failures
                    ' end the loop: with no reply to read, the count is not reset below.
                    Start = DateAndTime.Timer
                    timeout = timeout + 1
                    Continue Do
                End If
            End If
            Sleep(15)

            'Radio IS responding scenario
            If Echo = "??" Then               'If radio trying to talk programming software
                handshakes = handshakes + 1
                Sleep(50)
            ElseIf Echo = "!!" Then
                GoTo Bad_FW_Jump
            Else 'Reset variables back to zero (0)
                ' Any other reply, silence included, restarts the count, so four consecutive "??"
                ' replies are needed.
                handshakes = 0
                timeout = 0
            End If
        Loop Until timeout = 4 Or handshakes = 4 Or DateAndTime.Timer >= (Start + 4)

        'Managing what happens based on the Radio responce while Pinging


        If handshakes = 4 Then
            ' A space goes out after the fourth handshake, and its reply is not checked.
            SendChar(" ", 2, 1, Echo)
            Sleep(15)
            PingRadio = True
            Exit Function
        Else
            PingRadio = False
            Exit Function
        End If

' The function still returns False on this path whichever button is pressed. InBoot is set only
' when the user agrees to re-flash.
Bad_FW_Jump:
        If MsgBox("Firmware in the " & _
                  "radio is corrupt. A re-flash of the radio is needed." & _
                  "Please contact Customer Service for assistance. " & _
                  "Do you wish tore-flash the radio at this time?", _
                  MsgBoxStyle.YesNo Or MsgBoxStyle.Critical, "Bad Firmware!") = MsgBoxResult.Yes Then

            ' Calling flash routine

            InBoot = True
            EnterUpgradeFirmware()

        End If


    End Function

    ''' <summary>
    ''' Returns False only when the ping fails. An unrecognized radio still returns True, with
    ''' mem_map_id left at 0.
    ''' </summary>
    Public Function ListenForModel(ByRef RType As Byte, ByRef Name As String, ByRef Rev As Single, ByRef mem_map_id As Short) As Boolean

        Dim RadioModel As Short
        Dim ModelNum As Short
        ListenForModel = False
        mem_map_id = 0

        UpdateStatusBarText("Pinging Radio", "Retrieving Model Information and Firmware Rev...")
        HideStatusBar()

        If Not PingRadio Then
            ResetStatusBar()
            Beep()
            Exit Function
        End If
        SendCommandToRadio("*07", 8, Echo, 6)  'changed from "07" to "*07" 10/23/09
        ' Characters 3-4 follow the two-character echo.
        RadioModel = str2num(Mid(Echo, 3, 2))
        ' The top bit is masked, and the hex digits are then read as decimal: &H95 gives &H15,
        ' then "15", then 15.
        RType = Val(Hex((RadioModel) And &H7F))
        ' Characters 5-6 are read as hex: "1F" gives 31.
        ModelNum = Val("&H" & Mid(Echo, 5, 2))
        ModelNumber = ModelNum

        SendCommandToRadio("*06", 6, Echo, 6)  'changed from "06" to "*06" 10/23/09
        ' The type becomes the integer part and the *06 digits the fraction: type 5 with "07"
        ' gives 5.07.
        Rev = Val(CStr(RType) & "." & Mid(Echo, 3, 2))
        fwrev = Rev
        If SearchBy_Radio_Info(Rev, RType, ModelNum) Then

            mem_map_id = RadioList(SearchResult).MemMapId
            Name = RTrim(RadioList(SearchResult).Name)

        Else

            Name = "Unrecognized"

        End If

        ListenForModel = True

    End Function

    Public Function ListenForPSWD() As Boolean

        ListenForPSWD = True     ' Voyageur does not support PSWD data bytes

    End Function

    Public Function ListenForAllData() As Boolean

        Dim i, Check As Integer
        Dim RadioChecksum As Short

        ListenForAllData = False

        UpdateStatusBarText("Reading Radio", "Reading Data from Radio...")

        SendCommandToRadio("*08", EepromBytes + 5,
                        Echo, 6)

        Echo2 = ""

        'ok now lets build and int buffer which we will alter in Comm 2 out and in for radio 2

        If Len(Echo) < (1029) Then
            ListenForAllData = False
            Exit Function
        End If

        ' The reply is the two-character echo, then EepromBytes data bytes, then the checksum
        ' byte. The 1029-character minimum above equals EepromBytes + 5 when EepromBytes is 1024.
        For i = 0 To EepromBytes - 1
            inBuf(i) = Asc(Mid(Echo, i + 3, 1))
            ' Decimal values are joined without separators, so bytes 1 and 23 give "123" and
            ' cannot be split back.
            Echo2 = Echo2 & Asc(Mid(Echo, i + 3, 1))
            ' As an Integer sum, 1024 bytes of 255 (261120) still fit. Only the low 8 bits are
            ' compared.
            Check = Check + inBuf(i)


        Next i

        'Originally it was compared the checksum in the buffer to the last byte of 
        'the retrieved data which is read in 256 bytes at a time. Note that it read
        ' max_read + 5 chars...which is 1029 and then prepended two bytes. Causing
        'checksum errors 

        ' Once checksum check failes, quit reading from radio.

        RadioChecksum = Asc(Mid(Echo, EepromBytes + 3, 1))
        ' On a mismatch, inBuf already holds the rejected data.
        If (Check Mod 256) = RadioChecksum Then
            ListenForAllData = True
        Else
            ListenForAllData = False
            Exit Function
        End If
    End Function

    Public Sub Get_NXDN_fwrev()
        SendCommandToRadio(cmd_Read_NXDN_fwrev, 6,
            Echo, 6)
        Try

            ' A non-numeric reply makes CShort throw, so NXDN_fwrev keeps its previous value.
            NXDN_fwrev = CShort(Mid(Echo, 3, 2))
        Catch ex As Exception

            MsgBox("NXDN board did not respond. Please cycle the power and try again.",
                       MsgBoxStyle.OkOnly, "NXDN Board Error!")

        End Try
    End Sub
    'Comm 2
    Private Function OKtoWriteHere(ByVal addr As Integer, _
                                ByVal RType As Byte, _
                                ByVal Name As String, _
                                ByVal Rev As Single, _
                                ByVal mem_map_id As Integer)

        OKtoWriteHere = True
        ' Only memory map 50 permits writes. Every other id yields False for every address.
        Select Case mem_map_id

            Case 50
                Select Case addr
                    ' For map 50, any address outside these ranges is writable, including 1024 and
                    ' above.
                    Case 52 To 77, 80 To 91, 132 To 133, _
                        160 To 223, 317 To 326, 440 To 1023
                        OKtoWriteHere = False

                End Select
            Case Else
                OKtoWriteHere = False

        End Select

    End Function	'OKtoWriteHere ends
    'New Comm 2 Function ProgramRadio
    Public Function ProgramRadio(ByVal crd As t_Radio,
                              ByVal RType As Byte,
                              ByVal Name As String,
                              ByVal Rev As Single,
                              ByVal mem_map_id As Integer) As Boolean

        Dim outHex As String

        UpdateStatusBarText("Programming Radio", "Sending Current Data to Radio...")
        SetStatusBar()

        ' The buffer builders receive the module-level RadioType, ModelName, fwrev and MemMapId.
        ' The parameters of this function only feed OKtoWriteHere.
        If ExpandedModel = True Then
            If Not ExpRadioDataToOutbuf(crd,
                                           RadioType,
                                           ModelName,
                                           fwrev,
                                           MemMapId) Then
                Beep()
                Exit Function
            End If  'end if for error encountered loading output buffer from RadioList item.

        Else ' or not expanded
            If Not RadioDataToOutbuf(crd,
                                           RadioType,
                                           ModelName,
                                           fwrev,
                                           MemMapId) Then
                Beep()
                Exit Function
            End If  'end if for error encountered loading output buffer from RadioList item.

        End If 'end checking for expanded or not

        'Now send the data to the radio
        'NOTE THERE ARE TWO STAGES TO THIS TASK
        'First, we set the address at which we will begin writing data (regardless of the current radio type
        'This is done with the *02 command and always requires addressing in b,c format (i.e. address b000-bFF00)
        ' see memory_map.txt for details.
        '
        ' Second, we write the data (which is currently held in the outbuf variable). The
        'below algorithm does it one byte at a time. Doing it one byte at a time, in a loop, makes it possible to send
        'checksums mid stream. This is important for Mercury radios and new FLGS commands which require frequent
        'checksum verification (but I digress...)
        '
        'So, set the initial address by calling the *02 command (i.e. Addr=b000)

        SendCommandToRadio("*0200" & "02", 2,
                        Echo, 6) 'you know that your setting the same thing each time and only increment it when your
        'in the loop below.

        outBufCtr = 0

        ' Only indexes 0-511 of outBuf are ever sent. Radio bytes from 512 up keep whatever they
        ' held.
        Dim endingAddr As Short = 512   'this originally began life as "1023". But earlier on we noticed that
        'if we programmed an ending frequency of between C6FF-C7FF the radio would become inoperable. In Mercury
        'we narrowed this down a little further to include C680. In V-letter based radios it appears to be the
        'case that programming anything from C680 to C921 is a bit sketchy. So, to keep these radios out
        'of the danger zone, we changed the upper write limit.
        'as of 23 Feb 2011 we no longer write to address 1023, as it is a broken relay
        'that on some Marathons, bleeds a strong signal over to the TX_audio line which is then
        ' amplified by the TX_audio amp on other Marathons. Never figured out if we this is 
        'unique to Maraton 45s or not, so to be safe, stopped writing there.

        Do

            If OKtoWriteHere(outBufCtr,
                                   RType,
                                   Name,
                                   Rev,
                                   mem_map_id) Then

                'if we haven't really done anything then the Mod 256 checksums should be zero. BTW, the
                'Mod 256 method doesn't seem to work that well with V letter based radios. (probably
                'we should be writing an address after the checksum is sent...(that might work)
                If outBufCtr Mod 256 = 0 Then
                    'end of 256 byte block, write checksum
                    outHex = Right("000" & Hex(outBufCtr), 4)
                    ' This runs at 0 and at 256. The address goes out as four hex digits, so 256
                    ' becomes "0100".
                    SendChar(vbCrLf, 4, 1, Echo)
                    Sleep(15)
                    SendCommandToRadio("*02" & outHex, 2,
                        Echo, 6)  'now set the address to the next 512 byte block
                    'this is only redundant for the V letter radios but we have to do
                    'this or some firmware will blow an EEPROM address! (see line 5 below)...

                End If

                'AH ha! In V-letter based firmware we had to write the address of the next
                'byte block each time we (1) crossed the Mod 256 border or (2) wrote to
                'a V letter address.

                SendChar(Left(formattedHex(outBuf(outBufCtr), 2), 1), 2, 1, Echo) 'finally actually send the data!
                Sleep(15)
                ' Each byte goes out as two hex characters, high nibble first: &H3C is sent as "3"
                ' then "C". Hex adds no leading zero, so for &H05 Right still picks "5".
                SendChar(Right(Hex(outBuf(outBufCtr)), 1), 2, 1, Echo)
                Sleep(15)
                ' Each byte costs at least 30 ms of Sleep, so 512 bytes take about 15 seconds.
                ' This keeps the window responsive meanwhile.
                Application.DoEvents()

                outBufCtr = outBufCtr + 1 'update the pointer to where we are in the buffer

            Else 'OK to write here? function returned a false, so it is address we should skip.

                'first, write a checksum
                SendChar(vbCrLf, 4, 1, Echo)
                Sleep(15)
                'and now for a new mercury thang. As of 3/27/1008 (V00) we no longer program the
                'mid point of the Mod 256 block during *0274 programming. Programming is now done
                'in only two halves(0000-007f and 0080-00FF). This includes a large block of non
                'programmable EEPROM (the only two programmable frequencies in mercury are the
                'middle two basic freques (at 007c and 0080). After the Mod 512 border the
                'first programmable frequency is at b, address c920. This is big change from
                'puma where programming things left, middle and right was the norm. In Mercury
                'one must program the EEPROM contents in one direction. Read algorithm unchanged.
                'move ahead to the next programmable address
                While outBufCtr < endingAddr And Not OKtoWriteHere(outBufCtr,
                                               RType,
                                               Name,
                                               Rev,
                                               mem_map_id)

                    outBufCtr = outBufCtr + 1

                End While
                ' Skipping stops at endingAddr: with map 50 everything from 440 upward is
                ' unwritable, and with any other map every address is. Leaving here, before the
                ' progress update, keeps the percentage at or below 100.
                If outBufCtr >= endingAddr Then Exit Do

                outHex = Right("000" & Hex(outBufCtr), 4)
                SendCommandToRadio("*02" & outHex, 2,
                    Echo, 6) 'now set the new address

            End If

            ' Example: 256 / 512 * 100 gives 50.
            FrmMain.ProgressBar1.Value = Int((outBufCtr / endingAddr * 100))
        Loop Until outBufCtr >= endingAddr

        'OK, now send the final checksum and then end *02 command tmode

        'send the checksum
        SendChar(vbCr, 2, 1, Echo)    'already sent a vbCR fromm the last loop for this radio
        Sleep(45)      ' Radio Can Take Serious Time to Finish Write
        SendCommandToRadio("*00", 10,
            Echo, 6)


        ResetStatusBar()

        ' True is returned whatever the radio echoed. The echoes of the data characters are never
        ' compared.
        ProgramRadio = True


    End Function    ' Comm 2 Function ProgramRadio ends here


    ''' <summary>
    ''' Closes and reopens the port with fixed settings. It allows one retry after a message and
    ''' returns False if the second Open fails.
    ''' </summary>
    Public Function SetSerialPort() As Boolean
        ' the MsComm control requires setting the port at startup
        Dim watchdog As Short = 0

        SetSerialPort = True

        If FrmMain.SerialPort1.IsOpen Then
            ' Pending bytes are dropped so nothing from the previous session is read after
            ' reopening.
            FrmMain.SerialPort1.DiscardInBuffer()
            FrmMain.SerialPort1.DiscardOutBuffer()
            Application.DoEvents()
RETRY:
            Try

                FrmMain.SerialPort1.Close()


            Catch ex As Exception

                MsgBox("Serial Port Error", vbExclamation, "TRY AGAIN Serial Port Error")
                ' A failed Close leaves the result False even if the reopen below succeeds.
                SetSerialPort = False

            Finally

                Application.DoEvents()

            End Try
        End If

        ' Zero means no USB port was found, so CurrComPort stays as set.
        If USBComPort <> 0 Then
            CurrComPort = USBComPort
        End If

        FrmMain.SerialPort1.PortName = "COM" & CurrComPort
        FrmMain.SerialPort1.BaudRate = 2400
        FrmMain.SerialPort1.DtrEnable = True
        FrmMain.SerialPort1.Parity = IO.Ports.Parity.None
        FrmMain.SerialPort1.DataBits = 8
        FrmMain.SerialPort1.WriteTimeout = 1500
        FrmMain.SerialPort1.StopBits = IO.Ports.StopBits.One
        FrmMain.SerialPort1.Handshake = IO.Ports.Handshake.None


        ' Code page 1252 maps each Chr value to a single byte on the wire, so binary bytes pass
        ' through Write.
        FrmMain.SerialPort1.Encoding = System.Text.Encoding.GetEncoding(1252)

        Try

            FrmMain.SerialPort1.Open()

        Catch ex As Exception

            watchdog += 1

            If watchdog >= 2 Then

                SetSerialPort = False

                Exit Function

            End If

            MsgBox("Comport Error! Try cycling the power on the radio.", _
                 MsgBoxStyle.Critical, "Comport Error!")

            ' Jumps back to the Close attempt, so all settings are applied again before the second
            ' Open.
            GoTo RETRY

        Finally


        End Try

    End Function
    'Copy inBuf to radioData record

    Public Function InBuftoRadioData(ByRef RadioData As t_Radio, _
                                              ByRef inbuf() As Byte) As Boolean

        ' Unpacks inbuf into RadioData and currAlignmentData. It returns False only when the
        ' two-tone table cannot be converted.

        Dim i, j, k, addr As Integer

        InBuftoRadioData = True
        addr = 0

        ' Channel Table Data

        For i = 0 To 3
            ' Four 13-byte records start at 0, 13, 26 and 39. The last one ends at 51, just before
            ' the range OKtoWriteHere skips.
            j = addr + (i * 13)
            For k = 0 To 3
                RadioData.ChanStruct(i, k) = inbuf(j + k) 'Indexes 0...12   
            Next k

            For k = 4 To 5
                ' The high nibble is the phrase and the low nibble is the time: &H35 gives 3 and
                ' 5. The second index is the byte offset k, and RadioDataToOutbuf packs with the
                ' same indexes.
                RadioData.MessageRepeatData.RepeatPhrase(i, k) = Int((inbuf(j + k) And &HF0) / 16)
                RadioData.MessageRepeatData.TimeBetweenMsg(i, k) = inbuf(j + k) And &HF


            Next k

            For k = 6 To 7
                RadioData.MessageRepeatData.RepeatMsg(i, k) = inbuf(j + k)
            Next k

            ' Unpack Hold_Off, Hold_Off_FB and Latch_Opt_FB from radio databyte
            For k = 8 To 9
                ' Bits 0-2 are Hold_Off, then bits 4, 5 and 6 are flags: &H75 gives 5, 1, 1, 1.
                ' Bits 3 and 7 are not kept and are written back as zero.
                RadioData.MessageRepeatData.Hold_Off(i, k) = inbuf(j + k) And &H7
                RadioData.MessageRepeatData.Hold_Off_FB(i, k) = IIf((inbuf(j + k) And &H10) <> 0, 1, 0)
                RadioData.MessageRepeatData.Latch_Opt_FB(i, k) = IIf((inbuf(j + k) And &H20) <> 0, 1, 0)
                RadioData.MessageRepeatData.PressNHoldRes(i, k) = _
                IIf((inbuf(j + k) And &H40) <> 0, 1, 0)
            Next k

            RadioData.HiAnaSetPt(i) = inbuf(j + 10) 'Indexes 10...
            RadioData.LoAnaSetPt(i) = inbuf(j + 11) 'Indexes 11...
            RadioData.Hysteresis(i) = inbuf(j + 12) 'Indexes 12...

        Next i

        ' All read in data shoule be general phrases from here on down EXCEPT

        ' the Allows output messages
        ' the HiAnaSetPt, LoAnaSetPt, and the Hysteresis...

        ' Bit Flag Byte and Messages recorded flag
        RadioData.UserPrefs.Inp_Msgs = inbuf(78) And &H3F
        RadioData.UserPrefs.Msg_Recorded = inbuf(EE_Msg_Recorded)
        ' Unpack the Bit Field in the Input Messages byte
        Dim bitfield As Byte
        ' The top two bits give the input count: &H85 gives NumInp 2. Inp_Msgs keeps the low six
        ' bits, which the writers add to the count bits.
        bitfield = inbuf(78) And &HC0
        RadioData.UserPrefs.NumInp = 0

        If bitfield = &H40 Then RadioData.UserPrefs.NumInp = 1
        If bitfield = &H80 Then RadioData.UserPrefs.NumInp = 2

        If bitfield = &HC0 Then RadioData.UserPrefs.NumInp = 3

        ' FCCID

        RadioData.ReadOnlys.FCCID = ""

        For i = 81 To 85
            ' Five bytes become ten hex characters.
            RadioData.ReadOnlys.FCCID = RadioData.ReadOnlys.FCCID & formattedHex(inbuf(i), 2)
        Next i


        ' Serial Number

        RadioData.ReadOnlys.SERIALN = ""

        For i = 480 To 489

            ' Bytes are taken raw, so zero bytes become Chr(0) characters.
            RadioData.ReadOnlys.SERIALN = RadioData.ReadOnlys.SERIALN & Chr(inbuf(i))
        Next

        ' Board Serial Number

        RadioData.ReadOnlys.Board_SERIALN = ""

        For i = 490 To 499         'V05 Board_SERIALN updated to indexes 490-499.

            RadioData.ReadOnlys.Board_SERIALN = RadioData.ReadOnlys.Board_SERIALN & Chr(inbuf(i))
        Next

        ' RADFRQ, RADFRQH, AND ALGNFREQ


        'V06 Frequency Boundary Items Removed from EEPROM... Values Now Part Of Memory Map
        RadioData.ReadOnlys.RADFRQL = CLng(inbuf(86)) * 256 + CLng(inbuf(87))
        ' Big-endian: bytes &H01, &H2C give 300.
        RadioData.ReadOnlys.RADFRQH = CLng(inbuf(88)) * 256 + CLng(inbuf(89))
        RadioData.ReadOnlys.ALGNFREQ = CLng(inbuf(90)) * 256 + CLng(inbuf(91))

        ' FINGER

        RadioData.Hidden.FINGER = Chr(inbuf(92)) & Chr(inbuf(93)) & Chr(inbuf(94))

        ' EEDLFW

        RadioData.Hidden.EEDLFW = CLng(inbuf(95)) * 256& + CLng(inbuf(96))

        ' EECUST

        RadioData.UserPrefs.EECust = ""
        For i = 97 To 131
            ' Zero bytes are skipped wherever they occur, not just at the end.
            If inbuf(i) <> 0 Then RadioData.UserPrefs.EECust = RadioData.UserPrefs.EECust & _
                Chr(inbuf(i))
        Next


        ' EEDOMYR AND EEDOMWK


        RadioData.ReadOnlys.EEDOMYR = inbuf(132)
        RadioData.ReadOnlys.EEDOMWK = inbuf(133)

        ' Tx_Display bit
        ' Automatic state change back to normal-on message enable bit

        RadioData.UserPrefs.SuppressMsg = IIf((inbuf(134) And &H80) <> 0, 1, 0)
        RadioData.UserPrefs.PS_Time = IIf((inbuf(134) And &H40) <> 0, 1, 0)
        RadioData.UserPrefs.AppPwrBattMsg = IIf((inbuf(134) And &H20) <> 0, 1, 0)

        RadioData.UserPrefs.EnLocationMsg = IIf((inbuf(134) And 4) <> 0, 1, 0)

        RadioData.UserPrefs.EPFAFB = IIf((inbuf(134) And &H2) <> 0, 1, 0)
        ' Both flags come from the same bit, &H02. The writer sets that bit from EPFAFB.
        RadioData.UserPrefs.PTTProgEn = IIf((inbuf(134) And &H2) <> 0, 1, 0)
        RadioData.UserPrefs.LBFAFB = IIf((inbuf(134) And &H1) <> 0, 1, 0)

        ' Delay before beep delay

        RadioData.UserPrefs.DelBeforeBeep = inbuf(143)

        ' Big Business Message Repeat Times etc.
        RadioData.MessageRepeatData.RepeatPhrase(4, 4) = _
                Int((inbuf(146) And &HF0) / 16)
        RadioData.MessageRepeatData.TimeBetweenMsg(4, 4) = inbuf(146) And &HF

        ' Big Business Message Freq. Channel Data

        RadioData.ChanStruct(4, 0) = inbuf(150)
        RadioData.ChanStruct(4, 1) = inbuf(151)
        RadioData.ChanStruct(4, 2) = inbuf(152)
        RadioData.ChanStruct(4, 3) = inbuf(153)

        ' Big Business Message Recorded Look Up Table

        RadioData.UserPrefs.Msg_Recorded2 = inbuf(EE_Msg_Recorded2)
        RadioData.UserPrefs.Msg_Recorded3 = inbuf(EE_Msg_Recorded3)
        RadioData.UserPrefs.Msg_Recorded4 = inbuf(EE_Msg_Recorded4)

        ' Alignment Data Items

        ' BEGIN TX ALIGNMENT NON-PTT CONSTANTS

        currAlignmentData.FREF1 = inbuf(EE_A_Frequency)
        currAlignmentData.WVDEV = inbuf(EE_VDWide)
        currAlignmentData.NVDEV = inbuf(EE_VDNarrow)
        currAlignmentData.NVQCDEV = inbuf(EE_VQCDNarrow)
        currAlignmentData.WQCDEV = inbuf(EE_QCWide)
        currAlignmentData.NQCDEV = inbuf(EE_QCNarrow)

        ' BEGH TX ALIGNMENT PTT CONSTANTS

        currAlignmentData.PWRL = inbuf(EE_LowPower)

        currAlignmentData.PWRLSLP1 = inbuf(EE_LowPowerSl1)
        currAlignmentData.PWRLSLP2 = inbuf(EE_LowPowerSl2)
        currAlignmentData.MODSLP1 = inbuf(173)
        currAlignmentData.MODSLP2 = inbuf(174)
        currAlignmentData.BALSLP1 = inbuf(175)
        currAlignmentData.BALSLP2 = inbuf(176)
        currAlignmentData.WDTMFDEV = inbuf(EE_DTMFWide)
        currAlignmentData.NDTMFDEV = inbuf(EE_DTMFNarrow)
        currAlignmentData.WVQCDEV = inbuf(EE_VQCDWide)

        ' V05 DTMF & IDCode Table addition. Put in same format as existing radio record structure

        ' DTMF Code Table

        RadioData.DTMFCodeTable.DtmfDel = inbuf(EE_DtmfDel)
        RadioData.DTMFCodeTable.DtmfOn = inbuf(EE_DtmfOn)
        RadioData.DTMFCodeTable.DtmfOff = inbuf(EE_DtmfOff)
        addr = 227
        For i = 0 To 4
            j = addr + (i * 20)

            RadioData.DTMFCodeTable.DTMFLen(i, 0) = inbuf(j)
            For k = 1 To RadioData.DTMFCodeTable.DTMFLen(i, 0)
                RadioData.DTMFCodeTable.DTMFData(i, k) = inbuf(j + k)
            Next

            ' Copy built-in EEDTMFn codes, if code length is *
            If i < 4 Then
                ' The second code's length is at j+10 and its data is stored from index 11.
                RadioData.DTMFCodeTable.DTMFLen(i, 1) = inbuf(j + 10)
                For k = 11 To (RadioData.DTMFCodeTable.DTMFLen(i, 1) + 11)
                    RadioData.DTMFCodeTable.DTMFData(i, k) = inbuf(j + k)
                Next
            End If

        Next

        ' ID Code Table
        'V06, ID_DEF_DF bit added to screen
        RadioData.IDCodeTable.IDDelay = inbuf(327)
        RadioData.IDCodeTable.IDDuration = inbuf(328)
        addr = 329
        For i = 0 To 4

            j = addr + (i * 16)

            RadioData.IDCodeTable.IDCodeLen(i, 0) = inbuf(j)
            For k = 1 To (RadioData.IDCodeTable.IDCodeLen(i, 0))
                RadioData.IDCodeTable.IDCodeData(i, k) = inbuf(j + k)
            Next
            ' V06, ID_DEF_DF bit added to screen
            ' Copy built-in EEIDCn codes, if code length is *
            If i < 4 Then
                RadioData.IDCodeTable.IDCodeLen(i, 1) = inbuf(j + 8)
                For k = 9 To (RadioData.IDCodeTable.IDCodeLen(i, 1) + 9)
                    ' Data is stored one index lower: byte j+9 lands at index 8, which matches the
                    ' writer's j+7 offset.
                    RadioData.IDCodeTable.IDCodeData(i, k - 1) = inbuf(j + k)
                Next
            End If

        Next

        'ID Table Two Tone 
        On Error GoTo ID_2Tone_Scale_Error

        ' Each entry is a 16-bit big-endian count, and frequency = 12,000,000 / count: 6000 gives
        ' 2000.
        RadioData.IDCodeTable.IDCODE(0) = 1 / ((CLng(inbuf(410)) * 256 + CLng(inbuf(411))) / 12000000.0)
        RadioData.IDCodeTable.IDCODE(1) = 1 / ((CLng(inbuf(412)) * 256 + CLng(inbuf(413))) / 12000000.0)
        RadioData.IDCodeTable.IDCODE(2) = 1 / ((CLng(inbuf(414)) * 256 + CLng(inbuf(415))) / 12000000.0)
        RadioData.IDCodeTable.IDCODE(3) = 1 / ((CLng(inbuf(416)) * 256 + CLng(inbuf(417))) / 12000000.0)
        RadioData.IDCodeTable.IDCODE(4) = 1 / ((CLng(inbuf(418)) * 256 + CLng(inbuf(419))) / 12000000.0)
        RadioData.IDCodeTable.IDCODE(5) = 1 / ((CLng(inbuf(420)) * 256 + CLng(inbuf(421))) / 12000000.0)
        RadioData.IDCodeTable.IDCODE(6) = 1 / ((CLng(inbuf(422)) * 256 + CLng(inbuf(423))) / 12000000.0)
        RadioData.IDCodeTable.IDCODE(7) = 1 / ((CLng(inbuf(424)) * 256 + CLng(inbuf(425))) / 12000000.0)
        RadioData.IDCodeTable.IDCODE(8) = 1 / ((CLng(inbuf(426)) * 256 + CLng(inbuf(427))) / 12000000.0)
        RadioData.IDCodeTable.IDCODE(9) = 1 / ((CLng(inbuf(428)) * 256 + CLng(inbuf(429))) / 12000000.0)
        RadioData.IDCodeTable.IDCODE(10) = 1 / ((CLng(inbuf(430)) * 256 + CLng(inbuf(431))) / 12000000.0)
        RadioData.IDCodeTable.IDCODE(11) = 1 / ((CLng(inbuf(432)) * 256 + CLng(inbuf(433))) / 12000000.0)
        RadioData.IDCodeTable.IDCODE(12) = 1 / ((CLng(inbuf(434)) * 256 + CLng(inbuf(435))) / 12000000.0)
        RadioData.IDCodeTable.IDCODE(13) = 1 / ((CLng(inbuf(436)) * 256 + CLng(inbuf(437))) / 12000000.0)
        RadioData.IDCodeTable.IDCODE(14) = 1 / ((CLng(inbuf(438)) * 256 + CLng(inbuf(439))) / 12000000.0)

        'These are factory defaults for ID Code Freq table
        RadioData.IDCodeTableDef.IDCODE(0) = 1981
        ' These defaults are fixed here. The expanded reader takes them from bytes 440-469
        ' instead.
        RadioData.IDCodeTableDef.IDCODE(1) = 1124
        RadioData.IDCodeTableDef.IDCODE(2) = 1197
        RadioData.IDCodeTableDef.IDCODE(3) = 1275
        RadioData.IDCodeTableDef.IDCODE(4) = 1358
        RadioData.IDCodeTableDef.IDCODE(5) = 1446
        RadioData.IDCodeTableDef.IDCODE(6) = 1540
        RadioData.IDCodeTableDef.IDCODE(7) = 1640
        RadioData.IDCodeTableDef.IDCODE(8) = 1747
        RadioData.IDCodeTableDef.IDCODE(9) = 1860
        RadioData.IDCodeTableDef.IDCODE(10) = 1055
        RadioData.IDCodeTableDef.IDCODE(11) = 930
        RadioData.IDCodeTableDef.IDCODE(12) = 2247
        RadioData.IDCodeTableDef.IDCODE(13) = 991
        RadioData.IDCodeTableDef.IDCODE(14) = 2110
        Return True
' Entries assigned before the error keep their converted values until Init_ID_table runs.
ID_2Tone_Scale_Error:
        MsgBox("Out of range value in ID Code Frequency Table. Default values will be used!", MsgBoxStyle.OkOnly, "Bad Two Tone Table")
        FrmMain.Init_ID_table()
        Return False
    End Function

    'Copy inBuf to radioData record

    Public Function InBuftoExpRadioData(ByRef RadioData As t_Radio, _
                                                ByRef inbuf() As Byte) As Boolean

        Dim i, j, k, addr As Integer
        Dim EscLastChan As Integer = 0

        InBuftoExpRadioData = True
        addr = 0

        ' Only record 0 is read, plus record 1 when EscalatePlus is set. The other records keep
        ' their previous contents.
        If EscalatePlus Then EscLastChan = 1

        ' Channel Table Data
        ' Now reading 4 Escalation Levels for All radio models.
        For i = 0 To EscLastChan
            j = addr + (i * 13)
            For k = 0 To 3
                RadioData.ChanStruct(i, k) = inbuf(j + k) 'Indexes 0...12   
            Next k

            RadioData.MessageRepeatData.RepeatPhrase(i, 0) = Int((inbuf(j + 4) And &HF0) / 16)
            RadioData.MessageRepeatData.TimeBetweenMsg(i, 0) = inbuf(j + 4) And &HF

            ' The low nibble of byte j+5 is dropped on read, and ExpRadioDataToOutbuf writes it
            ' back as zero.
            RadioData.MessageRepeatData.RepeatPhrase(i, 1) = Int((inbuf(j + 5) And &HF0) / 16)

            ' Byte j+6 holds EscMsgOn in the high nibble and RepeatMsg in the low nibble. Byte j+7
            ' is not read.
            RadioData.MessageRepeatData.EscMsgOn(i) = Int((inbuf(j + 6) And &HF0) / 16)
            RadioData.MessageRepeatData.RepeatMsg(i, 0) = inbuf(j + 6) And &HF

            ' Unpack Hold_Off, Hold_Off_FB and Latch_Opt_FB from radio databyte
            For k = 8 To 9
                RadioData.MessageRepeatData.Hold_Off(i, k) = inbuf(j + k) And &H7
                RadioData.MessageRepeatData.Hold_Off_FB(i, k) = IIf((inbuf(j + k) And &H10) <> 0, 1, 0)
                RadioData.MessageRepeatData.Latch_Opt_FB(i, k) = IIf((inbuf(j + k) And &H20) <> 0, 1, 0)
                RadioData.MessageRepeatData.PressNHoldRes(i, k) = _
                IIf((inbuf(j + k) And &H40) <> 0, 1, 0)
            Next k

            RadioData.HiAnaSetPt(i) = inbuf(j + 10) 'Indexes 10...
            RadioData.LoAnaSetPt(i) = inbuf(j + 11) 'Indexes 11...
            RadioData.Hysteresis(i) = inbuf(j + 12) 'Indexes 12...

        Next i

        ' All read in data should be general phrases from here on down EXCEPT

        ' the Allows output messages
        ' the HiAnaSetPt, LoAnaSetPt, and the Hysteresis...
        ' Bit Flag Byte and Messages recorded flag
        RadioData.UserPrefs.Inp_Msgs = inbuf(78) And &H3F
        RadioData.UserPrefs.Msg_Recorded = inbuf(EE_Msg_Recorded)

        ' Unpack the Bit Field in the Input Messages byte
        Dim bitfield As Byte
        bitfield = inbuf(78) And &HC0
        RadioData.UserPrefs.NumInp = 0

        If bitfield = &H40 Then RadioData.UserPrefs.NumInp = 1
        If bitfield = &H80 Then RadioData.UserPrefs.NumInp = 2

        If bitfield = &HC0 Then RadioData.UserPrefs.NumInp = 3

        ' FCCID

        RadioData.ReadOnlys.SERIALN = ""

        For i = 81 To 85
            ' SERIALN is first used to hold all 10 hex characters; the FCCID is taken from its
            ' first five.
            RadioData.ReadOnlys.SERIALN = RadioData.ReadOnlys.SERIALN & formattedHex(inbuf(i), 2)
        Next i

        ' FCCID

        RadioData.ReadOnlys.FCCID = Mid(RadioData.ReadOnlys.SERIALN, 1, 5)

        ' Serial Number
        If Val(Mid(RadioData.ReadOnlys.SERIALN, 6)) = 0 Then
            ' Val stops at the first non-digit: "00000" and "0A1B2" both give 0 and trigger the
            ' fallback, while "12AB3" gives 12 and keeps the hex serial. Board_SERIALN is read
            ' only on this branch.
            RadioData.ReadOnlys.SERIALN = ""
            ' In case its an EPM program it sometimes written to the board SN space

            For i = 480 To 489

                RadioData.ReadOnlys.SERIALN = RadioData.ReadOnlys.SERIALN & _
                Chr(inbuf(i))
            Next

            ' Board Serial Number

            RadioData.ReadOnlys.Board_SERIALN = ""

            For i = 490 To 499         'V05 Board_SERIALN updated to indexes 490-499.

                RadioData.ReadOnlys.Board_SERIALN = RadioData.ReadOnlys.Board_SERIALN & Chr(inbuf(i))
            Next
        End If

        ' RADFRQ, RADFRQH, AND ALGNFREQ


        'V06 Frequency Boundary Items Removed from EEPROM... Values Now Part Of Memory Map
        RadioData.ReadOnlys.RADFRQL = CLng(inbuf(86)) * 256 + CLng(inbuf(87))
        RadioData.ReadOnlys.RADFRQH = CLng(inbuf(88)) * 256 + CLng(inbuf(89))
        RadioData.ReadOnlys.ALGNFREQ = CLng(inbuf(90)) * 256 + CLng(inbuf(91))

        ' FINGER

        RadioData.Hidden.FINGER = Chr(inbuf(92)) & Chr(inbuf(93)) & Chr(inbuf(94))

        ' EEDLFW

        RadioData.Hidden.EEDLFW = CLng(inbuf(95)) * 256& + CLng(inbuf(96))

        ' EECUST

        RadioData.UserPrefs.EECust = ""
        For i = 97 To 131
            If inbuf(i) <> 0 Then RadioData.UserPrefs.EECust = RadioData.UserPrefs.EECust & _
                Chr(inbuf(i))
        Next


        ' EEDOMYR AND EEDOMWK


        RadioData.ReadOnlys.EEDOMYR = inbuf(132)
        RadioData.ReadOnlys.EEDOMWK = inbuf(133)

        ' Tx_Display bit
        ' Automatic state change back to normal-on message enable bit

        'NOTE NOTE NOTE: It is very important that if you change or add a new
        'Use bit it is parked so it will read as a "0" when you bring it into
        'a programmer. If you do not do this you will create zombie radios!

        RadioData.UserPrefs.SuppressMsg = IIf((inbuf(134) And &H80) <> 0, 1, 0)
        RadioData.UserPrefs.PS_Time = IIf((inbuf(134) And &H40) <> 0, 1, 0)
        RadioData.UserPrefs.AppPwrBattMsg = IIf((inbuf(134) And &H20) <> 0, 1, 0)
        ' Bit &H04 is EnEscalateChan here, where the non-expanded reader uses it for
        ' EnLocationMsg.
        RadioData.UserPrefs.EnEscalateChan = IIf((inbuf(134) And 4) <> 0, 1, 0)
        'Reversed logic: a 1 NOT 0 in this bit means DISABLED
        'This is to ensure legacy NG radios are disabled by this function in their factory state
        ' PTTProgEn keeps the bit as ExpRadioDataToOutbuf writes it; CommitExpandedData inverts it.
        RadioData.UserPrefs.PTTProgEn = IIf((inbuf(134) And &H2) <> 0, 1, 0)
        RadioData.UserPrefs.LBFAFB = IIf((inbuf(134) And &H1) <> 0, 1, 0)

        ' Delay before beep delay

        RadioData.UserPrefs.DelBeforeBeep = inbuf(143)

        ' Big Business Message Repeat Times etc.
        RadioData.MessageRepeatData.RepeatPhrase(4, 4) = _
            Int((inbuf(146) And &HF0) / 16)
        RadioData.MessageRepeatData.TimeBetweenMsg(4, 4) = inbuf(146) And &HF

        ' Big Business Message Freq. Channel Data

        RadioData.ChanStruct(4, 0) = inbuf(150)
        RadioData.ChanStruct(4, 1) = inbuf(151)
        RadioData.ChanStruct(4, 2) = inbuf(152)
        RadioData.ChanStruct(4, 3) = inbuf(153)

        ' Big Business Message Recorded Look Up Table

        RadioData.UserPrefs.Msg_Recorded2 = inbuf(EE_Msg_Recorded2)
        RadioData.UserPrefs.Msg_Recorded3 = inbuf(EE_Msg_Recorded3)
        RadioData.UserPrefs.Msg_Recorded4 = inbuf(EE_Msg_Recorded4)

        ' Alignment Data Items

        ' BEGIN TX ALIGNMENT NON-PTT CONSTANTS

        currAlignmentData.FREF1 = inbuf(EE_A_Frequency)
        currAlignmentData.WVDEV = inbuf(EE_VDWide)
        currAlignmentData.NVDEV = inbuf(EE_VDNarrow)
        currAlignmentData.NVQCDEV = inbuf(EE_VQCDNarrow)
        currAlignmentData.WQCDEV = inbuf(EE_QCWide)
        currAlignmentData.NQCDEV = inbuf(EE_QCNarrow)

        ' BEGH TX ALIGNMENT PTT CONSTANTS

        currAlignmentData.PWRL = inbuf(EE_LowPower)

        currAlignmentData.PWRLSLP1 = inbuf(EE_LowPowerSl1)
        currAlignmentData.PWRLSLP2 = inbuf(EE_LowPowerSl2)
        currAlignmentData.MODSLP1 = inbuf(173)
        currAlignmentData.MODSLP2 = inbuf(174)
        currAlignmentData.BALSLP1 = inbuf(175)
        currAlignmentData.BALSLP2 = inbuf(176)
        currAlignmentData.WDTMFDEV = inbuf(EE_DTMFWide)
        currAlignmentData.NDTMFDEV = inbuf(EE_DTMFNarrow)
        currAlignmentData.WVQCDEV = inbuf(EE_VQCDWide)

        ' DTMF Code Table
        RadioData.DTMFCodeTable.DtmfDel = inbuf(EE_DtmfDel)
        RadioData.DTMFCodeTable.DtmfOn = inbuf(EE_DtmfOn)
        RadioData.DTMFCodeTable.DtmfOff = inbuf(EE_DtmfOff)
        addr = 227
        For i = 0 To 4
            j = addr + (i * 20)

            RadioData.DTMFCodeTable.DTMFLen(i, 0) = inbuf(j)
            For k = 1 To RadioData.DTMFCodeTable.DTMFLen(i, 0)
                RadioData.DTMFCodeTable.DTMFData(i, k) = inbuf(j + k)
            Next

            ' Copy built-in EEDTMFn codes, if code length is *
            If i < 4 Then
                RadioData.DTMFCodeTable.DTMFLen(i, 1) = inbuf(j + 10)
                For k = 11 To (RadioData.DTMFCodeTable.DTMFLen(i, 1) + 11)
                    RadioData.DTMFCodeTable.DTMFData(i, k) = inbuf(j + k)
                Next
            End If

        Next

        ' ID Code Table

        RadioData.IDCodeTable.IDDelay = inbuf(327)
        RadioData.IDCodeTable.IDDuration = inbuf(328)
        addr = 329
        For i = 0 To 4

            j = addr + (i * 16)

            RadioData.IDCodeTable.IDCodeLen(i, 0) = inbuf(j)
            For k = 1 To (RadioData.IDCodeTable.IDCodeLen(i, 0))
                RadioData.IDCodeTable.IDCodeData(i, k) = inbuf(j + k)
            Next
            ' Copy built-in EEIDCn codes, if code length is *
            If i < 4 Then
                RadioData.IDCodeTable.IDCodeLen(i, 1) = inbuf(j + 8)
                For k = 9 To (RadioData.IDCodeTable.IDCodeLen(i, 1) + 9)
                    RadioData.IDCodeTable.IDCodeData(i, k - 1) = inbuf(j + k)
                Next
            End If

        Next

        'ID Table Two Tone 
        On Error GoTo ID_2Tone_Scale_Error

        addr = EE_Selcall_Freq
        For i = 0 To 14
            j = addr + (i * 2)
            ' The stored values are tenths, and CInt rounds halves to even: 19810 gives 1981, and
            ' 19825 gives 1982.
            RadioData.IDCodeTable.IDCODE(i) = CInt((CLng(inbuf(j)) * 256 + CLng(inbuf(j + 1))) / 10)
        Next

        addr = EE_IDCodeTableDef '0x01B8
        ' NOTE THAT THESE ARE THE ACTUAL FACTORY DEFAULTS AND NOT THE EEPROM RESET VALUES!!!

        For i = 0 To 14
            j = addr + (i * 2)
            ' The defaults come from the radio at 440-469, in the same tenths format.
            RadioData.IDCodeTableDef.IDCODE(i) = CInt((CLng(inbuf(j)) * 256 + CLng(inbuf(j + 1))) / 10)
        Next


        Return True
' This path returns True, as set at the top; unlike InBuftoRadioData there is no Return False.
ID_2Tone_Scale_Error:
        MsgBox("Out of range value in ID Code Frequency Table. Default values will be used!", MsgBoxStyle.OkOnly, "Bad Two Tone Table")
        FrmMain.Init_ID_table()

    End Function


    'Copy radioData record to outBuf
    Public Function RadioDataToOutbuf(ByVal RadioData As t_Radio,
                                   ByVal RadioType As Byte,
                                   ByVal ModelName As String,
                                   ByVal fwrev As Single,
                                   ByVal MemMapId As Integer) As Boolean

        ' Starts from a full copy of inBuf, so any byte not set below is written back as it was
        ' read.
        Dim i, j, k, addr As Integer
        Dim val As Long
        Dim basedate As Date
        Dim diffDays As Long

        For i = 0 To 1023
            outBuf(i) = inBuf(i) 'Copy to outBuf
        Next i

        ' Channel Table Data

        addr = 0

        For i = 0 To 3
            j = addr + (i * 13)
            For k = 0 To 3
                outBuf(j + k) = RadioData.ChanStruct(i, k)
            Next k

            For k = 4 To 5
                outBuf(j + k) = (RadioData.MessageRepeatData.RepeatPhrase(i, k) * 16) + RadioData.MessageRepeatData.TimeBetweenMsg(i, k)
            Next k

            For k = 6 To 7
                outBuf(j + k) = RadioData.MessageRepeatData.RepeatMsg(i, k)
            Next k

            ' Pack Hold_Off, Hold_Off_FB and Latch_Opt_FB into radio databyte
            For k = 8 To 9
                outBuf(j + k) = RadioData.MessageRepeatData.Hold_Off(i, k)
                If RadioData.MessageRepeatData.Hold_Off_FB(i, k) Then _
                outBuf(j + k) = outBuf(j + k) Or &H10
                If RadioData.MessageRepeatData.Latch_Opt_FB(i, k) Then _
                outBuf(j + k) = outBuf(j + k) Or &H20
                If RadioData.MessageRepeatData.PressNHoldRes(i, k) Then _
                outBuf(j + k) = outBuf(j + k) Or &H40

            Next k

            outBuf(j + 10) = RadioData.HiAnaSetPt(i)
            outBuf(j + 11) = RadioData.LoAnaSetPt(i)
            outBuf(j + 12) = RadioData.Hysteresis(i)
        Next i


        ' Bit Flag Byte and Messages recorded flag
        outBuf(78) = 0
        If RadioData.UserPrefs.NumInp = 1 Then outBuf(78) = &H40
        If RadioData.UserPrefs.NumInp = 2 Then outBuf(78) = &H80
        If RadioData.UserPrefs.NumInp = 3 Then outBuf(78) = &HC0
        ' Inp_Msgs must carry only the low six bits, because the count bits are added on top. A
        ' sum above 255 raises an overflow on the Byte store.
        outBuf(78) = outBuf(78) + RadioData.UserPrefs.Inp_Msgs
        outBuf(EE_Msg_Recorded) = RadioData.UserPrefs.Msg_Recorded


        ' FINGER
        outBuf(92) = Asc(Mid(RadioData.Hidden.FINGER & "   ", 1, 1))
        outBuf(93) = Asc(Mid(RadioData.Hidden.FINGER & "   ", 2, 1))
        outBuf(94) = Asc(Mid(RadioData.Hidden.FINGER & "   ", 3, 1))

        ' EEDLFW
        Try
            ' The string from FrmtBasedate is turned into a Date using the current culture. Any
            ' error leaves bytes 95-96 as read.
            basedate = FrmtBasedate()
            ' The difference of OADates counts days, so 10000 days gives bytes 39 (&H27) and 16
            ' (&H10).
            diffDays = Date.Today.ToOADate() - basedate.ToOADate()
            outBuf(95) = Fix(diffDays / 256) And &HFF
            outBuf(96) = diffDays And &HFF
        Catch ex As Exception

        End Try
        ' EECUST
        For i = 1 To 35
            ' Longer text is cut at 35 characters, and shorter text is padded with zero bytes.
            If i <= Len(RadioData.UserPrefs.EECust) Then
                outBuf(96 + i) = Asc(Mid(RadioData.UserPrefs.EECust, i, 1))
            Else
                outBuf(96 + i) = 0
            End If
        Next i

        ' Byte 134 is rebuilt from zero, so bits &H08 and &H10 are cleared on every write.
        outBuf(134) = 0
        ' Tx_Display bit
        ' Automatic state change back to normal-on message enable bit

        'NOTE NOTE NOTE: It is very important that if you change or add a new
        'Use bit it is parked so it will read as a "0" when you bring it into
        'a programmer. If you do not do this you will create zombie radios!

        'NOTE NOTE NOTE: The TX Disable Test Mode has been disabled in the firmware.
        'But not from this programmer. It must be set from the radio using
        'the "A" style commands (for now)
        If RadioData.UserPrefs.SuppressMsg Then outBuf(134) = outBuf(134) Or &H80
        If RadioData.UserPrefs.PS_Time Then outBuf(134) = outBuf(134) Or &H40
        If RadioData.UserPrefs.AppPwrBattMsg Then outBuf(134) = outBuf(134) Or &H20
        If RadioData.UserPrefs.EnLocationMsg Then outBuf(134) = outBuf(134) Or &H4
        If RadioData.UserPrefs.EPFAFB Then outBuf(134) = outBuf(134) Or &H2
        If RadioData.UserPrefs.LBFAFB Then outBuf(134) = outBuf(134) Or &H1
        outBuf(143) = RadioData.UserPrefs.DelBeforeBeep
        outBuf(146) = (RadioData.MessageRepeatData.RepeatPhrase(4, 4) * 16) + RadioData.MessageRepeatData.TimeBetweenMsg(4, 4)

        ' Big Business Message Freq. Channel Data

        outBuf(150) = RadioData.ChanStruct(4, 0)
        outBuf(151) = RadioData.ChanStruct(4, 1)
        outBuf(152) = RadioData.ChanStruct(4, 2)
        outBuf(153) = RadioData.ChanStruct(4, 3)

        ' Big Business Message Recorded Look Up Table

        outBuf(EE_Msg_Recorded2) = RadioData.UserPrefs.Msg_Recorded2
        outBuf(EE_Msg_Recorded3) = RadioData.UserPrefs.Msg_Recorded3
        outBuf(EE_Msg_Recorded4) = RadioData.UserPrefs.Msg_Recorded4

        ' V05 DTMF Table Addition
        ' DTMF Code Table

        outBuf(227) = (RadioData.DTMFCodeTable.DTMFLen(0, 0))
        ' Each DTMF slot is 10 bytes, a length then data. A length above 9 runs into the next
        ' slot's length byte.
        For j = 1 To RadioData.DTMFCodeTable.DTMFLen(0, 0)
            outBuf(227 + j) = RadioData.DTMFCodeTable.DTMFData(0, j)
        Next

        outBuf(237) = (RadioData.DTMFCodeTable.DTMFLen(0, 1))
        For j = 1 To RadioData.DTMFCodeTable.DTMFLen(0, 1)
            outBuf(237 + j) = RadioData.DTMFCodeTable.DTMFData(0, j + 10)
        Next

        outBuf(247) = RadioData.DTMFCodeTable.DTMFLen(1, 0)
        For j = 1 To RadioData.DTMFCodeTable.DTMFLen(1, 0)
            outBuf(247 + j) = RadioData.DTMFCodeTable.DTMFData(1, j)
        Next

        outBuf(257) = RadioData.DTMFCodeTable.DTMFLen(1, 1)
        For j = 1 To RadioData.DTMFCodeTable.DTMFLen(1, 1)
            outBuf(257 + j) = RadioData.DTMFCodeTable.DTMFData(1, j + 10)
        Next

        outBuf(267) = RadioData.DTMFCodeTable.DTMFLen(2, 0)
        For j = 1 To RadioData.DTMFCodeTable.DTMFLen(2, 0)
            outBuf(267 + j) = RadioData.DTMFCodeTable.DTMFData(2, j)
        Next

        outBuf(277) = RadioData.DTMFCodeTable.DTMFLen(2, 1)
        For j = 1 To RadioData.DTMFCodeTable.DTMFLen(2, 1)
            outBuf(277 + j) = RadioData.DTMFCodeTable.DTMFData(2, j + 10)
        Next

        outBuf(287) = RadioData.DTMFCodeTable.DTMFLen(3, 0)
        For j = 1 To RadioData.DTMFCodeTable.DTMFLen(3, 0)
            outBuf(287 + j) = RadioData.DTMFCodeTable.DTMFData(3, j)
        Next

        outBuf(297) = RadioData.DTMFCodeTable.DTMFLen(3, 1)
        For j = 1 To RadioData.DTMFCodeTable.DTMFLen(3, 1)
            outBuf(297 + j) = RadioData.DTMFCodeTable.DTMFData(3, j + 10)
        Next

        outBuf(307) = RadioData.DTMFCodeTable.DTMFLen(4, 0)
        For j = 1 To RadioData.DTMFCodeTable.DTMFLen(4, 0)
            outBuf(307 + j) = RadioData.DTMFCodeTable.DTMFData(4, j)
        Next

        ' ID Code Table

        outBuf(327) = RadioData.IDCodeTable.IDDelay
        outBuf(328) = RadioData.IDCodeTable.IDDuration
        outBuf(329) = RadioData.IDCodeTable.IDCodeLen(0, 0)
        ' Each ID slot is 8 bytes, so a length above 7 overwrites the next slot's length byte.
        For j = 1 To (RadioData.IDCodeTable.IDCodeLen(0, 0))
            outBuf(329 + j) = RadioData.IDCodeTable.IDCodeData(0, j)
        Next

        outBuf(337) = RadioData.IDCodeTable.IDCodeLen(0, 1)
        For j = 1 To (RadioData.IDCodeTable.IDCodeLen(0, 1))
            outBuf(337 + j) = RadioData.IDCodeTable.IDCodeData(0, j + 7)
        Next

        outBuf(345) = RadioData.IDCodeTable.IDCodeLen(1, 0)
        For j = 1 To (RadioData.IDCodeTable.IDCodeLen(1, 0))
            outBuf(345 + j) = RadioData.IDCodeTable.IDCodeData(1, j)
        Next

        outBuf(353) = RadioData.IDCodeTable.IDCodeLen(1, 1)
        For j = 1 To (RadioData.IDCodeTable.IDCodeLen(1, 1))
            outBuf(353 + j) = RadioData.IDCodeTable.IDCodeData(1, j + 7)
        Next

        outBuf(361) = RadioData.IDCodeTable.IDCodeLen(2, 0)
        For j = 1 To (RadioData.IDCodeTable.IDCodeLen(2, 0))
            outBuf(361 + j) = RadioData.IDCodeTable.IDCodeData(2, j)
        Next

        outBuf(369) = RadioData.IDCodeTable.IDCodeLen(2, 1)
        For j = 1 To (RadioData.IDCodeTable.IDCodeLen(2, 1))
            outBuf(369 + j) = RadioData.IDCodeTable.IDCodeData(2, j + 7)
        Next

        outBuf(377) = RadioData.IDCodeTable.IDCodeLen(3, 0)
        For j = 1 To (RadioData.IDCodeTable.IDCodeLen(3, 0))
            outBuf(377 + j) = RadioData.IDCodeTable.IDCodeData(3, j)
        Next

        outBuf(385) = RadioData.IDCodeTable.IDCodeLen(3, 1)
        For j = 1 To (RadioData.IDCodeTable.IDCodeLen(3, 1))
            outBuf(385 + j) = RadioData.IDCodeTable.IDCodeData(3, j + 7)
        Next

        outBuf(393) = RadioData.IDCodeTable.IDCodeLen(4, 0)
        For j = 1 To (RadioData.IDCodeTable.IDCodeLen(4, 0))
            outBuf(393 + j) = RadioData.IDCodeTable.IDCodeData(4, j)
        Next

        'ID Table Two Tone 
        addr = EE_Selcall_Freq
        For j = 0 To 14
            ' The count must fit 16 bits, which needs a frequency of at least 184 (12,000,000 /
            ' 184 = 65217). Lower values or zero raise an error here. Example: 2000 gives 6000,
            ' stored as &H17, &H70.
            val = CInt(12000000.0F / RadioData.IDCodeTable.IDCODE(j))
            outBuf(addr + (j * 2)) = val \ 256
            outBuf(addr + 1 + (j * 2)) = val Mod 256
        Next

        ' Copy the RadioData.outBuf into DestRadio
        ' Just to be safe we copy the whole buffer.
        For i = 0 To 1023
            ' DestRadio receives all 1024 bytes, including those programming never sends.
            DestRadio.Buf(i) = outBuf(i)
        Next

        ' MODEL DATA

        DestRadio.RadioType = RadioType
        DestRadio.ModelName = ModelName
        DestRadio.fwrev = fwrev
        DestRadio.BufLen = 1023

        ' Done
        RadioDataToOutbuf = True
    End Function
    Public Function ExpRadioDataToOutbuf(ByVal RadioData As t_Radio, _
                                              ByVal RadioType As Byte, _
                                              ByVal ModelName As String, _
                                              ByVal fwrev As Single, _
                                              ByVal MemMapId As Integer) As Boolean

        Dim i, j, k, addr As Integer
        Dim val As Long
        Dim basedate As Date
        Dim diffDays As Long
        Dim EscLastChan As Integer = 0

        ' initialize outbuf to contain the current contents of the radio's EEPROM
        ' we know we'll be making some modifications to it toward the end of this
        ' function, before writing the contents of Outbuf back to the radio.
        ' This approach ensures that we won't accidently change EEPROM locations
        ' in the radio that we fail to explicily handle here in this function. 

        For i = 0 To 1023
            outBuf(i) = inBuf(i)
        Next i

        If EscalatePlus Then EscLastChan = 1

        ' Channel Table Data
        ' Now reading 4 Escalation Levels for All  radio models.
        ' addr is never assigned in this function and stays 0, so the records start at 0 and 13.
        For i = 0 To EscLastChan
            j = addr + (i * 13)
            For k = 0 To 3
                outBuf(j + k) = RadioData.ChanStruct(i, k) 'Indexes 0...12   
            Next k

            outBuf(j + 4) = (RadioData.MessageRepeatData.RepeatPhrase(i, 0) * 16) + RadioData.MessageRepeatData.TimeBetweenMsg(i, 0)

            ' The low nibble of this byte is always written as zero.
            outBuf(j + 5) = (RadioData.MessageRepeatData.RepeatPhrase(i, 1) * 16)

            ' Byte j+7 is not touched, so it keeps the value read.
            outBuf(j + 6) = (RadioData.MessageRepeatData.EscMsgOn(i) * 16) + RadioData.MessageRepeatData.RepeatMsg(i, 0)

            ' Pack Hold_Off, Hold_Off_FB and Latch_Opt_FB into radio databyte
            For k = 8 To 9
                outBuf(j + k) = RadioData.MessageRepeatData.Hold_Off(i, k)
                If RadioData.MessageRepeatData.Hold_Off_FB(i, k) Then _
                outBuf(j + k) = outBuf(j + k) Or &H10
                If RadioData.MessageRepeatData.Latch_Opt_FB(i, k) Then _
                outBuf(j + k) = outBuf(j + k) Or &H20
                If RadioData.MessageRepeatData.PressNHoldRes(i, k) Then _
                outBuf(j + k) = outBuf(j + k) Or &H40
            Next k

            outBuf(j + 10) = RadioData.HiAnaSetPt(i) 'Indexes 10...
            outBuf(j + 11) = RadioData.LoAnaSetPt(i) 'Indexes 11...
            outBuf(j + 12) = RadioData.Hysteresis(i) 'Indexes 12...

        Next i

        ' Bit Flag Byte and Messages recorded flag
        outBuf(78) = 0
        If RadioData.UserPrefs.NumInp = 1 Then outBuf(78) = &H40
        If RadioData.UserPrefs.NumInp = 2 Then outBuf(78) = &H80
        If RadioData.UserPrefs.NumInp = 3 Then outBuf(78) = &HC0
        outBuf(78) = outBuf(78) + RadioData.UserPrefs.Inp_Msgs
        outBuf(EE_Msg_Recorded) = RadioData.UserPrefs.Msg_Recorded


        ' FINGER
        outBuf(92) = Asc(Mid(RadioData.Hidden.FINGER & "   ", 1, 1))
        outBuf(93) = Asc(Mid(RadioData.Hidden.FINGER & "   ", 2, 1))
        outBuf(94) = Asc(Mid(RadioData.Hidden.FINGER & "   ", 3, 1))

        ' EEDLFW
        Try
            basedate = FrmtBasedate()
            diffDays = Date.Today.ToOADate() - basedate.ToOADate()
            outBuf(95) = Fix(diffDays / 256) And &HFF
            outBuf(96) = diffDays And &HFF
        Catch ex As Exception

        End Try
        ' EECUST

        For i = 1 To 35
            If i <= Len(RadioData.UserPrefs.EECust) Then
                outBuf(96 + i) = Asc(Mid(RadioData.UserPrefs.EECust, i, 1))
            Else
                outBuf(96 + i) = 0
            End If
        Next i

        outBuf(134) = 0

        ' Tx_Display bit
        ' Automatic state change back to normal-on message enable bit

        'NOTE NOTE NOTE: It is very important that if you change or add a
        'bit it is parked so it will read as a "0" when you bring it into
        'a programmer. If you do not do this you will create zombie radios!

        'NOTE NOTE NOTE: The TX Disable Test Mode has been disabled in the firmware.
        'But not from this programmer. It must be set from the radio using
        'the "A" style commands (for now)
        If RadioData.UserPrefs.SuppressMsg Then outBuf(134) = outBuf(134) Or &H80
        If RadioData.UserPrefs.PS_Time Then outBuf(134) = outBuf(134) Or &H40
        If RadioData.UserPrefs.AppPwrBattMsg Then outBuf(134) = outBuf(134) Or &H20
        If RadioData.UserPrefs.EnEscalateChan Then outBuf(134) = outBuf(134) Or &H4
        If RadioData.UserPrefs.PTTProgEn Then outBuf(134) = outBuf(134) Or &H2
        If RadioData.UserPrefs.LBFAFB Then outBuf(134) = outBuf(134) Or &H1
        outBuf(143) = RadioData.UserPrefs.DelBeforeBeep
        outBuf(146) = (RadioData.MessageRepeatData.RepeatPhrase(4, 4) * 16) + RadioData.MessageRepeatData.TimeBetweenMsg(4, 4)

        ' Big Business Message Freq. Channel Data

        outBuf(150) = RadioData.ChanStruct(4, 0)
        outBuf(151) = RadioData.ChanStruct(4, 1)
        outBuf(152) = RadioData.ChanStruct(4, 2)
        outBuf(153) = RadioData.ChanStruct(4, 3)

        ' Big Business Message Recorded Look Up Table

        outBuf(EE_Msg_Recorded2) = RadioData.UserPrefs.Msg_Recorded2
        outBuf(EE_Msg_Recorded3) = RadioData.UserPrefs.Msg_Recorded3
        outBuf(EE_Msg_Recorded4) = RadioData.UserPrefs.Msg_Recorded4

        ' V05 DTMF Table Addition
        ' DTMF Code Table

        outBuf(227) = (RadioData.DTMFCodeTable.DTMFLen(0, 0))
        For j = 1 To RadioData.DTMFCodeTable.DTMFLen(0, 0)
            outBuf(227 + j) = RadioData.DTMFCodeTable.DTMFData(0, j)
        Next

        outBuf(237) = (RadioData.DTMFCodeTable.DTMFLen(0, 1))
        For j = 1 To RadioData.DTMFCodeTable.DTMFLen(0, 1)
            outBuf(237 + j) = RadioData.DTMFCodeTable.DTMFData(0, j + 10)
        Next

        outBuf(247) = RadioData.DTMFCodeTable.DTMFLen(1, 0)
        For j = 1 To RadioData.DTMFCodeTable.DTMFLen(1, 0)
            outBuf(247 + j) = RadioData.DTMFCodeTable.DTMFData(1, j)
        Next

        outBuf(257) = RadioData.DTMFCodeTable.DTMFLen(1, 1)
        For j = 1 To RadioData.DTMFCodeTable.DTMFLen(1, 1)
            outBuf(257 + j) = RadioData.DTMFCodeTable.DTMFData(1, j + 10)
        Next

        outBuf(267) = RadioData.DTMFCodeTable.DTMFLen(2, 0)
        For j = 1 To RadioData.DTMFCodeTable.DTMFLen(2, 0)
            outBuf(267 + j) = RadioData.DTMFCodeTable.DTMFData(2, j)
        Next

        outBuf(277) = RadioData.DTMFCodeTable.DTMFLen(2, 1)
        For j = 1 To RadioData.DTMFCodeTable.DTMFLen(2, 1)
            outBuf(277 + j) = RadioData.DTMFCodeTable.DTMFData(2, j + 10)
        Next

        outBuf(287) = RadioData.DTMFCodeTable.DTMFLen(3, 0)
        For j = 1 To RadioData.DTMFCodeTable.DTMFLen(3, 0)
            outBuf(287 + j) = RadioData.DTMFCodeTable.DTMFData(3, j)
        Next

        outBuf(297) = RadioData.DTMFCodeTable.DTMFLen(3, 1)
        For j = 1 To RadioData.DTMFCodeTable.DTMFLen(3, 1)
            outBuf(297 + j) = RadioData.DTMFCodeTable.DTMFData(3, j + 10)
        Next

        outBuf(307) = RadioData.DTMFCodeTable.DTMFLen(4, 0)
        For j = 1 To RadioData.DTMFCodeTable.DTMFLen(4, 0)
            outBuf(307 + j) = RadioData.DTMFCodeTable.DTMFData(4, j)
        Next

        ' ID Code Table

        outBuf(327) = RadioData.IDCodeTable.IDDelay
        outBuf(328) = RadioData.IDCodeTable.IDDuration
        outBuf(329) = RadioData.IDCodeTable.IDCodeLen(0, 0)
        For j = 1 To (RadioData.IDCodeTable.IDCodeLen(0, 0))
            outBuf(329 + j) = RadioData.IDCodeTable.IDCodeData(0, j)
        Next

        outBuf(337) = RadioData.IDCodeTable.IDCodeLen(0, 1)
        For j = 1 To (RadioData.IDCodeTable.IDCodeLen(0, 1))
            outBuf(337 + j) = RadioData.IDCodeTable.IDCodeData(0, j + 7)
        Next

        outBuf(345) = RadioData.IDCodeTable.IDCodeLen(1, 0)
        For j = 1 To (RadioData.IDCodeTable.IDCodeLen(1, 0))
            outBuf(345 + j) = RadioData.IDCodeTable.IDCodeData(1, j)
        Next

        outBuf(353) = RadioData.IDCodeTable.IDCodeLen(1, 1)
        For j = 1 To (RadioData.IDCodeTable.IDCodeLen(1, 1))
            outBuf(353 + j) = RadioData.IDCodeTable.IDCodeData(1, j + 7)
        Next


        'ID Table Two Tone 
        addr = EE_Selcall_Freq
        For j = 0 To 14
            ' Stored in tenths: 1981 becomes 19810, stored as &H4D, &H62. Values above 6553
            ' overflow the high byte.
            val = RadioData.IDCodeTable.IDCODE(j) * 10
            outBuf(addr + (j * 2)) = val \ 256
            outBuf(addr + 1 + (j * 2)) = val Mod 256
        Next

        ' Copy the RadioData.outBuf into DestRadio
        ' Just to be safe we copy the whole buffer.
        For i = 0 To 1023
            DestRadio.Buf(i) = outBuf(i)
        Next

        ' MODEL DATA

        DestRadio.RadioType = RadioType
        DestRadio.ModelName = ModelName
        DestRadio.fwrev = fwrev
        DestRadio.BufLen = 1023

        ' Done
        ExpRadioDataToOutbuf = True
    End Function

    ''' <summary>
    ''' Orders the parts 12, 31 and 79 to match the culture's short date pattern: "M/d/yyyy" gives
    ''' "12/31/79" and "yyyy/MM/dd" gives "79/12/31".
    ''' </summary>
    Public Function FrmtBasedate() As String
        Dim thisdatepat As String
        Dim elem As String
        Dim elemUCase As String
        Dim retDate As String

        thisdatepat = System.Threading.Thread.CurrentThread.CurrentCulture.DateTimeFormat.ShortDatePattern
        retDate = ""

        elem = thisdatepat

        ' The pattern must contain two "/" characters. Otherwise Left gets a negative length and
        ' raises an error, which the callers' Try catches.
        elemUCase = UCase(Left(elem, InStr(thisdatepat, "/") - 1))

        If InStr(elemUCase, "M") > 0 Then
            retDate = "12/"

        ElseIf InStr(elemUCase, "D") > 0 Then
            retDate = "31/"

        Else
            retDate = "79/"

        End If

        elem = Mid(elem, InStr(elem, "/") + 1)
        elemUCase = UCase(Left(elem, InStr(elem, "/") - 1))

        If InStr(elemUCase, "M") > 0 Then
            retDate = retDate + "12/"

        ElseIf InStr(elemUCase, "D") > 0 Then
            retDate = retDate + "31/"

        Else
            retDate = retDate + "79/"

        End If

        elemUCase = UCase(Mid(elem, InStr(elem, "/") + 1))

        If InStr(elemUCase, "M") > 0 Then
            retDate = retDate + "12"

        ElseIf InStr(elemUCase, "D") > 0 Then
            retDate = retDate + "31"

        Else
            retDate = retDate + "79"

        End If

        FrmtBasedate = retDate
    End Function
    '*****************************************************************
    ' SendChar is the main comm routine that sends one or more ASCII
    ' characters to the radio and looks for an expected number of
    ' characters in response. Loop is set to wait "waittime" seconds.
    ' This variable is typically a 1 for normal serial comms and is
    ' set in sec*18.2 for interrupt fied *18.16A comms. Default count
    ' is 2 because most comms are with other RS232 radios. 
    '**************************************************************

    Public Function SendChar(ByVal [Out] As String, _
                                Optional ByVal count As Integer = 2, _
                                Optional ByVal waittime As Integer = 1, _
                                Optional ByRef Rsp As String = "") As Boolean
        Dim tmpBuf() As Byte
        Dim tminpos As Double
        Dim inpos As Double
        Dim BytesRead As Integer

        Dim I As Integer

        ' The result is False only when the port cannot be opened. Silence, a short reply or a
        ' trapped error still return True, with Echo left empty in the first two cases.
        SendChar = True
        On Error GoTo max_bytes
        Echo = ""

        FrmMain.Cursor = Cursors.WaitCursor

        If FrmMain.SerialPort1.IsOpen Then
        Else
            If Not SetSerialPort() Then
                SendChar = False
                Exit Function

            End If
        End If

        ' Clearing both buffers before writing stops stale bytes from being counted as this reply.
        FrmMain.SerialPort1.DiscardInBuffer()
        FrmMain.SerialPort1.DiscardOutBuffer()

        FrmMain.SerialPort1.Write(Out)

        tminpos = DateAndTime.Timer

        ' Busy-polls until count bytes arrive or waittime seconds pass.
        Do
            BytesRead = FrmMain.SerialPort1.BytesToRead
            inpos = DateAndTime.Timer

        Loop Until BytesRead >= count Or inpos > (tminpos + waittime)

        BytesRead = FrmMain.SerialPort1.BytesToRead

        ' With no reply, Echo stays empty and Rsp is left unchanged.
        If BytesRead = 0 And Not count = 0 Then
            Exit Function   'No response from radio because port open 
        End If

        ' ReDim gives BytesRead + 1 elements.
        ReDim tmpBuf(BytesRead)
        ReDim ByteBuffer2(BytesRead)

        FrmMain.SerialPort1.Read(tmpBuf, 0, BytesRead)

        ByteBuffer2 = tmpBuf

        If BytesRead < count Then

            Exit Function   '  Bad response from radio

        End If

        Echo = Chr(tmpBuf(0))

        ' Only the first count bytes go into Echo, and any extra bytes are dropped.
        For I = 1 To (count - 1)

            Echo = Echo & Chr(tmpBuf(I))

        Next I

        Rsp = Echo

        Exit Function
' A trapped error reopens the port, and the function still returns True.
max_bytes:
        ' We have a problem with CTS timeouts
        SetSerialPort()

    End Function

    'Newest version of send char for Audio programming. 18/11/2010
    Public Sub SendCharAudio(ByVal [Out] As String, _
                                Optional ByVal count As Integer = 2, _
                                Optional ByVal waittime As Integer = 1, _
                                Optional ByRef Rsp As String = "")

        ' Accumulates the reply in ByteBuffer2 and shows progress in whichever dialog is active,
        ' capped at 100.
        Dim PAccumLen As Integer = 0
        Dim tmpBuf() As Byte
        Dim tminpos, inpos As Double
        Dim progressValue As Integer
        Dim I, TmpBufLen As Integer

        On Error GoTo 0
        Echo = ""

        FrmMain.Cursor = Cursors.WaitCursor

        If FrmMain.SerialPort1.IsOpen Then
        Else
            SetSerialPort()
        End If

        FrmMain.SerialPort1.DiscardInBuffer()
        FrmMain.SerialPort1.DiscardOutBuffer()

        FrmMain.SerialPort1.Write(Out)
        System.Windows.Forms.Application.DoEvents()

        tminpos = DateAndTime.Timer

        Do
            inpos = DateAndTime.Timer
            TmpBufLen = FrmMain.SerialPort1.BytesToRead

            If TmpBufLen <> 0 Then
                ReDim tmpBuf(TmpBufLen)
                FrmMain.SerialPort1.Read(tmpBuf, 0, TmpBufLen)
                PAccumLen = PAccumLen + TmpBufLen
                progressValue = Int(PAccumLen / count * 100)
                If progressValue > 100 Then progressValue = 100
                If SavingDotSnd Then
                    diaDotSndSave.ProgressBar1.Value = progressValue
                    diaDotSndSave.ProgressBar1.Refresh()
                Else
                    frmMessages.ProgressBar1.Value = progressValue
                    frmMessages.ProgressBar1.Refresh()
                End If

                ReDim Preserve ByteBuffer2(PAccumLen)
                Array.Copy(tmpBuf, 0, ByteBuffer2, PAccumLen - TmpBufLen, TmpBufLen)


            End If
        Loop Until PAccumLen >= count Or inpos > (tminpos + waittime)

        ' Elapsed seconds of the receive loop.
        AUD_Dnld_Time = inpos - tminpos ' Used in calculating byte rate

        ' Echo and Rsp are filled from ByteBuffer2(2) onward only when the reply is short or the
        ' last poll read nothing. A full reply exits with Echo empty.
        If TmpBufLen = 0 And Not count = 0 Then
        ElseIf PAccumLen < count Then
        Else
            Exit Sub        ' Success!
        End If
        Echo = ""

        ' Introduce an extra write byte to make this serial buffer compatible
        ' with the range of indexes used by SendChar, to be backwards compatible
        ' with all its calling/caller/callee functions.
        For I = 2 To ByteBuffer2.Length - 1
            Echo = Echo & Chr(ByteBuffer2(I))
        Next I

        Rsp = Echo
        Exit Sub

    End Sub


    Public Sub SendAudioBlock(ByVal [Out] As String, _
                                Optional ByVal count As Integer = 2, _
                                Optional ByVal waittime As Integer = 1, _
                                Optional ByRef Rsp As String = "")

        ' The loop stops once a single read returns count bytes, not a running total.
        Dim PAccumLen As Integer = 0
        Dim tmpBuf() As Byte
        Dim Tminpos, Inpos As Double
        Dim TmpBufLen As Integer
        Dim I As Integer

        On Error GoTo 0
        Echo = ""

        FrmMain.Cursor = Cursors.WaitCursor

        If FrmMain.SerialPort1.IsOpen Then
        Else
            SetSerialPort()
        End If

        FrmMain.SerialPort1.DiscardInBuffer()
        FrmMain.SerialPort1.DiscardOutBuffer()

        FrmMain.SerialPort1.Write(Out)
        System.Windows.Forms.Application.DoEvents()

        Tminpos = DateAndTime.Timer

        Do
            Inpos = DateAndTime.Timer
            TmpBufLen = FrmMain.SerialPort1.BytesToRead

            If TmpBufLen <> 0 Then
                ReDim tmpBuf(TmpBufLen)
                FrmMain.SerialPort1.Read(tmpBuf, 0, TmpBufLen)
                PAccumLen = PAccumLen + TmpBufLen

                ReDim Preserve ByteBuffer2(PAccumLen)
                Array.Copy(tmpBuf, 0, ByteBuffer2, PAccumLen - TmpBufLen, TmpBufLen)

            End If



        Loop Until TmpBufLen >= count Or Inpos > (Tminpos + waittime)


        If TmpBufLen = 0 And Not count = 0 Then
        Else
            Exit Sub        ' Success!
        End If

        Echo = ""

        ' Introduce an extra write byte to make this serial buffer compatible
        ' with the range of indexes used by SendChar, to be backwards compatible
        ' with all its calling/caller/callee functions.
        For I = 2 To ByteBuffer2.Length - 1
            Echo = Echo & Chr(ByteBuffer2(I))
        Next I

    End Sub
    Public Function ProgramAudio(ByVal sender As Object, ByVal AudioFilename As String) As Boolean

        ' Replicates the old programming that wrote audio file info to the radio
        ' Does not perform verification or allow opting to select to supress messages
        ' This routine is used to preserve exact compatibility with QM-5 on the RtxBackup/Restore 
        ' function. No provision is made for streaming boundaries either.
        Dim Bytesend As Integer

        Dim Temppath As String
        Dim chunk As String = ""
        Dim chunkLog As String = ""
        Dim acnt As Integer
        Dim programmed_properly As Boolean = True
        Dim locationName As Object

        ' sender is late-bound and must expose AccessibleName and AccessibleDescription. Any name
        ' other than those checked below skips the length check.
        If Not AudioFilename = "" Then
            GetAudioFile(AudioFilename)
            If AudioBuffer Is Nothing Then Return False

            locationName = sender.AccessibleName
            If locationName = "Assist" OrElse locationName = "Reset" Then
                If AudioBuffer.Length <> 196615 Then
                    msgtext = "That message cannot be programmed " & "into your selected message location."
                    msgtitle = "MESSAGE INCORRECT LENGTH!"
                    programmed_properly = False
                    Return programmed_properly
                End If
            ElseIf locationName = "Low Battery" OrElse locationName = "Escalate" Then
                If AudioBuffer.Length <> 65543 Then
                    msgtext = "That message cannot be programmed " & "into your selected message location."
                    msgtitle = "MESSAGE INCORRECT LENGTH!"
                    programmed_properly = False
                    Return programmed_properly
                End If
            ElseIf locationName = "All" Then
                If AudioBuffer.Length <> 524295 Then
                    msgtext = "That message cannot be programmed " & "into your selected message location."
                    msgtitle = "MESSAGE INCORRECT LENGTH!"
                    programmed_properly = False
                    Return programmed_properly
                End If
            End If

            UpdateMessageStatusBarText("Programming Radio", "Sending Audio Data to Radio...")
            SetMessageStatusBar()
            ' AccessibleDescription is appended to the "*96" command, and a one-character reply is
            ' expected.
            SendCommandToRadio(cmd_Write_Flash & sender.AccessibleDescription, 1, Echo, 6)    'changed prog_start_addr command to "*96" 8/17/09 bug 555
            ' Send it out by releasing the entire contents of AudioBuffer
            ' out the serial pipe until it is empty
            Temppath = AppPath & "\image.txt"
            Try
                FileOpen(1, Temppath, OpenMode.Output)
            Catch e As Exception
                MsgBox("Can not access " & Temppath & " " & e.Message)
                FileClose(1)
            End Try

            Bytesend = 0

            ' Send the first byte of the Prgstart (to stop project message state)
            chunk = Chr(AudioBuffer(Bytesend + 2))
            chunkLog = CStr(AudioBuffer(Bytesend + 2)) & " "
            Do
                Bytesend = Bytesend + 1
                ' Never send a baby to the rollover bug!
                If Bytesend Mod 16 = 0 Then
                    ' Bytes are sent from index 2 in groups of 16. The first group is indexes
                    ' 2-17, sent when Bytesend reaches 16.
                    SendAudioBlock(chunk, 1, 2, Echo)
                    ' Each group is logged with its count, raw text and decimal values.
                    Print(1, CStr(Bytesend) & "  " & chunk & "  " & chunkLog &
                          vbCrLf)
                    ' Progress is Bytesend relative to the whole buffer length.
                    acnt = Int(Bytesend / (AudioBuffer.Length) * 100)
                    If acnt > 100 Then
                        acnt = 100
                    End If
                    frmMessages.ProgressBar1.Value = acnt
                    frmMessages.ProgressBar1.Refresh()
                    chunk = Chr(AudioBuffer(Bytesend + 2))
                    chunkLog = CStr(AudioBuffer(Bytesend + 2)) & " "
                Else
                    chunk = chunk & Chr(AudioBuffer(Bytesend + 2))
                    chunkLog = chunkLog & CStr(AudioBuffer(Bytesend + 2)) & " "
                End If
            Loop Until Bytesend >= (AudioBuffer.Length - 3)
        Else
            programmed_properly = False
        End If

        ' Close and release the temporary Audio Message Buffer
        FileClose(1)

        Return programmed_properly
    End Function

    Public Sub UpdateMessageStatusBarText(ByRef inTxt As String, ByRef inTxt2 As String)

        frmMessages.pnlStatus2.Visible = True
        frmMessages.pnlStatus2.BringToFront()
        frmMessages.LabelStatus2.Text = inTxt2
        frmMessages.LabelStatus.Text = inTxt
        frmMessages.Refresh()
    End Sub

    Public Sub SetMessageStatusBar()

        frmMessages.ProgressBar1.Visible = True
        frmMessages.ProgressBar1.Value = 0
        frmMessages.Refresh()
    End Sub

    Public Sub SendCharFlash(ByVal [Out] As String, _
                               Optional ByVal count As Integer = 2, _
                               Optional ByVal waittime As Integer = 1, _
                               Optional ByRef Rsp As String = "", _
                               Optional ByVal ChkCHR As String = "1")

        ' Polls until ChkCHR appears or waittime passes. count is overwritten by BytesToRead on
        ' every pass.
        Dim tmpBuf(2) As Byte
        Dim tminpos, inpos As Double
        Dim I As Integer

        On Error GoTo onerror
        Echo = ""

        FrmMain.Cursor = Cursors.WaitCursor

        If FrmMain.SerialPort1.IsOpen Then
        Else
            SetSerialPort()
        End If

        FrmMain.SerialPort1.DiscardInBuffer()
        FrmMain.SerialPort1.DiscardOutBuffer()

        FrmMain.SerialPort1.Write(Out)

        tminpos = DateAndTime.Timer

        Do

            count = FrmMain.SerialPort1.BytesToRead
            ReDim tmpBuf(count)

            FrmMain.SerialPort1.Read(tmpBuf, 0, count)

            ' Echo is rebuilt from the current read only. ChkCHR must arrive within one read, and
            ' an empty read gives a single Chr(0).
            Echo = Chr(tmpBuf(0))

            For I = 1 To count
                Echo = Echo & Chr(tmpBuf(I))
            Next I

            inpos = DateAndTime.Timer

        Loop Until Not (InStr(Echo, ChkCHR) = 0) Or inpos > (tminpos + waittime)

        Rsp = Echo

        Exit Sub

onerror:
        If Not SetSerialPort() Then
            Exit Sub
        End If

    End Sub

    Private Sub rblock(ByRef faddr As Integer, ByRef fbuf() As Byte)

        ' This subroutine will read data from the serial port bank by bank
        ' As such the incoming address better be divisible by 32.

        Dim baddr As Byte
        Dim laddr As Byte
        Dim j As Integer

        ' &H1A40 gives bank &H1A and low byte &H40. faddr must be below 65536 to fit the two
        ' bytes.
        baddr = faddr \ (&H100)
        laddr = faddr Mod (&H100)

        ' Every character of the command must echo doubled, or the block is zero-filled.
        Dim cmd_str As String = "J" & Chr(baddr)
        SendCmd(cmd_str, Echo)

        If cmd_str <> Echo Then
            MsgBox("Bad response to command")
            For j = 0 To 31
                fbuf(j) = 0
            Next
            Exit Sub

        End If

        ' The reply is the doubled low byte followed by the first data byte.
        SendChar(Chr(laddr), 3, 1, Echo)
        Sleep(15)

        If Not Mid(Echo, 1, 2) = Chr(laddr) & Chr(laddr) Then
            MsgBox("Bad response to command")
            For j = 0 To 31
                fbuf(j) = 0
            Next
            Exit Sub
        End If

        fbuf(0) = Asc(Mid(Echo, 3, 1))

        ' Each &H1A returns a doubled echo and two data bytes. The last pair lands at indexes 31
        ' and 32, so fbuf needs index 32.
        For j = 1 To (&H1F) Step 2   ' 31 DECIMAL = 1F


            SendChar(Chr(&H1A), 4, 1, Echo)
            Sleep(15)
            fbuf(j) = Asc(Mid(Echo, 3, 1))
            fbuf(j + 1) = Asc(Mid(Echo, 4, 1))

        Next j

    End Sub

    ''' <summary>
    ''' Sends Cmd one character at a time. Each must echo doubled before the next is sent, within 4
    ''' seconds overall.
    ''' </summary>
    Public Sub SendCmd(ByRef Cmd As String, ByRef Echo As String)

        Dim cmdstr As String
        Dim Num As Short
        Dim ctr As Short
        Dim ctrEcho As String
        Dim tmp As String
        Dim startTime As Single

        cmdstr = ""
        Num = Len(Cmd)

        startTime = DateAndTime.Timer
        ctr = 1
        Do
            tmp = Mid(Cmd, ctr, 1)
            ctrEcho = tmp & tmp

            SendChar(tmp, 2, 1, Echo)
            Sleep(20)

            If Left(Echo, 2) = ctrEcho Then
                cmdstr = cmdstr & Left(ctrEcho, 1)
                ctr = ctr + 1
            Else

                ' A mismatched echo resends the same character after this pause.
                Sleep(50)
            End If
        Loop Until ctr > Num Or DateAndTime.Timer >= (startTime + 4)

        Echo = cmdstr

    End Sub

    Public Sub UpdateStatusBarText(ByRef inTxt As String, ByRef inTxt2 As String)

        FrmMain.pnlStatus.Visible = True
        FrmMain.pnlStatus.BringToFront()
        ' An empty string keeps the current label text.
        If Not inTxt = "" Then
            FrmMain.LabelStatus.Text = inTxt
        End If

        If Not inTxt2 = "" Then
            FrmMain.LabelStatus2.Text = inTxt2
        End If
        FrmMain.Refresh()

    End Sub
    Public Sub SetStatusBar()

        FrmMain.ProgressBar1.Visible = True
        FrmMain.pnlStatus.BringToFront()
        FrmMain.ProgressBar1.Value = 0
        FrmMain.Refresh()
    End Sub

    Public Sub ResetStatusBar()
        FrmMain.pnlStatus.Visible = False
        FrmMain.ProgressBar1.Visible = False
        FrmMain.ProgressBar1.Value = 0
        ' Restores Maximum 100, which the percentage progress values rely on.
        FrmMain.ProgressBar1.Maximum = 100
    End Sub

    Public Sub HideStatusBar()

        FrmMain.ProgressBar1.Visible = False
        FrmMain.ProgressBar1.Value = 0
        FrmMain.Refresh()
    End Sub
End Module
