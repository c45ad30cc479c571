<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEULA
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEULA))
        Me.Accept_Button = New System.Windows.Forms.Button()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Decline_Button = New System.Windows.Forms.Button()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.EulaDisplay = New System.Windows.Forms.RichTextBox()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Accept_Button
        '
        resources.ApplyResources(Me.Accept_Button, "Accept_Button")
        Me.Accept_Button.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.Accept_Button.ForeColor = System.Drawing.Color.Black
        Me.Accept_Button.Name = "Accept_Button"
        Me.Accept_Button.UseVisualStyleBackColor = False
        '
        'TableLayoutPanel1
        '
        resources.ApplyResources(Me.TableLayoutPanel1, "TableLayoutPanel1")
        Me.TableLayoutPanel1.Controls.Add(Me.Decline_Button, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.OK_Button, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Accept_Button, 2, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        '
        'Decline_Button
        '
        resources.ApplyResources(Me.Decline_Button, "Decline_Button")
        Me.Decline_Button.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.Decline_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Decline_Button.ForeColor = System.Drawing.Color.Black
        Me.Decline_Button.Name = "Decline_Button"
        Me.Decline_Button.UseVisualStyleBackColor = False
        '
        'OK_Button
        '
        resources.ApplyResources(Me.OK_Button, "OK_Button")
        Me.OK_Button.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.OK_Button.ForeColor = System.Drawing.Color.Black
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.UseVisualStyleBackColor = False
        '
        'EulaDisplay
        '
        resources.ApplyResources(Me.EulaDisplay, "EulaDisplay")
        Me.EulaDisplay.BackColor = System.Drawing.Color.WhiteSmoke
        Me.EulaDisplay.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.EulaDisplay.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.EulaDisplay.Name = "EulaDisplay"
        Me.EulaDisplay.ReadOnly = True
        '
        'frmEULA
        '
        Me.AcceptButton = Me.OK_Button
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(134, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(137, Byte), Integer))
        Me.CancelButton = Me.Decline_Button
        Me.Controls.Add(Me.EulaDisplay)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmEULA"
        Me.TopMost = True
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Decline_Button As System.Windows.Forms.Button
    Friend WithEvents EulaDisplay As System.Windows.Forms.RichTextBox
    Friend WithEvents Accept_Button As System.Windows.Forms.Button
End Class
