'---------------------------------------------------------------------------------------
'--- Printing: File > Print prints the report of a file loaded from disk to the default
'--- printer (the stand-in: CUPS with cups-pdf, stubs/printer.sh), and the PDF holds the
'--- file's channel names and frequencies
'---------------------------------------------------------------------------------------
Public Class PrintTests

    '--- File > Open without its dialog: the file into inbuf, into RadioData, into the form
    Private Shared Sub OpenFile(ByVal Form As frmMain, ByVal FileName As String)
        Assert.True(DiskLayer.readData(RadioData, FileName))
        Assert.True(Comm.InBuftoRadioData(Comm.inbuf))
        Assert.True(Form.LoadMainFormData())
    End Sub

    <Fact>
    Public Sub PrintWritesLoadedFilesChannelsToPdf()
        Dim Form As frmMain = LANRADOR.My.MyProject.Forms.frmMain
        Form.Show()
        Application.DoEvents()

        '--- a file with three named analog channels, saved by the program's own code
        OpenFile(Form, Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "LANRERO-177DMR_default.rdf"))
        Dim Names() As String = {"PRNT-A", "PRNT-B", "PRNT-C"}
        Dim RxFreqs() As String = {"151.625000", "154.570000", "158.400000"}
        Dim TxFreqs() As String = {"152.000000", "155.500000", "159.012500"}
        Dim ch As Integer
        For ch = 0 To 2
            Dim Rx As Integer = strToFreq(CStr(CDbl(RxFreqs(ch)) * 1000000))
            Dim Tx As Integer = strToFreq(CStr(CDbl(TxFreqs(ch)) * 1000000))
            RadioData.UserPrefs.ChanName(ch) = Names(ch)
            RadioData.UserPrefs.TypeFlag(ch) = 1
            RadioData.UserPrefs.RXFreq(ch, 0) = Fix(Rx / 256) And &HFF
            RadioData.UserPrefs.RXFreq(ch, 1) = Rx And &HFF
            RadioData.UserPrefs.TXFreq(ch, 0) = Fix(Tx / 256) And &HFF
            RadioData.UserPrefs.TXFreq(ch, 1) = Tx And &HFF
        Next
        Dim FileName As String = Path.Combine(Path.GetTempPath(), "print-test.rdf")
        Assert.True(Comm.RadioDataToOutbuf(RadioType, ModelName, fwrev, MemMapId))
        Assert.True(DiskLayer.writeData(RadioData, FileName))
        RadioData.Initialize()
        OpenFile(Form, FileName)

        '--- File > Print; the print dialog is answered with its OK button
        Dim PdfDir As String = Path.Combine(Environment.GetEnvironmentVariable("HOME"), "PDF")
        Dim Before As Date = Date.Now
        Dim T As New Timer With {.Interval = 300}
        AddHandler T.Tick, Sub()
                               Dim Dialog As Form = Application.OpenForms.Cast(Of Form).Last(Function(F) F.Visible)
                               If Dialog Is Form Then Exit Sub
                               T.Stop()
                               CType(Dialog.AcceptButton, Button).PerformClick()
                           End Sub
        T.Start()
        Form.mFile_Click(Form.mfilePrint, EventArgs.Empty)
        T.Stop()

        '--- the PDF that cups-pdf writes for the job
        Dim Pdf As String = Nothing
        Dim Waited As Integer
        While Pdf Is Nothing And Waited < 60
            Threading.Thread.Sleep(500)
            Waited += 1
            If Directory.Exists(PdfDir) Then
                For Each f As String In Directory.GetFiles(PdfDir, "*.pdf")
                    If File.GetLastWriteTime(f) >= Before.AddSeconds(-1) Then Pdf = f
                Next
            End If
        End While
        Assert.NotNull(Pdf)
        Threading.Thread.Sleep(500)
        Dim P As Process = Process.Start(New ProcessStartInfo("pdftotext", "-layout """ & Pdf & """ -") With {.UseShellExecute = False, .RedirectStandardOutput = True})
        Dim Text As String = P.StandardOutput.ReadToEnd()
        P.WaitForExit()
        '--- every channel and section is on the pages, each frequency under its own label
        For ch = 0 To 2
            Assert.Matches(Names(ch) & "\s+Type Analog", Text)
            Assert.Matches("RX Frequency:\s+" & RxFreqs(ch) & " MHz\s+TX Frequency:\s+" & TxFreqs(ch) & " MHz", Text)
        Next
        For ch = 1 To 20
            Assert.Matches("Channel " & ch & "\s", Text)
        Next
        Assert.Contains("Radio Operation", Text)
        Assert.Contains("Scan", Text)
    End Sub

End Class
