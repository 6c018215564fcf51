''' <summary>
''' Declares a form class with no members or handlers here.
''' </summary>
Public Class frmPreview

End Class
