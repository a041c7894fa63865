Option Explicit On
'---------------------------------------------------------------------------------------
'--- Comm, the serial link: the radio's port (frmMain.SerialPort1), the exchanges with the
'--- radio, the password check and the status panel.
'---
'--- The protocol (the radio stand-in in stubs/Radio speaks exactly this):
'--- Port "COM" & USBComPort (CurrComPort when no USB port was found), ComSpeed or 38400
'--- baud, 8N1. Characters go out as bytes.
'--- Normal mode: the radio echoes every byte it receives twice; the reply to a command
'--- follows the echo of its last byte (SendCommandToRadio counts NumEcho that way).
'---   ?                     ping                  -> ??
'---   *01                   model query           -> TTMMVVVV: radio type (50), model info
'---                                                  (the byte at EE_EERADMOD), firmware
'---                                                  revision x 100 (5001), 2 + 2 + 4 digits
'---   *67 cmd_Read_NXDN_fwrev DMR board firmware -> VVVV: revision x 100 (0101 = 1.01)
'---   *03 cmd_Read          memory read           -> the 2048 memory bytes, address 0 first
'---   *02 cmd_Write AAAA DD.. CR  write bytes DD.. at address AAAA (hex) -> OK (ER on a bad
'---                                                  line)
'---   *910 *911 *912        TX off / on voice / on tone -> the last digit
'---   *13 *14 *16 *17 *53 *66 *68  tune select, then XX (2 hex digits) live values, CR ends
'---                                                  -> OK CR LF each
'---   *82RRVV audio register, *77XX resync       -> OK
'---   *00                   reset: TX off, tune off
'---   *04                   the radio drops off USB (no echo of the 4) and comes back about
'---                         a second later in the mainboard bootloader
'---   *64 cmd_Goto_BootLoader  DMR board bootloader
'--- Mainboard bootloader (nothing echoed): ? -> !!, space -> OK, 3AAAAAACCCCCCCC erase the
'--- 1 KB page at AAAAAA x 256 -> 31 CR LF (30 on a bad CRC-32), 2AAAAAA + 2048 hex digits +
'--- CRC-32 in 16-character chunks -> PPPP after each full chunk, 21 OK CR LF at the end
'--- (20 NG), 4 check the image's CRC-32 -> 41 LF (40), 9 leave -> 91.
'--- DMR board bootloader: 03 A2 A1 A0 + 3072 bytes -> 193 acks (06) and the low 16 bits of
'--- address + sum of the bytes, high byte first; 9 leave -> 91.
'---------------------------------------------------------------------------------------
'-------------------------------------------------------------------------------
' Comm: the radio's 2048-byte memory image and its conversion to and from the
' data model (the serial link follows).
'
' Image layout by the EE_* map of Globals: radio-wide bytes 0-31, channel records
' of 43 bytes from EE_ChanStart (channel 20, the tuning channel, has offsets
' 0-19 only), contacts of 12 bytes from EE_Contact_ListName, controls of 16
' bytes from EE_ControlName, the radio-wide block from EE_EECust.
' Formats chosen here (the EE_* map leaves them open):
'   - multi-byte numbers are high byte first
'   - names and text (ChanName, contact/control names, EECust, Password, FINGER,
'     FCC_ID, serial numbers) are ASCII, ended by a 0 byte when shorter than
'     their field
'   - DTMF/Selcall digit strings are nibbles, high nibble first: the first
'     nibble is the digit count, then one nibble per digit (index in DTMFstr2)
'   - flag bytes: see InBuftoRadioData
' Fields that share bytes share them here: a channel's offsets 19-42 carry the
' analog set when TypeFlag is 1, else the DMR set; inside the analog set, 20-30
' are the 2-tone decode when RXInbandANIMode is 1 and 20-34 the DTMF/Selcall
' strings when it is 2 or 3. A control's offsets 10-15 carry by ControlEnType
' the table number (1), the custom 2-tone (2) or the code (4, 8). The reader
' fills every field from its bytes; the writer starts from the image last read
' (inbuf) and writes the fields in force, so bytes owned by nothing stay.
'-------------------------------------------------------------------------------
Module Comm

    Public inbuf(END_OF_DATA) As Byte           ' image as read (radio or file)
    Public outBuf(END_OF_DATA) As Byte          ' image to write (radio or file)

    Private Const CHAN_LEN As Integer = 43
    Private Const CONTACT_LEN As Integer = 12
    Private Const CONTROL_LEN As Integer = 16
    Private Const EE_TwoToneEnStDel As Integer = ALIGNVAL.TWOTONEENSTRDEL

    '-------------------------------------------------------------------------------
    ' Name: InBuftoRadioData
    ' Abstract: fills RadioData from the image
    '-------------------------------------------------------------------------------
    Public Function InBuftoRadioData(ByRef buf() As Byte) As Boolean
        Dim ch, i, a As Integer
        Dim b As Byte
        With RadioData.UserPrefs
            ' EFlag0: bit 0 WX scan, 1 WX channel, 2 WX alert, 4-6 WX channel number
            b = buf(EE_EFlag0)
            .WXSCAN = (b And 1) <> 0
            .WCHANENB = (b And 2) <> 0
            .WALERTB = (b And 4) <> 0
            .WXCHAN = (b >> 4) And 7
            ' EFlag2: bit 0 always on, 1 turn on to channel 1
            b = buf(EE_EFlag2)
            .AlwaysOn = (b And 1) <> 0
            .TurnOn2Chan1 = (b And 2) <> 0
            ' EFlag3: bit 0 fixed sidetone volume, 1 fixed mic gain, 2 constant beep volume,
            ' 3 call tone level high
            b = buf(EE_EFlag3)
            .FixSidetoneVol = (b And 1) <> 0
            .FixedMicrophoneGain = (b And 2) <> 0
            .CBVFB = (b And 4) <> 0
            .CALLTONELevel = (b And 8) <> 0
            .ChnlLim = buf(EE_MaxChans)
            .EETot = buf(EE_EETot)
            .TurnOnVol = buf(EE_TurnOnVol)
            .BeepVol = buf(EE_ConstBeepVol)
            .CALLTONEDuration = buf(EE_CallToneDuration)
            .SidetoneVolume = buf(EE_SidetoneVolume)
            .DMR_CallbackTime = buf(EE_DMR_CallbackTime)
            ' Doorcom flag: bit 0 manager lock-out, 1 TX reset tone, 2-3 call tone type, 4 receive mode
            b = buf(EE_Doorcom_Flag)
            .Doorcom_ManagerLockOut = (b And 1) <> 0
            .Doorcom_TXResetToneEn = (b And 2) <> 0
            .Doorcom_CallToneTyp = b And &HC
            .Doorcom_ReceiveMode = (b And &H10) <> 0
            .InactivityTime = buf(EE_Doorcom_InactivityTime)
            .TurnOffToneDel = buf(EE_Doorcom_TurnOffToneDel)
            .P2_Button = buf(EE_P2_Button)
            .P2_Button2 = buf(EE_P2_Button + 1)
            .P2_AnalogC1 = buf(EE_P2_AnalogC1)
            .P2_AnalogC2 = buf(EE_P2_AnalogC2)
            .P2_DMR_Contact_1 = buf(EE_P2_DMR_C1)
            .P2_DMR_Contact_2 = buf(EE_P2_DMR_C2)
            .FixedMicGain = buf(EE_FixedMicGain)
            .TwoToneEnStartDel = buf(EE_TwoToneEnStDel)
            .EECust = ImgGetText(buf, EE_EECust, 35)
            .DMR_SUID = ImgGetNum(buf, EE_SUID, 3)

            For ch = 0 To MaxChanStruct
                a = EE_ChanStart + ch * CHAN_LEN
                .ChanName(ch) = ImgGetText(buf, a + EE_Off_ChanName, 8)
                .TypeFlag(ch) = buf(a + EE_Off_TypeFlag)
                ' RadioFlag: bit 7 clear-to-talk beep, 6 TX inhibit, 5 RX roger beep,
                ' 4 disable reminder ring, 3 scan resume, 1 monitor lock-out
                b = buf(a + EE_Off_RadioFlag)
                .RadioFlag(ch) = b
                .RF_TXBeepEn(ch) = (b And &H80) <> 0
                .RF_TxInhibitEn(ch) = (b And &H40) <> 0
                .RF_RxRogerBeep(ch) = (b And &H20) <> 0
                .RF_DisRemindRing(ch) = (b And &H10) <> 0
                .RF_ScanResumeEn(ch) = (b And &H8) <> 0
                .RF_MonitorLO_En(ch) = (b And &H2) <> 0
                For i = 0 To 1
                    .RXFreq(ch, i) = buf(a + EE_Off_RX_Freq + i)
                    .TXFreq(ch, i) = buf(a + EE_Off_TX_Freq + i)
                Next i
                ' TX/RX flag: bit 7 DQC on, 6 DQC inverted, 5-4 inband ANI mode, 0 DQC code bit 8
                ' (the MSD field holds bits 7 and 0, = &H80 + bit 8 when DQC is on)
                b = buf(a + EE_Off_AnaTXFlag)
                .AnaTXFlag(ch) = b
                .AnaTX_DQC_En(ch) = (b And &H80) <> 0
                .AnaTX_DQC_Inv(ch) = (b And &H40) <> 0
                .TXInbandANIMode(ch) = (b >> 4) And 3
                .AnaTX_DQC_MSD(ch) = b And &H81
                .AnaTX_QC(ch) = buf(a + EE_Off_AnaTX_QC)
                b = buf(a + EE_Off_AnaRXFlag)
                .AnaRXFlag(ch) = b
                .AnaRX_DQC_En(ch) = (b And &H80) <> 0
                .AnaRX_DQC_Inv(ch) = (b And &H40) <> 0
                .RXInbandANIMode(ch) = (b >> 4) And 3
                .AnaRX_DQC_MSD(ch) = b And &H81
                .AnaRX_QC(ch) = buf(a + EE_Off_AnaRX_QC)
                ' Squelch: low nibble analog, high nibble DMR
                .AnaSquelch(ch) = buf(a + EE_Off_Squelch) And &HF
                .DMRSquelch(ch) = buf(a + EE_Off_Squelch) >> 4
                ' offset 19: DMR flag 0, or the analog decode flags: bit 0 ring tone,
                ' 1 with subtone, 2 transpond, 3 squelch on select, 4 no de-emphasis,
                ' 5 group call, 6 auto reset, 7 all call
                b = buf(a + EE_Off_DMR_Flag0)
                .DMR_Flag0(ch) = b
                .AnaInbandDecodeFlag(ch) = b
                .AnaInBndDecRingTone(ch) = (b And 1) <> 0
                .AnaInBndDecodewSubtone(ch) = (b And 2) <> 0
                .AnaInBndDecTranspond(ch) = (b And 4) <> 0
                .AnaInBndDecSqOnSelect(ch) = (b And 8) <> 0
                .DecodeNoDeEmphsis(ch) = (b And &H10) <> 0
                .AnaInBndDecGroupCall(ch) = (b And &H20) <> 0
                .AnaInBndDecAutoReset(ch) = (b And &H40) <> 0
                .AnaInBndDecAllCall(ch) = (b And &H80) <> 0
                If ch < MaxChanStruct Then
                    ' DMR set
                    .RepAddress(ch) = ImgGetNum(buf, a + EE_Off_RepAddress, 3)
                    .DMR_Flag2(ch) = buf(a + EE_Off_DMR_RX_Flag)
                    .DMR_TX_Color_Code(ch) = buf(a + EE_Off_DMR_TX_Color_Code)
                    For i = 0 To 5
                        .DMR_TX_Contacts(ch, i) = buf(a + EE_Off_DMR_TX_ContactList + i)
                        .DMR_RX_Contacts(ch, i) = buf(a + EE_Off_DMR_RX_ContactList + i)
                    Next i
                    .DMR_TX_Prim_Contact(ch) = buf(a + EE_Off_DMR_Prim_TX_Contact)
                    .MixedChanTX_Mode(ch) = buf(a + EE_Off_DMR_Prim_TX_Contact + 1)
                    .MixedChanHangTime(ch) = buf(a + EE_Off_DMR_Prim_TX_Contact + 2)
                    ' analog set
                    .Inband_2Tone_DecodeEn(ch) = buf(a + EE_Off_2Tone_DecodeEn)
                    .Inband_2Tone_DecodeNumb(ch) = buf(a + EE_Off_2Tone_DecodeNumb)
                    .Inband_2Tone_Decode1stTone(ch) = ImgGetNum(buf, a + EE_Off_2Tone_Decode1stTone, 2)
                    .Inband_2Tone_Dec1stToneDur(ch) = buf(a + EE_Off_2ToneDec1stToneDur)
                    .Inband_2Tone_Decode2ndTone(ch) = ImgGetNum(buf, a + EE_Off_2Tone_Decode2ndTone, 2)
                    .Inband_2Tone_Dec2ndToneDur(ch) = buf(a + EE_Off_2ToneDec2ndToneDur)
                    .Inband_2Tone_DecAllcallTone(ch) = ImgGetNum(buf, a + EE_Off_2Tone_DecAllcallTone, 2)
                    .Inband_2Tone_DecAllcallDur(ch) = buf(a + EE_Off_2Tone_DecAllcallDur)
                    .Inband_DTMF_Selcall_DecNumb(ch) = ImgGetDigits(buf, a + EE_Off_DTMF_Selcall_DecNumb, 5)
                    .Inband_DTMF_Selcall_AllCall(ch) = ImgGetDigits(buf, a + EE_Off_Ana_AllCall, 5)
                    .Inband_DTMF_Selcall_GroupCall(ch) = ImgGetDigits(buf, a + EE_Off_Ana_GroupCall, 5)
                    .AnaDecResetTime(ch) = buf(a + EE_Off_AnaDecResetTime)
                    .ANI_DTMFSelcall_Code(ch) = ImgGetDigits(buf, a + EE_Off_Ana_DTMFSelcall, 5)
                    For i = 0 To 1
                        .Off_AnaTX_CntlList(ch, i) = buf(a + EE_Off_AnaTX_CntlList + i)
                    Next i
                End If
            Next ch

            For i = 0 To 47
                a = EE_Contact_ListName + i * CONTACT_LEN
                .Contact_ListName(i) = ImgGetText(buf, a, 8)
                .Contact_ListType(i) = buf(a + EE_Off_Contact_List_Type)
                .Contact_ListCode(i) = ImgGetNum(buf, a + EE_Off_Contact_ListCode, 3)
            Next i

            For i = 0 To 9
                a = EE_ControlName + i * CONTROL_LEN
                .ControlName(i) = ImgGetText(buf, a, 8)
                .ControlEnType(i) = buf(a + EE_Off_ControlEnType)
                .ControlEnStDelay(i) = buf(a + EE_Off_ControlEnStDelay)
                .Cntl2ToneTableNum(i) = buf(a + EE_Off_Cntl2ToneTableNum)
                .Cntl2Tone_Enc1stTone(i) = ImgGetNum(buf, a + EE_Off_Cntl2Tone_Enc1stTone, 2)
                .Cntl2ToneEnc1stToneDur(i) = buf(a + EE_Off_Cntl2ToneEnc1stToneDur)
                .Cntl2Tone_Encode2ndTone(i) = ImgGetNum(buf, a + EE_Off_Cntl2Tone_Encode2ndTone, 2)
                .Cntl2ToneEnc2ndToneDur(i) = buf(a + EE_Off_Cntl2ToneEnc2ndToneDur)
                .CntlDTMFselcallCode(i) = ImgGetDigits(buf, a + EE_Off_CntlDTMFselcallCode, 6)
            Next i
        End With

        With RadioData.ScanInfo
            .ListLen = buf(EE_ScanListLen)
            .List = ImgGetNum(buf, EE_ScanList, 3)
            .PrioScanChan = buf(EE_Scan_PriorityChan)
            .ResDel = buf(EE_Scan_ResDel)
            .PrioScanLookTime = buf(EE_Scan_PrioScanLookTime)
            .ResDelAftTx = buf(EE_Scan_ResDelAftTx)
            ' scan flag: bit 0 priority beeps, 1 channel lock-out, 2 jump to priority on PTT,
            ' 3 priority scan, 4 last active channel beep
            b = buf(EE_Scan_Flag)
            .PrioBeeps = (b And 1) <> 0
            .ChanLockout = (b And 2) <> 0
            .JumpToPrioPtt = (b And 4) <> 0
            .PrioScanEna = (b And 8) <> 0
            .LastActChnBep = (b And &H10) <> 0
        End With

        With RadioData.Hidden
            .Password = ImgGetText(buf, EE_Password, 8)
            .FINGER = ImgGetText(buf, EE_FINGER, 3)
            .EEDLFW = ImgGetNum(buf, EE_EEDLFW, 2)
        End With

        With RadioData.ReadOnlys
            .FCC_ID = ImgGetText(buf, EE_FCC_ID, 10)
            .CaseSerialN = ImgGetText(buf, EE_SerialNumb, 10)
            .MainPCBSerialN = ImgGetText(buf, EE_MainBoardSerialNumb, 10)
            .DMR_PCBSerialN = ImgGetText(buf, EE_DMR_BoardSerialNumb, 10)
            .RADFRQL = ImgGetNum(buf, EE_RADFRQL, 2)
            .RADFRQH = ImgGetNum(buf, EE_RADFRQH, 2)
            ' bit 15 of the alignment frequency is a flag, not part of the code
            .ALGNFREQ = ImgGetNum(buf, EE_ALGNFREQ, 2) And &H7FFF
            .EEDOMYR = buf(EE_EEDOMYRWK)
            .EEDOMWK = buf(EE_EEDOMYRWK + 1)
        End With

        ' Selcall: start delay, tone length (ms), 16 tones (tenths of Hz) of 2 bytes
        With RadioData.IDCodeTable
            .IDDelay = buf(EE_Selcall_Start_Dly)
            .IDDuration = buf(EE_Selcall_On_Time)
            For i = 0 To 15
                .IDCODE(i) = ImgGetNum(buf, EE_Selcall_Freq + 2 * i, 2)
            Next i
        End With
        Return True
    End Function

    '-------------------------------------------------------------------------------
    ' Name: RadioDataToOutbuf
    ' Abstract: builds outBuf from RadioData over the image last read, and the file
    '           record DestRadio (RadioType as the two hex digits readData expects)
    '-------------------------------------------------------------------------------
    Public Function RadioDataToOutbuf(ByRef RadioType As Byte, ByRef Model As String, ByRef FwRev As Single, ByRef MemMap As Short) As Boolean
        Dim ch, i, a As Integer
        Dim b As Integer
        outBuf = New Byte(END_OF_DATA) {}
        Array.Copy(inbuf, outBuf, END_OF_DATA + 1)

        With RadioData.UserPrefs
            b = outBuf(EE_EFlag0) And &H88
            If .WXSCAN Then b = b Or 1
            If .WCHANENB Then b = b Or 2
            If .WALERTB Then b = b Or 4
            outBuf(EE_EFlag0) = b Or ((.WXCHAN And 7) << 4)
            b = outBuf(EE_EFlag2) And &HFC
            If .AlwaysOn Then b = b Or 1
            If .TurnOn2Chan1 Then b = b Or 2
            outBuf(EE_EFlag2) = b
            b = outBuf(EE_EFlag3) And &HF0
            If .FixSidetoneVol Then b = b Or 1
            If .FixedMicrophoneGain Then b = b Or 2
            If .CBVFB Then b = b Or 4
            If .CALLTONELevel Then b = b Or 8
            outBuf(EE_EFlag3) = b
            outBuf(EE_MaxChans) = .ChnlLim
            outBuf(EE_EETot) = .EETot
            outBuf(EE_TurnOnVol) = .TurnOnVol
            outBuf(EE_ConstBeepVol) = .BeepVol
            outBuf(EE_CallToneDuration) = .CALLTONEDuration
            outBuf(EE_SidetoneVolume) = .SidetoneVolume
            outBuf(EE_DMR_CallbackTime) = .DMR_CallbackTime
            b = outBuf(EE_Doorcom_Flag) And &HE0
            If .Doorcom_ManagerLockOut Then b = b Or 1
            If .Doorcom_TXResetToneEn Then b = b Or 2
            If .Doorcom_ReceiveMode Then b = b Or &H10
            outBuf(EE_Doorcom_Flag) = b Or (.Doorcom_CallToneTyp And &HC)
            outBuf(EE_Doorcom_InactivityTime) = .InactivityTime
            outBuf(EE_Doorcom_TurnOffToneDel) = .TurnOffToneDel
            outBuf(EE_P2_Button) = .P2_Button And &HFF
            outBuf(EE_P2_Button + 1) = .P2_Button2
            outBuf(EE_P2_AnalogC1) = .P2_AnalogC1
            outBuf(EE_P2_AnalogC2) = .P2_AnalogC2
            outBuf(EE_P2_DMR_C1) = .P2_DMR_Contact_1
            outBuf(EE_P2_DMR_C2) = .P2_DMR_Contact_2
            outBuf(EE_FixedMicGain) = .FixedMicGain
            outBuf(EE_TwoToneEnStDel) = .TwoToneEnStartDel
            ImgPutText(outBuf, EE_EECust, 35, .EECust)
            ImgPutNum(outBuf, EE_SUID, 3, .DMR_SUID)

            For ch = 0 To MaxChanStruct
                a = EE_ChanStart + ch * CHAN_LEN
                ImgPutText(outBuf, a + EE_Off_ChanName, 8, .ChanName(ch))
                outBuf(a + EE_Off_TypeFlag) = .TypeFlag(ch)
                b = .RadioFlag(ch) And &H5
                If .RF_TXBeepEn(ch) Then b = b Or &H80
                If .RF_TxInhibitEn(ch) Then b = b Or &H40
                If .RF_RxRogerBeep(ch) Then b = b Or &H20
                If .RF_DisRemindRing(ch) Then b = b Or &H10
                If .RF_ScanResumeEn(ch) Then b = b Or &H8
                If .RF_MonitorLO_En(ch) Then b = b Or &H2
                outBuf(a + EE_Off_RadioFlag) = b
                For i = 0 To 1
                    outBuf(a + EE_Off_RX_Freq + i) = .RXFreq(ch, i)
                    outBuf(a + EE_Off_TX_Freq + i) = .TXFreq(ch, i)
                Next i
                b = (.AnaTXFlag(ch) And &HE) Or ((.TXInbandANIMode(ch) And 3) << 4) Or (.AnaTX_DQC_MSD(ch) And 1)
                If .AnaTX_DQC_En(ch) Then b = b Or &H80
                If .AnaTX_DQC_Inv(ch) Then b = b Or &H40
                outBuf(a + EE_Off_AnaTXFlag) = b
                outBuf(a + EE_Off_AnaTX_QC) = .AnaTX_QC(ch)
                b = (.AnaRXFlag(ch) And &HE) Or ((.RXInbandANIMode(ch) And 3) << 4) Or (.AnaRX_DQC_MSD(ch) And 1)
                If .AnaRX_DQC_En(ch) Then b = b Or &H80
                If .AnaRX_DQC_Inv(ch) Then b = b Or &H40
                outBuf(a + EE_Off_AnaRXFlag) = b
                outBuf(a + EE_Off_AnaRX_QC) = .AnaRX_QC(ch)
                outBuf(a + EE_Off_Squelch) = ((.DMRSquelch(ch) And &HF) << 4) Or (.AnaSquelch(ch) And &HF)

                If .TypeFlag(ch) = 1 Then
                    ' analog set
                    b = 0
                    If .AnaInBndDecRingTone(ch) Then b = b Or 1
                    If .AnaInBndDecodewSubtone(ch) Then b = b Or 2
                    If .AnaInBndDecTranspond(ch) Then b = b Or 4
                    If .AnaInBndDecSqOnSelect(ch) Then b = b Or 8
                    If .DecodeNoDeEmphsis(ch) Then b = b Or &H10
                    If .AnaInBndDecGroupCall(ch) Then b = b Or &H20
                    If .AnaInBndDecAutoReset(ch) Then b = b Or &H40
                    If .AnaInBndDecAllCall(ch) Then b = b Or &H80
                    outBuf(a + EE_Off_AnaInbandDecodeFlag) = b
                    If ch < MaxChanStruct Then
                        If .RXInbandANIMode(ch) = 1 Then
                            outBuf(a + EE_Off_2Tone_DecodeEn) = .Inband_2Tone_DecodeEn(ch)
                            outBuf(a + EE_Off_2Tone_DecodeNumb) = .Inband_2Tone_DecodeNumb(ch)
                            ImgPutNum(outBuf, a + EE_Off_2Tone_Decode1stTone, 2, .Inband_2Tone_Decode1stTone(ch))
                            outBuf(a + EE_Off_2ToneDec1stToneDur) = .Inband_2Tone_Dec1stToneDur(ch)
                            ImgPutNum(outBuf, a + EE_Off_2Tone_Decode2ndTone, 2, .Inband_2Tone_Decode2ndTone(ch))
                            outBuf(a + EE_Off_2ToneDec2ndToneDur) = .Inband_2Tone_Dec2ndToneDur(ch)
                            ImgPutNum(outBuf, a + EE_Off_2Tone_DecAllcallTone, 2, .Inband_2Tone_DecAllcallTone(ch))
                            outBuf(a + EE_Off_2Tone_DecAllcallDur) = .Inband_2Tone_DecAllcallDur(ch)
                        ElseIf .RXInbandANIMode(ch) >= 2 Then
                            ImgPutDigits(outBuf, a + EE_Off_DTMF_Selcall_DecNumb, 5, .Inband_DTMF_Selcall_DecNumb(ch))
                            ImgPutDigits(outBuf, a + EE_Off_Ana_AllCall, 5, .Inband_DTMF_Selcall_AllCall(ch))
                            ImgPutDigits(outBuf, a + EE_Off_Ana_GroupCall, 5, .Inband_DTMF_Selcall_GroupCall(ch))
                        End If
                        outBuf(a + EE_Off_AnaDecResetTime) = .AnaDecResetTime(ch)
                        ImgPutDigits(outBuf, a + EE_Off_Ana_DTMFSelcall, 5, .ANI_DTMFSelcall_Code(ch))
                        For i = 0 To 1
                            outBuf(a + EE_Off_AnaTX_CntlList + i) = .Off_AnaTX_CntlList(ch, i)
                        Next i
                    End If
                Else
                    ' DMR set (DMR, mixed, off)
                    outBuf(a + EE_Off_DMR_Flag0) = .DMR_Flag0(ch)
                    If ch < MaxChanStruct Then
                        ImgPutNum(outBuf, a + EE_Off_RepAddress, 3, .RepAddress(ch))
                        outBuf(a + EE_Off_DMR_RX_Flag) = .DMR_Flag2(ch)
                        outBuf(a + EE_Off_DMR_TX_Color_Code) = .DMR_TX_Color_Code(ch)
                        For i = 0 To 5
                            outBuf(a + EE_Off_DMR_TX_ContactList + i) = .DMR_TX_Contacts(ch, i)
                            outBuf(a + EE_Off_DMR_RX_ContactList + i) = .DMR_RX_Contacts(ch, i)
                        Next i
                        outBuf(a + EE_Off_DMR_Prim_TX_Contact) = .DMR_TX_Prim_Contact(ch)
                        outBuf(a + EE_Off_DMR_Prim_TX_Contact + 1) = .MixedChanTX_Mode(ch)
                        outBuf(a + EE_Off_DMR_Prim_TX_Contact + 2) = .MixedChanHangTime(ch)
                    End If
                End If
            Next ch

            For i = 0 To 47
                a = EE_Contact_ListName + i * CONTACT_LEN
                ImgPutText(outBuf, a, 8, .Contact_ListName(i))
                outBuf(a + EE_Off_Contact_List_Type) = .Contact_ListType(i)
                ImgPutNum(outBuf, a + EE_Off_Contact_ListCode, 3, .Contact_ListCode(i))
            Next i

            For i = 0 To 9
                a = EE_ControlName + i * CONTROL_LEN
                ImgPutText(outBuf, a, 8, .ControlName(i))
                outBuf(a + EE_Off_ControlEnType) = .ControlEnType(i)
                outBuf(a + EE_Off_ControlEnStDelay) = .ControlEnStDelay(i)
                Select Case .ControlEnType(i)
                    Case 1
                        outBuf(a + EE_Off_Cntl2ToneTableNum) = .Cntl2ToneTableNum(i)
                    Case 2
                        ImgPutNum(outBuf, a + EE_Off_Cntl2Tone_Enc1stTone, 2, .Cntl2Tone_Enc1stTone(i))
                        outBuf(a + EE_Off_Cntl2ToneEnc1stToneDur) = .Cntl2ToneEnc1stToneDur(i)
                        ImgPutNum(outBuf, a + EE_Off_Cntl2Tone_Encode2ndTone, 2, .Cntl2Tone_Encode2ndTone(i))
                        outBuf(a + EE_Off_Cntl2ToneEnc2ndToneDur) = .Cntl2ToneEnc2ndToneDur(i)
                    Case 4, 8
                        ImgPutDigits(outBuf, a + EE_Off_CntlDTMFselcallCode, 6, .CntlDTMFselcallCode(i))
                End Select
            Next i
        End With

        With RadioData.ScanInfo
            outBuf(EE_ScanListLen) = .ListLen
            ImgPutNum(outBuf, EE_ScanList, 3, .List)
            outBuf(EE_Scan_PriorityChan) = .PrioScanChan
            outBuf(EE_Scan_ResDel) = .ResDel
            outBuf(EE_Scan_PrioScanLookTime) = .PrioScanLookTime
            outBuf(EE_Scan_ResDelAftTx) = .ResDelAftTx
            b = outBuf(EE_Scan_Flag) And &HE0
            If .PrioBeeps Then b = b Or 1
            If .ChanLockout Then b = b Or 2
            If .JumpToPrioPtt Then b = b Or 4
            If .PrioScanEna Then b = b Or 8
            If .LastActChnBep Then b = b Or &H10
            outBuf(EE_Scan_Flag) = b
        End With

        With RadioData.Hidden
            ImgPutText(outBuf, EE_Password, 8, .Password)
            ImgPutText(outBuf, EE_FINGER, 3, .FINGER)
            ImgPutNum(outBuf, EE_EEDLFW, 2, .EEDLFW)
        End With

        With RadioData.ReadOnlys
            ImgPutText(outBuf, EE_FCC_ID, 10, .FCC_ID)
            ImgPutText(outBuf, EE_SerialNumb, 10, .CaseSerialN)
            ImgPutText(outBuf, EE_MainBoardSerialNumb, 10, .MainPCBSerialN)
            ImgPutText(outBuf, EE_DMR_BoardSerialNumb, 10, .DMR_PCBSerialN)
            ImgPutNum(outBuf, EE_RADFRQL, 2, .RADFRQL)
            ImgPutNum(outBuf, EE_RADFRQH, 2, .RADFRQH)
            ImgPutNum(outBuf, EE_ALGNFREQ, 2, (outBuf(EE_ALGNFREQ) And &H80) * 256 + (.ALGNFREQ And &H7FFF))
            outBuf(EE_EEDOMYRWK) = .EEDOMYR
            outBuf(EE_EEDOMYRWK + 1) = .EEDOMWK
        End With

        With RadioData.IDCodeTable
            outBuf(EE_Selcall_Start_Dly) = .IDDelay
            outBuf(EE_Selcall_On_Time) = Math.Min(CInt(.IDDuration), 255)
            For i = 0 To 15
                ImgPutNum(outBuf, EE_Selcall_Freq + 2 * i, 2, CInt(.IDCODE(i)))
            Next i
        End With

        DestRadio.RadioType = BinToBcd(RadioType)
        DestRadio.ModelName = Model
        DestRadio.fwrev = FwRev
        DestRadio.BufLen = END_OF_DATA + 1
        DestRadio.Buf = CType(outBuf.Clone(), Byte())
        Return True
    End Function

    '-------------------------------------------------------------------------------
    ' Name: RecallRadioData
    ' Abstract: File > Open: reads a file into inbuf, then into RadioData
    '-------------------------------------------------------------------------------
    Public Function RecallRadioData() As Boolean
        If Not DiskLayer.readRadioData() Then Return False
        Return InBuftoRadioData(inbuf)
    End Function

    '--- image helpers -------------------------------------------------------------
    Private Function ImgGetNum(ByRef buf() As Byte, ByVal a As Integer, ByVal n As Integer) As Integer
        Dim i, v As Integer
        For i = 0 To n - 1
            v = v * 256 + buf(a + i)
        Next i
        Return v
    End Function

    Private Sub ImgPutNum(ByRef buf() As Byte, ByVal a As Integer, ByVal n As Integer, ByVal v As Integer)
        Dim i As Integer
        For i = n - 1 To 0 Step -1
            buf(a + i) = v And &HFF
            v = v >> 8
        Next i
    End Sub

    Private Function ImgGetText(ByRef buf() As Byte, ByVal a As Integer, ByVal n As Integer) As String
        Dim i As Integer
        Dim s As String = ""
        For i = 0 To n - 1
            If buf(a + i) = 0 Then Exit For
            s = s & ChrW(buf(a + i))
        Next i
        Return s
    End Function

    Private Sub ImgPutText(ByRef buf() As Byte, ByVal a As Integer, ByVal n As Integer, ByVal s As String)
        Dim i As Integer
        For i = 0 To Math.Min(Len(s), n) - 1
            buf(a + i) = AscW(s.Chars(i)) And &HFF
        Next i
        If Len(s) < n Then buf(a + Len(s)) = 0
    End Sub

    Private Function ImgGetDigits(ByRef buf() As Byte, ByVal a As Integer, ByVal n As Integer) As String
        Dim i As Integer
        Dim s As String = ""
        For i = 1 To Math.Min(buf(a) >> 4, 2 * n - 1)
            s = s & Mid(DTMFstr2, ((buf(a + i \ 2) >> (4 * (1 - i Mod 2))) And &HF) + 1, 1)
        Next i
        Return s
    End Function

    Private Sub ImgPutDigits(ByRef buf() As Byte, ByVal a As Integer, ByVal n As Integer, ByVal s As String)
        Dim i, d, sh As Integer
        s = Left(s, 2 * n - 1)
        For i = 0 To Len(s)
            If i = 0 Then d = Len(s) Else d = Math.Max(InStr(DTMFstr2, Mid(s, i, 1)) - 1, 0)
            sh = 4 * (1 - i Mod 2)
            buf(a + i \ 2) = (buf(a + i \ 2) And Not (&HF << sh)) Or (d << sh)
        Next i
    End Sub


    Public Echo As String

    Public Sub Sleep(ByVal dwMilliseconds As Long)
        Threading.Thread.Sleep(CInt(dwMilliseconds))
    End Sub

    Public Function SetSerialPort() As Boolean
        With frmMain.SerialPort1
            Try
                If .IsOpen Then .Close()
                .PortName = "COM" & IIf(USBComPort > 0, USBComPort, CurrComPort)
                .BaudRate = IIf(ComSpeed > 0, ComSpeed, 38400)
                .Open()
            Catch ex As Exception
            End Try
            Return .IsOpen
        End With
    End Function

    '---------------------------------------------------------------------------------------
    '--- Writes Data and collects NumEcho bytes of reply into Echo, waiting at most WaitTime
    '--- tenths of a second. A lost port (the cable pulled) is closed and the search for it
    '--- started again, as FindPorts does.
    '---------------------------------------------------------------------------------------
    Public Function SendChar(ByVal Data As String, ByVal NumEcho As Integer, ByVal WaitTime As Integer, ByRef Echo As String) As Boolean
        Return SendCharFlash(Data, NumEcho, WaitTime, Echo, "")
    End Function

    '--- As SendChar, but also done as soon as EndChar has come
    Public Function SendCharFlash(ByVal Data As String, ByVal NumEcho As Integer, ByVal WaitTime As Integer, ByRef Echo As String, ByVal EndChar As String) As Boolean
        Dim buf(Len(Data) - 1) As Byte
        Dim i As Integer
        Dim StartTime As Integer = Environment.TickCount
        Echo = ""
        If Not frmMain.SerialPort1.IsOpen Then
            If Not SetSerialPort() Then Return False
        End If
        For i = 1 To Len(Data)
            buf(i - 1) = AscW(Mid(Data, i, 1))
        Next
        Try
            frmMain.SerialPort1.DiscardInBuffer()
            frmMain.SerialPort1.Write(buf, 0, buf.Length)
            Do While Len(Echo) < NumEcho And Environment.TickCount - StartTime < WaitTime * 100
                If EndChar <> "" And InStr(Echo, EndChar) > 0 Then Return True
                If frmMain.SerialPort1.BytesToRead > 0 Then
                    Echo = Echo & ChrW(frmMain.SerialPort1.ReadByte())
                Else
                    Threading.Thread.Sleep(1)
                End If
            Loop
        Catch ex As Exception When TypeOf ex Is IO.IOException Or TypeOf ex Is TimeoutException
            frmMain.SerialPort1.Close()
            frmMain.FindPorts()
            Return False
        End Try
        Return Len(Echo) = NumEcho Or (EndChar <> "" And InStr(Echo, EndChar) > 0)
    End Function

    Public Function PingRadio() As Boolean
        Return SendChar("?", 2, 1, Echo) AndAlso Echo = "??"
    End Function

    '---------------------------------------------------------------------------------------
    '--- Asks the radio for its type, model info and firmware revision (*01) and the DMR
    '--- board's revision (*67). Leaves SearchResult on the radio's RadioList entry.
    '---------------------------------------------------------------------------------------
    Public Function ListenForModel(ByRef RadioType As Byte, ByRef Model As String, ByRef FwRev As Single, ByRef MemMap As Short) As Boolean
        Dim ModelInfo As Integer
        If Not PingRadio() Then Return False
        SendCommandToRadio("*01", 10, Echo)
        If Len(Echo) <> 10 Then Return False
        RadioType = Val(Mid(Echo, 3, 2))
        ModelInfo = Val(Mid(Echo, 5, 2))
        FwRev = Val(Mid(Echo, 7, 4)) / 100
        If SearchBy_Radio_Info(FwRev, RadioType, ModelInfo) Then
            Model = RTrim(RadioList(SearchResult).Name)
            MemMap = RadioList(SearchResult).MemMapId
        Else
            Model = "Unrecognized"
        End If
        SendCommandToRadio(cmd_Read_NXDN_fwrev, 6, Echo)
        DMR_fwrev = Format(Val(Mid(Echo, 3, 4)) / 100, "0.00")
        Return True
    End Function

    '--- Reads the radio's whole memory into inbuf
    Public Function ListenForAllData() As Boolean
        Dim n As Integer = 0
        Dim LastTime As Integer = Environment.TickCount
        SendCommandToRadio(cmd_Read, 2, Echo)
        If Len(Echo) <> 2 Then Return False
        ReDim inbuf(END_OF_DATA)
        Try
            Do While n <= END_OF_DATA And Environment.TickCount - LastTime < 2000
                If frmMain.SerialPort1.BytesToRead > 0 Then
                    n = n + frmMain.SerialPort1.Read(inbuf, n, END_OF_DATA + 1 - n)
                    LastTime = Environment.TickCount
                Else
                    Threading.Thread.Sleep(1)
                End If
            Loop
        Catch ex As IO.IOException
            frmMain.SerialPort1.Close()
            frmMain.FindPorts()
        End Try
        Return n = END_OF_DATA + 1
    End Function

    Public Function readCurrRadioData() As Boolean
        If Not ListenForAllData() Then Return False
        InBuftoRadioData(inbuf)
        Return True
    End Function

    '--- Writes RadioDataToOutbuf's image to the radio in *02 lines of 32 bytes
    Public Function ProgramRadio(ByRef RadioType As Byte, ByRef Model As String, ByRef FwRev As Single, ByRef MemMap As Short) As Boolean
        Dim Line As String
        If Not RadioDataToOutbuf(RadioType, Model, FwRev, MemMap) Then Return False
        For a As Integer = 0 To END_OF_DATA Step 32
            Line = cmd_Write & formattedHexint(a, 4)
            For i As Integer = a To a + 31
                Line = Line & formattedHex(outBuf(i), 2)
            Next
            Line = Line & Chr(LANRADOR.Constants.ENTER_KEY)
            SendChar(Line, 2 * Len(Line) + 2, 6, Echo)
            If Right(Echo, 2) <> "OK" Then Return False
        Next
        Return True
    End Function

    '---------------------------------------------------------------------------------------
    '--- The radio's password is the 8 bytes at EE_Password; blank means none. Otherwise the
    '--- user must give it (or BD_PW); the last one given is kept in LastPW. A refused radio
    '--- leaves inbuf as it was.
    '---------------------------------------------------------------------------------------
    Public Function CheckPassword() As Boolean
        Dim PW As String
        Dim Entered As String
        Dim Kept() As Byte = inbuf
        If Not ListenForAllData() Then inbuf = Kept : Return False
        PW = Trim(ImgGetText(inbuf, EE_Password, 8))
        PWPPassed = (PW = "" Or PW = LastPW)
        If Not PWPPassed Then
            Entered = InputBox("This radio is password protected. Enter the password:", "Password")
            PWPPassed = (Entered = PW Or Entered = BD_PW)
            If PWPPassed Then LastPW = Entered
        End If
        If Not PWPPassed Then inbuf = Kept
        Return PWPPassed
    End Function

    '--- The day the radio's EEDLFW (date of the last firmware download) counts from
    Public Function FrmtBasedate() As String
        Return "2000-01-01"
    End Function

    '---------------------------------------------------------------------------------------
    '--- Status panel
    '---------------------------------------------------------------------------------------
    Public Sub UpdateStatusBarText(ByVal Title As String, ByVal Detail As String)
        frmMain.LabelStatus.Text = Title
        frmMain.LabelStatus2.Text = Detail
        frmMain.pnlStatus.Visible = True
        frmMain.pnlStatus.Enabled = True
        frmMain.pnlStatus.Refresh()
    End Sub

    Public Sub SetStatusBar()
        frmMain.ProgressBar1.Value = 0
        frmMain.ProgressBar1.Visible = True
        frmMain.pnlStatus.Visible = True
        frmMain.pnlStatus.Refresh()
    End Sub

    Public Sub ResetStatusBar()
        frmMain.pnlStatus.Visible = False
        frmMain.pnlStatus.Enabled = False
        frmMain.LabelStatus2.Text = ""
        frmMain.ProgressBar1.Value = 0
        frmMain.ProgressBar1.Maximum = 100
    End Sub

End Module
