' Stand-in for WMI behind System.Management, which Mono does not have.
' It answers the queries that the program makes from what Linux tells of this machine:
' a disk's SerialNumber from /sys/block and the processor's ProcessorId from /proc/cpuinfo.
' A class or property that it does not know answers no objects.
Imports System.IO
Imports System.Text.RegularExpressions

Namespace Global.System.Management

    Public Class ManagementObject
        Private ReadOnly properties As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)

        Friend Sub New(ByVal propertyName As String, ByVal value As Object)
            properties(propertyName) = value
        End Sub

        Default Public ReadOnly Property Item(ByVal propertyName As String) As Object
            Get
                Return properties(propertyName)
            End Get
        End Property
    End Class

    Public Class ManagementObjectCollection
        Inherits List(Of ManagementObject)
    End Class

    Public Class ManagementObjectSearcher
        Private ReadOnly queryString As String

        Public Sub New(ByVal queryString As String)
            Me.queryString = queryString
        End Sub

        Public Function [Get]() As ManagementObjectCollection
            Dim result As New ManagementObjectCollection()
            Dim m As Match = Regex.Match(queryString, "^\s*SELECT\s+(.+?)\s+FROM\s+(\w+)\s*$", RegexOptions.IgnoreCase)
            Dim propertyName As String
            Dim value As String
            Select Case m.Groups(2).Value.ToLowerInvariant()
                Case "win32_physicalmedia", "win32_diskdrive"
                    propertyName = "SerialNumber"
                    value = DiskSerialNumber()
                Case "win32_processor"
                    propertyName = "ProcessorId"
                    value = ProcessorId()
                Case Else
                    Return result
            End Select
            Dim asked As String() = m.Groups(1).Value.Split(","c).Select(Function(name) name.Trim()).ToArray()
            If value <> "" AndAlso asked.Any(Function(name) name = "*" OrElse String.Equals(name, propertyName, StringComparison.OrdinalIgnoreCase)) Then
                result.Add(New ManagementObject(propertyName, value))
            End If
            Return result
        End Function

        ' The serial that the kernel reports for the first disk that has one.
        Private Shared Function DiskSerialNumber() As String
            If Not Directory.Exists("/sys/block") Then Return ""
            For Each disk As String In Directory.GetDirectories("/sys/block").OrderBy(Function(name) name, StringComparer.Ordinal)
                For Each serialFile As String In {Path.Combine(disk, "serial"), Path.Combine(disk, "device", "serial")}
                    Dim serial As String = If(File.Exists(serialFile), File.ReadAllText(serialFile).Trim(), "")
                    If serial <> "" Then Return serial
                Next
            Next
            Return ""
        End Function

        ' The identifying lines of the first processor: vendor, family, model and stepping, or on Arm implementer, part and revision.
        Private Shared Function ProcessorId() As String
            If Not File.Exists("/proc/cpuinfo") Then Return ""
            Dim keys As String() = {"vendor_id", "cpu family", "model", "stepping", "CPU implementer", "CPU part", "CPU revision"}
            Dim values As New Dictionary(Of String, String)
            For Each line As String In File.ReadLines("/proc/cpuinfo")
                If line.Trim() = "" AndAlso values.Count > 0 Then Exit For
                Dim colon As Integer = line.IndexOf(":"c)
                If colon < 0 Then Continue For
                Dim key As String = line.Substring(0, colon).Trim()
                If keys.Contains(key) AndAlso Not values.ContainsKey(key) Then values(key) = line.Substring(colon + 1).Trim()
            Next
            Return String.Join("-", keys.Where(Function(key) values.ContainsKey(key)).Select(Function(key) values(key)))
        End Function
    End Class

End Namespace
