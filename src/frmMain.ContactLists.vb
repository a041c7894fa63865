' Fills the form's DMR contact, analog control and selcall tone controls from RadioData.UserPrefs,
' and turns the stored numeric type codes into display text. LoadDMRContactList and
' LoadDMRContacts show the 48 contact slots in checkboxes, labels, two dropdowns and a grid.
' LoadAnalogControls does the same for the 10 analog control entries. Both rely on small Select
' Case helpers that map codes to strings. CommitTextData runs the focused text box through
' rtb_Leave, and choosing an entry in cmbSelCall copies a standard tone table into both the tone
' boxes and RadioData.IDCodeTable.
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each checkbox gets a slot's name and its label a one-letter type tag. The two P2 dropdowns
    ''' are then rebuilt with "None" ahead of the 48 slots.
    ''' </summary>
    Sub LoadDMRContactList()

        chkDMR_P1Contact_1.Text = RadioData.UserPrefs.Contact_ListName(0)
        lblDMR_P1Contact_1.Text = Me.SetDMRContactType(0)
        chkDMR_P1Contact_2.Text = RadioData.UserPrefs.Contact_ListName(1)
        lblDMR_P1Contact_2.Text = Me.SetDMRContactType(1)
        chkDMR_P1Contact_3.Text = RadioData.UserPrefs.Contact_ListName(2)
        lblDMR_P1Contact_3.Text = Me.SetDMRContactType(2)
        chkDMR_P1Contact_4.Text = RadioData.UserPrefs.Contact_ListName(3)
        lblDMR_P1Contact_4.Text = Me.SetDMRContactType(3)
        chkDMR_P1Contact_5.Text = RadioData.UserPrefs.Contact_ListName(4)
        lblDMR_P1Contact_5.Text = Me.SetDMRContactType(4)
        chkDMR_P1Contact_6.Text = RadioData.UserPrefs.Contact_ListName(5)
        lblDMR_P1Contact_6.Text = Me.SetDMRContactType(5)
        chkDMR_P1Contact_7.Text = RadioData.UserPrefs.Contact_ListName(6)
        lblDMR_P1Contact_7.Text = Me.SetDMRContactType(6)
        chkDMR_P1Contact_8.Text = RadioData.UserPrefs.Contact_ListName(7)
        lblDMR_P1Contact_8.Text = Me.SetDMRContactType(7)
        chkDMR_P1Contact_9.Text = RadioData.UserPrefs.Contact_ListName(8)
        lblDMR_P1Contact_9.Text = Me.SetDMRContactType(8)
        chkDMR_P1Contact_10.Text = RadioData.UserPrefs.Contact_ListName(9)
        lblDMR_P1Contact_10.Text = Me.SetDMRContactType(9)
        chkDMR_P1Contact_11.Text = RadioData.UserPrefs.Contact_ListName(10)
        lblDMR_P1Contact_11.Text = Me.SetDMRContactType(10)
        chkDMR_P1Contact_12.Text = RadioData.UserPrefs.Contact_ListName(11)
        lblDMR_P1Contact_12.Text = Me.SetDMRContactType(11)
        chkDMR_P1Contact_13.Text = RadioData.UserPrefs.Contact_ListName(12)
        lblDMR_P1Contact_13.Text = Me.SetDMRContactType(12)
        chkDMR_P1Contact_14.Text = RadioData.UserPrefs.Contact_ListName(13)
        lblDMR_P1Contact_14.Text = Me.SetDMRContactType(13)
        chkDMR_P1Contact_15.Text = RadioData.UserPrefs.Contact_ListName(14)
        lblDMR_P1Contact_15.Text = Me.SetDMRContactType(14)
        chkDMR_P1Contact_16.Text = RadioData.UserPrefs.Contact_ListName(15)
        lblDMR_P1Contact_16.Text = Me.SetDMRContactType(15)
        chkDMR_P1Contact_17.Text = RadioData.UserPrefs.Contact_ListName(16)
        lblDMR_P1Contact_17.Text = Me.SetDMRContactType(16)
        chkDMR_P1Contact_18.Text = RadioData.UserPrefs.Contact_ListName(17)
        lblDMR_P1Contact_18.Text = Me.SetDMRContactType(17)
        chkDMR_P1Contact_19.Text = RadioData.UserPrefs.Contact_ListName(18)
        lblDMR_P1Contact_19.Text = Me.SetDMRContactType(18)
        chkDMR_P1Contact_20.Text = RadioData.UserPrefs.Contact_ListName(19)
        lblDMR_P1Contact_20.Text = Me.SetDMRContactType(19)
        chkDMR_P1Contact_21.Text = RadioData.UserPrefs.Contact_ListName(20)
        lblDMR_P1Contact_21.Text = Me.SetDMRContactType(20)
        chkDMR_P1Contact_22.Text = RadioData.UserPrefs.Contact_ListName(21)
        lblDMR_P1Contact_22.Text = Me.SetDMRContactType(21)
        chkDMR_P1Contact_23.Text = RadioData.UserPrefs.Contact_ListName(22)
        lblDMR_P1Contact_23.Text = Me.SetDMRContactType(22)
        chkDMR_P1Contact_24.Text = RadioData.UserPrefs.Contact_ListName(23)
        lblDMR_P1Contact_24.Text = Me.SetDMRContactType(23)
        chkDMR_P1Contact_25.Text = RadioData.UserPrefs.Contact_ListName(24)
        lblDMR_P1Contact_25.Text = Me.SetDMRContactType(24)
        chkDMR_P1Contact_26.Text = RadioData.UserPrefs.Contact_ListName(25)
        lblDMR_P1Contact_26.Text = Me.SetDMRContactType(25)
        chkDMR_P1Contact_27.Text = RadioData.UserPrefs.Contact_ListName(26)
        lblDMR_P1Contact_27.Text = Me.SetDMRContactType(26)
        chkDMR_P1Contact_28.Text = RadioData.UserPrefs.Contact_ListName(27)
        lblDMR_P1Contact_28.Text = Me.SetDMRContactType(27)
        chkDMR_P1Contact_29.Text = RadioData.UserPrefs.Contact_ListName(28)
        lblDMR_P1Contact_29.Text = Me.SetDMRContactType(28)
        chkDMR_P1Contact_30.Text = RadioData.UserPrefs.Contact_ListName(29)
        lblDMR_P1Contact_30.Text = Me.SetDMRContactType(29)
        chkDMR_P1Contact_31.Text = RadioData.UserPrefs.Contact_ListName(30)
        lblDMR_P1Contact_31.Text = Me.SetDMRContactType(30)
        chkDMR_P1Contact_32.Text = RadioData.UserPrefs.Contact_ListName(31)
        lblDMR_P1Contact_32.Text = Me.SetDMRContactType(31)
        chkDMR_P1Contact_33.Text = RadioData.UserPrefs.Contact_ListName(32)
        lblDMR_P1Contact_33.Text = Me.SetDMRContactType(32)
        chkDMR_P1Contact_34.Text = RadioData.UserPrefs.Contact_ListName(33)
        lblDMR_P1Contact_34.Text = Me.SetDMRContactType(33)
        chkDMR_P1Contact_35.Text = RadioData.UserPrefs.Contact_ListName(34)
        lblDMR_P1Contact_35.Text = Me.SetDMRContactType(34)
        chkDMR_P1Contact_36.Text = RadioData.UserPrefs.Contact_ListName(35)
        lblDMR_P1Contact_36.Text = Me.SetDMRContactType(35)
        chkDMR_P1Contact_37.Text = RadioData.UserPrefs.Contact_ListName(36)
        lblDMR_P1Contact_37.Text = Me.SetDMRContactType(36)
        chkDMR_P1Contact_38.Text = RadioData.UserPrefs.Contact_ListName(37)
        lblDMR_P1Contact_38.Text = Me.SetDMRContactType(37)
        chkDMR_P1Contact_39.Text = RadioData.UserPrefs.Contact_ListName(38)
        lblDMR_P1Contact_39.Text = Me.SetDMRContactType(38)
        chkDMR_P1Contact_40.Text = RadioData.UserPrefs.Contact_ListName(39)
        lblDMR_P1Contact_40.Text = Me.SetDMRContactType(39)
        chkDMR_P1Contact_41.Text = RadioData.UserPrefs.Contact_ListName(40)
        lblDMR_P1Contact_41.Text = Me.SetDMRContactType(40)
        chkDMR_P1Contact_42.Text = RadioData.UserPrefs.Contact_ListName(41)
        lblDMR_P1Contact_42.Text = Me.SetDMRContactType(41)
        chkDMR_P1Contact_43.Text = RadioData.UserPrefs.Contact_ListName(42)
        lblDMR_P1Contact_43.Text = Me.SetDMRContactType(42)
        chkDMR_P1Contact_44.Text = RadioData.UserPrefs.Contact_ListName(43)
        lblDMR_P1Contact_44.Text = Me.SetDMRContactType(43)
        chkDMR_P1Contact_45.Text = RadioData.UserPrefs.Contact_ListName(44)
        lblDMR_P1Contact_45.Text = Me.SetDMRContactType(44)
        chkDMR_P1Contact_46.Text = RadioData.UserPrefs.Contact_ListName(45)
        lblDMR_P1Contact_46.Text = Me.SetDMRContactType(45)
        chkDMR_P1Contact_47.Text = RadioData.UserPrefs.Contact_ListName(46)
        lblDMR_P1Contact_47.Text = Me.SetDMRContactType(46)
        chkDMR_P1Contact_48.Text = RadioData.UserPrefs.Contact_ListName(47)
        lblDMR_P1Contact_48.Text = Me.SetDMRContactType(47)

        ' Cleared before the dropdowns are rebuilt, so the SelectedIndex assignments below, which
        ' raise SelectedIndexChanged, happen with this flag already false.
        loading = False

        ' Clearing first keeps repeated calls from appending a second set of 49 entries.
        cmbP2_DMR_Contact_1.Items.Clear()
        cmbP2_DMR_Contact_2.Items.Clear()

        cmbP2_DMR_Contact_1.Items.Add("None")
        cmbP2_DMR_Contact_2.Items.Add("None")
        ' 0 To 47 is inclusive, so this adds 48 entries, matching the 48 checkbox rows above.
        For i As Integer = 0 To 47
            cmbP2_DMR_Contact_1.Items.Add(RadioData.UserPrefs.Contact_ListName(i) & " " & Me.SetDMRCallType(i))
            cmbP2_DMR_Contact_2.Items.Add(RadioData.UserPrefs.Contact_ListName(i) & " " & Me.SetDMRCallType(i))
        Next
        ' Because "None" sits at index 0, the dropdown index is one ahead of the contact slot: a
        ' stored 0 selects None and a stored 5 selects slot 4. A stored value above 48, or below
        ' -1, makes the SelectedIndex assignment throw.
        cmbP2_DMR_Contact_1.SelectedIndex = RadioData.UserPrefs.P2_DMR_Contact_1
        cmbP2_DMR_Contact_2.SelectedIndex = RadioData.UserPrefs.P2_DMR_Contact_2

    End Sub
    ''' <summary>
    ''' Maps the slot's Contact_ListType code to a one-letter tag: 0 gives O, 1 gives G, 2 gives I,
    ''' and every other value gives A. Keep this list in step with SetDMRCallType, which words the
    ''' same codes.
    ''' </summary>
    Function SetDMRContactType(ByRef ContNumb As Int16) As String
        Select Case RadioData.UserPrefs.Contact_ListType(ContNumb)
            Case 0
                Return "O"
            Case 1
                Return "G"
            Case 2
                Return "I"
            Case Else
                Return "A"
        End Select
    End Function
    ''' <summary>
    ''' Decides whether a slot counts as a usable contact. Type 0 is never usable and type 1 always
    ''' is. Type 2 is usable only while ContactGroupOnly is False, and any other code is usable. For
    ''' example, type 2 with ContactGroupOnly True returns False.
    ''' </summary>
    Function SetDMRContact(ByRef ContNumb As Int16) As Boolean
        Select Case RadioData.UserPrefs.Contact_ListType(ContNumb)
            Case Is = 0 'DMR_CallOFF
                Return False
            Case Is = 1 'DMR_GroupCall
                Return True
            Case Is = 2 'DMR_IndividualCall
                If ContactGroupOnly Then Return False Else Return True
            Case Else
                Return True
        End Select
    End Function
    ''' <summary>
    ''' The same codes as SetDMRContactType, spelled out in words. The result is used for the
    ''' dropdown entries and for grid column 1, and codes above 2 all read "All Call".
    ''' </summary>
    Function SetDMRCallType(ByRef ContNumb As Int16) As String
        Select Case RadioData.UserPrefs.Contact_ListType(ContNumb)
            Case 0
                Return "None"
            Case 1
                Return "Group Call"
            Case 2
                Return "Individual Call"
            Case Else
                Return "All Call"
        End Select
    End Function
    ''' <summary>
    ''' Sizes the grid to exactly 48 rows before writing, so the Rows(ContctCount) lookups below
    ''' always find a row. Each row holds the name, the call type text and the contact code.
    ''' </summary>
    Sub LoadDMRContacts()

        dgvDMRContacts.RowCount = 48
        For ContctCount As Integer = 0 To 47
            dgvDMRContacts.Rows(ContctCount).Cells(0).Value = RadioData.UserPrefs.Contact_ListName(ContctCount)
            dgvDMRContacts.Rows(ContctCount).Cells(1).Value = Me.SetDMRCallType(ContctCount)
            dgvDMRContacts.Rows(ContctCount).Cells(2).Value = RadioData.UserPrefs.Contact_ListCode(ContctCount)

        Next

        ' Setting CurrentCell in code raises no Click event, so the click handler is called
        ' directly to load the controls tied to the current row for slot 0.
        dgvDMRContacts.CurrentCell = dgvDMRContacts.Rows(0).Cells(0)
        dgvDMRContacts_Click(dgvAnalogControl, New System.EventArgs)

    End Sub
    ''' <summary>
    ''' Uses the same pattern as the DMR contacts, for the 10 analog control entries.
    ''' SetCntlAnalogEnType returns the type label and hands the code string back through its ByRef
    ''' argument.
    ''' </summary>
    Sub LoadAnalogControls()
        Dim AnalogControlInt As Integer
        Dim code As String = ""

        dgvAnalogControl.RowCount = 10
        For i As Integer = 0 To 9
            ' Reset for every row because SetCntlAnalogEnType leaves code unchanged for type
            ' values it does not match (e.g. 3). Without the reset, such a row would show the
            ' previous row's code.
            code = ""
            dgvAnalogControl.Rows(i).Cells(0).Value = RadioData.UserPrefs.ControlName(i)
            dgvAnalogControl.Rows(i).Cells(1).Value = Me.SetCntlAnalogEnType(i, code)
            dgvAnalogControl.Rows(i).Cells(2).Value = code
        Next

        ' Converts the stored delay to whole milliseconds by dividing by 32 and multiplying by
        ' 1000. A stored 160 gives 5000. A stored 255 gives 7968.75, truncated to 7968, which is
        ' above 7960 and so displays as 8000. A stored 254 gives 7937. The string "7960" is
        ' converted to a number for this comparison.
        If Int((RadioData.UserPrefs.ControlEnStDelay(0) / 32) * 1000) > "7960" Then
            rtblEditAnalogCntlTStartDly.Text = "8000"
        Else
            ' The Double from Int is converted implicitly to text for the box.
            rtblEditAnalogCntlTStartDly.Text = Int((RadioData.UserPrefs.ControlEnStDelay(0) / 32) * 1000)
        End If
        ' Applied after Text is replaced, so the alignment covers the newly written content.
        rtblEditAnalogCntlTStartDly.SelectionAlignment = HorizontalAlignment.Center

        cmbP2_Analog_Control_1.Items.Clear()
        cmbP2_Analog_Control_2.Items.Clear()

        cmbP2_Analog_Control_1.Items.Add("None")
        cmbP2_Analog_Control_2.Items.Add("None")

        ' code is overwritten on every call here and then discarded; only the returned type label
        ' goes into the dropdown text.
        For AnalogControlInt = 0 To 9
            cmbP2_Analog_Control_1.Items.Add(RadioData.UserPrefs.ControlName(AnalogControlInt) & " " & Me.SetCntlAnalogEnType(AnalogControlInt, code))
            cmbP2_Analog_Control_2.Items.Add(RadioData.UserPrefs.ControlName(AnalogControlInt) & " " & Me.SetCntlAnalogEnType(AnalogControlInt, code))
        Next
        ' As with the DMR dropdowns, index 0 is "None", so a stored value k selects control k-1,
        ' and it must lie between 0 and 10.
        cmbP2_Analog_Control_1.SelectedIndex = RadioData.UserPrefs.P2_AnalogC1
        cmbP2_Analog_Control_2.SelectedIndex = RadioData.UserPrefs.P2_AnalogC2

        ' Called directly for the same reason as in LoadDMRContacts: setting CurrentCell raises no
        ' Click.
        dgvAnalogControl.CurrentCell = dgvAnalogControl.Rows(0).Cells(0)
        dgvAnalogControl_Click(dgvAnalogControl, New System.EventArgs)

    End Sub
    ''' <summary>
    ''' Returns the label for the control's ControlEnType and writes the matching code string into
    ''' code. Only 0, 1, 2, 4 and 8 are recognised. Any other value returns an empty label and
    ''' leaves code exactly as the caller passed it.
    ''' </summary>
    Function SetCntlAnalogEnType(ByVal CntlNumb As Byte, ByRef code As String) As String
        Dim Val1 As Double
        Dim Val2 As Double
        Dim returnVal As String = ""
        If RadioData.UserPrefs.ControlEnType(CntlNumb) = 0 Then
            returnVal = "None"
            code = ""
        ElseIf RadioData.UserPrefs.ControlEnType(CntlNumb) = 1 Then
            returnVal = "2-Tone Table"
            ' The code is the TwoToneTable entry at the control's stored table number.
            code = TwoToneTable(RadioData.UserPrefs.Cntl2ToneTableNum(CntlNumb))
        ElseIf RadioData.UserPrefs.ControlEnType(CntlNumb) = 2 Then
            returnVal = "Cust 2-Tone"
            ' Turns each stored tone value into a frequency by dividing it into 3000000 and
            ' rounding to one decimal, with midpoints rounded away from zero. A stored 3000 gives
            ' 1000, and 7000 gives 428.571…, which becomes 428.6. / is floating-point division, so
            ' a stored 0 yields Infinity rather than an exception. ToString uses the current
            ' culture's decimal separator.
            Val1 = Math.Round((3000000 / RadioData.UserPrefs.Cntl2Tone_Enc1stTone(CntlNumb)), 1, MidpointRounding.AwayFromZero)
            Val2 = Math.Round((3000000 / RadioData.UserPrefs.Cntl2Tone_Encode2ndTone(CntlNumb)), 1, MidpointRounding.AwayFromZero)
            code = Val1.ToString & "/" & Val2.ToString
        ElseIf RadioData.UserPrefs.ControlEnType(CntlNumb) = 4 Then
            returnVal = "DTMF"
            ' DTMF and Selcall both read their code from the same CntlDTMFselcallCode array; only
            ' the label differs.
            code = RadioData.UserPrefs.CntlDTMFselcallCode(CntlNumb)
        ElseIf RadioData.UserPrefs.ControlEnType(CntlNumb) = 8 Then
            returnVal = "Selcall"
            code = RadioData.UserPrefs.CntlDTMFselcallCode(CntlNumb)
        End If
        Return returnVal
    End Function
    ''' <summary>
    ''' For the listed text box that has focus, calls rtb_Leave directly so the value being typed
    ''' goes through the same handling as when focus leaves it. Only one control holds focus at a
    ''' time, so at most one of these calls runs. A new text box that should be committed this way
    ''' needs its own check here.
    ''' </summary>
    Sub CommitTextData()
        If Me.rtbChanName.Focused Then
            rtb_Leave(rtbChanName, New System.EventArgs)
        End If
        If Me.rtbTxFreq.Focused Then
            rtb_Leave(rtbTxFreq, New System.EventArgs)
        End If
        If Me.rtbANI_IDCode.Focused Then
            rtb_Leave(rtbANI_IDCode, New System.EventArgs)
        End If
        If Me.rtbRxFreq.Focused Then
            rtb_Leave(rtbRxFreq, New System.EventArgs)
        End If
        If Me.rtbMixedChanHangTime.Focused Then
            rtb_Leave(rtbMixedChanHangTime, New System.EventArgs)
        End If
        If Me.rtbDMRUnitID.Focused Then
            rtb_Leave(rtbDMRUnitID, New System.EventArgs)
        End If
        If Me.rtbFinger.Focused Then
            rtb_Leave(rtbFinger, New System.EventArgs)
        End If
        If Me.rtbPw.Focused Then
            rtb_Leave(rtbPw, New System.EventArgs)
        End If
        If Me.rtbDMR_CallbackTime.Focused Then
            rtb_Leave(rtbDMR_CallbackTime, New System.EventArgs)
        End If
        If Me.rtbTXTimeOut.Focused Then
            rtb_Leave(rtbTXTimeOut, New System.EventArgs)
        End If
        If Me.rtbCALLTONEDuration.Focused Then
            rtb_Leave(rtbCALLTONEDuration, New System.EventArgs)
        End If
        If Me.rtbFixedMicGain.Focused Then
            rtb_Leave(rtbFixedMicGain, New System.EventArgs)
        End If
        If Me.rtb_InactivityTime.Focused Then
            rtb_Leave(rtb_InactivityTime, New System.EventArgs)
        End If
        If Me.rtbToneDel.Focused Then
            rtb_Leave(rtbToneDel, New System.EventArgs)
        End If

        ' The tone boxes 0–9, A–D and Repeat filled by freq_table_init are covered here too, so an
        ' edited tone is committed the same way.
        If Me.rtbIDCode_0.Focused Then
            rtb_Leave(rtbIDCode_0, New System.EventArgs)
        End If
        If Me.rtbIDCode_1.Focused Then
            rtb_Leave(rtbIDCode_1, New System.EventArgs)
        End If
        If Me.rtbIDCode_2.Focused Then
            rtb_Leave(rtbIDCode_2, New System.EventArgs)
        End If
        If Me.rtbIDCode_3.Focused Then
            rtb_Leave(rtbIDCode_3, New System.EventArgs)
        End If
        If Me.rtbIDCode_4.Focused Then
            rtb_Leave(rtbIDCode_4, New System.EventArgs)
        End If
        If Me.rtbIDCode_5.Focused Then
            rtb_Leave(rtbIDCode_5, New System.EventArgs)
        End If
        If Me.rtbIDCode_6.Focused Then
            rtb_Leave(rtbIDCode_6, New System.EventArgs)
        End If
        If Me.rtbIDCode_7.Focused Then
            rtb_Leave(rtbIDCode_7, New System.EventArgs)
        End If
        If Me.rtbIDCode_8.Focused Then
            rtb_Leave(rtbIDCode_8, New System.EventArgs)
        End If
        If Me.rtbIDCode_9.Focused Then
            rtb_Leave(rtbIDCode_9, New System.EventArgs)
        End If
        If Me.rtbIDCode_A.Focused Then
            rtb_Leave(rtbIDCode_A, New System.EventArgs)
        End If
        If Me.rtbIDCode_B.Focused Then
            rtb_Leave(rtbIDCode_B, New System.EventArgs)
        End If
        If Me.rtbIDCode_C.Focused Then
            rtb_Leave(rtbIDCode_C, New System.EventArgs)
        End If
        If Me.rtbIDCode_D.Focused Then
            rtb_Leave(rtbIDCode_D, New System.EventArgs)
        End If
        If Me.rtbIDCode_Repeat.Focused Then
            rtb_Leave(rtbIDCode_Repeat, New System.EventArgs)
        End If

        If Me.rtbLeadDelay.Focused Then
            rtb_Leave(rtbLeadDelay, New System.EventArgs)
        End If
        If Me.rtbToneDuration.Focused Then
            rtb_Leave(rtbToneDuration, New System.EventArgs)
        End If
        If Me.rtbScanResDel.Focused Then
            rtb_Leave(rtbScanResDel, New System.EventArgs)
        End If
        If Me.rtbResDelAftTx.Focused Then
            rtb_Leave(rtbResDelAftTx, New System.EventArgs)
        End If
        If Me.rtbScan_2.Focused Then
            rtb_Leave(rtbScan_2, New System.EventArgs)
        End If
    End Sub
    ''' <summary>
    ''' Fills the 15 tone boxes from entries 0–14 of the table, each divided by 10, so a stored
    ''' 11240 shows as 1124. Entry 15 goes undivided into the tone duration box. The array must hold
    ''' at least 16 elements, or the last read throws IndexOutOfRangeException.
    ''' </summary>
    Sub freq_table_init(ByVal T_Selcall() As Single)

        Dim x As Integer = 0

        rtbIDCode_0.Text = (T_Selcall(0) / 10).ToString
        rtbIDCode_0.SelectionAlignment = HorizontalAlignment.Center
        rtbIDCode_1.Text = (T_Selcall(1) / 10).ToString
        rtbIDCode_1.SelectionAlignment = HorizontalAlignment.Center
        rtbIDCode_2.Text = (T_Selcall(2) / 10).ToString
        rtbIDCode_2.SelectionAlignment = HorizontalAlignment.Center

        rtbIDCode_3.Text = (T_Selcall(3) / 10).ToString
        rtbIDCode_3.SelectionAlignment = HorizontalAlignment.Center
        rtbIDCode_4.Text = (T_Selcall(4) / 10).ToString
        rtbIDCode_4.SelectionAlignment = HorizontalAlignment.Center
        rtbIDCode_5.Text = (T_Selcall(5) / 10).ToString
        rtbIDCode_5.SelectionAlignment = HorizontalAlignment.Center

        rtbIDCode_6.Text = (T_Selcall(6) / 10).ToString
        rtbIDCode_6.SelectionAlignment = HorizontalAlignment.Center
        rtbIDCode_7.Text = (T_Selcall(7) / 10).ToString
        rtbIDCode_7.SelectionAlignment = HorizontalAlignment.Center
        rtbIDCode_8.Text = (T_Selcall(8) / 10).ToString
        rtbIDCode_8.SelectionAlignment = HorizontalAlignment.Center

        rtbIDCode_9.Text = (T_Selcall(9) / 10).ToString
        rtbIDCode_9.SelectionAlignment = HorizontalAlignment.Center
        ' Entries 10–14 go to the boxes A, B, C, D and Repeat in that order, after the ten digit
        ' boxes.
        rtbIDCode_A.Text = (T_Selcall(10) / 10).ToString
        rtbIDCode_A.SelectionAlignment = HorizontalAlignment.Center
        rtbIDCode_B.Text = (T_Selcall(11) / 10).ToString
        rtbIDCode_B.SelectionAlignment = HorizontalAlignment.Center

        rtbIDCode_C.Text = (T_Selcall(12) / 10).ToString
        rtbIDCode_C.SelectionAlignment = HorizontalAlignment.Center
        rtbIDCode_D.Text = (T_Selcall(13) / 10).ToString
        rtbIDCode_D.SelectionAlignment = HorizontalAlignment.Center
        rtbIDCode_Repeat.Text = (T_Selcall(14) / 10).ToString
        rtbIDCode_Repeat.SelectionAlignment = HorizontalAlignment.Center

        rtbToneDuration.Text = T_Selcall(15).ToString
        rtbToneDuration.SelectionAlignment = HorizontalAlignment.Center

    End Sub
    ''' <summary>
    ''' Loads the standard tone table picked in cmbSelCall into the tone boxes and into
    ''' RadioData.IDCodeTable. It does nothing while Reading is set, so loading data from elsewhere
    ''' does not overwrite the tables.
    ''' </summary>
    Private Sub cmbSelCall_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbSelCall.SelectedIndexChanged
        If Reading Then Exit Sub
        Select Case cmbSelCall.SelectedIndex
            ' Index 0 changes neither the boxes nor IDCODE. It still falls through to the copy and
            ' duration lines below, so the existing IDCODE is replaced by a copy of itself and the
            ' duration is re-read from whatever the box holds.
            Case 0 'OFF
            Case 1 'CCIR
                freq_table_init(globals.Selcall_CCIR)
                RadioData.IDCodeTable.IDCODE = globals.Selcall_CCIR
            Case 2 'EEA
                freq_table_init(globals.Selcall_EEA)
                RadioData.IDCodeTable.IDCODE = globals.Selcall_EEA
            Case 3 'EIA
                freq_table_init(globals.Selcall_EIA)
                RadioData.IDCodeTable.IDCODE = globals.Selcall_EIA
            Case 4 'ZVEI_1
                freq_table_init(globals.Selcall_ZVEI_1)
                RadioData.IDCodeTable.IDCODE = globals.Selcall_ZVEI_1
            Case 5 'ZVEI_2
                freq_table_init(globals.Selcall_ZVEI_2)
                RadioData.IDCodeTable.IDCODE = globals.Selcall_ZVEI_2
            Case 6 'ZVEI_3
                freq_table_init(globals.Selcall_ZVEI_3)
                RadioData.IDCodeTable.IDCODE = globals.Selcall_ZVEI_3
            Case 7 'DZVEI
                freq_table_init(globals.Selcall_DZVEI)
                RadioData.IDCodeTable.IDCODE = globals.Selcall_DZVEI
            ' Case Else catches index 8 and also any other index, including -1 when the selection
            ' is cleared, so all of these load the PZVEI table.
            Case Else 'PZVEI
                freq_table_init(globals.Selcall_PZVEI)
                RadioData.IDCodeTable.IDCODE = globals.Selcall_PZVEI
        End Select
        ' A copy, so that tone edits and file loads do not change the standard tables themselves.
        RadioData.IDCodeTable.IDCODE = RadioData.IDCodeTable.IDCODE.Clone()
        ' Read back from the box that freq_table_init just filled from entry 15. Val takes the
        ' leading number and gives 0 for non-numeric text, and CInt rounds to the nearest integer.
        RadioData.IDCodeTable.IDDuration = CInt(Val(rtbToneDuration.Text))
    End Sub

    ''' <summary>
    ''' Maps a channel's TypeFlag to its short label: 0 gives OFF, 1 gives ANL, 2 gives DMR, and any
    ''' other value gives MIX.
    ''' </summary>
    Function SetChanSelectType(ByVal Chan As Short) As String
        If RadioData.UserPrefs.TypeFlag(Chan) = 0 Then
            Return "OFF"
        ElseIf RadioData.UserPrefs.TypeFlag(Chan) = 1 Then
            Return "ANL"
        ElseIf RadioData.UserPrefs.TypeFlag(Chan) = 2 Then
            Return "DMR"
        Else
            Return "MIX"
        End If
    End Function

End Class
