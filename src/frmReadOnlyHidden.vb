'---------------------------------------------------------------------------------------------------
'--- frmReadOnlyHidden: shows, read-only, the radio's values held in RadioData.ReadOnlys and
'--- RadioData.Hidden. Opened by frmMain.tsmRadioID_Click.
'---------------------------------------------------------------------------------------------------
Public Class frmReadOnlyHidden

    Private Sub frmReadOnlyHidden_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lblSERIALN.Text = Types.RadioData.ReadOnlys.CaseSerialN
        lblMainPCB_SerialN.Text = Types.RadioData.ReadOnlys.MainPCBSerialN
        lblDMR_PCB_SerialN.Text = Types.RadioData.ReadOnlys.DMR_PCBSerialN
        lblFCCID.Text = Types.RadioData.ReadOnlys.FCC_ID
        lblMinFreq.Text = Types.freqToStr(Types.RadioData.ReadOnlys.RADFRQL) & " MHz"
        lblMaxFreq.Text = Types.freqToStr(Types.RadioData.ReadOnlys.RADFRQH) & " MHz"
        lblAlignFreq.Text = Types.freqToStr(Types.RadioData.ReadOnlys.ALGNFREQ) & " MHz"
        lblEEDOM.Text = Microsoft.VisualBasic.Right("0" & Types.RadioData.ReadOnlys.EEDOMYR, 2) & " week " & Types.RadioData.ReadOnlys.EEDOMWK
        ' As on the main form, the stored password is shown only when it equals the last one entered.
        If Types.RadioData.Hidden.Password = Globals.LastPW Then
            lblPw.Text = Types.RadioData.Hidden.Password
        Else
            lblPw.Text = ""
        End If
        lblFinger.Text = Types.RadioData.Hidden.FINGER
        ' EEDLFW is a number of days after the base date, as on the main form.
        Try
            lblDLFW.Text = CStr(Date.FromOADate(Types.RadioData.Hidden.EEDLFW + CDate(Comm.FrmtBasedate()).ToOADate))
        Catch ex As System.Exception
            lblDLFW.Text = "Not Available"
        End Try
    End Sub

End Class
