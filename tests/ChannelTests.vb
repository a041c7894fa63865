'---------------------------------------------------------------------------------------
'--- The Channel tab: each edit made on the form ends in the saved image at its EE_*
'--- address (channel record n at EE_ChanStart + 43 * n) and comes back after reopening
'---------------------------------------------------------------------------------------
Public Class ChannelTests
    Implements IDisposable

    Private Const CHAN_LEN As Integer = 43

    '--- leaves the channel grid on row 1 again, where the other tests expect it
    Public Sub Dispose() Implements IDisposable.Dispose
        ' xUnit creates a new instance for each test and disposes it after that test. So this runs
        ' after every Fact in the class, whichever channel the test ended on.
        Frm.dgvChSelect.CurrentCell = Frm.dgvChSelect.Rows(0).Cells(0)
    End Sub

    '--- runs Action, answering every message box that opens with Answer; returns their captions
    Private Function Answering(ByVal Answer As DialogResult, ByVal Action As Action) As List(Of String)
        ' Captions are collected in the order the boxes open. Tests can then compare the whole
        ' sequence, such as the range refusal coming before the raster refusal.
        Dim Seen As New List(Of String)
        Dim T As Timer = Watch(Sub(F)
                                   Seen.Add(F.Text)
                                   ' Setting DialogResult on a modal form closes it, so each box
                                   ' is shut with Answer as its result.
                                   F.DialogResult = Answer
                               End Sub)
        Try
            Action()
        Finally
            ' Stopped and disposed in Finally, so a failing assertion inside Action does not leave
            ' the timer answering boxes during the next test.
            T.Stop()
            T.Dispose()
        End Try
        ' The list is empty when no box opened. Most tests assert this to show that every edit was
        ' accepted silently.
        Return Seen
    End Function

    '--- File > Open of the model's default file, as mfileOpen does it once its dialog gave the name
    Private Sub OpenDefault(ByVal Model As Short)
        ShowForm()
        OpenFile(DefaultFile(Model))
    End Sub

    '--- File > Save, then File > Open of the saved file; returns the saved image
    Private Function SaveAndReopen() As Byte()
        ' SaveChannel must report success before the image is used. Reopen then reloads the saved
        ' file, so the form checks that follow see only what was written.
        Assert.True(Frm.SaveChannel())
        Return Reopen()
    End Function

    Private Shared Function Addr(ByVal Chan As Integer, ByVal Offset As Integer) As Integer
        ' For example, Addr(3, 0) = EE_ChanStart + 129, and Addr(9, EE_Off_TypeFlag) =
        ' EE_ChanStart + 387 + EE_Off_TypeFlag.
        Return EE_ChanStart + CHAN_LEN * Chan + Offset
    End Function

    '--- DMR contacts as the DMR Contacts tab leaves them: Group 1 and 5, Individual 2 and 20
    Private Sub SetContacts()
        With RadioData.UserPrefs
            ' Slots are zero-based, so slots 0, 1, 4 and 19 are the heading's contacts 1, 2, 5 and
            ' 20. Type 1 shows as a Group Call and type 2 as an Individual Call in the contact
            ' combo texts checked later.
            .Contact_ListName(0) = "Ops" : .Contact_ListType(0) = 1 : .Contact_ListCode(0) = 10
            .Contact_ListName(1) = "Bob" : .Contact_ListType(1) = 2 : .Contact_ListCode(1) = 2001
            .Contact_ListName(4) = "Yard" : .Contact_ListType(4) = 1 : .Contact_ListCode(4) = 100
            .Contact_ListName(19) = "Ann" : .Contact_ListType(19) = 2 : .Contact_ListCode(19) = 2002
        End With
    End Sub

    '--- name, type, custom RX/TX frequency, squelch and the option boxes of a channel
    <Fact>
    Public Sub ChannelBasicsAreSavedAndReopened()
        ' Image is filled inside the lambda and checked only after Answering returns, so the box
        ' list is asserted before any image byte.
        Dim Image() As Byte = Nothing
        Dim Boxes = Answering(DialogResult.OK,
            Sub()
                OpenDefault(LANRERO477DMR)
                SelectChannel(3)
                ChangeType(1)
                TypeEnter(Frm.rtbChanName, "Gate 4")
                TypeEnter(Frm.rtbRxFreq, "446.1")
                TypeEnter(Frm.rtbTxFreq, "446.2")
                Frm.cmbAnalogSquelch.SelectedIndex = 5
                Frm.chkTxInhibit.Checked = True
                ' The edits are made on channel 3 and the save is done from channel 0. They must
                ' therefore reach the data through the channel change, not through the open editor
                ' boxes.
                SelectChannel(0)
                Image = SaveAndReopen()
                ' Selecting channel 3 after the reopen loads the form from the reopened data,
                ' which the form assertions below then read.
                SelectChannel(3)
            End Sub)
        Assert.Empty(Boxes)
        Dim a As Integer = Addr(3, 0)
        ' Only the six typed characters are compared, so whatever fills the rest of the name field
        ' is not checked.
        Assert.Equal("Gate 4", Text.Encoding.ASCII.GetString(Image, a + EE_Off_ChanName, 6))
        Assert.Equal(1, CInt(Image(a + EE_Off_TypeFlag)))
        ' A frequency is a two-byte code, high byte first. High * 256 + low must equal strToFreq
        ' of the value in Hz.
        Assert.Equal(strToFreq("446100000"), Image(a + EE_Off_RX_Freq) * 256 + Image(a + EE_Off_RX_Freq + 1))
        Assert.Equal(strToFreq("446200000"), Image(a + EE_Off_TX_Freq) * 256 + Image(a + EE_Off_TX_Freq + 1))
        ' The squelch byte is shared: analog squelch sits in its low nibble here, and DMR squelch
        ' in its high nibble (see the DMR test).
        Assert.Equal(5, Image(a + EE_Off_Squelch) And &HF)
        ' Only bit &H40 of the radio flag byte is compared, the bit the TX inhibit box is expected
        ' to set.
        Assert.Equal(&H40, Image(a + EE_Off_RadioFlag) And &H40)
        Assert.Equal("Gate 4", Frm.rtbChanName.Text)
        Assert.Equal("Analog", Frm.cbChanType.Text)
        ' The frequency boxes reformat to six decimals, so "446.1" typed reads back as
        ' "446.100000".
        Assert.Equal("446.100000", Frm.rtbRxFreq.Text)
        Assert.Equal("446.200000", Frm.rtbTxFreq.Text)
        Assert.Equal(5, Frm.cmbAnalogSquelch.SelectedIndex)
        Assert.True(Frm.chkTxInhibit.Checked)
        ' a change of type is asked for; No keeps the channel as it is
        Assert.Equal(New String() {"Change Channel Type?"}, Answering(DialogResult.No, Sub() ChangeType(2)).ToArray())
        ' The refusal is checked both in the combo and in TypeFlag(3), so neither the form nor the
        ' data model took the change.
        Assert.Equal("Analog", Frm.cbChanType.Text)
        Assert.Equal(1, CInt(RadioData.UserPrefs.TypeFlag(3)))
    End Sub

    '--- a frequency table entry stores its table number (BCD) as RX and TX
    <Fact>
    Public Sub FrequencyTableIsSavedAndReopened()
        Dim Image() As Byte = Nothing
        Dim Boxes = Answering(DialogResult.OK,
            Sub()
                OpenDefault(LANRERO477DMR)
                SelectChannel(5)
                ChangeType(1)
                Frm.cmbFrqTable.SelectedIndex = 2
                SelectChannel(0)
                Image = SaveAndReopen()
                SelectChannel(5)
            End Sub)
        Assert.Empty(Boxes)
        Dim a As Integer = Addr(5, 0)
        Dim Bcd As Byte = BinToBcd(UHF_Freq_Table(1))
        ' List index 2 is expected to store entry 1 of UHF_Freq_Table, BCD-coded, as the low byte
        ' of both RX and TX, with both high bytes 0.
        Assert.Equal(New Byte() {0, Bcd, 0, Bcd}, New Byte() {Image(a + EE_Off_RX_Freq), Image(a + EE_Off_RX_Freq + 1), Image(a + EE_Off_TX_Freq), Image(a + EE_Off_TX_Freq + 1)})
        Assert.Equal(2, Frm.cmbFrqTable.SelectedIndex)
        ' The form shows the table entry's frequency in both boxes, not the stored table number.
        Assert.Equal("462.575000", Frm.rtbRxFreq.Text)
        Assert.Equal(Frm.rtbRxFreq.Text, Frm.rtbTxFreq.Text)
    End Sub

    '--- a frequency outside the band or off the raster is refused and the last good one stays
    <Fact>
    Public Sub FrequencyOutsideRangeOrRasterIsRefused()
        Dim Stored() As Byte = Nothing
        Dim Boxes = Answering(DialogResult.OK,
            Sub()
                OpenDefault(LANRERO477DMR)
                SelectChannel(2)
                ChangeType(1)
                TypeEnter(Frm.rtbRxFreq, "446.1")
                ' The two stored RX bytes are copied after the last accepted entry, so the
                ' refusals below can be shown to leave them untouched.
                Stored = New Byte() {RadioData.UserPrefs.RXFreq(2, 0), RadioData.UserPrefs.RXFreq(2, 1)}
                ' 500 MHz lies above the UHF band (410 to 480 MHz in the model defaults) and is
                ' refused with "Out of Range!".
                TypeEnter(Frm.rtbRxFreq, "500.0")
                Assert.Equal("446.100000", Frm.rtbRxFreq.Text)
                ' 446.1 MHz is 142752 steps of 3125 Hz, while 446.1011 MHz is 1100 Hz past that
                ' step. It is inside the band but refused with "Invalid Frequency".
                TypeEnter(Frm.rtbRxFreq, "446.1011")
                Assert.Equal("446.100000", Frm.rtbRxFreq.Text)
            End Sub)
        ' Exactly two boxes are expected, in this order, and each refusal restores the last
        ' accepted text in the box.
        Assert.Equal(New String() {"Out of Range!", "Invalid Frequency"}, Boxes.ToArray())
        Assert.Equal(Stored, New Byte() {RadioData.UserPrefs.RXFreq(2, 0), RadioData.UserPrefs.RXFreq(2, 1)})
    End Sub

    '--- analog TX DQC (inverted), RX CTCSS and a DTMF PTT ANI
    <Fact>
    Public Sub AnalogSignallingIsSavedAndReopened()
        Dim Image() As Byte = Nothing
        Dim Boxes = Answering(DialogResult.OK,
            Sub()
                OpenDefault(LANRERO477DMR)
                SelectChannel(6)
                ChangeType(1)
                TypeEnter(Frm.rtbRxFreq, "446.3")
                Frm.cmbTxScc.SelectedIndex = 60
                Frm.chkQCEncodePol.Checked = True
                ' Setting Checked in code does not raise a CheckBox Click, so the click handler is
                ' called by name to make the form react as it would to a user's click.
                Handler("chkQCEncodePol_Click", Frm.chkQCEncodePol)
                Frm.cmbRxScc.SelectedIndex = 12
                Frm.OptANI_DTMFEn.Checked = True
                Frm.rtbANI_IDCode.Text = "12*"
                SelectChannel(0)
                Image = SaveAndReopen()
                SelectChannel(6)
            End Sub)
        Assert.Empty(Boxes)
        Dim a As Integer = Addr(6, 0)
        ' The expected DQC code comes from the list item itself: its last three characters are
        ' read as octal. The test therefore follows whatever entry 60 holds.
        Dim Code As Integer = Convert.ToInt32(Trim(Strings.Right(CStr(Frm.cmbTxScc.Items(60)), 3)), 8)
        ' Code bits above the low eight go into the TX flag byte along with the &H80, &H40 and
        ' &H20 bits expected for this inverted DQC; the low eight bits go into the QC byte.
        Assert.Equal(&H80 Or &H40 Or &H20 Or (Code >> 8), CInt(Image(a + EE_Off_AnaTXFlag)))
        Assert.Equal(Code And &HFF, CInt(Image(a + EE_Off_AnaTX_QC)))
        Assert.Equal(0, CInt(Image(a + EE_Off_AnaRXFlag)))
        Assert.Equal(&H12, CInt(Image(a + EE_Off_AnaRX_QC)))
        ' The three ANI characters "12*" are stored in two bytes, &H31 and &H2E.
        Assert.Equal(New Byte() {&H31, &H2E}, New Byte() {Image(a + EE_Off_Ana_DTMFSelcall), Image(a + EE_Off_Ana_DTMFSelcall + 1)})
        Assert.Equal(60, Frm.cmbTxScc.SelectedIndex)
        Assert.True(Frm.chkQCEncodePol.Checked)
        Assert.Equal(12, Frm.cmbRxScc.SelectedIndex)
        Assert.True(Frm.OptANI_DTMFEn.Checked)
        Assert.Equal("12*", Frm.rtbANI_IDCode.Text)
    End Sub

    '--- the analog controls sent on a channel: controls 1 and 10 ticked in the list
    <Fact>
    Public Sub AnalogControlListIsSavedAndReopened()
        Dim Image() As Byte = Nothing
        Dim Ticked() As Boolean = Nothing
        Dim Boxes = Answering(DialogResult.OK,
            Sub()
                OpenDefault(LANRERO477DMR)
                With RadioData.UserPrefs
                    ' Controls 1 and 10 are slots 0 and 9. They are given names and enable types
                    ' so the list has entries to tick.
                    .ControlName(0) = "Gate" : .ControlEnType(0) = 4 : .CntlDTMFselcallCode(0) = "123"
                    .ControlName(9) = "Door" : .ControlEnType(9) = 8 : .CntlDTMFselcallCode(9) = "456"
                End With
                SelectChannel(7)
                ChangeType(1)
                TypeEnter(Frm.rtbRxFreq, "446.3")
                ' The list is opened and closed through its own click handlers, so the ticks are
                ' taken over by the OK handler as a user's would be.
                Handler("cmdP1AnalogControls_Click", Frm.cmdP1AnalogControls)
                Frm.chkP1AnalogControlName1.Checked = True
                Frm.chkP1AnalogControlName10.Checked = True
                Handler("cmdP1AnalogControlsListOK_Click", Frm.cmdP1AnalogControlsListOK)
                SelectChannel(0)
                Image = SaveAndReopen()
                SelectChannel(7)
                Handler("cmdP1AnalogControls_Click", Frm.cmdP1AnalogControls)
                ' Control 2 is read as well, to show that an unticked entry comes back unticked.
                Ticked = {Frm.chkP1AnalogControlName1.Checked, Frm.chkP1AnalogControlName2.Checked, Frm.chkP1AnalogControlName10.Checked}
                Handler("cmdP1AnalogControlsListOK_Click", Frm.cmdP1AnalogControlsListOK)
            End Sub)
        Assert.Empty(Boxes)
        Dim a As Integer = Addr(7, 0)
        ' The expected bytes fit one bit per control slot: slot 0 is bit 0 of byte 0 (1), and slot
        ' 9 is bit 1 of byte 1 (2).
        Assert.Equal(New Byte() {1, 2}, New Byte() {Image(a + EE_Off_AnaTX_CntlList), Image(a + EE_Off_AnaTX_CntlList + 1)})
        Assert.Equal(New Boolean() {True, False, True}, Ticked)
    End Sub

    '--- DTMF paging decode with a group call; a channel click while the panel is open closes it
    '--- through its OK. A two-tone duration cleared first is refused and the last one stays.
    <Fact>
    Public Sub PagingDecodeIsSavedAndReopened()
        Dim Image() As Byte = Nothing
        Dim Shown() As String = Nothing
        Dim Cleared As String = Nothing
        Dim Boxes = Answering(DialogResult.OK,
            Sub()
                OpenDefault(LANRERO477DMR)
                SelectChannel(8)
                ChangeType(1)
                TypeEnter(Frm.rtbRxFreq, "446.3")
                ' The paging decode panel opens here and is closed by the change to channel 0, not
                ' by a click on its OK button.
                Handler("cmdPagingDecode_Click", Frm.cmdPagingDecode)
                Frm.rbRXInbandANI_2Tone.Checked = True
                ' An emptied two-tone first duration raises the only box expected in this run. The
                ' text read right after it shows what the box keeps.
                TypeEnter(Frm.rtbDecode1stDur, "")
                Cleared = Frm.rtbDecode1stDur.Text
                ' Switching to DTMF after the refused entry means the mode saved is DTMF, not
                ' two-tone.
                Frm.rbRXInbandANI_DTMF.Checked = True
                Frm.chkGroupCallPagDec.Checked = True
                Handler("chkRingToneEnable_Click", Frm.chkGroupCallPagDec)
                Frm.chkAutoResetPagDec.Checked = True
                Frm.rtbDecodeUnitCode.Text = "123"
                Frm.rtbGrpCall.Text = "45"
                Frm.rtbResetTime.Text = "20"
                SelectChannel(0)
                Image = SaveAndReopen()
                SelectChannel(8)
                Handler("cmdPagingDecode_Click", Frm.cmdPagingDecode)
                ' These are read while the panel is open again after the reopen; the button
                ' caption reports the chosen decode mode.
                Shown = {Frm.cmdPagingDecode.Text, CStr(Frm.rbRXInbandANI_DTMF.Checked), Frm.rtbDecodeUnitCode.Text, Frm.rtbGrpCall.Text, Frm.rtbResetTime.Text}
                ' The panel is closed through OK, so it is not left open when the test ends.
                Handler("cmdPagingDecodeOK_Click", Frm.cmdPagingDecodeOK)
            End Sub)
        ' Only the two-tone refusal may appear; the DTMF, group call and reset time entries must
        ' all pass without a box.
        Assert.Equal({"Out of Range!"}, Boxes)
        Assert.Equal("1", Cleared)
        Dim a As Integer = Addr(8, 0)
        ' Only bits &H30 of the RX flag and &H60 of the in-band decode flag are compared, the bits
        ' the DTMF mode, group call and auto reset choices are expected to set.
        Assert.Equal(&H20, Image(a + EE_Off_AnaRXFlag) And &H30)
        Assert.Equal(&H60, Image(a + EE_Off_AnaInbandDecodeFlag) And &H60)
        ' Digit strings take two bytes each here: "123" is expected as &H31 &H23, and "45" as &H24
        ' &H50.
        Assert.Equal(New Byte() {&H31, &H23}, New Byte() {Image(a + EE_Off_DTMF_Selcall_DecNumb), Image(a + EE_Off_DTMF_Selcall_DecNumb + 1)})
        Assert.Equal(New Byte() {&H24, &H50}, New Byte() {Image(a + EE_Off_Ana_GroupCall), Image(a + EE_Off_Ana_GroupCall + 1)})
        ' The reset time is stored as its plain number.
        Assert.Equal(20, CInt(Image(a + EE_Off_AnaDecResetTime)))
        Assert.Equal(New String() {"DTMF", "True", "123", "45", "20"}, Shown)
    End Sub

    '--- DMR channel: color codes, slot 2, repeater, TX contact and DMR squelch
    <Fact>
    Public Sub DmrSettingsAreSavedAndReopened()
        Dim Image() As Byte = Nothing
        Dim Boxes = Answering(DialogResult.OK,
            Sub()
                OpenDefault(LANRERO477DMR)
                SetContacts()
                SelectChannel(9)
                ChangeType(2)
                Frm.cmbTX_ColorCode.SelectedIndex = 5
                Frm.cmbRX_ColorCode.SelectedIndex = 7
                Frm.cmbSlotSelection.SelectedIndex = 1
                Frm.chkRepeaterModeEn.Checked = True
                ' The repeater box's click handler is called by name, because setting Checked does
                ' not raise Click.
                Handler("chkRepeaterModeEn_Click", Frm.chkRepeaterModeEn)
                ' The combo index, not the contact slot, is stored. Index 1 is Ops (see
                ' CommTests), 2 is Bob and 3 is Yard, so Yard in slot 4 is saved as 3 and reads
                ' back as "Yard Group Call".
                Frm.cmbDMR_TX_Prim_Contact.SelectedIndex = 3
                Frm.cmbDMRSquelch.SelectedIndex = 4
                TypeEnter(Frm.rtbRxFreq, "446.5")
                TypeEnter(Frm.rtbTxFreq, "446.5")
                SelectChannel(0)
                Image = SaveAndReopen()
                SelectChannel(9)
            End Sub)
        Assert.Empty(Boxes)
        Dim a As Integer = Addr(9, 0)
        Assert.Equal(2, CInt(Image(a + EE_Off_TypeFlag)))
        ' Slot 2 and repeater mode together are expected to give a DMR flag byte of &HC0.
        Assert.Equal(&HC0, CInt(Image(a + EE_Off_DMR_Flag0)))
        ' The RX and TX color codes are each stored as their list index, 7 and 5, in their own
        ' bytes.
        Assert.Equal(7, CInt(Image(a + EE_Off_DMR_RX_Flag)))
        Assert.Equal(5, CInt(Image(a + EE_Off_DMR_TX_Color_Code)))
        Assert.Equal(3, CInt(Image(a + EE_Off_DMR_Prim_TX_Contact)))
        ' DMR squelch is read from the high nibble of the squelch byte that analog squelch shares.
        Assert.Equal(4, Image(a + EE_Off_Squelch) >> 4)
        Assert.Equal("DMR", Frm.cbChanType.Text)
        Assert.Equal(5, Frm.cmbTX_ColorCode.SelectedIndex)
        Assert.Equal(7, Frm.cmbRX_ColorCode.SelectedIndex)
        Assert.Equal(1, Frm.cmbSlotSelection.SelectedIndex)
        Assert.True(Frm.chkRepeaterModeEn.Checked)
        Assert.Equal("Yard Group Call", Frm.cmbDMR_TX_Prim_Contact.Text)
        Assert.Equal(4, Frm.cmbDMRSquelch.SelectedIndex)
    End Sub

    '--- Mixed Mode channel (a file from a radio with firmware above 50.01): analog TX, hang
    '--- time, TDMA, color codes, TX contact and TX tone; the channel is visited twice
    <Fact>
    Public Sub MixedSettingsAreSavedAndReopened()
        Dim Image() As Byte = Nothing
        Dim Boxes = Answering(DialogResult.OK,
            Sub()
                OpenDefault(LANRERO477DMR)
                ' fwrev is raised, then saved and reopened, so the file being edited is one from a
                ' radio above 50.01, for which the Mixed Mode type is offered.
                fwrev = 51.0F
                SaveAndReopen()
                SetContacts()
                SelectChannel(10)
                ' ChangeType(3) is Mixed Mode, which cbChanType shows after the reopen.
                ChangeType(3)
                Frm.rbMixedChanTX_ModeAnalog.Checked = True
                Handler("rbMixedChanTX_ModeAnalog_Click", Frm.rbMixedChanTX_ModeAnalog)
                TypeEnter(Frm.rtbMixedChanHangTime, "20")
                Frm.cmbTDMAMode.SelectedIndex = 1
                Frm.cmbRX_ColorCode.SelectedIndex = 3
                Frm.cmbTX_ColorCode.SelectedIndex = 4
                Frm.cmbDMR_TX_Prim_Contact.SelectedIndex = 2
                Frm.cmbTxScc.SelectedIndex = 10
                TypeEnter(Frm.rtbRxFreq, "446.5")
                TypeEnter(Frm.rtbTxFreq, "446.5")
                ' Leaving channel 10, returning and leaving again makes the form load the stored
                ' mixed channel and store it once more before the save. Anything lost in that
                ' round shows in the image.
                SelectChannel(0)
                SelectChannel(10)
                SelectChannel(0)
                Image = SaveAndReopen()
                SelectChannel(10)
            End Sub)
        Assert.Empty(Boxes)
        Dim a As Integer = Addr(10, 0)
        Assert.Equal(3, CInt(Image(a + EE_Off_TypeFlag)))
        ' With analog TX chosen, the DMR flag byte is expected to be 2.
        Assert.Equal(2, CInt(Image(a + EE_Off_DMR_Flag0)))
        Assert.Equal(3, CInt(Image(a + EE_Off_DMR_RX_Flag)))
        Assert.Equal(4, CInt(Image(a + EE_Off_DMR_TX_Color_Code)))
        Assert.Equal(2, CInt(Image(a + EE_Off_DMR_Prim_TX_Contact)))
        ' The byte after the primary contact is 0 for analog TX (the CommTests DMR TX case expects
        ' 1), and the next byte holds the hang time, 20.
        Assert.Equal(New Byte() {0, 20}, New Byte() {Image(a + EE_Off_DMR_Prim_TX_Contact + 1), Image(a + EE_Off_DMR_Prim_TX_Contact + 2)})
        ' TX tone list index 10 is expected as QC byte &H10.
        Assert.Equal(&H10, CInt(Image(a + EE_Off_AnaTX_QC)))
        Assert.Equal("Mixed Mode", Frm.cbChanType.Text)
        Assert.True(Frm.rbMixedChanTX_ModeAnalog.Checked)
        Assert.Equal("20", Frm.rtbMixedChanHangTime.Text)
        Assert.Equal(1, Frm.cmbTDMAMode.SelectedIndex)
        Assert.Equal(3, Frm.cmbRX_ColorCode.SelectedIndex)
        Assert.Equal(4, Frm.cmbTX_ColorCode.SelectedIndex)
        Assert.Equal("Bob Individual Call", Frm.cmbDMR_TX_Prim_Contact.Text)
        Assert.Equal(10, Frm.cmbTxScc.SelectedIndex)
        '--- the hang time box emptied, then File > Save: saved as 0, as leaving the box gives
        Frm.rtbMixedChanHangTime.Text = ""
        ' SaveChannel alone, without leaving the box, must turn the empty entry into 0 in
        ' MixedChanHangTime(10).
        Assert.True(Frm.SaveChannel())
        Assert.Equal(0, CInt(RadioData.UserPrefs.MixedChanHangTime(10)))
    End Sub

    '--- the P1 TX contact list of a DMR channel: contacts 2 and 20 ticked
    <Fact>
    Public Sub TxContactListIsSavedAndReopened()
        Dim Image() As Byte = Nothing
        Dim Ticked() As Boolean = Nothing
        Dim Boxes = Answering(DialogResult.OK,
            Sub()
                OpenDefault(LANRERO477DMR)
                SetContacts()
                SelectChannel(11)
                ChangeType(2)
                TypeEnter(Frm.rtbRxFreq, "446.3")
                ' The TX list is opened through cmdDMR_P1Contacts_Click, with the TX contacts
                ' button as the sender.
                Handler("cmdDMR_P1Contacts_Click", Frm.cmdDMR_TX_Contacts)
                Frm.chkDMR_P1Contact_2.Checked = True
                Frm.chkDMR_P1Contact_20.Checked = True
                Handler("cmdDMR_TX_ContListOK_Button_Click", Frm.cmdDMR_TX_ContListOK_Button)
                SelectChannel(0)
                Image = SaveAndReopen()
                SelectChannel(11)
                Handler("cmdDMR_P1Contacts_Click", Frm.cmdDMR_TX_Contacts)
                ' Contact 5, a group left unticked, is read to show that the ticks come back
                ' exactly as set.
                Ticked = {Frm.chkDMR_P1Contact_2.Checked, Frm.chkDMR_P1Contact_5.Checked, Frm.chkDMR_P1Contact_20.Checked}
                Handler("cmdDMR_TX_ContListOK_Button_Click", Frm.cmdDMR_TX_ContListOK_Button)
            End Sub)
        Assert.Empty(Boxes)
        Dim a As Integer = Addr(11, EE_Off_DMR_TX_ContactList)
        ' The expected bytes fit one bit per contact slot: slot 1 gives bit 1 of byte 0 (2), and
        ' slot 19 gives bit 3 of byte 2 (8). The last three bytes stay 0.
        Assert.Equal(New Byte() {2, 0, 8, 0, 0, 0}, New Byte() {Image(a), Image(a + 1), Image(a + 2), Image(a + 3), Image(a + 4), Image(a + 5)})
        Assert.Equal(New Boolean() {True, False, True}, Ticked)
    End Sub

    '--- the RX group list of a DMR channel, closed by a click on another channel: the group
    '--- ticked, and every Individual contact (type 2) always in
    <Fact>
    Public Sub RxGroupListIsSavedWhenAnotherChannelIsClicked()
        Dim Image() As Byte = Nothing
        Dim Shown As String = Nothing
        Dim Ticked As Boolean
        Dim Boxes = Answering(DialogResult.OK,
            Sub()
                OpenDefault(LANRERO477DMR)
                SetContacts()
                SelectChannel(12)
                ChangeType(2)
                TypeEnter(Frm.rtbRxFreq, "446.3")
                ' The RX list uses the same contact check boxes as the TX list. It is left open
                ' here and closed by the click on channel 0.
                Handler("cmdDMR_RX_Contacts_Click", Frm.cmdDMR_RX_Contacts)
                Frm.chkDMR_P1Contact_5.Checked = True
                SelectChannel(0)
                Image = SaveAndReopen()
                SelectChannel(12)
                ' The button caption is read before the list is opened again.
                Shown = Frm.cmdDMR_RX_Contacts.Text
                Handler("cmdDMR_RX_Contacts_Click", Frm.cmdDMR_RX_Contacts)
                Ticked = Frm.chkDMR_P1Contact_5.Checked
                ' The TX list's OK handler also closes the RX list.
                Handler("cmdDMR_TX_ContListOK_Button_Click", Frm.cmdDMR_TX_ContListOK_Button)
            End Sub)
        Assert.Empty(Boxes)
        Dim a As Integer = Addr(12, EE_Off_DMR_RX_ContactList)
        ' &H12 is slot 4 (group 5, ticked, &H10) plus slot 1 (Individual Bob, &H02). Byte 2 holds
        ' 8 for Individual Ann in slot 19, although neither individual was ticked.
        Assert.Equal(New Byte() {&H12, 0, 8, 0, 0, 0}, New Byte() {Image(a), Image(a + 1), Image(a + 2), Image(a + 3), Image(a + 4), Image(a + 5)})
        Assert.Equal("RX Group List", Shown)
        Assert.True(Ticked)
    End Sub

End Class
