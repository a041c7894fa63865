Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart6()
        '
        'lblDMR_P1Contact_20
        '
        Me.lblDMR_P1Contact_20.Margin = New System.Windows.Forms.Padding(3, 4, 3, 0)
        Me.lblDMR_P1Contact_20.Name = "lblDMR_P1Contact_20"
        Me.lblDMR_P1Contact_20.Size = New System.Drawing.Size(15, 13)
        Me.lblDMR_P1Contact_20.TabIndex = 9
        Me.lblDMR_P1Contact_20.Text = "G"
        '
        'pnlDMR_P1Contact_15
        '
        Me.pnlDMR_P1Contact_15.Controls.Add(Me.chkDMR_P1Contact_15)
        Me.pnlDMR_P1Contact_15.Controls.Add(Me.lblDMR_P1Contact_15)
        Me.pnlDMR_P1Contact_15.Location = New System.Drawing.Point(115, 115)
        Me.pnlDMR_P1Contact_15.Name = "pnlDMR_P1Contact_15"
        Me.pnlDMR_P1Contact_15.Size = New System.Drawing.Size(94, 19)
        Me.pnlDMR_P1Contact_15.TabIndex = 70
        '
        'chkDMR_P1Contact_15
        '
        Me.chkDMR_P1Contact_15.AutoSize = True
        Me.chkDMR_P1Contact_15.Location = New System.Drawing.Point(24, 2)
        Me.chkDMR_P1Contact_15.Name = "chkDMR_P1Contact_15"
        Me.chkDMR_P1Contact_15.Size = New System.Drawing.Size(63, 17)
        Me.chkDMR_P1Contact_15.TabIndex = 10
        Me.chkDMR_P1Contact_15.Text = "Cont 12"
        Me.chkDMR_P1Contact_15.UseVisualStyleBackColor = True
        '
        'lblDMR_P1Contact_15
        '
        Me.lblDMR_P1Contact_15.AutoSize = True
        Me.lblDMR_P1Contact_15.Location = New System.Drawing.Point(3, 3)
        Me.lblDMR_P1Contact_15.Margin = New System.Windows.Forms.Padding(3, 4, 3, 0)
        Me.lblDMR_P1Contact_15.Name = "lblDMR_P1Contact_15"
        Me.lblDMR_P1Contact_15.Size = New System.Drawing.Size(15, 13)
        Me.lblDMR_P1Contact_15.TabIndex = 9
        Me.lblDMR_P1Contact_15.Text = "G"
        '
        'pnlDMR_P1Contact_14
        '
        Me.pnlDMR_P1Contact_14.Controls.Add(Me.chkDMR_P1Contact_14)
        Me.pnlDMR_P1Contact_14.Controls.Add(Me.lblDMR_P1Contact_14)
        Me.pnlDMR_P1Contact_14.Location = New System.Drawing.Point(115, 87)
        Me.pnlDMR_P1Contact_14.Name = "pnlDMR_P1Contact_14"
        Me.pnlDMR_P1Contact_14.Size = New System.Drawing.Size(94, 19)
        Me.pnlDMR_P1Contact_14.TabIndex = 79
        '
        'chkDMR_P1Contact_14
        '
        Me.chkDMR_P1Contact_14.AutoSize = True
        Me.chkDMR_P1Contact_14.Location = New System.Drawing.Point(24, 2)
        Me.chkDMR_P1Contact_14.Name = "chkDMR_P1Contact_14"
        Me.chkDMR_P1Contact_14.Size = New System.Drawing.Size(63, 17)
        Me.chkDMR_P1Contact_14.TabIndex = 10
        Me.chkDMR_P1Contact_14.Text = "Cont 12"
        Me.chkDMR_P1Contact_14.UseVisualStyleBackColor = True
        '
        'lblDMR_P1Contact_14
        '
        Me.lblDMR_P1Contact_14.AutoSize = True
        Me.lblDMR_P1Contact_14.Location = New System.Drawing.Point(3, 3)
        Me.lblDMR_P1Contact_14.Margin = New System.Windows.Forms.Padding(3, 4, 3, 0)
        Me.lblDMR_P1Contact_14.Name = "lblDMR_P1Contact_14"
        Me.lblDMR_P1Contact_14.Size = New System.Drawing.Size(15, 13)
        Me.lblDMR_P1Contact_14.TabIndex = 9
        Me.lblDMR_P1Contact_14.Text = "G"
        '
        'pnlDMR_P1Contact_9
        '
        Me.pnlDMR_P1Contact_9.Controls.Add(Me.chkDMR_P1Contact_9)
        Me.pnlDMR_P1Contact_9.Controls.Add(Me.lblDMR_P1Contact_9)
        Me.pnlDMR_P1Contact_9.Location = New System.Drawing.Point(3, 227)
        Me.pnlDMR_P1Contact_9.Name = "pnlDMR_P1Contact_9"
        Me.pnlDMR_P1Contact_9.Size = New System.Drawing.Size(94, 19)
        Me.pnlDMR_P1Contact_9.TabIndex = 68
        '
        'chkDMR_P1Contact_9
        '
        Me.chkDMR_P1Contact_9.AutoSize = True
        Me.chkDMR_P1Contact_9.Location = New System.Drawing.Point(24, 2)
        Me.chkDMR_P1Contact_9.Name = "chkDMR_P1Contact_9"
        Me.chkDMR_P1Contact_9.Size = New System.Drawing.Size(63, 17)
        Me.chkDMR_P1Contact_9.TabIndex = 10
        Me.chkDMR_P1Contact_9.Text = "Cont 12"
        Me.chkDMR_P1Contact_9.UseVisualStyleBackColor = True
        '
        'lblDMR_P1Contact_9
        '
        Me.lblDMR_P1Contact_9.AutoSize = True
        Me.lblDMR_P1Contact_9.Location = New System.Drawing.Point(3, 3)
        Me.lblDMR_P1Contact_9.Margin = New System.Windows.Forms.Padding(3, 4, 3, 0)
        Me.lblDMR_P1Contact_9.Name = "lblDMR_P1Contact_9"
        Me.lblDMR_P1Contact_9.Size = New System.Drawing.Size(15, 13)
        Me.lblDMR_P1Contact_9.TabIndex = 9
        Me.lblDMR_P1Contact_9.Text = "G"
        '
        'pnlDMR_P1Contact_12
        '
        Me.pnlDMR_P1Contact_12.Controls.Add(Me.chkDMR_P1Contact_12)
        Me.pnlDMR_P1Contact_12.Controls.Add(Me.lblDMR_P1Contact_12)
        Me.pnlDMR_P1Contact_12.Location = New System.Drawing.Point(115, 31)
        Me.pnlDMR_P1Contact_12.Name = "pnlDMR_P1Contact_12"
        Me.pnlDMR_P1Contact_12.Size = New System.Drawing.Size(94, 19)
        Me.pnlDMR_P1Contact_12.TabIndex = 78
        '
        'chkDMR_P1Contact_12
        '
        Me.chkDMR_P1Contact_12.AutoSize = True
        Me.chkDMR_P1Contact_12.Location = New System.Drawing.Point(24, 2)
        Me.chkDMR_P1Contact_12.Name = "chkDMR_P1Contact_12"
        Me.chkDMR_P1Contact_12.Size = New System.Drawing.Size(63, 17)
        Me.chkDMR_P1Contact_12.TabIndex = 10
        Me.chkDMR_P1Contact_12.Text = "Cont 12"
        Me.chkDMR_P1Contact_12.UseVisualStyleBackColor = True
        '
        'lblDMR_P1Contact_12
        '
        Me.lblDMR_P1Contact_12.AutoSize = True
        Me.lblDMR_P1Contact_12.Location = New System.Drawing.Point(3, 3)
        Me.lblDMR_P1Contact_12.Margin = New System.Windows.Forms.Padding(3, 4, 3, 0)
        Me.lblDMR_P1Contact_12.Name = "lblDMR_P1Contact_12"
        Me.lblDMR_P1Contact_12.Size = New System.Drawing.Size(15, 13)
        Me.lblDMR_P1Contact_12.TabIndex = 9
        Me.lblDMR_P1Contact_12.Text = "G"
        '
        'pnlDMR_P1Contact_8
        '
        Me.pnlDMR_P1Contact_8.Controls.Add(Me.chkDMR_P1Contact_8)
        Me.pnlDMR_P1Contact_8.Controls.Add(Me.lblDMR_P1Contact_8)
        Me.pnlDMR_P1Contact_8.Location = New System.Drawing.Point(3, 199)
        Me.pnlDMR_P1Contact_8.Name = "pnlDMR_P1Contact_8"
        Me.pnlDMR_P1Contact_8.Size = New System.Drawing.Size(94, 19)
        Me.pnlDMR_P1Contact_8.TabIndex = 67
        '
        'chkDMR_P1Contact_8
        '
        Me.chkDMR_P1Contact_8.AutoSize = True
        Me.chkDMR_P1Contact_8.Location = New System.Drawing.Point(24, 2)
        Me.chkDMR_P1Contact_8.Name = "chkDMR_P1Contact_8"
        Me.chkDMR_P1Contact_8.Size = New System.Drawing.Size(63, 17)
        Me.chkDMR_P1Contact_8.TabIndex = 10
        Me.chkDMR_P1Contact_8.Text = "Cont 12"
        Me.chkDMR_P1Contact_8.UseVisualStyleBackColor = True
        '
        'lblDMR_P1Contact_8
        '
        Me.lblDMR_P1Contact_8.AutoSize = True
        Me.lblDMR_P1Contact_8.Location = New System.Drawing.Point(3, 3)
        Me.lblDMR_P1Contact_8.Margin = New System.Windows.Forms.Padding(3, 4, 3, 0)
        Me.lblDMR_P1Contact_8.Name = "lblDMR_P1Contact_8"
        Me.lblDMR_P1Contact_8.Size = New System.Drawing.Size(15, 13)
        Me.lblDMR_P1Contact_8.TabIndex = 9
        Me.lblDMR_P1Contact_8.Text = "G"
        '
        'pnlDMR_P1Contact_7
        '
        Me.pnlDMR_P1Contact_7.Controls.Add(Me.chkDMR_P1Contact_7)
        Me.pnlDMR_P1Contact_7.Controls.Add(Me.lblDMR_P1Contact_7)
        Me.pnlDMR_P1Contact_7.Location = New System.Drawing.Point(3, 171)
        Me.pnlDMR_P1Contact_7.Name = "pnlDMR_P1Contact_7"
        Me.pnlDMR_P1Contact_7.Size = New System.Drawing.Size(94, 19)
        Me.pnlDMR_P1Contact_7.TabIndex = 66
        '
        'chkDMR_P1Contact_7
        '
        Me.chkDMR_P1Contact_7.AutoSize = True
        Me.chkDMR_P1Contact_7.Location = New System.Drawing.Point(24, 2)
        Me.chkDMR_P1Contact_7.Name = "chkDMR_P1Contact_7"
        Me.chkDMR_P1Contact_7.Size = New System.Drawing.Size(63, 17)
        Me.chkDMR_P1Contact_7.TabIndex = 10
        Me.chkDMR_P1Contact_7.Text = "Cont 12"
        Me.chkDMR_P1Contact_7.UseVisualStyleBackColor = True
        '
        'lblDMR_P1Contact_7
        '
        Me.lblDMR_P1Contact_7.AutoSize = True
        Me.lblDMR_P1Contact_7.Location = New System.Drawing.Point(3, 3)
        Me.lblDMR_P1Contact_7.Margin = New System.Windows.Forms.Padding(3, 4, 3, 0)
        Me.lblDMR_P1Contact_7.Name = "lblDMR_P1Contact_7"
        Me.lblDMR_P1Contact_7.Size = New System.Drawing.Size(15, 13)
        Me.lblDMR_P1Contact_7.TabIndex = 9
        Me.lblDMR_P1Contact_7.Text = "G"
        '
        'pnlDMR_P1Contact_13
        '
        Me.pnlDMR_P1Contact_13.Controls.Add(Me.chkDMR_P1Contact_13)
        Me.pnlDMR_P1Contact_13.Controls.Add(Me.lblDMR_P1Contact_13)
        Me.pnlDMR_P1Contact_13.Location = New System.Drawing.Point(115, 59)
        Me.pnlDMR_P1Contact_13.Name = "pnlDMR_P1Contact_13"
        Me.pnlDMR_P1Contact_13.Size = New System.Drawing.Size(94, 19)
        Me.pnlDMR_P1Contact_13.TabIndex = 71
        '
        'chkDMR_P1Contact_13
        '
        Me.chkDMR_P1Contact_13.AutoSize = True
        Me.chkDMR_P1Contact_13.Location = New System.Drawing.Point(24, 2)
        Me.chkDMR_P1Contact_13.Name = "chkDMR_P1Contact_13"
        Me.chkDMR_P1Contact_13.Size = New System.Drawing.Size(63, 17)
        Me.chkDMR_P1Contact_13.TabIndex = 10
        Me.chkDMR_P1Contact_13.Text = "Cont 12"
        Me.chkDMR_P1Contact_13.UseVisualStyleBackColor = True
        '
        'lblDMR_P1Contact_13
        '
        Me.lblDMR_P1Contact_13.AutoSize = True
        Me.lblDMR_P1Contact_13.Location = New System.Drawing.Point(3, 3)
        Me.lblDMR_P1Contact_13.Margin = New System.Windows.Forms.Padding(3, 4, 3, 0)
        Me.lblDMR_P1Contact_13.Name = "lblDMR_P1Contact_13"
        Me.lblDMR_P1Contact_13.Size = New System.Drawing.Size(15, 13)
        Me.lblDMR_P1Contact_13.TabIndex = 9
        Me.lblDMR_P1Contact_13.Text = "G"
        '
        'pnlDMR_P1Contact_6
        '
        Me.pnlDMR_P1Contact_6.Controls.Add(Me.chkDMR_P1Contact_6)
        Me.pnlDMR_P1Contact_6.Controls.Add(Me.lblDMR_P1Contact_6)
        Me.pnlDMR_P1Contact_6.Location = New System.Drawing.Point(3, 143)
        Me.pnlDMR_P1Contact_6.Name = "pnlDMR_P1Contact_6"
        Me.pnlDMR_P1Contact_6.Size = New System.Drawing.Size(94, 19)
        Me.pnlDMR_P1Contact_6.TabIndex = 65
        '
        'chkDMR_P1Contact_6
        '
        Me.chkDMR_P1Contact_6.AutoSize = True
        Me.chkDMR_P1Contact_6.Location = New System.Drawing.Point(24, 2)
        Me.chkDMR_P1Contact_6.Name = "chkDMR_P1Contact_6"
        Me.chkDMR_P1Contact_6.Size = New System.Drawing.Size(63, 17)
        Me.chkDMR_P1Contact_6.TabIndex = 10
        Me.chkDMR_P1Contact_6.Text = "Cont 12"
        Me.chkDMR_P1Contact_6.UseVisualStyleBackColor = True
        '
        'lblDMR_P1Contact_6
        '
        Me.lblDMR_P1Contact_6.AutoSize = True
        Me.lblDMR_P1Contact_6.Location = New System.Drawing.Point(3, 3)
        Me.lblDMR_P1Contact_6.Margin = New System.Windows.Forms.Padding(3, 4, 3, 0)
        Me.lblDMR_P1Contact_6.Name = "lblDMR_P1Contact_6"
        Me.lblDMR_P1Contact_6.Size = New System.Drawing.Size(15, 13)
        Me.lblDMR_P1Contact_6.TabIndex = 9
        Me.lblDMR_P1Contact_6.Text = "G"
        '
        'pnlDMR_P1Contact_11
        '
        Me.pnlDMR_P1Contact_11.Controls.Add(Me.chkDMR_P1Contact_11)
        Me.pnlDMR_P1Contact_11.Controls.Add(Me.lblDMR_P1Contact_11)
        Me.pnlDMR_P1Contact_11.Location = New System.Drawing.Point(115, 3)
        Me.pnlDMR_P1Contact_11.Name = "pnlDMR_P1Contact_11"
        Me.pnlDMR_P1Contact_11.Size = New System.Drawing.Size(94, 19)
        Me.pnlDMR_P1Contact_11.TabIndex = 70
        '
        'chkDMR_P1Contact_11
        '
        Me.chkDMR_P1Contact_11.AutoSize = True
        Me.chkDMR_P1Contact_11.Location = New System.Drawing.Point(24, 2)
        Me.chkDMR_P1Contact_11.Name = "chkDMR_P1Contact_11"
        Me.chkDMR_P1Contact_11.Size = New System.Drawing.Size(63, 17)
        Me.chkDMR_P1Contact_11.TabIndex = 10
        Me.chkDMR_P1Contact_11.Text = "Cont 12"
        Me.chkDMR_P1Contact_11.UseVisualStyleBackColor = True
        '
        'lblDMR_P1Contact_11
        '
        Me.lblDMR_P1Contact_11.AutoSize = True
        Me.lblDMR_P1Contact_11.Location = New System.Drawing.Point(3, 3)
        Me.lblDMR_P1Contact_11.Margin = New System.Windows.Forms.Padding(3, 4, 3, 0)
        Me.lblDMR_P1Contact_11.Name = "lblDMR_P1Contact_11"
        Me.lblDMR_P1Contact_11.Size = New System.Drawing.Size(15, 13)
        Me.lblDMR_P1Contact_11.TabIndex = 9
        Me.lblDMR_P1Contact_11.Text = "G"
        '
        'pnlDMR_P1Contact_5
        '
        Me.pnlDMR_P1Contact_5.Controls.Add(Me.chkDMR_P1Contact_5)
        Me.pnlDMR_P1Contact_5.Controls.Add(Me.lblDMR_P1Contact_5)
        Me.pnlDMR_P1Contact_5.Location = New System.Drawing.Point(3, 115)
        Me.pnlDMR_P1Contact_5.Name = "pnlDMR_P1Contact_5"
        Me.pnlDMR_P1Contact_5.Size = New System.Drawing.Size(94, 19)
        Me.pnlDMR_P1Contact_5.TabIndex = 64
        '
        'chkDMR_P1Contact_5
        '
        Me.chkDMR_P1Contact_5.AutoSize = True
        Me.chkDMR_P1Contact_5.Location = New System.Drawing.Point(24, 2)
        Me.chkDMR_P1Contact_5.Name = "chkDMR_P1Contact_5"
        Me.chkDMR_P1Contact_5.Size = New System.Drawing.Size(63, 17)
        Me.chkDMR_P1Contact_5.TabIndex = 10
        Me.chkDMR_P1Contact_5.Text = "Cont 12"
        Me.chkDMR_P1Contact_5.UseVisualStyleBackColor = True
        '
        'lblDMR_P1Contact_5
        '
        Me.lblDMR_P1Contact_5.AutoSize = True
        Me.lblDMR_P1Contact_5.Location = New System.Drawing.Point(3, 3)
        Me.lblDMR_P1Contact_5.Margin = New System.Windows.Forms.Padding(3, 4, 3, 0)
        Me.lblDMR_P1Contact_5.Name = "lblDMR_P1Contact_5"
        Me.lblDMR_P1Contact_5.Size = New System.Drawing.Size(15, 13)
        Me.lblDMR_P1Contact_5.TabIndex = 9
        Me.lblDMR_P1Contact_5.Text = "G"
        '
        'pnlDMR_P1Contact_4
        '
        Me.pnlDMR_P1Contact_4.Controls.Add(Me.chkDMR_P1Contact_4)
        Me.pnlDMR_P1Contact_4.Controls.Add(Me.lblDMR_P1Contact_4)
        Me.pnlDMR_P1Contact_4.Location = New System.Drawing.Point(3, 87)
        Me.pnlDMR_P1Contact_4.Name = "pnlDMR_P1Contact_4"
        Me.pnlDMR_P1Contact_4.Size = New System.Drawing.Size(94, 19)
        Me.pnlDMR_P1Contact_4.TabIndex = 63
        '
        'chkDMR_P1Contact_4
        '
        Me.chkDMR_P1Contact_4.AutoSize = True
        Me.chkDMR_P1Contact_4.Location = New System.Drawing.Point(24, 2)
        Me.chkDMR_P1Contact_4.Name = "chkDMR_P1Contact_4"
        Me.chkDMR_P1Contact_4.Size = New System.Drawing.Size(63, 17)
        Me.chkDMR_P1Contact_4.TabIndex = 10
        Me.chkDMR_P1Contact_4.Text = "Cont 12"
        Me.chkDMR_P1Contact_4.UseVisualStyleBackColor = True
        '
        'lblDMR_P1Contact_4
        '
        Me.lblDMR_P1Contact_4.AutoSize = True
        Me.lblDMR_P1Contact_4.Location = New System.Drawing.Point(3, 3)
        Me.lblDMR_P1Contact_4.Margin = New System.Windows.Forms.Padding(3, 4, 3, 0)
        Me.lblDMR_P1Contact_4.Name = "lblDMR_P1Contact_4"
        Me.lblDMR_P1Contact_4.Size = New System.Drawing.Size(15, 13)
        Me.lblDMR_P1Contact_4.TabIndex = 9
        Me.lblDMR_P1Contact_4.Text = "G"
        '
        'pnlDMR_P1Contact_2
        '
        Me.pnlDMR_P1Contact_2.Controls.Add(Me.chkDMR_P1Contact_2)
        Me.pnlDMR_P1Contact_2.Controls.Add(Me.lblDMR_P1Contact_2)
        Me.pnlDMR_P1Contact_2.Location = New System.Drawing.Point(3, 31)
        Me.pnlDMR_P1Contact_2.Name = "pnlDMR_P1Contact_2"
        Me.pnlDMR_P1Contact_2.Size = New System.Drawing.Size(94, 19)
        Me.pnlDMR_P1Contact_2.TabIndex = 61
        '
        'chkDMR_P1Contact_2
        '
        Me.chkDMR_P1Contact_2.AutoSize = True
        Me.chkDMR_P1Contact_2.Location = New System.Drawing.Point(24, 2)
        Me.chkDMR_P1Contact_2.Name = "chkDMR_P1Contact_2"
        Me.chkDMR_P1Contact_2.Size = New System.Drawing.Size(63, 17)
        Me.chkDMR_P1Contact_2.TabIndex = 10
        Me.chkDMR_P1Contact_2.Text = "Cont 12"
        Me.chkDMR_P1Contact_2.UseVisualStyleBackColor = True
        '
        'lblDMR_P1Contact_2
        '
        Me.lblDMR_P1Contact_2.AutoSize = True
        Me.lblDMR_P1Contact_2.Location = New System.Drawing.Point(3, 3)
        Me.lblDMR_P1Contact_2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 0)
        Me.lblDMR_P1Contact_2.Name = "lblDMR_P1Contact_2"
        Me.lblDMR_P1Contact_2.Size = New System.Drawing.Size(15, 13)
        Me.lblDMR_P1Contact_2.TabIndex = 9
        Me.lblDMR_P1Contact_2.Text = "G"
        '
        'pnlDMR_P1Contact_3
        '
        Me.pnlDMR_P1Contact_3.Controls.Add(Me.chkDMR_P1Contact_3)
        Me.pnlDMR_P1Contact_3.Controls.Add(Me.lblDMR_P1Contact_3)
        Me.pnlDMR_P1Contact_3.Location = New System.Drawing.Point(3, 59)
        Me.pnlDMR_P1Contact_3.Name = "pnlDMR_P1Contact_3"
        Me.pnlDMR_P1Contact_3.Size = New System.Drawing.Size(94, 19)
        Me.pnlDMR_P1Contact_3.TabIndex = 62
        '
        'chkDMR_P1Contact_3
        '
        Me.chkDMR_P1Contact_3.AutoSize = True
        Me.chkDMR_P1Contact_3.Location = New System.Drawing.Point(24, 2)
        Me.chkDMR_P1Contact_3.Name = "chkDMR_P1Contact_3"
        Me.chkDMR_P1Contact_3.Size = New System.Drawing.Size(63, 17)
        Me.chkDMR_P1Contact_3.TabIndex = 10
        Me.chkDMR_P1Contact_3.Text = "Cont 12"
        Me.chkDMR_P1Contact_3.UseVisualStyleBackColor = True
        '
        'lblDMR_P1Contact_3
        '
        Me.lblDMR_P1Contact_3.AutoSize = True
        Me.lblDMR_P1Contact_3.Location = New System.Drawing.Point(3, 3)
        Me.lblDMR_P1Contact_3.Margin = New System.Windows.Forms.Padding(3, 4, 3, 0)
        Me.lblDMR_P1Contact_3.Name = "lblDMR_P1Contact_3"
        Me.lblDMR_P1Contact_3.Size = New System.Drawing.Size(15, 13)
        Me.lblDMR_P1Contact_3.TabIndex = 9
        Me.lblDMR_P1Contact_3.Text = "G"
        '
        'pnlDMR_P1Contact_1
        '
        Me.pnlDMR_P1Contact_1.Controls.Add(Me.chkDMR_P1Contact_1)
        Me.pnlDMR_P1Contact_1.Controls.Add(Me.lblDMR_P1Contact_1)
        Me.pnlDMR_P1Contact_1.Location = New System.Drawing.Point(3, 3)
        Me.pnlDMR_P1Contact_1.Name = "pnlDMR_P1Contact_1"
        Me.pnlDMR_P1Contact_1.Size = New System.Drawing.Size(94, 19)
        Me.pnlDMR_P1Contact_1.TabIndex = 60
        '
        'chkDMR_P1Contact_1
        '
        Me.chkDMR_P1Contact_1.AutoSize = True
        Me.chkDMR_P1Contact_1.Location = New System.Drawing.Point(24, 2)
        Me.chkDMR_P1Contact_1.Name = "chkDMR_P1Contact_1"
        Me.chkDMR_P1Contact_1.Size = New System.Drawing.Size(63, 17)
        Me.chkDMR_P1Contact_1.TabIndex = 10
        Me.chkDMR_P1Contact_1.Text = "Cont 12"
        Me.chkDMR_P1Contact_1.UseVisualStyleBackColor = True
        '
        'lblDMR_P1Contact_1
        '
        Me.lblDMR_P1Contact_1.AutoSize = True
        Me.lblDMR_P1Contact_1.Location = New System.Drawing.Point(3, 3)
        Me.lblDMR_P1Contact_1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 0)
        Me.lblDMR_P1Contact_1.Name = "lblDMR_P1Contact_1"
        Me.lblDMR_P1Contact_1.Size = New System.Drawing.Size(15, 13)
        Me.lblDMR_P1Contact_1.TabIndex = 9
        Me.lblDMR_P1Contact_1.Text = "G"
        '
        'tpRadio
        '
        Me.tpRadio.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.tpRadio.Controls.Add(Me.cmbRadioIInfo)
        Me.tpRadio.Controls.Add(Me.flpRadioInfo)
        Me.tpRadio.Location = New System.Drawing.Point(4, 22)
        Me.tpRadio.Name = "tpRadio"
        Me.tpRadio.Padding = New System.Windows.Forms.Padding(3)
        Me.tpRadio.Size = New System.Drawing.Size(773, 399)
        Me.tpRadio.TabIndex = 1
        Me.tpRadio.Text = "Radio"
        '
        'cmbRadioIInfo
        '
        Me.cmbRadioIInfo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbRadioIInfo.FormattingEnabled = True
        Me.cmbRadioIInfo.Items.AddRange(New Object() {"Radio Identification", "Radio Operation", "P2 Button", "Selcall", "DoorCom", "Weather"})
        Me.cmbRadioIInfo.Location = New System.Drawing.Point(6, 11)
        Me.cmbRadioIInfo.Name = "cmbRadioIInfo"
        Me.cmbRadioIInfo.Size = New System.Drawing.Size(165, 21)
        Me.cmbRadioIInfo.TabIndex = 0
        '
        'flpRadioInfo
        '
        Me.flpRadioInfo.Controls.Add(Me.pnlRadioConfig)
        Me.flpRadioInfo.Controls.Add(Me.pnlRadioOperation)
        Me.flpRadioInfo.Controls.Add(Me.pnlP2Button)
        Me.flpRadioInfo.Controls.Add(Me.pnlWeather)
        Me.flpRadioInfo.Controls.Add(Me.pnlDoorCom)
        Me.flpRadioInfo.Controls.Add(Me.pnlSelcall)
        Me.flpRadioInfo.Location = New System.Drawing.Point(6, 38)
        Me.flpRadioInfo.Name = "flpRadioInfo"
        Me.flpRadioInfo.Size = New System.Drawing.Size(750, 360)
        Me.flpRadioInfo.TabIndex = 1
        '
        'pnlRadioConfig
        '
        Me.pnlRadioConfig.Controls.Add(Me.tlpRadioIDConfig)
        Me.pnlRadioConfig.Controls.Add(Me.tlpRadioFreqInfo)
        Me.pnlRadioConfig.Controls.Add(Me.tlpRadioProgData)
        Me.pnlRadioConfig.Controls.Add(Me.lblRF)
        Me.pnlRadioConfig.Controls.Add(Me.lblHidden)
        Me.pnlRadioConfig.Controls.Add(Me.lblRadioID)
        Me.pnlRadioConfig.Location = New System.Drawing.Point(3, 3)
        Me.pnlRadioConfig.Name = "pnlRadioConfig"
        Me.pnlRadioConfig.Size = New System.Drawing.Size(739, 410)
        Me.pnlRadioConfig.TabIndex = 0
        '
        'tlpRadioIDConfig
        '
        Me.tlpRadioIDConfig.ColumnCount = 4
        Me.tlpRadioIDConfig.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 19.53678!))
        Me.tlpRadioIDConfig.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 45.67753!))
        Me.tlpRadioIDConfig.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 19.12402!))
        Me.tlpRadioIDConfig.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 15.66166!))
        Me.tlpRadioIDConfig.Controls.Add(Me.lblEEDOM2, 2, 4)
        Me.tlpRadioIDConfig.Controls.Add(Me.lblFCCID2, 0, 3)
        Me.tlpRadioIDConfig.Controls.Add(Me.lblSERIALN2, 0, 2)
        Me.tlpRadioIDConfig.Controls.Add(Me.lblFWRev, 1, 1)
        Me.tlpRadioIDConfig.Controls.Add(Me.lblMainPCB_SerialN2, 2, 3)
        Me.tlpRadioIDConfig.Controls.Add(Me.lblDMR_PCB_SerialN2, 2, 2)
        Me.tlpRadioIDConfig.Controls.Add(Me.lbl_DMR_FWRev2, 2, 1)
        Me.tlpRadioIDConfig.Controls.Add(Me.lblICID2, 0, 4)
        Me.tlpRadioIDConfig.Controls.Add(Me.lblCustID_1, 0, 0)
        Me.tlpRadioIDConfig.Controls.Add(Me.rtbCustID, 1, 0)
        Me.tlpRadioIDConfig.Controls.Add(Me.lblDMRUnitID, 2, 0)
        Me.tlpRadioIDConfig.Controls.Add(Me.rtbDMRUnitID, 3, 0)
        Me.tlpRadioIDConfig.Controls.Add(Me.lblFWRev2, 0, 1)
        Me.tlpRadioIDConfig.Controls.Add(Me.lblSERIALN, 1, 2)
        Me.tlpRadioIDConfig.Controls.Add(Me.lblFCCID, 1, 3)
        Me.tlpRadioIDConfig.Controls.Add(Me.lblICID, 1, 4)
        Me.tlpRadioIDConfig.Controls.Add(Me.lbl_DMR_FWRev, 3, 1)
        Me.tlpRadioIDConfig.Controls.Add(Me.lblDMR_PCB_SerialN, 3, 2)
        Me.tlpRadioIDConfig.Controls.Add(Me.lblMainPCB_SerialN, 3, 3)
        Me.tlpRadioIDConfig.Controls.Add(Me.lblEEDOM, 3, 4)
        Me.tlpRadioIDConfig.Location = New System.Drawing.Point(3, 19)
        Me.tlpRadioIDConfig.Name = "tlpRadioIDConfig"
        Me.tlpRadioIDConfig.RowCount = 5
        Me.tlpRadioIDConfig.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.tlpRadioIDConfig.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.tlpRadioIDConfig.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.tlpRadioIDConfig.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.tlpRadioIDConfig.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.tlpRadioIDConfig.Size = New System.Drawing.Size(730, 142)
        Me.tlpRadioIDConfig.TabIndex = 0
        '
        'lblEEDOM2
        '
        Me.lblEEDOM2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblEEDOM2.AutoSize = True
        Me.lblEEDOM2.BackColor = System.Drawing.SystemColors.Control
        Me.lblEEDOM2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblEEDOM2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblEEDOM2.Location = New System.Drawing.Point(478, 120)
        Me.lblEEDOM2.Name = "lblEEDOM2"
        Me.lblEEDOM2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblEEDOM2.Size = New System.Drawing.Size(105, 13)
        Me.lblEEDOM2.TabIndex = 61
        Me.lblEEDOM2.Text = "Date of Manufacture"
        '
        'lblFCCID2
        '
        Me.lblFCCID2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblFCCID2.AutoSize = True
        Me.lblFCCID2.BackColor = System.Drawing.SystemColors.Control
        Me.lblFCCID2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblFCCID2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFCCID2.Location = New System.Drawing.Point(3, 91)
        Me.lblFCCID2.Name = "lblFCCID2"
        Me.lblFCCID2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblFCCID2.Size = New System.Drawing.Size(41, 13)
        Me.lblFCCID2.TabIndex = 62
        Me.lblFCCID2.Text = "FCC ID"
        '
        'lblSERIALN2
        '
        Me.lblSERIALN2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblSERIALN2.AutoSize = True
        Me.lblSERIALN2.BackColor = System.Drawing.SystemColors.Control
        Me.lblSERIALN2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSERIALN2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSERIALN2.Location = New System.Drawing.Point(3, 63)
        Me.lblSERIALN2.Name = "lblSERIALN2"
        Me.lblSERIALN2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSERIALN2.Size = New System.Drawing.Size(100, 13)
        Me.lblSERIALN2.TabIndex = 61
        Me.lblSERIALN2.Text = "Case Serial Number"
        '
        'lblFWRev
        '
        Me.lblFWRev.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblFWRev.AutoSize = True
        Me.lblFWRev.BackColor = System.Drawing.SystemColors.Control
        Me.lblFWRev.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblFWRev.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFWRev.Location = New System.Drawing.Point(145, 35)
        Me.lblFWRev.Name = "lblFWRev"
        Me.lblFWRev.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblFWRev.Size = New System.Drawing.Size(113, 13)
        Me.lblFWRev.TabIndex = 59
        Me.lblFWRev.Text = "Main Firmware Version"
        '
        'lblMainPCB_SerialN2
        '
        Me.lblMainPCB_SerialN2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblMainPCB_SerialN2.AutoSize = True
        Me.lblMainPCB_SerialN2.BackColor = System.Drawing.SystemColors.Control
        Me.lblMainPCB_SerialN2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMainPCB_SerialN2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMainPCB_SerialN2.Location = New System.Drawing.Point(478, 91)
        Me.lblMainPCB_SerialN2.Name = "lblMainPCB_SerialN2"
        Me.lblMainPCB_SerialN2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMainPCB_SerialN2.Size = New System.Drawing.Size(123, 13)
        Me.lblMainPCB_SerialN2.TabIndex = 64
        Me.lblMainPCB_SerialN2.Text = "Main PCB Serial Number"
        '
        'lblDMR_PCB_SerialN2
        '
        Me.lblDMR_PCB_SerialN2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblDMR_PCB_SerialN2.AutoSize = True
        Me.lblDMR_PCB_SerialN2.BackColor = System.Drawing.SystemColors.Control
        Me.lblDMR_PCB_SerialN2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDMR_PCB_SerialN2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDMR_PCB_SerialN2.Location = New System.Drawing.Point(478, 63)
        Me.lblDMR_PCB_SerialN2.Name = "lblDMR_PCB_SerialN2"
        Me.lblDMR_PCB_SerialN2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDMR_PCB_SerialN2.Size = New System.Drawing.Size(125, 13)
        Me.lblDMR_PCB_SerialN2.TabIndex = 65
        Me.lblDMR_PCB_SerialN2.Text = "DMR PCB Serial Number"
        '
        'lbl_DMR_FWRev2
        '
        Me.lbl_DMR_FWRev2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lbl_DMR_FWRev2.AutoSize = True
        Me.lbl_DMR_FWRev2.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_DMR_FWRev2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_DMR_FWRev2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_DMR_FWRev2.Location = New System.Drawing.Point(478, 35)
        Me.lbl_DMR_FWRev2.Name = "lbl_DMR_FWRev2"
        Me.lbl_DMR_FWRev2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_DMR_FWRev2.Size = New System.Drawing.Size(115, 13)
        Me.lbl_DMR_FWRev2.TabIndex = 63
        Me.lbl_DMR_FWRev2.Text = "DMR Firmware Version"
        '
        'lblICID2
        '
        Me.lblICID2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblICID2.AutoSize = True
        Me.lblICID2.BackColor = System.Drawing.SystemColors.Control
        Me.lblICID2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblICID2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblICID2.Location = New System.Drawing.Point(3, 120)
        Me.lblICID2.Name = "lblICID2"
        Me.lblICID2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblICID2.Size = New System.Drawing.Size(31, 13)
        Me.lblICID2.TabIndex = 77
        Me.lblICID2.Text = "IC ID"
        '
        'rtbCustID
        '
        Me.rtbCustID.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.rtbCustID.Location = New System.Drawing.Point(145, 4)
        Me.rtbCustID.MaxLength = 35
        Me.rtbCustID.Name = "rtbCustID"
        Me.rtbCustID.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtbCustID.ShowSelectionMargin = True
        Me.rtbCustID.Size = New System.Drawing.Size(275, 19)
        Me.rtbCustID.TabIndex = 0
        Me.rtbCustID.Text = ""
        '
        'lblDMRUnitID
        '
        Me.lblDMRUnitID.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblDMRUnitID.AutoSize = True
        Me.lblDMRUnitID.Location = New System.Drawing.Point(478, 7)
        Me.lblDMRUnitID.Name = "lblDMRUnitID"
        Me.lblDMRUnitID.Size = New System.Drawing.Size(77, 13)
        Me.lblDMRUnitID.TabIndex = 75
        Me.lblDMRUnitID.Text = "DMR Radio ID"
        '
        'rtbDMRUnitID
        '
        Me.rtbDMRUnitID.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.rtbDMRUnitID.DetectUrls = False
        Me.rtbDMRUnitID.Location = New System.Drawing.Point(617, 4)
        Me.rtbDMRUnitID.MaxLength = 8
        Me.rtbDMRUnitID.Name = "rtbDMRUnitID"
        Me.rtbDMRUnitID.Size = New System.Drawing.Size(81, 19)
        Me.rtbDMRUnitID.TabIndex = 1
        Me.rtbDMRUnitID.Tag = "I|1|16776415 |"
        Me.rtbDMRUnitID.Text = "1"
        Me.rtbDMRUnitID.WordWrap = False
        '
        'lblFWRev2
        '
        Me.lblFWRev2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblFWRev2.AutoSize = True
        Me.lblFWRev2.BackColor = System.Drawing.SystemColors.Control
        Me.lblFWRev2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblFWRev2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFWRev2.Location = New System.Drawing.Point(3, 35)
        Me.lblFWRev2.Name = "lblFWRev2"
        Me.lblFWRev2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblFWRev2.Size = New System.Drawing.Size(113, 13)
        Me.lblFWRev2.TabIndex = 61
        Me.lblFWRev2.Text = "Main Firmware Version"
        '
        'lblSERIALN
        '
        Me.lblSERIALN.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblSERIALN.AutoSize = True
        Me.lblSERIALN.BackColor = System.Drawing.SystemColors.Control
        Me.lblSERIALN.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSERIALN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSERIALN.Location = New System.Drawing.Point(145, 63)
        Me.lblSERIALN.Name = "lblSERIALN"
        Me.lblSERIALN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSERIALN.Size = New System.Drawing.Size(103, 13)
        Me.lblSERIALN.TabIndex = 58
        Me.lblSERIALN.Text = "Case Serial Number:"
        '
        'lblFCCID
        '
        Me.lblFCCID.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblFCCID.AutoSize = True
        Me.lblFCCID.BackColor = System.Drawing.SystemColors.Control
        Me.lblFCCID.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblFCCID.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFCCID.Location = New System.Drawing.Point(145, 91)
        Me.lblFCCID.Name = "lblFCCID"
        Me.lblFCCID.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblFCCID.Size = New System.Drawing.Size(44, 13)
        Me.lblFCCID.TabIndex = 61
        Me.lblFCCID.Text = "FCC ID:"
        '
        'lblICID
        '
        Me.lblICID.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblICID.AutoSize = True
        Me.lblICID.BackColor = System.Drawing.SystemColors.Control
        Me.lblICID.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblICID.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblICID.Location = New System.Drawing.Point(145, 120)
        Me.lblICID.Name = "lblICID"
        Me.lblICID.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblICID.Size = New System.Drawing.Size(31, 13)
        Me.lblICID.TabIndex = 76
        Me.lblICID.Text = "IC ID"
        '
        'lbl_DMR_FWRev
        '
        Me.lbl_DMR_FWRev.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lbl_DMR_FWRev.AutoSize = True
        Me.lbl_DMR_FWRev.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_DMR_FWRev.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_DMR_FWRev.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_DMR_FWRev.Location = New System.Drawing.Point(617, 29)
        Me.lbl_DMR_FWRev.Name = "lbl_DMR_FWRev"
        Me.lbl_DMR_FWRev.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_DMR_FWRev.Size = New System.Drawing.Size(80, 26)
        Me.lbl_DMR_FWRev.TabIndex = 62
        Me.lbl_DMR_FWRev.Text = "DMR Firmware Version:"
        '
        'lblDMR_PCB_SerialN
        '
        Me.lblDMR_PCB_SerialN.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblDMR_PCB_SerialN.AutoSize = True
        Me.lblDMR_PCB_SerialN.BackColor = System.Drawing.SystemColors.Control
        Me.lblDMR_PCB_SerialN.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDMR_PCB_SerialN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDMR_PCB_SerialN.Location = New System.Drawing.Point(617, 57)
        Me.lblDMR_PCB_SerialN.Name = "lblDMR_PCB_SerialN"
        Me.lblDMR_PCB_SerialN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDMR_PCB_SerialN.Size = New System.Drawing.Size(88, 26)
        Me.lblDMR_PCB_SerialN.TabIndex = 64
        Me.lblDMR_PCB_SerialN.Text = "DMR PCB Serial Number:"
        '
        'lblMainPCB_SerialN
        '
        Me.lblMainPCB_SerialN.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblMainPCB_SerialN.AutoSize = True
        Me.lblMainPCB_SerialN.BackColor = System.Drawing.SystemColors.Control
        Me.lblMainPCB_SerialN.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMainPCB_SerialN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMainPCB_SerialN.Location = New System.Drawing.Point(617, 85)
        Me.lblMainPCB_SerialN.Name = "lblMainPCB_SerialN"
        Me.lblMainPCB_SerialN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMainPCB_SerialN.Size = New System.Drawing.Size(86, 26)
        Me.lblMainPCB_SerialN.TabIndex = 63
        Me.lblMainPCB_SerialN.Text = "Main PCB Serial Number:"
        '
        'lblEEDOM
        '
        Me.lblEEDOM.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblEEDOM.AutoSize = True
        Me.lblEEDOM.BackColor = System.Drawing.SystemColors.Control
        Me.lblEEDOM.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblEEDOM.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblEEDOM.Location = New System.Drawing.Point(617, 120)
        Me.lblEEDOM.Name = "lblEEDOM"
        Me.lblEEDOM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblEEDOM.Size = New System.Drawing.Size(108, 13)
        Me.lblEEDOM.TabIndex = 60
        Me.lblEEDOM.Text = "Date of Manufacture:"
        '
        'tlpRadioFreqInfo
        '
        Me.tlpRadioFreqInfo.ColumnCount = 4
        Me.tlpRadioFreqInfo.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 19.10739!))
        Me.tlpRadioFreqInfo.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 39.74895!))
        Me.tlpRadioFreqInfo.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 19.94421!))
        Me.tlpRadioFreqInfo.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.9205!))
        Me.tlpRadioFreqInfo.Controls.Add(Me.lblAlignFreq2, 2, 0)
        Me.tlpRadioFreqInfo.Controls.Add(Me.lblMaxFreq2, 0, 1)
        Me.tlpRadioFreqInfo.Controls.Add(Me.lblMinFreq2, 0, 0)
        Me.tlpRadioFreqInfo.Controls.Add(Me.lblMinFreq, 1, 0)
        Me.tlpRadioFreqInfo.Controls.Add(Me.lblMaxFreq, 1, 1)
        Me.tlpRadioFreqInfo.Controls.Add(Me.lblAlignFreq, 3, 0)
        Me.tlpRadioFreqInfo.Location = New System.Drawing.Point(3, 289)
        Me.tlpRadioFreqInfo.Name = "tlpRadioFreqInfo"
        Me.tlpRadioFreqInfo.RowCount = 2
        Me.tlpRadioFreqInfo.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpRadioFreqInfo.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpRadioFreqInfo.Size = New System.Drawing.Size(717, 62)
        Me.tlpRadioFreqInfo.TabIndex = 77
        '
        'lblAlignFreq2
        '
        Me.lblAlignFreq2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblAlignFreq2.AutoSize = True
        Me.lblAlignFreq2.BackColor = System.Drawing.SystemColors.Control
        Me.lblAlignFreq2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblAlignFreq2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAlignFreq2.Location = New System.Drawing.Point(425, 9)
        Me.lblAlignFreq2.Name = "lblAlignFreq2"
        Me.lblAlignFreq2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblAlignFreq2.Size = New System.Drawing.Size(106, 13)
        Me.lblAlignFreq2.TabIndex = 63
        Me.lblAlignFreq2.Text = "Alignment Frequency"
        '
        'lblMaxFreq2
        '
        Me.lblMaxFreq2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblMaxFreq2.AutoSize = True
        Me.lblMaxFreq2.BackColor = System.Drawing.SystemColors.Control
        Me.lblMaxFreq2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMaxFreq2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMaxFreq2.Location = New System.Drawing.Point(3, 40)
        Me.lblMaxFreq2.Name = "lblMaxFreq2"
        Me.lblMaxFreq2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMaxFreq2.Size = New System.Drawing.Size(104, 13)
        Me.lblMaxFreq2.TabIndex = 64
        Me.lblMaxFreq2.Text = "Maximum Frequency"
        '
        'lblMinFreq2
        '
        Me.lblMinFreq2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblMinFreq2.AutoSize = True
        Me.lblMinFreq2.BackColor = System.Drawing.SystemColors.Control
        Me.lblMinFreq2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMinFreq2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMinFreq2.Location = New System.Drawing.Point(3, 9)
        Me.lblMinFreq2.Name = "lblMinFreq2"
        Me.lblMinFreq2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMinFreq2.Size = New System.Drawing.Size(101, 13)
        Me.lblMinFreq2.TabIndex = 65
        Me.lblMinFreq2.Text = "Minimum Frequency"
        '
        'lblMinFreq
        '
        Me.lblMinFreq.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblMinFreq.AutoSize = True
        Me.lblMinFreq.BackColor = System.Drawing.SystemColors.Control
        Me.lblMinFreq.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMinFreq.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMinFreq.Location = New System.Drawing.Point(140, 9)
        Me.lblMinFreq.Name = "lblMinFreq"
        Me.lblMinFreq.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMinFreq.Size = New System.Drawing.Size(104, 13)
        Me.lblMinFreq.TabIndex = 64
        Me.lblMinFreq.Text = "Minimum Frequency:"
        '
        'lblMaxFreq
        '
        Me.lblMaxFreq.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblMaxFreq.AutoSize = True
        Me.lblMaxFreq.BackColor = System.Drawing.SystemColors.Control
        Me.lblMaxFreq.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMaxFreq.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMaxFreq.Location = New System.Drawing.Point(140, 40)
        Me.lblMaxFreq.Name = "lblMaxFreq"
        Me.lblMaxFreq.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMaxFreq.Size = New System.Drawing.Size(107, 13)
        Me.lblMaxFreq.TabIndex = 63
        Me.lblMaxFreq.Text = "Maximum Frequency:"
        '
        'lblAlignFreq
        '
        Me.lblAlignFreq.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblAlignFreq.AutoSize = True
        Me.lblAlignFreq.BackColor = System.Drawing.SystemColors.Control
        Me.lblAlignFreq.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblAlignFreq.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAlignFreq.Location = New System.Drawing.Point(568, 9)
        Me.lblAlignFreq.Name = "lblAlignFreq"
        Me.lblAlignFreq.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblAlignFreq.Size = New System.Drawing.Size(109, 13)
        Me.lblAlignFreq.TabIndex = 62
        Me.lblAlignFreq.Text = "Alignment Frequency:"
        '
        'tlpRadioProgData
        '
        Me.tlpRadioProgData.ColumnCount = 4
        Me.tlpRadioProgData.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.tlpRadioProgData.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 49.74004!))
        Me.tlpRadioProgData.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 24.61005!))
        Me.tlpRadioProgData.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.30329!))
        Me.tlpRadioProgData.Controls.Add(Me.rtbPw, 3, 0)
        Me.tlpRadioProgData.Controls.Add(Me.Label11, 0, 0)
        Me.tlpRadioProgData.Controls.Add(Me.lblDLFW2, 0, 1)
        Me.tlpRadioProgData.Controls.Add(Me.lblDLFW, 1, 1)
        Me.tlpRadioProgData.Controls.Add(Me.lblPw, 2, 0)
        Me.tlpRadioProgData.Controls.Add(Me.rtbFinger, 1, 0)
        Me.tlpRadioProgData.Location = New System.Drawing.Point(3, 200)
        Me.tlpRadioProgData.Name = "tlpRadioProgData"
        Me.tlpRadioProgData.RowCount = 2
        Me.tlpRadioProgData.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpRadioProgData.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpRadioProgData.Size = New System.Drawing.Size(730, 62)
        Me.tlpRadioProgData.TabIndex = 1
        Me.tlpRadioProgData.TabStop = True
        '
        'rtbPw
        '
        Me.rtbPw.Location = New System.Drawing.Point(582, 3)
        Me.rtbPw.MaxLength = 8
        Me.rtbPw.Name = "rtbPw"
        Me.rtbPw.Size = New System.Drawing.Size(110, 22)
        Me.rtbPw.TabIndex = 71
        Me.rtbPw.Text = ""
        '
        'Label11
        '
        Me.Label11.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.SystemColors.Control
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(3, 9)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label11.Size = New System.Drawing.Size(64, 13)
        Me.Label11.TabIndex = 66
        Me.Label11.Text = "Finger Code"
        '
        'lblDLFW2
        '
        Me.lblDLFW2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblDLFW2.AutoSize = True
        Me.lblDLFW2.BackColor = System.Drawing.SystemColors.Control
        Me.lblDLFW2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDLFW2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDLFW2.Location = New System.Drawing.Point(3, 40)
        Me.lblDLFW2.Name = "lblDLFW2"
        Me.lblDLFW2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDLFW2.Size = New System.Drawing.Size(132, 13)
        Me.lblDLFW2.TabIndex = 65
        Me.lblDLFW2.Text = "Date Last Re-Programmed"
        '
        'lblDLFW
        '
        Me.lblDLFW.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblDLFW.AutoSize = True
        Me.lblDLFW.BackColor = System.Drawing.SystemColors.Control
        Me.lblDLFW.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDLFW.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDLFW.Location = New System.Drawing.Point(141, 40)
        Me.lblDLFW.Name = "lblDLFW"
        Me.lblDLFW.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDLFW.Size = New System.Drawing.Size(39, 13)
        Me.lblDLFW.TabIndex = 69
        Me.lblDLFW.Text = "Label1"
        '
        'lblPw
        '
        Me.lblPw.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblPw.AutoSize = True
        Me.lblPw.BackColor = System.Drawing.SystemColors.Control
        Me.lblPw.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPw.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPw.Location = New System.Drawing.Point(436, 9)
        Me.lblPw.Name = "lblPw"
        Me.lblPw.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPw.Size = New System.Drawing.Size(117, 13)
        Me.lblPw.TabIndex = 67
        Me.lblPw.Text = "Programming Password"
        '
        'rtbFinger
        '
        Me.rtbFinger.Location = New System.Drawing.Point(141, 3)
        Me.rtbFinger.MaxLength = 3
        Me.rtbFinger.Name = "rtbFinger"
        Me.rtbFinger.Size = New System.Drawing.Size(73, 22)
        Me.rtbFinger.TabIndex = 70
        Me.rtbFinger.Text = ""
        '
        'lblRF
        '
        Me.lblRF.AutoSize = True
        Me.lblRF.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRF.Location = New System.Drawing.Point(3, 268)

    End Sub

End Class
