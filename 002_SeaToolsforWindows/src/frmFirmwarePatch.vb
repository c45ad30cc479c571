' A dialog that closes with OK when F8 is pressed or with Cancel from its button, and opens the
' target of a technical support link.
Option Compare Text
Public Class frmFirmwarePatch

    ' Press F8 to exit/accept the dialog
    Private Sub frmFirmwarePatch_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F8 Then
            Me.DialogResult = System.Windows.Forms.DialogResult.OK

            Me.Close()
        End If
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel

        Me.Close()
    End Sub

    Private Sub llTechnicalSupport_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llTechnicalSupport.LinkClicked
        Dim url As String

        url = e.Link.LinkData
        ' Under Option Compare Text, Nothing compares equal to an empty string, so missing or
        ' empty link data is skipped and no process is started.
        If url <> Nothing Then
            System.Diagnostics.Process.Start(url)
        End If
    End Sub

End Class
