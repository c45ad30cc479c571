''' <summary>
''' A dialog that shows a driver-information message when it loads and closes with an OK result. For
''' each tab, it writes identify or inquiry data to a log named after the tab's text, for every
''' device whose serial contains that text.
''' </summary>
Public Class frmMyDisplay

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
          Handles btnClose.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub btnSavetoFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
              Handles btnSavetoFile.Click
        Dim i, tabCount As Integer
        Dim tabSerial As String

        tabCount = inquiryTabControl.TabPages.Count

        For i = 0 To tabCount - 1

            tabSerial = inquiryTabControl.TabPages(i).Text
            ' The shared device list is walked from index 1 to deviceCount, so it is treated as
            ' 1-based.
            For k As Integer = 1 To deviceCount
                ' upti devices match on either the USB unit serial or the device serial; apti and
                ' spti devices match only on Serial, and spti writes inquiry data instead of
                ' identify data.
                If myDevices(k).CALDEVIAInterface Is "upti" Then
                    If (myDevices(k).USBdeviceInfo.UnitSerial.Contains(tabSerial)) _
                        Or (myDevices(k).Serial.Contains(tabSerial)) Then
                        ' Tab text "AB" matches serials "AB1" and "XAB", so both devices write to
                        ' AB.log.
                        WriteIdentifyToLog(tabSerial + ".log", myDevices(k))
                    End If
                ElseIf myDevices(k).CALDEVIAInterface Is "apti" And myDevices(k).Serial.Contains(tabSerial) Then
                    WriteIdentifyToLog(tabSerial + ".log", myDevices(k))
                ElseIf myDevices(k).CALDEVIAInterface Is "spti" And myDevices(k).Serial.Contains(tabSerial) Then
                    WriteInquiryToLog(tabSerial + ".log", myDevices(k))
                End If
            Next
        Next
        ' Hiding the button stops a second save from the same dialog.
        btnSavetoFile.Visible = False

    End Sub

    Private Sub frmMyDisplay_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        RichTextBox1.Text = My.Resources.RunTimeStrings.DRV_INFO_USER_MSG
    End Sub
End Class
