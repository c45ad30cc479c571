Option Compare Text

' SCSI inquiry data of a drive: its tab in the drive information window and its log.
Module DriveInfo

    ''' <summary>
    ''' The inquiry lines the program holds for a SCSI, SAS or FC drive, each "label: value".
    ''' </summary>
    Function InquiryLines(ByVal device As deviceStruct) As List(Of String)
        ' The list order is the order of lines on the tab and in the log.
        Dim lines As New List(Of String)
        Dim scsi As deviceSCSIInformation = device.SCSIdeviceInfo
        lines.Add(My.Resources.RunTimeStrings.VENDOR_ID & ": " & scsi.vendorId)
        lines.Add(My.Resources.RunTimeStrings.PRODUCT_ID & ": " & device.Model)
        lines.Add(My.Resources.RunTimeStrings.PRODUCT_REV_LEVEL & ": " & device.FWRev)
        lines.Add(My.Resources.RunTimeStrings.SERIAL_NUMBER & ": " & device.Serial)
        lines.Add(My.Resources.RunTimeStrings.PERIPHERAL_DEVICE_TYPE & ": " & scsi.peripheralDeviceType)
        ' Val converts the block size text by its leading digits, so "4096" gives 4096. Empty or
        ' non-numeric text gives 0, which CapacityText turns into 512.
        lines.Add(My.Resources.RunTimeStrings.DRIVE_CAPACITY & ": " & CapacityText(device.MaxLba, Val(scsi.blockSize)))
        lines.Add(My.Resources.RunTimeStrings.MAX_LBA & ": " & device.MaxLba)
        ' The raw block size text is shown unchanged, beside the capacity derived from it.
        lines.Add(My.Resources.RunTimeStrings.BLOCK_SIZE & ": " & scsi.blockSize)
        ' RotationText is shared with the ATA tab, so an SSD flag or a rate of 1 reads the same
        ' way here.
        lines.Add(My.Resources.RunTimeStrings.ROTATION_RATE & ": " & RotationText(scsi.rotationRate, device.isSSD))
        lines.Add(My.Resources.RunTimeStrings.FORM_FACTOR & ": " & scsi.formFactor)
        lines.Add(My.Resources.RunTimeStrings.WORLD_WIDE_NAME & ": " & scsi.worldWideName)
        lines.Add(My.Resources.RunTimeStrings.SCSI_FW_RELEASE_NUMBER & ": " & scsi.scsifw)
        lines.Add(My.Resources.RunTimeStrings.SERVO_RAM_RELEASE_NUMBER & ": " & scsi.ramrelease)
        lines.Add(My.Resources.RunTimeStrings.SERVO_ROM_RELEASE_NUMBER & ": " & scsi.romrelease)
        lines.Add(My.Resources.RunTimeStrings.SERVO_RAM_RELEASE_DATE & ": " & scsi.ramdate)
        lines.Add(My.Resources.RunTimeStrings.SERVO_ROM_RELEASE_DATE & ": " & scsi.romdate)
        lines.Add(My.Resources.RunTimeStrings.POWER_ON_HOURS & ": " & scsi.powerOnHours)
        lines.Add(My.Resources.RunTimeStrings.HOURS_SINCE_LAST_DST & ": " & scsi.hoursSinceDST)
        lines.Add(My.Resources.RunTimeStrings.DRIVE_TEMPERATURE & ": " & scsi.temperature)
        ' Each port shows negotiated speed first, then maximum speed.
        lines.Add(My.Resources.RunTimeStrings.SIGNAL_SPEED_PORT0 & ": " & scsi.port0negotiatedSpeed & " / " & scsi.port0maxSpeed)
        lines.Add(My.Resources.RunTimeStrings.SIGNAL_SPEED_PORT1 & ": " & scsi.port1negotiatedSpeed & " / " & scsi.port1maxSpeed)
        lines.Add(My.Resources.RunTimeStrings.COPYRIGHT & ": " & scsi.copyright)
        Return lines
    End Function

    Sub CreateSCSIInquiryTab(ByRef tab As System.Windows.Forms.TabPage, ByVal device As deviceStruct)
        ' FillInfoTab is the same routine the ATA tab uses, so the tab title and text box layout
        ' match across interfaces.
        Call FillInfoTab(tab, device, InquiryLines(device))
    End Sub

    Sub WriteInquiryToLog(ByVal filename As String, ByVal device As deviceStruct)
        For Each line As String In InquiryLines(device)
            ' One LogToFile call per inquiry line, in the same order as the tab.
            LogToFile(filename, line, device)
        Next
    End Sub

End Module
