''' <summary>
''' Finds the COM port number of a USB device whose ID contains VID_0425&amp;PID_041C by searching
''' WMI, then raises FoundUSB. FindPorts keeps calling FindPorts2, and FindPorts2 writes the port
''' number into the shared USBComPort. Searching4Com is True while a search is running and is set
''' False when a port is found or the scan ends.
''' </summary>
Public Class DetectUSB
    Public Event FoundUSB()

    ''' <summary>
    ''' Repeats the WMI search, a quarter second apart, until FindPorts2 sets USBComPort to a nonzero
    ''' port (or the form, closing, sets it to -1), so FoundUSB is raised only after a port number is
    ''' known.
    ''' </summary>
    Public Sub FindPorts()
        USBComPort = 0
        Do While USBComPort = 0
            Call FindPorts2()
            If USBComPort = 0 Then Threading.Thread.Sleep(250)
        Loop
        If USBComPort > 0 Then
            RaiseEvent FoundUSB()
        End If
    End Sub
    ''' <summary>
    ''' Returns True only once a port has been parsed. It walks every USB controller association,
    ''' and only IDs containing the vendor/product pair lead to the second, Win32_PnPEntity query.
    ''' </summary>
    Private Function FindPorts2() As Boolean
        Dim Dependents As String
        Dim DeviceIDValue As String
        Dim DeviceIDParts As Array
        Dim DeviceName As String
        Dim POSStart As Integer
        Dim searcher As New Management.ManagementObjectSearcher("Select * from Win32_USBControllerDevice")
        Dim collection As Management.ManagementObjectCollection
        Dim PnPEntitycollection As Management.ManagementObjectCollection
        Dim retval As Boolean = False
        Searching4Com = True
        collection = searcher.Get()
        Try
        For Each queryObj As Management.ManagementObject In collection
            ' Dependent holds an object path ending in DeviceID="..."; removing the quotes and
            ' taking the text after "=" leaves the device ID that the query below uses.
            Dependents = queryObj.Properties("Dependent").Value.ToString
            DeviceIDValue = """"
            Dependents = Replace(Dependents, DeviceIDValue, "")
            DeviceIDParts = Split(Dependents, "=")
            DeviceIDValue = DeviceIDParts(1)
            If InStr(DeviceIDValue, "VID_0425&PID_041C") Then
                ' The first searcher is disposed and replaced, and the Finally block disposes
                ' whichever searcher is current.
                searcher.Dispose()
                searcher = New Management.ManagementObjectSearcher("Select * From Win32_PnPEntity Where DeviceID = '" & DeviceIDValue & "'")

                PnPEntitycollection = searcher.Get()
                Using PnPEntitycollection
                For Each queryobject2 As Management.ManagementObject In PnPEntitycollection

                    DeviceName = queryobject2("Name").ToString()
                    If InStr(DeviceName, "COM") Then
                        If InStr(queryobject2("DeviceID").ToString, "USB\VID_0425&PID_041C\") Then

                            retval = True
                            ' For the name "USB Serial Device (COM7)", "COM" starts at 20, so
                            ' POSStart is 23; ")" is at 24, so Mid takes 1 character, "7", which
                            ' is converted into USBComPort.
                            POSStart = InStr(DeviceName, "COM") + 3
                            USBComPort = Mid(DeviceName, POSStart, InStr(DeviceName, ")") - POSStart)
                            Searching4Com = False
                            Return retval

                        End If
                    End If

                Next
                End Using
            End If

        Next
        Finally
            collection.Dispose()
            searcher.Dispose()
        End Try

        Searching4Com = False

        Return retval

    End Function
End Class
