' Stand-in for System.DirectoryServices, built into EasyAD off Windows only (see src/EasyAD.vbproj):
' Mono's own cannot bind to Active Directory. It declares only what EasyAD calls, and speaks LDAP
' through Novell.Directory.Ldap to the directory stand-in (directory.sh) named by the setting
' EASYAD_LDAP_SERVER=host:port, binding anonymously or with the user name (a DN) and password given.
' Paths are LDAP://host/DN; the host part names the domain and is not dialled.
Imports Novell.Directory.Ldap

Namespace Global.System.DirectoryServices

    ' One entry as the stand-in server returned it, its DN written as Active Directory writes it.
    Friend NotInheritable Class StubEntry
        Public ReadOnly Dn As String
        Public ReadOnly Attributes As New Dictionary(Of String, List(Of String))(StringComparer.OrdinalIgnoreCase)

        Public Sub New(entry As LdapEntry)
            Dn = StubLdap.AdDn(entry.DN)
            For Each Attribute As LdapAttribute In entry.getAttributeSet()
                Attributes(Attribute.Name) = New List(Of String)(Attribute.StringValueArray)
            Next
        End Sub

        Public Function Values(name As String) As List(Of String)
            If Attributes.ContainsKey(name) Then Return Attributes(name)
            Return New List(Of String)
        End Function

        Public Function Value(name As String) As String
            Dim All As List(Of String) = Values(name)
            Return If(All.Count = 0, "", All(0))
        End Function
    End Class

    Friend NotInheritable Class StubLdap
        Public Const Base As Integer = LdapConnection.SCOPE_BASE
        Public Const OneLevel As Integer = LdapConnection.SCOPE_ONE
        Public Const Subtree As Integer = LdapConnection.SCOPE_SUB
        Private Shared ReadOnly EntryAttributes As String() = {"*", "structuralObjectClass", "entryUUID"}

        ' Runs one search on a connection of its own, so callers on any thread may use it.
        Public Shared Function Search(user As String, password As String, baseDn As String, scope As Integer, filter As String) As List(Of StubEntry)
            Dim Found As New List(Of StubEntry)
            Dim Connection As New LdapConnection
            Try
                Dim Setting As String = Environment.GetEnvironmentVariable("EASYAD_LDAP_SERVER")
                If String.IsNullOrEmpty(Setting) Then Throw New Runtime.InteropServices.COMException("The server is not operational: EASYAD_LDAP_SERVER names no directory server.")
                Dim Parts As String() = Setting.Split(":"c)
                Connection.Connect(Parts(0), If(Parts.Length > 1, CInt(Parts(1)), 389))
                If Not String.IsNullOrEmpty(user) Then Connection.Bind(LdapConnection.Ldap_V3, user, password)
                Dim Results As LdapSearchResults = Connection.Search(baseDn, scope, filter, EntryAttributes, False)
                While Results.hasMore()
                    Found.Add(New StubEntry(Results.next()))
                End While
            Catch ex As LdapException
                Throw New Runtime.InteropServices.COMException(MessageOf(ex), ex.ResultCode)
            Finally
                ' Now and then Novell.Directory.Ldap fails inside its own disconnect; the results are read by then.
                Try
                    If Connection.Connected Then Connection.Disconnect()
                Catch
                End Try
            End Try
            Return Found
        End Function

        Public Shared Function Read(user As String, password As String, dn As String) As StubEntry
            Return Search(user, password, dn, Base, "(objectClass=*)")(0)
        End Function

        Private Shared Function MessageOf(ex As LdapException) As String
            Select Case ex.ResultCode
                Case LdapException.INVALID_CREDENTIALS
                    Return "The user name or password is incorrect."
                Case LdapException.NO_SUCH_OBJECT
                    Return "There is no such object on the server."
                Case LdapException.CONNECT_ERROR, LdapException.SERVER_DOWN
                    Return "The server is not operational."
                Case LdapException.FILTER_ERROR
                    Return "The search filter is invalid."
            End Select
            Return ex.Message
        End Function

        ' "cn=Users,dc=easyad,dc=test" becomes "CN=Users,DC=easyad,DC=test".
        Public Shared Function AdDn(dn As String) As String
            Dim Rdns As New List(Of String)
            For Each Rdn As String In SplitDn(dn)
                Dim Equal As Integer = Rdn.IndexOf("="c)
                Rdns.Add(Rdn.Substring(0, Equal).ToUpperInvariant & Rdn.Substring(Equal))
            Next
            Return String.Join(",", Rdns)
        End Function

        ' Splits a DN at the commas that are not escaped.
        Public Shared Function SplitDn(dn As String) As List(Of String)
            Dim Rdns As New List(Of String)
            Dim Start As Integer = 0
            For i As Integer = 0 To dn.Length - 1
                If dn(i) = "\"c Then
                    i += 1
                ElseIf dn(i) = ","c Then
                    Rdns.Add(dn.Substring(Start, i - Start).Trim)
                    Start = i + 1
                End If
            Next
            If dn.Length > 0 Then Rdns.Add(dn.Substring(Start).Trim)
            Return Rdns
        End Function

        Public Shared Function ParentDn(dn As String) As String
            Dim Rdns As List(Of String) = SplitDn(dn)
            Rdns.RemoveAt(0)
            Return String.Join(",", Rdns)
        End Function

        ' The value of a DN's first RDN: "CN=DC01,CN=Servers,..." gives "DC01".
        Public Shared Function RdnValue(dn As String) As String
            Dim Rdn As String = SplitDn(dn)(0)
            Return Rdn.Substring(Rdn.IndexOf("="c) + 1)
        End Function

        Public Shared Function SameDn(a As String, b As String) As Boolean
            Return String.Equals(AdDn(a), AdDn(b), StringComparison.OrdinalIgnoreCase)
        End Function

        ' A value put into a filter, with the characters that would change the filter escaped.
        Public Shared Function FilterValue(value As String) As String
            Return value.Replace("\", "\5c").Replace("*", "\2a").Replace("(", "\28").Replace(")", "\29")
        End Function
    End Class

    ' Components, as the real ones are; each search holds its connection only while it runs, so
    ' disposing has nothing more to release.
    Public Class DirectoryEntry
        Inherits ComponentModel.Component

        Friend ReadOnly Host As String
        Friend ReadOnly Dn As String
        Friend ReadOnly User As String
        Friend ReadOnly Password As String
        Private Entry As StubEntry

        Public Sub New(path As String)
            Me.New(path, Nothing, Nothing)
        End Sub

        ' path is LDAP://host/DN, as Path gives it; "\/" in it stands for "/" in the DN.
        Public Sub New(path As String, username As String, password As String)
            Dim Rest As String = path.Substring(path.IndexOf("//", StringComparison.Ordinal) + 2)
            Dim Slash As Integer = Rest.IndexOf("/"c)
            Host = Rest.Substring(0, Slash)
            Dn = Rest.Substring(Slash + 1).Replace("\/", "/")
            User = username
            Me.Password = password
        End Sub

        Friend Sub New(host As String, entry As StubEntry, username As String, password As String)
            Me.Host = host
            Dn = entry.Dn
            Me.Entry = entry
            User = username
            Me.Password = password
        End Sub

        Private ReadOnly Property Loaded As StubEntry
            Get
                If Entry Is Nothing Then Entry = StubLdap.Read(User, Password, Dn)
                Return Entry
            End Get
        End Property

        Public ReadOnly Property Path As String
            Get
                Return "LDAP://" & Host & "/" & StubLdap.AdDn(Dn).Replace("/", "\/")
            End Get
        End Property

        ' The first RDN, as "CN=Users".
        Public ReadOnly Property Name As String
            Get
                Return StubLdap.SplitDn(Loaded.Dn)(0).Replace("/", "\/")
            End Get
        End Property

        Public ReadOnly Property SchemaClassName As String
            Get
                Return Loaded.Value("structuralObjectClass")
            End Get
        End Property

        Public ReadOnly Property Guid As Guid
            Get
                Return New Guid(Loaded.Value("entryUUID"))
            End Get
        End Property

        Public ReadOnly Property Properties As PropertyCollection
            Get
                Return New PropertyCollection(Loaded)
            End Get
        End Property

        Public ReadOnly Property Children As IEnumerable(Of DirectoryEntry)
            Get
                Dim Found As New List(Of DirectoryEntry)
                For Each Child As StubEntry In StubLdap.Search(User, Password, Dn, StubLdap.OneLevel, "(objectClass=*)")
                    Found.Add(New DirectoryEntry(Host, Child, User, Password))
                Next
                Return Found
            End Get
        End Property
    End Class

    ' The entry's attributes, distinguishedName among them as Active Directory has it.
    Public Class PropertyCollection
        Implements IEnumerable

        Private ReadOnly Items As New List(Of PropertyValueCollection)

        Friend Sub New(entry As StubEntry)
            Items.Add(New PropertyValueCollection("distinguishedName", {entry.Dn}))
            For Each Attribute As KeyValuePair(Of String, List(Of String)) In entry.Attributes
                If Attribute.Key <> "structuralObjectClass" AndAlso Attribute.Key <> "entryUUID" Then
                    Items.Add(New PropertyValueCollection(Attribute.Key, Attribute.Value))
                End If
            Next
        End Sub

        Default Public ReadOnly Property Item(propertyName As String) As PropertyValueCollection
            Get
                For Each Values As PropertyValueCollection In Items
                    If String.Equals(Values.PropertyName, propertyName, StringComparison.OrdinalIgnoreCase) Then Return Values
                Next
                Return New PropertyValueCollection(propertyName, New String() {})
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return Items.GetEnumerator()
        End Function
    End Class

    Public Class PropertyValueCollection
        Private ReadOnly Values As New List(Of Object)

        Friend Sub New(name As String, values As IEnumerable(Of String))
            PropertyName = name
            Me.Values.AddRange(values)
        End Sub

        Public ReadOnly Property PropertyName As String

        ' Nothing, the one value, or an Object() of them all.
        Public ReadOnly Property Value As Object
            Get
                If Values.Count = 0 Then Return Nothing
                If Values.Count = 1 Then Return Values(0)
                Return Values.ToArray()
            End Get
        End Property

        Default Public ReadOnly Property Item(index As Integer) As Object
            Get
                Return Values(index)
            End Get
        End Property
    End Class

    Public Class DirectorySearcher
        Inherits ComponentModel.Component

        Private ReadOnly Root As DirectoryEntry
        Private ReadOnly Filter As String

        Public Sub New(searchRoot As DirectoryEntry, filter As String)
            Root = searchRoot
            Me.Filter = filter
        End Sub

        ' The whole subtree below the root. As against Active Directory, "**" in a value matches
        ' as "*" does.
        Public Function FindAll() As SearchResultCollection
            Dim Results As New SearchResultCollection
            For Each Found As StubEntry In StubLdap.Search(Root.User, Root.Password, Root.Dn, StubLdap.Subtree, Filter.Replace("**", "*"))
                Results.Add(New SearchResult(New DirectoryEntry(Root.Host, Found, Root.User, Root.Password).Path))
            Next
            Return Results
        End Function
    End Class

    Public Class SearchResultCollection
        Inherits List(Of SearchResult)
        Implements IDisposable

        ' The results are read in full by FindAll; nothing is held open.
        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

    Public Class SearchResult
        Friend Sub New(path As String)
            Me.Path = path
        End Sub

        Public ReadOnly Property Path As String
    End Class
End Namespace
