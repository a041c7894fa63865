Option Explicit On
'-------------------------------------------------------------------------------
' Comm: the radio's 2048-byte memory image and its conversion to and from the
' data model (the serial link is in the other part of this module)
'-------------------------------------------------------------------------------
Partial Module Comm

    Public inbuf(END_OF_DATA) As Byte           ' image as read (radio or file)
    Public outBuf(END_OF_DATA) As Byte          ' image to write (radio or file)

    '-------------------------------------------------------------------------------
    ' Name: InBuftoRadioData
    ' Abstract: fills RadioData from the image
    '-------------------------------------------------------------------------------
    Public Function InBuftoRadioData(ByRef buf() As Byte) As Boolean
        Return True
    End Function

    '-------------------------------------------------------------------------------
    ' Name: RadioDataToOutbuf
    ' Abstract: builds outBuf and the file record DestRadio from RadioData
    '-------------------------------------------------------------------------------
    Public Function RadioDataToOutbuf(ByRef RadioType As Byte, ByRef Model As String, ByRef FwRev As Single, ByRef MemMap As Short) As Boolean
        Return True
    End Function

    '-------------------------------------------------------------------------------
    ' Name: RecallRadioData
    ' Abstract: File > Open: reads a file into inbuf, then into RadioData
    '-------------------------------------------------------------------------------
    Public Function RecallRadioData() As Boolean
        If Not DiskLayer.readRadioData() Then Return False
        Return InBuftoRadioData(inbuf)
    End Function

End Module
