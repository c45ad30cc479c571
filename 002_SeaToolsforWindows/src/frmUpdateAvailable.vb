''' <summary>
''' Update-notice dialog: the OK button closes it with an OK result. Clicking the link label opens
''' the support page through the shell and then closes the form without setting a result itself.
''' </summary>
Public Class frmUpdateAvailable

    Private Sub OK_Button_Click(sender As Object, e As EventArgs) Handles OK_Button.Click
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(sender As Object, e As EventArgs)
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub txtUpdateAvailable_TextChanged(sender As Object, e As EventArgs) Handles txtUpdateAvailable.TextChanged

    End Sub

    Private Sub ST4W_Link_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles ST4W_Link.LinkClicked
        Process.Start("http://www.vendor.example/support/seatools-win")
        Me.Close()
    End Sub
End Class
