Partial Class frmCALDEVIAMain
    Inherits System.Windows.Forms.Form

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
End Class
