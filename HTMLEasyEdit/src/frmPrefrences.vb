''' <summary>
''' Keeps a preferences dialog in step with My.Settings: whenever its visibility changes, the
''' controls are refilled from the saved values, and OK writes them back, saves and closes with
''' DialogResult.OK. The three new-document choices are held in two flags, and both False means ask.
''' </summary>
Public Class frmPrefrences

    Private Sub frmPrefrences_VisibleChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.VisibleChanged
        'Shows the saved preferences each time the dialog opens
        chkBlankDoc.Checked = My.Settings.BlankDoc
        chkCheckAuto.Checked = My.Settings.CheckAuto
        rbNewBlank.Checked = My.Settings.BlankMem
        ' If both flags are True, BlankMem wins and only rbNewBlank is checked; pressing OK then
        ' stores unBlankMem as False.
        rbNewBasic.Checked = My.Settings.unBlankMem And Not My.Settings.BlankMem
        rbNewAsk.Checked = Not (My.Settings.BlankMem Or My.Settings.unBlankMem)
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        My.Settings.BlankDoc = chkBlankDoc.Checked
        My.Settings.CheckAuto = chkCheckAuto.Checked
        My.Settings.BlankMem = rbNewBlank.Checked
        My.Settings.unBlankMem = rbNewBasic.Checked
        My.Settings.Save()
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

End Class
