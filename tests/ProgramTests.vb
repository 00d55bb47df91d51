' Jobs that need no directory: start, terms, sorting, copy, menus, update, about, exit.
Public Class ProgramTests
    <Fact>
    Public Sub SplashShowsVersionAndCopyright()
        Ui.Run(Sub()
                   Dim Splash As New EasyADSplash
                   Ui.ShowDialog(Splash, Sub()
                                             ' The expected text comes from the assembly's own
                                             ' version, so the check follows whatever version the
                                             ' build stamps.
                                             Assert.Equal(GetType(EasyADSplash).Assembly.GetName().Version.ToString, Splash.Version.Text)
                                             Assert.Contains("Copyright", Splash.Copyright.Text)
                                         End Sub)
               End Sub)
    End Sub

    <Fact>
    Public Sub TermsShowTheEulaAndAgreeReturnsOK()
        Ui.Run(Sub()
                   Dim Terms = Ui.Forms.EasyADEULA
                   Dim Result = Ui.ShowDialog(Terms, Sub()
                                                         Assert.Contains("Agree", Terms.EULA.Text)
                                                         ' Agree must close the modal dialog with OK, which
                                                         ' the assert after ShowDialog returns checks.
                                                         Terms.Agree.PerformClick()
                                                     End Sub)
                   Assert.Equal(DialogResult.OK, Result)
               End Sub)
    End Sub

    <Fact>
    Public Sub ColumnClickSortsAscendingThenDescending()
        Ui.Run(Sub()
                   Dim Main = Ui.Forms.EasyAD
                   ' Reading Handle creates the list view's native window first, so the items and
                   ' the sorting below run against a live control.
                   Dim ListHandle = Main.LvData.Handle
                   For Each Name As String In {"b", "c", "a"}
                       Main.LvData.Items.Add(New ListViewItem({Name, "user", " "}))
                   Next
                   ' Names joins the first-column texts in display order; before any click the
                   ' rows b, c, a give "bca".
                   Dim Names = Function() String.Join("", Main.LvData.Items.Cast(Of ListViewItem).Select(Function(i) i.Text))
                   ' Raise calls the protected OnColumnClick as a click on column 0 would. The
                   ' first click sorts ascending to "abc", and the second click on the same column
                   ' reverses it to "cba".
                   Ui.Raise(Main.LvData, "OnColumnClick", New ColumnClickEventArgs(0))
                   Assert.Equal("abc", Names())
                   Ui.Raise(Main.LvData, "OnColumnClick", New ColumnClickEventArgs(0))
                   Assert.Equal("cba", Names())
                   Main.Dispose()
               End Sub)
    End Sub

    <Fact>
    Public Sub CopyPutsTheListOnTheClipboard()
        Ui.Run(Sub()
                   Dim Main = Ui.Forms.EasyAD
                   Main.LvData.Items.Add(New ListViewItem({"Alice", "user", "Sales "}))
                   ' The confirmation box is closed by MessagesOf's timer, so the click returns
                   ' and the single message can be compared.
                   Dim Messages = Ui.MessagesOf(Sub() Main.CopyToolStripMenuItem.PerformClick())
                   Assert.Equal("Data copied to clipboard", Messages.Single())
                   ' The expected text is a tab-terminated header row, then each cell quoted and
                   ' tab-terminated, with every row ending in CRLF. The description "Sales " must
                   ' come out as "Sales", so trailing spaces are trimmed.
                   Assert.Equal("Name" & vbTab & "Type" & vbTab & "Description" & vbTab & vbCrLf & """Alice""" & vbTab & """user""" & vbTab & """Sales""" & vbTab & vbCrLf, Clipboard.GetText())
                   Main.Dispose()
               End Sub)
    End Sub

    <Fact>
    Public Sub DirectoryMenusAreDisabledWhileNotConnected()
        Ui.Run(Sub()
                   ' Clearing the shared forest and domain puts the program in its not-connected
                   ' state before the menu opens.
                   EasyADShared.ADForest = Nothing
                   EasyADShared.ADDomain = Nothing
                   Dim Main = Ui.Forms.EasyAD
                   ' Raising OnMenuActivate runs the code that enables or disables items when the
                   ' menu is opened.
                   Ui.Raise(Main.EasyADMenu, "OnMenuActivate", EventArgs.Empty)
                   Assert.False(Main.FindToolStripMenuItem.Enabled)
                   Assert.False(Main.ReplicationHealthCheckGlobalCatalogsToolStripMenuItem.Enabled)
                   Assert.False(Main.ComputersDisabledToolStripMenuItem.Enabled)
                   Assert.True(Main.ConnectToolStripMenuItem.Enabled)
                   Assert.True(Main.AboutToolStripMenuItem.Enabled)
                   Main.Dispose()
               End Sub)
    End Sub

    <Fact>
    Public Sub AboutShowsTheVersion()
        Ui.Run(Sub()
                   Dim Main = Ui.Forms.EasyAD
                   Dim About = Ui.Forms.EasyADAbout
                   ' WhenShown is registered before the click because the About dialog opens
                   ' modally inside PerformClick. The driver checks the label, and the form is
                   ' then closed for it.
                   Ui.WhenShown(About, Sub() Assert.Equal("Version: " & GetType(EasyADAbout).Assembly.GetName().Version.ToString, About.lblVersion.Text))
                   Main.AboutToolStripMenuItem.PerformClick()
                   Main.Dispose()
               End Sub)
    End Sub

    <Fact>
    Public Sub ExitClosesTheMainWindow()
        Ui.Run(Sub()
                   Dim Main = Ui.Forms.EasyAD
                   Main.ExitToolStripMenuItem.PerformClick()
                   ' Exit must leave the main form disposed, not merely hidden.
                   Assert.True(Main.IsDisposed)
               End Sub)
    End Sub
End Class
