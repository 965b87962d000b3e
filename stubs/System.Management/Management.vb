' Stands in for Windows' WMI (System.Management) on this machine; Mono's System.Management throws
' NotImplementedException. Holds only what the About dialog calls. Instances of Win32_OperatingSystem,
' Win32_ComputerSystem, Win32_bios, Win32_processor and Win32_LogicalDisk are read from
' /etc/os-release, /proc and /sys each time they are asked for. A file that can't be read gives "".
Imports System.Collections.Generic
Imports System.Runtime.InteropServices
Imports System.Text.RegularExpressions

Namespace System.Management

    ''' <summary>
    ''' One WMI instance. Property names match case-insensitively, as in WMI; an unknown name throws.
    ''' </summary>
    Public Class ManagementBaseObject
        Friend ReadOnly Properties As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)

        Default Public ReadOnly Property Item(ByVal propertyName As String) As Object
            Get
                Return Properties(propertyName)
            End Get
        End Property
    End Class

    Public Class ManagementObject
        Inherits ManagementBaseObject
    End Class

    Public Class ManagementObjectCollection
        Inherits List(Of ManagementObject)
    End Class

    ''' <summary>
    ''' Takes a class name ("Win32_bios") or a WQL text ("SELECT * FROM Win32_OperatingSystem"),
    ''' whose word after FROM is the class. WHERE clauses are not read.
    ''' </summary>
    Public Class SelectQuery
        Public ReadOnly ClassName As String

        Public Sub New(ByVal queryOrClassName As String)
            Dim m As Match = Regex.Match(queryOrClassName, "\bfrom\s+(\w+)", RegexOptions.IgnoreCase)
            ClassName = If(m.Success, m.Groups(1).Value, queryOrClassName.Trim())
        End Sub
    End Class

    Public Class ManagementObjectSearcher
        Private ReadOnly query As SelectQuery

        Public Sub New(ByVal queryString As String)
            Me.New(New SelectQuery(queryString))
        End Sub

        Public Sub New(ByVal query As SelectQuery)
            Me.query = query
        End Sub

        Public Function [Get]() As ManagementObjectCollection
            Return Machine.Instances(query.ClassName)
        End Function
    End Class

    Public Class ManagementClass
        Private ReadOnly className As String

        Public Sub New(ByVal path As String)
            className = path
        End Sub

        ''' <summary>
        ''' Returns at once and, as WMI does, raises the observer's ObjectReady once per instance
        ''' later, on a thread of its own. An exception in a handler stays in that task.
        ''' </summary>
        Public Sub GetInstances(ByVal watcher As ManagementOperationObserver)
            Threading.Tasks.Task.Run(Sub()
                                         For Each obj As ManagementObject In Machine.Instances(className)
                                             watcher.OnObjectReady(obj)
                                         Next
                                     End Sub)
        End Sub
    End Class

    Public Delegate Sub ObjectReadyEventHandler(ByVal sender As Object, ByVal e As ObjectReadyEventArgs)

    Public Class ObjectReadyEventArgs
        Inherits EventArgs
        Public ReadOnly NewObject As ManagementBaseObject

        Friend Sub New(ByVal newObject As ManagementBaseObject)
            Me.NewObject = newObject
        End Sub
    End Class

    Public Class ManagementOperationObserver
        Public Event ObjectReady As ObjectReadyEventHandler

        Friend Sub OnObjectReady(ByVal obj As ManagementBaseObject)
            RaiseEvent ObjectReady(Me, New ObjectReadyEventArgs(obj))
        End Sub
    End Class

    ''' <summary>
    ''' Builds the instances of a class from this machine. Only the properties the About dialog
    ''' reads are filled, with WMI's units: bytes for sizes and WMI's DriveType numbers.
    ''' </summary>
    Friend Class Machine

        Public Shared Function Instances(ByVal className As String) As ManagementObjectCollection
            Dim list As New ManagementObjectCollection
            Select Case className.ToLowerInvariant()
                Case "win32_operatingsystem"
                    Dim osRelease As String() = ReadLines("/etc/os-release")
                    Dim vendor As String = Field(osRelease, "VENDOR_NAME", "="c)
                    list.Add(NewObject("Manufacturer", If(vendor <> "", vendor, Field(osRelease, "NAME", "="c)),
                                       "Name", Field(osRelease, "PRETTY_NAME", "="c),
                                       "Version", ReadText("/proc/sys/kernel/osrelease"),
                                       "CSName", Environment.MachineName,
                                       "WindowsDirectory", Environment.GetFolderPath(Environment.SpecialFolder.Windows)))
                Case "win32_computersystem"
                    Dim memKB As String = Field(ReadLines("/proc/meminfo"), "MemTotal", ":"c)
                    list.Add(NewObject("Manufacturer", ReadText("/sys/class/dmi/id/sys_vendor"),
                                       "Model", ReadText("/sys/class/dmi/id/product_name"),
                                       "SystemType", SystemType(),
                                       "TotalPhysicalMemory", CULng(Val(memKB)) * 1024UL))
                Case "win32_bios"
                    list.Add(NewObject("Version", ReadText("/sys/class/dmi/id/bios_version")))
                Case "win32_processor"
                    ' WMI gives one instance per processor package, i.e. per "physical id".
                    Dim seen As New List(Of String)
                    For Each block As String In Regex.Split(ReadText("/proc/cpuinfo"), "\n\s*\n")
                        Dim lines As String() = block.Split(ChrW(10))
                        Dim package As String = Field(lines, "physical id", ":"c)
                        If block.Trim() = "" OrElse seen.Contains(package) Then Continue For
                        seen.Add(package)
                        list.Add(NewObject("Caption", ProcessorCaption(lines)))
                    Next
                Case "win32_logicaldisk"
                    ' File systems that /proc/filesystems marks "nodev" have no device behind them
                    ' (proc, tmpfs, cgroup...) and are skipped, except network ones.
                    Dim nodev As New List(Of String)
                    For Each line As String In ReadLines("/proc/filesystems")
                        If line.StartsWith("nodev") Then nodev.Add(line.Substring(5).Trim())
                    Next
                    Dim seen As New List(Of String)
                    For Each line As String In ReadLines("/proc/mounts")
                        Dim f As String() = line.Split(" "c)
                        If f.Length < 3 Then Continue For
                        Dim dir As String = Unescape(f(1), "\\([0-7]{3})", 8)
                        If seen.Contains(dir) OrElse Not IO.Directory.Exists(dir) Then Continue For
                        Dim drive As New IO.DriveInfo(dir)
                        If nodev.Contains(f(2)) AndAlso drive.DriveType <> IO.DriveType.Network Then Continue For
                        seen.Add(dir)
                        ' IO.DriveType numbers the kinds as WMI's DriveType does (2 removable, 3 local,
                        ' 4 network, 5 CD, 6 RAM disk). FreeSpace is what df shows as available: blocks
                        ' reserved for root are left out.
                        list.Add(NewObject("Name", dir,
                                           "VolumeName", VolumeLabel(Unescape(f(0), "\\([0-7]{3})", 8)),
                                           "DriveType", CUInt(drive.DriveType),
                                           "Size", CULng(drive.TotalSize),
                                           "FreeSpace", CULng(drive.AvailableFreeSpace)))
                    Next
                Case Else
                    Throw New ArgumentException("No such WMI class here: " & className)
            End Select
            Return list
        End Function

        Private Shared Function NewObject(ByVal ParamArray namesAndValues As Object()) As ManagementObject
            Dim obj As New ManagementObject
            For i As Integer = 0 To namesAndValues.Length - 1 Step 2
                obj.Properties(CStr(namesAndValues(i))) = namesAndValues(i + 1)
            Next
            Return obj
        End Function

        ''' <summary>
        ''' WMI's form, e.g. "AMD64 Family 26 Model 2 Stepping 1"; where /proc/cpuinfo has no
        ''' family (non-x86), its model name.
        ''' </summary>
        Private Shared Function ProcessorCaption(ByVal lines As String()) As String
            Dim family As String = Field(lines, "cpu family", ":"c)
            If family = "" Then Return Field(lines, "model name", ":"c)
            Dim arch As String = "x86"
            If Environment.Is64BitOperatingSystem Then
                arch = If(Field(lines, "vendor_id", ":"c) = "GenuineIntel", "Intel64", "AMD64")
            End If
            Return arch & " Family " & family & " Model " & Field(lines, "model", ":"c) & " Stepping " & Field(lines, "stepping", ":"c)
        End Function

        ''' <summary>
        ''' WMI's form, e.g. "x64-based PC", from the kernel's machine name (uname -m).
        ''' </summary>
        Private Shared Function SystemType() As String
            Dim arch As String = ReadText("/proc/sys/kernel/arch")
            Select Case arch
                Case "" : Return ""
                Case "x86_64" : arch = "x64"
                Case "i386", "i486", "i586", "i686" : arch = "X86"
                Case "aarch64" : arch = "ARM64"
            End Select
            Return arch & "-based PC"
        End Function

        ''' <summary>
        ''' The label udev lists for a block device in /dev/disk/by-label, or "" when it has none.
        ''' Both sides are compared by the device node their link points to.
        ''' </summary>
        Private Shared Function VolumeLabel(ByVal device As String) As String
            Const byLabel As String = "/dev/disk/by-label"
            If Not IO.Directory.Exists(byLabel) Then Return ""
            Dim node As String = IO.Path.GetFileName(LinkTarget(device))
            For Each link As String In IO.Directory.GetFileSystemEntries(byLabel)
                If IO.Path.GetFileName(LinkTarget(link)) = node Then Return Unescape(IO.Path.GetFileName(link), "\\x([0-9a-fA-F]{2})", 16)
            Next
            Return ""
        End Function

        <DllImport("libc", SetLastError:=True)>
        Private Shared Function readlink(ByVal path As String, ByVal buf As Byte(), ByVal bufsiz As IntPtr) As IntPtr
        End Function

        ' Where a symbolic link points, or the path itself when it is not a link.
        Private Shared Function LinkTarget(ByVal path As String) As String
            Dim buf(4095) As Byte
            Dim n As Integer = readlink(path, buf, New IntPtr(buf.Length)).ToInt32()
            Return If(n > 0, Text.Encoding.UTF8.GetString(buf, 0, n), path)
        End Function

        ' Turns escapes such as \040 (/proc/mounts, octal) or \x20 (udev, hex) back into characters.
        Private Shared Function Unescape(ByVal s As String, ByVal pattern As String, ByVal radix As Integer) As String
            Return Regex.Replace(s, pattern, Function(m) ChrW(Convert.ToInt32(m.Groups(1).Value, radix)))
        End Function

        ' The value after the first "key<sep>" line, quotes removed (os-release, /proc/cpuinfo, /proc/meminfo).
        Private Shared Function Field(ByVal lines As String(), ByVal key As String, ByVal sep As Char) As String
            For Each line As String In lines
                Dim i As Integer = line.IndexOf(sep)
                If i > 0 AndAlso line.Substring(0, i).Trim() = key Then Return line.Substring(i + 1).Trim().Trim(""""c)
            Next
            Return ""
        End Function

        Private Shared Function ReadLines(ByVal path As String) As String()
            Dim text As String = ReadText(path)
            Return If(text = "", New String() {}, text.Split(ChrW(10)))
        End Function

        Private Shared Function ReadText(ByVal path As String) As String
            Try
                Return IO.File.ReadAllText(path).Trim()
            Catch ex As Exception When TypeOf ex Is IO.IOException OrElse TypeOf ex Is UnauthorizedAccessException
                Return ""
            End Try
        End Function
    End Class

End Namespace
