'---------------------------------------------------------------------------------------
'--- Printing: File > Page Setup, Print Preview and Print on a file loaded from disk, to the
'--- default printer (the stand-in: CUPS with cups-pdf, stubs/printer.sh); the PDF is read
'--- back with poppler's pdftotext / pdfinfo
'---------------------------------------------------------------------------------------

Public Class PrintTests

    Private Shared ReadOnly Names() As String = {"PRNT-A", "PRNT-B", "PRNT-C"}
    Private Shared ReadOnly RxFreqs() As String = {"151.625000", "154.570000", "158.400000"}
    Private Shared ReadOnly TxFreqs() As String = {"152.000000", "155.500000", "159.012500"}

    '--- the program's form with a file of three named analog channels, saved by the program's
    '--- own code and loaded from disk
    Private Shared Sub LoadFile()
        ShowForm()
        OpenFile(DefaultFile(LANRERO177DMR))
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
        Reopen()
    End Sub

    '--- File > Print, OK in the print dialog; the new PDF that cups-pdf writes for the job
    Private Shared Function PrintToPdf() As String
        Dim PdfDir As String = Path.Combine(Environment.GetEnvironmentVariable("HOME"), "PDF")
        Directory.CreateDirectory(PdfDir)
        Dim Before As New List(Of String)(Directory.GetFiles(PdfDir))
        Answer(Sub(Dialog)
                     End Sub)
        Frm.mfilePrint.PerformClick()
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
        LoadFile()
        '--- channel 4 is DMR on a repeater, slot 2, while channel 1 is the one selected
        SelectChannel(0)
        RadioData.UserPrefs.TypeFlag(3) = 2
        RadioData.UserPrefs.DMR_Flag0(3) = &HC0
        RadioData.UserPrefs.DMR_TX_Prim_Contact(3) = 1
        '--- the selected channel's TX inhibit is ticked (not yet saved), the scan list holds
        '--- channel 1 alone and the Selcall codes 0 to Repeat are 1000 to 1014 Hz
        Frm.chkTxInhibit.Checked = True
        RadioData.ScanInfo.List = 1
        Dim i As Integer
        For i = 0 To 14
            RadioData.IDCodeTable.IDCODE(i) = 10000 + 10 * i
        Next
        Dim Text As String = Poppler("pdftotext", PrintToPdf())
        Assert.Matches("Repeater Operation\s+On\s+Slot\s+2\s", Text)
        Assert.Matches(Names(0) & "\s+Type Analog((?!TX Inhibit)[\s\S])*TX Inhibit\s+Yes", Text)
        Assert.Matches("Busy Channel Blocking\s+\w+\s+Busy Channel TX Inhibit\s+Yes", Text)
        For i = 8 To 14
            Assert.Matches(If(i = 14, "Repeat", Hex(i)) & "\s+" & (1000 + i) & " Hz", Text)
        Next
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
        LoadFile()
        Assert.NotNull(PrintToPdf())
        Dim Doc As Drawing.Printing.PrintDocument = GetType(NewPrint).GetProperty("PrintDocument1", Reflection.BindingFlags.Static Or Reflection.BindingFlags.NonPublic).GetValue(Nothing)
        Dim PreviewPages As Integer
        Dim Count As Drawing.Printing.PrintPageEventHandler = Sub(s, e) If Doc.PrintController.IsPreview Then PreviewPages += 1
        AddHandler Doc.PrintPage, Count
        Answer(Sub(Dialog) Assert.IsType(Of PrintPreviewDialog)(Dialog))
        Frm.mfilePrintPreview.PerformClick()
        RemoveHandler Doc.PrintPage, Count
        Assert.True(PreviewPages > 1)
        Assert.Contains(Names(0), Poppler("pdftotext", PrintToPdf()))
    End Sub

    <Fact>
    Public Sub PageSetupOrientationReachesPrintedPages()
        LoadFile()
        Answer(Sub(Dialog) CType(Dialog.Controls.Find("radio_landscape", True)(0), RadioButton).Checked = True)
        Frm.mfilePageSetup.PerformClick()
        Assert.Matches("Page size:\s+841(\.\d+)? x 59\d", Poppler("pdfinfo", PrintToPdf()))
        Answer(Sub(Dialog) CType(Dialog.Controls.Find("radio_portrait", True)(0), RadioButton).Checked = True)
        Frm.mfilePageSetup.PerformClick()
    End Sub

End Class
