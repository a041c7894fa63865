'---------------------------------------------------------------------------------------------------
' Stand-in for Windows' device-change broadcast, which Mono lacks. Windows sends WM_DEVICECHANGE
' (&H219) with wParam 7 (DBT_DEVNODES_CHANGED) to the top-level windows when a device is plugged in
' or pulled out. Here the USB device list is usb-devices.txt (see Management.vb): from the program's
' first WMI query on, while it runs, this looks at that file every 250 ms and, when it appears,
' changes or goes away, hands the message to each open form on its UI thread, through its WndProc.
'---------------------------------------------------------------------------------------------------
Friend Module DeviceChange

    Private Const WM_DEVICECHANGE As Integer = &H219
    Private Const DBT_DEVNODES_CHANGED As Integer = 7

    Private Watch As Threading.Timer
    Private Last As String

    '---
    ' Starts looking at the device list; once is enough.
    '---
    Friend Sub Start()
        If Watch IsNot Nothing Then Return
        Last = ReadList()
        Watch = New Threading.Timer(AddressOf Look, Nothing, 250, 250)
    End Sub

    Private Sub Look(ByVal state As Object)
        Dim Seen As String = ReadList()
        Dim Forms As Form()
        If String.Equals(Seen, Last) Then Return
        Try
            Forms = Application.OpenForms.Cast(Of Form)().ToArray()
        Catch ex As InvalidOperationException
            Return                              ' a form opened or closed meanwhile: next time
        End Try
        Last = Seen
        For Each f As Form In Forms
            If f.IsHandleCreated Then f.BeginInvoke(New Action(Of Form)(AddressOf Deliver), f)
        Next
    End Sub

    Private Sub Deliver(ByVal f As Form)
        Dim m As Message = Message.Create(f.Handle, WM_DEVICECHANGE, New IntPtr(DBT_DEVNODES_CHANGED), IntPtr.Zero)
        GetType(Control).GetMethod("WndProc", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(f, New Object() {m})
    End Sub

    '--- the device list as it stands; Nothing while there is none
    Private Function ReadList() As String
        Try
            Return File.ReadAllText("usb-devices.txt")
        Catch ex As IOException
            Return Nothing
        End Try
    End Function

End Module
