Public Class frmFixAll
    ' This form displays a dialog over the top of the display pane
    ' warning that the repair option is very invasive. The user is
    ' allowed to accept (repair) or reject (cancel) the repair option
    ' at this point.

    Dim SerialNumber As String

    Private Sub frmFixAll_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Warning screen displays the current serial number in the caption of the disclaimer
        Me.Text = Me.Text & SerialNumber

        ' Centres the form on the primary screen's working area without adding its origin. For
        ' example, height 1040 and a form 300 high give Top = 520 - 150 = 370.
        Me.Top = System.Windows.Forms.Screen.PrimaryScreen.WorkingArea.Height / 2 - Me.Height / 2
        Me.Left = (System.Windows.Forms.Screen.PrimaryScreen.WorkingArea.Width / 2) - (Me.Width / 2)

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel

        Me.Close()
    End Sub

    ' Ensure key press F8(accept) or F12(tech override) is always captured
    ' These routines forward the key events of the controls to the
    ' form's key handler
    Private Sub richText_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles RichTextBox1.KeyDown
        Call frmFixAll_KeyDown(sender, e)
    End Sub

    Private Sub cancel_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles btnCancel.KeyDown
        Call frmFixAll_KeyDown(sender, e)
    End Sub

    Private Sub repairWarning_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lblRepairWarning.KeyDown
        Call frmFixAll_KeyDown(sender, e)
    End Sub

    Private Sub responsible_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lblResponsible.KeyDown
        Call frmFixAll_KeyDown(sender, e)
    End Sub

    ''' <summary>
    ''' KeyPreview is off for this form, so this is not wired to the form itself and relies on each
    ''' control forwarding its key events. F12 and F8 both return OK. Only F12 sets techOverRide,
    ''' and F8 leaves it unchanged.
    ''' </summary>
    Private Sub frmFixAll_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)

        If e.KeyCode = Keys.F12 Then
            PubDeclarations.techOverRide = True
            Me.DialogResult = System.Windows.Forms.DialogResult.OK

            Me.Close()

        End If

        If e.KeyCode = Keys.F8 Then
            Me.DialogResult = System.Windows.Forms.DialogResult.OK

            Me.Close()

        End If

    End Sub

    ''' <summary>
    ''' Must be called before the form loads, because Load appends the value to the caption once.
    ''' Nothing or an empty string leaves the caption unchanged.
    ''' </summary>
    Public Sub SetSerialNumber(ByVal sn As String)
        SerialNumber = sn
    End Sub

End Class
