Imports System.Reflection
Imports System.Windows.Forms
Imports SeaToolsforWindows.My.Resources

' Basic tests on two drives through the engine stand-in: a menu item starts the job, the Timer's
' tick shows progress and result, the result buttons open the result window, Abort stops jobs.
Public Class BasicTestsTests
    Implements IDisposable

    ' Drive 1, a platform drive, passes all but DSTandClean; drive 2 fails the basic tests its line names.
    Private ReadOnly drives As String = Path.GetTempFileName()
    ''' <summary>
    ''' The main window shown by the constructor; each test works through it and Dispose closes it.
    ''' </summary>
    Private ReadOnly main As frmCALDEVIAMain

    Public Sub New()
        main = ShowMainWindow(drives,
            "interface=apti|Device=0|Model=ST1000DM003|Serial=PASS0001|FWRev=CC43|RealInterface=SATA|sedSupported=True|DriveType=Platform|fail=DSTandClean",
            "interface=apti|Device=1|Model=ST2000DM001|Serial=5LY2H3QK|FWRev=CC26|RealInterface=SATA|sedSupported=True|MaxLba=1000|fail=ATASmartTrip,ShortGeneric,LongGeneric,DST,DSTandClean")
        ' Logs are named after each drive's serial and read from the working directory, so
        ' deleting them first leaves the Contains checks below with only this test's lines;
        ' File.Delete raises no error when a log does not exist yet.
        File.Delete("PASS0001.log")
        File.Delete("5LY2H3QK.log")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Abort is clicked before anything closes, so a job a test left running is stopped first.
        main.tsBtnAbortTests.PerformClick()
        ' ToArray copies the list before closing, because closing a form takes it out of
        ' Application.OpenForms while the loop would still be walking it.
        For Each other As Form In Application.OpenForms.Cast(Of Form).Where(Function(f) f IsNot main).ToArray()
            other.Close()
        Next
        main.Close()
        main.Dispose()
        File.Delete(drives)
    End Sub

    ''' <summary>
    ''' Drives 1 and 2 are the two lines given to ShowMainWindow, in order, so the loop covers every
    ''' drive of this window.
    ''' </summary>
    Private Sub TickDrives(ByVal ticked As Boolean)
        For x As Integer = 1 To 2
            DriveBox(main, x).Checked = ticked
        Next
    End Sub

    ''' <summary>
    ''' Tests that start a job on both drives read statuses only after each drive has ended its job.
    ''' </summary>
    Private Sub TickUntilIdle()
        PumpUntil(Function() myDevices(1).Idle And myDevices(2).Idle)
    End Sub

    <Fact>
    Public Sub ShortGenericEndsPassOnOneDriveAndFailOnTheMarkedOne()
        TickDrives(True)
        main.ShortGeneric.PerformClick()
        TickUntilIdle()

        ' Drive 1's fail list names only DSTandClean and drive 2's names ShortGeneric, so the same
        ' job ends Pass on one and Fail on the other.
        Assert.Equal("Short Generic - Pass", myDevices(1).deviceStatus.Text)
        Assert.Equal("Short Generic - Fail", myDevices(2).deviceStatus.Text)
        Assert.Equal(100, myDevices(1).deviceProgress.Value)
        ' The failure at LBA 600, on a drive whose MaxLba is 1000, stops the bar partway, neither
        ' empty nor full.
        Assert.InRange(myDevices(2).deviceProgress.Value, 1, 99)
        Assert.Equal(1, myDevices(2).errorCnt)
        ' A LinkNumber of -1 means the drive holds no engine link once its job is over.
        Assert.Equal(-1, myDevices(2).LinkNumber)
        Assert.True(DriveBox(main, 2).Enabled)
        ' Both result buttons show because one drive passed and the other failed.
        Assert.True(main.tsbPassInfo.Available And main.tsbErrorInfo.Available)
        Dim passLog As String = File.ReadAllText("PASS0001.log")
        Assert.Contains("Short Generic - Started", passLog)
        Assert.Contains("Short Generic - Testing completed - Pass", passLog)
        Assert.Contains("Short Generic - Testing completed - Fail (error at LBA 600)", File.ReadAllText("5LY2H3QK.log"))
    End Sub

    ' The other Basic Tests items: each self-test and the long generic test run to their own result.
    <Fact>
    Public Sub SelfTestsAndLongGenericEndPassAndFail()
        ' The three items run one after another in the same window, and the drives are ticked
        ' again before each click. Drive 2's list has DST and LongGeneric while drive 1's has
        ' neither, so each item ends Pass on drive 1 and Fail on drive 2.
        For Each item As KeyValuePair(Of ToolStripItem, String) In {
                New KeyValuePair(Of ToolStripItem, String)(main.ShortDriveSelfTestToolStripMenuItem, RunTimeStrings.SHORT_DST),
                New KeyValuePair(Of ToolStripItem, String)(main.LongDriveSelfTestToolStripMenuItem, RunTimeStrings.LONG_DST),
                New KeyValuePair(Of ToolStripItem, String)(main.LongGeneric, RunTimeStrings.LONG_GENERIC)}
            TickDrives(True)
            item.Key.PerformClick()
            TickUntilIdle()
            Assert.Equal(item.Value & " - " & RunTimeStrings.PASS, myDevices(1).deviceStatus.Text)
            Assert.Equal(item.Value & " - " & RunTimeStrings.FAIL, myDevices(2).deviceStatus.Text)
        Next
    End Sub

    <Fact>
    Public Sub ResultButtonsOpenTheResultWindowWithTheValidationCode()
        TickDrives(True)
        ' Drive 2's fail list has ATASmartTrip, so the SMART check fails there and the error
        ' button becomes available.
        main.SMARTCheckToolStripMenuItem.PerformClick()
        TickUntilIdle()

        main.tsbErrorInfo.PerformClick()
        ' Only one result window is open at this point, so Single finds it.
        Dim failed As frmWarrantyInfo = Application.OpenForms.OfType(Of frmWarrantyInfo).Single()
        Assert.Contains("5LY2H3QK", failed.Text)
        ' software test, fail, short
        Assert.EndsWith(" A0DDAC4C", failed.lblwvc.Text)
        Assert.Contains(RunTimeStrings.SMART & " - Testing completed - Fail", failed.tbViewLog.Text)

        main.tsbPassInfo.PerformClick()
        ' The pass button opens a second result window while the failed one stays open; excluding
        ' the first picks the new one. Dispose closes both.
        Dim passed As frmWarrantyInfo = Application.OpenForms.OfType(Of frmWarrantyInfo).Single(Function(f) f IsNot failed)
        Assert.Equal(RunTimeStrings.PASS_INFO, passed.TabPage1.Text)
        Assert.Contains("PASS0001", passed.Text)
    End Sub

    <Fact>
    Public Sub AbortStopsALongGenericTest()
        ' With STXCON_STEP_MS at 200, the Abort click right after the start still finds the long
        ' test running. The variable is set for the whole process and is not reset here.
        Environment.SetEnvironmentVariable("STXCON_STEP_MS", "200")
        TickDrives(True)
        main.LongGeneric.PerformClick()
        ' No pumping comes between the start and Abort, so the checks below read the state Abort
        ' left behind.
        main.tsBtnAbortTests.PerformClick()

        For x As Integer = 1 To 2
            Assert.Equal("Long Generic - Aborted", myDevices(x).deviceStatus.Text)
            Assert.True(myDevices(x).Idle)
            Assert.Equal(-1, myDevices(x).LinkNumber)
        Next
        Assert.Contains("Long Generic - Aborted", File.ReadAllText("PASS0001.log"))
        ' Abort leaves one frmAbortTests window open, which Dispose closes.
        Assert.Single(Application.OpenForms.OfType(Of frmAbortTests))
        Assert.False(main.tsbPassInfo.Available Or main.tsbErrorInfo.Available)
    End Sub

    <Fact>
    Public Sub BasicTestsIsEnabledOnlyWhileADriveIsTicked()
        ' No drive is ticked yet, so the button starts disabled.
        Assert.False(main.tsBtnBasicTests.Enabled)
        TickDrives(True)
        ' The button is enabled only after the tick has been handled, so the test pumps until it
        ' is.
        PumpUntil(Function() main.tsBtnBasicTests.Enabled)
        Assert.True(main.tsBtnBasicTests.Enabled)
    End Sub

    ' Fix All Fast, its warning answered with F8: the platform drive gets IntelligentScan (and so
    ' passes), the other DSTandClean, which it fails.
    <Fact>
    Public Sub FixAllFastRunsEachDrivesOwnScan()
        ' OnKeyDown is protected on Control, so reflection is used to raise F8 on the warning's
        ' text box the way a key press would.
        Dim onKeyDown As MethodInfo = GetType(Control).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance)
        ' The answering timer lives only through the click: the modal warning is answered inside
        ' it and the timer is disposed when Using ends.
        Using f8 As Timer = Answer(Of frmFixAll)(Sub(dialog) onKeyDown.Invoke(dialog.RichTextBox1, {New KeyEventArgs(Keys.F8)}))
            TickDrives(True)
            main.FixAllFastToolStripMenuItem.PerformClick()
        End Using
        TickUntilIdle()
        Assert.Equal(RunTimeStrings.FIX_ALL_FAST & " - " & RunTimeStrings.PASS, myDevices(1).deviceStatus.Text)
        Assert.Equal(RunTimeStrings.FIX_ALL_FAST & " - " & RunTimeStrings.FAIL, myDevices(2).deviceStatus.Text)
    End Sub

    ' An engine that ends before its result leaves no drive busy for ever: the job counts as aborted.
    <Fact>
    Public Sub EngineEndingWithoutResultCountsAsAborted()
        Environment.SetEnvironmentVariable("STXCON_STEP_MS", "200")
        TickDrives(True)
        main.LongDriveSelfTestToolStripMenuItem.PerformClick()
        Dim link As Object = Nothing
        ' GetRealSpawnCLRRef fills link with the object behind drive 1's link number. Disposing it
        ' ends that engine while its self-test is still under way.
        myLinks.GetRealSpawnCLRRef(myDevices(1).LinkNumber, link)
        link.Dispose()
        PumpUntil(Function() myDevices(1).Idle)
        Assert.Equal(RunTimeStrings.LONG_DST & " - Aborted", myDevices(1).deviceStatus.Text)
        Assert.True(myDevices(1).Idle)
        ' Drive 2's engine is untouched, so its self-test is still running.
        Assert.False(myDevices(2).Idle)
    End Sub

End Class
