Option Explicit On
Imports System.Threading.Thread
Imports System.Windows.Forms

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "Software Programming | Frequencies | CSV | XLSX"

    ''' <summary>
    ''' Fills the 48-slot receive group list for channel chanselect. Slot k (0 to 47) is bit k Mod 8
    ''' of byte k \ 8 in DMR_RX_Contacts(chanselect, ...), so the six bytes at indexes 0 to 5 hold
    ''' all 48 flags. For example, slot 20 (chkDMR_P1Contact_21) reads byte 2 with mask &amp;H10,
    ''' because 20 \ 8 = 2 and 2 ^ (20 Mod 8) = 16. chanselect must be a valid first index of
    ''' DMR_RX_Contacts, or every lookup below throws.
    ''' </summary>
    Private Sub cmdDMR_RX_Contacts_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDMR_RX_Contacts.Click
        ' Reused by all 48 slots, so it only ever holds the latest SetDMRContact result. Each
        ' panel and checkbox pair must read it straight after its own call, before the next call
        ' overwrites it.
        Dim success As Boolean
        ' Set before any SetDMRContact call, so every one of the 48 calls sees ContactGroupOnly as
        ' True.
        ContactGroupOnly = True
        ' The label is the only thing that marks the panel shown below as the receive group list.
        lblDMRContactList.Text = "RX Group List"
        ' SetDMRContact takes the zero-based slot, while the control names count from 1. Argument
        ' n therefore pairs with pnlDMR_P1Contact_(n + 1) and chkDMR_P1Contact_(n + 1). This
        ' handler only reads DMR_RX_Contacts and never writes a bit back.
        success = SetDMRContact(0)
        ' The panel is enabled only when SetDMRContact returns True. The stored bit is read only
        ' in that case.
        pnlDMR_P1Contact_1.Enabled = success
        If success Then
            ' A nonzero And result converts to True and zero to False. IIf evaluates both
            ' branches, which is harmless here because both are constants.
            chkDMR_P1Contact_1.Checked = IIf(Types.RadioData.UserPrefs.DMR_RX_Contacts(chanselect, 0) And &H1, True, False)
        Else
            ' A slot is forced unticked when SetDMRContact returns False. This keeps a tick left
            ' over from a previously shown channel from staying on a disabled slot.
            chkDMR_P1Contact_1.Checked = False
        End If
        ' Every block below repeats the same steps in the same order: call SetDMRContact, set the
        ' slot panel's Enabled from the result, then read the stored bit or clear the tick.
        success = SetDMRContact(1)
        ' Enabled is set before Checked on every slot. Checked can still be changed on a checkbox
        ' inside a disabled panel, so the False branch below still clears it.
        pnlDMR_P1Contact_2.Enabled = success
        If success Then
            ' Setting Checked raises CheckedChanged only when the value actually changes. Any
            ' handlers on these checkboxes therefore run while this list loads.
            chkDMR_P1Contact_2.Checked = IIf(Types.RadioData.UserPrefs.DMR_RX_Contacts(chanselect, 0) And &H2, True, False)
        Else
            chkDMR_P1Contact_2.Checked = False
        End If
        success = SetDMRContact(2)
        pnlDMR_P1Contact_3.Enabled = success
        If success Then
            ' With a stored byte 0 of &H05, slots 1 and 3 end up ticked and slot 2 does not. &H05
            ' And &H1 = 1 and &H05 And &H4 = 4 are nonzero, while &H05 And &H2 = 0.
            chkDMR_P1Contact_3.Checked = IIf(Types.RadioData.UserPrefs.DMR_RX_Contacts(chanselect, 0) And &H4, True, False)
        Else
            chkDMR_P1Contact_3.Checked = False
        End If
        success = SetDMRContact(3)
        pnlDMR_P1Contact_4.Enabled = success
        If success Then
            chkDMR_P1Contact_4.Checked = IIf(Types.RadioData.UserPrefs.DMR_RX_Contacts(chanselect, 0) And &H8, True, False)
        Else
            chkDMR_P1Contact_4.Checked = False
        End If
        success = SetDMRContact(4)
        pnlDMR_P1Contact_5.Enabled = success
        If success Then
            chkDMR_P1Contact_5.Checked = IIf(Types.RadioData.UserPrefs.DMR_RX_Contacts(chanselect, 0) And &H10, True, False)
        Else
            chkDMR_P1Contact_5.Checked = False
        End If
        success = SetDMRContact(5)
        pnlDMR_P1Contact_6.Enabled = success
        If success Then
            chkDMR_P1Contact_6.Checked = IIf(Types.RadioData.UserPrefs.DMR_RX_Contacts(chanselect, 0) And &H20, True, False)
        Else
            chkDMR_P1Contact_6.Checked = False
        End If
        success = SetDMRContact(6)
        pnlDMR_P1Contact_7.Enabled = success
        If success Then
            chkDMR_P1Contact_7.Checked = IIf(Types.RadioData.UserPrefs.DMR_RX_Contacts(chanselect, 0) And &H40, True, False)
        Else
            chkDMR_P1Contact_7.Checked = False
        End If
        success = SetDMRContact(7)
        pnlDMR_P1Contact_8.Enabled = success
        If success Then
            ' Mask &H80 is the top bit of byte 0, since 2 ^ (7 Mod 8) = 128. A byte 0 of &HFF
            ' ticks every slot from 1 to 8 whose SetDMRContact call returned True.
            chkDMR_P1Contact_8.Checked = IIf(Types.RadioData.UserPrefs.DMR_RX_Contacts(chanselect, 0) And &H80, True, False)
        Else
            chkDMR_P1Contact_8.Checked = False
        End If
        success = SetDMRContact(8)
        pnlDMR_P1Contact_9.Enabled = success
        If success Then
            ' From the ninth slot on, the byte index moves to 1 and the mask starts again at &H1.
            ' Every group of eight slots repeats this pattern, so a checkbox's byte must change
            ' together with its mask.
            chkDMR_P1Contact_9.Checked = IIf(Types.RadioData.UserPrefs.DMR_RX_Contacts(chanselect, 1) And &H1, True, False)
        Else
            chkDMR_P1Contact_9.Checked = False
        End If
        success = SetDMRContact(9)
        pnlDMR_P1Contact_10.Enabled = success
        If success Then
            ' Zero-based slot 9 gives 9 \ 8 = 1 and 2 ^ (9 Mod 8) = 2, hence byte 1 with mask &H2.
            chkDMR_P1Contact_10.Checked = IIf(Types.RadioData.UserPrefs.DMR_RX_Contacts(chanselect, 1) And &H2, True, False)
        Else
            chkDMR_P1Contact_10.Checked = False
        End If
        success = SetDMRContact(10)
        pnlDMR_P1Contact_11.Enabled = success
        If success Then
            chkDMR_P1Contact_11.Checked = IIf(Types.RadioData.UserPrefs.DMR_RX_Contacts(chanselect, 1) And &H4, True, False)
        Else
            chkDMR_P1Contact_11.Checked = False
        End If
        success = SetDMRContact(11)
        pnlDMR_P1Contact_12.Enabled = success
        If success Then
            chkDMR_P1Contact_12.Checked = IIf(Types.RadioData.UserPrefs.DMR_RX_Contacts(chanselect, 1) And &H8, True, False)
        Else
            chkDMR_P1Contact_12.Checked = False
        End If
        success = SetDMRContact(12)
        pnlDMR_P1Contact_13.Enabled = success
        If success Then
            chkDMR_P1Contact_13.Checked = IIf(Types.RadioData.UserPrefs.DMR_RX_Contacts(chanselect, 1) And &H10, True, False)
        Else
            chkDMR_P1Contact_13.Checked = False
        End If
        success = SetDMRContact(13)
        pnlDMR_P1Contact_14.Enabled = success
        If success Then
            chkDMR_P1Contact_14.Checked = IIf(Types.RadioData.UserPrefs.DMR_RX_Contacts(chanselect, 1) And &H20, True, False)
        Else
            chkDMR_P1Contact_14.Checked = False
        End If
        success = SetDMRContact(14)
        pnlDMR_P1Contact_15.Enabled = success
        If success Then
            chkDMR_P1Contact_15.Checked = IIf(Types.RadioData.UserPrefs.DMR_RX_Contacts(chanselect, 1) And &H40, True, False)
        Else
            chkDMR_P1Contact_15.Checked = False
        End If
        success = SetDMRContact(15)
        pnlDMR_P1Contact_16.Enabled = success
        If success Then
            ' Zero-based slot 15 gives 15 \ 8 = 1 and 2 ^ (15 Mod 8) = 128, so byte 1 ends with
            ' mask &H80.
            chkDMR_P1Contact_16.Checked = IIf(Types.RadioData.UserPrefs.DMR_RX_Contacts(chanselect, 1) And &H80, True, False)
        Else
            chkDMR_P1Contact_16.Checked = False
        End If
        success = SetDMRContact(16)
        pnlDMR_P1Contact_17.Enabled = success
        If success Then
            ' Byte 2 holds slots 17 to 24. Zero-based slot 16 gives 16 \ 8 = 2 and 2 ^ 0 = 1, so
            ' the mask restarts at &H1.
            chkDMR_P1Contact_17.Checked = IIf(Types.RadioData.UserPrefs.DMR_RX_Contacts(chanselect, 2) And &H1, True, False)
        Else
            chkDMR_P1Contact_17.Checked = False
        End If
        success = SetDMRContact(17)
        pnlDMR_P1Contact_18.Enabled = success
        If success Then
            chkDMR_P1Contact_18.Checked = IIf(Types.RadioData.UserPrefs.DMR_RX_Contacts(chanselect, 2) And &H2, True, False)
        Else
            chkDMR_P1Contact_18.Checked = False
        End If
        success = SetDMRContact(18)
        pnlDMR_P1Contact_19.Enabled = success
        If success Then
            chkDMR_P1Contact_19.Checked = IIf(Types.RadioData.UserPrefs.DMR_RX_Contacts(chanselect, 2) And &H4, True, False)
        Else
            chkDMR_P1Contact_19.Checked = False
        End If
        success = SetDMRContact(19)
        pnlDMR_P1Contact_20.Enabled = success
        If success Then
            chkDMR_P1Contact_20.Checked = IIf(Types.RadioData.UserPrefs.DMR_RX_Contacts(chanselect, 2) And &H8, True, False)
        Else
            chkDMR_P1Contact_20.Checked = False
        End If
        success = SetDMRContact(20)
        pnlDMR_P1Contact_21.Enabled = success
        If success Then
            chkDMR_P1Contact_21.Checked = IIf(Types.RadioData.UserPrefs.DMR_RX_Contacts(chanselect, 2) And &H10, True, False)
        Else
            chkDMR_P1Contact_21.Checked = False
        End If
        success = SetDMRContact(21)
        pnlDMR_P1Contact_22.Enabled = success
        If success Then
            chkDMR_P1Contact_22.Checked = IIf(Types.RadioData.UserPrefs.DMR_RX_Contacts(chanselect, 2) And &H20, True, False)
        Else
            chkDMR_P1Contact_22.Checked = False
        End If
        success = SetDMRContact(22)
        pnlDMR_P1Contact_23.Enabled = success
        If success Then
            chkDMR_P1Contact_23.Checked = IIf(Types.RadioData.UserPrefs.DMR_RX_Contacts(chanselect, 2) And &H40, True, False)
        Else
            chkDMR_P1Contact_23.Checked = False
        End If
        success = SetDMRContact(23)
        pnlDMR_P1Contact_24.Enabled = success
        If success Then
            chkDMR_P1Contact_24.Checked = IIf(Types.RadioData.UserPrefs.DMR_RX_Contacts(chanselect, 2) And &H80, True, False)
        Else
            chkDMR_P1Contact_24.Checked = False
        End If
        success = SetDMRContact(24)
        pnlDMR_P1Contact_25.Enabled = success
        If success Then
            ' Byte 3 holds slots 25 to 32, again starting from mask &H1.
            chkDMR_P1Contact_25.Checked = IIf(Types.RadioData.UserPrefs.DMR_RX_Contacts(chanselect, 3) And &H1, True, False)
        Else
            chkDMR_P1Contact_25.Checked = False
        End If
        success = SetDMRContact(25)
        pnlDMR_P1Contact_26.Enabled = success
        If success Then
            chkDMR_P1Contact_26.Checked = IIf(Types.RadioData.UserPrefs.DMR_RX_Contacts(chanselect, 3) And &H2, True, False)
        Else
            chkDMR_P1Contact_26.Checked = False
        End If
        success = SetDMRContact(26)
        pnlDMR_P1Contact_27.Enabled = success
        If success Then
            chkDMR_P1Contact_27.Checked = IIf(Types.RadioData.UserPrefs.DMR_RX_Contacts(chanselect, 3) And &H4, True, False)
        Else
            chkDMR_P1Contact_27.Checked = False
        End If
        success = SetDMRContact(27)
        pnlDMR_P1Contact_28.Enabled = success
        If success Then
            ' Zero-based slot 27 gives 27 \ 8 = 3 and 2 ^ (27 Mod 8) = 8, hence byte 3 with mask
            ' &H8.
            chkDMR_P1Contact_28.Checked = IIf(Types.RadioData.UserPrefs.DMR_RX_Contacts(chanselect, 3) And &H8, True, False)
        Else
            chkDMR_P1Contact_28.Checked = False
        End If
        success = SetDMRContact(28)
        pnlDMR_P1Contact_29.Enabled = success
        If success Then
            chkDMR_P1Contact_29.Checked = IIf(Types.RadioData.UserPrefs.DMR_RX_Contacts(chanselect, 3) And &H10, True, False)
        Else
            chkDMR_P1Contact_29.Checked = False
        End If
        success = SetDMRContact(29)
        pnlDMR_P1Contact_30.Enabled = success
        If success Then
            chkDMR_P1Contact_30.Checked = IIf(Types.RadioData.UserPrefs.DMR_RX_Contacts(chanselect, 3) And &H20, True, False)
        Else
            chkDMR_P1Contact_30.Checked = False
        End If
        success = SetDMRContact(30)
        pnlDMR_P1Contact_31.Enabled = success
        If success Then
            chkDMR_P1Contact_31.Checked = IIf(Types.RadioData.UserPrefs.DMR_RX_Contacts(chanselect, 3) And &H40, True, False)
        Else
            chkDMR_P1Contact_31.Checked = False
        End If
        success = SetDMRContact(31)
        pnlDMR_P1Contact_32.Enabled = success
        If success Then
            chkDMR_P1Contact_32.Checked = IIf(Types.RadioData.UserPrefs.DMR_RX_Contacts(chanselect, 3) And &H80, True, False)
        Else
            chkDMR_P1Contact_32.Checked = False
        End If
        success = SetDMRContact(32)
        pnlDMR_P1Contact_33.Enabled = success
        If success Then
            ' Byte 4 holds slots 33 to 40.
            chkDMR_P1Contact_33.Checked = IIf(Types.RadioData.UserPrefs.DMR_RX_Contacts(chanselect, 4) And &H1, True, False)
        Else
            chkDMR_P1Contact_33.Checked = False
        End If
        success = SetDMRContact(33)
        pnlDMR_P1Contact_34.Enabled = success
        If success Then
            chkDMR_P1Contact_34.Checked = IIf(Types.RadioData.UserPrefs.DMR_RX_Contacts(chanselect, 4) And &H2, True, False)
        Else
            chkDMR_P1Contact_34.Checked = False
        End If
        success = SetDMRContact(34)
        pnlDMR_P1Contact_35.Enabled = success
        If success Then
            chkDMR_P1Contact_35.Checked = IIf(Types.RadioData.UserPrefs.DMR_RX_Contacts(chanselect, 4) And &H4, True, False)
        Else
            chkDMR_P1Contact_35.Checked = False
        End If
        success = SetDMRContact(35)
        pnlDMR_P1Contact_36.Enabled = success
        If success Then
            chkDMR_P1Contact_36.Checked = IIf(Types.RadioData.UserPrefs.DMR_RX_Contacts(chanselect, 4) And &H8, True, False)
        Else
            chkDMR_P1Contact_36.Checked = False
        End If
        success = SetDMRContact(36)
        pnlDMR_P1Contact_37.Enabled = success
        If success Then
            chkDMR_P1Contact_37.Checked = IIf(Types.RadioData.UserPrefs.DMR_RX_Contacts(chanselect, 4) And &H10, True, False)
        Else
            chkDMR_P1Contact_37.Checked = False
        End If
        success = SetDMRContact(37)
        pnlDMR_P1Contact_38.Enabled = success
        If success Then
            ' Zero-based slot 37 gives 37 \ 8 = 4 and 2 ^ (37 Mod 8) = 32, hence byte 4 with mask
            ' &H20.
            chkDMR_P1Contact_38.Checked = IIf(Types.RadioData.UserPrefs.DMR_RX_Contacts(chanselect, 4) And &H20, True, False)
        Else
            chkDMR_P1Contact_38.Checked = False
        End If
        success = SetDMRContact(38)
        pnlDMR_P1Contact_39.Enabled = success
        If success Then
            chkDMR_P1Contact_39.Checked = IIf(Types.RadioData.UserPrefs.DMR_RX_Contacts(chanselect, 4) And &H40, True, False)
        Else
            chkDMR_P1Contact_39.Checked = False
        End If
        success = SetDMRContact(39)
        pnlDMR_P1Contact_40.Enabled = success
        If success Then
            chkDMR_P1Contact_40.Checked = IIf(Types.RadioData.UserPrefs.DMR_RX_Contacts(chanselect, 4) And &H80, True, False)
        Else
            chkDMR_P1Contact_40.Checked = False
        End If
        success = SetDMRContact(40)
        pnlDMR_P1Contact_41.Enabled = success
        If success Then
            ' Byte 5 holds slots 41 to 48, the last of the six bytes read here.
            chkDMR_P1Contact_41.Checked = IIf(Types.RadioData.UserPrefs.DMR_RX_Contacts(chanselect, 5) And &H1, True, False)
        Else
            chkDMR_P1Contact_41.Checked = False
        End If
        success = SetDMRContact(41)
        pnlDMR_P1Contact_42.Enabled = success
        If success Then
            chkDMR_P1Contact_42.Checked = IIf(Types.RadioData.UserPrefs.DMR_RX_Contacts(chanselect, 5) And &H2, True, False)
        Else
            chkDMR_P1Contact_42.Checked = False
        End If
        success = SetDMRContact(42)
        pnlDMR_P1Contact_43.Enabled = success
        If success Then
            chkDMR_P1Contact_43.Checked = IIf(Types.RadioData.UserPrefs.DMR_RX_Contacts(chanselect, 5) And &H4, True, False)
        Else
            chkDMR_P1Contact_43.Checked = False
        End If
        success = SetDMRContact(43)
        pnlDMR_P1Contact_44.Enabled = success
        If success Then
            ' Zero-based slot 43 gives 43 \ 8 = 5 and 2 ^ (43 Mod 8) = 8, hence byte 5 with mask
            ' &H8.
            chkDMR_P1Contact_44.Checked = IIf(Types.RadioData.UserPrefs.DMR_RX_Contacts(chanselect, 5) And &H8, True, False)
        Else
            chkDMR_P1Contact_44.Checked = False
        End If
        success = SetDMRContact(44)
        pnlDMR_P1Contact_45.Enabled = success
        If success Then
            chkDMR_P1Contact_45.Checked = IIf(Types.RadioData.UserPrefs.DMR_RX_Contacts(chanselect, 5) And &H10, True, False)
        Else
            chkDMR_P1Contact_45.Checked = False
        End If
        success = SetDMRContact(45)
        pnlDMR_P1Contact_46.Enabled = success
        If success Then
            ' Slots with the same mask differ only in their byte index. Slots 6, 14, 22, 30, 38
            ' and 46 all use &H20, on bytes 0 to 5 in turn. A copied block must have its byte
            ' index changed, or it silently reads another slot's flag.
            chkDMR_P1Contact_46.Checked = IIf(Types.RadioData.UserPrefs.DMR_RX_Contacts(chanselect, 5) And &H20, True, False)
        Else
            chkDMR_P1Contact_46.Checked = False
        End If
        success = SetDMRContact(46)
        pnlDMR_P1Contact_47.Enabled = success
        If success Then
            chkDMR_P1Contact_47.Checked = IIf(Types.RadioData.UserPrefs.DMR_RX_Contacts(chanselect, 5) And &H40, True, False)
        Else
            chkDMR_P1Contact_47.Checked = False
        End If
        success = SetDMRContact(47)
        pnlDMR_P1Contact_48.Enabled = success
        If success Then
            ' The last slot uses the top bit of byte 5. Adding a 49th slot would need a seventh
            ' byte in the second dimension of DMR_RX_Contacts.
            chkDMR_P1Contact_48.Checked = IIf(Types.RadioData.UserPrefs.DMR_RX_Contacts(chanselect, 5) And &H80, True, False)
        Else
            chkDMR_P1Contact_48.Checked = False
        End If

        ' These steps run only after all 48 slots have loaded. If a DMR_RX_Contacts lookup throws,
        ' Active_Form, the three menus and the panel order are left as they were. ContactGroupOnly
        ' stays True either way, since this handler never resets it.
        Active_Form = pnlDMR_TX_ContactList.Name
        ' File, Radio and Edit stay disabled until other code sets them back to True. This handler
        ' never re-enables them.
        _menuFile_0.Enabled = False
        _menuRadio_0.Enabled = False
        _menuEdit_0.Enabled = False
        ' The contact list panel is raised above the other controls, and the frequency panel is
        ' pushed behind it. Both stay enabled, so only the z-order decides which one the user
        ' sees.
        pnlDMR_TX_ContactList.BringToFront()
        ' Every slot panel's Enabled was already decided above. A slot disabled by SetDMRContact
        ' therefore stays disabled inside the list panel that is enabled here.
        pnlDMR_TX_ContactList.Enabled = True
        ' Sending the frequency panel to the back keeps it from covering the contact list if the
        ' two overlap.
        pnlTX_RX_Freq.SendToBack()
        pnlTX_RX_Freq.Enabled = True
    End Sub

#End Region

End Class
