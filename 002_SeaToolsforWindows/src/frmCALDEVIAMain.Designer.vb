Partial Class frmCALDEVIAMain
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCALDEVIAMain))
        Me.dlgOpenScript = New System.Windows.Forms.OpenFileDialog()
        Me.fbDialog = New System.Windows.Forms.FolderBrowserDialog()
        Me.Timer = New System.Windows.Forms.Timer(Me.components)
        Me.OpenFWFileDialog = New System.Windows.Forms.OpenFileDialog()
        Me.StopWatch = New System.Windows.Forms.Timer(Me.components)
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.BannerPanel = New System.Windows.Forms.TableLayoutPanel()
        Me.SRS = New System.Windows.Forms.PictureBox()
        Me.Security = New System.Windows.Forms.PictureBox()
        Me.FileRecovery = New System.Windows.Forms.PictureBox()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.ST4W_Label = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.tsBtnRescan = New System.Windows.Forms.ToolStripButton()
        Me.tsBtnBasicTests = New System.Windows.Forms.ToolStripDropDownButton()
        Me.FixAllToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FixAllFastToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FixAllLongToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SMARTCheckToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ShortDriveSelfTestToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LongDriveSelfTestToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NoiseCheckToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DriveInformationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ViewTestLogsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ShortGeneric = New System.Windows.Forms.ToolStripMenuItem()
        Me.LongGeneric = New System.Windows.Forms.ToolStripMenuItem()
        Me.GoAdvancedToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsBtnAbortTests = New System.Windows.Forms.ToolStripButton()
        Me.tsBtnErase = New System.Windows.Forms.ToolStripButton()
        Me.tsBtnAdvancedTests = New System.Windows.Forms.ToolStripDropDownButton()
        Me.FirmwareUpdateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DownloadFirmwareToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LowLevelFormatToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SCSISASFCFormatToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AdvancedToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StressTestToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DataEraseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RapidEraseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FullEraseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DODLevel1ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OverwriteEraseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SEDCryptoEraseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SanitizeEraseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HybridClearNANDToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ISEToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SanitizeOverwriteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RemoveSEDCapabilityToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.IEEE1667EnableToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.IEEE1667DisableToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SCTWriteSameToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EnhancedSecurityEraseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EraseBootSectorsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsbSystemInfo = New System.Windows.Forms.ToolStripDropDownButton()
        Me.AntiVirusToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BootDrivePropertiesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MicrosoftSystemToolsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SystemInfoToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeviceMaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DiskManagementToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MaliciousSoftwareRemovalToolToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SystemPropertiesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripButton = New System.Windows.Forms.ToolStripDropDownButton()
        Me.SeaToolsHelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LanguageToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EnglishToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SpanishToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FrenchToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GermanToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ItalianToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PortugeueseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.JapaneseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ChineseTraditionalToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ChineseSimplifiedToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.KoreanToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VietnameseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RussianToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ThaiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CheckForUpdatesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmfdeutilities = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiPWBackup = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiPWRestore = New System.Windows.Forms.ToolStripMenuItem()
        Me.ViewLogFileMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsbPassInfo = New System.Windows.Forms.ToolStripButton()
        Me.tsbErrorInfo = New System.Windows.Forms.ToolStripButton()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.gbDevices = New System.Windows.Forms.GroupBox()
        Me.tlpDevices = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.BannerPanel.SuspendLayout()
        CType(Me.SRS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Security, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FileRecovery, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.gbDevices.SuspendLayout()
        Me.SuspendLayout()
        '
        'dlgOpenScript
        '
        Me.dlgOpenScript.DefaultExt = "*.rss"
        resources.ApplyResources(Me.dlgOpenScript, "dlgOpenScript")
        '
        'Timer
        '
        Me.Timer.Interval = 150
        '
        'OpenFWFileDialog
        '
        Me.OpenFWFileDialog.DefaultExt = "lod"
        Me.OpenFWFileDialog.FileName = "*.lod"
        resources.ApplyResources(Me.OpenFWFileDialog, "OpenFWFileDialog")
        '
        'Panel1
        '
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.BackColor = System.Drawing.Color.Red
        Me.Panel1.Name = "Panel1"
        '
        'TableLayoutPanel1
        '
        resources.ApplyResources(Me.TableLayoutPanel1, "TableLayoutPanel1")
        Me.TableLayoutPanel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(161, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.TableLayoutPanel1.Controls.Add(Me.BannerPanel, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel2, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel3, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel2, 0, 2)
        Me.TableLayoutPanel1.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        '
        'BannerPanel
        '
        resources.ApplyResources(Me.BannerPanel, "BannerPanel")
        Me.BannerPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(98, Byte), Integer), CType(CType(166, Byte), Integer))
        Me.BannerPanel.Controls.Add(Me.SRS, 0, 0)
        Me.BannerPanel.Controls.Add(Me.Security, 1, 0)
        Me.BannerPanel.Controls.Add(Me.FileRecovery, 2, 0)
        Me.BannerPanel.Name = "BannerPanel"
        '
        'SRS
        '
        resources.ApplyResources(Me.SRS, "SRS")
        Me.SRS.BackColor = System.Drawing.Color.Transparent
        Me.SRS.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SRS.Image = My.Resources.Resources.SRS
        Me.SRS.Name = "SRS"
        Me.SRS.TabStop = False
        '
        'Security
        '
        resources.ApplyResources(Me.Security, "Security")
        Me.Security.BackColor = System.Drawing.Color.Transparent
        Me.Security.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Security.Image = My.Resources.Resources.Security
        Me.Security.Name = "Security"
        Me.Security.TabStop = False
        '
        'FileRecovery
        '
        resources.ApplyResources(Me.FileRecovery, "FileRecovery")
        Me.FileRecovery.BackColor = System.Drawing.Color.Transparent
        Me.FileRecovery.Cursor = System.Windows.Forms.Cursors.Hand
        Me.FileRecovery.Image = My.Resources.Resources.SRS_File_Recovery
        Me.FileRecovery.Name = "FileRecovery"
        Me.FileRecovery.TabStop = False
        '
        'TableLayoutPanel2
        '
        resources.ApplyResources(Me.TableLayoutPanel2, "TableLayoutPanel2")
        Me.TableLayoutPanel2.BackColor = System.Drawing.Color.Transparent
        Me.TableLayoutPanel2.Controls.Add(Me.ST4W_Label, 1, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.PictureBox1, 0, 0)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        '
        'ST4W_Label
        '
        resources.ApplyResources(Me.ST4W_Label, "ST4W_Label")
        Me.ST4W_Label.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.ST4W_Label.Name = "ST4W_Label"
        '
        'PictureBox1
        '
        Me.PictureBox1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox1.Image = My.Resources.Resources.dalvetia2015_1c_wht_horizontal_small
        resources.ApplyResources(Me.PictureBox1, "PictureBox1")
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.TabStop = False
        '
        'Panel3
        '
        resources.ApplyResources(Me.Panel3, "Panel3")
        Me.Panel3.Controls.Add(Me.ToolStrip1)
        Me.Panel3.Name = "Panel3"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(98, Byte), Integer), CType(CType(166, Byte), Integer))
        resources.ApplyResources(Me.ToolStrip1, "ToolStrip1")
        Me.ToolStrip1.CanOverflow = False
        Me.ToolStrip1.GripMargin = New System.Windows.Forms.Padding(0)
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsBtnRescan, Me.tsBtnBasicTests, Me.tsBtnAbortTests, Me.tsBtnErase, Me.tsBtnAdvancedTests, Me.tsbSystemInfo, Me.HelpToolStripButton, Me.tsbPassInfo, Me.tsbErrorInfo})
        Me.ToolStrip1.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.Flow
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStrip1.Stretch = True
        '
        'tsBtnRescan
        '
        Me.tsBtnRescan.BackColor = System.Drawing.Color.Transparent
        Me.tsBtnRescan.Image = My.Resources.Resources.rescan
        resources.ApplyResources(Me.tsBtnRescan, "tsBtnRescan")
        Me.tsBtnRescan.Margin = New System.Windows.Forms.Padding(0)
        Me.tsBtnRescan.Name = "tsBtnRescan"
        '
        'tsBtnBasicTests
        '
        Me.tsBtnBasicTests.BackColor = System.Drawing.Color.Transparent
        Me.tsBtnBasicTests.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FixAllToolStripMenuItem, Me.SMARTCheckToolStripMenuItem, Me.ShortDriveSelfTestToolStripMenuItem, Me.LongDriveSelfTestToolStripMenuItem, Me.NoiseCheckToolStripMenuItem, Me.DriveInformationToolStripMenuItem, Me.ViewTestLogsToolStripMenuItem, Me.ShortGeneric, Me.LongGeneric, Me.GoAdvancedToolStripMenuItem})
        Me.tsBtnBasicTests.Image = My.Resources.Resources.check
        resources.ApplyResources(Me.tsBtnBasicTests, "tsBtnBasicTests")
        Me.tsBtnBasicTests.Name = "tsBtnBasicTests"
        '
        'FixAllToolStripMenuItem
        '
        Me.FixAllToolStripMenuItem.BackColor = System.Drawing.Color.White
        Me.FixAllToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FixAllFastToolStripMenuItem, Me.FixAllLongToolStripMenuItem})
        Me.FixAllToolStripMenuItem.ForeColor = System.Drawing.Color.Black
        Me.FixAllToolStripMenuItem.Name = "FixAllToolStripMenuItem"
        resources.ApplyResources(Me.FixAllToolStripMenuItem, "FixAllToolStripMenuItem")
        '
        'FixAllFastToolStripMenuItem
        '
        Me.FixAllFastToolStripMenuItem.BackColor = System.Drawing.Color.White
        Me.FixAllFastToolStripMenuItem.ForeColor = System.Drawing.Color.Black
        Me.FixAllFastToolStripMenuItem.Name = "FixAllFastToolStripMenuItem"
        resources.ApplyResources(Me.FixAllFastToolStripMenuItem, "FixAllFastToolStripMenuItem")
        '
        'FixAllLongToolStripMenuItem
        '
        Me.FixAllLongToolStripMenuItem.BackColor = System.Drawing.Color.White
        Me.FixAllLongToolStripMenuItem.ForeColor = System.Drawing.Color.Black
        Me.FixAllLongToolStripMenuItem.Name = "FixAllLongToolStripMenuItem"
        resources.ApplyResources(Me.FixAllLongToolStripMenuItem, "FixAllLongToolStripMenuItem")
        '
        'SMARTCheckToolStripMenuItem
        '
        Me.SMARTCheckToolStripMenuItem.BackColor = System.Drawing.Color.White
        Me.SMARTCheckToolStripMenuItem.ForeColor = System.Drawing.Color.Black
        Me.SMARTCheckToolStripMenuItem.Name = "SMARTCheckToolStripMenuItem"
        resources.ApplyResources(Me.SMARTCheckToolStripMenuItem, "SMARTCheckToolStripMenuItem")
        '
        'ShortDriveSelfTestToolStripMenuItem
        '
        Me.ShortDriveSelfTestToolStripMenuItem.BackColor = System.Drawing.Color.White
        Me.ShortDriveSelfTestToolStripMenuItem.ForeColor = System.Drawing.Color.Black
        Me.ShortDriveSelfTestToolStripMenuItem.Name = "ShortDriveSelfTestToolStripMenuItem"
        resources.ApplyResources(Me.ShortDriveSelfTestToolStripMenuItem, "ShortDriveSelfTestToolStripMenuItem")
        '
        'LongDriveSelfTestToolStripMenuItem
        '
        Me.LongDriveSelfTestToolStripMenuItem.Name = "LongDriveSelfTestToolStripMenuItem"
        resources.ApplyResources(Me.LongDriveSelfTestToolStripMenuItem, "LongDriveSelfTestToolStripMenuItem")
        '
        'NoiseCheckToolStripMenuItem
        '
        Me.NoiseCheckToolStripMenuItem.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.NoiseCheckToolStripMenuItem, "NoiseCheckToolStripMenuItem")
        Me.NoiseCheckToolStripMenuItem.ForeColor = System.Drawing.Color.Black
        Me.NoiseCheckToolStripMenuItem.Name = "NoiseCheckToolStripMenuItem"
        '
        'DriveInformationToolStripMenuItem
        '
        Me.DriveInformationToolStripMenuItem.BackColor = System.Drawing.Color.White
        Me.DriveInformationToolStripMenuItem.ForeColor = System.Drawing.Color.Black
        Me.DriveInformationToolStripMenuItem.Name = "DriveInformationToolStripMenuItem"
        resources.ApplyResources(Me.DriveInformationToolStripMenuItem, "DriveInformationToolStripMenuItem")
        '
        'ViewTestLogsToolStripMenuItem
        '
        Me.ViewTestLogsToolStripMenuItem.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.ViewTestLogsToolStripMenuItem, "ViewTestLogsToolStripMenuItem")
        Me.ViewTestLogsToolStripMenuItem.ForeColor = System.Drawing.Color.Black
        Me.ViewTestLogsToolStripMenuItem.Name = "ViewTestLogsToolStripMenuItem"
        '
        'ShortGeneric
        '
        Me.ShortGeneric.BackColor = System.Drawing.Color.White
        Me.ShortGeneric.ForeColor = System.Drawing.Color.Black
        Me.ShortGeneric.Name = "ShortGeneric"
        resources.ApplyResources(Me.ShortGeneric, "ShortGeneric")
        '
        'LongGeneric
        '
        Me.LongGeneric.BackColor = System.Drawing.Color.White
        Me.LongGeneric.ForeColor = System.Drawing.Color.Black
        Me.LongGeneric.Name = "LongGeneric"
        resources.ApplyResources(Me.LongGeneric, "LongGeneric")
        '
        'GoAdvancedToolStripMenuItem
        '
        Me.GoAdvancedToolStripMenuItem.BackColor = System.Drawing.Color.White
        Me.GoAdvancedToolStripMenuItem.ForeColor = System.Drawing.Color.Black
        Me.GoAdvancedToolStripMenuItem.Name = "GoAdvancedToolStripMenuItem"
        resources.ApplyResources(Me.GoAdvancedToolStripMenuItem, "GoAdvancedToolStripMenuItem")
        '
        'tsBtnAbortTests
        '
        Me.tsBtnAbortTests.BackColor = System.Drawing.Color.Transparent
        Me.tsBtnAbortTests.Image = My.Resources.Resources.abort
        resources.ApplyResources(Me.tsBtnAbortTests, "tsBtnAbortTests")
        Me.tsBtnAbortTests.Name = "tsBtnAbortTests"
        '
        'tsBtnErase
        '
        Me.tsBtnErase.BackColor = System.Drawing.Color.Transparent
        Me.tsBtnErase.Image = My.Resources.Resources.eraser
        resources.ApplyResources(Me.tsBtnErase, "tsBtnErase")
        Me.tsBtnErase.Name = "tsBtnErase"
        '
        'tsBtnAdvancedTests
        '
        Me.tsBtnAdvancedTests.BackColor = System.Drawing.Color.Transparent
        Me.tsBtnAdvancedTests.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FirmwareUpdateToolStripMenuItem, Me.DownloadFirmwareToolStripMenuItem, Me.LowLevelFormatToolStripMenuItem, Me.SCSISASFCFormatToolStripMenuItem, Me.StressTestToolStripMenuItem, Me.DataEraseToolStripMenuItem, Me.OverwriteEraseToolStripMenuItem, Me.SEDCryptoEraseToolStripMenuItem, Me.SanitizeEraseToolStripMenuItem, Me.HybridClearNANDToolStripMenuItem, Me.ISEToolStripMenuItem, Me.SanitizeOverwriteToolStripMenuItem, Me.RemoveSEDCapabilityToolStripMenuItem, Me.IEEE1667EnableToolStripMenuItem, Me.IEEE1667DisableToolStripMenuItem, Me.SCTWriteSameToolStripMenuItem, Me.EnhancedSecurityEraseToolStripMenuItem, Me.EraseBootSectorsToolStripMenuItem})
        Me.tsBtnAdvancedTests.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.tsBtnAdvancedTests.Image = My.Resources.Resources.advanced_tests
        resources.ApplyResources(Me.tsBtnAdvancedTests, "tsBtnAdvancedTests")
        Me.tsBtnAdvancedTests.Name = "tsBtnAdvancedTests"
        '
        'FirmwareUpdateToolStripMenuItem
        '
        Me.FirmwareUpdateToolStripMenuItem.BackColor = System.Drawing.Color.White
        Me.FirmwareUpdateToolStripMenuItem.ForeColor = System.Drawing.Color.Black
        Me.FirmwareUpdateToolStripMenuItem.Name = "FirmwareUpdateToolStripMenuItem"
        resources.ApplyResources(Me.FirmwareUpdateToolStripMenuItem, "FirmwareUpdateToolStripMenuItem")
        '
        'DownloadFirmwareToolStripMenuItem
        '
        Me.DownloadFirmwareToolStripMenuItem.BackColor = System.Drawing.Color.White
        Me.DownloadFirmwareToolStripMenuItem.ForeColor = System.Drawing.Color.Black
        Me.DownloadFirmwareToolStripMenuItem.MergeAction = System.Windows.Forms.MergeAction.Insert
        Me.DownloadFirmwareToolStripMenuItem.Name = "DownloadFirmwareToolStripMenuItem"
        resources.ApplyResources(Me.DownloadFirmwareToolStripMenuItem, "DownloadFirmwareToolStripMenuItem")
        '
        'LowLevelFormatToolStripMenuItem
        '
        Me.LowLevelFormatToolStripMenuItem.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.LowLevelFormatToolStripMenuItem, "LowLevelFormatToolStripMenuItem")
        Me.LowLevelFormatToolStripMenuItem.ForeColor = System.Drawing.Color.Black
        Me.LowLevelFormatToolStripMenuItem.Name = "LowLevelFormatToolStripMenuItem"
        '
        'SCSISASFCFormatToolStripMenuItem
        '
        Me.SCSISASFCFormatToolStripMenuItem.BackColor = System.Drawing.Color.White
        Me.SCSISASFCFormatToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AdvancedToolStripMenuItem})
        Me.SCSISASFCFormatToolStripMenuItem.ForeColor = System.Drawing.Color.Black
        Me.SCSISASFCFormatToolStripMenuItem.Name = "SCSISASFCFormatToolStripMenuItem"
        resources.ApplyResources(Me.SCSISASFCFormatToolStripMenuItem, "SCSISASFCFormatToolStripMenuItem")
        '
        'AdvancedToolStripMenuItem
        '
        Me.AdvancedToolStripMenuItem.BackColor = System.Drawing.Color.White
        Me.AdvancedToolStripMenuItem.ForeColor = System.Drawing.Color.Black
        Me.AdvancedToolStripMenuItem.Name = "AdvancedToolStripMenuItem"
        resources.ApplyResources(Me.AdvancedToolStripMenuItem, "AdvancedToolStripMenuItem")
        '
        'StressTestToolStripMenuItem
        '
        Me.StressTestToolStripMenuItem.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.StressTestToolStripMenuItem, "StressTestToolStripMenuItem")
        Me.StressTestToolStripMenuItem.ForeColor = System.Drawing.Color.Black
        Me.StressTestToolStripMenuItem.Name = "StressTestToolStripMenuItem"
        '
        'DataEraseToolStripMenuItem
        '
        Me.DataEraseToolStripMenuItem.BackColor = System.Drawing.Color.White
        Me.DataEraseToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RapidEraseToolStripMenuItem, Me.FullEraseToolStripMenuItem, Me.DODLevel1ToolStripMenuItem})
        resources.ApplyResources(Me.DataEraseToolStripMenuItem, "DataEraseToolStripMenuItem")
        Me.DataEraseToolStripMenuItem.ForeColor = System.Drawing.Color.Black
        Me.DataEraseToolStripMenuItem.Name = "DataEraseToolStripMenuItem"
        '
        'RapidEraseToolStripMenuItem
        '
        Me.RapidEraseToolStripMenuItem.BackColor = System.Drawing.Color.White
        Me.RapidEraseToolStripMenuItem.ForeColor = System.Drawing.Color.Black
        Me.RapidEraseToolStripMenuItem.Name = "RapidEraseToolStripMenuItem"
        resources.ApplyResources(Me.RapidEraseToolStripMenuItem, "RapidEraseToolStripMenuItem")
        '
        'FullEraseToolStripMenuItem
        '
        Me.FullEraseToolStripMenuItem.BackColor = System.Drawing.Color.White
        Me.FullEraseToolStripMenuItem.ForeColor = System.Drawing.Color.Black
        Me.FullEraseToolStripMenuItem.Name = "FullEraseToolStripMenuItem"
        resources.ApplyResources(Me.FullEraseToolStripMenuItem, "FullEraseToolStripMenuItem")
        '
        'DODLevel1ToolStripMenuItem
        '
        Me.DODLevel1ToolStripMenuItem.BackColor = System.Drawing.Color.White
        Me.DODLevel1ToolStripMenuItem.ForeColor = System.Drawing.Color.Black
        Me.DODLevel1ToolStripMenuItem.Name = "DODLevel1ToolStripMenuItem"
        resources.ApplyResources(Me.DODLevel1ToolStripMenuItem, "DODLevel1ToolStripMenuItem")
        '
        'OverwriteEraseToolStripMenuItem
        '
        Me.OverwriteEraseToolStripMenuItem.BackColor = System.Drawing.Color.White
        Me.OverwriteEraseToolStripMenuItem.ForeColor = System.Drawing.Color.Black
        Me.OverwriteEraseToolStripMenuItem.Name = "OverwriteEraseToolStripMenuItem"
        resources.ApplyResources(Me.OverwriteEraseToolStripMenuItem, "OverwriteEraseToolStripMenuItem")
        '
        'SEDCryptoEraseToolStripMenuItem
        '
        Me.SEDCryptoEraseToolStripMenuItem.BackColor = System.Drawing.Color.White
        Me.SEDCryptoEraseToolStripMenuItem.ForeColor = System.Drawing.Color.Black
        Me.SEDCryptoEraseToolStripMenuItem.Name = "SEDCryptoEraseToolStripMenuItem"
        resources.ApplyResources(Me.SEDCryptoEraseToolStripMenuItem, "SEDCryptoEraseToolStripMenuItem")
        '
        'SanitizeEraseToolStripMenuItem
        '
        Me.SanitizeEraseToolStripMenuItem.BackColor = System.Drawing.Color.White
        Me.SanitizeEraseToolStripMenuItem.ForeColor = System.Drawing.Color.Black
        Me.SanitizeEraseToolStripMenuItem.Name = "SanitizeEraseToolStripMenuItem"
        resources.ApplyResources(Me.SanitizeEraseToolStripMenuItem, "SanitizeEraseToolStripMenuItem")
        '
        'HybridClearNANDToolStripMenuItem
        '
        Me.HybridClearNANDToolStripMenuItem.BackColor = System.Drawing.Color.White
        Me.HybridClearNANDToolStripMenuItem.ForeColor = System.Drawing.Color.Black
        Me.HybridClearNANDToolStripMenuItem.Name = "HybridClearNANDToolStripMenuItem"
        resources.ApplyResources(Me.HybridClearNANDToolStripMenuItem, "HybridClearNANDToolStripMenuItem")
        '
        'ISEToolStripMenuItem
        '
        Me.ISEToolStripMenuItem.Name = "ISEToolStripMenuItem"
        resources.ApplyResources(Me.ISEToolStripMenuItem, "ISEToolStripMenuItem")
        '
        'SanitizeOverwriteToolStripMenuItem
        '
        Me.SanitizeOverwriteToolStripMenuItem.Name = "SanitizeOverwriteToolStripMenuItem"
        resources.ApplyResources(Me.SanitizeOverwriteToolStripMenuItem, "SanitizeOverwriteToolStripMenuItem")
        '
        'RemoveSEDCapabilityToolStripMenuItem
        '
        Me.RemoveSEDCapabilityToolStripMenuItem.Name = "RemoveSEDCapabilityToolStripMenuItem"
        resources.ApplyResources(Me.RemoveSEDCapabilityToolStripMenuItem, "RemoveSEDCapabilityToolStripMenuItem")
        '
        'IEEE1667EnableToolStripMenuItem
        '
        Me.IEEE1667EnableToolStripMenuItem.Name = "IEEE1667EnableToolStripMenuItem"
        resources.ApplyResources(Me.IEEE1667EnableToolStripMenuItem, "IEEE1667EnableToolStripMenuItem")
        '
        'IEEE1667DisableToolStripMenuItem
        '
        Me.IEEE1667DisableToolStripMenuItem.Name = "IEEE1667DisableToolStripMenuItem"
        resources.ApplyResources(Me.IEEE1667DisableToolStripMenuItem, "IEEE1667DisableToolStripMenuItem")
        '
        'SCTWriteSameToolStripMenuItem
        '
        Me.SCTWriteSameToolStripMenuItem.Name = "SCTWriteSameToolStripMenuItem"
        resources.ApplyResources(Me.SCTWriteSameToolStripMenuItem, "SCTWriteSameToolStripMenuItem")
        '
        'EnhancedSecurityEraseToolStripMenuItem
        '
        Me.EnhancedSecurityEraseToolStripMenuItem.Name = "EnhancedSecurityEraseToolStripMenuItem"
        resources.ApplyResources(Me.EnhancedSecurityEraseToolStripMenuItem, "EnhancedSecurityEraseToolStripMenuItem")
        '
        'EraseBootSectorsToolStripMenuItem
        '
        Me.EraseBootSectorsToolStripMenuItem.Name = "EraseBootSectorsToolStripMenuItem"
        resources.ApplyResources(Me.EraseBootSectorsToolStripMenuItem, "EraseBootSectorsToolStripMenuItem")
        '
        'tsbSystemInfo
        '
        Me.tsbSystemInfo.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.tsbSystemInfo.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.tsbSystemInfo, "tsbSystemInfo")
        Me.tsbSystemInfo.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AntiVirusToolStripMenuItem, Me.BootDrivePropertiesToolStripMenuItem, Me.MicrosoftSystemToolsToolStripMenuItem})
        Me.tsbSystemInfo.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.tsbSystemInfo.Image = My.Resources.Resources.system_tools
        Me.tsbSystemInfo.Name = "tsbSystemInfo"
        '
        'AntiVirusToolStripMenuItem
        '
        Me.AntiVirusToolStripMenuItem.BackColor = System.Drawing.Color.White
        Me.AntiVirusToolStripMenuItem.ForeColor = System.Drawing.Color.Black
        Me.AntiVirusToolStripMenuItem.Name = "AntiVirusToolStripMenuItem"
        resources.ApplyResources(Me.AntiVirusToolStripMenuItem, "AntiVirusToolStripMenuItem")
        '
        'BootDrivePropertiesToolStripMenuItem
        '
        Me.BootDrivePropertiesToolStripMenuItem.BackColor = System.Drawing.Color.White
        Me.BootDrivePropertiesToolStripMenuItem.ForeColor = System.Drawing.Color.Black
        Me.BootDrivePropertiesToolStripMenuItem.Name = "BootDrivePropertiesToolStripMenuItem"
        resources.ApplyResources(Me.BootDrivePropertiesToolStripMenuItem, "BootDrivePropertiesToolStripMenuItem")
        '
        'MicrosoftSystemToolsToolStripMenuItem
        '
        Me.MicrosoftSystemToolsToolStripMenuItem.BackColor = System.Drawing.Color.White
        Me.MicrosoftSystemToolsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SystemInfoToolStripMenuItem1, Me.DeviceMaToolStripMenuItem, Me.DiskManagementToolStripMenuItem1, Me.MaliciousSoftwareRemovalToolToolStripMenuItem1, Me.SystemPropertiesToolStripMenuItem})
        Me.MicrosoftSystemToolsToolStripMenuItem.ForeColor = System.Drawing.Color.Black
        Me.MicrosoftSystemToolsToolStripMenuItem.Name = "MicrosoftSystemToolsToolStripMenuItem"
        resources.ApplyResources(Me.MicrosoftSystemToolsToolStripMenuItem, "MicrosoftSystemToolsToolStripMenuItem")
        '
        'SystemInfoToolStripMenuItem1
        '
        Me.SystemInfoToolStripMenuItem1.BackColor = System.Drawing.Color.White
        Me.SystemInfoToolStripMenuItem1.ForeColor = System.Drawing.Color.Black
        Me.SystemInfoToolStripMenuItem1.Name = "SystemInfoToolStripMenuItem1"
        resources.ApplyResources(Me.SystemInfoToolStripMenuItem1, "SystemInfoToolStripMenuItem1")
        '
        'DeviceMaToolStripMenuItem
        '
        Me.DeviceMaToolStripMenuItem.BackColor = System.Drawing.Color.White
        Me.DeviceMaToolStripMenuItem.ForeColor = System.Drawing.Color.Black
        Me.DeviceMaToolStripMenuItem.Name = "DeviceMaToolStripMenuItem"
        resources.ApplyResources(Me.DeviceMaToolStripMenuItem, "DeviceMaToolStripMenuItem")
        '
        'DiskManagementToolStripMenuItem1
        '
        Me.DiskManagementToolStripMenuItem1.BackColor = System.Drawing.Color.White
        Me.DiskManagementToolStripMenuItem1.ForeColor = System.Drawing.Color.Black
        Me.DiskManagementToolStripMenuItem1.Name = "DiskManagementToolStripMenuItem1"
        resources.ApplyResources(Me.DiskManagementToolStripMenuItem1, "DiskManagementToolStripMenuItem1")
        '
        'MaliciousSoftwareRemovalToolToolStripMenuItem1
        '
        Me.MaliciousSoftwareRemovalToolToolStripMenuItem1.BackColor = System.Drawing.Color.White
        Me.MaliciousSoftwareRemovalToolToolStripMenuItem1.ForeColor = System.Drawing.Color.Black
        Me.MaliciousSoftwareRemovalToolToolStripMenuItem1.Name = "MaliciousSoftwareRemovalToolToolStripMenuItem1"
        resources.ApplyResources(Me.MaliciousSoftwareRemovalToolToolStripMenuItem1, "MaliciousSoftwareRemovalToolToolStripMenuItem1")
        '
        'SystemPropertiesToolStripMenuItem
        '
        Me.SystemPropertiesToolStripMenuItem.BackColor = System.Drawing.Color.White
        Me.SystemPropertiesToolStripMenuItem.ForeColor = System.Drawing.Color.Black
        Me.SystemPropertiesToolStripMenuItem.Name = "SystemPropertiesToolStripMenuItem"
        resources.ApplyResources(Me.SystemPropertiesToolStripMenuItem, "SystemPropertiesToolStripMenuItem")
        '
        'HelpToolStripButton
        '
        Me.HelpToolStripButton.BackColor = System.Drawing.Color.Transparent
        Me.HelpToolStripButton.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SeaToolsHelpToolStripMenuItem, Me.LanguageToolStripMenuItem, Me.CheckForUpdatesToolStripMenuItem, Me.tsmfdeutilities, Me.ViewLogFileMenuItem, Me.AboutToolStripMenuItem})
        Me.HelpToolStripButton.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.HelpToolStripButton.Image = My.Resources.Resources.help
        resources.ApplyResources(Me.HelpToolStripButton, "HelpToolStripButton")
        Me.HelpToolStripButton.Name = "HelpToolStripButton"
        '
        'SeaToolsHelpToolStripMenuItem
        '
        Me.SeaToolsHelpToolStripMenuItem.BackColor = System.Drawing.Color.White
        Me.SeaToolsHelpToolStripMenuItem.ForeColor = System.Drawing.Color.Black
        Me.SeaToolsHelpToolStripMenuItem.Name = "SeaToolsHelpToolStripMenuItem"
        resources.ApplyResources(Me.SeaToolsHelpToolStripMenuItem, "SeaToolsHelpToolStripMenuItem")
        '
        'LanguageToolStripMenuItem
        '
        Me.LanguageToolStripMenuItem.BackColor = System.Drawing.Color.White
        Me.LanguageToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EnglishToolStripMenuItem, Me.SpanishToolStripMenuItem, Me.FrenchToolStripMenuItem, Me.GermanToolStripMenuItem, Me.ItalianToolStripMenuItem, Me.PortugeueseToolStripMenuItem, Me.JapaneseToolStripMenuItem, Me.ChineseTraditionalToolStripMenuItem, Me.ChineseSimplifiedToolStripMenuItem, Me.KoreanToolStripMenuItem, Me.VietnameseToolStripMenuItem, Me.RussianToolStripMenuItem, Me.ThaiToolStripMenuItem})
        Me.LanguageToolStripMenuItem.ForeColor = System.Drawing.Color.Black
        Me.LanguageToolStripMenuItem.Name = "LanguageToolStripMenuItem"
        resources.ApplyResources(Me.LanguageToolStripMenuItem, "LanguageToolStripMenuItem")
        '
        'EnglishToolStripMenuItem
        '
        Me.EnglishToolStripMenuItem.BackColor = System.Drawing.Color.White
        Me.EnglishToolStripMenuItem.ForeColor = System.Drawing.Color.Black
        Me.EnglishToolStripMenuItem.Name = "EnglishToolStripMenuItem"
        resources.ApplyResources(Me.EnglishToolStripMenuItem, "EnglishToolStripMenuItem")
        '
        'SpanishToolStripMenuItem
        '
        Me.SpanishToolStripMenuItem.BackColor = System.Drawing.Color.White
        Me.SpanishToolStripMenuItem.ForeColor = System.Drawing.Color.Black
        Me.SpanishToolStripMenuItem.Name = "SpanishToolStripMenuItem"
        resources.ApplyResources(Me.SpanishToolStripMenuItem, "SpanishToolStripMenuItem")
        '
        'FrenchToolStripMenuItem
        '
        Me.FrenchToolStripMenuItem.BackColor = System.Drawing.Color.White
        Me.FrenchToolStripMenuItem.ForeColor = System.Drawing.Color.Black
        Me.FrenchToolStripMenuItem.Name = "FrenchToolStripMenuItem"
        resources.ApplyResources(Me.FrenchToolStripMenuItem, "FrenchToolStripMenuItem")
        '
        'GermanToolStripMenuItem
        '
        Me.GermanToolStripMenuItem.BackColor = System.Drawing.Color.White
        Me.GermanToolStripMenuItem.ForeColor = System.Drawing.Color.Black
        Me.GermanToolStripMenuItem.Name = "GermanToolStripMenuItem"
        resources.ApplyResources(Me.GermanToolStripMenuItem, "GermanToolStripMenuItem")
        '
        'ItalianToolStripMenuItem
        '
        Me.ItalianToolStripMenuItem.BackColor = System.Drawing.Color.White
        Me.ItalianToolStripMenuItem.ForeColor = System.Drawing.Color.Black
        Me.ItalianToolStripMenuItem.Name = "ItalianToolStripMenuItem"
        resources.ApplyResources(Me.ItalianToolStripMenuItem, "ItalianToolStripMenuItem")
        '
        'PortugeueseToolStripMenuItem
        '
        Me.PortugeueseToolStripMenuItem.BackColor = System.Drawing.Color.White
        Me.PortugeueseToolStripMenuItem.ForeColor = System.Drawing.Color.Black
        Me.PortugeueseToolStripMenuItem.Name = "PortugeueseToolStripMenuItem"
        resources.ApplyResources(Me.PortugeueseToolStripMenuItem, "PortugeueseToolStripMenuItem")
        '
        'JapaneseToolStripMenuItem
        '
        Me.JapaneseToolStripMenuItem.BackColor = System.Drawing.Color.White
        Me.JapaneseToolStripMenuItem.ForeColor = System.Drawing.Color.Black
        Me.JapaneseToolStripMenuItem.Name = "JapaneseToolStripMenuItem"
        resources.ApplyResources(Me.JapaneseToolStripMenuItem, "JapaneseToolStripMenuItem")
        '
        'ChineseTraditionalToolStripMenuItem
        '
        Me.ChineseTraditionalToolStripMenuItem.BackColor = System.Drawing.Color.White
        Me.ChineseTraditionalToolStripMenuItem.ForeColor = System.Drawing.Color.Black
        Me.ChineseTraditionalToolStripMenuItem.Name = "ChineseTraditionalToolStripMenuItem"
        resources.ApplyResources(Me.ChineseTraditionalToolStripMenuItem, "ChineseTraditionalToolStripMenuItem")
        '
        'ChineseSimplifiedToolStripMenuItem
        '
        Me.ChineseSimplifiedToolStripMenuItem.BackColor = System.Drawing.Color.White
        Me.ChineseSimplifiedToolStripMenuItem.ForeColor = System.Drawing.Color.Black
        Me.ChineseSimplifiedToolStripMenuItem.Name = "ChineseSimplifiedToolStripMenuItem"
        resources.ApplyResources(Me.ChineseSimplifiedToolStripMenuItem, "ChineseSimplifiedToolStripMenuItem")
        '
        'KoreanToolStripMenuItem
        '
        Me.KoreanToolStripMenuItem.BackColor = System.Drawing.Color.White
        Me.KoreanToolStripMenuItem.ForeColor = System.Drawing.Color.Black
        Me.KoreanToolStripMenuItem.Name = "KoreanToolStripMenuItem"
        resources.ApplyResources(Me.KoreanToolStripMenuItem, "KoreanToolStripMenuItem")
        '
        'VietnameseToolStripMenuItem
        '
        Me.VietnameseToolStripMenuItem.BackColor = System.Drawing.Color.White
        Me.VietnameseToolStripMenuItem.ForeColor = System.Drawing.Color.Black
        Me.VietnameseToolStripMenuItem.Name = "VietnameseToolStripMenuItem"
        resources.ApplyResources(Me.VietnameseToolStripMenuItem, "VietnameseToolStripMenuItem")
        '
        'RussianToolStripMenuItem
        '
        Me.RussianToolStripMenuItem.BackColor = System.Drawing.Color.White
        Me.RussianToolStripMenuItem.ForeColor = System.Drawing.Color.Black
        Me.RussianToolStripMenuItem.Name = "RussianToolStripMenuItem"
        resources.ApplyResources(Me.RussianToolStripMenuItem, "RussianToolStripMenuItem")
        '
        'ThaiToolStripMenuItem
        '
        Me.ThaiToolStripMenuItem.BackColor = System.Drawing.Color.White
        Me.ThaiToolStripMenuItem.ForeColor = System.Drawing.Color.Black
        Me.ThaiToolStripMenuItem.Name = "ThaiToolStripMenuItem"
        resources.ApplyResources(Me.ThaiToolStripMenuItem, "ThaiToolStripMenuItem")
        '
        'CheckForUpdatesToolStripMenuItem
        '
        Me.CheckForUpdatesToolStripMenuItem.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.CheckForUpdatesToolStripMenuItem, "CheckForUpdatesToolStripMenuItem")
        Me.CheckForUpdatesToolStripMenuItem.ForeColor = System.Drawing.Color.Black
        Me.CheckForUpdatesToolStripMenuItem.Name = "CheckForUpdatesToolStripMenuItem"
        '
        'tsmfdeutilities
        '
        Me.tsmfdeutilities.BackColor = System.Drawing.Color.White
        Me.tsmfdeutilities.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiPWBackup, Me.tsmiPWRestore})
        Me.tsmfdeutilities.ForeColor = System.Drawing.Color.Black
        Me.tsmfdeutilities.Name = "tsmfdeutilities"
        resources.ApplyResources(Me.tsmfdeutilities, "tsmfdeutilities")
        '
        'tsmiPWBackup
        '
        Me.tsmiPWBackup.BackColor = System.Drawing.Color.White
        Me.tsmiPWBackup.ForeColor = System.Drawing.Color.Black
        Me.tsmiPWBackup.Name = "tsmiPWBackup"
        resources.ApplyResources(Me.tsmiPWBackup, "tsmiPWBackup")
        '
        'tsmiPWRestore
        '
        Me.tsmiPWRestore.BackColor = System.Drawing.Color.White
        Me.tsmiPWRestore.ForeColor = System.Drawing.Color.Black
        Me.tsmiPWRestore.Name = "tsmiPWRestore"
        resources.ApplyResources(Me.tsmiPWRestore, "tsmiPWRestore")
        '
        'ViewLogFileMenuItem
        '
        Me.ViewLogFileMenuItem.BackColor = System.Drawing.Color.White
        Me.ViewLogFileMenuItem.ForeColor = System.Drawing.Color.Black
        Me.ViewLogFileMenuItem.Name = "ViewLogFileMenuItem"
        resources.ApplyResources(Me.ViewLogFileMenuItem, "ViewLogFileMenuItem")
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.BackColor = System.Drawing.Color.White
        Me.AboutToolStripMenuItem.ForeColor = System.Drawing.Color.Black
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        resources.ApplyResources(Me.AboutToolStripMenuItem, "AboutToolStripMenuItem")
        '
        'tsbPassInfo
        '
        Me.tsbPassInfo.BackColor = System.Drawing.Color.Transparent
        Me.tsbPassInfo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(110, Byte), Integer), CType(CType(190, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.tsbPassInfo.Image = My.Resources.Resources.passinfo
        resources.ApplyResources(Me.tsbPassInfo, "tsbPassInfo")
        Me.tsbPassInfo.Name = "tsbPassInfo"
        '
        'tsbErrorInfo
        '
        Me.tsbErrorInfo.BackColor = System.Drawing.Color.Transparent
        Me.tsbErrorInfo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(31, Byte), Integer), CType(CType(46, Byte), Integer))
        Me.tsbErrorInfo.Image = My.Resources.Resources.warning
        resources.ApplyResources(Me.tsbErrorInfo, "tsbErrorInfo")
        Me.tsbErrorInfo.Name = "tsbErrorInfo"
        '
        'Panel2
        '
        resources.ApplyResources(Me.Panel2, "Panel2")
        Me.Panel2.Controls.Add(Me.gbDevices)
        Me.Panel2.Name = "Panel2"
        '
        'gbDevices
        '
        resources.ApplyResources(Me.gbDevices, "gbDevices")
        Me.gbDevices.BackColor = System.Drawing.Color.FromArgb(CType(CType(134, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(137, Byte), Integer))
        Me.gbDevices.Controls.Add(Me.tlpDevices)
        Me.gbDevices.ForeColor = System.Drawing.Color.White
        Me.gbDevices.Name = "gbDevices"
        Me.gbDevices.TabStop = False
        '
        'tlpDevices
        '
        resources.ApplyResources(Me.tlpDevices, "tlpDevices")
        Me.tlpDevices.BackColor = System.Drawing.Color.Transparent
        Me.tlpDevices.Name = "tlpDevices"
        '
        'frmCALDEVIAMain
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(161, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.Panel1)
        Me.DoubleBuffered = True
        Me.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Name = "frmCALDEVIAMain"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.BannerPanel.ResumeLayout(False)
        CType(Me.SRS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Security, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FileRecovery, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel2.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.gbDevices.ResumeLayout(False)
        Me.gbDevices.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents dlgOpenScript As System.Windows.Forms.OpenFileDialog
    Friend WithEvents fbDialog As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents Timer As System.Windows.Forms.Timer
    Friend WithEvents OpenFWFileDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents StopWatch As System.Windows.Forms.Timer
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents tsBtnRescan As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsBtnBasicTests As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents SMARTCheckToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ShortDriveSelfTestToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NoiseCheckToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DriveInformationToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ViewTestLogsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ShortGeneric As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LongGeneric As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GoAdvancedToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsBtnAbortTests As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsBtnAdvancedTests As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents DownloadFirmwareToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LowLevelFormatToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StressTestToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DataEraseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RapidEraseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FullEraseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DODLevel1ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents gbDevices As System.Windows.Forms.GroupBox
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents SCSISASFCFormatToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AdvancedToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsbPassInfo As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbErrorInfo As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbSystemInfo As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents AntiVirusToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BootDrivePropertiesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MicrosoftSystemToolsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SystemInfoToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeviceMaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DiskManagementToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MaliciousSoftwareRemovalToolToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SystemPropertiesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripButton As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents SeaToolsHelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LanguageToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EnglishToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SpanishToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FrenchToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GermanToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ItalianToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PortugeueseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents JapaneseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ChineseTraditionalToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ChineseSimplifiedToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents KoreanToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VietnameseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RussianToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ThaiToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CheckForUpdatesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmfdeutilities As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiPWBackup As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiPWRestore As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ViewLogFileMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FixAllToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FixAllFastToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FixAllLongToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FirmwareUpdateToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OverwriteEraseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SEDCryptoEraseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SanitizeEraseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HybridClearNANDToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents ST4W_Label As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents ISEToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsBtnErase As System.Windows.Forms.ToolStripButton
    Public WithEvents tlpDevices As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents SanitizeOverwriteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RemoveSEDCapabilityToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents IEEE1667EnableToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents IEEE1667DisableToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SCTWriteSameToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EnhancedSecurityEraseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LongDriveSelfTestToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EraseBootSectorsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BannerPanel As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents SRS As System.Windows.Forms.PictureBox
    Friend WithEvents Security As System.Windows.Forms.PictureBox
    Friend WithEvents FileRecovery As System.Windows.Forms.PictureBox
End Class
