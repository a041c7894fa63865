' Moves the settings of the selected channel, indexed by chanselect, between the
' RadioData.UserPrefs arrays and the channel controls for analog and mixed analog/DMR channels.
' LoadChanAnalog and LoadChanMixed show and enable the panels each mode needs and fill the
' controls from the stored bytes. SaveChanMixed writes the mixed-channel controls back and reports
' whether the TX contact passed its check, and ClearChanMixed resets both sides to defaults. A
' tone is kept either as a CTCSS list index passed through BinToBcd, or as a DQC code split into a
' low byte and one high bit with enable and invert flags, and the load and save paths must keep
' that split symmetric. The frequency table handler writes two-byte RX and TX frequencies and does
' nothing while Reading is set.
Imports System.IO.Ports


Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    Private d As Boolean

    ''' <summary>
    ''' Shows only the analog panels, then fills the ANI, tone and paging controls from the current
    ''' channel's stored values. An out-of-range stored CTCSS byte is reported and overwritten in
    ''' UserPrefs, so loading can change the data.
    ''' </summary>
    Public Sub LoadChanAnalog()


        pnlChanDMR_TX.Visible = False
        pnlChanDMR_TX2.Visible = False
        pnlChanDMR_RX.Visible = False
        pnlChanRepeater.Visible = False
        pnlChanAnalog_TX.Visible = True
        pnlChanAnalog_TX3.Visible = True
        pnlChanAnalog_RX.Visible = True
        pnlMixedMode.Visible = False
        flpChanTX2.Visible = True
        pnlChanDMR_TX.Enabled = False
        pnlChanDMR_TX2.Enabled = False
        pnlChanDMR_RX.Enabled = False
        pnlChanRepeater.Enabled = False
        pnlChanAnalog_TX.Enabled = True
        pnlChanAnalog_TX3.Enabled = True
        pnlChanAnalog_RX.Enabled = True
        pnlMixedMode.Enabled = False
        flpChanTX2.Enabled = True

        chkTxInhibit.Visible = True


        ' Mode 0 clears and locks the ID code box and 2 selects DTMF. Any other value, not just 3,
        ' falls to the Selcall button with the stored code shown.
        If RadioData.UserPrefs.TXInbandANIMode(chanselect) = 0 Then
            _OptANI_None.Checked = True
            rtbANI_IDCode.Text = ""
            rtbANI_IDCode.Enabled = False
        ElseIf RadioData.UserPrefs.TXInbandANIMode(chanselect) = 2 Then
            OptANI_DTMFEn.Checked = True
            rtbANI_IDCode.Text = RadioData.UserPrefs.ANI_DTMFSelcall_Code(chanselect)
            rtbANI_IDCode.Enabled = True
        Else
            OptANI_Selcall.Checked = True
            rtbANI_IDCode.Text = RadioData.UserPrefs.ANI_DTMFSelcall_Code(chanselect)
            rtbANI_IDCode.Enabled = True
        End If
        rtbANI_IDCode.SelectionAlignment = HorizontalAlignment.Center

        If RadioData.UserPrefs.AnaTX_DQC_En(chanselect) Then
            ' The DQC code is rebuilt from bit 0 of the MSD byte as bit 8, plus the low byte,
            ' which reverses SaveChanMixed's split; e.g. MSD 1 and QC &H23 give 256 + 35 = 291 for
            ' DQCIndexFromCode.
            cmbTxScc.SelectedIndex = DQCIndexFromCode(((RadioData.UserPrefs.AnaTX_DQC_MSD(chanselect)) And 1) * 256 + RadioData.UserPrefs.AnaTX_QC(chanselect)) 'load user pref TX DQC code
            chkQCEncodePol.Enabled = True
            chkQCEncodePol.Checked = RadioData.UserPrefs.AnaTX_DQC_Inv(chanselect)
        Else
            'TX QC
            If RadioData.UserPrefs.AnaTX_QC(chanselect) > 81 Then 'its DQC, but not a valid QC tone
                ' 81 is &H51, read as the BCD digits 51, the last CTCSS row, since SaveChanMixed
                ' treats indexes above 51 as DQC. 68 is &H44, the same index 44 that
                ' ClearChanMixed selects for None.
                MsgBox("TX CTCSS code not found in standard list.  Will be set to 'None'!")
                RadioData.UserPrefs.AnaTX_QC(chanselect) = 68 ' write the None code in its place
            End If
            ' The stored byte is turned back into a list index, the reverse of the BinToBcd step
            ' in SaveChanMixed.
            cmbTxScc.SelectedIndex = BcdToBin(RadioData.UserPrefs.AnaTX_QC(chanselect))
            ' Plain CTCSS keeps no polarity, so the encode inversion box is cleared and locked.
            chkQCEncodePol.Enabled = False
            chkQCEncodePol.Checked = False
        End If

        ' The inversion box is set first and then cleared again in the CTCSS branch, so it keeps
        ' the stored flag only when DQC is enabled.
        chkQCDecodePol.Checked = RadioData.UserPrefs.AnaRX_DQC_Inv(chanselect)
        ' The And 128 test passes for a stored True, since True converts to -1 with every bit set,
        ' which matches the True that SaveChanMixed writes.
        If (RadioData.UserPrefs.AnaRX_DQC_En(chanselect) And 128) Then
            cmbRxScc.SelectedIndex = DQCIndexFromCode(((RadioData.UserPrefs.AnaRX_DQC_MSD(chanselect)) And 1) * 256 + RadioData.UserPrefs.AnaRX_QC(chanselect)) 'load user pref RX DQC code
            chkQCDecodePol.Enabled = True
        Else
            'RX QC
            If RadioData.UserPrefs.AnaRX_QC(chanselect) > 81 Then 'its DQC, but not a valid QC tone
                MsgBox("RX CTCSS code not found in standard list.  Will be set to 'None'!")
                RadioData.UserPrefs.AnaRX_QC(chanselect) = 68 ' write the None code in its place
            End If
            cmbRxScc.SelectedIndex = BcdToBin(RadioData.UserPrefs.AnaRX_QC(chanselect))
            chkQCDecodePol.Enabled = False
            chkQCDecodePol.Checked = False
        End If
        ' Values outside 0 to 3 leave the button's previous text in place.
        Select Case RadioData.UserPrefs.RXInbandANIMode(chanselect) '0 = none, 1 = 2-Tone, 2 = DTMF, 3 = Selcall
            Case 0
                cmdPagingDecode.Text = "None"
            Case 1
                cmdPagingDecode.Text = "2-Tone"
            Case 2
                cmdPagingDecode.Text = "DTMF"
            Case 3
                cmdPagingDecode.Text = "Selcall"
        End Select
    End Sub
    ''' <summary>
    ''' Resets the current channel to mixed defaults in both UserPrefs and the controls: repeater
    ''' address 0, DMR transmit (mode 1), hang time 10, no tones, colour codes 0, no primary contact
    ''' and all DMR_Flag0 bits off.
    ''' </summary>
    Public Sub ClearChanMixed()
        rtbRepeaterAddress.Text = ""
        RadioData.UserPrefs.RepAddress(chanselect) = 0
        rbMixedChanTX_ModeDMR.Checked = True
        RadioData.UserPrefs.MixedChanTX_Mode(chanselect) = 1
        rtbMixedChanHangTime.Text = "10"
        RadioData.UserPrefs.MixedChanHangTime(chanselect) = 10

        RadioData.UserPrefs.AnaTX_DQC_En(chanselect) = False
        chkQCEncodePol.Checked = False
        RadioData.UserPrefs.AnaTX_DQC_Inv(chanselect) = False
        ' Index 44 is the None row, the same one the load methods reach from the reset code 68
        ' (&H44).
        cmbTxScc.SelectedIndex = 44
        RadioData.UserPrefs.AnaRX_DQC_En(chanselect) = False
        chkQCDecodePol.Checked = False
        RadioData.UserPrefs.AnaRX_DQC_Inv(chanselect) = False
        cmbRxScc.SelectedIndex = 44

        chkDMR_AllCall.Checked = False
        cmbRX_ColorCode.SelectedIndex = 0
        ' The whole of DMR_Flag2 is zeroed here, while SaveChanMixed keeps its high nibble.
        RadioData.UserPrefs.DMR_Flag2(chanselect) = 0
        cmbTX_ColorCode.SelectedIndex = 0
        RadioData.UserPrefs.DMR_TX_Color_Code(chanselect) = 0

        RadioData.UserPrefs.DMR_TX_Prim_Contact(chanselect) = 0 'Users Selected prim contact in the LANRERO Contact list.
        cmbDMR_TX_Prim_Contact.Text = ""


        RadioData.UserPrefs.DMR_Flag0(chanselect) = 0
        chkRepeaterModeEn.Checked = False
        ' Assigning Checked in code raises no Click event, so the handler is called directly to
        ' make its work for an unchecked box run here too.
        chkRepeaterModeEn_Click(chkRepeaterModeEn, New System.EventArgs)

        cmbSlotSelection.SelectedIndex = 0
    End Sub
    ''' <summary>
    ''' Writes the mixed-channel controls into UserPrefs for chanselect and returns False only when
    ''' the TX contact check fails. The address, hang time and tone fields are written before that
    ''' check, so a False result still leaves them saved, while the contact, colour codes and
    ''' DMR_Flag0 keep their old values.
    ''' </summary>
    Public Function SaveChanMixed() As Boolean
        Dim RetrieveOK As Boolean = True
        Dim tempInt As Integer 'Temp variable for doing conversion from Selected value from a combo box or something to a byte value.
        Dim DQCcode As Short
        Dim ByteArray() As Byte 'Pointer to an 8 bit flag register

        ' Val takes the leading number of the text, so an empty box stores 0.
        RadioData.UserPrefs.RepAddress(chanselect) = Val(rtbRepeaterAddress.Text)
        rtbRepeaterAddress.SelectionAlignment = HorizontalAlignment.Center

        pnlChanDMR_TX.Visible = True
        pnlChanDMR_TX2.Visible = True
        pnlChanDMR_RX.Visible = True
        pnlChanRepeater.Visible = True
        pnlChanAnalog_TX.Visible = True
        pnlChanAnalog_TX3.Visible = False
        pnlChanAnalog_RX.Visible = False
        pnlMixedMode.Visible = True
        flpChanTX2.Visible = True


        ' The radio buttons are set from the stored mode: 0 picks analog and any other value picks
        ' DMR.
        If RadioData.UserPrefs.MixedChanTX_Mode(chanselect) = 0 Then
            rbMixedChanTX_ModeAnalog.Checked = True
        Else
            'default to DMR, the only alternative.
            rbMixedChanTX_ModeDMR.Checked = True
        End If


        ' Val reads an emptied box as 0, as leaving the box would; its two digits stay within a
        ' byte.
        RadioData.UserPrefs.MixedChanHangTime(chanselect) = CByte(Val(rtbMixedChanHangTime.Text))

        'Write to RX CTCSS/DQC parameters
        tempInt = cmbRxScc.SelectedIndex
        ' Indexes 0 to 51 are CTCSS rows. Any higher index is a DQC row, whose code is split into
        ' bit 8 and a low byte.
        If tempInt > 51 Then '52 None inverted, 52 rows in list, hence none inverted is first DQC entry at index 52 in tone table.
            DQCcode = tempInt
            tempInt = DQCCodeFromIndex(DQCcode)

            ' Example: code 291 gives Fix(291 / 256) = 1 in the MSD byte and 291 And &HFF = 35 in
            ' the QC byte, which the load methods join back as 1 * 256 + 35.
            RadioData.UserPrefs.AnaRX_DQC_MSD(chanselect) = ((Fix((tempInt) / 256)) And 255)
            RadioData.UserPrefs.AnaRX_QC(chanselect) = ((tempInt) And &HFF)

            RadioData.UserPrefs.AnaRX_DQC_En(chanselect) = True
            RadioData.UserPrefs.AnaRX_DQC_Inv(chanselect) = chkQCDecodePol.Checked
        Else
            RadioData.UserPrefs.AnaRX_DQC_MSD(chanselect) = 0
            ' The CTCSS index is stored through BinToBcd with the MSD and flags cleared, so a
            ' later load takes the BcdToBin path.
            RadioData.UserPrefs.AnaRX_QC(chanselect) = BinToBcd(tempInt)
            RadioData.UserPrefs.AnaRX_DQC_En(chanselect) = False
            RadioData.UserPrefs.AnaRX_DQC_Inv(chanselect) = False
        End If

        'Write to TX CTCSS/DQC parameters
        tempInt = cmbTxScc.SelectedIndex
        ' Same split as the RX branch, but the polarity comes from the encode box.
        If tempInt > 51 Then '52 None inverted, 52 rows in list, hence none inverted is first DQC entry at index 52 in tone table.
            DQCcode = tempInt
            tempInt = DQCCodeFromIndex(DQCcode)

            RadioData.UserPrefs.AnaTX_DQC_MSD(chanselect) = ((Fix((tempInt) / 256)) And 255)
            RadioData.UserPrefs.AnaTX_QC(chanselect) = ((tempInt) And &HFF)

            RadioData.UserPrefs.AnaTX_DQC_En(chanselect) = True
            RadioData.UserPrefs.AnaTX_DQC_Inv(chanselect) = chkQCEncodePol.Checked
        Else
            RadioData.UserPrefs.AnaTX_DQC_MSD(chanselect) = 0
            RadioData.UserPrefs.AnaTX_QC(chanselect) = BinToBcd(tempInt)
            RadioData.UserPrefs.AnaTX_DQC_En(chanselect) = False
            RadioData.UserPrefs.AnaTX_DQC_Inv(chanselect) = False
        End If

        'Write Selected Drop down list settings into user preferences.
        If (InStr(cmbDMR_TX_Prim_Contact.Text, "None") > 0 Or cmbDMR_TX_Prim_Contact.Text = "") And rtbTxFreq.Text <> "" Then
            MsgBox("TX Contact cannot be left blank or None.", , "Invalid TX Contact.")
            RetrieveOK = False
        Else
            ' The stored contact is the list position. LoadChanMixed shows position 0 as an empty
            ' box instead of selecting it.
            RadioData.UserPrefs.DMR_TX_Prim_Contact(chanselect) = cmbDMR_TX_Prim_Contact.SelectedIndex

            ' Example: a stored &HA7 with RX colour code 3 selected becomes &HA0 + 3 = &HA3.
            ByteArray = RadioData.UserPrefs.DMR_Flag2
            ' The index replaces the low nibble, which LoadChanMixed reads back (And &HF); the high
            ' bits stay.
            ByteArray(chanselect) = (ByteArray(chanselect) And &HF0) + cmbRX_ColorCode.SelectedIndex 'combobox is indexed 0-15 which represent corresponding color codes 0-15
            RadioData.UserPrefs.DMR_TX_Color_Code(chanselect) = cmbTX_ColorCode.SelectedIndex

            RadioData.UserPrefs.DMR_Flag0(chanselect) = 0 'Reset these flags to their zero states(which correspond to default non repeater operation.
            ' Bits used: 128 for repeater mode, 64 for slot index 1 and 2 for TDMA index 1; e.g.
            ' repeater on with slot index 1 gives 128 Or 64 = 192. Starting from 0 means every bit
            ' not set here ends up clear.
            If chkRepeaterModeEn.Checked Then RadioData.UserPrefs.DMR_Flag0(chanselect) = RadioData.UserPrefs.DMR_Flag0(chanselect) Or 128

            If cmbSlotSelection.SelectedIndex = 1 Then RadioData.UserPrefs.DMR_Flag0(chanselect) = (RadioData.UserPrefs.DMR_Flag0(chanselect) Or 64)

            If cmbTDMAMode.SelectedIndex = 1 Then RadioData.UserPrefs.DMR_Flag0(chanselect) = RadioData.UserPrefs.DMR_Flag0(chanselect) Or 2
        End If

        Return RetrieveOK
    End Function
    ''' <summary>
    ''' Shows the DMR, repeater and mixed panels with only the first analog TX panel, then fills
    ''' every mixed-channel control from UserPrefs. It reads back the same bytes and bits that
    ''' SaveChanMixed writes, and like LoadChanAnalog it overwrites an out-of-range CTCSS byte with
    ''' 68.
    ''' </summary>
    Public Sub LoadChanMixed()
        rtbRepeaterAddress.Text = RadioData.UserPrefs.RepAddress(chanselect).ToString
        rtbRepeaterAddress.SelectionAlignment = HorizontalAlignment.Center

        pnlChanDMR_TX.Visible = True
        pnlChanDMR_TX2.Visible = True
        pnlChanDMR_RX.Visible = True
        pnlChanRepeater.Visible = True
        pnlChanAnalog_TX.Visible = True
        pnlChanAnalog_TX3.Visible = False
        pnlChanAnalog_RX.Visible = False
        pnlMixedMode.Visible = True
        flpChanTX2.Visible = True
        pnlChanDMR_TX.Enabled = True
        pnlChanDMR_TX2.Enabled = True
        pnlChanDMR_RX.Enabled = True
        pnlChanRepeater.Enabled = True
        pnlChanAnalog_TX.Enabled = True
        pnlChanAnalog_TX3.Enabled = False
        pnlChanAnalog_RX.Enabled = False
        pnlMixedMode.Enabled = True
        flpChanTX2.Enabled = True


        ' With DMR_BCLO_En off, the TX inhibit box is hidden and also unchecked, so a hidden box
        ' never keeps an earlier tick.
        If DMR_BCLO_En Then
            chkTxInhibit.Visible = True
        Else
            chkTxInhibit.Visible = False
            chkTxInhibit.Checked = False
        End If

        If RadioData.UserPrefs.MixedChanTX_Mode(chanselect) = 0 Then
            rbMixedChanTX_ModeAnalog.Checked = True
        Else
            'default to DMR, the only alternative.
            rbMixedChanTX_ModeDMR.Checked = True
        End If

        ' The stored byte is shown in decimal, and SaveChanMixed reads it back with Val.
        rtbMixedChanHangTime.Text = RadioData.UserPrefs.MixedChanHangTime(chanselect).ToString
        rtbMixedChanHangTime.SelectionAlignment = HorizontalAlignment.Center

        If RadioData.UserPrefs.AnaTX_DQC_En(chanselect) Then
            cmbTxScc.SelectedIndex = DQCIndexFromCode(((RadioData.UserPrefs.AnaTX_DQC_MSD(chanselect)) And 1) * 256 + RadioData.UserPrefs.AnaTX_QC(chanselect)) 'load user pref TX DQC code
            chkQCEncodePol.Enabled = True
            chkQCEncodePol.Checked = RadioData.UserPrefs.AnaTX_DQC_Inv(chanselect)
        Else
            'TX QC
            If RadioData.UserPrefs.AnaTX_QC(chanselect) > 81 Then 'its DQC, but not a valid QC tone
                MsgBox("TX CTCSS code not found in standard list.  Will be set to 'None'!")
                RadioData.UserPrefs.AnaTX_QC(chanselect) = 68 ' write the None code in its place
            End If
            cmbTxScc.SelectedIndex = BcdToBin(RadioData.UserPrefs.AnaTX_QC(chanselect))
            chkQCEncodePol.Enabled = False
            chkQCEncodePol.Checked = False
        End If

        chkQCDecodePol.Checked = RadioData.UserPrefs.AnaRX_DQC_Inv(chanselect)
        If (RadioData.UserPrefs.AnaRX_DQC_En(chanselect) And 128) Then
            cmbRxScc.SelectedIndex = DQCIndexFromCode(((RadioData.UserPrefs.AnaRX_DQC_MSD(chanselect)) And 1) * 256 + RadioData.UserPrefs.AnaRX_QC(chanselect)) 'load user pref RX DQC code
            chkQCDecodePol.Enabled = True
        Else
            'RX QC
            If RadioData.UserPrefs.AnaRX_QC(chanselect) > 81 Then 'its DQC, but not a valid QC tone
                MsgBox("RX CTCSS code not found in standard list.  Will be set to 'None'!")
                RadioData.UserPrefs.AnaRX_QC(chanselect) = 68 ' write the None code in its place
            End If
            cmbRxScc.SelectedIndex = BcdToBin(RadioData.UserPrefs.AnaRX_QC(chanselect))
            chkQCDecodePol.Enabled = False
            chkQCDecodePol.Checked = False
        End If

        ' Only the low nibble of DMR_Flag2 holds the RX colour code, giving indexes 0 to 15.
        cmbRX_ColorCode.SelectedIndex = RadioData.UserPrefs.DMR_Flag2(chanselect) And &HF
        cmbTX_ColorCode.SelectedIndex = RadioData.UserPrefs.DMR_TX_Color_Code(chanselect)

        ' The contact list is filled before the stored index is selected, because setting
        ' SelectedIndex past the end of a list throws.
        Call Load_DMRContactCombo()

        If RadioData.UserPrefs.DMR_TX_Prim_Contact(chanselect) = 0 Then
            cmbDMR_TX_Prim_Contact.Text = ""
        Else
            cmbDMR_TX_Prim_Contact.SelectedIndex = RadioData.UserPrefs.DMR_TX_Prim_Contact(chanselect)
        End If

        If (RadioData.UserPrefs.DMR_Flag0(chanselect) And 128) = 128 Then
            chkRepeaterModeEn.Checked = True
        Else
            chkRepeaterModeEn.Checked = False
        End If

        ' Called after Checked is set so the handler sees the loaded state, since setting Checked
        ' in code raises no Click.
        Call chkRepeaterModeEn_Click(chkRepeaterModeEn, New System.EventArgs)

        ' Bits 64 and 2 map to index 1 of the slot and TDMA lists, matching SaveChanMixed.
        If (RadioData.UserPrefs.DMR_Flag0(chanselect) And 64) = 64 Then
            cmbSlotSelection.SelectedIndex = 1
        Else
            cmbSlotSelection.SelectedIndex = 0
        End If

        If (RadioData.UserPrefs.DMR_Flag0(chanselect) And 2) = 2 Then
            cmbTDMAMode.SelectedIndex = 1
        Else
            cmbTDMAMode.SelectedIndex = 0
        End If


    End Sub
    ''' <summary>
    ''' Writes the RX and TX frequency bytes for chanselect whenever the table selection changes. A
    ''' table entry sets both to the same value, while item 0 takes them from the text boxes.
    ''' </summary>
    Private Sub cmbFrqTable_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbFrqTable.SelectedIndexChanged
        Dim KHz As String
        Dim Freq As Integer 'We process in KHz as an integer to avoid Fl.pt inaccuracies.
        If Reading Then Exit Sub 'Do not run this when we popluate this dropdown from user prefs.

        ' sender is used late-bound here, so it must be the combo box. Position n in the list maps
        ' to table entry n - 1.
        If sender.selectedindex <> 0 Then 'The first item in this drop down list is "None Selected"; then the frequencies come from the text boxes.
            If VHFmodel Then

                ' The table value is padded to four digits and split into two 2-digit halves, and
                ' each half is passed through BinToBcd; e.g. 1234 gives 12 and 34, and 567 becomes
                ' 0567, giving 5 and 67.
                RadioData.UserPrefs.RXFreq(chanselect, 0) = BinToBcd(CByte(Microsoft.VisualBasic.Left(Format(VHF_Freq_Table(cmbFrqTable.SelectedIndex - 1), "0000"), 2)))
                RadioData.UserPrefs.RXFreq(chanselect, 1) = BinToBcd(CByte(Microsoft.VisualBasic.Right(Format(VHF_Freq_Table(cmbFrqTable.SelectedIndex - 1), "0000"), 2)))
                RadioData.UserPrefs.TXFreq(chanselect, 0) = BinToBcd(CByte(Microsoft.VisualBasic.Left(Format(VHF_Freq_Table(cmbFrqTable.SelectedIndex - 1), "0000"), 2)))
                RadioData.UserPrefs.TXFreq(chanselect, 1) = BinToBcd(CByte(Microsoft.VisualBasic.Right(Format(VHF_Freq_Table(cmbFrqTable.SelectedIndex - 1), "0000"), 2)))
            Else
                RadioData.UserPrefs.RXFreq(chanselect, 0) = BinToBcd(CByte(Microsoft.VisualBasic.Left(Format(UHF_Freq_Table(cmbFrqTable.SelectedIndex - 1), "0000"), 2)))
                RadioData.UserPrefs.RXFreq(chanselect, 1) = BinToBcd(CByte(Microsoft.VisualBasic.Right(Format(UHF_Freq_Table(cmbFrqTable.SelectedIndex - 1), "0000"), 2)))
                RadioData.UserPrefs.TXFreq(chanselect, 0) = BinToBcd(CByte(Microsoft.VisualBasic.Left(Format(UHF_Freq_Table(cmbFrqTable.SelectedIndex - 1), "0000"), 2)))
                RadioData.UserPrefs.TXFreq(chanselect, 1) = BinToBcd(CByte(Microsoft.VisualBasic.Right(Format(UHF_Freq_Table(cmbFrqTable.SelectedIndex - 1), "0000"), 2)))
            End If

            'Also write this to the richtextboxes for display purposes.
            rtbRxFreq.Text = FormatFreq(RadioData.FreqTable(sender.selectedindex - 1))
            ' The TX box copies the RX text, so both boxes show the same table frequency.
            rtbTxFreq.Text = rtbRxFreq.Text
            rtbRxFreq.SelectionAlignment = HorizontalAlignment.Center
            rtbTxFreq.SelectionAlignment = HorizontalAlignment.Center
        Else
            ' Freq is still 0 on this path, so an empty TX box stores two zero bytes.
            If rtbTxFreq.Text = "" Then
                RadioData.UserPrefs.TXFreq(chanselect, 0) = (Fix(Freq / 256) And 255)
                RadioData.UserPrefs.TXFreq(chanselect, 1) = (Freq And 255)
            Else
                ' The box value times 1,000,000 goes to strToFreq as a string. CDbl throws on text
                ' that is not a number.
                KHz = CStr(CDbl(rtbTxFreq.Text) * 1000000.0)
                Freq = strToFreq(KHz)
                ' Example: Freq 4660 gives Fix(4660 / 256) = 18 (&H12) in byte 0 and 4660 And 255
                ' = 52 (&H34) in byte 1.
                RadioData.UserPrefs.TXFreq(chanselect, 0) = (Fix(Freq / 256) And 255)
                RadioData.UserPrefs.TXFreq(chanselect, 1) = (Freq And 255)
            End If
            ' An empty RX box stores whatever Freq holds: the TX box's converted value if that box
            ' had text, otherwise 0.
            If rtbRxFreq.Text = "" Then
                RadioData.UserPrefs.RXFreq(chanselect, 0) = (Fix(Freq / 256) And 255)
                RadioData.UserPrefs.RXFreq(chanselect, 1) = (Freq And 255)
            Else
                KHz = CStr(CDbl(rtbRxFreq.Text) * 1000000.0)
                Freq = strToFreq(KHz)
                RadioData.UserPrefs.RXFreq(chanselect, 0) = (Fix(Freq / 256) And 255)
                RadioData.UserPrefs.RXFreq(chanselect, 1) = (Freq And 255)
            End If
        End If

        ' FreqSet gets 0 when the text boxes supplied the frequencies, and the list position
        ' otherwise.
        FreqSet = sender.SelectedIndex
    End Sub

End Class
