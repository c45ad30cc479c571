Option Compare Text
Imports System.IO
Imports System.Management
Imports System.Math
Imports SeaToolsforWindows.PubDeclarations
Imports SeaToolsforWindows.UtilityFunctions
Imports SeaToolsforWindows.DriveInfo
Imports SeaToolsforWindows.ATADevInfo

Partial Public Class frmCALDEVIAMain
    Inherits System.Windows.Forms.Form

    Private Sub ProcessTest(ByVal test As String, ByRef validDevices As ArrayList)

        ' Clear the pass and error summary buttons so results from an earlier run don't show while
        ' the new jobs start.
        tsbPassInfo.Visible = False
        tsbErrorInfo.Visible = False

        Dim msg As String

        DebugPrint("ProcessTest", test)

        For Each deviceIndex As Integer In validDevices
            UpdateSubTestByDevice(My.Resources.RunTimeStrings.STARTED, myDevices(deviceIndex))
            ' The start time and the long-test warning flag are reset for every device before a
            ' link is sought. A device skipped below for lack of a link still gets them.
            myDevices(deviceIndex).TestStartTime = Now
            myDevices(deviceIndex).WarnedAboutLongTest = False

            'Get available link
            If Not (test = "Inquiry") Then
                myDevices(deviceIndex).LinkNumber = CInt(myLinks.GetAvailableLink)
                ' A negative link number means no link was free. The device gets the max-pipes
                ' window and its check mark updated, then is skipped. No test runs and no start
                ' line is logged for it.
                If myDevices(deviceIndex).LinkNumber < 0 And Not (test = "Inquiry") Then
                    frmMaxPipes.Show()
                    UpDateCheckMark(myDevices(deviceIndex), Me.tlpDevices)
                    Continue For
                Else
                    ' This must run before the Select Case, because every test below writes to the
                    ' link reserved here.
                    Call SelectInterfaceAndLoadScript(myDevices(deviceIndex))
                End If
            End If

            ''''''''''''''''CALL THE CORRECT TEST based on test that is passed in''''''''''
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
                Case "Inoculate"
                    InoculateDrive(myDevices(deviceIndex))
                Case "ERASE_BOOT_SECTORS"
                    EraseBootSectors(myDevices(deviceIndex))
                Case "FixAllFast"
                    FixAllFast(myDevices(deviceIndex))
                Case "FixAllLong"
                    FixAllLong(myDevices(deviceIndex))
                Case "OverwriteErase"
                    OverwriteErase(myDevices(deviceIndex))
                Case "SED_Crypto_Erase"
                    SEDCryptoErase(myDevices(deviceIndex))
                Case "SANITIZE_ERASE"
                    SanitizeErase(myDevices(deviceIndex))
                Case "SANITIZE_OVERWRITE"
                    SanitizeOverwrite(myDevices(deviceIndex))
                Case "ISE"
                    ISE(myDevices(deviceIndex))
                Case "NVC_CLEAR_NAND"
                    ClearNAND(myDevices(deviceIndex))
                Case "DISABLE_SID"
                    DisableSid(myDevices(deviceIndex))
                Case "IEEE1667_ENABLE"
                    IEEE1667(myDevices(deviceIndex), False)
                Case "IEEE1667_DISABLE"
                    IEEE1667(myDevices(deviceIndex), True)
                Case "SCT_WRITE_SAME"
                    SCTWriteSame(myDevices(deviceIndex))
                Case "ATA_ENHANCED_SECURITY_ERASE"
                    ATA_Enhanced_Security_Erase(myDevices(deviceIndex))
            End Select

            ' This must come after the Select Case: CurrentTest is set inside each test routine,
            ' so the log names the job just started.
            msg = myDevices(deviceIndex).CurrentTest & " - " & My.Resources.RunTimeStrings.STARTED & " " & DateTime.Now.ToString()

            ' Each drive logs to its own file named by serial number, so several drives running at
            ' once don't share a log.
            LogToFile(myDevices(deviceIndex).Serial & ".log", msg, myDevices(deviceIndex))

        Next

        If test = "Inquiry" Then
            ' The device window opens only if at least one inquiry added a tab.
            If frmDeviceDisplay.inquiryTabControl.TabCount <> 0 Then
                frmDeviceDisplay.Show()
                frmDeviceDisplay.Visible = True
            End If
        End If
        ' Drives that got no job (drive information, unavailable tests) leave nothing busy.
        Call Reenable_Rescan_When_Idle()

    End Sub

    ''' <summary>
    ''' Selects the interface on the device's link, asks the script to run ATASmartTrip, resets the
    ''' progress row and counts the drive as running. The other test routines below follow the same
    ''' order.
    ''' </summary>
    Private Sub SmartCheckTest(ByRef mydevice As deviceStruct)

        mydevice.CurrentTest = My.Resources.RunTimeStrings.SMART
        mydevice.LoggedProcess = False

        'sets the driver interface to be ATAtoSCSI config only to use
        If mydevice.CALDEVIAInterface = "apti" Then
            Call Link_Write_With_Execute(mydevice.LinkNumber, "use apti;")
        ElseIf mydevice.CALDEVIAInterface = "upti" Then
            Call Link_Write_With_Execute(mydevice.LinkNumber, "use upti;")
        ElseIf mydevice.CALDEVIAInterface = "spti" Then
            Call Link_Write_With_Execute(mydevice.LinkNumber, "use spti;")
        End If

        'run smart
        Call Link_Write_With_Execute(mydevice.LinkNumber, "ATASmartTrip();")

        'initialize the state of the progress row at a 0....updates the color also 
        Call InitializeRow(mydevice)

        ' drivesRun counts jobs actually sent to a link, so it is incremented only after the
        ' command and row setup.
        drivesRun = drivesRun + 1

    End Sub

    Private Sub FixAllLong(ByRef mydevice As deviceStruct)
        mydevice.CurrentTest = My.Resources.RunTimeStrings.FIX_ALL_LONG
        mydevice.LoggedProcess = False

        'sets the driver interface to be ATAtoSCSI config only to use
        If mydevice.CALDEVIAInterface = "apti" Then
            Call Link_Write_With_Execute(mydevice.LinkNumber, "use apti;")
        ElseIf mydevice.CALDEVIAInterface = "upti" Then
            Call Link_Write_With_Execute(mydevice.LinkNumber, "use upti;")
        ElseIf mydevice.CALDEVIAInterface = "spti" Then
            Call Link_Write_With_Execute(mydevice.LinkNumber, "use spti;")
        End If

        Call Link_Write_With_Execute(mydevice.LinkNumber, "ScanEntireDevice();")
        'initialize the state of the progress row at a 0....updates the color also 
        Call InitializeRow(mydevice)
        drivesRun = drivesRun + 1

    End Sub

    Private Sub FixAllFast(ByRef mydevice As deviceStruct)
        mydevice.CurrentTest = My.Resources.RunTimeStrings.FIX_ALL_FAST
        mydevice.LoggedProcess = False

        'sets the driver interface to be ATAtoSCSI config only to use
        If mydevice.CALDEVIAInterface = "apti" Then
            Call Link_Write_With_Execute(mydevice.LinkNumber, "use apti;")
        ElseIf mydevice.CALDEVIAInterface = "upti" Then
            Call Link_Write_With_Execute(mydevice.LinkNumber, "use upti;")
        ElseIf mydevice.CALDEVIAInterface = "spti" Then
            Call Link_Write_With_Execute(mydevice.LinkNumber, "use spti;")
        End If

        'Check for platform
        If mydevice.DriveType.ToUpper.Contains("PLATFORM") Then
            Call Link_Write_With_Execute(mydevice.LinkNumber, "IntelligentScan();")
        Else
            Call Link_Write_With_Execute(mydevice.LinkNumber, "DSTandClean();")
        End If
        'initialize the state of the progress row at a 0....updates the color also 
        Call InitializeRow(mydevice)
        drivesRun = drivesRun + 1

    End Sub

    Private Sub OverwriteErase(ByRef mydevice As deviceStruct)
        mydevice.CurrentTest = My.Resources.RunTimeStrings.OVERWRITE_ERASE
        mydevice.LoggedProcess = False

        'sets the driver interface to be ATAtoSCSI config only to use
        If mydevice.CALDEVIAInterface = "apti" Then
            Call Link_Write_With_Execute(mydevice.LinkNumber, "use apti;")
        ElseIf mydevice.CALDEVIAInterface = "upti" Then
            Call Link_Write_With_Execute(mydevice.LinkNumber, "use upti;")
        ElseIf mydevice.CALDEVIAInterface = "spti" Then
            Call Link_Write_With_Execute(mydevice.LinkNumber, "use spti;")
        End If

        Call Link_Write_With_Execute(mydevice.LinkNumber, "ZeroDrive();")
        'initialize the state of the progress row at a 0....updates the color also 
        Call InitializeRow(mydevice)
        drivesRun = drivesRun + 1

    End Sub

    Private Sub SEDCryptoErase(ByRef mydevice As deviceStruct)
        mydevice.CurrentTest = My.Resources.RunTimeStrings.SED_CRYPTO_ERASE

        Dim command As String
        ' The command is built before the interface is chosen. Only the PSID is quoted. For
        ' example, device 3 with overwrite off gives PsidDriveErase(3, "<psid>", False );
        command = "PsidDriveErase(" & mydevice.Device.ToString() & ", """ & mydevice.PSID & """, " & mydevice.fullOverwriteAfterCrypto.ToString() & " );"

        mydevice.LoggedProcess = False
        'sets the driver interface to be ATAtoSCSI config only to use

        If (mydevice.CALDEVIAInterface = "apti") Then
            Call Link_Write_With_Execute(mydevice.LinkNumber, "use apti;")
        ElseIf (mydevice.CALDEVIAInterface = "upti") Then
            Call Link_Write_With_Execute(mydevice.LinkNumber, "use upti;")
        ElseIf (mydevice.CALDEVIAInterface = "spti") Then
            Call Link_Write_With_Execute(mydevice.LinkNumber, "use spti;")
        End If

        ' CurrentTest is already set, so the validation label can show it. The pre- and post-erase
        ' boxes are cleared so text from an earlier erase isn't mistaken for this one.
        If (CRYPT_VALIDATION = True) Then
            frmCryptValidation.Show()
            frmCryptValidation.Label3.Text = My.Resources.RunTimeStrings.TESTING_DRIVE & ": " & mydevice.CurrentTest
            frmCryptValidation.Label3.ForeColor = Color.Aqua
            frmCryptValidation.PreEraseText.Text = ""
            frmCryptValidation.PostEraseText.Text = ""
        End If

        Link_Write_With_Execute(mydevice.LinkNumber, command)
        'initialize the state of the progress row at a 0....updates the color also 
        Call InitializeRow(mydevice)
        drivesRun = drivesRun + 1
    End Sub

    ''' <summary>
    ''' The one Boolean argument is fullOverwriteAfterCrypto, passed through its ToString.
    ''' </summary>
    Private Sub SanitizeErase(ByRef mydevice As deviceStruct)
        mydevice.CurrentTest = My.Resources.RunTimeStrings.SANITIZE_ERASE
        mydevice.LoggedProcess = False

        'sets the driver interface to be ATAtoSCSI config only to use
        If mydevice.CALDEVIAInterface = "apti" Then
            Call Link_Write_With_Execute(mydevice.LinkNumber, "use apti;")
        ElseIf mydevice.CALDEVIAInterface = "upti" Then
            Call Link_Write_With_Execute(mydevice.LinkNumber, "use upti;")
        ElseIf mydevice.CALDEVIAInterface = "spti" Then
            Call Link_Write_With_Execute(mydevice.LinkNumber, "use spti;")
        End If

        If (CRYPT_VALIDATION = True) Then
            frmCryptValidation.Show()
            frmCryptValidation.Label3.Text = My.Resources.RunTimeStrings.TESTING_DRIVE & ": " & mydevice.CurrentTest
            frmCryptValidation.Label3.ForeColor = Color.Aqua
            frmCryptValidation.PreEraseText.Text = ""
            frmCryptValidation.PostEraseText.Text = ""
        End If

        Call Link_Write_With_Execute(mydevice.LinkNumber, "Sanitize_Erase(" & mydevice.fullOverwriteAfterCrypto.ToString() & ");")
        'initialize the state of the progress row at a 0....updates the color also 
        Call InitializeRow(mydevice)
        drivesRun = drivesRun + 1

    End Sub

    Private Sub ISE(ByRef mydevice As deviceStruct)
        mydevice.CurrentTest = My.Resources.RunTimeStrings.ISE
        mydevice.LoggedProcess = False

        'sets the driver interface to be ATAtoSCSI config only to use
        If mydevice.CALDEVIAInterface = "apti" Then
            Call Link_Write_With_Execute(mydevice.LinkNumber, "use apti;")
        ElseIf mydevice.CALDEVIAInterface = "upti" Then
            Call Link_Write_With_Execute(mydevice.LinkNumber, "use upti;")
        ElseIf mydevice.CALDEVIAInterface = "spti" Then
            Call Link_Write_With_Execute(mydevice.LinkNumber, "use spti;")
        End If

        If (CRYPT_VALIDATION = True) Then
            frmCryptValidation.Show()
            frmCryptValidation.Label3.Text = My.Resources.RunTimeStrings.TESTING_DRIVE & ": " & mydevice.CurrentTest
            frmCryptValidation.Label3.ForeColor = Color.Aqua
            frmCryptValidation.PreEraseText.Text = ""
            frmCryptValidation.PostEraseText.Text = ""
        End If

        Call Link_Write_With_Execute(mydevice.LinkNumber, "ISE(" & mydevice.fullOverwriteAfterCrypto.ToString() & ");")
        'initialize the state of the progress row at a 0....updates the color also 
        Call InitializeRow(mydevice)
        drivesRun = drivesRun + 1

    End Sub

    Private Sub SCTWriteSame(ByRef mydevice As deviceStruct)
        mydevice.CurrentTest = My.Resources.RunTimeStrings.SCTWRITESAME
        mydevice.LoggedProcess = False

        ' Only apti and upti use SCTWriteSame. SPTI sends WriteSame instead and relabels
        ' CurrentTest, so the progress row and log name the command actually sent.
        Dim cmd As String = ""
        'sets the driver interface to be ATAtoSCSI config only to use
        If mydevice.CALDEVIAInterface = "apti" Then
            Call Link_Write_With_Execute(mydevice.LinkNumber, "use apti;")
            cmd = "SCTWriteSame();"
        ElseIf mydevice.CALDEVIAInterface = "upti" Then
            Call Link_Write_With_Execute(mydevice.LinkNumber, "use upti;")
            cmd = "SCTWriteSame();"
        ElseIf mydevice.CALDEVIAInterface = "spti" Then
            Call Link_Write_With_Execute(mydevice.LinkNumber, "use spti;")
            cmd = "WriteSame();"
            ' This overrides the label set at the top of the routine. It must stay before
            ' InitializeRow and the caller's log line.
            mydevice.CurrentTest = My.Resources.RunTimeStrings.WRITESAME
        End If

        Call Link_Write_With_Execute(mydevice.LinkNumber, cmd)

        'initialize the state of the progress row at a 0....updates the color also 
        Call InitializeRow(mydevice)
        drivesRun = drivesRun + 1

    End Sub

    Private Sub ATA_Enhanced_Security_Erase(ByRef mydevice As deviceStruct)
        mydevice.CurrentTest = My.Resources.RunTimeStrings.ATA_ENHANCED_SECURITY_ERASE
        mydevice.LoggedProcess = False
        'sets the driver interface to be ATAtoSCSI config only to use
        If mydevice.CALDEVIAInterface = "apti" Then
            Call Link_Write_With_Execute(mydevice.LinkNumber, "use apti;")
        ElseIf mydevice.CALDEVIAInterface = "upti" Then
            Call Link_Write_With_Execute(mydevice.LinkNumber, "use upti;")
        ElseIf mydevice.CALDEVIAInterface = "spti" Then
            ' SPTI leaves before any command is sent. The row is not initialised and drivesRun is
            ' not incremented, but CurrentTest is already set and the caller still logs a started
            ' line.
            Return
        End If

        If (CRYPT_VALIDATION = True) Then
            frmCryptValidation.Show()
            frmCryptValidation.Label3.Text = My.Resources.RunTimeStrings.TESTING_DRIVE & ": " & mydevice.CurrentTest
            frmCryptValidation.Label3.ForeColor = Color.Aqua
            frmCryptValidation.PreEraseText.Text = ""
            frmCryptValidation.PostEraseText.Text = ""
        End If

        ' The first argument true marks the enhanced erase. The master flag is lowered to
        ' "true"/"false" for the script, and the security password is sent inside quotes.
        Call Link_Write_With_Execute(mydevice.LinkNumber, "ATASecurityErase(true," & mydevice.ATAdeviceInfo.master.ToString.ToLower & ",""" & mydevice.ATAdeviceInfo.SecurityPassword.ToString & """, " & mydevice.fullOverwriteAfterCrypto.ToString() & ");")

        'initialize the state of the progress row at a 0....updates the color also 
        Call InitializeRow(mydevice)
        drivesRun = drivesRun + 1

    End Sub

    Private Sub ATA_Security_Erase(ByRef mydevice As deviceStruct)
        mydevice.CurrentTest = My.Resources.RunTimeStrings.ATA_SECURITY_ERASE
        mydevice.LoggedProcess = False
        'sets the driver interface to be ATAtoSCSI config only to use
        If mydevice.CALDEVIAInterface = "apti" Then
            Call Link_Write_With_Execute(mydevice.LinkNumber, "use apti;")
        ElseIf mydevice.CALDEVIAInterface = "upti" Then
            Call Link_Write_With_Execute(mydevice.LinkNumber, "use upti;")
        ElseIf mydevice.CALDEVIAInterface = "spti" Then
            ' As with the enhanced erase, SPTI ends here without sending a command or counting the
            ' drive.
            Return
        End If

        If (CRYPT_VALIDATION = True) Then
            frmCryptValidation.Show()
            frmCryptValidation.Label3.Text = My.Resources.RunTimeStrings.TESTING_DRIVE & ": " & mydevice.CurrentTest
            frmCryptValidation.Label3.ForeColor = Color.Aqua
            frmCryptValidation.PreEraseText.Text = ""
            frmCryptValidation.PostEraseText.Text = ""
        End If

        ' The first argument false marks the normal erase. The security password is sent inside
        ' quotes.
        Call Link_Write_With_Execute(mydevice.LinkNumber, "ATASecurityErase(false," & mydevice.ATAdeviceInfo.master.ToString.ToLower & ",""" & mydevice.ATAdeviceInfo.SecurityPassword.ToString & """," & mydevice.fullOverwriteAfterCrypto.ToString() & ");")
        'initialize the state of the progress row at a 0....updates the color also 
        Call InitializeRow(mydevice)
        drivesRun = drivesRun + 1

    End Sub

    Private Sub SanitizeOverwrite(ByRef mydevice As deviceStruct)
        mydevice.CurrentTest = My.Resources.RunTimeStrings.SANITIZE_OVERWRITE
        mydevice.LoggedProcess = False

        'sets the driver interface to be ATAtoSCSI config only to use
        If mydevice.CALDEVIAInterface = "apti" Then
            Call Link_Write_With_Execute(mydevice.LinkNumber, "use apti;")
        ElseIf mydevice.CALDEVIAInterface = "upti" Then
            Call Link_Write_With_Execute(mydevice.LinkNumber, "use upti;")
        ElseIf mydevice.CALDEVIAInterface = "spti" Then
            Call Link_Write_With_Execute(mydevice.LinkNumber, "use spti;")
        End If

        ' Invert is lowered for the script and passes is sent as a number. For example, invert
        ' True with 3 passes gives SanitizeOverwrite( true , 3 ).
        Call Link_Write_With_Execute(mydevice.LinkNumber, "SanitizeOverwrite( " + mydevice.SanitizeOverwriteInvert.ToString.ToLower + " , " + mydevice.SanitizeOverwritePasses.ToString + " );")
        'initialize the state of the progress row at a 0....updates the color also 
        Call InitializeRow(mydevice)
        drivesRun = drivesRun + 1

    End Sub

End Class
