Option Explicit On
''' <summary>
''' All routines here share thisFieldType, thisMin, thisMax and thisMinDigits, so each check
''' reparses the field's Tag before use. A value that is not reparsed is left over from whichever
''' field was checked last.
''' </summary>
Module Range
    Const INTEGER_FIELD As Short = 0
    Const DOUBLE_FIELD As Short = 1
    Const FREQ_FIELD As Short = 2
    Const PHONE_FIELD As Short = 3
    Const TEXT_FIELD As Short = 4
    Dim thisFieldType, thisMinDigits As Short
    Dim thisMax, thisMin As Double
    ''' <summary>
    ''' Filters the text to the characters the Tag type allows, then range checks numeric types. Tag
    ''' layout is a type letter, one skipped character, then min and max each ended by "|", as in
    ''' "F|136|174|".
    ''' </summary>
    Public Sub RangeCheck(ByRef field As RichTextBox)
        'This routine parses an input field based on whether the keytyped
        'is acceptable for a entry. If the keystroke is a number, the this
        'routine allows it. If the keystroke is a Decimal, the after the
        'Keystroke the routine checks to see if the first decimal position is
        'a number. If it istry it checks the second position the same. If the key
        'stroke is NOT a number in the first or second key presss, then the routine
        'sets it to zero. Regardless of the keypress. Then the routine checks to
        'to see if the whole expression is within the allowed rage.  If it is, the
        'field is set to the  expression otherwise it is set to the  lower
        'limit=9 for the rage.
        '***Example SSB CenterFequency is set for a Max value = ".0" to "9.9"

        Dim keyint As Byte 'char holds binary number - ASCII
        Dim FieldStr As String 'RichTextBox entry
        Dim i As Short
        Dim newField As String 'stores validated digit entry
        Dim ThisTag As String
        If field.Text = "" Then Exit Sub
        FieldStr = field.Text
        ThisTag = CStr(field.Tag)
        ParseFieldMinMax(ThisTag)
        ThisTag = CStr(field.Tag)
        ParseFieldType(ThisTag)

        newField = ""
        ' Rejected characters are dropped and the rest keep their order, so "14a6.2" in an F field
        ' becomes "146.2" with one beep.
        For i = 1 To Len(FieldStr)
            keyint = CByte(Asc(Mid(FieldStr, i, 1)))
            'Goes to GoodKey Function to verify =digit
            'If the key ok, add to the string
            If goodKey(thisFieldType, keyint) And Not (keyint = 46 And thisFieldType <> TEXT_FIELD And InStr(newField, ".") > 0) Then
                newField = newField & Chr(keyint)
            Else
                Beep()
            End If
        Next i

        'This verifies that the string "newfield" is within Max and Min values.
        'If the number is outside of these may be set to zero could have been to 9
        field.Text = newField
        ' The filtered text is already written back, so phone and text fields keep the cleanup
        ' even though they skip the range test.
        If newField = "" Then Exit Sub
        ' While fewer characters are typed than the minimum has digits, no range test is made.
        ' With min 136 the partial entries "1" and "13" pass untouched.
        If thisFieldType = PHONE_FIELD Or thisFieldType = TEXT_FIELD Then Exit Sub
        'exit sub in avoid entire Sub
        'Bypasses the rangecheck for the call sign field
        If Len(field.Text) < thisMinDigits Then Exit Sub
        'When do you get here causing the lable to set its value to the minimum value
        'After verifing that the value is a number, compare it to the Min & Max
        CompareMinMax(field)
    End Sub
    Public Function FreqRangeCheck(ByRef field As TextBox) As Boolean
        'This function ensures that the frequencies entered in the various frequency
        'fields fall within the range of the radio as defined by its FCC rating.
        FreqRangeCheck = True
        If field.Text = "" Then Exit Function
        'Set global constants. These are the MIN and MAX frequencies
        'Get freq bandwidth limits for Hi
        thisMax = Val(Types.freqToStr(RadioData.ReadOnlys.RADFRQH))
        'Get freq bandwidth limits for lo
        thisMin = Val(Types.freqToStr(RadioData.ReadOnlys.RADFRQL))
        'If too large or too small
        If CDbl(field.Text) > thisMax Or CDbl(field.Text) < thisMin Then
            ' The red text shows only while the modal box is open. The out-of-range text stays in
            ' the field and only the False result reports it.
            field.ForeColor = Color.Red
            MsgBox("Frequency entered is outside the radio's specified range of " & thisMin & " to " & thisMax & " MHz", vbExclamation, "Warning!")
            field.ForeColor = Color.Black
            field.BackColor = Color.White
            FreqRangeCheck = False
        End If
    End Function
    ''' <summary>
    ''' Runs three tests in order: MURS-only frequencies on non-MURS models, then the fixed VHF or
    ''' UHF band, then the radio's own read-only limits. Each failure returns False at its step.
    ''' </summary>
    Public Function FreqRangeCheck(ByRef field As RichTextBox) As Boolean
        'This function ensures that the frequencies entered in the various frequency
        'fields fall within the range of the radio as defined by its FCC rating.
        FreqRangeCheck = True
        If field.Text = "" Then Exit Function
        'MURS - If not a MURS model then ensure the user did not enter a MURS frequency.
        If Not LANRADOR.Globals.MURS Then
            ' Reads five table entries, so MURS_Freq_Tbl needs indexes 0 to 4. The match is an
            ' exact numeric equality after Val.
            For i As Short = 0 To 4
                If Val(field.Text) = LANRADOR.Globals.MURS_Freq_Tbl(i) Then
                    field.ForeColor = Color.Red
                    MsgBox("Frequency entered is not for this model. This frequency can only be used in a MURs model.", vbExclamation, "Invalid Frequency!")
                    field.Text = Globals.OldValue
                    field.ForeColor = Color.Black
                    FreqRangeCheck = False
                    Exit Function
                End If
            Next
        End If '/NOT MURs

        'Set local constants. These are the MIN and MAX frequencies
        'Get freq bandwidth limits for Hi
        If Not FreqCompareMinMax(field) Then
            FreqRangeCheck = False
            Exit Function
        End If
        ' FreqCompareMinMax just overwrote thisMin and thisMax with band constants, so the radio's
        ' limits must be reloaded here.
        thisMax = Val(Types.freqToStr(RadioData.ReadOnlys.RADFRQH))
        'Get freq bandwidth limits for lo
        thisMin = Val(Types.freqToStr(RadioData.ReadOnlys.RADFRQL))
        'If too small.
        'Make Sure value is within the radios proper range and stay on this window. So if they close the box
        'actually all right to tune to a out of spec freq. Just not the box. Keeps them from loading boxes that
        'would open other windows or go back to the main window because of the failure to enter a proper freq
        ' Code 7.d -> an attempt to enter a VHF only freq. into a UHF unit or vice versa will bring an error message
        ' instead of being set to the user selected end of band freq.
        If CDbl(field.Text) > thisMax Or CDbl(field.Text) < thisMin Then
            field.ForeColor = Color.Red
            ' Only this branch puts OldValue back; the other branch leaves the rejected text in
            ' the field.
            If VHFmodel And CDbl(field.Text) < 130 Then 'VHF unit & A freq less than 130
                MsgBox("Frequency entered is less than the minimal limit of 130.000 MHz.", vbExclamation, "Warning!")
                field.Text = Globals.OldValue
            Else
                MsgBox("Frequency entered is outside the radio's specified range of " & thisMin & " to " & thisMax & " MHz.", vbExclamation, "Warning!")
            End If
            field.ForeColor = Color.Black
            FreqRangeCheck = False
        End If
    End Function

    ''' <summary>
    ''' Fixed bands are 410 to 480 MHz for UHF models and 136.7 to 174 MHz for VHF. Failing text is
    ''' replaced by OldValue.
    ''' </summary>
    Public Function FreqCompareMinMax(ByRef field As RichTextBox) As Boolean
        'Frequencies minimums are 136.7 for VHF and 410 for UHF
        If Not VHFmodel Then
            thisMin = 410
            thisMax = 480
        Else
            thisMin = 136.7
            thisMax = 174
        End If
        ' An empty field is written back as "0". A zero passes unchecked only while rtbTxFreq also
        ' reads "0", and that includes checking rtbTxFreq itself.
        If field.Text = "" Then field.Text = "0"
        'Exempt offset frequency from this test when in simplex mode
        If field.Text = "0" And field.Text = frmMain.rtbTxFreq.Text Then
            FreqCompareMinMax = True
            Exit Function
        End If
        If CDbl(field.Text) < thisMin Or CDbl(field.Text) > thisMax Then
            field.ForeColor = Color.Red
            MsgBox("Value must be between " & CStr(thisMin) & "MHz and " & CStr(thisMax) & "MHz", vbExclamation, "Out of Range!")
            field.ForeColor = Color.Black
            field.Text = Globals.OldValue
            FreqCompareMinMax = False
        Else
            FreqCompareMinMax = True
        End If
    End Function
    ''' <summary>
    ''' Out-of-range values are cleared to "" rather than restored, and the main form is brought
    ''' back up. OldValue is seeded with the minimum only when it was empty.
    ''' </summary>
    Public Function CompareMinMax(ByRef field As RichTextBox) As Boolean
        'this routine tests the input field against a min and max value
        'If no old value has been stored, the old value will be set to the min value.
        'If the input value is to high the input value is cleared.
        'If the input value is to low the input value is cleared.
        Dim ThisTag As String
        ThisTag = CStr(field.Tag)
        ParseFieldMinMax(ThisTag)

        If Globals.OldValue = "" Then Globals.OldValue = CStr(thisMin)
        If field.Text = "" Then field.Text = "0"
        If field.Text = "0" And field.Text = frmMain.rtbTxFreq.Text Then
            CompareMinMax = True
            Exit Function
        End If
        ' The upper limit is tested before the lower one, and both give the same message.
        If CDbl(field.Text) > thisMax Then
            field.ForeColor = Color.Red
            MsgBox("Value must be between " & CStr(thisMin) & " and " & CStr(thisMax),
                vbExclamation, "Out of Range!")
            field.ForeColor = Color.Black
            field.BackColor = Color.White
            field.Text = ""
            CompareMinMax = False
            frmMain.Show()
            Exit Function
        End If
        If CDbl(field.Text) < thisMin Then
            field.ForeColor = Color.Red
            MsgBox("Value must be between " & CStr(thisMin) & " and " & CStr(thisMax),
                vbExclamation, "Out of Range!")
            field.ForeColor = Color.Black
            field.BackColor = Color.White
            field.Text = ""
            CompareMinMax = False
            frmMain.Show()
            Exit Function
        End If
        CompareMinMax = True
    End Function
    ''' <summary>
    ''' Same rules as CompareMinMax, but the message names the field by AccessibleName and OldValue
    ''' is seeded only on the first too-low value.
    ''' </summary>
    Public Function CompareMinMaxRTB(ByRef field As RichTextBox) As Boolean
        'this routine tests the input field against a min and max value
        'If the input value is to high the input value is cleared.
        'If the input value is to low the input value is cleared.
        Dim ThisTag As String
        ThisTag = CStr(field.Tag)
        ParseFieldMinMax(ThisTag)

        If field.Text = "" Then field.Text = "0"
        If field.Text = "0" And field.Text = frmMain.rtbTxFreq.Text Then
            CompareMinMaxRTB = True
            Exit Function
        End If
        If CDbl(field.Text) > thisMax Then
            field.ForeColor = Color.Red
            MsgBox("The value for """ & CStr(field.AccessibleName) & """ must be between " & CStr(thisMin) _
                & " and " & CStr(thisMax), vbExclamation, "Out of Range!")
            field.ForeColor = Color.Black
            field.BackColor = Color.White
            field.Text = ""
            CompareMinMaxRTB = False
            frmMain.Show()
            Exit Function
        End If
        If CDbl(field.Text) < thisMin Then
            field.ForeColor = Color.Red
            If Globals.OldValue = "" Then
                Globals.OldValue = CStr(thisMin)
                MsgBox("The value for """ & CStr(field.AccessibleName) & """ must be between " & CStr(thisMin) _
                    & " and " & CStr(thisMax) & ". The """ & CStr(field.AccessibleName) _
                    & """ is being set to " & CStr(thisMin) & ".", vbExclamation, "Out of Range!")
            Else
                MsgBox("The value for """ & CStr(field.AccessibleName) & """ must be between " & CStr(thisMin) & " and " _
                    & CStr(thisMax), vbExclamation, "Out of Range!")
            End If
            field.ForeColor = Color.Black
            field.BackColor = Color.White
            field.Text = ""
            CompareMinMaxRTB = False
            frmMain.Show()
            Exit Function
        End If
        CompareMinMaxRTB = True
    End Function
    ''' <summary>
    ''' Clamps either way to the minimum, so tag "I|1|16|" turns "20" into "1". The text must
    ''' already be numeric: there is no empty-to-zero step, and CDbl fails on "".
    ''' </summary>
    Public Function CompareMinMax2(ByRef field As RichTextBox) As Boolean
        'this routine tests the input field against a min and max value
        'Field set to the min value whether too high or too low
        Dim ThisTag As String
        ThisTag = CStr(field.Tag)
        ParseFieldMinMax(ThisTag)
        CompareMinMax2 = True
        If CDbl(field.Text) > thisMax Or CDbl(field.Text) < thisMin Then
            field.Text = CStr(thisMin)
            CompareMinMax2 = False
        End If
    End Function
    ''' <summary>
    ''' The codes are the ASCII values of the tag's first letter: D, F, I, P, T. Any other letter
    ''' leaves thisFieldType from the previous call, and an empty tag fails in Asc.
    ''' </summary>
    Private Sub ParseFieldType(ByRef varstr As String)
        Dim ttttmp As Byte
        ttttmp = CByte(Asc(Left(varstr, 1)))
        Select Case ttttmp
            Case 68
                thisFieldType = DOUBLE_FIELD
            Case 70
                thisFieldType = FREQ_FIELD
            Case 73
                thisFieldType = INTEGER_FIELD
            Case 80
                thisFieldType = PHONE_FIELD
            Case 84
                thisFieldType = TEXT_FIELD
        End Select
    End Sub
    Public Sub ParseFieldMinMax(ByRef varstr As String)
        'Actual Min can be global not mingstr
        Dim temstr, mingstr As String
        Dim i As Short
        Dim maxflag As Boolean
        mingstr = ""
        ' Parsing starts at position 3, so position 2 of the tag is never read.
        i = 3
        maxflag = False
        Do
            temstr = CStr(Mid(varstr, i, 1))
            ' A value is stored only when a "|" ends it, so a max with no trailing "|" leaves the
            ' previous thisMax. thisMinDigits is the character count of the min text, so "136"
            ' gives 3.
            If temstr = "|" Then
                If maxflag Then
                    thisMax = CDbl(mingstr)
                Else
                    thisMin = CDbl(mingstr)
                    thisMinDigits = CShort(Len(mingstr))
                End If
                mingstr = ""
                maxflag = True
            Else
                mingstr = mingstr & temstr
            End If
            i = i + 1
        Loop Until temstr = ""
    End Sub
    ''' <summary>
    ''' Digits pass for every type. "-" passes only for integer fields whose minimum is negative, at
    ''' any position.
    ''' </summary>
    Private Function goodKey(ByRef fieldType As Short, ByRef char_Renamed As Byte) As Boolean
        If (char_Renamed >= 48 And char_Renamed <= 57) Then 'number
            goodKey = True
        Else
            Select Case fieldType
                Case INTEGER_FIELD
                    If thisMin < 0 And char_Renamed = 45 Then '-
                        goodKey = True
                    Else
                        goodKey = False
                    End If
                Case DOUBLE_FIELD, FREQ_FIELD
                    If char_Renamed = 46 Then '.
                        goodKey = True
                    Else
                        goodKey = False
                    End If
                Case PHONE_FIELD
                    If char_Renamed = 35 Or char_Renamed = 42 Or char_Renamed = 44 Then '# * ,
                        goodKey = True
                    Else
                        goodKey = False
                    End If
                Case TEXT_FIELD
                    ' Allows printable ASCII from space to tilde.
                    If char_Renamed >= 32 And char_Renamed <= 126 Then
                        goodKey = True
                    Else
                        goodKey = False
                    End If
                Case Else
                    goodKey = False
            End Select
        End If
    End Function
    ''' <summary>
    ''' "146.25" has 6 characters and gets two zeros, giving "146.2500". "146" gets a point and five
    ''' zeros, giving "146.00000". "1462" gets no point and becomes "14620000". "146.123456" is cut
    ''' to "146.1234".
    ''' </summary>
    Public Function PadFreqField(ByRef inFreq As String) As String
        'This routine inserts zeros and decimals where needed in frequencies.
        'eg., It converts 146.25 to 146.2500, and 415.1 to 415.1000
        'This format allows the frequencies to be passed to the radio, which uses only 8 numbers
        'and a decimal. It also has the advantage of allowing a fixed format entry on screen and an
        'easier read back.
        'Entry string, may be empty if field was initially empty
        Dim outFreq As String
        'Ditto for if user entered 0
        If inFreq = "" Then PadFreqField = "0" : Exit Function
        ' CShort rounds, so "0.4" also returns "0". Text that is not numeric or exceeds the Short
        ' range fails here.
        If CShort(inFreq) = 0 Then PadFreqField = "0" : Exit Function
        'Is inFreq <8 digits
        Dim Slen As Short = CShort(Len(inFreq))
        '> 8 then chop off extra
        If Slen > 8 Then inFreq = Microsoft.VisualBasic.Left(inFreq, 8) : Slen = 8
        outFreq = inFreq
        'Add a decimal point to 3 digit entries
        If Slen = 3 Then outFreq = outFreq & "."
        'Then pad with zeros.
        outFreq = outFreq & New String("0"c, 8 - Slen)
        PadFreqField = outFreq
    End Function
End Module
