' The forest topology jobs: domain controllers, global catalogs, trusts, forest hierarchy,
' replication health, and the DC, site and subnet properties.
Public Class ForestTests
    ''' <summary>
    ''' Each row is its subitems, trimmed and joined with a bar, and the rows are sorted. For
    ''' example, subitems "a" and "b " give "a|b". Row order on screen then does not matter.
    ''' </summary>
    Private Shared Function Rows(list As ListView) As String()
        Return list.Items.Cast(Of ListViewItem).Select(Function(i) String.Join("|", i.SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(s) s.Text.Trim))).OrderBy(Function(r) r).ToArray()
    End Function

    ' Opens a list dialog from the menu, waits for its worker and returns its rows.
    Private Shared Function ListOf(item As ToolStripMenuItem, dialog As Form, list As Func(Of ListView), done As Func(Of Boolean)) As String()
        ' The list is passed as a function so that the control is fetched only once the dialog is
        ' shown. The done function tells when its background work has finished.
        Dim Found As String() = Nothing
        Ui.WhenShown(dialog, Sub()
                                 Ui.WaitFor(done)
                                 Found = Rows(list())
                             End Sub)
        item.PerformClick()
        Return Found
    End Function

    <Fact>
    Public Sub DomainControllersOfTheDomainAndTheForest()
        Ui.Run(Sub()
                   Dim Main = DirectoryTests.ConnectedMain()
                   Dim Dialog = Ui.Forms.EasyADDomainControllers
                   ' The roles column lists a controller's roles separated by spaces.
                   Dim Domain = {"DC01.easyad.test|Headquarters|SchemaRole NamingRole PdcRole RidRole|192.0.2.11|Windows Server 2022 Standard",
                                 "DC02.easyad.test|Headquarters|InfrastructureRole|192.0.2.12|Windows Server 2019 Standard"}
                   Assert.Equal(Domain, ListOf(Main.DomainControllersToolStripMenuItem, Dialog, Function() Dialog.LvDCs, Function() Dialog.ButOK.Enabled))
                   ' The whole-forest list is the domain's controllers plus the child domain's
                   ' controller. The same dialog instance is used for both menu items.
                   Assert.Equal(Domain.Concat({"DC03.child.easyad.test|Branch|PdcRole RidRole InfrastructureRole|192.0.2.140|Windows Server 2022 Datacenter"}),
                                ListOf(Main.DomainControllersWholeForestToolStripMenuItem, Dialog, Function() Dialog.LvDCs, Function() Dialog.ButOK.Enabled))
                   Main.Dispose()
               End Sub)
    End Sub

    <Fact>
    Public Sub GlobalCatalogsAllAndDiscoverable()
        Ui.Run(Sub()
                   Dim Main = DirectoryTests.ConnectedMain()
                   Dim Dialog = Ui.Forms.EasyADGlobalCatalogs
                   Dim Catalogs = {"DC01.easyad.test|Headquarters|SchemaRole NamingRole PdcRole RidRole|192.0.2.11",
                                   "DC03.child.easyad.test|Branch|PdcRole RidRole InfrastructureRole|192.0.2.140"}
                   Assert.Equal(Catalogs, ListOf(Main.GlobalCatalogsAllToolStripMenuItem, Dialog, Function() Dialog.LvGCs, Function() Dialog.ButOK.Enabled))
                   ' In this directory the discoverable catalogs equal the full list.
                   Assert.Equal(Catalogs, ListOf(Main.GlobalCatalogsDiscoverableToolStripMenuItem, Dialog, Function() Dialog.LvGCs, Function() Dialog.ButOK.Enabled))
                   Main.Dispose()
               End Sub)
    End Sub

    <Fact>
    Public Sub TrustsOfTheDomainAndTheForest()
        Ui.Run(Sub()
                   Dim Main = DirectoryTests.ConnectedMain()
                   Dim Dialog = Ui.Forms.EasyADTrusts
                   Assert.Equal({"easyad.test|child.easyad.test|Bidirectional|ParentChild", "easyad.test|partner.example|Outbound|Forest"},
                                ListOf(Main.DomainTrustsToolStripMenuItem, Dialog, Function() Dialog.LvTrusts, Function() True))
                   ' The forest list keeps only the forest-type trust.
                   Assert.Equal({"easyad.test|partner.example|Outbound|Forest"}, ListOf(Main.ForestTrustsToolStripMenuItem, Dialog, Function() Dialog.LvTrusts, Function() True))
                   Main.Dispose()
               End Sub)
    End Sub

    <Fact>
    Public Sub ForestHierarchyShowsDomainsAndTrustsAndConnectsToAPickedDomain()
        Ui.Run(Sub()
                   Dim Main = DirectoryTests.ConnectedMain()
                   Dim Hierarchy = Ui.Forms.EasyADForest
                   Dim Connect = Ui.Forms.EasyADConnect
                   Dim Prefilled As String = Nothing
                   ' The hierarchy handler runs while that dialog is open. It checks the tree,
                   ' picks a domain, and then opens the connect dialog from the hierarchy's own
                   ' menu, so the two dialogs are nested.
                   Ui.WhenShown(Hierarchy, Sub()
                                               Dim Root As TreeNode = Hierarchy.TvForest.Nodes(0)
                                               Assert.Equal("easyad.test", Root.Text)
                                               Assert.Equal("child.easyad.test,easyad.example,partner.example", DirectoryTests.Texts(Root.Nodes))
                                               ' A trust's tooltip shows its type and direction,
                                               ' separated by a dash.
                                               Assert.Equal("Forest - Outbound", DirectoryTests.Node(Root, "partner.example").ToolTipText)
                                               Dim Child As TreeNode = DirectoryTests.Node(Root, "child.easyad.test")
                                               Assert.Equal("easyad.test,lab.child.easyad.test", DirectoryTests.Texts(Child.Nodes))
                                               Assert.Equal("ParentChild - Bidirectional", DirectoryTests.Node(Child, "easyad.test").ToolTipText)
                                               Hierarchy.TvForest.SelectedNode = Child
                                               Ui.WhenShown(Connect, Sub()
                                                                         ' The connect dialog arrives prefilled with the
                                                                         ' domain picked in the hierarchy. A blank user name
                                                                         ' is then submitted.
                                                                         Prefilled = Connect.TxtDomain.Text
                                                                         Connect.TxtUsername.Text = ""
                                                                         Connect.ButConnect.PerformClick()
                                                                         ' Waits until the connect dialog closes, that is,
                                                                         ' until the connect has succeeded.
                                                                         Ui.WaitFor(Function() Not Connect.Visible)
                                                                     End Sub)
                                               Hierarchy.ConnectToolStripMenuItem.PerformClick()
                                           End Sub)
                   Main.ForestHeirarchyToolStripMenuItem.PerformClick()
                   Assert.Equal("child.easyad.test", Prefilled)
                   ' After both dialogs have closed, the main window shows the picked domain and
                   ' its containers.
                   Assert.Equal("child.easyad.test", Main.TvContainers.Nodes(0).Text)
                   Assert.Equal("Domain Controllers,Infrastructure,System,Users", DirectoryTests.Texts(Main.TvContainers.Nodes(0).Nodes))
                   ' StrClickedDomain is shared state. It is reset so that the picked domain does
                   ' not carry over into later connects.
                   Global.EasyAD.EasyADShared.StrClickedDomain = ""
                   Main.Dispose()
               End Sub)
    End Sub

    <Fact>
    Public Sub ReplicationHealthForTheDomainTheForestAndTheGlobalCatalogs()
        Ui.Run(Sub()
                   Dim Main = DirectoryTests.ConnectedMain()
                   Dim Dialog = Ui.Forms.EasyADReplicationHealth
                   ' Keeps only the first six columns of each row: source, address, site, partner,
                   ' result and failure count. The time, transport and partition are checked
                   ' separately on one row.
                   Dim Health = Function(item As ToolStripMenuItem) ListOf(item, Dialog, Function() Dialog.LvReport, Function() Dialog.ButOK.Enabled).Select(Function(r) String.Join("|", r.Split("|"c).Take(6))).ToArray()
                   Dim FromDc01 = "DC01.easyad.test|192.0.2.11|Headquarters|"
                   Dim FromDc02 = "DC02.easyad.test|192.0.2.12|Headquarters|"
                   Dim Domain = {FromDc01 & "DC02.easyad.test|Success|0", FromDc01 & "DC03.child.easyad.test|Success|0",
                                 FromDc02 & "DC01.easyad.test|Success|0", FromDc02 & "DC03.child.easyad.test|" & New ComponentModel.Win32Exception(1722).Message & "|4"}
                   Dim Dc03 = "DC03.child.easyad.test|192.0.2.140|Branch|DC01.easyad.test|Success|0"
                   Assert.Equal(Domain, Health(Main.ReplicationHealthCheckToolStripMenuItem))
                   Assert.Equal(Domain.Concat({Dc03}), Health(Main.ReplicationHealthCheckWholeForestToolStripMenuItem))
                   ' The first two domain rows are DC01's, the global catalog, followed by DC03's
                   ' row. DC02, which is not a catalog, is left out.
                   Assert.Equal(Domain.Take(2).Concat({Dc03}), Health(Main.ReplicationHealthCheckGlobalCatalogsToolStripMenuItem))
                   ' After the last run the dialog still holds its rows, so DC03's row can be read
                   ' after it has closed.
                   Dim Row As ListViewItem = Dialog.LvReport.Items.Cast(Of ListViewItem).Single(Function(i) i.Text = "DC03.child.easyad.test")
                   Assert.Equal({"Rpc", "CN=Configuration,DC=easyad,DC=test"}, {Row.SubItems(7).Text, Row.SubItems(8).Text})
                   ' The expected time is formatted with Date.ToString in the current culture, the
                   ' same way the dialog formats it.
                   Assert.Equal(New Date(2026, 12, 14, 7, 5, 0).ToString, Row.SubItems(6).Text)
                   ' When the directory is unreachable, the health list is empty and exactly one
                   ' message is shown.
                   Assert.Equal({"The server is not operational."}, Ui.MessagesWhileUnreachable(Sub() Assert.Empty(Health(Main.ReplicationHealthCheckToolStripMenuItem))))
                   Main.Dispose()
               End Sub)
    End Sub

    ' The main window's Sites view, with the node at the given path selected.
    Private Shared Function SitesNode(main As Global.EasyAD.EasyAD, ParamArray path As String()) As TreeNode
        ' Switches to the Sites view, then walks the path from the root. Each node is selected and
        ' expanded before its children are searched, so that they are present. Node throws if a
        ' step is missing.
        main.SitesToolStripMenuItem.PerformClick()
        Dim Found As TreeNode = main.TvContainers.Nodes(0)
        For Each Text As String In path
            main.TvContainers.SelectedNode = Found
            Found.Expand()
            Found = DirectoryTests.Node(Found, Text)
        Next
        main.TvContainers.SelectedNode = Found
        Return Found
    End Function

    ''' <summary>
    ''' The caller passes the action that opens the dialog. The same reader then serves opening from
    ''' the main tree and from the controller list.
    ''' </summary>
    Private Shared Function DcProperties(open As Action) As Dictionary(Of String, Object)
        Dim Dialog = Ui.Forms.EasyADDCProperties
        Dim Shown As New Dictionary(Of String, Object)
        Ui.WhenShown(Dialog, Sub()
                                 ' General fields: name, domain, forest, address, global-catalog
                                 ' flag, operating system and site.
                                 Shown("general") = String.Join("|", {Dialog.TxtObjectName.Text, Dialog.TxtDomain.Text, Dialog.TxtForest.Text, Dialog.TxtIP.Text, Dialog.TxtGC.Text, Dialog.TxtOS.Text, Dialog.TxtSite.Text})
                                 Shown("roles") = DirectoryTests.Texts(Dialog.LvRoles.Items)
                                 Shown("attributes") = Rows(Dialog.LvAttributes)
                                 Shown("from") = Rows(Dialog.LvRepFrom)
                                 Shown("to") = Rows(Dialog.LvRepTo)
                                 Shown("neighbours") = Rows(Dialog.LvNeighbors)
                             End Sub)
        open()
        Return Shown
    End Function

    <Fact>
    Public Sub DomainControllerPropertiesFromAServerObjectAndFromTheList()
        Ui.Run(Sub()
                   Dim Main = DirectoryTests.ConnectedMain()
                   SitesNode(Main, "Headquarters", "Servers", "DC01")
                   Dim Dc01 = DcProperties(Sub() Main.TreeViewPropertiesToolStripMenuItem.PerformClick())
                   Assert.Equal("DC01.easyad.test|easyad.test|easyad.test|192.0.2.11|True|Windows Server 2022 Standard|Headquarters", Dc01("general"))
                   ' Texts sorts the roles, so their order differs from the space-separated column
                   ' in the controller list.
                   Assert.Equal("NamingRole,PdcRole,RidRole,SchemaRole", Dc01("roles"))
                   Assert.Contains("dNSHostName|DC01.easyad.test", DirectCast(Dc01("attributes"), String()))
                   ' Replication rows pair a partner with a flag, joined with a bar.
                   Assert.Equal({"DC02.easyad.test|True", "DC03.child.easyad.test|True"}, Dc01("from"))
                   Assert.Equal({"DC02.easyad.test|True", "DC03.child.easyad.test|True"}, Dc01("to"))
                   Dim List = Ui.Forms.EasyADDomainControllers
                   Dim Dc02 As Dictionary(Of String, Object) = Nothing
                   ' The properties are opened from inside the controller list's handler, so the
                   ' properties dialog opens over that list.
                   Ui.WhenShown(List, Sub()
                                          Ui.WaitFor(Function() List.ButOK.Enabled)
                                          List.LvDCs.Items.Cast(Of ListViewItem).Single(Function(i) i.Text = "DC02.easyad.test").Selected = True
                                          Dc02 = DcProperties(Sub() List.PropertiesToolStripMenuItem.PerformClick())
                                      End Sub)
                   Main.DomainControllersToolStripMenuItem.PerformClick()
                   Assert.Equal("DC02.easyad.test|easyad.test|easyad.test|192.0.2.12|False|Windows Server 2019 Standard|Headquarters", Dc02("general"))
                   Assert.Equal("InfrastructureRole", Dc02("roles"))
                   Assert.Equal({"DC01.easyad.test|True", "DC03.child.easyad.test|False"}, Dc02("from"))
                   Assert.Equal({"DC01.easyad.test|True"}, Dc02("to"))
                   ' The failing neighbour row starts with the partner's name, the error text and
                   ' the failure count.
                   Dim Failing = DirectCast(Dc02("neighbours"), String()).Single(Function(r) r.StartsWith("DC03"))
                   Assert.StartsWith("DC03.child.easyad.test|" & New ComponentModel.Win32Exception(1722).Message & "|4|", Failing)
                   Main.Dispose()
               End Sub)
    End Sub

    <Fact>
    Public Sub SitePropertiesFromASiteObject()
        Ui.Run(Sub()
                   Dim Main = DirectoryTests.ConnectedMain()
                   SitesNode(Main, "Headquarters")
                   Dim Dialog = Ui.Forms.EasyADSiteProperties
                   Ui.WhenShown(Dialog, Sub()
                                            ' Name, location, LDAP name and class are joined so
                                            ' that one assertion checks all four.
                                            Assert.Equal("Headquarters|Oslo|CN=Headquarters,CN=Sites,CN=Configuration,DC=easyad,DC=test|site", String.Join("|", {Dialog.TxtObjectName.Text, Dialog.TxtLocation.Text, Dialog.TxtLDAPName.Text, Dialog.TxtSchema.Text}))
                                            Assert.Contains("description|Head office", Rows(Dialog.LvAttributes))
                                            Assert.Equal("DC01.easyad.test", Dialog.TxtIntersiteTopologyGenerator.Text)
                                            Assert.Equal("easyad.test", DirectoryTests.Texts(Dialog.LvDomains.Items))
                                            Assert.Equal({"Branch|Bergen"}, Rows(Dialog.LvAdjacentSites))
                                            Assert.Equal({"DC01.easyad.test|Headquarters"}, Rows(Dialog.LvBHServers))
                                            Assert.Equal({"HQ-Branch|03:00:00|Rpc"}, Rows(Dialog.LvSiteLinks))
                                            Assert.Equal({"192.0.2.0/25|Headquarters|Oslo, second floor"}, Rows(Dialog.LvSubnets))
                                            ' The site-link tab is selected and its first link
                                            ' chosen. This fills the list of sites in that link
                                            ' with both sites of the link.
                                            Dialog.TabProperties.SelectedTab = DirectCast(Dialog.LvSiteLinks.Parent, TabPage)
                                            Dialog.LvSiteLinks.Items(0).Selected = True
                                            Assert.Equal({"Branch|Bergen", "Headquarters|Oslo"}, Rows(Dialog.LvSitesInLink))
                                        End Sub)
                   Main.TreeViewPropertiesToolStripMenuItem.PerformClick()
                   Main.Dispose()
               End Sub)
    End Sub

    <Fact>
    Public Sub SubnetPropertiesFromASubnetObject()
        Ui.Run(Sub()
                   Dim Main = DirectoryTests.ConnectedMain()
                   SitesNode(Main, "Subnets")
                   ' The list item keeps the escaped name. The dialog shows the subnet name
                   ' without the backslash.
                   Main.LvData.Items.Cast(Of ListViewItem).Single(Function(i) i.Text = "192.0.2.128\/25").Selected = True
                   Dim Dialog = Ui.Forms.EasyADSNProperties
                   Ui.WhenShown(Dialog, Sub()
                                            Assert.Equal("192.0.2.128/25|Branch|Bergen|subnet", String.Join("|", {Dialog.TxtObjectName.Text, Dialog.TxtSite.Text, Dialog.TxtLocation.Text, Dialog.TxtSchema.Text}))
                                            Assert.Contains("siteObject|CN=Branch,CN=Sites,CN=Configuration,DC=easyad,DC=test", Rows(Dialog.LvAttributes))
                                            Assert.Equal("DC03.child.easyad.test", Dialog.TxtIntersiteTopologyGenerator.Text)
                                            Assert.Equal("child.easyad.test", DirectoryTests.Texts(Dialog.LvDomains.Items))
                                            Assert.Equal({"Headquarters|Oslo"}, Rows(Dialog.LvAdjacentSites))
                                            Assert.Equal({"DC03.child.easyad.test|Branch"}, Rows(Dialog.LvSiteServers))
                                        End Sub)
                   Main.ListViewPropertiesToolStripMenuItem.PerformClick()
                   Main.Dispose()
               End Sub)
    End Sub
End Class
