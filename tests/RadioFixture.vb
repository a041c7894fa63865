'---------------------------------------------------------------------------------------
'--- Test fixture: starts the radio stand-in (stubs/Radio) in a new run directory and makes
'--- that the current directory, so that the program's port COM7 is the stand-in's cable.
'--- Dialogs the program opens meanwhile (message boxes, the password prompt) are answered
'--- from Answers: a message box is closed, an input box gets the next answer; their titles
'--- are kept in Seen.
'---------------------------------------------------------------------------------------
Public Class RadioFixture
    Implements IDisposable

    Public RunDir As String = Path.Combine(Path.GetTempPath(), "lanrador-radio-" & Guid.NewGuid().ToString("N"))
    Public Answers As New Queue(Of String)
    Public Seen As New List(Of String)
    Private Radio As Process
    Private OldDir As String = Environment.CurrentDirectory
    Private DialogTimer As Timer

    '--- FwRev: the radio's firmware revision (RADIO_FWREV), 50.01 when not given
    Public Sub New(Optional ByVal FwRev As String = "")
        Dim Bin As String = Path.GetDirectoryName(GetType(frmMain).Assembly.Location)
        Dim Exe As String = Path.GetFullPath(Path.Combine(Bin, "..", "..", "..", "..", "stubs", "Radio", "bin", "Debug", "net48", "Radio.exe"))
        Dim Start As New ProcessStartInfo("mono", """" & Exe & """ """ & Bin & """") With {.WorkingDirectory = RunDir, .UseShellExecute = False, .RedirectStandardOutput = True}
        Start.EnvironmentVariables("RADIO_FWREV") = FwRev
        Directory.CreateDirectory(RunDir)
        Radio = Process.Start(Start)
        Do Until File.Exists(Path.Combine(RunDir, "usb-devices.txt")) Or Radio.HasExited
            Threading.Thread.Sleep(50)
        Loop
        Environment.CurrentDirectory = RunDir
        CurrComPort = 7
        DialogTimer = Watch(Sub(f)
                                Seen.Add(f.Text)
                                For Each t As TextBox In f.Controls.OfType(Of TextBox)()
                                    t.Text = Answers.Dequeue()
                                Next
                                Accept(f)
                            End Sub)
    End Sub

    '--- writes Text into the radio's memory at Address with the link's own *02 write
    Public Sub Poke(ByVal Address As Integer, ByVal Text As String)
        Dim Cmd As String = cmd_Write & formattedHexint(Address, 4)
        For Each c As Char In Text
            Cmd = Cmd & formattedHex(AscW(c), 2)
        Next
        TuningComm.SendCommandToRadio(Cmd & vbCr, 4, Comm.Echo)
        Assert.Equal("OK", Right(Comm.Echo, 2))
    End Sub

    '--- the cable is pulled: the stand-in unplugs and ends
    Public Sub Unplug()
        Process.Start("kill", CStr(Radio.Id)).WaitForExit()
        Radio.WaitForExit()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        DialogTimer.Stop()
        Frm.SerialPort1.Close()
        Unplug()
        Environment.CurrentDirectory = OldDir
        Frm.FindPorts()   'the program notices the cable is gone
        Directory.Delete(RunDir, True)
    End Sub

End Class
