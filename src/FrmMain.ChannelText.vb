' Turns the stored programming bytes of one conventional channel in RadioData into display text,
' and also formats the scan list, handles form-wide shortcut keys and fills the default two-tone
' table. MakeConvString reads byte pairs from ChanStruct for the frequencies, then masks bytes 4
' and 6 for both a DQC code and a signalling type, and pulls digits or tones from DecodeInfo,
' EncodeInfo and TwoToneTable. For a table frequency it searches the VHF or UHF table and may
' rewrite the channel's first two bytes as it goes, and it leaves the table label in the form
' field TblNumb. Init_TwoTone_Table must have filled TwoToneTable before a channel that refers to
' a programmed two-tone entry is formatted, or that entry shows as zeros.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Public Class FrmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Result order is: first frequency, its DQC text, second frequency, its DQC text, decode type,
    ''' decode text, encode type, encode text. An empty DQC text means the code was not a DQC.
    ''' </summary>
    Public Function MakeConvString(ByRef Index As Short) As ArrayList
        Dim TbStr As String
        Dim TableChan As String, TableTag As String
        Dim i As Short
        Dim tempVal As Byte
        Dim tempStr As String = ""
        Dim dqcVal As Integer
        Dim freqstr As String = ""
        TbStr = ""
        TableChan = ""
        TableTag = ""
        ''****************CONVENTIONAL CHANNEL******************
        On Error Resume Next
        MakeConvString = New ArrayList
        ' Only the table-frequency branch below replaces this value, so a direct-frequency channel
        ' leaves TblNumb as "None".
        TblNumb = "None"
        'Check if there is a Table Frequency
        freqstr = Format(BcdToBin(RadioData.ChanStruct(Index, 0)), "00") & Format(BcdToBin(RadioData.ChanStruct(Index, 1)), "00")
        ' Bytes 0 and 1 are converted with BcdToBin and padded to two digits each. When byte 0
        ' converts to 0 through 9, the text starts with "0" and the channel is taken as a table
        ' frequency. Any other leading digit means the bytes hold a direct frequency.
        If CDbl(Strings.Left(freqstr, 1)) <> 0 Then
            '******Not a Table Frequency******
            tempStr = freqToStr(RadioData.ChanStruct(Index, 0) * 256 + RadioData.ChanStruct(Index, 1))
            ' The mask &H81 keeps bit 7 of byte 4 as the DQC flag and bit 0 as the ninth code bit,
            ' with byte 5 as the low eight bits. Example: byte 4 = &H81 and byte 5 = &H23 give
            ' 33059.
            dqcVal = (RadioData.ChanStruct(Index, 4) And &H81) * 256 + RadioData.ChanStruct(Index, 5)
            ' A value above 32767 only happens when the flag bit of byte 4 is set. The code is the
            ' low nine bits, shown in octal padded to three digits: &H123 = 291 gives "DQC 443",
            ' and 7 gives "DQC 007".
            If dqcVal > 32767 Then
                ' DQC
                TbStr = "DQC " & Strings.Right("00" & Oct(dqcVal And &H1FF), 3)
            Else
                ' Guard Tone
                tempVal = dqcVal And &HFF
            End If
            MakeConvString.Add(tempStr)
            MakeConvString.Add(TbStr)
            ' The second frequency counts as programmed if either of its two bytes is non-zero.
            ' Its DQC comes from bytes 6 and 7 by the same rule as bytes 4 and 5.
            If RadioData.ChanStruct(Index, 2) <> 0 Or RadioData.ChanStruct(Index, 3) <> 0 Then
                tempStr = freqToStr(RadioData.ChanStruct(Index, 2) * 256 + RadioData.ChanStruct(Index, 3))
                TbStr = ""
                dqcVal = (RadioData.ChanStruct(Index, 6) And &H81) * 256 + RadioData.ChanStruct(Index, 7)
                If dqcVal > 32767 Then
                    ' DQC
                    TbStr = "DQC " & Strings.Right("00" & Oct(dqcVal And &H1FF), 3)
                Else
                    ' Guard Tone
                    tempVal = dqcVal And &HFF
                End If
                MakeConvString.Add(tempStr)
                MakeConvString.Add(TbStr)
            Else
                'Both the Rx freqtable frequency and DQC are not programmed.
                MakeConvString.Add("None")
                MakeConvString.Add("None")
            End If
        Else
            '******Is a Table Frequency******
            'Find Table Number in frequency table 
            If VHFmodel Then
                ' Looks for the four-digit table number in the model's frequency list. The
                ' position where it is found, i, is also the index used into RadioData.FreqTable
                ' and BWTable below.
                For i = 0 To VHF_Freq_Table.Count - 1
                    If Val(freqstr) = VHF_Freq_Table(i) Then
                        Exit For
                    End If
                Next i
                ' Without an Exit For, the loop leaves i equal to Count, which marks the number as
                ' not found.
                If i > VHF_Freq_Table.Count - 1 Then
                    MsgBox("Programmed Table Frequency of channel " & (Index + 1).ToString & " is out of range. Table frequency is being changed.", MsgBoxStyle.OkOnly, "Table Number Error!")
                    i = 0
                    ' Writes the first table entry back into the channel as BCD. Example: an entry
                    ' of 123 formats as "0123", so byte 0 becomes BinToBcd(1) and byte 1 becomes
                    ' BinToBcd(23). Formatting a channel therefore can change RadioData.
                    RadioData.ChanStruct(Index, 0) = BinToBcd(CByte(Strings.Left(Format(VHF_Freq_Table(i), "0000"), 2)))
                    RadioData.ChanStruct(Index, 1) = BinToBcd(CByte(Strings.Right(Format(VHF_Freq_Table(i), "0000"), 2)))
                End If
            Else
                For i = 0 To UHF_Freq_Table.Count - 1
                    If Val(freqstr) = UHF_Freq_Table(i) Then
                        Exit For
                    End If
                Next i
                If i > UHF_Freq_Table.Count - 1 Then
                    MsgBox("Programmed Table Frequency of channel " & (Index + 1).ToString & " is out of range. Table frequency is being changed.", MsgBoxStyle.OkOnly, "Table Number Error!")
                    i = 0
                    RadioData.ChanStruct(Index, 0) = BinToBcd(CByte(Strings.Left(Format(UHF_Freq_Table(i), "0000"), 2)))
                    RadioData.ChanStruct(Index, 1) = BinToBcd(CByte(Strings.Right(Format(UHF_Freq_Table(i), "0000"), 2)))
                End If
            End If
            ' The text shown comes from the radio's FreqTable at position i, not from the number
            ' stored in the channel.
            tempStr = FormatFreq(RadioData.FreqTable(i))
            TblNumb = dot_star_tag(RadioData.FreqTable(i), RadioData.BWTable(i), TableChan, TableTag)
            ' TblNumb ends up as TableChan & TableTag, and the value returned by dot_star_tag is replaced.
            TblNumb = TableChan & TableTag

            dqcVal = (RadioData.ChanStruct(Index, 4) And &H81) * 256 + RadioData.ChanStruct(Index, 5)
            If dqcVal > 32767 Then
                ' DQC
                TbStr = "DQC " & Strings.Right("00" & Oct(dqcVal And &H1FF), 3)
            Else
                ' Guard Tone
                tempVal = dqcVal And &HFF
            End If
            ' A table channel has one frequency and one DQC from bytes 4 and 5. The same pair is
            ' added for both frequency slots so the list keeps its layout.
            MakeConvString.Add(tempStr)
            MakeConvString.Add(TbStr)
            MakeConvString.Add(tempStr)
            MakeConvString.Add(TbStr)
        End If
        tempStr = ""
        ' Bits 4 and 5 of byte 4 pick the decode type: &H30 is Selcall, &H20 alone is DTMF and
        ' &H10 alone is two-tone. The &H30 test must come first, because a value of &H30 would
        ' also pass the other two tests.
        If (RadioData.ChanStruct(Index, 4) And &H30) = &H30 Then
            MakeConvString.Add("Selcall")
            tempStr = "Unit "
            For i = 0 To RadioData.DecodeInfo(Index).DTMFSelDecode_NumDigits - 1
                ' Each stored digit d becomes the character at position d + 1. A digit past the
                ' end of the string gives an empty string from Mid, so it adds nothing.
                tempStr = tempStr & Mid("0123456789", RadioData.DecodeInfo(Index).DTMFSelDecodeData(i) + 1, 1)
            Next i
            If RadioData.DecodeInfo(Index).GroupCall = True Then
                tempStr = tempStr & vbCrLf & "Group "
                For i = 0 To RadioData.DecodeInfo(Index).DTMF_Group_NumDigits - 1
                    tempStr = tempStr & Mid("0123456789", RadioData.DecodeInfo(Index).DTMF_Group_Data(i) + 1, 1)
                Next i
            End If
            If RadioData.DecodeInfo(Index).AllCall = True Then
                tempStr = tempStr & vbCrLf & "All "
                For i = 0 To RadioData.DecodeInfo(Index).DTMF_All_NumDigits - 1
                    tempStr = tempStr & Mid("0123456789", RadioData.DecodeInfo(Index).DTMF_All_Data(i) + 1, 1)
                Next i
            End If
        ElseIf (RadioData.ChanStruct(Index, 4) And &H20) = &H20 Then
            MakeConvString.Add("DTMF")
            tempStr = "Unit "
            For i = 0 To RadioData.DecodeInfo(Index).DTMFSelDecode_NumDigits - 1
                ' DTMF digits use the same lookup, but through DTMFstr2 instead of the plain
                ' decimal digits.
                tempStr = tempStr & Mid(DTMFstr2, RadioData.DecodeInfo(Index).DTMFSelDecodeData(i) + 1, 1)
            Next i
            If RadioData.DecodeInfo(Index).GroupCall = True Then
                tempStr = tempStr & vbCrLf & "Group "
                For i = 0 To RadioData.DecodeInfo(Index).DTMF_Group_NumDigits - 1
                    tempStr = tempStr & Mid(DTMFstr2, RadioData.DecodeInfo(Index).DTMF_Group_Data(i) + 1, 1)
                Next i
            End If
            If RadioData.DecodeInfo(Index).AllCall = True Then
                tempStr = tempStr & vbCrLf & "All "
                For i = 0 To RadioData.DecodeInfo(Index).DTMF_All_NumDigits - 1
                    tempStr = tempStr & Mid(DTMFstr2, RadioData.DecodeInfo(Index).DTMF_All_Data(i) + 1, 1)
                Next i
            End If
        ElseIf (RadioData.ChanStruct(Index, 4) And &H10) = &H10 Then
            MakeConvString.Add("2-Tone")
            ' Decode table number 0 means custom tones held in DecodeInfo. Any other value n shows
            ' as table n + 90 and reads TwoToneTable(n - 1).
            i = RadioData.DecodeInfo(Index).DecodeTableNumber
            If i = 0 Then 'Custom
                tempStr = "Custom" & vbCrLf
                ' A zero tone leaves out its frequency, but the duration that follows is still
                ' added.
                If RadioData.DecodeInfo(Index).Tone1 <> 0 Then _
                    tempStr = tempStr & Conv2ToneFreq(RadioData.DecodeInfo(Index).Tone1) & " Hz, "
                tempStr = tempStr & Conv2ToneDuration(RadioData.DecodeInfo(Index).Duration1) & " sec"
                If RadioData.DecodeInfo(Index).Tone2 <> 0 Then _
                    tempStr = tempStr & vbCrLf & Conv2ToneFreq(RadioData.DecodeInfo(Index).Tone2) & " Hz, "
                tempStr = tempStr & Conv2ToneDuration(RadioData.DecodeInfo(Index).Duration2) & " sec"
            Else 'Programmed
                ' Example: n = 1 shows "Table Number 91" with entry 0. With the defaults from
                ' Init_TwoTone_Table, that is 330.5 Hz for 32 / 32 = 1 sec, then 569.1 Hz for 1
                ' sec.
                tempStr = "Table Number " & CStr(i + 90) & vbCrLf
                tempStr = tempStr & CStr(Math.Round((RadioData.TwoToneTable(i - 1).Tone1), 1)) & " Hz, " & _
                                    CStr(Math.Round((RadioData.TwoToneTable(i - 1).Duration1 / 32), 2)) & " sec" & vbCrLf
                tempStr = tempStr & CStr(Math.Round((RadioData.TwoToneTable(i - 1).Tone2), 1)) & " Hz, " & _
                                    CStr(Math.Round((RadioData.TwoToneTable(i - 1).Duration2 / 32), 2)) & " sec"
            End If
            If RadioData.DecodeInfo(Index).GroupCall = True Then
                tempStr = tempStr & vbCrLf & "Group " & vbCrLf
                If RadioData.DecodeInfo(Index).Tone1 <> 0 Then _
                    tempStr = tempStr & Conv2ToneFreq(RadioData.DecodeInfo(Index).Tone1) & " Hz, "
                tempStr = tempStr & Conv2ToneDuration(RadioData.DecodeInfo(Index).DurationAll) & " sec"
            End If
            If RadioData.DecodeInfo(Index).AllCall = True Then
                tempStr = tempStr & vbCrLf & "All " & vbCrLf
                If RadioData.DecodeInfo(Index).ToneAll <> 0 Then _
                    tempStr = tempStr & Conv2ToneFreq(RadioData.DecodeInfo(Index).ToneAll) & " Hz, "
                tempStr = tempStr & Conv2ToneDuration(RadioData.DecodeInfo(Index).DurationAll) & " sec"
            End If
        Else
            MakeConvString.Add("None")
        End If
        MakeConvString.Add(tempStr)
        tempStr = ""
        ' Byte 6 holds the encode type in bits 4 and 5, while its bits 7 and 0 were read above as
        ' the second DQC. The encode text only ever has the unit digits, with no group or all-call
        ' parts.
        If (RadioData.ChanStruct(Index, 6) And &H30) = &H30 Then
            MakeConvString.Add("Selcall")
            tempStr = "Unit "
            For i = 0 To RadioData.EncodeInfo(Index).DTMF_Sel_NumDigits - 1
                tempStr = tempStr & Mid("0123456789", RadioData.EncodeInfo(Index).DTMFSelData(i) + 1, 1)
            Next i
        ElseIf (RadioData.ChanStruct(Index, 6) And &H20) = &H20 Then
            MakeConvString.Add("DTMF")
            tempStr = "Unit "
            For i = 0 To RadioData.EncodeInfo(Index).DTMF_Sel_NumDigits - 1
                tempStr = tempStr & Mid(DTMFstr2, RadioData.EncodeInfo(Index).DTMFSelData(i) + 1, 1)
            Next i
        ElseIf (RadioData.ChanStruct(Index, 6) And &H10) = &H10 Then
            MakeConvString.Add("2-Tone")
            ' Same table rule as decode, number n shows as n + 90 from TwoToneTable(n - 1), but
            ' the label here is "Table" and not "Table Number".
            i = RadioData.EncodeInfo(Index).TwoToneTable
            If i = 0 Then 'Custom
                tempStr = "Custom" & vbCrLf
                If RadioData.EncodeInfo(Index).Tone1 <> 0 Then _
                    tempStr = tempStr & Conv2ToneFreq(RadioData.EncodeInfo(Index).Tone1) & " Hz, "
                tempStr = tempStr & Conv2ToneDuration(RadioData.EncodeInfo(Index).Duration1) & " sec"
                If RadioData.EncodeInfo(Index).Tone2 <> 0 Then _
                    tempStr = tempStr & vbCrLf & Conv2ToneFreq(RadioData.EncodeInfo(Index).Tone2) & " Hz, "
                tempStr = tempStr & Conv2ToneDuration(RadioData.EncodeInfo(Index).Duration2) & " sec"
            Else 'Programmed
                tempStr = "Table " & CStr(i + 90) & vbCrLf
                tempStr = tempStr & CStr(Math.Round((RadioData.TwoToneTable(i - 1).Tone1), 1)) & " Hz, " & _
                                    CStr(Math.Round((RadioData.TwoToneTable(i - 1).Duration1 / 32), 2)) & " sec" & vbCrLf
                tempStr = tempStr & CStr(Math.Round((RadioData.TwoToneTable(i - 1).Tone2), 1)) & " Hz, " & _
                                    CStr(Math.Round((RadioData.TwoToneTable(i - 1).Duration2 / 32), 2)) & " sec"
            End If
        Else
            MakeConvString.Add("None")
        End If
        MakeConvString.Add(tempStr)
    End Function

    ''' <summary>
    ''' Joins the scan list's channel indexes as 1-based numbers. Example: ListLen 3 with List {0,
    ''' 2, 5} gives "1, 3, 6". A zero ListLen gives an empty string.
    ''' </summary>
    Public Function MakeConvScanString() As String
        Dim ScanListStr As String
        Dim i As Short

        ScanListStr = ""
        If RadioData.ScanInfo.ListLen <> 0 Then
            For i = 0 To RadioData.ScanInfo.ListLen - 1
                ScanListStr = ScanListStr & (RadioData.ScanInfo.List(i) + 1) & ", "
            Next i
            ' Removes the ", " left after the last number. This only runs when at least one number
            ' was added.
            ScanListStr = Strings.Left(ScanListStr, Len(ScanListStr) - 2)
        End If

        MakeConvScanString = ScanListStr
    End Function

    ''' <summary>
    ''' Text of a two-tone frequency in Hz, rounded to 0.1 Hz as the table branch of MakeConvString
    ''' shows it.
    ''' </summary>
    Private Function Conv2ToneFreq(ByVal x As Object) As String
        Return CStr(Math.Round(CDbl(x), 1))
    End Function

    ''' <summary>
    ''' Text in seconds of a duration stored in 1/32 s, e.g. 16 gives "0.5".
    ''' </summary>
    Private Function Conv2ToneDuration(ByVal x As Object) As String
        Return CStr(Math.Round(x / 32, 2))
    End Function

    ''' <summary>
    ''' The ElseIf chain tests in order, so the first matching key combination wins and the later
    ''' ones are not checked.
    ''' </summary>
    Private Sub frmMain_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' F1 runs the help menu item as if it had been clicked.
        If e.KeyValue = Keys.F1 Then
            tsmProgrammerHelp.PerformClick()
        ElseIf e.Alt And e.KeyValue = Keys.F4 Then
            Me.Close()
        ElseIf e.Control And e.KeyValue = Keys.Shift And e.KeyValue = Keys.Tab And tsmEdit.Enabled = False Then
            Call tsmTerminalMode_Click(tsmTerminalMode, New System.EventArgs())
        ElseIf e.Control And e.Shift And e.KeyCode = Keys.Tab Then
            ' Marks Ctrl+Shift+Tab as handled so no other control acts on it. The terminal-mode
            ' handler is then called only while the tune panel is hidden.
            e.Handled = True
            If pnlTune.Visible = False Then
                Call tsmTerminalMode_Click(tsmTerminalMode, New System.EventArgs())
            End If
        ElseIf e.KeyValue = Keys.Escape Then
            ' Escape calls the terminal-mode handler only while that menu item is checked.
            If tsmTerminalMode.Checked = True Then
                Call tsmTerminalMode_Click(tsmTerminalMode, New System.EventArgs())
            End If
        ElseIf lblComStatus.Text = "Connected" And (e.Control And e.KeyCode = Keys.U) Then
            ' Refresh makes the form repaint at once, before the upgrade handler takes over the
            ' thread.
            Me.Refresh()
            Call tsmUpgradeFirmware_Click(sender, New System.EventArgs())
        End If
    End Sub

    ''' <summary>
    ''' Fills TwoToneTable entries 0 to 8 with fixed tone pairs. Every entry has RingTone and Xpond
    ''' on, MonTrip off, and both durations 32, which MakeConvString shows as 1 sec. MakeConvString
    ''' displays entry k as table number k + 91, so these entries appear as 91 to 99.
    ''' </summary>
    Public Sub Init_TwoTone_Table()
        '**********Init 2Tone Format*************************************************
        '    RingTone    MonTrip    Xpond    Tone1    Duration1Tone2    Duration2
        RadioData.TwoToneTable(0).RingTone = True
        RadioData.TwoToneTable(0).MonTrip = False
        RadioData.TwoToneTable(0).Xpond = True
        RadioData.TwoToneTable(0).Tone1 = 330.5
        RadioData.TwoToneTable(0).Duration1 = 32
        RadioData.TwoToneTable(0).Tone2 = 569.1
        RadioData.TwoToneTable(0).Duration2 = 32

        RadioData.TwoToneTable(1).RingTone = True
        RadioData.TwoToneTable(1).MonTrip = False
        RadioData.TwoToneTable(1).Xpond = True
        RadioData.TwoToneTable(1).Tone1 = 349
        RadioData.TwoToneTable(1).Duration1 = 32
        RadioData.TwoToneTable(1).Tone2 = 600.9
        RadioData.TwoToneTable(1).Duration2 = 32

        RadioData.TwoToneTable(2).RingTone = True
        RadioData.TwoToneTable(2).MonTrip = False
        RadioData.TwoToneTable(2).Xpond = True
        RadioData.TwoToneTable(2).Tone1 = 368.5
        RadioData.TwoToneTable(2).Duration1 = 32
        RadioData.TwoToneTable(2).Tone2 = 634.5
        RadioData.TwoToneTable(2).Duration2 = 32

        RadioData.TwoToneTable(3).RingTone = True
        RadioData.TwoToneTable(3).MonTrip = False
        RadioData.TwoToneTable(3).Xpond = True
        RadioData.TwoToneTable(3).Tone1 = 389
        RadioData.TwoToneTable(3).Duration1 = 32
        RadioData.TwoToneTable(3).Tone2 = 669.9
        RadioData.TwoToneTable(3).Duration2 = 32

        RadioData.TwoToneTable(4).RingTone = True
        RadioData.TwoToneTable(4).MonTrip = False
        RadioData.TwoToneTable(4).Xpond = True
        RadioData.TwoToneTable(4).Tone1 = 410.8
        RadioData.TwoToneTable(4).Duration1 = 32
        RadioData.TwoToneTable(4).Tone2 = 707.3
        RadioData.TwoToneTable(4).Duration2 = 32

        RadioData.TwoToneTable(5).RingTone = True
        RadioData.TwoToneTable(5).MonTrip = False
        RadioData.TwoToneTable(5).Xpond = True
        RadioData.TwoToneTable(5).Tone1 = 433.7
        RadioData.TwoToneTable(5).Duration1 = 32
        RadioData.TwoToneTable(5).Tone2 = 746.8
        RadioData.TwoToneTable(5).Duration2 = 32

        RadioData.TwoToneTable(6).RingTone = True
        RadioData.TwoToneTable(6).MonTrip = False
        RadioData.TwoToneTable(6).Xpond = True
        RadioData.TwoToneTable(6).Tone1 = 457.9
        RadioData.TwoToneTable(6).Duration1 = 32
        RadioData.TwoToneTable(6).Tone2 = 788.5
        RadioData.TwoToneTable(6).Duration2 = 32

        RadioData.TwoToneTable(7).RingTone = True
        RadioData.TwoToneTable(7).MonTrip = False
        RadioData.TwoToneTable(7).Xpond = True
        RadioData.TwoToneTable(7).Tone1 = 483.5
        RadioData.TwoToneTable(7).Duration1 = 32
        RadioData.TwoToneTable(7).Tone2 = 832.5
        RadioData.TwoToneTable(7).Duration2 = 32

        RadioData.TwoToneTable(8).RingTone = True
        RadioData.TwoToneTable(8).MonTrip = False
        RadioData.TwoToneTable(8).Xpond = True
        ' Entry 8 does not follow the rising pattern of entries 0 to 7. It pairs entry 0's first
        ' tone, 330.5 Hz, with entry 1's second tone, 600.9 Hz.
        RadioData.TwoToneTable(8).Tone1 = 330.5
        RadioData.TwoToneTable(8).Duration1 = 32
        RadioData.TwoToneTable(8).Tone2 = 600.9
        RadioData.TwoToneTable(8).Duration2 = 32

    End Sub
End Class
