''' <summary>
''' Each handler sets DialogResult to OK or Cancel and closes the form, so ShowDialog returns that
''' value to the calling code.
''' </summary>
Public Class frmAbortingDSTs

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

End Class
