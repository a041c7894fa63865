'---------------------------------------------------------------------------------------
'--- The Radio tab pages, the DMR and Analog Contacts tabs and the Scan tab: each edit is
'--- made through the form's own handlers, saved into the image (RadioDataToOutbuf) and
'--- read back from a saved file (readData, InBuftoRadioData, LoadMainFormData)
'---------------------------------------------------------------------------------------
Public Class RadioTabTests
    Implements IDisposable

    '--- every message box shown is closed and its title kept; none may be left unasked for
    Private ReadOnly Boxes As New List(Of String)
    ''' <summary>
    ''' The watch timer ticks every 100 ms and handles the topmost visible form other than the main
    ''' form. Each handled form has its title recorded and is closed unanswered. xUnit makes a new
    ''' instance of this class for each test, so each test gets its own timer and list.
    ''' </summary>
    Private ReadOnly Closer As Timer = Watch(Sub(F)
                                                 Boxes.Add(F.Text)
                                                 F.Close()
                                             End Sub)

    ''' <summary>
    ''' xUnit calls Dispose after each test. The timer is stopped before the data is reset, so no
    ''' late tick can record a box from that reset.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Closer.Stop()
        Closer.Dispose()
        ' the data as at start, for the tests that follow
        RadioData.Initialize()
        ' Shown empties Boxes before and after its action. Any title left here therefore came from
        ' a box that no Shown call expected, and it fails the test.
        Assert.Empty(Boxes)
    End Sub

    '--- runs Act; returns the titles of the message boxes it showed
    Private Function Shown(ByVal Act As Action) As String
        ' Clearing first drops any box recorded before Act.
        Boxes.Clear()
        Act()
        ' Titles are joined with "|". One box gives its bare title, as compared at the contact
        ' check; two boxes would give "A|B".
        Shown = String.Join("|", Boxes)
        Boxes.Clear()
    End Function

    '--- addresses where two images differ
    Private Shared Function Changed(ByVal Before() As Byte, ByVal After() As Byte) As List(Of Integer)
        Dim Result As New List(Of Integer)
        ' The range runs from 0 to END_OF_DATA inclusive, so both images need at least END_OF_DATA
        ' + 1 bytes. The result is in ascending address order.
        For i As Integer = 0 To END_OF_DATA
            If Before(i) <> After(i) Then Result.Add(i)
        Next
        Return Result
    End Function

    Private Shared Function Ascii(ByVal Image() As Byte, ByVal Address As Integer, ByVal Count As Integer) As String
        ' Count bytes are decoded as ASCII and cut at the first NUL, so zero padding after a short
        ' name is dropped. A name that fills all Count bytes comes back whole.
        Return System.Text.Encoding.ASCII.GetString(Image, Address, Count).Split(Chr(0))(0)
    End Function

    '--- a user's click, text entry and row choice, raised through the controls' own events
    Private Shared Sub Click(ByVal Ctl As Control)
        ' Raise calls the protected OnClick, so the control's Click handlers run. For a CheckBox
        ' or RadioButton with AutoCheck, OnClick also changes Checked, as a real click does.
        Raise(Ctl, "OnClick", EventArgs.Empty)
    End Sub
    Private Shared Sub Type(ByVal Box As RichTextBox, ByVal Text As String)
        ' Enter and Leave bracket the new text, so the form's enter and leave handlers see the
        ' edit. No key events are raised, so keystroke filters are not involved here.
        Raise(Box, "OnEnter", EventArgs.Empty)
        Box.Text = Text
        Raise(Box, "OnLeave", EventArgs.Empty)
    End Sub
    '--- keys pressed one by one into the emptied box, which takes each key its KeyPress lets by
    Private Shared Sub TypeKeys(ByVal Box As RichTextBox, ByVal Typed As String)
        ' Each character goes through the box's KeyPress handlers. It is appended only if no
        ' handler set Handled. For example, "1..5" comes out as "1.5" when the second point is
        ' refused.
        Raise(Box, "OnEnter", EventArgs.Empty)
        Box.Text = ""
        For Each c As Char In Typed
            Dim Press As New KeyPressEventArgs(c)
            Raise(Box, "OnKeyPress", Press)
            If Not Press.Handled Then Box.AppendText(Press.KeyChar)
        Next
    End Sub
    Private Shared Sub PickRow(ByVal Grid As DataGridView, ByVal Row As Integer)
        ' The current cell is set before the click, so the grid's click handler reads the chosen
        ' row.
        Grid.CurrentCell = Grid.Rows(Row).Cells(0)
        Click(Grid)
    End Sub

    ''' <summary>
    ''' Choosing an entry in the info list must enable exactly the given page and disable the other
    ''' five. Index 4 is the Door Com page on R models and the Weather page on the VHF model.
    ''' </summary>
    Private Shared Sub ShowPage(ByVal Index As Integer, ByVal Page As Panel)
        Frm.TabControl_Main.SelectedTab = Frm.tpRadio
        Frm.cmbRadioIInfo.SelectedIndex = Index
        Assert.True(Page.Enabled)
        For Each Other As Panel In {Frm.pnlRadioConfig, Frm.pnlRadioOperation, Frm.pnlP2Button, Frm.pnlSelcall, Frm.pnlDoorCom, Frm.pnlWeather}
            If Other IsNot Page Then Assert.False(Other.Enabled)
        Next
    End Sub

    <Fact>
    Public Sub RadioIdentificationIsSavedAndReopened()
        ' Choosing the model loads its default file. Before is then the untouched image, and every
        ' later comparison is made against it.
        ChooseModel(LANRERO177DMR)
        ShowPage(0, Frm.pnlRadioConfig)
        Dim Before() As Byte = SaveFile()

        Type(Frm.rtbCustID, "ACME FIRE DEPT")
        Type(Frm.rtbDMRUnitID, "1234567")
        Type(Frm.rtbPw, "SECRET1")
        Type(Frm.rtbFinger, "ABC")

        Dim After() As Byte = SaveFile()
        Assert.Equal("ACME FIRE DEPT", Ascii(After, EE_EECust, 35))
        ' The unit ID is a 3-byte big-endian number: 18 × 65536 + 214 × 256 + 135 = 1234567.
        Assert.Equal(1234567, After(EE_SUID) * 65536 + After(EE_SUID + 1) * 256 + After(EE_SUID + 2))
        Assert.Equal("SECRET1", Ascii(After, EE_Password, 8))
        Assert.Equal("ABC", Ascii(After, EE_FINGER, 3))
        ' Every changed byte lies between EE_EECust and the last byte of the unit ID. The four
        ' edits therefore touched nothing outside that block.
        Assert.All(Changed(Before, After), Sub(a) Assert.InRange(a, EE_EECust, EE_SUID + 2))

        Reopen()
        Assert.Equal("ACME FIRE DEPT", Frm.rtbCustID.Text)
        Assert.Equal("1234567", Frm.rtbDMRUnitID.Text)
        Assert.Equal("ABC", Frm.rtbFinger.Text)
        ' the password comes back into the data; the box shows it only to who entered it last
        Assert.Equal("SECRET1", RadioData.Hidden.Password)
        Assert.Equal("", Frm.rtbPw.Text)
    End Sub

    <Fact>
    Public Sub RadioOperationIsSavedAndReopened()
        ChooseModel(LANRERO177DMR)
        ShowPage(1, Frm.pnlRadioOperation)
        Dim Before() As Byte = SaveFile()
        ' Clicking once flips the box, so the expected state after Reopen is the opposite of the
        ' start.
        Dim AlwaysOn As Boolean = Not Frm.chkAlwaysOn.Checked

        Type(Frm.rtbTXTimeOut, "90")
        Type(Frm.rtbDMR_CallbackTime, "15")
        Type(Frm.rtbCALLTONEDuration, "2.5")
        ' This clicks whichever call-tone button is not checked, so that High records the state
        ' that was really saved.
        Click(If(Frm.rbSendCallToneHigh.Checked, Frm.rbSendCallToneLow, Frm.rbSendCallToneHigh))
        Dim High As Boolean = Frm.rbSendCallToneHigh.Checked
        Click(Frm.chkAlwaysOn)
        Frm.cmbTurnOnVol.SelectedIndex = 3
        ' These conditional clicks leave each box ticked whatever the default file held.
        If Not Frm.chkBeepVol.Checked Then Click(Frm.chkBeepVol)
        Frm.cmbBeepVol.SelectedIndex = 2
        If Not Frm.chkSidetoneVolume.Checked Then Click(Frm.chkSidetoneVolume)
        Frm.cmbSidetoneVolume.SelectedIndex = 7
        If Not Frm.chkFixedMicGain.Checked Then Click(Frm.chkFixedMicGain)
        Type(Frm.rtbFixedMicGain, "40")

        Dim After() As Byte = SaveFile()
        Assert.Equal(90, After(EE_EETot))
        Assert.Equal(15, After(EE_DMR_CallbackTime))
        ' A call tone of 2.5 s is stored as 40, which is 2.5 × 16.
        Assert.Equal(40, After(EE_CallToneDuration))
        Assert.Equal(3, After(EE_TurnOnVol))
        Assert.Equal(2, After(EE_ConstBeepVol))
        Assert.Equal(7, After(EE_SidetoneVolume))
        Assert.Equal(40, After(EE_FixedMicGain))
        ' The changed addresses must fall in the flag bytes up to EE_EFlag3, the EE_EETot to
        ' EE_DMR_CallbackTime block, or EE_FixedMicGain. The message names any address outside
        ' them.
        Assert.All(Changed(Before, After), Sub(a) Assert.True(a <= EE_EFlag3 Or (a >= EE_EETot And a <= EE_DMR_CallbackTime) Or a = EE_FixedMicGain, a.ToString))

        Reopen()
        Assert.Equal("90", Frm.rtbTXTimeOut.Text)
        Assert.Equal("15", Frm.rtbDMR_CallbackTime.Text)
        Assert.Equal("2.5", Frm.rtbCALLTONEDuration.Text)
        Assert.Equal(High, Frm.rbSendCallToneHigh.Checked)
        Assert.Equal(AlwaysOn, Frm.chkAlwaysOn.Checked)
        Assert.Equal(3, Frm.cmbTurnOnVol.SelectedIndex)
        Assert.True(Frm.chkBeepVol.Checked)
        Assert.Equal(2, Frm.cmbBeepVol.SelectedIndex)
        Assert.True(Frm.chkSidetoneVolume.Checked)
        Assert.Equal(7, Frm.cmbSidetoneVolume.SelectedIndex)
        Assert.True(Frm.chkFixedMicGain.Checked)
        Assert.Equal("40", Frm.rtbFixedMicGain.Text)
    End Sub

    <Fact>
    Public Sub P2ButtonFunctionsAreSavedAndReopened()
        ChooseModel(LANRERO177DMR)
        ShowPage(2, Frm.pnlP2Button)
        ' All ten boxes are unticked first, so the expected bytes depend only on the clicks below
        ' and not on the default file.
        For Each Box As CheckBox In {Frm.chkP2Scan, Frm.chkP2Monitor, Frm.chkP2SendCallTone, Frm.chkP2LastChCall, Frm.chkP2Weather, Frm.chkDecodeReset,
                                     Frm.chkP2_DMR_Contact_1, Frm.chkP2_DMR_Contact_2, Frm.chkP2_Analog_Control_1, Frm.chkP2_Analog_Control_2}
            If Box.Checked Then Click(Box)
        Next

        Click(Frm.chkP2Scan)
        Click(Frm.chkP2LastChCall)
        Click(Frm.chkP2Weather)
        Click(Frm.chkP2_DMR_Contact_1)
        ' Ticking the first DMR contact box selects index 1 in its list before the test changes
        ' it.
        Assert.Equal(1, Frm.cmbP2_DMR_Contact_1.SelectedIndex)
        Frm.cmbP2_DMR_Contact_1.SelectedIndex = 3
        Click(Frm.chkP2_Analog_Control_2)
        Frm.cmbP2_Analog_Control_2.SelectedIndex = 4

        Dim After() As Byte = SaveFile()
        ' The first button byte must be 201, which is bits 0, 3, 6 and 7. The next byte must hold
        ' 1. The unticked slots below must read 0.
        Assert.Equal(1 + 8 + 64 + 128, After(EE_P2_Button))
        Assert.Equal(1, After(EE_P2_Button + 1))
        Assert.Equal(0, After(EE_P2_AnalogC1))
        Assert.Equal(4, After(EE_P2_AnalogC2))
        Assert.Equal(3, After(EE_P2_DMR_C1))
        Assert.Equal(0, After(EE_P2_DMR_C2))

        Reopen()
        Assert.True(Frm.chkP2Scan.Checked And Frm.chkP2LastChCall.Checked And Frm.chkP2Weather.Checked)
        Assert.False(Frm.chkP2Monitor.Checked Or Frm.chkP2SendCallTone.Checked Or Frm.chkDecodeReset.Checked)
        Assert.True(Frm.chkP2_DMR_Contact_1.Checked)
        Assert.Equal(3, Frm.cmbP2_DMR_Contact_1.SelectedIndex)
        Assert.False(Frm.chkP2_DMR_Contact_2.Checked Or Frm.chkP2_Analog_Control_1.Checked)
        Assert.True(Frm.chkP2_Analog_Control_2.Checked)
        Assert.Equal(4, Frm.cmbP2_Analog_Control_2.SelectedIndex)
    End Sub

    <Fact>
    Public Sub SelcallTableIsSavedAndReopened()
        ChooseModel(LANRERO177DMR)
        ShowPage(3, Frm.pnlSelcall)
        ' The box shows the table entry divided by ten.
        Dim Standard5 As String = (Selcall_ZVEI_1(5) / 10).ToString

        Frm.cmbSelCall.SelectedIndex = 4                     ' ZVEI 1
        Assert.Equal(Standard5, Frm.rtbIDCode_5.Text)
        Type(Frm.rtbIDCode_5, "1234.5")
        Type(Frm.rtbLeadDelay, "500")
        ' choosing the standard again gives its own tones, not the edit
        Frm.cmbSelCall.SelectedIndex = 1
        Frm.cmbSelCall.SelectedIndex = 4
        Assert.Equal(Standard5, Frm.rtbIDCode_5.Text)
        Type(Frm.rtbIDCode_5, "1234.5")

        Dim After() As Byte = SaveFile()
        ' A lead delay of 500 ms in 1/32 s units is 0.5 × 32 = 16.
        Assert.Equal(16, After(1824))                          ' EE_Selcall_Start_Dly, 1/32 s
        Assert.Equal(CInt(Selcall_ZVEI_1(15)), After(1825))    ' EE_Selcall_On_Time

        Reopen()
        Assert.Equal("1234.5", Frm.rtbIDCode_5.Text)
        ' Codes that were not edited come back with the standard's values.
        Assert.Equal((Selcall_ZVEI_1(0) / 10).ToString, Frm.rtbIDCode_0.Text)
        Assert.Equal("500", Frm.rtbLeadDelay.Text)
        Assert.Equal(Selcall_ZVEI_1(15).ToString, Frm.rtbToneDuration.Text)
    End Sub

    <Fact>
    Public Sub DoorComIsSavedAndReopenedOnRModels()
        ChooseModel(R177DMR)
        ShowPage(4, Frm.pnlDoorCom)
        Dim Before() As Byte = SaveFile()
        Dim Lock As Boolean = Not Frm.chkManagerLO.Checked

        Click(Frm.chkManagerLO)
        Click(Frm.optRingtone)
        Click(If(Frm.rbAutoTurnOff.Checked, Frm.rbIntercom, Frm.rbAutoTurnOff))
        Dim AutoOff As Boolean = Frm.rbAutoTurnOff.Checked
        Type(Frm.rtb_InactivityTime, "30")
        Type(Frm.rtbToneDel, "1000")

        Dim After() As Byte = SaveFile()
        ' Mask &HC keeps bits 2 and 3. The expected 4 means bit 2 is set and bit 3 is clear.
        Assert.Equal(4, After(EE_Doorcom_Flag) And &HC)
        Assert.Equal(30, After(EE_Doorcom_InactivityTime))
        ' A tone delay of 1000 ms is 1 s × 32 = 32.
        Assert.Equal(32, After(EE_Doorcom_TurnOffToneDel))
        Assert.All(Changed(Before, After), Sub(a) Assert.InRange(a, EE_Doorcom_Flag, EE_Doorcom_TurnOffToneDel))

        Reopen()
        Assert.Equal(Lock, Frm.chkManagerLO.Checked)
        Assert.True(Frm.optRingtone.Checked)
        Assert.Equal(AutoOff, Frm.rbAutoTurnOff.Checked)
        Assert.Equal("30", Frm.rtb_InactivityTime.Text)
        Assert.Equal("1000", Frm.rtbToneDel.Text)
    End Sub

    <Fact>
    Public Sub WeatherIsSavedAndReopenedOnVhfModels()
        ChooseModel(LANRERO177DMR)
        ShowPage(4, Frm.pnlWeather)
        Dim Before() As Byte = SaveFile()
        Dim Scan As Boolean = Not Frm.chkWXScan.Checked
        Dim Alert As Boolean = Not Frm.chkWxAlert.Checked

        Click(Frm.chkWXScan)
        Click(Frm.chkWxAlert)
        Frm.cmbWxFreq.SelectedIndex = 0                       ' "#1 162.400"
        ' List index 0 becomes WXCHAN 1. The "none" entry at index 7 becomes 0, as checked after
        ' the second Reopen.
        Assert.Equal(1, RadioData.UserPrefs.WXCHAN)

        Dim After() As Byte = SaveFile()
        ' The weather edits may change only the flag bytes, and they must change at least one of
        ' them.
        Assert.All(Changed(Before, After), Sub(a) Assert.InRange(a, EE_EFlag0, EE_EFlag3))
        Assert.NotEmpty(Changed(Before, After))

        Reopen()
        Assert.Equal(Scan, Frm.chkWXScan.Checked)
        Assert.Equal(Alert, Frm.chkWxAlert.Checked)
        Assert.Equal(0, Frm.cmbWxFreq.SelectedIndex)

        ' Reopen reloads the form, so the page is selected again before the next edit.
        ShowPage(4, Frm.pnlWeather)
        Frm.cmbWxFreq.SelectedIndex = 7                       ' "none"
        Reopen()
        Assert.Equal(0, RadioData.UserPrefs.WXCHAN)
        Assert.Equal(7, Frm.cmbWxFreq.SelectedIndex)
    End Sub

    <Fact>
    Public Sub DmrContactIsCheckedSavedCancelledAndReopened()
        ChooseModel(LANRERO177DMR)
        Frm.TabControl_Main.SelectedTab = Frm.tpDMRContacts
        PickRow(Frm.dgvDMRContacts, 4)
        ' The old call type is kept so the check below can show that a refused save stored
        ' nothing.
        Dim OldType As Byte = RadioData.UserPrefs.Contact_ListType(4)

        ' a Group contact needs a code
        Type(Frm.rtbContactName, "FIRE")
        Frm.cmbCont_CallType.SelectedIndex = 1
        ' Assigning Text directly raises no enter or leave events, so the code 0 reaches the save
        ' check without earlier validation.
        Frm.rtbContCode.Text = "0"
        Assert.Equal("Contact Code Error!", Shown(Sub() Frm.cmdDMRContactSave.PerformClick()))
        Assert.Equal(OldType, RadioData.UserPrefs.Contact_ListType(4))

        Type(Frm.rtbContCode, "4321")
        Frm.cmdDMRContactSave.PerformClick()
        Assert.Equal("FIRE", Frm.dgvDMRContacts.Rows(4).Cells(0).Value)

        ' Save goes back to the first row; Cancel puts the saved contact back into the editor
        Assert.Equal(0, Frm.dgvDMRContacts.CurrentCell.RowIndex)
        PickRow(Frm.dgvDMRContacts, 4)
        Type(Frm.rtbContactName, "XX")
        Frm.cmbCont_CallType.SelectedIndex = 2
        Frm.cmdDMRContactCancel.PerformClick()
        Assert.Equal("FIRE", Frm.rtbContactName.Text)
        Assert.Equal(1, Frm.cmbCont_CallType.SelectedIndex)
        Assert.Equal("4321", Frm.rtbContCode.Text)

        Dim After() As Byte = SaveFile()
        ' Contact records are 12 bytes long, so row 4 starts at offset 48.
        Dim Rec As Integer = EE_Contact_ListName + 12 * 4
        Assert.Equal("FIRE", Ascii(After, Rec, 8))
        Assert.Equal(1, After(Rec + EE_Off_Contact_List_Type))
        ' The code 4321 is stored big-endian in three bytes, 0, 16 and 225: 16 × 256 + 225 = 4321.
        Assert.Equal(4321, After(Rec + 9) * 65536 + After(Rec + 10) * 256 + After(Rec + 11))

        ' leaving the tab gives the channel's contact list the new name
        Frm.TabControl_Main.SelectedTab = Frm.tpScan
        Frm.TabControl_Main.SelectedTab = Frm.tpRadio
        Assert.Equal("FIRE", Frm.chkDMR_P1Contact_5.Text)

        Reopen()
        Frm.TabControl_Main.SelectedTab = Frm.tpDMRContacts
        PickRow(Frm.dgvDMRContacts, 4)
        Assert.Equal("FIRE", Frm.rtbContactName.Text)
        Assert.Equal(1, Frm.cmbCont_CallType.SelectedIndex)
        Assert.Equal("4321", Frm.rtbContCode.Text)
    End Sub

    <Fact>
    Public Sub AnalogContactIsCheckedSavedCancelledAndReopened()
        ChooseModel(LANRERO177DMR)
        Frm.TabControl_Main.SelectedTab = Frm.tpAnalogContacts

        ' a DTMF control
        PickRow(Frm.dgvAnalogControl, 2)
        Type(Frm.rtbEditAnalogCntlName, "GATE")
        ' List index 3 is saved as type byte 4, as checked on the saved image below.
        Frm.cmbEditAnalogCntlType.SelectedIndex = 3
        Type(Frm.rtbCntlDTMFselcallCode, "12A#")
        Type(Frm.rtblEditAnalogCntlTStartDly, "500")
        Frm.cmdAnalogControlsSave.PerformClick()

        ' a custom 2-tone control; a tone out of range is refused and the typed one kept
        PickRow(Frm.dgvAnalogControl, 3)
        Type(Frm.rtbEditAnalogCntlName, "SIREN")
        Frm.cmbEditAnalogCntlType.SelectedIndex = 2
        Type(Frm.rtbEditAnalogTone1, "1000")
        ' Typing 2000 shows one "Out of Range!" box, and the box gets back the 1000 typed before
        ' it.
        Assert.Equal("Out of Range!", Shown(Sub() Type(Frm.rtbEditAnalogTone1, "2000")))
        Assert.Equal("1000", Frm.rtbEditAnalogTone1.Text)
        Type(Frm.rtbEditAnalogTone2, "1500")
        Type(Frm.rtbEditAnalogToneDur1, "1")
        Type(Frm.rtbEditAnalogToneDur2, "0.5")
        Type(Frm.rtblEditAnalogCntlTStartDly, "1000")
        Frm.cmdAnalogControlsSave.PerformClick()

        ' Save goes back to the first row; Cancel puts the saved control back into the editor
        Assert.Equal(0, Frm.dgvAnalogControl.CurrentCell.RowIndex)
        PickRow(Frm.dgvAnalogControl, 3)
        Type(Frm.rtbEditAnalogCntlName, "XX")
        Frm.cmbEditAnalogCntlType.SelectedIndex = 4
        Frm.cmdAnalogControlsCancel.PerformClick()
        Assert.Equal("SIREN", Frm.rtbEditAnalogCntlName.Text)
        Assert.Equal(2, Frm.cmbEditAnalogCntlType.SelectedIndex)

        ' a custom 2-tone control saved before its tones are typed
        PickRow(Frm.dgvAnalogControl, 4)
        Frm.cmbEditAnalogCntlType.SelectedIndex = 2
        Frm.cmdAnalogControlsSave.PerformClick()

        Dim After() As Byte = SaveFile()
        ' Control records are 16 bytes long, so row 4 starts at offset 64.
        Assert.Equal(2, After(EE_ControlName + 16 * 4 + EE_Off_ControlEnType))
        Dim Rec As Integer = EE_ControlName + 16 * 2
        Assert.Equal("GATE", Ascii(After, Rec, 8))
        Assert.Equal(4, After(Rec + EE_Off_ControlEnType))
        ' A start delay of 500 ms is 0.5 × 32 = 16. The 1000 ms delay of the next record gives 32.
        Assert.Equal(16, After(Rec + EE_Off_ControlEnStDelay))
        ' digit count, then one nibble per digit of "0123456789ABCD*#"
        Assert.Equal({&H41, &H2A, &HF0}, {After(Rec + 10), After(Rec + 11), After(Rec + 12)})
        Rec = EE_ControlName + 16 * 3
        Assert.Equal("SIREN", Ascii(After, Rec, 8))
        Assert.Equal(2, After(Rec + EE_Off_ControlEnType))
        Assert.Equal(32, After(Rec + EE_Off_ControlEnStDelay))
        ' The typed tones of 1000 Hz and 1500 Hz are stored as the big-endian words 3000 and 2000.
        ' Their durations of 1 s and 0.5 s become 32 and 16.
        Assert.Equal(3000, After(Rec + 10) * 256 + After(Rec + 11))
        Assert.Equal(32, After(Rec + EE_Off_Cntl2ToneEnc1stToneDur))
        Assert.Equal(2000, After(Rec + 13) * 256 + After(Rec + 14))
        Assert.Equal(16, After(Rec + EE_Off_Cntl2ToneEnc2ndToneDur))

        Reopen()
        Frm.TabControl_Main.SelectedTab = Frm.tpAnalogContacts
        PickRow(Frm.dgvAnalogControl, 2)
        Assert.Equal("GATE", Frm.rtbEditAnalogCntlName.Text)
        Assert.Equal(3, Frm.cmbEditAnalogCntlType.SelectedIndex)
        Assert.Equal("12A#", Frm.rtbCntlDTMFselcallCode.Text)
        Assert.Equal("500", Frm.rtblEditAnalogCntlTStartDly.Text)
        PickRow(Frm.dgvAnalogControl, 3)
        Assert.Equal(2, Frm.cmbEditAnalogCntlType.SelectedIndex)
        Assert.Equal("1000", Frm.rtbEditAnalogTone1.Text)
        Assert.Equal("1500", Frm.rtbEditAnalogTone2.Text)
        Assert.Equal("1", Frm.rtbEditAnalogToneDur1.Text)
        Assert.Equal("0.5", Frm.rtbEditAnalogToneDur2.Text)
    End Sub

    <Fact>
    Public Sub ScanIsSavedAndReopened()
        ChooseModel(LANRERO177DMR)
        Frm.TabControl_Main.SelectedTab = Frm.tpScan
        ' The first four list boxes are unticked before counting, so Others counts only the
        ' enabled lists that the test leaves alone.
        For Each Box As CheckBox In {Frm.chkScanLstEn1, Frm.chkScanLstEn2, Frm.chkScanLstEn3, Frm.chkScanLstEn17}
            If Box.Checked Then Click(Box)
        Next
        Dim Others As Integer = RadioData.ScanInfo.ListLen

        Click(Frm.chkScanLstEn1)
        Click(Frm.chkScanLstEn3)
        Click(Frm.chkScanLstEn17)
        If Not Frm.chkPriority.Checked Then Click(Frm.chkPriority)
        ' Ticking priority must enable the priority channel list before it is set.
        Assert.True(Frm.cmbPrioirityChannel.Enabled)
        Frm.cmbPrioirityChannel.SelectedIndex = 3
        If Not Frm.chkPTTJump.Checked Then Click(Frm.chkPTTJump)
        ' TypeEnter raises Enter, a KeyDown of Enter and a KeyPress of CR, the way a user confirms
        ' the value.
        TypeEnter(Frm.rtbScanResDel, "2")
        TypeKeys(Frm.rtbScan_2, "1..5" & vbCr)       ' a second point is refused
        TypeEnter(Frm.rtbResDelAftTx, "3")

        Dim After() As Byte = SaveFile()
        ' Ticking three lists must raise the stored list count by exactly 3.
        Assert.Equal(Others + 3, After(EE_ScanListLen))
        Dim List As Integer = After(EE_ScanList) * 65536 + After(EE_ScanList + 1) * 256 + After(EE_ScanList + 2)
        ' The list bitmap is three bytes big-endian. Mask &H10007 keeps bits 0, 1, 2 and 16. The
        ' expected &H10005 means lists 1, 3 and 17 are on and list 2 is off.
        Assert.Equal(&H10005, List And &H10007)
        Assert.Equal(3, After(EE_Scan_PriorityChan))
        ' The delays are in 1/32 s: 2 s gives 64, the typed 1.5 gives 48 and 3 s gives 96.
        Assert.Equal(64, After(EE_Scan_ResDel))
        Assert.Equal(48, After(EE_Scan_PrioScanLookTime))
        Assert.Equal(96, After(EE_Scan_ResDelAftTx))

        Reopen()
        ' Reopen reloads the form, so the Scan tab is selected again before its boxes are read.
        Frm.TabControl_Main.SelectedTab = Frm.tpScan
        Assert.True(Frm.chkScanLstEn1.Checked And Frm.chkScanLstEn3.Checked And Frm.chkScanLstEn17.Checked)
        Assert.False(Frm.chkScanLstEn2.Checked)
        Assert.True(Frm.chkPriority.Checked And Frm.chkPTTJump.Checked)
        Assert.Equal(3, Frm.cmbPrioirityChannel.SelectedIndex)
        Assert.Equal("2", Frm.rtbScanResDel.Text)
        Assert.Equal("1.5", Frm.rtbScan_2.Text)
        Assert.Equal("3", Frm.rtbResDelAftTx.Text)
    End Sub

End Class
