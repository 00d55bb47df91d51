Imports System.DirectoryServices
Imports System.DirectoryServices.ActiveDirectory

''' <summary>
''' Module-level fields hold the shared connection state: StrUsername and StrPassword decide whether
''' ConnectToDirectory and GetDirectoryEntry bind with the current process credentials or explicit
''' ones, and ADDomain and ADForest are set only after ConnectToDirectory succeeds.
''' </summary>
Module EasyADShared
    Public ADForest As Forest
    Public ADDomain As Domain
    Public ADContext As DirectoryContext
    Public ADObject As DirectoryEntry
    Public ADDCObject As DomainController
    Public ADSiteObject As ActiveDirectorySite
    Public ADSNObject As ActiveDirectorySubnet
    Public StrClickedDomain As String = ""
    Public StrDomainName As String = ""
    Public StrUsername As String = ""
    Public StrPassword As String = ""
    Public StrLDAPQuery As String = ""
    ''' <summary>
    ''' Filled by LoadDataObjects with schema class names; each of them has its own case in
    ''' GetImageIndex.
    ''' </summary>
    Public ADDataObjects As New List(Of String)
    Public LvAD As ListViewItem
    Public ADException As Exception
    Public ErrException As Exception
    ''' <summary>
    ''' Default selections for the view modes; each enum starts at 1, so an uninitialised value of 0
    ''' matches no member.
    ''' </summary>
    Public ADView As ADViewMode = ADViewMode.UsersComputers
    Public DCView As ADForestOrDomain = ADForestOrDomain.Domain
    Public GCView As ADGlobalCatalog = ADGlobalCatalog.All
    Public TRView As ADForestOrDomain = ADForestOrDomain.Domain
    Public RHView As ADReplicationScope = ADReplicationScope.Domain

    Public strLicenseURL As String = "https://license.lorveno.example/easyad/"
    Public strRegKey As String = "Software\EasyAD"
    ''' <summary>
    ''' Appended to the input before each of the three MD5 rounds in CalcLicense, so changing it
    ''' changes every computed key.
    ''' </summary>
    Public strSeed As String = "easyad"
    Public strEmail As String = ""
    Public strLicense As String = ""
    Public strEULA As Boolean = False

    Public Enum ADForestOrDomain
        Domain = 1
        Forest = 2
    End Enum

    Public Enum ADGlobalCatalog
        All = 1
        Discoverable = 2
    End Enum

    Public Enum ADReplicationScope
        Domain = 1
        Forest = 2
        GlobalCatalog = 3
    End Enum

    Public Enum ADViewMode
        UsersComputers = 1
        Sites = 2
        Configuration = 3
    End Enum

    ''' <summary>
    ''' Resolves the domain named in StrDomainName, then its forest, using the same credentials for
    ''' both lookups. On failure it clears the context, domain and forest together and leaves the
    ''' exception in ADException, so callers test the return value and then read ADException.
    ''' ADException is cleared first so an error from an earlier call does not linger.
    ''' </summary>
    Public Function ConnectToDirectory() As Boolean
        Try
            ADException = Nothing

            ' An empty user name means bind as the current process user rather than passing blank
            ' credentials.
            If StrUsername = "" Then
                ADContext = New DirectoryContext(DirectoryContextType.Domain, StrDomainName)
                ADDomain = Domain.GetDomain(ADContext)
                ' The forest context uses the forest name reported by the domain, not
                ' StrDomainName, so naming a child domain still yields its whole forest.
                ADContext = New DirectoryContext(DirectoryContextType.Forest, ADDomain.Forest.Name)
                ADForest = Forest.GetForest(ADContext)
            Else
                ADContext = New DirectoryContext(DirectoryContextType.Domain, StrDomainName, StrUsername, StrPassword)
                ADDomain = Domain.GetDomain(ADContext)
                ADContext = New DirectoryContext(DirectoryContextType.Forest, ADDomain.Forest.Name, StrUsername, StrPassword)
                ADForest = Forest.GetForest(ADContext)
            End If
            ' The context is needed only during the two lookups; the resolved Domain and Forest
            ' objects are kept instead.
            ADContext = Nothing
            Return True
        Catch ex As Exception
            ADContext = Nothing
            ADDomain = Nothing
            ADForest = Nothing
            ADException = ex
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Uses the same empty-username rule as ConnectToDirectory, so entries opened for browsing
    ''' match how the connection was made.
    ''' </summary>
    Public Function GetDirectoryEntry(path As String) As DirectoryEntry
        Dim dRet As DirectoryEntry
        If StrUsername = "" Then
            dRet = New DirectoryEntry(path)
        Else
            dRet = New DirectoryEntry(path, StrUsername, StrPassword)
        End If
        Return dRet
    End Function

    Public Function DirectoryEntryToTreeNode(de As DirectoryEntry) As TreeNode
        DirectoryEntryToTreeNode = New TreeNode
        ' Prefixes are removed anywhere in the name, e.g. "OU=Sales" becomes "Sales"; other
        ' prefixes such as "L=" are left in place.
        DirectoryEntryToTreeNode.Text = de.Name.Replace("CN=", "").Replace("OU=", "").Replace("DC=", "")
        DirectoryEntryToTreeNode.Tag = de.Path.ToString
        DirectoryEntryToTreeNode.ImageIndex = GetImageIndex(de.SchemaClassName)
        DirectoryEntryToTreeNode.SelectedImageIndex = GetImageIndex(de.SchemaClassName)
        ' Containers, OUs and any unrecognised class all get index 1, and only those switch to
        ' image 3 while selected.
        If (DirectoryEntryToTreeNode.ImageIndex = 1) Then
            DirectoryEntryToTreeNode.SelectedImageIndex = 3
        End If
        ' A failure while building the tooltip is ignored so the node is still returned.
        Try
            DirectoryEntryToTreeNode.ToolTipText = de.SchemaClassName.ToString() & vbCrLf & DirectoryEntryToTreeNode.Tag
        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' Builds three columns: display name, schema class and description.
    ''' </summary>
    Public Function DirectoryEntryToListViewItem(de As DirectoryEntry) As ListViewItem
        DirectoryEntryToListViewItem = New ListViewItem
        DirectoryEntryToListViewItem.Text = de.Name.Replace("CN=", "").Replace("OU=", "").Replace("DC=", "")
        DirectoryEntryToListViewItem.Tag = de.Path
        DirectoryEntryToListViewItem.SubItems.Add(de.SchemaClassName)
        DirectoryEntryToListViewItem.ImageIndex = GetImageIndex(de.SchemaClassName)
        Try
            ' When the entry has no description, indexing the empty value collection throws, and
            ' the blank placeholder keeps every row at three subitems. ListViewItemComparer relies
            ' on this, since a missing column index would throw while sorting.
            DirectoryEntryToListViewItem.SubItems.Add(de.Properties("description")(0).ToString)
        Catch ex As Exception
            DirectoryEntryToListViewItem.SubItems.Add(" ")
        End Try
    End Function

    Public Sub LoadDataObjects()
        ADDataObjects.Clear()
        ADDataObjects.Add("user")
        ADDataObjects.Add("computer")
        ADDataObjects.Add("group")
        ADDataObjects.Add("contact")
        ADDataObjects.Add("volume")
        ADDataObjects.Add("inetOrgPerson")
        ADDataObjects.Add("printQueue")
        ADDataObjects.Add("subnet")
    End Sub

    ''' <summary>
    ''' Matching is case-sensitive, and any class not listed falls through to 1, the same icon as
    ''' containers.
    ''' </summary>
    Public Function GetImageIndex(StrObjectType As String) As Integer
        Select Case StrObjectType
            Case "container", "organizationalUnit"
                Return 1
            Case "serversContainer"
                Return 9
            Case "nTDSDSA"
                Return 11
            Case "computer"
                Return 4
            Case "user", "inetOrgPerson", "contact"
                Return 5
            Case "group"
                Return 6
            Case "site"
                Return 7
            Case "server"
                Return 8
            Case "volume"
                Return 12
            Case "printQueue"
                Return 13
            Case "nTDSSiteSettings"
                Return 10
            Case "subnet"
                Return 14
        End Select
        Return 1
    End Function

    ''' <summary>
    ''' Writes a header row of tab-separated column titles, then one line per item with every
    ''' subitem trimmed and wrapped in double quotes; each line ends with a trailing tab before the
    ''' line break.
    ''' </summary>
    Public Sub CopyListViewToClipBoard(LvData As ListView)
        Dim StrData As String = ""
        For Each Col As ColumnHeader In LvData.Columns
            StrData = StrData & Col.Text & vbTab
        Next
        StrData = StrData & vbCrLf
        For Each Item As ListViewItem In LvData.Items
            For Each SubItem As ListViewItem.ListViewSubItem In Item.SubItems
                StrData = StrData & """" & SubItem.Text.Trim & """" & vbTab
            Next
            StrData = StrData & vbCrLf
        Next
        Clipboard.SetText(StrData)
        MessageBox.Show("Data copied to clipboard", "Copy", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Public Function GetFromWeb(ByVal strURL As String) As String
        GetFromWeb = ""
        Try
            ' This setting is process-wide, so every later web request from this process also uses
            ' TLS 1.2 only.
            System.Net.ServicePointManager.SecurityProtocol = System.Net.SecurityProtocolType.Tls12
            Dim request As System.Net.HttpWebRequest = DirectCast(System.Net.WebRequest.Create(strURL), System.Net.HttpWebRequest)
            Dim response As System.Net.HttpWebResponse = DirectCast(request.GetResponse(), System.Net.HttpWebResponse)
            GetFromWeb = (New System.IO.StreamReader(response.GetResponseStream())).ReadToEnd()
            response.Close()

        Catch ex As Exception
            ' Any failure, including a non-success HTTP status that makes GetResponse throw, comes
            ' back as the literal text "ERROR" rather than an exception.
            GetFromWeb = "ERROR"
        End Try
    End Function

    Public Function CheckInternet() As Boolean
        Dim strOut As String = GetFromWeb(strLicenseURL & "check.php")
        ' Only an exact "OK" after trimming counts as success, so the "ERROR" result from
        ' GetFromWeb gives False.
        If strOut.Trim = "OK" Then
            CheckInternet = True
        Else
            CheckInternet = False
        End If
    End Function

    ''' <summary>
    ''' Hashes the input three times, each time appending the seed, then takes the first 25 hex
    ''' characters in five groups. With i = 0, 5, 10, 15, 20, a dash follows only the first four
    ''' groups, giving a 29-character key of the form xxxxx-xxxxx-xxxxx-xxxxx-xxxxx.
    ''' </summary>
    Public Function CalcLicense(strInput As String) As String
        CalcLicense = ""
        Dim strMD5 As String = MD5it(strInput & strSeed)
        strMD5 = MD5it(strMD5 & strSeed)
        strMD5 = MD5it(strMD5 & strSeed)
        For i As Integer = 0 To 24 Step 5
            CalcLicense = CalcLicense & strMD5.Substring(i, 5)
            If i <= 19 Then
                CalcLicense = CalcLicense & "-"
            End If
        Next
    End Function

    Public Function MD5it(strInput As String) As String
        ' Lowercasing here and trimming below make the hash ignore case and surrounding spaces in
        ' the input, so differently typed inputs give the same key.
        strInput = strInput.ToLower
        MD5it = ""
        Dim strTMP As String
        Dim objUTF8 As New System.Text.UTF8Encoding
        Dim MD5Hash() As Byte = System.Security.Cryptography.MD5.Create().ComputeHash(objUTF8.GetBytes(strInput.Trim))

        For i = 0 To MD5Hash.Length - 1
            ' Hex drops leading zeros, e.g. byte 10 gives "A", which is padded to "0A" so the
            ' result is always 32 characters.
            strTMP = Hex(MD5Hash(i))
            If strTMP.Length = 1 Then
                strTMP = "0" & strTMP
            End If
            MD5it = MD5it & strTMP
        Next
        MD5it = MD5it.ToLower
    End Function
End Module

''' <summary>
''' Sorts ListView items by the text of one subitem column, reversing the sign of the result for
''' descending order.
''' </summary>
Friend Class ListViewItemComparer
    Implements IComparer

    Private col As Integer
    Private order As SortOrder

    Public Sub New()
        col = 0
        order = SortOrder.Ascending
    End Sub

    Public Sub New(column As Integer, order As SortOrder)
        col = column
        Me.order = order
    End Sub

    Public Function Compare(x As Object, y As Object) As Integer Implements IComparer.Compare
        Dim returnVal As Integer = -1
        ' String.Compare compares text with the current culture, so numeric columns sort as text,
        ' e.g. "10" before "9".
        returnVal = [String].Compare(DirectCast(x, ListViewItem).SubItems(col).Text, DirectCast(y, ListViewItem).SubItems(col).Text)

        If order = SortOrder.Descending Then
            returnVal *= -1
        End If

        Return returnVal
    End Function
End Class
