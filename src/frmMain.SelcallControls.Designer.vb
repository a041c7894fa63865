Partial Class frmMain
    Inherits System.Windows.Forms.Form

    Public WithEvents Label15 As System.Windows.Forms.Label
    Public WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents rtbIDCode_A As System.Windows.Forms.RichTextBox
    Public WithEvents Label17 As System.Windows.Forms.Label
    Public WithEvents Label18 As System.Windows.Forms.Label
    Public WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents rtbIDCode_B As System.Windows.Forms.RichTextBox
    Friend WithEvents rtbIDCode_C As System.Windows.Forms.RichTextBox
    Friend WithEvents rtbIDCode_D As System.Windows.Forms.RichTextBox
    Public WithEvents Label21 As System.Windows.Forms.Label
    Public WithEvents Label24 As System.Windows.Forms.Label
    Public WithEvents _Label1_13 As System.Windows.Forms.Label
    Friend WithEvents rtbIDCode_Repeat As System.Windows.Forms.RichTextBox
    Public WithEvents _Label1_16 As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Public WithEvents _Label1_0 As System.Windows.Forms.Label
    Friend WithEvents rtbIDCode_0 As System.Windows.Forms.RichTextBox
    Friend WithEvents rtbIDCode_1 As System.Windows.Forms.RichTextBox
    Public WithEvents _Label1_14 As System.Windows.Forms.Label
    Public WithEvents _Label1_1 As System.Windows.Forms.Label
    Public WithEvents _Label1_29 As System.Windows.Forms.Label
    Public WithEvents _Label1_2 As System.Windows.Forms.Label
    Public WithEvents _Label1_3 As System.Windows.Forms.Label
    Public WithEvents _Label1_24 As System.Windows.Forms.Label
    Public WithEvents _Label1_26 As System.Windows.Forms.Label
    Public WithEvents _Label1_23 As System.Windows.Forms.Label
    Public WithEvents _Label1_27 As System.Windows.Forms.Label
    Public WithEvents _Label1_28 As System.Windows.Forms.Label
    Public WithEvents _Label1_5 As System.Windows.Forms.Label
    Public WithEvents _Label1_4 As System.Windows.Forms.Label
    Public WithEvents _Label1_6 As System.Windows.Forms.Label
    Public WithEvents _Label1_7 As System.Windows.Forms.Label
    Friend WithEvents rtbIDCode_2 As System.Windows.Forms.RichTextBox
    Friend WithEvents rtbIDCode_6 As System.Windows.Forms.RichTextBox
    Friend WithEvents rtbIDCode_7 As System.Windows.Forms.RichTextBox
    Friend WithEvents rtbIDCode_3 As System.Windows.Forms.RichTextBox
    Friend WithEvents rtbIDCode_4 As System.Windows.Forms.RichTextBox
    Friend WithEvents rtbIDCode_5 As System.Windows.Forms.RichTextBox
    Public WithEvents _Label1_25 As System.Windows.Forms.Label
    Friend WithEvents tlpPersonality As System.Windows.Forms.TableLayoutPanel
    Public WithEvents cmbBeepVol As System.Windows.Forms.ComboBox
    Friend WithEvents cmbSidetoneVolume As System.Windows.Forms.ComboBox
    Public WithEvents lblTXTimeOut As System.Windows.Forms.Label
    Friend WithEvents rtbTXTimeOut As System.Windows.Forms.RichTextBox
End Class
