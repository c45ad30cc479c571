Imports System.Windows.Forms
Imports RTS = SeaToolsforWindows.My.Resources.RunTimeStrings

' The Advanced Tests menu and the Erase button through the main window's own items, on drives of
' the engine stand-in. Dialogs are answered as a user would: their DialogResult is set from a timer.
Public Class AdvancedTestsTests
    Implements IDisposable

    Private Const Psid As String = "K7M2Q9X4D1F8H3J6L5N0P2R4T6V8W1Y3"
    Private ReadOnly drives As String = Path.GetTempFileName()
    Private ReadOnly firmware As String = Path.GetTempFileName()
    Private ReadOnly answerer As Timer
    Private answer As DialogResult = DialogResult.OK
    Private ReadOnly answers As New Queue(Of DialogResult)
    Private typedPsid As String = Psid
    Private ReadOnly main As frmCALDEVIAMain

    Public Sub New()
        main = ShowMainWindow(drives,
            "interface=apti|Device=0|RealInterface=SATA|Model=ST1000NX200|Serial=SED00001|sedSupported=True|TCGOpal=True|IEEE1667Supported=True|SOMState=1|PSID=" & Psid & "|ATAdeviceInfo.SecuritySupported=True|ATAdeviceInfo.SecurityFrozen=True",
            "interface=apti|Device=1|RealInterface=SATA|Model=ST480FN100|Serial=SAN00002|cryptoScrambleSupported=True|blockEraseSupported=True|overwriteSupported=True|ATAdeviceInfo.SCTWriteSameSupported=True",
            "interface=apti|Device=2|RealInterface=SATA|Model=ST2000DX100|Serial=HYB00003|isHybrid=True|fdeSupported=True|ATAdeviceInfo.SecuritySupported=True|ATAdeviceInfo.EnhancedSecurityErase=True",
            "interface=spti|Device=0|RealInterface=SAS|Model=ST600MM0100|Serial=SAS00004",
            "interface=spti|Device=1|RealInterface=SAS|Model=ST300MM0008|Serial=BOOT0005|BootDrive=True")
        File.WriteAllText(firmware, "firmware image")
        answerer = StartWithDrives.Answer(Of Form)(AddressOf AnswerDialog)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        CRYPT_VALIDATION = False
        answerer.Dispose()
        main.Close()
        main.Dispose()
        File.Delete(drives)
        File.Delete(firmware)
    End Sub

    ' Every dialog gets the next queued answer, else the prepared one; the file dialog gets
    ' the firmware file typed in and Open pressed.
    Private Sub AnswerDialog(dialog As Form)
        If Not (dialog.Visible AndAlso dialog.Modal) Then Exit Sub
        If dialog.GetType().Name = "DialogForm" Then
            Dim fileNameBox As ComboBox = AllControls(dialog).OfType(Of ComboBox)().First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown AndAlso c.GetType() Is GetType(ComboBox))
            fileNameBox.Text = firmware
            AcceptFileDialog(dialog)
        Else
            If TypeOf dialog Is frmCryptoErase Then CType(dialog, frmCryptoErase).TextBox1.Text = typedPsid
            dialog.DialogResult = If(TypeOf dialog Is frmAdvancedTestConsent, DialogResult.OK, If(answers.Count > 0, answers.Dequeue(), answer))
        End If
    End Sub

    ' Ticks the drives' boxes, enters advanced mode if it is not open, clicks the item and waits
    ' until the drives are idle again; gives each drive's status text.
    Private Function Run(item As ToolStripItem, ParamArray devices() As Integer) As String()
        For Each x As Integer In devices
            DriveBox(main, x).Checked = True
        Next
        If Not main.tsBtnAdvancedTests.Visible Then main.GoAdvancedToolStripMenuItem.PerformClick()
        Assert.True(main.tsBtnAdvancedTests.Visible And main.tsBtnErase.Visible)
        item.PerformClick()
        PumpUntil(Function() devices.All(Function(x) myDevices(x).Idle AndAlso myDevices(x).LinkNumber < 0))
        Return devices.Select(Function(x) myDevices(x).deviceStatus.Text).ToArray()
    End Function

    <Fact>
    Public Sub EachAdvancedItemRunsToPassOnAFittingDrive()
        Assert.Equal({RTS.SED_CRYPTO_ERASE & " - " & RTS.PASS}, Run(main.SEDCryptoEraseToolStripMenuItem, 1))
        Assert.Equal({RTS.DISABLE_SID & " - " & RTS.PASS}, Run(main.RemoveSEDCapabilityToolStripMenuItem, 1))
        Assert.Equal({RTS.IEEE1667ENABLE & " - " & RTS.PASS}, Run(main.IEEE1667EnableToolStripMenuItem, 1))
        Assert.Equal({RTS.IEEE1667DISABLE & " - " & RTS.PASS}, Run(main.IEEE1667DisableToolStripMenuItem, 1))
        Assert.Equal({RTS.SANITIZE_ERASE & " - " & RTS.PASS}, Run(main.SanitizeEraseToolStripMenuItem, 2))
        Assert.Equal({RTS.ISE & " - " & RTS.PASS}, Run(main.ISEToolStripMenuItem, 2))
        Assert.Equal({RTS.SANITIZE_OVERWRITE & " - " & RTS.PASS}, Run(main.SanitizeOverwriteToolStripMenuItem, 2))
        Assert.Equal({RTS.SCTWRITESAME & " - " & RTS.PASS}, Run(main.SCTWriteSameToolStripMenuItem, 2))
        Assert.Equal({RTS.NVC_CLEAR_NAND & " - " & RTS.PASS}, Run(main.HybridClearNANDToolStripMenuItem, 3))
        Assert.Equal({RTS.ATA_ENHANCED_SECURITY_ERASE & " - " & RTS.PASS}, Run(main.EnhancedSecurityEraseToolStripMenuItem, 3))
        Assert.Equal({RTS.OVERWRITE_ERASE & " - " & RTS.PASS}, Run(main.OverwriteEraseToolStripMenuItem, 3))
        Assert.Equal({RTS.ERASE_BOOT & " - " & RTS.PASS}, Run(main.EraseBootSectorsToolStripMenuItem, 3))
        Assert.Equal({RTS.Format & " - " & RTS.PASS}, Run(main.SCSISASFCFormatToolStripMenuItem, 4))
        Assert.Equal({RTS.DOWNLOAD_FIRMWARE & " - " & RTS.PASS}, Run(main.DownloadFirmwareToolStripMenuItem, 4))
    End Sub

    ' The Erase button skips the boot drive; once every box is unticked the menus go as after any job.
    <Fact>
    Public Sub EraseButtonPicksEachDrivesOwnMethod()
        Assert.Equal({RTS.SED_CRYPTO_ERASE & " - " & RTS.PASS, RTS.SCTWRITESAME & " - " & RTS.PASS, RTS.ATA_ENHANCED_SECURITY_ERASE & " - " & RTS.PASS, RTS.Format & " - " & RTS.PASS, RTS.READY_TO_TEST},
                     Run(main.tsBtnErase, 1, 2, 3, 4, 5))
        For Each box As CheckBox In main.tlpDevices.Controls.OfType(Of CheckBox)()
            box.Checked = False
        Next
        PumpUntil(Function() Not main.tsBtnErase.Visible)
        Assert.False(main.tsBtnAdvancedTests.Visible Or main.tsBtnErase.Visible Or main.tsBtnBasicTests.Enabled)
    End Sub

    ' With /cryptValidation the window shows sector 0 before and after the erase and tells whether
    ' it changed: an ISE that passes changes it, a crypto erase refused for a wrong PSID does not.
    <Fact>
    Public Sub CryptValidationWindowShowsSectorZeroAndTheOutcome()
        CRYPT_VALIDATION = True
        Assert.Equal({RTS.ISE & " - " & RTS.PASS}, Run(main.ISEToolStripMenuItem, 2))
        Dim validation As frmCryptValidation = Application.OpenForms.OfType(Of frmCryptValidation)().Single()
        Assert.StartsWith("53 41 4E 30 30 30 30 32", validation.PreEraseText.Text)
        Assert.NotEqual(validation.PreEraseText.Text, validation.PostEraseText.Text)
        Assert.Equal(RTS.ISE & " - Drive Erase Successful? " & RTS.TRUE_YES, validation.Label3.Text)

        typedPsid = "K7M2Q9X4D1F8H3J6L5N0P2R4T6V8W1Y4"
        Assert.Equal({RTS.SED_CRYPTO_ERASE & " - " & RTS.FAIL}, Run(main.SEDCryptoEraseToolStripMenuItem, 1))
        Assert.Equal(validation.PreEraseText.Text, validation.PostEraseText.Text)
        Assert.Equal(RTS.SED_CRYPTO_ERASE & " - Drive Erase Successful? " & RTS.FALSE_NO, validation.Label3.Text)
        validation.Close()
    End Sub

    <Fact>
    Public Sub DeclinedWarningLeavesDrivesAndMenus()
        answer = DialogResult.Cancel
        Dim before As String = myDevices(2).deviceStatus.Text
        Assert.Equal({before}, Run(main.SCTWriteSameToolStripMenuItem, 2))
        Assert.True(DriveBox(main, 2).Checked)
        Assert.True(main.tsBtnAdvancedTests.Visible And main.tsBtnRescan.Enabled)
        Assert.False(myDevices(2).Selected)
    End Sub

    ' The enhanced erase warns for each drive; the one declined is left out of the erase.
    <Fact>
    Public Sub EnhancedEraseLeavesOutTheDriveDeclinedAtItsWarning()
        answers.Enqueue(DialogResult.Cancel)
        Dim before As String = myDevices(2).deviceStatus.Text
        Assert.Equal({before, RTS.ATA_ENHANCED_SECURITY_ERASE & " - " & RTS.PASS}, Run(main.EnhancedSecurityEraseToolStripMenuItem, 2, 3))
    End Sub

    ' Remove SED capability on a drive it does not fit.
    <Fact>
    Public Sub UnfitDriveIsUnavailable()
        Assert.Equal({RTS.TEST_UNAVAILABLE}, Run(main.RemoveSEDCapabilityToolStripMenuItem, 2))
    End Sub

End Class
