' Main window of a Windows Forms Active Directory browser. The tree on the left shows container
' objects and the list on the right shows the selected container's data objects, and both are
' filled on demand from DirectoryEntry children. At startup, Load reads saved settings from the
' current user's registry key, then Shown checks the license, asks for the terms once and opens
' the connect dialog, and any result other than Cancel leads to LoadDirectory. State is shared
' with the other dialogs through values declared outside this class, such as ADForest, ADDomain,
' ADObject, ADView and StrLDAPQuery: menu handlers set one of them and then open a modal dialog.
' Menus that need a connection are enabled only while both forest and domain objects exist.
Imports System.DirectoryServices
Imports System.DirectoryServices.ActiveDirectory
Imports Microsoft.Win32
Imports Microsoft.VisualBasic.ControlChars

Public Class EasyAD
    ''' <summary>
    ''' Column the list is currently sorted by. The start value of -1 matches no real column, so the
    ''' first click on any column counts as a new column and sorts ascending.
    ''' </summary>
    Private sortColumn As Integer = -1
    ''' <summary>
    ''' Reconnects on demand. When neither ADForest nor ADDomain is set after the dialog, the tree
    ''' and list are emptied so they don't keep showing objects from an earlier connection.
    ''' </summary>
    Private Sub ConnectToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ConnectToolStripMenuItem.Click
        Connect()
        If IsNothing(ADForest) And IsNothing(ADDomain) Then
            TvContainers.Nodes.Clear()
            LvData.Items.Clear()
        End If
    End Sub
    Private Sub EasyAD_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            ' CreateSubKey makes sure the key exists, so on first run OpenSubKey below returns a
            ' key rather than Nothing. The key is opened read-only here.
            Registry.CurrentUser.CreateSubKey(strRegKey)
            Dim RegKey As RegistryKey = Registry.CurrentUser.OpenSubKey(strRegKey)
            strEmail = RegKey.GetValue("email")
            strLicense = RegKey.GetValue("license")
            ' EULA falls back to False when the value has never been written, so the terms are
            ' shown on the first start.
            strEULA = RegKey.GetValue("EULA", False)
            RegKey.Close()
            RegKey.Dispose()
        Catch ex As Exception
        End Try
        ' A registry failure is swallowed by the empty Catch, leaving whatever was read so far.
        ' These checks turn a missing email or license into an empty string, so the license
        ' comparison and the URL escaping in Shown always get text.
        If IsNothing(strEmail) Then
            strEmail = ""
        End If
        If IsNothing(strLicense) Then
            strLicense = ""
        End If
    End Sub
    Private Sub EasyAD_Shown(sender As Object, e As System.EventArgs) Handles Me.Shown
        Dim dr As DialogResult
        ' Shown runs after the form is first displayed. The stored license must equal what
        ' CalcLicense returns for the stored email; otherwise the license dialog opens, and Cancel
        ' ends the whole application at once through End.
        If strLicense <> CalcLicense(strEmail) Then
            dr = EasyADLicense.ShowDialog()
            If dr = Windows.Forms.DialogResult.Cancel Then
                End
            End If
        End If
        If CheckInternet() = True Then
            ' The email goes through Uri.EscapeDataString so that characters such as @, & or
            ' spaces can't break the query string. The request is sent only when CheckInternet
            ' reports a connection.
            Dim s As String = GetFromWeb(strLicenseURL & "logit.php?email=" & System.Uri.EscapeDataString(strEmail) & "&action=AppStartup")
        End If
        LoadDataObjects()
        TvContainers.Sort()
        ' The terms are asked for only until they are accepted once, because acceptance is saved
        ' in the registry. Cancelling disposes the main form and goes no further.
        If strEULA = False Then
            dr = EasyADEULA.ShowDialog(Me)
            If dr = Windows.Forms.DialogResult.Cancel Then
                Me.Dispose()
                ' Leaving here keeps Connect below from running on the form that was just
                ' disposed.
                Exit Sub
            Else
                ' The key is created again and reopened writable, because the handle used in Load
                ' was read-only and is already closed. The value is stored as the text "True".
                Registry.CurrentUser.CreateSubKey(strRegKey)
                Dim RegKey As RegistryKey = Registry.CurrentUser.OpenSubKey(strRegKey, True)
                RegKey.SetValue("EULA", "True")
                RegKey.Close()
                RegKey.Dispose()
            End If
        End If
        ' Connect comes only after the terms step, so no directory is read before they have been
        ' accepted.
        Connect()
        If IsNothing(ADForest) And IsNothing(ADDomain) Then
            TvContainers.Nodes.Clear()
            LvData.Items.Clear()
        End If
    End Sub
    Private Sub ExitToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Dispose()
    End Sub
    ''' <summary>
    ''' Shows the connect dialog modally and treats any result except Cancel as a connection to
    ''' load. LoadDirectory then reads ADDomain and ADForest, so those must be set by then.
    ''' </summary>
    Private Sub Connect()
        Dim dr As DialogResult
        dr = EasyADConnect.ShowDialog()
        If dr <> Windows.Forms.DialogResult.Cancel Then
            LoadDirectory()
        End If
    End Sub
    ''' <summary>
    ''' Refresh and DoEvents let the emptied views repaint before the blocking directory reads in
    ''' LoadDirectory begin.
    ''' </summary>
    Private Sub Clear()
        TvContainers.Nodes.Clear()
        LvData.Items.Clear()
        Refresh()
        Application.DoEvents()
    End Sub
    ''' <summary>
    ''' Rebuilds the tree from a single root node for the current ADView. The root's Tag holds the
    ''' LDAP path that LoadChildren and LoadData later bind to.
    ''' </summary>
    Private Sub LoadDirectory()
        Dim NodeRoot As TreeNode
        Clear()
        Cursor = Cursors.WaitCursor
        NodeRoot = New TreeNode(ADDomain.Name, 1, 1)
        If ADView = ADViewMode.UsersComputers Then
            NodeRoot.Tag = ADDomain.GetDirectoryEntry.Path
            NodeRoot.ToolTipText = ADDomain.GetDirectoryEntry.SchemaClassName.ToString
        End If
        If ADView = ADViewMode.Sites Then
            NodeRoot.Tag = ADForest.RootDomain.GetDirectoryEntry.Path
            NodeRoot.Tag = NodeRoot.Tag.ToString.Replace("//", "##")
            NodeRoot.Tag = NodeRoot.Tag.ToString.Replace("/", "/CN=Sites,CN=Configuration,")
            NodeRoot.Tag = NodeRoot.Tag.ToString.Replace("##", "//")
            NodeRoot.ToolTipText = ADDomain.GetDirectoryEntry.SchemaClassName.ToString
        End If
        If ADView = ADViewMode.Configuration Then
            NodeRoot.Tag = ADForest.RootDomain.GetDirectoryEntry.Path
            NodeRoot.Tag = NodeRoot.Tag.ToString.Replace("//", "##")
            NodeRoot.Tag = NodeRoot.Tag.ToString.Replace("/", "/CN=Configuration,")
            NodeRoot.Tag = NodeRoot.Tag.ToString.Replace("##", "//")
            NodeRoot.ToolTipText = ADDomain.GetDirectoryEntry.SchemaClassName.ToString
        End If
        ' These override the image index 1 given to the constructor, so the root shows image 0
        ' whether it is selected or not.
        NodeRoot.ImageIndex = 0
        NodeRoot.SelectedImageIndex = 0
        TvContainers.Nodes.Add(NodeRoot)
        ' The root's children must be loaded before Expand, because Expand raises BeforeExpand,
        ' which then loads the level below each of those children.
        LoadChildren(NodeRoot)
        NodeRoot.Expand()
        Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Adds as tree nodes the children whose schema class is not in ADDataObjects; the others are
    ''' shown in the list by LoadData. The Count = 0 guard makes this a one-time load, so expanding
    ''' a node again adds no duplicates, and a node already filled is not reread.
    ''' </summary>
    Private Sub LoadChildren(ByVal NodeRoot As TreeNode)
        If NodeRoot.Nodes.Count = 0 Then
            ' This overwrites the shared ADObject, so afterwards it holds the last container read
            ' here rather than a selected object.
            ADObject = GetDirectoryEntry(NodeRoot.Tag.ToString)
            Cursor = Cursors.WaitCursor
            For Each ChildDirEntry As DirectoryEntry In ADObject.Children
                If Not ADDataObjects.Contains(ChildDirEntry.SchemaClassName) Then
                    NodeRoot.Nodes.Add(DirectoryEntryToTreeNode(ChildDirEntry))
                End If
            Next
            Cursor = Cursors.Default
        End If
    End Sub
    ''' <summary>
    ''' Fills the list with the children whose schema class is in ADDataObjects, the opposite split
    ''' from LoadChildren. The list is cleared first, so a Nothing node, as when Refresh runs with
    ''' nothing selected, just leaves it empty.
    ''' </summary>
    Private Sub LoadData(ByVal NodeRoot As TreeNode)
        Dim ChildDirEntry As DirectoryEntry
        LvData.Items.Clear()
        If Not IsNothing(NodeRoot) Then
            ADObject = GetDirectoryEntry(NodeRoot.Tag.ToString)
            Cursor = Cursors.WaitCursor
            For Each ChildDirEntry In ADObject.Children
                If ADDataObjects.Contains(ChildDirEntry.SchemaClassName) Then
                    LvData.Items.Add(DirectoryEntryToListViewItem(ChildDirEntry))
                End If
            Next
            Cursor = Cursors.Default
        End If
    End Sub
    Private Sub TvContainers_AfterSelect(sender As Object, e As System.Windows.Forms.TreeViewEventArgs) Handles TvContainers.AfterSelect
        LoadData(e.Node)
    End Sub
    ''' <summary>
    ''' Before a node opens, each of its direct children gets its own children loaded, so the tree
    ''' can show an expand button on those that have any. The node's own children were already
    ''' loaded one step earlier.
    ''' </summary>
    Private Sub TvContainers_BeforeExpand(sender As Object, e As System.Windows.Forms.TreeViewCancelEventArgs) Handles TvContainers.BeforeExpand
        Dim FirstLevelNode As TreeNode
        For Each FirstLevelNode In e.Node.Nodes
            LoadChildren(FirstLevelNode)
        Next
    End Sub
    ''' <summary>
    ''' The first click on a column sorts it ascending; clicking the same column again flips between
    ''' ascending and descending.
    ''' </summary>
    Private Sub lvdata_ColumnClick(sender As System.Object, e As System.Windows.Forms.ColumnClickEventArgs) Handles LvData.ColumnClick
        If e.Column <> sortColumn Then
            sortColumn = e.Column
            LvData.Sorting = Windows.Forms.SortOrder.Ascending
        Else
            If LvData.Sorting = Windows.Forms.SortOrder.Ascending Then
                LvData.Sorting = Windows.Forms.SortOrder.Descending
            Else
                LvData.Sorting = Windows.Forms.SortOrder.Ascending
            End If
        End If
        LvData.Sort()
        ' Assigning a new ListViewItemSorter makes the ListView sort again, so the final order
        ' comes from this comparer with the clicked column and the order chosen above.
        LvData.ListViewItemSorter = New ListViewItemComparer(e.Column, Me.LvData.Sorting)
    End Sub
    ''' <summary>
    ''' Refresh rereads only the list for the selected node; tree nodes stay as they were loaded.
    ''' </summary>
    Private Sub RefreshToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles RefreshToolStripMenuItem.Click
        LoadData(TvContainers.SelectedNode)
    End Sub
    Private Sub CopyToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles CopyToolStripMenuItem.Click
        CopyListViewToClipBoard(LvData)
    End Sub
    ''' <summary>
    ''' The three view switches change ADView and rebuild the whole tree from the current connection
    ''' without opening the connect dialog.
    ''' </summary>
    Private Sub UsersAndComputersToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles UsersAndComputersToolStripMenuItem.Click
        ADView = ADViewMode.UsersComputers
        LoadDirectory()
    End Sub
    Private Sub SitesToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles SitesToolStripMenuItem.Click
        ADView = ADViewMode.Sites
        LoadDirectory()
    End Sub
    Private Sub ConfigurationToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ConfigurationToolStripMenuItem.Click
        ADView = ADViewMode.Configuration
        LoadDirectory()
    End Sub
    Private Sub TreeViewPropertiesToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles TreeViewPropertiesToolStripMenuItem.Click
        ' Acts on the selected node, which the right-click handling in NodeMouseClick makes the
        ' node under the mouse. A new DirectoryEntry is bound with the stored credentials only
        ' when a username is set, and otherwise with the current user's.
        If IsNothing(TvContainers.SelectedNode) Then Exit Sub
        Cursor = Cursors.WaitCursor
        If StrUsername = "" Then
            ADObject = New DirectoryEntry(TvContainers.SelectedNode.Tag.ToString)
        Else
            ADObject = New DirectoryEntry(TvContainers.SelectedNode.Tag.ToString, StrUsername, StrPassword)
        End If
        ShowProperties()
    End Sub
    Private Sub ListViewPropertiesToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ListViewPropertiesToolStripMenuItem.Click
        ' When several list items are selected, only the first one is used.
        If LvData.SelectedItems.Count = 0 Then Exit Sub
        Cursor = Cursors.WaitCursor
        If StrUsername = "" Then
            ADObject = New DirectoryEntry(LvData.SelectedItems(0).Tag.ToString)
        Else
            ADObject = New DirectoryEntry(LvData.SelectedItems(0).Tag.ToString, StrUsername, StrPassword)
        End If
        ShowProperties()
    End Sub
    ''' <summary>
    ''' Picks a dialog by the schema class of ADObject. For subnets, servers and sites it walks
    ''' every site of the forest, stores the matching object in a shared value and opens the fitting
    ''' dialog. Any other class gets the generic properties dialog. The wait cursor set by the
    ''' callers is reset at the end.
    ''' </summary>
    Private Sub ShowProperties()
        Select Case ADObject.SchemaClassName
            Case "subnet"
                For Each objSite As ActiveDirectorySite In ADForest.Sites
                    For Each objSubnet As ActiveDirectorySubnet In objSite.Subnets
                        If objSubnet.Name = ADObject.Name.Replace("CN=", "").Replace("\", "") Then
                            ADSNObject = objSubnet
                            EasyADSNProperties.ShowDialog()
                        End If
                    Next
                Next
            Case "server"
                For Each objSite As ActiveDirectorySite In ADForest.Sites
                    For Each objDC As DomainController In objSite.Servers
                        If objDC.Name = ADObject.Name.Replace("CN=", "") Then
                            ADDCObject = objDC
                            EasyADDCProperties.ShowDialog()
                        ElseIf objDC.Name.Split("."c)(0) = ADObject.Name.Replace("CN=", "") Then
                            ADDCObject = objDC
                            EasyADDCProperties.ShowDialog()
                        End If
                    Next
                Next
            Case "site"
                For Each objSite As ActiveDirectorySite In ADForest.Sites
                    If objSite.Name = ADObject.Name.Replace("CN=", "") Then
                        ADSiteObject = objSite
                        EasyADSiteProperties.ShowDialog()
                    End If
                Next
            Case Else
                EasyADProperties.ShowDialog()
        End Select
        Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' These handlers only set a shared scope value before opening a dialog modally, so the scope
    ''' is in place when the dialog starts. The trust, global catalog and replication items below
    ''' follow the same pattern.
    ''' </summary>
    Private Sub DomainControllersToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles DomainControllersToolStripMenuItem.Click
        DCView = ADForestOrDomain.Domain
        EasyADDomainControllers.ShowDialog()
    End Sub
    Private Sub DomainControllersWholeForestToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles DomainControllersWholeForestToolStripMenuItem.Click
        DCView = ADForestOrDomain.Forest
        EasyADDomainControllers.ShowDialog()
    End Sub
    Private Sub GlobalCatalogsAllToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles GlobalCatalogsAllToolStripMenuItem.Click
        GCView = ADGlobalCatalog.All
        EasyADGlobalCatalogs.ShowDialog()
    End Sub
    Private Sub GlobalCatalogsDiscoverableToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles GlobalCatalogsDiscoverableToolStripMenuItem.Click
        GCView = ADGlobalCatalog.Discoverable
        EasyADGlobalCatalogs.ShowDialog()
    End Sub
    Private Sub AboutToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        EasyADAbout.ShowDialog()
    End Sub
    Private Sub DomainTrustsToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles DomainTrustsToolStripMenuItem.Click
        TRView = ADForestOrDomain.Domain
        EasyADTrusts.ShowDialog()
    End Sub
    Private Sub ForestTrustsToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ForestTrustsToolStripMenuItem.Click
        TRView = ADForestOrDomain.Forest
        EasyADTrusts.ShowDialog()
    End Sub
    Private Sub ForestHeirarchyToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ForestHeirarchyToolStripMenuItem.Click
        ' StrClickedDomain is cleared first so that a value left from an earlier visit can't cause
        ' a reconnect. Only a non-empty value after the dialog closes leads to Connect.
        StrClickedDomain = ""
        EasyADForest.ShowDialog()
        If StrClickedDomain <> "" Then
            Connect()
            If IsNothing(ADForest) And IsNothing(ADDomain) Then
                TvContainers.Nodes.Clear()
                LvData.Items.Clear()
            End If
        End If
    End Sub
    Private Sub ReplicationHealthCheckToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ReplicationHealthCheckToolStripMenuItem.Click
        RHView = ADReplicationScope.Domain
        EasyADReplicationHealth.ShowDialog()
    End Sub
    Private Sub ReplicationHealthCheckWholeForestToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ReplicationHealthCheckWholeForestToolStripMenuItem.Click
        RHView = ADReplicationScope.Forest
        EasyADReplicationHealth.ShowDialog()
    End Sub
    Private Sub ReplicationHealthCheckGlobalCatalogsToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ReplicationHealthCheckGlobalCatalogsToolStripMenuItem.Click
        RHView = ADReplicationScope.GlobalCatalog
        EasyADReplicationHealth.ShowDialog()
    End Sub
    ''' <summary>
    ''' A right-click does not select a TreeView node by itself. Selecting it here makes the context
    ''' menu act on the node under the mouse and, through AfterSelect, loads that node's list.
    ''' </summary>
    Private Sub TvContainers_NodeMouseClick(sender As Object, e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles TvContainers.NodeMouseClick
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            TvContainers.SelectedNode = e.Node
        End If
    End Sub
    Private Sub FindToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles FindToolStripMenuItem.Click
        EasyADFind.ShowDialog()
    End Sub
    Private Sub AllADUsersToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles AllADUsersToolStripMenuItem.Click
        ' Each report handler stores one LDAP filter in StrLDAPQuery and then opens the report
        ' dialog modally, so the filter is set before the dialog starts.
        StrLDAPQuery = "(sAMAccountType=805306368)"
        EasyADReport.ShowDialog()
    End Sub
    Private Sub UsersDisabledToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles UsersDisabledToolStripMenuItem.Click
        StrLDAPQuery = "(&(sAMAccountType=805306368)(userAccountControl:1.2.840.113556.1.4.803:=2))"
        EasyADReport.ShowDialog()
    End Sub
    Private Sub UsersDontRequirePasswordToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles UsersDontRequirePasswordToolStripMenuItem.Click
        StrLDAPQuery = "(&(sAMAccountType=805306368)(userAccountControl:1.2.840.113556.1.4.803:=32))"
        EasyADReport.ShowDialog()
    End Sub
    Private Sub UsersPasswordNeverExpiresToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles UsersPasswordNeverExpiresToolStripMenuItem.Click
        StrLDAPQuery = "(&(sAMAccountType=805306368)(userAccountControl:1.2.840.113556.1.4.803:=65536))"
        EasyADReport.ShowDialog()
    End Sub
    Private Sub UsersMailRecipientsToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles UsersMailRecipientsToolStripMenuItem.Click
        StrLDAPQuery = "(mailNickname=*)"
        EasyADReport.ShowDialog()
    End Sub
    Private Sub UsersWithoutMailAddressToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles UsersWithoutMailAddressToolStripMenuItem.Click
        StrLDAPQuery = "(&(sAMAccountType=805306368)(!(mail=*)))"
        EasyADReport.ShowDialog()
    End Sub
    Private Sub AllGroupsToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles AllGroupsToolStripMenuItem.Click
        StrLDAPQuery = "(objectClass=group)"
        EasyADReport.ShowDialog()
    End Sub
    Private Sub GroupsEmptyToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles GroupsEmptyToolStripMenuItem.Click
        StrLDAPQuery = "(&(objectClass=group)(!(member=*)))"
        EasyADReport.ShowDialog()
    End Sub
    Private Sub GroupsSecurityGroupsToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles GroupsSecurityGroupsToolStripMenuItem.Click
        StrLDAPQuery = "(groupType:1.2.840.113556.1.4.803:=2147483648)"
        EasyADReport.ShowDialog()
    End Sub
    Private Sub AllContactsToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles AllContactsToolStripMenuItem.Click
        StrLDAPQuery = "(&(objectCategory=person)(objectClass=contact))"
        EasyADReport.ShowDialog()
    End Sub
    Private Sub AllComputersToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles AllComputersToolStripMenuItem.Click
        StrLDAPQuery = "(objectCategory=Computer)"
        EasyADReport.ShowDialog()
    End Sub
    Private Sub ComputersDisabledToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ComputersDisabledToolStripMenuItem.Click
        StrLDAPQuery = "(&(objectClass=computer)(userAccountControl:1.2.840.113556.1.4.803:=2))"
        EasyADReport.ShowDialog()
    End Sub
    Private Sub UsersAdministratorsToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles UsersAdministratorsToolStripMenuItem.Click
        StrLDAPQuery = "(&(objectClass=user)(objectCategory=Person)(adminCount=1))"
        EasyADReport.ShowDialog()
    End Sub
    Private Sub CheckForUpdateToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles CheckForUpdateToolStripMenuItem.Click
        EasyADUpdate.ShowDialog()
    End Sub
    ''' <summary>
    ''' Runs each time the menu is activated, so availability follows the current connection: items
    ''' that read the directory are enabled only while both ADForest and ADDomain are set. Items not
    ''' listed here, such as Connect, Exit, About and the update check, keep their state.
    ''' </summary>
    Private Sub EasyADMenu_MenuActivate(sender As Object, e As System.EventArgs) Handles EasyADMenu.MenuActivate
        If Not IsNothing(ADForest) And Not IsNothing(ADDomain) Then
            FindToolStripMenuItem.Enabled = True
            RefreshToolStripMenuItem.Enabled = True
            CopyToolStripMenuItem.Enabled = True
            UsersAndComputersToolStripMenuItem.Enabled = True
            SitesToolStripMenuItem.Enabled = True
            ConfigurationToolStripMenuItem.Enabled = True
            DomainControllersToolStripMenuItem.Enabled = True
            DomainControllersWholeForestToolStripMenuItem.Enabled = True
            GlobalCatalogsAllToolStripMenuItem.Enabled = True
            GlobalCatalogsDiscoverableToolStripMenuItem.Enabled = True
            DomainTrustsToolStripMenuItem.Enabled = True
            ForestTrustsToolStripMenuItem.Enabled = True
            ForestHeirarchyToolStripMenuItem.Enabled = True
            ReplicationHealthCheckToolStripMenuItem.Enabled = True
            ReplicationHealthCheckWholeForestToolStripMenuItem.Enabled = True
            ReplicationHealthCheckGlobalCatalogsToolStripMenuItem.Enabled = True
            AllADUsersToolStripMenuItem.Enabled = True
            UsersAdministratorsToolStripMenuItem.Enabled = True
            UsersDisabledToolStripMenuItem.Enabled = True
            UsersDontRequirePasswordToolStripMenuItem.Enabled = True
            UsersPasswordNeverExpiresToolStripMenuItem.Enabled = True
            UsersMailRecipientsToolStripMenuItem.Enabled = True
            UsersWithoutMailAddressToolStripMenuItem.Enabled = True
            AllGroupsToolStripMenuItem.Enabled = True
            GroupsEmptyToolStripMenuItem.Enabled = True
            GroupsSecurityGroupsToolStripMenuItem.Enabled = True
            AllContactsToolStripMenuItem.Enabled = True
            AllComputersToolStripMenuItem.Enabled = True
            ComputersDisabledToolStripMenuItem.Enabled = True
        Else
            FindToolStripMenuItem.Enabled = False
            RefreshToolStripMenuItem.Enabled = False
            CopyToolStripMenuItem.Enabled = False
            UsersAndComputersToolStripMenuItem.Enabled = False
            SitesToolStripMenuItem.Enabled = False
            ConfigurationToolStripMenuItem.Enabled = False
            DomainControllersToolStripMenuItem.Enabled = False
            DomainControllersWholeForestToolStripMenuItem.Enabled = False
            GlobalCatalogsAllToolStripMenuItem.Enabled = False
            GlobalCatalogsDiscoverableToolStripMenuItem.Enabled = False
            DomainTrustsToolStripMenuItem.Enabled = False
            ForestTrustsToolStripMenuItem.Enabled = False
            ForestHeirarchyToolStripMenuItem.Enabled = False
            ReplicationHealthCheckToolStripMenuItem.Enabled = False
            ReplicationHealthCheckWholeForestToolStripMenuItem.Enabled = False
            ReplicationHealthCheckGlobalCatalogsToolStripMenuItem.Enabled = False
            AllADUsersToolStripMenuItem.Enabled = False
            UsersAdministratorsToolStripMenuItem.Enabled = False
            UsersDisabledToolStripMenuItem.Enabled = False
            UsersDontRequirePasswordToolStripMenuItem.Enabled = False
            UsersPasswordNeverExpiresToolStripMenuItem.Enabled = False
            UsersMailRecipientsToolStripMenuItem.Enabled = False
            UsersWithoutMailAddressToolStripMenuItem.Enabled = False
            AllGroupsToolStripMenuItem.Enabled = False
            GroupsEmptyToolStripMenuItem.Enabled = False
            GroupsSecurityGroupsToolStripMenuItem.Enabled = False
            AllContactsToolStripMenuItem.Enabled = False
            AllComputersToolStripMenuItem.Enabled = False
            ComputersDisabledToolStripMenuItem.Enabled = False
        End If
    End Sub
End Class
