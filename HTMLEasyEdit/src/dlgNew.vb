Public Class dlgNew

    Private Sub dlgNew_VisibleChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.VisibleChanged
        'Each time the dialog opens, the choice is remembered only when asked for
        chkRemember.Checked = False
    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        'Puts the chosen page into the editor, and remembers the choice for File > New
        If rbBlank.Checked = True Then
            frmMain.txtEdit.Text = ""
        Else
            frmMain.txtEdit.Text = "<html>" & vbNewLine & vbNewLine & "<head>" & vbNewLine & vbNewLine & _
            "<title>Page Title</title>" & vbNewLine & "</head>" & vbNewLine & vbNewLine & "<body>" & _
            vbNewLine & vbNewLine & "</body>" & vbNewLine & vbNewLine & "</html>"
        End If
        If chkRemember.Checked = True Then
            My.Settings.BlankMem = rbBlank.Checked
            My.Settings.unBlankMem = rbBasic.Checked
            My.Settings.Save()
        End If
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

End Class
