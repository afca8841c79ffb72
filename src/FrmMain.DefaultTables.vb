' Fills the shared RadioData tables with built-in defaults: a frequency list with a matching list
' of bandwidth flags, an ID code table with its delay and duration settings, and the display
' labels for the QC and DQC choices. Each routine writes straight into RadioData and returns
' nothing, so callers read the tables once it has run. The frequency routine picks its list from
' the VHFmodel, CAN, MURS and CAN_GMRS flags, so those must be set first, and it re-creates its
' arrays, which discards any earlier contents. The ID routine re-creates nothing and needs IDCODE
' to already hold at least fifteen slots.
Imports System.IO.Ports
Imports System.Management



Partial Public Class FrmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds FreqTable and BWTable as two parallel arrays, where index i in one matches index i
    ''' in the other. Only the leading slots of FreqTable get a value; the rest keep the element
    ''' type's default. This means a caller can't tell a filled slot from an empty one by the array
    ''' length alone.
    ''' </summary>
    Sub Init_Freq_Table_NB2()
        ' ReDim without Preserve with an upper bound of 122 gives 123 slots (0 to 122) in each
        ' array and clears whatever they held before. Any branch below may fill at most these
        ' indices, and the largest one fills 0 to 112.
        ReDim RadioData.BWTable(122)
        ReDim RadioData.FreqTable(122)
        ' Every bandwidth flag starts as True. The branches below only switch indices 0 and 1 to
        ' False, so every other slot, filled or not, reads True.
        For i = 0 To 122
            RadioData.BWTable(i) = True
        Next i
        ' VHFmodel is tested first. CAN is then checked inside both the VHF and the non-VHF side,
        ' so the same CAN flag gives a different two-entry list depending on the model. In the
        ' non-VHF chain, CAN comes before CAN_GMRS, so if both flags are set, the two-entry CAN
        ' list is used.
        If VHFmodel Then
            ' Inside the VHF side, CAN wins over MURS when both are set, because the ElseIf is
            ' never reached.
            If CAN Then
                RadioData.FreqTable(0) = 151.055
                RadioData.FreqTable(1) = 151.115
                ' Only these first two entries get a False bandwidth flag in this branch. Indices
                ' 2 to 122 stay True from the loop above.
                RadioData.BWTable(0) = False
                RadioData.BWTable(1) = False
            ElseIf MURS Then
                ' Fills seven slots, 0 to 6. Slots 5 and 6 repeat the values of slots 0 and 1, but
                ' only 0 and 1 have their flags cleared. For example, BWTable(0) is False while
                ' BWTable(5) stays True, even though both slots hold 154.6.
                RadioData.FreqTable(0) = 154.6
                RadioData.FreqTable(1) = 154.57
                RadioData.FreqTable(2) = 151.82
                RadioData.FreqTable(3) = 151.88
                RadioData.FreqTable(4) = 151.94
                ' Repeats FreqTable(0) on purpose in position. Code that searches FreqTable by
                ' value will find index 0 first, never index 5.
                RadioData.FreqTable(5) = 154.6
                RadioData.FreqTable(6) = 154.57
                ' Only indices 0 and 1 become False here. The repeated values at 5 and 6 keep the
                ' True set by the loop.
                RadioData.BWTable(0) = False
                RadioData.BWTable(1) = False
            Else
                ' The plain VHF list fills 29 slots, 0 to 28, and every flag stays True. Slots 29
                ' to 122 keep their default value.
                RadioData.FreqTable(0) = 151.625
                RadioData.FreqTable(1) = 151.955
                RadioData.FreqTable(2) = 151.925
                RadioData.FreqTable(3) = 154.54
                RadioData.FreqTable(4) = 154.515
                RadioData.FreqTable(5) = 154.655
                RadioData.FreqTable(6) = 151.685
                RadioData.FreqTable(7) = 151.715
                RadioData.FreqTable(8) = 151.775
                RadioData.FreqTable(9) = 151.805
                RadioData.FreqTable(10) = 151.835
                RadioData.FreqTable(11) = 151.895
                RadioData.FreqTable(12) = 154.49
                RadioData.FreqTable(13) = 151.655
                RadioData.FreqTable(14) = 151.745
                RadioData.FreqTable(15) = 151.865
                RadioData.FreqTable(16) = 151.7
                RadioData.FreqTable(17) = 151.76
                RadioData.FreqTable(18) = 152.7
                RadioData.FreqTable(19) = 152.885
                RadioData.FreqTable(20) = 152.915
                RadioData.FreqTable(21) = 152.945
                ' Some entries have four decimal places while most have three. The array order
                ' follows index assignment, not numeric order, so 151.5125 sits between 152.945
                ' and 154.5275.
                RadioData.FreqTable(22) = 151.5125
                RadioData.FreqTable(23) = 154.5275
                RadioData.FreqTable(24) = 153.005
                RadioData.FreqTable(25) = 158.4
                RadioData.FreqTable(26) = 158.4075
                RadioData.FreqTable(27) = 154.5475
                RadioData.FreqTable(28) = 152.9
            End If
        ElseIf CAN Then
            ' The non-VHF CAN case mirrors the VHF one. It fills two slots and sets both of their
            ' bandwidth flags to False, leaving slots 2 to 122 at their defaults with True flags.
            RadioData.FreqTable(0) = 458.6625
            RadioData.FreqTable(1) = 469.2625
            RadioData.BWTable(0) = False
            RadioData.BWTable(1) = False
        ElseIf CAN_GMRS Then
            ' Fills fifteen slots, 0 to 14, with every flag left True. Slots 0 to 6 step by 0.025
            ' from 462.5625 to 462.7125, and slots 7 to 14 step by 0.025 from 462.55 to 462.725.
            ' This makes the two runs interleave in value but not in index.
            RadioData.FreqTable(0) = 462.5625
            RadioData.FreqTable(1) = 462.5875
            RadioData.FreqTable(2) = 462.6125
            RadioData.FreqTable(3) = 462.6375
            RadioData.FreqTable(4) = 462.6625
            RadioData.FreqTable(5) = 462.6875
            RadioData.FreqTable(6) = 462.7125
            RadioData.FreqTable(7) = 462.55
            RadioData.FreqTable(8) = 462.575
            RadioData.FreqTable(9) = 462.6
            RadioData.FreqTable(10) = 462.625
            RadioData.FreqTable(11) = 462.65
            RadioData.FreqTable(12) = 462.675
            RadioData.FreqTable(13) = 462.7
            RadioData.FreqTable(14) = 462.725
        Else
            ' The fallback list is the longest one and fills 113 slots, 0 to 112. That leaves
            ' slots 113 to 122 at their default value, and no bandwidth flag changes from True.
            RadioData.FreqTable(0) = 469.2625
            RadioData.FreqTable(1) = 462.575
            RadioData.FreqTable(2) = 462.625
            RadioData.FreqTable(3) = 462.675
            RadioData.FreqTable(4) = 464.325
            RadioData.FreqTable(5) = 464.825
            RadioData.FreqTable(6) = 469.5
            RadioData.FreqTable(7) = 469.55
            RadioData.FreqTable(8) = 463.2625
            RadioData.FreqTable(9) = 464.9125
            RadioData.FreqTable(10) = 464.6
            RadioData.FreqTable(11) = 464.7
            RadioData.FreqTable(12) = 462.725
            RadioData.FreqTable(13) = 464.5
            RadioData.FreqTable(14) = 464.55
            RadioData.FreqTable(15) = 467.7625
            RadioData.FreqTable(16) = 467.8125
            RadioData.FreqTable(17) = 467.85
            RadioData.FreqTable(18) = 467.875
            RadioData.FreqTable(19) = 467.9
            RadioData.FreqTable(20) = 467.925
            ' From here the list runs in groups of values that step by 0.025 inside each group.
            ' The groups themselves are not in ascending order, so lookups must go by index rather
            ' than by assuming a sorted table.
            RadioData.FreqTable(21) = 461.0375
            RadioData.FreqTable(22) = 461.0625
            RadioData.FreqTable(23) = 461.0875
            RadioData.FreqTable(24) = 461.1125
            RadioData.FreqTable(25) = 461.1375
            RadioData.FreqTable(26) = 461.1625
            RadioData.FreqTable(27) = 461.1875
            RadioData.FreqTable(28) = 461.2125
            RadioData.FreqTable(29) = 461.2375
            RadioData.FreqTable(30) = 461.2625
            RadioData.FreqTable(31) = 461.2875
            RadioData.FreqTable(32) = 461.3125
            RadioData.FreqTable(33) = 461.3375
            RadioData.FreqTable(34) = 461.3625
            RadioData.FreqTable(35) = 462.7625
            RadioData.FreqTable(36) = 462.7875
            RadioData.FreqTable(37) = 462.8125
            RadioData.FreqTable(38) = 462.8375
            RadioData.FreqTable(39) = 462.8625
            RadioData.FreqTable(40) = 462.8875
            RadioData.FreqTable(41) = 462.9125
            RadioData.FreqTable(42) = 464.4875
            RadioData.FreqTable(43) = 464.5125
            RadioData.FreqTable(44) = 464.5375
            RadioData.FreqTable(45) = 464.5625
            RadioData.FreqTable(46) = 466.0375
            RadioData.FreqTable(47) = 466.0625
            RadioData.FreqTable(48) = 466.0875
            RadioData.FreqTable(49) = 466.1125
            RadioData.FreqTable(50) = 466.1375
            RadioData.FreqTable(51) = 466.1625
            RadioData.FreqTable(52) = 466.1875
            RadioData.FreqTable(53) = 466.2125
            RadioData.FreqTable(54) = 466.2375
            RadioData.FreqTable(55) = 466.2625
            RadioData.FreqTable(56) = 466.2875
            RadioData.FreqTable(57) = 466.3125
            RadioData.FreqTable(58) = 466.3375
            RadioData.FreqTable(59) = 466.3625
            RadioData.FreqTable(60) = 467.7875
            RadioData.FreqTable(61) = 467.8375
            RadioData.FreqTable(62) = 467.8625
            RadioData.FreqTable(63) = 467.8875
            RadioData.FreqTable(64) = 467.9125
            RadioData.FreqTable(65) = 469.4875
            RadioData.FreqTable(66) = 469.5125
            RadioData.FreqTable(67) = 469.5375
            RadioData.FreqTable(68) = 469.5625
            RadioData.FreqTable(69) = 462.1875
            RadioData.FreqTable(70) = 462.4625
            RadioData.FreqTable(71) = 462.4875
            RadioData.FreqTable(72) = 462.5125
            RadioData.FreqTable(73) = 467.1875
            RadioData.FreqTable(74) = 467.4625
            RadioData.FreqTable(75) = 467.4875
            RadioData.FreqTable(76) = 467.5125
            ' Entries below 460 start only at index 77, after higher values. Adding an entry means
            ' using index 113 or later, or shifting every later index, because the array order is
            ' the order that callers see.
            RadioData.FreqTable(77) = 451.1875
            RadioData.FreqTable(78) = 451.2375
            RadioData.FreqTable(79) = 451.2875
            RadioData.FreqTable(80) = 451.3375
            RadioData.FreqTable(81) = 451.4375
            RadioData.FreqTable(82) = 451.5375
            RadioData.FreqTable(83) = 451.6375
            RadioData.FreqTable(84) = 452.3125
            RadioData.FreqTable(85) = 452.5375
            RadioData.FreqTable(86) = 452.4125
            RadioData.FreqTable(87) = 452.5125
            RadioData.FreqTable(88) = 452.7625
            RadioData.FreqTable(89) = 452.8625
            RadioData.FreqTable(90) = 456.1875
            RadioData.FreqTable(91) = 456.2375
            RadioData.FreqTable(92) = 456.2875
            RadioData.FreqTable(93) = 468.2125
            RadioData.FreqTable(94) = 468.2625
            RadioData.FreqTable(95) = 468.3125
            RadioData.FreqTable(96) = 468.3625
            RadioData.FreqTable(97) = 468.4125
            RadioData.FreqTable(98) = 468.4625
            RadioData.FreqTable(99) = 468.5125
            RadioData.FreqTable(100) = 468.5625
            RadioData.FreqTable(101) = 468.6125
            RadioData.FreqTable(102) = 468.6625
            RadioData.FreqTable(103) = 456.3375
            RadioData.FreqTable(104) = 456.4375
            RadioData.FreqTable(105) = 456.5375
            RadioData.FreqTable(106) = 456.6375
            RadioData.FreqTable(107) = 457.3125
            RadioData.FreqTable(108) = 457.4125
            RadioData.FreqTable(109) = 457.5125
            RadioData.FreqTable(110) = 457.7625
            RadioData.FreqTable(111) = 457.8625
            ' Index 112 is the last slot written in any branch. A new entry can go up to index 122
            ' before the ReDim bound above must grow.
            RadioData.FreqTable(112) = 464.8375
        End If

    End Sub
    ''' <summary>
    ''' Sets the ID delay and duration and fills IDCODE slots 0 to 14 in place. IDCODE is never
    ''' re-created here, so it must already exist with at least fifteen slots. Slots past 14, if
    ''' any, keep whatever they held before.
    ''' </summary>
    Sub Init_ID_table()

        ' Only these two scalar settings and the fifteen codes below are touched. Any other member
        ' of IDCodeTable is left as it was.
        RadioData.IDCodeTable.IDDelay = 10
        RadioData.IDCodeTable.IDDuration = 3
        ' The codes are stored in slot order, not sorted. Slot 0 holds 1981, slots 1 to 9 rise
        ' from 1124 to 1860, and slots 10 to 14 go back to lower values with 2247 mixed in. Code
        ' that picks a code by index depends on this exact order.
        RadioData.IDCodeTable.IDCODE(0) = 1981
        RadioData.IDCodeTable.IDCODE(1) = 1124
        RadioData.IDCodeTable.IDCODE(2) = 1197
        RadioData.IDCodeTable.IDCODE(3) = 1275
        RadioData.IDCodeTable.IDCODE(4) = 1358
        RadioData.IDCodeTable.IDCODE(5) = 1446
        RadioData.IDCodeTable.IDCODE(6) = 1540
        RadioData.IDCodeTable.IDCODE(7) = 1640
        RadioData.IDCodeTable.IDCODE(8) = 1747
        RadioData.IDCodeTable.IDCODE(9) = 1860
        ' Here the rising run from slot 1 to slot 9 ends. Slots 10, 11 and 13 all hold values
        ' below slot 1's 1124.
        RadioData.IDCodeTable.IDCODE(10) = 1055
        RadioData.IDCodeTable.IDCODE(11) = 930
        RadioData.IDCodeTable.IDCODE(12) = 2247
        RadioData.IDCodeTable.IDCODE(13) = 991
        RadioData.IDCodeTable.IDCODE(14) = 2110

    End Sub


    ''' <summary>
    ''' Builds the list of labels for the QC and DQC choices as strings, with the array index
    ''' serving as the choice number. Slots 0 to 51 carry their own index as a text prefix, while
    ''' slots 52 and up carry only the DQC label.
    ''' </summary>
    Sub Init_QCTable()


        ' An upper bound of 156 gives 157 slots. The assignments below fill 0 to 155, so slot 156
        ' is not given a label here. ReDim without Preserve also wipes any labels set before this
        ' call.
        ReDim RadioData.QCTable(156)

        ' Each label in this block starts with its own array index, a colon and padding. If an
        ' entry is moved, the number inside the string must change with it, or the shown number
        ' will no longer match the stored index.
        RadioData.QCTable(0) = "0:      None()"
        RadioData.QCTable(1) = "1:      QC 67"
        RadioData.QCTable(2) = "2:      QC 71.9"
        RadioData.QCTable(3) = "3:      QC 74.4"
        RadioData.QCTable(4) = "4:      QC 77.0"
        RadioData.QCTable(5) = "5:      QC 79.7"
        RadioData.QCTable(6) = "6:      QC 82.5"
        RadioData.QCTable(7) = "7:      QC 85.4"
        RadioData.QCTable(8) = "8:      QC 88.5"
        RadioData.QCTable(9) = "9:      QC 91.5"
        ' From index 10 the padding after the colon drops by one space, so labels with one- and
        ' two-digit prefixes line up in a fixed-width view.
        RadioData.QCTable(10) = "10:     QC 94.8"
        RadioData.QCTable(11) = "11:     QC 97.4"
        RadioData.QCTable(12) = "12:     QC 100.0"
        RadioData.QCTable(13) = "13:     QC 103.5"
        RadioData.QCTable(14) = "14:     QC 107.2"
        RadioData.QCTable(15) = "15:     QC 110.9"
        RadioData.QCTable(16) = "16:     QC 114.8"
        RadioData.QCTable(17) = "17:     QC 118.8"
        RadioData.QCTable(18) = "18:     QC 123.0"
        RadioData.QCTable(19) = "19:     QC 127.3"
        RadioData.QCTable(20) = "20:     QC 131.8"
        RadioData.QCTable(21) = "21:     QC 136.5"
        RadioData.QCTable(22) = "22:     QC 141.3"
        RadioData.QCTable(23) = "23:     QC 146.2"
        RadioData.QCTable(24) = "24:     QC 151.4"
        RadioData.QCTable(25) = "25:     QC 156.7"
        RadioData.QCTable(26) = "26:     QC 162.2"
        RadioData.QCTable(27) = "27:     QC 167.9"
        RadioData.QCTable(28) = "28:     QC 173.8"
        RadioData.QCTable(29) = "29:     QC 179.9"
        RadioData.QCTable(30) = "30:     QC 186.2"
        RadioData.QCTable(31) = "31:     QC 192.8"
        RadioData.QCTable(32) = "32:     QC 203.5"
        RadioData.QCTable(33) = "33:     QC 210.7"
        RadioData.QCTable(34) = "34:     QC 218.1"
        RadioData.QCTable(35) = "35:     QC 225.7"
        RadioData.QCTable(36) = "36:     QC 233.6"
        RadioData.QCTable(37) = "37:     QC 241.8"
        RadioData.QCTable(38) = "38:     QC 250.3"
        ' After 250.3 at index 38, the values go back down to 69.4. Indices 39 to 51 hold extra
        ' tones that are not in numeric order, so the index, not the value, decides where a tone
        ' sits.
        RadioData.QCTable(39) = "39:     QC 69.4"
        RadioData.QCTable(40) = "40:     QC 159.8"
        RadioData.QCTable(41) = "41:     QC 165.5"
        RadioData.QCTable(42) = "42:     QC 171.3"
        RadioData.QCTable(43) = "43:     QC 177.3"
        ' Index 44 is a second "None()" entry, matching index 0. A lookup by text finds index 0
        ' first, while a lookup by index can land on either one.
        RadioData.QCTable(44) = "44:     None()"
        RadioData.QCTable(45) = "45:     QC 183.5"
        RadioData.QCTable(46) = "46:     QC 189.9"
        RadioData.QCTable(47) = "47:     QC 196.6"
        RadioData.QCTable(48) = "48:     QC 199.5"
        RadioData.QCTable(49) = "49:     QC 206.5"
        RadioData.QCTable(50) = "50:     QC 229.1"
        RadioData.QCTable(51) = "51:     QC 254.1"


        ' From index 52 the labels switch to "DQC nnn" with no index prefix. Code that splits on
        ' the colon to read a number will only work for slots 0 to 51.
        RadioData.QCTable(52) = "DQC 23"
        RadioData.QCTable(53) = "DQC 25"
        RadioData.QCTable(54) = "DQC 26"
        RadioData.QCTable(55) = "DQC 31"
        RadioData.QCTable(56) = "DQC 32"
        RadioData.QCTable(57) = "DQC 36"
        RadioData.QCTable(58) = "DQC 43"
        RadioData.QCTable(59) = "DQC 47"
        RadioData.QCTable(60) = "DQC 51"
        RadioData.QCTable(61) = "DQC 53"
        RadioData.QCTable(62) = "DQC 54"
        RadioData.QCTable(63) = "DQC 65"
        RadioData.QCTable(64) = "DQC 71"
        RadioData.QCTable(65) = "DQC 72"
        RadioData.QCTable(66) = "DQC 73"
        RadioData.QCTable(67) = "DQC 74"
        RadioData.QCTable(68) = "DQC 114"
        RadioData.QCTable(69) = "DQC 115"
        RadioData.QCTable(70) = "DQC 116"
        RadioData.QCTable(71) = "DQC 122"
        RadioData.QCTable(72) = "DQC 125"
        RadioData.QCTable(73) = "DQC 131"
        RadioData.QCTable(74) = "DQC 132"
        RadioData.QCTable(75) = "DQC 134"
        RadioData.QCTable(76) = "DQC 143"
        RadioData.QCTable(77) = "DQC 145"
        RadioData.QCTable(78) = "DQC 152"
        RadioData.QCTable(79) = "DQC 155"
        RadioData.QCTable(80) = "DQC 156"
        RadioData.QCTable(81) = "DQC 162"
        RadioData.QCTable(82) = "DQC 165"
        RadioData.QCTable(83) = "DQC 172"
        RadioData.QCTable(84) = "DQC 174"
        RadioData.QCTable(85) = "DQC 205"
        RadioData.QCTable(86) = "DQC 212"
        RadioData.QCTable(87) = "DQC 223"
        RadioData.QCTable(88) = "DQC 225"
        RadioData.QCTable(89) = "DQC 226"
        RadioData.QCTable(90) = "DQC 243"
        RadioData.QCTable(91) = "DQC 244"
        RadioData.QCTable(92) = "DQC 245"
        RadioData.QCTable(93) = "DQC 246"
        RadioData.QCTable(94) = "DQC 251"
        RadioData.QCTable(95) = "DQC 252"
        RadioData.QCTable(96) = "DQC 255"
        RadioData.QCTable(97) = "DQC 261"
        RadioData.QCTable(98) = "DQC 263"
        RadioData.QCTable(99) = "DQC 265"
        RadioData.QCTable(100) = "DQC 266"
        RadioData.QCTable(101) = "DQC 271"
        RadioData.QCTable(102) = "DQC 274"
        RadioData.QCTable(103) = "DQC 306"
        RadioData.QCTable(104) = "DQC 311"
        RadioData.QCTable(105) = "DQC 315"
        RadioData.QCTable(106) = "DQC 325"
        RadioData.QCTable(107) = "DQC 331"
        RadioData.QCTable(108) = "DQC 332"
        RadioData.QCTable(109) = "DQC 343"
        RadioData.QCTable(110) = "DQC 346"
        RadioData.QCTable(111) = "DQC 351"
        RadioData.QCTable(112) = "DQC 356"
        RadioData.QCTable(113) = "DQC 364"
        RadioData.QCTable(114) = "DQC 365"
        RadioData.QCTable(115) = "DQC 371"
        ' The DQC numbers rise with the index through this block. Inserting one in the middle
        ' shifts every later index and the choice number tied to it.
        RadioData.QCTable(116) = "DQC 411"
        RadioData.QCTable(117) = "DQC 412"
        RadioData.QCTable(118) = "DQC 413"
        RadioData.QCTable(119) = "DQC 423"
        RadioData.QCTable(120) = "DQC 431"
        RadioData.QCTable(121) = "DQC 432"
        RadioData.QCTable(122) = "DQC 445"
        RadioData.QCTable(123) = "DQC 446"
        RadioData.QCTable(124) = "DQC 452"
        RadioData.QCTable(125) = "DQC 454"
        RadioData.QCTable(126) = "DQC 455"
        RadioData.QCTable(127) = "DQC 462"
        RadioData.QCTable(128) = "DQC 464"
        RadioData.QCTable(129) = "DQC 465"
        RadioData.QCTable(130) = "DQC 466"
        RadioData.QCTable(131) = "DQC 503"
        RadioData.QCTable(132) = "DQC 506"
        RadioData.QCTable(133) = "DQC 516"
        RadioData.QCTable(134) = "DQC 523"
        RadioData.QCTable(135) = "DQC 532"
        RadioData.QCTable(136) = "DQC 546"
        RadioData.QCTable(137) = "DQC 565"
        RadioData.QCTable(138) = "DQC 606"
        RadioData.QCTable(139) = "DQC 612"
        RadioData.QCTable(140) = "DQC 624"
        RadioData.QCTable(141) = "DQC 627"
        RadioData.QCTable(142) = "DQC 631"
        RadioData.QCTable(143) = "DQC 632"
        RadioData.QCTable(144) = "DQC 645"
        RadioData.QCTable(145) = "DQC 654"
        RadioData.QCTable(146) = "DQC 662"
        RadioData.QCTable(147) = "DQC 664"
        RadioData.QCTable(148) = "DQC 703"
        RadioData.QCTable(149) = "DQC 712"
        RadioData.QCTable(150) = "DQC 723"
        RadioData.QCTable(151) = "DQC 731"
        RadioData.QCTable(152) = "DQC 732"
        RadioData.QCTable(153) = "DQC 734"
        RadioData.QCTable(154) = "DQC 743"
        ' Index 155 is the last slot written, one below the ReDim bound of 156.
        RadioData.QCTable(155) = "DQC 754"
    End Sub


End Class
