Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart7()
        '
        'lblRF
        '
        Me.lblRF.Name = "lblRF"
        Me.lblRF.Size = New System.Drawing.Size(721, 13)
        Me.lblRF.TabIndex = 72
        Me.lblRF.Text = "Frequency Information____________________________________________________________________________________"
        '
        'lblHidden
        '
        Me.lblHidden.AutoSize = True
        Me.lblHidden.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHidden.Location = New System.Drawing.Point(3, 181)
        Me.lblHidden.Name = "lblHidden"
        Me.lblHidden.Size = New System.Drawing.Size(719, 13)
        Me.lblHidden.TabIndex = 71
        Me.lblHidden.Text = "Programming Data_______________________________________________________________________________________"
        '
        'lblRadioID
        '
        Me.lblRadioID.AutoSize = True
        Me.lblRadioID.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRadioID.Location = New System.Drawing.Point(3, 3)
        Me.lblRadioID.Name = "lblRadioID"
        Me.lblRadioID.Size = New System.Drawing.Size(720, 13)
        Me.lblRadioID.TabIndex = 0
        Me.lblRadioID.Text = "Radio Identification______________________________________________________________________________________"
        '
        'pnlRadioOperation
        '
        Me.pnlRadioOperation.Controls.Add(Me.TableLayoutPanel4)
        Me.pnlRadioOperation.Controls.Add(Me.tlpPersonality)
        Me.pnlRadioOperation.Controls.Add(Me.lblRadioOperation)
        Me.pnlRadioOperation.Enabled = False
        Me.pnlRadioOperation.Location = New System.Drawing.Point(3, 419)
        Me.pnlRadioOperation.Name = "pnlRadioOperation"
        Me.pnlRadioOperation.Size = New System.Drawing.Size(537, 345)
        Me.pnlRadioOperation.TabIndex = 1
        '
        'TableLayoutPanel4
        '
        Me.TableLayoutPanel4.ColumnCount = 5
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 29.6064!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 22.44156!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 26.85314!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 11.31668!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 9.782218!))
        Me.TableLayoutPanel4.Controls.Add(Me.rtbCALLTONEDuration, 3, 4)
        Me.TableLayoutPanel4.Controls.Add(Me.Panel4, 0, 4)
        Me.TableLayoutPanel4.Controls.Add(Me.lblCALLTONEDurationUOM, 4, 4)
        Me.TableLayoutPanel4.Controls.Add(Me.chkTurnOn2Chan1, 0, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.chkAlwaysOn, 0, 1)
        Me.TableLayoutPanel4.Controls.Add(Me.lblSendCall2, 0, 3)
        Me.TableLayoutPanel4.Controls.Add(Me.lblCALLTONEDuration, 2, 4)
        Me.TableLayoutPanel4.Controls.Add(Me.lblDMR_CallbackTimeUOM, 4, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.rtbDMR_CallbackTime, 3, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.lblDMR_CallbackTime, 2, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.lblTXTimeOut, 2, 1)
        Me.TableLayoutPanel4.Controls.Add(Me.rtbTXTimeOut, 3, 1)
        Me.TableLayoutPanel4.Controls.Add(Me.lblTXTimeOutUOM, 4, 1)
        Me.TableLayoutPanel4.Location = New System.Drawing.Point(6, 30)
        Me.TableLayoutPanel4.Name = "TableLayoutPanel4"
        Me.TableLayoutPanel4.RowCount = 5
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel4.Size = New System.Drawing.Size(523, 151)
        Me.TableLayoutPanel4.TabIndex = 0
        '
        'rtbCALLTONEDuration
        '
        Me.rtbCALLTONEDuration.AccessibleName = "Call Tone Duration"
        Me.rtbCALLTONEDuration.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.rtbCALLTONEDuration.Location = New System.Drawing.Point(414, 125)
        Me.rtbCALLTONEDuration.Margin = New System.Windows.Forms.Padding(3, 3, 3, 6)
        Me.rtbCALLTONEDuration.MaxLength = 4
        Me.rtbCALLTONEDuration.Name = "rtbCALLTONEDuration"
        Me.rtbCALLTONEDuration.Size = New System.Drawing.Size(53, 20)
        Me.rtbCALLTONEDuration.TabIndex = 5
        Me.rtbCALLTONEDuration.Tag = "D|.5|8|"
        Me.rtbCALLTONEDuration.Text = ".5"
        '
        'Panel4
        '
        Me.TableLayoutPanel4.SetColumnSpan(Me.Panel4, 2)
        Me.Panel4.Controls.Add(Me.rbSendCallToneLow)
        Me.Panel4.Controls.Add(Me.rbSendCallToneHigh)
        Me.Panel4.Controls.Add(Me.lblSendCall)
        Me.Panel4.Location = New System.Drawing.Point(3, 123)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(253, 25)
        Me.Panel4.TabIndex = 2
        '
        'rbSendCallToneLow
        '
        Me.rbSendCallToneLow.AutoSize = True
        Me.rbSendCallToneLow.BackColor = System.Drawing.SystemColors.Control
        Me.rbSendCallToneLow.Cursor = System.Windows.Forms.Cursors.Default
        Me.rbSendCallToneLow.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbSendCallToneLow.Location = New System.Drawing.Point(175, 3)
        Me.rbSendCallToneLow.Name = "rbSendCallToneLow"
        Me.rbSendCallToneLow.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rbSendCallToneLow.Size = New System.Drawing.Size(74, 17)
        Me.rbSendCallToneLow.TabIndex = 0
        Me.rbSendCallToneLow.TabStop = True
        Me.rbSendCallToneLow.Text = "Low Level"
        Me.rbSendCallToneLow.UseVisualStyleBackColor = False
        '
        'rbSendCallToneHigh
        '
        Me.rbSendCallToneHigh.AutoSize = True
        Me.rbSendCallToneHigh.BackColor = System.Drawing.SystemColors.Control
        Me.rbSendCallToneHigh.Cursor = System.Windows.Forms.Cursors.Default
        Me.rbSendCallToneHigh.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbSendCallToneHigh.Location = New System.Drawing.Point(91, 3)
        Me.rbSendCallToneHigh.Name = "rbSendCallToneHigh"
        Me.rbSendCallToneHigh.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rbSendCallToneHigh.Size = New System.Drawing.Size(76, 17)
        Me.rbSendCallToneHigh.TabIndex = 604
        Me.rbSendCallToneHigh.TabStop = True
        Me.rbSendCallToneHigh.Text = "High Level"
        Me.rbSendCallToneHigh.UseVisualStyleBackColor = False
        '
        'lblSendCall
        '
        Me.lblSendCall.AutoSize = True
        Me.lblSendCall.Location = New System.Drawing.Point(0, 5)
        Me.lblSendCall.Name = "lblSendCall"
        Me.lblSendCall.Size = New System.Drawing.Size(81, 13)
        Me.lblSendCall.TabIndex = 603
        Me.lblSendCall.Text = "Call Tone Level"
        '
        'lblCALLTONEDurationUOM
        '
        Me.lblCALLTONEDurationUOM.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblCALLTONEDurationUOM.AutoSize = True
        Me.lblCALLTONEDurationUOM.BackColor = System.Drawing.SystemColors.Control
        Me.lblCALLTONEDurationUOM.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCALLTONEDurationUOM.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCALLTONEDurationUOM.Location = New System.Drawing.Point(473, 129)
        Me.lblCALLTONEDurationUOM.Name = "lblCALLTONEDurationUOM"
        Me.lblCALLTONEDurationUOM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCALLTONEDurationUOM.Size = New System.Drawing.Size(26, 13)
        Me.lblCALLTONEDurationUOM.TabIndex = 60
        Me.lblCALLTONEDurationUOM.Text = "Sec"
        '
        'chkTurnOn2Chan1
        '
        Me.chkTurnOn2Chan1.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.chkTurnOn2Chan1.AutoSize = True
        Me.chkTurnOn2Chan1.BackColor = System.Drawing.SystemColors.Control
        Me.chkTurnOn2Chan1.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkTurnOn2Chan1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkTurnOn2Chan1.Location = New System.Drawing.Point(3, 6)
        Me.chkTurnOn2Chan1.Name = "chkTurnOn2Chan1"
        Me.chkTurnOn2Chan1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkTurnOn2Chan1.Size = New System.Drawing.Size(126, 17)
        Me.chkTurnOn2Chan1.TabIndex = 0
        Me.chkTurnOn2Chan1.Text = "Turn on to Channel 1"
        Me.chkTurnOn2Chan1.UseVisualStyleBackColor = False
        '
        'chkAlwaysOn
        '
        Me.chkAlwaysOn.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.chkAlwaysOn.AutoSize = True
        Me.chkAlwaysOn.BackColor = System.Drawing.SystemColors.Control
        Me.chkAlwaysOn.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkAlwaysOn.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkAlwaysOn.Location = New System.Drawing.Point(3, 36)
        Me.chkAlwaysOn.Name = "chkAlwaysOn"
        Me.chkAlwaysOn.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkAlwaysOn.Size = New System.Drawing.Size(107, 17)
        Me.chkAlwaysOn.TabIndex = 1
        Me.chkAlwaysOn.Text = "Radio Always On"
        Me.chkAlwaysOn.UseVisualStyleBackColor = False
        '
        'lblSendCall2
        '
        Me.lblSendCall2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblSendCall2.AutoSize = True
        Me.lblSendCall2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSendCall2.Location = New System.Drawing.Point(3, 107)
        Me.lblSendCall2.Name = "lblSendCall2"
        Me.lblSendCall2.Size = New System.Drawing.Size(61, 13)
        Me.lblSendCall2.TabIndex = 2
        Me.lblSendCall2.Text = "Call Tone"
        '
        'lblCALLTONEDuration
        '
        Me.lblCALLTONEDuration.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblCALLTONEDuration.AutoSize = True
        Me.lblCALLTONEDuration.Location = New System.Drawing.Point(274, 129)
        Me.lblCALLTONEDuration.Name = "lblCALLTONEDuration"
        Me.lblCALLTONEDuration.Size = New System.Drawing.Size(95, 13)
        Me.lblCALLTONEDuration.TabIndex = 603
        Me.lblCALLTONEDuration.Text = "Call Tone Duration"
        '
        'lblDMR_CallbackTimeUOM
        '
        Me.lblDMR_CallbackTimeUOM.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblDMR_CallbackTimeUOM.AutoSize = True
        Me.lblDMR_CallbackTimeUOM.BackColor = System.Drawing.SystemColors.Control
        Me.lblDMR_CallbackTimeUOM.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDMR_CallbackTimeUOM.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDMR_CallbackTimeUOM.Location = New System.Drawing.Point(473, 8)
        Me.lblDMR_CallbackTimeUOM.Name = "lblDMR_CallbackTimeUOM"
        Me.lblDMR_CallbackTimeUOM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDMR_CallbackTimeUOM.Size = New System.Drawing.Size(26, 13)
        Me.lblDMR_CallbackTimeUOM.TabIndex = 600
        Me.lblDMR_CallbackTimeUOM.Text = "Sec"
        '
        'rtbDMR_CallbackTime
        '
        Me.rtbDMR_CallbackTime.AccessibleName = "TX Time Out Time"
        Me.rtbDMR_CallbackTime.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.rtbDMR_CallbackTime.Location = New System.Drawing.Point(414, 5)
        Me.rtbDMR_CallbackTime.MaxLength = 3
        Me.rtbDMR_CallbackTime.Name = "rtbDMR_CallbackTime"
        Me.rtbDMR_CallbackTime.Size = New System.Drawing.Size(53, 20)
        Me.rtbDMR_CallbackTime.TabIndex = 3
        Me.rtbDMR_CallbackTime.Tag = "D|1|255|"
        Me.rtbDMR_CallbackTime.Text = ".5"
        '
        'lblDMR_CallbackTime
        '
        Me.lblDMR_CallbackTime.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblDMR_CallbackTime.AutoSize = True
        Me.lblDMR_CallbackTime.BackColor = System.Drawing.SystemColors.Control
        Me.lblDMR_CallbackTime.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDMR_CallbackTime.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDMR_CallbackTime.Location = New System.Drawing.Point(274, 8)
        Me.lblDMR_CallbackTime.Name = "lblDMR_CallbackTime"
        Me.lblDMR_CallbackTime.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDMR_CallbackTime.Size = New System.Drawing.Size(102, 13)
        Me.lblDMR_CallbackTime.TabIndex = 9
        Me.lblDMR_CallbackTime.Text = "DMR Callback Time"
        '
        'lblTXTimeOut
        '
        Me.lblTXTimeOut.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblTXTimeOut.AutoSize = True
        Me.lblTXTimeOut.BackColor = System.Drawing.SystemColors.Control
        Me.lblTXTimeOut.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTXTimeOut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTXTimeOut.Location = New System.Drawing.Point(274, 38)
        Me.lblTXTimeOut.Name = "lblTXTimeOut"
        Me.lblTXTimeOut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTXTimeOut.Size = New System.Drawing.Size(93, 13)
        Me.lblTXTimeOut.TabIndex = 5
        Me.lblTXTimeOut.Text = "TX Time Out Time"
        '
        'rtbTXTimeOut
        '
        Me.rtbTXTimeOut.AccessibleName = "TX Time Out Time"
        Me.rtbTXTimeOut.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.rtbTXTimeOut.Location = New System.Drawing.Point(414, 35)
        Me.rtbTXTimeOut.MaxLength = 3
        Me.rtbTXTimeOut.Name = "rtbTXTimeOut"
        Me.rtbTXTimeOut.Size = New System.Drawing.Size(53, 20)
        Me.rtbTXTimeOut.TabIndex = 4
        Me.rtbTXTimeOut.Tag = "D|1|255|"
        Me.rtbTXTimeOut.Text = ".5"
        '
        'lblTXTimeOutUOM
        '
        Me.lblTXTimeOutUOM.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblTXTimeOutUOM.AutoSize = True
        Me.lblTXTimeOutUOM.BackColor = System.Drawing.SystemColors.Control
        Me.lblTXTimeOutUOM.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTXTimeOutUOM.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTXTimeOutUOM.Location = New System.Drawing.Point(473, 38)
        Me.lblTXTimeOutUOM.Name = "lblTXTimeOutUOM"
        Me.lblTXTimeOutUOM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTXTimeOutUOM.Size = New System.Drawing.Size(26, 13)
        Me.lblTXTimeOutUOM.TabIndex = 601
        Me.lblTXTimeOutUOM.Text = "Sec"
        '
        'tlpPersonality
        '
        Me.tlpPersonality.ColumnCount = 2
        Me.tlpPersonality.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 63.25089!))
        Me.tlpPersonality.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 36.74911!))
        Me.tlpPersonality.Controls.Add(Me.rtbFixedMicGain, 1, 3)
        Me.tlpPersonality.Controls.Add(Me.chkFixedMicGain, 0, 3)
        Me.tlpPersonality.Controls.Add(Me.chkSidetoneVolume, 0, 2)
        Me.tlpPersonality.Controls.Add(Me.cmbTurnOnVol, 1, 0)
        Me.tlpPersonality.Controls.Add(Me.lblTurnOnVol, 0, 0)
        Me.tlpPersonality.Controls.Add(Me.cmbBeepVol, 1, 1)
        Me.tlpPersonality.Controls.Add(Me.cmbSidetoneVolume, 1, 2)
        Me.tlpPersonality.Controls.Add(Me.chkBeepVol, 0, 1)
        Me.tlpPersonality.Location = New System.Drawing.Point(6, 189)
        Me.tlpPersonality.Name = "tlpPersonality"
        Me.tlpPersonality.RowCount = 4
        Me.tlpPersonality.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tlpPersonality.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tlpPersonality.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tlpPersonality.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tlpPersonality.Size = New System.Drawing.Size(283, 142)
        Me.tlpPersonality.TabIndex = 2
        '
        'rtbFixedMicGain
        '
        Me.rtbFixedMicGain.AccessibleName = ""
        Me.rtbFixedMicGain.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.rtbFixedMicGain.Location = New System.Drawing.Point(204, 113)
        Me.rtbFixedMicGain.MaxLength = 3
        Me.rtbFixedMicGain.Name = "rtbFixedMicGain"
        Me.rtbFixedMicGain.Size = New System.Drawing.Size(53, 20)
        Me.rtbFixedMicGain.TabIndex = 6
        Me.rtbFixedMicGain.Tag = "D|0|255|"
        Me.rtbFixedMicGain.Text = ".5"
        '
        'chkFixedMicGain
        '
        Me.chkFixedMicGain.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.chkFixedMicGain.AutoSize = True
        Me.chkFixedMicGain.Location = New System.Drawing.Point(3, 115)
        Me.chkFixedMicGain.Name = "chkFixedMicGain"
        Me.chkFixedMicGain.Size = New System.Drawing.Size(135, 17)
        Me.chkFixedMicGain.TabIndex = 5
        Me.chkFixedMicGain.Text = "Fixed Microphone Gain"
        Me.chkFixedMicGain.UseVisualStyleBackColor = True
        '
        'chkSidetoneVolume
        '
        Me.chkSidetoneVolume.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.chkSidetoneVolume.AutoSize = True
        Me.chkSidetoneVolume.Location = New System.Drawing.Point(3, 79)
        Me.chkSidetoneVolume.Name = "chkSidetoneVolume"
        Me.chkSidetoneVolume.Size = New System.Drawing.Size(134, 17)
        Me.chkSidetoneVolume.TabIndex = 3
        Me.chkSidetoneVolume.Text = "Fixed Sidetone Volume"
        Me.chkSidetoneVolume.UseVisualStyleBackColor = True
        '
        'cmbTurnOnVol
        '
        Me.cmbTurnOnVol.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.cmbTurnOnVol.BackColor = System.Drawing.SystemColors.Window
        Me.cmbTurnOnVol.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbTurnOnVol.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTurnOnVol.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbTurnOnVol.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10"})
        Me.cmbTurnOnVol.Location = New System.Drawing.Point(197, 7)
        Me.cmbTurnOnVol.Name = "cmbTurnOnVol"
        Me.cmbTurnOnVol.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbTurnOnVol.Size = New System.Drawing.Size(67, 21)
        Me.cmbTurnOnVol.TabIndex = 0
        '
        'lblTurnOnVol
        '
        Me.lblTurnOnVol.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblTurnOnVol.AutoSize = True
        Me.lblTurnOnVol.Location = New System.Drawing.Point(3, 11)
        Me.lblTurnOnVol.Name = "lblTurnOnVol"
        Me.lblTurnOnVol.Size = New System.Drawing.Size(84, 13)
        Me.lblTurnOnVol.TabIndex = 4
        Me.lblTurnOnVol.Text = "Turn On Volume"
        '
        'cmbBeepVol
        '
        Me.cmbBeepVol.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.cmbBeepVol.BackColor = System.Drawing.SystemColors.Window
        Me.cmbBeepVol.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbBeepVol.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBeepVol.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbBeepVol.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10"})
        Me.cmbBeepVol.Location = New System.Drawing.Point(197, 42)
        Me.cmbBeepVol.Name = "cmbBeepVol"
        Me.cmbBeepVol.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbBeepVol.Size = New System.Drawing.Size(67, 21)
        Me.cmbBeepVol.TabIndex = 2
        '
        'cmbSidetoneVolume
        '
        Me.cmbSidetoneVolume.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.cmbSidetoneVolume.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSidetoneVolume.FormattingEnabled = True
        Me.cmbSidetoneVolume.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10"})
        Me.cmbSidetoneVolume.Location = New System.Drawing.Point(196, 77)
        Me.cmbSidetoneVolume.Name = "cmbSidetoneVolume"
        Me.cmbSidetoneVolume.Size = New System.Drawing.Size(69, 21)
        Me.cmbSidetoneVolume.TabIndex = 4
        '
        'chkBeepVol
        '
        Me.chkBeepVol.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.chkBeepVol.AutoSize = True
        Me.chkBeepVol.Location = New System.Drawing.Point(3, 44)
        Me.chkBeepVol.Name = "chkBeepVol"
        Me.chkBeepVol.Size = New System.Drawing.Size(117, 17)
        Me.chkBeepVol.TabIndex = 1
        Me.chkBeepVol.Text = "Fixed Beep Volume"
        Me.chkBeepVol.UseVisualStyleBackColor = True
        '
        'lblRadioOperation
        '
        Me.lblRadioOperation.AutoSize = True
        Me.lblRadioOperation.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRadioOperation.Location = New System.Drawing.Point(8, 7)
        Me.lblRadioOperation.Name = "lblRadioOperation"
        Me.lblRadioOperation.Size = New System.Drawing.Size(477, 13)
        Me.lblRadioOperation.TabIndex = 1
        Me.lblRadioOperation.Text = "Radio Operation______________________________________________________"
        '
        'pnlP2Button
        '
        Me.pnlP2Button.Controls.Add(Me.chkDecodeReset)
        Me.pnlP2Button.Controls.Add(Me.cmbP2_Analog_Control_2)
        Me.pnlP2Button.Controls.Add(Me.cmbP2_Analog_Control_1)
        Me.pnlP2Button.Controls.Add(Me.cmbP2_DMR_Contact_2)
        Me.pnlP2Button.Controls.Add(Me.cmbP2_DMR_Contact_1)
        Me.pnlP2Button.Controls.Add(Me.chkP2Weather)
        Me.pnlP2Button.Controls.Add(Me.chkP2_Analog_Control_2)
        Me.pnlP2Button.Controls.Add(Me.chkP2_Analog_Control_1)
        Me.pnlP2Button.Controls.Add(Me.chkP2_DMR_Contact_2)
        Me.pnlP2Button.Controls.Add(Me.chkP2_DMR_Contact_1)
        Me.pnlP2Button.Controls.Add(Me.chkP2SendCallTone)
        Me.pnlP2Button.Controls.Add(Me.chkP2Monitor)
        Me.pnlP2Button.Controls.Add(Me.chkP2LastChCall)
        Me.pnlP2Button.Controls.Add(Me.chkP2Scan)
        Me.pnlP2Button.Controls.Add(Me.lblP2Button)
        Me.pnlP2Button.Enabled = False
        Me.pnlP2Button.Location = New System.Drawing.Point(3, 770)
        Me.pnlP2Button.Name = "pnlP2Button"
        Me.pnlP2Button.Size = New System.Drawing.Size(537, 345)
        Me.pnlP2Button.TabIndex = 0
        '
        'chkDecodeReset
        '
        Me.chkDecodeReset.AutoSize = True
        Me.chkDecodeReset.Location = New System.Drawing.Point(16, 142)
        Me.chkDecodeReset.Name = "chkDecodeReset"
        Me.chkDecodeReset.Size = New System.Drawing.Size(131, 17)
        Me.chkDecodeReset.TabIndex = 4
        Me.chkDecodeReset.Text = "Analog Decode Reset"
        Me.chkDecodeReset.UseVisualStyleBackColor = True
        '
        'cmbP2_Analog_Control_2
        '
        Me.cmbP2_Analog_Control_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbP2_Analog_Control_2.FormattingEnabled = True
        Me.cmbP2_Analog_Control_2.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15"})
        Me.cmbP2_Analog_Control_2.Location = New System.Drawing.Point(162, 275)
        Me.cmbP2_Analog_Control_2.Name = "cmbP2_Analog_Control_2"
        Me.cmbP2_Analog_Control_2.Size = New System.Drawing.Size(165, 21)
        Me.cmbP2_Analog_Control_2.TabIndex = 13
        '
        'cmbP2_Analog_Control_1
        '
        Me.cmbP2_Analog_Control_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbP2_Analog_Control_1.FormattingEnabled = True
        Me.cmbP2_Analog_Control_1.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15"})
        Me.cmbP2_Analog_Control_1.Location = New System.Drawing.Point(162, 248)
        Me.cmbP2_Analog_Control_1.Name = "cmbP2_Analog_Control_1"
        Me.cmbP2_Analog_Control_1.Size = New System.Drawing.Size(165, 21)
        Me.cmbP2_Analog_Control_1.TabIndex = 11
        '
        'cmbP2_DMR_Contact_2
        '
        Me.cmbP2_DMR_Contact_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbP2_DMR_Contact_2.FormattingEnabled = True
        Me.cmbP2_DMR_Contact_2.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15"})
        Me.cmbP2_DMR_Contact_2.Location = New System.Drawing.Point(162, 221)
        Me.cmbP2_DMR_Contact_2.Name = "cmbP2_DMR_Contact_2"
        Me.cmbP2_DMR_Contact_2.Size = New System.Drawing.Size(165, 21)
        Me.cmbP2_DMR_Contact_2.TabIndex = 9
        '
        'cmbP2_DMR_Contact_1
        '
        Me.cmbP2_DMR_Contact_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbP2_DMR_Contact_1.FormattingEnabled = True
        Me.cmbP2_DMR_Contact_1.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15"})
        Me.cmbP2_DMR_Contact_1.Location = New System.Drawing.Point(162, 194)
        Me.cmbP2_DMR_Contact_1.Name = "cmbP2_DMR_Contact_1"
        Me.cmbP2_DMR_Contact_1.Size = New System.Drawing.Size(165, 21)
        Me.cmbP2_DMR_Contact_1.TabIndex = 7
        '
        'chkP2Weather
        '
        Me.chkP2Weather.AutoSize = True
        Me.chkP2Weather.Location = New System.Drawing.Point(16, 169)
        Me.chkP2Weather.Name = "chkP2Weather"
        Me.chkP2Weather.Size = New System.Drawing.Size(67, 17)
        Me.chkP2Weather.TabIndex = 5
        Me.chkP2Weather.Text = "Weather"
        Me.chkP2Weather.UseVisualStyleBackColor = True
        '
        'chkP2_Analog_Control_2
        '
        Me.chkP2_Analog_Control_2.AutoSize = True
        Me.chkP2_Analog_Control_2.Location = New System.Drawing.Point(16, 277)
        Me.chkP2_Analog_Control_2.Name = "chkP2_Analog_Control_2"
        Me.chkP2_Analog_Control_2.Size = New System.Drawing.Size(108, 17)
        Me.chkP2_Analog_Control_2.TabIndex = 12
        Me.chkP2_Analog_Control_2.Text = "Analog Contact 2"
        Me.chkP2_Analog_Control_2.UseVisualStyleBackColor = True
        '
        'chkP2_Analog_Control_1
        '
        Me.chkP2_Analog_Control_1.AutoSize = True
        Me.chkP2_Analog_Control_1.Location = New System.Drawing.Point(16, 250)
        Me.chkP2_Analog_Control_1.Name = "chkP2_Analog_Control_1"
        Me.chkP2_Analog_Control_1.Size = New System.Drawing.Size(108, 17)
        Me.chkP2_Analog_Control_1.TabIndex = 10
        Me.chkP2_Analog_Control_1.Text = "Analog Contact 1"
        Me.chkP2_Analog_Control_1.UseVisualStyleBackColor = True
        '
        'chkP2_DMR_Contact_2
        '
        Me.chkP2_DMR_Contact_2.AutoSize = True
        Me.chkP2_DMR_Contact_2.Location = New System.Drawing.Point(16, 223)
        Me.chkP2_DMR_Contact_2.Name = "chkP2_DMR_Contact_2"
        Me.chkP2_DMR_Contact_2.Size = New System.Drawing.Size(100, 17)
        Me.chkP2_DMR_Contact_2.TabIndex = 8
        Me.chkP2_DMR_Contact_2.Text = "DMR Contact 2"
        Me.chkP2_DMR_Contact_2.UseVisualStyleBackColor = True
        '
        'chkP2_DMR_Contact_1
        '
        Me.chkP2_DMR_Contact_1.AutoSize = True
        Me.chkP2_DMR_Contact_1.Location = New System.Drawing.Point(16, 196)
        Me.chkP2_DMR_Contact_1.Name = "chkP2_DMR_Contact_1"
        Me.chkP2_DMR_Contact_1.Size = New System.Drawing.Size(100, 17)
        Me.chkP2_DMR_Contact_1.TabIndex = 6
        Me.chkP2_DMR_Contact_1.Text = "DMR Contact 1"
        Me.chkP2_DMR_Contact_1.UseVisualStyleBackColor = True
        '
        'chkP2SendCallTone
        '
        Me.chkP2SendCallTone.AutoSize = True
        Me.chkP2SendCallTone.Location = New System.Drawing.Point(16, 61)
        Me.chkP2SendCallTone.Name = "chkP2SendCallTone"
        Me.chkP2SendCallTone.Size = New System.Drawing.Size(99, 17)
        Me.chkP2SendCallTone.TabIndex = 1
        Me.chkP2SendCallTone.Text = "Send Call Tone"
        Me.chkP2SendCallTone.UseVisualStyleBackColor = True
        '
        'chkP2Monitor
        '
        Me.chkP2Monitor.AutoSize = True
        Me.chkP2Monitor.Location = New System.Drawing.Point(16, 88)
        Me.chkP2Monitor.Name = "chkP2Monitor"
        Me.chkP2Monitor.Size = New System.Drawing.Size(61, 17)
        Me.chkP2Monitor.TabIndex = 2
        Me.chkP2Monitor.Text = "Monitor"
        Me.chkP2Monitor.UseVisualStyleBackColor = True
        '
        'chkP2LastChCall
        '
        Me.chkP2LastChCall.AutoSize = True
        Me.chkP2LastChCall.Location = New System.Drawing.Point(16, 115)
        Me.chkP2LastChCall.Name = "chkP2LastChCall"
        Me.chkP2LastChCall.Size = New System.Drawing.Size(137, 17)
        Me.chkP2LastChCall.TabIndex = 3
        Me.chkP2LastChCall.Text = "Last Channel Received"
        Me.chkP2LastChCall.UseVisualStyleBackColor = True
        '
        'chkP2Scan
        '
        Me.chkP2Scan.AutoSize = True
        Me.chkP2Scan.Location = New System.Drawing.Point(16, 34)
        Me.chkP2Scan.Name = "chkP2Scan"
        Me.chkP2Scan.Size = New System.Drawing.Size(51, 17)
        Me.chkP2Scan.TabIndex = 0
        Me.chkP2Scan.Text = "Scan"
        Me.chkP2Scan.UseVisualStyleBackColor = True
        '
        'lblP2Button
        '
        Me.lblP2Button.AutoSize = True
        Me.lblP2Button.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblP2Button.Location = New System.Drawing.Point(8, 7)
        Me.lblP2Button.Name = "lblP2Button"
        Me.lblP2Button.Size = New System.Drawing.Size(441, 13)
        Me.lblP2Button.TabIndex = 1
        Me.lblP2Button.Text = "P2 Button______________________________________________________"
        '
        'pnlWeather
        '
        Me.pnlWeather.Controls.Add(Me.llblWX)
        Me.pnlWeather.Controls.Add(Me.chkWXScan)
        Me.pnlWeather.Controls.Add(Me.cmbWxFreq)
        Me.pnlWeather.Controls.Add(Me.lblWeather)
        Me.pnlWeather.Controls.Add(Me.lblNOAA_Freq)
        Me.pnlWeather.Controls.Add(Me.chkWxAlert)
        Me.pnlWeather.Controls.Add(Me.chkWxChan)
        Me.pnlWeather.Controls.Add(Me.Label36)
        Me.pnlWeather.Enabled = False
        Me.pnlWeather.Location = New System.Drawing.Point(3, 1121)
        Me.pnlWeather.Name = "pnlWeather"
        Me.pnlWeather.Size = New System.Drawing.Size(537, 345)
        Me.pnlWeather.TabIndex = 0
        '
        'llblWX
        '
        Me.llblWX.AutoSize = True
        Me.llblWX.Location = New System.Drawing.Point(10, 165)
        Me.llblWX.Name = "llblWX"
        Me.llblWX.Size = New System.Drawing.Size(294, 13)
        Me.llblWX.TabIndex = 5
        Me.llblWX.TabStop = True
        Me.llblWX.Text = "http://www.nws.noaa.gov/nwr/coverage/station_listing.html"
        '
        'chkWXScan
        '
        Me.chkWXScan.AutoSize = True
        Me.chkWXScan.BackColor = System.Drawing.SystemColors.Control
        Me.chkWXScan.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkWXScan.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkWXScan.Location = New System.Drawing.Point(10, 35)
        Me.chkWXScan.Name = "chkWXScan"
        Me.chkWXScan.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkWXScan.Size = New System.Drawing.Size(142, 17)
        Me.chkWXScan.TabIndex = 0
        Me.chkWXScan.Text = "Scan Weather Channels"
        Me.chkWXScan.UseVisualStyleBackColor = False
        '
        'cmbWxFreq
        '
        Me.cmbWxFreq.BackColor = System.Drawing.SystemColors.Window
        Me.cmbWxFreq.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbWxFreq.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbWxFreq.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbWxFreq.Items.AddRange(New Object() {"#1 162.400", "#2 162.425", "#3 162.450", "#4 162.475", "#5 162.500", "#6 162.525", "#7 162.550", "none"})
        Me.cmbWxFreq.Location = New System.Drawing.Point(182, 102)
        Me.cmbWxFreq.Name = "cmbWxFreq"
        Me.cmbWxFreq.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbWxFreq.Size = New System.Drawing.Size(82, 21)
        Me.cmbWxFreq.TabIndex = 4
        '
        'lblWeather
        '
        Me.lblWeather.AutoSize = True
        Me.lblWeather.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWeather.Location = New System.Drawing.Point(8, 7)
        Me.lblWeather.Name = "lblWeather"
        Me.lblWeather.Size = New System.Drawing.Size(433, 13)
        Me.lblWeather.TabIndex = 1
        Me.lblWeather.Text = "Weather______________________________________________________"
        '
        'lblNOAA_Freq
        '
        Me.lblNOAA_Freq.AutoSize = True
        Me.lblNOAA_Freq.BackColor = System.Drawing.SystemColors.Control
        Me.lblNOAA_Freq.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblNOAA_Freq.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblNOAA_Freq.Location = New System.Drawing.Point(7, 105)
        Me.lblNOAA_Freq.Name = "lblNOAA_Freq"
        Me.lblNOAA_Freq.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblNOAA_Freq.Size = New System.Drawing.Size(134, 13)
        Me.lblNOAA_Freq.TabIndex = 3
        Me.lblNOAA_Freq.Text = "NOAA Weather Frequency"
        '
        'chkWxAlert
        '
        Me.chkWxAlert.AutoSize = True
        Me.chkWxAlert.BackColor = System.Drawing.SystemColors.Control
        Me.chkWxAlert.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkWxAlert.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkWxAlert.Location = New System.Drawing.Point(10, 79)
        Me.chkWxAlert.Name = "chkWxAlert"
        Me.chkWxAlert.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkWxAlert.Size = New System.Drawing.Size(127, 17)
        Me.chkWxAlert.TabIndex = 2
        Me.chkWxAlert.Text = "Weather Alert Enable"
        Me.chkWxAlert.UseVisualStyleBackColor = False
        '
        'chkWxChan
        '
        Me.chkWxChan.AutoSize = True
        Me.chkWxChan.BackColor = System.Drawing.SystemColors.Control
        Me.chkWxChan.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkWxChan.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkWxChan.Location = New System.Drawing.Point(10, 57)
        Me.chkWxChan.Name = "chkWxChan"
        Me.chkWxChan.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkWxChan.Size = New System.Drawing.Size(145, 17)
        Me.chkWxChan.TabIndex = 1
        Me.chkWxChan.Text = "Weather Channel Enable"
        Me.chkWxChan.UseVisualStyleBackColor = False
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.BackColor = System.Drawing.SystemColors.Control
        Me.Label36.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label36.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label36.Location = New System.Drawing.Point(10, 148)
        Me.Label36.Name = "Label36"
        Me.Label36.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label36.Size = New System.Drawing.Size(203, 13)
        Me.Label36.TabIndex = 28
        Me.Label36.Text = "To find the frequency for your area, go to:"
        '
        'pnlDoorCom
        '
        Me.pnlDoorCom.Controls.Add(Me.lbl_R_seriesRX_Mode)
        Me.pnlDoorCom.Controls.Add(Me.lblCallToneType)
        Me.pnlDoorCom.Controls.Add(Me.Panel3)
        Me.pnlDoorCom.Controls.Add(Me.pnlCallToneType)
        Me.pnlDoorCom.Controls.Add(Me.lblDoorCom)
        Me.pnlDoorCom.Controls.Add(Me.chkManagerLO)
        Me.pnlDoorCom.Enabled = False
        Me.pnlDoorCom.Location = New System.Drawing.Point(3, 1472)
        Me.pnlDoorCom.Name = "pnlDoorCom"
        Me.pnlDoorCom.Size = New System.Drawing.Size(674, 345)
        Me.pnlDoorCom.TabIndex = 0
        '
        'lbl_R_seriesRX_Mode
        '
        Me.lbl_R_seriesRX_Mode.AutoSize = True
        Me.lbl_R_seriesRX_Mode.Location = New System.Drawing.Point(24, 94)
        Me.lbl_R_seriesRX_Mode.Name = "lbl_R_seriesRX_Mode"
        Me.lbl_R_seriesRX_Mode.Size = New System.Drawing.Size(80, 13)
        Me.lbl_R_seriesRX_Mode.TabIndex = 47
        Me.lbl_R_seriesRX_Mode.Text = "Receive Mode:"
        '
        'lblCallToneType
        '
        Me.lblCallToneType.AutoSize = True
        Me.lblCallToneType.Location = New System.Drawing.Point(24, 31)
        Me.lblCallToneType.Name = "lblCallToneType"
        Me.lblCallToneType.Size = New System.Drawing.Size(79, 13)
        Me.lblCallToneType.TabIndex = 45
        Me.lblCallToneType.Text = "Call Tone Type"
        '
        'Panel3
        '
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.rbAutoTurnOff)
        Me.Panel3.Controls.Add(Me.rbIntercom)
        Me.Panel3.Controls.Add(Me.lbl_InactivityTime)
        Me.Panel3.Controls.Add(Me._LblUOM_1)
        Me.Panel3.Controls.Add(Me.rtbToneDel)
        Me.Panel3.Controls.Add(Me._LblUOM_4)
        Me.Panel3.Controls.Add(Me.rtb_InactivityTime)
        Me.Panel3.Controls.Add(Me.chkResetBeep)
        Me.Panel3.Controls.Add(Me.lblToneDel)
        Me.Panel3.Location = New System.Drawing.Point(10, 98)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(333, 136)
        Me.Panel3.TabIndex = 1
        '
        'rbAutoTurnOff
        '
        Me.rbAutoTurnOff.AutoSize = True
        Me.rbAutoTurnOff.BackColor = System.Drawing.SystemColors.Control
        Me.rbAutoTurnOff.Cursor = System.Windows.Forms.Cursors.Default
        Me.rbAutoTurnOff.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbAutoTurnOff.Location = New System.Drawing.Point(23, 24)
        Me.rbAutoTurnOff.Name = "rbAutoTurnOff"
        Me.rbAutoTurnOff.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rbAutoTurnOff.Size = New System.Drawing.Size(89, 17)
        Me.rbAutoTurnOff.TabIndex = 0
        Me.rbAutoTurnOff.TabStop = True
        Me.rbAutoTurnOff.Text = "Auto Turn Off"
        Me.rbAutoTurnOff.UseVisualStyleBackColor = False
        '
        'rbIntercom
        '
        Me.rbIntercom.AutoSize = True
        Me.rbIntercom.BackColor = System.Drawing.SystemColors.Control
        Me.rbIntercom.Cursor = System.Windows.Forms.Cursors.Default
        Me.rbIntercom.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbIntercom.Location = New System.Drawing.Point(136, 24)
        Me.rbIntercom.Name = "rbIntercom"
        Me.rbIntercom.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rbIntercom.Size = New System.Drawing.Size(66, 17)
        Me.rbIntercom.TabIndex = 1
        Me.rbIntercom.TabStop = True
        Me.rbIntercom.Text = "Intercom"
        Me.rbIntercom.UseVisualStyleBackColor = False
        '
        'lbl_InactivityTime
        '
        Me.lbl_InactivityTime.AutoSize = True
        Me.lbl_InactivityTime.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_InactivityTime.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_InactivityTime.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_InactivityTime.Location = New System.Drawing.Point(54, 55)
        Me.lbl_InactivityTime.Name = "lbl_InactivityTime"
        Me.lbl_InactivityTime.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_InactivityTime.Size = New System.Drawing.Size(131, 13)
        Me.lbl_InactivityTime.TabIndex = 2
        Me.lbl_InactivityTime.Text = "Auto Turn-Off Reset Time:"
        '
        '_LblUOM_1
        '
        Me._LblUOM_1.AutoSize = True
        Me._LblUOM_1.BackColor = System.Drawing.SystemColors.Control
        Me._LblUOM_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._LblUOM_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._LblUOM_1.Location = New System.Drawing.Point(270, 55)
        Me._LblUOM_1.Name = "_LblUOM_1"
        Me._LblUOM_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LblUOM_1.Size = New System.Drawing.Size(26, 13)
        Me._LblUOM_1.TabIndex = 30
        Me._LblUOM_1.Text = "Sec"
        '
        'rtbToneDel
        '
        Me.rtbToneDel.AccessibleName = "Time-Out Tone TX Delay"
        Me.rtbToneDel.Location = New System.Drawing.Point(210, 112)
        Me.rtbToneDel.MaxLength = 4
        Me.rtbToneDel.Name = "rtbToneDel"
        Me.rtbToneDel.Size = New System.Drawing.Size(52, 20)
        Me.rtbToneDel.TabIndex = 6
        Me.rtbToneDel.Tag = "I|0|8000|"
        Me.rtbToneDel.Text = "5"
        '
        '_LblUOM_4
        '
        Me._LblUOM_4.AutoSize = True
        Me._LblUOM_4.BackColor = System.Drawing.SystemColors.Control
        Me._LblUOM_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._LblUOM_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me._LblUOM_4.Location = New System.Drawing.Point(275, 115)
        Me._LblUOM_4.Name = "_LblUOM_4"
        Me._LblUOM_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LblUOM_4.Size = New System.Drawing.Size(22, 13)
        Me._LblUOM_4.TabIndex = 44
        Me._LblUOM_4.Text = "mS"
        '
        'rtb_InactivityTime
        '
        Me.rtb_InactivityTime.AccessibleName = "Time-Out Tone TX Delay"
        Me.rtb_InactivityTime.Location = New System.Drawing.Point(210, 52)
        Me.rtb_InactivityTime.MaxLength = 3
        Me.rtb_InactivityTime.Name = "rtb_InactivityTime"
        Me.rtb_InactivityTime.Size = New System.Drawing.Size(52, 20)
        Me.rtb_InactivityTime.TabIndex = 3
        Me.rtb_InactivityTime.Tag = "I|1|255|"
        Me.rtb_InactivityTime.Text = "5"
        '
        'chkResetBeep
        '
        Me.chkResetBeep.AutoSize = True
        Me.chkResetBeep.BackColor = System.Drawing.SystemColors.Control
        Me.chkResetBeep.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkResetBeep.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkResetBeep.Location = New System.Drawing.Point(22, 86)
        Me.chkResetBeep.Name = "chkResetBeep"
        Me.chkResetBeep.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkResetBeep.Size = New System.Drawing.Size(117, 17)
        Me.chkResetBeep.TabIndex = 4
        Me.chkResetBeep.Text = "Send Turn Off Alert"
        Me.chkResetBeep.UseVisualStyleBackColor = False
        '
        'lblToneDel
        '
        Me.lblToneDel.AutoSize = True
        Me.lblToneDel.BackColor = System.Drawing.SystemColors.Control
        Me.lblToneDel.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblToneDel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblToneDel.Location = New System.Drawing.Point(54, 115)
        Me.lblToneDel.Name = "lblToneDel"
        Me.lblToneDel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblToneDel.Size = New System.Drawing.Size(117, 13)
        Me.lblToneDel.TabIndex = 5
        Me.lblToneDel.Text = "Turn Off Alert TX Delay"
        '
        'pnlCallToneType
        '
        Me.pnlCallToneType.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlCallToneType.Controls.Add(Me.optNone)
        Me.pnlCallToneType.Controls.Add(Me.optDoorBell)
        Me.pnlCallToneType.Controls.Add(Me.optRingtone)
        Me.pnlCallToneType.Location = New System.Drawing.Point(10, 37)
        Me.pnlCallToneType.Name = "pnlCallToneType"
        Me.pnlCallToneType.Size = New System.Drawing.Size(333, 48)
        Me.pnlCallToneType.TabIndex = 0
        '
        'optNone
        '
        Me.optNone.AutoSize = True
        Me.optNone.BackColor = System.Drawing.SystemColors.Control
        Me.optNone.Cursor = System.Windows.Forms.Cursors.Default
        Me.optNone.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optNone.Location = New System.Drawing.Point(220, 16)
        Me.optNone.Name = "optNone"
        Me.optNone.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optNone.Size = New System.Drawing.Size(51, 17)
        Me.optNone.TabIndex = 2
        Me.optNone.TabStop = True
        Me.optNone.Text = "None"
        Me.optNone.UseVisualStyleBackColor = False
        '
        'optDoorBell
        '
        Me.optDoorBell.AutoSize = True
        Me.optDoorBell.BackColor = System.Drawing.SystemColors.Control
        Me.optDoorBell.Cursor = System.Windows.Forms.Cursors.Default
        Me.optDoorBell.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optDoorBell.Location = New System.Drawing.Point(22, 16)
        Me.optDoorBell.Name = "optDoorBell"
        Me.optDoorBell.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optDoorBell.Size = New System.Drawing.Size(96, 17)
        Me.optDoorBell.TabIndex = 0
        Me.optDoorBell.TabStop = True
        Me.optDoorBell.Text = "Door Bell Tone"
        Me.optDoorBell.UseVisualStyleBackColor = False
        '
        'optRingtone
        '
        Me.optRingtone.AutoSize = True
        Me.optRingtone.BackColor = System.Drawing.SystemColors.Control
        Me.optRingtone.Cursor = System.Windows.Forms.Cursors.Default
        Me.optRingtone.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optRingtone.Location = New System.Drawing.Point(135, 16)
        Me.optRingtone.Name = "optRingtone"
        Me.optRingtone.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optRingtone.Size = New System.Drawing.Size(68, 17)
        Me.optRingtone.TabIndex = 1
        Me.optRingtone.TabStop = True
        Me.optRingtone.Text = "Ringtone"
        Me.optRingtone.UseVisualStyleBackColor = False
        '
        'lblDoorCom
        '
        Me.lblDoorCom.AutoSize = True
    End Sub

End Class
