Imports System.Windows.Forms

' Drive discovery through the engine stand-in: at the start (behind the licence, accepted like a
' user) and again through the Rescan button, with USB switched off.
Public Class DiscoveryTests

    <Fact>
    Public Sub StartListsTheDrivesAndRescanLeavesUsbOut()
        Dim drives As String = Path.GetTempFileName()
        File.WriteAllLines(drives, {"# two drives",
            "interface=apti|Device=0|Model=ST1000DM003|Serial=Z1D0AAAA|FWRev=CC43|fdeSupported=True",
            "interface=upti|Device=0|Model=ST2000DL|Serial=BRIDGE01|FWRev=0302|USBdeviceInfo.UnitSerial=NA8K1111|USBdeviceInfo.UnitModel=Backup Plus|USBdeviceInfo.UnitRev=0400"})
        Environment.SetEnvironmentVariable("STXCON_DRIVES", drives)
        Environment.SetEnvironmentVariable("STXCON_STEP_MS", "5")
        Dim accept As New Timer With {.Interval = 100}
        AddHandler accept.Tick, Sub() Array.ForEach(Application.OpenForms.OfType(Of frmEULA).ToArray(), Sub(eula) eula.Accept_Button.PerformClick())
        accept.Start()
        Dim main As New frmCALDEVIAMain
        Try
            main.Show()
            Assert.Equal(2, deviceCount)
            Assert.Same("apti", myDevices(1).CALDEVIAInterface)
            Assert.Same("upti", myDevices(2).CALDEVIAInterface)
            Assert.True(myDevices(1).IsDalvetia)
            Assert.Equal(-1, myDevices(2).LinkNumber)
            Assert.Equal("", myDevices(2).ATAdeviceInfo.formFactor)
            Assert.Equal(SeaToolsforWindows.My.Resources.RunTimeStrings.READY_TO_TEST, myDevices(2).deviceStatus.Text)
            Assert.Same(main.tlpDevices, myDevices(2).deviceProgress.Parent)
            Assert.Equal({"Z1D0AAAA", "NA8K1111"}, main.tlpDevices.Controls.OfType(Of CheckBox).Select(Function(cb) cb.Text))
            Assert.True(main.tsmfdeutilities.Available)
            Assert.True(main.tsBtnRescan.Enabled)

            NO_USB = True
            main.tsBtnRescan.PerformClick()
            Assert.Equal(1, deviceCount)
            Assert.Equal({"Z1D0AAAA"}, main.tlpDevices.Controls.OfType(Of CheckBox).Select(Function(cb) cb.Text))
        Finally
            NO_USB = False
            accept.Dispose()
            main.Close()
            main.Dispose()
            File.Delete(drives)
        End Try
    End Sub

End Class
