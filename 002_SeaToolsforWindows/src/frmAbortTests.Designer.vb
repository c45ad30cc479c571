<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAbortTests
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
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAbortTests))
    Me.OK_Button = New System.Windows.Forms.Button()
    Me.RichTextBox1 = New System.Windows.Forms.RichTextBox()
    Me.SuspendLayout()
    '
    'OK_Button
    '
    resources.ApplyResources(Me.OK_Button, "OK_Button")
    Me.OK_Button.BackColor = System.Drawing.SystemColors.ButtonFace
    Me.OK_Button.ForeColor = System.Drawing.Color.Black
    Me.OK_Button.Name = "OK_Button"
    Me.OK_Button.UseVisualStyleBackColor = False
    '
    'RichTextBox1
    '
    Me.RichTextBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(134, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(137, Byte), Integer))
    Me.RichTextBox1.BorderStyle = System.Windows.Forms.BorderStyle.None
    resources.ApplyResources(Me.RichTextBox1, "RichTextBox1")
    Me.RichTextBox1.ForeColor = System.Drawing.Color.WhiteSmoke
    Me.RichTextBox1.Name = "RichTextBox1"
    Me.RichTextBox1.ReadOnly = True
    '
    'frmAbortTests
    '
    resources.ApplyResources(Me, "$this")
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
    Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(134, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(137, Byte), Integer))
    Me.Controls.Add(Me.RichTextBox1)
    Me.Controls.Add(Me.OK_Button)
    Me.ForeColor = System.Drawing.Color.WhiteSmoke
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
    Me.MaximizeBox = False
    Me.MinimizeBox = False
    Me.Name = "frmAbortTests"
    Me.ShowInTaskbar = False
    Me.TopMost = True
    Me.ResumeLayout(False)

    End Sub
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents RichTextBox1 As System.Windows.Forms.RichTextBox

End Class
