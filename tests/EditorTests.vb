Imports HTML_Easy_Edit
Imports Xunit

''' <summary>
''' Drives the editor form through its menu items, toolbar buttons and context menu, then checks the
''' text box, window title, status strip and stored Settings that result.
''' </summary>
Public Class EditorTests
    <Fact>
    Public Sub StartShowsTemplateAndRestoresTheView()
        ' The values set in this lambda must reappear in the started form: word wrap on, status
        ' strip and toolbar hidden, and a 500 by 300 size.
        Dim f = Editor(Sub()
                           Settings.WWOn = True : Settings.SSOn = False : Settings.ETBOn = False
                           Settings.Height = 300 : Settings.Width = 500
                       End Sub)
        Assert.Equal("Untitled - HTML Easy Edit v1.0", f.Text)
        Assert.Equal(Template, f.txtEdit.Text)
        Assert.Equal(58, f.txtEdit.SelectionStart)
        Assert.True(f.txtEdit.WordWrap And f.smiWordWrap.Checked)
        Assert.False(f.SS1.Visible Or f.smiStatusStrip.Checked Or f.ToolStrip1.Visible Or f.smiEasyToolbar.Checked)
        Assert.Equal(New Size(500, 300), f.Size)
        ' A freshly started document counts as saved, which is why the first Close in the closing
        ' test needs no answer.
        Assert.True(Settings.SaveSTS)
    End Sub

    <Fact>
    Public Sub OpensTheFileNamedOnTheCommandLine()
        Dim page = TempFile("my page.html", "<p>hello</p>")
        ' The editor runs as its own mono process with the page path quoted as one argument, so
        ' the space in the name survives; the test only waits for the matching window title.
        Dim editor As Process = Process.Start(New ProcessStartInfo("mono", """" & Application.StartupPath & "/HTML Easy Edit.exe"" """ & page & """") With {.UseShellExecute = False})
        Try
            Assert.True(WindowAppears("my page.html - HTML Easy Edit v1.0"))
        Finally
            ' Killing the process in Finally ends it whether or not the window appeared.
            editor.Kill()
        End Try
    End Sub

    <Fact>
    Public Sub OpenAsksToSaveChangesFirst()
        Dim page = TempFile("open.html", "<p>opened</p>")
        Dim f = Editor()
        f.txtEdit.Text = "changed"
        ' Cancelling the save prompt must leave the unsaved text in place.
        Answer(AddressOf f.smiOpen.PerformClick, "Cancel")
        Assert.Equal("changed", f.txtEdit.Text)
        f.ofdHTML.FileName = page
        ' Yes, then a cancelled save dialog, ends there: the open dialog's step is never reached.
        Assert.Throws(Of Sdk.EqualException)(Sub() Answer(AddressOf f.smiOpen.PerformClick, "Yes", "Cancel", "Open"))
        Assert.Equal("changed", f.txtEdit.Text)
        ' No skips saving and goes straight to the open dialog; the toolbar button takes the same
        ' path as the menu item.
        Answer(AddressOf f.OpenToolStripButton3.PerformClick, "No", "Open")
        Assert.Equal("<p>opened</p>", f.txtEdit.Text)
        Assert.Equal("open.html - HTML Easy Edit v1.0", f.Text)
        ' After opening, the status strip shows the full path and the file counts as both once
        ' saved and unchanged.
        Assert.Equal(page, f.lblFileName1.Text)
        Assert.True(Settings.OnceSaved And Settings.SaveSTS)
    End Sub

    <Fact>
    Public Sub SaveAsAsksForAPathAndSaveThenWritesThere()
        Dim page = TempFile("saved.html")
        Dim f = Editor()
        f.sfdHTML.FileName = page
        ' Save As writes the current text, here still the start template, to the path chosen in
        ' the dialog.
        Answer(AddressOf f.smiSaveAs.PerformClick, "Save")
        Assert.Equal(Template, IO.File.ReadAllText(page))
        Assert.Equal("saved.html - HTML Easy Edit v1.0", f.Text)
        f.txtEdit.Text = "second"
        ' Editing clears SaveSTS, and a plain Save then writes to the remembered path without a
        ' dialog and sets it again.
        Assert.False(Settings.SaveSTS)
        f.SaveToolStripButton3.PerformClick()
        Assert.Equal("second", IO.File.ReadAllText(page))
        Assert.True(Settings.SaveSTS)
    End Sub

    <Fact>
    Public Sub ClosingAsksToSaveChangesAndKeepsTheSize()
        Dim f = Editor()
        ' An unchanged document closes at once with no prompt.
        f.Close()
        Assert.True(f.IsDisposed)
        f = Editor()
        f.txtEdit.Text = "changed"
        Answer(AddressOf f.smiExit.PerformClick, "Cancel")
        Assert.False(f.IsDisposed)
        ' Yes followed by a cancelled save dialog keeps the window open as well.
        Answer(AddressOf f.Close, "Yes", "Cancel")
        Assert.False(f.IsDisposed)
        f.Size = New Size(600, 400)
        Dim page = TempFile("page.html")
        f.sfdHTML.FileName = page
        ' Yes then Save writes the text before closing, and the size set just before is stored in
        ' Settings.
        Answer(AddressOf f.Close, "Yes", "Save")
        Assert.True(f.IsDisposed)
        Assert.Equal("changed", IO.File.ReadAllText(page))
        Assert.Equal(600, Settings.Width)
        Assert.Equal(400, Settings.Height)
        ' A save that fails keeps the window open.
        f = Editor()
        page = TempFile("page.html")
        f.sfdHTML.FileName = page
        Answer(AddressOf f.smiSaveAs.PerformClick, "Save")
        ' Deleting the folder after Save As makes the save on close fail; after OK answers the
        ' dialog that follows, the form must still be open.
        IO.Directory.Delete(IO.Path.GetDirectoryName(page), True)
        f.txtEdit.Text = "changed"
        Answer(AddressOf f.Close, "Yes", "OK")
        Assert.False(f.IsDisposed)
    End Sub

    <Fact>
    Public Sub EditCommandsFromMenuContextMenuAndToolbar()
        Dim f = Editor()
        ' Mono's RichTextBox may leave a line end after a paste or an undo.
        Dim text = Function() f.txtEdit.Text.TrimEnd(ChrW(10))
        f.txtEdit.Text = "one two"
        ' Selecting offsets 0 to 4 cuts "one " with its space, leaving "two"; pasting at offset 3
        ' then gives "twoone ".
        f.txtEdit.Select(0, 4)
        f.smiCut.PerformClick()
        Assert.Equal("two", text())
        f.txtEdit.Select(3, 0)
        f.PasteToolStripMenuItem.PerformClick()
        Assert.Equal("twoone ", text())
        f.txtEdit.Select(0, 3)
        ' The toolbar copy takes "two", and the menu paste at offset 0 puts it in front, giving
        ' "twotwoone ".
        f.CopyToolStripButton3.PerformClick()
        f.txtEdit.Select(0, 0)
        f.smiPaste.PerformClick()
        Assert.Equal("twotwoone ", text())
        ' Mono's RichTextBox records undo and redo but does not restore the text reliably, so the
        ' menu items are followed through the undo state.
        Assert.False(f.txtEdit.CanRedo)
        ' Undo must make a redo available, and Redo from the context menu must use it up again.
        f.smiUndo.PerformClick()
        Assert.True(f.txtEdit.CanRedo)
        f.RedoToolStripMenuItem.PerformClick()
        Assert.False(f.txtEdit.CanRedo)
        f.SelectAllToolStripMenuItem.PerformClick()
        Assert.Equal("twotwoone ", f.txtEdit.SelectedText.TrimEnd(ChrW(10)))
    End Sub

    <Fact>
    Public Sub CodeSnippetsReplaceTheSelection()
        Dim f = Editor()
        f.txtEdit.Text = "x"
        ' The first snippet replaces the selected "x"; the second must go in right after it, so
        ' nothing stays selected after an insert.
        f.txtEdit.SelectAll()
        f.ssmiEncodingUTF8.PerformClick()
        f.ssmiExternalCSS.PerformClick()
        Assert.Equal("<meta http-equiv=""Content-Type"" content=""text/html;charset=utf-8"">" &
                     "<link rel=""stylesheet"" type=""text/css"" href="""">", f.txtEdit.Text)
    End Sub

    <Fact>
    Public Sub TagsWrapTheSelectionAndPlaceTheCaret()
        Dim f = Editor()
        ' Each case gives a menu item, the text it must make from a selected "x", and the caret
        ' offset after it: inline tags leave the caret just past the x (4 in "<b>x</b>"), the
        ' comment and line break put it at the end (8 and 6), and the image tag drops the x and
        ' puts it at 5, between its two spaces.
        Dim cases = {(f.ssmiBold, "<b>x</b>", 4), (f.ssmiFont, "<font>x</font>", 7), (f.ssmiAnchor, "<a>x</a>", 4),
                     (f.ssmiH1, "<h1>x</h1>", 5), (f.ssmiH2, "<h2>x</h2>", 5), (f.ssmiH3, "<h3>x</h3>", 5),
                     (f.ssmiH4, "<h4>x</h4>", 5), (f.ssmiH5, "<h5>x</h5>", 5), (f.ssmiH6, "<h6>x</h6>", 5),
                     (f.ssmiTitle, "<title>x</title>", 8), (f.ssmiComment, "<!--x-->", 8),
                     (f.ssmiPara, "<p>" & vbNewLine & "x" & vbNewLine & "</p>", 5), (f.ssmiBQ, "<blockquote>" & vbNewLine & "x" & vbNewLine & "</blockquote>", 14),
                     (f.ssmiHead, "<head>" & vbNewLine & "x" & vbNewLine & "</head>", 8), (f.ssmiHTML, "<html>" & vbNewLine & "x" & vbNewLine & "</html>", 8),
                     (f.ssmiBody, "<body>" & vbNewLine & "x" & vbNewLine & "</body>", 8),
                     (f.ssmiImage, "<img  />", 5), (f.ssmiLineBreak, "<br />", 6)}
        For Each c In cases
            f.txtEdit.Text = "x"
            f.txtEdit.SelectAll()
            c.Item1.PerformClick()
            Assert.Equal(c.Item2, f.txtEdit.Text)
            Assert.Equal(c.Item3, f.txtEdit.SelectionStart)
        Next
    End Sub

    <Fact>
    Public Sub TagSelectedTextAndCustomTag()
        Dim f = Editor()
        f.txtEdit.Text = "ab p"
        ' Selecting the "p" at offset 3 turns that word into an empty tag pair with the caret
        ' between the tags, at 6 in "ab <p></p>".
        f.txtEdit.Select(3, 1)
        f.ssmiTagSelectedText.PerformClick()
        Assert.Equal("ab <p></p>", f.txtEdit.Text)
        Assert.Equal(6, f.txtEdit.SelectionStart)
        f.txtEdit.Text = "i"
        f.txtEdit.SelectAll()
        f.TagToolStripMenuItem.PerformClick()
        Assert.Equal("<i></i>", f.txtEdit.Text)
        f.txtEdit.Select(0, 0)
        ' With nothing selected, the answers name the tag div and confirm it; the empty pair goes
        ' in at offset 0, with the caret at 5 just after "<div>".
        Answer(AddressOf f.ssmiCustomTag.PerformClick, "=div", "OK")
        Assert.Equal("<div></div><i></i>", f.txtEdit.Text)
        Assert.Equal(5, f.txtEdit.SelectionStart)
        ' Cancelling the name prompt must leave the text untouched.
        Answer(AddressOf f.ssmiTagSelectedText.PerformClick, "Cancel")
        Assert.Equal("<div></div><i></i>", f.txtEdit.Text)
    End Sub

    <Fact>
    Public Sub ColorsInsertTheirHexCode()
        Dim f = Editor()
        f.txtEdit.Text = ""
        For Each item In {f.ssmiRed, f.ssmiGreen, f.ssmiBlue, f.ssmiBlack, f.ssmiWhite}
            item.PerformClick()
        Next
        ' Each color adds its hex code at the caret; the custom color (10, 200, 5) must become
        ' #0AC805, two uppercase hex digits per channel.
        f.cdAddColor.Color = Color.FromArgb(10, 200, 5)
        Answer(AddressOf f.ssmiCustomColor.PerformClick, "OK")
        Assert.Equal("#FF0000#00FF00#0000FF#000000#FFFFFF#0AC805", f.txtEdit.Text)
    End Sub

    <Fact>
    Public Sub TimeAndDateGoesInAtTheCaret()
        Dim f = Editor()
        f.txtEdit.Text = "[]"
        f.txtEdit.Select(1, 0)
        f.smiTimeAndDate.PerformClick()
        ' The inserted stamp is whatever lies between the brackets, and it must parse as a date
        ' from the last minute.
        Dim inserted = f.txtEdit.Text.Substring(1, f.txtEdit.Text.Length - 2)
        Assert.InRange(Date.Parse(inserted), Now.AddMinutes(-1), Now)
    End Sub

    <Fact>
    Public Sub FormatWordWrapIsKeptAndSelectedTextIsColored()
        Dim f = Editor()
        ' Each click flips both the text box and the stored setting, so two clicks return to off.
        f.smiWordWrap.PerformClick()
        Assert.True(f.txtEdit.WordWrap And Settings.WWOn)
        f.smiWordWrap.PerformClick()
        Assert.False(f.txtEdit.WordWrap Or Settings.WWOn)
        f.txtEdit.Text = "red"
        f.txtEdit.SelectAll()
        f.cdSelectedColor.Color = Color.Red
        ' The chosen color must be applied to the selection's formatting while its text stays the
        ' same.
        Answer(AddressOf f.smiColorSelectedText.PerformClick, "OK")
        Assert.Equal(Color.Red.ToArgb, f.txtEdit.SelectionColor.ToArgb)
    End Sub

    <Fact>
    Public Sub ViewTogglesAreKept()
        Dim f = Editor()
        ' The toolbar and status strip start visible here; one click hides each bar and clears its
        ' setting, and a second click restores both.
        f.smiEasyToolbar.PerformClick()
        f.smiStatusStrip.PerformClick()
        Assert.False(f.ToolStrip1.Visible Or f.SS1.Visible Or Settings.ETBOn Or Settings.SSOn)
        f.smiEasyToolbar.PerformClick()
        f.smiStatusStrip.PerformClick()
        Assert.True(f.ToolStrip1.Visible And f.SS1.Visible And Settings.ETBOn And Settings.SSOn)
    End Sub

    <Fact>
    Public Sub StatusStripShowsClockLineAndColumn()
        Dim f = Editor()
        ' The short sleep and DoEvents let queued form events run before the labels are read.
        Threading.Thread.Sleep(100)
        Application.DoEvents()
        Assert.Equal("Untitled", f.lblFileName1.Text)
        Assert.Equal("Line 8, Column 1", f.lblLC1.Text)
        Assert.InRange(Date.Parse(f.lblTime1.Text), Now.AddMinutes(-1), Now)
        ' Moving the caret to offset 3 on the first line must be reported as the one-based column
        ' 4.
        f.txtEdit.Select(3, 0)
        Threading.Thread.Sleep(100)
        Application.DoEvents()
        Assert.Equal("Line 1, Column 4", f.lblLC1.Text)
    End Sub
End Class
