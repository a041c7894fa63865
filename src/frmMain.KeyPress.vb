' Filters keystrokes for the form's rich text boxes through one KeyPress handler that routes on
' the sending control's name. Each field group uses the same key protocol: Backspace passes
' through, Esc puts back the text held in OldValue, and Enter suppresses the line break, replaces
' a value that is only a line break with a default, reapplies MaxLength from MyLength, runs
' rtb_Leave to commit, then stores the committed text in OldValue. Other keys are filtered per
' field: plain digits, digits with one decimal point, uppercase DTMF symbols whose allowed set
' depends on RXInbandANIMode, the ANI DTMF option or ControlEnType, or free text for names.
' Frequency fields reset cmbFrqTable to its first entry and pass the key to EnterFreq.
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form


    Private Sub rtb_KeyPress(sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles rtbChanName.KeyPress, rtbRxFreq.KeyPress, rtbTxFreq.KeyPress, rtbTXTimeOut.KeyPress, rtbSidetoneLvl.KeyPress, rtbTwoToneEnStartDel.KeyPress, rtbDTMFStartDly.KeyPress, rtbDTMFOnTime.KeyPress, rtbDTMFOffTime.KeyPress, rtbNumPosns.KeyPress, rtbCustID.KeyPress, rtbFinger.KeyPress, rtbMixedChanHangTime.KeyPress, rtbDecodeUnitCode.KeyPress, rtbGrpCall.KeyPress, rtbAllCall.KeyPress, rtbResetTime.KeyPress, rtbANI_IDCode.KeyPress, rtbCntlDTMFselcallCode.KeyPress, rtbContCode.KeyPress, rtbContactName.KeyPress, rtbToneDel.KeyPress, rtbLeadDelay.KeyPress, rtbRepeaterAddress.KeyPress, rtbToneDuration.KeyPress, rtbDMR_CallbackTime.KeyPress, rtbDecode1stTone.KeyPress, rtbDecode2ndTone.KeyPress, rtbDecodeAllCallTone.KeyPress, rtbDecode1stDur.KeyPress, rtbDecode2ndDur.KeyPress, rtbDecodeAllCallDur.KeyPress, rtbEditAnalogTone1.KeyPress, rtbEditAnalogTone2.KeyPress, rtbEditAnalogToneDur1.KeyPress, rtbEditAnalogToneDur2.KeyPress, rtbEditAnalogCntlName.KeyPress, rtblEditAnalogCntlTStartDly.KeyPress, rtbIDCode_1.KeyPress, rtbIDCode_2.KeyPress, rtbIDCode_3.KeyPress, rtbIDCode_A.KeyPress, rtbIDCode_6.KeyPress, rtbIDCode_C.KeyPress, rtbIDCode_5.KeyPress, rtbIDCode_4.KeyPress, rtbIDCode_D.KeyPress, rtbIDCode_Repeat.KeyPress, rtbIDCode_B.KeyPress, rtbIDCode_9.KeyPress, rtbIDCode_8.KeyPress, rtbIDCode_7.KeyPress, rtbIDCode_0.KeyPress, rtbDMRUnitID.KeyPress, rtbCALLTONEDuration.KeyPress, rtbFixedMicGain.KeyPress, rtbPw.KeyPress, rtb_InactivityTime.KeyPress
        ' j holds the sender's Name, read late-bound because sender is typed Object; routing
        ' compares it against each control's Name property rather than fixed text.
        Dim j As Object


        j = sender.name

        ' Tone, duration and unit/group/all call code fields share this branch; unlike the other
        ' groups, Space here acts as a reset key that empties the field.
        If (j = rtbDecode1stTone.Name) OrElse (j = rtbDecode2ndTone.Name) OrElse (j = rtbDecodeAllCallTone.Name) OrElse (j = rtbDecode1stDur.Name) OrElse (j = rtbDecode2ndDur.Name) OrElse (j = rtbDecodeAllCallDur.Name) OrElse (j = rtbDecodeUnitCode.Name) OrElse (j = rtbGrpCall.Name) OrElse (j = rtbAllCall.Name) OrElse (j = rtbCALLTONEDuration.Name) OrElse (j = rtbEditAnalogToneDur2.Name) OrElse (j = rtbEditAnalogToneDur1.Name) OrElse (j = rtbEditAnalogTone1.Name) OrElse (j = rtbEditAnalogTone2.Name) Then

            Select Case e.KeyChar  'check key pressed
                ' The empty case leaves Backspace unhandled so the control deletes normally;
                ' without it the Case Else filters would reject Chr(8), which is in none of the
                ' allowed character strings.
                Case Chr(8)  'backspace
                Case Chr(27)  'esc
                    sender.text = OldValue

                Case " "c
                    ' Space empties the field, and the key is swapped for Chr(0) so no space
                    ' character is typed in.
                    sender.text = ""
                    e.KeyChar = Chr(0)

                Case Chr(13)  'cr pressed
                    ' Marking Enter handled keeps the control from inserting a line break into the
                    ' value.
                    e.Handled = True

                    ' A field left holding nothing but a line break is reset to "0", so rtb_Leave
                    ' gets a number to commit rather than a control character.
                    If sender.text = vbCr Or sender.text = vbLf Then sender.text = "0"

                    'get next control
                    e.KeyChar = Chr(0)
                    ' Reapplies the length limit held in MyLength before the value is committed.
                    sender.MaxLength = MyLength
                    ' Calling rtb_Leave directly makes Enter commit the value exactly as moving
                    ' out of the field would.
                    rtb_Leave(sender, New System.EventArgs())
                    ' Read after rtb_Leave, so a later Esc restores whatever text rtb_Leave left
                    ' behind, not simply what was typed.
                    OldValue = sender.text
                    sender.SelectionAlignment = HorizontalAlignment.Center
                Case Else
                    Select Case sender.name
                        ' Code fields are uppercased first so lowercase a to d are accepted as A
                        ' to D; for example 'b' becomes 'B', which InStr finds at position 12 of
                        ' the allowed string, so the key is kept.
                        Case "rtbEncodeUnitCode", "rtbDecodeUnitCode", "rtbGrpCall", "rtbAllCall"    'pressed key needs to be UCase()
                            e.KeyChar = UCase(e.KeyChar)
                            ' When the receive in-band ANI mode of the selected channel is 2, *
                            ' and # are also accepted; any other mode allows only 0 to 9 and A to
                            ' D.
                            If Types.RadioData.UserPrefs.RXInbandANIMode(chanselect) = 2 Then
                                If InStr("0123456789ABCD*#", e.KeyChar) = 0 Then
                                    e.Handled = True
                                End If
                            Else
                                If InStr("0123456789ABCD", e.KeyChar) = 0 Then
                                    e.Handled = True
                                End If
                            End If

                        Case Else
                            ' The decimal point is allowed here so tone and duration values can
                            ' carry a fraction, once: the range check cannot read a second one.
                            If InStr("0123456789.", e.KeyChar) = 0 Or (e.KeyChar = "." And InStr(sender.Text, ".") > 0 And InStr(sender.SelectedText, ".") = 0) Then
                                e.Handled = True
                            End If   'only numeric and dp allowed
                    End Select
            End Select


        Else

            ' Remaining fields are matched by name; each case repeats the Esc and Enter handling
            ' above, differing only in the default for a line-break-only value ("" for code and
            ' text fields, "0" for numeric ones) and in which other keys pass.
            Select Case j
                Case rtbANI_IDCode.Name    'ANI ID
                    Select Case e.KeyChar  'check key pressed
                        Case Chr(8)  'backspace
                        Case Chr(27)  'esc
                            sender.text = OldValue
                            sender.SelectionAlignment = HorizontalAlignment.Center

                        Case Chr(13)  'cr pressed
                            e.Handled = True

                            If sender.text = vbCr Or sender.text = vbLf Then sender.text = ""
                            'get next control
                            e.KeyChar = Chr(0)
                            sender.MaxLength = MyLength
                            rtb_Leave(sender, New System.EventArgs())
                            OldValue = sender.text
                        Case Else

                            e.KeyChar = UCase(e.KeyChar)    'pressed key needs to be UCase()

                            ' The DTMF option button decides whether * and # are valid ANI ID
                            ' characters, the same split as the channel ANI mode check above.
                            If OptANI_DTMFEn.Checked = True Then
                                If InStr("0123456789ABCD*#", e.KeyChar) = 0 Then
                                    e.Handled = True
                                End If
                            Else
                                If InStr("0123456789ABCD", e.KeyChar) = 0 Then
                                    e.Handled = True
                                End If
                            End If

                    End Select

                Case rtbCntlDTMFselcallCode.Name    'Control Contact DTMF select call Code

                    Select Case e.KeyChar  'check key pressed
                        Case Chr(8)  'backspace
                        Case Chr(27)  'esc
                            sender.text = OldValue
                            sender.SelectionAlignment = HorizontalAlignment.Center

                        Case Chr(13)  'cr pressed
                            e.Handled = True

                            If sender.text = vbCr Or sender.text = vbLf Then sender.text = ""
                            'get next control
                            e.KeyChar = Chr(0)
                            sender.MaxLength = MyLength
                            rtb_Leave(sender, New System.EventArgs())
                            OldValue = sender.text
                        Case Else
                            e.KeyChar = UCase(e.KeyChar)    'pressed key needs to be UCase()

                            ' Allowed characters follow the control type of the selected control
                            ' entry: 4 permits * and #, 8 only 0 to 9 and A to D, and any other
                            ' value filters nothing, so every key is accepted.
                            Select Case Types.RadioData.UserPrefs.ControlEnType(ControlSelect)
                                Case 4 'Select Call DTMF(non-inverted)
                                    If InStr("0123456789ABCD*#", e.KeyChar) = 0 Then
                                        e.Handled = True
                                    End If
                                Case 8 'Select Call Knkwn only no ACK(non-inverted)
                                    If InStr("0123456789ABCD", e.KeyChar) = 0 Then
                                        e.Handled = True
                                    End If

                            End Select
                    End Select

                ' Name and password fields take any character; their Case Else is empty, so only
                ' Esc and Enter are intercepted.
                Case rtbContactName.Name, rtbEditAnalogCntlName.Name, rtbPw.Name    'Contact Name
                    Select Case e.KeyChar  'check key pressed
                        Case Chr(8)  'backspace
                        Case Chr(27)  'esc
                            sender.text = OldValue
                            sender.SelectionAlignment = HorizontalAlignment.Center

                        Case Chr(13)  'cr pressed
                            e.Handled = True

                            If sender.text = vbCr Or sender.text = vbLf Then sender.text = ""
                            'get next control
                            e.KeyChar = Chr(0)
                            sender.MaxLength = MyLength
                            rtb_Leave(sender, New System.EventArgs())
                            OldValue = sender.text
                        Case Else
                    End Select


                Case rtbContCode.Name, rtbDMRUnitID.Name    'Contact Code
                    Select Case e.KeyChar  'check key pressed
                        Case Chr(8)  'backspace
                        Case Chr(27)  'esc
                            sender.text = OldValue
                            sender.SelectionAlignment = HorizontalAlignment.Center

                        Case Chr(13)  'cr pressed
                            e.Handled = True

                            If sender.text = vbCr Or sender.text = vbLf Then sender.text = "0"
                            'get next control
                            e.KeyChar = Chr(0)
                            sender.MaxLength = MyLength

                            rtb_Leave(sender, New System.EventArgs())
                            OldValue = sender.text
                        Case Else
                            ' Char.IsDigit accepts decimal digits from any script, not only the
                            ' ASCII 0 to 9.
                            If Not Char.IsDigit(e.KeyChar) Then
                                e.Handled = True  'numeric only
                            End If
                    End Select


                Case rtbRxFreq.Name  'rx frq
                    ' The key code is saved before EnterFreq runs and written back after it, so
                    ' e.KeyChar ends as the original key whatever EnterFreq did to it, except that
                    ' Enter (13) becomes Chr(0) and is marked handled.
                    Dim KeyAscii2 As Short
                    KeyAscii2 = Asc(e.KeyChar)
                    ' Typing a frequency by hand moves cmbFrqTable back to its first entry.
                    If cmbFrqTable.SelectedIndex <> 0 Then cmbFrqTable.SelectedIndex = 0
                    Call EnterFreq(e, sender)
                    If KeyAscii2 = 13 Then KeyAscii2 = 0
                    e.KeyChar = Chr(KeyAscii2)
                    If (KeyAscii2 = 0) Then e.Handled = True 'Disable the System Beep here!

                Case rtbTxFreq.Name 'tx frq
                    Dim KeyAscii1 As Short
                    KeyAscii1 = Asc(e.KeyChar)
                    ' Same sequence as the receive frequency: table selection back to entry 0,
                    ' EnterFreq, then the original key restored with Enter turned into a handled
                    ' Chr(0).
                    If cmbFrqTable.SelectedIndex <> 0 Then cmbFrqTable.SelectedIndex = 0
                    Call EnterFreq(e, sender)
                    If KeyAscii1 = 13 Then KeyAscii1 = 0
                    e.KeyChar = Chr(KeyAscii1)
                    If (KeyAscii1 = 0) Then e.Handled = True 'Disable the System Beep here!

                ' Customer ID, channel name and rtbFinger are free text: every key other than Esc
                ' and Enter passes unfiltered, and a line-break-only value commits as "".
                Case rtbCustID.Name, rtbChanName.Name, rtbFinger.Name
                    Select Case e.KeyChar  'check key pressed
                        Case Chr(8)  'backspace
                        Case Chr(27)  'esc
                            sender.text = OldValue
                            sender.SelectionAlignment = HorizontalAlignment.Center

                        Case Chr(13)  'cr pressed
                            e.Handled = True

                            If sender.text = vbCr Or sender.text = vbLf Then sender.text = ""
                            'get next control
                            e.KeyChar = Chr(0)
                            sender.MaxLength = MyLength
                            rtb_Leave(sender, New System.EventArgs())
                            OldValue = sender.text
                        Case Else
                    End Select

                ' Count and timeout fields accept digits only and default to "0" when committed
                ' empty of content.
                Case rtbNumPosns.Name, rtbTXTimeOut.Name
                    Select Case e.KeyChar  'check key pressed
                        Case Chr(8)  'backspace
                        Case Chr(27)  'esc
                            sender.text = OldValue
                            sender.SelectionAlignment = HorizontalAlignment.Center

                        Case Chr(13)  'cr pressed
                            e.Handled = True

                            If sender.text = vbCr Or sender.text = vbLf Then sender.text = "0"
                            'get next control
                            e.KeyChar = Chr(0)
                            sender.MaxLength = MyLength

                            rtb_Leave(sender, New System.EventArgs())
                            OldValue = sender.text
                        Case Else
                            If Not Char.IsDigit(e.KeyChar) Then
                                e.Handled = True  'numeric only
                            End If
                    End Select

                ' Repeater address, callback time and tone duration take whole digits only; no
                ' decimal point, unlike the tone and duration fields in the first branch.
                Case rtbRepeaterAddress.Name, rtbDMR_CallbackTime.Name, rtbToneDuration.Name

                    Select Case e.KeyChar  'check key pressed
                        Case Chr(8)  'backspace
                        Case Chr(27)  'esc
                            sender.text = OldValue
                            sender.SelectionAlignment = HorizontalAlignment.Center

                        Case Chr(13)  'cr pressed
                            e.Handled = True

                            If sender.text = vbCr Or sender.text = vbLf Then sender.text = "0"
                            'get next control
                            e.KeyChar = Chr(0)
                            sender.MaxLength = MyLength
                            rtb_Leave(sender, New System.EventArgs())
                            OldValue = sender.text
                        Case Else
                            If Not Char.IsDigit(e.KeyChar) Then
                                e.Handled = True  'numeric only
                            End If
                    End Select
                ' The per-key ID code fields take digits only and default to "0".
                Case rtbIDCode_1.Name, rtbIDCode_2.Name, rtbIDCode_3.Name, rtbIDCode_A.Name, rtbIDCode_6.Name, rtbIDCode_C.Name, rtbIDCode_5.Name, rtbIDCode_4.Name,
                     rtbIDCode_D.Name, rtbIDCode_Repeat.Name, rtbIDCode_B.Name, rtbIDCode_9.Name, rtbIDCode_8.Name, rtbIDCode_7.Name, rtbIDCode_0.Name

                    Select Case e.KeyChar  'check key pressed
                        Case Chr(8)  'backspace
                        Case Chr(27)  'esc
                            sender.text = OldValue
                            sender.SelectionAlignment = HorizontalAlignment.Center

                        Case Chr(13)  'cr pressed
                            e.Handled = True

                            If sender.text = vbCr Or sender.text = vbLf Then sender.text = "0"
                            'get next control
                            e.KeyChar = Chr(0)
                            sender.MaxLength = MyLength
                            rtb_Leave(sender, New System.EventArgs())
                            OldValue = sender.text
                        Case Else
                            If Not Char.IsDigit(e.KeyChar) Then
                                e.Handled = True  'numeric only
                            End If
                    End Select
                ' Every other subscribed field, such as the DTMF timing, delay, sidetone level and
                ' mic gain boxes, lands here and gets the digits-only rule with a "0" default.
                Case Else

                    Select Case e.KeyChar  'check key pressed
                        Case Chr(8)  'backspace
                        Case Chr(27)  'esc
                            sender.text = OldValue
                            sender.SelectionAlignment = HorizontalAlignment.Center

                        Case Chr(13)  'cr pressed
                            e.Handled = True

                            If sender.text = vbCr Or sender.text = vbLf Then sender.text = "0"
                            'get next control
                            e.KeyChar = Chr(0)
                            sender.MaxLength = MyLength
                            rtb_Leave(sender, New System.EventArgs())
                            OldValue = sender.text
                        Case Else
                            If Not Char.IsDigit(e.KeyChar) Then
                                e.Handled = True  'numeric only
                            End If
                    End Select
            End Select

        End If

    End Sub

End Class
