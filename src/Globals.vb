''' <summary>
''' Holds the program's shared state as one module whose public members any code in the project
''' reaches without qualification. It contains build-time constants, flags describing the selected
''' radio's model and features, serial-link buffers and command codes, lookup tables, and record
''' structures for radio image files. No logic runs here, so a value changes only when other code
''' assigns it and every reader sees the last write. Field initializers run once, before the
''' module's fields are first used, and they allocate the arrays and dialogs. Several names appear
''' both here and as structure fields; these are separate storage, and values must be copied between
''' them by assignment.
''' </summary>
Module Globals
    
    
    ''' <summary>
    ''' Because this is a Const, the compiler fixes any branch tested on it at build time, so
    ''' turning debugging on needs a rebuild.
    ''' </summary>
    Public Const MyDebug As Boolean = False

    ''' <summary>
    ''' The three record structures below each carry their own fwrev field, so assigning this
    ''' module-level value does not update them, and the reverse holds as well.
    ''' </summary>
    Public fwrev As Single

    Public Const MAX_SCANNED_SYSTEMS As Short = 10

    Public ProgramAll As Boolean = False
    Public strarg As String = ""

    ''' <summary>
    ''' Typed Object because it has no As clause. This folder ends in QUARINOR_PCPS, while MyPath below
    ''' ends in "QUARINOR Programmer", so the two name different folders.
    ''' </summary>
    Public AppPath = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\QUARINOR_PCPS"
    ''' <summary>
    ''' Wide is 0, so an Integer that was never assigned already reads as Wide.
    ''' </summary>
    Public Const Narrow As Integer = 1
    Public Const Wide As Integer = 0


    Public DoAutoRead As Boolean = False
    Public TerminalWinVis As Boolean = True

    ''' <summary>
    ''' The bounds are inclusive, so For i = START_OF_DATA To END_OF_DATA visits 512 positions, 0
    ''' through 511.
    ''' </summary>
    Public Const START_OF_DATA As Integer = 0
    Public Const END_OF_DATA As Integer = 511

    ''' <summary>
    ''' 51 is the index of the last "QC" entry, "51 QC 254.1", in QC_DQC_Table, so DQC entries start
    ''' at index 52.
    ''' </summary>
    Public Const LAST_CTCSS_QC_CODE As Integer = 51
    ''' <summary>
    ''' QC_DQC_Table holds 52 QC entries and 104 DQC entries, 156 in total (indices 0 to 155), which
    ''' matches this value.
    ''' </summary>
    Public Const LAST_CTCSS_QC_DQC_CODE As Integer = 156

    Public DigitalAudioEn As Boolean = True
    Public USBComPort As Short = 0 ' No USB port detected when 0
    Public CurrFingerCode As String
    Public ProgCfg As Byte
    Public ComSpeed As Integer
    Public iniCfg1 As Byte
    Public iniCfg2 As Byte
    Public Structure IniDataType
        ''' <summary>
        ''' This field is Integer while the module-level CurrComPort is Short, so copying a port
        ''' number above 32767 from here into the global would overflow.
        ''' </summary>
        Public CurrComPort As Integer
        Public CurrFingerCode As String
        Public ModelName As String
        Public ComSpeed As Integer
        Public iniCfg1 As Byte
        Public iniCfg2 As Byte
    End Structure

    Public Reading As Boolean = False
    Public Read_Radio As Boolean = False

    Public WavFileLocation As String = ""
    Public SNDFileLocation As String = ""
    ''' <summary>
    ''' VBFixedString and VBFixedArray give the fixed record layout that the VB file I/O functions
    ''' read and write. VBFixedArray(12) means bounds 0 to 12, which is 13 bytes, and Buf spans 1024
    ''' bytes. The array fields stay Nothing until they are allocated.
    ''' </summary>
    Public Structure Radio2DataType
        <VBFixedString(10), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=10)> Public FileID As String
        <VBFixedString(25), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=25)> Public ModelName As String
        Public fwrev As Single
        <VBFixedArray(12)> Public Future() As Byte
        ''' <summary>
        ''' A Short can describe lengths up to 32767, which covers the 1024-byte Buf here.
        ''' </summary>
        Public BufLen As Short

        <VBFixedArray(1023)> Public Buf() As Byte
    End Structure

    Public Structure Radio3DataType
        <VBFixedString(10), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=10)> Public FileID As String
        <VBFixedString(18), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=18)> Public ModelName As String
        Public fwrev As Single
        <VBFixedArray(12)> Public Future() As Byte
        ''' <summary>
        ''' Buf here has 65537 elements (0 to 65536), more than a Short can count, so this length is
        ''' an Integer.
        ''' </summary>
        Public BufLen As Integer
        <VBFixedArray(65536)> Public Buf() As Byte
    End Structure

    ''' <summary>
    ''' Many fields share names with module-level flags such as FamilyType, PWR_adj, Compand and
    ''' ProcType. They are separate storage, so a module flag changes only when it is assigned from
    ''' an item.
    ''' </summary>
    Public Structure RadioListItemType
        <VBFixedString(18), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=18)> Public DefNamePref As Char()
        <VBFixedString(18), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=18)> Public Name As Char()
        Public fwrev As Single

        Public DropDownPos As Short
        Public ID_Num As Short
        Public ModelInfo As Short
        Public Band As Short
        Public MaxChan As Short
        Public NFreqTable As Short
        Public EepromBytes As Integer
        Public MemMapId As Short
        Public FamilyType As Byte
        Public PWR_adj As Byte
        Public Compand As Byte
        Public ProcType As Byte
        Public Base As Boolean
        Public DTMF_Enc As Boolean
        Public SelCall_Enc As Boolean
        Public TwoTone_Enc As Boolean
        Public TwoTone_Dec As Boolean
        Public ListenInEnab As Boolean
        Public CallBox As Boolean
        Public ScanChan As Boolean
        Public Zfixed As Boolean
        Public NChanfixed As Boolean
        Public Messages As Boolean
        Public NRB_Series As Boolean
        Public R_Series As Boolean
        Public MURS As Boolean
        Public AutoOn As Boolean
        Public SevenSerEn As Boolean
        Public WidebandEn As Boolean
        Public NetworkReady As Boolean
    End Structure

    ''' <summary>
    ''' Each entry equals its position plus one, so index 0 holds 1 and index 26 holds 27. The table
    ''' has 27 entries.
    ''' </summary>
    Public VHF_Freq_Table() As Byte = {1, 2, 3, 4, 5, _
        6, 7, 8, 9, 10, _
        11, 12, 13, 14, 15, _
        16, 17, 18, 19, 20, _
        21, 22, 23, 24, 25, _
        26, 27}
    ''' <summary>
    ''' This table has length 0, so any index into it throws IndexOutOfRangeException.
    ''' </summary>
    Public UHF_Freq_Table() As Byte = {}

    ''' <summary>
    ''' The five values are not in ascending order, so code must not assume a sorted search order.
    ''' </summary>
    Public MURS_Freq_Tbl() As Double = {154.6, 154.57, 151.82, 151.88, 151.94}

    ''' <summary>
    ''' Each entry equals its position plus one and runs from 1 to 22, one entry fewer than the VHF
    ''' table's count minus four.
    ''' </summary>
    Public UHF_GMRS_Freq_Table() As Byte = {1, 2, 3, 4, 5, _
        6, 7, 8, 9, 10, _
        11, 12, 13, 14, 15, _
        16, 17, 18, 19, 20, _
        21, 22}

    ''' <summary>
    ''' The two-digit prefix of each QC entry equals its array index, so sorting or inserting
    ''' entries would break that match. Tones from index 39 onward are not in ascending order, and
    ''' entries 00 and 44 are both "None".
    ''' </summary>
    Public QC_DQC_Table() As String = {"00 None", "01 QC 67", "02 QC 71.9", "03 QC 74.4", "04 QC 77.0", "05 QC 79.7", "06 QC 82.5", "07 QC 85.4", "08 QC 88.5", "09 QC 91.5", _
                "10 QC 94.8", "11 QC 97.4", "12 QC 100.0", "13 QC 103.5", "14 QC 107.2", "15 QC 110.9", "16 QC 114.8", "17 QC 118.8", "18 QC 123.0", "19 QC 127.3", _
                "20 QC 131.8", "21 QC 136.5", "22 QC 141.3", "23 QC 146.2", "24 QC 151.4", "25 QC 156.7", "26 QC 162.2", "27 QC 167.9", "28 QC 173.8", "29 QC 179.9", _
                "30 QC 186.2", "31 QC 192.8", "32 QC 203.5", "33 QC 210.7", "34 QC 218.1", "35 QC 225.7", "36 QC 233.6", "37 QC 241.8", "38 QC 250.3", "39 QC 69.4", _
                "40 QC 159.8", "41 QC 165.5", "42 QC 171.3", "43 QC 177.3", "44 None", "45 QC 183.5", "46 QC 189.9", "47 QC 196.6", "48 QC 199.5", "49 QC 206.5", _
                "50 QC 229.1", "51 QC 254.1", _
                "DQC 023", "DQC 025", "DQC 026", "DQC 031", "DQC 032", "DQC 036", "DQC 043", "DQC 047", "DQC 051", "DQC 053", _
                "DQC 054", "DQC 065", "DQC 071", "DQC 072", "DQC 073", "DQC 074", "DQC 114", "DQC 115", "DQC 116", "DQC 122", _
                "DQC 125", "DQC 131", "DQC 132", "DQC 134", "DQC 143", "DQC 145", "DQC 152", "DQC 155", "DQC 156", "DQC 162", _
                "DQC 165", "DQC 172", "DQC 174", "DQC 205", "DQC 212", "DQC 223", "DQC 225", "DQC 226", "DQC 243", "DQC 244", _
                "DQC 245", "DQC 246", "DQC 251", "DQC 252", "DQC 255", "DQC 261", "DQC 263", "DQC 265", "DQC 266", "DQC 271", _
                "DQC 274", "DQC 306", "DQC 311", "DQC 315", "DQC 325", "DQC 331", "DQC 332", "DQC 343", "DQC 346", "DQC 351", _
                "DQC 356", "DQC 364", "DQC 365", "DQC 371", "DQC 411", "DQC 412", "DQC 413", "DQC 423", "DQC 431", "DQC 432", _
                "DQC 445", "DQC 446", "DQC 452", "DQC 454", "DQC 455", "DQC 462", "DQC 464", "DQC 465", "DQC 466", "DQC 503", _
                "DQC 506", "DQC 516", "DQC 523", "DQC 532", "DQC 546", "DQC 565", "DQC 606", "DQC 612", "DQC 624", "DQC 627", _
                "DQC 631", "DQC 632", "DQC 645", "DQC 654", "DQC 662", "DQC 664", "DQC 703", "DQC 712", "DQC 723", "DQC 731", _
                "DQC 732", "DQC 734", "DQC 743", "DQC 754"}

    ''' <summary>
    ''' Each character's position is its index, so "*" is at 14 and "#" is at 15.
    ''' </summary>
    Public Const DTMFstr2 As String = "0123456789ABCD*#"
    ''' <summary>
    ''' IDstr4 is IDstr3 with "." added before "-".
    ''' </summary>
    Public Const IDstr3 As String = "0123456789-"
    Public Const IDstr4 As String = "0123456789.-"
    Public Const Tonestr As String = "123456789"
    ''' <summary>
    ''' The index of each character equals its hexadecimal value, so "C" is found at 12.
    ''' </summary>
    Public Const HEXstr As String = "0123456789ABCDEF"

    Public Const BD_PW As String = "wally"
    Public LastPW As String = ""
    Public PWPPassed As Boolean = False

    Public NXDN_fwrev As Short

    Public MemMapId As Short
    ''' <summary>
    ''' The values are not contiguous. Hex and decimal literals are mixed, so RQX456 (&amp;H12) is
    ''' 18 and RQX457 (&amp;H14) is 20, which places JMX446X (19) between them.
    ''' </summary>
    Public Const SST454 As Short = 1
    Public Const RTX454 As Short = 2
    Public Const JMX444 As Short = 3
    Public Const JMX141 As Short = 4
    Public Const SST444 As Short = 5
    Public Const SST444D As Short = 6
    Public Const JMX141D As Short = 7
    Public Const PBS446D As Short = 9
    Public Const JMX141X As Short = 14
    Public Const SST444X As Short = 15
    Public Const PBS446X As Short = 16
    Public Const RQX456 As Short = &H12
    Public Const RQX457 As Short = &H14
    Public Const JMX446X As Short = 19

    Public Const PBS446X2 As Short = 29
    Public Const PBS446X3 As Short = 31
    ''' <summary>
    ''' These two are Integer while the others are Short. Comparing them with the Short MemMapId
    ''' widens it, so equality still works.
    ''' </summary>
    Public Const RQT151_451 As Integer = 32
    Public Const RQTV3201 As Integer = 50

    Public Const JBS_PBS_37 As Short = 37
    Public Const RQX411RDA As Short = &H26 ' 38
    Public Const RQX411RDA_NX As Short = &H29  ' 41
    ''' <summary>
    ''' &amp;H38 is 56.
    ''' </summary>
    Public Const QUARINOR_RDA_56 As Short = &H38


    Public ModelName As String

    Public RadioType As Byte
    Public VHFmodel As Boolean
    Public RQAmodel As Boolean
    Public RCVRmodel As Boolean
    Public BC As Boolean
    Public CAN As Boolean

    Public CAN_GMRS As Boolean
    Public MURS As Boolean
    Public ETSI As Boolean
    Public PS As Boolean
    Public HiPwr As Boolean

    Public POSmodel As Boolean
    Public ExpandedModel As Boolean
    Public EscalatePlus As Boolean

    Public TwoToneEncode As Boolean
    Public DTMFEncode As Boolean
    Public SelCallEncode As Boolean
    Public NChanfixed As Boolean
    Public MessagesEN As Boolean

    Public Compand As Byte
    Public CompandEN As Boolean = True
    Public PWR_adj As Byte

    Public ProcStructure As Byte
    Public FamilyStructure As Byte
    Public N_Table_Freqs As Integer
    Public EepromBytes As Integer

    Public MaxChans As Integer
    Public ModelDescription As String
    Public Model As String

    Public ProcType As Byte
    Public FamilyType As Byte
    Public FileName As String
    Public freqset As Byte
    Public freqset_3 As Byte


    Public KD_F12 As Boolean
    Public KD_Shift As Boolean
    Public KD_Alt As Boolean


    Public CurrComPort As Short = 0
    Public Connected As Boolean = False
    ''' <summary>
    ''' VB array bounds are inclusive, so each buffer holds 1025 bytes, indices 0 to 1024.
    ''' </summary>
    Public inBuf(1024) As Byte
    Public outBuf(1024) As Byte

    Public Searching4Com As Boolean

    Public ByteBuffer2() As Byte
    Public AudioBuffer() As Byte

    Public Audio_File_Name As String
    Public MessageNumb As String
    Public AUD_Dnld_Time As Double
    Public SavingDotSnd As Boolean = False
    Public Const cmd_Write As String = "*02" 'NORMDIRWRITE
    Public Const cmd_Read As String = "*03"  'NORMDIRREAD
    Public Const cmd_Write_Flash As String = "*96"  'ExtFLASHDIRWRITE
    Public Const cmd_Read_Flash As String = "*97"  'ExtFLASHDIRREAD

    Public Const cmd_Read_NXDN_fwrev As String = "*67"

    ''' <summary>
    ''' Codes 4 to 6 have no name here.
    ''' </summary>
    Public Const Command_Nack As Integer = 0
    Public Const Command_Ack As Integer = 1
    Public Const Command_Read_PM As Integer = 2
    Public Const Command_Write_PM As Integer = 3
    Public Const Command_Write_CM As Integer = 7
    Public Const Command_Reset As Integer = 8
    Public Const Command_Read_ID As Integer = 9


    ''' <summary>
    ''' The bounds 176128 and 3 give 176129 × 4 = 704516 bytes, allocated when the module
    ''' initializes.
    ''' </summary>
    Public NXDN_Srec_image(176128, 3) As Byte

    Public Echo As String
    Public Echo2 As String
    Public Echo3 As String

    Public EndofSRecord As Integer

    ''' <summary>
    ''' The dialogs are single shared instances, so properties set on them, such as a filter or the
    ''' last chosen file, carry over to the next use.
    ''' </summary>
    Public open_HEXFileDialog As OpenFileDialog = New OpenFileDialog

    Public MyPath As String = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\" & "QUARINOR Programmer"

    Public ModelNumber As Byte = 0
    Public BaseStation As Boolean
    Public CallBox As Boolean
    Public R_Series As Boolean
    Public NRB_Series As Boolean
    Public AutoOn As Boolean

    Public comavail As Boolean

    ''' <summary>
    ''' The inclusive bound gives 257 slots, indices 0 to 256.
    ''' </summary>
    Public AvComPorts(256) As String

    Public TwoToneDecode As Boolean
    Public PQCDecodeEn As Boolean
    Public ScanChan As Boolean
    Public Zfixed As Boolean
    Public Companding As Boolean = False
    Public SevenSerEn As Boolean
    Public WidebandEn As Boolean

    Public Index As Integer

    Public TblNumb As String 'row

    Public chanselect As Short = 1
    Public PotSteps As Short = 255
    Public MyCancel As Boolean = False

    Public PassedString As String = ""
    Public NetworkReady As Boolean
    Public InBoot As Boolean = False
    Public CurrentOsVersion As String = ""
    Public OldValue As String
    Public AlignActiveFrame As String = ""

    Public NowTuning As Byte

    Public TXing As Boolean = False

    Public msgtext As String
    Public msgtitle As String


    Public UnitIDListLen As Byte
    Public GroupIDListLen As Byte
    Public StatusListLen As Byte

    Public MyLength As Integer

    Public Const NTABS5 As Integer = 7
    Public Const NTABS6 As Integer = 20
    Public NumofComs As Short

    Public openFileDialog1 As New OpenFileDialog()
    Public open_FW_FileDialog As New OpenFileDialog()
    Public SaveFileDialog1 As New SaveFileDialog()
    Public Const NoPwrSet As Short = 0
    Public Const HiLoPerChan As Short = 1
    Public Const NoCompand As Short = 0
    Public Const RadioCompand As Short = 1

    Public TempIniData As IniDataType

    ''' <summary>
    ''' The numbering does not follow the listing order: MOTGR8 is 1 and ATMEGA8 is 2.
    ''' </summary>
    Public Const ATMEGA8 As Short = 2
    Public Const MOTGR8 As Short = 1
    Public Const MOTAP16 As Short = 3
    Public Const KL25 As Short = 4
    Public Const KL27 As Short = 5

    ''' <summary>
    ''' These values match the Windows process priority class constants, for example
    ''' HIGH_PRIORITY_CLASS = &amp;H80.
    ''' </summary>
    Public Enum PRIORITY_CLASS As Integer
        NORMAL_PRIORITY_CLASS = &H20
        IDLE_PRIORITY_CLASS = &H40
        HIGH_PRIORITY_CLASS = &H80
        REALTIME_PRIORITY_CLASS = &H100
    End Enum

    ''' <summary>
    ''' Passed as SendCommandToRadio's wait, in seconds.
    ''' </summary>
    Public Enum DebugLevels As Integer
        Redundant = 6
    End Enum

    ''' <summary>
    ''' Each array in the structure is Nothing until allocated, and nothing here keeps their lengths
    ''' equal.
    ''' </summary>
    Public P_Data As Print_Data
    Public Structure Print_Data
        Public P_data() As String
        Public P_font() As Font
        Public P_brush() As Brush
        Public P_x() As Integer
        Public P_y() As Integer
    End Structure
End Module
