Partial Class frmMain
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        cmdDMR_TX_Contacts.Location = New System.Drawing.Point(419, 1)
        cmdDMR_TX_Contacts.Name = "cmdDMR_TX_Contacts"
        cmdDMR_TX_Contacts.Size = New System.Drawing.Size(112, 23)
        cmdDMR_TX_Contacts.TabIndex = 13
        cmdDMR_TX_Contacts.Text = "P1 Contact List"
        cmdDMR_TX_Contacts.UseVisualStyleBackColor = True
        lblDMR_TX_Prim_Contact.AutoSize = True
        lblDMR_TX_Prim_Contact.BackColor = System.Drawing.SystemColors.Control
        lblDMR_TX_Prim_Contact.Cursor = System.Windows.Forms.Cursors.Default
        lblDMR_TX_Prim_Contact.ForeColor = System.Drawing.SystemColors.ControlText
        lblDMR_TX_Prim_Contact.Location = New System.Drawing.Point(3, 4)
        lblDMR_TX_Prim_Contact.Name = "lblDMR_TX_Prim_Contact"
        lblDMR_TX_Prim_Contact.RightToLeft = System.Windows.Forms.RightToLeft.No
        lblDMR_TX_Prim_Contact.Size = New System.Drawing.Size(61, 13)
        lblDMR_TX_Prim_Contact.TabIndex = 39
        lblDMR_TX_Prim_Contact.Text = "TX Contact"
        cmbDMR_TX_Prim_Contact.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        cmbDMR_TX_Prim_Contact.FormattingEnabled = True
        cmbDMR_TX_Prim_Contact.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15"})
        cmbDMR_TX_Prim_Contact.Location = New System.Drawing.Point(83, 1)
        cmbDMR_TX_Prim_Contact.Name = "cmbDMR_TX_Prim_Contact"
        cmbDMR_TX_Prim_Contact.Size = New System.Drawing.Size(134, 21)
        cmbDMR_TX_Prim_Contact.TabIndex = 12
        flpChanTX2.Controls.Add(Me.pnlChanDMR_TX)
        flpChanTX2.Controls.Add(Me.pnlChanAnalog_TX)
        flpChanTX2.Location = New System.Drawing.Point(2, 32)
        flpChanTX2.Name = "flpChanTX2"
        flpChanTX2.Size = New System.Drawing.Size(405, 30)
        flpChanTX2.TabIndex = 1
        pnlChanDMR_TX.Controls.Add(Me.chkRepeaterModeEn)
        pnlChanDMR_TX.Controls.Add(Me.cmbTX_ColorCode)
        pnlChanDMR_TX.Controls.Add(Me.lblTX_ColorCode)
        pnlChanDMR_TX.Location = New System.Drawing.Point(3, 3)
        pnlChanDMR_TX.Name = "pnlChanDMR_TX"
        pnlChanDMR_TX.Size = New System.Drawing.Size(402, 25)
        pnlChanDMR_TX.TabIndex = 1
        chkRepeaterModeEn.AutoSize = True
        chkRepeaterModeEn.Location = New System.Drawing.Point(278, 3)
        chkRepeaterModeEn.Name = "chkRepeaterModeEn"
        chkRepeaterModeEn.Size = New System.Drawing.Size(119, 17)
        chkRepeaterModeEn.TabIndex = 27
        chkRepeaterModeEn.Text = "Repeater Operation"
        chkRepeaterModeEn.UseVisualStyleBackColor = True
        cmbTX_ColorCode.Anchor = System.Windows.Forms.AnchorStyles.Right
        cmbTX_ColorCode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        cmbTX_ColorCode.FormattingEnabled = True
        cmbTX_ColorCode.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15"})
        cmbTX_ColorCode.Location = New System.Drawing.Point(80, 3)
        cmbTX_ColorCode.Name = "cmbTX_ColorCode"
        cmbTX_ColorCode.Size = New System.Drawing.Size(60, 21)
        cmbTX_ColorCode.TabIndex = 0
        lblTX_ColorCode.AutoSize = True
        lblTX_ColorCode.BackColor = System.Drawing.SystemColors.Control
        lblTX_ColorCode.Cursor = System.Windows.Forms.Cursors.Default
        lblTX_ColorCode.ForeColor = System.Drawing.SystemColors.ControlText
        lblTX_ColorCode.Location = New System.Drawing.Point(3, 6)
        lblTX_ColorCode.Name = "lblTX_ColorCode"
        lblTX_ColorCode.RightToLeft = System.Windows.Forms.RightToLeft.No
        lblTX_ColorCode.Size = New System.Drawing.Size(76, 13)
        lblTX_ColorCode.TabIndex = 0
        lblTX_ColorCode.Text = "TX Color Code"
        pnlChanAnalog_TX.Controls.Add(chkQCEncodePol)
        pnlChanAnalog_TX.Controls.Add(Me.lblTxScc)
        pnlChanAnalog_TX.Controls.Add(Me.cmbTxScc)
        pnlChanAnalog_TX.Controls.Add(Me.Label34)
        pnlChanAnalog_TX.Location = New System.Drawing.Point(3, 34)
        pnlChanAnalog_TX.Name = "pnlChanAnalog_TX"
        pnlChanAnalog_TX.Size = New System.Drawing.Size(327, 25)
        pnlChanAnalog_TX.TabIndex = 0
        chkQCEncodePol.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        chkQCEncodePol.AutoSize = True
        chkQCEncodePol.BackColor = System.Drawing.SystemColors.Control
        chkQCEncodePol.Cursor = System.Windows.Forms.Cursors.Default
        chkQCEncodePol.ForeColor = System.Drawing.SystemColors.ControlText
        chkQCEncodePol.Location = New System.Drawing.Point(209, 6)
        chkQCEncodePol.Name = "chkQCEncodePol"
        chkQCEncodePol.RightToLeft = System.Windows.Forms.RightToLeft.No
        chkQCEncodePol.Size = New System.Drawing.Size(79, 17)
        chkQCEncodePol.TabIndex = 0
        chkQCEncodePol.Text = "DQC Invert"
        chkQCEncodePol.UseVisualStyleBackColor = False
        lblTxScc.AutoSize = True
        lblTxScc.BackColor = System.Drawing.SystemColors.Control
        lblTxScc.Cursor = System.Windows.Forms.Cursors.Default
        lblTxScc.ForeColor = System.Drawing.SystemColors.ControlText
        lblTxScc.Location = New System.Drawing.Point(3, 6)
        lblTxScc.Name = "lblTxScc"
        lblTxScc.RightToLeft = System.Windows.Forms.RightToLeft.No
        lblTxScc.Size = New System.Drawing.Size(67, 13)
        lblTxScc.TabIndex = 0
        lblTxScc.Text = "TX QC/DQC"
        cmbTxScc.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        cmbTxScc.BackColor = System.Drawing.SystemColors.Window
        cmbTxScc.Cursor = System.Windows.Forms.Cursors.Default
        cmbTxScc.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        cmbTxScc.ForeColor = System.Drawing.SystemColors.WindowText
        cmbTxScc.Items.AddRange(New Object() {"00 None", "01 QC 67", "02 QC 71.9", "03 QC 74.4", "04 QC 77.0", "05 QC 79.7", "06 QC 82.5", "07 QC 85.4", "08 QC 88.5", "09 QC 91.5", _
                                              "10 QC 94.8", "11 QC 97.4", "12 QC 100.0", "13 QC 103.5", "14 QC 107.2", "15 QC 110.9", "16 QC 114.8", "17 QC 118.8", "18 QC 123.0", "19 QC 127.3", _
                                              "20 QC 131.8", "21 QC 136.5", "22 QC 141.3", "23 QC 146.2", "24 QC 151.4", "25 QC 156.7", "26 QC 162.2", "27 QC 167.9", "28 QC 173.8", "29 QC 179.9", _
                                              "30 QC 186.2", "31 QC 192.8", "32 QC 203.5", "33 QC 210.7", "34 QC 218.1", "35 QC 225.7", "36 QC 233.6", "37 QC 241.8", "38 QC 250.3", "39 QC 69.4", _
                                              "40 QC 159.8", "41 QC 165.5", "42 QC 171.3", "43 QC 177.3", "44 None", "45 QC 183.5", "46 QC 189.9", "47 QC 196.6", "48 QC 199.5", "49 QC 206.5", _
                                              "50 QC 229.1", "51 QC 254.1", "DQC 023", "DQC 025", "DQC 026", "DQC 031", "DQC 032", "DQC 036", "DQC 043", "DQC 047", _
                                              "DQC 051", "DQC 053", "DQC 054", "DQC 065", "DQC 071", "DQC 072", "DQC 073", "DQC 074", "DQC 114", "DQC 115", _
                                              "DQC 116", "DQC 122", "DQC 125", "DQC 131", "DQC 132", "DQC 134", "DQC 143", "DQC 145", "DQC 152", "DQC 155", _
                                              "DQC 156", "DQC 162", "DQC 165", "DQC 172", "DQC 174", "DQC 205", "DQC 212", "DQC 223", "DQC 225", "DQC 226", _
                                              "DQC 243", "DQC 244", "DQC 245", "DQC 246", "DQC 251", "DQC 252", "DQC 255", "DQC 261", "DQC 263", "DQC 265", _
                                              "DQC 266", "DQC 271", "DQC 274", "DQC 306", "DQC 311", "DQC 315", "DQC 325", "DQC 331", "DQC 332", "DQC 343", _
                                              "DQC 346", "DQC 351", "DQC 356", "DQC 364", "DQC 365", "DQC 371", "DQC 411", "DQC 412", "DQC 413", "DQC 423", _
                                              "DQC 431", "DQC 432", "DQC 445", "DQC 446", "DQC 452", "DQC 454", "DQC 455", "DQC 462", "DQC 464", "DQC 465", _
                                              "DQC 466", "DQC 503", "DQC 506", "DQC 516", "DQC 523", "DQC 532", "DQC 546", "DQC 565", "DQC 606", "DQC 612", _
                                              "DQC 624", "DQC 627", "DQC 631", "DQC 632", "DQC 645", "DQC 654", "DQC 662", "DQC 664", "DQC 703", "DQC 712", _
                                              "DQC 723", "DQC 731", "DQC 732", "DQC 734", "DQC 743", "DQC 754"})
        cmbTxScc.Location = New System.Drawing.Point(84, 2)
        cmbTxScc.Name = "cmbTxScc"
        cmbTxScc.RightToLeft = System.Windows.Forms.RightToLeft.No
        cmbTxScc.Size = New System.Drawing.Size(88, 21)
        cmbTxScc.TabIndex = 0
        Label34.AutoSize = True
        Label34.BackColor = System.Drawing.SystemColors.Control
        Label34.Cursor = System.Windows.Forms.Cursors.Default
        Label34.ForeColor = System.Drawing.SystemColors.ControlText
        Label34.Location = New System.Drawing.Point(178, 6)
        Label34.Name = "Label34"
        Label34.RightToLeft = System.Windows.Forms.RightToLeft.No
        Label34.Size = New System.Drawing.Size(20, 13)
        Label34.TabIndex = 29
        Label34.Text = "Hz"
        pnlChanReceiveFreq.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        pnlChanReceiveFreq.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        pnlChanReceiveFreq.Controls.Add(Me.pnlRXoptions)
        pnlChanReceiveFreq.Controls.Add(lblSquelcAnalog)
        pnlChanReceiveFreq.Controls.Add(cmbDMRSquelch)
        pnlChanReceiveFreq.Controls.Add(flpChanRX)
        pnlChanReceiveFreq.Controls.Add(lblSquelchDMR)
        pnlChanReceiveFreq.Controls.Add(lblSquelchAnalog)
        pnlChanReceiveFreq.Controls.Add(cmbAnalogSquelch)
        pnlChanReceiveFreq.Controls.Add(Label3)
        pnlChanReceiveFreq.Controls.Add(Label8)
        pnlChanReceiveFreq.Controls.Add(rtbRxFreq)
        pnlChanReceiveFreq.Location = New System.Drawing.Point(0, 118)
        pnlChanReceiveFreq.Name = "pnlChanReceiveFreq"
        pnlChanReceiveFreq.Size = New System.Drawing.Size(571, 142)
        pnlChanReceiveFreq.TabIndex = 1
        pnlRXoptions.Controls.Add(Me.chkDMR_AllCall)
        pnlRXoptions.Controls.Add(Me.chkRxRogerBeep)
        pnlRXoptions.Controls.Add(Me.chkMonitorLO)
        pnlRXoptions.Controls.Add(Me.chkScanResume)
        pnlRXoptions.Location = New System.Drawing.Point(416, 7)
        pnlRXoptions.Name = "pnlRXoptions"
        pnlRXoptions.Size = New System.Drawing.Size(145, 125)
        pnlRXoptions.TabIndex = 4
        chkDMR_AllCall.AutoSize = True
        chkDMR_AllCall.BackColor = System.Drawing.SystemColors.Control
        chkDMR_AllCall.Cursor = System.Windows.Forms.Cursors.Default
        chkDMR_AllCall.ForeColor = System.Drawing.SystemColors.ControlText
        chkDMR_AllCall.Location = New System.Drawing.Point(19, 106)
        chkDMR_AllCall.Name = "chkDMR_AllCall"
        chkDMR_AllCall.RightToLeft = System.Windows.Forms.RightToLeft.No
        chkDMR_AllCall.Size = New System.Drawing.Size(57, 17)
        chkDMR_AllCall.TabIndex = 570
        chkDMR_AllCall.Text = "All Call"
        chkDMR_AllCall.UseVisualStyleBackColor = False
        chkDMR_AllCall.Visible = False
        lblSquelcAnalog.AutoSize = True
        lblSquelcAnalog.Location = New System.Drawing.Point(118, 115)
        lblSquelcAnalog.Name = "lblSquelcAnalog"
        lblSquelcAnalog.Size = New System.Drawing.Size(40, 13)
        lblSquelcAnalog.TabIndex = 571
        lblSquelcAnalog.Text = "Analog"
        cmbDMRSquelch.BackColor = System.Drawing.SystemColors.Window
        cmbDMRSquelch.Cursor = System.Windows.Forms.Cursors.Default
        cmbDMRSquelch.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        cmbDMRSquelch.ForeColor = System.Drawing.SystemColors.WindowText
        cmbDMRSquelch.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7"})
        cmbDMRSquelch.Location = New System.Drawing.Point(252, 112)
        cmbDMRSquelch.Name = "cmbDMRSquelch"
        cmbDMRSquelch.RightToLeft = System.Windows.Forms.RightToLeft.No
        cmbDMRSquelch.Size = New System.Drawing.Size(41, 21)
        cmbDMRSquelch.TabIndex = 3
        flpChanRX.Controls.Add(Me.pnlChanDMR_RX)
        flpChanRX.Controls.Add(Me.pnlChanAnalog_RX)
        flpChanRX.Location = New System.Drawing.Point(3, 34)
        flpChanRX.Name = "flpChanRX"
        flpChanRX.Size = New System.Drawing.Size(358, 72)
        flpChanRX.TabIndex = 1
        pnlChanDMR_RX.Controls.Add(Me.Label6)
        pnlChanDMR_RX.Controls.Add(Me.cmdDMR_RX_Contacts)
        pnlChanDMR_RX.Controls.Add(Me.lblRX_ColorCode)
        pnlChanDMR_RX.Controls.Add(Me.cmbRX_ColorCode)
        pnlChanDMR_RX.Location = New System.Drawing.Point(3, 3)
        pnlChanDMR_RX.Name = "pnlChanDMR_RX"
        pnlChanDMR_RX.Size = New System.Drawing.Size(255, 65)
        pnlChanDMR_RX.TabIndex = 569
        Label6.AutoSize = True
        Label6.BackColor = System.Drawing.SystemColors.Control
        Label6.Cursor = System.Windows.Forms.Cursors.Default
        Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Label6.Location = New System.Drawing.Point(5, 40)
        Label6.Name = "Label6"
        Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Label6.Size = New System.Drawing.Size(67, 13)
        Label6.TabIndex = 572
        Label6.Text = "RX Contacts"
        cmdDMR_RX_Contacts.Location = New System.Drawing.Point(82, 37)
        cmdDMR_RX_Contacts.Name = "cmdDMR_RX_Contacts"
        cmdDMR_RX_Contacts.Size = New System.Drawing.Size(122, 21)
        cmdDMR_RX_Contacts.TabIndex = 571
        cmdDMR_RX_Contacts.Text = "RX Group List"
        cmdDMR_RX_Contacts.UseVisualStyleBackColor = True
        lblRX_ColorCode.AutoSize = True
        lblRX_ColorCode.BackColor = System.Drawing.SystemColors.Control
        lblRX_ColorCode.Cursor = System.Windows.Forms.Cursors.Default
        lblRX_ColorCode.ForeColor = System.Drawing.SystemColors.ControlText
        lblRX_ColorCode.Location = New System.Drawing.Point(5, 6)
        lblRX_ColorCode.Name = "lblRX_ColorCode"
        lblRX_ColorCode.RightToLeft = System.Windows.Forms.RightToLeft.No
        lblRX_ColorCode.Size = New System.Drawing.Size(77, 13)
        lblRX_ColorCode.TabIndex = 565
        lblRX_ColorCode.Text = "RX Color Code"
        cmbRX_ColorCode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        cmbRX_ColorCode.FormattingEnabled = True
        cmbRX_ColorCode.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15"})
        cmbRX_ColorCode.Location = New System.Drawing.Point(82, 3)
        cmbRX_ColorCode.Name = "cmbRX_ColorCode"
        cmbRX_ColorCode.Size = New System.Drawing.Size(60, 21)
        cmbRX_ColorCode.TabIndex = 566
        pnlChanAnalog_RX.Controls.Add(Me.lblPagingDecode2)
        pnlChanAnalog_RX.Controls.Add(Me.lblRxScc)
        pnlChanAnalog_RX.Controls.Add(Me.chkQCDecodePol)
        pnlChanAnalog_RX.Controls.Add(Me.cmdPagingDecode)
        pnlChanAnalog_RX.Controls.Add(Me.cmbRxScc)
        pnlChanAnalog_RX.Controls.Add(Me.Label28)
        pnlChanAnalog_RX.Location = New System.Drawing.Point(3, 74)
        pnlChanAnalog_RX.Name = "pnlChanAnalog_RX"
        pnlChanAnalog_RX.Size = New System.Drawing.Size(317, 65)
        pnlChanAnalog_RX.TabIndex = 60
        lblPagingDecode2.AutoSize = True
        lblPagingDecode2.Location = New System.Drawing.Point(4, 41)
        lblPagingDecode2.Name = "lblPagingDecode2"
        lblPagingDecode2.Size = New System.Drawing.Size(81, 13)
        lblPagingDecode2.TabIndex = 572
        lblPagingDecode2.Text = "Paging Decode"
        lblRxScc.AutoSize = True
        lblRxScc.BackColor = System.Drawing.SystemColors.Control
        lblRxScc.Cursor = System.Windows.Forms.Cursors.Default
        lblRxScc.ForeColor = System.Drawing.SystemColors.ControlText
        lblRxScc.Location = New System.Drawing.Point(3, 9)
        lblRxScc.Name = "lblRxScc"
        lblRxScc.RightToLeft = System.Windows.Forms.RightToLeft.No
        lblRxScc.Size = New System.Drawing.Size(68, 13)
        lblRxScc.TabIndex = 559
        lblRxScc.Text = "RX QC/DQC"
        chkQCDecodePol.AutoSize = True
        chkQCDecodePol.BackColor = System.Drawing.SystemColors.Control
        chkQCDecodePol.Cursor = System.Windows.Forms.Cursors.Default
        chkQCDecodePol.ForeColor = System.Drawing.SystemColors.ControlText
        chkQCDecodePol.Location = New System.Drawing.Point(206, 8)
        chkQCDecodePol.Name = "chkQCDecodePol"
        chkQCDecodePol.RightToLeft = System.Windows.Forms.RightToLeft.No
        chkQCDecodePol.Size = New System.Drawing.Size(79, 17)
        chkQCDecodePol.TabIndex = 1
        chkQCDecodePol.Text = "DQC Invert"
        chkQCDecodePol.UseVisualStyleBackColor = False
        cmdPagingDecode.Location = New System.Drawing.Point(84, 36)
        cmdPagingDecode.Name = "cmdPagingDecode"
        cmdPagingDecode.Size = New System.Drawing.Size(100, 23)
        cmdPagingDecode.TabIndex = 2
        cmdPagingDecode.Text = "Paging Decode"
        cmdPagingDecode.UseVisualStyleBackColor = True
        cmbRxScc.BackColor = System.Drawing.SystemColors.Window
        cmbRxScc.Cursor = System.Windows.Forms.Cursors.Default
        cmbRxScc.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        cmbRxScc.ForeColor = System.Drawing.SystemColors.WindowText
        cmbRxScc.Items.AddRange(New Object() {"00 None", "01 QC 67", "02 QC 71.9", "03 QC 74.4", "04 QC 77.0", "05 QC 79.7", "06 QC 82.5", "07 QC 85.4", "08 QC 88.5", "09 QC 91.5", _
                                              "10 QC 94.8", "11 QC 97.4", "12 QC 100.0", "13 QC 103.5", "14 QC 107.2", "15 QC 110.9", "16 QC 114.8", "17 QC 118.8", "18 QC 123.0", "19 QC 127.3", _
                                              "20 QC 131.8", "21 QC 136.5", "22 QC 141.3", "23 QC 146.2", "24 QC 151.4", "25 QC 156.7", "26 QC 162.2", "27 QC 167.9", "28 QC 173.8", "29 QC 179.9", _
                                              "30 QC 186.2", "31 QC 192.8", "32 QC 203.5", "33 QC 210.7", "34 QC 218.1", "35 QC 225.7", "36 QC 233.6", "37 QC 241.8", "38 QC 250.3", "39 QC 69.4", _
                                              "40 QC 159.8", "41 QC 165.5", "42 QC 171.3", "43 QC 177.3", "44 None", "45 QC 183.5", "46 QC 189.9", "47 QC 196.6", "48 QC 199.5", "49 QC 206.5", _
                                              "50 QC 229.1", "51 QC 254.1", "DQC 023", "DQC 025", "DQC 026", "DQC 031", "DQC 032", "DQC 036", "DQC 043", "DQC 047", _
                                              "DQC 051", "DQC 053", "DQC 054", "DQC 065", "DQC 071", "DQC 072", "DQC 073", "DQC 074", "DQC 114", "DQC 115", _
                                              "DQC 116", "DQC 122", "DQC 125", "DQC 131", "DQC 132", "DQC 134", "DQC 143", "DQC 145", "DQC 152", "DQC 155", _
                                              "DQC 156", "DQC 162", "DQC 165", "DQC 172", "DQC 174", "DQC 205", "DQC 212", "DQC 223", "DQC 225", "DQC 226", _
                                              "DQC 243", "DQC 244", "DQC 245", "DQC 246", "DQC 251", "DQC 252", "DQC 255", "DQC 261", "DQC 263", "DQC 265", _
                                              "DQC 266", "DQC 271", "DQC 274", "DQC 306", "DQC 311", "DQC 315", "DQC 325", "DQC 331", "DQC 332", "DQC 343", _
                                              "DQC 346", "DQC 351", "DQC 356", "DQC 364", "DQC 365", "DQC 371", "DQC 411", "DQC 412", "DQC 413", "DQC 423", _
                                              "DQC 431", "DQC 432", "DQC 445", "DQC 446", "DQC 452", "DQC 454", "DQC 455", "DQC 462", "DQC 464", "DQC 465", _
                                              "DQC 466", "DQC 503", "DQC 506", "DQC 516", "DQC 523", "DQC 532", "DQC 546", "DQC 565", "DQC 606", "DQC 612", _
                                              "DQC 624", "DQC 627", "DQC 631", "DQC 632", "DQC 645", "DQC 654", "DQC 662", "DQC 664", "DQC 703", "DQC 712", _
                                              "DQC 723", "DQC 731", "DQC 732", "DQC 734", "DQC 743", "DQC 754"})
        cmbRxScc.Location = New System.Drawing.Point(84, 6)
        cmbRxScc.Name = "cmbRxScc"
        cmbRxScc.RightToLeft = System.Windows.Forms.RightToLeft.No
        cmbRxScc.Size = New System.Drawing.Size(85, 21)
        cmbRxScc.TabIndex = 0
        Label28.AutoSize = True
        Label28.BackColor = System.Drawing.SystemColors.Control
        Label28.Cursor = System.Windows.Forms.Cursors.Default
        Label28.ForeColor = System.Drawing.SystemColors.ControlText
        Label28.Location = New System.Drawing.Point(175, 10)
        Label28.Name = "Label28"
        Label28.RightToLeft = System.Windows.Forms.RightToLeft.No
        Label28.Size = New System.Drawing.Size(20, 13)
        Label28.TabIndex = 561
        Label28.Text = "Hz"
        lblSquelchDMR.AutoSize = True
        lblSquelchDMR.BackColor = System.Drawing.SystemColors.Control
        lblSquelchDMR.Cursor = System.Windows.Forms.Cursors.Default
        lblSquelchDMR.ForeColor = System.Drawing.SystemColors.ControlText
        lblSquelchDMR.Location = New System.Drawing.Point(218, 115)
        lblSquelchDMR.Name = "lblSquelchDMR"
        lblSquelchDMR.RightToLeft = System.Windows.Forms.RightToLeft.No
        lblSquelchDMR.Size = New System.Drawing.Size(32, 13)
        lblSquelchDMR.TabIndex = 563
        lblSquelchDMR.Text = "DMR"
        lblSquelchAnalog.AutoSize = True
        lblSquelchAnalog.BackColor = System.Drawing.SystemColors.Control
        lblSquelchAnalog.Cursor = System.Windows.Forms.Cursors.Default
        lblSquelchAnalog.ForeColor = System.Drawing.SystemColors.ControlText
        lblSquelchAnalog.Location = New System.Drawing.Point(12, 115)
        lblSquelchAnalog.Name = "lblSquelchAnalog"
        lblSquelchAnalog.RightToLeft = System.Windows.Forms.RightToLeft.No
        lblSquelchAnalog.Size = New System.Drawing.Size(94, 13)
        lblSquelchAnalog.TabIndex = 562
        lblSquelchAnalog.Text = "Squelch Tightener"
        cmbAnalogSquelch.BackColor = System.Drawing.SystemColors.Window
        cmbAnalogSquelch.Cursor = System.Windows.Forms.Cursors.Default
        cmbAnalogSquelch.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        cmbAnalogSquelch.ForeColor = System.Drawing.SystemColors.WindowText
        cmbAnalogSquelch.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7"})
        cmbAnalogSquelch.Location = New System.Drawing.Point(161, 112)
        cmbAnalogSquelch.Name = "cmbAnalogSquelch"
        cmbAnalogSquelch.RightToLeft = System.Windows.Forms.RightToLeft.No
        cmbAnalogSquelch.Size = New System.Drawing.Size(41, 21)
        cmbAnalogSquelch.TabIndex = 2
        Label3.AutoSize = True
        Label3.BackColor = System.Drawing.SystemColors.Control
        Label3.Cursor = System.Windows.Forms.Cursors.Default
        Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Label3.Location = New System.Drawing.Point(10, 12)
        Label3.Name = "Label3"
        Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Label3.Size = New System.Drawing.Size(75, 13)
        Label3.TabIndex = 21
        Label3.Text = "RX Frequency"
        Label8.AutoSize = True
        Label8.BackColor = System.Drawing.SystemColors.Control
        Label8.Cursor = System.Windows.Forms.Cursors.Default
        Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Label8.Location = New System.Drawing.Point(211, 13)
        Label8.Name = "Label8"
        Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Label8.Size = New System.Drawing.Size(29, 13)
        Label8.TabIndex = 20
        Label8.Text = "MHz"
        rtbRxFreq.Location = New System.Drawing.Point(89, 9)
        rtbRxFreq.MaxLength = 10
        rtbRxFreq.Name = "rtbRxFreq"
        rtbRxFreq.Size = New System.Drawing.Size(112, 20)
        rtbRxFreq.TabIndex = 0
        rtbRxFreq.Text = ""
        pnlPagingDecode.Controls.Add(rtbResetTime)
        pnlPagingDecode.Controls.Add(_lblMain_2)
        pnlPagingDecode.Controls.Add(_LblUOM_0)
        pnlPagingDecode.Controls.Add(pnlPagingOpt)
        pnlPagingDecode.Controls.Add(pnlDTMFDecode1)
        pnlPagingDecode.Controls.Add(pnl2ToneDecode1)
        pnlPagingDecode.Controls.Add(lblRXInbandANI_PageOpt)
        pnlPagingDecode.Controls.Add(rbRXInbandANI_None)
        pnlPagingDecode.Controls.Add(rbRXInbandANI_2Tone)
        pnlPagingDecode.Controls.Add(rbRXInbandANI_DTMF)
        pnlPagingDecode.Controls.Add(rbRXInbandANI_Selcall)
        pnlPagingDecode.Controls.Add(lblPagingDecode)
        pnlPagingDecode.Controls.Add(cmdPagingDecodeOK)
        pnlPagingDecode.Enabled = False
        pnlPagingDecode.Location = New System.Drawing.Point(3, 337)
        pnlPagingDecode.Name = "pnlPagingDecode"
        pnlPagingDecode.Size = New System.Drawing.Size(567, 344)
        pnlPagingDecode.TabIndex = 65
        rtbResetTime.AccessibleName = "Reset Time"
        rtbResetTime.Location = New System.Drawing.Point(130, 303)
        rtbResetTime.MaxLength = 3
        rtbResetTime.Name = "rtbResetTime"
        rtbResetTime.Size = New System.Drawing.Size(47, 20)
        rtbResetTime.TabIndex = 509
        rtbResetTime.Tag = "I|5|255|"
        rtbResetTime.Text = "10"
        _lblMain_2.AutoSize = True
        _lblMain_2.BackColor = System.Drawing.SystemColors.Control
        _lblMain_2.Cursor = System.Windows.Forms.Cursors.Default
        _lblMain_2.ForeColor = System.Drawing.SystemColors.ControlText
        _lblMain_2.Location = New System.Drawing.Point(22, 306)
        _lblMain_2.Name = "_lblMain_2"
        _lblMain_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        _lblMain_2.Size = New System.Drawing.Size(86, 13)
        _lblMain_2.TabIndex = 510
        _lblMain_2.Text = "Auto Reset Time"
        _LblUOM_0.AutoSize = True
        _LblUOM_0.BackColor = System.Drawing.SystemColors.Control
        _LblUOM_0.Cursor = System.Windows.Forms.Cursors.Default
        _LblUOM_0.ForeColor = System.Drawing.SystemColors.ControlText
        _LblUOM_0.Location = New System.Drawing.Point(183, 307)
        _LblUOM_0.Name = "_LblUOM_0"
        _LblUOM_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        _LblUOM_0.Size = New System.Drawing.Size(26, 13)
        _LblUOM_0.TabIndex = 508
        _LblUOM_0.Text = "Sec"
        pnlPagingOpt.Controls.Add(Me.chkDecode_wDe_Emphasis)
        pnlPagingOpt.Controls.Add(Me.chkDisableRingToneEnable)
        pnlPagingOpt.Controls.Add(Me.chkSQ_Chan_SelPagDec)
        pnlPagingOpt.Controls.Add(Me.chkAutoResetPagDec)
        pnlPagingOpt.Controls.Add(Me.chkRingTonePagDec)
        pnlPagingOpt.Controls.Add(Me.chkAllCallPagDec)
        pnlPagingOpt.Controls.Add(Me.chkGroupCallPagDec)
        pnlPagingOpt.Controls.Add(Me.ChkDecod_w_SubtonePagDec)
        pnlPagingOpt.Controls.Add(Me.chkTranspondPagDec)
        pnlPagingOpt.Location = New System.Drawing.Point(364, 32)
        pnlPagingOpt.Name = "pnlPagingOpt"
        pnlPagingOpt.Size = New System.Drawing.Size(200, 262)
        pnlPagingOpt.TabIndex = 518
        chkDecode_wDe_Emphasis.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        chkDecode_wDe_Emphasis.AutoSize = True
        chkDecode_wDe_Emphasis.BackColor = System.Drawing.SystemColors.Control
        chkDecode_wDe_Emphasis.Cursor = System.Windows.Forms.Cursors.Default
        chkDecode_wDe_Emphasis.ForeColor = System.Drawing.SystemColors.ControlText
        chkDecode_wDe_Emphasis.Location = New System.Drawing.Point(8, 111)
        chkDecode_wDe_Emphasis.Name = "chkDecode_wDe_Emphasis"
        chkDecode_wDe_Emphasis.RightToLeft = System.Windows.Forms.RightToLeft.No
        chkDecode_wDe_Emphasis.Size = New System.Drawing.Size(150, 17)
        chkDecode_wDe_Emphasis.TabIndex = 513
        chkDecode_wDe_Emphasis.Text = "Decode with De-emphasis"
        chkDecode_wDe_Emphasis.UseVisualStyleBackColor = False
        chkDisableRingToneEnable.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        chkDisableRingToneEnable.AutoSize = True
        chkDisableRingToneEnable.BackColor = System.Drawing.SystemColors.Control
        chkDisableRingToneEnable.Checked = True
        chkDisableRingToneEnable.CheckState = System.Windows.Forms.CheckState.Checked
        chkDisableRingToneEnable.Cursor = System.Windows.Forms.Cursors.Default
        chkDisableRingToneEnable.ForeColor = System.Drawing.SystemColors.ControlText
        chkDisableRingToneEnable.Location = New System.Drawing.Point(8, 30)
        chkDisableRingToneEnable.Name = "chkDisableRingToneEnable"
        chkDisableRingToneEnable.RightToLeft = System.Windows.Forms.RightToLeft.No
        chkDisableRingToneEnable.Size = New System.Drawing.Size(162, 17)
        chkDisableRingToneEnable.TabIndex = 512
        chkDisableRingToneEnable.Text = "Disable Reminder Ring Tone"
        chkDisableRingToneEnable.UseVisualStyleBackColor = False
        chkSQ_Chan_SelPagDec.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        chkSQ_Chan_SelPagDec.AutoSize = True
        chkSQ_Chan_SelPagDec.BackColor = System.Drawing.SystemColors.Control
        chkSQ_Chan_SelPagDec.Cursor = System.Windows.Forms.Cursors.Default
        chkSQ_Chan_SelPagDec.ForeColor = System.Drawing.SystemColors.ControlText
        chkSQ_Chan_SelPagDec.Location = New System.Drawing.Point(8, 192)
        chkSQ_Chan_SelPagDec.Name = "chkSQ_Chan_SelPagDec"
        chkSQ_Chan_SelPagDec.RightToLeft = System.Windows.Forms.RightToLeft.No
        chkSQ_Chan_SelPagDec.Size = New System.Drawing.Size(144, 17)
        chkSQ_Chan_SelPagDec.TabIndex = 511
        chkSQ_Chan_SelPagDec.Text = "Reset on Channel Select"
        chkSQ_Chan_SelPagDec.UseVisualStyleBackColor = False
        chkAutoResetPagDec.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        chkAutoResetPagDec.AutoSize = True
        chkAutoResetPagDec.BackColor = System.Drawing.SystemColors.Control
        chkAutoResetPagDec.Cursor = System.Windows.Forms.Cursors.Default
        chkAutoResetPagDec.ForeColor = System.Drawing.SystemColors.ControlText
        chkAutoResetPagDec.Location = New System.Drawing.Point(8, 219)
        chkAutoResetPagDec.Name = "chkAutoResetPagDec"
        chkAutoResetPagDec.RightToLeft = System.Windows.Forms.RightToLeft.No
        chkAutoResetPagDec.Size = New System.Drawing.Size(79, 17)
        chkAutoResetPagDec.TabIndex = 507
        chkAutoResetPagDec.Text = "Auto Reset"
        chkAutoResetPagDec.UseVisualStyleBackColor = False
        chkRingTonePagDec.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        chkRingTonePagDec.AutoSize = True
        chkRingTonePagDec.BackColor = System.Drawing.SystemColors.Control
        chkRingTonePagDec.Checked = True
        chkRingTonePagDec.CheckState = System.Windows.Forms.CheckState.Checked
        chkRingTonePagDec.Cursor = System.Windows.Forms.Cursors.Default
        chkRingTonePagDec.ForeColor = System.Drawing.SystemColors.ControlText
        chkRingTonePagDec.Location = New System.Drawing.Point(8, 3)
        chkRingTonePagDec.Name = "chkRingTonePagDec"
        chkRingTonePagDec.RightToLeft = System.Windows.Forms.RightToLeft.No
        chkRingTonePagDec.Size = New System.Drawing.Size(76, 17)
        chkRingTonePagDec.TabIndex = 505
        chkRingTonePagDec.Text = "Ring Tone"
        chkRingTonePagDec.UseVisualStyleBackColor = False
        chkAllCallPagDec.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        chkAllCallPagDec.AutoSize = True
        chkAllCallPagDec.BackColor = System.Drawing.SystemColors.Control
        chkAllCallPagDec.Cursor = System.Windows.Forms.Cursors.Default
        chkAllCallPagDec.ForeColor = System.Drawing.SystemColors.ControlText
        chkAllCallPagDec.Location = New System.Drawing.Point(8, 165)
        chkAllCallPagDec.Name = "chkAllCallPagDec"
        chkAllCallPagDec.RightToLeft = System.Windows.Forms.RightToLeft.No
        chkAllCallPagDec.Size = New System.Drawing.Size(57, 17)
        chkAllCallPagDec.TabIndex = 510
        chkAllCallPagDec.Text = "All Call"
        chkAllCallPagDec.UseVisualStyleBackColor = False
        chkGroupCallPagDec.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        chkGroupCallPagDec.AutoSize = True
        chkGroupCallPagDec.BackColor = System.Drawing.SystemColors.Control
        chkGroupCallPagDec.Cursor = System.Windows.Forms.Cursors.Default
        chkGroupCallPagDec.ForeColor = System.Drawing.SystemColors.ControlText
        chkGroupCallPagDec.Location = New System.Drawing.Point(8, 138)
        chkGroupCallPagDec.Name = "chkGroupCallPagDec"
        chkGroupCallPagDec.RightToLeft = System.Windows.Forms.RightToLeft.No
        chkGroupCallPagDec.Size = New System.Drawing.Size(75, 17)
        chkGroupCallPagDec.TabIndex = 509
        chkGroupCallPagDec.Text = "Group Call"
        chkGroupCallPagDec.UseVisualStyleBackColor = False
        ChkDecod_w_SubtonePagDec.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        ChkDecod_w_SubtonePagDec.AutoSize = True
        ChkDecod_w_SubtonePagDec.BackColor = System.Drawing.SystemColors.Control
        ChkDecod_w_SubtonePagDec.Cursor = System.Windows.Forms.Cursors.Default
        ChkDecod_w_SubtonePagDec.ForeColor = System.Drawing.SystemColors.ControlText
        ChkDecod_w_SubtonePagDec.Location = New System.Drawing.Point(8, 84)
        ChkDecod_w_SubtonePagDec.Name = "ChkDecod_w_SubtonePagDec"
        ChkDecod_w_SubtonePagDec.RightToLeft = System.Windows.Forms.RightToLeft.No
        ChkDecod_w_SubtonePagDec.Size = New System.Drawing.Size(118, 17)
        ChkDecod_w_SubtonePagDec.TabIndex = 507
        ChkDecod_w_SubtonePagDec.Text = "Decode w/subtone"
        ChkDecod_w_SubtonePagDec.UseVisualStyleBackColor = False
        chkTranspondPagDec.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        chkTranspondPagDec.AutoSize = True
        chkTranspondPagDec.BackColor = System.Drawing.SystemColors.Control
        chkTranspondPagDec.Checked = True
        chkTranspondPagDec.CheckState = System.Windows.Forms.CheckState.Checked
        chkTranspondPagDec.Cursor = System.Windows.Forms.Cursors.Default
        chkTranspondPagDec.ForeColor = System.Drawing.SystemColors.ControlText
        chkTranspondPagDec.Location = New System.Drawing.Point(8, 57)
        chkTranspondPagDec.Name = "chkTranspondPagDec"
        chkTranspondPagDec.RightToLeft = System.Windows.Forms.RightToLeft.No
        chkTranspondPagDec.Size = New System.Drawing.Size(77, 17)
        chkTranspondPagDec.TabIndex = 506
        chkTranspondPagDec.Text = "Transpond"
        chkTranspondPagDec.UseVisualStyleBackColor = False
        pnlDTMFDecode1.Controls.Add(Me.lblSelcallDecode2PagDec)
        pnlDTMFDecode1.Controls.Add(Me.lblDTMFDecode2PagDec)
        pnlDTMFDecode1.Controls.Add(Me.pnlDTMFDecode2)
        pnlDTMFDecode1.Location = New System.Drawing.Point(18, 184)
        pnlDTMFDecode1.Name = "pnlDTMFDecode1"
        pnlDTMFDecode1.Size = New System.Drawing.Size(344, 110)
        pnlDTMFDecode1.TabIndex = 517
        lblSelcallDecode2PagDec.AutoSize = True
        lblSelcallDecode2PagDec.Location = New System.Drawing.Point(55, 4)
        lblSelcallDecode2PagDec.Name = "lblSelcallDecode2PagDec"
        lblSelcallDecode2PagDec.Size = New System.Drawing.Size(40, 13)
        lblSelcallDecode2PagDec.TabIndex = 518
        lblSelcallDecode2PagDec.Text = "Sellcall"
        lblDTMFDecode2PagDec.AutoSize = True
        lblDTMFDecode2PagDec.Location = New System.Drawing.Point(16, 4)
        lblDTMFDecode2PagDec.Name = "lblDTMFDecode2PagDec"
        lblDTMFDecode2PagDec.Size = New System.Drawing.Size(42, 13)
        lblDTMFDecode2PagDec.TabIndex = 57
        lblDTMFDecode2PagDec.Text = "DTMF/"
        pnlDTMFDecode2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        pnlDTMFDecode2.Controls.Add(Me.lblAllCall2)
        pnlDTMFDecode2.Controls.Add(Me.lblGrpCall2)
        pnlDTMFDecode2.Controls.Add(Me.lblUnitCall2)
        pnlDTMFDecode2.Controls.Add(Me.lblAllCall)
        pnlDTMFDecode2.Controls.Add(Me.rtbDecodeUnitCode)
        pnlDTMFDecode2.Controls.Add(Me.lblGrpCall)
        pnlDTMFDecode2.Controls.Add(Me.rtbAllCall)
        pnlDTMFDecode2.Controls.Add(Me.lblUnitCall)
        pnlDTMFDecode2.Controls.Add(Me.rtbGrpCall)
        pnlDTMFDecode2.Location = New System.Drawing.Point(7, 10)
        pnlDTMFDecode2.Name = "pnlDTMFDecode2"
        pnlDTMFDecode2.Size = New System.Drawing.Size(313, 89)
        pnlDTMFDecode2.TabIndex = 0
        pnlDTMFDecode2.TabStop = True
        lblAllCall2.AccessibleDescription = ""
        lblAllCall2.AutoSize = True
        lblAllCall2.Location = New System.Drawing.Point(187, 64)
        lblAllCall2.Name = "lblAllCall2"
        lblAllCall2.Size = New System.Drawing.Size(55, 13)
        lblAllCall2.TabIndex = 65
        lblAllCall2.Text = "(3-9 digits)"
        lblGrpCall2.AccessibleDescription = ""
        lblGrpCall2.AutoSize = True
        lblGrpCall2.Location = New System.Drawing.Point(187, 39)
        lblGrpCall2.Name = "lblGrpCall2"
        lblGrpCall2.Size = New System.Drawing.Size(55, 13)
        lblGrpCall2.TabIndex = 64
        lblGrpCall2.Text = "(3-9 digits)"
        lblUnitCall2.AccessibleDescription = ""
        lblUnitCall2.AutoSize = True
        lblUnitCall2.Location = New System.Drawing.Point(187, 14)
        lblUnitCall2.Name = "lblUnitCall2"
        lblUnitCall2.Size = New System.Drawing.Size(55, 13)
        lblUnitCall2.TabIndex = 63
        lblUnitCall2.Text = "(3-9 digits)"
        lblAllCall.AccessibleDescription = "All Call"
        lblAllCall.AccessibleName = ""
        lblAllCall.AutoSize = True
        lblAllCall.Location = New System.Drawing.Point(6, 64)
        lblAllCall.Name = "lblAllCall"
        lblAllCall.Size = New System.Drawing.Size(38, 13)
        lblAllCall.TabIndex = 62
        lblAllCall.Text = "All Call"
        rtbDecodeUnitCode.AccessibleName = "Unit Call"
        rtbDecodeUnitCode.Location = New System.Drawing.Point(98, 12)
        rtbDecodeUnitCode.MaxLength = 9
        rtbDecodeUnitCode.Name = "rtbDecodeUnitCode"
        rtbDecodeUnitCode.Size = New System.Drawing.Size(70, 20)
        rtbDecodeUnitCode.TabIndex = 0
        rtbDecodeUnitCode.Tag = ""
        rtbDecodeUnitCode.Text = ""
        lblGrpCall.AccessibleDescription = " Group Call"
        lblGrpCall.AccessibleName = " Group Call"
        lblGrpCall.AutoSize = True
        lblGrpCall.Location = New System.Drawing.Point(6, 39)
        lblGrpCall.Name = "lblGrpCall"
        lblGrpCall.Size = New System.Drawing.Size(56, 13)
        lblGrpCall.TabIndex = 61
        lblGrpCall.Text = "Group Call"
        rtbAllCall.AccessibleName = "All Call"
        rtbAllCall.Location = New System.Drawing.Point(97, 62)
        rtbAllCall.MaxLength = 9
        rtbAllCall.Name = "rtbAllCall"
        rtbAllCall.Size = New System.Drawing.Size(70, 20)
        rtbAllCall.TabIndex = 2
        rtbAllCall.Tag = ""
        rtbAllCall.Text = ""
        lblUnitCall.AccessibleDescription = " Unit Call"
        lblUnitCall.AutoSize = True
    End Sub


End Class
