''' <summary>
''' Fills the label with the application's title and four-part version when the window loads, and
''' closes the window when OK is clicked.
''' </summary>
Public Class Version1

    Private Sub Version1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        LabelVersion.Text = My.Application.Info.Title & vbCrLf & "Version " & My.Application.Info.Version.ToString()
    End Sub

    Private Sub OK_Button_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.Close()
    End Sub

End Class
