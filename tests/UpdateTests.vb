' Help > Check for Update. The update stand-in (stubs/update-server.sh) is down for the first test
' and up for the second; .ci/run runs them in two passes by the Needs trait.
Public Class UpdateTests
    ''' <summary>
    ''' Opens the update window from the main form's menu and returns its message text, with "
    ''' [link]" appended when the download link is visible. It returns "" if the window never shows.
    ''' </summary>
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

    <Fact, Trait("Needs", "NoUpdateServer")>
    Public Sub SaysItCannotConnectWhenTheServerIsUnreachable()
        Assert.Equal("Unable to connect to the Internet to check for the latest version.", CheckForUpdate())
    End Sub

    <Fact, Trait("Needs", "UpdateServer")>
    Public Sub ShowsANewVersionWithTheLinkOrSaysUpToDate()
        Dim Folder As String = AppDomain.CurrentDomain.BaseDirectory
        ' Walks up from the test output folder to the first ancestor holding a stubs folder, where
        ' the file the update server returns lives.
        While Not IO.Directory.Exists(IO.Path.Combine(Folder, "stubs"))
            Folder = IO.Path.GetDirectoryName(Folder.TrimEnd(IO.Path.DirectorySeparatorChar))
        End While
        Dim Served As String = IO.Path.Combine(Folder, "stubs", "update", "EasyAD.php")
        ' The served file's text is saved here and written back in Finally, so later passes see it
        ' unchanged even when an assert fails.
        Dim Original As String = IO.File.ReadAllText(Served)
        Dim Own As String = GetType(EasyADUpdate).Assembly.GetName().Version.ToString
        Try
            IO.File.WriteAllText(Served, "9.9.9.9" & vbLf)
            Assert.Equal("A new version is available." & vbCrLf & "Your version: " & Own & vbCrLf & "Latest version: 9.9.9.9 [link]", CheckForUpdate())
            IO.File.WriteAllText(Served, Own & vbLf)
            Assert.Equal("EasyAD is up to date.", CheckForUpdate())
        Finally
            IO.File.WriteAllText(Served, Original)
        End Try
    End Sub
End Class
