' Confirmation dialog that closes with OK when F8 is pressed and with Cancel from the cancel
' button. Only cancelling clears the shared PubDeclarations.AdvancedMenuOpen flag. The caller
' reads DialogResult to decide whether to go ahead.
Option Compare Text

Public Class frmCryptoErase

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        PubDeclarations.AdvancedMenuOpen = False
        Close()
    End Sub

    Private Sub frmCryptoErase_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        If e.KeyCode = Keys.F8 Then
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
            Close()
        End If

    End Sub

    ''' <summary>
    ''' Repeats the form's F8 check for keys pressed while TextBox1 has focus.
    ''' </summary>
    Private Sub TextBox1_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyDown

        If e.KeyCode = Keys.F8 Then
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
            Close()
        End If

    End Sub
End Class
