<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmHelp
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
        Me.txtHelp = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'txtHelp
        '
        Me.txtHelp.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtHelp.Multiline = True
        Me.txtHelp.ReadOnly = True
        Me.txtHelp.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtHelp.Text = "Tick the drives to test in the main window, then choose a test from Basic Tests." & vbCrLf & vbCrLf &
            "SMART Check, Short and Long Drive Self Test, and Short and Long Generic read the drive and do not change its data. " &
            "Each drive's row shows the test, its progress and its result; the result is written to the drive's log " &
            "(Help > View Log File)." & vbCrLf & vbCrLf &
            "Drive Information shows the identify or inquiry data of each ticked drive and can save it to a file." & vbCrLf & vbCrLf &
            "Abort stops the running tests. Rescan looks for drives again." & vbCrLf & vbCrLf &
            "Advanced Tests and Erase can destroy data: they ask for confirmation (F8) before they start." & vbCrLf & vbCrLf &
            "System Info shows the antivirus products, the boot drive's properties and starts the system tools."
        '
        'frmHelp
        '
        Me.ClientSize = New System.Drawing.Size(480, 320)
        Me.Controls.Add(Me.txtHelp)
        Me.Text = "Help"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtHelp As System.Windows.Forms.TextBox
End Class
