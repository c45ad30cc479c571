Partial Class frmCALDEVIAMain
    Inherits System.Windows.Forms.Form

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
