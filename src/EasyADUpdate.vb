''' <summary>
''' Checks for a newer release when the window is shown by fetching a version string from the web
''' and comparing it with this application's product version. The download link appears only when
''' the two differ, and clicking it opens the site in the default browser.
''' </summary>
Public Class EasyADUpdate

    Private Sub EasyADUpdate_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown

        Message.Text = "Checking for update"
        LorveNoLink.Visible = False
        Me.Refresh()
        System.Windows.Forms.Application.DoEvents()

        Try
            Dim MostRecent As String = EasyADShared.GetFromWeb("https://update.lorveno.example/EasyAD.php").Trim
            ' An "ERROR" reply and any exception both produce the same connection message.
            If MostRecent = "ERROR" Then
                Message.Text = "Unable to connect to the Internet to check for the latest version."
            Else
                ' This is an exact text comparison, so any mismatch, even an older remote version,
                ' is reported as a new version.
                If MostRecent = System.Windows.Forms.Application.ProductVersion.Trim Then
                    Message.Text = "EasyAD is up to date."
                Else
                    Message.Text = "A new version is available." & vbCrLf & "Your version: " & System.Windows.Forms.Application.ProductVersion.Trim & vbCrLf & "Latest version: " & MostRecent
                    LorveNoLink.Visible = True
                End If
            End If
        Catch ex As Exception
            Message.Text = "Unable to connect to the Internet to check for the latest version."
        End Try

    End Sub

    Private Sub LorveNoLink_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LorveNoLink.LinkClicked

        System.Diagnostics.Process.Start("https://www.lorveno.example/")

    End Sub
End Class
