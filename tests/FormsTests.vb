Imports HTML_Easy_Edit
Imports Xunit

Public Class FormsTests
    <Fact>
    Public Sub NewFollowsTheRememberedChoiceOrAsksWithDlgNew()
        ' BlankMem is set before the form is shown, so New clears the text at once with no
        ' question.
        Dim f = Editor(Sub() Settings.BlankMem = True)
        f.smiNew.PerformClick()
        Assert.Equal("", f.txtEdit.Text)
        Settings.BlankMem = False
        Settings.unBlankMem = True
        ' The edit makes the text differ from the template. The template appearing below shows
        ' that New replaced it after its question was answered No.
        f.txtEdit.Text = "changed"
        Answer(AddressOf f.smiNew.PerformClick, "No")
        Assert.Equal(Template, f.txtEdit.Text)
        Settings.unBlankMem = False
        ' With SaveSTS true the steps hold no answer for a save question, so only the page choice
        ' window is expected. Cancel there leaves the text as it was.
        Settings.SaveSTS = True
        Answer(AddressOf f.NewToolStripButton3.PerformClick, "Cancel")
        Assert.Equal(Template, f.txtEdit.Text)
        ' Remember my choice is a check box, which Answer toggles from its default, so the blank
        ' choice is stored in BlankMem.
        Answer(AddressOf f.smiNew.PerformClick, "Blank page", "Remember my choice", "OK")
        Assert.Equal("", f.txtEdit.Text)
        Assert.True(Settings.BlankMem)
        Settings.BlankMem = False
        f.txtEdit.Text = "changed"
        ' Set again after the edit above so that, as on the Cancel run, the only window is the
        ' page choice.
        Settings.SaveSTS = True
        Answer(AddressOf f.smiNew.PerformClick, "Basic HTML page", "OK")
        Assert.Equal(Template, f.txtEdit.Text)
        ' Choosing without Remember my choice stores neither choice.
        Assert.False(Settings.BlankMem Or Settings.unBlankMem)
        ' After a saved file, the new page asks for a path of its own.
        Dim page = TempFile("page.html")
        f.sfdHTML.FileName = page
        ' Save accepts the preset path and writes the template to page.
        Answer(AddressOf f.smiSaveAs.PerformClick, "Save")
        Settings.BlankMem = True
        f.smiNew.PerformClick()
        ' A save dialog must appear and is cancelled. The file still holding the template shows
        ' the blank page was not written over it.
        Answer(AddressOf f.smiSave.PerformClick, "Cancel")
        Assert.Equal(Template, IO.File.ReadAllText(page))
    End Sub

    <Fact>
    Public Sub PrefrencesAreSavedAndReadByTheNextStart()
        Dim f = Editor()
        Answer(AddressOf f.smiPrefrences.PerformClick, "Start with a blank page", "Cancel")
        Assert.False(Settings.BlankDoc)
        Answer(AddressOf f.smiPrefrences.PerformClick, "Start with a blank page", "Check for updates on start", "A basic HTML page", "OK")
        Assert.True(Settings.BlankDoc And Settings.CheckAuto And Settings.unBlankMem)
        Assert.False(Settings.BlankMem)
        Settings.CheckAuto = False
        Settings.OnceSaved = True
        f.Close()
        ' Close disposed the shown form, so the default instance here is a new form whose start
        ' reads the saved settings.
        f = HTML_Easy_Edit.My.MyProject.Forms.frmMain
        f.Show()
        Assert.Equal("", f.txtEdit.Text)
        Assert.False(Settings.OnceSaved)
    End Sub

    <Fact>
    Public Sub FindSelectsTheFirstMatchAndReplaceAllReplacesEach()
        Dim f = Editor()
        f.txtEdit.Text = "a cat and a cat"
        f.smiFind.PerformClick()
        Dim find = HTML_Easy_Edit.My.MyProject.Forms.frmFind
        find.txtFind.Text = "cat"
        find.btnFind.PerformClick()
        ' Index 2 is where the first cat starts in a cat and a cat.
        Assert.Equal(2, f.txtEdit.SelectionStart)
        Assert.Equal("cat", f.txtEdit.SelectedText)
        find.txtReplace.Text = "dog"
        find.btnReplaceAll.PerformClick()
        Assert.Equal("a dog and a dog", f.txtEdit.Text)
        ' Replace All ignores case, and ends when the replacement is the search text in another case.
        f.txtEdit.Text = "a CAT"
        find.btnReplaceAll.PerformClick()
        Assert.Equal("a dog", f.txtEdit.Text)
        ' Runs on a task so that a replace loop that never ends fails the test after 10 seconds
        ' instead of hanging it.
        Assert.True(Task.Run(Function() f.SearchAndReplace("</b></B>", "</B>", "</b>")).Wait(10000))
        find.txtFind.Text = "bird"
        Answer(AddressOf find.btnFind.PerformClick, "OK")
        find.Close()
    End Sub

    <Fact>
    Public Sub ConvertRtfToHtmlKeepsBoldText()
        Dim rtf = TempFile("letter.rtf", "{\rtf1\ansi{\fonttbl{\f0 Arial;}}\f0 plain \b strong words\b0  end\par}")
        Dim f = Editor()
        f.ofdRTF.FileName = rtf
        Answer(AddressOf f.smiConvert.PerformClick, "Open")
        Assert.Matches("<(b|strong)>strong words</(b|strong)>", f.txtEdit.Text)
        Assert.Equal("letter.rtf - HTML Easy Edit v1.0", f.Text)
        Assert.False(Settings.OnceSaved Or Settings.SaveSTS)
    End Sub

    <Fact>
    Public Sub AboutBoxAndPreviewOpen()
        Dim f = Editor()
        Answer(AddressOf f.smiAbout.PerformClick, "OK")
        f.smiViewWebsite.PerformClick()
        Assert.True(HTML_Easy_Edit.My.MyProject.Forms.frmPreview.Visible)
        f.txtEdit.Text = "<p>live</p>"
        HTML_Easy_Edit.My.MyProject.Forms.frmPreview.Close()
    End Sub
End Class
