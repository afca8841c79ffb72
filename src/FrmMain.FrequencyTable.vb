' Builds the frequency list the form uses in reply mode, and turns a single frequency into a
' numbered display line. Init_Freq_Table resizes the shared Types.RadioData.FreqTable and BWTable
' arrays and fills them from the form's flags: VHFmodel, CAN, BC, MURS, CAN_GMRS, ETSI and
' ExpandedModel. Those flags must be set before it runs. dot_star_tag does not read the arrays. It
' matches a frequency against fixed literals and produces a location number and, for some
' frequencies, a tag, handing both back through ByRef parameters and inside the returned string.
' Many location numbers equal a frequency's slot in one of Init_Freq_Table's lists plus one, so a
' frequency added to or moved in one method has no matching entry in the other until both are
' changed.
Partial Public Class FrmMain
    Inherits System.Windows.Forms.Form

#Region "Reply Mode Support Methods"


    ''' <summary>
    ''' The flags are read when the method is called, and the order of the If tests decides which
    ''' flag wins. Within VHF, CAN wins over BC, BC wins over MURS, and the default list is used
    ''' when none of the three is set. Within UHF, CAN wins over CAN_GMRS, and the long list is used
    ''' only when ETSI is False. With VHFmodel False, ETSI True and both CAN flags False, no branch
    ''' writes anything, so every frequency stays 0 and every bandwidth flag stays True.
    ''' </summary>
    Public Sub Init_Freq_Table()
        ' ReDim without Preserve drops the previous arrays, so a call after the flags change keeps
        ' nothing of the earlier model. Both arrays get upper bound N_Table_Freqs, which gives
        ' N_Table_Freqs + 1 slots. Slots a branch does not fill keep the Double default of 0.
        ' N_Table_Freqs must be at least the highest index a branch writes, 26 for expanded VHF
        ' and 121 for expanded UHF, or the assignment throws IndexOutOfRangeException.
        ReDim Types.RadioData.BWTable(N_Table_Freqs)
        ReDim Types.RadioData.FreqTable(N_Table_Freqs)

        ' Sets every slot to True first, including slots no branch fills. The region branches
        ' below set only slots 0 and 1 to False, so every other slot keeps True. Example: with CAN
        ' on VHF, BWTable ends as False, False, True, True and so on up to N_Table_Freqs.
        For i = 0 To N_Table_Freqs
            Types.RadioData.BWTable(i) = True
        Next

        ' VHFmodel picks the band. True selects the 150 to 158 range lists below, and False falls
        ' to the UHF lists in the Else branch.
        If VHFmodel Then
            ' The CAN branch fills only two slots and clears their bandwidth flags. Slots 2 and up
            ' keep frequency 0 and bandwidth True.
            If CAN Then
                Types.RadioData.FreqTable(0) = 151.055
                Types.RadioData.FreqTable(1) = 151.115
                Types.RadioData.BWTable(0) = False
                Types.RadioData.BWTable(1) = False
            ElseIf BC Then
                Types.RadioData.FreqTable(0) = 154.1
                Types.RadioData.FreqTable(1) = 158.94
                Types.RadioData.BWTable(0) = False
                Types.RadioData.BWTable(1) = False
            ElseIf MURS Then
                Types.RadioData.FreqTable(0) = 154.6
                Types.RadioData.FreqTable(1) = 154.57
                Types.RadioData.FreqTable(2) = 151.82
                Types.RadioData.FreqTable(3) = 151.88
                Types.RadioData.FreqTable(4) = 151.94
                Types.RadioData.FreqTable(5) = 154.6
                Types.RadioData.FreqTable(6) = 154.57
                Types.RadioData.BWTable(0) = False
                Types.RadioData.BWTable(1) = False
            Else
                Types.RadioData.FreqTable(0) = 151.625
                Types.RadioData.FreqTable(1) = 151.955
                Types.RadioData.FreqTable(2) = 151.925
                Types.RadioData.FreqTable(3) = 154.54
                Types.RadioData.FreqTable(4) = 154.515
                Types.RadioData.FreqTable(5) = 154.655
                Types.RadioData.FreqTable(6) = 151.685
                Types.RadioData.FreqTable(7) = 151.715
                Types.RadioData.FreqTable(8) = 151.775
                Types.RadioData.FreqTable(9) = 151.805
                Types.RadioData.FreqTable(10) = 151.835
                Types.RadioData.FreqTable(11) = 151.895
                Types.RadioData.FreqTable(12) = 154.49
                Types.RadioData.FreqTable(13) = 151.655
                Types.RadioData.FreqTable(14) = 151.745
                Types.RadioData.FreqTable(15) = 151.865
                Types.RadioData.FreqTable(16) = 151.7
                Types.RadioData.FreqTable(17) = 151.76
                Types.RadioData.FreqTable(18) = 152.7
                ' ExpandedModel adds slots 19 to 26. Without it those slots stay 0. This branch is
                ' the one that needs N_Table_Freqs to reach 26.
                If ExpandedModel Then
                    Types.RadioData.FreqTable(19) = 152.885
                    Types.RadioData.FreqTable(20) = 152.915
                    Types.RadioData.FreqTable(21) = 152.945
                    Types.RadioData.FreqTable(22) = 151.5125
                    Types.RadioData.FreqTable(23) = 154.5275
                    Types.RadioData.FreqTable(24) = 153.005
                    Types.RadioData.FreqTable(25) = 158.4
                    Types.RadioData.FreqTable(26) = 158.4075
                End If
            End If
        Else ' UHF
            ' The UHF CAN pair, handled like the VHF CAN branch: two slots with bandwidth False,
            ' and the rest 0 with bandwidth True.
            If CAN Then
                Types.RadioData.FreqTable(0) = 458.6625
                Types.RadioData.FreqTable(1) = 469.2625
                Types.RadioData.BWTable(0) = False
                Types.RadioData.BWTable(1) = False
            ElseIf CAN_GMRS Then
                Types.RadioData.FreqTable(0) = 462.5625
                Types.RadioData.FreqTable(1) = 462.5875
                Types.RadioData.FreqTable(2) = 462.6125
                Types.RadioData.FreqTable(3) = 462.6375
                Types.RadioData.FreqTable(4) = 462.6625
                Types.RadioData.FreqTable(5) = 462.6875
                Types.RadioData.FreqTable(6) = 462.7125
                Types.RadioData.FreqTable(7) = 467.5625
                Types.RadioData.FreqTable(8) = 467.5875
                Types.RadioData.FreqTable(9) = 467.6125
                Types.RadioData.FreqTable(10) = 467.6375
                Types.RadioData.FreqTable(11) = 467.6625
                Types.RadioData.FreqTable(12) = 467.6875
                Types.RadioData.FreqTable(13) = 467.7125
                Types.RadioData.FreqTable(14) = 462.55
                Types.RadioData.FreqTable(15) = 462.575
                Types.RadioData.FreqTable(16) = 462.6
                Types.RadioData.FreqTable(17) = 462.625
                Types.RadioData.FreqTable(18) = 462.65
                Types.RadioData.FreqTable(19) = 462.675
                Types.RadioData.FreqTable(20) = 462.7
                Types.RadioData.FreqTable(21) = 462.725
            ElseIf Not ETSI Then
                Types.RadioData.FreqTable(0) = 467.7625
                Types.RadioData.FreqTable(1) = 467.8125
                Types.RadioData.FreqTable(2) = 464.55
                Types.RadioData.FreqTable(3) = 464.5
                Types.RadioData.FreqTable(4) = 467.85
                Types.RadioData.FreqTable(5) = 467.875
                Types.RadioData.FreqTable(6) = 467.9
                Types.RadioData.FreqTable(7) = 467.925
                Types.RadioData.FreqTable(8) = 469.2625
                Types.RadioData.FreqTable(9) = 462.575
                Types.RadioData.FreqTable(10) = 462.625
                Types.RadioData.FreqTable(11) = 462.675
                Types.RadioData.FreqTable(12) = 464.325
                Types.RadioData.FreqTable(13) = 464.825
                Types.RadioData.FreqTable(14) = 469.5
                Types.RadioData.FreqTable(15) = 469.55
                Types.RadioData.FreqTable(16) = 463.2625
                Types.RadioData.FreqTable(17) = 464.9125
                Types.RadioData.FreqTable(18) = 464.6
                Types.RadioData.FreqTable(19) = 464.7
                Types.RadioData.FreqTable(20) = 462.725
                Types.RadioData.FreqTable(21) = 464.5
                Types.RadioData.FreqTable(22) = 464.55
                Types.RadioData.FreqTable(23) = 467.7625
                Types.RadioData.FreqTable(24) = 467.8125
                Types.RadioData.FreqTable(25) = 467.85
                Types.RadioData.FreqTable(26) = 467.875
                Types.RadioData.FreqTable(27) = 467.9
                Types.RadioData.FreqTable(28) = 467.925
                Types.RadioData.FreqTable(29) = 461.0375
                Types.RadioData.FreqTable(30) = 461.0625
                Types.RadioData.FreqTable(31) = 461.0875
                Types.RadioData.FreqTable(32) = 461.1125
                Types.RadioData.FreqTable(33) = 461.1375
                Types.RadioData.FreqTable(34) = 461.1625
                Types.RadioData.FreqTable(35) = 461.1875
                Types.RadioData.FreqTable(36) = 461.2125
                Types.RadioData.FreqTable(37) = 461.2375
                Types.RadioData.FreqTable(38) = 461.2625
                Types.RadioData.FreqTable(39) = 461.2875
                Types.RadioData.FreqTable(40) = 461.3125
                Types.RadioData.FreqTable(41) = 461.3375
                Types.RadioData.FreqTable(42) = 461.3625
                Types.RadioData.FreqTable(43) = 462.7625
                Types.RadioData.FreqTable(44) = 462.7875
                Types.RadioData.FreqTable(45) = 462.8125
                Types.RadioData.FreqTable(46) = 462.8375
                Types.RadioData.FreqTable(47) = 462.8625
                Types.RadioData.FreqTable(48) = 462.8875
                Types.RadioData.FreqTable(49) = 462.9125
                Types.RadioData.FreqTable(50) = 464.4875
                Types.RadioData.FreqTable(51) = 464.5125
                Types.RadioData.FreqTable(52) = 464.5375
                Types.RadioData.FreqTable(53) = 464.5625
                Types.RadioData.FreqTable(54) = 466.0375
                Types.RadioData.FreqTable(55) = 466.0625
                Types.RadioData.FreqTable(56) = 466.0875
                Types.RadioData.FreqTable(57) = 466.1125
                Types.RadioData.FreqTable(58) = 466.1375
                Types.RadioData.FreqTable(59) = 466.1625
                Types.RadioData.FreqTable(60) = 466.1875
                Types.RadioData.FreqTable(61) = 466.2125
                Types.RadioData.FreqTable(62) = 466.2375
                Types.RadioData.FreqTable(63) = 466.2625
                Types.RadioData.FreqTable(64) = 466.2875
                Types.RadioData.FreqTable(65) = 466.3125
                Types.RadioData.FreqTable(66) = 466.3375
                Types.RadioData.FreqTable(67) = 466.3625
                Types.RadioData.FreqTable(68) = 467.7875
                Types.RadioData.FreqTable(69) = 467.8375
                Types.RadioData.FreqTable(70) = 467.8625
                Types.RadioData.FreqTable(71) = 467.8875
                Types.RadioData.FreqTable(72) = 467.9125
                Types.RadioData.FreqTable(73) = 469.4875
                Types.RadioData.FreqTable(74) = 469.5125
                Types.RadioData.FreqTable(75) = 469.5375
                Types.RadioData.FreqTable(76) = 469.5625
                ' ExpandedModel extends the list to slot 121, the highest index written anywhere
                ' in the method. If N_Table_Freqs is smaller, the first assignment past the bound
                ' throws.
                If ExpandedModel Then
                    Types.RadioData.FreqTable(77) = 462.1875
                    Types.RadioData.FreqTable(78) = 462.4625
                    Types.RadioData.FreqTable(79) = 462.4875
                    Types.RadioData.FreqTable(80) = 462.5125
                    Types.RadioData.FreqTable(81) = 467.1875
                    Types.RadioData.FreqTable(82) = 467.4625
                    Types.RadioData.FreqTable(83) = 467.4875
                    Types.RadioData.FreqTable(84) = 467.5125
                    Types.RadioData.FreqTable(85) = 451.1875
                    Types.RadioData.FreqTable(86) = 451.2375
                    Types.RadioData.FreqTable(87) = 451.2875
                    Types.RadioData.FreqTable(88) = 451.3375
                    Types.RadioData.FreqTable(89) = 451.4375
                    Types.RadioData.FreqTable(90) = 451.5375
                    Types.RadioData.FreqTable(91) = 451.6375
                    Types.RadioData.FreqTable(92) = 452.3125
                    Types.RadioData.FreqTable(93) = 452.5375
                    Types.RadioData.FreqTable(94) = 452.4125
                    Types.RadioData.FreqTable(95) = 452.5125
                    Types.RadioData.FreqTable(96) = 452.7625
                    Types.RadioData.FreqTable(97) = 452.8625
                    Types.RadioData.FreqTable(98) = 456.1875
                    Types.RadioData.FreqTable(99) = 456.2375
                    Types.RadioData.FreqTable(100) = 456.2875
                    Types.RadioData.FreqTable(101) = 468.2125
                    Types.RadioData.FreqTable(102) = 468.2625
                    Types.RadioData.FreqTable(103) = 468.3125
                    Types.RadioData.FreqTable(104) = 468.3625
                    Types.RadioData.FreqTable(105) = 468.4125
                    Types.RadioData.FreqTable(106) = 468.4625
                    Types.RadioData.FreqTable(107) = 468.5125
                    Types.RadioData.FreqTable(108) = 468.5625
                    Types.RadioData.FreqTable(109) = 468.6125
                    Types.RadioData.FreqTable(110) = 468.6625
                    Types.RadioData.FreqTable(111) = 456.3375
                    Types.RadioData.FreqTable(112) = 456.4375
                    Types.RadioData.FreqTable(113) = 456.5375
                    Types.RadioData.FreqTable(114) = 456.6375
                    Types.RadioData.FreqTable(115) = 457.3125
                    Types.RadioData.FreqTable(116) = 457.4125
                    Types.RadioData.FreqTable(117) = 457.5125
                    Types.RadioData.FreqTable(118) = 457.7625
                    Types.RadioData.FreqTable(119) = 457.8625
                    Types.RadioData.FreqTable(120) = 461.3175
                    Types.RadioData.FreqTable(121) = 464.8375
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Builds one display line: the location number formatted to at least two digits, then two
    ''' spaces, then the text from Types.FormatFreq, then, for tagged frequencies, two spaces and
    ''' the tag. dst_Tble receives the same number text, and dst_Tag receives the tag with one
    ''' leading space. dst_Tag is assigned only for tagged frequencies, so an untagged one leaves
    ''' the caller's value unchanged. bw is read only for 154.6 and 154.57.
    ''' </summary>
    Function dot_star_tag(ByVal frequency As Double, ByVal bw As Byte, Optional ByRef dst_Tble As String = "", Optional ByRef dst_Tag As String = "") As String
        Dim dst As String
        ' Stays 0 when no literal matches, so an unknown frequency comes back as "00" with no tag.
        Dim loc As Integer = 0
        ' The two leading spaces set the frequency text apart from the number that is put in front
        ' at the end.
        dst = "  " + Types.FormatFreq(frequency)
        ' Matching compares Doubles for equality against literals in this order, and the first
        ' match wins. A value whose bits differ from the literal matches nothing and ends as loc
        ' 0. Example: 151.625 sets dst_Tag to " Red Dot" and dst_Tble to "03".
        If frequency = 151.625 Then
            dst_Tag = " Red Dot"
            dst += "  Red Dot"
            loc = 3
        ElseIf frequency = 151.82 Then
            dst_Tag = " MURS"
            dst += "  MURS"
            loc = 19
        ElseIf frequency = 151.88 Then
            dst_Tag = " MURS"
            dst += "  MURS"
            loc = 20
        ElseIf frequency = 151.94 Then
            dst_Tag = " MURS"
            dst += "  MURS"
            loc = 21
        ElseIf frequency = 151.955 Then
            dst_Tag = " Purple Dot"
            dst += "  Purple Dot"
            loc = 4
        ElseIf frequency = 154.57 Then
            ' The tag here depends on bw. A value of 0 gives the dot tag and 2, and any other byte
            ' gives MURS and 23.
            If bw = 0 Then
                dst_Tag = " Blue Dot"
                dst += "  Blue Dot"
                loc = 2
            Else
                dst_Tag = " MURS"
                dst += "  MURS"
                loc = 23
            End If
        ElseIf frequency = 154.6 Then
            ' Same bw split as 154.57: 0 gives the dot tag and 1, anything else gives MURS and 22.
            If bw = 0 Then
                dst_Tag = " Green Dot"
                dst += "  Green Dot"
                loc = 1
            Else
                dst_Tag = " MURS"
                dst += "  MURS"
                loc = 22
            End If
        ElseIf frequency = 151.925 Then
            ' From here on the VHF frequencies get a number but no tag, so dst_Tag is left as the
            ' caller passed it.
            loc = 5
        ElseIf frequency = 154.54 Then
            loc = 6
        ElseIf frequency = 154.515 Then
            loc = 7
        ElseIf frequency = 154.655 Then
            loc = 8
        ElseIf frequency = 151.685 Then
            loc = 9
        ElseIf frequency = 151.715 Then
            loc = 10
        ElseIf frequency = 151.775 Then
            loc = 11
        ElseIf frequency = 151.805 Then
            loc = 12
        ElseIf frequency = 151.835 Then
            loc = 13
        ElseIf frequency = 151.895 Then
            loc = 14
        ElseIf frequency = 154.49 Then
            loc = 15
        ElseIf frequency = 151.655 Then
            loc = 16
        ElseIf frequency = 151.745 Then
            loc = 17
        ElseIf frequency = 151.865 Then
            loc = 18
        ElseIf frequency = 151.7 Then
            loc = 24
        ElseIf frequency = 151.76 Then
            loc = 25
        ElseIf frequency = 152.7 Then
            loc = 26
        ElseIf frequency = 152.885 Then
            loc = 27
        ElseIf frequency = 152.915 Then
            loc = 28
        ElseIf frequency = 152.945 Then
            loc = 29
        ElseIf frequency = 151.5125 Then
            loc = 30
        ElseIf frequency = 154.5275 Then
            loc = 31
        ElseIf frequency = 153.005 Then
            loc = 32
        ElseIf frequency = 158.4 Then
            loc = 33
        ElseIf frequency = 158.4075 Then
            loc = 34
        ElseIf frequency = 151.055 Then
            ' This frequency depends on CAN, not bw. Under CAN it gives 1, its slot 0 in the VHF
            ' CAN list plus one. Otherwise it gives 35, the same number 154.5475 yields.
            If [CAN] Then
                loc = 1
            Else
                loc = 35
            End If
        ElseIf frequency = 151.115 Then
            loc = 2
        ElseIf frequency = 154.1 Then
            loc = 1
        ElseIf frequency = 158.94 Then
            loc = 2
        ElseIf frequency = 154.5475 Then
            loc = 35
        ElseIf frequency = 152.9 Then
            loc = 36


            ' UHF
        ElseIf frequency = 458.6625 Then
            loc = 1
        ElseIf frequency = 469.2625 Then
            ' 469.2625 is slot 1 in the UHF CAN list and slot 8 in the long UHF list. So CAN gives
            ' 2 and otherwise it gives 9, each being the slot plus one.
            If [CAN] Then
                loc = 2
            Else
                loc = 9
            End If
        ElseIf frequency = 462.575 Then
            ' Three shared frequencies switch both tag and number on CAN_GMRS. Example: 462.575 is
            ' slot 15 of the CAN_GMRS list, giving 16 and " Canada GMRS". Otherwise it is slot 9
            ' of the long list, giving 10 and " White Dot".
            If CAN_GMRS Then
                dst_Tag = " Canada GMRS"
                dst += "  Canada GMRS"
                loc = 16
            Else
                dst_Tag = " White Dot"
                dst += "  White Dot"
                loc = 10
            End If
        ElseIf frequency = 462.625 Then
            If CAN_GMRS Then
                dst_Tag = " Canada GMRS"
                dst += "  Canada GMRS"
                loc = 18
            Else
                dst_Tag = " Black Dot"
                dst += "  Black Dot"
                loc = 11
            End If
        ElseIf frequency = 462.675 Then
            If CAN_GMRS Then
                dst_Tag = " Canada GMRS"
                dst += "  Canada GMRS"
                loc = 20
            Else
                dst_Tag = " Orange Dot"
                dst += "  Orange Dot"
                loc = 12
            End If
        ElseIf frequency = 464.325 Then
            ' Untagged entries of the long UHF list, numbered as their slot plus one. For example,
            ' 464.325 at slot 12 gives 13, and 464.7 at slot 19 gives 20.
            loc = 13
        ElseIf frequency = 464.825 Then
            loc = 14
        ElseIf frequency = 469.5 Then
            loc = 15
        ElseIf frequency = 469.55 Then
            loc = 16
        ElseIf frequency = 463.2625 Then
            loc = 17
        ElseIf frequency = 464.9125 Then
            loc = 18
        ElseIf frequency = 464.6 Then
            loc = 19
        ElseIf frequency = 464.7 Then
            loc = 20
        ElseIf frequency = 462.725 Then
            ' Under CAN_GMRS, 462.725 gets the tag and 22, which is its slot 21 there plus one.
            ' Otherwise it gets 21 with no tag, from slot 20 of the long list. Of the frequencies
            ' that switch on CAN_GMRS, it is the only one left untagged in the other case.
            If CAN_GMRS Then
                dst_Tag = " Canada GMRS"
                dst += "  Canada GMRS"
                loc = 22
            Else
                loc = 21
            End If
        ElseIf frequency = 464.5 Then
            ' The tagged entries from 464.5 to 467.925 do not depend on any flag. 464.5 sits at
            ' slots 3 and 21 and 464.55 at slots 2 and 22. The numbers 22 and 23 given here match
            ' the later slot plus one.
            dst_Tag = " Brown Dot"
            dst += "  Brown Dot"
            loc = 22
        ElseIf frequency = 464.55 Then
            dst_Tag = " Yellow Dot"
            dst += "  Yellow Dot"
            loc = 23
        ElseIf frequency = 467.7625 Then
            dst_Tag = " J"
            dst += "  J"
            loc = 24
        ElseIf frequency = 467.8125 Then
            dst_Tag = " K"
            dst += "  K"
            loc = 25
        ElseIf frequency = 467.85 Then
            dst_Tag = " Silver Star"
            dst += "  Silver Star"
            loc = 26
        ElseIf frequency = 467.875 Then
            dst_Tag = " Gold Star"
            dst += "  Gold Star"
            loc = 27
        ElseIf frequency = 467.9 Then
            dst_Tag = " Red Star"
            dst += "  Red Star"
            loc = 28
        ElseIf frequency = 467.925 Then
            dst_Tag = " Blue Star"
            dst += "  Blue Star"
            loc = 29
        ElseIf frequency = 461.0375 Then
            loc = 30
        ElseIf frequency = 461.0625 Then
            loc = 31
        ElseIf frequency = 461.0875 Then
            loc = 32
        ElseIf frequency = 461.1125 Then
            loc = 33
        ElseIf frequency = 461.1375 Then
            loc = 34
        ElseIf frequency = 461.1625 Then
            loc = 35
        ElseIf frequency = 461.1875 Then
            loc = 36
        ElseIf frequency = 461.2125 Then
            loc = 37
        ElseIf frequency = 461.2375 Then
            loc = 38
        ElseIf frequency = 461.2625 Then
            loc = 39
        ElseIf frequency = 461.2875 Then
            loc = 40
        ElseIf frequency = 461.3125 Then
            loc = 41
        ElseIf frequency = 461.3375 Then
            loc = 42
        ElseIf frequency = 461.3625 Then
            loc = 43
        ElseIf frequency = 462.7625 Then
            loc = 44
        ElseIf frequency = 462.7875 Then
            loc = 45
        ElseIf frequency = 462.8125 Then
            loc = 46
        ElseIf frequency = 462.8375 Then
            loc = 47
        ElseIf frequency = 462.8625 Then
            loc = 48
        ElseIf frequency = 462.8875 Then
            loc = 49
        ElseIf frequency = 462.9125 Then
            loc = 50
        ElseIf frequency = 464.4875 Then
            loc = 51
        ElseIf frequency = 464.5125 Then
            loc = 52
        ElseIf frequency = 464.5375 Then
            loc = 53
        ElseIf frequency = 464.5625 Then
            loc = 54
        ElseIf frequency = 466.0375 Then
            loc = 55
        ElseIf frequency = 466.0625 Then
            loc = 56
        ElseIf frequency = 466.0875 Then
            loc = 57
        ElseIf frequency = 466.1125 Then
            loc = 58
        ElseIf frequency = 466.1375 Then
            loc = 59
        ElseIf frequency = 466.1625 Then
            loc = 60
        ElseIf frequency = 466.1875 Then
            loc = 61
        ElseIf frequency = 466.2125 Then
            loc = 62
        ElseIf frequency = 466.2375 Then
            loc = 63
        ElseIf frequency = 466.2625 Then
            loc = 64
        ElseIf frequency = 466.2875 Then
            loc = 65
        ElseIf frequency = 466.3125 Then
            loc = 66
        ElseIf frequency = 466.3375 Then
            loc = 67
        ElseIf frequency = 466.3625 Then
            loc = 68
        ElseIf frequency = 467.7875 Then
            loc = 69
        ElseIf frequency = 467.8375 Then
            loc = 70
        ElseIf frequency = 467.8625 Then
            loc = 71
        ElseIf frequency = 467.8875 Then
            loc = 72
        ElseIf frequency = 467.9125 Then
            loc = 73
        ElseIf frequency = 469.4875 Then
            loc = 74
        ElseIf frequency = 469.5125 Then
            loc = 75
        ElseIf frequency = 469.5375 Then
            loc = 76
        ElseIf frequency = 469.5625 Then
            loc = 77

        ElseIf frequency = 462.1875 Then
            loc = 78
        ElseIf frequency = 462.4625 Then
            loc = 79
        ElseIf frequency = 462.4875 Then
            loc = 80
        ElseIf frequency = 462.5125 Then
            loc = 81
        ElseIf frequency = 467.1875 Then
            loc = 82
        ElseIf frequency = 467.4625 Then
            loc = 83
        ElseIf frequency = 467.4875 Then
            loc = 84
        ElseIf frequency = 467.5125 Then
            loc = 85
        ElseIf frequency = 451.1875 Then
            loc = 86
        ElseIf frequency = 451.2375 Then
            loc = 87
        ElseIf frequency = 451.2875 Then
            loc = 88
        ElseIf frequency = 451.3375 Then
            loc = 89
        ElseIf frequency = 451.4375 Then
            loc = 90
        ElseIf frequency = 451.5375 Then
            loc = 91
        ElseIf frequency = 451.6375 Then
            loc = 92
        ElseIf frequency = 452.3125 Then
            loc = 93
        ElseIf frequency = 452.5375 Then
            loc = 94
        ElseIf frequency = 452.4125 Then
            loc = 95
        ElseIf frequency = 452.5125 Then
            loc = 96
        ElseIf frequency = 452.7625 Then
            loc = 97
        ElseIf frequency = 452.8625 Then
            loc = 98
        ElseIf frequency = 456.1875 Then
            loc = 99
        ElseIf frequency = 456.2375 Then
            loc = 100
        ElseIf frequency = 456.2875 Then
            loc = 101
        ElseIf frequency = 468.2125 Then
            loc = 102
        ElseIf frequency = 468.2625 Then
            loc = 103
        ElseIf frequency = 468.3125 Then
            loc = 104
        ElseIf frequency = 468.3625 Then
            loc = 105
        ElseIf frequency = 468.4125 Then
            loc = 106
        ElseIf frequency = 468.4625 Then
            loc = 107
        ElseIf frequency = 468.5125 Then
            loc = 108
        ElseIf frequency = 468.5625 Then
            loc = 109
        ElseIf frequency = 468.6125 Then
            loc = 110
        ElseIf frequency = 468.6625 Then
            loc = 111
        ElseIf frequency = 456.3375 Then
            loc = 112
        ElseIf frequency = 456.4375 Then
            loc = 113
        ElseIf frequency = 456.5375 Then
            loc = 114
        ElseIf frequency = 456.6375 Then
            loc = 115
        ElseIf frequency = 457.3125 Then
            loc = 116
        ElseIf frequency = 457.4125 Then
            loc = 117
        ElseIf frequency = 457.5125 Then
            loc = 118
        ElseIf frequency = 457.7625 Then
            loc = 119
        ElseIf frequency = 457.8625 Then
            loc = 120
        ElseIf frequency = 461.3175 Then
            loc = 121
        ElseIf frequency = 464.8375 Then
            loc = 122


        ElseIf frequency = 462.5625 Then
            dst_Tag = " Canada GMRS"
            dst += "  Canada GMRS"
            loc = 1
        ElseIf frequency = 462.5875 Then
            dst_Tag = " Canada GMRS"
            dst += "  Canada GMRS"
            loc = 2
        ElseIf frequency = 462.6125 Then
            dst_Tag = " Canada GMRS"
            dst += "  Canada GMRS"
            loc = 3
        ElseIf frequency = 462.6375 Then
            dst_Tag = " Canada GMRS"
            dst += "  Canada GMRS"
            loc = 4
        ElseIf frequency = 462.6625 Then
            dst_Tag = " Canada GMRS"
            dst += "  Canada GMRS"
            loc = 5
        ElseIf frequency = 462.6875 Then
            dst_Tag = " Canada GMRS"
            dst += "  Canada GMRS"
            loc = 6
        ElseIf frequency = 462.7125 Then
            dst_Tag = " Canada GMRS"
            dst += "  Canada GMRS"
            loc = 7
        ElseIf frequency = 462.55 Then
            dst_Tag = " Canada GMRS"
            dst += "  Canada GMRS"
            loc = 15
        ElseIf frequency = 462.6 Then
            dst_Tag = " Canada GMRS"
            dst += "  Canada GMRS"
            loc = 17
        ElseIf frequency = 462.65 Then
            dst_Tag = " Canada GMRS"
            dst += "  Canada GMRS"
            loc = 19
        ElseIf frequency = 462.7 Then
            dst_Tag = " Canada GMRS"
            dst += "  Canada GMRS"
            loc = 21

        ElseIf frequency = 467.5625 Then
            loc = 8
        ElseIf frequency = 467.5875 Then
            loc = 9
        ElseIf frequency = 467.6125 Then
            loc = 10
        ElseIf frequency = 467.6375 Then
            loc = 11
        ElseIf frequency = 467.6625 Then
            loc = 12
        ElseIf frequency = 467.6875 Then
            loc = 13
        ElseIf frequency = 467.7125 Then
            loc = 14
        End If

        ' The Visual Basic Format call with "00" pads to at least two digits without cutting
        ' longer numbers, so 3 gives "03" and 122 gives "122".
        dst_Tble = Format(loc, "00")
        ' The number comes first, followed by dst. For an unmatched frequency the result is "00",
        ' two spaces and the frequency text, with no tag.
        Return Format(loc, "00") + dst
    End Function

#End Region

End Class
