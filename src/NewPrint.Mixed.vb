' Writes one channel's settings as fixed-width text lines appended to the PBox rich text box. The
' settings are the colour code, primary contact, TX mode, hang time, analog tone codes, TX contact
' list, RX group list, repeater slot and TDMA flag. PrintMixed reads the per-channel arrays in
' Types.RadioData.UserPrefs and takes every caption from a frmMain control, so the printout
' follows the form's wording. Codes become text through QC_DQC_Table, Types.DQCIndexFromCode,
' Types.BcdToBin and BoolYesNo. Most lines have two columns: a caption padded to 27 characters
' plus its value, padded to 50 characters, then a second caption and value. The two contact
' sections are decoded from six-byte bitmaps and wrapped at six names per line, and an
' out-of-range RX CTCSS value is reset to 0 in the shared data while printing.
Partial Module NewPrint

    ''' <summary>
    ''' Chan indexes every per-channel array read here, so it must be a valid channel index for all
    ''' of them. Sections always come out in a fixed order, one AppendText per finished line. The
    ''' order is colour code and primary contact, TX mode and hang time, TX and RX tones, the TX
    ''' contact list, the RX group list, repeater mode (plus slot when on), and TDMA mode. Nothing
    ''' is cleared first, so the text joins whatever PBox already holds.
    ''' </summary>
    Private Sub PrintMixed(ByVal Chan As Integer)
        ' PriCount counts the names on the contact line being built. A line is written when it
        ' reaches 6, and the RX section resets PriCount before reuse.
        Dim PriCount As Integer = 00
        Dim SecCount As Integer = 00
        ' TempPrinted holds either the left column of a two-column line or the contact line that
        ' grows one name at a time.
        Dim TempPrinted As String
        ' Temp2 holds the right-hand column; it is empty for the repeater, slot and TDMA lines.
        Dim Temp2 As String
        Dim NL As RichTextBox
        ' NL is only a local alias for PBox, so every AppendText below lands in PBox in the order
        ' called.
        NL = PBox
        ' A colour code of 0 is shown as the word None, and any other value is printed as its
        ' number.
        If Types.RadioData.UserPrefs.DMR_TX_Color_Code(Chan) = 0 Then
            TempPrinted = "None"
        Else
            TempPrinted = Types.RadioData.UserPrefs.DMR_TX_Color_Code(Chan).ToString
        End If
        ' Each caption is padded to 27 characters so values line up. For example, a 10-character
        ' caption gets Space(17), and its value starts at character 28. A caption longer than 27
        ' characters makes the Space count negative, and Strings.Space then throws
        ' ArgumentException, so form captions used here must stay short.
        TempPrinted = frmMain.lblTX_ColorCode.Text & Space(27 - (Len(frmMain.lblTX_ColorCode.Text))) & TempPrinted
        ' The stored primary contact is treated as 1-based. A stored 3 prints Contact_ListName(2),
        ' while a stored 0 would ask for index -1 and fail the array access.
        Temp2 = frmMain.lblDMR_TX_Prim_Contact.Text & Space(27 - (Len(frmMain.lblDMR_TX_Prim_Contact.Text))) & Types.RadioData.UserPrefs.Contact_ListName(Types.RadioData.UserPrefs.DMR_TX_Prim_Contact(Chan) - 1)
        ' The left part is padded to 50 characters before the right part is added, giving two
        ' columns. Here the left part is 27 plus the length of the value (31 characters for None),
        ' so the padding is 19 spaces. A left part over 50 characters would hand Space a negative
        ' count.
        NL.AppendText(TempPrinted & Space(50 - Len(TempPrinted)) & Temp2 & vbCrLf)

        ' Mode 0 prints the analog radio button's caption, and every other value prints the DMR
        ' caption.
        If Types.RadioData.UserPrefs.MixedChanTX_Mode(Chan) = 0 Then
            TempPrinted = frmMain.rbMixedChanTX_ModeAnalog.Text
        Else
            TempPrinted = frmMain.rbMixedChanTX_ModeDMR.Text
        End If

        ' This builds the left column the same way as the colour code line: caption padded to 27,
        ' then the chosen mode caption.
        TempPrinted = frmMain.lblMixedChanTX_Mode.Text & Space(27 - (Len(frmMain.lblMixedChanTX_Mode.Text))) & TempPrinted
        ' The hang time is printed as the raw stored number, then a space, then the unit caption
        ' from lblMixedChanHangTimeUOM. No scaling is applied here.
        Temp2 = frmMain.lblMixedChanHangTime.Text & Space(27 - (Len(frmMain.lblMixedChanHangTime.Text))) & Types.RadioData.UserPrefs.MixedChanHangTime(Chan).ToString & " " & frmMain.lblMixedChanHangTimeUOM.Text
        ' This joins the TX mode and hang time into one two-column line.
        NL.AppendText(TempPrinted & Space(50 - Len(TempPrinted)) & Temp2 & vbCrLf)

        ' The TX enable flag is used directly as the If condition, so any nonzero value selects
        ' the DCS branch. The DCS code is 9 bits: bit 0 of AnaTX_DQC_MSD becomes bit 8 and
        ' AnaTX_QC gives the low byte. For example, MSD 1 and QC &H23 give &H100 + &H23 = &H123.
        ' That code goes through Types.DQCIndexFromCode to find the QC_DQC_Table row. The CTCSS
        ' branch instead passes AnaTX_QC through Types.BcdToBin and uses the result as the table
        ' index.
        If Types.RadioData.UserPrefs.AnaTX_DQC_En(Chan) Then
            'DCS
            TempPrinted = "TX " & frmMain.lblTxScc.Text & " " & QC_DQC_Table(Types.DQCIndexFromCode(System.Convert.ToInt16((Types.RadioData.UserPrefs.AnaTX_DQC_MSD(Chan) And &H1) * &H100) + (Types.RadioData.UserPrefs.AnaTX_QC(Chan)))) & "  " & frmMain.chkQCEncodePol.Text & " " & BoolYesNo(Types.RadioData.UserPrefs.AnaTX_DQC_Inv(Chan))
        Else
            'CTCSS
            TempPrinted = "TX " & frmMain.lblTxScc.Text & " " & QC_DQC_Table(System.Convert.ToInt32(Types.BcdToBin(Types.RadioData.UserPrefs.AnaTX_QC(Chan))))
        End If

        ' The RX enable flag is tested on bit &H80 only, unlike the TX flag above, so other bits
        ' in AnaRX_DQC_En do not select DCS. The DCS text is built like the TX one but with the RX
        ' MSD, code, decode-polarity caption and inversion flag.
        If (Types.RadioData.UserPrefs.AnaRX_DQC_En(Chan) And &H80) Then
            'DCS
            Temp2 = "RX " & frmMain.lblRxScc.Text & " " & QC_DQC_Table(Types.DQCIndexFromCode(System.Convert.ToInt16((Types.RadioData.UserPrefs.AnaRX_DQC_MSD(Chan) And &H1) * &H100) + (Types.RadioData.UserPrefs.AnaRX_QC(Chan)))) & "  " & frmMain.chkQCDecodePol.Text & " " & BoolYesNo(Types.RadioData.UserPrefs.AnaRX_DQC_Inv(Chan))
        Else
            'CTCSS
            If Types.RadioData.UserPrefs.AnaRX_QC(Chan) > 81 Then
                ' The limit of 81 is checked on the raw stored byte, before Types.BcdToBin. The
                ' message box is modal, so printing stops until the user dismisses it. The TX
                ' CTCSS branch has no such check.
                MsgBox("RX CTCSS code not found in standard list.  Will be set to 'None'!")
                ' This assignment writes into the shared Types.RadioData, so the reset to 0
                ' outlives the printout. The table lookup below then uses the converted 0.
                Types.RadioData.UserPrefs.AnaRX_QC(Chan) = 0
            End If
            ' This is reached only when the RX DCS bit is clear. After the range check above, the
            ' stored RX CTCSS value is at most 81.
            Temp2 = "RX " & frmMain.lblRxScc.Text & " " & QC_DQC_Table(System.Convert.ToInt32(Types.BcdToBin(Types.RadioData.UserPrefs.AnaRX_QC(Chan))))
        End If
        ' The TX tone text is the left column and the RX tone text the right. The DCS form with
        ' its polarity wording is the longest left part, and it must still fit within 50
        ' characters for the padding to work.
        NL.AppendText(TempPrinted & Space(50 - Len(TempPrinted)) & Temp2 & vbCrLf)

        ' The header starts the first TX contact line. Selected names are appended after it with
        ' two leading spaces each, and the header is printed only if at least one contact is
        ' selected.
        TempPrinted = "P1 TX Contact List"
        ' DMR_TX_Contacts(Chan, k) is a bitmap byte. Bit b of byte k selects contact k*8+b, so
        ' byte 0 with mask 1 is contact 0. All six bytes, 0 to 5, are tested, covering contacts 0
        ' to 47 in ascending order.
        If (Types.RadioData.UserPrefs.DMR_TX_Contacts(Chan, 0) And 1) = 1 Then
            'Bit0 = DMR_TX_Contacts
            TempPrinted &= "  " & Types.RadioData.UserPrefs.Contact_ListName(0)
            ' Only selected contacts are counted, so the count measures names on the current line,
            ' not bits tested.
            PriCount += 1
            ' When the sixth name lands on a line, the line is written at once. For example, 8
            ' selected contacts give one line of header plus 6 names, then a continuation line
            ' with 2 names.
            If PriCount = 6 Then
                NL.AppendText(TempPrinted & vbCrLf)
                PriCount = 0
                ' A continuation line starts with 18 spaces, the length of the header, so its
                ' names sit directly under the first line's names.
                TempPrinted = Space(Len("P1 TX Contact List"))
            End If
        End If
        ' Mask 2 is bit 1 of byte 0, which selects contact 1. Each block from here repeats the
        ' append, count and wrap steps with the next bit.
        If (Types.RadioData.UserPrefs.DMR_TX_Contacts(Chan, 0) And 2) = 2 Then
            TempPrinted &= "  " & Types.RadioData.UserPrefs.Contact_ListName(1)
            PriCount += 1
            If PriCount = 6 Then
                NL.AppendText(TempPrinted & vbCrLf)
                PriCount = 0
                TempPrinted = Space(Len("P1 TX Contact List"))
            End If
        End If
        ' Mask 4 in byte 0 selects contact 2; only the mask and the name index change from block
        ' to block.
        If (Types.RadioData.UserPrefs.DMR_TX_Contacts(Chan, 0) And 4) = 4 Then
            TempPrinted &= "  " & Types.RadioData.UserPrefs.Contact_ListName(2)
            PriCount += 1
            If PriCount = 6 Then
                NL.AppendText(TempPrinted & vbCrLf)
                PriCount = 0
                TempPrinted = Space(Len("P1 TX Contact List"))
            End If
        End If
        If (Types.RadioData.UserPrefs.DMR_TX_Contacts(Chan, 0) And 8) = 8 Then
            TempPrinted &= "  " & Types.RadioData.UserPrefs.Contact_ListName(3)
            PriCount += 1
            If PriCount = 6 Then
                NL.AppendText(TempPrinted & vbCrLf)
                PriCount = 0
                TempPrinted = Space(Len("P1 TX Contact List"))
            End If
        End If
        ' Mask 16 in byte 0 selects contact 4.
        If (Types.RadioData.UserPrefs.DMR_TX_Contacts(Chan, 0) And 16) = 16 Then
            TempPrinted &= "  " & Types.RadioData.UserPrefs.Contact_ListName(4)
            PriCount += 1
            If PriCount = 6 Then
                NL.AppendText(TempPrinted & vbCrLf)
                PriCount = 0
                TempPrinted = Space(Len("P1 TX Contact List"))
            End If
        End If
        If (Types.RadioData.UserPrefs.DMR_TX_Contacts(Chan, 0) And 32) = 32 Then
            TempPrinted &= "  " & Types.RadioData.UserPrefs.Contact_ListName(5)
            PriCount += 1
            If PriCount = 6 Then
                NL.AppendText(TempPrinted & vbCrLf)
                PriCount = 0
                TempPrinted = Space(Len("P1 TX Contact List"))
            End If
        End If
        If (Types.RadioData.UserPrefs.DMR_TX_Contacts(Chan, 0) And 64) = 64 Then
            TempPrinted &= "  " & Types.RadioData.UserPrefs.Contact_ListName(6)
            PriCount += 1
            If PriCount = 6 Then
                NL.AppendText(TempPrinted & vbCrLf)
                PriCount = 0
                TempPrinted = Space(Len("P1 TX Contact List"))
            End If
        End If
        ' Mask 128 is the top bit of byte 0 and selects contact 7, the last one this byte can
        ' hold.
        If (Types.RadioData.UserPrefs.DMR_TX_Contacts(Chan, 0) And 128) = 128 Then
            TempPrinted &= "  " & Types.RadioData.UserPrefs.Contact_ListName(7)
            PriCount += 1
            If PriCount = 6 Then
                NL.AppendText(TempPrinted & vbCrLf)
                PriCount = 0
                TempPrinted = Space(Len("P1 TX Contact List"))
            End If
        End If
        ' This moves to byte 1, whose bit 0 selects contact 8 (1*8+0). PriCount is not reset
        ' between bytes, so a line can hold names from two bytes.
        If (Types.RadioData.UserPrefs.DMR_TX_Contacts(Chan, 1) And 1) = 1 Then
            'Bit0 = DMR_TX_Contacts
            TempPrinted &= "  " & Types.RadioData.UserPrefs.Contact_ListName(8)
            PriCount += 1
            If PriCount = 6 Then
                NL.AppendText(TempPrinted & vbCrLf)
                PriCount = 0
                TempPrinted = Space(Len("P1 TX Contact List"))
            End If
        End If
        If (Types.RadioData.UserPrefs.DMR_TX_Contacts(Chan, 1) And 2) = 2 Then
            TempPrinted &= "  " & Types.RadioData.UserPrefs.Contact_ListName(9)
            PriCount += 1
            If PriCount = 6 Then
                NL.AppendText(TempPrinted & vbCrLf)
                PriCount = 0
                TempPrinted = Space(Len("P1 TX Contact List"))
            End If
        End If
        If (Types.RadioData.UserPrefs.DMR_TX_Contacts(Chan, 1) And 4) = 4 Then
            TempPrinted &= "  " & Types.RadioData.UserPrefs.Contact_ListName(10)
            PriCount += 1
            If PriCount = 6 Then
                NL.AppendText(TempPrinted & vbCrLf)
                PriCount = 0
                TempPrinted = Space(Len("P1 TX Contact List"))
            End If
        End If
        ' Mask 8 in byte 1 selects contact 11 (8+3).
        If (Types.RadioData.UserPrefs.DMR_TX_Contacts(Chan, 1) And 8) = 8 Then
            TempPrinted &= "  " & Types.RadioData.UserPrefs.Contact_ListName(11)
            PriCount += 1
            If PriCount = 6 Then
                NL.AppendText(TempPrinted & vbCrLf)
                PriCount = 0
                TempPrinted = Space(Len("P1 TX Contact List"))
            End If
        End If
        If (Types.RadioData.UserPrefs.DMR_TX_Contacts(Chan, 1) And 16) = 16 Then
            TempPrinted &= "  " & Types.RadioData.UserPrefs.Contact_ListName(12)
            PriCount += 1
            If PriCount = 6 Then
                NL.AppendText(TempPrinted & vbCrLf)
                PriCount = 0
                TempPrinted = Space(Len("P1 TX Contact List"))
            End If
        End If
        If (Types.RadioData.UserPrefs.DMR_TX_Contacts(Chan, 1) And 32) = 32 Then
            TempPrinted &= "  " & Types.RadioData.UserPrefs.Contact_ListName(13)
            PriCount += 1
            If PriCount = 6 Then
                NL.AppendText(TempPrinted & vbCrLf)
                PriCount = 0
                TempPrinted = Space(Len("P1 TX Contact List"))
            End If
        End If
        If (Types.RadioData.UserPrefs.DMR_TX_Contacts(Chan, 1) And 64) = 64 Then
            TempPrinted &= "  " & Types.RadioData.UserPrefs.Contact_ListName(14)
            PriCount += 1
            If PriCount = 6 Then
                NL.AppendText(TempPrinted & vbCrLf)
                PriCount = 0
                TempPrinted = Space(Len("P1 TX Contact List"))
            End If
        End If
        If (Types.RadioData.UserPrefs.DMR_TX_Contacts(Chan, 1) And 128) = 128 Then
            TempPrinted &= "  " & Types.RadioData.UserPrefs.Contact_ListName(15)
            PriCount += 1
            If PriCount = 6 Then
                NL.AppendText(TempPrinted & vbCrLf)
                PriCount = 0
                TempPrinted = Space(Len("P1 TX Contact List"))
            End If
        End If
        ' Byte 2 covers contacts 16 to 23, and mask 1 here is contact 16.
        If (Types.RadioData.UserPrefs.DMR_TX_Contacts(Chan, 2) And 1) = 1 Then
            'Bit0 = DMR_TX_Contacts
            TempPrinted &= "  " & Types.RadioData.UserPrefs.Contact_ListName(16)
            PriCount += 1
            If PriCount = 6 Then
                NL.AppendText(TempPrinted & vbCrLf)
                PriCount = 0
                TempPrinted = Space(Len("P1 TX Contact List"))
            End If
        End If
        If (Types.RadioData.UserPrefs.DMR_TX_Contacts(Chan, 2) And 2) = 2 Then
            TempPrinted &= "  " & Types.RadioData.UserPrefs.Contact_ListName(17)
            PriCount += 1
            If PriCount = 6 Then
                NL.AppendText(TempPrinted & vbCrLf)
                PriCount = 0
                TempPrinted = Space(Len("P1 TX Contact List"))
            End If
        End If
        If (Types.RadioData.UserPrefs.DMR_TX_Contacts(Chan, 2) And 4) = 4 Then
            TempPrinted &= "  " & Types.RadioData.UserPrefs.Contact_ListName(18)
            PriCount += 1
            If PriCount = 6 Then
                NL.AppendText(TempPrinted & vbCrLf)
                PriCount = 0
                TempPrinted = Space(Len("P1 TX Contact List"))
            End If
        End If
        If (Types.RadioData.UserPrefs.DMR_TX_Contacts(Chan, 2) And 8) = 8 Then
            TempPrinted &= "  " & Types.RadioData.UserPrefs.Contact_ListName(19)
            PriCount += 1
            If PriCount = 6 Then
                NL.AppendText(TempPrinted & vbCrLf)
                PriCount = 0
                TempPrinted = Space(Len("P1 TX Contact List"))
            End If
        End If
        If (Types.RadioData.UserPrefs.DMR_TX_Contacts(Chan, 2) And 16) = 16 Then
            TempPrinted &= "  " & Types.RadioData.UserPrefs.Contact_ListName(20)
            PriCount += 1
            If PriCount = 6 Then
                NL.AppendText(TempPrinted & vbCrLf)
                PriCount = 0
                TempPrinted = Space(Len("P1 TX Contact List"))
            End If
        End If
        ' Mask 32 in byte 2 is bit 5, selecting contact 21 (16+5).
        If (Types.RadioData.UserPrefs.DMR_TX_Contacts(Chan, 2) And 32) = 32 Then
            TempPrinted &= "  " & Types.RadioData.UserPrefs.Contact_ListName(21)
            PriCount += 1
            If PriCount = 6 Then
                NL.AppendText(TempPrinted & vbCrLf)
                PriCount = 0
                TempPrinted = Space(Len("P1 TX Contact List"))
            End If
        End If
        If (Types.RadioData.UserPrefs.DMR_TX_Contacts(Chan, 2) And 64) = 64 Then
            TempPrinted &= "  " & Types.RadioData.UserPrefs.Contact_ListName(22)
            PriCount += 1
            If PriCount = 6 Then
                NL.AppendText(TempPrinted & vbCrLf)
                PriCount = 0
                TempPrinted = Space(Len("P1 TX Contact List"))
            End If
        End If
        If (Types.RadioData.UserPrefs.DMR_TX_Contacts(Chan, 2) And 128) = 128 Then
            TempPrinted &= "  " & Types.RadioData.UserPrefs.Contact_ListName(23)
            PriCount += 1
            If PriCount = 6 Then
                NL.AppendText(TempPrinted & vbCrLf)
                PriCount = 0
                TempPrinted = Space(Len("P1 TX Contact List"))
            End If
        End If
        ' Byte 3 covers contacts 24 to 31, starting with contact 24 at mask 1.
        If (Types.RadioData.UserPrefs.DMR_TX_Contacts(Chan, 3) And 1) = 1 Then
            'Bit0 = DMR_TX_Contacts
            TempPrinted &= "  " & Types.RadioData.UserPrefs.Contact_ListName(24)
            PriCount += 1
            If PriCount = 6 Then
                NL.AppendText(TempPrinted & vbCrLf)
                PriCount = 0
                TempPrinted = Space(Len("P1 TX Contact List"))
            End If
        End If
        If (Types.RadioData.UserPrefs.DMR_TX_Contacts(Chan, 3) And 2) = 2 Then
            TempPrinted &= "  " & Types.RadioData.UserPrefs.Contact_ListName(25)
            PriCount += 1
            If PriCount = 6 Then
                NL.AppendText(TempPrinted & vbCrLf)
                PriCount = 0
                TempPrinted = Space(Len("P1 TX Contact List"))
            End If
        End If
        If (Types.RadioData.UserPrefs.DMR_TX_Contacts(Chan, 3) And 4) = 4 Then
            TempPrinted &= "  " & Types.RadioData.UserPrefs.Contact_ListName(26)
            PriCount += 1
            If PriCount = 6 Then
                NL.AppendText(TempPrinted & vbCrLf)
                PriCount = 0
                TempPrinted = Space(Len("P1 TX Contact List"))
            End If
        End If
        If (Types.RadioData.UserPrefs.DMR_TX_Contacts(Chan, 3) And 8) = 8 Then
            TempPrinted &= "  " & Types.RadioData.UserPrefs.Contact_ListName(27)
            PriCount += 1
            If PriCount = 6 Then
                NL.AppendText(TempPrinted & vbCrLf)
                PriCount = 0
                TempPrinted = Space(Len("P1 TX Contact List"))
            End If
        End If
        If (Types.RadioData.UserPrefs.DMR_TX_Contacts(Chan, 3) And 16) = 16 Then
            TempPrinted &= "  " & Types.RadioData.UserPrefs.Contact_ListName(28)
            PriCount += 1
            If PriCount = 6 Then
                NL.AppendText(TempPrinted & vbCrLf)
                PriCount = 0
                TempPrinted = Space(Len("P1 TX Contact List"))
            End If
        End If
        If (Types.RadioData.UserPrefs.DMR_TX_Contacts(Chan, 3) And 32) = 32 Then
            TempPrinted &= "  " & Types.RadioData.UserPrefs.Contact_ListName(29)
            PriCount += 1
            If PriCount = 6 Then
                NL.AppendText(TempPrinted & vbCrLf)
                PriCount = 0
                TempPrinted = Space(Len("P1 TX Contact List"))
            End If
        End If
        If (Types.RadioData.UserPrefs.DMR_TX_Contacts(Chan, 3) And 64) = 64 Then
            TempPrinted &= "  " & Types.RadioData.UserPrefs.Contact_ListName(30)
            PriCount += 1
            If PriCount = 6 Then
                NL.AppendText(TempPrinted & vbCrLf)
                PriCount = 0
                TempPrinted = Space(Len("P1 TX Contact List"))
            End If
        End If
        If (Types.RadioData.UserPrefs.DMR_TX_Contacts(Chan, 3) And 128) = 128 Then
            TempPrinted &= "  " & Types.RadioData.UserPrefs.Contact_ListName(31)
            PriCount += 1
            If PriCount = 6 Then
                NL.AppendText(TempPrinted & vbCrLf)
                PriCount = 0
                TempPrinted = Space(Len("P1 TX Contact List"))
            End If
        End If
        ' Byte 4 covers contacts 32 to 39. With a bit set here, Contact_ListName must reach at
        ' least that index.
        If (Types.RadioData.UserPrefs.DMR_TX_Contacts(Chan, 4) And 1) = 1 Then
            'Bit0 = DMR_TX_Contacts
            TempPrinted &= "  " & Types.RadioData.UserPrefs.Contact_ListName(32)
            PriCount += 1
            If PriCount = 6 Then
                NL.AppendText(TempPrinted & vbCrLf)
                PriCount = 0
                TempPrinted = Space(Len("P1 TX Contact List"))
            End If
        End If
        If (Types.RadioData.UserPrefs.DMR_TX_Contacts(Chan, 4) And 2) = 2 Then
            TempPrinted &= "  " & Types.RadioData.UserPrefs.Contact_ListName(33)
            PriCount += 1
            If PriCount = 6 Then
                NL.AppendText(TempPrinted & vbCrLf)
                PriCount = 0
                TempPrinted = Space(Len("P1 TX Contact List"))
            End If
        End If
        If (Types.RadioData.UserPrefs.DMR_TX_Contacts(Chan, 4) And 4) = 4 Then
            TempPrinted &= "  " & Types.RadioData.UserPrefs.Contact_ListName(34)
            PriCount += 1
            If PriCount = 6 Then
                NL.AppendText(TempPrinted & vbCrLf)
                PriCount = 0
                TempPrinted = Space(Len("P1 TX Contact List"))
            End If
        End If
        If (Types.RadioData.UserPrefs.DMR_TX_Contacts(Chan, 4) And 8) = 8 Then
            TempPrinted &= "  " & Types.RadioData.UserPrefs.Contact_ListName(35)
            PriCount += 1
            If PriCount = 6 Then
                NL.AppendText(TempPrinted & vbCrLf)
                PriCount = 0
                TempPrinted = Space(Len("P1 TX Contact List"))
            End If
        End If
        If (Types.RadioData.UserPrefs.DMR_TX_Contacts(Chan, 4) And 16) = 16 Then
            TempPrinted &= "  " & Types.RadioData.UserPrefs.Contact_ListName(36)
            PriCount += 1
            If PriCount = 6 Then
                NL.AppendText(TempPrinted & vbCrLf)
                PriCount = 0
                TempPrinted = Space(Len("P1 TX Contact List"))
            End If
        End If
        If (Types.RadioData.UserPrefs.DMR_TX_Contacts(Chan, 4) And 32) = 32 Then
            TempPrinted &= "  " & Types.RadioData.UserPrefs.Contact_ListName(37)
            PriCount += 1
            If PriCount = 6 Then
                NL.AppendText(TempPrinted & vbCrLf)
                PriCount = 0
                TempPrinted = Space(Len("P1 TX Contact List"))
            End If
        End If
        If (Types.RadioData.UserPrefs.DMR_TX_Contacts(Chan, 4) And 64) = 64 Then
            TempPrinted &= "  " & Types.RadioData.UserPrefs.Contact_ListName(38)
            PriCount += 1
            If PriCount = 6 Then
                NL.AppendText(TempPrinted & vbCrLf)
                PriCount = 0
                TempPrinted = Space(Len("P1 TX Contact List"))
            End If
        End If
        If (Types.RadioData.UserPrefs.DMR_TX_Contacts(Chan, 4) And 128) = 128 Then
            TempPrinted &= "  " & Types.RadioData.UserPrefs.Contact_ListName(39)
            PriCount += 1
            If PriCount = 6 Then
                NL.AppendText(TempPrinted & vbCrLf)
                PriCount = 0
                TempPrinted = Space(Len("P1 TX Contact List"))
            End If
        End If

        ' Byte 5 is the last byte read and covers contacts 40 to 47.
        If (Types.RadioData.UserPrefs.DMR_TX_Contacts(Chan, 5) And 1) = 1 Then
            'Bit0 = DMR_TX_Contacts
            TempPrinted &= "  " & Types.RadioData.UserPrefs.Contact_ListName(40)
            PriCount += 1
            If PriCount = 6 Then
                NL.AppendText(TempPrinted & vbCrLf)
                PriCount = 0
                TempPrinted = Space(Len("P1 TX Contact List"))
            End If
        End If
        If (Types.RadioData.UserPrefs.DMR_TX_Contacts(Chan, 5) And 2) = 2 Then
            TempPrinted &= "  " & Types.RadioData.UserPrefs.Contact_ListName(41)
            PriCount += 1
            If PriCount = 6 Then
                NL.AppendText(TempPrinted & vbCrLf)
                PriCount = 0
                TempPrinted = Space(Len("P1 TX Contact List"))
            End If
        End If
        If (Types.RadioData.UserPrefs.DMR_TX_Contacts(Chan, 5) And 4) = 4 Then
            TempPrinted &= "  " & Types.RadioData.UserPrefs.Contact_ListName(42)
            PriCount += 1
            If PriCount = 6 Then
                NL.AppendText(TempPrinted & vbCrLf)
                PriCount = 0
                TempPrinted = Space(Len("P1 TX Contact List"))
            End If
        End If
        If (Types.RadioData.UserPrefs.DMR_TX_Contacts(Chan, 5) And 8) = 8 Then
            TempPrinted &= "  " & Types.RadioData.UserPrefs.Contact_ListName(43)
            PriCount += 1
            If PriCount = 6 Then
                NL.AppendText(TempPrinted & vbCrLf)
                PriCount = 0
                TempPrinted = Space(Len("P1 TX Contact List"))
            End If
        End If
        If (Types.RadioData.UserPrefs.DMR_TX_Contacts(Chan, 5) And 16) = 16 Then
            TempPrinted &= "  " & Types.RadioData.UserPrefs.Contact_ListName(44)
            PriCount += 1
            If PriCount = 6 Then
                NL.AppendText(TempPrinted & vbCrLf)
                PriCount = 0
                TempPrinted = Space(Len("P1 TX Contact List"))
            End If
        End If
        If (Types.RadioData.UserPrefs.DMR_TX_Contacts(Chan, 5) And 32) = 32 Then
            TempPrinted &= "  " & Types.RadioData.UserPrefs.Contact_ListName(45)
            PriCount += 1
            If PriCount = 6 Then
                NL.AppendText(TempPrinted & vbCrLf)
                PriCount = 0
                TempPrinted = Space(Len("P1 TX Contact List"))
            End If
        End If
        If (Types.RadioData.UserPrefs.DMR_TX_Contacts(Chan, 5) And 64) = 64 Then
            TempPrinted &= "  " & Types.RadioData.UserPrefs.Contact_ListName(46)
            PriCount += 1
            If PriCount = 6 Then
                NL.AppendText(TempPrinted & vbCrLf)
                PriCount = 0
                TempPrinted = Space(Len("P1 TX Contact List"))
            End If
        End If
        ' Mask 128 of byte 5 is contact 47, the highest this section can print.
        If (Types.RadioData.UserPrefs.DMR_TX_Contacts(Chan, 5) And 128) = 128 Then
            TempPrinted &= "  " & Types.RadioData.UserPrefs.Contact_ListName(47)
            PriCount += 1
            If PriCount = 6 Then
                NL.AppendText(TempPrinted & vbCrLf)
                PriCount = 0
                TempPrinted = Space(Len("P1 TX Contact List"))
            End If
        End If
        ' This flushes a partly filled last line. If the last name completed a line of six,
        ' TempPrinted is only the 18-space indent, Trim makes it empty, and no blank line is
        ' written.
        If Trim(TempPrinted) <> "" Then
            ' If no bit was set, TempPrinted still equals the bare header, and the whole TX
            ' contact section is left out of the printout.
            If TempPrinted <> "P1 TX Contact List" Then
                NL.AppendText(TempPrinted & vbCrLf)
            End If
        End If

        ' The RX header is 13 characters long, so RX continuation lines are indented by 13 spaces
        ' rather than 18.
        TempPrinted = "RX Group List"
        ' PriCount must restart here because the TX section can end with a count of 1 to 5.
        ' Without the reset, the first RX line would wrap too early.
        PriCount = 0
        ' Each RX contact is printed only when frmMain.SetDMRContact returns True for its index
        ' and its bit in DMR_RX_Contacts is set. SetDMRContact is called for every index 0 to 47
        ' in order, whether or not the bit is set.
        If frmMain.SetDMRContact(0) Then
            ' This uses the same bitmap layout as the TX list. Byte 0 mask 1 is contact 0, and the
            ' name comes from the shared Contact_ListName array.
            If (Types.RadioData.UserPrefs.DMR_RX_Contacts(Chan, 0) And 1) = 1 Then
                'Bit0 = DMR_RX_Contacts
                TempPrinted &= "  " & Types.RadioData.UserPrefs.Contact_ListName(0)
                PriCount += 1
                ' RX names wrap at six per line, just like the TX list.
                If PriCount = 6 Then
                    NL.AppendText(TempPrinted & vbCrLf)
                    PriCount = 0
                    ' The indent is the RX header's own length, so continuation names line up
                    ' under the first RX name.
                    TempPrinted = Space(Len("RX Group List"))
                End If
            End If
        End If

        ' Index 1 pairs with mask 2 in byte 0; the SetDMRContact index always equals the name
        ' index read below.
        If frmMain.SetDMRContact(1) Then
            If (Types.RadioData.UserPrefs.DMR_RX_Contacts(Chan, 0) And 2) = 2 Then
                TempPrinted &= "  " & Types.RadioData.UserPrefs.Contact_ListName(1)
                PriCount += 1
                If PriCount = 6 Then
                    NL.AppendText(TempPrinted & vbCrLf)
                    PriCount = 0
                    TempPrinted = Space(Len("RX Group List"))
                End If
            End If
        End If
        If frmMain.SetDMRContact(2) Then
            If (Types.RadioData.UserPrefs.DMR_RX_Contacts(Chan, 0) And 4) = 4 Then
                TempPrinted &= "  " & Types.RadioData.UserPrefs.Contact_ListName(2)
                PriCount += 1
                If PriCount = 6 Then
                    NL.AppendText(TempPrinted & vbCrLf)
                    PriCount = 0
                    TempPrinted = Space(Len("RX Group List"))
                End If
            End If
        End If
        If frmMain.SetDMRContact(3) Then
            If (Types.RadioData.UserPrefs.DMR_RX_Contacts(Chan, 0) And 8) = 8 Then
                TempPrinted &= "  " & Types.RadioData.UserPrefs.Contact_ListName(3)
                PriCount += 1
                If PriCount = 6 Then
                    NL.AppendText(TempPrinted & vbCrLf)
                    PriCount = 0
                    TempPrinted = Space(Len("RX Group List"))
                End If
            End If
        End If
        ' Index 4 pairs with mask 16 in byte 0.
        If frmMain.SetDMRContact(4) Then
            If (Types.RadioData.UserPrefs.DMR_RX_Contacts(Chan, 0) And 16) = 16 Then
                TempPrinted &= "  " & Types.RadioData.UserPrefs.Contact_ListName(4)
                PriCount += 1
                If PriCount = 6 Then
                    NL.AppendText(TempPrinted & vbCrLf)
                    PriCount = 0
                    TempPrinted = Space(Len("RX Group List"))
                End If
            End If
        End If
        If frmMain.SetDMRContact(5) Then
            If (Types.RadioData.UserPrefs.DMR_RX_Contacts(Chan, 0) And 32) = 32 Then
                TempPrinted &= "  " & Types.RadioData.UserPrefs.Contact_ListName(5)
                PriCount += 1
                If PriCount = 6 Then
                    NL.AppendText(TempPrinted & vbCrLf)
                    PriCount = 0
                    TempPrinted = Space(Len("RX Group List"))
                End If
            End If
        End If
        If frmMain.SetDMRContact(6) Then
            If (Types.RadioData.UserPrefs.DMR_RX_Contacts(Chan, 0) And 64) = 64 Then
                TempPrinted &= "  " & Types.RadioData.UserPrefs.Contact_ListName(6)
                PriCount += 1
                If PriCount = 6 Then
                    NL.AppendText(TempPrinted & vbCrLf)
                    PriCount = 0
                    TempPrinted = Space(Len("RX Group List"))
                End If
            End If
        End If
        ' Index 7 pairs with mask 128, the top bit of byte 0.
        If frmMain.SetDMRContact(7) Then
            If (Types.RadioData.UserPrefs.DMR_RX_Contacts(Chan, 0) And 128) = 128 Then
                TempPrinted &= "  " & Types.RadioData.UserPrefs.Contact_ListName(7)
                PriCount += 1
                If PriCount = 6 Then
                    NL.AppendText(TempPrinted & vbCrLf)
                    PriCount = 0
                    TempPrinted = Space(Len("RX Group List"))
                End If
            End If
        End If
        ' This moves to byte 1 of the RX bitmap. Index 8 pairs with its bit 0, continuing the
        ' k*8+b numbering.
        If frmMain.SetDMRContact(8) Then
            If (Types.RadioData.UserPrefs.DMR_RX_Contacts(Chan, 1) And 1) = 1 Then
                'Bit0 = DMR_RX_Contacts
                TempPrinted &= "  " & Types.RadioData.UserPrefs.Contact_ListName(8)
                PriCount += 1
                If PriCount = 6 Then
                    NL.AppendText(TempPrinted & vbCrLf)
                    PriCount = 0
                    TempPrinted = Space(Len("RX Group List"))
                End If
            End If
        End If
        If frmMain.SetDMRContact(9) Then
            If (Types.RadioData.UserPrefs.DMR_RX_Contacts(Chan, 1) And 2) = 2 Then
                TempPrinted &= "  " & Types.RadioData.UserPrefs.Contact_ListName(9)
                PriCount += 1
                If PriCount = 6 Then
                    NL.AppendText(TempPrinted & vbCrLf)
                    PriCount = 0
                    TempPrinted = Space(Len("RX Group List"))
                End If
            End If
        End If
        If frmMain.SetDMRContact(10) Then
            If (Types.RadioData.UserPrefs.DMR_RX_Contacts(Chan, 1) And 4) = 4 Then
                TempPrinted &= "  " & Types.RadioData.UserPrefs.Contact_ListName(10)
                PriCount += 1
                If PriCount = 6 Then
                    NL.AppendText(TempPrinted & vbCrLf)
                    PriCount = 0
                    TempPrinted = Space(Len("RX Group List"))
                End If
            End If
        End If
        If frmMain.SetDMRContact(11) Then
            If (Types.RadioData.UserPrefs.DMR_RX_Contacts(Chan, 1) And 8) = 8 Then
                TempPrinted &= "  " & Types.RadioData.UserPrefs.Contact_ListName(11)
                PriCount += 1
                If PriCount = 6 Then
                    NL.AppendText(TempPrinted & vbCrLf)
                    PriCount = 0
                    TempPrinted = Space(Len("RX Group List"))
                End If
            End If
        End If
        ' Index 12 pairs with mask 16 in byte 1 (8+4).
        If frmMain.SetDMRContact(12) Then
            If (Types.RadioData.UserPrefs.DMR_RX_Contacts(Chan, 1) And 16) = 16 Then
                TempPrinted &= "  " & Types.RadioData.UserPrefs.Contact_ListName(12)
                PriCount += 1
                If PriCount = 6 Then
                    NL.AppendText(TempPrinted & vbCrLf)
                    PriCount = 0
                    TempPrinted = Space(Len("RX Group List"))
                End If
            End If
        End If
        If frmMain.SetDMRContact(13) Then
            If (Types.RadioData.UserPrefs.DMR_RX_Contacts(Chan, 1) And 32) = 32 Then
                TempPrinted &= "  " & Types.RadioData.UserPrefs.Contact_ListName(13)
                PriCount += 1
                If PriCount = 6 Then
                    NL.AppendText(TempPrinted & vbCrLf)
                    PriCount = 0
                    TempPrinted = Space(Len("RX Group List"))
                End If
            End If
        End If
        If frmMain.SetDMRContact(14) Then
            If (Types.RadioData.UserPrefs.DMR_RX_Contacts(Chan, 1) And 64) = 64 Then
                TempPrinted &= "  " & Types.RadioData.UserPrefs.Contact_ListName(14)
                PriCount += 1
                If PriCount = 6 Then
                    NL.AppendText(TempPrinted & vbCrLf)
                    PriCount = 0
                    TempPrinted = Space(Len("RX Group List"))
                End If
            End If
        End If
        If frmMain.SetDMRContact(15) Then
            If (Types.RadioData.UserPrefs.DMR_RX_Contacts(Chan, 1) And 128) = 128 Then
                TempPrinted &= "  " & Types.RadioData.UserPrefs.Contact_ListName(15)
                PriCount += 1
                If PriCount = 6 Then
                    NL.AppendText(TempPrinted & vbCrLf)
                    PriCount = 0
                    TempPrinted = Space(Len("RX Group List"))
                End If
            End If
        End If
        ' Byte 2 of the RX bitmap covers indices 16 to 23.
        If frmMain.SetDMRContact(16) Then
            If (Types.RadioData.UserPrefs.DMR_RX_Contacts(Chan, 2) And 1) = 1 Then
                'Bit0 = DMR_RX_Contacts
                TempPrinted &= "  " & Types.RadioData.UserPrefs.Contact_ListName(16)
                PriCount += 1
                If PriCount = 6 Then
                    NL.AppendText(TempPrinted & vbCrLf)
                    PriCount = 0
                    TempPrinted = Space(Len("RX Group List"))
                End If
            End If
        End If
        If frmMain.SetDMRContact(17) Then
            If (Types.RadioData.UserPrefs.DMR_RX_Contacts(Chan, 2) And 2) = 2 Then
                TempPrinted &= "  " & Types.RadioData.UserPrefs.Contact_ListName(17)
                PriCount += 1
                If PriCount = 6 Then
                    NL.AppendText(TempPrinted & vbCrLf)
                    PriCount = 0
                    TempPrinted = Space(Len("RX Group List"))
                End If
            End If
        End If
        If frmMain.SetDMRContact(18) Then
            If (Types.RadioData.UserPrefs.DMR_RX_Contacts(Chan, 2) And 4) = 4 Then
                TempPrinted &= "  " & Types.RadioData.UserPrefs.Contact_ListName(18)
                PriCount += 1
                If PriCount = 6 Then
                    NL.AppendText(TempPrinted & vbCrLf)
                    PriCount = 0
                    TempPrinted = Space(Len("RX Group List"))
                End If
            End If
        End If
        If frmMain.SetDMRContact(19) Then
            If (Types.RadioData.UserPrefs.DMR_RX_Contacts(Chan, 2) And 8) = 8 Then
                TempPrinted &= "  " & Types.RadioData.UserPrefs.Contact_ListName(19)
                PriCount += 1
                If PriCount = 6 Then
                    NL.AppendText(TempPrinted & vbCrLf)
                    PriCount = 0
                    TempPrinted = Space(Len("RX Group List"))
                End If
            End If
        End If
        ' Index 20 pairs with mask 16 in byte 2 (16+4).
        If frmMain.SetDMRContact(20) Then
            If (Types.RadioData.UserPrefs.DMR_RX_Contacts(Chan, 2) And 16) = 16 Then
                TempPrinted &= "  " & Types.RadioData.UserPrefs.Contact_ListName(20)
                PriCount += 1
                If PriCount = 6 Then
                    NL.AppendText(TempPrinted & vbCrLf)
                    PriCount = 0
                    TempPrinted = Space(Len("RX Group List"))
                End If
            End If
        End If
        If frmMain.SetDMRContact(21) Then
            If (Types.RadioData.UserPrefs.DMR_RX_Contacts(Chan, 2) And 32) = 32 Then
                TempPrinted &= "  " & Types.RadioData.UserPrefs.Contact_ListName(21)
                PriCount += 1
                If PriCount = 6 Then
                    NL.AppendText(TempPrinted & vbCrLf)
                    PriCount = 0
                    TempPrinted = Space(Len("RX Group List"))
                End If
            End If
        End If
        If frmMain.SetDMRContact(22) Then
            If (Types.RadioData.UserPrefs.DMR_RX_Contacts(Chan, 2) And 64) = 64 Then
                TempPrinted &= "  " & Types.RadioData.UserPrefs.Contact_ListName(22)
                PriCount += 1
                If PriCount = 6 Then
                    NL.AppendText(TempPrinted & vbCrLf)
                    PriCount = 0
                    TempPrinted = Space(Len("RX Group List"))
                End If
            End If
        End If
        If frmMain.SetDMRContact(23) Then
            If (Types.RadioData.UserPrefs.DMR_RX_Contacts(Chan, 2) And 128) = 128 Then
                TempPrinted &= "  " & Types.RadioData.UserPrefs.Contact_ListName(23)
                PriCount += 1
                If PriCount = 6 Then
                    NL.AppendText(TempPrinted & vbCrLf)
                    PriCount = 0
                    TempPrinted = Space(Len("RX Group List"))
                End If
            End If
        End If
        ' Byte 3 covers indices 24 to 31.
        If frmMain.SetDMRContact(24) Then
            If (Types.RadioData.UserPrefs.DMR_RX_Contacts(Chan, 3) And 1) = 1 Then
                'Bit0 = DMR_RX_Contacts
                TempPrinted &= "  " & Types.RadioData.UserPrefs.Contact_ListName(24)
                PriCount += 1
                If PriCount = 6 Then
                    NL.AppendText(TempPrinted & vbCrLf)
                    PriCount = 0
                    TempPrinted = Space(Len("RX Group List"))
                End If
            End If
        End If
        If frmMain.SetDMRContact(25) Then
            If (Types.RadioData.UserPrefs.DMR_RX_Contacts(Chan, 3) And 2) = 2 Then
                TempPrinted &= "  " & Types.RadioData.UserPrefs.Contact_ListName(25)
                PriCount += 1
                If PriCount = 6 Then
                    NL.AppendText(TempPrinted & vbCrLf)
                    PriCount = 0
                    TempPrinted = Space(Len("RX Group List"))
                End If
            End If
        End If
        If frmMain.SetDMRContact(26) Then
            If (Types.RadioData.UserPrefs.DMR_RX_Contacts(Chan, 3) And 4) = 4 Then
                TempPrinted &= "  " & Types.RadioData.UserPrefs.Contact_ListName(26)
                PriCount += 1
                If PriCount = 6 Then
                    NL.AppendText(TempPrinted & vbCrLf)
                    PriCount = 0
                    TempPrinted = Space(Len("RX Group List"))
                End If
            End If
        End If
        If frmMain.SetDMRContact(27) Then
            If (Types.RadioData.UserPrefs.DMR_RX_Contacts(Chan, 3) And 8) = 8 Then
                TempPrinted &= "  " & Types.RadioData.UserPrefs.Contact_ListName(27)
                PriCount += 1
                If PriCount = 6 Then
                    NL.AppendText(TempPrinted & vbCrLf)
                    PriCount = 0
                    TempPrinted = Space(Len("RX Group List"))
                End If
            End If
        End If
        ' Index 28 pairs with mask 16 in byte 3 (24+4).
        If frmMain.SetDMRContact(28) Then
            If (Types.RadioData.UserPrefs.DMR_RX_Contacts(Chan, 3) And 16) = 16 Then
                TempPrinted &= "  " & Types.RadioData.UserPrefs.Contact_ListName(28)
                PriCount += 1
                If PriCount = 6 Then
                    NL.AppendText(TempPrinted & vbCrLf)
                    PriCount = 0
                    TempPrinted = Space(Len("RX Group List"))
                End If
            End If
        End If
        If frmMain.SetDMRContact(29) Then
            If (Types.RadioData.UserPrefs.DMR_RX_Contacts(Chan, 3) And 32) = 32 Then
                TempPrinted &= "  " & Types.RadioData.UserPrefs.Contact_ListName(29)
                PriCount += 1
                If PriCount = 6 Then
                    NL.AppendText(TempPrinted & vbCrLf)
                    PriCount = 0
                    TempPrinted = Space(Len("RX Group List"))
                End If
            End If
        End If
        If frmMain.SetDMRContact(30) Then
            If (Types.RadioData.UserPrefs.DMR_RX_Contacts(Chan, 3) And 64) = 64 Then
                TempPrinted &= "  " & Types.RadioData.UserPrefs.Contact_ListName(30)
                PriCount += 1
                If PriCount = 6 Then
                    NL.AppendText(TempPrinted & vbCrLf)
                    PriCount = 0
                    TempPrinted = Space(Len("RX Group List"))
                End If
            End If
        End If
        If frmMain.SetDMRContact(31) Then
            If (Types.RadioData.UserPrefs.DMR_RX_Contacts(Chan, 3) And 128) = 128 Then
                TempPrinted &= "  " & Types.RadioData.UserPrefs.Contact_ListName(31)
                PriCount += 1
                If PriCount = 6 Then
                    NL.AppendText(TempPrinted & vbCrLf)
                    PriCount = 0
                    TempPrinted = Space(Len("RX Group List"))
                End If
            End If
        End If
        ' Byte 4 covers indices 32 to 39.
        If frmMain.SetDMRContact(32) Then
            If (Types.RadioData.UserPrefs.DMR_RX_Contacts(Chan, 4) And 1) = 1 Then
                'Bit0 = DMR_RX_Contacts
                TempPrinted &= "  " & Types.RadioData.UserPrefs.Contact_ListName(32)
                PriCount += 1
                If PriCount = 6 Then
                    NL.AppendText(TempPrinted & vbCrLf)
                    PriCount = 0
                    TempPrinted = Space(Len("RX Group List"))
                End If
            End If
        End If
        If frmMain.SetDMRContact(33) Then
            If (Types.RadioData.UserPrefs.DMR_RX_Contacts(Chan, 4) And 2) = 2 Then
                TempPrinted &= "  " & Types.RadioData.UserPrefs.Contact_ListName(33)
                PriCount += 1
                If PriCount = 6 Then
                    NL.AppendText(TempPrinted & vbCrLf)
                    PriCount = 0
                    TempPrinted = Space(Len("RX Group List"))
                End If
            End If
        End If
        If frmMain.SetDMRContact(34) Then
            If (Types.RadioData.UserPrefs.DMR_RX_Contacts(Chan, 4) And 4) = 4 Then
                TempPrinted &= "  " & Types.RadioData.UserPrefs.Contact_ListName(34)
                PriCount += 1
                If PriCount = 6 Then
                    NL.AppendText(TempPrinted & vbCrLf)
                    PriCount = 0
                    TempPrinted = Space(Len("RX Group List"))
                End If
            End If
        End If
        If frmMain.SetDMRContact(35) Then
            If (Types.RadioData.UserPrefs.DMR_RX_Contacts(Chan, 4) And 8) = 8 Then
                TempPrinted &= "  " & Types.RadioData.UserPrefs.Contact_ListName(35)
                PriCount += 1
                If PriCount = 6 Then
                    NL.AppendText(TempPrinted & vbCrLf)
                    PriCount = 0
                    TempPrinted = Space(Len("RX Group List"))
                End If
            End If
        End If
        ' Index 36 pairs with mask 16 in byte 4 (32+4).
        If frmMain.SetDMRContact(36) Then
            If (Types.RadioData.UserPrefs.DMR_RX_Contacts(Chan, 4) And 16) = 16 Then
                TempPrinted &= "  " & Types.RadioData.UserPrefs.Contact_ListName(36)
                PriCount += 1
                If PriCount = 6 Then
                    NL.AppendText(TempPrinted & vbCrLf)
                    PriCount = 0
                    TempPrinted = Space(Len("RX Group List"))
                End If
            End If
        End If
        If frmMain.SetDMRContact(37) Then
            If (Types.RadioData.UserPrefs.DMR_RX_Contacts(Chan, 4) And 32) = 32 Then
                TempPrinted &= "  " & Types.RadioData.UserPrefs.Contact_ListName(37)
                PriCount += 1
                If PriCount = 6 Then
                    NL.AppendText(TempPrinted & vbCrLf)
                    PriCount = 0
                    TempPrinted = Space(Len("RX Group List"))
                End If
            End If
        End If
        If frmMain.SetDMRContact(38) Then
            If (Types.RadioData.UserPrefs.DMR_RX_Contacts(Chan, 4) And 64) = 64 Then
                TempPrinted &= "  " & Types.RadioData.UserPrefs.Contact_ListName(38)
                PriCount += 1
                If PriCount = 6 Then
                    NL.AppendText(TempPrinted & vbCrLf)
                    PriCount = 0
                    TempPrinted = Space(Len("RX Group List"))
                End If
            End If
        End If
        If frmMain.SetDMRContact(39) Then
            If (Types.RadioData.UserPrefs.DMR_RX_Contacts(Chan, 4) And 128) = 128 Then
                TempPrinted &= "  " & Types.RadioData.UserPrefs.Contact_ListName(39)
                PriCount += 1
                If PriCount = 6 Then
                    NL.AppendText(TempPrinted & vbCrLf)
                    PriCount = 0
                    TempPrinted = Space(Len("RX Group List"))
                End If
            End If
        End If
        ' Byte 5 covers indices 40 to 47, the last RX bitmap byte read.
        If frmMain.SetDMRContact(40) Then
            If (Types.RadioData.UserPrefs.DMR_RX_Contacts(Chan, 5) And 1) = 1 Then
                'Bit0 = DMR_RX_Contacts
                TempPrinted &= "  " & Types.RadioData.UserPrefs.Contact_ListName(40)
                PriCount += 1
                If PriCount = 6 Then
                    NL.AppendText(TempPrinted & vbCrLf)
                    PriCount = 0
                    TempPrinted = Space(Len("RX Group List"))
                End If
            End If
        End If
        If frmMain.SetDMRContact(41) Then
            If (Types.RadioData.UserPrefs.DMR_RX_Contacts(Chan, 5) And 2) = 2 Then
                TempPrinted &= "  " & Types.RadioData.UserPrefs.Contact_ListName(41)
                PriCount += 1
                If PriCount = 6 Then
                    NL.AppendText(TempPrinted & vbCrLf)
                    PriCount = 0
                    TempPrinted = Space(Len("RX Group List"))
                End If
            End If
        End If
        If frmMain.SetDMRContact(42) Then
            If (Types.RadioData.UserPrefs.DMR_RX_Contacts(Chan, 5) And 4) = 4 Then
                TempPrinted &= "  " & Types.RadioData.UserPrefs.Contact_ListName(42)
                PriCount += 1
                If PriCount = 6 Then
                    NL.AppendText(TempPrinted & vbCrLf)
                    PriCount = 0
                    TempPrinted = Space(Len("RX Group List"))
                End If
            End If
        End If
        If frmMain.SetDMRContact(43) Then
            If (Types.RadioData.UserPrefs.DMR_RX_Contacts(Chan, 5) And 8) = 8 Then
                TempPrinted &= "  " & Types.RadioData.UserPrefs.Contact_ListName(43)
                PriCount += 1
                If PriCount = 6 Then
                    NL.AppendText(TempPrinted & vbCrLf)
                    PriCount = 0
                    TempPrinted = Space(Len("RX Group List"))
                End If
            End If
        End If
        If frmMain.SetDMRContact(44) Then
            If (Types.RadioData.UserPrefs.DMR_RX_Contacts(Chan, 5) And 16) = 16 Then
                TempPrinted &= "  " & Types.RadioData.UserPrefs.Contact_ListName(44)
                PriCount += 1
                If PriCount = 6 Then
                    NL.AppendText(TempPrinted & vbCrLf)
                    PriCount = 0
                    TempPrinted = Space(Len("RX Group List"))
                End If
            End If
        End If
        If frmMain.SetDMRContact(45) Then
            If (Types.RadioData.UserPrefs.DMR_RX_Contacts(Chan, 5) And 32) = 32 Then
                TempPrinted &= "  " & Types.RadioData.UserPrefs.Contact_ListName(45)
                PriCount += 1
                If PriCount = 6 Then
                    NL.AppendText(TempPrinted & vbCrLf)
                    PriCount = 0
                    TempPrinted = Space(Len("RX Group List"))
                End If
            End If
        End If
        If frmMain.SetDMRContact(46) Then
            If (Types.RadioData.UserPrefs.DMR_RX_Contacts(Chan, 5) And 64) = 64 Then
                TempPrinted &= "  " & Types.RadioData.UserPrefs.Contact_ListName(46)
                PriCount += 1
                If PriCount = 6 Then
                    NL.AppendText(TempPrinted & vbCrLf)
                    PriCount = 0
                    TempPrinted = Space(Len("RX Group List"))
                End If
            End If
        End If
        ' Index 47 with mask 128 of byte 5 is the final RX candidate, after which the partial line
        ' is flushed.
        If frmMain.SetDMRContact(47) Then
            If (Types.RadioData.UserPrefs.DMR_RX_Contacts(Chan, 5) And 128) = 128 Then
                TempPrinted &= "  " & Types.RadioData.UserPrefs.Contact_ListName(47)
                PriCount += 1
                If PriCount = 6 Then
                    NL.AppendText(TempPrinted & vbCrLf)
                    PriCount = 0
                    TempPrinted = Space(Len("RX Group List"))
                End If
            End If
        End If
        ' This follows the same flush rule as the TX list. A pure-space indent left by an exact
        ' multiple of six names is skipped, so no blank line appears.
        If Trim(TempPrinted) <> "" Then
            ' If no contact passed both checks, only the bare header remains, and the RX group
            ' section is left out.
            If TempPrinted <> "RX Group List" Then
                NL.AppendText(TempPrinted & vbCrLf)
            End If
        End If
        ' Repeater mode is read from bit &H80 of DMR_Flag0 and printed as On or Off beside the
        ' repeater checkbox caption.
        If (Types.RadioData.UserPrefs.DMR_Flag0(Chan) And &H80) = &H80 Then
            'Bit31 'Repeater Mode Enable
            '0 = Simplex (Repeat not allowed)
            '1 = Duplex (Repeat allowed, TX to slot 2)
            TempPrinted = "On"
            ' This uses the same 27-character caption padding as the earlier lines, with the word
            ' On as the value.
            TempPrinted = frmMain.chkRepeaterModeEn.Text & Space(27 - (Len(frmMain.chkRepeaterModeEn.Text))) & TempPrinted
            ' With Temp2 empty, the line still gets padding out to 50 characters, so it ends in
            ' trailing spaces.
            Temp2 = ""
            NL.AppendText(TempPrinted & Space(50 - Len(TempPrinted)) & Temp2 & vbCrLf)
            ' The slot line is printed only while repeater mode is on. Bit &H40 chooses slot 2
            ' when set and slot 1 when clear.
            If (Types.RadioData.UserPrefs.DMR_Flag0(Chan) And &H40) = &H40 Then
                'Bit30 - Repeater RX Slot (Force Slot in repeater mode)
                '0 = Slot 1 Force in repeater Mode
                '1 = Slot 2 Force in Repeater Mode
                TempPrinted = "2" 'Slot 2 (True)
            Else
                TempPrinted = "1" 'Slot 1 (False)
            End If
            ' The slot number goes under the slot-selection caption, padded like every other
            ' single-value line.
            TempPrinted = frmMain.lblSlotSelection.Text & Space(27 - (Len(frmMain.lblSlotSelection.Text))) & TempPrinted
            Temp2 = ""
            NL.AppendText(TempPrinted & Space(50 - Len(TempPrinted)) & Temp2 & vbCrLf)
        Else
            'Bit31 'Repeater Mode Disable
            '0 = Simplex (Repeat not allowed)
            '1 = Duplex (Repeat allowed, TX to slot 2)
            TempPrinted = "Off" 'Simplex
            ' When repeater mode is off, only this one line is printed, and no slot line follows.
            TempPrinted = frmMain.chkRepeaterModeEn.Text & Space(27 - (Len(frmMain.chkRepeaterModeEn.Text))) & TempPrinted
            Temp2 = ""
            NL.AppendText(TempPrinted & Space(50 - Len(TempPrinted)) & Temp2 & vbCrLf)


        End If
        ' TDMA is printed from bit &H2 in both repeater states; this test does not check bit &H80,
        ' so the line always appears.
        If (Types.RadioData.UserPrefs.DMR_Flag0(Chan) And &H2) = &H2 Then
            'Bit1 - TDMA Direct Mode (Slot 2 only) - Ignored if bit31=1
            'bits 1=slot 2,   0=No TDMA
            TempPrinted = "On" 'TDMA
            ' On and Off are fixed English words here, while the caption comes from the form.
            TempPrinted = frmMain.lblTDMAMode.Text & Space(27 - (Len(frmMain.lblTDMAMode.Text))) & TempPrinted
            Temp2 = ""
            NL.AppendText(TempPrinted & Space(50 - Len(TempPrinted)) & Temp2 & vbCrLf)
        Else
            TempPrinted = "Off" 'No TDMA
            TempPrinted = frmMain.lblTDMAMode.Text & Space(27 - (Len(frmMain.lblTDMAMode.Text))) & TempPrinted
            Temp2 = ""
            NL.AppendText(TempPrinted & Space(50 - Len(TempPrinted)) & Temp2 & vbCrLf)
        End If
        ' This only drops the local alias; PBox keeps all the text appended during the call.
        NL = Nothing

    End Sub

End Module
