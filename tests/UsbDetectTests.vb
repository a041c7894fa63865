'---------------------------------------------------------------------------------------
'--- USB detection: DetectUSB.FindPorts finds the cable's COM port in the device list
'---------------------------------------------------------------------------------------
Public Class UsbDetectTests

    <Fact>
    Public Sub FindPortsTakesTheCablesComPortAndRaisesFoundUSB()
        ' The GUID in "N" form (32 hex digits, no hyphens) gives each run its own folder.
        Dim Dir As String = Path.Combine(Path.GetTempPath(), "lanrador-usb-" & Guid.NewGuid().ToString("N"))
        Dim OldDir As String = Environment.CurrentDirectory
        Dim Detector As New DetectUSB
        Dim Found As Boolean = False
        Dim Search As New Threading.Thread(AddressOf Detector.FindPorts)

        Dim Cpu As TimeSpan

        Directory.CreateDirectory(Dir)
        '--- a hub but not yet the cable: the search waits without spinning on the processor
        File.WriteAllLines(Path.Combine(Dir, "usb-devices.txt"), {"USB\VID_8087&PID_0024\5&1A2B3C4D&0&1|Generic USB Hub"})
        AddHandler Detector.FoundUSB, Sub() Found = True
        ' A background thread cannot keep the test process alive if FindPorts never returns.
        Search.IsBackground = True
        Try
            ' FindPorts runs with the temp folder as its current directory, where usb-devices.txt
            ' sits.
            Environment.CurrentDirectory = Dir
            Search.Start()
            Cpu = Process.GetCurrentProcess().TotalProcessorTime
            Threading.Thread.Sleep(2000)
            ' Processor time is measured for the whole process over two seconds of waiting. One
            ' second or more counts as spinning.
            Assert.True((Process.GetCurrentProcess().TotalProcessorTime - Cpu).TotalSeconds < 1, "FindPorts spins")
            Assert.False(Found)
            File.AppendAllLines(Path.Combine(Dir, "usb-devices.txt"), {"USB\VID_0425&PID_041C\LR000001|USB Serial Device (COM7)"})
            Assert.True(Search.Join(10000), "FindPorts did not return")
        Finally
            ' The old directory is restored before the folder is deleted, because a process's
            ' current directory cannot be removed.
            Environment.CurrentDirectory = OldDir
            Directory.Delete(Dir, True)
        End Try
        ' COM7 in the cable's line becomes port number 7, a Short.
        Assert.Equal(7S, USBComPort)
        Assert.True(Found)
    End Sub

End Class
