' Builds a warning dialog that lists the serial numbers returned by
' frmCALDEVIAMain.GetInfectedSerialNumbers and offers two web links. On load, both link labels are
' hidden, given their text and a single link each, and then shown again. The URL is stored as each
' link's LinkData. The click handlers read it back and pass it to Process.Start, which lets the
' shell open it in the default browser.
Option Compare Text

Public Class frmDriveWarning

    Private Sub llFWRepair_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        For item As Integer = 1 To PubDeclarations.deviceCount

        Next item
    End Sub


    Private Sub frmDriveWarning_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'turn both off

        Me.llpatch.Visible = False
        Me.llinfo.Visible = False

        'LINKING Section This is done in code to take into account the languages text where the link position changes in sentences.
        'Firmware Information Link
        llinfo.Text = "Firmware Information"
        ' The link starts at 0 and spans the full length of the text set just above, so the whole
        ' label is clickable; if the text changes, the link range must change with it.
        Me.llinfo.Links.Add(0, Me.llinfo.Text.Length, "http://support.vendor.example/crm/selfservice/search.jsp?DocId=207931")

        Dim infectedSerials As ArrayList = frmCALDEVIAMain.GetInfectedSerialNumbers()
        ' Each serial is appended and followed by a space, so serials A and B give "A B " with a
        ' trailing space; with an empty list the box is left unchanged.
        For i As Integer = 0 To infectedSerials.Count - 1
            tbSerialNumbers.Text &= infectedSerials(i) & " "
        Next

        ' Serial Number Checker Tool
        llpatch.Text = "Serial Number Checker"
        Me.llpatch.Links.Add(0, Me.llpatch.Text.Length, "https://apps.vendor.example/rms_af_srl_chk/")

        'turn both on
        Me.llpatch.Visible = True
        Me.llinfo.Visible = True
    End Sub


    Private Sub llinfo_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llinfo.LinkClicked
        Dim target As String
        target = e.Link.LinkData
        ' In VB, a String compared to Nothing treats Nothing as the empty string, so both a null
        ' and an empty LinkData skip the launch.
        If target <> Nothing Then
            Process.Start(target)
        End If
    End Sub

    Private Sub llfirmware_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        Dim target As String
        target = e.Link.LinkData
        If target <> Nothing Then
            Process.Start(target)
        End If
    End Sub

    Private Sub llpatch_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llpatch.LinkClicked
        Dim target As String
        target = e.Link.LinkData
        If target <> Nothing Then
            Process.Start(target)
        End If
    End Sub

End Class
