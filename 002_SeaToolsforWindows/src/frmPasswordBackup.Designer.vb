<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPasswordBackup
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPasswordBackup))
        Me.lblYear = New System.Windows.Forms.Label()
        Me.lblFirstName = New System.Windows.Forms.Label()
        Me.lblZip = New System.Windows.Forms.Label()
        Me.tbYear = New System.Windows.Forms.TextBox()
        Me.tbFirstName = New System.Windows.Forms.TextBox()
        Me.tbZip = New System.Windows.Forms.TextBox()
        Me.btnButton = New System.Windows.Forms.Button()
        Me.lblWarning = New System.Windows.Forms.Label()
        Me.lblPassword = New System.Windows.Forms.Label()
        Me.tbPassword = New System.Windows.Forms.TextBox()
        Me.saveDialogPassword = New System.Windows.Forms.SaveFileDialog()
        Me.openDialogPassword = New System.Windows.Forms.OpenFileDialog()
        Me.lblretypepassword = New System.Windows.Forms.Label()
        Me.tbrtpassword = New System.Windows.Forms.TextBox()
        Me.lblPasswordMatch = New System.Windows.Forms.Label()
        Me.gbPwSelect = New System.Windows.Forms.GroupBox()
        Me.rbMaster = New System.Windows.Forms.RadioButton()
        Me.rbUser = New System.Windows.Forms.RadioButton()
        Me.gbDrives = New System.Windows.Forms.GroupBox()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.gbPwSelect.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblYear
        '
        resources.ApplyResources(Me.lblYear, "lblYear")
        Me.lblYear.Name = "lblYear"
        '
        'lblFirstName
        '
        resources.ApplyResources(Me.lblFirstName, "lblFirstName")
        Me.lblFirstName.Name = "lblFirstName"
        '
        'lblZip
        '
        resources.ApplyResources(Me.lblZip, "lblZip")
        Me.lblZip.Name = "lblZip"
        '
        'tbYear
        '
        Me.tbYear.BackColor = System.Drawing.Color.WhiteSmoke
        resources.ApplyResources(Me.tbYear, "tbYear")
        Me.tbYear.Name = "tbYear"
        '
        'tbFirstName
        '
        Me.tbFirstName.BackColor = System.Drawing.Color.WhiteSmoke
        resources.ApplyResources(Me.tbFirstName, "tbFirstName")
        Me.tbFirstName.Name = "tbFirstName"
        '
        'tbZip
        '
        Me.tbZip.BackColor = System.Drawing.Color.WhiteSmoke
        resources.ApplyResources(Me.tbZip, "tbZip")
        Me.tbZip.Name = "tbZip"
        '
        'btnButton
        '
        Me.btnButton.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnButton.ForeColor = System.Drawing.Color.Black
        resources.ApplyResources(Me.btnButton, "btnButton")
        Me.btnButton.Name = "btnButton"
        Me.btnButton.UseVisualStyleBackColor = False
        '
        'lblWarning
        '
        resources.ApplyResources(Me.lblWarning, "lblWarning")
        Me.lblWarning.Name = "lblWarning"
        '
        'lblPassword
        '
        resources.ApplyResources(Me.lblPassword, "lblPassword")
        Me.lblPassword.Name = "lblPassword"
        '
        'tbPassword
        '
        Me.tbPassword.BackColor = System.Drawing.Color.WhiteSmoke
        resources.ApplyResources(Me.tbPassword, "tbPassword")
        Me.tbPassword.Name = "tbPassword"
        '
        'saveDialogPassword
        '
        Me.saveDialogPassword.DefaultExt = "pwb"
        Me.saveDialogPassword.FileName = "*.pwb"
        resources.ApplyResources(Me.saveDialogPassword, "saveDialogPassword")
        '
        'openDialogPassword
        '
        resources.ApplyResources(Me.openDialogPassword, "openDialogPassword")
        '
        'lblretypepassword
        '
        resources.ApplyResources(Me.lblretypepassword, "lblretypepassword")
        Me.lblretypepassword.Name = "lblretypepassword"
        '
        'tbrtpassword
        '
        Me.tbrtpassword.BackColor = System.Drawing.Color.WhiteSmoke
        resources.ApplyResources(Me.tbrtpassword, "tbrtpassword")
        Me.tbrtpassword.Name = "tbrtpassword"
        '
        'lblPasswordMatch
        '
        resources.ApplyResources(Me.lblPasswordMatch, "lblPasswordMatch")
        Me.lblPasswordMatch.Name = "lblPasswordMatch"
        '
        'gbPwSelect
        '
        Me.gbPwSelect.Controls.Add(Me.rbMaster)
        Me.gbPwSelect.Controls.Add(Me.rbUser)
        Me.gbPwSelect.ForeColor = System.Drawing.Color.WhiteSmoke
        resources.ApplyResources(Me.gbPwSelect, "gbPwSelect")
        Me.gbPwSelect.Name = "gbPwSelect"
        Me.gbPwSelect.TabStop = False
        '
        'rbMaster
        '
        resources.ApplyResources(Me.rbMaster, "rbMaster")
        Me.rbMaster.Name = "rbMaster"
        Me.rbMaster.UseVisualStyleBackColor = True
        '
        'rbUser
        '
        resources.ApplyResources(Me.rbUser, "rbUser")
        Me.rbUser.Checked = True
        Me.rbUser.Name = "rbUser"
        Me.rbUser.TabStop = True
        Me.rbUser.UseVisualStyleBackColor = True
        '
        'gbDrives
        '
        Me.gbDrives.ForeColor = System.Drawing.Color.WhiteSmoke
        resources.ApplyResources(Me.gbDrives, "gbDrives")
        Me.gbDrives.Name = "gbDrives"
        Me.gbDrives.TabStop = False
        '
        'btnSave
        '
        Me.btnSave.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnSave.ForeColor = System.Drawing.Color.Black
        resources.ApplyResources(Me.btnSave, "btnSave")
        Me.btnSave.Name = "btnSave"
        Me.btnSave.UseVisualStyleBackColor = False
        '
        'frmPasswordBackup
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(134, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(137, Byte), Integer))
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.gbDrives)
        Me.Controls.Add(Me.gbPwSelect)
        Me.Controls.Add(Me.lblPasswordMatch)
        Me.Controls.Add(Me.tbrtpassword)
        Me.Controls.Add(Me.lblretypepassword)
        Me.Controls.Add(Me.tbPassword)
        Me.Controls.Add(Me.lblPassword)
        Me.Controls.Add(Me.lblWarning)
        Me.Controls.Add(Me.btnButton)
        Me.Controls.Add(Me.tbZip)
        Me.Controls.Add(Me.tbFirstName)
        Me.Controls.Add(Me.tbYear)
        Me.Controls.Add(Me.lblZip)
        Me.Controls.Add(Me.lblFirstName)
        Me.Controls.Add(Me.lblYear)
        Me.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "frmPasswordBackup"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.gbPwSelect.ResumeLayout(False)
        Me.gbPwSelect.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblYear As System.Windows.Forms.Label
    Friend WithEvents lblFirstName As System.Windows.Forms.Label
    Friend WithEvents lblZip As System.Windows.Forms.Label
    Friend WithEvents tbYear As System.Windows.Forms.TextBox
    Friend WithEvents tbFirstName As System.Windows.Forms.TextBox
    Friend WithEvents tbZip As System.Windows.Forms.TextBox
    Friend WithEvents btnButton As System.Windows.Forms.Button
    Friend WithEvents lblWarning As System.Windows.Forms.Label
    Friend WithEvents lblPassword As System.Windows.Forms.Label
    Friend WithEvents tbPassword As System.Windows.Forms.TextBox
    Friend WithEvents saveDialogPassword As System.Windows.Forms.SaveFileDialog
    Friend WithEvents openDialogPassword As System.Windows.Forms.OpenFileDialog
    Friend WithEvents lblretypepassword As System.Windows.Forms.Label
    Friend WithEvents tbrtpassword As System.Windows.Forms.TextBox
    Friend WithEvents lblPasswordMatch As System.Windows.Forms.Label
    Friend WithEvents gbPwSelect As System.Windows.Forms.GroupBox
    Friend WithEvents rbMaster As System.Windows.Forms.RadioButton
    Friend WithEvents rbUser As System.Windows.Forms.RadioButton
    Friend WithEvents gbDrives As System.Windows.Forms.GroupBox
    Friend WithEvents btnSave As System.Windows.Forms.Button
End Class
