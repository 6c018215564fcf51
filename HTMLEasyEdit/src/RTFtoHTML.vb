''' <summary>
''' Converts RTF markup to HTML: set rtf, then read html. The conversion is RtfPipe's.
''' </summary>
Public Class RTFtoHTML

    Public Property rtf As String

    Public ReadOnly Property html As String
        Get
            Return RtfPipe.Rtf.ToHtml(rtf)
        End Get
    End Property

End Class
