' Edits DMR contacts, the three scan-timing boxes and the channel grid, and copies the on-screen
' channel into UserPrefs arrays indexed by chanselect. A click or key-up in the grid first closes
' any open sub-panel through its OK handler. It then calls SaveChannel for the channel still in
' the editor. Only when that returns True do chanselect and LoadChannel move to the new row.
' Reading suppresses that save, and OldValue and MyLength are single fields shared by all three
' scan boxes.
Imports LANRADOR.Types.RadioData

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "Contact List Functions"
    ''' <summary>
    ''' Rebuilds the TX contact combo with "None" at index 0, followed by each of the 48 contact
    ''' slots whose SetDMRCallType text is not "None".
    ''' </summary>
    Private Sub Load_DMRContactCombo()
        Dim DMR_Call_String As String = ""
        Dim I As Integer
        cmbDMR_TX_Prim_Contact.Items.Clear()
        cmbDMR_TX_Prim_Contact.Items.Add("None")

        For I = 0 To 47
            DMR_Call_String = SetDMRCallType(I)
            If DMR_Call_String <> "None" Then
                ' Item text is the stored contact name, a space, then the call type string.
                cmbDMR_TX_Prim_Contact.Items.Add(UserPrefs.Contact_ListName(I) & " " & SetDMRCallType(I))
            End If
        Next
    End Sub
    '
    Private Sub cmdDMRContactSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdDMRContactSave.Click
        'Save Current TX Contact List data to correct spot
        Dim ErrMsg As Boolean
        'Check for valid selection.
        ErrMsg = (cmbCont_CallType.SelectedIndex = 1 Or cmbCont_CallType.SelectedIndex = 2) And Val(rtbContCode.Text) = 0
        ' Indexes 1 and 2 are the Group and Individual types named in the message; Val returns 0
        ' for empty or non-numeric text, so a blank or lettered code is rejected too.
        If ErrMsg Then
            MsgBox("Control Code cannot be ""0"" with Contact types Group or Individual.", MsgBoxStyle.Information, "Contact Code Error!")
            Exit Sub
        End If
        'Save contact info
        UserPrefs.Contact_ListName(ContactSelect) = rtbContactName.Text
        ' Val keeps only the leading number, so "12ab" is stored as 12.
        UserPrefs.Contact_ListCode(ContactSelect) = Val(rtbContCode.Text)
        UserPrefs.Contact_ListType(ContactSelect) = cmbCont_CallType.SelectedIndex
        'load the list into the TX contact combo box
        LoadDMRContacts()
        Load_DMRContactCombo()
        'Now fill in the Channel TX Contact selection
        ErrMsg = cbChanType.Text = "DMR" Or cbChanType.Text = "Mixed Mode"
        If ErrMsg Then
            ' A stored contact of 0 is shown as blank text rather than as the "None" item.
            If UserPrefs.DMR_TX_Prim_Contact(chanselect) = 0 Then
                cmbDMR_TX_Prim_Contact.Text = ""
            Else
                cmbDMR_TX_Prim_Contact.SelectedIndex = UserPrefs.DMR_TX_Prim_Contact(chanselect)
            End If
        End If
    End Sub
    '
    Private Sub cmdDMRContactCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdDMRContactCancel.Click
        'Resets Contacts form if changes are canceled.
        Reading = True
        ' With Reading True, the writes below restore the stored values for ContactSelect without
        ' being treated as user edits.
        rtbContactName.Text = UserPrefs.Contact_ListName(ContactSelect)
        rtbContactName.SelectionAlignment = HorizontalAlignment.Center
        cmbCont_CallType.SelectedIndex = UserPrefs.Contact_ListType(ContactSelect)
        rtbContCode.Text = UserPrefs.Contact_ListCode(ContactSelect)
        rtbContCode.SelectionAlignment = HorizontalAlignment.Center
        Reading = False
    End Sub
#End Region

#Region "Radio Channel Utilities"

    ''' <summary>
    ''' Shared by all three scan boxes; MyLength and OldValue hold whichever box was entered last,
    ''' and OldValue is what Escape or a failed range check reverts to.
    ''' </summary>
    Private Sub rtbScan_Enter(ByVal sender As Object, ByVal e As System.EventArgs) _
     Handles rtbScanResDel.Enter, rtbScan_2.Enter, rtbResDelAftTx.Enter
        ' Save current MaxLength so it can be restored later
        MyLength = sender.MaxLength
        OldValue = sender.text
        sender.SelectionAlignment = HorizontalAlignment.Center
    End Sub
    '
    Private Sub rtbScan_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) _
    Handles rtbResDelAftTx.KeyDown, rtbScanResDel.KeyDown, rtbScan_2.KeyDown
        MyLength = sender.MaxLength
        If e.KeyCode = Keys.Enter Then
            ' On Enter, MaxLength is clamped to the current length so the line break the box would
            ' insert does not fit; KeyPress restores the saved length.
            sender.MaxLength = sender.TextLength
        End If
    End Sub
    '
    Private Sub rtbScan_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) _
    Handles rtbResDelAftTx.KeyPress, rtbScanResDel.KeyPress, rtbScan_2.KeyPress

        Select Case e.KeyChar
            ' Backspace passes through untouched.
            Case ChrW(Keys.Back)
                Exit Sub
            Case ChrW(Keys.Escape)
                ' Escape reverts to the value saved on entry or at the last Enter commit.
                sender.text = OldValue
            Case ChrW(Keys.Enter)
                e.Handled = True
                ' Text that is only a line break is treated as empty.
                If sender.text = vbCr Or sender.text = vbLf Then
                    sender.text = ""   ' Empty it out.
                End If
                e.KeyChar = vbNullChar
                sender.MaxLength = MyLength  ' Restore MaxLength.
                ' Enter commits by running the same range check and conversion as leaving the box,
                ' then records the result so a later Escape reverts to it.
                rtbScan_Leave(sender, New System.EventArgs())
                OldValue = sender.text
            Case Else
                ' Only digits and one decimal point get through: the range check cannot read a
                ' second point.
                If InStr("0123456789.", e.KeyChar) = 0 Or (e.KeyChar = "." And InStr(sender.Text, ".") > 0 And InStr(sender.SelectedText, ".") = 0) Then
                    ' A second point is let through only when the selection contains the existing
                    ' one, because the typed key replaces the selection.
                    e.Handled = True   '  Disables all characters except 0-9 and the decimal point.
                End If
        End Select
    End Sub
    '
    Private Sub rtbScan_Leave(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles rtbScanResDel.Leave, rtbScan_2.Leave, rtbResDelAftTx.Leave
        ' restore MaxLength to full value when exiting.
        sender.MaxLength = MyLength
        ' A failed range check reverts the text, keeps focus in the box and selects the whole
        ' entry for retyping.
        If Not CompareMinMaxRTB(sender) Then
            sender.Text = OldValue
            sender.Focus()
            sender.Select(0, sender.Text.Length)
        Else
            Select Case sender.name
                Case rtbScanResDel.Name
                    ' Values above 7.96 are stored as 255. Otherwise value times 32 is stored and
                    ' CByte rounds it: 1.5 gives 48, and 0.1 gives 3.2, stored as 3.
                    If Val(rtbScanResDel.Text) > Val("7.96") Then
                        ScanInfo.ResDel = 255
                    Else
                        ScanInfo.ResDel = CByte(CSng(rtbScanResDel.Text) * 32)
                    End If
                Case rtbScan_2.Name
                    If Val(rtbScan_2.Text) > Val("7.96") Then
                        ScanInfo.PrioScanLookTime = 255
                    Else
                        ScanInfo.PrioScanLookTime = CByte(CSng(rtbScan_2.Text) * 32)
                    End If
                Case rtbResDelAftTx.Name
                    If Val(rtbResDelAftTx.Text) > Val("7.96") Then
                        ScanInfo.ResDelAftTx = 255
                    Else
                        ScanInfo.ResDelAftTx = CByte(CSng(rtbResDelAftTx.Text) * 32)
                    End If
            End Select
        End If
        sender.SelectionAlignment = HorizontalAlignment.Center
    End Sub

    ''' <summary>
    ''' Runs the close-panel, save and load sequence described above; if the save fails, the grid is
    ''' pointed back at the old row and chanselect does not change.
    ''' </summary>
    Private Sub dgvChSelect_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) _
    Handles dgvChSelect.KeyUp
        ' Reading is put back to its value on entry once LoadChannel has run.
        Dim saveReading As Boolean = Reading
        'check for panel being open.  If open close it.
        If Active_Form = pnlDMR_TX_ContactList.Name Then
            cmdDMR_TX_ContListOK_Button_Click(cmdDMR_TX_ContListOK_Button, New System.EventArgs())
        ElseIf Active_Form = pnP1AnalogControlsList.Name Then
            cmdP1AnalogControlsListOK_Click(cmdP1AnalogControlsListOK, New System.EventArgs())
        ElseIf Active_Form = pnlPagingDecode.Name Then
            cmdPagingDecodeOK_Click(cmdPagingDecodeOK, New System.EventArgs())
        End If
        Active_Form = ""
        ' While Reading is True, the channel in the editor is not saved before switching.
        If Not Reading Then
            If Not SaveChannel() Then
                dgvChSelect.ClearSelection()
                ' Reselects the row of the channel still in the editor, so the grid and the fields
                ' agree.
                dgvChSelect.CurrentCell = dgvChSelect.Rows(chanselect).Cells(0)
                dgvChSelect.Rows(chanselect).Selected = True
                Exit Sub
            End If
        End If
        '
        chanselect = dgvChSelect.CurrentCell.RowIndex
        LoadChannel()
        Reading = saveReading

    End Sub

    ''' <summary>
    ''' Same sequence as the key-up handler. It also updates the 1-based channel label, where row 0
    ''' shows "Channel 1", and moves focus to the name box.
    ''' </summary>
    Private Sub dgvChSelect_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvChSelect.Click
        Dim saveReading As Boolean = Reading
        'check for panel being open.  If open close it.
        If Active_Form = pnlDMR_TX_ContactList.Name Then
            cmdDMR_TX_ContListOK_Button_Click(cmdDMR_TX_ContListOK_Button, New System.EventArgs())
        ElseIf Active_Form = pnP1AnalogControlsList.Name Then
            cmdP1AnalogControlsListOK_Click(cmdP1AnalogControlsListOK, New System.EventArgs())
        ElseIf Active_Form = pnlPagingDecode.Name Then
            cmdPagingDecodeOK_Click(cmdPagingDecodeOK, New System.EventArgs())
        End If
        Active_Form = ""
        If Not Reading Then
            If Not SaveChannel() Then
                dgvChSelect.ClearSelection()
                dgvChSelect.CurrentCell = dgvChSelect.Rows(chanselect).Cells(0)
                dgvChSelect.Rows(chanselect).Selected = True
                Exit Sub
            End If
        End If
        '
        chanselect = dgvChSelect.CurrentCell.RowIndex
        lblChTabChan.Text = "Channel " & (chanselect + 1).ToString
        LoadChannel()
        Reading = saveReading
        rtbChanName.Focus()
    End Sub

#End Region

#Region "Save Current Channel"

    ''' <summary>
    ''' Writes every field of the current channel into UserPrefs and returns False when validation
    ''' fails. The name, type and flags are written even then, and a blank RX or TX frequency is
    ''' stored as 0.
    ''' </summary>
    Public Function SaveChannel() As Boolean
        Dim Msg As String = ""
        Dim MsgTitle As String = ""
        Dim ErrorFlag As Boolean = True
        Dim DataString As String
        Dim DataNum As Integer
        'Save current name and type to correct spot
        UserPrefs.ChanName(chanselect) = rtbChanName.Text
        LoadChanName()
        UserPrefs.TypeFlag(chanselect) = cbChanType.SelectedIndex
        'Save current channel data to correct spot
        Select Case cbChanType.SelectedIndex
            ' Index 0 (off), 1 (analog), 2 (DMR) and 3 (mixed mode) each use their own save
            ' routine. A False from SaveChanAnalog shows no message here, because Msg stays empty.
            Case 0
                SaveChanOFF()
            Case 1
                ErrorFlag = SaveChanAnalog()
            ' For DMR, a blank or None contact is rejected only when a TX frequency is entered, so
            ' a receive-only DMR channel may have no contact.
            Case 2  'DMR Channel
                'Check for valid selection.
                If (InStr(cmbDMR_TX_Prim_Contact.Text, "None") > 0 Or cmbDMR_TX_Prim_Contact.Text = "") _
                And Not rtbTxFreq.Text = "" Then
                    ErrorFlag = False
                    Msg = "TX Contact cannot be left blank or None."
                    MsgTitle = "Invalid TX Contact."
                Else
                    'Select TX contact.
                    SaveChanDMR()
                End If
            ' Mixed mode always requires a TX contact, whatever the TX frequency.
            Case 3
                'Check for valid TX Contact selection
                If InStr(cmbDMR_TX_Prim_Contact.Text, "None") > 0 Or cmbDMR_TX_Prim_Contact.Text = "" Then
                    ErrorFlag = False
                    Msg = "TX Contact cannot be left blank or None."
                    MsgTitle = "Invalid TX Contact."
                Else
                    SaveChanMixed()
                End If

        End Select
        'save TX and RX frequency
        If Not cmbFrqTable.SelectedIndex = 0 Then
            If VHFmodel Then
                ' The table value is padded to four digits and split into two-digit halves, each
                ' BCD-converted: 1234 gives "12" for byte 0 and "34" for byte 1.
                UserPrefs.RXFreq(chanselect, 0) = BinToBcd(CByte(Strings.Left(Format(VHF_Freq_Table(cmbFrqTable.SelectedIndex - 1), "0000"), 2)))
                UserPrefs.RXFreq(chanselect, 1) = BinToBcd(CByte(Strings.Right(Format(VHF_Freq_Table(cmbFrqTable.SelectedIndex - 1), "0000"), 2)))
                UserPrefs.TXFreq(chanselect, 0) = BinToBcd(CByte(Strings.Left(Format(VHF_Freq_Table(cmbFrqTable.SelectedIndex - 1), "0000"), 2)))
                UserPrefs.TXFreq(chanselect, 1) = BinToBcd(CByte(Strings.Right(Format(VHF_Freq_Table(cmbFrqTable.SelectedIndex - 1), "0000"), 2)))
            Else
                UserPrefs.RXFreq(chanselect, 0) = BinToBcd(CByte(Strings.Left(Format(UHF_Freq_Table(cmbFrqTable.SelectedIndex - 1), "0000"), 2)))
                UserPrefs.RXFreq(chanselect, 1) = BinToBcd(CByte(Strings.Right(Format(UHF_Freq_Table(cmbFrqTable.SelectedIndex - 1), "0000"), 2)))
                UserPrefs.TXFreq(chanselect, 0) = BinToBcd(CByte(Strings.Left(Format(UHF_Freq_Table(cmbFrqTable.SelectedIndex - 1), "0000"), 2)))
                UserPrefs.TXFreq(chanselect, 1) = BinToBcd(CByte(Strings.Right(Format(UHF_Freq_Table(cmbFrqTable.SelectedIndex - 1), "0000"), 2)))
            End If
        Else
            ' An off channel stores zero for both frequencies.
            If cbChanType.SelectedIndex = 0 Then
                UserPrefs.TXFreq(chanselect, 0) = 0
                UserPrefs.TXFreq(chanselect, 1) = 0
                UserPrefs.RXFreq(chanselect, 0) = 0
                UserPrefs.RXFreq(chanselect, 1) = 0
            Else
                ' A blank TX frequency is allowed and stored as 0.
                If rtbTxFreq.Text = "" Then
                    UserPrefs.TXFreq(chanselect, 0) = 0
                    UserPrefs.TXFreq(chanselect, 1) = 0
                Else
                    ' The box holds MHz, so it is scaled to Hz for strToFreq. The result is split
                    ' into high and low bytes: 4660 gives 18 and 52.
                    DataString = CStr(CDbl(rtbTxFreq.Text) * 1000000)
                    DataNum = strToFreq(DataString)
                    UserPrefs.TXFreq(chanselect, 0) = CByte(Fix(DataNum / 256) And 255)
                    UserPrefs.TXFreq(chanselect, 1) = CByte(DataNum And 255)
                End If
                If rtbRxFreq.Text = "" Then
                    ' A blank RX frequency fails the save, but the remaining fields are still
                    ' written below.
                    ErrorFlag = False
                    Msg = "RX Frequency is blank for a custom frequency."
                    MsgTitle = "Blank frequency"
                Else
                    DataString = CStr(CDbl(rtbRxFreq.Text) * 1000000)
                    DataNum = strToFreq(DataString)
                    UserPrefs.RXFreq(chanselect, 0) = CByte(Fix(DataNum / 256) And 255)
                    UserPrefs.RXFreq(chanselect, 1) = CByte(DataNum And 255)
                End If
            End If
        End If
        UserPrefs.AnaSquelch(chanselect) = cmbAnalogSquelch.SelectedIndex
        UserPrefs.DMRSquelch(chanselect) = cmbDMRSquelch.SelectedIndex
        ' IIf returns Object, which is converted back to the field's type on assignment.
        UserPrefs.RF_MonitorLO_En(chanselect) = IIf(chkMonitorLO.Checked, True, False)
        UserPrefs.RF_ScanResumeEn(chanselect) = IIf(chkScanResume.Checked, True, False)
        UserPrefs.RF_RxRogerBeep(chanselect) = IIf(chkRxRogerBeep.Checked, True, False)
        UserPrefs.RF_TxInhibitEn(chanselect) = IIf(chkTxInhibit.Checked, True, False)
        UserPrefs.RF_TXBeepEn(chanselect) = IIf(chkTxClearToTalkEna.Checked, True, False)
        ' A message appears only for failures that set Msg; a False from SaveChanAnalog stays
        ' silent here.
        If Not ErrorFlag And Msg <> "" Then
            MsgBox(Msg, vbInformation, MsgTitle)
        End If
        ' The caller stays on this channel when the result is False.
        SaveChannel = ErrorFlag
    End Function
#End Region
End Class
