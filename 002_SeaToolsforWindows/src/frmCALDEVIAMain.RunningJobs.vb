Option Compare Text

' Routines of the main form for a running job: its row, sub-test text and clean-up.
Partial Public Class frmCALDEVIAMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' A job starts on the drive: the bar goes back to 0 in the running colour, the row names the
    ''' job, and the drive counts as busy (not Idle) until its result comes.
    ''' </summary>
    Private Sub InitializeRow(ByRef device As deviceStruct)
        device.Idle = False
        device.deviceProgress.Value = device.deviceProgress.Minimum
        device.deviceProgress.BarColor = Color.FromArgb(0, 161, 221)
        Call UpdateStatus(device, device.CurrentTest, tlpDevices)
    End Sub

    Private Sub UpdateSubTestByDevice(ByVal text As String, ByRef device As deviceStruct)
        device.SubTest = text
        Call AppendToStatus(device, " - " & text, Color.White, tlpDevices)
    End Sub

    ''' <summary>
    ''' Undoes GetSelectedDevices for drives that were chosen but got no job: their check boxes are
    ''' ticked and enabled again and they are no longer selected. Rescan comes back once no drive is
    ''' busy.
    ''' </summary>
    Private Sub Clean_Up_After_Declined_Test()
        Dim cb As CheckBox
        For x As Integer = 1 To deviceCount
            If myDevices(x).Selected And myDevices(x).Idle Then
                cb = tlpDevices.GetControlFromPosition(0, myDevices(x).DisplayRow)
                cb.Checked = True
                cb.Enabled = True
                myDevices(x).Selected = False
            End If
        Next
        Call Reenable_Rescan_When_Idle()
    End Sub

    Private Sub Reenable_Device(ByRef device As deviceStruct)
        If device.LinkNumber >= 0 Then
            Call Link_Write_With_Execute(device.LinkNumber, "quit(0);")
            myLinks.FreeLink(device.LinkNumber)
            device.LinkNumber = -1
        End If
        device.Idle = True
        device.Selected = False
        Call UpDateCheckMark(device, tlpDevices)
    End Sub

    Private Sub Reenable_Rescan_When_Idle()
        For x As Integer = 1 To deviceCount
            If Not myDevices(x).Idle Then Exit Sub
        Next
        tsBtnRescan.Enabled = True
    End Sub

    ' The drive whose sector 0 the erase validation window shows (0: none).
    Private validatedDrive As Integer

    ''' <summary>
    ''' Reads the lines the engine printed for each busy drive (not Idle, with a link) until none
    ''' waits: PROGRESS|n, STATUS|text, ERROR|text, IDENT|fields, SECTOR0|before|hex and
    ''' SECTOR0|after|hex around an erase, and last RESULT|Pass, RESULT|Fail|why or RESULT|Aborted. A
    ''' link whose engine has ended without a result counts as aborted.
    ''' </summary>
    Private Sub Timer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer.Tick
        Dim line As String
        Dim key As String
        Dim rest As String
        For x As Integer = 1 To deviceCount
            Do While Not myDevices(x).Idle And myDevices(x).LinkNumber >= 0
                line = Get_Next_Line(myDevices(x).LinkNumber, vbCrLf, "RESULT|Aborted")
                If line = vbCrLf Then Exit Do
                key = line.Split("|"c)(0)
                rest = Mid(line, key.Length + 2)
                Select Case key
                    Case "PROGRESS"
                        myDevices(x).deviceProgress.Value = Math.Max(myDevices(x).deviceProgress.Minimum, Math.Min(myDevices(x).deviceProgress.Maximum, CInt(Val(rest))))
                    Case "STATUS"
                        ' A sub-test the tool has a text for (Outer Scan is OUTER_SCAN) shows in the tool's language.
                        Call UpdateSubTestByDevice(If(My.Resources.RunTimeStrings.ResourceManager.GetString(rest.Replace(" ", "_").ToUpper()), rest), myDevices(x))
                    Case "ERROR"
                        myDevices(x).errorCnt = myDevices(x).errorCnt + 1
                        If myDevices(x).LoggedProcess Then LogToFile(myDevices(x).Serial & ".log", rest, myDevices(x))
                    Case "IDENT"
                        Call ApplyEngineFields(line, myDevices(x))
                    Case "SECTOR0"
                        ' With /cryptValidation the window shows sector 0 of the drive whose erase
                        ' started last, before and after it.
                        If CRYPT_VALIDATION And rest.StartsWith("before|") Then
                            validatedDrive = x
                            frmCryptValidation.PreEraseText.Text = Mid(rest, 8)
                            frmCryptValidation.PostEraseText.Text = ""
                        ElseIf CRYPT_VALIDATION And validatedDrive = x Then
                            frmCryptValidation.PostEraseText.Text = Mid(rest, 7)
                        End If
                    Case "RESULT"
                        Call Finish_Test(x, rest)
                End Select
            Loop
        Next
        ' Drives chosen for a test wait with cleared boxes while its warning is open: the menus stay
        ' as they were, so that a declined test finds them as before.
        For x As Integer = 1 To deviceCount
            If myDevices(x).Selected And myDevices(x).Idle Then Exit Sub
        Next
        Call PeriodicCheckToSeeWhatDrivesAreSelected()
    End Sub

    ''' <summary>
    ''' Ends the job of drive deviceIndex with the engine's result ("Pass", "Fail|why" or
    ''' "Aborted"): the row and the drive's log say it, the link is freed, the drive is idle with its
    ''' check box back, and the pass or error button reports the drive.
    ''' </summary>
    Private Sub Finish_Test(ByVal deviceIndex As Integer, ByVal result As String)
        Dim text As String = My.Resources.RunTimeStrings.ABORTED
        Dim resultColor As Color = Color.Orange
        Dim msg As String

        myDevices(deviceIndex).LastResult = result.Split("|"c)(0)
        If myDevices(deviceIndex).LastResult = "Pass" Then
            text = My.Resources.RunTimeStrings.PASS
            resultColor = tsbPassInfo.ForeColor
            myDevices(deviceIndex).deviceProgress.Value = myDevices(deviceIndex).deviceProgress.Maximum
            tsbPassInfo.Tag = deviceIndex
            tsbPassInfo.Visible = True
        ElseIf myDevices(deviceIndex).LastResult = "Fail" Then
            text = My.Resources.RunTimeStrings.FAIL
            resultColor = tsbErrorInfo.ForeColor
            tsbErrorInfo.Tag = deviceIndex
            tsbErrorInfo.Visible = True
        Else
            myDevices(deviceIndex).LastResult = "Aborted"
        End If
        myDevices(deviceIndex).deviceProgress.BarColor = resultColor
        ' The validation window tells, in the result's colour, whether the erase changed sector 0.
        If CRYPT_VALIDATION And validatedDrive = deviceIndex And frmCryptValidation.PostEraseText.Text <> "" Then
            frmCryptValidation.Label3.Text = myDevices(deviceIndex).CurrentTest & " - Drive Erase Successful? " & If(frmCryptValidation.PreEraseText.Text <> frmCryptValidation.PostEraseText.Text, My.Resources.RunTimeStrings.TRUE_YES, My.Resources.RunTimeStrings.FALSE_NO)
            frmCryptValidation.Label3.ForeColor = resultColor
            validatedDrive = 0
        End If
        myDevices(deviceIndex).TestElapsedTime = Now - myDevices(deviceIndex).TestStartTime
        Call AppendToStatus(myDevices(deviceIndex), " - " & text, resultColor, tlpDevices)

        ' The same form as the start line ProcessTest writes; a failure adds the engine's reason.
        msg = myDevices(deviceIndex).CurrentTest & " - " & text
        If myDevices(deviceIndex).LastResult <> "Aborted" Then msg = myDevices(deviceIndex).CurrentTest & " - " & My.Resources.RunTimeStrings.COMPLETED_TESTING & " - " & text
        Dim reason As String = Mid(result, Len(myDevices(deviceIndex).LastResult) + 2)
        If reason <> "" Then msg = msg & " (" & reason & ")"
        LogToFile(myDevices(deviceIndex).Serial & ".log", msg & " " & DateTime.Now.ToString(), myDevices(deviceIndex))

        Call CloseCaldeviaConLink(deviceIndex)
        myDevices(deviceIndex).Idle = True
        myDevices(deviceIndex).Selected = False
        Call UpDateCheckMark(myDevices(deviceIndex), tlpDevices)
        Call Reenable_Rescan_When_Idle()
    End Sub

    ''' <summary>
    ''' The pass and error buttons open the result window for the drive they last reported; a test
    ''' that IsRMATest names gets its warranty validation code.
    ''' </summary>
    Private Sub tsbResultInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbPassInfo.Click, tsbErrorInfo.Click
        Dim x As Integer = CInt(CType(sender, ToolStripItem).Tag)
        Dim info As New frmWarrantyInfo
        Dim serial As String = myDevices(x).Serial
        Dim model As String = myDevices(x).Model
        Dim testResult As Byte = RmaValidationCode.FAIL_TEST_RESULT
        Dim testLength As Byte = RmaValidationCode.SHORT_TEST_LENGTH

        ' USB drives are reported, and logged, by the unit's serial and model.
        If myDevices(x).CALDEVIAInterface = "upti" Then
            serial = myDevices(x).USBdeviceInfo.UnitSerial
            model = myDevices(x).USBdeviceInfo.UnitModel
        End If
        info.SetTestInfo(serial, model, myDevices(x).CALDEVIAInterface)
        info.SetStatus(myDevices(x).LastResult)

        ' The window's fail page prints the code without a Nothing check, so a test without one
        ' gets an empty code.
        info.warrantyValidationCode = ""
        If IsRMATest(myDevices(x)) Then
            If myDevices(x).LastResult = "Pass" Then testResult = RmaValidationCode.PASS_TEST_RESULT
            If myDevices(x).CurrentTest = My.Resources.RunTimeStrings.LONG_GENERIC Or myDevices(x).CurrentTest = My.Resources.RunTimeStrings.LONG_DST Or myDevices(x).CurrentTest = My.Resources.RunTimeStrings.FIX_ALL_LONG Then
                testLength = RmaValidationCode.LONG_TEST_LENGTH
            End If
            info.warrantyValidationCode = New RmaValidationCode().GetRMAValidationCode(serial, RmaValidationCode.SOFTWARE_TEST_TYPE, testResult, 0, testLength)
        End If
        info.Show()
    End Sub

    ''' <summary>
    ''' Aborts every running job: the link of each busy drive is closed and its row and log say
    ''' ABORTED. frmAbortingDSTs shows while a self-test is stopped, frmAbortTests reports the end.
    ''' </summary>
    Private Sub tsBtnAbortTests_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsBtnAbortTests.Click
        Dim stoppingDST As Boolean = False
        For x As Integer = 1 To deviceCount
            If Not myDevices(x).Idle And myDevices(x).LinkNumber >= 0 Then
                If myDevices(x).CurrentTest = My.Resources.RunTimeStrings.SHORT_DST Or myDevices(x).CurrentTest = My.Resources.RunTimeStrings.LONG_DST Then
                    stoppingDST = True
                    frmAbortingDSTs.Show()
                    frmAbortingDSTs.Refresh()
                End If
                Call UpdateSubTestByDevice(My.Resources.RunTimeStrings.ABORTING_TESTS, myDevices(x))
                myDevices(x).deviceStatus.Refresh()
                Call Finish_Test(x, "Aborted")
            End If
        Next
        Call KillCaldeviaCon()
        If stoppingDST Then frmAbortingDSTs.Close()
        frmAbortTests.Show()
    End Sub

End Class
