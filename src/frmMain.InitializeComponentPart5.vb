Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart5()
        '
        'lblDMR_P1Contact_48
        '
        Me.lblDMR_P1Contact_48.Location = New System.Drawing.Point(3, 3)
        Me.lblDMR_P1Contact_48.Margin = New System.Windows.Forms.Padding(3, 4, 3, 0)
        Me.lblDMR_P1Contact_48.Name = "lblDMR_P1Contact_48"
        Me.lblDMR_P1Contact_48.Size = New System.Drawing.Size(15, 13)
        Me.lblDMR_P1Contact_48.TabIndex = 9
        Me.lblDMR_P1Contact_48.Text = "G"
        '
        'chkDMR_P1Contact_48
        '
        Me.chkDMR_P1Contact_48.AutoSize = True
        Me.chkDMR_P1Contact_48.Location = New System.Drawing.Point(24, 2)
        Me.chkDMR_P1Contact_48.Name = "chkDMR_P1Contact_48"
        Me.chkDMR_P1Contact_48.Size = New System.Drawing.Size(63, 17)
        Me.chkDMR_P1Contact_48.TabIndex = 10
        Me.chkDMR_P1Contact_48.Text = "Cont 12"
        Me.chkDMR_P1Contact_48.UseVisualStyleBackColor = True
        '
        'cmdDMR_TX_ContListOK_Button
        '
        Me.cmdDMR_TX_ContListOK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.cmdDMR_TX_ContListOK_Button.Location = New System.Drawing.Point(471, 259)
        Me.cmdDMR_TX_ContListOK_Button.Name = "cmdDMR_TX_ContListOK_Button"
        Me.cmdDMR_TX_ContListOK_Button.Size = New System.Drawing.Size(67, 23)
        Me.cmdDMR_TX_ContListOK_Button.TabIndex = 91
        Me.cmdDMR_TX_ContListOK_Button.Text = "OK"
        '
        'pnlDMR_P1Contact_46
        '
        Me.pnlDMR_P1Contact_46.Controls.Add(Me.lblDMR_P1Contact_46)
        Me.pnlDMR_P1Contact_46.Controls.Add(Me.chkDMR_P1Contact_46)
        Me.pnlDMR_P1Contact_46.Location = New System.Drawing.Point(451, 143)
        Me.pnlDMR_P1Contact_46.Name = "pnlDMR_P1Contact_46"
        Me.pnlDMR_P1Contact_46.Size = New System.Drawing.Size(94, 19)
        Me.pnlDMR_P1Contact_46.TabIndex = 86
        '
        'lblDMR_P1Contact_46
        '
        Me.lblDMR_P1Contact_46.AutoSize = True
        Me.lblDMR_P1Contact_46.Location = New System.Drawing.Point(3, 3)
        Me.lblDMR_P1Contact_46.Margin = New System.Windows.Forms.Padding(3, 4, 3, 0)
        Me.lblDMR_P1Contact_46.Name = "lblDMR_P1Contact_46"
        Me.lblDMR_P1Contact_46.Size = New System.Drawing.Size(15, 13)
        Me.lblDMR_P1Contact_46.TabIndex = 9
        Me.lblDMR_P1Contact_46.Text = "G"
        '
        'chkDMR_P1Contact_46
        '
        Me.chkDMR_P1Contact_46.AutoSize = True
        Me.chkDMR_P1Contact_46.Location = New System.Drawing.Point(24, 2)
        Me.chkDMR_P1Contact_46.Name = "chkDMR_P1Contact_46"
        Me.chkDMR_P1Contact_46.Size = New System.Drawing.Size(63, 17)
        Me.chkDMR_P1Contact_46.TabIndex = 10
        Me.chkDMR_P1Contact_46.Text = "Cont 12"
        Me.chkDMR_P1Contact_46.UseVisualStyleBackColor = True
        '
        'pnlDMR_P1Contact_47
        '
        Me.pnlDMR_P1Contact_47.Controls.Add(Me.lblDMR_P1Contact_47)
        Me.pnlDMR_P1Contact_47.Controls.Add(Me.chkDMR_P1Contact_47)
        Me.pnlDMR_P1Contact_47.Location = New System.Drawing.Point(451, 171)
        Me.pnlDMR_P1Contact_47.Name = "pnlDMR_P1Contact_47"
        Me.pnlDMR_P1Contact_47.Size = New System.Drawing.Size(94, 19)
        Me.pnlDMR_P1Contact_47.TabIndex = 76
        '
        'lblDMR_P1Contact_47
        '
        Me.lblDMR_P1Contact_47.AutoSize = True
        Me.lblDMR_P1Contact_47.Location = New System.Drawing.Point(3, 3)
        Me.lblDMR_P1Contact_47.Margin = New System.Windows.Forms.Padding(3, 4, 3, 0)
        Me.lblDMR_P1Contact_47.Name = "lblDMR_P1Contact_47"
        Me.lblDMR_P1Contact_47.Size = New System.Drawing.Size(15, 13)
        Me.lblDMR_P1Contact_47.TabIndex = 9
        Me.lblDMR_P1Contact_47.Text = "G"
        '
        'chkDMR_P1Contact_47
        '
        Me.chkDMR_P1Contact_47.AutoSize = True
        Me.chkDMR_P1Contact_47.Location = New System.Drawing.Point(24, 2)
        Me.chkDMR_P1Contact_47.Name = "chkDMR_P1Contact_47"
        Me.chkDMR_P1Contact_47.Size = New System.Drawing.Size(63, 17)
        Me.chkDMR_P1Contact_47.TabIndex = 10
        Me.chkDMR_P1Contact_47.Text = "Cont 12"
        Me.chkDMR_P1Contact_47.UseVisualStyleBackColor = True
        '
        'pnlDMR_P1Contact_44
        '
        Me.pnlDMR_P1Contact_44.Controls.Add(Me.lblDMR_P1Contact_44)
        Me.pnlDMR_P1Contact_44.Controls.Add(Me.chkDMR_P1Contact_44)
        Me.pnlDMR_P1Contact_44.Location = New System.Drawing.Point(451, 87)
        Me.pnlDMR_P1Contact_44.Name = "pnlDMR_P1Contact_44"
        Me.pnlDMR_P1Contact_44.Size = New System.Drawing.Size(94, 19)
        Me.pnlDMR_P1Contact_44.TabIndex = 88
        '
        'lblDMR_P1Contact_44
        '
        Me.lblDMR_P1Contact_44.AutoSize = True
        Me.lblDMR_P1Contact_44.Location = New System.Drawing.Point(3, 3)
        Me.lblDMR_P1Contact_44.Margin = New System.Windows.Forms.Padding(3, 4, 3, 0)
        Me.lblDMR_P1Contact_44.Name = "lblDMR_P1Contact_44"
        Me.lblDMR_P1Contact_44.Size = New System.Drawing.Size(15, 13)
        Me.lblDMR_P1Contact_44.TabIndex = 9
        Me.lblDMR_P1Contact_44.Text = "G"
        '
        'chkDMR_P1Contact_44
        '
        Me.chkDMR_P1Contact_44.AutoSize = True
        Me.chkDMR_P1Contact_44.Location = New System.Drawing.Point(24, 2)
        Me.chkDMR_P1Contact_44.Name = "chkDMR_P1Contact_44"
        Me.chkDMR_P1Contact_44.Size = New System.Drawing.Size(63, 17)
        Me.chkDMR_P1Contact_44.TabIndex = 10
        Me.chkDMR_P1Contact_44.Text = "Cont 12"
        Me.chkDMR_P1Contact_44.UseVisualStyleBackColor = True
        '
        'pnlDMR_P1Contact_45
        '
        Me.pnlDMR_P1Contact_45.Controls.Add(Me.lblDMR_P1Contact_45)
        Me.pnlDMR_P1Contact_45.Controls.Add(Me.chkDMR_P1Contact_45)
        Me.pnlDMR_P1Contact_45.Location = New System.Drawing.Point(451, 115)
        Me.pnlDMR_P1Contact_45.Name = "pnlDMR_P1Contact_45"
        Me.pnlDMR_P1Contact_45.Size = New System.Drawing.Size(94, 19)
        Me.pnlDMR_P1Contact_45.TabIndex = 85
        '
        'lblDMR_P1Contact_45
        '
        Me.lblDMR_P1Contact_45.AutoSize = True
        Me.lblDMR_P1Contact_45.Location = New System.Drawing.Point(3, 3)
        Me.lblDMR_P1Contact_45.Margin = New System.Windows.Forms.Padding(3, 4, 3, 0)
        Me.lblDMR_P1Contact_45.Name = "lblDMR_P1Contact_45"
        Me.lblDMR_P1Contact_45.Size = New System.Drawing.Size(15, 13)
        Me.lblDMR_P1Contact_45.TabIndex = 9
        Me.lblDMR_P1Contact_45.Text = "G"
        '
        'chkDMR_P1Contact_45
        '
        Me.chkDMR_P1Contact_45.AutoSize = True
        Me.chkDMR_P1Contact_45.Location = New System.Drawing.Point(24, 2)
        Me.chkDMR_P1Contact_45.Name = "chkDMR_P1Contact_45"
        Me.chkDMR_P1Contact_45.Size = New System.Drawing.Size(63, 17)
        Me.chkDMR_P1Contact_45.TabIndex = 10
        Me.chkDMR_P1Contact_45.Text = "Cont 12"
        Me.chkDMR_P1Contact_45.UseVisualStyleBackColor = True
        '
        'pnlDMR_P1Contact_42
        '
        Me.pnlDMR_P1Contact_42.Controls.Add(Me.lblDMR_P1Contact_42)
        Me.pnlDMR_P1Contact_42.Controls.Add(Me.chkDMR_P1Contact_42)
        Me.pnlDMR_P1Contact_42.Location = New System.Drawing.Point(451, 31)
        Me.pnlDMR_P1Contact_42.Name = "pnlDMR_P1Contact_42"
        Me.pnlDMR_P1Contact_42.Size = New System.Drawing.Size(94, 19)
        Me.pnlDMR_P1Contact_42.TabIndex = 90
        '
        'lblDMR_P1Contact_42
        '
        Me.lblDMR_P1Contact_42.AutoSize = True
        Me.lblDMR_P1Contact_42.Location = New System.Drawing.Point(3, 3)
        Me.lblDMR_P1Contact_42.Margin = New System.Windows.Forms.Padding(3, 4, 3, 0)
        Me.lblDMR_P1Contact_42.Name = "lblDMR_P1Contact_42"
        Me.lblDMR_P1Contact_42.Size = New System.Drawing.Size(15, 13)
        Me.lblDMR_P1Contact_42.TabIndex = 9
        Me.lblDMR_P1Contact_42.Text = "G"
        '
        'chkDMR_P1Contact_42
        '
        Me.chkDMR_P1Contact_42.AutoSize = True
        Me.chkDMR_P1Contact_42.Location = New System.Drawing.Point(24, 2)
        Me.chkDMR_P1Contact_42.Name = "chkDMR_P1Contact_42"
        Me.chkDMR_P1Contact_42.Size = New System.Drawing.Size(63, 17)
        Me.chkDMR_P1Contact_42.TabIndex = 10
        Me.chkDMR_P1Contact_42.Text = "Cont 12"
        Me.chkDMR_P1Contact_42.UseVisualStyleBackColor = True
        '
        'pnlDMR_P1Contact_43
        '
        Me.pnlDMR_P1Contact_43.Controls.Add(Me.lblDMR_P1Contact_43)
        Me.pnlDMR_P1Contact_43.Controls.Add(Me.chkDMR_P1Contact_43)
        Me.pnlDMR_P1Contact_43.Location = New System.Drawing.Point(451, 59)
        Me.pnlDMR_P1Contact_43.Name = "pnlDMR_P1Contact_43"
        Me.pnlDMR_P1Contact_43.Size = New System.Drawing.Size(94, 19)
        Me.pnlDMR_P1Contact_43.TabIndex = 87
        '
        'lblDMR_P1Contact_43
        '
        Me.lblDMR_P1Contact_43.AutoSize = True
        Me.lblDMR_P1Contact_43.Location = New System.Drawing.Point(3, 3)
        Me.lblDMR_P1Contact_43.Margin = New System.Windows.Forms.Padding(3, 4, 3, 0)
        Me.lblDMR_P1Contact_43.Name = "lblDMR_P1Contact_43"
        Me.lblDMR_P1Contact_43.Size = New System.Drawing.Size(15, 13)
        Me.lblDMR_P1Contact_43.TabIndex = 9
        Me.lblDMR_P1Contact_43.Text = "G"
        '
        'chkDMR_P1Contact_43
        '
        Me.chkDMR_P1Contact_43.AutoSize = True
        Me.chkDMR_P1Contact_43.Location = New System.Drawing.Point(24, 2)
        Me.chkDMR_P1Contact_43.Name = "chkDMR_P1Contact_43"
        Me.chkDMR_P1Contact_43.Size = New System.Drawing.Size(63, 17)
        Me.chkDMR_P1Contact_43.TabIndex = 10
        Me.chkDMR_P1Contact_43.Text = "Cont 12"
        Me.chkDMR_P1Contact_43.UseVisualStyleBackColor = True
        '
        'pnlDMR_P1Contact_29
        '
        Me.pnlDMR_P1Contact_29.Controls.Add(Me.chkDMR_P1Contact_29)
        Me.pnlDMR_P1Contact_29.Controls.Add(Me.lblDMR_P1Contact_29)
        Me.pnlDMR_P1Contact_29.Location = New System.Drawing.Point(227, 227)
        Me.pnlDMR_P1Contact_29.Name = "pnlDMR_P1Contact_29"
        Me.pnlDMR_P1Contact_29.Size = New System.Drawing.Size(94, 19)
        Me.pnlDMR_P1Contact_29.TabIndex = 69
        '
        'chkDMR_P1Contact_29
        '
        Me.chkDMR_P1Contact_29.AutoSize = True
        Me.chkDMR_P1Contact_29.Location = New System.Drawing.Point(24, 2)
        Me.chkDMR_P1Contact_29.Name = "chkDMR_P1Contact_29"
        Me.chkDMR_P1Contact_29.Size = New System.Drawing.Size(63, 17)
        Me.chkDMR_P1Contact_29.TabIndex = 10
        Me.chkDMR_P1Contact_29.Text = "Cont 12"
        Me.chkDMR_P1Contact_29.UseVisualStyleBackColor = True
        '
        'lblDMR_P1Contact_29
        '
        Me.lblDMR_P1Contact_29.AutoSize = True
        Me.lblDMR_P1Contact_29.Location = New System.Drawing.Point(3, 3)
        Me.lblDMR_P1Contact_29.Margin = New System.Windows.Forms.Padding(3, 4, 3, 0)
        Me.lblDMR_P1Contact_29.Name = "lblDMR_P1Contact_29"
        Me.lblDMR_P1Contact_29.Size = New System.Drawing.Size(15, 13)
        Me.lblDMR_P1Contact_29.TabIndex = 9
        Me.lblDMR_P1Contact_29.Text = "G"
        '
        'pnlDMR_P1Contact_41
        '
        Me.pnlDMR_P1Contact_41.Controls.Add(Me.lblDMR_P1Contact_41)
        Me.pnlDMR_P1Contact_41.Controls.Add(Me.chkDMR_P1Contact_41)
        Me.pnlDMR_P1Contact_41.Location = New System.Drawing.Point(451, 3)
        Me.pnlDMR_P1Contact_41.Name = "pnlDMR_P1Contact_41"
        Me.pnlDMR_P1Contact_41.Size = New System.Drawing.Size(94, 19)
        Me.pnlDMR_P1Contact_41.TabIndex = 89
        '
        'lblDMR_P1Contact_41
        '
        Me.lblDMR_P1Contact_41.AutoSize = True
        Me.lblDMR_P1Contact_41.Location = New System.Drawing.Point(3, 3)
        Me.lblDMR_P1Contact_41.Margin = New System.Windows.Forms.Padding(3, 4, 3, 0)
        Me.lblDMR_P1Contact_41.Name = "lblDMR_P1Contact_41"
        Me.lblDMR_P1Contact_41.Size = New System.Drawing.Size(15, 13)
        Me.lblDMR_P1Contact_41.TabIndex = 9
        Me.lblDMR_P1Contact_41.Text = "G"
        '
        'chkDMR_P1Contact_41
        '
        Me.chkDMR_P1Contact_41.AutoSize = True
        Me.chkDMR_P1Contact_41.Location = New System.Drawing.Point(24, 2)
        Me.chkDMR_P1Contact_41.Name = "chkDMR_P1Contact_41"
        Me.chkDMR_P1Contact_41.Size = New System.Drawing.Size(63, 17)
        Me.chkDMR_P1Contact_41.TabIndex = 10
        Me.chkDMR_P1Contact_41.Text = "Cont 12"
        Me.chkDMR_P1Contact_41.UseVisualStyleBackColor = True
        '
        'pnlDMR_P1Contact_24
        '
        Me.pnlDMR_P1Contact_24.Controls.Add(Me.chkDMR_P1Contact_24)
        Me.pnlDMR_P1Contact_24.Controls.Add(Me.lblDMR_P1Contact_24)
        Me.pnlDMR_P1Contact_24.Location = New System.Drawing.Point(227, 87)
        Me.pnlDMR_P1Contact_24.Name = "pnlDMR_P1Contact_24"
        Me.pnlDMR_P1Contact_24.Size = New System.Drawing.Size(94, 19)
        Me.pnlDMR_P1Contact_24.TabIndex = 85
        '
        'chkDMR_P1Contact_24
        '
        Me.chkDMR_P1Contact_24.AutoSize = True
        Me.chkDMR_P1Contact_24.Location = New System.Drawing.Point(24, 2)
        Me.chkDMR_P1Contact_24.Name = "chkDMR_P1Contact_24"
        Me.chkDMR_P1Contact_24.Size = New System.Drawing.Size(63, 17)
        Me.chkDMR_P1Contact_24.TabIndex = 10
        Me.chkDMR_P1Contact_24.Text = "Cont 12"
        Me.chkDMR_P1Contact_24.UseVisualStyleBackColor = True
        '
        'lblDMR_P1Contact_24
        '
        Me.lblDMR_P1Contact_24.AutoSize = True
        Me.lblDMR_P1Contact_24.Location = New System.Drawing.Point(3, 3)
        Me.lblDMR_P1Contact_24.Margin = New System.Windows.Forms.Padding(3, 4, 3, 0)
        Me.lblDMR_P1Contact_24.Name = "lblDMR_P1Contact_24"
        Me.lblDMR_P1Contact_24.Size = New System.Drawing.Size(15, 13)
        Me.lblDMR_P1Contact_24.TabIndex = 9
        Me.lblDMR_P1Contact_24.Text = "G"
        '
        'pnlDMR_P1Contact_40
        '
        Me.pnlDMR_P1Contact_40.Controls.Add(Me.lblDMR_P1Contact_40)
        Me.pnlDMR_P1Contact_40.Controls.Add(Me.chkDMR_P1Contact_40)
        Me.pnlDMR_P1Contact_40.Location = New System.Drawing.Point(339, 255)
        Me.pnlDMR_P1Contact_40.Name = "pnlDMR_P1Contact_40"
        Me.pnlDMR_P1Contact_40.Size = New System.Drawing.Size(94, 19)
        Me.pnlDMR_P1Contact_40.TabIndex = 84
        '
        'lblDMR_P1Contact_40
        '
        Me.lblDMR_P1Contact_40.AutoSize = True
        Me.lblDMR_P1Contact_40.Location = New System.Drawing.Point(3, 3)
        Me.lblDMR_P1Contact_40.Margin = New System.Windows.Forms.Padding(3, 4, 3, 0)
        Me.lblDMR_P1Contact_40.Name = "lblDMR_P1Contact_40"
        Me.lblDMR_P1Contact_40.Size = New System.Drawing.Size(15, 13)
        Me.lblDMR_P1Contact_40.TabIndex = 9
        Me.lblDMR_P1Contact_40.Text = "G"
        '
        'chkDMR_P1Contact_40
        '
        Me.chkDMR_P1Contact_40.AutoSize = True
        Me.chkDMR_P1Contact_40.Location = New System.Drawing.Point(24, 2)
        Me.chkDMR_P1Contact_40.Name = "chkDMR_P1Contact_40"
        Me.chkDMR_P1Contact_40.Size = New System.Drawing.Size(63, 17)
        Me.chkDMR_P1Contact_40.TabIndex = 10
        Me.chkDMR_P1Contact_40.Text = "Cont 12"
        Me.chkDMR_P1Contact_40.UseVisualStyleBackColor = True
        '
        'pnlDMR_P1Contact_28
        '
        Me.pnlDMR_P1Contact_28.Controls.Add(Me.chkDMR_P1Contact_28)
        Me.pnlDMR_P1Contact_28.Controls.Add(Me.lblDMR_P1Contact_28)
        Me.pnlDMR_P1Contact_28.Location = New System.Drawing.Point(227, 199)
        Me.pnlDMR_P1Contact_28.Name = "pnlDMR_P1Contact_28"
        Me.pnlDMR_P1Contact_28.Size = New System.Drawing.Size(94, 19)
        Me.pnlDMR_P1Contact_28.TabIndex = 81
        '
        'chkDMR_P1Contact_28
        '
        Me.chkDMR_P1Contact_28.AutoSize = True
        Me.chkDMR_P1Contact_28.Location = New System.Drawing.Point(24, 2)
        Me.chkDMR_P1Contact_28.Name = "chkDMR_P1Contact_28"
        Me.chkDMR_P1Contact_28.Size = New System.Drawing.Size(63, 17)
        Me.chkDMR_P1Contact_28.TabIndex = 10
        Me.chkDMR_P1Contact_28.Text = "Cont 12"
        Me.chkDMR_P1Contact_28.UseVisualStyleBackColor = True
        '
        'lblDMR_P1Contact_28
        '
        Me.lblDMR_P1Contact_28.AutoSize = True
        Me.lblDMR_P1Contact_28.Location = New System.Drawing.Point(3, 3)
        Me.lblDMR_P1Contact_28.Margin = New System.Windows.Forms.Padding(3, 4, 3, 0)
        Me.lblDMR_P1Contact_28.Name = "lblDMR_P1Contact_28"
        Me.lblDMR_P1Contact_28.Size = New System.Drawing.Size(15, 13)
        Me.lblDMR_P1Contact_28.TabIndex = 9
        Me.lblDMR_P1Contact_28.Text = "G"
        '
        'pnlDMR_P1Contact_39
        '
        Me.pnlDMR_P1Contact_39.Controls.Add(Me.lblDMR_P1Contact_39)
        Me.pnlDMR_P1Contact_39.Controls.Add(Me.chkDMR_P1Contact_39)
        Me.pnlDMR_P1Contact_39.Location = New System.Drawing.Point(339, 227)
        Me.pnlDMR_P1Contact_39.Name = "pnlDMR_P1Contact_39"
        Me.pnlDMR_P1Contact_39.Size = New System.Drawing.Size(94, 19)
        Me.pnlDMR_P1Contact_39.TabIndex = 83
        '
        'lblDMR_P1Contact_39
        '
        Me.lblDMR_P1Contact_39.AutoSize = True
        Me.lblDMR_P1Contact_39.Location = New System.Drawing.Point(3, 3)
        Me.lblDMR_P1Contact_39.Margin = New System.Windows.Forms.Padding(3, 4, 3, 0)
        Me.lblDMR_P1Contact_39.Name = "lblDMR_P1Contact_39"
        Me.lblDMR_P1Contact_39.Size = New System.Drawing.Size(15, 13)
        Me.lblDMR_P1Contact_39.TabIndex = 9
        Me.lblDMR_P1Contact_39.Text = "G"
        '
        'chkDMR_P1Contact_39
        '
        Me.chkDMR_P1Contact_39.AutoSize = True
        Me.chkDMR_P1Contact_39.Location = New System.Drawing.Point(24, 2)
        Me.chkDMR_P1Contact_39.Name = "chkDMR_P1Contact_39"
        Me.chkDMR_P1Contact_39.Size = New System.Drawing.Size(63, 17)
        Me.chkDMR_P1Contact_39.TabIndex = 10
        Me.chkDMR_P1Contact_39.Text = "Cont 12"
        Me.chkDMR_P1Contact_39.UseVisualStyleBackColor = True
        '
        'pnlDMR_P1Contact_18
        '
        Me.pnlDMR_P1Contact_18.Controls.Add(Me.chkDMR_P1Contact_18)
        Me.pnlDMR_P1Contact_18.Controls.Add(Me.lblDMR_P1Contact_18)
        Me.pnlDMR_P1Contact_18.Location = New System.Drawing.Point(115, 199)
        Me.pnlDMR_P1Contact_18.Name = "pnlDMR_P1Contact_18"
        Me.pnlDMR_P1Contact_18.Size = New System.Drawing.Size(94, 19)
        Me.pnlDMR_P1Contact_18.TabIndex = 81
        '
        'chkDMR_P1Contact_18
        '
        Me.chkDMR_P1Contact_18.AutoSize = True
        Me.chkDMR_P1Contact_18.Location = New System.Drawing.Point(24, 2)
        Me.chkDMR_P1Contact_18.Name = "chkDMR_P1Contact_18"
        Me.chkDMR_P1Contact_18.Size = New System.Drawing.Size(63, 17)
        Me.chkDMR_P1Contact_18.TabIndex = 10
        Me.chkDMR_P1Contact_18.Text = "Cont 12"
        Me.chkDMR_P1Contact_18.UseVisualStyleBackColor = True
        '
        'lblDMR_P1Contact_18
        '
        Me.lblDMR_P1Contact_18.AutoSize = True
        Me.lblDMR_P1Contact_18.Location = New System.Drawing.Point(3, 3)
        Me.lblDMR_P1Contact_18.Margin = New System.Windows.Forms.Padding(3, 4, 3, 0)
        Me.lblDMR_P1Contact_18.Name = "lblDMR_P1Contact_18"
        Me.lblDMR_P1Contact_18.Size = New System.Drawing.Size(15, 13)
        Me.lblDMR_P1Contact_18.TabIndex = 9
        Me.lblDMR_P1Contact_18.Text = "G"
        '
        'pnlDMR_P1Contact_38
        '
        Me.pnlDMR_P1Contact_38.Controls.Add(Me.lblDMR_P1Contact_38)
        Me.pnlDMR_P1Contact_38.Controls.Add(Me.chkDMR_P1Contact_38)
        Me.pnlDMR_P1Contact_38.Location = New System.Drawing.Point(339, 199)
        Me.pnlDMR_P1Contact_38.Name = "pnlDMR_P1Contact_38"
        Me.pnlDMR_P1Contact_38.Size = New System.Drawing.Size(94, 19)
        Me.pnlDMR_P1Contact_38.TabIndex = 82
        '
        'lblDMR_P1Contact_38
        '
        Me.lblDMR_P1Contact_38.AutoSize = True
        Me.lblDMR_P1Contact_38.Location = New System.Drawing.Point(3, 3)
        Me.lblDMR_P1Contact_38.Margin = New System.Windows.Forms.Padding(3, 4, 3, 0)
        Me.lblDMR_P1Contact_38.Name = "lblDMR_P1Contact_38"
        Me.lblDMR_P1Contact_38.Size = New System.Drawing.Size(15, 13)
        Me.lblDMR_P1Contact_38.TabIndex = 9
        Me.lblDMR_P1Contact_38.Text = "G"
        '
        'chkDMR_P1Contact_38
        '
        Me.chkDMR_P1Contact_38.AutoSize = True
        Me.chkDMR_P1Contact_38.Location = New System.Drawing.Point(24, 2)
        Me.chkDMR_P1Contact_38.Name = "chkDMR_P1Contact_38"
        Me.chkDMR_P1Contact_38.Size = New System.Drawing.Size(63, 17)
        Me.chkDMR_P1Contact_38.TabIndex = 10
        Me.chkDMR_P1Contact_38.Text = "Cont 12"
        Me.chkDMR_P1Contact_38.UseVisualStyleBackColor = True
        '
        'pnlDMR_P1Contact_30
        '
        Me.pnlDMR_P1Contact_30.Controls.Add(Me.chkDMR_P1Contact_30)
        Me.pnlDMR_P1Contact_30.Controls.Add(Me.lblDMR_P1Contact_30)
        Me.pnlDMR_P1Contact_30.Location = New System.Drawing.Point(227, 255)
        Me.pnlDMR_P1Contact_30.Name = "pnlDMR_P1Contact_30"
        Me.pnlDMR_P1Contact_30.Size = New System.Drawing.Size(94, 19)
        Me.pnlDMR_P1Contact_30.TabIndex = 74
        '
        'chkDMR_P1Contact_30
        '
        Me.chkDMR_P1Contact_30.AutoSize = True
        Me.chkDMR_P1Contact_30.Location = New System.Drawing.Point(24, 2)
        Me.chkDMR_P1Contact_30.Name = "chkDMR_P1Contact_30"
        Me.chkDMR_P1Contact_30.Size = New System.Drawing.Size(63, 17)
        Me.chkDMR_P1Contact_30.TabIndex = 10
        Me.chkDMR_P1Contact_30.Text = "Cont 12"
        Me.chkDMR_P1Contact_30.UseVisualStyleBackColor = True
        '
        'lblDMR_P1Contact_30
        '
        Me.lblDMR_P1Contact_30.AutoSize = True
        Me.lblDMR_P1Contact_30.Location = New System.Drawing.Point(3, 3)
        Me.lblDMR_P1Contact_30.Margin = New System.Windows.Forms.Padding(3, 4, 3, 0)
        Me.lblDMR_P1Contact_30.Name = "lblDMR_P1Contact_30"
        Me.lblDMR_P1Contact_30.Size = New System.Drawing.Size(15, 13)
        Me.lblDMR_P1Contact_30.TabIndex = 9
        Me.lblDMR_P1Contact_30.Text = "G"
        '
        'pnlDMR_P1Contact_37
        '
        Me.pnlDMR_P1Contact_37.Controls.Add(Me.lblDMR_P1Contact_37)
        Me.pnlDMR_P1Contact_37.Controls.Add(Me.chkDMR_P1Contact_37)
        Me.pnlDMR_P1Contact_37.Location = New System.Drawing.Point(339, 171)
        Me.pnlDMR_P1Contact_37.Name = "pnlDMR_P1Contact_37"
        Me.pnlDMR_P1Contact_37.Size = New System.Drawing.Size(94, 19)
        Me.pnlDMR_P1Contact_37.TabIndex = 81
        '
        'lblDMR_P1Contact_37
        '
        Me.lblDMR_P1Contact_37.AutoSize = True
        Me.lblDMR_P1Contact_37.Location = New System.Drawing.Point(3, 3)
        Me.lblDMR_P1Contact_37.Margin = New System.Windows.Forms.Padding(3, 4, 3, 0)
        Me.lblDMR_P1Contact_37.Name = "lblDMR_P1Contact_37"
        Me.lblDMR_P1Contact_37.Size = New System.Drawing.Size(15, 13)
        Me.lblDMR_P1Contact_37.TabIndex = 9
        Me.lblDMR_P1Contact_37.Text = "G"
        '
        'chkDMR_P1Contact_37
        '
        Me.chkDMR_P1Contact_37.AutoSize = True
        Me.chkDMR_P1Contact_37.Location = New System.Drawing.Point(24, 2)
        Me.chkDMR_P1Contact_37.Name = "chkDMR_P1Contact_37"
        Me.chkDMR_P1Contact_37.Size = New System.Drawing.Size(63, 17)
        Me.chkDMR_P1Contact_37.TabIndex = 10
        Me.chkDMR_P1Contact_37.Text = "Cont 12"
        Me.chkDMR_P1Contact_37.UseVisualStyleBackColor = True
        '
        'pnlDMR_P1Contact_27
        '
        Me.pnlDMR_P1Contact_27.Controls.Add(Me.chkDMR_P1Contact_27)
        Me.pnlDMR_P1Contact_27.Controls.Add(Me.lblDMR_P1Contact_27)
        Me.pnlDMR_P1Contact_27.Location = New System.Drawing.Point(227, 171)
        Me.pnlDMR_P1Contact_27.Name = "pnlDMR_P1Contact_27"
        Me.pnlDMR_P1Contact_27.Size = New System.Drawing.Size(94, 19)
        Me.pnlDMR_P1Contact_27.TabIndex = 80
        '
        'chkDMR_P1Contact_27
        '
        Me.chkDMR_P1Contact_27.AutoSize = True
        Me.chkDMR_P1Contact_27.Location = New System.Drawing.Point(24, 2)
        Me.chkDMR_P1Contact_27.Name = "chkDMR_P1Contact_27"
        Me.chkDMR_P1Contact_27.Size = New System.Drawing.Size(63, 17)
        Me.chkDMR_P1Contact_27.TabIndex = 10
        Me.chkDMR_P1Contact_27.Text = "Cont 12"
        Me.chkDMR_P1Contact_27.UseVisualStyleBackColor = True
        '
        'lblDMR_P1Contact_27
        '
        Me.lblDMR_P1Contact_27.AutoSize = True
        Me.lblDMR_P1Contact_27.Location = New System.Drawing.Point(3, 5)
        Me.lblDMR_P1Contact_27.Margin = New System.Windows.Forms.Padding(3, 4, 3, 0)
        Me.lblDMR_P1Contact_27.Name = "lblDMR_P1Contact_27"
        Me.lblDMR_P1Contact_27.Size = New System.Drawing.Size(15, 13)
        Me.lblDMR_P1Contact_27.TabIndex = 9
        Me.lblDMR_P1Contact_27.Text = "G"
        '
        'pnlDMR_P1Contact_36
        '
        Me.pnlDMR_P1Contact_36.Controls.Add(Me.lblDMR_P1Contact_36)
        Me.pnlDMR_P1Contact_36.Controls.Add(Me.chkDMR_P1Contact_36)
        Me.pnlDMR_P1Contact_36.Location = New System.Drawing.Point(339, 143)
        Me.pnlDMR_P1Contact_36.Name = "pnlDMR_P1Contact_36"
        Me.pnlDMR_P1Contact_36.Size = New System.Drawing.Size(94, 19)
        Me.pnlDMR_P1Contact_36.TabIndex = 80
        '
        'lblDMR_P1Contact_36
        '
        Me.lblDMR_P1Contact_36.AutoSize = True
        Me.lblDMR_P1Contact_36.Location = New System.Drawing.Point(3, 3)
        Me.lblDMR_P1Contact_36.Margin = New System.Windows.Forms.Padding(3, 4, 3, 0)
        Me.lblDMR_P1Contact_36.Name = "lblDMR_P1Contact_36"
        Me.lblDMR_P1Contact_36.Size = New System.Drawing.Size(15, 13)
        Me.lblDMR_P1Contact_36.TabIndex = 9
        Me.lblDMR_P1Contact_36.Text = "G"
        '
        'chkDMR_P1Contact_36
        '
        Me.chkDMR_P1Contact_36.AutoSize = True
        Me.chkDMR_P1Contact_36.Location = New System.Drawing.Point(24, 2)
        Me.chkDMR_P1Contact_36.Name = "chkDMR_P1Contact_36"
        Me.chkDMR_P1Contact_36.Size = New System.Drawing.Size(63, 17)
        Me.chkDMR_P1Contact_36.TabIndex = 10
        Me.chkDMR_P1Contact_36.Text = "Cont 12"
        Me.chkDMR_P1Contact_36.UseVisualStyleBackColor = True
        '
        'pnlDMR_P1Contact_16
        '
        Me.pnlDMR_P1Contact_16.Controls.Add(Me.chkDMR_P1Contact_16)
        Me.pnlDMR_P1Contact_16.Controls.Add(Me.lblDMR_P1Contact_16)
        Me.pnlDMR_P1Contact_16.Location = New System.Drawing.Point(115, 143)
        Me.pnlDMR_P1Contact_16.Name = "pnlDMR_P1Contact_16"
        Me.pnlDMR_P1Contact_16.Size = New System.Drawing.Size(94, 19)
        Me.pnlDMR_P1Contact_16.TabIndex = 82
        '
        'chkDMR_P1Contact_16
        '
        Me.chkDMR_P1Contact_16.AutoSize = True
        Me.chkDMR_P1Contact_16.Location = New System.Drawing.Point(24, 2)
        Me.chkDMR_P1Contact_16.Name = "chkDMR_P1Contact_16"
        Me.chkDMR_P1Contact_16.Size = New System.Drawing.Size(63, 17)
        Me.chkDMR_P1Contact_16.TabIndex = 10
        Me.chkDMR_P1Contact_16.Text = "Cont 12"
        Me.chkDMR_P1Contact_16.UseVisualStyleBackColor = True
        '
        'lblDMR_P1Contact_16
        '
        Me.lblDMR_P1Contact_16.AutoSize = True
        Me.lblDMR_P1Contact_16.Location = New System.Drawing.Point(3, 3)
        Me.lblDMR_P1Contact_16.Margin = New System.Windows.Forms.Padding(3, 4, 3, 0)
        Me.lblDMR_P1Contact_16.Name = "lblDMR_P1Contact_16"
        Me.lblDMR_P1Contact_16.Size = New System.Drawing.Size(15, 13)
        Me.lblDMR_P1Contact_16.TabIndex = 9
        Me.lblDMR_P1Contact_16.Text = "G"
        '
        'pnlDMR_P1Contact_35
        '
        Me.pnlDMR_P1Contact_35.Controls.Add(Me.lblDMR_P1Contact_35)
        Me.pnlDMR_P1Contact_35.Controls.Add(Me.chkDMR_P1Contact_35)
        Me.pnlDMR_P1Contact_35.Location = New System.Drawing.Point(339, 115)
        Me.pnlDMR_P1Contact_35.Name = "pnlDMR_P1Contact_35"
        Me.pnlDMR_P1Contact_35.Size = New System.Drawing.Size(94, 19)
        Me.pnlDMR_P1Contact_35.TabIndex = 79
        '
        'lblDMR_P1Contact_35
        '
        Me.lblDMR_P1Contact_35.AutoSize = True
        Me.lblDMR_P1Contact_35.Location = New System.Drawing.Point(3, 3)
        Me.lblDMR_P1Contact_35.Margin = New System.Windows.Forms.Padding(3, 4, 3, 0)
        Me.lblDMR_P1Contact_35.Name = "lblDMR_P1Contact_35"
        Me.lblDMR_P1Contact_35.Size = New System.Drawing.Size(15, 13)
        Me.lblDMR_P1Contact_35.TabIndex = 9
        Me.lblDMR_P1Contact_35.Text = "G"
        '
        'chkDMR_P1Contact_35
        '
        Me.chkDMR_P1Contact_35.AutoSize = True
        Me.chkDMR_P1Contact_35.Location = New System.Drawing.Point(24, 2)
        Me.chkDMR_P1Contact_35.Name = "chkDMR_P1Contact_35"
        Me.chkDMR_P1Contact_35.Size = New System.Drawing.Size(63, 17)
        Me.chkDMR_P1Contact_35.TabIndex = 10
        Me.chkDMR_P1Contact_35.Text = "Cont 12"
        Me.chkDMR_P1Contact_35.UseVisualStyleBackColor = True
        '
        'pnlDMR_P1Contact_33
        '
        Me.pnlDMR_P1Contact_33.Controls.Add(Me.lblDMR_P1Contact_33)
        Me.pnlDMR_P1Contact_33.Controls.Add(Me.chkDMR_P1Contact_33)
        Me.pnlDMR_P1Contact_33.Location = New System.Drawing.Point(339, 59)
        Me.pnlDMR_P1Contact_33.Name = "pnlDMR_P1Contact_33"
        Me.pnlDMR_P1Contact_33.Size = New System.Drawing.Size(94, 19)
        Me.pnlDMR_P1Contact_33.TabIndex = 80
        '
        'lblDMR_P1Contact_33
        '
        Me.lblDMR_P1Contact_33.AutoSize = True
        Me.lblDMR_P1Contact_33.Location = New System.Drawing.Point(3, 3)
        Me.lblDMR_P1Contact_33.Margin = New System.Windows.Forms.Padding(3, 4, 3, 0)
        Me.lblDMR_P1Contact_33.Name = "lblDMR_P1Contact_33"
        Me.lblDMR_P1Contact_33.Size = New System.Drawing.Size(15, 13)
        Me.lblDMR_P1Contact_33.TabIndex = 9
        Me.lblDMR_P1Contact_33.Text = "G"
        '
        'chkDMR_P1Contact_33
        '
        Me.chkDMR_P1Contact_33.AutoSize = True
        Me.chkDMR_P1Contact_33.Location = New System.Drawing.Point(24, 2)
        Me.chkDMR_P1Contact_33.Name = "chkDMR_P1Contact_33"
        Me.chkDMR_P1Contact_33.Size = New System.Drawing.Size(63, 17)
        Me.chkDMR_P1Contact_33.TabIndex = 10
        Me.chkDMR_P1Contact_33.Text = "Cont 12"
        Me.chkDMR_P1Contact_33.UseVisualStyleBackColor = True
        '
        'pnlDMR_P1Contact_34
        '
        Me.pnlDMR_P1Contact_34.Controls.Add(Me.lblDMR_P1Contact_34)
        Me.pnlDMR_P1Contact_34.Controls.Add(Me.chkDMR_P1Contact_34)
        Me.pnlDMR_P1Contact_34.Location = New System.Drawing.Point(339, 87)
        Me.pnlDMR_P1Contact_34.Name = "pnlDMR_P1Contact_34"
        Me.pnlDMR_P1Contact_34.Size = New System.Drawing.Size(94, 19)
        Me.pnlDMR_P1Contact_34.TabIndex = 78
        '
        'lblDMR_P1Contact_34
        '
        Me.lblDMR_P1Contact_34.AutoSize = True
        Me.lblDMR_P1Contact_34.Location = New System.Drawing.Point(3, 3)
        Me.lblDMR_P1Contact_34.Margin = New System.Windows.Forms.Padding(3, 4, 3, 0)
        Me.lblDMR_P1Contact_34.Name = "lblDMR_P1Contact_34"
        Me.lblDMR_P1Contact_34.Size = New System.Drawing.Size(15, 13)
        Me.lblDMR_P1Contact_34.TabIndex = 9
        Me.lblDMR_P1Contact_34.Text = "G"
        '
        'chkDMR_P1Contact_34
        '
        Me.chkDMR_P1Contact_34.AutoSize = True
        Me.chkDMR_P1Contact_34.Location = New System.Drawing.Point(24, 2)
        Me.chkDMR_P1Contact_34.Name = "chkDMR_P1Contact_34"
        Me.chkDMR_P1Contact_34.Size = New System.Drawing.Size(63, 17)
        Me.chkDMR_P1Contact_34.TabIndex = 10
        Me.chkDMR_P1Contact_34.Text = "Cont 12"
        Me.chkDMR_P1Contact_34.UseVisualStyleBackColor = True
        '
        'pnlDMR_P1Contact_26
        '
        Me.pnlDMR_P1Contact_26.Controls.Add(Me.chkDMR_P1Contact_26)
        Me.pnlDMR_P1Contact_26.Controls.Add(Me.lblDMR_P1Contact_26)
        Me.pnlDMR_P1Contact_26.Location = New System.Drawing.Point(227, 143)
        Me.pnlDMR_P1Contact_26.Name = "pnlDMR_P1Contact_26"
        Me.pnlDMR_P1Contact_26.Size = New System.Drawing.Size(94, 19)
        Me.pnlDMR_P1Contact_26.TabIndex = 79
        '
        'chkDMR_P1Contact_26
        '
        Me.chkDMR_P1Contact_26.AutoSize = True
        Me.chkDMR_P1Contact_26.Location = New System.Drawing.Point(24, 2)
        Me.chkDMR_P1Contact_26.Name = "chkDMR_P1Contact_26"
        Me.chkDMR_P1Contact_26.Size = New System.Drawing.Size(63, 17)
        Me.chkDMR_P1Contact_26.TabIndex = 10
        Me.chkDMR_P1Contact_26.Text = "Cont 12"
        Me.chkDMR_P1Contact_26.UseVisualStyleBackColor = True
        '
        'lblDMR_P1Contact_26
        '
        Me.lblDMR_P1Contact_26.AutoSize = True
        Me.lblDMR_P1Contact_26.Location = New System.Drawing.Point(3, 3)
        Me.lblDMR_P1Contact_26.Margin = New System.Windows.Forms.Padding(3, 4, 3, 0)
        Me.lblDMR_P1Contact_26.Name = "lblDMR_P1Contact_26"
        Me.lblDMR_P1Contact_26.Size = New System.Drawing.Size(15, 13)
        Me.lblDMR_P1Contact_26.TabIndex = 9
        Me.lblDMR_P1Contact_26.Text = "G"
        '
        'pnlDMR_P1Contact_23
        '
        Me.pnlDMR_P1Contact_23.Controls.Add(Me.chkDMR_P1Contact_23)
        Me.pnlDMR_P1Contact_23.Controls.Add(Me.lblDMR_P1Contact_23)
        Me.pnlDMR_P1Contact_23.Location = New System.Drawing.Point(227, 59)
        Me.pnlDMR_P1Contact_23.Name = "pnlDMR_P1Contact_23"
        Me.pnlDMR_P1Contact_23.Size = New System.Drawing.Size(94, 19)
        Me.pnlDMR_P1Contact_23.TabIndex = 84
        '
        'chkDMR_P1Contact_23
        '
        Me.chkDMR_P1Contact_23.AutoSize = True
        Me.chkDMR_P1Contact_23.Location = New System.Drawing.Point(24, 2)
        Me.chkDMR_P1Contact_23.Name = "chkDMR_P1Contact_23"
        Me.chkDMR_P1Contact_23.Size = New System.Drawing.Size(63, 17)
        Me.chkDMR_P1Contact_23.TabIndex = 10
        Me.chkDMR_P1Contact_23.Text = "Cont 12"
        Me.chkDMR_P1Contact_23.UseVisualStyleBackColor = True
        '
        'lblDMR_P1Contact_23
        '
        Me.lblDMR_P1Contact_23.AutoSize = True
        Me.lblDMR_P1Contact_23.Location = New System.Drawing.Point(3, 4)
        Me.lblDMR_P1Contact_23.Margin = New System.Windows.Forms.Padding(3, 4, 3, 0)
        Me.lblDMR_P1Contact_23.Name = "lblDMR_P1Contact_23"
        Me.lblDMR_P1Contact_23.Size = New System.Drawing.Size(15, 13)
        Me.lblDMR_P1Contact_23.TabIndex = 9
        Me.lblDMR_P1Contact_23.Text = "G"
        '
        'pnlDMR_P1Contact_32
        '
        Me.pnlDMR_P1Contact_32.Controls.Add(Me.chkDMR_P1Contact_32)
        Me.pnlDMR_P1Contact_32.Controls.Add(Me.lblDMR_P1Contact_32)
        Me.pnlDMR_P1Contact_32.Location = New System.Drawing.Point(339, 31)
        Me.pnlDMR_P1Contact_32.Name = "pnlDMR_P1Contact_32"
        Me.pnlDMR_P1Contact_32.Size = New System.Drawing.Size(94, 19)
        Me.pnlDMR_P1Contact_32.TabIndex = 79
        '
        'chkDMR_P1Contact_32
        '
        Me.chkDMR_P1Contact_32.AutoSize = True
        Me.chkDMR_P1Contact_32.Location = New System.Drawing.Point(24, 2)
        Me.chkDMR_P1Contact_32.Name = "chkDMR_P1Contact_32"
        Me.chkDMR_P1Contact_32.Size = New System.Drawing.Size(63, 17)
        Me.chkDMR_P1Contact_32.TabIndex = 10
        Me.chkDMR_P1Contact_32.Text = "Cont 12"
        Me.chkDMR_P1Contact_32.UseVisualStyleBackColor = True
        '
        'lblDMR_P1Contact_32
        '
        Me.lblDMR_P1Contact_32.AutoSize = True
        Me.lblDMR_P1Contact_32.Location = New System.Drawing.Point(3, 3)
        Me.lblDMR_P1Contact_32.Margin = New System.Windows.Forms.Padding(3, 4, 3, 0)
        Me.lblDMR_P1Contact_32.Name = "lblDMR_P1Contact_32"
        Me.lblDMR_P1Contact_32.Size = New System.Drawing.Size(15, 13)
        Me.lblDMR_P1Contact_32.TabIndex = 9
        Me.lblDMR_P1Contact_32.Text = "G"
        '
        'pnlDMR_P1Contact_17
        '
        Me.pnlDMR_P1Contact_17.Controls.Add(Me.chkDMR_P1Contact_17)
        Me.pnlDMR_P1Contact_17.Controls.Add(Me.lblDMR_P1Contact_17)
        Me.pnlDMR_P1Contact_17.Location = New System.Drawing.Point(115, 171)
        Me.pnlDMR_P1Contact_17.Name = "pnlDMR_P1Contact_17"
        Me.pnlDMR_P1Contact_17.Size = New System.Drawing.Size(94, 19)
        Me.pnlDMR_P1Contact_17.TabIndex = 80
        '
        'chkDMR_P1Contact_17
        '
        Me.chkDMR_P1Contact_17.AutoSize = True
        Me.chkDMR_P1Contact_17.Location = New System.Drawing.Point(24, 2)
        Me.chkDMR_P1Contact_17.Name = "chkDMR_P1Contact_17"
        Me.chkDMR_P1Contact_17.Size = New System.Drawing.Size(63, 17)
        Me.chkDMR_P1Contact_17.TabIndex = 10
        Me.chkDMR_P1Contact_17.Text = "Cont 12"
        Me.chkDMR_P1Contact_17.UseVisualStyleBackColor = True
        '
        'lblDMR_P1Contact_17
        '
        Me.lblDMR_P1Contact_17.AutoSize = True
        Me.lblDMR_P1Contact_17.Location = New System.Drawing.Point(3, 3)
        Me.lblDMR_P1Contact_17.Margin = New System.Windows.Forms.Padding(3, 4, 3, 0)
        Me.lblDMR_P1Contact_17.Name = "lblDMR_P1Contact_17"
        Me.lblDMR_P1Contact_17.Size = New System.Drawing.Size(15, 13)
        Me.lblDMR_P1Contact_17.TabIndex = 9
        Me.lblDMR_P1Contact_17.Text = "G"
        '
        'pnlDMR_P1Contact_25
        '
        Me.pnlDMR_P1Contact_25.Controls.Add(Me.chkDMR_P1Contact_25)
        Me.pnlDMR_P1Contact_25.Controls.Add(Me.lblDMR_P1Contact_25)
        Me.pnlDMR_P1Contact_25.Location = New System.Drawing.Point(227, 115)
        Me.pnlDMR_P1Contact_25.Name = "pnlDMR_P1Contact_25"
        Me.pnlDMR_P1Contact_25.Size = New System.Drawing.Size(94, 19)
        Me.pnlDMR_P1Contact_25.TabIndex = 78
        '
        'chkDMR_P1Contact_25
        '
        Me.chkDMR_P1Contact_25.AutoSize = True
        Me.chkDMR_P1Contact_25.Location = New System.Drawing.Point(24, 2)
        Me.chkDMR_P1Contact_25.Name = "chkDMR_P1Contact_25"
        Me.chkDMR_P1Contact_25.Size = New System.Drawing.Size(63, 17)
        Me.chkDMR_P1Contact_25.TabIndex = 10
        Me.chkDMR_P1Contact_25.Text = "Cont 12"
        Me.chkDMR_P1Contact_25.UseVisualStyleBackColor = True
        '
        'lblDMR_P1Contact_25
        '
        Me.lblDMR_P1Contact_25.AutoSize = True
        Me.lblDMR_P1Contact_25.Location = New System.Drawing.Point(3, 3)
        Me.lblDMR_P1Contact_25.Margin = New System.Windows.Forms.Padding(3, 4, 3, 0)
        Me.lblDMR_P1Contact_25.Name = "lblDMR_P1Contact_25"
        Me.lblDMR_P1Contact_25.Size = New System.Drawing.Size(15, 13)
        Me.lblDMR_P1Contact_25.TabIndex = 9
        Me.lblDMR_P1Contact_25.Text = "G"
        '
        'pnlDMR_P1Contact_31
        '
        Me.pnlDMR_P1Contact_31.Controls.Add(Me.chkDMR_P1Contact_31)
        Me.pnlDMR_P1Contact_31.Controls.Add(Me.lblDMR_P1Contact_31)
        Me.pnlDMR_P1Contact_31.Location = New System.Drawing.Point(339, 3)
        Me.pnlDMR_P1Contact_31.Name = "pnlDMR_P1Contact_31"
        Me.pnlDMR_P1Contact_31.Size = New System.Drawing.Size(94, 19)
        Me.pnlDMR_P1Contact_31.TabIndex = 78
        '
        'chkDMR_P1Contact_31
        '
        Me.chkDMR_P1Contact_31.AutoSize = True
        Me.chkDMR_P1Contact_31.Location = New System.Drawing.Point(24, 2)
        Me.chkDMR_P1Contact_31.Name = "chkDMR_P1Contact_31"
        Me.chkDMR_P1Contact_31.Size = New System.Drawing.Size(63, 17)
        Me.chkDMR_P1Contact_31.TabIndex = 10
        Me.chkDMR_P1Contact_31.Text = "Cont 12"
        Me.chkDMR_P1Contact_31.UseVisualStyleBackColor = True
        '
        'lblDMR_P1Contact_31
        '
        Me.lblDMR_P1Contact_31.AutoSize = True
        Me.lblDMR_P1Contact_31.Location = New System.Drawing.Point(3, 3)
        Me.lblDMR_P1Contact_31.Margin = New System.Windows.Forms.Padding(3, 4, 3, 0)
        Me.lblDMR_P1Contact_31.Name = "lblDMR_P1Contact_31"
        Me.lblDMR_P1Contact_31.Size = New System.Drawing.Size(15, 13)
        Me.lblDMR_P1Contact_31.TabIndex = 9
        Me.lblDMR_P1Contact_31.Text = "G"
        '
        'pnlDMR_P1Contact_22
        '
        Me.pnlDMR_P1Contact_22.Controls.Add(Me.chkDMR_P1Contact_22)
        Me.pnlDMR_P1Contact_22.Controls.Add(Me.lblDMR_P1Contact_22)
        Me.pnlDMR_P1Contact_22.Location = New System.Drawing.Point(227, 31)
        Me.pnlDMR_P1Contact_22.Name = "pnlDMR_P1Contact_22"
        Me.pnlDMR_P1Contact_22.Size = New System.Drawing.Size(94, 19)
        Me.pnlDMR_P1Contact_22.TabIndex = 83
        '
        'chkDMR_P1Contact_22
        '
        Me.chkDMR_P1Contact_22.AutoSize = True
        Me.chkDMR_P1Contact_22.Location = New System.Drawing.Point(24, 2)
        Me.chkDMR_P1Contact_22.Name = "chkDMR_P1Contact_22"
        Me.chkDMR_P1Contact_22.Size = New System.Drawing.Size(63, 17)
        Me.chkDMR_P1Contact_22.TabIndex = 10
        Me.chkDMR_P1Contact_22.Text = "Cont 12"
        Me.chkDMR_P1Contact_22.UseVisualStyleBackColor = True
        '
        'lblDMR_P1Contact_22
        '
        Me.lblDMR_P1Contact_22.AutoSize = True
        Me.lblDMR_P1Contact_22.Location = New System.Drawing.Point(3, 3)
        Me.lblDMR_P1Contact_22.Margin = New System.Windows.Forms.Padding(3, 4, 3, 0)
        Me.lblDMR_P1Contact_22.Name = "lblDMR_P1Contact_22"
        Me.lblDMR_P1Contact_22.Size = New System.Drawing.Size(15, 13)
        Me.lblDMR_P1Contact_22.TabIndex = 9
        Me.lblDMR_P1Contact_22.Text = "G"
        '
        'pnlDMR_P1Contact_10
        '
        Me.pnlDMR_P1Contact_10.Controls.Add(Me.chkDMR_P1Contact_10)
        Me.pnlDMR_P1Contact_10.Controls.Add(Me.lblDMR_P1Contact_10)
        Me.pnlDMR_P1Contact_10.Location = New System.Drawing.Point(3, 255)
        Me.pnlDMR_P1Contact_10.Name = "pnlDMR_P1Contact_10"
        Me.pnlDMR_P1Contact_10.Size = New System.Drawing.Size(94, 19)
        Me.pnlDMR_P1Contact_10.TabIndex = 62
        '
        'chkDMR_P1Contact_10
        '
        Me.chkDMR_P1Contact_10.AutoSize = True
        Me.chkDMR_P1Contact_10.Location = New System.Drawing.Point(24, 2)
        Me.chkDMR_P1Contact_10.Name = "chkDMR_P1Contact_10"
        Me.chkDMR_P1Contact_10.Size = New System.Drawing.Size(63, 17)
        Me.chkDMR_P1Contact_10.TabIndex = 10
        Me.chkDMR_P1Contact_10.Text = "Cont 12"
        Me.chkDMR_P1Contact_10.UseVisualStyleBackColor = True
        '
        'lblDMR_P1Contact_10
        '
        Me.lblDMR_P1Contact_10.AutoSize = True
        Me.lblDMR_P1Contact_10.Location = New System.Drawing.Point(3, 3)
        Me.lblDMR_P1Contact_10.Margin = New System.Windows.Forms.Padding(3, 4, 3, 0)
        Me.lblDMR_P1Contact_10.Name = "lblDMR_P1Contact_10"
        Me.lblDMR_P1Contact_10.Size = New System.Drawing.Size(15, 13)
        Me.lblDMR_P1Contact_10.TabIndex = 9
        Me.lblDMR_P1Contact_10.Text = "G"
        '
        'pnlDMR_P1Contact_21
        '
        Me.pnlDMR_P1Contact_21.Controls.Add(Me.chkDMR_P1Contact_21)
        Me.pnlDMR_P1Contact_21.Controls.Add(Me.lblDMR_P1Contact_21)
        Me.pnlDMR_P1Contact_21.Location = New System.Drawing.Point(227, 3)
        Me.pnlDMR_P1Contact_21.Name = "pnlDMR_P1Contact_21"
        Me.pnlDMR_P1Contact_21.Size = New System.Drawing.Size(94, 19)
        Me.pnlDMR_P1Contact_21.TabIndex = 82
        '
        'chkDMR_P1Contact_21
        '
        Me.chkDMR_P1Contact_21.AutoSize = True
        Me.chkDMR_P1Contact_21.Location = New System.Drawing.Point(24, 2)
        Me.chkDMR_P1Contact_21.Name = "chkDMR_P1Contact_21"
        Me.chkDMR_P1Contact_21.Size = New System.Drawing.Size(63, 17)
        Me.chkDMR_P1Contact_21.TabIndex = 10
        Me.chkDMR_P1Contact_21.Text = "Cont 12"
        Me.chkDMR_P1Contact_21.UseVisualStyleBackColor = True
        '
        'lblDMR_P1Contact_21
        '
        Me.lblDMR_P1Contact_21.AutoSize = True
        Me.lblDMR_P1Contact_21.Location = New System.Drawing.Point(3, 3)
        Me.lblDMR_P1Contact_21.Margin = New System.Windows.Forms.Padding(3, 4, 3, 0)
        Me.lblDMR_P1Contact_21.Name = "lblDMR_P1Contact_21"
        Me.lblDMR_P1Contact_21.Size = New System.Drawing.Size(15, 13)
        Me.lblDMR_P1Contact_21.TabIndex = 9
        Me.lblDMR_P1Contact_21.Text = "G"
        '
        'pnlDMR_P1Contact_19
        '
        Me.pnlDMR_P1Contact_19.Controls.Add(Me.chkDMR_P1Contact_19)
        Me.pnlDMR_P1Contact_19.Controls.Add(Me.lblDMR_P1Contact_19)
        Me.pnlDMR_P1Contact_19.Location = New System.Drawing.Point(115, 227)
        Me.pnlDMR_P1Contact_19.Name = "pnlDMR_P1Contact_19"
        Me.pnlDMR_P1Contact_19.Size = New System.Drawing.Size(94, 19)
        Me.pnlDMR_P1Contact_19.TabIndex = 72
        '
        'chkDMR_P1Contact_19
        '
        Me.chkDMR_P1Contact_19.AutoSize = True
        Me.chkDMR_P1Contact_19.Location = New System.Drawing.Point(24, 2)
        Me.chkDMR_P1Contact_19.Name = "chkDMR_P1Contact_19"
        Me.chkDMR_P1Contact_19.Size = New System.Drawing.Size(63, 17)
        Me.chkDMR_P1Contact_19.TabIndex = 10
        Me.chkDMR_P1Contact_19.Text = "Cont 12"
        Me.chkDMR_P1Contact_19.UseVisualStyleBackColor = True
        '
        'lblDMR_P1Contact_19
        '
        Me.lblDMR_P1Contact_19.AutoSize = True
        Me.lblDMR_P1Contact_19.Location = New System.Drawing.Point(3, 3)
        Me.lblDMR_P1Contact_19.Margin = New System.Windows.Forms.Padding(3, 4, 3, 0)
        Me.lblDMR_P1Contact_19.Name = "lblDMR_P1Contact_19"
        Me.lblDMR_P1Contact_19.Size = New System.Drawing.Size(15, 13)
        Me.lblDMR_P1Contact_19.TabIndex = 9
        Me.lblDMR_P1Contact_19.Text = "G"
        '
        'pnlDMR_P1Contact_20
        '
        Me.pnlDMR_P1Contact_20.Controls.Add(Me.chkDMR_P1Contact_20)
        Me.pnlDMR_P1Contact_20.Controls.Add(Me.lblDMR_P1Contact_20)
        Me.pnlDMR_P1Contact_20.Location = New System.Drawing.Point(115, 255)
        Me.pnlDMR_P1Contact_20.Name = "pnlDMR_P1Contact_20"
        Me.pnlDMR_P1Contact_20.Size = New System.Drawing.Size(94, 19)
        Me.pnlDMR_P1Contact_20.TabIndex = 73
        '
        'chkDMR_P1Contact_20
        '
        Me.chkDMR_P1Contact_20.AutoSize = True
        Me.chkDMR_P1Contact_20.Location = New System.Drawing.Point(24, 2)
        Me.chkDMR_P1Contact_20.Name = "chkDMR_P1Contact_20"
        Me.chkDMR_P1Contact_20.Size = New System.Drawing.Size(63, 17)
        Me.chkDMR_P1Contact_20.TabIndex = 10
        Me.chkDMR_P1Contact_20.Text = "Cont 12"
        Me.chkDMR_P1Contact_20.UseVisualStyleBackColor = True
        '
        'lblDMR_P1Contact_20
        '
        Me.lblDMR_P1Contact_20.AutoSize = True
        Me.lblDMR_P1Contact_20.Location = New System.Drawing.Point(3, 3)

    End Sub


End Class
