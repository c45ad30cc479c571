<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAbout
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAbout))
        Me.OkButton = New System.Windows.Forms.Button()
        Me.CopyrightLabel = New System.Windows.Forms.Label()
        Me.ST4WLabel = New System.Windows.Forms.Label()
        Me.AllRightsLabel = New System.Windows.Forms.Label()
        Me.version = New System.Windows.Forms.Label()
        Me.LicenseButton = New System.Windows.Forms.Button()
        Me.CheckForUpdateButton = New System.Windows.Forms.Button()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.SeaTools = New System.Windows.Forms.Label()
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'OkButton
        '
        Me.OkButton.BackColor = System.Drawing.SystemColors.ButtonFace
        resources.ApplyResources(Me.OkButton, "OkButton")
        Me.OkButton.ForeColor = System.Drawing.Color.Black
        Me.OkButton.Name = "OkButton"
        Me.OkButton.UseVisualStyleBackColor = False
        '
        'CopyrightLabel
        '
        resources.ApplyResources(Me.CopyrightLabel, "CopyrightLabel")
        Me.CopyrightLabel.Name = "CopyrightLabel"
        '
        'ST4WLabel
        '
        resources.ApplyResources(Me.ST4WLabel, "ST4WLabel")
        Me.ST4WLabel.Name = "ST4WLabel"
        '
        'AllRightsLabel
        '
        resources.ApplyResources(Me.AllRightsLabel, "AllRightsLabel")
        Me.AllRightsLabel.Name = "AllRightsLabel"
        '
        'version
        '
        resources.ApplyResources(Me.version, "version")
        Me.version.Name = "version"
        '
        'LicenseButton
        '
        Me.LicenseButton.BackColor = System.Drawing.SystemColors.ButtonFace
        resources.ApplyResources(Me.LicenseButton, "LicenseButton")
        Me.LicenseButton.ForeColor = System.Drawing.Color.Black
        Me.LicenseButton.Name = "LicenseButton"
        Me.LicenseButton.UseVisualStyleBackColor = False
        '
        'CheckForUpdateButton
        '
        Me.CheckForUpdateButton.BackColor = System.Drawing.SystemColors.ButtonFace
        resources.ApplyResources(Me.CheckForUpdateButton, "CheckForUpdateButton")
        Me.CheckForUpdateButton.ForeColor = System.Drawing.Color.Black
        Me.CheckForUpdateButton.Name = "CheckForUpdateButton"
        Me.CheckForUpdateButton.UseVisualStyleBackColor = False
        '
        'TableLayoutPanel1
        '
        resources.ApplyResources(Me.TableLayoutPanel1, "TableLayoutPanel1")
        Me.TableLayoutPanel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(161, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.TableLayoutPanel1.Controls.Add(Me.PictureBox1, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.SeaTools, 1, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(161, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.PictureBox1.Image = My.Resources.Resources.dalvetia2015_1c_wht_horizontal_small
        resources.ApplyResources(Me.PictureBox1, "PictureBox1")
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.TabStop = False
        '
        'SeaTools
        '
        resources.ApplyResources(Me.SeaTools, "SeaTools")
        Me.SeaTools.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(161, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.SeaTools.Name = "SeaTools"
        '
        'frmAbout
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(134, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(137, Byte), Integer))
        Me.Controls.Add(Me.OkButton)
        Me.Controls.Add(Me.LicenseButton)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.CheckForUpdateButton)
        Me.Controls.Add(Me.version)
        Me.Controls.Add(Me.AllRightsLabel)
        Me.Controls.Add(Me.ST4WLabel)
        Me.Controls.Add(Me.CopyrightLabel)
        Me.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAbout"
        Me.ShowInTaskbar = False
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents OkButton As System.Windows.Forms.Button
    Friend WithEvents CopyrightLabel As System.Windows.Forms.Label
    Friend WithEvents ST4WLabel As System.Windows.Forms.Label
    Friend WithEvents AllRightsLabel As System.Windows.Forms.Label
    Friend WithEvents version As System.Windows.Forms.Label
    Friend WithEvents LicenseButton As System.Windows.Forms.Button
    Friend WithEvents CheckForUpdateButton As System.Windows.Forms.Button
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents SeaTools As System.Windows.Forms.Label


End Class
