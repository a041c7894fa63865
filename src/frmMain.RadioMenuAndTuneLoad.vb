' Runs the radio menu commands and fills the alignment (tune) page. Programming saves pending
' channel edits and pings the radio. It then asks for the radio's model and firmware and refuses
' to continue if the firmware is older than RadioType or the model differs from ModelName. Only
' then does it hand the detected values to Comm.ProgramRadio. The terminal item toggles
' rtbTerminal over the form. The firmware items re-detect the model before upgrading. Align_Load
' sets tooltips and help text, fills every tune panel from currAlignmentData and RadioData while
' the shared loading flag is set, and then opens the Frequency panel through cmdSelect_Click.
' Option Strict Off is needed because the handlers read Name and Text from untyped senders by late
' binding.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System
Imports Microsoft.Win32.SafeHandles
Imports System.Resources
Imports System.Windows.Forms.VisualStyles
Imports System.Drawing
Partial Public Class frmMain
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Serves both the Program and Terminal menu items and picks the branch by the late-bound
    ''' control name, so renaming either menu item makes its click do nothing here.
    ''' </summary>
    Public Sub mRadio_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) _
                Handles mradioProgram.Click, mradioTerminal.Click
        Dim sBuffer As String = ""
        Dim FWver, VCOvolts As Single
        Dim FirmBA As Byte
        Dim i As Integer = 0

        Select Case eventSender.Name
            Case "mradioProgram"
                ' Outside a read, the channel being edited is saved first; if SaveChannel fails
                ' the whole command stops before any menus are disabled.
                If Reading = False Then
                    'Save the current channel
                    If SaveChannel() = False Then Exit Sub
                    CommitTextData()
                End If

                FWver = fwrev

                ' Menus are disabled before talking to the radio, and every exit path below,
                ' success or failure, calls EnableMenus("") to restore them.
                DisableMenus()
                If Comm.PingRadio() = False Then
                    Comm.ResetStatusBar()
                    Cursor = System.Windows.Forms.Cursors.Default
                    Beep()
                    MsgBox("Radio is not detected!", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "No Radio!")
                    Me.Show()
                    EnableMenus("")
                    Exit Sub
                End If
                ' Whatever FirmBA, sBuffer, VCOvolts and i hold after this call is what the two
                ' checks below compare and what ProgramRadio receives unchanged.
                If Comm.ListenForModel(FirmBA, sBuffer, VCOvolts, i) = False Then
                    Beep()
                    MsgBox("Radio is not detected!", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "No Radio!")
                    Me.Show()
                    EnableMenus("")
                    Exit Sub
                Else
                    Dim ModelMatch As Boolean = True
                    If sBuffer = ModelName Then
                    Else
                        ModelMatch = False
                    End If

                    ' The firmware check runs before the model check, so a radio failing both only
                    ' reports firmware. With RadioType 5, a radio reporting 4 is refused, while
                    ' one reporting 5 or 6 passes.
                    If FirmBA < RadioType Then
                        MsgBox("Warning! Firmware Version " & RadioType & " cannot be programmed into a radio with version " & FirmBA & " Firmware.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Radio Programming Error!")
                        Me.Show()
                        EnableMenus("")
                        Exit Sub
                    ElseIf ModelMatch = False Then
                        MsgBox("Warning! " & ModelName & " cannot be programmed into " & sBuffer, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Radio Programming Error!")
                        Me.Show()
                        EnableMenus("")
                        Exit Sub
                    End If

                    ' Menus are re-enabled before the result box appears, whichever way
                    ' programming ended.
                    If Comm.ProgramRadio(FirmBA, sBuffer, VCOvolts, i) = True Then
                        EnableMenus("")
                        MsgBox("Radio Programming Complete.", MsgBoxStyle.OkOnly, "Radio Programming")
                    Else
                        EnableMenus("")
                        MsgBox("Radio Programming Error.", MsgBoxStyle.OkOnly, "Radio Programming Error")
                    End If
                End If


            Case "mradioTerminal"
                ' Checked is set only by this code, so it tells whether the terminal is open now:
                ' checked means close it, unchecked means open it.
                If mradioTerminal.Checked Then
                    En_Dis_Menus(True, mradioTerminal)
                    rtbTerminal.Visible = False
                    If lblComStatus.Text = "Connected" Then
                        ' On closing, the fixed command string is sent only while the status label
                        ' reads exactly "Connected".
                        TuningComm.SendCommandToRadio("????*00", 0, Comm.Echo, 6)
                    End If
                    mradioTerminal.Checked = False
                    Cursor = System.Windows.Forms.Cursors.Default
                Else
                    ' The serial port is configured only when it is not already open, so reopening
                    ' the terminal keeps an existing connection.
                    If Not SerialPort1.IsOpen Then
                        Comm.SetSerialPort()
                    End If
                    mradioTerminal.Checked = True
                    ' The terminal is brought to the front before it is shown so it covers
                    ' whatever panel is on top, and focus is given last so typing goes straight
                    ' into it.
                    rtbTerminal.BringToFront()
                    rtbTerminal.Visible = True
                    En_Dis_Menus(False, mradioTerminal)
                    Cursor = System.Windows.Forms.Cursors.Default
                    rtbTerminal.Focus()
                End If
                Refresh()
        End Select
    End Sub

    ''' <summary>
    ''' Status bar and cursor are reset after ReadRadio returns, whatever its outcome.
    ''' </summary>
    Private Sub mradioRead_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mradioRead.Click
        ReadRadio()
        Comm.ResetStatusBar()
        Cursor = System.Windows.Forms.Cursors.Default
    End Sub

    ''' <summary>
    ''' Reading stays True from the radio query through ModelProperties and is cleared on both the
    ''' failure and success paths before the dsPIC upgrade starts.
    ''' </summary>
    Private Sub tsmDMR_Firmware_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmDMR_Firmware.Click
        Reading = True
        Dim FirmBak As Byte
        Dim VCO As Single
        Dim i As Integer = 0
        ' The index is taken before the radio is queried; if the refilled list has fewer than
        ' ChanType+1 items, writing it back raises ArgumentOutOfRangeException, while -1 simply
        ' clears the selection.
        Dim ChanType As Integer = cbChanType.SelectedIndex
        ' ModelName itself is passed in the slot whose value mRadio_Click checks as the radio's
        ' model, so ModelProperties works from what the radio reports.
        If Comm.ListenForModel(FirmBak, ModelName, VCO, i) = False Then
            Beep()
            MsgBox("Radio is not detected!", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "No Radio!")
            Me.Show()
            Me.Cursor = System.Windows.Forms.Cursors.Default
            Reading = False
            EnableMenus("")
            Exit Sub
        End If
        ' ModelProperties refills the channel-type list; the channel page keeps its type.
        ModelProperties()
        cbChanType.SelectedIndex = ChanType
        Reading = False
        ' Firmware flashing starts only after model detection and the list refresh have finished.
        Flashing_Firmware.UpgradeDsPIC33F("")
        Comm.ResetStatusBar()
        EnableMenus("")
        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub

    ''' <summary>
    ''' Unlike tsmDMR_Firmware_Click, a failed detection here leaves Reading and the menus
    ''' untouched, and Reading is raised only around ModelProperties.
    ''' </summary>
    Private Sub tsmradioFirmware_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmradioFirmware.Click
        Dim FirmBak As Byte
        Dim VCO As Single
        Dim i As Integer = 0
        Dim ChanType As Integer = cbChanType.SelectedIndex
        If Comm.ListenForModel(FirmBak, ModelName, VCO, i) = False Then
            Beep()
            MsgBox("Radio is not detected!", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "No Radio!")
            Me.Cursor = System.Windows.Forms.Cursors.Default
            Me.Show()
            Exit Sub
        End If
        ' As in tsmDMR_Firmware_Click, the channel page keeps its type.
        Reading = True
        ModelProperties()
        cbChanType.SelectedIndex = ChanType
        Reading = False
        ' The firmware file is chosen through DiskLayer once the model properties are current.
        DiskLayer.GetFirmwareFile()
        Comm.ResetStatusBar()
        EnableMenus("")
        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub


    ''' <summary>
    ''' Builds the alignment page: tooltips and help panes first, then control visibility, then the
    ''' panel data loads under the loading flag, and finally the Frequency panel is opened.
    ''' </summary>
    Private Sub Align_Load()

        Dim sHelp As String

        sHelp = "This Select button opens the Frequency Adjustment Tune box."
        ToolTip1.SetToolTip(cmdFreq, sHelp)

        ' Chr(13) & Chr(10) breaks the tooltip onto two lines.
        sHelp = "Tuning this option will change the analog transmitter center frequency" & Chr(13) & Chr(10) & "approximately 30 Hz for each value change."
        ToolTip1.SetToolTip(rbAnalogFreq, sHelp)

        sHelp = "Tuning this option will change the DMR transmitter center frequency" & Chr(13) & Chr(10) & "approximately 30 Hz for each value change."
        ToolTip1.SetToolTip(rbDigFreqAdj, sHelp)

        sHelp = "This Select button opens the Voice, Tone and Digital Deviation Tune box."
        ToolTip1.SetToolTip(cmdDev, sHelp)

        sHelp = "Tuning this option will set the analog voice deviation when the radio is programmed" & Chr(13) & Chr(10) & "for narrowband, carrier squelch operation (those with ""No Tone"" code ""44"" programmed.)"
        ToolTip1.SetToolTip(rbVoiceNB, sHelp)

        sHelp = "Tuning this option will set the analog QC and DQC deviation if the radio is programmed" & Chr(13) & Chr(10) & "with a Quiet Call or Digital Quiet Call code and narrowband operation."
        ToolTip1.SetToolTip(rbQCDevNB, sHelp)

        sHelp = "Tuning this option will set the analog voice deviation when the radio is programmed" & Chr(13) & Chr(10) & "for narrowband operation with a Quiet Call or Digital Quiet Call code."
        ToolTip1.SetToolTip(rbVoiceQCNB, sHelp)

        sHelp = "Tuning this option will set the DMR deviation.."
        ToolTip1.SetToolTip(rbDigitalDev, sHelp)

        sHelp = "This Select button opens the DTMF Tune box."
        ToolTip1.SetToolTip(cmdDTMF, sHelp)

        sHelp = "Tuning this option will set the DTMF deviation if the radio is programmed for" & Chr(13) & Chr(10) & "narrowband operation with a DTMF ANI string."
        ToolTip1.SetToolTip(rbDTMF_NBDev, sHelp)

        sHelp = "Tuning this option sets the DTMF start delay to a value between 0-7968 mS."
        ToolTip1.SetToolTip(rbDTMFStartDly, sHelp)
        ToolTip1.SetToolTip(rtbDTMFStartDly, sHelp)

        sHelp = "Tuning this option sets the time each DTMF digit is sent to a value between 0-7968 mS."
        ToolTip1.SetToolTip(rbDTMFOnTime, sHelp)
        ToolTip1.SetToolTip(rtbDTMFOnTime, sHelp)

        sHelp = "Tuning this option sets the time between each DTMF digit to a value between 0-7968 mS."
        ToolTip1.SetToolTip(rbDTMFOffTime, sHelp)
        ToolTip1.SetToolTip(rtbDTMFOffTime, sHelp)

        sHelp = "Tuning this option sets the DTMF start delay to a value between 0-7968 mS."
        ToolTip1.SetToolTip(rbTwoToneEnStartDel, sHelp)
        ToolTip1.SetToolTip(rtbTwoToneEnStartDel, sHelp)

        sHelp = "This Select button opens the TX Power Adjustment Tune box."
        ToolTip1.SetToolTip(cmdPower, sHelp)

        sHelp = "Tuning this option will set the TX power for analog operation."
        ToolTip1.SetToolTip(rbAnalogPwr, sHelp)
        ToolTip1.SetToolTip(rtbAnalogPwr, sHelp)

        sHelp = "Tuning this option will set the TX power for DMR operation."
        ToolTip1.SetToolTip(rbDigitalPwr, sHelp)
        ToolTip1.SetToolTip(rtbDigitalPwr, sHelp)

        sHelp = "Used to set the Sidetone Level (0 to 100%)."
        ToolTip1.SetToolTip(rtbSidetoneLvl, sHelp)

        ' Help panes are written before any panel is shown, so the first panel opened already has
        ' its text.
        Load_rtb_Helps()


        ' The balance button and its low and high power controls are hidden on this page.
        cmdModBal.Visible = False
        _OptSelect_22.Visible = False
        rtbLowPwrBal.Visible = False
        _OptSelect_23.Visible = False
        rtbHighPwrBal.Visible = False

        rtbDigFreqAdj.Visible = True
        rbDigFreqAdj.Visible = True
        rbAnalogFreq.Text = "Frequency Adjustment"

        ' loading is raised around the data loads. LoadPowerData also sets it at its start and
        ' clears it at its end, so the flag is already False when that call returns.
        loading = True

        cmdDTMF.Visible = True

        LoadCommonData()
        LoadFreqData()
        LoadVoiceData()
        LoadDTMFData()
        LoadPowerData()

        loading = False

        ' The Frequency panel is opened by calling the click handler directly, which works only
        ' while cmdFreq's caption is exactly "Frequency".
        cmdSelect_Click(cmdFreq, New EventArgs)

        NowTuning = 1

    End Sub

    ''' <summary>
    ''' Writes formatted text into four RichTextBoxes by repeatedly assigning SelectedText, which
    ''' inserts at the caret. Indent and font values set before an insertion apply to the text
    ''' inserted next, so each value must be changed before the text it is meant for.
    ''' </summary>
    Private Sub Load_rtb_Helps()

        ' helpfile for "Frequency"

        With rtbFreqHlp
            .Clear()
            .SelectionIndent = CInt(.SelectionHangingIndent = 0)
            Dim newFont As Font = .SelectionFont

            .SelectedText = Chr(13) & "This radio was factory aligned for frequency and should require no adjustment. If adjustment is made make sure your equipment is calibrated." & Chr(13) & Chr(13)
            .SelectionIndent = 0
            .SelectionHangingIndent = 0

            .SelectedText = "Radio frequency will vary slightly with changes in temperature. For best results, set the radio frequency at a normal room temperature of approximately 25C." & Chr(13) & Chr(13)

            .SelectedText = "To adjust frequency of this radio:" & Chr(13)
            ' Numbered steps start 14 pixels in, and the hanging indent of 16 is relative to that
            ' first line, so wrapped lines sit at 30 pixels and line up past the step number.
            .SelectionIndent = 14
            .SelectionHangingIndent = 16
            .SelectedText = "1.  Make sure the unit is at room temperature (approximately +25° C)." & Chr(13)
            .SelectedText = "2.  Set the RF communications test set to the Alignment Frequency." & Chr(13)
            .SelectedText = "3.  Select the Frequency Adjustment option in the Tune box." & Chr(13)
            .SelectedText = "4.  Press the Tune button in the Tune box to activate the transmitter." & Chr(13)
            .SelectedText = "5.  If frequency adjustment is required, press the left arrow on the tuning bar to lower the frequency or the right arrow to raise the frequency." & Chr(13)
            .SelectedText = "6.  Press the Save button to store the new alignment setting or Cancel to leave setting unchanged." & Chr(13)

            ' The caret is moved back to the start so the pane shows its text from the top.
            .SelectionStart = 0
        End With


        '-------------------------------------------------------------------
        ' helpfile for "VOICE DEVIATION"

        With rtbVoiceDevHelp
            .Clear()
            .SelectionIndent = 0
            .SelectionHangingIndent = 0
            ' The starting font is kept so the bold and regular variants below keep the same
            ' family and size.
            Dim newFont As Font = .SelectionFont

            .SelectedText = Chr(13) & "This radio was factory aligned for Voice Deviation and should require NO adjustment." & Chr(13) & Chr(13)

            .SelectedText = "Voice Deviation adjustments are made with the associated Tone signals applied, therefore, adjustments to Tone Deviation should always be performed in advance of Voice Deviation." & Chr(13) & Chr(13)

            .SelectedText = "To adjust Voice Deviation of this radio:" & Chr(13)
            .SelectionIndent = 14
            .SelectionHangingIndent = 16
            .SelectedText = "1.  Set the RF communications test set to the Alignment Frequency." & Chr(13)
            .SelectedText = "2.  Select the option to be adjusted from the four options available in the Tune box." & Chr(13)
            .SelectedText = "3.  Press the Tune button in the Tune box to activate the transmitter." & Chr(13)
            .SelectedText = "4.  For analog voice deviation settings, press the PTT on your radio and speak loudly into the radio microphone." & Chr(13)
            .SelectedText = "5.  If adjustment of the voice deviation is required, press the left arrow on the tuning bar to lower deviation or the right arrow to raise deviation." & Chr(13)
            .SelectedText = "6.  Press the Save button to store the new alignment setting or Cancel to leave setting unchanged." & Chr(13) & Chr(13)
            .SelectionIndent = 0
            .SelectionHangingIndent = 0

            .SelectionFont = New Font(newFont.FontFamily, newFont.Size, FontStyle.Bold)

            .SelectedText = "NOTE: The resulting deviation measured by your test receiver will be the combined Voice and Tone. Be sure the test receiver does not filter low frequency tones when adjusting Voice Deviation." & Chr(13)

            .SelectionFont = New Font(newFont.FontFamily, newFont.Size, FontStyle.Regular)
            .SelectionStart = 0
        End With


        '-------------------------------------------------------------------
        ' helpfile for "DTMF DEVIATION"

        With rtbDTMFDevHelp
            .Clear()
            .SelectionIndent = CInt(.SelectionHangingIndent = 0)
            Dim newFont As Font = .SelectionFont

            .SelectionIndent = 0
            .SelectionHangingIndent = 0
            .SelectedText = Chr(13) & "Transmitter DTMF deviation has been set at the factory and should not require adjustment." & Chr(13) & Chr(13)

            .SelectedText = "To adjust DTMF Deviation of this radio:" & Chr(13)
            .SelectionIndent = 14
            .SelectionHangingIndent = 16
            .SelectedText = "1.  Set the RF communications test set to the Alignment Frequency." & Chr(13)
            .SelectedText = "2.  Select the option to be adjusted from the five options available in the Tune box." & Chr(13)
            .SelectedText = "3.  Press the Tune button in the Tune box to activate the transmitter." & Chr(13)
            .SelectedText = "4.  If adjustment of the DTMF deviation is required, press the left arrow on the tuning bar to lower deviation or the right arrow to raise deviation." & Chr(13)
            .SelectedText = "5.  Press the Save button to store the new alignment setting or Cancel to leave setting unchanged." & Chr(13) & Chr(13)
            .SelectionIndent = 0
            .SelectionHangingIndent = 0

            .SelectedText = "To adjust the DTMF Start Delay, the DTMF On Time, DTMF Off Time, or the 2-Tone Encode Start Delay of this radio:" & Chr(13)
            .SelectionIndent = 14
            .SelectionHangingIndent = 16
            .SelectedText = "1.  Select the option to be adjusted from the five options available in the Tune box." & Chr(13)
            .SelectedText = "2.  Press the Tune button in the Tune box." & Chr(13)
            .SelectedText = "3.  Type in a value from 0 to 7968." & Chr(13)
            .SelectedText = "4.  Press the Save button to store the new alignment setting or Cancel to leave setting unchanged." & Chr(13) & Chr(13)

            .SelectionStart = 0
        End With


        '-------------------------------------------------------------------
        ' helpfile for "TX POWER"

        With rtbPowerHelp
            .Clear()
            .SelectionIndent = CInt(.SelectionHangingIndent = 0)

            ' store the currently selected font
            Dim newFont As Font = rtbPowerHelp.SelectionFont

            .SelectedText = Chr(13) & "Transmitter power has been set at the factory and should not require adjustment." & Chr(13) & Chr(13)
            .SelectedText = "Factory adjustment allows for:" & Chr(13)
            .SelectionIndent = 14
            .SelectionHangingIndent = 16

            .SelectedText = "*  Variation across the frequency band" & Chr(13)
            .SelectedText = "*  Maximum Transmitter efficiency" & Chr(13) & Chr(13)
            .SelectionIndent = 0
            .SelectionHangingIndent = 0

            .SelectedText = "Any change from the factory values could result in, radical differences in power across the frequency band, or excessively high transmitter current drain on your supply." & Chr(13) & Chr(13)

            ' Bold is switched on for the warning only and back to regular right after, before the
            ' numbered steps.
            .SelectionFont = New Font(newFont.FontFamily, newFont.Size, FontStyle.Bold)

            .SelectedText = "IT IS STRONGLY RECOMMENDED THAT YOU DO NOT ADJUST TX POWER ON THIS RADIO!" & Chr(13) & Chr(13)

            .SelectionFont = New Font(newFont.FontFamily, newFont.Size, FontStyle.Regular)

            .SelectedText = "To adjust power output of this radio:" & Chr(13)
            .SelectionIndent = 14
            .SelectionHangingIndent = 16
            .SelectedText = "1.  Set the RF test set to the Alignment Frequency." & Chr(13)
            .SelectedText = "2.  Set supply voltage to your radio at the +12VDC nominal voltage specified in the Maintenance Manual." & Chr(13)
            .SelectedText = "3.  Select Power setting to be adjusted." & Chr(13)
            .SelectedText = "4.  Press the Tune button in the Tune box to activate the transmitter." & Chr(13)
            .SelectedText = "5.  If adjustment of TX power is required, press the left arrow on the tuning bar to lower power or the right arrow to raise power. Record the exact power output for reference." & Chr(13)
            .SelectedText = "6.  Press the Save button to store the new alignment setting or Cancel to leave setting unchanged." & Chr(13)

            .SelectionIndent = 0
            .SelectionHangingIndent = 0

            .SelectionStart = 0
        End With

    End Sub

    ''' <summary>
    ''' Customer ID, the alignment frequency (formatted by freqToStr and centred) and the model
    ''' description are shown on every panel.
    ''' </summary>
    Private Sub LoadCommonData()

        lblCustID.Text = "Customer ID:  " & RadioData.UserPrefs.EECust

        rtbFreq.Text = freqToStr(RadioData.ReadOnlys.ALGNFREQ)
        rtbFreq.SelectionAlignment = HorizontalAlignment.Center


        lblModel.Text = "Model:  " & ModelDescription

    End Sub

    ''' <summary>
    ''' Resets the frequency panel to its idle state, with Save, Cancel and the slider off and Tune
    ''' on. It fills both reference values and selects the analog option. Only the Return True line
    ''' returns a value, so the function ends with True, and Align_Load ignores the result.
    ''' </summary>
    Private Function LoadFreqData() As Boolean

        LoadFreqData = False

        'Load Frequency Data here
        flpSelect.Enabled = True
        lblSelect.Enabled = True

        cmdFreqSave.Enabled = False
        cmdFreqCancel.Enabled = False
        cmdFreqTune.Enabled = True
        hsbFreqAdjust.Enabled = False

        ' Numeric alignment values are converted to text implicitly under Option Strict Off.
        rtbFreqAdj.Text = currAlignmentData.FREF1

        rtbFreqAdj.SelectionAlignment = HorizontalAlignment.Center

        rtbDigFreqAdj.Text = currAlignmentData.DMR_RefFreq

        rtbDigFreqAdj.SelectionAlignment = HorizontalAlignment.Center

        rbAnalogFreq.Enabled = True
        rbAnalogFreq.Checked = True

        Return True

    End Function

    ''' <summary>
    ''' Same idle state as the frequency panel, filled from the voice and digital deviation fields,
    ''' with the narrowband voice option selected by default.
    ''' </summary>
    Private Function LoadVoiceData() As Boolean

        LoadVoiceData = False

        cmdVoiceSave.Enabled = False
        cmdVoiceCancel.Enabled = False
        cmdVoiceTune.Enabled = True
        hsVoice.Enabled = False

        rtbVoiceNB.Text = currAlignmentData.NVDEV
        rtbVoiceNB.SelectionAlignment = HorizontalAlignment.Center

        rtbVoiceQCNB.Text = currAlignmentData.NVQCDEV
        rtbVoiceQCNB.SelectionAlignment = HorizontalAlignment.Center

        rtbQCDevNB.Text = currAlignmentData.NQCDEV
        rtbQCDevNB.SelectionAlignment = HorizontalAlignment.Center

        rtbDigitalDev.Text = currAlignmentData.DigN_DEV
        rtbDigitalDev.SelectionAlignment = HorizontalAlignment.Center

        ' The shown value is the distance of the stored value from 69, so a stored 60 and a stored
        ' 78 both show 9.
        rtbDigitalSuperDev.Text = System.Math.Abs(currAlignmentData.DigSN_DEV - 69)
        rtbDigitalSuperDev.SelectionAlignment = HorizontalAlignment.Center

        rbVoiceNB.Enabled = True
        rbVoiceQCNB.Enabled = True

        rbDigitalDev.Enabled = True

        rbVoiceNB.Checked = True

        Return True

    End Function

    ''' <summary>
    ''' Fills the DTMF panel with deviations and with four timings converted to milliseconds, and
    ''' enables every option row. Which rows are visible is decided later in cmdSelect_Click.
    ''' </summary>
    Private Function LoadDTMFData() As Boolean

        LoadDTMFData = False


        cmdDTMFSave.Enabled = False
        cmdDTMFCancel.Enabled = False
        cmdDTMFTune.Enabled = True
        hsbDTMFAdjust.Enabled = False

        rtb2toneWBDev.Text = currAlignmentData.WDTMFDEV
        rtb2toneWBDev.SelectionAlignment = HorizontalAlignment.Center

        rtbDTMF_NBDev.Text = currAlignmentData.NDTMFDEV
        rtbDTMF_NBDev.SelectionAlignment = HorizontalAlignment.Center

        ' Stored counts are divided by 32, multiplied by 1000 and truncated by Int. A stored 16
        ' shows 500, and 255 gives 7968.75, shown as 7968, the top of the range the tooltips
        ' quote.
        rtbTwoToneEnStartDel.Text = Int(RadioData.UserPrefs.TwoToneEnStartDel / 32 * 1000)
        rtbTwoToneEnStartDel.SelectionAlignment = HorizontalAlignment.Center

        ' The DTMF delay, on time and off time come from currAlignmentData, while the two-tone
        ' delay above comes from UserPrefs; all four use the same conversion.
        rtbDTMFStartDly.Text = Int(currAlignmentData.DtmfDel / 32 * 1000)
        rtbDTMFStartDly.SelectionAlignment = HorizontalAlignment.Center

        rtbDTMFOnTime.Text = Int(currAlignmentData.DtmfOn / 32 * 1000)
        rtbDTMFOnTime.SelectionAlignment = HorizontalAlignment.Center

        rtbDTMFOffTime.Text = Int(currAlignmentData.DtmfOff / 32 * 1000)
        rtbDTMFOffTime.SelectionAlignment = HorizontalAlignment.Center

        rb2toneWBDev.Enabled = True
        rbDTMF_NBDev.Enabled = True
        rbSidetoneLvl.Enabled = True
        rbTwoToneEnStartDel.Enabled = True
        rbDTMFStartDly.Enabled = True
        rbDTMFOnTime.Enabled = True
        rbDTMFOffTime.Enabled = True


        Return True

    End Function

    ''' <summary>
    ''' Fills both power values and selects analog power. It sets and clears loading itself, so it
    ''' can be called on its own with the same guard. It returns True.
    ''' </summary>
    Private Function LoadPowerData() As Boolean
        LoadPowerData = False
        loading = True
        Dim MaxVal As Single = IIf(VHFmodel, 48 * 100, 32 * 100)

        cmdPowerSave.Enabled = False
        cmdPowerCancel.Enabled = False
        cmdPowerTune.Enabled = True
        hsbPowerAdjust.Enabled = False

        rtbAnalogPwr.Text = currAlignmentData.PWR_Analog

        rtbAnalogPwr.SelectionAlignment = HorizontalAlignment.Center

        rtbDigitalPwr.Text = currAlignmentData.PWR_DMR

        rtbDigitalPwr.SelectionAlignment = HorizontalAlignment.Center

        rbAnalogPwr.Enabled = True
        rbAnalogPwr.Checked = True

        rbDigitalPwr.Enabled = True

        _OptSelect_22.Enabled = True
        _OptSelect_23.Enabled = True


        LoadPowerData = True
        loading = False
    End Function

    ''' <summary>
    ''' Disables the five tune panels, then enables and raises the one whose caption matches the
    ''' clicked button's late-bound Text. A caption that matches no case leaves those panels
    ''' disabled and AlignActiveFrame unchanged, but still updates the frequency text.
    ''' </summary>
    Private Sub cmdSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
                 Handles cmdDTMF.Click, cmdFreq.Click, cmdTone.Click, cmdPower.Click, cmdDev.Click, cmdModBal.Click, cmdUser.Click

        pnlFreq.Enabled = False
        pnlTone.Enabled = False
        pnlDev.Enabled = False
        pnl2Tone.Enabled = False
        pnlPower.Enabled = False

        Select Case sender.text
            Case "Frequency"
                AlignActiveFrame = "Frequency"

                pnlFreq.Enabled = True
                pnlFreq.BringToFront()
            Case "Tone"
                AlignActiveFrame = "Tone"

                pnlTone.Enabled = True
                pnlTone.BringToFront()
            Case "Deviation"
                AlignActiveFrame = "Deviation"

                pnlDev.Enabled = True
                pnlDev.BringToFront()
            Case "DTMF"

                ' Timing rows are shown or hidden each time the DTMF panel opens, so changes to
                ' DTMFEncode or TwoToneEncode take effect on the next open.
                If Not DTMFEncode Then
                    rbDTMFStartDly.Visible = False
                    rtbDTMFStartDly.Visible = False
                    rbDTMFOnTime.Visible = False
                    rtbDTMFOnTime.Visible = False
                    rbDTMFOffTime.Visible = False
                    rtbDTMFOffTime.Visible = False
                Else
                    rbDTMFStartDly.Visible = True
                    rtbDTMFStartDly.Visible = True
                    rbDTMFOnTime.Visible = True
                    rtbDTMFOnTime.Visible = True
                    rbDTMFOffTime.Visible = True
                    rtbDTMFOffTime.Visible = True
                End If

                If Not TwoToneEncode Then
                    rbTwoToneEnStartDel.Visible = False
                    rtbTwoToneEnStartDel.Visible = False
                Else
                    rbTwoToneEnStartDel.Visible = True
                    rtbTwoToneEnStartDel.Visible = True
                End If

                AlignActiveFrame = "DTMF"

                pnl2Tone.Enabled = True
                pnl2Tone.BringToFront()

            Case "Power"
                AlignActiveFrame = "Power"

                pnlPower.Enabled = True
                pnlPower.BringToFront()

            Case "Misc"
                AlignActiveFrame = "Misc"

                pnlMisc.Enabled = True
                pnlMisc.BringToFront()


        End Select

        ' Passes the same button on, so the frequency text follows the panel just chosen.
        SetAlignFreqText(sender)

        ' The Reset button is raised after the panel so the panel does not cover it.
        cmdReset.BringToFront()

    End Sub

    ''' <summary>
    ''' Every branch writes the same formatted alignment frequency. Power and Frequency write it
    ''' only while one of their options is checked, otherwise rtbFreq keeps its earlier text.
    ''' Centring is reapplied in all cases.
    ''' </summary>
    Public Sub SetAlignFreqText(ByVal sender As Object)

        Select Case sender.text
            Case "Power"
                If rbAnalogPwr.Checked Or rbDigitalPwr.Checked Then
                    rtbFreq.Text = freqToStr(RadioData.ReadOnlys.ALGNFREQ)
                End If
            Case "Frequency"
                If rbAnalogFreq.Checked Then
                    rtbFreq.Text = freqToStr(RadioData.ReadOnlys.ALGNFREQ)
                End If
            Case Else
                rtbFreq.Text = freqToStr(RadioData.ReadOnlys.ALGNFREQ)
        End Select
        rtbFreq.SelectionAlignment = HorizontalAlignment.Center

    End Sub


End Class
