''' <summary>
''' A Windows Forms check box subclass that also holds a protected inner check box and handles that
''' inner box's Click event.
''' </summary>
Public Class DriveSelectCheckBox
    Inherits System.Windows.Forms.CheckBox

    Protected WithEvents DriveCheckBox As System.Windows.Forms.CheckBox
    Private Sub DriveCheckBox_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DriveCheckBox.Click
        If DriveCheckBox.Checked() = True Then
        End If
    End Sub
End Class
