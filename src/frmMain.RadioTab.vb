' Event handlers on the main form's radio tab that copy control state into the RadioData
' structures. Handlers that check the shared Reading flag return before storing, so form fields
' can be filled from radio data without writing it straight back. Per-channel settings are indexed
' by chanselect, so the channel must be selected before these handlers fire. The radio-info combo
' decides which settings panel is on top and enabled; the other handlers each rebuild one group of
' preferences from the current control states.
Imports System.Management
Imports Microsoft.Win32
Imports System.Drawing.Printing

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Loads or stores the two-tone decode values for the current channel. Combo index 0 is edited
    ''' by hand, so the four boxes are read into UserPrefs. Any other index copies TwoToneTable
    ''' entry Index - 1 into the boxes, which are then stored.
    ''' </summary>
    Private Sub cmbTwoToneTable_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmb2ToneDecodeTable.SelectedIndexChanged

        Dim Index As Short = cmb2ToneDecodeTable.SelectedIndex

        ' Panel enablement is set before the Reading check, so the tone boxes lock or unlock
        ' correctly even while the form is being filled.
        If Index = 0 Then
            pnlPrimaryTones.Enabled = True
        Else
            pnlPrimaryTones.Enabled = False
        End If

        If Reading = True Then Exit Sub

        ' The combo index itself is stored, so reloading the channel can select the same entry
        ' again.
        RadioData.UserPrefs.Inband_2Tone_DecodeNumb(chanselect) = cmb2ToneDecodeTable.SelectedIndex

        If Index = 0 Then
            ' Stores 3000000 divided by the typed tone, so 1000 gives 3000. The box must hold a
            ' nonzero number here; unlike the duration boxes it has no empty-text check.
            RadioData.UserPrefs.Inband_2Tone_Decode1stTone(chanselect) = 3000000 / CDbl(rtbDecode1stTone.Text)

            ' An empty duration box leaves the stored duration unchanged.
            If rtbDecode1stDur.Text <> "" Then
                ' Durations above 7.96 are clamped before scaling, so 9 stores 7.96 * 32 = 254.72,
                ' while 1.5 stores 48.
                If CDbl(rtbDecode1stDur.Text) > 7.96 Then
                    RadioData.UserPrefs.Inband_2Tone_Dec1stToneDur(chanselect) = CSng("7.96") * 32
                Else
                    RadioData.UserPrefs.Inband_2Tone_Dec1stToneDur(chanselect) = CDbl(rtbDecode1stDur.Text) * 32
                End If
            End If

            RadioData.UserPrefs.Inband_2Tone_Decode2ndTone(chanselect) = 3000000 / CDbl(rtbDecode2ndTone.Text)

            If rtbDecode2ndDur.Text <> "" Then
                If CDbl(rtbDecode2ndDur.Text) > 7.96 Then
                    RadioData.UserPrefs.Inband_2Tone_Dec2ndToneDur(chanselect) = CSng("7.96") * 32
                Else
                    RadioData.UserPrefs.Inband_2Tone_Dec2ndToneDur(chanselect) = CDbl(rtbDecode2ndDur.Text) * 32
                End If
            End If

            pnlPrimaryTones.Enabled = True
        Else
            ' The table is offset by one because combo index 0 is the hand-edited entry, so index
            ' 3 reads TwoToneTable(2). Tones are shown rounded to one decimal place.
            rtbDecode1stTone.Text = Math.Round(RadioData.TwoToneTable(Index - 1).Tone1, 1)
            rtbDecode2ndTone.Text = Math.Round(RadioData.TwoToneTable(Index - 1).Tone2, 1)

            rtbDecode1stDur.Text = Conv2ToneDuration(RadioData.TwoToneTable(Index - 1).Duration1)
            rtbDecode2ndDur.Text = Conv2ToneDuration(RadioData.TwoToneTable(Index - 1).Duration2)
            pnlPrimaryTones.Enabled = False
        End If

        ' Alignment is set again after the text is replaced, so the new contents stay centred.
        rtbDecode1stTone.SelectionAlignment = HorizontalAlignment.Center
        rtbDecode2ndTone.SelectionAlignment = HorizontalAlignment.Center
        rtbDecode1stDur.SelectionAlignment = HorizontalAlignment.Center
        rtbDecode2ndDur.SelectionAlignment = HorizontalAlignment.Center

        ' Two-tone decoding is chosen here, so the DTMF decode panel is disabled and the two-tone
        ' panel enabled.
        pnlDTMFDecode1.Enabled = False
        pnl2ToneDecode1.Enabled = True

        ' These four stores run only for table entries, deriving the tone and duration values
        ' from the box text filled above. The text must parse as a number here.
        If Index <> 0 Then
            RadioData.UserPrefs.Inband_2Tone_Decode1stTone(chanselect) = 3000000 / CDbl(rtbDecode1stTone.Text)
            RadioData.UserPrefs.Inband_2Tone_Dec1stToneDur(chanselect) = 32 * CDbl(rtbDecode1stDur.Text)
            RadioData.UserPrefs.Inband_2Tone_Decode2ndTone(chanselect) = 3000000 / CDbl(rtbDecode2ndTone.Text)
            RadioData.UserPrefs.Inband_2Tone_Dec2ndToneDur(chanselect) = 32 * CDbl(rtbDecode2ndDur.Text)
        End If


    End Sub

    ''' <summary>
    ''' Stores the squelch combo index for the selected channel, unless data is being read into the
    ''' form.
    ''' </summary>
    Private Sub cmbDMRSquelch_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbDMRSquelch.SelectedIndexChanged

        If Reading = True Then Exit Sub

        RadioData.UserPrefs.DMRSquelch(chanselect) = cmbDMRSquelch.SelectedIndex

    End Sub

    Private Sub cmbAnalogSquelch_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbAnalogSquelch.SelectedIndexChanged

        If Reading = True Then Exit Sub

        RadioData.UserPrefs.AnaSquelch(chanselect) = cmbAnalogSquelch.SelectedIndex

    End Sub

    ''' <summary>
    ''' Shows one settings panel and disables the rest. All panels are disabled first, so only the
    ''' chosen one ends up enabled; an index with no matching case leaves every panel disabled.
    ''' </summary>
    Private Sub cmbRadioIInfo_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbRadioIInfo.SelectedIndexChanged

        pnlRadioConfig.Enabled = False
        pnlRadioOperation.Enabled = False
        pnlP2Button.Enabled = False
        pnlSelcall.Enabled = False
        pnlDoorCom.Enabled = False
        pnlWeather.Enabled = False

        ' R_Series lists have a door-com entry at index 4, which moves weather to index 5. Other
        ' models go straight from selcall to weather at index 4.
        If R_Series = True Then

            ' sender is read late-bound, so this only works for a control that has a SelectedIndex
            ' member.
            Select Case sender.selectedindex
                Case 0
                    pnlRadioConfig.BringToFront()
                    pnlRadioConfig.Enabled = True
                Case 1
                    pnlRadioOperation.BringToFront()
                    pnlRadioOperation.Enabled = True
                Case 2
                    pnlP2Button.BringToFront()
                    pnlP2Button.Enabled = True
                Case 3
                    pnlSelcall.BringToFront()
                    pnlSelcall.Enabled = True
                Case 4
                    pnlDoorCom.BringToFront()
                    pnlDoorCom.Enabled = True
                Case 5
                    pnlWeather.BringToFront()
                    pnlWeather.Enabled = True
            End Select
        Else
            Select Case sender.selectedindex
                Case 0
                    pnlRadioConfig.BringToFront()
                    pnlRadioConfig.Enabled = True
                Case 1
                    pnlRadioOperation.BringToFront()
                    pnlRadioOperation.Enabled = True
                Case 2
                    pnlP2Button.BringToFront()
                    pnlP2Button.Enabled = True
                Case 3
                    pnlSelcall.BringToFront()
                    pnlSelcall.Enabled = True
                Case 4
                    pnlWeather.BringToFront()
                    pnlWeather.Enabled = True
            End Select
        End If

    End Sub

    ''' <summary>
    ''' Shared by all four weather controls, so every change stores the whole weather group at once.
    ''' </summary>
    Private Sub chkWX_Click(sender As Object, e As EventArgs) Handles chkWXScan.Click, cmbWxFreq.SelectedIndexChanged, chkWxAlert.Click, chkWxChan.Click
        If Reading = True Then Exit Sub

        ' IIf returns an Object holding True or False, which is assigned to the Boolean
        ' preference.
        RadioData.UserPrefs.WXSCAN = IIf(chkWXScan.CheckState = CheckState.Checked, True, False)
        RadioData.UserPrefs.WCHANENB = IIf(chkWxChan.CheckState = CheckState.Checked, True, False)
        RadioData.UserPrefs.WALERTB = IIf(chkWxAlert.CheckState = CheckState.Checked, True, False)

        ' Item 7 ("none") stores channel 0; items 0 to 6 store channels 1 to 7.
        If cmbWxFreq.SelectedIndex = 7 Then
            RadioData.UserPrefs.WXCHAN = 0
        Else
            ' Example: list item 3 stores channel 4.
            RadioData.UserPrefs.WXCHAN = cmbWxFreq.SelectedIndex + 1
        End If

    End Sub

    ''' <summary>
    ''' Passes a fixed web address to Process.Start, which opens it with the shell's default
    ''' handler.
    ''' </summary>
    Private Sub llblWX_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles llblWX.LinkClicked

        System.Diagnostics.Process.Start("http://www.nws.noaa.gov/nwr/coverage/station_listing.html")

    End Sub

    ''' <summary>
    ''' Both options are stored on each click of either box, so they always match the two
    ''' checkboxes.
    ''' </summary>
    Private Sub chkRadioOptions_Click(sender As Object, e As EventArgs) Handles chkTurnOn2Chan1.Click, chkAlwaysOn.Click

        RadioData.UserPrefs.AlwaysOn = IIf(chkAlwaysOn.CheckState = CheckState.Checked, True, False)
        RadioData.UserPrefs.TurnOn2Chan1 = IIf(chkTurnOn2Chan1.CheckState = CheckState.Checked, True, False)

    End Sub

    ''' <summary>
    ''' The selected index is stored directly as the volume level, so list order must match the
    ''' stored values.
    ''' </summary>
    Private Sub cmbTurnOnVol_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbTurnOnVol.SelectedIndexChanged

        RadioData.UserPrefs.TurnOnVol = cmbTurnOnVol.SelectedIndex

    End Sub

    Private Sub cmbBeepVol_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbBeepVol.SelectedIndexChanged

        RadioData.UserPrefs.BeepVol = cmbBeepVol.SelectedIndex

    End Sub

    Private Sub cmbSidetoneVolume_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbSidetoneVolume.SelectedIndexChanged

        RadioData.UserPrefs.SidetoneVolume = cmbSidetoneVolume.SelectedIndex

    End Sub

    ''' <summary>
    ''' Rebuilds every door-com preference from the current controls on any click in the group.
    ''' </summary>
    Private Sub chkDoorcom_Click(sender As Object, e As EventArgs) Handles chkManagerLO.Click, chkResetBeep.Click, optNone.Click, optDoorBell.Click, optRingtone.Click, rbAutoTurnOff.Click, rbIntercom.Click

        'Door com doesn't conform to single use code engine, do code linearly

        RadioData.UserPrefs.Doorcom_ManagerLockOut = IIf(chkManagerLO.CheckState = CheckState.Checked, True, False)
        RadioData.UserPrefs.Doorcom_TXResetToneEn = IIf(chkResetBeep.CheckState = CheckState.Checked, True, False)

        ' Doorbell stores 0, ringtone stores 4, and anything else, including the "none" option,
        ' stores 8.
        If optDoorBell.Checked = True Then
            RadioData.UserPrefs.Doorcom_CallToneTyp = 0
        ElseIf optRingtone.Checked = True Then
            RadioData.UserPrefs.Doorcom_CallToneTyp = 4
        Else
            RadioData.UserPrefs.Doorcom_CallToneTyp = 8
        End If

        If rbAutoTurnOff.Checked = True Then
            RadioData.UserPrefs.Doorcom_ReceiveMode = True 'auto turn radio off
        Else
            RadioData.UserPrefs.Doorcom_ReceiveMode = False 'intercom
        End If

    End Sub

    ''' <summary>
    ''' Rebuilds the scan-list mask from all twenty checkboxes on any click. Box n sets bit n - 1,
    ''' and ListLen counts the checked boxes. Example: boxes 1, 3 and 20 checked give List =
    ''' &amp;H80005 and ListLen = 3.
    ''' </summary>
    Private Sub chkScanLstEn_Click(sender As Object, e As EventArgs) Handles chkScanLstEn20.Click, chkScanLstEn19.Click, chkScanLstEn18.Click, chkScanLstEn17.Click, chkScanLstEn16.Click, chkScanLstEn15.Click, chkScanLstEn14.Click, chkScanLstEn13.Click, chkScanLstEn12.Click, chkScanLstEn11.Click, chkScanLstEn10.Click, chkScanLstEn9.Click, chkScanLstEn8.Click, chkScanLstEn7.Click, chkScanLstEn6.Click, chkScanLstEn5.Click, chkScanLstEn4.Click, chkScanLstEn3.Click, chkScanLstEn2.Click, chkScanLstEn1.Click

        ' Both values are cleared first so that unchecked boxes drop out. Without this, cleared
        ' bits would stay set and the count would keep growing.
        RadioData.ScanInfo.ListLen = 0
        RadioData.ScanInfo.List = 0

        If chkScanLstEn1.Checked = True Then
            RadioData.ScanInfo.List = RadioData.ScanInfo.List Or &H1
            RadioData.ScanInfo.ListLen += 1
        End If

        If chkScanLstEn2.Checked = True Then
            RadioData.ScanInfo.List = RadioData.ScanInfo.List Or &H2
            RadioData.ScanInfo.ListLen += 1
        End If

        If chkScanLstEn3.Checked = True Then
            RadioData.ScanInfo.List = RadioData.ScanInfo.List Or &H4
            RadioData.ScanInfo.ListLen += 1
        End If

        If chkScanLstEn4.Checked = True Then
            RadioData.ScanInfo.List = RadioData.ScanInfo.List Or &H8
            RadioData.ScanInfo.ListLen += 1
        End If

        If chkScanLstEn5.Checked = True Then
            RadioData.ScanInfo.List = RadioData.ScanInfo.List Or &H10
            RadioData.ScanInfo.ListLen += 1
        End If

        If chkScanLstEn6.Checked = True Then
            RadioData.ScanInfo.List = RadioData.ScanInfo.List Or &H20
            RadioData.ScanInfo.ListLen += 1
        End If

        If chkScanLstEn7.Checked = True Then
            RadioData.ScanInfo.List = RadioData.ScanInfo.List Or &H40
            RadioData.ScanInfo.ListLen += 1
        End If

        If chkScanLstEn8.Checked = True Then
            RadioData.ScanInfo.List = RadioData.ScanInfo.List Or &H80
            RadioData.ScanInfo.ListLen += 1
        End If

        If chkScanLstEn9.Checked = True Then
            RadioData.ScanInfo.List = RadioData.ScanInfo.List Or &H100
            RadioData.ScanInfo.ListLen += 1
        End If

        If chkScanLstEn10.Checked = True Then
            RadioData.ScanInfo.List = RadioData.ScanInfo.List Or &H200
            RadioData.ScanInfo.ListLen += 1
        End If

        If chkScanLstEn11.Checked = True Then
            RadioData.ScanInfo.List = RadioData.ScanInfo.List Or &H400
            RadioData.ScanInfo.ListLen += 1
        End If

        If chkScanLstEn12.Checked = True Then
            RadioData.ScanInfo.List = RadioData.ScanInfo.List Or &H800
            RadioData.ScanInfo.ListLen += 1
        End If

        If chkScanLstEn13.Checked = True Then
            RadioData.ScanInfo.List = RadioData.ScanInfo.List Or &H1000
            RadioData.ScanInfo.ListLen += 1
        End If

        If chkScanLstEn14.Checked = True Then
            RadioData.ScanInfo.List = RadioData.ScanInfo.List Or &H2000
            RadioData.ScanInfo.ListLen += 1
        End If

        If chkScanLstEn15.Checked = True Then
            RadioData.ScanInfo.List = RadioData.ScanInfo.List Or &H4000
            RadioData.ScanInfo.ListLen += 1
        End If

        If chkScanLstEn16.Checked = True Then
            ' From here on the masks pass 16 bits, so List must be wider than 16 bits to keep
            ' boxes 16 to 20.
            RadioData.ScanInfo.List = RadioData.ScanInfo.List Or &H8000
            RadioData.ScanInfo.ListLen += 1
        End If

        If chkScanLstEn17.Checked = True Then
            RadioData.ScanInfo.List = RadioData.ScanInfo.List Or &H10000
            RadioData.ScanInfo.ListLen += 1
        End If

        If chkScanLstEn18.Checked = True Then
            RadioData.ScanInfo.List = RadioData.ScanInfo.List Or &H20000
            RadioData.ScanInfo.ListLen += 1
        End If

        If chkScanLstEn19.Checked = True Then
            RadioData.ScanInfo.List = RadioData.ScanInfo.List Or &H40000
            RadioData.ScanInfo.ListLen += 1
        End If

        If chkScanLstEn20.Checked = True Then
            RadioData.ScanInfo.List = RadioData.ScanInfo.List Or &H80000
            RadioData.ScanInfo.ListLen += 1
        End If

    End Sub

End Class
