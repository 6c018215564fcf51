Imports System.Drawing.Printing
Imports System.IO
Imports System.IO.Path
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    Public Delegate Sub ChangeTextsSafe(length As Long, position As Integer, percent As Integer, speed As Double)
    Public Delegate Sub DownloadCompleteSafe(cancelled As Boolean)

    Private Sub smiConvert_Click(sender As System.Object, e As System.EventArgs) Handles smiConvert.Click
        ''http://www.codeproject.com/Articles/131812/RTF-HTML-conversion-toolkit-for-NET-and-MONO
        Try

            If My.Settings.SaveSTS = True Then

                'Get RTF file
                If ofdRTF.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    Dim converter2 As New RTFtoHTML() ' RTF parsing class
                    Dim c2html As New RichTextBox

                    'LoadFile work around, for variable filepath
                    c2html.LoadFile(ofdRTF.FileName)

                    ' The converter gets RTF markup, not a path, so the file goes through a
                    ' RichTextBox first. LoadFile(path) reads the file as RTF and throws if it is not
                    ' valid RTF; the message box below shows that.
                    converter2.rtf = c2html.Rtf
                    c2html.Dispose()

                    'Convert rtf to html
                    txtEdit.Text = converter2.html

                    'Show html file name in form title
                    Me.Text = (ofdRTF.SafeFileName & " - " & My.Application.Info.Title.ToString & " v" & My.Application.Info.Version.Major.ToString & "." & My.Application.Info.Version.Minor.ToString)

                    'Shows rtf file path;name in status bar
                    lblFileName1.Text = ofdRTF.FileName

                    ' The converted text is not on disk yet, so it counts as unsaved and has no path:
                    ' closing asks first, and Save asks for a file name.
                    My.Settings.OnceSaved = False
                    My.Settings.SaveSTS = False
                End If

            Else
                Dim result As MsgBoxResult
                ' Yes saves and then converts, No converts without saving, and Cancel leaves the
                ' editor unchanged.
                result = MsgBox("Do you wish to save your changes?", MsgBoxStyle.YesNoCancel)
                If result = vbYes Then
                    If My.Settings.OnceSaved = True Then
                        ' StreamWriter(path) replaces any existing file at SaveName rather than
                        ' appending.
                        Dim sw1 As New StreamWriter(SaveName)
                        sw1.Write(txtEdit.Text)
                        sw1.Close()
                    Else
                        ' Cancelling this dialog ends here, so the unsaved text is kept.
                        If sfdHTML.ShowDialog = DialogResult.OK Then
                            'Set the SaveName var to whatever filepath the user chose in dialog box
                            SaveName = sfdHTML.FileName
                            Dim sw1 As New StreamWriter(SaveName)
                            sw1.Write(txtEdit.Text)
                            sw1.Close()

                            'Show html file name in form title
                            Me.Text = (sfdHTML.FileName & " - " & My.Application.Info.Title.ToString & " v" & My.Application.Info.Version.Major.ToString & "." & My.Application.Info.Version.Minor.ToString)

                            'Shows html file path;name in status bar
                            lblFileName1.Text = sfdHTML.FileName
                        Else
                            Exit Sub
                        End If
                    End If


                    'Get RTF file
                    Dim converter As RTFtoHTML
                    'create rtb outside of ofd loop
                    Dim rtb As RichTextBox
                    ' Cancelling here leaves the editor text, title and both flags unchanged.
                    If ofdRTF.ShowDialog() = Windows.Forms.DialogResult.OK Then
                        converter = New RTFtoHTML() ' RTF parsing class
                        rtb = New RichTextBox

                        'LoadFile work around, for variable filepath
                        rtb.LoadFile(ofdRTF.FileName)

                        converter.rtf = rtb.Rtf
                        rtb.Dispose()

                        'Convert rtf to html
                        txtEdit.Text = converter.html

                        'Show html file name in form title
                        Me.Text = (ofdRTF.SafeFileName & " - " & My.Application.Info.Title.ToString & " v" & My.Application.Info.Version.Major.ToString & "." & My.Application.Info.Version.Minor.ToString)

                        'Shows rtf file path;name in status bar
                        lblFileName1.Text = ofdRTF.FileName

                        My.Settings.OnceSaved = False
                        My.Settings.SaveSTS = False
                    End If


                ElseIf result = vbNo Then
                    'Get RTF file
                    Dim converter As RTFtoHTML
                    'create rtb outside of ofd loop
                    Dim rtb As RichTextBox
                    If ofdRTF.ShowDialog() = Windows.Forms.DialogResult.OK Then
                        converter = New RTFtoHTML() ' RTF parsing class
                        rtb = New RichTextBox

                        'LoadFile work around, for variable filepath
                        rtb.LoadFile(ofdRTF.FileName)

                        converter.rtf = rtb.Rtf
                        rtb.Dispose()

                        'Convert rtf to html
                        txtEdit.Text = converter.html

                        'Show html file name in form title
                        Me.Text = (ofdRTF.SafeFileName & " - " & My.Application.Info.Title.ToString & " v" & My.Application.Info.Version.Major.ToString & "." & My.Application.Info.Version.Minor.ToString)

                        'Shows rtf file path;name in status bar
                        lblFileName1.Text = ofdRTF.FileName

                        My.Settings.OnceSaved = False
                        My.Settings.SaveSTS = False
                    End If
                ElseIf result = vbCancel Then
                    'Do nothing
                End If

            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub ssmiCustomTag_Click(sender As System.Object, e As System.EventArgs) Handles ssmiCustomTag.Click
        Try
            Dim message As String = "Enter string you wish to tag."
            Dim tagName As String
            ' Selection start is captured before Text is reassigned, because replacing Text resets
            ' the selection and caret.
            Dim sts As Integer = txtEdit.SelectionStart

            ' InputBox returns "" both for empty input and for Cancel, and either one leaves the
            ' text unchanged.
            tagName = InputBox(message, "String Tagger.")
            If tagName = "" Then
                'do nothing
            Else
                Dim tagl As Integer = tagName.Length
                ' An empty tag pair goes in at the caret; any selected text stays where it was
                ' rather than being wrapped.
                txtEdit.Text = txtEdit.Text.Insert(txtEdit.SelectionStart, "<" & tagName & "></" & tagName & ">")
                ' Places the caret between the two tags: 2 covers "<" and ">". With tag "b" at
                ' position 10, "<b></b>" is inserted at 10 and the caret lands at 13.
                txtEdit.SelectionStart = sts + (2 + tagl)
            End If
        Catch ex As Exception
            ' Any failure in the insert is shown to the user instead of propagating.
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

#Region "Button Regions"
    '
    '  Prevent Doubled Code in ToolStripButtons
    '
    Private Sub NewToolStripButton2_Click(sender As System.Object, e As System.EventArgs)
        ' Menu handlers called from these buttons get Nothing for sender and e, so they must not
        ' read either. Handlers without a Handles clause run only if they are attached elsewhere.
        smiNew_Click(Nothing, Nothing)
    End Sub

    Private Sub SaveToolStripButton2_Click(sender As System.Object, e As System.EventArgs)
        smiSave_Click(Nothing, Nothing)
    End Sub

    Private Sub PrintToolStripButton2_Click(sender As System.Object, e As System.EventArgs)
        smiPrint_Click(Nothing, Nothing)
    End Sub

    Private Sub CutToolStripButton2_Click(sender As System.Object, e As System.EventArgs)
        smiCut_Click(Nothing, Nothing)
    End Sub

    Private Sub CopyToolStripButton2_Click(sender As System.Object, e As System.EventArgs)
        smiCopy_Click(Nothing, Nothing)
    End Sub

    Private Sub PasteToolStripButton2_Click(sender As System.Object, e As System.EventArgs)
        smiPaste_Click(Nothing, Nothing)
    End Sub

    Private Sub HelpToolStripButton2_Click(sender As System.Object, e As System.EventArgs)
        smiHelp_Click(Nothing, Nothing)
    End Sub

    Private Sub OpenToolStripButton2_Click(sender As System.Object, e As System.EventArgs)
        smiOpen_Click(Nothing, Nothing)
    End Sub

    Private Sub NewToolStripButton2_Click_1(sender As System.Object, e As System.EventArgs)
        smiNew_Click(Nothing, Nothing)
    End Sub

    Private Sub OpenToolStripButton2_Click_1(sender As System.Object, e As System.EventArgs)
        smiOpen_Click(Nothing, Nothing)
    End Sub

    Private Sub SaveToolStripButton2_Click_1(sender As System.Object, e As System.EventArgs)
        smiSave_Click(Nothing, Nothing)
    End Sub

    Private Sub PrintToolStripButton2_Click_1(sender As System.Object, e As System.EventArgs)
        smiPrint_Click(Nothing, Nothing)
    End Sub

    Private Sub CutToolStripButton2_Click_1(sender As System.Object, e As System.EventArgs)
        smiCut_Click(Nothing, Nothing)
    End Sub

    Private Sub CopyToolStripButton2_Click_1(sender As System.Object, e As System.EventArgs)
        smiCopy_Click(Nothing, Nothing)
    End Sub

    Private Sub PasteToolStripButton2_Click_1(sender As System.Object, e As System.EventArgs)
        smiPaste_Click(Nothing, Nothing)
    End Sub

    Private Sub HelpToolStripButton2_Click_1(sender As System.Object, e As System.EventArgs)
        smiHelp_Click(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' The "3" buttons are the ones bound by Handles; each forwards to the matching menu handler.
    ''' </summary>
    Private Sub HelpToolStripButton3_Click(sender As System.Object, e As System.EventArgs) Handles HelpToolStripButton3.Click
        smiHelp_Click(Nothing, Nothing)
    End Sub

    Private Sub PasteToolStripButton3_Click(sender As System.Object, e As System.EventArgs) Handles PasteToolStripButton3.Click
        smiPaste_Click(Nothing, Nothing)
    End Sub

    Private Sub CopyToolStripButton3_Click(sender As System.Object, e As System.EventArgs) Handles CopyToolStripButton3.Click
        smiCopy_Click(Nothing, Nothing)
    End Sub

    Private Sub CutToolStripButton3_Click(sender As System.Object, e As System.EventArgs) Handles CutToolStripButton3.Click
        smiCut_Click(Nothing, Nothing)
    End Sub

    Private Sub PrintToolStripButton3_Click(sender As System.Object, e As System.EventArgs) Handles PrintToolStripButton3.Click
        smiPrint_Click(Nothing, Nothing)
    End Sub

    Private Sub SaveToolStripButton3_Click(sender As System.Object, e As System.EventArgs) Handles SaveToolStripButton3.Click
        smiSave_Click(Nothing, Nothing)
    End Sub

    Private Sub OpenToolStripButton3_Click(sender As System.Object, e As System.EventArgs) Handles OpenToolStripButton3.Click
        smiOpen_Click(Nothing, Nothing)
    End Sub

    Private Sub NewToolStripButton3_Click(sender As System.Object, e As System.EventArgs) Handles NewToolStripButton3.Click
        smiNew_Click(Nothing, Nothing)
    End Sub

#End Region

    Private Sub lblCheckForUpdates1_Click(sender As Object, e As EventArgs) Handles lblCheckForUpdates1.Click
        CheckForUpdate()
    End Sub

    Private Sub cmsHTMLEdit_Opening(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles cmsHTMLEdit.Opening

    End Sub
End Class
