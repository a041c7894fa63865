'---------------------------------------------------------------------------------------
'--- The serial link (Comm) against the radio stand-in: Radio > Read, Radio > Program and
'--- the radio's password
'---------------------------------------------------------------------------------------
Public Class CommTests


    <Fact>
    Public Sub ReadFillsTheFormFromTheRadiosMemory()
        Using Radio As New RadioFixture
            Frm.Show()
            ' LastPW holds the password a read last accepted (see the password test). Starting
            ' each test with it empty keeps one test's password out of the next.
            LastPW = ""
            Radio.Poke(EE_ChanStart + EE_Off_ChanName, "RADIOCH1")
            Assert.True(Frm.ReadRadio())
            Assert.Equal("RADIOCH1", RadioData.UserPrefs.ChanName(0))
            Assert.Equal("RADIOCH1", Frm.dgvChSelect.Rows(0).Cells(0).Value)
            ' A plain read adds nothing to Radio.Seen; the refusal and the programming below each
            ' add one caption.
            Assert.Empty(Radio.Seen)
            '--- a model the programmer does not know is refused and leaves no read going
            Radio.Poke(EE_EERADMOD, ChrW(99))
            ' The unknown model byte 99 makes ReadRadio return False. Reading must then be back at
            ' False so the form is not left mid-read.
            Assert.False(Frm.ReadRadio())
            Assert.Contains("New Model!", Radio.Seen)
            Assert.False(Reading)
        End Using
    End Sub

    <Fact>
    Public Sub ProgramWritesTheEditedDataSoASecondReadShowsIt()
        Using Radio As New RadioFixture
            Frm.Show()
            LastPW = ""
            Assert.True(Frm.ReadRadio())
            Frm.rtbChanName.Text = "EDITED1"
            Frm.mRadio_Click(Frm.mradioProgram, EventArgs.Empty)
            Assert.Equal({"Radio Programming"}, Radio.Seen)
            RadioData.UserPrefs.ChanName(0) = ""
            Assert.True(Frm.ReadRadio())
            Assert.Equal("EDITED1", RadioData.UserPrefs.ChanName(0))
        End Using
    End Sub

    '--- a radio with firmware above 50.01 offers Mixed Mode; a Mixed Mode channel made on the
    '--- form is programmed at its EE_* addresses and shows again after the next read
    <Fact>
    Public Sub MixedModeChannelIsProgrammedAndReadBack()
        Using Radio As New RadioFixture("50.02")
            Frm.Show()
            LastPW = ""
            Assert.True(Frm.ReadRadio())
            RadioData.UserPrefs.Contact_ListName(0) = "Ops" : RadioData.UserPrefs.Contact_ListType(0) = 1 : RadioData.UserPrefs.Contact_ListCode(0) = 10
            SelectChannel(0)
            ChangeType(3)
            TypeEnter(Frm.rtbRxFreq, "151.5")
            TypeEnter(Frm.rtbTxFreq, "151.6")
            Frm.cmbRX_ColorCode.SelectedIndex = 3
            Frm.cmbTX_ColorCode.SelectedIndex = 6
            Frm.cmbSlotSelection.SelectedIndex = 1
            Frm.cmbDMR_TX_Prim_Contact.SelectedIndex = 1
            Frm.rbMixedChanTX_ModeDMR.Checked = True
            Handler("rbMixedChanTX_ModeAnalog_Click", Frm.rbMixedChanTX_ModeDMR)
            TypeEnter(Frm.rtbMixedChanHangTime, "20")
            Frm.mRadio_Click(Frm.mradioProgram, EventArgs.Empty)
            Dim a As Integer = EE_ChanStart
            Dim Memory() As Byte = File.ReadAllBytes("radio-memory.bin")
            ' In order: type 3, the RX and TX codes as high/low bytes, the DMR flag byte, color
            ' codes 3 and 6, primary contact index 1, 1 for DMR TX, and hang time 20.
            Assert.Equal(New Byte() {3, &H35, 0, &H35, &H40, &H40, 3, 6, 1, 1, 20},
                         {Memory(a + EE_Off_TypeFlag), Memory(a + EE_Off_RX_Freq), Memory(a + EE_Off_RX_Freq + 1), Memory(a + EE_Off_TX_Freq), Memory(a + EE_Off_TX_Freq + 1),
                          Memory(a + EE_Off_DMR_Flag0), Memory(a + EE_Off_DMR_RX_Flag), Memory(a + EE_Off_DMR_TX_Color_Code), Memory(a + EE_Off_DMR_Prim_TX_Contact),
                          Memory(a + EE_Off_DMR_Prim_TX_Contact + 1), Memory(a + EE_Off_DMR_Prim_TX_Contact + 2)})
            ' Initialize wipes the data model, so every value shown after this read comes from the
            ' radio.
            RadioData.Initialize()
            Assert.True(Frm.ReadRadio())
            SelectChannel(0)
            Assert.Equal({"Mixed Mode", "151.500000", "151.600000", "3", "6", "Slot 2", "Ops Group Call", "20"},
                         {Frm.cbChanType.Text, Frm.rtbRxFreq.Text, Frm.rtbTxFreq.Text, Frm.cmbRX_ColorCode.Text, Frm.cmbTX_ColorCode.Text, Frm.cmbSlotSelection.Text, Frm.cmbDMR_TX_Prim_Contact.Text, Frm.rtbMixedChanHangTime.Text})
            Assert.True(Frm.rbMixedChanTX_ModeDMR.Checked)
            Assert.Equal({"Radio Programming"}, Radio.Seen)
        End Using
    End Sub

    <Fact>
    Public Sub RadioWithPasswordRefusesAWrongOneAndAcceptsItsOwn()
        Using Radio As New RadioFixture
            Frm.Show()
            LastPW = ""
            ' The password takes eight characters in memory: the four digits padded with NULs.
            Radio.Poke(EE_Password, "4321" & New String(ChrW(0), 4))
            ' Queued answers are taken in order by the password prompts: this wrong one for the
            ' first read, the right one for the second.
            Radio.Answers.Enqueue("1234")
            ' A copy of inbuf taken before the refused read, to prove that read leaves it
            ' unchanged.
            Dim Kept() As Byte = CType(Comm.inbuf.Clone(), Byte())
            Assert.False(Frm.ReadRadio())
            '--- a refused read leaves nothing behind: later edits count, the image is the old one
            Assert.False(Reading)
            Assert.Equal(Kept, Comm.inbuf)
            Radio.Answers.Enqueue("4321")
            Assert.True(Frm.ReadRadio())
            ' One "Password" caption per read.
            Assert.Equal({"Password", "Password"}, Radio.Seen)
            Assert.Equal("4321", LastPW)
        End Using
    End Sub

    <Fact>
    Public Sub PulledCableIsNoticedWithoutARadioCommand()
        Using Radio As New RadioFixture
            Frm.Show()
            Assert.True(WaitFor(Function() Frm.lblComStatus.Text = "Connected"))
            Dim Plugged As Date = Now
            WaitFor(Function() (Now - Plugged).TotalSeconds > 1)   'plugged in for a second
            Radio.Unplug()
            ' Without any command sent, the status must turn "Dis-Connected" and the first Radio
            ' menu item must be disabled.
            Assert.True(WaitFor(Function() Frm.lblComStatus.Text = "Dis-Connected"))
            Assert.False(Frm._menuRadio_0.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub LostPortIsNoticedAndFoundAgainInBootMode()
        Using Radio As New RadioFixture
            Frm.Show()
            Assert.True(WaitFor(Function() Frm.lblComStatus.Text = "Connected"))
            ' Right after this send the status already reads "Dis-Connected". It later turns
            ' "Connected" again, and PingBoot must then succeed on the port found again.
            TuningComm.SendCommandToRadio("*04", 1, Comm.Echo)
            Assert.Equal("Dis-Connected", Frm.lblComStatus.Text)
            Assert.True(WaitFor(Function() Frm.lblComStatus.Text = "Connected"))
            Assert.True(Flashing_Firmware.PingBoot())
        End Using
    End Sub

End Class
