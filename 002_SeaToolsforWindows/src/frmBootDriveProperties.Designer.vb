<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBootDriveProperties
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBootDriveProperties))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lblCapacityGB = New System.Windows.Forms.Label()
        Me.lblCapacityValue = New System.Windows.Forms.Label()
        Me.lblCapacity = New System.Windows.Forms.Label()
        Me.lblSNValue = New System.Windows.Forms.Label()
        Me.lblSN = New System.Windows.Forms.Label()
        Me.lblFreeSpaceGB = New System.Windows.Forms.Label()
        Me.lblFreeSpaceBytes = New System.Windows.Forms.Label()
        Me.lblUsedSpaceGB = New System.Windows.Forms.Label()
        Me.lblUsedSpaceBytes = New System.Windows.Forms.Label()
        Me.lblFreeSpace = New System.Windows.Forms.Label()
        Me.lblUsedSpace = New System.Windows.Forms.Label()
        Me.lblDriveLetterValue = New System.Windows.Forms.Label()
        Me.lblDriveLetter = New System.Windows.Forms.Label()
        Me.lblFileSystemValue = New System.Windows.Forms.Label()
        Me.lblFileSystem = New System.Windows.Forms.Label()
        Me.lblTypeValue = New System.Windows.Forms.Label()
        Me.lblType = New System.Windows.Forms.Label()
        Me.lblVolumeNameValue = New System.Windows.Forms.Label()
        Me.lblVolumeName = New System.Windows.Forms.Label()
        Me.pbPieChart = New System.Windows.Forms.PictureBox()
        Me.Panel1.SuspendLayout()
        CType(Me.pbPieChart, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(134, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(137, Byte), Integer))
        Me.Panel1.Controls.Add(Me.lblCapacityGB)
        Me.Panel1.Controls.Add(Me.lblCapacityValue)
        Me.Panel1.Controls.Add(Me.lblCapacity)
        Me.Panel1.Controls.Add(Me.lblSNValue)
        Me.Panel1.Controls.Add(Me.lblSN)
        Me.Panel1.Controls.Add(Me.lblFreeSpaceGB)
        Me.Panel1.Controls.Add(Me.lblFreeSpaceBytes)
        Me.Panel1.Controls.Add(Me.lblUsedSpaceGB)
        Me.Panel1.Controls.Add(Me.lblUsedSpaceBytes)
        Me.Panel1.Controls.Add(Me.lblFreeSpace)
        Me.Panel1.Controls.Add(Me.lblUsedSpace)
        Me.Panel1.Controls.Add(Me.lblDriveLetterValue)
        Me.Panel1.Controls.Add(Me.lblDriveLetter)
        Me.Panel1.Controls.Add(Me.lblFileSystemValue)
        Me.Panel1.Controls.Add(Me.lblFileSystem)
        Me.Panel1.Controls.Add(Me.lblTypeValue)
        Me.Panel1.Controls.Add(Me.lblType)
        Me.Panel1.Controls.Add(Me.lblVolumeNameValue)
        Me.Panel1.Controls.Add(Me.lblVolumeName)
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Panel1.Name = "Panel1"
        '
        'lblCapacityGB
        '
        resources.ApplyResources(Me.lblCapacityGB, "lblCapacityGB")
        Me.lblCapacityGB.Name = "lblCapacityGB"
        '
        'lblCapacityValue
        '
        resources.ApplyResources(Me.lblCapacityValue, "lblCapacityValue")
        Me.lblCapacityValue.Name = "lblCapacityValue"
        '
        'lblCapacity
        '
        resources.ApplyResources(Me.lblCapacity, "lblCapacity")
        Me.lblCapacity.Name = "lblCapacity"
        '
        'lblSNValue
        '
        resources.ApplyResources(Me.lblSNValue, "lblSNValue")
        Me.lblSNValue.Name = "lblSNValue"
        '
        'lblSN
        '
        resources.ApplyResources(Me.lblSN, "lblSN")
        Me.lblSN.Name = "lblSN"
        '
        'lblFreeSpaceGB
        '
        resources.ApplyResources(Me.lblFreeSpaceGB, "lblFreeSpaceGB")
        Me.lblFreeSpaceGB.Name = "lblFreeSpaceGB"
        '
        'lblFreeSpaceBytes
        '
        resources.ApplyResources(Me.lblFreeSpaceBytes, "lblFreeSpaceBytes")
        Me.lblFreeSpaceBytes.Name = "lblFreeSpaceBytes"
        '
        'lblUsedSpaceGB
        '
        resources.ApplyResources(Me.lblUsedSpaceGB, "lblUsedSpaceGB")
        Me.lblUsedSpaceGB.Name = "lblUsedSpaceGB"
        '
        'lblUsedSpaceBytes
        '
        resources.ApplyResources(Me.lblUsedSpaceBytes, "lblUsedSpaceBytes")
        Me.lblUsedSpaceBytes.Name = "lblUsedSpaceBytes"
        '
        'lblFreeSpace
        '
        resources.ApplyResources(Me.lblFreeSpace, "lblFreeSpace")
        Me.lblFreeSpace.Name = "lblFreeSpace"
        '
        'lblUsedSpace
        '
        resources.ApplyResources(Me.lblUsedSpace, "lblUsedSpace")
        Me.lblUsedSpace.Name = "lblUsedSpace"
        '
        'lblDriveLetterValue
        '
        resources.ApplyResources(Me.lblDriveLetterValue, "lblDriveLetterValue")
        Me.lblDriveLetterValue.Name = "lblDriveLetterValue"
        '
        'lblDriveLetter
        '
        resources.ApplyResources(Me.lblDriveLetter, "lblDriveLetter")
        Me.lblDriveLetter.Name = "lblDriveLetter"
        '
        'lblFileSystemValue
        '
        resources.ApplyResources(Me.lblFileSystemValue, "lblFileSystemValue")
        Me.lblFileSystemValue.Name = "lblFileSystemValue"
        '
        'lblFileSystem
        '
        resources.ApplyResources(Me.lblFileSystem, "lblFileSystem")
        Me.lblFileSystem.Name = "lblFileSystem"
        '
        'lblTypeValue
        '
        resources.ApplyResources(Me.lblTypeValue, "lblTypeValue")
        Me.lblTypeValue.Name = "lblTypeValue"
        '
        'lblType
        '
        resources.ApplyResources(Me.lblType, "lblType")
        Me.lblType.Name = "lblType"
        '
        'lblVolumeNameValue
        '
        resources.ApplyResources(Me.lblVolumeNameValue, "lblVolumeNameValue")
        Me.lblVolumeNameValue.Name = "lblVolumeNameValue"
        '
        'lblVolumeName
        '
        resources.ApplyResources(Me.lblVolumeName, "lblVolumeName")
        Me.lblVolumeName.Name = "lblVolumeName"
        '
        'pbPieChart
        '
        Me.pbPieChart.BackColor = System.Drawing.Color.FromArgb(CType(CType(134, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(137, Byte), Integer))
        resources.ApplyResources(Me.pbPieChart, "pbPieChart")
        Me.pbPieChart.Name = "pbPieChart"
        Me.pbPieChart.TabStop = False
        '
        'frmBootDriveProperties
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(134, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(137, Byte), Integer))
        Me.Controls.Add(Me.pbPieChart)
        Me.Controls.Add(Me.Panel1)
        Me.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmBootDriveProperties"
        Me.ShowInTaskbar = False
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.pbPieChart, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lblFileSystem As System.Windows.Forms.Label
    Friend WithEvents lblTypeValue As System.Windows.Forms.Label
    Friend WithEvents lblType As System.Windows.Forms.Label
    Friend WithEvents lblVolumeNameValue As System.Windows.Forms.Label
    Friend WithEvents lblVolumeName As System.Windows.Forms.Label
    Friend WithEvents lblFileSystemValue As System.Windows.Forms.Label
    Friend WithEvents lblDriveLetterValue As System.Windows.Forms.Label
    Friend WithEvents lblDriveLetter As System.Windows.Forms.Label
    Friend WithEvents lblFreeSpaceGB As System.Windows.Forms.Label
    Friend WithEvents lblFreeSpaceBytes As System.Windows.Forms.Label
    Friend WithEvents lblUsedSpaceGB As System.Windows.Forms.Label
    Friend WithEvents lblUsedSpaceBytes As System.Windows.Forms.Label
    Friend WithEvents lblFreeSpace As System.Windows.Forms.Label
    Friend WithEvents lblUsedSpace As System.Windows.Forms.Label
    Friend WithEvents lblCapacityValue As System.Windows.Forms.Label
    Friend WithEvents lblCapacity As System.Windows.Forms.Label
    Friend WithEvents lblSNValue As System.Windows.Forms.Label
    Friend WithEvents lblSN As System.Windows.Forms.Label
    Friend WithEvents pbPieChart As System.Windows.Forms.PictureBox
    Friend WithEvents lblCapacityGB As System.Windows.Forms.Label
End Class
