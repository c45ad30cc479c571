' Confirms an erase action. F8 returns OK, and Cancel returns Cancel and also clears
' PubDeclarations.AdvancedMenuOpen. The checkbox copies its state straight into the shared
' PubDeclarations.over_write_Erase, so other code sees the choice without reading this form.
Option Compare Text

Public Class frmErase

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub frmErase_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' Only F8 confirms; every other key is ignored and the dialog stays open.
        If e.KeyCode = Keys.F8 Then
            DialogResult = System.Windows.Forms.DialogResult.OK
            Me.Close()
        End If
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        DialogResult = System.Windows.Forms.DialogResult.Cancel
        ' The flag is reset only on the cancel path; closing with OK leaves it unchanged.
        PubDeclarations.AdvancedMenuOpen = False
        Me.Close()
    End Sub

    Private Sub llTechnicalSupport_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llTechnicalSupport.LinkClicked
        Dim target As String
        target = e.Link.LinkData
        If target <> Nothing Then
            Process.Start(target)
        End If
    End Sub

    Private Sub OverWriteEraseAfterTest_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OverWriteEraseAfterTest.CheckedChanged
        ' The shared flag is written on every toggle, so it keeps the last checked state even if
        ' the dialog is then cancelled.
        If OverWriteEraseAfterTest.Checked = True Then
            PubDeclarations.over_write_Erase = True
        Else
            PubDeclarations.over_write_Erase = False
        End If
    End Sub
End Class
