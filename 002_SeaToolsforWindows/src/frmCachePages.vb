' Lets the user add tab pages to the drivePreferncedTabPage tab control, each holding a new
' DrivePreferences control. When the form closes, that control's children are cleared. The
' remaining handlers are empty.
Imports TorroLix

Public Class frmCachePages

    Private Sub frmCachePages_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Button1_Click_2(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim preferences As DrivePreferences
        Dim newpage As TabPage

        preferences = New DrivePreferences()
        newpage = New TabPage()
        newpage.Controls.Add(preferences)
        ' Plus binds tighter than &, so the count is incremented before it is joined to the text.
        ' With two tabs present, the new tab is titled "Tab 3".
        newpage.Text = "Tab " & drivePreferncedTabPage.TabPages.Count + 1
        drivePreferncedTabPage.TabPages.Add(newpage)
    End Sub

    Private Sub frmCachePages_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        drivePreferncedTabPage.Controls.Clear()
        e.Cancel = False
    End Sub

End Class
