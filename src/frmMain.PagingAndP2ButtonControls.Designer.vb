Partial Class frmMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents rtbDecodeAllCallTone As System.Windows.Forms.RichTextBox
    Public WithEvents cmb2ToneDecodeTable As System.Windows.Forms.ComboBox
    Public WithEvents lblDecodeAllCallTone3 As System.Windows.Forms.Label
    Public WithEvents lbl2ToneDecodeTable As System.Windows.Forms.Label
    Public WithEvents lblDecodeAllCallTone2 As System.Windows.Forms.Label
    Public WithEvents lblDecodeAllCallTone1 As System.Windows.Forms.Label
    Public WithEvents lblDecodeAllCallTone4 As System.Windows.Forms.Label
    Friend WithEvents pnlPrimaryTones As System.Windows.Forms.Panel
    Friend WithEvents rtbDecode2ndDur As System.Windows.Forms.RichTextBox
    Friend WithEvents rtbDecode1stDur As System.Windows.Forms.RichTextBox
    Friend WithEvents rtbDecode2ndTone As System.Windows.Forms.RichTextBox
    Friend WithEvents rtbDecode1stTone As System.Windows.Forms.RichTextBox
    Public WithEvents lblDecode1stTone1 As System.Windows.Forms.Label
    Public WithEvents lblDecode1stTone2 As System.Windows.Forms.Label
    Public WithEvents lblDecode2ndTone1 As System.Windows.Forms.Label
    Public WithEvents lblDecode2ndTone2 As System.Windows.Forms.Label
    Public WithEvents lblDecode1stTone3 As System.Windows.Forms.Label
    Public WithEvents lblDecode2ndTone3 As System.Windows.Forms.Label
    Friend WithEvents lblRXInbandANI_PageOpt As System.Windows.Forms.Label
    Friend WithEvents rbRXInbandANI_None As System.Windows.Forms.RadioButton
    Friend WithEvents rbRXInbandANI_2Tone As System.Windows.Forms.RadioButton
    Friend WithEvents rbRXInbandANI_DTMF As System.Windows.Forms.RadioButton
    Friend WithEvents rbRXInbandANI_Selcall As System.Windows.Forms.RadioButton
    Friend WithEvents lblPagingDecode As System.Windows.Forms.Label
    Friend WithEvents cmdPagingDecodeOK As System.Windows.Forms.Button
    Friend WithEvents pnlMain2 As System.Windows.Forms.Panel
    Friend WithEvents pnlRepeaterAddress As System.Windows.Forms.Panel
    Friend WithEvents chkP2_Analog_Control_2 As System.Windows.Forms.CheckBox
    Friend WithEvents chkP2_Analog_Control_1 As System.Windows.Forms.CheckBox
    Friend WithEvents chkP2_DMR_Contact_2 As System.Windows.Forms.CheckBox
    Friend WithEvents chkP2_DMR_Contact_1 As System.Windows.Forms.CheckBox
    Friend WithEvents chkP2SendCallTone As System.Windows.Forms.CheckBox
    Friend WithEvents chkP2Monitor As System.Windows.Forms.CheckBox
    Friend WithEvents chkP2LastChCall As System.Windows.Forms.CheckBox
    Friend WithEvents chkP2Scan As System.Windows.Forms.CheckBox
    Friend WithEvents chkP2Weather As System.Windows.Forms.CheckBox
    Friend WithEvents cmbP2_Analog_Control_2 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbP2_Analog_Control_1 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbP2_DMR_Contact_2 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbP2_DMR_Contact_1 As System.Windows.Forms.ComboBox
    Friend WithEvents chkSidetoneVolume As System.Windows.Forms.CheckBox
    Friend WithEvents chkBeepVol As System.Windows.Forms.CheckBox
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Public WithEvents rbSendCallToneLow As System.Windows.Forms.RadioButton
End Class
