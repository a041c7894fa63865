Partial Class frmMain
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart10()
		Me.tlpScanChannels.Controls.Add(Me.chkScanLstEn18, 1, 8)
		Me.tlpScanChannels.Controls.Add(Me.chkScanLstEn17, 1, 7)
		Me.tlpScanChannels.Controls.Add(Me.chkScanLstEn15, 1, 5)
		Me.tlpScanChannels.Controls.Add(Me.chkScanLstEn16, 1, 6)
		Me.tlpScanChannels.Controls.Add(Me.chkScanLstEn14, 1, 4)
		Me.tlpScanChannels.Controls.Add(Me.chkScanLstEn13, 1, 3)
		Me.tlpScanChannels.Controls.Add(Me.chkScanLstEn12, 1, 2)
		Me.tlpScanChannels.Controls.Add(Me.chkScanLstEn11, 1, 1)
		Me.tlpScanChannels.Controls.Add(Me.chkScanLstEn10, 0, 10)
		Me.tlpScanChannels.Controls.Add(Me.chkScanLstEn9, 0, 9)
		Me.tlpScanChannels.Controls.Add(Me.chkScanLstEn8, 0, 8)
		Me.tlpScanChannels.Controls.Add(Me.chkScanLstEn7, 0, 7)
		Me.tlpScanChannels.Controls.Add(Me.chkScanLstEn6, 0, 6)
		Me.tlpScanChannels.Controls.Add(Me.chkScanLstEn5, 0, 5)
		Me.tlpScanChannels.Controls.Add(Me.chkScanLstEn4, 0, 4)
		Me.tlpScanChannels.Controls.Add(Me.chkScanLstEn3, 0, 3)
		Me.tlpScanChannels.Controls.Add(Me.chkScanLstEn2, 0, 2)
		Me.tlpScanChannels.Controls.Add(Me.chkScanLstEn1, 0, 1)
		Me.tlpScanChannels.Location = New System.Drawing.Point(7, 6)
		Me.tlpScanChannels.Name = "tlpScanChannels"
		Me.tlpScanChannels.RowCount = 11
		Me.tlpScanChannels.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.090909!))
		Me.tlpScanChannels.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.090909!))
		Me.tlpScanChannels.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.090909!))
		Me.tlpScanChannels.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.090909!))
		Me.tlpScanChannels.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.090909!))
		Me.tlpScanChannels.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.090909!))
		Me.tlpScanChannels.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.090909!))
		Me.tlpScanChannels.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.090909!))
		Me.tlpScanChannels.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.090909!))
		Me.tlpScanChannels.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.090909!))
		Me.tlpScanChannels.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.090909!))
		Me.tlpScanChannels.Size = New System.Drawing.Size(243, 324)
		Me.tlpScanChannels.TabIndex = 0
		Me.chkScanLstEn20.Anchor = System.Windows.Forms.AnchorStyles.Left
		Me.chkScanLstEn20.AutoSize = True
		Me.chkScanLstEn20.Location = New System.Drawing.Point(124, 298)
		Me.chkScanLstEn20.Name = "chkScanLstEn20"
		Me.chkScanLstEn20.Size = New System.Drawing.Size(66, 17)
		Me.chkScanLstEn20.TabIndex = 20
		Me.chkScanLstEn20.Text = "Chan 20"
		Me.chkScanLstEn20.UseVisualStyleBackColor = True
		Me.lblScanChannels.Anchor = System.Windows.Forms.AnchorStyles.Left
		Me.lblScanChannels.AutoSize = True
		Me.lblScanChannels.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblScanChannels.Location = New System.Drawing.Point(3, 8)
		Me.lblScanChannels.Name = "lblScanChannels"
		Me.lblScanChannels.Size = New System.Drawing.Size(92, 13)
		Me.lblScanChannels.TabIndex = 0
		Me.lblScanChannels.Text = "Scan Channels"
		Me.chkScanLstEn19.Anchor = System.Windows.Forms.AnchorStyles.Left
		Me.chkScanLstEn19.AutoSize = True
		Me.chkScanLstEn19.Location = New System.Drawing.Point(124, 267)
		Me.chkScanLstEn19.Name = "chkScanLstEn19"
		Me.chkScanLstEn19.Size = New System.Drawing.Size(66, 17)
		Me.chkScanLstEn19.TabIndex = 19
		Me.chkScanLstEn19.Text = "Chan 19"
		Me.chkScanLstEn19.UseVisualStyleBackColor = True
		Me.chkScanLstEn18.Anchor = System.Windows.Forms.AnchorStyles.Left
		Me.chkScanLstEn18.AutoSize = True
		Me.chkScanLstEn18.Location = New System.Drawing.Point(124, 238)
		Me.chkScanLstEn18.Name = "chkScanLstEn18"
		Me.chkScanLstEn18.Size = New System.Drawing.Size(66, 17)
		Me.chkScanLstEn18.TabIndex = 18
		Me.chkScanLstEn18.Text = "Chan 18"
		Me.chkScanLstEn18.UseVisualStyleBackColor = True
		Me.chkScanLstEn17.Anchor = System.Windows.Forms.AnchorStyles.Left
		Me.chkScanLstEn17.AutoSize = True
		Me.chkScanLstEn17.Location = New System.Drawing.Point(124, 209)
		Me.chkScanLstEn17.Name = "chkScanLstEn17"
		Me.chkScanLstEn17.Size = New System.Drawing.Size(66, 17)
		Me.chkScanLstEn17.TabIndex = 17
		Me.chkScanLstEn17.Text = "Chan 17"
		Me.chkScanLstEn17.UseVisualStyleBackColor = True
		Me.chkScanLstEn15.Anchor = System.Windows.Forms.AnchorStyles.Left
		Me.chkScanLstEn15.AutoSize = True
		Me.chkScanLstEn15.Location = New System.Drawing.Point(124, 151)
		Me.chkScanLstEn15.Name = "chkScanLstEn15"
		Me.chkScanLstEn15.Size = New System.Drawing.Size(66, 17)
		Me.chkScanLstEn15.TabIndex = 15
		Me.chkScanLstEn15.Text = "Chan 15"
		Me.chkScanLstEn15.UseVisualStyleBackColor = True
		Me.chkScanLstEn16.Anchor = System.Windows.Forms.AnchorStyles.Left
		Me.chkScanLstEn16.AutoSize = True
		Me.chkScanLstEn16.Location = New System.Drawing.Point(124, 180)
		Me.chkScanLstEn16.Name = "chkScanLstEn16"
		Me.chkScanLstEn16.Size = New System.Drawing.Size(66, 17)
		Me.chkScanLstEn16.TabIndex = 16
		Me.chkScanLstEn16.Text = "Chan 16"
		Me.chkScanLstEn16.UseVisualStyleBackColor = True
		Me.chkScanLstEn14.Anchor = System.Windows.Forms.AnchorStyles.Left
		Me.chkScanLstEn14.AutoSize = True
		Me.chkScanLstEn14.Location = New System.Drawing.Point(124, 122)
		Me.chkScanLstEn14.Name = "chkScanLstEn14"
		Me.chkScanLstEn14.Size = New System.Drawing.Size(66, 17)
		Me.chkScanLstEn14.TabIndex = 14
		Me.chkScanLstEn14.Text = "Chan 14"
		Me.chkScanLstEn14.UseVisualStyleBackColor = True
		Me.chkScanLstEn13.Anchor = System.Windows.Forms.AnchorStyles.Left
		Me.chkScanLstEn13.AutoSize = True
		Me.chkScanLstEn13.Location = New System.Drawing.Point(124, 93)
		Me.chkScanLstEn13.Name = "chkScanLstEn13"
		Me.chkScanLstEn13.Size = New System.Drawing.Size(66, 17)
		Me.chkScanLstEn13.TabIndex = 13
		Me.chkScanLstEn13.Text = "Chan 13"
		Me.chkScanLstEn13.UseVisualStyleBackColor = True
		Me.chkScanLstEn12.Anchor = System.Windows.Forms.AnchorStyles.Left
		Me.chkScanLstEn12.AutoSize = True
		Me.chkScanLstEn12.Location = New System.Drawing.Point(124, 64)
		Me.chkScanLstEn12.Name = "chkScanLstEn12"
		Me.chkScanLstEn12.Size = New System.Drawing.Size(66, 17)
		Me.chkScanLstEn12.TabIndex = 12
		Me.chkScanLstEn12.Text = "Chan 12"
		Me.chkScanLstEn12.UseVisualStyleBackColor = True
		Me.chkScanLstEn11.Anchor = System.Windows.Forms.AnchorStyles.Left
		Me.chkScanLstEn11.AutoSize = True
		Me.chkScanLstEn11.Location = New System.Drawing.Point(124, 35)
		Me.chkScanLstEn11.Name = "chkScanLstEn11"
		Me.chkScanLstEn11.Size = New System.Drawing.Size(66, 17)
		Me.chkScanLstEn11.TabIndex = 11
		Me.chkScanLstEn11.Text = "Chan 11"
		Me.chkScanLstEn11.UseVisualStyleBackColor = True
		Me.chkScanLstEn10.Anchor = System.Windows.Forms.AnchorStyles.Left
		Me.chkScanLstEn10.AutoSize = True
		Me.chkScanLstEn10.Location = New System.Drawing.Point(3, 298)
		Me.chkScanLstEn10.Name = "chkScanLstEn10"
		Me.chkScanLstEn10.Size = New System.Drawing.Size(66, 17)
		Me.chkScanLstEn10.TabIndex = 10
		Me.chkScanLstEn10.Text = "Chan 10"
		Me.chkScanLstEn10.UseVisualStyleBackColor = True
		Me.chkScanLstEn9.Anchor = System.Windows.Forms.AnchorStyles.Left
		Me.chkScanLstEn9.AutoSize = True
		Me.chkScanLstEn9.Location = New System.Drawing.Point(3, 267)
		Me.chkScanLstEn9.Name = "chkScanLstEn9"
		Me.chkScanLstEn9.Size = New System.Drawing.Size(60, 17)
		Me.chkScanLstEn9.TabIndex = 9
		Me.chkScanLstEn9.Text = "Chan 9"
		Me.chkScanLstEn9.UseVisualStyleBackColor = True
		Me.chkScanLstEn8.Anchor = System.Windows.Forms.AnchorStyles.Left
		Me.chkScanLstEn8.AutoSize = True
		Me.chkScanLstEn8.Location = New System.Drawing.Point(3, 238)
		Me.chkScanLstEn8.Name = "chkScanLstEn8"
		Me.chkScanLstEn8.Size = New System.Drawing.Size(60, 17)
		Me.chkScanLstEn8.TabIndex = 8
		Me.chkScanLstEn8.Text = "Chan 8"
		Me.chkScanLstEn8.UseVisualStyleBackColor = True
		Me.chkScanLstEn7.Anchor = System.Windows.Forms.AnchorStyles.Left
		Me.chkScanLstEn7.AutoSize = True
		Me.chkScanLstEn7.Location = New System.Drawing.Point(3, 209)
		Me.chkScanLstEn7.Name = "chkScanLstEn7"
		Me.chkScanLstEn7.Size = New System.Drawing.Size(60, 17)
		Me.chkScanLstEn7.TabIndex = 7
		Me.chkScanLstEn7.Text = "Chan 7"
		Me.chkScanLstEn7.UseVisualStyleBackColor = True
		Me.chkScanLstEn6.Anchor = System.Windows.Forms.AnchorStyles.Left
		Me.chkScanLstEn6.AutoSize = True
		Me.chkScanLstEn6.Location = New System.Drawing.Point(3, 180)
		Me.chkScanLstEn6.Name = "chkScanLstEn6"
		Me.chkScanLstEn6.Size = New System.Drawing.Size(60, 17)
		Me.chkScanLstEn6.TabIndex = 6
		Me.chkScanLstEn6.Text = "Chan 6"
		Me.chkScanLstEn6.UseVisualStyleBackColor = True
		Me.chkScanLstEn5.Anchor = System.Windows.Forms.AnchorStyles.Left
		Me.chkScanLstEn5.AutoSize = True
		Me.chkScanLstEn5.Location = New System.Drawing.Point(3, 151)
		Me.chkScanLstEn5.Name = "chkScanLstEn5"
		Me.chkScanLstEn5.Size = New System.Drawing.Size(60, 17)
		Me.chkScanLstEn5.TabIndex = 5
		Me.chkScanLstEn5.Text = "Chan 5"
		Me.chkScanLstEn5.UseVisualStyleBackColor = True
		Me.chkScanLstEn4.Anchor = System.Windows.Forms.AnchorStyles.Left
		Me.chkScanLstEn4.AutoSize = True
		Me.chkScanLstEn4.Location = New System.Drawing.Point(3, 122)
		Me.chkScanLstEn4.Name = "chkScanLstEn4"
		Me.chkScanLstEn4.Size = New System.Drawing.Size(60, 17)
		Me.chkScanLstEn4.TabIndex = 4
		Me.chkScanLstEn4.Text = "Chan 4"
		Me.chkScanLstEn4.UseVisualStyleBackColor = True
		Me.chkScanLstEn3.Anchor = System.Windows.Forms.AnchorStyles.Left
		Me.chkScanLstEn3.AutoSize = True
		Me.chkScanLstEn3.Location = New System.Drawing.Point(3, 93)
		Me.chkScanLstEn3.Name = "chkScanLstEn3"
		Me.chkScanLstEn3.Size = New System.Drawing.Size(60, 17)
		Me.chkScanLstEn3.TabIndex = 3
		Me.chkScanLstEn3.Text = "Chan 3"
		Me.chkScanLstEn3.UseVisualStyleBackColor = True
		Me.chkScanLstEn2.Anchor = System.Windows.Forms.AnchorStyles.Left
		Me.chkScanLstEn2.AutoSize = True
		Me.chkScanLstEn2.Location = New System.Drawing.Point(3, 64)
		Me.chkScanLstEn2.Name = "chkScanLstEn2"
		Me.chkScanLstEn2.Size = New System.Drawing.Size(60, 17)
		Me.chkScanLstEn2.TabIndex = 2
		Me.chkScanLstEn2.Text = "Chan 2"
		Me.chkScanLstEn2.UseVisualStyleBackColor = True
		Me.chkScanLstEn1.Anchor = System.Windows.Forms.AnchorStyles.Left
		Me.chkScanLstEn1.AutoSize = True
		Me.chkScanLstEn1.Location = New System.Drawing.Point(3, 35)
		Me.chkScanLstEn1.Name = "chkScanLstEn1"
		Me.chkScanLstEn1.Size = New System.Drawing.Size(60, 17)
		Me.chkScanLstEn1.TabIndex = 1
		Me.chkScanLstEn1.Text = "Chan 1"
		Me.chkScanLstEn1.UseVisualStyleBackColor = True
		Me.tpDebug.Controls.Add(Me.GroupBox1)
		Me.tpDebug.Controls.Add(Me.gbDebugPCBSerialNumb)
		Me.tpDebug.Controls.Add(Me.gbDebugCaseSerialNumb)
		Me.tpDebug.Controls.Add(Me.rtbNumPosns)
		Me.tpDebug.Controls.Add(Me.lblNumPosns)
		Me.tpDebug.Location = New System.Drawing.Point(4, 22)
		Me.tpDebug.Name = "tpDebug"
		Me.tpDebug.Padding = New System.Windows.Forms.Padding(3)
		Me.tpDebug.Size = New System.Drawing.Size(773, 399)
		Me.tpDebug.TabIndex = 5
		Me.tpDebug.Text = "Debug"
		Me.tpDebug.UseVisualStyleBackColor = True
		Me.GroupBox1.Controls.Add(Me.rtbDMRDebugPCBSerialNumb)
		Me.GroupBox1.Controls.Add(Me.Label5)
		Me.GroupBox1.Location = New System.Drawing.Point(9, 256)
		Me.GroupBox1.Name = "GroupBox1"
		Me.GroupBox1.Size = New System.Drawing.Size(200, 100)
		Me.GroupBox1.TabIndex = 52
		Me.GroupBox1.TabStop = False
		Me.GroupBox1.Text = "DMR PCB Serial Number"
		Me.rtbDMRDebugPCBSerialNumb.Location = New System.Drawing.Point(39, 58)
		Me.rtbDMRDebugPCBSerialNumb.Name = "rtbDMRDebugPCBSerialNumb"
		Me.rtbDMRDebugPCBSerialNumb.Size = New System.Drawing.Size(107, 22)
		Me.rtbDMRDebugPCBSerialNumb.TabIndex = 51
		Me.rtbDMRDebugPCBSerialNumb.Text = ""
		Me.Label5.AutoSize = True
		Me.Label5.Location = New System.Drawing.Point(3, 16)
		Me.Label5.Name = "Label5"
		Me.Label5.Size = New System.Drawing.Size(183, 26)
		Me.Label5.TabIndex = 0
		Me.Label5.Text = "Enter the 10 digit PCB serial number" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "followed by a" &
	" CR to write the number." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
		Me.gbDebugPCBSerialNumb.Controls.Add(Me.rtbMainDebugPCBSerialNumb)
		Me.gbDebugPCBSerialNumb.Controls.Add(Me.Label38)
		Me.gbDebugPCBSerialNumb.Location = New System.Drawing.Point(11, 137)
		Me.gbDebugPCBSerialNumb.Name = "gbDebugPCBSerialNumb"
		Me.gbDebugPCBSerialNumb.Size = New System.Drawing.Size(200, 100)
		Me.gbDebugPCBSerialNumb.TabIndex = 51
		Me.gbDebugPCBSerialNumb.TabStop = False
		Me.gbDebugPCBSerialNumb.Text = "Main PCB Serial Number"
		Me.rtbMainDebugPCBSerialNumb.Location = New System.Drawing.Point(39, 58)
		Me.rtbMainDebugPCBSerialNumb.Name = "rtbMainDebugPCBSerialNumb"
		Me.rtbMainDebugPCBSerialNumb.Size = New System.Drawing.Size(107, 22)
		Me.rtbMainDebugPCBSerialNumb.TabIndex = 51
		Me.rtbMainDebugPCBSerialNumb.Text = ""
		Me.Label38.AutoSize = True
		Me.Label38.Location = New System.Drawing.Point(3, 16)
		Me.Label38.Name = "Label38"
		Me.Label38.Size = New System.Drawing.Size(183, 26)
		Me.Label38.TabIndex = 0
		Me.Label38.Text = "Enter the 10 digit PCB serial number" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "followed by a" &
	" CR to write the number." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
		Me.gbDebugCaseSerialNumb.Controls.Add(Me.rtbDebugCaseSerialNumb)
		Me.gbDebugCaseSerialNumb.Controls.Add(Me.lblDebugCaseSderialNumb)
		Me.gbDebugCaseSerialNumb.Location = New System.Drawing.Point(11, 20)
		Me.gbDebugCaseSerialNumb.Name = "gbDebugCaseSerialNumb"
		Me.gbDebugCaseSerialNumb.Size = New System.Drawing.Size(200, 100)
		Me.gbDebugCaseSerialNumb.TabIndex = 50
		Me.gbDebugCaseSerialNumb.TabStop = False
		Me.gbDebugCaseSerialNumb.Text = "Case Serial Number"
		Me.rtbDebugCaseSerialNumb.Location = New System.Drawing.Point(39, 58)
		Me.rtbDebugCaseSerialNumb.Name = "rtbDebugCaseSerialNumb"
		Me.rtbDebugCaseSerialNumb.Size = New System.Drawing.Size(107, 22)
		Me.rtbDebugCaseSerialNumb.TabIndex = 51
		Me.rtbDebugCaseSerialNumb.Text = ""
		Me.lblDebugCaseSderialNumb.AutoSize = True
		Me.lblDebugCaseSderialNumb.Location = New System.Drawing.Point(3, 16)
		Me.lblDebugCaseSderialNumb.Name = "lblDebugCaseSderialNumb"
		Me.lblDebugCaseSderialNumb.Size = New System.Drawing.Size(183, 26)
		Me.lblDebugCaseSderialNumb.TabIndex = 0
		Me.lblDebugCaseSderialNumb.Text = "Enter the 10 digit case serial number" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "followed by a" &
	" CR to write the number." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
		Me.lblNumPosns.AutoSize = True
		Me.lblNumPosns.Location = New System.Drawing.Point(306, 25)
		Me.lblNumPosns.Name = "lblNumPosns"
		Me.lblNumPosns.Size = New System.Drawing.Size(206, 13)
		Me.lblNumPosns.TabIndex = 49
		Me.lblNumPosns.Text = "Channels Available with Channel Selector:"
		Me.pnlType.Controls.Add(Me.lblType)
		Me.pnlType.Controls.Add(Me.cmbType)
		Me.pnlType.Location = New System.Drawing.Point(3, 3)
		Me.pnlType.Name = "pnlType"
		Me.pnlType.Size = New System.Drawing.Size(415, 21)
		Me.pnlType.TabIndex = 56
		Me.lblComStatus.AutoSize = True
		Me.lblComStatus.ForeColor = System.Drawing.Color.Red
		Me.lblComStatus.Location = New System.Drawing.Point(692, 6)
		Me.lblComStatus.Name = "lblComStatus"
		Me.lblComStatus.Size = New System.Drawing.Size(77, 13)
		Me.lblComStatus.TabIndex = 58
		Me.lblComStatus.Text = "Dis-Connected"
		Me.flpMain.Controls.Add(Me.pnlMain)
		Me.flpMain.Controls.Add(Me.pnlStatus)
		Me.flpMain.Controls.Add(Me.rtbTerminal)
		Me.flpMain.Controls.Add(Me.pnlTune)
		Me.flpMain.Location = New System.Drawing.Point(0, 25)
		Me.flpMain.Name = "flpMain"
		Me.flpMain.Size = New System.Drawing.Size(816, 479)
		Me.flpMain.TabIndex = 59
		Me.pnlMain.Controls.Add(Me.pnlType)
		Me.pnlMain.Controls.Add(Me.pnlMain2)
		Me.pnlMain.Location = New System.Drawing.Point(3, 3)
		Me.pnlMain.Name = "pnlMain"
		Me.pnlMain.Size = New System.Drawing.Size(802, 476)
		Me.pnlMain.TabIndex = 0
		Me.pnlMain2.Controls.Add(Me.TabControl_Main)
		Me.pnlMain2.Location = New System.Drawing.Point(3, 29)
		Me.pnlMain2.Name = "pnlMain2"
		Me.pnlMain2.Size = New System.Drawing.Size(792, 440)
		Me.pnlMain2.TabIndex = 0
		Me.pnlStatus.Controls.Add(Me.Panel1)
		Me.pnlStatus.Enabled = False
		Me.pnlStatus.Location = New System.Drawing.Point(3, 485)
		Me.pnlStatus.Name = "pnlStatus"
		Me.pnlStatus.Size = New System.Drawing.Size(787, 460)
		Me.pnlStatus.TabIndex = 0
		Me.pnlStatus.Visible = False
		Me.Panel1.Anchor = CType(System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left, System.Windows.Forms.AnchorStyles)
		Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.Panel1.Controls.Add(Me.LabelStatus2)
		Me.Panel1.Controls.Add(Me.LabelStatus)
		Me.Panel1.Controls.Add(Me.ProgressBar1)
		Me.Panel1.Location = New System.Drawing.Point(0, 323)
		Me.Panel1.Name = "Panel1"
		Me.Panel1.Size = New System.Drawing.Size(784, 134)
		Me.Panel1.TabIndex = 20
		Me.LabelStatus2.AutoSize = True
		Me.LabelStatus2.BackColor = System.Drawing.SystemColors.Control
		Me.LabelStatus2.Cursor = System.Windows.Forms.Cursors.Default
		Me.LabelStatus2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LabelStatus2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LabelStatus2.Location = New System.Drawing.Point(226, 22)
		Me.LabelStatus2.Name = "LabelStatus2"
		Me.LabelStatus2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LabelStatus2.Size = New System.Drawing.Size(119, 15)
		Me.LabelStatus2.TabIndex = 18
		Me.LabelStatus2.Text = "Programming Radio"
		Me.LabelStatus.AutoSize = True
		Me.LabelStatus.BackColor = System.Drawing.SystemColors.Control
		Me.LabelStatus.Cursor = System.Windows.Forms.Cursors.Default
		Me.LabelStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LabelStatus.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LabelStatus.Location = New System.Drawing.Point(17, 19)
		Me.LabelStatus.Name = "LabelStatus"
		Me.LabelStatus.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LabelStatus.Size = New System.Drawing.Size(166, 20)
		Me.LabelStatus.TabIndex = 16
		Me.LabelStatus.Text = "Programming Radio"
		Me.ProgressBar1.Location = New System.Drawing.Point(18, 67)
		Me.ProgressBar1.Name = "ProgressBar1"
		Me.ProgressBar1.Size = New System.Drawing.Size(750, 41)
		Me.ProgressBar1.TabIndex = 17
		Me.pnlTune.Controls.Add(Me.cmdFactory)
		Me.pnlTune.Controls.Add(Me.cmdReset)
		Me.pnlTune.Controls.Add(Me.lblModel)
		Me.pnlTune.Controls.Add(Me.lblSelect)
		Me.pnlTune.Controls.Add(Me.flpSelect)
		Me.pnlTune.Controls.Add(Me.rtbFreq)
		Me.pnlTune.Controls.Add(Me._lblFreq_0)
		Me.pnlTune.Controls.Add(Me._lbl2_1)
		Me.pnlTune.Controls.Add(Me.lblCustID)
		Me.pnlTune.Controls.Add(Me.flpAlign)
		Me.pnlTune.Enabled = False
		Me.pnlTune.Location = New System.Drawing.Point(3, 1417)
		Me.pnlTune.Name = "pnlTune"
		Me.pnlTune.Size = New System.Drawing.Size(771, 460)
		Me.pnlTune.TabIndex = 10015
		Me.pnlTune.Visible = False
		Me.cmdFactory.BackColor = System.Drawing.SystemColors.Control
		Me.cmdFactory.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdFactory.Enabled = False
		Me.cmdFactory.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdFactory.Location = New System.Drawing.Point(396, 424)
		Me.cmdFactory.Name = "cmdFactory"
		Me.cmdFactory.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdFactory.Size = New System.Drawing.Size(185, 25)
		Me.cmdFactory.TabIndex = 10013
		Me.cmdFactory.Text = "Program Factory Tuning"
		Me.cmdFactory.UseVisualStyleBackColor = False
		Me.cmdFactory.Visible = False
		Me.cmdReset.BackColor = System.Drawing.SystemColors.Control
		Me.cmdReset.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdReset.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdReset.Location = New System.Drawing.Point(577, 424)
		Me.cmdReset.Name = "cmdReset"
		Me.cmdReset.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdReset.Size = New System.Drawing.Size(185, 25)
		Me.cmdReset.TabIndex = 9999
		Me.cmdReset.Text = "&Reset Radio to Factory Tuning"
		Me.cmdReset.UseVisualStyleBackColor = False
		Me.lblModel.AutoSize = True
		Me.lblModel.BackColor = System.Drawing.SystemColors.Control
		Me.lblModel.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblModel.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblModel.Location = New System.Drawing.Point(10, 10)
		Me.lblModel.Name = "lblModel"
		Me.lblModel.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblModel.Size = New System.Drawing.Size(39, 13)
		Me.lblModel.TabIndex = 10012
		Me.lblModel.Text = "Model:"
		Me.lblSelect.AutoSize = True
		Me.lblSelect.Location = New System.Drawing.Point(13, 47)
		Me.lblSelect.Name = "lblSelect"
		Me.lblSelect.Size = New System.Drawing.Size(37, 13)
		Me.lblSelect.TabIndex = 10003
		Me.lblSelect.Text = "Select"
		Me.flpSelect.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.flpSelect.Controls.Add(Me.tlplSelect)
		Me.flpSelect.Location = New System.Drawing.Point(7, 54)
		Me.flpSelect.Name = "flpSelect"
		Me.flpSelect.Size = New System.Drawing.Size(92, 364)
		Me.flpSelect.TabIndex = 10002
		Me.tlplSelect.ColumnCount = 1
		Me.tlplSelect.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
		Me.tlplSelect.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
		Me.tlplSelect.Controls.Add(Me.cmdExit, 0, 8)
		Me.tlplSelect.Controls.Add(Me.cmdFreq, 0, 0)
		Me.tlplSelect.Controls.Add(Me.cmdModBal, 0, 7)
		Me.tlplSelect.Controls.Add(Me.cmdUser, 0, 5)
		Me.tlplSelect.Controls.Add(Me.cmdTone, 0, 6)
		Me.tlplSelect.Controls.Add(Me.cmdDev, 0, 1)
		Me.tlplSelect.Controls.Add(Me.cmdDTMF, 0, 2)
		Me.tlplSelect.Controls.Add(Me.cmdPower, 0, 3)
		Me.tlplSelect.Location = New System.Drawing.Point(3, 3)
		Me.tlplSelect.Name = "tlplSelect"
		Me.tlplSelect.RowCount = 9
		Me.tlplSelect.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
		Me.tlplSelect.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
		Me.tlplSelect.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
		Me.tlplSelect.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
		Me.tlplSelect.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
		Me.tlplSelect.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
		Me.tlplSelect.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
		Me.tlplSelect.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
		Me.tlplSelect.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
		Me.tlplSelect.Size = New System.Drawing.Size(82, 357)
		Me.tlplSelect.TabIndex = 0
		Me.cmdExit.AccessibleDescription = "tune exit"
		Me.cmdExit.Anchor = System.Windows.Forms.AnchorStyles.None
		Me.cmdExit.BackColor = System.Drawing.SystemColors.Control
		Me.cmdExit.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdExit.DialogResult = System.Windows.Forms.DialogResult.OK
		Me.cmdExit.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdExit.Location = New System.Drawing.Point(6, 322)
		Me.cmdExit.Name = "cmdExit"
		Me.cmdExit.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdExit.Size = New System.Drawing.Size(70, 25)
		Me.cmdExit.TabIndex = 7
		Me.cmdExit.Text = "Exit"
		Me.cmdExit.UseVisualStyleBackColor = False
		Me.cmdFreq.Anchor = System.Windows.Forms.AnchorStyles.None
		Me.cmdFreq.BackColor = System.Drawing.SystemColors.Control
		Me.cmdFreq.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdFreq.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdFreq.Location = New System.Drawing.Point(6, 7)
		Me.cmdFreq.Name = "cmdFreq"
		Me.cmdFreq.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdFreq.Size = New System.Drawing.Size(70, 25)
		Me.cmdFreq.TabIndex = 0
		Me.cmdFreq.Text = "Frequency"
		Me.cmdFreq.UseVisualStyleBackColor = False
		Me.cmdModBal.Anchor = System.Windows.Forms.AnchorStyles.None
		Me.cmdModBal.BackColor = System.Drawing.SystemColors.Control
		Me.cmdModBal.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdModBal.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdModBal.Location = New System.Drawing.Point(6, 280)
		Me.cmdModBal.Name = "cmdModBal"
		Me.cmdModBal.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdModBal.Size = New System.Drawing.Size(70, 25)
		Me.cmdModBal.TabIndex = 5
		Me.cmdModBal.Text = "Mod Bal"
		Me.cmdModBal.UseVisualStyleBackColor = False
		Me.cmdUser.Anchor = System.Windows.Forms.AnchorStyles.None
		Me.cmdUser.BackColor = System.Drawing.SystemColors.Control
		Me.cmdUser.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdUser.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdUser.Location = New System.Drawing.Point(6, 202)
		Me.cmdUser.Name = "cmdUser"
		Me.cmdUser.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdUser.Size = New System.Drawing.Size(70, 25)
		Me.cmdUser.TabIndex = 6
		Me.cmdUser.Text = "Misc"
		Me.cmdUser.UseVisualStyleBackColor = False
		Me.cmdUser.Visible = False
		Me.cmdTone.Anchor = System.Windows.Forms.AnchorStyles.None
		Me.cmdTone.BackColor = System.Drawing.SystemColors.Control
		Me.cmdTone.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdTone.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdTone.Location = New System.Drawing.Point(6, 241)
		Me.cmdTone.Name = "cmdTone"
		Me.cmdTone.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdTone.Size = New System.Drawing.Size(70, 25)
		Me.cmdTone.TabIndex = 1
		Me.cmdTone.Text = "Tone"
		Me.cmdTone.UseVisualStyleBackColor = False
		Me.cmdTone.Visible = False
		Me.cmdDev.Anchor = System.Windows.Forms.AnchorStyles.None
		Me.cmdDev.BackColor = System.Drawing.SystemColors.Control
		Me.cmdDev.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdDev.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdDev.Location = New System.Drawing.Point(6, 46)
		Me.cmdDev.Name = "cmdDev"
		Me.cmdDev.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdDev.Size = New System.Drawing.Size(70, 25)
		Me.cmdDev.TabIndex = 2
		Me.cmdDev.Text = "Deviation"
		Me.cmdDev.UseVisualStyleBackColor = False
		Me.cmdDTMF.Anchor = System.Windows.Forms.AnchorStyles.None
		Me.cmdDTMF.BackColor = System.Drawing.SystemColors.Control
		Me.cmdDTMF.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdDTMF.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdDTMF.Location = New System.Drawing.Point(6, 85)
		Me.cmdDTMF.Name = "cmdDTMF"
		Me.cmdDTMF.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdDTMF.Size = New System.Drawing.Size(70, 25)
		Me.cmdDTMF.TabIndex = 3
		Me.cmdDTMF.Text = "DTMF"
		Me.cmdDTMF.UseVisualStyleBackColor = False
		Me.cmdPower.Anchor = System.Windows.Forms.AnchorStyles.None
		Me.cmdPower.BackColor = System.Drawing.SystemColors.Control
		Me.cmdPower.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdPower.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdPower.Location = New System.Drawing.Point(6, 124)
		Me.cmdPower.Name = "cmdPower"
		Me.cmdPower.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdPower.Size = New System.Drawing.Size(70, 25)
		Me.cmdPower.TabIndex = 4
		Me.cmdPower.Text = "Power"
		Me.cmdPower.UseVisualStyleBackColor = False
		Me.rtbFreq.BackColor = System.Drawing.Color.White
		Me.rtbFreq.Location = New System.Drawing.Point(646, 27)
		Me.rtbFreq.Multiline = False
		Me.rtbFreq.Name = "rtbFreq"
		Me.rtbFreq.ReadOnly = True
		Me.rtbFreq.Size = New System.Drawing.Size(81, 20)
		Me.rtbFreq.TabIndex = 10001
		Me.rtbFreq.TabStop = False
		Me.rtbFreq.Text = "450.050"
		Me._lblFreq_0.AutoSize = True
		Me._lblFreq_0.BackColor = System.Drawing.SystemColors.Control
		Me._lblFreq_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblFreq_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblFreq_0.Location = New System.Drawing.Point(531, 30)
		Me._lblFreq_0.Name = "_lblFreq_0"
		Me._lblFreq_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblFreq_0.Size = New System.Drawing.Size(109, 13)
		Me._lblFreq_0.TabIndex = 48
		Me._lblFreq_0.Text = "Alignment Frequency:"
		Me._lbl2_1.AutoSize = True
		Me._lbl2_1.BackColor = System.Drawing.SystemColors.Control
		Me._lbl2_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._lbl2_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lbl2_1.Location = New System.Drawing.Point(733, 30)
		Me._lbl2_1.Name = "_lbl2_1"
		Me._lbl2_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lbl2_1.Size = New System.Drawing.Size(29, 13)
		Me._lbl2_1.TabIndex = 47
		Me._lbl2_1.Text = "MHz"
		Me.lblCustID.AutoSize = True
		Me.lblCustID.BackColor = System.Drawing.SystemColors.Control
		Me.lblCustID.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblCustID.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblCustID.Location = New System.Drawing.Point(9, 30)
		Me.lblCustID.Name = "lblCustID"
		Me.lblCustID.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblCustID.Size = New System.Drawing.Size(68, 13)
		Me.lblCustID.TabIndex = 44
		Me.lblCustID.Text = "Customer ID:"
		Me.flpAlign.Controls.Add(Me.pnlDev)
		Me.flpAlign.Controls.Add(Me.pnl2Tone)
		Me.flpAlign.Controls.Add(Me.pnlMisc)
		Me.flpAlign.Controls.Add(Me.pnlPower)
		Me.flpAlign.Controls.Add(Me.pnlFreq)
		Me.flpAlign.Controls.Add(Me.pnlTone)
		Me.flpAlign.Location = New System.Drawing.Point(102, 46)
		Me.flpAlign.Name = "flpAlign"
		Me.flpAlign.Padding = New System.Windows.Forms.Padding(0, 5, 0, 0)
		Me.flpAlign.Size = New System.Drawing.Size(664, 376)
		Me.flpAlign.TabIndex = 10012
		Me.pnlDev.Controls.Add(Me.lblDev)
		Me.pnlDev.Controls.Add(Me.pnlDev2)
		Me.pnlDev.Enabled = False
		Me.pnlDev.Location = New System.Drawing.Point(3, 8)
		Me.pnlDev.Name = "pnlDev"
		Me.pnlDev.Size = New System.Drawing.Size(657, 369)
		Me.pnlDev.TabIndex = 10009
		Me.lblDev.AutoSize = True
		Me.lblDev.Location = New System.Drawing.Point(16, -2)
		Me.lblDev.Name = "lblDev"
		Me.lblDev.Size = New System.Drawing.Size(52, 13)
		Me.lblDev.TabIndex = 10010
		Me.lblDev.Text = "Deviation"
		Me.pnlDev2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.pnlDev2.Controls.Add(Me.tlpVoice)
		Me.pnlDev2.Controls.Add(Me.rtbVoiceDevHelp)
		Me.pnlDev2.Location = New System.Drawing.Point(3, 5)
		Me.pnlDev2.Name = "pnlDev2"
		Me.pnlDev2.Size = New System.Drawing.Size(654, 361)
		Me.pnlDev2.TabIndex = 0
		Me.tlpVoice.ColumnCount = 3
		Me.tlpVoice.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
		Me.tlpVoice.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
		Me.tlpVoice.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
		Me.tlpVoice.Controls.Add(Me.cmdVoiceCancel, 2, 8)
		Me.tlpVoice.Controls.Add(Me.cmdVoiceSave, 1, 8)
		Me.tlpVoice.Controls.Add(Me.cmdVoiceTune, 0, 8)
		Me.tlpVoice.Controls.Add(Me.hsVoice, 0, 7)
		Me.tlpVoice.Controls.Add(Me.rbVoiceNB, 0, 0)
		Me.tlpVoice.Controls.Add(Me.rtbVoiceNB, 2, 0)
		Me.tlpVoice.Controls.Add(Me.rtbQCDevNB, 2, 1)
		Me.tlpVoice.Controls.Add(Me._OptSelect_10, 0, 4)
		Me.tlpVoice.Controls.Add(Me.rbQCDevNB, 0, 1)
		Me.tlpVoice.Controls.Add(Me.rtbVoiceWB, 2, 4)
		Me.tlpVoice.Controls.Add(Me._OptSelect_11, 0, 5)
		Me.tlpVoice.Controls.Add(Me.rtbVoiceQCWB, 2, 5)
		Me.tlpVoice.Controls.Add(Me.rtbDigitalSuperDev, 2, 6)
		Me.tlpVoice.Controls.Add(Me.rbDigitalSuperDev, 0, 6)
		Me.tlpVoice.Controls.Add(Me.rbDigitalDev, 0, 3)
		Me.tlpVoice.Controls.Add(Me.rtbDigitalDev, 2, 3)
		Me.tlpVoice.Controls.Add(Me.rtbVoiceQCNB, 2, 2)
		Me.tlpVoice.Controls.Add(Me.rbVoiceQCNB, 0, 2)
		Me.tlpVoice.Location = New System.Drawing.Point(3, 17)
		Me.tlpVoice.Name = "tlpVoice"
		Me.tlpVoice.RowCount = 9
		Me.tlpVoice.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
		Me.tlpVoice.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
		Me.tlpVoice.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
		Me.tlpVoice.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
		Me.tlpVoice.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
		Me.tlpVoice.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
		Me.tlpVoice.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
		Me.tlpVoice.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
		Me.tlpVoice.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
		Me.tlpVoice.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
		Me.tlpVoice.Size = New System.Drawing.Size(268, 339)
		Me.tlpVoice.TabIndex = 0
		Me.tlpVoice.TabStop = True
		Me.cmdVoiceCancel.Anchor = System.Windows.Forms.AnchorStyles.Left
		Me.cmdVoiceCancel.BackColor = System.Drawing.SystemColors.Control
		Me.cmdVoiceCancel.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdVoiceCancel.Enabled = False
		Me.cmdVoiceCancel.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdVoiceCancel.Location = New System.Drawing.Point(181, 305)
		Me.cmdVoiceCancel.Name = "cmdVoiceCancel"
		Me.cmdVoiceCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdVoiceCancel.Size = New System.Drawing.Size(65, 25)
		Me.cmdVoiceCancel.TabIndex = 9
		Me.cmdVoiceCancel.Text = "&Cancel"
		Me.cmdVoiceCancel.UseVisualStyleBackColor = False
		Me.cmdVoiceSave.Anchor = System.Windows.Forms.AnchorStyles.None
		Me.cmdVoiceSave.BackColor = System.Drawing.SystemColors.Control
		Me.cmdVoiceSave.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdVoiceSave.Enabled = False
		Me.cmdVoiceSave.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdVoiceSave.Location = New System.Drawing.Point(101, 305)
		Me.cmdVoiceSave.Name = "cmdVoiceSave"
		Me.cmdVoiceSave.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdVoiceSave.Size = New System.Drawing.Size(65, 25)
		Me.cmdVoiceSave.TabIndex = 8
		Me.cmdVoiceSave.Text = "&Save"
		Me.cmdVoiceSave.UseVisualStyleBackColor = False
		Me.cmdVoiceTune.Anchor = System.Windows.Forms.AnchorStyles.Right
		Me.cmdVoiceTune.BackColor = System.Drawing.SystemColors.Control
		Me.cmdVoiceTune.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdVoiceTune.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdVoiceTune.Location = New System.Drawing.Point(21, 305)
		Me.cmdVoiceTune.Name = "cmdVoiceTune"
		Me.cmdVoiceTune.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdVoiceTune.Size = New System.Drawing.Size(65, 25)
		Me.cmdVoiceTune.TabIndex = 6
		Me.cmdVoiceTune.Text = "&Tune"
		Me.cmdVoiceTune.UseVisualStyleBackColor = False
		Me.hsVoice.Anchor = System.Windows.Forms.AnchorStyles.None
		Me.tlpVoice.SetColumnSpan(Me.hsVoice, 3)
		Me.hsVoice.Cursor = System.Windows.Forms.Cursors.Default
		Me.hsVoice.Enabled = False
		Me.hsVoice.Location = New System.Drawing.Point(9, 267)
		Me.hsVoice.Maximum = 264
		Me.hsVoice.Name = "hsVoice"
		Me.hsVoice.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.hsVoice.Size = New System.Drawing.Size(250, 20)
		Me.hsVoice.TabIndex = 7
		Me.hsVoice.TabStop = True
		Me.rbVoiceNB.Anchor = System.Windows.Forms.AnchorStyles.Left
		Me.rbVoiceNB.AutoSize = True
		Me.rbVoiceNB.BackColor = System.Drawing.SystemColors.Control
		Me.rbVoiceNB.Checked = True
		Me.tlpVoice.SetColumnSpan(Me.rbVoiceNB, 2)
		Me.rbVoiceNB.Cursor = System.Windows.Forms.Cursors.Default
		Me.rbVoiceNB.ForeColor = System.Drawing.SystemColors.ControlText
		Me.rbVoiceNB.Location = New System.Drawing.Point(3, 10)
		Me.rbVoiceNB.Name = "rbVoiceNB"
		Me.rbVoiceNB.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.rbVoiceNB.Size = New System.Drawing.Size(88, 17)
		Me.rbVoiceNB.TabIndex = 1
		Me.rbVoiceNB.TabStop = True
		Me.rbVoiceNB.Text = "Voice, Carrier"
		Me.rbVoiceNB.UseVisualStyleBackColor = False
		Me.rtbVoiceNB.Anchor = System.Windows.Forms.AnchorStyles.Right
		Me.rtbVoiceNB.Enabled = False
		Me.rtbVoiceNB.Location = New System.Drawing.Point(232, 8)
		Me.rtbVoiceNB.MaxLength = 4
		Me.rtbVoiceNB.Name = "rtbVoiceNB"
		Me.rtbVoiceNB.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
		Me.rtbVoiceNB.Size = New System.Drawing.Size(33, 20)
		Me.rtbVoiceNB.TabIndex = 10003
		Me.rtbVoiceNB.Tag = ""
		Me.rtbVoiceNB.Text = "34"
		Me.rtbQCDevNB.Anchor = System.Windows.Forms.AnchorStyles.Right
		Me.rtbQCDevNB.Enabled = False
		Me.rtbQCDevNB.Location = New System.Drawing.Point(232, 45)
		Me.rtbQCDevNB.MaxLength = 4
		Me.rtbQCDevNB.Name = "rtbQCDevNB"
		Me.rtbQCDevNB.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
		Me.rtbQCDevNB.Size = New System.Drawing.Size(33, 20)
		Me.rtbQCDevNB.TabIndex = 10001
		Me.rtbQCDevNB.Tag = "I|0|255|"
		Me.rtbQCDevNB.Text = "19"
		Me._OptSelect_10.Anchor = System.Windows.Forms.AnchorStyles.Left
		Me._OptSelect_10.AutoSize = True
		Me._OptSelect_10.BackColor = System.Drawing.SystemColors.Control
		Me.tlpVoice.SetColumnSpan(Me._OptSelect_10, 2)
		Me._OptSelect_10.Cursor = System.Windows.Forms.Cursors.Default
		Me._OptSelect_10.ForeColor = System.Drawing.SystemColors.ControlText
		Me._OptSelect_10.Location = New System.Drawing.Point(3, 158)
		Me._OptSelect_10.Name = "_OptSelect_10"
		Me._OptSelect_10.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._OptSelect_10.Size = New System.Drawing.Size(110, 17)
		Me._OptSelect_10.TabIndex = 0
		Me._OptSelect_10.Text = "Wideband, Carrier"
		Me._OptSelect_10.UseVisualStyleBackColor = False
		Me._OptSelect_10.Visible = False
		Me.rbQCDevNB.Anchor = System.Windows.Forms.AnchorStyles.Left
		Me.rbQCDevNB.AutoSize = True
		Me.rbQCDevNB.BackColor = System.Drawing.SystemColors.Control
		Me.rbQCDevNB.Checked = True
		Me.tlpVoice.SetColumnSpan(Me.rbQCDevNB, 2)
		Me.rbQCDevNB.Cursor = System.Windows.Forms.Cursors.Default
		Me.rbQCDevNB.ForeColor = System.Drawing.SystemColors.ControlText
		Me.rbQCDevNB.Location = New System.Drawing.Point(3, 47)
		Me.rbQCDevNB.Name = "rbQCDevNB"
		Me.rbQCDevNB.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.rbQCDevNB.Size = New System.Drawing.Size(40, 17)
		Me.rbQCDevNB.TabIndex = 2
		Me.rbQCDevNB.TabStop = True
		Me.rbQCDevNB.Text = "QC"
		Me.rbQCDevNB.UseVisualStyleBackColor = False
		Me.rtbVoiceWB.Anchor = System.Windows.Forms.AnchorStyles.Right
		Me.rtbVoiceWB.Enabled = False
		Me.rtbVoiceWB.Location = New System.Drawing.Point(232, 156)
		Me.rtbVoiceWB.MaxLength = 4
		Me.rtbVoiceWB.Name = "rtbVoiceWB"
		Me.rtbVoiceWB.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
		Me.rtbVoiceWB.Size = New System.Drawing.Size(33, 20)
		Me.rtbVoiceWB.TabIndex = 10001
		Me.rtbVoiceWB.Tag = ""
		Me.rtbVoiceWB.Text = "34"
		Me.rtbVoiceWB.Visible = False
		Me._OptSelect_11.Anchor = System.Windows.Forms.AnchorStyles.Left
		Me._OptSelect_11.AutoSize = True
		Me._OptSelect_11.BackColor = System.Drawing.SystemColors.Control
		Me.tlpVoice.SetColumnSpan(Me._OptSelect_11, 2)
		Me._OptSelect_11.Cursor = System.Windows.Forms.Cursors.Default
		Me._OptSelect_11.ForeColor = System.Drawing.SystemColors.ControlText
		Me._OptSelect_11.Location = New System.Drawing.Point(3, 195)
		Me._OptSelect_11.Name = "_OptSelect_11"
		Me._OptSelect_11.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._OptSelect_11.Size = New System.Drawing.Size(117, 17)
		Me._OptSelect_11.TabIndex = 1
	End Sub
#End Region
End Class
