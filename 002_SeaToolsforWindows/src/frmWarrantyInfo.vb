' Shows the result of a drive test in a form with an information tab, a warranty checker tab and a
' log view. Callers must pass the serial, model and interface through SetTestInfo and the status
' through SetStatus before the form loads, because Load reads all of them. Load takes a pass
' branch or a failure branch, creates the link labels at run time, sizes the text boxes from their
' text length, and for the "upti" interface adds editable part and serial number boxes. The link
' handlers mark the clicked link visited and open its URL; the two warranty handlers first build a
' query from the serial and model numbers, and prefer values the user typed. Option Compare Text
' makes every "=" and "<>" string test here ignore case, so "UPTI" matches "upti".
Option Compare Text
Imports System.IO
Imports SeaToolsforWindows.PubDeclarations
Partial Public Class frmWarrantyInfo

    ''' <summary>
    ''' Interface string set by SetTestInfo; each branch in Load and the handlers only tests whether
    ''' it equals "upti".
    ''' </summary>
    Dim stxinterface As String
    Dim serialNumber As String
    Dim modelNumber As String
    ''' <summary>
    ''' Set from outside the form; the failure branch shows it on lblwvc and
    ''' warrantyLink_LinkClicked sends it as seldec.
    ''' </summary>
    Public warrantyValidationCode As String
    Dim testStatus As String
    ''' <summary>
    ''' Both boxes exist from construction, so the click handlers can read them even when Load never
    ''' places them on the form; an unplaced box keeps empty text, which VB treats as equal to
    ''' Nothing, so the stored values are then left unchanged.
    ''' </summary>
    Dim tbSerialNumber As New TextBox
    Dim tbPartNumber As New TextBox

    ' This class is the warranty validation info form class. This class has test serial number part number and the warrantyvalidationcode
    ' values that get set when the test has completed with a pass or fail code.
    ' Serial number and part number are set and the test results are as well

    'Puts the form in the center of the primary screen
    Private Sub frmWarrantyInfo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Centers the form in the primary screen's working area, the part not covered by the
        ' taskbar.
        Top = (System.Windows.Forms.Screen.PrimaryScreen.WorkingArea.Height / 2) - (Height / 2)
        Left = (System.Windows.Forms.Screen.PrimaryScreen.WorkingArea.Width / 2) - (Width / 2)


        ' Resets the drivesRun counter to zero each time this form loads.
        drivesRun = 0


        Dim fontFamilyName As String = "Arial"
        Dim fontSize As Integer = 9

        Dim newFont As New Font(fontFamilyName, fontSize, FontStyle.Regular)

        Me.Font = newFont
        ' Appends serial and model to the title; if SetTestInfo was never called they are Nothing
        ' and add nothing.
        Me.Text = Me.Text & "  " & serialNumber & "  " & modelNumber

        ' SetStatus must run first, since a Nothing status makes ToLower throw; any other status,
        ' such as "fail" or "", takes the failure branch.
        If testStatus.ToLower = "pass" Then
            Me.TabPage1.Text = My.Resources.RunTimeStrings.PASS_INFO
            lblwvc.Visible = False

            ' These are WithEvents fields, so assigning new labels here hooks them to the Handles
            ' clauses of the click handlers below.
            llwarrantyCheck = New LinkLabel
            llSurvey = New LinkLabel
            llDataRecovery = New LinkLabel

            llwarrantyCheck.Font = newFont
            llSurvey.Font = newFont
            llDataRecovery.Font = newFont

            llwarrantyCheck.Text = My.Resources.RunTimeStrings.WARRANTY_CHECK
            llwarrantyCheck.AutoSize = True

            llSurvey.Text = My.Resources.RunTimeStrings.SURVEY
            llSurvey.AutoSize = True
            llDataRecovery.AutoSize = True
            llDataRecovery.Text = My.Resources.RunTimeStrings.SRS_RECOVERY_PASS
            llDataRecovery.LinkColor = Color.FromArgb(107, 196, 239)
            llDataRecovery.VisitedLinkColor = Color.FromArgb(0, 98, 166)
            llwarrantyCheck.LinkColor = Color.FromArgb(107, 196, 239)
            llwarrantyCheck.VisitedLinkColor = Color.FromArgb(0, 98, 166)

            llSurvey.LinkColor = Color.FromArgb(107, 196, 239)
            llSurvey.VisitedLinkColor = Color.FromArgb(0, 98, 166)

            '// Give text to the labels on the passing page
            tbInfo.Text = My.Resources.RunTimeStrings.WARRANTY_PASS

            ' An equal "upti" interface selects the external-drive checker text; every other
            ' interface value gets the internal text.
            If stxinterface = "upti" Then
                tbWarranty.Text = My.Resources.RunTimeStrings.WARRANTY_PASS_CHECKER_EXTERNAL

            Else
                tbWarranty.Text = My.Resources.RunTimeStrings.WARRANTY_PASS_CHECKER_INTERNAL

            End If

            '// calculate how many lines of text that we need to fit in the textbox
            Dim sSize As Integer = tbInfo.Text.Length
            Dim wSize As Integer = tbWarranty.Text.Length


            ' how many strings will fit in the textbox
            Dim infoLineCount As Integer = CType(sSize / 92 + 2, Integer)
            Dim warrantyLineCount As Integer = CType(wSize / 92 + 3, Integer)


            ' size of a line
            Dim lineInfoSize As Integer
            Dim lineWVCSize As Integer


            ' One row is one font height, so 7 lines at a font height of 15 pixels gives a 105
            ' pixel box.
            lineInfoSize = newFont.Height
            lineWVCSize = newFont.Height


            tbInfo.Height = infoLineCount * lineInfoSize
            tbWarranty.Height = warrantyLineCount * lineWVCSize

            If DEVELOPER_WVC Then
                ' The link data is only the base URL; llwarrantyCheck_LinkClicked adds "?form=0"
                ' and the serial, model and locale when clicked.
                llwarrantyCheck.Links.Add(0, llwarrantyCheck.Text.Length(), "http://dev.vendor.example/customer/new_warranty_validation.jsp")
            Else
                llwarrantyCheck.Links.Add(0, llwarrantyCheck.Text.Length(), "http://support.vendor.example/customer/warranty_validation.jsp")
            End If


            llSurvey.Links.Add(0, llSurvey.Text.Length(), "http://www.vendor.example/support/ST4W_survey.html")

            tbSRS.Text = Environment.NewLine & Environment.NewLine & My.Resources.RunTimeStrings.SRS_DRIVE_PASS

            llDataRecovery.Links.Add(0, llDataRecovery.Text.Length(), My.Resources.RunTimeStrings.SRS_RECOVERY_PASS_LINK)

            'populate the information panel of the tab
            tlpInfo.Controls.Add(tbInfo, 0, 0)
            tlpInfo.Controls.Add(llSurvey, 0, 1)
            tlpInfo.Controls.Add(tbSRS, 0, 2)
            tlpInfo.Controls.Add(llDataRecovery, 0, 3)


            '// Give text to the labels on the warranty checker tab page
            tlpWarrantyChecker.Controls.Add(tbWarranty, 0, 0)
            tlpWarrantyChecker.Controls.Add(llwarrantyCheck, 0, 1)
            ' For "upti" two extra rows hold part and serial number entries; the serial box is
            ' prefilled, the part box starts empty so the model from SetTestInfo is used unless
            ' the user types one.
            If stxinterface = "upti" Then
                tlpWarrantyChecker.RowCount += 2
                Dim partNumberPanel As New Panel
                Dim serialNumberPanel As New Panel

                partNumberPanel.BorderStyle = BorderStyle.None
                partNumberPanel.Height = 25
                partNumberPanel.Dock = DockStyle.Top

                serialNumberPanel.BorderStyle = BorderStyle.None
                serialNumberPanel.Height = 25
                serialNumberPanel.Dock = DockStyle.Top

                Dim pnLabel As New Label
                pnLabel.Text = My.Resources.RunTimeStrings.PART_NUMBER
                ' Uses the panel's width as it is at this moment, before the table has laid the
                ' panel out.
                tbPartNumber.Left = (partNumberPanel.Width / 2)

                partNumberPanel.Controls.Add(pnLabel)
                partNumberPanel.Controls.Add(tbPartNumber)

                Dim snLabel As New Label
                snLabel.Text = My.Resources.RunTimeStrings.SERIAL_NUMBER

                tbSerialNumber.Left = (serialNumberPanel.Width / 2)
                tbSerialNumber.Text = serialNumber

                serialNumberPanel.Controls.Add(snLabel)
                serialNumberPanel.Controls.Add(tbSerialNumber)


                tlpWarrantyChecker.Controls.Add(partNumberPanel, 0, 2)
                tlpWarrantyChecker.Controls.Add(serialNumberPanel, 0, 3)
            End If

        Else    '// test failed
            ' Failure path shows lblwvc, which later gets the validation code appended.
            lblwvc.Visible = True
            llSeaToolsForDos = New LinkLabel
            llLink = New LinkLabel
            llwarrantyLink = New LinkLabel
            llDataRecovery = New LinkLabel

            llLink.Font = newFont
            llwarrantyLink.Font = newFont
            llSeaToolsForDos.Font = newFont
            llDataRecovery.Font = newFont

            llSeaToolsForDos.LinkColor = Color.FromArgb(107, 196, 239)
            llSeaToolsForDos.VisitedLinkColor = Color.FromArgb(0, 98, 166)

            llLink.LinkColor = Color.FromArgb(107, 196, 239)
            llLink.VisitedLinkColor = Color.FromArgb(0, 98, 166)

            llwarrantyLink.LinkColor = Color.FromArgb(107, 196, 239)
            llwarrantyLink.VisitedLinkColor = Color.FromArgb(0, 98, 166)

            llSeaToolsForDos.LinkColor = Color.FromArgb(107, 196, 239)
            llSeaToolsForDos.VisitedLinkColor = Color.FromArgb(0, 98, 166)

            llDataRecovery.LinkColor = Color.FromArgb(107, 196, 239)
            llDataRecovery.VisitedLinkColor = Color.FromArgb(0, 98, 166)

            llDataRecovery.AutoSize = True
            llDataRecovery.Text = My.Resources.RunTimeStrings.SRS_RECOVERY_FAIL

            llSeaToolsForDos.Text = "Download SeaTools Bootable"
            llSeaToolsForDos.Links.Add(0, llSeaToolsForDos.Text.Length(), "https://www.vendor.example/support/downloads/tools/")

            tbInfo.ForeColor = Color.White

            llLink.AutoSize = True
            llLink.ForeColor = Color.Black
            llwarrantyLink.Text = "Warranty Checker"
            llwarrantyLink.ForeColor = Color.Black
            llwarrantyLink.AutoSize = True

            llSeaToolsForDos.AutoSize = True

            llLink.ForeColor = Color.Black

            '// Test failed; give the instructions on what to do and how it will effect the failed Warranty
            If stxinterface = "upti" Then

                tbInfo.Text = My.Resources.RunTimeStrings.WARRANTY_FAIL_USB_TOP
                tbWarranty.Text = My.Resources.RunTimeStrings.WARRANTY_FAIL_USB_BOTTOM

                ' On "upti" a missing validation code is shown as " 0" rather than left blank.
                If warrantyValidationCode IsNot Nothing Then
                    AppendToWarrantylbl(" " & warrantyValidationCode)
                Else
                    AppendToWarrantylbl(" 0")
                End If


                llLink.Text = "Using other tools to repair problem sectors on external drives."
                llLink.Links.Add(0, llLink.Text.Length(), My.Resources.RunTimeStrings.REPAIR_TOOL_WEB_LINK)

            Else

                '// the test failed, this is showing the instructions on how you can take it in for warranty
                tbInfo.Text = My.Resources.RunTimeStrings.BACKUP_SUGGESTION & Environment.NewLine & Environment.NewLine & _
                                My.Resources.RunTimeStrings.WARRANTY_FAIL_SCSI_ATA_TOP
                ' This path calls warrantyValidationCode.ToString with no Nothing check, so the
                ' code must be set before Load for non-"upti" interfaces or Load throws.
                tbWarranty.Text = My.Resources.RunTimeStrings.WARRANTY_FAIL_SCSI_ATA_BOTTOM

                '// Pass the warranty keyword to the warranty site.
                AppendToWarrantylbl(" " & warrantyValidationCode.ToString)

                llLink.Text = "Using SeaTools for DOS to repair problem sectors"

                llLink.Links.Add(0, llLink.Text.Length(), My.Resources.RunTimeStrings.SEATOOLS_ENHANCED_WEB_LINK)


            End If

            ' calculate how many lines of text that we need to fit in the textbox
            Dim sSize As Integer = tbInfo.Text.Length
            Dim wSize As Integer = tbWarranty.Text.Length

            ' Same line estimate as the pass branch: characters divided by 92, plus 2 or 3 rows,
            ' times the font height.
            Dim infoLineCount As Integer = CType(sSize / 92 + 2, Integer)
            Dim warrantyLineCount As Integer = CType(wSize / 92 + 3, Integer)

            '// size of a line
            Dim lineInfoSize As Integer
            Dim lineWarrantySize As Integer

            lineInfoSize = newFont.Height
            lineWarrantySize = newFont.Height

            tbInfo.Font = newFont
            tbWarranty.Font = newFont


            tbInfo.Height = infoLineCount * lineInfoSize
            tbWarranty.Height = warrantyLineCount * lineWarrantySize

            ' The base URL gets "?form=1" here; warrantyLink_LinkClicked looks for "form=" in this
            ' data to cut the URL and append the drive parameters.
            Dim sURL As String
            If DEVELOPER_WVC Then
                sURL = "http://dev.vendor.example/customer/new_warranty_validation.jsp"
            Else
                sURL = "http://support.vendor.example/customer/warranty_validation.jsp"
            End If
            sURL = sURL & "?form=1"
            llwarrantyLink.Links.Add(0, llwarrantyLink.Text.Length(), sURL)

            ' Only non-"upti" drives get the bootable download link, in row 2; for "upti" that row
            ' stays empty.
            If stxinterface <> "upti" Then
                tlpInfo.Controls.Add(llSeaToolsForDos, 0, 2)
            End If

            tbSRS.Text = Environment.NewLine & My.Resources.RunTimeStrings.SRS_DRIVE_FAIL


            llDataRecovery.Links.Add(0, llDataRecovery.Text.Length(), My.Resources.RunTimeStrings.SRS_RECOVERY_FAIL_LINK)


            'populate the information panel of the tab
            tlpInfo.Controls.Add(tbInfo, 0, 0)
            ' Failure layout uses rows 0, 2, 3 and 4, leaving row 1 unused by these calls.
            tlpInfo.Controls.Add(tbSRS, 0, 3)
            tlpInfo.Controls.Add(llDataRecovery, 0, 4)

            '// Give text to the labels on the warranty checker tab page
            tlpWarrantyChecker.Controls.Add(tbWarranty, 0, 0)
            tlpWarrantyChecker.Controls.Add(llwarrantyLink, 0, 1)

            ' Same part and serial entry rows as the pass branch, added below the warranty link.
            If stxinterface = "upti" Then
                tlpWarrantyChecker.RowCount += 2
                Dim partNumberPanel As New Panel
                Dim serialNumberPanel As New Panel

                partNumberPanel.BorderStyle = BorderStyle.None
                partNumberPanel.Height = 25
                partNumberPanel.Dock = DockStyle.Top

                serialNumberPanel.BorderStyle = BorderStyle.None
                serialNumberPanel.Height = 25
                serialNumberPanel.Dock = DockStyle.Top

                Dim pnLabel As New Label
                pnLabel.Text = My.Resources.RunTimeStrings.PART_NUMBER
                tbPartNumber.Left = (partNumberPanel.Width / 2)

                partNumberPanel.Controls.Add(pnLabel)
                partNumberPanel.Controls.Add(tbPartNumber)

                Dim snLabel As New Label
                snLabel.Text = My.Resources.RunTimeStrings.SERIAL_NUMBER

                tbSerialNumber.Left = (serialNumberPanel.Width / 2)
                tbSerialNumber.Text = serialNumber

                serialNumberPanel.Controls.Add(snLabel)
                serialNumberPanel.Controls.Add(tbSerialNumber)

                tlpWarrantyChecker.Controls.Add(partNumberPanel, 0, 2)
                tlpWarrantyChecker.Controls.Add(serialNumberPanel, 0, 3)
            End If
        End If

        '// Give the serial log file to the textbox.
        ' This is a relative name, so the file is looked for in the process's current directory. A
        ' missing file makes OpenText throw.
        Dim logFile = serialNumber + ".log"
        ' The log name comes from the serial number, so a Nothing serial gives ".log"; the whole
        ' file is copied into tbViewLog.
        Dim streamReader As StreamReader = File.OpenText(logFile)
        Dim logLine As String


        ' Peek returns -1 only at end of stream, so each remaining line is read and re-ended with
        ' CrLf.
        While streamReader.Peek <> -1
            logLine = streamReader.ReadLine()
            Me.tbViewLog.AppendText(logLine & ControlChars.CrLf)
        End While
        streamReader.Close()
    End Sub

    Private Sub AppendToWarrantylbl(ByVal text As String)
        ' Appends to whatever text lblwvc already has, so its existing text stays in front of the
        ' code.
        Me.lblwvc.Text = lblwvc.Text + text
    End Sub

    Private Sub frmWarrantyInfo_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Enter

    End Sub

    '// Link for the repair tool site
    Friend WithEvents llLink As LinkLabel
    Private Sub llLink_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llLink.LinkClicked

        ' Finds the clicked link in the label's collection to flag it visited, which switches it
        ' to VisitedLinkColor.
        Me.llLink.Links(Me.llLink.Links.IndexOf(e.Link)).Visited = True

        Dim target As String = CType(e.Link.LinkData, String)

        ' String "<>" Nothing is false for both Nothing and an empty string, so neither is passed
        ' to Process.Start.
        If target <> Nothing Then

            System.Diagnostics.Process.Start(target)

        End If
    End Sub

    '// Link for the website warranty page
    Friend WithEvents llwarrantyLink As LinkLabel
    Private Sub warrantyLink_LinkClicked(ByVal sender As System.Object, _
           ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) _
           Handles llwarrantyLink.LinkClicked

        Me.llwarrantyLink.Links(Me.llwarrantyLink.Links.IndexOf(e.Link)).Visited = True

        Dim target As String = CType(e.Link.LinkData, String)

        ' "And" evaluates both sides; a typed serial replaces the stored one only when non-empty
        ' and different.
        If tbSerialNumber.Text <> Nothing And tbSerialNumber.Text <> serialNumber Then
            serialNumber = tbSerialNumber.Text
        End If

        If tbPartNumber.Text <> Nothing And tbPartNumber.Text <> modelNumber Then
            modelNumber = tbPartNumber.Text
            ' Only a typed part number is trimmed of trailing spaces; the model from SetTestInfo
            ' is used as given.
            modelNumber = modelNumber.TrimEnd(" "c)
        End If

        Dim i As Integer
        ' Keeps the text before the first hyphen, so "ABC123-XYZ" becomes "ABC123"; a Nothing
        ' model throws here.
        i = modelNumber.IndexOf("-"c)
        If i <> -1 Then
            modelNumber = modelNumber.Remove(i)
        End If

        ' InStr is 1-based; for "x?form=1" it returns 3, i becomes 9, and Substring(0, 8) keeps
        ' the whole string, so the URL is kept through one character after "form=" and anything
        ' later is dropped.
        i = InStr(target, "form=", CompareMethod.Text)
        If i > 0 Then
            i = i + 6
        End If

        If i > 0 Then
            target = target.Substring(0, i - 1)
            ' Serial and model are sent upper-cased; seldec is added only when a non-empty
            ' validation code exists.
            target = target & "&serialdata=" & serialNumber.ToUpper() & "&modeldata=" & modelNumber.ToUpper
            If warrantyValidationCode <> Nothing Then
                target = target & "&seldec=" & warrantyValidationCode
            End If
        End If
        ' The locale name of ci is appended whether or not "form=" was found.
        target = target & "&LOCALE=" & ci.Name

        ' A serial containing eight dashes discards every parameter built above and opens the bare
        ' warranty page.
        If serialNumber.Contains("--------") = True Then ' Doesn't have WVC capability
            If DEVELOPER_WVC Then
                target = "http://dev.vendor.example/customer/new_warranty_validation.jsp"
            Else
                target = "http://support.vendor.example/customer/warranty_validation.jsp"
            End If
        End If

        If target <> Nothing Then

            System.Diagnostics.Process.Start(target)

        End If

    End Sub
    '// Link for downloading the SeaTools for DOS bootable tool
    Friend WithEvents llSeaToolsForDos As LinkLabel
    Private Sub llSeaToolsForDos_LinkClicked(ByVal sender As System.Object, _
            ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) _
            Handles llSeaToolsForDos.LinkClicked

        Me.llSeaToolsForDos.Links(Me.llSeaToolsForDos.Links.IndexOf(e.Link)).Visited = True


        Dim target As String = CType(e.Link.LinkData, String)

        If target <> Nothing Then

            System.Diagnostics.Process.Start(target)

        End If
    End Sub

    '// add to the end of warranty checker link
    '// Information to be added to link:
    '// serialdata=<serialNumber> - drive serial number
    '// modeldata=<modelNumber> - drive model number
    Friend WithEvents llwarrantyCheck As LinkLabel
    Private Sub llwarrantyCheck_LinkClicked(ByVal sender As System.Object, _
        ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) _
         Handles llwarrantyCheck.LinkClicked

        Me.llwarrantyCheck.Links(Me.llwarrantyCheck.Links.IndexOf(e.Link)).Visited = True

        If tbSerialNumber.Text <> Nothing And tbSerialNumber.Text <> serialNumber Then
            serialNumber = tbSerialNumber.Text
        End If

        If tbPartNumber.Text <> Nothing And tbPartNumber.Text <> modelNumber Then
            modelNumber = tbPartNumber.Text

        End If

        ' Unlike the failure handler, the model here is neither trimmed nor cut at a hyphen, and
        ' form=0 is used instead of form=1.
        Dim target As String = CType(e.Link.LinkData, String) + "?form=0" + "&serialdata=" & serialNumber.ToUpper() & "&modeldata=" & modelNumber.ToUpper & "&LOCALE=" & ci.Name

        If target <> Nothing Then

            System.Diagnostics.Process.Start(target)

        End If
    End Sub

    '// Link for recovery Service
    Friend WithEvents llDataRecovery As LinkLabel
    Private Sub llDataRecovery_LinkClicked(ByVal sender As System.Object, _
            ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) _
            Handles llDataRecovery.LinkClicked

        Me.llDataRecovery.Links(Me.llDataRecovery.Links.IndexOf(e.Link)).Visited = True

        ' The link data is the resource URL added in Load, which differs between the pass and
        ' failure branches.
        Dim target As String = CType(e.Link.LinkData, String)

        If target <> Nothing Then

            System.Diagnostics.Process.Start(target)

        End If
    End Sub

    '// Link for survey
    Friend WithEvents llSurvey As LinkLabel
    Private Sub llSurvey_LinkClicked(ByVal sender As System.Object, _
                ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) _
                Handles llSurvey.LinkClicked

        Me.llSurvey.Links(Me.llSurvey.Links.IndexOf(e.Link)).Visited = True

        ' Opens the fixed survey URL added in the pass branch.
        Dim target As String = CType(e.Link.LinkData, String)

        If target <> Nothing Then

            System.Diagnostics.Process.Start(target)

        End If

    End Sub

    ''' <summary>
    ''' Must be called before the form is shown, because Load reads all three values.
    ''' </summary>
    Public Sub SetTestInfo(ByVal serial As String, ByVal model As String, ByVal interfaceCALDEVIA As String)
        stxinterface = interfaceCALDEVIA
        serialNumber = serial
        modelNumber = model
    End Sub

    ''' <summary>
    ''' Load compares this, ignoring case, with "pass"; anything else shows the failure layout.
    ''' </summary>
    Public Sub SetStatus(ByVal status As String)
        testStatus = status
    End Sub

    Private Sub tlpInfo_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles tlpInfo.Paint

    End Sub
End Class
