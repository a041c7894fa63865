' Event handlers on the main form that move analog control, DMR contact, squelch code, ANI and P2
' button settings between RadioData.UserPrefs and the editor controls. Picking a row in a grid
' stores its index in ControlSelect or ContactSelect and fills the editors; the save handler later
' writes back into that same index, so a row must be chosen before saving. Channel-level handlers
' write into the slot given by chanselect. Many handlers return early while the shared Reading
' flag is set, so filling controls from data does not write the data back; handlers wired to Click
' instead of a change event run only on user action.
Option Explicit On

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' tcMainIndex remembers that the DMR contacts page was the one reported selected; the next
    ''' Selecting event that reports any other page reloads the DMR contact list once and resets the
    ''' marker to 0, so the reload happens only once per visit to that page.
    ''' </summary>
    Private Sub TabControl_Main_Selecting(ByVal sender As Object, ByVal e As System.Windows.Forms.TabControlCancelEventArgs) Handles TabControl_Main.Selecting

        If TabControl_Main.SelectedTab.Name = "tpDMRContacts" Then
            tcMainIndex = 2
        Else
            If tcMainIndex = 2 Then
                LoadDMRContactList()
                tcMainIndex = 0
            End If
        End If

    End Sub

    ''' <summary>
    ''' Reuses the click handler so moving through the grid with the keyboard reloads the editor for
    ''' the new current row.
    ''' </summary>
    Private Sub dgvAnalogControl_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgvAnalogControl.KeyUp
        dgvAnalogControl_Click(sender, New System.EventArgs)
    End Sub

    ''' <summary>
    ''' ControlEnType codes 0, 1, 2, 4 and 8 map to type combo indices 0 to 4, the inverse of the
    ''' mapping in cmdAnalogControlsSave_Click; any other stored code leaves the combo and field
    ''' enablement as they were.
    ''' </summary>
    Private Sub dgvAnalogControl_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvAnalogControl.Click

        ControlSelect = dgvAnalogControl.CurrentCell.RowIndex()

        rtbEditAnalogCntlName.Text = RadioData.UserPrefs.ControlName(ControlSelect)
        rtbEditAnalogCntlName.SelectionAlignment = System.Windows.Forms.HorizontalAlignment.Center

        Select Case RadioData.UserPrefs.ControlEnType(ControlSelect)
            Case 0 'None
                ' Setting the type combo's SelectedIndex raises
                ' cmbEditAnalogCntlType_SelectedIndexChanged, but only if the index changes. That
                ' handler may clear fields, so in each branch the combo is set first and the
                ' fields are filled afterwards.
                cmbEditAnalogCntlType.SelectedIndex = 0
                lblEditAnalogCntl2ToneTbl.Enabled = False
                cmbEditAnalogCntl2ToneTbl.Enabled = False
                cmbEditAnalogCntl2ToneTbl.SelectedIndex = 0
                tlpCust2Tone.Enabled = False
                rtbCntlDTMFselcallCode.Enabled = False
                lblCntlDTMFselcallCode.Enabled = False
            Case 1
                cmbEditAnalogCntlType.SelectedIndex = 1
                lblEditAnalogCntl2ToneTbl.Enabled = True
                cmbEditAnalogCntl2ToneTbl.Enabled = True
                ' The stored table number is used directly as the combo index, and it overrides
                ' the default of 1 that the type-change handler picks when the combo was at 0.
                cmbEditAnalogCntl2ToneTbl.SelectedIndex = RadioData.UserPrefs.Cntl2ToneTableNum(ControlSelect)
                tlpCust2Tone.Enabled = False
                rtbCntlDTMFselcallCode.Enabled = False
                lblCntlDTMFselcallCode.Enabled = False
            Case 2
                cmbEditAnalogCntlType.SelectedIndex = 2
                lblEditAnalogCntl2ToneTbl.Enabled = False
                cmbEditAnalogCntl2ToneTbl.Enabled = False
                cmbEditAnalogCntl2ToneTbl.SelectedIndex = 0
                tlpCust2Tone.Enabled = True
                rtbCntlDTMFselcallCode.Enabled = False
                lblCntlDTMFselcallCode.Enabled = False

                ' Tones are stored as a divisor of 3,000,000 and shown in hertz to one decimal
                ' place; for example, a stored value of 3000 shows as 1000.0.
                rtbEditAnalogTone1.Text = Math.Round(3000000.0F / RadioData.UserPrefs.Cntl2Tone_Enc1stTone(ControlSelect), 1, MidpointRounding.AwayFromZero).ToString()
                rtbEditAnalogTone1.SelectionAlignment = System.Windows.Forms.HorizontalAlignment.Center
                rtbEditAnalogTone2.Text = Math.Round(3000000.0F / RadioData.UserPrefs.Cntl2Tone_Encode2ndTone(ControlSelect), 1, MidpointRounding.AwayFromZero).ToString()
                rtbEditAnalogTone2.SelectionAlignment = System.Windows.Forms.HorizontalAlignment.Center
                ' Durations are stored in 1/32 units and shown to two decimals; for example, a
                ' stored value of 48 shows as 1.5.
                rtbEditAnalogToneDur1.Text = Math.Round(RadioData.UserPrefs.Cntl2ToneEnc1stToneDur(ControlSelect) / 32, 2, MidpointRounding.AwayFromZero).ToString()
                rtbEditAnalogToneDur1.SelectionAlignment = System.Windows.Forms.HorizontalAlignment.Center
                rtbEditAnalogToneDur2.Text = Math.Round(RadioData.UserPrefs.Cntl2ToneEnc2ndToneDur(ControlSelect) / 32, 2, MidpointRounding.AwayFromZero).ToString()
                rtbEditAnalogToneDur2.SelectionAlignment = System.Windows.Forms.HorizontalAlignment.Center
            ' Combo index 3 stands for stored code 4, and index 4 for code 8; both show the DTMF
            ' selcall code field.
            Case 4

                cmbEditAnalogCntlType.SelectedIndex = 3
                lblEditAnalogCntl2ToneTbl.Enabled = False
                cmbEditAnalogCntl2ToneTbl.Enabled = False
                cmbEditAnalogCntl2ToneTbl.SelectedIndex = 0
                tlpCust2Tone.Enabled = False
                rtbCntlDTMFselcallCode.Enabled = True
                lblCntlDTMFselcallCode.Enabled = True

                rtbCntlDTMFselcallCode.Text = RadioData.UserPrefs.CntlDTMFselcallCode(ControlSelect)
                rtbCntlDTMFselcallCode.SelectionAlignment = System.Windows.Forms.HorizontalAlignment.Center
            Case 8

                cmbEditAnalogCntlType.SelectedIndex = 4
                lblEditAnalogCntl2ToneTbl.Enabled = False
                cmbEditAnalogCntl2ToneTbl.Enabled = False
                cmbEditAnalogCntl2ToneTbl.SelectedIndex = 0
                tlpCust2Tone.Enabled = False
                rtbCntlDTMFselcallCode.Enabled = True
                lblCntlDTMFselcallCode.Enabled = True

                rtbCntlDTMFselcallCode.Text = RadioData.UserPrefs.CntlDTMFselcallCode(ControlSelect)
                rtbCntlDTMFselcallCode.SelectionAlignment = System.Windows.Forms.HorizontalAlignment.Center
        End Select

        ' The start delay is stored in 1/32 units and shown in milliseconds. The string on the
        ' right is compared as a number, so only a stored 255 (7968.75, truncated to 7968) is
        ' shown as 8000. A stored 254 shows as 7937.
        If Int(RadioData.UserPrefs.ControlEnStDelay(ControlSelect) / 32 * 1000) > "7960" Then
            rtblEditAnalogCntlTStartDly.Text = "8000"
        Else
            rtblEditAnalogCntlTStartDly.Text = Int(RadioData.UserPrefs.ControlEnStDelay(ControlSelect) / 32 * 1000)
        End If
        rtblEditAnalogCntlTStartDly.SelectionAlignment = System.Windows.Forms.HorizontalAlignment.Center
    End Sub

    Private Sub dgvDMRContacts_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgvDMRContacts.KeyUp
        dgvDMRContacts_Click(sender, New System.EventArgs)
    End Sub
    ''' <summary>
    ''' Reading is forced on while the fields are filled and then set back to its earlier value
    ''' rather than cleared, so a caller that already had it set keeps it set.
    ''' </summary>
    Private Sub dgvDMRContacts_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvDMRContacts.Click
        Dim SaveReading As Boolean
        SaveReading = Reading
        ContactSelect = dgvDMRContacts.CurrentCell.RowIndex()
        Reading = True
        rtbContactName.Text = RadioData.UserPrefs.Contact_ListName(ContactSelect)
        rtbContactName.SelectionAlignment = System.Windows.Forms.HorizontalAlignment.Center
        cmbCont_CallType.SelectedIndex = RadioData.UserPrefs.Contact_ListType(ContactSelect)
        ' Call types 0 and 3 show a fixed code and lock the field; the stored code is shown and
        ' editable only for the other types.
        If cmbCont_CallType.SelectedIndex = 3 Then
            rtbContCode.Text = "16777215"
            rtbContCode.Enabled = False
        ElseIf cmbCont_CallType.SelectedIndex = 0 Then
            rtbContCode.Text = "0"
            rtbContCode.Enabled = False
        Else
            rtbContCode.Enabled = True
            rtbContCode.Text = RadioData.UserPrefs.Contact_ListCode(ContactSelect)
        End If
        rtbContCode.SelectionAlignment = System.Windows.Forms.HorizontalAlignment.Center
        Reading = SaveReading
    End Sub

    ''' <summary>
    ''' Converts each editor value back into stored units, the reverse of dgvAnalogControl_Click,
    ''' writes it into the ControlSelect slot, echoes the rounded result into the field, and finally
    ''' calls LoadAnalogControls.
    ''' </summary>
    Private Sub cmdAnalogControlsSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAnalogControlsSave.Click
        Dim Transfer As Integer = 0
        RadioData.UserPrefs.ControlName(ControlSelect) = rtbEditAnalogCntlName.Text
        ' The table number is stored whatever the type; for every type except 1, the type-change
        ' handler forces the combo to 0.
        RadioData.UserPrefs.Cntl2ToneTableNum(ControlSelect) = cmbEditAnalogCntl2ToneTbl.SelectedIndex
        Select Case cmbEditAnalogCntlType.SelectedIndex
            Case 0
                RadioData.UserPrefs.ControlEnType(ControlSelect) = 0
            Case 1
                RadioData.UserPrefs.ControlEnType(ControlSelect) = 1
            Case 2
                RadioData.UserPrefs.ControlEnType(ControlSelect) = 2
                ' Val yields 0 for empty or non-numeric text, and in that case the stored tone is
                ' left unchanged instead of dividing by zero. Otherwise 1000 Hz is stored as
                ' 3,000,000 / 1000 = 3000.
                If Val(rtbEditAnalogTone1.Text) <> 0 Then RadioData.UserPrefs.Cntl2Tone_Enc1stTone(ControlSelect) = 3000000 / Val(rtbEditAnalogTone1.Text)
                ' Seconds become 1/32 units: 1.5 becomes 48, and 10 becomes 320, which is capped
                ' to 255 (about 7.97 s).
                Transfer = Val(rtbEditAnalogToneDur1.Text) * 32
                If Transfer > 255 Then
                    Transfer = 255
                End If
                RadioData.UserPrefs.Cntl2ToneEnc1stToneDur(ControlSelect) = Transfer
                ' Shows the quantised value, so an entry of 1.23 becomes 39.36, is stored as 39,
                ' and shows as 1.22.
                rtbEditAnalogToneDur1.Text = Math.Round(RadioData.UserPrefs.Cntl2ToneEnc1stToneDur(ControlSelect) / 32, 2, MidpointRounding.AwayFromZero).ToString()
                rtbEditAnalogToneDur1.SelectionAlignment = System.Windows.Forms.HorizontalAlignment.Center

                If Val(rtbEditAnalogTone2.Text) <> 0 Then RadioData.UserPrefs.Cntl2Tone_Encode2ndTone(ControlSelect) = 3000000 / Val(rtbEditAnalogTone2.Text)
                Transfer = Val(rtbEditAnalogToneDur2.Text) * 32
                If Transfer > 255 Then
                    Transfer = 255
                End If
                RadioData.UserPrefs.Cntl2ToneEnc2ndToneDur(ControlSelect) = Transfer
                rtbEditAnalogToneDur2.Text = Math.Round(RadioData.UserPrefs.Cntl2ToneEnc2ndToneDur(ControlSelect) / 32, 2, MidpointRounding.AwayFromZero).ToString()
                rtbEditAnalogToneDur2.SelectionAlignment = System.Windows.Forms.HorizontalAlignment.Center

            ' Index 3 stores code 4 and index 4 stores code 8, matching the load mapping; both
            ' keep the DTMF selcall text.
            Case 3
                RadioData.UserPrefs.ControlEnType(ControlSelect) = 4
                RadioData.UserPrefs.CntlDTMFselcallCode(ControlSelect) = rtbCntlDTMFselcallCode.Text
            Case 4
                RadioData.UserPrefs.ControlEnType(ControlSelect) = 8
                RadioData.UserPrefs.CntlDTMFselcallCode(ControlSelect) = rtbCntlDTMFselcallCode.Text
        End Select

        ' Milliseconds become 1/32 units: 500 becomes 0.5 × 32 = 16, and 8000 becomes 256, which
        ' is capped to 255. CInt has already rounded, so Fix changes nothing.
        Transfer = Fix(CInt((Val(rtblEditAnalogCntlTStartDly.Text) / 1000) * 32))
        If Transfer > 255 Then
            Transfer = 255
        End If

        RadioData.UserPrefs.ControlEnStDelay(ControlSelect) = Transfer
        ' A capped 255 is shown here as 7968, whereas dgvAnalogControl_Click shows the same stored
        ' value as 8000.
        rtblEditAnalogCntlTStartDly.Text = Int(RadioData.UserPrefs.ControlEnStDelay(ControlSelect) / 32 * 1000)
        rtblEditAnalogCntlTStartDly.SelectionAlignment = System.Windows.Forms.HorizontalAlignment.Center
        LoadAnalogControls()
    End Sub

    ''' <summary>
    ''' Discards edits by reloading every field from the stored data for the current grid row.
    ''' </summary>
    Private Sub cmdAnalogControlsCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAnalogControlsCancel.Click
        dgvAnalogControl_Click(dgvAnalogControl, New System.EventArgs)
    End Sub

    ''' <summary>
    ''' Sets enablement for the chosen type and clears the fields that type does not use. This
    ''' handler does not check Reading, so it also runs when the load handler changes the combo,
    ''' which is why the load fills fields only after setting the index.
    ''' </summary>
    Private Sub cmbEditAnalogCntlType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbEditAnalogCntlType.SelectedIndexChanged
        Select Case cmbEditAnalogCntlType.SelectedIndex
            Case 0

                lblEditAnalogCntl2ToneTbl.Enabled = False
                cmbEditAnalogCntl2ToneTbl.Enabled = False
                cmbEditAnalogCntl2ToneTbl.SelectedIndex = 0
                tlpCust2Tone.Enabled = False
                rtbCntlDTMFselcallCode.Enabled = False
                lblCntlDTMFselcallCode.Enabled = False

                rtbEditAnalogTone1.Text = ""
                rtbEditAnalogToneDur1.Text = ""
                rtbEditAnalogTone2.Text = ""
                rtbEditAnalogToneDur2.Text = ""
                rtbCntlDTMFselcallCode.Text = ""

            Case 1
                lblEditAnalogCntl2ToneTbl.Enabled = True
                cmbEditAnalogCntl2ToneTbl.Enabled = True
                ' Moving to the table type with no table chosen picks entry 1, because every other
                ' type forces the table combo to 0.
                If cmbEditAnalogCntl2ToneTbl.SelectedIndex = 0 Then cmbEditAnalogCntl2ToneTbl.SelectedIndex = 1
                tlpCust2Tone.Enabled = False
                rtbCntlDTMFselcallCode.Enabled = False
                lblCntlDTMFselcallCode.Enabled = False

                rtbCntlDTMFselcallCode.Text = ""

            Case 2
                lblEditAnalogCntl2ToneTbl.Enabled = False
                cmbEditAnalogCntl2ToneTbl.Enabled = False
                cmbEditAnalogCntl2ToneTbl.SelectedIndex = 0
                rtbCntlDTMFselcallCode.Enabled = False
                lblCntlDTMFselcallCode.Enabled = False
                tlpCust2Tone.Enabled = True
                rtbCntlDTMFselcallCode.Text = ""
            Case 3
                lblEditAnalogCntl2ToneTbl.Enabled = False
                cmbEditAnalogCntl2ToneTbl.Enabled = False
                cmbEditAnalogCntl2ToneTbl.SelectedIndex = 0
                tlpCust2Tone.Enabled = False
                rtbCntlDTMFselcallCode.Enabled = True
                lblCntlDTMFselcallCode.Enabled = True

                rtbEditAnalogTone1.Text = ""
                rtbEditAnalogToneDur1.Text = ""
                rtbEditAnalogTone2.Text = ""
                rtbEditAnalogToneDur2.Text = ""

            Case 4
                lblEditAnalogCntl2ToneTbl.Enabled = False
                cmbEditAnalogCntl2ToneTbl.Enabled = False
                cmbEditAnalogCntl2ToneTbl.SelectedIndex = 0
                tlpCust2Tone.Enabled = False
                rtbCntlDTMFselcallCode.Enabled = True
                lblCntlDTMFselcallCode.Enabled = True

                rtbEditAnalogTone1.Text = ""
                rtbEditAnalogToneDur1.Text = ""
                rtbEditAnalogTone2.Text = ""
                rtbEditAnalogToneDur2.Text = ""

        End Select
    End Sub

    ''' <summary>
    ''' The tooltip and the enabled state are updated even while Reading is set; the mode is stored
    ''' only on user changes. TXInbandANIMode is 0 for none, 2 for DTMF, and 3 when neither handled
    ''' button is checked.
    ''' </summary>
    Private Sub OptANI_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles OptANI_DTMFEn.CheckedChanged, _OptANI_None.CheckedChanged
        Dim ToolTipText As String = ""

        If _OptANI_None.Checked = True Then
            rtbANI_IDCode.Enabled = False
        ElseIf OptANI_DTMFEn.Checked = True Then
            rtbANI_IDCode.Enabled = True
            ToolTipText = "When this field is filled in with DTMF codes (0-9,#,*,A,B,C,D) the sequence of 3 to 9 codes" & vbCrLf & _
                          "will be sent at the beginning of each transmission i.e. when the PTT button is pressed."
        Else
            rtbANI_IDCode.Enabled = True
            ToolTipText = "When this field is filled in with ID codes (0-9,A,B,C,D) the sequence of 3 to 9 codes will " & vbCrLf & _
                          "be sent at the beginning of each transmission i.e. when the PTT button is pressed."
        End If

        ToolTip1.SetToolTip(rtbANI_IDCode, ToolTipText)

        If Reading Then Exit Sub

        If _OptANI_None.Checked = True Then
            RadioData.UserPrefs.TXInbandANIMode(chanselect) = 0
        ElseIf OptANI_DTMFEn.Checked = True Then
            RadioData.UserPrefs.TXInbandANIMode(chanselect) = 2
        Else
            RadioData.UserPrefs.TXInbandANIMode(chanselect) = 3
        End If
        ' A user change of mode empties the code field, because the allowed characters differ
        ' between modes.
        rtbANI_IDCode.Text = ""
    End Sub


    ''' <summary>
    ''' Combo indices 0 to 51 are stored as BinToBcd of the index with the digital flag off. Higher
    ''' indices are digital codes built by DQCCodeFromIndex and split into a high byte
    ''' (AnaTX_DQC_MSD) and a low byte (AnaTX_QC). Only digital codes enable the polarity checkbox.
    ''' </summary>
    Private Sub cmbTxScc_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbTxScc.SelectedIndexChanged
        Dim DQC As Integer = 0

        If Reading Then Exit Sub

        DQC = cmbTxScc.SelectedIndex()

        If DQC > 51 Then
            DQC = DQCCodeFromIndex(DQC)
            ' For example, an item ending in "023" gives octal 23 = 19 plus &H8000 = &H8013, so
            ' MSD = &H80 and QC = &H13.
            RadioData.UserPrefs.AnaTX_DQC_MSD(chanselect) = Fix(DQC / 256) And &HFF
            RadioData.UserPrefs.AnaTX_QC(chanselect) = DQC And &HFF
            RadioData.UserPrefs.AnaTX_DQC_En(chanselect) = True
            chkQCEncodePol.Enabled = True
        Else
            RadioData.UserPrefs.AnaTX_DQC_MSD(chanselect) = 0
            RadioData.UserPrefs.AnaTX_QC(chanselect) = BinToBcd(DQC)
            RadioData.UserPrefs.AnaTX_DQC_En(chanselect) = False
            chkQCEncodePol.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Receive counterpart of cmbTxScc_SelectedIndexChanged; it has no Reading check, so it also
    ''' writes back while the channel is being loaded.
    ''' </summary>
    Private Sub cmbrxScc_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbRxScc.SelectedIndexChanged
        Dim DQC As Integer = 0
        DQC = cmbRxScc.SelectedIndex()
        If DQC > 51 Then
            DQC = DQCCodeFromIndex(DQC)
            RadioData.UserPrefs.AnaRX_DQC_MSD(chanselect) = Fix(DQC / 256) And &HFF
            RadioData.UserPrefs.AnaRX_QC(chanselect) = DQC And &HFF
            RadioData.UserPrefs.AnaRX_DQC_En(chanselect) = True
            chkQCDecodePol.Enabled = True
        Else
            RadioData.UserPrefs.AnaRX_DQC_MSD(chanselect) = 0
            RadioData.UserPrefs.AnaRX_QC(chanselect) = BinToBcd(DQC)
            RadioData.UserPrefs.AnaRX_DQC_En(chanselect) = False
            chkQCDecodePol.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Takes the last three characters of the item at Index, parses them as an octal literal
    ''' through the "&amp;O" prefix, and sets bit 15. It always reads cmbTxScc's items, so the
    ''' receive combo must list the same codes at the same indices.
    ''' </summary>
    Private Function DQCCodeFromIndex(ByRef Index As Short) As Integer
        Dim DQCHex As String
        DQCHex = "&O" & Trim(Strings.Right(cmbTxScc.Items(Index), 3))
        Return (&H8000 + CInt(DQCHex))
    End Function
    ''' <summary>
    ''' Stores the CheckState enum value, which is 0 for unchecked and 1 for checked. The Click
    ''' event is not raised when Checked is set in code, so loading a channel does not write here.
    ''' </summary>
    Private Sub chkQCEncodePol_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkQCEncodePol.Click
        RadioData.UserPrefs.AnaTX_DQC_Inv(chanselect) = chkQCEncodePol.CheckState()
    End Sub

    Private Sub chkQCDecodePol_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkQCDecodePol.Click
        RadioData.UserPrefs.AnaRX_DQC_Inv(chanselect) = chkQCDecodePol.CheckState()
    End Sub

    ''' <summary>
    ''' Both buttons share this Click handler; MixedChanTX_Mode is 0 for analog and 1 for DMR.
    ''' </summary>
    Private Sub rbMixedChanTX_ModeAnalog_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbMixedChanTX_ModeDMR.Click, rbMixedChanTX_ModeAnalog.Click

        If rbMixedChanTX_ModeAnalog.Checked Then
            RadioData.UserPrefs.MixedChanTX_Mode(chanselect) = 0
        Else
            RadioData.UserPrefs.MixedChanTX_Mode(chanselect) = 1
        End If

    End Sub
    ''' <summary>
    ''' The combo index is stored directly as the priority scan channel.
    ''' </summary>
    Private Sub cmbPrioirityChannel_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbPrioirityChannel.SelectedIndexChanged
        If Reading Then Exit Sub

        RadioData.ScanInfo.PrioScanChan = cmbPrioirityChannel.SelectedIndex()

    End Sub

    ''' <summary>
    ''' Checking the box selects entry 1 and unchecking it selects entry 0. Setting SelectedIndex
    ''' raises the combo's own handler, which mirrors the state back and stores the same value, so
    ''' the later assignments repeat work already done.
    ''' </summary>
    Private Sub chkP2_DMR_Contact_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkP2_DMR_Contact_1.CheckedChanged
        If Reading Then Exit Sub

        If chkP2_DMR_Contact_1.Checked Then
            cmbP2_DMR_Contact_1.SelectedIndex = 1
            cmbP2_DMR_Contact_1.Enabled = True
        Else
            cmbP2_DMR_Contact_1.SelectedIndex = 0
            cmbP2_DMR_Contact_1.Enabled = False
        End If

        RadioData.UserPrefs.P2_DMR_Contact_1 = cmbP2_DMR_Contact_1.SelectedIndex
        ' chkP2_Click ignores its arguments, so the sender passed here makes no difference.
        chkP2_Click(chkP2_DMR_Contact_1, New System.EventArgs)
    End Sub

    Private Sub cmbP2_DMR_Contact_1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbP2_DMR_Contact_1.SelectedIndexChanged
        If Reading Then Exit Sub

        ' Entry 0 means no contact, so choosing it unchecks the box; this in turn raises the
        ' checkbox handler, which stores the value and rebuilds P2_Button.
        If cmbP2_DMR_Contact_1.SelectedIndex = 0 Then
            chkP2_DMR_Contact_1.Checked = False
            cmbP2_DMR_Contact_1.Enabled = False
        Else
            chkP2_DMR_Contact_1.Checked = True
            cmbP2_DMR_Contact_1.Enabled = True
        End If

        RadioData.UserPrefs.P2_DMR_Contact_1 = cmbP2_DMR_Contact_1.SelectedIndex
        chkP2_Click(chkP2_DMR_Contact_1, New System.EventArgs)
    End Sub

    Private Sub chkP2_DMR_Contact_2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkP2_DMR_Contact_2.CheckedChanged
        If Reading Then Exit Sub

        If chkP2_DMR_Contact_2.Checked Then
            cmbP2_DMR_Contact_2.SelectedIndex = 1
            cmbP2_DMR_Contact_2.Enabled = True
        Else
            cmbP2_DMR_Contact_2.SelectedIndex = 0
            cmbP2_DMR_Contact_2.Enabled = False
        End If

        RadioData.UserPrefs.P2_DMR_Contact_2 = cmbP2_DMR_Contact_2.SelectedIndex
        chkP2_Click(chkP2_DMR_Contact_1, New System.EventArgs)
    End Sub

    Private Sub cmbP2_DMR_Contact_2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbP2_DMR_Contact_2.SelectedIndexChanged
        If Reading Then Exit Sub

        If cmbP2_DMR_Contact_2.SelectedIndex = 0 Then
            chkP2_DMR_Contact_2.Checked = False
            cmbP2_DMR_Contact_2.Enabled = False
        Else
            chkP2_DMR_Contact_2.Checked = True
            cmbP2_DMR_Contact_2.Enabled = True
        End If


        RadioData.UserPrefs.P2_DMR_Contact_2 = cmbP2_DMR_Contact_2.SelectedIndex
        chkP2_Click(chkP2_DMR_Contact_1, New System.EventArgs)
    End Sub

    Private Sub chkP2_Analog_Control_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkP2_Analog_Control_1.CheckedChanged
        If Reading Then Exit Sub

        If chkP2_Analog_Control_1.Checked Then
            cmbP2_Analog_Control_1.SelectedIndex = 1
            cmbP2_Analog_Control_1.Enabled = True
        Else
            cmbP2_Analog_Control_1.SelectedIndex = 0
            cmbP2_Analog_Control_1.Enabled = False
        End If

        ' Unlike the DMR handlers, the analog combo handlers below do not call chkP2_Click; the
        ' P2_Button bit is refreshed only when they flip Checked and so raise this handler.
        RadioData.UserPrefs.P2_AnalogC1 = cmbP2_Analog_Control_1.SelectedIndex
        chkP2_Click(sender, New System.EventArgs)
    End Sub

    Private Sub cmbP2_Analog_Control_1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbP2_Analog_Control_1.SelectedIndexChanged
        If Reading Then Exit Sub

        If cmbP2_Analog_Control_1.SelectedIndex = 0 Then
            chkP2_Analog_Control_1.Checked = False
            cmbP2_Analog_Control_1.Enabled = False
        Else
            chkP2_Analog_Control_1.Checked = True
            cmbP2_Analog_Control_1.Enabled = True
        End If

        RadioData.UserPrefs.P2_AnalogC1 = cmbP2_Analog_Control_1.SelectedIndex
    End Sub

    Private Sub chkP2_Analog_Control_2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkP2_Analog_Control_2.CheckedChanged
        If Reading Then Exit Sub

        If chkP2_Analog_Control_2.Checked Then
            cmbP2_Analog_Control_2.SelectedIndex = 1
            cmbP2_Analog_Control_2.Enabled = True
        Else
            cmbP2_Analog_Control_2.SelectedIndex = 0
            cmbP2_Analog_Control_2.Enabled = False
        End If

        RadioData.UserPrefs.P2_AnalogC2 = cmbP2_Analog_Control_2.SelectedIndex
        chkP2_Click(sender, New System.EventArgs)
    End Sub

    Private Sub cmbP2_Analog_Control_2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbP2_Analog_Control_2.SelectedIndexChanged
        If Reading Then Exit Sub

        If cmbP2_Analog_Control_2.SelectedIndex = 0 Then
            chkP2_Analog_Control_2.Checked = False
            cmbP2_Analog_Control_2.Enabled = False
        Else
            chkP2_Analog_Control_2.Checked = True
            cmbP2_Analog_Control_2.Enabled = True
        End If

        RadioData.UserPrefs.P2_AnalogC2 = cmbP2_Analog_Control_2.SelectedIndex
    End Sub

    ''' <summary>
    ''' Rebuilds both button bitmasks from every checkbox on each call. For example, Scan, Monitor
    ''' and LastChCall give P2_Button = 1 + 2 + 128 = 131. P2_Button2 uses bit 1 for weather and bit
    ''' 2 for decode reset.
    ''' </summary>
    Private Sub chkP2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkP2SendCallTone.Click, chkP2Monitor.Click, chkP2LastChCall.Click, chkP2Scan.Click, chkP2Weather.Click, chkDecodeReset.Click
        If Reading Then Exit Sub

        RadioData.UserPrefs.P2_Button2 = 0
        If chkP2Weather.Checked Then RadioData.UserPrefs.P2_Button2 = RadioData.UserPrefs.P2_Button2 Or 1
        If chkDecodeReset.Checked Then RadioData.UserPrefs.P2_Button2 = RadioData.UserPrefs.P2_Button2 Or 2

        RadioData.UserPrefs.P2_Button = 0
        If chkP2Scan.Checked Then RadioData.UserPrefs.P2_Button = RadioData.UserPrefs.P2_Button Or 1
        If chkP2Monitor.Checked Then RadioData.UserPrefs.P2_Button = RadioData.UserPrefs.P2_Button Or 2
        If chkP2SendCallTone.Checked Then RadioData.UserPrefs.P2_Button = RadioData.UserPrefs.P2_Button Or 4
        If chkP2_DMR_Contact_1.Checked Then RadioData.UserPrefs.P2_Button = RadioData.UserPrefs.P2_Button Or 8
        If chkP2_DMR_Contact_2.Checked Then RadioData.UserPrefs.P2_Button = RadioData.UserPrefs.P2_Button Or 16
        If chkP2_Analog_Control_1.Checked Then RadioData.UserPrefs.P2_Button = RadioData.UserPrefs.P2_Button Or 32
        If chkP2_Analog_Control_2.Checked Then RadioData.UserPrefs.P2_Button = RadioData.UserPrefs.P2_Button Or 64
        If chkP2LastChCall.Checked Then RadioData.UserPrefs.P2_Button = RadioData.UserPrefs.P2_Button Or 128

    End Sub

    ''' <summary>
    ''' sender.checked is resolved at run time on the checkbox that raised the event. The IIf simply
    ''' stores the checkbox state as a Boolean.
    ''' </summary>
    Private Sub chkSidetoneVolume_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSidetoneVolume.CheckedChanged
        If Reading Then Exit Sub

        If sender.checked Then
            cmbSidetoneVolume.Enabled = True
        Else
            cmbSidetoneVolume.Enabled = False
        End If

        RadioData.UserPrefs.FixSidetoneVol = IIf(chkSidetoneVolume.Checked, True, False)

    End Sub

    Private Sub chkBeepVol_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkBeepVol.CheckedChanged
        If Reading Then Exit Sub

        If chkBeepVol.Checked = True Then
            cmbBeepVol.Enabled = True
        Else
            cmbBeepVol.Enabled = False
        End If

        ' CBVFB mirrors the checkbox; the combo beside it is enabled only while the box is
        ' checked.
        RadioData.UserPrefs.CBVFB = IIf(chkBeepVol.Checked, True, False)
    End Sub

    Private Sub chkFixedMicGain_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkFixedMicGain.CheckedChanged
        If Reading Then Exit Sub

        ' Enabling a fixed gain also sets FixedMicrophoneGain, and the gain field becomes editable
        ' only while it is set.
        If sender.checked Then
            rtbFixedMicGain.Enabled = True
            RadioData.UserPrefs.FixedMicrophoneGain = True
        Else
            rtbFixedMicGain.Enabled = False
            RadioData.UserPrefs.FixedMicrophoneGain = False
        End If

    End Sub

    ''' <summary>
    ''' Both buttons share this handler, so clicking either one recomputes the level; CALLTONELevel
    ''' is True only when the high button is checked.
    ''' </summary>
    Private Sub rbSendCallLvl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbSendCallToneLow.Click, rbSendCallToneHigh.Click

        If Reading Then Exit Sub

        RadioData.UserPrefs.CALLTONELevel = IIf(rbSendCallToneHigh.Checked, True, False)

    End Sub

End Class
