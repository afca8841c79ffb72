' Copies the selected radio's catalogue entry into form-wide fields, then derives region and
' variant flags and the frequency table numbers from the model name and firmware revision. It also
' saves the customer ID before handing off to CommitExpandedData, and fills the selcall ID boxes
' either from the radio's table or from its defaults. ModelProperties reads SearchResult and
' fwrev, so both must be set before it runs. It ends by calling Init_Freq_Table_NB2, which runs
' only after every flag and table has been set.
Option Strict Off
Option Explicit On

Partial Public Class FrmMain
    Inherits System.Windows.Forms.Form

#Region " Model and Selcall "

    ''' <summary>
    ''' SearchResult must be a valid index into RadioList. The catalogue fields are copied first
    ''' because ModelName drives every flag decision below.
    ''' </summary>
    Sub ModelProperties()

        VHFmodel = (RadioList(SearchResult).Band = VHF_BAND)
        RadioType = RadioList(SearchResult).RadioType
        ModelName = RTrim(RadioList(SearchResult).DefNamePref)
        ModelDescription = RadioList(SearchResult).ModelDescription
        EepromBytes = RadioList(SearchResult).EepromBytes

        ProcType = RadioList(SearchResult).ProcType
        Compand = RadioList(SearchResult).Compand
        N_Table_Freqs = RadioList(SearchResult).NFreqTable
        MaxChans = RadioList(SearchResult).MaxChan
        DTMFEncode = RadioList(SearchResult).DTMF_Enc
        TwoToneEncode = RadioList(SearchResult).TwoTone_Enc
        FamilyType = RadioList(SearchResult).FamilyType
        HiPwr = RadioList(SearchResult).HiPWR
        POSmodel = RadioList(SearchResult).POS
        ' Every variant flag is cleared on each call, so flags from a previously selected model
        ' never carry over to the next one.
        CAN = False
        CAN_GMRS = False
        BC = False
        MURS = False
        RQAmodel = False
        RCVRmodel = False
        PS = False
        EscalatePlus = False
        ETSI = False

        ' For example, fwrev 32.49 sets neither flag, 32.5 sets only ExpandedModel, and 32.52 sets
        ' both ExpandedModel and EscalatePlus.
        If fwrev < 32.5 Then
            ExpandedModel = False
        Else
            ExpandedModel = True
            If fwrev >= 32.52 Then EscalatePlus = True
        End If

        ' InStr returns the match position, so any name containing QUARINOR anywhere sets RQAmodel.
        If InStr(ModelName, "QUARINOR") Then RQAmodel = True

        ' Matching is exact against the trimmed name. A name sets at most one flag here, and a
        ' name that matches no Case leaves all of these flags False.
        Select Case ModelName

            Case "RQT-151-CANADA", "QUARINOR-151-CANADA", "QUARINOR-152-CANADA", "RQT-152-CANADA"
                CAN = True

            Case "RQT-451-CANADA", "QUARINOR-451-CANADA", "RQT-452-CANADA", "QUARINOR-452-CANADA"
                CAN = True

            Case "RQT-151-BC", "QUARINOR-151-BC", "QUARINOR-152-BC", "RQT-152-BC"
                BC = True

            Case "RQT-151-RCVR", "RQT-152-RCVR", "RQT-451-RCVR", "RQT-452-RCVR", "RQT-151-M-RCVR", "RQT-152-M-RCVR"
                RCVRmodel = True

            Case "RQT-151-PS", "RQT-151-M-PS", "RQT-152-PS", "RQT-152-M-PS", "RQT-451-PS", "RQT-452-PS"
                PS = True

            Case "QUARINOR-451-ETSI"
                ETSI = True

        End Select

        ' This is a separate Select so that a name can carry a MURS flag as well as a flag from
        ' above. For example, "RQT-152-M-PS" sets both PS and MURS.
        Select Case ModelName
            'Define MURS models here
            Case "RQT-151-M", "QUARINOR-151-M", "RQT-151-M-RCVR",
            "QUARINOR-152-M", "RQT-152-M",
            "RQT-152-M-RCVR", "RQT-151-M-PS", "RQT-152-M-PS", "QUARINOR-121M-MINI-3"

                MURS = True

        End Select


        ' This name appears in none of the CAN lists, so CAN stays False for it, and the UHF
        ' branch below can reach the CAN_GMRS case.
        If ModelName = "QUARINOR-451-CANADA-GMRS" Then CAN_GMRS = True

        ' CAN is tested before the other flags. The VHF branch ignores CAN_GMRS and the UHF branch
        ' ignores MURS. For example, "RQT-151-M" on VHF gets the seven-entry table, while a CAN
        ' model gets only entries 1 and 2.
        If VHFmodel Then

            If CAN Then
                VHF_Freq_Table = {1, 2}
            ElseIf MURS Then
                VHF_Freq_Table = {1, 2, 3, 4, 5, 6, 7}
            Else

                VHF_Freq_Table = {1, 2, 3, 4, 5, 6, 7, 8, 9, 10, 11, 12, 13, 14, 15, 16, 17, 18, 19, 20, 21, 22, 23, 24, 25, 26, 27}
            End If

        Else

            If CAN Then
                UHF_Freq_Table = {1, 2}
            ElseIf CAN_GMRS Then
                UHF_Freq_Table = {1, 2, 3, 4, 5, 6, 7, 8, 9, 10, 11, 12, 13, 14, 15, 16, 17, 18, 19, 20, 21, 22}
            Else
                ' The default UHF table starts at 9, not at 1.
                UHF_Freq_Table = {9, 10, 11, 12, 13, 14, 15, 16, 17, 18, 19, 20, 21, 22, 23, 24, 25, 26, 27, 28, 29, 30, 31, 32, 33, 34, 35, 36, 37, 38, 39, 40, 41, 42, 43, 44, 45, 46, 47, 48, 49, 50, 51, 52, 53, 54, 55, 56, 57, 58, 59, 60, 61, 62, 63, 64, 65, 66, 67, 68, 69, 70, 71, 72, 73, 74, 75, 76, 77, 78, 79, 80, 81, 82, 83, 84, 85, 86, 87, 88, 89, 90, 91, 92, 93, 94, 95, 96, 97, 98, 99, 100, 101, 102, 103, 104, 105, 106, 107, 108, 109, 110, 111, 112, 113, 114, 115, 116, 117, 118, 119, 120, 122}
            End If
        End If

        ' This call comes last so that it sees the tables and flags already set above.
        Init_Freq_Table_NB2()


    End Sub

    ''' <summary>
    ''' The customer ID and the rest of the screen are copied into RadioData here; False when
    ''' CommitExpandedData refuses a field.
    ''' </summary>
    Public Function CommitMainFormData() As Boolean

        'this subroutine will take all data on NB2 that 
        'needs saved and add it to radio.js of RadioData.
        'Therefore, when save is pressed, we have all the 
        'data we need to complete the operation

        RadioData.UserPrefs.EECust = RTrim(rtbCustID.Text)

        ' OldValue is cleared before CommitExpandedData runs, and that call's result becomes this
        ' function's result.
        OldValue = ""                       'Need a reset for completion.

        Return CommitExpandedData()
    End Function

    ''' <summary>
    ''' Shows ID code slots 0 to 9 in their own boxes and slot 14 in the E box. Slots 10 to 13 are
    ''' not displayed.
    ''' </summary>
    Sub Load_Selcall_Data()

        rtbIDCode0.Text = RadioData.IDCodeTable.IDCODE(0)
        rtbIDCode0.SelectionAlignment = HorizontalAlignment.Center
        rtbIDCode1.Text = RadioData.IDCodeTable.IDCODE(1)
        rtbIDCode1.SelectionAlignment = HorizontalAlignment.Center
        rtbIDCode2.Text = RadioData.IDCodeTable.IDCODE(2)
        rtbIDCode2.SelectionAlignment = HorizontalAlignment.Center
        rtbIDCode3.Text = RadioData.IDCodeTable.IDCODE(3)
        rtbIDCode3.SelectionAlignment = HorizontalAlignment.Center
        rtbIDCode4.Text = RadioData.IDCodeTable.IDCODE(4)
        rtbIDCode4.SelectionAlignment = HorizontalAlignment.Center
        rtbIDCode5.Text = RadioData.IDCodeTable.IDCODE(5)
        rtbIDCode5.SelectionAlignment = HorizontalAlignment.Center
        rtbIDCode6.Text = RadioData.IDCodeTable.IDCODE(6)
        rtbIDCode6.SelectionAlignment = HorizontalAlignment.Center
        rtbIDCode7.Text = RadioData.IDCodeTable.IDCODE(7)
        rtbIDCode7.SelectionAlignment = HorizontalAlignment.Center
        rtbIDCode8.Text = RadioData.IDCodeTable.IDCODE(8)
        rtbIDCode8.SelectionAlignment = HorizontalAlignment.Center
        rtbIDCode9.Text = RadioData.IDCodeTable.IDCODE(9)
        rtbIDCode9.SelectionAlignment = HorizontalAlignment.Center
        rtbIDCodeE.Text = RadioData.IDCodeTable.IDCODE(14)
        rtbIDCodeE.SelectionAlignment = HorizontalAlignment.Center
        ' A stored value of 255 is shown as 8000. Any other value is scaled by 1000/32 and
        ' truncated; for example, 10 becomes 312.5 and then 312. A stored 0 gives 0, which is
        ' raised to 1. The comparison against 0 depends on Option Strict Off converting the text
        ' to a number.
        If RadioData.IDCodeTable.IDDelay = 255 Then
            rtbIDDelay.Text = "8000"
        Else
            rtbIDDelay.Text = Int(RadioData.IDCodeTable.IDDelay / 32 * 1000)
            If rtbIDDelay.Text <= 0 Then rtbIDDelay.Text = 1        'must be 1 or higher
        End If
        rtbIDDelay.SelectionAlignment = HorizontalAlignment.Center
        ' Duration uses the same 255 rule, 1000/32 scaling and minimum of 1 as the delay.
        If RadioData.IDCodeTable.IDDuration = 255 Then
            rtbIDDuration.Text = "8000"
        Else
            rtbIDDuration.Text = Int(RadioData.IDCodeTable.IDDuration / 32 * 1000)
            If rtbIDDuration.Text <= 0 Then rtbIDDuration.Text = 1     'must be 1 or higher
        End If
        rtbIDDuration.SelectionAlignment = HorizontalAlignment.Center
        ' Repaints the form so that all the boxes show their new values together.
        Refresh()

    End Sub

    ''' <summary>
    ''' Only the on-screen boxes are reset, and nothing is written to RadioData here. The codes come
    ''' from IDCodeTableDef, using the same slot layout that Load_Selcall_Data uses.
    ''' </summary>
    Private Sub cmdResetSelCall_Click(sender As Object, e As EventArgs) Handles cmdResetSelCall.Click
        rtbIDCode0.Text = RadioData.IDCodeTableDef.IDCODE(0)
        rtbIDCode0.SelectionAlignment = HorizontalAlignment.Center
        rtbIDCode1.Text = RadioData.IDCodeTableDef.IDCODE(1)
        rtbIDCode1.SelectionAlignment = HorizontalAlignment.Center
        rtbIDCode2.Text = RadioData.IDCodeTableDef.IDCODE(2)
        rtbIDCode2.SelectionAlignment = HorizontalAlignment.Center
        rtbIDCode3.Text = RadioData.IDCodeTableDef.IDCODE(3)
        rtbIDCode3.SelectionAlignment = HorizontalAlignment.Center
        rtbIDCode4.Text = RadioData.IDCodeTableDef.IDCODE(4)
        rtbIDCode4.SelectionAlignment = HorizontalAlignment.Center
        rtbIDCode5.Text = RadioData.IDCodeTableDef.IDCODE(5)
        rtbIDCode5.SelectionAlignment = HorizontalAlignment.Center
        rtbIDCode6.Text = RadioData.IDCodeTableDef.IDCODE(6)
        rtbIDCode6.SelectionAlignment = HorizontalAlignment.Center
        rtbIDCode7.Text = RadioData.IDCodeTableDef.IDCODE(7)
        rtbIDCode7.SelectionAlignment = HorizontalAlignment.Center
        rtbIDCode8.Text = RadioData.IDCodeTableDef.IDCODE(8)
        rtbIDCode8.SelectionAlignment = HorizontalAlignment.Center
        rtbIDCode9.Text = RadioData.IDCodeTableDef.IDCODE(9)
        rtbIDCode9.SelectionAlignment = HorizontalAlignment.Center
        rtbIDCodeE.Text = RadioData.IDCodeTableDef.IDCODE(14)
        rtbIDCodeE.SelectionAlignment = HorizontalAlignment.Center
        ' Delay and duration are set to the fixed values 300 and 100 rather than being scaled from
        ' a default table.
        rtbIDDelay.Text = 300
        rtbIDDelay.SelectionAlignment = HorizontalAlignment.Center
        rtbIDDuration.Text = 100
        rtbIDDuration.SelectionAlignment = HorizontalAlignment.Center
        Refresh()
    End Sub


#End Region

End Class
