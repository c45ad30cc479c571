''' <summary>
''' Help window: how to choose drives and run the tests.
''' </summary>
Public Class frmHelp
    Inherits System.Windows.Forms.Form

    Friend WithEvents txtHelp As New System.Windows.Forms.TextBox

    Public Sub New()
        txtHelp.Multiline = True
        txtHelp.ReadOnly = True
        txtHelp.ScrollBars = ScrollBars.Vertical
        txtHelp.Dock = DockStyle.Fill
        txtHelp.Text = "Tick the drives to test in the main window, then choose a test from Basic Tests." & vbCrLf & vbCrLf &
            "SMART Check, Short and Long Drive Self Test, and Short and Long Generic read the drive and do not change its data. " &
            "Each drive's row shows the test, its progress and its result; the result is written to the drive's log " &
            "(Help > View Log File)." & vbCrLf & vbCrLf &
            "Drive Information shows the identify or inquiry data of each ticked drive and can save it to a file." & vbCrLf & vbCrLf &
            "Abort stops the running tests. Rescan looks for drives again." & vbCrLf & vbCrLf &
            "Advanced Tests and Erase can destroy data: they ask for confirmation (F8) before they start." & vbCrLf & vbCrLf &
            "System Info shows the antivirus products, the boot drive's properties and starts the system tools."
        Controls.Add(txtHelp)
        ClientSize = New System.Drawing.Size(480, 320)
        Text = "Help"
    End Sub

End Class
