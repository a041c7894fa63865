' Turns one channel's packed configuration bytes, plus its decode and encode records in RadioData,
' into the printable t_ConvChnl record that PrintChnl returns. Bytes 0–3 hold the frequency
' fields, bytes 4–7 the tone and coded-squelch settings with the decode and encode type bits, and
' bytes 8–9 the mode and option bits. PrintChnl fills the shared Print_data record and sets the
' shared DigitalFreq flag as side effects. It reads some bytes from the ChanStruct argument and
' others from RadioData.ChanStruct for the same channel. BoolYesNo turns a Boolean into "YES" or
' "NO" text.
Partial Module NewPrint

    Private Function PrintChnl(ByRef Chan As Short, ByRef ChanStruct As Object) As Types.t_ConvChnl

        Dim x As Integer
        ' Print_data is shared, not local, and is returned at the end. It is reset here because
        ' the branches below assign only some of its fields, depending on the channel.
        Print_data = Nothing

        Dim ii As Integer
        Dim j As String
        Dim k As Integer
        Dim l As String

        '    '////////////////////////////////////////////
        '    'Freq
        '    '////////////////////////////////////////////
        k = Format$(BcdToBin(RadioData.ChanStruct(Chan, 0)), "00") & Format$(BcdToBin(RadioData.ChanStruct(Chan, 1)), "00")
        ' k is made by joining the two-digit text of each converted byte and converting the result
        ' back to Integer. If BcdToBin yields 1 and 23, the text is "0123" and k is 123. Zero
        ' marks an empty channel: only TableFreq is set, to "9999", and the mode, option and tone
        ' fields are all skipped.
        If k = 0 Then
            j = "9999"
            Print_data.TableFreq = j
        Else
            j = Format$(k, "0000")

            ' Mid$ returns text that is compared numerically with 0. If k is below 1000 (leading
            ' "0"), its four-digit text goes to TableFreq. If k is 1000 or more, TableFreq becomes
            ' 0 and the raw 16-bit words are stored instead. Both paths continue to the mode and
            ' option decoding.
            If Mid$(j, 1, 1) = 0 Then
                Print_data.TableFreq = j
            Else
                '    '////////////////////////////////////////////
                '    'Power
                '    '////////////////////////////////////////////

                Print_data.TableFreq = 0
                ' Each word is built high byte first and not converted: bytes &H12 and &H34 give
                ' 18*256+52 = 4660. Bytes 0–1 give the receive word and bytes 2–3 the transmit
                ' word.
                Print_data.RxFreq = (ChanStruct(Chan, 0) * 256) + ChanStruct(Chan, 1)
                Print_data.TxFreq = (ChanStruct(Chan, 2) * 256) + ChanStruct(Chan, 3)

                '    '////////////////////////////////////////////
                '    'Mode
                '    '////////////////////////////////////////////
            End If
            ' The &HC0 test must come first, because a byte with both bits set would also pass the
            ' single-bit &H80 and &H40 tests below. DigitalFreq is not local, so it stays set
            ' after the call.
            If (RadioData.ChanStruct(Chan, 8) And &HC0) = &HC0 Then
                Print_data.NarrowMode = "DIGITAL NARROWBAND"
                DigitalFreq = True
            ElseIf (RadioData.ChanStruct(Chan, 8) And &H80) = &H80 Then
                Print_data.NarrowMode = "WIDEBAND"
                DigitalFreq = False
            ElseIf (RadioData.ChanStruct(Chan, 8) And &H40) = &H40 Then
                Print_data.NarrowMode = "DIGITAL SUPER NARROWBAND"
                DigitalFreq = True
            Else
                Print_data.NarrowMode = "NARROWBAND"
                DigitalFreq = False
            End If

            ''//////////////////////////////////
            'SquelchTight
            ''//////////////////////////////////
            Print_data.SqTight = ChanStruct(Chan, 9) And &H7

            ''//////////////////////////////////
            'QCTone
            ''//////////////////////////////////
            Print_data.QCEncodePol = IIf(ChanStruct(Chan, 6) And &H40, 1, 0)
            ' Bit 6 of byte 6 (encode) and of byte 4 (decode) each become 1 or 0. The same two
            ' bytes also carry the encode and decode type bits that are tested further down.
            Print_data.QCDecodePol = IIf(ChanStruct(Chan, 4) And &H40, 1, 0)

            ''//////////////////////////////////
            'Digital Options
            ''//////////////////////////////////
            Print_data.RXBEEPENA = IIf(ChanStruct(Chan, 8) And &H10, 1, 0)
            ' IIf treats any nonzero mask result as True. So byte 8 bits 4, 3, 2 and 0, and byte 9
            ' bits 7 and 6, each print as 1 or 0.
            Print_data.MonitorLO = IIf(ChanStruct(Chan, 9) And &H80, 1, 0)
            Print_data.TxEnableBeep = IIf(ChanStruct(Chan, 8) And &H8, 1, 0)
            Print_data.BusyChanTXInhibit = IIf(ChanStruct(Chan, 8) And &H4, 1, 0)
            Print_data.ScanResumeDelEN = IIf(ChanStruct(Chan, 8) And &H1, 1, 0)
            Print_data.EncodeANIonPTT = IIf(RadioData.ChanStruct(Chan, 9) And &H40, 1, 0)

            ''//////////////////////////////////
            'Scan Channel Coded Squelch
            ''//////////////////////////////////

            x = (CShort(ChanStruct(Chan, 4) And &H81) * 256) + ChanStruct(Chan, 5)
            ' Bit 7 of byte 4 is worth 32768 after *256, so it alone selects the path. For
            ' &H81,&H23, x is 33059 and the whole word, including bit 8, goes to DQCIndexFromCode.
            ' For &H01,&H23, x is 291, but only the low byte &H23 reaches BcdToBin, so bit 8 is
            ' dropped.
            If x > 32767 Then x = DQCIndexFromCode(x) Else x = BcdToBin(x And &HFF)
            Print_data.RxSCC = x
            x = (CShort(ChanStruct(Chan, 6) And &H81) * 256) + ChanStruct(Chan, 7)
            If x > 32767 Then x = DQCIndexFromCode(x) Else x = BcdToBin(x And &HFF)
            Print_data.TxSCC = x

            ''//////////////////////////////////
            'Decode DTMF
            ''//////////////////////////////////
            j = ""
            ' Bits 5–4 of byte 4 choose the decode type: both set is DTMF, bit 5 alone is DTMF
            ' with * and #, bit 4 alone is two-tone, and neither leaves the decode text fields
            ' empty. The &H30 test must come before the single-bit tests. A digit value d prints
            ' as the character at position d+1, so 10 prints "A". A value past the end of the
            ' alphabet makes Mid$ return "", and that digit is dropped.
            If (RadioData.ChanStruct(Chan, 4) And &H30) = &H30 Then
                j = ""
                For ii = 0 To RadioData.DecodeInfo(Chan).DTMFSellDecode_NumDigits - 1
                    j = j & Mid$("0123456789ABCD", RadioData.DecodeInfo(Chan).DTMFSellDecodeData(ii) + 1, 1)
                Next ii
                Print_data.DecodeInfo = j
                If RadioData.DecodeInfo(Chan).GroupCall = True Then
                    j = ""
                    For ii = 0 To RadioData.DecodeInfo(Chan).DTMF_Group_NumDigits - 1
                        j = j & Mid$("0123456789ABCD", RadioData.DecodeInfo(Chan).DTMF_Group_Data(ii) + 1, 1)
                    Next ii
                    Print_data.DecodeGroupCall = j
                End If
                If RadioData.DecodeInfo(Chan).AllCall = True Then
                    j = ""
                    For ii = 0 To RadioData.DecodeInfo(Chan).DTMF_All_NumDigits - 1
                        j = j & Mid$("0123456789ABCD", RadioData.DecodeInfo(Chan).DTMF_All_Data(ii) + 1, 1)
                    Next ii
                    Print_data.DecodeAllCall = j
                End If
            ElseIf (RadioData.ChanStruct(Chan, 4) And &H20) = &H20 Then
                j = ""
                For ii = 0 To RadioData.DecodeInfo(Chan).DTMFSellDecode_NumDigits - 1
                    ' Only the individual-call string uses the 16-symbol alphabet, where 14 prints
                    ' "*" and 15 prints "#". Group-call and all-call digits still use the
                    ' 14-symbol alphabet.
                    j = j & Mid$("0123456789ABCD*#", RadioData.DecodeInfo(Chan).DTMFSellDecodeData(ii) + 1, 1)
                Next ii
                Print_data.DecodeInfo = j
                If RadioData.DecodeInfo(Chan).GroupCall = True Then
                    j = ""
                    For ii = 0 To RadioData.DecodeInfo(Chan).DTMF_Group_NumDigits - 1
                        j = j & Mid$("0123456789ABCD", RadioData.DecodeInfo(Chan).DTMF_Group_Data(ii) + 1, 1)
                    Next ii
                    Print_data.DecodeGroupCall = j
                End If
                If RadioData.DecodeInfo(Chan).AllCall = True Then
                    j = ""
                    For ii = 0 To RadioData.DecodeInfo(Chan).DTMF_All_NumDigits - 1
                        j = j & Mid$("0123456789ABCD", RadioData.DecodeInfo(Chan).DTMF_All_Data(ii) + 1, 1)
                    Next ii
                    Print_data.DecodeAllCall = j
                End If
                ''//////////////////////////////////
                'Decode Two Tone
                ''//////////////////////////////////
            ElseIf (RadioData.ChanStruct(Chan, 4) And &H10) = &H10 Then
                ii = RadioData.DecodeInfo(Chan).DecodeTableNumber
                ' Table number 0 means a custom tone pair taken from DecodeInfo. A zero tone is
                ' left out of the text, but its duration is still printed.
                If ii = 0 Then
                    j = "Custom  "
                    If RadioData.DecodeInfo(Chan).Tone1 <> 0 Then j = j & "     " & frmMain.Conv2ToneFreq(RadioData.DecodeInfo(Chan).Tone1) & " Hz, "
                    j = j & frmMain.Conv2ToneDuration(RadioData.DecodeInfo(Chan).Duration1) & " sec"
                    If RadioData.DecodeInfo(Chan).Tone2 <> 0 Then j = j & "     " & frmMain.Conv2ToneFreq(RadioData.DecodeInfo(Chan).Tone2) & " Hz, "
                    j = j & frmMain.Conv2ToneDuration(RadioData.DecodeInfo(Chan).Duration2) & " sec"
                Else
                    ' + binds tighter than &, so table 1 prints "Table 91" and reads
                    ' TwoToneTable(0): the stored number is one-based. Durations count 1/32
                    ' seconds, so a value of 48 prints as 1.5 sec.
                    j = "Table " & ii + 90
                    j = j & "     " & Math.Round(RadioData.TwoToneTable(ii - 1).Tone1, 1) & " Hz, " & Math.Round(RadioData.TwoToneTable(ii - 1).Duration1 / 32, 2) & " sec"
                    j = j & "     " & Math.Round(CDbl(RadioData.TwoToneTable(ii - 1).Tone2), 1) & " Hz, " & Math.Round(RadioData.TwoToneTable(ii - 1).Duration2 / 32, 2) & " sec"
                End If
                Print_data.DecodeInfo = j

                ' The group-call and all-call texts are filled only when their flags are set. Each
                ' gives an optional tone followed by DurationAll.
                If RadioData.DecodeInfo(Chan).GroupCall Then
                    j = ""
                    If Not RadioData.DecodeInfo(Chan).Tone1 = 0 Then
                        j = frmMain.Conv2ToneFreq(RadioData.DecodeInfo(Chan).Tone1) & " Hz, "
                    End If
                    j = j & frmMain.Conv2ToneDuration(RadioData.DecodeInfo(Chan).DurationAll) & " sec"
                    Print_data.DecodeGroupCall = j
                End If
                If RadioData.DecodeInfo(Chan).AllCall Then
                    j = ""
                    If Not RadioData.DecodeInfo(Chan).ToneAll = 0 Then
                        j = frmMain.Conv2ToneFreq(RadioData.DecodeInfo(Chan).ToneAll) & " Hz, "
                    End If
                    j = j & frmMain.Conv2ToneDuration(RadioData.DecodeInfo(Chan).DurationAll) & " sec"
                    Print_data.DecodeAllCall = j
                End If
            End If
            ''//////////////////////////////////
            'Decode Ring Tone
            ''//////////////////////////////////
            Print_data.RingTone = IIf(RadioData.DecodeInfo(Chan).RingTone, 1, 0)
            ' These flags are copied from DecodeInfo whatever the decode type, even when no decode
            ' type bits are set.
            Print_data.Xpond = IIf(RadioData.DecodeInfo(Chan).Xpond, 1, 0)
            Print_data.Decod_w_Subtone = IIf(RadioData.DecodeInfo(Chan).Decod_w_Subtone, 1, 0)
            Print_data.MonTrip = IIf(RadioData.DecodeInfo(Chan).MonTrip, 1, 0)
            Print_data.SQ_Chan_Sel = IIf(RadioData.DecodeInfo(Chan).SQ_Chan_Sel, 1, 0)
            Print_data.AutoReset = IIf(RadioData.DecodeInfo(Chan).AutoReset, 1, 0)
            '    '////////////////////////////////////////////
            '    'Encode Options
            '    '////////////////////////////////////////////
            '    '////////////////////////////////////////////
            '    'Encode DTMF
            '    '////////////////////////////////////////////
            j = ""
            ' Byte 6 uses the same bits 5–4 scheme for the encode type. j starts empty, so the
            ' encode text stays empty when neither bit is set.
            If (RadioData.ChanStruct(Chan, 6) And &H30) = &H30 Then
                j = ""
                For ii = 0 To RadioData.EncodeInfo(Chan).DTMF_Sel_NumDigits - 1
                    j = j & Mid$("0123456789ABCD", RadioData.EncodeInfo(Chan).DTMFSellData(ii) + 1, 1)
                Next ii
            ElseIf (RadioData.ChanStruct(Chan, 6) And &H20) = &H20 Then
                j = ""
                For ii = 0 To RadioData.EncodeInfo(Chan).DTMF_Sel_NumDigits - 1
                    j = j & Mid$("0123456789ABCD*#", RadioData.EncodeInfo(Chan).DTMFSellData(ii) + 1, 1)
                Next ii

                '    '////////////////////////////////////////////
                '    'Encode Two Tone
                '    '////////////////////////////////////////////
            ElseIf (RadioData.ChanStruct(Chan, 6) And &H10) = &H10 Then

                ii = RadioData.EncodeInfo(Chan).TwoToneTable
                If ii = 0 Then
                    j = "Custom       "
                    If RadioData.EncodeInfo(Chan).Tone1 <> 0 Then j = j & frmMain.Conv2ToneFreq(RadioData.EncodeInfo(Chan).Tone1) & " Hz, "
                    ' l is the duration in seconds as text, and it is compared with "7.96" as a
                    ' string. 255 gives "7.96875", which sorts higher and prints "8 sec". 254
                    ' gives "7.9375", which sorts lower and prints 7.94 sec.
                    l = CStr(RadioData.EncodeInfo(Chan).Duration1 / 32)
                    If l > "7.96" Then j = j & "8 sec" Else j = j & Math.Round(RadioData.EncodeInfo(Chan).Duration1 / 32, 2) & " sec"
                    If RadioData.EncodeInfo(Chan).Tone2 <> 0 Then j = j & "     " & frmMain.Conv2ToneFreq(RadioData.EncodeInfo(Chan).Tone2) & " Hz, "
                    l = CStr(RadioData.EncodeInfo(Chan).Duration2 / 32)
                    If l > "7.96" Then j = j & "8 sec" Else j = j & Math.Round(RadioData.EncodeInfo(Chan).Duration2 / 32, 2) & " sec"
                Else
                    ' As in the decode branch, the table number is one-based, indexes TwoToneTable
                    ' at ii-1, and prints as ii+90.
                    j = "Table " & ii + 90
                    j = j & "     " & Math.Round(RadioData.TwoToneTable(ii - 1).Tone1, 1) & " Hz, " & Math.Round(RadioData.TwoToneTable(ii - 1).Duration1 / 32, 2) & " sec"
                    j = j & "     " & Math.Round(CDbl(RadioData.TwoToneTable(ii - 1).Tone2), 1) & " Hz, " & Math.Round(RadioData.TwoToneTable(ii - 1).Duration2 / 32, 2) & " sec"

                End If
            End If
            ' EncodeInfo is assigned on every non-empty channel and holds "" when no encode type
            ' bit is set.
            Print_data.EncodeInfo = j
        End If

        ' The shared record is returned. For an empty channel only TableFreq holds a value.
        Return Print_data
    End Function

    ''' <summary>
    ''' True maps to "YES" and False to "NO". var is passed ByRef but never written.
    ''' </summary>
    Public Function BoolYesNo(ByRef var As Boolean) As String
        BoolYesNo = IIf(var = True, "YES", "NO")
    End Function
End Module
