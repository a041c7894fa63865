Partial Class frmMain
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart12()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))

        rtbLowPwrBal.Location = New Point(232, 156)
        rtbLowPwrBal.MaxLength = 4
        rtbLowPwrBal.Name = "rtbLowPwrBal"
        rtbLowPwrBal.ScrollBars = RichTextBoxScrollBars.None
        rtbLowPwrBal.Size = New Size(33, 20)
        rtbLowPwrBal.TabIndex = 10002
        rtbLowPwrBal.Tag = ""
        rtbLowPwrBal.Text = "34"
        pnlFreq.Controls.Add(lblFreq)
        pnlFreq.Controls.Add(pnlFreq2)
        pnlFreq.Location = New Point(3, 1508)
        pnlFreq.Name = "pnlFreq"
        pnlFreq.Size = New Size(657, 369)
        pnlFreq.TabIndex = 10006
        lblFreq.AutoSize = True
        lblFreq.Location = New Point(16, -2)
        lblFreq.Name = "lblFreq"
        lblFreq.Size = New Size(57, 13)
        lblFreq.TabIndex = 10007
        lblFreq.Text = "Frequency"
        pnlFreq2.BorderStyle = BorderStyle.FixedSingle
        pnlFreq2.Controls.Add(rtbFreqHlp)
        pnlFreq2.Controls.Add(tlpFrequency)
        pnlFreq2.Location = New Point(3, 5)
        pnlFreq2.Name = "pnlFreq2"
        pnlFreq2.Size = New Size(654, 361)
        pnlFreq2.TabIndex = 0
        rtbFreqHlp.BackColor = System.Drawing.Color.White
        rtbFreqHlp.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        rtbFreqHlp.Location = New Point(277, 6)
        rtbFreqHlp.Name = "rtbFreqHlp"
        rtbFreqHlp.ReadOnly = True
        rtbFreqHlp.Size = New Size(372, 350)
        rtbFreqHlp.TabIndex = 1
        rtbFreqHlp.TabStop = False
        rtbFreqHlp.Text = resources.GetString("rtbFreqHlp.Text")
        tlpFrequency.ColumnCount = 3
        tlpFrequency.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 33.33333!))
        tlpFrequency.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 33.33333!))
        tlpFrequency.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 33.33333!))
        tlpFrequency.Controls.Add(cmdFreqCancel, 2, 8)
        tlpFrequency.Controls.Add(hsbFreqAdjust, 0, 7)
        tlpFrequency.Controls.Add(cmdFreqTune, 0, 8)
        tlpFrequency.Controls.Add(rbDigFreqAdj, 0, 1)
        tlpFrequency.Controls.Add(cmdFreqSave, 1, 8)
        tlpFrequency.Controls.Add(rbAnalogFreq, 0, 0)
        tlpFrequency.Controls.Add(rtbDigFreqAdj, 2, 1)
        tlpFrequency.Controls.Add(rtbFreqAdj, 2, 0)
        tlpFrequency.Location = New Point(3, 17)
        tlpFrequency.Name = "tlpFrequency"
        tlpFrequency.RowCount = 9
        tlpFrequency.RowStyles.Add(New RowStyle(SizeType.Percent, 11.11111!))
        tlpFrequency.RowStyles.Add(New RowStyle(SizeType.Percent, 11.11111!))
        tlpFrequency.RowStyles.Add(New RowStyle(SizeType.Percent, 11.11111!))
        tlpFrequency.RowStyles.Add(New RowStyle(SizeType.Percent, 11.11111!))
        tlpFrequency.RowStyles.Add(New RowStyle(SizeType.Percent, 11.11111!))
        tlpFrequency.RowStyles.Add(New RowStyle(SizeType.Percent, 11.11111!))
        tlpFrequency.RowStyles.Add(New RowStyle(SizeType.Percent, 11.11111!))
        tlpFrequency.RowStyles.Add(New RowStyle(SizeType.Percent, 11.11111!))
        tlpFrequency.RowStyles.Add(New RowStyle(SizeType.Percent, 11.11111!))
        tlpFrequency.Size = New Size(268, 339)
        tlpFrequency.TabIndex = 0
        tlpFrequency.TabStop = True
        cmdFreqCancel.Anchor = AnchorStyles.Left
        cmdFreqCancel.BackColor = System.Drawing.SystemColors.Control
        cmdFreqCancel.Cursor = Cursors.Default
        cmdFreqCancel.Enabled = False
        cmdFreqCancel.ForeColor = System.Drawing.SystemColors.ControlText
        cmdFreqCancel.Location = New Point(181, 305)
        cmdFreqCancel.Name = "cmdFreqCancel"
        cmdFreqCancel.RightToLeft = RightToLeft.No
        cmdFreqCancel.Size = New Size(65, 25)
        cmdFreqCancel.TabIndex = 8
        cmdFreqCancel.Text = "&Cancel"
        cmdFreqCancel.UseVisualStyleBackColor = False
        hsbFreqAdjust.Anchor = AnchorStyles.None
        tlpFrequency.SetColumnSpan(hsbFreqAdjust, 3)
        hsbFreqAdjust.Cursor = Cursors.Default
        hsbFreqAdjust.Enabled = False
        hsbFreqAdjust.Location = New Point(9, 267)
        hsbFreqAdjust.Maximum = 9
        hsbFreqAdjust.Minimum = -255
        hsbFreqAdjust.Name = "hsbFreqAdjust"
        hsbFreqAdjust.Size = New Size(250, 20)
        hsbFreqAdjust.TabIndex = 10
        hsbFreqAdjust.TabStop = True
        cmdFreqTune.Anchor = AnchorStyles.Right
        cmdFreqTune.BackColor = System.Drawing.SystemColors.Control
        cmdFreqTune.Cursor = Cursors.Default
        cmdFreqTune.ForeColor = System.Drawing.SystemColors.ControlText
        cmdFreqTune.Location = New Point(21, 305)
        cmdFreqTune.Name = "cmdFreqTune"
        cmdFreqTune.RightToLeft = RightToLeft.No
        cmdFreqTune.Size = New Size(65, 25)
        cmdFreqTune.TabIndex = 4
        cmdFreqTune.Text = "&Tune"
        cmdFreqTune.UseVisualStyleBackColor = False
        rbDigFreqAdj.Anchor = AnchorStyles.Left
        rbDigFreqAdj.AutoSize = True
        rbDigFreqAdj.BackColor = System.Drawing.SystemColors.Control
        tlpFrequency.SetColumnSpan(rbDigFreqAdj, 2)
        rbDigFreqAdj.Cursor = Cursors.Default
        rbDigFreqAdj.ForeColor = System.Drawing.SystemColors.ControlText
        rbDigFreqAdj.Location = New Point(3, 47)
        rbDigFreqAdj.Name = "rbDigFreqAdj"
        rbDigFreqAdj.RightToLeft = RightToLeft.No
        rbDigFreqAdj.Size = New Size(162, 17)
        rbDigFreqAdj.TabIndex = 1
        rbDigFreqAdj.TabStop = True
        rbDigFreqAdj.Text = "Digital Frequency Adjustment"
        rbDigFreqAdj.UseVisualStyleBackColor = False
        rbDigFreqAdj.Visible = False
        cmdFreqSave.Anchor = AnchorStyles.None
        cmdFreqSave.BackColor = System.Drawing.SystemColors.Control
        cmdFreqSave.Cursor = Cursors.Default
        cmdFreqSave.Enabled = False
        cmdFreqSave.ForeColor = System.Drawing.SystemColors.ControlText
        cmdFreqSave.Location = New Point(101, 305)
        cmdFreqSave.Name = "cmdFreqSave"
        cmdFreqSave.RightToLeft = RightToLeft.No
        cmdFreqSave.Size = New Size(65, 25)
        cmdFreqSave.TabIndex = 6
        cmdFreqSave.Text = "&Save"
        cmdFreqSave.UseVisualStyleBackColor = False
        rbAnalogFreq.Anchor = AnchorStyles.Left
        rbAnalogFreq.AutoSize = True
        rbAnalogFreq.BackColor = System.Drawing.SystemColors.Control
        rbAnalogFreq.Checked = True
        tlpFrequency.SetColumnSpan(rbAnalogFreq, 2)
        rbAnalogFreq.Cursor = Cursors.Default
        rbAnalogFreq.ForeColor = System.Drawing.SystemColors.ControlText
        rbAnalogFreq.Location = New Point(3, 10)
        rbAnalogFreq.Name = "rbAnalogFreq"
        rbAnalogFreq.RightToLeft = RightToLeft.No
        rbAnalogFreq.Size = New Size(130, 17)
        rbAnalogFreq.TabIndex = 0
        rbAnalogFreq.TabStop = True
        rbAnalogFreq.Text = "Frequency Adjustment"
        rbAnalogFreq.UseVisualStyleBackColor = False
        rtbDigFreqAdj.Anchor = AnchorStyles.Right
        rtbDigFreqAdj.Enabled = False
        rtbDigFreqAdj.Location = New Point(232, 45)
        rtbDigFreqAdj.MaxLength = 4
        rtbDigFreqAdj.Name = "rtbDigFreqAdj"
        rtbDigFreqAdj.ScrollBars = RichTextBoxScrollBars.None
        rtbDigFreqAdj.Size = New Size(33, 20)
        rtbDigFreqAdj.TabIndex = 10003
        rtbDigFreqAdj.Tag = "I|0|255|"
        rtbDigFreqAdj.Text = "35"
        rtbDigFreqAdj.Visible = False
        rtbFreqAdj.Anchor = AnchorStyles.Right
        rtbFreqAdj.Enabled = False
        rtbFreqAdj.Location = New Point(232, 8)
        rtbFreqAdj.MaxLength = 4
        rtbFreqAdj.Name = "rtbFreqAdj"
        rtbFreqAdj.ScrollBars = RichTextBoxScrollBars.None
        rtbFreqAdj.Size = New Size(33, 20)
        rtbFreqAdj.TabIndex = 10001
        rtbFreqAdj.Tag = "I|0|255|"
        rtbFreqAdj.Text = "35"
        pnlTone.Controls.Add(lblTone)
        pnlTone.Controls.Add(pnlTone2)
        pnlTone.Enabled = False
        pnlTone.Location = New Point(3, 1883)
        pnlTone.Name = "pnlTone"
        pnlTone.Size = New Size(657, 369)
        pnlTone.TabIndex = 10008
        lblTone.AutoSize = True
        lblTone.Location = New Point(16, -2)
        lblTone.Name = "lblTone"
        lblTone.Size = New Size(80, 13)
        lblTone.TabIndex = 0
        lblTone.Text = "Tone Deviation"
        pnlTone2.BorderStyle = BorderStyle.FixedSingle
        pnlTone2.Controls.Add(rtbQCDevHlp)
        pnlTone2.Controls.Add(tlpTone)
        pnlTone2.Location = New Point(3, 5)
        pnlTone2.Name = "pnlTone2"
        pnlTone2.Size = New Size(654, 361)
        pnlTone2.TabIndex = 0
        rtbQCDevHlp.BackColor = System.Drawing.Color.White
        rtbQCDevHlp.Location = New Point(277, 6)
        rtbQCDevHlp.Name = "rtbQCDevHlp"
        rtbQCDevHlp.ReadOnly = True
        rtbQCDevHlp.Size = New Size(372, 350)
        rtbQCDevHlp.TabIndex = 1
        rtbQCDevHlp.Text = resources.GetString("rtbQCDevHlp.Text")
        tlpTone.ColumnCount = 3
        tlpTone.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 33.33333!))
        tlpTone.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 33.33333!))
        tlpTone.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 33.33333!))
        tlpTone.Controls.Add(_hsbAdjust_3, 0, 7)
        tlpTone.Controls.Add(cmdCancel_3, 2, 8)
        tlpTone.Controls.Add(_cmdSave_3, 1, 8)
        tlpTone.Controls.Add(_cmdTune_3, 0, 8)
        tlpTone.Controls.Add(_OptSelect_4, 0, 2)
        tlpTone.Controls.Add(rtbQCDevWB, 2, 2)
        tlpTone.Location = New Point(3, 17)
        tlpTone.Name = "tlpTone"
        tlpTone.RowCount = 9
        tlpTone.RowStyles.Add(New RowStyle(SizeType.Percent, 11.11111!))
        tlpTone.RowStyles.Add(New RowStyle(SizeType.Percent, 11.11111!))
        tlpTone.RowStyles.Add(New RowStyle(SizeType.Percent, 11.11111!))
        tlpTone.RowStyles.Add(New RowStyle(SizeType.Percent, 11.11111!))
        tlpTone.RowStyles.Add(New RowStyle(SizeType.Percent, 11.11111!))
        tlpTone.RowStyles.Add(New RowStyle(SizeType.Percent, 11.11111!))
        tlpTone.RowStyles.Add(New RowStyle(SizeType.Percent, 11.11111!))
        tlpTone.RowStyles.Add(New RowStyle(SizeType.Percent, 11.11111!))
        tlpTone.RowStyles.Add(New RowStyle(SizeType.Percent, 11.11111!))
        tlpTone.Size = New Size(268, 339)
        tlpTone.TabIndex = 0
        tlpTone.TabStop = True
        _hsbAdjust_3.Anchor = AnchorStyles.None
        tlpTone.SetColumnSpan(_hsbAdjust_3, 3)
        _hsbAdjust_3.Cursor = Cursors.Default
        _hsbAdjust_3.Enabled = False
        _hsbAdjust_3.Location = New Point(9, 267)
        _hsbAdjust_3.Maximum = 72
        _hsbAdjust_3.Name = "_hsbAdjust_3"
        _hsbAdjust_3.Size = New Size(250, 20)
        _hsbAdjust_3.TabIndex = 3
        _hsbAdjust_3.TabStop = True
        cmdCancel_3.Anchor = AnchorStyles.Left
        cmdCancel_3.BackColor = System.Drawing.SystemColors.Control
        cmdCancel_3.Cursor = Cursors.Default
        cmdCancel_3.Enabled = False
        cmdCancel_3.ForeColor = System.Drawing.SystemColors.ControlText
        cmdCancel_3.Location = New Point(181, 305)
        cmdCancel_3.Name = "cmdCancel_3"
        cmdCancel_3.RightToLeft = RightToLeft.No
        cmdCancel_3.Size = New Size(65, 25)
        cmdCancel_3.TabIndex = 5
        cmdCancel_3.Text = "&Cancel"
        cmdCancel_3.UseVisualStyleBackColor = False
        _cmdSave_3.Anchor = AnchorStyles.None
        _cmdSave_3.BackColor = System.Drawing.SystemColors.Control
        _cmdSave_3.Cursor = Cursors.Default
        _cmdSave_3.Enabled = False
        _cmdSave_3.ForeColor = System.Drawing.SystemColors.ControlText
        _cmdSave_3.Location = New Point(101, 305)
        _cmdSave_3.Name = "_cmdSave_3"
        _cmdSave_3.RightToLeft = RightToLeft.No
        _cmdSave_3.Size = New Size(65, 25)
        _cmdSave_3.TabIndex = 4
        _cmdSave_3.Text = "&Save"
        _cmdSave_3.UseVisualStyleBackColor = False
        _cmdTune_3.Anchor = AnchorStyles.Right
        _cmdTune_3.BackColor = System.Drawing.SystemColors.Control
        _cmdTune_3.Cursor = Cursors.Default
        _cmdTune_3.ForeColor = System.Drawing.SystemColors.ControlText
        _cmdTune_3.Location = New Point(21, 305)
        _cmdTune_3.Name = "_cmdTune_3"
        _cmdTune_3.RightToLeft = RightToLeft.No
        _cmdTune_3.Size = New Size(65, 25)
        _cmdTune_3.TabIndex = 2
        _cmdTune_3.Text = "&Tune"
        _cmdTune_3.UseVisualStyleBackColor = False
        _OptSelect_4.Anchor = AnchorStyles.Left
        _OptSelect_4.AutoSize = True
        _OptSelect_4.BackColor = System.Drawing.SystemColors.Control
        tlpTone.SetColumnSpan(_OptSelect_4, 2)
        _OptSelect_4.Cursor = Cursors.Default
        _OptSelect_4.ForeColor = System.Drawing.SystemColors.ControlText
        _OptSelect_4.Location = New Point(3, 84)
        _OptSelect_4.Name = "_OptSelect_4"
        _OptSelect_4.RightToLeft = RightToLeft.No
        _OptSelect_4.Size = New Size(95, 17)
        _OptSelect_4.TabIndex = 0
        _OptSelect_4.Text = "Wideband, QC"
        _OptSelect_4.UseVisualStyleBackColor = False
        _OptSelect_4.Visible = False
        rtbQCDevWB.Anchor = AnchorStyles.Right
        rtbQCDevWB.Enabled = False
        rtbQCDevWB.Location = New Point(232, 82)
        rtbQCDevWB.MaxLength = 4
        rtbQCDevWB.Name = "rtbQCDevWB"
        rtbQCDevWB.ScrollBars = RichTextBoxScrollBars.None
        rtbQCDevWB.Size = New Size(33, 20)
        rtbQCDevWB.TabIndex = 10002
        rtbQCDevWB.Tag = "I|0|255|"
        rtbQCDevWB.Text = "34"
        rtbQCDevWB.Visible = False
        SerialPort1.ReadBufferSize = 15000
        AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        AutoScaleMode = AutoScaleMode.Font
        ClientSize = New Size(800, 490)
        Me.Controls.Add(lblComStatus)
        Me.Controls.Add(MainMenu1)
        Me.Controls.Add(flpMain)
        FormBorderStyle = FormBorderStyle.FixedSingle
        Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        KeyPreview = True
        MaximizeBox = False
        MinimizeBox = False
        Name = "frmMain"
        StartPosition = FormStartPosition.CenterScreen
        Text = " "
        MainMenu1.ResumeLayout(False)
        MainMenu1.PerformLayout()
        TabControl_Main.ResumeLayout(False)
        tpChannel.ResumeLayout(False)
        CType(Me.dgvChSelect, System.ComponentModel.ISupportInitialize).EndInit()
        FlowLayoutPanel1.ResumeLayout(False)
        pnlFrequency.ResumeLayout(False)
        pnlChanFreqTable.ResumeLayout(False)
        pnlChanFreqTable.PerformLayout()
        flptlpChan.ResumeLayout(False)
        pnlTX_RX_Freq.ResumeLayout(False)
        pnlTX_RX_Freq.PerformLayout()
        pnlChanRepeater.ResumeLayout(False)
        pnlChanRepeater.PerformLayout()
        pnlTDMAMode.ResumeLayout(False)
        pnlTDMAMode.PerformLayout()
        pnlMixedMode.ResumeLayout(False)
        pnlMixedMode.PerformLayout()
        pnlRepeaterAddress.ResumeLayout(False)
        pnlRepeaterAddress.PerformLayout()
        pnlChanTX_Freq.ResumeLayout(False)
        pnlChanTX_Freq.PerformLayout()
        pnlTXOptions.ResumeLayout(False)
        pnlTXOptions.PerformLayout()
        flpChanTX.ResumeLayout(False)
        pnlChanAnalog_TX3.ResumeLayout(False)
        pnlChanAnalog_TX3.PerformLayout()
        pnlChanDMR_TX2.ResumeLayout(False)
        pnlChanDMR_TX2.PerformLayout()
        flpChanTX2.ResumeLayout(False)
        pnlChanDMR_TX.ResumeLayout(False)
        pnlChanDMR_TX.PerformLayout()
        pnlChanAnalog_TX.ResumeLayout(False)
        pnlChanAnalog_TX.PerformLayout()
        pnlChanReceiveFreq.ResumeLayout(False)
        pnlChanReceiveFreq.PerformLayout()
        pnlRXoptions.ResumeLayout(False)
        pnlRXoptions.PerformLayout()
        flpChanRX.ResumeLayout(False)
        pnlChanDMR_RX.ResumeLayout(False)
        pnlChanDMR_RX.PerformLayout()
        pnlChanAnalog_RX.ResumeLayout(False)
        pnlChanAnalog_RX.PerformLayout()
        pnlPagingDecode.ResumeLayout(False)
        pnlPagingDecode.PerformLayout()
        pnlPagingOpt.ResumeLayout(False)
        pnlPagingOpt.PerformLayout()
        pnlDTMFDecode1.ResumeLayout(False)
        pnlDTMFDecode1.PerformLayout()
        pnlDTMFDecode2.ResumeLayout(False)
        pnlDTMFDecode2.PerformLayout()
        pnl2ToneDecode1.ResumeLayout(False)
        pnl2ToneDecode1.PerformLayout()
        pnl2ToneDecode2.ResumeLayout(False)
        pnl2ToneDecode2.PerformLayout()
        pnlPrimaryTones.ResumeLayout(False)
        pnlPrimaryTones.PerformLayout()
        pnP1AnalogControlsList.ResumeLayout(False)
        pnP1AnalogControlsList.PerformLayout()
        TableLayoutPanel5.ResumeLayout(False)
        TableLayoutPanel5.PerformLayout()
        pnlDMR_TX_ContactList.ResumeLayout(False)
        pnlDMR_TX_ContactList.PerformLayout()
        tlpDMR_P1ContactList.ResumeLayout(False)
        pnlDMR_P1Contact_48.ResumeLayout(False)
        pnlDMR_P1Contact_48.PerformLayout()
        pnlDMR_P1Contact_46.ResumeLayout(False)
        pnlDMR_P1Contact_46.PerformLayout()
        pnlDMR_P1Contact_47.ResumeLayout(False)
        pnlDMR_P1Contact_47.PerformLayout()
        pnlDMR_P1Contact_44.ResumeLayout(False)
        pnlDMR_P1Contact_44.PerformLayout()
        pnlDMR_P1Contact_45.ResumeLayout(False)
        pnlDMR_P1Contact_45.PerformLayout()
        pnlDMR_P1Contact_42.ResumeLayout(False)
        pnlDMR_P1Contact_42.PerformLayout()
        pnlDMR_P1Contact_43.ResumeLayout(False)
        pnlDMR_P1Contact_43.PerformLayout()
        pnlDMR_P1Contact_29.ResumeLayout(False)
        pnlDMR_P1Contact_29.PerformLayout()
        pnlDMR_P1Contact_41.ResumeLayout(False)
        pnlDMR_P1Contact_41.PerformLayout()
        pnlDMR_P1Contact_24.ResumeLayout(False)
        pnlDMR_P1Contact_24.PerformLayout()
        pnlDMR_P1Contact_40.ResumeLayout(False)
        pnlDMR_P1Contact_40.PerformLayout()
        pnlDMR_P1Contact_28.ResumeLayout(False)
        pnlDMR_P1Contact_28.PerformLayout()
        pnlDMR_P1Contact_39.ResumeLayout(False)
        pnlDMR_P1Contact_39.PerformLayout()
        pnlDMR_P1Contact_18.ResumeLayout(False)
        pnlDMR_P1Contact_18.PerformLayout()
        pnlDMR_P1Contact_38.ResumeLayout(False)
        pnlDMR_P1Contact_38.PerformLayout()
        pnlDMR_P1Contact_30.ResumeLayout(False)
        pnlDMR_P1Contact_30.PerformLayout()
        pnlDMR_P1Contact_37.ResumeLayout(False)
        pnlDMR_P1Contact_37.PerformLayout()
        pnlDMR_P1Contact_27.ResumeLayout(False)
        pnlDMR_P1Contact_27.PerformLayout()
        pnlDMR_P1Contact_36.ResumeLayout(False)
        pnlDMR_P1Contact_36.PerformLayout()
        pnlDMR_P1Contact_16.ResumeLayout(False)
        pnlDMR_P1Contact_16.PerformLayout()
        pnlDMR_P1Contact_35.ResumeLayout(False)
        pnlDMR_P1Contact_35.PerformLayout()
        pnlDMR_P1Contact_33.ResumeLayout(False)
        pnlDMR_P1Contact_33.PerformLayout()
        pnlDMR_P1Contact_34.ResumeLayout(False)
        pnlDMR_P1Contact_34.PerformLayout()
        pnlDMR_P1Contact_26.ResumeLayout(False)
        pnlDMR_P1Contact_26.PerformLayout()
        pnlDMR_P1Contact_23.ResumeLayout(False)
        pnlDMR_P1Contact_23.PerformLayout()
        pnlDMR_P1Contact_32.ResumeLayout(False)
        pnlDMR_P1Contact_32.PerformLayout()
        pnlDMR_P1Contact_17.ResumeLayout(False)
        pnlDMR_P1Contact_17.PerformLayout()
        pnlDMR_P1Contact_25.ResumeLayout(False)
        pnlDMR_P1Contact_25.PerformLayout()
        pnlDMR_P1Contact_31.ResumeLayout(False)
        pnlDMR_P1Contact_31.PerformLayout()
        pnlDMR_P1Contact_22.ResumeLayout(False)
        pnlDMR_P1Contact_22.PerformLayout()
        pnlDMR_P1Contact_10.ResumeLayout(False)
        pnlDMR_P1Contact_10.PerformLayout()
        pnlDMR_P1Contact_21.ResumeLayout(False)
        pnlDMR_P1Contact_21.PerformLayout()
        pnlDMR_P1Contact_19.ResumeLayout(False)
        pnlDMR_P1Contact_19.PerformLayout()
        pnlDMR_P1Contact_20.ResumeLayout(False)
        pnlDMR_P1Contact_20.PerformLayout()
        pnlDMR_P1Contact_15.ResumeLayout(False)
        pnlDMR_P1Contact_15.PerformLayout()
        pnlDMR_P1Contact_14.ResumeLayout(False)
        pnlDMR_P1Contact_14.PerformLayout()
        pnlDMR_P1Contact_9.ResumeLayout(False)
        pnlDMR_P1Contact_9.PerformLayout()
        pnlDMR_P1Contact_12.ResumeLayout(False)
        pnlDMR_P1Contact_12.PerformLayout()
        pnlDMR_P1Contact_8.ResumeLayout(False)
        pnlDMR_P1Contact_8.PerformLayout()
        pnlDMR_P1Contact_7.ResumeLayout(False)
        pnlDMR_P1Contact_7.PerformLayout()
        pnlDMR_P1Contact_13.ResumeLayout(False)
        pnlDMR_P1Contact_13.PerformLayout()
        pnlDMR_P1Contact_6.ResumeLayout(False)
        pnlDMR_P1Contact_6.PerformLayout()
        pnlDMR_P1Contact_11.ResumeLayout(False)
        pnlDMR_P1Contact_11.PerformLayout()
        pnlDMR_P1Contact_5.ResumeLayout(False)
        pnlDMR_P1Contact_5.PerformLayout()
        pnlDMR_P1Contact_4.ResumeLayout(False)
        pnlDMR_P1Contact_4.PerformLayout()
        pnlDMR_P1Contact_2.ResumeLayout(False)
        pnlDMR_P1Contact_2.PerformLayout()
        pnlDMR_P1Contact_3.ResumeLayout(False)
        pnlDMR_P1Contact_3.PerformLayout()
        pnlDMR_P1Contact_1.ResumeLayout(False)
        pnlDMR_P1Contact_1.PerformLayout()
        tpRadio.ResumeLayout(False)
        flpRadioInfo.ResumeLayout(False)
        pnlRadioConfig.ResumeLayout(False)
        pnlRadioConfig.PerformLayout()
        tlpRadioIDConfig.ResumeLayout(False)
        tlpRadioIDConfig.PerformLayout()
        tlpRadioFreqInfo.ResumeLayout(False)
        tlpRadioFreqInfo.PerformLayout()
        tlpRadioProgData.ResumeLayout(False)
        tlpRadioProgData.PerformLayout()
        pnlRadioOperation.ResumeLayout(False)
        pnlRadioOperation.PerformLayout()
        TableLayoutPanel4.ResumeLayout(False)
        TableLayoutPanel4.PerformLayout()
        Panel4.ResumeLayout(False)
        Panel4.PerformLayout()
        tlpPersonality.ResumeLayout(False)
        tlpPersonality.PerformLayout()
        pnlP2Button.ResumeLayout(False)
        pnlP2Button.PerformLayout()
        pnlWeather.ResumeLayout(False)
        pnlWeather.PerformLayout()
        pnlDoorCom.ResumeLayout(False)
        pnlDoorCom.PerformLayout()
        Panel3.ResumeLayout(False)
        Panel3.PerformLayout()
        pnlCallToneType.ResumeLayout(False)
        pnlCallToneType.PerformLayout()
        pnlSelcall.ResumeLayout(False)
        pnlSelcall.PerformLayout()
        TableLayoutPanel3.ResumeLayout(False)
        TableLayoutPanel3.PerformLayout()
        TableLayoutPanel1.ResumeLayout(False)
        TableLayoutPanel1.PerformLayout()
        tpDMRContacts.ResumeLayout(False)
        CType(Me.dgvDMRContacts, System.ComponentModel.ISupportInitialize).EndInit()
        pnlEditDMRContacts.ResumeLayout(False)
        pnlEditDMRContacts.PerformLayout()
        tlpEditDMRContacts.ResumeLayout(False)
        tlpEditDMRContacts.PerformLayout()
        tpAnalogContacts.ResumeLayout(False)
        CType(Me.dgvAnalogControl, System.ComponentModel.ISupportInitialize).EndInit()
        pnlEditAnalogCntl.ResumeLayout(False)
        pnlEditAnalogCntl.PerformLayout()
        tlpCust2Tone.ResumeLayout(False)
        tlpCust2Tone.PerformLayout()
        tlpEditAnalogControl.ResumeLayout(False)
        tlpEditAnalogControl.PerformLayout()
        tpScan.ResumeLayout(False)
        tlpPriorityScan.ResumeLayout(False)
        tlpPriorityScan.PerformLayout()
        tlpScanOptions.ResumeLayout(False)
        tlpScanOptions.PerformLayout()
        tlpScanChannels.ResumeLayout(False)
        tlpScanChannels.PerformLayout()
        tpDebug.ResumeLayout(False)
        tpDebug.PerformLayout()
        GroupBox1.ResumeLayout(False)
        GroupBox1.PerformLayout()
        gbDebugPCBSerialNumb.ResumeLayout(False)
        gbDebugPCBSerialNumb.PerformLayout()
        gbDebugCaseSerialNumb.ResumeLayout(False)
        gbDebugCaseSerialNumb.PerformLayout()
        pnlType.ResumeLayout(False)
        pnlType.PerformLayout()
        flpMain.ResumeLayout(False)
        pnlMain.ResumeLayout(False)
        pnlMain2.ResumeLayout(False)
        pnlStatus.ResumeLayout(False)
        Panel1.ResumeLayout(False)
        Panel1.PerformLayout()
        pnlTune.ResumeLayout(False)
        pnlTune.PerformLayout()
        flpSelect.ResumeLayout(False)
        tlplSelect.ResumeLayout(False)
        flpAlign.ResumeLayout(False)
        pnlDev.ResumeLayout(False)
        pnlDev.PerformLayout()
        pnlDev2.ResumeLayout(False)
        tlpVoice.ResumeLayout(False)
        tlpVoice.PerformLayout()
        pnl2Tone.ResumeLayout(False)
        pnl2Tone.PerformLayout()
        pnl2Tone2.ResumeLayout(False)
        tlpDTMF.ResumeLayout(False)
        tlpDTMF.PerformLayout()
        pnlMisc.ResumeLayout(False)
        pnlMisc.PerformLayout()
        pnlMisc2.ResumeLayout(False)
        tlpMisc.ResumeLayout(False)
        tlpMisc.PerformLayout()
        pnlPower.ResumeLayout(False)
        pnlPower.PerformLayout()
        pnlPower2.ResumeLayout(False)
        tlpPower.ResumeLayout(False)
        tlpPower.PerformLayout()
        pnlFreq.ResumeLayout(False)
        pnlFreq.PerformLayout()
        pnlFreq2.ResumeLayout(False)
        tlpFrequency.ResumeLayout(False)
        tlpFrequency.PerformLayout()
        pnlTone.ResumeLayout(False)
        pnlTone.PerformLayout()
        pnlTone2.ResumeLayout(False)
        tlpTone.ResumeLayout(False)
        tlpTone.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region 

End Class
