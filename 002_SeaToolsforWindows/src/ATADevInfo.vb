Option Compare Text

' ATA identify data of a drive: its tab in the drive information window and its log.
Module ATADevInfo

    ''' <summary>
    ''' The identify lines the program holds for an ATA, SATA, PATA or USB drive, each
    ''' "label: value".
    ''' </summary>
    Function IdentifyLines(ByVal device As deviceStruct) As List(Of String)
        Dim lines As New List(Of String)
        Dim ata As deviceATAInformation = device.ATAdeviceInfo
        If device.CALDEVIAInterface = "upti" Then
            lines.Add(My.Resources.RunTimeStrings.UNIT_MODEL & ": " & device.USBdeviceInfo.UnitModel)
            lines.Add(My.Resources.RunTimeStrings.UNIT_SERIAL & ": " & device.USBdeviceInfo.UnitSerial)
        End If
        lines.Add(My.Resources.RunTimeStrings.MODEL_NUMBER & ": " & device.Model)
        lines.Add(My.Resources.RunTimeStrings.SERIAL_NUMBER & ": " & device.Serial)
        lines.Add(My.Resources.RunTimeStrings.FIRMWARE_REVISION & ": " & device.FWRev)
        ' Capacity counts logical sectors, and CapacityText treats a logical sector size of 0 as
        ' 512 bytes.
        lines.Add(My.Resources.RunTimeStrings.DRIVE_CAPACITY & ": " & CapacityText(device.MaxLba, ata.logicalSectorSize))
        lines.Add(My.Resources.RunTimeStrings.MAX_LBA & ": " & device.MaxLba)
        ' Logical size comes first, then physical, for example "512 / 4096".
        lines.Add(My.Resources.RunTimeStrings.SECTOR_SIZE & ": " & ata.logicalSectorSize & " / " & ata.physicalSectorSize)
        lines.Add(My.Resources.RunTimeStrings.ROTATION_RATE & ": " & RotationText(ata.rotationRate, device.isSSD))
        lines.Add(My.Resources.RunTimeStrings.FORM_FACTOR & ": " & ata.formFactor)
        lines.Add(My.Resources.RunTimeStrings.WORLD_WIDE_NAME & ": " & ata.worldWideName)
        lines.Add(My.Resources.RunTimeStrings.POWER_ON_HOURS & ": " & ata.powerOnHours)
        lines.Add(My.Resources.RunTimeStrings.DRIVE_TEMPERATURE & ": " & ata.temperature)
        lines.Add(My.Resources.RunTimeStrings.CACHE_SIZE & ": " & ata.cachesize)
        ' smart is numeric here, and any nonzero value is shown as supported.
        lines.Add(My.Resources.RunTimeStrings.SMART & ": " & SupportText(ata.smart <> 0))
        lines.Add(My.Resources.RunTimeStrings.SMART_SELF_TEST & ": " & SupportText(ata.smartSelfTest))
        lines.Add(My.Resources.RunTimeStrings.SMART_ERROR_LOGGING & ": " & SupportText(ata.smartErrorLogging))
        lines.Add(My.Resources.RunTimeStrings.FORTY_EIGHT__BIT_ADDRESS_FEATURE_SET & ": " & SupportText(ata.fortyeightbit))
        lines.Add(My.Resources.RunTimeStrings.GENERAL_PURPOSE_LOGGING & ": " & SupportText(ata.gpl))
        lines.Add(My.Resources.RunTimeStrings.DOWNLOAD_MICROCODE & ": " & SupportText(ata.downloadMicrocode))
        ' When several security states are true at once, SecurityText picks one by a fixed
        ' precedence.
        lines.Add(My.Resources.RunTimeStrings.SECURITY_STATUS & ": " & SecurityText(ata))
        ' Negotiated speed comes first, then the maximum speed.
        lines.Add(My.Resources.RunTimeStrings.SIGNAL_SPEED & ": " & ata.NegotiatedSignalSpeed & " / " & ata.MaxSignalSpeed)
        Return lines
    End Function

    Sub CreateATAIdentifyTab(ByRef tab As System.Windows.Forms.TabPage, ByVal device As deviceStruct)
        ' The tab and WriteIdentifyToLog both build from IdentifyLines, so the window and the log
        ' show the same lines in the same order.
        Call FillInfoTab(tab, device, IdentifyLines(device))
    End Sub

    Sub WriteIdentifyToLog(ByVal filename As String, ByVal device As deviceStruct)
        For Each line As String In IdentifyLines(device)
            ' LogToFile is called once per line, in list order, so the log follows the tab's
            ' layout.
            LogToFile(filename, line, device)
        Next
    End Sub

    ''' <summary>
    ''' A drive's tab: its text is the serial the window matches drives by, its page the lines.
    ''' </summary>
    Sub FillInfoTab(ByRef tab As System.Windows.Forms.TabPage, ByVal device As deviceStruct, ByVal lines As List(Of String))
        Dim box As New System.Windows.Forms.TextBox
        ' AndAlso skips the null test for other interfaces. A USB drive with an empty unit serial
        ' falls back to the drive serial.
        If device.CALDEVIAInterface = "upti" AndAlso Not String.IsNullOrEmpty(device.USBdeviceInfo.UnitSerial) Then
            tab.Text = Trim(device.USBdeviceInfo.UnitSerial)
        Else
            tab.Text = Trim(device.Serial)
        End If
        box.Multiline = True
        box.ReadOnly = True
        box.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        box.Dock = System.Windows.Forms.DockStyle.Fill
        ' CRLF puts each "label: value" on its own row of the multiline box.
        box.Text = String.Join(vbCrLf, lines)
        tab.Controls.Add(box)
    End Sub

    Function CapacityText(ByVal maxLba As ULong, ByVal sectorSize As UInt32) As String
        ' Without this default, a 0 sector size would report 0.0 GB.
        If sectorSize = 0 Then sectorSize = 512
        ' MaxLba is the last block address, so the block count is maxLba + 1. For example, maxLba
        ' 1953525167 at 512 bytes gives 1000204886016 bytes, shown as "1000.2 GB" in decimal
        ' gigabytes.
        Return Format((maxLba + 1UL) * sectorSize / 1000000000.0, "0.0") & " GB"
    End Function

    Function RotationText(ByVal rate As UInt16, ByVal isSSD As Boolean) As String
        ' Or evaluates both tests. A rate of 1 is shown like an SSD, while any other rate prints
        ' as a number, for example "7200 RPM", or "0 RPM" when the rate is 0.
        If isSSD Or rate = 1 Then Return My.Resources.RunTimeStrings.SOLID_STATE_DRIVE
        Return rate & " RPM"
    End Function

    Function SupportText(ByVal supported As Boolean) As String
        Return If(supported, My.Resources.RunTimeStrings.SUPPORTED, My.Resources.RunTimeStrings.NOT_SUPPORTED)
    End Function

    Private Function SecurityText(ByVal ata As deviceATAInformation) As String
        ' The checks run from top to bottom, so a drive that is both frozen and locked reports
        ' FROZEN. A supported drive with no flag set reports SUPPORTED.
        If Not ata.SecuritySupported Then Return My.Resources.RunTimeStrings.NOT_SUPPORTED
        If ata.SecurityFrozen Then Return My.Resources.RunTimeStrings.FROZEN
        If ata.SecurityLocked Then Return My.Resources.RunTimeStrings.LOCKED
        If ata.SecurityEnabled Then Return My.Resources.RunTimeStrings.ENABLED
        Return My.Resources.RunTimeStrings.SUPPORTED
    End Function

End Module
