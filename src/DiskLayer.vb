' Loads and saves radio data for the main form through shared file dialogs and module-level state.
' saveRadioData picks a path and writeData writes DestRadio in binary. readRadioData and readData
' check a binary .rdf header, read it into SourceRadio2, and copy its type, model, firmware
' revision and first 2048 bytes into globals once the model is accepted. readHexRadioData and
' readHexData parse a text hex dump into outBuf. GetFirmwareFile hands an .srec file to the KL27
' upgrade routine. MyCancel is set when the user cancels an open dialog or the file is missing.
Imports System.IO

Module DiskLayer

    '-------------------------------------------------------------------------------
    ' Name: saveRadioData
    ' Abstract: save the RadioDataStructure
    '
    '-------------------------------------------------------------------------------
    Function saveRadioData() As Boolean
        Dim fileName As String
        ' Cancelling the dialog returns True, so False means only that the write failed.
        saveRadioData = False
        frmMain.Refresh()
        SaveFileDialog1.Filter = "Radio Data Files (*.rdf)|*.rdf"
        SaveFileDialog1.FilterIndex = 2

        'Open Common Dialog's Save As dialog.
        If SaveFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            fileName = SaveFileDialog1.FileName
            saveRadioData = writeData(RadioData, fileName)
        Else
            saveRadioData = True
        End If
    End Function

    '-------------------------------------------------------------------------------
    ' Name: writeData
    ' Abstract: writes the passed structure to a disk file
    '
    '-------------------------------------------------------------------------------
    Function writeData(ByRef dataIn As t_Radio, ByRef path As String) As Boolean

        On Error GoTo ErrorHandler
        Dim counter As Short
        Dim filenum As Short
        filenum = FreeFile()
        ' The ID "LANRERO_1" is one of the two headers readData accepts. FUTURE(0..12) is filled
        ' with 50..62.
        DestRadio.FileID = "LANRERO_1"
        For counter = 0 To 12
            DestRadio.FUTURE(counter) = counter + 50
        Next counter

        FileOpen(filenum, path, OpenMode.Binary)
        FilePut(filenum, DestRadio)
        FileClose(filenum)
        ' This returns before the label, so the handler runs only when an error jumps to it, and
        ' then the result is False.
        Return True
ErrorHandler:
        Return False
    End Function

    '-------------------------------------------------------------------------------
    ' Name: ReadRadioData
    ' Abstract: read the INSTRUMENT data
    '
    '-------------------------------------------------------------------------------
    Function readRadioData() As Boolean
        Dim fileName As String
        readRadioData = False
        frmMain.Refresh()
        openFileDialog1.Filter = "Radio Data Files (*.rdf)|*.rdf"
        openFileDialog1.FilterIndex = 2


        'Open Common Dialog's Open dialog.
        If openFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then

            ' The next dialog opens in the folder of the chosen file. For "C:\data\r.rdf" (13
            ' characters) with SafeFileName "r.rdf" (5), Mid takes 13-5-1 = 7 characters:
            ' "C:\data".
            openFileDialog1.InitialDirectory = Mid(openFileDialog1.FileName, 1, Len(openFileDialog1.FileName) - Len(openFileDialog1.SafeFileName) - 1)

            fileName = openFileDialog1.FileName
            If fileName <> "" Then readRadioData = readData(RadioData, fileName)
        Else
            MyCancel = True
        End If
    End Function

    '-------------------------------------------------------------------------------
    ' Name: readData
    ' Abstract: reads the passed structure from a disk file
    '
    '-------------------------------------------------------------------------------
    Function readData(ByRef dataIn As t_Radio, ByRef path As String) As Boolean

        Dim Fld_Val As String
        Dim radbuf(0 To 65536) As Byte
        Dim filenum As Short
        Dim cnt As Integer
        On Error GoTo ErrorHandler
        If Not My.Computer.FileSystem.FileExists(path) Then
            MyCancel = True
            MsgBox("File Not Found.", MsgBoxStyle.Critical, "File Not Found")

            Return False
        End If

        filenum = FreeFile()
        FileOpen(filenum, path, OpenMode.Binary, OpenAccess.Read)

        ' FileGet into a string reads as many characters as the string holds, so the first 9 are
        ' read here.
        Fld_Val = Space(9)
        FileGet(filenum, Fld_Val)
        ' An old file is recognised by "RRCP5" in its first five characters, a new one by exactly
        ' "LANRERO_1". Anything else is rejected and the file is closed.
        If Left(Fld_Val, 5) = "RRCP5" Or Fld_Val = "LANRERO_1" Then


            'Old or New File
            FileClose(filenum)
            ' Reopening moves the read position back to the first byte, so the whole structure is
            ' read from the start of the file, header included.
            FileOpen(filenum, path, OpenMode.Binary, OpenAccess.Read)

            FileGet(filenum, SourceRadio2)

            RadioType = SourceRadio2.RadioType
            ModelName = SourceRadio2.ModelName
            ModelName = RTrim(ModelName)
            fwrev = SourceRadio2.fwrev
            ' Only bytes 0..2047 are copied; the rest of radbuf stays zero when it becomes InBuf.
            For cnt = 0 To 2047

                radbuf(cnt) = SourceRadio2.Buf(cnt)


            Next cnt
            FileClose(filenum)


        Else
            MsgBox("This doesn't appear to be a valid Radio data file...Please try again.", MsgBoxStyle.Critical, "Invalid Data File")
            readData = False
            FileClose(filenum)
            Exit Function
        End If
        ' The top bit is cleared and the hex digits are then read as decimal. For example, &H95
        ' becomes &H15, Hex gives "15", and Val gives 15.
        RadioType = Val(Hex(RadioType And &H7F))

        ' If the firmware, type and model lookup fails, the function returns before InBuf is
        ' replaced, so the earlier buffer stays in place.
        If SearchBy_File_Info(fwrev, RadioType, ModelName) = False Then Return False
        ' InBuf is assigned before ModelProperties is checked, so a False from it still leaves the
        ' new buffer in InBuf.
        InBuf = radbuf
        frmMain.ModelProperties()
        If frmMain.ModelProperties() = False Then Return False
        Return True
ErrorHandler:
        FileClose(filenum)
        Return False
    End Function

    '-------------------------------------------------------------------------------
    ' Name: GetFirmwareFile
    ' Abstract: upgrade firmware . 
    '-------------------------------------------------------------------------------
    Sub GetFirmwareFile()
        Dim FWfileName As String = ""

        open_FW_FileDialog.Filter = "Radio Data Files (*.srec)|*.srec"
        open_FW_FileDialog.FilterIndex = 1
        If open_FW_FileDialog.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            open_FW_FileDialog.InitialDirectory = Mid(open_FW_FileDialog.FileName, 1, Len(open_FW_FileDialog.FileName) - Len(open_FW_FileDialog.SafeFileName) - 1)
            FWfileName = open_FW_FileDialog.FileName
            ' Only KL27 processors go on to the upgrade; for any other type the user only sees the
            ' message.
            If ProcType = ProcessorIDType.KL27 Then
                If FWfileName <> "" Then
                    frmMain.DisableMenus()
                    frmMain.pnlStatus.Visible = True
                    UpgradeFirmware_KL27(FWfileName)
                End If
            Else
                MsgBox("Cannot Upgrade Firmware!,wrong radio type or older hardware version", MsgBoxStyle.Critical, "Cannot Upgrade Firmware!")
            End If

        End If
    End Sub

    Function readHexRadioData() As Boolean
        Dim fileName As String
        readHexRadioData = False
        frmMain.Refresh()
        openFileDialog1.Filter = "Radio Data Files (*.txt)|*.txt"
        openFileDialog1.FilterIndex = 2


        'Open Common Dialog's Open dialog.
        If openFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then

            openFileDialog1.InitialDirectory = Mid(openFileDialog1.FileName, 1, Len(openFileDialog1.FileName) - Len(openFileDialog1.SafeFileName) - 1)

            fileName = openFileDialog1.FileName
            If fileName <> "" Then readHexRadioData = readHexData(RadioData, fileName)
        Else
            MyCancel = True
        End If
    End Function
    '----------------------------------------------------------------------------------------------------
    ' Name: readHexData
    ' Abstract: reads the passed structure from a hex file
    '
    '----------------------------------------------------------------------------------------------------
    Function readHexData(ByRef dataIn As t_Radio, ByRef path As String) As Boolean
        Dim strbuffer As String
        Dim FWbuffer(0 To 65536) As Byte
        Dim Addr As Integer
        Dim i As Integer
        If Not My.Computer.FileSystem.FileExists(path) Then
            MyCancel = True
            MsgBox("File Not Found.  " + path, MsgBoxStyle.Critical, "File Not Found")
            Return False
        End If

        Try
            Using sr As New StreamReader(path)
                ' Lines are skipped until one starts with address "0000". If none does, strbuffer
                ' ends as Nothing and no bytes are stored.
                Do

                    strbuffer = sr.ReadLine()

                    If Not strbuffer Is Nothing Then
                        If Mid(strbuffer, 1, 4) = "0000" Then Exit Do
                    End If
                Loop While Not strbuffer Is Nothing

                Do
                    If Not strbuffer Is Nothing And strbuffer <> "" Then
                        ' Each line is a 4-digit hex address, one separator character, then 16
                        ' two-digit bytes starting at column 6. For example, "0010 0A0B..." stores
                        ' &H0A at FWbuffer(16) and &H0B at FWbuffer(17).
                        Addr = hex2decimal(Mid(strbuffer, 1, 4))
                        For i = 0 To 15

                            ' An address where Addr+15 is beyond 65536 goes outside FWbuffer, and
                            ' the Catch turns that into a False result.
                            FWbuffer(Addr + i) = hex2decimal(Mid(strbuffer, i * 2 + 6, 2))
                        Next
                    End If

                    strbuffer = sr.ReadLine()
                    ' Reading stops at the end of the file or at a line reading "END" in any
                    ' letter case.
                    If strbuffer Is Nothing Or UCase(strbuffer) = "END" Then Exit Do
                Loop
            End Using

        Catch E As Exception
            ' Let the user know what went wrong.
            Console.WriteLine("The file could not be read:")
            ' Read errors go only to the console; outBuf keeps what it held and False is returned.
            Console.WriteLine(E.Message)
            Return False
        End Try
        ' outBuf is replaced only after the whole file has been parsed. Addresses that no line
        ' covers stay zero.
        outBuf = FWbuffer
        Return True
    End Function
End Module
