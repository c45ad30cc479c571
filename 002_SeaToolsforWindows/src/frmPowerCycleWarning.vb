Public Class frmPowerCycleWarning

    Private Sub rtbPowerCycle_TextChanged(sender As System.Object, e As System.EventArgs) Handles rtbPowerCycle.TextChanged

    End Sub

    ''' <summary>
    ''' Only checking acts here; clearing the box again leaves showPowerCycle False.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles powerCyleChecked.CheckedChanged
        If powerCyleChecked.Checked = True Then
            showPowerCycle = False
        End If
    End Sub

    Private Sub Ok_Button_Click(sender As System.Object, e As System.EventArgs) Handles Ok_Button.Click
        ' Ok_Button's designer DialogResult makes this dialog return Cancel.
        Me.Close()
    End Sub
End Class
