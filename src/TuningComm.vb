Module TuningComm
    Const END_ALIGNMENT_DATA As Integer = &H680
    Public DefaultAlignments As t_Alignments

    Sub ActivateRadioTx()
        Dim cmdstr As String
        Dim numEcho As Integer

        cmdstr = "????*911"
        numEcho = 3
        Call SendCommandToRadio(cmdstr, numEcho, Echo)
        ' TXing is set only after the command and the 50 ms pause.
        Call Sleep(50)
        TXing = True
    End Sub
    Sub DeactivateRadioTx()
        Dim cmdstr As String
        Dim numEcho As Integer

        ''put the PTT pot back under MIC control
        cmdstr = vbCr
        numEcho = 2
        Call SendCommandToRadio(cmdstr, numEcho, Echo)

        ' The "*910" and "*620" steps run only when ActivateRadioTx has set TXing. The CR above is
        ' always sent. "*620" waits with waittime 2 instead of the default 6.
        If TXing Then
            cmdstr = "*910"
            numEcho = 3
            Call SendCommandToRadio(cmdstr, numEcho, Echo)
            cmdstr = cmd_Dis_2K_Tone
            numEcho = 6
            Call SendCommandToRadio(cmdstr, numEcho, Echo, 2)
            TXing = False
        End If
    End Sub

    ''*********************************************************************************************
    ''* Name: SendInitRadio(chnl as integer)
    ''* Purpose: Initializes the radio to a particular TX channel type (SMRS, PRVT or CNTRL).
    ''* Last Changed: 15 July 2009
    ''*********************************************************************************************
    Sub SendInitRadio(ByRef chnl As Byte)
        Dim cmdstr As String
        Dim cmdstr2 As String
        Dim numEcho As Integer
        Dim chan As String

        ' Only channels 3 to 6 send anything. Any other value returns without contacting the
        ' radio. Each command is "*02", a four-digit hex address, the data bytes and a CR; for
        ' example, formattedHexint(26, 4) gives "001A".
        If chnl = 3 Then
            '----------------------------------------------------------------------------------
            '- Chnl 3 use Normal Alignment Frequency in EEPROM ($B0,$B1) for SMRS calibration
            '----------------------------------------------------------------------------------
            chan = formattedHexint(RadioData.ReadOnlys.ALGNFREQ, 4)
            cmdstr = "????*02" & formattedHexint(EE_CH3_AlignF_WB, 4) & chan & "0444000000" & vbCr
            numEcho = 4
            Call SendCommandToRadio(cmdstr, numEcho, Echo)
            '------------------------------------------------------------
            '- use Preregulator constant (from radio's data structure)
            '------------------------------------------------------------
            Select Case NowTuning
                Case 4, 5, 11, 13
                    cmdstr = "????*02" & formattedHexint(EE_CH3_AlignF_AlignTone, 4) & "12" & vbCr
                Case 1, 10, 12
                    cmdstr = "????*02" & formattedHexint(EE_CH3_AlignF_AlignTone, 4) & "44" & vbCr
            End Select
            numEcho = 4
            Call SendCommandToRadio(cmdstr, numEcho, Echo)
            cmdstr2 = "*7703"
            numEcho = 4
            Call SendCommandToRadio(cmdstr2, numEcho, Echo)
        ElseIf chnl = 4 Then
            '-----------------------------------------------
            '-Chnl 4 use Control TX Channel in Radio Data
            '----------------------------------------------
            chan = formattedHexint(RadioData.ReadOnlys.ALGNFREQ, 4)
            cmdstr = "????*02" & formattedHexint(EE_CH4_AlignF_NB, 4) & chan & "0044000000" & vbCr
            numEcho = 4
            Call SendCommandToRadio(cmdstr, numEcho, Echo)
            '------------------------------------------------------------
            '- use Preregulator constant (from radio's data structure)
            '------------------------------------------------------------
            Select Case NowTuning
                Case 4, 5, 11, 13
                    cmdstr = "????*02" & formattedHexint(EE_CH4_AlignF_AlignTone, 4) & "12" & vbCr
                Case 1, 10, 12
                    cmdstr = "????*02" & formattedHexint(EE_CH4_AlignF_AlignTone, 4) & "44" & vbCr
            End Select
            numEcho = 4
            Call SendCommandToRadio(cmdstr, numEcho, Echo)
            cmdstr2 = "*7704"
            numEcho = 4
            Call SendCommandToRadio(cmdstr2, numEcho, Echo)
        ElseIf chnl = 5 Then
            '-----------------------------------------------
            '-Chnl 5 use Lo TX Channel in Radio Data
            '----------------------------------------------
            chan = formattedHexint(RadioData.ReadOnlys.RADFRQL, 4)
            ' The low and high channels send the same frequency word twice in a row.
            cmdstr = "????*02" & formattedHexint(EE_CH5_AlignF_LowB, 4) & chan & chan & "0000000000" & vbCr
            numEcho = 4
            Call SendCommandToRadio(cmdstr, numEcho, Echo)
            cmdstr2 = "*7705"
            numEcho = 4
            Call SendCommandToRadio(cmdstr2, numEcho, Echo)
        ElseIf chnl = 6 Then
            '-----------------------------------------------
            '-Chnl 6 use High TX Channel in Radio Data
            '----------------------------------------------
            chan = formattedHexint(RadioData.ReadOnlys.RADFRQH, 4)
            cmdstr = "????*02" & formattedHexint(EE_CH6_AlignF_HighB, 4) & chan & chan & "0000000000" & vbCr
            numEcho = 4
            Call SendCommandToRadio(cmdstr, numEcho, Echo)
            cmdstr2 = "*7706"
            numEcho = 4
            Call SendCommandToRadio(cmdstr2, numEcho, Echo)
        End If

    End Sub
    ''*********************************************************************************************
    ''* Name: SendCommandToRadio(cmdstr as string,numEcho as integer, Echo as string)
    ''* Purpose: Sends commands from the Tuning Application to the radio in "real time". Checks
    ''  to make sure the radio actually received the command, unless it's a MURs special.
    ''  Note: the application doesn't store the commands nor their echos
    ''* Last Changed: 31 March 2010
    ''*********************************************************************************************
    Sub SendCommandToRadio(ByRef cmdstr As String, ByRef NumEcho As Integer, ByRef Echo As String, Optional ByVal waittime As Integer = 6)
        Dim i As Short

        '----------------------------------------------------------------------------------
        '- Send the command in this form: (<CHR20>x 2 + <LF>) to make the enire thing echo 
        '-   Note for this command, it has to start with <CHR20> always
        '-   in case the radio missed the command because it was not looking
        '----------------------------------------------------------------------------------
        For i = 1 To Len(cmdstr) - 1
            Call SendChar(Mid(cmdstr, i, 1), 2, 1, Echo)
            Call Sleep(15)
        Next i

        Call SendChar(Right(cmdstr, 1), NumEcho, waittime, Echo)
        Call Sleep(15) ''little extra time

    End Sub
    ''' <summary>
    ''' Same framing as SendCommandToRadio, except that the final character goes through
    ''' SendCharAudio.
    ''' </summary>
    Sub SendAudioCommandToRadio(ByRef cmdstr As String, ByRef NumEcho As Integer, ByRef Echo As String, Optional ByVal waittime As Integer = 6)
        Dim i As Short

        '----------------------------------------------------------------------------------
        '- Send the command in this form: (<CHR20>x 2 + <LF>) to make the enire thing echo 
        '-   Note for this command, it has to start with <CHR20> always
        '-   in case the radio missed the command because it was not looking
        '----------------------------------------------------------------------------------
        For i = 1 To Len(cmdstr) - 1
            Call SendChar(Mid(cmdstr, i, 1), 2, 1, Echo)
            Call Sleep(15)
        Next i

        Call SendCharAudio(Right(cmdstr, 1), NumEcho, waittime, Echo)
        Call Sleep(15) ''little extra time

    End Sub

    ''*********************************************************************************************
    ''* Name: SendDatatoRadio(cmdstr as string)
    ''* Purpose: Sends commands from the Tuning Application to the radio in "real time". Checks
    ''          to make sure the radio actualy received the command, unless it's a MURs special.
    ''          Note: the datatype is ONLY numbers and doesn't store the commands nor their echos
    ''* Last Changed: 31 March 2009
    ''*********************************************************************************************
    Sub SendDatatoRadio(ByRef cmdstr As String)
        '-------------------------------------------------------------------------------------
        '- Send the data in this form: (upper x 1 + lower x 1)
        '------------------------------------------------------------------------------------
        Call SendChar(Left(cmdstr, 1), 2, 1, Echo)
        Call Sleep(35)
        Call SendChar(Right(cmdstr, 1), 6, 1, Echo)
        Call Sleep(35) ''little extra time

    End Sub

    ''*********************************************************************************************
    ''* Name: ReadAlignmentData
    ''*********************************************************************************************
    Function ReadAlignmentData() As Boolean
        ' Returns False only when ListenForAllData fails.
        If Not ListenForAllData() Then ReadAlignmentData = False : Exit Function
        ReadAlignmentData = True
    End Function
    Function ParseAlignmentInBuf(ByRef inbuf() As Byte) As t_Alignments
    End Function
    ''' <summary>
    ''' inBuf must already hold at least &amp;HD9 bytes. These offsets are the addresses
    ''' SaveAlignmentData writes: &amp;HC0 = 192, &amp;HC1 to &amp;HC5 = 193 to 197, &amp;HD8 = 216.
    ''' </summary>
    Function RestoreAlignmentsToDefaults() As Boolean
        ''takes the data form the inBuf() and parses it into the global structure
        ''all numeric data
        With currAlignmentData
            .FREF1 = inBuf(EE_Saved_A_Frequency)
            .WVDEV = inBuf(EE_Saved_VDWide)
            .NVDEV = inBuf(EE_Saved_VDNarrow)
            .NVQCDEV = inBuf(EE_Saved_VQCDNarrow)
            .WQCDEV = inBuf(EE_Saved_QCWide)
            .NQCDEV = inBuf(EE_Saved_QCNarrow)
            .PWRL = inBuf(EE_Saved_LowPower)
            .PWRLSLP1 = inBuf(EE_Saved_LowPowerSl1)
            .PWRLSLP2 = inBuf(EE_Saved_LowPowerSl2)
            .WDTMFDEV = inBuf(EE_Saved_DTMFWide)
            .NDTMFDEV = inBuf(EE_Saved_DTMFNarrow)
            .WVQCDEV = inBuf(EE_Saved_VQCDWide)
        End With

        RestoreAlignmentsToDefaults = True
    End Function
    Sub ResetToDefaultData()
        ' Replaces the whole working set with DefaultAlignments. Nothing is sent to the radio.
        currAlignmentData = DefaultAlignments
    End Sub

    ''' <summary>
    ''' Pads with leading zeros only. formattedHex(10) gives "0A" and formattedHexint(161, 4) gives
    ''' "00A1".
    ''' </summary>
    Function formattedHex(ByVal dataIn As Byte, Optional ByVal length As Byte = 2) As String
        Dim outStr As String
        outStr = Hex(dataIn)
        While Len(outStr) < length
            outStr = "0" & outStr
        End While
        formattedHex = outStr
    End Function
    ''' <summary>
    ''' Values are never truncated, so a frequency word above &amp;HFFFF would produce more than
    ''' four digits and lengthen the command.
    ''' </summary>
    Function formattedHexint(ByVal dataIn As Integer, Optional ByVal length As Byte = 2) As String
        Dim outStr As String
        outStr = Hex(dataIn)
        While Len(outStr) < length
            outStr = "0" & outStr
        End While
        formattedHexint = outStr
    End Function
    Sub ProgramDeviationData()
        Dim cmdstr As String
        Dim numEcho As Integer
        ''***********************************************************
        ''*Name: ProgramDeviatioData
        ''*Purpose send deviation values to the radio and display the values read back
        ''***********************************************************

        '-----------------------------------------------------------------
        '- branch based on the select code to send the chnnel element to the radio
        '- Currently set to Private for all alignment modules
        '-----------------------------------------------------------------
        cmdstr = "????"
        numEcho = 2
        Call SendCommandToRadio(cmdstr, numEcho, Echo)

        ' The Program routines write &H20 below the saved addresses: 161 (&HA1) here against 193
        ' (&HC1) in SaveAlignmentData, and 184 (&HB8) against 216 (&HD8). The five deviation bytes
        ' go to consecutive addresses in this order, which matches the read order at &HC1 to &HC5.
        cmdstr = cmd_Write & formattedHexint(EE_VDWide, 4) & formattedHex(currAlignmentData.WVDEV, 2) & formattedHex(currAlignmentData.NVDEV, 2) & formattedHex(currAlignmentData.NVQCDEV, 2) & formattedHex(currAlignmentData.WQCDEV, 2) & formattedHex(currAlignmentData.NQCDEV, 2) & vbCr
        numEcho = 4
        Call SendCommandToRadio(cmdstr, numEcho, Echo)

        cmdstr = cmd_Write & formattedHexint(EE_VQCDWide, 4) & formattedHex(currAlignmentData.WVQCDEV, 2) & vbCr
        numEcho = 4
        Call SendCommandToRadio(cmdstr, numEcho, Echo)
    End Sub
    Sub ProgramFrequencyData()
        Dim cmdstr As String
        Dim numEcho As Integer
        ''***********************************************************
        ''*Name: ProgramFrequency Data
        ''*Purpose: Send frequency values to the radio and display the values read back
        ''***********************************************************
        '-----------------------------------------------------------------
        '- branch based on the select code to send the chnnel element to the radio
        '- Currently set to Private for all alignment modules
        '-----------------------------------------------------------------

        cmdstr = cmd_Write & formattedHexint(EE_A_Frequency, 4) & formattedHex(currAlignmentData.FREF1, 2) & vbCr
        numEcho = 4
        Call SendCommandToRadio(cmdstr, numEcho, Echo)
    End Sub
    Sub ProgramPowerData()
        Dim cmdstr As String
        Dim numEcho As Integer
        ''***********************************************************
        ''*Name: ProgramPowerData
        ''*Purpose send Power values to the radio and display the values read back
        ''*
        ''***********************************************************

        ' Power goes to 170 (&HAA), &H20 below the &HCA offset that PWRL is read from.
        cmdstr = cmd_Write & formattedHexint(EE_LowPower, 4) & formattedHex(currAlignmentData.PWRL, 2) & vbCr
        numEcho = 4
        Call SendCommandToRadio(cmdstr, numEcho, Echo)
    End Sub
    Sub ProgramModBalData()
        Dim cmdstr As String
        Dim numEcho As Integer
        ''***********************************************************
        ''*Name: ProgramModBalData
        ''*Purpose send ModBal values to the radio and display the values read back
        ''*
        ''***********************************************************

        '-------------
        '- ProgramModBalData- does nothing for this case
        '-------------
        cmdstr = "????"
        numEcho = 2
        Call SendCommandToRadio(cmdstr, numEcho, Echo)

    End Sub
    Sub ProgramMiscData()
        Dim cmdstr As String
        Dim numEcho As Integer
        ''***********************************************************
        ''*Name: ProgramMiscData
        ''*Purpose send Misc values to the radio and display the values read back
        ''*
        ''***********************************************************
        cmdstr = "????"
        numEcho = 2
        Call SendCommandToRadio(cmdstr, numEcho, Echo)

        ' Narrow DTMF deviation goes to 178 (&HB2) and wide to 177 (&HB1), matching the &HD2 and
        ' &HD1 offsets in RestoreAlignmentsToDefaults.
        cmdstr = cmd_Write & formattedHexint(EE_DTMFNarrow, 4) & formattedHex(currAlignmentData.NDTMFDEV, 2) & vbCr
        numEcho = 4
        Call SendCommandToRadio(cmdstr, numEcho, Echo)

        cmdstr = cmd_Write & formattedHexint(EE_DTMFWide, 4) & formattedHex(currAlignmentData.WDTMFDEV, 2) & vbCr
        numEcho = 4
        Call SendCommandToRadio(cmdstr, numEcho, Echo)

        ' DtmfDel, DtmfOn and DtmfOff go to consecutive addresses starting at 224 (&HE0), in that
        ' order.
        cmdstr = cmd_Write & formattedHexint(EE_DtmfDel, 4) & formattedHex(RadioData.DTMFCodeTable.DtmfDel, 2) & formattedHex(RadioData.DTMFCodeTable.DtmfOn, 2) & formattedHex(RadioData.DTMFCodeTable.DtmfOff, 2) & vbCr
        numEcho = 4
        Call SendCommandToRadio(cmdstr, numEcho, Echo)
    End Sub
    Sub SaveAlignmentData()
        Dim cmdstr As String
        Dim numEcho As Integer
        ''***********************************************************
        ''*Name: SaveAlignmentData
        ''*Purpose Save all values displayed into the EEPROM -
        ''* if not saved will be lost when radio is powered down
        ''***********************************************************
        cmdstr = cmd_Write & formattedHexint(EE_Saved_A_Frequency, 4) & formattedHex(currAlignmentData.FREF1, 2) & vbCr
        numEcho = 4
        Call SendCommandToRadio(cmdstr, numEcho, Echo)

        cmdstr = cmd_Write & formattedHexint(EE_Saved_VDWide, 4) & formattedHex(currAlignmentData.WVDEV, 2) & formattedHex(currAlignmentData.NVDEV, 2) & formattedHex(currAlignmentData.NVQCDEV, 2) & formattedHex(currAlignmentData.WQCDEV, 2) & formattedHex(currAlignmentData.NQCDEV, 2) & vbCr
        numEcho = 4
        Call SendCommandToRadio(cmdstr, numEcho, Echo)

        cmdstr = cmd_Write & formattedHexint(EE_Saved_VQCDWide, 4) & formattedHex(currAlignmentData.WVQCDEV, 2) & vbCr
        numEcho = 4
        Call SendCommandToRadio(cmdstr, numEcho, Echo)
    End Sub


End Module
