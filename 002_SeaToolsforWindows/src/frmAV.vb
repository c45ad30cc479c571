''' <summary>
''' Shows the antivirus product reported by avdetection when the form loads. When
''' avdetection.companyName is Nothing, the caption labels are reused to show a no-vendor message
''' and a hint, and every value label is cleared. Otherwise the company, name and version are copied
''' over. The scan and up-to-date labels show "True" or "False" from Boolean.ToString, and their
''' text colour is set to one RGB value when the flag is true and another when it is false.
''' </summary>
Public Class frmAV
    Private Sub frmAV_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If avdetection.companyName Is Nothing Then
            Me.lblCompany.Text = "No antivirus software vendor detected"
            Me.lblAVCompany.Text = vbNullString
            Me.lblName.Text = "Please consider installing antivirus software"
            Me.lblVersion.Text = "Note: Not all antivirus programs can be detected."
            Me.lblOnAccessScan.Text = vbNullString
            Me.lblUpToDate.Text = vbNullString

            Me.lblAVName.Text = vbNullString
            Me.lblAVVersion.Text = vbNullString
            Me.lblAVAcessScan.Text = vbNullString
            Me.lblAVUptoDate.Text = vbNullString
        Else
            Me.lblAVCompany.Text = avdetection.companyName
            Me.lblAVName.Text = avdetection.displayName
            Me.lblAVVersion.Text = avdetection.versionNumber

            If avdetection.onAccessScanningEnabled = True Then
                Me.lblAVAcessScan.ForeColor = Color.FromArgb(&H6E, &HBE, &H4A)
            Else
                Me.lblAVAcessScan.ForeColor = Color.FromArgb(&HDC, &H1F, &H2E)
            End If

            If avdetection.upToDate = True Then
                Me.lblAVUptoDate.ForeColor = Color.FromArgb(&H6E, &HBE, &H4A)
            Else
                Me.lblAVUptoDate.ForeColor = Color.FromArgb(&HDC, &H1F, &H2E)
            End If

            lblAVAcessScan.Text = avdetection.onAccessScanningEnabled.ToString()
            lblAVUptoDate.Text = avdetection.upToDate.ToString()
        End If
    End Sub
End Class
