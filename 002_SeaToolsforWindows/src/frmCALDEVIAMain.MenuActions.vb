' Backs the main form's menu commands: each test or erase item passes a test name to a Process_*
' routine, which filters the selected drives through Get_Valid_Devices, shows whatever
' confirmation or parameter dialog that operation needs, and then hands the surviving device
' indexes to Process_Generic_Test and ProcessTest. Declining a dialog, or leaving no usable
' device, ends instead in Clean_Up_After_Declined_Test, which returns the GUI to its earlier
' state. The routines share the form's myDevices table, indexed by the values that
' GetSelectedDevices returns, and some write per-drive parameters into it (PSID, security
' password, overwrite passes) before the test starts. The rest of the file switches the UI
' language, opens help, about, update and log views, and recolours menu items on mouse movement.
' Option Compare Text makes every "=" and Select Case string comparison here case-insensitive, so
' "UPTI" matches "upti"; String.Contains is not affected and stays case-sensitive.
Option Compare Text

#Region "Imports"

Imports System.ComponentModel
Imports System.Runtime.InteropServices

#End Region

Partial Public Class frmCALDEVIAMain
    Inherits System.Windows.Forms.Form

#Region "Engine Controls: Start, Stop, Init - GUI "

    ''' <summary>
    ''' Starts the system's mrt.exe. UseShellExecute lets the shell resolve the bare file name.
    ''' </summary>
    Private Sub MaliciousSoftwareRemovalToolToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MaliciousSoftwareRemovalToolToolStripMenuItem1.Click
        Dim MRTprocess As New Process
        MRTprocess.StartInfo.FileName = "mrt.exe"
        MRTprocess.StartInfo.CreateNoWindow = False 'TRUE doesn't show mb in higher windows
        MRTprocess.StartInfo.UseShellExecute = True
        Try
            ' If Start throws, for example because no mrt.exe can be found, the menu item is
            ' hidden so it is not offered again this session.
            MRTprocess.Start()
        Catch ex As Exception
            MaliciousSoftwareRemovalToolToolStripMenuItem1.Visible = False
        End Try
        ' Dispose releases only the Process component; the launched program keeps running.
        MRTprocess.Dispose()
    End Sub

    Private Sub gbDevices_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gbDevices.Enter

    End Sub

    ''' <summary>
    ''' Return false if user desires to continue with erase functions that have the possibility of data loss 
    ''' </summary>
    Private Function Warn_Users_About_Possible_Data_Loss()
        ' True means the user cancelled. The function has no declared return type, so callers
        ' receive the Boolean as an Object.
        Dim userCancelled As Boolean = False

        ' ShowDialog blocks until the default instance of frmUserWarning closes, and its
        ' DialogResult is read afterwards.
        frmUserWarning.ShowDialog()

        If frmUserWarning.DialogResult = DialogResult.Cancel Then
            userCancelled = True
            frmUserWarning.Close()
        End If
        Return userCancelled
    End Function

    ''' <summary>
    ''' Generic routine/template to run any test after checking for warnings.
    ''' </summary>
    ''' <param name="test">Test to run</param>
    ''' <param name="validDevices">Valid devices to run test on</param>
    ''' <remarks></remarks>
    Private Sub Process_Generic_Test(ByVal test As String, ByRef validDevices As ArrayList)
        ' Both steps come before ProcessTest, so the timer and the abort button are already live
        ' while the test runs.
        EnableTimer()
        tsBtnAbortTests.Enabled = True


        ProcessTest(test, validDevices)
    End Sub

    ''' <summary>
    ''' Determine which devices are valid for a generic test where device determination is not complex.
    ''' </summary>
    ''' <param name="test">String of test to run</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function Get_Valid_Devices(ByVal test As String) As ArrayList
        ' Object because the indexes come from an ArrayList; each one is used directly as a key
        ' into myDevices.
        Dim deviceIndex As Object
        Dim disqualified As Boolean
        Dim validDeviceArray As New ArrayList
        ' The list is filtered per test name below. A disqualified device is reported through
        ' TestUnavailable, and the rest are returned in their original order.
        Dim selectedDevices As ArrayList = GetSelectedDevices(True)

        ' An empty selection returns an empty list without calling TestUnavailable.
        For Each deviceIndex In selectedDevices
            disqualified = False

            ' What general tests disqualify the device?
            Select Case test
                ' Any test name with no Case here leaves disqualified at False, so every selected
                ' device passes. "USBEraseBootTracks" and "USBFullDiscErase" take that route.
                Case "SMART"
                    disqualified = True
                    ' ToUpper makes this match case-insensitive. Because Contains searches for a
                    ' substring, interfaces such as "SATA" or "PATA" also qualify.
                    If (myDevices(deviceIndex).RealInterface.ToUpper().Contains("ATA")) Then
                        disqualified = False 'any ATA device can do SMART
                    End If
                Case "ShortDST"
                    'USB device that is unknown
                    If myDevices(deviceIndex).CALDEVIAInterface = "upti" Then
                        ' Only "upti" devices with an unknown USB bridge are dropped; devices on
                        ' any other interface pass.
                        If myDevices(deviceIndex).USBdeviceInfo.USBBridgeType.ToUpper = "UNKNOWN" Then
                            disqualified = True
                        End If
                    End If
                Case "LongDST"
                    ' Every "upti" device is dropped. An "spti" device is dropped only when
                    ' RealInterface contains "ATA" in upper case, since Contains here is
                    ' case-sensitive; for example, "spti" with "SATA" is disqualified.
                    If myDevices(deviceIndex).CALDEVIAInterface = "upti" Then
                        disqualified = True
                    ElseIf myDevices(deviceIndex).CALDEVIAInterface = "spti" And myDevices(deviceIndex).RealInterface.Contains("ATA") Then
                        disqualified = True
                    End If

                ' Both generic names leave disqualified False, so every selected device qualifies.
                Case "ShortGeneric", "LongGeneric"
                    'CALDEVIA can run generic tests on all supported drives
                Case "Inquiry"

                    If myDevices(deviceIndex).CALDEVIAInterface = "upti" Then
                        If myDevices(deviceIndex).USBdeviceInfo.USBBridgeType.ToUpper = "UNKNOWN" Then
                            disqualified = True
                        End If
                    End If
                Case "Format"
                    ' The Format, FirmwareDownload and Inoculate cases each drop two interface
                    ' values. The first two drop "apti" and "upti", and Inoculate drops "spti" and
                    ' "upti".
                    If myDevices(deviceIndex).CALDEVIAInterface = "apti" Or myDevices(deviceIndex).CALDEVIAInterface = "upti" Then
                        disqualified = True
                    End If
                Case "FirmwareDownload"
                    If myDevices(deviceIndex).CALDEVIAInterface = "apti" Or myDevices(deviceIndex).CALDEVIAInterface = "upti" Then
                        disqualified = True
                    End If
                Case "Inoculate"
                    If myDevices(deviceIndex).CALDEVIAInterface = "spti" Or myDevices(deviceIndex).CALDEVIAInterface = "upti" Then
                        disqualified = True
                    End If
                Case "ERASE_BOOT_SECTORS"
                    ' Boot-drive and IsDalvetia checks are independent, and either one alone
                    ' disqualifies the device.
                    If myDevices(deviceIndex).BootDrive Then disqualified = True
                    If Not myDevices(deviceIndex).IsDalvetia Then disqualified = True
                ' Starts disqualified and is requalified by IsDalvetia. The "spti" check that
                ' follows runs last and overrides it: an IsDalvetia drive on "spti" ends
                ' disqualified.
                Case "FixAllFast"
                    disqualified = True
                    If myDevices(deviceIndex).IsDalvetia Then disqualified = False
                    'fix all fast doesn't fix temps or smart on usb devices
                    If myDevices(deviceIndex).CALDEVIAInterface = "spti" Then disqualified = True
                ' Only IsDalvetia drives without IsMaxtor remain valid.
                Case "FixAllLong"
                    disqualified = True
                    If myDevices(deviceIndex).IsDalvetia Then
                        disqualified = False
                        ' The nested check can only re-disqualify a device that already passed
                        ' IsDalvetia.
                        If myDevices(deviceIndex).IsMaxtor Then disqualified = True
                    End If
                ' Same two independent checks as ERASE_BOOT_SECTORS: a boot drive or a drive that
                ' is not IsDalvetia is dropped.
                Case "OverwriteErase"
                    If myDevices(deviceIndex).BootDrive Then disqualified = True
                    If Not myDevices(deviceIndex).IsDalvetia Then disqualified = True

                Case "FIRMWARE_CHECKER"
                    'disqualify these drive. This is safest route, otherwise there become too many exceptions
                    'in the code to track down. This is a simple test, but maintenance is key
                    disqualified = True
                    ' Only IsDalvetia drives carrying neither of the two flags below stay valid.
                    If myDevices(deviceIndex).IsDalvetia Then
                        disqualified = False
                        If myDevices(deviceIndex).IsSamsung Then disqualified = True
                        If myDevices(deviceIndex).IsMaxtor Then disqualified = True
                    End If

                ' Only drives with sedSupported set qualify. Process_SED additionally requires
                ' exactly one of them.
                Case "SED_Crypto_Erase"
                    disqualified = True
                    If myDevices(deviceIndex).sedSupported Then disqualified = False
                Case "SANITIZE_ERASE"
                    disqualified = True
                    ' Both block erase support and IsDalvetia are required. The ISE case below uses
                    ' the same pattern with crypto scramble support.
                    If myDevices(deviceIndex).blockEraseSupported And myDevices(deviceIndex).IsDalvetia Then disqualified = False
                ' Requires all three conditions: overwrite support, IsDalvetia and not the boot
                ' drive. Failing any one keeps the device disqualified.
                Case "SANITIZE_OVERWRITE"
                    disqualified = True
                    If myDevices(deviceIndex).overwriteSupported And myDevices(deviceIndex).IsDalvetia And
                        Not myDevices(deviceIndex).BootDrive Then disqualified = False
                Case "ISE"
                    disqualified = True
                    If myDevices(deviceIndex).cryptoScrambleSupported And myDevices(deviceIndex).IsDalvetia Then
                        disqualified = False
                    End If
                ' Valid only for an IsDalvetia drive that supports SED and TCGOpal and does not
                ' report TCGEnterprise; a drive flagged with both TCG values is dropped.
                Case "DISABLE_SID"
                    disqualified = True
                    If myDevices(deviceIndex).sedSupported And myDevices(deviceIndex).TCGOpal And
                        myDevices(deviceIndex).IsDalvetia And Not myDevices(deviceIndex).TCGEnterprise Then
                        disqualified = False
                    End If
                ' Only drives with isHybrid set qualify.
                Case "NVC_CLEAR_NAND"
                    disqualified = True
                    If myDevices(deviceIndex).isHybrid Then disqualified = False
            End Select

            ' Each disqualified device gets its own TestUnavailable call, so the user sees one
            ' notice per excluded drive.
            If disqualified Then
                TestUnavailable(myDevices(deviceIndex))
            Else
                validDeviceArray.Add(deviceIndex)
            End If
        Next

        Return validDeviceArray
    End Function

    ''' <summary>
    ''' Generic routine/template to run any test with device determination without a warning.
    ''' </summary>
    ''' <param name="test">string name of test to run</param>
    ''' <remarks></remarks>
    Private Sub Process_Generic_Test_No_Warning(ByVal test As String)
        ' Unlike Process_Generic_Test, this path does not call EnableTimer before starting the
        ' test.
        Dim validDeviceArray As ArrayList = Get_Valid_Devices(test) 'determine device validity based on the test to run

        tsBtnAbortTests.Enabled = True

        'perform generic test
        ProcessTest(test, validDeviceArray)
    End Sub

    ''' <summary>
    ''' Generic routine/template to run any test with device determination but check for warning.
    ''' </summary>
    ''' <param name="test">string name of test to run</param>
    ''' <remarks></remarks>
    Private Sub Process_Generic_Test_With_Warning(ByVal test As String)
        ' Filtering runs before the prompt, so TestUnavailable notices appear even when the user
        ' then declines.
        Dim validDeviceArray As ArrayList = Get_Valid_Devices(test) 'determine device validity based on the test to run
        Dim declined As Boolean = False

        ' True means declined. Only a Cancel result from the warning dialog counts as declining.
        declined = Warn_Users_About_Possible_Data_Loss() 'Warn user about data loss
        If Not declined Then
            'perform generic test
            Process_Generic_Test(test, validDeviceArray)

        Else
            Clean_Up_After_Declined_Test()
        End If
    End Sub


    ''' <summary>
    ''' Follows the same flow as Process_Generic_Test_With_Warning, except that FixAllPrompt
    ''' replaces the data-loss warning.
    ''' </summary>
    Private Sub Process_Fix_All_With_Warning(ByVal test As String)
        'fixall specific routine
        Dim validDeviceArray As ArrayList = Get_Valid_Devices(test)
        Dim declined As Boolean = False

        declined = FixAllPrompt()

        If Not declined Then
            Process_Generic_Test(test, validDeviceArray)


        Else
            Clean_Up_After_Declined_Test()
        End If
    End Sub

    ''' <summary>
    ''' Requires exactly one valid drive. With zero or two or more, no dialog appears and the GUI is
    ''' simply reset.
    ''' </summary>
    Private Sub Process_SED(ByVal test As String)
        Dim validDeviceArray As ArrayList = Get_Valid_Devices(test)
        Dim deviceIndex As Object

        If validDeviceArray.Count = 1 Then
            ' Only an OK result proceeds; any other result closes the form and resets the GUI.
            frmCryptoErase.ShowDialog()

            If frmCryptoErase.DialogResult() = Windows.Forms.DialogResult.OK Then
                'Assign PSID to drive so it may be used in the background worker
                For Each deviceIndex In validDeviceArray
                    ' The entered PSID is stored on the device entry, where the test run can read
                    ' it later.
                    myDevices(deviceIndex).PSID = frmCryptoErase.TextBox1.Text
                Next

                Process_Generic_Test(test, validDeviceArray)
            Else
                'user click yes to close crypto 
                frmCryptoErase.Close()
                Clean_Up_After_Declined_Test()
            End If
        Else
            'invalid device selected. Return GUI item to an original state.
            Clean_Up_After_Declined_Test()
        End If
    End Sub

    ''' <summary>
    ''' Shows one confirmation per valid drive. Accepted drives are prepared for the erase, and
    ''' declined drives are dropped from the list.
    ''' </summary>
    Private Sub Process_ATA_Enhanced_Security_Erase(ByVal test As String)
        Dim deviceIndex As Object
        Dim validDeviceArray As ArrayList = Get_Valid_Devices(test)
        Dim anyAccepted As Boolean = False

        ' The loop enumerates a clone because Remove below changes validDeviceArray, and changing
        ' an ArrayList during its own enumeration throws InvalidOperationException.
        For Each deviceIndex In validDeviceArray.Clone()
            frmUserWarning.ShowDialog()
            If frmUserWarning.DialogResult = Windows.Forms.DialogResult.OK Then
                'Set PW to Dalvetia for erasing
                myDevices(deviceIndex).ATAdeviceInfo.SecurityPassword = "Dalvetia"
                myDevices(deviceIndex).ATAdeviceInfo.master = False
                anyAccepted = True
            ElseIf frmUserWarning.DialogResult = Windows.Forms.DialogResult.Cancel Then
                'user click cancel, don't erase drive. Return GUI item to an original state.
                frmUserWarning.Close()
                ' Removing the entry keeps a declined drive out of the erase while the remaining
                ' drives still proceed. The GUI reset runs once per declined drive.
                validDeviceArray.Remove(deviceIndex)
                Clean_Up_After_Declined_Test()
            End If
        Next

        ' The test starts if at least one drive was accepted. When every drive is declined,
        ' nothing runs; an empty valid list also gives no dialog and no test.
        If anyAccepted Then
            Process_Generic_Test(test, validDeviceArray)
        End If

    End Sub

    ''' <summary>
    ''' One sanitize warning covers all valid drives. It serves both "SANITIZE_ERASE" and "ISE",
    ''' which differ only in their filter in Get_Valid_Devices.
    ''' </summary>
    Private Sub Process_Sanitize(ByVal test As String)
        'sanitize specific test
        Dim validDeviceArray As ArrayList = Get_Valid_Devices(test)
        Dim declined As Boolean = False

        ' Only Cancel counts as declining; any other dialog result lets the erase proceed.
        frmSanitizeWarning.ShowDialog()
        If frmSanitizeWarning.DialogResult() = Windows.Forms.DialogResult.Cancel Then
            'user click cancel, don't erase drive. Return GUI item to an original state.
            declined = True
            frmSanitizeWarning.Close()
        End If
        If declined = False Then
            'erases drive
            Process_Generic_Test(test, validDeviceArray)
        Else
            'user click cancel, don't erase drive. Return GUI item to an original state.
            Clean_Up_After_Declined_Test()
        End If
    End Sub

    ''' <summary>
    ''' Shows the overwrite dialog once per valid drive, so each drive can get its own invert and
    ''' pass settings.
    ''' </summary>
    Private Sub Process_Sanitize_Overwrite(ByVal test As String)
        'sanitize specific test
        Dim deviceIndex As Object
        Dim validDeviceArray As ArrayList = Get_Valid_Devices(test)
        Dim declined As Boolean = False

        ' A Cancel on any drive stops the loop, and no drive is erased, including those already
        ' configured.
        For Each deviceIndex In validDeviceArray
            frmSanitizeOverwrite.ShowDialog()
            If frmSanitizeOverwrite.DialogResult() = Windows.Forms.DialogResult.Cancel Then
                'user click cancel, don't erase drive. Return GUI item to an original state.
                declined = True
                frmSanitizeOverwrite.Close()
                Clean_Up_After_Declined_Test()
                Exit For
            ElseIf frmSanitizeOverwrite.DialogResult() = Windows.Forms.DialogResult.OK Then
                'set overwrite parameters
                myDevices(deviceIndex).SanitizeOverwriteInvert = CUInt(frmSanitizeOverwrite.InvertBetweenPasses.CheckState)
                ' If no pass count is selected, SelectedItem is Nothing and Convert.ToUInt16
                ' yields 0.
                myDevices(deviceIndex).SanitizeOverwritePasses = Convert.ToUInt16(frmSanitizeOverwrite.NumberOfPasses.SelectedItem)
            End If
        Next


        ' When the list is empty, the loop never runs and the test is still started with no
        ' devices.
        If Not declined Then
            'erases drive
            Process_Generic_Test(test, validDeviceArray)
        End If

    End Sub

    ''' <summary>
    ''' Same single-prompt pattern as Process_Sanitize, using the Disable SID warning form; Cancel
    ''' alone counts as declining.
    ''' </summary>
    Private Sub Process_RemoveSED(ByVal test As String)
        Dim validDeviceArray As ArrayList = Get_Valid_Devices(test)
        Dim declined As Boolean = False

        frmDisableSidWarning.ShowDialog()

        If frmDisableSidWarning.DialogResult() = Windows.Forms.DialogResult.Cancel Then
            'user click cancel, don't erase drive. Return GUI item to an original state.
            declined = True
            frmDisableSidWarning.Close()
        End If


        If declined = False Then
            Process_Generic_Test(test, validDeviceArray)
        Else
            Clean_Up_After_Declined_Test()
        End If

    End Sub

    ''' <summary>
    ''' Same flow as Process_Generic_Test_With_Warning, under its own name for the hybrid NAND
    ''' clear.
    ''' </summary>
    Private Sub Process_HybridClearNand(ByVal test As String)
        Dim validDeviceArray As ArrayList = Get_Valid_Devices(test)
        Dim declined As Boolean = False

        declined = Warn_Users_About_Possible_Data_Loss() 'Warn user about data loss
        If Not declined Then
            'perform generic test
            Process_Generic_Test(test, validDeviceArray)

        Else
            Clean_Up_After_Declined_Test()
        End If
    End Sub

    ''' <summary>
    ''' Zap boot tracks for all drives, warning will still show
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub BasicToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' "USBEraseBootTracks" has no Case in Get_Valid_Devices, so every selected drive is passed
        ' on after the warning.
        Process_Generic_Test_With_Warning("USBEraseBootTracks")
    End Sub

    ''' <summary>
    ''' Change language to Vietnamese
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub VietnameseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VietnameseToolStripMenuItem.Click
        ' Each language item passes its culture name to LocalizeTool with the same False flag.
        LocalizeTool("vi-VN", False)

    End Sub

    Private Sub RussianToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RussianToolStripMenuItem.Click
        LocalizeTool("ru-RU", False)

    End Sub

    Private Sub ThaiToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ThaiToolStripMenuItem.Click
        LocalizeTool("th-TH", False)
    End Sub

    Private Sub EnglishToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EnglishToolStripMenuItem.Click
        LocalizeTool("en-US", False)
    End Sub

    Private Sub SpanishToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpanishToolStripMenuItem.Click
        LocalizeTool("es-ES", False)
    End Sub

    Private Sub FrenchToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FrenchToolStripMenuItem.Click
        LocalizeTool("fr-FR", False)
    End Sub

    Private Sub GermanToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GermanToolStripMenuItem.Click
        LocalizeTool("de-DE", False)
    End Sub

    Private Sub ItalianToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ItalianToolStripMenuItem.Click
        LocalizeTool("it-IT", False)
    End Sub

    Private Sub PortugeueseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PortugeueseToolStripMenuItem.Click
        LocalizeTool("pt-BR", False)
    End Sub

    Private Sub JapaneseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles JapaneseToolStripMenuItem.Click
        LocalizeTool("ja-JP", False)
    End Sub

    Private Sub ChineseTraditionalToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChineseTraditionalToolStripMenuItem.Click
        LocalizeTool("zh-TW", False)
    End Sub

    Private Sub ChineseSimplifiedToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChineseSimplifiedToolStripMenuItem.Click
        LocalizeTool("zh-CN", False)
    End Sub

    Private Sub KoreanToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KoreanToolStripMenuItem.Click
        LocalizeTool("ko-KR", False)
    End Sub

    ''' <summary>
    ''' Show is modeless, so the main form stays usable while help is open.
    ''' </summary>
    Private Sub SeaToolsHelpToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SeaToolsHelpToolStripMenuItem.Click
        frmHelp.Show()
    End Sub

    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        ' Shown without ShowDialog: its update check hides it, which under Mono does not end a dialog.
        frmAbout.Show()
    End Sub

    ''' <summary>
    ''' The same check as the About box's button.
    ''' </summary>
    Private Sub CheckForUpdatesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckForUpdatesToolStripMenuItem.Click
        ' Either result is shown modally, so the user must close it before returning to the main
        ' form.
        If IsUpdateOfST4WAvailableFromWeb() Then
            frmUpdateAvailable.ShowDialog()
        Else
            frmNoUpdateAvailable.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Opens the log that LogToFile writes for the first ticked drive.
    ''' </summary>
    Private Sub ViewLogFileMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewLogFileMenuItem.Click
        ' The NoModify variant reads the ticked drives. With none ticked, the user is warned and
        ' nothing is opened.
        Dim ticked As ArrayList = GetSelectedDevicesNoModify()
        If ticked.Count = 0 Then
            DisplayDriveNotSelectedWarning()
            Exit Sub
        End If
        ' Only the first ticked drive is used, even when several are ticked.
        Dim device As deviceStruct = myDevices(CInt(ticked(0)))
        Dim logPath As String = System.IO.Path.Combine(mainDirectory, LogFileName(device))
        ' The path is wrapped in quotes so that a directory containing spaces reaches notepad as
        ' one argument.
        Process.Start("notepad.exe", """" & logPath & """")
    End Sub

    ''' <summary>
    ''' Fully format and full disc erase all drives seen
    ''' Data destructive, warning will still show
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub FullDiscEraseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' "USBFullDiscErase" has no Case in Get_Valid_Devices, so every selected drive passes the
        ' filter.
        Process_Generic_Test_With_Warning("USBFullDiscErase")
    End Sub

    ''' <summary>
    ''' Run the fast fix all on valid drives
    ''' Data destructive, warning will still show
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub FixAllFastToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FixAllFastToolStripMenuItem.Click
        ' Both Fix All items use Process_Fix_All_With_Warning and differ only in the filter case
        ' applied.
        Process_Fix_All_With_Warning("FixAllFast")
    End Sub

    ''' <summary>
    ''' Allow system to run the longest test available
    ''' Data destructive, warning will still show
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub FixAllLongToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FixAllLongToolStripMenuItem.Click
        Process_Fix_All_With_Warning("FixAllLong")
    End Sub

    ''' <summary>
    ''' Launch web browser for firmware update
    ''' No confirmation warning.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub FirmwareUpdateToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FirmwareUpdateToolStripMenuItem.Click
        Dim url As String = "https://apps1.vendor.example/downloads/request.html?userPreferredLocaleCookie="
        Dim button As String = "&fryqrp="
        Dim Code As String = ""
        Dim Code18 As String = ""
        Dim myFinalString As String = ""
        ' For example, a culture of "en-US" becomes "en_US", which is then followed by "_" in the
        ' final URL.
        Dim newLang As String = myCulture.Replace("-", "_")
        ' Uses the FIRMWARE_CHECKER filter, so only IsDalvetia drives without IsSamsung or
        ' IsMaxtor get a page; the others receive TestUnavailable notices.
        Dim validDeviceArray As ArrayList = Get_Valid_Devices("FIRMWARE_CHECKER")
        Dim currentYear As Object = Year(Now())
        ' The current year is appended as text to each device code.
        Dim CalculatedSeed As Object = Convert.ToString(currentYear)
        Dim deviceIndex As Object

        For Each deviceIndex In validDeviceArray
            If myDevices(deviceIndex).CALDEVIAInterface = "upti" Then
                ' For "upti" devices, the USB unit serial is preferred when present; otherwise,
                ' and for all other interfaces, the drive Serial is used.
                If Not (myDevices(deviceIndex).USBdeviceInfo.UnitSerial Is Nothing) Then
                    Code = "ST4W" + myDevices(deviceIndex).USBdeviceInfo.UnitSerial + CalculatedSeed
                Else
                    Code = "ST4W" + myDevices(deviceIndex).Serial + CalculatedSeed
                End If
            Else
                Code = "ST4W" + myDevices(deviceIndex).Serial + CalculatedSeed
            End If
            ' The combined prefix, serial and year string is passed through ConvertToROT18 before
            ' it is placed in the query string.
            Code18 = ConvertToROT18(Code)
            myFinalString = url + newLang + "_" + button + Code18

            ' One page is opened for each valid device.
            System.Diagnostics.Process.Start(myFinalString)
        Next

        ' No test runs on this path, so the GUI is reset afterwards whether or not any page was
        ' opened.
        Clean_Up_After_Declined_Test()
    End Sub

    ''' <summary>
    ''' Run overwrite erase on all valid drives.
    ''' Data destructive, warning will still show
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub OverwriteEraseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OverwriteEraseToolStripMenuItem.Click
        ' OverwriteErase drops boot drives and drives that are not IsDalvetia before the warning
        ' appears.
        Process_Generic_Test_With_Warning("OverwriteErase")
    End Sub

    Private Sub SEDCryptoEraseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SEDCryptoEraseToolStripMenuItem.Click
        ' Crypto erase goes through Process_SED, which needs exactly one sedSupported drive and a
        ' PSID.
        Process_SED("SED_Crypto_Erase")
    End Sub
    Private Sub SanitizeEraseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SanitizeEraseToolStripMenuItem.Click
        Process_Sanitize("SANITIZE_ERASE")
    End Sub
    Private Sub ISEToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ISEToolStripMenuItem.Click
        ' Uses the same sanitize warning as Sanitize Erase; the "ISE" filter requires crypto
        ' scramble support instead of block erase.
        Process_Sanitize("ISE")
    End Sub

    Private Sub HybridClearNANDToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HybridClearNANDToolStripMenuItem.Click
        ' Only drives with isHybrid set pass the filter, and the data-loss warning follows.
        Process_HybridClearNand("NVC_CLEAR_NAND")
    End Sub

#End Region

#Region "Mouse Hover for MenuStrip"

    ''' <summary>
    ''' Resets the colour when the dropdown closes, rather than on MouseLeave as the other items do.
    ''' </summary>
    Private Sub FixAllToolStripMenuItem_DropDownClosed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FixAllToolStripMenuItem.DropDownClosed
        Me.FixAllToolStripMenuItem.ForeColor = Color.Black
    End Sub

    ''' <summary>
    ''' Each menu item here turns white on MouseEnter and MouseHover, and the handlers that restore
    ''' it set it back to black.
    ''' </summary>
    Private Sub FixAllToolStripMenuItem_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FixAllToolStripMenuItem.MouseEnter
        Me.FixAllToolStripMenuItem.ForeColor = Color.White
    End Sub
    Private Sub FixAllToolStripMenuItem_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FixAllToolStripMenuItem.MouseHover
        Me.FixAllToolStripMenuItem.ForeColor = Color.White
    End Sub
    Private Sub SMARTCheckToolStripMenuItem_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SMARTCheckToolStripMenuItem.MouseEnter
        Me.SMARTCheckToolStripMenuItem.ForeColor = Color.White
    End Sub

    Private Sub SMARTCheckToolStripMenuItem_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SMARTCheckToolStripMenuItem.MouseHover
        Me.SMARTCheckToolStripMenuItem.ForeColor = Color.White
    End Sub

    Private Sub SMARTCheckToolStripMenuItem_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SMARTCheckToolStripMenuItem.MouseLeave
        Me.SMARTCheckToolStripMenuItem.ForeColor = Color.Black
    End Sub

    Private Sub DriveInformationToolStripMenuItem_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DriveInformationToolStripMenuItem.MouseEnter
        Me.DriveInformationToolStripMenuItem.ForeColor = Color.White
    End Sub

    Private Sub DriveInformationToolStripMenuItem_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DriveInformationToolStripMenuItem.MouseHover
        Me.DriveInformationToolStripMenuItem.ForeColor = Color.White
    End Sub

    Private Sub DriveInformationToolStripMenuItem_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DriveInformationToolStripMenuItem.MouseLeave
        Me.DriveInformationToolStripMenuItem.ForeColor = Color.Black
    End Sub

    Private Sub LongGeneric_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LongGeneric.MouseEnter
        Me.LongGeneric.ForeColor = Color.White
    End Sub

    Private Sub LongGeneric_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LongGeneric.MouseHover
        Me.LongGeneric.ForeColor = Color.White
    End Sub

    Private Sub LongGeneric_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LongGeneric.MouseLeave
        Me.LongGeneric.ForeColor = Color.Black
    End Sub

    Private Sub ShortDriveSelfTestToolStripMenuItem_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShortDriveSelfTestToolStripMenuItem.MouseEnter
        Me.ShortDriveSelfTestToolStripMenuItem.ForeColor = Color.White
    End Sub

    Private Sub ShortDriveSelfTestToolStripMenuItem_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShortDriveSelfTestToolStripMenuItem.MouseHover
        Me.ShortDriveSelfTestToolStripMenuItem.ForeColor = Color.White
    End Sub

    Private Sub ShortDriveSelfTestToolStripMenuItem_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShortDriveSelfTestToolStripMenuItem.MouseLeave
        Me.ShortDriveSelfTestToolStripMenuItem.ForeColor = Color.Black
    End Sub

    Private Sub ShortGeneric_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShortGeneric.MouseEnter
        Me.ShortGeneric.ForeColor = Color.White
    End Sub

    Private Sub ShortGeneric_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShortGeneric.MouseHover
        Me.ShortGeneric.ForeColor = Color.White
    End Sub

    Private Sub ShortGeneric_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShortGeneric.MouseLeave
        Me.ShortGeneric.ForeColor = Color.Black
    End Sub

    Private Sub GoAdvancedToolStripMenuItem_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GoAdvancedToolStripMenuItem.MouseEnter
        Me.GoAdvancedToolStripMenuItem.ForeColor = Color.White
    End Sub

    Private Sub GoAdvancedToolStripMenuItem_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GoAdvancedToolStripMenuItem.MouseHover
        Me.GoAdvancedToolStripMenuItem.ForeColor = Color.White
    End Sub

    Private Sub GoAdvancedToolStripMenuItem_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GoAdvancedToolStripMenuItem.MouseLeave
        Me.GoAdvancedToolStripMenuItem.ForeColor = Color.Black
    End Sub

    Private Sub AboutToolStripMenuItem_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.MouseEnter
        Me.AboutToolStripMenuItem.ForeColor = Color.White
    End Sub

    Private Sub AboutToolStripMenuItem_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.MouseHover
        Me.AboutToolStripMenuItem.ForeColor = Color.White
    End Sub

    Private Sub AboutToolStripMenuItem_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.MouseLeave
        Me.AboutToolStripMenuItem.ForeColor = Color.Black
    End Sub

    Private Sub AntiVirusToolStripMenuItem_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AntiVirusToolStripMenuItem.MouseEnter
        Me.AntiVirusToolStripMenuItem.ForeColor = Color.White
    End Sub

    Private Sub AntiVirusToolStripMenuItem_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AntiVirusToolStripMenuItem.MouseHover
        Me.AntiVirusToolStripMenuItem.ForeColor = Color.White
    End Sub

    Private Sub AntiVirusToolStripMenuItem_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AntiVirusToolStripMenuItem.MouseLeave
        Me.AntiVirusToolStripMenuItem.ForeColor = Color.Black
    End Sub

    Private Sub AdvancedToolStripMenuItem_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AdvancedToolStripMenuItem.MouseEnter
        Me.AdvancedToolStripMenuItem.ForeColor = Color.White
    End Sub

    Private Sub AdvancedToolStripMenuItem_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AdvancedToolStripMenuItem.MouseHover
        Me.AdvancedToolStripMenuItem.ForeColor = Color.White
    End Sub

    Private Sub AdvancedToolStripMenuItem_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AdvancedToolStripMenuItem.MouseLeave
        Me.AdvancedToolStripMenuItem.ForeColor = Color.Black
    End Sub

    Private Sub BootDrivePropertiesToolStripMenuItem_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BootDrivePropertiesToolStripMenuItem.MouseEnter
        Me.BootDrivePropertiesToolStripMenuItem.ForeColor = Color.White
    End Sub

    Private Sub BootDrivePropertiesToolStripMenuItem_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BootDrivePropertiesToolStripMenuItem.MouseHover
        Me.BootDrivePropertiesToolStripMenuItem.ForeColor = Color.White
    End Sub

    Private Sub BootDrivePropertiesToolStripMenuItem_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BootDrivePropertiesToolStripMenuItem.MouseLeave
        Me.BootDrivePropertiesToolStripMenuItem.ForeColor = Color.Black
    End Sub

    Private Sub ChineseSimplifiedToolStripMenuItem_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChineseSimplifiedToolStripMenuItem.MouseEnter
        Me.ChineseSimplifiedToolStripMenuItem.ForeColor = Color.White
    End Sub

    Private Sub ChineseSimplifiedToolStripMenuItem_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChineseSimplifiedToolStripMenuItem.MouseHover
        Me.ChineseSimplifiedToolStripMenuItem.ForeColor = Color.White
    End Sub

    Private Sub ChineseSimplifiedToolStripMenuItem_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChineseSimplifiedToolStripMenuItem.MouseLeave
        Me.ChineseSimplifiedToolStripMenuItem.ForeColor = Color.Black
    End Sub

    Private Sub ChineseTraditionalToolStripMenuItem_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChineseTraditionalToolStripMenuItem.MouseEnter
        Me.ChineseTraditionalToolStripMenuItem.ForeColor = Color.White
    End Sub

#End Region

End Class
