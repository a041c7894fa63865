' Drives the alignment tuning cycle on the form: a Tune button starts adjusting one radio
' parameter, the scroll bar streams new values to the radio, and Save or Cancel ends the session.
' AlignActiveFrame selects which frame's controls and radio commands are used. NowTuning and
' OldValue are set when tuning starts and tell Cancel which text box to restore and to what.
' cmdTune_Click dispatches to routines such as TuneFreq and TuneTone, which initialise the radio,
' may switch it to transmit, send a read command and position the scroll bar. Save commits and
' programs the value, Cancel writes OldValue back, and both switch transmit off and re-enable the
' frame selection that Tune disabled.
Option Explicit On
Imports System
Imports System.Management


Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Cancel runs first, so the value being tuned is put back from OldValue while NowTuning still
    ''' names it. Transmit is switched off and "*00" is sent afterwards, and only when the status
    ''' label reads exactly "Connected".
    ''' </summary>
    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click

        Call cmdCancel_Click(sender, e)

        If (lblComStatus.Text = "Connected") Then   ' make sure we have turned off V+ powers to radio'
            Call DeactivateRadioTx()
            Call SendCommandToRadio("*00", 0, Echo, 6)
        End If

        Call mEdit_Click(tmsTuneRadio, New System.EventArgs)

    End Sub

    ''' <summary>
    ''' One handler serves all six Tune buttons, and which routine runs depends only on
    ''' AlignActiveFrame, not on which button was pressed. An AlignActiveFrame value that matches
    ''' none of the six cases changes nothing except the control states set before and after the
    ''' Select.
    ''' </summary>
    Private Sub cmdTune_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDTMFTune.Click, cmdPowerTune.Click, cmdVoiceTune.Click, _cmdTune_3.Click, cmdFreqTune.Click, _cmdTune_6.Click

        ' Frame selection and Reset stay disabled for the whole tuning session; Save, Cancel, or
        ' TuneTone's no-radio exit re-enable them.
        flpSelect.Enabled = False
        lblSelect.Enabled = True
        cmdReset.Enabled = False

        Select Case AlignActiveFrame
            Case "Frequency"
                Call TuneFreq()
            Case "Tone"
                Call TuneTone()
            Case "Deviation"
                Call TuneDeviation()
            Case "DTMF"
                Call TuneAudioTone()
            Case "Power"
                Call TunePower()
            Case "Misc"
                Call TuneMisc()
        End Select

        cmdReset.BringToFront()
        Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' One handler serves all six Save buttons. Transmit is switched off before anything is
    ''' committed or programmed, so every frame's save starts from the same radio state.
    ''' </summary>
    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDTMFSave.Click, cmdPowerSave.Click, cmdVoiceSave.Click, _cmdSave_3.Click, cmdFreqSave.Click, _cmdSave_6.Click

        DeactivateRadioTx()

        Select Case AlignActiveFrame
            Case "Frequency"
                Call CommitFreqData()
                Call ProgramFrequencyData()
                cmdFreqSave.Enabled = False
                cmdFreqCancel.Enabled = False
                cmdFreqTune.Enabled = True
                cmdFreqTune.Focus()
                hsbFreqAdjust.Enabled = False
                rbAnalogFreq.Enabled = True

            Case "Tone"
                ' The Tone frame commits its own tone data but programs through
                ' ProgramDeviationData, the same routine the Deviation frame uses.
                Call CommitToneData()
                Call ProgramDeviationData()
                _cmdSave_3.Enabled = False
                cmdCancel_3.Enabled = False
                _cmdTune_3.Enabled = True
                _cmdTune_3.Focus()
                _hsbAdjust_3.Enabled = False
                rbQCDevNB.Enabled = True

            Case "Deviation"
                Call CommitVoiceData()
                Call ProgramDeviationData()
                cmdVoiceSave.Enabled = False
                cmdVoiceCancel.Enabled = False
                cmdVoiceTune.Enabled = True
                cmdVoiceTune.Focus()
                hsVoice.Enabled = False
                rbQCDevNB.Enabled = True
                rbVoiceNB.Enabled = True
                rbVoiceQCNB.Enabled = True
                rbDigitalDev.Enabled = True

            Case "DTMF"
                ' The DTMF frame calls Sleep(10) and sends "*828A00" with argument 4, and only
                ' after that commits and programs its data.
                Call Sleep(10)
                Call SendCommandToRadio("*828A00", 4, Echo, 6)
                Call CommitDTMFData()
                Call ProgramDTMFData()
                cmdDTMFSave.Enabled = False
                cmdDTMFCancel.Enabled = False
                cmdDTMFTune.Enabled = True
                cmdDTMFTune.Focus()
                hsbDTMFAdjust.Enabled = False
                ' The DTMF value boxes are locked and every DTMF option button is re-enabled, so
                ' another DTMF parameter can be picked for the next session.
                rtbSidetoneLvl.Enabled = False
                rtbTwoToneEnStartDel.Enabled = False
                rtbDTMFStartDly.Enabled = False
                rtbDTMFOnTime.Enabled = False
                rtbDTMFOffTime.Enabled = False
                rb2toneWBDev.Enabled = True
                rbDTMF_NBDev.Enabled = True
                rbSidetoneLvl.Enabled = True
                rbTwoToneEnStartDel.Enabled = True
                rbDTMFStartDly.Enabled = True
                rbDTMFOnTime.Enabled = True
                rbDTMFOffTime.Enabled = True

            Case "Power"
                Call CommitPowerData()
                Call ProgramPowerData()
                rbAnalogPwr.Enabled = True
                rbDigitalPwr.Enabled = True
                _OptSelect_22.Enabled = True
                _OptSelect_23.Enabled = True
                cmdPowerSave.Enabled = False
                cmdPowerCancel.Enabled = False
                cmdPowerTune.Enabled = True
                cmdPowerTune.Focus()
                hsbPowerAdjust.Enabled = False

            ' The Misc frame makes no commit or program call here; it only restores the option
            ' buttons, locks the value boxes and resets the buttons and scroll bar.
            Case "Misc"
                rbSqHys.Enabled = True
                rbDMR_RSSI_Detect.Enabled = True
                rbCS_Thresh.Enabled = True
                rbCODEC_RX_GAIN.Enabled = True
                rbCODEC_TX_GAIN.Enabled = True
                rbDMR_HANGTIME.Enabled = True
                rtbSqHys.Enabled = False
                rtbDMR_RSSI_Detect.Enabled = False
                rtbCS_Thresh.Enabled = False
                rtbCODEC_RX_GAIN.Enabled = False
                rtbCODEC_TX_GAIN.Enabled = False
                rtbDMR_HANGTIME.Enabled = False
                _cmdSave_6.Enabled = False
                _cmdCancel_6.Enabled = False
                _cmdTune_6.Enabled = True
                _cmdTune_6.Focus()
                _hsbAdjust_6.Enabled = False

        End Select

        ' These lines undo the lock placed by cmdTune_Click, so another frame can be chosen.
        flpSelect.Enabled = True
        lblSelect.Enabled = True
        cmdReset.Enabled = True
        cmdReset.BringToFront()

        Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' The six Cancel buttons share this handler, and cmdExit_Click also calls it directly. It
    ''' writes OldValue back into the text box that NowTuning names, so it relies on both having
    ''' been set by the Tune routine of the current session. A NowTuning code that belongs to
    ''' another frame matches no branch and restores nothing.
    ''' </summary>
    Public Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDTMFCancel.Click, cmdPowerCancel.Click, cmdVoiceCancel.Click, cmdCancel_3.Click, cmdFreqCancel.Click, _cmdCancel_6.Click

        If (lblComStatus.Text = "Connected") Then   ' only do this is com is connected'
            Call DeactivateRadioTx()
        End If

        Select Case AlignActiveFrame
            Case "Frequency"
                ' NowTuning 1 means analog frequency and 2 means digital; TuneFreq sets these
                ' codes. An OldValue of zero leaves the analog box untouched; Val gives zero for
                ' an empty or non-numeric box.
                If NowTuning = 1 Then
                    If OldValue <> 0 Then
                        ' Str puts a leading space before non-negative numbers, so an OldValue of
                        ' 37 becomes " 37". Val ignores that space when the box is read again.
                        Me.rtbFreqAdj.Text = Str(Math.Abs(CByte(OldValue)))
                    End If
                    Me.rtbFreqAdj.SelectionAlignment = HorizontalAlignment.Center
                ElseIf NowTuning = 2 Then
                    Me.rtbDigFreqAdj.Text = Str(OldValue)
                    Me.rtbDigFreqAdj.SelectionAlignment = HorizontalAlignment.Center
                End If
                rbAnalogFreq.Enabled = True
                cmdFreqSave.Enabled = False
                cmdFreqCancel.Enabled = False
                cmdFreqTune.Enabled = True
                cmdFreqTune.Focus()
                hsbFreqAdjust.Enabled = False

            Case "Tone"
                If NowTuning = 5 Then
                    rtbQCDevNB.Text = Str(OldValue)
                    rtbQCDevNB.SelectionAlignment = HorizontalAlignment.Center
                End If
                rbQCDevNB.Enabled = True
                _cmdSave_3.Enabled = False
                cmdCancel_3.Enabled = False
                _cmdTune_3.Enabled = True
                _cmdTune_3.Focus()
                _hsbAdjust_3.Enabled = False

            Case "Deviation"
                ' Codes 12 to 15 select the voice, voice QC, digital and digital super deviation
                ' boxes. Code 5 is the one TuneTone sets, and it restores rtbQCDevNB, which this
                ' frame shares with the Tone frame.
                If NowTuning = 12 Then
                    rtbVoiceNB.Text = Str(OldValue)
                    rtbVoiceNB.SelectionAlignment = HorizontalAlignment.Center
                ElseIf NowTuning = 13 Then
                    rtbVoiceQCNB.Text = Str(OldValue)
                    rtbVoiceQCNB.SelectionAlignment = HorizontalAlignment.Center
                ElseIf NowTuning = 14 Then
                    rtbDigitalDev.Text = Str(OldValue)
                    rtbDigitalDev.SelectionAlignment = HorizontalAlignment.Center
                ElseIf NowTuning = 15 Then
                    rtbDigitalSuperDev.Text = Str(OldValue)
                    rtbDigitalSuperDev.SelectionAlignment = HorizontalAlignment.Center
                ElseIf NowTuning = 5 Then
                    rtbQCDevNB.Text = Str(OldValue)
                    rtbQCDevNB.SelectionAlignment = HorizontalAlignment.Center
                End If
                rbQCDevNB.Enabled = True
                rbVoiceNB.Enabled = True
                rbVoiceQCNB.Enabled = True
                rbDigitalDev.Enabled = True
                cmdVoiceSave.Enabled = False
                cmdVoiceCancel.Enabled = False
                cmdVoiceTune.Enabled = True
                cmdVoiceTune.Focus()
                hsVoice.Enabled = False

            Case "DTMF"
                ' The DTMF and Power branches assign OldValue directly instead of through Str, so
                ' non-negative values appear without Str's leading space.
                If NowTuning = 30 Then      '2Tone WB Dev
                    rtb2toneWBDev.Text = OldValue
                    rtb2toneWBDev.SelectionAlignment = HorizontalAlignment.Center
                End If
                If NowTuning = 31 Then      'DTMF NB Dev
                    rtbDTMF_NBDev.Text = OldValue
                    rtbDTMF_NBDev.SelectionAlignment = HorizontalAlignment.Center
                End If

                If NowTuning = 32 Then
                    rtbSidetoneLvl.Text = OldValue
                    rtbSidetoneLvl.SelectionAlignment = HorizontalAlignment.Center
                End If

                If NowTuning = 33 Then
                    rtbTwoToneEnStartDel.Text = OldValue
                    rtbTwoToneEnStartDel.SelectionAlignment = HorizontalAlignment.Center
                End If

                If NowTuning = 34 Then
                    rtbDTMFStartDly.Text = OldValue
                    rtbDTMFStartDly.SelectionAlignment = HorizontalAlignment.Center
                End If

                If NowTuning = 35 Then
                    rtbDTMFOnTime.Text = OldValue
                    rtbDTMFOnTime.SelectionAlignment = HorizontalAlignment.Center
                End If

                If NowTuning = 36 Then
                    rtbDTMFOffTime.Text = OldValue
                    rtbDTMFOffTime.SelectionAlignment = HorizontalAlignment.Center
                End If
                rtbSidetoneLvl.Enabled = False
                rtbTwoToneEnStartDel.Enabled = False
                rtbDTMFStartDly.Enabled = False
                rtbDTMFOnTime.Enabled = False
                rtbDTMFOffTime.Enabled = False
                rb2toneWBDev.Enabled = True
                rbDTMF_NBDev.Enabled = True
                rbSidetoneLvl.Enabled = True
                rbTwoToneEnStartDel.Enabled = True
                rbDTMFStartDly.Enabled = True
                rbDTMFOnTime.Enabled = True
                rbDTMFOffTime.Enabled = True
                cmdDTMFSave.Enabled = False
                cmdDTMFCancel.Enabled = False
                cmdDTMFTune.Enabled = True
                cmdDTMFTune.Focus()
                hsbDTMFAdjust.Enabled = False

            Case "Power"
                If NowTuning = 20 Then      'Analog
                    rtbAnalogPwr.Text = OldValue
                    rtbAnalogPwr.SelectionAlignment = HorizontalAlignment.Center
                End If
                If NowTuning = 21 Then      'Digital
                    rtbDigitalPwr.Text = OldValue
                    rtbDigitalPwr.SelectionAlignment = HorizontalAlignment.Center
                End If
                rbAnalogPwr.Enabled = True
                rbDigitalPwr.Enabled = True
                _OptSelect_22.Enabled = True
                _OptSelect_23.Enabled = True
                cmdPowerSave.Enabled = False
                cmdPowerCancel.Enabled = False
                cmdPowerTune.Enabled = True
                cmdPowerTune.Focus()
                hsbPowerAdjust.Enabled = False

            Case "Misc"
                If NowTuning = 20 Then
                    rtbAnalogPwr.Text = OldValue
                    rtbAnalogPwr.SelectionAlignment = HorizontalAlignment.Center
                End If
                rbSqHys.Enabled = True
                rbDMR_RSSI_Detect.Enabled = True
                rbCS_Thresh.Enabled = True
                rbCODEC_RX_GAIN.Enabled = True
                rbCODEC_TX_GAIN.Enabled = True
                rbDMR_HANGTIME.Enabled = True
                rtbSqHys.Enabled = False
                rtbDMR_RSSI_Detect.Enabled = False
                rtbCS_Thresh.Enabled = False
                rtbCODEC_RX_GAIN.Enabled = False
                rtbCODEC_TX_GAIN.Enabled = False
                rtbDMR_HANGTIME.Enabled = False
                _cmdSave_6.Enabled = False
                _cmdCancel_6.Enabled = False
                _cmdTune_6.Enabled = True
                _cmdTune_6.Focus()
                _hsbAdjust_6.Enabled = False

        End Select

        flpSelect.Enabled = True
        lblSelect.Enabled = True
        cmdReset.Enabled = True
        cmdReset.BringToFront()

        Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Five of the six adjust scroll bars use this handler; _hsbAdjust_6 is not one of them, so the
    ''' Misc frame has no case here. The new position is copied into the text box of the checked
    ''' option and encoded with formattedHex as a single byte for SendDatatoRadio.
    ''' </summary>
    Private Sub hsbAdjust_Scroll(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles hsbDTMFAdjust.Scroll, hsbPowerAdjust.Scroll, hsVoice.Scroll, hsbFreqAdjust.Scroll, _hsbAdjust_3.Scroll

        ' Because counter is Static, one counter is shared by all five scroll bars and keeps its
        ' value between events. It alternates between 0 and 1.
        Static counter As Byte = 0
        Dim RadioCommand As String = ""

        ' A Scroll event that arrives while InProcess is True is ignored completely; the flag is
        ' cleared at the end of handling.
        If InProcess = False Then
            RadioCommand = ""
            InProcess = True
            Select Case AlignActiveFrame
                Case "Frequency"
                    If rbAnalogFreq.Checked Then
                        rtbFreqAdj.Text = Str(e.NewValue)
                        rtbFreqAdj.SelectionAlignment = HorizontalAlignment.Center
                        RadioCommand = formattedHex(CByte(e.NewValue), 2)
                    ElseIf rbDigFreqAdj.Checked Then
                        rtbDigFreqAdj.Text = Str(e.NewValue)
                        rtbDigFreqAdj.SelectionAlignment = HorizontalAlignment.Center
                        If e.NewValue >= 0 Then
                            RadioCommand = formattedHex(CByte(e.NewValue), 2)
                        Else
                            ' A negative digital offset is sent as its two's-complement byte: -3
                            ' gives 255 + (-3) + 1 = 253.
                            RadioCommand = formattedHex(CByte(255 + e.NewValue + 1), 2)
                        End If
                    End If

                Case "Tone"
                    rtbQCDevNB.Text = Str(e.NewValue)
                    rtbQCDevNB.SelectionAlignment = HorizontalAlignment.Center
                    RadioCommand = formattedHex(CByte(e.NewValue), 2)


                Case "Deviation"
                    If rbVoiceNB.Checked Then
                        rtbVoiceNB.Text = Str(e.NewValue)
                        rtbVoiceNB.SelectionAlignment = HorizontalAlignment.Center
                    ElseIf rbQCDevNB.Checked Then
                        rtbQCDevNB.Text = Str(e.NewValue)
                        rtbQCDevNB.SelectionAlignment = HorizontalAlignment.Center
                    ElseIf rbVoiceQCNB.Checked Then
                        rtbVoiceQCNB.Text = Str(e.NewValue)
                        rtbVoiceQCNB.SelectionAlignment = HorizontalAlignment.Center
                    ElseIf rbDigitalDev.Checked Then
                        rtbDigitalDev.Text = Str(e.NewValue)
                        rtbDigitalDev.SelectionAlignment = HorizontalAlignment.Center
                    End If
                    ' The command is built from the raw scroll position whichever deviation option
                    ' is checked, and also when none is.
                    RadioCommand = formattedHex(CByte(e.NewValue), 2)

                Case "DTMF"
                    If rbDTMF_NBDev.Checked Then
                        rtbDTMF_NBDev.Text = Str(e.NewValue)
                        rtbDTMF_NBDev.SelectionAlignment = HorizontalAlignment.Center
                    ElseIf rbSidetoneLvl.Checked Then
                        rtbSidetoneLvl.Text = Str(e.NewValue)
                        rtbSidetoneLvl.SelectionAlignment = HorizontalAlignment.Center
                    ElseIf rbTwoToneEnStartDel.Checked Then
                        rtbTwoToneEnStartDel.Text = Str(e.NewValue)
                        rtbTwoToneEnStartDel.SelectionAlignment = HorizontalAlignment.Center
                    ElseIf rbDTMFStartDly.Checked Then

                    ElseIf rbDTMFOnTime.Checked Then

                    ElseIf rbDTMFOffTime.Checked Then

                    End If
                    ' The start-delay, on-time and off-time options update no text box, but the
                    ' position is still encoded and sent.
                    RadioCommand = formattedHex(CByte(e.NewValue), 2)

                Case "Power"
                    If rbAnalogPwr.Checked Then
                        rtbAnalogPwr.Text = Str(e.NewValue)
                        rtbAnalogPwr.SelectionAlignment = HorizontalAlignment.Center
                    ElseIf rbDigitalPwr.Checked Then
                        rtbDigitalPwr.Text = Str(e.NewValue)
                        rtbDigitalPwr.SelectionAlignment = HorizontalAlignment.Center
                    End If
                    RadioCommand = formattedHex(CByte(e.NewValue), 2)

            End Select
            ' Only every other handled event reaches the radio. For three scroll events A, B and
            ' C, A is sent and sets counter to 1, B is skipped and resets it to 0, and C is sent
            ' again.
            If counter = 0 Then
                counter = counter + 1
                Call SendDatatoRadio(RadioCommand)
                ' Debug.Print output appears only in builds where DEBUG is defined.
                Debug.Print(RadioCommand)
            Else
                counter = 0
            End If

            InProcess = False
            Cursor = Cursors.Default

        End If

    End Sub

    ''' <summary>
    ''' Starts a frequency tuning session. It records which box is tuned (NowTuning 1 for analog, 2
    ''' for digital) and that box's current value in OldValue, prepares the radio, then positions
    ''' the scroll bar and sends the starting value. If neither option is checked, NowTuning and
    ''' OldValue keep their earlier values and the analog read command "*16" stays selected.
    ''' </summary>
    Private Sub TuneFreq()

        Dim NewCommand As String = "*16"    'Read Freq Data Command

        If rbAnalogFreq.Checked = True Then
            ' Both modes use a range of 0 to 264, whose midpoint of 132 is the fallback position
            ' further down.
            hsbFreqAdjust.Maximum = 264
            hsbFreqAdjust.Minimum = 0
            NowTuning = 1
            OldValue = Val(rtbFreqAdj.Text)
        ElseIf rbDigFreqAdj.Checked = True Then
            hsbFreqAdjust.Maximum = 264
            hsbFreqAdjust.Minimum = 0
            NowTuning = 2
            OldValue = Val(rtbDigFreqAdj.Text)
            NewCommand = "*66"    'Read Freq Data Command
        End If

        Debug.Print("Sending Init to radio")
        ' SendInitRadio receives 21, and Sleep(200) follows before any further command is sent.
        Call SendInitRadio(21) ' digi=0x15
        Call Sleep(200)
        ' Only the path whose command is still "*16" switches the radio to transmit before the
        ' read command is sent.
        If NewCommand <> "*66" Then ' Freq command doesn't require TX activation'
            Call ActivateRadioTx()
        End If
        Call SendCommandToRadio(NewCommand, 6, Echo, 2)    '(0=echo, 1=do not check for echo, 2=do not check for data)

        cmdFreqSave.Enabled = True
        cmdFreqCancel.Enabled = True
        cmdFreqTune.Enabled = False

        ' OldValue is used only when it lies inside the scroll bar range: 100 is kept, while 300
        ' or any negative value falls back to the midpoint.
        If ((hsbFreqAdjust.Minimum <= OldValue) And (hsbFreqAdjust.Maximum >= OldValue)) Then
            If NowTuning = 1 Then       ' Analog Freq
                hsbFreqAdjust.Value = OldValue
                NewCommand = formattedHex(CByte(hsbFreqAdjust.Value), 2) ' only send this value to radio
            ElseIf NowTuning = 2 Then   ' Digital Freq
                If OldValue >= 0 Then   ' if pos then jus send hex value.
                    hsbFreqAdjust.Value = OldValue
                    NewCommand = formattedHex(CByte(hsbFreqAdjust.Value), 2) ' only send this value to radio
                Else
                    hsbFreqAdjust.Value = OldValue
                    NewCommand = formattedHex(CByte(255 + hsbFreqAdjust.Value + 1), 2) ' only send this value to radio
                End If
            End If
        Else
            ' The midpoint is (264 - 0) / 2 + 0 = 132. The / operator divides as Double, and the
            ' result is converted to an integer when it is assigned to Value.
            hsbFreqAdjust.Value = ((hsbFreqAdjust.Maximum - hsbFreqAdjust.Minimum) / 2) + CInt(hsbFreqAdjust.Minimum)
            If NowTuning = 1 Then       ' Analog Freq
                rtbFreqAdj.Text = Str(hsbFreqAdjust.Value)
                rtbFreqAdj.SelectionAlignment = HorizontalAlignment.Center
                NewCommand = formattedHex(CByte(hsbFreqAdjust.Value), 2) ' only send this value to radio
            ElseIf NowTuning = 2 Then   ' Digital Freq
                ' In the digital case the slider moves to the midpoint, but rtbDigFreqAdj keeps
                ' its current text.
                NewCommand = formattedHex(CByte(hsbFreqAdjust.Value), 2) ' only send this value to radio
            End If

        End If

        ' Setting Value from code does not raise the Scroll event, so the starting value has to be
        ' sent here explicitly; later values come from hsbAdjust_Scroll.
        Call SendDatatoRadio(NewCommand)
        hsbFreqAdjust.Enabled = True

    End Sub

    ''' <summary>
    ''' Starts a tone deviation tuning session for rtbQCDevNB with NowTuning 5. Unlike TuneFreq, it
    ''' first checks that the radio answers PingRadio and abandons the session if it does not.
    ''' </summary>
    Private Sub TuneTone()

        Dim NewCommand As String = "*14"    'Read Tone Data Command

        ' Analog TONE Reset Command is 0x14'
        rbQCDevNB.Enabled = False
        rbQCDevNB.Enabled = True
        NowTuning = 5       ' Tone
        OldValue = Val(rtbQCDevNB.Text)

        ' NowTuning and OldValue are already set at this point. On failure, the selection controls
        ' that cmdTune_Click disabled are re-enabled, and the Save, Cancel and Tune buttons are
        ' left as they were, so the user can try again or pick another frame.
        If PingRadio() = False Then
            Beep()
            MsgBox("Radio is not detected!", MsgBoxStyle.Critical, "No Radio!")
            Me.BringToFront()
            Cursor = Cursors.Default
            flpSelect.Enabled = True
            lblSelect.Enabled = True
            cmdReset.Enabled = True
            cmdReset.BringToFront()
            Cursor = Cursors.Default
            Exit Sub
        End If

        ' Unlike TuneFreq, there is no Sleep between initialising the radio and switching it to
        ' transmit, and the read command is sent with a last argument of 1 instead of 2.
        Call SendInitRadio(21) 'digi=0x15
        Call ActivateRadioTx()
        Call SendCommandToRadio(NewCommand, 6, Echo, 1)
        _cmdSave_3.Enabled = True
        cmdCancel_3.Enabled = True
        _cmdTune_3.Enabled = False


        ' An OldValue inside the range goes onto the slider as it is. Otherwise the slider moves
        ' to its midpoint and the text box is updated to match. No value is sent here, and setting
        ' Value raises no Scroll event, so the radio gets a value only once the user moves the
        ' slider.
        If ((_hsbAdjust_3.Minimum <= OldValue) And (_hsbAdjust_3.Maximum >= OldValue)) Then
            _hsbAdjust_3.Value = OldValue
            _hsbAdjust_3.Value = OldValue
        Else
            _hsbAdjust_3.Value = ((_hsbAdjust_3.Maximum - _hsbAdjust_3.Minimum) / 2) + CInt(_hsbAdjust_3.Minimum)

            If NowTuning = 5 Then ' Analog Tone Dev'
                rtbQCDevNB.Text = Str(_hsbAdjust_3.Value)
                rtbQCDevNB.SelectionAlignment = HorizontalAlignment.Center
            End If
        End If

        _hsbAdjust_3.Enabled = True

    End Sub

End Class
