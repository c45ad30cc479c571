' The main window builds from its resources: the device table has its six columns, menu items
' without a job stay hidden, and the advanced menu and Erase button wait for advanced mode.
Public Class MainWindowTests

    <Fact>
    Public Sub MainWindowBuildsWithItsLayout()
        Using main As New frmCALDEVIAMain()
            Assert.Equal(6, main.tlpDevices.ColumnCount)
            For Each item As Windows.Forms.ToolStripItem In {main.NoiseCheckToolStripMenuItem, main.ViewTestLogsToolStripMenuItem,
                    main.LowLevelFormatToolStripMenuItem, main.StressTestToolStripMenuItem, main.DataEraseToolStripMenuItem,
                    main.RapidEraseToolStripMenuItem, main.FullEraseToolStripMenuItem, main.DODLevel1ToolStripMenuItem,
                    main.AdvancedToolStripMenuItem, main.tsBtnAdvancedTests, main.tsBtnErase, main.tsbPassInfo, main.tsbErrorInfo}
                Assert.False(item.Available, item.Name)
            Next
            For Each item As Windows.Forms.ToolStripItem In {main.tsBtnRescan, main.tsBtnBasicTests, main.tsBtnAbortTests, main.GoAdvancedToolStripMenuItem,
                    main.SCSISASFCFormatToolStripMenuItem, main.ShortGeneric, main.HelpToolStripButton}
                Assert.True(item.Available, item.Name)
                Assert.NotEqual("", item.Text)
            Next
        End Using
    End Sub

End Class
