Module Range
    ''*********************************************************************************************
    ''* Name: RangeCheck
    ''* Purpose: Checks the range (limits) of values input into preset fields to make sure they
    ''*          don't go out of the acceptable limits.
    ''* Last Changed: 7/13/2009
    ''*********************************************************************************************
    Private Const INTEGER_FIELD As Short = 0
    Private Const DOUBLE_FIELD As Short = 1
    Private Const FREQ_FIELD As Short = 2
    Private Const PHONE_FIELD As Short = 3
    Private Const TEXT_FIELD As Short = 4 ''unstructured text field
    ''' <summary>
    ''' These limits and the field type are module-wide and overwritten by every parse and frequency
    ''' check. goodKey and the message texts see whatever field or radio range was loaded last.
    ''' </summary>
    Private thisFieldType As Short, thisMinDigits As Short, thisMax As Double
    Private thisMin As Double

    Public Function RangeCheck(ByVal field As TextBox) As Boolean
        RangeCheck = False
        ' Empty text returns False with no message, the same result as an out-of-range value.
        If field.Text = "" Then Exit Function
        ParseFieldMinMax(field.Tag)
        ParseFieldType(field.Tag)
        RangeCheck = CompareMinMax(field)
    End Function
    Public Function RangeCheck(ByVal field As RichTextBox) As Boolean
        RangeCheck = False
        If field.Text = "" Then Exit Function
        ParseFieldMinMax(field.Tag)
        ParseFieldType(field.Tag)
        RangeCheck = CompareMinMax(field)
    End Function

    ''*********************************************************************************************
    ''* Name: FreqRangeCheck
    ''* Last Changed: 8/02/2010
    ''*********************************************************************************************
    Public Function FreqRangeCheck(ByRef Field As TextBox, ByRef RadioData As t_Radio) As Boolean
        FreqRangeCheck = True
        ' Empty text is written back as "0" and then tested against the radio's limits as 0.
        If Field.Text = "" Then Field.Text = "0"

        thisMax = Val(freqToStr(RadioData.ReadOnlys.RADFRQH))
        thisMin = Val(freqToStr(RadioData.ReadOnlys.RADFRQL))

        ' Val reads the leading number of the text, so non-numeric text counts as 0 and fails the
        ' range test. When this check fails and returns False, the text stays as entered.
        If Val(Field.Text) > thisMax Or Val(Field.Text) < thisMin Then
            '--------------------------------------
            '-          freq is out of range
            '--------------------------------------
            Field.ForeColor = Color.Red
            MsgBox("Frequency entered is outside the radio's specified range of " & thisMin & " to " & thisMax & " MHz", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Warning!")
            Field.ForeColor = Color.Black
            Field.BackColor = Color.White
            FreqRangeCheck = False
        End If
    End Function
    Public Function FreqRangeCheck(ByRef Field As RichTextBox, ByRef RadioData As t_Radio) As Boolean
        Dim answer As String
        Dim errorMsg As String
        Dim i As Short

        FreqRangeCheck = True
        If Field.Text = "" Then Field.Text = "0"

        ' The MURS table is checked only when none of the MURS, CAN and BC flags is set. A match
        ' restores OldValue and returns before the band test.
        If MURS = False And CAN = False And BC = False Then ''MURS has allowed freqs
            '--------------------------------------------------------
            ' If the user tries to enter MURS frequencies then deny
            '--------------------------------------------------------
            For i = 0 To 4
                If Val(Field.Text) = MURS_Freq_Tbl(i) Then
                    Field.ForeColor = Color.Red
                    MsgBox("Frequency entered is not for this model. This frequency can only be used in a MURs model.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Invalid Frequency!")
                    Field.Text = OldValue
                    Field.ForeColor = Color.Black
                    FreqRangeCheck = False
                    Exit Function
                End If
            Next
        End If

        thisMax = Val(freqToStrRange(RadioData.ReadOnlys.RADFRQH))
        thisMin = Val(freqToStrRange(RadioData.ReadOnlys.RADFRQL))
        If Field.Text > thisMax Or Field.Text < thisMin Then
            '--------------------------------------
            '-          freq is out of range
            '--------------------------------------
            Field.ForeColor = Color.Red
            errorMsg = "Warning! The frequency entered is outside the radio's specified range of " & thisMin & " to " & thisMax & " MHz. Using out of band frequencies may reduce the radio's performance or render it inoperative on that channel. Select ""OK"" to use the entered frequency, or ""Cancel""."
            ' Choosing OK keeps the out-of-band value and the function still returns True. Only
            ' Cancel returns False, and the text is left as typed either way.
            answer = MsgBox(errorMsg, MsgBoxStyle.OkCancel, "Warning!")
            If answer <> vbOK Then
                Field.ForeColor = Color.Black
                Field.BackColor = Color.White
                FreqRangeCheck = False
            End If
            Field.ForeColor = Color.Black
            Field.BackColor = Color.White
        End If
    End Function
    Public Function FreqCompareMinMax(ByRef Field As RichTextBox) As Boolean
        ' Fixed band limits: 100 to 199 MHz for VHF models, 400 to 499 MHz otherwise. They also
        ' replace thisMin and thisMax for later callers.
        If VHFmodel = False Then thisMin = 400 : thisMax = 499 Else thisMin = 100 : thisMax = 199
        If Field.Text = "" Then Field.Text = "0"
        If Field.Text < thisMin Or Field.Text > thisMax Then
            Field.ForeColor = Color.Red
            MsgBox("Value must be between " & thisMin & "MHz and " & thisMax & "MHz", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Out of Range!")
            Field.ForeColor = Color.Black
            Field.Text = OldValue
            Return False
        Else
            Return True
        End If
    End Function
    ''*********************************************************************************************
    '' * Name: CompareMinMax
    '' * Purpose: Compares Min and Max values, marked in fields TAG element. Not usable on freq
    ''          field of type double. For all other numeric fields, Min and Max values are
    ''          determined by number of digits in the field ([Field Length] - [Minimum On Left]).
    ''          Fraction is processed differently.
    '' * Last Changed:5/26/2009
    ''*********************************************************************************************

    Public Function CompareMinMax(ByRef field As TextBox) As Boolean
        '---------------------------------------
        '-gather the min and max values from 
        '- the field tag
        '---------------------------------------
        ParseFieldMinMax(field.Tag)
        ' A value that fails is cleared rather than restored to OldValue, and FrmMain is shown
        ' again after the message.
        If field.Text = "" Then field.Text = "0"
        If field.Text > thisMax Then
            field.ForeColor = Color.Red
            MsgBox("Value must be between " & thisMin & " and " & thisMax, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Out of Range!")
            field.ForeColor = Color.Black
            field.BackColor = Color.White
            field.Text = ""
            CompareMinMax = False
            FrmMain.Show()
        ElseIf field.Text < thisMin Then
            field.ForeColor = Color.Red
            MsgBox("Value must be between " & thisMin & " and " & thisMax, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Out of Range!")
            field.ForeColor = Color.Black
            field.BackColor = Color.White
            field.Text = ""

            CompareMinMax = False
            FrmMain.Show()
        Else
            CompareMinMax = True
        End If
    End Function
    Public Function CompareMinMax(ByRef field As RichTextBox) As Boolean
        '---------------------------------------
        '-gather the min and max values from 
        '- the field tag
        '---------------------------------------
        ParseFieldMinMax(field.Tag)
        If field.Text = "" Then field.Text = "0"
        ' Same rules as the TextBox overload, but the colours are left unchanged.
        If field.Text > thisMax Then
            MsgBox("Value must be between " & thisMin & " and " & thisMax, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Out of Range!")
            field.Text = ""
            CompareMinMax = False
            FrmMain.Show()
        ElseIf field.Text < thisMin Then
            MsgBox("Value must be between " & thisMin & " and " & thisMax, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Out of Range!")
            field.Text = ""
            CompareMinMax = False
            FrmMain.Show()
        Else
            CompareMinMax = True
        End If
    End Function

    Public Function CompareMinMax2(ByRef field As RichTextBox) As Boolean
        '---------------------------------------
        '-gather the min and max values from 
        '- the field tag
        '---------------------------------------
        CompareMinMax2 = True

        ParseFieldMinMax(CStr(field.Tag))
        ' Here empty text is not replaced with "0" first but read by Val as 0, and a value that
        ' fails is reset to the minimum with no message.
        If Val(field.Text) > thisMax Or Val(field.Text) < thisMin Then
            field.Text = thisMin
            CompareMinMax2 = False
        End If
    End Function

    ''*********************************************************************************************
    ''* Name: ParseFieldType
    ''* Purpose: Reads the field type from the first character of the field tag
    ''*********************************************************************************************
    Private Sub ParseFieldType(ByRef fieldTag As String)
        ' An empty tag makes Asc throw. A first letter not listed here leaves thisFieldType
        ' unchanged from the previous field.
        Select Case CByte(Asc(Left(fieldTag, 1)))
            Case 68 ''D 
                thisFieldType = DOUBLE_FIELD
            Case 70 ''F
                thisFieldType = FREQ_FIELD
            Case 73 ''I
                thisFieldType = INTEGER_FIELD
            Case 80 ''P
                thisFieldType = PHONE_FIELD
            Case 84 ''T
                thisFieldType = TEXT_FIELD
        End Select

    End Sub
    ''' <summary>
    ''' Tag layout: the first two characters are skipped, then each value ending in "|" is stored.
    ''' The first becomes thisMin, with its digit count in thisMinDigits, and each later one
    ''' overwrites thisMax. A value after the last "|" is never stored. So "I,0|255|" gives min 0
    ''' and max 255, while "I,0|255" leaves thisMax from whichever field was parsed before.
    ''' </summary>
    Public Sub ParseFieldMinMax(ByRef fieldTag As String)
        Dim thisChar As String
        Dim thisValue As String
        Dim curpos As Short
        Dim minRead As Boolean

        thisValue = ""
        curpos = 3
        minRead = False

        Do
            '---------------------------------------
            '-loop thru the string until we hit a 
            '-delimiter or the end of the string
            '---------------------------------------
            thisChar = Mid(fieldTag, curpos, 1)
            If thisChar = "|" Then
                '------------------------------------------
                '- when we encounter it:
                '- if this is not the min then
                '-          set Max = thisValue
                '- else
                '-          set Min = thisValue
                '     go to next character
                '------------------------------------------
                If minRead Then
                    ' An empty segment such as "||" hands CDbl an empty string, which throws.
                    thisMax = CDbl(thisValue)
                Else
                    thisMin = CDbl(thisValue)
                    thisMinDigits = Len(thisValue)
                End If
                thisValue = ""
                minRead = True
            Else
                thisValue = thisValue & thisChar
            End If
            curpos = curpos + 1
        Loop While thisChar <> ""

    End Sub

    ''*********************************************************************************************
    ''* Name: GoodKey
    ''*********************************************************************************************
    Private Function goodKey(ByRef fieldType As Short, ByRef charCode As Byte) As Boolean

        ' ASCII digits pass for every field type. Other keys depend on the type: '.' for double
        ' and frequency, '#', '*' and ',' for phone, and any printable ASCII (32 to 126) for text.
        If charCode >= 48 And charCode <= 57 Then
            goodKey = True
        Else
            Select Case fieldType
                Case INTEGER_FIELD
                    ' A minus sign is accepted only when the last parsed tag allowed a negative
                    ' minimum, so ParseFieldMinMax must have run for this same field first.
                    If thisMin < 0 And charCode = 45 Then
                        goodKey = True
                        Exit Function
                    End If
                Case DOUBLE_FIELD, FREQ_FIELD
                    If charCode = 46 Then
                        goodKey = True
                        Exit Function
                    End If
                Case PHONE_FIELD ''phone
                    If charCode = 35 Or charCode = 42 Or charCode = 44 Then
                        goodKey = True
                        Exit Function
                    End If
                Case TEXT_FIELD ''text
                    If (charCode >= 32 And charCode <= 126) Then
                        goodKey = True
                        Exit Function
                    End If
            End Select
            goodKey = False
        End If

    End Function
    Public Function PadFreqField(ByRef inFreq As String) As String
        Dim outFreq As String
        Dim length As Short

        If inFreq = "" Then
            PadFreqField = "0"
            Exit Function
        End If
        ' Empty or zero input returns "0".
        If Val(inFreq) = 0 Then
            PadFreqField = "0"
            Exit Function
        End If
        length = Len(inFreq)
        If length > 8 Then
            inFreq = Left(inFreq, 8)
            length = 8
        End If
        outFreq = inFreq
        ' A point is added only after a three-digit input, then 8 minus the input length zeros are
        ' appended. "146" becomes "146.00000" and "14652" becomes "14652000". Input longer than
        ' eight characters is cut to eight first.
        If length = 3 Then outFreq = outFreq & "."
        outFreq = outFreq & StrDup(8 - length, "0")
        PadFreqField = outFreq
    End Function
End Module
