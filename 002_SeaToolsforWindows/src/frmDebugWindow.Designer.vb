Option Compare Text

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDebugWindow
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDebugWindow))
        Me.rtbDebug = New System.Windows.Forms.RichTextBox()
        Me.SuspendLayout()
        '
        'rtbDebug
        '
        Me.rtbDebug.BackColor = System.Drawing.Color.FromArgb(CType(CType(117, Byte), Integer), CType(CType(116, Byte), Integer), CType(CType(120, Byte), Integer))
        Me.rtbDebug.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtbDebug.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.rtbDebug.Location = New System.Drawing.Point(0, 0)
        Me.rtbDebug.Margin = New System.Windows.Forms.Padding(2)
        Me.rtbDebug.Name = "rtbDebug"
        Me.rtbDebug.ReadOnly = True
        Me.rtbDebug.Size = New System.Drawing.Size(1004, 286)
        Me.rtbDebug.TabIndex = 0
        Me.rtbDebug.Text = ""
        '
        'frmDebugWindow
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(134, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(137, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1004, 286)
        Me.Controls.Add(Me.rtbDebug)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.Name = "frmDebugWindow"
        Me.Text = "Stxcon Messages - Dalvetia Confidential"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents rtbDebug As System.Windows.Forms.RichTextBox
End Class
