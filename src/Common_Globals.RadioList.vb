' Builds the table of supported radio models and finds the table slot that matches a connected
' radio or a saved file. LoadRadioList copies the per-model constants from Common_Globals.vb into
' RadioList slots 0 through 26. It must run before either search, because until then every slot
' holds default values. SearchBy_Radio_Info matches on the radio-type byte and the model code, and
' SearchBy_File_Info matches on the stored name and the radio-type byte. Both visit every element,
' rank candidates by firmware revision, and leave the chosen index in the shared SearchResult.
' When nothing matches, both show a message box and return False.
Partial Module Common_Globals


	''' <summary>
	''' Each slot is filled from the constant group whose _I value equals the slot index, so in
	''' every filled slot ID_Num equals the slot number. Slots 0 to 11 have RadioType &amp;H20,
	''' processor JM32 and revision 32.5 or 32.51. Slots 12 to 26 have RadioType &amp;H38, processor
	''' CY8C6 and revision 56.5. Slot 27 is the last element of RadioList(RadioListSize); it is not
	''' assigned here and keeps its default values. Calling this again rewrites the same values.
	''' </summary>
	Public Sub LoadRadioList()
		RadioList(0).DefNamePref = QUARINOR151_B_FNAM
		RadioList(0).ModelDescription = QUARINOR151_B_STR
		RadioList(0).Name = QUARINOR151_B_NAM
		' The _FWREV constants are Double and fwrev is Single, so each value is narrowed when it
		' is stored. 32.5 and 56.5 are stored exactly, while 32.51 in slots 10 and 11 becomes the
		' nearest Single value.
		RadioList(0).fwrev = QUARINOR151_B_FWREV
		RadioList(0).ID_Num = QUARINOR151_B_I
		' RadioType and ModelInfo form the pair that SearchBy_Radio_Info compares. Within each
		' RadioType family every ModelInfo value is distinct, so each pair identifies one filled
		' slot and the revision ranking in the search never has two candidates to choose between.
		RadioList(0).RadioType = QUARINOR151_B_RTYPE
		RadioList(0).ModelInfo = QUARINOR151_B_MODEL
		RadioList(0).Band = VHF_BAND
		RadioList(0).MaxChan = 1
		RadioList(0).ProcType = JM32
		RadioList(0).Compand = RadioCompand
		RadioList(0).MemMapId = 50
		' MemMapId 50, FamilyType &H20, EepromBytes 1024, MaxChan 1, Compand, DTMF_Enc True,
		' TwoTone_Enc False and POS False are the same in every filled slot. FamilyType stays &H20
		' even in the slots whose RadioType is &H38.
		RadioList(0).FamilyType = &H20
		' NFreqTable takes the value of RadioListSize (27) here instead of a literal. Changing the
		' table size therefore also changes this field for slots 0, 1, 12, 13 and 24.
		RadioList(0).NFreqTable = RadioListSize
		RadioList(0).EepromBytes = 1024
		RadioList(0).DTMF_Enc = True
		RadioList(0).TwoTone_Enc = False
		RadioList(0).HiPWR = False
		RadioList(0).POS = False

		RadioList(1).DefNamePref = QUARINOR152_B_FNAM
		RadioList(1).ModelDescription = QUARINOR152_B_STR
		RadioList(1).Name = QUARINOR152_B_NAM
		RadioList(1).fwrev = QUARINOR152_B_FWREV
		RadioList(1).ID_Num = QUARINOR152_B_I
		RadioList(1).RadioType = QUARINOR152_B_RTYPE
		RadioList(1).ModelInfo = QUARINOR152_B_MODEL
		RadioList(1).Band = VHF_BAND
		RadioList(1).MaxChan = 1
		RadioList(1).ProcType = JM32
		RadioList(1).Compand = RadioCompand
		RadioList(1).MemMapId = 50
		RadioList(1).FamilyType = &H20
		RadioList(1).NFreqTable = RadioListSize
		RadioList(1).EepromBytes = 1024
		RadioList(1).DTMF_Enc = True
		RadioList(1).TwoTone_Enc = False
		' HiPWR is the field that separates each 15x/45x pair. It is True for the 152, 452, GMRS
		' and ETSI models and False for the 151, 451 and MINI-3 models.
		RadioList(1).HiPWR = True
		RadioList(1).POS = False
		RadioList(1).POS = False

		RadioList(2).DefNamePref = QUARINOR151M_B_FNAM
		RadioList(2).ModelDescription = QUARINOR151M_B_STR
		RadioList(2).Name = QUARINOR151M_B_NAM
		RadioList(2).fwrev = QUARINOR151M_B_FWREV
		RadioList(2).ID_Num = QUARINOR151M_B_I
		RadioList(2).RadioType = QUARINOR151M_B_RTYPE
		RadioList(2).ModelInfo = QUARINOR151M_B_MODEL
		RadioList(2).Band = VHF_BAND
		RadioList(2).MaxChan = 1
		RadioList(2).ProcType = JM32
		RadioList(2).Compand = RadioCompand
		RadioList(2).MemMapId = 50
		RadioList(2).FamilyType = &H20
		' NFreqTable depends on the variant: 7 for the -M models, 2 for the CANADA models, 22 for
		' GMRS and ETSI, 114 for slots 6 and 7, 113 for slots 18, 19 and 25, and RadioListSize for
		' the rest.
		RadioList(2).NFreqTable = 7
		RadioList(2).EepromBytes = 1024
		RadioList(2).DTMF_Enc = True
		RadioList(2).TwoTone_Enc = False
		RadioList(2).HiPWR = False
		RadioList(2).POS = False

		RadioList(3).DefNamePref = QUARINOR152M_B_FNAM
		RadioList(3).ModelDescription = QUARINOR152M_B_STR
		RadioList(3).Name = QUARINOR152M_B_NAM
		RadioList(3).fwrev = QUARINOR152M_B_FWREV
		RadioList(3).ID_Num = QUARINOR152M_B_I
		RadioList(3).RadioType = QUARINOR152M_B_RTYPE
		RadioList(3).ModelInfo = QUARINOR152M_B_MODEL
		RadioList(3).Band = VHF_BAND
		RadioList(3).MaxChan = 1
		RadioList(3).ProcType = JM32
		RadioList(3).Compand = RadioCompand
		RadioList(3).MemMapId = 50
		RadioList(3).FamilyType = &H20
		RadioList(3).NFreqTable = 7
		RadioList(3).EepromBytes = 1024
		RadioList(3).DTMF_Enc = True
		RadioList(3).TwoTone_Enc = False
		RadioList(3).HiPWR = True
		RadioList(3).POS = False

		RadioList(4).DefNamePref = QUARINOR151_CA_B_FNAM
		RadioList(4).ModelDescription = QUARINOR151_CA_B_STR
		RadioList(4).Name = QUARINOR151_CA_B_NAM
		RadioList(4).fwrev = QUARINOR151_CA_B_FWREV
		RadioList(4).ID_Num = QUARINOR151_CA_B_I
		RadioList(4).RadioType = QUARINOR151_CA_B_RTYPE
		RadioList(4).ModelInfo = QUARINOR151_CA_B_MODEL
		RadioList(4).Band = VHF_BAND
		RadioList(4).MaxChan = 1
		RadioList(4).ProcType = JM32
		RadioList(4).Compand = RadioCompand
		RadioList(4).MemMapId = 50
		RadioList(4).FamilyType = &H20
		RadioList(4).NFreqTable = 2
		RadioList(4).EepromBytes = 1024
		RadioList(4).DTMF_Enc = True
		RadioList(4).TwoTone_Enc = False
		RadioList(4).HiPWR = False
		RadioList(4).POS = False

		RadioList(5).DefNamePref = QUARINOR152_CA_B_FNAM
		RadioList(5).ModelDescription = QUARINOR152_CA_B_STR
		RadioList(5).Name = QUARINOR152_CA_B_NAM
		RadioList(5).fwrev = QUARINOR152_CA_B_FWREV
		RadioList(5).ID_Num = QUARINOR152_CA_B_I
		RadioList(5).RadioType = QUARINOR152_CA_B_RTYPE
		RadioList(5).ModelInfo = QUARINOR152_CA_B_MODEL
		RadioList(5).Band = VHF_BAND
		RadioList(5).MaxChan = 1
		RadioList(5).ProcType = JM32
		RadioList(5).Compand = RadioCompand
		RadioList(5).MemMapId = 50
		RadioList(5).FamilyType = &H20
		RadioList(5).NFreqTable = 2
		RadioList(5).EepromBytes = 1024
		RadioList(5).DTMF_Enc = True
		RadioList(5).TwoTone_Enc = False
		RadioList(5).HiPWR = True
		RadioList(5).POS = False

		RadioList(6).DefNamePref = QUARINOR451_B_FNAM
		RadioList(6).ModelDescription = QUARINOR451_B_STR
		RadioList(6).Name = QUARINOR451_B_NAM
		RadioList(6).fwrev = QUARINOR451_B_FWREV
		RadioList(6).ID_Num = QUARINOR451_B_I
		RadioList(6).RadioType = QUARINOR451_B_RTYPE
		RadioList(6).ModelInfo = QUARINOR451_B_MODEL
		' Band becomes UHF_BAND (1) for the 45x and 421 models; the 15x and 121 models use
		' VHF_BAND (0).
		RadioList(6).Band = UHF_BAND
		RadioList(6).MaxChan = 1
		RadioList(6).ProcType = JM32
		RadioList(6).Compand = RadioCompand
		RadioList(6).MemMapId = 50
		RadioList(6).FamilyType = &H20
		RadioList(6).NFreqTable = 114
		RadioList(6).EepromBytes = 1024
		RadioList(6).DTMF_Enc = True
		RadioList(6).TwoTone_Enc = False
		RadioList(6).HiPWR = False
		RadioList(6).POS = False

		' Slot 8 is written before slot 7, as are 20 before 19 and 26 before 25. The write order
		' has no effect, because both searches walk the slots by index.
		RadioList(8).DefNamePref = QUARINOR451_CA_B_FNAM
		RadioList(8).ModelDescription = QUARINOR451_CA_B_STR
		RadioList(8).Name = QUARINOR451_CA_B_NAM
		RadioList(8).fwrev = QUARINOR451_CA_B_FWREV
		RadioList(8).ID_Num = QUARINOR451_CA_B_I
		RadioList(8).RadioType = QUARINOR451_CA_B_RTYPE
		RadioList(8).ModelInfo = QUARINOR451_CA_B_MODEL
		RadioList(8).Band = UHF_BAND
		RadioList(8).MaxChan = 1
		RadioList(8).ProcType = JM32
		RadioList(8).Compand = RadioCompand
		RadioList(8).MemMapId = 50
		RadioList(8).FamilyType = &H20
		RadioList(8).NFreqTable = 2
		RadioList(8).EepromBytes = 1024
		RadioList(8).DTMF_Enc = True
		RadioList(8).TwoTone_Enc = False
		RadioList(8).HiPWR = False
		RadioList(8).POS = False

		RadioList(7).DefNamePref = QUARINOR452_B_FNAM
		RadioList(7).ModelDescription = QUARINOR452_B_STR
		RadioList(7).Name = QUARINOR452_B_NAM
		RadioList(7).fwrev = QUARINOR452_B_FWREV
		RadioList(7).ID_Num = QUARINOR452_B_I
		RadioList(7).RadioType = QUARINOR452_B_RTYPE
		RadioList(7).ModelInfo = QUARINOR452_B_MODEL
		RadioList(7).Band = UHF_BAND
		RadioList(7).MaxChan = 1
		RadioList(7).ProcType = JM32
		RadioList(7).Compand = RadioCompand
		RadioList(7).MemMapId = 50
		RadioList(7).FamilyType = &H20
		RadioList(7).NFreqTable = 114
		RadioList(7).EepromBytes = 1024
		RadioList(7).DTMF_Enc = True
		RadioList(7).TwoTone_Enc = False
		RadioList(7).HiPWR = True
		RadioList(7).POS = False

		RadioList(9).DefNamePref = QUARINOR452_CA_B_FNAM
		RadioList(9).ModelDescription = QUARINOR452_CA_B_STR
		RadioList(9).Name = QUARINOR452_CA_B_NAM
		RadioList(9).fwrev = QUARINOR452_CA_B_FWREV
		RadioList(9).ID_Num = QUARINOR452_CA_B_I
		RadioList(9).RadioType = QUARINOR452_CA_B_RTYPE
		RadioList(9).ModelInfo = QUARINOR452_CA_B_MODEL
		RadioList(9).Band = UHF_BAND
		RadioList(9).MaxChan = 1
		RadioList(9).ProcType = JM32
		RadioList(9).Compand = RadioCompand
		RadioList(9).MemMapId = 50
		RadioList(9).FamilyType = &H20
		RadioList(9).NFreqTable = 2
		RadioList(9).EepromBytes = 1024
		RadioList(9).DTMF_Enc = True
		RadioList(9).TwoTone_Enc = False
		RadioList(9).HiPWR = True
		RadioList(9).POS = False

		' Slots 10 and 11 carry revision 32.51 instead of 32.5. Both values are at or above the
		' 32.5 threshold in the searches, so the skip rule never rejects them.
		RadioList(10).DefNamePref = QUARINOR451_CA_GMRS_B_FNAM
		RadioList(10).ModelDescription = QUARINOR451_CA_GMRS_B_STR
		RadioList(10).Name = QUARINOR451_CA_GMRS_B_NAM
		RadioList(10).fwrev = QUARINOR451_CA_GMRS_B_FWREV
		RadioList(10).ID_Num = QUARINOR451_CA_GMRS_B_I
		RadioList(10).RadioType = QUARINOR451_CA_GMRS_B_RTYPE
		RadioList(10).ModelInfo = QUARINOR451_CA_GMRS_B_MODEL
		RadioList(10).Band = UHF_BAND
		RadioList(10).MaxChan = 1
		RadioList(10).ProcType = JM32
		RadioList(10).Compand = RadioCompand
		RadioList(10).MemMapId = 50
		RadioList(10).FamilyType = &H20
		RadioList(10).NFreqTable = 22
		RadioList(10).EepromBytes = 1024
		RadioList(10).DTMF_Enc = True
		RadioList(10).TwoTone_Enc = False
		RadioList(10).HiPWR = True
		RadioList(10).POS = False

		RadioList(11).DefNamePref = QUARINOR451_ETSI_FNAM
		RadioList(11).ModelDescription = QUARINOR451_ETSI_STR
		RadioList(11).Name = QUARINOR451_ETSI_NAM
		RadioList(11).fwrev = QUARINOR451_ETSI_FWREV
		RadioList(11).ID_Num = QUARINOR451_ETSI_I
		RadioList(11).RadioType = QUARINOR451_ETSI_RTYPE
		RadioList(11).ModelInfo = QUARINOR451_ETSI_MODEL
		RadioList(11).Band = UHF_BAND
		RadioList(11).MaxChan = 1
		RadioList(11).ProcType = JM32
		RadioList(11).Compand = RadioCompand
		RadioList(11).MemMapId = 50
		RadioList(11).FamilyType = &H20
		RadioList(11).NFreqTable = 22
		RadioList(11).EepromBytes = 1024
		RadioList(11).DTMF_Enc = True
		RadioList(11).TwoTone_Enc = False
		RadioList(11).HiPWR = True
		RadioList(11).POS = False

		' Slots 12 to 23 reuse the ModelInfo values of slots 0 to 11 in the same order; here &H80
		' matches slot 0. Only RadioType &H38 steers SearchBy_Radio_Info to this family.
		RadioList(12).DefNamePref = QUARINOR151_C_FNAM
		RadioList(12).ModelDescription = QUARINOR151_C_STR
		RadioList(12).Name = QUARINOR151_C_NAM
		RadioList(12).fwrev = QUARINOR151_C_FWREV
		RadioList(12).ID_Num = QUARINOR151_C_I
		RadioList(12).RadioType = QUARINOR151_C_RTYPE
		RadioList(12).ModelInfo = QUARINOR151_C_MODEL
		RadioList(12).Band = VHF_BAND
		RadioList(12).MaxChan = 1
		RadioList(12).ProcType = CY8C6
		RadioList(12).Compand = RadioCompand
		RadioList(12).MemMapId = 50
		RadioList(12).FamilyType = &H20
		RadioList(12).NFreqTable = RadioListSize
		RadioList(12).EepromBytes = 1024
		RadioList(12).DTMF_Enc = True
		RadioList(12).TwoTone_Enc = False
		RadioList(12).HiPWR = False
		RadioList(12).POS = False

		RadioList(13).DefNamePref = QUARINOR152_C_FNAM
		RadioList(13).ModelDescription = QUARINOR152_C_STR
		RadioList(13).Name = QUARINOR152_C_NAM
		RadioList(13).fwrev = QUARINOR152_C_FWREV
		RadioList(13).ID_Num = QUARINOR152_C_I
		RadioList(13).RadioType = QUARINOR152_C_RTYPE
		RadioList(13).ModelInfo = QUARINOR152_C_MODEL
		RadioList(13).Band = VHF_BAND
		RadioList(13).MaxChan = 1
		RadioList(13).ProcType = CY8C6
		RadioList(13).Compand = RadioCompand
		RadioList(13).MemMapId = 50
		RadioList(13).FamilyType = &H20
		RadioList(13).NFreqTable = RadioListSize
		RadioList(13).EepromBytes = 1024
		RadioList(13).DTMF_Enc = True
		RadioList(13).TwoTone_Enc = False
		RadioList(13).HiPWR = True
		RadioList(13).POS = False
		RadioList(13).POS = False

		RadioList(14).DefNamePref = QUARINOR151M_C_FNAM
		RadioList(14).ModelDescription = QUARINOR151M_C_STR
		RadioList(14).Name = QUARINOR151M_C_NAM
		RadioList(14).fwrev = QUARINOR151M_C_FWREV
		RadioList(14).ID_Num = QUARINOR151M_C_I
		RadioList(14).RadioType = QUARINOR151M_C_RTYPE
		RadioList(14).ModelInfo = QUARINOR151M_C_MODEL
		RadioList(14).Band = VHF_BAND
		RadioList(14).MaxChan = 1
		RadioList(14).ProcType = CY8C6
		RadioList(14).Compand = RadioCompand
		RadioList(14).MemMapId = 50
		RadioList(14).FamilyType = &H20
		RadioList(14).NFreqTable = 7
		RadioList(14).EepromBytes = 1024
		RadioList(14).DTMF_Enc = True
		RadioList(14).TwoTone_Enc = False
		RadioList(14).HiPWR = False
		RadioList(14).POS = False

		RadioList(15).DefNamePref = QUARINOR152M_C_FNAM
		RadioList(15).ModelDescription = QUARINOR152M_C_STR
		RadioList(15).Name = QUARINOR152M_C_NAM
		RadioList(15).fwrev = QUARINOR152M_C_FWREV
		RadioList(15).ID_Num = QUARINOR152M_C_I
		RadioList(15).RadioType = QUARINOR152M_C_RTYPE
		RadioList(15).ModelInfo = QUARINOR152M_C_MODEL
		RadioList(15).Band = VHF_BAND
		RadioList(15).MaxChan = 1
		RadioList(15).ProcType = CY8C6
		RadioList(15).Compand = RadioCompand
		RadioList(15).MemMapId = 50
		RadioList(15).FamilyType = &H20
		RadioList(15).NFreqTable = 7
		RadioList(15).EepromBytes = 1024
		RadioList(15).DTMF_Enc = True
		RadioList(15).TwoTone_Enc = False
		RadioList(15).HiPWR = True
		RadioList(15).POS = False

		RadioList(16).DefNamePref = QUARINOR151_CA_C_FNAM
		RadioList(16).ModelDescription = QUARINOR151_CA_C_STR
		RadioList(16).Name = QUARINOR151_CA_C_NAM
		RadioList(16).fwrev = QUARINOR151_CA_C_FWREV
		RadioList(16).ID_Num = QUARINOR151_CA_C_I
		RadioList(16).RadioType = QUARINOR151_CA_C_RTYPE
		RadioList(16).ModelInfo = QUARINOR151_CA_C_MODEL
		RadioList(16).Band = VHF_BAND
		RadioList(16).MaxChan = 1
		RadioList(16).ProcType = CY8C6
		RadioList(16).Compand = RadioCompand
		RadioList(16).MemMapId = 50
		RadioList(16).FamilyType = &H20
		RadioList(16).NFreqTable = 2
		RadioList(16).EepromBytes = 1024
		RadioList(16).DTMF_Enc = True
		RadioList(16).TwoTone_Enc = False
		RadioList(16).HiPWR = False
		RadioList(16).POS = False

		RadioList(17).DefNamePref = QUARINOR152_CA_C_FNAM
		RadioList(17).ModelDescription = QUARINOR152_CA_C_STR
		RadioList(17).Name = QUARINOR152_CA_C_NAM
		RadioList(17).fwrev = QUARINOR152_CA_C_FWREV
		RadioList(17).ID_Num = QUARINOR152_CA_C_I
		RadioList(17).RadioType = QUARINOR152_CA_C_RTYPE
		RadioList(17).ModelInfo = QUARINOR152_CA_C_MODEL
		RadioList(17).Band = VHF_BAND
		RadioList(17).MaxChan = 1
		RadioList(17).ProcType = CY8C6
		RadioList(17).Compand = RadioCompand
		RadioList(17).MemMapId = 50
		RadioList(17).FamilyType = &H20
		RadioList(17).NFreqTable = 2
		RadioList(17).EepromBytes = 1024
		RadioList(17).DTMF_Enc = True
		RadioList(17).TwoTone_Enc = False
		RadioList(17).HiPWR = True
		RadioList(17).POS = False

		RadioList(18).DefNamePref = QUARINOR451_C_FNAM
		RadioList(18).ModelDescription = QUARINOR451_C_STR
		RadioList(18).Name = QUARINOR451_C_NAM
		RadioList(18).fwrev = QUARINOR451_C_FWREV
		RadioList(18).ID_Num = QUARINOR451_C_I
		RadioList(18).RadioType = QUARINOR451_C_RTYPE
		RadioList(18).ModelInfo = QUARINOR451_C_MODEL
		RadioList(18).Band = UHF_BAND
		RadioList(18).MaxChan = 1
		RadioList(18).ProcType = CY8C6
		RadioList(18).Compand = RadioCompand
		RadioList(18).MemMapId = 50
		RadioList(18).FamilyType = &H20
		RadioList(18).NFreqTable = 113
		RadioList(18).EepromBytes = 1024
		RadioList(18).DTMF_Enc = True
		RadioList(18).TwoTone_Enc = False
		RadioList(18).HiPWR = False
		RadioList(18).POS = False

		RadioList(20).DefNamePref = QUARINOR451_CA_C_FNAM
		RadioList(20).ModelDescription = QUARINOR451_CA_C_STR
		RadioList(20).Name = QUARINOR451_CA_C_NAM
		RadioList(20).fwrev = QUARINOR451_CA_C_FWREV
		RadioList(20).ID_Num = QUARINOR451_CA_C_I
		RadioList(20).RadioType = QUARINOR451_CA_C_RTYPE
		RadioList(20).ModelInfo = QUARINOR451_CA_C_MODEL
		RadioList(20).Band = UHF_BAND
		RadioList(20).MaxChan = 1
		RadioList(20).ProcType = CY8C6
		RadioList(20).Compand = RadioCompand
		RadioList(20).MemMapId = 50
		RadioList(20).FamilyType = &H20
		RadioList(20).NFreqTable = 2
		RadioList(20).EepromBytes = 1024
		RadioList(20).DTMF_Enc = True
		RadioList(20).TwoTone_Enc = False
		RadioList(20).HiPWR = False
		RadioList(20).POS = False

		RadioList(19).DefNamePref = QUARINOR452_C_FNAM
		RadioList(19).ModelDescription = QUARINOR452_C_STR
		RadioList(19).Name = QUARINOR452_C_NAM
		RadioList(19).fwrev = QUARINOR452_C_FWREV
		RadioList(19).ID_Num = QUARINOR452_C_I
		RadioList(19).RadioType = QUARINOR452_C_RTYPE
		RadioList(19).ModelInfo = QUARINOR452_C_MODEL
		RadioList(19).Band = UHF_BAND
		RadioList(19).MaxChan = 1
		RadioList(19).ProcType = CY8C6
		RadioList(19).Compand = RadioCompand
		RadioList(19).MemMapId = 50
		RadioList(19).FamilyType = &H20
		RadioList(19).NFreqTable = 113
		RadioList(19).EepromBytes = 1024
		RadioList(19).DTMF_Enc = True
		RadioList(19).TwoTone_Enc = False
		RadioList(19).HiPWR = True
		RadioList(19).POS = False

		RadioList(21).DefNamePref = QUARINOR452_CA_C_FNAM
		RadioList(21).ModelDescription = QUARINOR452_CA_C_STR
		RadioList(21).Name = QUARINOR452_CA_C_NAM
		RadioList(21).fwrev = QUARINOR452_CA_C_FWREV
		RadioList(21).ID_Num = QUARINOR452_CA_C_I
		RadioList(21).RadioType = QUARINOR452_CA_C_RTYPE
		RadioList(21).ModelInfo = QUARINOR452_CA_C_MODEL
		RadioList(21).Band = UHF_BAND
		RadioList(21).MaxChan = 1
		RadioList(21).ProcType = CY8C6
		RadioList(21).Compand = RadioCompand
		RadioList(21).MemMapId = 50
		RadioList(21).FamilyType = &H20
		RadioList(21).NFreqTable = 2
		RadioList(21).EepromBytes = 1024
		RadioList(21).DTMF_Enc = True
		RadioList(21).TwoTone_Enc = False
		RadioList(21).HiPWR = True
		RadioList(21).POS = False

		RadioList(22).DefNamePref = QUARINOR451_CA_GMRS_C_FNAM
		RadioList(22).ModelDescription = QUARINOR451_CA_GMRS_C_STR
		RadioList(22).Name = QUARINOR451_CA_GMRS_C_NAM
		RadioList(22).fwrev = QUARINOR451_CA_GMRS_C_FWREV
		RadioList(22).ID_Num = QUARINOR451_CA_GMRS_C_I
		RadioList(22).RadioType = QUARINOR451_CA_GMRS_C_RTYPE
		RadioList(22).ModelInfo = QUARINOR451_CA_GMRS_C_MODEL
		RadioList(22).Band = UHF_BAND
		RadioList(22).MaxChan = 1
		RadioList(22).ProcType = CY8C6
		RadioList(22).Compand = RadioCompand
		RadioList(22).MemMapId = 50
		RadioList(22).FamilyType = &H20
		RadioList(22).NFreqTable = 22
		RadioList(22).EepromBytes = 1024
		RadioList(22).DTMF_Enc = True
		RadioList(22).TwoTone_Enc = False
		RadioList(22).HiPWR = True
		RadioList(22).POS = False

		RadioList(23).DefNamePref = QUARINOR451_ETSI_C_FNAM
		RadioList(23).ModelDescription = QUARINOR451_ETSI_C_STR
		RadioList(23).Name = QUARINOR451_ETSI_C_NAM
		RadioList(23).fwrev = QUARINOR451_ETSI_C_FWREV
		RadioList(23).ID_Num = QUARINOR451_ETSI_C_I
		RadioList(23).RadioType = QUARINOR451_ETSI_C_RTYPE
		RadioList(23).ModelInfo = QUARINOR451_ETSI_C_MODEL
		RadioList(23).Band = UHF_BAND
		RadioList(23).MaxChan = 1
		RadioList(23).ProcType = CY8C6
		RadioList(23).Compand = RadioCompand
		RadioList(23).MemMapId = 50
		RadioList(23).FamilyType = &H20
		RadioList(23).NFreqTable = 22
		RadioList(23).EepromBytes = 1024
		RadioList(23).DTMF_Enc = True
		RadioList(23).TwoTone_Enc = False
		RadioList(23).HiPWR = True
		RadioList(23).POS = False

		' Slots 24 to 26 use model codes &H88, &H89 and &HE8, which no other slot uses.
		RadioList(24).DefNamePref = QUARINOR121_Mini_FNAM
		RadioList(24).ModelDescription = QUARINOR121_Mini_STR
		RadioList(24).Name = QUARINOR121_Mini_NAM
		RadioList(24).fwrev = QUARINOR121_Mini_FWREV
		RadioList(24).ID_Num = QUARINOR121_Mini_I
		RadioList(24).RadioType = QUARINOR121_Mini_RTYPE
		RadioList(24).ModelInfo = QUARINOR121_Mini_MODEL
		RadioList(24).Band = VHF_BAND
		RadioList(24).MaxChan = 1
		RadioList(24).ProcType = CY8C6
		RadioList(24).Compand = RadioCompand
		RadioList(24).MemMapId = 50
		RadioList(24).FamilyType = &H20
		RadioList(24).NFreqTable = RadioListSize
		RadioList(24).EepromBytes = 1024
		RadioList(24).DTMF_Enc = True
		RadioList(24).TwoTone_Enc = False
		RadioList(24).HiPWR = False
		RadioList(24).POS = False

		RadioList(26).DefNamePref = QUARINOR121M_Mini_FNAM
		RadioList(26).ModelDescription = QUARINOR121M_Mini_STR
		RadioList(26).Name = QUARINOR121M_Mini_NAM
		RadioList(26).fwrev = QUARINOR121M_Mini_FWREV
		RadioList(26).ID_Num = QUARINOR121M_Mini_I
		RadioList(26).RadioType = QUARINOR121M_Mini_RTYPE
		RadioList(26).ModelInfo = QUARINOR121M_Mini_MODEL
		RadioList(26).Band = VHF_BAND
		RadioList(26).MaxChan = 1
		RadioList(26).ProcType = CY8C6
		RadioList(26).Compand = RadioCompand
		RadioList(26).MemMapId = 50
		RadioList(26).FamilyType = &H20
		RadioList(26).NFreqTable = 7
		RadioList(26).EepromBytes = 1024
		RadioList(26).DTMF_Enc = True
		RadioList(26).TwoTone_Enc = False
		RadioList(26).HiPWR = False
		RadioList(26).POS = False

		RadioList(25).DefNamePref = QUARINOR421_Mini_FNAM
		RadioList(25).ModelDescription = QUARINOR421_Mini_STR
		RadioList(25).Name = QUARINOR421_Mini_NAM
		RadioList(25).fwrev = QUARINOR421_Mini_FWREV
		RadioList(25).ID_Num = QUARINOR421_Mini_I
		RadioList(25).RadioType = QUARINOR421_Mini_RTYPE
		RadioList(25).ModelInfo = QUARINOR421_Mini_MODEL
		RadioList(25).Band = UHF_BAND
		RadioList(25).MaxChan = 1
		RadioList(25).ProcType = CY8C6
		RadioList(25).Compand = RadioCompand
		RadioList(25).MemMapId = 50
		RadioList(25).FamilyType = &H20
		RadioList(25).NFreqTable = 113
		RadioList(25).EepromBytes = 1024
		RadioList(25).DTMF_Enc = True
		RadioList(25).TwoTone_Enc = False
		RadioList(25).HiPWR = False
		RadioList(25).POS = False

	End Sub

	''' <summary>
	''' Returns True and sets SearchResult to the index of the slot that matches a radio's type byte
	''' and model code, choosing among candidates by firmware revision. Each element from 0 through
	''' RadioListSize is checked. The first candidate is accepted unless the requested revision is
	''' 32.5 or more while the slot's revision is below 32.5. Later candidates are ranked by
	''' distance without that check.
	''' </summary>
	Public Function SearchBy_Radio_Info(fwrev As Single, RadioType As Byte, ModelInfo As Integer) As Boolean
		Dim I As Integer
		Dim matchCount As Integer
		Dim bestdist, thisdist As Single

		I = 0
		matchCount = 0
		Do
			' matchCount stays 0 until the first accepted match and then counts every later match.
			' It decides which branch handles each following slot.
			Select Case matchCount
				Case 0
					If (RadioList(I).RadioType = RadioType) And (RadioList(I).ModelInfo = ModelInfo) Then
						' The empty Then is the skip. The slot is passed over and matchCount stays
						' 0, so the next matching slot can still become the first candidate.
						' Example: a request of 56.5 accepts a slot at 32.5 or 32.51, because
						' neither is below 32.5.
						If ((fwrev >= 32.5F) And (RadioList(I).fwrev < 32.5F)) Then
						Else
							' The distance is the slot revision minus the request: positive means
							' the slot is newer, negative means older. Example: a slot at 32.5
							' against a request of 40 gives -7.5.
							bestdist = RadioList(I).fwrev - fwrev
							matchCount = 1
							SearchResult = I
						End If
					End If
				Case Else
					If (RadioList(I).RadioType = RadioType) And (RadioList(I).ModelInfo = ModelInfo) Then
						matchCount = matchCount + 1
						thisdist = RadioList(I).fwrev - fwrev
						' Ranking: a slot older than the request (negative distance) beats any
						' slot at or above it. Among older slots the nearest one wins, and among
						' the rest the smallest distance wins. Example with a request of 40: a
						' first candidate at 56.5 (16.5) is replaced by one at 32.5 (-7.5), and a
						' later slot at 56.5 cannot displace it.
						If (bestdist >= 0) Then
							If (thisdist >= 0) Then
								' The comparison is strict, so when two slots are equally far
								' above the request, the lower index is kept.
								If thisdist < bestdist Then
									SearchResult = I
									bestdist = thisdist
								End If
							Else
								SearchResult = I
								bestdist = thisdist
							End If
						Else
							If (thisdist >= 0) Then
							ElseIf thisdist > bestdist Then
								SearchResult = I
								bestdist = thisdist
							End If
						End If
					End If
			End Select
			I = I + 1
		Loop Until I > RadioListSize
		' matchCount converts to Boolean here, and any nonzero count is True. It is 0 only when no
		' slot matched, or when every match was skipped by the 32.5 check.
		If matchCount Then
			Return (True)
		Else
			' The dialog is modal, so the function returns only after the user closes it.
			' SearchResult is not touched on this path.
			MsgBox("This radio's ID is not found in list of supported Radios", MsgBoxStyle.OkOnly Or MsgBoxStyle.Critical, "Radio ID Not Found!")
			Return (False)
		End If
	End Function

	''' <summary>
	''' Performs the same walk and revision ranking as SearchBy_Radio_Info, but identifies the model
	''' by its stored Name together with RadioType instead of ModelInfo. No return type is declared,
	''' so the True or False comes back as an Object.
	''' </summary>
	Public Function SearchBy_File_Info(fwrev As Single, RadioType As Byte, Name As String)
		Dim I, matchCount As Integer
		Dim thisdist, bestdist As Single
		matchCount = 0
		I = 0
		Do
			Select Case matchCount
				Case 0
					' Only the table name is trimmed. Name is compared exactly as passed, so
					' trailing spaces on it prevent a match. Names repeat across the families
					' (QUARINOR-151 is at slots 0 and 12), so RadioType is needed to pick one.
					If ((RTrim(RadioList(I).Name) = Name) And (RadioList(I).RadioType = RadioType)) Then
						' The 32.5 skip works as in the radio search. Example: a request of 56.5
						' for name QUARINOR-151 with RadioType &H38 reaches slot 12 at 56.5, which
						' is not skipped, and bestdist becomes 0.
						If ((fwrev >= 32.5F) And (RadioList(I).fwrev < 32.5F)) Then
						Else
							bestdist = RadioList(I).fwrev - fwrev
							matchCount = 1
							SearchResult = I
						End If
					End If
				Case Else
					If ((RTrim(RadioList(I).Name) = Name) And (RadioList(I).RadioType = RadioType)) Then
						matchCount = matchCount + 1
						thisdist = RadioList(I).fwrev - fwrev
						' This block repeats the radio search's ranking line for line. A change to
						' the rule in one function leaves the other unchanged.
						If (bestdist >= 0) Then
							If (thisdist >= 0) Then
								If thisdist < bestdist Then
									SearchResult = I
									bestdist = thisdist
								End If
							Else
								SearchResult = I
								bestdist = thisdist
							End If
						Else
							If (thisdist >= 0) Then
							ElseIf thisdist > bestdist Then
								SearchResult = I
								bestdist = thisdist
							End If
						End If
					End If
			End Select
			I = I + 1
		Loop Until I > RadioListSize
		' Nonzero matchCount means at least one slot was accepted. On failure SearchResult keeps its
		' previous value, so callers must check the return value before using it.
		If matchCount Then
			Return (True)
		Else
			' This failure path mirrors the radio search but uses its own message and title text.
			MsgBox("File Information not found in list of supported Radios", MsgBoxStyle.OkOnly Or MsgBoxStyle.Critical, "Radio Not Supported!")
			Return (False)
		End If
	End Function


End Module
