' Builds a plain-text channel report in the shared RichTextBox PBox and sends the shared
' PrintDocument1 to page setup, print preview or the printer. Preview and print first save the
' current channel and commit edited text. Both then call Load_PBox before showing a dialog.
' PrintAnalog and PrintPagingDecode append analog squelch, control, ANI and paging-decode lines to
' PBox, lining up columns with Space padding. Page settings chosen in Page_Setup stay on
' PrintDocument1, so later previews and prints use them.
Imports System.Drawing.Printing

Module NewPrint
 ''' <summary>
 ''' One document object serves setup, preview and print, so printer and page choices made in one
 ''' dialog carry over to the others.
 ''' </summary>
 Dim WithEvents PrintDocument1 As New Printing.PrintDocument
    Public PageSetupDialog1 As New PageSetupDialog
    Public PrintPreviewDialog1 As New PrintPreviewDialog
    Public PrintDialog1 As New PrintDialog
    ''' <summary>
    ''' Report text buffer: the print paths refill it through Load_PBox, and the Print* routines
    ''' append lines to it.
    ''' </summary>
    Public PBox As New RichTextBox
    Public DTMFANI As String
    Public DigitalFreq As Boolean = False  'If True then digital frequency are being printed
    Public CHtextwidth As Integer   'This stores the size of the string CH Data Text in the Channel Summary page
    Private Const SEC = " sec."
    Private Const MILSEC = " msec."
    Private Const HRS = " hrs."
    Public Print_data As t_ConvChnl

    ''' <summary>
    ''' Shows the page setup dialog on the current default page settings and keeps the result only
    ''' when the user confirms.
    ''' </summary>
    Public Sub Page_Setup(ByVal sender As Object, ByVal e As System.EventArgs)

        'Max Setup for the Page
        With PageSetupDialog1
            ' Binding the document and its current defaults makes the dialog open on the settings
            ' already in use, not on fresh ones.
            .Document = PrintDocument1
            .PageSettings = PrintDocument1.DefaultPageSettings
        End With

        If PageSetupDialog1.ShowDialog() = DialogResult.OK Then
            ' On Cancel nothing is copied, so the earlier page settings stay in force.
            PrintDocument1.DefaultPageSettings = PageSetupDialog1.PageSettings
        End If

    End Sub
    ''' ===============================================================================
    ''' <summary>    Set the document equal to the file   </summary>
    ''' <param name="sender">Control or object that called this subroutine</param>
    ''' <param name="e">let system throw data in the e variable to bs used by sub </param>
    ''' <remarks>   </remarks>
    ''' ===============================================================================
    Sub Print_Preview(ByVal sender As Object, ByVal e As System.EventArgs)

        ' Saving and committing run before Load_PBox so that whatever it reads already holds the
        ' user's latest edits.
        frmMain.SaveChannel()                       'Update database
        frmMain.CommitTextData()                    'Update textbox data to database
        Load_PBox()                                 'Fill the Rich Text Box with the Selected printer data

        Try
            ' Mono's preview draws through the document's controller when it is a status-dialog one,
            ' as a print leaves it, and would send the preview to the printer.
            PrintDocument1.PrintController = New StandardPrintController
            PrintPreviewDialog1.Document = PrintDocument1
            PrintPreviewDialog1.Height = 900
            PrintPreviewDialog1.Width = 1100
            ' A zoom of 1.0 shows the page at full size inside the fixed 1100 by 900 window.
            PrintPreviewDialog1.PrintPreviewControl.Zoom = 1.0
            PrintPreviewDialog1.ShowDialog()

        Catch ex As Exception
            ' Any exception while binding or showing the preview ends up here. The user gets a
            ' message and the routine returns normally, so callers never see the error.
            MsgBox("An error occurred while trying to load the document for Print Preview. " & _
                   "Make sure you currently have access to a printer. A printer must be connected " & _
                   "and accessible for Print Preview to work.", MsgBoxStyle.OkOnly, frmMain.Text)
        End Try

    End Sub

    '====================================================
    ' Initiate Printer Setup
    '====================================================
    Public Sub mfile_Print(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' Same save-then-fill order as Print_Preview, so the printout matches what the user last
        ' edited.
        frmMain.SaveChannel()                       'Update database
        frmMain.CommitTextData()                    'Update textbox data to database

        Load_PBox()                                 'Fill the Rich Text Box with the Selected printer data
        ' Binding the document lets the printer chosen in the dialog go into PrintDocument1's
        ' printer settings. If the user cancels, nothing is printed, but the data has already been
        ' saved and PBox refilled.
        PrintDialog1.Document = PrintDocument1
        If PrintDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' Mono's Print Preview leaves its preview controller on the document, which would
            ' print to the preview instead of the printer; this is the controller .NET starts with.
            PrintDocument1.PrintController = New PrintControllerWithStatusDialog(New StandardPrintController)
            PrintDocument1.Print()
        End If

    End Sub

    ''' <summary>
    ''' Appends three report lines for an analog channel to PBox: TX and RX squelch side by side,
    ''' the enabled analog controls, and the transmit ANI mode with its code. Chan indexes the
    ''' per-channel arrays in RadioData.UserPrefs.
    ''' </summary>
    Private Sub PrintAnalog(ByVal Chan As Integer)
        Dim k As Integer = 0
        Dim Str As String
        Dim Str1 As String

        'RF Characteristics of TX and RX Continuous Tone Squelch
        With PBox
            'Transmit SSCC
            'Select method dependent upon presence of DQC Flag
            If RadioData.UserPrefs.AnaTX_DQC_En(Chan) = True Then
                ' In digital squelch mode the code is 9 bits: bit 0 of the MSD value becomes bit 8
                ' and QC supplies the low byte. For example, MSD 1 and QC 35 give 291, which
                ' DQCIndexFromCode maps to a table index.
                Str = "TX " + frmMain.lblTxScc.Text + " " & QC_DQC_Table(DQCIndexFromCode(((RadioData.UserPrefs.AnaTX_DQC_MSD(Chan) And 1) * 256 + RadioData.UserPrefs.AnaTX_QC(Chan))))
                Str = Str + "  " + frmMain.chkQCEncodePol.Text + " " + BoolYesNo(RadioData.UserPrefs.AnaTX_DQC_Inv(Chan))
            Else
                Str = "TX " + frmMain.lblTxScc.Text + " " & QC_DQC_Table(BcdToBin(RadioData.UserPrefs.AnaTX_QC(Chan)))
            End If

            'Receive SSCC
            'Select method dependent upon presence of DQC Flag
            If (RadioData.UserPrefs.AnaRX_DQC_En(Chan) And &H80) Then
                Str1 = "RX " + frmMain.lblRxScc.Text + " " & QC_DQC_Table(DQCIndexFromCode(((RadioData.UserPrefs.AnaRX_DQC_MSD(Chan) And 1) * 256 + RadioData.UserPrefs.AnaRX_QC(Chan))))
                Str1 = Str1 + "  " + frmMain.chkQCDecodePol.Text + " " + BoolYesNo(RadioData.UserPrefs.AnaRX_DQC_Inv(Chan))
            Else
                ' Raw RX codes above 81 are replaced by 0 in RadioData itself, so printing can
                ' change the stored channel data and shows a message each time it does.
                If RadioData.UserPrefs.AnaRX_QC(Chan) > 81 Then
                    MsgBox("RX CTCSS code not found in standard list.  Will be set to 'None'!")
                    RadioData.UserPrefs.AnaRX_QC(Chan) = 0
                End If
                Str1 = "RX " + frmMain.lblRxScc.Text + " " & QC_DQC_Table(BcdToBin(RadioData.UserPrefs.AnaRX_QC(Chan)))
            End If
            'Put display data in Rich Text Box
            .AppendText(Str + Space(40 - Len(Str)) + Str1 + vbCrLf)

            'Create Analog Control list
            Dim cntl As Integer = (RadioData.UserPrefs.Off_AnaTX_CntlList(Chan, 0))
            ' The control list is spread over two bit-mask bytes. Bits 0 to 7 of byte 0 select
            ' ControlName 0 to 7, and bits 0 and 1 of byte 1 select names 8 and 9. For example,
            ' byte 0 = &H05 and byte 1 = &H02 list names 0, 2 and 9.
            Str = ""
            If (cntl And &H1) = &H1 Then Str = Str + "   " + RadioData.UserPrefs.ControlName(0)
            If (cntl And &H2) = &H2 Then Str = Str + "   " + RadioData.UserPrefs.ControlName(1)
            If (cntl And &H4) = &H4 Then Str = Str + "   " + RadioData.UserPrefs.ControlName(2)
            If (cntl And &H8) = &H8 Then Str = Str + "   " + RadioData.UserPrefs.ControlName(3)
            If (cntl And &H10) = &H10 Then Str = Str + "   " + RadioData.UserPrefs.ControlName(4)
            If (cntl And &H20) = &H20 Then Str = Str + "   " + RadioData.UserPrefs.ControlName(5)
            If (cntl And &H40) = &H40 Then Str = Str + "   " + RadioData.UserPrefs.ControlName(6)
            If (cntl And &H80) = &H80 Then Str = Str + "   " + RadioData.UserPrefs.ControlName(7)
            cntl = (RadioData.UserPrefs.Off_AnaTX_CntlList(Chan, 1))
            If (cntl And &H1) = &H1 Then Str = Str + "   " + RadioData.UserPrefs.ControlName(8)
            If (cntl And &H2) = &H2 Then Str = Str + "   " + RadioData.UserPrefs.ControlName(9)
            ' The label is padded to 20 columns. When no bit is set, "None" is printed in place of
            ' an empty list.
            If Str <> "" Then .AppendText(frmMain.cmdP1AnalogControls.Text + Space(20 - Len(frmMain.cmdP1AnalogControls.Text)) + Str + vbCrLf) Else .AppendText(frmMain.cmdP1AnalogControls.Text + Space(20 - Len(frmMain.cmdP1AnalogControls.Text)) + "None" + vbCrLf)

            'Send ANI
            If RadioData.UserPrefs.TXInbandANIMode(Chan) = 0 Then
                Str = frmMain._OptANI_None.Text
                Str1 = ""
            ElseIf RadioData.UserPrefs.TXInbandANIMode(Chan) = 2 Then
                Str = frmMain.OptANI_DTMFEn.Text
                Str1 = RadioData.UserPrefs.ANI_DTMFSelcall_Code(Chan)
            Else
                Str = frmMain.OptANI_Selcall.Text
                Str1 = RadioData.UserPrefs.ANI_DTMFSelcall_Code(Chan)
            End If
            Str = frmMain.lblPTT_ANI.Text & Space(3) + Str
            .AppendText(Str + Space(3) + Str1 + vbCrLf)

        End With

    End Sub
    ''' ===============================================================================
    ''' <summary>    Print Paging Decode   </summary>
    ''' <param name="Chan">Channel number</param>
    ''' <remarks>   </remarks>
    ''' ===============================================================================
    Private Sub PrintPagingDecode(ByVal Chan As Integer)
        Dim k As Integer = 0
        Dim Str As String
        Dim Str1 As String
        Dim Str2 As String
        Dim str3 As String
        Dim mCT As Byte

        'RF Characteristics of RX
        With PBox
            'Show Paging decode
            Select Case RadioData.UserPrefs.RXInbandANIMode(Chan)
                Case 0

                    ' PAGING NONE

                    Str = frmMain.lblPagingDecode.Text + Space(27 - Len(frmMain.lblPagingDecode.Text)) + frmMain.rbRXInbandANI_None.Text
                    ' With an empty Str1, the padding only adds trailing spaces; the same pattern
                    ' keeps every line in this routine built alike.
                    Str1 = ""
                    .AppendText(Str + Space(50 - Len(Str)) + Str1 + vbCrLf)

                Case 1

                    ' PAGING CALL "2TONE"

                    Str = frmMain.lblPagingDecode.Text + Space(27 - Len(frmMain.lblPagingDecode.Text)) + frmMain.rbRXInbandANI_2Tone.Text
                    Str1 = ""
                    .AppendText(Str + Space(50 - Len(Str)) + Str1 + vbCrLf)

                    ' 2 TONE DECODE TABLE NUMBER
                    If RadioData.UserPrefs.Inband_2Tone_DecodeNumb(Chan) = 0 Then
                        Str = frmMain.lbl2ToneDecodeTable.Text + Space(27 - Len(frmMain.lbl2ToneDecodeTable.Text)) + "Custom"
                        Str1 = ""
                        .AppendText(Str + Space(50 - Len(Str)) + Str1 + vbCrLf)

                        ' 2 TONE DECODE TONE 1 AND 2
                        Str = "  " + frmMain.lblDecode1stTone1.Text + " " + frmMain.Conv2ToneFreq(RadioData.UserPrefs.Inband_2Tone_Decode1stTone(Chan)) + "  " + frmMain.lblDecode1stTone2.Text + " " + frmMain.Conv2ToneDuration(RadioData.UserPrefs.Inband_2Tone_Dec1stToneDur(Chan)) + frmMain.lblDecode1stTone3.Text
                        Str1 = "  " + frmMain.lblDecode2ndTone1.Text + " " + frmMain.Conv2ToneFreq(RadioData.UserPrefs.Inband_2Tone_Decode2ndTone(Chan)) + "  " + frmMain.lblDecode2ndTone2.Text + " " + frmMain.Conv2ToneDuration(RadioData.UserPrefs.Inband_2Tone_Dec2ndToneDur(Chan)) + frmMain.lblDecode1stTone3.Text
                        .AppendText(Str + Space(50 - Len(Str)) + Str1 + vbCrLf)
                    Else
                        '2 TONE DECODE TABLE SELECTION
                        Str = frmMain.lbl2ToneDecodeTable.Text + Space(27 - Len(frmMain.lbl2ToneDecodeTable.Text)) + (RadioData.UserPrefs.Inband_2Tone_DecodeNumb(Chan) + 90).ToString
                        Str1 = ""
                        .AppendText(Str + Space(50 - Len(Str)) + Str1 + vbCrLf)
                    End If
                    'Show Paging decode
                    If RadioData.UserPrefs.AnaInBndDecGroupCall(Chan) Then
                        ' Decode GROUP CALL "2TONE RX"
                        Str = "  " + frmMain.chkGroupCallPagDec.Text + " Duration: " + frmMain.Conv2ToneDuration(RadioData.UserPrefs.Inband_2Tone_DecAllcallDur(Chan)) + frmMain.lblDecodeAllCallTone4.Text
                        Str1 = ""
                        .AppendText(Str + Space(50 - Len(Str)) + Str1 + vbCrLf)
                    End If

                    'Show Paging decode
                    If RadioData.UserPrefs.AnaInBndDecAllCall(Chan) Then
                        ' Decode ALL CALL "2TONE"
                        Str = "  " + frmMain.chkAllCallPagDec.Text + " " + frmMain.Conv2ToneFreq(RadioData.UserPrefs.Inband_2Tone_DecAllcallTone(Chan)) + frmMain.lblDecode1stTone2.Text
                        ' Frequency and duration go on one line, appended without the 50-column
                        ' padding used elsewhere.
                        Str = Str + "  " + frmMain.Conv2ToneDuration(RadioData.UserPrefs.Inband_2Tone_DecAllcallDur(Chan)) + frmMain.lblDecodeAllCallTone4.Text

                        Str1 = ""
                        .AppendText(Str + vbCrLf)
                    End If

                Case 2

                    Str = frmMain.lblPagingDecode.Text + Space(27 - Len(frmMain.lblPagingDecode.Text)) + frmMain.rbRXInbandANI_DTMF.Text
                    Str1 = ""
                    .AppendText(Str + Space(50 - Len(Str)) + Str1 + vbCrLf)

                    ' DTMF and Selcall (case 3) print the same three 27-column fields: unit, group
                    ' and all-call codes. A group or all-call code shows "None" when its decode
                    ' flag is off.
                    Str1 = frmMain.lblUnitCall.Text + ": " & RadioData.UserPrefs.Inband_DTMF_Selcall_DecNumb(Chan)
                    ' IIf evaluates both branches, so the code array is read even when the flag is
                    ' off. Only the chosen value is printed.
                    Str2 = IIf(RadioData.UserPrefs.AnaInBndDecGroupCall(Chan) = True, RadioData.UserPrefs.Inband_DTMF_Selcall_GroupCall(Chan), "None")
                    Str2 = frmMain.lblGrpCall.Text + ": " + Str2
                    str3 = IIf(RadioData.UserPrefs.AnaInBndDecAllCall(Chan) = True, RadioData.UserPrefs.Inband_DTMF_Selcall_AllCall(Chan), "None")
                    str3 = frmMain.lblAllCall.Text + ": " + str3

                    .AppendText(Str1 + Space(27 - Len(Str1)) + Str2 + Space(27 - Len(Str2)) + str3 + vbCrLf)

                Case 3

                    Str = frmMain.lblPagingDecode.Text + Space(27 - Len(frmMain.lblPagingDecode.Text)) + frmMain.rbRXInbandANI_Selcall.Text
                    Str1 = ""
                    .AppendText(Str + Space(50 - Len(Str)) + Str1 + vbCrLf)

                    Str1 = frmMain.lblUnitCall.Text + ": " & RadioData.UserPrefs.Inband_DTMF_Selcall_DecNumb(Chan)
                    Str2 = IIf(RadioData.UserPrefs.AnaInBndDecGroupCall(Chan) = True, RadioData.UserPrefs.Inband_DTMF_Selcall_GroupCall(Chan), "None")
                    Str2 = frmMain.lblGrpCall.Text + ": " + Str2
                    str3 = IIf(RadioData.UserPrefs.AnaInBndDecAllCall(Chan) = True, RadioData.UserPrefs.Inband_DTMF_Selcall_AllCall(Chan), "None")
                    str3 = frmMain.lblAllCall.Text + ": " + str3

                    .AppendText(Str1 + Space(27 - Len(Str1)) + Str2 + Space(27 - Len(Str2)) + str3 + vbCrLf)
            End Select
            'Show Paging decode IF THERE IS PAGING THEN OTHER DECODE ITEMS
            Select Case (RadioData.UserPrefs.RXInbandANIMode(Chan))
                ' These extra options only apply when some paging decode is active. They print as
                ' four rows of two Yes/No columns, with the last row's right column left empty.
                Case (1), (2), (3)
                    ' Decode RING TONE ON and DISABLE RING TONE ENABLE
                    Str = frmMain.chkRingTonePagDec.Text + Space(27 - Len(frmMain.chkRingTonePagDec.Text)) + BoolYesNo(RadioData.UserPrefs.AnaInBndDecRingTone(Chan))
                    Str1 = frmMain.chkDisableRingToneEnable.Text + Space(27 - Len(frmMain.chkDisableRingToneEnable.Text)) + BoolYesNo(RadioData.UserPrefs.RF_DisRemindRing(Chan))
                    .AppendText(Str + Space(50 - Len(Str)) + Str1 + vbCrLf)

                    ' Decode TRANSPOND and DECODE W/SUBTONE
                    Str = frmMain.ChkDecod_w_SubtonePagDec.Text + Space(27 - Len(frmMain.ChkDecod_w_SubtonePagDec.Text)) + BoolYesNo(RadioData.UserPrefs.AnaInBndDecodewSubtone(Chan))
                    Str1 = frmMain.chkTranspondPagDec.Text + Space(27 - Len(frmMain.chkTranspondPagDec.Text)) + BoolYesNo(RadioData.UserPrefs.AnaInBndDecTranspond(Chan))
                    .AppendText(Str + Space(50 - Len(Str)) + Str1 + vbCrLf)

                    ' squelch channel on SELECT and Decode DECODING W/O DE-EMPHASIS
                    Str = frmMain.chkSQ_Chan_SelPagDec.Text + Space(27 - Len(frmMain.chkSQ_Chan_SelPagDec.Text)) + BoolYesNo(RadioData.UserPrefs.AnaInBndDecSqOnSelect(Chan))
                    Str1 = frmMain.chkDecode_wDe_Emphasis.Text + Space(27 - Len(frmMain.chkDecode_wDe_Emphasis.Text)) + BoolYesNo(RadioData.UserPrefs.DecodeNoDeEmphsis(Chan))
                    .AppendText(Str + Space(50 - Len(Str)) + Str1 + vbCrLf)

                    ' Autoreset and Nothing
                    Str = frmMain.chkAutoResetPagDec.Text + Space(27 - Len(frmMain.chkAutoResetPagDec.Text)) + BoolYesNo(RadioData.UserPrefs.AnaInBndDecAutoReset(Chan))
                    Str1 = ""
                    .AppendText(Str + Space(50 - Len(Str)) + Str1 + vbCrLf)
            End Select

        End With
    End Sub

End Module
