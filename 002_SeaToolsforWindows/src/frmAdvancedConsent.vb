''' <summary>
''' Shows a consent dialog that returns OK or Cancel to its caller; on first load it adds a link
''' covering the full text of each link label, sends the support link's target to the shell, and
''' clears the shared AdvancedMenuOpen flag on Cancel or when help opens.
''' </summary>
Public Class frmAdvancedConsent
    ''' <summary>
    ''' Keeps a second Load on the same instance from adding duplicate links.
    ''' </summary>
    Private hasLoaded As Boolean = False

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        ' Only Cancel clears the flag; OK leaves it set.
        AdvancedMenuOpen = False
        Me.Close()
    End Sub

    Private Sub frmAdvancedConsent_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If Not hasLoaded Then
            llTechnicalSupport.Links.Add(0, llTechnicalSupport.Text.Length, "www.drivevendor.example/contact/index.html")
            llHelpFile.Links.Add(0, llHelpFile.Text.Length, "MyHelpFile.DOC")
            hasLoaded = True
        End If
    End Sub

    Private Sub llTechnicalSupport_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llTechnicalSupport.LinkClicked
        Dim target As String = CStr(e.Link.LinkData)

        ' In VB, comparing a string with Nothing also matches an empty string, so a blank target
        ' is skipped.
        If target <> Nothing Then
            System.Diagnostics.Process.Start(target)
        End If
    End Sub

    Private Sub llHelpFile_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles llHelpFile.LinkClicked
        ' Show does not block, so this dialog stays open while the flag is cleared.
        frmHelp.Show()
        AdvancedMenuOpen = False
    End Sub
End Class
