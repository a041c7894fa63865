'---------------------------------------------------------------------------------------
'--- Printing: File > Page Setup, Print Preview and Print on a file loaded from disk, to the
'--- default printer (the stand-in: CUPS with cups-pdf, stubs/printer.sh); the PDF is read
'--- back with poppler's pdftotext / pdfinfo
'---------------------------------------------------------------------------------------

Public Class PrintTests

    Private Shared ReadOnly Names() As String = {"PRNT-A", "PRNT-B", "PRNT-C"}
    Private Shared ReadOnly RxFreqs() As String = {"151.625000", "154.570000", "158.400000"}
    Private Shared ReadOnly TxFreqs() As String = {"152.000000", "155.500000", "159.012500"}

    '--- File > Open without its dialog: the file into inbuf, into RadioData, into the form, and
    '--- the menus it enables
    Private Shared Sub OpenFile(ByVal Form As frmMain, ByVal FileName As String)
        Assert.True(DiskLayer.readData(RadioData, FileName))
        Assert.True(Comm.InBuftoRadioData(Comm.inbuf))
        Assert.True(Form.LoadMainFormData())
        Form.EnableMenus("mfileOpen")
    End Sub

    '--- the program's form with a file of three named analog channels, saved by the program's
    '--- own code and loaded from disk
    Private Shared Function FormWithFile() As frmMain
        Dim Form As frmMain = LANRADOR.My.MyProject.Forms.frmMain
        Form.Show()
        Application.DoEvents()
        OpenFile(Form, Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "LANRERO-177DMR_default.rdf"))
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
        Return Form
    End Function

    '--- answers the next dialog that shows: Change runs on it, then it closes with OK
    Private Shared Sub Answer(ByVal Form As frmMain, ByVal Change As Action(Of Form))
        Dim T As New Timer With {.Interval = 300}
        AddHandler T.Tick, Sub()
                               Dim Dialog As Form = Application.OpenForms.Cast(Of Form).Last(Function(F) F.Visible)
                               If Dialog Is Form Then Exit Sub
                               T.Stop()
                               Change(Dialog)
                               If Dialog.AcceptButton IsNot Nothing Then Dialog.AcceptButton.PerformClick() Else Dialog.Close()
                           End Sub
        T.Start()
    End Sub

    '--- File > Print, OK in the print dialog; the new PDF that cups-pdf writes for the job
    Private Shared Function PrintToPdf(ByVal Form As frmMain) As String
        Dim PdfDir As String = Path.Combine(Environment.GetEnvironmentVariable("HOME"), "PDF")
        Directory.CreateDirectory(PdfDir)
        Dim Before As New List(Of String)(Directory.GetFiles(PdfDir))
        Answer(Form, Sub(Dialog)
                     End Sub)
        Form.mfilePrint.PerformClick()
        Dim Waited As Integer
        While Waited < 60
            Threading.Thread.Sleep(500)
            Waited += 1
            For Each f As String In Directory.GetFiles(PdfDir, "*.pdf")
                If Not Before.Contains(f) Then
                    Threading.Thread.Sleep(500)
                    Return f
                End If
            Next
        End While
        Return Nothing
    End Function

    '--- the output of a poppler tool on the PDF
    Private Shared Function Poppler(ByVal Tool As String, ByVal Pdf As String) As String
        Assert.NotNull(Pdf)
        Dim P As Process = Process.Start(New ProcessStartInfo(Tool, If(Tool = "pdftotext", "-layout """ & Pdf & """ -", """" & Pdf & """")) With {.UseShellExecute = False, .RedirectStandardOutput = True})
        Dim Text As String = P.StandardOutput.ReadToEnd()
        P.WaitForExit()
        Return Text
    End Function

    <Fact>
    Public Sub PrintWritesLoadedFilesChannelsToPdf()
        Dim Text As String = Poppler("pdftotext", PrintToPdf(FormWithFile()))
        '--- every channel and section is on the pages, each frequency under its own label
        Dim ch As Integer
        For ch = 0 To 2
            Assert.Matches(Names(ch) & "\s+Type Analog", Text)
            Assert.Matches("RX Frequency:\s+" & RxFreqs(ch) & " MHz\s+TX Frequency:\s+" & TxFreqs(ch) & " MHz", Text)
        Next
        For ch = 1 To 20
            Assert.Matches("Channel " & ch & "\s", Text)
        Next
        Assert.Contains("Radio Operation", Text)
        Assert.Contains("Scan Options", Text)
    End Sub

    <Fact>
    Public Sub PreviewBetweenPrintsShowsPagesAndPrintStillPrints()
        Dim Form As frmMain = FormWithFile()
        Assert.NotNull(PrintToPdf(Form))
        Dim Doc As Drawing.Printing.PrintDocument = GetType(NewPrint).GetProperty("PrintDocument1", Reflection.BindingFlags.Static Or Reflection.BindingFlags.NonPublic).GetValue(Nothing)
        Dim PreviewPages As Integer
        Dim Count As Drawing.Printing.PrintPageEventHandler = Sub(s, e) If Doc.PrintController.IsPreview Then PreviewPages += 1
        AddHandler Doc.PrintPage, Count
        Answer(Form, Sub(Dialog) Assert.IsType(Of PrintPreviewDialog)(Dialog))
        Form.mfilePrintPreview.PerformClick()
        RemoveHandler Doc.PrintPage, Count
        Assert.True(PreviewPages > 1)
        Assert.Contains(Names(0), Poppler("pdftotext", PrintToPdf(Form)))
    End Sub

    <Fact>
    Public Sub PageSetupOrientationReachesPrintedPages()
        Dim Form As frmMain = FormWithFile()
        Answer(Form, Sub(Dialog) CType(Dialog.Controls.Find("radio_landscape", True)(0), RadioButton).Checked = True)
        Form.mfilePageSetup.PerformClick()
        Assert.Matches("Page size:\s+841(\.\d+)? x 59\d", Poppler("pdfinfo", PrintToPdf(Form)))
        Answer(Form, Sub(Dialog) CType(Dialog.Controls.Find("radio_portrait", True)(0), RadioButton).Checked = True)
        Form.mfilePageSetup.PerformClick()
    End Sub

End Class
