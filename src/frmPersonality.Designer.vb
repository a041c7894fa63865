<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPersonality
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
        Me.lblModelName_1 = New System.Windows.Forms.Label
        Me.lblModelName = New System.Windows.Forms.Label
        Me.lblModelDesc_1 = New System.Windows.Forms.Label
        Me.lblModelDesc = New System.Windows.Forms.Label
        Me.lblFWRev_1 = New System.Windows.Forms.Label
        Me.lblFWRev = New System.Windows.Forms.Label
        Me.lblDMR_FWRev_1 = New System.Windows.Forms.Label
        Me.lbl_DMR_FWRev = New System.Windows.Forms.Label
        Me.lblBand_1 = New System.Windows.Forms.Label
        Me.lblBand = New System.Windows.Forms.Label
        Me.btnClose = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'lblModelName_1
        '
        Me.lblModelName_1.AutoSize = True
        Me.lblModelName_1.Location = New System.Drawing.Point(12, 12)
        Me.lblModelName_1.Name = "lblModelName_1"
        Me.lblModelName_1.TabIndex = 0
        Me.lblModelName_1.Text = "Model Name:"
        '
        'lblModelName
        '
        Me.lblModelName.AutoSize = True
        Me.lblModelName.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblModelName.Location = New System.Drawing.Point(180, 12)
        Me.lblModelName.Name = "lblModelName"
        Me.lblModelName.TabIndex = 1
        '
        'lblModelDesc_1
        '
        Me.lblModelDesc_1.AutoSize = True
        Me.lblModelDesc_1.Location = New System.Drawing.Point(12, 36)
        Me.lblModelDesc_1.Name = "lblModelDesc_1"
        Me.lblModelDesc_1.TabIndex = 2
        Me.lblModelDesc_1.Text = "Model Description:"
        '
        'lblModelDesc
        '
        Me.lblModelDesc.AutoSize = True
        Me.lblModelDesc.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblModelDesc.Location = New System.Drawing.Point(180, 36)
        Me.lblModelDesc.Name = "lblModelDesc"
        Me.lblModelDesc.TabIndex = 3
        '
        'lblFWRev_1
        '
        Me.lblFWRev_1.AutoSize = True
        Me.lblFWRev_1.Location = New System.Drawing.Point(12, 60)
        Me.lblFWRev_1.Name = "lblFWRev_1"
        Me.lblFWRev_1.TabIndex = 4
        Me.lblFWRev_1.Text = "Firmware Revision:"
        '
        'lblFWRev
        '
        Me.lblFWRev.AutoSize = True
        Me.lblFWRev.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblFWRev.Location = New System.Drawing.Point(180, 60)
        Me.lblFWRev.Name = "lblFWRev"
        Me.lblFWRev.TabIndex = 5
        '
        'lblDMR_FWRev_1
        '
        Me.lblDMR_FWRev_1.AutoSize = True
        Me.lblDMR_FWRev_1.Location = New System.Drawing.Point(12, 84)
        Me.lblDMR_FWRev_1.Name = "lblDMR_FWRev_1"
        Me.lblDMR_FWRev_1.TabIndex = 6
        Me.lblDMR_FWRev_1.Text = "DMR Firmware Revision:"
        '
        'lbl_DMR_FWRev
        '
        Me.lbl_DMR_FWRev.AutoSize = True
        Me.lbl_DMR_FWRev.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_DMR_FWRev.Location = New System.Drawing.Point(180, 84)
        Me.lbl_DMR_FWRev.Name = "lbl_DMR_FWRev"
        Me.lbl_DMR_FWRev.TabIndex = 7
        '
        'lblBand_1
        '
        Me.lblBand_1.AutoSize = True
        Me.lblBand_1.Location = New System.Drawing.Point(12, 108)
        Me.lblBand_1.Name = "lblBand_1"
        Me.lblBand_1.TabIndex = 8
        Me.lblBand_1.Text = "Band:"
        '
        'lblBand
        '
        Me.lblBand.AutoSize = True
        Me.lblBand.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblBand.Location = New System.Drawing.Point(180, 108)
        Me.lblBand.Name = "lblBand"
        Me.lblBand.TabIndex = 9
        '
        'btnClose
        '
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnClose.Location = New System.Drawing.Point(202, 140)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 10
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'frmPersonality
        '
        Me.AcceptButton = Me.btnClose
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(480, 175)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.lblBand)
        Me.Controls.Add(Me.lblBand_1)
        Me.Controls.Add(Me.lbl_DMR_FWRev)
        Me.Controls.Add(Me.lblDMR_FWRev_1)
        Me.Controls.Add(Me.lblFWRev)
        Me.Controls.Add(Me.lblFWRev_1)
        Me.Controls.Add(Me.lblModelDesc)
        Me.Controls.Add(Me.lblModelDesc_1)
        Me.Controls.Add(Me.lblModelName)
        Me.Controls.Add(Me.lblModelName_1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPersonality"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Radio Personality"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblModelName_1 As System.Windows.Forms.Label
    Friend WithEvents lblModelName As System.Windows.Forms.Label
    Friend WithEvents lblModelDesc_1 As System.Windows.Forms.Label
    Friend WithEvents lblModelDesc As System.Windows.Forms.Label
    Friend WithEvents lblFWRev_1 As System.Windows.Forms.Label
    Friend WithEvents lblFWRev As System.Windows.Forms.Label
    Friend WithEvents lblDMR_FWRev_1 As System.Windows.Forms.Label
    Friend WithEvents lbl_DMR_FWRev As System.Windows.Forms.Label
    Friend WithEvents lblBand_1 As System.Windows.Forms.Label
    Friend WithEvents lblBand As System.Windows.Forms.Label
    Friend WithEvents btnClose As System.Windows.Forms.Button
End Class
