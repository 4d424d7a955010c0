''' <summary>
''' Asks for one number. OK writes it, read with val2 as the main form reads its fields, to the
''' global that the label names; Cancel, whose DialogResult closes the dialog, changes nothing.
''' </summary>
Public Class ConfigurationFrame

    Private Sub oK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles oK_Button.Click
        Select Case configurationLabel.Text
            Case "Ao Gain"
                gAo = val2(configurationTextBox.Text)
            Case "Enter Upper graphing frequency (Hz)"
                gFStop = val2(configurationTextBox.Text)
            Case "Enter Lower graphing frequency (Hz)"
                gFStart = val2(configurationTextBox.Text)
        End Select
        Me.Close()
    End Sub

End Class
