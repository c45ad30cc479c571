<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCachePages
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
        Me.drivePreferncedTabPage = New System.Windows.Forms.TabControl()
        Me.SuspendLayout()
        '
        'drivePreferncedTabPage
        '
        Me.drivePreferncedTabPage.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.drivePreferncedTabPage.Location = New System.Drawing.Point(12, 14)
        Me.drivePreferncedTabPage.Name = "drivePreferncedTabPage"
        Me.drivePreferncedTabPage.SelectedIndex = 0
        Me.drivePreferncedTabPage.Size = New System.Drawing.Size(740, 483)
        Me.drivePreferncedTabPage.TabIndex = 0
        '
        'frmCachePages
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(772, 516)
        Me.Controls.Add(Me.drivePreferncedTabPage)
        Me.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.Name = "frmCachePages"
        Me.Text = "Drive Preferences"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents drivePreferncedTabPage As System.Windows.Forms.TabControl
End Class
