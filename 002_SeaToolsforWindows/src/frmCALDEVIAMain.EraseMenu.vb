' Implements the Erase toolbar action and the erase-related menu and link handlers of the main
' form. The Erase button confirms through frmErase, then walks the selected drives one at a time.
' For each drive it ticks only that drive's box and picks the first erase method its capability
' flags allow from a fixed priority list. It then passes the method name and the one-drive list
' from Get_Valid_Devices to ProcessTest. Menu items skip that choice and pass a fixed test name to
' shared Process_* routines. Option Compare Text makes every string test here, such as the
' interface names, case-insensitive.
Option Compare Text
Option Explicit On

Partial Public Class frmCALDEVIAMain
    Inherits System.Windows.Forms.Form

#Region "Main Menu Event Handlers"

    ''' <summary>
    ''' The method is chosen by an ElseIf chain where the first true condition wins, so the order is
    ''' the priority: enhanced security erase, SED crypto erase, ISE, sanitize block erase, sanitize
    ''' overwrite, Format, SCT write same, then plain overwrite. Boot drives and drives without
    ''' IsDalvetia get no method and are deselected.
    ''' </summary>
    Private Sub tsBtnErase_Click(sender As System.Object, e As System.EventArgs) Handles tsBtnErase.Click
        My.Application.DoEvents()
        ' Cleared before the dialog so each click starts from False; the branches that copy it
        ' onto a drive use whatever value it holds once the dialog has closed.
        over_write_Erase = False
        Dim deviceNumber As Object
        ' Taken before the loop rewrites the check boxes, so the loop still visits every drive
        ' that was selected when the button was pressed.
        Dim selectedDevices As ArrayList = GetSelectedDevices(False)
        Dim canceled As Boolean = False
        Dim osInfo As OperatingSystem = Environment.OSVersion
        Dim isWindows8OrLater As Boolean = False
        Dim SATADevice = False
        ' Versions from 6.2 on set the flag (6.2, 6.3, 10.0), while 6.0 and 6.1 do not.
        If osInfo.Version >= New Version(6, 2) Then
            isWindows8OrLater = True
        End If
        ' Modal, so the code waits here; a Cancel result skips every drive and goes straight to
        ' Clean_Up_After_Declined_Test.
        frmErase.ShowDialog()

        If (frmErase.DialogResult = DialogResult.Cancel) Then
            canceled = True
            frmErase.Close()
        End If

        If Not canceled Then
            For Each deviceNumber In selectedDevices
                ' Only this drive's box stays ticked, so each Get_Valid_Devices below (which reads the
                ' ticked boxes) gives this drive alone, not every selected drive this drive's method.
                For Each other As Object In selectedDevices
                    CType(tlpDevices.GetControlFromPosition(0, myDevices(other).DisplayRow), CheckBox).Checked = (other = deviceNumber)
                Next
                ' Reset per drive so the sanitize overwrite, Format, SCT write same and plain
                ' overwrite paths, which never copy over_write_Erase, leave it False.
                myDevices(deviceNumber).fullOverwriteAfterCrypto = False
                SATADevice = False
                ' True for any "upti" drive, or an "spti" drive whose real interface is ATA, SATA
                ' or PATA; the ISE and both sanitize branches need this or an OS below 6.2.
                ' Example: on version 10.0 an spti drive reporting SAS gets False here, skips
                ' those branches and, if neither earlier branch matched, lands on Format.
                If (myDevices(deviceNumber).CALDEVIAInterface = "upti") Or ((myDevices(deviceNumber).CALDEVIAInterface = "spti") And ((myDevices(deviceNumber).RealInterface = "ATA") Or (myDevices(deviceNumber).RealInterface = "SATA") Or (myDevices(deviceNumber).RealInterface = "PATA"))) Then
                    SATADevice = True
                End If


                ' Not applies before And, so the boot drive and drives without IsDalvetia are
                ' skipped silently.
                If Not myDevices(deviceNumber).BootDrive And myDevices(deviceNumber).IsDalvetia Then
                    ' Enhanced security erase beats every other method: an apti or upti drive with
                    ' SED or FDE support whose ATA security is neither frozen nor locked comes
                    ' here even if it also supports crypto erase or sanitize.
                    If ((myDevices(deviceNumber).CALDEVIAInterface = "apti") Or (myDevices(deviceNumber).CALDEVIAInterface = "upti")) And (myDevices(deviceNumber).sedSupported = True Or myDevices(deviceNumber).fdeSupported = True) And (Not myDevices(deviceNumber).ATAdeviceInfo.SecurityFrozen) And (Not myDevices(deviceNumber).ATAdeviceInfo.SecurityLocked) Then

                        '*********************************************************************************
                        ' Process Enhanced Security Erase option                                         *
                        '*********************************************************************************

                        EnableTimer()
                        Dim Valid_Device_List As ArrayList = Get_Valid_Devices("ATA_ENHANCED_SECURITY_ERASE")
                        myDevices(deviceNumber).fullOverwriteAfterCrypto = over_write_Erase
                        myDevices(deviceNumber).ATAdeviceInfo.SecurityPassword = "<ATA_SECURITY_PASSWORD>"
                        ProcessTest("ATA_ENHANCED_SECURITY_ERASE", Valid_Device_List)

                    ElseIf (myDevices(deviceNumber).sedSupported And (myDevices(deviceNumber).SOMState > 0)) Or (myDevices(deviceNumber).sedSupported And (Not myDevices(deviceNumber).cryptoScrambleSupported And Not myDevices(deviceNumber).blockEraseSupported)) Then

                        '*********************************************************************************
                        ' Process SED Crypto Erase option                                                *
                        '*********************************************************************************

                        EnableTimer()
                        ' Reached when the drive is an SED and either SOMState is above zero or it
                        ' lacks both crypto scramble and block erase, so an SED in SOMState 0 with
                        ' either of those falls through to the later branches.
                        Dim Valid_Device_List As ArrayList = Get_Valid_Devices("SED_Crypto_Erase")
                        'are you sure dialog
                        frmCryptoErase.Label3.Visible = True
                        ' Shows the serial of the drive being processed; the text typed into
                        ' TextBox1 becomes the drive's PSID only when the user answers OK.
                        frmCryptoErase.Label4.Text = myDevices(deviceNumber).Serial
                        frmCryptoErase.Label4.Visible = True
                        frmCryptoErase.ShowDialog()
                        If (frmCryptoErase.DialogResult = DialogResult.OK) Then
                            myDevices(deviceNumber).PSID = frmCryptoErase.TextBox1.Text
                            myDevices(deviceNumber).fullOverwriteAfterCrypto = over_write_Erase
                            ProcessTest("SED_Crypto_Erase", Valid_Device_List)
                        Else
                            frmCryptoErase.Close()
                            ' Declining affects only this drive; the outer loop goes on to the
                            ' next selected drive.
                            Clean_Up_After_Declined_Test()
                        End If
                    ElseIf myDevices(deviceNumber).cryptoScrambleSupported And Not myDevices(deviceNumber).sanitizeFrozen And (Not isWindows8OrLater Or (SATADevice = True)) Then

                        '*********************************************************************************
                        ' Process ISE option                                                             *
                        '*********************************************************************************

                        EnableTimer()
                        ' ISE needs crypto scramble support, sanitize not frozen, and either an OS
                        ' below 6.2 or SATADevice; on 6.2 or later a non-ATA spti drive never
                        ' reaches this or the two sanitize branches.
                        myDevices(deviceNumber).fullOverwriteAfterCrypto = over_write_Erase
                        Dim Valid_Device_List As ArrayList = Get_Valid_Devices("ISE")
                        ProcessTest("ISE", Valid_Device_List)

                    ElseIf myDevices(deviceNumber).blockEraseSupported And Not myDevices(deviceNumber).sanitizeFrozen And (Not isWindows8OrLater Or (SATADevice = True)) Then

                        '*********************************************************************************
                        ' Process SANITIZE_ERASE option                                                  *
                        '*********************************************************************************

                        EnableTimer()
                        ' The frozen and OS conditions are the same as in the ISE branch, so in
                        ' practice this runs only for drives without crypto scramble support.
                        Dim Valid_Device_List As ArrayList = Get_Valid_Devices("SANITIZE_ERASE")
                        myDevices(deviceNumber).fullOverwriteAfterCrypto = over_write_Erase
                        ProcessTest("SANITIZE_ERASE", Valid_Device_List)

                    ElseIf myDevices(deviceNumber).overwriteSupported And Not myDevices(deviceNumber).sanitizeFrozen And (Not isWindows8OrLater Or (SATADevice = True)) Then

                        '*********************************************************************************
                        ' Process SANITIZE_OVERWRITE option                                              *
                        '*********************************************************************************

                        EnableTimer()
                        ' Fixed to a single non-inverted pass; fullOverwriteAfterCrypto stays
                        ' False here because this branch never copies over_write_Erase.
                        myDevices(deviceNumber).SanitizeOverwritePasses = 1
                        myDevices(deviceNumber).SanitizeOverwriteInvert = False
                        Dim Valid_Device_List As ArrayList = Get_Valid_Devices("SANITIZE_OVERWRITE")
                        ProcessTest("SANITIZE_OVERWRITE", Valid_Device_List)
                    ElseIf (myDevices(deviceNumber).CALDEVIAInterface = "spti") And ((myDevices(deviceNumber).RealInterface <> "PATA") And (myDevices(deviceNumber).RealInterface <> "SATA") And (myDevices(deviceNumber).RealInterface <> "USB") And (myDevices(deviceNumber).RealInterface <> "ATA")) Then

                        '*********************************************************************************
                        ' Process FORMAT option                                                          *
                        '*********************************************************************************

                        EnableTimer()
                        ' Only spti drives whose real interface is none of PATA, SATA, USB or ATA
                        ' come here; an spti USB drive cannot take the apti-only SCT branch, so it
                        ' falls to the plain overwrite fallback.
                        Dim Valid_Device_List As ArrayList = Get_Valid_Devices("Format")
                        ProcessTest("Format", Valid_Device_List)

                    ElseIf (myDevices(deviceNumber).CALDEVIAInterface = "apti") And myDevices(deviceNumber).ATAdeviceInfo.SCTWriteSameSupported = True And myDevices(deviceNumber).SOMState = 0 Then

                        '*********************************************************************************
                        ' Process option for drives not listed above if SCTWriteSame is supported        *
                        '*********************************************************************************

                        EnableTimer()
                        ' Needs an apti drive with SCT write same support and SOMState 0; any
                        ' other drive left at this point reaches the overwrite fallback.
                        Dim Valid_Device_List As ArrayList = Get_Valid_Devices("SCT_WRITE_SAME")
                        ProcessTest("SCT_WRITE_SAME", Valid_Device_List)
                    Else
                        '*********************************************************************************
                        ' Default to standard overwrite pass if all else fails                           *
                        '*********************************************************************************

                        EnableTimer()
                        ' This fallback is the only path here that enables the abort button
                        ' itself.
                        Me.tsBtnAbortTests.Enabled = True
                        Dim Valid_Device_List As ArrayList = Get_Valid_Devices("OverwriteErase")
                        ProcessTest("OverwriteErase", Valid_Device_List)
                    End If
                Else
                    ' A skipped drive is no longer chosen, so nothing waits on it.
                    myDevices(deviceNumber).Selected = False
                End If
            Next
        Else
            ' Runs once for the whole selection when the confirmation dialog was cancelled.
            Clean_Up_After_Declined_Test()
        End If
    End Sub

    ''' <summary>
    ''' Each menu item passes a fixed test name to a shared Process_* routine instead of choosing a
    ''' method from the drive flags; several names match those the Erase button hands to
    ''' ProcessTest.
    ''' </summary>
    Private Sub SanitizeOverwriteToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles SanitizeOverwriteToolStripMenuItem.Click
        Process_Sanitize_Overwrite("SANITIZE_OVERWRITE")
    End Sub

    Private Sub RemoveSEDCapabilityToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles RemoveSEDCapabilityToolStripMenuItem.Click
        Process_RemoveSED("DISABLE_SID")
    End Sub

    Private Sub IEEE1667EnableToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles IEEE1667EnableToolStripMenuItem.Click
        Process_Generic_Test_No_Warning("IEEE1667_ENABLE")
    End Sub

    Private Sub IEEE1667DisableToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles IEEE1667DisableToolStripMenuItem.Click
        Process_Generic_Test_No_Warning("IEEE1667_DISABLE")
    End Sub

    Private Sub SCTWriteSameToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles SCTWriteSameToolStripMenuItem.Click
        Process_Generic_Test_With_Warning("SCT_WRITE_SAME")
    End Sub

    Private Sub EnhancedSecurityEraseToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles EnhancedSecurityEraseToolStripMenuItem.Click
        Process_ATA_Enhanced_Security_Erase("ATA_ENHANCED_SECURITY_ERASE")
    End Sub

    Private Sub EraseBootSectorsToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles EraseBootSectorsToolStripMenuItem.Click
        Process_Generic_Test_With_Warning("ERASE_BOOT_SECTORS")
    End Sub

    ''' <summary>
    ''' Enter and Hover both set white text and Leave restores black, so the highlight lasts while
    ''' the pointer is over the item.
    ''' </summary>
    Private Sub EraseBootSectorsToolStripMenuItem_MouseEnter(sender As System.Object, e As System.EventArgs) Handles EraseBootSectorsToolStripMenuItem.MouseEnter
        EraseBootSectorsToolStripMenuItem.ForeColor = Color.White
    End Sub

    Private Sub EraseBootSectorsToolStripMenuItem_MouseHover(sender As System.Object, e As System.EventArgs) Handles EraseBootSectorsToolStripMenuItem.MouseHover
        EraseBootSectorsToolStripMenuItem.ForeColor = Color.White
    End Sub

    Private Sub EraseBootSectorsToolStripMenuItem_MouseLeave(sender As System.Object, e As System.EventArgs) Handles EraseBootSectorsToolStripMenuItem.MouseLeave
        EraseBootSectorsToolStripMenuItem.ForeColor = Color.Black
    End Sub

#End Region

    ''' <summary>
    ''' VB string equality treats Nothing and an empty string alike, so a blank resource opens
    ''' nothing; otherwise Process.Start hands the string to the shell.
    ''' </summary>
    Private Sub SRS_Click(sender As System.Object, e As System.EventArgs) Handles SRS.Click
        Dim url As String = My.Resources.RunTimeStrings.DALVETIA_RECOVERY_SERVICES
        If Not (url = vbNullString) Then
            System.Diagnostics.Process.Start(url)
        End If
    End Sub

    Private Sub FileRecovery_Click(sender As System.Object, e As System.EventArgs) Handles FileRecovery.Click
        Dim url As String = My.Resources.RunTimeStrings.DALVETIA_FILE_RECOVERY
        If Not (url = vbNullString) Then
            System.Diagnostics.Process.Start(url)
        End If
    End Sub

    Private Sub Security_Click(sender As System.Object, e As System.EventArgs) Handles Security.Click
        Dim url As String = My.Resources.RunTimeStrings.DALVETIA_SECURITY_SOLUTIONS
        If Not (url = vbNullString) Then
            System.Diagnostics.Process.Start(url)
        End If
    End Sub

    ''' <summary>
    ''' Uses the same guard as the resource links, but the address is fixed in code, so the check
    ''' always passes.
    ''' </summary>
    Private Sub PictureBox1_Click(sender As System.Object, e As System.EventArgs) Handles PictureBox1.Click
        Dim url As String = "http://www.vendor.example/"
        If Not (url = vbNullString) Then
            System.Diagnostics.Process.Start(url)
        End If
    End Sub
End Class
