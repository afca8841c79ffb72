' Declares the record type for one RadioList entry, plus module-level variables and constants.
' These include SearchResult, which both searches in the table code set to the chosen slot index.
Partial Module Common_Globals

	''' <summary>
	''' One supported model. LoadRadioList sets every field, and the searches compare only Name,
	''' fwrev, RadioType and ModelInfo.
	''' </summary>
	Public Structure RadioListItemType
		Dim DefNamePref As String
		Dim ModelDescription As String
		Dim Name As String
		Dim fwrev As Single
		Dim ID_Num As Integer
		Dim RadioType As Byte
		Dim ModelInfo As Integer
		Dim Band As Integer
		Dim MaxChan As Integer
		Dim NFreqTable As Integer
		Dim EepromBytes As Integer
		Dim MemMapId As Integer
		Dim FamilyType As Byte
		Dim Compand As Byte
		Dim ProcType As Byte
		Dim DTMF_Enc As Boolean
		Dim TwoTone_Enc As Boolean
		Dim HiPWR As Boolean
		Dim POS As Boolean

	End Structure

	Public MyTXTWriter As IO.StreamWriter

	Public MyFileName As String
	Public MyNewLine As String
	Public MyText1 As String
	Public MyText2 As String
	Public MyText3 As String

	Public SearchResult As Integer	'Returns index to RadioList where parameters were found
	Public outBufCtr As Integer

'Radio Specific Constants

	Public Const NTABS As Integer = 36
	Public Const NTABS2 As Integer = 23
	Public Const NTABS3 As Integer = 35
	Public Const NTABS4 As Integer = 66
	Public JMX141QcTbl(52) As Byte

End Module
