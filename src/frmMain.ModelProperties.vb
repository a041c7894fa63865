' Loads the selected radio model's capabilities into form state, shapes the GUI from them, and
' fills the form's tooltips. ModelProperties copies the RadioList entry at SearchResult into
' form-level flags and counts. It then rebuilds the Radio Info and channel-type lists from the
' band, series and firmware values, and picks the allowed frequency table for the band and market.
' Last, it calls SetFrequencyTable, which reads N_Table_Freqs, FreqTable and BWTable to refill the
' custom frequency combo. SearchResult, fwrev, DMR_fwrev and ModelName are read here, so they must
' hold the intended model's values before ModelProperties runs. The LoadToolTips subs each attach
' fixed help text to a group of controls through ToolTip1.
Imports System.Text
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form


    ' *** Load frequency Table to display ***
    Private Sub SetFrequencyTable()

        ' Rebuilds cmbFrqTable from the model's frequency table while keeping the user's selection
        ' position. Item 0 is "none", so combo item k shows table entry k-1: with N_Table_Freqs =
        ' 3 the list is none, entry 0, entry 1, entry 2.
        Dim Q As Integer
        ' Read before Items.Clear, because clearing the list resets SelectedIndex to -1. An old
        ' index past the last rebuilt item is restored as -1, since the setter throws for it.
        ' A -1 restores as no selection.
        Dim index = cmbFrqTable.SelectedIndex 'Make sure we return to the original index value.

        cmbFrqTable.Items.Clear()
        cmbFrqTable.Items.Add("none")
        For Q = 1 To N_Table_Freqs
            ' dot_star_tag gets the frequency and bandwidth of entry Q-1 plus two empty strings,
            ' and its return value becomes the displayed text. FreqTable and BWTable must each
            ' hold at least N_Table_Freqs elements, or the lookup fails.
            cmbFrqTable.Items.Add(dot_star_tag(RadioData.FreqTable(Q - 1), RadioData.BWTable(Q - 1), "", ""))
        Next Q
        ' Walks down from the last item, removing each item whose index is above N_Table_Freqs, so
        ' no more than N_Table_Freqs entries follow "none".
        Q = cmbFrqTable.Items.Count - 1
        While (Q > N_Table_Freqs)
            cmbFrqTable.Items.RemoveAt(Q)
            Q -= 1
        End While
        ' For example, with N_Table_Freqs = 4 the list has five items (indexes 0-4): a saved index
        ' of 6 becomes -1, while a saved 3 is restored as 3.
        If index > cmbFrqTable.Items.Count - 1 Then index = -1
        cmbFrqTable.SelectedIndex = index 'Set to original index value.

    End Sub
    ' *** 'Loadup Search' - Method identifies and Loads basic Radio Model Data ***
    Public Function ModelProperties() As Boolean
        ' The result is set to True here and not changed anywhere below, so callers always receive
        ' True. The work is in the state and controls the function sets.
        ModelProperties = True

        ' Each value below comes from the RadioList entry at SearchResult, so SearchResult must be
        ' a valid index into RadioList. VHFmodel is True only when Band equals 1; any other Band
        ' value takes the UHF paths further down.
        VHFmodel = IIf(RadioList(SearchResult).Band = 1, True, False)
        BaseStation = RadioList(SearchResult).Base       'True indicates this a BaseStation model
        CallBox = RadioList(SearchResult).CallBox        'True indicates a 'Silent Call Emitter Model
        RadioType = RadioList(SearchResult).RadioType    'String variable holds the Model name
        MemMapId = RadioList(SearchResult).MemMapId      'String variable determines the proper Mem Map use
        ' PotSteps is not taken from the model entry; it is fixed at &HFF, which is 255.
        PotSteps = &HFF                                  'Is presently in all DMR models
        EpromBytes = RadioList(SearchResult).EpromBytes  'This determines the amount of Memory the PC can download
        ProcType = RadioList(SearchResult).ProcType      'This determines which PCB Buffer should be cleared before or after (Read or Write)
        Compand = RadioList(SearchResult).Compand        'True value turns on the TX and RX Compand
        PWR_adj = RadioList(SearchResult).PWR_adj        'Not Used
        ' N_Table_Freqs must be assigned before SetFrequencyTable runs at the end of this
        ' function, because that sub sizes the custom frequency list from it.
        N_Table_Freqs = RadioList(SearchResult).NFreqTable
        MaxChans = RadioList(SearchResult).MaxChan       'Number of channels in this band
        DTMFEncode = RadioList(SearchResult).DTMF_Enc    'True value turns off the DTMF option key is code shortened
        SelCallEncode = RadioList(SearchResult).SelCall_Enc
        TwoToneEncode = RadioList(SearchResult).TwoTone_Enc 'True value turns on the 2Tone Encoder key  
        TwoToneDecode = RadioList(SearchResult).TwoTone_Dec 'True value turns on the Decoder 2Tone key
        ScanChan = RadioList(SearchResult).ScanChan     'Indicates that a 'Scan Channel is present in the GUI
        Zfixed = RadioList(SearchResult).Zfixed         'True Limits the TOT
        NChanfixed = RadioList(SearchResult).NChanfixed
        FamilyType = RadioList(SearchResult).FamilyType 'GUI Loads selected information for the entire Family of Radios
        R_Series = RadioList(SearchResult).R_Series     'Indicates that the Transmitter Is Off when model name so indicates
        NRB_Series = RadioList(SearchResult).NRB_Series
        MURS = RadioList(SearchResult).MURS
        AutoOn = RadioList(SearchResult).AutoOn         'Determines whether the GUI allows syncing the Transmit and Receive frequencies
        WidebandEn = RadioList(SearchResult).WidebandEn

        ' Both branches clear the list and then add the same four entries at indexes 0-3, so those
        ' positions mean the same for every model. Index 4 is DoorCom for R_Series models and
        ' Weather for non-R VHF models; non-R UHF models have no index 4. The P2 Weather checkbox
        ' is shown only in the non-R VHF case.
        If R_Series Then
            cmbRadioIInfo.Items.Clear()
            cmbRadioIInfo.Items.Add("Radio Identification")
            cmbRadioIInfo.Items.Add("Radio Operation")
            cmbRadioIInfo.Items.Add("P2 Button")
            cmbRadioIInfo.Items.Add("Selcall")
            cmbRadioIInfo.Items.Add("DoorCom")
            chkP2Weather.Visible = False
        Else
            cmbRadioIInfo.Items.Clear()
            cmbRadioIInfo.Items.Add("Radio Identification")
            cmbRadioIInfo.Items.Add("Radio Operation")
            cmbRadioIInfo.Items.Add("P2 Button")
            cmbRadioIInfo.Items.Add("Selcall")
            If VHFmodel Then
                cmbRadioIInfo.Items.Add("Weather")
                chkP2Weather.Visible = True
            Else
                chkP2Weather.Visible = False
            End If
        End If

        'The following provides frequency limiting functions for the Canadian DMR Radio Models
        CAN = False
        ' CAN, CAN_GMRS, DMR_BCLO_En and MixedModeEn start from their defaults on each call, so
        ' values left by a previously loaded model cannot carry over. Only the checks below change
        ' them.
        CAN_GMRS = False
        DMR_BCLO_En = True
        MixedModeEn = True
        'These are Beta V1 models, no MixedMode or Enhanced BCLO
        If DMR_fwrev = 1.0 Then
            ' DMR_BCLO_En is turned off only for an exact DMR_fwrev of 1.0; any other value leaves
            ' it True.
            DMR_BCLO_En = False
        End If
        ' MixedModeEn and the Mixed Mode channel type go together. An fwrev of 50.01 or lower
        ' gives three types (Off, Analog, DMR at indexes 0-2), while 50.02, for example, adds
        ' Mixed Mode at index 3. Both paths clear cbChanType first, so repeated calls do not stack
        ' entries.
        If fwrev <= 50.01 Then 'All these Beta V1 firmware models do not support Mixed Mode
            MixedModeEn = False
            cbChanType.Items.Clear()
            cbChanType.Items.Add("Off")
            cbChanType.Items.Add("Analog")
            cbChanType.Items.Add("DMR")
        Else
            cbChanType.Items.Clear()
            cbChanType.Items.Add("Off")
            cbChanType.Items.Add("Analog")
            cbChanType.Items.Add("DMR")
            cbChanType.Items.Add("Mixed Mode")
        End If


        ' ModelName, not RadioType, decides the market flags. Each Case matches the whole string,
        ' so the -CANADA-GMRS names fall only into the second Case and set CAN_GMRS without CAN. A
        ' name in neither list leaves both flags False.
        Select Case ModelName
            Case "LANRERO-447D-CANADA", "PBS-447D-CANADA",
                "LANRERO-147D-CANADA", "PBS-147D-CANADA",
                "R-147-CANADA", "R-447-CANADA"
                CAN = True
            Case "LANRERO-447D-CANADA-GMRS", "PBS-447D-CANADA-GMRS"
                CAN_GMRS = True
        End Select

        ' Only the table for the model's band is assigned; the other band's table keeps whatever
        ' it held before. In the VHF branch CAN is tested before MURS, so a Canadian model gets
        ' {1, 2} even if its MURS flag is set, and CAN_GMRS has no effect on VHF models.
        If VHFmodel Then
            If CAN Then
                VHF_Freq_Table = {1, 2}
            Else
                If MURS Then
                    VHF_Freq_Table = {1, 2, 19, 20, 21, 22, 23}
                Else
                    VHF_Freq_Table = {3, 4, 5, 6, 7, 8, 9, 10, 11, 12, 13, 14, 15, 16, 17, 18, 24, 25, 26, 27, 28, 29, 30, 31, 32, 33, 34}
                End If
            End If

        Else
            If CAN Then
                UHF_Freq_Table = {1, 2}
            ElseIf CAN_GMRS Then
                ' This branch is reached only when CAN is False. It selects entries 1-7 and 15-22.
                UHF_Freq_Table = {1, 2, 3, 4, 5, 6, 7, 15, 16, 17, 18, 19, 20, 21, 22}
            Else
                ' The general UHF set runs from 9 through 120 and then 122, without 121.
                UHF_Freq_Table = {9, 10, 11, 12, 13, 14, 15, 16, 17, 18, 19, 20, 21, 22, 23, 24, 25, 26, 27, 28, 29, 30, 31, 32, 33,
                34, 35, 36, 37, 38, 39, 40, 41, 42, 43, 44, 45, 46, 47, 48, 49, 50, 51, 52, 53, 54, 55, 56, 57, 58, 59, 60, 61, 62, 63,
                64, 65, 66, 67, 68, 69, 70, 71, 72, 73, 74, 75, 76, 77, 78, 79, 80, 81, 82, 83, 84, 85, 86, 87, 88, 89, 90, 91, 92, 93,
                94, 95, 96, 97, 98, 99, 100, 101, 102, 103, 104, 105, 106, 107, 108, 109, 110, 111, 112, 113, 114, 115, 116, 117, 118, 119, 120, 122}
            End If
        End If

        ' Called after the band table has been chosen and before the custom frequency combo is
        ' rebuilt.
        Init_Freq_Table_NB2()

        ' Runs last so it sees the N_Table_Freqs value loaded above. It keeps the combo's current
        ' selection index when that index still fits the rebuilt list.
        SetFrequencyTable() 'Load up the Custom Frequency Table


    End Function

    ' *** LoadToolTips subs load the ToolTips on the GUI ***
    Private Sub LoadToolTipsScan()

        ' Attaches help text to the Scan tab controls through ToolTip1. One string variable is
        ' reused: SetToolTip stores the text passed at each call, so reassigning str later does
        ' not change tooltips already set.
        Dim str As String
        'ScanList

        str = "Check this box to enable the Scan Channel on the channel."
        ' The same sentence goes to all twenty per-channel scan checkboxes, chkScanLstEn1 through
        ' chkScanLstEn20. A channel checkbox added to the form needs its own call here to get the
        ' text.
        ToolTip1.SetToolTip(chkScanLstEn1, str)
        ToolTip1.SetToolTip(chkScanLstEn2, str)
        ToolTip1.SetToolTip(chkScanLstEn3, str)
        ToolTip1.SetToolTip(chkScanLstEn4, str)
        ToolTip1.SetToolTip(chkScanLstEn5, str)
        ToolTip1.SetToolTip(chkScanLstEn6, str)
        ToolTip1.SetToolTip(chkScanLstEn7, str)
        ToolTip1.SetToolTip(chkScanLstEn8, str)
        ToolTip1.SetToolTip(chkScanLstEn9, str)
        ToolTip1.SetToolTip(chkScanLstEn10, str)
        ToolTip1.SetToolTip(chkScanLstEn11, str)
        ToolTip1.SetToolTip(chkScanLstEn12, str)
        ToolTip1.SetToolTip(chkScanLstEn13, str)
        ToolTip1.SetToolTip(chkScanLstEn14, str)
        ToolTip1.SetToolTip(chkScanLstEn15, str)
        ToolTip1.SetToolTip(chkScanLstEn16, str)
        ToolTip1.SetToolTip(chkScanLstEn17, str)
        ToolTip1.SetToolTip(chkScanLstEn18, str)
        ToolTip1.SetToolTip(chkScanLstEn19, str)
        ToolTip1.SetToolTip(chkScanLstEn20, str)

        ' vbCrLf splits the text into separate lines inside the tooltip. The 1-7.97 second range
        ' is only stated to the user; these subs set text and apply no limit to the input.
        str = "Enter a value between 1-7.97 seconds to set the time that the radio will wait before it resumes" & vbCrLf &
            "scanning after having received a signal on one of the scanned channels."
        ToolTip1.SetToolTip(rtbScanResDel, str)

        str = "Enter a value between 1-7.97 seconds to set the time that the radio will wait before it" & vbCrLf &
            "resumes scanning after transmitting on one of the scanned channels."
        ToolTip1.SetToolTip(rtbResDelAftTx, str)

        str = "Checking this box allows the user to temporarily remove a channel from the Scan list" & vbCrLf &
              "while operating the radio."
        ToolTip1.SetToolTip(chkChnlBlocking, str)

        ' Three lines joined by two vbCrLf breaks keep this longer explanation narrow on screen.
        str = "After receiving a signal on the Scan Channel, the user can step through the channels by" & vbCrLf &
              "pressing the Channel Selector button until a beep is heard, identifying the last" & vbCrLf &
              "channel that was received on the Scan Channel."
        ToolTip1.SetToolTip(chkLastActChBeep, str)

        str = "Enter a value between 1-7.97 seconds to set how often the radio will look for" & vbCrLf &
               "the priority channel when priority scan is enabled."
        ToolTip1.SetToolTip(rtbScan_2, str)


        str = "When this box is checked the radio will beep if it receives a signal on" & vbCrLf &
              "the priority channel while in Scan mode."
        ToolTip1.SetToolTip(chkPriorityBeeps, str)

        str = "When this box is checked the radio will transmit on the Priority channel when" & vbCrLf &
              "the PTT is pressed while in Scan mode, otherwise it will transmit on the" & vbCrLf &
              "channel that last received a signal."
        ToolTip1.SetToolTip(chkPTTJump, str)

        str = "Check this box to make the first channel in the Scan list a priority channel."
        ToolTip1.SetToolTip(chkPriority, str)

        str = "Select the Priority Channel."
        ToolTip1.SetToolTip(cmbPrioirityChannel, str)

    End Sub
    ''' <summary>
    ''' Attaches help text to the analog contact list and editor controls, reusing one string
    ''' variable in the same way as the Scan sub.
    ''' </summary>
    Private Sub LoadToolTips_AnalogContacts()

        Dim str As String
        'EditAnalogControl

        str = "Click to view and edit the radio Analog Contacts."
        ToolTip1.SetToolTip(dgvAnalogControl, str)

        str = "The Contact Name can be set to any 8-character alphanumeric name."
        ToolTip1.SetToolTip(rtbEditAnalogCntlName, str)

        str = "The Contact Type can be set to None, 2-Tone Table, 2-Tone Custom, DTMF or Selcall."
        ToolTip1.SetToolTip(cmbEditAnalogCntlType, str)

        str = "For Contact Type DTMF or Selcall, enter a 3-9 digit code for the selected contact. "
        ToolTip1.SetToolTip(rtbCntlDTMFselcallCode, str)

        str = "This sets the length of time the radio will wait to send the Analog Contact code after" & vbCrLf &
              "the transmitter has been activated. This time can be programmed for 1-8000 mS."
        ToolTip1.SetToolTip(rtblEditAnalogCntlTStartDly, str)

        ' The count of nine frequency pairs is only stated in the text; the combo's items are not
        ' filled here.
        str = "Use this scrolling selection box to program 2-Tone Analog Contact to" & vbCrLf &
              "one of 9 pre-programmed frequencies pairs."
        ToolTip1.SetToolTip(cmbEditAnalogCntl2ToneTbl, str)

        str = "Enter the 1st tone frequency of a 2-Tone Analog Contact. The frequency entered must be between 300-1500 Hz."
        ToolTip1.SetToolTip(rtbEditAnalogTone1, str)

        str = "Enter the 2nd tone frequency of a 2-Tone Analog Contact. The frequency entered must be between 300-1500 Hz."
        ToolTip1.SetToolTip(rtbEditAnalogTone2, str)

        str = "Enter the duration of the 1st tone frequency. The duration entered must be between 0.25-7.97 seconds."
        ToolTip1.SetToolTip(rtbEditAnalogToneDur1, str)

        str = "Enter the duration of the 2nd tone frequency. The duration entered must be between 0.25-7.97 seconds."
        ToolTip1.SetToolTip(rtbEditAnalogToneDur2, str)

        str = "Once programming of the selected Analog Contact is complete, press the Save button to save the changes."
        ToolTip1.SetToolTip(cmdAnalogControlsSave, str)

        str = "Press the Cancel button to revert to the previously saved programming."
        ToolTip1.SetToolTip(cmdAnalogControlsCancel, str)

    End Sub
    ''' <summary>
    ''' Attaches help text to the DMR contact list and editor controls, one string per control.
    ''' </summary>
    Private Sub LoadToolTipsDMR_Contacts()

        Dim str As String

        'EditDMRContacts

        str = "Click to view and edit the radio DMR Contacts."
        ToolTip1.SetToolTip(dgvDMRContacts, str)

        str = "The Contact Type can be set to None, Group Call, Individual Call or All Call."
        ToolTip1.SetToolTip(cmbCont_CallType, str)

        str = "The Contact Name can be set to any 8-character alphanumeric name."
        ToolTip1.SetToolTip(rtbContactName, str)

        ' 16,777,215 is 2^24 - 1, the largest value that fits in 24 bits.
        str = "The Contact Code can be set to any number between 1 and 16,777,215."
        ToolTip1.SetToolTip(rtbContCode, str)

        str = "Once programming of the selected DMR Contact is complete, press the Save button to save the changes."
        ToolTip1.SetToolTip(cmdDMRContactSave, str)

        str = "Press the Cancel button to revert to the previously saved programming."
        ToolTip1.SetToolTip(cmdDMRContactCancel, str)

    End Sub
    ''' <summary>
    ''' Attaches help text to the Radio tab, including the Selcall, DoorCom and P2 button groups.
    ''' ModelProperties hides chkP2Weather for some models, but its tooltip is set here regardless,
    ''' so it is ready whenever the box is shown.
    ''' </summary>
    Private Sub LoadToolTipsRadioTab()

        Dim str As String

        'Radio

        str = "Check this box to reset analog paging decode."
        ToolTip1.SetToolTip(chkDecodeReset, str)

        str = "Check this box to set a fixed microphone gain. If not checked the microphone gain is" & vbCrLf &
              "automatically adjusted depending on the audio level present."
        ToolTip1.SetToolTip(chkFixedMicGain, str)

        str = "Enter a Fixed Microphone Gain between 0 and 255."
        ToolTip1.SetToolTip(rtbFixedMicGain, str)

        str = "Check this box to set the speaker sidetone volume to a constant volume level" & vbCrLf &
              "of 0-10, regardless of volume control setting."
        ToolTip1.SetToolTip(chkSidetoneVolume, str)

        str = "Select the level of the Fixed Sidetone Volume."
        ToolTip1.SetToolTip(cmbSidetoneVolume, str)

        str = "Enter a value between 1-255 seconds to limit the time the radio can continuously transmit."
        ToolTip1.SetToolTip(rtbTXTimeOut, str)

        str = "After a DMR call has been received from a DMR Contact contained in the channel’s Group List," & vbCrLf &
              "the DMR Callback Time defines how long you have to respond to the call before" & vbCrLf &
              "the DMR returning to the Primary TX Contact."
        ToolTip1.SetToolTip(rtbDMR_CallbackTime, str)

        str = "With this box checked the radio is on whenever power is applied to the radio. This allows the radio" & vbCrLf &
              "to automatically turn back on if power has been lost."
        ToolTip1.SetToolTip(chkAlwaysOn, str)

        str = "With this box checked the radio will always turn on to Channel 1, otherwise the radio turns on" & vbCrLf &
              "to the channel that was selected when you last turned the radio off."
        ToolTip1.SetToolTip(chkTurnOn2Chan1, str)

        str = "Enter up to 35 characters of text to help identify the radio."
        ToolTip1.SetToolTip(rtbCustID, str)

        str = "An 8-character password can be entered here to restrict reading of the radio information."
        ToolTip1.SetToolTip(rtbPw, str)

        ' Each doubled quote inside the literal yields one quotation mark in the displayed text,
        ' so the tooltip shows Radio ID in quotes.
        str = "Radio DMR ID (this unit)- can be used to identify the base in an DMR System, and" & vbCrLf &
              "also as the caller's ID for receiving an Individual Call or making a Voice Call." & vbCrLf &
              "It is also known as ""Radio ID"". It can be set from 1 to 16,776,415."
        ToolTip1.SetToolTip(rtbDMRUnitID, str)

        str = "A three-character field available to enter the initials, or any other" & vbCrLf &
              "identification, of the last person to program the radio."
        ToolTip1.SetToolTip(rtbFinger, str)

        str = "This sets the length of time the radio will wait to send the Selcall code after the transmitter" & vbCrLf &
              "has been activated. This time can be programmed for 1-8000 mS."
        ToolTip1.SetToolTip(rtbLeadDelay, str)

        str = "This sets the time each digit of the Selcall code is transmitted. This time can be programmed for 1-1000 mS."
        ToolTip1.SetToolTip(rtbToneDuration, str)

        ' One frequency hint is shared by the fourteen Selcall digit boxes, 0-9 and A-D; the
        ' Repeat box gets its own text next.
        str = "Enter a frequency between 300-3000 Hz for any Selcall code digit."
        ToolTip1.SetToolTip(rtbIDCode_0, str)
        ToolTip1.SetToolTip(rtbIDCode_1, str)
        ToolTip1.SetToolTip(rtbIDCode_2, str)
        ToolTip1.SetToolTip(rtbIDCode_3, str)
        ToolTip1.SetToolTip(rtbIDCode_4, str)
        ToolTip1.SetToolTip(rtbIDCode_5, str)
        ToolTip1.SetToolTip(rtbIDCode_6, str)
        ToolTip1.SetToolTip(rtbIDCode_7, str)
        ToolTip1.SetToolTip(rtbIDCode_8, str)
        ToolTip1.SetToolTip(rtbIDCode_9, str)
        ToolTip1.SetToolTip(rtbIDCode_A, str)
        ToolTip1.SetToolTip(rtbIDCode_B, str)
        ToolTip1.SetToolTip(rtbIDCode_C, str)
        ToolTip1.SetToolTip(rtbIDCode_D, str)

        str = "Enter a frequency between 300-3000 Hz for the Repeat code."
        ToolTip1.SetToolTip(rtbIDCode_Repeat, str)

        str = "Selecting a Selcall tone set from the list will fill the digit" & vbCrLf &
              "frequencies and tone duration with the selected standard."
        ToolTip1.SetToolTip(cmbSelCall, str)

        str = "Doorcom Manager Lock Out."
        ToolTip1.SetToolTip(chkManagerLO, str)

        str = "Doorcom Call Tone Type Door Bell."
        ToolTip1.SetToolTip(optDoorBell, str)

        str = "Doorcom Call Tone Type Ringtone."
        ToolTip1.SetToolTip(optRingtone, str)

        str = "Doorcom Call Tone Type None."
        ToolTip1.SetToolTip(optNone, str)

        str = "Doorcom Receive Mode Auto Turn Off."
        ToolTip1.SetToolTip(rbAutoTurnOff, str)

        str = "Doorcom Receive Mode Intercom."
        ToolTip1.SetToolTip(rbIntercom, str)

        ' The DoorCom reset-time range of 1 to 255 appears only in the text; nothing here checks
        ' the value entered.
        str = "Doorcom Automatic Turn-Off Reset Time. (1 to 255)"
        ToolTip1.SetToolTip(rtb_InactivityTime, str)

        str = "Check this box to initiate channel scanning with the P2 button."
        ToolTip1.SetToolTip(chkP2Scan, str)

        str = "When checked, pressing the P2 button will start the weather channel."
        ToolTip1.SetToolTip(chkP2Weather, str)

        str = "Check this box to send a call tone on the current operating channel."
        ToolTip1.SetToolTip(chkP2SendCallTone, str)

        str = "Check this box to monitor the current operating channel."
        ToolTip1.SetToolTip(chkP2Monitor, str)

        str = "Check this box to place the radio on the last channel received."
        ToolTip1.SetToolTip(chkP2LastChCall, str)

        ' The two P2 slots each have a checkbox and a combo. Both DMR contact checkboxes share one
        ' text, and the same sharing holds for the analog checkbox pair and the two combo pairs
        ' below.
        str = "Check this box to transmit to a DMR contact contained in the DMR Contacts list." & vbCrLf &
              "The DMR contact is selected from the pulldown list."
        ToolTip1.SetToolTip(chkP2_DMR_Contact_1, str)
        ToolTip1.SetToolTip(chkP2_DMR_Contact_2, str)

        str = "Check this box to transmit to an analog contact contained in the Analog Contacts" & vbCrLf &
              "list. The Analog contact is selected from the pulldown list."
        ToolTip1.SetToolTip(chkP2_Analog_Control_1, str)
        ToolTip1.SetToolTip(chkP2_Analog_Control_2, str)


        str = "Selects the DMR contact when the P2 button is pressed."
        ToolTip1.SetToolTip(cmbP2_DMR_Contact_1, str)
        ToolTip1.SetToolTip(cmbP2_DMR_Contact_2, str)

        str = "Selects the analog contact when the P2 button is pressed."
        ToolTip1.SetToolTip(cmbP2_Analog_Control_1, str)
        ToolTip1.SetToolTip(cmbP2_Analog_Control_2, str)


    End Sub

End Class
