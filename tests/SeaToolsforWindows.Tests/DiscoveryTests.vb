Imports System.Windows.Forms

' Drive discovery through the engine stand-in: at the start (behind the licence, accepted like a
' user) and again through the Rescan button, with USB switched off.
Public Class DiscoveryTests

    <Fact>
    Public Sub StartListsTheDrivesAndRescanLeavesUsbOut()
        Dim drives As String = Path.GetTempFileName()
        ' Drive 1 is an ATA drive with fdeSupported. Drive 2 sits behind a USB bridge: its own
        ' serial is BRIDGE01 and its unit serial is NA8K1111.
        Dim main As frmCALDEVIAMain = ShowMainWindow(drives, "# two drives",
            "interface=apti|Device=0|Model=ST1000DM003|Serial=Z1D0AAAA|FWRev=CC43|fdeSupported=True",
            "interface=upti|Device=0|Model=ST2000DL|Serial=BRIDGE01|FWRev=0302|USBdeviceInfo.UnitSerial=NA8K1111|USBdeviceInfo.UnitModel=Backup Plus|USBdeviceInfo.UnitRev=0400")
        Try
            Assert.Equal(2, deviceCount)
            ' Assert.Same compares references, so these pass only when the interface held is the
            ' same string instance as the literal.
            Assert.Same("apti", myDevices(1).CALDEVIAInterface)
            Assert.Same("upti", myDevices(2).CALDEVIAInterface)
            Assert.True(myDevices(1).IsDalvetia)
            Assert.Equal(-1, myDevices(2).LinkNumber)
            Assert.Equal("", myDevices(2).ATAdeviceInfo.formFactor)
            Assert.Equal(SeaToolsforWindows.My.Resources.RunTimeStrings.READY_TO_TEST, myDevices(2).deviceStatus.Text)
            Assert.Same(main.tlpDevices, myDevices(2).deviceProgress.Parent)
            ' Each drive's box shows a serial; for the USB drive it is the unit serial, not the
            ' bridge serial.
            Assert.Equal({"Z1D0AAAA", "NA8K1111"}, main.tlpDevices.Controls.OfType(Of CheckBox).Select(Function(cb) cb.Text))
            Assert.True(main.tsmfdeutilities.Available)
            Assert.True(main.tsBtnRescan.Enabled)

            ' NO_USB is shared state, so Finally sets it back to False even when an assertion
            ' fails.
            NO_USB = True
            main.tsBtnRescan.PerformClick()
            ' After the rescan with USB off, only the ATA drive is left.
            Assert.Equal(1, deviceCount)
            Assert.Equal({"Z1D0AAAA"}, main.tlpDevices.Controls.OfType(Of CheckBox).Select(Function(cb) cb.Text))
        Finally
            NO_USB = False
            main.Close()
            main.Dispose()
            File.Delete(drives)
        End Try
    End Sub

End Class
