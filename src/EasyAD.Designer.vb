<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EasyAD
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(EasyAD))
        Me.EasyADMenu = New System.Windows.Forms.MenuStrip()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ConnectToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FindToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RefreshToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CopyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ViewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UsersAndComputersToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SitesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ConfigurationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator()
        Me.DomainControllersToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DomainControllersWholeForestToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripSeparator()
        Me.GlobalCatalogsAllToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GlobalCatalogsDiscoverableToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripSeparator()
        Me.DomainTrustsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ForestTrustsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripSeparator()
        Me.ForestHeirarchyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem9 = New System.Windows.Forms.ToolStripSeparator()
        Me.ReplicationHealthCheckToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReplicationHealthCheckWholeForestToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReplicationHealthCheckGlobalCatalogsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AllADUsersToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UsersAdministratorsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UsersDisabledToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UsersDontRequirePasswordToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UsersPasswordNeverExpiresToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UsersMailRecipientsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UsersWithoutMailAddressToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripSeparator()
        Me.AllGroupsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GroupsEmptyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GroupsSecurityGroupsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem7 = New System.Windows.Forms.ToolStripSeparator()
        Me.AllContactsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem8 = New System.Windows.Forms.ToolStripSeparator()
        Me.AllComputersToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ComputersDisabledToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CheckForUpdateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem10 = New System.Windows.Forms.ToolStripSeparator()
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EasyADImageList = New System.Windows.Forms.ImageList(Me.components)
        Me.TvContainers = New System.Windows.Forms.TreeView()
        Me.ConTV = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.TreeViewPropertiesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Splitter1 = New System.Windows.Forms.Splitter()
        Me.LvData = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ConLV = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ListViewPropertiesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EasyADMenu.SuspendLayout()
        Me.ConTV.SuspendLayout()
        Me.ConLV.SuspendLayout()
        Me.SuspendLayout()
        '
        'EasyADMenu
        '
        Me.EasyADMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.EditToolStripMenuItem, Me.ViewToolStripMenuItem, Me.ReportToolStripMenuItem, Me.HelpToolStripMenuItem})
        Me.EasyADMenu.Location = New System.Drawing.Point(0, 0)
        Me.EasyADMenu.Name = "EasyADMenu"
        Me.EasyADMenu.Size = New System.Drawing.Size(800, 24)
        Me.EasyADMenu.TabIndex = 0
        Me.EasyADMenu.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ConnectToolStripMenuItem, Me.ToolStripMenuItem1, Me.ExitToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(37, 20)
        Me.FileToolStripMenuItem.Text = "File"
        '
        'ConnectToolStripMenuItem
        '
        Me.ConnectToolStripMenuItem.Name = "ConnectToolStripMenuItem"
        Me.ConnectToolStripMenuItem.Size = New System.Drawing.Size(130, 22)
        Me.ConnectToolStripMenuItem.Text = "Connect"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(127, 6)
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.X), System.Windows.Forms.Keys)
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(130, 22)
        Me.ExitToolStripMenuItem.Text = "Exit"
        '
        'EditToolStripMenuItem
        '
        Me.EditToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FindToolStripMenuItem, Me.RefreshToolStripMenuItem, Me.CopyToolStripMenuItem})
        Me.EditToolStripMenuItem.Name = "EditToolStripMenuItem"
        Me.EditToolStripMenuItem.Size = New System.Drawing.Size(39, 20)
        Me.EditToolStripMenuItem.Text = "Edit"
        '
        'FindToolStripMenuItem
        '
        Me.FindToolStripMenuItem.Name = "FindToolStripMenuItem"
        Me.FindToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F), System.Windows.Forms.Keys)
        Me.FindToolStripMenuItem.Size = New System.Drawing.Size(253, 22)
        Me.FindToolStripMenuItem.Text = "Find Users and Computers"
        '
        'RefreshToolStripMenuItem
        '
        Me.RefreshToolStripMenuItem.Name = "RefreshToolStripMenuItem"
        Me.RefreshToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F5
        Me.RefreshToolStripMenuItem.Size = New System.Drawing.Size(253, 22)
        Me.RefreshToolStripMenuItem.Text = "Refresh"
        '
        'CopyToolStripMenuItem
        '
        Me.CopyToolStripMenuItem.Name = "CopyToolStripMenuItem"
        Me.CopyToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.CopyToolStripMenuItem.Size = New System.Drawing.Size(253, 22)
        Me.CopyToolStripMenuItem.Text = "Copy"
        '
        'ViewToolStripMenuItem
        '
        Me.ViewToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.UsersAndComputersToolStripMenuItem, Me.SitesToolStripMenuItem, Me.ConfigurationToolStripMenuItem, Me.ToolStripMenuItem2, Me.DomainControllersToolStripMenuItem, Me.DomainControllersWholeForestToolStripMenuItem, Me.ToolStripMenuItem3, Me.GlobalCatalogsAllToolStripMenuItem, Me.GlobalCatalogsDiscoverableToolStripMenuItem, Me.ToolStripMenuItem4, Me.DomainTrustsToolStripMenuItem, Me.ForestTrustsToolStripMenuItem, Me.ToolStripMenuItem5, Me.ForestHeirarchyToolStripMenuItem, Me.ToolStripMenuItem9, Me.ReplicationHealthCheckToolStripMenuItem, Me.ReplicationHealthCheckWholeForestToolStripMenuItem, Me.ReplicationHealthCheckGlobalCatalogsToolStripMenuItem})
        Me.ViewToolStripMenuItem.Name = "ViewToolStripMenuItem"
        Me.ViewToolStripMenuItem.Size = New System.Drawing.Size(44, 20)
        Me.ViewToolStripMenuItem.Text = "View"
        '
        'UsersAndComputersToolStripMenuItem
        '
        Me.UsersAndComputersToolStripMenuItem.Name = "UsersAndComputersToolStripMenuItem"
        Me.UsersAndComputersToolStripMenuItem.Size = New System.Drawing.Size(301, 22)
        Me.UsersAndComputersToolStripMenuItem.Text = "Users and Computers"
        '
        'SitesToolStripMenuItem
        '
        Me.SitesToolStripMenuItem.Name = "SitesToolStripMenuItem"
        Me.SitesToolStripMenuItem.Size = New System.Drawing.Size(301, 22)
        Me.SitesToolStripMenuItem.Text = "Sites"
        '
        'ConfigurationToolStripMenuItem
        '
        Me.ConfigurationToolStripMenuItem.Name = "ConfigurationToolStripMenuItem"
        Me.ConfigurationToolStripMenuItem.Size = New System.Drawing.Size(301, 22)
        Me.ConfigurationToolStripMenuItem.Text = "Configuration"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(298, 6)
        '
        'DomainControllersToolStripMenuItem
        '
        Me.DomainControllersToolStripMenuItem.Name = "DomainControllersToolStripMenuItem"
        Me.DomainControllersToolStripMenuItem.Size = New System.Drawing.Size(301, 22)
        Me.DomainControllersToolStripMenuItem.Text = "Domain Controllers (This Domain)"
        '
        'DomainControllersWholeForestToolStripMenuItem
        '
        Me.DomainControllersWholeForestToolStripMenuItem.Name = "DomainControllersWholeForestToolStripMenuItem"
        Me.DomainControllersWholeForestToolStripMenuItem.Size = New System.Drawing.Size(301, 22)
        Me.DomainControllersWholeForestToolStripMenuItem.Text = "Domain Controllers (Whole Forest)"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(298, 6)
        '
        'GlobalCatalogsAllToolStripMenuItem
        '
        Me.GlobalCatalogsAllToolStripMenuItem.Name = "GlobalCatalogsAllToolStripMenuItem"
        Me.GlobalCatalogsAllToolStripMenuItem.Size = New System.Drawing.Size(301, 22)
        Me.GlobalCatalogsAllToolStripMenuItem.Text = "Global Catalogs (All)"
        '
        'GlobalCatalogsDiscoverableToolStripMenuItem
        '
        Me.GlobalCatalogsDiscoverableToolStripMenuItem.Name = "GlobalCatalogsDiscoverableToolStripMenuItem"
        Me.GlobalCatalogsDiscoverableToolStripMenuItem.Size = New System.Drawing.Size(301, 22)
        Me.GlobalCatalogsDiscoverableToolStripMenuItem.Text = "Global Catalogs (Discoverable)"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(298, 6)
        '
        'DomainTrustsToolStripMenuItem
        '
        Me.DomainTrustsToolStripMenuItem.Name = "DomainTrustsToolStripMenuItem"
        Me.DomainTrustsToolStripMenuItem.Size = New System.Drawing.Size(301, 22)
        Me.DomainTrustsToolStripMenuItem.Text = "Domain Trusts"
        '
        'ForestTrustsToolStripMenuItem
        '
        Me.ForestTrustsToolStripMenuItem.Name = "ForestTrustsToolStripMenuItem"
        Me.ForestTrustsToolStripMenuItem.Size = New System.Drawing.Size(301, 22)
        Me.ForestTrustsToolStripMenuItem.Text = "Forest Trusts"
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(298, 6)
        '
        'ForestHeirarchyToolStripMenuItem
        '
        Me.ForestHeirarchyToolStripMenuItem.Name = "ForestHeirarchyToolStripMenuItem"
        Me.ForestHeirarchyToolStripMenuItem.Size = New System.Drawing.Size(301, 22)
        Me.ForestHeirarchyToolStripMenuItem.Text = "Forest Hierarchy"
        '
        'ToolStripMenuItem9
        '
        Me.ToolStripMenuItem9.Name = "ToolStripMenuItem9"
        Me.ToolStripMenuItem9.Size = New System.Drawing.Size(298, 6)
        '
        'ReplicationHealthCheckToolStripMenuItem
        '
        Me.ReplicationHealthCheckToolStripMenuItem.Name = "ReplicationHealthCheckToolStripMenuItem"
        Me.ReplicationHealthCheckToolStripMenuItem.Size = New System.Drawing.Size(301, 22)
        Me.ReplicationHealthCheckToolStripMenuItem.Text = "Replication Health Check (This Domain)"
        '
        'ReplicationHealthCheckWholeForestToolStripMenuItem
        '
        Me.ReplicationHealthCheckWholeForestToolStripMenuItem.Name = "ReplicationHealthCheckWholeForestToolStripMenuItem"
        Me.ReplicationHealthCheckWholeForestToolStripMenuItem.Size = New System.Drawing.Size(301, 22)
        Me.ReplicationHealthCheckWholeForestToolStripMenuItem.Text = "Replication Health Check (Whole Forest)"
        '
        'ReplicationHealthCheckGlobalCatalogsToolStripMenuItem
        '
        Me.ReplicationHealthCheckGlobalCatalogsToolStripMenuItem.Name = "ReplicationHealthCheckGlobalCatalogsToolStripMenuItem"
        Me.ReplicationHealthCheckGlobalCatalogsToolStripMenuItem.Size = New System.Drawing.Size(301, 22)
        Me.ReplicationHealthCheckGlobalCatalogsToolStripMenuItem.Text = "Replication Health Check (Global Catalogs)"
        '
        'ReportToolStripMenuItem
        '
        Me.ReportToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AllADUsersToolStripMenuItem, Me.UsersAdministratorsToolStripMenuItem, Me.UsersDisabledToolStripMenuItem, Me.UsersDontRequirePasswordToolStripMenuItem, Me.UsersPasswordNeverExpiresToolStripMenuItem, Me.UsersMailRecipientsToolStripMenuItem, Me.UsersWithoutMailAddressToolStripMenuItem, Me.ToolStripMenuItem6, Me.AllGroupsToolStripMenuItem, Me.GroupsEmptyToolStripMenuItem, Me.GroupsSecurityGroupsToolStripMenuItem, Me.ToolStripMenuItem7, Me.AllContactsToolStripMenuItem, Me.ToolStripMenuItem8, Me.AllComputersToolStripMenuItem, Me.ComputersDisabledToolStripMenuItem})
        Me.ReportToolStripMenuItem.Name = "ReportToolStripMenuItem"
        Me.ReportToolStripMenuItem.Size = New System.Drawing.Size(54, 20)
        Me.ReportToolStripMenuItem.Text = "Report"
        '
        'AllADUsersToolStripMenuItem
        '
        Me.AllADUsersToolStripMenuItem.Name = "AllADUsersToolStripMenuItem"
        Me.AllADUsersToolStripMenuItem.Size = New System.Drawing.Size(238, 22)
        Me.AllADUsersToolStripMenuItem.Text = "All AD Users"
        '
        'UsersAdministratorsToolStripMenuItem
        '
        Me.UsersAdministratorsToolStripMenuItem.Name = "UsersAdministratorsToolStripMenuItem"
        Me.UsersAdministratorsToolStripMenuItem.Size = New System.Drawing.Size(238, 22)
        Me.UsersAdministratorsToolStripMenuItem.Text = "Users - Administrators"
        '
        'UsersDisabledToolStripMenuItem
        '
        Me.UsersDisabledToolStripMenuItem.Name = "UsersDisabledToolStripMenuItem"
        Me.UsersDisabledToolStripMenuItem.Size = New System.Drawing.Size(238, 22)
        Me.UsersDisabledToolStripMenuItem.Text = "Users - Disabled"
        '
        'UsersDontRequirePasswordToolStripMenuItem
        '
        Me.UsersDontRequirePasswordToolStripMenuItem.Name = "UsersDontRequirePasswordToolStripMenuItem"
        Me.UsersDontRequirePasswordToolStripMenuItem.Size = New System.Drawing.Size(238, 22)
        Me.UsersDontRequirePasswordToolStripMenuItem.Text = "Users - Don't Require Password"
        '
        'UsersPasswordNeverExpiresToolStripMenuItem
        '
        Me.UsersPasswordNeverExpiresToolStripMenuItem.Name = "UsersPasswordNeverExpiresToolStripMenuItem"
        Me.UsersPasswordNeverExpiresToolStripMenuItem.Size = New System.Drawing.Size(238, 22)
        Me.UsersPasswordNeverExpiresToolStripMenuItem.Text = "Users - Password Never Expires"
        '
        'UsersMailRecipientsToolStripMenuItem
        '
        Me.UsersMailRecipientsToolStripMenuItem.Name = "UsersMailRecipientsToolStripMenuItem"
        Me.UsersMailRecipientsToolStripMenuItem.Size = New System.Drawing.Size(238, 22)
        Me.UsersMailRecipientsToolStripMenuItem.Text = "Users - Mail Recipients"
        '
        'UsersWithoutMailAddressToolStripMenuItem
        '
        Me.UsersWithoutMailAddressToolStripMenuItem.Name = "UsersWithoutMailAddressToolStripMenuItem"
        Me.UsersWithoutMailAddressToolStripMenuItem.Size = New System.Drawing.Size(238, 22)
        Me.UsersWithoutMailAddressToolStripMenuItem.Text = "Users - Without Mail Address"
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.Size = New System.Drawing.Size(235, 6)
        '
        'AllGroupsToolStripMenuItem
        '
        Me.AllGroupsToolStripMenuItem.Name = "AllGroupsToolStripMenuItem"
        Me.AllGroupsToolStripMenuItem.Size = New System.Drawing.Size(238, 22)
        Me.AllGroupsToolStripMenuItem.Text = "All Groups"
        '
        'GroupsEmptyToolStripMenuItem
        '
        Me.GroupsEmptyToolStripMenuItem.Name = "GroupsEmptyToolStripMenuItem"
        Me.GroupsEmptyToolStripMenuItem.Size = New System.Drawing.Size(238, 22)
        Me.GroupsEmptyToolStripMenuItem.Text = "Groups - Empty"
        '
        'GroupsSecurityGroupsToolStripMenuItem
        '
        Me.GroupsSecurityGroupsToolStripMenuItem.Name = "GroupsSecurityGroupsToolStripMenuItem"
        Me.GroupsSecurityGroupsToolStripMenuItem.Size = New System.Drawing.Size(238, 22)
        Me.GroupsSecurityGroupsToolStripMenuItem.Text = "Groups - Security Groups"
        '
        'ToolStripMenuItem7
        '
        Me.ToolStripMenuItem7.Name = "ToolStripMenuItem7"
        Me.ToolStripMenuItem7.Size = New System.Drawing.Size(235, 6)
        '
        'AllContactsToolStripMenuItem
        '
        Me.AllContactsToolStripMenuItem.Name = "AllContactsToolStripMenuItem"
        Me.AllContactsToolStripMenuItem.Size = New System.Drawing.Size(238, 22)
        Me.AllContactsToolStripMenuItem.Text = "All Contacts"
        '
        'ToolStripMenuItem8
        '
        Me.ToolStripMenuItem8.Name = "ToolStripMenuItem8"
        Me.ToolStripMenuItem8.Size = New System.Drawing.Size(235, 6)
        '
        'AllComputersToolStripMenuItem
        '
        Me.AllComputersToolStripMenuItem.Name = "AllComputersToolStripMenuItem"
        Me.AllComputersToolStripMenuItem.Size = New System.Drawing.Size(238, 22)
        Me.AllComputersToolStripMenuItem.Text = "All Computers"
        '
        'ComputersDisabledToolStripMenuItem
        '
        Me.ComputersDisabledToolStripMenuItem.Name = "ComputersDisabledToolStripMenuItem"
        Me.ComputersDisabledToolStripMenuItem.Size = New System.Drawing.Size(238, 22)
        Me.ComputersDisabledToolStripMenuItem.Text = "Computers - Disabled"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CheckForUpdateToolStripMenuItem, Me.ToolStripMenuItem10, Me.AboutToolStripMenuItem})
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(44, 20)
        Me.HelpToolStripMenuItem.Text = "Help"
        '
        'CheckForUpdateToolStripMenuItem
        '
        Me.CheckForUpdateToolStripMenuItem.Name = "CheckForUpdateToolStripMenuItem"
        Me.CheckForUpdateToolStripMenuItem.Size = New System.Drawing.Size(166, 22)
        Me.CheckForUpdateToolStripMenuItem.Text = "Check for Update"
        '
        'ToolStripMenuItem10
        '
        Me.ToolStripMenuItem10.Name = "ToolStripMenuItem10"
        Me.ToolStripMenuItem10.Size = New System.Drawing.Size(163, 6)
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(166, 22)
        Me.AboutToolStripMenuItem.Text = "About"
        '
        'EasyADImageList
        '
        Me.EasyADImageList.ImageStream = CType(resources.GetObject("EasyADImageList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.EasyADImageList.TransparentColor = System.Drawing.Color.Transparent
        Me.EasyADImageList.Images.SetKeyName(0, "server_client.png")
        Me.EasyADImageList.Images.SetKeyName(1, "folder.png")
        Me.EasyADImageList.Images.SetKeyName(2, "folder_cubes.png")
        Me.EasyADImageList.Images.SetKeyName(3, "folder_open.png")
        Me.EasyADImageList.Images.SetKeyName(4, "workstation.png")
        Me.EasyADImageList.Images.SetKeyName(5, "user.png")
        Me.EasyADImageList.Images.SetKeyName(6, "users5.png")
        Me.EasyADImageList.Images.SetKeyName(7, "window_earth.png")
        Me.EasyADImageList.Images.SetKeyName(8, "server2.png")
        Me.EasyADImageList.Images.SetKeyName(9, "rack_servers.png")
        Me.EasyADImageList.Images.SetKeyName(10, "server_earth.png")
        Me.EasyADImageList.Images.SetKeyName(11, "window_gear.png")
        Me.EasyADImageList.Images.SetKeyName(12, "folder_network.png")
        Me.EasyADImageList.Images.SetKeyName(13, "printer_network.png")
        Me.EasyADImageList.Images.SetKeyName(14, "network_node.png")
        '
        'TvContainers
        '
        Me.TvContainers.ContextMenuStrip = Me.ConTV
        Me.TvContainers.Dock = System.Windows.Forms.DockStyle.Left
        Me.TvContainers.ImageIndex = 0
        Me.TvContainers.ImageList = Me.EasyADImageList
        Me.TvContainers.Location = New System.Drawing.Point(0, 24)
        Me.TvContainers.Name = "TvContainers"
        Me.TvContainers.SelectedImageIndex = 0
        Me.TvContainers.ShowNodeToolTips = True
        Me.TvContainers.ShowRootLines = False
        Me.TvContainers.Size = New System.Drawing.Size(300, 426)
        Me.TvContainers.TabIndex = 1
        '
        'ConTV
        '
        Me.ConTV.BackColor = System.Drawing.Color.White
        Me.ConTV.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TreeViewPropertiesToolStripMenuItem})
        Me.ConTV.Name = "ConTV"
        Me.ConTV.Size = New System.Drawing.Size(128, 26)
        '
        'TreeViewPropertiesToolStripMenuItem
        '
        Me.TreeViewPropertiesToolStripMenuItem.Name = "TreeViewPropertiesToolStripMenuItem"
        Me.TreeViewPropertiesToolStripMenuItem.Size = New System.Drawing.Size(127, 22)
        Me.TreeViewPropertiesToolStripMenuItem.Text = "Properties"
        '
        'Splitter1
        '
        Me.Splitter1.Location = New System.Drawing.Point(300, 24)
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(3, 426)
        Me.Splitter1.TabIndex = 2
        Me.Splitter1.TabStop = False
        '
        'LvData
        '
        Me.LvData.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3})
        Me.LvData.ContextMenuStrip = Me.ConLV
        Me.LvData.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LvData.HideSelection = False
        Me.LvData.Location = New System.Drawing.Point(303, 24)
        Me.LvData.Name = "LvData"
        Me.LvData.Size = New System.Drawing.Size(497, 426)
        Me.LvData.SmallImageList = Me.EasyADImageList
        Me.LvData.TabIndex = 3
        Me.LvData.UseCompatibleStateImageBehavior = False
        Me.LvData.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Name"
        Me.ColumnHeader1.Width = 120
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Type"
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Description"
        Me.ColumnHeader3.Width = 240
        '
        'ConLV
        '
        Me.ConLV.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ListViewPropertiesToolStripMenuItem})
        Me.ConLV.Name = "ConLV"
        Me.ConLV.Size = New System.Drawing.Size(128, 26)
        '
        'ListViewPropertiesToolStripMenuItem
        '
        Me.ListViewPropertiesToolStripMenuItem.Name = "ListViewPropertiesToolStripMenuItem"
        Me.ListViewPropertiesToolStripMenuItem.Size = New System.Drawing.Size(127, 22)
        Me.ListViewPropertiesToolStripMenuItem.Text = "Properties"
        '
        'EasyAD
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(800, 450)
        Me.Controls.Add(Me.LvData)
        Me.Controls.Add(Me.Splitter1)
        Me.Controls.Add(Me.TvContainers)
        Me.Controls.Add(Me.EasyADMenu)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.EasyADMenu
        Me.Name = "EasyAD"
        Me.Text = "EasyAD"
        Me.EasyADMenu.ResumeLayout(False)
        Me.EasyADMenu.PerformLayout()
        Me.ConTV.ResumeLayout(False)
        Me.ConLV.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents EasyADMenu As System.Windows.Forms.MenuStrip
    Friend WithEvents EasyADImageList As System.Windows.Forms.ImageList
    Friend WithEvents TvContainers As System.Windows.Forms.TreeView
    Friend WithEvents Splitter1 As System.Windows.Forms.Splitter
    Friend WithEvents LvData As System.Windows.Forms.ListView
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ConnectToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents EditToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RefreshToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CopyToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ViewToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UsersAndComputersToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SitesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ConTV As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents TreeViewPropertiesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ConLV As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ListViewPropertiesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents DomainControllersToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DomainControllersWholeForestToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GlobalCatalogsAllToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GlobalCatalogsDiscoverableToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents DomainTrustsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ForestTrustsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ForestHeirarchyToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FindToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ReportToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AllADUsersToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UsersDisabledToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UsersDontRequirePasswordToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UsersPasswordNeverExpiresToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UsersMailRecipientsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents GroupsEmptyToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GroupsSecurityGroupsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents AllContactsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AllGroupsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents AllComputersToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UsersWithoutMailAddressToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ComputersDisabledToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UsersAdministratorsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ReplicationHealthCheckToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ReplicationHealthCheckWholeForestToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ReplicationHealthCheckGlobalCatalogsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ConfigurationToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CheckForUpdateToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem10 As System.Windows.Forms.ToolStripSeparator

End Class
