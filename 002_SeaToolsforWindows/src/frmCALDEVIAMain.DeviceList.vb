Option Compare Text

Partial Public Class frmCALDEVIAMain

    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Displays the header for the list of devices in the default tab with the 
    ''' list of devices found
    ''' </summary>
    ''' <remarks>Adds label objects to a tablelayoutpanel and 
    ''' sets the properties of those label objects.</remarks>
    Private Sub DisplayDeviceHeader()

        ' Clears the tableLayoutPanel so that the table header is the first object in the panel
        Me.tlpDevices.Controls.Clear()
        ' The header labels below are placed at row index RowCount, which is 1 after this reset.
        Me.tlpDevices.RowCount = 1

        ' Adds the labels for the table's header
        Dim serialNumberHeader As New Label
        Dim modelNumberHeader As New Label
        Dim firmwareHeader As New Label
        Dim driveStatusHeader As New Label
        Dim testStatusHeader As New Label
        Dim partitionInfoHeader As New Label

        With serialNumberHeader
            .Text = My.Resources.RunTimeStrings.SERIAL_NUMBER
            .Parent = Me.tlpDevices
            .TextAlign = ContentAlignment.MiddleLeft
            .ForeColor = Drawing.Color.White
            .Font = New System.Drawing.Font(.Font, .Font.Style)
            ' A height of Nothing is 0, which means no height limit. Only the width is capped at
            ' 170, and AutoSize grows the label to fit.
            .MaximumSize = New System.Drawing.Size(170, Nothing)
            .AutoSize = True


            Me.tlpDevices.SetColumn(serialNumberHeader, 0)
            Me.tlpDevices.SetRow(serialNumberHeader, Me.tlpDevices.RowCount)

        End With


        With modelNumberHeader
            .Text = My.Resources.RunTimeStrings.MODEL_NUMBER
            .Parent = Me.tlpDevices
            .TextAlign = ContentAlignment.MiddleLeft
            .ForeColor = Drawing.Color.White
            .Font = New System.Drawing.Font(.Font, .Font.Style)
            .MaximumSize = New System.Drawing.Size(275, Nothing)
            .AutoSize = True


            ' Column 1 is left empty in the header row. The headers use columns 0, 2, 3, 4 and 5.
            Me.tlpDevices.SetColumn(modelNumberHeader, 2)
            Me.tlpDevices.SetRow(modelNumberHeader, Me.tlpDevices.RowCount)

        End With

        With firmwareHeader
            .Text = My.Resources.RunTimeStrings.FIRMWARE_REVISION
            .Parent = Me.tlpDevices
            .TextAlign = ContentAlignment.MiddleLeft
            .ForeColor = Drawing.Color.White
            .MaximumSize = New System.Drawing.Size(170, Nothing)
            .AutoSize = True
            .Font = New System.Drawing.Font(.Font, .Font.Style)

            Me.tlpDevices.SetColumn(firmwareHeader, 3)
            Me.tlpDevices.SetRow(firmwareHeader, Me.tlpDevices.RowCount)

        End With

        With driveStatusHeader
            .Text = My.Resources.RunTimeStrings.DRIVE_STATUS
            .Parent = Me.tlpDevices
            .TextAlign = ContentAlignment.MiddleLeft
            .ForeColor = Drawing.Color.White
            .MaximumSize = New System.Drawing.Size(275, Nothing)
            .AutoSize = True
            .Font = New System.Drawing.Font(.Font, .Font.Style)

            Me.tlpDevices.SetColumn(driveStatusHeader, 4)
            Me.tlpDevices.SetRow(driveStatusHeader, Me.tlpDevices.RowCount)

        End With

        With testStatusHeader
            .Text = My.Resources.RunTimeStrings.TEST_STATUS
            .Parent = Me.tlpDevices
            .TextAlign = ContentAlignment.MiddleLeft
            .ForeColor = Drawing.Color.White
            .MaximumSize = New System.Drawing.Size(160, Nothing)
            .AutoSize = True
            .Font = New System.Drawing.Font(.Font, .Font.Style)

            Me.tlpDevices.SetColumn(testStatusHeader, 5)
            Me.tlpDevices.SetRow(testStatusHeader, Me.tlpDevices.RowCount)

        End With

    End Sub

    Public Sub DisplayDevices()

        Dim deviceIndex As Integer
        Dim aptiLabelAdded As Boolean = False
        Dim spiLabelAdded As Boolean = False
        Dim upiLabelAdded As Boolean = False

        Dim aptiLabel As New Label
        Dim spiLabel As New Label
        Dim upiLabel As New Label

        ' myDevices is read from index 1 through deviceCount. When deviceCount is zero, only the
        ' header stays in the panel.
        For deviceIndex = 1 To deviceCount
            My.Application.DoEvents()
            ' Checks for aptiLabel, so it's added before ATA devices                
            If aptiLabelAdded = False And _
                        myDevices(deviceIndex).CALDEVIAInterface = "apti" Then

                ' adds empty row for the APTI label
                tlpDevices.RowCount += 1

                With aptiLabel

                    ' The label is created once per call, so each group heading appears only
                    ' before the first matching device. Devices of one interface are expected to
                    ' sit next to each other in myDevices.
                    .Text = "SATA—PATA"
                    .Parent = Me.tlpDevices
                    .TextAlign = ContentAlignment.MiddleLeft
                    .ForeColor = Drawing.Color.FromArgb(229, 62, 47)
                    .Font = New System.Drawing.Font(.Font, .Font.Style Or System.Drawing.FontStyle.Bold)
                    .AutoSize = True

                    Me.tlpDevices.SetColumn(aptiLabel, 0)
                    Me.tlpDevices.SetRow(aptiLabel, Me.tlpDevices.RowCount)


                End With
                aptiLabelAdded = True

            End If

            ' Checks for spiLabel, so it's added before SCSI devices     
            If spiLabelAdded = False And _
                        myDevices(deviceIndex).CALDEVIAInterface = "spti" Then

                ' adds empty row for the SPI label
                tlpDevices.RowCount += 1

                With spiLabel

                    .Text = "SAS-SCSI-FC"
                    .Parent = Me.tlpDevices
                    .TextAlign = ContentAlignment.MiddleLeft
                    .ForeColor = Drawing.Color.FromArgb(229, 62, 47)
                    .Font = New System.Drawing.Font(.Font, .Font.Style Or System.Drawing.FontStyle.Bold)
                    .AutoSize = True

                    Me.tlpDevices.SetColumn(spiLabel, 0)
                    Me.tlpDevices.SetRow(spiLabel, Me.tlpDevices.RowCount)


                End With
                spiLabelAdded = True

            End If

            ' Checks for USB devices, so it add the usb label, before the usb devices
            If upiLabelAdded = False And _
                        myDevices(deviceIndex).CALDEVIAInterface = "upti" Then

                ' adds empty row for the USB label
                tlpDevices.RowCount += 1

                With upiLabel

                    .Text = "USB—1394"
                    .Parent = Me.tlpDevices
                    .TextAlign = ContentAlignment.MiddleLeft
                    .ForeColor = Drawing.Color.FromArgb(229, 62, 47)
                    .Font = New System.Drawing.Font(.Font, .Font.Style Or System.Drawing.FontStyle.Bold)
                    .AutoSize = True

                    Me.tlpDevices.SetColumn(upiLabel, 0)
                    Me.tlpDevices.SetRow(upiLabel, Me.tlpDevices.RowCount)


                End With
                upiLabelAdded = True

            End If

            ' If the device is a SCSI Raid device then skip it. There will be no entry.
            If IsSCSIRaidDevice(myDevices(deviceIndex)) Then
                Continue For
            End If

            createRow(True, myDevices(deviceIndex))

        Next deviceIndex

        ' Repositions the panel to override a behavior during finalize layout
        Me.tlpDevices.Show()

    End Sub

    Private Sub CloseCaldeviaConLink(ByVal deviceIndex As Integer)

        ' A LinkNumber of -1 marks a device with no open link. Resetting it after freeing makes a
        ' repeated call do nothing.
        If myDevices(deviceIndex).LinkNumber >= 0 Then
            ' The quit command is sent before the link is freed, while the link number is still
            ' valid.
            CaldeviaLinkCommunication.Link_Write_With_Execute(myDevices(deviceIndex).LinkNumber, "quit(0);")
            myLinks.FreeLink(myDevices(deviceIndex).LinkNumber)
            myDevices(deviceIndex).LinkNumber = -1
        End If
    End Sub

    Private Function IsSCSIRaidDevice(ByVal device As deviceStruct) As Boolean


        'SPTI? is it a SCSI device or Raid?
        If device.CALDEVIAInterface IsNot "spti" Then
            Return False
        End If

        'SPTI and there is an LSI or Adaptec in the model string?
        'do not add this drive to the list.
        If (device.CALDEVIAInterface Is "spti") AndAlso (device.Model.ToLower.Contains("adaptec") = True Or _
                                                    device.Model.ToLower.Contains("lsi") = True) Then
            Return True
        End If

        Return False

    End Function

#Region "State Timer"

    Private Sub EnableTimer()

        Me.Timer.Enabled = True

    End Sub

#End Region

#Region "Device Discovery"


    Private Sub Process_Device_Discovery()


        ' The abort button is enabled before discovery starts, so it is already available while
        ' discovery runs.
        tsBtnAbortTests.Enabled = True


        Try

            DeviceDiscovery()

        Catch ex As System.IO.FileLoadException
            MsgBox(ex.Message & ex.FileName, MsgBoxStyle.Critical, "Fatal Error: Device Discovery")
            End

        Catch ex As System.BadImageFormatException
            MsgBox("Bad Image Format Exception " & ex.FileName.ToString & ex.GetType.ToString, MsgBoxStyle.Critical, _
                    "Fatal Error: Device Discovery")
            End
        Catch ex As Exception
            MsgBox(ex.Message & " " & ex.TargetSite.ToString & " ", MsgBoxStyle.Critical, _
                    "Fatal Error: Device Discovery")
            End
        End Try

    End Sub

#End Region

End Class
