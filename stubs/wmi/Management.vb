' Stand-in for System.Management (WMI), because Mono's System.Management throws NotImplementedException
' for every query. It answers the two WQL queries 002_VELDATO runs (系統綁定電腦資訊:
' Win32_NetworkAdapterConfiguration and Win32_DiskDrive) from this machine's /sys, with the members the
' code calls only. Property names are matched without regard to case, as WMI does.

Namespace System.Management

    Public Class ManagementObjectSearcher
        Private ReadOnly queryString As String

        Public Sub New(queryString As String)
            Me.queryString = queryString
        End Sub

        Public Function [Get]() As ManagementObjectCollection
            Dim m = Text.RegularExpressions.Regex.Match(queryString, "^\s*SELECT\s+\*\s+FROM\s+(\w+)\s*$",
                                                        Text.RegularExpressions.RegexOptions.IgnoreCase)
            If Not m.Success Then Throw New ManagementException("Invalid query")
            Select Case m.Groups(1).Value.ToLowerInvariant()
                Case "win32_networkadapterconfiguration" : Return New ManagementObjectCollection(NetworkAdapters())
                Case "win32_diskdrive" : Return New ManagementObjectCollection(DiskDrives())
                Case Else : Throw New ManagementException("Invalid class")
            End Select
        End Function

        Private Shared Function ReadSys(path As String) As String
            Try
                If File.Exists(path) Then Return File.ReadAllText(path).Trim()
            Catch ex As IOException
            Catch ex As UnauthorizedAccessException
            End Try
            Return Nothing
        End Function

        ' One object per interface in /sys/class/net. IPEnabled is True for a non-loopback interface that is up;
        ' MACAddress is written as WMI writes it (upper case, colons), Nothing where the interface has none.
        Private Shared Function NetworkAdapters() As List(Of ManagementObject)
            Dim list As New List(Of ManagementObject)
            Const root = "/sys/class/net"
            If Not Directory.Exists(root) Then Return list
            Dim names = Directory.GetDirectories(root).Select(Function(p) Path.GetFileName(p)).OrderBy(Function(n) n, StringComparer.Ordinal)
            For Each name In names
                Dim dir = Path.Combine(root, name)
                Dim mac = ReadSys(Path.Combine(dir, "address"))
                Dim loopback = ReadSys(Path.Combine(dir, "type")) = "772"
                Dim up = ReadSys(Path.Combine(dir, "operstate")) = "up"
                If String.IsNullOrEmpty(mac) OrElse mac = "00:00:00:00:00:00" Then mac = Nothing
                Dim mo As New ManagementObject()
                mo.Properties("IPEnabled") = (up AndAlso Not loopback)
                mo.Properties("MACAddress") = If(mac Is Nothing, Nothing, mac.ToUpperInvariant())
                list.Add(mo)
            Next
            Return list
        End Function

        ' One object per physical block device in /sys/block (those with a device link; loop, ram and zram
        ' have none). Size is in bytes as WMI gives it (the sector count times 512); Model and SerialNumber
        ' come from the device's own files, falling back to the driver's name where the device gives no model.
        Private Shared Function DiskDrives() As List(Of ManagementObject)
            Dim list As New List(Of ManagementObject)
            Const root = "/sys/block"
            If Not Directory.Exists(root) Then Return list
            Dim names = Directory.GetDirectories(root).Select(Function(p) Path.GetFileName(p)).OrderBy(Function(n) n, StringComparer.Ordinal)
            For Each name In names
                Dim dir = Path.Combine(root, name)
                Dim dev = Path.Combine(dir, "device")
                If Not Directory.Exists(dev) Then Continue For
                Dim sectors As ULong
                ULong.TryParse(ReadSys(Path.Combine(dir, "size")), sectors)
                Dim model = ReadSys(Path.Combine(dev, "model"))
                If String.IsNullOrEmpty(model) Then
                    ' The device's uevent names its driver (e.g. DRIVER=virtio_blk).
                    Dim uevent = ReadSys(Path.Combine(dev, "uevent"))
                    Dim d = If(uevent, "").Split(ControlChars.Lf).FirstOrDefault(Function(l) l.StartsWith("DRIVER="))
                    model = If(d Is Nothing, name, d.Substring(7))
                End If
                Dim serial = ReadSys(Path.Combine(dir, "serial"))
                If String.IsNullOrEmpty(serial) Then serial = ReadSys(Path.Combine(dev, "serial"))
                Dim mo As New ManagementObject()
                mo.Properties("Model") = model
                mo.Properties("SerialNumber") = serial
                mo.Properties("Size") = sectors * 512UL
                list.Add(mo)
            Next
            Return list
        End Function
    End Class

    Public Class ManagementObjectCollection
        Implements IEnumerable

        Private ReadOnly items As List(Of ManagementObject)

        Friend Sub New(items As List(Of ManagementObject))
            Me.items = items
        End Sub

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return items.GetEnumerator()
        End Function
    End Class

    Public Class ManagementObject
        Friend ReadOnly Properties As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)

        Default Public ReadOnly Property Item(propertyName As String) As Object
            Get
                If Not Properties.ContainsKey(propertyName) Then Throw New ManagementException("Not found")
                Return Properties(propertyName)
            End Get
        End Property
    End Class

    Public Class ManagementException
        Inherits Exception

        Public Sub New(message As String)
            MyBase.New(message)
        End Sub
    End Class

End Namespace
