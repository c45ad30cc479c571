Option Compare Text

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDeviceDisplay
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDeviceDisplay))
        Me.inquiryTabControl = New System.Windows.Forms.TabControl()
        Me.btnSavetoFile = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.RichTextBox1 = New System.Windows.Forms.RichTextBox()
        Me.SuspendLayout()
        '
        'inquiryTabControl
        '
        resources.ApplyResources(Me.inquiryTabControl, "inquiryTabControl")
        Me.inquiryTabControl.Cursor = System.Windows.Forms.Cursors.Default
        Me.inquiryTabControl.Name = "inquiryTabControl"
        Me.inquiryTabControl.SelectedIndex = 0
        '
        'btnSavetoFile
        '
        resources.ApplyResources(Me.btnSavetoFile, "btnSavetoFile")
        Me.btnSavetoFile.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnSavetoFile.Name = "btnSavetoFile"
        Me.btnSavetoFile.UseVisualStyleBackColor = False
        '
        'btnClose
        '
        resources.ApplyResources(Me.btnClose, "btnClose")
        Me.btnClose.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnClose.Name = "btnClose"
        Me.btnClose.UseVisualStyleBackColor = False
        '
        'RichTextBox1
        '
        resources.ApplyResources(Me.RichTextBox1, "RichTextBox1")
        Me.RichTextBox1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.RichTextBox1.Name = "RichTextBox1"
        '
        'frmDeviceDisplay
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(134, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(137, Byte), Integer))
        Me.Controls.Add(Me.RichTextBox1)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnSavetoFile)
        Me.Controls.Add(Me.inquiryTabControl)
        Me.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.Name = "frmDeviceDisplay"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents inquiryTabControl As TabControl
    Friend WithEvents btnSavetoFile As Button
    Friend WithEvents btnClose As Button
    Friend WithEvents RichTextBox1 As System.Windows.Forms.RichTextBox
    Friend WithEvents odometerLink As LinkLabel
End Class
