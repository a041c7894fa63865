' Turns a firmware file into a flash image and streams it to a radio over the main form's serial
' port. For S-record files, Process_srec fills the byte array Srec_image. Replace_CRC32 then
' patches four bytes near its end so the image's CRC-32 comes out to u32wantedcrc, ProcessFlash
' dumps a text copy, and Flash_it sends 1024-byte sectors as hex-text frames, each sealed with a
' CRC-32 built through clk and the shared register r. For HEX files, the UpgradeDsPIC33F routines
' fill a global array of three bytes per word, and WriteFlash or WriteFlashDMR send binary pages
' whose additive sum the radio echoes back. The module fields carry state between these steps, so
' LastRecord, Srec_image, buffer and r must be set by an earlier step before a later one reads
' them.
Imports System.IO

Module Flashing_Firmware
    ''' <summary>
    ''' sData is cleared before each sector in Flash_it. buffer holds the whole content of the last
    ''' file read by funcGetfile, one character per byte; Replace_CRC32 patches it in place and
    ''' GetBufferCrc32 checksums it.
    ''' </summary>
    Public sData, buffer As String
    ''' <summary>
    ''' Result of the table-driven CRC-32 routines, kept as a Double like the lookup table below.
    ''' </summary>
    Public crc32Result As Double
    ''' <summary>
    ''' Declared with upper bound 256, so it has 257 slots; CRC32Initialize re-dimensions it and
    ''' fills indexes 0 to 255.
    ''' </summary>
    Public crc32Table(256) As Double
    ''' <summary>
    ''' address holds the sector start most recently handled by Flash_it or the erase helpers.
    ''' SerialPort1_Write_Length counts the characters still to send in the serial write routines.
    ''' </summary>
    Public address, SerialPort1_Write_Length As Integer
    ''' <summary>
    ''' Highest Srec_image index written by Process_srec; it bounds the CRC patch, the text dump and
    ''' the sector loop in Flash_it.
    ''' </summary>
    Public LastRecord As Integer
    ''' <summary>
    ''' When True, the serial write routines also print each 16-character chunk to file number 3,
    ''' which Flash_it keeps open only until its first written sector.
    ''' </summary>
    Public print_debug As Boolean
    ''' <summary>
    ''' Shared 32-bit CRC register for crcupdate, crcupdate_array, clk and clkrev; callers set it to
    ''' &amp;HFFFFFFFF first and invert it afterward.
    ''' </summary>
    Public r As UInt32
    ''' <summary>
    ''' First image index that is dumped, CRC-patched and flashed; bytes below it can be loaded into
    ''' the image but are never sent.
    ''' </summary>
    Public Start_of_App As Integer = 32768
    ''' <summary>
    ''' Process_srec sets OutFilename from the firmware name; Flash_it and UpgradeDsPIC33F_old
    ''' overwrite Filename with their own paths.
    ''' </summary>
    Public OutFilename, Filename As String
    ''' <summary>
    ''' Upper bound 131072 gives 131073 bytes; Process_srec stops on any record byte addressed above
    ''' this bound.
    ''' </summary>
    Public Srec_image(131072) As Byte
    ''' <summary>
    ''' Eight hex digits that Replace_CRC32 both stores in the image and forces the image's CRC-32
    ''' to equal.
    ''' </summary>
    Public u32wantedcrc As String = "00000001"
    ''' <summary>
    ''' The reflected CRC-32 constant shifted left one bit with the low bit set. clk xors it before
    ''' its right shift, which equals an xor with &amp;HEDB88320 after the shift; clkrev uses it to
    ''' undo one such step.
    ''' </summary>
    Public gf As UInt32 = &HDB710641UI  '' CRC32 Reverse polynomial
    ''' <summary>
    ''' Set by UpgradeDsPIC33F when any HEX word address is below 2048; WriteFlashDMR then sends
    ''' page 0 once more after all other pages.
    ''' </summary>
    Public WriteDMRFirstPage As Boolean
    ''' <summary>
    ''' Lowest HEX word address seen; it starts at 393215 so the first stored row replaces it, and
    ''' WriteFlashDMR picks its first page from it.
    ''' </summary>
    Public FirstAddress As Integer

    ''' <summary>
    ''' Reads an S-record file into Srec_image and, only if every record parses and checks, runs the
    ''' CRC patch, the text dump and the sector upload. The result is Flash_it's result; any parse
    ''' failure jumps to ExitLoop and leaves the default False.
    ''' </summary>
    Function Process_srec(ByRef fwName As String) As Boolean

        Dim OpenFileDialog1 As New OpenFileDialog
        Dim Address As Integer
        Dim SrecStart As Integer
        Dim strBuffer As String
        Dim Chk As Integer
        Dim stBuf As String
        Dim value As Integer
        Dim LineCount As Integer
        Dim sr As System.IO.StreamReader
        Dim tBuf As String
        Dim CByteCount As Integer
        Dim ActiveSRecord As Byte
        Dim i, j, K As Integer

        UpdateStatusBarText("Updating firmware", "Programming firmware...")

        ' Every byte starts as 255, so unused addresses match erased flash; Flash_it relies on
        ' this to send an erase instead of a write for a sector that is all 255.
        For i = 0 To 131071
            Srec_image(i) = 255          '' Set array to 255 ie erased state
        Next i

        LastRecord = 0
        ActiveSRecord = 0
        j = 0
        ' Keeps the text before the last dot, e.g. "fw.s19" gives "fw".
        OutFilename = Left(fwName, (InStrRev(fwName, ".") - 1))
        sr = My.Computer.FileSystem.OpenTextFileReader(fwName)
        ' Two lines are read and discarded; UpgradeFirmware_KL27 and UpgradeFirmware_KL25 check
        ' the first of them as a header, so records are taken from the third line on.
        tBuf = sr.ReadLine
        tBuf = sr.ReadLine
        LineCount = 1
        Do While sr.EndOfStream = False
            tBuf = sr.ReadLine
            If LastRecord < 1048572 Then
                LineCount = LineCount + 1
                ' S2 records carry a 24-bit address: characters 3-4 hold the byte count, 5-10 the
                ' address, data pairs start at 11, and the checksum pair follows the data.
                If Mid(tBuf, 1, 2) = "S2" Then
                    ' The count includes three address bytes and one checksum byte, so subtracting
                    ' 4 leaves the data length; a count of 06 gives 2 data bytes.
                    CByteCount = hex2num(Mid(tBuf, 3, 2)) - 4   '' Eliminate the 4 byte address
                    Address = hex2num(UCase(Mid(tBuf, 5, 6)))
                    SrecStart = Address
                    ' The running sum starts with the count byte and the three address bytes; each
                    ' data byte is added in the loop.
                    Chk = hex2num(Mid(tBuf, 3, 2)) + hex2num(Mid(tBuf, 5, 2)) + hex2num(Mid(tBuf, 7, 2)) + hex2num(Mid(tBuf, 9, 2))
                    j = 0
                    For K = 0 To CByteCount - 1
                        stBuf = Mid(tBuf, 11 + j, 2)
                        value = hex2num(stBuf)
                        Chk = Chk + value
                        ' An address outside the image array closes the file and returns False
                        ' through ExitLoop without flashing anything.
                        If Address < 0 Or Address > UBound(Srec_image) Then
                            sr.Close()
                            MsgBox("Address out of range at line =" & Str(LineCount) & ". Address =0x" & Hex(Address))
                            GoTo ExitLoop
                        End If
                        Srec_image(Address) = hex2num(UCase(Mid(tBuf, 11 + j, 2)))
                        ' LastRecord tracks the highest address written rather than the last one
                        ' in file order, so records may arrive in any order.
                        If Address > LastRecord Then LastRecord = Address
                        Address = Address + 1
                        j = j + 2
                    Next K
                    '' Check checksum
                    stBuf = Mid(tBuf, 11 + j, 2)
                    value = hex2num(stBuf)
                    ' For a valid record, count, address, data and checksum bytes sum to 255 mod
                    ' 256, so adding 1 and masking gives 0. Example: count 06, address 00 80 00
                    ' and data 01 02 sum to &H89, the checksum is &H76, and &H89 + &H76 + 1 =
                    ' &H100, which masks to 0.
                    Chk = (Chk + value + 1) And 255
                    If Chk <> 0 Then
                        sr.Close()
                        MsgBox("Failed Checksum at line =" & Str(LineCount) & ". Address =0x" & Hex(SrecStart))
                        GoTo ExitLoop
                    End If
                ElseIf Mid(tBuf, 1, 2) = "S3" Then
                    CByteCount = hex2num(Mid(tBuf, 3, 2)) - 5   '' Eliminate the 5 byte address
                    Address = hex2num(UCase(Mid(tBuf, 5, 8)))
                    ' Records addressed above &H1FF00000 are skipped without reading their data or
                    ' checking their checksum.
                    If Address > &H1FF00000 Then
                    Else
                        Chk = hex2num(Mid(tBuf, 3, 2)) + hex2num(Mid(tBuf, 5, 2)) + hex2num(Mid(tBuf, 7, 2)) + hex2num(Mid(tBuf, 9, 2)) + hex2num(Mid(tBuf, 11, 2))
                        SrecStart = Address
                        j = 0
                        For K = 0 To CByteCount - 1
                            stBuf = Mid(tBuf, 13 + j, 2)
                            value = hex2num(stBuf)
                            Chk = Chk + value
                            If Address < 0 Or Address > UBound(Srec_image) Then
                                sr.Close()
                                MsgBox("Address out of range at line =" & Str(LineCount) & ". Address =0x" & Hex(Address))
                                GoTo ExitLoop
                            End If
                            Srec_image(Address) = hex2num(UCase(Mid(tBuf, 13 + j, 2)))
                            If Address > LastRecord Then LastRecord = Address
                            Address = Address + 1
                            j = j + 2
                        Next K
                        '' Check checksum
                        stBuf = Mid(tBuf, 13 + j, 2)
                        value = hex2num(stBuf)
                        Chk = (Chk + value + 1) And 255
                        If Chk <> 0 Then
                            sr.Close()
                            MsgBox("Failed Checksum at line =" & Str(LineCount) & ". Address =0x" & Hex(SrecStart))
                            GoTo ExitLoop
                        End If
                    End If
                End If
            End If
        Loop
        ' Order matters: the CRC patch changes Srec_image, and the dump and the upload then read
        ' the patched array.
        sr.Close()
        Replace_CRC32()
        ProcessFlash()
        Process_srec = Flash_it()
ExitLoop:
    End Function

    ''' <summary>
    ''' Works on the bytes from Start_of_App to LastRecord and needs at least 16 of them, because it
    ''' writes into the twelve bytes ending four before LastRecord.
    ''' </summary>
    Sub Replace_CRC32()
        '' Calculates the CRC32 of the file 
        '' If the CRC32 doesn't match then puts in the necessary 4 bytes at the end of the file

        Dim Crc32FileName, Newcrc32FileName As String
        Dim i, t, j, k, l As Int64
        Dim Alf, Alfa As String
        Dim All As Long
        Dim m As Integer
        ' The scratch files live in AppPath. They are deleted first because a binary-mode FileOpen
        ' on an existing file does not shorten it, and a longer old file would leave stale bytes
        ' after the new data.
        Crc32FileName = AppPath & "\crc32.bin"
        CRC32Initialize()
        ' Computes a table CRC over Srec_image from index 0 into crc32Result; GetBufferCrc32
        ' overwrites that value at the end of this routine.
        CalcSrec_imageCrc32()

        Try
            Kill(Crc32FileName)   '' Delete any file with the same name before writing to it again
        Catch ex As Exception

        End Try
        FileOpen(3, Crc32FileName, OpenMode.Binary)

        For i = Start_of_App To LastRecord 'Put file in crc32.bin , wont contain the CRC32 at the end yet.
            FilePut(3, Srec_image(i))
        Next
        FileClose(3)
        '' Go get the file just written
        funcGetfile(Crc32FileName)
        ' After the read-back, buffer position p holds Srec_image(Start_of_App + p - 1), and i is
        ' the slice length.
        i = Len(buffer)
        ' l is the first of four patch positions; positions l to l+3 are patched and the four
        ' bytes after them are left as they are. Example: with LastRecord 40000, i = 7233 and l =
        ' 7226, so the patch lands on Srec_image 39993 to 39996.
        l = i - 7        ''' The last byte of application firmware

        ' Left-pads u32wantedcrc to eight hex digits; its bytes are written most significant first
        ' into the four positions just before the patch.
        Dim wantedcrc As String = Right("00000000" & u32wantedcrc, 8)
        Mid(buffer, l - 4, 1) = Chr(CInt(hex2decimal(Mid(wantedcrc, 1, 2))))
        Mid(buffer, l - 3, 1) = Chr(CInt(hex2decimal(Mid(wantedcrc, 3, 2))))
        Mid(buffer, l - 2, 1) = Chr(CInt(hex2decimal(Mid(wantedcrc, 5, 2))))
        Mid(buffer, l - 1, 1) = Chr(CInt(hex2decimal(Mid(wantedcrc, 7, 2))))

        ' The same bytes go into Srec_image at the matching indexes so the flashed image carries
        ' them.
        Srec_image(LastRecord - 4 - 7) = CByte(hex2decimal(Mid(wantedcrc, 1, 2)))  'Replace also the CRC32 at Srec_image array.
        Srec_image(LastRecord - 3 - 7) = CByte(hex2decimal(Mid(wantedcrc, 3, 2)))
        Srec_image(LastRecord - 2 - 7) = CByte(hex2decimal(Mid(wantedcrc, 5, 2)))
        Srec_image(LastRecord - 1 - 7) = CByte(hex2decimal(Mid(wantedcrc, 7, 2)))

        ''  Make sure we insert the correct address at the end of the string for CRC calculation
        wantedcrc = Right("00000000" & Hex(Start_of_App), 8)
        ' Start_of_App fills the four bytes before the wanted CRC, again most significant first;
        ' 32768 gives 00 00 80 00.
        Mid(buffer, l - 8, 1) = Chr(CInt(hex2decimal(Mid(wantedcrc, 1, 2))))
        Mid(buffer, l - 7, 1) = Chr(CInt(hex2decimal(Mid(wantedcrc, 3, 2))))
        Mid(buffer, l - 6, 1) = Chr(CInt(hex2decimal(Mid(wantedcrc, 5, 2))))
        Mid(buffer, l - 5, 1) = Chr(CInt(hex2decimal(Mid(wantedcrc, 7, 2))))

        Srec_image(LastRecord - 8 - 7) = CByte(hex2decimal(Mid(wantedcrc, 1, 2)))  'Replace also the Start_of_App at Srec_image array.
        Srec_image(LastRecord - 7 - 7) = CByte(hex2decimal(Mid(wantedcrc, 3, 2)))
        Srec_image(LastRecord - 6 - 7) = CByte(hex2decimal(Mid(wantedcrc, 5, 2)))
        Srec_image(LastRecord - 5 - 7) = CByte(hex2decimal(Mid(wantedcrc, 7, 2)))

        ' Bitwise CRC-32 over the whole buffer, including the four patch bytes as they stand.
        r = &HFFFFFFFFUI  ''CRC32
        crcupdate(buffer, i)

        r = Not r '' invert the CRC32

        ' After inversion r is the buffer's current CRC-32; xoring in the wanted value leaves the
        ' bit difference that the patch must cancel.
        r = r Xor hex2decimal(Right("00000000" & u32wantedcrc, 8))

        ' i - (l - 1) is 8, so 64 reverse steps carry the difference back over the four patch
        ' bytes and the four bytes after them. Because the CRC is linear, xoring this result into
        ' the patch bytes changes the final CRC by exactly that difference.
        For k = 1 To ((i - (l - 1)) * 8)
            clkrev()                                                '' this code is the upside down version of clk above
        Next

        wantedcrc = Right("00000000" & Hex(r), 8)
        ' The hex text is read from its last pair first, so the least significant byte lands at
        ' position l, matching the low-bit-first order in which crcupdate feeds bytes.
        j = CInt("&h" & Mid(wantedcrc, 7, 2)) Xor Asc(Mid(buffer, l + 0, 1))
        t = CInt("&h" & Mid(wantedcrc, 5, 2)) Xor Asc(Mid(buffer, l + 1, 1))
        i = CInt("&h" & Mid(wantedcrc, 3, 2)) Xor Asc(Mid(buffer, l + 2, 1))
        k = CInt("&h" & Mid(wantedcrc, 1, 2)) Xor Asc(Mid(buffer, l + 3, 1))

        Mid(buffer, l + 0, 1) = Chr(j)      ''CRC32
        Mid(buffer, l + 1, 1) = Chr(t)
        Mid(buffer, l + 2, 1) = Chr(i)
        Mid(buffer, l + 3, 1) = Chr(k)

        wantedcrc = Right("00 " & Hex(k), 2) & Right("00 " & Hex(i), 2) & Right("00 " & Hex(t), 2) & Right("00 " & Hex(j), 2)
        ' Mirrors the patched bytes into Srec_image at LastRecord-7 to LastRecord-4.
        Srec_image(LastRecord + 0 - 7) = CByte(j)  '' add the CRC32 to the end of the file
        Srec_image(LastRecord + 1 - 7) = CByte(t)
        Srec_image(LastRecord + 2 - 7) = CByte(i)
        Srec_image(LastRecord + 3 - 7) = CByte(k)

        ' The patched buffer is written out and read back, and its CRC-32 is recomputed by the
        ' table method into crc32Result and All, for comparison with u32wantedcrc.
        Newcrc32FileName = AppPath & "\Newcrc32.bin"
        Try
            Kill(Newcrc32FileName)
        Catch ex As Exception
        End Try
        FileOpen(3, Newcrc32FileName, OpenMode.Binary)
        FilePut(3, buffer, , False)
        FileClose(3)
        funcGetfile(Newcrc32FileName)
        CRC32Initialize()
        GetBufferCrc32()

        All = crc32Result

    End Sub

    ''' <summary>
    ''' Builds the 256-entry lookup table for the reflected CRC-32 polynomial &amp;HEDB88320: each
    ''' entry is its index shifted right eight times, with the polynomial xored in after each shift
    ''' that drops a 1 bit.
    ''' </summary>
    Sub CRC32Initialize()
        Dim dwPolynomial As Long
        Dim i, iTable As Integer
        Dim dwCrc As Long

        dwPolynomial = &HEDB88320

        ReDim crc32Table(256)

        For iTable = 0 To 255
            dwCrc = iTable
            For i = 8 To 1 Step -1
                If (dwCrc And 1) Then
                    ' Clearing the low bit before the integer divide and clearing bit 31 afterward
                    ' makes the divide a plain logical shift right by one.
                    dwCrc = ((dwCrc And &HFFFFFFFE) \ 2) And &H7FFFFFFF
                    dwCrc = dwCrc Xor dwPolynomial
                Else
                    dwCrc = ((dwCrc And &HFFFFFFFE) \ 2) And &H7FFFFFFF
                End If
            Next i
            crc32Table(iTable) = dwCrc
        Next iTable
    End Sub

    ''' <summary>
    ''' Table-driven CRC-32 of Srec_image from index 0 to LastRecord. Each byte is xored into the
    ''' low 8 bits of the register to pick a table entry, the register shifts right 8 bits, and the
    ''' entry is xored in. CRC32Initialize must have run first.
    ''' </summary>
    Sub CalcSrec_imageCrc32()
        Dim bData As Long             ' IN upper 24 bit masked shift right 8
        Dim l As Long
        Dim iLookup As Long           ' IN lookup table index

        crc32Result = &HFFFFFFFF
        For l = 0 To LastRecord
            bData = Srec_image(l)
            iLookup = ((crc32Result And &HFF)) Xor bData
            crc32Result = ((crc32Result And &HFFFFFF00) \ 256) And &HFFFFFF
            crc32Result = crc32Result Xor crc32Table(iLookup)
        Next

        crc32Result = Not crc32Result
    End Sub

    ''' <summary>
    ''' Opens a free file number in binary mode, sizes buffer to the file length and reads the file
    ''' whole; it returns False instead of raising if the open or the read fails.
    ''' </summary>
    Function funcGetfile(ByVal sFile As String) As Boolean
        Dim MyFile As Short
        MyFile = FreeFile()
        Try
            FileOpen(MyFile, sFile, OpenMode.Binary)
            buffer = New String(" ", CInt(LOF(MyFile)))
            FileGet(MyFile, buffer)
            FileClose(MyFile)
            funcGetfile = True
        Catch ex As Exception
            funcGetfile = False
        End Try
    End Function

    ''' <summary>
    ''' Accepts upper-case hex digits only; any other character, lower case included, returns -9999.
    ''' Example "1F": 0*16+1 = 1, then 1*16+15 = 31. An empty string returns 0.
    ''' </summary>
    Function hex2decimal(ByRef hex As String) As Double
        Dim hexIndex, hexVal, hexLen As Integer
        hexVal = 0
        hexLen = Len(hex)
        For hexIndex = 1 To hexLen
            Dim tmpVal As Integer = InStr("0123456789ABCDEF", Mid(hex, hexIndex, 1))
            If 0 <> tmpVal Then
                hexVal = hexVal * 16 + (tmpVal - 1)
            Else                                            '' qualify input
                hexVal = -9999
                GoTo errorexit
            End If
        Next
errorexit:
        hex2decimal = hexVal
    End Function

    ''' <summary>
    ''' Bitwise CRC-32 over the first len characters of pbuf using the shared register r; each
    ''' character's eight bits go through clk low bit first. len is ByVal, so the caller's count is
    ''' untouched.
    ''' </summary>
    Sub crcupdate(ByVal pbuf As String, ByVal len As Integer)
        Dim i, t As Integer
        i = 1
        Do While len <> 0
            len = len - 1
            t = Asc(Mid(pbuf, i, 1))
            i = i + 1
            For k As Integer = 0 To 7
                clk(t And 1)               '' shift out the bottom bit of t and xor with bottom bit of crc
                t = ((t And &HFFFFFFFEL) \ 2) And &H7FFFFFFF
                '' then if the xor result from above was 1, then xor crc with the polynomial constant
                '' we multiply the polynomial by 1 by going clk( t & 1 )
            Next
        Loop
    End Sub

    ''' <summary>
    ''' One step of the reflected CRC with input bit i: when the low bit after the xor is 1, the
    ''' register shifts right and takes in the polynomial, otherwise it only shifts.
    ''' </summary>
    Sub clk(ByVal i As UInt32)
        r = r Xor i                            '' crc^=i;
        If (&H1 And r) Then                    '' if (crc & 0x00000001L)
            r = r Xor gf                       '' crc=(crc >> 1) ^ POLY;
            ' The shift is done by masking bit 0 and dividing by 2. Forcing bit 31 on afterward
            ' gives the same result as shifting first and then xoring &HEDB88320.
            r = ((r And &HFFFFFFFEL) \ 2) And &H7FFFFFFF
            r = r Or &H80000000UI
        Else
            r = ((r And &HFFFFFFFEL) \ 2) And &H7FFFFFFF  '' crc=crc >> 1;
        End If
    End Sub

    ''' <summary>
    ''' Inverse of clk with a zero input bit. A set top bit shows that the forward step took in the
    ''' polynomial, so the bit is cleared, the register shifted left and gf xored in, which also
    ''' restores the low bit of 1.
    ''' </summary>
    Sub clkrev()                                                 '' multiply the crc by 2
        If (r And &H80000000UI) = &H80000000UI Then             ''if last bit was 1 then flip over
            r = r And &H7FFFFFFFL
            r = r * 2
            r = r Xor gf                                        ''then xor the result with the polynomial
        Else
            r = r * 2
        End If
    End Sub

    ''' <summary>
    ''' Same table method as CalcSrec_imageCrc32, but over the characters of buffer, positions 1 to
    ''' Len(buffer).
    ''' </summary>
    Sub GetBufferCrc32()
        Dim bData As Long             ' IN upper 24 bit masked shift right 8
        Dim l As Long
        Dim iLookup As Long           ' IN lookup table index

        crc32Result = &HFFFFFFFF
        For l = 1 To Len(buffer)
            bData = Asc(Mid(buffer, l, 1))
            iLookup = ((crc32Result And &HFF)) Xor bData
            crc32Result = ((crc32Result And &HFFFFFF00) \ 256) And &HFFFFFF
            crc32Result = crc32Result Xor crc32Table(iLookup)
        Next l

        crc32Result = Not crc32Result
    End Sub

    ''' <summary>
    ''' Writes Srec_image.txt in AppPath as a hex dump from Start_of_App to LastRecord. If the file
    ''' cannot be opened it shows a message and returns, and Process_srec still goes on to flash.
    ''' </summary>
    Sub ProcessFlash()

        Dim i, Start, FN As Integer
        Dim Filename As String
        Filename = AppPath & "\Srec_image.txt"

        Try
            Kill(Filename)
        Catch ex As Exception

        End Try

        Try
            FileOpen(1, Filename, OpenMode.Output)
        Catch ex As Exception
            MsgBox("Can not access " & Filename & " " & ex.Message)
            FileClose(1)
            Exit Sub
        End Try
        '16 bytes per print
        i = 0
        ' Line layout: a five-digit hex address, a space, then 16 byte pairs with a space after
        ' every fourth; with Start_of_App 32768 the first line begins "08000 ".
        For Start = Start_of_App To LastRecord
            If i = 0 Then
                Print(1, Right("00000" & Hex(Start), 5) & " ")
            End If
            Print(1, Right("00" & Hex(Srec_image(Start)), 2))
            If ((i + 1) Mod 4 = 0) Then

                Print(1, " ")
            End If
            If i = 15 Then
                Print(1, vbCrLf)
                i = 0
            Else
                i = i + 1
            End If
        Next Start
        FileClose(1)
    End Sub

    ''' <summary>
    ''' Same as crcupdate but over a Byte array from index 0; Flash_it and the erase helpers run it
    ''' over the character codes of the frame text they send.
    ''' </summary>
    Sub crcupdate_array(ByVal pbuf() As Byte, ByVal len As Integer)
        Dim i, t As Integer
        i = 0
        Do While len <> 0
            len = len - 1
            t = pbuf(i)
            i = i + 1
            For k As Integer = 0 To 7
                clk(t And 1)               '' shift out the bottom bit of t and xor with bottom bit of crc
                t = ((t And &HFFFFFFFEL) \ 2) And &H7FFFFFFF
                '' then if the xor result from above was 1, then xor crc with the polynomial constant
                '' we multiply the polynomial by 1 by going clk( t & 1 )
            Next
        Loop
    End Sub

    ''' <summary>
    ''' Sends an erase frame for address &amp;H1FC00 as text: "3", the lower six hex digits of the
    ''' address, then eight hex digits of the CRC-32 of those seven characters.
    ''' </summary>
    Sub erase_deadbeef_command()
        Dim a(14) As Byte
        Dim addr As String
        Dim stB As String
        address = &H1FC00
        addr = Right("00000000" & Hex(address), 8)

        Dim B0 As String = Mid(addr, 1, 2)
        Dim B1 As String = Mid(addr, 3, 2)
        Dim B2 As String = Mid(addr, 5, 2)
        ' Asc(3) turns the number 3 into the text "3" first, so a(0) is the code of "3" and the
        ' CRC covers exactly the seven characters that begin stB.
        a(0) = Asc(3)
        a(1) = Asc(Mid(addr, 1, 1))
        a(2) = Asc(Mid(addr, 2, 1))
        a(3) = Asc(Mid(addr, 3, 1))
        a(4) = Asc(Mid(addr, 4, 1))
        a(5) = Asc(Mid(addr, 5, 1))
        a(6) = Asc(Mid(addr, 6, 1))

        ' &H1FC00 pads to "0001FC00", so stB becomes "30001FC" before the CRC digits are appended.
        stB = "3" & Left(addr, 6)

        r = &HFFFFFFFFUI  ''CRC32
        crcupdate_array(a, 7)
        r = Not r '' invert the CRC32
        addr = Right("00000000" & Hex(r), 8)
        stB = stB + addr
        ' The reply goes into the global Echo; this routine does not test it.
        SendChar(stB, 2, 1, Echo)

    End Sub

    ''' <summary>
    ''' Same erase frame for &amp;H10400, but it reports the outcome and counts only an exact reply
    ''' of "31" as success.
    ''' </summary>
    Sub test_erase_command()

        Dim a(14) As Byte
        Dim addr As String
        Dim stB As String
        address = &H10400
        addr = Right("00000000" & Hex(address), 8)

        Dim B0 As String = Mid(addr, 1, 2)
        Dim B1 As String = Mid(addr, 3, 2)
        Dim B2 As String = Mid(addr, 5, 2)
        a(0) = Asc(3)
        a(1) = Asc(Mid(addr, 1, 1))
        a(2) = Asc(Mid(addr, 2, 1))
        a(3) = Asc(Mid(addr, 3, 1))
        a(4) = Asc(Mid(addr, 4, 1))
        a(5) = Asc(Mid(addr, 5, 1))
        a(6) = Asc(Mid(addr, 6, 1))

        stB = "3" & Left(addr, 6)

        r = &HFFFFFFFFUI  ''CRC32
        crcupdate_array(a, 7)
        r = Not r '' invert the CRC32
        addr = Right("00000000" & Hex(r), 8)
        stB = stB + addr
        SendChar(stB, 2, 1, Echo)
        If Echo <> "31" Then
            MsgBox("Failed to erase sector 0x" & Right("00000000" & Hex(address), 8))
        Else
            MsgBox("Success in erasing sector 0x" & Right("00000000" & Hex(address), 8))
        End If
    End Sub

    ''' <summary>
    ''' Uploads Srec_image from Start_of_App to LastRecord one 1024-byte sector at a time. Sectors
    ''' holding data get a write frame through SerialPort1_Write1, all-255 sectors an erase frame
    ''' through SendChar, and each reply in Echo must contain "1". Every frame and reply is logged
    ''' to myDebug.txt, and the result is True only after a final "4" command is acknowledged.
    ''' </summary>
    Function Flash_it() As Boolean
        Dim Program_error As Boolean = False
        Dim stBuf As String
        Dim stPROGComm As String
        Dim stAddr As String
        Dim cnt As Integer
        Dim Chk As Integer
        Dim Va As String
        Dim j As Integer
        Dim B0, B1, B2 As String
        Dim K As Integer
        Dim a(2056) As Byte
        Dim DebugFilename As String
        Dim FailChk As Integer = 0

        ' Erases the &H1FC00 sector before any other sector is touched; it is erased again when
        ' the final "4" command is not acknowledged.
        erase_deadbeef_command()


        ' File 3 receives the raw chunks of the first written sector only, and file 33 a line per
        ' frame plus each reply; a failed open is reported but does not stop flashing.
        Filename = AppPath & "\sector_info.txt"
        Try
            FileOpen(3, Filename, OpenMode.Output)
        Catch ex As Exception
            MsgBox("Can not open file " & Filename)
        End Try

        DebugFilename = AppPath & "\myDebug"
        DebugFilename = DebugFilename & ".txt"
        Try
            FileOpen(33, DebugFilename, OpenMode.Output)
        Catch ex As Exception
            MsgBox("Can not open file " & DebugFilename)
        End Try


        ' Makes the serial write routines copy chunks to file 3 until the first write frame has
        ' been sent.
        print_debug = True

        ' Each pass covers 1024 image bytes. With Start_of_App 32768 and LastRecord 40000, sectors
        ' start at 32768, 33792, and so on up to 39936, eight passes in all.
        For Start_Address As Integer = Start_of_App To LastRecord Step 1024
            address = Start_Address
            Chk = 0
            Va = ""
            For i As Integer = 0 To 1023
                ' Bytes past the array end are padded with 255, so a short final sector is still
                ' 1024 bytes long.
                If address + i <= UBound(Srec_image) Then j = Srec_image(address + i) Else j = 255
                stAddr = Right("00" & Hex(j), 2)
                Va = Va & stAddr
                ' a holds the character codes of the frame: seven header characters at 0-6, then
                ' the data text at 7 to 2054, two characters per byte.
                a(i * 2 + 7) = Asc(Mid(stAddr, 1, 1))
                a(i * 2 + 8) = Asc(Mid(stAddr, 2, 1))
                ' Chk here marks that the sector holds at least one byte other than 255.
                If j <> 255 Then Chk = 1
            Next i
            cnt = Len(Va)
            sData = ""
            If Chk = 1 Then

                stPROGComm = "write"
                stAddr = Right("00000000" & Hex(address), 8)
                B0 = Mid(stAddr, 1, 2)
                B1 = Mid(stAddr, 3, 2)
                B2 = Mid(stAddr, 5, 2)
                a(0) = Asc(2)
                a(1) = Asc(Mid(stAddr, 1, 1))
                a(2) = Asc(Mid(stAddr, 2, 1))
                a(3) = Asc(Mid(stAddr, 3, 1))
                a(4) = Asc(Mid(stAddr, 4, 1))
                a(5) = Asc(Mid(stAddr, 5, 1))
                a(6) = Asc(Mid(stAddr, 6, 1))

                ' Write frame: "2", six address digits, 2048 data characters and eight CRC digits,
                ' 2063 characters in all. The CRC covers a(0) to a(2054), the same 2055 characters
                ' that precede it.
                stBuf = "2" & Left(stAddr, 6) & Va
                r = &HFFFFFFFFUI  ''CRC32
                crcupdate_array(a, 2055)
                r = Not r '' invert the CRC32
                stAddr = Right("00000000" & Hex(r), 8)
                stBuf = stBuf + stAddr

                Print(33, stPROGComm & "  " & stBuf & vbCrLf)
                ' A 2063-character frame goes out as 128 chunks of 16 characters and a last chunk
                ' of 15.
                SerialPort1_Write1(stBuf)
                ' Progress is the sector start as a percentage of LastRecord.
                frmMain.ProgressBar1.Value = Int(address / LastRecord * 100)
                frmMain.ProgressBar1.Refresh()
                ' Closing file 3 here limits the chunk log to the first written sector.
                If print_debug = True Then FileClose(3)
                print_debug = False
            Else
                ' An all-255 sector gets only the seven-character erase frame plus its CRC.
                stPROGComm = "erase"
                stAddr = Right("00000000" & Hex(address), 8)
                B0 = Mid(stAddr, 1, 2)
                B1 = Mid(stAddr, 3, 2)
                B2 = Mid(stAddr, 5, 2)
                a(0) = Asc(3)
                a(1) = Asc(Mid(stAddr, 1, 1))
                a(2) = Asc(Mid(stAddr, 2, 1))
                a(3) = Asc(Mid(stAddr, 3, 1))
                a(4) = Asc(Mid(stAddr, 4, 1))
                a(5) = Asc(Mid(stAddr, 5, 1))
                a(6) = Asc(Mid(stAddr, 6, 1))

                stBuf = "3" & Left(stAddr, 6)

                r = &HFFFFFFFFUI  ''CRC32
                crcupdate_array(a, 7)
                r = Not r '' invert the CRC32
                stAddr = Right("00000000" & Hex(r), 8)
                stBuf = stBuf + stAddr
                Print(33, stPROGComm & "  " & stBuf & vbCrLf)
                SendChar(stBuf, 4, 2, Echo)
            End If
            Print(33, "ECHO" & "  " & Echo & vbCrLf)

            ' Any reply without a "1" abandons flashing through short1, so the function returns
            ' False; a good reply clears FailChk.
            If InStr(Echo, "1") = 0 Then
                MsgBox("Failed to program sector 0x" & Right("00000000" & Hex(address), 8))
                FileClose(33)
                If print_debug = True Then FileClose(3)
                print_debug = False
                address = address - 1024
                FailChk = FailChk + 1
                GoTo short1
            Else
                FailChk = 0
            End If
            If FailChk > 3 Then MsgBox("Failed to program sector 0x" & Right("00000000" & Hex(address), 8)) : GoTo short2


        Next Start_Address
short2:
        FileClose(33)
        ' After the last sector, command "4" goes out through TuningComm; a reply containing "1"
        ' is the only path that sets the result to True.
        stPROGComm = "4"
        TuningComm.SendCommandToRadio(stPROGComm, 3, Echo, 6)

        If InStr(Echo, "1") = 0 Then
            erase_deadbeef_command()
            Exit Function
        Else
            Flash_it = True
        End If

short1:
    End Function    '' Flash-it

    ''' <summary>
    ''' Splits sbuffer into 16-character pieces sent through SendCharFlash, opening the port first
    ''' if it is closed. Full pieces pass "P" and stop the send when the reply lacks a "P"; a
    ''' shorter last piece passes "1".
    ''' </summary>
    Sub SerialPort1_Write(ByVal sbuffer As String)
        Dim i As Integer
        Dim sBuf As String
        SerialPort1_Write_Length = Len(sbuffer)
        If frmMain.SerialPort1.IsOpen Then
        Else
            frmMain.FindPorts()
            SetSerialPort()
        End If
        i = 1

        ' Example: 2063 characters give 128 pieces of 16 and one of 15. A length that is an exact
        ' multiple of 16 ends on a full piece, so "1" is not passed.
        Do While SerialPort1_Write_Length <> 0

            If SerialPort1_Write_Length < 16 Then
                sBuf = Mid(sbuffer, i, SerialPort1_Write_Length)
                SendCharFlash(sBuf, 2, 1, Echo, "1")
                If print_debug = True Then
                    Print(3, sBuf & vbCrLf)
                End If
                SerialPort1_Write_Length = 0
                Sleep(10)
            Else
                sBuf = Mid(sbuffer, i, 16)

                SendCharFlash(sBuf, 2, 1, Echo, "P")
                If print_debug = True Then
                    Print(3, sBuf & vbCrLf)
                End If
                If InStr(Echo, "P") = 0 Then SerialPort1_Write_Length = 0 : Exit Sub  '' problem with flash ERROR
                Sleep(1)
                i = i + 16
                SerialPort1_Write_Length = SerialPort1_Write_Length - 16

            End If

        Loop

    End Sub

    ''' <summary>
    ''' Like SerialPort1_Write but drives the port directly: each piece is turned into bytes, the
    ''' receive buffer is cleared, the piece is written, and the reply is polled for up to five
    ''' seconds.
    ''' </summary>
    Sub SerialPort1_Write1(ByVal sbuffer As String)
        Dim i, j As Integer
        Dim sBuf As String
        Dim echoBytes() As Byte
        Dim BytesToRead As Integer
        Dim PreviousTime As Double
        Dim CurrentTime As Double
        Dim ascByteArray1() As Byte
        Dim ascByteArray2() As Byte
        SerialPort1_Write_Length = Len(sbuffer)
        If frmMain.SerialPort1.IsOpen Then
        Else
            frmMain.FindPorts()
            SetSerialPort()
        End If
        i = 1

        Do While SerialPort1_Write_Length <> 0

            If SerialPort1_Write_Length < 16 Then
                sBuf = Mid(sbuffer, i, SerialPort1_Write_Length)
                ' ReDim to Len(sBuf) leaves one spare slot; only the first Len(sBuf) bytes are
                ' written.
                ReDim ascByteArray1(Len(sBuf))
                For j = 1 To Len(sBuf)
                    'Array starts at 0 so subtract 1
                    ascByteArray1(j - 1) = AscW(Mid(sBuf, j, 1))
                Next


                ' Clearing stale input first means the reply read below belongs to this piece.
                frmMain.SerialPort1.DiscardInBuffer()
                'Write to the serial port
                frmMain.SerialPort1.Write(ascByteArray1, 0, Len(sBuf))
                BytesToRead = 0
                PreviousTime = DateAndTime.Timer
                ' The last, shorter piece waits for at least seven reply bytes; full pieces wait
                ' for four.
                Do Until (BytesToRead >= 7) Or (CurrentTime > PreviousTime + 5)
                    BytesToRead = frmMain.SerialPort1.BytesToRead
                    CurrentTime = DateAndTime.Timer
                Loop

                'Read in the data
                ReDim echoBytes(BytesToRead)
                ' The array has BytesToRead + 1 slots, so the conversion loop also appends the
                ' zero in the top slot to Echo; callers test Echo with InStr.
                frmMain.SerialPort1.Read(echoBytes, 0, BytesToRead)

                'Convert to Ascii
                Echo = ""
                For j = 0 To BytesToRead
                    Echo = Echo + Chr(echoBytes(j))
                Next

                If print_debug = True Then
                    Print(3, sBuf & vbCrLf)
                End If
                SerialPort1_Write_Length = 0
                Sleep(10)
            Else
                sBuf = Mid(sbuffer, i, 16)
                ReDim ascByteArray2(Len(sBuf))
                For j = 1 To Len(sBuf)
                    'Array starts at 0 so subtract 1
                    ascByteArray2(j - 1) = AscW(Mid(sBuf, j, 1))
                Next


                frmMain.SerialPort1.DiscardInBuffer()
                'Write to the serial port
                frmMain.SerialPort1.Write(ascByteArray2, 0, Len(sBuf))
                BytesToRead = 0
                PreviousTime = DateAndTime.Timer
                Do Until (BytesToRead >= 4) Or (CurrentTime > PreviousTime + 5)
                    BytesToRead = frmMain.SerialPort1.BytesToRead
                    CurrentTime = DateAndTime.Timer
                Loop

                'Read in the data
                ReDim echoBytes(BytesToRead)
                frmMain.SerialPort1.Read(echoBytes, 0, BytesToRead)

                'Convert to Ascii
                Echo = ""
                For j = 0 To BytesToRead
                    Echo = Echo + Chr(echoBytes(j))
                Next

                If print_debug = True Then
                    Print(3, sBuf & vbCrLf)
                End If

                ' A full-piece reply without "P" ends the send early, and Echo keeps that reply
                ' for Flash_it to test for a "1".
                If InStr(Echo, "P") = 0 Then SerialPort1_Write_Length = 0 : Exit Sub  '' problem with flash ERROR
                i = i + 16
                SerialPort1_Write_Length = SerialPort1_Write_Length - 16

            End If

        Loop

    End Sub

    ''' <summary>
    ''' Polls for about 100 ms in 10 ms steps until input arrives, then reads everything waiting
    ''' into Echo. Rsp is passed ByVal, so only the global Echo carries the reply out. A runtime
    ''' error jumps to errorexit, which calls SetSerialPort.
    ''' </summary>
    Sub SerialPort1_GetChar(ByVal Rsp As String)

        Dim BytesToRead As Integer
        Dim ascByteArray1() As Byte
        Dim j As Integer
        Dim i As Short
        Dim Timeout, CurrentTime As Double
        Timeout = 100
        On Error GoTo errorexit
        i = 1
        If frmMain.SerialPort1.IsOpen Then
        Else
            SetSerialPort()
        End If

        CurrentTime = 0
        Do Until (BytesToRead >= 1) Or (CurrentTime > Timeout)
            BytesToRead = frmMain.SerialPort1.BytesToRead
            Sleep(10)
            CurrentTime = CurrentTime + 10
        Loop

        'Read in the data
        BytesToRead = frmMain.SerialPort1.BytesToRead
        ReDim ascByteArray1(BytesToRead)

        If BytesToRead = 0 Then
        Else
            frmMain.SerialPort1.Read(ascByteArray1, 0, BytesToRead)
            'Convert to Ascii
            Echo = ""
            For j = 0 To BytesToRead
                Echo = Echo + Chr(ascByteArray1(j))
            Next

            Rsp = Echo

            Exit Sub
        End If
errorexit:
        If SetSerialPort() Then
        Else
            Debug.Print("trys " & CStr(i))

        End If

    End Sub

    ''' <summary>
    ''' Needs four consecutive "!!" replies to "?" within about four seconds, then sends a space and
    ''' returns True. A "??" reply clears InBoot and returns False at once, any other reply restarts
    ''' the count, and a failed first send returns False without looping.
    ''' </summary>
    Function PingBoot() As Boolean
        Dim i As Short = 0
        Dim tmr As Single
        PingBoot = False
        If SendChar("?", 2, 1, Echo) = False Then Exit Function
        tmr = DateAndTime.Timer
        Do
            SendChar("?", 2, 1, Echo)
            Sleep(15)
            If Echo = "!!" Then
                i = i + 1
                Sleep(50)
            ElseIf Echo = "??" Then
                InBoot = False
                GoTo errorexit5
            Else
                i = 0
            End If
        Loop While (i <> 4) And DateAndTime.Timer < tmr + 4
        If i = 4 Then
            SendChar(" ", 2, 1, Echo)
            Sleep(15)
            PingBoot = True
        End If
errorexit5:
    End Function

    ''' <summary>
    ''' Sends command "7" and turns characters 2-3 of the reply into RType with bit 7 masked off.
    ''' Example: &amp;HD0 masks to &amp;H50, Hex gives "50" and Val gives 50, the value
    ''' EnterUpgradeFirmware tests.
    ''' </summary>
    Sub ReadBootFirmware(ByRef RType As Byte)
        Dim i As Int16
        Dim lo As String = "7"
        Dim length As Integer = 7
        SendCommandToRadio(lo, length, Echo, 6)
        i = str2num(Mid(Echo, 2, 2))
        RType = Val(Hex(i And &H7F))

    End Sub

    ''' <summary>
    ''' Runs PingBoot, reads the radio type into RadioType, sets ProcType to 5 for type 50 and 0
    ''' otherwise, then calls GetFirmwareFile; the PingBoot result is not tested.
    ''' </summary>
    Sub EnterUpgradeFirmware()
        PingBoot()
        ReadBootFirmware(RadioType)

        If RadioType = 50 Then          '' LANRERO-DMR Radio Type
            ProcType = 5
        Else
            ProcType = 0
        End If

        GetFirmwareFile()

    End Sub

    ''' <summary>
    ''' Checks the file's first line against a fixed header and brings the radio into boot mode when
    ''' InBoot is False. It then repeats PingBoot and Process_srec until a success, a refused retry
    ''' or a failed ping; the result is assigned only False.
    ''' </summary>
    Function UpgradeFirmware_KL27(ByRef fwName As String) As Boolean
        Dim a As Integer
        Dim byteArray As Byte()
        Dim tmr As Double
        Dim temp As String = ""
        Dim StartTime As Double
        Dim CurrentTime As Double
        Dim s1 As String
        UpgradeFirmware_KL27 = False
        a = FreeFile()
        FileOpen(a, fwName, OpenMode.Input)
        temp = LineInput(a)
        FileClose(a)
        If temp <> "RADIOTYPE=LANRERO-Main" Then
            MsgBox("This file is not for this radio!")
            Exit Function
        Else

            UpdateStatusBarText("Updating firmware", "Entering boot mode. Please wait")
            frmMain.ProgressBar1.Visible = True
            frmMain.ProgressBar1.Value = 0

            If InBoot = True Then
            Else

                ' After "*04" the link status must first leave "Connected" and then return to it,
                ' each within ten seconds, before the loader is pinged.
                SendCommandToRadio("*04", 1, Echo, 6)
                'Wait for the radio to go into bootload mode
                tmr = DateAndTime.Timer
                Do Until (frmMain.lblComStatus.Text <> "Connected") Or (CurrentTime > tmr + 10)
                    Application.DoEvents()
                    CurrentTime = DateAndTime.Timer
                Loop
                If CurrentTime > tmr + 10 Then
                    MsgBox("Radio Firmware did not update. Radio did not enter boot mode.", , "Firmware Update Error")
                    Exit Function
                End If
                tmr = DateAndTime.Timer
                Do Until (frmMain.lblComStatus.Text = "Connected") Or (CurrentTime > tmr + 10)
                    Application.DoEvents()
                    CurrentTime = DateAndTime.Timer
                Loop
                If CurrentTime > tmr + 10 Then
                    MsgBox("Radio Firmware did not update. Radio did not enter boot mode.", , "Firmware Update Error")
                    Exit Function
                End If
            End If

            Do
                If PingBoot() = True Then
                    s1 = "Updating firmware"
                    temp = "Programming Radio"
                    UpdateStatusBarText(s1, temp)
                    If Process_srec(fwName) = True Then
                        ResetStatusBar()
                        ' Command "9" is sent only after Process_srec reports success.
                        SendCommandToRadio("9", 0, Echo, 6)
                        MsgBox("Radio Firmware Update Complete. Cycle the power on the radio to complete the upgrade.", , "Firmware Update")
                        Exit Do
                    Else
                        If MsgBox("Radio Firmware Update failed. Do you wish to retry?", vbQuestion + vbYesNo, "Radio Firmware Update failed") = vbYes Then
                        Else
                            Exit Do
                        End If

                    End If
                Else
                    MsgBox("Radio Firmware did not update. Radio did not enter boot mode.", , "Firmware Update Error")
                    Exit Do
                End If
            Loop
        End If

    End Function

    ''' <summary>
    ''' Same sequence as UpgradeFirmware_KL27, with a different required header and a different
    ''' completion message.
    ''' </summary>
    Function UpgradeFirmware_KL25(ByRef fwName As String) As Boolean
        Dim a As Integer
        Dim byteArray As Byte()
        Dim tmr As Double
        Dim temp As String = ""
        Dim StartTime As Double
        Dim CurrentTime As Double
        Dim s1 As String
        UpgradeFirmware_KL25 = False
        a = FreeFile()
        FileOpen(a, fwName, OpenMode.Input)
        temp = LineInput(a)
        FileClose(a)
        If temp <> "RADIOTYPE=RQX411RDA" Then
            MsgBox("This file is not for this radio!")
            Exit Function
        Else

            UpdateStatusBarText("Updating firmware", "Entering boot mode. Please wait")
            frmMain.ProgressBar1.Visible = True
            frmMain.ProgressBar1.Value = 0

            If InBoot = True Then
            Else

                SendCommandToRadio("*04", 1, Echo, 6)
                'Wait for the radio to go into bootload mode
                tmr = DateAndTime.Timer
                Do Until (frmMain.lblComStatus.Text <> "Connected") Or (CurrentTime > tmr + 10)
                    Application.DoEvents()
                    CurrentTime = DateAndTime.Timer
                Loop
                If CurrentTime > tmr + 10 Then
                    MsgBox("Radio Firmware did not update. Radio did not enter boot mode.", , "Firmware Update Error")
                    Exit Function
                End If
                tmr = DateAndTime.Timer
                Do Until (frmMain.lblComStatus.Text = "Connected") Or (CurrentTime > tmr + 10)
                    Application.DoEvents()
                    CurrentTime = DateAndTime.Timer
                Loop
                If CurrentTime > tmr + 10 Then
                    MsgBox("Radio Firmware did not update. Radio did not enter boot mode.", , "Firmware Update Error")
                    Exit Function
                End If
            End If

            Do
                If PingBoot() = True Then
                    s1 = "Updating firmware"
                    temp = "Programming Radio"
                    UpdateStatusBarText(s1, temp)
                    If Process_srec(fwName) = True Then
                        ResetStatusBar()
                        SendCommandToRadio("9", 0, Echo, 6)
                        MsgBox("Radio Firmware Update Complete. Radio has been turned off.", , "Firmware Update")
                        Exit Do
                    Else
                        If MsgBox("Radio Firmware Update failed. Do you wish to retry?", vbQuestion + vbYesNo, "Radio Firmware Update failed") = vbYes Then
                        Else
                            Exit Do
                        End If

                    End If
                Else
                    MsgBox("Radio Firmware did not update. Radio did not enter boot mode.", , "Firmware Update Error")
                    Exit Do
                End If
            Loop
        End If

    End Function

    ''' <summary>
    ''' Intel HEX path: fills every NXDN_Srec_image row with FF, reads up to 32769 records
    ''' after two header lines, and flashes with WriteFlash when the first line matches.
    ''' </summary>
    Sub UpgradeDsPIC33F_old()
        For FwRowCount As Integer = 0 To UBound(Globals.NXDN_Srec_image, 1)
            For LowWordB As Integer = 0 To 3 'RowLowWords
                Globals.NXDN_Srec_image(FwRowCount, LowWordB) = &HFF

            Next LowWordB
        Next FwRowCount

        Globals.EndofSRecord = 0
        Dim dwHold As Byte = 0
        Dim HiAddress As Integer = 0            'change to integer to hold 20 bits dsPIC33F

        Globals.open_HEXFileDialog.Filter = "Radio Data Files (*.hex)|*.hex"
        If Globals.open_HEXFileDialog.InitialDirectory = "" Then
            Globals.open_HEXFileDialog.InitialDirectory = Application.StartupPath
        End If
        If Globals.open_HEXFileDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then

            'Get File into array.--------------------------
            Dim sRecLine As String
            Dim sRecByteCount As Integer
            Dim sRecAddress As Integer
            Dim FileMajor As String
            Dim FileMinor As String

            Filename = Globals.open_HEXFileDialog.FileName
            ' Keeps the folder of the chosen file for the next dialog by cutting SafeFileName off
            ' the end of the full path.
            Globals.open_HEXFileDialog.InitialDirectory = Left(Filename, Len(Filename) - Len(Globals.open_HEXFileDialog.SafeFileName))

            'Get File Data
            Dim srdr As System.IO.StreamReader
            srdr = My.Computer.FileSystem.OpenTextFileReader(Filename)
            FileMajor = srdr.ReadLine()
            FileMinor = srdr.ReadLine()
            'Read File
            If FileMajor = "RADIOTYPE=RQX-117NX" Then

                ' Only a matching first header line leads here; each record line has its length in
                ' characters 2-3, an offset in 4-7, a type in 8-9 and data from 10. At most 32769
                ' lines after the two header lines are read.
                For FwRowCount As Integer = 0 To 32768
                    sRecLine = srdr.ReadLine()
                    ' Type 01 ends the data but only this line is skipped; reading continues up to
                    ' the line limit.
                    If Mid(sRecLine, 8, 2) = "01" Then
                        'SKIP EOD record
                        Continue For
                    ElseIf Mid(sRecLine, 8, 2) = "04" And hex2num(Mid(sRecLine, 10, 4)) = 0 Then
                        HiAddress = 0
                        dwHold = 0
                    ElseIf Mid(sRecLine, 8, 2) = "04" And hex2num(Mid(sRecLine, 10, 4)) < 496 Then
                        ' A type 04 value below 496 becomes the upper part of the byte address,
                        ' value * 65536, and data records are stored again.
                        HiAddress = hex2num(Mid(sRecLine, 10, 4)) * 65536
                        dwHold = 1
                    ElseIf Mid(sRecLine, 8, 2) = "04" And hex2num(Mid(sRecLine, 10, 4)) >= 496 Then
                        ' A value of 496 or more sets dwHold to 2, so data records are ignored
                        ' until a type 04 record with a lower value.
                        HiAddress = hex2num(Mid(sRecLine, 10, 4))
                        dwHold = 2

                    ElseIf Mid(sRecLine, 8, 2) = "00" Then
                        If dwHold = 0 Or dwHold = 1 Then
                            ' The byte address is halved to a word address; upper value 1 with
                            ' offset &H0010 gives (65536 + 16) / 2 = 32776.
                            sRecAddress = (HiAddress + hex2num(UCase(Mid(sRecLine, 4, 4)))) / 2
                            If sRecAddress < 176127 Then
                                Dim cnt2 As Integer = 0

                                Dim len As Integer
                                ' Data is read in four-byte groups whose first three bytes are
                                ' stored, so len is the group count minus one; a length of &H10
                                ' gives four groups at word addresses a, a+2, a+4 and a+6.
                                len = (hex2num(UCase(Mid(sRecLine, 2, 2))) / 4) - 1
                                Dim cnt1 As Integer

                                For cnt1 = 0 To len
                                    'Load Array with Code
                                    Globals.NXDN_Srec_image(sRecAddress, 0) = hex2num(UCase(Mid(sRecLine, 10 + (cnt2 * 4), 2)))  'HiAddress......
                                    Globals.NXDN_Srec_image(sRecAddress, 1) = hex2num(UCase(Mid(sRecLine, 12 + (cnt2 * 4), 2)))
                                    Globals.NXDN_Srec_image(sRecAddress, 2) = hex2num(UCase(Mid(sRecLine, 14 + (cnt2 * 4), 2)))
                                    If (sRecAddress > Globals.EndofSRecord) Then
                                        Globals.EndofSRecord = sRecAddress
                                    End If
                                    sRecAddress = sRecAddress + 2
                                    cnt2 = cnt2 + 2
                                Next cnt1

                            End If

                        ElseIf dwHold = 2 Then
                        End If
                    End If
                Next
                srdr.Close()

                ' WriteFlash sends Globals.NXDN_Srec_image to the radio and reports whether every
                ' page verified.
                If WriteFlash() Then
                    MsgBox("The firmware was programmed and verified.", MsgBoxStyle.OkOnly, "Radio Programming Successful!")
                Else
                    MsgBox("The firmware did not verify.", MsgBoxStyle.Critical, "Error Upgrading Firmware!")
                End If

            Else
                srdr.Close()
                MsgBox("Cannot Upgrade Firmware!, wrong radio type or older hardware version", MsgBoxStyle.Critical, "Cannot Upgrade Firmware!")

            End If
        End If
        ' Cursor and menus are restored on every exit, including a cancelled dialog or a wrong
        ' header.
        frmMain.Cursor = Cursors.Default
        frmMain.EnableMenus("")
    End Sub

    ''' <summary>
    ''' Loads a HEX file into Globals.DMR_Srec_image, logs each stored row to Srec_image.txt, then
    ''' calls WriteFlashDMR. An empty FileName opens the file dialog, and loading runs only when
    ''' RadioType is 50 and the header line matches.
    ''' </summary>
    Sub UpgradeDsPIC33F(ByVal FileName As String)
        Globals.EndofSRecord = 0
        Dim sRecAddress As Integer
        Dim dwHold As Byte = 0
        Dim HiAddress As Integer = 0
        ' WriteDMRFirstPage and FirstAddress are reset for each load because WriteFlashDMR reads
        ' them.
        WriteDMRFirstPage = False
        FirstAddress = 393215
        Globals.open_HEXFileDialog.Filter = "Radio Data Files (*.hex)|*.hex"
        Dim FileMinor, FileMajor As String
        Dim DlgResult As Integer
        Dim AppDir, ImageFile, sRecLine As String
        Dim srdr As System.IO.StreamReader
        Dim RecLen, cnt2 As Integer

        If FileName = "" Then
            If Globals.open_HEXFileDialog.InitialDirectory = "" Then Globals.open_HEXFileDialog.InitialDirectory = Application.StartupPath
            DlgResult = Globals.open_HEXFileDialog.ShowDialog()
            If DlgResult = Windows.Forms.DialogResult.OK Then FileName = Globals.open_HEXFileDialog.FileName
        Else
            DlgResult = Windows.Forms.DialogResult.OK
        End If
        ' The old Srec_image.txt is deleted before the dialog result is checked, so a cancelled
        ' dialog still removes it.
        AppDir = AppPath
        ImageFile = AppDir & "\Srec_image.txt"
        Try
            Kill(ImageFile)
        Catch ex As Exception
        End Try
        If DlgResult = Windows.Forms.DialogResult.OK Then
            Globals.open_HEXFileDialog.InitialDirectory = Left(FileName, Len(FileName) - Len(Globals.open_HEXFileDialog.SafeFileName))
            srdr = My.Computer.FileSystem.OpenTextFileReader(FileName)
            FileMajor = srdr.ReadLine()
            FileMinor = srdr.ReadLine()
            If RadioType = 50 Then
                If FileMajor = "RADIOTYPE=LANRERO-DMR" Then
                    ' The image array is filled with 255 before loading, so rows that no record
                    ' touches read as erased.
                    Using ImageWriter As New StreamWriter(AppDir & "\Srec_image.txt")
                        For FwRowCount As Integer = 0 To UBound(Globals.DMR_Srec_image, 1)
                            For LowWordB As Integer = 0 To 3
                                Globals.DMR_Srec_image(FwRowCount, LowWordB) = &HFF
                            Next LowWordB
                        Next FwRowCount

                        For FwRowCount As Integer = 0 To 32768
                            sRecLine = srdr.ReadLine()
                            If Mid(sRecLine, 8, 2) = "01" Then
                                'SKIP EOD record
                            ElseIf Mid(sRecLine, 8, 2) = "04" And hex2num(Mid(sRecLine, 10, 4)) = 0 Then
                                HiAddress = 0
                                dwHold = 0
                            ElseIf Mid(sRecLine, 8, 2) = "04" And hex2num(Mid(sRecLine, 10, 4)) < 496 Then
                                HiAddress = hex2num(Mid(sRecLine, 10, 4)) * 65536
                                dwHold = 1
                            ElseIf Mid(sRecLine, 8, 2) = "04" And hex2num(Mid(sRecLine, 10, 4)) >= 496 Then
                                HiAddress = hex2num(Mid(sRecLine, 10, 4))
                                dwHold = 2
                            ElseIf Mid(sRecLine, 8, 2) = "00" Then
                                If dwHold = 0 Or dwHold = 1 Then
                                    sRecAddress = (HiAddress + hex2num(UCase(Mid(sRecLine, 4, 4)))) / 2
                                    ' Word addresses of 352255 and above are dropped; any address
                                    ' below 2048 marks page 0 for the extra pass.
                                    If sRecAddress < 352255 Then
                                        If sRecAddress < 2048 Then WriteDMRFirstPage = True
                                        If FirstAddress > sRecAddress Then FirstAddress = sRecAddress
                                        cnt2 = 0
                                        RecLen = (hex2num(UCase(Mid(sRecLine, 2, 2))) / 4) - 1
                                        For cnt1 As Integer = 0 To RecLen
                                            Globals.DMR_Srec_image(sRecAddress, 0) = hex2num(UCase(Mid(sRecLine, 10 + (cnt2 * 4), 2)))
                                            Globals.DMR_Srec_image(sRecAddress, 1) = hex2num(UCase(Mid(sRecLine, 12 + (cnt2 * 4), 2)))
                                            Globals.DMR_Srec_image(sRecAddress, 2) = hex2num(UCase(Mid(sRecLine, 14 + (cnt2 * 4), 2)))
                                            If sRecAddress > Globals.EndofSRecord Then Globals.EndofSRecord = sRecAddress
                                            ' Each stored row is logged as its decimal word
                                            ' address followed by its three bytes in hex.
                                            ImageWriter.WriteLine(sRecAddress.ToString() & ", " & Hex(Globals.DMR_Srec_image(sRecAddress, 0)) & ", " & Hex(Globals.DMR_Srec_image(sRecAddress, 1)) & ", " & Hex(Globals.DMR_Srec_image(sRecAddress, 2)))
                                            sRecAddress = sRecAddress + 2
                                            cnt2 = cnt2 + 2
                                        Next cnt1
                                    End If
                                ElseIf dwHold = 2 Then
                                End If
                            End If
                        Next FwRowCount
                        srdr.Close()
                        ImageWriter.Close()
                    End Using

                    If WriteFlashDMR() Then
                        MsgBox("The firmware was programmed and verified. Cycle the power on the radio to complete the upgrade.", MsgBoxStyle.OkOnly, "Radio Programming Successful!")
                    Else
                        MsgBox("The firmware did not verify.", MsgBoxStyle.Critical, "Error Upgrading Firmware!")
                    End If
                Else
                    srdr.Close()
                    MsgBox("Cannot Upgrade Firmware!, wrong radio type or older hardware version", MsgBoxStyle.Critical, "Cannot Upgrade Firmware!")
                End If
            Else
                srdr.Close()
                MsgBox("Cannot Upgrade Firmware!, wrong radio type or older hardware version", MsgBoxStyle.Critical, "Cannot Upgrade Firmware!")
            End If
        End If
        frmMain.Cursor = Cursors.Default
        frmMain.EnableMenus("")
    End Sub

    ''' <summary>
    ''' Sends DMR_Srec_image in pages of 1024 rows: a four-byte header (3, then a 24-bit word
    ''' address) and 3072 data bytes, after which the radio's reply must carry a matching 16-bit
    ''' sum. Pages step by 2048 word addresses up to 172032, page 0 is sent again last when
    ''' WriteDMRFirstPage is set, and "9" closes the session.
    ''' </summary>
    Function WriteFlashDMR() As Boolean
        Dim DisplayType As String
        Dim NumberofBytes As Short = 0
        Dim NumBytesRows As Integer
        Dim Address As Integer
        Dim IntBytes As Short
        Dim BytesIn As Integer
        Dim StartTime As Double
        Dim FWmc As String
        Dim ByteArray() As Byte
        Dim resultBytes() As Byte
        Dim i, j As Integer
        Dim CheckSum As Single
        Dim ByteCount As Integer
        Dim CurrentTime As Double
        Dim strAddr As String
        Dim StartAddress As Integer
        Dim TotalSize As Integer
        Dim x As Integer
        Dim stCmd As String
        WriteFlashDMR = True
        ' Deleting FWEcho.txt makes ReadPage's appends start from an empty log.
        If File.Exists(AppPath & "\FWEcho.txt") Then Kill(AppPath & "\FWEcho.txt")

        TotalSize = 172032      'Start of parameters
        NumBytesRows = 1024

        frmMain.Cursor = Cursors.WaitCursor
        ' 172032 / 2048 gives a progress maximum of 84.
        frmMain.ProgressBar1.Maximum = ((TotalSize - 0) / (NumBytesRows * 2))
        Dim s1 As String = ""
        Dim s2 As String = "Programming Firmware"
        UpdateStatusBarText(s1, s2)
        frmMain.ProgressBar1.Step = 1
        SetStatusBar()

' Reset4 restarts from the first page after a failed port write, so every page is sent again.
Reset4:
        PingRadio()
        ' "*64" is followed by a one-second wait with the UI kept responsive before the first
        ' page.
        SendCommandToRadio("*64", 2, Echo, 6)   'turn on the bit in config
        StartTime = DateAndTime.Timer

        Do
            Application.DoEvents()
            CurrentTime = DateAndTime.Timer
        Loop Until CurrentTime > StartTime + 1


        IntBytes = 0


        Dim PageLength As Integer
        ' First page from FirstAddress: below 2048 starts at 0, below 4096 at 2048, below 6144 at
        ' 4096; 6144 or more leaves PageLength at 0.
        If (FirstAddress >= 0) And (FirstAddress < 2048) Then
            PageLength = 0
        ElseIf (FirstAddress >= 2048) And (FirstAddress < 4096) Then
            PageLength = 2048
        ElseIf (FirstAddress >= 4096) And (FirstAddress < 6144) Then
            PageLength = 4096
        End If
        ' With PageLength 2048, (172032 - 2048) / 2048 = 83, so x runs 0 to 83 and the last page
        ' starts at 2048 + 83*2048 = 172032.
        For x = 0 To ((TotalSize - PageLength) / (NumBytesRows * 2))
            Debug.Print(x)

            IntBytes = 0
' REPEAT4 resends the same page without advancing x.
REPEAT4:
            If (x < frmMain.ProgressBar1.Maximum) Then
                frmMain.ProgressBar1.Value = x
            End If

            frmMain.pnlStatus.Refresh()
            frmMain.Refresh()
            Address = PageLength + (NumBytesRows * x * 2)

            StartAddress = Address
            ' The sum starts at the page's start address, and every data byte is added to it.
            CheckSum = StartAddress

            ReDim ByteArray(0)
            ByteArray(0) = 3

            resultBytes = ByteArray

            ' Grows the one-byte array to four, keeping command byte 3 at index 0 for the three
            ' address bytes that follow.
            ReDim Preserve resultBytes(0 To UBound(resultBytes) + 3)


            ' Address bytes go most significant first, taken from the six-character text in pairs.
            strAddr = formattedHexint(StartAddress, 6)
            resultBytes(1) = hex2num(Mid(strAddr, 1, 2))
            resultBytes(2) = hex2num(Mid(strAddr, 3, 2))
            resultBytes(3) = hex2num(Mid(strAddr, 5, 2))
            Try
                frmMain.SerialPort1.Write(resultBytes, 0, 4)
            Catch ex As Exception
                ' NumberofBytes works as a once-only flag: the first port error shows a message
                ' and restarts at Reset4, a second error ends with False.
                If NumberofBytes = 0 Then
                    NumberofBytes = 1
                    MsgBox("The firmware did not program. Cycle the power on the radio to try again. 1", , "Radio Programming Error!")
                    GoTo Reset4
                Else
                    System.Windows.Forms.MessageBox.Show(String.Format("Error: {0}", ex.Message))
                    WriteFlashDMR = False
                    Exit Function
                End If
            End Try
            Threading.Thread.Sleep(100)

            ReDim resultBytes(NumBytesRows * 3 - 1)

            Echo3 = ""
            ByteCount = 0
            ' Rows are taken at every second word address, so 1024 rows span 2048 addresses and
            ' give 3072 bytes.
            For i = StartAddress To (StartAddress + (NumBytesRows * 2) - 1) Step 2

                resultBytes(ByteCount) = DMR_Srec_image(i, 0)
                CheckSum = CheckSum + resultBytes(ByteCount)
                Echo3 = Echo3 & ";" & DMR_Srec_image(i, 0)
                resultBytes(ByteCount + 1) = DMR_Srec_image(i, 1)
                CheckSum = CheckSum + resultBytes(ByteCount + 1)
                Echo3 = Echo3 & ";" & DMR_Srec_image(i, 1)
                resultBytes(ByteCount + 2) = DMR_Srec_image(i, 2)
                CheckSum = CheckSum + resultBytes(ByteCount + 2)
                Echo3 = Echo3 & ";" & DMR_Srec_image(i, 2)

                ByteCount = ByteCount + 3
            Next
            Try

                frmMain.SerialPort1.Write(resultBytes, 0, (NumBytesRows * 3))

            Catch ex As Exception
                If NumberofBytes = 0 Then
                    NumberofBytes = 1
                    MsgBox("The firmware did not program. Cycle the power on the radio to try again. 2", , "Radio Programming Error!")
                    GoTo Reset4
                Else
                    System.Windows.Forms.MessageBox.Show(String.Format("Error: {0}", ex.Message))
                    WriteFlashDMR = False
                    Exit Function
                End If

            End Try
            ' wait for data to be returned
            BytesIn = 0
            StartTime = DateAndTime.Timer

            ' Waits up to five seconds for at least 194 reply bytes.
            Do Until (BytesIn >= (194) Or (CurrentTime > StartTime + 5))
                BytesIn = frmMain.SerialPort1.BytesToRead
                CurrentTime = DateAndTime.Timer
            Loop
            If (BytesIn >= 194) Then

                'Read in the data
                BytesIn = frmMain.SerialPort1.BytesToRead
                ReDim ByteArray(BytesIn)
                frmMain.SerialPort1.Read(ByteArray, 0, BytesIn)
                ReadPage(Address)
                ' Reply bytes 193 and 194 form four hex digits compared with the last four hex
                ' digits of the sum. A page at 2048 of all &HFF sums to 2048 + 3072*255 = 785408 =
                ' &HBFC00, so "FC00" is expected.
                Echo = formattedHex(ByteArray(193), 2)
                Echo = Echo & formattedHex(ByteArray(194), 2)
                If Echo <> Right(Hex(CheckSum), 4) Then
                    MsgBox("Echo returned  " & Echo & " , CRC16 my calc:" & Right(Hex(CheckSum), 4))

                    IntBytes = IntBytes + 1

                    Debug.Print("Bad Write " & Address & "  Times " & IntBytes)
                    ' Two failures on one page end the whole transfer with False; IntBytes is
                    ' reset for each new page.
                    If IntBytes = 2 Then
                        MsgBox("The flash failed to verify 2 times for location " & formattedHexint(Address, 2))
                        IntBytes = 0
                        WriteFlashDMR = False
                        GoTo done
                    End If
                    System.Threading.Thread.Sleep(20)
                    GoTo REPEAT4
                End If
            Else

                IntBytes = IntBytes + 1
                Debug.Print("Bad Write " & Address & "  Times " & IntBytes)

                If IntBytes = 2 Then
                    MsgBox("The flash failed to verify 2 times for location " & formattedHexint(Address, 2))
                    IntBytes = 0
                    WriteFlashDMR = False
                    GoTo done
                End If
                System.Threading.Thread.Sleep(20)
                GoTo REPEAT4
            End If
        Next
        ' With no low-address record, page 0 is not resent and the routine goes to the closing "9"
        ' command.
        If WriteDMRFirstPage = False Then GoTo WWdone
        IntBytes = 0


' Page 0 is sent last with the same frame, reply check and two-try limit; a port error here ends
' at once with False.
Reeset4:

        PageLength = 0
        Address = PageLength
        CheckSum = Address

        ReDim ByteArray(0)
        ByteArray(0) = 3

        resultBytes = ByteArray

        ReDim Preserve resultBytes(0 To UBound(resultBytes) + 3)


        strAddr = formattedHexint(Address, 6)
        resultBytes(1) = hex2num(Mid(strAddr, 1, 2))
        resultBytes(2) = hex2num(Mid(strAddr, 3, 2))
        resultBytes(3) = hex2num(Mid(strAddr, 5, 2))
        Try
            frmMain.SerialPort1.Write(resultBytes, 0, 4)
        Catch ex As Exception
            System.Windows.Forms.MessageBox.Show(String.Format("Error: {0}", ex.Message))
            WriteFlashDMR = False
            Exit Function

        End Try
        Threading.Thread.Sleep(100)

        ReDim resultBytes(NumBytesRows * 3 - 1)

        Echo3 = ""
        ByteCount = 0
        For i = Address To (Address + (NumBytesRows * 2) - 1) Step 2

            resultBytes(ByteCount) = DMR_Srec_image(i, 0)
            CheckSum = CheckSum + resultBytes(ByteCount)
            Echo3 = Echo3 & ";" & DMR_Srec_image(i, 0)
            resultBytes(ByteCount + 1) = DMR_Srec_image(i, 1)
            CheckSum = CheckSum + resultBytes(ByteCount + 1)
            Echo3 = Echo3 & ";" & DMR_Srec_image(i, 1)
            resultBytes(ByteCount + 2) = DMR_Srec_image(i, 2)
            CheckSum = CheckSum + resultBytes(ByteCount + 2)
            Echo3 = Echo3 & ";" & DMR_Srec_image(i, 2)

            ByteCount = ByteCount + 3
        Next
        Try

            frmMain.SerialPort1.Write(resultBytes, 0, (NumBytesRows * 3))

        Catch ex As Exception
            System.Windows.Forms.MessageBox.Show(String.Format("Error: {0}", ex.Message))
            WriteFlashDMR = False
            Exit Function

        End Try
        ' wait for data to be returned
        BytesIn = 0
        StartTime = DateAndTime.Timer

        Do Until (BytesIn >= (194) Or (CurrentTime > StartTime + 5))
            BytesIn = frmMain.SerialPort1.BytesToRead
            CurrentTime = DateAndTime.Timer
        Loop
        If (BytesIn >= 194) Then

            'Read in the data
            BytesIn = frmMain.SerialPort1.BytesToRead
            ReDim ByteArray(BytesIn)
            frmMain.SerialPort1.Read(ByteArray, 0, BytesIn)
            ReadPage(Address)
            Echo = formattedHex(ByteArray(193), 2)
            Echo = Echo & formattedHex(ByteArray(194), 2)
            If Echo <> Right(Hex(CheckSum), 4) Then

                IntBytes = IntBytes + 1

                Debug.Print("Bad Write " & Address & "  Times " & IntBytes)
                If IntBytes = 2 Then
                    MsgBox("The flash failed to verify 2 times for location " & formattedHexint(Address, 2))
                    IntBytes = 0
                    WriteFlashDMR = False
                    GoTo done
                End If
                System.Threading.Thread.Sleep(20)
                GoTo Reeset4
            End If
        Else

            IntBytes = IntBytes + 1
            Debug.Print("Bad Write " & Address & "  Times " & IntBytes)

            If IntBytes = 2 Then
                MsgBox("The flash failed to verify 2 times for location " & formattedHexint(Address, 2))
                IntBytes = 0
                WriteFlashDMR = False
                GoTo done
            End If
            System.Threading.Thread.Sleep(20)
            GoTo Reeset4
        End If
' Both successful paths send "9"; a verify failure jumps to done and skips it.
WWdone:
        SendCommandToRadio("9", 2, Echo, 6)  'have a response
done:

        frmMain.ProgressBar1.Visible = False
        frmMain.pnlStatus.Visible = False
        frmMain.Cursor = Cursors.Default
    End Function

    ''' <summary>
    ''' Same page scheme as WriteFlashDMR for NXDN_Srec_image, but each page spans 1024 word
    ''' addresses: 512 rows, 1536 data bytes and a 98-byte reply with the sum in bytes 97 and 98.
    ''' Pages run from 1024 to 87040 and page 0 is always sent last; port write errors are not
    ''' caught here.
    ''' </summary>
    Function WriteFlash() As Boolean
        Dim DisplayType As String
        Dim NumberofBytes As Integer = 0
        Dim NumBytesRows As Integer
        Dim Address As Integer
        Dim IntBytes As Short
        Dim BytesIn As Integer
        Dim StartTime As Double
        Dim FWmc As String
        Dim ByteArray() As Byte
        Dim resultBytes() As Byte
        Dim i, j As Integer
        Dim CheckSum As Single
        Dim ByteCount As Integer
        Dim CurrentTime As Double
        Dim strAddr As String
        Dim StartAddress As Integer
        Dim BaseAddress As Integer
        Dim TotalSize As Integer
        Dim x As Integer
        Dim stCmd As String
        WriteFlash = True
        If File.Exists(AppPath & "\FWEcho.txt") Then Kill(AppPath & "\FWEcho.txt")
        TotalSize = 87040
        NumBytesRows = 1024

        frmMain.Cursor = Cursors.WaitCursor
        ' 87040 / 1024 gives a progress maximum of 85.
        frmMain.ProgressBar1.Maximum = ((TotalSize - 0) / NumBytesRows)
        Dim s1 As String = ""
        Dim s2 As String = "Programming Firmware"
        UpdateStatusBarText(s1, s2)
        frmMain.ProgressBar1.Step = 1
        SetStatusBar()
        SendCommandToRadio("*64", 1, Echo, 6)
        Threading.Thread.Sleep(550)

        IntBytes = 0

        BaseAddress = 1024
        ' (87040 - 1024) / 1024 = 84, so x runs 0 to 84 and pages start at 1024, 2048, and so on
        ' up to 87040.
        For x = 0 To ((TotalSize - BaseAddress) / NumBytesRows)

            IntBytes = 0
REPEAT4:

            If (x < frmMain.ProgressBar1.Maximum) Then
                frmMain.ProgressBar1.Value = x
            End If

            frmMain.pnlStatus.Refresh()
            frmMain.Refresh()

            Address = BaseAddress + (NumBytesRows * x)
            StartAddress = Address
            CheckSum = StartAddress

            ReDim ByteArray(0)
            ByteArray(0) = 3
            resultBytes = ByteArray
            ReDim Preserve resultBytes(0 To UBound(resultBytes) + 3)

            strAddr = formattedHexint(StartAddress, 6)
            resultBytes(1) = hex2num(Mid(strAddr, 1, 2))
            resultBytes(2) = hex2num(Mid(strAddr, 3, 2))
            resultBytes(3) = hex2num(Mid(strAddr, 5, 2))
            frmMain.SerialPort1.Write(resultBytes, 0, 4)

            Threading.Thread.Sleep(100)

            ' 1024 word addresses stepped by two give 512 rows of three bytes, 1536 bytes, the
            ' same length the write below uses.
            ReDim resultBytes((NumBytesRows \ 2) * 3 - 1)

            Echo3 = ""
            ByteCount = 0
            For i = StartAddress To (StartAddress + (NumBytesRows) - 1) Step 2

                resultBytes(ByteCount) = NXDN_Srec_image(i, 0)
                CheckSum = CheckSum + resultBytes(ByteCount)
                Echo3 = Echo3 & ";" & NXDN_Srec_image(i, 0)
                resultBytes(ByteCount + 1) = NXDN_Srec_image(i, 1)
                CheckSum = CheckSum + resultBytes(ByteCount + 1)
                Echo3 = Echo3 & ";" & NXDN_Srec_image(i, 1)
                resultBytes(ByteCount + 2) = NXDN_Srec_image(i, 2)
                CheckSum = CheckSum + resultBytes(ByteCount + 2)
                Echo3 = Echo3 & ";" & NXDN_Srec_image(i, 2)

                ByteCount = ByteCount + 3
            Next
            frmMain.SerialPort1.Write(resultBytes, 0, (NumBytesRows \ 2) * 3)
            ' wait for data to be returned
            BytesIn = 0
            StartTime = DateAndTime.Timer

            Do Until (BytesIn >= 98 Or (CurrentTime > StartTime + 5))
                BytesIn = frmMain.SerialPort1.BytesToRead
                CurrentTime = DateAndTime.Timer
            Loop
            If (BytesIn >= 98) Then

                'Read in the data
                BytesIn = frmMain.SerialPort1.BytesToRead
                ReDim ByteArray(BytesIn)
                frmMain.SerialPort1.Read(ByteArray, 0, BytesIn)
                ReadPage(Address)
                Echo = formattedHex(ByteArray(97), 2)
                ' A page at 1024 of all &HFF sums to 1024 + 1536*255 = 392704 = &H5FE00, so "FE00"
                ' is expected.
                Echo = Echo & formattedHex(ByteArray(98), 2)
                If Echo <> Right(Hex(CheckSum), 4) Then

                    IntBytes = IntBytes + 1

                    Debug.Print("Bad Write " & Address & "  Times " & IntBytes)
                    If IntBytes = 2 Then
                        MsgBox("The flash failed to verify 2 times for location " & formattedHexint(Address, 2))
                        IntBytes = 0
                        WriteFlash = False
                        GoTo done
                    End If
                    System.Threading.Thread.Sleep(20)
                    GoTo REPEAT4
                End If
            Else

                IntBytes = IntBytes + 1
                Debug.Print("Bad Write " & Address & "  Times " & IntBytes)

                If IntBytes = 2 Then
                    MsgBox("The flash failed to verify 2 times for location " & formattedHexint(Address, 2))
                    IntBytes = 0
                    WriteFlash = False
                    GoTo done
                End If
                System.Threading.Thread.Sleep(20)
                GoTo REPEAT4
            End If
        Next
        IntBytes = 0


' Page 0 is always written after the others here, whereas WriteFlashDMR resends it only when
' WriteDMRFirstPage is set.
Resett4:

        Address = 0
        StartAddress = Address
        CheckSum = StartAddress

        ReDim ByteArray(0)
        ByteArray(0) = 3
        resultBytes = ByteArray
        ReDim Preserve resultBytes(0 To UBound(resultBytes) + 3)

        strAddr = formattedHexint(StartAddress, 6)
        resultBytes(1) = hex2num(Mid(strAddr, 1, 2))
        resultBytes(2) = hex2num(Mid(strAddr, 3, 2))
        resultBytes(3) = hex2num(Mid(strAddr, 5, 2))
        frmMain.SerialPort1.Write(resultBytes, 0, 4)

        Threading.Thread.Sleep(100)

        ReDim resultBytes((NumBytesRows \ 2) * 3 - 1)

        Echo3 = ""
        ByteCount = 0
        For i = StartAddress To (StartAddress + (NumBytesRows) - 1) Step 2

            resultBytes(ByteCount) = NXDN_Srec_image(i, 0)
            CheckSum = CheckSum + resultBytes(ByteCount)
            Echo3 = Echo3 & ";" & NXDN_Srec_image(i, 0)
            resultBytes(ByteCount + 1) = NXDN_Srec_image(i, 1)
            CheckSum = CheckSum + resultBytes(ByteCount + 1)
            Echo3 = Echo3 & ";" & NXDN_Srec_image(i, 1)
            resultBytes(ByteCount + 2) = NXDN_Srec_image(i, 2)
            CheckSum = CheckSum + resultBytes(ByteCount + 2)
            Echo3 = Echo3 & ";" & NXDN_Srec_image(i, 2)

            ByteCount = ByteCount + 3
        Next
        frmMain.SerialPort1.Write(resultBytes, 0, (NumBytesRows \ 2) * 3)
        ' wait for data to be returned
        BytesIn = 0
        StartTime = DateAndTime.Timer

        Do Until (BytesIn >= 98 Or (CurrentTime > StartTime + 5))
            BytesIn = frmMain.SerialPort1.BytesToRead
            CurrentTime = DateAndTime.Timer
        Loop
        If (BytesIn >= 98) Then

            'Read in the data
            BytesIn = frmMain.SerialPort1.BytesToRead
            ReDim ByteArray(BytesIn)
            frmMain.SerialPort1.Read(ByteArray, 0, BytesIn)
            ReadPage(Address)
            Echo = formattedHex(ByteArray(97), 2)
            Echo = Echo & formattedHex(ByteArray(98), 2)
            If Echo <> Right(Hex(CheckSum), 4) Then

                IntBytes = IntBytes + 1

                Debug.Print("Bad Write " & Address & "  Times " & IntBytes)
                If IntBytes = 2 Then
                    MsgBox("The flash failed to verify 2 times for location " & formattedHexint(Address, 2))
                    IntBytes = 0
                    WriteFlash = False
                    GoTo done
                End If
                System.Threading.Thread.Sleep(20)
                GoTo Resett4
            End If
        Else

            IntBytes = IntBytes + 1
            Debug.Print("Bad Write " & Address & "  Times " & IntBytes)

            If IntBytes = 2 Then
                MsgBox("The flash failed to verify 2 times for location " & formattedHexint(Address, 2))
                IntBytes = 0
                WriteFlash = False
                GoTo done
            End If
            System.Threading.Thread.Sleep(20)
            GoTo Resett4
        End If
        ' "9" is sent only when page 0 verifies; failure paths jump past it to done.
        SendCommandToRadio("9", 0, Echo, 6)

done:
        frmMain.ProgressBar1.Visible = False
        frmMain.pnlStatus.Visible = False

        frmMain.Cursor = Cursors.Default
    End Function

    ''' <summary>
    ''' Appends the page address, a label and the Echo3 trace of the bytes just sent to FWEcho.txt.
    ''' The writer is closed on each call, so the log is complete up to any page that later fails.
    ''' </summary>
    Sub ReadPage(ByVal StructPtr As Integer)
        Dim MyFile As StreamWriter = My.Computer.FileSystem.OpenTextFileWriter(AppPath & "\FWEcho.txt", True)

        'Write data
        MyFile.WriteLine(StructPtr)
        MyFile.WriteLine("Data Sent" & vbCrLf)
        MyFile.WriteLine(Echo3 & vbCrLf)
        'Close workfile
        MyFile.Close()
    End Sub


End Module
