<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmWarrantyInfo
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmWarrantyInfo))
        Me.lblwvc = New System.Windows.Forms.Label
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.tlpInfo = New System.Windows.Forms.TableLayoutPanel
        Me.tbSRS = New System.Windows.Forms.TextBox
        Me.tbInfo = New System.Windows.Forms.TextBox
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.tlpWarrantyChecker = New System.Windows.Forms.TableLayoutPanel
        Me.tbWarranty = New System.Windows.Forms.TextBox
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.tbViewLog = New System.Windows.Forms.TextBox
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.tlpInfo.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.tlpWarrantyChecker.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblwvc
        '
        resources.ApplyResources(Me.lblwvc, "lblwvc")
        Me.lblwvc.ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(31, Byte), Integer), CType(CType(46, Byte), Integer))
        Me.lblwvc.Name = "lblwvc"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        resources.ApplyResources(Me.TabControl1, "TabControl1")
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(56, Byte), Integer), CType(CType(56, Byte), Integer))
        Me.TabPage1.Controls.Add(Me.tlpInfo)
        resources.ApplyResources(Me.TabPage1, "TabPage1")
        Me.TabPage1.Name = "TabPage1"
        '
        'tlpInfo
        '
        Me.tlpInfo.BackColor = System.Drawing.Color.FromArgb(CType(CType(117, Byte), Integer), CType(CType(116, Byte), Integer), CType(CType(120, Byte), Integer))
        resources.ApplyResources(Me.tlpInfo, "tlpInfo")
        Me.tlpInfo.Controls.Add(Me.tbSRS, 0, 0)
        Me.tlpInfo.Controls.Add(Me.tbInfo, 0, 0)
        Me.tlpInfo.Name = "tlpInfo"
        '
        'tbSRS
        '
        Me.tbSRS.BackColor = System.Drawing.Color.FromArgb(CType(CType(117, Byte), Integer), CType(CType(116, Byte), Integer), CType(CType(120, Byte), Integer))
        Me.tbSRS.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.tbSRS, "tbSRS")
        Me.tbSRS.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.tbSRS.Name = "tbSRS"
        Me.tbSRS.ReadOnly = True
        '
        'tbInfo
        '
        Me.tbInfo.BackColor = System.Drawing.Color.FromArgb(CType(CType(117, Byte), Integer), CType(CType(116, Byte), Integer), CType(CType(120, Byte), Integer))
        Me.tbInfo.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.tbInfo, "tbInfo")
        Me.tbInfo.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.tbInfo.Name = "tbInfo"
        Me.tbInfo.ReadOnly = True
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(56, Byte), Integer), CType(CType(56, Byte), Integer))
        Me.TabPage2.Controls.Add(Me.tlpWarrantyChecker)
        resources.ApplyResources(Me.TabPage2, "TabPage2")
        Me.TabPage2.Name = "TabPage2"
        '
        'tlpWarrantyChecker
        '
        Me.tlpWarrantyChecker.BackColor = System.Drawing.Color.FromArgb(CType(CType(117, Byte), Integer), CType(CType(116, Byte), Integer), CType(CType(120, Byte), Integer))
        resources.ApplyResources(Me.tlpWarrantyChecker, "tlpWarrantyChecker")
        Me.tlpWarrantyChecker.Controls.Add(Me.tbWarranty, 0, 0)
        Me.tlpWarrantyChecker.Name = "tlpWarrantyChecker"
        '
        'tbWarranty
        '
        Me.tbWarranty.BackColor = System.Drawing.Color.FromArgb(CType(CType(117, Byte), Integer), CType(CType(116, Byte), Integer), CType(CType(120, Byte), Integer))
        Me.tbWarranty.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.tbWarranty, "tbWarranty")
        Me.tbWarranty.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.tbWarranty.Name = "tbWarranty"
        Me.tbWarranty.ReadOnly = True
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(56, Byte), Integer), CType(CType(56, Byte), Integer))
        Me.TabPage3.Controls.Add(Me.tbViewLog)
        resources.ApplyResources(Me.TabPage3, "TabPage3")
        Me.TabPage3.Name = "TabPage3"
        '
        'tbViewLog
        '
        Me.tbViewLog.BackColor = System.Drawing.Color.FromArgb(CType(CType(117, Byte), Integer), CType(CType(116, Byte), Integer), CType(CType(120, Byte), Integer))
        Me.tbViewLog.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.tbViewLog, "tbViewLog")
        Me.tbViewLog.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.tbViewLog.Name = "tbViewLog"
        Me.tbViewLog.ReadOnly = True
        '
        'frmWarrantyInfo
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(134, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(137, Byte), Integer))
        Me.Controls.Add(Me.lblwvc)
        Me.Controls.Add(Me.TabControl1)
        Me.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frmWarrantyInfo"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.tlpInfo.ResumeLayout(False)
        Me.tlpInfo.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.tlpWarrantyChecker.ResumeLayout(False)
        Me.tlpWarrantyChecker.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblwvc As System.Windows.Forms.Label
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents tlpInfo As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents tlpSRS As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents tbInfo As System.Windows.Forms.TextBox
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents tlpWarrantyChecker As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents tbWarranty As System.Windows.Forms.TextBox
    Friend WithEvents tbViewLog As System.Windows.Forms.TextBox
    Friend WithEvents tbSRS As System.Windows.Forms.TextBox
End Class
