<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDiagnosticRules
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
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.btnTemp1 = New System.Windows.Forms.Button
        Me.btnReadCell = New System.Windows.Forms.Button
        Me.btnRead2 = New System.Windows.Forms.Button
        Me.btnSet2 = New System.Windows.Forms.Button
        Me.btnSet = New System.Windows.Forms.Button
        Me.btnRead = New System.Windows.Forms.Button
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.OK_Button = New System.Windows.Forms.Button
        Me.Cancel_Button = New System.Windows.Forms.Button
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(12, 12)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(749, 508)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.btnTemp1)
        Me.TabPage1.Controls.Add(Me.btnReadCell)
        Me.TabPage1.Controls.Add(Me.btnRead2)
        Me.TabPage1.Controls.Add(Me.btnSet2)
        Me.TabPage1.Controls.Add(Me.btnSet)
        Me.TabPage1.Controls.Add(Me.btnRead)
        Me.TabPage1.Controls.Add(Me.TextBox1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(741, 482)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Diagnostic Criteria"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'btnTemp1
        '
        Me.btnTemp1.Location = New System.Drawing.Point(555, 6)
        Me.btnTemp1.Name = "btnTemp1"
        Me.btnTemp1.Size = New System.Drawing.Size(180, 26)
        Me.btnTemp1.TabIndex = 11
        Me.btnTemp1.Text = "Temp 1"
        Me.btnTemp1.UseVisualStyleBackColor = True
        '
        'btnReadCell
        '
        Me.btnReadCell.Location = New System.Drawing.Point(183, 335)
        Me.btnReadCell.Name = "btnReadCell"
        Me.btnReadCell.Size = New System.Drawing.Size(180, 26)
        Me.btnReadCell.TabIndex = 10
        Me.btnReadCell.Text = "Read Cell"
        Me.btnReadCell.UseVisualStyleBackColor = True
        '
        'btnRead2
        '
        Me.btnRead2.Location = New System.Drawing.Point(378, 260)
        Me.btnRead2.Name = "btnRead2"
        Me.btnRead2.Size = New System.Drawing.Size(180, 26)
        Me.btnRead2.TabIndex = 9
        Me.btnRead2.Text = "Read2"
        Me.btnRead2.UseVisualStyleBackColor = True
        '
        'btnSet2
        '
        Me.btnSet2.Location = New System.Drawing.Point(378, 228)
        Me.btnSet2.Name = "btnSet2"
        Me.btnSet2.Size = New System.Drawing.Size(180, 26)
        Me.btnSet2.TabIndex = 8
        Me.btnSet2.Text = "Set2"
        Me.btnSet2.UseVisualStyleBackColor = True
        '
        'btnSet
        '
        Me.btnSet.Location = New System.Drawing.Point(183, 228)
        Me.btnSet.Name = "btnSet"
        Me.btnSet.Size = New System.Drawing.Size(180, 26)
        Me.btnSet.TabIndex = 7
        Me.btnSet.Text = "Set"
        Me.btnSet.UseVisualStyleBackColor = True
        '
        'btnRead
        '
        Me.btnRead.Location = New System.Drawing.Point(183, 260)
        Me.btnRead.Name = "btnRead"
        Me.btnRead.Size = New System.Drawing.Size(180, 26)
        Me.btnRead.TabIndex = 6
        Me.btnRead.Text = "Read"
        Me.btnRead.UseVisualStyleBackColor = True
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(189, 197)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(174, 20)
        Me.TextBox1.TabIndex = 5
        '
        'TabPage2
        '
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(741, 482)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Classes"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.Location = New System.Drawing.Point(621, 535)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(67, 23)
        Me.OK_Button.TabIndex = 2
        Me.OK_Button.Text = "OK"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(694, 535)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(67, 23)
        Me.Cancel_Button.TabIndex = 3
        Me.Cancel_Button.Text = "Cancel"
        '
        'frmDiagnosticRules
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(772, 570)
        Me.Controls.Add(Me.OK_Button)
        Me.Controls.Add(Me.Cancel_Button)
        Me.Controls.Add(Me.TabControl1)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(788, 606)
        Me.MinimumSize = New System.Drawing.Size(788, 606)
        Me.Name = "frmDiagnosticRules"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.Text = "Diagnostic Rules and Parameters"
        Me.TopMost = True
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents btnRead2 As System.Windows.Forms.Button
    Friend WithEvents btnSet2 As System.Windows.Forms.Button
    Friend WithEvents btnSet As System.Windows.Forms.Button
    Friend WithEvents btnRead As System.Windows.Forms.Button
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents btnReadCell As System.Windows.Forms.Button
    Friend WithEvents btnTemp1 As System.Windows.Forms.Button

End Class
