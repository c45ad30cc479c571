' Each form reads its layout from its own .resx when it is built; a form whose resources are
' missing cannot open, and one whose layout is missing leaves controls outside the window.
Public Class FormResourceTestsA

    <Fact>
    Public Sub EachFormOpensWithItsControlsInsideIt()
        Dim makers As New List(Of Func(Of Windows.Forms.Form)) From {
            Function() New frmAbout, Function() New frmAdvancedTestConsent, Function() New frmAutomatedTest,
            Function() New frmAV, Function() New frmAbortTests, Function() New frmAbortingDSTs,
            Function() New frmAdvancedConsent, Function() New frmBootDriveProperties, Function() New frmCryptoErase,
            Function() New frmDebugWindow, Function() New frmDeviceDisplay, Function() New frmDriveWarning,
            Function() New frmDrivers}
        Dim faults As New List(Of String)
        For Each make As Func(Of Windows.Forms.Form) In makers
            Try
                Using f As Windows.Forms.Form = make()
                    If f.Text = "" Then faults.Add(f.Name & " has no title")
                    Call CheckInside(f, faults)
                End Using
            Catch ex As Exception
                faults.Add(ex.GetBaseException().Message)
            End Try
        Next
        Assert.True(faults.Count = 0, String.Join(vbLf, faults))
    End Sub

    Private Sub CheckInside(ByVal parent As Windows.Forms.Control, ByVal faults As List(Of String))
        For Each c As Windows.Forms.Control In parent.Controls
            If Not parent.ClientRectangle.Contains(c.Bounds) Then
                faults.Add(parent.FindForm().Name & "." & c.Name & " at " & c.Bounds.ToString() & " lies outside " & parent.Name)
            End If
            Call CheckInside(c, faults)
        Next
    End Sub

End Class
