' Queues drive test and maintenance commands and backs the system-tool menu entries of the main
' form. Each test routine takes a deviceStruct by reference and sets its CurrentTest label. Most
' routines then send a "use apti;", "use upti;" or "use spti;" line through
' CaldeviaLinkCommunication before the test command itself, and call InitializeRow to refresh the
' device's row. Several also add one to the shared drivesRun counter. IsMoose, IsBrinks,
' IsFirmwareSafe and AreAllDrivesSafe match substrings of the ATA firmware version against fixed
' lists. The remaining handlers launch Windows consoles, read antivirus status over WMI, set up
' the password backup form and scan driver IDs, ending the program on certain matches. Option
' Compare Text makes the = string tests below case-insensitive, but String.Contains and StartsWith
' calls are not affected by it.
Option Compare Text
Option Explicit On

Imports System.Management

Partial Public Class frmCALDEVIAMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The command is written and the row reset with no wait for a result. LoggedProcess is cleared
    ''' here, while GenericTest, EraseBootSectors, FirmwareDownloadTest and InoculateDrive set it to
    ''' True.
    ''' </summary>
    Private Sub ClearNAND(ByRef mydevice As deviceStruct)

        mydevice.CurrentTest = My.Resources.RunTimeStrings.NVC_CLEAR_NAND
        mydevice.LoggedProcess = False

        ' If CALDEVIAInterface matches none of the three, no use line is sent and the next command
        ' goes down whatever interface the link last selected.
        If StrComp(mydevice.CALDEVIAInterface, "apti", CompareMethod.Text) = 0 Then
            CaldeviaLinkCommunication.Link_Write_With_Execute(mydevice.LinkNumber, "use apti;")
        ElseIf StrComp(mydevice.CALDEVIAInterface, "upti", CompareMethod.Text) = 0 Then
            CaldeviaLinkCommunication.Link_Write_With_Execute(mydevice.LinkNumber, "use upti;")
        ElseIf StrComp(mydevice.CALDEVIAInterface, "spti", CompareMethod.Text) = 0 Then
            CaldeviaLinkCommunication.Link_Write_With_Execute(mydevice.LinkNumber, "use spti;")

        End If
        ' The use line and the test command are two separate writes on the same LinkNumber, made
        ' in this order.
        CaldeviaLinkCommunication.Link_Write_With_Execute(mydevice.LinkNumber, "Clear_Nand();")
        ' InitializeRow gets mydevice after CurrentTest has been changed, so it sees the new test
        ' label.
        InitializeRow(mydevice)
        ' drivesRun is a form-level counter shared by the test routines. It rises once per call
        ' whether or not any line was sent, because no result from the link is checked.
        drivesRun += 1

    End Sub

    ''' <summary>
    ''' Follows the same sequence as ClearNAND: label, LoggedProcess False, optional use line,
    ''' DisableSid(), row reset and count.
    ''' </summary>
    Private Sub DisableSid(ByRef mydevice As deviceStruct)

        mydevice.CurrentTest = My.Resources.RunTimeStrings.DISABLE_SID
        mydevice.LoggedProcess = False

        If StrComp(mydevice.CALDEVIAInterface, "apti", CompareMethod.Text) = 0 Then
            CaldeviaLinkCommunication.Link_Write_With_Execute(mydevice.LinkNumber, "use apti;")
        ElseIf StrComp(mydevice.CALDEVIAInterface, "upti", CompareMethod.Text) = 0 Then
            CaldeviaLinkCommunication.Link_Write_With_Execute(mydevice.LinkNumber, "use upti;")
        ElseIf StrComp(mydevice.CALDEVIAInterface, "spti", CompareMethod.Text) = 0 Then
            CaldeviaLinkCommunication.Link_Write_With_Execute(mydevice.LinkNumber, "use spti;")
        End If

        CaldeviaLinkCommunication.Link_Write_With_Execute(mydevice.LinkNumber, "DisableSid();")
        InitializeRow(mydevice)
        drivesRun += 1

    End Sub

    ''' <summary>
    ''' The disable flag picks both the label and the argument, and the two are inverted. True sends
    ''' SetActivationIEEE1667Port(false), and False sends SetActivationIEEE1667Port(true).
    ''' </summary>
    Private Sub IEEE1667(ByRef mydevice As deviceStruct, ByVal disable As Boolean)

        If disable = True Then
            mydevice.CurrentTest = My.Resources.RunTimeStrings.IEEE1667DISABLE
        Else
            mydevice.CurrentTest = My.Resources.RunTimeStrings.IEEE1667ENABLE
        End If

        mydevice.LoggedProcess = False

        If StrComp(mydevice.CALDEVIAInterface, "apti", CompareMethod.Text) = 0 Then
            CaldeviaLinkCommunication.Link_Write_With_Execute(mydevice.LinkNumber, "use apti;")
        ElseIf StrComp(mydevice.CALDEVIAInterface, "upti", CompareMethod.Text) = 0 Then
            CaldeviaLinkCommunication.Link_Write_With_Execute(mydevice.LinkNumber, "use upti;")
        ElseIf StrComp(mydevice.CALDEVIAInterface, "spti", CompareMethod.Text) = 0 Then
            CaldeviaLinkCommunication.Link_Write_With_Execute(mydevice.LinkNumber, "use spti;")
        End If
        If disable = True Then
            CaldeviaLinkCommunication.Link_Write_With_Execute(mydevice.LinkNumber, "SetActivationIEEE1667Port(false);")
        Else
            CaldeviaLinkCommunication.Link_Write_With_Execute(mydevice.LinkNumber, "SetActivationIEEE1667Port(true);")
        End If
        InitializeRow(mydevice)
        drivesRun += 1

    End Sub

    ''' <summary>
    ''' Routes the Inquiry test through the shared Process_Generic_Test_No_Warning with no checks of
    ''' its own.
    ''' </summary>
    Private Sub DriveInformationToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DriveInformationToolStripMenuItem.Click
        Process_Generic_Test_No_Warning("Inquiry")
    End Sub

    ''' <summary>
    ''' Unlike the other tests, this routine makes no Link_Write_With_Execute call itself. It builds
    ''' a TabPage from mydevice, marks the device idle and deselected, updates its check mark in
    ''' tlpDevices and adds the page to frmDeviceDisplay.inquiryTabControl.
    ''' </summary>
    Private Sub TestInquiry(ByRef mydevice As deviceStruct)

        ' ATA, PATA, SATA and USB drives get an IDENTIFY tab, and all others get a SCSI INQUIRY
        ' tab.
        If (mydevice.RealInterface = "ATA" Or mydevice.RealInterface = "PATA" Or mydevice.RealInterface = "SATA" Or mydevice.RealInterface = "USB") Then
            mydevice.CurrentTest = My.Resources.RunTimeStrings.IDENTIFY
        Else
            mydevice.CurrentTest = My.Resources.RunTimeStrings.INQUIRY
        End If

        ' The same four-way test is repeated. The two branches differ only in which Create...Tab
        ' method fills the page.
        If Not (mydevice.RealInterface = "ATA" Or mydevice.RealInterface = "PATA" Or mydevice.RealInterface = "SATA" Or mydevice.RealInterface = "USB") Then
            InitializeRow(mydevice)
            Dim myInquiryTab As New System.Windows.Forms.TabPage()
            CreateSCSIInquiryTab(myInquiryTab, mydevice)

            mydevice.Idle = True
            mydevice.Selected = False
            ' UpDateCheckMark is called after both Idle and Selected change, so it receives the
            ' updated values.
            UtilityFunctions.UpDateCheckMark(mydevice, tlpDevices)

            frmDeviceDisplay.inquiryTabControl.TabPages.Add(myInquiryTab)

        Else

            InitializeRow(mydevice)
            Dim myATAIdentifyTab As New System.Windows.Forms.TabPage()
            CreateATAIdentifyTab(myATAIdentifyTab, mydevice)

            mydevice.Idle = True
            mydevice.Selected = False
            UtilityFunctions.UpDateCheckMark(mydevice, tlpDevices)

            frmDeviceDisplay.inquiryTabControl.TabPages.Add(myATAIdentifyTab)

        End If

    End Sub

    ''' <summary>
    ''' Pairs each of the three interfaces with each test length, giving six branches. Each branch
    ''' sends its use line, then DST("short") or DST("long"); the doubled quotes in the VB literal
    ''' become single quotes in the command text. If no branch matches, nothing is sent, but the row
    ''' is still initialized and drivesRun still rises.
    ''' </summary>
    Private Sub DSTTest(ByVal testType As String, ByRef mydevice As deviceStruct)

        If testType Is "Short" Then
            mydevice.CurrentTest = My.Resources.RunTimeStrings.SHORT_DST
        Else
            mydevice.CurrentTest = My.Resources.RunTimeStrings.LONG_DST
        End If
        mydevice.LoggedProcess = False
        If StrComp(mydevice.CALDEVIAInterface, "spti", CompareMethod.Text) = 0 And testType Is "Short" Then
            CaldeviaLinkCommunication.Link_Write_With_Execute(mydevice.LinkNumber, "use spti;")
            CaldeviaLinkCommunication.Link_Write_With_Execute(mydevice.LinkNumber, "DST(""short"");")
        ElseIf StrComp(mydevice.CALDEVIAInterface, "spti", CompareMethod.Text) = 0 And testType Is "Long" Then

            CaldeviaLinkCommunication.Link_Write_With_Execute(mydevice.LinkNumber, "use spti;")
            CaldeviaLinkCommunication.Link_Write_With_Execute(mydevice.LinkNumber, "DST(""long"");")

        ElseIf StrComp(mydevice.CALDEVIAInterface, "apti", CompareMethod.Text) = 0 And testType Is "Short" Then
            CaldeviaLinkCommunication.Link_Write_With_Execute(mydevice.LinkNumber, "use apti;")
            CaldeviaLinkCommunication.Link_Write_With_Execute(mydevice.LinkNumber, "DST(""short"");")
        ElseIf StrComp(mydevice.CALDEVIAInterface, "apti", CompareMethod.Text) = 0 And testType Is "Long" Then

            CaldeviaLinkCommunication.Link_Write_With_Execute(mydevice.LinkNumber, "use apti;")
            CaldeviaLinkCommunication.Link_Write_With_Execute(mydevice.LinkNumber, "DST(""long"");")

        ElseIf StrComp(mydevice.CALDEVIAInterface, "upti", CompareMethod.Text) = 0 And testType Is "Short" Then
            CaldeviaLinkCommunication.Link_Write_With_Execute(mydevice.LinkNumber, "use upti;")
            CaldeviaLinkCommunication.Link_Write_With_Execute(mydevice.LinkNumber, "DST(""short"");")
        ElseIf StrComp(mydevice.CALDEVIAInterface, "upti", CompareMethod.Text) = 0 And testType Is "Long" Then

            CaldeviaLinkCommunication.Link_Write_With_Execute(mydevice.LinkNumber, "use upti;")
            CaldeviaLinkCommunication.Link_Write_With_Execute(mydevice.LinkNumber, "DST(""long"");")

        End If

        InitializeRow(mydevice)
        drivesRun += 1

    End Sub

    ''' <summary>
    ''' Builds one USBVerify command from the device number, the fixed values 2 and 0, a limit, and
    ''' the caller's repair and maxErrorCount text inserted as given. The limit is MaxLba, or 200000
    ''' for preBoot devices. For example, Device 3, MaxLba 976773167, repair "1" and maxErrorCount
    ''' "50" give USBVerify(3, 2, 0, 976773167, 1,50);. No use line is sent and CurrentTest is left
    ''' unchanged.
    ''' </summary>
    Private Sub ExecuteUSBVerifyLong(ByRef mydevice As deviceStruct, ByVal repair As String, ByVal maxErrorCount As String)

        If mydevice.preBoot Then
            CaldeviaLinkCommunication.Link_Write_With_Execute(mydevice.LinkNumber, "USBVerify(" + mydevice.Device.ToString + ", 2, 0, 200000, " + repair + "," + maxErrorCount + ");")
        Else
            CaldeviaLinkCommunication.Link_Write_With_Execute(mydevice.LinkNumber, "USBVerify(" + mydevice.Device.ToString + ", 2, 0, " + mydevice.MaxLba.ToString + ", " + repair + "," + maxErrorCount + ");")
        End If


    End Sub

    Private Sub GenericTest(ByVal testType As String, ByRef mydevice As deviceStruct)

        If testType Is "Short" Then
            mydevice.CurrentTest = My.Resources.RunTimeStrings.SHORT_GENERIC
        Else
            mydevice.CurrentTest = My.Resources.RunTimeStrings.LONG_GENERIC
            ' Only the long run copies LongGenericEstimateTime into LongGenericTimeRemaining, so
            ' the remaining time starts at the estimate.
            mydevice.LongGenericTimeRemaining = mydevice.LongGenericEstimateTime
        End If

        ' errorCnt is reset for both lengths before any command goes out.
        mydevice.errorCnt = 0

        If StrComp(mydevice.CALDEVIAInterface, "apti", CompareMethod.Text) = 0 Then
            CaldeviaLinkCommunication.Link_Write_With_Execute(mydevice.LinkNumber, "use apti;") ' -> Specify the interface to send CAM CCB commands down, also resets serial device list.
        ElseIf StrComp(mydevice.CALDEVIAInterface, "upti", CompareMethod.Text) = 0 Then
            CaldeviaLinkCommunication.Link_Write_With_Execute(mydevice.LinkNumber, "use upti;") ' -> Specify the interface to send CAM CCB commands down, also resets serial device list.
        ElseIf StrComp(mydevice.CALDEVIAInterface, "spti", CompareMethod.Text) = 0 Then
            CaldeviaLinkCommunication.Link_Write_With_Execute(mydevice.LinkNumber, "use spti;") ' Specify the interface to send CAM CCB commands down, also resets serial device list.
        End If

        ' Unlike ClearNAND, DisableSid, IEEE1667 and DSTTest, the generic tests set LoggedProcess
        ' to True.
        mydevice.LoggedProcess = True
        If testType Is "Short" Then
            CaldeviaLinkCommunication.Link_Write_With_Execute(mydevice.LinkNumber, "ShortGeneric();")
        Else
            CaldeviaLinkCommunication.Link_Write_With_Execute(mydevice.LinkNumber, "LongGeneric();")
        End If
        InitializeRow(mydevice)
        drivesRun += 1

    End Sub

    ''' <summary>
    ''' Nothing is sent unless the device is Idle. CurrentTest is still set to ERASE_BOOT when the
    ''' device is busy.
    ''' </summary>
    Private Sub EraseBootSectors(ByRef mydevice As deviceStruct)

        mydevice.CurrentTest = My.Resources.RunTimeStrings.ERASE_BOOT

        If mydevice.Idle Then

            mydevice.LoggedProcess = True

            If StrComp(mydevice.CALDEVIAInterface, "apti", CompareMethod.Text) = 0 Then
                CaldeviaLinkCommunication.Link_Write_With_Execute(mydevice.LinkNumber, "use apti;")
            ElseIf StrComp(mydevice.CALDEVIAInterface, "upti", CompareMethod.Text) = 0 Then
                CaldeviaLinkCommunication.Link_Write_With_Execute(mydevice.LinkNumber, "use upti;")
            ElseIf StrComp(mydevice.CALDEVIAInterface, "spti", CompareMethod.Text) = 0 Then
                CaldeviaLinkCommunication.Link_Write_With_Execute(mydevice.LinkNumber, "use spti;")
            End If

            ' Unlike the other commands, this one carries a trailing vbNewLine after the
            ' semicolon.
            CaldeviaLinkCommunication.Link_Write_With_Execute(mydevice.LinkNumber, "EraseBootSectors();" + vbNewLine)
            InitializeRow(mydevice)
            drivesRun += 1
        End If

    End Sub

    ''' <summary>
    ''' Returns True, meaning keep asking, unless the user closes frmFixAll with OK; then it returns
    ''' False. The function has no As clause, so the Boolean is returned as Object.
    ''' </summary>
    Private Function FixAllPrompt()
        Dim askAll As Boolean = True
        frmFixAll.ShowDialog()
        If frmFixAll.DialogResult = Windows.Forms.DialogResult.OK Then
            askAll = False ' dont ask anymore
        End If
        frmFixAll.Close()
        Return askAll
    End Function
    ''' <summary>
    ''' Requires an Idle device and a non-negative LinkNumber; a negative value means no connection,
    ''' as in FirmwareDownloadTest. No use line is sent, so SCSIFormat() goes down whichever
    ''' interface the link last selected. The status is set to Format before the write, and
    ''' drivesRun is not counted.
    ''' </summary>
    Private Sub SCSIFormat(ByRef mydevice As deviceStruct)

        If mydevice.Idle Then
            If mydevice.LinkNumber < 0 Then
                Exit Sub
            End If
            mydevice.CurrentTest = My.Resources.RunTimeStrings.Format
            InitializeRow(mydevice)
            UtilityFunctions.UpdateStatus(mydevice, My.Resources.RunTimeStrings.Format, tlpDevices)

            CaldeviaLinkCommunication.Link_Write_With_Execute(mydevice.LinkNumber, "SCSIFormat();")

        End If

    End Sub

    ''' <summary>
    ''' Returns at once when there is no link. Otherwise it sets the label, asks for a firmware file
    ''' and, on any dialog result other than Cancel, builds the download command for the device's
    ''' interface and sends it after the use line.
    ''' </summary>
    Private Sub FirmwareDownloadTest(ByRef mydevice As deviceStruct)

        If mydevice.LinkNumber < 0 Then 'no connection
            Exit Sub
        End If

        Dim downloadFirmwareNow As String = Nothing
        mydevice.CurrentTest = My.Resources.RunTimeStrings.DOWNLOAD_FIRMWARE
        mydevice.LoggedProcess = True

        ' Setting FileName to the empty string clears the previous pick before the dialog
        ' opens.
        OpenFWFileDialog.FileName = ""

        If OpenFWFileDialog.ShowDialog() <> Windows.Forms.DialogResult.Cancel Then

            If StrComp(mydevice.CALDEVIAInterface, "spti", CompareMethod.Text) = 0 Then
                ' Each backslash in the chosen path is doubled and the path is wrapped in Chr(34)
                ' quotes, so C:\fw\a.lod becomes "C:\\fw\\a.lod" inside the command. spti uses
                ' SegmentedDownload after coe=true, and apti uses ATASegmentedDownload with the
                ' fixed trailing arguments 0,90,1.
                downloadFirmwareNow = "coe=true; SegmentedDownload(0," + Chr(34) + OpenFWFileDialog.FileName.Replace("\", "\\") + Chr(34) + ");" + vbNewLine
            ElseIf StrComp(mydevice.CALDEVIAInterface, "apti", CompareMethod.Text) = 0 Then
                downloadFirmwareNow = "ATASegmentedDownload(" + Chr(34) + OpenFWFileDialog.FileName.Replace("\", "\\") + Chr(34) + ",0,90,1);" + vbNewLine
            End If

            ' The download text is built first, but the use line is sent before it, in the same
            ' order as the other tests.
            If StrComp(mydevice.CALDEVIAInterface, "apti", CompareMethod.Text) = 0 Then
                CaldeviaLinkCommunication.Link_Write_With_Execute(mydevice.LinkNumber, "use apti;")
            ElseIf StrComp(mydevice.CALDEVIAInterface, "upti", CompareMethod.Text) = 0 Then
                CaldeviaLinkCommunication.Link_Write_With_Execute(mydevice.LinkNumber, "use upti;")
            ElseIf StrComp(mydevice.CALDEVIAInterface, "spti", CompareMethod.Text) = 0 Then
                CaldeviaLinkCommunication.Link_Write_With_Execute(mydevice.LinkNumber, "use spti;")
            End If

            CaldeviaLinkCommunication.Link_Write_With_Execute(mydevice.LinkNumber, downloadFirmwareNow)
            InitializeRow(mydevice)

        Else

            ' On Cancel, the device goes to Reenable_Device instead of being sent anything.
            ' CurrentTest and LoggedProcess have already been changed above.
            Reenable_Device(mydevice)

        End If

    End Sub

    ''' <summary>
    ''' Sends PatchFirmware with the drive's Serial in quotes. There is no use line, no Idle or
    ''' LinkNumber check and no InitializeRow, and CurrentTest is a literal rather than a resource
    ''' string.
    ''' </summary>
    Private Sub InoculateDrive(ByRef mydevice As deviceStruct)

        mydevice.LoggedProcess = True
        mydevice.CurrentTest = "Patch Firmware"
        CaldeviaLinkCommunication.Link_Write_With_Execute(mydevice.LinkNumber, "PatchFirmware(" + Chr(34) + mydevice.Serial + Chr(34) + ");" + vbNewLine)

    End Sub

    ''' <summary>
    ''' Gives True when the full firmware version contains "MS", compared with case-sensitive
    ''' String.Contains. A version of Nothing gives False.
    ''' </summary>
    Private Function IsMoose(ByVal device As deviceStruct) As Boolean

        If device.ATAdeviceInfo.fullFWVersion <> Nothing Then
            If device.ATAdeviceInfo.fullFWVersion.Contains("MS") Then
                Return True
            End If
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Same shape as IsMoose, but checks for the substring "BR".
    ''' </summary>
    Private Function IsBrinks(ByVal device As deviceStruct) As Boolean
        If device.ATAdeviceInfo.fullFWVersion <> Nothing Then
            If device.ATAdeviceInfo.fullFWVersion.Contains("BR") Then
                Return True
            End If
        Else
            Return False
        End If

    End Function
    ''' <summary>
    ''' Devices that are neither Moose nor Brinks give True. IsMoose is tested first, so a version
    ''' containing both MS and BR is judged by the Moose list. For example, a version with MS and
    ''' HP24 gives True, while MS with HP25 falls through to False. Brinks has its own list, which
    ''' includes any version containing ".CC".
    ''' </summary>
    Private Function IsFirmwareSafe(ByVal device As deviceStruct) As Boolean

        If IsMoose(device) Then
            If device.ATAdeviceInfo.fullFWVersion.Contains("SD1A") Or _
                device.ATAdeviceInfo.fullFWVersion.Contains("SD2A") Or _
                device.ATAdeviceInfo.fullFWVersion.Contains("SD3A") Or _
                device.ATAdeviceInfo.fullFWVersion.Contains("SD4A") Or _
                device.ATAdeviceInfo.fullFWVersion.Contains("SD91") Then
                Return True
            ElseIf device.ATAdeviceInfo.fullFWVersion.Contains("MX1A") Then
                Return True
            ElseIf device.ATAdeviceInfo.fullFWVersion.Contains("SN06") Or _
            device.ATAdeviceInfo.fullFWVersion.Contains("SN16") Then
                Return True
            ElseIf device.ATAdeviceInfo.fullFWVersion.Contains("DE13") Then
                Return True
            ElseIf device.ATAdeviceInfo.fullFWVersion.Contains("HP12") Or _
                device.ATAdeviceInfo.fullFWVersion.Contains("HP13") Or _
                device.ATAdeviceInfo.fullFWVersion.Contains("HP24") Or _
                device.ATAdeviceInfo.fullFWVersion.Contains("HP26") Then
                Return True
            ElseIf device.ATAdeviceInfo.fullFWVersion.Contains("LV13") Then
                Return True
            Else
                Return False
            End If
        ElseIf IsBrinks(device) Then
            If device.ATAdeviceInfo.fullFWVersion.Contains("SD1B") Or _
                device.ATAdeviceInfo.fullFWVersion.Contains("SD2B") Or _
                device.ATAdeviceInfo.fullFWVersion.Contains("SD3B") Or _
                device.ATAdeviceInfo.fullFWVersion.Contains("SD4B") Then
                Return True
            ElseIf device.ATAdeviceInfo.fullFWVersion.Contains("MX1B") Then
                Return True
            ElseIf device.ATAdeviceInfo.fullFWVersion.Contains("CE0H0H") Or _
                device.ATAdeviceInfo.fullFWVersion.Contains("CG040H") Or _
                device.ATAdeviceInfo.fullFWVersion.Contains("CG080H") Or _
                device.ATAdeviceInfo.fullFWVersion.Contains("CG0E0H") Or _
                device.ATAdeviceInfo.fullFWVersion.Contains("CG0H0H") Then
                Return True
            ElseIf device.ATAdeviceInfo.fullFWVersion.Contains(".CC") Then
                Return True
            Else
                Return False
            End If
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' Scans myDevices from index 1 to deviceCount inclusive, so index 0 is never checked. Returns
    ''' False at the first Moose or Brinks device that fails IsFirmwareSafe, and True when
    ''' deviceCount is 0.
    ''' </summary>
    Private Function AreAllDrivesSafe() As Boolean
        For i As Short = 1 To deviceCount
            If (IsMoose(myDevices(i)) Or IsBrinks(myDevices(i))) AndAlso Not IsFirmwareSafe(myDevices(i)) Then
                Return False
            End If
        Next
        Return True
    End Function
    ''' <summary>
    ''' Queries the Windows Security Center WMI namespace through late-bound COM. OS versions
    ''' starting with "5." use root\SecurityCenter, and all others use root\SecurityCenter2.
    ''' </summary>
    Public Sub GetAVInfo()
        Dim objWMIService As Object
        Dim objItems As Object
        Dim objItem As Object

        If os_version.StartsWith("5.") Then ' XP
            objWMIService = GetObject("winmgmts:{impersonationLevel=impersonate}!\\.\root\SecurityCenter")
        Else ' vista or 7
            objWMIService = GetObject("winmgmts:{impersonationLevel=impersonate}!\\.\root\SecurityCenter2")
        End If
        objItems = objWMIService.ExecQuery("Select * From AntiVirusProduct")

        ' Each AntiVirusProduct row overwrites the same avdetection fields, so with several
        ' products only the last one enumerated remains.
        For Each objItem In objItems
            ' On Error Resume Next skips any assignment whose property read or conversion fails,
            ' leaving that field at its earlier value.
            On Error Resume Next
            avdetection.companyName = CStr(objItem.companyName)
            avdetection.versionNumber = CStr(objItem.versionNumber)
            avdetection.displayName = CStr(objItem.displayname)
            avdetection.onAccessScanningEnabled = CBool(objItem.onAccessScanningEnabled)
            avdetection.upToDate = CBool(objItem.productUptoDate)
        Next

    End Sub

    ''' <summary>
    ''' Ends every process whose main module name, upper-cased, is STXCON.EXE.
    ''' </summary>
    Private Sub KillCaldeviaCon()
        Dim myProcesses() As System.Diagnostics.Process = System.Diagnostics.Process.GetProcesses
        Dim myStxconProc As System.Diagnostics.Process
        For Each myStxconProc In myProcesses
            ' Reading MainModule throws for processes this one cannot inspect. The empty Catch
            ' skips those processes and also absorbs failures from Kill.
            Try
                If myStxconProc.MainModule.ModuleName.ToUpper = "STXCON.EXE" Then
                    myStxconProc.Kill()
                End If
            Catch ex As Exception
            End Try
        Next

    End Sub
    ''' <summary>
    ''' Checks the lower-cased driver IDs from WMI_IDE_Query. An acpi\nvraid entry closes frmRescan
    ''' and shows frmRaidDriver titled with that entry; Cancel ends the application with End, and
    ''' any other result stops the scan. A pci\ven_10de entry whose provider from
    ''' Driver_Provider_Query starts with the checked prefix shows frmDrivers and then ends the
    ''' application.
    ''' </summary>
    Private Sub TestForNvidiaDrivers()

        Dim driverinfo = wmi_functions.WMI_IDE_Query()
        ' After sorting, entries starting acpi\ come before those starting pci\, so the
        ' acpi\nvraid case is met first.
        System.Array.Sort(driverinfo)
        For Each s As String In driverinfo
            If s.ToLower.StartsWith("acpi\nvraid") Then
                frmRescan.Close()
                frmRaidDriver.Text = s
                frmRaidDriver.ShowDialog()
                If frmRaidDriver.DialogResult = Windows.Forms.DialogResult.Cancel Then
                    End
                    Exit Sub
                Else
                    Exit For
                End If

            ElseIf s.ToLower.StartsWith("pci\ven_10de") Then
                If wmi_functions.Driver_Provider_Query(s).ToLower.StartsWith("nvidia") Then
                    frmRescan.Close()
                    frmDrivers.ShowDialog()
                    End
                    Exit For ' done
                End If
            End If

        Next

    End Sub
    ''' <summary>
    ''' Derives a key and an IV from the same password string through UtilityFunctions.CreateKey and
    ''' CreateIV. It then passes the input path, key, IV and the caller's decryptedFile list to
    ''' DecryptData.
    ''' </summary>
    Private Sub LoadEncryptedFile(ByVal strInputfile As String, ByRef decryptedFile As ArrayList)
        Dim key As Byte()
        Dim iv As Byte()
        Dim strPassword As String = "YOUR_FILE_PASSWORD"
        key = UtilityFunctions.CreateKey(strPassword)
        iv = UtilityFunctions.CreateIV(strPassword)

        UtilityFunctions.DecryptData(strInputfile, key, iv, decryptedFile)

    End Sub

    ''' <summary>
    ''' GetAVInfo runs first so that avdetection is filled before frmAV is shown.
    ''' </summary>
    Private Sub AntiVirusToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AntiVirusToolStripMenuItem.Click
        GetAVInfo()
        frmAV.Show()
    End Sub

    Private Sub BootDrivePropertiesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BootDrivePropertiesToolStripMenuItem.Click
        ' Closes the System Info drop-down before opening the properties window.
        tsbSystemInfo.HideDropDown()
        frmBootDriveProperties.Show()
    End Sub

    ''' <summary>
    ''' A click on the button itself opens its drop-down.
    ''' </summary>
    Private Sub tsbSystemInfo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbSystemInfo.Click
        tsbSystemInfo.ShowDropDown()
    End Sub

    ''' <summary>
    ''' Backup and restore share frmPasswordBackup. Backup shows the retype label and box and both
    ''' group boxes, which restore hides, so each handler sets all four flags before calling Show.
    ''' </summary>
    Private Sub tsmiPWBackup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiPWBackup.Click

        frmPasswordBackup.Text = "FDE Password Backup"
        frmPasswordBackup.btnButton.Text = "Backup"
        frmPasswordBackup.lblretypepassword.Visible = True
        frmPasswordBackup.tbrtpassword.Visible = True
        frmPasswordBackup.gbPwSelect.Visible = True
        frmPasswordBackup.gbDrives.Visible = True

        frmPasswordBackup.Show() ' Backup FDE Password

    End Sub

    Private Sub tsmiPWRestore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiPWRestore.Click

        frmPasswordBackup.Text = "FDE Password Restore"
        frmPasswordBackup.btnButton.Text = "Restore"
        frmPasswordBackup.lblretypepassword.Visible = False
        frmPasswordBackup.tbrtpassword.Visible = False
        frmPasswordBackup.gbPwSelect.Visible = False
        frmPasswordBackup.gbDrives.Visible = False

        frmPasswordBackup.Show() ' Restore FDE Password
    End Sub

    ''' <summary>
    ''' UseShellExecute True lets the shell resolve msinfo32 by name. The next three handlers use
    ''' the same settings for .msc and .cpl files, which are opened through the shell rather than
    ''' run directly.
    ''' </summary>
    Private Sub SystemInfoToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SystemInfoToolStripMenuItem1.Click
        Dim myProcess As New System.Diagnostics.Process
        myProcess.StartInfo.FileName = "msinfo32"
        myProcess.StartInfo.CreateNoWindow = False
        myProcess.StartInfo.UseShellExecute = True
        myProcess.Start()

    End Sub

    Private Sub DeviceMaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeviceMaToolStripMenuItem.Click
        Dim myProcess As New System.Diagnostics.Process
        myProcess.StartInfo.FileName = "devmgmt.msc"
        myProcess.StartInfo.CreateNoWindow = False
        myProcess.StartInfo.UseShellExecute = True
        myProcess.Start()
    End Sub

    Private Sub DiskManagementToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DiskManagementToolStripMenuItem1.Click
        Dim myProcess As New System.Diagnostics.Process
        myProcess.StartInfo.FileName = "diskmgmt.msc"
        myProcess.StartInfo.CreateNoWindow = False
        myProcess.StartInfo.UseShellExecute = True
        myProcess.Start()
    End Sub

    Private Sub SystemPropertiesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SystemPropertiesToolStripMenuItem.Click
        Dim myProcess As New System.Diagnostics.Process
        myProcess.StartInfo.FileName = "sysdm.cpl"
        myProcess.StartInfo.CreateNoWindow = False
        myProcess.StartInfo.UseShellExecute = True
        myProcess.Start()

    End Sub
End Class
