' Displays boot-drive details when the form loads. The form stays hidden while it works: one call
' to GetBootDriveInfo fills a DriveProperties record, and that record supplies the byte and GiB
' labels and the text fields. A separate call supplies the serial number. The drive is then read
' again to fill a two-slice pie chart, and the form is centred and shown. Option Compare Text
' makes string comparisons in this file case-insensitive.
Option Compare Text

Public Class frmBootDriveProperties

    Dim MyColours(5) As Integer
    Dim MyVals(5) As Double
    ''' <summary>
    ''' Created in the Load handler and drawn into pbPieChart there.
    ''' </summary>
    Dim pieChart As PieChart

#Region "draw"

    Private Sub frmBootDriveProperties_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        ' Kept hidden until the labels, chart and position are set, then revealed by Me.Show at
        ' the end of Load.
        Me.Hide()
        Dim driveProperties As PubDeclarations.DriveProperties = New PubDeclarations.DriveProperties

        GetBootDriveInfo(driveProperties)

        Dim capacityInGB As String
        Dim freeSpaceGB As String
        Dim usedSpaceGB As String
        Dim bytesText As String

        Text = "SeaTools For Windows  -  Boot Drive Properties"

        ' The # placeholders group thousands with commas, and a value of zero formats as an empty
        ' string, leaving just " bytes".
        bytesText = String.Format("{0:#,###,###,###,###}", driveProperties.freeSpace)
        bytesText = bytesText & " bytes"
        lblFreeSpaceBytes.Text = String.Format("{0:25}", bytesText)


        bytesText = String.Format("{0:#,###,###,###,###}", driveProperties.capacity - driveProperties.freeSpace)
        bytesText = bytesText & " bytes"
        lblUsedSpaceBytes.Text = String.Format("{0:25}", bytesText)

        ' Dividing by 2^30 gives GiB, and F1 rounds to one decimal: 500,107,862,016 bytes gives
        ' 465.76, shown as "465.8 GiB".
        freeSpaceGB = String.Format("{0:F1} GiB", driveProperties.freeSpace / 1073741824)
        usedSpaceGB = String.Format("{0:F1} GiB", (driveProperties.capacity - driveProperties.freeSpace) / 1073741824)
        capacityInGB = String.Format("{0:F1} GiB", driveProperties.capacity / 1073741824)

        lblFreeSpaceGB.Text = String.Format("{0:10}", freeSpaceGB)
        lblUsedSpaceGB.Text = String.Format("{0:10}", usedSpaceGB)
        lblCapacityGB.Text = String.Format("{0:10}", capacityInGB)

        ' VB string equality treats Nothing as empty, so both a null and an empty volume name take
        ' the blank branch.
        If driveProperties.volumeName = vbNullString Then
            lblVolumeNameValue.Text = ""
        Else
            lblVolumeNameValue.Text = driveProperties.volumeName
        End If

        If driveProperties.fileSystem = vbNullString Then
            lblFileSystemValue.Text = "Unknown"
        Else
            lblFileSystemValue.Text = driveProperties.fileSystem
        End If

        If driveProperties.driveLetter = vbNullString Then
            lblDriveLetterValue.Text = "Unknown"
        Else
            lblDriveLetterValue.Text = driveProperties.driveLetter
        End If

        If driveProperties.type = vbNullString Then
            lblTypeValue.Text = "Unknown"
        Else
            lblTypeValue.Text = driveProperties.type
        End If

        bytesText = String.Format("{0:#,###,###,###,###}", driveProperties.capacity)
        bytesText = bytesText & " bytes"
        lblCapacityValue.Text = String.Format("{0:25}", bytesText)

        lblSNValue.Text = GetBootDriveSerialNumber()


        pieChart = New PieChart

        ' Reading the drive again means the chart slices come from this second read, not from the
        ' values already shown in the labels.
        GetBootDriveInfo(driveProperties)
        pieChart.AddValue("Used Space", driveProperties.capacity - driveProperties.freeSpace)
        pieChart.AddValue("Free Space", driveProperties.freeSpace)

        pieChart.DrawChart(pbPieChart)

        With Me
            ' Centres on the primary screen's working area: a height of 1040 and a form of 400
            ' give Top = 320.
            .Top = (Screen.PrimaryScreen.WorkingArea.Height / 2) - (Me.Height / 2)
            .Left = (Screen.PrimaryScreen.WorkingArea.Width / 2) - (Me.Width / 2)
        End With

        Me.Show()

    End Sub

#End Region

    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub lblFreeSpaceGB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblFreeSpaceGB.Click

    End Sub

    Private Sub lblFreeSpaceBytes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblFreeSpaceBytes.Click

    End Sub


End Class
