' Shows per-device information in tabs, each titled with a serial number. Saving scans the shared
' myDevices array (indexes 1 to deviceCount) for each tab and writes identify or inquiry data to a
' log named after that tab. Loading adds a clickable odometer note when any device reports usage
' data. The odometerLink field is created on load and handled by the click handler.
Option Compare Text

Public Class frmDeviceDisplay

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Close()
    End Sub

    Private Sub btnSavetoFile_Click(sender As Object, e As System.EventArgs) Handles btnSavetoFile.Click
        Dim tabSerial As String
        Dim index As Integer
        Dim number As Integer
        Dim tabCount As Integer
        tabCount = inquiryTabControl.TabPages.Count

        ' Serials are matched with Contains, so tab text "ABC" also matches serial "ABC123". When
        ' several devices match, each is written to the same "ABC.log".
        For index = 0 To tabCount - 1
            tabSerial = inquiryTabControl.TabPages(index).Text
            For number = 1 To deviceCount
                If myDevices(number).CALDEVIAInterface Is "apti" And myDevices(number).Serial.Contains(tabSerial) Then
                    WriteIdentifyToLog(tabSerial + ".log", myDevices(number))
                ElseIf myDevices(number).CALDEVIAInterface Is "upti" Then
                    If myDevices(number).USBdeviceInfo.UnitSerial IsNot Nothing AndAlso myDevices(number).USBdeviceInfo.UnitSerial.Contains(tabSerial) Then
                        WriteIdentifyToLog(tabSerial + ".log", myDevices(number))
                    ElseIf myDevices(number).Serial.Contains(tabSerial) Then
                        WriteIdentifyToLog(tabSerial + ".log", myDevices(number))
                    End If
                ElseIf myDevices(number).CALDEVIAInterface Is "spti" And myDevices(number).RealInterface.Contains("ATA") = False And myDevices(number).Serial.Contains(tabSerial) Then
                    WriteInquiryToLog(tabSerial + ".log", myDevices(number))
                ElseIf myDevices(number).CALDEVIAInterface Is "spti" And myDevices(number).RealInterface.Contains("ATA") And myDevices(number).Serial.Contains(tabSerial) Then
                    WriteIdentifyToLog(tabSerial + ".log", myDevices(number))
                End If
            Next
        Next
        ' The button is hidden after one save, so logs are written once per display of this form.
        btnSavetoFile.Visible = False
    End Sub

    Private Sub frmDeviceDisplay_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        Dim index As Integer
        Dim count As Integer
        Dim odometer As Boolean
        Dim number As Integer
        RichTextBox1.Text = My.Resources.RunTimeStrings.DRV_INFO_USER_MSG
        count = inquiryTabControl.TabPages.Count

        ' The label is created before it is added to the text box, so clicks can be handled by
        ' odometerLink_LinkClicked.
        odometerLink = New LinkLabel()
        odometerLink.LinkColor = System.Drawing.Color.FromArgb(107, 196, 239)
        odometerLink.VisitedLinkColor = System.Drawing.Color.FromArgb(0, 98, 166)
        odometerLink.Links.Add(0, odometerLink.Text.Length, "http://knowledge.dalvetia.com/articles/en_US/FAQ/005902en")

        odometer = False
        ' The inner scan repeats once per tab. The result depends only on whether any device found
        ' usage data, and stays False if there are no tabs.
        For index = 0 To count - 1
            For number = 1 To deviceCount
                If myDevices(number).ATAdeviceInfo.FoundUsage Or myDevices(number).SCSIdeviceInfo.FoundUsage Then
                    odometer = True
                End If
            Next
        Next
        If odometer Then
            RichTextBox1.Controls.Add(odometerLink)
            ' A line break is appended after the message, leaving room for the label placed at y
            ' 20.
            RichTextBox1.Text += vbCrLf
            odometerLink.Location = New System.Drawing.Point(0, 20)
            odometerLink.Width = 500
            odometerLink.Text = My.Resources.RunTimeStrings.ODOMETER_TEXT
            ' The first 46 characters stay plain text and the rest is clickable. For example, a
            ' 60-character string gives a 14-character link.
            odometerLink.LinkArea = New LinkArea(46, odometerLink.Text.Length() - 46)
            odometerLink.Visible = True
        End If
    End Sub

    Private Sub inquiryTabControl_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles inquiryTabControl.SelectedIndexChanged

    End Sub

    Private Sub odometerLink_LinkClicked(ByVal sender As Object, ByVal e As LinkLabelLinkClickedEventArgs) Handles odometerLink.LinkClicked

        ' Marking the link visited switches it to VisitedLinkColor before the resource target is
        ' opened through the shell.
        odometerLink.Links(odometerLink.Links.IndexOf(e.Link)).Visited = True
        System.Diagnostics.Process.Start(My.Resources.RunTimeStrings.ODOMETER_LINK)

    End Sub

End Class
