Public Class Config
    Private Sub Config_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtEndChar.Text = My.Settings.endChar 'show the end character that is stored now
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
            My.Settings.endChar = txtEndChar.Text 'store the new end character, Send uses it from now on
        Catch ex As Exception 'the end character is not a number
            MessageBox.Show(ex.Message)
            Exit Sub
        End Try
        My.Settings.Save()
        Me.Close()
    End Sub
End Class
