Option Compare Text

' Windows Management queries of the program: video memory, IDE controllers, driver provider and
' the boot drive.
Module wmi_functions

    Function GetVideoRamSize() As Double
        Return 0
    End Function

    Function WMI_IDE_Query() As String()
        Return New String() {}
    End Function

    Function Driver_Provider_Query(ByVal deviceId As String) As String
        Return ""
    End Function

    Sub GetBootDriveInfo(ByRef properties As DriveProperties)
    End Sub

    Function GetBootDriveSerialNumber() As String
        Return ""
    End Function

End Module
