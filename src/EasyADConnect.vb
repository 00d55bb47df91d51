Public Class EasyADConnect
    ' When the connect form is loading
    Private Sub EasyADConnect_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' If Domain is not set, try read the current domain
        If StrDomainName = "" Then
            Try
                ' Get the current domain from the computer account
                StrDomainName = System.DirectoryServices.ActiveDirectory.Domain.GetComputerDomain().Name
            Catch ex As Exception
                'Suppress error occuring when a computer is not joined to a domain.
            End Try
        End If

        ' Text already in the box is kept, not overwritten.
        If TxtDomain.Text = "" Then
            TxtDomain.Text = StrDomainName
        End If
    End Sub

    ' When the form has been shown
    Private Sub EasyADConnect_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        Spinner.Visible = False

        ' In case the Domain, Username, Password is not set, enable all controls
        EnableControls()

        ' If the clicked domain has been received, set it in the form.
        If StrClickedDomain <> "" Then
            ' Shown runs after Load, so a clicked domain replaces the one filled in there.
            TxtDomain.Text = StrClickedDomain
        End If
    End Sub

    ' When the connect button is clicked
    Private Sub ButConnect_Click(sender As Object, e As EventArgs) Handles ButConnect.Click
        Spinner.Visible = True
        ' Forces the spinner to paint now; otherwise it would not appear until this handler
        ' returns.
        Me.Refresh()

        ' Disable all controls
        DisableControls()

        ' The inputs are copied on the UI thread before the worker starts, because DoWork runs on
        ' another thread and must not read the text boxes.
        StrDomainName = TxtDomain.Text
        StrUsername = TxtUsername.Text
        StrPassword = TxtPassword.Text

        ' Start connecting in the background
        BwConnect.RunWorkerAsync()
    End Sub

    ' When the cancel button is clicked
    Private Sub ButCancel_Click(sender As Object, e As EventArgs) Handles ButCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ' Enable all form controls
    Private Sub EnableControls()
        For Each Control As Control In Me.Controls
            Control.Enabled = True
        Next
    End Sub

    ' Disable all form controls except the spinner
    Private Sub DisableControls()
        For Each control As Control In Me.Controls
            ' The spinner is matched by its Name, so renaming that control would disable it too.
            If control.Name <> "Spinner" Then
                control.Enabled = False
            End If
        Next
    End Sub

    ' When the connect process is started
    Private Sub BwConnect_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BwConnect.DoWork
        ' Connect to Active Directory
        ConnectToDirectory()
    End Sub

    ' When the connect process is stopped
    Private Sub BwConnect_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BwConnect.RunWorkerCompleted
        ' This handler runs on the UI thread, so the controls can be updated here.
        If IsNothing(ADException) Then
            ' Return OK and close form
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        Else
            ' Display an error message
            MessageBox.Show(Me, ADException.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)

            ' Enable all controls again so the input can be corrected
            EnableControls()
        End If
        Spinner.Visible = False
    End Sub
End Class
