' Runs a chosen diagnostic on every device in myDevices that is both selected and idle, by writing
' script commands to a per-device pipe. ProcessTest first drops devices whose interface or bridge
' cannot run the named test, marking them unavailable and logging that. It then takes a pipe for
' each remaining device, loads the script file, sets the interpreter and error handlers, and hands
' off to the matching test routine. Each routine sets CurrentTest, writes a start line to the
' device's log, and sends the test command; most of them also increment the shared drivesRun
' counter. Format and firmware download first ask for confirmation through frmUserWarning, and a
' cancel resets the device row so it can be picked again.
Option Explicit On

Public Class DeviceTests
    ''' <summary>
    ''' Takes the test name ("SMART", "ShortDST", "LongDST", "ShortGeneric", "LongGeneric",
    ''' "Inquiry", "Format" or "FirmwareDownload"); any other name filters nothing and dispatches
    ''' nothing, though pipes are still opened and the script is still loaded for selected idle
    ''' devices.
    ''' </summary>
    Private Sub ProcessTest(ByVal test As String)

        Dim DriveLogString As String
        Dim deviceIndex As Integer
        Dim testPass As Boolean

        ' Hides the pass and error indicators on the main form so results from an earlier run are
        ' not shown during this one.
        frmCALDEVIAMain.tsbPassInfo.Visible = False
        frmCALDEVIAMain.tsbErrorInfo.Visible = False

        DebugPrint("ProcessTest", test)

        'go through the devices looking for those selected.  
        For deviceIndex = 1 To deviceCount

            ' Reset for each device; here True means the test cannot run on this device, not that
            ' it passed.
            testPass = False

            ' Only devices that are both selected and idle are considered, so a device already
            ' running a test is left alone.
            If myDevices(deviceIndex).Selected = True And myDevices(deviceIndex).Idle = True Then

                'Lets weed out tests that are not available or possible on this device
                Select Case test
                    'get rid of SMART on TahitiSafe drives
                    Case "SMART"
                        If myDevices(deviceIndex).CALDEVIAInterface IsNot ("apti") Then
                            testPass = True
                        End If

                    Case "ShortDST"

                        'get rid of DST on devices using a USB interface without a bridge.
                        'AND get rid of DST on TahitiSafe drives
                        If myDevices(deviceIndex).CALDEVIAInterface = "usb" And myDevices(deviceIndex).bridge = "Unknown" Then
                            testPass = True
                        ElseIf myDevices(deviceIndex).CALDEVIAInterface = "spti" And myDevices(deviceIndex).RealInterface = "SATA" Then
                            testPass = True
                        End If

                    Case "LongDST"

                        'get rid of DST on devices using a USB interface without a bridge.
                        'AND get rid of DST on TahitiSafe drives
                        If myDevices(deviceIndex).CALDEVIAInterface = "usb" And myDevices(deviceIndex).bridge = "Unknown" Then
                            testPass = True
                        ElseIf myDevices(deviceIndex).CALDEVIAInterface = "spti" And myDevices(deviceIndex).RealInterface = "SATA" Then
                            testPass = True
                        End If

                    Case "ShortGeneric"

                        If myDevices(deviceIndex).bridge = "Prolific" Then
                            testPass = True
                        End If


                    Case "LongGeneric"
                        ' The error count is cleared for every selected idle device when a long
                        ' generic run is requested, before the bridge check and even if the device
                        ' is then dropped.
                        myDevices(deviceIndex).errorCnt = 0

                        If myDevices(deviceIndex).bridge = "Prolific" Then
                            testPass = True
                        End If


                    Case "Inquiry"
                        'get rid of Inquiry on devices using a USB interface without a bridge.
                        If myDevices(deviceIndex).CALDEVIAInterface = "usb" And myDevices(deviceIndex).bridge = "Unknown" Then
                            testPass = True
                        End If

                        'get rid of Inquiry on TahitiSafe devices
                        If myDevices(deviceIndex).CALDEVIAInterface = "spti" And myDevices(deviceIndex).RealInterface = "SATA" Then
                            testPass = True
                        End If
                    Case "Format"
                        'get rid of SCSIformat on devices not using SPTI. Note that later i've relaxed this to only ATA devices.
                        'i've temporarily added usb interface until they have a format based on spti
                        If myDevices(deviceIndex).CALDEVIAInterface = "apti" Or myDevices(deviceIndex).CALDEVIAInterface = "usb" Then
                            testPass = True
                        End If
                    Case "FirmwareDownload"
                        'get rid of firmware download on devices using usb interface
                        If myDevices(deviceIndex).CALDEVIAInterface = "usb" Then
                            testPass = True
                        End If

                End Select

                'if the preceding test fails set the device to idle.
                If testPass = True Then
                    ' TestUnavailable clears Selected, so the second loop below skips this device
                    ' and never gives it a pipe.
                    TestUnavailable(myDevices(deviceIndex))
                    DriveLogString = myDevices(deviceIndex).CurrentTest & " - " & My.Resources.RunTimeStrings.TEST_UNAVAILABLE & " " & Date.Now.ToString
                    ' A USB device with a known unit serial logs under that serial, and every
                    ' other device logs under Serial. The same choice of log file name is repeated
                    ' in each test routine below.
                    If myDevices(deviceIndex).CALDEVIAInterface = "usb" And myDevices(deviceIndex).SCSIdeviceInfo.unitSerial <> vbNullString Then
                        LogToFile(myDevices(deviceIndex).SCSIdeviceInfo.unitSerial & ".log", DriveLogString, myDevices(deviceIndex))
                    Else
                        LogToFile(myDevices(deviceIndex).Serial & ".log", DriveLogString, myDevices(deviceIndex))
                    End If
                    ' Cleared so the next device starts from the default of available.
                    testPass = False
                End If

            End If
        Next

        'loop devices for selected and idle.  Pick a pipe and get going
        For deviceIndex = 1 To deviceCount
            ' Re-checks the flags because the first loop may have deselected devices; only those
            ' still selected and idle go on.
            If myDevices(deviceIndex).Selected = True And myDevices(deviceIndex).Idle = True Then

                'Get the next available pipe if all pipes are in use then pipe number is -1 
                myDevices(deviceIndex).PipeNumber = myPipes.GetAvailablePipe(myDevices(deviceIndex).Pipe)

                ' A negative pipe number means no pipe was free; the max-pipes form is shown, and
                ' no script is loaded or test sent for this device.
                If myDevices(deviceIndex).PipeNumber < 0 Then
                    frmMaxPipes.Show()
                    UpDateCheckMark(myDevices(deviceIndex), frmCALDEVIAMain.tlpDevices)
                Else
                    ' The script file must be loaded into the pipe before any of the commands
                    ' below, which rely on what it defines.
                    LoadScriptFileToCaldeviaCon(myDevices(deviceIndex).Pipe, myDevices(deviceIndex).CALDEVIAInterface)

                    'Init variables for the test
                    If myDevices(deviceIndex).CALDEVIAInterface = "apti" Then
                        ' ATA devices use the apti interpreter and push two error handlers; SCSI
                        ' devices use spti with three handlers; USB devices only switch to spti.
                        myDevices(deviceIndex).Pipe.write("use apti;" & vbCrLf)
                        myDevices(deviceIndex).Pipe.write("PushEH(""EHata"", SeaToolsAptiErrorHandler );" & vbCrLf)
                        myDevices(deviceIndex).Pipe.write("PushEH(""DiagAtaTransportErrorHandler"" , SeaToolsAtaTransportErrorHandler );" & vbCrLf)
                    ElseIf myDevices(deviceIndex).CALDEVIAInterface = "spti" Then
                        'use the spti interpretter and push the error handler
                        myDevices(deviceIndex).Pipe.write("use spti;" & vbCrLf)
                        myDevices(deviceIndex).Pipe.write("PushEH(""DiagScsiSenseErrorHandler"" , SeaToolsScsiSenseErrorHandler );")
                        myDevices(deviceIndex).Pipe.write("PushEH(""EHscsi"", SeaToolsSptiErrorHandler );")
                        myDevices(deviceIndex).Pipe.write("PushEH(""DiagScsiTransportErrorHandler"" , SeaToolsScsiTransportErrorHandler );")
                    ElseIf myDevices(deviceIndex).CALDEVIAInterface = "usb" Then
                        myDevices(deviceIndex).Pipe.write("use spti;" & vbCrLf)
                    End If

                    If myDevices(deviceIndex).CALDEVIAInterface = "apti" Or myDevices(deviceIndex).CALDEVIAInterface = "spti" Then
                        ' For apti and spti the device number is assigned to d and ident() is run
                        ' before the test command. USB tests instead pass the device number inside
                        ' each USBDST or USBVerify call.
                        myDevices(deviceIndex).Pipe.write("d=" & myDevices(deviceIndex).Device.ToString & ";" & vbCrLf)
                        myDevices(deviceIndex).Pipe.write("ident();" & vbCrLf)
                    End If

                    'Call Our Function
                    Select Case test
                        Case "SMART"
                            SmartCheckTest(myDevices(deviceIndex))
                        Case "ShortDST"
                            DSTTest("Short", myDevices(deviceIndex))
                        Case "LongDST"
                            DSTTest("Long", myDevices(deviceIndex))
                        Case "ShortGeneric"
                            GenericTest("Short", myDevices(deviceIndex))
                        Case "LongGeneric"
                            GenericTest("Long", myDevices(deviceIndex))
                        Case "Inquiry"
                            TestInquiry(myDevices(deviceIndex))
                        Case "Format"
                            SCSIFormat(myDevices(deviceIndex))
                        Case "FirmwareDownload"
                            FirmwareDownloadTest(myDevices(deviceIndex))
                    End Select
                End If
            End If

        Next

        'Are we running inquiry only.  now that all are run and all are idle (i.e normally our test loop is waiting for at least one device to finish)
        If test = "Inquiry" Then

            'makeSure we have at least one inquiry tab
            If Not (frmDeviceDisplay.inquiryTabControl.TabCount = 0) Then
                frmDeviceDisplay.Show()
                frmDeviceDisplay.Visible = True
            End If
        End If

    End Sub

    ''' <summary>
    ''' Sends a SMART trip check to the device's pipe and counts the device in drivesRun;
    ''' LoggedProcess is set False and no start line is written to the log here.
    ''' </summary>
    Private Sub SmartCheckTest(ByRef mydevice As deviceStruct)
        mydevice.CurrentTest = My.Resources.RunTimeStrings.SMART
        mydevice.LoggedProcess = False
        mydevice.Pipe.write("ATASmartTrip();" & vbCrLf)
        drivesRun = drivesRun + 1
    End Sub
    ''' <summary>
    ''' Marks a device as unable to run the requested test: its status text is replaced, it is
    ''' deselected and its checkbox updated, and it stays idle so it can be selected again.
    ''' </summary>
    Private Sub TestUnavailable(ByRef device As deviceStruct)
        device.CurrentTest = My.Resources.RunTimeStrings.TEST_UNAVAILABLE
        device.Selected = False
        UpDateCheckMark(device, frmCALDEVIAMain.tlpDevices)
        device.Idle = True
    End Sub
    ''' <summary>
    ''' Starts a short or long self-test. For USB it switches to spti and calls USBDST with the
    ''' device number and mode 1 for short or 2 for long. For spti and apti it writes DST("short")
    ''' or DST("long").
    ''' </summary>
    Private Sub DSTTest(ByVal testType As String, ByRef mydevice As deviceStruct)
        If testType Is "Short" Then
            mydevice.CurrentTest = My.Resources.RunTimeStrings.SHORT_DST
        Else
            mydevice.CurrentTest = My.Resources.RunTimeStrings.LONG_DST
        End If
        ' LoggedProcess is set False here, while the generic test sets it True.
        mydevice.LoggedProcess = False

        'Write the log file
        Dim DriveLogString As String = mydevice.CurrentTest & " - " & My.Resources.RunTimeStrings.STARTED & " " & Date.Now.ToString
        If mydevice.CALDEVIAInterface = "usb" And mydevice.SCSIdeviceInfo.unitSerial <> vbNullString Then
            LogToFile(mydevice.SCSIdeviceInfo.unitSerial & ".log", DriveLogString, mydevice)
        Else
            LogToFile(mydevice.Serial & ".log", DriveLogString, mydevice)
        End If


        Dim ScriptString As String = vbNullString

        ' ProcessTest has already written "use spti;" for USB devices; it is written again here
        ' before USBDST.
        If mydevice.CALDEVIAInterface = "usb" Then
            mydevice.Pipe.write("use spti;" & vbCrLf)
            If testType Is "Short" Then
                mydevice.Pipe.write("USBDST(" & mydevice.Device & ",1);" & vbCrLf)
            ElseIf testType Is "Long" Then
                mydevice.Pipe.write("USBDST(" & mydevice.Device & ",2);" & vbCrLf)
            End If
        ElseIf mydevice.CALDEVIAInterface = "spti" And testType Is "Short" Then 'for spti ATA,& SATA (TahitiSafe)
            mydevice.Pipe.write("DST(""short"");" & vbCrLf)
        ElseIf mydevice.CALDEVIAInterface = "spti" And testType Is "Long" Then 'for spti ATA,& SATA (TahitiSafe)
            mydevice.Pipe.write("DST(""long"");" & vbCrLf)
        ElseIf mydevice.CALDEVIAInterface = "apti" And testType Is "Short" Then
            mydevice.Pipe.write("DST(""short"");" & vbCrLf)
        ElseIf mydevice.CALDEVIAInterface = "apti" And testType Is "Long" Then
            mydevice.Pipe.write("DST(""long"");" & vbCrLf)
        End If
        ' Incremented after the command is written, counting this device among the drives running
        ' a test.
        drivesRun = drivesRun + 1
    End Sub

    ''' <summary>
    ''' Starts a short or long generic test. Non-USB devices get ShortGeneric() or LongGeneric().
    ''' USB devices get USBVerify, whose second argument is 1 for short and 2 for long, and whose
    ''' fourth argument is the end of the range.
    ''' </summary>
    Private Sub GenericTest(ByVal testType As String, ByRef mydevice As deviceStruct)
        If testType Is "Short" Then
            mydevice.CurrentTest = My.Resources.RunTimeStrings.SHORT_GENERIC
        Else
            mydevice.CurrentTest = My.Resources.RunTimeStrings.LONG_GENERIC
        End If


        'Write the log file
        Dim DriveLogString As String = mydevice.CurrentTest & " - " & My.Resources.RunTimeStrings.STARTED & " " & Date.Now.ToString
        mydevice.LoggedProcess = True
        If mydevice.CALDEVIAInterface = "usb" And mydevice.SCSIdeviceInfo.unitSerial <> vbNullString Then
            LogToFile(mydevice.SCSIdeviceInfo.unitSerial & ".log", DriveLogString, mydevice)
        Else
            LogToFile(mydevice.Serial & ".log", DriveLogString, mydevice)
        End If

        If mydevice.CALDEVIAInterface Is "usb" Then
            Dim doWrites As String = Nothing 'These are passed in the script
            Dim updateList As String = Nothing
            Dim ScriptString As String
            If testType Is "Short" Then
                ' For a short USB test the range end is 200000 when preBoot is set and 1500000
                ' otherwise, with writes and list update both false.
                If mydevice.preBoot Then
                    ScriptString = "USBVerify(" & mydevice.Device.ToString & ", 1, 0, 200000, false, true);" & vbCrLf
                Else
                    ScriptString = "USBVerify(" & mydevice.Device.ToString & ", 1, 0, 1500000, false, true);" & vbCrLf
                End If
                mydevice.Pipe.write(ScriptString)
            Else
                'get the serial number we want to have written to the repair list
                If mydevice.SCSIdeviceInfo.unitSerial <> vbNullString Then
                    ' The repair form is given the unit serial if one exists, otherwise Serial,
                    ' matching the name used for the log file.
                    frmRepair.SetSerialNumber(mydevice.SCSIdeviceInfo.unitSerial)
                Else
                    frmRepair.SetSerialNumber(mydevice.Serial)
                End If
                ' Modal, so the test waits until the user answers the repair prompt.
                frmRepair.ShowDialog()
                'Determine if we have permission to repair the drive and if we should update the repair list file
                If frmRepair.DialogResult = System.Windows.Forms.DialogResult.OK Then
                    ' updateList ends up "false" in both branches, so only doWrites depends on the
                    ' radio button. Example: rbNoRepair checked gives doWrites "false"; unchecked
                    ' gives "true", which the check below may still turn back to "false".
                    If frmRepair.rbNoRepair.Checked Then 'This radio button is set to true when we choose not to repair
                        doWrites = "false"
                        updateList = "false"
                    Else
                        doWrites = "true"
                        updateList = "false"
                    End If
                    ' Writes are forced off unless the device IsDalvetia or techOverRide is set,
                    ' whatever the user chose in the dialog.
                    If Not (mydevice.IsDalvetia) Then
                        If Not techOverRide Then
                            doWrites = "false"
                        End If
                    End If

                    ' A preBoot long test keeps the 200000 range end, and any other long test runs
                    ' to MaxLba.
                    If mydevice.preBoot Then
                        mydevice.Pipe.write("USBVerify(" & mydevice.Device.ToString & ", 2, 0, 200000, " & doWrites & "," & updateList & ");" & vbCrLf)
                    Else
                        mydevice.Pipe.write("USBVerify(" & mydevice.Device.ToString & ", 2, 0, " & mydevice.MaxLba.ToString & ", " & doWrites & "," & updateList & ");" & vbCrLf)
                    End If
                Else
                    'Cancel Button selected at the Repair Form
                    mydevice.Selected = False
                    UpDateCheckMark(mydevice, frmCALDEVIAMain.tlpDevices)
                    Exit Sub
                End If
                frmRepair.Close()
            End If
        ElseIf testType Is "Short" Then
            mydevice.Pipe.write("ShortGeneric();" & vbCrLf)
        Else
            mydevice.Pipe.write("LongGeneric();" & vbCrLf)
        End If
        drivesRun = drivesRun + 1
    End Sub

    ''' <summary>
    ''' Does nothing unless the device is idle. After the warning dialog, Cancel undoes the
    ''' selection, and OK starts DiagFormat only when the device holds a pipe.
    ''' </summary>
    Private Sub SCSIFormat(ByRef mydevice As deviceStruct)
        If mydevice.Idle Then
            frmUserWarning.ShowDialog()
            If frmUserWarning.DialogResult = System.Windows.Forms.DialogResult.Cancel Then
                ' Column 0 of the device's display row holds its checkbox; unchecking and enabling
                ' it lets the user select the device again.
                Dim mycbx As CheckBox = frmCALDEVIAMain.tlpDevices.GetControlFromPosition(0, mydevice.DisplayRow)
                mycbx.Checked = False
                mycbx.Enabled = True
                frmCALDEVIAMain.tlpDevices.SetRow(mycbx, mydevice.DisplayRow)
                mydevice.Selected = False
                mydevice.Idle = True
                frmUserWarning.Close()
            ElseIf mydevice.PipeNumber >= 0 Then
                mydevice.CurrentTest = My.Resources.RunTimeStrings.Format
                Dim DriveLogString As String = mydevice.CurrentTest & " - " & My.Resources.RunTimeStrings.STARTED & " " & Date.Now.ToString
                DriveLogString = mydevice.CurrentTest & " - " & My.Resources.RunTimeStrings.STARTED & " " & Date.Now.ToString
                If mydevice.CALDEVIAInterface = "usb" And mydevice.SCSIdeviceInfo.unitSerial <> vbNullString Then
                    LogToFile(mydevice.SCSIdeviceInfo.unitSerial & ".log", DriveLogString, mydevice)
                Else
                    LogToFile(mydevice.Serial & ".log", DriveLogString, mydevice)
                End If
                ' The device row shows Format as its status before the command is sent.
                UpdateStatus(mydevice, My.Resources.RunTimeStrings.Format, frmCALDEVIAMain.tlpDevices)

                ' The script enables SafeToWrite and AllowWrites only around DiagFormat and turns
                ' both off again in the same string.
                Dim ScriptString As String = "SafeToWrite = true;" & vbCrLf & "AllowWrites = true;" & vbCrLf & "DiagFormat();SafeToWrite = false;" & vbCrLf & "AllowWrites = false;" 'ScriptString passed to interpreter

                mydevice.Pipe.write(ScriptString)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Downloads firmware to a device after a warning and a file choice. Cancelling either dialog
    ''' unchecks the device row and clears CurrentTest. Only spti devices that hold a pipe go past
    ''' the warning.
    ''' </summary>
    Private Sub FirmwareDownloadTest(ByRef mydevice As deviceStruct)
        Dim Datatofile As Boolean = True
        Dim NoDataWritten As Boolean = False
        Dim ScriptString As String
        Dim outfile_location As String
        Dim ssfileName As String
        Dim parseString As String
        Dim fwFilename As String
        Dim dialog_result As Integer

        fwFilename = ""
        ' Shown for every device that reaches this routine, before the interface is checked.
        frmUserWarning.ShowDialog()
        If frmUserWarning.DialogResult = System.Windows.Forms.DialogResult.Cancel Then

            Dim mycbx As CheckBox = frmCALDEVIAMain.tlpDevices.GetControlFromPosition(0, mydevice.DisplayRow)
            mycbx.Checked = False
            mycbx.Enabled = True
            frmCALDEVIAMain.tlpDevices.SetRow(mycbx, mydevice.DisplayRow)
            mydevice.Selected = False
            mydevice.Idle = True
            mydevice.CurrentTest = vbNullString
            frmUserWarning.Close()
            ' Exit here so no log line or file dialog follows a cancelled warning.
            Exit Sub
        End If


        If mydevice.CALDEVIAInterface = "spti" Then
            If mydevice.PipeNumber >= 0 Then
                ' ssfileName and ScriptString are set but not used in what follows.
                ssfileName = mydevice.Serial & ".ss"
                ScriptString = vbNullString
                mydevice.CurrentTest = My.Resources.RunTimeStrings.DOWNLOAD_FIRMWARE

                'Log Our Start Time
                Dim DriveLogString As String = mydevice.CurrentTest & " - " & My.Resources.RunTimeStrings.STARTED & " " & Date.Now.ToString
                If mydevice.CALDEVIAInterface = "usb" And mydevice.SCSIdeviceInfo.unitSerial <> vbNullString Then
                    LogToFile(mydevice.SCSIdeviceInfo.unitSerial & ".log", DriveLogString, mydevice)
                Else
                    LogToFile(mydevice.Serial & ".log", DriveLogString, mydevice)
                End If
                ' LoggedProcess is set True once the start line is written, even if the file
                ' dialog is then cancelled.
                mydevice.LoggedProcess = True

                ' fwFilename is still empty here, so the dialog opens with no file name filled in.
                frmCALDEVIAMain.OpenFWFileDialog.FileName = fwFilename


                dialog_result = frmCALDEVIAMain.OpenFWFileDialog.ShowDialog

                If dialog_result <> Windows.Forms.DialogResult.Cancel Then
                    outfile_location = frmCALDEVIAMain.OpenFWFileDialog.FileName.ToString

                    ' Only the last part of the chosen path is kept. Example: "C:\fw\drive.bin"
                    ' splits into three parts, the last index is 2, and "drive.bin" becomes the
                    ' firmware file name.
                    Dim OutName() As String = outfile_location.Split("\")
                    Dim nempty As Integer
                    nempty = (OutName.Length) - 1
                    parseString = OutName(nempty)
                    mydevice.firmwareFileName = parseString
                    fwFilename = parseString

                    If mydevice.CALDEVIAInterface = "spti" Then
                        ' Only the bare file name is passed to SegmentedDownload, not the full
                        ' path the user picked.
                        ScriptString = "SegmentedDownload(0,""" & fwFilename & """);" & vbCrLf
                    ElseIf mydevice.CALDEVIAInterface = "apti" Then
                        ScriptString = "ATASegmentedDownload(0,""" & fwFilename & """);" & vbCrLf

                    End If

                    mydevice.Pipe.write(ScriptString)
                    Datatofile = False
                Else
                    ' Cancelling the file dialog resets the device row the same way as cancelling
                    ' the warning.
                    Dim mycbx As CheckBox = frmCALDEVIAMain.tlpDevices.GetControlFromPosition(0, mydevice.DisplayRow)
                    mycbx.Checked = False
                    mycbx.Enabled = True
                    frmCALDEVIAMain.tlpDevices.SetRow(mycbx, mydevice.DisplayRow)
                    mydevice.Selected = False
                    mydevice.Idle = True
                    mydevice.CurrentTest = vbNullString
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Runs an inquiry or identify for one device: it sets the status text, logs the start, marks
    ''' the device idle and deselected at once, and adds a new blank tab to frmDeviceDisplay for
    ''' ProcessTest to show.
    ''' </summary>
    Private Sub TestInquiry(ByRef mydevice As deviceStruct)

        'Initial device status stuff
        If mydevice.CALDEVIAInterface = "spti" Then
            ' SCSI devices report an inquiry, and ATA and USB devices report an identify.
            mydevice.CurrentTest = My.Resources.RunTimeStrings.INQUIRY
        ElseIf mydevice.CALDEVIAInterface = "apti" Then
            mydevice.CurrentTest = My.Resources.RunTimeStrings.IDENTIFY
        ElseIf mydevice.CALDEVIAInterface = "usb" Then
            mydevice.CurrentTest = My.Resources.RunTimeStrings.IDENTIFY
        End If
        Dim DriveLogString As String = mydevice.CurrentTest & " - " & My.Resources.RunTimeStrings.STARTED & " " & Date.Now.ToString
        If mydevice.CALDEVIAInterface = "usb" And mydevice.SCSIdeviceInfo.unitSerial <> vbNullString Then
            LogToFile(mydevice.SCSIdeviceInfo.unitSerial & ".log", DriveLogString, mydevice)
        Else
            LogToFile(mydevice.Serial & ".log", DriveLogString, mydevice)
        End If

        Dim ssfileName As String
        If mydevice.CALDEVIAInterface = "spti" Then
            ' ssfileName is set but not used afterward.
            ssfileName = mydevice.Serial & ".ss"

            'Establish our display (inquiry only)
            Dim inquiry_tab As TabPage
            inquiry_tab = New TabPage

            ' The device is made idle and deselected here rather than on completion, which is why
            ' ProcessTest can show the display right after dispatch.
            mydevice.Idle = True
            mydevice.Selected = False
            UpDateCheckMark(mydevice, frmCALDEVIAMain.tlpDevices)

            'add the page
            frmDeviceDisplay.inquiryTabControl.TabPages.Add(inquiry_tab)
        ElseIf mydevice.CALDEVIAInterface = "apti" Then
            Dim inquiry_tab As TabPage
            inquiry_tab = New TabPage
            mydevice.Idle = True
            mydevice.Selected = False
            UpDateCheckMark(mydevice, frmCALDEVIAMain.tlpDevices)
            frmDeviceDisplay.inquiryTabControl.TabPages.Add(inquiry_tab)
        ElseIf mydevice.CALDEVIAInterface = "usb" And mydevice.bridge <> "Unknown" Then
            Dim inquiry_tab As TabPage
            inquiry_tab = New TabPage
            mydevice.Idle = True
            mydevice.Selected = False
            UpDateCheckMark(mydevice, frmCALDEVIAMain.tlpDevices)
            ' For USB the tab is added only while status is Nothing, so a USB device with a status
            ' set stays idle but adds no tab.
            If mydevice.status Is Nothing Then
                frmDeviceDisplay.inquiryTabControl.TabPages.Add(inquiry_tab)
            End If

        End If


    End Sub

End Class
