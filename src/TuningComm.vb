Option Explicit On
Module TuningComm

    Const END_ALIGNMENT_DATA As Integer = 1664
    ''' <summary>
    ''' Copied whole into currAlignmentData by ResetToDefaultData.
    ''' </summary>
    Public DefaultAlignments As Types.t_Alignments

    Public Sub ActivateRadioTx()
        'Command string for any model
        Dim ToneOut As String
        ' NowTuning values 1, 2, 4, 5, 20, 21, 30 and 31 send *912; every other value sends *911.
        Select Case Globals.NowTuning
            Case 1, 2, 4, 5, 20, 21, 30, 31
                ToneOut = "????*912"
            Case Else
                ToneOut = "????*911"
        End Select
        SendCommandToRadio(ToneOut, 3, Comm.Echo)
        Sleep(50)
        ' TXing is set once the command is sent, whatever the echo. DeactivateRadioTx relies on it
        ' to decide whether to send *910.
        Globals.TXing = True
    End Sub
    Public Sub DeactivateRadioTx()
        ' Enter is always sent first. *910 follows only if TXing is set, so calling this while not
        ' transmitting sends just Enter.
        Dim StopTransmitData As String = CStr(Chr(LANRADOR.Constants.ENTER_KEY))
        SendCommandToRadio(StopTransmitData, 2, Comm.Echo)
        If Globals.TXing Then
            StopTransmitData = "*910"
            SendCommandToRadio(StopTransmitData, 3, Comm.Echo)
            Globals.TXing = False
        End If
    End Sub
    Public Sub SendInitRadio(ByRef chnl As Byte)
        Dim cmddat, str1 As String
        ' Only channel 21 sends anything; other values return without writing.
        If chnl = 21 Then
            ' The alignment frequency goes out as four hex digits, twice, so ALGNFREQ 288 gives
            ' "01200120".
            str1 = formattedHexint(RadioData.ReadOnlys.ALGNFREQ, 4)
            'This string is model specific to send. the "Else" modles use
            Select Case Globals.NowTuning
                Case 5, 13
                    cmddat = "????*0203844A08" & str1 & str1 & "0001000022" & CStr(Chr(LANRADOR.Constants.ENTER_KEY))
                Case 2, 14, 21, 25, 26, 27, 28, 29
                    cmddat = "????*020384AA08" & str1 & str1 & "0000000022" & CStr(Chr(LANRADOR.Constants.ENTER_KEY)) ' UHF
                    'VHF "0280" [33200006 0000028A 00100000]
                Case Else
                    cmddat = "????*0203844A08" & str1 & str1 & "0000000022" & CStr(Chr(LANRADOR.Constants.ENTER_KEY))
            End Select
            SendCommandToRadio(cmddat, 4, Comm.Echo)
            'not a legitamit radio cmd
            Dim ResyncData As String = "*7715"
            SendCommandToRadio(ResyncData, 4, Comm.Echo)
        End If
    End Sub

    ''' <summary>
    ''' All characters but the last expect 2 echoes with wait 1; only the last uses NumEcho and
    ''' waittime. Each character is followed by a 15 ms pause, so a 14-character command spends
    ''' about 210 ms in Sleep alone.
    ''' </summary>
    Public Sub SendCommandToRadio(ByRef cmdstr As String, ByRef NumEcho As Integer, ByRef Echo As String, Optional ByVal waittime As Integer = 6)
        For i As Short = 1 To Len(cmdstr) - 1
            Comm.SendChar(Mid(cmdstr, i, 1), 2, 1, Echo)
            Sleep(CLng(15))
        Next i
        Comm.SendChar(Microsoft.VisualBasic.Right(cmdstr, 1), NumEcho, waittime, Echo)
        Sleep(CLng(15))
    End Sub
    ''' <summary>
    ''' Only the first and last characters are sent, which suits two-character data. A single
    ''' character is sent twice.
    ''' </summary>
    Public Sub SendDatatoRadio(ByRef cmdstr As String)
        Comm.SendChar(Microsoft.VisualBasic.Left(cmdstr, 1), 2, 1, Comm.Echo)
        Sleep(CLng(35))
        Comm.SendChar(Microsoft.VisualBasic.Right(cmdstr, 1), 6, 1, Comm.Echo)
        Sleep(CLng(35))
    End Sub

    ''' <summary>
    ''' On failure currAlignmentData is left as it was. On success it is replaced, and UserPrefs and
    ''' ReadOnlys.ALGNFREQ are updated as side effects.
    ''' </summary>
    Public Function ReadAlignmentData() As Boolean
        'Once initialized, this function calls the drivers function to scan
        'for information coming from the radio that is waiting in the
        'QUARQ BUS serial input buffer. It continues reading until either
        'data stops coming from the radio or the INBUF is filled to its length
        'When new data is added to the INBUF it resets the timout counter, so
        'that it will take the specified number of seconds of no data before
        'the function returns.
        'It is possible that no new data is added to the INBUF and it times out.
        If Not Comm.ListenForAllData() Then Return False
        'If new data is added to INBUF then parse the data
        currAlignmentData = CType(ParseAlignmentInBuf(Comm.inbuf), Types.t_Alignments)
        Return True
    End Function

    ''' <summary>
    ''' Reads fixed offsets, so inbuf must reach at least &amp;H692.
    ''' </summary>
    Public Function ParseAlignmentInBuf(ByRef inbuf() As Byte) As Types.t_Alignments
        Dim tmpAlignments As Types.t_Alignments

        tmpAlignments.FREF1 = inbuf(ALIGNVAL.FREF1)
        tmpAlignments.PWR_Analog = inbuf(ALIGNVAL.PWR_Analog)
        tmpAlignments.NDTMFDEV = inbuf(ALIGNVAL.NDTMFDEV)
        tmpAlignments.NQCDEV = inbuf(ALIGNVAL.NQCDEV)
        tmpAlignments.NVDEV = inbuf(ALIGNVAL.NVDEV)
        tmpAlignments.NVQCDEV = inbuf(ALIGNVAL.NVQCDEV)
        tmpAlignments.DtmfDel = inbuf(ALIGNVAL.DtmfDel)
        tmpAlignments.DtmfOn = inbuf(ALIGNVAL.DtmfOn)
        tmpAlignments.DtmfOff = inbuf(ALIGNVAL.DtmfOff)
        tmpAlignments.DMR_RefFreq = inbuf(ALIGNVAL.DMR_RefFreq)
        tmpAlignments.PWR_DMR = inbuf(ALIGNVAL.PWR_DMR)
        tmpAlignments.DMR_Voice_dev = inbuf(ALIGNVAL.DMR_Voice_dev)
        tmpAlignments.DMR_RSSI_Detect = inbuf(ALIGNVAL.DMR_RSSI_Detect)
        tmpAlignments.DMR_HANGTIME = inbuf(ALIGNVAL.DMR_HANGTIME)
        'TwoTone PreambleT
        'Pager (Two Tone) Preamble
        RadioData.UserPrefs.TwoToneEnStartDel = inbuf(ALIGNVAL.TWOTONEENSTRDEL)
        ' DigN_DEV comes from the same byte as DMR_Voice_dev.
        tmpAlignments.DigN_DEV = inbuf(ALIGNVAL.DMR_Voice_dev)
        RadioData.UserPrefs.EECust = ""
        ' Bytes &H670 through &H692, 35 in all, build EECust. Zero bytes are skipped rather than
        ' treated as an end, so text after a zero is still appended.
        Dim EECustIndex As Short = &H670
        Do
            If inbuf(EECustIndex) <> 0 Then RadioData.UserPrefs.EECust = RadioData.UserPrefs.EECust & Chr(inbuf(EECustIndex))
            EECustIndex += 1S
        Loop Until EECustIndex > &H692
        ' Computes high byte times 256 plus low byte, with the top bit dropped. Bytes &H81 and
        ' &H20 give &H8120, which becomes &H120, or 288.
        RadioData.ReadOnlys.ALGNFREQ = CInt(inbuf(ALIGNVAL.ALNFRQH)) * 256 + CInt(inbuf(ALIGNVAL.ALNFRQL))
        If RadioData.ReadOnlys.ALGNFREQ >= &H8000 Then RadioData.ReadOnlys.ALGNFREQ = RadioData.ReadOnlys.ALGNFREQ - &H8000
        Return tmpAlignments
    End Function

    ''' <summary>
    ''' Takes the defaults from RESETALIGN offsets of the buffer from the last read, so a read must
    ''' come first. Only memory changes; nothing reaches the radio until a Program routine runs.
    ''' Always returns True.
    ''' </summary>
    Public Function RestoreAlignmentsToDefaults() As Boolean
        currAlignmentData.FREF1 = Comm.inbuf(RESETALIGN.FREF1)
        currAlignmentData.PWR_Analog = Comm.inbuf(RESETALIGN.PWR_Analog)
        currAlignmentData.NDTMFDEV = Comm.inbuf(RESETALIGN.NDTMFDEV)
        currAlignmentData.NQCDEV = Comm.inbuf(RESETALIGN.NQCDEV)
        currAlignmentData.NVDEV = Comm.inbuf(RESETALIGN.NVDEV)
        currAlignmentData.NVQCDEV = Comm.inbuf(RESETALIGN.NVQCDEV)
        currAlignmentData.DtmfDel = Comm.inbuf(RESETALIGN.DtmfDel)
        currAlignmentData.DtmfOn = Comm.inbuf(RESETALIGN.DtmfOn)
        currAlignmentData.DtmfOff = Comm.inbuf(RESETALIGN.DtmfOff)
        currAlignmentData.DMR_RefFreq = Comm.inbuf(RESETALIGN.DMR_RefFreq)
        currAlignmentData.PWR_DMR = Comm.inbuf(RESETALIGN.PWR_DMR)
        currAlignmentData.DMR_Voice_dev = Comm.inbuf(RESETALIGN.DMR_Voice_dev)
        currAlignmentData.DMR_HANGTIME = Comm.inbuf(RESETALIGN.DMR_HANGTIME)
        RadioData.UserPrefs.TwoToneEnStartDel = Comm.inbuf(RESETALIGN.TWOTONEENSTRDEL)
        currAlignmentData.DigN_DEV = Comm.inbuf(RESETALIGN.DMR_Voice_dev)
        Return True
    End Function

    Public Sub ResetToDefaultData()
        'This routine terminates the stray data in the default alignment data
        'and stores it in currAlignmentData
        currAlignmentData = CType(DefaultAlignments, Types.t_Alignments)
    End Sub
    ''' <summary>
    ''' Hex of a Byte yields one or two digits. Length only pads and never truncates, so 10 with
    ''' length 4 gives "000A".
    ''' </summary>
    Public Function formattedHex(ByVal dataIn As Byte, Optional ByVal length As Byte = 2) As String
        'This function takes an integer and returns its hex value as a text string.
        'The length parameter is optional and specifies the total number of digits;
        'for example, if used on an 8-bit byte the length should be 2. This function
        'adds leading zeros, if necessary, to bring the total output string up
        'to length.
        'Note: This public function only works on values betwen -32768 and 32767 and
        'will fail for out of range values.
        Dim tmpstr As String = Hex(dataIn)
        Do While (Len(tmpstr) < length)
            tmpstr = CStr("0" & tmpstr)
        Loop
        formattedHex = tmpstr
        'Also FormattedHexint below
    End Function
    Public Function formattedHexint(ByVal dataIn As Integer, Optional ByVal length As Byte = 2) As String
        'This function takes an integer and returns its hex value as a text string.
        'The length parameter is optional and specifies the total number of digits;
        'for example, if used on an 8-bit byte the length should be 2. This function
        'adds leading zeros, if necessary, to bring the total output string up
        'to length.
        'Note: This public function only works on values betwen -32768 and 32767 and
        'will fail for out of range values.
        Dim tmpstr As String = Hex(dataIn)
        ' A negative value comes out of Hex as eight digits, so -1 gives "FFFFFFFF", longer than
        ' the padding asks for.
        Do While (Len(tmpstr) < length)
            tmpstr = CStr("0" & tmpstr)
        Loop
        formattedHexint = tmpstr
    End Function

    ''' <summary>
    ''' Each write is "*02", a four-digit hex address, the data bytes as two hex digits each, then
    ''' Enter. Address &amp;H12 with value 5 gives "*02001205". The "????" lead-in goes first with 2
    ''' echoes.
    ''' </summary>
    Public Sub ProgramDeviationData()
        Dim cmdstr As String
        cmdstr = "????"
        SendCommandToRadio(cmdstr, 2, Comm.Echo)
        cmdstr = "*02" & formattedHexint(ALIGNVAL.NQCDEV, 4) & formattedHex(currAlignmentData.NQCDEV) & CStr(Chr(LANRADOR.Constants.ENTER_KEY))
        SendCommandToRadio(cmdstr, 4, Comm.Echo)
        ' Two data bytes, NVDEV then NVQCDEV, follow the single NVDEV address.
        cmdstr = "*02" & formattedHexint(ALIGNVAL.NVDEV, 4) & formattedHex(currAlignmentData.NVDEV) & formattedHex(currAlignmentData.NVQCDEV) & CStr(Chr(LANRADOR.Constants.ENTER_KEY))
        SendCommandToRadio(cmdstr, 4, Comm.Echo)
        ' DigN_DEV is written to the DMR_Voice_dev address.
        cmdstr = "*02" & formattedHexint(ALIGNVAL.DMR_Voice_dev, 4) & formattedHex(currAlignmentData.DigN_DEV) & CStr(Chr(LANRADOR.Constants.ENTER_KEY)) 'OK 73 UHF VHF OK
        SendCommandToRadio(cmdstr, 4, Comm.Echo)
    End Sub
    ''' <summary>
    ''' Unlike the other Program routines, this one sends no "????" lead-in.
    ''' </summary>
    Public Sub ProgramFrequencyData()
        Dim cmdstr As String
        cmdstr = "*02" & formattedHexint(ALIGNVAL.FREF1, 4) & formattedHex(currAlignmentData.FREF1) & CStr(Chr(LANRADOR.Constants.ENTER_KEY))
        SendCommandToRadio(cmdstr, 4, Comm.Echo)
        cmdstr = "*02" & formattedHexint(ALIGNVAL.DMR_RefFreq, 4) & formattedHex(currAlignmentData.DMR_RefFreq) & CStr(Chr(LANRADOR.Constants.ENTER_KEY))
        SendCommandToRadio(cmdstr, 4, Comm.Echo)
    End Sub
    Public Sub ProgramPowerData()
        Dim cmdstr As String = ""
        cmdstr = "????"
        SendCommandToRadio(cmdstr, 2, Comm.Echo)
        cmdstr = "*02" & formattedHexint(ALIGNVAL.PWR_Analog, 4) & formattedHex(currAlignmentData.PWR_Analog) & CStr(Chr(LANRADOR.Constants.ENTER_KEY))
        SendCommandToRadio(cmdstr, 4, Comm.Echo)
        cmdstr = "*02" & formattedHexint(ALIGNVAL.PWR_DMR, 4) & formattedHex(currAlignmentData.PWR_DMR) & CStr(Chr(LANRADOR.Constants.ENTER_KEY))
        SendCommandToRadio(cmdstr, 4, Comm.Echo)
    End Sub
    Public Sub ProgramModBalData()
        Dim cmdstr As String
        cmdstr = "????"
        SendCommandToRadio(cmdstr, 2, Comm.Echo)
        ' Uses the fixed address 0016 instead of an ALIGNVAL entry; MODBAL and EEBALSLP go as two
        ' bytes.
        cmdstr = "*020016" & formattedHex(currAlignmentData.MODBAL) & formattedHex(currAlignmentData.EEBALSLP) & CStr(Chr(LANRADOR.Constants.ENTER_KEY))
        SendCommandToRadio(cmdstr, 4, Comm.Echo)
    End Sub
    Public Sub ProgramDTMFData()
        Dim cmdstr As String
        cmdstr = "????"
        SendCommandToRadio(cmdstr, 2, Comm.Echo)
        cmdstr = "*02" & formattedHexint(ALIGNVAL.NDTMFDEV, 4) & formattedHex(currAlignmentData.NDTMFDEV) & CStr(Chr(LANRADOR.Constants.ENTER_KEY)) 'OK VH 34 40 UHF OK
        SendCommandToRadio(cmdstr, 4, Comm.Echo)
        ' DtmfDel, DtmfOn and DtmfOff go as three bytes after the DtmfDel address.
        cmdstr = "*02" & formattedHexint(ALIGNVAL.DtmfDel, 4) & formattedHex(currAlignmentData.DtmfDel) & formattedHex(currAlignmentData.DtmfOn) & formattedHex(currAlignmentData.DtmfOff) & CStr(Chr(LANRADOR.Constants.ENTER_KEY)) 'OK VH 42-44 UHF OK
        SendCommandToRadio(cmdstr, 4, Comm.Echo)
        ' TwoToneEnStartDel is taken from UserPrefs, not from currAlignmentData.
        cmdstr = "*02" & formattedHexint(ALIGNVAL.TWOTONEENSTRDEL, 4) & formattedHex(RadioData.UserPrefs.TwoToneEnStartDel) & CStr(Chr(LANRADOR.Constants.ENTER_KEY))
        SendCommandToRadio(cmdstr, 4, Comm.Echo)
    End Sub
End Module
