''' <summary>
''' Shows the license text from the application resources; Agree disposes the form.
''' </summary>
Public Class EasyADEULA
    Private Sub EasyADEULA_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        EULA.Text = My.Resources.eula
    End Sub

    Private Sub Agree_Click(sender As Object, e As EventArgs) Handles Agree.Click
        MyBase.Dispose()
    End Sub
End Class
