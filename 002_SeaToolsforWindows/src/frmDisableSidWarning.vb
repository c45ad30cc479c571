''' <summary>
''' The warning before Disable SID: frmSanitizeWarning's dialog (Cancel declines, F8 confirms) with
''' its own title and text.
''' </summary>
Public Class frmDisableSidWarning
    Inherits frmSanitizeWarning

    Public Sub New()
        Text = My.Resources.RunTimeStrings.DISABLE_SID
        RichTextBox1.Text = "Warning: disabling the SID removes the drive's self-encrypting (SED) capability. " & _
            "The drive can no longer be locked or unlocked with its security features." & vbCrLf & vbCrLf & _
            "Press F8 to disable the SID on the selected drives, or Cancel to leave them untouched."
    End Sub

End Class
