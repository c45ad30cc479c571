<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmErase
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmErase))
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.rtbEraseConsent = New System.Windows.Forms.RichTextBox()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.OverWriteEraseAfterTest = New System.Windows.Forms.CheckBox()
        Me.llTechnicalSupport = New System.Windows.Forms.LinkLabel()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.PictureBox1, "PictureBox1")
        Me.PictureBox1.Image = My.Resources.Resources.dialog_warning
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.TabStop = False
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(31, Byte), Integer), CType(CType(46, Byte), Integer))
        Me.Label2.Name = "Label2"
        '
        'rtbEraseConsent
        '
        Me.rtbEraseConsent.BackColor = System.Drawing.Color.FromArgb(CType(CType(134, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(137, Byte), Integer))
        Me.rtbEraseConsent.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.rtbEraseConsent.ForeColor = System.Drawing.Color.WhiteSmoke
        resources.ApplyResources(Me.rtbEraseConsent, "rtbEraseConsent")
        Me.rtbEraseConsent.Name = "rtbEraseConsent"
        Me.rtbEraseConsent.ReadOnly = True
        '
        'Cancel_Button
        '
        Me.Cancel_Button.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.Cancel_Button.ForeColor = System.Drawing.Color.Black
        resources.ApplyResources(Me.Cancel_Button, "Cancel_Button")
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.UseVisualStyleBackColor = False
        '
        'OverWriteEraseAfterTest
        '
        resources.ApplyResources(Me.OverWriteEraseAfterTest, "OverWriteEraseAfterTest")
        Me.OverWriteEraseAfterTest.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.OverWriteEraseAfterTest.Name = "OverWriteEraseAfterTest"
        Me.OverWriteEraseAfterTest.UseVisualStyleBackColor = True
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
        'frmErase
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(134, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(137, Byte), Integer))
        Me.ControlBox = False
        Me.Controls.Add(Me.llTechnicalSupport)
        Me.Controls.Add(Me.OverWriteEraseAfterTest)
        Me.Controls.Add(Me.Cancel_Button)
        Me.Controls.Add(Me.rtbEraseConsent)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.PictureBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmErase"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.TopMost = True
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents rtbEraseConsent As System.Windows.Forms.RichTextBox
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents OverWriteEraseAfterTest As System.Windows.Forms.CheckBox
    Friend WithEvents llTechnicalSupport As System.Windows.Forms.LinkLabel
End Class
