'---------------------------------------------------------------------------------------
'--- The serial link (Comm) against the radio stand-in: Radio > Read, Radio > Program and
'--- the radio's password
'---------------------------------------------------------------------------------------
Public Class CommTests

    '--- writes Text into the radio's memory at Address with the link's own *02 write
    Private Sub Poke(ByVal Address As Integer, ByVal Text As String)
        Dim Cmd As String = cmd_Write & formattedHexint(Address, 4)
        For Each c As Char In Text
            Cmd = Cmd & formattedHex(AscW(c), 2)
        Next
        TuningComm.SendCommandToRadio(Cmd & vbCr, 4, Comm.Echo)
        Assert.Equal("OK", Right(Comm.Echo, 2))
    End Sub


    <Fact>
    Public Sub ReadFillsTheFormFromTheRadiosMemory()
        Using Radio As New RadioFixture
            Frm.Show()
            LastPW = ""
            Poke(EE_ChanStart + EE_Off_ChanName, "RADIOCH1")
            Assert.True(Frm.ReadRadio())
            Assert.Equal("RADIOCH1", RadioData.UserPrefs.ChanName(0))
            Assert.Equal("RADIOCH1", Frm.dgvChSelect.Rows(0).Cells(0).Value)
            Assert.Empty(Radio.Seen)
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

    <Fact>
    Public Sub RadioWithPasswordRefusesAWrongOneAndAcceptsItsOwn()
        Using Radio As New RadioFixture
            Frm.Show()
            LastPW = ""
            Poke(EE_Password, "4321" & New String(ChrW(0), 4))
            Radio.Answers.Enqueue("1234")
            Dim Kept() As Byte = CType(Comm.inbuf.Clone(), Byte())
            Assert.False(Frm.ReadRadio())
            '--- a refused read leaves nothing behind: later edits count, the image is the old one
            Assert.False(Reading)
            Assert.Equal(Kept, Comm.inbuf)
            Radio.Answers.Enqueue("4321")
            Assert.True(Frm.ReadRadio())
            Assert.Equal({"Password", "Password"}, Radio.Seen)
            Assert.Equal("4321", LastPW)
        End Using
    End Sub

    <Fact>
    Public Sub PulledCableIsNoticedWithoutARadioCommand()
        Using Radio As New RadioFixture
            Frm.Show()
            Assert.True(WaitFor(Function() Frm.lblComStatus.Text = "Connected"))
            Radio.Unplug()
            Assert.True(WaitFor(Function() Frm.lblComStatus.Text = "Dis-Connected"))
            Assert.False(Frm._menuRadio_0.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub LostPortIsNoticedAndFoundAgainInBootMode()
        Using Radio As New RadioFixture
            Frm.Show()
            Assert.True(WaitFor(Function() Frm.lblComStatus.Text = "Connected"))
            TuningComm.SendCommandToRadio("*04", 1, Comm.Echo)
            Assert.Equal("Dis-Connected", Frm.lblComStatus.Text)
            Assert.True(WaitFor(Function() Frm.lblComStatus.Text = "Connected"))
            Assert.True(Flashing_Firmware.PingBoot())
        End Using
    End Sub

End Class
