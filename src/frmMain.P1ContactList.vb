' Two button handlers move data for the selected channel (indexed by chanselect) between
' RadioData.UserPrefs byte arrays and banks of checkboxes, one bit per checkbox. The analog
' handler packs ten checkbox states into two bytes of Off_AnaTX_CntlList, then switches back to
' the frequency panel and turns the menus on again. The DMR handler does the reverse. It unpacks
' six bytes of DMR_TX_Contacts into 48 checkboxes, enables each contact's panel from
' SetDMRContact, then brings the contact list panel forward and turns the File, Radio and Edit
' menus off. Both handlers swap panels the same way: BringToFront plus Enabled True on the panel
' being shown, and SendToBack plus Enabled False on the one being left.
Imports System.Windows.Forms.VisualStyles.VisualStyleElement.StartPanel

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Saves the analog control list for the current channel and closes its panel. Each byte is
    ''' reset to 0 first and then built with Or, so any bits left from an earlier save are dropped,
    ''' and ticking a box can never carry into a neighbouring bit. When Reading is True the GoTo
    ''' skips everything: nothing is stored, and the panels and menus keep their current state.
    ''' </summary>
    Private Sub cmdP1AnalogControlsListOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdP1AnalogControlsListOK.Click

        'If we are reading then bail
        If Reading = True Then GoTo BAIL

        'Clear array at beginning. then go 1 by 1 and add up the checkbox values to $FF or 255 max
        RadioData.UserPrefs.Off_AnaTX_CntlList(chanselect, 0) = 0

        'If checkbox is checked then add its value to total
        If chkP1AnalogControlName1.Checked = True Then RadioData.UserPrefs.Off_AnaTX_CntlList(chanselect, 0) = RadioData.UserPrefs.Off_AnaTX_CntlList(chanselect, 0) Or 1
        ' Checkboxes 2 through 8 set bits 1 through 7 of byte 0. For example, with boxes 1, 3 and
        ' 8 ticked the byte becomes 1 Or 4 Or 128 = 133. With all eight ticked it is 255, and with
        ' none ticked it stays 0.
        If chkP1AnalogControlName2.Checked = True Then RadioData.UserPrefs.Off_AnaTX_CntlList(chanselect, 0) = RadioData.UserPrefs.Off_AnaTX_CntlList(chanselect, 0) Or 2
        If chkP1AnalogControlName3.Checked = True Then RadioData.UserPrefs.Off_AnaTX_CntlList(chanselect, 0) = RadioData.UserPrefs.Off_AnaTX_CntlList(chanselect, 0) Or 4
        If chkP1AnalogControlName4.Checked = True Then RadioData.UserPrefs.Off_AnaTX_CntlList(chanselect, 0) = RadioData.UserPrefs.Off_AnaTX_CntlList(chanselect, 0) Or 8
        If chkP1AnalogControlName5.Checked = True Then RadioData.UserPrefs.Off_AnaTX_CntlList(chanselect, 0) = RadioData.UserPrefs.Off_AnaTX_CntlList(chanselect, 0) Or 16
        If chkP1AnalogControlName6.Checked = True Then RadioData.UserPrefs.Off_AnaTX_CntlList(chanselect, 0) = RadioData.UserPrefs.Off_AnaTX_CntlList(chanselect, 0) Or 32
        If chkP1AnalogControlName7.Checked = True Then RadioData.UserPrefs.Off_AnaTX_CntlList(chanselect, 0) = RadioData.UserPrefs.Off_AnaTX_CntlList(chanselect, 0) Or 64
        If chkP1AnalogControlName8.Checked = True Then RadioData.UserPrefs.Off_AnaTX_CntlList(chanselect, 0) = RadioData.UserPrefs.Off_AnaTX_CntlList(chanselect, 0) Or 128

        ' Byte 1 is cleared in its own step because it holds only checkboxes 9 and 10. After this
        ' block its value can only be 0 to 3, and bits 2 to 7 always end up 0.
        RadioData.UserPrefs.Off_AnaTX_CntlList(chanselect, 1) = 0

        ' Checkbox 9 sets bit 0 and checkbox 10 sets bit 1. With both ticked, byte 1 becomes 1 Or
        ' 2 = 3.
        If chkP1AnalogControlName9.Checked = True Then RadioData.UserPrefs.Off_AnaTX_CntlList(chanselect, 1) = RadioData.UserPrefs.Off_AnaTX_CntlList(chanselect, 1) Or 1
        If chkP1AnalogControlName10.Checked = True Then RadioData.UserPrefs.Off_AnaTX_CntlList(chanselect, 1) = RadioData.UserPrefs.Off_AnaTX_CntlList(chanselect, 1) Or 2

        ' From here on the frequency editing UI is restored. This undoes the kind of lockout the
        ' contact handler below applies when it opens its own panel.
        pnlChanFreqTable.Enabled = True
        _menuFile_0.Enabled = True
        ' The Radio menu is turned on only when the status label reads exactly "Connected". In any
        ' other case this line leaves the menu as it is; it does not disable it.
        If lblComStatus.Text = "Connected" Then _menuRadio_0.Enabled = True
        _menuEdit_0.Enabled = True


        ' The frequency panel is raised and enabled before the analog panel is lowered, so the
        ' stacking order ends with the frequency panel on top.
        pnlTX_RX_Freq.BringToFront()
        pnlTX_RX_Freq.Enabled = True

        ' The analog panel is disabled as well as sent back, so its controls accept no input while
        ' it sits behind the frequency panel.
        pnP1AnalogControlsList.SendToBack()
        pnP1AnalogControlsList.Enabled = False

' Target of the Reading guard. Jumping here skips both the byte writes and the panel and menu
' switch.
BAIL:

    End Sub

    ''' <summary>
    ''' Fills the TX contact list for the current channel. Slot n (0 to 47) reads byte n \ 8, bit n
    ''' Mod 8, of DMR_TX_Contacts(chanselect, ...). For example, slot 19 gives byte 2, bit 3, which
    ''' drives chkDMR_P1Contact_20. SetDMRContact(n) decides whether the slot's panel is enabled.
    ''' When it returns False, the checkbox is forced unchecked whatever the stored bit is. This
    ''' method only reads the bytes; it never writes them back.
    ''' </summary>
    Private Sub cmdDMR_P1Contacts_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDMR_TX_Contacts.Click

        ' Holds the SetDMRContact result for the current slot, so the panel line and the checkbox
        ' line of that slot use one value.
        Dim Boolvisible As Boolean

        ' This flag and the label are set on every opening of the list, before any SetDMRContact
        ' call below runs.
        ContactGroupOnly = False
        lblDMRContactList.Text = "P1 TX Contact List"

        ' Slots 0 to 7 come from byte 0, checkboxes 1 to 8.
        Boolvisible = SetDMRContact(0)
        pnlDMR_P1Contact_1.Enabled = Boolvisible
        ' The test is nonzero exactly when the bit is set. For example, if byte 0 holds 5 (binary
        ' 101), then 5 And 1 = 1 ticks checkbox 1, 5 And 2 = 0 leaves checkbox 2 clear, and 5 And
        ' 4 = 4 ticks checkbox 3.
        If Boolvisible = True Then chkDMR_P1Contact_1.Checked = IIf((RadioData.UserPrefs.DMR_TX_Contacts(chanselect, 0) And (2 ^ 0)), True, False) Else chkDMR_P1Contact_1.Checked = False
        Boolvisible = SetDMRContact(1)
        pnlDMR_P1Contact_2.Enabled = Boolvisible
        If Boolvisible = True Then chkDMR_P1Contact_2.Checked = IIf((RadioData.UserPrefs.DMR_TX_Contacts(chanselect, 0) And (2 ^ 1)), True, False) Else chkDMR_P1Contact_2.Checked = False
        Boolvisible = SetDMRContact(2)
        pnlDMR_P1Contact_3.Enabled = Boolvisible
        If Boolvisible = True Then chkDMR_P1Contact_3.Checked = IIf((RadioData.UserPrefs.DMR_TX_Contacts(chanselect, 0) And (2 ^ 2)), True, False) Else chkDMR_P1Contact_3.Checked = False
        Boolvisible = SetDMRContact(3)
        pnlDMR_P1Contact_4.Enabled = Boolvisible
        If Boolvisible = True Then chkDMR_P1Contact_4.Checked = IIf((RadioData.UserPrefs.DMR_TX_Contacts(chanselect, 0) And (2 ^ 3)), True, False) Else chkDMR_P1Contact_4.Checked = False
        Boolvisible = SetDMRContact(4)
        pnlDMR_P1Contact_5.Enabled = Boolvisible
        If Boolvisible = True Then chkDMR_P1Contact_5.Checked = IIf((RadioData.UserPrefs.DMR_TX_Contacts(chanselect, 0) And (2 ^ 4)), True, False) Else chkDMR_P1Contact_5.Checked = False
        Boolvisible = SetDMRContact(5)
        pnlDMR_P1Contact_6.Enabled = Boolvisible
        If Boolvisible = True Then chkDMR_P1Contact_6.Checked = IIf((RadioData.UserPrefs.DMR_TX_Contacts(chanselect, 0) And (2 ^ 5)), True, False) Else chkDMR_P1Contact_6.Checked = False
        Boolvisible = SetDMRContact(6)
        pnlDMR_P1Contact_7.Enabled = Boolvisible
        If Boolvisible = True Then chkDMR_P1Contact_7.Checked = IIf((RadioData.UserPrefs.DMR_TX_Contacts(chanselect, 0) And (2 ^ 6)), True, False) Else chkDMR_P1Contact_7.Checked = False
        Boolvisible = SetDMRContact(7)
        pnlDMR_P1Contact_8.Enabled = Boolvisible
        If Boolvisible = True Then chkDMR_P1Contact_8.Checked = IIf((RadioData.UserPrefs.DMR_TX_Contacts(chanselect, 0) And (2 ^ 7)), True, False) Else chkDMR_P1Contact_8.Checked = False

        ' Slots 8 to 15 come from byte 1, bits 0 to 7, which drive checkboxes 9 to 16.
        Boolvisible = SetDMRContact(8)
        pnlDMR_P1Contact_9.Enabled = Boolvisible
        ' For example, if byte 1 holds 130 (128 + 2), checkboxes 10 and 16 are ticked among slots
        ' 8 to 15, provided their SetDMRContact calls return True.
        If Boolvisible = True Then chkDMR_P1Contact_9.Checked = IIf((RadioData.UserPrefs.DMR_TX_Contacts(chanselect, 1) And (2 ^ 0)), True, False) Else chkDMR_P1Contact_9.Checked = False
        Boolvisible = SetDMRContact(9)
        pnlDMR_P1Contact_10.Enabled = Boolvisible
        If Boolvisible = True Then chkDMR_P1Contact_10.Checked = IIf((RadioData.UserPrefs.DMR_TX_Contacts(chanselect, 1) And (2 ^ 1)), True, False) Else chkDMR_P1Contact_10.Checked = False
        Boolvisible = SetDMRContact(10)
        pnlDMR_P1Contact_11.Enabled = Boolvisible
        If Boolvisible = True Then chkDMR_P1Contact_11.Checked = IIf((RadioData.UserPrefs.DMR_TX_Contacts(chanselect, 1) And (2 ^ 2)), True, False) Else chkDMR_P1Contact_11.Checked = False
        Boolvisible = SetDMRContact(11)
        pnlDMR_P1Contact_12.Enabled = Boolvisible
        If Boolvisible = True Then chkDMR_P1Contact_12.Checked = IIf((RadioData.UserPrefs.DMR_TX_Contacts(chanselect, 1) And (2 ^ 3)), True, False) Else chkDMR_P1Contact_12.Checked = False
        Boolvisible = SetDMRContact(12)
        pnlDMR_P1Contact_13.Enabled = Boolvisible
        If Boolvisible = True Then chkDMR_P1Contact_13.Checked = IIf((RadioData.UserPrefs.DMR_TX_Contacts(chanselect, 1) And (2 ^ 4)), True, False) Else chkDMR_P1Contact_13.Checked = False
        Boolvisible = SetDMRContact(13)
        pnlDMR_P1Contact_14.Enabled = Boolvisible
        If Boolvisible = True Then chkDMR_P1Contact_14.Checked = IIf((RadioData.UserPrefs.DMR_TX_Contacts(chanselect, 1) And (2 ^ 5)), True, False) Else chkDMR_P1Contact_14.Checked = False
        Boolvisible = SetDMRContact(14)
        pnlDMR_P1Contact_15.Enabled = Boolvisible
        If Boolvisible = True Then chkDMR_P1Contact_15.Checked = IIf((RadioData.UserPrefs.DMR_TX_Contacts(chanselect, 1) And (2 ^ 6)), True, False) Else chkDMR_P1Contact_15.Checked = False
        Boolvisible = SetDMRContact(15)
        pnlDMR_P1Contact_16.Enabled = Boolvisible
        If Boolvisible = True Then chkDMR_P1Contact_16.Checked = IIf((RadioData.UserPrefs.DMR_TX_Contacts(chanselect, 1) And (2 ^ 7)), True, False) Else chkDMR_P1Contact_16.Checked = False


        ' Slots 16 to 23 come from byte 2, bits 0 to 7, which drive checkboxes 17 to 24.
        Boolvisible = SetDMRContact(16)
        pnlDMR_P1Contact_17.Enabled = Boolvisible
        If Boolvisible = True Then chkDMR_P1Contact_17.Checked = IIf((RadioData.UserPrefs.DMR_TX_Contacts(chanselect, 2) And (2 ^ 0)), True, False) Else chkDMR_P1Contact_17.Checked = False
        Boolvisible = SetDMRContact(17)
        pnlDMR_P1Contact_18.Enabled = Boolvisible
        If Boolvisible = True Then chkDMR_P1Contact_18.Checked = IIf((RadioData.UserPrefs.DMR_TX_Contacts(chanselect, 2) And (2 ^ 1)), True, False) Else chkDMR_P1Contact_18.Checked = False
        Boolvisible = SetDMRContact(18)
        pnlDMR_P1Contact_19.Enabled = Boolvisible
        If Boolvisible = True Then chkDMR_P1Contact_19.Checked = IIf((RadioData.UserPrefs.DMR_TX_Contacts(chanselect, 2) And (2 ^ 2)), True, False) Else chkDMR_P1Contact_19.Checked = False
        ' For slot 19 the result is not kept in Boolvisible. SetDMRContact(19) is called again on
        ' the next line to decide the checkbox.
        pnlDMR_P1Contact_20.Enabled = SetDMRContact(19)
        If SetDMRContact(19) = True Then chkDMR_P1Contact_20.Checked = IIf((RadioData.UserPrefs.DMR_TX_Contacts(chanselect, 2) And (2 ^ 3)), True, False) Else chkDMR_P1Contact_20.Checked = False
        Boolvisible = SetDMRContact(20)
        pnlDMR_P1Contact_21.Enabled = Boolvisible
        If Boolvisible = True Then chkDMR_P1Contact_21.Checked = IIf((RadioData.UserPrefs.DMR_TX_Contacts(chanselect, 2) And (2 ^ 4)), True, False) Else chkDMR_P1Contact_21.Checked = False
        Boolvisible = SetDMRContact(21)
        pnlDMR_P1Contact_22.Enabled = Boolvisible
        If Boolvisible = True Then chkDMR_P1Contact_22.Checked = IIf((RadioData.UserPrefs.DMR_TX_Contacts(chanselect, 2) And (2 ^ 5)), True, False) Else chkDMR_P1Contact_22.Checked = False
        Boolvisible = SetDMRContact(22)
        pnlDMR_P1Contact_23.Enabled = Boolvisible
        If Boolvisible = True Then chkDMR_P1Contact_23.Checked = IIf((RadioData.UserPrefs.DMR_TX_Contacts(chanselect, 2) And (2 ^ 6)), True, False) Else chkDMR_P1Contact_23.Checked = False
        Boolvisible = SetDMRContact(23)
        pnlDMR_P1Contact_24.Enabled = Boolvisible
        If Boolvisible = True Then chkDMR_P1Contact_24.Checked = IIf((RadioData.UserPrefs.DMR_TX_Contacts(chanselect, 2) And (2 ^ 7)), True, False) Else chkDMR_P1Contact_24.Checked = False


        ' Slots 24 to 31 come from byte 3, bits 0 to 7, which drive checkboxes 25 to 32.
        Boolvisible = SetDMRContact(24)
        pnlDMR_P1Contact_25.Enabled = Boolvisible
        If Boolvisible = True Then chkDMR_P1Contact_25.Checked = IIf((RadioData.UserPrefs.DMR_TX_Contacts(chanselect, 3) And (2 ^ 0)), True, False) Else chkDMR_P1Contact_25.Checked = False
        Boolvisible = SetDMRContact(25)
        pnlDMR_P1Contact_26.Enabled = Boolvisible
        If Boolvisible = True Then chkDMR_P1Contact_26.Checked = IIf((RadioData.UserPrefs.DMR_TX_Contacts(chanselect, 3) And (2 ^ 1)), True, False) Else chkDMR_P1Contact_26.Checked = False
        Boolvisible = SetDMRContact(26)
        pnlDMR_P1Contact_27.Enabled = Boolvisible
        If Boolvisible = True Then chkDMR_P1Contact_27.Checked = IIf((RadioData.UserPrefs.DMR_TX_Contacts(chanselect, 3) And (2 ^ 2)), True, False) Else chkDMR_P1Contact_27.Checked = False
        Boolvisible = SetDMRContact(27)
        pnlDMR_P1Contact_28.Enabled = Boolvisible
        If Boolvisible = True Then chkDMR_P1Contact_28.Checked = IIf((RadioData.UserPrefs.DMR_TX_Contacts(chanselect, 3) And (2 ^ 3)), True, False) Else chkDMR_P1Contact_28.Checked = False
        Boolvisible = SetDMRContact(28)
        pnlDMR_P1Contact_29.Enabled = Boolvisible
        If Boolvisible = True Then chkDMR_P1Contact_29.Checked = IIf((RadioData.UserPrefs.DMR_TX_Contacts(chanselect, 3) And (2 ^ 4)), True, False) Else chkDMR_P1Contact_29.Checked = False
        Boolvisible = SetDMRContact(29)
        pnlDMR_P1Contact_30.Enabled = Boolvisible
        If Boolvisible = True Then chkDMR_P1Contact_30.Checked = IIf((RadioData.UserPrefs.DMR_TX_Contacts(chanselect, 3) And (2 ^ 5)), True, False) Else chkDMR_P1Contact_30.Checked = False
        Boolvisible = SetDMRContact(30)
        pnlDMR_P1Contact_31.Enabled = Boolvisible
        If Boolvisible = True Then chkDMR_P1Contact_31.Checked = IIf((RadioData.UserPrefs.DMR_TX_Contacts(chanselect, 3) And (2 ^ 6)), True, False) Else chkDMR_P1Contact_31.Checked = False
        Boolvisible = SetDMRContact(31)
        pnlDMR_P1Contact_32.Enabled = Boolvisible
        If Boolvisible = True Then chkDMR_P1Contact_32.Checked = IIf((RadioData.UserPrefs.DMR_TX_Contacts(chanselect, 3) And (2 ^ 7)), True, False) Else chkDMR_P1Contact_32.Checked = False


        ' Slots 32 to 39 come from byte 4, bits 0 to 7, which drive checkboxes 33 to 40.
        Boolvisible = SetDMRContact(32)
        pnlDMR_P1Contact_33.Enabled = Boolvisible
        If Boolvisible = True Then chkDMR_P1Contact_33.Checked = IIf((RadioData.UserPrefs.DMR_TX_Contacts(chanselect, 4) And (2 ^ 0)), True, False) Else chkDMR_P1Contact_33.Checked = False
        Boolvisible = SetDMRContact(33)
        pnlDMR_P1Contact_34.Enabled = Boolvisible
        If Boolvisible = True Then chkDMR_P1Contact_34.Checked = IIf((RadioData.UserPrefs.DMR_TX_Contacts(chanselect, 4) And (2 ^ 1)), True, False) Else chkDMR_P1Contact_34.Checked = False
        Boolvisible = SetDMRContact(34)
        pnlDMR_P1Contact_35.Enabled = Boolvisible
        If Boolvisible = True Then chkDMR_P1Contact_35.Checked = IIf((RadioData.UserPrefs.DMR_TX_Contacts(chanselect, 4) And (2 ^ 2)), True, False) Else chkDMR_P1Contact_35.Checked = False
        Boolvisible = SetDMRContact(35)
        pnlDMR_P1Contact_36.Enabled = Boolvisible
        If Boolvisible = True Then chkDMR_P1Contact_36.Checked = IIf((RadioData.UserPrefs.DMR_TX_Contacts(chanselect, 4) And (2 ^ 3)), True, False) Else chkDMR_P1Contact_36.Checked = False
        Boolvisible = SetDMRContact(36)
        pnlDMR_P1Contact_37.Enabled = Boolvisible
        If Boolvisible = True Then chkDMR_P1Contact_37.Checked = IIf((RadioData.UserPrefs.DMR_TX_Contacts(chanselect, 4) And (2 ^ 4)), True, False) Else chkDMR_P1Contact_37.Checked = False
        Boolvisible = SetDMRContact(37)
        pnlDMR_P1Contact_38.Enabled = Boolvisible
        If Boolvisible = True Then chkDMR_P1Contact_38.Checked = IIf((RadioData.UserPrefs.DMR_TX_Contacts(chanselect, 4) And (2 ^ 5)), True, False) Else chkDMR_P1Contact_38.Checked = False
        Boolvisible = SetDMRContact(38)
        pnlDMR_P1Contact_39.Enabled = Boolvisible
        If Boolvisible = True Then chkDMR_P1Contact_39.Checked = IIf((RadioData.UserPrefs.DMR_TX_Contacts(chanselect, 4) And (2 ^ 6)), True, False) Else chkDMR_P1Contact_39.Checked = False
        Boolvisible = SetDMRContact(39)
        pnlDMR_P1Contact_40.Enabled = Boolvisible
        If Boolvisible = True Then chkDMR_P1Contact_40.Checked = IIf((RadioData.UserPrefs.DMR_TX_Contacts(chanselect, 4) And (2 ^ 7)), True, False) Else chkDMR_P1Contact_40.Checked = False


        ' Slots 40 to 47 come from byte 5, the last byte read here, and drive checkboxes 41 to 48.
        ' This makes 48 slots in all from bytes 0 to 5.
        Boolvisible = SetDMRContact(40)
        pnlDMR_P1Contact_41.Enabled = Boolvisible
        If Boolvisible = True Then chkDMR_P1Contact_41.Checked = IIf((RadioData.UserPrefs.DMR_TX_Contacts(chanselect, 5) And (2 ^ 0)), True, False) Else chkDMR_P1Contact_41.Checked = False
        Boolvisible = SetDMRContact(41)
        pnlDMR_P1Contact_42.Enabled = Boolvisible
        If Boolvisible = True Then chkDMR_P1Contact_42.Checked = IIf((RadioData.UserPrefs.DMR_TX_Contacts(chanselect, 5) And (2 ^ 1)), True, False) Else chkDMR_P1Contact_42.Checked = False
        Boolvisible = SetDMRContact(42)
        pnlDMR_P1Contact_43.Enabled = Boolvisible
        If Boolvisible = True Then chkDMR_P1Contact_43.Checked = IIf((RadioData.UserPrefs.DMR_TX_Contacts(chanselect, 5) And (2 ^ 2)), True, False) Else chkDMR_P1Contact_43.Checked = False
        Boolvisible = SetDMRContact(43)
        pnlDMR_P1Contact_44.Enabled = Boolvisible
        If Boolvisible = True Then chkDMR_P1Contact_44.Checked = IIf((RadioData.UserPrefs.DMR_TX_Contacts(chanselect, 5) And (2 ^ 3)), True, False) Else chkDMR_P1Contact_44.Checked = False
        Boolvisible = SetDMRContact(44)
        pnlDMR_P1Contact_45.Enabled = Boolvisible
        If Boolvisible = True Then chkDMR_P1Contact_45.Checked = IIf((RadioData.UserPrefs.DMR_TX_Contacts(chanselect, 5) And (2 ^ 4)), True, False) Else chkDMR_P1Contact_45.Checked = False
        Boolvisible = SetDMRContact(45)
        pnlDMR_P1Contact_46.Enabled = Boolvisible
        If Boolvisible = True Then chkDMR_P1Contact_46.Checked = IIf((RadioData.UserPrefs.DMR_TX_Contacts(chanselect, 5) And (2 ^ 5)), True, False) Else chkDMR_P1Contact_46.Checked = False
        Boolvisible = SetDMRContact(46)
        pnlDMR_P1Contact_47.Enabled = Boolvisible
        If Boolvisible = True Then chkDMR_P1Contact_47.Checked = IIf((RadioData.UserPrefs.DMR_TX_Contacts(chanselect, 5) And (2 ^ 6)), True, False) Else chkDMR_P1Contact_47.Checked = False
        Boolvisible = SetDMRContact(47)
        pnlDMR_P1Contact_48.Enabled = Boolvisible
        If Boolvisible = True Then chkDMR_P1Contact_48.Checked = IIf((RadioData.UserPrefs.DMR_TX_Contacts(chanselect, 5) And (2 ^ 7)), True, False) Else chkDMR_P1Contact_48.Checked = False

        ' The menus are switched off while the contact list is shown. Radio is turned off here
        ' regardless of connection state, whereas the analog OK handler turns it back on only when
        ' the label reads "Connected".
        _menuFile_0.Enabled = False
        _menuRadio_0.Enabled = False
        _menuEdit_0.Enabled = False

        ' The contact list panel is raised and enabled before the frequency panel is lowered and
        ' disabled, the same swap order the analog handler uses in reverse.
        pnlDMR_TX_ContactList.BringToFront()
        pnlDMR_TX_ContactList.Enabled = True

        ' Disabling the frequency panel keeps its controls from taking input while the contact
        ' list covers it.
        pnlTX_RX_Freq.SendToBack()
        pnlTX_RX_Freq.Enabled = False

        ' Active_Form receives the panel's Name string. It is set last, after the panel swap is
        ' complete.
        Active_Form = pnlDMR_TX_ContactList.Name

    End Sub


End Class
