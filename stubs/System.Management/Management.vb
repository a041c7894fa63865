'---------------------------------------------------------------------------------------------------
' Stand-in for Windows' WMI (System.Management), which Mono does not implement.
' It answers the two queries DetectUSB.FindPorts and frmMain.FindPorts3 make, from the USB devices
' the radio stand-in has plugged in: the file usb-devices.txt in the current directory, one device a
' line, "<PnP DeviceID>|<Name>", e.g. "USB\VID_0425&PID_041C\LR000001|USB Serial Device (COM7)".
' No file = no devices. A change of the file is broadcast to the program's forms (DeviceChange.vb).
'---------------------------------------------------------------------------------------------------

'---
' A WQL query; Get() answers it from usb-devices.txt.
'---
Public Class ManagementObjectSearcher
    Implements IDisposable

    Private ReadOnly mQuery As String

    Public Sub New(ByVal queryString As String)
        mQuery = queryString
        DeviceChange.Start()
    End Sub

    Public Function [Get]() As ManagementObjectCollection
        Dim Found As New List(Of ManagementObject)
        Dim Devices As String() = ReadDevices()
        Dim Parts As String()
        Dim Wql As Match = Regex.Match(mQuery, "^\s*select\s+\*\s+from\s+(\w+)(?:\s+where\s+DeviceID\s*=\s*'(.*)')?\s*$", RegexOptions.IgnoreCase)

        If Not Wql.Success Then
            Throw New NotImplementedException(mQuery)
        End If

        ' No devices: WMI's own latency keeps a caller that asks again at once from spinning.
        If Devices.Length = 0 Then
            Threading.Thread.Sleep(200)
        End If

        For Each Line As String In Devices
            Parts = Line.Split("|"c)
            If Parts.Length < 2 Then Continue For
            Select Case Wql.Groups(1).Value.ToLowerInvariant()
                Case "win32_usbcontrollerdevice"
                    ' An object path: backslashes in the key value are doubled, as WMI writes them.
                    Found.Add(New ManagementObject("Dependent", "\\" & Environment.MachineName & "\root\cimv2:Win32_PnPEntity.DeviceID=""" & Parts(0).Replace("\", "\\") & """"))
                Case "win32_pnpentity"
                    ' A WQL string literal: a doubled backslash stands for one.
                    If String.Equals(Parts(0), Wql.Groups(2).Value.Replace("\\", "\"), StringComparison.OrdinalIgnoreCase) Then
                        Found.Add(New ManagementObject("DeviceID", Parts(0), "Name", Parts(1)))
                    End If
                Case Else
                    Throw New NotImplementedException(mQuery)
            End Select
        Next

        Return New ManagementObjectCollection(Found)
    End Function

    ' Holds no WMI handle: nothing to release.
    Public Sub Dispose() Implements IDisposable.Dispose
    End Sub

    '---
    ' The lines of usb-devices.txt; none while the file is absent (or being replaced).
    '---
    Private Shared Function ReadDevices() As String()
        Try
            Return File.ReadAllLines("usb-devices.txt")
        Catch ex As IOException
            Return New String() {}
        End Try
    End Function
End Class

'---
' The objects a query found.
'---
Public Class ManagementObjectCollection
    Implements IEnumerable, IDisposable

    Private ReadOnly mObjects As List(Of ManagementObject)

    Friend Sub New(ByVal objects As List(Of ManagementObject))
        mObjects = objects
    End Sub

    Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
        Return mObjects.GetEnumerator()
    End Function

    ' Holds no WMI enumerator: nothing to release.
    Public Sub Dispose() Implements IDisposable.Dispose
    End Sub
End Class

'---
' One WMI object: its properties by name.
'---
Public Class ManagementObject
    Private ReadOnly mValues As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)

    Friend Sub New(ByVal ParamArray namesAndValues As Object())
        For i As Integer = 0 To namesAndValues.Length - 1 Step 2
            mValues(CStr(namesAndValues(i))) = namesAndValues(i + 1)
        Next
    End Sub

    Default Public ReadOnly Property Item(ByVal propertyName As String) As Object
        Get
            Return mValues(propertyName)
        End Get
    End Property

    ' Stands in for PropertyDataCollection(name): an entry whose Value is the property's value.
    Public ReadOnly Property Properties(ByVal propertyName As String) As DictionaryEntry
        Get
            Return New DictionaryEntry(propertyName, mValues(propertyName))
        End Get
    End Property
End Class
