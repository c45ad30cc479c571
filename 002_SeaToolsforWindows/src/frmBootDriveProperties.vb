Option Compare Text

Public Class frmBootDriveProperties

    Dim MyColours(5) As Integer
    Dim MyVals(5) As Double
    Dim pieChart As PieChart

#Region "draw"

    Private Sub frmBootDriveProperties_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        ' Kept hidden while labels and chart are filled, then centred and shown at the end.
        Me.Hide()
        ' declare structure
        Dim structDriveProperties2 As PubDeclarations.DriveProperties = New PubDeclarations.DriveProperties

        GetBootDriveInfo(structDriveProperties2)

        Dim capacityInGB As String
        Dim freeSpaceGB As String
        Dim usedSpaceGB As String
        Dim capacityBytes As String

        Text = "SeaTools For Windows  -  Boot Drive Properties"

        ' Zero formats as an empty number, leaving just " bytes"; 1234567 shows as 1,234,567.
        capacityBytes = String.Format("{0:#,###,###,###,###}", structDriveProperties2.freeSpace)
        capacityBytes = capacityBytes & " bytes"
        ' The argument is already a String, so the 25 format is ignored and the text is shown as
        ' is.
        lblFreeSpaceBytes.Text = String.Format("{0:25}", capacityBytes)


        capacityBytes = String.Format("{0:#,###,###,###,###}", structDriveProperties2.capacity - structDriveProperties2.freeSpace)
        capacityBytes = capacityBytes & " bytes"
        lblUsedSpaceBytes.Text = String.Format("{0:25}", capacityBytes)

        ' 1073741824 is 2^30, so 500107862016 bytes shows as 465.8 GiB.
        freeSpaceGB = String.Format("{0:F1} GiB", structDriveProperties2.freeSpace / 1073741824)
        usedSpaceGB = String.Format("{0:F1} GiB", (structDriveProperties2.capacity - structDriveProperties2.freeSpace) / 1073741824)
        capacityInGB = String.Format("{0:F1} GiB", structDriveProperties2.capacity / 1073741824)

        lblFreeSpaceGB.Text = String.Format("{0:10}", freeSpaceGB)
        lblUsedSpaceGB.Text = String.Format("{0:10}", usedSpaceGB)
        lblCapacityGB.Text = String.Format("{0:10}", capacityInGB)

        ' With =, a Nothing value compares equal to an empty string, so both leave the name blank;
        ' the other fields show Unknown instead.
        If structDriveProperties2.volumeName = vbNullString Then
            lblVolumeNameValue.Text = ""
        Else
            lblVolumeNameValue.Text = structDriveProperties2.volumeName
        End If

        If structDriveProperties2.fileSystem = vbNullString Then
            lblFileSystemValue.Text = "Unknown"
        Else
            lblFileSystemValue.Text = structDriveProperties2.fileSystem
        End If

        If structDriveProperties2.driveLetter = vbNullString Then
            lblDriveLetterValue.Text = "Unknown"
        Else
            lblDriveLetterValue.Text = structDriveProperties2.driveLetter
        End If

        If structDriveProperties2.type = vbNullString Then
            lblTypeValue.Text = "Unknown"
        Else
            lblTypeValue.Text = structDriveProperties2.type
        End If

        capacityBytes = String.Format("{0:#,###,###,###,###}", structDriveProperties2.capacity)
        capacityBytes = capacityBytes & " bytes"
        lblCapacityValue.Text = String.Format("{0:25}", capacityBytes)

        lblSNValue.Text = GetBootDriveSerialNumber()


        ' Create the pieChart instance that you will be adding values to.
        '
        pieChart = New PieChart

        ' The chart uses this second read, so it can differ from the figures in the labels.
        GetBootDriveInfo(structDriveProperties2)
        ' Add values to slices.
        '
        pieChart.AddValue("Used Space", structDriveProperties2.capacity - structDriveProperties2.freeSpace)
        pieChart.AddValue("Free Space", structDriveProperties2.freeSpace)

        ' Close with the DrawChart call.
        ' This call supplies the drawing surface to the class and it is from
        ' that surface that the chart is generated.
        pieChart.DrawChart(pbPieChart)

        With Me
            ' Centres on the primary screen's working area; the Double result is rounded to whole
            ' pixels.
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
