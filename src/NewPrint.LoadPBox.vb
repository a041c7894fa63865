' Builds a plain-text printout of the radio's programming in the PBox text box, taking values from
' RadioData and captions from frmMain controls so the labels match the editing screens. A header
' line and a fixed 20-channel section come first. Radio ID, Radio Operation, P2 Button and Selcall
' sections follow, then either a Doorcom section for R_Series radios or a Weather section for VHF
' models. PrintDMRContacts, PrintAnalogContacts and PrintScan are called at the end, and
' PrintAnalog, PrintDMR, PrintMixed and PrintPagingDecode are called at fixed points inside each
' channel block. Columns line up by padding with Space to widths of 12, 27, 32 and 50 characters,
' and section rules span CHtextwidth, which is set from PrintDocument1's default page settings
' before any text is written.
Option Strict Off
Option Explicit On
Partial Module NewPrint
    ''' <summary>
    ''' Clears PBox and rebuilds the whole report on each call, so a repeat call replaces the text
    ''' rather than adding to it. Every label must stay shorter than its column, because Space
    ''' raises an ArgumentException for a negative count.
    ''' </summary>
    Private Sub Load_PBox()
        Dim ChanNum As Integer = 0

        Dim PaperHeight As Integer
        Dim PaperWidth As Integer
        Dim MarginLeft As Integer
        Dim MarginTop As Integer

        Dim FreqByte As String
        Dim Chan As String
        Dim Temp As String
        Dim TypeFlag As String

        Dim i As Integer
        With PrintDocument1.DefaultPageSettings
            ' The printable area is the page size minus the margins, in PrintDocument's hundredths
            ' of an inch. For example, an 850-wide page with left and right margins of 100 leaves
            ' 650.
            PaperHeight = .PaperSize.Height - .Margins.Top - .Margins.Bottom
            PaperWidth = .PaperSize.Width - .Margins.Left - .Margins.Right
            MarginLeft = .Margins.Left
            MarginTop = .Margins.Top
        End With
        ' Seven units of printable width count as one character: 650 / 7 is about 92.9, so report
        ' lines are about 93 characters wide.
        CHtextwidth = PaperWidth / 7

        PBox.Text = ""
        With PBox
            ' Pads between the model name and the date and time so that the time ends at column
            ' CHtextwidth.
            .AppendText("Ralredor Radio Model: " & ModelName & Space(CHtextwidth - Len("Ralredor Radio Model: " & ModelName & Today() & "   " & TimeOfDay)) & Today() & "   " & TimeOfDay)
            Chan = "Radio Channels"
            ' A section heading is its title followed by underscores out to CHtextwidth. For
            ' example, "Radio Channels" (14 characters) gets 79 underscores at a width of 93.
            .AppendText(vbCrLf & Chan & StrDup(CHtextwidth - Len(Chan), "_") & vbCrLf)
            ' Begin Channel  Level
            ChanNum = 0
            ' Channels are indexed 0 to 19 internally and printed as 1 to 20.
            While ChanNum < 20
                Chan = "Channel " & CStr(ChanNum + 1)
                ' "Channel 1" is 9 characters and gets 3 spaces, so every channel name starts at
                ' column 12; "Channel 10" gets 2.
                Temp = Chan & Space(12 - Len(Chan))

                Temp = Temp & RadioData.UserPrefs.ChanName(ChanNum)
                ' Type codes 0 to 3 have names. Any other code prints an empty type and then goes
                ' through the programmed-channel path below.
                Select Case RadioData.UserPrefs.TypeFlag(ChanNum)
                    Case 0
                        TypeFlag = "Blank"
                    Case 1
                        TypeFlag = "Analog"
                    Case 2
                        TypeFlag = "DMR"
                    Case 3
                        TypeFlag = "Mixed"
                    Case Else
                        TypeFlag = ""
                End Select
                TypeFlag = "Type" & Space(5 - Len("Type")) & TypeFlag
                .AppendText(Temp & Space(27 - Len(Temp)) & TypeFlag & vbCrLf)
                ' A blank channel prints only its name line and an empty line, skipping the
                ' frequency and flag lines.
                If InStr(TypeFlag, "Blank") > 0 Then
                    .AppendText(vbCrLf)
                Else
                    ' Joins the two receive-frequency bytes as four hex digits, e.g. 0x12 and 0x34
                    ' give "1234".
                    FreqByte = formattedHex(RadioData.UserPrefs.RXFreq(ChanNum, 0), 2) & formattedHex(RadioData.UserPrefs.RXFreq(ChanNum, 1), 2)

                    ' A zero frequency prints no frequency line, but the flag lines below are
                    ' still printed for the channel.
                    If hex2num(FreqByte) = 0 Then
                        Temp = ""
                        TypeFlag = ""
                        Chan = ""
                    Else


                        ' A nonzero first hex digit means the bytes hold a frequency directly
                        ' ("1234"); a leading zero means they select a frequency-table entry
                        ' ("0012").
                        If Left(FreqByte, 1) <> "0" Then
                            ' Possibly customer
                            Chan = "Table Frequency" & Space(15 - Len("TX Frequency:")) & "None"
                            Temp = "RX Frequency:" & Space(15 - Len("RX Frequency:")) & Format$(Val(freqToStr(hex2decimal(FreqByte))), "###.000000") & " MHz"
                            FreqByte = formattedHex(RadioData.UserPrefs.TXFreq(ChanNum, 0), 2) & formattedHex(RadioData.UserPrefs.TXFreq(ChanNum, 1), 2)
                            TypeFlag = "TX Frequency:" & Space(15 - Len("TX Frequency:")) & Format$(Val(freqToStr(hex2decimal(FreqByte))), "###.000000") & " MHz"

                            ' Prints three columns, each padded to 32 characters: table number, RX
                            ' and TX.
                            .AppendText(Chan & Space(32 - Len(Chan)) & Temp & Space(32 - Len(Temp)) & TypeFlag & vbCrLf)
                        Else

                            'end of customer


                            'find table number based on VHF or UHF.
                            If VHFmodel = True Then
                                ' Val reads the hex text as decimal digits, so "0012" becomes 12
                                ' and is compared with each VHF_Freq_Table entry. The loop exits
                                ' on the first match, leaving i at that position.
                                For i = 0 To VHF_Freq_Table.Count - 1

                                    If Val(FreqByte) = VHF_Freq_Table(i) Then
                                        Exit For
                                    End If
                                Next

                                ' With no match, the For loop ends with i equal to Count, one past
                                ' the last index. This check catches that case, shows a message
                                ' and uses index 0 for the lines printed here.
                                If i > VHF_Freq_Table.Count - 1 Then
                                    MsgBox("Programmed Table Frequency is out of range. Table frequency is being changed.", vbOKOnly, "Table Number Error!")
                                    i = 0
                                End If

                            Else
                                ' Same lookup as the VHF branch, but against UHF_Freq_Table.
                                For i = 0 To UHF_Freq_Table.Count - 1

                                    If Val(FreqByte) = UHF_Freq_Table(i) Then
                                        Exit For
                                    End If
                                Next

                                If i > UHF_Freq_Table.Count - 1 Then
                                    MsgBox("Programmed Table Frequency is out of range. Table frequency is being changed.", vbOKOnly, "Table Number Error!")
                                    i = 0
                                End If

                            End If
                            ' The table number is shown 1-based, so position 0 prints as 1.
                            Chan = "Table Frequency" & Space(15 - Len("TX Frequency:")) & i + 1
                            ' Note this is zero based
                            Temp = "TX Frequency:" & Space(15 - Len("TX Frequency:")) & FormatFreq(RadioData.FreqTable(i)) & " MHz"
                            ' The TX and RX columns both print the same FreqTable entry, chosen by
                            ' the matched position.
                            TypeFlag = "RX Frequency:" & Space(15 - Len("RX Frequency:")) & FormatFreq(RadioData.FreqTable(i)) & " MHz"
                            .AppendText(Chan & Space(32 - Len(Chan)) & Temp & Space(32 - Len(Temp)) & TypeFlag & vbCrLf)

                        End If
                    End If
                    ' Hands off to the type-specific printer for analog, DMR or mixed detail.
                    Select Case RadioData.UserPrefs.TypeFlag(ChanNum)
                        Case 0
                            .AppendText(vbCrLf)
                        Case 1
                            PrintAnalog(ChanNum)
                        Case 2
                            PrintDMR(ChanNum)
                        Case 3
                            PrintMixed(ChanNum)
                        Case Else
                            TypeFlag = ""
                    End Select
                    ' The flags come from the per-flag fields that SaveChannel stores from the
                    ' channel page, not from the RadioFlag byte as it was read.
                    Temp = frmMain.chkTxClearToTalkEna.Text & Space(27 - Len(frmMain.chkTxClearToTalkEna.Text)) & IIf(RadioData.UserPrefs.RF_TXBeepEn(ChanNum), "Yes", "No")
                    ' The TX inhibit line is shown for DMR only when DMR_BCLO_En is set, and
                    ' always for analog and mixed. Otherwise the right column is left empty.
                    Select Case RadioData.UserPrefs.TypeFlag(ChanNum)
                        Case 2
                            If DMR_BCLO_En Then
                                TypeFlag = frmMain.chkTxInhibit.Text & Space(27 - Len(frmMain.chkTxInhibit.Text)) & IIf(RadioData.UserPrefs.RF_TxInhibitEn(ChanNum), "Yes", "No")
                            Else
                                TypeFlag = ""
                            End If
                        Case 1, 3
                            TypeFlag = frmMain.chkTxInhibit.Text & Space(27 - Len(frmMain.chkTxInhibit.Text)) & IIf(RadioData.UserPrefs.RF_TxInhibitEn(ChanNum), "Yes", "No")
                        Case Else
                            TypeFlag = ""
                    End Select


                    ' Two-column line: the right-hand item starts at column 50.
                    .AppendText(Temp & Space(50 - Len(Temp)) & TypeFlag & vbCrLf)

                    Temp = frmMain.chkRxRogerBeep.Text & Space(27 - Len(frmMain.chkRxRogerBeep.Text)) & IIf(RadioData.UserPrefs.RF_RxRogerBeep(ChanNum), "Yes", "No")
                    TypeFlag = frmMain.chkMonitorLO.Text & Space(27 - Len(frmMain.chkMonitorLO.Text)) & IIf(RadioData.UserPrefs.RF_MonitorLO_En(ChanNum), "Yes", "No")
                    .AppendText(Temp & Space(50 - Len(Temp)) & TypeFlag & vbCrLf)

                    Temp = frmMain.chkScanResume.Text & Space(27 - Len(frmMain.chkScanResume.Text)) & IIf(RadioData.UserPrefs.RF_ScanResumeEn(ChanNum), "Yes", "No")
                    ' Both the analog and the DMR squelch values are printed, whatever the channel
                    ' type.
                    TypeFlag = frmMain.lblSquelchAnalog.Text & " " & frmMain.lblSquelcAnalog.Text & Space(3) & RadioData.UserPrefs.AnaSquelch(ChanNum).ToString & Space(5) & frmMain.lblSquelchDMR.Text & Space(3) & RadioData.UserPrefs.DMRSquelch(ChanNum).ToString
                    .AppendText(Temp & Space(50 - Len(Temp)) & TypeFlag & vbCrLf)
                    ' Only analog channels get the paging-decode section. DMR and mixed channels
                    ' add nothing more here.
                    Select Case RadioData.UserPrefs.TypeFlag(ChanNum)
                        Case 0
                            .AppendText(vbCrLf)
                        Case 1
                            PrintPagingDecode(ChanNum)
                        Case 2
                            TypeFlag = "DMR"
                        Case 3
                            TypeFlag = "Mixed"
                        Case Else
                            TypeFlag = ""
                    End Select
                    ' Empty line separating one channel block from the next.
                    .AppendText(vbCrLf)
                End If
                ChanNum = ChanNum + 1
            End While

            ' In the Radio ID section, each value starts at column 32.
            Chan = "Radio ID"
            .AppendText(Chan & StrDup(CHtextwidth - Len(Chan), "_") & vbCrLf)
            .AppendText(vbCrLf)

            Temp = "Customer ID:" & Space(32 - Len("Customer ID:")) & RadioData.UserPrefs.EECust

            .AppendText(Temp & vbCrLf)

            Temp = frmMain.lblDMRUnitID.Text & Space(32 - Len(frmMain.lblDMRUnitID.Text)) & RadioData.UserPrefs.DMR_SUID.ToString
            .AppendText(Temp & vbCrLf)
            Temp = "Case Serial Number:" & Space(32 - Len("Case Serial Number:")) & RadioData.ReadOnlys.CaseSerialN
            .AppendText(Temp)
            .AppendText(vbCrLf)
            Temp = "Main Board Serial Number:" & Space(32 - Len("Main Board Serial Number:")) & RadioData.ReadOnlys.MainPCBSerialN
            .AppendText(Temp)
            .AppendText(vbCrLf)
            Temp = "DMR Board Serial Number:" & Space(32 - Len("DMR Board Serial Number:")) & RadioData.ReadOnlys.DMR_PCBSerialN
            .AppendText(Temp)
            .AppendText(vbCrLf)
            ' FormatNumber with two decimals prints 1.5 as "1.50".
            .AppendText("Firmware Version:" & Space(32 - Len("Firmware Version:")) & FormatNumber(fwrev, 2) & vbCrLf)
            .AppendText("DMR Firmware Version:" & Space(32 - Len("DMR Firmware Version:")) & FormatNumber(DMR_fwrev, 2) & vbCrLf)
            ' The year is stored as two digits and padded, so 7 becomes "07" and prints as "2007".
            ' The week prints as stored.
            .AppendText("Date of Manufacture:" & Space(32 - Len("Date of Manufacture:")) & "20" & Right("0" & RadioData.ReadOnlys.EEDOMYR, 2) & " week " & RadioData.ReadOnlys.EEDOMWK & vbCrLf & vbCrLf)


            Chan = "Radio Operation"
            .AppendText(Chan & StrDup(CHtextwidth - Len(Chan), "_") & vbCrLf)

            Temp = frmMain.chkTurnOn2Chan1.Text & Space(32 - Len(frmMain.chkTurnOn2Chan1.Text)) & BoolYesNo(RadioData.UserPrefs.TurnOn2Chan1)
            TypeFlag = ""
            .AppendText(Temp & Space(50 - Len(Temp)) & TypeFlag & vbCrLf)
            Temp = frmMain.chkAlwaysOn.Text & Space(32 - Len(frmMain.chkAlwaysOn.Text)) & BoolYesNo(RadioData.UserPrefs.AlwaysOn)

            TypeFlag = frmMain.lblDMR_CallbackTime.Text & Space(32 - Len(frmMain.lblDMR_CallbackTime.Text)) & RadioData.UserPrefs.DMR_CallbackTime.ToString & " " & frmMain.lblDMR_CallbackTimeUOM.Text
            .AppendText(Temp & Space(50 - Len(Temp)) & TypeFlag & vbCrLf)

            Temp = frmMain.lblTXTimeOut.Text & Space(32 - Len(frmMain.lblTXTimeOut.Text)) & RadioData.UserPrefs.EETot.ToString & " " & frmMain.lblTXTimeOutUOM.Text
            TypeFlag = ""
            .AppendText(Temp & Space(50 - Len(Temp)) & TypeFlag & vbCrLf)
            ' A true CALLTONELevel prints the High caption; false prints Low.
            If RadioData.UserPrefs.CALLTONELevel Then
                Temp = frmMain.rbSendCallToneHigh.Text
            Else
                Temp = frmMain.rbSendCallToneLow.Text
            End If
            TypeFlag = frmMain.lblSendCall.Text & Space(32 - Len(frmMain.lblSendCall.Text)) & Temp
            ' The stored duration counts 1/16 s steps and is turned into milliseconds, rounding
            ' away from zero: 100 gives 6250, and 121 gives 7562.5, which rounds to 7563.
            i = CInt(System.Math.Round((RadioData.UserPrefs.CALLTONEDuration / 16) * 1000, MidpointRounding.AwayFromZero))
            ' Results of 7564 and above print as 8000, so stored values of 122 (7625) and up all
            ' read 8000.
            If i >= 7564 Then 'max the value at 8000
                Temp = frmMain.lblCALLTONEDuration.Text & Space(32 - Len(frmMain.lblCALLTONEDuration.Text)) & "8000" & " " & frmMain.lblCALLTONEDurationUOM.Text
            Else
                Temp = i.ToString
                Temp = frmMain.lblCALLTONEDuration.Text & Space(32 - Len(frmMain.lblCALLTONEDuration.Text)) & i.ToString & " " & frmMain.lblCALLTONEDurationUOM.Text
            End If

            ' On this line the call-tone level sits in the left column and the duration in the
            ' right.
            .AppendText(TypeFlag & Space(50 - Len(TypeFlag)) & Temp & vbCrLf)

            Temp = frmMain.lblTurnOnVol.Text & Space(32 - Len(frmMain.lblTurnOnVol.Text)) & RadioData.UserPrefs.TurnOnVol.ToString
            ' The beep volume number is shown only when CBVFB is set; otherwise the line reads
            ' "No".
            TypeFlag = IIf(RadioData.UserPrefs.CBVFB, RadioData.UserPrefs.BeepVol.ToString, "No")
            TypeFlag = frmMain.chkBeepVol.Text & Space(32 - Len(frmMain.chkBeepVol.Text)) & TypeFlag
            .AppendText(Temp & Space(50 - Len(Temp)) & TypeFlag & vbCrLf)

            ' Same pattern for the sidetone: the volume is shown only when FixSidetoneVol is set.
            TypeFlag = IIf(RadioData.UserPrefs.FixSidetoneVol, RadioData.UserPrefs.SidetoneVolume.ToString, "No")
            Temp = frmMain.chkSidetoneVolume.Text & Space(32 - Len(frmMain.chkSidetoneVolume.Text)) & TypeFlag
            .AppendText(Temp & vbCrLf & vbCrLf)

            Chan = "P2 Button"
            .AppendText(Chan & StrDup(CHtextwidth - Len(Chan), "_") & vbCrLf)


            ' P2_Button is a bit mask, and IIf treats any nonzero And result as True. The bits
            ' used are 1 scan, 2 monitor, 64 send call tone, 128 last channel call and 256
            ' weather; e.g. 65 shows scan and call tone as Yes.
            Temp = frmMain.chkP2Scan.Text & Space(32 - Len(frmMain.chkP2Scan.Text)) & IIf(RadioData.UserPrefs.P2_Button And 1, "Yes", "No")
            ' The weather bit is reported only on VHF models; other models leave the right column
            ' empty.
            If VHFmodel Then


                TypeFlag = IIf(RadioData.UserPrefs.P2_Button And 256, "Yes", "No")
                TypeFlag = frmMain.chkP2Weather.Text & Space(32 - Len(frmMain.chkP2Weather.Text)) & TypeFlag
            Else
                TypeFlag = ""
            End If

            .AppendText(Temp & Space(50 - Len(Temp)) & TypeFlag & vbCrLf)

            Temp = frmMain.chkP2SendCallTone.Text & Space(32 - Len(frmMain.chkP2SendCallTone.Text)) & IIf(RadioData.UserPrefs.P2_Button And 64, "Yes", "No")
            TypeFlag = frmMain.chkP2Monitor.Text & Space(32 - Len(frmMain.chkP2Monitor.Text)) & IIf(RadioData.UserPrefs.P2_Button And 2, "Yes", "No")

            .AppendText(Temp & Space(50 - Len(Temp)) & TypeFlag & vbCrLf)

            Temp = frmMain.chkP2LastChCall.Text & Space(32 - Len(frmMain.chkP2LastChCall.Text)) & IIf(RadioData.UserPrefs.P2_Button And 128, "Yes", "No")
            TypeFlag = ""
            .AppendText(Temp & Space(50 - Len(Temp)) & TypeFlag & vbCrLf)


            ' Contact selections are 1-based, with 0 meaning none, so a stored 3 prints
            ' Contact_ListName(2).
            If RadioData.UserPrefs.P2_DMR_Contact_1 = 0 Then Temp = "None" Else Temp = RadioData.UserPrefs.Contact_ListName(RadioData.UserPrefs.P2_DMR_Contact_1 - 1)
            Temp = frmMain.chkP2_DMR_Contact_1.Text & Space(32 - Len(frmMain.chkP2_DMR_Contact_1.Text)) & Temp

            If RadioData.UserPrefs.P2_DMR_Contact_2 = 0 Then TypeFlag = "None" Else TypeFlag = RadioData.UserPrefs.Contact_ListName(RadioData.UserPrefs.P2_DMR_Contact_2 - 1)
            TypeFlag = frmMain.chkP2_DMR_Contact_2.Text & Space(32 - Len(frmMain.chkP2_DMR_Contact_2.Text)) & TypeFlag
            .AppendText(Temp & Space(50 - Len(Temp)) & TypeFlag & vbCrLf)

            ' The analog control selections follow the same 1-based scheme, indexing ControlName.
            If RadioData.UserPrefs.P2_AnalogC1 = 0 Then Temp = "None" Else Temp = RadioData.UserPrefs.ControlName(RadioData.UserPrefs.P2_AnalogC1 - 1)
            Temp = frmMain.chkP2_Analog_Control_1.Text & Space(32 - Len(frmMain.chkP2_Analog_Control_1.Text)) & Temp

            If RadioData.UserPrefs.P2_AnalogC2 = 0 Then TypeFlag = "None" Else TypeFlag = RadioData.UserPrefs.ControlName(RadioData.UserPrefs.P2_AnalogC2 - 1)
            TypeFlag = frmMain.chkP2_Analog_Control_2.Text & Space(32 - Len(frmMain.chkP2_Analog_Control_2.Text)) & TypeFlag
            .AppendText(Temp & Space(50 - Len(Temp)) & TypeFlag & vbCrLf & vbCrLf)


            Chan = "Selcall"
            .AppendText(Chan & StrDup(CHtextwidth - Len(Chan), "_") & vbCrLf)

            ' The same column heading is repeated for the left and right halves of the table.
            Chan = "Selcall ID" & Space(32 - Len("Selcall ID")) & "Code"
            Temp = "Selcall ID" & Space(32 - Len("Selcall ID")) & "Code"
            .AppendText(Chan & Space(50 - Len(Chan)) & Temp & vbCrLf)
            ' IDCODE values are printed divided by 10, e.g. 11245 becomes "1124.5 Hz". The left
            ' column lists codes 0 to 7 (entries 0 to 7). The right column lists 8, 9 and A to D
            ' (entries 8 to 13), then Repeat (entry 14), so the last row has an empty right side.
            Chan = Space(5) & "0" & Space(32 - Len(Space(5) & "0")) & CStr(RadioData.IDCodeTable.IDCODE(0) / 10) & " Hz"
            Temp = Space(5) & "8" & Space(32 - Len(Space(5) & "8")) & CStr(RadioData.IDCodeTable.IDCODE(8) / 10) & " Hz"
            .AppendText(Chan & Space(50 - Len(Chan)) & Temp & vbCrLf)
            Chan = Space(5) & "1" & Space(32 - Len(Space(5) & "1")) & CStr(RadioData.IDCodeTable.IDCODE(1) / 10) & " Hz"
            Temp = Space(5) & "9" & Space(32 - Len(Space(5) & "9")) & CStr(RadioData.IDCodeTable.IDCODE(9) / 10) & " Hz"
            .AppendText(Chan & Space(50 - Len(Chan)) & Temp & vbCrLf)
            Chan = Space(5) & "2" & Space(32 - Len(Space(5) & "2")) & CStr(RadioData.IDCodeTable.IDCODE(2) / 10) & " Hz"
            Temp = Space(5) & "A" & Space(32 - Len(Space(5) & "A")) & CStr(RadioData.IDCodeTable.IDCODE(10) / 10) & " Hz"
            .AppendText(Chan & Space(50 - Len(Chan)) & Temp & vbCrLf)
            Chan = Space(5) & "3" & Space(32 - Len(Space(5) & "3")) & CStr(RadioData.IDCodeTable.IDCODE(3) / 10) & " Hz"
            Temp = Space(5) & "B" & Space(32 - Len(Space(5) & "B")) & CStr(RadioData.IDCodeTable.IDCODE(11) / 10) & " Hz"
            .AppendText(Chan & Space(50 - Len(Chan)) & Temp & vbCrLf)
            Chan = Space(5) & "4" & Space(32 - Len(Space(5) & "4")) & CStr(RadioData.IDCodeTable.IDCODE(4) / 10) & " Hz"
            Temp = Space(5) & "C" & Space(32 - Len(Space(5) & "C")) & CStr(RadioData.IDCodeTable.IDCODE(12) / 10) & " Hz"
            .AppendText(Chan & Space(50 - Len(Chan)) & Temp & vbCrLf)
            Chan = Space(5) & "5" & Space(32 - Len(Space(5) & "5")) & CStr(RadioData.IDCodeTable.IDCODE(5) / 10) & " Hz"
            Temp = Space(5) & "D" & Space(32 - Len(Space(5) & "D")) & CStr(RadioData.IDCodeTable.IDCODE(13) / 10) & " Hz"
            .AppendText(Chan & Space(50 - Len(Chan)) & Temp & vbCrLf)
            Chan = Space(5) & "6" & Space(32 - Len(Space(5) & "6")) & CStr(RadioData.IDCodeTable.IDCODE(6) / 10) & " Hz"
            Temp = "  Repeat" & Space(32 - Len("  Repeat")) & CStr(RadioData.IDCodeTable.IDCODE(14) / 10) & " Hz"
            .AppendText(Chan & Space(50 - Len(Chan)) & Temp & vbCrLf)
            Chan = Space(5) & "7" & Space(32 - Len(Space(5) & "7")) & CStr(RadioData.IDCodeTable.IDCODE(7) / 10) & " Hz"
            Temp = ""
            .AppendText(Chan & Space(50 - Len(Chan)) & Temp & vbCrLf)

            ' IDDelay counts 1/32 s steps, and multiplying by 1000 gives milliseconds, e.g. 100
            ' gives 3125.
            i = CInt((RadioData.IDCodeTable.IDDelay / 32.0F) * 1000)

            ' Results of 7960 and above print as 8000: 255 gives 7968.75 and shows 8000, while 254
            ' gives 7937.5, which Math.Round prints as 7938.
            If i >= 7960 Then
                Temp = "8000"
            Else
                Temp = System.Math.Round((RadioData.IDCodeTable.IDDelay / 32.0F) * 1000).ToString()
            End If
            ' The _Label1_31 caption is the unit shown after both the delay and the duration.
            TypeFlag = frmMain._Label1_33.Text & Space(32 - Len(frmMain._Label1_33.Text)) & Temp & " " & frmMain._Label1_31.Text
            Temp = frmMain._Label1_32.Text & Space(32 - Len(frmMain._Label1_32.Text)) & RadioData.IDCodeTable.IDDuration.ToString & " " & frmMain._Label1_31.Text
            .AppendText(TypeFlag & Space(50 - Len(TypeFlag)) & Temp & vbCrLf)

            ' Doorcom takes precedence: an R_Series radio gets the Doorcom section even if it is
            ' VHF. Weather appears only for VHF radios that are not R_Series.
            If R_Series Then
                Chan = "Doorcom"
                .AppendText(vbCrLf & Chan & StrDup(CHtextwidth - Len(Chan), "_") & vbCrLf)


                Chan = frmMain.chkManagerLO.Text & Space(32 - Len(frmMain.chkManagerLO.Text)) & BoolYesNo(RadioData.UserPrefs.Doorcom_ManagerLockOut)
                Temp = frmMain.chkResetBeep.Text & Space(32 - Len(frmMain.chkResetBeep.Text)) & BoolYesNo(RadioData.UserPrefs.Doorcom_TXResetToneEn)
                .AppendText(Chan & Space(50 - Len(Chan)) & Temp & vbCrLf)
                ' Only the stored codes 0, 4 and 8 are mapped to option captions.
                Select Case RadioData.UserPrefs.Doorcom_CallToneTyp
                    Case 0
                        Chan = frmMain.optDoorBell.Text
                    Case 4
                        Chan = frmMain.optRingtone.Text
                    Case 8
                        Chan = frmMain.optNone.Text
                End Select
                Chan = frmMain.lblCallToneType.Text & Space(32 - Len(frmMain.lblCallToneType.Text)) & Chan

                ' A true receive mode prints the auto-turn-off caption; anything else prints
                ' intercom.
                Select Case RadioData.UserPrefs.Doorcom_ReceiveMode
                    Case True
                        Temp = frmMain.rbAutoTurnOff.Text
                    Case Else
                        Temp = frmMain.rbIntercom.Text
                End Select
                Temp = frmMain.lbl_R_seriesRX_Mode.Text & Space(32 - Len(frmMain.lbl_R_seriesRX_Mode.Text)) & Temp

                .AppendText(Chan & Space(50 - Len(Chan)) & Temp & vbCrLf)

                TypeFlag = frmMain.lbl_InactivityTime.Text & Space(32 - Len(frmMain.lbl_InactivityTime.Text)) & RadioData.UserPrefs.InactivityTime.ToString & " " & frmMain._LblUOM_1.Text

                ' The tone delay counts 1/32 s steps and is truncated by Int: 254 gives 7937.5,
                ' which prints as 7937, while 255 gives 7968.75, which reaches the 7968 limit and
                ' prints 8000.
                If Int(RadioData.UserPrefs.TurnOffToneDel / 32 * 1000) >= 7968 Then
                    Temp = "8000"
                Else
                    Temp = Int(RadioData.UserPrefs.TurnOffToneDel / 32 * 1000)
                End If

                Temp = frmMain.lblToneDel.Text & Space(32 - Len(frmMain.lblToneDel.Text)) & Temp & " " & frmMain._LblUOM_4.Text

                .AppendText(TypeFlag & Space(50 - Len(TypeFlag)) & Temp & vbCrLf)
            ElseIf VHFmodel Then ' NOAA

                Chan = "Weather"
                .AppendText(vbCrLf & Chan & StrDup(CHtextwidth - Len(Chan), "_") & vbCrLf)

                Chan = "Weather Frequency Select Mode" & Space(32 - Len("Weather Frequency Select Mode")) & BoolYesNo(RadioData.UserPrefs.WXSCAN)
                .AppendText(Chan & vbCrLf)

                Chan = frmMain.chkWxChan.Text & Space(32 - Len(frmMain.chkWxChan.Text)) & BoolYesNo(RadioData.UserPrefs.WCHANENB)
                .AppendText(Chan & vbCrLf)

                Chan = frmMain.chkWxAlert.Text & Space(32 - Len(frmMain.chkWxAlert.Text)) & BoolYesNo(RadioData.UserPrefs.WALERTB)
                .AppendText(Chan & vbCrLf)

                ' WXCHAN values 1 to 7 select fixed weather channel labels; 0 or any other value
                ' prints "None".
                Select Case RadioData.UserPrefs.WXCHAN
                    Case 1
                        Chan = "#1 162.400"
                    Case 2
                        Chan = "#2 162.425"
                    Case 3
                        Chan = "#3 162.450"
                    Case 4
                        Chan = "#4 162.475"
                    Case 5
                        Chan = "#5 162.500"
                    Case 6
                        Chan = "#6 162.525"
                    Case 7
                        Chan = "#7 162.550"

                    Case Else
                        Chan = "None"

                End Select


                Chan = frmMain.lblNOAA_Freq.Text & Space(32 - Len(frmMain.lblNOAA_Freq.Text)) & Chan
                .AppendText(Chan & vbCrLf)

            End If
            ' The closing sections come from the other printing routines in this order, with an
            ' empty line after each of the first two.
            PrintDMRContacts()

            .AppendText(vbCrLf)

            PrintAnalogContacts()
            .AppendText(vbCrLf)

            PrintScan()

        End With
    End Sub

End Module
