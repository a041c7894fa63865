<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmReadOnlyHidden
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblSERIALN_1 = New System.Windows.Forms.Label
        Me.lblSERIALN = New System.Windows.Forms.Label
        Me.lblMainPCB_SerialN_1 = New System.Windows.Forms.Label
        Me.lblMainPCB_SerialN = New System.Windows.Forms.Label
        Me.lblDMR_PCB_SerialN_1 = New System.Windows.Forms.Label
        Me.lblDMR_PCB_SerialN = New System.Windows.Forms.Label
        Me.lblFCCID_1 = New System.Windows.Forms.Label
        Me.lblFCCID = New System.Windows.Forms.Label
        Me.lblMinFreq_1 = New System.Windows.Forms.Label
        Me.lblMinFreq = New System.Windows.Forms.Label
        Me.lblMaxFreq_1 = New System.Windows.Forms.Label
        Me.lblMaxFreq = New System.Windows.Forms.Label
        Me.lblAlignFreq_1 = New System.Windows.Forms.Label
        Me.lblAlignFreq = New System.Windows.Forms.Label
        Me.lblEEDOM_1 = New System.Windows.Forms.Label
        Me.lblEEDOM = New System.Windows.Forms.Label
        Me.lblPw_1 = New System.Windows.Forms.Label
        Me.lblPw = New System.Windows.Forms.Label
        Me.lblFinger_1 = New System.Windows.Forms.Label
        Me.lblFinger = New System.Windows.Forms.Label
        Me.lblDLFW_1 = New System.Windows.Forms.Label
        Me.lblDLFW = New System.Windows.Forms.Label
        Me.btnClose = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'lblSERIALN_1
        '
        Me.lblSERIALN_1.AutoSize = True
        Me.lblSERIALN_1.Location = New System.Drawing.Point(12, 12)
        Me.lblSERIALN_1.Name = "lblSERIALN_1"
        Me.lblSERIALN_1.TabIndex = 0
        Me.lblSERIALN_1.Text = "Serial Number:"
        '
        'lblSERIALN
        '
        Me.lblSERIALN.AutoSize = True
        Me.lblSERIALN.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSERIALN.Location = New System.Drawing.Point(180, 12)
        Me.lblSERIALN.Name = "lblSERIALN"
        Me.lblSERIALN.TabIndex = 1
        '
        'lblMainPCB_SerialN_1
        '
        Me.lblMainPCB_SerialN_1.AutoSize = True
        Me.lblMainPCB_SerialN_1.Location = New System.Drawing.Point(12, 36)
        Me.lblMainPCB_SerialN_1.Name = "lblMainPCB_SerialN_1"
        Me.lblMainPCB_SerialN_1.TabIndex = 2
        Me.lblMainPCB_SerialN_1.Text = "Main PCB Serial Number:"
        '
        'lblMainPCB_SerialN
        '
        Me.lblMainPCB_SerialN.AutoSize = True
        Me.lblMainPCB_SerialN.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblMainPCB_SerialN.Location = New System.Drawing.Point(180, 36)
        Me.lblMainPCB_SerialN.Name = "lblMainPCB_SerialN"
        Me.lblMainPCB_SerialN.TabIndex = 3
        '
        'lblDMR_PCB_SerialN_1
        '
        Me.lblDMR_PCB_SerialN_1.AutoSize = True
        Me.lblDMR_PCB_SerialN_1.Location = New System.Drawing.Point(12, 60)
        Me.lblDMR_PCB_SerialN_1.Name = "lblDMR_PCB_SerialN_1"
        Me.lblDMR_PCB_SerialN_1.TabIndex = 4
        Me.lblDMR_PCB_SerialN_1.Text = "DMR PCB Serial Number:"
        '
        'lblDMR_PCB_SerialN
        '
        Me.lblDMR_PCB_SerialN.AutoSize = True
        Me.lblDMR_PCB_SerialN.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblDMR_PCB_SerialN.Location = New System.Drawing.Point(180, 60)
        Me.lblDMR_PCB_SerialN.Name = "lblDMR_PCB_SerialN"
        Me.lblDMR_PCB_SerialN.TabIndex = 5
        '
        'lblFCCID_1
        '
        Me.lblFCCID_1.AutoSize = True
        Me.lblFCCID_1.Location = New System.Drawing.Point(12, 84)
        Me.lblFCCID_1.Name = "lblFCCID_1"
        Me.lblFCCID_1.TabIndex = 6
        Me.lblFCCID_1.Text = "FCC ID:"
        '
        'lblFCCID
        '
        Me.lblFCCID.AutoSize = True
        Me.lblFCCID.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblFCCID.Location = New System.Drawing.Point(180, 84)
        Me.lblFCCID.Name = "lblFCCID"
        Me.lblFCCID.TabIndex = 7
        '
        'lblMinFreq_1
        '
        Me.lblMinFreq_1.AutoSize = True
        Me.lblMinFreq_1.Location = New System.Drawing.Point(12, 108)
        Me.lblMinFreq_1.Name = "lblMinFreq_1"
        Me.lblMinFreq_1.TabIndex = 8
        Me.lblMinFreq_1.Text = "Lower Band Limit:"
        '
        'lblMinFreq
        '
        Me.lblMinFreq.AutoSize = True
        Me.lblMinFreq.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblMinFreq.Location = New System.Drawing.Point(180, 108)
        Me.lblMinFreq.Name = "lblMinFreq"
        Me.lblMinFreq.TabIndex = 9
        '
        'lblMaxFreq_1
        '
        Me.lblMaxFreq_1.AutoSize = True
        Me.lblMaxFreq_1.Location = New System.Drawing.Point(12, 132)
        Me.lblMaxFreq_1.Name = "lblMaxFreq_1"
        Me.lblMaxFreq_1.TabIndex = 10
        Me.lblMaxFreq_1.Text = "Upper Band Limit:"
        '
        'lblMaxFreq
        '
        Me.lblMaxFreq.AutoSize = True
        Me.lblMaxFreq.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblMaxFreq.Location = New System.Drawing.Point(180, 132)
        Me.lblMaxFreq.Name = "lblMaxFreq"
        Me.lblMaxFreq.TabIndex = 11
        '
        'lblAlignFreq_1
        '
        Me.lblAlignFreq_1.AutoSize = True
        Me.lblAlignFreq_1.Location = New System.Drawing.Point(12, 156)
        Me.lblAlignFreq_1.Name = "lblAlignFreq_1"
        Me.lblAlignFreq_1.TabIndex = 12
        Me.lblAlignFreq_1.Text = "Alignment Frequency:"
        '
        'lblAlignFreq
        '
        Me.lblAlignFreq.AutoSize = True
        Me.lblAlignFreq.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblAlignFreq.Location = New System.Drawing.Point(180, 156)
        Me.lblAlignFreq.Name = "lblAlignFreq"
        Me.lblAlignFreq.TabIndex = 13
        '
        'lblEEDOM_1
        '
        Me.lblEEDOM_1.AutoSize = True
        Me.lblEEDOM_1.Location = New System.Drawing.Point(12, 180)
        Me.lblEEDOM_1.Name = "lblEEDOM_1"
        Me.lblEEDOM_1.TabIndex = 14
        Me.lblEEDOM_1.Text = "Date of Manufacture:"
        '
        'lblEEDOM
        '
        Me.lblEEDOM.AutoSize = True
        Me.lblEEDOM.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblEEDOM.Location = New System.Drawing.Point(180, 180)
        Me.lblEEDOM.Name = "lblEEDOM"
        Me.lblEEDOM.TabIndex = 15
        '
        'lblPw_1
        '
        Me.lblPw_1.AutoSize = True
        Me.lblPw_1.Location = New System.Drawing.Point(12, 204)
        Me.lblPw_1.Name = "lblPw_1"
        Me.lblPw_1.TabIndex = 16
        Me.lblPw_1.Text = "Password:"
        '
        'lblPw
        '
        Me.lblPw.AutoSize = True
        Me.lblPw.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPw.Location = New System.Drawing.Point(180, 204)
        Me.lblPw.Name = "lblPw"
        Me.lblPw.TabIndex = 17
        '
        'lblFinger_1
        '
        Me.lblFinger_1.AutoSize = True
        Me.lblFinger_1.Location = New System.Drawing.Point(12, 228)
        Me.lblFinger_1.Name = "lblFinger_1"
        Me.lblFinger_1.TabIndex = 18
        Me.lblFinger_1.Text = "Fingerprint:"
        '
        'lblFinger
        '
        Me.lblFinger.AutoSize = True
        Me.lblFinger.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblFinger.Location = New System.Drawing.Point(180, 228)
        Me.lblFinger.Name = "lblFinger"
        Me.lblFinger.TabIndex = 19
        '
        'lblDLFW_1
        '
        Me.lblDLFW_1.AutoSize = True
        Me.lblDLFW_1.Location = New System.Drawing.Point(12, 252)
        Me.lblDLFW_1.Name = "lblDLFW_1"
        Me.lblDLFW_1.TabIndex = 20
        Me.lblDLFW_1.Text = "Last Firmware Download:"
        '
        'lblDLFW
        '
        Me.lblDLFW.AutoSize = True
        Me.lblDLFW.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblDLFW.Location = New System.Drawing.Point(180, 252)
        Me.lblDLFW.Name = "lblDLFW"
        Me.lblDLFW.TabIndex = 21
        '
        'btnClose
        '
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnClose.Location = New System.Drawing.Point(142, 284)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 22
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'frmReadOnlyHidden
        '
        Me.AcceptButton = Me.btnClose
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(360, 319)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.lblDLFW)
        Me.Controls.Add(Me.lblDLFW_1)
        Me.Controls.Add(Me.lblFinger)
        Me.Controls.Add(Me.lblFinger_1)
        Me.Controls.Add(Me.lblPw)
        Me.Controls.Add(Me.lblPw_1)
        Me.Controls.Add(Me.lblEEDOM)
        Me.Controls.Add(Me.lblEEDOM_1)
        Me.Controls.Add(Me.lblAlignFreq)
        Me.Controls.Add(Me.lblAlignFreq_1)
        Me.Controls.Add(Me.lblMaxFreq)
        Me.Controls.Add(Me.lblMaxFreq_1)
        Me.Controls.Add(Me.lblMinFreq)
        Me.Controls.Add(Me.lblMinFreq_1)
        Me.Controls.Add(Me.lblFCCID)
        Me.Controls.Add(Me.lblFCCID_1)
        Me.Controls.Add(Me.lblDMR_PCB_SerialN)
        Me.Controls.Add(Me.lblDMR_PCB_SerialN_1)
        Me.Controls.Add(Me.lblMainPCB_SerialN)
        Me.Controls.Add(Me.lblMainPCB_SerialN_1)
        Me.Controls.Add(Me.lblSERIALN)
        Me.Controls.Add(Me.lblSERIALN_1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmReadOnlyHidden"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Radio ID"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblSERIALN_1 As System.Windows.Forms.Label
    Friend WithEvents lblSERIALN As System.Windows.Forms.Label
    Friend WithEvents lblMainPCB_SerialN_1 As System.Windows.Forms.Label
    Friend WithEvents lblMainPCB_SerialN As System.Windows.Forms.Label
    Friend WithEvents lblDMR_PCB_SerialN_1 As System.Windows.Forms.Label
    Friend WithEvents lblDMR_PCB_SerialN As System.Windows.Forms.Label
    Friend WithEvents lblFCCID_1 As System.Windows.Forms.Label
    Friend WithEvents lblFCCID As System.Windows.Forms.Label
    Friend WithEvents lblMinFreq_1 As System.Windows.Forms.Label
    Friend WithEvents lblMinFreq As System.Windows.Forms.Label
    Friend WithEvents lblMaxFreq_1 As System.Windows.Forms.Label
    Friend WithEvents lblMaxFreq As System.Windows.Forms.Label
    Friend WithEvents lblAlignFreq_1 As System.Windows.Forms.Label
    Friend WithEvents lblAlignFreq As System.Windows.Forms.Label
    Friend WithEvents lblEEDOM_1 As System.Windows.Forms.Label
    Friend WithEvents lblEEDOM As System.Windows.Forms.Label
    Friend WithEvents lblPw_1 As System.Windows.Forms.Label
    Friend WithEvents lblPw As System.Windows.Forms.Label
    Friend WithEvents lblFinger_1 As System.Windows.Forms.Label
    Friend WithEvents lblFinger As System.Windows.Forms.Label
    Friend WithEvents lblDLFW_1 As System.Windows.Forms.Label
    Friend WithEvents lblDLFW As System.Windows.Forms.Label
    Friend WithEvents btnClose As System.Windows.Forms.Button
End Class
