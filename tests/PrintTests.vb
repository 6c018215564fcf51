Imports System.Drawing.Printing
Imports HTML_Easy_Edit
Imports Xunit

Public Class PrintTests
    <Fact>
    Public Sub PrintSplitsTheTextOverPagesAndRestoresIt()
        Dim f = Editor()
        ' Two thousand words joined by spaces, long enough that the expected page count below is
        ' three.
        f.txtEdit.Text = String.Join(" ", Enumerable.Range(1, 2000).Select(Function(i) "word" & i))
        Dim full As String = f.txtEdit.Text
        ' StringToPrint is private, so it is read by reflection after each page.
        Dim field = GetType(frmMain).GetField("StringToPrint", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        Dim drawn As String = ""
        Dim left As String = full
        Dim pages As Integer = 0
        ' Runs after frmMain's PrintPage, which has already taken its page from StringToPrint.
        AddHandler f.pdocHTML.PrintPage, Sub(sender, e)
                                             pages += 1
                                             Dim now As String = field.GetValue(f)
                                             If e.HasMorePages Then
                                                 ' What remains must be a tail of what was left
                                                 ' before, and the part in front is what this page
                                                 ' drew. For example, left abcdef and now def give
                                                 ' abc.
                                                 Assert.EndsWith(now, left)
                                                 drawn &= left.Substring(0, left.Length - now.Length)
                                                 left = now
                                             Else
                                                 drawn &= left
                                                 ' On the last page the field holds the whole text
                                                 ' again, so the rest counts as drawn.
                                                 Assert.Equal(full, now)
                                             End If
                                         End Sub
        ' PreviewPrintController renders pages in memory, so no printer is needed.
        f.pdocHTML.PrintController = New PreviewPrintController()
        Answer(AddressOf f.smiPrint.PerformClick, "OK")
        Assert.Equal(3, pages)
        Assert.Equal(full, drawn)
    End Sub

    <Fact>
    Public Sub PrintWritesAPdfOnThePdfPrinter()
        Dim started As Date = Now
        Dim f = Editor()
        Answer(AddressOf f.PrintToolStripButton3.PerformClick, "OK")
        ' CUPS-PDF writes to the PDF folder in the home directory that the system gives the user.
        Dim home As String = IO.File.ReadAllLines("/etc/passwd").First(Function(l) l.StartsWith(Environment.UserName & ":")).Split(":"c)(5)
        Dim folder As String = IO.Path.Combine(home, "PDF")
        For i As Integer = 1 To 60
            ' Polls for up to 30 seconds for a PDF written since the test started.
            If IO.Directory.Exists(folder) AndAlso IO.Directory.GetFiles(folder, "*.pdf").Any(Function(p) IO.File.GetLastWriteTime(p) >= started) Then Return
            Threading.Thread.Sleep(500)
        Next
        Assert.Fail("no PDF in " & folder)
    End Sub
End Class
