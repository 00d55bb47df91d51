' Jobs against the directory stand-in (stubs/directory.sh), started from the main window's menus.
Public Class DirectoryTests
    Public Const RootDomain As String = "easyad.test"
    Public Const AdminDn As String = "CN=Administrator,CN=Users,DC=easyad,DC=test"
    Public Const AdminPassword As String = "Passw0rd!"

    ' File > Connect with the given entries; returns the message boxes shown.
    Public Shared Function Connect(main As Global.EasyAD.EasyAD, domain As String, Optional user As String = "", Optional password As String = "") As List(Of String)
        Dim Messages As New List(Of String)
        Dim Dialog = Ui.Forms.EasyADConnect
        Ui.WhenShown(Dialog, Sub()
                                 Dialog.TxtDomain.Text = domain
                                 Dialog.TxtUsername.Text = user
                                 Dialog.TxtPassword.Text = password
                                 Messages.AddRange(Ui.MessagesOf(Sub()
                                                                     Dialog.ButConnect.PerformClick()
                                                                     Ui.WaitFor(Function() Not Dialog.Visible OrElse Dialog.ButConnect.Enabled)
                                                                 End Sub))
                                 If Dialog.Visible Then Dialog.ButCancel.PerformClick()
                             End Sub)
        main.ConnectToolStripMenuItem.PerformClick()
        Return Messages
    End Function

    ' A main window connected to the root domain, its tree loaded.
    Public Shared Function ConnectedMain(Optional user As String = "", Optional password As String = "") As Global.EasyAD.EasyAD
        Dim Main As New Global.EasyAD.EasyAD
        Dim Handle = Main.Handle
        Global.EasyAD.EasyADShared.LoadDataObjects()
        Global.EasyAD.EasyADShared.ADView = Global.EasyAD.EasyADShared.ADViewMode.UsersComputers
        Assert.Empty(Connect(Main, RootDomain, user, password))
        Return Main
    End Function

    Public Shared Function Texts(items As IEnumerable) As String
        Return String.Join(",", items.Cast(Of Object).Select(Function(i) If(TypeOf i Is TreeNode, DirectCast(i, TreeNode).Text, DirectCast(i, ListViewItem).Text)).OrderBy(Function(t) t))
    End Function

    Public Shared Function Node(parent As TreeNode, text As String) As TreeNode
        Return parent.Nodes.Cast(Of TreeNode).Single(Function(n) n.Text = text)
    End Function

    <Fact>
    Public Sub ConnectLoadsTheDomainTree()
        Ui.Run(Sub()
                   Dim Main = ConnectedMain(AdminDn, AdminPassword)
                   Dim Root As TreeNode = Main.TvContainers.Nodes(0)
                   Assert.Equal(RootDomain, Root.Text)
                   Assert.Equal("Builtin,Computers,Domain Controllers,Infrastructure,Sales,System,Users", Texts(Root.Nodes))
                   Assert.Equal("Interns", Texts(Node(Root, "Sales").Nodes))
                   Assert.Equal(RootDomain, Global.EasyAD.EasyADShared.ADForest.Name)
                   Main.Dispose()
               End Sub)
    End Sub

    <Fact>
    Public Sub ConnectRefusesAnUnknownDomainOrWrongPasswordAndCancelKeepsTheScreen()
        Ui.Run(Sub()
                   Dim Main = ConnectedMain()
                   Assert.Equal({"The specified domain does not exist or cannot be contacted."}, Connect(Main, "nosuch.test"))
                   Assert.Equal({"The user name or password is incorrect."}, Connect(Main, RootDomain, AdminDn, "wrong"))
                   Assert.Empty(Main.TvContainers.Nodes)
                   Main.Dispose()
                   Main = ConnectedMain()
                   Dim Dialog = Ui.Forms.EasyADConnect
                   Ui.WhenShown(Dialog, Sub() Dialog.ButCancel.PerformClick())
                   Main.ConnectToolStripMenuItem.PerformClick()
                   Assert.Equal(RootDomain, Main.TvContainers.Nodes(0).Text)
                   Main.Dispose()
               End Sub)
    End Sub

    <Fact>
    Public Sub ContainersListTheirObjectsAndRefreshReloads()
        Ui.Run(Sub()
                   Dim Main = ConnectedMain()
                   Dim Sales As TreeNode = Node(Main.TvContainers.Nodes(0), "Sales")
                   Main.TvContainers.SelectedNode = Sales
                   Assert.Equal("Dave Brown,Erin Green,Frank Miller,Projects,Sales Printer", Texts(Main.LvData.Items))
                   Dim Printer As ListViewItem = Main.LvData.Items.Cast(Of ListViewItem).Single(Function(i) i.Text = "Sales Printer")
                   Assert.Equal({"Sales Printer", "printQueue", " "}, Printer.SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(s) s.Text))
                   Assert.Equal(13, Printer.ImageIndex)
                   Dim Contact As ListViewItem = Main.LvData.Items.Cast(Of ListViewItem).Single(Function(i) i.Text = "Frank Miller")
                   Assert.Equal("contact", Contact.SubItems(1).Text)
                   Assert.Equal("Supplier contact", Contact.SubItems(2).Text)
                   Main.LvData.Items.Clear()
                   Main.RefreshToolStripMenuItem.PerformClick()
                   Assert.Equal(5, Main.LvData.Items.Count)
                   Main.Dispose()
               End Sub)
    End Sub

    <Fact>
    Public Sub SitesAndConfigurationViewsShowTheForestConfiguration()
        Ui.Run(Sub()
                   Dim Main = ConnectedMain()
                   Main.SitesToolStripMenuItem.PerformClick()
                   Dim Root As TreeNode = Main.TvContainers.Nodes(0)
                   Assert.Equal("LDAP://easyad.test/CN=Sites,CN=Configuration,DC=easyad,DC=test", Root.Tag)
                   Assert.Equal("Branch,Headquarters,Inter-Site Transports,Subnets", Texts(Root.Nodes))
                   Main.TvContainers.SelectedNode = Node(Root, "Subnets")
                   Assert.Equal("192.0.2.0\/25,192.0.2.128\/25", Texts(Main.LvData.Items))
                   Main.ConfigurationToolStripMenuItem.PerformClick()
                   Assert.Equal("Partitions,Schema,Sites", Texts(Main.TvContainers.Nodes(0).Nodes))
                   Main.Dispose()
               End Sub)
    End Sub

    <Fact>
    Public Sub MenusAreEnabledOnceConnected()
        Ui.Run(Sub()
                   Dim Main = ConnectedMain()
                   Main.EasyADMenu.GetType.GetMethod("OnMenuActivate", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Main.EasyADMenu, {EventArgs.Empty})
                   Assert.True(Main.FindToolStripMenuItem.Enabled)
                   Assert.True(Main.ReplicationHealthCheckGlobalCatalogsToolStripMenuItem.Enabled)
                   Main.Dispose()
               End Sub)
    End Sub
End Class
