'---------------------------------------------------------------------------------------------------
'--- frmPersonality: shows the loaded radio's personality as the globals hold it (model name and
'--- description, firmware revisions, band). Opened by frmMain.tsmRadioPersonality_Click.
'---------------------------------------------------------------------------------------------------
Public Class frmPersonality

    Private Sub frmPersonality_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lblModelName.Text = Globals.ModelName
        lblModelDesc.Text = Globals.ModelDescription
        lblFWRev.Text = FormatNumber(Globals.fwrev, 2)
        lbl_DMR_FWRev.Text = Globals.DMR_fwrev
        lblBand.Text = IIf(Globals.VHFmodel, "VHF", "UHF")
    End Sub

End Class
