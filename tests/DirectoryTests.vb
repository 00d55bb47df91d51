' Jobs against the directory stand-in (stubs/directory.sh), started from the main window's menus.
Public Class DirectoryTests
    Public Const RootDomain As String = "easyad.test"
    ''' <summary>
    ''' The domain admin's distinguished name serves two purposes: it is the user name typed into
    ''' the connect dialog, and it is the expected LDAP name in the properties checks. The password
    ''' goes with it.
    ''' </summary>
    Public Const AdminDn As String = "CN=Administrator,CN=Users,DC=easyad,DC=test"
    Public Const AdminPassword As String = "Passw0rd!"

    ' File > Connect with the given entries; returns the message boxes shown.
    Public Shared Function Connect(main As Global.EasyAD.EasyAD, domain As String, Optional user As String = "", Optional password As String = "") As List(Of String)
        ' The shown-handler fills this list, so it is only complete once the menu click below has
        ' returned.
        Dim Messages As New List(Of String)
        Dim Dialog = Ui.Forms.EasyADConnect
        ' The handler is registered before the menu click because that click is what opens the
        ' connect dialog. All three entries are typed, including blank ones, before Connect is
        ' pressed.
        Ui.WhenShown(Dialog, Sub()
                                 Dialog.TxtDomain.Text = domain
                                 Dialog.TxtUsername.Text = user
                                 Dialog.TxtPassword.Text = password
                                 Messages.AddRange(Ui.MessagesOf(Sub()
                                                                     Dialog.ButConnect.PerformClick()
                                                                     ' The wait ends in one of two ways. If the connect
                                                                     ' succeeded, the dialog has closed. If the attempt
                                                                     ' ended in an error, the dialog is still open and
                                                                     ' its Connect button is enabled again. This covers
                                                                     ' both outcomes without a fixed delay.
                                                                     Ui.WaitFor(Function() Not Dialog.Visible OrElse Dialog.ButConnect.Enabled)
                                                                 End Sub))
                                 ' A refused attempt leaves the dialog open. Cancel closes it so
                                 ' that the menu click can return.
                                 If Dialog.Visible Then Dialog.ButCancel.PerformClick()
                             End Sub)
        ' The caller reads the messages only after this returns. That relies on the shown-handler
        ' having run by then.
        main.ConnectToolStripMenuItem.PerformClick()
        Return Messages
    End Function

    ' A main window connected to the root domain, its tree loaded.
    Public Shared Function ConnectedMain(Optional user As String = "", Optional password As String = "") As Global.EasyAD.EasyAD
        Dim Main = Ui.Forms.EasyAD
        ' Reading each Handle forces the window handles of the form, tree and list to be created
        ' without showing the form. The array is never read again.
        Dim Created = {Main.Handle, Main.TvContainers.Handle, Main.LvData.Handle}
        ' Shared data objects are loaded and the view is set to users and computers before
        ' connecting. The root tree asserted by callers has the domain's containers under it.
        Global.EasyAD.EasyADShared.LoadDataObjects()
        Global.EasyAD.EasyADShared.ADView = Global.EasyAD.EasyADShared.ADViewMode.UsersComputers
        ' An empty message list is how a successful connect is recognised. Any message box fails
        ' the helper itself, not just the caller. With the default arguments, the user name and
        ' password are left blank.
        Assert.Empty(Connect(Main, RootDomain, user, password))
        Return Main
    End Function

    ''' <summary>
    ''' Takes the Text of each tree node or list item and sorts them with the default culture-aware
    ''' string order. It then joins them with commas, so assertions do not depend on display order.
    ''' For example, items Users and Builtin give "Builtin,Users". Any other item type throws an
    ''' InvalidCastException.
    ''' </summary>
    Public Shared Function Texts(items As IEnumerable) As String
        Return String.Join(",", items.Cast(Of Object).Select(Function(i) If(TypeOf i Is TreeNode, DirectCast(i, TreeNode).Text, DirectCast(i, ListViewItem).Text)).OrderBy(Function(t) t))
    End Function

    ''' <summary>
    ''' Searches only the direct children of parent. Single throws when no child or more than one
    ''' child has that text, so every use also asserts that the name is unique at that level.
    ''' </summary>
    Public Shared Function Node(parent As TreeNode, text As String) As TreeNode
        Return parent.Nodes.Cast(Of TreeNode).Single(Function(n) n.Text = text)
    End Function

    <Fact>
    Public Sub ConnectLoadsTheDomainTree()
        Ui.Run(Sub()
                   Dim Main = ConnectedMain(AdminDn, AdminPassword)
                   Dim Root As TreeNode = Main.TvContainers.Nodes(0)
                   Assert.Equal(RootDomain, Root.Text)
                   ' The domain's top-level containers are expected in sorted order, with one
                   ' nested unit checked under Sales.
                   Assert.Equal("Builtin,Computers,Domain Controllers,Infrastructure,Sales,System,Users", Texts(Root.Nodes))
                   Assert.Equal("Interns", Texts(Node(Root, "Sales").Nodes))
                   ' Connecting also sets the shared forest, whose name matches the root domain.
                   Assert.Equal(RootDomain, Global.EasyAD.EasyADShared.ADForest.Name)
                   Main.Dispose()
               End Sub)
    End Sub

    <Fact>
    Public Sub ConnectRefusesAnUnknownDomainOrWrongPasswordAndCancelKeepsTheScreen()
        Ui.Run(Sub()
                   Dim Main = ConnectedMain()
                   ' A failed connect returns exactly one message box text. An unknown domain and
                   ' a wrong password each give their own text.
                   Assert.Equal({"The specified domain does not exist or cannot be contacted."}, Connect(Main, "nosuch.test"))
                   Assert.Equal({"The user name or password is incorrect."}, Connect(Main, RootDomain, AdminDn, "wrong"))
                   ' Two refused attempts leave the tree empty, even though this window had
                   ' connected successfully before.
                   Assert.Empty(Main.TvContainers.Nodes)
                   Main.Dispose()
                   ' A fresh connected window is needed to show that Cancel, unlike a refused
                   ' attempt, leaves the loaded tree in place.
                   Main = ConnectedMain()
                   Dim Dialog = Ui.Forms.EasyADConnect
                   ' Cancel is pressed at once, with no entries changed.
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
                   ' Assigning SelectedNode fills the list before the next line runs. The
                   ' assertions read the list immediately, with no wait.
                   Main.TvContainers.SelectedNode = Sales
                   Assert.Equal("Dave Brown,Erin Green,Frank Miller,Projects,Sales Printer", Texts(Main.LvData.Items))
                   Dim Printer As ListViewItem = Main.LvData.Items.Cast(Of ListViewItem).Single(Function(i) i.Text = "Sales Printer")
                   ' The subitems are name, class and description. An object without a description
                   ' shows a single space rather than an empty string.
                   Assert.Equal({"Sales Printer", "printQueue", " "}, Printer.SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(s) s.Text))
                   Assert.Equal(13, Printer.ImageIndex)
                   Dim Contact As ListViewItem = Main.LvData.Items.Cast(Of ListViewItem).Single(Function(i) i.Text = "Frank Miller")
                   Assert.Equal("contact", Contact.SubItems(1).Text)
                   Assert.Equal("Supplier contact", Contact.SubItems(2).Text)
                   ' Clearing the list by hand and then refreshing shows that Refresh re-queries
                   ' the selected container. The count returns to the five objects listed above.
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
                   ' The Sites view re-roots the tree at the Sites container of the configuration
                   ' partition. The root's Tag holds its LDAP path.
                   Main.SitesToolStripMenuItem.PerformClick()
                   Dim Root As TreeNode = Main.TvContainers.Nodes(0)
                   Assert.Equal("LDAP://easyad.test/CN=Sites,CN=Configuration,DC=easyad,DC=test", Root.Tag)
                   Assert.Equal("Branch,Headquarters,Inter-Site Transports,Subnets", Texts(Root.Nodes))
                   Main.TvContainers.SelectedNode = Node(Root, "Subnets")
                   ' Subnet names appear in the list with a backslash before the slash. The subnet
                   ' dialog shows the same name without it.
                   Assert.Equal("192.0.2.0\/25,192.0.2.128\/25", Texts(Main.LvData.Items))
                   Main.ConfigurationToolStripMenuItem.PerformClick()
                   ' The Configuration view's root holds the partition, schema and sites
                   ' containers.
                   Assert.Equal("Partitions,Schema,Sites", Texts(Main.TvContainers.Nodes(0).Nodes))
                   Main.Dispose()
               End Sub)
    End Sub

    <Fact>
    Public Sub MenusAreEnabledOnceConnected()
        Ui.Run(Sub()
                   Dim Main = ConnectedMain()
                   ' The test raises OnMenuActivate on the main menu, as opening it would, and
                   ' then checks the items' Enabled state.
                   Ui.Raise(Main.EasyADMenu, "OnMenuActivate", EventArgs.Empty)
                   Assert.True(Main.FindToolStripMenuItem.Enabled)
                   Assert.True(Main.ReplicationHealthCheckGlobalCatalogsToolStripMenuItem.Enabled)
                   Main.Dispose()
               End Sub)
    End Sub
End Class

' Object properties, find and the reports, as the main window opens them.
Public Class ObjectTests
    ' Opens the properties of the named object in the main list; returns the dialog's texts.
    Private Shared Function PropertiesOf(main As Global.EasyAD.EasyAD, name As String) As Dictionary(Of String, String)
        ' The shown-handler fills this with fixed keys. The caller reads it after the menu click
        ' returns.
        Dim Shown As New Dictionary(Of String, String)
        Dim Dialog = Ui.Forms.EasyADProperties
        ' Selects every item whose text equals name and deselects all others, so properties open
        ' for that object only. If nothing matches, nothing is selected.
        For Each Item As ListViewItem In main.LvData.Items
            Item.Selected = Item.Text = name
        Next
        Ui.WhenShown(Dialog, Sub()
                                 Shown("name") = Dialog.TxtObjectName.Text
                                 Shown("canonical") = Dialog.TxtCanonicalName.Text
                                 Shown("dn") = Dialog.TxtLDAPName.Text
                                 Shown("guid") = Dialog.TxtGUID.Text
                                 Shown("path") = Dialog.TxtPath.Text
                                 Shown("class") = Dialog.TxtSchema.Text
                                 ' Each attribute becomes name=value with the value trimmed,
                                 ' joined with semicolons. Callers use Contains and DoesNotContain
                                 ' on this string.
                                 Shown("attributes") = String.Join(";", Dialog.LvAttributes.Items.Cast(Of ListViewItem).Select(Function(i) i.Text & "=" & i.SubItems(1).Text.Trim))
                                 ' A tab removed from the tab control gives "no tab". This tells a
                                 ' missing tab apart from an empty list, which gives an empty
                                 ' string.
                                 Shown("memberOf") = If(Dialog.TabProperties.TabPages.Contains(Dialog.TabMemberOf), DirectoryTests.Texts(Dialog.LvMemberOf.Items), "no tab")
                                 Shown("members") = If(Dialog.TabProperties.TabPages.Contains(Dialog.TabMember), DirectoryTests.Texts(Dialog.LvMember.Items), "no tab")
                             End Sub)
        main.ListViewPropertiesToolStripMenuItem.PerformClick()
        Return Shown
    End Function

    <Fact>
    Public Sub PropertiesShowTheObjectAndItsGroups()
        Ui.Run(Sub()
                   Dim Main = DirectoryTests.ConnectedMain()
                   Main.TvContainers.SelectedNode = DirectoryTests.Node(Main.TvContainers.Nodes(0), "Users")
                   Dim Admin = PropertiesOf(Main, "Administrator")
                   Assert.Equal("CN=Administrator", Admin("name"))
                   Assert.Equal("easyad.test\Users", Admin("canonical"))
                   Assert.Equal(DirectoryTests.AdminDn, Admin("dn"))
                   Assert.Equal("LDAP://easyad.test/" & DirectoryTests.AdminDn, Admin("path"))
                   Assert.Equal("user", Admin("class"))
                   ' Only the start of the GUID is checked: eight lowercase hex digits followed by
                   ' a hyphen.
                   Assert.Matches("^[0-9a-f]{8}-", Admin("guid"))
                   Assert.Contains("sAMAccountName=Administrator", Admin("attributes"))
                   ' Group membership does not appear among the attributes. It is listed on its
                   ' own Member Of tab.
                   Assert.DoesNotContain("memberOf", Admin("attributes"))
                   Assert.Equal("Administrators,Domain Admins", Admin("memberOf"))
                   ' A user has no Members tab. A group shows both its members and its own groups.
                   Assert.Equal("no tab", Admin("members"))
                   Dim Admins = PropertiesOf(Main, "Domain Admins")
                   Assert.Equal("Administrator", Admins("members"))
                   Assert.Equal("Administrators", Admins("memberOf"))
                   ' An object in no groups has no Member Of tab at all, rather than an empty one.
                   Assert.Equal("no tab", PropertiesOf(Main, "Bob Jones")("memberOf"))
                   Main.Dispose()
               End Sub)
    End Sub

    ' Edit > Find with the given text; returns the names found.
    Private Shared Function Find(main As Global.EasyAD.EasyAD, text As String) As String
        ' Stays Nothing if the find dialog never opens.
        Dim Found As String = Nothing
        Dim Dialog = Ui.Forms.EasyADFind
        Ui.WhenShown(Dialog, Sub()
                                 Dialog.TxtFind.Text = text
                                 Dialog.ButFind.PerformClick()
                                 ' Find being enabled again marks the end of the search. Only then
                                 ' are the results read.
                                 Ui.WaitFor(Function() Dialog.ButFind.Enabled)
                                 Found = DirectoryTests.Texts(Dialog.LvResults.Items)
                             End Sub)
        main.FindToolStripMenuItem.PerformClick()
        Return Found
    End Function

    <Fact>
    Public Sub FindMatchesPersonsAndAccountNames()
        Ui.Run(Sub()
                   Dim Main = DirectoryTests.ConnectedMain()
                   ' Matching ignores case: lowercase search text finds a surname and a group
                   ' name.
                   Assert.Equal("Alice Smith", Find(Main, "smith"))
                   Assert.Equal("Sales Team", Find(Main, "sales"))
                   ' An empty search lists every user, group, contact and computer in the domain.
                   ' It lists no organisational unit and no printer queue.
                   Assert.Equal("Administrator,Administrators,Alice Smith,Bob Jones,Carol White,Dave Brown,DC01,DC02,Domain Admins,Empty Group,Erin Green,Frank Miller,Gina Hall,Sales Team,WS01,WS02", Find(Main, ""))
                   ' Parentheses and a backslash, which are special in LDAP filter text, find
                   ' nothing rather than failing. The empty string, not Nothing, shows the dialog
                   ' did open and finish.
                   Assert.Equal("", Find(Main, "a(b)\"))
                   Main.Dispose()
               End Sub)
    End Sub

    <Fact>
    Public Sub ReportsListTheObjectsMatchingEachFilter()
        Ui.Run(Sub()
                   Dim Main = DirectoryTests.ConnectedMain()
                   ' Each report opens the same report dialog. The OK button being enabled marks
                   ' the end of loading, after which the rows are read.
                   Dim Report = Function(item As ToolStripMenuItem) As String
                                    Dim Found As String = Nothing
                                    Dim Dialog = Ui.Forms.EasyADReport
                                    Ui.WhenShown(Dialog, Sub()
                                                             Ui.WaitFor(Function() Dialog.ButOK.Enabled)
                                                             Found = DirectoryTests.Texts(Dialog.LvReport.Items)
                                                         End Sub)
                                    item.PerformClick()
                                    Return Found
                                End Function
                   Assert.Equal("Administrator,Alice Smith,Bob Jones,Carol White,Dave Brown,Erin Green,Gina Hall", Report(Main.AllADUsersToolStripMenuItem))
                   Assert.Equal("Bob Jones", Report(Main.UsersDisabledToolStripMenuItem))
                   Assert.Equal("Carol White", Report(Main.UsersDontRequirePasswordToolStripMenuItem))
                   Assert.Equal("Administrator,Erin Green", Report(Main.UsersPasswordNeverExpiresToolStripMenuItem))
                   ' Mail recipients include a group as well as users.
                   Assert.Equal("Alice Smith,Carol White,Dave Brown,Sales Team", Report(Main.UsersMailRecipientsToolStripMenuItem))
                   Assert.Equal("Administrator,Bob Jones,Carol White,Erin Green,Gina Hall", Report(Main.UsersWithoutMailAddressToolStripMenuItem))
                   Assert.Equal("Administrator", Report(Main.UsersAdministratorsToolStripMenuItem))
                   Assert.Equal("Administrators,Domain Admins,Empty Group,Sales Team", Report(Main.AllGroupsToolStripMenuItem))
                   Assert.Equal("Empty Group", Report(Main.GroupsEmptyToolStripMenuItem))
                   ' Here the security groups are every group except Sales Team.
                   Assert.Equal("Administrators,Domain Admins,Empty Group", Report(Main.GroupsSecurityGroupsToolStripMenuItem))
                   Assert.Equal("Frank Miller", Report(Main.AllContactsToolStripMenuItem))
                   Assert.Equal("DC01,DC02,WS01,WS02", Report(Main.AllComputersToolStripMenuItem))
                   Assert.Equal("WS02", Report(Main.ComputersDisabledToolStripMenuItem))
                   ' A query that fails is reported, not shown as an empty report.
                   Assert.Equal({"The server is not operational."}, Ui.MessagesWhileUnreachable(Sub() Assert.Equal("", Report(Main.AllADUsersToolStripMenuItem))))
                   Main.Dispose()
               End Sub)
    End Sub
End Class
