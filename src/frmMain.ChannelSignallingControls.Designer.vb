Partial Class frmMain
    Inherits System.Windows.Forms.Form

    Public WithEvents chkRingToneEnable As System.Windows.Forms.CheckBox
    Public WithEvents chkTranspond As System.Windows.Forms.CheckBox
    Friend WithEvents pnlChanFreqTable As System.Windows.Forms.Panel
    Public WithEvents cmbTxScc As System.Windows.Forms.ComboBox
    Public WithEvents lblTxScc As System.Windows.Forms.Label
    Public WithEvents Label34 As System.Windows.Forms.Label
    Public WithEvents chkQCEncodePol As System.Windows.Forms.CheckBox
    Public WithEvents lblRxScc As System.Windows.Forms.Label
    Public WithEvents chkQCDecodePol As System.Windows.Forms.CheckBox
    Public WithEvents Label28 As System.Windows.Forms.Label
    Public WithEvents cmbRxScc As System.Windows.Forms.ComboBox
    Friend WithEvents lblAllCall As System.Windows.Forms.Label
    Friend WithEvents lblGrpCall As System.Windows.Forms.Label
    Friend WithEvents rtbDecodeUnitCode As System.Windows.Forms.RichTextBox
    Friend WithEvents rtbAllCall As System.Windows.Forms.RichTextBox
    Friend WithEvents rtbGrpCall As System.Windows.Forms.RichTextBox
    Friend WithEvents lblUnitCall As System.Windows.Forms.Label
    Public WithEvents chkAutoResetPagDec As System.Windows.Forms.CheckBox
    Friend WithEvents rtbResetTime As System.Windows.Forms.RichTextBox
    Public WithEvents _lblMain_2 As System.Windows.Forms.Label
    Public WithEvents _LblUOM_0 As System.Windows.Forms.Label
    Friend WithEvents rtbCustID As System.Windows.Forms.RichTextBox
    Public WithEvents cmbDMRSquelch As System.Windows.Forms.ComboBox
    Public WithEvents lblSquelchDMR As System.Windows.Forms.Label
    Public WithEvents lblSquelchAnalog As System.Windows.Forms.Label
    Public WithEvents cmbAnalogSquelch As System.Windows.Forms.ComboBox
    Friend WithEvents pnlChanDMR_TX2 As System.Windows.Forms.Panel
    Public WithEvents lblDMR_TX_Prim_Contact As System.Windows.Forms.Label
    Friend WithEvents cmbDMR_TX_Prim_Contact As System.Windows.Forms.ComboBox
    Public WithEvents lblTX_ColorCode As System.Windows.Forms.Label
    Friend WithEvents cmbTX_ColorCode As System.Windows.Forms.ComboBox
    Friend WithEvents flptlpChan As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents pnlTX_RX_Freq As System.Windows.Forms.Panel
    Friend WithEvents cmdDMR_TX_Contacts As System.Windows.Forms.Button
    Friend WithEvents pnlChanDMR_RX As System.Windows.Forms.Panel
    Public WithEvents lblRX_ColorCode As System.Windows.Forms.Label
    Friend WithEvents cmbRX_ColorCode As System.Windows.Forms.ComboBox
    Public WithEvents chkDMR_AllCall As System.Windows.Forms.CheckBox
    Friend WithEvents rtbRepeaterAddress As System.Windows.Forms.RichTextBox
    Friend WithEvents lblRepeaterAddress As System.Windows.Forms.Label
    Friend WithEvents lblSlotSelection As System.Windows.Forms.Label
    Public WithEvents lblMixedChanHangTimeUOM As System.Windows.Forms.Label
    Friend WithEvents rtbMixedChanHangTime As System.Windows.Forms.RichTextBox
    Friend WithEvents lblMixedChanHangTime As System.Windows.Forms.Label
    Friend WithEvents lblMixedChanTX_Mode As System.Windows.Forms.Label
    Friend WithEvents rbMixedChanTX_ModeDMR As System.Windows.Forms.RadioButton
    Friend WithEvents rbMixedChanTX_ModeAnalog As System.Windows.Forms.RadioButton
    Friend WithEvents pnlChanRepeater As System.Windows.Forms.Panel
    Friend WithEvents pnlChanAnalog_TX As System.Windows.Forms.Panel
    Friend WithEvents rtbANI_IDCode As System.Windows.Forms.RichTextBox

End Class
