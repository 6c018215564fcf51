''' <summary>
''' Find and replace in the main editor, built on frmMain's InString and SearchAndReplace.
''' </summary>
Public Class frmFind

    Private Sub btnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFind.Click
        'Selects the first match in the editor
        Dim text As String = frmMain.txtEdit.Text
        Dim position As Integer = frmMain.InString(text, txtFind.Text)
        If position > 0 Then
            ' InString is 1-based and Select is 0-based, so a match at 1 selects from index 0.
            frmMain.txtEdit.Select(position - 1, txtFind.Text.Length)
            frmMain.Activate()
        Else
            MsgBox("""" & txtFind.Text & """ was not found.", MsgBoxStyle.Information, "Find")
        End If
    End Sub

    Private Sub btnReplaceAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReplaceAll.Click
        Dim text As String = frmMain.txtEdit.Text
        ' The replacement ignores case, and replaces nothing when the replacement text contains
        ' the search text.
        frmMain.txtEdit.Text = frmMain.SearchAndReplace(text, txtFind.Text, txtReplace.Text)
    End Sub

End Class
