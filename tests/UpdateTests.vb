Public Class UpdateTests
    Private Shared Function CheckForUpdate() As String
        Dim Shown As String = ""
        Ui.Run(Sub()
                   Dim Main = Ui.Forms.EasyAD
                   Dim Update = Ui.Forms.EasyADUpdate
                   Ui.WhenShown(Update, Sub() Shown = Update.Message.Text & If(Update.LorveNoLink.Visible, " [link]", ""))
                   Main.CheckForUpdateToolStripMenuItem.PerformClick()
                   Main.Dispose()
               End Sub)
        Return Shown
    End Function

    <Fact>
    Public Sub SaysItCannotConnectWhenTheServerIsUnreachable()
        Assert.Equal("Unable to connect to the Internet to check for the latest version.", CheckForUpdate())
    End Sub
End Class
