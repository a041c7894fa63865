' Handles a change of the channel type combo box for the channel indexed by chanselect. It stores
' the new index in TypeFlag and resets that channel's settings. Changing away from a nonzero
' ChanTypeIndex first asks the user to confirm, and a refusal puts the old selection back. The
' shared Reading flag makes this handler exit while the form is updated from code, so any code
' that changes cbChanType.SelectedIndex must set Reading around the change. After the per-type
' reset, the channel mode and channel display are reloaded with the frequencies cleared.
Imports System.Math

Imports System.Management
Imports System.Net.NetworkInformation
Imports System.Xml.XPath
Imports Microsoft

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    Private Sub cbChanType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbChanType.SelectedIndexChanged

        Dim myResponse As Integer

        ' Exits when the selection change comes from code rather than the user, such as the revert
        ' below.
        If Reading = True Then Exit Sub


        ' The prompt appears only when ChanTypeIndex is nonzero, so a change from index 0 goes
        ' ahead without asking.
        If ChanTypeIndex <> 0 Then
            myResponse = MsgBox("Changing Channel Type will clear all programming for this channel.  Do you want to proceed? ", MsgBoxStyle.YesNo, "Change Channel Type?")
            If myResponse <> vbYes Then
                ' Reading is set before the index is restored so that the event raised by the
                ' assignment exits at the first check. For example, with ChanTypeIndex 1 and a
                ' refused pick of 2, the box returns to 1 and nothing is stored.
                Reading = True
                cbChanType.SelectedIndex = ChanTypeIndex
                Reading = False
                Exit Sub
            End If
        End If

        ' The combo index is stored directly as the type code, so the list order must match the
        ' values 0 to 3 tested below.
        Types.RadioData.UserPrefs.TypeFlag(chanselect) = CByte(cbChanType.SelectedIndex)

        ' Type 0 writes fixed default values to the mixed, frequency, flag, tone and squelch
        ' fields, then calls all three clear routines.
        If Types.RadioData.UserPrefs.TypeFlag(chanselect) = 0 Then
            Types.RadioData.UserPrefs.MixedChanTX_Mode(chanselect) = 0
            Types.RadioData.UserPrefs.MixedChanHangTime(chanselect) = 42
            'reset back to default settings
            Types.RadioData.UserPrefs.RadioFlag(chanselect) = 8
            Types.RadioData.UserPrefs.RXFreq(chanselect, 0) = 0
            Types.RadioData.UserPrefs.RXFreq(chanselect, 1) = 0
            Types.RadioData.UserPrefs.TXFreq(chanselect, 0) = 0
            Types.RadioData.UserPrefs.TXFreq(chanselect, 1) = 0
            Types.RadioData.UserPrefs.AnaTXFlag(chanselect) = 0
            Types.RadioData.UserPrefs.AnaTX_QC(chanselect) = 68
            Types.RadioData.UserPrefs.AnaRXFlag(chanselect) = 0
            Types.RadioData.UserPrefs.AnaRX_QC(chanselect) = 68
            Types.RadioData.UserPrefs.AnaSquelch(chanselect) = 2
            Types.RadioData.UserPrefs.DMRSquelch(chanselect) = 2


            ClearChanAnalog()
            ClearChanDMR()
            ClearChanMixed()
        ElseIf Types.RadioData.UserPrefs.TypeFlag(chanselect) = 1 Then 'analog 
            Types.RadioData.UserPrefs.AnaInbandDecodeFlag(chanselect) = 1
            Types.RadioData.UserPrefs.AnaInBndDecRingTone(chanselect) = False
            Types.RadioData.UserPrefs.AnaInBndDecodewSubtone(chanselect) = False
            Types.RadioData.UserPrefs.AnaInBndDecTranspond(chanselect) = False
            Types.RadioData.UserPrefs.AnaInBndDecSqOnSelect(chanselect) = False
            Types.RadioData.UserPrefs.DecodeNoDeEmphsis(chanselect) = False
            Types.RadioData.UserPrefs.AnaInBndDecGroupCall(chanselect) = False
            Types.RadioData.UserPrefs.AnaInBndDecAutoReset(chanselect) = False
            Types.RadioData.UserPrefs.AnaInBndDecAllCall(chanselect) = False
            Types.RadioData.UserPrefs.RF_DisRemindRing(chanselect) = False
            Types.RadioData.UserPrefs.Inband_2Tone_DecodeEn(chanselect) = 0
            Types.RadioData.UserPrefs.Inband_2Tone_DecodeNumb(chanselect) = 0
            Types.RadioData.UserPrefs.Inband_2Tone_Decode1stTone(chanselect) = 0
            Types.RadioData.UserPrefs.Inband_2Tone_Dec1stToneDur(chanselect) = 0
            Types.RadioData.UserPrefs.Inband_2Tone_Decode2ndTone(chanselect) = 0
            Types.RadioData.UserPrefs.Inband_2Tone_Dec2ndToneDur(chanselect) = 0
            Types.RadioData.UserPrefs.Inband_2Tone_DecAllcallTone(chanselect) = 0
            Types.RadioData.UserPrefs.Inband_2Tone_DecAllcallDur(chanselect) = 0

            ClearChanDMR()
            ClearChanMixed()
        ElseIf Types.RadioData.UserPrefs.TypeFlag(chanselect) = 2 Then
            ' Types 2 and 3 also blank the primary TX contact text.
            cmbDMR_TX_Prim_Contact.Text = ""
            ClearChanAnalog()
            ClearChanMixed()
        ElseIf Types.RadioData.UserPrefs.TypeFlag(chanselect) = 3 Then
            cmbDMR_TX_Prim_Contact.Text = ""
            ClearChanAnalog()
            ClearChanDMR()
        End If


        If Reading = True Then Exit Sub 'keeps from re-setting plot and clearing freqs during a read
        ' LoadChanMode runs before the frequencies are zeroed and LoadChannel runs after, so the
        ' redisplayed channel shows zero RX and TX frequencies with empty frequency boxes.
        LoadChanMode()
        Types.RadioData.UserPrefs.RXFreq(chanselect, 0) = 0
        Types.RadioData.UserPrefs.RXFreq(chanselect, 1) = 0
        Types.RadioData.UserPrefs.TXFreq(chanselect, 0) = 0
        Types.RadioData.UserPrefs.TXFreq(chanselect, 1) = 0
        rtbRxFreq.Text = ""
        rtbTxFreq.Text = ""
        LoadChannel()
    End Sub
End Class
