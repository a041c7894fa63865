Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart9()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.tlpEditDMRContacts.Controls.Add(Me.cmdDMRContactCancel, 1, 3)
        Me.tlpEditDMRContacts.Controls.Add(Me.cmdDMRContactSave, 0, 3)
        Me.tlpEditDMRContacts.Controls.Add(Me.lblEditDMRContactCode, 0, 2)
        Me.tlpEditDMRContacts.Controls.Add(Me.lblEditDMRContactType, 0, 1)
        Me.tlpEditDMRContacts.Controls.Add(Me.lblEditDMRContactName, 0, 0)
        Me.tlpEditDMRContacts.Controls.Add(Me.rtbContactName, 1, 0)
        Me.tlpEditDMRContacts.Controls.Add(Me.cmbCont_CallType, 1, 1)
        Me.tlpEditDMRContacts.Controls.Add(Me.rtbContCode, 1, 2)
        Me.tlpEditDMRContacts.Location = New System.Drawing.Point(3, 27)
        Me.tlpEditDMRContacts.Name = "tlpEditDMRContacts"
        Me.tlpEditDMRContacts.RowCount = 4
        Me.tlpEditDMRContacts.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.tlpEditDMRContacts.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.tlpEditDMRContacts.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.tlpEditDMRContacts.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.tlpEditDMRContacts.Size = New System.Drawing.Size(214, 138)
        Me.tlpEditDMRContacts.TabIndex = 61
        '
        'cmdDMRContactCancel
        '
        Me.cmdDMRContactCancel.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.cmdDMRContactCancel.Location = New System.Drawing.Point(127, 108)
        Me.cmdDMRContactCancel.Name = "cmdDMRContactCancel"
        Me.cmdDMRContactCancel.Size = New System.Drawing.Size(67, 23)
        Me.cmdDMRContactCancel.TabIndex = 4
        Me.cmdDMRContactCancel.Text = "Cancel"
        '
        'cmdDMRContactSave
        '
        Me.cmdDMRContactSave.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.cmdDMRContactSave.Location = New System.Drawing.Point(20, 108)
        Me.cmdDMRContactSave.Name = "cmdDMRContactSave"
        Me.cmdDMRContactSave.Size = New System.Drawing.Size(67, 23)
        Me.cmdDMRContactSave.TabIndex = 3
        Me.cmdDMRContactSave.Text = "Save"
        '
        'lblEditDMRContactCode
        '
        Me.lblEditDMRContactCode.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblEditDMRContactCode.AutoSize = True
        Me.lblEditDMRContactCode.Location = New System.Drawing.Point(3, 78)
        Me.lblEditDMRContactCode.Name = "lblEditDMRContactCode"
        Me.lblEditDMRContactCode.Size = New System.Drawing.Size(72, 13)
        Me.lblEditDMRContactCode.TabIndex = 67
        Me.lblEditDMRContactCode.Text = "Contact Code"
        '
        'lblEditDMRContactType
        '
        Me.lblEditDMRContactType.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblEditDMRContactType.AutoSize = True
        Me.lblEditDMRContactType.Location = New System.Drawing.Point(3, 44)
        Me.lblEditDMRContactType.Name = "lblEditDMRContactType"
        Me.lblEditDMRContactType.Size = New System.Drawing.Size(71, 13)
        Me.lblEditDMRContactType.TabIndex = 66
        Me.lblEditDMRContactType.Text = "Contact Type"
        '
        'lblEditDMRContactName
        '
        Me.lblEditDMRContactName.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblEditDMRContactName.AutoSize = True
        Me.lblEditDMRContactName.Location = New System.Drawing.Point(3, 10)
        Me.lblEditDMRContactName.Name = "lblEditDMRContactName"
        Me.lblEditDMRContactName.Size = New System.Drawing.Size(75, 13)
        Me.lblEditDMRContactName.TabIndex = 65
        Me.lblEditDMRContactName.Text = "Contact Name"
        '
        'rtbContactName
        '
        Me.rtbContactName.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.rtbContactName.Location = New System.Drawing.Point(110, 8)
        Me.rtbContactName.MaxLength = 8
        Me.rtbContactName.Name = "rtbContactName"
        Me.rtbContactName.Size = New System.Drawing.Size(95, 18)
        Me.rtbContactName.TabIndex = 0
        Me.rtbContactName.Text = "Cont 1"
        '
        'cmbCont_CallType
        '
        Me.cmbCont_CallType.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.cmbCont_CallType.FormattingEnabled = True
        Me.cmbCont_CallType.Items.AddRange(New Object() {"None", "Group Call", "Individual Call", "All Call"})
        Me.cmbCont_CallType.Location = New System.Drawing.Point(110, 40)
        Me.cmbCont_CallType.Name = "cmbCont_CallType"
        Me.cmbCont_CallType.Size = New System.Drawing.Size(95, 21)
        Me.cmbCont_CallType.TabIndex = 1
        '
        'rtbContCode
        '
        Me.rtbContCode.AccessibleName = "DMR Contact Code"
        Me.rtbContCode.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.rtbContCode.Location = New System.Drawing.Point(110, 76)
        Me.rtbContCode.MaxLength = 8
        Me.rtbContCode.Name = "rtbContCode"
        Me.rtbContCode.Size = New System.Drawing.Size(95, 18)
        Me.rtbContCode.TabIndex = 2
        Me.rtbContCode.Tag = "I|1|16776415|"
        Me.rtbContCode.Text = "12345678"
        '
        'tpAnalogContacts
        '
        Me.tpAnalogContacts.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.tpAnalogContacts.Controls.Add(Me.dgvAnalogControl)
        Me.tpAnalogContacts.Controls.Add(Me.pnlEditAnalogCntl)
        Me.tpAnalogContacts.Location = New System.Drawing.Point(4, 22)
        Me.tpAnalogContacts.Name = "tpAnalogContacts"
        Me.tpAnalogContacts.Padding = New System.Windows.Forms.Padding(3)
        Me.tpAnalogContacts.Size = New System.Drawing.Size(773, 399)
        Me.tpAnalogContacts.TabIndex = 3
        Me.tpAnalogContacts.Text = "Analog Contacts"
        '
        'dgvAnalogControl
        '
        Me.dgvAnalogControl.AllowUserToAddRows = False
        Me.dgvAnalogControl.AllowUserToDeleteRows = False
        Me.dgvAnalogControl.AllowUserToResizeColumns = False
        Me.dgvAnalogControl.AllowUserToResizeRows = False
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvAnalogControl.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle6
        Me.dgvAnalogControl.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.DisplayedCells
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle7.Padding = New System.Windows.Forms.Padding(5)
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvAnalogControl.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.dgvAnalogControl.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvAnalogControl.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.col_AnaContName, Me.col_AnaContType, Me.col_AnaContCode})
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvAnalogControl.DefaultCellStyle = DataGridViewCellStyle8
        Me.dgvAnalogControl.Location = New System.Drawing.Point(6, 12)
        Me.dgvAnalogControl.Margin = New System.Windows.Forms.Padding(0)
        Me.dgvAnalogControl.MultiSelect = False
        Me.dgvAnalogControl.Name = "dgvAnalogControl"
        Me.dgvAnalogControl.ReadOnly = True
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle9.Padding = New System.Windows.Forms.Padding(5)
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvAnalogControl.RowHeadersDefaultCellStyle = DataGridViewCellStyle9
        Me.dgvAnalogControl.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle10.Padding = New System.Windows.Forms.Padding(5)
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvAnalogControl.RowsDefaultCellStyle = DataGridViewCellStyle10
        Me.dgvAnalogControl.RowTemplate.DefaultCellStyle.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvAnalogControl.RowTemplate.Height = 33
        Me.dgvAnalogControl.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvAnalogControl.ShowCellToolTips = False
        Me.dgvAnalogControl.Size = New System.Drawing.Size(278, 333)
        Me.dgvAnalogControl.StandardTab = True
        Me.dgvAnalogControl.TabIndex = 0
        '
        'col_AnaContName
        '
        Me.col_AnaContName.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.col_AnaContName.HeaderText = "Name"
        Me.col_AnaContName.Name = "col_AnaContName"
        Me.col_AnaContName.ReadOnly = True
        Me.col_AnaContName.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.col_AnaContName.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.col_AnaContName.Width = 75
        '
        'col_AnaContType
        '
        Me.col_AnaContType.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.col_AnaContType.HeaderText = "Type"
        Me.col_AnaContType.Name = "col_AnaContType"
        Me.col_AnaContType.ReadOnly = True
        Me.col_AnaContType.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.col_AnaContType.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.col_AnaContType.Width = 85
        '
        'col_AnaContCode
        '
        Me.col_AnaContCode.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.col_AnaContCode.HeaderText = "Code"
        Me.col_AnaContCode.Name = "col_AnaContCode"
        Me.col_AnaContCode.ReadOnly = True
        Me.col_AnaContCode.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.col_AnaContCode.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.col_AnaContCode.Width = 75
        '
        'pnlEditAnalogCntl
        '
        Me.pnlEditAnalogCntl.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlEditAnalogCntl.Controls.Add(Me.tlpCust2Tone)
        Me.pnlEditAnalogCntl.Controls.Add(Me.cmdAnalogControlsCancel)
        Me.pnlEditAnalogCntl.Controls.Add(Me.lblEditAnalogCntl)
        Me.pnlEditAnalogCntl.Controls.Add(Me.cmdAnalogControlsSave)
        Me.pnlEditAnalogCntl.Controls.Add(Me.tlpEditAnalogControl)
        Me.pnlEditAnalogCntl.Location = New System.Drawing.Point(376, 12)
        Me.pnlEditAnalogCntl.Name = "pnlEditAnalogCntl"
        Me.pnlEditAnalogCntl.Size = New System.Drawing.Size(221, 361)
        Me.pnlEditAnalogCntl.TabIndex = 1
        '
        'tlpCust2Tone
        '
        Me.tlpCust2Tone.ColumnCount = 3
        Me.tlpCust2Tone.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 43.0622!))
        Me.tlpCust2Tone.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 39.23445!))
        Me.tlpCust2Tone.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 17.22488!))
        Me.tlpCust2Tone.Controls.Add(Me.rtbEditAnalogToneDur2, 1, 3)
        Me.tlpCust2Tone.Controls.Add(Me.lblEditAnalogTone1, 0, 0)
        Me.tlpCust2Tone.Controls.Add(Me.lblEditAnalogToneDur2, 0, 3)
        Me.tlpCust2Tone.Controls.Add(Me.EditAnalogTone2UOM, 2, 2)
        Me.tlpCust2Tone.Controls.Add(Me.rtbEditAnalogTone1, 1, 0)
        Me.tlpCust2Tone.Controls.Add(Me.rtbEditAnalogToneDur1, 1, 1)
        Me.tlpCust2Tone.Controls.Add(Me.lblEditAnalogTone1UOM, 2, 0)
        Me.tlpCust2Tone.Controls.Add(Me.lblEditAnalogToneDur1, 0, 1)
        Me.tlpCust2Tone.Controls.Add(Me.EditAnalogToneDur1UOM, 2, 1)
        Me.tlpCust2Tone.Controls.Add(Me.lblEditAnalogToneDur2UOM, 2, 3)
        Me.tlpCust2Tone.Controls.Add(Me.lblEditAnalogTone2, 0, 2)
        Me.tlpCust2Tone.Controls.Add(Me.rtbEditAnalogTone2, 1, 2)
        Me.tlpCust2Tone.Location = New System.Drawing.Point(3, 189)
        Me.tlpCust2Tone.Name = "tlpCust2Tone"
        Me.tlpCust2Tone.RowCount = 4
        Me.tlpCust2Tone.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.tlpCust2Tone.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.tlpCust2Tone.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.tlpCust2Tone.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.tlpCust2Tone.Size = New System.Drawing.Size(209, 130)
        Me.tlpCust2Tone.TabIndex = 65
        '
        'rtbEditAnalogToneDur2
        '
        Me.rtbEditAnalogToneDur2.AccessibleName = "2nd Tone Duration"
        Me.rtbEditAnalogToneDur2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.rtbEditAnalogToneDur2.Location = New System.Drawing.Point(93, 103)
        Me.rtbEditAnalogToneDur2.MaxLength = 4
        Me.rtbEditAnalogToneDur2.Name = "rtbEditAnalogToneDur2"
        Me.rtbEditAnalogToneDur2.Size = New System.Drawing.Size(57, 20)
        Me.rtbEditAnalogToneDur2.TabIndex = 3
        Me.rtbEditAnalogToneDur2.Tag = "D|0.25|7.97|"
        Me.rtbEditAnalogToneDur2.Text = ""
        '
        'lblEditAnalogTone1
        '
        Me.lblEditAnalogTone1.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblEditAnalogTone1.AutoSize = True
        Me.lblEditAnalogTone1.BackColor = System.Drawing.SystemColors.Control
        Me.lblEditAnalogTone1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblEditAnalogTone1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblEditAnalogTone1.Location = New System.Drawing.Point(3, 9)
        Me.lblEditAnalogTone1.Name = "lblEditAnalogTone1"
        Me.lblEditAnalogTone1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblEditAnalogTone1.Size = New System.Drawing.Size(49, 13)
        Me.lblEditAnalogTone1.TabIndex = 71
        Me.lblEditAnalogTone1.Text = "1st Tone"
        '
        'lblEditAnalogToneDur2
        '
        Me.lblEditAnalogToneDur2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblEditAnalogToneDur2.AutoSize = True
        Me.lblEditAnalogToneDur2.BackColor = System.Drawing.SystemColors.Control
        Me.lblEditAnalogToneDur2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblEditAnalogToneDur2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblEditAnalogToneDur2.Location = New System.Drawing.Point(3, 106)
        Me.lblEditAnalogToneDur2.Name = "lblEditAnalogToneDur2"
        Me.lblEditAnalogToneDur2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblEditAnalogToneDur2.Size = New System.Drawing.Size(47, 13)
        Me.lblEditAnalogToneDur2.TabIndex = 74
        Me.lblEditAnalogToneDur2.Text = "Duration"
        '
        'EditAnalogTone2UOM
        '
        Me.EditAnalogTone2UOM.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.EditAnalogTone2UOM.AutoSize = True
        Me.EditAnalogTone2UOM.BackColor = System.Drawing.SystemColors.Control
        Me.EditAnalogTone2UOM.Cursor = System.Windows.Forms.Cursors.Default
        Me.EditAnalogTone2UOM.ForeColor = System.Drawing.SystemColors.ControlText
        Me.EditAnalogTone2UOM.Location = New System.Drawing.Point(175, 73)
        Me.EditAnalogTone2UOM.Name = "EditAnalogTone2UOM"
        Me.EditAnalogTone2UOM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EditAnalogTone2UOM.Size = New System.Drawing.Size(20, 13)
        Me.EditAnalogTone2UOM.TabIndex = 78
        Me.EditAnalogTone2UOM.Text = "Hz"
        '
        'rtbEditAnalogTone1
        '
        Me.rtbEditAnalogTone1.AccessibleName = "1st Tone"
        Me.rtbEditAnalogTone1.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.rtbEditAnalogTone1.Location = New System.Drawing.Point(93, 6)
        Me.rtbEditAnalogTone1.MaxLength = 6
        Me.rtbEditAnalogTone1.Name = "rtbEditAnalogTone1"
        Me.rtbEditAnalogTone1.Size = New System.Drawing.Size(57, 20)
        Me.rtbEditAnalogTone1.TabIndex = 0
        Me.rtbEditAnalogTone1.Tag = "D|300|1500|"
        Me.rtbEditAnalogTone1.Text = ""
        '
        'rtbEditAnalogToneDur1
        '
        Me.rtbEditAnalogToneDur1.AccessibleName = "1st Tone Duration"
        Me.rtbEditAnalogToneDur1.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.rtbEditAnalogToneDur1.Location = New System.Drawing.Point(93, 38)
        Me.rtbEditAnalogToneDur1.MaxLength = 4
        Me.rtbEditAnalogToneDur1.Name = "rtbEditAnalogToneDur1"
        Me.rtbEditAnalogToneDur1.Size = New System.Drawing.Size(57, 20)
        Me.rtbEditAnalogToneDur1.TabIndex = 1
        Me.rtbEditAnalogToneDur1.Tag = "D|0.25|7.97|"
        Me.rtbEditAnalogToneDur1.Text = ""
        '
        'lblEditAnalogTone1UOM
        '
        Me.lblEditAnalogTone1UOM.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblEditAnalogTone1UOM.AutoSize = True
        Me.lblEditAnalogTone1UOM.BackColor = System.Drawing.SystemColors.Control
        Me.lblEditAnalogTone1UOM.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblEditAnalogTone1UOM.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblEditAnalogTone1UOM.Location = New System.Drawing.Point(175, 9)
        Me.lblEditAnalogTone1UOM.Name = "lblEditAnalogTone1UOM"
        Me.lblEditAnalogTone1UOM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblEditAnalogTone1UOM.Size = New System.Drawing.Size(20, 13)
        Me.lblEditAnalogTone1UOM.TabIndex = 77
        Me.lblEditAnalogTone1UOM.Text = "Hz"
        '
        'lblEditAnalogToneDur1
        '
        Me.lblEditAnalogToneDur1.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblEditAnalogToneDur1.AutoSize = True
        Me.lblEditAnalogToneDur1.BackColor = System.Drawing.SystemColors.Control
        Me.lblEditAnalogToneDur1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblEditAnalogToneDur1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblEditAnalogToneDur1.Location = New System.Drawing.Point(3, 41)
        Me.lblEditAnalogToneDur1.Name = "lblEditAnalogToneDur1"
        Me.lblEditAnalogToneDur1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblEditAnalogToneDur1.Size = New System.Drawing.Size(47, 13)
        Me.lblEditAnalogToneDur1.TabIndex = 73
        Me.lblEditAnalogToneDur1.Text = "Duration"
        '
        'EditAnalogToneDur1UOM
        '
        Me.EditAnalogToneDur1UOM.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.EditAnalogToneDur1UOM.AutoSize = True
        Me.EditAnalogToneDur1UOM.BackColor = System.Drawing.SystemColors.Control
        Me.EditAnalogToneDur1UOM.Cursor = System.Windows.Forms.Cursors.Default
        Me.EditAnalogToneDur1UOM.ForeColor = System.Drawing.SystemColors.ControlText
        Me.EditAnalogToneDur1UOM.Location = New System.Drawing.Point(175, 41)
        Me.EditAnalogToneDur1UOM.Name = "EditAnalogToneDur1UOM"
        Me.EditAnalogToneDur1UOM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EditAnalogToneDur1UOM.Size = New System.Drawing.Size(26, 13)
        Me.EditAnalogToneDur1UOM.TabIndex = 75
        Me.EditAnalogToneDur1UOM.Text = "Sec"
        '
        'lblEditAnalogToneDur2UOM
        '
        Me.lblEditAnalogToneDur2UOM.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblEditAnalogToneDur2UOM.AutoSize = True
        Me.lblEditAnalogToneDur2UOM.BackColor = System.Drawing.SystemColors.Control
        Me.lblEditAnalogToneDur2UOM.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblEditAnalogToneDur2UOM.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblEditAnalogToneDur2UOM.Location = New System.Drawing.Point(175, 106)
        Me.lblEditAnalogToneDur2UOM.Name = "lblEditAnalogToneDur2UOM"
        Me.lblEditAnalogToneDur2UOM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblEditAnalogToneDur2UOM.Size = New System.Drawing.Size(26, 13)
        Me.lblEditAnalogToneDur2UOM.TabIndex = 76
        Me.lblEditAnalogToneDur2UOM.Text = "Sec"
        '
        'lblEditAnalogTone2
        '
        Me.lblEditAnalogTone2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblEditAnalogTone2.AutoSize = True
        Me.lblEditAnalogTone2.BackColor = System.Drawing.SystemColors.Control
        Me.lblEditAnalogTone2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblEditAnalogTone2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblEditAnalogTone2.Location = New System.Drawing.Point(3, 73)
        Me.lblEditAnalogTone2.Name = "lblEditAnalogTone2"
        Me.lblEditAnalogTone2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblEditAnalogTone2.Size = New System.Drawing.Size(53, 13)
        Me.lblEditAnalogTone2.TabIndex = 72
        Me.lblEditAnalogTone2.Text = "2nd Tone"
        '
        'rtbEditAnalogTone2
        '
        Me.rtbEditAnalogTone2.AccessibleName = "2nd Tone"
        Me.rtbEditAnalogTone2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.rtbEditAnalogTone2.Location = New System.Drawing.Point(93, 70)
        Me.rtbEditAnalogTone2.MaxLength = 6
        Me.rtbEditAnalogTone2.Name = "rtbEditAnalogTone2"
        Me.rtbEditAnalogTone2.Size = New System.Drawing.Size(57, 20)
        Me.rtbEditAnalogTone2.TabIndex = 2
        Me.rtbEditAnalogTone2.Tag = "D|300|1500|"
        Me.rtbEditAnalogTone2.Text = ""
        '
        'cmdAnalogControlsCancel
        '
        Me.cmdAnalogControlsCancel.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.cmdAnalogControlsCancel.Location = New System.Drawing.Point(118, 329)
        Me.cmdAnalogControlsCancel.Name = "cmdAnalogControlsCancel"
        Me.cmdAnalogControlsCancel.Size = New System.Drawing.Size(67, 23)
        Me.cmdAnalogControlsCancel.TabIndex = 93
        Me.cmdAnalogControlsCancel.Text = "Cancel"
        '
        'lblEditAnalogCntl
        '
        Me.lblEditAnalogCntl.AutoSize = True
        Me.lblEditAnalogCntl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEditAnalogCntl.Location = New System.Drawing.Point(25, 6)
        Me.lblEditAnalogCntl.Name = "lblEditAnalogCntl"
        Me.lblEditAnalogCntl.Size = New System.Drawing.Size(174, 13)
        Me.lblEditAnalogCntl.TabIndex = 62
        Me.lblEditAnalogCntl.Text = "Edit Selected Analog Contact" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'cmdAnalogControlsSave
        '
        Me.cmdAnalogControlsSave.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.cmdAnalogControlsSave.Location = New System.Drawing.Point(23, 329)
        Me.cmdAnalogControlsSave.Name = "cmdAnalogControlsSave"
        Me.cmdAnalogControlsSave.Size = New System.Drawing.Size(67, 23)
        Me.cmdAnalogControlsSave.TabIndex = 92
        Me.cmdAnalogControlsSave.Text = "Save"
        '
        'tlpEditAnalogControl
        '
        Me.tlpEditAnalogControl.ColumnCount = 3
        Me.tlpEditAnalogControl.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 43.0622!))
        Me.tlpEditAnalogControl.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 39.23445!))
        Me.tlpEditAnalogControl.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 17.22488!))
        Me.tlpEditAnalogControl.Controls.Add(Me.lblCntlDTMFselcallCode, 0, 2)
        Me.tlpEditAnalogControl.Controls.Add(Me.lblEditAnalogCntlType, 0, 1)
        Me.tlpEditAnalogControl.Controls.Add(Me.EditAnalogCntlName, 0, 0)
        Me.tlpEditAnalogControl.Controls.Add(Me.rtbEditAnalogCntlName, 1, 0)
        Me.tlpEditAnalogControl.Controls.Add(Me.cmbEditAnalogCntlType, 1, 1)
        Me.tlpEditAnalogControl.Controls.Add(Me.lblEditAnalogCntlTStartDly, 0, 3)
        Me.tlpEditAnalogControl.Controls.Add(Me.rtblEditAnalogCntlTStartDly, 1, 3)
        Me.tlpEditAnalogControl.Controls.Add(Me.lblEditAnalogCntlTStartDlyUOM, 2, 3)
        Me.tlpEditAnalogControl.Controls.Add(Me.lblEditAnalogCntl2ToneTbl, 0, 4)
        Me.tlpEditAnalogControl.Controls.Add(Me.cmbEditAnalogCntl2ToneTbl, 1, 4)
        Me.tlpEditAnalogControl.Controls.Add(Me.rtbCntlDTMFselcallCode, 1, 2)
        Me.tlpEditAnalogControl.Location = New System.Drawing.Point(3, 27)
        Me.tlpEditAnalogControl.Name = "tlpEditAnalogControl"
        Me.tlpEditAnalogControl.RowCount = 5
        Me.tlpEditAnalogControl.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.tlpEditAnalogControl.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.tlpEditAnalogControl.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.tlpEditAnalogControl.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.tlpEditAnalogControl.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.tlpEditAnalogControl.Size = New System.Drawing.Size(209, 163)
        Me.tlpEditAnalogControl.TabIndex = 61
        '
        'lblCntlDTMFselcallCode
        '
        Me.lblCntlDTMFselcallCode.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblCntlDTMFselcallCode.AutoSize = True
        Me.lblCntlDTMFselcallCode.Location = New System.Drawing.Point(3, 73)
        Me.lblCntlDTMFselcallCode.Name = "lblCntlDTMFselcallCode"
        Me.lblCntlDTMFselcallCode.Size = New System.Drawing.Size(72, 13)
        Me.lblCntlDTMFselcallCode.TabIndex = 67
        Me.lblCntlDTMFselcallCode.Text = "Contact Code"
        '
        'lblEditAnalogCntlType
        '
        Me.lblEditAnalogCntlType.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblEditAnalogCntlType.AutoSize = True
        Me.lblEditAnalogCntlType.Location = New System.Drawing.Point(3, 41)
        Me.lblEditAnalogCntlType.Name = "lblEditAnalogCntlType"
        Me.lblEditAnalogCntlType.Size = New System.Drawing.Size(71, 13)
        Me.lblEditAnalogCntlType.TabIndex = 66
        Me.lblEditAnalogCntlType.Text = "Contact Type"
        '
        'EditAnalogCntlName
        '
        Me.EditAnalogCntlName.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.EditAnalogCntlName.AutoSize = True
        Me.EditAnalogCntlName.Location = New System.Drawing.Point(3, 9)
        Me.EditAnalogCntlName.Name = "EditAnalogCntlName"
        Me.EditAnalogCntlName.Size = New System.Drawing.Size(75, 13)
        Me.EditAnalogCntlName.TabIndex = 65
        Me.EditAnalogCntlName.Text = "Contact Name"
        '
        'rtbEditAnalogCntlName
        '
        Me.rtbEditAnalogCntlName.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.tlpEditAnalogControl.SetColumnSpan(Me.rtbEditAnalogCntlName, 2)
        Me.rtbEditAnalogCntlName.Location = New System.Drawing.Point(93, 7)
        Me.rtbEditAnalogCntlName.MaxLength = 8
        Me.rtbEditAnalogCntlName.Name = "rtbEditAnalogCntlName"
        Me.rtbEditAnalogCntlName.Size = New System.Drawing.Size(95, 18)
        Me.rtbEditAnalogCntlName.TabIndex = 0
        Me.rtbEditAnalogCntlName.Text = "Cont 1"
        '
        'cmbEditAnalogCntlType
        '
        Me.cmbEditAnalogCntlType.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.tlpEditAnalogControl.SetColumnSpan(Me.cmbEditAnalogCntlType, 2)
        Me.cmbEditAnalogCntlType.FormattingEnabled = True
        Me.cmbEditAnalogCntlType.Items.AddRange(New Object() {"None", "2-Tone Table", "2-Tone Custom", "DTMF", "Selcall"})
        Me.cmbEditAnalogCntlType.Location = New System.Drawing.Point(93, 37)
        Me.cmbEditAnalogCntlType.Name = "cmbEditAnalogCntlType"
        Me.cmbEditAnalogCntlType.Size = New System.Drawing.Size(95, 21)
        Me.cmbEditAnalogCntlType.TabIndex = 1
        '
        'lblEditAnalogCntlTStartDly
        '
        Me.lblEditAnalogCntlTStartDly.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblEditAnalogCntlTStartDly.AutoSize = True
        Me.lblEditAnalogCntlTStartDly.Location = New System.Drawing.Point(3, 105)
        Me.lblEditAnalogCntlTStartDly.Name = "lblEditAnalogCntlTStartDly"
        Me.lblEditAnalogCntlTStartDly.Size = New System.Drawing.Size(59, 13)
        Me.lblEditAnalogCntlTStartDly.TabIndex = 67
        Me.lblEditAnalogCntlTStartDly.Text = "Start Delay"
        '
        'rtblEditAnalogCntlTStartDly
        '
        Me.rtblEditAnalogCntlTStartDly.AccessibleName = "Analog Start Delay"
        Me.rtblEditAnalogCntlTStartDly.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.rtblEditAnalogCntlTStartDly.Location = New System.Drawing.Point(93, 103)
        Me.rtblEditAnalogCntlTStartDly.MaxLength = 4
        Me.rtblEditAnalogCntlTStartDly.Name = "rtblEditAnalogCntlTStartDly"
        Me.rtblEditAnalogCntlTStartDly.Size = New System.Drawing.Size(62, 18)
        Me.rtblEditAnalogCntlTStartDly.TabIndex = 3
        Me.rtblEditAnalogCntlTStartDly.Tag = "D|1|8000|"
        Me.rtblEditAnalogCntlTStartDly.Text = "1000"
        '
        'lblEditAnalogCntlTStartDlyUOM
        '
        Me.lblEditAnalogCntlTStartDlyUOM.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblEditAnalogCntlTStartDlyUOM.AutoSize = True
        Me.lblEditAnalogCntlTStartDlyUOM.Location = New System.Drawing.Point(175, 105)
        Me.lblEditAnalogCntlTStartDlyUOM.Name = "lblEditAnalogCntlTStartDlyUOM"
        Me.lblEditAnalogCntlTStartDlyUOM.Size = New System.Drawing.Size(22, 13)
        Me.lblEditAnalogCntlTStartDlyUOM.TabIndex = 68
        Me.lblEditAnalogCntlTStartDlyUOM.Text = "mS"
        '
        'lblEditAnalogCntl2ToneTbl
        '
        Me.lblEditAnalogCntl2ToneTbl.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblEditAnalogCntl2ToneTbl.AutoSize = True
        Me.lblEditAnalogCntl2ToneTbl.Location = New System.Drawing.Point(3, 139)
        Me.lblEditAnalogCntl2ToneTbl.Name = "lblEditAnalogCntl2ToneTbl"
        Me.lblEditAnalogCntl2ToneTbl.Size = New System.Drawing.Size(71, 13)
        Me.lblEditAnalogCntl2ToneTbl.TabIndex = 69
        Me.lblEditAnalogCntl2ToneTbl.Text = "2-Tone Table"
        '
        'cmbEditAnalogCntl2ToneTbl
        '
        Me.cmbEditAnalogCntl2ToneTbl.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.cmbEditAnalogCntl2ToneTbl.BackColor = System.Drawing.SystemColors.Window
        Me.cmbEditAnalogCntl2ToneTbl.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbEditAnalogCntl2ToneTbl.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbEditAnalogCntl2ToneTbl.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbEditAnalogCntl2ToneTbl.Items.AddRange(New Object() {"None", "91", "92", "93", "94", "95", "96", "97", "98", "99"})
        Me.cmbEditAnalogCntl2ToneTbl.Location = New System.Drawing.Point(93, 135)
        Me.cmbEditAnalogCntl2ToneTbl.Name = "cmbEditAnalogCntl2ToneTbl"
        Me.cmbEditAnalogCntl2ToneTbl.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbEditAnalogCntl2ToneTbl.Size = New System.Drawing.Size(76, 21)
        Me.cmbEditAnalogCntl2ToneTbl.TabIndex = 4
        '
        'rtbCntlDTMFselcallCode
        '
        Me.rtbCntlDTMFselcallCode.AccessibleName = ""
        Me.rtbCntlDTMFselcallCode.Location = New System.Drawing.Point(93, 67)
        Me.rtbCntlDTMFselcallCode.MaxLength = 7
        Me.rtbCntlDTMFselcallCode.Name = "rtbCntlDTMFselcallCode"
        Me.rtbCntlDTMFselcallCode.Size = New System.Drawing.Size(70, 20)
        Me.rtbCntlDTMFselcallCode.TabIndex = 2
        Me.rtbCntlDTMFselcallCode.Tag = ""
        Me.rtbCntlDTMFselcallCode.Text = ""
        '
        'tpScan
        '
        Me.tpScan.BackColor = System.Drawing.SystemColors.Control
        Me.tpScan.Controls.Add(Me.tlpPriorityScan)
        Me.tpScan.Controls.Add(Me.tlpScanOptions)
        Me.tpScan.Controls.Add(Me.tlpScanChannels)
        Me.tpScan.Location = New System.Drawing.Point(4, 22)
        Me.tpScan.Name = "tpScan"
        Me.tpScan.Padding = New System.Windows.Forms.Padding(3)
        Me.tpScan.Size = New System.Drawing.Size(773, 399)
        Me.tpScan.TabIndex = 2
        Me.tpScan.Text = "Scan"
        '
        'tlpPriorityScan
        '
        Me.tlpPriorityScan.ColumnCount = 3
        Me.tlpPriorityScan.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 47.71242!))
        Me.tlpPriorityScan.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 37.5817!))
        Me.tlpPriorityScan.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 14.37908!))
        Me.tlpPriorityScan.Controls.Add(Me.Label26, 0, 0)
        Me.tlpPriorityScan.Controls.Add(Me.chkPTTJump, 0, 5)
        Me.tlpPriorityScan.Controls.Add(Me.chkPriorityBeeps, 0, 4)
        Me.tlpPriorityScan.Controls.Add(Me.lblScanLook, 0, 3)
        Me.tlpPriorityScan.Controls.Add(Me.rtbScan_2, 1, 3)
        Me.tlpPriorityScan.Controls.Add(Me.lblScanLookUOM, 2, 3)
        Me.tlpPriorityScan.Controls.Add(Me.chkPriority, 0, 1)
        Me.tlpPriorityScan.Controls.Add(Me.lblPriorityChannel, 0, 2)
        Me.tlpPriorityScan.Controls.Add(Me.cmbPrioirityChannel, 1, 2)
        Me.tlpPriorityScan.Location = New System.Drawing.Point(275, 187)
        Me.tlpPriorityScan.Name = "tlpPriorityScan"
        Me.tlpPriorityScan.RowCount = 6
        Me.tlpPriorityScan.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.tlpPriorityScan.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.tlpPriorityScan.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.tlpPriorityScan.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.tlpPriorityScan.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.tlpPriorityScan.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.tlpPriorityScan.Size = New System.Drawing.Size(306, 173)
        Me.tlpPriorityScan.TabIndex = 10
        '
        'Label26
        '
        Me.Label26.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(3, 7)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(79, 13)
        Me.Label26.TabIndex = 32
        Me.Label26.Text = "Priority Scan"
        '
        'chkPTTJump
        '
        Me.chkPTTJump.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.chkPTTJump.AutoSize = True
        Me.chkPTTJump.BackColor = System.Drawing.SystemColors.Control
        Me.chkPTTJump.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkPTTJump.Enabled = False
        Me.chkPTTJump.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkPTTJump.Location = New System.Drawing.Point(3, 148)
        Me.chkPTTJump.Name = "chkPTTJump"
        Me.chkPTTJump.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkPTTJump.Size = New System.Drawing.Size(138, 17)
        Me.chkPTTJump.TabIndex = 14
        Me.chkPTTJump.Text = "Jump to Priority On PTT"
        Me.chkPTTJump.UseVisualStyleBackColor = False
        '
        'chkPriorityBeeps
        '
        Me.chkPriorityBeeps.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.chkPriorityBeeps.AutoSize = True
        Me.chkPriorityBeeps.BackColor = System.Drawing.SystemColors.Control
        Me.chkPriorityBeeps.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkPriorityBeeps.Enabled = False
        Me.chkPriorityBeeps.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkPriorityBeeps.Location = New System.Drawing.Point(3, 117)
        Me.chkPriorityBeeps.Name = "chkPriorityBeeps"
        Me.chkPriorityBeeps.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkPriorityBeeps.Size = New System.Drawing.Size(127, 17)
        Me.chkPriorityBeeps.TabIndex = 12
        Me.chkPriorityBeeps.Text = "Priority Channel Beep"
        Me.chkPriorityBeeps.UseVisualStyleBackColor = False
        '
        'lblScanLook
        '
        Me.lblScanLook.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblScanLook.AutoSize = True
        Me.lblScanLook.BackColor = System.Drawing.SystemColors.Control
        Me.lblScanLook.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblScanLook.Enabled = False
        Me.lblScanLook.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblScanLook.Location = New System.Drawing.Point(3, 91)
        Me.lblScanLook.Name = "lblScanLook"
        Me.lblScanLook.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblScanLook.Size = New System.Drawing.Size(119, 13)
        Me.lblScanLook.TabIndex = 31
        Me.lblScanLook.Text = "Priority Scan Look Time"
        '
        'lblScanLookUOM
        '
        Me.lblScanLookUOM.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblScanLookUOM.AutoSize = True
        Me.lblScanLookUOM.BackColor = System.Drawing.SystemColors.Control
        Me.lblScanLookUOM.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblScanLookUOM.Enabled = False
        Me.lblScanLookUOM.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblScanLookUOM.Location = New System.Drawing.Point(270, 91)
        Me.lblScanLookUOM.Name = "lblScanLookUOM"
        Me.lblScanLookUOM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblScanLookUOM.Size = New System.Drawing.Size(26, 13)
        Me.lblScanLookUOM.TabIndex = 30
        Me.lblScanLookUOM.Text = "Sec"
        '
        'chkPriority
        '
        Me.chkPriority.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.chkPriority.AutoSize = True
        Me.chkPriority.BackColor = System.Drawing.SystemColors.Control
        Me.chkPriority.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkPriority.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkPriority.Location = New System.Drawing.Point(3, 33)
        Me.chkPriority.Name = "chkPriority"
        Me.chkPriority.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkPriority.Size = New System.Drawing.Size(127, 17)
        Me.chkPriority.TabIndex = 6
        Me.chkPriority.Text = "Priority Scan Enabled"
        Me.chkPriority.UseVisualStyleBackColor = False
        '
        'lblPriorityChannel
        '
        Me.lblPriorityChannel.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblPriorityChannel.AutoSize = True
        Me.lblPriorityChannel.BackColor = System.Drawing.SystemColors.Control
        Me.lblPriorityChannel.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPriorityChannel.Enabled = False
        Me.lblPriorityChannel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPriorityChannel.Location = New System.Drawing.Point(3, 63)
        Me.lblPriorityChannel.Name = "lblPriorityChannel"
        Me.lblPriorityChannel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPriorityChannel.Size = New System.Drawing.Size(80, 13)
        Me.lblPriorityChannel.TabIndex = 33
        Me.lblPriorityChannel.Text = "Priority Channel"
        '
        'cmbPrioirityChannel
        '
        Me.cmbPrioirityChannel.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPrioirityChannel.FormattingEnabled = True
        Me.cmbPrioirityChannel.Items.AddRange(New Object() {"Chan 1", "Chan 2", "Chan 3", "Chan 4", "Chan 5", "Chan 6", "Chan 7", "Chan 8", "Chan 9", "Chan 10", "Chan 11", "Chan 12", "Chan 13", "Chan 14", "Chan 15", "Chan 16", "Chan 17", "Chan 18", "Chan 19", "Chan 20"})
        Me.cmbPrioirityChannel.Location = New System.Drawing.Point(149, 59)
        Me.cmbPrioirityChannel.Name = "cmbPrioirityChannel"
        Me.cmbPrioirityChannel.Size = New System.Drawing.Size(109, 21)
        Me.cmbPrioirityChannel.TabIndex = 8
        '
        'tlpScanOptions
        '
        Me.tlpScanOptions.ColumnCount = 3
        Me.tlpScanOptions.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 65.68627!))
        Me.tlpScanOptions.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 19.54397!))
        Me.tlpScanOptions.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 14.98371!))
        Me.tlpScanOptions.Controls.Add(Me.lblScanOptions, 0, 0)
        Me.tlpScanOptions.Controls.Add(Me.chkLastActChBeep, 0, 4)
        Me.tlpScanOptions.Controls.Add(Me.chkChnlBlocking, 0, 3)
        Me.tlpScanOptions.Controls.Add(Me.lblResDelAftTx, 0, 2)
        Me.tlpScanOptions.Controls.Add(Me.rtbResDelAftTx, 1, 2)
        Me.tlpScanOptions.Controls.Add(Me.lblResDelAftTxUOM, 2, 2)
        Me.tlpScanOptions.Controls.Add(Me.lblScanResDelUOM, 2, 1)
        Me.tlpScanOptions.Controls.Add(Me.rtbScanResDel, 1, 1)
        Me.tlpScanOptions.Controls.Add(Me.lblScanResDel, 0, 1)
        Me.tlpScanOptions.Location = New System.Drawing.Point(275, 6)
        Me.tlpScanOptions.Name = "tlpScanOptions"
        Me.tlpScanOptions.RowCount = 6
        Me.tlpScanOptions.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.tlpScanOptions.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.tlpScanOptions.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.tlpScanOptions.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.tlpScanOptions.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.tlpScanOptions.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.tlpScanOptions.Size = New System.Drawing.Size(307, 175)
        Me.tlpScanOptions.TabIndex = 5
        '
        'lblScanOptions
        '
        Me.lblScanOptions.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblScanOptions.AutoSize = True
        Me.lblScanOptions.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblScanOptions.Location = New System.Drawing.Point(3, 8)
        Me.lblScanOptions.Name = "lblScanOptions"
        Me.lblScanOptions.Size = New System.Drawing.Size(83, 13)
        Me.lblScanOptions.TabIndex = 31
        Me.lblScanOptions.Text = "Scan Options"
        '
        'chkLastActChBeep
        '
        Me.chkLastActChBeep.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.chkLastActChBeep.AutoSize = True
        Me.chkLastActChBeep.BackColor = System.Drawing.SystemColors.Control
        Me.chkLastActChBeep.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkLastActChBeep.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkLastActChBeep.Location = New System.Drawing.Point(3, 122)
        Me.chkLastActChBeep.Name = "chkLastActChBeep"
        Me.chkLastActChBeep.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkLastActChBeep.Size = New System.Drawing.Size(186, 17)
        Me.chkLastActChBeep.TabIndex = 5
        Me.chkLastActChBeep.Text = "Last Channel Scanned Alert Tone"
        Me.chkLastActChBeep.UseVisualStyleBackColor = False
        '
        'chkChnlBlocking
        '
        Me.chkChnlBlocking.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.chkChnlBlocking.AutoSize = True
        Me.chkChnlBlocking.BackColor = System.Drawing.SystemColors.Control
        Me.chkChnlBlocking.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkChnlBlocking.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkChnlBlocking.Location = New System.Drawing.Point(3, 93)
        Me.chkChnlBlocking.Name = "chkChnlBlocking"
        Me.chkChnlBlocking.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkChnlBlocking.Size = New System.Drawing.Size(135, 17)
        Me.chkChnlBlocking.TabIndex = 4
        Me.chkChnlBlocking.Text = "Busy Channel Blocking"
        Me.chkChnlBlocking.UseVisualStyleBackColor = False
        '
        'lblResDelAftTx
        '
        Me.lblResDelAftTx.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblResDelAftTx.AutoSize = True
        Me.lblResDelAftTx.BackColor = System.Drawing.SystemColors.Control
        Me.lblResDelAftTx.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblResDelAftTx.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblResDelAftTx.Location = New System.Drawing.Point(3, 66)
        Me.lblResDelAftTx.Name = "lblResDelAftTx"
        Me.lblResDelAftTx.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblResDelAftTx.Size = New System.Drawing.Size(171, 13)
        Me.lblResDelAftTx.TabIndex = 11
        Me.lblResDelAftTx.Text = "Scan Resume Delay Time after TX"
        '
        'lblResDelAftTxUOM
        '
        Me.lblResDelAftTxUOM.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblResDelAftTxUOM.AutoSize = True
        Me.lblResDelAftTxUOM.BackColor = System.Drawing.SystemColors.Control
        Me.lblResDelAftTxUOM.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblResDelAftTxUOM.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblResDelAftTxUOM.Location = New System.Drawing.Point(270, 66)
        Me.lblResDelAftTxUOM.Name = "lblResDelAftTxUOM"
        Me.lblResDelAftTxUOM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblResDelAftTxUOM.Size = New System.Drawing.Size(26, 13)
        Me.lblResDelAftTxUOM.TabIndex = 9
        Me.lblResDelAftTxUOM.Text = "Sec"
        '
        'lblScanResDelUOM
        '
        Me.lblScanResDelUOM.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblScanResDelUOM.AutoSize = True
        Me.lblScanResDelUOM.BackColor = System.Drawing.SystemColors.Control
        Me.lblScanResDelUOM.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblScanResDelUOM.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblScanResDelUOM.Location = New System.Drawing.Point(270, 37)
        Me.lblScanResDelUOM.Name = "lblScanResDelUOM"
        Me.lblScanResDelUOM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblScanResDelUOM.Size = New System.Drawing.Size(26, 13)
        Me.lblScanResDelUOM.TabIndex = 10
        Me.lblScanResDelUOM.Text = "Sec"
        '
        'lblScanResDel
        '
        Me.lblScanResDel.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblScanResDel.AutoSize = True
        Me.lblScanResDel.BackColor = System.Drawing.SystemColors.Control
        Me.lblScanResDel.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblScanResDel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblScanResDel.Location = New System.Drawing.Point(3, 37)
        Me.lblScanResDel.Name = "lblScanResDel"
        Me.lblScanResDel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblScanResDel.Size = New System.Drawing.Size(130, 13)
        Me.lblScanResDel.TabIndex = 12
        Me.lblScanResDel.Text = "Scan Resume Delay Time"
        '
        'tlpScanChannels
        '
        Me.tlpScanChannels.ColumnCount = 2
        Me.tlpScanChannels.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpScanChannels.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpScanChannels.Controls.Add(Me.chkScanLstEn20, 1, 10)
        Me.tlpScanChannels.Controls.Add(Me.lblScanChannels, 0, 0)
        Me.tlpScanChannels.Controls.Add(Me.chkScanLstEn19, 1, 9)
    End Sub

End Class
