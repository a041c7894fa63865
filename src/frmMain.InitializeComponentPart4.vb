Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
		lblUnitCall.Location = New System.Drawing.Point(7, 14)
		lblUnitCall.Name = "lblUnitCall"
		lblUnitCall.Size = New System.Drawing.Size(46, 13)
		lblUnitCall.TabIndex = 60
		lblUnitCall.Text = "Unit Call"
		rtbGrpCall.AccessibleName = "Group Call"
		rtbGrpCall.Location = New System.Drawing.Point(97, 37)
		rtbGrpCall.MaxLength = 9
		rtbGrpCall.Name = "rtbGrpCall"
		rtbGrpCall.Size = New System.Drawing.Size(70, 20)
		rtbGrpCall.TabIndex = 1
		rtbGrpCall.Tag = ""
		rtbGrpCall.Text = ""
		pnl2ToneDecode1.Controls.Add(lbl2ToneDecode2)
		pnl2ToneDecode1.Controls.Add(pnl2ToneDecode2)
		pnl2ToneDecode1.Location = New System.Drawing.Point(18, 55)
		pnl2ToneDecode1.Name = "pnl2ToneDecode1"
		pnl2ToneDecode1.Size = New System.Drawing.Size(344, 120)
		pnl2ToneDecode1.TabIndex = 516
		lbl2ToneDecode2.AutoSize = True
		lbl2ToneDecode2.Location = New System.Drawing.Point(16, 0)
		lbl2ToneDecode2.Name = "lbl2ToneDecode2"
		lbl2ToneDecode2.Size = New System.Drawing.Size(41, 13)
		lbl2ToneDecode2.TabIndex = 58
		lbl2ToneDecode2.Text = "2-Tone"
		pnl2ToneDecode2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		pnl2ToneDecode2.Controls.Add(rtbDecodeAllCallDur)
		pnl2ToneDecode2.Controls.Add(rtbDecodeAllCallTone)
		pnl2ToneDecode2.Controls.Add(cmb2ToneDecodeTable)
		pnl2ToneDecode2.Controls.Add(lblDecodeAllCallTone3)
		pnl2ToneDecode2.Controls.Add(lbl2ToneDecodeTable)
		pnl2ToneDecode2.Controls.Add(lblDecodeAllCallTone2)
		pnl2ToneDecode2.Controls.Add(lblDecodeAllCallTone1)
		pnl2ToneDecode2.Controls.Add(lblDecodeAllCallTone4)
		pnl2ToneDecode2.Controls.Add(pnlPrimaryTones)
		pnl2ToneDecode2.Location = New System.Drawing.Point(7, 7)
		pnl2ToneDecode2.Name = "pnl2ToneDecode2"
		pnl2ToneDecode2.Size = New System.Drawing.Size(313, 109)
		pnl2ToneDecode2.TabIndex = 0
		pnl2ToneDecode2.TabStop = True
		rtbDecodeAllCallDur.AccessibleName = "All Call Duration"
		rtbDecodeAllCallDur.Location = New System.Drawing.Point(203, 80)
		rtbDecodeAllCallDur.MaxLength = 4
		rtbDecodeAllCallDur.Name = "rtbDecodeAllCallDur"
		rtbDecodeAllCallDur.Size = New System.Drawing.Size(57, 20)
		rtbDecodeAllCallDur.TabIndex = 2
		rtbDecodeAllCallDur.Tag = "D|0.25|8|"
		rtbDecodeAllCallDur.Text = "4"
		rtbDecodeAllCallTone.AccessibleName = "All Call tone"
		rtbDecodeAllCallTone.Location = New System.Drawing.Point(65, 80)
		rtbDecodeAllCallTone.MaxLength = 6
		rtbDecodeAllCallTone.Name = "rtbDecodeAllCallTone"
		rtbDecodeAllCallTone.Size = New System.Drawing.Size(57, 20)
		rtbDecodeAllCallTone.TabIndex = 1
		rtbDecodeAllCallTone.Tag = "D|300|1500|"
		rtbDecodeAllCallTone.Text = "1200"
		cmb2ToneDecodeTable.BackColor = System.Drawing.SystemColors.Window
		cmb2ToneDecodeTable.Cursor = System.Windows.Forms.Cursors.Default
		cmb2ToneDecodeTable.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		cmb2ToneDecodeTable.ForeColor = System.Drawing.SystemColors.WindowText
		cmb2ToneDecodeTable.Items.AddRange(New Object() {"none", "1", "2", "3", "4", "5", "6", "7", "8", "9"})
		cmb2ToneDecodeTable.Location = New System.Drawing.Point(78, 5)
		cmb2ToneDecodeTable.Name = "cmb2ToneDecodeTable"
		cmb2ToneDecodeTable.RightToLeft = System.Windows.Forms.RightToLeft.No
		cmb2ToneDecodeTable.Size = New System.Drawing.Size(212, 21)
		cmb2ToneDecodeTable.TabIndex = 0
		lblDecodeAllCallTone3.AutoSize = True
		lblDecodeAllCallTone3.BackColor = System.Drawing.SystemColors.Control
		lblDecodeAllCallTone3.Cursor = System.Windows.Forms.Cursors.Default
		lblDecodeAllCallTone3.ForeColor = System.Drawing.SystemColors.ControlText
		lblDecodeAllCallTone3.Location = New System.Drawing.Point(142, 84)
		lblDecodeAllCallTone3.Name = "lblDecodeAllCallTone3"
		lblDecodeAllCallTone3.RightToLeft = System.Windows.Forms.RightToLeft.No
		lblDecodeAllCallTone3.Size = New System.Drawing.Size(60, 13)
		lblDecodeAllCallTone3.TabIndex = 3
		lblDecodeAllCallTone3.Text = "for duration"
		lbl2ToneDecodeTable.AutoSize = True
		lbl2ToneDecodeTable.BackColor = System.Drawing.SystemColors.Control
		lbl2ToneDecodeTable.Cursor = System.Windows.Forms.Cursors.Default
		lbl2ToneDecodeTable.ForeColor = System.Drawing.SystemColors.ControlText
		lbl2ToneDecodeTable.Location = New System.Drawing.Point(6, 9)
		lbl2ToneDecodeTable.Name = "lbl2ToneDecodeTable"
		lbl2ToneDecodeTable.RightToLeft = System.Windows.Forms.RightToLeft.No
		lbl2ToneDecodeTable.Size = New System.Drawing.Size(71, 13)
		lbl2ToneDecodeTable.TabIndex = 38
		lbl2ToneDecodeTable.Text = "2-Tone Table"
		lblDecodeAllCallTone2.AutoSize = True
		lblDecodeAllCallTone2.BackColor = System.Drawing.SystemColors.Control
		lblDecodeAllCallTone2.Cursor = System.Windows.Forms.Cursors.Default
		lblDecodeAllCallTone2.ForeColor = System.Drawing.SystemColors.ControlText
		lblDecodeAllCallTone2.Location = New System.Drawing.Point(120, 84)
		lblDecodeAllCallTone2.Name = "lblDecodeAllCallTone2"
		lblDecodeAllCallTone2.RightToLeft = System.Windows.Forms.RightToLeft.No
		lblDecodeAllCallTone2.Size = New System.Drawing.Size(20, 13)
		lblDecodeAllCallTone2.TabIndex = 31
		lblDecodeAllCallTone2.Text = "Hz"
		lblDecodeAllCallTone1.AutoSize = True
		lblDecodeAllCallTone1.BackColor = System.Drawing.SystemColors.Control
		lblDecodeAllCallTone1.Cursor = System.Windows.Forms.Cursors.Default
		lblDecodeAllCallTone1.ForeColor = System.Drawing.SystemColors.ControlText
		lblDecodeAllCallTone1.Location = New System.Drawing.Point(7, 84)
		lblDecodeAllCallTone1.Name = "lblDecodeAllCallTone1"
		lblDecodeAllCallTone1.RightToLeft = System.Windows.Forms.RightToLeft.No
		lblDecodeAllCallTone1.Size = New System.Drawing.Size(38, 13)
		lblDecodeAllCallTone1.TabIndex = 1
		lblDecodeAllCallTone1.Text = "All Call"
		lblDecodeAllCallTone4.AutoSize = True
		lblDecodeAllCallTone4.BackColor = System.Drawing.SystemColors.Control
		lblDecodeAllCallTone4.Cursor = System.Windows.Forms.Cursors.Default
		lblDecodeAllCallTone4.ForeColor = System.Drawing.SystemColors.ControlText
		lblDecodeAllCallTone4.Location = New System.Drawing.Point(262, 84)
		lblDecodeAllCallTone4.Name = "lblDecodeAllCallTone4"
		lblDecodeAllCallTone4.RightToLeft = System.Windows.Forms.RightToLeft.No
		lblDecodeAllCallTone4.Size = New System.Drawing.Size(26, 13)
		lblDecodeAllCallTone4.TabIndex = 29
		lblDecodeAllCallTone4.Text = "Sec"
		pnlPrimaryTones.Controls.Add(rtbDecode2ndDur)
		pnlPrimaryTones.Controls.Add(rtbDecode1stDur)
		pnlPrimaryTones.Controls.Add(rtbDecode2ndTone)
		pnlPrimaryTones.Controls.Add(rtbDecode1stTone)
		pnlPrimaryTones.Controls.Add(lblDecode1stTone1)
		pnlPrimaryTones.Controls.Add(lblDecode1stTone2)
		pnlPrimaryTones.Controls.Add(lblDecode2ndTone1)
		pnlPrimaryTones.Controls.Add(lblDecode2ndTone2)
		pnlPrimaryTones.Controls.Add(lblDecode1stTone3)
		pnlPrimaryTones.Controls.Add(lblDecode2ndTone3)
		pnlPrimaryTones.Location = New System.Drawing.Point(4, 29)
		pnlPrimaryTones.Name = "pnlPrimaryTones"
		pnlPrimaryTones.Size = New System.Drawing.Size(283, 48)
		pnlPrimaryTones.TabIndex = 1
		rtbDecode2ndDur.AccessibleName = "2nd Tone Duration"
		rtbDecode2ndDur.Location = New System.Drawing.Point(199, 27)
		rtbDecode2ndDur.MaxLength = 4
		rtbDecode2ndDur.Name = "rtbDecode2ndDur"
		rtbDecode2ndDur.Size = New System.Drawing.Size(57, 20)
		rtbDecode2ndDur.TabIndex = 3
		rtbDecode2ndDur.Tag = "D|0.25|8|"
		rtbDecode2ndDur.Text = "2"
		rtbDecode1stDur.AccessibleName = "1st Tone Duration"
		rtbDecode1stDur.Location = New System.Drawing.Point(199, 4)
		rtbDecode1stDur.MaxLength = 4
		rtbDecode1stDur.Name = "rtbDecode1stDur"
		rtbDecode1stDur.Size = New System.Drawing.Size(57, 20)
		rtbDecode1stDur.TabIndex = 1
		rtbDecode1stDur.Tag = "D|0.25|8|"
		rtbDecode1stDur.Text = "2"
		rtbDecode2ndTone.AccessibleName = "2nd Tone"
		rtbDecode2ndTone.Location = New System.Drawing.Point(61, 27)
		rtbDecode2ndTone.MaxLength = 6
		rtbDecode2ndTone.Name = "rtbDecode2ndTone"
		rtbDecode2ndTone.Size = New System.Drawing.Size(57, 20)
		rtbDecode2ndTone.TabIndex = 2
		rtbDecode2ndTone.Tag = "D|300|1500|"
		rtbDecode2ndTone.Text = "1500.0"
		rtbDecode1stTone.AccessibleName = "1st Tone"
		rtbDecode1stTone.Location = New System.Drawing.Point(61, 4)
		rtbDecode1stTone.MaxLength = 6
		rtbDecode1stTone.Name = "rtbDecode1stTone"
		rtbDecode1stTone.Size = New System.Drawing.Size(57, 20)
		rtbDecode1stTone.TabIndex = 0
		rtbDecode1stTone.Tag = "D|300|1500|"
		rtbDecode1stTone.Text = "300"
		lblDecode1stTone1.AutoSize = True
		lblDecode1stTone1.BackColor = System.Drawing.SystemColors.Control
		lblDecode1stTone1.Cursor = System.Windows.Forms.Cursors.Default
		lblDecode1stTone1.ForeColor = System.Drawing.SystemColors.ControlText
		lblDecode1stTone1.Location = New System.Drawing.Point(4, 8)
		lblDecode1stTone1.Name = "lblDecode1stTone1"
		lblDecode1stTone1.RightToLeft = System.Windows.Forms.RightToLeft.No
		lblDecode1stTone1.Size = New System.Drawing.Size(49, 13)
		lblDecode1stTone1.TabIndex = 0
		lblDecode1stTone1.Text = "1st Tone"
		lblDecode1stTone2.AutoSize = True
		lblDecode1stTone2.BackColor = System.Drawing.SystemColors.Control
		lblDecode1stTone2.Cursor = System.Windows.Forms.Cursors.Default
		lblDecode1stTone2.ForeColor = System.Drawing.SystemColors.ControlText
		lblDecode1stTone2.Location = New System.Drawing.Point(117, 8)
		lblDecode1stTone2.Name = "lblDecode1stTone2"
		lblDecode1stTone2.RightToLeft = System.Windows.Forms.RightToLeft.No
		lblDecode1stTone2.Size = New System.Drawing.Size(82, 13)
		lblDecode1stTone2.TabIndex = 2
		lblDecode1stTone2.Text = "Hz   for duration"
		lblDecode2ndTone1.AutoSize = True
		lblDecode2ndTone1.BackColor = System.Drawing.SystemColors.Control
		lblDecode2ndTone1.Cursor = System.Windows.Forms.Cursors.Default
		lblDecode2ndTone1.ForeColor = System.Drawing.SystemColors.ControlText
		lblDecode2ndTone1.Location = New System.Drawing.Point(4, 31)
		lblDecode2ndTone1.Name = "lblDecode2ndTone1"
		lblDecode2ndTone1.RightToLeft = System.Windows.Forms.RightToLeft.No
		lblDecode2ndTone1.Size = New System.Drawing.Size(53, 13)
		lblDecode2ndTone1.TabIndex = 1
		lblDecode2ndTone1.Text = "2nd Tone"
		lblDecode2ndTone2.AutoSize = True
		lblDecode2ndTone2.BackColor = System.Drawing.SystemColors.Control
		lblDecode2ndTone2.Cursor = System.Windows.Forms.Cursors.Default
		lblDecode2ndTone2.ForeColor = System.Drawing.SystemColors.ControlText
		lblDecode2ndTone2.Location = New System.Drawing.Point(117, 31)
		lblDecode2ndTone2.Name = "lblDecode2ndTone2"
		lblDecode2ndTone2.RightToLeft = System.Windows.Forms.RightToLeft.No
		lblDecode2ndTone2.Size = New System.Drawing.Size(82, 13)
		lblDecode2ndTone2.TabIndex = 3
		lblDecode2ndTone2.Text = "Hz   for duration"
		lblDecode1stTone3.AutoSize = True
		lblDecode1stTone3.BackColor = System.Drawing.SystemColors.Control
		lblDecode1stTone3.Cursor = System.Windows.Forms.Cursors.Default
		lblDecode1stTone3.ForeColor = System.Drawing.SystemColors.ControlText
		lblDecode1stTone3.Location = New System.Drawing.Point(258, 8)
		lblDecode1stTone3.Name = "lblDecode1stTone3"
		lblDecode1stTone3.RightToLeft = System.Windows.Forms.RightToLeft.No
		lblDecode1stTone3.Size = New System.Drawing.Size(26, 13)
		lblDecode1stTone3.TabIndex = 33
		lblDecode1stTone3.Text = "Sec"
		lblDecode2ndTone3.AutoSize = True
		lblDecode2ndTone3.BackColor = System.Drawing.SystemColors.Control
		lblDecode2ndTone3.Cursor = System.Windows.Forms.Cursors.Default
		lblDecode2ndTone3.ForeColor = System.Drawing.SystemColors.ControlText
		lblDecode2ndTone3.Location = New System.Drawing.Point(258, 31)
		lblDecode2ndTone3.Name = "lblDecode2ndTone3"
		lblDecode2ndTone3.RightToLeft = System.Windows.Forms.RightToLeft.No
		lblDecode2ndTone3.Size = New System.Drawing.Size(26, 13)
		lblDecode2ndTone3.TabIndex = 32
		lblDecode2ndTone3.Text = "Sec"
		lblRXInbandANI_PageOpt.AutoSize = True
		lblRXInbandANI_PageOpt.Location = New System.Drawing.Point(423, 12)
		lblRXInbandANI_PageOpt.Name = "lblRXInbandANI_PageOpt"
		lblRXInbandANI_PageOpt.Size = New System.Drawing.Size(79, 13)
		lblRXInbandANI_PageOpt.TabIndex = 69
		lblRXInbandANI_PageOpt.Text = "Paging Options"
		rbRXInbandANI_None.AutoSize = True
		rbRXInbandANI_None.Location = New System.Drawing.Point(21, 33)
		rbRXInbandANI_None.Name = "rbRXInbandANI_None"
		rbRXInbandANI_None.Size = New System.Drawing.Size(51, 17)
		rbRXInbandANI_None.TabIndex = 68
		rbRXInbandANI_None.TabStop = True
		rbRXInbandANI_None.Text = "None"
		rbRXInbandANI_None.UseVisualStyleBackColor = True
		rbRXInbandANI_2Tone.AutoSize = True
		rbRXInbandANI_2Tone.Location = New System.Drawing.Point(246, 33)
		rbRXInbandANI_2Tone.Name = "rbRXInbandANI_2Tone"
		rbRXInbandANI_2Tone.Size = New System.Drawing.Size(59, 17)
		rbRXInbandANI_2Tone.TabIndex = 67
		rbRXInbandANI_2Tone.TabStop = True
		rbRXInbandANI_2Tone.Text = "2-Tone"
		rbRXInbandANI_2Tone.UseVisualStyleBackColor = True
		rbRXInbandANI_DTMF.AutoSize = True
		rbRXInbandANI_DTMF.Location = New System.Drawing.Point(93, 33)
		rbRXInbandANI_DTMF.Name = "rbRXInbandANI_DTMF"
		rbRXInbandANI_DTMF.Size = New System.Drawing.Size(55, 17)
		rbRXInbandANI_DTMF.TabIndex = 66
		rbRXInbandANI_DTMF.TabStop = True
		rbRXInbandANI_DTMF.Text = "DTMF"
		rbRXInbandANI_DTMF.UseVisualStyleBackColor = True
		rbRXInbandANI_Selcall.AutoSize = True
		rbRXInbandANI_Selcall.Location = New System.Drawing.Point(169, 33)
		rbRXInbandANI_Selcall.Name = "rbRXInbandANI_Selcall"
		rbRXInbandANI_Selcall.Size = New System.Drawing.Size(56, 17)
		rbRXInbandANI_Selcall.TabIndex = 65
		rbRXInbandANI_Selcall.TabStop = True
		rbRXInbandANI_Selcall.Text = "Selcall"
		rbRXInbandANI_Selcall.UseVisualStyleBackColor = True
		lblPagingDecode.AutoSize = True
		lblPagingDecode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		lblPagingDecode.Location = New System.Drawing.Point(11, 12)
		lblPagingDecode.Name = "lblPagingDecode"
		lblPagingDecode.Size = New System.Drawing.Size(94, 13)
		lblPagingDecode.TabIndex = 63
		lblPagingDecode.Text = "Paging Decode"
		cmdPagingDecodeOK.Anchor = System.Windows.Forms.AnchorStyles.None
		cmdPagingDecodeOK.Location = New System.Drawing.Point(455, 300)
		cmdPagingDecodeOK.Name = "cmdPagingDecodeOK"
		cmdPagingDecodeOK.Size = New System.Drawing.Size(67, 23)
		cmdPagingDecodeOK.TabIndex = 519
		cmdPagingDecodeOK.Text = " OK"
		pnP1AnalogControlsList.Controls.Add(cmdP1AnalogControlsListOK)
		pnP1AnalogControlsList.Controls.Add(TableLayoutPanel5)
		pnP1AnalogControlsList.Controls.Add(Label31)
		pnP1AnalogControlsList.Enabled = False
		pnP1AnalogControlsList.Location = New System.Drawing.Point(3, 687)
		pnP1AnalogControlsList.Name = "pnP1AnalogControlsList"
		pnP1AnalogControlsList.Size = New System.Drawing.Size(572, 327)
		pnP1AnalogControlsList.TabIndex = 65
		cmdP1AnalogControlsListOK.Anchor = System.Windows.Forms.AnchorStyles.None
		cmdP1AnalogControlsListOK.Location = New System.Drawing.Point(464, 296)
		cmdP1AnalogControlsListOK.Name = "cmdP1AnalogControlsListOK"
		cmdP1AnalogControlsListOK.Size = New System.Drawing.Size(67, 23)
		cmdP1AnalogControlsListOK.TabIndex = 92
		cmdP1AnalogControlsListOK.Text = "OK"
		TableLayoutPanel5.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
		TableLayoutPanel5.ColumnCount = 3
		TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 24.57201!))
		TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 24.14634!))
		TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 51.21951!))
		TableLayoutPanel5.Controls.Add(lblP1AnalogControlCode10, 2, 9)
		TableLayoutPanel5.Controls.Add(lblP1AnalogControlCode9, 2, 8)
		TableLayoutPanel5.Controls.Add(lblP1AnalogControlCode8, 2, 7)
		TableLayoutPanel5.Controls.Add(lblP1AnalogControlCode7, 2, 6)
		TableLayoutPanel5.Controls.Add(lblP1AnalogControlCode6, 2, 5)
		TableLayoutPanel5.Controls.Add(lblP1AnalogControlCode5, 2, 4)
		TableLayoutPanel5.Controls.Add(lblP1AnalogControlCode4, 2, 3)
		TableLayoutPanel5.Controls.Add(lblP1AnalogControlCode3, 2, 2)
		TableLayoutPanel5.Controls.Add(lblP1AnalogControlCode2, 2, 1)
		TableLayoutPanel5.Controls.Add(chkP1AnalogControlName10, 0, 9)
		TableLayoutPanel5.Controls.Add(chkP1AnalogControlName9, 0, 8)
		TableLayoutPanel5.Controls.Add(chkP1AnalogControlName8, 0, 7)
		TableLayoutPanel5.Controls.Add(chkP1AnalogControlName7, 0, 6)
		TableLayoutPanel5.Controls.Add(chkP1AnalogControlName6, 0, 5)
		TableLayoutPanel5.Controls.Add(chkP1AnalogControlName5, 0, 4)
		TableLayoutPanel5.Controls.Add(chkP1AnalogControlName4, 0, 3)
		TableLayoutPanel5.Controls.Add(chkP1AnalogControlName3, 0, 2)
		TableLayoutPanel5.Controls.Add(chkP1AnalogControlName2, 0, 1)
		TableLayoutPanel5.Controls.Add(chkP1AnalogControlName1, 0, 0)
		TableLayoutPanel5.Controls.Add(lblP1AnalogControlType10, 1, 9)
		TableLayoutPanel5.Controls.Add(lblP1AnalogControlType9, 1, 8)
		TableLayoutPanel5.Controls.Add(lblP1AnalogControlType8, 1, 7)
		TableLayoutPanel5.Controls.Add(lblP1AnalogControlType7, 1, 6)
		TableLayoutPanel5.Controls.Add(lblP1AnalogControlType6, 1, 5)
		TableLayoutPanel5.Controls.Add(lblP1AnalogControlType5, 1, 4)
		TableLayoutPanel5.Controls.Add(lblP1AnalogControlType4, 1, 3)
		TableLayoutPanel5.Controls.Add(lblP1AnalogControlType3, 1, 2)
		TableLayoutPanel5.Controls.Add(lblP1AnalogControlType2, 1, 1)
		TableLayoutPanel5.Controls.Add(lblP1AnalogControlType1, 1, 0)
		TableLayoutPanel5.Controls.Add(lblP1AnalogControlCode1, 2, 0)
		TableLayoutPanel5.Location = New System.Drawing.Point(10, 31)
		TableLayoutPanel5.Name = "TableLayoutPanel5"
		TableLayoutPanel5.RowCount = 10
		TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
		TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
		TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
		TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
		TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
		TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
		TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
		TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
		TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
		TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
		TableLayoutPanel5.Size = New System.Drawing.Size(411, 264)
		TableLayoutPanel5.TabIndex = 64
		lblP1AnalogControlCode10.Anchor = System.Windows.Forms.AnchorStyles.Left
		lblP1AnalogControlCode10.AutoSize = True
		lblP1AnalogControlCode10.Location = New System.Drawing.Point(204, 242)
		lblP1AnalogControlCode10.Name = "lblP1AnalogControlCode10"
		lblP1AnalogControlCode10.Size = New System.Drawing.Size(71, 13)
		lblP1AnalogControlCode10.TabIndex = 104
		lblP1AnalogControlCode10.Text = "2-Tone Table"
		lblP1AnalogControlCode10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		lblP1AnalogControlCode9.Anchor = System.Windows.Forms.AnchorStyles.Left
		lblP1AnalogControlCode9.AutoSize = True
		lblP1AnalogControlCode9.Location = New System.Drawing.Point(204, 215)
		lblP1AnalogControlCode9.Name = "lblP1AnalogControlCode9"
		lblP1AnalogControlCode9.Size = New System.Drawing.Size(71, 13)
		lblP1AnalogControlCode9.TabIndex = 105
		lblP1AnalogControlCode9.Text = "2-Tone Table"
		lblP1AnalogControlCode9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		lblP1AnalogControlCode8.Anchor = System.Windows.Forms.AnchorStyles.Left
		lblP1AnalogControlCode8.AutoSize = True
		lblP1AnalogControlCode8.Location = New System.Drawing.Point(204, 189)
		lblP1AnalogControlCode8.Name = "lblP1AnalogControlCode8"
		lblP1AnalogControlCode8.Size = New System.Drawing.Size(71, 13)
		lblP1AnalogControlCode8.TabIndex = 106
		lblP1AnalogControlCode8.Text = "2-Tone Table"
		lblP1AnalogControlCode8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		lblP1AnalogControlCode7.Anchor = System.Windows.Forms.AnchorStyles.Left
		lblP1AnalogControlCode7.AutoSize = True
		lblP1AnalogControlCode7.Location = New System.Drawing.Point(204, 163)
		lblP1AnalogControlCode7.Name = "lblP1AnalogControlCode7"
		lblP1AnalogControlCode7.Size = New System.Drawing.Size(71, 13)
		lblP1AnalogControlCode7.TabIndex = 107
		lblP1AnalogControlCode7.Text = "2-Tone Table"
		lblP1AnalogControlCode7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		lblP1AnalogControlCode6.Anchor = System.Windows.Forms.AnchorStyles.Left
		lblP1AnalogControlCode6.AutoSize = True
		lblP1AnalogControlCode6.Location = New System.Drawing.Point(204, 137)
		lblP1AnalogControlCode6.Name = "lblP1AnalogControlCode6"
		lblP1AnalogControlCode6.Size = New System.Drawing.Size(71, 13)
		lblP1AnalogControlCode6.TabIndex = 108
		lblP1AnalogControlCode6.Text = "2-Tone Table"
		lblP1AnalogControlCode6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		lblP1AnalogControlCode5.Anchor = System.Windows.Forms.AnchorStyles.Left
		lblP1AnalogControlCode5.AutoSize = True
		lblP1AnalogControlCode5.Location = New System.Drawing.Point(204, 111)
		lblP1AnalogControlCode5.Name = "lblP1AnalogControlCode5"
		lblP1AnalogControlCode5.Size = New System.Drawing.Size(71, 13)
		lblP1AnalogControlCode5.TabIndex = 109
		lblP1AnalogControlCode5.Text = "2-Tone Table"
		lblP1AnalogControlCode5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		lblP1AnalogControlCode4.Anchor = System.Windows.Forms.AnchorStyles.Left
		lblP1AnalogControlCode4.AutoSize = True
		lblP1AnalogControlCode4.Location = New System.Drawing.Point(204, 85)
		lblP1AnalogControlCode4.Name = "lblP1AnalogControlCode4"
		lblP1AnalogControlCode4.Size = New System.Drawing.Size(71, 13)
		lblP1AnalogControlCode4.TabIndex = 110
		lblP1AnalogControlCode4.Text = "2-Tone Table"
		lblP1AnalogControlCode4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		lblP1AnalogControlCode3.Anchor = System.Windows.Forms.AnchorStyles.Left
		lblP1AnalogControlCode3.AutoSize = True
		lblP1AnalogControlCode3.Location = New System.Drawing.Point(204, 59)
		lblP1AnalogControlCode3.Name = "lblP1AnalogControlCode3"
		lblP1AnalogControlCode3.Size = New System.Drawing.Size(71, 13)
		lblP1AnalogControlCode3.TabIndex = 111
		lblP1AnalogControlCode3.Text = "2-Tone Table"
		lblP1AnalogControlCode3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		lblP1AnalogControlCode2.Anchor = System.Windows.Forms.AnchorStyles.Left
		lblP1AnalogControlCode2.AutoSize = True
		lblP1AnalogControlCode2.Location = New System.Drawing.Point(204, 33)
		lblP1AnalogControlCode2.Name = "lblP1AnalogControlCode2"
		lblP1AnalogControlCode2.Size = New System.Drawing.Size(71, 13)
		lblP1AnalogControlCode2.TabIndex = 112
		lblP1AnalogControlCode2.Text = "2-Tone Table"
		lblP1AnalogControlCode2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		chkP1AnalogControlName10.Anchor = System.Windows.Forms.AnchorStyles.Left
		chkP1AnalogControlName10.AutoSize = True
		chkP1AnalogControlName10.Location = New System.Drawing.Point(4, 240)
		chkP1AnalogControlName10.Name = "chkP1AnalogControlName10"
		chkP1AnalogControlName10.Size = New System.Drawing.Size(87, 17)
		chkP1AnalogControlName10.TabIndex = 102
		chkP1AnalogControlName10.Text = "CheckBox12"
		chkP1AnalogControlName10.UseVisualStyleBackColor = True
		chkP1AnalogControlName9.Anchor = System.Windows.Forms.AnchorStyles.Left
		chkP1AnalogControlName9.AutoSize = True
		chkP1AnalogControlName9.Location = New System.Drawing.Point(4, 213)
		chkP1AnalogControlName9.Name = "chkP1AnalogControlName9"
		chkP1AnalogControlName9.Size = New System.Drawing.Size(87, 17)
		chkP1AnalogControlName9.TabIndex = 101
		chkP1AnalogControlName9.Text = "CheckBox11"
		chkP1AnalogControlName9.UseVisualStyleBackColor = True
		chkP1AnalogControlName8.Anchor = System.Windows.Forms.AnchorStyles.Left
		chkP1AnalogControlName8.AutoSize = True
		chkP1AnalogControlName8.Location = New System.Drawing.Point(4, 187)
		chkP1AnalogControlName8.Name = "chkP1AnalogControlName8"
		chkP1AnalogControlName8.Size = New System.Drawing.Size(87, 17)
		chkP1AnalogControlName8.TabIndex = 100
		chkP1AnalogControlName8.Text = "CheckBox10"
		chkP1AnalogControlName8.UseVisualStyleBackColor = True
		chkP1AnalogControlName7.Anchor = System.Windows.Forms.AnchorStyles.Left
		chkP1AnalogControlName7.AutoSize = True
		chkP1AnalogControlName7.Location = New System.Drawing.Point(4, 161)
		chkP1AnalogControlName7.Name = "chkP1AnalogControlName7"
		chkP1AnalogControlName7.Size = New System.Drawing.Size(81, 17)
		chkP1AnalogControlName7.TabIndex = 99
		chkP1AnalogControlName7.Text = "CheckBox9"
		chkP1AnalogControlName7.UseVisualStyleBackColor = True
		chkP1AnalogControlName6.Anchor = System.Windows.Forms.AnchorStyles.Left
		chkP1AnalogControlName6.AutoSize = True
		chkP1AnalogControlName6.Location = New System.Drawing.Point(4, 135)
		chkP1AnalogControlName6.Name = "chkP1AnalogControlName6"
		chkP1AnalogControlName6.Size = New System.Drawing.Size(81, 17)
		chkP1AnalogControlName6.TabIndex = 98
		chkP1AnalogControlName6.Text = "CheckBox8"
		chkP1AnalogControlName6.UseVisualStyleBackColor = True
		chkP1AnalogControlName5.Anchor = System.Windows.Forms.AnchorStyles.Left
		chkP1AnalogControlName5.AutoSize = True
		chkP1AnalogControlName5.Location = New System.Drawing.Point(4, 109)
		chkP1AnalogControlName5.Name = "chkP1AnalogControlName5"
		chkP1AnalogControlName5.Size = New System.Drawing.Size(81, 17)
		chkP1AnalogControlName5.TabIndex = 97
		chkP1AnalogControlName5.Text = "CheckBox7"
		chkP1AnalogControlName5.UseVisualStyleBackColor = True
		chkP1AnalogControlName4.Anchor = System.Windows.Forms.AnchorStyles.Left
		chkP1AnalogControlName4.AutoSize = True
		chkP1AnalogControlName4.Location = New System.Drawing.Point(4, 83)
		chkP1AnalogControlName4.Name = "chkP1AnalogControlName4"
		chkP1AnalogControlName4.Size = New System.Drawing.Size(81, 17)
		chkP1AnalogControlName4.TabIndex = 96
		chkP1AnalogControlName4.Text = "CheckBox6"
		chkP1AnalogControlName4.UseVisualStyleBackColor = True
		chkP1AnalogControlName3.Anchor = System.Windows.Forms.AnchorStyles.Left
		chkP1AnalogControlName3.AutoSize = True
		chkP1AnalogControlName3.Location = New System.Drawing.Point(4, 57)
		chkP1AnalogControlName3.Name = "chkP1AnalogControlName3"
		chkP1AnalogControlName3.Size = New System.Drawing.Size(81, 17)
		chkP1AnalogControlName3.TabIndex = 95
		chkP1AnalogControlName3.Text = "CheckBox5"
		chkP1AnalogControlName3.UseVisualStyleBackColor = True
		chkP1AnalogControlName2.Anchor = System.Windows.Forms.AnchorStyles.Left
		chkP1AnalogControlName2.AutoSize = True
		chkP1AnalogControlName2.Location = New System.Drawing.Point(4, 31)
		chkP1AnalogControlName2.Name = "chkP1AnalogControlName2"
		chkP1AnalogControlName2.Size = New System.Drawing.Size(81, 17)
		chkP1AnalogControlName2.TabIndex = 94
		chkP1AnalogControlName2.Text = "CheckBox4"
		chkP1AnalogControlName2.UseVisualStyleBackColor = True
		chkP1AnalogControlName1.Anchor = System.Windows.Forms.AnchorStyles.Left
		chkP1AnalogControlName1.AutoSize = True
		chkP1AnalogControlName1.Location = New System.Drawing.Point(4, 5)
		chkP1AnalogControlName1.Name = "chkP1AnalogControlName1"
		chkP1AnalogControlName1.Size = New System.Drawing.Size(81, 17)
		chkP1AnalogControlName1.TabIndex = 93
		chkP1AnalogControlName1.Text = "CheckBox3"
		chkP1AnalogControlName1.UseVisualStyleBackColor = True
		lblP1AnalogControlType10.Anchor = System.Windows.Forms.AnchorStyles.Left
		lblP1AnalogControlType10.AutoSize = True
		lblP1AnalogControlType10.Location = New System.Drawing.Point(105, 242)
		lblP1AnalogControlType10.Name = "lblP1AnalogControlType10"
		lblP1AnalogControlType10.Size = New System.Drawing.Size(27, 13)
		lblP1AnalogControlType10.TabIndex = 79
		lblP1AnalogControlType10.Text = "OFF"
		lblP1AnalogControlType10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		lblP1AnalogControlType9.Anchor = System.Windows.Forms.AnchorStyles.Left
		lblP1AnalogControlType9.AutoSize = True
		lblP1AnalogControlType9.Location = New System.Drawing.Point(105, 215)
		lblP1AnalogControlType9.Name = "lblP1AnalogControlType9"
		lblP1AnalogControlType9.Size = New System.Drawing.Size(27, 13)
		lblP1AnalogControlType9.TabIndex = 78
		lblP1AnalogControlType9.Text = "OFF"
		lblP1AnalogControlType9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		lblP1AnalogControlType8.Anchor = System.Windows.Forms.AnchorStyles.Left
		lblP1AnalogControlType8.AutoSize = True
		lblP1AnalogControlType8.Location = New System.Drawing.Point(105, 189)
		lblP1AnalogControlType8.Name = "lblP1AnalogControlType8"
		lblP1AnalogControlType8.Size = New System.Drawing.Size(27, 13)
		lblP1AnalogControlType8.TabIndex = 77
		lblP1AnalogControlType8.Text = "OFF"
		lblP1AnalogControlType8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		lblP1AnalogControlType7.Anchor = System.Windows.Forms.AnchorStyles.Left
		lblP1AnalogControlType7.AutoSize = True
		lblP1AnalogControlType7.Location = New System.Drawing.Point(105, 163)
		lblP1AnalogControlType7.Name = "lblP1AnalogControlType7"
		lblP1AnalogControlType7.Size = New System.Drawing.Size(27, 13)
		lblP1AnalogControlType7.TabIndex = 76
		lblP1AnalogControlType7.Text = "OFF"
		lblP1AnalogControlType7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		lblP1AnalogControlType6.Anchor = System.Windows.Forms.AnchorStyles.Left
		lblP1AnalogControlType6.AutoSize = True
		lblP1AnalogControlType6.Location = New System.Drawing.Point(105, 137)
		lblP1AnalogControlType6.Name = "lblP1AnalogControlType6"
		lblP1AnalogControlType6.Size = New System.Drawing.Size(27, 13)
		lblP1AnalogControlType6.TabIndex = 75
		lblP1AnalogControlType6.Text = "OFF"
		lblP1AnalogControlType6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		lblP1AnalogControlType5.Anchor = System.Windows.Forms.AnchorStyles.Left
		lblP1AnalogControlType5.AutoSize = True
		lblP1AnalogControlType5.Location = New System.Drawing.Point(105, 111)
		lblP1AnalogControlType5.Name = "lblP1AnalogControlType5"
		lblP1AnalogControlType5.Size = New System.Drawing.Size(27, 13)
		lblP1AnalogControlType5.TabIndex = 74
		lblP1AnalogControlType5.Text = "OFF"
		lblP1AnalogControlType5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		lblP1AnalogControlType4.Anchor = System.Windows.Forms.AnchorStyles.Left
		lblP1AnalogControlType4.AutoSize = True
		lblP1AnalogControlType4.Location = New System.Drawing.Point(105, 85)
		lblP1AnalogControlType4.Name = "lblP1AnalogControlType4"
		lblP1AnalogControlType4.Size = New System.Drawing.Size(27, 13)
		lblP1AnalogControlType4.TabIndex = 73
		lblP1AnalogControlType4.Text = "OFF"
		lblP1AnalogControlType4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		lblP1AnalogControlType3.Anchor = System.Windows.Forms.AnchorStyles.Left
		lblP1AnalogControlType3.AutoSize = True
		lblP1AnalogControlType3.Location = New System.Drawing.Point(105, 59)
		lblP1AnalogControlType3.Name = "lblP1AnalogControlType3"
		lblP1AnalogControlType3.Size = New System.Drawing.Size(27, 13)
		lblP1AnalogControlType3.TabIndex = 72
		lblP1AnalogControlType3.Text = "OFF"
		lblP1AnalogControlType3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		lblP1AnalogControlType2.Anchor = System.Windows.Forms.AnchorStyles.Left
		lblP1AnalogControlType2.AutoSize = True
		lblP1AnalogControlType2.Location = New System.Drawing.Point(105, 33)
		lblP1AnalogControlType2.Name = "lblP1AnalogControlType2"
		lblP1AnalogControlType2.Size = New System.Drawing.Size(27, 13)
		lblP1AnalogControlType2.TabIndex = 71
		lblP1AnalogControlType2.Text = "OFF"
		lblP1AnalogControlType2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		lblP1AnalogControlType1.Anchor = System.Windows.Forms.AnchorStyles.Left
		lblP1AnalogControlType1.AutoSize = True
		lblP1AnalogControlType1.Location = New System.Drawing.Point(105, 7)
		lblP1AnalogControlType1.Name = "lblP1AnalogControlType1"
		lblP1AnalogControlType1.Size = New System.Drawing.Size(71, 13)
		lblP1AnalogControlType1.TabIndex = 70
		lblP1AnalogControlType1.Text = "2-Tone Table"
		lblP1AnalogControlType1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		lblP1AnalogControlCode1.Anchor = System.Windows.Forms.AnchorStyles.Left
		lblP1AnalogControlCode1.AutoSize = True
		lblP1AnalogControlCode1.Location = New System.Drawing.Point(204, 7)
		lblP1AnalogControlCode1.Name = "lblP1AnalogControlCode1"
		lblP1AnalogControlCode1.Size = New System.Drawing.Size(71, 13)
		lblP1AnalogControlCode1.TabIndex = 103
		lblP1AnalogControlCode1.Text = "2-Tone Table"
		lblP1AnalogControlCode1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Label31.AutoSize = True
		Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Label31.Location = New System.Drawing.Point(7, 11)
		Label31.Name = "Label31"
		Label31.Size = New System.Drawing.Size(94, 13)
		Label31.TabIndex = 62
		Label31.Text = "P1 Contact List"
		pnlDMR_TX_ContactList.Controls.Add(lblDMRContactList)
		pnlDMR_TX_ContactList.Controls.Add(tlpDMR_P1ContactList)
		pnlDMR_TX_ContactList.Enabled = False
		pnlDMR_TX_ContactList.Location = New System.Drawing.Point(3, 1020)
		pnlDMR_TX_ContactList.Name = "pnlDMR_TX_ContactList"
		pnlDMR_TX_ContactList.Size = New System.Drawing.Size(567, 336)
		pnlDMR_TX_ContactList.TabIndex = 63
		lblDMRContactList.AutoSize = True
		lblDMRContactList.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		lblDMRContactList.Location = New System.Drawing.Point(4, 11)
		lblDMRContactList.Name = "lblDMRContactList"
		lblDMRContactList.Size = New System.Drawing.Size(114, 13)
		lblDMRContactList.TabIndex = 61
		lblDMRContactList.Text = "P1 TX Contact List"
		tlpDMR_P1ContactList.ColumnCount = 5
		tlpDMR_P1ContactList.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
		tlpDMR_P1ContactList.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
		tlpDMR_P1ContactList.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
		tlpDMR_P1ContactList.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
		tlpDMR_P1ContactList.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
		tlpDMR_P1ContactList.Controls.Add(pnlDMR_P1Contact_48, 4, 7)
		tlpDMR_P1ContactList.Controls.Add(cmdDMR_TX_ContListOK_Button, 4, 9)
		tlpDMR_P1ContactList.Controls.Add(pnlDMR_P1Contact_46, 4, 5)
		tlpDMR_P1ContactList.Controls.Add(pnlDMR_P1Contact_47, 4, 6)
		tlpDMR_P1ContactList.Controls.Add(pnlDMR_P1Contact_44, 4, 3)
		tlpDMR_P1ContactList.Controls.Add(pnlDMR_P1Contact_45, 4, 4)
		tlpDMR_P1ContactList.Controls.Add(pnlDMR_P1Contact_42, 4, 1)
		tlpDMR_P1ContactList.Controls.Add(pnlDMR_P1Contact_43, 4, 2)
		tlpDMR_P1ContactList.Controls.Add(pnlDMR_P1Contact_29, 2, 8)
		tlpDMR_P1ContactList.Controls.Add(pnlDMR_P1Contact_41, 4, 0)
		tlpDMR_P1ContactList.Controls.Add(pnlDMR_P1Contact_24, 2, 3)
		tlpDMR_P1ContactList.Controls.Add(pnlDMR_P1Contact_40, 3, 9)
		tlpDMR_P1ContactList.Controls.Add(pnlDMR_P1Contact_28, 2, 7)
		tlpDMR_P1ContactList.Controls.Add(pnlDMR_P1Contact_39, 3, 8)
		tlpDMR_P1ContactList.Controls.Add(pnlDMR_P1Contact_18, 1, 7)
		tlpDMR_P1ContactList.Controls.Add(pnlDMR_P1Contact_38, 3, 7)
		tlpDMR_P1ContactList.Controls.Add(pnlDMR_P1Contact_30, 2, 9)
		tlpDMR_P1ContactList.Controls.Add(pnlDMR_P1Contact_37, 3, 6)
		tlpDMR_P1ContactList.Controls.Add(pnlDMR_P1Contact_27, 2, 6)
		tlpDMR_P1ContactList.Controls.Add(pnlDMR_P1Contact_36, 3, 5)
		tlpDMR_P1ContactList.Controls.Add(pnlDMR_P1Contact_16, 1, 5)
		tlpDMR_P1ContactList.Controls.Add(pnlDMR_P1Contact_35, 3, 4)
		tlpDMR_P1ContactList.Controls.Add(pnlDMR_P1Contact_33, 3, 2)
		tlpDMR_P1ContactList.Controls.Add(pnlDMR_P1Contact_34, 3, 3)
		tlpDMR_P1ContactList.Controls.Add(pnlDMR_P1Contact_26, 2, 5)
		tlpDMR_P1ContactList.Controls.Add(pnlDMR_P1Contact_23, 2, 2)
		tlpDMR_P1ContactList.Controls.Add(pnlDMR_P1Contact_32, 3, 1)
		tlpDMR_P1ContactList.Controls.Add(pnlDMR_P1Contact_17, 1, 6)
		tlpDMR_P1ContactList.Controls.Add(pnlDMR_P1Contact_25, 2, 4)
		tlpDMR_P1ContactList.Controls.Add(pnlDMR_P1Contact_31, 3, 0)
		tlpDMR_P1ContactList.Controls.Add(pnlDMR_P1Contact_22, 2, 1)
		tlpDMR_P1ContactList.Controls.Add(pnlDMR_P1Contact_10, 0, 9)
		tlpDMR_P1ContactList.Controls.Add(pnlDMR_P1Contact_21, 2, 0)
		tlpDMR_P1ContactList.Controls.Add(pnlDMR_P1Contact_19, 1, 8)
		tlpDMR_P1ContactList.Controls.Add(pnlDMR_P1Contact_20, 1, 9)
		tlpDMR_P1ContactList.Controls.Add(pnlDMR_P1Contact_15, 1, 4)
		tlpDMR_P1ContactList.Controls.Add(pnlDMR_P1Contact_14, 1, 3)
		tlpDMR_P1ContactList.Controls.Add(pnlDMR_P1Contact_9, 0, 8)
		tlpDMR_P1ContactList.Controls.Add(pnlDMR_P1Contact_12, 1, 1)
		tlpDMR_P1ContactList.Controls.Add(pnlDMR_P1Contact_8, 0, 7)
		tlpDMR_P1ContactList.Controls.Add(pnlDMR_P1Contact_7, 0, 6)
		tlpDMR_P1ContactList.Controls.Add(pnlDMR_P1Contact_13, 1, 2)
		tlpDMR_P1ContactList.Controls.Add(pnlDMR_P1Contact_6, 0, 5)
		tlpDMR_P1ContactList.Controls.Add(pnlDMR_P1Contact_11, 1, 0)
		tlpDMR_P1ContactList.Controls.Add(pnlDMR_P1Contact_5, 0, 4)
		tlpDMR_P1ContactList.Controls.Add(pnlDMR_P1Contact_4, 0, 3)
		tlpDMR_P1ContactList.Controls.Add(pnlDMR_P1Contact_2, 0, 1)
		tlpDMR_P1ContactList.Controls.Add(pnlDMR_P1Contact_3, 0, 2)
		tlpDMR_P1ContactList.Controls.Add(pnlDMR_P1Contact_1, 0, 0)
		tlpDMR_P1ContactList.Location = New System.Drawing.Point(1, 35)
		tlpDMR_P1ContactList.Name = "tlpDMR_P1ContactList"
		tlpDMR_P1ContactList.RowCount = 10
		tlpDMR_P1ContactList.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
		tlpDMR_P1ContactList.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
		tlpDMR_P1ContactList.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
		tlpDMR_P1ContactList.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
		tlpDMR_P1ContactList.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
		tlpDMR_P1ContactList.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
		tlpDMR_P1ContactList.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
		tlpDMR_P1ContactList.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
		tlpDMR_P1ContactList.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
		tlpDMR_P1ContactList.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
		tlpDMR_P1ContactList.Size = New System.Drawing.Size(562, 289)
		tlpDMR_P1ContactList.TabIndex = 60
		pnlDMR_P1Contact_48.Controls.Add(lblDMR_P1Contact_48)
		pnlDMR_P1Contact_48.Controls.Add(chkDMR_P1Contact_48)
		pnlDMR_P1Contact_48.Location = New System.Drawing.Point(451, 199)
		pnlDMR_P1Contact_48.Name = "pnlDMR_P1Contact_48"
		pnlDMR_P1Contact_48.Size = New System.Drawing.Size(94, 19)
		pnlDMR_P1Contact_48.TabIndex = 77
		lblDMR_P1Contact_48.AutoSize = True
	End Sub

End Class
