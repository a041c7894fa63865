' Prints three sections of the radio setup as fixed-width text into PBox: the DMR contact list,
' the analog control entries and the scan settings. Each procedure writes a heading made of a
' frmMain tab caption ruled out with underscores to CHtextwidth. It then builds each line by
' padding fields with Space so they fall into fixed columns. Labels come from frmMain control
' captions and values from UserPrefs and ScanInfo. Two-column rows put the second column at
' character 50.
Imports LANRADOR.Types.RadioData

Partial Module NewPrint

    ''' <summary>
    ''' Lists 48 DMR contacts in 24 rows of two columns: row tk pairs entry tk on the left with
    ''' entry tk + 24 on the right, so the left column reads 0 to 23 and the right 24 to 47.
    ''' </summary>
    Private Sub PrintDMRContacts()
        Dim tk As Integer
        Dim CntDelay As Integer = 0
        Dim s1, S2, sNo As String
        With PBox
            s1 = frmMain.tpDMRContacts.Text
            ' The heading is the tab caption followed by enough underscores to fill CHtextwidth
            ' characters; a 12-character caption with a width of 80 gets 68 underscores.
            .AppendText(ControlChars.NewLine & s1 & StrDup(CHtextwidth - Len(s1), "_") & ControlChars.NewLine)
            'Contacts
            For tk = 0 To 23
                ' The call-type text for each entry comes from frmMain.SetDMRCallType with the
                ' same index used for the name and code, so both halves of the row are looked up
                ' the same way.
                sNo = frmMain.SetDMRCallType(tk)
                ' Each entry is the list name padded to 10 characters, the call type padded to 20,
                ' then the contact code, so the code starts at character 30 of the entry.
                s1 = UserPrefs.Contact_ListName(tk).ToString & Space(10 - Len(UserPrefs.Contact_ListName(tk).ToString)) & sNo & Space(20 - Len(sNo)) & UserPrefs.Contact_ListCode(tk)
                sNo = frmMain.SetDMRCallType(tk + 24)
                S2 = UserPrefs.Contact_ListName(tk + 24).ToString & Space(10 - Len(UserPrefs.Contact_ListName(tk + 24).ToString)) & sNo & Space(20 - Len(sNo)) & UserPrefs.Contact_ListCode(tk + 24)
                ' Padding the left entry to 50 characters puts every right-hand entry at the same
                ' column, whatever the length of the left code.
                .AppendText(s1 & Space(50 - Len(s1)) & S2 & ControlChars.NewLine)
            Next
        End With
    End Sub

    ''' <summary>
    ''' Lists the ten analog control entries one per line, with name, encode type and its detail
    ''' text, plus a last column at character 58 that holds either "None" or a delay value.
    ''' </summary>
    Private Sub PrintAnalogContacts()
        Dim tk As Integer, CntDelay As Integer = 0
        Dim s1, s3, s2 As String
        Dim sTemp As String
        With PBox
            s1 = frmMain.tpAnalogContacts.Text
            .AppendText(ControlChars.NewLine & s1 & StrDup(CHtextwidth - Len(s1), "_") & ControlChars.NewLine)
            'Contacts
            For tk = 0 To 9 'analog only
                ' SetCntlAnalogEnType returns the encode-type text and is also handed sTemp, whose
                ' contents after the call are printed after the type as the third field.
                s2 = frmMain.SetCntlAnalogEnType(CByte(tk), sTemp)
                ' An entry whose type is "None" has no delay to show, so the word "None" is
                ' repeated in the last column instead.
                If s2 = "None" Then
                    s1 = UserPrefs.ControlName(tk).ToString & Space(10 - Len(UserPrefs.ControlName(tk).ToString)) & s2 & Space(20 - Len(s2)) & sTemp
                    ' Padding to 58 characters starts the last column at the same place on every
                    ' line.
                    s1 &= Space(58 - Len(s1)) & s2
                    s3 = ""
                    .AppendText(s1 & ControlChars.NewLine)
                Else
                    s1 = UserPrefs.ControlName(tk).ToString & Space(10 - Len(UserPrefs.ControlName(tk).ToString)) & s2 & Space(20 - Len(s2)) & sTemp
                    ' The stored delay counts 32nds and is scaled by 1000 and truncated with Int;
                    ' Int yields a number, so comparing it with the string "7960" compares
                    ' numerically. A stored 255 gives 7968.75, truncated to 7968, which is above
                    ' 7960 and prints as 8000; a stored 64 gives 2000.
                    If Int(UserPrefs.ControlEnStDelay(tk) / 32 * 1000) > "7960" Then
                        s2 = "8000"
                    Else
                        ' Below the cap the truncated value is printed as is, so a stored 100
                        ' gives 3125.
                        s2 = Int(UserPrefs.ControlEnStDelay(tk) / 32 * 1000).ToString
                    End If
                    s1 &= Space(58 - Len(s1)) & s2
                    s3 = ""
                    .AppendText(s1 & ControlChars.NewLine)
                End If
            Next
        End With
    End Sub

    ''' <summary>
    ''' Prints the scan section: the channels in the scan list, the two resume delays, the lockout
    ''' and TX inhibit flags, and the priority-scan settings, which are printed in full only when
    ''' priority scan is enabled.
    ''' </summary>
    Private Sub PrintScan()
        Dim ChanCount As Integer = 0
        Dim ChanNum As Integer
        Dim s1, S2, S3 As String
        Dim TempFlts As Single
        Dim TempDecimal As Double
        With PBox
            s1 = frmMain.tpScan.Text
            .AppendText(ControlChars.NewLine & s1 & StrDup(CHtextwidth - Len(s1), "_") & ControlChars.NewLine)
            ' The first channel row starts with the scan-channels label and two spaces;
            ' continuation rows start with the same number of spaces so the names line up under
            ' the first row.
            s1 = frmMain.lblScanChannels.Text & "  "
            ' Bits 0 to 19 of ScanInfo.List mark channels 0 to 19 as members of the scan list;
            ' each set bit adds that channel's name padded to 12 characters, in channel order.
            ' With List = 5, channels 0 and 2 are printed.
            If (ScanInfo.List And 1) = 1 Then
                S2 = UserPrefs.ChanName(0) & Space(12 - Len(UserPrefs.ChanName(0)))
                s1 &= S2
                ChanCount += 1
                ' After six names the row is written and a new one begins, so a row holds at most
                ' 72 characters of names after the label.
                If ChanCount = 6 Then
                    .AppendText(s1 & ControlChars.NewLine)
                    ChanCount = 0
                    ' Resetting the count and seeding the new row with indent spaces, not the
                    ' label, makes it a continuation row.
                    s1 = Space(Len(frmMain.lblScanChannels.Text) + 2)
                End If
            End If
            If (ScanInfo.List And 2) = 2 Then
                S2 = UserPrefs.ChanName(1) & Space(12 - Len(UserPrefs.ChanName(1)))
                s1 &= S2
                ChanCount += 1
                If ChanCount = 6 Then
                    .AppendText(s1 & ControlChars.NewLine)
                    ChanCount = 0
                    s1 = Space(Len(frmMain.lblScanChannels.Text) + 2)
                End If
            End If
            If (ScanInfo.List And 4) = 4 Then
                S2 = UserPrefs.ChanName(2) & Space(12 - Len(UserPrefs.ChanName(2)))
                s1 &= S2
                ChanCount += 1
                If ChanCount = 6 Then
                    .AppendText(s1 & ControlChars.NewLine)
                    ChanCount = 0
                    s1 = Space(Len(frmMain.lblScanChannels.Text) + 2)
                End If
            End If
            If (ScanInfo.List And 8) = 8 Then
                S2 = UserPrefs.ChanName(3) & Space(12 - Len(UserPrefs.ChanName(3)))
                s1 &= S2
                ChanCount += 1
                If ChanCount = 6 Then
                    .AppendText(s1 & ControlChars.NewLine)
                    ChanCount = 0
                    s1 = Space(Len(frmMain.lblScanChannels.Text) + 2)
                End If
            End If
            If (ScanInfo.List And 16) = 16 Then
                S2 = UserPrefs.ChanName(4) & Space(12 - Len(UserPrefs.ChanName(4)))
                s1 &= S2
                ChanCount += 1
                If ChanCount = 6 Then
                    .AppendText(s1 & ControlChars.NewLine)
                    ChanCount = 0
                    s1 = Space(Len(frmMain.lblScanChannels.Text) + 2)
                End If
            End If
            If (ScanInfo.List And 32) = 32 Then
                S2 = UserPrefs.ChanName(5) & Space(12 - Len(UserPrefs.ChanName(5)))
                s1 &= S2
                ChanCount += 1
                If ChanCount = 6 Then
                    .AppendText(s1 & ControlChars.NewLine)
                    ChanCount = 0
                    s1 = Space(Len(frmMain.lblScanChannels.Text) + 2)
                End If
            End If
            If (ScanInfo.List And 64) = 64 Then
                S2 = UserPrefs.ChanName(6) & Space(12 - Len(UserPrefs.ChanName(6)))
                s1 &= S2
                ChanCount += 1
                If ChanCount = 6 Then
                    .AppendText(s1 & ControlChars.NewLine)
                    ChanCount = 0
                    s1 = Space(Len(frmMain.lblScanChannels.Text) + 2)
                End If
            End If
            If (ScanInfo.List And 128) = 128 Then
                S2 = UserPrefs.ChanName(7) & Space(12 - Len(UserPrefs.ChanName(7)))
                s1 &= S2
                ChanCount += 1
                If ChanCount = 6 Then
                    .AppendText(s1 & ControlChars.NewLine)
                    ChanCount = 0
                    s1 = Space(Len(frmMain.lblScanChannels.Text) + 2)
                End If
            End If
            If (ScanInfo.List And 256) = 256 Then
                S2 = UserPrefs.ChanName(8) & Space(12 - Len(UserPrefs.ChanName(8)))
                s1 &= S2
                ChanCount += 1
                If ChanCount = 6 Then
                    .AppendText(s1 & ControlChars.NewLine)
                    ChanCount = 0
                    s1 = Space(Len(frmMain.lblScanChannels.Text) + 2)
                End If
            End If
            If (ScanInfo.List And 512) = 512 Then
                S2 = UserPrefs.ChanName(9) & Space(12 - Len(UserPrefs.ChanName(9)))
                s1 &= S2
                ChanCount += 1
                If ChanCount = 6 Then
                    .AppendText(s1 & ControlChars.NewLine)
                    ChanCount = 0
                    s1 = Space(Len(frmMain.lblScanChannels.Text) + 2)
                End If
            End If
            If (ScanInfo.List And 1024) = 1024 Then
                S2 = UserPrefs.ChanName(10) & Space(12 - Len(UserPrefs.ChanName(10)))
                s1 &= S2
                ChanCount += 1
                If ChanCount = 6 Then
                    .AppendText(s1 & ControlChars.NewLine)
                    ChanCount = 0
                    s1 = Space(Len(frmMain.lblScanChannels.Text) + 2)
                End If
            End If
            If (ScanInfo.List And 2048) = 2048 Then
                S2 = UserPrefs.ChanName(11) & Space(12 - Len(UserPrefs.ChanName(11)))
                s1 &= S2
                ChanCount += 1
                If ChanCount = 6 Then
                    .AppendText(s1 & ControlChars.NewLine)
                    ChanCount = 0
                    s1 = Space(Len(frmMain.lblScanChannels.Text) + 2)
                End If
            End If
            If (ScanInfo.List And 4096) = 4096 Then
                S2 = UserPrefs.ChanName(12) & Space(12 - Len(UserPrefs.ChanName(12)))
                s1 &= S2
                ChanCount += 1
                If ChanCount = 6 Then
                    .AppendText(s1 & ControlChars.NewLine)
                    ChanCount = 0
                    s1 = Space(Len(frmMain.lblScanChannels.Text) + 2)
                End If
            End If
            If (ScanInfo.List And 8192) = 8192 Then
                S2 = UserPrefs.ChanName(13) & Space(12 - Len(UserPrefs.ChanName(13)))
                s1 &= S2
                ChanCount += 1
                If ChanCount = 6 Then
                    .AppendText(s1 & ControlChars.NewLine)
                    ChanCount = 0
                    s1 = Space(Len(frmMain.lblScanChannels.Text) + 2)
                End If
            End If
            If (ScanInfo.List And 16384) = 16384 Then
                S2 = UserPrefs.ChanName(14) & Space(12 - Len(UserPrefs.ChanName(14)))
                s1 &= S2
                ChanCount += 1
                If ChanCount = 6 Then
                    .AppendText(s1 & ControlChars.NewLine)
                    ChanCount = 0
                    s1 = Space(Len(frmMain.lblScanChannels.Text) + 2)
                End If
            End If
            If (ScanInfo.List And 32768) = 32768 Then
                S2 = UserPrefs.ChanName(15) & Space(12 - Len(UserPrefs.ChanName(15)))
                s1 &= S2
                ChanCount += 1
                If ChanCount = 6 Then
                    .AppendText(s1 & ControlChars.NewLine)
                    ChanCount = 0
                    s1 = Space(Len(frmMain.lblScanChannels.Text) + 2)
                End If
            End If
            If (ScanInfo.List And 65536) = 65536 Then
                S2 = UserPrefs.ChanName(16) & Space(12 - Len(UserPrefs.ChanName(16)))
                s1 &= S2
                ChanCount += 1
                If ChanCount = 6 Then
                    .AppendText(s1 & ControlChars.NewLine)
                    ChanCount = 0
                    s1 = Space(Len(frmMain.lblScanChannels.Text) + 2)
                End If
            End If
            If (ScanInfo.List And 131072) = 131072 Then
                S2 = UserPrefs.ChanName(17) & Space(12 - Len(UserPrefs.ChanName(17)))
                s1 &= S2
                ChanCount += 1
                If ChanCount = 6 Then
                    .AppendText(s1 & ControlChars.NewLine)
                    ChanCount = 0
                    s1 = Space(Len(frmMain.lblScanChannels.Text) + 2)
                End If
            End If
            If (ScanInfo.List And 262144) = 262144 Then
                S2 = UserPrefs.ChanName(18) & Space(12 - Len(UserPrefs.ChanName(18)))
                s1 &= S2
                ChanCount += 1
                If ChanCount = 6 Then
                    .AppendText(s1 & ControlChars.NewLine)
                    ChanCount = 0
                    s1 = Space(Len(frmMain.lblScanChannels.Text) + 2)
                End If
            End If
            If (ScanInfo.List And 524288) = 524288 Then
                S2 = UserPrefs.ChanName(19) & Space(12 - Len(UserPrefs.ChanName(19)))
                s1 &= S2
                ChanCount += 1
                If ChanCount = 6 Then
                    .AppendText(s1 & ControlChars.NewLine)
                    ChanCount = 0
                    s1 = Space(Len(frmMain.lblScanChannels.Text) + 2)
                End If
            End If
            ' The pending row is printed only if it holds at least one name. An empty list leaves
            ' only the label and two spaces, and a count that is a multiple of six leaves only
            ' indent spaces, so neither case adds an extra line, and an empty list prints no
            ' channel row at all.
            If Trim(s1) <> "" Then
                If s1 <> frmMain.lblScanChannels.Text & "  " Then .AppendText(s1 & ControlChars.NewLine)
            End If
            s1 = frmMain.lblScanOptions.Text
            .AppendText(s1 & ControlChars.NewLine)
            ' Delays are stored in 32nds and printed with the unit from the matching UOM label;
            ' the Single quotient is turned into text and compared with "7.96" as a string
            ' comparison, since both sides are strings.
            TempFlts = ScanInfo.ResDel / 32
            s1 = TempFlts.ToString
            ' A stored 255 gives "7.96875", which compares at or above "7.96" and prints as 8;
            ' below that the quotient is rounded to two decimals, so a stored 48 prints as 1.5.
            If s1 >= "7.96" Then
                s1 = "8"
            Else
                TempDecimal = Math.Round(CDbl(ScanInfo.ResDel / 32), 2)
                s1 = TempDecimal.ToString
            End If
            ' Each setting in this section is a 32-character label field followed by its value and
            ' unit, and two settings share a row with the second at character 50.
            s1 = frmMain.lblScanResDel.Text & Space(32 - Len(frmMain.lblScanResDel.Text)) & s1 & frmMain.lblScanResDelUOM.Text
            ' The resume delay after transmit uses the same cap at 8 and the same two-decimal
            ' rounding as the resume delay above.
            TempFlts = ScanInfo.ResDelAftTx / 32
            S2 = TempFlts.ToString
            If S2 >= "7.96" Then
                S2 = "8"
            Else
                TempDecimal = Math.Round(CDbl(ScanInfo.ResDelAftTx / 32), 2)
                S2 = TempDecimal.ToString
            End If
            S2 = frmMain.lblResDelAftTx.Text & Space(32 - Len(frmMain.lblResDelAftTx.Text)) & S2 & frmMain.lblResDelAftTxUOM.Text
            ' Both delays share one row, with the resume delay on the left.
            .AppendText(s1 & Space(50 - Len(s1)) & S2 & ControlChars.NewLine)
            ' Channel blocking prints Yes only when ScanInfo.ChanLockout is True.
            s1 = frmMain.chkChnlBlocking.Text & Space(32 - Len(frmMain.chkChnlBlocking.Text)) & IIf(ScanInfo.ChanLockout = True, "Yes", "No")
            ' The channel page's TX inhibit box shows the selected channel's flag, so that channel's
            ' flag is printed.
            S2 = frmMain.chkTxInhibit.Text & Space(32 - Len(frmMain.chkTxInhibit.Text)) & IIf(UserPrefs.RF_TxInhibitEn(chanselect), "Yes", "No")
            .AppendText(s1 & Space(50 - Len(s1)) & S2 & ControlChars.NewLine)

            ' Enabled priority scan prints three rows: state and priority channel, look time and
            ' beeps, then PTT jump alone with an empty right column. Disabled prints a single row.
            If ScanInfo.PrioScanEna = True Then
                ' The priority-scan label is a literal, not a form caption, padded to the same
                ' 32-character field.
                s1 = "Priority Scan:" & Space(32 - Len("Priority Scan:")) & "Enabled"
                ' ScanInfo.PrioScanChan is used directly as the index into the channel names.
                S2 = frmMain.lblPriorityChannel.Text & Space(32 - Len(frmMain.lblPriorityChannel.Text)) & UserPrefs.ChanName(ScanInfo.PrioScanChan)
                .AppendText(s1 & Space(50 - Len(s1)) & S2 & ControlChars.NewLine)

                TempFlts = ScanInfo.PrioScanLookTime / 32
                ' The look time is also stored in 32nds and gets the same cap at 8 and two-decimal
                ' rounding as the resume delays.
                s1 = TempFlts.ToString : If (s1 >= "7.96") Then : s1 = "8" : Else
                    TempDecimal = Math.Round(CDbl(ScanInfo.PrioScanLookTime / 32), 2) : s1 = TempDecimal.ToString
                End If
                s1 = frmMain.lblScanLook.Text & Space(32 - Len(frmMain.lblScanLook.Text)) & s1 & frmMain.lblScanLookUOM.Text
                S2 = frmMain.chkPriorityBeeps.Text & Space(32 - Len(frmMain.chkPriorityBeeps.Text)) & IIf(ScanInfo.PrioBeeps = True, "Yes", "No")
                .AppendText(s1 & Space(50 - Len(s1)) & S2 & ControlChars.NewLine)

                s1 = frmMain.chkPTTJump.Text & Space(32 - Len(frmMain.chkPTTJump.Text)) & IIf(ScanInfo.JumpToPrioPtt = True, "Yes", "No")
                S2 = ""
                .AppendText(s1 & Space(50 - Len(s1)) & S2 & ControlChars.NewLine)
            Else
                ' The disabled row uses the literal label without a colon, with an empty right
                ' column.
                s1 = "Priority Scan" & Space(32 - Len("Priority Scan")) & "Disabled"
                S2 = "" : .AppendText(s1 & Space(50 - Len(s1)) & S2 & ControlChars.NewLine)
            End If
        End With
    End Sub


End Module
