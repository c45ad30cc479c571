<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAdvancedConsent
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAdvancedConsent))
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.tbAdvancedFeatures = New System.Windows.Forms.TextBox()
        Me.llTechnicalSupport = New System.Windows.Forms.LinkLabel()
        Me.llHelpFile = New System.Windows.Forms.LinkLabel()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        resources.ApplyResources(Me.TableLayoutPanel1, "TableLayoutPanel1")
        Me.TableLayoutPanel1.Controls.Add(Me.OK_Button, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Cancel_Button, 1, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        '
        'OK_Button
        '
        resources.ApplyResources(Me.OK_Button, "OK_Button")
        Me.OK_Button.Name = "OK_Button"
        '
        'Cancel_Button
        '
        resources.ApplyResources(Me.Cancel_Button, "Cancel_Button")
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Name = "Cancel_Button"
        '
        'tbAdvancedFeatures
        '
        Me.tbAdvancedFeatures.BackColor = System.Drawing.SystemColors.Control
        Me.tbAdvancedFeatures.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.tbAdvancedFeatures, "tbAdvancedFeatures")
        Me.tbAdvancedFeatures.Name = "tbAdvancedFeatures"
        '
        'llTechnicalSupport
        '
        Me.llTechnicalSupport.ActiveLinkColor = System.Drawing.Color.Red
        resources.ApplyResources(Me.llTechnicalSupport, "llTechnicalSupport")
        Me.llTechnicalSupport.Name = "llTechnicalSupport"
        Me.llTechnicalSupport.TabStop = True
        '
        'llHelpFile
        '
        resources.ApplyResources(Me.llHelpFile, "llHelpFile")
        Me.llHelpFile.Name = "llHelpFile"
        Me.llHelpFile.TabStop = True
        '
        'frmAdvancedConsent
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ControlBox = False
        Me.Controls.Add(Me.llHelpFile)
        Me.Controls.Add(Me.llTechnicalSupport)
        Me.Controls.Add(Me.tbAdvancedFeatures)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAdvancedConsent"
        Me.ShowInTaskbar = False
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents tbAdvancedFeatures As System.Windows.Forms.TextBox
    Friend WithEvents llTechnicalSupport As System.Windows.Forms.LinkLabel
    Friend WithEvents llHelpFile As System.Windows.Forms.LinkLabel
    Friend WithEvents drivePrefs As TorroLix.DrivePreferences
End Class
