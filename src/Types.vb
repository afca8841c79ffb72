''' <summary>
''' Holds the global in-memory image of a radio's programmable data, plus helpers that convert
''' between its stored codes and display text. RadioData, a t_Radio, gathers the nested structures,
''' and its Initialize must run before any table is used, because every array field stays Nothing
''' until a ReDim there or in a nested Initialize sizes it. The frequency helpers encode a MHz
''' string as a Long code, with bit &amp;H8000 marking narrow channels, and decode it back, picking
''' VHF or UHF scaling from VHFmodel. The table helpers read BCD bytes from ChanStruct and find them
''' in VHF_Freq_Table or UHF_Freq_Table, falling back to position 0 after a message box. The My
''' namespaces supply a resource manager created on first use and a synchronized settings instance
''' that, under Windows Forms, hooks a single save on application shutdown.
''' </summary>
Module Types

    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    ' Constants
    '
    Public Const Not_Defined As Short = 0
    ''' <summary>
    ''' These codes are plain values, not bit flags, so they must be compared for equality:
    ''' combining them with Or collides, for example No_Switch Or Switch_On_When_Active gives 3,
    ''' which is GateGuard_Momentary.
    ''' </summary>
    Public Const No_Switch As Short = 1
    Public Const Switch_On_When_Active As Short = 2
    Public Const GateGuard_Momentary As Short = 3
    Public Const GateGuard_Toggle As Short = 4
    Public Const GateGuard_On_Off As Short = 5
    Public Const Switch_On_When_Called As Short = 6
    Public Const Switch_On_When_Active_W_Turnoff As Short = 7
    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''


    Public RadioData As t_Radio        ' holds all the data read from the radio

    ''' <summary>
    ''' t_Alignments holds only Byte fields, so assigning one of these variables to the other copies
    ''' every value and gives an independent snapshot.
    ''' </summary>
    Public currAlignmentData As t_Alignments
    Public RestoreAlignmentData As t_Alignments


    ''' <summary>
    ''' Has the same fields in the same order as Radio2DataStructure below; Future and Buf are
    ''' Nothing until the code that fills the structure allocates them.
    ''' </summary>
    Structure RadioDataStructure       ' TYPE that contains radio I/O data 
        Dim FileID As String ' Padded with LF.
        Dim RadioType As Byte
        Dim ModelName As String
        Dim fwrev As Single
        Dim Future As Byte()
        Dim BufLen As Integer
        Dim Buf As Byte()
    End Structure


    Structure Radio2DataStructure       ' TYPE that contains radio I/O data 
        Dim FileID As String ' Padded with LF.
        Dim RadioType As Byte
        Dim ModelName As String
        Dim fwrev As Single
        Dim Future As Byte()
        Dim BufLen As Integer
        Dim Buf As Byte()
    End Structure


    ''' <summary>
    ''' Every array here, including those inside nested structures, is Nothing until Initialize
    ''' runs. The VBFixedArray attributes set sizes only for VB file I/O; they do not allocate
    ''' memory.
    ''' </summary>
    Structure t_Radio
        Dim UserPrefs As t_UserPrefs
        Dim ReadOnlys As t_ReadOnlys
        Dim Hidden As t_Hidden
        ' Alignment: moved to it's own module to simplify passing this data into the
        ' Alignment Module
        Dim FreqTable() As Double
        ''' <summary>
        ''' Initialize sizes FreqTable, BWTable and QCTable together to indices 0 to 122, and
        ''' ChkTableFreq reads FreqTable and BWTable at the same position, so these tables run in
        ''' parallel.
        ''' </summary>
        Dim BWTable() As Boolean
        Dim QCTable() As String
        ''' <summary>
        ''' VBFixedArray(8) is an upper bound, so this means 9 entries, 0 to 8, which matches the
        ''' ReDim in Initialize.
        ''' </summary>
        <VBFixedArray(8)> Dim TwoToneTable() As t_TwoToneSignal
        Dim IDCodeTable As t_IDSignal
        Dim DTMFCodeTable As t_DTMFSignal
        Dim IDCodeTableDef As t_IDSignal
        ''' <summary>
        ''' There are 11 rows (0 to 10) of 17 bytes. ChkTableFreq and TableFreqStrOLD treat columns
        ''' 0 and 1 of a row as BCD bytes.
        ''' </summary>
        <VBFixedArray(10, 16)> Dim ChanStruct(,) As Byte
        <VBFixedArray(10)> Dim DecodeInfo() As t_DecodeInfo
        <VBFixedArray(10)> Dim EncodeInfo() As t_EncodeInfo
        Dim ScanInfo As t_ScanInfo
        Dim NXDNPrefs As t_NXDNPrefs

        Dim MessageData As t_MessageData
        Dim MessageRepeatData As t_MessageRepeatData

        Dim HiAnaSetPt() As Byte
        Dim LoAnaSetPt() As Byte
        Dim Hysteresis() As Byte

        ''' <summary>
        ''' ReDim without Preserve replaces each array with a zero-filled one, so calling this again
        ''' erases every table. Call it on the stored variable, as RadioData.Initialize(); calling
        ''' it on a copy leaves the original's arrays unallocated.
        ''' </summary>
        Public Sub Initialize()

            ReDim FreqTable(0 To 122)
            ReDim BWTable(0 To 122)
            ReDim QCTable(0 To 122)
            ReDim TwoToneTable(0 To 8)
            ' These nested structures own arrays, so each runs its own Initialize. TwoToneTable's
            ' elements hold no arrays and need none.
            IDCodeTable.Initialize()
            IDCodeTableDef.Initialize()
            ScanInfo.Initialize()
            ReDim ChanStruct(0 To 10, 0 To 16)
            ReDim DecodeInfo(0 To 10)
            Dim i As Integer
            ' Array elements are variables, so Initialize on DecodeInfo(i) fills the element in
            ' place rather than a temporary copy.
            For i = 0 To 10 Step 1
                DecodeInfo(i).Initialize()
            Next i

            ReDim EncodeInfo(0 To 10)
            For i = 0 To 10 Step 1
                EncodeInfo(i).Initialize()
            Next i
            ReDim HiAnaSetPt(0 To 4)
            ReDim LoAnaSetPt(0 To 4)
            ReDim Hysteresis(0 To 4)
            ' t_MessageRepeatData and t_DTMFSignal have no Initialize of their own, so their
            ' arrays are sized here.
            ReDim MessageRepeatData.RepeatPhrase(0 To 5, 0 To 13)
            ReDim MessageRepeatData.TimeBetweenMsg(0 To 5, 0 To 13)
            ReDim MessageRepeatData.RepeatMsg(0 To 5, 0 To 13)
            ReDim MessageRepeatData.Hold_Off(0 To 4, 0 To 13)
            ReDim MessageRepeatData.Hold_Off_FB(0 To 4, 0 To 13)
            ReDim MessageRepeatData.Latch_Opt_FB(0 To 4, 0 To 13)
            ReDim MessageRepeatData.PressNHoldRes(0 To 4, 0 To 13)
            ReDim MessageRepeatData.EscMsgOn(0 To 4)

            ReDim DTMFCodeTable.DTMFLen(0 To 5, 0 To 4)
            ReDim DTMFCodeTable.DTMFData(0 To 5, 0 To 20)
            ReDim IDCodeTableDef.IDCODE(0 To 15)
            ReDim IDCodeTable.IDCODE(0 To 15)
            ' Only IDCodeTable gets IDCodeLen and IDCodeData; for IDCodeTableDef this method sizes
            ' only IDCODE.
            ReDim IDCodeTable.IDCodeLen(0 To 5, 0 To 4)
            ReDim IDCodeTable.IDCodeData(0 To 5, 0 To 16)
            ' Each NXDN per-entry array uses the same 0 to 10 bound as DecodeInfo, EncodeInfo and
            ' the ChanStruct rows.
            ReDim NXDNPrefs.CallType(0 To 10)
            ReDim NXDNPrefs.SQType(0 To 10)
            ReDim NXDNPrefs.RXRAN(0 To 10)
            ReDim NXDNPrefs.TXRAN(0 To 10)
            ReDim NXDNPrefs.RXGroupVoice(0 To 10)
            ReDim NXDNPrefs.DigitalPrimary(0 To 10)
            ReDim NXDNPrefs.DigitalSecondary(0 To 10)
            ReDim NXDNPrefs.DestID(0 To 10)

        End Sub
    End Structure

    Structure t_TwoToneSignal

        Dim MonTrip As Boolean
        Dim Xpond As Boolean
        Dim RingTone As Boolean
        Dim Decod_w_Subtone As Boolean

        Dim Tone1 As Decimal
        Dim Duration1 As Byte
        Dim Tone2 As Single
        Dim Duration2 As Byte

        ' MSB = 5, MSB = 0 = Tone pair number in table (includes 5 & 6 MSBs)
        ' MSB = 5, bit 6 = AND
        ' MSB = 6, bit 6 = OR
        Dim EncodeFlags As Byte
    End Structure

    ''' <summary>
    ''' Each data array is paired with a digit-count byte. Initialize gives ANIData 10 bytes and the
    ''' other arrays 8 each, and the arrays are Nothing until it runs.
    ''' </summary>
    Structure t_ANIEntry
        Dim NumDigits As Byte
        <VBFixedArray(9)> Dim ANIData() As Byte
        Dim DTMFSelDecode_NumDigits As Byte
        <VBFixedArray(7)> Dim DTMFSelDecodeData() As Byte
        Dim DTMF_All_NumDigits As Byte
        <VBFixedArray(7)> Dim DTMF_All_Data() As Byte
        Dim DTMF_Group_NumDigits As Byte
        <VBFixedArray(7)> Dim DTMF_Group_Data() As Byte
        Dim DTMF_Sec_NumDigits As Byte
        <VBFixedArray(7)> Dim DTMF_Sec_Data() As Byte
        Public Sub Initialize()
            ReDim ANIData(0 To 9)
            ReDim DTMFSelDecodeData(0 To 7)
            ReDim DTMF_All_Data(0 To 7)
            ReDim DTMF_Group_Data(0 To 7)
            ReDim DTMF_Sec_Data(0 To 7)
        End Sub
    End Structure

    ''' <summary>
    ''' Assigning this structure copies only references to its three arrays, so two copies share the
    ''' same digit data until one is given new arrays by Initialize.
    ''' </summary>
    Structure t_DecodeInfo
        Dim InbandDecodeMode As Byte ' LTR-EXT, DTMF, 2-Tone, 
        Dim TwoToneEnabled As Byte

        Dim DTMFSelDecode_NumDigits As Byte
        Dim AllCall As Boolean
        Dim GroupCall As Boolean
        Dim MonTrip As Boolean
        Dim Xpond As Boolean
        Dim Decod_w_Subtone As Boolean
        Dim RingTone As Boolean

        Dim Tone1 As Single
        Dim Duration1 As Byte
        Dim Tone2 As Single
        Dim Duration2 As Byte

        Dim ToneAll As Integer
        Dim DurationAll As Byte
        Dim AutoReset As Boolean
        ' Feature Group Channel Select
        Dim SQ_Chan_Sel As Boolean
        ' End 2-Tone
        ' DTMF
        <VBFixedArray(7)> Dim DTMFSelDecodeData() As Byte
        Dim DTMF_All_NumDigits As Byte

        <VBFixedArray(7)> Dim DTMF_All_Data() As Byte
        Dim DTMF_Group_NumDigits As Byte

        <VBFixedArray(7)> Dim DTMF_Group_Data() As Byte

        ' End DTMF
        Dim DecodeTableNumber As Byte
        ''' <summary>
        ''' Allocates the three 8-byte DTMF arrays (0 to 7); t_Radio.Initialize calls this for every
        ''' DecodeInfo element.
        ''' </summary>
        Public Sub Initialize()
            ReDim DTMFSelDecodeData(0 To 7)
            ReDim DTMF_All_Data(0 To 7)
            ReDim DTMF_Group_Data(0 To 7)
        End Sub
    End Structure
    ''' <summary>
    ''' Has no array fields, so assignment gives a fully independent copy.
    ''' </summary>
    Structure t_PQCinfo
        Dim Xpond As Boolean
        Dim AllCall As Boolean
        Dim GroupCall As Boolean
        Dim RingTone As Boolean
        Dim RingToneEn As Boolean

        Dim NXDN_RingTone As Boolean

        Dim NXDN_Xpond As Boolean

        Dim TranspondTurnOff As Boolean

        Dim Decod_w_Subtone As Boolean
        Dim Decod_w_SubtoneTurnOff As Boolean
        Dim AutoReset As Boolean
        Dim MonTrip As Boolean
        Dim MuteEnab As Boolean
        Dim GateGuard As Boolean
        Dim GateMethod As Byte
        Dim Tone1 As Single
        Dim Duration1 As Byte
        Dim Tone2 As Single
        Dim Duration2 As Byte
        Dim ToneAll As Integer

        Dim Sec_Tone1 As Single
        Dim Sec_Duration1 As Byte
        Dim Sec_Tone2 As Single
        Dim Sec_Duration2 As Byte

        Dim DurationAll As Byte
        Dim TX_Tone1 As Integer
        Dim TX_Duration1 As Byte
        Dim TX_Tone2 As Integer
        Dim TX_Duration2 As Byte
        Dim DecodeTableNumber As Byte
        Dim Sec_DecodeTableNumber As Byte

    End Structure

    ''' <summary>
    ''' List holds 11 bytes (0 to 10) once Initialize runs; ListLen is kept separately from the
    ''' array length.
    ''' </summary>
    Structure t_ScanInfo
        Dim ResDel As Single
        Dim ResDelAftTx As Single
        Dim ChanLockout As Boolean
        Dim LastActChnBep As Boolean
        Dim PrioScanEna As Boolean
        Dim PrioScanLookTime As Single
        Dim PrioBeeps As Boolean
        Dim JumpToPrioPtt As Boolean
        <VBFixedArray(10)> Dim List() As Byte
        Dim ListLen As Byte
        Dim Scan_Flag As Byte
        Public Sub Initialize()
            ReDim List(0 To 10)
        End Sub
    End Structure

    ''' <summary>
    ''' Initialize gives DTMFSelData 11 bytes; DTMF_Sel_NumDigits is stored apart from the array
    ''' size.
    ''' </summary>
    Structure t_EncodeInfo
        Dim InbandEncodeMode As Byte
        Dim Tone1 As Integer
        Dim Duration1 As Byte
        Dim Tone2 As Integer
        Dim Duration2 As Byte
        Dim TwoToneTable As Byte
        Dim DTMF_Sel_NumDigits As Byte
        <VBFixedArray(10)> Dim DTMFSelData() As Byte
        Public Sub Initialize()
            ReDim DTMFSelData(0 To 10)
        End Sub
    End Structure
    'DTMF
    Structure t_DTMFSignal
        ''' <summary>
        ''' The two tables start with no size; t_Radio.Initialize makes DTMFLen 6 by 5 and DTMFData
        ''' 6 by 21 elements.
        ''' </summary>
        Dim DtmfDel As Byte
        Dim DtmfOn As Byte
        Dim DtmfOff As Byte
        'MobAccCode
        Dim DTMFLen(,) As Integer
        Dim DTMFData(,) As Single
    End Structure

    ' IDCode
    Structure t_IDSignal
        ''' <summary>
        ''' Initialize gives IDCODE 16 entries (0 to 15).
        ''' </summary>
        Dim IDCODE() As Single
        Dim IDDelay As Byte
        Dim IDDuration As Byte

        'MobAccCode
        Dim IDCodeLen(,) As Integer
        Dim IDCodeData(,) As Byte
        Public Sub Initialize()
            ReDim IDCODE(0 To 15)

        End Sub
    End Structure

    Structure t_Hidden

        ' hidden data
        Dim FINGER As String    ' offset 0x78A, length = 30  (zero based)
        Dim EEDLFW As Integer    ' offset 0xBA3, length = 1, 7-bit ASCII field, first character
        Dim Password As String    ' offset 0xBA8, length = 6, 7-bit ASCII field

    End Structure

    ' This Structure is for User Preferences
    Structure t_UserPrefs

        ' Programmable Card Parameters
        Dim TurnOnVol As Byte '     EETOV       = 0x764, length = 1, integer field
        Dim InactivityTime As Byte '    EEINACT    30 minute mobations
        Dim TurnOffToneDel As Byte '    EETOF'Turn Off Tone Delay

        Dim CBVFB As Boolean
        Dim WALERTB As Boolean
        Dim WXSCAN As Boolean
        Dim DESBEEP As Boolean
        Dim NOBEEP As Boolean
        Dim ResetToneEn As Boolean
        Dim ITOFB As Boolean
        Dim CHAN1 As Boolean
        Dim PTTProgEn As Boolean
        Dim ManagerLockOut As Boolean
        Dim CallToneTyp As Byte
        Dim BeepVol As Byte
        Dim EETot As Byte
        Dim WXCHAN As Byte
        Dim WCHANENB As Boolean
        Dim CSCANENB As Boolean
        Dim Zbutton As Byte
        Dim FixSidetoneVol As Boolean
        Dim SidetoneVolume As Byte
        Dim TwoToneEnStartDel As Byte
        Dim ManagerLO As Boolean
        Dim EFlag0 As Byte
        Dim EFlag1 As Byte
        Dim EFlag2 As Byte
        Dim EFlag3 As Byte
        Dim EFlag4 As Byte
        Dim ListenIn As Boolean
        Dim Paging As Boolean
        Dim smode2 As Boolean
        Dim smode1 As Boolean
        Dim smode0 As Boolean
        Dim SMODE As Byte
        Dim TXBEEPENA As Boolean
        Dim RXBEEPENA As Boolean
        Dim EXT12V As Boolean
        Dim AUTOTURNOFF As Boolean
        Dim CALLTONE As Boolean
        Dim CALLTONELevel As Boolean
        Dim FixedMicGain As Byte
        Dim CALLTONEDuration As Byte
        Dim MicGain As Boolean
        Dim ProgVol As Byte
        Dim ChnlLim As Byte
        Dim EECust As String
        Dim ResetTime As Byte
        Dim Retries As Byte
        Dim ListenInTime As Byte
        Dim NumInp As Byte                  '9200
        Dim Inp_Msgs As Byte
        'messages
        Dim Msg_Recorded As Byte
        Dim Msg_Recorded2 As Byte
        Dim Msg_Recorded3 As Byte
        Dim Msg_Recorded4 As Byte
        Dim SuppressMsg As Boolean          ''9200
        Dim PS_Time As Boolean
        Dim AppPwrBattMsg As Boolean
        Dim EnLocationMsg As Boolean
        Dim EnEscalateChan As Boolean
        Dim EPFAFB As Boolean
        Dim LBFAFB As Boolean
        Dim DelBeforeBeep As Byte



        ' End QUARINOR-PCPS_3 -- Programmable Parameters
    End Structure

    ''' <summary>
    ''' Each of the five messages has a Recorded flag and an Enabled flag, declared in the same
    ''' order in both groups.
    ''' </summary>
    Structure t_MessageData
        Dim GreetingMessageRecorded As Boolean
        Dim IdMessageRecorded As Boolean
        Dim SensorOnMessageRecorded As Boolean
        Dim SensorOffMessageRecorded As Boolean
        Dim PowerFailMessageRecorded As Boolean

        Dim GreetingMessageEnabled As Boolean
        Dim IdMessageEnabled As Boolean
        Dim SensorOnMessageEnabled As Boolean
        Dim SensorOffMessageEnabled As Boolean
        Dim PowerFailMessageEnabled As Boolean

    End Structure
    ''' <summary>
    ''' t_Radio.Initialize makes the first three tables 6 by 14 and the next four 5 by 14, and
    ''' EscMsgOn 5 entries.
    ''' </summary>
    Structure t_MessageRepeatData
        Dim RepeatPhrase(,) As Byte
        Dim RepeatMsg(,) As Byte
        Dim TimeBetweenMsg(,) As Byte
        Dim Hold_Off(,) As Byte
        Dim Hold_Off_FB(,) As Byte
        Dim Latch_Opt_FB(,) As Byte
        Dim PressNHoldRes(,) As Boolean
        Dim EscMsgOn() As Byte
    End Structure
    ''' <summary>
    ''' The arrays are sized only by t_Radio.Initialize, each with 11 entries (0 to 10).
    ''' </summary>
    Structure t_NXDNPrefs
        Dim NXDN_Flag0 As Byte
        Dim NXDN_CD_Mode As Byte
        Dim CallType() As Byte
        Dim SQType() As Byte
        Dim SUID As Integer
        Dim RXRAN() As Long
        Dim TXRAN() As Long
        Dim RXGroupVoice() As Long
        Dim DigitalPrimary() As Long
        Dim DigitalSecondary() As Long
        Dim DestID() As Integer
    End Structure


    ' This Structure is read only Parameters
    Structure t_ReadOnlys

        Dim ALGNFREQ As Long    ' offset = 0x762, length = 2, integer field
        Dim RMODEL As Long  ' offset 0xB73, length = 2, red field units
        Dim SERIALN As String       ' Radio Serial Number
        Dim FCCID As String              '*2*
        Dim Board_SERIALN As String       ' Board Serial Number
        Dim EEDOMYR As Byte    ' offset 0xB70, length = 1, BCD data
        Dim EEDOMWK As Byte     ' offset 0xB71, length = 1, BCD data 
        Dim EERADMOD As Byte       'radio type ID: CPS_EERADMOD equ 0bh; offset 0xB6F, length = 1
        Dim RADFRQL As Long     ' offset = 0x0B6C, length = 2, red field units
        Dim RADFRQH As Long ' offset 0xB6E, length = 2, red field units

    End Structure

    ''' <summary>
    ''' All fields are single bytes, so a whole set can be copied by plain assignment, as with
    ''' currAlignmentData and RestoreAlignmentData.
    ''' </summary>
    Structure t_Alignments
        Dim FREF1 As Byte
        Dim WVDEV As Byte
        Dim WVQCDEV As Byte
        Dim NVDEV As Byte
        Dim NVQCDEV As Byte
        Dim WQCDEV As Byte
        Dim NQCDEV As Byte
        Dim WDTMFDEV As Byte
        Dim NDTMFDEV As Byte
        Dim PWRL As Byte
        Dim PWRLSLP1 As Byte
        Dim PWRLSLP2 As Byte
        Dim WSQSET As Byte
        Dim NSQSET As Byte
        Dim MODSLP1 As Byte
        Dim MODSLP2 As Byte
        Dim BALSLP1 As Byte
        Dim BALSLP2 As Byte
        Dim SQHYST As Byte
        Dim BATLOW As Byte
        Dim PSOFF As Byte
        Dim WVDEVSLP As Byte
        Dim NVDEVSLP As Byte
        Dim WQCDEVSLP As Byte
        Dim NQCDEVSLP As Byte
    End Structure

    ''' <summary>
    ''' Holds one channel's settings as text and flags; none of the helpers in this module fill or
    ''' read it.
    ''' </summary>
    Structure t_ConvChnl
        Dim TableFreq As Integer
        Dim RxFreq As Integer
        Dim TxFreq As Integer
        Dim RxSCC As String
        Dim TxSCC As String
        Dim QCEncodePol As Boolean
        Dim QCDecodePol As Boolean
        Dim NarrowMode As String
        Dim SqTight As Byte
        Dim TXPwr As Boolean
        Dim TwoToneEnc As Boolean
        Dim DecodeInfo As String
        Dim DecodeAllCall As String
        Dim DecodeGroupCall As String
        Dim RingTone As String
        Dim Xpond As String
        Dim Decod_w_Subtone As String
        Dim MonTrip As String
        Dim SQ_Chan_Sel As String
        Dim AutoReset As String
        Dim EncodeInfo As String
        Dim TxEnableBeep As Boolean
        Dim RXBEEPENA As Boolean
        Dim BusyChanTXInhibit As Boolean
        Dim MonitorLO As Boolean
        Dim EncodeANIonPTT As String
        Dim ScanResumeDelEN As Boolean
    End Structure

    Structure IniDataStructure
        Dim CurrFingerCode As String
        Dim ModelName As String
    End Structure

    ''' <summary>
    ''' VBFixedString and MarshalAs fix FileID at 10 characters, so VB file I/O pads or cuts it to
    ''' that length and the fields after it keep fixed positions.
    ''' </summary>
    Structure AudioDataType
        '000 - ID_DATA ID_DATA ID_Data
        <VBFixedString(10), Runtime.InteropServices.MarshalAs(Runtime.InteropServices.UnmanagedType.ByValTStr, sizeconst:=10)> Public FileID As String '10
        Dim MessagesRecorded As Byte

        Dim MessagesEnabled As Byte

        Dim BufLen As Integer ' 18
        ''' <summary>
        ''' VBFixedArray(524300) is an upper bound, giving 524301 bytes in VB file I/O. In memory
        ''' Buf stays Nothing until it is allocated.
        ''' </summary>
        <VBFixedArray(524300)> Dim Buf() As Byte ' 22
    End Structure
    ''' <summary>
    ''' This is the single shared audio record; being a structure, copying it into a local copies
    ''' FileID and the counters but shares Buf.
    ''' </summary>
    Public AudioData As AudioDataType

    ' change over time to IniDataStructure.
    ' Variable names should be exactly 
    ' the same as in FingerEEPROM

    Public Function strToFreq(ByVal inFreq As String) As Long
        ' Encodes a MHz string as a channel code. A frequency on the wide grid gets the plain wide
        ' code; one only on the narrow grid gets the narrow code with &H8000 set; anything else
        ' returns 0.
        Dim freqHz As Double
        Dim Narrowchan As Long
        Dim Widechan As Long
        Dim narrowOffsetHz As Long
        Dim wideOffsetHz As Long
        strToFreq = 0
        ' Val gives 0 for an empty, zero or non-numeric string, so each of these returns code 0.
        If Val(inFreq) = 0 Then
            Exit Function
        End If
        If VHFmodel Then
            freqHz = Val(inFreq) * 1000000.0#

            ' On VHF the narrow grid is 3125 Hz and the wide grid 2500 Hz; each division gives the
            ' nearest channel number on its grid.
            Narrowchan = (freqHz + 1562.5) \ 3125 'add half a step
            Widechan = (freqHz + 1250) \ 2500 'add half a step


            ' narrowOffsetHz and wideOffsetHz are the distance in Hz from the nearest grid point. They
            ' are Long, so floating-point error under half a hertz rounds to 0 and still counts as
            ' on-grid.
            narrowOffsetHz = Math.Abs(freqHz - (Narrowchan * 3125))
            wideOffsetHz = Math.Abs(freqHz - (Widechan * 2500))
            ' Wide is tested first, so a frequency on both grids is coded wide. Example: "150.0"
            ' is 60000 wide steps, so the code is 60000 - 47616 = 12384.
            If wideOffsetHz = 0 Then  'wide mode
                strToFreq = CInt(inFreq * 400) - 47616
            Else
                If narrowOffsetHz = 0 Then 'narrow mode
                    ' Example: "150.003125" is 625 Hz from the wide grid but exactly on the narrow
                    ' one; 150.003125 * 320 = 48001, and 48001 - 30000 = 18001, Or &H8000 gives
                    ' 50769.
                    strToFreq = (CInt(inFreq * 320) - 30000) Or &H8000
                End If
            End If
        Else


            freqHz = Val(inFreq) * 1000000.0#

            Narrowchan = (freqHz + 1562.5) \ 3125 'add half a step
            ' On UHF the wide grid is 6250 Hz, while the narrow grid stays at 3125 Hz.
            Widechan = (freqHz + 3125) \ 6250 'add half a step

            narrowOffsetHz = Math.Abs(freqHz - (Narrowchan * 3125))
            wideOffsetHz = Math.Abs(freqHz - (Widechan * 6250))
            If wideOffsetHz = 0 Then  'wide mode
                ' Example: "450.0" gives 450 * 160 = 72000, and 72000 - 47616 = 24384.
                strToFreq = CInt(inFreq * 160) - 47616
            Else
                If narrowOffsetHz = 0 Then 'narrow mode
                    ' Example: "450.003125" is off the 6250 Hz grid; 450.003125 * 320 = 144001,
                    ' and 144001 - 125000 = 19001, Or &H8000 gives 51769.
                    strToFreq = (CInt(inFreq * 320) - 125000) Or &H8000
                End If
            End If
        End If


    End Function

    ''' <summary>
    ''' Always applies the wide formula and never checks the &amp;H8000 narrow bit. It returns ""
    ''' for 0 or negative input and otherwise six decimal places.
    ''' </summary>
    Public Function freqToStrRange(ByVal inFreq As Long) As String
        Dim freqMHz As Double
        If inFreq <= 0 Then
            freqToStrRange = ""
            Exit Function
        End If
        If VHFmodel Then
            ' Example: 12384 gives (12384 + 47616) * 0.0025 = 150.000000.
            freqMHz = (inFreq + 47616) * 0.0025
        Else
            freqMHz = (inFreq + 47616) * 0.00625
        End If
        freqToStrRange = FormatNumber(freqMHz, 6)
    End Function


    ''' <summary>
    ''' Reverses strToFreq: the &amp;H8000 bit selects the narrow formula and is masked off first.
    ''' Zero or negative codes give an empty string.
    ''' </summary>
    Public Function freqToStr(ByVal inFreq As Long) As String
        Dim freqMHz As Double
        Dim narrow As Boolean
        Dim freqCode As Double

        narrow = False
        freqToStr = ""
        If inFreq <= 0 Then
            Exit Function
        End If
        narrow = (inFreq And &H8000) <> 0 ' is it narrow?
        If narrow = True Then
            freqCode = inFreq And &H7FFF
        Else
            freqCode = inFreq
        End If
        If VHFmodel Then
            If narrow = True Then 'Narrow
                ' Example: 50769 has &H8000 set, leaving 18001; (18001 + 30000) * 0.003125 =
                ' 150.003125, which round-trips the strToFreq example.
                freqMHz = (freqCode + 30000) * 0.003125
            Else 'Wide
                freqMHz = (freqCode + 47616) * 0.0025
            End If
        Else
            If narrow = True Then 'Narrow
                freqMHz = (freqCode + 125000) * 0.003125
            Else 'Wide
                ' Example: 24384 gives (24384 + 47616) * 0.00625 = 450.000000.
                freqMHz = (freqCode + 47616) * 0.00625
            End If
        End If
        freqToStr = FormatNumber(freqMHz, 6)
    End Function


    ''' <summary>
    ''' Finds the QCTable position whose entry ends in this code's low 9 bits, written as three
    ''' octal digits. The search covers only indices 52 to 155, and a miss returns 0.
    ''' </summary>
    Public Function DQCIndexFromCode(ByVal code As Integer) As Short
        Dim i As Integer
        ' Example: 611 And 511 = 99, which is octal 143, so the entry that matches is the one
        ' ending in "143".
        code = (code And 511) ' get last 9 bits of DQC code
        For i = 52 To 155
            ' Convert.ToInt32 with base 8 reads the trimmed last three characters as octal; text
            ' that is not octal makes it throw instead of failing to match.
            If Convert.ToInt32(Trim(Right(RadioData.QCTable(i), 3)), 8) = code Then ' strip off decimal code and convert back to decimal
                DQCIndexFromCode = i
                Exit Function
            End If
        Next i
        MsgBox("DQC code not found in standard list.  Will be set to 'None'!")
        DQCIndexFromCode = 0 'none
    End Function

    ' convert binary coded decimal to binary!
    Public Function BcdToBin(ByVal x As Byte) As Byte
        ' Example: &H25 (37) gives 2 * 10 + 5 = 25. This is valid only when both nibbles are 0 to
        ' 9.
        BcdToBin = CByte((x \ 16) * 10 + (x Mod 16))
    End Function

    ' convert binary to binary coded decimal 
    Public Function BinToBcd(ByVal x As Byte) As Byte
        ' Example: 25 gives 2 * 16 + 5 = 37 (&H25). Inputs 0 to 99 give valid BCD.
        BinToBcd = CByte((x \ 10) * 16 + (x Mod 10))
    End Function

    ''' <summary>
    ''' Returns the table position of the frequency stored in ChanStruct row Index and sets the
    ''' global TblNumb from FreqTable and BWTable at that position. A value missing from the table
    ''' maps to position 0.
    ''' </summary>
    Public Function ChkTableFreq(ByVal Index As Integer) As Integer
        Dim channelTag As String = ""
        Dim i As Integer
        Dim channelNumber As String = ""
        Dim bcdChannelText As String = ""
        ' Both bytes are turned from BCD into two-digit text and joined. Example: &H01 and &H25
        ' give "0125", which Val reads as 125.
        bcdChannelText = Format(BcdToBin(RadioData.ChanStruct(Index, 0)), "00") & Format(BcdToBin(RadioData.ChanStruct(Index, 1)), "00")
        If VHFmodel Then
            For i = 0 To (VHF_Freq_Table.Count - 1)
                If Val(bcdChannelText) = VHF_Freq_Table(i) Then
                    Exit For
                End If
            Next
            ' When no match breaks the loop, the For counter ends one past the last index (equal
            ' to Count), which is how a miss is detected.
            If i > (VHF_Freq_Table.Count - 1) Then
                MsgBox("Programmed Table Frequency is out of range. Table frequency is being changed.", MsgBoxStyle.OkOnly, "Table Number Error!")
                i = 0
            End If
        Else
            For i = 0 To (UHF_Freq_Table.Count - 1)
                If Val(bcdChannelText) = UHF_Freq_Table(i) Then
                    Exit For
                End If
            Next
            If i > (UHF_Freq_Table.Count - 1) Then
                MsgBox("Programmed Table Frequency is out of range. Table frequency is being changed.", MsgBoxStyle.OkOnly, "Table Number Error!")
                i = 0
            End If
        End If
        ' The call's result is overwritten at once; TblNumb ends as channelNumber joined to
        ' channelTag after the call.
        TblNumb = FrmMain.dot_star_tag(RadioData.FreqTable(i), RadioData.BWTable(i), channelNumber, channelTag)
        TblNumb = channelNumber & channelTag

        ' This repeats the same search with the same value, and the returned position comes from
        ' this pass.
        If VHFmodel Then
            For i = 0 To (VHF_Freq_Table.Count - 1)
                If Val(bcdChannelText) = VHF_Freq_Table(i) Then
                    Exit For
                End If
            Next
            If i > (VHF_Freq_Table.Count - 1) Then
                MsgBox("Programmed Table Frequency is out of range. Table frequency is being changed.", MsgBoxStyle.OkOnly, "Table Number Error!")
                i = 0
            End If
        Else
            For i = 0 To (UHF_Freq_Table.Count - 1)
                If Val(bcdChannelText) = UHF_Freq_Table(i) Then
                    Exit For
                End If
            Next
            If i > (UHF_Freq_Table.Count - 1) Then
                MsgBox("Programmed Table Frequency is out of range. Table frequency is being changed.", MsgBoxStyle.OkOnly, "Table Number Error!")
                i = 0
            End If
        End If
        Return i
    End Function

    ''' <summary>
    ''' Returns the table position of the value Index. It returns 0 after a message
    ''' box when the value is absent from the active table.
    ''' </summary>
    Public Function TableFreqIndex(ByVal Index As Integer) As Integer
        ' With an empty table the loop never runs, i stays 0, and 0 > -1 still counts as a miss.
        Dim i As Integer
        If VHFmodel Then
            For i = 0 To (VHF_Freq_Table.Count - 1)
                If Index = VHF_Freq_Table(i) Then
                    Exit For
                End If
            Next
            If i > (VHF_Freq_Table.Count - 1) Then
                MsgBox("Programmed Table Frequency is out of range. Table frequency is being changed.", MsgBoxStyle.OkOnly, "Table Number Error!")
                i = 0
            End If
        Else
            For i = 0 To (UHF_Freq_Table.Count - 1)
                If Index = UHF_Freq_Table(i) Then
                    Exit For
                End If
            Next
            If i > (UHF_Freq_Table.Count - 1) Then
                MsgBox("Programmed Table Frequency is out of range. Table frequency is being changed.", MsgBoxStyle.OkOnly, "Table Number Error!")
                i = 0
            End If
        End If
        Return i
    End Function

    ''' <summary>
    ''' Index is only read, despite ByRef. Column 1 of the row must hold BCD 1 or more; BCD 0 gives
    ''' -1, which CByte cannot convert.
    ''' </summary>
    Public Function TableFreqStrOLD(ByRef Index As Integer) As String
        Dim tableIndex As Byte
        ' Example: &H05 reads as 5, so FreqTable(4) is formatted.
        tableIndex = CByte(BcdToBin(RadioData.ChanStruct(Index, 1)) - 1)
        Return FormatFreq(RadioData.FreqTable(tableIndex))
    End Function

    ''' <summary>
    ''' Both model families format the same way, to five decimal places.
    ''' </summary>
    Public Function FormatFreq(ByVal freq As Double) As String
        If VHFmodel Then
            FormatFreq = FormatNumber(Str(freq), 5)
        Else
            FormatFreq = FormatNumber(Str(freq), 5)
        End If
    End Function

    ''' <summary>
    ''' Reads a keypad string as base 16, where each character's position in "0123456789*#ABCD" is
    ''' its digit value. A character outside that set adds -1 in its place.
    ''' </summary>
    Public Function str2num(ByVal hexn As String) As Integer
        Dim i As Integer
        Dim num As Integer
        num = 0
        For i = 1 To Len(hexn)
            ' Example: "1*" gives 1 * 16 + 10 = 26, since "*" is at position 10 and "#" at 11.
            num = num * 16 + (InStr("0123456789*#ABCD", Mid(hexn, i, 1)) - 1)
        Next i
        str2num = num
    End Function

    ''' <summary>
    ''' Reads a hex string the same way as str2num, but with digits A to F, and returns the Integer
    ''' boxed as Object.
    ''' </summary>
    Public Function hex2num(ByVal hexn As String) As Object
        Dim i As Integer
        Dim num As Integer
        num = 0
        For i = 1 To Len(hexn)
            ' Example: "1F" gives 1 * 16 + 15 = 31. Eight digits starting at 8 or above overflow
            ' Integer.
            num = num * 16 + (InStr("0123456789ABCDEF", Mid(hexn, i, 1)) - 1)
        Next i
        hex2num = num
    End Function

    ''' <summary>
    ''' Maps True to "Narrow", matching the sense of the &amp;H8000 flag in freqToStr; var is not
    ''' changed.
    ''' </summary>
    Public Function BoolWideNarrow(ByRef var As Boolean) As String
        BoolWideNarrow = IIf(var = True, "Narrow", "Wide")
    End Function

End Module

Namespace My.Resources
    
    ''' <summary>
    '''   A strongly-typed resource class, for looking up localized strings, etc.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0"), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(), _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        ''' <summary>
        ''' Created on the first read of ResourceManager and then reused for every lookup.
        ''' </summary>
        Private resourceMan As Global.System.Resources.ResourceManager

        ''' <summary>
        ''' Stays Nothing unless Culture is set, in which case lookups use the thread's current UI
        ''' culture.
        ''' </summary>
        Private resourceCulture As Global.System.Globalization.CultureInfo

        '''<summary>
        '''   Returns the cached ResourceManager instance used by this class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    ' The base name is the root namespace plus ".Resources", and resources are
                    ' read from this assembly.
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("FENMERIA.Resources", GetType(Resources).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property

        '''<summary>
        '''   Overrides the current thread's CurrentUICulture property for all
        '''   resource lookups using this strongly typed resource class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set(ByVal value As Global.System.Globalization.CultureInfo)
                resourceCulture = value
            End Set
        End Property
    End Module
End Namespace

Namespace My

    ' This class allows you to handle specific events on the settings class:
    '  The SettingChanging event is raised before a setting's value is changed.
    '  The PropertyChanged event is raised after a setting's value is changed.
    '  The SettingsLoaded event is raised after the setting values are loaded.
    '  The SettingsSaving event is raised before the setting values are saved.
    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "12.0.0.0"), _
     Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        ''' <summary>
        ''' ApplicationSettingsBase.Synchronized wraps the one instance so that its property access
        ''' is synchronized across threads.
        ''' </summary>
        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings), MySettings)

#Region "My.Settings Auto-Save Functionality"
#If _MyType = "WindowsForms" Then
        ''' <summary>
        ''' Records whether the shutdown handler is hooked, so it is added only once per process.
        ''' </summary>
        Private Shared addedHandler As Boolean

        Private Shared addedHandlerLockObject As New Object

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Private Shared Sub AutoSaveSettings(ByVal sender As Global.System.Object, ByVal e As Global.System.EventArgs)
            ' Saves only when the application's save-on-exit option is on; otherwise changes made
            ' at run time are discarded at shutdown.
            If My.Application.SaveMySettingsOnExit Then
                My.Settings.Save()
            End If
        End Sub
#End If
#End Region

        Public Shared ReadOnly Property [Default]() As MySettings
            Get

#If _MyType = "WindowsForms" Then
                   ' The flag is checked once without the lock for speed and again inside it, so
                   ' that two threads reading Default together cannot both add the handler.
                   If Not addedHandler Then
                        SyncLock addedHandlerLockObject
                            If Not addedHandler Then
                                AddHandler My.Application.Shutdown, AddressOf AutoSaveSettings
                                addedHandler = True
                            End If
                        End SyncLock
                    End If
#End If
                Return defaultInstance
            End Get
        End Property
    End Class
End Namespace

Namespace My
    
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()>  _
    Friend Module MySettingsProperty
        
        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")>  _
        Friend ReadOnly Property Settings() As Global.FENMERIA.My.MySettings
            Get
                ' Every read of My.Settings goes through Default, so the first read also hooks the
                ' shutdown save.
                Return Global.FENMERIA.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
