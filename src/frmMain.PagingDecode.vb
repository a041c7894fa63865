' Drives the main form's paging-decode panel for the channel indexed by chanselect. Opening the
' panel copies that channel's in-band decode settings from RadioData.UserPrefs into check boxes,
' radio buttons and text boxes. The OK button writes them back and returns to the frequency panel.
' The four mode radio buttons (none, 2-tone, DTMF, Selcall) share one CheckedChanged handler that
' records the mode and enables or blanks the matching fields, and a shared check box Click handler
' keeps the group-call and all-call fields in step with their boxes. The shared Reading flag
' silences the mode handler while the open routine fills controls, so the open routine calls that
' handler explicitly and only then writes the stored values over the defaults it leaves. Tone
' frequencies are stored as 3000000 divided by hertz, and durations as 32 times seconds.
Imports LANRADOR.Globals
Imports System.Security.Cryptography
Imports LANRADOR.Types
Imports System.Environment

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Fills the panel from the current channel's settings and brings it to the front. The check
    ''' boxes are loaded before the mode Select Case because the mode handler called there reads the
    ''' group-call and all-call boxes to decide which fields to enable.
    ''' </summary>
    Private Sub cmdPagingDecode_Click(sender As System.Object, e As System.EventArgs) Handles cmdPagingDecode.Click
        Dim Tone1 As String
        Dim Dur1 As String
        Dim Tone2 As String
        Dim Dur2 As String

        ' Reading stays raised while controls are filled so RXInbandANI_CheckedChanged returns at
        ' once instead of resetting fields to defaults; cases 0 to 3 lower it just before their
        ' explicit call to that handler.
        Reading = True
        ' Index 0 is "custom" and indices 1 to 9 hold the nine presets, so a stored preset number
        ' maps directly to SelectedIndex.
        With cmb2ToneDecodeTable
            .Items.Clear()
            .Items.Insert(0, "custom")
        End With

        ' Each preset is labelled 91 to 99, with both tones rounded to one decimal and both
        ' durations divided by 32 to give seconds. For example, preset i = 0 becomes entry 1
        ' labelled 91, and a Duration1 of 48 shows as 1.5 Sec.
        For i = 0 To 8
            Tone1 = "    " & FormatNumber(Math.Round(RadioData.TwoToneTable(i).Tone1, 1), 1) & " Hz"
            Dur1 = "  " & Math.Round(RadioData.TwoToneTable(i).Duration1 / 32, 2) & " Sec"
            Tone2 = "    " & FormatNumber(Math.Round(RadioData.TwoToneTable(i).Tone2, 1), 1) & " Hz"
            Dur2 = "  " & Math.Round(RadioData.TwoToneTable(i).Duration2 / 32, 2) & " Sec"

            cmb2ToneDecodeTable.Items.Insert(i + 1, i + 91 & Tone1 & Dur1 & Tone2 & Dur2)

        Next i

        chkRingTonePagDec.CheckState = IIf(RadioData.UserPrefs.AnaInBndDecRingTone(chanselect) = True, CheckState.Checked, CheckState.Unchecked)
        ' Setting CheckState from code does not raise Click, so the ring-tone handler is called
        ' directly for the loaded value. The other boxes get no such call here; their dependent
        ' fields are enabled by the mode handler below.
        Call chkRingTonePagDec_Click(chkRingTonePagDec, New System.EventArgs)
        ChkDecod_w_SubtonePagDec.CheckState = IIf(RadioData.UserPrefs.AnaInBndDecodewSubtone(chanselect) = True, CheckState.Checked, CheckState.Unchecked)
        chkTranspondPagDec.CheckState = IIf(RadioData.UserPrefs.AnaInBndDecTranspond(chanselect) = True, CheckState.Checked, CheckState.Unchecked)
        chkSQ_Chan_SelPagDec.CheckState = IIf(RadioData.UserPrefs.AnaInBndDecSqOnSelect(chanselect) = True, CheckState.Checked, CheckState.Unchecked)
        chkDecode_wDe_Emphasis.CheckState = IIf(RadioData.UserPrefs.DecodeNoDeEmphsis(chanselect) = True, CheckState.Checked, CheckState.Unchecked)
        chkGroupCallPagDec.CheckState = IIf(RadioData.UserPrefs.AnaInBndDecGroupCall(chanselect) = True, CheckState.Checked, CheckState.Unchecked)
        chkAllCallPagDec.CheckState = IIf(RadioData.UserPrefs.AnaInBndDecAllCall(chanselect) = True, CheckState.Checked, CheckState.Unchecked)
        chkAutoResetPagDec.CheckState = IIf(RadioData.UserPrefs.AnaInBndDecAutoReset(chanselect) = True, CheckState.Checked, CheckState.Unchecked)
        chkDisableRingToneEnable.CheckState = IIf(RadioData.UserPrefs.RF_DisRemindRing(chanselect) = True, CheckState.Checked, CheckState.Unchecked)

        ' Each case checks the stored mode's radio button while Reading is True, so its
        ' CheckedChanged returns at once. Each case then lowers Reading and calls the handler
        ' once. That call writes defaults or blanks into the fields, which is why stored values
        ' are loaded only afterwards. A mode outside 0 to 3 matches no case and leaves the mode
        ' controls as they were.
        Select Case RadioData.UserPrefs.RXInbandANIMode(chanselect)
            Case 0
                rbRXInbandANI_None.Checked = True
                Reading = False
                ' For None the handler unchecks group and all call and blanks the unit-code,
                ' group-call and all-call texts. The 2-tone boxes are blanked here as well.
                Call RXInbandANI_CheckedChanged(rbRXInbandANI_None, New System.EventArgs)
                rtbDecode1stTone.Text = ""
                rtbDecode1stDur.Text = ""
                rtbDecode2ndTone.Text = ""
                rtbDecode2ndDur.Text = ""
                rtbDecodeAllCallTone.Text = ""
                rtbDecodeAllCallDur.Text = ""

            Case 1
                Reading = True
                rbRXInbandANI_2Tone.Checked = True
                Reading = False
                Call RXInbandANI_CheckedChanged(rbRXInbandANI_2Tone, New System.EventArgs)
                ' The handler has just put in the 2-tone defaults and selected "custom"; the
                ' stored preset number and values now replace them. The stored number must lie
                ' between 0 and 9, the items added above, or setting SelectedIndex throws.
                cmb2ToneDecodeTable.SelectedIndex = RadioData.UserPrefs.Inband_2Tone_DecodeNumb(chanselect)
                rtbDecode1stTone.Text = Conv2ToneFreq(RadioData.UserPrefs.Inband_2Tone_Decode1stTone(chanselect))
                rtbDecode1stDur.Text = Conv2ToneDuration(RadioData.UserPrefs.Inband_2Tone_Dec1stToneDur(chanselect))
                rtbDecode2ndTone.Text = Conv2ToneFreq(RadioData.UserPrefs.Inband_2Tone_Decode2ndTone(chanselect))
                rtbDecode2ndDur.Text = Conv2ToneDuration(RadioData.UserPrefs.Inband_2Tone_Dec2ndToneDur(chanselect))
                ' Inverts the stored form of the all-call tone: a stored 5000 shows as 600.0 Hz.
                rtbDecodeAllCallTone.Text = Math.Round(3000000 / RadioData.UserPrefs.Inband_2Tone_DecAllcallTone(chanselect), 1)
                rtbDecodeAllCallDur.Text = Conv2ToneDuration(RadioData.UserPrefs.Inband_2Tone_DecAllcallDur(chanselect))

            Case 2
                Reading = True
                rbRXInbandANI_DTMF.Checked = True
                Reading = False
                Call RXInbandANI_CheckedChanged(rbRXInbandANI_DTMF, New System.EventArgs)
                pnl2ToneDecode1.Enabled = False
                ' The handler blanked the unit-code, group-call and all-call texts, so they are
                ' reloaded here. The group and all-call boxes are enabled only when their check
                ' boxes were loaded checked.
                rtbDecodeUnitCode.Text = RadioData.UserPrefs.Inband_DTMF_Selcall_DecNumb(chanselect)
                rtbDecodeUnitCode.SelectionAlignment = HorizontalAlignment.Center
                Dim NoItems As String
                NoItems = ""
                If chkGroupCallPagDec.Checked = True Then
                    rtbGrpCall.Enabled = True
                    rtbGrpCall.Text = RadioData.UserPrefs.Inband_DTMF_Selcall_GroupCall(chanselect)
                    rtbGrpCall.SelectionAlignment = HorizontalAlignment.Center
                    NoItems = ""
                Else
                    rtbGrpCall.Enabled = False
                End If
                If chkAllCallPagDec.Checked = True Then
                    rtbAllCall.Enabled = True
                    rtbAllCall.Text = RadioData.UserPrefs.Inband_DTMF_Selcall_AllCall(chanselect)
                    rtbAllCall.SelectionAlignment = HorizontalAlignment.Center
                    NoItems = ""
                Else
                    rtbAllCall.Enabled = False
                End If

            Case 3
                Reading = True
                rbRXInbandANI_Selcall.Checked = True
                Reading = False
                Call RXInbandANI_CheckedChanged(rbRXInbandANI_Selcall, New System.EventArgs)
                pnl2ToneDecode1.Enabled = False
                ' Same reload as for DTMF. The handler has already set the enabled state of the
                ' group and all-call boxes from the check boxes, so only their texts are filled.
                rtbDecodeUnitCode.Text = RadioData.UserPrefs.Inband_DTMF_Selcall_DecNumb(chanselect)
                rtbDecodeUnitCode.SelectionAlignment = HorizontalAlignment.Center
                Dim NoItems As String
                NoItems = ""
                If chkGroupCallPagDec.Checked = True Then
                    rtbGrpCall.Text = RadioData.UserPrefs.Inband_DTMF_Selcall_GroupCall(chanselect)
                    rtbGrpCall.SelectionAlignment = HorizontalAlignment.Center
                End If
                If chkAllCallPagDec.Checked = True Then
                    rtbAllCall.Text = RadioData.UserPrefs.Inband_DTMF_Selcall_AllCall(chanselect)
                    rtbAllCall.SelectionAlignment = HorizontalAlignment.Center
                End If

        End Select

        ' A stored reset time below 5 is replaced by 10 and written back to the settings before it
        ' is shown: 3 becomes 10, while 5 stays 5. This floor is applied only when the panel
        ' opens.
        If RadioData.UserPrefs.AnaDecResetTime(chanselect) < 5 Then
            RadioData.UserPrefs.AnaDecResetTime(chanselect) = 10
        End If
        rtbResetTime.Text = RadioData.UserPrefs.AnaDecResetTime(chanselect)


        rtbDecode1stTone.SelectionAlignment = HorizontalAlignment.Center
        rtbDecode1stDur.SelectionAlignment = HorizontalAlignment.Center
        rtbDecode2ndTone.SelectionAlignment = HorizontalAlignment.Center
        rtbDecode2ndDur.SelectionAlignment = HorizontalAlignment.Center
        rtbDecodeAllCallTone.SelectionAlignment = HorizontalAlignment.Center
        rtbDecodeAllCallDur.SelectionAlignment = HorizontalAlignment.Center

        rtbResetTime.SelectionAlignment = HorizontalAlignment.Center

        loading = False
        Active_Form = pnlPagingDecode.Name

        ' The File, Radio and Edit menus stay disabled while this panel is in front, and the OK
        ' handler turns them back on.
        _menuFile_0.Enabled = False
        _menuRadio_0.Enabled = False
        _menuEdit_0.Enabled = False
        pnlPagingDecode.BringToFront()
        pnlPagingDecode.Enabled = True
        pnlTX_RX_Freq.SendToBack()
        pnlTX_RX_Freq.Enabled = False

        ' Reading is cleared again so the mode handler responds to user clicks, even when the
        ' stored mode matched none of the cases.
        Reading = False

    End Sub

    ''' <summary>
    ''' Saves the panel to the current channel's settings, restores the frequency panel and the
    ''' menus, and sets the caption of the button that opened the panel to the saved mode.
    ''' </summary>
    Private Sub cmdPagingDecodeOK_Click(sender As System.Object, e As System.EventArgs) Handles cmdPagingDecodeOK.Click

        ' CheckState is compared with 0 (Unchecked), so both Checked and Indeterminate save as
        ' True.
        RadioData.UserPrefs.AnaInBndDecRingTone(chanselect) = IIf(chkRingTonePagDec.CheckState <> 0, True, False)
        RadioData.UserPrefs.AnaInBndDecTranspond(chanselect) = IIf(chkTranspondPagDec.CheckState <> 0, True, False)
        RadioData.UserPrefs.AnaInBndDecodewSubtone(chanselect) = IIf(ChkDecod_w_SubtonePagDec.CheckState <> 0, True, False)
        RadioData.UserPrefs.DecodeNoDeEmphsis(chanselect) = IIf(chkDecode_wDe_Emphasis.CheckState <> 0, True, False)
        RadioData.UserPrefs.AnaInBndDecGroupCall(chanselect) = IIf(chkGroupCallPagDec.CheckState <> 0, True, False)
        RadioData.UserPrefs.AnaInBndDecAllCall(chanselect) = IIf(chkAllCallPagDec.CheckState <> 0, True, False)
        RadioData.UserPrefs.AnaInBndDecSqOnSelect(chanselect) = IIf(chkSQ_Chan_SelPagDec.CheckState <> 0, True, False)
        RadioData.UserPrefs.AnaInBndDecAutoReset(chanselect) = IIf(chkAutoResetPagDec.CheckState <> 0, True, False)
        RadioData.UserPrefs.RF_DisRemindRing(chanselect) = IIf(chkDisableRingToneEnable.Checked = True, True, False)

        ' The radio buttons are tested in the order 2-tone, DTMF, Selcall, and anything else saves
        ' mode 0. Text entries are converted implicitly, so an empty or non-numeric entry throws a
        ' conversion exception partway through the save.
        If rbRXInbandANI_2Tone.Checked = True Then 'TwoTone Selected
            RadioData.UserPrefs.Inband_2Tone_DecodeEn(chanselect) = 2
            ' Frequencies are stored as 3000000 divided by hertz, the inverse of the open routine:
            ' 1500.0 Hz gives 2000, and 600.9 Hz gives about 4992.5.
            RadioData.UserPrefs.Inband_2Tone_Decode1stTone(chanselect) = 3000000 / rtbDecode1stTone.Text
            RadioData.UserPrefs.Inband_2Tone_Decode2ndTone(chanselect) = 3000000 / rtbDecode2ndTone.Text
            RadioData.UserPrefs.Inband_2Tone_DecAllcallTone(chanselect) = 3000000 / rtbDecodeAllCallTone.Text
            ' Durations are stored as 32 times the entered seconds, matching the division by 32 in
            ' the preset labels: 1 gives 32 and 4 gives 128.
            RadioData.UserPrefs.Inband_2Tone_Dec1stToneDur(chanselect) = 32 * rtbDecode1stDur.Text
            RadioData.UserPrefs.Inband_2Tone_Dec2ndToneDur(chanselect) = 32 * rtbDecode2ndDur.Text
            RadioData.UserPrefs.Inband_2Tone_DecAllcallDur(chanselect) = 32 * rtbDecodeAllCallDur.Text
            RadioData.UserPrefs.RXInbandANIMode(chanselect) = 1
        ElseIf rbRXInbandANI_DTMF.Checked = True Then
            RadioData.UserPrefs.Inband_2Tone_DecodeEn(chanselect) = 0 'disables all other Inband signaling modes
            RadioData.UserPrefs.Inband_DTMF_Selcall_DecNumb(chanselect) = rtbDecodeUnitCode.Text
            RadioData.UserPrefs.Inband_DTMF_Selcall_GroupCall(chanselect) = rtbGrpCall.Text
            RadioData.UserPrefs.Inband_DTMF_Selcall_AllCall(chanselect) = rtbAllCall.Text
            RadioData.UserPrefs.RXInbandANIMode(chanselect) = 2
        ElseIf rbRXInbandANI_Selcall.Checked = True Then
            RadioData.UserPrefs.Inband_2Tone_DecodeEn(chanselect) = 0 'disables all other Inband signaling modes
            RadioData.UserPrefs.Inband_DTMF_Selcall_DecNumb(chanselect) = rtbDecodeUnitCode.Text
            RadioData.UserPrefs.Inband_DTMF_Selcall_GroupCall(chanselect) = rtbGrpCall.Text
            RadioData.UserPrefs.Inband_DTMF_Selcall_AllCall(chanselect) = rtbAllCall.Text
            RadioData.UserPrefs.RXInbandANIMode(chanselect) = 3
        Else
            ' With no mode, the unit-code texts are blanked and each decode option saved above is
            ' forced back to False, whatever the boxes show. The reminder-ring flag and the 2-tone
            ' enable value keep what was set earlier.
            RadioData.UserPrefs.RXInbandANIMode(chanselect) = 0
            RadioData.UserPrefs.Inband_DTMF_Selcall_DecNumb(chanselect) = ""
            RadioData.UserPrefs.Inband_DTMF_Selcall_GroupCall(chanselect) = ""
            RadioData.UserPrefs.Inband_DTMF_Selcall_AllCall(chanselect) = ""
            RadioData.UserPrefs.AnaInBndDecRingTone(chanselect) = False
            RadioData.UserPrefs.AnaInBndDecTranspond(chanselect) = False
            RadioData.UserPrefs.AnaInBndDecodewSubtone(chanselect) = False
            RadioData.UserPrefs.DecodeNoDeEmphsis(chanselect) = False
            RadioData.UserPrefs.AnaInBndDecGroupCall(chanselect) = False
            RadioData.UserPrefs.AnaInBndDecAllCall(chanselect) = False
            RadioData.UserPrefs.AnaInBndDecSqOnSelect(chanselect) = False
            RadioData.UserPrefs.AnaInBndDecAutoReset(chanselect) = False

        End If

        ' The reset time is copied as typed; the floor of 5 is enforced only when the panel is
        ' next opened.
        RadioData.UserPrefs.AnaDecResetTime(chanselect) = rtbResetTime.Text
        pnlTX_RX_Freq.BringToFront()
        pnlTX_RX_Freq.Enabled = True
        pnlPagingDecode.SendToBack()
        pnlPagingDecode.Enabled = False
        pnlChanFreqTable.Enabled = True

        _menuFile_0.Enabled = True
        ' The Radio menu is re-enabled only while the status label reads Connected.
        If lblComStatus.Text = "Connected" Then _menuRadio_0.Enabled = True
        _menuEdit_0.Enabled = True

        ' The caption mirrors the mode just saved, and a value outside 0 to 3 leaves the caption
        ' unchanged.
        Select Case RadioData.UserPrefs.RXInbandANIMode(chanselect)
            Case 0 'None
                cmdPagingDecode.Text = "None"
            Case 1 ' 2-Tone
                cmdPagingDecode.Text = "2-Tone"
            Case 2 'DTMF
                cmdPagingDecode.Text = "DTMF"
            Case 3 'Selcall
                cmdPagingDecode.Text = "Selcall"
        End Select

    End Sub

    ''' <summary>
    ''' Shared handler for the four mode radio buttons, dispatched on the sender's Name. It writes
    ''' the chosen mode to the channel's settings at once rather than on OK, and it sets which
    ''' panels are enabled. In every case it blanks the unit-code, group-call and all-call texts.
    ''' CheckedChanged is raised both for the button being unchecked and for the one being checked,
    ''' and both reach this handler.
    ''' </summary>
    Private Sub RXInbandANI_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rbRXInbandANI_DTMF.CheckedChanged, rbRXInbandANI_2Tone.CheckedChanged, rbRXInbandANI_None.CheckedChanged, rbRXInbandANI_Selcall.CheckedChanged
        If Reading = True Then Exit Sub
        ' The Name is read late-bound from the Object sender. A name matching none of the four
        ' buttons falls through with no effect.
        Dim sender_Name = sender.name
        Select Case sender_Name
            Case rbRXInbandANI_None.Name
                RadioData.UserPrefs.RXInbandANIMode(chanselect) = 0
                pnl2ToneDecode1.Enabled = False
                pnlDTMFDecode1.Enabled = False
                pnlPagingOpt.Enabled = False
                rtbAllCall.Enabled = False
                rtbGrpCall.Enabled = False
                chkGroupCallPagDec.Checked = False
                chkAllCallPagDec.Checked = False
                rtbDecodeUnitCode.Text = ""
                rtbGrpCall.Text = ""
                rtbAllCall.Text = ""

            Case rbRXInbandANI_2Tone.Name
                RadioData.UserPrefs.RXInbandANIMode(chanselect) = 1
                pnl2ToneDecode1.Enabled = True
                pnlDTMFDecode1.Enabled = False
                pnlPagingOpt.Enabled = True
                rtbAllCall.Enabled = False
                rtbAllCall.Enabled = False
                ' Fixed defaults for a custom 2-tone setup: 300.0 Hz then 1500.0 Hz for 1 second
                ' each, and an all-call tone of 600.9 Hz for 4 seconds. The open routine
                ' overwrites them with stored values after calling this handler.
                rtbDecode1stTone.Text = "300.0"
                rtbDecode2ndTone.Text = "1500.0"
                rtbDecode1stDur.Text = "1"
                rtbDecode2ndDur.Text = "1"
                rtbDecodeAllCallTone.Text = "600.9"
                rtbDecodeAllCallDur.Text = "4"
                rtbDecode1stTone.SelectionAlignment = HorizontalAlignment.Center
                rtbDecode2ndTone.SelectionAlignment = HorizontalAlignment.Center
                rtbDecode1stDur.SelectionAlignment = HorizontalAlignment.Center
                rtbDecode2ndDur.SelectionAlignment = HorizontalAlignment.Center
                rtbDecodeAllCallTone.SelectionAlignment = HorizontalAlignment.Center
                rtbDecodeAllCallDur.SelectionAlignment = HorizontalAlignment.Center

                ' Reading is held True while "custom" is selected, so handlers that test Reading,
                ' as this one does, return at once during the change.
                Reading = True
                cmb2ToneDecodeTable.SelectedIndex = 0
                Reading = False
                ' This rule is shared with the check box Click handler. The all-call duration
                ' field and labels 3 and 4 are enabled when either group call or all call is
                ' checked, while the all-call tone field and labels 1 and 2 need all call. For
                ' example, group call on and all call off enables the duration but not the tone.
                If chkGroupCallPagDec.Checked = True Then
                    rtbDecodeAllCallDur.Enabled = True
                    lblDecodeAllCallTone1.Enabled = True
                    lblDecodeAllCallTone2.Enabled = True
                    lblDecodeAllCallTone3.Enabled = True
                    lblDecodeAllCallTone4.Enabled = True
                Else
                    rtbDecodeAllCallDur.Enabled = False
                    lblDecodeAllCallTone1.Enabled = False
                    lblDecodeAllCallTone2.Enabled = False
                    lblDecodeAllCallTone3.Enabled = False
                    lblDecodeAllCallTone4.Enabled = False
                End If

                If chkAllCallPagDec.Checked = True Then
                    rtbDecodeAllCallTone.Enabled = True
                    rtbDecodeAllCallDur.Enabled = True
                    lblDecodeAllCallTone1.Enabled = True
                    lblDecodeAllCallTone2.Enabled = True
                    lblDecodeAllCallTone3.Enabled = True
                    lblDecodeAllCallTone4.Enabled = True
                Else
                    rtbDecodeAllCallTone.Enabled = False
                    lblDecodeAllCallTone1.Enabled = False
                    lblDecodeAllCallTone2.Enabled = False
                    If chkGroupCallPagDec.Checked = True Then
                        rtbDecodeAllCallDur.Enabled = True
                        lblDecodeAllCallTone3.Enabled = True
                        lblDecodeAllCallTone4.Enabled = True
                    Else
                        rtbDecodeAllCallDur.Enabled = False
                        lblDecodeAllCallTone3.Enabled = False
                        lblDecodeAllCallTone4.Enabled = False
                    End If
                End If
                rtbDecodeUnitCode.Text = ""
                rtbGrpCall.Text = ""
                rtbAllCall.Text = ""

            ' DTMF and Selcall share the unit-code panel and differ only in which of the two
            ' descriptive labels is enabled.
            Case rbRXInbandANI_DTMF.Name
                RadioData.UserPrefs.RXInbandANIMode(chanselect) = 2
                pnl2ToneDecode1.Enabled = False
                pnlDTMFDecode1.Enabled = True
                lblSelcallDecode2PagDec.Enabled = False
                lblDTMFDecode2PagDec.Enabled = True ' the Selcall Decode 2 pag Dec label is only for the "Selcall" Paging Decode Option
                pnlPagingOpt.Enabled = True
                If chkGroupCallPagDec.Checked = True Then
                    lblGrpCall.Enabled = True
                    rtbGrpCall.Enabled = True
                    lblGrpCall2.Enabled = True
                Else
                    lblGrpCall.Enabled = False
                    rtbGrpCall.Enabled = False
                    lblGrpCall2.Enabled = False
                End If
                If chkAllCallPagDec.Checked = True Then
                    lblAllCall.Enabled = True
                    rtbAllCall.Enabled = True
                    lblAllCall2.Enabled = True
                Else
                    lblAllCall.Enabled = False
                    rtbAllCall.Enabled = False
                    lblAllCall2.Enabled = False
                End If
                rtbDecodeUnitCode.Text = ""
                rtbGrpCall.Text = ""
                rtbAllCall.Text = ""

            Case rbRXInbandANI_Selcall.Name
                RadioData.UserPrefs.RXInbandANIMode(chanselect) = 3
                pnl2ToneDecode1.Enabled = False
                pnlDTMFDecode1.Enabled = True
                lblSelcallDecode2PagDec.Enabled = True ' the Selcall Decode 2 pag Dec label is only for the "Selcall" Paging Decode Option
                lblDTMFDecode2PagDec.Enabled = False
                pnlPagingOpt.Enabled = True
                If chkGroupCallPagDec.Checked = True Then
                    lblGrpCall.Enabled = True
                    rtbGrpCall.Enabled = True
                    lblGrpCall2.Enabled = True
                Else
                    lblGrpCall.Enabled = False
                    rtbGrpCall.Enabled = False
                    lblGrpCall2.Enabled = False
                End If
                If chkAllCallPagDec.Checked = True Then
                    lblAllCall.Enabled = True
                    rtbAllCall.Enabled = True
                    lblAllCall2.Enabled = True
                Else
                    lblAllCall.Enabled = False
                    rtbAllCall.Enabled = False
                    lblAllCall2.Enabled = False
                End If
                rtbDecodeUnitCode.Text = ""
                rtbGrpCall.Text = ""
                rtbAllCall.Text = ""
        End Select

    End Sub

    ''' <summary>
    ''' Handles the group-call, all-call, auto-reset, subtone and squelch-on-select boxes, not the
    ''' ring-tone box. It reapplies the mode handler's enable rules for whichever mode is checked,
    ''' and with no mode checked it does nothing.
    ''' </summary>
    Private Sub chkRingToneEnable_Click(sender As System.Object, e As System.EventArgs) Handles chkGroupCallPagDec.Click, _
 chkAllCallPagDec.Click, chkAutoResetPagDec.Click, ChkDecod_w_SubtonePagDec.Click, chkSQ_Chan_SelPagDec.Click

        If rbRXInbandANI_2Tone.Checked = True Then
            If chkGroupCallPagDec.Checked = True Then
                rtbDecodeAllCallDur.Enabled = True
                lblDecodeAllCallTone1.Enabled = True
                lblDecodeAllCallTone2.Enabled = True
                lblDecodeAllCallTone3.Enabled = True
                lblDecodeAllCallTone4.Enabled = True
            Else
                rtbDecodeAllCallDur.Enabled = False
                lblDecodeAllCallTone1.Enabled = False
                lblDecodeAllCallTone2.Enabled = False
                lblDecodeAllCallTone3.Enabled = False
                lblDecodeAllCallTone4.Enabled = False
            End If
            If chkAllCallPagDec.Checked = True Then
                rtbDecodeAllCallTone.Enabled = True
                rtbDecodeAllCallDur.Enabled = True
                lblDecodeAllCallTone1.Enabled = True
                lblDecodeAllCallTone2.Enabled = True
                lblDecodeAllCallTone3.Enabled = True
                lblDecodeAllCallTone4.Enabled = True
            Else
                rtbDecodeAllCallTone.Enabled = False
                lblDecodeAllCallTone1.Enabled = False
                lblDecodeAllCallTone2.Enabled = False
                If chkGroupCallPagDec.Checked = True Then
                    rtbDecodeAllCallDur.Enabled = True
                    lblDecodeAllCallTone3.Enabled = True
                    lblDecodeAllCallTone4.Enabled = True
                Else
                    rtbDecodeAllCallDur.Enabled = False
                    lblDecodeAllCallTone3.Enabled = False
                    lblDecodeAllCallTone4.Enabled = False
                End If
            End If
        ElseIf rbRXInbandANI_DTMF.Checked = True Or rbRXInbandANI_Selcall.Checked = True Then
            If chkGroupCallPagDec.Checked = True Then
                lblGrpCall.Enabled = True
                rtbGrpCall.Enabled = True
                lblGrpCall2.Enabled = True
            Else
                lblGrpCall.Enabled = False
                rtbGrpCall.Enabled = False
                rtbGrpCall.Text = ""
                lblGrpCall2.Enabled = False
            End If
            If chkAllCallPagDec.Checked = True Then
                lblAllCall.Enabled = True
                rtbAllCall.Enabled = True
                lblAllCall2.Enabled = True
            Else
                lblAllCall.Enabled = False
                rtbAllCall.Enabled = False
                rtbAllCall.Text = ""
                lblAllCall2.Enabled = False
            End If
        End If

    End Sub

End Class
