''' <summary>
''' Shows the program's title and the version that the caller writes into version_Label.
''' </summary>
Public Class aboutDialog

    Private Sub aboutDialog_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        title_Label.Text = gstrMAIN_TITLE
    End Sub

    Private Sub oK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles oK_Button.Click
        Me.Close()
    End Sub

End Class
