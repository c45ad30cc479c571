Imports System.Windows.Forms

' Drive Information: one tab per ticked drive with its identify or inquiry data, saved to
' <serial>.log; a USB drive behind an unknown bridge is reported unavailable.
Public Class DriveInfoTests

    <Fact>
    Public Sub DriveInformationShowsAndSavesEachDrivesData()
        Dim drives As String = Path.GetTempFileName()
        ' myCulture is set before the window opens, so the drive text checked below comes out in
        ' en-US.
        myCulture = "en-US"
        Dim main As frmCALDEVIAMain = ShowMainWindow(drives,
            "interface=apti|Device=0|Model=ST1000DM003|Serial=ATA00001|FWRev=CC43|RealInterface=SATA|MaxLba=1953525167|ATAdeviceInfo.logicalSectorSize=512|ATAdeviceInfo.rotationRate=7200|ATAdeviceInfo.temperature=31",
            "interface=spti|Device=0|Model=ST600MM0006|Serial=SAS00001|FWRev=0004|RealInterface=SAS|SCSIdeviceInfo.vendorId=VENDORX|SCSIdeviceInfo.blockSize=512|SCSIdeviceInfo.rotationRate=10000",
            "interface=upti|Device=0|Model=ST2000DL|Serial=USB00001|FWRev=0302|RealInterface=USB|USBdeviceInfo.UnitSerial=NA8K2222|USBdeviceInfo.USBBridgeType=Unknown")
        Try
            For Each box As CheckBox In main.tlpDevices.Controls.OfType(Of CheckBox)()
                box.Checked = True
            Next
            main.DriveInformationToolStripMenuItem.PerformClick()

            Dim display As frmDeviceDisplay = Application.OpenForms.OfType(Of frmDeviceDisplay).Single()
            Dim tabs As TabControl.TabPageCollection = display.inquiryTabControl.TabPages
            ' Three drives are ticked but only two get a tab: the USB drive behind an Unknown
            ' bridge gets none, and its status reads as unavailable instead.
            Assert.Equal({"ATA00001", "SAS00001"}, tabs.Cast(Of TabPage).Select(Function(t) t.Text))
            ' The check ignores case, so the label's capitalisation does not matter, only the
            ' value 1953525167.
            Assert.Contains("Max LBA: 1953525167", tabs(0).Controls(0).Text, StringComparison.OrdinalIgnoreCase)
            Assert.Contains("7200 RPM", tabs(0).Controls(0).Text)
            Assert.Contains("VENDORX", tabs(1).Controls(0).Text)
            Assert.Equal(SeaToolsforWindows.My.Resources.RunTimeStrings.TEST_UNAVAILABLE, myDevices(3).deviceStatus.Text)

            ' The logs are cleared just before saving, so the reads below see only what Save to
            ' File wrote.
            For Each log As String In {"ATA00001.log", "SAS00001.log"}
                File.Delete(log)
            Next
            display.btnSavetoFile.PerformClick()
            Assert.Contains("7200 RPM", File.ReadAllText("ATA00001.log"))
            Assert.Contains(SeaToolsforWindows.My.Resources.RunTimeStrings.VENDOR_ID & ": VENDORX", File.ReadAllText("SAS00001.log"))
        Finally
            ' Finally closes every display window even after a failed assertion, copying the list
            ' first because closing changes OpenForms.
            Array.ForEach(Application.OpenForms.OfType(Of frmDeviceDisplay).ToArray(), Sub(f) f.Close())
            main.Close()
            main.Dispose()
            File.Delete(drives)
        End Try
    End Sub

End Class
