Imports HTML_Easy_Edit
Imports Xunit

''' <summary>
''' Starts the editor's main form as the program does, and answers the modal windows it opens.
''' </summary>
Module Helpers
    Public ReadOnly Settings As HTML_Easy_Edit.My.MySettings = HTML_Easy_Edit.My.MySettings.Default
    ''' <summary>The page that the editor starts with and that File > New makes.</summary>
    Public Const Template As String = "<html>" & vbNewLine & vbNewLine & "<head>" & vbNewLine & vbNewLine & "<title>Page Title</title>" & vbNewLine & "</head>" & vbNewLine & vbNewLine & "<body>" & vbNewLine & vbNewLine & "</body>" & vbNewLine & vbNewLine & "</html>"

    ''' <summary>
    ''' Shows a fresh default frmMain with the default settings, changed by arrange, after a first
    ''' start that asks nothing.
    ''' </summary>
    Public Function Editor(Optional ByVal arrange As Action = Nothing) As frmMain
        Settings.SaveSTS = True
        HTML_Easy_Edit.My.MyProject.Forms.frmMain.Dispose()
        Settings.Reset()
        Settings.FirstRun = False
        If arrange IsNot Nothing Then arrange()
        Dim f As frmMain = HTML_Easy_Edit.My.MyProject.Forms.frmMain
        f.Show()
        Application.DoEvents()
        Return f
    End Function

    ''' <summary>
    ''' Runs action and, in each modal window that it opens in turn, clicks the button, check box or
    ''' option named next;
    ''' a step "=text" types text into that window's first text box instead.
    ''' </summary>
    Public Sub Answer(ByVal action As Action, ByVal ParamArray steps() As String)
        Dim i As Integer = 0
        Dim ticks As Integer = 0
        Dim t As New Timer With {.Interval = 200}
        AddHandler t.Tick, Sub()
                               Dim top As Form = Application.OpenForms(Application.OpenForms.Count - 1)
                               ticks += 1
                               ' A window that the steps do not fit is closed after 10 seconds, so the test fails instead of hanging.
                               If ticks > 50 AndAlso top.Modal Then top.Close()
                               If i < steps.Length AndAlso Not TypeOf top Is frmMain Then
                                   Dim c As Control = Find(top, steps(i))
                                   If TypeOf c Is IButtonControl Then top.BeginInvoke(New Action(AddressOf DirectCast(c, IButtonControl).PerformClick))
                                   If TypeOf c Is CheckBox Then DirectCast(c, CheckBox).Checked = Not DirectCast(c, CheckBox).Checked
                                   If TypeOf c Is RadioButton Then DirectCast(c, RadioButton).Checked = True
                                   If c IsNot Nothing Then
                                       If steps(i).StartsWith("=") Then c.Text = steps(i).Substring(1)
                                       i += 1
                                   End If
                               End If
                           End Sub
        t.Start()
        action()
        t.Dispose()
        Assert.Equal(steps.Length, i)
    End Sub

    Private Function Find(ByVal parent As Control, ByVal stepText As String) As Control
        For Each c As Control In parent.Controls
            If If(stepText.StartsWith("="), TypeOf c Is TextBox OrElse TypeOf c Is ComboBox, c.Text.Replace("&", "") = stepText) Then Return c
            Dim found As Control = Find(c, stepText)
            If found IsNot Nothing Then Return found
        Next
        Return Nothing
    End Function

    ''' <summary>The ids of the windows on the display whose title matches the pattern.</summary>
    Public Function Windows(ByVal title As String) As String()
        Dim search As Process = Process.Start(New ProcessStartInfo("xdotool", "search --name """ & title & """") With {.UseShellExecute = False, .RedirectStandardOutput = True})
        Return search.StandardOutput.ReadToEnd().Split({vbLf}, StringSplitOptions.RemoveEmptyEntries)
    End Function

    ''' <summary>Waits up to 30 seconds for a window with this title on the display.</summary>
    Public Function WindowAppears(ByVal title As String) As Boolean
        For i As Integer = 1 To 60
            If Windows(title).Any() Then Return True
            Threading.Thread.Sleep(500)
        Next
        Return False
    End Function

    Public Function TempFile(ByVal name As String, Optional ByVal text As String = Nothing) As String
        Dim path As String = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName(), name)
        IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(path))
        If text IsNot Nothing Then IO.File.WriteAllText(path, text)
        Return path
    End Function
End Module
