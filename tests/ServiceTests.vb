'---------------------------------------------------------------------------------------
'--- Service jobs against the radio stand-in: Edit > Tune Radio, the mainboard and DMR board
'--- firmware upgrades (from the step right after their file dialogs) and the terminal
'---------------------------------------------------------------------------------------
Public Class ServiceTests

    ''' <summary>
    ''' Resolves to a Data folder three levels above the folder holding the test assembly;
    ''' GetFullPath folds the ".." parts into one absolute path.
    ''' </summary>
    Private Shared ReadOnly DataDir As String = Path.GetFullPath(Path.Combine(Path.GetDirectoryName(GetType(ServiceTests).Assembly.Location), "..", "..", "..", "Data"))

    '--- the program's form, shown and connected to the stand-in
    Private Shared Function ConnectedForm() As frmMain
        ShowForm()
        ' WaitFor has to return True once the status label reads "Connected", or the test fails
        ' here before any service job starts.
        Assert.True(WaitFor(Function() Frm.lblComStatus.Text = "Connected"))
        Return Frm
    End Function

    '--- one slider step to the right, as a click on its arrow
    Private Shared Sub StepRight(ByVal Bar As HScrollBar)
        ' The Scroll handler is raised while Bar.Value still holds the old value and NewValue is
        ' one higher, and only then is Value set. The bar must be below its Maximum, or setting
        ' Value throws ArgumentOutOfRangeException.
        Raise(Bar, "OnScroll", New ScrollEventArgs(ScrollEventType.SmallIncrement, Bar.Value, Bar.Value + 1))
        Bar.Value += 1
    End Sub

    Private Shared Function Memory() As Byte()
        ' Read afresh from the current directory on every call, so each assertion sees the bytes
        ' as they are at that moment.
        Return File.ReadAllBytes("radio-memory.bin")
    End Function

    <Fact>
    Public Sub TuneRadioSavesEachPageAtItsAddressCancelsAndResetsToFactoryTuning()
        Using Radio As New RadioFixture
            Dim Form As frmMain = ConnectedForm()
            LastPW = ""
            '--- a live DMR voice deviation that differs from its factory copy
            Radio.Poke(ALIGNVAL.DMR_Voice_dev, ChrW(Memory()(RESETALIGN.DMR_Voice_dev) Xor 1))
            Form.mEdit_Click(Form.tmsTuneRadio, EventArgs.Empty)
            Assert.True(Form.pnlTune.Visible)
            '--- per page: its button, Tune, Save, slider, the text box tuned and its address
            Dim Buttons(,) As Button = {{Form.cmdFreq, Form.cmdFreqTune, Form.cmdFreqSave}, {Form.cmdDev, Form.cmdVoiceTune, Form.cmdVoiceSave},
                                        {Form.cmdDTMF, Form.cmdDTMFTune, Form.cmdDTMFSave}, {Form.cmdPower, Form.cmdPowerTune, Form.cmdPowerSave}}
            ' Row p of Buttons and entry p of Bars, Boxes and Addresses all belong to the same
            ' page, so the four arrays must stay in the same order.
            Dim Bars() As HScrollBar = {Form.hsbFreqAdjust, Form.hsVoice, Form.hsbDTMFAdjust, Form.hsbPowerAdjust}
            Dim Boxes() As Control = {Form.rtbFreqAdj, Form.rtbVoiceNB, Form.rtbDTMF_NBDev, Form.rtbAnalogPwr}
            Dim Addresses() As Integer = {ALIGNVAL.FREF1, ALIGNVAL.NVDEV, ALIGNVAL.NDTMFDEV, ALIGNVAL.PWR_Analog}
            For p As Integer = 0 To 3
                ' Each page is opened, put in tune mode, moved two steps and saved before the next
                ' page is touched.
                Buttons(p, 0).PerformClick()
                Buttons(p, 1).PerformClick()
                StepRight(Bars(p))
                StepRight(Bars(p))
                Buttons(p, 2).PerformClick()
                ' Val reads the number at the start of the box's text, and CByte must fit it into
                ' 0–255, or it throws OverflowException.
                Assert.Equal(CByte(Val(Boxes(p).Text)), Memory()(Addresses(p)))
                ' The byte 32 above each live address is its factory copy, so after the change the
                ' saved value must differ from it.
                Assert.NotEqual(Memory()(Addresses(p) + 32), Memory()(Addresses(p)))
            Next
            '--- Cancel puts the value back and writes nothing
            Dim Before() As Byte = Memory()
            ' Kept as text and compared through Val, so the check does not depend on how the box
            ' formats the number.
            Dim Shown As String = Form.rtbAnalogPwr.Text
            Form.cmdPowerTune.PerformClick()
            StepRight(Form.hsbPowerAdjust)
            Form.cmdPowerCancel.PerformClick()
            Assert.Equal(Val(Shown), Val(Form.rtbAnalogPwr.Text))
            ' Any byte written during Tune/Cancel would make the two memory images differ.
            Assert.Equal(Before, Memory())
            '--- Reset to factory tuning writes the factory copies back
            Form.cmdReset.PerformClick()
            ' Radio.Seen must include the reset message.
            Assert.Contains("Reset to Factory Alignment", Radio.Seen)
            For p As Integer = 0 To 3
                ' After Reset each live byte equals its factory copy 32 bytes above, and the box
                ' shows the same value.
                Assert.Equal(Memory()(Addresses(p) + 32), Memory()(Addresses(p)))
                Assert.Equal(CByte(Val(Boxes(p).Text)), Memory()(Addresses(p)))
            Next
            Assert.Equal(Memory()(RESETALIGN.DMR_Voice_dev), Memory()(ALIGNVAL.DMR_Voice_dev))
            Form.cmdExit.PerformClick()
            Assert.False(Form.pnlTune.Visible)
            Assert.False(Form.tmsTuneRadio.Checked)
        End Using
    End Sub

    <Fact>
    Public Sub MainboardUpgradeFlashesTheSrecFileThroughTheBootloader()
        Using Radio As New RadioFixture
            ConnectedForm()
            Dim Flash() As Byte
            Flashing_Firmware.UpgradeFirmware_KL27(Path.Combine(DataDir, "main.srec"))
            Assert.Equal({"Firmware Update"}, Radio.Seen)
            Flash = File.ReadAllBytes("flash-main.bin")
            '--- the file's records up to the CRC-32 trailer of its last 16 bytes
            For Each Line As String In File.ReadAllLines(Path.Combine(DataDir, "main.srec"))
                If Line.StartsWith("S2") Or Line.StartsWith("S3") Then
                    ' S2 records carry 3 address bytes and S3 records carry 4, so the type digit
                    ' plus one gives the address length.
                    Dim AddrLen As Integer = CInt(Mid(Line, 2, 1)) + 1
                    Dim Address As Integer = Convert.ToInt32(Mid(Line, 5, 2 * AddrLen), 16)
                    ' The count covers address, data and checksum, so the data bytes number count
                    ' − AddrLen − 1. For an S3 record with count 0x15: 21 − 4 − 1 = 16 bytes, i =
                    ' 0..15.
                    For i As Integer = 0 To Convert.ToInt32(Mid(Line, 3, 2), 16) - AddrLen - 2
                        If Address + i < Flashing_Firmware.LastRecord - 15 Then Assert.Equal(Convert.ToByte(Mid(Line, 5 + 2 * AddrLen + 2 * i, 2), 16), Flash(Address + i))
                    Next
                End If
            Next
            ' From &H8000 through LastRecord, flash must match the built image, which includes the
            ' trailer left out above.
            For a As Integer = &H8000 To Flashing_Firmware.LastRecord
                Assert.Equal(Flashing_Firmware.Srec_image(a), Flash(a))
            Next
        End Using
    End Sub

    <Fact>
    Public Sub DmrBoardUpgradeFlashesTheHexFilePageByPage()
        Using Radio As New RadioFixture
            Dim Form As frmMain = ConnectedForm()
            Dim Flash() As Byte
            Dim HiAddress As Integer = 0
            ' The model is read and its properties applied before the upgrade starts.
            Assert.True(Comm.ListenForModel(0, ModelName, 0, 0))
            Form.ModelProperties()
            Flashing_Firmware.UpgradeDsPIC33F(Path.Combine(DataDir, "dmr.hex"))
            Assert.Equal({"Radio Programming Successful!"}, Radio.Seen)
            Flash = File.ReadAllBytes("flash-dmr.bin")
            '--- each 4-byte group of a data record is one instruction of 3 bytes
            For Each Line As String In File.ReadAllLines(Path.Combine(DataDir, "dmr.hex"))
                ' A type-04 record gives the upper 16 address bits, so its value times 65536 is
                ' added to every later data record's offset.
                If Mid(Line, 8, 2) = "04" Then HiAddress = Convert.ToInt32(Mid(Line, 10, 4), 16) * 65536
                If Mid(Line, 8, 2) = "00" And HiAddress < &H1F00000 Then
                    For i As Integer = 0 To Convert.ToInt32(Mid(Line, 2, 2), 16) - 1
                        ' Each group of four file bytes maps to three flash bytes, and the fourth
                        ' is skipped. With offset 0x100 and i = 5: (0x105 \ 4) × 3 + 1 = 65 × 3 +
                        ' 1 = 196.
                        If i Mod 4 < 3 Then Assert.Equal(Convert.ToByte(Mid(Line, 10 + 2 * i, 2), 16), Flash(((HiAddress + Convert.ToInt32(Mid(Line, 4, 4), 16) + i) \ 4) * 3 + i Mod 4))
                    Next
                End If
            Next
            '--- rows the file leaves out go as erased, up to the last page sent (row 174078)
            Assert.Equal(Of Byte)(&HFF, Flash((174078 \ 2) * 3))
        End Using
    End Sub

    '--- both upgrades, their file dialogs cancelled, leave the loaded channel page as it was
    <Fact>
    Public Sub CancelledUpgradesLeaveTheChannelPageAsItWas()
        Using Radio As New RadioFixture
            Dim Form As frmMain = ConnectedForm()
            OpenFile(DefaultFile(LANRERO177DMR))
            SelectChannel(0)
            ChangeType(1)
            ' Every dialog that shows its CancelButton is cancelled, which makes both firmware
            ' file dialogs close unchosen.
            Dim Cancel As Timer = Watch(Sub(F) If F.CancelButton IsNot Nothing Then F.CancelButton.PerformClick())
            Handler("tsmDMR_Firmware_Click", Form.tsmDMR_Firmware)
            Handler("tsmradioFirmware_Click", Form.tsmradioFirmware)
            ' Stopped at once, so later forms are not cancelled.
            Cancel.Stop()
            Assert.Equal("Analog", Form.cbChanType.Text)
            SelectChannel(1)
            ' Leaving channel 0 stores its edited type, so its TypeFlag must hold the 1 set by
            ' ChangeType(1).
            Assert.Equal(1, CInt(RadioData.UserPrefs.TypeFlag(0)))
            SelectChannel(0)
        End Using
    End Sub

    <Fact>
    Public Sub TerminalShowsWhatTheRadioSendsBack()
        Using Radio As New RadioFixture
            Dim Form As frmMain = ConnectedForm()
            ' Ctrl+Shift+Tab opens the terminal.
            Raise(Form, "OnKeyDown", New KeyEventArgs(Keys.Control Or Keys.Shift Or Keys.Tab))
            Assert.True(Form.rtbTerminal.Visible)
            For Each c As Char In "*01"
                Raise(Form.rtbTerminal, "OnKeyPress", New KeyPressEventArgs(c))
            Next
            ' The text has to match exactly. If the byte at EE_EERADMOD is 7, the expected text is
            ' "**001150075001". A byte of 100 or more gives three digits.
            Assert.True(WaitFor(Function() Form.rtbTerminal.Text = "**0011" & "50" & Memory()(EE_EERADMOD).ToString("00") & "5001"))
            ' Escape hides the terminal again.
            Raise(Form, "OnKeyDown", New KeyEventArgs(Keys.Escape))
            Assert.False(Form.rtbTerminal.Visible)
        End Using
    End Sub

End Class
