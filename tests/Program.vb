Module Program
    ' Runs xunit's console runner inside this process, which is started with no arguments, so that
    ' the editor's Command() is empty here as it is when a user starts it without a file.
    Function Main() As Integer
        Dim dir As String = AppDomain.CurrentDomain.BaseDirectory
        Return AppDomain.CurrentDomain.ExecuteAssembly(IO.Path.Combine(dir, "xunit.console.exe"),
            {IO.Path.Combine(dir, "Tests.exe"), "-noshadow", "-parallel", "none"})
    End Function
End Module
