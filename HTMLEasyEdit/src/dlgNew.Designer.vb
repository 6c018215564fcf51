<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgNew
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
        Me.rbBlank = New System.Windows.Forms.RadioButton()
        Me.rbBasic = New System.Windows.Forms.RadioButton()
        Me.chkRemember = New System.Windows.Forms.CheckBox()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'rbBlank
        '
        Me.rbBlank.AutoSize = True
        Me.rbBlank.Location = New System.Drawing.Point(12, 12)
        Me.rbBlank.Name = "rbBlank"
        Me.rbBlank.TabIndex = 0
        Me.rbBlank.Text = "Blank page"
        '
        'rbBasic
        '
        Me.rbBasic.AutoSize = True
        Me.rbBasic.Checked = True
        Me.rbBasic.Location = New System.Drawing.Point(12, 35)
        Me.rbBasic.Name = "rbBasic"
        Me.rbBasic.TabIndex = 1
        Me.rbBasic.TabStop = True
        Me.rbBasic.Text = "Basic HTML page"
        '
        'chkRemember
        '
        Me.chkRemember.AutoSize = True
        Me.chkRemember.Location = New System.Drawing.Point(12, 65)
        Me.chkRemember.Name = "chkRemember"
        Me.chkRemember.TabIndex = 2
        Me.chkRemember.Text = "Remember my choice"
        '
        'OK_Button
        '
        Me.OK_Button.Location = New System.Drawing.Point(116, 95)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(75, 23)
        Me.OK_Button.TabIndex = 3
        Me.OK_Button.Text = "OK"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(197, 95)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(75, 23)
        Me.Cancel_Button.TabIndex = 4
        Me.Cancel_Button.Text = "Cancel"
        '
        'dlgNew
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(284, 130)
        Me.Controls.Add(Me.rbBlank)
        Me.Controls.Add(Me.rbBasic)
        Me.Controls.Add(Me.chkRemember)
        Me.Controls.Add(Me.OK_Button)
        Me.Controls.Add(Me.Cancel_Button)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgNew"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "New"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents rbBlank As System.Windows.Forms.RadioButton
    Friend WithEvents rbBasic As System.Windows.Forms.RadioButton
    Friend WithEvents chkRemember As System.Windows.Forms.CheckBox
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button

End Class
