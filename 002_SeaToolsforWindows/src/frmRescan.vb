' On load, the form switches the thread's culture and UI culture to ci, rebuilds all its controls
' under that culture, then fades itself in.
Imports System.Threading
Imports SeaToolsforWindows.PubDeclarations
Partial Public Class frmRescan

    Private Sub frmRescan_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Thread.CurrentThread.CurrentUICulture = ci
        Thread.CurrentThread.CurrentCulture = ci
        Me.Cursor = Cursors.WaitCursor

        ' Controls are rebuilt so resources reload under ci; the old ones are disposed.
        If components IsNot Nothing Then
            components.Dispose()
        End If
        ' ToArray copies the list first, since disposing a control removes it from Controls during
        ' the loop.
        For Each old As Control In Me.Controls.Cast(Of Control)().ToArray()
            old.Dispose()
        Next
        Me.Controls.Clear()

        InitializeComponent()

        Dim fadeSteps As Integer = 50

        For i As Long = 0 To fadeSteps
            My.Application.DoEvents()
            ' Opacity climbs 0, 0.02 … 1.0 over 51 passes, and DoEvents lets each step repaint.
            Me.Opacity = i / fadeSteps
        Next
    End Sub
End Class
