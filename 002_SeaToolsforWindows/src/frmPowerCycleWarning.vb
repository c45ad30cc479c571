''' <summary>
''' A warning dialog whose checkbox sets showPowerCycle to the inverse of its checked state, so
''' ticking it turns the flag off; OK closes the dialog.
''' </summary>
Public Class frmPowerCycleWarning

    Private Sub rtbPowerCycle_TextChanged(sender As System.Object, e As System.EventArgs) Handles rtbPowerCycle.TextChanged

    End Sub

    ''' <summary>
    ''' Clearing the box again shows the warning again.
    ''' </summary>
    Private Sub powerCyleChecked_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles powerCyleChecked.CheckedChanged
        showPowerCycle = Not powerCyleChecked.Checked
    End Sub

    Private Sub Ok_Button_Click(sender As System.Object, e As System.EventArgs) Handles Ok_Button.Click
        Me.Close()
    End Sub
End Class
