''' <summary>
''' Fills the license dialog with an email and a key, clicks OK, and collects the message boxes that
''' appear. It then checks that the dialog is still open and that Cancel closes it with a Cancel
''' result. Each case expects exactly one message: one about the email, one saying the key is not
''' valid.
''' </summary>
Public Class LicenseTests
    Private Shared Function Attempt(email As String, key As String) As List(Of String)
        Dim Messages As List(Of String) = Nothing
        Ui.Run(Sub()
                   Dim Dialog = Ui.Forms.EasyADLicense
                   Dim Result = Ui.ShowDialog(Dialog, Sub()
                                                          Dialog.TxtEmail.Text = email
                                                          Dialog.TxtLicense.Text = key
                                                          ' MessagesOf closes each message box from a timer,
                                                          ' so the OK click returns instead of blocking on the
                                                          ' box.
                                                          Messages = Ui.MessagesOf(Sub() Dialog.ButOK.PerformClick())
                                                          Assert.True(Dialog.Visible)
                                                          Dialog.ButCancel.PerformClick()
                                                      End Sub)
                   Assert.Equal(DialogResult.Cancel, Result)
               End Sub)
        Return Messages
    End Function

    <Fact>
    Public Sub RefusesAnEmptyEmailAndAWrongKeyAndCancels()
        Assert.Contains("email", Attempt("", "x").Single())
        Assert.Contains("not valid", Attempt("user@example.test", "AAAAA-BBBBB-CCCCC-DDDDD-EEEEE").Single())
    End Sub
End Class
