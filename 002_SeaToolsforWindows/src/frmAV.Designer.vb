<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAV
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAV))
        Me.lblCompany = New System.Windows.Forms.Label()
        Me.lblAVCompany = New System.Windows.Forms.Label()
        Me.lblName = New System.Windows.Forms.Label()
        Me.lblAVName = New System.Windows.Forms.Label()
        Me.lblVersion = New System.Windows.Forms.Label()
        Me.lblOnAccessScan = New System.Windows.Forms.Label()
        Me.lblUpToDate = New System.Windows.Forms.Label()
        Me.lblAVVersion = New System.Windows.Forms.Label()
        Me.lblAVAcessScan = New System.Windows.Forms.Label()
        Me.lblAVUptoDate = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'lblCompany
        '
        resources.ApplyResources(Me.lblCompany, "lblCompany")
        Me.lblCompany.Name = "lblCompany"
        '
        'lblAVCompany
        '
        resources.ApplyResources(Me.lblAVCompany, "lblAVCompany")
        Me.lblAVCompany.Name = "lblAVCompany"
        '
        'lblName
        '
        resources.ApplyResources(Me.lblName, "lblName")
        Me.lblName.Name = "lblName"
        '
        'lblAVName
        '
        resources.ApplyResources(Me.lblAVName, "lblAVName")
        Me.lblAVName.Name = "lblAVName"
        '
        'lblVersion
        '
        resources.ApplyResources(Me.lblVersion, "lblVersion")
        Me.lblVersion.Name = "lblVersion"
        '
        'lblOnAccessScan
        '
        resources.ApplyResources(Me.lblOnAccessScan, "lblOnAccessScan")
        Me.lblOnAccessScan.Name = "lblOnAccessScan"
        '
        'lblUpToDate
        '
        resources.ApplyResources(Me.lblUpToDate, "lblUpToDate")
        Me.lblUpToDate.Name = "lblUpToDate"
        '
        'lblAVVersion
        '
        resources.ApplyResources(Me.lblAVVersion, "lblAVVersion")
        Me.lblAVVersion.Name = "lblAVVersion"
        '
        'lblAVAcessScan
        '
        resources.ApplyResources(Me.lblAVAcessScan, "lblAVAcessScan")
        Me.lblAVAcessScan.Name = "lblAVAcessScan"
        '
        'lblAVUptoDate
        '
        resources.ApplyResources(Me.lblAVUptoDate, "lblAVUptoDate")
        Me.lblAVUptoDate.Name = "lblAVUptoDate"
        '
        'frmAV
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(134, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(137, Byte), Integer))
        Me.Controls.Add(Me.lblAVUptoDate)
        Me.Controls.Add(Me.lblAVAcessScan)
        Me.Controls.Add(Me.lblAVVersion)
        Me.Controls.Add(Me.lblUpToDate)
        Me.Controls.Add(Me.lblOnAccessScan)
        Me.Controls.Add(Me.lblVersion)
        Me.Controls.Add(Me.lblAVName)
        Me.Controls.Add(Me.lblName)
        Me.Controls.Add(Me.lblAVCompany)
        Me.Controls.Add(Me.lblCompany)
        Me.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAV"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblCompany As System.Windows.Forms.Label
    Friend WithEvents lblAVCompany As System.Windows.Forms.Label
    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents lblAVName As System.Windows.Forms.Label
    Friend WithEvents lblVersion As System.Windows.Forms.Label
    Friend WithEvents lblOnAccessScan As System.Windows.Forms.Label
    Friend WithEvents lblUpToDate As System.Windows.Forms.Label
    Friend WithEvents lblAVVersion As System.Windows.Forms.Label
    Friend WithEvents lblAVAcessScan As System.Windows.Forms.Label
    Friend WithEvents lblAVUptoDate As System.Windows.Forms.Label
End Class
