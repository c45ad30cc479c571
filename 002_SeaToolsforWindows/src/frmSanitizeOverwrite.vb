''' <summary>
''' Confirmation dialog that returns its choice through DialogResult: in these handlers the Cancel
''' button sets Cancel, pressing F8 sets OK, and both paths close the form.
''' </summary>
Public Class frmSanitizeOverwrite

    Private Sub CancelButton_Click(sender As Object, e As EventArgs) Handles Cancel_Button.Click
        DialogResult = Windows.Forms.DialogResult.Cancel
        Close()
    End Sub

    Private Sub frmSanitizeOverwrite_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If (e.KeyCode = Windows.Forms.Keys.F8) Then
            DialogResult = Windows.Forms.DialogResult.OK
            Close()
        End If
    End Sub
End Class
