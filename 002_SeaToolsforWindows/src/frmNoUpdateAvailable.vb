''' <summary>
''' Dialog saying no update exists; OK closes it with DialogResult.OK.
''' </summary>
Public Class frmNoUpdateAvailable

    Private Sub OK_Button_Click(sender As Object, e As EventArgs) Handles OK_Button.Click
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

End Class
