Imports System.Runtime.InteropServices
Imports System.Math
Imports System.Threading
Imports System.Windows.Forms
Imports System.ComponentModel

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart8()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.lblDoorCom.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDoorCom.Location = New System.Drawing.Point(8, 7)
        Me.lblDoorCom.Name = "lblDoorCom"
        Me.lblDoorCom.Size = New System.Drawing.Size(436, 13)
        Me.lblDoorCom.TabIndex = 1
        Me.lblDoorCom.Text = "DoorCom______________________________________________________"
        '
        'chkManagerLO
        '
        Me.chkManagerLO.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.chkManagerLO.AutoSize = True
        Me.chkManagerLO.Location = New System.Drawing.Point(33, 254)
        Me.chkManagerLO.Name = "chkManagerLO"
        Me.chkManagerLO.Size = New System.Drawing.Size(115, 17)
        Me.chkManagerLO.TabIndex = 4
        Me.chkManagerLO.Text = "Manager Lock Out"
        Me.chkManagerLO.UseVisualStyleBackColor = True
        '
        'pnlSelcall
        '
        Me.pnlSelcall.Controls.Add(Me.cmbSelCall)
        Me.pnlSelcall.Controls.Add(Me.TableLayoutPanel3)
        Me.pnlSelcall.Controls.Add(Me.TableLayoutPanel1)
        Me.pnlSelcall.Controls.Add(Me.lblSelcall)
        Me.pnlSelcall.Enabled = False
        Me.pnlSelcall.Location = New System.Drawing.Point(3, 1823)
        Me.pnlSelcall.Name = "pnlSelcall"
        Me.pnlSelcall.Size = New System.Drawing.Size(537, 345)
        Me.pnlSelcall.TabIndex = 0
        '
        'cmbSelCall
        '
        Me.cmbSelCall.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSelCall.FormattingEnabled = True
        Me.cmbSelCall.Items.AddRange(New Object() {"Custom", "CCIR", "EEA ", "EIA ", "ZVEI 1 ", "ZVEI 2 ", "ZVEI 3 ", "DZVEI ", "PZVEI"})
        Me.cmbSelCall.Location = New System.Drawing.Point(10, 36)
        Me.cmbSelCall.Name = "cmbSelCall"
        Me.cmbSelCall.Size = New System.Drawing.Size(121, 21)
        Me.cmbSelCall.TabIndex = 0
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.ColumnCount = 3
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 94.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 31.0!))
        Me.TableLayoutPanel3.Controls.Add(Me._Label1_30, 2, 8)
        Me.TableLayoutPanel3.Controls.Add(Me.rtbToneDuration, 1, 8)
        Me.TableLayoutPanel3.Controls.Add(Me._Label1_32, 0, 8)
        Me.TableLayoutPanel3.Controls.Add(Me._Label1_21, 2, 1)
        Me.TableLayoutPanel3.Controls.Add(Me._Label1_22, 2, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.rtbIDCode_8, 1, 0)
        Me.TableLayoutPanel3.Controls.Add(Me._Label1_8, 0, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.rtbIDCode_9, 1, 1)
        Me.TableLayoutPanel3.Controls.Add(Me._Label1_9, 0, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.Label14, 0, 3)
        Me.TableLayoutPanel3.Controls.Add(Me.Label15, 2, 4)
        Me.TableLayoutPanel3.Controls.Add(Me.Label16, 2, 3)
        Me.TableLayoutPanel3.Controls.Add(Me.rtbIDCode_A, 1, 2)
        Me.TableLayoutPanel3.Controls.Add(Me.Label17, 2, 2)
        Me.TableLayoutPanel3.Controls.Add(Me.Label18, 0, 5)
        Me.TableLayoutPanel3.Controls.Add(Me.Label20, 0, 4)
        Me.TableLayoutPanel3.Controls.Add(Me.rtbIDCode_B, 1, 3)
        Me.TableLayoutPanel3.Controls.Add(Me.rtbIDCode_C, 1, 4)
        Me.TableLayoutPanel3.Controls.Add(Me.rtbIDCode_D, 1, 5)
        Me.TableLayoutPanel3.Controls.Add(Me.Label21, 2, 5)
        Me.TableLayoutPanel3.Controls.Add(Me.Label24, 0, 2)
        Me.TableLayoutPanel3.Controls.Add(Me._Label1_13, 0, 6)
        Me.TableLayoutPanel3.Controls.Add(Me.rtbIDCode_Repeat, 1, 6)
        Me.TableLayoutPanel3.Controls.Add(Me._Label1_16, 2, 6)
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(254, 69)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 9
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(231, 263)
        Me.TableLayoutPanel3.TabIndex = 2
        '
        '_Label1_30
        '
        Me._Label1_30.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me._Label1_30.AutoSize = True
        Me._Label1_30.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_30.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_30.ForeColor = System.Drawing.SystemColors.WindowText
        Me._Label1_30.Location = New System.Drawing.Point(206, 241)
        Me._Label1_30.Name = "_Label1_30"
        Me._Label1_30.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_30.Size = New System.Drawing.Size(22, 13)
        Me._Label1_30.TabIndex = 36
        Me._Label1_30.Text = "mS"
        Me._Label1_30.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'rtbToneDuration
        '
        Me.rtbToneDuration.AccessibleName = "Tone Duration"
        Me.rtbToneDuration.Location = New System.Drawing.Point(97, 235)
        Me.rtbToneDuration.MaxLength = 4
        Me.rtbToneDuration.Name = "rtbToneDuration"
        Me.rtbToneDuration.Size = New System.Drawing.Size(100, 20)
        Me.rtbToneDuration.TabIndex = 7
        Me.rtbToneDuration.Tag = "D|1|1000|"
        Me.rtbToneDuration.Text = "0"
        '
        '_Label1_32
        '
        Me._Label1_32.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me._Label1_32.AutoSize = True
        Me._Label1_32.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_32.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_32.ForeColor = System.Drawing.SystemColors.WindowText
        Me._Label1_32.Location = New System.Drawing.Point(16, 241)
        Me._Label1_32.Name = "_Label1_32"
        Me._Label1_32.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_32.Size = New System.Drawing.Size(75, 13)
        Me._Label1_32.TabIndex = 7
        Me._Label1_32.Text = "Tone Duration"
        '
        '_Label1_21
        '
        Me._Label1_21.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me._Label1_21.AutoSize = True
        Me._Label1_21.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_21.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_21.ForeColor = System.Drawing.SystemColors.WindowText
        Me._Label1_21.Location = New System.Drawing.Point(208, 37)
        Me._Label1_21.Name = "_Label1_21"
        Me._Label1_21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_21.Size = New System.Drawing.Size(20, 13)
        Me._Label1_21.TabIndex = 25
        Me._Label1_21.Text = "Hz"
        Me._Label1_21.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_Label1_22
        '
        Me._Label1_22.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me._Label1_22.AutoSize = True
        Me._Label1_22.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_22.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_22.ForeColor = System.Drawing.SystemColors.WindowText
        Me._Label1_22.Location = New System.Drawing.Point(208, 8)
        Me._Label1_22.Name = "_Label1_22"
        Me._Label1_22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_22.Size = New System.Drawing.Size(20, 13)
        Me._Label1_22.TabIndex = 26
        Me._Label1_22.Text = "Hz"
        Me._Label1_22.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'rtbIDCode_8
        '
        Me.rtbIDCode_8.AccessibleName = "ID Code Frequency Table # 8"
        Me.rtbIDCode_8.Location = New System.Drawing.Point(97, 3)
        Me.rtbIDCode_8.MaxLength = 4
        Me.rtbIDCode_8.Name = "rtbIDCode_8"
        Me.rtbIDCode_8.Size = New System.Drawing.Size(100, 20)
        Me.rtbIDCode_8.TabIndex = 0
        Me.rtbIDCode_8.Tag = "D|300|3000|"
        Me.rtbIDCode_8.Text = "0"
        '
        '_Label1_8
        '
        Me._Label1_8.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me._Label1_8.AutoSize = True
        Me._Label1_8.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_8.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_8.ForeColor = System.Drawing.SystemColors.WindowText
        Me._Label1_8.Location = New System.Drawing.Point(78, 8)
        Me._Label1_8.Name = "_Label1_8"
        Me._Label1_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_8.Size = New System.Drawing.Size(13, 13)
        Me._Label1_8.TabIndex = 0
        Me._Label1_8.Text = "8"
        Me._Label1_8.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'rtbIDCode_9
        '
        Me.rtbIDCode_9.AccessibleName = "ID Code Frequency Table # 9"
        Me.rtbIDCode_9.Location = New System.Drawing.Point(97, 32)
        Me.rtbIDCode_9.MaxLength = 4
        Me.rtbIDCode_9.Name = "rtbIDCode_9"
        Me.rtbIDCode_9.Size = New System.Drawing.Size(100, 20)
        Me.rtbIDCode_9.TabIndex = 1
        Me.rtbIDCode_9.Tag = "D|300|3000|"
        Me.rtbIDCode_9.Text = "0"
        '
        '_Label1_9
        '
        Me._Label1_9.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me._Label1_9.AutoSize = True
        Me._Label1_9.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_9.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_9.ForeColor = System.Drawing.SystemColors.WindowText
        Me._Label1_9.Location = New System.Drawing.Point(78, 37)
        Me._Label1_9.Name = "_Label1_9"
        Me._Label1_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_9.Size = New System.Drawing.Size(13, 13)
        Me._Label1_9.TabIndex = 1
        Me._Label1_9.Text = "9"
        Me._Label1_9.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label14
        '
        Me.Label14.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.SystemColors.Control
        Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label14.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label14.Location = New System.Drawing.Point(77, 95)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label14.Size = New System.Drawing.Size(14, 13)
        Me.Label14.TabIndex = 3
        Me.Label14.Text = "B"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label15
        '
        Me.Label15.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.SystemColors.Control
        Me.Label15.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label15.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label15.Location = New System.Drawing.Point(208, 124)
        Me.Label15.Name = "Label15"
        Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label15.Size = New System.Drawing.Size(20, 13)
        Me.Label15.TabIndex = 30
        Me.Label15.Text = "Hz"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label16
        '
        Me.Label16.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.SystemColors.Control
        Me.Label16.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label16.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label16.Location = New System.Drawing.Point(208, 95)
        Me.Label16.Name = "Label16"
        Me.Label16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label16.Size = New System.Drawing.Size(20, 13)
        Me.Label16.TabIndex = 31
        Me.Label16.Text = "Hz"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'rtbIDCode_A
        '
        Me.rtbIDCode_A.AccessibleName = "ID Code Frequency Table # 7"
        Me.rtbIDCode_A.Location = New System.Drawing.Point(97, 61)
        Me.rtbIDCode_A.MaxLength = 4
        Me.rtbIDCode_A.Name = "rtbIDCode_A"
        Me.rtbIDCode_A.Size = New System.Drawing.Size(100, 20)
        Me.rtbIDCode_A.TabIndex = 2
        Me.rtbIDCode_A.Tag = "D|300|3000|"
        Me.rtbIDCode_A.Text = "0"
        '
        'Label17
        '
        Me.Label17.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.SystemColors.Control
        Me.Label17.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label17.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label17.Location = New System.Drawing.Point(208, 66)
        Me.Label17.Name = "Label17"
        Me.Label17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label17.Size = New System.Drawing.Size(20, 13)
        Me.Label17.TabIndex = 32
        Me.Label17.Text = "Hz"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label18
        '
        Me.Label18.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.SystemColors.Control
        Me.Label18.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label18.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label18.Location = New System.Drawing.Point(76, 153)
        Me.Label18.Name = "Label18"
        Me.Label18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label18.Size = New System.Drawing.Size(15, 13)
        Me.Label18.TabIndex = 11
        Me.Label18.Text = "D"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label20
        '
        Me.Label20.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.SystemColors.Control
        Me.Label20.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label20.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label20.Location = New System.Drawing.Point(77, 124)
        Me.Label20.Name = "Label20"
        Me.Label20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label20.Size = New System.Drawing.Size(14, 13)
        Me.Label20.TabIndex = 9
        Me.Label20.Text = "C"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'rtbIDCode_B
        '
        Me.rtbIDCode_B.AccessibleName = "ID Code Frequency Table # 3"
        Me.rtbIDCode_B.Location = New System.Drawing.Point(97, 90)
        Me.rtbIDCode_B.MaxLength = 4
        Me.rtbIDCode_B.Name = "rtbIDCode_B"
        Me.rtbIDCode_B.Size = New System.Drawing.Size(100, 20)
        Me.rtbIDCode_B.TabIndex = 3
        Me.rtbIDCode_B.Tag = "D|300|3000|"
        Me.rtbIDCode_B.Text = "0"
        '
        'rtbIDCode_C
        '
        Me.rtbIDCode_C.AccessibleName = "ID Code Frequency Table # 4"
        Me.rtbIDCode_C.Location = New System.Drawing.Point(97, 119)
        Me.rtbIDCode_C.MaxLength = 4
        Me.rtbIDCode_C.Name = "rtbIDCode_C"
        Me.rtbIDCode_C.Size = New System.Drawing.Size(100, 20)
        Me.rtbIDCode_C.TabIndex = 4
        Me.rtbIDCode_C.Tag = "D|300|3000|"
        Me.rtbIDCode_C.Text = "0"
        '
        'rtbIDCode_D
        '
        Me.rtbIDCode_D.AccessibleName = "ID Code Frequency Table # 5"
        Me.rtbIDCode_D.Location = New System.Drawing.Point(97, 148)
        Me.rtbIDCode_D.MaxLength = 4
        Me.rtbIDCode_D.Name = "rtbIDCode_D"
        Me.rtbIDCode_D.Size = New System.Drawing.Size(100, 20)
        Me.rtbIDCode_D.TabIndex = 5
        Me.rtbIDCode_D.Tag = "D|300|3000|"
        Me.rtbIDCode_D.Text = "0"
        '
        'Label21
        '
        Me.Label21.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.SystemColors.Control
        Me.Label21.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label21.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label21.Location = New System.Drawing.Point(208, 153)
        Me.Label21.Name = "Label21"
        Me.Label21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label21.Size = New System.Drawing.Size(20, 13)
        Me.Label21.TabIndex = 29
        Me.Label21.Text = "Hz"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label24
        '
        Me.Label24.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label24.AutoSize = True
        Me.Label24.BackColor = System.Drawing.SystemColors.Control
        Me.Label24.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label24.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label24.Location = New System.Drawing.Point(77, 66)
        Me.Label24.Name = "Label24"
        Me.Label24.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label24.Size = New System.Drawing.Size(14, 13)
        Me.Label24.TabIndex = 2
        Me.Label24.Text = "A"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_Label1_13
        '
        Me._Label1_13.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me._Label1_13.AutoSize = True
        Me._Label1_13.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_13.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_13.ForeColor = System.Drawing.SystemColors.WindowText
        Me._Label1_13.Location = New System.Drawing.Point(49, 182)
        Me._Label1_13.Name = "_Label1_13"
        Me._Label1_13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_13.Size = New System.Drawing.Size(42, 13)
        Me._Label1_13.TabIndex = 21
        Me._Label1_13.Text = "Repeat"
        Me._Label1_13.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'rtbIDCode_Repeat
        '
        Me.rtbIDCode_Repeat.AccessibleName = "ID Code Frequency Table Repeat"
        Me.rtbIDCode_Repeat.Location = New System.Drawing.Point(97, 177)
        Me.rtbIDCode_Repeat.MaxLength = 4
        Me.rtbIDCode_Repeat.Name = "rtbIDCode_Repeat"
        Me.rtbIDCode_Repeat.Size = New System.Drawing.Size(100, 20)
        Me.rtbIDCode_Repeat.TabIndex = 6
        Me.rtbIDCode_Repeat.Tag = "D|300|3000|"
        Me.rtbIDCode_Repeat.Text = "0"
        '
        '_Label1_16
        '
        Me._Label1_16.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me._Label1_16.AutoSize = True
        Me._Label1_16.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_16.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_16.ForeColor = System.Drawing.SystemColors.WindowText
        Me._Label1_16.Location = New System.Drawing.Point(208, 182)
        Me._Label1_16.Name = "_Label1_16"
        Me._Label1_16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_16.Size = New System.Drawing.Size(20, 13)
        Me._Label1_16.TabIndex = 24
        Me._Label1_16.Text = "Hz"
        Me._Label1_16.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 3
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 89.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 31.0!))
        Me.TableLayoutPanel1.Controls.Add(Me._Label1_0, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me._Label1_31, 2, 8)
        Me.TableLayoutPanel1.Controls.Add(Me._Label1_33, 0, 8)
        Me.TableLayoutPanel1.Controls.Add(Me.rtbIDCode_0, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.rtbIDCode_1, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.rtbLeadDelay, 1, 8)
        Me.TableLayoutPanel1.Controls.Add(Me._Label1_14, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me._Label1_1, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me._Label1_29, 2, 1)
        Me.TableLayoutPanel1.Controls.Add(Me._Label1_2, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me._Label1_3, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me._Label1_24, 2, 6)
        Me.TableLayoutPanel1.Controls.Add(Me._Label1_26, 2, 4)
        Me.TableLayoutPanel1.Controls.Add(Me._Label1_23, 2, 7)
        Me.TableLayoutPanel1.Controls.Add(Me._Label1_27, 2, 3)
        Me.TableLayoutPanel1.Controls.Add(Me._Label1_28, 2, 2)
        Me.TableLayoutPanel1.Controls.Add(Me._Label1_5, 0, 5)
        Me.TableLayoutPanel1.Controls.Add(Me._Label1_4, 0, 4)
        Me.TableLayoutPanel1.Controls.Add(Me._Label1_6, 0, 6)
        Me.TableLayoutPanel1.Controls.Add(Me._Label1_7, 0, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.rtbIDCode_2, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.rtbIDCode_6, 1, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.rtbIDCode_7, 1, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.rtbIDCode_3, 1, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.rtbIDCode_4, 1, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.rtbIDCode_5, 1, 5)
        Me.TableLayoutPanel1.Controls.Add(Me._Label1_25, 2, 5)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(3, 69)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 9
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(226, 263)
        Me.TableLayoutPanel1.TabIndex = 1
        '
        '_Label1_0
        '
        Me._Label1_0.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me._Label1_0.AutoSize = True
        Me._Label1_0.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me._Label1_0.Location = New System.Drawing.Point(73, 8)
        Me._Label1_0.Name = "_Label1_0"
        Me._Label1_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_0.Size = New System.Drawing.Size(13, 13)
        Me._Label1_0.TabIndex = 1
        Me._Label1_0.Text = "0"
        Me._Label1_0.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_Label1_31
        '
        Me._Label1_31.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me._Label1_31.AutoSize = True
        Me._Label1_31.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_31.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_31.ForeColor = System.Drawing.SystemColors.WindowText
        Me._Label1_31.Location = New System.Drawing.Point(201, 241)
        Me._Label1_31.Name = "_Label1_31"
        Me._Label1_31.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_31.Size = New System.Drawing.Size(22, 13)
        Me._Label1_31.TabIndex = 37
        Me._Label1_31.Text = "mS"
        Me._Label1_31.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_Label1_33
        '
        Me._Label1_33.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me._Label1_33.AutoSize = True
        Me._Label1_33.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_33.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_33.ForeColor = System.Drawing.SystemColors.WindowText
        Me._Label1_33.Location = New System.Drawing.Point(13, 241)
        Me._Label1_33.Name = "_Label1_33"
        Me._Label1_33.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_33.Size = New System.Drawing.Size(73, 13)
        Me._Label1_33.TabIndex = 40
        Me._Label1_33.Text = "Lead In Delay"
        '
        'rtbIDCode_0
        '
        Me.rtbIDCode_0.AccessibleName = "ID Code Frequency Table # 0"
        Me.rtbIDCode_0.Location = New System.Drawing.Point(92, 3)
        Me.rtbIDCode_0.MaxLength = 4
        Me.rtbIDCode_0.Name = "rtbIDCode_0"
        Me.rtbIDCode_0.Size = New System.Drawing.Size(100, 20)
        Me.rtbIDCode_0.TabIndex = 0
        Me.rtbIDCode_0.Tag = "D|300|3000|"
        Me.rtbIDCode_0.Text = "0"
        '
        'rtbIDCode_1
        '
        Me.rtbIDCode_1.AccessibleName = "ID Code Frequency Table # 1"
        Me.rtbIDCode_1.Location = New System.Drawing.Point(92, 32)
        Me.rtbIDCode_1.MaxLength = 4
        Me.rtbIDCode_1.Name = "rtbIDCode_1"
        Me.rtbIDCode_1.Size = New System.Drawing.Size(100, 20)
        Me.rtbIDCode_1.TabIndex = 1
        Me.rtbIDCode_1.Tag = "D|300|3000|"
        Me.rtbIDCode_1.Text = "0"
        '
        'rtbLeadDelay
        '
        Me.rtbLeadDelay.AccessibleName = "Lead In Delay"
        Me.rtbLeadDelay.Location = New System.Drawing.Point(92, 235)
        Me.rtbLeadDelay.MaxLength = 4
        Me.rtbLeadDelay.Name = "rtbLeadDelay"
        Me.rtbLeadDelay.Size = New System.Drawing.Size(100, 20)
        Me.rtbLeadDelay.TabIndex = 8
        Me.rtbLeadDelay.Tag = "D|1|8000|"
        Me.rtbLeadDelay.Text = "0"
        '
        '_Label1_14
        '
        Me._Label1_14.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me._Label1_14.AutoSize = True
        Me._Label1_14.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_14.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_14.ForeColor = System.Drawing.SystemColors.WindowText
        Me._Label1_14.Location = New System.Drawing.Point(203, 8)
        Me._Label1_14.Name = "_Label1_14"
        Me._Label1_14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_14.Size = New System.Drawing.Size(20, 13)
        Me._Label1_14.TabIndex = 23
        Me._Label1_14.Text = "Hz"
        Me._Label1_14.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_Label1_1
        '
        Me._Label1_1.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me._Label1_1.AutoSize = True
        Me._Label1_1.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me._Label1_1.Location = New System.Drawing.Point(73, 37)
        Me._Label1_1.Name = "_Label1_1"
        Me._Label1_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_1.Size = New System.Drawing.Size(13, 13)
        Me._Label1_1.TabIndex = 1
        Me._Label1_1.Text = "1"
        Me._Label1_1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_Label1_29
        '
        Me._Label1_29.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me._Label1_29.AutoSize = True
        Me._Label1_29.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_29.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_29.ForeColor = System.Drawing.SystemColors.WindowText
        Me._Label1_29.Location = New System.Drawing.Point(203, 37)
        Me._Label1_29.Name = "_Label1_29"
        Me._Label1_29.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_29.Size = New System.Drawing.Size(20, 13)
        Me._Label1_29.TabIndex = 33
        Me._Label1_29.Text = "Hz"
        Me._Label1_29.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_Label1_2
        '
        Me._Label1_2.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me._Label1_2.AutoSize = True
        Me._Label1_2.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me._Label1_2.Location = New System.Drawing.Point(73, 66)
        Me._Label1_2.Name = "_Label1_2"
        Me._Label1_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_2.Size = New System.Drawing.Size(13, 13)
        Me._Label1_2.TabIndex = 5
        Me._Label1_2.Text = "2"
        Me._Label1_2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_Label1_3
        '
        Me._Label1_3.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me._Label1_3.AutoSize = True
        Me._Label1_3.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me._Label1_3.Location = New System.Drawing.Point(73, 95)
        Me._Label1_3.Name = "_Label1_3"
        Me._Label1_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_3.Size = New System.Drawing.Size(13, 13)
        Me._Label1_3.TabIndex = 7
        Me._Label1_3.Text = "3"
        Me._Label1_3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_Label1_24
        '
        Me._Label1_24.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me._Label1_24.AutoSize = True
        Me._Label1_24.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_24.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_24.ForeColor = System.Drawing.SystemColors.WindowText
        Me._Label1_24.Location = New System.Drawing.Point(203, 182)
        Me._Label1_24.Name = "_Label1_24"
        Me._Label1_24.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_24.Size = New System.Drawing.Size(20, 13)
        Me._Label1_24.TabIndex = 28
        Me._Label1_24.Text = "Hz"
        Me._Label1_24.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_Label1_26
        '
        Me._Label1_26.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me._Label1_26.AutoSize = True
        Me._Label1_26.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_26.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_26.ForeColor = System.Drawing.SystemColors.WindowText
        Me._Label1_26.Location = New System.Drawing.Point(203, 124)
        Me._Label1_26.Name = "_Label1_26"
        Me._Label1_26.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_26.Size = New System.Drawing.Size(20, 13)
        Me._Label1_26.TabIndex = 30
        Me._Label1_26.Text = "Hz"
        Me._Label1_26.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_Label1_23
        '
        Me._Label1_23.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me._Label1_23.AutoSize = True
        Me._Label1_23.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_23.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_23.ForeColor = System.Drawing.SystemColors.WindowText
        Me._Label1_23.Location = New System.Drawing.Point(203, 211)
        Me._Label1_23.Name = "_Label1_23"
        Me._Label1_23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_23.Size = New System.Drawing.Size(20, 13)
        Me._Label1_23.TabIndex = 27
        Me._Label1_23.Text = "Hz"
        Me._Label1_23.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_Label1_27
        '
        Me._Label1_27.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me._Label1_27.AutoSize = True
        Me._Label1_27.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_27.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_27.ForeColor = System.Drawing.SystemColors.WindowText
        Me._Label1_27.Location = New System.Drawing.Point(203, 95)
        Me._Label1_27.Name = "_Label1_27"
        Me._Label1_27.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_27.Size = New System.Drawing.Size(20, 13)
        Me._Label1_27.TabIndex = 31
        Me._Label1_27.Text = "Hz"
        Me._Label1_27.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_Label1_28
        '
        Me._Label1_28.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me._Label1_28.AutoSize = True
        Me._Label1_28.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_28.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_28.ForeColor = System.Drawing.SystemColors.WindowText
        Me._Label1_28.Location = New System.Drawing.Point(203, 66)
        Me._Label1_28.Name = "_Label1_28"
        Me._Label1_28.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_28.Size = New System.Drawing.Size(20, 13)
        Me._Label1_28.TabIndex = 32
        Me._Label1_28.Text = "Hz"
        Me._Label1_28.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_Label1_5
        '
        Me._Label1_5.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me._Label1_5.AutoSize = True
        Me._Label1_5.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me._Label1_5.Location = New System.Drawing.Point(73, 153)
        Me._Label1_5.Name = "_Label1_5"
        Me._Label1_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_5.Size = New System.Drawing.Size(13, 13)
        Me._Label1_5.TabIndex = 5
        Me._Label1_5.Text = "5"
        Me._Label1_5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_Label1_4
        '
        Me._Label1_4.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me._Label1_4.AutoSize = True
        Me._Label1_4.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me._Label1_4.Location = New System.Drawing.Point(73, 124)
        Me._Label1_4.Name = "_Label1_4"
        Me._Label1_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_4.Size = New System.Drawing.Size(13, 13)
        Me._Label1_4.TabIndex = 9
        Me._Label1_4.Text = "4"
        Me._Label1_4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_Label1_6
        '
        Me._Label1_6.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me._Label1_6.AutoSize = True
        Me._Label1_6.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me._Label1_6.Location = New System.Drawing.Point(73, 182)
        Me._Label1_6.Name = "_Label1_6"
        Me._Label1_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_6.Size = New System.Drawing.Size(13, 13)
        Me._Label1_6.TabIndex = 7
        Me._Label1_6.Text = "6"
        Me._Label1_6.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_Label1_7
        '
        Me._Label1_7.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me._Label1_7.AutoSize = True
        Me._Label1_7.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me._Label1_7.Location = New System.Drawing.Point(73, 211)
        Me._Label1_7.Name = "_Label1_7"
        Me._Label1_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_7.Size = New System.Drawing.Size(13, 13)
        Me._Label1_7.TabIndex = 15
        Me._Label1_7.Text = "7"
        Me._Label1_7.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'rtbIDCode_2
        '
        Me.rtbIDCode_2.AccessibleName = "ID Code Frequency Table # 2"
        Me.rtbIDCode_2.Location = New System.Drawing.Point(92, 61)
        Me.rtbIDCode_2.MaxLength = 4
        Me.rtbIDCode_2.Name = "rtbIDCode_2"
        Me.rtbIDCode_2.Size = New System.Drawing.Size(100, 20)
        Me.rtbIDCode_2.TabIndex = 2
        Me.rtbIDCode_2.Tag = "D|300|3000|"
        Me.rtbIDCode_2.Text = "0"
        '
        'rtbIDCode_6
        '
        Me.rtbIDCode_6.AccessibleName = "ID Code Frequency Table # 6"
        Me.rtbIDCode_6.Location = New System.Drawing.Point(92, 177)
        Me.rtbIDCode_6.MaxLength = 4
        Me.rtbIDCode_6.Name = "rtbIDCode_6"
        Me.rtbIDCode_6.Size = New System.Drawing.Size(100, 20)
        Me.rtbIDCode_6.TabIndex = 6
        Me.rtbIDCode_6.Tag = "D|300|3000|"
        Me.rtbIDCode_6.Text = "0"
        '
        'rtbIDCode_7
        '
        Me.rtbIDCode_7.AccessibleName = "ID Code Frequency Table # 7"
        Me.rtbIDCode_7.Location = New System.Drawing.Point(92, 206)
        Me.rtbIDCode_7.MaxLength = 4
        Me.rtbIDCode_7.Name = "rtbIDCode_7"
        Me.rtbIDCode_7.Size = New System.Drawing.Size(100, 20)
        Me.rtbIDCode_7.TabIndex = 7
        Me.rtbIDCode_7.Tag = "D|300|3000|"
        Me.rtbIDCode_7.Text = "0"
        '
        'rtbIDCode_3
        '
        Me.rtbIDCode_3.AccessibleName = "ID Code Frequency Table # 3"
        Me.rtbIDCode_3.Location = New System.Drawing.Point(92, 90)
        Me.rtbIDCode_3.MaxLength = 4
        Me.rtbIDCode_3.Name = "rtbIDCode_3"
        Me.rtbIDCode_3.Size = New System.Drawing.Size(100, 20)
        Me.rtbIDCode_3.TabIndex = 3
        Me.rtbIDCode_3.Tag = "D|300|3000|"
        Me.rtbIDCode_3.Text = "0"
        '
        'rtbIDCode_4
        '
        Me.rtbIDCode_4.AccessibleName = "ID Code Frequency Table # 4"
        Me.rtbIDCode_4.Location = New System.Drawing.Point(92, 119)
        Me.rtbIDCode_4.MaxLength = 4
        Me.rtbIDCode_4.Name = "rtbIDCode_4"
        Me.rtbIDCode_4.Size = New System.Drawing.Size(100, 20)
        Me.rtbIDCode_4.TabIndex = 4
        Me.rtbIDCode_4.Tag = "D|300|3000|"
        Me.rtbIDCode_4.Text = "0"
        '
        'rtbIDCode_5
        '
        Me.rtbIDCode_5.AccessibleName = "ID Code Frequency Table # 5"
        Me.rtbIDCode_5.Location = New System.Drawing.Point(92, 148)
        Me.rtbIDCode_5.MaxLength = 4
        Me.rtbIDCode_5.Name = "rtbIDCode_5"
        Me.rtbIDCode_5.Size = New System.Drawing.Size(100, 20)
        Me.rtbIDCode_5.TabIndex = 5
        Me.rtbIDCode_5.Tag = "D|300|3000|"
        Me.rtbIDCode_5.Text = "0"
        '
        '_Label1_25
        '
        Me._Label1_25.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me._Label1_25.AutoSize = True
        Me._Label1_25.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_25.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_25.ForeColor = System.Drawing.SystemColors.WindowText
        Me._Label1_25.Location = New System.Drawing.Point(203, 153)
        Me._Label1_25.Name = "_Label1_25"
        Me._Label1_25.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_25.Size = New System.Drawing.Size(20, 13)
        Me._Label1_25.TabIndex = 29
        Me._Label1_25.Text = "Hz"
        Me._Label1_25.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblSelcall
        '
        Me.lblSelcall.AutoSize = True
        Me.lblSelcall.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSelcall.Location = New System.Drawing.Point(8, 7)
        Me.lblSelcall.Name = "lblSelcall"
        Me.lblSelcall.Size = New System.Drawing.Size(423, 13)
        Me.lblSelcall.TabIndex = 1
        Me.lblSelcall.Text = "Selcall______________________________________________________"
        '
        'tpDMRContacts
        '
        Me.tpDMRContacts.BackColor = System.Drawing.SystemColors.Control
        Me.tpDMRContacts.Controls.Add(Me.dgvDMRContacts)
        Me.tpDMRContacts.Controls.Add(Me.pnlEditDMRContacts)
        Me.tpDMRContacts.Location = New System.Drawing.Point(4, 22)
        Me.tpDMRContacts.Name = "tpDMRContacts"
        Me.tpDMRContacts.Padding = New System.Windows.Forms.Padding(3)
        Me.tpDMRContacts.Size = New System.Drawing.Size(773, 399)
        Me.tpDMRContacts.TabIndex = 4
        Me.tpDMRContacts.Text = "DMR Contacts"
        '
        'dgvDMRContacts
        '
        Me.dgvDMRContacts.AllowUserToAddRows = False
        Me.dgvDMRContacts.AllowUserToDeleteRows = False
        Me.dgvDMRContacts.AllowUserToResizeColumns = False
        Me.dgvDMRContacts.AllowUserToResizeRows = False
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvDMRContacts.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvDMRContacts.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.DisplayedCells
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.Padding = New System.Windows.Forms.Padding(5)
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvDMRContacts.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dgvDMRContacts.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvDMRContacts.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn3})
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvDMRContacts.DefaultCellStyle = DataGridViewCellStyle3
        Me.dgvDMRContacts.Location = New System.Drawing.Point(9, 13)
        Me.dgvDMRContacts.Margin = New System.Windows.Forms.Padding(0)
        Me.dgvDMRContacts.MultiSelect = False
        Me.dgvDMRContacts.Name = "dgvDMRContacts"
        Me.dgvDMRContacts.ReadOnly = True
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.Padding = New System.Windows.Forms.Padding(5)
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvDMRContacts.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.dgvDMRContacts.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle5.Padding = New System.Windows.Forms.Padding(5)
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvDMRContacts.RowsDefaultCellStyle = DataGridViewCellStyle5
        Me.dgvDMRContacts.RowTemplate.DefaultCellStyle.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvDMRContacts.RowTemplate.Height = 33
        Me.dgvDMRContacts.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvDMRContacts.ShowCellToolTips = False
        Me.dgvDMRContacts.Size = New System.Drawing.Size(295, 363)
        Me.dgvDMRContacts.StandardTab = True
        Me.dgvDMRContacts.TabIndex = 0
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DataGridViewTextBoxColumn1.HeaderText = "Name"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn1.Width = 75
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DataGridViewTextBoxColumn2.HeaderText = "Type"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn2.Width = 85
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DataGridViewTextBoxColumn3.HeaderText = "Code"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn3.Width = 75
        '
        'pnlEditDMRContacts
        '
        Me.pnlEditDMRContacts.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlEditDMRContacts.Controls.Add(Me.lblEditDMRContact)
        Me.pnlEditDMRContacts.Controls.Add(Me.tlpEditDMRContacts)
        Me.pnlEditDMRContacts.Location = New System.Drawing.Point(376, 58)
        Me.pnlEditDMRContacts.Name = "pnlEditDMRContacts"
        Me.pnlEditDMRContacts.Size = New System.Drawing.Size(221, 169)
        Me.pnlEditDMRContacts.TabIndex = 1
        '
        'lblEditDMRContact
        '
        Me.lblEditDMRContact.AutoSize = True
        Me.lblEditDMRContact.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEditDMRContact.Location = New System.Drawing.Point(42, 6)
        Me.lblEditDMRContact.Name = "lblEditDMRContact"
        Me.lblEditDMRContact.Size = New System.Drawing.Size(131, 13)
        Me.lblEditDMRContact.TabIndex = 62
        Me.lblEditDMRContact.Text = "Edit Selected Contact"
        '
        'tlpEditDMRContacts
        '
        Me.tlpEditDMRContacts.ColumnCount = 2
        Me.tlpEditDMRContacts.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpEditDMRContacts.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
    End Sub

End Class
