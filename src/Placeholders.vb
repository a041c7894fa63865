'--- TEMPORARY: signatures only, so the project compiles while the real code is written.
'--- Each owner deletes his part when the real member lands; this file is removed before the end.
Partial Module Comm
    '--- serial link (issue 4): owner "serial"
    Public Echo As String
    Public Sub Sleep(ByVal dwMilliseconds As Long)
        Threading.Thread.Sleep(CInt(dwMilliseconds))
    End Sub
    Public Function SetSerialPort() As Boolean
        Return False
    End Function
    Public Function SendChar(ByVal Data As String, ByVal NumEcho As Integer, ByVal WaitTime As Integer, ByRef Echo As String) As Boolean
        Return False
    End Function
    Public Function SendCharFlash(ByVal Data As String, ByVal NumEcho As Integer, ByVal WaitTime As Integer, ByRef Echo As String, ByVal EndChar As String) As Boolean
        Return False
    End Function
    Public Function PingRadio() As Boolean
        Return False
    End Function
    Public Function ListenForModel(ByRef RadioType As Byte, ByRef Model As String, ByRef FwRev As Single, ByRef MemMap As Short) As Boolean
        Return False
    End Function
    Public Function ListenForAllData() As Boolean
        Return False
    End Function
    Public Function readCurrRadioData() As Boolean
        Return False
    End Function
    Public Function ProgramRadio(ByRef RadioType As Byte, ByRef Model As String, ByRef FwRev As Single, ByRef MemMap As Short) As Boolean
        Return False
    End Function
    Public Function CheckPassword() As Boolean
        Return False
    End Function
    Public Function FrmtBasedate() As String
        Return ""
    End Function
    Public Sub UpdateStatusBarText(ByVal Title As String, ByVal Detail As String)
    End Sub
    Public Sub SetStatusBar()
    End Sub
    Public Sub ResetStatusBar()
    End Sub
End Module
