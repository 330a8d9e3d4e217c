''' <summary>
''' Shows the application's title, version and description from its assembly information in one
''' label; the OK button closes the box.
''' </summary>
Public Class AboutBoxStudys

    Private Sub AboutBoxStudys_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Label1.Text = My.Application.Info.Title + vbCrLf + "Version " + My.Application.Info.Version.ToString + vbCrLf + vbCrLf + My.Application.Info.Description
    End Sub

    Private Sub OK_Button_Click(sender As Object, e As EventArgs) Handles OK_Button.Click
        Me.Close()
    End Sub
End Class
