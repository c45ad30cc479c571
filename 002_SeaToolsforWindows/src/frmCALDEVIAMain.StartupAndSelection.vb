Option Compare Text

Partial Class frmCALDEVIAMain
    Inherits System.Windows.Forms.Form

    Private Sub createRow(ByVal enabled As Boolean, ByRef targetdevice As PubDeclarations.deviceStruct)
        ' Create a CheckBox.
        Dim cb As New CheckBox
        Dim meter As New ColorProgressBar.ColorProgressBar
        Dim status As Label
        Dim model As Label
        Dim rev As Label
        Dim driveImage As PictureBox

        driveImage = New PictureBox
        status = New Label
        model = New Label
        rev = New Label


        ' Each call adds one row to the device table. DisplayRow takes the incremented count, and
        ' every control of this drive is placed in that row. For example, a count of 3 becomes 4,
        ' so the check box, icon, labels and bar all go into row 4. GetSelectedDevices,
        ' Clean_Up_After_Declined_Test and the other row scans later find the drive's check box at
        ' column 0 of that row.
        tlpDevices.RowCount += 1
        targetdevice.DisplayRow = tlpDevices.RowCount
        ' Every row style, old and new, is set back to height 50 each time a row is added, so all
        ' rows stay the same height.
        For Each item As RowStyle In tlpDevices.RowStyles

            item.Height = 50
        Next

        driveImage.Image = My.Resources.Generic_Desktop_Drive_small_icon

        'add the checkbox
        With cb
            ' For the "upti" interface the row shows the unit serial from USBdeviceInfo. Every
            ' other interface shows the drive's own Serial.
            If (targetdevice.CALDEVIAInterface = "upti") Then
                .Text = Trim(targetdevice.USBdeviceInfo.UnitSerial)
            Else
                .Text = Trim(targetdevice.Serial)
            End If

            ' A boot drive gets a light blue name, so it stands out from the other rows.
            If targetdevice.BootDrive Then

                .ForeColor = Color.FromArgb(107, 196, 239)
            Else
                .ForeColor = Color.WhiteSmoke
            End If

            .Parent = Me.tlpDevices

            .Height = 50
            .Width = 170
            .TextAlign = ContentAlignment.MiddleLeft

            ' Column 0 must hold the check box, because the selection routines only look for a
            ' CheckBox in column 0.
            Me.tlpDevices.SetColumn(cb, 0)
            Me.tlpDevices.SetRow(cb, tlpDevices.RowCount)

        End With

        'add the icon
        With driveImage
            .Parent = Me.tlpDevices
            ' The icon depends on IsDalvetia and then on RealInterface. For "SCSI", "FC" and
            ' "SAS", isSSD is tested first, then isHybrid, then the rotation rate, then the form
            ' factor, so a hybrid with a 15000 rate still gets the hybrid icon.
            If targetdevice.IsDalvetia Then
                If targetdevice.RealInterface = "USB" Then
                    .Image = My.Resources.BackUp_Plus_Front_small_icon
                ElseIf targetdevice.RealInterface = "SCSI" Or targetdevice.RealInterface = "FC" Or targetdevice.RealInterface = "SAS" Then '--------------------------------------EnterPRIZE drive images by interface-------------------------------------------
                    If targetdevice.isSSD Then
                        ' An SSD gets the first icon when either port's maximum speed text
                        ' contains "12". Otherwise it gets the second.
                        If targetdevice.SCSIdeviceInfo.port0maxSpeed.Contains("12") Or targetdevice.SCSIdeviceInfo.port1maxSpeed.Contains("12") Then '--------------------------------------1200 drives-------------------------------------------
                            .Image = My.Resources._1200SSD_small_icon
                        Else '-------------------------------------600 drives---------------------------------------------
                            .Image = My.Resources.PulsarSSD_small_icon
                        End If

                    ElseIf targetdevice.isHybrid Then   '------------------------------------------------------------ESSHD ADDED ------------------------------------
                        .Image = My.Resources.EnterpriseSSHD_small_icon
                    ElseIf targetdevice.SCSIdeviceInfo.rotationRate = 15000 Then

                        .Image = My.Resources.EnterpriseHDD_15K_small_icon
                    ElseIf targetdevice.SCSIdeviceInfo.rotationRate = 10000 Then

                        .Image = My.Resources.EnterpriseHDD_10K_small_icon

                    ElseIf targetdevice.SCSIdeviceInfo.formFactor.Contains("2.5") Then

                        .Image = My.Resources.EnterpriseHDD_2_5_small_icon
                    Else

                        .Image = My.Resources.EnterpriseHDD_3_5_small_icon
                    End If '---------------------------------------------------------------------------------------------------------------------------------------------

                ElseIf targetdevice.isSSD Then  '-------------------------------------------------SSD-------------------------------------------------------------
                    .Image = My.Resources._600SSD_small_icon

                ElseIf targetdevice.isHybrid Then
                    ' ATAdeviceInfo's form factor decides between the laptop and desktop images
                    ' here and in the plain ATA branch below. Any text containing "2.5" counts as
                    ' the smaller size.
                    If targetdevice.ATAdeviceInfo.formFactor.Contains("2.5") Then
                        .Image = My.Resources.LaptopSSHD_small_icon
                    Else
                        .Image = My.Resources.DesktopSSHD_small_icon

                    End If

                ElseIf targetdevice.ATAdeviceInfo.formFactor.Contains("2.5") Then    '-------------------------------------------------ATA HDD----------------------------------------------------------

                    .Image = My.Resources.LaptopHDD_small_icon
                Else

                    .Image = My.Resources.DesktopHDD_small_icon
                End If


            Else '----------------------------------------------------Non-Dalvetia Drives-----------------------------------------------------------------------------------------------------------------
                ' Drives that are not IsDalvetia only get generic images: one for SSDs, one for
                ' SCSI-family disks, and a laptop or desktop image chosen by the ATA form factor.
                If targetdevice.RealInterface = "SCSI" Or targetdevice.RealInterface = "FC" Or targetdevice.RealInterface = "SAS" Then '-------------------------------------- Non-dalvetia SCSI images -------------------------------------------

                    If targetdevice.isSSD Then
                        .Image = My.Resources.ssd_bw
                    Else
                        .Image = My.Resources.Generic_Enterprise_small_icon

                    End If
                ElseIf targetdevice.isSSD Then
                    .Image = My.Resources.ssd_bw

                ElseIf targetdevice.ATAdeviceInfo.formFactor.Contains("2.5") Then '-------------------------------------- Non-dalvetia ATA images -------------------------------------------

                    .Image = My.Resources.Generic_Laptop_Drive_small_icon
                Else
                    .Image = My.Resources.Generic_Desktop_Drive_small_icon
                End If

            End If
            .SizeMode = PictureBoxSizeMode.AutoSize
            Me.tlpDevices.SetColumn(driveImage, 1)
            Me.tlpDevices.SetRow(driveImage, tlpDevices.RowCount)
        End With

        'Add model
        With model
            ' The model and revision follow the same "upti" rule as the serial, taking UnitModel
            ' and UnitRev from USBdeviceInfo.
            If (targetdevice.CALDEVIAInterface = "upti") Then
                .Text = Trim(targetdevice.USBdeviceInfo.UnitModel)
            Else
                .Text = Trim(targetdevice.Model)
            End If
            .Height = 50
            .Width = 275
            .Parent = Me.tlpDevices
            .TextAlign = ContentAlignment.MiddleLeft
            Me.tlpDevices.SetColumn(model, 2)
            Me.tlpDevices.SetRow(model, tlpDevices.RowCount)
        End With

        'add rev
        With rev
            If (targetdevice.CALDEVIAInterface = "upti") Then
                .Text = Trim(targetdevice.USBdeviceInfo.UnitRev)
            Else
                .Text = Trim(targetdevice.FWRev)
            End If

            .Height = 50
            .Width = 170
            .Parent = Me.tlpDevices
            .TextAlign = ContentAlignment.MiddleLeft
            Me.tlpDevices.SetColumn(rev, 3)
            Me.tlpDevices.SetRow(rev, tlpDevices.RowCount)
        End With

        'add label
        With status
            .Width = 275
            .Height = 50
            ' A new row starts as ready to test. UpdateStatus and AppendToStatus later rewrite
            ' this label while a job runs.
            .Text = My.Resources.RunTimeStrings.READY_TO_TEST
            .Parent = Me.tlpDevices
            .TextAlign = ContentAlignment.MiddleLeft
            Me.tlpDevices.SetColumn(status, 4)
            Me.tlpDevices.SetRow(status, tlpDevices.RowCount)
        End With
        ' The status label and the bar are stored in the caller's device through ByRef.
        ' Timer_Tick, Finish_Test and tsBtnAbortTests_Click reach the row's controls only through
        ' these two fields.
        targetdevice.deviceStatus = status
        'add meter
        With meter

            .Parent = Me.tlpDevices
            .Height = 50
            .Minimum = 0
            .Step = 1
            ' The bar starts in the same running colour that InitializeRow restores. Its 0 to 100
            ' range is the range Timer_Tick clamps PROGRESS values into.
            .BarColor = Color.FromArgb(0, 161, 221)
            .Maximum = 100
            Me.tlpDevices.SetColumn(meter, 5)
            Me.tlpDevices.SetRow(meter, tlpDevices.RowCount)
        End With
        targetdevice.deviceProgress = meter

    End Sub

    Private Sub frmCALDEVIAMain_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load

        ' The form stays hidden, and later transparent, while its settings and files load.
        ' frmCALDEVIAMain_Shown fades it in.
        Me.Hide()

        InitUtilityVars()
        ' The whole command line is upper-cased and handed to OverrideLocalization.
        Dim arg As String = UCase(Command())

        WVC = True

        ' The current directory is set before the .xss files load, so the relative file names
        ' resolve against mainDirectory.
        My.Computer.FileSystem.CurrentDirectory = mainDirectory

        ' Because of Option Compare Text these comparisons ignore case, so a switch in any casing
        ' sets its flag. Arguments that match none are ignored. CRYPT_VALIDATION turns on the
        ' sector 0 display that Timer_Tick and Finish_Test fill.
        For Each cmd As String In My.Application.CommandLineArgs
            If (cmd = "/wvc" Or cmd = "/WVC") Then
                DEVELOPER_WVC = True
            End If
            If (cmd = "/forcefail_x" Or cmd = "/FORCEFAIL_X") Then
                FORCEFAIL_X = True
            End If
            If (cmd = "/noATA" Or cmd = "/NOATA") Then
                NO_ATA = True
            End If
            If (cmd = "/noUSB" Or cmd = "/NOUSB") Then
                NO_USB = True
            End If
            If (cmd = "/noSCSI" Or cmd = "/NOSCSI") Then
                NO_SCSI = True
            End If
            If (cmd = "/cryptValidation" Or cmd = "/CRYPTVALIDATION") Then
                CRYPT_VALIDATION = True
            End If
        Next
        LoadEncryptedFile("STW.xss", runTimeFile)
        LoadEncryptedFile("General.xss", loaderFileGeneral)
        LoadEncryptedFile("LoaderATA.xss", loaderFileATA)
        LoadEncryptedFile("LoaderSCSI.xss", loaderFileSCSI)
        LoadEncryptedFile("LoaderATA.xss", loaderFileUSB)
        LoadEncryptedFile("IScanATA.xss", loaderFileIScanATA)

        OverrideLocalization(arg)


        fso = CreateObject("scripting.filesystemobject")

        AdvancedMenuOpen = False

        os_version = My.Computer.Info.OSVersion
        os_fullName = My.Computer.Info.OSFullName

        'Antivirus dialog is not shown for the tool when run on 2008 server 
        ' Leaving it intact for 32/64 bit OS
        If os_fullName.Contains("Server") = True And os_fullName.Contains("2008") = True Then
            AntiVirusToolStripMenuItem.Visible = False

        End If


        'Hide Malicious removal tool on non 32 bit systems
        If Environment.Is64BitOperatingSystem Then
            MaliciousSoftwareRemovalToolToolStripMenuItem1.Visible = False

        Else

            MaliciousSoftwareRemovalToolToolStripMenuItem1.Visible = True
        End If

        FDEDriveDetected()
        InitializeScanCodes()

        ' The form starts fully transparent, so Show does not flash it before the fade-in in
        ' frmCALDEVIAMain_Shown.
        Opacity = 0

        ' EULA_Accepted is set from frmEULA's dialog result at the end of LocalizeTool. When it is
        ' false, the form closes instead of being shown.
        If EULA_Accepted Then

            Me.Show()
        Else

            Me.Close()

        End If

    End Sub
    Private Sub frmCALDEVIAMain_Resize(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Resize


    End Sub
    ''' <summary>
    ''' The thread's UI culture decides which language My.Resources.RunTimeStrings returns. The
    ''' number and date culture is switched along with it.
    ''' </summary>
    Private Sub LocalizeTool(ByVal locale_name As String, ByVal rescan As Boolean)
        'Localizes the tool based on the 2 character language code passed as a parameter, then reloads the form
        My.Application.DoEvents()
        ' drivesRun and AdvancedMenuOpen are reset, so after a language change the advanced
        ' consent dialog is asked again.
        drivesRun = 0
        myCulture = locale_name
        AdvancedMenuOpen = False
        ci = New System.Globalization.CultureInfo(locale_name)
        System.Threading.Thread.CurrentThread.CurrentUICulture = ci
        System.Threading.Thread.CurrentThread.CurrentCulture = ci

        ' All controls are removed and InitializeComponent runs again, so every designer text is
        ' reloaded in the new culture. The device rows and header are then rebuilt by
        ' DisplayDeviceHeader and DisplayDevices.
        Me.Visible = False
        Me.Controls.Clear()
        InitializeComponent()

        ' The listed locales take the banner from the resources. Any other locale name gets the
        ' fixed English text.
        If (locale_name.Equals("de-DE")) Then
            ST4W_Label.Text = My.Resources.RunTimeStrings.SEATOOLS_BANNER
        ElseIf (locale_name.Equals("en-US")) Then
            ST4W_Label.Text = My.Resources.RunTimeStrings.SEATOOLS_BANNER
        ElseIf (locale_name.Equals("fr-FR")) Then
            ST4W_Label.Text = My.Resources.RunTimeStrings.SEATOOLS_BANNER
        ElseIf (locale_name.Equals("it-IT")) Then
            ST4W_Label.Text = My.Resources.RunTimeStrings.SEATOOLS_BANNER
        ElseIf (locale_name.Equals("es-ES")) Then
            ST4W_Label.Text = My.Resources.RunTimeStrings.SEATOOLS_BANNER
        ElseIf (locale_name.Equals("pt-BR")) Then
            ST4W_Label.Text = My.Resources.RunTimeStrings.SEATOOLS_BANNER
        ElseIf (locale_name.Equals("zh-CN")) Then
            ST4W_Label.Text = My.Resources.RunTimeStrings.SEATOOLS_BANNER
        ElseIf (locale_name.Equals("zh-TW")) Then
            ST4W_Label.Text = My.Resources.RunTimeStrings.SEATOOLS_BANNER
        ElseIf (locale_name.Equals("ja-JP")) Then
            ST4W_Label.Text = My.Resources.RunTimeStrings.SEATOOLS_BANNER
        ElseIf (locale_name.Equals("ko-KR")) Then
            ST4W_Label.Text = My.Resources.RunTimeStrings.SEATOOLS_BANNER
        ElseIf (locale_name.Equals("vi-VN")) Then
            ST4W_Label.Text = My.Resources.RunTimeStrings.SEATOOLS_BANNER
        ElseIf (locale_name.Equals("th-TH")) Then
            ST4W_Label.Text = My.Resources.RunTimeStrings.SEATOOLS_BANNER
        ElseIf (locale_name.Equals("ru-RU")) Then
            ST4W_Label.Text = My.Resources.RunTimeStrings.SEATOOLS_BANNER
        Else
            ST4W_Label.Text = "SeaTools for Windows"
        End If

        'devices:
        gbDevices.Show()
        DisplayDeviceHeader()

        FDEDriveDetected()
        DisplayDevices()

        ' Basic tests stay disabled until PeriodicCheckToSeeWhatDrivesAreSelected sees a ticked
        ' box. Turning the Timer on starts Timer_Tick, which also makes that check.
        tsBtnBasicTests.Enabled = False
        Timer.Enabled = True
        ' With rescan, the form stays invisible while discovery runs, so it is not shown here.
        If rescan Then

            tsBtnRescan.Enabled = False

            frmRescan.Label1.Text = My.Resources.RunTimeStrings.SCAN_GENERAL
            frmRescan.Show()
            Process_Device_Discovery()
        End If
        If rescan = False Then      'CORRECTED to prevent endless loop when rescan called.

            Me.Visible = True
        End If
        frmRescan.Hide()
        ' The EULA is asked every time this routine runs. Its answer decides in
        ' frmCALDEVIAMain_Load whether the form is shown or closed.
        If frmEULA.ShowDialog(False) = DialogResult.OK Then
            EULA_Accepted = True
        Else
            EULA_Accepted = False
        End If

    End Sub
    ''' <summary>
    ''' Returns the 1-based myDevices indexes of drives whose column 0 box is ticked. For example,
    ''' if drive 2 has DisplayRow 5 and the box in row 5 is checked, 2 is added. Each chosen drive
    ''' is marked Selected and Idle, meaning chosen but with no job yet. InitializeRow clears Idle
    ''' when a job starts, and Clean_Up_After_Declined_Test re-ticks and re-enables the boxes of
    ''' drives still Selected and Idle.
    ''' </summary>
    Private Function GetSelectedDevices(ByVal clearTheCheckBox As Boolean) As ArrayList
        'This function will work like MarkHostProtectedAreaRemoved if you pass a true
        'Otherwise the checkbox won't be cleared and the devices won't be marked as "removed"
        Dim result As New ArrayList
        ' This CheckBox only supplies the type for the comparison below. It is then replaced by
        ' the control found in each row.
        Dim cb As New CheckBox
        ' Rescan stays off and Abort shows from the moment a selection is taken.
        ' Reenable_Rescan_When_Idle turns Rescan back on once every drive is idle.
        tsBtnRescan.Enabled = False
        tsBtnAbortTests.Visible = True
        ' Only a control of exactly type CheckBox counts, and empty cells are skipped, so header
        ' or other controls in column 0 are passed over.
        For i = 0 To tlpDevices.RowCount
            If Not IsNothing(tlpDevices.GetControlFromPosition(0, i)) Then
                If tlpDevices.GetControlFromPosition(0, i).GetType.Equals(cb.GetType) Then
                    cb = CType(tlpDevices.GetControlFromPosition(0, i), CheckBox)
                    If Not cb Is Nothing Then
                        For x = 1 To deviceCount
                            If myDevices(x).DisplayRow = i And cb.Checked = True Then
                                ' The box is unticked and disabled, so the drive cannot be chosen
                                ' twice while its test is pending or running. While any drive is
                                ' Selected and Idle, Timer_Tick skips
                                ' PeriodicCheckToSeeWhatDrivesAreSelected, so the menus keep their
                                ' state.
                                If clearTheCheckBox = True Then
                                    cb.Checked = False
                                    cb.Enabled = False
                                End If
                                myDevices(x).Selected = True
                                myDevices(x).Idle = True
                                result.Add(x)
                            End If
                        Next
                    End If
                End If
            End If
        Next
        Return result
    End Function
    ''' <summary>
    ''' Gives the same index list as GetSelectedDevices but leaves boxes, device flags and toolbar
    ''' buttons unchanged.
    ''' </summary>
    Private Function GetSelectedDevicesNoModify() As ArrayList
        'this function will not make any modifications.
        Dim result As New ArrayList
        Dim cb As New CheckBox
        For i = 0 To tlpDevices.RowCount
            If Not IsNothing(tlpDevices.GetControlFromPosition(0, i)) Then
                If tlpDevices.GetControlFromPosition(0, i).GetType.Equals(cb.GetType) Then
                    cb = CType(tlpDevices.GetControlFromPosition(0, i), CheckBox)
                    If Not cb Is Nothing Then
                        For x = 1 To deviceCount
                            If myDevices(x).DisplayRow = i And cb.Checked = True Then
                                result.Add(x)
                            End If
                        Next
                    End If
                End If
            End If
        Next
        Return result
    End Function
    ''' <summary>
    ''' Ticks the box of each drive that IsMoose or IsBrinks names when both ATAdeviceInfo.safe and
    ''' IsFirmwareSafe are false. Boxes already ticked stay ticked, so those drives are also passed
    ''' to the "Inoculate" calls.
    ''' </summary>
    Public Sub SelectTestInfectedDrives()
        Dim cb As New CheckBox
        For i = 0 To tlpDevices.RowCount
            If Not IsNothing(tlpDevices.GetControlFromPosition(0, i)) Then
                If tlpDevices.GetControlFromPosition(0, i).GetType.Equals(cb.GetType) Then
                    For x = 1 To deviceCount
                        If myDevices(x).DisplayRow = i Then
                            If IsMoose(myDevices(x)) = True Or IsBrinks(myDevices(x)) = True Then
                                If myDevices(x).ATAdeviceInfo.safe = False And IsFirmwareSafe(myDevices(x)) = False Then
                                    cb = CType(tlpDevices.GetControlFromPosition(0, i), CheckBox)
                                    cb.Checked = True
                                End If
                            End If
                        End If
                    Next
                End If
            End If
        Next
        Get_Valid_Devices("Inoculate")
        Process_Generic_Test_No_Warning("Inoculate")

    End Sub
    ''' <summary>
    ''' Unlike SelectTestInfectedDrives, only IsFirmwareSafe is checked here, not
    ''' ATAdeviceInfo.safe. The drive's own Serial is returned for every interface.
    ''' </summary>
    Public Function GetInfectedSerialNumbers() As ArrayList
        Dim devicesToReport As New ArrayList
        For x = 1 To deviceCount
            If IsMoose(myDevices(x)) = True Or IsBrinks(myDevices(x)) = True Then
                If IsFirmwareSafe(myDevices(x)) = False Then
                    devicesToReport.Add(myDevices(x).Serial)
                End If
            End If
        Next
        Return devicesToReport
    End Function
    ''' <summary>
    ''' Any box in the Checked state enables the basic tests and stops the scan. An indeterminate
    ''' box does not count.
    ''' </summary>
    Private Sub PeriodicCheckToSeeWhatDrivesAreSelected()
        Dim cb As New CheckBox
        For i = 0 To tlpDevices.RowCount
            If Not IsNothing(tlpDevices.GetControlFromPosition(0, i)) Then
                If tlpDevices.GetControlFromPosition(0, i).GetType.Equals(cb.GetType) Then
                    cb = CType(tlpDevices.GetControlFromPosition(0, i), CheckBox)
                    If Not cb Is Nothing Then
                        If cb.CheckState = CheckState.Checked Then
                            tsBtnBasicTests.Enabled = True
                            Exit Sub
                        End If
                    End If
                End If
            End If
        Next
        ' With nothing ticked, the advanced and erase buttons are hidden and AdvancedMenuOpen is
        ' reset, so advanced tests need consent again.
        tsBtnBasicTests.Enabled = False
        tsBtnAdvancedTests.Visible = False
        tsBtnErase.Visible = False
        AdvancedMenuOpen = False
    End Sub
    Private Sub GoAdvancedToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GoAdvancedToolStripMenuItem.Click

        'Test to see if the "Enter Advanced Tests Mode" menu item has been clicked on before
        If AdvancedMenuOpen = False Then

            ' The flag is set before the consent dialog, so a declined consent is not asked again
            ' until PeriodicCheckToSeeWhatDrivesAreSelected or LocalizeTool resets it.
            AdvancedMenuOpen = True

            frmAdvancedTestConsent.ShowDialog()

            If frmAdvancedTestConsent.DialogResult = DialogResult.OK Then

                tsBtnAdvancedTests.Visible = True
                tsBtnErase.Visible = True

            End If
        End If
    End Sub
    Private Sub tsBtnRescan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsBtnRescan.Click
        tsBtnRescan.Enabled = False
        frmRescan.Opacity = 0
        frmRescan.Label1.Text = My.Resources.RunTimeStrings.SCAN_GENERAL
        frmRescan.Show()
        ' The main form stays hidden while Process_Device_Discovery rebuilds the drives.
        Me.Visible = False

        Process_Device_Discovery()

        ' The rescan window's opacity steps from 150/150 down to 0/150 before it closes, with no
        ' pause between steps.
        For i As Integer = 150 To 0 Step -1
            frmRescan.Opacity = i / 150
        Next
        frmRescan.Close()

        Me.Visible = True
        tsBtnRescan.Enabled = True
    End Sub

    Private Sub frmCALDEVIAMain_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown
        Dim trans As Integer

        Dim fadeSteps As Integer
        Dim videoRAM As Double
        videoRAM = GetVideoRamSize()
        frmRescan.Refresh()
        Me.Refresh()

        ' Less than 64 MB of video memory gives 5 fade steps instead of 50. trans always equals
        ' fadeSteps, so both fades run the full 1 to 0 range and 0 to 1 range. With 5 steps the
        ' opacity goes 1, 0.8, 0.6, 0.4, 0.2, 0.
        If videoRAM < 67108864 Then 'less than 64MB... slow things down...
            fadeSteps = 5
            trans = 5
        Else
            fadeSteps = 50
            trans = 50
        End If
        For i = fadeSteps To 0 Step -1
            frmRescan.Opacity = i / trans

        Next
        frmRescan.Close()
        For i = 0 To fadeSteps

            Me.Opacity = i / trans

        Next
        ' The form is set fully opaque after the fade-in ends.
        Me.Opacity = 1
        ' When AreAllDrivesSafe is false, frmDriveWarning is shown in front of the main form.
        If Not AreAllDrivesSafe() Then
            Me.SendToBack()
            frmDriveWarning.BringToFront()
            frmDriveWarning.Show()
        End If

    End Sub
    Private Sub SMARTCheckToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SMARTCheckToolStripMenuItem.Click
        ' Pending window messages are handled first, so the form repaints before the SMART check
        ' starts.
        My.Application.DoEvents() 'removed wait prior to SMART check

        Process_Generic_Test_No_Warning("SMART")

    End Sub
    Private Sub ShortDriveSelfTestToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShortDriveSelfTestToolStripMenuItem.Click
        Process_Generic_Test_No_Warning("ShortDST")
    End Sub
    Private Sub LongDriveSelfTestToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LongDriveSelfTestToolStripMenuItem.Click
        Process_Generic_Test_No_Warning("LongDST")
    End Sub
    Private Sub ShortGeneric_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShortGeneric.Click
        Process_Generic_Test_No_Warning("ShortGeneric")
    End Sub
    Private Sub LongGeneric_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LongGeneric.Click
        Process_Generic_Test_No_Warning("LongGeneric")
    End Sub
    ''' <summary>
    ''' Marks a drive as unable to run the chosen test. The row shows the unavailable text, because
    ''' InitializeRow writes CurrentTest to the status, and the bar goes back to its minimum.
    ''' </summary>
    Private Sub TestUnavailable(ByRef device As deviceStruct)


        device.CurrentTest = My.Resources.RunTimeStrings.TEST_UNAVAILABLE
        device.Selected = False
        InitializeRow(device)
        UpDateCheckMark(device, tlpDevices)
        ' InitializeRow set Idle to False, so it must be restored here. Otherwise the drive would
        ' count as busy, and Reenable_Rescan_When_Idle would never turn Rescan back on.
        device.Idle = True

    End Sub

End Class
