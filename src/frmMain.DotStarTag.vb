' Maps a radio frequency to an index string and, for some frequencies, a text label, for use by
' the main form. One long If/ElseIf chain compares the Single frequency against fixed values. The
' first match sets an integer index and may append a label. For a few frequencies, the byte bw or
' the CAN and CAN_GMRS flags choose between two outcomes. The result is the index followed by the
' formatted frequency and any label, and the index and label are also passed back through the two
' optional ByRef strings.
Option Strict On
Option Explicit On
Partial Public Class frmMain
    Inherits Form

    ''' <summary>
    ''' The return value is Format(loc, "00") &amp; "  " &amp; FormatFreq(frequency), followed by a
    ''' label when one applies. dst_Tble gets the same index that prefixes the return value. dst_Tag
    ''' is written only by branches that add a label; otherwise it keeps whatever the caller passed
    ''' in, which is empty when the argument is omitted. Matching is exact Single equality, so a
    ''' value that differs from a literal's Single value even slightly falls through every branch.
    ''' </summary>
    Public Function dot_star_tag(ByVal frequency As Single, ByVal bw As Byte, Optional ByRef dst_Tble As String = "", Optional ByRef dst_Tag As String = "") As String

        ' Dot_star_tag is the function's own return variable (Visual Basic names are
        ' case-insensitive), used here as an accumulator. It starts as two spaces plus the
        ' formatted frequency, and any label is appended after two more spaces.
        Dot_star_tag = "  " & FormatFreq(frequency)
        ' Stays 0 when no branch matches, so an unknown frequency yields "00" as the index and no
        ' label.
        Dim loc As Integer = 0

        ' Labeled branches write the label twice: with one leading space into dst_Tag and with two
        ' leading spaces onto the return text. For example, 151.625 gives dst_Tag " Red Dot",
        ' dst_Tble "03", and a result of "03", two spaces, the formatted frequency, two spaces,
        ' "Red Dot".
        If (frequency = 151.625F) Then
            dst_Tag = " Red Dot"
            Dot_star_tag = Dot_star_tag & "  Red Dot"
            loc = 3
        ElseIf (frequency = 151.82F) Then
            dst_Tag = " MURS"
            Dot_star_tag = Dot_star_tag & "  MURS"
            loc = 19
        ElseIf (frequency = 151.88F) Then
            dst_Tag = " MURS"
            Dot_star_tag = Dot_star_tag & "  MURS"
            loc = 20
        ElseIf (frequency = 151.94F) Then
            dst_Tag = " MURS"
            Dot_star_tag = Dot_star_tag & "  MURS"
            loc = 21
        ElseIf (frequency = 151.955F) Then
            dst_Tag = " Purple Dot"
            Dot_star_tag = Dot_star_tag & "  Purple Dot"
            loc = 4
        ElseIf (frequency = 154.57F) Then
            ' A bw of 0 picks the Blue Dot label and index 2. Any other byte value picks MURS with
            ' index 23, so this frequency's index depends on bw.
            If bw = 0 Then
                dst_Tag = " Blue Dot"
                Dot_star_tag = Dot_star_tag & "  Blue Dot"
                loc = 2
            Else
                dst_Tag = " MURS"
                Dot_star_tag = Dot_star_tag & "  MURS"
                loc = 23
            End If
        ElseIf (frequency = 154.6F) Then
            ' Same bw rule as the branch above: 0 gives Green Dot with index 1, and anything else
            ' gives MURS with index 22.
            If bw = 0 Then
                dst_Tag = " Green Dot"
                Dot_star_tag = Dot_star_tag & "  Green Dot"
                loc = 1
            Else
                dst_Tag = " MURS"
                Dot_star_tag = Dot_star_tag & "  MURS"
                loc = 22
            End If
        ElseIf (frequency = 151.925F) Then
            loc = 5
        ElseIf (frequency = 154.54F) Then
            loc = 6
        ElseIf (frequency = 154.515F) Then
            loc = 7
        ElseIf (frequency = 154.655F) Then
            loc = 8
        ElseIf (frequency = 151.685F) Then
            loc = 9
        ElseIf (frequency = 151.715F) Then
            loc = 10
        ElseIf (frequency = 151.775F) Then
            loc = 11
        ElseIf (frequency = 151.805F) Then
            loc = 12
        ElseIf (frequency = 151.835F) Then
            loc = 13
        ElseIf (frequency = 151.895F) Then
            loc = 14
        ElseIf (frequency = 154.49F) Then
            loc = 15
        ElseIf (frequency = 151.655F) Then
            loc = 16
        ElseIf (frequency = 151.745F) Then
            loc = 17
        ElseIf (frequency = 151.865F) Then
            loc = 18
        ElseIf (frequency = 151.7F) Then
            loc = 24
        ElseIf (frequency = 151.76F) Then
            loc = 25
        ElseIf (frequency = 152.7F) Then
            loc = 26
        ElseIf (frequency = 152.885F) Then
            loc = 27
        ElseIf (frequency = 152.915F) Then
            loc = 28
        ElseIf (frequency = 152.945F) Then
            loc = 29
        ElseIf (frequency = 151.5125F) Then
            loc = 30
        ElseIf (frequency = 154.5275F) Then
            loc = 31
        ElseIf (frequency = 153.005F) Then
            loc = 32
        ElseIf (frequency = 158.4F) Then
            loc = 33
        ElseIf (frequency = 158.4075F) Then
            loc = 34
        ElseIf (frequency = 151.055F) Then
            ' Index values repeat across branches. Index 1 comes from here when CAN is set, and
            ' also from 154.6 with bw 0, 154.1, 458.6625 and 462.5625, so the index alone does not
            ' identify the frequency.
            If CAN Then
                loc = 1
            Else
                loc = 35
            End If
        ElseIf (frequency = 151.115F) Then
            loc = 2
        ElseIf (frequency = 154.1F) Then
            loc = 1
        ElseIf (frequency = 158.94F) Then
            loc = 2
        ElseIf (frequency = 458.6625F) Then
            loc = 1
        ElseIf (frequency = 469.2625F) Then
            ' CAN switches this frequency between index 2 and index 9; neither case adds a label.
            If CAN Then
                loc = 2
            Else
                loc = 9
            End If
        ElseIf (frequency = 462.575F) Then
            ' When CAN_GMRS is set, these three frequencies take the Canada GMRS label and the
            ' even indices 16, 18 and 20. Otherwise they take their own color label and indices
            ' 10, 11 and 12.
            If CAN_GMRS Then
                dst_Tag = " Canada GMRS"
                Dot_star_tag = Dot_star_tag & "  Canada GMRS"
                loc = 16
            Else
                dst_Tag = " White Dot"
                Dot_star_tag = Dot_star_tag & "  White Dot"
                loc = 10
            End If
        ElseIf (frequency = 462.625F) Then
            If CAN_GMRS Then
                dst_Tag = " Canada GMRS"
                Dot_star_tag = Dot_star_tag & "  Canada GMRS"
                loc = 18
            Else
                dst_Tag = " Black Dot"
                Dot_star_tag = Dot_star_tag & "  Black Dot"
                loc = 11
            End If
        ElseIf (frequency = 462.675F) Then
            If CAN_GMRS Then
                dst_Tag = " Canada GMRS"
                Dot_star_tag = Dot_star_tag & "  Canada GMRS"
                loc = 20
            Else
                dst_Tag = " Orange Dot"
                Dot_star_tag = Dot_star_tag & "  Orange Dot"
                loc = 12
            End If
        ElseIf (frequency = 464.325F) Then
            loc = 13
        ElseIf (frequency = 464.825F) Then
            loc = 14
        ElseIf (frequency = 469.5F) Then
            loc = 15
        ElseIf (frequency = 469.55F) Then
            loc = 16
        ElseIf (frequency = 463.2625F) Then
            loc = 17
        ElseIf (frequency = 464.9125F) Then
            loc = 18
        ElseIf (frequency = 464.6F) Then
            loc = 19
        ElseIf (frequency = 464.7F) Then
            loc = 20
        ElseIf (frequency = 462.725F) Then
            ' Without CAN_GMRS this frequency gets index 21 and no label, which is the same index
            ' that 462.7 gets further down along with the Canada GMRS label.
            If CAN_GMRS Then
                dst_Tag = " Canada GMRS"
                Dot_star_tag = Dot_star_tag & "  Canada GMRS"
                loc = 22
            Else
                loc = 21
            End If
        ElseIf (frequency = 464.5F) Then
            ' The Brown Dot and Yellow Dot labels here, and the star labels below, are added
            ' whatever the state of CAN and CAN_GMRS.
            dst_Tag = " Brown Dot"
            Dot_star_tag = Dot_star_tag & "  Brown Dot"
            loc = 22
        ElseIf (frequency = 464.55F) Then
            dst_Tag = " Yellow Dot"
            Dot_star_tag = Dot_star_tag & "  Yellow Dot"
            loc = 23
        ElseIf (frequency = 467.7625F) Then
            ' Single-letter labels follow the same two-write pattern as the color labels: one
            ' leading space in dst_Tag, two in the return text.
            dst_Tag = " J"
            Dot_star_tag = Dot_star_tag & "  J"
            loc = 24
        ElseIf (frequency = 467.8125F) Then
            dst_Tag = " K"
            Dot_star_tag = Dot_star_tag & "  K"
            loc = 25
        ElseIf (frequency = 467.85F) Then
            dst_Tag = " Silver Star"
            Dot_star_tag = Dot_star_tag & "  Silver Star"
            loc = 26
        ElseIf (frequency = 467.875F) Then
            dst_Tag = " Gold Star"
            Dot_star_tag = Dot_star_tag & "  Gold Star"
            loc = 27
        ElseIf (frequency = 467.9F) Then
            dst_Tag = " Red Star"
            Dot_star_tag = Dot_star_tag & "  Red Star"
            loc = 28
        ElseIf (frequency = 467.925F) Then
            dst_Tag = " Blue Star"
            Dot_star_tag = Dot_star_tag & "  Blue Star"
            loc = 29
        ElseIf (frequency = 461.0375F) Then
            loc = 30
        ElseIf (frequency = 461.0625F) Then
            loc = 31
        ElseIf (frequency = 461.0875F) Then
            loc = 32
        ElseIf (frequency = 461.1125F) Then
            loc = 33
        ElseIf (frequency = 461.1375F) Then
            loc = 34
        ElseIf (frequency = 461.1625F) Then
            loc = 35
        ElseIf (frequency = 461.1875F) Then
            loc = 36
        ElseIf (frequency = 461.2125F) Then
            loc = 37
        ElseIf (frequency = 461.2375F) Then
            loc = 38
        ElseIf (frequency = 461.2625F) Then
            loc = 39
        ElseIf (frequency = 461.2875F) Then
            loc = 40
        ElseIf (frequency = 461.3125F) Then
            loc = 41
        ElseIf (frequency = 461.3375F) Then
            loc = 42
        ElseIf (frequency = 461.3625F) Then
            loc = 43
        ElseIf (frequency = 462.7625F) Then
            loc = 44
        ElseIf (frequency = 462.7875F) Then
            loc = 45
        ElseIf (frequency = 462.8125F) Then
            loc = 46
        ElseIf (frequency = 462.8375F) Then
            loc = 47
        ElseIf (frequency = 462.8625F) Then
            loc = 48
        ElseIf (frequency = 462.8875F) Then
            loc = 49
        ElseIf (frequency = 462.9125F) Then
            loc = 50
        ElseIf (frequency = 464.4875F) Then
            loc = 51
        ElseIf (frequency = 464.5125F) Then
            loc = 52
        ElseIf (frequency = 464.5375F) Then
            loc = 53
        ElseIf (frequency = 464.5625F) Then
            loc = 54
        ElseIf (frequency = 466.0375F) Then
            loc = 55
        ElseIf (frequency = 466.0625F) Then
            loc = 56
        ElseIf (frequency = 466.0875F) Then
            loc = 57
        ElseIf (frequency = 466.1125F) Then
            loc = 58
        ElseIf (frequency = 466.1375F) Then
            loc = 59
        ElseIf (frequency = 466.1625F) Then
            loc = 60
        ElseIf (frequency = 466.1875F) Then
            loc = 61
        ElseIf (frequency = 466.2125F) Then
            loc = 62
        ElseIf (frequency = 466.2375F) Then
            loc = 63
        ElseIf (frequency = 466.2625F) Then
            loc = 64
        ElseIf (frequency = 466.2875F) Then
            loc = 65
        ElseIf (frequency = 466.3125F) Then
            loc = 66
        ElseIf (frequency = 466.3375F) Then
            loc = 67
        ElseIf (frequency = 466.3625F) Then
            loc = 68
        ElseIf (frequency = 467.7875F) Then
            loc = 69
        ElseIf (frequency = 467.8375F) Then
            loc = 70
        ElseIf (frequency = 467.8625F) Then
            loc = 71
        ElseIf (frequency = 467.8875F) Then
            loc = 72
        ElseIf (frequency = 467.9125F) Then
            loc = 73
        ElseIf (frequency = 469.4875F) Then
            loc = 74
        ElseIf (frequency = 469.5125F) Then
            loc = 75
        ElseIf (frequency = 469.5375F) Then
            loc = 76
        ElseIf (frequency = 469.5625F) Then
            loc = 77
        ElseIf (frequency = 462.1875F) Then
            loc = 78
        ElseIf (frequency = 462.4625F) Then
            loc = 79
        ElseIf (frequency = 462.4875F) Then
            loc = 80
        ElseIf (frequency = 462.5125F) Then
            loc = 81
        ElseIf (frequency = 467.1875F) Then
            loc = 82
        ElseIf (frequency = 467.4625F) Then
            loc = 83
        ElseIf (frequency = 467.4875F) Then
            loc = 84
        ElseIf (frequency = 467.5125F) Then
            loc = 85
        ElseIf (frequency = 451.1875F) Then
            loc = 86
        ElseIf (frequency = 451.2375F) Then
            loc = 87
        ElseIf (frequency = 451.2875F) Then
            loc = 88
        ElseIf (frequency = 451.3375F) Then
            loc = 89
        ElseIf (frequency = 451.4375F) Then
            loc = 90
        ElseIf (frequency = 451.5375F) Then
            loc = 91
        ElseIf (frequency = 451.6375F) Then
            loc = 92
        ElseIf (frequency = 452.3125F) Then
            loc = 93
        ElseIf (frequency = 452.5375F) Then
            loc = 94
        ElseIf (frequency = 452.4125F) Then
            loc = 95
        ElseIf (frequency = 452.5125F) Then
            loc = 96
        ElseIf (frequency = 452.7625F) Then
            loc = 97
        ElseIf (frequency = 452.8625F) Then
            loc = 98
        ElseIf (frequency = 456.1875F) Then
            loc = 99
        ElseIf (frequency = 456.2375F) Then
            loc = 100
        ElseIf (frequency = 456.2875F) Then
            loc = 101
        ElseIf (frequency = 468.2125F) Then
            loc = 102
        ElseIf (frequency = 468.2625F) Then
            loc = 103
        ElseIf (frequency = 468.3125F) Then
            loc = 104
        ElseIf (frequency = 468.3625F) Then
            loc = 105
        ElseIf (frequency = 468.4125F) Then
            loc = 106
        ElseIf (frequency = 468.4625F) Then
            loc = 107
        ElseIf (frequency = 468.5125F) Then
            loc = 108
        ElseIf (frequency = 468.5625F) Then
            loc = 109
        ElseIf (frequency = 468.6125F) Then
            loc = 110
        ElseIf (frequency = 468.6625F) Then
            loc = 111
        ElseIf (frequency = 456.3375F) Then
            loc = 112
        ElseIf (frequency = 456.4375F) Then
            loc = 113
        ElseIf (frequency = 456.5375F) Then
            loc = 114
        ElseIf (frequency = 456.6375F) Then
            loc = 115
        ElseIf (frequency = 457.3125F) Then
            loc = 116
        ElseIf (frequency = 457.4125F) Then
            loc = 117
        ElseIf (frequency = 457.5125F) Then
            loc = 118
        ElseIf (frequency = 457.7625F) Then
            loc = 119
        ElseIf (frequency = 457.8625F) Then
            loc = 120
        ElseIf (frequency = 464.8375F) Then
            ' This branch yields index 122. Format does not truncate to two digits, so the prefix
            ' here is three characters, "122".
            loc = 122
        ElseIf (frequency = 462.5625F) Then
            ' These Canada GMRS frequencies carry the label regardless of CAN_GMRS. Their indices
            ' are written with leading zeros (01 to 05) in source, which Visual Basic reads as
            ' plain integers, so Format still produces "01" through "07".
            dst_Tag = " Canada GMRS"
            Dot_star_tag = Dot_star_tag & "  Canada GMRS"
            loc = 01
        ElseIf (frequency = 462.5875F) Then
            dst_Tag = " Canada GMRS"
            Dot_star_tag = Dot_star_tag & "  Canada GMRS"
            loc = 02
        ElseIf (frequency = 462.6125F) Then
            dst_Tag = " Canada GMRS"
            Dot_star_tag = Dot_star_tag & "  Canada GMRS"
            loc = 03
        ElseIf (frequency = 462.6375F) Then
            dst_Tag = " Canada GMRS"
            Dot_star_tag = Dot_star_tag & "  Canada GMRS"
            loc = 04
        ElseIf (frequency = 462.6625F) Then
            dst_Tag = " Canada GMRS"
            Dot_star_tag = Dot_star_tag & "  Canada GMRS"
            loc = 05
        ElseIf (frequency = 462.6875F) Then
            dst_Tag = " Canada GMRS"
            Dot_star_tag = Dot_star_tag & "  Canada GMRS"
            loc = 6
        ElseIf (frequency = 462.7125F) Then
            dst_Tag = " Canada GMRS"
            Dot_star_tag = Dot_star_tag & "  Canada GMRS"
            loc = 7
        ElseIf (frequency = 462.55F) Then
            ' These 0.05-step frequencies take the odd indices 15, 17, 19 and 21. They interleave
            ' with the even indices 16, 18, 20 and 22 that the CAN_GMRS branches above give to the
            ' 0.025-offset neighbors. For example, 462.55 gives 15, 462.575 gives 16 and 462.6
            ' gives 17.
            dst_Tag = " Canada GMRS"
            Dot_star_tag = Dot_star_tag & "  Canada GMRS"
            loc = 15
        ElseIf (frequency = 462.6F) Then
            dst_Tag = " Canada GMRS"
            Dot_star_tag = Dot_star_tag & "  Canada GMRS"
            loc = 17
        ElseIf (frequency = 462.65F) Then
            dst_Tag = " Canada GMRS"
            Dot_star_tag = Dot_star_tag & "  Canada GMRS"
            loc = 19
        ElseIf (frequency = 462.7F) Then
            dst_Tag = " Canada GMRS"
            Dot_star_tag = Dot_star_tag & "  Canada GMRS"
            loc = 21
        End If

        ' Runs on every call that reaches the end, matched or not. "00" pads to at least two
        ' digits: 3 becomes "03", 0 becomes "00", and 122 stays "122".
        dst_Tble = Format(loc, "00")
        ' The index is formatted again rather than reusing dst_Tble; both produce the same string.
        ' The index is joined directly to Dot_star_tag, whose own two leading spaces separate it
        ' from the frequency, so the caller can rely on that fixed spacing.
        Return Format(loc, "00") & Dot_star_tag

    End Function

End Class
