' Stand-in for Windows Management (WMI), which this machine lacks. GetObject in the global namespace is
' chosen by the compiler before Microsoft.VisualBasic's, so the program's own GetObject("winmgmts:...")
' calls get a small WMI service here. Its ExecQuery("Select ... From <Class>") answers with every instance
' of the class (the program picks its rows itself) from this machine's state: volumes (DriveInfo and
' /proc/self/mountinfo), disks and partitions (/sys/block), PCI controllers and their bound drivers and
' video memory (/sys/bus/pci). There is no antivirus product here, so AntiVirusProduct answers none,
' unless the environment variable WMI_ANTIVIRUS gives products: products separated by ";", each a list
' of key=value fields separated by "|" (companyName, displayName, versionNumber,
' onAccessScanningEnabled, productUptoDate), e.g. "companyName=Acme|displayName=Acme Shield|
' versionNumber=2.1|onAccessScanningEnabled=True|productUptoDate=False".
Imports System.Reflection
Imports System.Runtime.InteropServices
Imports System.Text.RegularExpressions
Imports WindowsHost

Public Module WindowsManagement

    Public Function GetObject(Optional ByVal PathName As String = Nothing, Optional ByVal [Class] As String = Nothing) As Object
        If PathName IsNot Nothing AndAlso PathName.StartsWith("winmgmts:", StringComparison.OrdinalIgnoreCase) Then
            Return New WmiService(PathName)
        End If
        Return Interaction.GetObject(PathName, [Class])
    End Function

End Module

Namespace WindowsHost

    Public Class WmiService
        Private ReadOnly wmiNamespace As String

        ' "winmgmts:{impersonationLevel=impersonate}!\\.\root\SecurityCenter2": the namespace follows the
        ' machine name; without one it is root\cimv2.
        Public Sub New(ByVal moniker As String)
            Dim m = Regex.Match(moniker, "\\\\[^\\]+\\(.+)$")
            wmiNamespace = If(m.Success, m.Groups(1).Value, "root\cimv2").ToLowerInvariant()
        End Sub

        Public Function ExecQuery(ByVal query As String) As Object
            Dim m = Regex.Match(query, "^\s*select\s+.+?\s+from\s+(\w+)\s*$", RegexOptions.IgnoreCase Or RegexOptions.Singleline)
            If Not m.Success Then Throw New COMException("Invalid query", &H80041017)
            Return Instances(m.Groups(1).Value.ToLowerInvariant())
        End Function

        Private Function Instances(ByVal wmiClass As String) As List(Of Object)
            If wmiClass = "antivirusproduct" AndAlso wmiNamespace.StartsWith("root\securitycenter") Then Return AntiVirusProducts()
            If wmiNamespace = "root\cimv2" Then
                Select Case wmiClass
                    Case "win32_operatingsystem"
                        Return New List(Of Object) From {New Win32_OperatingSystem}
                    Case "win32_logicaldisk"
                        Return LogicalDisks()
                    Case "win32_diskdrive"
                        Return DiskDrives()
                    Case "win32_diskpartition"
                        Return DiskPartitions()
                    Case "win32_videocontroller"
                        Return PciDevices("03").Select(Function(d) CObj(New Win32_VideoController With {.AdapterRAM = ReadLong(Path.Combine(d, "mem_info_vram_total"))})).ToList()
                    Case "win32_idecontroller"
                        ' IDE and SATA (AHCI) controllers, which Windows lists as IDE ATA/ATAPI controllers.
                        Return PciDevices("0101", "0106").Select(Function(d) CObj(New Win32_IDEController With {.DeviceID = PnpId(d)})).ToList()
                    Case "win32_pnpsigneddriver"
                        ' The provider of a device's driver is the name of the driver bound to it (e.g. "nvidia"
                        ' for NVIDIA's own, "ahci" for the kernel's), empty when none is bound.
                        Return PciDevices("").Select(Function(d) CObj(New Win32_PnPSignedDriver With {.DeviceID = PnpId(d), .DriverProviderName = If(File.ReadAllLines(Path.Combine(d, "uevent")).Where(Function(l) l.StartsWith("DRIVER=")).Select(Function(l) l.Substring(7)).FirstOrDefault(), "")})).ToList()
                End Select
            End If
            Throw New COMException("Invalid class " & wmiClass & " in " & wmiNamespace, &H80041010)
        End Function

        Private Shared Function AntiVirusProducts() As List(Of Object)
            Dim products As New List(Of Object)
            For Each product In (If(Environment.GetEnvironmentVariable("WMI_ANTIVIRUS"), "")).Split(New Char() {";"c}, StringSplitOptions.RemoveEmptyEntries)
                Dim av As New AntiVirusProduct
                For Each field In product.Split("|"c)
                    Dim kv = field.Split(New Char() {"="c}, 2)
                    Dim p = GetType(AntiVirusProduct).GetProperty(kv(0).Trim(), BindingFlags.IgnoreCase Or BindingFlags.Public Or BindingFlags.Instance)
                    If p Is Nothing OrElse kv.Length < 2 Then Throw New ArgumentException("WMI_ANTIVIRUS: not a key=value of AntiVirusProduct: " & field)
                    p.SetValue(av, Convert.ChangeType(kv(1).Trim(), p.PropertyType))
                Next
                products.Add(av)
            Next
            Return products
        End Function

        ' /proc/self/mountinfo: "id parent major:minor root mountpoint options ... - fstype source ...".
        Private Shared Function MountInfo(ByVal mountPoint As String) As String()
            Dim line = File.ReadAllLines("/proc/self/mountinfo").LastOrDefault(Function(l) l.Split(" "c)(4) = mountPoint)
            If line Is Nothing Then Return New String() {"", "", ""}
            Dim tail = line.Substring(line.IndexOf(" - ") + 3).Split(" "c)
            Return New String() {line.Split(" "c)(2), tail(0), tail(1)}
        End Function

        Private Shared Function LogicalDisks() As List(Of Object)
            Dim disks As New List(Of Object)
            For Each d In DriveInfo.GetDrives().Where(Function(x) x.IsReady)
                Dim info = MountInfo(d.Name)
                Dim description = "Local Fixed Disk"
                Select Case d.DriveType
                    Case DriveType.Removable : description = "Removable Disk"
                    Case DriveType.Network : description = "Network Connection"
                    Case DriveType.CDRom : description = "CD-ROM Disc"
                    Case DriveType.Ram : description = "RAM Disk"
                End Select
                ' A volume's name is its file system label, where one links to the volume's device.
                Dim label = ""
                If Directory.Exists("/dev/disk/by-label") Then
                    label = Directory.GetFileSystemEntries("/dev/disk/by-label").Where(Function(l) Path.GetFullPath(Path.Combine("/dev/disk/by-label", LinkTarget(l))) = info(2)).Select(Function(l) Regex.Unescape(Path.GetFileName(l).Replace("\x", "\u00"))).FirstOrDefault()
                End If
                disks.Add(New Win32_LogicalDisk With {.DeviceID = d.Name, .Size = d.TotalSize, .FreeSpace = d.TotalFreeSpace, .Description = description,
                          .FileSystem = If(info(1) = "", d.DriveFormat, info(1)), .VolumeName = If(label, "")})
            Next
            Return disks
        End Function

        ' Physical disks are the block devices with a device behind them (not loop or zram).
        Private Shared Function DiskNames() As List(Of String)
            Return Directory.GetDirectories("/sys/block").Where(Function(b) Directory.Exists(Path.Combine(b, "device"))).Select(Function(b) Path.GetFileName(b)).OrderBy(Function(n) n, StringComparer.Ordinal).ToList()
        End Function

        Private Shared Function DiskDrives() As List(Of Object)
            Dim names = DiskNames()
            Return names.Select(Function(n, i) CObj(New Win32_DiskDrive With {.Index = CUInt(i),
                .SerialNumber = If(ReadText("/sys/block/" & n & "/serial"), If(ReadText("/sys/block/" & n & "/device/serial"), ""))})).ToList()
        End Function

        ' A disk's partitions; a disk formatted whole (no partition table) is its own partition. The boot
        ' partition is the one that holds the volume mounted at "/".
        Private Shared Function DiskPartitions() As List(Of Object)
            Dim rootDevice = MountInfo("/")(0)
            Dim partitions As New List(Of Object)
            Dim names = DiskNames()
            For i = 0 To names.Count - 1
                Dim disk = "/sys/block/" & names(i)
                Dim parts = Directory.GetDirectories(disk).Where(Function(p) File.Exists(Path.Combine(p, "partition"))).OrderBy(Function(p) CInt(ReadText(Path.Combine(p, "partition")))).ToList()
                If parts.Count = 0 Then parts.Add(disk)
                For Each p In parts
                    partitions.Add(New Win32_DiskPartition With {.DiskIndex = CUInt(i), .BootPartition = ReadText(Path.Combine(p, "dev")) = rootDevice})
                Next
            Next
            Return partitions
        End Function

        ' PCI devices whose class code (hex, "0x010601") starts with one of the given prefixes.
        Private Shared Function PciDevices(ByVal ParamArray classPrefixes As String()) As List(Of String)
            If Not Directory.Exists("/sys/bus/pci/devices") Then Return New List(Of String)
            Return Directory.GetDirectories("/sys/bus/pci/devices").Where(
                Function(d)
                    Dim classCode = ReadText(Path.Combine(d, "class")).Substring(2)
                    Return classPrefixes.Any(Function(c) classCode.StartsWith(c))
                End Function).OrderBy(Function(d) d, StringComparer.Ordinal).ToList()
        End Function

        ' Windows' device instance id of a PCI device: PCI\VEN_v&DEV_d&SUBSYS_sd sv&REV_r\<instance>,
        ' with the PCI address as the instance.
        Private Shared Function PnpId(ByVal d As String) As String
            Dim hex = Function(f As String) ReadText(Path.Combine(d, f)).Substring(2).ToUpperInvariant()
            Return "PCI\VEN_" & hex("vendor") & "&DEV_" & hex("device") & "&SUBSYS_" & hex("subsystem_device") & hex("subsystem_vendor") & "&REV_" & hex("revision") & "\" & Path.GetFileName(d)
        End Function

        Private Shared Function ReadText(ByVal file As String) As String
            Return If(System.IO.File.Exists(file), System.IO.File.ReadAllText(file).Trim(), Nothing)
        End Function

        <DllImport("libc", SetLastError:=True)>
        Private Shared Function readlink(ByVal path As String, ByVal buffer As Byte(), ByVal size As IntPtr) As IntPtr
        End Function

        Private Shared Function LinkTarget(ByVal link As String) As String
            Dim buffer(4095) As Byte
            Return Text.Encoding.UTF8.GetString(buffer, 0, Math.Max(0, readlink(link, buffer, CType(buffer.Length, IntPtr)).ToInt32()))
        End Function

        Private Shared Function ReadLong(ByVal file As String) As Object
            Dim text = ReadText(file)
            Return If(text Is Nothing, Nothing, CObj(CLng(text)))
        End Function
    End Class

    Public Class AntiVirusProduct
        Public Property companyName As String
        Public Property displayName As String
        Public Property versionNumber As String
        Public Property onAccessScanningEnabled As Boolean
        Public Property productUptoDate As Boolean
    End Class

    Public Class Win32_OperatingSystem
        ' The running system lives on the volume mounted at "/".
        Public ReadOnly Property SystemDrive As String = "/"
    End Class

    Public Class Win32_LogicalDisk
        Public Property DeviceID As String
        Public Property Size As Long
        Public Property FreeSpace As Long
        Public Property Description As String
        Public Property FileSystem As String
        Public Property VolumeName As String
    End Class

    Public Class Win32_DiskDrive
        Public Property Index As UInteger
        Public Property SerialNumber As String
    End Class

    Public Class Win32_DiskPartition
        Public Property DiskIndex As UInteger
        Public Property BootPartition As Boolean
    End Class

    Public Class Win32_VideoController
        Public Property AdapterRAM As Object
    End Class

    Public Class Win32_IDEController
        Public Property DeviceID As String
    End Class

    Public Class Win32_PnPSignedDriver
        Public Property DeviceID As String
        Public Property DriverProviderName As String
    End Class

End Namespace
