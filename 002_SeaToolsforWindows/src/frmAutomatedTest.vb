''' <summary>
''' A plain form that only closes when Button1 is clicked; its load and text-changed handlers are
''' empty.
''' </summary>
Public Class frmAutomatedTest
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub
    Private Sub frmAutomatedTest_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

    End Sub
    Private Sub textBox_TextChanged(sender As System.Object, e As System.EventArgs) Handles textBox.TextChanged

    End Sub
End Class
