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
Partial Module Comm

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
    '--- user must give it (or BD_PW); the last one given is kept in LastPW.
    '---------------------------------------------------------------------------------------
    Public Function CheckPassword() As Boolean
        Dim PW As String
        Dim Entered As String
        If Not ListenForAllData() Then Return False
        PW = Trim(ImgGetText(inbuf, EE_Password, 8))
        PWPPassed = (PW = "" Or PW = LastPW)
        If Not PWPPassed Then
            Entered = InputBox("This radio is password protected. Enter the password:", "Password")
            PWPPassed = (Entered = PW Or Entered = BD_PW)
            If PWPPassed Then LastPW = Entered
        End If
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
