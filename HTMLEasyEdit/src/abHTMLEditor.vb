''' <summary>
''' Fills the about box from the assembly information each time the form loads.
''' </summary>
Public Class abHTMLEditor

    Private Sub abHTMLEditor_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Shows the assembly information of the application
        Me.Text = "About " & My.Application.Info.Title
        lblTitle.Text = My.Application.Info.Title
        ' Unlike the main title bar, which shows only major and minor, this shows the whole
        ' version string.
        lblVersion.Text = "Version " & My.Application.Info.Version.ToString
        lblCopyright.Text = My.Application.Info.Copyright
        lblDescription.Text = My.Application.Info.Description
    End Sub

End Class
