Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the two parallel lookup tables for one radio variant, choosing which list to load
    ''' from the VHFmodel flag and then CAN, MURS or CAN_GMRS. Entry i of FreqTable is paired with
    ''' entry i of BWTable. No value is returned; the shared RadioData tables are replaced in place.
    ''' </summary>
    Sub Init_Freq_Table_NB2()
        Dim i As Integer

        ' ReDim without Preserve throws away whatever the tables held before, so every call starts
        ' from fresh arrays of 123 entries (indexes 0 to 122). Indexes that no branch below
        ' assigns keep the default value ReDim gives them.
        ReDim RadioData.BWTable(122)
        ReDim RadioData.FreqTable(122)
        ' Every bandwidth flag starts as True, so a branch only has to list the entries whose flag
        ' differs. For example, in the UHF default list, entry 50 stays True because nothing
        ' clears it.
        For i = 0 To 122
            RadioData.BWTable(i) = True
        Next
        ' VHFmodel is tested first and picks the band; the CAN, MURS and CAN_GMRS flags are only
        ' looked at inside the chosen band.
        If VHFmodel Then
            ' CAN is tested before MURS, so if both are set the CAN list wins and the MURS list is
            ' never loaded.
            If CAN Then
                RadioData.FreqTable(0) = 151.055
                RadioData.FreqTable(1) = 151.115
                ' Only the two entries this branch fills have their flags cleared; entries 2 to
                ' 122 keep True.
                RadioData.BWTable(0) = False
                RadioData.BWTable(1) = False
            ElseIf MURS Then
                RadioData.FreqTable(0) = 154.6
                RadioData.FreqTable(1) = 154.57
                RadioData.FreqTable(2) = 151.82
                RadioData.FreqTable(3) = 151.88
                RadioData.FreqTable(4) = 151.94
                RadioData.FreqTable(5) = 154.6
                RadioData.FreqTable(6) = 154.57
                ' Only entries 0 and 1 are cleared here, so the repeated values at entries 5 and 6
                ' keep a True flag.
                RadioData.BWTable(0) = False
                RadioData.BWTable(1) = False
            Else
                ' The list is in channel order rather than sorted by value, so entry 0 is channel
                ' 1 and entry n is channel n+1.
                RadioData.FreqTable(0) = 151.625 'Ch 1
                RadioData.FreqTable(1) = 151.955
                RadioData.FreqTable(2) = 151.925
                RadioData.FreqTable(3) = 154.54
                RadioData.FreqTable(4) = 154.515
                RadioData.FreqTable(5) = 154.655
                RadioData.FreqTable(6) = 151.685
                RadioData.FreqTable(7) = 151.715
                RadioData.FreqTable(8) = 151.775
                RadioData.FreqTable(9) = 151.805
                RadioData.FreqTable(10) = 151.835
                RadioData.FreqTable(11) = 151.895
                RadioData.FreqTable(12) = 154.49
                RadioData.FreqTable(13) = 151.655
                RadioData.FreqTable(14) = 151.745
                RadioData.FreqTable(15) = 151.865
                RadioData.FreqTable(16) = 151.7
                RadioData.FreqTable(17) = 151.76
                RadioData.FreqTable(18) = 152.7
                RadioData.FreqTable(19) = 152.885
                RadioData.FreqTable(20) = 152.915
                RadioData.FreqTable(21) = 152.945
                ' Some values from here on have four decimal places, while earlier ones have
                ' three. They are stored exactly as written.
                RadioData.FreqTable(22) = 151.5125
                RadioData.FreqTable(23) = 154.5275
                RadioData.FreqTable(24) = 153.005
                RadioData.FreqTable(25) = 158.4
                RadioData.FreqTable(26) = 158.4075
            End If
        Else 'UHF
            ' The UHF branch checks CAN before CAN_GMRS, so CAN wins when both are set. This
            ' mirrors the VHF branch.
            If CAN Then
                RadioData.FreqTable(0) = 458.6625
                RadioData.FreqTable(1) = 469.2625
                RadioData.BWTable(0) = False
                RadioData.BWTable(1) = False
            ElseIf CAN_GMRS Then
                RadioData.FreqTable(0) = 462.5625
                RadioData.FreqTable(1) = 462.5875
                RadioData.FreqTable(2) = 462.6125
                RadioData.FreqTable(3) = 462.6375
                RadioData.FreqTable(4) = 462.6625
                RadioData.FreqTable(5) = 462.6875
                RadioData.FreqTable(6) = 462.7125
                RadioData.FreqTable(7) = 462.55
                RadioData.FreqTable(8) = 462.575
                RadioData.FreqTable(9) = 462.6
                RadioData.FreqTable(10) = 462.625
                RadioData.FreqTable(11) = 462.65
                RadioData.FreqTable(12) = 462.675
                RadioData.FreqTable(13) = 462.7
                RadioData.FreqTable(14) = 462.725

            Else
                RadioData.FreqTable(0) = 469.2625
                RadioData.FreqTable(1) = 462.575
                RadioData.FreqTable(2) = 462.625
                RadioData.FreqTable(3) = 462.675
                RadioData.FreqTable(4) = 464.325
                RadioData.FreqTable(5) = 464.825
                RadioData.FreqTable(6) = 469.5
                RadioData.FreqTable(7) = 469.55
                RadioData.FreqTable(8) = 463.2625
                RadioData.FreqTable(9) = 464.9125
                RadioData.FreqTable(10) = 464.6
                RadioData.FreqTable(11) = 464.7
                RadioData.FreqTable(12) = 462.725
                RadioData.FreqTable(13) = 464.5
                RadioData.FreqTable(14) = 464.55
                RadioData.FreqTable(15) = 467.7625
                RadioData.FreqTable(16) = 467.8125
                RadioData.FreqTable(17) = 467.85
                RadioData.FreqTable(18) = 467.875
                RadioData.FreqTable(19) = 467.9
                RadioData.FreqTable(20) = 467.925
                RadioData.FreqTable(21) = 461.0375
                RadioData.FreqTable(22) = 461.0625
                RadioData.FreqTable(23) = 461.0875
                RadioData.FreqTable(24) = 461.1125
                RadioData.FreqTable(25) = 461.1375
                RadioData.FreqTable(26) = 461.1625
                RadioData.FreqTable(27) = 461.1875
                RadioData.FreqTable(28) = 461.2125
                RadioData.FreqTable(29) = 461.2375
                RadioData.FreqTable(30) = 461.2625
                RadioData.FreqTable(31) = 461.2875
                RadioData.FreqTable(32) = 461.3125
                RadioData.FreqTable(33) = 461.3375
                RadioData.FreqTable(34) = 461.3625
                RadioData.FreqTable(35) = 462.7625
                RadioData.FreqTable(36) = 462.7875
                RadioData.FreqTable(37) = 462.8125
                RadioData.FreqTable(38) = 462.8375
                RadioData.FreqTable(39) = 462.8625
                RadioData.FreqTable(40) = 462.8875
                RadioData.FreqTable(41) = 462.9125
                RadioData.FreqTable(42) = 464.4875
                RadioData.FreqTable(43) = 464.5125
                RadioData.FreqTable(44) = 464.5375
                RadioData.FreqTable(45) = 464.5625
                RadioData.FreqTable(46) = 466.0375
                RadioData.FreqTable(47) = 466.0625
                RadioData.FreqTable(48) = 466.0875
                RadioData.FreqTable(49) = 466.1125
                RadioData.FreqTable(50) = 466.1375
                RadioData.FreqTable(51) = 466.1625
                RadioData.FreqTable(52) = 466.1875
                RadioData.FreqTable(53) = 466.2125
                RadioData.FreqTable(54) = 466.2375
                RadioData.FreqTable(55) = 466.2625
                RadioData.FreqTable(56) = 466.2875
                RadioData.FreqTable(57) = 466.3125
                RadioData.FreqTable(58) = 466.3375
                RadioData.FreqTable(59) = 466.3625
                RadioData.FreqTable(60) = 467.7875
                RadioData.FreqTable(61) = 467.8375
                RadioData.FreqTable(62) = 467.8625
                RadioData.FreqTable(63) = 467.8875
                RadioData.FreqTable(64) = 467.9125
                RadioData.FreqTable(65) = 469.4875
                RadioData.FreqTable(66) = 469.5125
                RadioData.FreqTable(67) = 469.5375
                RadioData.FreqTable(68) = 469.5625
                RadioData.FreqTable(69) = 462.1875
                RadioData.FreqTable(70) = 462.4625
                RadioData.FreqTable(71) = 462.4875
                RadioData.FreqTable(72) = 462.5125
                RadioData.FreqTable(73) = 467.1875
                RadioData.FreqTable(74) = 467.4625
                RadioData.FreqTable(75) = 467.4875
                RadioData.FreqTable(76) = 467.5125
                RadioData.FreqTable(77) = 451.1875
                RadioData.FreqTable(78) = 451.2375
                RadioData.FreqTable(79) = 451.2875
                RadioData.FreqTable(80) = 451.3375
                RadioData.FreqTable(81) = 451.4375
                RadioData.FreqTable(82) = 451.5375
                RadioData.FreqTable(83) = 451.6375
                RadioData.FreqTable(84) = 452.3125
                RadioData.FreqTable(85) = 452.5375
                RadioData.FreqTable(86) = 452.4125
                RadioData.FreqTable(87) = 452.5125
                RadioData.FreqTable(88) = 452.7625
                RadioData.FreqTable(89) = 452.8625
                RadioData.FreqTable(90) = 456.1875
                RadioData.FreqTable(91) = 456.2375
                RadioData.FreqTable(92) = 456.2875
                RadioData.FreqTable(93) = 468.2125
                RadioData.FreqTable(94) = 468.2625
                RadioData.FreqTable(95) = 468.3125
                RadioData.FreqTable(96) = 468.3625
                RadioData.FreqTable(97) = 468.4125
                RadioData.FreqTable(98) = 468.4625
                RadioData.FreqTable(99) = 468.5125
                RadioData.FreqTable(100) = 468.5625
                RadioData.FreqTable(101) = 468.6125
                RadioData.FreqTable(102) = 468.6625
                RadioData.FreqTable(103) = 456.3375
                RadioData.FreqTable(104) = 456.4375
                RadioData.FreqTable(105) = 456.5375
                RadioData.FreqTable(106) = 456.6375
                RadioData.FreqTable(107) = 457.3125
                RadioData.FreqTable(108) = 457.4125
                RadioData.FreqTable(109) = 457.5125
                RadioData.FreqTable(110) = 457.7625
                RadioData.FreqTable(111) = 457.8625
                RadioData.FreqTable(112) = 464.8375
            End If
        End If
    End Sub
    ''' <summary>
    ''' Loads the default data file for the radio picked by SearchResult, then pushes it into the
    ''' form. It returns False only when reading the file fails, and in that case nothing after the
    ''' read runs. It returns True once the form has been reloaded.
    ''' </summary>
    Private Function Init_Channels() As Boolean
        Dim readbuffer As String

        ' The file name is formed from the DefNamePref of the RadioList entry at SearchResult,
        ' with trailing spaces trimmed, followed by "_default.rdf". It is placed in the program's
        ' startup folder, with a backslash added between the folder and the name. For example, a
        ' prefix of "ABC  " gives "<startup folder>\ABC_default.rdf".
        readbuffer = Application.StartupPath & "\" & RTrim(CStr(RadioList(SearchResult).DefNamePref)) & "_default.rdf"
        ' readData is given RadioData and the path. Its Boolean result gates every later step, so
        ' a failed read leaves the form as it was.
        If Not readData(RadioData, readbuffer) Then
            Return False
        End If
        ' This runs only after a successful read. It hands the form's inbuf field to
        ' InBuftoRadioData, so the order of these steps matters.
        InBuftoRadioData(inbuf)
        ' The main form is reloaded last, after RadioData has been updated by the two calls above.
        LoadMainFormData()
        Return True
    End Function

End Class
