'---------------------------------------------------------------------------------------
'--- The data model and the radio image: model defaults, File > Save / Open, the image
'--- conversions and the frequency code
'---------------------------------------------------------------------------------------
Public Class DataModelTests

    ''' <summary>
    ''' Six models, each checked in turn by the loops below; the list also decides which default
    ''' files MainForm copies.
    ''' </summary>
    Private Shared ReadOnly Models() As Short = {LANRERO177DMR, LANRERO477DMR, R177DMR, R477DMR, NRB177DMR, NRB477DMR}

    '--- the program's form, with the model defaults copied beside the running executable
    '--- (the test runner), where Init_Channels looks for them
    Private Shared Function MainForm() As frmMain
        Dim Form As frmMain = ShowForm()
        Form.pnlType.Enabled = True         ' the model list as at start (a radio read locks it)
        ' Reading is cleared so a read left flagged by an earlier test does not affect these
        ' tests.
        Reading = False
        Dim m As Short
        For Each m In Models
            Dim Shipped As String = DefaultFile(m)
            Dim Beside As String = Path.Combine(Application.StartupPath, Path.GetFileName(Shipped))
            ' Copied only when the shipped file exists and is not already the file beside the
            ' runner.
            If File.Exists(Shipped) And Shipped <> Beside Then File.Copy(Shipped, Beside, True)
        Next
        Return Form
    End Function

    ''' <summary>
    ''' A snapshot of the first END_OF_DATA + 1 bytes of inbuf, so later reads or opens cannot
    ''' change what a test compares.
    ''' </summary>
    Private Shared Function Image() As Byte()
        Dim b(END_OF_DATA) As Byte
        Array.Copy(Comm.inbuf, b, END_OF_DATA + 1)
        Return b
    End Function

    '--- the shipped defaults are what the program writes for each model's default settings
    '--- (set LANRADOR_MAKE_DEFAULTS to a folder to write them there instead)
    <Fact>
    Public Sub DefaultsAreTheProgramsOwnOutput()
        Dim Form As frmMain = MainForm()
        Dim m As Short
        For Each m In Models
            ' SearchResult is set before ModelProperties runs, so the form takes this model's
            ' properties.
            SearchResult = m
            Form.ModelProperties()
            ModelName = RTrim(CStr(RadioList(m).DefNamePref))
            fwrev = RadioList(m).fwrev
            RadioData.Initialize()
            ' A zeroed image with only the model byte set, so every other output byte comes from
            ' RadioData.
            Comm.inbuf = New Byte(END_OF_DATA) {}
            Comm.inbuf(EE_EERADMOD) = RadioList(m).ModelInfo      ' the radio's own model byte
            With RadioData.UserPrefs
                ' These are the fixed settings of the shipped defaults; changing any of them
                ' changes the files the comparison below expects.
                .ChnlLim = 20
                .EETot = 60
                .CALLTONEDuration = 32
                .DMR_CallbackTime = 10
                .InactivityTime = 10
                .TurnOffToneDel = 32
                Dim ch As Integer
                ' Every channel record from 0 to MaxChanStruct gets the same per-channel defaults.
                For ch = 0 To MaxChanStruct
                    .RadioFlag(ch) = 8
                    .RF_ScanResumeEn(ch) = True
                    .AnaTX_QC(ch) = &H44
                    .AnaRX_QC(ch) = &H44
                    .AnaSquelch(ch) = 2
                    .DMRSquelch(ch) = 2
                    .MixedChanHangTime(ch) = 42
                Next
            End With
            ' A copy of the CCIR selcall table, so later edits to IDCODE do not change
            ' Selcall_CCIR.
            RadioData.IDCodeTable.IDCODE = CType(Selcall_CCIR.Clone(), Single())
            RadioData.IDCodeTable.IDDuration = 100
            ' The band limits and alignment frequency follow the model's band: 136.7 to 174 MHz
            ' for VHF, 410 to 480 MHz for UHF.
            If VHFmodel Then
                RadioData.ReadOnlys.RADFRQL = strToFreq("136700000")
                RadioData.ReadOnlys.RADFRQH = strToFreq("174000000")
                RadioData.ReadOnlys.ALGNFREQ = strToFreq("155000000")
            Else
                RadioData.ReadOnlys.RADFRQL = strToFreq("410000000")
                RadioData.ReadOnlys.RADFRQH = strToFreq("480000000")
                RadioData.ReadOnlys.ALGNFREQ = strToFreq("445000000")
            End If
            Assert.True(Comm.RadioDataToOutbuf(RadioType, ModelName, fwrev, MemMapId))
            Dim OutDir As String = Environment.GetEnvironmentVariable("LANRADOR_MAKE_DEFAULTS")
            ' Without the variable, the file is made in the temp folder. Any old copy is deleted
            ' first, so a failed write cannot pass on a stale file.
            Dim Made As String = Path.Combine(If(OutDir, Path.GetTempPath()), Path.GetFileName(DefaultFile(m)))
            If File.Exists(Made) Then File.Delete(Made)
            Assert.True(DiskLayer.writeData(RadioData, Made))
            If OutDir Is Nothing Then
                ' Only in comparing mode must the made file equal the shipped default byte for
                ' byte; it is then removed. With the variable set, the file is kept.
                Assert.Equal(File.ReadAllBytes(DefaultFile(m)), File.ReadAllBytes(Made))
                File.Delete(Made)
            End If
        Next
    End Sub

    '--- choose a model from the list: its default loads and every tab shows it
    <Fact>
    Public Sub ChooseModelLoadsItsDefault()
        Dim Form As frmMain = MainForm()
        Dim m As Short
        For Each m In Models
            ChooseModel(m)
            Assert.Equal(20, CInt(RadioData.UserPrefs.ChnlLim))
            ' The lower limit shown on the form follows the model's band.
            Assert.Equal(If(RadioList(m).Band = VHF_BAND, "136.700000 MHz", "410.000000 MHz"), Form.lblMinFreq.Text)
            Dim t As Integer
            For t = 0 To Form.TabControl_Main.TabCount - 1
                ' Each tab is selected, and DoEvents lets its selection handling run, so a tab
                ' that fails on this model's data fails the test.
                Form.TabControl_Main.SelectedIndex = t
                Application.DoEvents()
            Next
            '--- the last table frequency stays chosen while the next model, with fewer, loads
            Form.cmbFrqTable.SelectedIndex = Form.cmbFrqTable.Items.Count - 1
        Next
    End Sub

    '--- File > Save then File > Open gives the same image and the same form
    <Fact>
    Public Sub SaveThenOpenGivesTheSameImage()
        Dim Form As frmMain = MainForm()
        ChooseModel(R477DMR)
        RadioData.UserPrefs.ChanName(3) = "Gate"
        RadioData.UserPrefs.EECust = "Customer 7"
        Dim FileName As String = Path.Combine(Path.GetTempPath(), "dm-save.rdf")
        Dim Saved() As Byte = SaveFile(FileName)
        ' The saved file must start with the nine ASCII characters LANRERO_1.
        Assert.Equal("LANRERO_1", Text.Encoding.ASCII.GetString(File.ReadAllBytes(FileName), 0, 9))

        ' Wiping the data model before the open means the model name, channel name and customer ID
        ' can only come from the file.
        RadioData.Initialize()
        OpenFile(FileName)
        Assert.Equal(Saved, Image())
        Assert.Equal("R-477DMR", ModelName)
        Assert.Equal("Gate", CStr(Form.dgvChSelect.Rows(3).Cells(0).Value))
        Assert.Equal("Customer 7", Form.rtbCustID.Text)
        File.Delete(FileName)
    End Sub

    '--- InBuftoRadioData and RadioDataToOutbuf are exact inverses: on each default and on an
    '--- image with every kind of channel, contact and control
    <Fact>
    Public Sub ImageConversionsAreExactInverses()
        MainForm()
        Dim m As Short
        For Each m In Models
            Assert.True(DiskLayer.readData(RadioData, DefaultFile(m)))
            ' readData loads the default into RadioData and inbuf. Converting that image in and
            ' back out must then give every byte again.
            Comm.InBuftoRadioData(Comm.inbuf)
            Comm.RadioDataToOutbuf(RadioType, ModelName, fwrev, MemMapId)
            Assert.Equal(Image(), Comm.outBuf)
        Next

        ' The second part sets values that reach less common fields, with VHF set so the 151 MHz
        ' frequency is in band.
        VHFmodel = True
        With RadioData.UserPrefs
            .WXCHAN = 5 : .WALERTB = True : .CALLTONELevel = True : .Doorcom_CallToneTyp = 8
            .Doorcom_ReceiveMode = True : .P2_Button = &H81 : .P2_Button2 = 2 : .DMR_SUID = 16776415
            .TwoToneEnStartDel = 9
            ' analog channel, DTMF decode, DQC 754 inverted on TX, ANI code
            .TypeFlag(0) = 1 : .ChanName(0) = "Front" : .RXInbandANIMode(0) = 2 : .TXInbandANIMode(0) = 3
            .Inband_DTMF_Selcall_DecNumb(0) = "123456789" : .Inband_DTMF_Selcall_GroupCall(0) = "A*#"
            .Inband_DTMF_Selcall_AllCall(0) = "0" : .ANI_DTMFSelcall_Code(0) = "D0C"
            ' DQC 754 inverted: MSD bit 0 plus QC &HEC gives 256 + 236 = 492, which is 754 in
            ' octal, as the later check reads it.
            .AnaTX_DQC_En(0) = True : .AnaTX_DQC_Inv(0) = True : .AnaTX_DQC_MSD(0) = &H81 : .AnaTX_QC(0) = &HEC
            .AnaInBndDecAllCall(0) = True : .AnaInBndDecRingTone(0) = True : .Off_AnaTX_CntlList(0, 1) = 3
            ' 151002500 Hz is a multiple of 2500, so it has a code. The code is split into high
            ' and low bytes, as a channel record holds it.
            Dim f As Integer = strToFreq("151002500")
            .RXFreq(0, 0) = f >> 8 : .RXFreq(0, 1) = f And &HFF
            ' analog channel, 2-tone decode
            .TypeFlag(1) = 1 : .RXInbandANIMode(1) = 1 : .Inband_2Tone_DecodeEn(1) = 2
            .Inband_2Tone_Decode1stTone(1) = 10000 : .Inband_2Tone_Dec2ndToneDur(1) = 48 : .AnaDecResetTime(1) = 5
            ' DMR and mixed channels
            .TypeFlag(2) = 2 : .RepAddress(2) = 16776415 : .DMR_Flag0(2) = &HC2 : .DMR_Flag2(2) = &H2A
            .DMR_TX_Contacts(2, 5) = &H80 : .DMR_RX_Contacts(2, 0) = 1 : .DMR_TX_Prim_Contact(2) = 48
            .TypeFlag(3) = 3 : .MixedChanTX_Mode(3) = 1 : .MixedChanHangTime(3) = 31 : .RF_DisRemindRing(3) = True
            .Contact_ListName(47) = "All" : .Contact_ListType(47) = 3 : .Contact_ListCode(47) = 16777215
            .ControlName(0) = "Table" : .ControlEnType(0) = 1 : .Cntl2ToneTableNum(0) = 4
            .ControlEnType(1) = 2 : .Cntl2Tone_Enc1stTone(1) = 5000 : .Cntl2ToneEnc2ndToneDur(1) = 255
            .ControlEnType(2) = 8 : .CntlDTMFselcallCode(2) = "1234567"
        End With
        RadioData.ScanInfo.List = &H80001 : RadioData.ScanInfo.PrioScanEna = True
        RadioData.Hidden.EEDLFW = 400 : RadioData.ReadOnlys.CaseSerialN = "LR00000001"
        RadioData.IDCodeTable.IDCODE(3) = 28000 : RadioData.IDCodeTable.IDDelay = 16

        Comm.RadioDataToOutbuf(RadioType, ModelName, fwrev, MemMapId)
        ' The output is copied and loaded back as the input after Initialize, so the field checks
        ' read only what the image carried.
        Dim Changed() As Byte = CType(Comm.outBuf.Clone(), Byte())
        RadioData.Initialize()
        Comm.inbuf = CType(Changed.Clone(), Byte())
        Comm.InBuftoRadioData(Comm.inbuf)
        With RadioData.UserPrefs
            Assert.Equal("123456789", .Inband_DTMF_Selcall_DecNumb(0))
            Assert.Equal("A*#", .Inband_DTMF_Selcall_GroupCall(0))
            Assert.Equal("D0C", .ANI_DTMFSelcall_Code(0))
            Assert.Equal("DQC 754", QC_DQC_Table(DQCIndexFromCode((.AnaTX_DQC_MSD(0) And 1) * 256 + .AnaTX_QC(0))))
            Assert.Equal("151.002500", freqToStr(.RXFreq(0, 0) * 256 + .RXFreq(0, 1)))
            Assert.Equal(10000, .Inband_2Tone_Decode1stTone(1))
            Assert.Equal(16776415, .RepAddress(2))
            Assert.True(.RF_DisRemindRing(3))
            Assert.Equal("1234567", .CntlDTMFselcallCode(2))
            Assert.Equal(5000, .Cntl2Tone_Enc1stTone(1))
            Assert.Equal(CShort(&H81), .P2_Button)
        End With
        Assert.Equal(CSng(28000), RadioData.IDCodeTable.IDCODE(3))
        Comm.RadioDataToOutbuf(RadioType, ModelName, fwrev, MemMapId)
        ' Converting back out must reproduce the first output exactly.
        Assert.Equal(Changed, Comm.outBuf)
    End Sub

    '--- every valid frequency of each band gives a code >= &H1000 (below &H8000) that reads back
    <Fact>
    Public Sub FrequencyCodesRoundTripOverTheBands()
        Dim Hz As Long
        Dim Code As Integer
        Dim Last As Integer
        VHFmodel = True
        Last = 0
        ' 625 Hz steps cover both VHF rasters, and only multiples of 2500 or 3125 Hz are tested.
        ' For example, 136702500 and 136703125 are checked, while 136700625 is skipped.
        For Hz = 136700000 To 174000000 Step 625
            If Hz Mod 2500 = 0 Or Hz Mod 3125 = 0 Then
                Code = strToFreq(CStr(Hz))
                ' Codes must rise strictly with frequency and stay below &H8000.
                Assert.InRange(Code, Last + 1, &H7FFF)
                ' freqToStr's MHz text, times one million and rounded, must give back the Hz.
                Assert.Equal(CDbl(Hz), Math.Round(Val(freqToStr(Code)) * 1000000))
                Last = Code
            End If
        Next
        Assert.True(strToFreq("136700000") >= &H1000)
        VHFmodel = False
        ' Starting from &HFFF makes the first UHF code &H1000 and each 3125 Hz step exactly one
        ' code more.
        Last = &HFFF
        For Hz = 410000000 To 480000000 Step 3125
            Code = strToFreq(CStr(Hz))
            Assert.Equal(Last + 1, Code)
            Assert.Equal(CDbl(Hz), Math.Round(Val(freqToStr(Code)) * 1000000))
            Last = Code
        Next
        ' 70 MHz in 3125 Hz steps is 22400 steps, so the last code is &H1000 + 22400 = &H6780.
        Assert.True(Last < &H8000)
    End Sub

End Class
