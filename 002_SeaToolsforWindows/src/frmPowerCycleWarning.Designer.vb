<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPowerCycleWarning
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPowerCycleWarning))
        Me.rtbPowerCycle = New System.Windows.Forms.RichTextBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Ok_Button = New System.Windows.Forms.Button()
        Me.powerCyleChecked = New System.Windows.Forms.CheckBox()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'rtbPowerCycle
        '
        Me.rtbPowerCycle.BackColor = System.Drawing.Color.FromArgb(CType(CType(134, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(137, Byte), Integer))
        Me.rtbPowerCycle.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.rtbPowerCycle, "rtbPowerCycle")
        Me.rtbPowerCycle.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.rtbPowerCycle.Name = "rtbPowerCycle"
        Me.rtbPowerCycle.ReadOnly = True
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.PictureBox1, "PictureBox1")
        Me.PictureBox1.Image = My.Resources.Resources.dialog_warning
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.TabStop = False
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(31, Byte), Integer), CType(CType(46, Byte), Integer))
        Me.Label1.Name = "Label1"
        '
        'Ok_Button
        '
        resources.ApplyResources(Me.Ok_Button, "Ok_Button")
        Me.Ok_Button.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.Ok_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Ok_Button.ForeColor = System.Drawing.Color.Black
        Me.Ok_Button.Name = "Ok_Button"
        Me.Ok_Button.UseVisualStyleBackColor = False
        '
        'powerCyleChecked
        '
        resources.ApplyResources(Me.powerCyleChecked, "powerCyleChecked")
        Me.powerCyleChecked.Name = "powerCyleChecked"
        Me.powerCyleChecked.UseVisualStyleBackColor = True
        '
        'frmPowerCycleWarning
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(134, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(137, Byte), Integer))
        Me.Controls.Add(Me.powerCyleChecked)
        Me.Controls.Add(Me.Ok_Button)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.rtbPowerCycle)
        Me.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Name = "frmPowerCycleWarning"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents rtbPowerCycle As System.Windows.Forms.RichTextBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Ok_Button As System.Windows.Forms.Button
    Friend WithEvents powerCyleChecked As System.Windows.Forms.CheckBox
End Class
