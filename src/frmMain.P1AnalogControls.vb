Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic

Partial Public Class frmMain
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Fills the ten analog control rows for the channel in chanselect, then shows the list panel
	''' in front of the frequency panel. Row N on the form shows index N-1 of the UserPrefs control
	''' arrays, so the rows cover indexes 0 to 9.
	''' </summary>
	Private Sub cmdP1AnalogControls_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdP1AnalogControls.Click
        ' i is the UserPrefs index for the row being filled. It is given a literal value before
        ' every row rather than counted up, so each row reads index N-1 whatever happened in the
        ' row before it, and moving or deleting one row block does not shift the others.
        Dim j, i As Short
        Dim flgEnable As Boolean
        Dim tmr1stTone, tmr2ndTone As Double
        i = 0

        flgEnable = True

        'Control 1 Name
        i = 0
        ' flgEnable is reset for each row. Only type 0 clears it.
        flgEnable = True
        ' The name is written for every row, including type 0, so an unused control still shows
        ' its name, greyed out.
        chkP1AnalogControlName1.Text = RadioData.UserPrefs.ControlName(i)
        ' Type values tested are 0, 1, 2, 4 and 8. Any other value matches no branch, so the type
        ' and code labels and the three Enabled states keep whatever they held before. flgEnable
        ' also stays True, so the stored transmit bit still sets the tick.
        If RadioData.UserPrefs.ControlEnType(i) = 0 Then
            ' For type 0 both labels get fixed text, so the table number, tones and code string
            ' that UserPrefs holds at this index are never read and cannot make this row fail.
            lblP1AnalogControlType1.Text = "None"
            lblP1AnalogControlCode1.Text = "None"
            ' Disabling a label only greys it; the "None" written just above is still what the row
            ' shows.
            lblP1AnalogControlType1.Enabled = False
            ' The checkbox is disabled along with both labels, so a control with no type cannot be
            ' ticked for transmit.
            chkP1AnalogControlName1.Enabled = False
            lblP1AnalogControlCode1.Enabled = False
            ' Clearing the flag makes the tick below False, whatever the channel's stored bit
            ' says.
            flgEnable = False
        ElseIf RadioData.UserPrefs.ControlEnType(i) = 1 Then
            ' Only the tick depends on chanselect. The name, type and code labels come from
            ' UserPrefs arrays indexed by the control alone, so every channel shows the same
            ' labels and channels differ only in which boxes are ticked.
            lblP1AnalogControlType1.Text = "2-Tone Table"
            ' The code label shows the TwoToneTable entry for the stored table number, not the
            ' number itself. CShort throws OverflowException if the stored number is outside the
            ' Short range.
            lblP1AnalogControlCode1.Text = TwoToneTable(CShort((RadioData.UserPrefs.Cntl2ToneTableNum(i))))
            ' Types 1, 2, 4 and 8 all enable the checkbox and both labels. Only type 0 disables
            ' them.
            lblP1AnalogControlType1.Enabled = True
            ' Enabled is set in every branch because these controls keep their state between calls
            ' of this handler. Without it, a row that was type 0 the last time the panel was
            ' filled would stay greyed after its type was changed to 1.
            chkP1AnalogControlName1.Enabled = True
            lblP1AnalogControlCode1.Enabled = True
        ElseIf RadioData.UserPrefs.ControlEnType(i) = 2 Then
            ' Only this branch reads the two tone arrays, so their values at this index have no
            ' effect on the panel while the type is anything other than 2.
            lblP1AnalogControlType1.Text = "Cust 2-Tone"
            ' Each tone is shown as 3000000 divided by its stored value, rounded to one decimal
            ' with halves going away from zero. For example, stored values 1234 and 2000 give
            ' 2431.1 and 1500, shown as "2431.1/1500". Whole results carry no ".0". ToString uses
            ' the current culture, so the decimal mark may be a comma.
            lblP1AnalogControlCode1.Text = System.Math.Round(3000000.0F / RadioData.UserPrefs.Cntl2Tone_Enc1stTone(i), 1, MidpointRounding.AwayFromZero).ToString & "/" & System.Math.Round(3000000.0F / RadioData.UserPrefs.Cntl2Tone_Encode2ndTone(i), 1, MidpointRounding.AwayFromZero).ToString
            lblP1AnalogControlType1.Enabled = True
            chkP1AnalogControlName1.Enabled = True
            lblP1AnalogControlCode1.Enabled = True
        ElseIf RadioData.UserPrefs.ControlEnType(i) = 4 Then
            ' Type 4 and type 8 rows are built the same way apart from this label, so a control
            ' switched between the two keeps its code on screen unchanged.
            lblP1AnalogControlType1.Text = "DTMF"
            ' DTMF shows the stored code string as it is, with no formatting.
            lblP1AnalogControlCode1.Text = RadioData.UserPrefs.CntlDTMFselcallCode(i)
            lblP1AnalogControlType1.Enabled = True
            chkP1AnalogControlName1.Enabled = True
            lblP1AnalogControlCode1.Enabled = True
        ElseIf RadioData.UserPrefs.ControlEnType(i) = 8 Then
            lblP1AnalogControlType1.Text = "Selcall"
            ' This reads the same code field as DTMF for this index; only the type label differs.
            lblP1AnalogControlCode1.Text = RadioData.UserPrefs.CntlDTMFselcallCode(i)
            lblP1AnalogControlType1.Enabled = True
            chkP1AnalogControlName1.Enabled = True
            lblP1AnalogControlCode1.Enabled = True
        End If
        ' Controls 1 to 8 take bits 0 to 7 of element 0 of the channel's list, and any nonzero And
        ' result ticks the box. Setting Checked raises CheckedChanged when the value changes, so
        ' any handler on these boxes runs while the list is being filled.
        If flgEnable Then chkP1AnalogControlName1.Checked = CBool(VB.IIf(RadioData.UserPrefs.Off_AnaTX_CntlList(chanselect, 0) And BIT0, True, False)) Else chkP1AnalogControlName1.Checked = False

        'Control 2 Name
        i = 1
        ' Rows 2 to 10 repeat the row 1 steps with their own index and controls, and only the bit
        ' tested at the end changes. A change to the decoding of one row has to be made in all
        ' ten.
        flgEnable = True
        ' Row 2 reads index 1. The value given to i above must match the digit in this row's
        ' control names, or the row would show a neighbouring control's data.
        chkP1AnalogControlName2.Text = RadioData.UserPrefs.ControlName(i)
        ' The type tests are equalities, not bit tests. A type of 3 has both the 1 and the 2 bits
        ' set but matches no branch, so its labels keep their old text and state while its tick is
        ' still read from the channel's list.
        If RadioData.UserPrefs.ControlEnType(i) = 0 Then
            lblP1AnalogControlType2.Text = "None"
            lblP1AnalogControlCode2.Text = "None"
            lblP1AnalogControlType2.Enabled = False
            chkP1AnalogControlName2.Enabled = False
            lblP1AnalogControlCode2.Enabled = False
            flgEnable = False
        ElseIf RadioData.UserPrefs.ControlEnType(i) = 1 Then
            lblP1AnalogControlType2.Text = "2-Tone Table"
            ' CShort rounds any fraction to the nearest whole number, with halves going to the
            ' even one, before the lookup. If the stored number were 2.5 or 3.5, entries 2 and 4
            ' would be looked up.
            lblP1AnalogControlCode2.Text = TwoToneTable(CShort((RadioData.UserPrefs.Cntl2ToneTableNum(i))))
            lblP1AnalogControlType2.Enabled = True
            chkP1AnalogControlName2.Enabled = True
            lblP1AnalogControlCode2.Enabled = True
        ElseIf RadioData.UserPrefs.ControlEnType(i) = 2 Then
            lblP1AnalogControlType2.Text = "Cust 2-Tone"
            ' The / operator always divides in floating point, so a stored tone of 0 gives
            ' positive infinity instead of an exception, and the label shows the current culture's
            ' text for infinity. A true midpoint rounds up: a stored 19200 gives 156.25, which is
            ' shown as 156.3.
            lblP1AnalogControlCode2.Text = System.Math.Round(3000000.0F / RadioData.UserPrefs.Cntl2Tone_Enc1stTone(i), 1, MidpointRounding.AwayFromZero).ToString & "/" & System.Math.Round(3000000.0F / RadioData.UserPrefs.Cntl2Tone_Encode2ndTone(i), 1, MidpointRounding.AwayFromZero).ToString
            lblP1AnalogControlType2.Enabled = True
            chkP1AnalogControlName2.Enabled = True
            lblP1AnalogControlCode2.Enabled = True
        ElseIf RadioData.UserPrefs.ControlEnType(i) = 4 Then
            lblP1AnalogControlType2.Text = "DTMF"
            lblP1AnalogControlCode2.Text = RadioData.UserPrefs.CntlDTMFselcallCode(i)
            lblP1AnalogControlType2.Enabled = True
            chkP1AnalogControlName2.Enabled = True
            lblP1AnalogControlCode2.Enabled = True
        ElseIf RadioData.UserPrefs.ControlEnType(i) = 8 Then
            lblP1AnalogControlType2.Text = "Selcall"
            lblP1AnalogControlCode2.Text = RadioData.UserPrefs.CntlDTMFselcallCode(i)
            lblP1AnalogControlType2.Enabled = True
            chkP1AnalogControlName2.Enabled = True
            lblP1AnalogControlCode2.Enabled = True
        End If
        ' VB.IIf returns Object and evaluates both of its value arguments, which here are
        ' constants. With Option Strict Off the And result is passed in as the condition, and any
        ' nonzero value counts as True. If element 0 holds 6, that is bits 1 and 2, rows 2 and 3
        ' are ticked and row 1 is not.
        If flgEnable Then chkP1AnalogControlName2.Checked = CBool(VB.IIf(RadioData.UserPrefs.Off_AnaTX_CntlList(chanselect, 0) And BIT1, True, False)) Else chkP1AnalogControlName2.Checked = False

        'Control 3 Name
        i = 2
        flgEnable = True
        chkP1AnalogControlName3.Text = RadioData.UserPrefs.ControlName(i)
        If RadioData.UserPrefs.ControlEnType(i) = 0 Then
            lblP1AnalogControlType3.Text = "None"
            lblP1AnalogControlCode3.Text = "None"
            lblP1AnalogControlType3.Enabled = False
            chkP1AnalogControlName3.Enabled = False
            lblP1AnalogControlCode3.Enabled = False
            flgEnable = False
        ElseIf RadioData.UserPrefs.ControlEnType(i) = 1 Then
            lblP1AnalogControlType3.Text = "2-Tone Table"
            ' Cntl2ToneTableNum is read only for type 1, so a table number that would overflow
            ' CShort stops the handler only when the row's type is 1; for any other type it is
            ' never converted.
            lblP1AnalogControlCode3.Text = TwoToneTable(CShort((RadioData.UserPrefs.Cntl2ToneTableNum(i))))
            lblP1AnalogControlType3.Enabled = True
            chkP1AnalogControlName3.Enabled = True
            lblP1AnalogControlCode3.Enabled = True
        ElseIf RadioData.UserPrefs.ControlEnType(i) = 2 Then
            lblP1AnalogControlType3.Text = "Cust 2-Tone"
            lblP1AnalogControlCode3.Text = System.Math.Round(3000000.0F / RadioData.UserPrefs.Cntl2Tone_Enc1stTone(i), 1, MidpointRounding.AwayFromZero).ToString & "/" & System.Math.Round(3000000.0F / RadioData.UserPrefs.Cntl2Tone_Encode2ndTone(i), 1, MidpointRounding.AwayFromZero).ToString
            lblP1AnalogControlType3.Enabled = True
            chkP1AnalogControlName3.Enabled = True
            lblP1AnalogControlCode3.Enabled = True
        ElseIf RadioData.UserPrefs.ControlEnType(i) = 4 Then
            lblP1AnalogControlType3.Text = "DTMF"
            lblP1AnalogControlCode3.Text = RadioData.UserPrefs.CntlDTMFselcallCode(i)
            lblP1AnalogControlType3.Enabled = True
            chkP1AnalogControlName3.Enabled = True
            lblP1AnalogControlCode3.Enabled = True
        ElseIf RadioData.UserPrefs.ControlEnType(i) = 8 Then
            lblP1AnalogControlType3.Text = "Selcall"
            lblP1AnalogControlCode3.Text = RadioData.UserPrefs.CntlDTMFselcallCode(i)
            lblP1AnalogControlType3.Enabled = True
            chkP1AnalogControlName3.Enabled = True
            lblP1AnalogControlCode3.Enabled = True
        End If
        ' Row 3 tests BIT2. The tick needs both flgEnable and the bit, so with element 0 holding
        ' 255 every row from 1 to 8 is ticked except those of type 0, which stay unticked.
        If flgEnable Then chkP1AnalogControlName3.Checked = CBool(VB.IIf(RadioData.UserPrefs.Off_AnaTX_CntlList(chanselect, 0) And BIT2, True, False)) Else chkP1AnalogControlName3.Checked = False

        'Control 4 Name
        i = 3
        ' This reset is needed because row 3 may have cleared the flag. Without it, a type-0 row 3
        ' would also force row 4's tick off, whatever row 4's type and stored bit are.
        flgEnable = True
        chkP1AnalogControlName4.Text = RadioData.UserPrefs.ControlName(i)
        If RadioData.UserPrefs.ControlEnType(i) = 0 Then
            lblP1AnalogControlType4.Text = "None"
            lblP1AnalogControlCode4.Text = "None"
            lblP1AnalogControlType4.Enabled = False
            chkP1AnalogControlName4.Enabled = False
            lblP1AnalogControlCode4.Enabled = False
            flgEnable = False
        ElseIf RadioData.UserPrefs.ControlEnType(i) = 1 Then
            lblP1AnalogControlType4.Text = "2-Tone Table"
            ' An exception in any row, such as the CShort overflow here, stops the handler. The
            ' rows above keep their new values, the rows below keep their old ones, and the menu
            ' and panel steps at the end do not run.
            lblP1AnalogControlCode4.Text = TwoToneTable(CShort((RadioData.UserPrefs.Cntl2ToneTableNum(i))))
            lblP1AnalogControlType4.Enabled = True
            chkP1AnalogControlName4.Enabled = True
            lblP1AnalogControlCode4.Enabled = True
        ElseIf RadioData.UserPrefs.ControlEnType(i) = 2 Then
            lblP1AnalogControlType4.Text = "Cust 2-Tone"
            lblP1AnalogControlCode4.Text = System.Math.Round(3000000.0F / RadioData.UserPrefs.Cntl2Tone_Enc1stTone(i), 1, MidpointRounding.AwayFromZero).ToString & "/" & System.Math.Round(3000000.0F / RadioData.UserPrefs.Cntl2Tone_Encode2ndTone(i), 1, MidpointRounding.AwayFromZero).ToString
            lblP1AnalogControlType4.Enabled = True
            chkP1AnalogControlName4.Enabled = True
            lblP1AnalogControlCode4.Enabled = True
        ElseIf RadioData.UserPrefs.ControlEnType(i) = 4 Then
            lblP1AnalogControlType4.Text = "DTMF"
            lblP1AnalogControlCode4.Text = RadioData.UserPrefs.CntlDTMFselcallCode(i)
            lblP1AnalogControlType4.Enabled = True
            chkP1AnalogControlName4.Enabled = True
            lblP1AnalogControlCode4.Enabled = True
        ElseIf RadioData.UserPrefs.ControlEnType(i) = 8 Then
            lblP1AnalogControlType4.Text = "Selcall"
            lblP1AnalogControlCode4.Text = RadioData.UserPrefs.CntlDTMFselcallCode(i)
            lblP1AnalogControlType4.Enabled = True
            chkP1AnalogControlName4.Enabled = True
            lblP1AnalogControlCode4.Enabled = True
        End If
        ' Row 4 tests BIT3. With element 0 holding 8, row 4 is the only one of rows 1 to 8 that
        ' can be ticked.
        If flgEnable Then chkP1AnalogControlName4.Checked = CBool(VB.IIf(RadioData.UserPrefs.Off_AnaTX_CntlList(chanselect, 0) And BIT3, True, False)) Else chkP1AnalogControlName4.Checked = False

        'Control 5 Name
        i = 4
        flgEnable = True
        chkP1AnalogControlName5.Text = RadioData.UserPrefs.ControlName(i)
        If RadioData.UserPrefs.ControlEnType(i) = 0 Then
            lblP1AnalogControlType5.Text = "None"
            lblP1AnalogControlCode5.Text = "None"
            lblP1AnalogControlType5.Enabled = False
            chkP1AnalogControlName5.Enabled = False
            lblP1AnalogControlCode5.Enabled = False
            flgEnable = False
        ElseIf RadioData.UserPrefs.ControlEnType(i) = 1 Then
            lblP1AnalogControlType5.Text = "2-Tone Table"
            lblP1AnalogControlCode5.Text = TwoToneTable(CShort((RadioData.UserPrefs.Cntl2ToneTableNum(i))))
            lblP1AnalogControlType5.Enabled = True
            chkP1AnalogControlName5.Enabled = True
            lblP1AnalogControlCode5.Enabled = True
        ElseIf RadioData.UserPrefs.ControlEnType(i) = 2 Then
            lblP1AnalogControlType5.Text = "Cust 2-Tone"
            ' The stored value is a divisor, so a larger value shows a lower tone. First and
            ' second tones stored as 1500 and 3000 give 2000 and 1000, shown as "2000/1000".
            lblP1AnalogControlCode5.Text = System.Math.Round(3000000.0F / RadioData.UserPrefs.Cntl2Tone_Enc1stTone(i), 1, MidpointRounding.AwayFromZero).ToString & "/" & System.Math.Round(3000000.0F / RadioData.UserPrefs.Cntl2Tone_Encode2ndTone(i), 1, MidpointRounding.AwayFromZero).ToString
            lblP1AnalogControlType5.Enabled = True
            chkP1AnalogControlName5.Enabled = True
            lblP1AnalogControlCode5.Enabled = True
        ElseIf RadioData.UserPrefs.ControlEnType(i) = 4 Then
            lblP1AnalogControlType5.Text = "DTMF"
            lblP1AnalogControlCode5.Text = RadioData.UserPrefs.CntlDTMFselcallCode(i)
            lblP1AnalogControlType5.Enabled = True
            chkP1AnalogControlName5.Enabled = True
            lblP1AnalogControlCode5.Enabled = True
        ElseIf RadioData.UserPrefs.ControlEnType(i) = 8 Then
            lblP1AnalogControlType5.Text = "Selcall"
            lblP1AnalogControlCode5.Text = RadioData.UserPrefs.CntlDTMFselcallCode(i)
            lblP1AnalogControlType5.Enabled = True
            chkP1AnalogControlName5.Enabled = True
            lblP1AnalogControlCode5.Enabled = True
        End If
        ' Both arms of this one-line If set Checked, so every row ends with a definite tick and
        ' none keeps the tick it had for the channel shown before.
        If flgEnable Then chkP1AnalogControlName5.Checked = CBool(VB.IIf(RadioData.UserPrefs.Off_AnaTX_CntlList(chanselect, 0) And BIT4, True, False)) Else chkP1AnalogControlName5.Checked = False

        'Control 6 Name
        i = 5
        flgEnable = True
        chkP1AnalogControlName6.Text = RadioData.UserPrefs.ControlName(i)
        If RadioData.UserPrefs.ControlEnType(i) = 0 Then
            lblP1AnalogControlType6.Text = "None"
            lblP1AnalogControlCode6.Text = "None"
            lblP1AnalogControlType6.Enabled = False
            chkP1AnalogControlName6.Enabled = False
            lblP1AnalogControlCode6.Enabled = False
            flgEnable = False
        ElseIf RadioData.UserPrefs.ControlEnType(i) = 1 Then
            lblP1AnalogControlType6.Text = "2-Tone Table"
            lblP1AnalogControlCode6.Text = TwoToneTable(CShort((RadioData.UserPrefs.Cntl2ToneTableNum(i))))
            lblP1AnalogControlType6.Enabled = True
            chkP1AnalogControlName6.Enabled = True
            lblP1AnalogControlCode6.Enabled = True
        ElseIf RadioData.UserPrefs.ControlEnType(i) = 2 Then
            lblP1AnalogControlType6.Text = "Cust 2-Tone"
            lblP1AnalogControlCode6.Text = System.Math.Round(3000000.0F / RadioData.UserPrefs.Cntl2Tone_Enc1stTone(i), 1, MidpointRounding.AwayFromZero).ToString & "/" & System.Math.Round(3000000.0F / RadioData.UserPrefs.Cntl2Tone_Encode2ndTone(i), 1, MidpointRounding.AwayFromZero).ToString
            lblP1AnalogControlType6.Enabled = True
            chkP1AnalogControlName6.Enabled = True
            lblP1AnalogControlCode6.Enabled = True
        ElseIf RadioData.UserPrefs.ControlEnType(i) = 4 Then
            lblP1AnalogControlType6.Text = "DTMF"
            lblP1AnalogControlCode6.Text = RadioData.UserPrefs.CntlDTMFselcallCode(i)
            lblP1AnalogControlType6.Enabled = True
            chkP1AnalogControlName6.Enabled = True
            lblP1AnalogControlCode6.Enabled = True
        ElseIf RadioData.UserPrefs.ControlEnType(i) = 8 Then
            lblP1AnalogControlType6.Text = "Selcall"
            lblP1AnalogControlCode6.Text = RadioData.UserPrefs.CntlDTMFselcallCode(i)
            lblP1AnalogControlType6.Enabled = True
            chkP1AnalogControlName6.Enabled = True
            lblP1AnalogControlCode6.Enabled = True
        End If
        ' Row 6 tests BIT5. Element 0 holding 32 ticks row 6 alone, and 48 ticks rows 5 and 6.
        If flgEnable Then chkP1AnalogControlName6.Checked = CBool(VB.IIf(RadioData.UserPrefs.Off_AnaTX_CntlList(chanselect, 0) And BIT5, True, False)) Else chkP1AnalogControlName6.Checked = False

        'Control 7 Name
        i = 6
        flgEnable = True
        chkP1AnalogControlName7.Text = RadioData.UserPrefs.ControlName(i)
        If RadioData.UserPrefs.ControlEnType(i) = 0 Then
            lblP1AnalogControlType7.Text = "None"
            lblP1AnalogControlCode7.Text = "None"
            lblP1AnalogControlType7.Enabled = False
            chkP1AnalogControlName7.Enabled = False
            lblP1AnalogControlCode7.Enabled = False
            flgEnable = False
        ElseIf RadioData.UserPrefs.ControlEnType(i) = 1 Then
            lblP1AnalogControlType7.Text = "2-Tone Table"
            ' Each row looks up the table entry for its own stored table number, so two rows
            ' holding the same number show the same code text.
            lblP1AnalogControlCode7.Text = TwoToneTable(CShort((RadioData.UserPrefs.Cntl2ToneTableNum(i))))
            lblP1AnalogControlType7.Enabled = True
            chkP1AnalogControlName7.Enabled = True
            lblP1AnalogControlCode7.Enabled = True
        ElseIf RadioData.UserPrefs.ControlEnType(i) = 2 Then
            lblP1AnalogControlType7.Text = "Cust 2-Tone"
            lblP1AnalogControlCode7.Text = System.Math.Round(3000000.0F / RadioData.UserPrefs.Cntl2Tone_Enc1stTone(i), 1, MidpointRounding.AwayFromZero).ToString & "/" & System.Math.Round(3000000.0F / RadioData.UserPrefs.Cntl2Tone_Encode2ndTone(i), 1, MidpointRounding.AwayFromZero).ToString
            lblP1AnalogControlType7.Enabled = True
            chkP1AnalogControlName7.Enabled = True
            lblP1AnalogControlCode7.Enabled = True
        ElseIf RadioData.UserPrefs.ControlEnType(i) = 4 Then
            lblP1AnalogControlType7.Text = "DTMF"
            lblP1AnalogControlCode7.Text = RadioData.UserPrefs.CntlDTMFselcallCode(i)
            lblP1AnalogControlType7.Enabled = True
            chkP1AnalogControlName7.Enabled = True
            lblP1AnalogControlCode7.Enabled = True
        ElseIf RadioData.UserPrefs.ControlEnType(i) = 8 Then
            lblP1AnalogControlType7.Text = "Selcall"
            lblP1AnalogControlCode7.Text = RadioData.UserPrefs.CntlDTMFselcallCode(i)
            lblP1AnalogControlType7.Enabled = True
            chkP1AnalogControlName7.Enabled = True
            lblP1AnalogControlCode7.Enabled = True
        End If
        ' chanselect must be a valid first index of Off_AnaTX_CntlList for each enabled row. A
        ' type-0 row skips the list read altogether, so it never indexes the list with chanselect.
        If flgEnable Then chkP1AnalogControlName7.Checked = CBool(VB.IIf(RadioData.UserPrefs.Off_AnaTX_CntlList(chanselect, 0) And BIT6, True, False)) Else chkP1AnalogControlName7.Checked = False

        'Control 8 Name
        i = 7
        flgEnable = True
        chkP1AnalogControlName8.Text = RadioData.UserPrefs.ControlName(i)
        If RadioData.UserPrefs.ControlEnType(i) = 0 Then
            lblP1AnalogControlType8.Text = "None"
            lblP1AnalogControlCode8.Text = "None"
            lblP1AnalogControlType8.Enabled = False
            chkP1AnalogControlName8.Enabled = False
            lblP1AnalogControlCode8.Enabled = False
            flgEnable = False
        ElseIf RadioData.UserPrefs.ControlEnType(i) = 1 Then
            lblP1AnalogControlType8.Text = "2-Tone Table"
            lblP1AnalogControlCode8.Text = TwoToneTable(CShort((RadioData.UserPrefs.Cntl2ToneTableNum(i))))
            lblP1AnalogControlType8.Enabled = True
            chkP1AnalogControlName8.Enabled = True
            lblP1AnalogControlCode8.Enabled = True
        ElseIf RadioData.UserPrefs.ControlEnType(i) = 2 Then
            lblP1AnalogControlType8.Text = "Cust 2-Tone"
            lblP1AnalogControlCode8.Text = System.Math.Round(3000000.0F / RadioData.UserPrefs.Cntl2Tone_Enc1stTone(i), 1, MidpointRounding.AwayFromZero).ToString & "/" & System.Math.Round(3000000.0F / RadioData.UserPrefs.Cntl2Tone_Encode2ndTone(i), 1, MidpointRounding.AwayFromZero).ToString
            lblP1AnalogControlType8.Enabled = True
            chkP1AnalogControlName8.Enabled = True
            lblP1AnalogControlCode8.Enabled = True
        ElseIf RadioData.UserPrefs.ControlEnType(i) = 4 Then
            lblP1AnalogControlType8.Text = "DTMF"
            lblP1AnalogControlCode8.Text = RadioData.UserPrefs.CntlDTMFselcallCode(i)
            lblP1AnalogControlType8.Enabled = True
            chkP1AnalogControlName8.Enabled = True
            lblP1AnalogControlCode8.Enabled = True
        ElseIf RadioData.UserPrefs.ControlEnType(i) = 8 Then
            lblP1AnalogControlType8.Text = "Selcall"
            lblP1AnalogControlCode8.Text = RadioData.UserPrefs.CntlDTMFselcallCode(i)
            lblP1AnalogControlType8.Enabled = True
            chkP1AnalogControlName8.Enabled = True
            lblP1AnalogControlCode8.Enabled = True
        End If
        ' Control 8 uses BIT7, the last bit read from element 0.
        If flgEnable Then chkP1AnalogControlName8.Checked = CBool(VB.IIf(RadioData.UserPrefs.Off_AnaTX_CntlList(chanselect, 0) And BIT7, True, False)) Else chkP1AnalogControlName8.Checked = False

        'Control 9 Name
        i = 8
        flgEnable = True
        ' From this row on, the indexes and the bits stop lining up. Index 8 is the ninth entry of
        ' each UserPrefs array, but the tick comes from bit 0 of the channel's second list
        ' element.
        chkP1AnalogControlName9.Text = RadioData.UserPrefs.ControlName(i)
        If RadioData.UserPrefs.ControlEnType(i) = 0 Then
            lblP1AnalogControlType9.Text = "None"
            lblP1AnalogControlCode9.Text = "None"
            lblP1AnalogControlType9.Enabled = False
            chkP1AnalogControlName9.Enabled = False
            lblP1AnalogControlCode9.Enabled = False
            flgEnable = False
        ElseIf RadioData.UserPrefs.ControlEnType(i) = 1 Then
            lblP1AnalogControlType9.Text = "2-Tone Table"
            lblP1AnalogControlCode9.Text = TwoToneTable(CShort((RadioData.UserPrefs.Cntl2ToneTableNum(i))))
            lblP1AnalogControlType9.Enabled = True
            chkP1AnalogControlName9.Enabled = True
            lblP1AnalogControlCode9.Enabled = True
        ElseIf RadioData.UserPrefs.ControlEnType(i) = 2 Then
            lblP1AnalogControlType9.Text = "Cust 2-Tone"
            lblP1AnalogControlCode9.Text = System.Math.Round(3000000.0F / RadioData.UserPrefs.Cntl2Tone_Enc1stTone(i), 1, MidpointRounding.AwayFromZero).ToString & "/" & System.Math.Round(3000000.0F / RadioData.UserPrefs.Cntl2Tone_Encode2ndTone(i), 1, MidpointRounding.AwayFromZero).ToString
            lblP1AnalogControlType9.Enabled = True
            chkP1AnalogControlName9.Enabled = True
            lblP1AnalogControlCode9.Enabled = True
        ElseIf RadioData.UserPrefs.ControlEnType(i) = 4 Then
            lblP1AnalogControlType9.Text = "DTMF"
            lblP1AnalogControlCode9.Text = RadioData.UserPrefs.CntlDTMFselcallCode(i)
            lblP1AnalogControlType9.Enabled = True
            chkP1AnalogControlName9.Enabled = True
            lblP1AnalogControlCode9.Enabled = True
        ElseIf RadioData.UserPrefs.ControlEnType(i) = 8 Then
            lblP1AnalogControlType9.Text = "Selcall"
            lblP1AnalogControlCode9.Text = RadioData.UserPrefs.CntlDTMFselcallCode(i)
            lblP1AnalogControlType9.Enabled = True
            chkP1AnalogControlName9.Enabled = True
            lblP1AnalogControlCode9.Enabled = True
        End If
        ' Controls 9 and 10 move to element 1 of the channel's list and start again at BIT0.
        ' Control N therefore uses bit (N-1) Mod 8 of element (N-1) \ 8. For example, control 10
        ' is element 1, bit 1.
        If flgEnable Then chkP1AnalogControlName9.Checked = CBool(VB.IIf(RadioData.UserPrefs.Off_AnaTX_CntlList(chanselect, 1) And BIT0, True, False)) Else chkP1AnalogControlName9.Checked = False

        'Control 10 Name
        i = 9
        flgEnable = True
        ' Index 9 is the last one this handler reads from the UserPrefs arrays. Entries past 9, if
        ' the arrays have any, do not appear on this panel.
        chkP1AnalogControlName10.Text = RadioData.UserPrefs.ControlName(i)
        If RadioData.UserPrefs.ControlEnType(i) = 0 Then
            lblP1AnalogControlType10.Text = "None"
            lblP1AnalogControlCode10.Text = "None"
            lblP1AnalogControlType10.Enabled = False
            chkP1AnalogControlName10.Enabled = False
            lblP1AnalogControlCode10.Enabled = False
            flgEnable = False
        ElseIf RadioData.UserPrefs.ControlEnType(i) = 1 Then
            lblP1AnalogControlType10.Text = "2-Tone Table"
            lblP1AnalogControlCode10.Text = TwoToneTable(CShort((RadioData.UserPrefs.Cntl2ToneTableNum(i))))
            lblP1AnalogControlType10.Enabled = True
            chkP1AnalogControlName10.Enabled = True
            lblP1AnalogControlCode10.Enabled = True
        ElseIf RadioData.UserPrefs.ControlEnType(i) = 2 Then
            lblP1AnalogControlType10.Text = "Cust 2-Tone"
            lblP1AnalogControlCode10.Text = System.Math.Round(3000000.0F / RadioData.UserPrefs.Cntl2Tone_Enc1stTone(i), 1, MidpointRounding.AwayFromZero).ToString & "/" & System.Math.Round(3000000.0F / RadioData.UserPrefs.Cntl2Tone_Encode2ndTone(i), 1, MidpointRounding.AwayFromZero).ToString
            lblP1AnalogControlType10.Enabled = True
            chkP1AnalogControlName10.Enabled = True
            lblP1AnalogControlCode10.Enabled = True
        ElseIf RadioData.UserPrefs.ControlEnType(i) = 4 Then
            lblP1AnalogControlType10.Text = "DTMF"
            lblP1AnalogControlCode10.Text = RadioData.UserPrefs.CntlDTMFselcallCode(i)
            lblP1AnalogControlType10.Enabled = True
            chkP1AnalogControlName10.Enabled = True
            lblP1AnalogControlCode10.Enabled = True
        ElseIf RadioData.UserPrefs.ControlEnType(i) = 8 Then
            lblP1AnalogControlType10.Text = "Selcall"
            lblP1AnalogControlCode10.Text = RadioData.UserPrefs.CntlDTMFselcallCode(i)
            lblP1AnalogControlType10.Enabled = True
            chkP1AnalogControlName10.Enabled = True
            lblP1AnalogControlCode10.Enabled = True
        End If
        ' Only BIT0 and BIT1 of element 1 are read here. Its other bits are not shown on this
        ' panel.
        If flgEnable Then chkP1AnalogControlName10.Checked = CBool(VB.IIf(RadioData.UserPrefs.Off_AnaTX_CntlList(chanselect, 1) And BIT1, True, False)) Else chkP1AnalogControlName10.Checked = False

        ' Active_Form is set only after all ten rows are filled, so a row that throws leaves it,
        ' the menus and the panel order as they were.
        Active_Form = pnP1AnalogControlsList.Name
        ' The File, Radio and Edit menus are disabled while the list panel is up. This handler
        ' does not turn them back on.
        _menuFile_0.Enabled = False
        _menuRadio_0.Enabled = False
        _menuEdit_0.Enabled = False
        ' The list panel takes the place of the frequency panel. It is brought to the front and
        ' enabled, and the frequency panel is sent back and disabled so its controls take no input
        ' while they sit behind it.
        pnP1AnalogControlsList.BringToFront()
        ' BringToFront only changes the stacking order, so Enabled is set as well. If the panel
        ' had been left disabled, its checkboxes would show but take no clicks.
        pnP1AnalogControlsList.Enabled = True
        pnlTX_RX_Freq.SendToBack()
        pnlTX_RX_Freq.Enabled = False
    End Sub
End Class
