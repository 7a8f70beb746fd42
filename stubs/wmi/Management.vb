' Stand-in for System.Management, the WMI client of .NET, with the members that maru_wmi.vb calls.
' Each "SELECT ... FROM class" query is answered from this Linux machine: /etc/os-release,
' /etc/hostname, /etc/machine-id, /proc/cpuinfo, /proc/meminfo, the root drive and, where the
' kernel shows them, the firmware's DMI fields under /sys/class/dmi/id (empty where it does not).
Imports System.Collections
Imports System.IO

Namespace System.Management

    Public Class ObjectQuery
        Public Property QueryString As String = ""
    End Class

    Public Class ManagementObjectSearcher
        Public Property Query As New ObjectQuery()

        ' Answers the class named after FROM with one object.
        Public Function [Get]() As ManagementObjectCollection
            Dim words As String() = Query.QueryString.Split({" "c}, StringSplitOptions.RemoveEmptyEntries)
            Dim props As New Hashtable(StringComparer.OrdinalIgnoreCase)
            Dim machineId As String = Read("/etc/machine-id")
            Select Case words(words.Length - 1).ToLowerInvariant()
                Case "win32_operatingsystem"
                    props("csname") = Read("/etc/hostname")
                    props("caption") = OsRelease("PRETTY_NAME")
                    props("serialnumber") = machineId
                    props("installdate") = File.GetLastWriteTimeUtc("/etc/machine-id").ToString("yyyyMMddHHmmss") & ".000000+000"
                    props("systemdirectory") = "/usr/bin"
                    props("windowsdirectory") = "/usr"
                Case "win32_logicaldisk"
                    props("size") = New DriveInfo("/").TotalSize.ToString()
                    props("volumeserialnumber") = RootDevice()
                Case "win32_processor"
                    props("name") = CpuInfo("model name")
                    props("processorid") = ProcessorId()
                Case "win32_baseboard"
                    props("product") = Read("/sys/class/dmi/id/board_name")
                    props("version") = Read("/sys/class/dmi/id/board_version")
                Case "win32_computersystemproduct"
                    props("identifyingnumber") = Read("/sys/class/dmi/id/product_serial")
                    props("uuid") = Read("/sys/class/dmi/id/product_uuid")
                    If props("uuid") = "" AndAlso machineId <> "" Then props("uuid") = Guid.ParseExact(machineId, "N").ToString().ToUpperInvariant()
                Case "win32_computersystem"
                    props("manufacturer") = Read("/sys/class/dmi/id/sys_vendor")
                    props("model") = Read("/sys/class/dmi/id/product_name")
                    Dim mem As String = (From l In File.ReadAllLines("/proc/meminfo") Where l.StartsWith("MemTotal:")).First()
                    props("totalphysicalmemory") = (CLng(mem.Split({" "c}, StringSplitOptions.RemoveEmptyEntries)(1)) * 1024).ToString()
                Case Else
                    Return New ManagementObjectCollection()
            End Select
            Dim result As New ManagementObjectCollection()
            result.Add(New ManagementObject(props))
            Return result
        End Function

        ' A file's text without its line end, or "" when it cannot be read.
        Private Shared Function Read(path As String) As String
            Try
                Return File.ReadAllText(path).Trim()
            Catch ex As Exception When TypeOf ex Is IOException OrElse TypeOf ex Is UnauthorizedAccessException
                Return ""
            End Try
        End Function

        Private Shared Function OsRelease(key As String) As String
            For Each l As String In File.ReadAllLines("/etc/os-release")
                If l.StartsWith(key & "=") Then Return l.Substring(key.Length + 1).Trim(""""c)
            Next
            Return ""
        End Function

        ' The first processor's field of /proc/cpuinfo, or "" when it has none.
        Private Shared Function CpuInfo(key As String) As String
            For Each l As String In File.ReadAllLines("/proc/cpuinfo")
                Dim i As Integer = l.IndexOf(":"c)
                If i > 0 AndAlso l.Substring(0, i).Trim() = key Then Return l.Substring(i + 1).Trim()
            Next
            Return ""
        End Function

        ' Like Windows: CPUID leaf 1 as 16 hex digits, the feature bits (EDX, rebuilt from the
        ' flags) then the signature (EAX, from family, model and stepping).
        Private Shared Function ProcessorId() As String
            Dim names As String() = ("fpu vme de pse tsc msr pae mce cx8 apic - sep mtrr pge mca cmov pat pse36 pn clflush - " &
                "dts acpi mmx fxsr sse sse2 ss ht tm ia64 pbe").Split(" "c)
            Dim flags As String() = CpuInfo("flags").Split(" "c)
            Dim edx As UInteger = 0
            For bit As Integer = 0 To 31
                If flags.Contains(names(bit)) Then edx = edx Or (1UI << bit)
            Next
            Dim family As Integer = Val(CpuInfo("cpu family")), model As Integer = Val(CpuInfo("model"))
            Dim eax As Integer = CInt(Val(CpuInfo("stepping"))) Or (model And 15) << 4 Or Math.Min(family, 15) << 8 Or
                (model >> 4) << 16 Or Math.Max(family - 15, 0) << 20
            Return edx.ToString("X8") & eax.ToString("X8")
        End Function

        ' The root file system's device number (major:minor from mountinfo) as 8 hex digits.
        Private Shared Function RootDevice() As String
            For Each l As String In File.ReadAllLines("/proc/self/mountinfo")
                Dim f As String() = l.Split(" "c)
                If f(4) = "/" Then
                    Dim dev As String() = f(2).Split(":"c)
                    Return CInt(dev(0)).ToString("X4") & CInt(dev(1)).ToString("X4")
                End If
            Next
            Return ""
        End Function
    End Class

    Public Class ManagementObjectCollection
        Inherits CollectionBase

        Friend Sub Add(o As ManagementObject)
            List.Add(o)
        End Sub
    End Class

    Public Class ManagementObject
        Private ReadOnly props As Hashtable

        Friend Sub New(props As Hashtable)
            Me.props = props
        End Sub

        ' A property by its name, in any case.
        Default Public ReadOnly Property Item(propertyName As String) As Object
            Get
                Return props(propertyName)
            End Get
        End Property
    End Class

End Namespace
