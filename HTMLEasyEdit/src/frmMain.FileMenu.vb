' Handles the main editor window's file lifecycle: on load it picks the start document and
' restores layout and view settings, and it opens, saves and prints the editor text and asks about
' saving when the window closes. Two persisted settings steer the file paths. SaveSTS, when not
' True, makes Open and closing ask whether to save, and OnceSaved decides whether a save writes
' straight to SaveName or first asks for a name in the save dialog. Open, Save and Save As, on
' success, set SaveName, the window title, the file label, both flags and BaseSTG, a base tag that
' points at the file's folder. Printing passes the text through StringToPrint to the PrintPage
' handler, which uses it up page by page, while the remaining handlers forward context-menu and
' toolbar clicks, toggle the toolbar and open other dialogs.
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs for every close, including the one from smiExit's Me.Close, and setting e.Cancel to
    ''' True keeps the form open. The window-size step below runs after the prompt whatever the
    ''' answer, so the size is stored even when the close is cancelled.
    ''' </summary>
    Private Sub frmMain_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            ' SaveSTS not True means the text may hold unsaved changes, and when it is True the
            ' form closes with no prompt.
            If My.Settings.SaveSTS <> True Then
                Select Case MsgBox("Do you wish to save your changes?", vbYesNoCancel)
                    Case Is = vbYes
                        ' The close stays cancelled until the text is written, so a cancelled
                        ' save dialog or a failed write keeps the window and its text.
                        e.Cancel = True
                        ' OnceSaved means SaveName already holds a path, so the text overwrites
                        ' that file with no dialog.
                        If My.Settings.OnceSaved = True Then
                            Dim file1 As New IO.StreamWriter(SaveName)
                            file1.Write(txtEdit.Text)
                            file1.Close()
                            e.Cancel = False
                        Else
                            If sfdHTML.ShowDialog = DialogResult.OK Then
                                SaveName = sfdHTML.FileName
                                Dim file2 As New IO.StreamWriter(SaveName)
                                file2.Write(txtEdit.Text)
                                file2.Close()
                                e.Cancel = False
                                ' The title shows the full path here, while Save and Save As put
                                ' only the file name in the title.
                                Me.Text = sfdHTML.FileName & " - " & My.Application.Info.Title.ToString() & " v" & My.Application.Info.Version.Major.ToString() & "." & My.Application.Info.Version.Minor.ToString()
                                lblFileName1.Text = sfdHTML.FileName
                            End If
                        End If
                    ' No closes the window without writing anything.
                    Case Is = vbNo
                        e.Cancel = False
                    Case Is = vbCancel
                        e.Cancel = True
                End Select
            Else
                e.Cancel = False
            End If

            ' Height and width are stored only for a normal window, so maximizing or minimizing
            ' keeps the last restored size for the next start.
            If WindowState = FormWindowState.Maximized Then
                My.Settings.Maximized = True
                My.Settings.Save()
                My.Settings.Reload()
            ElseIf WindowState = FormWindowState.Normal Then
                My.Settings.Maximized = False
                My.Settings.Height = Me.Height
                My.Settings.Width = Me.Width
                My.Settings.Save()
                My.Settings.Reload()
            End If
        Catch ex As Exception
            ' A failure writing the file or the settings shows as a critical message box instead
            ' of leaving the close event as an exception.
            MsgBox(ex.Message, vbCritical)
        End Try
    End Sub

    ''' <summary>
    ''' Chooses the start document, then restores the window layout and view options from settings,
    ''' asks the first-run update question and may check for updates.
    ''' </summary>
    Private Sub frmMain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Command() returns everything after the program name as one string, so a path given
            ' at start-up arrives here, and an empty string means no file was given.
            Dim FirstOpen As String = Command()
            If FirstOpen <> "" Then
                ' Quotes are stripped before the path is used, because a path containing spaces
                ' arrives wrapped in quotes.
                FirstOpen = Replace(FirstOpen, """", "")
                ' BaseSTG gets the file's folder with a trailing backslash, for example
                ' C:\Sites\a.html gives <base href="C:\Sites\" /> followed by a newline.
                Dim LCDIR As String = System.IO.Path.GetDirectoryName(FirstOpen) & "\"
                Dim filename As String = IO.Path.GetFileName(FirstOpen)
                BaseSTG = "<base href=""" & LCDIR & """ />" & vbNewLine

                ' A missing or unreadable file throws here and skips the rest of Load, including
                ' the window and view settings below.
                Dim file As New IO.StreamReader(FirstOpen)
                txtEdit.Text = file.ReadToEnd()
                file.Close()
                SaveName = FirstOpen
                My.Settings.OnceSaved = True
                lblFileName1.Text = FirstOpen
                Me.Text = filename & " - " & My.Application.Info.Title.ToString() & " v" & My.Application.Info.Version.Major.ToString() & "." & My.Application.Info.Version.Minor.ToString()
            Else
                ' With BlankDoc the text starts empty and the title and label are left unchanged,
                ' otherwise a skeleton page is inserted and the document is named Untitled.
                If My.Settings.BlankDoc = True Then
                    txtEdit.Text = ""
                    My.Settings.OnceSaved = False
                Else
                    txtEdit.Text = "<html>" & vbNewLine & vbNewLine & "<head>" & vbNewLine & vbNewLine & "<title>Page Title</title>" & vbNewLine & "</head>" & vbNewLine & vbNewLine & "<body>" & vbNewLine & vbNewLine & "</body>" & vbNewLine & vbNewLine & "</html>"
                    lblFileName1.Text = "Untitled"
                    Me.Text = "Untitled - " & My.Application.Info.Title.ToString() & " v" & My.Application.Info.Version.Major.ToString() & "." & My.Application.Info.Version.Minor.ToString()
                    My.Settings.OnceSaved = False

                    ' Each vbNewLine is two characters, so 6 for the opening html tag, plus 4,
                    ' plus 6 for the head tag, plus 4, plus 25 for the title line, plus 2, plus 7
                    ' for the closing head tag, plus 4 gives 58. That puts the caret just before
                    ' the body tag.
                    txtEdit.SelectionStart = 58
                End If
            End If

            ' When the window is maximized, Height and Width are not applied, so the stored
            ' restored size stays in settings for the next close in a normal window.
            If My.Settings.Maximized = True Then
                Me.WindowState = FormWindowState.Maximized
            Else
                My.Settings.SaveSTS = True
                Me.Height = My.Settings.Height
                Me.Width = My.Settings.Width
                My.Settings.Save()
                My.Settings.Reload()
            End If

            ' SaveSTS is set True after the document is chosen, so a fresh start, whether a
            ' template or a file from the command line, counts as saved and closing without edits
            ' gives no prompt.
            My.Settings.SaveSTS = True

            ' Word wrap, the status strip and the toolbar are restored from their settings, and
            ' their menu check marks are set to match.
            If My.Settings.WWOn = True Then
                txtEdit.WordWrap = True
                Me.smiWordWrap.Checked = True
            Else
                txtEdit.WordWrap = False
                Me.smiWordWrap.Checked = False
            End If

            If My.Settings.SSOn = True Then
                SS1.Visible = True
                Me.smiStatusStrip.Checked = True
            Else
                SS1.Visible = False
                Me.smiStatusStrip.Checked = False
            End If

            ' smiEasyToolbar_Click reads this check mark to decide which way to toggle, so it must
            ' agree with ToolStrip1.Visible.
            If My.Settings.ETBOn = True Then
                ToolStrip1.Visible = True
                smiEasyToolbar.Checked = True
            Else
                ToolStrip1.Visible = False
                smiEasyToolbar.Checked = False
            End If

            ' The update question is asked only while FirstRun is True, and FirstRun is cleared
            ' and saved right after whatever the answer, so the question appears once.
            If My.Settings.FirstRun = True Then
                If MsgBox("Do you wish to automaticaly check for updates on application load?", vbYesNo Or vbQuestion) = vbYes Then
                    My.Settings.CheckAuto = True
                    My.Settings.Save()
                Else
                    My.Settings.CheckAuto = False
                    My.Settings.Save()
                End If
            End If
            My.Settings.FirstRun = False
            My.Settings.Save()

            ' CheckForUpdate runs during Load only when the stored CheckAuto choice is True.
            If My.Settings.CheckAuto = True Then
                CheckForUpdate()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical)
        End Try
    End Sub

    Private Sub smiOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles smiOpen.Click
        Try
            If My.Settings.SaveSTS <> True Then
                ' Yes saves first, to SaveName or through the save dialog, No discards the changes
                ' and Cancel does nothing. Only a finished save or No goes on to the open dialog.
                Select Case MsgBox("Do you wish to save your changes?", vbYesNoCancel)
                    Case Is = vbYes
                        If My.Settings.OnceSaved = True Then
                            Dim file1 As New IO.StreamWriter(SaveName)
                            file1.Write(txtEdit.Text)
                            file1.Close()
                        Else
                            If sfdHTML.ShowDialog = DialogResult.OK Then
                                SaveName = sfdHTML.FileName
                                Dim file2 As New IO.StreamWriter(SaveName)
                                file2.Write(txtEdit.Text)
                                file2.Close()
                                Me.Text = sfdHTML.FileName & " - " & My.Application.Info.Title.ToString() & " v" & My.Application.Info.Version.Major.ToString() & "." & My.Application.Info.Version.Minor.ToString()
                                lblFileName1.Text = sfdHTML.FileName
                            Else
                                Exit Sub
                            End If
                        End If
                        ' The open dialog follows a finished save; a cancelled save dialog ends
                        ' here and keeps the text.
                        If ofdHTML.ShowDialog = DialogResult.OK Then
                            ' On success the loaded file becomes the document, and SaveName, the
                            ' short title from SafeFileName, the label, both flags and BaseSTG all
                            ' follow it. Cancelling the open dialog leaves the current document
                            ' and its flags as they were, even after a save in this branch.
                            Dim file As New IO.StreamReader(ofdHTML.FileName)
                            txtEdit.Text = file.ReadToEnd()
                            file.Close()
                            SaveName = ofdHTML.FileName
                            Me.Text = ofdHTML.SafeFileName & " - " & My.Application.Info.Title.ToString() & " v" & My.Application.Info.Version.Major.ToString() & "." & My.Application.Info.Version.Minor.ToString()
                            lblFileName1.Text = ofdHTML.FileName
                            My.Settings.OnceSaved = True
                            My.Settings.SaveSTS = True
                            Dim LCDIR As String = System.IO.Path.GetDirectoryName(ofdHTML.FileName) & "\"
                            BaseSTG = "<base href=""" & LCDIR & """ />" & vbNewLine
                        End If
                    Case Is = vbNo
                        If ofdHTML.ShowDialog = DialogResult.OK Then
                            Dim file As New IO.StreamReader(ofdHTML.FileName)
                            txtEdit.Text = file.ReadToEnd()
                            file.Close()
                            SaveName = ofdHTML.FileName
                            Me.Text = ofdHTML.SafeFileName & " - " & My.Application.Info.Title.ToString() & " v" & My.Application.Info.Version.Major.ToString() & "." & My.Application.Info.Version.Minor.ToString()
                            lblFileName1.Text = ofdHTML.FileName
                            My.Settings.OnceSaved = True
                            My.Settings.SaveSTS = True
                            Dim LCDIR As String = System.IO.Path.GetDirectoryName(ofdHTML.FileName) & "\"
                            BaseSTG = "<base href=""" & LCDIR & """ />" & vbNewLine
                        End If
                    Case Is = vbCancel
                End Select
            Else
                ' With nothing unsaved the open dialog appears at once, and loading works the same
                ' as in the two branches above.
                If ofdHTML.ShowDialog = DialogResult.OK Then
                    Dim file As New IO.StreamReader(ofdHTML.FileName)
                    txtEdit.Text = file.ReadToEnd()
                    file.Close()
                    SaveName = ofdHTML.FileName
                    Me.Text = ofdHTML.SafeFileName & " - " & My.Application.Info.Title.ToString() & " v" & My.Application.Info.Version.Major.ToString() & "." & My.Application.Info.Version.Minor.ToString()
                    lblFileName1.Text = ofdHTML.FileName
                    My.Settings.OnceSaved = True
                    My.Settings.SaveSTS = True
                    Dim LCDIR As String = System.IO.Path.GetDirectoryName(ofdHTML.FileName) & "\"
                    BaseSTG = "<base href=""" & LCDIR & """ />" & vbNewLine
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical)
        End Try
    End Sub

    ''' <summary>
    ''' Always asks for a name, even when SaveName is already set, then writes the text and makes
    ''' that file the current document.
    ''' </summary>
    Private Sub smiSaveAs_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles smiSaveAs.Click
        Try
            If sfdHTML.ShowDialog = DialogResult.OK Then
                SaveName = sfdHTML.FileName
                Dim file As New IO.StreamWriter(SaveName)
                file.Write(txtEdit.Text)
                file.Close()
                Dim nm As String = IO.Path.GetFileName(sfdHTML.FileName)
                Me.Text = nm & " - " & My.Application.Info.Title.ToString() & " v" & My.Application.Info.Version.Major.ToString() & "." & My.Application.Info.Version.Minor.ToString()
                lblFileName1.Text = sfdHTML.FileName
                My.Settings.OnceSaved = True
                My.Settings.SaveSTS = True

                Dim LCDIR As String = IO.Path.GetDirectoryName(sfdHTML.FileName)
                ' Here the backslash sits inside the literal, which gives the same tag as Open,
                ' where the backslash is appended to LCDIR instead.
                BaseSTG = "<base href=""" & LCDIR & "\"" />" & vbNewLine
            End If
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical)
        End Try
    End Sub

    ''' <summary>
    ''' Writes straight to SaveName once the document has a path, otherwise it behaves like Save As.
    ''' Both branches then refresh the title with the file name only, along with the label, the
    ''' flags and BaseSTG.
    ''' </summary>
    Private Sub smiSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles smiSave.Click
        Try
            If My.Settings.OnceSaved = True Then
                Dim file1 As New IO.StreamWriter(SaveName)
                file1.Write(txtEdit.Text)
                file1.Close()
                Dim nm As String = IO.Path.GetFileName(SaveName)
                Me.Text = nm & " - " & My.Application.Info.Title.ToString() & " v" & My.Application.Info.Version.Major.ToString() & "." & My.Application.Info.Version.Minor.ToString()
                lblFileName1.Text = SaveName
                My.Settings.OnceSaved = True
                My.Settings.SaveSTS = True

                Dim LCDIR As String = IO.Path.GetDirectoryName(SaveName)
                BaseSTG = "<base href=""" & LCDIR & "\"" />" & vbNewLine
            Else
                If sfdHTML.ShowDialog = DialogResult.OK Then
                    SaveName = sfdHTML.FileName
                    ' SavePath is set only in this branch, with a trailing backslash, and the
                    ' other save paths leave it unchanged.
                    SavePath = IO.Path.GetDirectoryName(sfdHTML.FileName) & "\"
                    Dim file2 As New IO.StreamWriter(SaveName)
                    file2.Write(txtEdit.Text)
                    file2.Close()
                    Dim LCDIR As String = IO.Path.GetDirectoryName(sfdHTML.FileName)
                    BaseSTG = "<base href=""" & LCDIR & "\"" />" & vbNewLine
                    Dim nm2 As String = IO.Path.GetFileName(sfdHTML.FileName)
                    Me.Text = nm2 & " - " & My.Application.Info.Title.ToString() & " v" & My.Application.Info.Version.Major.ToString() & "." & My.Application.Info.Version.Minor.ToString()
                    lblFileName1.Text = sfdHTML.FileName
                    My.Settings.OnceSaved = True
                    My.Settings.SaveSTS = True
                End If
            End If
            ' Height and Width are reset from settings after every Save click, including a
            ' cancelled dialog, so a resize made since the last close in a normal window is
            ' reverted.
            Me.Height = My.Settings.Height
            Me.Width = My.Settings.Width
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical)
        End Try
    End Sub

    ''' <summary>
    ''' Closing goes through FormClosing, so the save prompt and the storing of the window size both
    ''' apply.
    ''' </summary>
    Private Sub smiExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles smiExit.Click
        Me.Close()
    End Sub

    Private Sub smiAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles smiAbout.Click
        abHTMLEditor.ShowDialog()
    End Sub

    Private Sub smiReportBug_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles smiReportBug.Click
        frmErrorReport.ShowDialog()
    End Sub

    Private Sub smiHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles smiHelp.Click
        Process.Start("http://help.example/html-easy-edit.html")
    End Sub

    ''' <summary>
    ''' StringToPrint is refilled from the editor before the dialog, because PrintPage shortens it
    ''' as pages print. DefaultPageSettings takes the same PrintPageSettings object that Page Setup
    ''' edits.
    ''' </summary>
    Private Sub smiPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles smiPrint.Click
        Try
            pdocHTML.DefaultPageSettings = PrintPageSettings
            StringToPrint = txtEdit.Text
            pdHTML.Document = pdocHTML
            Dim Result As DialogResult = pdHTML.ShowDialog()
            If Result = DialogResult.OK Then
                pdocHTML.Print()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical)
        End Try
    End Sub

    ''' <summary>
    ''' Preview runs the same PrintPage handler, and that handler's reset of StringToPrint after the
    ''' last page lets a later print start again from the top.
    ''' </summary>
    Private Sub smiPrintPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles smiPrintPreview.Click
        Try
            pdocHTML.DefaultPageSettings = PrintPageSettings
            StringToPrint = txtEdit.Text
            ppdHTML.Document = pdocHTML
            ppdHTML.ShowDialog()
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical)
        End Try
    End Sub

    ''' <summary>
    ''' Lays out as much of StringToPrint as fits inside the margins, draws it, and keeps the rest
    ''' for the next call.
    ''' </summary>
    Private Sub pdocHTML_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles pdocHTML.PrintPage
        Dim Chars As Integer
        Dim Lines As Integer
        Dim SF As New StringFormat
        Dim RectPrintBox As New RectangleF(e.MarginBounds.Left, e.MarginBounds.Top, e.MarginBounds.Width, e.MarginBounds.Height)
        ' The fit area is one PrintFont line shorter than the margin box it is drawn into, which
        ' leaves a line of room below the measured text.
        Dim FitToSize As New SizeF(e.MarginBounds.Width, e.MarginBounds.Height - PrintFont.GetHeight(e.Graphics))
        SF.Trimming = StringTrimming.Word
        ' MeasureString reports in Chars how many leading characters fit FitToSize, with trimming
        ' at word boundaries.
        e.Graphics.MeasureString(StringToPrint, PrintFont, FitToSize, SF, Chars, Lines)
        Dim drawStr As String = StringToPrint.Substring(0, Chars)
        e.Graphics.DrawString(drawStr, PrintFont, Brushes.Black, RectPrintBox, SF)
        ' For example, with 5000 characters of which 1800 fit, this page draws the first 1800,
        ' StringToPrint keeps the other 3200, and HasMorePages asks for another call.
        If Chars < StringToPrint.Length Then
            StringToPrint = StringToPrint.Substring(Chars)
            e.HasMorePages = True
        Else
            e.HasMorePages = False
            ' After the last page StringToPrint is refilled from the editor, so the next preview
            ' or print starts at the beginning.
            StringToPrint = txtEdit.Text
        End If
    End Sub

    ''' <summary>
    ''' PageSetupDialog edits the PrintPageSettings object in place, and Print and Print Preview
    ''' later assign that object as the document's default page settings.
    ''' </summary>
    Private Sub smiPageSetup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles smiPageSetup.Click
        Try
            psdHTML.PageSettings = PrintPageSettings
            psdHTML.ShowDialog()
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical)
        End Try
    End Sub

    Private Sub smiPrefrences_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles smiPrefrences.Click
        frmPrefrences.ShowDialog()
    End Sub

    ''' <summary>
    ''' The context-menu items forward to the menu handlers with Nothing for sender and e, so those
    ''' handlers must not depend on their arguments.
    ''' </summary>
    Private Sub UndoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UndoToolStripMenuItem.Click
        smiUndo_Click(Nothing, Nothing)
    End Sub

    Private Sub RedoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RedoToolStripMenuItem.Click
        smiRedo_Click(Nothing, Nothing)
    End Sub

    Private Sub CutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CutToolStripMenuItem.Click
        smiCut_Click(Nothing, Nothing)
    End Sub

    Private Sub CopyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyToolStripMenuItem.Click
        smiCopy_Click(Nothing, Nothing)
    End Sub

    Private Sub PasteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasteToolStripMenuItem.Click
        smiPaste_Click(Nothing, Nothing)
    End Sub

    Private Sub SelectAllToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelectAllToolStripMenuItem.Click
        smiSelectAll_Click(Nothing, Nothing)
    End Sub

    Private Sub TagToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TagToolStripMenuItem.Click
        ssmiTagSelectedText_Click(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' These toolbar-button handlers have no Handles clause, so they run only when attached with
    ''' AddHandler. Each one forwards to its menu handler with Nothing arguments, as the
    ''' context-menu items do.
    ''' </summary>
    Private Sub NewToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        smiNew_Click(Nothing, Nothing)
    End Sub

    Private Sub OpenToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        smiOpen_Click(Nothing, Nothing)
    End Sub

    Private Sub SaveToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        smiSave_Click(Nothing, Nothing)
    End Sub

    Private Sub PrintToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        smiPrint_Click(Nothing, Nothing)
    End Sub

    Private Sub CutToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        smiCut_Click(Nothing, Nothing)
    End Sub

    Private Sub CopyToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        smiCopy_Click(Nothing, Nothing)
    End Sub

    Private Sub PasteToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        smiPaste_Click(Nothing, Nothing)
    End Sub

    Private Sub HelpToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        smiHelp_Click(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Flips the toolbar according to the menu check mark that Load set from ETBOn, and stores the
    ''' new state at once so it holds after a restart.
    ''' </summary>
    Private Sub smiEasyToolbar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles smiEasyToolbar.Click
        If smiEasyToolbar.Checked = True Then
            smiEasyToolbar.Checked = False
            ToolStrip1.Visible = False
            My.Settings.ETBOn = False
            My.Settings.Save()
            My.Settings.Reload()
        Else
            smiEasyToolbar.Checked = True
            ToolStrip1.Visible = True
            My.Settings.ETBOn = True
            My.Settings.Save()
            My.Settings.Reload()
        End If
    End Sub

    ''' <summary>
    ''' Manual update check, the same call Load makes when CheckAuto is True.
    ''' </summary>
    Private Sub lblCheckForUpdates_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblCheckForUpdates.Click
        CheckForUpdate()
    End Sub

End Class
