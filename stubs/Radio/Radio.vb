'---------------------------------------------------------------------------------------
'--- STAND-IN for the radio at the far end of its USB serial cable (we have no radio).
'--- It makes the cable itself: a socat pty pair whose near end is the link COM7 in the
'--- working directory (the program opens it as its port) and whose far end, radio.pty, it
'--- reads and writes. While plugged in it lists itself in usb-devices.txt for the stand-in
'--- of Windows' USB device list. It speaks the protocol written at the top of
'--- src/Comm.vb: normal mode, the mainboard bootloader (*04, which unplugs it for about
'--- a second and plugs it in again in boot mode) and the DMR board bootloader (*64).
'--- Files in the working directory: radio-memory.bin (the 2048-byte memory, saved after each
'--- write; a new one starts from <Model>_default.rdf), flash-main.bin and flash-dmr.bin
'--- (what the bootloaders flashed).
'--- Start in run/: mono Radio.exe <folder of LANRADOR.exe> [<Model>, LANRERO-177DMR]; the
'--- environment variable RADIO_FWREV sets its firmware revision (50.01 when unset).
'--- SIGTERM or SIGINT unplugs it and ends it.
'---------------------------------------------------------------------------------------
Module Radio

    Const DeviceLine As String = "USB\VID_0425&PID_041C\LR000001|USB Serial Device (COM7)"
    Const RadioType As String = "50"        'answer to *01: type, model info, fwrev x 100
    Dim FwRev As String = "5001"            '50.01, or the revision RADIO_FWREV gives (e.g. 50.02)
    Const DmrFwRev As String = "0101"       'answer to *67: DMR board fwrev x 100
    Const EE_EERADMOD As Integer = 1712
    Const RdfBufOffset As Integer = 55      'Radio2DataType: FileID 10, RadioType 1, ModelName 25, fwrev 4, Future 13, BufLen 2

    Dim Memory(2047) As Byte
    Dim FlashMain(&H1FFFF) As Byte
    Dim FlashDmr(528383) As Byte            '176128 instructions (2 address units each) of 3 bytes
    Dim Socat As Process
    Dim Port As FileStream
    Dim Mode As String = "NORMAL"           'NORMAL, MAIN (mainboard bootloader), DMR (DMR bootloader)
    Dim Cmd As String = ""                  'command being received
    Dim Tune As String = ""                 'tune target selected (*13 *14 *16 *17 *53 *66 *68)
    Dim Live As String = ""                 'live tune value being received
    Dim LastByte As Date
    Dim DmrPage() As Byte
    Dim DmrCount As Integer

    Sub Main(ByVal args() As String)
        Dim Model As String = "LANRERO-177DMR"
        If args.Length > 1 Then Model = args(1)
        Dim Rev As String = Environment.GetEnvironmentVariable("RADIO_FWREV")
        If Rev <> "" Then FwRev = Format(CInt(Val(Rev) * 100), "0000")
        If File.Exists("radio-memory.bin") Then
            Memory = File.ReadAllBytes("radio-memory.bin")
        Else
            Array.Copy(File.ReadAllBytes(Path.Combine(args(0), Model & "_default.rdf")), RdfBufOffset, Memory, 0, 2048)
            File.WriteAllBytes("radio-memory.bin", Memory)
        End If
        FlashMain = LoadFlash("flash-main.bin", FlashMain.Length)
        FlashDmr = LoadFlash("flash-dmr.bin", FlashDmr.Length)
        Dim Watch As New Threading.Thread(AddressOf WaitForSignal)
        Watch.IsBackground = True
        Watch.Start()
        Plug()
        Dim Buf(4095) As Byte
        Dim n As Integer
        Do
            Try
                n = Port.Read(Buf, 0, Buf.Length)
            Catch ex As IOException
                n = 0
            End Try
            If n = 0 Then
                Threading.Thread.Sleep(20)      'nobody on the near end yet
            Else
                For i As Integer = 0 To n - 1
                    Receive(Buf(i))
                Next
            End If
        Loop
    End Sub

    Function LoadFlash(ByVal Name As String, ByVal Size As Integer) As Byte()
        If File.Exists(Name) Then Return File.ReadAllBytes(Name)
        Dim b(Size - 1) As Byte
        For i As Integer = 0 To Size - 1
            b(i) = &HFF
        Next
        Return b
    End Function

    Sub WaitForSignal()
        Dim s() As Mono.Unix.UnixSignal = {New Mono.Unix.UnixSignal(Mono.Unix.Native.Signum.SIGTERM), New Mono.Unix.UnixSignal(Mono.Unix.Native.Signum.SIGINT)}
        Mono.Unix.UnixSignal.WaitAny(s)
        Unplug()
        Environment.Exit(0)
    End Sub

    '--- cable and device list ---------------------------------------------------------
    Sub Plug()
        File.Delete("COM7")
        File.Delete("radio.pty")
        Socat = Process.Start("socat", "pty,raw,echo=0,link=COM7 pty,raw,echo=0,link=radio.pty")
        Do Until File.Exists("radio.pty") And File.Exists("COM7")
            Threading.Thread.Sleep(10)
        Loop
        Port = New FileStream("radio.pty", FileMode.Open, FileAccess.ReadWrite, FileShare.ReadWrite, 1)
        File.WriteAllText("usb-devices.txt", DeviceLine & vbLf)
        Console.WriteLine("plugged in, " & Mode)
    End Sub

    Sub Unplug()
        File.Delete("usb-devices.txt")
        If Not Socat.HasExited Then Socat.Kill()
        Socat.WaitForExit()
        Port.Close()
        File.Delete("COM7")
        File.Delete("radio.pty")
        Console.WriteLine("unplugged")
    End Sub

    Sub Send(ByVal s As String)
        Dim b(s.Length - 1) As Byte
        For i As Integer = 0 To s.Length - 1
            b(i) = AscW(s(i))
        Next
        Send(b)
    End Sub

    Sub Send(ByVal b() As Byte)
        Port.Write(b, 0, b.Length)
        Port.Flush()
    End Sub

    Sub Receive(ByVal b As Byte)
        Select Case Mode
            Case "NORMAL" : Normal(ChrW(b))
            Case "MAIN" : MainBoot(ChrW(b))
            Case "DMR" : DmrBoot(b)
        End Select
        LastByte = Now
    End Sub

    '--- normal mode: every byte is echoed twice; a reply follows the echo of the byte that
    '--- completes its command ----------------------------------------------------------
    Sub Normal(ByVal c As Char)
        Dim Reply As String = ""
        If c = "*"c And Cmd = "" Then
            Cmd = "*"
        ElseIf c = "?"c Then
            Cmd = ""                                    'ping, and resync inside a command
        ElseIf Cmd <> "" Then
            Cmd &= c
            Reply = Command()
        ElseIf c = vbCr Then
            If Tune <> "" Then Console.WriteLine("tune " & Tune & " off")
            Tune = ""
            Live = ""
        ElseIf Tune <> "" And Uri.IsHexDigit(c) Then
            Live &= c
            If Live.Length = 2 Then
                Console.WriteLine("tune " & Tune & " live value " & Live)
                Live = ""
                Reply = "OK" & vbCrLf
            End If
        End If
        If Mode = "MAIN" Then Return                    '*04: the link drops before the echo
        Send(c & c & Reply)
        If Mode = "DMR" Then Console.WriteLine("DMR board bootloader")
    End Sub

    Function Command() As String
        Dim Code As String = Mid(Cmd, 2, 2)
        If Cmd.Length < 3 Then Return ""
        Select Case Code
            Case "01"
                Cmd = ""
                Return RadioType & Memory(EE_EERADMOD).ToString("00") & FwRev
            Case "03"
                Cmd = ""
                Return Text.Encoding.GetEncoding(28591).GetString(Memory)
            Case "67"
                Cmd = ""
                Return DmrFwRev
            Case "00"
                Cmd = ""
                Console.WriteLine("reset: TX off, tune off")
                Tune = ""
                Live = ""
            Case "13", "14", "16", "17", "53", "66", "68"
                Cmd = ""
                Tune = Code
                Live = ""
                Console.WriteLine("tune " & Tune)
                Return "OK" & vbCrLf
            Case "04"
                Cmd = ""
                Unplug()
                Threading.Thread.Sleep(1000)
                Mode = "MAIN"
                Plug()
            Case "64"
                Cmd = ""
                Mode = "DMR"
                DmrCount = -4
            Case "91"
                If Cmd.Length = 4 Then
                    Dim Digit As String = Right(Cmd, 1)
                    Console.WriteLine(IIf(Digit = "0", "TX off", IIf(Digit = "1", "TX on (voice)", "TX on (tone)")))
                    Cmd = ""
                    Return Digit
                End If
            Case "82"
                If Cmd.Length = 7 Then
                    Console.WriteLine("audio register " & Mid(Cmd, 4, 2) & " = " & Mid(Cmd, 6, 2))
                    Cmd = ""
                    Return "OK"
                End If
            Case "77"
                If Cmd.Length = 5 Then
                    Cmd = ""
                    Return "OK"
                End If
            Case "02"
                If Right(Cmd, 1) = vbCr Then
                    Dim r As String = Write(Mid(Cmd, 4, Cmd.Length - 4))
                    Cmd = ""
                    Return r
                End If
            Case Else
                Cmd = ""
        End Select
        Return ""
    End Function

    '--- *02 AAAA DD DD ... CR: writes the bytes at address AAAA
    Function Write(ByVal s As String) As String
        Dim a As Integer
        If s.Length < 4 Or s.Length Mod 2 = 1 Then Return "ER"
        Try
            a = Convert.ToInt32(Left(s, 4), 16)
            If a + (s.Length - 4) \ 2 > 2048 Then Return "ER"
            For i As Integer = 4 To s.Length - 2 Step 2
                Memory(a + (i - 4) \ 2) = Convert.ToByte(Mid(s, i + 1, 2), 16)
            Next
        Catch ex As FormatException
            Return "ER"
        End Try
        File.WriteAllBytes("radio-memory.bin", Memory)
        Console.WriteLine("wrote " & (s.Length - 4) \ 2 & " bytes at " & a)
        Return "OK"
    End Function

    '--- mainboard bootloader: nothing is echoed ----------------------------------------
    Sub MainBoot(ByVal c As Char)
        If Cmd <> "" And (Now - LastByte).TotalSeconds > 1 Then Cmd = ""     'a command broken off
        If Cmd = "" Then
            Select Case c
                Case "?"c : Send("!!")
                Case " "c : Send("OK")
                Case "4"c : Send(IIf(CheckImage(), "41", "40") & vbLf)
                Case "9"c
                    Send("91")
                    Mode = "NORMAL"
                    Console.WriteLine("mainboard bootloader left")
                Case "2"c, "3"c : Cmd = c
            End Select
            Return
        End If
        Cmd &= c
        If Cmd(0) = "3"c And Cmd.Length = 15 Then
            If Crc32Text(Cmd, 7) = Mid(Cmd, 8, 8) Then
                Dim a As Integer = Convert.ToInt32(Mid(Cmd, 2, 6), 16) * 256
                For i As Integer = 0 To 1023
                    FlashMain(a + i) = &HFF
                Next
                File.WriteAllBytes("flash-main.bin", FlashMain)
                Send("31" & vbCrLf)
            Else
                Send("30" & vbCrLf)
            End If
            Cmd = ""
        ElseIf Cmd(0) = "2"c And Cmd.Length = 2063 Then
            If Crc32Text(Cmd, 2055) = Mid(Cmd, 2056, 8) Then
                Dim a As Integer = Convert.ToInt32(Mid(Cmd, 2, 6), 16) * 256
                For i As Integer = 0 To 1023
                    FlashMain(a + i) = Convert.ToByte(Mid(Cmd, 8 + 2 * i, 2), 16)
                Next
                File.WriteAllBytes("flash-main.bin", FlashMain)
                Send("21 OK" & vbCrLf)
            Else
                Send("20 NG" & vbCrLf)
            End If
            Cmd = ""
        ElseIf Cmd(0) = "2"c And Cmd.Length Mod 16 = 0 Then
            Send("PPPP")
        End If
    End Sub

    '--- the application from 0x8000 ends with 00 00 80 00, the CRC-32 wanted (1), 4 patch
    '--- bytes and 4 more; the CRC-32 from 0x8000 through its end must equal that value
    Function CheckImage() As Boolean
        Dim r As UInteger = &HFFFFFFFFUI
        For e As Integer = &H8000 To FlashMain.Length - 1
            r = Crc32Step(r, FlashMain(e))
            If e >= &H8000 + 15 AndAlso FlashMain(e - 15) = 0 AndAlso FlashMain(e - 14) = 0 AndAlso FlashMain(e - 13) = &H80 AndAlso FlashMain(e - 12) = 0 Then
                If (Not r) = (CUInt(FlashMain(e - 11)) << 24 Or CUInt(FlashMain(e - 10)) << 16 Or CUInt(FlashMain(e - 9)) << 8 Or FlashMain(e - 8)) Then Return True
            End If
        Next
        Return False
    End Function

    Function Crc32Text(ByVal s As String, ByVal n As Integer) As String
        Dim r As UInteger = &HFFFFFFFFUI
        For i As Integer = 0 To n - 1
            r = Crc32Step(r, AscW(s(i)))
        Next
        Return Right("00000000" & Hex(Not r), 8)
    End Function

    Function Crc32Step(ByVal r As UInteger, ByVal b As Byte) As UInteger
        r = r Xor b
        For k As Integer = 1 To 8
            r = IIf((r And 1UI) <> 0, (r >> 1) Xor &HEDB88320UI, r >> 1)
        Next
        Return r
    End Function

    '--- DMR board bootloader: binary pages 03 A2 A1 A0 + 3072 bytes (1024 instructions of
    '--- 3 bytes, 2 address units each); reply 193 acks, then the low 16 bits of the address
    '--- plus the sum of the data, high byte first; 9 leaves -------------------------------
    Sub DmrBoot(ByVal b As Byte)
        If DmrCount = -4 And b <> 3 Then
            If b = AscW("9"c) Then
                Send("91")
                Mode = "NORMAL"
                Console.WriteLine("DMR board bootloader left")
            ElseIf b = AscW("?"c) Then
                Send("!!")
            End If
            Return
        End If
        If DmrCount = -4 Then ReDim DmrPage(3075)
        DmrPage(DmrCount + 4) = b
        DmrCount += 1
        If DmrCount < 3072 Then Return
        Dim a As Integer = CInt(DmrPage(1)) << 16 Or CInt(DmrPage(2)) << 8 Or DmrPage(3)
        Dim Sum As Integer = a
        For i As Integer = 0 To 3071
            Sum += DmrPage(i + 4)
        Next
        Array.Copy(DmrPage, 4, FlashDmr, (a \ 2) * 3, 3072)
        File.WriteAllBytes("flash-dmr.bin", FlashDmr)
        Dim Reply(194) As Byte
        For i As Integer = 0 To 192
            Reply(i) = 6
        Next
        Reply(193) = (Sum >> 8) And &HFF
        Reply(194) = Sum And &HFF
        Send(Reply)
        Console.WriteLine("DMR page at " & a)
        DmrCount = -4
    End Sub

End Module
