Option Compare Text

' Routines of the main form for the start: discovery, drive selection and localization.
Partial Public Class frmCALDEVIAMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Asks the engine for the drives of each interface not switched off on the command line, fills
    ''' myDevices(1..deviceCount) from its DEVICE lines and shows them. A rescan starts again at 1.
    ''' </summary>
    Private Sub DeviceDiscovery()
        ' The literals themselves are kept, since other code compares CALDEVIAInterface with Is.
        Dim interfaces() As String = {"apti", "spti", "upti"}
        Dim switchedOff() As Boolean = {NO_ATA, NO_SCSI, NO_USB}
        Dim scanText() As String = {My.Resources.RunTimeStrings.SCAN_ATA, My.Resources.RunTimeStrings.SCAN_SCSI, My.Resources.RunTimeStrings.SCAN_USB}
        Dim modelCheck As New ModelNumberValidation
        Dim link As Integer
        Dim line As String

        Call TestForNvidiaDrivers()
        deviceCount = 0
        For i As Integer = 0 To 2
            If switchedOff(i) Then Continue For
            frmRescan.Label1.Text = scanText(i)
            frmRescan.Refresh()

            link = CInt(myLinks.GetAvailableLink)
            Call Link_Write(link, "use " & interfaces(i) & ";")
            Call Link_Write_With_Execute(link, "ListDevices();")
            ' "END" also comes back when the engine has ended, so a dead engine ends the wait too.
            Do
                line = Get_Next_Line(link, "", "END")
                If line = "" Then
                    My.Application.DoEvents()
                    Threading.Thread.Sleep(10)
                ElseIf line.StartsWith("DEVICE|") Then
                    deviceCount += 1
                    myDevices(deviceCount) = New deviceStruct
                    Call ApplyEngineFields(line, myDevices(deviceCount))
                    Call EmptyNothingStrings(myDevices(deviceCount))
                    myDevices(deviceCount).CALDEVIAInterface = interfaces(i)
                    modelCheck.modelNumber = myDevices(deviceCount).Model
                    myDevices(deviceCount).IsDalvetia = modelCheck.IsDalvetiaModelNum()
                    myDevices(deviceCount).LinkNumber = -1
                    myDevices(deviceCount).Idle = True
                End If
            Loop Until line = "END"

            Call Link_Write_With_Execute(link, "quit(0);")
            myLinks.FreeLink(link)
        Next

        Call DisplayDeviceHeader()
        Call DisplayDevices()
        ' LocalizeTool turns Rescan off for the scan at the start; the scan is over.
        tsBtnRescan.Enabled = True
    End Sub

    ''' <summary>
    ''' Loads the scripts on the device's link for its interface and selects the drive; the job's
    ''' first execute runs these lines.
    ''' </summary>
    Private Sub SelectInterfaceAndLoadScript(ByRef device As deviceStruct)
        Call LoadScriptFileToCaldeviaCon(device.LinkNumber, device.CALDEVIAInterface)
        Call Link_Write(device.LinkNumber, "d=" & device.Device.ToString & ";")
        Call Link_Write(device.LinkNumber, "ident();")
    End Sub

    ''' <summary>
    ''' Localizes to the culture named on the command line when the tool knows it, else to the
    ''' current one, and scans for drives.
    ''' </summary>
    Private Sub OverrideLocalization(ByVal arg As String)
        Dim culture As String = System.Globalization.CultureInfo.CurrentCulture.Name
        For Each known As String In New String() {"de-DE", "en-US", "fr-FR", "it-IT", "es-ES", "pt-BR", "zh-CN", "zh-TW", "ja-JP", "ko-KR", "vi-VN", "th-TH", "ru-RU"}
            If InStr(arg, known) > 0 Then culture = known
        Next
        Call LocalizeTool(culture, True)
    End Sub

    ''' <summary>
    ''' Shows the FDE utilities menu only when a discovered drive supports FDE.
    ''' </summary>
    Private Sub FDEDriveDetected()
        tsmfdeutilities.Visible = GetFDEBiosDrivesSN().Count > 0
    End Sub

End Class
