Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.MainMenu1 = New System.Windows.Forms.MenuStrip
        Me._menuFile_0 = New System.Windows.Forms.ToolStripMenuItem
        Me.mfileOpen = New System.Windows.Forms.ToolStripMenuItem
        Me.mfileSave = New System.Windows.Forms.ToolStripMenuItem
        Me._mFile_3 = New System.Windows.Forms.ToolStripSeparator
        Me.mfilePageSetup = New System.Windows.Forms.ToolStripMenuItem
        Me.mfilePrintPreview = New System.Windows.Forms.ToolStripMenuItem
        Me.mfilePrint = New System.Windows.Forms.ToolStripMenuItem
        Me._mFile_5 = New System.Windows.Forms.ToolStripSeparator
        Me.mfileQuit = New System.Windows.Forms.ToolStripMenuItem
        Me.OpenFileSaveAsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me._menuRadio_0 = New System.Windows.Forms.ToolStripMenuItem
        Me.mradioRead = New System.Windows.Forms.ToolStripMenuItem
        Me.mradioProgram = New System.Windows.Forms.ToolStripMenuItem
        Me._mRadio_3 = New System.Windows.Forms.ToolStripSeparator
        Me.mradioTerminal = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmradioFirmware = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmDMR_Firmware = New System.Windows.Forms.ToolStripMenuItem
        Me._menuEdit_0 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.tmsTuneRadio = New System.Windows.Forms.ToolStripMenuItem
        Me.menuHelp = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmbType = New System.Windows.Forms.ComboBox
        Me.lblType = New System.Windows.Forms.Label
        Me.lblCustID_1 = New System.Windows.Forms.Label
        Me.rtb2toneWBDev = New System.Windows.Forms.RichTextBox
        Me.rtbDTMF_NBDev = New System.Windows.Forms.RichTextBox
        Me.rtbDTMFOffTime = New System.Windows.Forms.RichTextBox
        Me.rtbDTMFOnTime = New System.Windows.Forms.RichTextBox
        Me.rtbNumPosns = New System.Windows.Forms.RichTextBox
        Me.chkScanResume = New System.Windows.Forms.CheckBox
        Me.chkRxRogerBeep = New System.Windows.Forms.CheckBox
        Me.chkMonitorLO = New System.Windows.Forms.CheckBox
        Me.chkTxClearToTalkEna = New System.Windows.Forms.CheckBox
        Me.chkTxInhibit = New System.Windows.Forms.CheckBox
        Me.rtbScan_2 = New System.Windows.Forms.RichTextBox
        Me.rtbResDelAftTx = New System.Windows.Forms.RichTextBox
        Me.rtbScanResDel = New System.Windows.Forms.RichTextBox
        Me.rtbTerminal = New System.Windows.Forms.RichTextBox
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog
        Me.PageSetupDialog1 = New System.Windows.Forms.PageSetupDialog
        Me.TabControl_Main = New System.Windows.Forms.TabControl
        Me.tpChannel = New System.Windows.Forms.TabPage
        Me.dgvChSelect = New System.Windows.Forms.DataGridView
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel
        Me.pnlFrequency = New System.Windows.Forms.Panel
        Me.pnlChanFreqTable = New System.Windows.Forms.Panel
        Me.cmbFrqTable = New System.Windows.Forms.ComboBox
        Me.lblRxFrqTable = New System.Windows.Forms.Label
        Me.lblChanType = New System.Windows.Forms.Label
        Me.cbChanType = New System.Windows.Forms.ComboBox
        Me.rtbChanName = New System.Windows.Forms.RichTextBox
        Me.lblChanName = New System.Windows.Forms.Label
        Me.lblChTabChan = New System.Windows.Forms.Label
        Me.flptlpChan = New System.Windows.Forms.FlowLayoutPanel
        Me.pnlTX_RX_Freq = New System.Windows.Forms.Panel
        Me.lblReceive = New System.Windows.Forms.Label
        Me.lblTX = New System.Windows.Forms.Label
        Me.pnlChanRepeater = New System.Windows.Forms.Panel
        Me.pnlTDMAMode = New System.Windows.Forms.Panel
        Me.cmbTDMAMode = New System.Windows.Forms.ComboBox
        Me.lblTDMAMode = New System.Windows.Forms.Label
        Me.cmbSlotSelection = New System.Windows.Forms.ComboBox
        Me.lblSlotSelection = New System.Windows.Forms.Label
        Me.pnlMixedMode = New System.Windows.Forms.Panel
        Me.lblMixedChanTX_Mode = New System.Windows.Forms.Label
        Me.lblMixedChanHangTimeUOM = New System.Windows.Forms.Label
        Me.rbMixedChanTX_ModeAnalog = New System.Windows.Forms.RadioButton
        Me.rtbMixedChanHangTime = New System.Windows.Forms.RichTextBox
        Me.rbMixedChanTX_ModeDMR = New System.Windows.Forms.RadioButton
        Me.lblMixedChanHangTime = New System.Windows.Forms.Label
        Me.pnlRepeaterAddress = New System.Windows.Forms.Panel
        Me.rtbRepeaterAddress = New System.Windows.Forms.RichTextBox
        Me.lblRepeaterAddress = New System.Windows.Forms.Label
        Me.pnlChanTX_Freq = New System.Windows.Forms.Panel
        Me.pnlTXOptions = New System.Windows.Forms.Panel
        Me.rtbTxFreq = New System.Windows.Forms.RichTextBox
        Me.lblTX_FreqUOM = New System.Windows.Forms.Label
        Me.lblTX_Freq = New System.Windows.Forms.Label
        Me.flpChanTX = New System.Windows.Forms.FlowLayoutPanel
        Me.pnlChanAnalog_TX3 = New System.Windows.Forms.Panel
        Me.cmdP1AnalogControls = New System.Windows.Forms.Button
        Me.lblPTT_ANI = New System.Windows.Forms.Label
        Me._OptANI_None = New System.Windows.Forms.RadioButton
        Me.OptANI_Selcall = New System.Windows.Forms.RadioButton
        Me.OptANI_DTMFEn = New System.Windows.Forms.RadioButton
        Me.rtbANI_IDCode = New System.Windows.Forms.RichTextBox
        Me.pnlChanDMR_TX2 = New System.Windows.Forms.Panel
        Me.cmdDMR_TX_Contacts = New System.Windows.Forms.Button
        Me.lblDMR_TX_Prim_Contact = New System.Windows.Forms.Label
        Me.cmbDMR_TX_Prim_Contact = New System.Windows.Forms.ComboBox
        Me.flpChanTX2 = New System.Windows.Forms.FlowLayoutPanel
        Me.pnlChanDMR_TX = New System.Windows.Forms.Panel
        Me.chkRepeaterModeEn = New System.Windows.Forms.CheckBox
        Me.cmbTX_ColorCode = New System.Windows.Forms.ComboBox
        Me.lblTX_ColorCode = New System.Windows.Forms.Label
        Me.pnlChanAnalog_TX = New System.Windows.Forms.Panel
        Me.chkQCEncodePol = New System.Windows.Forms.CheckBox
        Me.lblTxScc = New System.Windows.Forms.Label
        Me.cmbTxScc = New System.Windows.Forms.ComboBox
        Me.Label34 = New System.Windows.Forms.Label
        Me.pnlChanReceiveFreq = New System.Windows.Forms.Panel
        Me.pnlRXoptions = New System.Windows.Forms.Panel
        Me.chkDMR_AllCall = New System.Windows.Forms.CheckBox
        Me.lblSquelcAnalog = New System.Windows.Forms.Label
        Me.cmbDMRSquelch = New System.Windows.Forms.ComboBox
        Me.flpChanRX = New System.Windows.Forms.FlowLayoutPanel
        Me.pnlChanDMR_RX = New System.Windows.Forms.Panel
        Me.Label6 = New System.Windows.Forms.Label
        Me.cmdDMR_RX_Contacts = New System.Windows.Forms.Button
        Me.lblRX_ColorCode = New System.Windows.Forms.Label
        Me.cmbRX_ColorCode = New System.Windows.Forms.ComboBox
        Me.pnlChanAnalog_RX = New System.Windows.Forms.Panel
        Me.lblPagingDecode2 = New System.Windows.Forms.Label
        Me.lblRxScc = New System.Windows.Forms.Label
        Me.chkQCDecodePol = New System.Windows.Forms.CheckBox
        Me.cmdPagingDecode = New System.Windows.Forms.Button
        Me.cmbRxScc = New System.Windows.Forms.ComboBox
        Me.Label28 = New System.Windows.Forms.Label
        Me.lblSquelchDMR = New System.Windows.Forms.Label
        Me.lblSquelchAnalog = New System.Windows.Forms.Label
        Me.cmbAnalogSquelch = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.rtbRxFreq = New System.Windows.Forms.RichTextBox
        Me.pnlPagingDecode = New System.Windows.Forms.Panel
        Me.rtbResetTime = New System.Windows.Forms.RichTextBox
        Me._lblMain_2 = New System.Windows.Forms.Label
        Me._LblUOM_0 = New System.Windows.Forms.Label
        Me.pnlPagingOpt = New System.Windows.Forms.Panel
        Me.chkDecode_wDe_Emphasis = New System.Windows.Forms.CheckBox
        Me.chkDisableRingToneEnable = New System.Windows.Forms.CheckBox
        Me.chkSQ_Chan_SelPagDec = New System.Windows.Forms.CheckBox
        Me.chkAutoResetPagDec = New System.Windows.Forms.CheckBox
        Me.chkRingTonePagDec = New System.Windows.Forms.CheckBox
        Me.chkAllCallPagDec = New System.Windows.Forms.CheckBox
        Me.chkGroupCallPagDec = New System.Windows.Forms.CheckBox
        Me.ChkDecod_w_SubtonePagDec = New System.Windows.Forms.CheckBox
        Me.chkTranspondPagDec = New System.Windows.Forms.CheckBox
        Me.pnlDTMFDecode1 = New System.Windows.Forms.Panel
        Me.lblSelcallDecode2PagDec = New System.Windows.Forms.Label
        Me.lblDTMFDecode2PagDec = New System.Windows.Forms.Label
        Me.pnlDTMFDecode2 = New System.Windows.Forms.Panel
        Me.lblAllCall2 = New System.Windows.Forms.Label
        Me.lblGrpCall2 = New System.Windows.Forms.Label
        Me.lblUnitCall2 = New System.Windows.Forms.Label
        Me.lblAllCall = New System.Windows.Forms.Label
        Me.rtbDecodeUnitCode = New System.Windows.Forms.RichTextBox
        Me.lblGrpCall = New System.Windows.Forms.Label
        Me.rtbAllCall = New System.Windows.Forms.RichTextBox
        Me.lblUnitCall = New System.Windows.Forms.Label
        Me.rtbGrpCall = New System.Windows.Forms.RichTextBox
        Me.pnl2ToneDecode1 = New System.Windows.Forms.Panel
        Me.lbl2ToneDecode2 = New System.Windows.Forms.Label
        Me.pnl2ToneDecode2 = New System.Windows.Forms.Panel
        Me.rtbDecodeAllCallDur = New System.Windows.Forms.RichTextBox
        Me.rtbDecodeAllCallTone = New System.Windows.Forms.RichTextBox
        Me.cmb2ToneDecodeTable = New System.Windows.Forms.ComboBox
        Me.lblDecodeAllCallTone3 = New System.Windows.Forms.Label
        Me.lbl2ToneDecodeTable = New System.Windows.Forms.Label
        Me.lblDecodeAllCallTone2 = New System.Windows.Forms.Label
        Me.lblDecodeAllCallTone1 = New System.Windows.Forms.Label
        Me.lblDecodeAllCallTone4 = New System.Windows.Forms.Label
        Me.pnlPrimaryTones = New System.Windows.Forms.Panel
        Me.rtbDecode2ndDur = New System.Windows.Forms.RichTextBox
        Me.rtbDecode1stDur = New System.Windows.Forms.RichTextBox
        Me.rtbDecode2ndTone = New System.Windows.Forms.RichTextBox
        Me.rtbDecode1stTone = New System.Windows.Forms.RichTextBox
        Me.lblDecode1stTone1 = New System.Windows.Forms.Label
        Me.lblDecode1stTone2 = New System.Windows.Forms.Label
        Me.lblDecode2ndTone1 = New System.Windows.Forms.Label
        Me.lblDecode2ndTone2 = New System.Windows.Forms.Label
        Me.lblDecode1stTone3 = New System.Windows.Forms.Label
        Me.lblDecode2ndTone3 = New System.Windows.Forms.Label
        Me.lblRXInbandANI_PageOpt = New System.Windows.Forms.Label
        Me.rbRXInbandANI_None = New System.Windows.Forms.RadioButton
        Me.rbRXInbandANI_2Tone = New System.Windows.Forms.RadioButton
        Me.rbRXInbandANI_DTMF = New System.Windows.Forms.RadioButton
        Me.rbRXInbandANI_Selcall = New System.Windows.Forms.RadioButton
        Me.lblPagingDecode = New System.Windows.Forms.Label
        Me.cmdPagingDecodeOK = New System.Windows.Forms.Button
        Me.pnP1AnalogControlsList = New System.Windows.Forms.Panel
        Me.cmdP1AnalogControlsListOK = New System.Windows.Forms.Button
        Me.TableLayoutPanel5 = New System.Windows.Forms.TableLayoutPanel
        Me.lblP1AnalogControlCode10 = New System.Windows.Forms.Label
        Me.lblP1AnalogControlCode9 = New System.Windows.Forms.Label
        Me.lblP1AnalogControlCode8 = New System.Windows.Forms.Label
        Me.lblP1AnalogControlCode7 = New System.Windows.Forms.Label
        Me.lblP1AnalogControlCode6 = New System.Windows.Forms.Label
        Me.lblP1AnalogControlCode5 = New System.Windows.Forms.Label
        Me.lblP1AnalogControlCode4 = New System.Windows.Forms.Label
        Me.lblP1AnalogControlCode3 = New System.Windows.Forms.Label
        Me.lblP1AnalogControlCode2 = New System.Windows.Forms.Label
        Me.chkP1AnalogControlName10 = New System.Windows.Forms.CheckBox
        Me.chkP1AnalogControlName9 = New System.Windows.Forms.CheckBox
        Me.chkP1AnalogControlName8 = New System.Windows.Forms.CheckBox
        Me.chkP1AnalogControlName7 = New System.Windows.Forms.CheckBox
        Me.chkP1AnalogControlName6 = New System.Windows.Forms.CheckBox
        Me.chkP1AnalogControlName5 = New System.Windows.Forms.CheckBox
        Me.chkP1AnalogControlName4 = New System.Windows.Forms.CheckBox
        Me.chkP1AnalogControlName3 = New System.Windows.Forms.CheckBox
        Me.chkP1AnalogControlName2 = New System.Windows.Forms.CheckBox
        Me.chkP1AnalogControlName1 = New System.Windows.Forms.CheckBox
        Me.lblP1AnalogControlType10 = New System.Windows.Forms.Label
        Me.lblP1AnalogControlType9 = New System.Windows.Forms.Label
        Me.lblP1AnalogControlType8 = New System.Windows.Forms.Label
        Me.lblP1AnalogControlType7 = New System.Windows.Forms.Label
        Me.lblP1AnalogControlType6 = New System.Windows.Forms.Label
        Me.lblP1AnalogControlType5 = New System.Windows.Forms.Label
        Me.lblP1AnalogControlType4 = New System.Windows.Forms.Label
        Me.lblP1AnalogControlType3 = New System.Windows.Forms.Label
        Me.lblP1AnalogControlType2 = New System.Windows.Forms.Label
        Me.lblP1AnalogControlType1 = New System.Windows.Forms.Label
        Me.lblP1AnalogControlCode1 = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.pnlDMR_TX_ContactList = New System.Windows.Forms.Panel
        Me.lblDMRContactList = New System.Windows.Forms.Label
        Me.tlpDMR_P1ContactList = New System.Windows.Forms.TableLayoutPanel
        Me.pnlDMR_P1Contact_48 = New System.Windows.Forms.Panel
        Me.lblDMR_P1Contact_48 = New System.Windows.Forms.Label
        Me.chkDMR_P1Contact_48 = New System.Windows.Forms.CheckBox
        Me.cmdDMR_TX_ContListOK_Button = New System.Windows.Forms.Button
        Me.pnlDMR_P1Contact_46 = New System.Windows.Forms.Panel
        Me.lblDMR_P1Contact_46 = New System.Windows.Forms.Label
        Me.chkDMR_P1Contact_46 = New System.Windows.Forms.CheckBox
        Me.pnlDMR_P1Contact_47 = New System.Windows.Forms.Panel
        Me.lblDMR_P1Contact_47 = New System.Windows.Forms.Label
        Me.chkDMR_P1Contact_47 = New System.Windows.Forms.CheckBox
        Me.pnlDMR_P1Contact_44 = New System.Windows.Forms.Panel
        Me.lblDMR_P1Contact_44 = New System.Windows.Forms.Label
        Me.chkDMR_P1Contact_44 = New System.Windows.Forms.CheckBox
        Me.pnlDMR_P1Contact_45 = New System.Windows.Forms.Panel
        Me.lblDMR_P1Contact_45 = New System.Windows.Forms.Label
        Me.chkDMR_P1Contact_45 = New System.Windows.Forms.CheckBox
        Me.pnlDMR_P1Contact_42 = New System.Windows.Forms.Panel
        Me.lblDMR_P1Contact_42 = New System.Windows.Forms.Label
        Me.chkDMR_P1Contact_42 = New System.Windows.Forms.CheckBox
        Me.pnlDMR_P1Contact_43 = New System.Windows.Forms.Panel
        Me.lblDMR_P1Contact_43 = New System.Windows.Forms.Label
        Me.chkDMR_P1Contact_43 = New System.Windows.Forms.CheckBox
        Me.pnlDMR_P1Contact_29 = New System.Windows.Forms.Panel
        Me.chkDMR_P1Contact_29 = New System.Windows.Forms.CheckBox
        Me.lblDMR_P1Contact_29 = New System.Windows.Forms.Label
        Me.pnlDMR_P1Contact_41 = New System.Windows.Forms.Panel
        Me.lblDMR_P1Contact_41 = New System.Windows.Forms.Label
        Me.chkDMR_P1Contact_41 = New System.Windows.Forms.CheckBox
        Me.pnlDMR_P1Contact_24 = New System.Windows.Forms.Panel
        Me.chkDMR_P1Contact_24 = New System.Windows.Forms.CheckBox
        Me.lblDMR_P1Contact_24 = New System.Windows.Forms.Label
        Me.pnlDMR_P1Contact_40 = New System.Windows.Forms.Panel
        Me.lblDMR_P1Contact_40 = New System.Windows.Forms.Label
        Me.chkDMR_P1Contact_40 = New System.Windows.Forms.CheckBox
        Me.pnlDMR_P1Contact_28 = New System.Windows.Forms.Panel
        Me.chkDMR_P1Contact_28 = New System.Windows.Forms.CheckBox
        Me.lblDMR_P1Contact_28 = New System.Windows.Forms.Label
        Me.pnlDMR_P1Contact_39 = New System.Windows.Forms.Panel
        Me.lblDMR_P1Contact_39 = New System.Windows.Forms.Label
        Me.chkDMR_P1Contact_39 = New System.Windows.Forms.CheckBox
        Me.pnlDMR_P1Contact_18 = New System.Windows.Forms.Panel
        Me.chkDMR_P1Contact_18 = New System.Windows.Forms.CheckBox
        Me.lblDMR_P1Contact_18 = New System.Windows.Forms.Label
        Me.pnlDMR_P1Contact_38 = New System.Windows.Forms.Panel
        Me.lblDMR_P1Contact_38 = New System.Windows.Forms.Label
        Me.chkDMR_P1Contact_38 = New System.Windows.Forms.CheckBox
        Me.pnlDMR_P1Contact_30 = New System.Windows.Forms.Panel
        Me.chkDMR_P1Contact_30 = New System.Windows.Forms.CheckBox
        Me.lblDMR_P1Contact_30 = New System.Windows.Forms.Label
        Me.pnlDMR_P1Contact_37 = New System.Windows.Forms.Panel
        Me.lblDMR_P1Contact_37 = New System.Windows.Forms.Label
        Me.chkDMR_P1Contact_37 = New System.Windows.Forms.CheckBox
        Me.pnlDMR_P1Contact_27 = New System.Windows.Forms.Panel
        Me.chkDMR_P1Contact_27 = New System.Windows.Forms.CheckBox
        Me.lblDMR_P1Contact_27 = New System.Windows.Forms.Label
        Me.pnlDMR_P1Contact_36 = New System.Windows.Forms.Panel
        Me.lblDMR_P1Contact_36 = New System.Windows.Forms.Label
        Me.chkDMR_P1Contact_36 = New System.Windows.Forms.CheckBox
        Me.pnlDMR_P1Contact_16 = New System.Windows.Forms.Panel
        Me.chkDMR_P1Contact_16 = New System.Windows.Forms.CheckBox
        Me.lblDMR_P1Contact_16 = New System.Windows.Forms.Label
        Me.pnlDMR_P1Contact_35 = New System.Windows.Forms.Panel
        Me.lblDMR_P1Contact_35 = New System.Windows.Forms.Label
        Me.chkDMR_P1Contact_35 = New System.Windows.Forms.CheckBox
        Me.pnlDMR_P1Contact_33 = New System.Windows.Forms.Panel
        Me.lblDMR_P1Contact_33 = New System.Windows.Forms.Label
        Me.chkDMR_P1Contact_33 = New System.Windows.Forms.CheckBox
        Me.pnlDMR_P1Contact_34 = New System.Windows.Forms.Panel
        Me.lblDMR_P1Contact_34 = New System.Windows.Forms.Label
        Me.chkDMR_P1Contact_34 = New System.Windows.Forms.CheckBox
        Me.pnlDMR_P1Contact_26 = New System.Windows.Forms.Panel
        Me.chkDMR_P1Contact_26 = New System.Windows.Forms.CheckBox
        Me.lblDMR_P1Contact_26 = New System.Windows.Forms.Label
        Me.pnlDMR_P1Contact_23 = New System.Windows.Forms.Panel
        Me.chkDMR_P1Contact_23 = New System.Windows.Forms.CheckBox
        Me.lblDMR_P1Contact_23 = New System.Windows.Forms.Label
        Me.pnlDMR_P1Contact_32 = New System.Windows.Forms.Panel
        Me.chkDMR_P1Contact_32 = New System.Windows.Forms.CheckBox
        Me.lblDMR_P1Contact_32 = New System.Windows.Forms.Label
        Me.pnlDMR_P1Contact_17 = New System.Windows.Forms.Panel
        Me.chkDMR_P1Contact_17 = New System.Windows.Forms.CheckBox
        Me.lblDMR_P1Contact_17 = New System.Windows.Forms.Label
        Me.pnlDMR_P1Contact_25 = New System.Windows.Forms.Panel
        Me.chkDMR_P1Contact_25 = New System.Windows.Forms.CheckBox
        Me.lblDMR_P1Contact_25 = New System.Windows.Forms.Label
        Me.pnlDMR_P1Contact_31 = New System.Windows.Forms.Panel
        Me.chkDMR_P1Contact_31 = New System.Windows.Forms.CheckBox
        Me.lblDMR_P1Contact_31 = New System.Windows.Forms.Label
        Me.pnlDMR_P1Contact_22 = New System.Windows.Forms.Panel
        Me.chkDMR_P1Contact_22 = New System.Windows.Forms.CheckBox
        Me.lblDMR_P1Contact_22 = New System.Windows.Forms.Label
        Me.pnlDMR_P1Contact_10 = New System.Windows.Forms.Panel
        Me.chkDMR_P1Contact_10 = New System.Windows.Forms.CheckBox
        Me.lblDMR_P1Contact_10 = New System.Windows.Forms.Label
        Me.pnlDMR_P1Contact_21 = New System.Windows.Forms.Panel
        Me.chkDMR_P1Contact_21 = New System.Windows.Forms.CheckBox
        Me.lblDMR_P1Contact_21 = New System.Windows.Forms.Label
        Me.pnlDMR_P1Contact_19 = New System.Windows.Forms.Panel
        Me.chkDMR_P1Contact_19 = New System.Windows.Forms.CheckBox
        Me.lblDMR_P1Contact_19 = New System.Windows.Forms.Label
        Me.pnlDMR_P1Contact_20 = New System.Windows.Forms.Panel
        Me.chkDMR_P1Contact_20 = New System.Windows.Forms.CheckBox
        Me.lblDMR_P1Contact_20 = New System.Windows.Forms.Label
        Me.pnlDMR_P1Contact_15 = New System.Windows.Forms.Panel
        Me.chkDMR_P1Contact_15 = New System.Windows.Forms.CheckBox
        Me.lblDMR_P1Contact_15 = New System.Windows.Forms.Label
        Me.pnlDMR_P1Contact_14 = New System.Windows.Forms.Panel
        Me.chkDMR_P1Contact_14 = New System.Windows.Forms.CheckBox
        Me.lblDMR_P1Contact_14 = New System.Windows.Forms.Label
        Me.pnlDMR_P1Contact_9 = New System.Windows.Forms.Panel
        Me.chkDMR_P1Contact_9 = New System.Windows.Forms.CheckBox
        Me.lblDMR_P1Contact_9 = New System.Windows.Forms.Label
        Me.pnlDMR_P1Contact_12 = New System.Windows.Forms.Panel
        Me.chkDMR_P1Contact_12 = New System.Windows.Forms.CheckBox
        Me.lblDMR_P1Contact_12 = New System.Windows.Forms.Label
        Me.pnlDMR_P1Contact_8 = New System.Windows.Forms.Panel
        Me.chkDMR_P1Contact_8 = New System.Windows.Forms.CheckBox
        Me.lblDMR_P1Contact_8 = New System.Windows.Forms.Label
        Me.pnlDMR_P1Contact_7 = New System.Windows.Forms.Panel
        Me.chkDMR_P1Contact_7 = New System.Windows.Forms.CheckBox
        Me.lblDMR_P1Contact_7 = New System.Windows.Forms.Label
        Me.pnlDMR_P1Contact_13 = New System.Windows.Forms.Panel
        Me.chkDMR_P1Contact_13 = New System.Windows.Forms.CheckBox
        Me.lblDMR_P1Contact_13 = New System.Windows.Forms.Label
        Me.pnlDMR_P1Contact_6 = New System.Windows.Forms.Panel
        Me.chkDMR_P1Contact_6 = New System.Windows.Forms.CheckBox
        Me.lblDMR_P1Contact_6 = New System.Windows.Forms.Label
        Me.pnlDMR_P1Contact_11 = New System.Windows.Forms.Panel
        Me.chkDMR_P1Contact_11 = New System.Windows.Forms.CheckBox
        Me.lblDMR_P1Contact_11 = New System.Windows.Forms.Label
        Me.pnlDMR_P1Contact_5 = New System.Windows.Forms.Panel
        Me.chkDMR_P1Contact_5 = New System.Windows.Forms.CheckBox
        Me.lblDMR_P1Contact_5 = New System.Windows.Forms.Label
        Me.pnlDMR_P1Contact_4 = New System.Windows.Forms.Panel
        Me.chkDMR_P1Contact_4 = New System.Windows.Forms.CheckBox
        Me.lblDMR_P1Contact_4 = New System.Windows.Forms.Label
        Me.pnlDMR_P1Contact_2 = New System.Windows.Forms.Panel
        Me.chkDMR_P1Contact_2 = New System.Windows.Forms.CheckBox
        Me.lblDMR_P1Contact_2 = New System.Windows.Forms.Label
        Me.pnlDMR_P1Contact_3 = New System.Windows.Forms.Panel
        Me.chkDMR_P1Contact_3 = New System.Windows.Forms.CheckBox
        Me.lblDMR_P1Contact_3 = New System.Windows.Forms.Label
        Me.pnlDMR_P1Contact_1 = New System.Windows.Forms.Panel
        Me.chkDMR_P1Contact_1 = New System.Windows.Forms.CheckBox
        Me.lblDMR_P1Contact_1 = New System.Windows.Forms.Label
        Me.tpRadio = New System.Windows.Forms.TabPage
        Me.cmbRadioIInfo = New System.Windows.Forms.ComboBox
        Me.flpRadioInfo = New System.Windows.Forms.FlowLayoutPanel
        Me.pnlRadioConfig = New System.Windows.Forms.Panel
        Me.tlpRadioIDConfig = New System.Windows.Forms.TableLayoutPanel
        Me.lblEEDOM2 = New System.Windows.Forms.Label
        Me.lblFCCID2 = New System.Windows.Forms.Label
        Me.lblSERIALN2 = New System.Windows.Forms.Label
        Me.lblFWRev = New System.Windows.Forms.Label
        Me.lblMainPCB_SerialN2 = New System.Windows.Forms.Label
        Me.lblDMR_PCB_SerialN2 = New System.Windows.Forms.Label
        Me.lbl_DMR_FWRev2 = New System.Windows.Forms.Label
        Me.lblICID2 = New System.Windows.Forms.Label
        Me.rtbCustID = New System.Windows.Forms.RichTextBox
        Me.lblDMRUnitID = New System.Windows.Forms.Label
        Me.rtbDMRUnitID = New System.Windows.Forms.RichTextBox
        Me.lblFWRev2 = New System.Windows.Forms.Label
        Me.lblSERIALN = New System.Windows.Forms.Label
        Me.lblFCCID = New System.Windows.Forms.Label
        Me.lblICID = New System.Windows.Forms.Label
        Me.lbl_DMR_FWRev = New System.Windows.Forms.Label
        Me.lblDMR_PCB_SerialN = New System.Windows.Forms.Label
        Me.lblMainPCB_SerialN = New System.Windows.Forms.Label
        Me.lblEEDOM = New System.Windows.Forms.Label
        Me.tlpRadioFreqInfo = New System.Windows.Forms.TableLayoutPanel
        Me.lblAlignFreq2 = New System.Windows.Forms.Label
        Me.lblMaxFreq2 = New System.Windows.Forms.Label
        Me.lblMinFreq2 = New System.Windows.Forms.Label
        Me.lblMinFreq = New System.Windows.Forms.Label
        Me.lblMaxFreq = New System.Windows.Forms.Label
        Me.lblAlignFreq = New System.Windows.Forms.Label
        Me.tlpRadioProgData = New System.Windows.Forms.TableLayoutPanel
        Me.rtbPw = New System.Windows.Forms.RichTextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.lblDLFW2 = New System.Windows.Forms.Label
        Me.lblDLFW = New System.Windows.Forms.Label
        Me.lblPw = New System.Windows.Forms.Label
        Me.rtbFinger = New System.Windows.Forms.RichTextBox
        Me.lblRF = New System.Windows.Forms.Label
        Me.lblHidden = New System.Windows.Forms.Label
        Me.lblRadioID = New System.Windows.Forms.Label
        Me.pnlRadioOperation = New System.Windows.Forms.Panel
        Me.TableLayoutPanel4 = New System.Windows.Forms.TableLayoutPanel
        Me.rtbCALLTONEDuration = New System.Windows.Forms.RichTextBox
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.rbSendCallToneLow = New System.Windows.Forms.RadioButton
        Me.rbSendCallToneHigh = New System.Windows.Forms.RadioButton
        Me.lblSendCall = New System.Windows.Forms.Label
        Me.lblCALLTONEDurationUOM = New System.Windows.Forms.Label
        Me.chkTurnOn2Chan1 = New System.Windows.Forms.CheckBox
        Me.chkAlwaysOn = New System.Windows.Forms.CheckBox
        Me.lblSendCall2 = New System.Windows.Forms.Label
        Me.lblCALLTONEDuration = New System.Windows.Forms.Label
        Me.lblDMR_CallbackTimeUOM = New System.Windows.Forms.Label
        Me.rtbDMR_CallbackTime = New System.Windows.Forms.RichTextBox
        Me.lblDMR_CallbackTime = New System.Windows.Forms.Label
        Me.lblTXTimeOut = New System.Windows.Forms.Label
        Me.rtbTXTimeOut = New System.Windows.Forms.RichTextBox
        Me.lblTXTimeOutUOM = New System.Windows.Forms.Label
        Me.tlpPersonality = New System.Windows.Forms.TableLayoutPanel
        Me.rtbFixedMicGain = New System.Windows.Forms.RichTextBox
        Me.chkFixedMicGain = New System.Windows.Forms.CheckBox
        Me.chkSidetoneVolume = New System.Windows.Forms.CheckBox
        Me.cmbTurnOnVol = New System.Windows.Forms.ComboBox
        Me.lblTurnOnVol = New System.Windows.Forms.Label
        Me.cmbBeepVol = New System.Windows.Forms.ComboBox
        Me.cmbSidetoneVolume = New System.Windows.Forms.ComboBox
        Me.chkBeepVol = New System.Windows.Forms.CheckBox
        Me.lblRadioOperation = New System.Windows.Forms.Label
        Me.pnlP2Button = New System.Windows.Forms.Panel
        Me.chkDecodeReset = New System.Windows.Forms.CheckBox
        Me.cmbP2_Analog_Control_2 = New System.Windows.Forms.ComboBox
        Me.cmbP2_Analog_Control_1 = New System.Windows.Forms.ComboBox
        Me.cmbP2_DMR_Contact_2 = New System.Windows.Forms.ComboBox
        Me.cmbP2_DMR_Contact_1 = New System.Windows.Forms.ComboBox
        Me.chkP2Weather = New System.Windows.Forms.CheckBox
        Me.chkP2_Analog_Control_2 = New System.Windows.Forms.CheckBox
        Me.chkP2_Analog_Control_1 = New System.Windows.Forms.CheckBox
        Me.chkP2_DMR_Contact_2 = New System.Windows.Forms.CheckBox
        Me.chkP2_DMR_Contact_1 = New System.Windows.Forms.CheckBox
        Me.chkP2SendCallTone = New System.Windows.Forms.CheckBox
        Me.chkP2Monitor = New System.Windows.Forms.CheckBox
        Me.chkP2LastChCall = New System.Windows.Forms.CheckBox
        Me.chkP2Scan = New System.Windows.Forms.CheckBox
        Me.lblP2Button = New System.Windows.Forms.Label
        Me.pnlWeather = New System.Windows.Forms.Panel
        Me.llblWX = New System.Windows.Forms.LinkLabel
        Me.chkWXScan = New System.Windows.Forms.CheckBox
        Me.cmbWxFreq = New System.Windows.Forms.ComboBox
        Me.lblWeather = New System.Windows.Forms.Label
        Me.lblNOAA_Freq = New System.Windows.Forms.Label
        Me.chkWxAlert = New System.Windows.Forms.CheckBox
        Me.chkWxChan = New System.Windows.Forms.CheckBox
        Me.Label36 = New System.Windows.Forms.Label
        Me.pnlDoorCom = New System.Windows.Forms.Panel
        Me.lbl_R_seriesRX_Mode = New System.Windows.Forms.Label
        Me.lblCallToneType = New System.Windows.Forms.Label
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.rbAutoTurnOff = New System.Windows.Forms.RadioButton
        Me.rbIntercom = New System.Windows.Forms.RadioButton
        Me.lbl_InactivityTime = New System.Windows.Forms.Label
        Me._LblUOM_1 = New System.Windows.Forms.Label
        Me.rtbToneDel = New System.Windows.Forms.RichTextBox
        Me._LblUOM_4 = New System.Windows.Forms.Label
        Me.rtb_InactivityTime = New System.Windows.Forms.RichTextBox
        Me.chkResetBeep = New System.Windows.Forms.CheckBox
        Me.lblToneDel = New System.Windows.Forms.Label
        Me.pnlCallToneType = New System.Windows.Forms.Panel
        Me.optNone = New System.Windows.Forms.RadioButton
        Me.optDoorBell = New System.Windows.Forms.RadioButton
        Me.optRingtone = New System.Windows.Forms.RadioButton
        Me.lblDoorCom = New System.Windows.Forms.Label
        Me.chkManagerLO = New System.Windows.Forms.CheckBox
        Me.pnlSelcall = New System.Windows.Forms.Panel
        Me.cmbSelCall = New System.Windows.Forms.ComboBox
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel
        Me._Label1_30 = New System.Windows.Forms.Label
        Me.rtbToneDuration = New System.Windows.Forms.RichTextBox
        Me._Label1_32 = New System.Windows.Forms.Label
        Me._Label1_21 = New System.Windows.Forms.Label
        Me._Label1_22 = New System.Windows.Forms.Label
        Me.rtbIDCode_8 = New System.Windows.Forms.RichTextBox
        Me._Label1_8 = New System.Windows.Forms.Label
        Me.rtbIDCode_9 = New System.Windows.Forms.RichTextBox
        Me._Label1_9 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.rtbIDCode_A = New System.Windows.Forms.RichTextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.rtbIDCode_B = New System.Windows.Forms.RichTextBox
        Me.rtbIDCode_C = New System.Windows.Forms.RichTextBox
        Me.rtbIDCode_D = New System.Windows.Forms.RichTextBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me._Label1_13 = New System.Windows.Forms.Label
        Me.rtbIDCode_Repeat = New System.Windows.Forms.RichTextBox
        Me._Label1_16 = New System.Windows.Forms.Label
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me._Label1_0 = New System.Windows.Forms.Label
        Me._Label1_31 = New System.Windows.Forms.Label
        Me._Label1_33 = New System.Windows.Forms.Label
        Me.rtbIDCode_0 = New System.Windows.Forms.RichTextBox
        Me.rtbIDCode_1 = New System.Windows.Forms.RichTextBox
        Me.rtbLeadDelay = New System.Windows.Forms.RichTextBox
        Me._Label1_14 = New System.Windows.Forms.Label
        Me._Label1_1 = New System.Windows.Forms.Label
        Me._Label1_29 = New System.Windows.Forms.Label
        Me._Label1_2 = New System.Windows.Forms.Label
        Me._Label1_3 = New System.Windows.Forms.Label
        Me._Label1_24 = New System.Windows.Forms.Label
        Me._Label1_26 = New System.Windows.Forms.Label
        Me._Label1_23 = New System.Windows.Forms.Label
        Me._Label1_27 = New System.Windows.Forms.Label
        Me._Label1_28 = New System.Windows.Forms.Label
        Me._Label1_5 = New System.Windows.Forms.Label
        Me._Label1_4 = New System.Windows.Forms.Label
        Me._Label1_6 = New System.Windows.Forms.Label
        Me._Label1_7 = New System.Windows.Forms.Label
        Me.rtbIDCode_2 = New System.Windows.Forms.RichTextBox
        Me.rtbIDCode_6 = New System.Windows.Forms.RichTextBox
        Me.rtbIDCode_7 = New System.Windows.Forms.RichTextBox
        Me.rtbIDCode_3 = New System.Windows.Forms.RichTextBox
        Me.rtbIDCode_4 = New System.Windows.Forms.RichTextBox
        Me.rtbIDCode_5 = New System.Windows.Forms.RichTextBox
        Me._Label1_25 = New System.Windows.Forms.Label
        Me.lblSelcall = New System.Windows.Forms.Label
        Me.tpDMRContacts = New System.Windows.Forms.TabPage
        Me.dgvDMRContacts = New System.Windows.Forms.DataGridView
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.pnlEditDMRContacts = New System.Windows.Forms.Panel
        Me.lblEditDMRContact = New System.Windows.Forms.Label
        Me.tlpEditDMRContacts = New System.Windows.Forms.TableLayoutPanel
        Me.cmdDMRContactCancel = New System.Windows.Forms.Button
        Me.cmdDMRContactSave = New System.Windows.Forms.Button
        Me.lblEditDMRContactCode = New System.Windows.Forms.Label
        Me.lblEditDMRContactType = New System.Windows.Forms.Label
        Me.lblEditDMRContactName = New System.Windows.Forms.Label
        Me.rtbContactName = New System.Windows.Forms.RichTextBox
        Me.cmbCont_CallType = New System.Windows.Forms.ComboBox
        Me.rtbContCode = New System.Windows.Forms.RichTextBox
        Me.tpAnalogContacts = New System.Windows.Forms.TabPage
        Me.dgvAnalogControl = New System.Windows.Forms.DataGridView
        Me.col_AnaContName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.col_AnaContType = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.col_AnaContCode = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.pnlEditAnalogCntl = New System.Windows.Forms.Panel
        Me.tlpCust2Tone = New System.Windows.Forms.TableLayoutPanel
        Me.rtbEditAnalogToneDur2 = New System.Windows.Forms.RichTextBox
        Me.lblEditAnalogTone1 = New System.Windows.Forms.Label
        Me.lblEditAnalogToneDur2 = New System.Windows.Forms.Label
        Me.EditAnalogTone2UOM = New System.Windows.Forms.Label
        Me.rtbEditAnalogTone1 = New System.Windows.Forms.RichTextBox
        Me.rtbEditAnalogToneDur1 = New System.Windows.Forms.RichTextBox
        Me.lblEditAnalogTone1UOM = New System.Windows.Forms.Label
        Me.lblEditAnalogToneDur1 = New System.Windows.Forms.Label
        Me.EditAnalogToneDur1UOM = New System.Windows.Forms.Label
        Me.lblEditAnalogToneDur2UOM = New System.Windows.Forms.Label
        Me.lblEditAnalogTone2 = New System.Windows.Forms.Label
        Me.rtbEditAnalogTone2 = New System.Windows.Forms.RichTextBox
        Me.cmdAnalogControlsCancel = New System.Windows.Forms.Button
        Me.lblEditAnalogCntl = New System.Windows.Forms.Label
        Me.cmdAnalogControlsSave = New System.Windows.Forms.Button
        Me.tlpEditAnalogControl = New System.Windows.Forms.TableLayoutPanel
        Me.lblCntlDTMFselcallCode = New System.Windows.Forms.Label
        Me.lblEditAnalogCntlType = New System.Windows.Forms.Label
        Me.EditAnalogCntlName = New System.Windows.Forms.Label
        Me.rtbEditAnalogCntlName = New System.Windows.Forms.RichTextBox
        Me.cmbEditAnalogCntlType = New System.Windows.Forms.ComboBox
        Me.lblEditAnalogCntlTStartDly = New System.Windows.Forms.Label
        Me.rtblEditAnalogCntlTStartDly = New System.Windows.Forms.RichTextBox
        Me.lblEditAnalogCntlTStartDlyUOM = New System.Windows.Forms.Label
        Me.lblEditAnalogCntl2ToneTbl = New System.Windows.Forms.Label
        Me.cmbEditAnalogCntl2ToneTbl = New System.Windows.Forms.ComboBox
        Me.rtbCntlDTMFselcallCode = New System.Windows.Forms.RichTextBox
        Me.tpScan = New System.Windows.Forms.TabPage
        Me.tlpPriorityScan = New System.Windows.Forms.TableLayoutPanel
        Me.Label26 = New System.Windows.Forms.Label
        Me.chkPTTJump = New System.Windows.Forms.CheckBox
        Me.chkPriorityBeeps = New System.Windows.Forms.CheckBox
        Me.lblScanLook = New System.Windows.Forms.Label
        Me.lblScanLookUOM = New System.Windows.Forms.Label
        Me.chkPriority = New System.Windows.Forms.CheckBox
        Me.lblPriorityChannel = New System.Windows.Forms.Label
        Me.cmbPrioirityChannel = New System.Windows.Forms.ComboBox
        Me.tlpScanOptions = New System.Windows.Forms.TableLayoutPanel
        Me.lblScanOptions = New System.Windows.Forms.Label
        Me.chkLastActChBeep = New System.Windows.Forms.CheckBox
        Me.chkChnlBlocking = New System.Windows.Forms.CheckBox
        Me.lblResDelAftTx = New System.Windows.Forms.Label
        Me.lblResDelAftTxUOM = New System.Windows.Forms.Label
        Me.lblScanResDelUOM = New System.Windows.Forms.Label
        Me.lblScanResDel = New System.Windows.Forms.Label
        Me.tlpScanChannels = New System.Windows.Forms.TableLayoutPanel
        Me.chkScanLstEn20 = New System.Windows.Forms.CheckBox
        Me.lblScanChannels = New System.Windows.Forms.Label
        Me.chkScanLstEn19 = New System.Windows.Forms.CheckBox
        Me.chkScanLstEn18 = New System.Windows.Forms.CheckBox
        Me.chkScanLstEn17 = New System.Windows.Forms.CheckBox
        Me.chkScanLstEn15 = New System.Windows.Forms.CheckBox
        Me.chkScanLstEn16 = New System.Windows.Forms.CheckBox
        Me.chkScanLstEn14 = New System.Windows.Forms.CheckBox
        Me.chkScanLstEn13 = New System.Windows.Forms.CheckBox
        Me.chkScanLstEn12 = New System.Windows.Forms.CheckBox
        Me.chkScanLstEn11 = New System.Windows.Forms.CheckBox
        Me.chkScanLstEn10 = New System.Windows.Forms.CheckBox
        Me.chkScanLstEn9 = New System.Windows.Forms.CheckBox
        Me.chkScanLstEn8 = New System.Windows.Forms.CheckBox
        Me.chkScanLstEn7 = New System.Windows.Forms.CheckBox
        Me.chkScanLstEn6 = New System.Windows.Forms.CheckBox
        Me.chkScanLstEn5 = New System.Windows.Forms.CheckBox
        Me.chkScanLstEn4 = New System.Windows.Forms.CheckBox
        Me.chkScanLstEn3 = New System.Windows.Forms.CheckBox
        Me.chkScanLstEn2 = New System.Windows.Forms.CheckBox
        Me.chkScanLstEn1 = New System.Windows.Forms.CheckBox
        Me.tpDebug = New System.Windows.Forms.TabPage
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.rtbDMRDebugPCBSerialNumb = New System.Windows.Forms.RichTextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.gbDebugPCBSerialNumb = New System.Windows.Forms.GroupBox
        Me.rtbMainDebugPCBSerialNumb = New System.Windows.Forms.RichTextBox
        Me.Label38 = New System.Windows.Forms.Label
        Me.gbDebugCaseSerialNumb = New System.Windows.Forms.GroupBox
        Me.rtbDebugCaseSerialNumb = New System.Windows.Forms.RichTextBox
        Me.lblDebugCaseSderialNumb = New System.Windows.Forms.Label
        Me.lblNumPosns = New System.Windows.Forms.Label
        Me.pnlType = New System.Windows.Forms.Panel
        Me.lblComStatus = New System.Windows.Forms.Label
        Me.flpMain = New System.Windows.Forms.FlowLayoutPanel
        Me.pnlMain = New System.Windows.Forms.Panel
        Me.pnlMain2 = New System.Windows.Forms.Panel
        Me.pnlStatus = New System.Windows.Forms.Panel
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.LabelStatus2 = New System.Windows.Forms.Label
        Me.LabelStatus = New System.Windows.Forms.Label
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar
        Me.pnlTune = New System.Windows.Forms.Panel
        Me.cmdFactory = New System.Windows.Forms.Button
        Me.cmdReset = New System.Windows.Forms.Button
        Me.lblModel = New System.Windows.Forms.Label
        Me.lblSelect = New System.Windows.Forms.Label
        Me.flpSelect = New System.Windows.Forms.FlowLayoutPanel
        Me.tlplSelect = New System.Windows.Forms.TableLayoutPanel
        Me.cmdExit = New System.Windows.Forms.Button
        Me.cmdFreq = New System.Windows.Forms.Button
        Me.cmdModBal = New System.Windows.Forms.Button
        Me.cmdUser = New System.Windows.Forms.Button
        Me.cmdTone = New System.Windows.Forms.Button
        Me.cmdDev = New System.Windows.Forms.Button
        Me.cmdDTMF = New System.Windows.Forms.Button
        Me.cmdPower = New System.Windows.Forms.Button
        Me.rtbFreq = New System.Windows.Forms.RichTextBox
        Me._lblFreq_0 = New System.Windows.Forms.Label
        Me._lbl2_1 = New System.Windows.Forms.Label
        Me.lblCustID = New System.Windows.Forms.Label
        Me.flpAlign = New System.Windows.Forms.FlowLayoutPanel
        Me.pnlDev = New System.Windows.Forms.Panel
        Me.lblDev = New System.Windows.Forms.Label
        Me.pnlDev2 = New System.Windows.Forms.Panel
        Me.tlpVoice = New System.Windows.Forms.TableLayoutPanel
        Me.cmdVoiceCancel = New System.Windows.Forms.Button
        Me.cmdVoiceSave = New System.Windows.Forms.Button
        Me.cmdVoiceTune = New System.Windows.Forms.Button
        Me.hsVoice = New System.Windows.Forms.HScrollBar
        Me.rbVoiceNB = New System.Windows.Forms.RadioButton
        Me.rtbVoiceNB = New System.Windows.Forms.RichTextBox
        Me.rtbQCDevNB = New System.Windows.Forms.RichTextBox
        Me._OptSelect_10 = New System.Windows.Forms.RadioButton
        Me.rbQCDevNB = New System.Windows.Forms.RadioButton
        Me.rtbVoiceWB = New System.Windows.Forms.RichTextBox
        Me._OptSelect_11 = New System.Windows.Forms.RadioButton
        Me.rtbVoiceQCWB = New System.Windows.Forms.RichTextBox
        Me.rtbDigitalSuperDev = New System.Windows.Forms.RichTextBox
        Me.rbDigitalSuperDev = New System.Windows.Forms.RadioButton
        Me.rbDigitalDev = New System.Windows.Forms.RadioButton
        Me.rtbDigitalDev = New System.Windows.Forms.RichTextBox
        Me.rtbVoiceQCNB = New System.Windows.Forms.RichTextBox
        Me.rbVoiceQCNB = New System.Windows.Forms.RadioButton
        Me.rtbVoiceDevHelp = New System.Windows.Forms.RichTextBox
        Me.pnl2Tone = New System.Windows.Forms.Panel
        Me.lbl2Tone = New System.Windows.Forms.Label
        Me.pnl2Tone2 = New System.Windows.Forms.Panel
        Me.rtbDTMFDevHelp = New System.Windows.Forms.RichTextBox
        Me.tlpDTMF = New System.Windows.Forms.TableLayoutPanel
        Me.rb2toneWBDev = New System.Windows.Forms.RadioButton
        Me.cmdDTMFCancel = New System.Windows.Forms.Button
        Me.hsbDTMFAdjust = New System.Windows.Forms.HScrollBar
        Me.cmdDTMFSave = New System.Windows.Forms.Button
        Me.cmdDTMFTune = New System.Windows.Forms.Button
        Me.rbDTMF_NBDev = New System.Windows.Forms.RadioButton
        Me.rbDTMFStartDly = New System.Windows.Forms.RadioButton
        Me.rtbDTMFStartDly = New System.Windows.Forms.RichTextBox
        Me.rbDTMFOnTime = New System.Windows.Forms.RadioButton
        Me.rbDTMFOffTime = New System.Windows.Forms.RadioButton
        Me.rbTwoToneEnStartDel = New System.Windows.Forms.RadioButton
        Me.rtbTwoToneEnStartDel = New System.Windows.Forms.RichTextBox
        Me.rbSidetoneLvl = New System.Windows.Forms.RadioButton
        Me.rtbSidetoneLvl = New System.Windows.Forms.RichTextBox
        Me.pnlMisc = New System.Windows.Forms.Panel
        Me.lblMisc = New System.Windows.Forms.Label
        Me.pnlMisc2 = New System.Windows.Forms.Panel
        Me.rtbMiscHelp = New System.Windows.Forms.RichTextBox
        Me.tlpMisc = New System.Windows.Forms.TableLayoutPanel
        Me.rtbDMR_HANGTIME = New System.Windows.Forms.RichTextBox
        Me.rbDMR_HANGTIME = New System.Windows.Forms.RadioButton
        Me.rtbSqHys = New System.Windows.Forms.RichTextBox
        Me.rbCODEC_TX_GAIN = New System.Windows.Forms.RadioButton
        Me.rbDMR_RSSI_Detect = New System.Windows.Forms.RadioButton
        Me._cmdSave_6 = New System.Windows.Forms.Button
        Me._cmdCancel_6 = New System.Windows.Forms.Button
        Me.rbSqHys = New System.Windows.Forms.RadioButton
        Me._cmdTune_6 = New System.Windows.Forms.Button
        Me._hsbAdjust_6 = New System.Windows.Forms.HScrollBar
        Me.rtbDMR_RSSI_Detect = New System.Windows.Forms.RichTextBox
        Me.rbCS_Thresh = New System.Windows.Forms.RadioButton
        Me.rbCODEC_RX_GAIN = New System.Windows.Forms.RadioButton
        Me.rtbCS_Thresh = New System.Windows.Forms.RichTextBox
        Me.rtbCODEC_RX_GAIN = New System.Windows.Forms.RichTextBox
        Me.rtbCODEC_TX_GAIN = New System.Windows.Forms.RichTextBox
        Me.pnlPower = New System.Windows.Forms.Panel
        Me.lblPower = New System.Windows.Forms.Label
        Me.pnlPower2 = New System.Windows.Forms.Panel
        Me.rtbPowerHelp = New System.Windows.Forms.RichTextBox
        Me.tlpPower = New System.Windows.Forms.TableLayoutPanel
        Me.rbDigitalPwr = New System.Windows.Forms.RadioButton
        Me.cmdPowerSave = New System.Windows.Forms.Button
        Me.cmdPowerCancel = New System.Windows.Forms.Button
        Me.rbAnalogPwr = New System.Windows.Forms.RadioButton
        Me.cmdPowerTune = New System.Windows.Forms.Button
        Me.hsbPowerAdjust = New System.Windows.Forms.HScrollBar
        Me.rtbAnalogPwr = New System.Windows.Forms.RichTextBox
        Me.rtbDigitalPwr = New System.Windows.Forms.RichTextBox
        Me._OptSelect_23 = New System.Windows.Forms.RadioButton
        Me._OptSelect_22 = New System.Windows.Forms.RadioButton
        Me.rtbHighPwrBal = New System.Windows.Forms.RichTextBox
        Me.rtbLowPwrBal = New System.Windows.Forms.RichTextBox
        Me.pnlFreq = New System.Windows.Forms.Panel
        Me.lblFreq = New System.Windows.Forms.Label
        Me.pnlFreq2 = New System.Windows.Forms.Panel
        Me.rtbFreqHlp = New System.Windows.Forms.RichTextBox
        Me.tlpFrequency = New System.Windows.Forms.TableLayoutPanel
        Me.cmdFreqCancel = New System.Windows.Forms.Button
        Me.hsbFreqAdjust = New System.Windows.Forms.HScrollBar
        Me.cmdFreqTune = New System.Windows.Forms.Button
        Me.rbDigFreqAdj = New System.Windows.Forms.RadioButton
        Me.cmdFreqSave = New System.Windows.Forms.Button
        Me.rbAnalogFreq = New System.Windows.Forms.RadioButton
        Me.rtbDigFreqAdj = New System.Windows.Forms.RichTextBox
        Me.rtbFreqAdj = New System.Windows.Forms.RichTextBox
        Me.pnlTone = New System.Windows.Forms.Panel
        Me.lblTone = New System.Windows.Forms.Label
        Me.pnlTone2 = New System.Windows.Forms.Panel
        Me.rtbQCDevHlp = New System.Windows.Forms.RichTextBox
        Me.tlpTone = New System.Windows.Forms.TableLayoutPanel
        Me._hsbAdjust_3 = New System.Windows.Forms.HScrollBar
        Me.cmdCancel_3 = New System.Windows.Forms.Button
        Me._cmdSave_3 = New System.Windows.Forms.Button
        Me._cmdTune_3 = New System.Windows.Forms.Button
        Me._OptSelect_4 = New System.Windows.Forms.RadioButton
        Me.rtbQCDevWB = New System.Windows.Forms.RichTextBox
        Me.SerialPort1 = New System.IO.Ports.SerialPort(Me.components)
        Me.MainMenu1.SuspendLayout()
        Me.TabControl_Main.SuspendLayout()
        Me.tpChannel.SuspendLayout()
        CType(Me.dgvChSelect, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.pnlFrequency.SuspendLayout()
        Me.pnlChanFreqTable.SuspendLayout()
        Me.flptlpChan.SuspendLayout()
        Me.pnlTX_RX_Freq.SuspendLayout()
        Me.pnlChanRepeater.SuspendLayout()
        Me.pnlTDMAMode.SuspendLayout()
        Me.pnlMixedMode.SuspendLayout()
        Me.pnlRepeaterAddress.SuspendLayout()
        Me.pnlChanTX_Freq.SuspendLayout()
        Me.pnlTXOptions.SuspendLayout()
        Me.flpChanTX.SuspendLayout()
        Me.pnlChanAnalog_TX3.SuspendLayout()
        Me.pnlChanDMR_TX2.SuspendLayout()
        Me.flpChanTX2.SuspendLayout()
        Me.pnlChanDMR_TX.SuspendLayout()
        Me.pnlChanAnalog_TX.SuspendLayout()
        Me.pnlChanReceiveFreq.SuspendLayout()
        Me.pnlRXoptions.SuspendLayout()
        Me.flpChanRX.SuspendLayout()
        Me.pnlChanDMR_RX.SuspendLayout()
        Me.pnlChanAnalog_RX.SuspendLayout()
        Me.pnlPagingDecode.SuspendLayout()
        Me.pnlPagingOpt.SuspendLayout()
        Me.pnlDTMFDecode1.SuspendLayout()
        Me.pnlDTMFDecode2.SuspendLayout()
        Me.pnl2ToneDecode1.SuspendLayout()
        Me.pnl2ToneDecode2.SuspendLayout()
        Me.pnlPrimaryTones.SuspendLayout()
        Me.pnP1AnalogControlsList.SuspendLayout()
        Me.TableLayoutPanel5.SuspendLayout()
        Me.pnlDMR_TX_ContactList.SuspendLayout()
        Me.tlpDMR_P1ContactList.SuspendLayout()
        Me.pnlDMR_P1Contact_48.SuspendLayout()
        Me.pnlDMR_P1Contact_46.SuspendLayout()
        Me.pnlDMR_P1Contact_47.SuspendLayout()
        Me.pnlDMR_P1Contact_44.SuspendLayout()
        Me.pnlDMR_P1Contact_45.SuspendLayout()
        Me.pnlDMR_P1Contact_42.SuspendLayout()
        Me.pnlDMR_P1Contact_43.SuspendLayout()
        Me.pnlDMR_P1Contact_29.SuspendLayout()
        Me.pnlDMR_P1Contact_41.SuspendLayout()
        Me.pnlDMR_P1Contact_24.SuspendLayout()
        Me.pnlDMR_P1Contact_40.SuspendLayout()
        Me.pnlDMR_P1Contact_28.SuspendLayout()
        Me.pnlDMR_P1Contact_39.SuspendLayout()
        Me.pnlDMR_P1Contact_18.SuspendLayout()
        Me.pnlDMR_P1Contact_38.SuspendLayout()
        Me.pnlDMR_P1Contact_30.SuspendLayout()
        Me.pnlDMR_P1Contact_37.SuspendLayout()
        Me.pnlDMR_P1Contact_27.SuspendLayout()
        Me.pnlDMR_P1Contact_36.SuspendLayout()
        Me.pnlDMR_P1Contact_16.SuspendLayout()
        Me.pnlDMR_P1Contact_35.SuspendLayout()
        Me.pnlDMR_P1Contact_33.SuspendLayout()
        Me.pnlDMR_P1Contact_34.SuspendLayout()
        Me.pnlDMR_P1Contact_26.SuspendLayout()
        Me.pnlDMR_P1Contact_23.SuspendLayout()
        Me.pnlDMR_P1Contact_32.SuspendLayout()
        Me.pnlDMR_P1Contact_17.SuspendLayout()
        Me.pnlDMR_P1Contact_25.SuspendLayout()
        Me.pnlDMR_P1Contact_31.SuspendLayout()
        Me.pnlDMR_P1Contact_22.SuspendLayout()
        Me.pnlDMR_P1Contact_10.SuspendLayout()
        Me.pnlDMR_P1Contact_21.SuspendLayout()
        Me.pnlDMR_P1Contact_19.SuspendLayout()
        Me.pnlDMR_P1Contact_20.SuspendLayout()
        Me.pnlDMR_P1Contact_15.SuspendLayout()
        Me.pnlDMR_P1Contact_14.SuspendLayout()
        Me.pnlDMR_P1Contact_9.SuspendLayout()
        Me.pnlDMR_P1Contact_12.SuspendLayout()
        Me.pnlDMR_P1Contact_8.SuspendLayout()
        Me.pnlDMR_P1Contact_7.SuspendLayout()
        Me.pnlDMR_P1Contact_13.SuspendLayout()
        Me.pnlDMR_P1Contact_6.SuspendLayout()
        Me.pnlDMR_P1Contact_11.SuspendLayout()
        Me.pnlDMR_P1Contact_5.SuspendLayout()
        Me.pnlDMR_P1Contact_4.SuspendLayout()
        Me.pnlDMR_P1Contact_2.SuspendLayout()
        Me.pnlDMR_P1Contact_3.SuspendLayout()
        Me.pnlDMR_P1Contact_1.SuspendLayout()
        Me.tpRadio.SuspendLayout()
        Me.flpRadioInfo.SuspendLayout()
        Me.pnlRadioConfig.SuspendLayout()
        Me.tlpRadioIDConfig.SuspendLayout()
        Me.tlpRadioFreqInfo.SuspendLayout()
        Me.tlpRadioProgData.SuspendLayout()
        Me.pnlRadioOperation.SuspendLayout()
        Me.TableLayoutPanel4.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.tlpPersonality.SuspendLayout()
        Me.pnlP2Button.SuspendLayout()
        Me.pnlWeather.SuspendLayout()
        Me.pnlDoorCom.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.pnlCallToneType.SuspendLayout()
        Me.pnlSelcall.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.tpDMRContacts.SuspendLayout()
        CType(Me.dgvDMRContacts, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlEditDMRContacts.SuspendLayout()
        Me.tlpEditDMRContacts.SuspendLayout()
        Me.tpAnalogContacts.SuspendLayout()
        CType(Me.dgvAnalogControl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlEditAnalogCntl.SuspendLayout()
        Me.tlpCust2Tone.SuspendLayout()
        Me.tlpEditAnalogControl.SuspendLayout()
        Me.tpScan.SuspendLayout()
        Me.tlpPriorityScan.SuspendLayout()
        Me.tlpScanOptions.SuspendLayout()
        Me.tlpScanChannels.SuspendLayout()
        Me.tpDebug.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.gbDebugPCBSerialNumb.SuspendLayout()
        Me.gbDebugCaseSerialNumb.SuspendLayout()
        Me.pnlType.SuspendLayout()
        Me.flpMain.SuspendLayout()
        Me.pnlMain.SuspendLayout()
        Me.pnlMain2.SuspendLayout()
        Me.pnlStatus.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.pnlTune.SuspendLayout()
        Me.flpSelect.SuspendLayout()
        Me.tlplSelect.SuspendLayout()
        Me.flpAlign.SuspendLayout()
        Me.pnlDev.SuspendLayout()
        Me.pnlDev2.SuspendLayout()
        Me.tlpVoice.SuspendLayout()
        Me.pnl2Tone.SuspendLayout()
        Me.pnl2Tone2.SuspendLayout()
        Me.tlpDTMF.SuspendLayout()
        Me.pnlMisc.SuspendLayout()
        Me.pnlMisc2.SuspendLayout()
        Me.tlpMisc.SuspendLayout()
        Me.pnlPower.SuspendLayout()
        Me.pnlPower2.SuspendLayout()
        Me.tlpPower.SuspendLayout()
        Me.pnlFreq.SuspendLayout()
        Me.pnlFreq2.SuspendLayout()
        Me.tlpFrequency.SuspendLayout()
        Me.pnlTone.SuspendLayout()
        Me.pnlTone2.SuspendLayout()
        Me.tlpTone.SuspendLayout()
        Me.SuspendLayout()
        '
        'MainMenu1
        '
        Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me._menuFile_0, Me._menuRadio_0, Me._menuEdit_0, Me.menuHelp})
        Me.MainMenu1.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu1.Name = "MainMenu1"
        Me.MainMenu1.Size = New System.Drawing.Size(800, 24)
        Me.MainMenu1.TabIndex = 0
        '
        '_menuFile_0
        '
        Me._menuFile_0.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mfileOpen, Me.mfileSave, Me._mFile_3, Me.mfilePageSetup, Me.mfilePrintPreview, Me.mfilePrint, Me._mFile_5, Me.mfileQuit, Me.OpenFileSaveAsToolStripMenuItem})
        Me._menuFile_0.Name = "_menuFile_0"
        Me._menuFile_0.Size = New System.Drawing.Size(37, 20)
        Me._menuFile_0.Text = "&File"
        '
        'mfileOpen
        '
        Me.mfileOpen.Name = "mfileOpen"
        Me.mfileOpen.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.O), System.Windows.Forms.Keys)
        Me.mfileOpen.Size = New System.Drawing.Size(167, 22)
        Me.mfileOpen.Text = "&Open File"
        '
        'mfileSave
        '
        Me.mfileSave.Name = "mfileSave"
        Me.InitializeComponentPart2()
        Me.InitializeComponentPart3()
        Me.InitializeComponentPart4()
        Me.InitializeComponentPart5()
        Me.InitializeComponentPart6()
        Me.InitializeComponentPart7()
        Me.InitializeComponentPart8()
        Me.InitializeComponentPart9()
        Me.InitializeComponentPart10()
        Me.InitializeComponentPart11()
        Me.InitializeComponentPart12()
    End Sub
End Class
