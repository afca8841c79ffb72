''' <summary>
''' Names byte offsets into the radio's memory image so other code can address settings by name
''' instead of by number. Every offset lies between 0 and 440, inside the START_OF_DATA to
''' END_OF_DATA range in Globals. The live settings at &amp;HA0 to &amp;HB8 have a second copy 32
''' bytes higher, and the alignment offsets form a block with entries 13 bytes apart.
''' </summary>
Module Memory_Map

    Public Const EE_TX_Frequency As Integer = 0
    ''' <summary>
    ''' EE_Flag_0 and EE_QC_DQC_Tone are both offset 2, so writing through one name changes the byte
    ''' read through the other.
    ''' </summary>
    Public Const EE_Flag_0 As Integer = &H2 ' 2
    Public Const EE_QC_DQC_Tone As Integer = &H2 ' 2

    Public Const EE_Msg_Recorded As Integer = &H4F ' 79
    Public Const EE_Msg_Recorded2 As Integer = &H9A ' 154
    Public Const EE_Msg_Recorded3 As Integer = &H9B ' 155
    Public Const EE_Msg_Recorded4 As Integer = &H9C ' 156

    Public Const EE_A_Frequency As Integer = &HA0 ' 160

    Public Const EE_VDWide As Integer = &HA1 ' 161
    Public Const EE_VDNarrow As Integer = &HA2 ' 162
    Public Const EE_VQCDNarrow As Integer = &HA3 ' 163

    Public Const EE_QCWide As Integer = &HA4 ' 164
    Public Const EE_QCNarrow As Integer = &HA5 ' 165

    Public Const EE_LowPower As Integer = &HAA ' 170
    Public Const EE_LowPowerSl1 As Integer = &HAB ' 171
    Public Const EE_LowPowerSl2 As Integer = &HAC ' 172

    Public Const EE_DTMFWide As Integer = &HB1 ' 177
    Public Const EE_DTMFNarrow As Integer = &HB2 ' 178


    Public Const EE_VQCDWide As Integer = &HB8 ' 184

    ''' <summary>
    ''' Each saved offset is its live counterpart plus &amp;H20: for example, &amp;HA0 (160) becomes
    ''' &amp;HC0 (192) and &amp;HB8 (184) becomes &amp;HD8 (216).
    ''' </summary>
    Public Const EE_Saved_A_Frequency As Integer = &HC0 ' 192

    Public Const EE_Saved_VDWide As Integer = &HC1 ' 193
    Public Const EE_Saved_VDNarrow As Integer = &HC2 ' 194
    Public Const EE_Saved_VQCDNarrow As Integer = &HC3 ' 195

    Public Const EE_Saved_QCWide As Integer = &HC4 ' 196
    Public Const EE_Saved_QCNarrow As Integer = &HC5 ' 197

    Public Const EE_Saved_LowPower As Integer = &HCA ' 202
    Public Const EE_Saved_LowPowerSl1 As Integer = &HCB ' 203
    Public Const EE_Saved_LowPowerSl2 As Integer = &HCC ' 204

    Public Const EE_Saved_DTMFWide As Integer = &HD1 ' 209
    Public Const EE_Saved_DTMFNarrow As Integer = &HD2 ' 210

    Public Const EE_Saved_VQCDWide As Integer = &HD8 ' 216

    ''' <summary>
    ''' The four offsets step by 13: 26, 39, 52 and 65.
    ''' </summary>
    Public Const EE_CH3_AlignF_WB As Integer = &H1A
    Public Const EE_CH4_AlignF_NB As Integer = &H27 ' 39
    Public Const EE_CH5_AlignF_LowB As Integer = 52
    Public Const EE_CH6_AlignF_HighB As Integer = 65

    ''' <summary>
    ''' The first two tone offsets sit 3 bytes past their frequencies (26 to 29 and 39 to 42), while
    ''' EE_LowF_AlignTone sits 2 bytes past EE_CH5_AlignF_LowB (52 to 54).
    ''' </summary>
    Public Const EE_CH3_AlignF_AlignTone As Integer = 29
    Public Const EE_CH4_AlignF_AlignTone As Integer = 42
    Public Const EE_LowF_AlignTone As Integer = 54

    ''' <summary>
    ''' These three offsets are consecutive: 224, 225 and 226.
    ''' </summary>
    Public Const EE_DtmfDel As Integer = &HE0
    Public Const EE_DtmfOn As Integer = &HE1
    Public Const EE_DtmfOff As Integer = &HE2

    Public Const EE_Selcall_Freq As Integer = 410

    Public Const EE_IDCodeTableDef As Integer = 440

End Module
