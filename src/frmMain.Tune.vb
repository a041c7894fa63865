' Drives interactive alignment of a connected radio from the main form and stores the results.
' Each Tune routine locks its group of option buttons to the checked one, records the parameter in
' NowTuning and the text box's prior value in OldValue, pings the radio and sends the init byte.
' Where the group needs it, the routine then keys transmit, sends a tuning command, seeds a scroll
' bar and sends that bar's value as data. The Commit functions later copy text-box values into
' currAlignmentData or RadioData as bytes, and CommitDTMFData relies on the NowTuning and OldValue
' left by TuneAudioTone. The reset handler restores defaults, reprograms the radio and reloads
' every display.
Imports System.Management
Imports System.Timers
Imports System.Runtime.InteropServices
Imports LANRADOR.Types
Imports LANRADOR.Constants

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "Declares"
    Private stateFlag As Boolean

#End Region

#Region "Buttons and Form Resources"

    ''' <summary>
    ''' Starts a deviation tune. All four option buttons are disabled and only the checked one is
    ''' re-enabled, so the parameter cannot change mid-tune. The order is: choose range and command,
    ''' ping, init, pause 200 ms, key transmit, optionally mute sidetone, send the command, then
    ''' send the starting slider value.
    ''' </summary>
    Private Sub TuneDeviation()
        Dim Cmdstr As String
        Dim SidetoneCmd As String
        Dim tempVar As Byte
        Dim y As Integer

        rbVoiceNB.Enabled = False
        rbQCDevNB.Enabled = False
        rbVoiceQCNB.Enabled = False
        rbDigitalDev.Enabled = False

        ' The default slider range is 0 to &H108 (264). The QC and digital branches below narrow
        ' it to 0 to &H4E (78).
        hsVoice.Maximum = &H108
        hsVoice.Minimum = &H0

        ' "*13" is the command for every deviation parameter except QC deviation NB, which
        ' replaces it with "*14".
        Cmdstr = "*13"

        'determine if we're starting from current value or predefault value
        hsVoice.Maximum = &H108
        hsVoice.Minimum = &H0

        ' Only a checked button updates NowTuning and OldValue. If none is checked, both keep
        ' whatever the previous tune left.
        If rbVoiceNB.Checked Then
            rbVoiceNB.Enabled = True
            NowTuning = TuningParameters.NVDEV
            ' Val reads only the leading numeric part of the text, so blank or non-numeric text
            ' gives 0.
            OldValue = Val(rtbVoiceNB.Text)
        ElseIf rbQCDevNB.Checked Then
            hsVoice.Maximum = &H4E
            hsVoice.Minimum = &H0
            rbQCDevNB.Enabled = True
            NowTuning = TuningParameters.NQCDEV
            OldValue = Val(rtbQCDevNB.Text)
            Cmdstr = "*14"
        ElseIf rbVoiceQCNB.Checked Then
            rbVoiceQCNB.Enabled = True
            NowTuning = TuningParameters.NVQCDEV
            OldValue = Val(rtbVoiceQCNB.Text)
        ElseIf rbDigitalDev.Checked Then
            hsVoice.Maximum = &H4E
            hsVoice.Minimum = &H0
            rbDigitalDev.Enabled = True
            NowTuning = TuningParameters.DigN_DEV
            OldValue = Val(rtbDigitalDev.Text)
        End If

        ' The radio is checked before any traffic. On failure the option buttons stay disabled as
        ' set above, and only the selection panel and reset are re-enabled before leaving.
        If Not (PingRadio()) Then    'do we have a radio connected?
            Beep()
            MsgBox("Radio is not detected!", MsgBoxStyle.Critical, "No Radio!")

            Me.BringToFront()

            Me.Cursor = Cursors.Default

            flpSelect.Enabled = True
            lblSelect.Enabled = True
            cmdReset.Enabled = True        'enable reset
            cmdReset.BringToFront()
            Exit Sub
        End If

        'Initialize the Radio
        tempVar = &H15          ' 21
        SendInitRadio(tempVar)           'init line for using PC configuration

        Sleep(200)

        ActivateRadioTx()       'Activates radio in Tx mode

        'Set the DTMF Sidetone Level to 0 (mute)
        If NowTuning = TuningParameters.DigN_DEV Then
            SidetoneCmd = "*53" 'set sidetone to 0 for PTT id tune
            y = 6
            SendCommandToRadio(SidetoneCmd, y, Echo, 1)
        End If

        'Send command to AFS
        y = 6
        SendCommandToRadio(Cmdstr, y, Echo, 2)

        cmdVoiceSave.Enabled = True
        cmdVoiceCancel.Enabled = True
        cmdVoiceTune.Enabled = False

        ' The old value is used only when it lies inside the slider range. For example, QC
        ' deviation NB with an old value of 100 exceeds the maximum of 78, so the slider goes to
        ' (78 - 0) / 2 + 0 = 39. The text box is then rewritten as " 39", because Str adds a
        ' leading space to non-negative numbers.
        If (hsVoice.Minimum <= CDbl(OldValue)) And (hsVoice.Maximum >= CDbl(OldValue)) Then
            hsVoice.Value = OldValue
        Else
            hsVoice.Value = ((hsVoice.Maximum - hsVoice.Minimum) / 2) + hsVoice.Minimum
            If rbVoiceNB.Checked Then
                rtbVoiceNB.Text = Str(hsVoice.Value)
                rtbVoiceNB.SelectionAlignment = HorizontalAlignment.Center
            ElseIf rbQCDevNB.Checked Then
                rtbQCDevNB.Text = Str(hsVoice.Value)
                rtbQCDevNB.SelectionAlignment = HorizontalAlignment.Center
            ElseIf rbVoiceQCNB.Checked Then
                rtbVoiceQCNB.Text = Str(hsVoice.Value)
                rtbVoiceQCNB.SelectionAlignment = HorizontalAlignment.Center
            ElseIf rbDigitalDev.Checked Then
                rtbDigitalDev.Text = Str(hsVoice.Value)
                rtbDigitalDev.SelectionAlignment = HorizontalAlignment.Center
            End If
        End If

        ' Whichever value the slider ends on, the old one or the midpoint, is converted to a byte
        ' and sent to the radio before the slider is enabled.
        Cmdstr = formattedHex(CByte(hsVoice.Value), 2)

        SendDatatoRadio(Cmdstr)       'Set analog output

        hsVoice.Enabled = True
    End Sub

    ''' <summary>
    ''' Starts an audio tone or DTMF tune. The numeric value of NowTuning picks the path: 30 to 31
    ''' tune live with the radio on a scroll bar, 32 to 36 only unlock a text box for typed entry,
    ''' and anything else reports an internal error. The If chain below records NowTuning and
    ''' OldValue for five of the seven buttons it disabled.
    ''' </summary>
    Private Sub TuneAudioTone()
        Dim Cmdstr As String
        Dim tempVar As Byte
        Dim y As Integer

        rb2toneWBDev.Enabled = False
        rbDTMF_NBDev.Enabled = False
        rbSidetoneLvl.Enabled = False
        rbTwoToneEnStartDel.Enabled = False
        rbDTMFStartDly.Enabled = False
        rbDTMFOnTime.Enabled = False
        rbDTMFOffTime.Enabled = False

        'determine if we're starting from current value or predefault value
        If rbDTMF_NBDev.Checked Then
            rbDTMF_NBDev.Enabled = True
            NowTuning = TuningParameters.NDTMFDEV
            OldValue = Val(rtbDTMF_NBDev.Text)
        ElseIf rbTwoToneEnStartDel.Checked Then
            rbTwoToneEnStartDel.Enabled = True
            NowTuning = TuningParameters.TwoToneEnStartDel
            OldValue = Val(rtbTwoToneEnStartDel.Text)
        ElseIf rbDTMFStartDly.Checked Then
            rbDTMFStartDly.Enabled = True
            NowTuning = TuningParameters.DtmfDel
            OldValue = Val(rtbDTMFStartDly.Text)
        ElseIf rbDTMFOnTime.Checked Then
            rbDTMFOnTime.Enabled = True
            NowTuning = TuningParameters.DtmfOn
            OldValue = Val(rtbDTMFOnTime.Text)
        ElseIf rbDTMFOffTime.Checked Then
            rbDTMFOffTime.Enabled = True
            NowTuning = TuningParameters.DtmfOff
            OldValue = Val(rtbDTMFOffTime.Text)
        End If

        ' The ranges compare the numeric value of the enum, so these paths depend on how
        ' TuningParameters members are numbered.
        Select Case CInt(NowTuning)
            Case 30 To 31
                If Not (PingRadio()) Then    'do we have a radio connected?
                    Beep()
                    MsgBox("Radio is not detected!", MsgBoxStyle.Critical, "No Radio!")

                    Me.BringToFront()

                    Me.Cursor = Cursors.Default

                    flpSelect.Enabled = True
                    lblSelect.Enabled = True
                    cmdReset.Enabled = True        'enable reset
                    cmdReset.BringToFront()
                    Exit Sub
                End If
                tempVar = &H15       'init line for using PC configuration
                SendInitRadio(tempVar)

                ActivateRadioTx()       'Activates radio in Tx mode

                'Set the DTMF Sidetone Level to 0 (mute)
                Cmdstr = "*820A00"
                y = 4
                SendCommandToRadio(Cmdstr, y, Echo, 2)

                Cmdstr = "*13"
                y = 6
                SendCommandToRadio(Cmdstr, y, Echo, 2)

                cmdDTMFTune.Enabled = False
                cmdDTMFSave.Enabled = True
                cmdDTMFCancel.Enabled = True

                ' The upper bound is Maximum - LargeChange + 1, the highest value a WinForms
                ' scroll bar can reach by user action. For example, with Min 0, Max 100 and
                ' LargeChange 10 the bound is 91, and the fallback midpoint 91 / 2 = 45.5 rounds
                ' to even, giving 46 when assigned to Value.
                If (hsbDTMFAdjust.Minimum <= CDbl(OldValue)) And (hsbDTMFAdjust.Maximum - hsbDTMFAdjust.LargeChange + 1 >= CDbl(OldValue)) Then
                    hsbDTMFAdjust.Value = OldValue
                Else
                    hsbDTMFAdjust.Value = ((hsbDTMFAdjust.Maximum - hsbDTMFAdjust.LargeChange + 1 - hsbDTMFAdjust.Minimum) / 2) + hsbDTMFAdjust.Minimum
                    If rb2toneWBDev.Checked = True Then
                        rtb2toneWBDev.Text = Str(hsbDTMFAdjust.Value)
                        rtb2toneWBDev.SelectionAlignment = HorizontalAlignment.Center
                    ElseIf rbDTMF_NBDev.Checked Then
                        rtbDTMF_NBDev.Text = Str(hsbDTMFAdjust.Value)
                        rtbDTMF_NBDev.SelectionAlignment = HorizontalAlignment.Center
                    End If
                End If

                Cmdstr = formattedHex(CByte(hsbDTMFAdjust.Value), 2)
                SendDatatoRadio(Cmdstr)       'Set analog output

                hsbDTMFAdjust.Enabled = True

            ' Typed-entry path, with no radio traffic. The matching text box is made editable and
            ' focused with all its text selected, so typing replaces the old value. CommitDTMFData
            ' later validates and converts what was typed.
            Case 32 To 36
                If rbSidetoneLvl.Checked Then
                    rtbSidetoneLvl.Enabled = True
                    rtbSidetoneLvl.ReadOnly = False
                    rtbSidetoneLvl.Focus()
                    rtbSidetoneLvl.SelectionStart = 0
                    rtbSidetoneLvl.SelectionLength = Len(rtbSidetoneLvl.Text)
                    cmdDTMFTune.Enabled = False
                    cmdDTMFSave.Enabled = True
                    cmdDTMFCancel.Enabled = True
                ElseIf rbTwoToneEnStartDel.Checked Then
                    rtbTwoToneEnStartDel.Enabled = True
                    rtbTwoToneEnStartDel.ReadOnly = False
                    cmdDTMFTune.Enabled = False
                    cmdDTMFSave.Enabled = True
                    cmdDTMFCancel.Enabled = True
                    rtbTwoToneEnStartDel.Focus()
                    rtbTwoToneEnStartDel.SelectionStart = 0
                    rtbTwoToneEnStartDel.SelectionLength = Len(rtbTwoToneEnStartDel.Text)
                ElseIf rbDTMFStartDly.Checked Then
                    rtbDTMFStartDly.Enabled = True
                    rtbDTMFStartDly.ReadOnly = False
                    cmdDTMFTune.Enabled = False
                    cmdDTMFSave.Enabled = True
                    cmdDTMFCancel.Enabled = True
                    rtbDTMFStartDly.Focus()
                    rtbDTMFStartDly.SelectionStart = 0
                    rtbDTMFStartDly.SelectionLength = Len(rtbDTMFStartDly.Text)
                ElseIf rbDTMFOnTime.Checked Then
                    rtbDTMFOnTime.Enabled = True
                    rtbDTMFOnTime.ReadOnly = False
                    cmdDTMFTune.Enabled = False
                    cmdDTMFSave.Enabled = True
                    cmdDTMFCancel.Enabled = True
                    rtbDTMFOnTime.Focus()
                    rtbDTMFOnTime.SelectionStart = 0
                    rtbDTMFOnTime.SelectionLength = Len(rtbDTMFOnTime.Text)
                ElseIf rbDTMFOffTime.Checked Then
                    rtbDTMFOffTime.Enabled = True
                    rtbDTMFOffTime.ReadOnly = False
                    cmdDTMFTune.Enabled = False
                    cmdDTMFSave.Enabled = True
                    cmdDTMFCancel.Enabled = True
                    rtbDTMFOffTime.Focus()
                    rtbDTMFOffTime.SelectionStart = 0
                    rtbDTMFOffTime.SelectionLength = Len(rtbDTMFOffTime.Text)
                End If
            ' Reached when NowTuning holds a value outside 30 to 36, for example when no handled
            ' button was checked and an earlier tune left another parameter.
            Case Else
                MsgBox("Error:  Improper case index for Audible Tone Deviation change.", , "Internal Error")
                Me.BringToFront()
        End Select
    End Sub

    ''' <summary>
    ''' Starts a transmit power tune. It follows the same ping, init and 200 ms pause as
    ''' TuneDeviation. Digital power sends "*68" without keying transmit first, while analog power
    ''' keys transmit and sends "*17". The slider is then seeded with the same scroll-bar rules as
    ''' TuneAudioTone.
    ''' </summary>
    Private Sub TunePower()
        Dim Cmdstr As String
        Dim tempVar As Byte
        Dim y As Integer

        rbAnalogPwr.Enabled = False
        rbDigitalPwr.Enabled = False
        ' These two buttons are disabled with the group but never re-enabled here, since only
        ' analog or digital power can be tuned.
        _OptSelect_22.Enabled = False
        _OptSelect_23.Enabled = False

        'determine if we're starting from current value or predefault value
        If rbAnalogPwr.Checked Then
            rbAnalogPwr.Enabled = True
            NowTuning = TuningParameters.AnalogTXPower
            OldValue = Val(rtbAnalogPwr.Text)
        ElseIf rbDigitalPwr.Checked = True Then
            rbDigitalPwr.Enabled = True
            NowTuning = TuningParameters.DigitalTXPower
            OldValue = Val(rtbDigitalPwr.Text)
        End If

        If Not (PingRadio()) Then    'do we have a radio connected?
            Beep()
            MsgBox("Radio is not detected!", MsgBoxStyle.Critical, "No Radio!")

            Me.BringToFront()

            Me.Cursor = Cursors.Default

            flpSelect.Enabled = True
            lblSelect.Enabled = True
            cmdReset.Enabled = True        'enable reset
            cmdReset.BringToFront()
            Exit Sub
        End If

        'Initialize the Radio
        tempVar = &H15
        SendInitRadio(tempVar)           'init line for using PC configuration

        Sleep(200)          'pause 200 msec for init to catch up!

        If NowTuning = TuningParameters.DigitalTXPower Then
            Cmdstr = "*68"                  ' Digital Tx
        Else
            ActivateRadioTx()

            Cmdstr = "*17"
        End If

        'Send command to AFS
        y = 6
        ' Cmdstr$ is the same Cmdstr variable written with its String type character.
        SendCommandToRadio(Cmdstr$, y, Echo, 2)

        cmdPowerTune.Enabled = False
        cmdPowerSave.Enabled = True
        cmdPowerCancel.Enabled = True

        ' The same reachable-maximum bound as in TuneAudioTone applies, so a stored value above
        ' Maximum - LargeChange + 1 falls back to the midpoint.
        If (hsbPowerAdjust.Minimum <= CDbl(OldValue)) And (hsbPowerAdjust.Maximum - hsbPowerAdjust.LargeChange + 1 >= CDbl(OldValue)) Then
            hsbPowerAdjust.Value = OldValue
        Else
            hsbPowerAdjust.Value = ((hsbPowerAdjust.Maximum - hsbPowerAdjust.LargeChange + 1 - hsbPowerAdjust.Minimum) / 2) + hsbPowerAdjust.Minimum
            ' The text box to rewrite is chosen by NowTuning rather than by the checked buttons,
            ' which gives the same result here because NowTuning was just set from them.
            Select Case CInt(NowTuning)
                Case TuningParameters.AnalogTXPower
                    rtbAnalogPwr.Text = Str(hsbPowerAdjust.Value)
                    rtbAnalogPwr.SelectionAlignment = HorizontalAlignment.Center
                Case TuningParameters.DigitalTXPower
                    rtbDigitalPwr.Text = Str(hsbPowerAdjust.Value)
                    rtbDigitalPwr.SelectionAlignment = HorizontalAlignment.Center
            End Select
        End If

        Cmdstr = formattedHex(CByte(hsbPowerAdjust.Value), 2)

        SendDatatoRadio(Cmdstr)       'Set analog output

        hsbPowerAdjust.Enabled = True

    End Sub

    ''' <summary>
    ''' Prepares a miscellaneous parameter for editing. It records the parameter, pings and
    ''' initializes the radio, then swaps the Tune, Save and Cancel buttons. No transmit, tuning
    ''' command or slider value is sent here.
    ''' </summary>
    Private Sub TuneMisc()
        Dim tempVar As Byte

        rbSqHys.Enabled = False
        rbDMR_RSSI_Detect.Enabled = False
        rbCS_Thresh.Enabled = False
        rbCODEC_RX_GAIN.Enabled = False
        rbCODEC_TX_GAIN.Enabled = False
        rbDMR_HANGTIME.Enabled = False

        'determine if we're starting from current value or predefault value
        If rbSqHys.Checked Then
            rbSqHys.Enabled = True
            NowTuning = TuningParameters.SQUELCHHYS
            OldValue = Val(rtbSqHys.Text)
        ElseIf rbDMR_RSSI_Detect.Checked Then
            rbDMR_RSSI_Detect.Enabled = True
            NowTuning = TuningParameters.DMR_RSSI_DETECT
            OldValue = Val(rtbDMR_RSSI_Detect.Text)
        ElseIf rbCS_Thresh.Checked Then
            rbCS_Thresh.Enabled = True
            NowTuning = TuningParameters.CS_THRESH
            OldValue = Val(rtbCS_Thresh.Text)
        ElseIf rbCODEC_RX_GAIN.Checked Then
            rbCODEC_RX_GAIN.Enabled = True
            NowTuning = TuningParameters.CODEC_RX_GAIN
            OldValue = Val(rtbCODEC_RX_GAIN.Text)
        ElseIf rbCODEC_TX_GAIN.Checked Then
            rbCODEC_TX_GAIN.Enabled = True
            NowTuning = TuningParameters.CODEC_TX_GAIN
            OldValue = Val(rtbCODEC_TX_GAIN.Text)
        ElseIf rbDMR_HANGTIME.Checked Then
            rbDMR_HANGTIME.Enabled = True
            NowTuning = TuningParameters.DMR_HANGTIME
            OldValue = Val(rtbDMR_HANGTIME.Text)
        End If

        ' On failure the Tune, Save and Cancel buttons are left unchanged, and the routine ends
        ' after the Else without further radio traffic.
        If Not (PingRadio()) Then    'do we have a radio connected?
            Beep()
            MsgBox("Radio is not detected!", MsgBoxStyle.Critical, "No Radio!")

            Me.BringToFront()

            Me.Cursor = Cursors.Default

            flpSelect.Enabled = True
            lblSelect.Enabled = True
            cmdReset.Enabled = True        'enable reset
            cmdReset.BringToFront()
        Else
            'Initialize the Radio
            tempVar = &H15
            SendInitRadio(tempVar)           'init line for using PC configuration

            _cmdTune_6.Enabled = False
            _cmdSave_6.Enabled = True
            _cmdCancel_6.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' Val then CByte turns each text into a byte. CByte rounds fractions to even, for example 12.5
    ''' gives 12, and throws OverflowException outside 0 to 255, so the function never returns
    ''' False.
    ''' </summary>
    Private Function CommitFreqData() As Boolean
        CommitFreqData = False

        'verify data and save frequency adjust data
        currAlignmentData.FREF1 = CByte(Val(rtbFreqAdj.Text))
        currAlignmentData.DMR_RefFreq = CByte(Val(rtbDigFreqAdj.Text))

        CommitFreqData = True
    End Function

    ''' <summary>
    ''' CByte on the text parses it as a number, so the leading space that Str puts in the slider
    ''' values is accepted. Non-numeric text throws instead of returning False.
    ''' </summary>
    Private Function CommitVoiceData() As Boolean
        CommitVoiceData = False

        'verify data and save Voice data
        currAlignmentData.NVDEV = CByte(rtbVoiceNB.Text)
        currAlignmentData.NVQCDEV = CByte(rtbVoiceQCNB.Text)
        currAlignmentData.NQCDEV = CByte(rtbQCDevNB.Text)
        currAlignmentData.DigN_DEV = CByte(rtbDigitalDev.Text)

        CommitVoiceData = True
    End Function

    ''' <summary>
    ''' NQCDEV is written here from the same text box as in CommitVoiceData, so whichever function
    ''' runs last stores the same value.
    ''' </summary>
    Private Function CommitToneData() As Boolean
        CommitToneData = False

        'verify data and save Tone adjust data
        currAlignmentData.WQCDEV = CByte(rtbQCDevWB.Text)
        currAlignmentData.NQCDEV = CByte(rtbQCDevNB.Text)

        CommitToneData = True
    End Function

    Private Function CommitPowerData() As Boolean
        CommitPowerData = False

        ' The power bytes come straight from the text boxes that TunePower rewrites when it falls
        ' back to the slider midpoint.
        currAlignmentData.PWR_Analog = CByte(rtbAnalogPwr.Text)
        currAlignmentData.PWR_DMR = CByte(rtbDigitalPwr.Text)

        CommitPowerData = True
    End Function

    ''' <summary>
    ''' Validates the field being typed, then stores every DTMF and two-tone value. NowTuning, set
    ''' by TuneAudioTone, selects which text box CompareMinMaxRTB checks. A failed check restores
    ''' OldValue, the text that was in that box when tuning began. The time fields are converted
    ''' from milliseconds to radio units of 1/32 second, clamped to a byte, and written back so each
    ''' box shows the quantized value the radio will use.
    ''' </summary>
    Private Function CommitDTMFData() As Boolean
        Dim tempVar As Int16

        CommitDTMFData = False

        'verify data and save DTMF data
        Select Case CInt(NowTuning)
            Case 32
                If Not (CompareMinMaxRTB(rtbSidetoneLvl)) Then
                    rtbSidetoneLvl.Text = OldValue
                End If
            Case 33
                If Not (CompareMinMaxRTB(rtbTwoToneEnStartDel)) Then
                    rtbTwoToneEnStartDel.Text = OldValue
                End If
            Case 34
                If Not (CompareMinMaxRTB(rtbDTMFStartDly)) Then
                    rtbDTMFStartDly.Text = OldValue
                End If
            Case 35
                If Not (CompareMinMaxRTB(rtbDTMFOnTime)) Then
                    rtbDTMFOnTime.Text = OldValue
                End If
            Case 36
                If Not (CompareMinMaxRTB(rtbDTMFOffTime)) Then
                    rtbDTMFOffTime.Text = OldValue
                End If
        End Select

        ' The two deviation boxes are converted for every commit, whichever parameter was being
        ' tuned.
        currAlignmentData.WDTMFDEV = CByte(rtb2toneWBDev.Text)
        currAlignmentData.NDTMFDEV = CByte(rtbDTMF_NBDev.Text)

        ' Milliseconds go to 1/32 s units, with CInt rounding to nearest. For example, 100 ms
        ' gives 3.2, which becomes 3, and the box then shows Int(3 / 32 * 1000) = 93. Input of
        ' 10000 ms gives 320, which is clamped to 255 and shown as 7968. Only the top is clamped,
        ' so a negative result reaches CByte, which throws OverflowException.
        tempVar = CShort(Fix(CInt(Val(rtbTwoToneEnStartDel.Text) / 1000 * 32)))      ' 32 = 1 sec!
        If tempVar > &HFF Then tempVar = &HFF
        ' Two-tone delay is stored in RadioData.UserPrefs, unlike the other DTMF timings, which go
        ' to currAlignmentData.
        RadioData.UserPrefs.TwoToneEnStartDel = CByte(tempVar)
        rtbTwoToneEnStartDel.Text = Int(RadioData.UserPrefs.TwoToneEnStartDel / 32 * 1000)     ' 32 = 1 sec!
        rtbTwoToneEnStartDel.SelectionAlignment = HorizontalAlignment.Center


        ' CShort rounds before Fix runs, so 110 ms gives 3.52, which rounds to 4 and displays as
        ' 125. Fix has nothing left to truncate.
        tempVar = Fix(CShort(Val(rtbDTMFStartDly.Text) / 1000 * 32))
        If tempVar > &HFF Then tempVar = &HFF
        currAlignmentData.DtmfDel = CByte(tempVar)
        rtbDTMFStartDly.Text = Int(currAlignmentData.DtmfDel / 32 * 1000)    ' 32 = 1 sec!
        rtbDTMFStartDly.SelectionAlignment = HorizontalAlignment.Center

        tempVar = Fix(CShort(Val(rtbDTMFOnTime.Text) / 1000 * 32))     ' 32 = 1 sec!
        If tempVar > &HFF Then tempVar = &HFF
        currAlignmentData.DtmfOn = CByte(tempVar)
        rtbDTMFOnTime.Text = Int(currAlignmentData.DtmfOn / 32 * 1000)      ' 32 = 1 sec!
        rtbDTMFOnTime.SelectionAlignment = HorizontalAlignment.Center

        tempVar = Fix(CShort(Val(rtbDTMFOffTime.Text) / 1000 * 32))      ' 32 = 1 sec!
        If tempVar > &HFF Then tempVar = &HFF
        currAlignmentData.DtmfOff = CByte(tempVar)
        rtbDTMFOffTime.Text = Int(currAlignmentData.DtmfOff / 32 * 1000)   ' 32 = 1 sec!
        rtbDTMFOffTime.SelectionAlignment = HorizontalAlignment.Center

        CommitDTMFData = True
    End Function

    ''' <summary>
    ''' Restores factory alignment after confirmation. Selection, Exit and Reset are disabled for
    ''' the whole sequence. The radio is reprogrammed in the order frequency, deviation, DTMF,
    ''' power, and the displays are reloaded in the same order.
    ''' </summary>
    Private Sub cmdReset_Click(sender As System.Object, e As System.EventArgs) Handles cmdReset.Click
        Dim result As Integer

        result = MsgBox("Are you sure you want to reset all radio alignment values to the factory settings?", vbOKCancel + MsgBoxStyle.Question, "Reset to Factory Alignment")
        Me.BringToFront()
        ' Only Cancel aborts. Any other result from the OK/Cancel box continues with the reset.
        If (result = vbCancel) Then
            Exit Sub
        End If

        flpSelect.Enabled = False
        lblSelect.Enabled = False

        cmdExit.Enabled = False
        cmdReset.Enabled = False

        'restore Alignment Parameters to Factory Defaults
        RestoreAlignmentsToDefaults()

        'need to re-program the radio with stock alignment data now!
        ProgramFrequencyData()
        ProgramDeviationData()
        ProgramDTMFData()
        ProgramPowerData()

        'Re-load values in program parameters
        loading = True
        LoadFreqData()
        LoadVoiceData()
        LoadDTMFData()
        LoadPowerData()
        loading = False

        flpSelect.Enabled = True
        lblSelect.Enabled = True

        cmdExit.Enabled = True
        cmdReset.Enabled = True

        Me.Cursor = Cursors.Default
    End Sub
#End Region

End Class
