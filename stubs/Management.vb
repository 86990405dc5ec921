' Stand-in for WMI (System.Management), which Mono does not implement. It answers the Win32_*
' classes that frm_Infomation asks for from this machine: /proc, /etc/os-release, /sys, Environment
' and DriveInfo. What this machine doesn't tell is Nothing.
Imports System.IO

Namespace System.Management

    Public Class ObjectQuery
        Public Property QueryString As String = ""
    End Class

    Public Class PropertyData
        Public Property Value As Object
    End Class

    Public Class PropertyDataCollection
        Private ReadOnly values As Dictionary(Of String, Object)

        Friend Sub New(values As Dictionary(Of String, Object))
            Me.values = values
        End Sub

        Default Public ReadOnly Property Item(name As String) As PropertyData
            Get
                Dim value As Object = Nothing
                ' A name not held gives a PropertyData whose Value is Nothing, where the real
                ' collection throws a ManagementException for a property the class lacks.
                values.TryGetValue(name, value)
                Return New PropertyData With {.Value = value}
            End Get
        End Property
    End Class

    Public Class ManagementObject
        Implements IDisposable
        Private values As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
        Private ReadOnly str_Path As String

        Friend Sub New(values As Dictionary(Of String, Object))
            Me.values = values
        End Sub

        ' A path such as Win32_LogicalDisk.DeviceID="C:", read by Get.
        Public Sub New(path As String)
            str_Path = path
        End Sub

        Public Sub [Get]()
            ' Only the text after the first "=" is used, and the path is always treated as a
            ' Win32_LogicalDisk, whereas the real Get binds to whichever class the path names.
            Dim key As String = str_Path.Substring(str_Path.IndexOf("="c) + 1).Trim(""""c)
            values = Machine.LogicalDisk(key)
        End Sub

        Default Public ReadOnly Property Item(name As String) As Object
            Get
                Dim value As Object = Nothing
                values.TryGetValue(name, value)
                Return value
            End Get
        End Property

        Public ReadOnly Property Properties As PropertyDataCollection
            Get
                Return New PropertyDataCollection(values)
            End Get
        End Property

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

    Public Class ManagementObjectCollection
        Implements IEnumerable(Of ManagementObject), IDisposable
        Private ReadOnly items As List(Of ManagementObject)

        Friend Sub New(items As List(Of ManagementObject))
            Me.items = items
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return items.Count
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator(Of ManagementObject) Implements IEnumerable(Of ManagementObject).GetEnumerator
            Return items.GetEnumerator()
        End Function

        Private Function GetEnumerator1() As IEnumerator Implements IEnumerable.GetEnumerator
            Return items.GetEnumerator()
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

    Public Class ManagementObjectSearcher
        Public ReadOnly Property Query As New ObjectQuery

        ' SELECT * FROM class
        Public Function [Get]() As ManagementObjectCollection
            ' The class is taken as the query's last word, so a WHERE clause is not applied,
            ' unlike the real searcher, which runs the whole WQL query.
            Return Machine.Instances(Query.QueryString.Substring(Query.QueryString.LastIndexOf(" "c) + 1))
        End Function
    End Class

    Public Class ManagementClass
        Implements IDisposable
        Private ReadOnly str_Class As String

        Public Sub New(className As String)
            str_Class = className
        End Sub

        Public Function GetInstances() As ManagementObjectCollection
            Return Machine.Instances(str_Class)
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

    ' What this machine tells of itself, in the shape of the WMI classes.
    Friend Module Machine

        Friend Function Instances(className As String) As ManagementObjectCollection
            Dim items As New List(Of ManagementObject)
            Select Case className.ToLowerInvariant()
                Case "win32_operatingsystem"
                    Dim os = ReadPairs("/etc/os-release", "="c)
                    Dim mem = ReadPairs("/proc/meminfo", ":"c)
                    ' Values are strings or Nothing read from files, where real WMI gives typed
                    ' numbers such as UInt64; MemTotal's first word is in kB, the unit of the real
                    ' TotalVisibleMemorySize.
                    items.Add(Instance(
                        "Caption", Lookup(os, "PRETTY_NAME"),
                        "Version", Environment.OSVersion.Version.ToString(),
                        "CSDVersion", Nothing,
                        "WindowsDirectory", Path.GetDirectoryName(GetType(Object).Assembly.Location),
                        "SerialNumber", ReadText("/etc/machine-id"),
                        "InstallDate", Directory.GetCreationTime("/").ToString("yyyyMMddHHmmss") & ".000000+000",
                        "TotalVisibleMemorySize", If(Lookup(mem, "MemTotal") Is Nothing, Nothing, Lookup(mem, "MemTotal").Split(" "c)(0))))
                Case "win32_computersystem"
                    items.Add(Instance("Manufacturer", ReadText("/sys/class/dmi/id/sys_vendor"), "Model", ReadText("/sys/class/dmi/id/product_name")))
                Case "win32_bios"
                    items.Add(Instance("SerialNumber", ReadText("/sys/class/dmi/id/product_serial")))
                Case "win32_processor"
                    Dim cpu = ReadPairs("/proc/cpuinfo", ":"c)
                    Dim architecture As Object = Nothing
                    Select Case Runtime.InteropServices.RuntimeInformation.OSArchitecture
                        Case Runtime.InteropServices.Architecture.X86 : architecture = 0
                        Case Runtime.InteropServices.Architecture.Arm : architecture = 5
                        Case Runtime.InteropServices.Architecture.X64 : architecture = 9
                        Case Runtime.InteropServices.Architecture.Arm64 : architecture = 12
                    End Select
                    items.Add(Instance("Name", Lookup(cpu, "model name"), "Architecture", architecture,
                                       "NumberOfCores", If(Lookup(cpu, "cpu cores"), CObj(Environment.ProcessorCount))))
                Case "win32_videocontroller"
                    For Each card As String In If(Directory.Exists("/sys/class/drm"), Directory.GetDirectories("/sys/class/drm", "card?"), New String() {})
                        items.Add(Instance("Description", Lookup(ReadPairs(Path.Combine(card, "device", "uevent"), "="c), "DRIVER")))
                    Next
            End Select
            ' A class not handled above gives an empty collection, where real WMI reports an
            ' invalid class with a ManagementException.
            Return New ManagementObjectCollection(items)
        End Function

        Friend Function LogicalDisk(deviceID As String) As Dictionary(Of String, Object)
            Dim values As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
            Try
                Dim drive As New DriveInfo(deviceID)
                values("Size") = drive.TotalSize
                values("FreeSpace") = drive.TotalFreeSpace
                values("VolumeName") = drive.VolumeLabel
            Catch ex As Exception
                ' A mount that can't be read has no values.
            End Try
            Return values
        End Function

        Private Function Instance(ParamArray pairs() As Object) As ManagementObject
            Dim values As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
            For i = 0 To pairs.Length - 1 Step 2
                values(CStr(pairs(i))) = pairs(i + 1)
            Next
            Return New ManagementObject(values)
        End Function

        Private Function ReadText(file As String) As String
            Try
                Return IO.File.ReadAllText(file).Trim()
            Catch ex As Exception
                Return Nothing
            End Try
        End Function

        ' "name=value" or "name : value" lines; the first of each name.
        Private Function ReadPairs(file As String, separator As Char) As Dictionary(Of String, String)
            Dim pairs As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
            For Each line As String In If(ReadText(file), "").Split(ControlChars.Lf)
                Dim at As Integer = line.IndexOf(separator)
                If at > 0 AndAlso Not pairs.ContainsKey(line.Substring(0, at).Trim()) Then
                    pairs(line.Substring(0, at).Trim()) = line.Substring(at + 1).Trim().Trim(""""c)
                End If
            Next
            Return pairs
        End Function

        Private Function Lookup(pairs As Dictionary(Of String, String), name As String) As String
            Dim value As String = Nothing
            pairs.TryGetValue(name, value)
            Return value
        End Function
    End Module

End Namespace
