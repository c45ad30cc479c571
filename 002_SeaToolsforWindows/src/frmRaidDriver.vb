''' <summary>
''' A dialog that reports the user's choice through DialogResult: the start button closes it with OK
''' and the close button with Cancel, for the caller to read afterwards.
''' </summary>
Public Class frmRaidDriver
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Close_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Close_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub button_Start_Click(sender As System.Object, e As System.EventArgs) Handles button_Start.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
End Class
