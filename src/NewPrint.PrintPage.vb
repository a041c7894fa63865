' Builds a plain-text report of channel settings in the PBox text box and prints that text across
' as many pages as it needs. PrintChannel hands a channel record to PrintAnalogFreq, which appends
' fixed-column lines to PBox. The PrintPage handler of PrintDocument1 later reads PBox.Text and
' draws as much of it as fits on each page. A static counter remembers where each page stopped, so
' PBox must be filled before printing starts, and the counter returns to zero only after the last
' page.
Imports Microsoft.Win32
Imports System.Management

Partial Module NewPrint
    ''' <summary>
    ''' PrintDocument1 raises this once per page; each call draws the part of PBox.Text not yet
    ''' printed and sets HasMorePages to say whether another call is needed.
    ''' </summary>
    Private Sub pdoc_PrintPage(sender As Object, e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        ' Static keeps this value between page events, so it holds the 0-based count of characters
        ' already printed in the current job.
        Static currentChar As Integer
        Dim Fmt As StringFormat
        Dim PrintFont As Font = New Font("Courier New", 8)
        Dim charactersOnPage, LinesPerPage, linesFilled, PrintingHeight, PrintingWidth, LeftMargin, TopMargin As Integer
        Dim Rect As RectangleF
        Dim tmp As Integer
        Dim ps As Printing.PageSettings = PrintDocument1.DefaultPageSettings
        ' The printable area is the paper size minus the margins, in the units PageSettings
        ' reports; for example, 850 wide with 100 left and 100 right leaves 650.
        PrintingHeight = ps.PaperSize.Height - ps.Margins.Top - ps.Margins.Bottom
        PrintingWidth = ps.PaperSize.Width - ps.Margins.Left - ps.Margins.Right
        LeftMargin = ps.Margins.Left
        TopMargin = ps.Margins.Top
        ps = Nothing
        ' PaperSize gives portrait dimensions, so landscape swaps height and width; the margins
        ' are used as they stand.
        If PrintDocument1.DefaultPageSettings.Landscape Then
            tmp = PrintingHeight
            PrintingHeight = PrintingWidth
            PrintingWidth = tmp
        End If
        LinesPerPage = CInt(PrintingHeight / PrintFont.Height)
        Rect = New RectangleF(LeftMargin, TopMargin, PrintingWidth, PrintingHeight)
        ' LineLimit stops layout at the last line that fits whole, so MeasureString counts no
        ' characters from a line cut at the bottom edge, and the next page starts with that line.
        Fmt = New StringFormat(StringFormatFlags.LineLimit)
        ' Mono's printer Graphics places and sizes text in points, not in the page's hundredths of
        ' an inch, and would clip the layout rectangle scaled twice: scale the text to the page.
        If Type.GetType("Mono.Runtime") IsNot Nothing AndAlso Not PrintDocument1.PrintController.IsPreview Then
            e.Graphics.ScaleTransform(0.72F, 0.72F)
            Fmt.FormatFlags = Fmt.FormatFlags Or StringFormatFlags.NoClip
        End If

        ' Mid is 1-based, so currentChar + 1 is the first unprinted character. MeasureString
        ' returns in charactersOnPage how many of those characters fit. DrawString gets the same
        ' text, font and format, so it draws that same span.
        e.Graphics.MeasureString(Mid(PBox.Text, currentChar + 1), PrintFont, New SizeF(PrintingWidth, PrintingHeight), Fmt, charactersOnPage, linesFilled)
        e.Graphics.DrawString(Mid(PBox.Text, currentChar + 1), PrintFont, Brushes.Black, Rect, Fmt)
        currentChar += charactersOnPage
        ' For example, with 5000 characters and 3000 fitting on page one, currentChar becomes
        ' 3000, which is below 5000, so another page follows. When the final page is reached, the
        ' counter resets to zero so the next job starts from the beginning.
        If (currentChar < PBox.Text.Length) Then
            e.HasMorePages = True
        Else
            e.HasMorePages = False
            currentChar = 0
        End If
        ' The font and format are created anew for every page, so each page disposes of its own.
        Fmt.Dispose()
        PrintFont.Dispose()
    End Sub

    ''' <summary>
    ''' Appends one channel's settings to PBox. Labels start at column 5, values at column 32 and a
    ''' second column at 50. Space raises an ArgumentException on a negative count, so each label
    ''' plus value must stay within those widths.
    ''' </summary>
    Private Sub PrintAnalogFreq(ByRef data As t_ConvChnl)
        Dim t, L As String
        With PBox
            ' A TableFreq of 9999 prints only the word Deleted, and every other setting is
            ' skipped.
            If data.TableFreq = 9999 Then
                t = Space(5) + "Deleted"
                .AppendText(t & vbCrLf)
            Else
                ' A nonzero TableFreq prints the table number and the frequency found through
                ' TableFreqStr, with the quiet call in the second column; zero prints explicit RX
                ' and TX lines instead.
                If data.TableFreq <> 0 Then
                    t = Space(5) & "TABLE FREQUENCY:" & Space(32 - Len(Space(5) & "TABLE FREQUENCY:")) & data.TableFreq.ToString & ", " & FormatFreq(RadioData.FreqTable(TableFreqStr(data.TableFreq)))
                    L = t & Space(50 - Len(t)) & "QUIET CALL:     " & QC_DQC_Table(data.RxSCC)
                    .AppendText(L & vbCrLf)
                Else
                    ' For example, the five spaces plus "RX: " make 9 characters, and an
                    ' 8-character frequency brings this to 17, so Space(15) pads it to column 32.
                    t = Space(5) & "RX: " & freqToStr(data.RxFreq) & Space(32 - Len(Space(5) & "RX: " & freqToStr(data.RxFreq)))
                    L = t & QC_DQC_Table(data.RxSCC)
                    .AppendText(L & vbCrLf)
                    ' Codes above 51 get an extra polarity line, indented to column 32.
                    If data.RxSCC > 51 Then
                        t = IIf(data.QCDecodePol, "INVERT", "NORMAL")
                        .AppendText(Space(32) & "DQC DECODE POLARITY: " & Space(22 - Len("DQC DECODE POLARITY: ")) & t & vbCrLf)
                    End If
                    ' The TX line, and its polarity line, appear only when TxFreq is nonzero.
                    If data.TxFreq <> 0 Then
                        t = Space(5) & "TX: " & freqToStr(data.TxFreq) & Space(32 - Len(Space(5) & "TX: " & freqToStr(data.TxFreq)))
                        L = t & QC_DQC_Table(data.TxSCC)
                        .AppendText(L & vbCrLf)
                        If data.TxSCC > 51 Then
                            t = IIf(data.QCEncodePol, "INVERT", "NORMAL")
                            .AppendText(Space(32) & "DQC ENCODE POLARITY: " & Space(22 - Len("DQC ENCODE POLARITY: ")) & t & vbCrLf)
                        End If
                    End If
                End If
                t = Space(5) & "BANDWIDTH:" & Space(32 - Len(Space(5) & "BANDWIDTH:")) & data.NarrowMode
                .AppendText(t & vbCrLf)

                If data.DecodeInfo <> "" Then
                    ' Bits &H30 of element 4 in the module's Index row of ChanStruct choose the
                    ' decode label. The both-bits test must come first, because a value matching
                    ' &H30 would also pass the single-bit tests. For example, &H35 gives SELCALL,
                    ' &H25 gives DTMF and &H15 gives 2-TONE. With neither bit set, no unit line is
                    ' printed, but the option lines below still are.
                    If (RadioData.ChanStruct(Index, 4) And &H30) = &H30 Then
                        t = Space(5) & "SELCALL UNIT DECODE:" & Space(32 - Len(Space(5) & "SELCALL UNIT DECODE:")) & data.DecodeInfo
                        .AppendText(t & vbCrLf)
                        If data.DecodeAllCall <> "" Then
                            t = Space(5) & "SELCALL ALL CALL DECODE:" & Space(32 - Len(Space(5) & "SELCALL ALL CALL DECODE:")) & data.DecodeAllCall
                            .AppendText(t & vbCrLf)
                        End If
                        If data.DecodeGroupCall <> "" Then
                            t = Space(5) & "SELCALL GROUP CALL DECODE:" & Space(32 - Len(Space(5) & "SELCALL GROUP CALL DECODE:")) & data.DecodeGroupCall
                            .AppendText(t & vbCrLf)
                        End If
                    ElseIf (RadioData.ChanStruct(Index, 4) And &H20) = &H20 Then
                        t = Space(5) & "DTMF UNIT DECODE:" & Space(32 - Len(Space(5) & "DTMF UNIT DECODE:")) & data.DecodeInfo
                        .AppendText(t & vbCrLf)
                        If data.DecodeAllCall <> "" Then
                            t = Space(5) & "DTMF ALL CALL DECODE:" & Space(32 - Len(Space(5) & "DTMF ALL CALL DECODE:")) & data.DecodeAllCall
                            .AppendText(t & vbCrLf)
                        End If
                        If data.DecodeGroupCall <> "" Then
                            t = Space(5) & "DTMF GROUP CALL DECODE:" & Space(32 - Len(Space(5) & "DTMF GROUP CALL DECODE:")) & data.DecodeGroupCall
                            .AppendText(t & vbCrLf)
                        End If
                    ElseIf (RadioData.ChanStruct(Index, 4) And &H10) = &H10 Then
                        t = Space(5) & "2-TONE DECODE:" & Space(32 - Len(Space(5) & "2-TONE DECODE:")) & data.DecodeInfo
                        .AppendText(t & vbCrLf)
                        If data.DecodeAllCall <> "" Then
                            t = Space(5) & "ALL CALL DECODE:" & Space(32 - Len(Space(5) & "ALL CALL DECODE:")) & data.DecodeAllCall
                            .AppendText(t & vbCrLf)
                        End If
                        If data.DecodeGroupCall <> "" Then
                            t = Space(5) & "GROUP CALL DECODE:" & Space(32 - Len(Space(5) & "GROUP CALL DECODE:")) & data.DecodeGroupCall
                            .AppendText(t & vbCrLf)
                        End If
                    End If
                    ' These option lines print whenever DecodeInfo is non-empty, whatever the
                    ' decode type.
                    t = Space(5) & "RING TONE ENABLE:" & Space(32 - Len(Space(5) & "RING TONE ENABLE:")) & BoolYesNo(data.RingTone)
                    L = t & Space(50 - Len(t)) & "TRANSPOND:        " & BoolYesNo(data.Xpond)
                    .AppendText(L & vbCrLf)

                    t = Space(5) & "DECODE w/SUBTONE:" & Space(32 - Len(Space(5) & "DECODE w/SUBTONE:")) & BoolYesNo(data.Decod_w_Subtone)
                    L = t & Space(50 - Len(t)) & "MONITOR TRIP:     " & BoolYesNo(data.MonTrip)
                    .AppendText(L & vbCrLf)
                    t = Space(5) & "SQUELCH ON CHANNEL SELECT:" & Space(32 - Len(Space(5) & "SQUELCH ON CHANNEL SELECT:")) & BoolYesNo(data.SQ_Chan_Sel)
                    L = t & Space(50 - Len(t)) & "AUTO RESET:       " & BoolYesNo(data.AutoReset)
                    .AppendText(L & vbCrLf)
                Else
                    t = Space(5) & "DECODE SETTINGS:" & Space(32 - Len(Space(5) & "DECODE SETTINGS:")) & "NONE"
                    .AppendText(t & vbCrLf)
                End If

                If data.EncodeInfo <> "" Then
                    ' The encode label uses the same bit tests, applied to element 6.
                    If (RadioData.ChanStruct(Index, 6) And &H30) = &H30 Then
                        t = Space(5) & "SELCALL UNIT ENCODE:" & Space(32 - Len(Space(5) & "SELCALL UNIT ENCODE:")) & data.EncodeInfo
                        .AppendText(t & vbCrLf)
                    ElseIf (RadioData.ChanStruct(Index, 6) And &H20) = &H20 Then
                        t = Space(5) & "DTMF UNIT ENCODE:" & Space(32 - Len(Space(5) & "DTMF UNIT ENCODE:")) & data.EncodeInfo
                        .AppendText(t & vbCrLf)
                    ElseIf (RadioData.ChanStruct(Index, 6) And &H10) = &H10 Then
                        t = Space(5) & "2-TONE ENCODE:" & Space(32 - Len(Space(5) & "2-TONE ENCODE:")) & data.EncodeInfo
                        .AppendText(t & vbCrLf)
                    End If
                Else
                    t = Space(5) & "ENCODE SETTINGS:" & Space(32 - Len(Space(5) & "ENCODE SETTINGS:")) & "NONE"
                    .AppendText(t & vbCrLf)
                End If
                ' Minus binds tighter than &, so SqTight - 2 is computed as a number before it is
                ' appended; a stored 5 prints as 3.
                t = Space(5) & "SQUELCH TIGHTENER:" & Space(32 - Len(Space(5) & "SQUELCH TIGHTENER:")) & data.SqTight - 2
                .AppendText(t & vbCrLf)
                t = Space(5) & "RX COURTESY BEEP:" & Space(32 - Len(Space(5) & "RX COURTESY BEEP:")) & BoolYesNo(data.RXBEEPENA)
                .AppendText(t & vbCrLf)
                t = Space(5) & "MONITOR LOCKOUT:" & Space(32 - Len(Space(5) & "MONITOR LOCKOUT:")) & BoolYesNo(data.MonitorLO)
                .AppendText(t & vbCrLf)
                t = Space(5) & "SCAN RESUME DELAY ENABLE:" & Space(32 - Len(Space(5) & "SCAN RESUME DELAY ENABLE:")) & BoolYesNo(data.ScanResumeDelEN)
                .AppendText(t & vbCrLf)
                ' A true TXPwr prints HIGH and false prints LOW.
                t = Space(5) & "POWER SETTING: " & Space(32 - Len(Space(5) & "POWER SETTING: ")) & IIf(data.TXPwr, "HIGH", "LOW")
                .AppendText(t & vbCrLf)
                t = Space(5) & "TRANSMIT BEEP ENABLE:" & Space(32 - Len(Space(5) & "TRANSMIT BEEP ENABLE:")) & BoolYesNo(data.TxEnableBeep)
                .AppendText(t & vbCrLf)
                t = Space(5) & "BUSY CHANNEL TX INHIBIT:" & Space(32 - Len(Space(5) & "BUSY CHANNEL TX INHIBIT:")) & BoolYesNo(data.BusyChanTXInhibit)
                .AppendText(t & vbCrLf)
                t = Space(5) & "ANI ON PTT:" & Space(32 - Len(Space(5) & "ANI ON PTT:")) & BoolYesNo(data.EncodeANIonPTT)
                .AppendText(t & vbCrLf)
            End If
        End With
    End Sub
    ''' <summary>
    ''' Passes the record unchanged to PrintAnalogFreq, which produces the whole printed layout.
    ''' </summary>
    Private Sub PrintChannel(ByRef data As t_ConvChnl)
        PrintAnalogFreq(data)
    End Sub
End Module
