' Stand-in for System.DirectoryServices.ActiveDirectory, built into EasyAD off Windows only (see
' src/EasyAD.vbproj): Mono's throws NotImplementedException from every member. It declares only
' what EasyAD calls and reads every answer from the directory stand-in through StubLdap
' (DirectoryServices.vb): the root DSE names the forest root and the configuration, crossRefs
' under CN=Partitions the domains, CN=Sites the sites, subnets, servers, connections and
' replication state, fSMORoleOwner values the roles, trustedDomain objects the trusts.
Imports System.DirectoryServices
Imports System.Xml.Linq

Namespace Global.System.DirectoryServices.ActiveDirectory

    ''' <summary>
    ''' Every public type here is built over StubDirectory, which keeps the caller's user name and
    ''' password and passes them to StubLdap on each search or read. No object holds a connection,
    ''' and most properties query the directory again each time they are read. Domains come from
    ''' crossRef entries, and controllers from nTDSDSA objects under the sites container and their
    ''' parent server objects. Collections come back as List(Of T) instead of the typed read-only
    ''' collections of .NET. Unlike their .NET counterparts, Domain, Forest and the site, subnet and
    ''' site link classes do not implement IDisposable, so they cannot sit in a Using block.
    ''' </summary>
    Public Enum DirectoryContextType
        Domain = 0
        Forest = 1
    End Enum

    Public Enum ActiveDirectoryRole
        SchemaRole = 0
        NamingRole = 1
        PdcRole = 2
        RidRole = 3
        InfrastructureRole = 4
    End Enum

    Public Enum ActiveDirectoryTransportType
        Rpc = 0
        Smtp = 1
    End Enum

    Public Enum TrustDirection
        Inbound = 1
        Outbound = 2
        Bidirectional = 3
    End Enum

    Public Enum TrustType
        TreeRoot = 0
        ParentChild = 1
        CrossLink = 2
        External = 3
        Forest = 4
        Kerberos = 5
        Unknown = 6
    End Enum

    ''' <summary>
    ''' This is Friend here, so only code in this assembly can name or catch it by type; in .NET the
    ''' exception is public and has more constructors.
    ''' </summary>
    Friend Class ActiveDirectoryObjectNotFoundException
        Inherits Exception

        Public Sub New(message As String)
            MyBase.New(message)
        End Sub
    End Class

    Public Class DirectoryContext
        Friend ReadOnly Name As String
        Friend ReadOnly UserName As String
        Friend ReadOnly Password As String

        Public Sub New(contextType As DirectoryContextType, name As String)
            Me.New(contextType, name, Nothing, Nothing)
        End Sub

        ''' <summary>
        ''' contextType is dropped, so Domain.GetDomain and Forest.GetForest take a context of
        ''' either kind. The .NET class keeps it as ContextType, and its enum has more members than
        ''' the two declared above.
        ''' </summary>
        Public Sub New(contextType As DirectoryContextType, name As String, username As String, password As String)
            Me.Name = name
            Me.UserName = username
            Me.Password = password
        End Sub
    End Class

    ' The directory as one user sees it, and the places in it that the classes below share.
    Friend NotInheritable Class StubDirectory
        Public ReadOnly User As String
        Public ReadOnly Password As String

        Public Sub New(user As String, password As String)
            Me.User = user
            Me.Password = password
        End Sub

        Public Function Search(baseDn As String, scope As Integer, filter As String) As List(Of StubEntry)
            Return StubLdap.Search(User, Password, baseDn, scope, filter)
        End Function

        Public Function Read(dn As String) As StubEntry
            Return StubLdap.Read(User, Password, dn)
        End Function

        Public Function RootDse(name As String) As String
            Return StubLdap.AdDn(Read("").Value(name))
        End Function

        Public ReadOnly Property ConfigurationDn As String
            Get
                Return RootDse("configurationNamingContext")
            End Get
        End Property

        Public ReadOnly Property SitesDn As String
            Get
                Return "CN=Sites," & ConfigurationDn
            End Get
        End Property

        Public Function Domains(Optional filter As String = "") As List(Of Domain)
            Dim Found As New List(Of Domain)
            For Each CrossRef As StubEntry In Search("CN=Partitions," & ConfigurationDn, StubLdap.OneLevel, "(&(objectClass=crossRef)(systemFlags=3)" & filter & ")")
                Found.Add(New Domain(Me, CrossRef))
            Next
            Return Found
        End Function

        Public Function DomainNamed(name As String) As Domain
            Return Domains("(dnsRoot=" & StubLdap.FilterValue(name) & ")").FirstOrDefault()
        End Function

        Public Function DomainAt(dn As String) As Domain
            Return Domains("(nCName=" & StubLdap.FilterValue(dn) & ")").FirstOrDefault()
        End Function

        Public Function ForestRoot() As Domain
            Return DomainAt(RootDse("rootDomainNamingContext"))
        End Function

        ' A DirectoryEntry for entry, bound as this user, its path under host.
        Public Function Entry(host As String, found As StubEntry) As DirectoryEntry
            Return New DirectoryEntry(host, found, User, Password)
        End Function

        ' The domain controller whose server object is at serverDn; a global catalog when its
        ' NTDS Settings have options bit 1.
        Public Function ServerAt(serverDn As String) As DomainController
            Dim Ntds As StubEntry = Read("CN=NTDS Settings," & serverDn)
            If (CInt("0" & Ntds.Value("options")) And 1) = 1 Then Return New GlobalCatalog(Me, Read(serverDn), Ntds)
            Return New DomainController(Me, Read(serverDn), Ntds)
        End Function

        Public Function ServersWhere(filter As String) As List(Of DomainController)
            Dim Found As New List(Of DomainController)
            For Each Ntds As StubEntry In Search(SitesDn, StubLdap.Subtree, "(&(objectClass=nTDSDSA)" & filter & ")")
                Found.Add(ServerAt(StubLdap.ParentDn(Ntds.Dn)))
            Next
            Return Found
        End Function

        Public Function ServerName(serverDn As String) As String
            Return Read(serverDn).Value("dNSHostName")
        End Function

        ' The forest's sites, or the one at siteDn.
        Public Function Sites(Optional siteDn As String = Nothing) As List(Of ActiveDirectorySite)
            Dim Found As New List(Of ActiveDirectorySite)
            For Each Site As StubEntry In Search(If(siteDn, SitesDn), If(siteDn Is Nothing, StubLdap.OneLevel, StubLdap.Base), "(objectClass=site)")
                Found.Add(New ActiveDirectorySite(Me, Site))
            Next
            Return Found
        End Function
    End Class

    Public Class Domain
        Friend ReadOnly Directory As StubDirectory
        Friend ReadOnly Dn As String

        Friend Sub New(directory As StubDirectory, crossRef As StubEntry)
            Me.Directory = directory
            Dn = StubLdap.AdDn(crossRef.Value("nCName"))
            Name = crossRef.Value("dnsRoot")
        End Sub

        Public ReadOnly Property Name As String

        Public Shared Function GetDomain(context As DirectoryContext) As Domain
            Dim Found As Domain = New StubDirectory(context.UserName, context.Password).DomainNamed(context.Name)
            If Found Is Nothing Then Throw New ActiveDirectoryObjectNotFoundException("The specified domain does not exist or cannot be contacted.")
            Return Found
        End Function

        ' This computer is joined to no domain.
        Public Shared Function GetComputerDomain() As Domain
            ' The .NET method returns the computer's domain when the machine is joined to one;
            ' this one throws every time, whatever the machine is joined to.
            Throw New ActiveDirectoryObjectNotFoundException("The local computer is not joined to a domain or the domain cannot be contacted.")
        End Function

        Public ReadOnly Property Forest As Forest
            Get
                Return New Forest(Directory.ForestRoot())
            End Get
        End Property

        Public Function GetDirectoryEntry() As DirectoryEntry
            Return Directory.Entry(Name, Directory.Read(Dn))
        End Function

        Public ReadOnly Property DomainControllers As List(Of DomainController)
            Get
                Return Directory.ServersWhere("(hasMasterNCs=" & StubLdap.FilterValue(Dn) & ")")
            End Get
        End Property

        ' "child.easyad.test" gives "easyad.test": the name one label above.
        Private Shared Function ParentName(name As String) As String
            Return name.Substring(name.IndexOf("."c) + 1)
        End Function

        ' The domain one label above this one; Nothing for the root of a domain tree.
        Public ReadOnly Property Parent As Domain
            Get
                Return Directory.DomainNamed(ParentName(Name))
            End Get
        End Property

        ' The domains one label below this one.
        Public ReadOnly Property Children As List(Of Domain)
            Get
                Return Directory.Domains().Where(Function(d) ParentName(d.Name) = Name).ToList()
            End Get
        End Property

        Public Function GetAllTrustRelationships() As List(Of TrustRelationshipInformation)
            Dim Found As New List(Of TrustRelationshipInformation)
            For Each Trust As StubEntry In Directory.Search("CN=System," & Dn, StubLdap.OneLevel, "(objectClass=trustedDomain)")
                Found.Add(New TrustRelationshipInformation(Name, Trust.Value("trustPartner"), CType(CInt(Trust.Value("trustDirection")), TrustDirection), TrustTypeOf(Trust)))
            Next
            Return Found
        End Function

        ' From trustAttributes (8: forest, 32: within the forest), trustType (3: Kerberos realm) and
        ' the places of the two domains in the forest.
        Private Function TrustTypeOf(trust As StubEntry) As TrustType
            Dim Attributes As Integer = CInt("0" & trust.Value("trustAttributes"))
            Dim Partner As String = trust.Value("trustPartner")
            If (Attributes And 8) <> 0 Then Return TrustType.Forest
            If trust.Value("trustType") = "3" Then Return TrustType.Kerberos
            If (Attributes And 32) = 0 Then Return TrustType.External
            If ParentName(Partner) = Name OrElse ParentName(Name) = Partner Then Return TrustType.ParentChild
            Dim Root As String = Directory.ForestRoot().Name
            If Partner = Root OrElse Name = Root Then Return TrustType.TreeRoot
            Return TrustType.CrossLink
        End Function

        Public Overrides Function ToString() As String
            Return Name
        End Function
    End Class

    Public Class Forest
        Friend Sub New(root As Domain)
            RootDomain = root
        End Sub

        ' name must be the forest root domain's.
        Public Shared Function GetForest(context As DirectoryContext) As Forest
            Dim Directory As New StubDirectory(context.UserName, context.Password)
            Dim Root As Domain = Directory.ForestRoot()
            If Root.Name <> context.Name Then Throw New ActiveDirectoryObjectNotFoundException("The specified forest does not exist or cannot be contacted.")
            Return New Forest(Root)
        End Function

        Public ReadOnly Property RootDomain As Domain

        Public ReadOnly Property Name As String
            Get
                Return RootDomain.Name
            End Get
        End Property

        Private ReadOnly Property Directory As StubDirectory
            Get
                Return RootDomain.Directory
            End Get
        End Property

        Public ReadOnly Property Domains As List(Of Domain)
            Get
                Return Directory.Domains()
            End Get
        End Property

        Public ReadOnly Property Sites As List(Of ActiveDirectorySite)
            Get
                Return Directory.Sites()
            End Get
        End Property

        Public ReadOnly Property GlobalCatalogs As List(Of GlobalCatalog)
            Get
                Return FindAllGlobalCatalogs()
            End Get
        End Property

        Public Function FindAllGlobalCatalogs() As List(Of GlobalCatalog)
            Return Directory.ServersWhere("(options:1.2.840.113556.1.4.803:=1)").Cast(Of GlobalCatalog).ToList()
        End Function

        ' Every global catalog of this directory is registered for discovery.
        Public Function FindAllDiscoverableGlobalCatalogs() As List(Of GlobalCatalog)
            Return FindAllGlobalCatalogs()
        End Function

        ' The forest trusts of the root domain.
        Public Function GetAllTrustRelationships() As List(Of TrustRelationshipInformation)
            Return RootDomain.GetAllTrustRelationships().Where(Function(t) t.TrustType = TrustType.Forest).ToList()
        End Function

        Public Overrides Function ToString() As String
            Return Name
        End Function
    End Class

    Public MustInherit Class DirectoryServer
        Implements IDisposable

        Friend ReadOnly Directory As StubDirectory
        Friend ReadOnly Server As StubEntry

        Friend Sub New(directory As StubDirectory, server As StubEntry)
            Me.Directory = directory
            Me.Server = server
        End Sub

        Public ReadOnly Property Name As String
            Get
                Return Server.Value("dNSHostName")
            End Get
        End Property

        ' The site of CN=server,CN=Servers,CN=site,CN=Sites,...
        Public ReadOnly Property SiteName As String
            Get
                Return StubLdap.RdnValue(StubLdap.ParentDn(StubLdap.ParentDn(Server.Dn)))
            End Get
        End Property

        ' Each search holds its connection only while it runs; nothing is left to release.
        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

    Public Class DomainController
        Inherits DirectoryServer

        Private ReadOnly Ntds As StubEntry

        Friend Sub New(directory As StubDirectory, server As StubEntry, ntds As StubEntry)
            MyBase.New(directory, server)
            Me.Ntds = ntds
        End Sub

        Private ReadOnly Property Computer As StubEntry
            Get
                Return Directory.Read(Server.Value("serverReference"))
            End Get
        End Property

        ''' <summary>
        ''' This is read from the computer object's networkAddress attribute and is empty when that
        ''' attribute is missing. The .NET property instead resolves the controller's DNS name.
        ''' </summary>
        Public ReadOnly Property IPAddress As String
            Get
                Return Computer.Value("networkAddress")
            End Get
        End Property

        Public ReadOnly Property OSVersion As String
            Get
                Return Computer.Value("operatingSystem")
            End Get
        End Property

        ' The domain whose naming context this controller masters.
        Public ReadOnly Property Domain As Domain
            Get
                Return Directory.Domains().First(Function(d) Ntds.Values("hasMasterNCs").Any(Function(nc) StubLdap.SameDn(nc, d.Dn)))
            End Get
        End Property

        Public ReadOnly Property Forest As Forest
            Get
                Return Domain.Forest
            End Get
        End Property

        Public Function IsGlobalCatalog() As Boolean
            Return TypeOf Me Is GlobalCatalog
        End Function

        ' The roles whose fSMORoleOwner names this controller's NTDS Settings.
        Public ReadOnly Property Roles As List(Of ActiveDirectoryRole)
            Get
                Dim Configuration As String = Directory.ConfigurationDn
                Dim DomainDn As String = Domain.Dn
                Dim Holders As New Dictionary(Of ActiveDirectoryRole, String) From {
                    {ActiveDirectoryRole.SchemaRole, "CN=Schema," & Configuration},
                    {ActiveDirectoryRole.NamingRole, "CN=Partitions," & Configuration},
                    {ActiveDirectoryRole.PdcRole, DomainDn},
                    {ActiveDirectoryRole.RidRole, "CN=RID Manager$,CN=System," & DomainDn},
                    {ActiveDirectoryRole.InfrastructureRole, "CN=Infrastructure," & DomainDn}}
                Return Holders.Keys.Where(Function(r) StubLdap.SameDn(Directory.Read(Holders(r)).Value("fSMORoleOwner"), Ntds.Dn)).ToList()
            End Get
        End Property

        ' The server object in the configuration.
        Public Function GetDirectoryEntry() As DirectoryEntry
            Return Directory.Entry(Forest.Name, Server)
        End Function

        Public ReadOnly Property InboundConnections As List(Of ReplicationConnection)
            Get
                Dim Found As New List(Of ReplicationConnection)
                For Each Connection As StubEntry In Directory.Search(Ntds.Dn, StubLdap.OneLevel, "(objectClass=nTDSConnection)")
                    Found.Add(New ReplicationConnection(Directory.ServerName(StubLdap.ParentDn(Connection.Value("fromServer"))), Name, Connection))
                Next
                Return Found
            End Get
        End Property

        Public ReadOnly Property OutboundConnections As List(Of ReplicationConnection)
            Get
                Dim Found As New List(Of ReplicationConnection)
                For Each Connection As StubEntry In Directory.Search(Directory.SitesDn, StubLdap.Subtree, "(&(objectClass=nTDSConnection)(fromServer=" & StubLdap.FilterValue(Ntds.Dn) & "))")
                    Found.Add(New ReplicationConnection(Name, Directory.ServerName(StubLdap.ParentDn(StubLdap.ParentDn(Connection.Dn))), Connection))
                Next
                Return Found
            End Get
        End Property

        ' One neighbour for each msDS-NCReplInboundNeighbors value of the NTDS Settings.
        Public Function GetAllReplicationNeighbors() As List(Of ReplicationNeighbor)
            Dim Found As New List(Of ReplicationNeighbor)
            For Each Value As String In Ntds.Values("msDS-NCReplInboundNeighbors")
                Dim Neighbor As XElement = XElement.Parse(Value)
                Found.Add(New ReplicationNeighbor(Neighbor, Directory.ServerName(StubLdap.ParentDn(Neighbor.Element("pszSourceDsaDN").Value))))
            Next
            Return Found
        End Function
    End Class

    Public Class GlobalCatalog
        Inherits DomainController

        Friend Sub New(directory As StubDirectory, server As StubEntry, ntds As StubEntry)
            MyBase.New(directory, server, ntds)
        End Sub
    End Class

    Public Class ReplicationConnection
        Friend Sub New(source As String, destination As String, connection As StubEntry)
            SourceServer = source
            DestinationServer = destination
            Enabled = connection.Value("enabledConnection").ToUpperInvariant = "TRUE"
        End Sub

        Public ReadOnly Property SourceServer As String
        Public ReadOnly Property DestinationServer As String
        Public ReadOnly Property Enabled As Boolean
    End Class

    Public Class ReplicationNeighbor
        Friend Sub New(neighbor As XElement, source As String)
            SourceServer = source
            PartitionName = neighbor.Element("pszNamingContext").Value
            LastSuccessfulSync = Date.Parse(neighbor.Element("ftimeLastSyncSuccess").Value, Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.AdjustToUniversal)
            ConsecutiveFailureCount = CInt(neighbor.Element("cNumConsecutiveSyncFailures").Value)
            LastSyncMessage = New ComponentModel.Win32Exception(CInt(neighbor.Element("dwLastSyncResult").Value)).Message
            TransportType = If(neighbor.Element("pszAsyncIntersiteTransportDN").Value.StartsWith("CN=SMTP,", StringComparison.OrdinalIgnoreCase), ActiveDirectoryTransportType.Smtp, ActiveDirectoryTransportType.Rpc)
        End Sub

        Public ReadOnly Property SourceServer As String
        Public ReadOnly Property PartitionName As String
        Public ReadOnly Property LastSuccessfulSync As Date
        Public ReadOnly Property ConsecutiveFailureCount As Integer
        Public ReadOnly Property LastSyncMessage As String
        Public ReadOnly Property TransportType As ActiveDirectoryTransportType
    End Class

    Public Class ActiveDirectorySite
        Private ReadOnly Directory As StubDirectory
        Private ReadOnly Site As StubEntry

        Friend Sub New(directory As StubDirectory, site As StubEntry)
            Me.Directory = directory
            Me.Site = site
        End Sub

        Public ReadOnly Property Name As String
            Get
                Return StubLdap.RdnValue(Site.Dn)
            End Get
        End Property

        Public ReadOnly Property Location As String
            Get
                Return Site.Value("location")
            End Get
        End Property

        Public ReadOnly Property Subnets As List(Of ActiveDirectorySubnet)
            Get
                Dim Found As New List(Of ActiveDirectorySubnet)
                For Each Subnet As StubEntry In Directory.Search("CN=Subnets," & Directory.SitesDn, StubLdap.OneLevel, "(&(objectClass=subnet)(siteObject=" & StubLdap.FilterValue(Site.Dn) & "))")
                    Found.Add(New ActiveDirectorySubnet(Directory, Subnet))
                Next
                Return Found
            End Get
        End Property

        Public ReadOnly Property Servers As List(Of DirectoryServer)
            Get
                Dim Found As New List(Of DirectoryServer)
                For Each Server As StubEntry In Directory.Search("CN=Servers," & Site.Dn, StubLdap.OneLevel, "(objectClass=server)")
                    Found.Add(Directory.ServerAt(Server.Dn))
                Next
                Return Found
            End Get
        End Property

        ' Named by the site's NTDS Site Settings.
        Public ReadOnly Property InterSiteTopologyGenerator As DirectoryServer
            Get
                Return Directory.ServerAt(StubLdap.ParentDn(Directory.Read("CN=NTDS Site Settings," & Site.Dn).Value("interSiteTopologyGenerator")))
            End Get
        End Property

        ' The domains that have a controller in this site.
        Public ReadOnly Property Domains As List(Of Domain)
            Get
                Return Servers.Cast(Of DomainController).Select(Function(dc) dc.Domain).GroupBy(Function(d) d.Dn).Select(Function(g) g.First()).ToList()
            End Get
        End Property

        ' The other sites of this site's links.
        Public ReadOnly Property AdjacentSites As List(Of ActiveDirectorySite)
            Get
                Return SiteLinks.SelectMany(Function(l) l.Sites).Where(Function(s) s.Name <> Name).GroupBy(Function(s) s.Name).Select(Function(g) g.First()).ToList()
            End Get
        End Property

        ' The servers of this site that have a bridgeheadTransportList.
        Public ReadOnly Property BridgeheadServers As List(Of DirectoryServer)
            Get
                Return Servers.Where(Function(s) s.Server.Values("bridgeheadTransportList").Count > 0).ToList()
            End Get
        End Property

        Public ReadOnly Property SiteLinks As List(Of ActiveDirectorySiteLink)
            Get
                Dim Found As New List(Of ActiveDirectorySiteLink)
                For Each Link As StubEntry In Directory.Search("CN=Inter-Site Transports," & Directory.SitesDn, StubLdap.Subtree, "(&(objectClass=siteLink)(siteList=" & StubLdap.FilterValue(Site.Dn) & "))")
                    Found.Add(New ActiveDirectorySiteLink(Directory, Link))
                Next
                Return Found
            End Get
        End Property

        Public Function GetDirectoryEntry() As DirectoryEntry
            Return Directory.Entry(Directory.ForestRoot().Name, Site)
        End Function
    End Class

    Public Class ActiveDirectorySubnet
        Private ReadOnly Directory As StubDirectory
        Private ReadOnly Subnet As StubEntry

        Friend Sub New(directory As StubDirectory, subnet As StubEntry)
            Me.Directory = directory
            Me.Subnet = subnet
        End Sub

        Public ReadOnly Property Name As String
            Get
                Return Subnet.Value("cn")
            End Get
        End Property

        Public ReadOnly Property Location As String
            Get
                Return Subnet.Value("location")
            End Get
        End Property

        Public ReadOnly Property Site As ActiveDirectorySite
            Get
                Return Directory.Sites(Subnet.Value("siteObject")).First()
            End Get
        End Property

        Public Function GetDirectoryEntry() As DirectoryEntry
            Return Directory.Entry(Directory.ForestRoot().Name, Subnet)
        End Function
    End Class

    Public Class ActiveDirectorySiteLink
        Private ReadOnly Directory As StubDirectory
        Private ReadOnly Link As StubEntry

        Friend Sub New(directory As StubDirectory, link As StubEntry)
            Me.Directory = directory
            Me.Link = link
        End Sub

        Public ReadOnly Property Name As String
            Get
                Return StubLdap.RdnValue(Link.Dn)
            End Get
        End Property

        Public ReadOnly Property ReplicationInterval As TimeSpan
            Get
                Return TimeSpan.FromMinutes(CInt("0" & Link.Value("replInterval")))
            End Get
        End Property

        ' The link's transport is the container it is in: CN=IP or CN=SMTP.
        Public ReadOnly Property TransportType As ActiveDirectoryTransportType
            Get
                Return If(StubLdap.RdnValue(StubLdap.ParentDn(Link.Dn)).ToUpperInvariant = "SMTP", ActiveDirectoryTransportType.Smtp, ActiveDirectoryTransportType.Rpc)
            End Get
        End Property

        Public ReadOnly Property Sites As List(Of ActiveDirectorySite)
            Get
                Return Link.Values("siteList").SelectMany(Function(dn) Directory.Sites(dn)).ToList()
            End Get
        End Property
    End Class

    Public Class TrustRelationshipInformation
        Friend Sub New(source As String, target As String, direction As TrustDirection, type As TrustType)
            SourceName = source
            TargetName = target
            TrustDirection = direction
            TrustType = type
        End Sub

        Public ReadOnly Property SourceName As String
        Public ReadOnly Property TargetName As String
        Public ReadOnly Property TrustDirection As TrustDirection
        Public ReadOnly Property TrustType As TrustType
    End Class
End Namespace
