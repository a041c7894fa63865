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

    '--- waits up to 10 s for the connection label to read Text
    Private Function LabelBecomes(ByVal Form As frmMain, ByVal Text As String) As Boolean
        Dim Start As Date = Now
        Do Until Form.lblComStatus.Text = Text Or (Now - Start).TotalSeconds > 10
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
        Return Form.lblComStatus.Text = Text
    End Function

    <Fact>
    Public Sub ReadFillsTheFormFromTheRadiosMemory()
        Dim Form As frmMain = Global.LANRADOR.My.MyProject.Forms.frmMain
        Using Radio As New RadioFixture
            Form.Show()
            LastPW = ""
            Poke(EE_ChanStart + EE_Off_ChanName, "RADIOCH1")
            Assert.True(Form.ReadRadio())
            Assert.Equal("RADIOCH1", RadioData.UserPrefs.ChanName(0))
            Assert.Equal("RADIOCH1", Form.dgvChSelect.Rows(0).Cells(0).Value)
            Assert.Empty(Radio.Seen)
        End Using
    End Sub

    <Fact>
    Public Sub ProgramWritesTheEditedDataSoASecondReadShowsIt()
        Dim Form As frmMain = Global.LANRADOR.My.MyProject.Forms.frmMain
        Using Radio As New RadioFixture
            Form.Show()
            LastPW = ""
            Assert.True(Form.ReadRadio())
            Form.rtbChanName.Text = "EDITED1"
            Form.mRadio_Click(Form.mradioProgram, EventArgs.Empty)
            Assert.Equal({"Radio Programming"}, Radio.Seen)
            RadioData.UserPrefs.ChanName(0) = ""
            Assert.True(Form.ReadRadio())
            Assert.Equal("EDITED1", RadioData.UserPrefs.ChanName(0))
        End Using
    End Sub

    <Fact>
    Public Sub RadioWithPasswordRefusesAWrongOneAndAcceptsItsOwn()
        Dim Form As frmMain = Global.LANRADOR.My.MyProject.Forms.frmMain
        Using Radio As New RadioFixture
            Form.Show()
            LastPW = ""
            Poke(EE_Password, "4321" & New String(ChrW(0), 4))
            Radio.Answers.Enqueue("1234")
            Assert.False(Form.ReadRadio())
            Radio.Answers.Enqueue("4321")
            Assert.True(Form.ReadRadio())
            Assert.Equal({"Password", "Password"}, Radio.Seen)
            Assert.Equal("4321", LastPW)
        End Using
    End Sub

    <Fact>
    Public Sub LostPortIsNoticedAndFoundAgainInBootMode()
        Dim Form As frmMain = Global.LANRADOR.My.MyProject.Forms.frmMain
        Using Radio As New RadioFixture
            Form.Show()
            Assert.True(LabelBecomes(Form, "Connected"))
            TuningComm.SendCommandToRadio("*04", 1, Comm.Echo)
            Assert.Equal("Dis-Connected", Form.lblComStatus.Text)
            Assert.True(LabelBecomes(Form, "Connected"))
            Assert.True(Flashing_Firmware.PingBoot())
        End Using
    End Sub

End Class
