' Moves radio data between the serial link and the main form's controls, and keeps the menus in
' step with the connection. A factory-restore routine reads the radio's whole memory into
' Comm.inbuf, then streams a 32-byte block of it back as one flash command. The menu routines
' switch items on and off by link state, by the active screen mode (tuning, terminal or normal
' editing) and by WaitForModel; EnableMenus_wComm writes the "Connected" label text that
' EnableMenus later tests. LoadMainFormData fills every tab from Types.RadioData after a read or
' file open. It picks the model, sizes the channel grid to 20 rows before the loaders index it,
' and holds Globals.Reading true while it works.
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Checks that the radio answers, reads all its data into Comm.inbuf, then writes bytes 1760
    ''' through 1791 back in 31 SendCommandToRadio calls: one byte per call, except the last call,
    ''' which carries two.
    ''' </summary>
    Private Sub cmdFactory_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdFactory.Click
        'This routine should only be used in emergencies to program factory default settings in
        'to the radio. You will lose all the data stored in the radio (except the hidden info)
        'So any modification will have to be done after uploading it.
        Dim sendstring As String
        Dim k As Integer
        Dim storestring As String = ""
        Dim i As String = ""
        Dim V As Single
        Dim rchar As Byte
        Dim headerstring As String = ""


        ' If no model reply comes back, the routine beeps, warns, shows the form again and quits
        ' before any data is read or sent.
        If Not Comm.ListenForModel(rchar, i, V, Globals.MemMapId) Then  'if not there
            Beep()
            MsgBox("Radio is not detected or is busy! Please wait" & vbCrLf & "before trying again.", MsgBoxStyle.Critical, "No Radio!")
            Me.Show()
            Exit Sub
        End If
        pnlStatus.Visible = True
        pnlStatus.Enabled = True
        LabelStatus.Text = "Reading Tune Data"
        ' Every byte sent below is taken from inbuf as filled by this read. A False result ends
        ' the routine before anything is written.
        If Comm.ListenForAllData = False Then Exit Sub  'gets all the current data

        LabelStatus.Text = "Programming Saved Tune Data"
        ' The first chunk carries the "*02" prefix, the address 1792 formatted to four characters
        ' and the first data byte as two hex characters. Later chunks carry only data characters
        ' with no prefix of their own.
        headerstring = TuningComm.formattedHexint(1792, 4) 'first location to be erased
        storestring = TuningComm.formattedHex(Comm.inbuf(1760), 2)
        sendstring = "*02" & headerstring & storestring
        k = 2 'Flash erase
        TuningComm.SendCommandToRadio(sendstring, k, Comm.Echo, 6)

        ' These blocks run in ascending inbuf order, so the characters sent across all calls list
        ' bytes 1760 to 1791 in sequence after the header. Reordering or dropping a block shifts
        ' every later byte.
        storestring = TuningComm.formattedHex(Comm.inbuf(1761), 2)
        k = 2 'Flash erase
        TuningComm.SendCommandToRadio(storestring, k, Comm.Echo, 6)

        storestring = TuningComm.formattedHex(Comm.inbuf(1762), 2)
        k = 2 'Flash erase
        TuningComm.SendCommandToRadio(storestring, k, Comm.Echo, 6)

        storestring = TuningComm.formattedHex(Comm.inbuf(1763), 2)
        k = 2 'Flash erase
        TuningComm.SendCommandToRadio(storestring, k, Comm.Echo, 6)

        storestring = TuningComm.formattedHex(Comm.inbuf(1764), 2)
        k = 2 'Flash erase
        TuningComm.SendCommandToRadio(storestring, k, Comm.Echo, 6)

        storestring = TuningComm.formattedHex(Comm.inbuf(1765), 2)
        k = 2 'Flash erase
        TuningComm.SendCommandToRadio(storestring, k, Comm.Echo, 6)

        storestring = TuningComm.formattedHex(Comm.inbuf(1766), 2)
        k = 2 'Flash erase
        TuningComm.SendCommandToRadio(storestring, k, Comm.Echo, 6)

        storestring = TuningComm.formattedHex(Comm.inbuf(1767), 2)
        k = 2 'Flash erase
        TuningComm.SendCommandToRadio(storestring, k, Comm.Echo, 6)

        storestring = TuningComm.formattedHex(Comm.inbuf(1768), 2)
        k = 2 'Flash erase
        TuningComm.SendCommandToRadio(storestring, k, Comm.Echo, 6)

        storestring = TuningComm.formattedHex(Comm.inbuf(1769), 2)
        k = 2 'Flash erase
        TuningComm.SendCommandToRadio(storestring, k, Comm.Echo, 6)

        storestring = TuningComm.formattedHex(Comm.inbuf(1770), 2)
        k = 2 'Flash erase
        TuningComm.SendCommandToRadio(storestring, k, Comm.Echo, 6)

        storestring = TuningComm.formattedHex(Comm.inbuf(1771), 2)
        k = 2 'Flash erase
        TuningComm.SendCommandToRadio(storestring, k, Comm.Echo, 6)

        storestring = TuningComm.formattedHex(Comm.inbuf(1772), 2)
        k = 2 'Flash erase
        TuningComm.SendCommandToRadio(storestring, k, Comm.Echo, 6)

        storestring = TuningComm.formattedHex(Comm.inbuf(1773), 2)
        k = 2 'Flash erase
        TuningComm.SendCommandToRadio(storestring, k, Comm.Echo, 6)

        storestring = TuningComm.formattedHex(Comm.inbuf(1774), 2)
        k = 2 'Flash erase
        TuningComm.SendCommandToRadio(storestring, k, Comm.Echo, 6)

        storestring = TuningComm.formattedHex(Comm.inbuf(1775), 2)
        k = 2 'Flash erase
        TuningComm.SendCommandToRadio(storestring, k, Comm.Echo, 6)

        storestring = TuningComm.formattedHex(Comm.inbuf(1776), 2)
        k = 2 'Flash erase
        TuningComm.SendCommandToRadio(storestring, k, Comm.Echo, 6)

        storestring = TuningComm.formattedHex(Comm.inbuf(1777), 2)
        k = 2 'Flash erase
        TuningComm.SendCommandToRadio(storestring, k, Comm.Echo, 6)

        storestring = TuningComm.formattedHex(Comm.inbuf(1778), 2)
        k = 2 'Flash erase
        TuningComm.SendCommandToRadio(storestring, k, Comm.Echo, 6)

        storestring = TuningComm.formattedHex(Comm.inbuf(1779), 2)
        k = 2 'Flash erase
        TuningComm.SendCommandToRadio(storestring, k, Comm.Echo, 6)

        storestring = TuningComm.formattedHex(Comm.inbuf(1780), 2)
        k = 2 'Flash erase
        TuningComm.SendCommandToRadio(storestring, k, Comm.Echo, 6)

        storestring = TuningComm.formattedHex(Comm.inbuf(1781), 2)
        k = 2 'Flash erase
        TuningComm.SendCommandToRadio(storestring, k, Comm.Echo, 6)

        storestring = TuningComm.formattedHex(Comm.inbuf(1782), 2)
        k = 2 'Flash erase
        TuningComm.SendCommandToRadio(storestring, k, Comm.Echo, 6)

        storestring = TuningComm.formattedHex(Comm.inbuf(1783), 2)
        k = 2 'Flash erase
        TuningComm.SendCommandToRadio(storestring, k, Comm.Echo, 6)

        storestring = TuningComm.formattedHex(Comm.inbuf(1784), 2)
        k = 2 'Flash erase
        TuningComm.SendCommandToRadio(storestring, k, Comm.Echo, 6)

        storestring = TuningComm.formattedHex(Comm.inbuf(1785), 2)
        k = 2 'Flash erase
        TuningComm.SendCommandToRadio(storestring, k, Comm.Echo, 6)

        storestring = TuningComm.formattedHex(Comm.inbuf(1786), 2)
        k = 2 'Flash erase
        TuningComm.SendCommandToRadio(storestring, k, Comm.Echo, 6)

        storestring = TuningComm.formattedHex(Comm.inbuf(1787), 2)
        k = 2 'Flash erase
        TuningComm.SendCommandToRadio(storestring, k, Comm.Echo, 6)

        storestring = TuningComm.formattedHex(Comm.inbuf(1788), 2)
        k = 2 'Flash erase
        TuningComm.SendCommandToRadio(storestring, k, Comm.Echo, 6)

        storestring = TuningComm.formattedHex(Comm.inbuf(1789), 2)
        k = 2 'Flash erase
        TuningComm.SendCommandToRadio(storestring, k, Comm.Echo, 6)

        ' The final chunk joins the last two bytes and appends vbCrLf. It is the only chunk with a
        ' line ending, so it closes the command text.
        storestring = TuningComm.formattedHex(Comm.inbuf(1790), 2) + TuningComm.formattedHex(Comm.inbuf(1791), 2)
        sendstring = storestring & vbCrLf
        k = 2 'Flash erase
        TuningComm.SendCommandToRadio(sendstring, k, Comm.Echo, 6)

        ' The status panel is hidden and the cursor reset only on this success path.
        MsgBox("Finished programming saved values.", MsgBoxStyle.Information, "Done Programming")
        pnlStatus.Visible = False
        pnlStatus.Enabled = False
        Me.Cursor = Cursors.Default
    End Sub


    ''' <summary>
    ''' Marks the link as down and locks out radio actions in whichever screen mode is active.
    ''' </summary>
    Public Sub DisableMenusNoComm()
        lblComStatus.Text = "Dis-Connected"
        lblComStatus.ForeColor = Color.Red
        ' Clearing the shortcut stops the terminal from being opened by keyboard while
        ' disconnected. EnableMenus_wComm puts it back.
        mradioTerminal.ShortcutKeys = Keys.None
        ' In tuning mode, any tuning in progress is cancelled, every tune button is disabled, and
        ' the tune screen is left by clicking Exit in code.
        If tmsTuneRadio.Checked Then
            cmdCancel_Click(New Object, New EventArgs)
            cmdFreqTune.Enabled = False
            _cmdTune_3.Enabled = False
            cmdVoiceTune.Enabled = False
            cmdPowerTune.Enabled = False
            cmdDTMFTune.Enabled = False
            cmdReset.Enabled = False
            cmdExit.PerformClick()
        ElseIf mradioTerminal.Checked Then
            ' In terminal mode nothing else is changed.
            Exit Sub
        Else
            ' In normal mode the Edit and Radio menus are disabled and any open drop-down is
            ' closed as well.
            _menuEdit_0.Enabled = False
            _menuEdit_0.HideDropDown()
            _menuRadio_0.Enabled = False
            _menuRadio_0.HideDropDown()
        End If
    End Sub

    ''' <summary>
    ''' Marks the link as up and re-enables the controls of the active screen mode. The label text
    ''' set here is what EnableMenus later compares against.
    ''' </summary>
    Public Sub EnableMenus_wComm()
        ' EnableMenus tests for exactly "Connected", so this text and that comparison must change
        ' together.
        lblComStatus.Text = "Connected"
        lblComStatus.ForeColor = Color.Black
        ' Refresh repaints the label at once rather than waiting for the next paint.
        lblComStatus.Refresh()
        mradioTerminal.ShortcutKeys = Keys.Control + Keys.Shift + Keys.LButton + Keys.Back
        ' Both firmware items are switched off first. Only the normal-mode branch below turns them
        ' back on, so they stay off in tuning and terminal modes.
        tsmradioFirmware.Enabled = False
        tsmDMR_Firmware.Enabled = False
        If tmsTuneRadio.Checked Then
            cmdFreqTune.Enabled = True
            _cmdTune_3.Enabled = True
            cmdVoiceTune.Enabled = True
            cmdPowerTune.Enabled = True
            cmdDTMFTune.Enabled = True
            cmdReset.Enabled = True
        ElseIf mradioTerminal.Checked Then
            rtbTerminal.Focus()
        Else
            _menuEdit_0.Enabled = False
            _menuRadio_0.Enabled = True
            mradioRead.Enabled = True
            tsmradioFirmware.Enabled = True
            ' DMR firmware is offered only when Globals.DigitalBoard is set.
            If Globals.DigitalBoard Then
                tsmDMR_Firmware.Enabled = True
            End If
            ' While WaitForModel is true, Edit stays disabled from the line above and Program and
            ' Tune are left as they were. Only when it is false are they enabled.
            If WaitForModel Then
            Else
                mradioProgram.Enabled = True
                tsmradioFirmware.Enabled = True
                _menuEdit_0.Enabled = True
                Me.tmsTuneRadio.Enabled = True
            End If
        End If
        Me.Cursor = Cursors.Default
    End Sub

    Public Sub DisableMenus()
        _menuFile_0.Enabled = False
        _menuEdit_0.Enabled = False
        _menuRadio_0.Enabled = False
    End Sub

    ''' <summary>
    ''' Enables menu items according to the name of the action that just finished. Every path then
    ''' hides the status panel and restores the default cursor.
    ''' </summary>
    Public Sub EnableMenus(ByVal Sending_Name As String)
        Select Case Sending_Name
            Case "mfileOpen"
                mfileSave.Enabled = True
                mfilePrint.Enabled = True
                mfilePageSetup.Enabled = True
                mfilePrintPreview.Enabled = True
                pnlMain2.Visible = True
            ' After a radio read, the same items as after a file open are enabled, plus the
            ' terminal. Program, firmware and Edit are enabled only when WaitForModel is false.
            Case "mradioRead"
                mfileSave.Enabled = True
                mfilePrint.Enabled = True
                mfilePageSetup.Enabled = True
                mfilePrintPreview.Enabled = True
                If WaitForModel Then
                Else
                    mradioProgram.Enabled = True
                    tsmradioFirmware.Enabled = True
                    _menuEdit_0.Enabled = True
                End If
                mradioTerminal.Enabled = True
                pnlMain2.Visible = True

            ' Any other name, including the empty string passed by LoadMainFormData, falls here.
            Case Else
                _menuFile_0.Enabled = True
                _menuEdit_0.Enabled = True
                ' The Radio menu depends on the label text set by EnableMenus_wComm and
                ' DisableMenusNoComm. When disconnected, the Tune item is also disabled.
                If Me.lblComStatus.Text = "Connected" Then
                    _menuRadio_0.Enabled = True
                Else
                    _menuRadio_0.Enabled = False
                    tmsTuneRadio.Enabled = False
                End If
        End Select
        pnlStatus.Visible = False
        pnlStatus.Enabled = False
        Me.Cursor = Cursors.Default
    End Sub


    ''' <summary>
    ''' Populates every tab of the form from Types.RadioData and Globals. It then re-enables the
    ''' menus and shows the main tab control; the only return path gives True.
    ''' </summary>
    Public Function LoadMainFormData() As Boolean
        Dim i As Integer
        Dim n As Short
        Dim bl1 As Boolean = False
        Dim bl2 As Boolean = False

        ' Reading stays true from here until every loader and the grid click below have run, and
        ' it is cleared before the menus are re-enabled.
        Globals.Reading = True

        ' Index 0 stays selected if no list entry matches the model name, and ModelDescription is
        ' then left unchanged.
        cmbType.SelectedIndex = 0

        n = CShort(Len(Globals.ModelName))
        ' The first entry whose leading characters equal ModelName wins. For example, ModelName
        ' "AB12" matches the entry "AB12 UHF", and that entry's index is stored in
        ' cmbTypeLastIndex.
        For i = 0 To cmbType.Items.Count - 1
            If Microsoft.VisualBasic.Left(CStr(cmbType.Items(i)), n) = Globals.ModelName Then
                Globals.ModelDescription = CStr(cmbType.Items(i))
                cmbType.SelectedIndex = i
                cmbTypeLastIndex = CShort(cmbType.SelectedIndex)
                Exit For
            End If
        Next


        'read customer id and some other customer specific information 
        rtbCustID.Text = Types.RadioData.UserPrefs.EECust
        rtbContactName.Text = Types.RadioData.UserPrefs.Contact_ListName(0)
        rtbContactName.SelectionAlignment = HorizontalAlignment.Center
        cmbCont_CallType.SelectedIndex = CInt(Types.RadioData.UserPrefs.Contact_ListType(0))
        ' Call type index 3 ignores the stored code: the box is set to 16777215 and disabled. Any
        ' other type shows the stored code and stays editable.
        If cmbCont_CallType.SelectedIndex = 3 Then
            rtbContCode.Text = "16777215"
            rtbContCode.Enabled = False
        Else
            rtbContCode.Enabled = True
            rtbContCode.Text = CStr(Types.RadioData.UserPrefs.Contact_ListCode(0))
        End If
        rtbContCode.SelectionAlignment = HorizontalAlignment.Center

        ' LoadChanName and LoadChanMode write rows 0 to 19, so the grid must have 20 rows before
        ' they run.
        dgvChSelect.RowCount = 20

        LoadChannel()

        LoadChanName()

        LoadChanMode()

        LoadRadioID()

        LoadSelcall()

        LoadWeather()

        LoadRadioOperation()
        ' Door-com settings are loaded only for R-series radios; otherwise those controls keep
        ' their current values.
        If Globals.R_Series Then
            LoadDoorCom()
        End If
        LoadScan()

        LoadDMRContactList()
        LoadDMRContacts()
        LoadAnalogControls()
        Load_P2_Controls()

        ' Calls the grid's click handler directly, so it runs once for the current selection after
        ' all data is in place.
        dgvChSelect_Click(dgvChSelect, New System.EventArgs())
        Globals.Reading = False
        EnableMenus("")
        Me.TabControl_Main.Visible = True
        On Error GoTo 0
        Me.Refresh()
        rtbChanName.Focus()
        Return True
    End Function

    ''' <summary>
    ''' Copies the 20 stored channel names into the first grid column, one row per channel.
    ''' </summary>
    Public Sub LoadChanName()
        Dim i As Integer
        For i = 0 To 19
            dgvChSelect.Rows(i).Cells(0).Value = Types.RadioData.UserPrefs.ChanName(i)
        Next i
    End Sub

    ''' <summary>
    ''' Fills the second grid column with the text SetChanSelectType returns for each channel index
    ''' 0 to 19.
    ''' </summary>
    Public Sub LoadChanMode()
        Dim i As Integer
        For i = 0 To 19
            dgvChSelect.Rows(i).Cells(1).Value = SetChanSelectType(CShort(i))
        Next i
    End Sub

    ''' <summary>
    ''' Shows the radio's read-only identity and build data, the hidden fields and the firmware
    ''' download date.
    ''' </summary>
    Public Sub LoadRadioID()


        lblFWRev.Text = FormatNumber(Globals.fwrev, 2)
        lbl_DMR_FWRev.Text = Globals.DMR_fwrev
        lblMaxFreq.Text = Types.freqToStr(Types.RadioData.ReadOnlys.RADFRQH) & " MHz"
        lblMinFreq.Text = Types.freqToStr(Types.RadioData.ReadOnlys.RADFRQL) & " MHz"
        ' The year is padded to two digits with Right("0" & year, 2): 5 gives "05 week 23" for
        ' week 23, and 12 stays "12".
        lblEEDOM.Text = Microsoft.VisualBasic.Right("0" & Types.RadioData.ReadOnlys.EEDOMYR, 2) & " week " & Types.RadioData.ReadOnlys.EEDOMWK
        lblAlignFreq.Text = Types.freqToStr(Types.RadioData.ReadOnlys.ALGNFREQ) & " MHz"
        lblSERIALN.Text = Types.RadioData.ReadOnlys.CaseSerialN
        lblMainPCB_SerialN.Text = Types.RadioData.ReadOnlys.MainPCBSerialN
        lblDMR_PCB_SerialN.Text = Types.RadioData.ReadOnlys.DMR_PCBSerialN

        lblFCCID.Text = "AIERIT" & Types.RadioData.ReadOnlys.FCC_ID
        ' The IC suffix keeps the first two characters of FCC_ID and everything from the fourth
        ' character on, dropping the third. For example, "12X345" gives "12345".
        lblICID.Text = "1084A-RIT" + Microsoft.VisualBasic.Left(Types.RadioData.ReadOnlys.FCC_ID, 2) + Microsoft.VisualBasic.Mid(Types.RadioData.ReadOnlys.FCC_ID, 4)

        rtbFinger.Text = Types.RadioData.Hidden.FINGER
        rtbFinger.SelectionAlignment = HorizontalAlignment.Center
        ' The stored password is shown only if it equals Globals.LastPW; otherwise the box is left
        ' blank.
        If Types.RadioData.Hidden.Password = Globals.LastPW Then
            rtbPw.Text = Types.RadioData.Hidden.Password
        Else
            rtbPw.Text = ""
        End If
        rtbPw.SelectionAlignment = HorizontalAlignment.Center
        rtbDMRUnitID.Text = CStr(Types.RadioData.UserPrefs.DMR_SUID)
        rtbDMRUnitID.SelectionAlignment = HorizontalAlignment.Center

        Dim dftest As Date
        Try

            ' EEDLFW is added as a day count to the OA date of the base date from FrmtBasedate;
            ' for example, 10 gives the base date plus ten days. Any failure in parsing or
            ' converting shows "Not Available" instead.
            dftest = CDate(Comm.FrmtBasedate())
            lblDLFW.Text = CStr(Date.FromOADate(Types.RadioData.Hidden.EEDLFW + CDbl(dftest.ToOADate)))
        Catch ex As System.Exception
            lblDLFW.Text = "Not Available"
        End Try

        cmbRadioIInfo.SelectedIndex = 0
    End Sub


    ''' <summary>
    ''' Sets the Selcall tooltips and shows the 15 ID code tones (digits 0 to 9, A to D, and
    ''' repeat), the lead-in delay and the tone duration.
    ''' </summary>
    Public Sub LoadSelcall()
        Dim tooltiptext As String
        Dim LeadDelay As Integer = 0

        cmbSelCall.SelectedIndex = 0

        tooltiptext = "Enter a lead in delay time between 1 and 8000 ms."
        ToolTip1.SetToolTip(rtbLeadDelay, tooltiptext)
        tooltiptext = "Enter tone duration between 1 and 255 ms."
        ToolTip1.SetToolTip(rtbToneDuration, tooltiptext)
        tooltiptext = "Enter a Selcall frequency between 300 and 3000 Hz."
        ToolTip1.SetToolTip(rtbIDCode_0, tooltiptext)
        ToolTip1.SetToolTip(rtbIDCode_1, tooltiptext)
        ToolTip1.SetToolTip(rtbIDCode_2, tooltiptext)
        ToolTip1.SetToolTip(rtbIDCode_3, tooltiptext)
        ToolTip1.SetToolTip(rtbIDCode_4, tooltiptext)
        ToolTip1.SetToolTip(rtbIDCode_5, tooltiptext)
        ToolTip1.SetToolTip(rtbIDCode_6, tooltiptext)
        ToolTip1.SetToolTip(rtbIDCode_7, tooltiptext)
        ToolTip1.SetToolTip(rtbIDCode_8, tooltiptext)
        ToolTip1.SetToolTip(rtbIDCode_9, tooltiptext)
        ToolTip1.SetToolTip(rtbIDCode_A, tooltiptext)
        ToolTip1.SetToolTip(rtbIDCode_B, tooltiptext)
        ToolTip1.SetToolTip(rtbIDCode_C, tooltiptext)
        ToolTip1.SetToolTip(rtbIDCode_D, tooltiptext)
        ToolTip1.SetToolTip(rtbIDCode_Repeat, tooltiptext)

        ' Each tone shown is one tenth of the stored value, so 12345 appears as "1234.5". IDCODE
        ' indices 0 to 14 map in order to the boxes 0 to 9, A to D and Repeat.
        rtbIDCode_0.Text = (Types.RadioData.IDCodeTable.IDCODE(0) / 10).ToString
        rtbIDCode_0.SelectionAlignment = HorizontalAlignment.Center
        rtbIDCode_1.Text = (Types.RadioData.IDCodeTable.IDCODE(1) / 10).ToString
        rtbIDCode_1.SelectionAlignment = HorizontalAlignment.Center
        rtbIDCode_2.Text = (Types.RadioData.IDCodeTable.IDCODE(2) / 10).ToString
        rtbIDCode_2.SelectionAlignment = HorizontalAlignment.Center
        rtbIDCode_3.Text = (Types.RadioData.IDCodeTable.IDCODE(3) / 10).ToString
        rtbIDCode_3.SelectionAlignment = HorizontalAlignment.Center
        rtbIDCode_4.Text = (Types.RadioData.IDCodeTable.IDCODE(4) / 10).ToString
        rtbIDCode_4.SelectionAlignment = HorizontalAlignment.Center
        rtbIDCode_5.Text = (Types.RadioData.IDCodeTable.IDCODE(5) / 10).ToString
        rtbIDCode_5.SelectionAlignment = HorizontalAlignment.Center
        rtbIDCode_6.Text = (Types.RadioData.IDCodeTable.IDCODE(6) / 10).ToString
        rtbIDCode_6.SelectionAlignment = HorizontalAlignment.Center
        rtbIDCode_7.Text = (Types.RadioData.IDCodeTable.IDCODE(7) / 10).ToString
        rtbIDCode_7.SelectionAlignment = HorizontalAlignment.Center
        rtbIDCode_8.Text = (Types.RadioData.IDCodeTable.IDCODE(8) / 10).ToString
        rtbIDCode_8.SelectionAlignment = HorizontalAlignment.Center
        rtbIDCode_9.Text = (Types.RadioData.IDCodeTable.IDCODE(9) / 10).ToString
        rtbIDCode_9.SelectionAlignment = HorizontalAlignment.Center
        rtbIDCode_A.Text = (Types.RadioData.IDCodeTable.IDCODE(10) / 10).ToString
        rtbIDCode_A.SelectionAlignment = HorizontalAlignment.Center
        rtbIDCode_B.Text = (Types.RadioData.IDCodeTable.IDCODE(11) / 10).ToString
        rtbIDCode_B.SelectionAlignment = HorizontalAlignment.Center
        rtbIDCode_C.Text = (Types.RadioData.IDCodeTable.IDCODE(12) / 10).ToString
        rtbIDCode_C.SelectionAlignment = HorizontalAlignment.Center
        rtbIDCode_D.Text = (Types.RadioData.IDCodeTable.IDCODE(13) / 10).ToString
        rtbIDCode_D.SelectionAlignment = HorizontalAlignment.Center
        rtbIDCode_Repeat.Text = (Types.RadioData.IDCodeTable.IDCODE(14) / 10).ToString
        rtbIDCode_Repeat.SelectionAlignment = HorizontalAlignment.Center

        ' The stored delay is in 1/32 units, converted to milliseconds and truncated: 8 gives 250,
        ' and 255 gives 7968.75 → 7968. Anything above 7960 is shown as the 8000 ceiling.
        LeadDelay = CInt(Int(Types.RadioData.IDCodeTable.IDDelay / 32 * 1000))
        If LeadDelay > 7960 Then
            rtbLeadDelay.Text = "8000"
        Else
            rtbLeadDelay.Text = LeadDelay.ToString
        End If
        rtbLeadDelay.SelectionAlignment = HorizontalAlignment.Center

        ' The tone duration is shown as stored, with no scaling.
        rtbToneDuration.Text = Types.RadioData.IDCodeTable.IDDuration.ToString
        rtbToneDuration.SelectionAlignment = HorizontalAlignment.Center

    End Sub

    Public Sub LoadWeather()
        ' IIf yields 1 or 0, which CheckState takes as Checked or Unchecked. The same pattern sets
        ' every check box in this file.
        chkWXScan.CheckState = CInt(IIf(Types.RadioData.UserPrefs.WXSCAN, 1, 0))
        chkWxChan.CheckState = CInt(IIf(Types.RadioData.UserPrefs.WCHANENB, 1, 0))
        chkWxAlert.CheckState = CInt(IIf(Types.RadioData.UserPrefs.WALERTB, 1, 0))
        ' A stored channel of 0 selects list index 7 ("none"); channel n selects index n - 1.
        If Types.RadioData.UserPrefs.WXCHAN = 0 Then
            cmbWxFreq.SelectedIndex = 7
        Else
            cmbWxFreq.SelectedIndex = CInt(Types.RadioData.UserPrefs.WXCHAN) - 1
        End If
    End Sub

    ''' <summary>
    ''' Loads the general operation settings. Each optional level control is enabled only when its
    ''' check box is set, but its stored value is loaded either way.
    ''' </summary>
    Public Sub LoadRadioOperation()

        chkAlwaysOn.CheckState = CInt(IIf(Types.RadioData.UserPrefs.AlwaysOn, 1, 0))
        chkTurnOn2Chan1.CheckState = CInt(IIf(Types.RadioData.UserPrefs.TurnOn2Chan1, 1, 0))
        rtbTXTimeOut.Text = Types.RadioData.UserPrefs.EETot.ToString
        rtbTXTimeOut.SelectionAlignment = HorizontalAlignment.Center
        rtbDMR_CallbackTime.Text = Types.RadioData.UserPrefs.DMR_CallbackTime.ToString
        rtbDMR_CallbackTime.SelectionAlignment = HorizontalAlignment.Center
        cmbTurnOnVol.SelectedIndex = CInt(Types.RadioData.UserPrefs.TurnOnVol)
        cmbBeepVol.SelectedIndex = CInt(Types.RadioData.UserPrefs.BeepVol)
        chkSidetoneVolume.CheckState = CInt(IIf(Types.RadioData.UserPrefs.FixSidetoneVol, 1, 0))

        ' Enabling follows the check box just loaded, while the combo index below is still filled,
        ' so a disabled control keeps the radio's value.
        If chkSidetoneVolume.Checked Then
            cmbSidetoneVolume.Enabled = True
        Else
            cmbSidetoneVolume.Enabled = False
        End If
        cmbSidetoneVolume.SelectedIndex = CInt(Types.RadioData.UserPrefs.SidetoneVolume)
        chkFixedMicGain.CheckState = CInt(IIf(Types.RadioData.UserPrefs.FixedMicrophoneGain, 1, 0))
        If chkFixedMicGain.Checked Then
            rtbFixedMicGain.Enabled = True
        Else
            rtbFixedMicGain.Enabled = False
        End If
        rtbFixedMicGain.Text = CStr(Types.RadioData.UserPrefs.FixedMicGain)
        rtbFixedMicGain.SelectionAlignment = HorizontalAlignment.Center

        chkBeepVol.CheckState = CInt(IIf(Types.RadioData.UserPrefs.CBVFB, 1, 0))      '03/12
        If chkBeepVol.Checked Then
            cmbBeepVol.Enabled = True
        Else
            cmbBeepVol.Enabled = False
        End If
        cmbBeepVol.SelectedIndex = CInt(Types.RadioData.UserPrefs.BeepVol)

        ' A true CALLTONELevel selects the high call tone, and false selects the low one.
        If Types.RadioData.UserPrefs.CALLTONELevel Then
            rbSendCallToneHigh.Checked = True
        Else
            rbSendCallToneLow.Checked = True
        End If

        ' The stored duration is in sixteenths: 40 shows as 2.5. Values from 7.9 up, such as
        ' 127/16 = 7.9375, are shown as 8.
        Dim duration As Single = CSng(Types.RadioData.UserPrefs.CALLTONEDuration / 16)
        If duration >= 7.9 Then
            rtbCALLTONEDuration.Text = "8"
        Else
            rtbCALLTONEDuration.Text = duration.ToString
        End If
        rtbCALLTONEDuration.SelectionAlignment = HorizontalAlignment.Center

        chkFixedMicGain.CheckState = CInt(IIf(Types.RadioData.UserPrefs.FixedMicrophoneGain, 1, 0))
        If chkFixedMicGain.Checked Then
            rtbFixedMicGain.Enabled = True
        Else
            rtbFixedMicGain.Enabled = False
        End If
        rtbFixedMicGain.Text = CStr(Types.RadioData.UserPrefs.FixedMicGain)
        rtbFixedMicGain.SelectionAlignment = HorizontalAlignment.Center

    End Sub

    ''' <summary>
    ''' Loads the door-com options, used only for R-series radios.
    ''' </summary>
    Public Sub LoadDoorCom()
        chkManagerLO.CheckState = CInt(IIf(Types.RadioData.UserPrefs.Doorcom_ManagerLockOut, 1, 0))
        chkResetBeep.CheckState = CInt(IIf(Types.RadioData.UserPrefs.Doorcom_TXResetToneEn, 1, 0))
        ' Tone types 0, 4 and 8 select doorbell, ringtone and none. Any other value leaves all
        ' three options as they were.
        Select Case Types.RadioData.UserPrefs.Doorcom_CallToneTyp
            Case 0
                optDoorBell.Checked = True
            Case 4
                optRingtone.Checked = True
            Case 8
                optNone.Checked = True
        End Select
        ' True selects auto turn-off, and false selects intercom.
        If Types.RadioData.UserPrefs.Doorcom_ReceiveMode = True Then
            rbAutoTurnOff.Checked = True
        Else
            rbIntercom.Checked = True
        End If
        rtb_InactivityTime.Text = Types.RadioData.UserPrefs.InactivityTime.ToString
        rtb_InactivityTime.SelectionAlignment = HorizontalAlignment.Center
        ' Converted like the Selcall lead delay, from 1/32 units to whole milliseconds: 249 gives
        ' 7781. 255 reaches 7968 and shows as 8000.
        If Int(Types.RadioData.UserPrefs.TurnOffToneDel / 32 * 1000) >= 7968 Then
            rtbToneDel.Text = "8000"
        Else
            rtbToneDel.Text = CStr(Int(Types.RadioData.UserPrefs.TurnOffToneDel / 32 * 1000))
        End If
        rtbToneDel.SelectionAlignment = HorizontalAlignment.Center

    End Sub


End Class
