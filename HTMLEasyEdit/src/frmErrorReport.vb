''' <summary>
''' Posts the typed report text to a web address with WebClient, and closes the form only if the
''' upload succeeds.
''' </summary>
Public Class frmErrorReport

    Private Sub btnSend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSend.Click
        'Posts the report to the product's site
        Try
            Using client As New System.Net.WebClient
                client.UploadString("http://help.example/bug-report", txtReport.Text)
            End Using
            MsgBox("Thank you! Your report has been sent.", MsgBoxStyle.Information, "HTML Easy Edit")
            Me.Close()
        Catch ex As Exception
            ' On failure the form stays open with its text, so the user can send again.
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

End Class
