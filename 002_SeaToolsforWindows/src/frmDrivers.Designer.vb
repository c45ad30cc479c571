<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDrivers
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDrivers))
        Me.Close_Button = New System.Windows.Forms.Button()
        Me.txtDrivers = New System.Windows.Forms.TextBox()
        Me.lnkDownloadCD = New System.Windows.Forms.LinkLabel()
        Me.SuspendLayout()
        '
        'Close_Button
        '
        resources.ApplyResources(Me.Close_Button, "Close_Button")
        Me.Close_Button.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.Close_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close_Button.ForeColor = System.Drawing.Color.Black
        Me.Close_Button.Name = "Close_Button"
        Me.Close_Button.UseVisualStyleBackColor = False
        '
        'txtDrivers
        '
        Me.txtDrivers.BackColor = System.Drawing.Color.FromArgb(CType(CType(134, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(137, Byte), Integer))
        Me.txtDrivers.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtDrivers.ForeColor = System.Drawing.Color.WhiteSmoke
        resources.ApplyResources(Me.txtDrivers, "txtDrivers")
        Me.txtDrivers.Name = "txtDrivers"
        Me.txtDrivers.ReadOnly = True
        '
        'lnkDownloadCD
        '
        resources.ApplyResources(Me.lnkDownloadCD, "lnkDownloadCD")
        Me.lnkDownloadCD.LinkColor = System.Drawing.Color.FromArgb(CType(CType(107, Byte), Integer), CType(CType(196, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.lnkDownloadCD.Name = "lnkDownloadCD"
        Me.lnkDownloadCD.TabStop = True
        Me.lnkDownloadCD.VisitedLinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(98, Byte), Integer), CType(CType(166, Byte), Integer))
        '
        'frmDrivers
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(134, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(137, Byte), Integer))
        Me.Controls.Add(Me.lnkDownloadCD)
        Me.Controls.Add(Me.Close_Button)
        Me.Controls.Add(Me.txtDrivers)
        Me.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmDrivers"
        Me.ShowInTaskbar = False
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Close_Button As System.Windows.Forms.Button
    Friend WithEvents txtDrivers As System.Windows.Forms.TextBox
    Friend WithEvents lnkDownloadCD As System.Windows.Forms.LinkLabel
End Class
