<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFirmwarePatch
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmFirmwarePatch))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.rtbAdvancedConsent = New System.Windows.Forms.RichTextBox()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.llTechnicalSupport = New System.Windows.Forms.LinkLabel()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.Label1.Name = "Label1"
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.PictureBox1, "PictureBox1")
        Me.PictureBox1.Image = My.Resources.Resources.dialog_warning
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.TabStop = False
        '
        'rtbAdvancedConsent
        '
        Me.rtbAdvancedConsent.BackColor = System.Drawing.Color.FromArgb(CType(CType(134, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(137, Byte), Integer))
        Me.rtbAdvancedConsent.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.rtbAdvancedConsent, "rtbAdvancedConsent")
        Me.rtbAdvancedConsent.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.rtbAdvancedConsent.Name = "rtbAdvancedConsent"
        Me.rtbAdvancedConsent.ReadOnly = True
        '
        'Cancel_Button
        '
        resources.ApplyResources(Me.Cancel_Button, "Cancel_Button")
        Me.Cancel_Button.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.ForeColor = System.Drawing.Color.Black
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.UseVisualStyleBackColor = False
        '
        'llTechnicalSupport
        '
        Me.llTechnicalSupport.ActiveLinkColor = System.Drawing.Color.Red
        resources.ApplyResources(Me.llTechnicalSupport, "llTechnicalSupport")
        Me.llTechnicalSupport.LinkColor = System.Drawing.Color.FromArgb(CType(CType(107, Byte), Integer), CType(CType(196, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.llTechnicalSupport.Name = "llTechnicalSupport"
        Me.llTechnicalSupport.TabStop = True
        Me.llTechnicalSupport.VisitedLinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(98, Byte), Integer), CType(CType(166, Byte), Integer))
        '
        'frmFirmwarePatch
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(134, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(137, Byte), Integer))
        Me.Controls.Add(Me.rtbAdvancedConsent)
        Me.Controls.Add(Me.Cancel_Button)
        Me.Controls.Add(Me.llTechnicalSupport)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.PictureBox1)
        Me.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.Name = "frmFirmwarePatch"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents rtbAdvancedConsent As System.Windows.Forms.RichTextBox
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents llTechnicalSupport As System.Windows.Forms.LinkLabel

End Class
