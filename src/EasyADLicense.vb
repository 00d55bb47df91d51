Imports Microsoft.Win32

''' <summary>
''' Licence dialog that opens with the stored strEmail and an empty key. OK accepts the pair only if
''' the trimmed email is not blank. It writes the email and key under strRegKey in the current
''' user's registry, copies them into strEmail and strLicense, and closes with DialogResult.OK.
''' Cancel closes with DialogResult.Cancel.
''' </summary>
Public Class EasyADLicense
    Private Sub EasyADLicense_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        TxtEmail.Text = strEmail
        TxtLicense.Text = ""
    End Sub

    ' The key must equal the one calculated from the email; only then is the pair stored.
    Private Sub ButOK_Click(sender As Object, e As EventArgs) Handles ButOK.Click
        Dim StrNewEmail As String = TxtEmail.Text.Trim
        Dim StrNewLicense As String = TxtLicense.Text.Trim
        If StrNewEmail = "" Then
            MessageBox.Show(Me, "Please enter the email address the licence was issued to.", "Licence", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        If StrNewLicense <> CalcLicense(StrNewEmail) Then
            MessageBox.Show(Me, "The licence key is not valid for this email address.", "Licence", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        Dim RegKey As RegistryKey = Registry.CurrentUser.CreateSubKey(strRegKey)
        RegKey.SetValue("email", StrNewEmail)
        RegKey.SetValue("license", StrNewLicense)
        RegKey.Close()
        ' The shared values change only after both SetValue calls succeed, so a failed registry
        ' write leaves them as they were.
        strEmail = StrNewEmail
        strLicense = StrNewLicense
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub ButCancel_Click(sender As Object, e As EventArgs) Handles ButCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
End Class
