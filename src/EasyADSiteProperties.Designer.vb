<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EasyADSiteProperties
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(EasyADSiteProperties))
        Me.ColumnHeader5 = New System.Windows.Forms.ColumnHeader()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.LvDomains = New System.Windows.Forms.ListView()
        Me.ColDomains = New System.Windows.Forms.ColumnHeader()
        Me.TxtIntersiteTopologyGenerator = New System.Windows.Forms.TextBox()
        Me.ColumnHeader6 = New System.Windows.Forms.ColumnHeader()
        Me.TxtLDAPName = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TxtSchema = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TxtPath = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TxtGUID = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TxtLocation = New System.Windows.Forms.TextBox()
        Me.TxtSite = New System.Windows.Forms.TextBox()
        Me.TxtObjectName = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TxtSiteName = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TabBridgeheadServers = New System.Windows.Forms.TabPage()
        Me.LvBHServers = New System.Windows.Forms.ListView()
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader4 = New System.Windows.Forms.ColumnHeader()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TabSite = New System.Windows.Forms.TabPage()
        Me.LvAdjacentSites = New System.Windows.Forms.ListView()
        Me.TabProperties = New System.Windows.Forms.TabControl()
        Me.TabGeneral = New System.Windows.Forms.TabPage()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TabAttributes = New System.Windows.Forms.TabPage()
        Me.LvAttributes = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader()
        Me.ButOK = New System.Windows.Forms.Button()
        Me.TabSiteLinks = New System.Windows.Forms.TabPage()
        Me.TabSubnets = New System.Windows.Forms.TabPage()
        Me.LvSiteLinks = New System.Windows.Forms.ListView()
        Me.ColumnHeader7 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader8 = New System.Windows.Forms.ColumnHeader()
        Me.LvSubnets = New System.Windows.Forms.ListView()
        Me.ColumnHeader9 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader10 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader11 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader12 = New System.Windows.Forms.ColumnHeader()
        Me.LvSitesInLink = New System.Windows.Forms.ListView()
        Me.ColumnHeader13 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader14 = New System.Windows.Forms.ColumnHeader()
        Me.TabBridgeheadServers.SuspendLayout()
        Me.TabSite.SuspendLayout()
        Me.TabProperties.SuspendLayout()
        Me.TabGeneral.SuspendLayout()
        Me.TabAttributes.SuspendLayout()
        Me.TabSiteLinks.SuspendLayout()
        Me.TabSubnets.SuspendLayout()
        Me.SuspendLayout()
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "Name"
        Me.ColumnHeader5.Width = 240
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(13, 75)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(51, 13)
        Me.Label11.TabIndex = 7
        Me.Label11.Text = "Domains:"
        '
        'LvDomains
        '
        Me.LvDomains.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColDomains})
        Me.LvDomains.HideSelection = False
        Me.LvDomains.Location = New System.Drawing.Point(14, 91)
        Me.LvDomains.Name = "LvDomains"
        Me.LvDomains.Size = New System.Drawing.Size(376, 180)
        Me.LvDomains.TabIndex = 6
        Me.LvDomains.UseCompatibleStateImageBehavior = False
        Me.LvDomains.View = System.Windows.Forms.View.Details
        '
        'ColDomains
        '
        Me.ColDomains.Text = "Name"
        Me.ColDomains.Width = 340
        '
        'TxtIntersiteTopologyGenerator
        '
        Me.TxtIntersiteTopologyGenerator.Location = New System.Drawing.Point(182, 45)
        Me.TxtIntersiteTopologyGenerator.Name = "TxtIntersiteTopologyGenerator"
        Me.TxtIntersiteTopologyGenerator.ReadOnly = True
        Me.TxtIntersiteTopologyGenerator.Size = New System.Drawing.Size(200, 20)
        Me.TxtIntersiteTopologyGenerator.TabIndex = 5
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "Location"
        Me.ColumnHeader6.Width = 100
        '
        'TxtLDAPName
        '
        Me.TxtLDAPName.Location = New System.Drawing.Point(131, 97)
        Me.TxtLDAPName.Name = "TxtLDAPName"
        Me.TxtLDAPName.ReadOnly = True
        Me.TxtLDAPName.Size = New System.Drawing.Size(251, 20)
        Me.TxtLDAPName.TabIndex = 19
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(16, 100)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(69, 13)
        Me.Label7.TabIndex = 18
        Me.Label7.Text = "LDAP Name:"
        '
        'TxtSchema
        '
        Me.TxtSchema.Location = New System.Drawing.Point(131, 175)
        Me.TxtSchema.Name = "TxtSchema"
        Me.TxtSchema.ReadOnly = True
        Me.TxtSchema.Size = New System.Drawing.Size(251, 20)
        Me.TxtSchema.TabIndex = 17
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(16, 178)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(77, 13)
        Me.Label4.TabIndex = 16
        Me.Label4.Text = "Schema Class:"
        '
        'TxtPath
        '
        Me.TxtPath.Location = New System.Drawing.Point(131, 149)
        Me.TxtPath.Name = "TxtPath"
        Me.TxtPath.ReadOnly = True
        Me.TxtPath.Size = New System.Drawing.Size(251, 20)
        Me.TxtPath.TabIndex = 15
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(16, 152)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(32, 13)
        Me.Label5.TabIndex = 14
        Me.Label5.Text = "Path:"
        '
        'TxtGUID
        '
        Me.TxtGUID.Location = New System.Drawing.Point(131, 123)
        Me.TxtGUID.Name = "TxtGUID"
        Me.TxtGUID.ReadOnly = True
        Me.TxtGUID.Size = New System.Drawing.Size(251, 20)
        Me.TxtGUID.TabIndex = 13
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(16, 126)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(37, 13)
        Me.Label6.TabIndex = 12
        Me.Label6.Text = "GUID:"
        '
        'TxtLocation
        '
        Me.TxtLocation.Location = New System.Drawing.Point(131, 71)
        Me.TxtLocation.Name = "TxtLocation"
        Me.TxtLocation.ReadOnly = True
        Me.TxtLocation.Size = New System.Drawing.Size(251, 20)
        Me.TxtLocation.TabIndex = 5
        '
        'TxtSite
        '
        Me.TxtSite.Location = New System.Drawing.Point(131, 45)
        Me.TxtSite.Name = "TxtSite"
        Me.TxtSite.ReadOnly = True
        Me.TxtSite.Size = New System.Drawing.Size(251, 20)
        Me.TxtSite.TabIndex = 3
        '
        'TxtObjectName
        '
        Me.TxtObjectName.Location = New System.Drawing.Point(131, 19)
        Me.TxtObjectName.Name = "TxtObjectName"
        Me.TxtObjectName.ReadOnly = True
        Me.TxtObjectName.Size = New System.Drawing.Size(251, 20)
        Me.TxtObjectName.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(16, 74)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(51, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Location:"
        '
        'TxtSiteName
        '
        Me.TxtSiteName.Location = New System.Drawing.Point(182, 19)
        Me.TxtSiteName.Name = "TxtSiteName"
        Me.TxtSiteName.ReadOnly = True
        Me.TxtSiteName.Size = New System.Drawing.Size(200, 20)
        Me.TxtSiteName.TabIndex = 3
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(16, 22)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(59, 13)
        Me.Label8.TabIndex = 2
        Me.Label8.Text = "Site Name:"
        '
        'TabBridgeheadServers
        '
        Me.TabBridgeheadServers.Controls.Add(Me.LvBHServers)
        Me.TabBridgeheadServers.Location = New System.Drawing.Point(4, 22)
        Me.TabBridgeheadServers.Name = "TabBridgeheadServers"
        Me.TabBridgeheadServers.Size = New System.Drawing.Size(402, 482)
        Me.TabBridgeheadServers.TabIndex = 4
        Me.TabBridgeheadServers.Text = "Bridgehead Servers"
        Me.TabBridgeheadServers.UseVisualStyleBackColor = True
        '
        'LvBHServers
        '
        Me.LvBHServers.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader3, Me.ColumnHeader4})
        Me.LvBHServers.HideSelection = False
        Me.LvBHServers.Location = New System.Drawing.Point(3, 3)
        Me.LvBHServers.Name = "LvBHServers"
        Me.LvBHServers.Size = New System.Drawing.Size(396, 476)
        Me.LvBHServers.TabIndex = 1
        Me.LvBHServers.UseCompatibleStateImageBehavior = False
        Me.LvBHServers.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Server"
        Me.ColumnHeader3.Width = 204
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Location"
        Me.ColumnHeader4.Width = 140
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(16, 48)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(144, 13)
        Me.Label9.TabIndex = 4
        Me.Label9.Text = "Intersite Topology Generator:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(16, 48)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(28, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Site:"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(13, 278)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(78, 13)
        Me.Label10.TabIndex = 9
        Me.Label10.Text = "Adjacent Sites:"
        '
        'TabSite
        '
        Me.TabSite.Controls.Add(Me.Label10)
        Me.TabSite.Controls.Add(Me.LvAdjacentSites)
        Me.TabSite.Controls.Add(Me.Label11)
        Me.TabSite.Controls.Add(Me.LvDomains)
        Me.TabSite.Controls.Add(Me.TxtIntersiteTopologyGenerator)
        Me.TabSite.Controls.Add(Me.Label9)
        Me.TabSite.Controls.Add(Me.TxtSiteName)
        Me.TabSite.Controls.Add(Me.Label8)
        Me.TabSite.Location = New System.Drawing.Point(4, 22)
        Me.TabSite.Name = "TabSite"
        Me.TabSite.Size = New System.Drawing.Size(402, 482)
        Me.TabSite.TabIndex = 3
        Me.TabSite.Text = "Site"
        Me.TabSite.UseVisualStyleBackColor = True
        '
        'LvAdjacentSites
        '
        Me.LvAdjacentSites.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader5, Me.ColumnHeader6})
        Me.LvAdjacentSites.HideSelection = False
        Me.LvAdjacentSites.Location = New System.Drawing.Point(14, 294)
        Me.LvAdjacentSites.Name = "LvAdjacentSites"
        Me.LvAdjacentSites.Size = New System.Drawing.Size(376, 180)
        Me.LvAdjacentSites.TabIndex = 8
        Me.LvAdjacentSites.UseCompatibleStateImageBehavior = False
        Me.LvAdjacentSites.View = System.Windows.Forms.View.Details
        '
        'TabProperties
        '
        Me.TabProperties.Controls.Add(Me.TabGeneral)
        Me.TabProperties.Controls.Add(Me.TabAttributes)
        Me.TabProperties.Controls.Add(Me.TabSite)
        Me.TabProperties.Controls.Add(Me.TabBridgeheadServers)
        Me.TabProperties.Controls.Add(Me.TabSiteLinks)
        Me.TabProperties.Controls.Add(Me.TabSubnets)
        Me.TabProperties.Location = New System.Drawing.Point(12, 12)
        Me.TabProperties.Name = "TabProperties"
        Me.TabProperties.SelectedIndex = 0
        Me.TabProperties.Size = New System.Drawing.Size(410, 508)
        Me.TabProperties.TabIndex = 5
        '
        'TabGeneral
        '
        Me.TabGeneral.Controls.Add(Me.TxtLDAPName)
        Me.TabGeneral.Controls.Add(Me.Label7)
        Me.TabGeneral.Controls.Add(Me.TxtSchema)
        Me.TabGeneral.Controls.Add(Me.Label4)
        Me.TabGeneral.Controls.Add(Me.TxtPath)
        Me.TabGeneral.Controls.Add(Me.Label5)
        Me.TabGeneral.Controls.Add(Me.TxtGUID)
        Me.TabGeneral.Controls.Add(Me.Label6)
        Me.TabGeneral.Controls.Add(Me.TxtLocation)
        Me.TabGeneral.Controls.Add(Me.TxtSite)
        Me.TabGeneral.Controls.Add(Me.TxtObjectName)
        Me.TabGeneral.Controls.Add(Me.Label3)
        Me.TabGeneral.Controls.Add(Me.Label2)
        Me.TabGeneral.Controls.Add(Me.Label1)
        Me.TabGeneral.Location = New System.Drawing.Point(4, 22)
        Me.TabGeneral.Name = "TabGeneral"
        Me.TabGeneral.Padding = New System.Windows.Forms.Padding(3)
        Me.TabGeneral.Size = New System.Drawing.Size(402, 482)
        Me.TabGeneral.TabIndex = 0
        Me.TabGeneral.Text = "General"
        Me.TabGeneral.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(16, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(72, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Object Name:"
        '
        'TabAttributes
        '
        Me.TabAttributes.Controls.Add(Me.LvAttributes)
        Me.TabAttributes.Location = New System.Drawing.Point(4, 22)
        Me.TabAttributes.Name = "TabAttributes"
        Me.TabAttributes.Size = New System.Drawing.Size(402, 482)
        Me.TabAttributes.TabIndex = 2
        Me.TabAttributes.Text = "Attributes"
        Me.TabAttributes.UseVisualStyleBackColor = True
        '
        'LvAttributes
        '
        Me.LvAttributes.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2})
        Me.LvAttributes.HideSelection = False
        Me.LvAttributes.Location = New System.Drawing.Point(3, 3)
        Me.LvAttributes.Name = "LvAttributes"
        Me.LvAttributes.Size = New System.Drawing.Size(396, 476)
        Me.LvAttributes.TabIndex = 0
        Me.LvAttributes.UseCompatibleStateImageBehavior = False
        Me.LvAttributes.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Name"
        Me.ColumnHeader1.Width = 120
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Value"
        Me.ColumnHeader2.Width = 240
        '
        'ButOK
        '
        Me.ButOK.Location = New System.Drawing.Point(347, 526)
        Me.ButOK.Name = "ButOK"
        Me.ButOK.Size = New System.Drawing.Size(75, 23)
        Me.ButOK.TabIndex = 6
        Me.ButOK.Text = "OK"
        Me.ButOK.UseVisualStyleBackColor = True
        '
        'TabSiteLinks
        '
        Me.TabSiteLinks.Controls.Add(Me.LvSitesInLink)
        Me.TabSiteLinks.Controls.Add(Me.LvSiteLinks)
        Me.TabSiteLinks.Location = New System.Drawing.Point(4, 22)
        Me.TabSiteLinks.Name = "TabSiteLinks"
        Me.TabSiteLinks.Size = New System.Drawing.Size(402, 482)
        Me.TabSiteLinks.TabIndex = 5
        Me.TabSiteLinks.Text = "Site Links"
        Me.TabSiteLinks.UseVisualStyleBackColor = True
        '
        'TabSubnets
        '
        Me.TabSubnets.Controls.Add(Me.LvSubnets)
        Me.TabSubnets.Location = New System.Drawing.Point(4, 22)
        Me.TabSubnets.Name = "TabSubnets"
        Me.TabSubnets.Size = New System.Drawing.Size(402, 482)
        Me.TabSubnets.TabIndex = 6
        Me.TabSubnets.Text = "Subnets"
        Me.TabSubnets.UseVisualStyleBackColor = True
        '
        'LvSiteLinks
        '
        Me.LvSiteLinks.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader7, Me.ColumnHeader8, Me.ColumnHeader11})
        Me.LvSiteLinks.HideSelection = False
        Me.LvSiteLinks.Location = New System.Drawing.Point(3, 3)
        Me.LvSiteLinks.Name = "LvSiteLinks"
        Me.LvSiteLinks.Size = New System.Drawing.Size(396, 223)
        Me.LvSiteLinks.TabIndex = 2
        Me.LvSiteLinks.UseCompatibleStateImageBehavior = False
        Me.LvSiteLinks.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = "Site Link"
        Me.ColumnHeader7.Width = 180
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.Text = "Replication Interval"
        Me.ColumnHeader8.Width = 120
        '
        'LvSubnets
        '
        Me.LvSubnets.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader9, Me.ColumnHeader10, Me.ColumnHeader12})
        Me.LvSubnets.HideSelection = False
        Me.LvSubnets.Location = New System.Drawing.Point(3, 3)
        Me.LvSubnets.Name = "LvSubnets"
        Me.LvSubnets.Size = New System.Drawing.Size(396, 430)
        Me.LvSubnets.TabIndex = 2
        Me.LvSubnets.UseCompatibleStateImageBehavior = False
        Me.LvSubnets.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader9
        '
        Me.ColumnHeader9.Text = "Subnet"
        Me.ColumnHeader9.Width = 120
        '
        'ColumnHeader10
        '
        Me.ColumnHeader10.Text = "Site"
        Me.ColumnHeader10.Width = 120
        '
        'ColumnHeader11
        '
        Me.ColumnHeader11.Text = "Transport"
        '
        'ColumnHeader12
        '
        Me.ColumnHeader12.Text = "Location"
        Me.ColumnHeader12.Width = 120
        '
        'LvSitesInLink
        '
        Me.LvSitesInLink.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader13, Me.ColumnHeader14})
        Me.LvSitesInLink.HideSelection = False
        Me.LvSitesInLink.Location = New System.Drawing.Point(3, 232)
        Me.LvSitesInLink.Name = "LvSitesInLink"
        Me.LvSitesInLink.Size = New System.Drawing.Size(396, 247)
        Me.LvSitesInLink.TabIndex = 3
        Me.LvSitesInLink.UseCompatibleStateImageBehavior = False
        Me.LvSitesInLink.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader13
        '
        Me.ColumnHeader13.Text = "Site"
        Me.ColumnHeader13.Width = 180
        '
        'ColumnHeader14
        '
        Me.ColumnHeader14.Text = "Location"
        Me.ColumnHeader14.Width = 180
        '
        'EasyADSiteProperties
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(434, 561)
        Me.Controls.Add(Me.TabProperties)
        Me.Controls.Add(Me.ButOK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "EasyADSiteProperties"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Site Properties"
        Me.TabBridgeheadServers.ResumeLayout(False)
        Me.TabSite.ResumeLayout(False)
        Me.TabSite.PerformLayout()
        Me.TabProperties.ResumeLayout(False)
        Me.TabGeneral.ResumeLayout(False)
        Me.TabGeneral.PerformLayout()
        Me.TabAttributes.ResumeLayout(False)
        Me.TabSiteLinks.ResumeLayout(False)
        Me.TabSubnets.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents LvDomains As System.Windows.Forms.ListView
    Friend WithEvents ColDomains As System.Windows.Forms.ColumnHeader
    Friend WithEvents TxtIntersiteTopologyGenerator As System.Windows.Forms.TextBox
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents TxtLDAPName As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TxtSchema As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TxtPath As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TxtGUID As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TxtLocation As System.Windows.Forms.TextBox
    Friend WithEvents TxtSite As System.Windows.Forms.TextBox
    Friend WithEvents TxtObjectName As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TxtSiteName As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TabBridgeheadServers As System.Windows.Forms.TabPage
    Friend WithEvents LvBHServers As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents TabSite As System.Windows.Forms.TabPage
    Friend WithEvents LvAdjacentSites As System.Windows.Forms.ListView
    Friend WithEvents TabProperties As System.Windows.Forms.TabControl
    Friend WithEvents TabGeneral As System.Windows.Forms.TabPage
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TabAttributes As System.Windows.Forms.TabPage
    Friend WithEvents LvAttributes As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ButOK As System.Windows.Forms.Button
    Friend WithEvents TabSiteLinks As System.Windows.Forms.TabPage
    Friend WithEvents LvSiteLinks As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader7 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader8 As System.Windows.Forms.ColumnHeader
    Friend WithEvents TabSubnets As System.Windows.Forms.TabPage
    Friend WithEvents LvSubnets As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader9 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader10 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader11 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader12 As System.Windows.Forms.ColumnHeader
    Friend WithEvents LvSitesInLink As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader13 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader14 As System.Windows.Forms.ColumnHeader
End Class
