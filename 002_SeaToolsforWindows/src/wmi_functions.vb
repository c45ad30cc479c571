Option Compare Text

' Windows Management queries of the program: video memory, IDE controllers, driver provider and
' the boot drive. Asked late-bound, the way GetAVInfo asks.
Module wmi_functions

    ''' <summary>
    ''' Returns the largest AdapterRAM over all video controllers; the function name holds the
    ''' running maximum from 0, so no controllers give 0.
    ''' </summary>
    Function GetVideoRamSize() As Double
        Dim objItem As Object
        ' AdapterRAM is empty when an adapter does not tell; the largest adapter counts.
        For Each objItem In GetObject("winmgmts:\\.\root\cimv2").ExecQuery("Select AdapterRAM From Win32_VideoController")
            ' For example, adapters reporting 268435456 and 1073741824 leave 1073741824.
            GetVideoRamSize = Math.Max(GetVideoRamSize, Val(objItem.AdapterRAM & ""))
        Next
    End Function

    ''' <summary>
    ''' Collects each IDE controller's DeviceID in query order; no controllers give an empty array.
    ''' </summary>
    Function WMI_IDE_Query() As String()
        Dim objItem As Object
        Dim deviceIds As New List(Of String)
        For Each objItem In GetObject("winmgmts:\\.\root\cimv2").ExecQuery("Select DeviceID From Win32_IDEController")
            deviceIds.Add(CStr(objItem.DeviceID))
        Next
        Return deviceIds.ToArray
    End Function

    ''' <summary>
    ''' Finds one device's driver provider by scanning every signed driver; stays empty when none
    ''' matches.
    ''' </summary>
    Function Driver_Provider_Query(ByVal deviceId As String) As String
        Dim objItem As Object
        Driver_Provider_Query = ""
        For Each objItem In GetObject("winmgmts:\\.\root\cimv2").ExecQuery("Select DeviceID, DriverProviderName From Win32_PnPSignedDriver")
            ' Option Compare Text makes this match ignore case; with several matching rows the
            ' last provider is kept.
            If objItem.DeviceID & "" = deviceId Then Driver_Provider_Query = objItem.DriverProviderName & ""
        Next
    End Function

    ' The volume that holds the running system (Win32_OperatingSystem.SystemDrive).
    Sub GetBootDriveInfo(ByRef properties As DriveProperties)
        ' The first query must run first, because the second matches against the drive letter it
        ' sets.
        Dim objWMIService As Object = GetObject("winmgmts:\\.\root\cimv2")
        Dim objItem As Object
        For Each objItem In objWMIService.ExecQuery("Select SystemDrive From Win32_OperatingSystem")
            properties.driveLetter = CStr(objItem.SystemDrive)
        Next
        For Each objItem In objWMIService.ExecQuery("Select * From Win32_LogicalDisk")
            ' For example, SystemDrive "C:" matches DeviceID "C:"; with no match the other fields
            ' keep the caller's values.
            If objItem.DeviceID = properties.driveLetter Then
                properties.capacity = CDbl(objItem.Size)
                properties.freeSpace = CDbl(objItem.FreeSpace)
                properties.type = CStr(objItem.Description)
                properties.fileSystem = CStr(objItem.FileSystem)
                properties.volumeName = CStr(objItem.VolumeName)
            End If
        Next
    End Sub

    ' The serial number of the disk that holds the boot partition.
    Function GetBootDriveSerialNumber() As String
        Dim objWMIService As Object = GetObject("winmgmts:\\.\root\cimv2")
        Dim objPartition As Object
        Dim objDisk As Object
        GetBootDriveSerialNumber = ""
        ' Boot partitions are matched to disks by DiskIndex against Index; the last match wins,
        ' and the result stays empty when nothing matches.
        For Each objPartition In objWMIService.ExecQuery("Select BootPartition, DiskIndex From Win32_DiskPartition")
            If objPartition.BootPartition Then
                For Each objDisk In objWMIService.ExecQuery("Select Index, SerialNumber From Win32_DiskDrive")
                    If objDisk.Index = objPartition.DiskIndex Then GetBootDriveSerialNumber = Trim(objDisk.SerialNumber & "")
                Next
            End If
        Next
    End Function

End Module
