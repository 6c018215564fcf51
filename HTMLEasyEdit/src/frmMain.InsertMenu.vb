' Implements the main form's Insert and Formatting menu commands and the menu path that starts the
' external updater. Most tag commands read the current selection in txtEdit, build an HTML string
' around it, and write it back through SelectedText. They then place the caret using the length of
' the opening tag plus the length of the old selection. Block-level tags put the selection on its
' own line between CR LF pairs. Colour commands write a #RRGGBB code at the caret. The update item
' calls CheckForUpdate, which clears two text files in the GetTempPath.TempPath location, writes
' the running version to one of them, and launches updater.exe; errors in these paths are caught
' and shown in a critical message box.
Imports System.IO

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "update"
    ''' <summary>
    ''' Prepares the temp files and then starts updater.exe. The version file is written and closed
    ''' before the launch, so its text is on disk before the other process starts.
    ''' </summary>
    Private Sub CheckForUpdate()
        Try
            ' Application.StartupPath is the folder of the running executable, so updater.exe is
            ' looked for next to it rather than in the current working directory.
            Dim strAppDir As String = Application.StartupPath
            ' Each delete is guarded by FileExists because My.Computer.FileSystem.DeleteFile
            ' throws when the file is not there.
            If My.Computer.FileSystem.FileExists(GetTempPath.TempPath.ToString & "version.txt") Then
                My.Computer.FileSystem.DeleteFile(GetTempPath.TempPath.ToString & "version.txt")
            End If
            If My.Computer.FileSystem.FileExists(GetTempPath.TempPath.ToString & "old-version.txt") Then
                My.Computer.FileSystem.DeleteFile(GetTempPath.TempPath.ToString & "old-version.txt")
            End If


            ' This is a System.Version object; StreamWriter.Write(Object) writes its ToString text
            ' in dotted major.minor.build.revision form.
            Dim VersionOfCurrentApp = My.Application.Info.Version
            ' StreamWriter creates the file, or overwrites it if it already exists.
            Dim sw As StreamWriter = New StreamWriter(GetTempPath.TempPath.ToString & "\old-version.txt")
            sw.Write(VersionOfCurrentApp)
            ' Closing here flushes the buffered text and releases the file handle before the next
            ' line hands control to another program.
            sw.Close()
            ' Process.Start returns without waiting for the updater, so this form keeps running
            ' while the updater works.
            Process.Start(strAppDir & "\updater.exe")
        Catch ex As Exception
            ' A failure at any step, such as a missing updater.exe, stops the sequence there; any
            ' files already deleted or written stay that way.
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub
#End Region
#Region "Formatting"
    ''' <summary>
    ''' The tag handlers below follow this pattern: wrap the selection in an opening and closing
    ''' tag, replace the selection, then put the caret just after the wrapped text, inside the
    ''' closing tag. With no selection, an empty tag pair is inserted at the caret.
    ''' </summary>
    Private Sub ssmiBold_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ssmiBold.Click
        Try
            Dim selection As String
            ' The selection is read before anything changes, because assigning SelectedText below
            ' replaces it.
            selection = txtEdit.SelectedText
            Dim tagtext As String
            Dim tagstartindex As Integer
            Dim tagselectionlength As Integer

            Dim TAG As String = "b"
            tagselectionlength = txtEdit.SelectionLength
            tagtext = "<" + TAG + ">" + selection + "</" + TAG + ">"
            tagstartindex = txtEdit.SelectionStart
            ' Setting SelectedText replaces the selected range, or inserts at the caret when the
            ' selection is empty.
            txtEdit.SelectedText = tagtext
            ' Caret offset is the 3-character "<b>" plus the selection length. For "hi" selected
            ' at index 10, the text becomes "<b>hi</b>" and the caret goes to 15, just before
            ' "</b>".
            txtEdit.SelectionStart = tagstartindex + 3 + tagselectionlength
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Inserts a bare font tag with no attributes; 6 below is the length of "&lt;font&gt;".
    ''' </summary>
    Private Sub ssmiFont_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ssmiFont.Click
        Try
            Dim selection As String
            selection = txtEdit.SelectedText
            Dim tagtext As String
            Dim tagstartindex As Integer
            Dim tagselectionlength As Integer

            Dim TAG As String = "font"
            tagselectionlength = txtEdit.SelectionLength
            tagtext = "<" + TAG + ">" + selection + "</" + TAG + ">"
            tagstartindex = txtEdit.SelectionStart
            txtEdit.SelectedText = tagtext
            txtEdit.SelectionStart = tagstartindex + 6 + tagselectionlength
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Produces "&lt;a&gt;" with no attributes, so the 3 in the caret offset is the length of
    ''' "&lt;a&gt;".
    ''' </summary>
    Private Sub ssmiAnchor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ssmiAnchor.Click
        Try
            Dim selection As String
            selection = txtEdit.SelectedText
            Dim tagtext As String
            Dim tagstartindex As Integer
            Dim tagselectionlength As Integer

            Dim TAG As String = "a"
            tagselectionlength = txtEdit.SelectionLength
            tagtext = "<" + TAG + ">" + selection + "</" + TAG + ">"
            tagstartindex = txtEdit.SelectionStart
            txtEdit.SelectedText = tagtext
            txtEdit.SelectionStart = tagstartindex + 3 + tagselectionlength
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Heading handlers H1 to H6 differ only in the tag name; every opening tag "&lt;hN&gt;" is 4
    ''' characters, hence the constant 4.
    ''' </summary>
    Private Sub ssmiH1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ssmiH1.Click
        Try
            Dim selection As String
            selection = txtEdit.SelectedText
            Dim tagtext As String
            Dim tagstartindex As Integer
            Dim tagselectionlength As Integer

            Dim TAG As String = "h1"
            tagselectionlength = txtEdit.SelectionLength
            tagtext = "<" + TAG + ">" + selection + "</" + TAG + ">"
            tagstartindex = txtEdit.SelectionStart
            txtEdit.SelectedText = tagtext
            ' For "Title" selected at index 0, the caret lands at 0 + 4 + 5 = 9, just before
            ' "</h1>".
            txtEdit.SelectionStart = tagstartindex + 4 + tagselectionlength
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub ssmiH2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ssmiH2.Click
        Try
            Dim selection As String
            selection = txtEdit.SelectedText
            Dim tagtext As String
            Dim tagstartindex As Integer
            Dim tagselectionlength As Integer

            Dim TAG As String = "h2"
            tagselectionlength = txtEdit.SelectionLength
            tagtext = "<" + TAG + ">" + selection + "</" + TAG + ">"
            tagstartindex = txtEdit.SelectionStart
            txtEdit.SelectedText = tagtext
            txtEdit.SelectionStart = tagstartindex + 4 + tagselectionlength
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub ssmiH3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ssmiH3.Click
        Try
            Dim selection As String
            selection = txtEdit.SelectedText
            Dim tagtext As String
            Dim tagstartindex As Integer
            Dim tagselectionlength As Integer

            Dim TAG As String = "h3"
            tagselectionlength = txtEdit.SelectionLength
            tagtext = "<" + TAG + ">" + selection + "</" + TAG + ">"
            tagstartindex = txtEdit.SelectionStart
            txtEdit.SelectedText = tagtext
            txtEdit.SelectionStart = tagstartindex + 4 + tagselectionlength
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub ssmiH4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ssmiH4.Click
        Try
            Dim selection As String
            selection = txtEdit.SelectedText
            Dim tagtext As String
            Dim tagstartindex As Integer
            Dim tagselectionlength As Integer

            Dim TAG As String = "h4"
            tagselectionlength = txtEdit.SelectionLength
            tagtext = "<" + TAG + ">" + selection + "</" + TAG + ">"
            tagstartindex = txtEdit.SelectionStart
            txtEdit.SelectedText = tagtext
            txtEdit.SelectionStart = tagstartindex + 4 + tagselectionlength
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub ssmiH5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ssmiH5.Click
        Try
            Dim selection As String
            selection = txtEdit.SelectedText
            Dim tagtext As String
            Dim tagstartindex As Integer
            Dim tagselectionlength As Integer

            Dim TAG As String = "h5"
            tagselectionlength = txtEdit.SelectionLength
            tagtext = "<" + TAG + ">" + selection + "</" + TAG + ">"
            tagstartindex = txtEdit.SelectionStart
            txtEdit.SelectedText = tagtext
            txtEdit.SelectionStart = tagstartindex + 4 + tagselectionlength
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' The largest heading number; the 4-character offset still holds because the tag name stays
    ''' two characters.
    ''' </summary>
    Private Sub ssmiH6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ssmiH6.Click
        Try
            Dim selection As String
            selection = txtEdit.SelectedText
            Dim tagtext As String
            Dim tagstartindex As Integer
            Dim tagselectionlength As Integer

            Dim TAG As String = "h6"
            tagselectionlength = txtEdit.SelectionLength
            tagtext = "<" + TAG + ">" + selection + "</" + TAG + ">"
            tagstartindex = txtEdit.SelectionStart
            txtEdit.SelectedText = tagtext
            txtEdit.SelectionStart = tagstartindex + 4 + tagselectionlength
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Block form: vbNewLine adds a CR LF pair, two characters, after the opening tag and again
    ''' before the closing tag.
    ''' </summary>
    Private Sub ssmiPara_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ssmiPara.Click
        Try
            Dim selection As String
            selection = txtEdit.SelectedText
            Dim tagtext As String
            Dim tagstartindex As Integer
            Dim tagselectionlength As Integer

            Dim TAG As String = "p"
            tagselectionlength = txtEdit.SelectionLength
            tagtext = "<" + TAG + ">" & vbNewLine & selection & vbNewLine + "</" + TAG + ">"
            tagstartindex = txtEdit.SelectionStart
            txtEdit.SelectedText = tagtext
            ' Offset is the 3-character "<p>", plus the selection length, plus 1. For "hi"
            ' selected at index 10, the caret is set to 10 + 3 + 2 + 1 = 16.
            txtEdit.SelectionStart = tagstartindex + 3 + tagselectionlength + 1
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub ssmiBQ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ssmiBQ.Click
        Try
            Dim selection As String
            selection = txtEdit.SelectedText
            Dim tagtext As String
            Dim tagstartindex As Integer
            Dim tagselectionlength As Integer

            Dim TAG As String = "blockquote"
            tagselectionlength = txtEdit.SelectionLength
            tagtext = "<" + TAG + ">" & vbNewLine & selection & vbNewLine + "</" + TAG + ">"
            tagstartindex = txtEdit.SelectionStart
            txtEdit.SelectedText = tagtext
            ' 12 is the length of "<blockquote>"; the same +1 as the paragraph handler follows the
            ' selection length.
            txtEdit.SelectionStart = tagstartindex + 12 + tagselectionlength + 1
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub ssmiHead_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ssmiHead.Click
        Try
            Dim selection As String
            selection = txtEdit.SelectedText
            Dim tagtext As String
            Dim tagstartindex As Integer
            Dim tagselectionlength As Integer

            Dim TAG As String = "head"
            tagselectionlength = txtEdit.SelectionLength
            tagtext = "<" + TAG + ">" & vbNewLine & selection & vbNewLine + "</" + TAG + ">"
            tagstartindex = txtEdit.SelectionStart
            txtEdit.SelectedText = tagtext
            ' 6 is the length of "<head>"; the inserted text puts the selection on its own line.
            txtEdit.SelectionStart = tagstartindex + 6 + tagselectionlength + 1
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub ssmiHTML_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ssmiHTML.Click
        Try
            Dim selection As String
            selection = txtEdit.SelectedText
            Dim tagtext As String
            Dim tagstartindex As Integer
            Dim tagselectionlength As Integer

            Dim TAG As String = "html"
            tagselectionlength = txtEdit.SelectionLength
            tagtext = "<" + TAG + ">" & vbNewLine & selection & vbNewLine + "</" + TAG + ">"
            tagstartindex = txtEdit.SelectionStart
            txtEdit.SelectedText = tagtext
            ' 6 is the length of "<html>", with the same line layout as the other block tags.
            txtEdit.SelectionStart = tagstartindex + 6 + tagselectionlength + 1
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub ssmiTitle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ssmiTitle.Click
        Try
            Dim selection As String
            selection = txtEdit.SelectedText
            Dim tagtext As String
            Dim tagstartindex As Integer
            Dim tagselectionlength As Integer

            Dim TAG As String = "title"
            tagselectionlength = txtEdit.SelectionLength
            tagtext = "<" + TAG + ">" + selection + "</" + TAG + ">"
            tagstartindex = txtEdit.SelectionStart
            txtEdit.SelectedText = tagtext
            ' Title stays inline without line breaks, so the offset is just the 7-character
            ' "<title>" plus the selection length.
            txtEdit.SelectionStart = tagstartindex + 7 + tagselectionlength
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub ssmiBody_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ssmiBody.Click
        Try
            Dim selection As String
            selection = txtEdit.SelectedText
            Dim tagtext As String
            Dim tagstartindex As Integer
            Dim tagselectionlength As Integer

            Dim TAG As String = "body"
            tagselectionlength = txtEdit.SelectionLength
            tagtext = "<" + TAG + ">" & vbNewLine & selection & vbNewLine + "</" + TAG + ">"
            tagstartindex = txtEdit.SelectionStart
            txtEdit.SelectedText = tagtext
            ' 6 is the length of "<body>", with the same block layout as head and html.
            txtEdit.SelectionStart = tagstartindex + 6 + tagselectionlength + 1
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Does not read the selection: any selected text is overwritten by the empty image tag.
    ''' </summary>
    Private Sub ssmiImage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ssmiImage.Click
        Try
            Dim tagtext As String
            Dim tagstartindex As Integer
            Dim tagselectionlength As Integer

            Dim TAG As String = "img"
            tagselectionlength = txtEdit.SelectionLength
            tagtext = "<" + TAG + "  />"
            tagstartindex = txtEdit.SelectionStart
            txtEdit.SelectedText = tagtext
            ' "<img " is 5 characters, so the caret lands between the two spaces, leaving room to
            ' type attributes.
            txtEdit.SelectionStart = tagstartindex + 5
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub ssmiComment_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ssmiComment.Click
        Try
            Dim selection As String
            selection = txtEdit.SelectedText
            Dim tagtext As String
            Dim tagstartindex As Integer
            Dim tagselectionlength As Integer

            Dim TAG As String = "--"
            tagselectionlength = txtEdit.SelectionLength
            ' Wraps the selection in comment markers "<!--" and "-->" instead of a named tag.
            tagtext = "<!" + TAG + selection + TAG + ">"
            tagstartindex = txtEdit.SelectionStart
            txtEdit.SelectedText = tagtext
            ' "<!--" (4) plus "-->" (3) gives 7, so the caret goes to the end of the inserted
            ' comment. For "hi" at 10, the text is 9 characters long and the caret is set to 19.
            txtEdit.SelectionStart = tagstartindex + tagselectionlength + 7
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub ssmiLineBreak_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ssmiLineBreak.Click
        Try
            Dim tagtext As String
            Dim tagstartindex As Integer
            Dim tagselectionlength As Integer

            Dim TAG As String = "br"
            tagselectionlength = txtEdit.SelectionLength
            ' Like the image tag, this ignores and overwrites any selection.
            tagtext = "<" + TAG + " />"
            tagstartindex = txtEdit.SelectionStart
            txtEdit.SelectedText = tagtext
            ' "<br />" is 6 characters, so the caret ends right after the inserted tag.
            txtEdit.SelectionStart = tagstartindex + 6
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub


    ''' <summary>
    ''' Converts the colour chosen in the dialog into an HTML hex code and inserts it in place of
    ''' the selection.
    ''' </summary>
    Private Sub ssmiCustomColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ssmiCustomColor.Click
        Try
            ' If the dialog is cancelled, nothing is inserted.
            If cdAddColor.ShowDialog = Windows.Forms.DialogResult.OK Then

                Dim TestColorRed As Int32 = cdAddColor.Color.R
                Dim TestColorGreen As Int32 = cdAddColor.Color.G
                Dim TestColorBlue As Int32 = cdAddColor.Color.B
                ' Hex returns uppercase digits without leading zeros; each channel is 0 to 255, so
                ' the result is one or two digits, and the checks below pad the one-digit case.
                Dim AdjustedRed As String = Hex(TestColorRed)
                Dim AdjustedGreen As String = Hex(TestColorGreen)
                Dim AdjustedBlue As String = Hex(TestColorBlue)
                If AdjustedRed.Length = 1 Then
                    AdjustedRed = "0" & AdjustedRed
                End If
                If AdjustedGreen.Length = 1 Then
                    AdjustedGreen = "0" & AdjustedGreen
                End If
                If AdjustedBlue.Length = 1 Then
                    AdjustedBlue = "0" & AdjustedBlue
                End If
                ' Example: R = 10, G = 200, B = 0 give "A", "C8" and "0", padded to "0A", "C8" and
                ' "00", which yields "#0AC800".
                Dim AdjustedResultingColor As String = "#" + AdjustedRed + AdjustedGreen + AdjustedBlue
                ' Replaces any selection with the code, just as the fixed colour items below do.
                txtEdit.SelectedText = AdjustedResultingColor
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' The preset colour items insert fixed #RRGGBB literals; FFFFFF sets all three channels to
    ''' their maximum.
    ''' </summary>
    Private Sub ssmiWhite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ssmiWhite.Click
        Try
            txtEdit.SelectedText = "#FFFFFF"
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' All three channels are zero.
    ''' </summary>
    Private Sub ssmiBlack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ssmiBlack.Click
        Try
            txtEdit.SelectedText = "#000000"
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Only the last pair, the blue channel, is at its maximum.
    ''' </summary>
    Private Sub ssmiBlue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ssmiBlue.Click
        Try
            txtEdit.SelectedText = "#0000FF"
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Only the middle pair, the green channel, is set.
    ''' </summary>
    Private Sub ssmiGreen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ssmiGreen.Click
        Try
            txtEdit.SelectedText = "#00FF00"
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Only the first pair, the red channel, is set.
    ''' </summary>
    Private Sub ssmiRed_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ssmiRed.Click
        Try
            txtEdit.SelectedText = "#FF0000"
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub


#End Region

    ''' <summary>
    ''' Needs no Try of its own, because CheckForUpdate catches and reports its own exceptions.
    ''' </summary>
    Private Sub smiUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles smiUpdate.Click
        CheckForUpdate()
    End Sub

    ''' <summary>
    ''' Leaves e.Cancel unchanged, so any file the dialog accepts closes it normally.
    ''' </summary>
    Private Sub ofdHTML_FileOk(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ofdHTML.FileOk

    End Sub
End Class
