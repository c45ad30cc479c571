' A consent dialog for advanced tests: F8 returns OK and closes it, while Cancel returns Cancel
' and clears PubDeclarations.AdvancedMenuOpen. The support link opens the URL stored in its link
' data. Text comparison governs this file's string compares, including the URL check.
Option Compare Text
Public Class frmAdvancedTestConsent
    ''' <summary>
    ''' Set on the first load, so a reshown instance keeps a single link.
    ''' </summary>
    Private hasLoaded As Boolean = False
    Private Sub frmAdvancedTestConsent_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = System.Windows.Forms.Keys.F8 Then
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        End If
    End Sub
    Private Sub frmAdvancedTestConsent_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        If Not hasLoaded Then
            ' The link spans characters 0 to Text.Length, so the whole label is clickable.
            Me.llTechnicalSupport.Links.Add(0, Me.llTechnicalSupport.Text.Length, "www.drivemaker.example/contact/index.html")
            hasLoaded = True
        End If
    End Sub
    Private Sub Cancel_Button_Click(sender As System.Object, e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        PubDeclarations.AdvancedMenuOpen = False
        Me.Close()
    End Sub
    Private Sub llTechnicalSupport_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llTechnicalSupport.LinkClicked
        Dim url As String = e.Link.LinkData
        If url <> Nothing Then
            Process.Start(url)
        End If
    End Sub
End Class
