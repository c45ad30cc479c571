<System.Diagnostics.CodeAnalysis.SuppressMessage("Microsoft.Naming", "CA1726")> _
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDriveWarning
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDriveWarning))
        Me.rtbDriveWarning = New System.Windows.Forms.RichTextBox()
        Me.llpatch = New System.Windows.Forms.LinkLabel()
        Me.llinfo = New System.Windows.Forms.LinkLabel()
        Me.tbSerialNumbers = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'rtbDriveWarning
        '
        Me.rtbDriveWarning.BackColor = System.Drawing.Color.FromArgb(CType(CType(134, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(137, Byte), Integer))
        resources.ApplyResources(Me.rtbDriveWarning, "rtbDriveWarning")
        Me.rtbDriveWarning.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.rtbDriveWarning.Name = "rtbDriveWarning"
        Me.rtbDriveWarning.ReadOnly = True
        '
        'llpatch
        '
        resources.ApplyResources(Me.llpatch, "llpatch")
        Me.llpatch.LinkColor = System.Drawing.Color.FromArgb(CType(CType(107, Byte), Integer), CType(CType(196, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.llpatch.Name = "llpatch"
        Me.llpatch.TabStop = True
        Me.llpatch.VisitedLinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(98, Byte), Integer), CType(CType(166, Byte), Integer))
        '
        'llinfo
        '
        resources.ApplyResources(Me.llinfo, "llinfo")
        Me.llinfo.LinkColor = System.Drawing.Color.FromArgb(CType(CType(107, Byte), Integer), CType(CType(196, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.llinfo.Name = "llinfo"
        Me.llinfo.TabStop = True
        Me.llinfo.VisitedLinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(98, Byte), Integer), CType(CType(166, Byte), Integer))
        '
        'tbSerialNumbers
        '
        Me.tbSerialNumbers.BackColor = System.Drawing.Color.FromArgb(CType(CType(134, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(137, Byte), Integer))
        Me.tbSerialNumbers.ForeColor = System.Drawing.Color.WhiteSmoke
        resources.ApplyResources(Me.tbSerialNumbers, "tbSerialNumbers")
        Me.tbSerialNumbers.Name = "tbSerialNumbers"
        Me.tbSerialNumbers.ReadOnly = True
        '
        'frmDriveWarning
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(134, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(137, Byte), Integer))
        Me.Controls.Add(Me.tbSerialNumbers)
        Me.Controls.Add(Me.llinfo)
        Me.Controls.Add(Me.llpatch)
        Me.Controls.Add(Me.rtbDriveWarning)
        Me.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frmDriveWarning"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents rtbDriveWarning As System.Windows.Forms.RichTextBox
    Friend WithEvents llpatch As System.Windows.Forms.LinkLabel
    Friend WithEvents llinfo As System.Windows.Forms.LinkLabel
    Friend WithEvents tbSerialNumbers As System.Windows.Forms.TextBox
End Class
