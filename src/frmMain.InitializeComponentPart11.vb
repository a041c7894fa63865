Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart11()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        '
        '_OptSelect_11
        '
        Me._OptSelect_11.Text = "Wideband, with QC"
        Me._OptSelect_11.UseVisualStyleBackColor = False
        Me._OptSelect_11.Visible = False
        '
        'rtbVoiceQCWB
        '
        Me.rtbVoiceQCWB.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.rtbVoiceQCWB.Enabled = False
        Me.rtbVoiceQCWB.Location = New System.Drawing.Point(232, 193)
        Me.rtbVoiceQCWB.MaxLength = 4
        Me.rtbVoiceQCWB.Name = "rtbVoiceQCWB"
        Me.rtbVoiceQCWB.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtbVoiceQCWB.Size = New System.Drawing.Size(33, 20)
        Me.rtbVoiceQCWB.TabIndex = 10002
        Me.rtbVoiceQCWB.Tag = ""
        Me.rtbVoiceQCWB.Text = "34"
        Me.rtbVoiceQCWB.Visible = False
        '
        'rtbDigitalSuperDev
        '
        Me.rtbDigitalSuperDev.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.rtbDigitalSuperDev.Enabled = False
        Me.rtbDigitalSuperDev.Location = New System.Drawing.Point(232, 230)
        Me.rtbDigitalSuperDev.MaxLength = 4
        Me.rtbDigitalSuperDev.Name = "rtbDigitalSuperDev"
        Me.rtbDigitalSuperDev.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtbDigitalSuperDev.Size = New System.Drawing.Size(33, 20)
        Me.rtbDigitalSuperDev.TabIndex = 10008
        Me.rtbDigitalSuperDev.Tag = ""
        Me.rtbDigitalSuperDev.Text = "34"
        Me.rtbDigitalSuperDev.Visible = False
        '
        'rbDigitalSuperDev
        '
        Me.rbDigitalSuperDev.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.rbDigitalSuperDev.AutoSize = True
        Me.rbDigitalSuperDev.BackColor = System.Drawing.SystemColors.Control
        Me.tlpVoice.SetColumnSpan(Me.rbDigitalSuperDev, 2)
        Me.rbDigitalSuperDev.Cursor = System.Windows.Forms.Cursors.Default
        Me.rbDigitalSuperDev.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbDigitalSuperDev.Location = New System.Drawing.Point(3, 232)
        Me.rbDigitalSuperDev.Name = "rbDigitalSuperDev"
        Me.rbDigitalSuperDev.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rbDigitalSuperDev.Size = New System.Drawing.Size(146, 17)
        Me.rbDigitalSuperDev.TabIndex = 5
        Me.rbDigitalSuperDev.Text = "Digital Super Narrowband"
        Me.rbDigitalSuperDev.UseVisualStyleBackColor = False
        Me.rbDigitalSuperDev.Visible = False
        '
        'rbDigitalDev
        '
        Me.rbDigitalDev.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.rbDigitalDev.AutoSize = True
        Me.rbDigitalDev.BackColor = System.Drawing.SystemColors.Control
        Me.tlpVoice.SetColumnSpan(Me.rbDigitalDev, 2)
        Me.rbDigitalDev.Cursor = System.Windows.Forms.Cursors.Default
        Me.rbDigitalDev.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbDigitalDev.Location = New System.Drawing.Point(3, 121)
        Me.rbDigitalDev.Name = "rbDigitalDev"
        Me.rbDigitalDev.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rbDigitalDev.Size = New System.Drawing.Size(115, 17)
        Me.rbDigitalDev.TabIndex = 4
        Me.rbDigitalDev.Text = "Digital Narrowband"
        Me.rbDigitalDev.UseVisualStyleBackColor = False
        '
        'rtbDigitalDev
        '
        Me.rtbDigitalDev.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.rtbDigitalDev.Enabled = False
        Me.rtbDigitalDev.Location = New System.Drawing.Point(232, 119)
        Me.rtbDigitalDev.MaxLength = 4
        Me.rtbDigitalDev.Name = "rtbDigitalDev"
        Me.rtbDigitalDev.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtbDigitalDev.Size = New System.Drawing.Size(33, 20)
        Me.rtbDigitalDev.TabIndex = 10005
        Me.rtbDigitalDev.Tag = ""
        Me.rtbDigitalDev.Text = "34"
        '
        'rtbVoiceQCNB
        '
        Me.rtbVoiceQCNB.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.rtbVoiceQCNB.Enabled = False
        Me.rtbVoiceQCNB.Location = New System.Drawing.Point(232, 82)
        Me.rtbVoiceQCNB.MaxLength = 4
        Me.rtbVoiceQCNB.Name = "rtbVoiceQCNB"
        Me.rtbVoiceQCNB.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtbVoiceQCNB.Size = New System.Drawing.Size(33, 20)
        Me.rtbVoiceQCNB.TabIndex = 10004
        Me.rtbVoiceQCNB.Tag = ""
        Me.rtbVoiceQCNB.Text = "34"
        '
        'rbVoiceQCNB
        '
        Me.rbVoiceQCNB.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.rbVoiceQCNB.AutoSize = True
        Me.rbVoiceQCNB.BackColor = System.Drawing.SystemColors.Control
        Me.tlpVoice.SetColumnSpan(Me.rbVoiceQCNB, 2)
        Me.rbVoiceQCNB.Cursor = System.Windows.Forms.Cursors.Default
        Me.rbVoiceQCNB.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbVoiceQCNB.Location = New System.Drawing.Point(3, 84)
        Me.rbVoiceQCNB.Name = "rbVoiceQCNB"
        Me.rbVoiceQCNB.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rbVoiceQCNB.Size = New System.Drawing.Size(92, 17)
        Me.rbVoiceQCNB.TabIndex = 3
        Me.rbVoiceQCNB.Text = "Voice with QC"
        Me.rbVoiceQCNB.UseVisualStyleBackColor = False
        '
        'rtbVoiceDevHelp
        '
        Me.rtbVoiceDevHelp.BackColor = System.Drawing.Color.White
        Me.rtbVoiceDevHelp.Location = New System.Drawing.Point(277, 6)
        Me.rtbVoiceDevHelp.Name = "rtbVoiceDevHelp"
        Me.rtbVoiceDevHelp.ReadOnly = True
        Me.rtbVoiceDevHelp.Size = New System.Drawing.Size(372, 350)
        Me.rtbVoiceDevHelp.TabIndex = 1
        Me.rtbVoiceDevHelp.TabStop = False
        Me.rtbVoiceDevHelp.Text = resources.GetString("rtbVoiceDevHelp.Text")
        '
        'pnl2Tone
        '
        Me.pnl2Tone.Controls.Add(Me.lbl2Tone)
        Me.pnl2Tone.Controls.Add(Me.pnl2Tone2)
        Me.pnl2Tone.Enabled = False
        Me.pnl2Tone.Location = New System.Drawing.Point(3, 383)
        Me.pnl2Tone.Name = "pnl2Tone"
        Me.pnl2Tone.Size = New System.Drawing.Size(657, 369)
        Me.pnl2Tone.TabIndex = 10010
        '
        'lbl2Tone
        '
        Me.lbl2Tone.AutoSize = True
        Me.lbl2Tone.Location = New System.Drawing.Point(16, -1)
        Me.lbl2Tone.Name = "lbl2Tone"
        Me.lbl2Tone.Size = New System.Drawing.Size(37, 13)
        Me.lbl2Tone.TabIndex = 0
        Me.lbl2Tone.Text = "DTMF"
        '
        'pnl2Tone2
        '
        Me.pnl2Tone2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnl2Tone2.Controls.Add(Me.rtbDTMFDevHelp)
        Me.pnl2Tone2.Controls.Add(Me.tlpDTMF)
        Me.pnl2Tone2.Location = New System.Drawing.Point(3, 5)
        Me.pnl2Tone2.Name = "pnl2Tone2"
        Me.pnl2Tone2.Size = New System.Drawing.Size(654, 361)
        Me.pnl2Tone2.TabIndex = 0
        '
        'rtbDTMFDevHelp
        '
        Me.rtbDTMFDevHelp.BackColor = System.Drawing.Color.White
        Me.rtbDTMFDevHelp.Location = New System.Drawing.Point(277, 6)
        Me.rtbDTMFDevHelp.Name = "rtbDTMFDevHelp"
        Me.rtbDTMFDevHelp.ReadOnly = True
        Me.rtbDTMFDevHelp.Size = New System.Drawing.Size(372, 350)
        Me.rtbDTMFDevHelp.TabIndex = 1
        Me.rtbDTMFDevHelp.TabStop = False
        Me.rtbDTMFDevHelp.Text = resources.GetString("rtbDTMFDevHelp.Text")
        '
        'tlpDTMF
        '
        Me.tlpDTMF.ColumnCount = 3
        Me.tlpDTMF.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.tlpDTMF.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 35.07463!))
        Me.tlpDTMF.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 31.71642!))
        Me.tlpDTMF.Controls.Add(Me.rb2toneWBDev, 0, 6)
        Me.tlpDTMF.Controls.Add(Me.cmdDTMFCancel, 2, 8)
        Me.tlpDTMF.Controls.Add(Me.hsbDTMFAdjust, 0, 7)
        Me.tlpDTMF.Controls.Add(Me.cmdDTMFSave, 1, 8)
        Me.tlpDTMF.Controls.Add(Me.cmdDTMFTune, 0, 8)
        Me.tlpDTMF.Controls.Add(Me.rbDTMF_NBDev, 0, 0)
        Me.tlpDTMF.Controls.Add(Me.rtbDTMF_NBDev, 2, 0)
        Me.tlpDTMF.Controls.Add(Me.rbDTMFStartDly, 0, 1)
        Me.tlpDTMF.Controls.Add(Me.rtbDTMFStartDly, 2, 1)
        Me.tlpDTMF.Controls.Add(Me.rtb2toneWBDev, 2, 6)
        Me.tlpDTMF.Controls.Add(Me.rbDTMFOnTime, 0, 2)
        Me.tlpDTMF.Controls.Add(Me.rtbDTMFOnTime, 2, 2)
        Me.tlpDTMF.Controls.Add(Me.rbDTMFOffTime, 0, 3)
        Me.tlpDTMF.Controls.Add(Me.rtbDTMFOffTime, 2, 3)
        Me.tlpDTMF.Controls.Add(Me.rbTwoToneEnStartDel, 0, 4)
        Me.tlpDTMF.Controls.Add(Me.rtbTwoToneEnStartDel, 2, 4)
        Me.tlpDTMF.Controls.Add(Me.rbSidetoneLvl, 0, 5)
        Me.tlpDTMF.Controls.Add(Me.rtbSidetoneLvl, 2, 5)
        Me.tlpDTMF.Location = New System.Drawing.Point(3, 17)
        Me.tlpDTMF.Name = "tlpDTMF"
        Me.tlpDTMF.RowCount = 9
        Me.tlpDTMF.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.tlpDTMF.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.tlpDTMF.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.tlpDTMF.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.tlpDTMF.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.tlpDTMF.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.tlpDTMF.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.tlpDTMF.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.tlpDTMF.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.tlpDTMF.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpDTMF.Size = New System.Drawing.Size(268, 339)
        Me.tlpDTMF.TabIndex = 0
        '
        'rb2toneWBDev
        '
        Me.rb2toneWBDev.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.rb2toneWBDev.AutoSize = True
        Me.rb2toneWBDev.BackColor = System.Drawing.SystemColors.Control
        Me.rb2toneWBDev.Cursor = System.Windows.Forms.Cursors.Default
        Me.rb2toneWBDev.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rb2toneWBDev.Location = New System.Drawing.Point(3, 232)
        Me.rb2toneWBDev.Name = "rb2toneWBDev"
        Me.rb2toneWBDev.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rb2toneWBDev.Size = New System.Drawing.Size(83, 17)
        Me.rb2toneWBDev.TabIndex = 0
        Me.rb2toneWBDev.Text = "Wide Band Deviation"
        Me.rb2toneWBDev.UseVisualStyleBackColor = False
        Me.rb2toneWBDev.Visible = False
        '
        'cmdDTMFCancel
        '
        Me.cmdDTMFCancel.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.cmdDTMFCancel.BackColor = System.Drawing.SystemColors.Control
        Me.cmdDTMFCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdDTMFCancel.Enabled = False
        Me.cmdDTMFCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDTMFCancel.Location = New System.Drawing.Point(185, 305)
        Me.cmdDTMFCancel.Name = "cmdDTMFCancel"
        Me.cmdDTMFCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdDTMFCancel.Size = New System.Drawing.Size(65, 25)
        Me.cmdDTMFCancel.TabIndex = 11
        Me.cmdDTMFCancel.Text = "Cancel"
        Me.cmdDTMFCancel.UseVisualStyleBackColor = False
        '
        'hsbDTMFAdjust
        '
        Me.hsbDTMFAdjust.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.tlpDTMF.SetColumnSpan(Me.hsbDTMFAdjust, 3)
        Me.hsbDTMFAdjust.Cursor = System.Windows.Forms.Cursors.Default
        Me.hsbDTMFAdjust.Enabled = False
        Me.hsbDTMFAdjust.Location = New System.Drawing.Point(9, 267)
        Me.hsbDTMFAdjust.Maximum = 264
        Me.hsbDTMFAdjust.Name = "hsbDTMFAdjust"
        Me.hsbDTMFAdjust.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.hsbDTMFAdjust.Size = New System.Drawing.Size(250, 20)
        Me.hsbDTMFAdjust.TabIndex = 9
        Me.hsbDTMFAdjust.TabStop = True
        '
        'cmdDTMFSave
        '
        Me.cmdDTMFSave.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.cmdDTMFSave.BackColor = System.Drawing.SystemColors.Control
        Me.cmdDTMFSave.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdDTMFSave.Enabled = False
        Me.cmdDTMFSave.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDTMFSave.Location = New System.Drawing.Point(103, 305)
        Me.cmdDTMFSave.Name = "cmdDTMFSave"
        Me.cmdDTMFSave.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdDTMFSave.Size = New System.Drawing.Size(65, 25)
        Me.cmdDTMFSave.TabIndex = 10
        Me.cmdDTMFSave.Text = "Save"
        Me.cmdDTMFSave.UseVisualStyleBackColor = False
        '
        'cmdDTMFTune
        '
        Me.cmdDTMFTune.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.cmdDTMFTune.BackColor = System.Drawing.SystemColors.Control
        Me.cmdDTMFTune.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdDTMFTune.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDTMFTune.Location = New System.Drawing.Point(21, 305)
        Me.cmdDTMFTune.Name = "cmdDTMFTune"
        Me.cmdDTMFTune.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdDTMFTune.Size = New System.Drawing.Size(65, 25)
        Me.cmdDTMFTune.TabIndex = 8
        Me.cmdDTMFTune.Text = "Tune"
        Me.cmdDTMFTune.UseVisualStyleBackColor = False
        '
        'rbDTMF_NBDev
        '
        Me.rbDTMF_NBDev.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.rbDTMF_NBDev.AutoSize = True
        Me.rbDTMF_NBDev.BackColor = System.Drawing.SystemColors.Control
        Me.rbDTMF_NBDev.Checked = True
        Me.tlpDTMF.SetColumnSpan(Me.rbDTMF_NBDev, 2)
        Me.rbDTMF_NBDev.Cursor = System.Windows.Forms.Cursors.Default
        Me.rbDTMF_NBDev.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbDTMF_NBDev.Location = New System.Drawing.Point(3, 10)
        Me.rbDTMF_NBDev.Name = "rbDTMF_NBDev"
        Me.rbDTMF_NBDev.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rbDTMF_NBDev.Size = New System.Drawing.Size(135, 17)
        Me.rbDTMF_NBDev.TabIndex = 1
        Me.rbDTMF_NBDev.TabStop = True
        Me.rbDTMF_NBDev.Text = "Narrow Band Deviation"
        Me.rbDTMF_NBDev.UseVisualStyleBackColor = False
        '
        'rbDTMFStartDly
        '
        Me.rbDTMFStartDly.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.rbDTMFStartDly.AutoSize = True
        Me.rbDTMFStartDly.BackColor = System.Drawing.SystemColors.Control
        Me.tlpDTMF.SetColumnSpan(Me.rbDTMFStartDly, 2)
        Me.rbDTMFStartDly.Cursor = System.Windows.Forms.Cursors.Default
        Me.rbDTMFStartDly.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbDTMFStartDly.Location = New System.Drawing.Point(3, 47)
        Me.rbDTMFStartDly.Name = "rbDTMFStartDly"
        Me.rbDTMFStartDly.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rbDTMFStartDly.Size = New System.Drawing.Size(134, 17)
        Me.rbDTMFStartDly.TabIndex = 2
        Me.rbDTMFStartDly.TabStop = True
        Me.rbDTMFStartDly.Text = "DTMF Start Delay (mS)"
        Me.rbDTMFStartDly.UseVisualStyleBackColor = False
        '
        'rtbDTMFStartDly
        '
        Me.rtbDTMFStartDly.AccessibleName = "DTMF Start Delay"
        Me.rtbDTMFStartDly.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.rtbDTMFStartDly.Enabled = False
        Me.rtbDTMFStartDly.Location = New System.Drawing.Point(232, 45)
        Me.rtbDTMFStartDly.MaxLength = 4
        Me.rtbDTMFStartDly.Name = "rtbDTMFStartDly"
        Me.rtbDTMFStartDly.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtbDTMFStartDly.Size = New System.Drawing.Size(33, 20)
        Me.rtbDTMFStartDly.TabIndex = 10003
        Me.rtbDTMFStartDly.Tag = "I|0|7968|"
        Me.rtbDTMFStartDly.Text = "34"
        '
        'rbDTMFOnTime
        '
        Me.rbDTMFOnTime.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.rbDTMFOnTime.AutoSize = True
        Me.rbDTMFOnTime.BackColor = System.Drawing.SystemColors.Control
        Me.tlpDTMF.SetColumnSpan(Me.rbDTMFOnTime, 2)
        Me.rbDTMFOnTime.Cursor = System.Windows.Forms.Cursors.Default
        Me.rbDTMFOnTime.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbDTMFOnTime.Location = New System.Drawing.Point(3, 84)
        Me.rbDTMFOnTime.Name = "rbDTMFOnTime"
        Me.rbDTMFOnTime.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rbDTMFOnTime.Size = New System.Drawing.Size(122, 17)
        Me.rbDTMFOnTime.TabIndex = 3
        Me.rbDTMFOnTime.TabStop = True
        Me.rbDTMFOnTime.Text = "DTMF On Time (mS)"
        Me.rbDTMFOnTime.UseVisualStyleBackColor = False
        '
        'rbDTMFOffTime
        '
        Me.rbDTMFOffTime.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.rbDTMFOffTime.AutoSize = True
        Me.rbDTMFOffTime.BackColor = System.Drawing.SystemColors.Control
        Me.tlpDTMF.SetColumnSpan(Me.rbDTMFOffTime, 2)
        Me.rbDTMFOffTime.Cursor = System.Windows.Forms.Cursors.Default
        Me.rbDTMFOffTime.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbDTMFOffTime.Location = New System.Drawing.Point(3, 121)
        Me.rbDTMFOffTime.Name = "rbDTMFOffTime"
        Me.rbDTMFOffTime.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rbDTMFOffTime.Size = New System.Drawing.Size(122, 17)
        Me.rbDTMFOffTime.TabIndex = 4
        Me.rbDTMFOffTime.TabStop = True
        Me.rbDTMFOffTime.Text = "DTMF Off Time (mS)"
        Me.rbDTMFOffTime.UseVisualStyleBackColor = False
        '
        'rbTwoToneEnStartDel
        '
        Me.rbTwoToneEnStartDel.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.rbTwoToneEnStartDel.AutoSize = True
        Me.rbTwoToneEnStartDel.BackColor = System.Drawing.SystemColors.Control
        Me.tlpDTMF.SetColumnSpan(Me.rbTwoToneEnStartDel, 2)
        Me.rbTwoToneEnStartDel.Cursor = System.Windows.Forms.Cursors.Default
        Me.rbTwoToneEnStartDel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbTwoToneEnStartDel.Location = New System.Drawing.Point(3, 158)
        Me.rbTwoToneEnStartDel.Name = "rbTwoToneEnStartDel"
        Me.rbTwoToneEnStartDel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rbTwoToneEnStartDel.Size = New System.Drawing.Size(176, 17)
        Me.rbTwoToneEnStartDel.TabIndex = 5
        Me.rbTwoToneEnStartDel.TabStop = True
        Me.rbTwoToneEnStartDel.Text = "2-Tone Encode Start Delay (mS)"
        Me.rbTwoToneEnStartDel.UseVisualStyleBackColor = False
        Me.rbTwoToneEnStartDel.Visible = False
        '
        'rtbTwoToneEnStartDel
        '
        Me.rtbTwoToneEnStartDel.AccessibleName = "2-Tone Encode Start Delay"
        Me.rtbTwoToneEnStartDel.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.rtbTwoToneEnStartDel.Enabled = False
        Me.rtbTwoToneEnStartDel.Location = New System.Drawing.Point(232, 156)
        Me.rtbTwoToneEnStartDel.MaxLength = 4
        Me.rtbTwoToneEnStartDel.Name = "rtbTwoToneEnStartDel"
        Me.rtbTwoToneEnStartDel.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtbTwoToneEnStartDel.Size = New System.Drawing.Size(33, 20)
        Me.rtbTwoToneEnStartDel.TabIndex = 10002
        Me.rtbTwoToneEnStartDel.Tag = "I|0|8000|"
        Me.rtbTwoToneEnStartDel.Text = "34"
        Me.rtbTwoToneEnStartDel.Visible = False
        '
        'rbSidetoneLvl
        '
        Me.rbSidetoneLvl.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.rbSidetoneLvl.AutoSize = True
        Me.rbSidetoneLvl.BackColor = System.Drawing.SystemColors.Control
        Me.tlpDTMF.SetColumnSpan(Me.rbSidetoneLvl, 2)
        Me.rbSidetoneLvl.Cursor = System.Windows.Forms.Cursors.Default
        Me.rbSidetoneLvl.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbSidetoneLvl.Location = New System.Drawing.Point(3, 195)
        Me.rbSidetoneLvl.Name = "rbSidetoneLvl"
        Me.rbSidetoneLvl.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rbSidetoneLvl.Size = New System.Drawing.Size(113, 17)
        Me.rbSidetoneLvl.TabIndex = 6
        Me.rbSidetoneLvl.TabStop = True
        Me.rbSidetoneLvl.Text = "Sidetone Level (%)"
        Me.rbSidetoneLvl.UseVisualStyleBackColor = False
        Me.rbSidetoneLvl.Visible = False
        '
        'rtbSidetoneLvl
        '
        Me.rtbSidetoneLvl.AccessibleName = "Sidetone Level"
        Me.rtbSidetoneLvl.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.rtbSidetoneLvl.Enabled = False
        Me.rtbSidetoneLvl.Location = New System.Drawing.Point(232, 193)
        Me.rtbSidetoneLvl.MaxLength = 3
        Me.rtbSidetoneLvl.Name = "rtbSidetoneLvl"
        Me.rtbSidetoneLvl.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtbSidetoneLvl.Size = New System.Drawing.Size(33, 20)
        Me.rtbSidetoneLvl.TabIndex = 10001
        Me.rtbSidetoneLvl.Tag = "I|0|100|"
        Me.rtbSidetoneLvl.Text = "25"
        Me.rtbSidetoneLvl.Visible = False
        '
        'pnlMisc
        '
        Me.pnlMisc.Controls.Add(Me.lblMisc)
        Me.pnlMisc.Controls.Add(Me.pnlMisc2)
        Me.pnlMisc.Enabled = False
        Me.pnlMisc.Location = New System.Drawing.Point(3, 758)
        Me.pnlMisc.Name = "pnlMisc"
        Me.pnlMisc.Size = New System.Drawing.Size(657, 369)
        Me.pnlMisc.TabIndex = 10012
        '
        'lblMisc
        '
        Me.lblMisc.AutoSize = True
        Me.lblMisc.Location = New System.Drawing.Point(16, -2)
        Me.lblMisc.Name = "lblMisc"
        Me.lblMisc.Size = New System.Drawing.Size(29, 13)
        Me.lblMisc.TabIndex = 0
        Me.lblMisc.Text = "Misc"
        '
        'pnlMisc2
        '
        Me.pnlMisc2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlMisc2.Controls.Add(Me.rtbMiscHelp)
        Me.pnlMisc2.Controls.Add(Me.tlpMisc)
        Me.pnlMisc2.Location = New System.Drawing.Point(3, 5)
        Me.pnlMisc2.Name = "pnlMisc2"
        Me.pnlMisc2.Size = New System.Drawing.Size(654, 361)
        Me.pnlMisc2.TabIndex = 0
        '
        'rtbMiscHelp
        '
        Me.rtbMiscHelp.BackColor = System.Drawing.Color.White
        Me.rtbMiscHelp.Location = New System.Drawing.Point(277, 6)
        Me.rtbMiscHelp.Name = "rtbMiscHelp"
        Me.rtbMiscHelp.ReadOnly = True
        Me.rtbMiscHelp.Size = New System.Drawing.Size(372, 350)
        Me.rtbMiscHelp.TabIndex = 1
        Me.rtbMiscHelp.Text = resources.GetString("rtbMiscHelp.Text")
        '
        'tlpMisc
        '
        Me.tlpMisc.ColumnCount = 3
        Me.tlpMisc.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.tlpMisc.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.tlpMisc.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.tlpMisc.Controls.Add(Me.rtbDMR_HANGTIME, 2, 5)
        Me.tlpMisc.Controls.Add(Me.rbDMR_HANGTIME, 0, 5)
        Me.tlpMisc.Controls.Add(Me.rtbSqHys, 2, 0)
        Me.tlpMisc.Controls.Add(Me.rbCODEC_TX_GAIN, 0, 4)
        Me.tlpMisc.Controls.Add(Me.rbDMR_RSSI_Detect, 0, 1)
        Me.tlpMisc.Controls.Add(Me._cmdSave_6, 1, 8)
        Me.tlpMisc.Controls.Add(Me._cmdCancel_6, 2, 8)
        Me.tlpMisc.Controls.Add(Me.rbSqHys, 0, 0)
        Me.tlpMisc.Controls.Add(Me._cmdTune_6, 0, 8)
        Me.tlpMisc.Controls.Add(Me._hsbAdjust_6, 0, 7)
        Me.tlpMisc.Controls.Add(Me.rtbDMR_RSSI_Detect, 2, 1)
        Me.tlpMisc.Controls.Add(Me.rbCS_Thresh, 0, 2)
        Me.tlpMisc.Controls.Add(Me.rbCODEC_RX_GAIN, 0, 3)
        Me.tlpMisc.Controls.Add(Me.rtbCS_Thresh, 2, 2)
        Me.tlpMisc.Controls.Add(Me.rtbCODEC_RX_GAIN, 2, 3)
        Me.tlpMisc.Controls.Add(Me.rtbCODEC_TX_GAIN, 2, 4)
        Me.tlpMisc.Location = New System.Drawing.Point(3, 17)
        Me.tlpMisc.Name = "tlpMisc"
        Me.tlpMisc.RowCount = 9
        Me.tlpMisc.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.tlpMisc.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.tlpMisc.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.tlpMisc.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.tlpMisc.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.tlpMisc.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.tlpMisc.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.tlpMisc.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.tlpMisc.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.tlpMisc.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpMisc.Size = New System.Drawing.Size(268, 339)
        Me.tlpMisc.TabIndex = 0
        Me.tlpMisc.TabStop = True
        '
        'rtbDMR_HANGTIME
        '
        Me.rtbDMR_HANGTIME.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.rtbDMR_HANGTIME.Enabled = False
        Me.rtbDMR_HANGTIME.Location = New System.Drawing.Point(232, 193)
        Me.rtbDMR_HANGTIME.MaxLength = 4
        Me.rtbDMR_HANGTIME.Name = "rtbDMR_HANGTIME"
        Me.rtbDMR_HANGTIME.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtbDMR_HANGTIME.Size = New System.Drawing.Size(33, 20)
        Me.rtbDMR_HANGTIME.TabIndex = 10016
        Me.rtbDMR_HANGTIME.Tag = ""
        Me.rtbDMR_HANGTIME.Text = "34"
        '
        'rbDMR_HANGTIME
        '
        Me.rbDMR_HANGTIME.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.rbDMR_HANGTIME.AutoSize = True
        Me.rbDMR_HANGTIME.BackColor = System.Drawing.SystemColors.Control
        Me.tlpMisc.SetColumnSpan(Me.rbDMR_HANGTIME, 2)
        Me.rbDMR_HANGTIME.Cursor = System.Windows.Forms.Cursors.Default
        Me.rbDMR_HANGTIME.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbDMR_HANGTIME.Location = New System.Drawing.Point(3, 195)
        Me.rbDMR_HANGTIME.Name = "rbDMR_HANGTIME"
        Me.rbDMR_HANGTIME.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rbDMR_HANGTIME.Size = New System.Drawing.Size(137, 17)
        Me.rbDMR_HANGTIME.TabIndex = 10015
        Me.rbDMR_HANGTIME.Text = "DMR_HANGTIME (mS)"
        Me.rbDMR_HANGTIME.UseVisualStyleBackColor = False
        '
        'rtbSqHys
        '
        Me.rtbSqHys.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.rtbSqHys.Enabled = False
        Me.rtbSqHys.Location = New System.Drawing.Point(232, 8)
        Me.rtbSqHys.MaxLength = 4
        Me.rtbSqHys.Name = "rtbSqHys"
        Me.rtbSqHys.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtbSqHys.Size = New System.Drawing.Size(33, 20)
        Me.rtbSqHys.TabIndex = 10014
        Me.rtbSqHys.Tag = ""
        Me.rtbSqHys.Text = "34"
        '
        'rbCODEC_TX_GAIN
        '
        Me.rbCODEC_TX_GAIN.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.rbCODEC_TX_GAIN.AutoSize = True
        Me.rbCODEC_TX_GAIN.BackColor = System.Drawing.SystemColors.Control
        Me.tlpMisc.SetColumnSpan(Me.rbCODEC_TX_GAIN, 2)
        Me.rbCODEC_TX_GAIN.Cursor = System.Windows.Forms.Cursors.Default
        Me.rbCODEC_TX_GAIN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbCODEC_TX_GAIN.Location = New System.Drawing.Point(3, 158)
        Me.rbCODEC_TX_GAIN.Name = "rbCODEC_TX_GAIN"
        Me.rbCODEC_TX_GAIN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rbCODEC_TX_GAIN.Size = New System.Drawing.Size(148, 17)
        Me.rbCODEC_TX_GAIN.TabIndex = 10013
        Me.rbCODEC_TX_GAIN.Text = "CODEC_TX_GAIN (DMR)"
        Me.rbCODEC_TX_GAIN.UseVisualStyleBackColor = False
        '
        'rbDMR_RSSI_Detect
        '
        Me.rbDMR_RSSI_Detect.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.rbDMR_RSSI_Detect.AutoSize = True
        Me.rbDMR_RSSI_Detect.BackColor = System.Drawing.SystemColors.Control
        Me.tlpMisc.SetColumnSpan(Me.rbDMR_RSSI_Detect, 2)
        Me.rbDMR_RSSI_Detect.Cursor = System.Windows.Forms.Cursors.Default
        Me.rbDMR_RSSI_Detect.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbDMR_RSSI_Detect.Location = New System.Drawing.Point(3, 47)
        Me.rbDMR_RSSI_Detect.Name = "rbDMR_RSSI_Detect"
        Me.rbDMR_RSSI_Detect.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rbDMR_RSSI_Detect.Size = New System.Drawing.Size(131, 17)
        Me.rbDMR_RSSI_Detect.TabIndex = 1
        Me.rbDMR_RSSI_Detect.TabStop = True
        Me.rbDMR_RSSI_Detect.Text = "RSSI detection (DMR)"
        Me.rbDMR_RSSI_Detect.UseVisualStyleBackColor = False
        '
        '_cmdSave_6
        '
        Me._cmdSave_6.Anchor = System.Windows.Forms.AnchorStyles.None
        Me._cmdSave_6.BackColor = System.Drawing.SystemColors.Control
        Me._cmdSave_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdSave_6.Enabled = False
        Me._cmdSave_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdSave_6.Location = New System.Drawing.Point(101, 305)
        Me._cmdSave_6.Name = "_cmdSave_6"
        Me._cmdSave_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdSave_6.Size = New System.Drawing.Size(65, 25)
        Me._cmdSave_6.TabIndex = 6
        Me._cmdSave_6.Text = "&Save"
        Me._cmdSave_6.UseVisualStyleBackColor = False
        '
        '_cmdCancel_6
        '
        Me._cmdCancel_6.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me._cmdCancel_6.BackColor = System.Drawing.SystemColors.Control
        Me._cmdCancel_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdCancel_6.Enabled = False
        Me._cmdCancel_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdCancel_6.Location = New System.Drawing.Point(181, 305)
        Me._cmdCancel_6.Name = "_cmdCancel_6"
        Me._cmdCancel_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdCancel_6.Size = New System.Drawing.Size(65, 25)
        Me._cmdCancel_6.TabIndex = 7
        Me._cmdCancel_6.Text = "&Cancel"
        Me._cmdCancel_6.UseVisualStyleBackColor = False
        '
        'rbSqHys
        '
        Me.rbSqHys.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.rbSqHys.AutoSize = True
        Me.rbSqHys.BackColor = System.Drawing.SystemColors.Control
        Me.rbSqHys.Checked = True
        Me.tlpMisc.SetColumnSpan(Me.rbSqHys, 2)
        Me.rbSqHys.Cursor = System.Windows.Forms.Cursors.Default
        Me.rbSqHys.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbSqHys.Location = New System.Drawing.Point(3, 10)
        Me.rbSqHys.Name = "rbSqHys"
        Me.rbSqHys.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rbSqHys.Size = New System.Drawing.Size(113, 17)
        Me.rbSqHys.TabIndex = 0
        Me.rbSqHys.TabStop = True
        Me.rbSqHys.Text = "Squelch hysteresis"
        Me.rbSqHys.UseVisualStyleBackColor = False
        '
        '_cmdTune_6
        '
        Me._cmdTune_6.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me._cmdTune_6.BackColor = System.Drawing.SystemColors.Control
        Me._cmdTune_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdTune_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdTune_6.Location = New System.Drawing.Point(21, 305)
        Me._cmdTune_6.Name = "_cmdTune_6"
        Me._cmdTune_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdTune_6.Size = New System.Drawing.Size(65, 25)
        Me._cmdTune_6.TabIndex = 4
        Me._cmdTune_6.Text = "&Tune"
        Me._cmdTune_6.UseVisualStyleBackColor = False
        '
        '_hsbAdjust_6
        '
        Me._hsbAdjust_6.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.tlpMisc.SetColumnSpan(Me._hsbAdjust_6, 3)
        Me._hsbAdjust_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._hsbAdjust_6.Enabled = False
        Me._hsbAdjust_6.Location = New System.Drawing.Point(9, 267)
        Me._hsbAdjust_6.Maximum = 72
        Me._hsbAdjust_6.Name = "_hsbAdjust_6"
        Me._hsbAdjust_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._hsbAdjust_6.Size = New System.Drawing.Size(250, 20)
        Me._hsbAdjust_6.TabIndex = 5
        Me._hsbAdjust_6.TabStop = True
        '
        'rtbDMR_RSSI_Detect
        '
        Me.rtbDMR_RSSI_Detect.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.rtbDMR_RSSI_Detect.Enabled = False
        Me.rtbDMR_RSSI_Detect.Location = New System.Drawing.Point(232, 45)
        Me.rtbDMR_RSSI_Detect.MaxLength = 4
        Me.rtbDMR_RSSI_Detect.Name = "rtbDMR_RSSI_Detect"
        Me.rtbDMR_RSSI_Detect.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtbDMR_RSSI_Detect.Size = New System.Drawing.Size(33, 20)
        Me.rtbDMR_RSSI_Detect.TabIndex = 10001
        Me.rtbDMR_RSSI_Detect.Tag = ""
        Me.rtbDMR_RSSI_Detect.Text = "34"
        '
        'rbCS_Thresh
        '
        Me.rbCS_Thresh.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.rbCS_Thresh.AutoSize = True
        Me.rbCS_Thresh.BackColor = System.Drawing.SystemColors.Control
        Me.tlpMisc.SetColumnSpan(Me.rbCS_Thresh, 2)
        Me.rbCS_Thresh.Cursor = System.Windows.Forms.Cursors.Default
        Me.rbCS_Thresh.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbCS_Thresh.Location = New System.Drawing.Point(3, 84)
        Me.rbCS_Thresh.Name = "rbCS_Thresh"
        Me.rbCS_Thresh.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rbCS_Thresh.Size = New System.Drawing.Size(121, 17)
        Me.rbCS_Thresh.TabIndex = 2
        Me.rbCS_Thresh.Text = "CS THRESH (DMR)"
        Me.rbCS_Thresh.UseVisualStyleBackColor = False
        '
        'rbCODEC_RX_GAIN
        '
        Me.rbCODEC_RX_GAIN.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.rbCODEC_RX_GAIN.AutoSize = True
        Me.rbCODEC_RX_GAIN.BackColor = System.Drawing.SystemColors.Control
        Me.tlpMisc.SetColumnSpan(Me.rbCODEC_RX_GAIN, 2)
        Me.rbCODEC_RX_GAIN.Cursor = System.Windows.Forms.Cursors.Default
        Me.rbCODEC_RX_GAIN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbCODEC_RX_GAIN.Location = New System.Drawing.Point(3, 121)
        Me.rbCODEC_RX_GAIN.Name = "rbCODEC_RX_GAIN"
        Me.rbCODEC_RX_GAIN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rbCODEC_RX_GAIN.Size = New System.Drawing.Size(149, 17)
        Me.rbCODEC_RX_GAIN.TabIndex = 3
        Me.rbCODEC_RX_GAIN.Text = "CODEC_RX_GAIN (DMR)"
        Me.rbCODEC_RX_GAIN.UseVisualStyleBackColor = False
        '
        'rtbCS_Thresh
        '
        Me.rtbCS_Thresh.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.rtbCS_Thresh.Enabled = False
        Me.rtbCS_Thresh.Location = New System.Drawing.Point(232, 82)
        Me.rtbCS_Thresh.MaxLength = 4
        Me.rtbCS_Thresh.Name = "rtbCS_Thresh"
        Me.rtbCS_Thresh.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtbCS_Thresh.Size = New System.Drawing.Size(33, 20)
        Me.rtbCS_Thresh.TabIndex = 10002
        Me.rtbCS_Thresh.Tag = ""
        Me.rtbCS_Thresh.Text = "34"
        '
        'rtbCODEC_RX_GAIN
        '
        Me.rtbCODEC_RX_GAIN.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.rtbCODEC_RX_GAIN.Enabled = False
        Me.rtbCODEC_RX_GAIN.Location = New System.Drawing.Point(232, 119)
        Me.rtbCODEC_RX_GAIN.MaxLength = 4
        Me.rtbCODEC_RX_GAIN.Name = "rtbCODEC_RX_GAIN"
        Me.rtbCODEC_RX_GAIN.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtbCODEC_RX_GAIN.Size = New System.Drawing.Size(33, 20)
        Me.rtbCODEC_RX_GAIN.TabIndex = 10003
        Me.rtbCODEC_RX_GAIN.Tag = ""
        Me.rtbCODEC_RX_GAIN.Text = "34"
        '
        'rtbCODEC_TX_GAIN
        '
        Me.rtbCODEC_TX_GAIN.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.rtbCODEC_TX_GAIN.Enabled = False
        Me.rtbCODEC_TX_GAIN.Location = New System.Drawing.Point(232, 156)
        Me.rtbCODEC_TX_GAIN.MaxLength = 4
        Me.rtbCODEC_TX_GAIN.Name = "rtbCODEC_TX_GAIN"
        Me.rtbCODEC_TX_GAIN.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtbCODEC_TX_GAIN.Size = New System.Drawing.Size(33, 20)
        Me.rtbCODEC_TX_GAIN.TabIndex = 10000
        Me.rtbCODEC_TX_GAIN.Tag = ""
        Me.rtbCODEC_TX_GAIN.Text = "34"
        '
        'pnlPower
        '
        Me.pnlPower.Controls.Add(Me.lblPower)
        Me.pnlPower.Controls.Add(Me.pnlPower2)
        Me.pnlPower.Enabled = False
        Me.pnlPower.Location = New System.Drawing.Point(3, 1133)
        Me.pnlPower.Name = "pnlPower"
        Me.pnlPower.Size = New System.Drawing.Size(657, 369)
        Me.pnlPower.TabIndex = 10011
        '
        'lblPower
        '
        Me.lblPower.AutoSize = True
        Me.lblPower.Location = New System.Drawing.Point(16, -2)
        Me.lblPower.Name = "lblPower"
        Me.lblPower.Size = New System.Drawing.Size(37, 13)
        Me.lblPower.TabIndex = 0
        Me.lblPower.Text = "Power"
        '
        'pnlPower2
        '
        Me.pnlPower2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlPower2.Controls.Add(Me.rtbPowerHelp)
        Me.pnlPower2.Controls.Add(Me.tlpPower)
        Me.pnlPower2.Location = New System.Drawing.Point(3, 5)
        Me.pnlPower2.Name = "pnlPower2"
        Me.pnlPower2.Size = New System.Drawing.Size(654, 361)
        Me.pnlPower2.TabIndex = 0
        '
        'rtbPowerHelp
        '
        Me.rtbPowerHelp.BackColor = System.Drawing.Color.White
        Me.rtbPowerHelp.Location = New System.Drawing.Point(277, 6)
        Me.rtbPowerHelp.Name = "rtbPowerHelp"
        Me.rtbPowerHelp.ReadOnly = True
        Me.rtbPowerHelp.Size = New System.Drawing.Size(372, 350)
        Me.rtbPowerHelp.TabIndex = 1
        Me.rtbPowerHelp.TabStop = False
        Me.rtbPowerHelp.Text = resources.GetString("rtbPowerHelp.Text")
        '
        'tlpPower
        '
        Me.tlpPower.ColumnCount = 3
        Me.tlpPower.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.tlpPower.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.tlpPower.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.tlpPower.Controls.Add(Me.rbDigitalPwr, 0, 1)
        Me.tlpPower.Controls.Add(Me.cmdPowerSave, 1, 8)
        Me.tlpPower.Controls.Add(Me.cmdPowerCancel, 2, 8)
        Me.tlpPower.Controls.Add(Me.rbAnalogPwr, 0, 0)
        Me.tlpPower.Controls.Add(Me.cmdPowerTune, 0, 8)
        Me.tlpPower.Controls.Add(Me.hsbPowerAdjust, 0, 7)
        Me.tlpPower.Controls.Add(Me.rtbAnalogPwr, 2, 0)
        Me.tlpPower.Controls.Add(Me.rtbDigitalPwr, 2, 1)
        Me.tlpPower.Controls.Add(Me._OptSelect_23, 0, 5)
        Me.tlpPower.Controls.Add(Me._OptSelect_22, 0, 4)
        Me.tlpPower.Controls.Add(Me.rtbHighPwrBal, 2, 5)
        Me.tlpPower.Controls.Add(Me.rtbLowPwrBal, 2, 4)
        Me.tlpPower.Location = New System.Drawing.Point(3, 17)
        Me.tlpPower.Name = "tlpPower"
        Me.tlpPower.RowCount = 9
        Me.tlpPower.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.tlpPower.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.tlpPower.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.tlpPower.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.tlpPower.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.tlpPower.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.tlpPower.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.tlpPower.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.tlpPower.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.tlpPower.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpPower.Size = New System.Drawing.Size(268, 339)
        Me.tlpPower.TabIndex = 0
        Me.tlpPower.TabStop = True
        '
        'rbDigitalPwr
        '
        Me.rbDigitalPwr.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.rbDigitalPwr.AutoSize = True
        Me.rbDigitalPwr.BackColor = System.Drawing.SystemColors.Control
        Me.tlpPower.SetColumnSpan(Me.rbDigitalPwr, 2)
        Me.rbDigitalPwr.Cursor = System.Windows.Forms.Cursors.Default
        Me.rbDigitalPwr.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbDigitalPwr.Location = New System.Drawing.Point(3, 47)
        Me.rbDigitalPwr.Name = "rbDigitalPwr"
        Me.rbDigitalPwr.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rbDigitalPwr.Size = New System.Drawing.Size(87, 17)
        Me.rbDigitalPwr.TabIndex = 1
        Me.rbDigitalPwr.TabStop = True
        Me.rbDigitalPwr.Text = "Digital Power"
        Me.rbDigitalPwr.UseVisualStyleBackColor = False
        '
        'cmdPowerSave
        '
        Me.cmdPowerSave.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.cmdPowerSave.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPowerSave.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdPowerSave.Enabled = False
        Me.cmdPowerSave.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPowerSave.Location = New System.Drawing.Point(101, 305)
        Me.cmdPowerSave.Name = "cmdPowerSave"
        Me.cmdPowerSave.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdPowerSave.Size = New System.Drawing.Size(65, 25)
        Me.cmdPowerSave.TabIndex = 6
        Me.cmdPowerSave.Text = "&Save"
        Me.cmdPowerSave.UseVisualStyleBackColor = False
        '
        'cmdPowerCancel
        '
        Me.cmdPowerCancel.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.cmdPowerCancel.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPowerCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdPowerCancel.Enabled = False
        Me.cmdPowerCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPowerCancel.Location = New System.Drawing.Point(181, 305)
        Me.cmdPowerCancel.Name = "cmdPowerCancel"
        Me.cmdPowerCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdPowerCancel.Size = New System.Drawing.Size(65, 25)
        Me.cmdPowerCancel.TabIndex = 7
        Me.cmdPowerCancel.Text = "&Cancel"
        Me.cmdPowerCancel.UseVisualStyleBackColor = False
        '
        'rbAnalogPwr
        '
        Me.rbAnalogPwr.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.rbAnalogPwr.AutoSize = True
        Me.rbAnalogPwr.BackColor = System.Drawing.SystemColors.Control
        Me.rbAnalogPwr.Checked = True
        Me.tlpPower.SetColumnSpan(Me.rbAnalogPwr, 2)
        Me.rbAnalogPwr.Cursor = System.Windows.Forms.Cursors.Default
        Me.rbAnalogPwr.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbAnalogPwr.Location = New System.Drawing.Point(3, 10)
        Me.rbAnalogPwr.Name = "rbAnalogPwr"
        Me.rbAnalogPwr.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rbAnalogPwr.Size = New System.Drawing.Size(91, 17)
        Me.rbAnalogPwr.TabIndex = 0
        Me.rbAnalogPwr.TabStop = True
        Me.rbAnalogPwr.Text = "Analog Power"
        Me.rbAnalogPwr.UseVisualStyleBackColor = False
        '
        'cmdPowerTune
        '
        Me.cmdPowerTune.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.cmdPowerTune.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPowerTune.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdPowerTune.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPowerTune.Location = New System.Drawing.Point(21, 305)
        Me.cmdPowerTune.Name = "cmdPowerTune"
        Me.cmdPowerTune.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdPowerTune.Size = New System.Drawing.Size(65, 25)
        Me.cmdPowerTune.TabIndex = 4
        Me.cmdPowerTune.Text = "&Tune"
        Me.cmdPowerTune.UseVisualStyleBackColor = False
        '
        'hsbPowerAdjust
        '
        Me.hsbPowerAdjust.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.tlpPower.SetColumnSpan(Me.hsbPowerAdjust, 3)
        Me.hsbPowerAdjust.Cursor = System.Windows.Forms.Cursors.Default
        Me.hsbPowerAdjust.Enabled = False
        Me.hsbPowerAdjust.Location = New System.Drawing.Point(9, 267)
        Me.hsbPowerAdjust.Maximum = 264
        Me.hsbPowerAdjust.Name = "hsbPowerAdjust"
        Me.hsbPowerAdjust.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.hsbPowerAdjust.Size = New System.Drawing.Size(250, 20)
        Me.hsbPowerAdjust.TabIndex = 5
        Me.hsbPowerAdjust.TabStop = True
        '
        'rtbAnalogPwr
        '
        Me.rtbAnalogPwr.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.rtbAnalogPwr.Enabled = False
        Me.rtbAnalogPwr.Location = New System.Drawing.Point(232, 8)
        Me.rtbAnalogPwr.MaxLength = 4
        Me.rtbAnalogPwr.Name = "rtbAnalogPwr"
        Me.rtbAnalogPwr.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtbAnalogPwr.Size = New System.Drawing.Size(33, 20)
        Me.rtbAnalogPwr.TabIndex = 10000
        Me.rtbAnalogPwr.Tag = ""
        Me.rtbAnalogPwr.Text = "34"
        '
        'rtbDigitalPwr
        '
        Me.rtbDigitalPwr.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.rtbDigitalPwr.Enabled = False
        Me.rtbDigitalPwr.Location = New System.Drawing.Point(232, 45)
        Me.rtbDigitalPwr.MaxLength = 4
        Me.rtbDigitalPwr.Name = "rtbDigitalPwr"
        Me.rtbDigitalPwr.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtbDigitalPwr.Size = New System.Drawing.Size(33, 20)
        Me.rtbDigitalPwr.TabIndex = 10001
        Me.rtbDigitalPwr.Tag = ""
        Me.rtbDigitalPwr.Text = "34"
        '
        '_OptSelect_23
        '
        Me._OptSelect_23.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me._OptSelect_23.AutoSize = True
        Me._OptSelect_23.BackColor = System.Drawing.SystemColors.Control
        Me.tlpPower.SetColumnSpan(Me._OptSelect_23, 2)
        Me._OptSelect_23.Cursor = System.Windows.Forms.Cursors.Default
        Me._OptSelect_23.ForeColor = System.Drawing.SystemColors.ControlText
        Me._OptSelect_23.Location = New System.Drawing.Point(3, 195)
        Me._OptSelect_23.Name = "_OptSelect_23"
        Me._OptSelect_23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._OptSelect_23.Size = New System.Drawing.Size(122, 17)
        Me._OptSelect_23.TabIndex = 3
        Me._OptSelect_23.Text = "High Power Balance"
        Me._OptSelect_23.UseVisualStyleBackColor = False
        '
        '_OptSelect_22
        '
        Me._OptSelect_22.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me._OptSelect_22.AutoSize = True
        Me._OptSelect_22.BackColor = System.Drawing.SystemColors.Control
        Me.tlpPower.SetColumnSpan(Me._OptSelect_22, 2)
        Me._OptSelect_22.Cursor = System.Windows.Forms.Cursors.Default
        Me._OptSelect_22.ForeColor = System.Drawing.SystemColors.ControlText
        Me._OptSelect_22.Location = New System.Drawing.Point(3, 158)
        Me._OptSelect_22.Name = "_OptSelect_22"
        Me._OptSelect_22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._OptSelect_22.Size = New System.Drawing.Size(120, 17)
        Me._OptSelect_22.TabIndex = 2
        Me._OptSelect_22.Text = "Low Power Balance"
        Me._OptSelect_22.UseVisualStyleBackColor = False
        '
        'rtbHighPwrBal
        '
        Me.rtbHighPwrBal.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.rtbHighPwrBal.Enabled = False
        Me.rtbHighPwrBal.Location = New System.Drawing.Point(232, 193)
        Me.rtbHighPwrBal.MaxLength = 4
        Me.rtbHighPwrBal.Name = "rtbHighPwrBal"
        Me.rtbHighPwrBal.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtbHighPwrBal.Size = New System.Drawing.Size(33, 20)
        Me.rtbHighPwrBal.TabIndex = 10003
        Me.rtbHighPwrBal.Tag = ""
        Me.rtbHighPwrBal.Text = "34"
        '
        'rtbLowPwrBal
        '
        Me.rtbLowPwrBal.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.rtbLowPwrBal.Enabled = False

    End Sub
End Class
