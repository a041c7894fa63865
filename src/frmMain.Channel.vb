' Moves one channel's settings, picked by chanselect, between RadioData.UserPrefs and the form's
' controls. LoadChannel fills the shared controls, lets the stored channel type choose one of the
' mode loaders, then decodes the two stored frequency bytes into either a custom frequency or a
' frequency-table choice. The Save and Clear routines work the other way, packing check boxes and
' combo indexes back into per-channel bytes and bit flags. Validation failures show a message box
' and make a Save function return False. By then, some values have already been written.
Imports System.Math
Imports libDMR.Common
Imports LANRADOR.TuningComm
Imports libDMR.Types
Imports libDMR.Settings
Imports libDMR.Flashing_Firmware

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form


    '****************************************************************************
    '* SUBROUTINE Function: LoadChannel ()
    '*
    '* Inputs:  none
    '* Returns: none
    '*
    '* Description:  Loads infomation into the screen elements from the 
    '*               data block.
    '*
    '****************************************************************************
    Public Sub LoadChannel()

        Dim Msg As String
        Dim freqTableIndex As Integer
        ' Reading is forced True around some control assignments and then restored to this saved
        ' value, so the caller's Reading state is unchanged when the routine returns.
        Dim tempRead As Boolean = Reading
        Dim tempString As String

        ' The tooltip shows the radio's allowed frequency limits, taken from the read-only RADFRQL
        ' and RADFRQH values and formatted by freqToStr.
        Msg = "Enter a receive frequency into this data field. Entering a frequency will" & vbCrLf _
            & "automatically set the Frequency table to ""none"". " & freqToStr(RadioData.ReadOnlys.RADFRQL) & " to " & _
            freqToStr(RadioData.ReadOnlys.RADFRQH) & " MHz"
        ToolTip1.SetToolTip(rtbRxFreq, Msg)

        Msg = "Enter a transmit frequency into this data field. Entering a frequency will" & vbCrLf _
            & "automatically set the Frequency table to ""none"". " & freqToStr(RadioData.ReadOnlys.RADFRQL) & " to " & _
            freqToStr(RadioData.ReadOnlys.RADFRQH) & " MHz"
        ToolTip1.SetToolTip(rtbTxFreq, Msg)

        rtbChanName.Text = RadioData.UserPrefs.ChanName(chanselect)
        rtbChanName.SelectionAlignment = HorizontalAlignment.Center

        '*** Enable reading ***
        Reading = True

        '*** Load channel type combo box ****
        cbChanType.SelectedIndex = RadioData.UserPrefs.TypeFlag(chanselect)


        '*************************************************************************
        '****************** Mode Independent Row 3 Elements **********************

        Reading = tempRead

        ' The stored TypeFlag became the combo index above, so it picks the branch: 0 off, 1
        ' analog, 2 DMR, 3 mixed. Any other index loads no mode panels.
        If cbChanType.SelectedIndex = 0 Then
            LoadChanOFF()
        ElseIf cbChanType.SelectedIndex = 1 Then
            LoadChanAnalog()
        ElseIf cbChanType.SelectedIndex = 2 Then
            LoadChanDMR()
        ElseIf cbChanType.SelectedIndex = 3 Then
            LoadChanMixed()
        End If

        '****************************************************************************
        '************************** Mode Independent Row 4 Elements *****************

        '*** Load "Frequency Table" combo box ****

        tempString = formattedHex(RadioData.UserPrefs.RXFreq(chanselect, 0), 2) & formattedHex(RadioData.UserPrefs.RXFreq(chanselect, 1), 2)
        ' The two RX bytes were joined as two-digit hex strings, so bytes 0x00 and 0x05 give
        ' "0005". An all-zero result means no frequency is set: both boxes are cleared and the
        ' table combo goes to entry 0.
        If hex2num(tempString) = 0 Then ' hex representation of zero frequency.
            rtbRxFreq.Text = ""
            rtbTxFreq.Text = ""
            Reading = True
            cmbFrqTable.SelectedIndex = 0
            Reading = tempRead
        Else
            ' A leading hex digit other than "0" means the bytes hold a frequency directly. A
            ' leading "0" sends the code to the frequency-table search below.
            If Not Microsoft.VisualBasic.Left(tempString, 1) = "0" Then

                Reading = True
                cmbFrqTable.SelectedIndex = 0
                Reading = tempRead
                ' The hex string goes through hex2decimal and freqToStr, then Val and Format, so
                ' the box always shows six decimal places.
                rtbRxFreq.Text = Format(Val(freqToStr(hex2decimal(tempString))), "###.000000")

                ' Zero TX bytes leave the TX box empty. A TX value with a leading "0" just copies
                ' the RX display instead of being decoded.
                If RadioData.UserPrefs.TXFreq(chanselect, 0) = 0 And RadioData.UserPrefs.TXFreq(chanselect, 1) = 0 Then
                    rtbTxFreq.Text = ""
                Else
                    tempString = formattedHex(RadioData.UserPrefs.TXFreq(chanselect, 0), 2) & formattedHex(RadioData.UserPrefs.TXFreq(chanselect, 1), 2)
                    If Microsoft.VisualBasic.Left(tempString, 1) = "0" Then
                        rtbTxFreq.Text = rtbRxFreq.Text
                    Else
                        rtbTxFreq.Text = Format(Val(freqToStr(hex2decimal(tempString))), "###.000000")
                    End If
                End If

            Else
                '*** find if channel is set to custom frequency, and if not, load frequency table data ***
                If VHFmodel = True Then 'loads either VHF or UHF table for sync table loading.
                    ' searches VHF table for the frequency. Starts at zero(logically at first table entry), steps up by one, 
                    ' and searches until the frequency is found in the table or the end of the table is reached. 
                    For freqTableIndex = 0 To VHF_Freq_Table.Count - 1
                        ' Val reads the four characters as a decimal number, so "0012" becomes 12
                        ' before it is compared with each table entry.
                        If Val(tempString) = VHF_Freq_Table(freqTableIndex) Then
                            Exit For
                        End If
                    Next
                    '****  If end of table is reached then set the index to 0 and announce ****
                    If freqTableIndex > VHF_Freq_Table.Count - 1 Then
                        MsgBox("Programmed Table Frequency is out of range. Table frequency is being changed.", _
                             MsgBoxStyle.OkOnly, "Table Number Error!")
                        freqTableIndex = 0
                    End If
                Else 'loads either VHF or UHF table for sync table loading.
                    ' searches UHF table for the frequency. Starts at zero(logically at first table entry), steps up by one, 
                    ' and searches until the frequency is found in the table or the end of the table is reached. 
                    For freqTableIndex = 0 To UHF_Freq_Table.Count - 1
                        If Val(tempString) = UHF_Freq_Table(freqTableIndex) Then
                            Exit For
                        End If
                    Next
                    '****  If end of table is reached then set the index to 0 and announce ****
                    If freqTableIndex > UHF_Freq_Table.Count - 1 Then
                        MsgBox("Programmed Table Frequency is out of range. Table frequency is being changed.", _
                             MsgBoxStyle.OkOnly, "Table Number Error!")
                        freqTableIndex = 0
                    End If
                End If

                '****  Finally set the index for the frquency table and load the frequency display boxes. ****
                cmbFrqTable.SelectedIndex = freqTableIndex + 1
                rtbRxFreq.Text = FormatFreq(RadioData.FreqTable(freqTableIndex))
                rtbTxFreq.Text = rtbRxFreq.Text

            End If
        End If
        ' freqset records which table entry, or 0, this load ended on.
        freqset = cmbFrqTable.SelectedIndex

        ' Alignment is reapplied after the text was replaced.
        rtbRxFreq.SelectionAlignment = HorizontalAlignment.Center
        rtbTxFreq.SelectionAlignment = HorizontalAlignment.Center

        ' ********************************************************************************
        ' **************************** Mode Independent Row 5 Elements *******************

        cmbAnalogSquelch.SelectedIndex = RadioData.UserPrefs.AnaSquelch(chanselect)
        ' Both squelch settings are stored as combo indexes and applied unchanged.
        cmbDMRSquelch.SelectedIndex = RadioData.UserPrefs.DMRSquelch(chanselect)
        ' Each per-channel RF flag becomes a check box state through IIf.
        chkMonitorLO.Checked = IIf(RadioData.UserPrefs.RF_MonitorLO_En(chanselect) = True, True, False)
        chkScanResume.Checked = IIf(RadioData.UserPrefs.RF_ScanResumeEn(chanselect) = True, True, False)
        chkRxRogerBeep.Checked = IIf(RadioData.UserPrefs.RF_RxRogerBeep(chanselect) = True, True, False)
        chkTxInhibit.Checked = IIf(RadioData.UserPrefs.RF_TxInhibitEn(chanselect) = True, True, False)
        chkTxClearToTalkEna.Checked = IIf(RadioData.UserPrefs.RF_TXBeepEn(chanselect) = True, True, False)


    End Sub

    ''' <summary>
    ''' Hides the mode panels and resets the channel to an empty state: table entry 0, tone combos
    ''' at index 44, stored QC bytes 68, all frequency bytes zeroed. Unlike LoadChanOFF, it leaves
    ''' the panels enabled and does not touch chkQCDecodePol.
    ''' </summary>
    Public Sub SaveChanOFF()
        pnlChanDMR_TX.Visible = False
        pnlChanDMR_TX2.Visible = False
        pnlChanDMR_RX.Visible = False
        pnlChanRepeater.Visible = False
        pnlChanAnalog_TX.Visible = False
        pnlChanAnalog_RX.Visible = False
        pnlMixedMode.Visible = False
        flpChanTX2.Visible = False

        '*******Save Off Channel *********************************************


        cmbFrqTable.SelectedIndex = 0
        ' 68 is &H44, the hex digits of combo index 44, so the stored tone byte and the combo are
        ' set as a pair.
        cmbTxScc.SelectedIndex = 44
        RadioData.UserPrefs.AnaTX_QC(chanselect) = 68
        cmbRxScc.SelectedIndex = 44
        RadioData.UserPrefs.AnaRX_QC(chanselect) = 68
        chkQCEncodePol.CheckState = CheckState.Unchecked
        RadioData.UserPrefs.RXFreq(chanselect, 0) = 0
        RadioData.UserPrefs.RXFreq(chanselect, 1) = 0
        RadioData.UserPrefs.TXFreq(chanselect, 0) = 0
        RadioData.UserPrefs.TXFreq(chanselect, 1) = 0
        rtbRxFreq.Text = ""
        rtbTxFreq.Text = ""
    End Sub

    ''' <summary>
    ''' Hides and disables every mode panel. It writes to RadioData as well as the form, so loading
    ''' an off channel also zeroes its stored frequency and tone bytes.
    ''' </summary>
    Public Sub LoadChanOFF()
        pnlChanDMR_TX.Visible = False
        pnlChanDMR_TX2.Visible = False
        pnlChanDMR_RX.Visible = False
        pnlChanRepeater.Visible = False
        pnlChanAnalog_TX.Visible = False
        pnlChanAnalog_RX.Visible = False
        pnlMixedMode.Visible = False
        flpChanTX2.Visible = False

        pnlChanDMR_TX.Enabled = False
        pnlChanDMR_TX2.Enabled = False
        pnlChanDMR_RX.Enabled = False
        pnlChanRepeater.Enabled = False
        pnlChanAnalog_TX.Enabled = False
        pnlChanAnalog_RX.Enabled = False
        pnlMixedMode.Enabled = False
        flpChanTX2.Enabled = False

        cmbFrqTable.SelectedIndex = 0
        cmbTxScc.SelectedIndex = 44
        RadioData.UserPrefs.AnaTX_QC(chanselect) = 68
        cmbRxScc.SelectedIndex = 44
        RadioData.UserPrefs.AnaRX_QC(chanselect) = 68
        chkQCEncodePol.CheckState = CheckState.Unchecked
        chkQCDecodePol.CheckState = CheckState.Unchecked
        RadioData.UserPrefs.RXFreq(chanselect, 0) = 0
        RadioData.UserPrefs.RXFreq(chanselect, 1) = 0
        RadioData.UserPrefs.TXFreq(chanselect, 0) = 0
        RadioData.UserPrefs.TXFreq(chanselect, 1) = 0
        rtbRxFreq.Text = ""
        rtbTxFreq.Text = ""
    End Sub

    ''' <summary>
    ''' Resets the DMR controls and the DMR values stored for this channel to their zero or
    ''' first-entry state.
    ''' </summary>
    Public Sub ClearChanDMR()
        RadioData.UserPrefs.DMR_Flag0(chanselect) = 0
        chkRepeaterModeEn.Checked = False
        ' Setting Checked in code does not raise Click, so the handler is called directly to make
        ' dependent controls follow the unchecked state.
        chkRepeaterModeEn_Click(chkRepeaterModeEn, New System.EventArgs)
        cmbSlotSelection.SelectedIndex = 0
        rtbRepeaterAddress.Text = ""
        RadioData.UserPrefs.RepAddress(chanselect) = 0
        chkDMR_AllCall.Checked = False
        cmbRX_ColorCode.SelectedIndex = 0
        cmbTX_ColorCode.SelectedIndex = 0
        RadioData.UserPrefs.DMR_TX_Color_Code(chanselect) = 0
        RadioData.UserPrefs.DMR_TX_Prim_Contact(chanselect) = 0
        cmbDMR_TX_Prim_Contact.Text = ""
    End Sub

    ''' <summary>
    ''' Packs the DMR controls into flag bytes. DMR_Flag0 gets &amp;H80 for repeater mode, &amp;H40
    ''' for slot index 1 and &amp;H2 for TDMA index 1. For example, repeater on with slot 1 gives
    ''' &amp;HC0.
    ''' </summary>
    Public Function SaveChanDMR() As Boolean
        Dim ChannelLoad As Boolean = True

        RadioData.UserPrefs.DMR_Flag0(chanselect) = 0
        If chkRepeaterModeEn.Checked Then RadioData.UserPrefs.DMR_Flag0(chanselect) = RadioData.UserPrefs.DMR_Flag0(chanselect) Or &H80
        If cmbSlotSelection.SelectedIndex = 1 Then RadioData.UserPrefs.DMR_Flag0(chanselect) = RadioData.UserPrefs.DMR_Flag0(chanselect) Or &H40
        If cmbTDMAMode.SelectedIndex = 1 Then RadioData.UserPrefs.DMR_Flag0(chanselect) = RadioData.UserPrefs.DMR_Flag0(chanselect) Or &H2

        ' Val yields 0 for empty or non-numeric text, so a blank address is stored as 0.
        RadioData.UserPrefs.RepAddress(chanselect) = Val(rtbRepeaterAddress.Text)
        ' DMR_Flag2 is rebuilt from zero: the RX color code index fills the low bits and &H20
        ' marks all-call. Color code 5 with all-call stores &H25, which LoadChanDMR splits back
        ' using And &HF and And &H20.
        RadioData.UserPrefs.DMR_Flag2(chanselect) = 0
        RadioData.UserPrefs.DMR_Flag2(chanselect) = RadioData.UserPrefs.DMR_Flag2(chanselect) And &HF0
        RadioData.UserPrefs.DMR_Flag2(chanselect) += cmbRX_ColorCode.SelectedIndex

        If chkDMR_AllCall.Checked Then RadioData.UserPrefs.DMR_Flag2(chanselect) = RadioData.UserPrefs.DMR_Flag2(chanselect) Or &H20

        RadioData.UserPrefs.DMR_TX_Color_Code(chanselect) = cmbTX_ColorCode.SelectedIndex

        ' A blank contact, or one containing "None", is rejected only while a TX frequency is
        ' entered. The flag bytes above are already saved, but the contact and analog fields are
        ' left as they were.
        If (InStr(cmbDMR_TX_Prim_Contact.Text, "None") > 0 Or cmbDMR_TX_Prim_Contact.Text = "") And _
            rtbTxFreq.Text <> "" Then
            MsgBox("TX Contact cannot be left blank or None.", MsgBoxStyle.OkOnly, "Invalid TX Contact.")
            ChannelLoad = False
        Else
            RadioData.UserPrefs.DMR_TX_Prim_Contact(chanselect) = cmbDMR_TX_Prim_Contact.SelectedIndex
            ' On success, the analog settings for this channel are cleared so a DMR channel keeps
            ' no analog tone or signalling values.
            ClearChanAnalog()
        End If

        Return ChannelLoad
    End Function

    ''' <summary>
    ''' Shows the DMR and repeater panels, hides the analog ones, and decodes the flag bytes by the
    ''' same bit layout SaveChanDMR writes.
    ''' </summary>
    Public Sub LoadChanDMR()
        pnlChanDMR_TX.Visible = True
        pnlChanDMR_TX2.Visible = True
        pnlChanDMR_RX.Visible = True
        pnlChanRepeater.Visible = True
        pnlChanAnalog_TX.Visible = False
        pnlChanAnalog_TX3.Visible = False
        pnlChanAnalog_RX.Visible = False
        pnlMixedMode.Visible = False
        flpChanTX2.Visible = True

        pnlChanDMR_TX.Enabled = True
        pnlChanDMR_TX2.Enabled = True
        pnlChanDMR_RX.Enabled = True
        pnlChanRepeater.Enabled = True
        pnlChanAnalog_TX.Enabled = False
        pnlChanAnalog_TX3.Enabled = False
        pnlChanAnalog_RX.Enabled = False
        pnlMixedMode.Enabled = False
        flpChanTX2.Enabled = True

        ' When the firmware option is off, TX inhibit is hidden and also unchecked, so a hidden
        ' box cannot keep a set value.
        If DMR_BCLO_En = True Then 'is optional flag enabeld in firmware?
            chkTxInhibit.Visible = True
        Else
            chkTxInhibit.Visible = False
            chkTxInhibit.Checked = False
        End If
        If (RadioData.UserPrefs.DMR_Flag0(chanselect) And &H80) = &H80 Then
            chkRepeaterModeEn.Checked = True
        Else
            chkRepeaterModeEn.Checked = False
        End If
        ' Called directly for the same reason as in ClearChanDMR: assigning Checked does not fire
        ' Click.
        chkRepeaterModeEn_Click(chkRepeaterModeEn, New System.EventArgs)

        If (RadioData.UserPrefs.DMR_Flag0(chanselect) And &H40) = &H40 Then
            cmbSlotSelection.SelectedIndex = 1
        Else
            cmbSlotSelection.SelectedIndex = 0
        End If

        If (RadioData.UserPrefs.DMR_Flag0(chanselect) And &H2) = &H2 Then
            cmbTDMAMode.SelectedIndex = 1
        Else
            cmbTDMAMode.SelectedIndex = 0
        End If

        rtbRepeaterAddress.Text = RadioData.UserPrefs.RepAddress(chanselect).ToString
        rtbRepeaterAddress.SelectionAlignment = HorizontalAlignment.Center


        If (RadioData.UserPrefs.DMR_Flag2(chanselect) And &H20) = &H20 Then
            chkDMR_AllCall.Checked = True
        Else
            chkDMR_AllCall.Checked = False
        End If
        cmbRX_ColorCode.SelectedIndex = RadioData.UserPrefs.DMR_Flag2(chanselect) And &HF
        cmbTX_ColorCode.SelectedIndex = RadioData.UserPrefs.DMR_TX_Color_Code(chanselect)
        ' The contact combo must be filled before its index is set. Setting SelectedIndex past the
        ' item count throws ArgumentOutOfRangeException.
        Load_DMRContactCombo()
        cmbDMR_TX_Prim_Contact.SelectedIndex = RadioData.UserPrefs.DMR_TX_Prim_Contact(chanselect)

        'set rx contacts button.
        Dim i As Integer
        cmdDMR_RX_Contacts.Text = "None"

        ' The button reads "RX Group List" if any of the six RX contact slots, 0 to 5, is above
        ' zero. Otherwise it stays "None".
        For i = 0 To 5
            If RadioData.UserPrefs.DMR_RX_Contacts(chanselect, i) > 0 Then
                cmdDMR_RX_Contacts.Text = "RX Group List"
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' Zeroes the in-band decode, two-tone, DTMF selcall and ANI values stored for the channel. It
    ''' sets ANI to none and puts both QC bytes back to 68 with polarity unchecked, but does not
    ''' move the tone combos.
    ''' </summary>
    Public Sub ClearChanAnalog()

        RadioData.UserPrefs.AnaInBndDecRingTone(chanselect) = 0
        RadioData.UserPrefs.AnaInBndDecodewSubtone(chanselect) = 0
        RadioData.UserPrefs.AnaInBndDecTranspond(chanselect) = 0
        RadioData.UserPrefs.AnaInBndDecSqOnSelect(chanselect) = 0
        RadioData.UserPrefs.DecodeNoDeEmphsis(chanselect) = 0
        RadioData.UserPrefs.AnaInBndDecGroupCall(chanselect) = 0
        RadioData.UserPrefs.AnaInBndDecAutoReset(chanselect) = 0
        RadioData.UserPrefs.AnaInBndDecAllCall(chanselect) = 0
        RadioData.UserPrefs.Inband_2Tone_DecodeEn(chanselect) = 0
        RadioData.UserPrefs.Inband_2Tone_DecodeNumb(chanselect) = 0
        RadioData.UserPrefs.Inband_2Tone_Decode1stTone(chanselect) = 0
        RadioData.UserPrefs.Inband_2Tone_Dec1stToneDur(chanselect) = 0
        RadioData.UserPrefs.Inband_2Tone_Decode2ndTone(chanselect) = 0
        RadioData.UserPrefs.Inband_2Tone_Dec2ndToneDur(chanselect) = 0
        RadioData.UserPrefs.Inband_2Tone_DecAllcallTone(chanselect) = 0
        RadioData.UserPrefs.Inband_2Tone_DecAllcallDur(chanselect) = 0
        RadioData.UserPrefs.Inband_DTMF_Selcall_DecNumb(chanselect) = 0
        RadioData.UserPrefs.Inband_DTMF_Selcall_GroupCall(chanselect) = 0
        RadioData.UserPrefs.Inband_DTMF_Selcall_AllCall(chanselect) = 0
        RadioData.UserPrefs.AnaDecResetTime(chanselect) = 0

        RadioData.UserPrefs.ANI_DTMFSelcall_Code(chanselect) = 0

        _OptANI_None.Checked = True
        rtbANI_IDCode.Text = ""

        RadioData.UserPrefs.AnaTX_QC(chanselect) = 68
        chkQCEncodePol.Checked = False
        RadioData.UserPrefs.AnaRX_QC(chanselect) = 68
        chkQCDecodePol.Checked = False

    End Sub

    ''' <summary>
    ''' Checks the ANI code length, then stores the ANI mode and the RX and TX tone settings. A code
    ''' shorter than 3 characters shows a message and returns False, yet everything below is still
    ''' written.
    ''' </summary>
    Public Function SaveChanAnalog() As Boolean
        Dim temp_mesg As String = ""
        Dim temp_caption As String = ""
        Dim ReadIn As Integer
        Dim ChannelLoad As Boolean = True


        If OptANI_DTMFEn.Checked Then
            If Len(rtbANI_IDCode.Text) < 3 Then
                ChannelLoad = False
                temp_mesg = "DTMF ANI String is less than 3 characters long."
                temp_caption = "Incorrect string length"
                MsgBox(temp_mesg, MsgBoxStyle.Information, temp_caption)

            End If
        ElseIf OptANI_Selcall.Checked Then
            If Len(rtbANI_IDCode.Text) < 3 Then
                ChannelLoad = False
                temp_mesg = "Selcall ID Code is less than 3 characters long."
                temp_caption = "Incorrect string length"
                MsgBox(temp_mesg, MsgBoxStyle.Information, temp_caption)

            End If

        End If

        ' ANI mode is stored as 0 for none, 2 for DTMF, and 3 for any other choice, which here is
        ' Selcall. The ID code text is stored for modes 2 and 3.
        If _OptANI_None.Checked Then
            RadioData.UserPrefs.TXInbandANIMode(chanselect) = 0
        ElseIf OptANI_DTMFEn.Checked Then
            RadioData.UserPrefs.TXInbandANIMode(chanselect) = 2
            RadioData.UserPrefs.ANI_DTMFSelcall_Code(chanselect) = rtbANI_IDCode.Text
        Else
            RadioData.UserPrefs.TXInbandANIMode(chanselect) = 3
            RadioData.UserPrefs.ANI_DTMFSelcall_Code(chanselect) = rtbANI_IDCode.Text
        End If

        '***** RX QC CTCSS/DCS Tone/Code *****

        ReadIn = cmbRxScc.SelectedIndex

        ' Indexes above 51 map to two-byte digital codes. If DQCCodeFromIndex returns 419, Fix(419
        ' / 256) = 1 is stored as the high byte and 419 And &HFF = 163 as the low byte. Indexes up
        ' to 51 are stored via BinToBcd with a zero high byte and digital mode off.
        If ReadIn > 51 Then
            'DQC
            ReadIn = Me.DQCCodeFromIndex(CShort(ReadIn))
            RadioData.UserPrefs.AnaRX_DQC_MSD(chanselect) = Fix(ReadIn / 256) And &HFF
            RadioData.UserPrefs.AnaRX_QC(chanselect) = ReadIn And &HFF
            RadioData.UserPrefs.AnaRX_DQC_En(chanselect) = True
            ' Only digital codes take the inversion box; the tone branch always stores False.
            RadioData.UserPrefs.AnaRX_DQC_Inv(chanselect) = chkQCDecodePol.Checked

        Else
            'QC
            RadioData.UserPrefs.AnaRX_DQC_MSD(chanselect) = 0
            RadioData.UserPrefs.AnaRX_QC(chanselect) = BinToBcd(ReadIn)
            RadioData.UserPrefs.AnaRX_DQC_En(chanselect) = False
            RadioData.UserPrefs.AnaRX_DQC_Inv(chanselect) = False

        End If

        '**** TX QC CTCSS/DCS Tone/Code *****
        ReadIn = cmbTxScc.SelectedIndex
        If ReadIn > 51 Then ' value >51 is table of two byte codes. <=51 is single byte drop down codes.
            ' The TX side repeats the RX packing, but takes its inversion from chkQCEncodePol.
            ReadIn = Me.DQCCodeFromIndex(CShort(ReadIn))
            RadioData.UserPrefs.AnaTX_DQC_MSD(chanselect) = Fix(ReadIn / 256) And &HFF
            RadioData.UserPrefs.AnaTX_QC(chanselect) = ReadIn And &HFF
            RadioData.UserPrefs.AnaTX_DQC_En(chanselect) = True
            RadioData.UserPrefs.AnaTX_DQC_Inv(chanselect) = chkQCEncodePol.Checked
        Else
            RadioData.UserPrefs.AnaTX_DQC_MSD(chanselect) = 0
            RadioData.UserPrefs.AnaTX_QC(chanselect) = BinToBcd(ReadIn)
            RadioData.UserPrefs.AnaTX_DQC_En(chanselect) = False
            RadioData.UserPrefs.AnaTX_DQC_Inv(chanselect) = False

        End If
        ' False here means only that the ANI length check failed; the channel values were still
        ' updated.
        Return ChannelLoad
    End Function

End Class
