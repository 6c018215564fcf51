<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPrefrences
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.chkBlankDoc = New System.Windows.Forms.CheckBox()
        Me.chkCheckAuto = New System.Windows.Forms.CheckBox()
        Me.grpNew = New System.Windows.Forms.GroupBox()
        Me.rbNewBlank = New System.Windows.Forms.RadioButton()
        Me.rbNewBasic = New System.Windows.Forms.RadioButton()
        Me.rbNewAsk = New System.Windows.Forms.RadioButton()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.grpNew.SuspendLayout()
        Me.SuspendLayout()
        '
        'chkBlankDoc
        '
        Me.chkBlankDoc.AutoSize = True
        Me.chkBlankDoc.Location = New System.Drawing.Point(12, 12)
        Me.chkBlankDoc.Name = "chkBlankDoc"
        Me.chkBlankDoc.TabIndex = 0
        Me.chkBlankDoc.Text = "Start with a blank page"
        '
        'chkCheckAuto
        '
        Me.chkCheckAuto.AutoSize = True
        Me.chkCheckAuto.Location = New System.Drawing.Point(12, 35)
        Me.chkCheckAuto.Name = "chkCheckAuto"
        Me.chkCheckAuto.TabIndex = 1
        Me.chkCheckAuto.Text = "Check for updates on start"
        '
        'grpNew
        '
        Me.grpNew.Controls.Add(Me.rbNewBlank)
        Me.grpNew.Controls.Add(Me.rbNewBasic)
        Me.grpNew.Controls.Add(Me.rbNewAsk)
        Me.grpNew.Location = New System.Drawing.Point(12, 62)
        Me.grpNew.Name = "grpNew"
        Me.grpNew.Size = New System.Drawing.Size(260, 95)
        Me.grpNew.TabIndex = 2
        Me.grpNew.Text = "File > New makes"
        '
        'rbNewBlank
        '
        Me.rbNewBlank.AutoSize = True
        Me.rbNewBlank.Location = New System.Drawing.Point(10, 20)
        Me.rbNewBlank.Name = "rbNewBlank"
        Me.rbNewBlank.TabIndex = 0
        Me.rbNewBlank.Text = "A blank page"
        '
        'rbNewBasic
        '
        Me.rbNewBasic.AutoSize = True
        Me.rbNewBasic.Location = New System.Drawing.Point(10, 43)
        Me.rbNewBasic.Name = "rbNewBasic"
        Me.rbNewBasic.TabIndex = 1
        Me.rbNewBasic.Text = "A basic HTML page"
        '
        'rbNewAsk
        '
        Me.rbNewAsk.AutoSize = True
        Me.rbNewAsk.Location = New System.Drawing.Point(10, 66)
        Me.rbNewAsk.Name = "rbNewAsk"
        Me.rbNewAsk.TabIndex = 2
        Me.rbNewAsk.Text = "Ask each time"
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(116, 167)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 3
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(197, 167)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 4
        Me.btnCancel.Text = "Cancel"
        '
        'frmPrefrences
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(284, 202)
        Me.Controls.Add(Me.chkBlankDoc)
        Me.Controls.Add(Me.chkCheckAuto)
        Me.Controls.Add(Me.grpNew)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPrefrences"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Prefrences"
        Me.grpNew.ResumeLayout(False)
        Me.grpNew.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents chkBlankDoc As System.Windows.Forms.CheckBox
    Friend WithEvents chkCheckAuto As System.Windows.Forms.CheckBox
    Friend WithEvents grpNew As System.Windows.Forms.GroupBox
    Friend WithEvents rbNewBlank As System.Windows.Forms.RadioButton
    Friend WithEvents rbNewBasic As System.Windows.Forms.RadioButton
    Friend WithEvents rbNewAsk As System.Windows.Forms.RadioButton
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button

End Class
