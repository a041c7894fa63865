' Handles editing of three serial numbers on the debug tab and keeps some channel-editor controls
' consistent with each other. For each serial-number box, Enter commits the value: the text is
' stored in RadioData.ReadOnlys, encoded as hex character codes, and sent to the radio through
' SendCommandToRadio as a "*02" command. Esc restores the shared OldValue, and leaving the box
' reloads the stored value. The other handlers link pairs of controls: the two-tone table with its
' tone fields, the call type with its code, repeater mode with TDMA mode, and ring-tone paging
' with the ring-tone disable option.
Imports System.Management

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Values match the Windows DBT_ constants that arrive as the wParam of a WM_DEVICECHANGE
    ''' message.
    ''' </summary>
    Public Enum WM_DEVICECHANGE_WPPARAMS
        DBT_CONFIGCHANGECANCELED = &H19 'A request to change the current configuration (dock or undock) has been canceled.
        DBT_CONFIGCHANGED = &H18 'The current configuration has changed, due to a dock or undock.
        DBT_CUSTOMEVENT = &H8006 'A custom event has occurred.
        DBT_DEVICEARRIVAL = &H8000 'A device or piece of media has been inserted and is now available.
        DBT_DEVICEQUERYREMOVE = &H8001 'Permission is requested to remove a device or piece of media. Any application can deny this request and cancel the removal.
        DBT_DEVICEQUERYREMOVEFAILED = &H8002 'A request to remove a device or piece of media has been canceled.
        DBT_DEVICEREMOVECOMPLETE = &H8004 'A device or piece of media has been removed.
        DBT_DEVICEREMOVEPENDING = &H8003 'A device or piece of media is about to be removed. Cannot be denied.
        DBT_DEVICETYPESPECIFIC = &H8005 'A device-specific event has occurred.
        DBT_DEVNODES_CHANGED = &H7 'A device has been added to or removed from the system.
        DBT_QUERYCHANGECONFIG = &H17 'Permission is requested to change the current configuration (dock or undock).
        DBT_USERDEFINED = &HFFFF 'The meaning of this message is user-defined. 
    End Enum

    ''' <summary>
    ''' Only Backspace, Esc and Enter are acted on; any other key falls through, so normal typing
    ''' goes on. sender is late-bound, so text, SelectionAlignment and MaxLength are resolved at run
    ''' time.
    ''' </summary>
    Private Sub rtbDebugCaseSerialNumb_KeyPress(sender As Object, e As KeyPressEventArgs) Handles rtbDebugCaseSerialNumb.KeyPress

        Dim key As Char = e.KeyChar

        Select Case key
            Case ChrW(8) 'Backsapce
                Return
            Case ChrW(27) 'Esc is pressed.  Put back the original value.
                ' OldValue is one field shared by all three serial-number boxes, and a commit in
                ' any of them updates it.
                sender.text = OldValue
                ' Replacing the text loses the paragraph alignment, so centering is set again.
                sender.SelectionAlignment = HorizontalAlignment.Center
            Case ChrW(13)
                ' Setting Handled and blanking KeyChar keeps the Enter from being inserted into
                ' the box as a line break.
                e.Handled = True
                ' A box holding only a line break is cleared, so an empty serial is stored and
                ' sent.
                If (sender.text = vbCr Or sender.text = vbLf) Then sender.text = ""
                e.KeyChar = Chr(0)
                sender.MaxLength = MyLength
                RadioData.ReadOnlys.CaseSerialN = rtbDebugCaseSerialNumb.Text
                Dim hexCaseNumber As String = ""
                ' Each character becomes its character code in hex, with no padding, for example
                ' "AB1" gives 65, 66, 49, which gives "414231".
                For i = 1 To Len(RadioData.ReadOnlys.CaseSerialN)
                    hexCaseNumber += Hex(Asc(Mid(RadioData.ReadOnlys.CaseSerialN, i, 1)))
                Next

                ' Each serial field uses its own fixed number in this slot: 1724 here, 1734 and
                ' 2038 in the two handlers below.
                Dim PC As String = "*02" & formattedHexint(1724, 4) & hexCaseNumber & vbCrLf
                ' The radio is written only here, on Enter; Backspace and Esc never send anything.
                SendCommandToRadio(PC, 2, Echo, 6)
                Cursor = Cursors.Default
                Refresh()
                lblSERIALN.Text = "Case Serial Number:  " & RadioData.ReadOnlys.CaseSerialN
                RadioData.ReadOnlys.CaseSerialN = sender.text
                ' Storing the committed text means a later Esc restores this value, not the one
                ' from before.
                OldValue = sender.text
        End Select

    End Sub

    ''' <summary>
    ''' Leaving without pressing Enter throws away the typed text and shows the last stored value
    ''' again.
    ''' </summary>
    Private Sub rtbDebugCaseSerialNumb_Leave(sender As Object, e As EventArgs) Handles rtbDebugCaseSerialNumb.Leave
        sender.text = RadioData.ReadOnlys.CaseSerialN
    End Sub

    ''' <summary>
    ''' Same flow as the case serial handler, but it stores MainPCBSerialN and uses 1734 in the
    ''' command.
    ''' </summary>
    Private Sub rtbMainDebugPCBSerialNumbb_KeyPress(sender As Object, e As KeyPressEventArgs) Handles rtbMainDebugPCBSerialNumb.KeyPress

        Dim key As Char = e.KeyChar
        Dim hexCaseNumber As String = ""

        Select Case key
            Case ChrW(8) 'Backsapce
                Return
            Case ChrW(27) 'Esc is pressed.  Put back the original value.
                sender.text = OldValue
                sender.SelectionAlignment = HorizontalAlignment.Center
            Case ChrW(13)
                e.Handled = True
                If (sender.text = vbCr Or sender.text = vbLf) Then sender.text = ""
                e.KeyChar = Chr(0)
                sender.MaxLength = MyLength
                RadioData.ReadOnlys.MainPCBSerialN = rtbMainDebugPCBSerialNumb.Text
                For i = 1 To Len(RadioData.ReadOnlys.MainPCBSerialN)
                    hexCaseNumber += Hex(Asc(Mid(RadioData.ReadOnlys.MainPCBSerialN, i, 1)))
                Next

                Dim PC As String = "*02" & formattedHexint(1734, 4) & hexCaseNumber & vbCrLf
                SendCommandToRadio(PC, 2, Echo, 6)
                Cursor = Cursors.Default
                Refresh()
                lblMainPCB_SerialN.Text = "Main PCB Serial Number:  " & RadioData.ReadOnlys.MainPCBSerialN
                OldValue = sender.text
        End Select

    End Sub

    Private Sub rtbMainDebugPCBSerialNumb_Leave(sender As Object, e As EventArgs) Handles rtbMainDebugPCBSerialNumb.Leave
        sender.text = RadioData.ReadOnlys.MainPCBSerialN
    End Sub

    ''' <summary>
    ''' Same flow again, with DMR_PCBSerialN and 2038; its label shows the bare value with no
    ''' caption prefix.
    ''' </summary>
    Private Sub rtbDMRDebugPCBSerialNumb_KeyPress(sender As Object, e As KeyPressEventArgs) Handles rtbDMRDebugPCBSerialNumb.KeyPress

        Dim key As Char = e.KeyChar
        Dim hexCaseNumber As String = ""

        Select Case key
            Case ChrW(8) 'Backsapce
                Return
            Case ChrW(27) 'Esc is pressed.  Put back the original value.
                sender.text = OldValue
                sender.SelectionAlignment = HorizontalAlignment.Center
            Case ChrW(13)
                e.Handled = True
                If (sender.text = vbCr Or sender.text = vbLf) Then sender.text = ""
                e.KeyChar = Chr(0)
                sender.MaxLength = MyLength
                RadioData.ReadOnlys.DMR_PCBSerialN = rtbDMRDebugPCBSerialNumb.Text
                For i = 1 To Len(RadioData.ReadOnlys.DMR_PCBSerialN)
                    hexCaseNumber += Hex(Asc(Mid(RadioData.ReadOnlys.DMR_PCBSerialN, i, 1)))
                Next

                Dim PC As String = "*02" & formattedHexint(2038, 4) & hexCaseNumber & vbCrLf
                SendCommandToRadio(PC, 2, Echo, 6)
                Cursor = Cursors.Default
                Refresh()
                lblDMR_PCB_SerialN.Text = RadioData.ReadOnlys.DMR_PCBSerialN

                OldValue = sender.text
        End Select
    End Sub

    Private Sub rtbDMRDebugPCBSerialNumb_Leave(sender As Object, e As EventArgs) Handles rtbDMRDebugPCBSerialNumb.Leave
        sender.text = RadioData.ReadOnlys.DMR_PCBSerialN
    End Sub

#Region "Conventional Channel - CAI"

    ''' <summary>
    ''' While Reading is True this does nothing, so loading data into the combo box does not
    ''' overwrite the tone fields.
    ''' </summary>
    Private Sub cmbEditAnalogCntl2ToneTbl_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbEditAnalogCntl2ToneTbl.SelectedIndexChanged

        If (Reading = True) Then
            Return
        End If

        Dim tblIndex As Short = cmbEditAnalogCntl2ToneTbl.SelectedIndex

        ' Index 0 is the custom entry: the custom tone panel is unlocked and the control type is
        ' set to index 2.
        If (tblIndex = 0) Then
            tlpCust2Tone.Enabled = True
            cmbEditAnalogCntlType.SelectedIndex = 2
        Else
            tlpCust2Tone.Enabled = False
            cmbEditAnalogCntlType.SelectedIndex = 1
            ' Combo index n reads TwoToneTable(n - 1), for example index 3 reads entry 2; tones
            ' are rounded to one decimal, so 1234.56 shows as 1234.6.
            rtbEditAnalogTone1.Text = Math.Round(RadioData.TwoToneTable(tblIndex - 1).Tone1, 1)
            rtbEditAnalogTone2.Text = Math.Round(RadioData.TwoToneTable(tblIndex - 1).Tone2, 1)
            rtbEditAnalogToneDur1.Text = Conv2ToneDuration(RadioData.TwoToneTable(tblIndex - 1).Duration1)
            rtbEditAnalogToneDur2.Text = Conv2ToneDuration(RadioData.TwoToneTable(tblIndex - 1).Duration1)
            ' Setting Text resets alignment, so all four fields are centered again.
            rtbEditAnalogTone1.SelectionAlignment = HorizontalAlignment.Center
            rtbEditAnalogTone2.SelectionAlignment = HorizontalAlignment.Center
            rtbEditAnalogToneDur1.SelectionAlignment = HorizontalAlignment.Center
            rtbEditAnalogToneDur2.SelectionAlignment = HorizontalAlignment.Center
        End If

    End Sub

    ''' <summary>
    ''' Index 3 fixes the code at 16777215 (&amp;HFFFFFF) and index 0 fixes it at 0; both lock the
    ''' box. Any other index unlocks the box and keeps whatever code it holds.
    ''' </summary>
    Private Sub cmbCont_CallType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbCont_CallType.SelectedIndexChanged
        If (cmbCont_CallType.SelectedIndex = 3) Then
            rtbContCode.Text = "16777215"
            rtbContCode.Enabled = False
        ElseIf (cmbCont_CallType.SelectedIndex = 0) Then
            rtbContCode.Text = "0"
            rtbContCode.Enabled = False
        Else
            rtbContCode.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' MouseDown fires before the list opens and a new item is picked, so ChanTypeIndex holds the
    ''' selection from before the change.
    ''' </summary>
    Private Sub cbChanType_MouseDown(sender As Object, e As MouseEventArgs) Handles cbChanType.MouseDown
        ChanTypeIndex = cbChanType.SelectedIndex
    End Sub

    Private Sub frmMain_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress
    End Sub

    ''' <summary>
    ''' A CheckBox toggles Checked before raising Click, so Checked here is the new state.
    ''' </summary>
    Private Sub chkRepeaterModeEn_Click(sender As Object, e As EventArgs) Handles chkRepeaterModeEn.Click
        If (chkRepeaterModeEn.Checked) Then
            pnlTDMAMode.Enabled = False
            ' This raises cmbTDMAMode_SelectedIndexChanged, which re-enables chkRepeaterModeEn, so
            ' the box stays usable while TDMA mode is locked at 0.
            cmbTDMAMode.SelectedIndex = 0
        Else
            pnlTDMAMode.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Repeater mode can be changed only while TDMA mode is index 0, which mirrors the lock set in
    ''' chkRepeaterModeEn_Click.
    ''' </summary>
    Private Sub cmbTDMAMode_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbTDMAMode.SelectedIndexChanged
        If (cmbTDMAMode.SelectedIndex = 0) Then
            chkRepeaterModeEn.Enabled = True
        Else
            chkRepeaterModeEn.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Unchecking paging both disables and clears the dependent option, so it cannot stay checked
    ''' while hidden from change.
    ''' </summary>
    Private Sub chkRingTonePagDec_Click(sender As Object, e As EventArgs) Handles chkRingTonePagDec.Click
        If (chkRingTonePagDec.Checked) Then
            chkDisableRingToneEnable.Enabled = True
        Else
            chkDisableRingToneEnable.Enabled = False
            chkDisableRingToneEnable.Checked = False
        End If
    End Sub
#End Region

End Class
