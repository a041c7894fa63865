' Copies the radio's scan settings and programmable-button (P2) settings from RadioData into the
' main form's controls, and writes scan flag edits back into RadioData.ScanInfo. LoadScan and
' Load_P2_Controls unpack bit masks into check boxes, fill combo boxes with names, select stored
' indices and turn raw 1/32-step counts into decimal text. LoadScan ends by calling
' chkScanFlag_Click so the priority-dependent controls are enabled or disabled to match the loaded
' flag. The Reading flag is shared state: while it is True the click handler only adjusts enabling
' and leaves RadioData as it is.
#Region "Imports"
Imports System.ComponentModel
Imports System.IO.Ports
Imports LANRADOR.Types
#End Region

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form


#Region "Component Designer generated code"
   
#End Region

#Region "Methods"

  ''' <summary>
  ''' Each of the 20 scan list check boxes takes its caption from the channel name at the same
  ''' position and its tick from the matching bit of ScanInfo.List, bit 0 for box 1 up to bit 19 for
  ''' box 20. For example List = &amp;H5 ticks boxes 1 and 3 only.
  ''' </summary>
  Public Sub LoadScan()
    chkScanLstEn1.Text = RadioData.UserPrefs.ChanName(0)
    chkScanLstEn1.Checked = IIf((RadioData.ScanInfo.List And &H1) <> 0, True, False)
    chkScanLstEn2.Text = RadioData.UserPrefs.ChanName(1)
    chkScanLstEn2.Checked = IIf((RadioData.ScanInfo.List And &H2) <> 0, True, False)
    chkScanLstEn3.Text = RadioData.UserPrefs.ChanName(2)
    chkScanLstEn3.Checked = IIf((RadioData.ScanInfo.List And &H4) <> 0, True, False)
    chkScanLstEn4.Text = RadioData.UserPrefs.ChanName(3)
    chkScanLstEn4.Checked = IIf((RadioData.ScanInfo.List And &H8) <> 0, True, False)
    chkScanLstEn5.Text = RadioData.UserPrefs.ChanName(4)
    chkScanLstEn5.Checked = IIf((RadioData.ScanInfo.List And &H10) <> 0, True, False)
    chkScanLstEn6.Text = RadioData.UserPrefs.ChanName(5)
    chkScanLstEn6.Checked = IIf((RadioData.ScanInfo.List And &H20) <> 0, True, False)
    chkScanLstEn7.Text = RadioData.UserPrefs.ChanName(6)
    chkScanLstEn7.Checked = IIf((RadioData.ScanInfo.List And &H40) <> 0, True, False)
    chkScanLstEn8.Text = RadioData.UserPrefs.ChanName(7)
    chkScanLstEn8.Checked = IIf((RadioData.ScanInfo.List And &H80) <> 0, True, False)
    chkScanLstEn9.Text = RadioData.UserPrefs.ChanName(8)
    chkScanLstEn9.Checked = IIf((RadioData.ScanInfo.List And &H100) <> 0, True, False)
    chkScanLstEn10.Text = RadioData.UserPrefs.ChanName(9)
    chkScanLstEn10.Checked = IIf((RadioData.ScanInfo.List And &H200) <> 0, True, False)
    chkScanLstEn11.Text = RadioData.UserPrefs.ChanName(10)
    chkScanLstEn11.Checked = IIf((RadioData.ScanInfo.List And &H400) <> 0, True, False)
    chkScanLstEn12.Text = RadioData.UserPrefs.ChanName(11)
    chkScanLstEn12.Checked = IIf((RadioData.ScanInfo.List And &H800) <> 0, True, False)
    chkScanLstEn13.Text = RadioData.UserPrefs.ChanName(12)
    chkScanLstEn13.Checked = IIf((RadioData.ScanInfo.List And &H1000) <> 0, True, False)
    chkScanLstEn14.Text = RadioData.UserPrefs.ChanName(13)
    chkScanLstEn14.Checked = IIf((RadioData.ScanInfo.List And &H2000) <> 0, True, False)
    chkScanLstEn15.Text = RadioData.UserPrefs.ChanName(14)
    chkScanLstEn15.Checked = IIf((RadioData.ScanInfo.List And &H4000) <> 0, True, False)
    chkScanLstEn16.Text = RadioData.UserPrefs.ChanName(15)
    chkScanLstEn16.Checked = IIf((RadioData.ScanInfo.List And &H8000) <> 0, True, False)
    chkScanLstEn17.Text = RadioData.UserPrefs.ChanName(16)
    chkScanLstEn17.Checked = IIf((RadioData.ScanInfo.List And &H10000) <> 0, True, False)
    chkScanLstEn18.Text = RadioData.UserPrefs.ChanName(17)
    chkScanLstEn18.Checked = IIf((RadioData.ScanInfo.List And &H20000) <> 0, True, False)
    chkScanLstEn19.Text = RadioData.UserPrefs.ChanName(18)
    chkScanLstEn19.Checked = IIf((RadioData.ScanInfo.List And &H40000) <> 0, True, False)
    chkScanLstEn20.Text = RadioData.UserPrefs.ChanName(19)
    chkScanLstEn20.Checked = IIf((RadioData.ScanInfo.List And &H80000) <> 0, True, False)

    ' Populate the priotiy channel selection combobox
    cmbPrioirityChannel.Items.Clear()
    ' Index 0 stands for no priority channel, so channel n sits at index n and ChanName(n - 1)
    ' supplies its text; PrioScanChan must therefore lie in 0 to 20 when it is selected further
    ' down.
    cmbPrioirityChannel.Items.Add("Unprogrammed")
    For i = 1 To 20
      cmbPrioirityChannel.Items.Add(RadioData.UserPrefs.ChanName(i - 1))
    Next

    ' Stored delays count 1/32 steps. The quotient goes through a string into a Double and is
    ' compared with "7.96", which VB converts to a number. Anything from 7.96 up shows as 8;
    ' otherwise it is rounded to two decimals, e.g. ResDel = 64 gives "2", 254 gives 7.9375 shown
    ' as "7.94", 255 gives 7.96875 shown as "8".
    Dim result As Double = CStr(RadioData.ScanInfo.ResDel / 32.0!)
    If result >= "7.96" Then
      rtbScanResDel.Text = "8"
    Else
      rtbScanResDel.Text = (Math.Round(CDbl(RadioData.ScanInfo.ResDel / 32.0!), 2)).ToString
    End If
    ' Set after the text is replaced so the centring applies to the new content.
    rtbScanResDel.SelectionAlignment = HorizontalAlignment.Center

    ' Same 1/32 scaling and cap at 8 for the priority look time.
    result = CStr(RadioData.ScanInfo.PrioScanLookTime / 32.0!)
    If result >= "7.96" Then
      rtbScan_2.Text = "8"
    Else
      rtbScan_2.Text = (Math.Round(CDbl(RadioData.ScanInfo.PrioScanLookTime / 32.0!), 2)).ToString
    End If
    rtbScan_2.SelectionAlignment = HorizontalAlignment.Center

    result = CStr(RadioData.ScanInfo.ResDelAftTx / 32.0!)
    If result >= "7.96" Then
      ' This box alone shows the capped value as "8.00" rather than "8".
      rtbResDelAftTx.Text = "8.00"
    Else
      rtbResDelAftTx.Text = (Math.Round(CDbl(RadioData.ScanInfo.ResDelAftTx / 32.0!), 2)).ToString
    End If
    rtbResDelAftTx.SelectionAlignment = HorizontalAlignment.Center

    ' IIf yields 1 or 0, which map to CheckState.Checked and CheckState.Unchecked.
    chkPriorityBeeps.CheckState = IIf(RadioData.ScanInfo.PrioBeeps, 1, 0)
    chkChnlBlocking.CheckState = IIf(RadioData.ScanInfo.ChanLockout, 1, 0)
    chkPTTJump.CheckState = IIf(RadioData.ScanInfo.JumpToPrioPtt, 1, 0)
    chkPriority.CheckState = IIf(RadioData.ScanInfo.PrioScanEna, 1, 0)
    chkLastActChBeep.CheckState = IIf(RadioData.ScanInfo.LastActChnBep, 1, 0)
    ' Selection comes after the combo is refilled above; an index outside 0 to 20 makes
    ' SelectedIndex throw.
    cmbPrioirityChannel.SelectedIndex = RadioData.ScanInfo.PrioScanChan
    ' Must run after chkPriority is set above, because the handler reads it to enable or disable
    ' the priority controls and, when priority is off, unticks the beep and PTT jump boxes. If
    ' Reading is False here it also copies the five boxes back into ScanInfo.
    chkScanFlag_Click(chkPriority, New System.EventArgs)
  End Sub
  ''' <summary>
  ''' P2_Button holds bits for scan (1), monitor (2), send call tone (4), DMR contact 1 and 2 (8,
  ''' 16), analog control 1 and 2 (32, 64) and last channel call (&amp;H80); P2_Button2 holds
  ''' weather (1) and decode reset (2).
  ''' </summary>
  Public Sub Load_P2_Controls()
    Dim strInfo As String = ""
    Dim I As Integer
    chkP2Scan.Checked = IIf((RadioData.UserPrefs.P2_Button And 1) <> 0, True, False)
    chkP2Monitor.Checked = IIf((RadioData.UserPrefs.P2_Button And 2) <> 0, True, False)
    chkP2SendCallTone.Checked = IIf((RadioData.UserPrefs.P2_Button And 4) <> 0, True, False)

    cmbP2_DMR_Contact_1.Items.Clear()
    cmbP2_DMR_Contact_2.Items.Clear()

    cmbP2_DMR_Contact_1.Items.Add("None")
    cmbP2_DMR_Contact_2.Items.Add("None")

    ' Both contact lists get "None" at index 0 plus 48 contacts at 1 to 48, so a stored contact of
    ' 0 means none. Each name is padded with spaces to 15 characters before the call type text is
    ' appended, which assumes no name is longer than 15, since Space cannot take a negative count.
    For I = 0 To 47
      cmbP2_DMR_Contact_1.Items.Add(((RadioData.UserPrefs.Contact_ListName(I) + Space(15 - Len(RadioData.UserPrefs.Contact_ListName(I))))) & SetDMRCallType(I))
      cmbP2_DMR_Contact_2.Items.Add(((RadioData.UserPrefs.Contact_ListName(I) + Space(15 - Len(RadioData.UserPrefs.Contact_ListName(I))))) & SetDMRCallType(I))
    Next

    ' Bit 8 both ticks the contact 1 box and enables its list; the stored selection is applied
    ' afterwards either way, so a disabled list still shows the saved contact.
    If (RadioData.UserPrefs.P2_Button And 8) = &H8 Then
      chkP2_DMR_Contact_1.Checked = True
      cmbP2_DMR_Contact_1.Enabled = True
    Else
      chkP2_DMR_Contact_1.Checked = False
      cmbP2_DMR_Contact_1.Enabled = False
    End If

    cmbP2_DMR_Contact_1.SelectedIndex = RadioData.UserPrefs.P2_DMR_Contact_1

    If (RadioData.UserPrefs.P2_Button And 16) = &H10 Then
      chkP2_DMR_Contact_2.Checked = True
      cmbP2_DMR_Contact_2.Enabled = True
    Else
      chkP2_DMR_Contact_2.Checked = False
      cmbP2_DMR_Contact_2.SelectedIndex = RadioData.UserPrefs.P2_DMR_Contact_2
      cmbP2_DMR_Contact_2.Enabled = False
    End If

    ' Applied whether or not bit 16 is set, as for contact 1.
    cmbP2_DMR_Contact_2.SelectedIndex = RadioData.UserPrefs.P2_DMR_Contact_2

#Region "Populating and enabling of the Analog Control picklists"
    cmbP2_Analog_Control_1.Items.Clear()
    cmbP2_Analog_Control_2.Items.Clear()

    cmbP2_Analog_Control_1.Items.Add("None")
    cmbP2_Analog_Control_2.Items.Add("None")

    ' Ten control names, padded to 15 characters like the contacts, follow "None", so P2_AnalogC1
    ' and P2_AnalogC2 must lie in 0 to 10.
    For I = 0 To 9
      cmbP2_Analog_Control_1.Items.Add(RadioData.UserPrefs.ControlName(I) + Space(15 - Len(RadioData.UserPrefs.ControlName(I))) + SetCntlAnalogEnType(CByte(I), strInfo))
      cmbP2_Analog_Control_2.Items.Add(RadioData.UserPrefs.ControlName(I) + Space(15 - Len(RadioData.UserPrefs.ControlName(I))) + SetCntlAnalogEnType(CByte(I), strInfo))
    Next

#End Region

    ' Bits 32 and 64 gate the two analog lists in the same way as bits 8 and 16 gate the contact
    ' lists.
    If (RadioData.UserPrefs.P2_Button And 32) = &H20 Then
      chkP2_Analog_Control_1.Checked = True
      cmbP2_Analog_Control_1.Enabled = True
    Else
      chkP2_Analog_Control_1.Checked = False
      cmbP2_Analog_Control_1.Enabled = False
    End If

    cmbP2_Analog_Control_1.SelectedIndex = RadioData.UserPrefs.P2_AnalogC1

    If (RadioData.UserPrefs.P2_Button And 64) = &H40 Then
      chkP2_Analog_Control_2.Checked = True
      cmbP2_Analog_Control_2.Enabled = True
    Else
      chkP2_Analog_Control_2.Checked = False
      cmbP2_Analog_Control_2.Enabled = False
    End If

    cmbP2_Analog_Control_2.SelectedIndex = RadioData.UserPrefs.P2_AnalogC2

    chkP2LastChCall.Checked = IIf((RadioData.UserPrefs.P2_Button And &H80) <> 0, True, False)
    chkP2Weather.Checked = IIf((RadioData.UserPrefs.P2_Button2 And 1) <> 0, True, False)
    chkDecodeReset.Checked = IIf((RadioData.UserPrefs.P2_Button2 And 2) <> 0, True, False)
  End Sub
  ''' <summary>
  ''' Handles clicks on the five scan flag boxes. Turning priority scanning off forces beeps and PTT
  ''' jump off and greys out every priority-only control; turning it on re-enables them without
  ''' changing their ticks.
  ''' </summary>
  Private Sub chkScanFlag_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkPriority.Click, chkPTTJump.Click, chkPriorityBeeps.Click, chkLastActChBeep.Click, chkChnlBlocking.Click
    If chkPriority.CheckState = CheckState.Unchecked Then
      chkPriorityBeeps.CheckState = CheckState.Unchecked
      chkPTTJump.CheckState = CheckState.Unchecked
      chkPriorityBeeps.Enabled = False
      chkPTTJump.Enabled = False
      rtbScan_2.Enabled = False
      lblScanLook.Enabled = False
      lblScanLookUOM.Enabled = False
      cmbPrioirityChannel.Enabled = False
      lblPriorityChannel.Enabled = False
    Else
      chkPriorityBeeps.Enabled = True
      chkPTTJump.Enabled = True
      rtbScan_2.Enabled = True
      lblScanLook.Enabled = True
      lblScanLookUOM.Enabled = True
      cmbPrioirityChannel.Enabled = True
      lblPriorityChannel.Enabled = True
    End If
    ' Enabling is done before this exit so loading still updates the controls; only the copy back
    ' into RadioData is skipped while Reading is True.
    If Reading = True Then Exit Sub
    RadioData.ScanInfo.PrioBeeps = IIf(chkPriorityBeeps.CheckState = CheckState.Checked, True, False)
    RadioData.ScanInfo.ChanLockout = IIf(chkChnlBlocking.CheckState = CheckState.Checked, True, False)
    RadioData.ScanInfo.JumpToPrioPtt = IIf(chkPTTJump.CheckState = CheckState.Checked, True, False)
    RadioData.ScanInfo.PrioScanEna = IIf(chkPriority.CheckState = CheckState.Checked, True, False)
    RadioData.ScanInfo.LastActChnBep = IIf(chkLastActChBeep.CheckState = CheckState.Checked, True, False)
  End Sub


#End Region

End Class
