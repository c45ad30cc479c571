''' <summary>
''' Dialog whose OK and Cancel buttons set DialogResult before closing, so a caller using ShowDialog
''' can read which one was pressed. On load it centres itself in the primary screen's working area:
''' a working height of 1040 and a form height of 300 give Top 370.
''' </summary>
Public Class frmMaxPipes

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub Label1_Click(sender As System.Object, e As System.EventArgs) Handles Label1.Click

    End Sub

    Private Sub frmMaxPipes_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Me.Top = ((Screen.PrimaryScreen.WorkingArea.Height / 2) - (Me.Height / 2))
        Me.Left = ((Screen.PrimaryScreen.WorkingArea.Width / 2) - (Me.Width / 2))
    End Sub
End Class
