Public Class frmAbout
    Private Sub OkButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OkButton.Click
        Me.Close()
    End Sub

    Private Sub LicenseButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LicenseButton.Click
        frmEULA.Show(True)
    End Sub

    Private Sub frmAbout_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Dim newCulture As New System.Globalization.CultureInfo(myCulture)
        ' ApplyResources reads the thread's UI culture, so this must come before the
        ' InitializeComponent call below.
        System.Threading.Thread.CurrentThread.CurrentUICulture = ci
        System.Threading.Thread.CurrentThread.CurrentCulture = ci
        ' Drops the controls the constructor already built, so the re-run does not add a second
        ' set.
        If Not Me.components Is Nothing Then
            Me.components.Dispose()
        End If
        Me.Controls.Clear()
        InitializeComponent()

        SeaTools.Text = My.Resources.RunTimeStrings.SEATOOLS_BANNER

        ' Positions are set after InitializeComponent, since it resets them from the resource
        ' file.
        ST4WLabel.Location = New Point(28, 87)
        CheckForUpdateButton.Location = New Point(31, 119)
        LicenseButton.Location = New Point(31, 247)
        OkButton.Location = New Point(267, 247)
        version.Location = New Point(250, 86)
        CopyrightLabel.Location = New Point(28, 174)
        CopyrightLabel.Text = My.Application.Info.Copyright
        AllRightsLabel.Location = New Point(28, 189)
    End Sub

    Private Sub version_Click(sender As System.Object, e As System.EventArgs) Handles version.Click

    End Sub
    Private Sub CheckForUpdateButton_Click(sender As System.Object, e As System.EventArgs) Handles CheckForUpdateButton.Click
        Dim updateAvailable As Boolean
        updateAvailable = IsUpdateOfST4WAvailableFromWeb()
        ' The check runs while this box is still visible, and the box stays hidden afterwards.
        Me.Hide()
        If updateAvailable Then
            frmUpdateAvailable.ShowDialog()
            frmUpdateAvailable.Close()
        Else
            frmNoUpdateAvailable.ShowDialog()
            frmNoUpdateAvailable.Close()
        End If
    End Sub
End Class
