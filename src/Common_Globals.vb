' Holds the shared state and constants used by the radio table code: settings and radio data
' structures, PC command codes, character sets for input checks, band, compandor and processor
' codes, and one constant group per supported model. LoadRadioList copies each model group's
' description, firmware revision, names, slot index, radio-type byte and model code into the
' RadioList slot with the same index. RadioListSize fixes the upper bound of the array. RadioList
' is declared here but filled only by LoadRadioList.
Partial Module Common_Globals

Public IniData As Types.IniDataStructure

''' <summary>
''' The source and destination radios use different structure types from Types: RadioDataStructure
''' and Radio2DataStructure. SourceRadio2 has the same type as DestRadio.
''' </summary>
Public SourceRadio As Types.RadioDataStructure
Public DestRadio As Types.Radio2DataStructure

Public SourceRadio2 As Types.Radio2DataStructure

#Region "Constants"

#Region "Command Byte Value for PCCom Comand Structure"

	''' <summary>
	''' The Integer command codes here all fit in one byte (&amp;H0 to &amp;HFF), and cmd_Reset is
	''' zero.
	''' </summary>
	Public Const cmd_Reset As Integer = &H0
	Public Const cmd_Wrt_EE As Integer = &H2
	Public Const cmd_Rd_EE As Integer = &H3
	Public Const cmd_Upgrade_Firm As Integer = &H4
	Public Const cmd_Rd_Firm As Integer = &H6
	Public Const cmd_Rd_Model As Integer = &H7

	Public Const cmd_Dmp_EE_Term As Integer = &H47

	Public Const cmd_Adj_Voice_Dev As Integer = &H13
	Public Const cmd_Adj_CTCSS_Dev As Integer = &H14
	Public Const cmd_Adj_Low_Pwr As Integer = &H15
	''' <summary>
	''' Unlike its neighbours, cmd_Adj_RF_Freq is a String starting with an asterisk, as are
	''' cmd_Adj_Bal and the message and 2K-tone commands. These are text sequences, not single byte
	''' codes.
	''' </summary>
	Public Const cmd_Adj_RF_Freq As String = "*16"
	Public Const cmd_Adj_Pwr As Integer = &H17
	Public Const cmd_Adj_Bal As String = "*24"

	Public Const cmd_RCD_Msg As String = "*60"
	Public Const cmd_Play_Msg As String = "*61"
	''' <summary>
	''' The enable and disable forms differ only in the last character: 1 enables and 0 disables.
	''' </summary>
	Public Const cmd_En_2K_Tone As String = "*621"
	Public Const cmd_Dis_2K_Tone As String = "*620"

	Public Const cmd_Set_Chan As Integer = &H77
	Public Const cmd_Generate_DTMF As Integer = &H82
	Public Const cmd_EnDis_PTT As Integer = &H91

	Public Const cmd_Read_Pots As Integer = &H98
	Public Const cmd_Auto_Algn As Integer = &H99
	Public Const cmd_Save_Align As Integer = &HEA
	Public Const cmd_Cancel_Align As Integer = &HEB

	''' <summary>
	''' The flash commands take &amp;HFB to &amp;HFF, the top of the byte range, counting down from
	''' read to bulk erase.
	''' </summary>
	Public Const cmd_Rd_Flash As Integer = &HFF
	Public Const cmd_Wrt_Flash As Integer = &HFE

	Public Const cmd_Set_Addr_Flash As Integer = &HFD
	Public Const cmd_Calc_Checksum As Integer = &HFC
	Public Const cmd_Bulk_Erase As Integer = &HFB

#End Region

#Region "Tone Strings"

	''' <summary>
	''' Tonestr holds the digits 1 to 9 but not 0, so any membership test against it treats 0 as
	''' invalid.
	''' </summary>
	Public Const Tonestr As String = "123456789" 'Used to verify correct tone frequency is entered by user

#End Region
	Public Const IDstr As String = "0123456789" 'Used to verify correct ProdID is entered by user
	''' <summary>
	''' IDstr2 is IDstr plus the decimal point, so it also admits a fractional part.
	''' </summary>
	Public Const IDstr2 As String = "0123456789." 'Used to verify correct ProdID is entered by user

#Region "DTMF String"
	''' <summary>
	''' The 16 DTMF keypad symbols: digits first, then *, #, A, B, C and D.
	''' </summary>
	Public Const DTMFstr As String = "0123456789*#ABCD"
#End Region

#Region "Bytes used to enable/disable Automatic Compandor Control"

	''' <summary>
	''' These band codes go into RadioListItemType.Band even though they sit in the compandor
	''' region. LoadRadioList gives UHF_BAND to the 45x and 421 models and VHF_BAND to the 15x and
	''' 121 models.
	''' </summary>
	Public Const UHF_BAND As Integer = &H1
	Public Const VHF_BAND As Integer = &H0

	Public Const NoCompand As Integer = &H0
	''' <summary>
	''' Every slot that LoadRadioList fills gets RadioCompand (1) in its Compand field.
	''' </summary>
	Public Const RadioCompand As Integer = &H1

#End Region

#Region "Processor Type"

	''' <summary>
	''' These Short values are stored in the Byte ProcType field, and both fit. Slots 0 to 11 get
	''' JM32, and slots 12 to 26 get CY8C6.
	''' </summary>
	Public Const JM32 As Short = &H3S  'JM32A004L0016 with JM325B004P034
	Public Const CY8C6 As Short = &H6S  'CY8C6
#End Region

#Region "PortaCom Radio Type defines"

	''' <summary>
	''' Each model has one constant group. _STR goes to ModelDescription, _FWREV to fwrev, _FNAM to
	''' DefNamePref, _NAM to Name, _RTYPE to RadioType and _MODEL to ModelInfo. SearchBy_File_Info
	''' compares Name after trimming trailing spaces from the table copy. The plain constant and _I
	''' both equal the RadioList slot, and _I is stored as ID_Num.
	''' </summary>
	Public Const QUARINOR151_B_STR As String = "QUARINOR-151           VHF Quick Assist"
	''' <summary>
	''' 32.5 is exactly the threshold both searches test. A table revision equal to it is not below
	''' 32.5, so it is never skipped.
	''' </summary>
	Public Const QUARINOR151_B_FWREV As Double = 32.5
	Public Const QUARINOR151_B_FNAM As String = "QUARINOR-151"
	Public Const QUARINOR151_B_NAM As String = "QUARINOR-151"
	Public Const QUARINOR151_B As Integer = 0
	Public Const QUARINOR151_B_I As Integer = 0
	''' <summary>
	''' &amp;H20 is the radio-type byte of the first twelve groups, and the later groups use
	''' &amp;H38. If two slots shared the same _RTYPE and _MODEL pair, SearchBy_Radio_Info would
	''' choose between them by firmware revision.
	''' </summary>
	Public Const QUARINOR151_B_RTYPE As Integer = &H20
	Public Const QUARINOR151_B_MODEL As Integer = &H80

	Public Const QUARINOR152_B_STR As String = "QUARINOR-152           VHF Quick Assist"
	Public Const QUARINOR152_B_FWREV As Double = 32.5
	Public Const QUARINOR152_B_FNAM As String = "QUARINOR-152"
	Public Const QUARINOR152_B_NAM As String = "QUARINOR-152"
	Public Const QUARINOR152_B As Integer = 1
	Public Const QUARINOR152_B_I As Integer = 1
	Public Const QUARINOR152_B_RTYPE As Integer = &H20
	Public Const QUARINOR152_B_MODEL As Integer = &H84

	Public Const QUARINOR151M_B_STR As String = "QUARINOR-151M     MURS VHF Quick Assist"
	Public Const QUARINOR151M_B_FWREV As Double = 32.5
	''' <summary>
	''' _FNAM and _NAM put a hyphen before M (QUARINOR-151-M), unlike the _STR text (QUARINOR-151M). A
	''' saved file's name must use the hyphenated form to match.
	''' </summary>
	Public Const QUARINOR151M_B_FNAM As String = "QUARINOR-151-M"
	Public Const QUARINOR151M_B_NAM As String = "QUARINOR-151-M"
	Public Const QUARINOR151M_B As Integer = 2
	Public Const QUARINOR151M_B_I As Integer = 2
	Public Const QUARINOR151M_B_RTYPE As Integer = &H20
	Public Const QUARINOR151M_B_MODEL As Integer = &HE0

	Public Const QUARINOR152M_B_STR As String = "QUARINOR-152M     MURS VHF Quick Assist"
	Public Const QUARINOR152M_B_FWREV As Double = 32.5
	Public Const QUARINOR152M_B_FNAM As String = "QUARINOR-152-M"
	Public Const QUARINOR152M_B_NAM As String = "QUARINOR-152-M"
	Public Const QUARINOR152M_B As Integer = 3
	Public Const QUARINOR152M_B_I As Integer = 3
	Public Const QUARINOR152M_B_RTYPE As Integer = &H20
	Public Const QUARINOR152M_B_MODEL As Integer = &HE4

	Public Const QUARINOR151_CA_B_STR As String = "QUARINOR-151-CANADA     VHF Quick Assist"
	Public Const QUARINOR151_CA_B_FWREV As Double = 32.5
	Public Const QUARINOR151_CA_B_FNAM As String = "QUARINOR-151-CANADA"
	Public Const QUARINOR151_CA_B_NAM As String = "QUARINOR-151-CANADA"
	Public Const QUARINOR151_CA_B As Integer = 4
	Public Const QUARINOR151_CA_B_I As Integer = 4
	Public Const QUARINOR151_CA_B_RTYPE As Integer = &H20
	Public Const QUARINOR151_CA_B_MODEL As Integer = &HC0

	Public Const QUARINOR152_CA_B_STR As String = "QUARINOR-152-CANADA     VHF Quick Assist"
	Public Const QUARINOR152_CA_B_FWREV As Double = 32.5
	Public Const QUARINOR152_CA_B_FNAM As String = "QUARINOR-152-CANADA"
	Public Const QUARINOR152_CA_B_NAM As String = "QUARINOR-152-CANADA"
	Public Const QUARINOR152_CA_B As Integer = 5
	Public Const QUARINOR152_CA_B_I As Integer = 5
	Public Const QUARINOR152_CA_B_RTYPE As Integer = &H20
	Public Const QUARINOR152_CA_B_MODEL As Integer = &HC4


	Public Const QUARINOR451_B_STR As String = "QUARINOR-451           UHF Quick Assist"
	Public Const QUARINOR451_B_FWREV As Double = 32.5
	Public Const QUARINOR451_B_FNAM As String = "QUARINOR-451"
	Public Const QUARINOR451_B_NAM As String = "QUARINOR-451"
	Public Const QUARINOR451_B As Integer = 6
	Public Const QUARINOR451_B_I As Integer = 6
	Public Const QUARINOR451_B_RTYPE As Integer = &H20
	Public Const QUARINOR451_B_MODEL As Integer = &H81

	Public Const QUARINOR452_B_STR As String = "QUARINOR-452           UHF Quick Assist"
	Public Const QUARINOR452_B_FWREV As Double = 32.5
	Public Const QUARINOR452_B_FNAM As String = "QUARINOR-452"
	Public Const QUARINOR452_B_NAM As String = "QUARINOR-452"
	Public Const QUARINOR452_B As Integer = 7
	Public Const QUARINOR452_B_I As Integer = 7
	Public Const QUARINOR452_B_RTYPE As Integer = &H20
	Public Const QUARINOR452_B_MODEL As Integer = &H85

	Public Const QUARINOR451_CA_B_STR As String = "QUARINOR-451-CANADA      UHF Quick Assist"
	Public Const QUARINOR451_CA_B_FWREV As Double = 32.5
	Public Const QUARINOR451_CA_B_FNAM As String = "QUARINOR-451-CANADA"
	Public Const QUARINOR451_CA_B_NAM As String = "QUARINOR-451-CANADA"
	Public Const QUARINOR451_CA_B As Integer = 8
	Public Const QUARINOR451_CA_B_I As Integer = 8
	Public Const QUARINOR451_CA_B_RTYPE As Integer = &H20
	Public Const QUARINOR451_CA_B_MODEL As Integer = &HC1


	Public Const QUARINOR452_CA_B_STR As String = "QUARINOR-452-CANADA      UHF Quick Assist"
	Public Const QUARINOR452_CA_B_FWREV As Double = 32.5
	Public Const QUARINOR452_CA_B_FNAM As String = "QUARINOR-452-CANADA"
	Public Const QUARINOR452_CA_B_NAM As String = "QUARINOR-452-CANADA"
	Public Const QUARINOR452_CA_B As Integer = 9
	Public Const QUARINOR452_CA_B_I As Integer = 9
	Public Const QUARINOR452_CA_B_RTYPE As Integer = &H20
	Public Const QUARINOR452_CA_B_MODEL As Integer = &HC5

	Public Const QUARINOR451_CA_GMRS_B_STR As String = "QUARINOR-451-CANADA-GMRS    UHF Quick Assist"
	''' <summary>
	''' LoadRadioList narrows this Double to Single, and the result stays above the 32.5 threshold.
	''' Example: a request of 32.5 gives a distance of about 0.01.
	''' </summary>
	Public Const QUARINOR451_CA_GMRS_B_FWREV As Double = 32.51
	Public Const QUARINOR451_CA_GMRS_B_FNAM As String = "QUARINOR-451-CANADA-GMRS"
	Public Const QUARINOR451_CA_GMRS_B_NAM As String = "QUARINOR-451-CANADA-GMRS"
	Public Const QUARINOR451_CA_GMRS_B As Integer = 10
	Public Const QUARINOR451_CA_GMRS_B_I As Integer = 10
	Public Const QUARINOR451_CA_GMRS_B_RTYPE As Integer = &H20
	Public Const QUARINOR451_CA_GMRS_B_MODEL As Integer = &HA1

	Public Const QUARINOR451_ETSI_STR As String = "QUARINOR-451-ETSI    UHF Quick Assist"
	Public Const QUARINOR451_ETSI_FWREV As Double = 32.51
	Public Const QUARINOR451_ETSI_FNAM As String = "QUARINOR-451-ETSI"
	Public Const QUARINOR451_ETSI_NAM As String = "QUARINOR-451-ETSI"
	Public Const QUARINOR451_ETSI As Integer = 11
	Public Const QUARINOR451_ETSI_I As Integer = 11
	Public Const QUARINOR451_ETSI_RTYPE As Integer = &H20
	Public Const QUARINOR451_ETSI_MODEL As Integer = &H91

	''' <summary>
	''' This group repeats the _STR, _FNAM, _NAM and _MODEL values of QUARINOR151_B. Only _FWREV
	''' (56.5), _RTYPE (&amp;H38) and the index differ, so both searches depend on the radio-type
	''' byte to reach slot 12 instead of slot 0.
	''' </summary>
	Public Const QUARINOR151_C_STR As String = "QUARINOR-151           VHF Quick Assist"
	Public Const QUARINOR151_C_FWREV As Double = 56.5
	Public Const QUARINOR151_C_FNAM As String = "QUARINOR-151"
	Public Const QUARINOR151_C_NAM As String = "QUARINOR-151"
	Public Const QUARINOR151_C As Integer = 12
	Public Const QUARINOR151_C_I As Integer = 12
	Public Const QUARINOR151_C_RTYPE As Integer = &H38
	Public Const QUARINOR151_C_MODEL As Integer = &H80

	Public Const QUARINOR152_C_STR As String = "QUARINOR-152           VHF Quick Assist"
	Public Const QUARINOR152_C_FWREV As Double = 56.5
	Public Const QUARINOR152_C_FNAM As String = "QUARINOR-152"
	Public Const QUARINOR152_C_NAM As String = "QUARINOR-152"
	Public Const QUARINOR152_C As Integer = 13
	Public Const QUARINOR152_C_I As Integer = 13
	Public Const QUARINOR152_C_RTYPE As Integer = &H38
	Public Const QUARINOR152_C_MODEL As Integer = &H84

	Public Const QUARINOR151M_C_STR As String = "QUARINOR-151M     MURS VHF Quick Assist"
	Public Const QUARINOR151M_C_FWREV As Double = 56.5
	Public Const QUARINOR151M_C_FNAM As String = "QUARINOR-151-M"
	Public Const QUARINOR151M_C_NAM As String = "QUARINOR-151-M"
	Public Const QUARINOR151M_C As Integer = 14
	Public Const QUARINOR151M_C_I As Integer = 14
	Public Const QUARINOR151M_C_RTYPE As Integer = &H38
	Public Const QUARINOR151M_C_MODEL As Integer = &HE0

	Public Const QUARINOR152M_C_STR As String = "QUARINOR-152M     MURS VHF Quick Assist"
	Public Const QUARINOR152M_C_FWREV As Double = 56.5
	Public Const QUARINOR152M_C_FNAM As String = "QUARINOR-152-M"
	Public Const QUARINOR152M_C_NAM As String = "QUARINOR-152-M"
	Public Const QUARINOR152M_C As Integer = 15
	Public Const QUARINOR152M_C_I As Integer = 15
	Public Const QUARINOR152M_C_RTYPE As Integer = &H38
	Public Const QUARINOR152M_C_MODEL As Integer = &HE4

	Public Const QUARINOR151_CA_C_STR As String = "QUARINOR-151-CANADA     VHF Quick Assist"
	Public Const QUARINOR151_CA_C_FWREV As Double = 56.5
	Public Const QUARINOR151_CA_C_FNAM As String = "QUARINOR-151-CANADA"
	Public Const QUARINOR151_CA_C_NAM As String = "QUARINOR-151-CANADA"
	Public Const QUARINOR151_CA_C As Integer = 16
	Public Const QUARINOR151_CA_C_I As Integer = 16
	Public Const QUARINOR151_CA_C_RTYPE As Integer = &H38
	Public Const QUARINOR151_CA_C_MODEL As Integer = &HC0

	Public Const QUARINOR152_CA_C_STR As String = "QUARINOR-152-CANADA     VHF Quick Assist"
	Public Const QUARINOR152_CA_C_FWREV As Double = 56.5
	Public Const QUARINOR152_CA_C_FNAM As String = "QUARINOR-152-CANADA"
	Public Const QUARINOR152_CA_C_NAM As String = "QUARINOR-152-CANADA"
	Public Const QUARINOR152_CA_C As Integer = 17
	Public Const QUARINOR152_CA_C_I As Integer = 17
	Public Const QUARINOR152_CA_C_RTYPE As Integer = &H38
	Public Const QUARINOR152_CA_C_MODEL As Integer = &HC4


	Public Const QUARINOR451_C_STR As String = "QUARINOR-451           UHF Quick Assist"
	Public Const QUARINOR451_C_FWREV As Double = 56.5
	Public Const QUARINOR451_C_FNAM As String = "QUARINOR-451"
	Public Const QUARINOR451_C_NAM As String = "QUARINOR-451"
	Public Const QUARINOR451_C As Integer = 18
	Public Const QUARINOR451_C_I As Integer = 18
	Public Const QUARINOR451_C_RTYPE As Integer = &H38
	Public Const QUARINOR451_C_MODEL As Integer = &H81

	Public Const QUARINOR452_C_STR As String = "QUARINOR-452           UHF Quick Assist"
	Public Const QUARINOR452_C_FWREV As Double = 56.5
	Public Const QUARINOR452_C_FNAM As String = "QUARINOR-452"
	Public Const QUARINOR452_C_NAM As String = "QUARINOR-452"
	Public Const QUARINOR452_C As Integer = 19
	Public Const QUARINOR452_C_I As Integer = 19
	Public Const QUARINOR452_C_RTYPE As Integer = &H38
	Public Const QUARINOR452_C_MODEL As Integer = &H85

	Public Const QUARINOR451_CA_C_STR As String = "QUARINOR-451-CANADA      UHF Quick Assist"
	Public Const QUARINOR451_CA_C_FWREV As Double = 56.5
	Public Const QUARINOR451_CA_C_FNAM As String = "QUARINOR-451-CANADA"
	Public Const QUARINOR451_CA_C_NAM As String = "QUARINOR-451-CANADA"
	Public Const QUARINOR451_CA_C As Integer = 20
	Public Const QUARINOR451_CA_C_I As Integer = 20
	Public Const QUARINOR451_CA_C_RTYPE As Integer = &H38
	Public Const QUARINOR451_CA_C_MODEL As Integer = &HC1


	Public Const QUARINOR452_CA_C_STR As String = "QUARINOR-452-CANADA      UHF Quick Assist"
	Public Const QUARINOR452_CA_C_FWREV As Double = 56.5
	Public Const QUARINOR452_CA_C_FNAM As String = "QUARINOR-452-CANADA"
	Public Const QUARINOR452_CA_C_NAM As String = "QUARINOR-452-CANADA"
	Public Const QUARINOR452_CA_C As Integer = 21
	Public Const QUARINOR452_CA_C_I As Integer = 21
	Public Const QUARINOR452_CA_C_RTYPE As Integer = &H38
	Public Const QUARINOR452_CA_C_MODEL As Integer = &HC5

	Public Const QUARINOR451_CA_GMRS_C_STR As String = "QUARINOR-451-CANADA-GMRS    UHF Quick Assist"
	''' <summary>
	''' The &amp;H20 GMRS group uses 32.51, while this group uses 56.5 like the rest of the &amp;H38
	''' family.
	''' </summary>
	Public Const QUARINOR451_CA_GMRS_C_FWREV As Double = 56.5
	Public Const QUARINOR451_CA_GMRS_C_FNAM As String = "QUARINOR-451-CANADA-GMRS"
	Public Const QUARINOR451_CA_GMRS_C_NAM As String = "QUARINOR-451-CANADA-GMRS"
	Public Const QUARINOR451_CA_GMRS_C As Integer = 22
	Public Const QUARINOR451_CA_GMRS_C_I As Integer = 22
	Public Const QUARINOR451_CA_GMRS_C_RTYPE As Integer = &H38
	Public Const QUARINOR451_CA_GMRS_C_MODEL As Integer = &HA1

	Public Const QUARINOR451_ETSI_C_STR As String = "QUARINOR-451-ETSI    UHF Quick Assist"
	Public Const QUARINOR451_ETSI_C_FWREV As Double = 56.5
	Public Const QUARINOR451_ETSI_C_FNAM As String = "QUARINOR-451-ETSI"
	Public Const QUARINOR451_ETSI_C_NAM As String = "QUARINOR-451-ETSI"
	Public Const QUARINOR451_ETSI_C As Integer = 23
	Public Const QUARINOR451_ETSI_C_I As Integer = 23
	Public Const QUARINOR451_ETSI_C_RTYPE As Integer = &H38
	Public Const QUARINOR451_ETSI_C_MODEL As Integer = &H91

	''' <summary>
	''' The three MINI-3 groups exist only in the &amp;H38 family, with model codes &amp;H88,
	''' &amp;H89 and &amp;HE8 that no other group uses.
	''' </summary>
	Public Const QUARINOR121_Mini_STR As String = "QUARINOR-121-MINI-3           VHF Quick Assist"
	Public Const QUARINOR121_Mini_FWREV As Double = 56.5
	Public Const QUARINOR121_Mini_FNAM As String = "QUARINOR-121-MINI-3"
	Public Const QUARINOR121_Mini_NAM As String = "QUARINOR-121-MINI-3"
	Public Const QUARINOR121_Mini As Integer = 24
	Public Const QUARINOR121_Mini_I As Integer = 24
	Public Const QUARINOR121_Mini_RTYPE As Integer = &H38
	Public Const QUARINOR121_Mini_MODEL As Integer = &H88

	Public Const QUARINOR121M_Mini_STR As String = "QUARINOR-121M-MINI-3           VHF Quick Assist"
	Public Const QUARINOR121M_Mini_FWREV As Double = 56.5
	Public Const QUARINOR121M_Mini_FNAM As String = "QUARINOR-121M-MINI-3"
	Public Const QUARINOR121M_Mini_NAM As String = "QUARINOR-121M-MINI-3"
	''' <summary>
	''' Index 26 is declared before index 25 (QUARINOR421_Mini). Slot numbers follow the _I values,
	''' not the order of declaration.
	''' </summary>
	Public Const QUARINOR121M_Mini As Integer = 26
	Public Const QUARINOR121M_Mini_I As Integer = 26
	Public Const QUARINOR121M_Mini_RTYPE As Integer = &H38
	Public Const QUARINOR121M_Mini_MODEL As Integer = &HE8

	Public Const QUARINOR421_Mini_STR As String = "QUARINOR-421-MINI-3           UHF Quick Assist"
	Public Const QUARINOR421_Mini_FWREV As Double = 56.5
	Public Const QUARINOR421_Mini_FNAM As String = "QUARINOR-421-MINI-3"
	Public Const QUARINOR421_Mini_NAM As String = "QUARINOR-421-MINI-3"
	Public Const QUARINOR421_Mini As Integer = 25
	Public Const QUARINOR421_Mini_I As Integer = 25
	Public Const QUARINOR421_Mini_RTYPE As Integer = &H38
	Public Const QUARINOR421_Mini_MODEL As Integer = &H89


	''' <summary>
	''' This is an upper bound, not a count: RadioList(RadioListSize) has indexes 0 to 27, which is
	''' 28 elements, and both searches loop up to and including it. LoadRadioList fills indexes 0 to
	''' 26 and also stores this value as NFreqTable for slots 0, 1, 12, 13 and 24. Raising it for a
	''' new model therefore changes those fields too.
	''' </summary>
	Public Const RadioListSize As Integer = 27

	''' <summary>
	''' Until LoadRadioList runs, every element holds default values: Nothing strings, zero numbers
	''' and False flags. That call must therefore come before SearchBy_Radio_Info or
	''' SearchBy_File_Info.
	''' </summary>
	Public RadioList(RadioListSize) As RadioListItemType

#End Region

#End Region

End Module
