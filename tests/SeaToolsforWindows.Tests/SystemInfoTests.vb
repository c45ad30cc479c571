' System Info: boot drive properties, antivirus and the Microsoft tools, through the windows and menu
' items of the program (WMI and the Windows tools answered by their stand-ins in stubs/).
Public Class SystemInfoTests

    <Fact>
    Public Sub BootDriveItemShowsTheRootVolumeWithUsedAndFreeMakingTheCapacity()
        ' The main window is never shown; clicking the menu item still opens the properties
        ' window.
        Dim main As New frmCALDEVIAMain
        main.BootDrivePropertiesToolStripMenuItem.PerformClick()
        Dim window As frmBootDriveProperties = Global.SeaToolsforWindows.My.MyProject.Forms.frmBootDriveProperties
        ' This parses text such as "1,024 bytes" into 1024, using the current culture's thousands
        ' separator.
        Dim bytes = Function(text As String) Long.Parse(text.Replace(" bytes", ""), Globalization.NumberStyles.AllowThousands)
        ' On the Linux host the root volume "/" takes the place of a drive letter.
        Assert.Equal({"/", "Local Fixed Disk"}, {window.lblDriveLetterValue.Text, window.lblTypeValue.Text})
        Assert.NotEqual("Unknown", window.lblFileSystemValue.Text)
        Assert.Equal(bytes(window.lblCapacityValue.Text), bytes(window.lblUsedSpaceBytes.Text) + bytes(window.lblFreeSpaceBytes.Text))
        window.Close()
        main.Dispose()
    End Sub

    <Fact>
    Public Sub AntiVirusWindowShowsNoneHereThenTheProductsGiven()
        Dim main As New frmCALDEVIAMain
        ' These reset the shared globals so detection runs again instead of reusing an earlier
        ' result.
        os_version = Environment.OSVersion.Version.ToString()
        avdetection = Nothing
        Environment.SetEnvironmentVariable("WMI_ANTIVIRUS", Nothing)
        main.AntiVirusToolStripMenuItem.PerformClick()
        Assert.Equal("No antivirus software vendor detected", Global.SeaToolsforWindows.My.MyProject.Forms.frmAV.lblCompany.Text)
        Global.SeaToolsforWindows.My.MyProject.Forms.frmAV.Close()

        Environment.SetEnvironmentVariable("WMI_ANTIVIRUS", "companyName=Acme|displayName=Acme Shield|versionNumber=2.1|onAccessScanningEnabled=True|productUptoDate=False")
        main.AntiVirusToolStripMenuItem.PerformClick()
        ' The variable is cleared right after the click so later tests see no products.
        Environment.SetEnvironmentVariable("WMI_ANTIVIRUS", Nothing)
        Dim av = Global.SeaToolsforWindows.My.MyProject.Forms.frmAV
        Assert.Equal({"Acme", "Acme Shield", "2.1", "True", "False"}, {av.lblAVCompany.Text, av.lblAVName.Text, av.lblAVVersion.Text, av.lblAVAcessScan.Text, av.lblAVUptoDate.Text})
        av.Close()
        main.Dispose()
    End Sub

    <Fact>
    Public Sub DeviceManagerItemStartsTheTool()
        Dim log As String = UseToolStandIns()
        Dim main As New frmCALDEVIAMain
        main.DeviceMaToolStripMenuItem.PerformClick()
        Assert.Contains("devmgmt.msc", ToolsLogOnce(log, Function(text) text.Contains("devmgmt.msc")))
        main.Dispose()
        File.Delete(log)
    End Sub

End Class
