Partial Class frmMain
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.mfileSave.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.mfileSave.Size = New System.Drawing.Size(167, 22)
        Me.mfileSave.Text = "&Save File"
        Me._mFile_3.Name = "_mFile_3"
        Me._mFile_3.Size = New System.Drawing.Size(164, 6)
        Me.mfilePageSetup.Name = "mfilePageSetup"
        Me.mfilePageSetup.Size = New System.Drawing.Size(167, 22)
        Me.mfilePageSetup.Text = "Page Setup"
        Me.mfilePrintPreview.Name = "mfilePrintPreview"
        Me.mfilePrintPreview.Size = New System.Drawing.Size(167, 22)
        Me.mfilePrintPreview.Text = "Print Preview"
        Me.mfilePrint.Name = "mfilePrint"
        Me.mfilePrint.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.mfilePrint.Size = New System.Drawing.Size(167, 22)
        Me.mfilePrint.Text = "&Print"
        Me._mFile_5.Name = "_mFile_5"
        Me._mFile_5.Size = New System.Drawing.Size(164, 6)
        Me.mfileQuit.Name = "mfileQuit"
        Me.mfileQuit.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.F4), System.Windows.Forms.Keys)
        Me.mfileQuit.Size = New System.Drawing.Size(167, 22)
        Me.mfileQuit.Text = "&Quit"
        Me.OpenFileSaveAsToolStripMenuItem.Name = "OpenFileSaveAsToolStripMenuItem"
        Me.OpenFileSaveAsToolStripMenuItem.Size = New System.Drawing.Size(167, 22)
        Me.OpenFileSaveAsToolStripMenuItem.Text = "OpenFileSaveAs"
        Me.OpenFileSaveAsToolStripMenuItem.Visible = False
        Me._menuRadio_0.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mradioRead, Me.mradioProgram, Me._mRadio_3, Me.mradioTerminal, Me.tsmradioFirmware, Me.tsmDMR_Firmware})
        Me._menuRadio_0.Name = "_menuRadio_0"
        Me._menuRadio_0.Size = New System.Drawing.Size(49, 20)
        Me._menuRadio_0.Text = "&Radio"
        Me.mradioRead.Name = "mradioRead"
        Me.mradioRead.Size = New System.Drawing.Size(234, 22)
        Me.mradioRead.Text = "&Read Radio"
        Me.mradioProgram.Name = "mradioProgram"
        Me.mradioProgram.Size = New System.Drawing.Size(234, 22)
        Me.mradioProgram.Text = "&Program Radio"
        Me._mRadio_3.Name = "_mRadio_3"
        Me._mRadio_3.Size = New System.Drawing.Size(231, 6)
        Me.mradioTerminal.Name = "mradioTerminal"
        Me.mradioTerminal.ShowShortcutKeys = False
        Me.mradioTerminal.Size = New System.Drawing.Size(234, 22)
        Me.mradioTerminal.Text = "Terminal Mode"
        Me.tsmradioFirmware.Name = "tsmradioFirmware"
        Me.tsmradioFirmware.Size = New System.Drawing.Size(234, 22)
        Me.tsmradioFirmware.Text = "Upgrade Mainboard Firmware"
        Me.tsmDMR_Firmware.Name = "tsmDMR_Firmware"
        Me.tsmDMR_Firmware.Size = New System.Drawing.Size(234, 22)
        Me.tsmDMR_Firmware.Text = "Upgrade DMR Board Firmware"
        Me._menuEdit_0.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripSeparator2, Me.tmsTuneRadio})
        Me._menuEdit_0.Name = "_menuEdit_0"
        Me._menuEdit_0.Size = New System.Drawing.Size(39, 20)
        Me._menuEdit_0.Text = "&Edit"
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(130, 6)
        Me.ToolStripSeparator2.Visible = False
        Me.tmsTuneRadio.Name = "tmsTuneRadio"
        Me.tmsTuneRadio.Size = New System.Drawing.Size(133, 22)
        Me.tmsTuneRadio.Text = "&Tune Radio"
        Me.menuHelp.Name = "menuHelp"
        Me.menuHelp.Size = New System.Drawing.Size(44, 20)
        Me.menuHelp.Text = "&Help"
        Me.ToolTip1.AutoPopDelay = 24000
        Me.ToolTip1.InitialDelay = 500
        Me.ToolTip1.ReshowDelay = 100
        Me.cmbType.BackColor = System.Drawing.SystemColors.Window
        Me.cmbType.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbType.DropDownWidth = 300
        Me.cmbType.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbType.Location = New System.Drawing.Point(43, -1)
        Me.cmbType.Name = "cmbType"
        Me.cmbType.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbType.Size = New System.Drawing.Size(370, 21)
        Me.cmbType.TabIndex = 30
        Me.cmbType.TabStop = False
        Me.ToolTip1.SetToolTip(Me.cmbType, "Sets the type of radio data to edit if selected before reading radio")
        Me.lblType.AutoSize = True
        Me.lblType.BackColor = System.Drawing.SystemColors.Control
        Me.lblType.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblType.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblType.Location = New System.Drawing.Point(3, 4)
        Me.lblType.Name = "lblType"
        Me.lblType.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblType.Size = New System.Drawing.Size(39, 13)
        Me.lblType.TabIndex = 33
        Me.lblType.Text = "Model:"
        Me.ToolTip1.SetToolTip(Me.lblType, "sets the type of radio data to edit if selected before reading radio")
        Me.lblCustID_1.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblCustID_1.AutoSize = True
        Me.lblCustID_1.BackColor = System.Drawing.SystemColors.Control
        Me.lblCustID_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCustID_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCustID_1.Location = New System.Drawing.Point(3, 7)
        Me.lblCustID_1.Name = "lblCustID_1"
        Me.lblCustID_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCustID_1.Size = New System.Drawing.Size(65, 13)
        Me.lblCustID_1.TabIndex = 32
        Me.lblCustID_1.Text = "Customer ID"
        Me.ToolTip1.SetToolTip(Me.lblCustID_1, "allows customer specific information to be stored in radio memory")
        Me.rtb2toneWBDev.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.rtb2toneWBDev.Enabled = False
        Me.rtb2toneWBDev.Location = New System.Drawing.Point(232, 230)
        Me.rtb2toneWBDev.MaxLength = 4
        Me.rtb2toneWBDev.Name = "rtb2toneWBDev"
        Me.rtb2toneWBDev.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtb2toneWBDev.Size = New System.Drawing.Size(33, 20)
        Me.rtb2toneWBDev.TabIndex = 10006
        Me.rtb2toneWBDev.Tag = ""
        Me.rtb2toneWBDev.Text = "12"
        Me.ToolTip1.SetToolTip(Me.rtb2toneWBDev, "The DTMF On Time can be set from 0 to 7968 ms.")
        Me.rtb2toneWBDev.Visible = False
        Me.rtbDTMF_NBDev.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.rtbDTMF_NBDev.Enabled = False
        Me.rtbDTMF_NBDev.Location = New System.Drawing.Point(232, 8)
        Me.rtbDTMF_NBDev.MaxLength = 4
        Me.rtbDTMF_NBDev.Name = "rtbDTMF_NBDev"
        Me.rtbDTMF_NBDev.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtbDTMF_NBDev.Size = New System.Drawing.Size(33, 20)
        Me.rtbDTMF_NBDev.TabIndex = 10007
        Me.rtbDTMF_NBDev.Tag = ""
        Me.rtbDTMF_NBDev.Text = "34"
        Me.ToolTip1.SetToolTip(Me.rtbDTMF_NBDev, "The DTMF On Time can be set from 0 to 7968 ms.")
        Me.rtbDTMFOffTime.AccessibleName = "DTMF Off Time"
        Me.rtbDTMFOffTime.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.rtbDTMFOffTime.Enabled = False
        Me.rtbDTMFOffTime.Location = New System.Drawing.Point(232, 119)
        Me.rtbDTMFOffTime.MaxLength = 4
        Me.rtbDTMFOffTime.Name = "rtbDTMFOffTime"
        Me.rtbDTMFOffTime.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtbDTMFOffTime.Size = New System.Drawing.Size(33, 20)
        Me.rtbDTMFOffTime.TabIndex = 10005
        Me.rtbDTMFOffTime.Tag = "I|0|7968|"
        Me.rtbDTMFOffTime.Text = "34"
        Me.ToolTip1.SetToolTip(Me.rtbDTMFOffTime, "The DTMF On Time can be set from 0 to 7968 ms.")
        Me.rtbDTMFOnTime.AccessibleName = "DTMF On Time"
        Me.rtbDTMFOnTime.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.rtbDTMFOnTime.Enabled = False
        Me.rtbDTMFOnTime.Location = New System.Drawing.Point(232, 82)
        Me.rtbDTMFOnTime.MaxLength = 4
        Me.rtbDTMFOnTime.Name = "rtbDTMFOnTime"
        Me.rtbDTMFOnTime.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtbDTMFOnTime.Size = New System.Drawing.Size(33, 20)
        Me.rtbDTMFOnTime.TabIndex = 10004
        Me.rtbDTMFOnTime.Tag = "I|0|7968|"
        Me.rtbDTMFOnTime.Text = "34"
        Me.ToolTip1.SetToolTip(Me.rtbDTMFOnTime, "The DTMF On Time can be set from 0 to 7968 ms.")
        Me.rtbNumPosns.AccessibleName = "Channels Available"
        Me.rtbNumPosns.Location = New System.Drawing.Point(529, 21)
        Me.rtbNumPosns.MaxLength = 2
        Me.rtbNumPosns.Name = "rtbNumPosns"
        Me.rtbNumPosns.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtbNumPosns.Size = New System.Drawing.Size(45, 21)
        Me.rtbNumPosns.TabIndex = 2
        Me.rtbNumPosns.Tag = "D|1|10|"
        Me.rtbNumPosns.Text = ""
        Me.ToolTip1.SetToolTip(Me.rtbNumPosns, "1 to 10 channels")
        Me.chkScanResume.AutoSize = True
        Me.chkScanResume.BackColor = System.Drawing.SystemColors.Control
        Me.chkScanResume.Checked = True
        Me.chkScanResume.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkScanResume.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkScanResume.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkScanResume.Location = New System.Drawing.Point(19, 70)
        Me.chkScanResume.Name = "chkScanResume"
        Me.chkScanResume.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkScanResume.Size = New System.Drawing.Size(123, 17)
        Me.chkScanResume.TabIndex = 25
        Me.chkScanResume.Text = "Scan Resume Delay"
        Me.ToolTip1.SetToolTip(Me.chkScanResume, "When operating on the Scan Channel, if this box is not checked, the radio" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "will resume scanning immed" & _
                "iately after it stops receiving on this channel.")
        Me.chkScanResume.UseVisualStyleBackColor = False
        Me.chkRxRogerBeep.AutoSize = True
        Me.chkRxRogerBeep.BackColor = System.Drawing.SystemColors.Control
        Me.chkRxRogerBeep.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkRxRogerBeep.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkRxRogerBeep.Location = New System.Drawing.Point(19, 4)
        Me.chkRxRogerBeep.Name = "chkRxRogerBeep"
        Me.chkRxRogerBeep.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkRxRogerBeep.Size = New System.Drawing.Size(69, 17)
        Me.chkRxRogerBeep.TabIndex = 23
        Me.chkRxRogerBeep.Text = "RX Beep"
        Me.ToolTip1.SetToolTip(Me.chkRxRogerBeep, "When this box is checked, the radio will emit a beep each time" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "the radio stops receiving a signal." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        Me.chkRxRogerBeep.UseVisualStyleBackColor = False
        Me.chkMonitorLO.AutoSize = True
        Me.chkMonitorLO.BackColor = System.Drawing.SystemColors.Control
        Me.chkMonitorLO.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkMonitorLO.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkMonitorLO.Location = New System.Drawing.Point(19, 38)
        Me.chkMonitorLO.Name = "chkMonitorLO"
        Me.chkMonitorLO.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkMonitorLO.Size = New System.Drawing.Size(105, 17)
        Me.chkMonitorLO.TabIndex = 24
        Me.chkMonitorLO.Text = "Monitor LockOut"
        Me.ToolTip1.SetToolTip(Me.chkMonitorLO, "When this box is checked, the radio will not allow the user to mon.")
        Me.chkMonitorLO.UseVisualStyleBackColor = False
        Me.chkTxClearToTalkEna.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkTxClearToTalkEna.AutoSize = True
        Me.chkTxClearToTalkEna.BackColor = System.Drawing.SystemColors.Control
        Me.chkTxClearToTalkEna.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkTxClearToTalkEna.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkTxClearToTalkEna.Location = New System.Drawing.Point(19, 4)
        Me.chkTxClearToTalkEna.Name = "chkTxClearToTalkEna"
        Me.chkTxClearToTalkEna.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkTxClearToTalkEna.Size = New System.Drawing.Size(68, 17)
        Me.chkTxClearToTalkEna.TabIndex = 4
        Me.chkTxClearToTalkEna.Text = "TX Beep"
        Me.ToolTip1.SetToolTip(Me.chkTxClearToTalkEna, "With this box checked, the radio will emit a beep when the transmitter" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "is first activated to indicate that it" & _
                " is ready for broadcast." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        Me.chkTxClearToTalkEna.UseVisualStyleBackColor = False
        Me.chkTxInhibit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkTxInhibit.AutoSize = True
        Me.chkTxInhibit.BackColor = System.Drawing.SystemColors.Control
        Me.chkTxInhibit.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkTxInhibit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkTxInhibit.Location = New System.Drawing.Point(19, 30)
        Me.chkTxInhibit.Name = "chkTxInhibit"
        Me.chkTxInhibit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkTxInhibit.Size = New System.Drawing.Size(139, 17)
        Me.chkTxInhibit.TabIndex = 5
        Me.chkTxInhibit.Text = "Busy Channel TX Inhibit"
        Me.ToolTip1.SetToolTip(Me.chkTxInhibit, "With this box checked, the radio is unable to transmit on the channel" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "when a signal is present on the receive" & _
                "r.")
        Me.chkTxInhibit.UseVisualStyleBackColor = False
        Me.rtbScan_2.AccessibleName = "Priority Scan Look Time"
        Me.rtbScan_2.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.rtbScan_2.Location = New System.Drawing.Point(213, 88)
        Me.rtbScan_2.MaxLength = 4
        Me.rtbScan_2.Name = "rtbScan_2"
        Me.rtbScan_2.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtbScan_2.Size = New System.Drawing.Size(45, 20)
        Me.rtbScan_2.TabIndex = 10
        Me.rtbScan_2.Tag = "D|1|7.97|"
        Me.rtbScan_2.Text = ""
        Me.ToolTip1.SetToolTip(Me.rtbScan_2, "0.5 - 7.97 Seconds")
        Me.rtbResDelAftTx.AccessibleName = "Scan Resume Delay Time after TX"
        Me.rtbResDelAftTx.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.rtbResDelAftTx.Location = New System.Drawing.Point(208, 62)
        Me.rtbResDelAftTx.MaxLength = 4
        Me.rtbResDelAftTx.Name = "rtbResDelAftTx"
        Me.rtbResDelAftTx.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtbResDelAftTx.Size = New System.Drawing.Size(45, 20)
        Me.rtbResDelAftTx.TabIndex = 3
        Me.rtbResDelAftTx.Tag = "D|1|7.97|"
        Me.rtbResDelAftTx.Text = ""
        Me.ToolTip1.SetToolTip(Me.rtbResDelAftTx, "0 - 7.97 Seconds")
        Me.rtbScanResDel.AccessibleName = "Scan Resume Delay Time"
        Me.rtbScanResDel.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.rtbScanResDel.Location = New System.Drawing.Point(208, 33)
        Me.rtbScanResDel.MaxLength = 4
        Me.rtbScanResDel.Name = "rtbScanResDel"
        Me.rtbScanResDel.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtbScanResDel.Size = New System.Drawing.Size(45, 20)
        Me.rtbScanResDel.TabIndex = 2
        Me.rtbScanResDel.Tag = "D|1|7.97|"
        Me.rtbScanResDel.Text = ""
        Me.ToolTip1.SetToolTip(Me.rtbScanResDel, "0 - 7.97 Seconds")
        Me.rtbTerminal.BackColor = System.Drawing.SystemColors.Window
        Me.rtbTerminal.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rtbTerminal.ForeColor = System.Drawing.SystemColors.WindowText
        Me.rtbTerminal.Location = New System.Drawing.Point(3, 951)
        Me.rtbTerminal.Name = "rtbTerminal"
        Me.rtbTerminal.Size = New System.Drawing.Size(772, 460)
        Me.rtbTerminal.TabIndex = 44
        Me.rtbTerminal.Text = ""
        Me.rtbTerminal.Visible = False
        Me.PrintDialog1.UseEXDialog = True
        Me.PrintPreviewDialog1.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.ClientSize = New System.Drawing.Size(400, 300)
        Me.PrintPreviewDialog1.Enabled = True
        Me.PrintPreviewDialog1.Icon = CType(resources.GetObject("PrintPreviewDialog1.Icon"), System.Drawing.Icon)
        Me.PrintPreviewDialog1.Name = "PrintPreviewDialog1"
        Me.PrintPreviewDialog1.Visible = False
        Me.TabControl_Main.Controls.Add(Me.tpChannel)
        Me.TabControl_Main.Controls.Add(Me.tpRadio)
        Me.TabControl_Main.Controls.Add(Me.tpDMRContacts)
        Me.TabControl_Main.Controls.Add(Me.tpAnalogContacts)
        Me.TabControl_Main.Controls.Add(Me.tpScan)
        Me.TabControl_Main.Controls.Add(Me.tpDebug)
        Me.TabControl_Main.Location = New System.Drawing.Point(3, 12)
        Me.TabControl_Main.Name = "TabControl_Main"
        Me.TabControl_Main.SelectedIndex = 0
        Me.TabControl_Main.Size = New System.Drawing.Size(781, 425)
        Me.TabControl_Main.TabIndex = 0
        Me.tpChannel.BackColor = System.Drawing.SystemColors.Control
        Me.tpChannel.Controls.Add(Me.dgvChSelect)
        Me.tpChannel.Controls.Add(Me.FlowLayoutPanel1)
        Me.tpChannel.Location = New System.Drawing.Point(4, 22)
        Me.tpChannel.Name = "tpChannel"
        Me.tpChannel.Padding = New System.Windows.Forms.Padding(3)
        Me.tpChannel.Size = New System.Drawing.Size(773, 399)
        Me.tpChannel.TabIndex = 0
        Me.tpChannel.Text = "Channel"
        Me.dgvChSelect.AllowUserToAddRows = False
        Me.dgvChSelect.AllowUserToDeleteRows = False
        Me.dgvChSelect.AllowUserToResizeColumns = False
        Me.dgvChSelect.AllowUserToResizeRows = False
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvChSelect.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvChSelect.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.DisplayedCells
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.Padding = New System.Windows.Forms.Padding(5)
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvChSelect.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dgvChSelect.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvChSelect.ColumnHeadersVisible = False
        Me.dgvChSelect.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn4, Me.DataGridViewTextBoxColumn5})
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvChSelect.DefaultCellStyle = DataGridViewCellStyle3
        Me.dgvChSelect.Location = New System.Drawing.Point(5, 3)
        Me.dgvChSelect.Margin = New System.Windows.Forms.Padding(0)
        Me.dgvChSelect.MultiSelect = False
        Me.dgvChSelect.Name = "dgvChSelect"
        Me.dgvChSelect.ReadOnly = True
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.Padding = New System.Windows.Forms.Padding(5)
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvChSelect.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.dgvChSelect.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle5.Padding = New System.Windows.Forms.Padding(5)
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvChSelect.RowsDefaultCellStyle = DataGridViewCellStyle5
        Me.dgvChSelect.RowTemplate.DefaultCellStyle.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvChSelect.RowTemplate.Height = 33
        Me.dgvChSelect.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvChSelect.ShowCellToolTips = False
        Me.dgvChSelect.Size = New System.Drawing.Size(187, 363)
        Me.dgvChSelect.StandardTab = True
        Me.dgvChSelect.TabIndex = 0
        Me.DataGridViewTextBoxColumn4.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DataGridViewTextBoxColumn4.HeaderText = "Name"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        Me.DataGridViewTextBoxColumn4.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn4.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn4.Width = 81
        Me.DataGridViewTextBoxColumn5.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DataGridViewTextBoxColumn5.HeaderText = "Type"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        Me.DataGridViewTextBoxColumn5.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn5.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn5.Width = 45
        Me.FlowLayoutPanel1.Controls.Add(Me.pnlFrequency)
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(192, 3)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(585, 389)
        Me.FlowLayoutPanel1.TabIndex = 0
        Me.pnlFrequency.Controls.Add(Me.pnlChanFreqTable)
        Me.pnlFrequency.Controls.Add(Me.flptlpChan)
        Me.pnlFrequency.Location = New System.Drawing.Point(3, 3)
        Me.pnlFrequency.Name = "pnlFrequency"
        Me.pnlFrequency.Size = New System.Drawing.Size(582, 386)
        Me.pnlFrequency.TabIndex = 0
        Me.pnlChanFreqTable.Controls.Add(Me.cmbFrqTable)
        Me.pnlChanFreqTable.Controls.Add(Me.lblRxFrqTable)
        Me.pnlChanFreqTable.Controls.Add(Me.lblChanType)
        Me.pnlChanFreqTable.Controls.Add(Me.cbChanType)
        Me.pnlChanFreqTable.Controls.Add(Me.rtbChanName)
        Me.pnlChanFreqTable.Controls.Add(Me.lblChanName)
        Me.pnlChanFreqTable.Controls.Add(Me.lblChTabChan)
        Me.pnlChanFreqTable.Location = New System.Drawing.Point(0, 0)
        Me.pnlChanFreqTable.Name = "pnlChanFreqTable"
        Me.pnlChanFreqTable.Size = New System.Drawing.Size(576, 54)
        Me.pnlChanFreqTable.TabIndex = 0
        Me.cmbFrqTable.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbFrqTable.BackColor = System.Drawing.SystemColors.Window
        Me.cmbFrqTable.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbFrqTable.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFrqTable.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbFrqTable.Items.AddRange(New Object() {"none", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21"})
        Me.cmbFrqTable.Location = New System.Drawing.Point(107, 26)
        Me.cmbFrqTable.Name = "cmbFrqTable"
        Me.cmbFrqTable.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbFrqTable.Size = New System.Drawing.Size(185, 21)
        Me.cmbFrqTable.TabIndex = 2
        Me.lblRxFrqTable.AutoSize = True
        Me.lblRxFrqTable.BackColor = System.Drawing.SystemColors.Control
        Me.lblRxFrqTable.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblRxFrqTable.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblRxFrqTable.Location = New System.Drawing.Point(7, 30)
        Me.lblRxFrqTable.Name = "lblRxFrqTable"
        Me.lblRxFrqTable.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblRxFrqTable.Size = New System.Drawing.Size(97, 13)
        Me.lblRxFrqTable.TabIndex = 26
        Me.lblRxFrqTable.Text = "Frequency Table #"
        Me.lblChanType.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblChanType.AutoSize = True
        Me.lblChanType.Location = New System.Drawing.Point(368, 9)
        Me.lblChanType.Name = "lblChanType"
        Me.lblChanType.Size = New System.Drawing.Size(73, 13)
        Me.lblChanType.TabIndex = 4
        Me.lblChanType.Text = "Channel Type"
        Me.cbChanType.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbChanType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbChanType.FormattingEnabled = True
        Me.cbChanType.Items.AddRange(New Object() {"Off", "Analog", "DMR", "Mixed Mode"})
        Me.cbChanType.Location = New System.Drawing.Point(450, 5)
        Me.cbChanType.Name = "cbChanType"
        Me.cbChanType.Size = New System.Drawing.Size(88, 21)
        Me.cbChanType.TabIndex = 1
        Me.rtbChanName.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rtbChanName.Location = New System.Drawing.Point(195, 3)
        Me.rtbChanName.MaxLength = 8
        Me.rtbChanName.Name = "rtbChanName"
        Me.rtbChanName.Size = New System.Drawing.Size(100, 19)
        Me.rtbChanName.TabIndex = 0
        Me.rtbChanName.Text = "CHAN 1"
        Me.lblChanName.AutoSize = True
        Me.lblChanName.Location = New System.Drawing.Point(104, 6)
        Me.lblChanName.Name = "lblChanName"
        Me.lblChanName.Size = New System.Drawing.Size(77, 13)
        Me.lblChanName.TabIndex = 0
        Me.lblChanName.Text = "Channel Name"
        Me.lblChTabChan.AutoSize = True
        Me.lblChTabChan.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblChTabChan.Location = New System.Drawing.Point(7, 6)
        Me.lblChTabChan.Name = "lblChTabChan"
        Me.lblChTabChan.Size = New System.Drawing.Size(64, 13)
        Me.lblChTabChan.TabIndex = 0
        Me.lblChTabChan.Text = "Channel 1"
        Me.flptlpChan.Controls.Add(Me.pnlTX_RX_Freq)
        Me.flptlpChan.Controls.Add(Me.pnlPagingDecode)
        Me.flptlpChan.Controls.Add(Me.pnP1AnalogControlsList)
        Me.flptlpChan.Controls.Add(Me.pnlDMR_TX_ContactList)
        Me.flptlpChan.Location = New System.Drawing.Point(2, 52)
        Me.flptlpChan.Name = "flptlpChan"
        Me.flptlpChan.Size = New System.Drawing.Size(580, 334)
        Me.flptlpChan.TabIndex = 38
        Me.pnlTX_RX_Freq.Controls.Add(Me.lblReceive)
        Me.pnlTX_RX_Freq.Controls.Add(Me.lblTX)
        Me.pnlTX_RX_Freq.Controls.Add(Me.pnlChanRepeater)
        Me.pnlTX_RX_Freq.Controls.Add(Me.pnlChanTX_Freq)
        Me.pnlTX_RX_Freq.Controls.Add(Me.pnlChanReceiveFreq)
        Me.pnlTX_RX_Freq.Location = New System.Drawing.Point(3, 3)
        Me.pnlTX_RX_Freq.Name = "pnlTX_RX_Freq"
        Me.pnlTX_RX_Freq.Size = New System.Drawing.Size(577, 328)
        Me.pnlTX_RX_Freq.TabIndex = 0
        Me.lblReceive.AutoSize = True
        Me.lblReceive.Location = New System.Drawing.Point(20, 112)
        Me.lblReceive.Name = "lblReceive"
        Me.lblReceive.Size = New System.Drawing.Size(47, 13)
        Me.lblReceive.TabIndex = 30
        Me.lblReceive.Text = "Receive"
        Me.lblTX.AutoSize = True
        Me.lblTX.Location = New System.Drawing.Point(16, 2)
        Me.lblTX.Name = "lblTX"
        Me.lblTX.Size = New System.Drawing.Size(47, 13)
        Me.lblTX.TabIndex = 28
        Me.lblTX.Text = "Transmit"
        Me.pnlChanRepeater.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.pnlChanRepeater.Controls.Add(Me.pnlTDMAMode)
        Me.pnlChanRepeater.Controls.Add(Me.cmbSlotSelection)
        Me.pnlChanRepeater.Controls.Add(Me.lblSlotSelection)
        Me.pnlChanRepeater.Controls.Add(Me.pnlMixedMode)
        Me.pnlChanRepeater.Controls.Add(Me.pnlRepeaterAddress)
        Me.pnlChanRepeater.Location = New System.Drawing.Point(4, 263)
        Me.pnlChanRepeater.Name = "pnlChanRepeater"
        Me.pnlChanRepeater.Size = New System.Drawing.Size(570, 61)
        Me.pnlChanRepeater.TabIndex = 2
        Me.pnlTDMAMode.Controls.Add(Me.cmbTDMAMode)
        Me.pnlTDMAMode.Controls.Add(Me.lblTDMAMode)
        Me.pnlTDMAMode.Location = New System.Drawing.Point(155, 4)
        Me.pnlTDMAMode.Name = "pnlTDMAMode"
        Me.pnlTDMAMode.Size = New System.Drawing.Size(208, 29)
        Me.pnlTDMAMode.TabIndex = 601
        Me.cmbTDMAMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTDMAMode.FormattingEnabled = True
        Me.cmbTDMAMode.Items.AddRange(New Object() {"TDMA Off", "TDMA On"})
        Me.cmbTDMAMode.Location = New System.Drawing.Point(111, 3)
        Me.cmbTDMAMode.Name = "cmbTDMAMode"
        Me.cmbTDMAMode.Size = New System.Drawing.Size(94, 21)
        Me.cmbTDMAMode.TabIndex = 1
        Me.lblTDMAMode.AutoSize = True
        Me.lblTDMAMode.Location = New System.Drawing.Point(6, 7)
        Me.lblTDMAMode.Name = "lblTDMAMode"
        Me.lblTDMAMode.Size = New System.Drawing.Size(99, 13)
        Me.lblTDMAMode.TabIndex = 0
        Me.lblTDMAMode.Text = "TDMA Direct Mode"
        Me.cmbSlotSelection.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSlotSelection.FormattingEnabled = True
        Me.cmbSlotSelection.Items.AddRange(New Object() {"Slot 1", "Slot 2"})
        Me.cmbSlotSelection.Location = New System.Drawing.Point(40, 4)
        Me.cmbSlotSelection.Name = "cmbSlotSelection"
        Me.cmbSlotSelection.Size = New System.Drawing.Size(85, 21)
        Me.cmbSlotSelection.TabIndex = 599
        Me.lblSlotSelection.AutoSize = True
        Me.lblSlotSelection.BackColor = System.Drawing.SystemColors.Control
        Me.lblSlotSelection.Location = New System.Drawing.Point(9, 8)
        Me.lblSlotSelection.Name = "lblSlotSelection"
        Me.lblSlotSelection.Size = New System.Drawing.Size(25, 13)
        Me.lblSlotSelection.TabIndex = 591
        Me.lblSlotSelection.Text = "Slot"
        Me.pnlMixedMode.Controls.Add(Me.lblMixedChanTX_Mode)
        Me.pnlMixedMode.Controls.Add(Me.lblMixedChanHangTimeUOM)
        Me.pnlMixedMode.Controls.Add(Me.rbMixedChanTX_ModeAnalog)
        Me.pnlMixedMode.Controls.Add(Me.rtbMixedChanHangTime)
        Me.pnlMixedMode.Controls.Add(Me.rbMixedChanTX_ModeDMR)
        Me.pnlMixedMode.Controls.Add(Me.lblMixedChanHangTime)
        Me.pnlMixedMode.Location = New System.Drawing.Point(2, 36)
        Me.pnlMixedMode.Name = "pnlMixedMode"
        Me.pnlMixedMode.Size = New System.Drawing.Size(385, 23)
        Me.pnlMixedMode.TabIndex = 597
        Me.lblMixedChanTX_Mode.AutoSize = True
        Me.lblMixedChanTX_Mode.Location = New System.Drawing.Point(3, 6)
        Me.lblMixedChanTX_Mode.Name = "lblMixedChanTX_Mode"
        Me.lblMixedChanTX_Mode.Size = New System.Drawing.Size(82, 13)
        Me.lblMixedChanTX_Mode.TabIndex = 591
        Me.lblMixedChanTX_Mode.Text = "Mixed Mode TX"
        Me.lblMixedChanHangTimeUOM.AutoSize = True
        Me.lblMixedChanHangTimeUOM.BackColor = System.Drawing.SystemColors.Control
        Me.lblMixedChanHangTimeUOM.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMixedChanHangTimeUOM.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMixedChanHangTimeUOM.Location = New System.Drawing.Point(355, 6)
        Me.lblMixedChanHangTimeUOM.Name = "lblMixedChanHangTimeUOM"
        Me.lblMixedChanHangTimeUOM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMixedChanHangTimeUOM.Size = New System.Drawing.Size(29, 13)
        Me.lblMixedChanHangTimeUOM.TabIndex = 596
        Me.lblMixedChanHangTimeUOM.Text = "Sec."
        Me.rbMixedChanTX_ModeAnalog.AutoSize = True
        Me.rbMixedChanTX_ModeAnalog.Location = New System.Drawing.Point(149, 4)
        Me.rbMixedChanTX_ModeAnalog.Name = "rbMixedChanTX_ModeAnalog"
        Me.rbMixedChanTX_ModeAnalog.Size = New System.Drawing.Size(58, 17)
        Me.rbMixedChanTX_ModeAnalog.TabIndex = 593
        Me.rbMixedChanTX_ModeAnalog.Text = "Analog"
        Me.rbMixedChanTX_ModeAnalog.UseVisualStyleBackColor = True
        Me.rtbMixedChanHangTime.Location = New System.Drawing.Point(296, 3)
        Me.rtbMixedChanHangTime.MaxLength = 2
        Me.rtbMixedChanHangTime.Name = "rtbMixedChanHangTime"
        Me.rtbMixedChanHangTime.Size = New System.Drawing.Size(59, 18)
        Me.rtbMixedChanHangTime.TabIndex = 595
        Me.rtbMixedChanHangTime.Tag = "I|0|31|"
        Me.rtbMixedChanHangTime.Text = ""
        Me.rbMixedChanTX_ModeDMR.AutoSize = True
        Me.rbMixedChanTX_ModeDMR.Checked = True
        Me.rbMixedChanTX_ModeDMR.Location = New System.Drawing.Point(99, 4)
        Me.rbMixedChanTX_ModeDMR.Name = "rbMixedChanTX_ModeDMR"
        Me.rbMixedChanTX_ModeDMR.Size = New System.Drawing.Size(50, 17)
        Me.rbMixedChanTX_ModeDMR.TabIndex = 592
        Me.rbMixedChanTX_ModeDMR.TabStop = True
        Me.rbMixedChanTX_ModeDMR.Text = "DMR"
        Me.rbMixedChanTX_ModeDMR.UseVisualStyleBackColor = True
        Me.lblMixedChanHangTime.AutoSize = True
        Me.lblMixedChanHangTime.Location = New System.Drawing.Point(211, 6)
        Me.lblMixedChanHangTime.Name = "lblMixedChanHangTime"
        Me.lblMixedChanHangTime.Size = New System.Drawing.Size(83, 13)
        Me.lblMixedChanHangTime.TabIndex = 594
        Me.lblMixedChanHangTime.Text = "Mixed Hangtime"
        Me.pnlRepeaterAddress.Controls.Add(Me.rtbRepeaterAddress)
        Me.pnlRepeaterAddress.Controls.Add(Me.lblRepeaterAddress)
        Me.pnlRepeaterAddress.Location = New System.Drawing.Point(387, 4)
        Me.pnlRepeaterAddress.Name = "pnlRepeaterAddress"
        Me.pnlRepeaterAddress.Size = New System.Drawing.Size(180, 29)
        Me.pnlRepeaterAddress.TabIndex = 598
        Me.pnlRepeaterAddress.Visible = False
        Me.rtbRepeaterAddress.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rtbRepeaterAddress.Location = New System.Drawing.Point(99, 5)
        Me.rtbRepeaterAddress.MaxLength = 8
        Me.rtbRepeaterAddress.Name = "rtbRepeaterAddress"
        Me.rtbRepeaterAddress.Size = New System.Drawing.Size(77, 20)
        Me.rtbRepeaterAddress.TabIndex = 594
        Me.rtbRepeaterAddress.Tag = "I|0|16776415|"
        Me.rtbRepeaterAddress.Text = "12345678"
        Me.lblRepeaterAddress.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblRepeaterAddress.AutoSize = True
        Me.lblRepeaterAddress.BackColor = System.Drawing.SystemColors.Control
        Me.lblRepeaterAddress.Location = New System.Drawing.Point(1, 8)
        Me.lblRepeaterAddress.Name = "lblRepeaterAddress"
        Me.lblRepeaterAddress.Size = New System.Drawing.Size(92, 13)
        Me.lblRepeaterAddress.TabIndex = 593
        Me.lblRepeaterAddress.Text = "Repeater Address"
        Me.pnlChanTX_Freq.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlChanTX_Freq.Controls.Add(Me.pnlTXOptions)
        Me.pnlChanTX_Freq.Controls.Add(Me.rtbTxFreq)
        Me.pnlChanTX_Freq.Controls.Add(Me.lblTX_FreqUOM)
        Me.pnlChanTX_Freq.Controls.Add(Me.lblTX_Freq)
        Me.pnlChanTX_Freq.Controls.Add(Me.flpChanTX)
        Me.pnlChanTX_Freq.Controls.Add(Me.flpChanTX2)
        Me.pnlChanTX_Freq.Location = New System.Drawing.Point(0, 9)
        Me.pnlChanTX_Freq.Name = "pnlChanTX_Freq"
        Me.pnlChanTX_Freq.Size = New System.Drawing.Size(571, 100)
        Me.pnlChanTX_Freq.TabIndex = 1
        Me.pnlTXOptions.Controls.Add(Me.chkTxClearToTalkEna)
        Me.pnlTXOptions.Controls.Add(Me.chkTxInhibit)
        Me.pnlTXOptions.Location = New System.Drawing.Point(413, 8)
        Me.pnlTXOptions.Name = "pnlTXOptions"
        Me.pnlTXOptions.Size = New System.Drawing.Size(159, 51)
        Me.pnlTXOptions.TabIndex = 3
        Me.rtbTxFreq.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rtbTxFreq.Location = New System.Drawing.Point(89, 6)
        Me.rtbTxFreq.MaxLength = 10
        Me.rtbTxFreq.Name = "rtbTxFreq"
        Me.rtbTxFreq.Size = New System.Drawing.Size(112, 20)
        Me.rtbTxFreq.TabIndex = 0
        Me.rtbTxFreq.Text = ""
        Me.lblTX_FreqUOM.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTX_FreqUOM.AutoSize = True
        Me.lblTX_FreqUOM.BackColor = System.Drawing.SystemColors.Control
        Me.lblTX_FreqUOM.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTX_FreqUOM.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTX_FreqUOM.Location = New System.Drawing.Point(205, 9)
        Me.lblTX_FreqUOM.Name = "lblTX_FreqUOM"
        Me.lblTX_FreqUOM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTX_FreqUOM.Size = New System.Drawing.Size(29, 13)
        Me.lblTX_FreqUOM.TabIndex = 0
        Me.lblTX_FreqUOM.Text = "MHz"
        Me.lblTX_Freq.AutoSize = True
        Me.lblTX_Freq.BackColor = System.Drawing.SystemColors.Control
        Me.lblTX_Freq.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTX_Freq.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTX_Freq.Location = New System.Drawing.Point(7, 9)
        Me.lblTX_Freq.Name = "lblTX_Freq"
        Me.lblTX_Freq.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTX_Freq.Size = New System.Drawing.Size(74, 13)
        Me.lblTX_Freq.TabIndex = 26
        Me.lblTX_Freq.Text = "TX Frequency"
        Me.flpChanTX.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.flpChanTX.Controls.Add(Me.pnlChanAnalog_TX3)
        Me.flpChanTX.Controls.Add(Me.pnlChanDMR_TX2)
        Me.flpChanTX.Location = New System.Drawing.Point(3, 63)
        Me.flpChanTX.Name = "flpChanTX"
        Me.flpChanTX.Size = New System.Drawing.Size(563, 30)
        Me.flpChanTX.TabIndex = 2
        Me.pnlChanAnalog_TX3.Controls.Add(Me.cmdP1AnalogControls)
        Me.pnlChanAnalog_TX3.Controls.Add(Me.lblPTT_ANI)
        Me.pnlChanAnalog_TX3.Controls.Add(Me._OptANI_None)
        Me.pnlChanAnalog_TX3.Controls.Add(Me.OptANI_Selcall)
        Me.pnlChanAnalog_TX3.Controls.Add(Me.OptANI_DTMFEn)
        Me.pnlChanAnalog_TX3.Controls.Add(Me.rtbANI_IDCode)
        Me.pnlChanAnalog_TX3.Location = New System.Drawing.Point(3, 3)
        Me.pnlChanAnalog_TX3.Name = "pnlChanAnalog_TX3"
        Me.pnlChanAnalog_TX3.Size = New System.Drawing.Size(545, 26)
        Me.pnlChanAnalog_TX3.TabIndex = 65
        Me.cmdP1AnalogControls.Location = New System.Drawing.Point(419, 1)
        Me.cmdP1AnalogControls.Name = "cmdP1AnalogControls"
        Me.cmdP1AnalogControls.Size = New System.Drawing.Size(112, 23)
        Me.cmdP1AnalogControls.TabIndex = 11
        Me.cmdP1AnalogControls.Text = "P1 Contact List"
        Me.cmdP1AnalogControls.UseVisualStyleBackColor = True
        Me.lblPTT_ANI.AutoSize = True
        Me.lblPTT_ANI.Location = New System.Drawing.Point(3, 6)
        Me.lblPTT_ANI.Name = "lblPTT_ANI"
        Me.lblPTT_ANI.Size = New System.Drawing.Size(49, 13)
        Me.lblPTT_ANI.TabIndex = 5
        Me.lblPTT_ANI.Text = "PTT ANI"
        Me._OptANI_None.AutoSize = True
        Me._OptANI_None.BackColor = System.Drawing.SystemColors.Control
        Me._OptANI_None.Cursor = System.Windows.Forms.Cursors.Default
        Me._OptANI_None.ForeColor = System.Drawing.SystemColors.ControlText
        Me._OptANI_None.Location = New System.Drawing.Point(59, 4)
        Me._OptANI_None.Name = "_OptANI_None"
        Me._OptANI_None.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._OptANI_None.Size = New System.Drawing.Size(60, 17)
        Me._OptANI_None.TabIndex = 9
        Me._OptANI_None.TabStop = True
        Me._OptANI_None.Text = "No ANI"
        Me._OptANI_None.UseVisualStyleBackColor = False
        Me.OptANI_Selcall.AutoSize = True
        Me.OptANI_Selcall.BackColor = System.Drawing.SystemColors.Control
        Me.OptANI_Selcall.Cursor = System.Windows.Forms.Cursors.Default
        Me.OptANI_Selcall.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OptANI_Selcall.Location = New System.Drawing.Point(232, 4)
        Me.OptANI_Selcall.Name = "OptANI_Selcall"
        Me.OptANI_Selcall.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OptANI_Selcall.Size = New System.Drawing.Size(98, 17)
        Me.OptANI_Selcall.TabIndex = 2
        Me.OptANI_Selcall.TabStop = True
        Me.OptANI_Selcall.Text = "Selcall ID Code"
        Me.OptANI_Selcall.UseVisualStyleBackColor = False
        Me.OptANI_DTMFEn.AutoSize = True
        Me.OptANI_DTMFEn.BackColor = System.Drawing.SystemColors.Control
        Me.OptANI_DTMFEn.Cursor = System.Windows.Forms.Cursors.Default
        Me.OptANI_DTMFEn.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OptANI_DTMFEn.Location = New System.Drawing.Point(123, 4)
        Me.OptANI_DTMFEn.Name = "OptANI_DTMFEn"
        Me.OptANI_DTMFEn.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OptANI_DTMFEn.Size = New System.Drawing.Size(106, 17)
        Me.OptANI_DTMFEn.TabIndex = 0
        Me.OptANI_DTMFEn.TabStop = True
        Me.OptANI_DTMFEn.Text = "DTMF ANI String"
        Me.OptANI_DTMFEn.UseVisualStyleBackColor = False
        Me.rtbANI_IDCode.Location = New System.Drawing.Point(327, 3)
        Me.rtbANI_IDCode.MaxLength = 9
        Me.rtbANI_IDCode.Name = "rtbANI_IDCode"
        Me.rtbANI_IDCode.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtbANI_IDCode.Size = New System.Drawing.Size(80, 20)
        Me.rtbANI_IDCode.TabIndex = 10
        Me.rtbANI_IDCode.Text = ""
        Me.pnlChanDMR_TX2.Controls.Add(Me.cmdDMR_TX_Contacts)
        Me.pnlChanDMR_TX2.Controls.Add(Me.lblDMR_TX_Prim_Contact)
        Me.pnlChanDMR_TX2.Controls.Add(Me.cmbDMR_TX_Prim_Contact)
        Me.pnlChanDMR_TX2.Location = New System.Drawing.Point(3, 35)
        Me.pnlChanDMR_TX2.Name = "pnlChanDMR_TX2"
        Me.pnlChanDMR_TX2.Size = New System.Drawing.Size(539, 28)
        Me.pnlChanDMR_TX2.TabIndex = 0
    End Sub
#End Region
End Class
