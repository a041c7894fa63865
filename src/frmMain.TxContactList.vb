' Writes the 48 contact checkboxes of the DMR contact-list panel into a six-element bitmask for
' the selected channel. It then closes the panel and returns to the channel frequency view. The
' label above the checkboxes decides whether the bits go to the RX group list array or the TX
' contact list array. The shared chanselect index picks the channel row in either array, so it
' must already name the channel being edited when OK is clicked. Checkbox n goes to element
' (n-1)\8 at bit value 2^((n-1) Mod 8), eight checkboxes per element, and afterwards the RX
' contacts button caption is rebuilt from the stored RX bits.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports Microsoft.Win32
Imports LANRADOR.Types
Imports LANRADOR.Types.Enumerations
Imports LANRADOR.Types.Constants
Imports LANRADOR.Globals

Partial Public Class frmMain
	Inherits System.Windows.Forms.Form

''' <summary>
''' Handles OK for both kinds of list. Only the exact label text "RX Group List" selects the RX
''' branch, so any other label text, including an empty one, saves into the TX array. Each of the
''' six elements for the channel is zeroed and rebuilt from scratch. The result therefore reflects
''' only the current checkbox state, plus the forced RX entries, and never bits left from an earlier
''' save. A chanselect outside the arrays' first dimension makes the element access throw, and
''' nothing here catches it.
''' </summary>
Private Sub cmdDMR_TX_ContListOK_Button_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDMR_TX_ContListOK_Button.Click
	'REVISION HISTORY:
	' Date     Reason
	' 9/18/15  Add/Delete Contacts From Lists
	' 10/04/15 Process RX Group List
	'------------------------------------------------------------------
	
	If lblDMRContactList.Text = "RX Group List" Then
		'Process RX Group List
		
		' TM65 Beginning
		Types.RadioData.UserPrefs.DMR_RX_Contacts(chanselect, 0) = 0
		
		' RX element 0 holds checkboxes 1 to 8. A bit is set when its box is checked or when
		' Contact_ListType at the matching zero-based index (checkbox number minus one) equals 2.
		' A contact of list type 2 is therefore stored in the RX group list even when its box is
		' clear. VB's Or on these Boolean terms does not short-circuit, so Contact_ListType is
		' read for all 48 contacts whatever the checkbox states are.
		If chkDMR_P1Contact_1.Checked Or Types.RadioData.UserPrefs.Contact_ListType(0) = 2 Then Types.RadioData.UserPrefs.DMR_RX_Contacts(chanselect, 0) = Types.RadioData.UserPrefs.DMR_RX_Contacts(chanselect, 0) Or &H1s
		If chkDMR_P1Contact_2.Checked Or Types.RadioData.UserPrefs.Contact_ListType(1) = 2 Then Types.RadioData.UserPrefs.DMR_RX_Contacts(chanselect, 0) = Types.RadioData.UserPrefs.DMR_RX_Contacts(chanselect, 0) Or &H2s
		If chkDMR_P1Contact_3.Checked Or Types.RadioData.UserPrefs.Contact_ListType(2) = 2 Then Types.RadioData.UserPrefs.DMR_RX_Contacts(chanselect, 0) = Types.RadioData.UserPrefs.DMR_RX_Contacts(chanselect, 0) Or &H4s
		If chkDMR_P1Contact_4.Checked Or Types.RadioData.UserPrefs.Contact_ListType(3) = 2 Then Types.RadioData.UserPrefs.DMR_RX_Contacts(chanselect, 0) = Types.RadioData.UserPrefs.DMR_RX_Contacts(chanselect, 0) Or &H8s
		If chkDMR_P1Contact_5.Checked Or Types.RadioData.UserPrefs.Contact_ListType(4) = 2 Then Types.RadioData.UserPrefs.DMR_RX_Contacts(chanselect, 0) = Types.RadioData.UserPrefs.DMR_RX_Contacts(chanselect, 0) Or &H10s
		If chkDMR_P1Contact_6.Checked Or Types.RadioData.UserPrefs.Contact_ListType(5) = 2 Then Types.RadioData.UserPrefs.DMR_RX_Contacts(chanselect, 0) = Types.RadioData.UserPrefs.DMR_RX_Contacts(chanselect, 0) Or &H20s
		If chkDMR_P1Contact_7.Checked Or Types.RadioData.UserPrefs.Contact_ListType(6) = 2 Then Types.RadioData.UserPrefs.DMR_RX_Contacts(chanselect, 0) = Types.RadioData.UserPrefs.DMR_RX_Contacts(chanselect, 0) Or &H40s
		If chkDMR_P1Contact_8.Checked Or Types.RadioData.UserPrefs.Contact_ListType(7) = 2 Then Types.RadioData.UserPrefs.DMR_RX_Contacts(chanselect, 0) = Types.RadioData.UserPrefs.DMR_RX_Contacts(chanselect, 0) Or &H80s
		' Element 1 is cleared first so that unchecking a contact removes it, and it then collects
		' checkboxes 9 to 16. Example: if only boxes 9 and 12 are checked and neither contact has
		' list type 2, the element becomes &H1 Or &H8 = 9.
		Types.RadioData.UserPrefs.DMR_RX_Contacts(chanselect, 1) = 0
		If chkDMR_P1Contact_9.Checked Or Types.RadioData.UserPrefs.Contact_ListType(8) = 2 Then Types.RadioData.UserPrefs.DMR_RX_Contacts(chanselect, 1) = Types.RadioData.UserPrefs.DMR_RX_Contacts(chanselect, 1) Or &H1s
		If chkDMR_P1Contact_10.Checked Or Types.RadioData.UserPrefs.Contact_ListType(9) = 2 Then Types.RadioData.UserPrefs.DMR_RX_Contacts(chanselect, 1) = Types.RadioData.UserPrefs.DMR_RX_Contacts(chanselect, 1) Or &H2s
		If chkDMR_P1Contact_11.Checked Or Types.RadioData.UserPrefs.Contact_ListType(10) = 2 Then Types.RadioData.UserPrefs.DMR_RX_Contacts(chanselect, 1) = Types.RadioData.UserPrefs.DMR_RX_Contacts(chanselect, 1) Or &H4s
		If chkDMR_P1Contact_12.Checked Or Types.RadioData.UserPrefs.Contact_ListType(11) = 2 Then Types.RadioData.UserPrefs.DMR_RX_Contacts(chanselect, 1) = Types.RadioData.UserPrefs.DMR_RX_Contacts(chanselect, 1) Or &H8s
		If chkDMR_P1Contact_13.Checked Or Types.RadioData.UserPrefs.Contact_ListType(12) = 2 Then Types.RadioData.UserPrefs.DMR_RX_Contacts(chanselect, 1) = Types.RadioData.UserPrefs.DMR_RX_Contacts(chanselect, 1) Or &H10s
		If chkDMR_P1Contact_14.Checked Or Types.RadioData.UserPrefs.Contact_ListType(13) = 2 Then Types.RadioData.UserPrefs.DMR_RX_Contacts(chanselect, 1) = Types.RadioData.UserPrefs.DMR_RX_Contacts(chanselect, 1) Or &H20s
		If chkDMR_P1Contact_15.Checked Or Types.RadioData.UserPrefs.Contact_ListType(14) = 2 Then Types.RadioData.UserPrefs.DMR_RX_Contacts(chanselect, 1) = Types.RadioData.UserPrefs.DMR_RX_Contacts(chanselect, 1) Or &H40s
		If chkDMR_P1Contact_16.Checked Or Types.RadioData.UserPrefs.Contact_ListType(15) = 2 Then Types.RadioData.UserPrefs.DMR_RX_Contacts(chanselect, 1) = Types.RadioData.UserPrefs.DMR_RX_Contacts(chanselect, 1) Or &H80s
		' Element 2 covers checkboxes 17 to 24. Mapping example: checkbox 20 is index 19. 19\8 = 2
		' selects this element, and 19 Mod 8 = 3 gives bit value 2^3 = &H8, which matches the line
		' for box 20.
		Types.RadioData.UserPrefs.DMR_RX_Contacts(chanselect, 2) = 0
		If chkDMR_P1Contact_17.Checked Or Types.RadioData.UserPrefs.Contact_ListType(16) = 2 Then Types.RadioData.UserPrefs.DMR_RX_Contacts(chanselect, 2) = Types.RadioData.UserPrefs.DMR_RX_Contacts(chanselect, 2) Or &H1s
		If chkDMR_P1Contact_18.Checked Or Types.RadioData.UserPrefs.Contact_ListType(17) = 2 Then Types.RadioData.UserPrefs.DMR_RX_Contacts(chanselect, 2) = Types.RadioData.UserPrefs.DMR_RX_Contacts(chanselect, 2) Or &H2s
		If chkDMR_P1Contact_19.Checked Or Types.RadioData.UserPrefs.Contact_ListType(18) = 2 Then Types.RadioData.UserPrefs.DMR_RX_Contacts(chanselect, 2) = Types.RadioData.UserPrefs.DMR_RX_Contacts(chanselect, 2) Or &H4s
		If chkDMR_P1Contact_20.Checked Or Types.RadioData.UserPrefs.Contact_ListType(19) = 2 Then Types.RadioData.UserPrefs.DMR_RX_Contacts(chanselect, 2) = Types.RadioData.UserPrefs.DMR_RX_Contacts(chanselect, 2) Or &H8s
		If chkDMR_P1Contact_21.Checked Or Types.RadioData.UserPrefs.Contact_ListType(20) = 2 Then Types.RadioData.UserPrefs.DMR_RX_Contacts(chanselect, 2) = Types.RadioData.UserPrefs.DMR_RX_Contacts(chanselect, 2) Or &H10s
		If chkDMR_P1Contact_22.Checked Or Types.RadioData.UserPrefs.Contact_ListType(21) = 2 Then Types.RadioData.UserPrefs.DMR_RX_Contacts(chanselect, 2) = Types.RadioData.UserPrefs.DMR_RX_Contacts(chanselect, 2) Or &H20s
		If chkDMR_P1Contact_23.Checked Or Types.RadioData.UserPrefs.Contact_ListType(22) = 2 Then Types.RadioData.UserPrefs.DMR_RX_Contacts(chanselect, 2) = Types.RadioData.UserPrefs.DMR_RX_Contacts(chanselect, 2) Or &H40s
		If chkDMR_P1Contact_24.Checked Or Types.RadioData.UserPrefs.Contact_ListType(23) = 2 Then Types.RadioData.UserPrefs.DMR_RX_Contacts(chanselect, 2) = Types.RadioData.UserPrefs.DMR_RX_Contacts(chanselect, 2) Or &H80s
		' Element 3 covers checkboxes 25 to 32. If all eight are checked, or all eight contacts
		' have list type 2, the value becomes &HFF = 255, the largest value this handler puts in
		' any element.
		Types.RadioData.UserPrefs.DMR_RX_Contacts(chanselect, 3) = 0
		If chkDMR_P1Contact_25.Checked Or Types.RadioData.UserPrefs.Contact_ListType(24) = 2 Then Types.RadioData.UserPrefs.DMR_RX_Contacts(chanselect, 3) = Types.RadioData.UserPrefs.DMR_RX_Contacts(chanselect, 3) Or &H1s
		If chkDMR_P1Contact_26.Checked Or Types.RadioData.UserPrefs.Contact_ListType(25) = 2 Then Types.RadioData.UserPrefs.DMR_RX_Contacts(chanselect, 3) = Types.RadioData.UserPrefs.DMR_RX_Contacts(chanselect, 3) Or &H2s
		If chkDMR_P1Contact_27.Checked Or Types.RadioData.UserPrefs.Contact_ListType(26) = 2 Then Types.RadioData.UserPrefs.DMR_RX_Contacts(chanselect, 3) = Types.RadioData.UserPrefs.DMR_RX_Contacts(chanselect, 3) Or &H4s
		If chkDMR_P1Contact_28.Checked Or Types.RadioData.UserPrefs.Contact_ListType(27) = 2 Then Types.RadioData.UserPrefs.DMR_RX_Contacts(chanselect, 3) = Types.RadioData.UserPrefs.DMR_RX_Contacts(chanselect, 3) Or &H8s
		If chkDMR_P1Contact_29.Checked Or Types.RadioData.UserPrefs.Contact_ListType(28) = 2 Then Types.RadioData.UserPrefs.DMR_RX_Contacts(chanselect, 3) = Types.RadioData.UserPrefs.DMR_RX_Contacts(chanselect, 3) Or &H10s
		If chkDMR_P1Contact_30.Checked Or Types.RadioData.UserPrefs.Contact_ListType(29) = 2 Then Types.RadioData.UserPrefs.DMR_RX_Contacts(chanselect, 3) = Types.RadioData.UserPrefs.DMR_RX_Contacts(chanselect, 3) Or &H20s
		If chkDMR_P1Contact_31.Checked Or Types.RadioData.UserPrefs.Contact_ListType(30) = 2 Then Types.RadioData.UserPrefs.DMR_RX_Contacts(chanselect, 3) = Types.RadioData.UserPrefs.DMR_RX_Contacts(chanselect, 3) Or &H40s
		If chkDMR_P1Contact_32.Checked Or Types.RadioData.UserPrefs.Contact_ListType(31) = 2 Then Types.RadioData.UserPrefs.DMR_RX_Contacts(chanselect, 3) = Types.RadioData.UserPrefs.DMR_RX_Contacts(chanselect, 3) Or &H80s
		' Element 4 covers checkboxes 33 to 40 under the same checked-or-type-2 rule.
		' Contact_ListType index 32 pairs with checkbox 33, keeping the one-off offset used
		' throughout.
		Types.RadioData.UserPrefs.DMR_RX_Contacts(chanselect, 4) = 0
		If chkDMR_P1Contact_33.Checked Or Types.RadioData.UserPrefs.Contact_ListType(32) = 2 Then Types.RadioData.UserPrefs.DMR_RX_Contacts(chanselect, 4) = Types.RadioData.UserPrefs.DMR_RX_Contacts(chanselect, 4) Or &H1s
		If chkDMR_P1Contact_34.Checked Or Types.RadioData.UserPrefs.Contact_ListType(33) = 2 Then Types.RadioData.UserPrefs.DMR_RX_Contacts(chanselect, 4) = Types.RadioData.UserPrefs.DMR_RX_Contacts(chanselect, 4) Or &H2s
		If chkDMR_P1Contact_35.Checked Or Types.RadioData.UserPrefs.Contact_ListType(34) = 2 Then Types.RadioData.UserPrefs.DMR_RX_Contacts(chanselect, 4) = Types.RadioData.UserPrefs.DMR_RX_Contacts(chanselect, 4) Or &H4s
		If chkDMR_P1Contact_36.Checked Or Types.RadioData.UserPrefs.Contact_ListType(35) = 2 Then Types.RadioData.UserPrefs.DMR_RX_Contacts(chanselect, 4) = Types.RadioData.UserPrefs.DMR_RX_Contacts(chanselect, 4) Or &H8s
		If chkDMR_P1Contact_37.Checked Or Types.RadioData.UserPrefs.Contact_ListType(36) = 2 Then Types.RadioData.UserPrefs.DMR_RX_Contacts(chanselect, 4) = Types.RadioData.UserPrefs.DMR_RX_Contacts(chanselect, 4) Or &H10s
		If chkDMR_P1Contact_38.Checked Or Types.RadioData.UserPrefs.Contact_ListType(37) = 2 Then Types.RadioData.UserPrefs.DMR_RX_Contacts(chanselect, 4) = Types.RadioData.UserPrefs.DMR_RX_Contacts(chanselect, 4) Or &H20s
		If chkDMR_P1Contact_39.Checked Or Types.RadioData.UserPrefs.Contact_ListType(38) = 2 Then Types.RadioData.UserPrefs.DMR_RX_Contacts(chanselect, 4) = Types.RadioData.UserPrefs.DMR_RX_Contacts(chanselect, 4) Or &H40s
		If chkDMR_P1Contact_40.Checked Or Types.RadioData.UserPrefs.Contact_ListType(39) = 2 Then Types.RadioData.UserPrefs.DMR_RX_Contacts(chanselect, 4) = Types.RadioData.UserPrefs.DMR_RX_Contacts(chanselect, 4) Or &H80s
		' Element 5 covers the last eight, checkboxes 41 to 48, and finishes the RX bitmask. The
		' six elements together hold 6 x 8 = 48 bits, one per checkbox, so this encoding has no
		' room for a 49th contact.
		Types.RadioData.UserPrefs.DMR_RX_Contacts(chanselect, 5) = 0
		If chkDMR_P1Contact_41.Checked Or Types.RadioData.UserPrefs.Contact_ListType(40) = 2 Then Types.RadioData.UserPrefs.DMR_RX_Contacts(chanselect, 5) = Types.RadioData.UserPrefs.DMR_RX_Contacts(chanselect, 5) Or &H1s
		If chkDMR_P1Contact_42.Checked Or Types.RadioData.UserPrefs.Contact_ListType(41) = 2 Then Types.RadioData.UserPrefs.DMR_RX_Contacts(chanselect, 5) = Types.RadioData.UserPrefs.DMR_RX_Contacts(chanselect, 5) Or &H2s
		If chkDMR_P1Contact_43.Checked Or Types.RadioData.UserPrefs.Contact_ListType(42) = 2 Then Types.RadioData.UserPrefs.DMR_RX_Contacts(chanselect, 5) = Types.RadioData.UserPrefs.DMR_RX_Contacts(chanselect, 5) Or &H4s
		If chkDMR_P1Contact_44.Checked Or Types.RadioData.UserPrefs.Contact_ListType(43) = 2 Then Types.RadioData.UserPrefs.DMR_RX_Contacts(chanselect, 5) = Types.RadioData.UserPrefs.DMR_RX_Contacts(chanselect, 5) Or &H8s
		If chkDMR_P1Contact_45.Checked Or Types.RadioData.UserPrefs.Contact_ListType(44) = 2 Then Types.RadioData.UserPrefs.DMR_RX_Contacts(chanselect, 5) = Types.RadioData.UserPrefs.DMR_RX_Contacts(chanselect, 5) Or &H10s
		If chkDMR_P1Contact_46.Checked Or Types.RadioData.UserPrefs.Contact_ListType(45) = 2 Then Types.RadioData.UserPrefs.DMR_RX_Contacts(chanselect, 5) = Types.RadioData.UserPrefs.DMR_RX_Contacts(chanselect, 5) Or &H20s
		If chkDMR_P1Contact_47.Checked Or Types.RadioData.UserPrefs.Contact_ListType(46) = 2 Then Types.RadioData.UserPrefs.DMR_RX_Contacts(chanselect, 5) = Types.RadioData.UserPrefs.DMR_RX_Contacts(chanselect, 5) Or &H40s
		' Bit &H80 is the top bit of the element and is reached by checkbox 48: index 47, 47\8 = 5
		' and 47 Mod 8 = 7, so 2^7 = 128.
		If chkDMR_P1Contact_48.Checked Or Types.RadioData.UserPrefs.Contact_ListType(47) = 2 Then Types.RadioData.UserPrefs.DMR_RX_Contacts(chanselect, 5) = Types.RadioData.UserPrefs.DMR_RX_Contacts(chanselect, 5) Or &H80s
		
	Else
		'Process TX Contact List
		
		Types.RadioData.UserPrefs.DMR_TX_Contacts(chanselect, 0) = 0
		' The TX branch uses the same element and bit layout as the RX branch but reads only the
		' checkbox state. Contact_ListType is not consulted, so a type-2 contact is in the TX list
		' only when its box is ticked. Element 0 is zeroed first and then holds checkboxes 1 to 8.
		If chkDMR_P1Contact_1.Checked Then Types.RadioData.UserPrefs.DMR_TX_Contacts(chanselect, 0) = Types.RadioData.UserPrefs.DMR_TX_Contacts(chanselect, 0) Or &H1s
		If chkDMR_P1Contact_2.Checked Then Types.RadioData.UserPrefs.DMR_TX_Contacts(chanselect, 0) = Types.RadioData.UserPrefs.DMR_TX_Contacts(chanselect, 0) Or &H2s
		If chkDMR_P1Contact_3.Checked Then Types.RadioData.UserPrefs.DMR_TX_Contacts(chanselect, 0) = Types.RadioData.UserPrefs.DMR_TX_Contacts(chanselect, 0) Or &H4s
		If chkDMR_P1Contact_4.Checked Then Types.RadioData.UserPrefs.DMR_TX_Contacts(chanselect, 0) = Types.RadioData.UserPrefs.DMR_TX_Contacts(chanselect, 0) Or &H8s
		If chkDMR_P1Contact_5.Checked Then Types.RadioData.UserPrefs.DMR_TX_Contacts(chanselect, 0) = Types.RadioData.UserPrefs.DMR_TX_Contacts(chanselect, 0) Or &H10s
		If chkDMR_P1Contact_6.Checked Then Types.RadioData.UserPrefs.DMR_TX_Contacts(chanselect, 0) = Types.RadioData.UserPrefs.DMR_TX_Contacts(chanselect, 0) Or &H20s
		If chkDMR_P1Contact_7.Checked Then Types.RadioData.UserPrefs.DMR_TX_Contacts(chanselect, 0) = Types.RadioData.UserPrefs.DMR_TX_Contacts(chanselect, 0) Or &H40s
		If chkDMR_P1Contact_8.Checked Then Types.RadioData.UserPrefs.DMR_TX_Contacts(chanselect, 0) = Types.RadioData.UserPrefs.DMR_TX_Contacts(chanselect, 0) Or &H80s
		' Element 1 holds checkboxes 9 to 16. Example: boxes 10, 15 and 16 checked give &H2 Or
		' &H40 Or &H80 = &HC2 = 194.
		Types.RadioData.UserPrefs.DMR_TX_Contacts(chanselect, 1) = 0
		If chkDMR_P1Contact_9.Checked Then Types.RadioData.UserPrefs.DMR_TX_Contacts(chanselect, 1) = Types.RadioData.UserPrefs.DMR_TX_Contacts(chanselect, 1) Or &H1s
		If chkDMR_P1Contact_10.Checked Then Types.RadioData.UserPrefs.DMR_TX_Contacts(chanselect, 1) = Types.RadioData.UserPrefs.DMR_TX_Contacts(chanselect, 1) Or &H2s
		If chkDMR_P1Contact_11.Checked Then Types.RadioData.UserPrefs.DMR_TX_Contacts(chanselect, 1) = Types.RadioData.UserPrefs.DMR_TX_Contacts(chanselect, 1) Or &H4s
		If chkDMR_P1Contact_12.Checked Then Types.RadioData.UserPrefs.DMR_TX_Contacts(chanselect, 1) = Types.RadioData.UserPrefs.DMR_TX_Contacts(chanselect, 1) Or &H8s
		If chkDMR_P1Contact_13.Checked Then Types.RadioData.UserPrefs.DMR_TX_Contacts(chanselect, 1) = Types.RadioData.UserPrefs.DMR_TX_Contacts(chanselect, 1) Or &H10s
		If chkDMR_P1Contact_14.Checked Then Types.RadioData.UserPrefs.DMR_TX_Contacts(chanselect, 1) = Types.RadioData.UserPrefs.DMR_TX_Contacts(chanselect, 1) Or &H20s
		If chkDMR_P1Contact_15.Checked Then Types.RadioData.UserPrefs.DMR_TX_Contacts(chanselect, 1) = Types.RadioData.UserPrefs.DMR_TX_Contacts(chanselect, 1) Or &H40s
		If chkDMR_P1Contact_16.Checked Then Types.RadioData.UserPrefs.DMR_TX_Contacts(chanselect, 1) = Types.RadioData.UserPrefs.DMR_TX_Contacts(chanselect, 1) Or &H80s
		' Element 2 holds checkboxes 17 to 24. It is again cleared before being rebuilt, so an
		' unchecked box leaves its bit at zero.
		Types.RadioData.UserPrefs.DMR_TX_Contacts(chanselect, 2) = 0
		If chkDMR_P1Contact_17.Checked Then Types.RadioData.UserPrefs.DMR_TX_Contacts(chanselect, 2) = Types.RadioData.UserPrefs.DMR_TX_Contacts(chanselect, 2) Or &H1s
		If chkDMR_P1Contact_18.Checked Then Types.RadioData.UserPrefs.DMR_TX_Contacts(chanselect, 2) = Types.RadioData.UserPrefs.DMR_TX_Contacts(chanselect, 2) Or &H2s
		If chkDMR_P1Contact_19.Checked Then Types.RadioData.UserPrefs.DMR_TX_Contacts(chanselect, 2) = Types.RadioData.UserPrefs.DMR_TX_Contacts(chanselect, 2) Or &H4s
		If chkDMR_P1Contact_20.Checked Then Types.RadioData.UserPrefs.DMR_TX_Contacts(chanselect, 2) = Types.RadioData.UserPrefs.DMR_TX_Contacts(chanselect, 2) Or &H8s
		If chkDMR_P1Contact_21.Checked Then Types.RadioData.UserPrefs.DMR_TX_Contacts(chanselect, 2) = Types.RadioData.UserPrefs.DMR_TX_Contacts(chanselect, 2) Or &H10s
		If chkDMR_P1Contact_22.Checked Then Types.RadioData.UserPrefs.DMR_TX_Contacts(chanselect, 2) = Types.RadioData.UserPrefs.DMR_TX_Contacts(chanselect, 2) Or &H20s
		If chkDMR_P1Contact_23.Checked Then Types.RadioData.UserPrefs.DMR_TX_Contacts(chanselect, 2) = Types.RadioData.UserPrefs.DMR_TX_Contacts(chanselect, 2) Or &H40s
		If chkDMR_P1Contact_24.Checked Then Types.RadioData.UserPrefs.DMR_TX_Contacts(chanselect, 2) = Types.RadioData.UserPrefs.DMR_TX_Contacts(chanselect, 2) Or &H80s
		' Element 3 holds checkboxes 25 to 32. With none of them checked, it stays 0 from the
		' reset just above.
		Types.RadioData.UserPrefs.DMR_TX_Contacts(chanselect, 3) = 0
		If chkDMR_P1Contact_25.Checked Then Types.RadioData.UserPrefs.DMR_TX_Contacts(chanselect, 3) = Types.RadioData.UserPrefs.DMR_TX_Contacts(chanselect, 3) Or &H1s
		If chkDMR_P1Contact_26.Checked Then Types.RadioData.UserPrefs.DMR_TX_Contacts(chanselect, 3) = Types.RadioData.UserPrefs.DMR_TX_Contacts(chanselect, 3) Or &H2s
		If chkDMR_P1Contact_27.Checked Then Types.RadioData.UserPrefs.DMR_TX_Contacts(chanselect, 3) = Types.RadioData.UserPrefs.DMR_TX_Contacts(chanselect, 3) Or &H4s
		If chkDMR_P1Contact_28.Checked Then Types.RadioData.UserPrefs.DMR_TX_Contacts(chanselect, 3) = Types.RadioData.UserPrefs.DMR_TX_Contacts(chanselect, 3) Or &H8s
		If chkDMR_P1Contact_29.Checked Then Types.RadioData.UserPrefs.DMR_TX_Contacts(chanselect, 3) = Types.RadioData.UserPrefs.DMR_TX_Contacts(chanselect, 3) Or &H10s
		If chkDMR_P1Contact_30.Checked Then Types.RadioData.UserPrefs.DMR_TX_Contacts(chanselect, 3) = Types.RadioData.UserPrefs.DMR_TX_Contacts(chanselect, 3) Or &H20s
		If chkDMR_P1Contact_31.Checked Then Types.RadioData.UserPrefs.DMR_TX_Contacts(chanselect, 3) = Types.RadioData.UserPrefs.DMR_TX_Contacts(chanselect, 3) Or &H40s
		If chkDMR_P1Contact_32.Checked Then Types.RadioData.UserPrefs.DMR_TX_Contacts(chanselect, 3) = Types.RadioData.UserPrefs.DMR_TX_Contacts(chanselect, 3) Or &H80s
		' Element 4 holds checkboxes 33 to 40, bit &H1 for box 33 up to &H80 for box 40.
		Types.RadioData.UserPrefs.DMR_TX_Contacts(chanselect, 4) = 0
		If chkDMR_P1Contact_33.Checked Then Types.RadioData.UserPrefs.DMR_TX_Contacts(chanselect, 4) = Types.RadioData.UserPrefs.DMR_TX_Contacts(chanselect, 4) Or &H1s
		If chkDMR_P1Contact_34.Checked Then Types.RadioData.UserPrefs.DMR_TX_Contacts(chanselect, 4) = Types.RadioData.UserPrefs.DMR_TX_Contacts(chanselect, 4) Or &H2s
		If chkDMR_P1Contact_35.Checked Then Types.RadioData.UserPrefs.DMR_TX_Contacts(chanselect, 4) = Types.RadioData.UserPrefs.DMR_TX_Contacts(chanselect, 4) Or &H4s
		If chkDMR_P1Contact_36.Checked Then Types.RadioData.UserPrefs.DMR_TX_Contacts(chanselect, 4) = Types.RadioData.UserPrefs.DMR_TX_Contacts(chanselect, 4) Or &H8s
		If chkDMR_P1Contact_37.Checked Then Types.RadioData.UserPrefs.DMR_TX_Contacts(chanselect, 4) = Types.RadioData.UserPrefs.DMR_TX_Contacts(chanselect, 4) Or &H10s
		If chkDMR_P1Contact_38.Checked Then Types.RadioData.UserPrefs.DMR_TX_Contacts(chanselect, 4) = Types.RadioData.UserPrefs.DMR_TX_Contacts(chanselect, 4) Or &H20s
		If chkDMR_P1Contact_39.Checked Then Types.RadioData.UserPrefs.DMR_TX_Contacts(chanselect, 4) = Types.RadioData.UserPrefs.DMR_TX_Contacts(chanselect, 4) Or &H40s
		If chkDMR_P1Contact_40.Checked Then Types.RadioData.UserPrefs.DMR_TX_Contacts(chanselect, 4) = Types.RadioData.UserPrefs.DMR_TX_Contacts(chanselect, 4) Or &H80s
		' Element 5 holds checkboxes 41 to 48 and completes the TX bitmask. If every box is clear,
		' the channel's TX list is stored as six zeros.
		Types.RadioData.UserPrefs.DMR_TX_Contacts(chanselect, 5) = 0
		If chkDMR_P1Contact_41.Checked Then Types.RadioData.UserPrefs.DMR_TX_Contacts(chanselect, 5) = Types.RadioData.UserPrefs.DMR_TX_Contacts(chanselect, 5) Or &H1s
		If chkDMR_P1Contact_42.Checked Then Types.RadioData.UserPrefs.DMR_TX_Contacts(chanselect, 5) = Types.RadioData.UserPrefs.DMR_TX_Contacts(chanselect, 5) Or &H2s
		If chkDMR_P1Contact_43.Checked Then Types.RadioData.UserPrefs.DMR_TX_Contacts(chanselect, 5) = Types.RadioData.UserPrefs.DMR_TX_Contacts(chanselect, 5) Or &H4s
		If chkDMR_P1Contact_44.Checked Then Types.RadioData.UserPrefs.DMR_TX_Contacts(chanselect, 5) = Types.RadioData.UserPrefs.DMR_TX_Contacts(chanselect, 5) Or &H8s
		If chkDMR_P1Contact_45.Checked Then Types.RadioData.UserPrefs.DMR_TX_Contacts(chanselect, 5) = Types.RadioData.UserPrefs.DMR_TX_Contacts(chanselect, 5) Or &H10s
		If chkDMR_P1Contact_46.Checked Then Types.RadioData.UserPrefs.DMR_TX_Contacts(chanselect, 5) = Types.RadioData.UserPrefs.DMR_TX_Contacts(chanselect, 5) Or &H20s
		If chkDMR_P1Contact_47.Checked Then Types.RadioData.UserPrefs.DMR_TX_Contacts(chanselect, 5) = Types.RadioData.UserPrefs.DMR_TX_Contacts(chanselect, 5) Or &H40s
		' Checkbox 48 takes the top bit &H80 of the last element, the same position it has in the
		' RX array.
		If chkDMR_P1Contact_48.Checked Then Types.RadioData.UserPrefs.DMR_TX_Contacts(chanselect, 5) = Types.RadioData.UserPrefs.DMR_TX_Contacts(chanselect, 5) Or &H80s
		' TM65 Done
		
	End If
	
	' Both branches share the exit steps from here on, starting with making the channel frequency
	' table panel usable again.
	pnlChanFreqTable.Enabled = True
	
	' The File menu is re-enabled without any condition.
	_menuFile_0.Enabled = True
	
	' The Radio menu is re-enabled only when the status label reads exactly "Connected". With any
	' other status, this line leaves the menu's Enabled state as it was rather than turning it
	' off.
	If lblComStatus.Text = "Connected" Then _menuRadio_0.Enabled = True
	
	' The Edit menu is re-enabled without any condition, like the File menu.
	_menuEdit_0.Enabled = True
	
	' The contact panel is both pushed behind the other controls and disabled, and the TX/RX
	' frequency panel is brought forward and enabled, so the two panels swap places. Changing only
	' the z-order would leave the hidden panel's controls enabled.
	pnlDMR_TX_ContactList.SendToBack()
	pnlDMR_TX_ContactList.Enabled = False
	' The frequency panel comes to the front after the contact panel is sent back, so it ends up
	' on top of the contact panel.
	pnlTX_RX_Freq.BringToFront()
	pnlTX_RX_Freq.Enabled = True
	
	' The caption is reset to "None" before the scan, so a channel with no RX bits shows "None".
	' The scan reads the stored RX array, not the checkboxes, and runs after both branches. Saving
	' a TX list therefore also refreshes this caption from the RX data already held for the
	' channel.
	cmdDMR_RX_Contacts.Text = "None"
	Dim j As Integer
	' Checks the six RX elements in order and stops at the first one above zero. After an RX save,
	' any contact of list type 2 among the 48 forces a nonzero element, so the caption then reads
	' "RX Group List" even if no box was checked.
	For j = 0 To 5
		If Types.RadioData.UserPrefs.DMR_RX_Contacts(chanselect, j) > 0 Then
			cmdDMR_RX_Contacts.Text = "RX Group List"
			' Once one nonzero element is found, Exit For skips the remaining elements, because
			' one is enough to decide the caption.
			Exit For
		End If
	Next 'j
	
End Sub
End Class
