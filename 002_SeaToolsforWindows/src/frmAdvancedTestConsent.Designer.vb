<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAdvancedTestConsent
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAdvancedTestConsent))
        Me.txtWarningLabel = New System.Windows.Forms.Label()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.rtbAdvancedConsent = New System.Windows.Forms.RichTextBox()
        Me.llTechnicalSupport = New System.Windows.Forms.LinkLabel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtWarningLabel
        '
        resources.ApplyResources(Me.txtWarningLabel, "txtWarningLabel")
        Me.txtWarningLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(31, Byte), Integer), CType(CType(46, Byte), Integer))
        Me.txtWarningLabel.Name = "txtWarningLabel"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.Cancel_Button.ForeColor = System.Drawing.Color.Black
        resources.ApplyResources(Me.Cancel_Button, "Cancel_Button")
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.UseVisualStyleBackColor = False
        '
        'rtbAdvancedConsent
        '
        Me.rtbAdvancedConsent.BackColor = System.Drawing.Color.FromArgb(CType(CType(134, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(137, Byte), Integer))
        Me.rtbAdvancedConsent.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.rtbAdvancedConsent.ForeColor = System.Drawing.Color.WhiteSmoke
        resources.ApplyResources(Me.rtbAdvancedConsent, "rtbAdvancedConsent")
        Me.rtbAdvancedConsent.Name = "rtbAdvancedConsent"
        Me.rtbAdvancedConsent.ReadOnly = True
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
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.PictureBox1, "PictureBox1")
        Me.PictureBox1.Image = My.Resources.Resources.dialog_warning
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.TabStop = False
        '
        'frmAdvancedTestConsent
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(134, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(137, Byte), Integer))
        Me.ControlBox = False
        Me.Controls.Add(Me.llTechnicalSupport)
        Me.Controls.Add(Me.rtbAdvancedConsent)
        Me.Controls.Add(Me.Cancel_Button)
        Me.Controls.Add(Me.txtWarningLabel)
        Me.Controls.Add(Me.PictureBox1)
        Me.ForeColor = System.Drawing.Color.Red
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAdvancedTestConsent"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.TopMost = True
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtWarningLabel As System.Windows.Forms.Label
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents rtbAdvancedConsent As System.Windows.Forms.RichTextBox
    Friend WithEvents llTechnicalSupport As System.Windows.Forms.LinkLabel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
End Class
