' Implements a dialog whose Close button returns Cancel and whose link opens a driver download
' page picked by the UI language. DownloadDiagCD is public, so it can be called without the
' dialog. It maps the UI culture's two-letter code onto one of several localized pages and falls
' back to a global page.
Option Compare Text

Public Class frmDrivers

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' The caller of ShowDialog reads DialogResult to learn which button ended the dialog.
        DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Close_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Close_Button.Click
        DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub lnkDownloadCD_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkDownloadCD.LinkClicked
        DownloadDiagCD()

    End Sub

    Public Sub DownloadDiagCD()
        ' This uses the UI culture, not the formatting culture, and is lowercased before the
        ' comparisons.
        Dim languagecode As String = My.Application.UICulture.TwoLetterISOLanguageName.ToLower
        ' For example, UI culture de-AT yields "de" and opens the German page, ja-JP yields "ja"
        ' and opens the global page, and "en" opens the uk path.
        If languagecode = "en" Then
            Process.Start("http://support.oemvendor.example/uk/item/index.php?i=6917051000")
        ElseIf languagecode = "fr" Then
            Process.Start("http://support.oemvendor.example/fr/item/index.php?i=6917051000")
        ElseIf languagecode = "de" Then
            Process.Start("http://support.oemvendor.example/de/item/index.php?i=6917051000")
        ElseIf languagecode = "es" Then
            Process.Start("http://support.oemvendor.example/es/item/index.php?i=6917051000")
        ElseIf languagecode = "nl" Then
            Process.Start("http://support.oemvendor.example/nl/item/index.php?i=6917051000")
        ElseIf languagecode = "it" Then
            Process.Start("http://support.oemvendor.example/it/item/index.php?i=6917051000")
        Else
            Process.Start("http://support.oemvendor.example/global/item/index.php?i=6917051000")
        End If
    End Sub

End Class
