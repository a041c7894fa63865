' When any of a large set of rich text boxes loses focus, this one shared handler checks,
' normalizes and stores the typed value. It does nothing while either loading or Reading is set,
' applies the shared MyLength cap, then branches on the sender's name. Most branches pass the box
' to CompareMinMaxRTB, which only runs when the Tag is non-empty; on success the text becomes
' OldValue, and on failure the box is reset to OldValue. Several branches round values to fixed
' steps (sixteenths, thirty-seconds, or 3000000 divided by a tone) before writing them to
' UserPrefs, IDCodeTable or Hidden.
Imports LANRADOR.Types.RadioData

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The sender is a late-bound Object, so Name, Tag, MaxLength, Text and SelectionAlignment are
    ''' resolved at run time. Every branch but the lead delay test matches on Name, not on object
    ''' identity.
    ''' </summary>
    Private Sub rtb_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
    rtbNumPosns.Leave, rtbTxFreq.Leave, rtbRxFreq.Leave, _
    rtbTXTimeOut.Leave, rtbDMRUnitID.Leave, rtbChanName.Leave, rtbDMR_CallbackTime.Leave, rtbRepeaterAddress.Leave, _
    rtbFixedMicGain.Leave, rtbPw.Leave, rtbFinger.Leave, rtbCALLTONEDuration.Leave, rtbToneDel.Leave, rtb_InactivityTime.Leave, _
    rtbLeadDelay.Leave, rtbToneDuration.Leave, rtbCntlDTMFselcallCode.Leave, rtbANI_IDCode.Leave, rtbResetTime.Leave, _
    rtbGrpCall.Leave, rtbAllCall.Leave, rtbContactName.Leave, rtbEditAnalogCntlName.Leave, rtblEditAnalogCntlTStartDly.Leave, _
    rtbEditAnalogToneDur2.Leave, rtbEditAnalogToneDur1.Leave, rtbEditAnalogTone1.Leave, rtbEditAnalogTone2.Leave, _
    rtbDecodeUnitCode.Leave, rtbDecodeAllCallDur.Leave, rtbDecodeAllCallTone.Leave, rtbDecode1stDur.Leave, _
    rtbDecode2ndDur.Leave, rtbDecode2ndTone.Leave, rtbDecode1stTone.Leave, rtbCustID.Leave, rtbMixedChanHangTime.Leave, _
    rtbContCode.Leave, rtbIDCode_8.Leave, rtbIDCode_9.Leave, rtbIDCode_A.Leave, rtbIDCode_B.Leave, rtbIDCode_C.Leave, _
    rtbIDCode_D.Leave, rtbIDCode_Repeat.Leave, rtbIDCode_0.Leave, rtbIDCode_1.Leave, rtbIDCode_2.Leave, _
    rtbIDCode_6.Leave, rtbIDCode_7.Leave, rtbIDCode_3.Leave, rtbIDCode_4.Leave, rtbIDCode_5.Leave
        Dim tmp As Integer
        Dim VariableName As Object

        ' While either flag is set, nothing is checked, stored or realigned, and OldValue is left
        ' as it was.
        If loading Then Exit Sub
        If Reading Then Exit Sub

        ' This cap is applied before branching whenever MyLength is nonzero; the inactivity, tone
        ' duration and reset time branches apply it again.
        If (MyLength <> 0) Then
            sender.MaxLength = MyLength
        End If

        VariableName = sender.name
        ' This box is only range-checked; no setting is written here.
        If VariableName = rtbContCode.Name Then
            If (sender.tag <> "") Then
                If CompareMinMaxRTB(sender) Then
                    OldValue = sender.text
                Else
                    sender.text = OldValue
                End If
            End If
        ElseIf VariableName = rtbCALLTONEDuration.Name Then
            If (sender.tag <> "") Then
                If CompareMinMaxRTB(sender) Then
                    ' The stored setting counts sixteenths, with 7.9 or more saturating to 128.
                    ' For example, 1.5 becomes 24, and the box is then rewritten from the stored
                    ' value, so it shows the stepped value rather than the typed one.
                    If Val(sender.Text) >= 7.9 Then
                        UserPrefs.CALLTONEDuration = 128
                    Else
                        UserPrefs.CALLTONEDuration = CSng(sender.Text) * 16
                    End If
                    sender.Text = UserPrefs.CALLTONEDuration / 16
                    OldValue = sender.text
                Else
                    sender.text = OldValue
                End If
            End If
            sender.SelectionAlignment = HorizontalAlignment.Center
        ElseIf VariableName = rtbToneDel.Name Then
            If (sender.tag <> "") Then
                If CompareMinMaxRTB(sender) Then
                    ' Milliseconds are converted to steps of 32 per 1000. 1000 gives 32, and 32 /
                    ' 32 * 1000 rounds back to "1000". Any value above 7960 is shown as "8000" and
                    ' stored as the ceiling 255.
                    If Val(sender.Text) > 7960 Then
                        sender.Text = "8000"
                        UserPrefs.TurnOffToneDel = 255
                    Else
                        UserPrefs.TurnOffToneDel = Val(sender.Text) * 32 / 1000
                        sender.Text = (Math.Round(UserPrefs.TurnOffToneDel / 32 * 1000)).ToString
                    End If
                    OldValue = sender.text
                Else
                    sender.text = OldValue
                End If
            End If
            sender.SelectionAlignment = HorizontalAlignment.Center
        ElseIf VariableName = rtb_InactivityTime.Name Then
            If (MyLength <> 0) Then
                sender.MaxLength = MyLength
            End If
            If (sender.tag <> "") Then
                If CompareMinMaxRTB(sender) Then
                    ' The raw text is assigned, relying on VB's implicit conversion to the field's
                    ' type.
                    UserPrefs.InactivityTime = rtb_InactivityTime.Text
                    OldValue = sender.text
                Else
                    sender.text = OldValue
                End If
            Else
            End If
        ElseIf VariableName = rtbGrpCall.Name Then
            ' An empty code is allowed. One or two characters only raise a warning, and the short
            ' text stays in the box. The all-call and decode unit code branches below follow the
            ' same rule.
            If (sender.TextLength <> 0) Then
                If Len(sender.text) < 3 Then
                    MsgBox("The number of characters for " & sender.Accessiblename.ToString & " is less than the 3 required.", MsgBoxStyle.OkOnly, sender.Accessiblename.ToString & " Code Length Error")
                End If
            End If
        ElseIf VariableName = rtbAllCall.Name Then
            If (sender.TextLength <> 0) Then
                If Len(sender.text) < 3 Then
                    MsgBox("The number of characters for " & sender.Accessiblename.ToString & " is less than the 3 required.", MsgBoxStyle.OkOnly, sender.Accessiblename.ToString & " Code Length Error")
                End If
            End If
        ElseIf VariableName = rtbDecodeUnitCode.Name Then
            If (sender.TextLength <> 0) Then
                If Len(sender.text) < 3 Then
                    MsgBox("The number of characters for " & sender.Accessiblename.ToString & " is less than the 3 required.", MsgBoxStyle.OkOnly, sender.Accessiblename.ToString & " Code Length Error")
                End If
            End If
        ElseIf VariableName = rtbDecode1stDur.Name Or VariableName = rtbDecode2ndDur.Name Or VariableName = rtbDecodeAllCallDur.Name Then
            ' Assigning to the Integer tmp rounds to the nearest thirty-second before the range
            ' check. For example, 0.1 gives 3.2, then 3, then 0.09.
            tmp = Val(sender.Text) * 32
            sender.Text = CStr(Math.Round(tmp / 32, 2))
            If (sender.tag <> "") Then
                If CompareMinMaxRTB(sender) Then
                    OldValue = sender.text
                Else
                    sender.text = OldValue
                End If
            End If
        ElseIf VariableName = rtbDecode1stTone.Name Or VariableName = rtbDecode2ndTone.Name Or VariableName = rtbDecodeAllCallTone.Name Then
            If (sender.text <> "") Then
                If (Val(sender.Text = 0) <> 0) Then
                    sender.Text = ""
                End If
            End If

            ' "0", an empty box or a lone line feed all leave the box empty, and no divisor or
            ' range check follows.
            If sender.text = "0" Or sender.text = "" Or sender.text = vbLf Then
                sender.text = ""
            Else
                ' The tone becomes a divisor of 3000000, rounded on assignment to the Integer tmp;
                ' 1000 gives 3000. Conv2ToneFreq's result replaces the text before the range
                ' check.
                tmp = 3000000 / sender.Text
                sender.Text = Conv2ToneFreq(tmp)
                If (sender.tag <> "") Then
                    If CompareMinMaxRTB(sender) Then
                        OldValue = sender.text
                    Else
                        sender.text = OldValue
                    End If
                End If
            End If
        ElseIf VariableName = rtbToneDuration.Name Then
            If (MyLength <> 0) Then
                sender.MaxLength = MyLength
            End If
            If (sender.tag <> "") Then
                If CompareMinMaxRTB(sender) Then
                    ' The duration is stored as its Val number, with no scaling.
                    IDCodeTable.IDDuration = Val(rtbToneDuration.Text)
                    OldValue = sender.text
                Else
                    sender.text = OldValue
                End If
            Else
            End If
        ElseIf VariableName = rtbResetTime.Name Then
            If (MyLength <> 0) Then
                sender.MaxLength = MyLength
            End If
            If (sender.tag <> "") Then
                If CompareMinMaxRTB(sender) Then
                    OldValue = sender.text
                Else
                    sender.text = OldValue
                End If
            Else
            End If
        ElseIf VariableName = rtbANI_IDCode.Name Then
            If (sender.tag <> "") Then
                ' The test uses the Tag, not the text, so with a Tag set an empty box also
                ' triggers the warning. The short text is kept either way.
                If Len(sender.text) < 3 Then
                    MsgBox("The number of characters is less than the 3 required.", , "DTMF/Selcall Code Length Error")
                Else
                End If
            End If
            sender.SelectionAlignment = HorizontalAlignment.Center
        ElseIf VariableName = rtbContactName.Name Or VariableName = rtbEditAnalogCntlName.Name Then
            sender.SelectionAlignment = HorizontalAlignment.Center
        ElseIf VariableName = rtbCntlDTMFselcallCode.Name Then
            ' The same three-character warning is used, gated on the Tag; the text is never reset.
            If (sender.tag <> "") Then
                If Len(sender.text) < 3 Then
                    MsgBox("The number of characters for " & sender.accessiblename & " is less than the 3 required.", MsgBoxStyle.OkOnly, "DTMF Code Length Error")
                End If
            End If
            sender.SelectionAlignment = HorizontalAlignment.Center
        ElseIf VariableName = rtbEditAnalogTone2.Name Or VariableName = rtbEditAnalogTone1.Name Then
            If (sender.tag <> "") Then
                If CompareMinMaxRTB(sender) Then
                    ' OldValue takes the typed text before rounding, so a later rejection restores
                    ' the typed value, not the rounded display.
                    OldValue = sender.text
                    ' The tone is rounded to an integer divisor of 3000000 and shown again as
                    ' 3000000 / divisor to one decimal. For example, 1234 gives 2431.12, then
                    ' 2431, then 1234.06, shown as "1234.1".
                    tmp = CInt(3000000 / Val(sender.Text))
                    sender.Text = (Math.Round(3000000.0F / tmp, 1, MidpointRounding.AwayFromZero)).ToString
                Else
                    sender.text = OldValue
                End If
            End If
            sender.SelectionAlignment = HorizontalAlignment.Center
        ElseIf VariableName = rtbEditAnalogToneDur2.Name Or VariableName = rtbEditAnalogToneDur1.Name Then
            If (sender.tag <> "") Then
                If CompareMinMaxRTB(sender) Then
                    OldValue = sender.text
                    ' Durations are rounded to thirty-seconds and capped at 255 steps. For
                    ' example, 2 gives 64 and stays 2; 9 gives 288, capped to 255, shown as 7.97.
                    tmp = CInt(Val(sender.Text) * 32)
                    If tmp > 255 Then tmp = 255
                    sender.Text = (Math.Round(tmp / 32, 2, MidpointRounding.AwayFromZero)).ToString
                Else
                    sender.text = OldValue
                End If
            End If
            sender.SelectionAlignment = HorizontalAlignment.Center
        ElseIf VariableName = rtblEditAnalogCntlTStartDly.Name Then
            If (sender.tag <> "") Then
                If CompareMinMaxRTB(sender) Then
                    OldValue = sender.text
                    ' Milliseconds are turned into thirty-seconds of a second. CInt has already
                    ' rounded, so Fix changes nothing. For example, 100 gives 3.2, then 3, then
                    ' Int(93.75), so the box shows 93.
                    tmp = Fix(CInt(Val(sender.Text) / 1000 * 32))
                    If tmp > 255 Then tmp = 255
                    ' The string "7960" is compared numerically. The 255 cap gives 7968, which is
                    ' over the limit, so the box shows "8000".
                    If Int(tmp / 32 * 1000) > "7960" Then
                        sender.Text = "8000"
                    Else
                        sender.Text = CStr(Int(tmp / 32 * 1000))
                    End If
                Else
                    sender.text = OldValue
                End If
            End If
            sender.SelectionAlignment = HorizontalAlignment.Center
        ElseIf VariableName = rtbIDCode_0.Name Or VariableName = rtbIDCode_1.Name Or VariableName = rtbIDCode_2.Name Or VariableName = rtbIDCode_3.Name Or VariableName = rtbIDCode_4.Name Or VariableName = rtbIDCode_5.Name Or _
            VariableName = rtbIDCode_6.Name Or VariableName = rtbIDCode_7.Name Or VariableName = rtbIDCode_8.Name Or VariableName = rtbIDCode_9.Name Or VariableName = rtbIDCode_A.Name Or VariableName = rtbIDCode_B.Name Or VariableName = rtbIDCode_C.Name Or VariableName = rtbIDCode_D.Name Or VariableName = rtbIDCode_Repeat.Name Then
            If (sender.tag <> "") Then
                If CompareMinMaxRTB(sender) Then
                    OldValue = sender.text
                    ' When any one ID box passes, all fifteen slots are rebuilt from every box and
                    ' scaled by 10. Slots 10 to 13 come from the A to D boxes, and slot 14 from
                    ' the repeat box.
                    IDCodeTable.IDCODE(0) = Val(rtbIDCode_0.Text) * 10
                    IDCodeTable.IDCODE(1) = Val(rtbIDCode_1.Text) * 10
                    IDCodeTable.IDCODE(2) = Val(rtbIDCode_2.Text) * 10
                    IDCodeTable.IDCODE(3) = Val(rtbIDCode_3.Text) * 10
                    IDCodeTable.IDCODE(4) = Val(rtbIDCode_4.Text) * 10
                    IDCodeTable.IDCODE(5) = Val(rtbIDCode_5.Text) * 10
                    IDCodeTable.IDCODE(6) = Val(rtbIDCode_6.Text) * 10
                    IDCodeTable.IDCODE(7) = Val(rtbIDCode_7.Text) * 10
                    IDCodeTable.IDCODE(8) = Val(rtbIDCode_8.Text) * 10
                    IDCodeTable.IDCODE(9) = Val(rtbIDCode_9.Text) * 10
                    IDCodeTable.IDCODE(10) = Val(rtbIDCode_A.Text) * 10
                    IDCodeTable.IDCODE(11) = Val(rtbIDCode_B.Text) * 10
                    IDCodeTable.IDCODE(12) = Val(rtbIDCode_C.Text) * 10
                    IDCodeTable.IDCODE(13) = Val(rtbIDCode_D.Text) * 10
                    IDCodeTable.IDCODE(14) = Val(rtbIDCode_Repeat.Text) * 10
                Else
                    sender.text = OldValue
                End If
            Else
            End If
        ElseIf VariableName = rtbRxFreq.Name Or VariableName = rtbTxFreq.Name Then
            ' Both frequency boxes are passed to EnterFreq with a synthetic Enter key press, so
            ' leaving the field takes the same path as pressing Enter.
            EnterFreq(New KeyPressEventArgs(ChrW(Keys.Enter)), sender)
        ElseIf VariableName = rtbPw.Name Then
            ' The password and the FINGER value below are stored as typed, with no length or range
            ' check.
            Hidden.Password = sender.text
        ElseIf VariableName = rtbFinger.Name Then
            Hidden.FINGER = sender.text
        ElseIf VariableName = rtbChanName.Name Then
            ' The name is stored at the index of the currently selected channel. After that
            ' change, LoadChanName and LoadScan are called.
            UserPrefs.ChanName(CInt(chanselect)) = sender.text
            LoadChanName()
            LoadScan()
        ElseIf VariableName = rtbCustID.Name Then
            ' The customer ID is accepted without a range check, and OldValue is updated to match.
            OldValue = sender.text
            UserPrefs.EECust = sender.text
        ElseIf VariableName = rtbNumPosns.Name Then
            If (sender.tag <> "") Then
                If CompareMinMaxRTB(sender) Then
                    OldValue = sender.text
                    ' The channel limit and the values below are stored as their Val number after
                    ' passing the range check.
                    UserPrefs.ChnlLim = Val(rtbNumPosns.Text)
                Else
                    sender.text = OldValue
                End If
            Else
            End If
        ElseIf VariableName = rtbTXTimeOut.Name Then
            If (sender.tag <> "") Then
                If CompareMinMaxRTB(sender) Then
                    OldValue = sender.text
                    UserPrefs.EETot = Val(sender.Text)
                Else
                    sender.text = OldValue
                End If
            Else
            End If
        ElseIf VariableName = rtbDMRUnitID.Name Then
            If (sender.tag <> "") Then
                If CompareMinMaxRTB(sender) Then
                    OldValue = sender.text
                    UserPrefs.DMR_SUID = Val(sender.Text)
                Else
                    sender.text = OldValue
                End If
            Else
            End If
        ElseIf VariableName = rtbDMR_CallbackTime.Name Then
            If (sender.tag <> "") Then
                If CompareMinMaxRTB(sender) Then
                    OldValue = sender.text
                    UserPrefs.DMR_CallbackTime = Val(sender.Text)
                Else
                    sender.text = OldValue
                End If
            Else
            End If
        ElseIf VariableName = rtbRepeaterAddress.Name Then
            ' The repeater address is only range-checked; this branch writes no setting.
            If (sender.tag <> "") Then
                If CompareMinMaxRTB(sender) Then
                    OldValue = sender.text
                Else
                    sender.text = OldValue
                End If
            Else
            End If
        ElseIf VariableName = rtbFixedMicGain.Name Then
            If (sender.tag <> "") Then
                If CompareMinMaxRTB(sender) Then
                    OldValue = sender.text
                    UserPrefs.FixedMicGain = Val(sender.Text)
                Else
                    sender.text = OldValue
                End If
            Else
            End If
        Else
            ' The rest of the boxes, such as the lead delay and mixed channel hang time, get only
            ' the generic range check.
            If (sender.tag <> "") Then
                If CompareMinMaxRTB(sender) Then
                    OldValue = sender.text
                    ' The lead delay uses the same conversion as the tone delay: 500 gives 16, and
                    ' any value above 7960 gives 255. The box text is left unchanged here, and IIf
                    ' evaluates both arms before choosing.
                    If sender Is rtbLeadDelay Then IDCodeTable.IDDelay = IIf(Val(sender.Text) > 7960, 255, Val(sender.Text) * 32 / 1000)
                Else
                    sender.text = OldValue
                End If
            Else
            End If

        End If
        ' This runs after every branch, so each box ends up centered whichever path it took.
        sender.SelectionAlignment = HorizontalAlignment.Center
    End Sub


End Class
