Imports System.Net
Imports System.Net.Sockets
Imports System.Windows.Forms

' The Help button's items and the start-up warning, driven like a user: the program starts behind
' its licence (accepted) with drives from the engine stand-in, dialogs are answered from a timer.
Public Class HelpMenuTests
    Implements IDisposable

    ''' <summary>
    ''' A new temporary drive file for each test, because xUnit makes a fresh instance of the class
    ''' per test; StartMain writes the drive lines into it and Dispose deletes it.
    ''' </summary>
    Private ReadOnly drives As String = Path.GetTempFileName()

    ''' <summary>
    ''' A drive with full-disk encryption and security enabled; its password field is what the
    ''' backup tests must type to pass verification.
    ''' </summary>
    Private Const FdeDrive As String = "interface=apti|Device=0|Model=ST500LM100|Serial=W0Q4FD3E|FWRev=0001|fdeSupported=True|ATAdeviceInfo.SecurityEnabled=True|password=secret"
    ' Its password has a key with no scan code, so only the typed text verifies it.
    Private Const TypedOnlyDrive As String = "interface=apti|Device=2|Model=ST500LM100|Serial=W0Q4FD3F|FWRev=0001|fdeSupported=True|ATAdeviceInfo.SecurityEnabled=True|password=se""cr~t"
    ''' <summary>
    ''' This drive has no encryption fields, and the start-up warning test expects its serial to be
    ''' listed as unsafe.
    ''' </summary>
    Private Const UnsafeDrive As String = "interface=apti|Device=1|Model=ST1000DM100|Serial=Z1D6M5KX|FWRev=MS04|ATAdeviceInfo.fullFWVersion=MS04"

    <Fact>
    Public Sub HelpItemOpensTheHelpWindow()
        Using main As New frmCALDEVIAMain
            main.SeaToolsHelpToolStripMenuItem.PerformClick()
            Dim help As frmHelp = Application.OpenForms.OfType(Of frmHelp).Single()
            Assert.Contains("Tick the drives", help.txtHelp.Text)
            help.Close()
        End Using
    End Sub

    <Fact>
    Public Sub CheckForUpdatesShowsANewerVersionNamedOnTheVendorsPage()
        Dim ver As Version = GetType(frmAbout).Assembly.GetName().Version
        Dim shown As String = CheckWithPage((ver.Major + 1) & ".0.0.0", Sub(main) main.CheckForUpdatesToolStripMenuItem.PerformClick())
        Assert.Equal("frmUpdateAvailable", shown)
    End Sub

    ' The About box's check hides the box; after the answer the main window takes clicks again.
    <Fact>
    Public Sub AboutsButtonFindsNoUpdateWhenThePageNamesThisVersion()
        ' Nullable, so PumpUntil can tell "not answered yet" apart from a main window that stayed
        ' disabled.
        Dim enabledAfter As Boolean? = Nothing
        Dim shown As String = CheckWithPage(GetType(frmAbout).Assembly.GetName().Version.ToString(), Sub(main)
                Using about As Timer = Answer(Of frmAbout)(Sub(f)
                                                                 ' The timer also ticks while the box is hidden by
                                                                 ' its own check, and this guard stops it from
                                                                 ' clicking the button again from inside that check.
                                                                 If Not f.Visible Then Exit Sub
                                                                 f.CheckForUpdateButton.PerformClick()
                                                                 ' This is read after PerformClick returns, so it
                                                                 ' shows whether the main window is enabled again
                                                                 ' once the check has ended.
                                                                 enabledAfter = main.Enabled
                                                                 f.Close()
                                                             End Sub)
                    main.AboutToolStripMenuItem.PerformClick()
                    ' This keeps messages flowing so the timer can reach the About box, and gives
                    ' up after 20 s if the answer never comes.
                    PumpUntil(Function() enabledAfter.HasValue)
                End Using
            End Sub)
        Assert.Equal("frmNoUpdateAvailable", shown)
        Assert.True(enabledAfter)
    End Sub

    <Fact>
    Public Sub AboutsLicenceButtonShowsTheLicenceWithOkOnly()
        Dim main As frmCALDEVIAMain = StartMain(FdeDrive)
        main.AboutToolStripMenuItem.PerformClick()
        Dim about As frmAbout = Application.OpenForms.OfType(Of frmAbout).Single()
        about.LicenseButton.PerformClick()
        Dim eula As frmEULA = Application.OpenForms.OfType(Of frmEULA).Single()
        ' Only the About box is closed here, so the licence window it opened is still there to be
        ' inspected.
        about.OkButton.PerformClick()
        Assert.True(eula.OK_Button.Visible)
        Assert.False(eula.Accept_Button.Visible Or eula.Decline_Button.Visible)
        eula.Close()
        main.Close()
        main.Dispose()
    End Sub

    <Fact>
    Public Sub ViewLogFileWarnsWithoutATickedDriveAndOpensTheTickedDrivesLog()
        Dim log As String = UseToolStandIns()
        Dim main As frmCALDEVIAMain = StartMain(FdeDrive)
        Dim warned As Boolean = False
        ' Answer(Of Form) gets every open form, so the handler picks Mono's message box out by its
        ' type name and leaves the others alone.
        Using box As Timer = Answer(Of Form)(Sub(f)
                                                 If f.GetType().Name = "MessageBoxForm" Then
                                                     warned = True
                                                     f.Close()
                                                 End If
                                             End Sub)
            main.ViewLogFileMenuItem.PerformClick()
        End Using
        Assert.True(warned)
        ' An empty log proves no tool was started while no drive was ticked.
        Assert.Equal("", File.ReadAllText(log))

        ' Single requires exactly one drive row, which holds with only FdeDrive listed.
        main.tlpDevices.Controls.OfType(Of CheckBox).Single().Checked = True
        main.ViewLogFileMenuItem.PerformClick()
        Assert.EndsWith("notepad.exe " & Path.Combine(mainDirectory, "W0Q4FD3E.log") & vbLf, ToolsLogOnce(log, Function(text) text <> ""))
        main.Close()
        main.Dispose()
        File.Delete(log)
    End Sub

    <Fact>
    Public Sub LanguageItemReloadsTheWindowInItsCultureAndListsTheDrivesAgain()
        Dim main As frmCALDEVIAMain = StartMain(FdeDrive)
        Dim oldMenu As ToolStripMenuItem = main.GermanToolStripMenuItem
        ' Changing language shows the licence again, so it has to be accepted before the window
        ' reloads.
        Using accept As Timer = Answer(Of frmEULA)(Sub(eula) eula.Accept_Button.PerformClick())
            main.GermanToolStripMenuItem.PerformClick()
        End Using
        Assert.Equal("de-DE", Threading.Thread.CurrentThread.CurrentUICulture.Name)
        Assert.Equal("de-DE", ci.Name)
        ' A different menu item object shows that the window's controls were rebuilt, not just
        ' relabelled.
        Assert.NotSame(oldMenu, main.GermanToolStripMenuItem)
        Assert.Equal({"W0Q4FD3E"}, main.tlpDevices.Controls.OfType(Of CheckBox).Select(Function(cb) cb.Text))
        main.Close()
        main.Dispose()
    End Sub

    <Fact>
    Public Sub BackupWithTheRightPasswordWritesAFileThatRestoreReadsBack()
        ' A private random folder, so the file list check sees only the backup written by this
        ' test.
        Dim folder As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())).FullName
        Dim main As frmCALDEVIAMain = StartMain(FdeDrive)
        ' The attempt counter is shared program state, so it is reset to keep earlier tests'
        ' failures from counting toward the limit of 4.
        pwAttemptCounter = 0
        Dim form As frmPasswordBackup = OpenFilled(main.tsmiPWBackup, "secret")
        form.saveDialogPassword.InitialDirectory = folder
        ClickThroughFileDialog(form)
        ' The backup is named after the drive serial with a .pwb extension.
        Assert.Equal({Path.Combine(folder, "W0Q4FD3E.pwb")}, Directory.GetFiles(folder))

        ' Restore uses the same window with an empty password; a successful read fills the
        ' password box.
        form = OpenFilled(main.tsmiPWRestore, "")
        form.openDialogPassword.FileName = Path.Combine(folder, "W0Q4FD3E.pwb")
        ClickThroughFileDialog(form)
        Assert.Equal("secret", form.tbPassword.Text)
        ' other details give another key, which cannot read the file
        form.tbZip.Text = "54321"
        ClickThroughFileDialog(form)
        Assert.Equal("Error: Unable to get password", form.tbPassword.Text)
        form.Close()
        ' This releases the link the backup opened for the drive at index 1, so later tests find
        ' it free.
        myLinks.FreeLink(myDevices(1).LinkNumber)
        main.Close()
        main.Dispose()
        Directory.Delete(folder, True)
    End Sub

    <Fact>
    Public Sub BackupRefusesAWrongPasswordAndCountsTheAttempts()
        Dim main As frmCALDEVIAMain = StartMain(FdeDrive)
        pwAttemptCounter = 0
        Dim form As frmPasswordBackup = OpenFilled(main.tsmiPWBackup, "wrong")
        form.btnButton.PerformClick()
        ' the scan codes and then the typed text were both tried and refused
        Assert.EndsWith("Attempt 2/4", form.lblPasswordMatch.Text)
        Assert.True(form.btnSave.Visible)
        form.btnButton.PerformClick()
        ' The second click adds two more refused tries, which reaches the limit of 4 (2 + 2).
        Assert.StartsWith("Attempt counter has been exceeded", form.lblPasswordMatch.Text)
        ' Passing the limit also hides the FDE utilities menu in the main window.
        Assert.False(main.tsmfdeutilities.Visible)
        form.Close()
        myLinks.FreeLink(myDevices(1).LinkNumber)
        main.Close()
        main.Dispose()
    End Sub

    ' A password that only its typed text verifies is backed up, and that attempt counts once:
    ' a failed try after it still reaches the limit.
    <Fact>
    Public Sub BackupTakesAPasswordVerifiedAsTypedTextAndKeepsCounting()
        Dim folder As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())).FullName
        ' Both drives are listed, so the typed-only password is tried against a drive whose key
        ' has no scan code.
        Dim main As frmCALDEVIAMain = StartMain(FdeDrive, TypedOnlyDrive)
        pwAttemptCounter = 0
        Dim form As frmPasswordBackup = OpenFilled(main.tsmiPWBackup, "wrong")
        form.btnButton.PerformClick()
        Assert.EndsWith("Attempt 2/4", form.lblPasswordMatch.Text)
        ' The wrong try left the count at 2; this typed-text success counts once, which makes 3.
        FillIn(form, "se""cr~t")
        form.saveDialogPassword.InitialDirectory = folder
        ClickThroughFileDialog(form)
        Assert.Equal({Path.Combine(folder, "W0Q4FD3E.pwb")}, Directory.GetFiles(folder))
        form = OpenFilled(main.tsmiPWBackup, "wrong")
        ' At 3 attempts, one more refused try goes past the limit.
        form.btnButton.PerformClick()
        Assert.StartsWith("Attempt counter has been exceeded", form.lblPasswordMatch.Text)
        form.Close()
        myLinks.FreeLink(myDevices(1).LinkNumber)
        main.Close()
        main.Dispose()
        Directory.Delete(folder, True)
    End Sub

    <Fact>
    Public Sub StartUpWarningListsTheUnsafeDrivesSerial()
        Dim main As frmCALDEVIAMain = StartMain(FdeDrive, UnsafeDrive)
        ' The warning comes up after start-up, so messages are pumped for up to 2 s until it
        ' opens.
        PumpUntil(Function() Application.OpenForms.OfType(Of frmDriveWarning).Any(), 2)
        Dim warning As frmDriveWarning = Application.OpenForms.OfType(Of frmDriveWarning).Single()
        ' Each listed serial is followed by a space, including the last one.
        Assert.Equal("Z1D6M5KX ", warning.tbSerialNumbers.Text)
        warning.Close()
        main.Close()
        main.Dispose()
    End Sub

    <Fact>
    Public Sub FirmwareUpdateOpensTheVendorsPageWithTheRot18Code()
        Dim main As frmCALDEVIAMain = StartMain(FdeDrive)
        ' Process.Start runs an executable of the link's exact name, relative to the current folder.
        Dim digits As String = Year(Now).ToString().Select(Function(c) "5678901234"(Val(c))).Aggregate("", Function(s, c) s & c)
        ' GetFullPath turns the link into a path under the current folder, so a file placed there
        ' is what Process.Start runs.
        Dim page As String = Path.GetFullPath("https:/apps1.vendor.example/downloads/request.html?userPreferredLocaleCookie=en_US_&fryqrp=FG9JJ5D9SQ8R" & digits)
        Directory.CreateDirectory(Path.GetDirectoryName(page))
        ' A shell script that leaves a marker file next to itself when it runs.
        File.WriteAllText(page, "#!/bin/sh" & vbLf & "echo opened > """ & page & ".opened""" & vbLf)
        ' The script must be executable before Process.Start can launch it, so the test waits for
        ' chmod to finish.
        Dim chmod As Diagnostics.Process = Diagnostics.Process.Start("chmod", "+x """ & page & """")
        chmod.WaitForExit()
        main.tlpDevices.Controls.OfType(Of CheckBox).Single().Checked = True
        Try
            main.FirmwareUpdateToolStripMenuItem.PerformClick()
            ' The script runs in another process, so the test polls for up to 5 s for the marker
            ' file.
            WaitFor(Function() File.Exists(page & ".opened"))
            Assert.True(File.Exists(page & ".opened"))
        Finally
            ' This removes the whole folder tree created for the fake link, even if the assert
            ' fails.
            Directory.Delete(Path.GetFullPath("https:"), True)
            main.Close()
            main.Dispose()
        End Try
    End Sub

    Private Function StartMain(ParamArray lines() As String) As frmCALDEVIAMain
        ' A fixed en-US culture keeps the formatted text the asserts compare against the same on
        ' every machine.
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-US")
        Return ShowMainWindow(drives, lines)
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        File.Delete(drives)
    End Sub

    ' Runs the check with the web answered by a proxy on this machine that serves a page naming the
    ' given version; gives the name of the dialog that the check then showed.
    Private Function CheckWithPage(ByVal version As String, ByVal check As Action(Of frmCALDEVIAMain)) As String
        ' Port 0 lets the system pick a free port; the endpoint is read back below for the proxy
        ' address.
        Dim proxy As New TcpListener(IPAddress.Loopback, 0)
        proxy.Start()
        Dim serve As New Threading.Thread(Sub()
                                               Using client As TcpClient = proxy.AcceptTcpClient(), stream As NetworkStream = client.GetStream()
                                                   Dim reader As New StreamReader(stream)
                                                   ' This reads the request headers up to the blank
                                                   ' line; at end of stream, ReadLine's Nothing equals
                                                   ' "" in VB, which also ends the loop.
                                                   While reader.ReadLine() <> ""
                                                   End While
                                                   ' The page holds only the version fragment that the
                                                   ' update check reads.
                                                   Dim body As String = "<p><strong>File Version:</strong> " & version & "<br /></p>"
                                                   ' Content-Length uses the string length, which
                                                   ' matches the byte count because the body is ASCII.
                                                   Dim reply As Byte() = Text.Encoding.ASCII.GetBytes("HTTP/1.0 200 OK" & vbCrLf & "Content-Length: " & body.Length & vbCrLf & vbCrLf & body)
                                                   stream.Write(reply, 0, reply.Length)
                                               End Using
                                           End Sub)
        serve.Start()
        Dim before As IWebProxy = WebRequest.DefaultWebProxy
        ' The program's web requests go through the loopback listener, which serves exactly one
        ' request.
        WebRequest.DefaultWebProxy = New WebProxy("http://127.0.0.1:" & CType(proxy.LocalEndpoint, IPEndPoint).Port)
        Dim shown As String = Nothing
        Dim main As frmCALDEVIAMain = StartMain(FdeDrive)
        Try
            Using dialogs As Timer = Answer(Of Form)(Sub(f)
                                                        If TypeOf f Is frmUpdateAvailable Or TypeOf f Is frmNoUpdateAvailable Then
                                                            ' Form.Name is compared with the dialog's type name
                                                            ' in the callers.
                                                            shown = f.Name
                                                            f.Close()
                                                        End If
                                                    End Sub)
                check(main)
            End Using
        Finally
            ' The proxy is restored in Finally so later tests reach the network as before.
            WebRequest.DefaultWebProxy = before
            proxy.Stop()
            main.Close()
            main.Dispose()
        End Try
        Return shown
    End Function

    ' Opens the backup or restore window from its item, with the details and password filled in.
    Private Shared Function OpenFilled(ByVal item As ToolStripItem, ByVal password As String) As frmPasswordBackup
        item.PerformClick()
        ' The item shows the My.Forms default instance, so this is the window that was just
        ' opened.
        Dim form As frmPasswordBackup = Global.SeaToolsforWindows.My.MyProject.Forms.frmPasswordBackup
        FillIn(form, password)
        Return form
    End Function

    ' Clicks the window's button; its file dialog is answered with Save or Open.
    Private Shared Sub ClickThroughFileDialog(ByVal form As frmPasswordBackup)
        Using dialog As Timer = Answer(Of Form)(AddressOf AcceptFileDialog)
            form.btnButton.PerformClick()
        End Using
    End Sub

    Private Shared Sub FillIn(ByVal form As frmPasswordBackup, ByVal password As String)
        ' These details feed the backup key; changing any of them, such as tbZip, gives a key that
        ' cannot read the file.
        form.tbYear.Text = "1980"
        form.tbFirstName.Text = "Ada"
        form.tbZip.Text = "12345"
        form.tbPassword.Text = password
        form.tbrtpassword.Text = password
    End Sub

End Class
