' Implements the editing side of the main HTML editor window: menu handlers that change the
' txtEdit box, insert HTML snippets and colour codes, toggle word wrap and the status strip, open
' the preview and find windows, and start a new page. Two timers poll the clock and the caret
' position for the status labels. My.Settings holds the shared state. TextChanged clears SaveSTS,
' and smiNew reads it to decide whether to offer saving. OnceSaved and SaveName decide whether
' saving writes straight to the last path or asks for one. The preview is refreshed from the
' editor text on every change while it is open.
Imports System.IO
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "Function InString() and SearchAndReplace()"
    'Function to find whether string sDum is in the string sMas.
    'Returns>0 - the position of sDum in sMas.
    Public Function InString(ByRef sMas As String, ByRef sDum As String) As Integer
        ' Scans every 1-based start position and returns the first one where the next sDum.Length
        ' characters equal sDum, comparing with case. For example, InString("abcabc", "ca")
        ' returns 3. Neither argument is modified, although both are passed ByRef.
        For i As Integer = 1 To sMas.Length
            ' Near the end of sMas, Mid returns fewer characters than asked for, so a partial tail
            ' can never equal sDum.
            If Mid(sMas, i, sDum.Length) = sDum Then
                Return i
            End If
        Next
        ' 0 means no match was found, and it is also the result for an empty sMas.
        Return 0
    End Function

    'The actual Find-and-Replace function.
    Public Function SearchAndReplace(ByRef sMas As String, _
                                     ByRef sDum As String, _
                                     ByRef sRep As String) As String

        'Mod 20040121 added lower case to deal with upper case
        Do Until InString(sMas.ToLower(), sDum.ToLower()) = 0 Or InString(sRep.ToLower(), sDum.ToLower()) > 0
            ' This loop stops at once, with nothing replaced, when sRep itself contains sDum,
            ' because every pass would otherwise create a new match. Its test ignores case like
            ' the match below, so it runs while any occurrence remains.
            For i As Integer = 1 To sMas.Length
                ' Matching ignores case, but the replaced text keeps the case of sRep.
                If Mid(sMas.ToLower(), i, sDum.ToLower().Length) = sDum.ToLower() Then

                    ' The string is rebuilt as the text before the match, then sRep, then
                    ' everything after the match. Mid returns the rest of the string when the
                    ' requested length runs past its end. Because sMas is ByRef, the caller's
                    ' variable is rewritten too.
                    sMas = Mid(sMas, 1, i - 1) & sRep _
                    & Mid(sMas, i + sDum.Length, _
                    sMas.Length - i + 1 + sDum.Length)

                    ' Only one occurrence is replaced per pass, and the outer Do loop rescans from
                    ' the start. For sMas "aXbx", sDum "x" and sRep "y", the first pass gives
                    ' "aybx" and the second gives "ayby".
                    Exit For
                End If
            Next
        Loop
        ' The result is the same string that was written back into the caller's sMas.
        Return sMas
    End Function
#End Region

#Region "LineColumnNumber() and Timer Tick()"
    Private Sub tmrClock_Tick(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles tmrClock.Tick

        ' Runs on every tick of tmrClock, so the label shows the local time as of the last tick.
        lblTime1.Text = My.Computer.Clock.LocalTime

    End Sub
    ''' <summary>
    ''' Shows the caret's line and column in lblLC1. The column is counted from the first character
    ''' of the row the caret is displayed on.
    ''' </summary>
    Private Sub LineColumnNumber()
        Dim iLine As Int32
        Dim iCol As Int32

        Dim iCursorPos As Int32
        iCursorPos = txtEdit.SelectionStart

        ' GetLineFromCharIndex returns a 0-based line number, which is adjusted to 1-based further
        ' down.
        iLine = txtEdit.GetLineFromCharIndex(iCursorPos)

        ' Converts the caret index to a pixel point and moves that point to the left edge of the
        ' same row.
        Dim selPos As Point = txtEdit.GetPositionFromCharIndex(iCursorPos)
        selPos.X = 0

        ' The character at that left-edge point is the start of the row, so the distance from it
        ' to the caret is the column. For example, a caret at index 25 on a row starting at index
        ' 20 gives column 6 once 1 is added.
        iCol = txtEdit.GetCharIndexFromPosition(selPos)
        iCol = iCursorPos - iCol

        iLine = iLine + 1
        iCol = iCol + 1 'to avoid showing zero

        lblLC1.Text = "Line " & iLine.ToString() & ", Column " & iCol.ToString

    End Sub
    Private Sub tmrLC_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles tmrLC.Tick
        ' The caret position is polled on the tmrLC timer rather than updated from key or mouse
        ' events.
        LineColumnNumber()

    End Sub
#End Region

#Region "Main Menu Menu.."
#Region "Main Menu Menu..Format Menu..."
    ''' <summary>
    ''' Flips the menu check, applies word wrap to the editor and stores the new state in WWOn, so
    ''' both stay in step.
    ''' </summary>
    Private Sub smiWordWrap_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles smiWordWrap.Click
        'Word wrap on/off text box
        If Me.smiWordWrap.Checked = False Then
            Me.smiWordWrap.Checked = True
            Me.txtEdit.WordWrap = True
            My.Settings.WWOn = True
            ' The setting is saved and reloaded straight away, so the stored value matches what is
            ' shown.
            My.Settings.Save()
            My.Settings.Reload()
        Else
            Me.smiWordWrap.Checked = False
            Me.txtEdit.WordWrap = False
            My.Settings.WWOn = False
            My.Settings.Save()
            My.Settings.Reload()
        End If
    End Sub
#End Region
#Region "Main Menu Menu..View Menu..."
    ''' <summary>
    ''' Mirrors the word-wrap toggle for the status strip SS1 and stores the state in SSOn.
    ''' </summary>
    Private Sub smiStatusStrip_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles smiStatusStrip.Click

        'Checking and showing the status bar
        If Me.smiStatusStrip.Checked = True Then
            Me.smiStatusStrip.Checked = False
            Me.SS1.Visible = False
            My.Settings.SSOn = False
            My.Settings.Save()
            My.Settings.Reload()
        Else
            Me.smiStatusStrip.Checked = True
            Me.SS1.Visible = True
            My.Settings.SSOn = True
            My.Settings.Save()
            My.Settings.Reload()
        End If
    End Sub

    Private Sub smiViewWebsite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles smiViewWebsite.Click
        ' Shows the preview window first and then loads it. From then on, txtEdit_TextChanged
        ' keeps it updated while it is visible.
        frmPreview.Show()
        ' The preview content is BaseSTG followed by the raw editor text.
        frmPreview.wbPreview.DocumentText = BaseSTG & txtEdit.Text
    End Sub

#End Region
#Region "Main Menu Menu..Edit Menu..."
    Private Sub smiUndo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles smiUndo.Click
        ' Undo and Redo do nothing when the editor has no step to undo or redo.
        If txtEdit.CanUndo = True Then
            txtEdit.Undo()
        End If

    End Sub

    Private Sub smiRedo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles smiRedo.Click
        If txtEdit.CanRedo = True Then
            txtEdit.Redo()
        End If
    End Sub

    Private Sub smiCut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles smiCut.Click
        'cutting selected text
        txtEdit.Cut()

    End Sub

    Private Sub smiCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles smiCopy.Click
        'copying selected text
        txtEdit.Copy()

    End Sub

    Private Sub smiPaste_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles smiPaste.Click
        'pasting text
        txtEdit.Paste()

    End Sub

    Private Sub smiSelectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles smiSelectAll.Click
        'selecting all text
        txtEdit.SelectAll()

    End Sub

    Private Sub smiTimeAndDate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles smiTimeAndDate.Click
        'inserting the current time and date
        Try
            ' Inserts the local time at the caret by rebuilding the whole Text. Any selected text
            ' is kept rather than replaced.
            txtEdit.Text = txtEdit.Text.Insert(txtEdit.SelectionStart, CStr(My.Computer.Clock.LocalTime))
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub smiColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles smiColor.Click
        Try

            Dim dcACol As DialogResult = Me.cdAddColor.ShowDialog()

            If dcACol = System.Windows.Forms.DialogResult.OK Then

                ' Reads the colour's 0–255 channels, which are turned into a six-digit hex code
                ' below.
                Dim ri As Integer = cdAddColor.Color.R
                Dim gi As Integer = cdAddColor.Color.G
                Dim bi As Integer = cdAddColor.Color.B

                Dim rh As String
                Dim gh As String
                Dim bh As String

                'converting RBG decimal values to hex

                rh = Hex(ri)
                gh = Hex(gi)
                bh = Hex(bi)

                'fixing binding error when hex value has one digit but
                'needs two

                If rh.Length = 1 Then
                    ' Hex gives uppercase digits with no padding. For example, R=10, G=255 and B=0
                    ' give "A", "FF" and "0", which are padded to "#0AFF00".
                    rh = "0" & rh
                End If

                If gh.Length = 1 Then
                    gh = "0" & gh
                End If

                If bh.Length = 1 Then
                    bh = "0" & bh
                End If

                'making a web-ready colour string number

                Dim ColorString As String = "#" & rh & gh & bh
                ' Replaces the current selection with the colour code, or inserts it at the caret
                ' when nothing is selected.
                txtEdit.SelectedText = ColorString

            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub smiColorSelectedText_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles smiColorSelectedText.Click
        Try

            Dim dcSCol1 As DialogResult = Me.cdSelectedColor.ShowDialog

            If dcSCol1 = System.Windows.Forms.DialogResult.OK Then
                ' With a selection, only that text is coloured. Otherwise the default fore colour
                ' of the whole editor changes.
                If txtEdit.SelectedText <> "" Then
                    txtEdit.SelectionColor = cdSelectedColor.Color
                Else
                    txtEdit.ForeColor = cdSelectedColor.Color
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub smiFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles smiFind.Click
        frmFind.Show()
    End Sub

#End Region
#End Region

#Region "HLC Key Event.."
    Private Sub txtEdit_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtEdit.GotFocus
        'Code allows alt keys to work (disabled for some reason)
        ReDim arrTabStop(0 To Me.Controls.Count - 1)

        ' Records each top-level control's TabStop in arrTabStop by index and then turns it off,
        ' so Tab and Alt keys are not taken from the editor while it has focus.
        For iCount As Integer = 0 To Me.Controls.Count - 1
            arrTabStop(iCount) = Me.Controls(iCount).TabStop
            Me.Controls(iCount).TabStop = False
        Next
    End Sub
    Private Sub txtEdit_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtEdit.LostFocus
        'Complementing code for alt keys
        For iCount As Integer = 0 To Me.Controls.Count - 1
            ' Restores the TabStop values by index. This needs GotFocus to have run first and the
            ' Controls collection to keep the same count and order in between.
            Me.Controls(iCount).TabStop = arrTabStop(iCount)
        Next
    End Sub
#End Region

#Region "Manual Saving.."
    Private Sub txtEdit_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles txtEdit.TextChanged

        Try
            ' Any edit marks the document as unsaved. smiNew reads this flag to decide whether to
            ' ask about saving.
            My.Settings.SaveSTS = False

            'live preview of user's html code
            If frmPreview.Visible = True Then
                ' Refreshing only while frmPreview is visible means a hidden preview is not
                ' reloaded on each keystroke.
                frmPreview.wbPreview.DocumentText = BaseSTG & txtEdit.Text
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub
#End Region

#Region "NewFile.."
    ''' <summary>
    ''' Starts a new page. Unsaved changes give Yes, No and Cancel choices. Cancel, or cancelling
    ''' the save dialog, leaves the current text untouched. Yes saves and No discards before the
    ''' template is loaded.
    ''' </summary>
    Private Sub smiNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles smiNew.Click
        'Creating a new file

        Try

            Dim msgVbx As MsgBoxResult

            'saving settings variable
            If My.Settings.SaveSTS = False Then
                ' The Nothing argument leaves the box with the default title.
                msgVbx = MsgBox("Do you wish to save your changes?", _
                              MsgBoxStyle.YesNoCancel, Nothing)

                If msgVbx = MsgBoxResult.Yes Then

                    'Save document/save as with One Time variable,
                    'FIle name saved in savename variable

                    If My.Settings.OnceSaved = True Then

                        ' A document already saved once is written straight back to SaveName,
                        ' replacing the file's contents.
                        Dim swCur1 As StreamWriter
                        swCur1 = New StreamWriter(SaveName)
                        swCur1.Write(txtEdit.Text)
                        swCur1.Close()

                        ' The template rule is the same in every branch. BlankMem gives an empty
                        ' page, otherwise unBlankMem gives the basic skeleton, otherwise dlgNew
                        ' asks.
                        ' The new page has no path yet, so Save asks for one instead of writing over
                        ' the last file.
                        My.Settings.OnceSaved = False
                        If My.Settings.BlankMem = True Then
                            txtEdit.Text = ""
                        ElseIf My.Settings.unBlankMem = True Then
                            txtEdit.Text = "<html>" & vbNewLine & _
                            vbNewLine & "<head>" & vbNewLine & vbNewLine & _
                            "<title>Page Title</title>" & vbNewLine & _
                            "</head>" & vbNewLine & vbNewLine & "<body>" & _
                            vbNewLine & vbNewLine & "</body>" & vbNewLine & _
                            vbNewLine & "</html>"
                        Else : dlgNew.ShowDialog()
                        End If

                    Else
                        'Locating file/filename

                        Dim dcSFN1 As DialogResult = Me.sfdHTML.ShowDialog

                        ' When no path is known, the save dialog supplies one. Its file name
                        ' becomes SaveName before anything is written.
                        If dcSFN1 = System.Windows.Forms.DialogResult.OK Then

                            SaveName = sfdHTML.FileName

                            Dim swCur1 As StreamWriter
                            swCur1 = New StreamWriter(SaveName)
                            swCur1.Write(txtEdit.Text)
                            swCur1.Close()


                            ' The title bar shows the saved path, the application title and the
                            ' major.minor version.
                            Me.Text = sfdHTML.FileName & " - " & _
                            My.Application.Info.Title.ToString & " v" & _
                            My.Application.Info.Version.Major.ToString() & "." & _
                            My.Application.Info.Version.Minor.ToString()
                            lblFileName1.Text = sfdHTML.FileName

                            My.Settings.OnceSaved = False
                            If My.Settings.BlankMem = True Then
                                txtEdit.Text = ""
                            ElseIf My.Settings.unBlankMem = True Then
                                txtEdit.Text = "<html>" & vbNewLine & _
                                vbNewLine & "<head>" & vbNewLine & vbNewLine & _
                                "<title>Page Title</title>" & vbNewLine & _
                                "</head>" & vbNewLine & vbNewLine & "<body>" & _
                                vbNewLine & vbNewLine & "</body>" & vbNewLine & _
                                vbNewLine & "</html>"
                            Else : dlgNew.ShowDialog()
                            End If

                        End If
                    End If

                ElseIf msgVbx = MsgBoxResult.No Then
                    ' Answering No drops the changes and goes straight to the template.
                    My.Settings.OnceSaved = False
                    If My.Settings.BlankMem = True Then
                        txtEdit.Text = ""
                    ElseIf My.Settings.unBlankMem = True Then
                        txtEdit.Text = "<html>" & vbNewLine & _
                vbNewLine & "<head>" & vbNewLine & vbNewLine & _
                "<title>Page Title</title>" & vbNewLine & _
                "</head>" & vbNewLine & vbNewLine & "<body>" & vbNewLine & _
                vbNewLine & "</body>" & vbNewLine & _
                vbNewLine & "</html>"
                    Else
                        dlgNew.ShowDialog()
                    End If
                Else
                End If
            Else
                ' When nothing is unsaved, no question is asked before the template is loaded.
                My.Settings.OnceSaved = False
                If My.Settings.BlankMem = True Then
                    txtEdit.Text = ""
                ElseIf My.Settings.unBlankMem = True Then
                    txtEdit.Text = "<html>" & vbNewLine & vbNewLine & _
            "<head>" & vbNewLine & vbNewLine & _
            "<title>Page Title</title>" & vbNewLine & "</head>" & vbNewLine & _
            vbNewLine & "<body>" & vbNewLine & vbNewLine & "</body>" & _
            vbNewLine & _
            vbNewLine & "</html>"
                Else
                    dlgNew.ShowDialog()
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub
#End Region


#Region "EncodingUTF8.."
    Private Sub ssmiEncodingUTF8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ssmiEncodingUTF8.Click
        Try
            ' Replaces the selection, or inserts at the caret, a meta tag that declares UTF-8.
            ' Chr(34) supplies the double quotes.
            txtEdit.SelectedText = "<meta http-equiv=" & Chr(34) & "Content-Type" & Chr(34) & _
            " content=" & Chr(34) & "text/html;charset=utf-8" & Chr(34) & ">"
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

#End Region

#Region "ExternalCSS.."
    Private Sub ssmiExternalCSS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ssmiExternalCSS.Click
        Try
            ' The href value is left as an empty pair of quotes for the user to fill in.
            txtEdit.SelectedText = "<link rel=" & Chr(34) & "stylesheet" & Chr(34) & _
            " type=" & Chr(34) & "text/css" & Chr(34) & " href=" & Chr(34) & Chr(34) & ">"
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

#End Region

#Region "Custom Tag.."
    Private Sub ssmiTagSelectedText_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ssmiTagSelectedText.Click

        'Tag tool

        Dim newtagnum As Integer

        Try

            'Defining variables

            Dim prompt As String = "Enter string you wish to tag."
            Dim input As String
            Dim tagname As String
            ' The selected text itself is used as the tag name.
            tagname = txtEdit.SelectedText

            Dim tagger As String
            tagger = "<" & tagname & ">" & "</" & tagname & ">"
            Dim agtp As Integer
            agtp = txtEdit.SelectionStart
            Dim tagNum As Integer
            tagNum = txtEdit.SelectionLength

            'Main code

            If txtEdit.SelectedText <> "" Then
                ' The selected text is replaced by an empty opening and closing pair of tags with
                ' that name.
                txtEdit.SelectedText = tagger
                'sets cursor position between tags
                txtEdit.SelectionStart = agtp + (2 + tagNum)
            Else
                ' With nothing selected, the tag name is asked for instead. InputBox also returns
                ' an empty string when cancelled.
                input = InputBox(prompt, "String Tagger.", "")
                ' An empty name leaves the text unchanged.
                If input = "" Then
                Else
                    newtagnum = input.Length
                    ' The tag pair is inserted at the caret by rebuilding the whole Text.
                    txtEdit.Text = txtEdit.Text.Insert(txtEdit.SelectionStart, _
                    "<" & input & ">" & "</" & input & ">")

                    ' Places the caret just after the opening tag. For example, typing "div" with
                    ' the caret at 5 gives 5 + 2 + 3 = 10, right after "<div>". The selected-text
                    ' branch above uses the same arithmetic.
                    txtEdit.SelectionStart = agtp + (2 + newtagnum)
                End If

            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try 'end tag
    End Sub

#End Region


End Class
