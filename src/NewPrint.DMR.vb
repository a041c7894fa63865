Imports LANRADOR.Types.RadioData

Partial Module NewPrint
    ''' <summary>
    ''' Prints the digital-mode settings for one channel, in this order: the TX colour code and
    ''' primary contact, the TX contact list, the RX colour code, the RX group list, repeater mode
    ''' with its slot, and TDMA mode. Chan indexes the per-channel UserPrefs arrays.
    ''' </summary>
    Sub PrintDMR(ByVal Chan As Integer)
        ' i starts at 0 and is shared by all 48 TX tests, so the header line can take six names
        ' before its first wrap, however the set bits are spread over the six bytes.
        Dim i As Integer = 0
        Dim cc As Integer = 0
        ' aa changes role as the method runs. It holds the value text, then the finished
        ' label-and-value line, then the contact line being built, which is appended only when it
        ' holds six names or the list is closed out.
        Dim aa As String
        ' bb carries the right-hand pair of a two-column line. Only the primary-contact line fills
        ' it, and every later line sets it to an empty string.
        Dim bb As String
        ' Every line is appended to PBox. Nothing here clears it, so the caller decides what the
        ' box already holds.
        With PBox
            ' A stored colour code of 0 prints as "None". Any other value prints as its decimal
            ' number.
            If UserPrefs.DMR_TX_Color_Code(Chan) = 0 Then
                ' The zero test runs first, so a stored 0 never reaches the numeric branch and the
                ' digit 0 is never printed as a TX colour code.
                aa = "None"
            Else
                ' ToString gives plain decimal text, so a stored 12 becomes "12", which the next
                ' step places after the padded label.
                aa = UserPrefs.DMR_TX_Color_Code(Chan).ToString
            End If
            ' The label is padded to 27 characters so the values line up in one column. A
            ' 15-character label gets 12 spaces. Space needs a non-negative count, so a label
            ' longer than 27 characters makes this call throw.
            aa = frmMain.lblTX_ColorCode.Text & Space(27 - Len(frmMain.lblTX_ColorCode.Text)) & aa
            ' The stored primary contact is one-based and is turned into a zero-based list index.
            ' A stored 3 prints Contact_ListName(2). A stored 0 would give index -1, which is
            ' outside the array.
            bb = frmMain.lblDMR_TX_Prim_Contact.Text & Space(27 - Len(frmMain.lblDMR_TX_Prim_Contact.Text)) & UserPrefs.Contact_ListName(UserPrefs.DMR_TX_Prim_Contact(Chan) - 1)
            ' The left pair is padded to 50 characters so the second pair starts in the same
            ' column on every two-column line. A left part longer than 50 characters would make
            ' Space throw.
            .AppendText(aa & Space(50 - Len(aa)) & bb & vbNewLine)
            ' The header text is also used later to measure the continuation indent and the
            ' empty-list test. If it changes here, the Space(Len(...)) calls and the close-out
            ' comparison must change with it.
            aa = "P1 TX Contact List"

            '			TX Contact List 1
            If (UserPrefs.DMR_TX_Contacts(Chan, 0) And &H1) = &H1 Then
                ' Bit n of byte k stands for contact index 8 * k + n, so bit 0 of byte 0 is
                ' contact 0. Names are added in rising index order, each after two spaces and with
                ' no padding of its own, so names of different lengths do not sit in fixed
                ' columns.
                aa = aa & "  " & UserPrefs.Contact_ListName(0)
                ' The count rises only when a name is really added, so clear bits never bring a
                ' wrap closer.
                i += 1
                ' i counts the names on the current line. The sixth name writes the line out and
                ' starts a continuation line. That line is indented by the header's width, 18
                ' spaces, so the names stay in a column under the first line's names. For example,
                ' 8 set bits print the header with 6 names, then 18 spaces with 2 names.
                If i = 6 Then
                    ' The finished line is written before aa is reset. With six 8-character names
                    ' it is 18 + 6 * 10 = 78 characters long, and nothing here limits it to
                    ' CHtextwidth.
                    .AppendText(aa & vbNewLine)
                    ' Resetting at exactly 6 keeps i between 0 and 5 from one block to the next,
                    ' so the equality test can never be stepped over.
                    i = 0
                    ' If exactly 6 or 12 names are set, this indent is all that remains at the
                    ' end. The close-out Trim test then drops it instead of printing a blank line.
                    aa = Space(Len("P1 TX Contact List"))
                End If
            End If
            If (UserPrefs.DMR_TX_Contacts(Chan, 0) And &H2) = &H2 Then
                ' &H2 is bit 1, so this adds contact 1. The masks double block by block up to &H80
                ' for contact 7.
                aa = aa & "  " & UserPrefs.Contact_ListName(1)
                i += 1
                ' i carries over between blocks, so the wrap can fall after any contact. For
                ' example, with bits 0 to 6 of byte 0 set, contact 5 ends the header line and
                ' contact 6 opens the next one.
                If i = 6 Then
                    .AppendText(aa & vbNewLine)
                    i = 0
                    aa = Space(Len("P1 TX Contact List"))
                End If
            End If
            If (UserPrefs.DMR_TX_Contacts(Chan, 0) And &H4) = &H4 Then
                ' &H4 is bit 2 of byte 0, contact 2. A byte of &HFF on its own fills the header
                ' line with contacts 0 to 5 and leaves 6 and 7 for the continuation line.
                aa = aa & "  " & UserPrefs.Contact_ListName(2)
                i += 1
                If i = 6 Then
                    .AppendText(aa & vbNewLine)
                    i = 0
                    aa = Space(Len("P1 TX Contact List"))
                End If
            End If
            If (UserPrefs.DMR_TX_Contacts(Chan, 0) And &H8) = &H8 Then
                ' &H8 is bit 3, contact 3. Each block masks with And and compares to the same
                ' mask, so other set bits in the byte do not affect its result.
                aa = aa & "  " & UserPrefs.Contact_ListName(3)
                i += 1
                If i = 6 Then
                    .AppendText(aa & vbNewLine)
                    i = 0
                    aa = Space(Len("P1 TX Contact List"))
                End If
            End If
            If (UserPrefs.DMR_TX_Contacts(Chan, 0) And &H10) = &H10 Then
                ' &H10 is bit 4, contact 4. A byte of &H14 adds contacts 2 and 4 and nothing else.
                aa = aa & "  " & UserPrefs.Contact_ListName(4)
                i += 1
                If i = 6 Then
                    .AppendText(aa & vbNewLine)
                    i = 0
                    aa = Space(Len("P1 TX Contact List"))
                End If
            End If
            If (UserPrefs.DMR_TX_Contacts(Chan, 0) And &H20) = &H20 Then
                ' &H20 is bit 5, contact 5. If contacts 0 to 5 are all set, this is the sixth name
                ' and the header line is written right after it.
                aa = aa & "  " & UserPrefs.Contact_ListName(5)
                i += 1
                If i = 6 Then
                    .AppendText(aa & vbNewLine)
                    i = 0
                    aa = Space(Len("P1 TX Contact List"))
                End If
            End If
            If (UserPrefs.DMR_TX_Contacts(Chan, 0) And &H40) = &H40 Then
                ' &H40 is bit 6, contact 6. On a continuation line the same two-space prefix
                ' applies, so the first name there starts two columns past the 18-space indent.
                aa = aa & "  " & UserPrefs.Contact_ListName(6)
                i += 1
                If i = 6 Then
                    .AppendText(aa & vbNewLine)
                    i = 0
                    aa = Space(Len("P1 TX Contact List"))
                End If
            End If
            If (UserPrefs.DMR_TX_Contacts(Chan, 0) And &H80) = &H80 Then
                ' &H80 is bit 7, the highest bit of the byte, and maps to contact 7, the last
                ' contact held by byte 0.
                aa = aa & "  " & UserPrefs.Contact_ListName(7)
                i += 1
                If i = 6 Then
                    .AppendText(aa & vbNewLine)
                    i = 0
                    aa = Space(Len("P1 TX Contact List"))
                End If
            End If
            '			TX Contact List 2
            If (UserPrefs.DMR_TX_Contacts(Chan, 1) And &H1) = &H1 Then
                ' Byte 1 covers contacts 8 to 15. Bit &H1 here is index 8.
                aa = aa & "  " & UserPrefs.Contact_ListName(8)
                ' The count continues from byte 0. For example, four names from byte 0 mean
                ' contacts 8 and 9 complete the header line.
                i += 1
                If i = 6 Then
                    .AppendText(aa & vbNewLine)
                    i = 0
                    aa = Space(Len("P1 TX Contact List"))
                End If
            End If
            If (UserPrefs.DMR_TX_Contacts(Chan, 1) And &H2) = &H2 Then
                ' Bit 1 of byte 1 is contact 9 = 8 * 1 + 1. With byte 1 = &H81, only contacts 8
                ' and 15 are added from this byte.
                aa = aa & "  " & UserPrefs.Contact_ListName(9)
                i += 1
                If i = 6 Then
                    .AppendText(aa & vbNewLine)
                    i = 0
                    aa = Space(Len("P1 TX Contact List"))
                End If
            End If
            If (UserPrefs.DMR_TX_Contacts(Chan, 1) And &H4) = &H4 Then
                ' Bit 2 of byte 1 is contact 10 = 8 * 1 + 2.
                aa = aa & "  " & UserPrefs.Contact_ListName(10)
                i += 1
                If i = 6 Then
                    .AppendText(aa & vbNewLine)
                    i = 0
                    aa = Space(Len("P1 TX Contact List"))
                End If
            End If
            If (UserPrefs.DMR_TX_Contacts(Chan, 1) And &H8) = &H8 Then
                aa = aa & "  " & UserPrefs.Contact_ListName(11)
                i += 1
                If i = 6 Then
                    .AppendText(aa & vbNewLine)
                    i = 0
                    aa = Space(Len("P1 TX Contact List"))
                End If
            End If
            If (UserPrefs.DMR_TX_Contacts(Chan, 1) And &H10) = &H10 Then
                ' Bit 4 of byte 1 is contact 12 = 8 * 1 + 4.
                aa = aa & "  " & UserPrefs.Contact_ListName(12)
                i += 1
                If i = 6 Then
                    .AppendText(aa & vbNewLine)
                    i = 0
                    aa = Space(Len("P1 TX Contact List"))
                End If
            End If
            If (UserPrefs.DMR_TX_Contacts(Chan, 1) And &H20) = &H20 Then
                aa = aa & "  " & UserPrefs.Contact_ListName(13)
                i += 1
                If i = 6 Then
                    .AppendText(aa & vbNewLine)
                    i = 0
                    aa = Space(Len("P1 TX Contact List"))
                End If
            End If
            If (UserPrefs.DMR_TX_Contacts(Chan, 1) And &H40) = &H40 Then
                aa = aa & "  " & UserPrefs.Contact_ListName(14)
                i += 1
                If i = 6 Then
                    .AppendText(aa & vbNewLine)
                    i = 0
                    aa = Space(Len("P1 TX Contact List"))
                End If
            End If
            If (UserPrefs.DMR_TX_Contacts(Chan, 1) And &H80) = &H80 Then
                ' &H80 of byte 1 is contact 15, the last in that byte. The next index, 16, starts
                ' on bit 0 of byte 2.
                aa = aa & "  " & UserPrefs.Contact_ListName(15)
                i += 1
                If i = 6 Then
                    .AppendText(aa & vbNewLine)
                    i = 0
                    aa = Space(Len("P1 TX Contact List"))
                End If
            End If
            '			TX Contact List 3
            If (UserPrefs.DMR_TX_Contacts(Chan, 2) And &H1) = &H1 Then
                ' Byte 2 covers contacts 16 to 23.
                aa = aa & "  " & UserPrefs.Contact_ListName(16)
                i += 1
                If i = 6 Then
                    .AppendText(aa & vbNewLine)
                    i = 0
                    aa = Space(Len("P1 TX Contact List"))
                End If
            End If
            If (UserPrefs.DMR_TX_Contacts(Chan, 2) And &H2) = &H2 Then
                aa = aa & "  " & UserPrefs.Contact_ListName(17)
                ' With bytes 0 and 1 both &HFF, i stands at 4 when byte 2 begins. Contact 16 makes
                ' it 5, and contact 17 here completes the third line.
                i += 1
                If i = 6 Then
                    .AppendText(aa & vbNewLine)
                    i = 0
                    aa = Space(Len("P1 TX Contact List"))
                End If
            End If
            If (UserPrefs.DMR_TX_Contacts(Chan, 2) And &H4) = &H4 Then
                aa = aa & "  " & UserPrefs.Contact_ListName(18)
                i += 1
                If i = 6 Then
                    .AppendText(aa & vbNewLine)
                    i = 0
                    aa = Space(Len("P1 TX Contact List"))
                End If
            End If
            If (UserPrefs.DMR_TX_Contacts(Chan, 2) And &H8) = &H8 Then
                aa = aa & "  " & UserPrefs.Contact_ListName(19)
                i += 1
                If i = 6 Then
                    .AppendText(aa & vbNewLine)
                    i = 0
                    aa = Space(Len("P1 TX Contact List"))
                End If
            End If
            If (UserPrefs.DMR_TX_Contacts(Chan, 2) And &H10) = &H10 Then
                ' Bit 4 of byte 2 is contact 20 = 8 * 2 + 4.
                aa = aa & "  " & UserPrefs.Contact_ListName(20)
                i += 1
                If i = 6 Then
                    .AppendText(aa & vbNewLine)
                    i = 0
                    aa = Space(Len("P1 TX Contact List"))
                End If
            End If
            If (UserPrefs.DMR_TX_Contacts(Chan, 2) And &H20) = &H20 Then
                aa = aa & "  " & UserPrefs.Contact_ListName(21)
                i += 1
                If i = 6 Then
                    .AppendText(aa & vbNewLine)
                    i = 0
                    aa = Space(Len("P1 TX Contact List"))
                End If
            End If
            If (UserPrefs.DMR_TX_Contacts(Chan, 2) And &H40) = &H40 Then
                aa = aa & "  " & UserPrefs.Contact_ListName(22)
                i += 1
                If i = 6 Then
                    .AppendText(aa & vbNewLine)
                    i = 0
                    aa = Space(Len("P1 TX Contact List"))
                End If
            End If
            If (UserPrefs.DMR_TX_Contacts(Chan, 2) And &H80) = &H80 Then
                ' Contact 23 closes byte 2. The indices follow 8 * k + n with no gaps, so every
                ' list entry from 0 to 47 can be reached.
                aa = aa & "  " & UserPrefs.Contact_ListName(23)
                i += 1
                If i = 6 Then
                    .AppendText(aa & vbNewLine)
                    i = 0
                    aa = Space(Len("P1 TX Contact List"))
                End If
            End If
            '			TX Contact List 4
            If (UserPrefs.DMR_TX_Contacts(Chan, 3) And &H1) = &H1 Then
                ' Byte 3 covers contacts 24 to 31.
                aa = aa & "  " & UserPrefs.Contact_ListName(24)
                ' Bit 0 of byte 3 is contact 24. With every bit set from byte 0 on, 24 names make
                ' exactly four full lines, so i is 0 when this block starts.
                i += 1
                If i = 6 Then
                    .AppendText(aa & vbNewLine)
                    i = 0
                    aa = Space(Len("P1 TX Contact List"))
                End If
            End If
            If (UserPrefs.DMR_TX_Contacts(Chan, 3) And &H2) = &H2 Then
                aa = aa & "  " & UserPrefs.Contact_ListName(25)
                i += 1
                If i = 6 Then
                    .AppendText(aa & vbNewLine)
                    i = 0
                    aa = Space(Len("P1 TX Contact List"))
                End If
            End If
            If (UserPrefs.DMR_TX_Contacts(Chan, 3) And &H4) = &H4 Then
                aa = aa & "  " & UserPrefs.Contact_ListName(26)
                i += 1
                If i = 6 Then
                    .AppendText(aa & vbNewLine)
                    i = 0
                    aa = Space(Len("P1 TX Contact List"))
                End If
            End If
            If (UserPrefs.DMR_TX_Contacts(Chan, 3) And &H8) = &H8 Then
                ' Bit 3 of byte 3 is contact 27 = 8 * 3 + 3.
                aa = aa & "  " & UserPrefs.Contact_ListName(27)
                i += 1
                If i = 6 Then
                    .AppendText(aa & vbNewLine)
                    i = 0
                    aa = Space(Len("P1 TX Contact List"))
                End If
            End If
            If (UserPrefs.DMR_TX_Contacts(Chan, 3) And &H10) = &H10 Then
                aa = aa & "  " & UserPrefs.Contact_ListName(28)
                i += 1
                If i = 6 Then
                    .AppendText(aa & vbNewLine)
                    i = 0
                    aa = Space(Len("P1 TX Contact List"))
                End If
            End If
            If (UserPrefs.DMR_TX_Contacts(Chan, 3) And &H20) = &H20 Then
                aa = aa & "  " & UserPrefs.Contact_ListName(29)
                i += 1
                If i = 6 Then
                    .AppendText(aa & vbNewLine)
                    i = 0
                    aa = Space(Len("P1 TX Contact List"))
                End If
            End If
            If (UserPrefs.DMR_TX_Contacts(Chan, 3) And &H40) = &H40 Then
                ' Bit 6 of byte 3 is contact 30 = 8 * 3 + 6.
                aa = aa & "  " & UserPrefs.Contact_ListName(30)
                i += 1
                If i = 6 Then
                    .AppendText(aa & vbNewLine)
                    i = 0
                    aa = Space(Len("P1 TX Contact List"))
                End If
            End If
            If (UserPrefs.DMR_TX_Contacts(Chan, 3) And &H80) = &H80 Then
                ' Contact 31 is bit 7 and closes byte 3.
                aa = aa & "  " & UserPrefs.Contact_ListName(31)
                i += 1
                If i = 6 Then
                    .AppendText(aa & vbNewLine)
                    i = 0
                    aa = Space(Len("P1 TX Contact List"))
                End If
            End If
            '			TX Contact List 5
            If (UserPrefs.DMR_TX_Contacts(Chan, 4) And &H1) = &H1 Then
                ' Byte 4 covers contacts 32 to 39.
                aa = aa & "  " & UserPrefs.Contact_ListName(32)
                ' Bit 0 of byte 4 is contact 32 = 8 * 4 + 0.
                i += 1
                If i = 6 Then
                    .AppendText(aa & vbNewLine)
                    i = 0
                    aa = Space(Len("P1 TX Contact List"))
                End If
            End If
            If (UserPrefs.DMR_TX_Contacts(Chan, 4) And &H2) = &H2 Then
                aa = aa & "  " & UserPrefs.Contact_ListName(33)
                i += 1
                If i = 6 Then
                    .AppendText(aa & vbNewLine)
                    i = 0
                    aa = Space(Len("P1 TX Contact List"))
                End If
            End If
            If (UserPrefs.DMR_TX_Contacts(Chan, 4) And &H4) = &H4 Then
                ' A byte 4 of &H04 adds only this contact, 34.
                aa = aa & "  " & UserPrefs.Contact_ListName(34)
                i += 1
                If i = 6 Then
                    .AppendText(aa & vbNewLine)
                    i = 0
                    aa = Space(Len("P1 TX Contact List"))
                End If
            End If
            If (UserPrefs.DMR_TX_Contacts(Chan, 4) And &H8) = &H8 Then
                aa = aa & "  " & UserPrefs.Contact_ListName(35)
                i += 1
                If i = 6 Then
                    .AppendText(aa & vbNewLine)
                    i = 0
                    aa = Space(Len("P1 TX Contact List"))
                End If
            End If
            If (UserPrefs.DMR_TX_Contacts(Chan, 4) And &H10) = &H10 Then
                aa = aa & "  " & UserPrefs.Contact_ListName(36)
                i += 1
                If i = 6 Then
                    .AppendText(aa & vbNewLine)
                    i = 0
                    aa = Space(Len("P1 TX Contact List"))
                End If
            End If
            If (UserPrefs.DMR_TX_Contacts(Chan, 4) And &H20) = &H20 Then
                ' Bit 5 of byte 4 is contact 37.
                aa = aa & "  " & UserPrefs.Contact_ListName(37)
                i += 1
                If i = 6 Then
                    .AppendText(aa & vbNewLine)
                    i = 0
                    aa = Space(Len("P1 TX Contact List"))
                End If
            End If
            If (UserPrefs.DMR_TX_Contacts(Chan, 4) And &H40) = &H40 Then
                aa = aa & "  " & UserPrefs.Contact_ListName(38)
                i += 1
                If i = 6 Then
                    .AppendText(aa & vbNewLine)
                    i = 0
                    aa = Space(Len("P1 TX Contact List"))
                End If
            End If
            If (UserPrefs.DMR_TX_Contacts(Chan, 4) And &H80) = &H80 Then
                ' Contact 39 closes byte 4.
                aa = aa & "  " & UserPrefs.Contact_ListName(39)
                i += 1
                If i = 6 Then
                    .AppendText(aa & vbNewLine)
                    i = 0
                    aa = Space(Len("P1 TX Contact List"))
                End If
            End If
            '			TX Contact List 6
            If (UserPrefs.DMR_TX_Contacts(Chan, 5) And &H1) = &H1 Then
                ' Byte 5 covers the last contacts, 40 to 47.
                aa = aa & "  " & UserPrefs.Contact_ListName(40)
                ' Contact 40 opens the final byte. Contact_ListName must therefore reach index 47,
                ' and the second dimension of DMR_TX_Contacts must reach 5, for this channel.
                i += 1
                If i = 6 Then
                    .AppendText(aa & vbNewLine)
                    i = 0
                    aa = Space(Len("P1 TX Contact List"))
                End If
            End If
            If (UserPrefs.DMR_TX_Contacts(Chan, 5) And &H2) = &H2 Then
                aa = aa & "  " & UserPrefs.Contact_ListName(41)
                i += 1
                If i = 6 Then
                    .AppendText(aa & vbNewLine)
                    i = 0
                    aa = Space(Len("P1 TX Contact List"))
                End If
            End If
            If (UserPrefs.DMR_TX_Contacts(Chan, 5) And &H4) = &H4 Then
                aa = aa & "  " & UserPrefs.Contact_ListName(42)
                i += 1
                If i = 6 Then
                    .AppendText(aa & vbNewLine)
                    i = 0
                    aa = Space(Len("P1 TX Contact List"))
                End If
            End If
            If (UserPrefs.DMR_TX_Contacts(Chan, 5) And &H8) = &H8 Then
                ' Bit 3 of byte 5 is contact 43.
                aa = aa & "  " & UserPrefs.Contact_ListName(43)
                i += 1
                If i = 6 Then
                    .AppendText(aa & vbNewLine)
                    i = 0
                    aa = Space(Len("P1 TX Contact List"))
                End If
            End If
            If (UserPrefs.DMR_TX_Contacts(Chan, 5) And &H10) = &H10 Then
                aa = aa & "  " & UserPrefs.Contact_ListName(44)
                i += 1
                If i = 6 Then
                    .AppendText(aa & vbNewLine)
                    i = 0
                    aa = Space(Len("P1 TX Contact List"))
                End If
            End If
            If (UserPrefs.DMR_TX_Contacts(Chan, 5) And &H20) = &H20 Then
                aa = aa & "  " & UserPrefs.Contact_ListName(45)
                i += 1
                If i = 6 Then
                    .AppendText(aa & vbNewLine)
                    i = 0
                    aa = Space(Len("P1 TX Contact List"))
                End If
            End If
            If (UserPrefs.DMR_TX_Contacts(Chan, 5) And &H40) = &H40 Then
                ' Bit 6 of byte 5 is contact 46 = 8 * 5 + 6.
                aa = aa & "  " & UserPrefs.Contact_ListName(46)
                i += 1
                If i = 6 Then
                    .AppendText(aa & vbNewLine)
                    i = 0
                    aa = Space(Len("P1 TX Contact List"))
                End If
            End If
            If (UserPrefs.DMR_TX_Contacts(Chan, 5) And &H80) = &H80 Then
                ' Contact 47, bit 7 of byte 5, is the highest index read. With all 48 bits set,
                ' the eighth full line ends here and i returns to 0.
                aa = aa & "  " & UserPrefs.Contact_ListName(47)
                i += 1
                If i = 6 Then
                    .AppendText(aa & vbNewLine)
                    i = 0
                    aa = Space(Len("P1 TX Contact List"))
                End If
            End If
            '			Close out the Contact List
            If Trim(aa) <> "" Then
                ' aa still equals the bare header only when no name was added at all. In that case
                ' nothing is printed, so an empty TX list produces no line rather than a lone
                ' header.
                If aa <> "P1 TX Contact List" Then
                    ' Only a line with names not yet written reaches here. For example, byte 0 =
                    ' &H05 with all other bytes 0 gives one list line: the header, then the names
                    ' of contacts 0 and 2, each after two spaces.
                    .AppendText(aa & vbNewLine) '			Close out the Contact List
                End If
            End If
            If (UserPrefs.DMR_Flag2(Chan) And &HF) = 0 Then
                ' A value such as &H30 also gives "None", because only the low four bits are
                ' tested. The other branch therefore prints only 1 to 15.
                aa = "None"
            Else
                ' Only the low four bits hold the RX colour code. For example, &H3A And &HF gives
                ' &HA, which prints as "10". The upper bits are ignored.
                aa = CStr(UserPrefs.DMR_Flag2(Chan) And &HF)
            End If
            ' This uses the same 27-column alignment as the TX colour code. The line has no
            ' right-hand column.
            aa = frmMain.lblRX_ColorCode.Text & Space(27 - Len(frmMain.lblRX_ColorCode.Text)) & aa
            ' Unlike the TX colour-code line, this one is not padded to 50 characters, so it ends
            ' right after the value.
            .AppendText(aa & vbNewLine)

            ' i must be reset here because the TX list can leave it anywhere from 0 to 5. If it
            ' were not reset, the first RX line would wrap after fewer than six names.
            i = 0
            ' The RX header is 13 characters, so RX continuation lines are indented by 13 spaces,
            ' not 18.
            aa = "RX Group List"
            ' An RX name is printed only when frmMain.SetDMRContact returns True for that index
            ' and the channel's bit is also set. If either test fails, the contact is skipped and
            ' the per-line count does not move. The TX list above checks only the bits.
            If frmMain.SetDMRContact(0) Then
                '				If the list is 1,
                If (UserPrefs.DMR_RX_Contacts(Chan, 0) And &H1) = &H1 Then
                    ' Each RX name is also placed after two spaces, so the first name starts at
                    ' column 15, after the 13-character header.
                    aa = aa & "  " & UserPrefs.Contact_ListName(0)
                    ' i rises only after both tests pass. A contact whose bit is set but whose
                    ' SetDMRContact call returns False is not counted.
                    i += 1
                    If i = 6 Then
                        ' The wrap test is nested inside both Ifs, so it runs only on a line that
                        ' has just gained a name.
                        .AppendText(aa & vbNewLine)
                        i = 0
                        ' This literal must match the header text exactly. With exactly six or
                        ' twelve counted names, this 13-space indent is all that remains, and it
                        ' is dropped at close-out.
                        aa = Space(Len("RX Group List"))
                    End If
                End If
            End If

            ' SetDMRContact is tested before the bit, so it is called for each index from 0 to 47
            ' on every PrintDMR call, whatever the channel's RX bits hold.
            If frmMain.SetDMRContact(1) Then
                '				If the list is 1,
                If (UserPrefs.DMR_RX_Contacts(Chan, 0) And &H2) = &H2 Then
                    ' RX bits follow the TX layout: bit n of byte k is contact 8 * k + n. Here bit
                    ' 1 of byte 0 is contact 1.
                    aa = aa & "  " & UserPrefs.Contact_ListName(1)
                    i += 1
                    If i = 6 Then
                        .AppendText(aa & vbNewLine)
                        i = 0
                        aa = Space(Len("RX Group List"))
                    End If
                End If
            End If

            If frmMain.SetDMRContact(2) Then
                '				If the list is 1,
                If (UserPrefs.DMR_RX_Contacts(Chan, 0) And &H4) = &H4 Then
                    ' If SetDMRContact(2) returns False, contact 2 is skipped even when
                    ' DMR_RX_Contacts(Chan, 0) is &HFF.
                    aa = aa & "  " & UserPrefs.Contact_ListName(2)
                    i += 1
                    If i = 6 Then
                        .AppendText(aa & vbNewLine)
                        i = 0
                        aa = Space(Len("RX Group List"))
                    End If
                End If
            End If

            If frmMain.SetDMRContact(3) Then
                '				If the list is 1,
                If (UserPrefs.DMR_RX_Contacts(Chan, 0) And &H8) = &H8 Then
                    ' With RX byte 0 = &H0C and both calls True, contacts 2 and 3 make up the list
                    ' so far.
                    aa = aa & "  " & UserPrefs.Contact_ListName(3)
                    i += 1
                    If i = 6 Then
                        .AppendText(aa & vbNewLine)
                        i = 0
                        aa = Space(Len("RX Group List"))
                    End If
                End If
            End If

            If frmMain.SetDMRContact(4) Then
                '				If the list is 1,
                If (UserPrefs.DMR_RX_Contacts(Chan, 0) And &H10) = &H10 Then
                    aa = aa & "  " & UserPrefs.Contact_ListName(4)
                    i += 1
                    If i = 6 Then
                        .AppendText(aa & vbNewLine)
                        i = 0
                        aa = Space(Len("RX Group List"))
                    End If
                End If
            End If

            If frmMain.SetDMRContact(5) Then
                '				If the list is 1,
                If (UserPrefs.DMR_RX_Contacts(Chan, 0) And &H20) = &H20 Then
                    ' Bit 5 of RX byte 0 is contact 5.
                    aa = aa & "  " & UserPrefs.Contact_ListName(5)
                    i += 1
                    If i = 6 Then
                        .AppendText(aa & vbNewLine)
                        i = 0
                        aa = Space(Len("RX Group List"))
                    End If
                End If
            End If

            If frmMain.SetDMRContact(6) Then
                '				If the list is 1,
                If (UserPrefs.DMR_RX_Contacts(Chan, 0) And &H40) = &H40 Then
                    aa = aa & "  " & UserPrefs.Contact_ListName(6)
                    i += 1
                    If i = 6 Then
                        .AppendText(aa & vbNewLine)
                        i = 0
                        aa = Space(Len("RX Group List"))
                    End If
                End If
            End If

            If frmMain.SetDMRContact(7) Then
                '				If the list is 1,
                If (UserPrefs.DMR_RX_Contacts(Chan, 0) And &H80) = &H80 Then
                    ' Contact 7 is bit 7 and closes RX byte 0.
                    aa = aa & "  " & UserPrefs.Contact_ListName(7)
                    i += 1
                    If i = 6 Then
                        .AppendText(aa & vbNewLine)
                        i = 0
                        aa = Space(Len("RX Group List"))
                    End If
                End If
            End If

            ' From here the RX bits come from byte 1. The index passed to SetDMRContact always
            ' equals the Contact_ListName index.
            If frmMain.SetDMRContact(8) Then
                '				If the list is 1,
                If (UserPrefs.DMR_RX_Contacts(Chan, 1) And &H1) = &H1 Then
                    ' Bit 0 of RX byte 1 is contact 8.
                    aa = aa & "  " & UserPrefs.Contact_ListName(8)
                    i += 1
                    If i = 6 Then
                        .AppendText(aa & vbNewLine)
                        i = 0
                        aa = Space(Len("RX Group List"))
                    End If
                End If
            End If

            If frmMain.SetDMRContact(9) Then
                '				If the list is 1,
                If (UserPrefs.DMR_RX_Contacts(Chan, 1) And &H2) = &H2 Then
                    ' As on the TX side, &H2 of byte 1 is contact 9.
                    aa = aa & "  " & UserPrefs.Contact_ListName(9)
                    i += 1
                    If i = 6 Then
                        .AppendText(aa & vbNewLine)
                        i = 0
                        aa = Space(Len("RX Group List"))
                    End If
                End If
            End If

            If frmMain.SetDMRContact(10) Then
                '				If the list is 1,
                If (UserPrefs.DMR_RX_Contacts(Chan, 1) And &H4) = &H4 Then
                    aa = aa & "  " & UserPrefs.Contact_ListName(10)
                    i += 1
                    If i = 6 Then
                        .AppendText(aa & vbNewLine)
                        i = 0
                        aa = Space(Len("RX Group List"))
                    End If
                End If
            End If

            If frmMain.SetDMRContact(11) Then
                '				If the list is 1,
                If (UserPrefs.DMR_RX_Contacts(Chan, 1) And &H8) = &H8 Then
                    ' Bit 3 of RX byte 1 is contact 11.
                    aa = aa & "  " & UserPrefs.Contact_ListName(11)
                    i += 1
                    If i = 6 Then
                        .AppendText(aa & vbNewLine)
                        i = 0
                        aa = Space(Len("RX Group List"))
                    End If
                End If
            End If

            If frmMain.SetDMRContact(12) Then
                '				If the list is 1,
                If (UserPrefs.DMR_RX_Contacts(Chan, 1) And &H10) = &H10 Then
                    aa = aa & "  " & UserPrefs.Contact_ListName(12)
                    i += 1
                    If i = 6 Then
                        .AppendText(aa & vbNewLine)
                        i = 0
                        aa = Space(Len("RX Group List"))
                    End If
                End If
            End If

            If frmMain.SetDMRContact(13) Then
                '				If the list is 1,
                If (UserPrefs.DMR_RX_Contacts(Chan, 1) And &H20) = &H20 Then
                    ' If contacts 8 to 13 are the only ones that pass both tests, contact 13 is
                    ' the sixth counted name and ends the header line.
                    aa = aa & "  " & UserPrefs.Contact_ListName(13)
                    i += 1
                    If i = 6 Then
                        .AppendText(aa & vbNewLine)
                        i = 0
                        aa = Space(Len("RX Group List"))
                    End If
                End If
            End If

            If frmMain.SetDMRContact(14) Then
                '				If the list is 1,
                If (UserPrefs.DMR_RX_Contacts(Chan, 1) And &H40) = &H40 Then
                    aa = aa & "  " & UserPrefs.Contact_ListName(14)
                    i += 1
                    If i = 6 Then
                        .AppendText(aa & vbNewLine)
                        i = 0
                        aa = Space(Len("RX Group List"))
                    End If
                End If
            End If

            If frmMain.SetDMRContact(15) Then
                '				If the list is 1,
                If (UserPrefs.DMR_RX_Contacts(Chan, 1) And &H80) = &H80 Then
                    ' Contact 15 is bit 7 and closes RX byte 1.
                    aa = aa & "  " & UserPrefs.Contact_ListName(15)
                    i += 1
                    If i = 6 Then
                        .AppendText(aa & vbNewLine)
                        i = 0
                        aa = Space(Len("RX Group List"))
                    End If
                End If
            End If

            ' RX byte 2 covers contacts 16 to 23.
            If frmMain.SetDMRContact(16) Then
                '				If the list is 1,
                If (UserPrefs.DMR_RX_Contacts(Chan, 2) And &H1) = &H1 Then
                    ' Bit 0 of RX byte 2 is contact 16.
                    aa = aa & "  " & UserPrefs.Contact_ListName(16)
                    i += 1
                    If i = 6 Then
                        .AppendText(aa & vbNewLine)
                        i = 0
                        aa = Space(Len("RX Group List"))
                    End If
                End If
            End If

            If frmMain.SetDMRContact(17) Then
                '				If the list is 1,
                If (UserPrefs.DMR_RX_Contacts(Chan, 2) And &H2) = &H2 Then
                    aa = aa & "  " & UserPrefs.Contact_ListName(17)
                    i += 1
                    If i = 6 Then
                        .AppendText(aa & vbNewLine)
                        i = 0
                        aa = Space(Len("RX Group List"))
                    End If
                End If
            End If

            If frmMain.SetDMRContact(18) Then
                '				If the list is 1,
                If (UserPrefs.DMR_RX_Contacts(Chan, 2) And &H4) = &H4 Then
                    ' Bit 2 of RX byte 2 is contact 18 = 8 * 2 + 2.
                    aa = aa & "  " & UserPrefs.Contact_ListName(18)
                    i += 1
                    If i = 6 Then
                        .AppendText(aa & vbNewLine)
                        i = 0
                        aa = Space(Len("RX Group List"))
                    End If
                End If
            End If

            If frmMain.SetDMRContact(19) Then
                '				If the list is 1,
                If (UserPrefs.DMR_RX_Contacts(Chan, 2) And &H8) = &H8 Then
                    aa = aa & "  " & UserPrefs.Contact_ListName(19)
                    i += 1
                    If i = 6 Then
                        .AppendText(aa & vbNewLine)
                        i = 0
                        aa = Space(Len("RX Group List"))
                    End If
                End If
            End If

            If frmMain.SetDMRContact(20) Then
                '				If the list is 1,
                If (UserPrefs.DMR_RX_Contacts(Chan, 2) And &H10) = &H10 Then
                    ' Bit 4 of RX byte 2 is contact 20.
                    aa = aa & "  " & UserPrefs.Contact_ListName(20)
                    i += 1
                    If i = 6 Then
                        .AppendText(aa & vbNewLine)
                        i = 0
                        aa = Space(Len("RX Group List"))
                    End If
                End If
            End If

            If frmMain.SetDMRContact(21) Then
                '				If the list is 1,
                If (UserPrefs.DMR_RX_Contacts(Chan, 2) And &H20) = &H20 Then
                    aa = aa & "  " & UserPrefs.Contact_ListName(21)
                    i += 1
                    If i = 6 Then
                        .AppendText(aa & vbNewLine)
                        i = 0
                        aa = Space(Len("RX Group List"))
                    End If
                End If
            End If

            If frmMain.SetDMRContact(22) Then
                '				If the list is 1,
                If (UserPrefs.DMR_RX_Contacts(Chan, 2) And &H40) = &H40 Then
                    aa = aa & "  " & UserPrefs.Contact_ListName(22)
                    i += 1
                    If i = 6 Then
                        .AppendText(aa & vbNewLine)
                        i = 0
                        aa = Space(Len("RX Group List"))
                    End If
                End If
            End If

            If frmMain.SetDMRContact(23) Then
                '				If the list is 1,
                If (UserPrefs.DMR_RX_Contacts(Chan, 2) And &H80) = &H80 Then
                    ' Contact 23 closes RX byte 2.
                    aa = aa & "  " & UserPrefs.Contact_ListName(23)
                    i += 1
                    If i = 6 Then
                        .AppendText(aa & vbNewLine)
                        i = 0
                        aa = Space(Len("RX Group List"))
                    End If
                End If
            End If

            ' RX byte 3 covers contacts 24 to 31.
            If frmMain.SetDMRContact(24) Then
                '				If the list is 1,
                If (UserPrefs.DMR_RX_Contacts(Chan, 3) And &H1) = &H1 Then
                    ' Bit 0 of RX byte 3 is contact 24.
                    aa = aa & "  " & UserPrefs.Contact_ListName(24)
                    i += 1
                    If i = 6 Then
                        .AppendText(aa & vbNewLine)
                        i = 0
                        aa = Space(Len("RX Group List"))
                    End If
                End If
            End If

            If frmMain.SetDMRContact(25) Then
                '				If the list is 1,
                If (UserPrefs.DMR_RX_Contacts(Chan, 3) And &H2) = &H2 Then
                    aa = aa & "  " & UserPrefs.Contact_ListName(25)
                    i += 1
                    If i = 6 Then
                        .AppendText(aa & vbNewLine)
                        i = 0
                        aa = Space(Len("RX Group List"))
                    End If
                End If
            End If

            If frmMain.SetDMRContact(26) Then
                '				If the list is 1,
                If (UserPrefs.DMR_RX_Contacts(Chan, 3) And &H4) = &H4 Then
                    aa = aa & "  " & UserPrefs.Contact_ListName(26)
                    i += 1
                    If i = 6 Then
                        .AppendText(aa & vbNewLine)
                        i = 0
                        aa = Space(Len("RX Group List"))
                    End If
                End If
            End If

            If frmMain.SetDMRContact(27) Then
                '				If the list is 1,
                If (UserPrefs.DMR_RX_Contacts(Chan, 3) And &H8) = &H8 Then
                    ' Bit 3 of RX byte 3 is contact 27.
                    aa = aa & "  " & UserPrefs.Contact_ListName(27)
                    i += 1
                    If i = 6 Then
                        .AppendText(aa & vbNewLine)
                        i = 0
                        aa = Space(Len("RX Group List"))
                    End If
                End If
            End If

            If frmMain.SetDMRContact(28) Then
                '				If the list is 1,
                If (UserPrefs.DMR_RX_Contacts(Chan, 3) And &H10) = &H10 Then
                    aa = aa & "  " & UserPrefs.Contact_ListName(28)
                    i += 1
                    If i = 6 Then
                        .AppendText(aa & vbNewLine)
                        i = 0
                        aa = Space(Len("RX Group List"))
                    End If
                End If
            End If

            If frmMain.SetDMRContact(29) Then
                '				If the list is 1,
                If (UserPrefs.DMR_RX_Contacts(Chan, 3) And &H20) = &H20 Then
                    aa = aa & "  " & UserPrefs.Contact_ListName(29)
                    i += 1
                    If i = 6 Then
                        .AppendText(aa & vbNewLine)
                        i = 0
                        aa = Space(Len("RX Group List"))
                    End If
                End If
            End If

            If frmMain.SetDMRContact(30) Then
                '				If the list is 1,
                If (UserPrefs.DMR_RX_Contacts(Chan, 3) And &H40) = &H40 Then
                    ' Bit 6 of RX byte 3 is contact 30.
                    aa = aa & "  " & UserPrefs.Contact_ListName(30)
                    i += 1
                    If i = 6 Then
                        .AppendText(aa & vbNewLine)
                        i = 0
                        aa = Space(Len("RX Group List"))
                    End If
                End If
            End If

            If frmMain.SetDMRContact(31) Then
                '				If the list is 1,
                If (UserPrefs.DMR_RX_Contacts(Chan, 3) And &H80) = &H80 Then
                    aa = aa & "  " & UserPrefs.Contact_ListName(31)
                    i += 1
                    If i = 6 Then
                        .AppendText(aa & vbNewLine)
                        i = 0
                        aa = Space(Len("RX Group List"))
                    End If
                End If
            End If

            ' RX byte 4 covers contacts 32 to 39.
            If frmMain.SetDMRContact(32) Then
                '				If the list is 1,
                If (UserPrefs.DMR_RX_Contacts(Chan, 4) And &H1) = &H1 Then
                    ' Bit 0 of RX byte 4 is contact 32.
                    aa = aa & "  " & UserPrefs.Contact_ListName(32)
                    i += 1
                    If i = 6 Then
                        .AppendText(aa & vbNewLine)
                        i = 0
                        aa = Space(Len("RX Group List"))
                    End If
                End If
            End If

            If frmMain.SetDMRContact(33) Then
                '				If the list is 1,
                If (UserPrefs.DMR_RX_Contacts(Chan, 4) And &H2) = &H2 Then
                    aa = aa & "  " & UserPrefs.Contact_ListName(33)
                    i += 1
                    If i = 6 Then
                        .AppendText(aa & vbNewLine)
                        i = 0
                        aa = Space(Len("RX Group List"))
                    End If
                End If
            End If

            If frmMain.SetDMRContact(34) Then
                '				If the list is 1,
                If (UserPrefs.DMR_RX_Contacts(Chan, 4) And &H4) = &H4 Then
                    ' Bit 2 of RX byte 4 is contact 34.
                    aa = aa & "  " & UserPrefs.Contact_ListName(34)
                    i += 1
                    If i = 6 Then
                        .AppendText(aa & vbNewLine)
                        i = 0
                        aa = Space(Len("RX Group List"))
                    End If
                End If
            End If

            If frmMain.SetDMRContact(35) Then
                '				If the list is 1,
                If (UserPrefs.DMR_RX_Contacts(Chan, 4) And &H8) = &H8 Then
                    aa = aa & "  " & UserPrefs.Contact_ListName(35)
                    i += 1
                    If i = 6 Then
                        .AppendText(aa & vbNewLine)
                        i = 0
                        aa = Space(Len("RX Group List"))
                    End If
                End If
            End If

            If frmMain.SetDMRContact(36) Then
                '				If the list is 1,
                If (UserPrefs.DMR_RX_Contacts(Chan, 4) And &H10) = &H10 Then
                    aa = aa & "  " & UserPrefs.Contact_ListName(36)
                    i += 1
                    If i = 6 Then
                        .AppendText(aa & vbNewLine)
                        i = 0
                        aa = Space(Len("RX Group List"))
                    End If
                End If
            End If

            If frmMain.SetDMRContact(37) Then
                '				If the list is 1,
                If (UserPrefs.DMR_RX_Contacts(Chan, 4) And &H20) = &H20 Then
                    ' Bit 5 of RX byte 4 is contact 37.
                    aa = aa & "  " & UserPrefs.Contact_ListName(37)
                    i += 1
                    If i = 6 Then
                        .AppendText(aa & vbNewLine)
                        i = 0
                        aa = Space(Len("RX Group List"))
                    End If
                End If
            End If

            If frmMain.SetDMRContact(38) Then
                '				If the list is 1,
                If (UserPrefs.DMR_RX_Contacts(Chan, 4) And &H40) = &H40 Then
                    aa = aa & "  " & UserPrefs.Contact_ListName(38)
                    i += 1
                    If i = 6 Then
                        .AppendText(aa & vbNewLine)
                        i = 0
                        aa = Space(Len("RX Group List"))
                    End If
                End If
            End If

            If frmMain.SetDMRContact(39) Then
                '				If the list is 1,
                If (UserPrefs.DMR_RX_Contacts(Chan, 4) And &H80) = &H80 Then
                    ' Contact 39 closes RX byte 4.
                    aa = aa & "  " & UserPrefs.Contact_ListName(39)
                    i += 1
                    If i = 6 Then
                        .AppendText(aa & vbNewLine)
                        i = 0
                        aa = Space(Len("RX Group List"))
                    End If
                End If
            End If

            ' RX byte 5 covers contacts 40 to 47.
            If frmMain.SetDMRContact(40) Then
                '				If the list is 1,
                If (UserPrefs.DMR_RX_Contacts(Chan, 5) And &H1) = &H1 Then
                    ' Bit 0 of RX byte 5 is contact 40.
                    aa = aa & "  " & UserPrefs.Contact_ListName(40)
                    i += 1
                    If i = 6 Then
                        .AppendText(aa & vbNewLine)
                        i = 0
                        aa = Space(Len("RX Group List"))
                    End If
                End If
            End If

            If frmMain.SetDMRContact(41) Then
                '				If the list is 1,
                If (UserPrefs.DMR_RX_Contacts(Chan, 5) And &H2) = &H2 Then
                    aa = aa & "  " & UserPrefs.Contact_ListName(41)
                    i += 1
                    If i = 6 Then
                        .AppendText(aa & vbNewLine)
                        i = 0
                        aa = Space(Len("RX Group List"))
                    End If
                End If
            End If

            If frmMain.SetDMRContact(42) Then
                '				If the list is 1,
                If (UserPrefs.DMR_RX_Contacts(Chan, 5) And &H4) = &H4 Then
                    aa = aa & "  " & UserPrefs.Contact_ListName(42)
                    i += 1
                    If i = 6 Then
                        .AppendText(aa & vbNewLine)
                        i = 0
                        aa = Space(Len("RX Group List"))
                    End If
                End If
            End If

            If frmMain.SetDMRContact(43) Then
                '				If the list is 1,
                If (UserPrefs.DMR_RX_Contacts(Chan, 5) And &H8) = &H8 Then
                    ' Bit 3 of RX byte 5 is contact 43.
                    aa = aa & "  " & UserPrefs.Contact_ListName(43)
                    i += 1
                    If i = 6 Then
                        .AppendText(aa & vbNewLine)
                        i = 0
                        aa = Space(Len("RX Group List"))
                    End If
                End If
            End If

            If frmMain.SetDMRContact(44) Then
                '				If the list is 1,
                If (UserPrefs.DMR_RX_Contacts(Chan, 5) And &H10) = &H10 Then
                    aa = aa & "  " & UserPrefs.Contact_ListName(44)
                    i += 1
                    If i = 6 Then
                        .AppendText(aa & vbNewLine)
                        i = 0
                        aa = Space(Len("RX Group List"))
                    End If
                End If
            End If

            If frmMain.SetDMRContact(45) Then
                '				If the list is 1,
                If (UserPrefs.DMR_RX_Contacts(Chan, 5) And &H20) = &H20 Then
                    aa = aa & "  " & UserPrefs.Contact_ListName(45)
                    i += 1
                    If i = 6 Then
                        .AppendText(aa & vbNewLine)
                        i = 0
                        aa = Space(Len("RX Group List"))
                    End If
                End If
            End If

            If frmMain.SetDMRContact(46) Then
                '				If the list is 1,
                If (UserPrefs.DMR_RX_Contacts(Chan, 5) And &H40) = &H40 Then
                    ' Bit 6 of RX byte 5 is contact 46.
                    aa = aa & "  " & UserPrefs.Contact_ListName(46)
                    i += 1
                    If i = 6 Then
                        .AppendText(aa & vbNewLine)
                        i = 0
                        aa = Space(Len("RX Group List"))
                    End If
                End If
            End If

            If frmMain.SetDMRContact(47) Then
                '				If the list is 1,
                If (UserPrefs.DMR_RX_Contacts(Chan, 5) And &H80) = &H80 Then
                    ' Contact 47 is the last index checked on the RX side, matching the TX range.
                    aa = aa & "  " & UserPrefs.Contact_ListName(47)
                    i += 1
                    If i = 6 Then
                        .AppendText(aa & vbNewLine)
                        i = 0
                        aa = Space(Len("RX Group List"))
                    End If
                End If
            End If

            ' aa is all spaces only right after a wrap, so Trim filters out that leftover indent.
            ' Any other content means names are still waiting to be printed.
            If Trim(aa) <> "" Then
                ' This is the same rule as for the TX list: a header with no names after it is not
                ' printed.
                If aa <> "RX Group List" Then
                    ' For example, seven counted names give the header line with six names, then
                    ' this line: 13 spaces followed by the seventh name.
                    .AppendText(aa & vbNewLine) '			Close out the Contact List
                End If
            End If

            ' Bit &H80 of DMR_Flag0 turns repeater mode on. The time-slot line is printed only
            ' when repeater mode is on.
            If (UserPrefs.DMR_Flag0(Chan) And &H80) = &H80 Then
                ' aa holds the state word only briefly, until the next step puts the checkbox
                ' caption in front of it.
                aa = "On"
                ' The repeater-mode checkbox caption serves as the label. It is padded to the same
                ' 27 columns as the colour-code lines.
                aa = frmMain.chkRepeaterModeEn.Text & Space(27 - Len(frmMain.chkRepeaterModeEn.Text)) & aa
                ' bb is empty, but the left part is still padded to 50 characters. These lines
                ' therefore keep the same layout as the colour-code line.
                bb = ""
                ' A 27-column label with "On" makes aa 29 characters, so 21 spaces follow. Every
                ' repeater and TDMA line is therefore padded out to 50 characters.
                .AppendText(aa & Space(50 - Len(aa)) & bb & vbNewLine)
                ' Bit &H40 selects time slot 2. When it is clear, the slot prints as 1.
                If (UserPrefs.DMR_Flag0(Chan) And &H40) = &H40 Then
                    ' Slot 2 needs &H40 and &H80 together. For example, DMR_Flag0 = &HC0 prints
                    ' repeater On and slot 2, while &H40 alone prints only repeater Off.
                    aa = "2"
                Else
                    ' &H80 without &H40, for example DMR_Flag0 = &H80, gives slot 1.
                    aa = "1"
                End If
                ' The slot-selection label is padded to 27 like the others, and the value is a
                ' single digit.
                aa = frmMain.lblSlotSelection.Text & Space(27 - Len(frmMain.lblSlotSelection.Text)) & aa
                bb = ""
                ' The slot line is the second and last line of the repeater section when the mode
                ' is on.
                .AppendText(aa & Space(50 - Len(aa)) & bb & vbNewLine)

            Else
                ' When repeater mode is off, only this line is printed and the slot line is left
                ' out.
                aa = "Off"
                ' Bit &H40 is not read in this branch, so a set slot bit leaves no trace in the
                ' printout while repeater mode is off.
                aa = frmMain.chkRepeaterModeEn.Text & Space(27 - Len(frmMain.chkRepeaterModeEn.Text)) & aa
                bb = ""
                .AppendText(aa & Space(50 - Len(aa)) & bb & vbNewLine)
            End If

            '			TDMA Mode
            If (UserPrefs.DMR_Flag0(Chan) And &H2) = &H2 Then
                ' TDMA uses bit &H2 of the same DMR_Flag0 byte and is tested apart from &H80 and
                ' &H40. For example, &H82 prints repeater On, slot 1 and TDMA On.
                aa = "On"
                ' The TDMA label follows the same 27-column rule.
                aa = frmMain.lblTDMAMode.Text & Space(27 - Len(frmMain.lblTDMAMode.Text)) & aa
                bb = ""
                .AppendText(aa & Space(50 - Len(aa)) & bb & vbNewLine)
            Else
                ' With &H2 clear, for example DMR_Flag0 = &H80, TDMA prints Off while repeater
                ' mode still prints On.
                aa = "Off"
                aa = frmMain.lblTDMAMode.Text & Space(27 - Len(frmMain.lblTDMAMode.Text)) & aa
                bb = ""
                ' The TDMA line is the last line PrintDMR appends. Unlike the slot line, one of
                ' its two forms is printed on every call.
                .AppendText(aa & Space(50 - Len(aa)) & bb & vbNewLine)
            End If


        End With
    End Sub
End Module
