<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmSanitizeOverwrite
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSanitizeOverwrite))
        Me.InvertBetweenPasses = New System.Windows.Forms.CheckBox()
        Me.NumberOfPasses = New System.Windows.Forms.ComboBox()
        Me.InvertLabel = New System.Windows.Forms.Label()
        Me.NumPassesLabel = New System.Windows.Forms.Label()
        Me.RichTextBox1 = New System.Windows.Forms.RichTextBox()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'InvertBetweenPasses
        '
        resources.ApplyResources(Me.InvertBetweenPasses, "InvertBetweenPasses")
        Me.InvertBetweenPasses.Name = "InvertBetweenPasses"
        Me.InvertBetweenPasses.UseVisualStyleBackColor = True
        Me.InvertBetweenPasses.UseWaitCursor = True
        '
        'NumberOfPasses
        '
        Me.NumberOfPasses.FormattingEnabled = True
        Me.NumberOfPasses.Items.AddRange(New Object() {resources.GetString("NumberOfPasses.Items"), resources.GetString("NumberOfPasses.Items1"), resources.GetString("NumberOfPasses.Items2"), resources.GetString("NumberOfPasses.Items3"), resources.GetString("NumberOfPasses.Items4"), resources.GetString("NumberOfPasses.Items5"), resources.GetString("NumberOfPasses.Items6"), resources.GetString("NumberOfPasses.Items7"), resources.GetString("NumberOfPasses.Items8"), resources.GetString("NumberOfPasses.Items9"), resources.GetString("NumberOfPasses.Items10"), resources.GetString("NumberOfPasses.Items11"), resources.GetString("NumberOfPasses.Items12"), resources.GetString("NumberOfPasses.Items13"), resources.GetString("NumberOfPasses.Items14"), resources.GetString("NumberOfPasses.Items15")})
        resources.ApplyResources(Me.NumberOfPasses, "NumberOfPasses")
        Me.NumberOfPasses.Name = "NumberOfPasses"
        Me.NumberOfPasses.UseWaitCursor = True
        '
        'InvertLabel
        '
        resources.ApplyResources(Me.InvertLabel, "InvertLabel")
        Me.InvertLabel.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.InvertLabel.Name = "InvertLabel"
        Me.InvertLabel.UseWaitCursor = True
        '
        'NumPassesLabel
        '
        resources.ApplyResources(Me.NumPassesLabel, "NumPassesLabel")
        Me.NumPassesLabel.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.NumPassesLabel.Name = "NumPassesLabel"
        Me.NumPassesLabel.UseWaitCursor = True
        '
        'RichTextBox1
        '
        Me.RichTextBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(31, Byte), Integer), CType(CType(46, Byte), Integer))
        Me.RichTextBox1.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.RichTextBox1, "RichTextBox1")
        Me.RichTextBox1.Name = "RichTextBox1"
        Me.RichTextBox1.ReadOnly = True
        Me.RichTextBox1.UseWaitCursor = True
        '
        'Cancel_Button
        '
        resources.ApplyResources(Me.Cancel_Button, "Cancel_Button")
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.UseVisualStyleBackColor = True
        Me.Cancel_Button.UseWaitCursor = True
        '
        'frmSanitizeOverwrite
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(134, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(137, Byte), Integer))
        Me.Controls.Add(Me.Cancel_Button)
        Me.Controls.Add(Me.RichTextBox1)
        Me.Controls.Add(Me.NumPassesLabel)
        Me.Controls.Add(Me.InvertLabel)
        Me.Controls.Add(Me.NumberOfPasses)
        Me.Controls.Add(Me.InvertBetweenPasses)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSanitizeOverwrite"
        Me.TopMost = True
        Me.UseWaitCursor = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents InvertBetweenPasses As System.Windows.Forms.CheckBox
    Friend WithEvents NumberOfPasses As System.Windows.Forms.ComboBox
    Friend WithEvents InvertLabel As System.Windows.Forms.Label
    Friend WithEvents NumPassesLabel As System.Windows.Forms.Label
    Friend WithEvents RichTextBox1 As System.Windows.Forms.RichTextBox
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
End Class
