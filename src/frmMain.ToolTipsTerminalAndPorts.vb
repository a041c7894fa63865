' Sets the hover help text for the form's editing controls, runs a serial terminal that sends
' typed keys upper-cased to the radio and appends whatever the radio sends back, and rechecks or
' rediscovers the serial port when Windows reports a device change. Frequency boxes are validated
' against channel-step multiples and then stored as two-byte values in RadioData.UserPrefs for the
' selected channel. State is shared through form fields: rtb_Enter records OldValue and MyLength
' when a box gains focus, rtb_KeyDown shrinks MaxLength when Enter is pressed, and EnterFreqCR
' later restores MaxLength and falls back to OldValue on bad input. The Searching4Com flag is
' raised while FindPorts3 queries WMI so that WndProc ignores device changes during the search,
' and lblComStatus reading "Connected" gates both terminal typing and the port restart in
' FindPorts.
Imports System.Management

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "Load Tooltips"

    ''' <summary>
    ''' Called last from LoadToolTips; where one description covers a tone box and its matching
    ''' duration box, the same text is attached to both so hovering either shows the full
    ''' description.
    ''' </summary>
    Private Sub LoadToolTipsAnalogPagingDeecode()

        Dim ItemText As String

        ' ItemText is reused for every control; SetToolTip takes the string's value at the moment
        ' of the call, so reassigning ItemText afterwards does not change tooltips that were
        ' already set.
        ItemText = "Nine predetermined 2-tone codes are preprogrammed into the unit and numbered." & vbNewLine & _
                    "These nine codes are supported by other Ralredor radio products which have 2-tone" & _
                    vbNewLine & "signaling as an option."
        ToolTip1.SetToolTip(Me.cmb2ToneDecodeTable, ItemText)

        ItemText = "The 1st tone of the 2-tone sequence can be programmed to any audio frequency between" & vbNewLine & _
                    "300 and 1500 Hz. In addition, its minimum on time for decoding" & vbNewLine & _
                    "can be programmed from .25 to 8 seconds."
        ToolTip1.SetToolTip(Me.rtbDecode1stTone, ItemText)
        ToolTip1.SetToolTip(Me.rtbDecode1stDur, ItemText)

        ItemText = "The 2nd tone of the 2-tone sequence can be programmed to any audio frequency between" & vbNewLine & _
                     "300 and 1500 Hz with 1 Hz resolution. In addition, its minimum on time for decoding" & vbNewLine & _
                     "can be programmed from .25 to 8 seconds."
        ToolTip1.SetToolTip(Me.rtbDecode2ndTone, ItemText)
        ToolTip1.SetToolTip(Me.rtbDecode2ndDur, ItemText)

        ItemText = "The All Call tone (all units respond) can be programmed to any frequency between 300" & vbNewLine & _
                     "and 1500 Hz. In addition, its minimum on time for decoding can be programmed from" & vbNewLine & _
                     ".25 to 8 seconds."

        ToolTip1.SetToolTip(Me.rtbDecodeAllCallTone, ItemText)
        ToolTip1.SetToolTip(Me.rtbDecodeAllCallDur, ItemText)

        ItemText = "With this box checked a ringing tone will be heard on the radio speaker any time" & vbNewLine & _
                    "the 2-tone, DTMF or Selcall code has been successfully decoded."

        ToolTip1.SetToolTip(Me.chkRingTonePagDec, ItemText)

        ItemText = "If this box is checked the radio will transmit a transpond tone after the 2-tone, DTMF" & vbNewLine & _
                    "or Selcall code has been successfully decoded to let the user sending the" & vbNewLine & _
                    "code know that it has been received."

        ToolTip1.SetToolTip(Me.chkTranspondPagDec, ItemText)

        ItemText = "With this box checked the radio cannot decode the 2-Tone, DTMF or Selcall code unless the" & vbNewLine & _
                    "correct QC or DQC subtone is also decoded. If not checked 2-tone, DTMF or" & vbNewLine & _
                    "Selcall is decoded regardless of subtone."

        ToolTip1.SetToolTip(Me.ChkDecod_w_SubtonePagDec, ItemText)

        ItemText = "Check this box to enable Group Call tone decoding. When using 2-Tone, Group Call decoding occurs" & vbNewLine & _
                    "when the 1st tone is received continuously for the same duration as programmed for All Call."

        ToolTip1.SetToolTip(Me.chkGroupCallPagDec, ItemText)

        ItemText = "Checking this box will enable All Call tone decode."

        ToolTip1.SetToolTip(Me.chkAllCallPagDec, ItemText)

        ItemText = "When selected, the radio will be set to Paging Decode mode any time the channel is selected."

        ToolTip1.SetToolTip(Me.chkSQ_Chan_SelPagDec, ItemText)

        ItemText = "When selected, the radio will be set to Paging Decode mode after a period" & vbNewLine & _
                    "of inactivity greater than the Auto Reset Time."

        ToolTip1.SetToolTip(Me.chkAutoResetPagDec, ItemText)

        ItemText = "Sets the length of time the radio can go with no activity before Auto Reset places it into" & vbNewLine & _
                    "Paging Decode mode. If Monitor Trip is set, the radio will only remain in Monitor mode" & vbNewLine & _
                    "for the Auto Reset Time if the page is not answered. (5 to 255 Sec)"

        ToolTip1.SetToolTip(Me.rtbResetTime, ItemText)

        ItemText = "Enter a 3-7 digit DTMF or Selcall Unit Call code."

        ToolTip1.SetToolTip(Me.rtbDecodeUnitCode, ItemText)

        ItemText = "Enter a 3-7 digit DTMF or Selcall Group Call code."

        ToolTip1.SetToolTip(Me.rtbGrpCall, ItemText)

        ItemText = "Enter a 3-7 digit DTMF or Selcall All Call code."

        ToolTip1.SetToolTip(Me.rtbAllCall, ItemText)

    End Sub
    ''' <summary>
    ''' Entry point for all hover help: sets the general channel, signalling, volume and weather
    ''' tooltips, then calls the section loaders; if a loader sets text for a control already set
    ''' here, the later call replaces it.
    ''' </summary>
    Private Sub LoadToolTips()

        Dim ItemText As String

        ItemText = "Checking this box will disable the Reminder Ring Tone."

        ToolTip1.SetToolTip(Me.chkDisableRingToneEnable, ItemText)

        ItemText = "Press the Paging Decode button to program the channel for 2-Tone, DTMF or Selcall" & vbNewLine & _
                    "paging decode. The button will indicate the current paging decode type."

        ToolTip1.SetToolTip(Me.cmdPagingDecode, ItemText)

        ItemText = "When a DMR channel is programmed for repeater operation, set Repeater Mode to ON." & vbNewLine & _
                    "TDMA operation is not available in repeater operation."

        ToolTip1.SetToolTip(Me.chkRepeaterModeEn, ItemText)

        ItemText = "Press the RX Group List button to open a screen of available DMR Contacts." & vbNewLine & _
                    "Select all DMR Contacts you would like to receive on the selected channel."

        ToolTip1.SetToolTip(Me.cmdDMR_RX_Contacts, ItemText)

        ItemText = "The radio P1 button can be used to select an alternative to the primary TX Contact." & vbNewLine & _
                   "Pressing the P1 Contact List button will open a screen of available DMR Contacts." & vbNewLine & _
                   "Select the DMR contacts that will be available for selection with the P1 button."

        ToolTip1.SetToolTip(Me.cmdDMR_TX_Contacts, ItemText)

        ItemText = "This is the DMR Contact sent when the PTT button is pressed, and must match a" & vbNewLine & _
                    "contact in the RX Group List of the radios you wish to communicate with."

        ToolTip1.SetToolTip(Me.cmbDMR_TX_Prim_Contact, ItemText)

        ItemText = "Click to view and edit the radio channel programming."

        ToolTip1.SetToolTip(Me.dgvChSelect, ItemText)

        ItemText = "Enter up to 8 characters of text to help identify the radio channel."

        ToolTip1.SetToolTip(Me.rtbChanName, ItemText)

        ItemText = "Sets the channel type."

        ToolTip1.SetToolTip(Me.cbChanType, ItemText)

        ItemText = "Selects frequency from a list."

        ToolTip1.SetToolTip(Me.cmbFrqTable, ItemText)

        ItemText = "Selects subaudible tone/code from list. If a tone/code is selected the received" & vbNewLine & _
                    "signal must have the proper subaudible tone/code to be heard. None means no" & vbNewLine & _
                    "subaudible tone/code is required for the signal to be heard."

        ToolTip1.SetToolTip(Me.cmbRxScc, ItemText)

        ItemText = "Selects subaudible tone/code from list. This is required if a receiver is set for" & vbNewLine & _
                    "tone/code decoding. Then receivers setup to receive the selected subaudible tone" & vbNewLine & _
                    "will be able to receive the signal."

        ToolTip1.SetToolTip(Me.cmbTxScc, ItemText)

        ItemText = "Inverts polarity of digital signaling for use with other radios which require it."

        ' One polarity description serves both the decode and encode checkboxes.
        ToolTip1.SetToolTip(Me.chkQCDecodePol, ItemText)
        ToolTip1.SetToolTip(Me.chkQCEncodePol, ItemText)

        ItemText = "With this box checked the radio will emit a beep when the transmitter is" & vbNewLine & _
                   "first activated to indicate that it is ready to broadcast."

        ToolTip1.SetToolTip(Me.chkTxClearToTalkEna, ItemText)

        ItemText = "With this box checked the radio is unable to transmit on the" & vbNewLine & _
                   "channel when a signal is present on the receive."

        ToolTip1.SetToolTip(Me.chkTxInhibit, ItemText)

        ItemText = "The radio P1 button can be used select DTMF, Selcall or 2-Tone codes for transmission."

        ToolTip1.SetToolTip(Me.cmdP1AnalogControls, ItemText)

        ItemText = "Enables the encoding of DTMF tones."

        ToolTip1.SetToolTip(Me.OptANI_DTMFEn, ItemText)

        ItemText = "Enables the encoding of SelCall tones."

        ToolTip1.SetToolTip(Me.OptANI_Selcall, ItemText)

        ItemText = "Sets the type of radio data to edit, before reading a radio."

        ToolTip1.SetToolTip(Me.cmbType, ItemText)

        ItemText = "This data field programs the radio for the number of channels" & vbNewLine & _
                   "that can be selected with the channel selector."

        ToolTip1.SetToolTip(Me.rtbNumPosns, ItemText)

        ItemText = "Select a number between 0 and 7 to adjust the receiver carrier squelch setting. A number" & vbNewLine & _
                    "0 will set the squelch sensitivity to allow a weak, distant signal to be  received. A number" & vbNewLine & _
                    "7 will set the squelch sensitivity to block out all but strong, near range signals."

        ' The 0 to 7 squelch description is shared by the analog and DMR squelch selectors.
        ToolTip1.SetToolTip(Me.cmbAnalogSquelch, ItemText)
        ToolTip1.SetToolTip(Me.cmbDMRSquelch, ItemText)

        ItemText = "RX Color Code- The Channel can be programmed for a unique RX Color Code that will be used" & vbNewLine & _
                   "to mute unwanted communications, and provide the user smoother communications."
        ToolTip1.SetToolTip(Me.cmbRX_ColorCode, ItemText)

        ItemText = "TX Color Code- The Channel can be programmed for a unique TX Color Code that will be used" & vbNewLine & _
                   "to mute unwanted communications, and provide the user smoother communications."

        ToolTip1.SetToolTip(Me.cmbTX_ColorCode, ItemText)

        ItemText = "Radio DMR ID (this unit)- can be used to identify the base radio in a DMR System, and" & vbNewLine & _
                    "also as the caller's ID for receiving an Individual Call or making a Voice Call." & vbNewLine & _
                    "It is also known as ""Radio ID"". It can be set from 1 to 16,776,415."
        ToolTip1.SetToolTip(Me.rtbDMRUnitID, ItemText)

        ItemText = "Select the value that the radio will always turn on to."

        ToolTip1.SetToolTip(Me.cmbTurnOnVol, ItemText)

        ItemText = "Check this box to set the speaker volume of all radio alert beeps to a" & vbNewLine & _
                    "constant volume level of 0-10SidetoneVolume, regardless of volume control setting."

        ToolTip1.SetToolTip(Me.chkBeepVol, ItemText)

        ItemText = "Select the level of the constant beep volume."

        ToolTip1.SetToolTip(Me.cmbBeepVol, ItemText)

        ItemText = "Enter a value between 1-255 seconds to limit the time the radio can continuously transmit."

        ToolTip1.SetToolTip(Me.rtbTXTimeOut, ItemText)

        ItemText = "When programmed for Call Tone the radio will transmit a Call Alert Tone at a" & vbNewLine & _
                    "high level any time the Z-button is pressed."

        ToolTip1.SetToolTip(Me.rbSendCallToneHigh, ItemText)

        ItemText = "When programmed for Call Tone the radio will transmit a Call Alert Tone at a" & vbNewLine & _
                    "low level any time the Z-button is pressed."

        ToolTip1.SetToolTip(Me.rbSendCallToneLow, ItemText)

        ItemText = "The Call Tone Duration specifies how long the Call Tone will be heard. The duration" & vbNewLine & _
                  "can be programmed from 0.5 to 8 seconds."

        ToolTip1.SetToolTip(Me.rtbCALLTONEDuration, ItemText)
        ItemText = "Check this box to enable field training of the NOAA weather frequency on VHF radios." & vbNewLine & _
                "If not enabled the NOAA weather frequency can only be set with the PC programmer."

        ToolTip1.SetToolTip(Me.chkWXScan, ItemText)

        ItemText = "When checked, a Weather Channel is created to receive on the programmed NOAA weather frequency."

        ToolTip1.SetToolTip(Me.chkWxChan, ItemText)

        ItemText = "When checked the radio will listen for emergency broadcasts from the National Weather Service" & vbNewLine & _
                    "on the programmed NOAA weather frequency, regardless of which channel you are operating on."

        ToolTip1.SetToolTip(Me.chkWxAlert, ItemText)

        ItemText = "Select the NOAA weather frequency to be used for all weather features."

        ToolTip1.SetToolTip(Me.cmbWxFreq, ItemText)

        ' The section loaders run after the general tooltips, with the paging decode loader last.
        LoadToolTipsRadioTab()
        LoadToolTipsDMR_Contacts()
        LoadToolTips_AnalogContacts()
        LoadToolTipsScan()
        LoadToolTipsAnalogPagingDeecode()

    End Sub
#End Region

#Region "RadioTerminalFunctions"
    Private Sub rtbTerminal_PreviewKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.PreviewKeyDownEventArgs) Handles rtbTerminal.PreviewKeyDown

    End Sub

    ''' <summary>
    ''' Tab is swallowed so it never reaches the radio; any other key is sent only while
    ''' lblComStatus reads "Connected", otherwise it is dropped without sending.
    ''' </summary>
    Private Sub rtbTerminal_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles rtbTerminal.KeyPress

        If e.KeyChar = vbTab Then
            e.Handled = True
        ElseIf (lblComStatus.Text = "Connected") Then


            ' If the port was closed, SetSerialPort is called before the write so the key can
            ' still be sent.
            If (SerialPort1.IsOpen = False) Then Call SetSerialPort()

            Try
                ' Each key is sent as a single upper-cased character, so lower-case typing reaches
                ' the radio as capitals.
                SerialPort1.Write(UCase(e.KeyChar))
            Catch ex As Exception
                ' On a write failure the form leaves terminal mode: unchecking mradioTerminal also
                ' stops TerminalPoll through its CheckedChanged handler, the read, file and edit
                ' menus are re-enabled, and the main panel replaces the terminal.
                MessageBox.Show(ex.Message)
                mradioTerminal.Checked = False
                mradioRead.Enabled = True
                mradioTerminal.Enabled = True
                _menuFile_0.Enabled = True
                _menuEdit_0.Enabled = True
                rtbTerminal.Visible = False
                pnlMain.Visible = True
                Me.Cursor = Cursors.Default

            Finally
            End Try

        Else
            ' Whoa back up.  We are not connected to a radio, so this is not allowed yet.
        End If

        ' Clearing KeyChar keeps the typed character out of the box, so rtbTerminal shows only
        ' text appended from the port in SerialPort1_DataReceived.
        e.KeyChar = Nothing
    End Sub
#End Region

    ''' <summary>
    ''' Gives keyboard focus to whichever help box the mouse rests on; sender is typed as Object, so
    ''' Focus is a late-bound call.
    ''' </summary>
    Private Sub rtb_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
        rtbDTMFDevHelp.MouseHover, rtbPowerHelp.MouseHover, rtbVoiceDevHelp.MouseHover, _
        rtbQCDevHlp.MouseHover, rtbFreqHlp.MouseHover
        sender.Focus()
    End Sub

    ''' <summary>
    ''' Returns True unless closing or reopening an open port throws, which is how a device-change
    ''' message detects that the radio's port has gone. If IsOpen itself throws, Open stays False
    ''' and the closed-port branch runs.
    ''' </summary>
    Public Function FindPorts() As Boolean

        Dim Open As Boolean
        FindPorts = True
        Try
            Open = SerialPort1.IsOpen
        Catch ex As Exception
            MsgBox(ex)
        End Try

        ' An open port is closed and reopened as a probe; a failure on close returns at once
        ' without trying to reopen.
        If Open = True Then
            Try
                SerialPort1.Close()
            Catch ex As Exception
                FindPorts = False
                Exit Function
            End Try

            Try
                SerialPort1.Open()
            Catch x As Exception
                FindPorts = False
            End Try
        Else
            ' A port that is closed while the status still reads "Connected" means the link was
            ' lost, so menus that need the radio are disabled and StartThread is called.
            If lblComStatus.Text = "Connected" Then
                DisableMenusNoComm()
                StartThread()
            End If
        End If

    End Function

    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        ' Static, so its value survives between messages; nothing in this method changes it, so a
        ' failed FindPorts always closes the port.
        Static ClosePort As Boolean = True
        If m.Msg = WM_DEVICECHANGE Then
            ' WParam 7 is the device-change code sent when a device is added to or removed from
            ' the system device tree (DBT_DEVNODES_CHANGED).
            Select Case m.WParam
                Case 7
                    Try
                        ' While FindPorts3 is searching, device changes are ignored so the probe
                        ' does not close or reopen the port mid-search.
                        If Searching4Com = True Then
                        Else
                            If Not FindPorts() Then
                                DisableMenusNoComm()
                                StartThread()
                                DisableMenusNoComm()

                                ' USBComPort is cleared so no stale port number is kept once the
                                ' probe has failed.
                                USBComPort = 0
                                If ClosePort = True Then
                                    SerialPort1.Close()
                                End If

                            End If
                        End If
                    Catch ex As Exception
                        MsgBox(ex)
                    End Try
            End Select
        End If
        ' The base handler always runs, whether or not the message was acted on here.
        MyBase.WndProc(m)
    End Sub

    ''' <summary>
    ''' Returns True and sets CurrComPort when a USB device whose ID contains the given vendor and
    ''' product string is found, walking each USB controller-to-device link and looking up the
    ''' dependent device's PnP entry to read its name.
    ''' </summary>
    Private Function FindPorts3() As Boolean

        Dim objWMISearcher As New System.Management.ManagementObjectSearcher("Select * from Win32_USBControllerDevice")
        Dim objPort, objPro As ManagementObject
        Dim objPath As Array
        Dim PnPDevID, Des As String
        Dim DevID As Short
        Dim Start As String
        Dim colUSBControllerDevice, colSearchResults As ManagementObjectCollection
        Dim colComputerSystemInfo As ManagementObjectSearcher

        FindPorts3 = False

        ' Raised for the whole search so WndProc skips its port probe; it is lowered on both the
        ' found and not-found exits.
        Searching4Com = True

        colUSBControllerDevice = objWMISearcher.Get()

        For Each objPort In colUSBControllerDevice

            ' Dependent holds a WMI object path of the form ...Win32_PnPEntity.DeviceID="..."; the
            ' quotes are stripped and the text after the first "=" is kept as the device ID.
            PnPDevID = objPort.Properties("Dependent").Value.ToString

            Start = """"
            PnPDevID = Replace(PnPDevID, Start, "")
            objPath = Split(PnPDevID, "=")
            PnPDevID = objPath(1)

            ' The ID is placed in the WQL query as it came from the object path, so its
            ' backslashes are still in escaped form.
            colComputerSystemInfo = New ManagementObjectSearcher("Select * From Win32_PnPEntity Where DeviceID = '" & PnPDevID & "'")
            colSearchResults = colComputerSystemInfo.Get()

            For Each objPro In colSearchResults

                ' InStr returns a position, so any non-zero match counts as True.
                If InStr(objPro("DeviceID").ToString, "USB\VID_0425&PID_041C\") Then

                    Des = objPro("Name").ToString

                    FindPorts3 = True

                    ' The port number is read from the device name. For a name such as "Device
                    ' (COM12)": "COM" starts at 9, so DevID is 12; ")" is at 14, so Mid takes 2
                    ' characters, "12", and CurrComPort becomes 12.
                    DevID = CType(InStr(Des, "COM") + 3, Short)
                    CurrComPort = CType(Mid(Des, DevID, InStr(Des, ")") - DevID), Short)

                    Searching4Com = False
                    Exit Function

                End If

            Next

        Next

        Searching4Com = False
    End Function

    ''' <summary>
    ''' Runs only while the terminal menu item is checked; TerminalPoll_Tick also calls it directly,
    ''' passing Nothing for e, which the method does not use.
    ''' </summary>
    Private Sub SerialPort1_DataReceived(ByVal sender As Object, ByVal e As System.IO.Ports.SerialDataReceivedEventArgs) Handles SerialPort1.DataReceived

        ' The port raises this event on a worker thread, so the work is passed to the form's thread.
        If Me.InvokeRequired Then
            Me.BeginInvoke(New System.IO.Ports.SerialDataReceivedEventHandler(AddressOf SerialPort1_DataReceived), sender, e)
            Return
        End If

        Dim BTR As Integer

        If mradioTerminal.Checked = True Then
            If SerialPort1.IsOpen = True Then
                ' BTR stays 0 when the port is closed, so nothing is read.
                BTR = SerialPort1.BytesToRead
            Else
            End If

            If BTR > 0 Then
                Dim i, tmpIn As Integer
                ' BytesToRead is read again because more bytes may have arrived since the first
                ' check.
                tmpIn = SerialPort1.BytesToRead
                ' Declaring bytes(tmpIn) makes tmpIn + 1 elements; only the first tmpIn are filled
                ' and echoed.
                Dim bytes(tmpIn) As Byte
                SerialPort1.Read(bytes, 0, tmpIn)

                ' Each byte is turned into a character with Chr, and the whole batch is appended
                ' to the terminal in one call.
                Echo = Chr(bytes(0))
                For i = 1 To tmpIn - 1
                    Echo = Echo & Chr(bytes(i))
                Next
                rtbTerminal.AppendText(Echo)
            End If
        End If
    End Sub

    '--- Mono never raises DataReceived, so while the terminal is open this timer raises the same handler
    Private WithEvents TerminalPoll As New System.Windows.Forms.Timer With {.Interval = 50}
    ''' <summary>
    ''' The poll timer runs exactly while terminal mode is checked.
    ''' </summary>
    Private Sub mradioTerminal_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles mradioTerminal.CheckedChanged
        TerminalPoll.Enabled = mradioTerminal.Checked
    End Sub
    Private Sub TerminalPoll_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TerminalPoll.Tick
        ' Timer ticks run on the form's thread, so the handler skips BeginInvoke and reads the
        ' port directly.
        If SerialPort1.IsOpen AndAlso SerialPort1.BytesToRead > 0 Then SerialPort1_DataReceived(SerialPort1, Nothing)
    End Sub

    ''' <summary>
    ''' Loads a saved data file into the form, then rebuilds the output buffer and saves it as a new
    ''' file. A failure at any step stops the chain, and each failure except a load failure resets
    ''' Reading.
    ''' </summary>
    Private Sub OpenFileSaveAsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
         OpenFileSaveAsToolStripMenuItem.Click

        MyCancel = False
        If Not RecallRadioData() Then
            ' MyCancel is set when the user cancels the file dialog, which suppresses the error
            ' message for that case.
            If Not (MyCancel) Then
                MsgBox("Error reading data file...", MsgBoxStyle.Critical, _
                       "File System Error")
            End If
            Reading = False
        Else
            If Not LoadMainFormData() Then
                MsgBox("Error loading form data...", MsgBoxStyle.Critical, _
                        "Form System Error")
                Reading = False

            Else

                ' When RadioDataToOutbuf returns False, nothing is saved and no message is shown.
                If RadioDataToOutbuf(RadioType, ModelName, fwrev, MemMapId) Then
                    If Not (saveRadioData()) Then
                        MsgBox("Error saving data file...", MsgBoxStyle.Critical, _
                                "File System Error")
                    End If
                End If

            End If

        End If

    End Sub
    Private Sub tsmRadioPersonality_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Disposing the default instance after the dialog closes means the next use of
        ' frmPersonality creates a new form.
        frmPersonality.ShowDialog()
        frmPersonality.Dispose()
    End Sub

    Private Sub tsmRadioID_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Disposing the default instance after the dialog closes means the next use of
        ' frmReadOnlyHidden creates a new form.
        frmReadOnlyHidden.ShowDialog()
        frmReadOnlyHidden.Dispose()
    End Sub

#Region "KeyPress Utility Routines"

    ''' <summary>
    ''' Converts a stored tone value to a frequency string as 3000000 divided by the value,
    ''' truncated to one decimal place. For example, 3000 gives "1000" and 2001 gives 1499.25...,
    ''' shown as "1499.2".
    ''' </summary>
    Public Function Conv2ToneFreq(ByVal Tone As Single) As String
        Return (Math.Truncate(3000000 / Tone * 10) / 10).ToString
    End Function

    Public Function Conv2ToneDuration(ByVal Duration As Single) As String
        ' Durations are stored in units of 1/32 second, and 255 or more is shown as the 8-second
        ' maximum; 255 / 32 would otherwise show as 7.96.
        If Duration >= 255 Then Return "8"
        ' Truncated to two decimals, so 8 gives "0.25" and 100 gives 3.125, shown as "3.12".
        Return (Math.Truncate(Duration / 32 * 100) / 100).ToString
    End Function

    ''' <summary>
    ''' Validates a frequency box once Enter is pressed, reformats it to six decimals, and on a
    ''' valid range writes both the TX and RX frequencies of the selected channel into RadioData.
    ''' </summary>
    Public Sub EnterFreqCR(ByRef sender As RichTextBox)
        Dim Char0, mtext As String
        Dim i, ptr As Integer
        Dim freqInt As Double
        ptr = 0
        mtext = ""
        ' Restores the MaxLength saved by rtb_Enter, undoing the shrink rtb_KeyDown applies when
        ' Enter is pressed.
        sender.MaxLength = MyLength  'Maximum length of frequency

        ' Dashes are read as zeros for the numeric check only. "151.8--" is checked as "151.800",
        ' and Val stops at the first dash, so the box becomes "151.800000".
        For i = 1 To Len(sender.Text)
            Char0 = Mid(sender.Text, i, 1)
            If Char0 = "-" Then
                mtext = mtext & "0"

            Else
                mtext = mtext & Char0
            End If
        Next i
        If IsNumeric(mtext) Then
            If VHFmodel = True Then
                freqInt = Val(mtext) * 1000000

                ' VHF frequencies must be a multiple of 2500 or 3125 Hz. For example, 151.815 MHz
                ' is 151815000 Hz, which is 60726 × 2500, so it is accepted here but fails the
                ' 3125-only check used for other models.
                If (freqInt Mod 2500) = 0 Then
                    sender.Text = Format(Val(sender.Text), "###.000000")
                ElseIf (freqInt Mod 3125) = 0 Then
                    sender.Text = Format(Val(sender.Text), "###.000000")
                Else
                    ' On an invalid step the message is shown and the text saved on entry is
                    ' restored; the stored channel data is left unchanged.
                    MsgBox("The frequency entered, " & sender.Text & ", is not a valid frequency.", MsgBoxStyle.Exclamation, "Invalid Frequency")
                    sender.Text = OldValue
                    sender.SelectionAlignment = HorizontalAlignment.Center
                    Return
                End If

            Else

                freqInt = Val(mtext) * 1000000

                If (freqInt Mod 3125) = 0 Then
                    sender.Text = Format(Val(sender.Text), "###.000000")
                Else
                    MsgBox("The frequency entered, " & sender.Text & ", is not a valid frequency.", MsgBoxStyle.Exclamation, "Invalid Frequency")
                    sender.Text = OldValue
                    sender.SelectionAlignment = HorizontalAlignment.Center
                    Return
                End If


            End If
            ' When FreqRangeCheck returns False, the formatted text stays in the box but OldValue
            ' and RadioData are not updated.
            If FreqRangeCheck(sender) = False Then
            Else

                OldValue = sender.Text
                ' Both boxes are re-encoded whichever one was edited, and an empty box is skipped.
                If rtbTxFreq.Text <> "" Then
                    ptr = strToFreq(CDbl(rtbTxFreq.Text) * 1000000)
                    ' The value from strToFreq is split high byte first. For example, 0x1234 is
                    ' stored as 0x12 in index 0 and 0x34 in index 1 for the channel in chanselect.
                    RadioData.UserPrefs.TXFreq(chanselect, 0) = Fix(ptr / 256) And &HFF
                    RadioData.UserPrefs.TXFreq(chanselect, 1) = ptr And &HFF
                End If
                If rtbRxFreq.Text <> "" Then
                    ptr = strToFreq(CDbl(rtbRxFreq.Text) * 1000000)
                    RadioData.UserPrefs.RXFreq(chanselect, 0) = Fix(ptr / 256) And &HFF
                    RadioData.UserPrefs.RXFreq(chanselect, 1) = ptr And &HFF
                End If

            End If
        Else
            ' Non-numeric text is put back to OldValue only for the RX box; any other box keeps
            ' what was typed.
            If sender.Name = rtbRxFreq.Name Then sender.Text = OldValue
            sender.SelectionAlignment = HorizontalAlignment.Center

        End If

    End Sub

    ''' <summary>
    ''' Key filter for frequency boxes. Backspace passes through, Enter triggers validation, a
    ''' second "." is refused, a "." is inserted automatically after the third character, and every
    ''' other non-digit is rejected.
    ''' </summary>
    Public Sub EnterFreq(ByRef e As System.Windows.Forms.KeyPressEventArgs, ByRef sender As RichTextBox)

        Select Case e.KeyChar

            Case ControlChars.Back
                Exit Sub

            Case ControlChars.Cr

                ' A box holding only a line break is emptied so the check does not see it as
                ' input.
                If sender.Text = vbCr Or sender.Text = vbLf Then sender.Text = ""

                ' Clearing the key keeps the carriage return out of the box before EnterFreqCR
                ' validates it.
                e.KeyChar = ""
                EnterFreqCR(sender)

            Case "."
                If InStr(1, sender.Text, ".", CompareMethod.Text) Then
                    e.KeyChar = ""
                    e.Handled = True
                    Debug.Print("found")
                End If

            Case Else
                chkSel = sender.SelectionStart
                ' When the caret sits at position 3 with no "." yet, the dot is inserted for the
                ' user. After typing "151", the next digit "8" turns the text into "151." with the
                ' caret at 4, and the 8 then lands after the dot, giving "151.8".
                If (chkSel = 3) And (InStr(1, sender.Text, ".", CompareMethod.Text) = 0) Then
                    sender.Text = Strings.Left(sender.Text, chkSel) & "." & Strings.Right(sender.Text, Len(sender.Text) - chkSel)
                    sender.SelectionAlignment = HorizontalAlignment.Center
                    chkSel = 4
                    sender.SelectionStart = chkSel
                    ' A selection is shortened by one to allow for the character just inserted
                    ' before it.
                    If (sender.SelectionLength > 0) Then
                        sender.SelectionLength = sender.SelectionLength - 1
                    End If
                End If
                ' Non-digits are suppressed here, after the auto-dot step, so the dot is still
                ' added even when the key itself is then rejected.
                If Not Char.IsDigit(e.KeyChar) Then e.Handled = True
        End Select

    End Sub

#End Region

    ''' <summary>
    ''' Runs when any listed box gains focus, recording its MaxLength in MyLength and its text in
    ''' OldValue; EnterFreqCR relies on both to restore the box.
    ''' </summary>
    Private Sub rtb_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
       rtbDTMFOffTime.Enter, rtbDTMFOnTime.Enter, rtbDTMFStartDly.Enter, rtbTwoToneEnStartDel.Enter, _
       rtbSidetoneLvl.Enter, rtbNumPosns.Enter, rtbChanName.Enter, rtbTxFreq.Enter, rtbRxFreq.Enter, _
       rtbDecodeUnitCode.Enter, rtbAllCall.Enter, rtbGrpCall.Enter, rtbResetTime.Enter, rtbCustID.Enter, _
       rtbRepeaterAddress.Enter, rtbMixedChanHangTime.Enter, rtbANI_IDCode.Enter, rtbContactName.Enter, _
       rtbContCode.Enter, rtbToneDuration.Enter, rtbLeadDelay.Enter, rtbIDCode_8.Enter, rtbIDCode_9.Enter, _
       rtbIDCode_A.Enter, rtbIDCode_B.Enter, rtbIDCode_C.Enter, rtbIDCode_D.Enter, rtbIDCode_Repeat.Enter, _
       rtbIDCode_0.Enter, rtbIDCode_1.Enter, rtbIDCode_2.Enter, rtbIDCode_6.Enter, rtbIDCode_7.Enter, _
       rtbIDCode_3.Enter, rtbIDCode_4.Enter, rtbIDCode_5.Enter, rtbTXTimeOut.Enter, rtbDMR_CallbackTime.Enter, _
       rtbToneDel.Enter, rtb_InactivityTime.Enter, rtbEditAnalogCntlName.Enter, rtblEditAnalogCntlTStartDly.Enter, _
       rtbEditAnalogToneDur2.Enter, rtbEditAnalogToneDur1.Enter, rtbEditAnalogTone1.Enter, rtbEditAnalogTone2.Enter, _
       rtbCntlDTMFselcallCode.Enter, rtbDecodeAllCallDur.Enter, rtbDecodeAllCallTone.Enter, rtbDecode2ndDur.Enter, _
       rtbDecode1stDur.Enter, rtbDecode2ndTone.Enter, rtbDecode1stTone.Enter, rtbCALLTONEDuration.Enter, _
       rtbDebugCaseSerialNumb.Enter, rtbMainDebugPCBSerialNumb.Enter, rtbDMRUnitID.Enter, rtbFixedMicGain.Enter, _
       rtbDMRDebugPCBSerialNumb.Enter, rtbPw.Enter, rtbFinger.Enter

        MyLength = sender.MaxLength   'Maximum length of frequency
        OldValue = sender.Text     'Just in case the string is wrong, we will put it back

    End Sub

    ''' <summary>
    ''' Pressing Enter caps MaxLength at the current text length, so the line break from the
    ''' following key press cannot lengthen the text; EnterFreqCR resets MaxLength from MyLength.
    ''' sender is typed as Object, so these are late-bound calls.
    ''' </summary>
    Private Sub rtb_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles _
        rtbDTMFOffTime.KeyDown, rtbDTMFOnTime.KeyDown, rtbDTMFStartDly.KeyDown, rtbTwoToneEnStartDel.KeyDown, _
        rtbSidetoneLvl.KeyDown, rtbNumPosns.KeyDown, rtbChanName.KeyDown, rtbTxFreq.KeyDown, rtbRxFreq.KeyDown, _
        rtbDecodeUnitCode.KeyDown, rtbAllCall.KeyDown, rtbGrpCall.KeyDown, rtbResetTime.KeyDown, rtbCustID.KeyDown, _
        rtbRepeaterAddress.KeyDown, rtbMixedChanHangTime.KeyDown, rtbANI_IDCode.KeyDown, rtbContactName.KeyDown, _
        rtbContCode.KeyDown, rtbToneDuration.KeyDown, rtbLeadDelay.KeyDown, rtbIDCode_8.KeyDown, rtbIDCode_9.KeyDown, _
        rtbIDCode_A.KeyDown, rtbIDCode_B.KeyDown, rtbIDCode_C.KeyDown, rtbIDCode_D.KeyDown, rtbIDCode_Repeat.KeyDown, _
        rtbIDCode_0.KeyDown, rtbIDCode_1.KeyDown, rtbIDCode_2.KeyDown, rtbIDCode_6.KeyDown, rtbIDCode_7.KeyDown, _
        rtbIDCode_3.KeyDown, rtbIDCode_4.KeyDown, rtbIDCode_5.KeyDown, rtbTXTimeOut.KeyDown, rtbDMR_CallbackTime.KeyDown, _
        rtbToneDel.KeyDown, rtb_InactivityTime.KeyDown, rtbEditAnalogCntlName.KeyDown, rtblEditAnalogCntlTStartDly.KeyDown, _
        rtbEditAnalogToneDur2.KeyDown, rtbEditAnalogToneDur1.KeyDown, rtbEditAnalogTone1.KeyDown, rtbEditAnalogTone2.KeyDown, _
        rtbCntlDTMFselcallCode.KeyDown, rtbDecodeAllCallDur.KeyDown, rtbDecodeAllCallTone.KeyDown, rtbDecode2ndDur.KeyDown, _
        rtbDecode1stDur.KeyDown, rtbDecode2ndTone.KeyDown, rtbDecode1stTone.KeyDown, rtbCALLTONEDuration.KeyDown, _
        rtbDebugCaseSerialNumb.KeyDown, rtbMainDebugPCBSerialNumb.KeyDown, rtbDMRUnitID.KeyDown, rtbFixedMicGain.KeyDown, _
        rtbDMRDebugPCBSerialNumb.KeyDown, rtbPw.KeyDown, rtbFinger.KeyDown

        If (e.KeyCode = Keys.Enter) Then

            sender.MaxLength = sender.TextLength

        End If


    End Sub
End Class
