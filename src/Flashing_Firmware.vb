' Loads radio firmware files, fixes up their trailing CRC fields and sends them to the radio's
' boot loader over FrmMain.SerialPort1. For S-record files an UpgradeFirmware_* routine checks the
' file's first line, switches the radio to boot mode and confirms the loader with PingBoot.
' Process_srec or Process_srec_CY8C6 then fills the module-wide Srec_image and LastRecord,
' Replace_CRC32 patches four bytes so the application's CRC equals u32wantedcrc, and ProcessFlash
' dumps a text copy. Flash_it or Flash_it_CY8 then streams each 1024-byte sector as an ASCII hex
' command carrying its own CRC32. UpgradeDsPIC33F takes a separate path: it parses an Intel HEX
' file into NXDN_Srec_image, three bytes per row, and WriteFlash sends binary blocks checked by an
' echoed additive checksum. The CRC helpers share r, crc32Table, crc32Result and buffer, so each
' caller loads r or rebuilds the table before use.
Imports System.Management
Imports System.Runtime.InteropServices
Imports System.Threading
Imports System.IO
Imports System.IO.Ports

Module Flashing_Firmware

    ''' <summary>
    ''' First image address written to crc32.bin, dumped by ProcessFlash and sent by Flash_it and
    ''' Flash_it_CY8. Sectors start here in 1024-byte steps, so bytes below it are parsed but never
    ''' sent. Replace_CRC32 also stores its eight-digit hex form in the image.
    ''' </summary>
    Public Start_of_App As Integer = &H10000 '65536
    ''' <summary>
    ''' Target CRC as hex text. Replace_CRC32 left-pads it to eight digits, stores those four bytes
    ''' in the image and then forces the patched file's CRC to this value. hex2decimal accepts only
    ''' the digits 0-9 and uppercase A-F.
    ''' </summary>
    Public u32wantedcrc As String = "00000001"
    ''' <summary>
    ''' Lookup table filled by CRC32Initialize, of which indices 0 to 255 are used.
    ''' CalcSrec_imageCrc32 and GetBufferCrc32 read it, so it must be built before either runs.
    ''' </summary>
    Public crc32Table(256) As Double
    ''' <summary>
    ''' Result of the last table-driven CRC run, from CalcSrec_imageCrc32 or GetBufferCrc32.
    ''' </summary>
    Public crc32Result As Double
    ''' <summary>
    ''' Flat firmware image indexed by device address. The parsers accept only addresses 0 to
    ''' 262143, so they never write the element at 262144, and each parse first refills that whole
    ''' range with its blank value.
    ''' </summary>
    Public Srec_image(262144) As Byte
    ''' <summary>
    ''' Whole-file contents read by funcGetfile, one character per file byte. Replace_CRC32 edits it
    ''' in place, and crcupdate and GetBufferCrc32 read it.
    ''' </summary>
    Public buffer As String

    Public sData As String
    ''' <summary>
    ''' Module-wide sector address. Flash_it and Flash_it_CY8 use it as their loop variable, and the
    ''' erase helpers set it before building a command.
    ''' </summary>
    Public address As Integer
    ''' <summary>
    ''' Characters still to send in SerialPort1_Write and SerialPort1_Write1; setting it to zero
    ''' ends their chunk loop.
    ''' </summary>
    Public SerialPort1_Write_Length As Integer
    ''' <summary>
    ''' Highest image address written by the last parse. Replace_CRC32, ProcessFlash and the
    ''' Flash_it routines all stop at it, and Replace_CRC32 places its patch fields relative to it.
    ''' </summary>
    Public LastRecord As Integer
    ''' <summary>
    ''' While True, SerialPort1_Write and SerialPort1_Write1 copy every chunk they send to file
    ''' number 3. The Flash_it routines set it before their sector loop and clear it after the first
    ''' written sector.
    ''' </summary>
    Public print_debug As Boolean

    ''' <summary>
    ''' Shift register for the bit-serial CRC in clk, clkrev, crcupdate and crcupdate_array. Each
    ''' caller loads it with all ones first and inverts it afterwards.
    ''' </summary>
    Public r As UInt32
    ''' <summary>
    ''' Constant that clk XORs into r on its odd branch and that clkrev XORs back out. Every command
    ''' CRC and the patch in Replace_CRC32 depend on it.
    ''' </summary>
    Public gf As UInt32 = 3681617473
    Public OutFilename As String
    ''' <summary>
    ''' Parses the S-record file into Srec_image and, on success, patches the CRC, dumps the image
    ''' and flashes it, returning Flash_it's result. Any checksum or address error shows a message,
    ''' closes the file and returns False before anything is sent.
    ''' </summary>
    Public Function Process_srec(ByRef fwName As String) As Boolean

        Dim numbytes As Integer
        Dim addr2 As Integer
        ' Shadows the module-level address. Here it only keeps the record's start address for the
        ' checksum error message.
        Dim address As Integer
        Dim Checksumtmp As Integer
        Dim finfo As System.IO.StreamReader
        Dim LoopCnt As Integer
        Dim LineCnt As Integer
        Dim ByteCnt As Integer
        Dim DataField As String
        Dim DataValue As Integer
        Dim Line As String

        Process_srec = False
        UpdateStatusBarText("Updating firmware", "Programming firmware...")
        ' Blank bytes read as &HFF, so gaps between records and every untouched sector stay &HFF.
        ' Flash_it later sends an all-&HFF sector as an erase-only command.
        For LoopCnt = 0 To 262143
            Srec_image(LoopCnt) = &HFF 'We want unprogrammed flash to read as ff
        Next

        ' LastRecord restarts at 0 so that it ends as the highest address seen in this file alone.
        LastRecord = 0
        Checksumtmp = 0
        OutFilename = Microsoft.VisualBasic.Left(fwName, InStrRev(fwName, ".") - 1)
        finfo = My.Computer.FileSystem.OpenTextFileReader(fwName)
        ' Discards the first two lines. The first is the radio-type line that the UpgradeFirmware
        ' routines compare with a fixed string; the second is the first S-record.
        Line = finfo.ReadLine
        Line = finfo.ReadLine 'Cheat and skip first record.

        LineCnt = 1

        Do While Not finfo.EndOfStream
            Line = finfo.ReadLine
            If LastRecord < &HFFFFC Then
                LineCnt = LineCnt + 1
                ' S2 records carry a 24-bit address. By character position: 1-2 type, 3-4 byte
                ' count, 5-10 address, then data pairs, then a checksum pair.
                If Mid(Line, 1, 2) = "S2" Then
                    ' The count covers three address bytes plus the checksum, so subtracting 4
                    ' leaves the data length. Example: a count of &H14 gives 16 data bytes.
                    numbytes = hex2num(Mid(Line, 3, 2)) - 4
                    addr2 = hex2num(UCase(Mid(Line, 5, 6)))
                    address = addr2
                    ' The checksum sum starts with the count and the three address bytes; the loop
                    ' adds the data bytes.
                    Checksumtmp = hex2num(Mid(Line, 3, 2)) + hex2num(Mid(Line, 5, 2)) + hex2num(Mid(Line, 7, 2)) + hex2num(Mid(Line, 9, 2))
                    ByteCnt = 0
                    For LoopCnt = 0 To numbytes - 1
                        DataField = Mid(Line, 11 + ByteCnt, 2)
                        DataValue = hex2num(DataField)
                        Checksumtmp = Checksumtmp + DataValue
                        ' The range is checked per byte, so the bytes before an out-of-range one
                        ' in the same record are already in Srec_image when the parse is
                        ' abandoned.
                        If addr2 < 0 Or addr2 > 262143 Then
                            MsgBox("Address out of range at line =" + Str(LineCnt) + ". Address =0x" + Hex(addr2))
                            finfo.Close()
                            Return False 'exit function
                        End If
                        Srec_image(addr2) = hex2num(UCase(Mid(Line, 11 + ByteCnt, 2)))
                        If addr2 > LastRecord Then LastRecord = addr2
                        addr2 = addr2 + 1
                        ByteCnt = ByteCnt + 2
                    Next

                    DataField = Mid(Line, 11 + ByteCnt, 2)
                    DataValue = hex2num(DataField)
                    ' An S-record checksum is the ones' complement of the low byte of the sum, so
                    ' sum plus checksum is &HFF, and adding 1 gives zero after masking. Example:
                    ' count 05, address 01 00 00, data AA gives sum &HB0 and checksum &H4F;
                    ' &HB0+&H4F+1 = &H100, which masks to 0.
                    Checksumtmp = (Checksumtmp + DataValue + 1) And &HFF
                    ' The record's bytes are already stored when this check fails; the False
                    ' return keeps the image from being used.
                    If Checksumtmp <> 0 Then
                        MsgBox("Failed Checksum at line =" + Str(LineCnt) + ". Address =0x" + Hex(address))
                        finfo.Close()
                        Return False 'exit function
                    End If
                ElseIf Mid(Line, 1, 2) = "S3" Then
                    ' S3 records carry a 32-bit address. Subtracting the 4 address bytes and the
                    ' checksum from the count leaves the data length; the address is characters
                    ' 5-12, and data starts at character 13.
                    numbytes = hex2num(Mid(Line, 3, 2)) - 5
                    addr2 = hex2num(UCase(Mid(Line, 5, 8)))
                    ' S3 records above &H1FF00000 are skipped whole, including their checksum. All
                    ' others must still fit in 0 to 262143.
                    If addr2 <= &H1FF00000 Then
                        Checksumtmp = hex2num(Mid(Line, 3, 2)) + hex2num(Mid(Line, 5, 2)) + hex2num(Mid(Line, 7, 2)) + hex2num(Mid(Line, 9, 2)) + hex2num(Mid(Line, 11, 2))
                        address = addr2
                        ByteCnt = 0
                        For LoopCnt = 0 To numbytes - 1
                            DataField = Mid(Line, 13 + ByteCnt, 2)
                            DataValue = hex2num(DataField)
                            Checksumtmp = Checksumtmp + DataValue
                            If addr2 < 0 Or addr2 > 262143 Then
                                MsgBox("Address out of range at line =" + Str(LineCnt) + ". Address =0x" + Hex(addr2))
                                finfo.Close()
                                Return False 'exit function
                            End If
                            Srec_image(addr2) = hex2num(UCase(Mid(Line, 13 + ByteCnt, 2)))
                            If addr2 > LastRecord Then LastRecord = addr2
                            addr2 = addr2 + 1
                            ByteCnt = ByteCnt + 2
                        Next

                        DataField = Mid(Line, 13 + ByteCnt, 2)
                        DataValue = hex2num(DataField)
                        Checksumtmp = (Checksumtmp + DataValue + 1) And &HFF
                        If Checksumtmp <> 0 Then
                            MsgBox("Failed Checksum at line =" + Str(LineCnt) + ". Address =0x" + Hex(address))
                            finfo.Close()
                            Return False 'exit function
                        End If
                    End If
                End If
            End If
        Loop

        finfo.Close()
        ' Order matters: Replace_CRC32 rewrites the tail of Srec_image, ProcessFlash dumps the
        ' patched image, and only then does Flash_it send it.
        Replace_CRC32()
        'Get new CRC32 to check to.
        ProcessFlash()
        Process_srec = Flash_it()
        Return Process_srec
    End Function
    ''' <summary>
    ''' Same parse as Process_srec for the CY8C6 image, with three differences: blank bytes are
    ''' &amp;H00, S3 addresses drop their first hex digit, and two bytes are forced. The image is
    ''' flashed only if &amp;H3FFFC and &amp;H3FFFD hold DE AD.
    ''' </summary>
    Public Function Process_srec_CY8C6(ByRef fwName As String) As Boolean

        Dim numbytes As Integer
        Dim addr2 As Integer
        Dim address As Integer
        Dim Checksumtmp As Integer
        Dim finfo As System.IO.StreamReader
        Dim LoopCnt As Integer
        Dim LineCnt As Integer
        Dim ByteCnt As Integer
        Dim DataField As String
        Dim DataValue As Integer
        Dim Line As String

        Process_srec_CY8C6 = False
        UpdateStatusBarText("Updating firmware", "Programming firmware...")
        ' Here a blank byte is &H00, and Flash_it_CY8 sends an all-zero sector as an erase-only
        ' command.
        For LoopCnt = 0 To 262143
            Srec_image(LoopCnt) = &H0 'Unprogrammed flash reads as 00
        Next

        LastRecord = 0
        Checksumtmp = 0
        OutFilename = Microsoft.VisualBasic.Left(fwName, InStrRev(fwName, ".") - 1)
        finfo = My.Computer.FileSystem.OpenTextFileReader(fwName)
        Line = finfo.ReadLine
        Line = finfo.ReadLine 'Cheat and skip first record.

        LineCnt = 1

        Do While Not finfo.EndOfStream
            Line = finfo.ReadLine
            If LastRecord < &HFFFFC Then
                LineCnt = LineCnt + 1
                If Mid(Line, 1, 2) = "S2" Then
                    numbytes = hex2num(Mid(Line, 3, 2)) - 4
                    addr2 = hex2num(UCase(Mid(Line, 5, 6)))
                    address = addr2
                    Checksumtmp = hex2num(Mid(Line, 3, 2)) + hex2num(Mid(Line, 5, 2)) + hex2num(Mid(Line, 7, 2)) + hex2num(Mid(Line, 9, 2))
                    ByteCnt = 0
                    For LoopCnt = 0 To numbytes - 1
                        DataField = Mid(Line, 11 + ByteCnt, 2)
                        DataValue = hex2num(DataField)
                        Checksumtmp = Checksumtmp + DataValue
                        If addr2 < 0 Or addr2 > 262143 Then
                            MsgBox("Address out of range at line =" + Str(LineCnt) + ". Address =0x" + Hex(addr2))
                            finfo.Close()
                            Return False 'exit function
                        End If
                        Srec_image(addr2) = hex2num(UCase(Mid(Line, 11 + ByteCnt, 2)))
                        If addr2 > LastRecord Then LastRecord = addr2
                        addr2 = addr2 + 1
                        ByteCnt = ByteCnt + 2
                    Next

                    DataField = Mid(Line, 11 + ByteCnt, 2)
                    DataValue = hex2num(DataField)
                    Checksumtmp = (Checksumtmp + DataValue + 1) And &HFF
                    If Checksumtmp <> 0 Then
                        MsgBox("Failed Checksum at line =" + Str(LineCnt) + ". Address =0x" + Hex(address))
                        finfo.Close()
                        Return False 'exit function
                    End If
                ElseIf Mid(Line, 1, 2) = "S3" Then
                    numbytes = hex2num(Mid(Line, 3, 2)) - 5
                    ' Reads seven digits starting at character 6, so the first address digit is
                    ' dropped. Example: address 10010000 gives 0010000, which is image index
                    ' &H10000. Seven hex digits cannot exceed &H0FFFFFFF, so the &H1FF00000 test
                    ' below passes for every S3 record here.
                    addr2 = hex2num(UCase(Mid(Line, 6, 7)))
                    If addr2 <= &H1FF00000 Then
                        ' The checksum still adds all four address bytes from characters 5-12, so
                        ' the dropped digit still counts toward it.
                        Checksumtmp = hex2num(Mid(Line, 3, 2)) + hex2num(Mid(Line, 5, 2)) + hex2num(Mid(Line, 7, 2)) + hex2num(Mid(Line, 9, 2)) + hex2num(Mid(Line, 11, 2))
                        address = addr2
                        ByteCnt = 0
                        For LoopCnt = 0 To numbytes - 1
                            DataField = Mid(Line, 13 + ByteCnt, 2)
                            DataValue = hex2num(DataField)
                            Checksumtmp = Checksumtmp + DataValue
                            If addr2 < 0 Or addr2 > 262143 Then
                                MsgBox("Address out of range at line =" + Str(LineCnt) + ". Address =0x" + Hex(addr2))
                                finfo.Close()
                                Return False 'exit function
                            End If
                            ' Whatever the file holds at &H3FFF0 and &H3FFF1 is replaced by &H10
                            ' and &H01, while the checksum above still uses the file's own bytes.
                            If addr2 = &H3FFF0 Then
                                Srec_image(addr2) = &H10
                            ElseIf addr2 = &H3FFF1 Then
                                Srec_image(addr2) = &H1
                            Else
                                Srec_image(addr2) = hex2num(UCase(Mid(Line, 13 + ByteCnt, 2)))
                            End If
                            If addr2 > LastRecord Then LastRecord = addr2
                            addr2 = addr2 + 1
                            ByteCnt = ByteCnt + 2
                        Next

                        DataField = Mid(Line, 13 + ByteCnt, 2)
                        DataValue = hex2num(DataField)
                        Checksumtmp = (Checksumtmp + DataValue + 1) And &HFF
                        If Checksumtmp <> 0 Then
                            MsgBox("Failed Checksum at line =" + Str(LineCnt) + ". Address =0x" + Hex(address))
                            finfo.Close()
                            Return False 'exit function
                        End If
                    End If
                End If
            End If
        Loop

        finfo.Close()
        'NOTE FOR CY8
        'SRecord should have the firmware version at locations &H3FFF0 & &H3FFF1
        'If location DEADBEEF doesn't exist, then we're loading a bad file.
        If Hex(Srec_image(&H3FFFC)) & Hex(Srec_image(&H3FFFD)) = "DEAD" Then
            Replace_CRC32()
            'Get new CRC32 to check to.
            ProcessFlash()
            Process_srec_CY8C6 = Flash_it_CY8()
        Else
            ' When the marker is missing nothing is sent and the function returns False. msgtext
            ' and msgtitle are left for UpgradeFirmware_CY8C6 to show.
            msgtext = "Firmware file missing ""Deadbeef""."
            msgtitle = "Error in file!"
        End If

        Return Process_srec_CY8C6
    End Function

    ''' <summary>
    ''' Makes the CRC of the application bytes Start_of_App..LastRecord equal u32wantedcrc by
    ''' writing two fields near the end and then choosing four patch bytes. buffer and Srec_image
    ''' are edited side by side: buffer position p is image index Start_of_App + p - 1. LastRecord
    ''' must be at least Start_of_App + 15 so that every field lies inside buffer.
    ''' </summary>
    Public Sub Replace_CRC32()
        Dim BufLen As Integer
        Dim OneByte As Byte
        Dim b0 As Long, b1 As Long, b2 As Long, b3 As Long
        Dim CrcPos As Integer
        Dim CrcFile As String
        Dim Cnt As Long
        Dim I As Long
        Dim HexStr As String

        CrcFile = AppPath & "\crc32.bin"
        CRC32Initialize()
        ' Rebuilds the table before the whole-image CRC, which lands in crc32Result; the patch
        ' itself is computed with the bit-serial helpers below.
        CalcSrec_imageCrc32()
        Try
            ' Kill throws when the file does not exist, and the empty Catch lets a first run go
            ' on.
            Kill(CrcFile)
        Catch ex As Exception
        End Try
        'Write the application part of the image out as a binary file.
        FileOpen(3, CrcFile, OpenMode.Binary)
        ' Writes one byte per image cell, so the file and buffer hold exactly LastRecord -
        ' Start_of_App + 1 bytes. Bytes below Start_of_App are not part of this CRC.
        For I = Start_of_App To LastRecord
            OneByte = Srec_image(I)
            FilePut(3, OneByte)
        Next I
        FileClose(3)
        funcGetfile(CrcFile)
        BufLen = Len(buffer)
        ' CrcPos is the 1-based position of the four patch bytes, eight bytes from the end: the
        ' patch sits at CrcPos..CrcPos+3, followed by four bytes left as parsed. Example:
        ' LastRecord &H3FFFF gives BufLen &H30000 and patch image indices &H3FFF8-&H3FFFB, leaving
        ' &H3FFFC-&H3FFFF as parsed.
        CrcPos = BufLen - 7

        'Store the wanted CRC.
        HexStr = Right("00000000" & u32wantedcrc, 8)
        ' The wanted CRC goes in the four bytes just before the patch, most significant byte
        ' first. Each buffer write is repeated in Srec_image at the matching index, because
        ' LastRecord - k - 7 equals Start_of_App + CrcPos - k - 1.
        Mid(buffer, CrcPos - 4, 1) = Chr(hex2decimal(Mid(HexStr, 1, 2)))
        Mid(buffer, CrcPos - 3, 1) = Chr(hex2decimal(Mid(HexStr, 3, 2)))
        Mid(buffer, CrcPos - 2, 1) = Chr(hex2decimal(Mid(HexStr, 5, 2)))
        Mid(buffer, CrcPos - 1, 1) = Chr(hex2decimal(Mid(HexStr, 7, 2)))
        Srec_image(LastRecord - 4 - 7) = hex2decimal(Mid(HexStr, 1, 2))
        Srec_image(LastRecord - 3 - 7) = hex2decimal(Mid(HexStr, 3, 2))
        Srec_image(LastRecord - 2 - 7) = hex2decimal(Mid(HexStr, 5, 2))
        Srec_image(LastRecord - 1 - 7) = hex2decimal(Mid(HexStr, 7, 2))

        'Store the start address of the application.
        HexStr = Right("00000000" & Hex(Start_of_App), 8)
        ' Start_of_App, as eight hex digits, fills the four bytes before that, most significant
        ' first; with &H10000 they are 00 01 00 00.
        Mid(buffer, CrcPos - 8, 1) = Chr(hex2decimal(Mid(HexStr, 1, 2)))
        Mid(buffer, CrcPos - 7, 1) = Chr(hex2decimal(Mid(HexStr, 3, 2)))
        Mid(buffer, CrcPos - 6, 1) = Chr(hex2decimal(Mid(HexStr, 5, 2)))
        Mid(buffer, CrcPos - 5, 1) = Chr(hex2decimal(Mid(HexStr, 7, 2)))
        Srec_image(LastRecord - 8 - 7) = hex2decimal(Mid(HexStr, 1, 2))
        Srec_image(LastRecord - 7 - 7) = hex2decimal(Mid(HexStr, 3, 2))
        Srec_image(LastRecord - 6 - 7) = hex2decimal(Mid(HexStr, 5, 2))
        Srec_image(LastRecord - 5 - 7) = hex2decimal(Mid(HexStr, 7, 2))

        'Calculate the CRC and work it back to the patch bytes.
        r = 4294967295.0
        ' Runs the bit-serial CRC over the whole buffer, which now holds both new fields and the
        ' old patch bytes. Inverting r gives the buffer's current CRC, and XORing with the wanted
        ' value leaves only the difference that the patch must cancel.
        crcupdate(buffer, BufLen)
        r = Not r
        r = r Xor hex2decimal(Right("00000000" & u32wantedcrc, 8))
        ' BufLen - (CrcPos - 1) is 8, so this undoes 64 bit steps, covering the patch bytes and
        ' the four after them. Because the CRC is linear, XORing the resulting r into the patch
        ' bytes shifts the final CRC by exactly that difference, which makes it the wanted value.
        For Cnt = 1 To (BufLen - (CrcPos - 1)) * 8
            clkrev()
        Next Cnt
        HexStr = Right("00000000" & Hex(r), 8)
        ' Bytes enter clk least significant bit first, so the low byte of r pairs with the first
        ' patch byte and the high byte with the fourth.
        b0 = CInt("&h" & Mid(HexStr, 7, 2)) Xor Asc(Mid(buffer, CrcPos + 0, 1))
        b1 = CInt("&h" & Mid(HexStr, 5, 2)) Xor Asc(Mid(buffer, CrcPos + 1, 1))
        b2 = CInt("&h" & Mid(HexStr, 3, 2)) Xor Asc(Mid(buffer, CrcPos + 2, 1))
        b3 = CInt("&h" & Mid(HexStr, 1, 2)) Xor Asc(Mid(buffer, CrcPos + 3, 1))
        Mid(buffer, CrcPos + 0, 1) = Chr(b0)
        Mid(buffer, CrcPos + 1, 1) = Chr(b1)
        Mid(buffer, CrcPos + 2, 1) = Chr(b2)
        Mid(buffer, CrcPos + 3, 1) = Chr(b3)
        ' The same four bytes go into the image, so the data Flash_it sends carries the patch.
        Srec_image(LastRecord + 0 - 7) = b0
        Srec_image(LastRecord + 1 - 7) = b1
        Srec_image(LastRecord + 2 - 7) = b2
        Srec_image(LastRecord + 3 - 7) = b3

        'Write the patched image and check its CRC.
        CrcFile = AppPath & "\Newcrc32.bin"
        Try
            Kill(CrcFile)
        Catch ex As Exception
        End Try
        FileOpen(3, CrcFile, OpenMode.Binary)
        FilePut(3, buffer)
        FileClose(3)
        funcGetfile(CrcFile)
        ' Rebuilds the table and leaves the CRC of the re-read patched file in crc32Result.
        CRC32Initialize()
        GetBufferCrc32()
    End Sub

    ''' <summary>
    ''' Builds the reflected CRC-32 table: each byte value gets eight right shifts, with the
    ''' polynomial XORed in whenever the bit shifted out was 1.
    ''' </summary>
    Public Sub CRC32Initialize()

        Dim I As Integer
        Dim t As Long
        Dim polynomial As Long
        polynomial = &HEDB88320

        ReDim crc32Table(256)
        For I = 0 To &HFF
            t = I
            For x = 8 To 1 Step -1
                If (t And &H1) Then
                    ' Clearing bit 0 makes the division by 2 exact, and the mask drops the sign
                    ' bits, so the pair acts as a 32-bit logical right shift even when t holds a
                    ' negative Long.
                    t = ((t And &HFFFFFFFE) \ &H2) And &H7FFFFFFF
                    t = t Xor polynomial
                Else
                    t = ((t And &HFFFFFFFE) \ &H2) And &H7FFFFFFF
                End If
            Next x
            crc32Table(I) = t
        Next I
    End Sub
    ''' <summary>
    ''' Table-driven CRC over Srec_image from index 0, not from Start_of_App, through LastRecord. It
    ''' expects crc32Table to be built already and leaves the inverted result in crc32Result.
    ''' </summary>
    Public Sub CalcSrec_imageCrc32()
        Dim I As Long
        Dim dataByte As Long
        Dim JustByte As Long

        crc32Result = &HFFFFFFFF

        For I = 0 To LastRecord
            dataByte = Srec_image(I)
            ' The low byte of the running CRC XORed with the data byte picks the table row; the
            ' rest of the CRC shifts down one byte and is XORed with that row.
            JustByte = (crc32Result And &HFF) Xor dataByte
            crc32Result = ((crc32Result And &HFFFFFF00) \ &H100) And &HFFFFFF
            crc32Result = crc32Result Xor CLng(crc32Table(JustByte))
        Next I
        crc32Result = Not (crc32Result)
    End Sub

    ''' <summary>
    ''' Reads a whole file into buffer, one character per byte, sizing buffer to the file length
    ''' first so that FileGet fills it exactly. Returns False if any step throws.
    ''' </summary>
    Public Function funcGetfile(ByVal sFile As String) As Boolean
        Dim hFile As Short
        ' FreeFile returns an unused file number, so this read does not collide with file numbers
        ' 1, 3 and 33 opened elsewhere in this module.
        hFile = FreeFile()
        Try
            FileOpen(hFile, sFile, OpenMode.Binary, OpenAccess.Default, OpenShare.Default)
            buffer = Space(LOF(hFile))          ' Resize Buffer
            FileGet(hFile, buffer)         ' Get Entire File
            FileClose(hFile)
            funcGetfile = True
        Catch ex As Exception
            funcGetfile = False
        End Try
    End Function
    ''' <summary>
    ''' Converts hex text to a number digit by digit, using each character's position in the digit
    ''' string, less one, as its value. Example: "1F" gives 1*16+15 = 31. A lowercase letter or any
    ''' other character returns -9999 at once, and an empty string returns 0.
    ''' </summary>
    Public Function hex2decimal(ByRef hex As String) As Double
        Dim I As Integer, c, ValueDec As Integer
        ValueDec = 0
        For I = 1 To Len(hex)
            c = InStr("0123456789ABCDEF", Mid(hex, I, 1))
            If c <> 0 Then
                ValueDec = ValueDec * 16 + (c - 1)
            Else
                ValueDec = -9999
                Exit For
            End If
        Next
        hex2decimal = ValueDec
    End Function

    ''' <summary>
    ''' Feeds the first len characters of pbuf into clk, least significant bit first, continuing
    ''' from whatever r holds. Callers set r to all ones before and invert it after, and len must
    ''' not exceed the string length.
    ''' </summary>
    Public Sub crcupdate(ByVal pbuf As String, ByVal len As Integer)
        Dim I As Integer
        Dim ByteValue As Integer
        Dim loopcnt As Integer
        loopcnt = 1
        Do While len <> 0
            ByteValue = Asc(Mid(pbuf, loopcnt, 1))
            loopcnt = loopcnt + 1
            For I = 0 To 7
                clk(ByteValue And &H1)
                ' Drops the bit just fed; the masks make this a logical right shift, as in
                ' CRC32Initialize.
                ByteValue = ((ByteValue And &HFFFFFFFEUL) \ &H2) And &H7FFFFFFF
            Next I
            len = len - 1
        Loop
    End Sub
    ''' <summary>
    ''' One step of the bit-serial CRC. The input bit (0 or 1) is XORed into bit 0 of r; if the
    ''' result is odd, gf is XORed in before the right shift and bit 31 is set, and otherwise r only
    ''' shifts right, leaving bit 31 clear.
    ''' </summary>
    Public Sub clk(ByVal i As UInt32)
        r = r Xor i
        If &H1UL And r Then
            r = r Xor gf
            r = ((r And &HFFFFFFFEUL) \ &H2) And &H7FFFFFFF
            r = r Or &H80000000UL
        Else
            r = ((r And &HFFFFFFFEUL) \ &H2) And &H7FFFFFFF
        End If
    End Sub
    ''' <summary>
    ''' Undoes one clk step taken with a zero input bit. A set bit 31 can only come from clk's XOR
    ''' branch, so bit 31 is cleared, r is shifted back left and gf is XORed out; otherwise r just
    ''' shifts left. Clearing bit 31 first keeps the doubling inside UInt32.
    ''' </summary>
    Public Sub clkrev()
        If (r And &H80000000UL) = &H80000000UL Then
            r = r And &H7FFFFFFFUL
            r *= &H2
            r = r Xor gf
        Else
            r *= &H2
        End If

    End Sub

    ''' <summary>
    ''' Same table-driven CRC as CalcSrec_imageCrc32, run over every character of buffer;
    ''' Replace_CRC32 uses it on the re-read patched file.
    ''' </summary>
    Public Sub GetBufferCrc32()
        Dim I As Long
        Dim dataByte As Long
        Dim JustByte As Long

        crc32Result = &HFFFFFFFF

        For I = 1 To Len(buffer)
            dataByte = Asc(Mid(buffer, I, 1))
            JustByte = (crc32Result And &HFF) Xor dataByte
            crc32Result = ((crc32Result And &HFFFFFF00) \ &H100) And &HFFFFFF
            crc32Result = crc32Result Xor CLng(crc32Table(JustByte))
        Next I
        crc32Result = Not (crc32Result)

    End Sub
    ''' <summary>
    ''' Writes Srec_image.txt in AppPath, listing image bytes Start_of_App..LastRecord as two-digit
    ''' hex, sixteen per line. Each line starts with a five-digit address, and the bytes are split
    ''' into groups of four, for example "10000 FFFFFFFF FFFFFFFF ...". If the file cannot be
    ''' opened, it only shows a message.
    ''' </summary>
    Public Sub ProcessFlash()
        'create Srec_image.txt
        Dim I As Integer, LoopCnt As Integer
        Dim FileName As String

        FileName = AppPath & "\" & "Srec_image.txt"
        Try
            FileOpen(1, FileName, OpenMode.Output)
        Catch ex As Exception
            MsgBox("Can not access " & FileName & " " & ex.Message)
            FileClose(1)
            Exit Sub
        End Try
        LoopCnt = 0

        For I = Start_of_App To LastRecord 'One loop for each block
            If LoopCnt = 0 Then Print(1, Right("00000" & Hex(I), 5) & " ")
            Print(1, Right("00" & Hex(Srec_image(I)), 2))
            If (LoopCnt + 1) Mod 4 = 0 Then Print(1, " ") '# in 4's

            If LoopCnt = 15 Then
                Print(1, vbCrLf)
                LoopCnt = 0
            Else
                LoopCnt = LoopCnt + 1
            End If
        Next I

        FileClose(1)
    End Sub
    ''' <summary>
    ''' Array form of crcupdate: feeds pbuf(0) through pbuf(len-1) into clk, low bit first, starting
    ''' from the current r. The command builders use it to CRC the exact ASCII characters they send.
    ''' </summary>
    Public Sub crcupdate_array(ByVal pbuf() As Byte, ByVal len As Integer)
        Dim I As Integer
        Dim ByteValue As Integer
        Dim loopcnt As Integer
        loopcnt = 0
        Do While len <> 0
            ByteValue = pbuf(loopcnt)
            loopcnt = loopcnt + 1
            For I = 0 To 7
                clk(ByteValue And &H1)
                ByteValue = ((ByteValue And &HFFFFFFFEUL) \ &H2) And &H7FFFFFFF
            Next I
            len = len - 1
        Loop
    End Sub
    ''' <summary>
    ''' Builds and sends an erase command for &amp;H1FC00: the digit 3, the first six of eight
    ''' address hex digits, then the CRC32 of those seven characters as eight hex digits, giving
    ''' "30001FC" plus the CRC. Sets the module-level address as a side effect.
    ''' </summary>
    Public Sub erase_deadbeef_command()
        Dim tempbuffer(14) As Byte
        Dim tempstring As String
        address = &H1FC00
        tempstring = Right("00000000" & Hex(address), 8)
        ' Asc(3) converts 3 to the string "3", so tempbuffer(0) holds that character's code, and
        ' the CRC covers the same leading character that outstr starts with.
        tempbuffer(0) = Asc(3) 'erase
        ' Only six of the eight address digits are sent. The low byte is dropped, and it is zero
        ' for every address built in this module.
        tempbuffer(1) = Asc(Mid(tempstring, 1, 1))
        tempbuffer(2) = Asc(Mid(tempstring, 2, 1))
        tempbuffer(3) = Asc(Mid(tempstring, 3, 1))
        tempbuffer(4) = Asc(Mid(tempstring, 4, 1))
        tempbuffer(5) = Asc(Mid(tempstring, 5, 1))
        tempbuffer(6) = Asc(Mid(tempstring, 6, 1))
        Dim outstr As String = "3" & Microsoft.VisualBasic.Left(tempstring, 6)
        r = 4294967295.0
        'START CRC CHECK ON ERASE
        crcupdate_array(tempbuffer, 7)
        r = Not r
        ' Not r yields the inverted CRC, and Hex of it can be shorter than eight digits, so it is
        ' padded on the left.
        tempstring = Right("00000000" & Hex(r), 8)
        outstr = outstr & tempstring

        SendChar(outstr, 2, 1, Echo)

    End Sub
    ''' <summary>
    ''' Same command for the CY8C6 layout: address &amp;H10040000 gives "3100400" plus the CRC of
    ''' those seven characters.
    ''' </summary>
    Public Sub erase_deadbeef_command_CY8()
        Dim tempbuffer(14) As Byte
        Dim tempstring As String
        address = &H10040000
        tempstring = Right("00000000" & Hex(address), 8)
        tempbuffer(0) = Asc(3) 'erase
        tempbuffer(1) = Asc(Mid(tempstring, 1, 1))
        tempbuffer(2) = Asc(Mid(tempstring, 2, 1))
        tempbuffer(3) = Asc(Mid(tempstring, 3, 1))
        tempbuffer(4) = Asc(Mid(tempstring, 4, 1))
        tempbuffer(5) = Asc(Mid(tempstring, 5, 1))
        tempbuffer(6) = Asc(Mid(tempstring, 6, 1))
        Dim outstr As String = "3" & Microsoft.VisualBasic.Left(tempstring, 6)
        r = 4294967295.0
        'START CRC CHECK ON ERASE
        crcupdate_array(tempbuffer, 7)
        r = Not r
        tempstring = Right("00000000" & Hex(r), 8)
        outstr = outstr & tempstring

        SendChar(outstr, 2, 1, Echo)

    End Sub

    ''' <summary>
    ''' Sends one erase command for &amp;H10400 ("3000104" plus the CRC) and reports the outcome.
    ''' Success needs Echo to be exactly "31", a stricter test than the Flash_it routines' search
    ''' for any "1".
    ''' </summary>
    Public Sub test_erase_command()
        Dim tempbuffer(14) As Byte
        Dim tempstring As String
        address = &H10400
        tempstring = Right("00000000" & Hex(address), 8)
        tempbuffer(0) = Asc(3) 'erase
        tempbuffer(1) = Asc(Mid(tempstring, 1, 1))
        tempbuffer(2) = Asc(Mid(tempstring, 2, 1))
        tempbuffer(3) = Asc(Mid(tempstring, 3, 1))
        tempbuffer(4) = Asc(Mid(tempstring, 4, 1))
        tempbuffer(5) = Asc(Mid(tempstring, 5, 1))
        tempbuffer(6) = Asc(Mid(tempstring, 6, 1))
        Dim outstr As String = "3" & Microsoft.VisualBasic.Left(tempstring, 6)
        r = 4294967295.0
        'START CRC CHECK ON ERASE
        crcupdate_array(tempbuffer, 7)
        r = Not r
        tempstring = Right("00000000" & Hex(r), 8)
        outstr = outstr & tempstring

        SendChar(outstr, 2, 1, Echo)
        If Echo <> "31" Then
            MsgBox("Failed to erase sector 0x" & Right("00000000" & Hex(address), 8))
        Else
            MsgBox("Success in erasing sector 0x" & Right("00000000" & Hex(address), 8))
        End If

    End Sub
    ''' <summary>
    ''' Sends the image sector by sector from Start_of_App to LastRecord in 1024-byte steps. A
    ''' sector with any non-&amp;HFF byte goes out as a write command through SerialPort1_Write1,
    ''' and an all-&amp;HFF one as an erase command through SendChar. The first reply without a "1"
    ''' aborts with False. After the last sector, command "4" is sent and its reply decides the
    ''' result. Every command is logged to myDebug.txt (file 33).
    ''' </summary>
    Public Function Flash_it() As Boolean

        ' Holds the bytes covered by the command CRC: 7 header characters plus 2048 hex
        ' characters, so 2055 elements are used.
        Dim tempbuffer(2056) As Byte
        Dim tempstring As String
        Dim tempstring2 As String
        Dim outstr As String
        Dim difference As Boolean
        Dim tempint1 As Integer
        Dim LoopCnt As Integer
        'Erase is called at the start of every write of a sector, to reduce the length of time that projections are disabled.
        erase_deadbeef_command()
        Flash_it = False
        Dim rtrycnt As Integer = 0
        FileName = AppPath & "\" & "sector_info.txt"
        Try
            ' File 3 receives the chunks SerialPort1_Write1 sends while print_debug is True, so it
            ' only ever holds the first written sector.
            FileOpen(3, FileName, OpenMode.Output)
        Catch ex As Exception
            MsgBox("Can not open file " & FileName)
        End Try


        Dim debugfile As String
        debugfile = AppPath & "\" & "myDebug"
        debugfile = debugfile & ".txt"
        Try
            FileOpen(33, debugfile, OpenMode.Output)
        Catch ex As Exception
            MsgBox("Can not open file " & debugfile)
        End Try

        print_debug = True

        ' Sectors start at &H10000 plus multiples of 1024, so the last one starts at &H3FC00 at
        ' most, and its 1024 reads end at 262143, inside Srec_image.
        For address = Start_of_App To LastRecord Step 1024
            difference = False
            tempstring2 = "" 'This stores the data so that we can calculate the crc32 of the data by itself.
            For LoopCnt = 0 To 1023
                tempint1 = Srec_image(address + LoopCnt)
                tempstring = Right("00" & Hex(tempint1), 2)
                tempstring2 = tempstring2 + tempstring
                ' Each data byte becomes two ASCII hex characters, stored after the seven header
                ' characters so that the CRC covers exactly what is sent.
                tempbuffer((LoopCnt * 2) + 7) = Asc(Mid(tempstring, 1, 1))
                tempbuffer((LoopCnt * 2) + 8) = Asc(Mid(tempstring, 2, 1))
                If Srec_image(address + LoopCnt) <> &HFF Then difference = True
            Next

            sData = ""
            If difference = True Then
                'Flash and verify
                outstr = "write"
                ' Write command: "2", six address digits, 2048 data digits and eight CRC digits,
                ' 2063 characters in all. Example: sector &H10400 starts "2000104".
                tempstring = Right("00000000" & Hex(address), 8)
                tempbuffer(0) = Asc(2) 'write
                tempbuffer(1) = Asc(Mid(tempstring, 1, 1))
                tempbuffer(2) = Asc(Mid(tempstring, 2, 1))
                tempbuffer(3) = Asc(Mid(tempstring, 3, 1))
                tempbuffer(4) = Asc(Mid(tempstring, 4, 1))
                tempbuffer(5) = Asc(Mid(tempstring, 5, 1))
                tempbuffer(6) = Asc(Mid(tempstring, 6, 1))
                Dim str2 As String
                str2 = "2" & Microsoft.VisualBasic.Left(tempstring, 6) & tempstring2
                'START CRC CHECK
                r = 4294967295.0
                ' 7 + 2048 = 2055 characters, the whole command before its CRC.
                crcupdate_array(tempbuffer, 2055)
                r = Not r
                tempstring = Right("00000000" & Hex(r), 8)
                str2 = str2 & tempstring

                Print(33, outstr & "  " & str2 & vbCrLf)
                SerialPort1_Write1(str2)
                'I send a value to this PROGRESSBAR using the Value property.
                FrmMain.ProgressBar1.Value = Int((address / LastRecord) * 100)
                FrmMain.ProgressBar1.Refresh()

                ' Closing file 3 after the first write stops later sectors from being logged
                ' there, and clearing print_debug stops SerialPort1_Write1 from printing to the
                ' closed file.
                If print_debug Then
                    FileClose(3)
                End If
                print_debug = False

            Else
                'Erase nothing needs to be done
                outstr = "erase"
                ' Erase command for a blank sector: "3", six address digits and the CRC of those
                ' seven characters; no data is sent.
                tempstring = Right("00000000" & Hex(address), 8)
                tempbuffer(0) = Asc(3) 'erase
                tempbuffer(1) = Asc(Mid(tempstring, 1, 1))
                tempbuffer(2) = Asc(Mid(tempstring, 2, 1))
                tempbuffer(3) = Asc(Mid(tempstring, 3, 1))
                tempbuffer(4) = Asc(Mid(tempstring, 4, 1))
                tempbuffer(5) = Asc(Mid(tempstring, 5, 1))
                tempbuffer(6) = Asc(Mid(tempstring, 6, 1))
                Dim outstr2 As String
                outstr2 = "3" & Microsoft.VisualBasic.Left(tempstring, 6)
                'START CRC CHECK
                r = 4294967295.0
                crcupdate_array(tempbuffer, 7)
                r = Not r
                tempstring = Right("00000000" & Hex(r), 8)
                outstr2 = outstr2 & tempstring

                Print(33, outstr & "  " & outstr2 & vbCrLf)
                SendChar(outstr2, 4, 2, Echo)
            End If
            Print(33, "ECHO  " & Echo & vbCrLf)
            ' Either path leaves the reply in Echo. Any reply without a "1" ends the whole run
            ' with False, closes both log files and leaves the remaining sectors unsent.
            If InStr(Echo, "1") = 0 Then
                MsgBox("Failed to program sector 0x" & Right("00000000" & Hex(address), 8))
                address = address - 1024
                rtrycnt = rtrycnt + 1
                FileClose(3, 33)
                Exit Function
            Else
                rtrycnt = 0
            End If
            If rtrycnt > 3 Then
                MsgBox("Failed to program sector 0x" & Right("00000000" & Hex(address), 8))
                Exit For
            End If
        Next

        FileClose(33)

        ' Start the Main Processor
        Call TuningComm.SendCommandToRadio("4", 3, Echo, 6)
        ' Only a reply containing "1" makes the function return True; otherwise the erase command
        ' is sent again before it returns False.
        If InStr(Echo, "1") = 0 Then '  Wait for the "1"
            erase_deadbeef_command()
        Else
            Flash_it = True
        End If
    End Function
    ''' <summary>
    ''' Same sector loop as Flash_it for the CY8C6 image, except that an all-&amp;H00 sector counts
    ''' as blank, the sent address has its first digit replaced by 1, and the final erase uses
    ''' erase_deadbeef_command_CY8.
    ''' </summary>
    Public Function Flash_it_CY8() As Boolean

        Dim tempbuffer(2056) As Byte
        Dim tempstring As String
        Dim tempstring2 As String
        Dim outstr As String
        Dim difference As Boolean
        Dim tempint1 As Integer
        Dim LoopCnt As Integer
        'Erase is called at the start of every write of a sector, to reduce the length of time that projections are disabled.
        erase_deadbeef_command_CY8()
        Flash_it_CY8 = False
        Dim rtrycnt As Integer = 0
        FileName = AppPath & "\" & "sector_info.txt"
        Try
            FileOpen(3, FileName, OpenMode.Output)
        Catch ex As Exception
            MsgBox("Can not open file " & FileName)
        End Try


        Dim debugfile As String
        debugfile = AppPath & "\" & "myDebug"
        debugfile = debugfile & ".txt"
        Try
            FileOpen(33, debugfile, OpenMode.Output)
        Catch ex As Exception
            MsgBox("Can not open file " & debugfile)
        End Try

        print_debug = True

        For address = Start_of_App To LastRecord Step 1024
            difference = False
            tempstring2 = "" 'This stores the data so that we can calculate the crc32 of the data by itself.
            For LoopCnt = 0 To 1023
                tempint1 = Srec_image(address + LoopCnt)
                tempstring = Right("00" & Hex(tempint1), 2)
                tempstring2 = tempstring2 + tempstring
                tempbuffer((LoopCnt * 2) + 7) = Asc(Mid(tempstring, 1, 1))
                tempbuffer((LoopCnt * 2) + 8) = Asc(Mid(tempstring, 2, 1))
                ' Blank here means &H00, matching the fill in Process_srec_CY8C6.
                If Srec_image(address + LoopCnt) <> 0 Then difference = True
            Next

            sData = ""
            If difference = True Then
                'Flash and verify
                outstr = "write"
                tempstring = Right("00000000" & Hex(address), 8)
                ' Replaces the first of the eight digits with 1, mapping the image index back to a
                ' device address: &H10400 becomes "10010400", and "100104" is sent.
                tempstring = Mid(tempstring, 2)
                tempstring = "1" & tempstring
                tempbuffer(0) = Asc(2) 'write
                tempbuffer(1) = Asc(Mid(tempstring, 1, 1))
                tempbuffer(2) = Asc(Mid(tempstring, 2, 1))
                tempbuffer(3) = Asc(Mid(tempstring, 3, 1))
                tempbuffer(4) = Asc(Mid(tempstring, 4, 1))
                tempbuffer(5) = Asc(Mid(tempstring, 5, 1))
                tempbuffer(6) = Asc(Mid(tempstring, 6, 1))
                Dim str2 As String
                str2 = "2" & Microsoft.VisualBasic.Left(tempstring, 6) & tempstring2
                'START CRC CHECK
                r = 4294967295.0
                crcupdate_array(tempbuffer, 2055)
                r = Not r
                tempstring = Right("00000000" & Hex(r), 8)
                str2 = str2 & tempstring

                Print(33, outstr & "  " & str2 & vbCrLf)
                SerialPort1_Write1(str2)
                'I send a value to this PROGRESSBAR using the Value property.
                FrmMain.ProgressBar1.Value = Int((address / LastRecord) * 100)
                FrmMain.ProgressBar1.Refresh()

                If print_debug Then
                    FileClose(3)
                End If
                print_debug = False

            Else
                'Erase nothing needs to be done
                outstr = "erase"
                tempstring = Right("00000000" & Hex(address), 8)
                tempstring = Mid(tempstring, 2)
                tempstring = "1" & tempstring
                tempbuffer(0) = Asc(3) 'erase
                tempbuffer(1) = Asc(Mid(tempstring, 1, 1))
                tempbuffer(2) = Asc(Mid(tempstring, 2, 1))
                tempbuffer(3) = Asc(Mid(tempstring, 3, 1))
                tempbuffer(4) = Asc(Mid(tempstring, 4, 1))
                tempbuffer(5) = Asc(Mid(tempstring, 5, 1))
                tempbuffer(6) = Asc(Mid(tempstring, 6, 1))
                Dim outstr2 As String
                outstr2 = "3" & Microsoft.VisualBasic.Left(tempstring, 6)
                'START CRC CHECK ON ERASE
                r = 4294967295.0
                crcupdate_array(tempbuffer, 7)
                r = Not r
                tempstring = Right("00000000" & Hex(r), 8)
                outstr2 = outstr2 & tempstring

                Print(33, outstr & "  " & outstr2 & vbCrLf)
                SendChar(outstr2, 4, 2, Echo)
            End If
            Print(33, "ECHO  " & Echo & vbCrLf)
            If InStr(Echo, "1") = 0 Then
                ' The failure message shows the same mapped address that was sent.
                tempstring = Right("00000000" & Hex(address), 8)
                tempstring = Mid(tempstring, 2)
                tempstring = "1" & tempstring
                MsgBox("Failed to program sector 0x" & tempstring)
                address = address - 1024
                rtrycnt = rtrycnt + 1
                FileClose(3, 33)
                Exit Function
            Else
                rtrycnt = 0
            End If
            If rtrycnt > 3 Then
                tempstring = Right("00000000" & Hex(address), 8)
                tempstring = Mid(tempstring, 2)
                tempstring = "1" & tempstring
                MsgBox("Failed to program sector 0x" & tempstring)
                Exit For
            End If
        Next

        FileClose(33)

        ' Start the Main Processor
        Call TuningComm.SendCommandToRadio("4", 3, Echo, 6)
        If InStr(Echo, "1") = 0 Then '  Wait for the "1"
            erase_deadbeef_command_CY8()
        Else
            Flash_it_CY8 = True
        End If
    End Function
    ''' <summary>
    ''' Sends sbuffer 16 characters at a time through SendCharFlash, expecting "P" after each full
    ''' chunk and "1" after a shorter final chunk. A full chunk whose reply lacks "P" ends the send
    ''' with the rest unsent. Opens the port first if needed.
    ''' </summary>
    Public Sub SerialPort1_Write(ByVal sbuffer As String)
        Dim Buff As String


        SerialPort1_Write_Length = Len(sbuffer)

        If FrmMain.SerialPort1.IsOpen = True Then
            'we are good to go!
        Else
            FrmMain.FindPorts()
            SetSerialPort()
        End If


        Dim chunkStart As Integer

        chunkStart = 1

        ' A 2063-character write command is 128 full chunks plus a 15-character tail. A length
        ' that is an exact multiple of 16 ends on a full chunk, so no "1" reply is requested.
        Do Until SerialPort1_Write_Length = 0
            If SerialPort1_Write_Length < 16 Then
                Buff = Mid(sbuffer, chunkStart, SerialPort1_Write_Length)

                SendCharFlash(Buff, 2, 1, Echo, "1")
                If print_debug = True Then
                    Print(3, Buff & vbCrLf)
                End If
                SerialPort1_Write_Length = 0
                Sleep(10)
            Else
                Buff = Mid(sbuffer, chunkStart, 16)
                SendCharFlash(Buff, 2, 1, Echo, "P")
                If print_debug = True Then
                    Print(3, Buff & vbCrLf)
                End If
                'We need to check the echo for some type of error here.
                'This chunk of code will determine if it sucessfuly wrote a block.
                If InStr(Echo, "P") = 0 Then
                    SerialPort1_Write_Length = 0
                    Exit Sub
                Else
                    Sleep(1)
                End If

                chunkStart = chunkStart + 16
                SerialPort1_Write_Length = SerialPort1_Write_Length - 16
            End If  'SerialPort1_Write_Length < 16 then
        Loop

    End Sub

    ''' <summary>
    ''' Direct-port version used by the Flash_it routines. Each 16-character chunk goes out as raw
    ''' bytes, then the routine polls for up to 5 seconds for at least 4 reply bytes, or 7 after the
    ''' final short chunk, and stores what arrived in Echo. A full-chunk reply without "P" stops the
    ''' send.
    ''' </summary>
    Public Sub SerialPort1_Write1(ByVal sbuffer As String)
        Dim Buff As String

        SerialPort1_Write_Length = Len(sbuffer)

        If FrmMain.SerialPort1.IsOpen = True Then
            'we are good to go!
        Else
            FrmMain.FindPorts()
            SetSerialPort()
        End If

        Dim chunkStart As Integer

        chunkStart = 1

        Dim btlen As Integer
        Dim time As Double
        Dim ptime As Double
        Dim byteBuff() As Byte
        Do Until SerialPort1_Write_Length = 0
            If SerialPort1_Write_Length < 16 Then
                Buff = Mid(sbuffer, chunkStart, SerialPort1_Write_Length)

                ' AscW gives the UTF-16 code, which equals the byte value for the ASCII hex text
                ' sent here; the array has one spare element.
                Dim buffer((Len(Buff))) As Byte
                Dim lc As Integer
                For lc = 1 To Len(Buff)
                    buffer((lc - 1)) = AscW(Mid(Buff, lc, 1))
                Next

                ' Discarding stale input first means Echo reflects only the reply to this chunk.
                FrmMain.SerialPort1.DiscardInBuffer()
                FrmMain.SerialPort1.Write(buffer, 0, Len(Buff))


                btlen = 0
                time = DateAndTime.Timer
                ' ptime still holds its value from the previous chunk, or 0 at the first, which is
                ' never later than now, so the loop cannot end early. If the bytes never come, it
                ' ends after 5 seconds with whatever count was seen.
                Do Until btlen >= 7 Or ptime > time + 5
                    btlen = FrmMain.SerialPort1.BytesToRead
                    ptime = DateAndTime.Timer
                Loop
                ' byteBuff gets btlen+1 elements and the loop reads through index btlen, so Echo
                ' ends with one Chr(0) from the unfilled slot. The callers' InStr checks are not
                ' affected by it.
                ReDim byteBuff(btlen)
                FrmMain.SerialPort1.Read(byteBuff, 0, btlen)
                Echo = ""
                For lc = 0 To btlen
                    Echo = Echo + Chr(byteBuff(lc))
                Next

                If print_debug = True Then
                    Print(3, Buff & vbCrLf)
                End If
                SerialPort1_Write_Length = 0
                Sleep(10)

            Else
                Buff = Mid(sbuffer, chunkStart, 16)

                Dim buffer((Len(Buff))) As Byte
                Dim lc As Integer
                For lc = 1 To Len(Buff)
                    buffer((lc - 1)) = AscW(Mid(Buff, lc, 1))
                Next

                FrmMain.SerialPort1.DiscardInBuffer()
                FrmMain.SerialPort1.Write(buffer, 0, Len(Buff))


                btlen = 0
                time = DateAndTime.Timer
                Do Until btlen >= 4 Or ptime > time + 5
                    btlen = FrmMain.SerialPort1.BytesToRead
                    ptime = DateAndTime.Timer
                Loop
                ReDim byteBuff(btlen)
                FrmMain.SerialPort1.Read(byteBuff, 0, btlen)
                Echo = ""
                For lc = 0 To btlen
                    Echo = Echo + Chr(byteBuff(lc))
                Next

                If print_debug = True Then
                    Print(3, Buff & vbCrLf)
                End If

                ' A reply without "P" stops the send and leaves that reply in Echo, which Flash_it
                ' then checks for "1".
                If InStr(Echo, "P") = 0 Then
                    SerialPort1_Write_Length = 0
                    Exit Sub
                End If

                chunkStart = chunkStart + 16
                SerialPort1_Write_Length = SerialPort1_Write_Length - 16
            End If  'SerialPort1_Write_Length < 16 then
        Loop

    End Sub
    ''' <summary>
    ''' Polls every 10 ms, for up to about 100 ms of sleeps, for at least one byte, then reads all
    ''' waiting bytes into Echo. When nothing arrives, or any error is raised, control reaches
    ''' NoDataReceived and SetSerialPort is called.
    ''' </summary>
    Public Sub SerialPort1_GetChar(ByVal Rsp As String)
        Dim bytesWaiting As Integer
        Dim time As Double
        Dim byteBuff() As Byte
        Dim Timeout As Integer
        Dim I As Integer
        Timeout = 100
        On Error GoTo NoDataReceived


        If FrmMain.SerialPort1.IsOpen Then

        Else
            SetSerialPort()
        End If
        time = 0.0
        Do
            bytesWaiting = FrmMain.SerialPort1.BytesToRead()
            Sleep(10)
            time = time + 10
        Loop Until bytesWaiting >= 1 Or time > Timeout


        bytesWaiting = FrmMain.SerialPort1.BytesToRead
        ReDim byteBuff(bytesWaiting)

        ' With no data, control falls through to the label below.
        If bytesWaiting Then
            FrmMain.SerialPort1.Read(byteBuff, 0, bytesWaiting)
            Echo = ""
            For I = 0 To bytesWaiting
                Echo = Echo + Chr(byteBuff(I))
            Next
            Rsp = Echo
            Exit Sub
        End If

NoDataReceived:
        SetSerialPort()

    End Sub

    ''' <summary>
    ''' Checks that the boot loader is answering. After one "?" that SendChar must accept, it keeps
    ''' sending "?" and needs four consecutive "!!" replies within about 4 seconds; any other reply
    ''' resets the count. A "??" reply clears InBoot and returns False at once, and on success a
    ''' space is sent and True returned.
    ''' </summary>
    Public Function PingBoot() As Boolean


        Dim ackCount As Short
        Dim start As Single
        ackCount = 0

        PingBoot = False

        ' Send this character to let the radio know we are using the new boot loader.
        Dim result As Boolean
        result = SendChar("?", 2, 1, Echo)
        If result = False Then Exit Function


        ' Timer returns seconds since midnight as a Single, so start + 4 is a four-second limit.
        start = Microsoft.VisualBasic.Timer()
        Do
            result = SendChar("?", 2, 1, Echo)
            Sleep(15)
            If Echo = "!!" Then
                ackCount = ackCount + 1
                Sleep(50)
            Else
                If Echo = "??" Then
                    InBoot = False
                    Exit Function
                End If

                ackCount = 0
            End If ' unlock response.
        Loop Until ackCount = 4 Or Microsoft.VisualBasic.Timer() >= start + 4


        ' unlock response.
        If ackCount = 4 Then
            result = SendChar(" ", 2, 1, Echo)
            Sleep(15)
            PingBoot = True
        End If
    End Function
    ''' <summary>
    ''' Derives RadioType from the reply to command "7". The value str2num gives for Echo characters
    ''' 2-3 is cut to its low seven bits, and its hex digits are then read back as a decimal number.
    ''' </summary>
    Public Sub ReadBootFirmware(ByRef RType As Byte)
        ' Reads the program and sends command 7.

        Dim tempint As Int16

        Call TuningComm.SendCommandToRadio("7", 7, Echo, 6)
        tempint = str2num(Mid(Echo, 2, 2))
        ' Example: a value of &HD6 masks to &H56, Hex gives "56" and Val gives 56, the value
        ' EnterUpgradeFirmware maps to CY8C6. Val stops at a letter, so &H5A gives 5.
        RType = Val(Hex(tempint And &H7F))

    End Sub

    ''' <summary>
    ''' Identifies the radio before a file is chosen. PingBoot's result is not checked,
    ''' ReadBootFirmware sets RadioType, and 56 selects ProcType CY8C6 while any other value selects
    ''' 0.
    ''' </summary>
    Public Sub EnterUpgradeFirmware()

        PingBoot() 'discover which radio we have.
        ReadBootFirmware(RadioType)
        If RadioType = 56 Then
            ProcType = CY8C6
        Else
            ProcType = 0
        End If
        Call GetFirmwareFile()
    End Sub
    ''' <summary>
    ''' Full upgrade run for an S-record file: the file's first line must equal the expected
    ''' radio-type string, and the radio is switched to boot mode if InBoot is False. Each attempt
    ''' then needs PingBoot to succeed before Process_srec parses and flashes. After a failed flash
    ''' the user is asked whether to retry, while a boot-mode failure ends without asking.
    ''' </summary>
    Public Function UpgradeFirmware_KL27(ByRef fwName As String) As Boolean

        Dim time As Double
        Dim fptr As Int16
        Dim text As String
        Dim start As Double

        UpgradeFirmware_KL27 = False


        fptr = FreeFile()
        ' The file is opened here only to read its first line and then closed; Process_srec
        ' reopens it.
        FileOpen(fptr, fwName, OpenMode.Input)

        text = LineInput(fptr)

        FileClose(fptr)

        If text <> "RADIOTYPE=QUARINOR151_451-INF" Then
            MsgBox("This file is not for this radio!")
            Exit Function
        End If


        UpdateStatusBarText("Updating firmware", "Entering boot mode. Please wait")

        FrmMain.ProgressBar1.Visible = True
        FrmMain.ProgressBar1.Value = 0


        If InBoot = False Then

            ' After "*04", the first loop waits up to 10 seconds for Connected to go False and the
            ' second up to 10 more for it to become True again. Both pump UI events so that the
            ' flag can change while they wait.
            Call TuningComm.SendCommandToRadio("*04", 1, Echo, 6)
            start = Microsoft.VisualBasic.Timer
            ' time starts at 0, so the first test cannot time out; the loop reaches start + 10
            ' only after 10 seconds of polling.
            Do Until Connected = False Or time > start + 10
                Call Application.DoEvents()
                time = Microsoft.VisualBasic.Timer
            Loop

            If time > start + 10 Then
                MsgBox("Radio Firmware did not update. Radio did not enter boot mode.", MsgBoxStyle.OkOnly, "Firmware Update Error")
                Exit Function
            End If

            start = Microsoft.VisualBasic.Timer
            Do Until Connected = True Or time > start + 10
                Call Application.DoEvents()
                time = Microsoft.VisualBasic.Timer()
            Loop

            If time > start + 10 Then
                MsgBox("Radio Firmware did not update. Radio did not enter boot mode.", MsgBoxStyle.OkOnly, "Firmware Update Error")
                Exit Function
            End If
        End If
        Do
            If PingBoot() = False Then
                MsgBox("Radio Firmware did not update. Radio did not enter boot mode.", MsgBoxStyle.OkOnly, "Firmware Update Error")
                Exit Function
            End If
            UpdateStatusBarText("Updating firmware", "Programming Radio")
            ' Process_srec does the whole parse, patch and flash; only a True result sends command
            ' "9" and reports completion.
            If Process_srec(fwName) = True Then
                Call ResetStatusBar()
                Call TuningComm.SendCommandToRadio("9", 0, Echo, 6)
                ' AutoOn only changes the wording of the completion message.
                If AutoOn Then
                    MsgBox("Radio Firmware Update Complete. Cycle the power on the radio to complete the upgrade.", MsgBoxStyle.OkOnly, "Firmware Update")
                Else
                    MsgBox("Radio Firmware Update Complete. Radio has been turned off.", MsgBoxStyle.OkOnly, "Firmware Update")
                End If


                Exit Do
            End If


        Loop Until MsgBox("Radio Firmware Update failed. Do you wish to retry?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Radio Firmware Update failed") = MsgBoxResult.No

    End Function
    ''' <summary>
    ''' Same sequence as UpgradeFirmware_KL27 for a different radio-type line. It follows the link
    ''' by the text of FrmMain.lblComStatus instead of Connected and always reports the radio as
    ''' turned off.
    ''' </summary>
    Public Function UpgradeFirmware_KL25(ByRef fwName As String) As Boolean

        Dim time As Double
        Dim fptr As Int16
        Dim text As String
        Dim start As Double

        UpgradeFirmware_KL25 = False


        fptr = FreeFile()
        FileOpen(fptr, fwName, OpenMode.Input)

        text = LineInput(fptr)

        FileClose(fptr)

        If text <> "RADIOTYPE=RQX411RDA" Then
            MsgBox("This file is not for this radio!")
            Exit Function
        End If


        UpdateStatusBarText("Updating firmware", "Entering boot mode. Please wait")

        FrmMain.ProgressBar1.Visible = True
        FrmMain.ProgressBar1.Value = 0


        If InBoot = False Then

            Call TuningComm.SendCommandToRadio("*04", 1, Echo, 6)
            start = Microsoft.VisualBasic.Timer
            ' Waits for the label to leave "Connected", then for it to read "Connected" again,
            ' each for up to 10 seconds.
            Do Until Not (FrmMain.lblComStatus.Text = "Connected") Or time > start + 10
                Call Application.DoEvents()
                time = Microsoft.VisualBasic.Timer
            Loop

            If time > start + 10 Then
                MsgBox("Radio Firmware did not update. Radio did not enter boot mode.", MsgBoxStyle.OkOnly, "Firmware Update Error")
                Exit Function
            End If

            start = Microsoft.VisualBasic.Timer
            Do Until FrmMain.lblComStatus.Text = "Connected" Or time > start + 10
                Call Application.DoEvents()
                time = Microsoft.VisualBasic.Timer()
            Loop

            If time > start + 10 Then
                MsgBox("Radio Firmware did not update. Radio did not enter boot mode.", MsgBoxStyle.OkOnly, "Firmware Update Error")
                Exit Function
            End If
        End If
        Do
            If PingBoot() = False Then
                MsgBox("Radio Firmware did not update. Radio did not enter boot mode.", MsgBoxStyle.OkOnly, "Firmware Update Error")
                Exit Function
            End If
            UpdateStatusBarText("Updating firmware", "Programming Radio")
            If Process_srec(fwName) = True Then
                Call ResetStatusBar()
                Call TuningComm.SendCommandToRadio("9", 0, Echo, 6)
                MsgBox("Radio Firmware Update Complete. Radio has been turned off.", MsgBoxStyle.OkOnly, "Firmware Update")

                Exit Do
            End If


        Loop Until MsgBox("Radio Firmware Update failed. Do you wish to retry?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Radio Firmware Update failed") = MsgBoxResult.No

    End Function

    ''' <summary>
    ''' Asks for an Intel HEX file, requires its first line to be the expected radio-type string,
    ''' then parses up to 32769 further lines into NXDN_Srec_image and sends the result with
    ''' WriteFlash. A cancelled dialog, a wrong radio type and a finished upload all end by
    ''' restoring the cursor and menus.
    ''' </summary>
    Public Sub UpgradeDsPIC33F()
        Dim StartMem As Integer ' Memory address of current S Record being processed
        Dim ByteCnt As Integer ' Byte count
        Dim LoopCnt As Integer
        Dim LoopCnt2 As Integer
        Dim I As Integer
        Dim Srecdata As String
        Dim ExtrSegAddr As Integer
        Dim addressMode As Integer
        Dim finfo As System.IO.StreamReader

        Dim Line As String
        ' Get the Filename of the FW to download
        ' clear SRec_Image to FF's

        For LoopCnt = 0 To 88063
            ' Rows 0 to 88063, all that WriteFlash sends, are reset to &HFF in all four byte slots.
            For I = 0 To 3
                NXDN_Srec_image(LoopCnt, I) = &HFF 'We want unprogrammed flash to read as ff
            Next
        Next

        ' EndofSRecord ends as the highest row written; addressMode and ExtrSegAddr track the last
        ' type 04 record.
        EndofSRecord = 0
        addressMode = 0
        ExtrSegAddr = 0

        open_HEXFileDialog.Filter = "Radio Data Files (*.hex)|*.hex"

        If open_HEXFileDialog.InitialDirectory = "" Then
            open_HEXFileDialog.InitialDirectory = Application.StartupPath
        End If

        If open_HEXFileDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            FileName = open_HEXFileDialog.FileName

            ' Keeps the chosen file's folder for the next dialog.
            open_HEXFileDialog.InitialDirectory = Microsoft.VisualBasic.Left(FileName, Len(FileName) - Len(open_HEXFileDialog.SafeFileName))

            finfo = My.Computer.FileSystem.OpenTextFileReader(FileName)
            Srecdata = finfo.ReadLine
            ' The first line was read into Srecdata for the radio-type check; this line discards
            ' the second.
            Line = finfo.ReadLine 'Cheat and skip Line record, use radio type in S0 line
            If Srecdata = "RADIOTYPE=RQX-117NX" Then
                ExtrSegAddr = 0
                ' Reads a fixed 32769 lines, whether or not an end-of-file record comes first.
                For LoopCnt = 0 To 32768
                    Line = finfo.ReadLine
                    ' Intel HEX layout by character position: 1 colon, 2-3 byte count, 4-7 offset,
                    ' 8-9 record type, data from 10. Type 01 is skipped without ending the loop.
                    If Mid(Line, 8, 2) = "01" Then
                        'DO NOTHING
                    ElseIf Mid(Line, 8, 2) = "04" And hex2num(Mid(Line, 10, 4)) = 0 Then
                        ' A type 04 value of 0 selects plain addresses.
                        ExtrSegAddr = 0
                        addressMode = 0
                    ElseIf (Mid(Line, 8, 2) = "04" And hex2num(Mid(Line, 10, 4)) < &H1F0) Then
                        ' Values below &H1F0 are the upper 16 bits of a byte address. Example: a
                        ' value of 1 sets the base to &H10000.
                        ExtrSegAddr = hex2num(Mid(Line, 10, 4)) * &H10000
                        addressMode = 1
                    ElseIf (Mid(Line, 8, 2) = "04" And hex2num(Mid(Line, 10, 4)) >= &H1F0) Then
                        ' Values from &H1F0 upward set mode 2, whose data records are ignored
                        ' below.
                        ExtrSegAddr = hex2num(Mid(Line, 10, 4))
                        addressMode = 2
                    ElseIf (Mid(Line, 8, 2) = "00") Then
                        If addressMode = 0 Or addressMode = 1 Then
                            ' Halving the byte address gives the row. Example: base &H10000 and
                            ' offset &H0010 give (&H10000+&H10)/2 = &H8008.
                            StartMem = (ExtrSegAddr + hex2num(UCase(Mid(Line, 4, 4)))) / 2
                            If StartMem < 176127 Then
                                ByteCnt = 0
                                ' Each group of four data bytes fills one row with its first three
                                ' bytes and drops the fourth; the row then advances by 2 and the
                                ' text position by 8 characters. Example: a count of &H10 gives
                                ' four groups.
                                For LoopCnt2 = 0 To hex2num(UCase(Mid(Line, 2, 2))) / 4 - 1

                                    NXDN_Srec_image(StartMem, 0) = hex2num(UCase(Mid(Line, 10 + (ByteCnt * 4), 2)))
                                    NXDN_Srec_image(StartMem, 1) = hex2num(UCase(Mid(Line, 12 + (ByteCnt * 4), 2)))
                                    NXDN_Srec_image(StartMem, 2) = hex2num(UCase(Mid(Line, 14 + (ByteCnt * 4), 2)))
                                    If StartMem > EndofSRecord Then EndofSRecord = StartMem

                                    StartMem = StartMem + 2
                                    ByteCnt = ByteCnt + 2
                                Next
                            End If
                        ElseIf addressMode = 2 Then

                        End If

                    End If
                Next
                finfo.Close()
                If WriteFlash() = True Then
                    MsgBox("The firmware was programmed and verified.", MsgBoxStyle.OkOnly, "Radio Programming Successful!")
                Else
                    MsgBox("The firmware did not verify.", MsgBoxStyle.Critical, "Error Upgrading Firmware!")
                End If

            Else
                finfo.Close()
                MsgBox("Cannot Upgrade Firmware!, wrong radio type or older hardware version", MsgBoxStyle.Critical, "Cannot Upgrade Firmware!")

            End If
        End If
        FrmMain.Cursor = Cursors.Default
        FrmMain.EnableMenus()
    End Sub

    ''' <summary>
    ''' Same sequence for the CY8C6 image. A file missing its end marker stops without the retry
    ''' prompt. On success, as after a failure, the menus and cursor are restored.
    ''' </summary>
    Public Function UpgradeFirmware_CY8C6(ByRef fwName As String) As Boolean

        Dim time As Double
        Dim fptr As Int16
        Dim text As String, text2 As String
        Dim start As Double

        UpgradeFirmware_CY8C6 = False


        fptr = FreeFile()
        FileOpen(fptr, fwName, OpenMode.Input)

        text = LineInput(fptr)
        text2 = LineInput(fptr)
        FileClose(fptr)

        ' Same radio-type line as UpgradeFirmware_KL27.
        If text <> "RADIOTYPE=QUARINOR151_451-INF" Then
            MsgBox("This file is not for this radio!")
            Exit Function
        End If


        UpdateStatusBarText("Updating firmware", "Entering boot mode. Please wait")

        SetStatusBar()


        If InBoot = False Then

            ' Same boot-mode entry as UpgradeFirmware_KL27, except that "*04" is sent with 3
            ' instead of 1 and events are pumped once before the waits start.
            Call TuningComm.SendCommandToRadio("*04", 3, Echo, 6)
            Call Application.DoEvents()

            start = Microsoft.VisualBasic.Timer
            Do Until Connected = False Or time > start + 10
                Call Application.DoEvents()
                time = Microsoft.VisualBasic.Timer
            Loop

            If time > start + 10 Then
                MsgBox("Radio Firmware did not update. Radio did not enter boot mode.", MsgBoxStyle.OkOnly, "Firmware Update Error")
                Exit Function
            End If

            start = Microsoft.VisualBasic.Timer
            Do Until Connected = True Or time > start + 10
                Call Application.DoEvents()
                time = Microsoft.VisualBasic.Timer()
            Loop

            If time > start + 10 Then
                MsgBox("Radio Firmware did not update. Radio did not enter boot mode.", MsgBoxStyle.OkOnly, "Firmware Update Error")
                Exit Function
            End If
        End If
        Do
            If PingBoot() = False Then
                MsgBox("Radio Firmware did not update. Radio did not enter boot mode.", MsgBoxStyle.OkOnly, "Firmware Update Error")
                Exit Function
            End If
            UpdateStatusBarText("Updating firmware", "Programming Radio")
            If Process_srec_CY8C6(fwName) = True Then
                Call ResetStatusBar()
                Call TuningComm.SendCommandToRadio("9", 0, Echo, 6)
                MsgBox("Radio Firmware Update Complete. Radio has been turned off.", MsgBoxStyle.OkOnly, "Firmware Update")

                Exit Do
            Else
                ' VB treats Nothing as an empty string in a string comparison, so only a non-empty
                ' msgtext counts as a stop reason set by Process_srec_CY8C6.
                If msgtext <> Nothing Then
                    MsgBox(msgtext, MsgBoxStyle.Critical, msgtitle)
                    Exit Do
                End If
            End If
        Loop Until MsgBox("Radio Firmware Update failed. Do you wish to retry?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Radio Firmware Update failed") = MsgBoxResult.No
        FrmMain.EnableMenus()
        FrmMain.Cursor = Cursors.Default

    End Function

    ''' <summary>
    ''' Sends NXDN_Srec_image to the radio in blocks of 1024 rows, sending three bytes for each even
    ''' row, 1536 bytes per block. Each block is preceded by a 4-byte header (3 and a 3-byte
    ''' address) and must be answered within 5 seconds by at least 98 bytes, whose bytes 97 and 98
    ''' must match the low 16 bits of the block's checksum. Blocks 1024 to 87040 go first and block
    ''' 0 last; two failures on one block abort with False.
    ''' </summary>
    Public Function WriteFlash() As Boolean
        Dim NumOfB As Integer
        Dim pak() As Byte
        Dim pakverify() As Byte
        Dim checksum As Single
        Dim count As Integer
        Dim duration As Double
        Dim ptime As Double
        Dim lastBlockAddress As Integer
        Dim StartLoc As Integer
        Dim pakIndex As Integer
        Dim replyLength As Integer
        Dim i As Integer
        Dim outstring As String
        Dim blockAddress As Integer
        Dim verifycnt As Short
        WriteFlash = True 'default to True

        ' FWEcho.txt is cleared so that LogSentBlock's appends cover only this run.
        If System.IO.File.Exists(AppPath & "\" & "FWEcho.txt") Then Kill(AppPath & "\" & "FWEcho.txt")

        lastBlockAddress = 87040
        NumOfB = 1024
        FrmMain.Cursor = Cursors.WaitCursor
        ' 85 steps, one per block from 1024 to 87040.
        FrmMain.ProgressBar1.Maximum = lastBlockAddress / NumOfB
        Call UpdateStatusBarText("", "Programming Firmware")
        FrmMain.ProgressBar1.Step = 1
        Call SetStatusBar()
        ' Command "*64" and the 550 ms pause come before any block is sent.
        Call TuningComm.SendCommandToRadio("*64", 1, Echo, 6)
        Thread.Sleep(550)
        verifycnt = 0
        StartLoc = 1024
        ' (87040 - 1024)/1024 = 84, so count runs 0 to 84 and blockAddress from 1024 to 87040,
        ' with the last block ending on row 88063.
        For count = 0 To (lastBlockAddress - StartLoc) / NumOfB
            ' verifycnt is reset once per block, before RetryBlock, so a retry keeps its count.
            verifycnt = 0
RetryBlock:
            If count < FrmMain.ProgressBar1.Maximum Then FrmMain.ProgressBar1.Value = count
            FrmMain.pnlStatus.Refresh()
            FrmMain.Refresh()
            blockAddress = StartLoc + (NumOfB * count)

            ' The checksum starts at the block address and adds every data byte. It stays below
            ' 2^24, so a Single holds it exactly. Example: block 1024 with all bytes &HFF gives
            ' 1024 + 1536*255 = &H5FE00, so the reply must end "FE00".
            checksum = blockAddress
            ReDim pak(0)
            pak(0) = 3
            ' Grows pak to four elements: command 3, then the three pairs of the address text as
            ' bytes, high pair first.
            ReDim Preserve pak(UBound(pak) + 3)
            outstring = formattedHexint(blockAddress, 6)
            pak(1) = hex2num(Mid(outstring, 1, 2))
            pak(2) = hex2num(Mid(outstring, 3, 2))
            pak(3) = hex2num(Mid(outstring, 5, 2))
            FrmMain.SerialPort1.Write(pak, 0, 4)

            Thread.Sleep(100)

            ReDim pak(1535)
            Echo3 = ""
            pakIndex = 0
            ' Only even rows are read, 512 of them, matching the row step of 2 used when parsing.
            For i = blockAddress To blockAddress + NumOfB - 1 Step 2
                pak(pakIndex) = NXDN_Srec_image(i, 0)
                checksum = checksum + pak(pakIndex)
                Echo3 = Echo3 + ";" + CStr(NXDN_Srec_image(i, 0))
                pak(pakIndex + 1) = NXDN_Srec_image(i, 1)
                checksum = checksum + pak(pakIndex + 1)
                Echo3 = Echo3 + ";" + CStr(NXDN_Srec_image(i, 1))
                pak(pakIndex + 2) = NXDN_Srec_image(i, 2)
                checksum = checksum + pak(pakIndex + 2)
                Echo3 = Echo3 + ";" + CStr(NXDN_Srec_image(i, 2))
                pakIndex = pakIndex + 3
            Next

            FrmMain.SerialPort1.Write(pak, 0, 1536)
            replyLength = 0
            duration = Microsoft.VisualBasic.Timer()
            ' Waits until 98 bytes are ready or 5 seconds pass.
            Do Until replyLength >= 98 Or (ptime > duration + 5)
                replyLength = FrmMain.SerialPort1.BytesToRead()
                ptime = Microsoft.VisualBasic.Timer()
            Loop

            If replyLength >= 98 Then
                replyLength = FrmMain.SerialPort1.BytesToRead
                ' pakverify gets replyLength+1 elements, so index 98 exists even when exactly 98
                ' bytes were read.
                ReDim pakverify(replyLength)

                FrmMain.SerialPort1.Read(pakverify, 0, replyLength)
                Call Flashing_Firmware.LogSentBlock(blockAddress)
                Echo = formattedHex(pakverify(97), 2)
                Echo = Echo & formattedHex(pakverify(98), 2)


                ' Compares the two reply bytes, as hex, with the last four hex digits of the
                ' checksum.
                If Echo = Microsoft.VisualBasic.Right(Hex(checksum), 4) Then
                    'next pack of 2k
                Else
                    ' A mismatch or a short reply counts as one failure. The first failure is
                    ' retried from RetryBlock after 20 ms, and the second aborts through Finish.
                    verifycnt = verifycnt + 1
                    If verifycnt = 2 Then
                        MsgBox("The flash failed to verify 2 times for location " & formattedHexint(blockAddress, 2))
                        verifycnt = 0
                        WriteFlash = False
                        GoTo Finish
                    End If
                    Thread.Sleep(20)
                    GoTo RetryBlock
                End If

            Else
                verifycnt = verifycnt + 1
                If verifycnt = 2 Then
                    MsgBox("The flash failed to verify 2 times for location " & formattedHexint(blockAddress, 2))
                    verifycnt = 0
                    WriteFlash = False
                    GoTo Finish
                End If
                Thread.Sleep(20)
                GoTo RetryBlock

            End If

        Next

        verifycnt = 0
RetryBlockZero:
        ' Block 0 is sent only after every other block has verified, using the same header, data
        ' and check.
        StartLoc = 0

        blockAddress = StartLoc
        checksum = blockAddress
        ReDim pak(0)
        pak(0) = 3
        ReDim Preserve pak(UBound(pak) + 3)
        outstring = formattedHexint(blockAddress, 6)
        pak(1) = hex2num(Mid(outstring, 1, 2))
        pak(2) = hex2num(Mid(outstring, 3, 2))
        pak(3) = hex2num(Mid(outstring, 5, 2))
        FrmMain.SerialPort1.Write(pak, 0, 4)

        Thread.Sleep(100)

        ReDim pak(1535)
        Echo3 = ""
        pakIndex = 0
        For i = blockAddress To blockAddress + NumOfB - 1 Step 2
            pak(pakIndex) = NXDN_Srec_image(i, 0)
            checksum = checksum + pak(pakIndex)
            Echo3 = Echo3 + ";" + CStr(NXDN_Srec_image(i, 0))
            pak(pakIndex + 1) = NXDN_Srec_image(i, 1)
            checksum = checksum + pak(pakIndex + 1)
            Echo3 = Echo3 + ";" + CStr(NXDN_Srec_image(i, 1))
            pak(pakIndex + 2) = NXDN_Srec_image(i, 2)
            checksum = checksum + pak(pakIndex + 2)
            Echo3 = Echo3 + ";" + CStr(NXDN_Srec_image(i, 2))
            pakIndex = pakIndex + 3
        Next

        FrmMain.SerialPort1.Write(pak, 0, 1536)
        replyLength = 0
        duration = Microsoft.VisualBasic.Timer()
        Do Until replyLength >= 98 Or (ptime > duration + 5)
            replyLength = FrmMain.SerialPort1.BytesToRead()
            ptime = Microsoft.VisualBasic.Timer()
        Loop

        If replyLength >= 98 Then
            replyLength = FrmMain.SerialPort1.BytesToRead
            ReDim pakverify(replyLength)

            FrmMain.SerialPort1.Read(pakverify, 0, replyLength)
            Call Flashing_Firmware.LogSentBlock(blockAddress)
            Echo = formattedHex(pakverify(97), 2)
            Echo = Echo & formattedHex(pakverify(98), 2)


            If Echo = Microsoft.VisualBasic.Right(Hex(checksum), 4) Then
                'block verified
            Else
                verifycnt = verifycnt + 1
                If verifycnt = 2 Then
                    MsgBox("The flash failed to verify 2 times for location " & formattedHexint(blockAddress, 2))
                    verifycnt = 0
                    WriteFlash = False
                    GoTo Finish
                End If
                Thread.Sleep(20)
                GoTo RetryBlockZero
            End If
        Else
            verifycnt = verifycnt + 1
            If verifycnt = 2 Then
                MsgBox("The flash failed to verify 2 times for location " & formattedHexint(blockAddress, 2))
                verifycnt = 0
                WriteFlash = False
                GoTo Finish
            End If
            Thread.Sleep(20)
            GoTo RetryBlockZero

        End If


        ' Command "9" is sent only when every block has verified; the abort paths jump past it to
        ' Finish.
        Call TuningComm.SendCommandToRadio("9", 0, Echo, 6)


' Reached both on success and on abort; hides the progress display and restores the cursor.
Finish:
        FrmMain.ProgressBar1.Visible = False
        FrmMain.pnlStatus.Visible = False
        FrmMain.Cursor = Cursors.Default
    End Function

    ''' <summary>
    ''' Appends the block address, a marker line and Echo3 (the block's bytes as semicolon-separated
    ''' decimals, built by WriteFlash) to FWEcho.txt, opening and closing the file for each block.
    ''' </summary>
    Public Sub LogSentBlock(ByVal blockAddress As Integer)

        Dim file As System.IO.StreamWriter
        file = My.Computer.FileSystem.OpenTextFileWriter(AppPath & "\" & "FWEcho.txt", True)

        file.WriteLine(blockAddress)
        file.WriteLine("Data Sent" + vbCrLf)
        file.WriteLine(Echo3 & vbCrLf)

        file.Close()
    End Sub

End Module
