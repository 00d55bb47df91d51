' Fills a read-only property form for the Active Directory site held in ADSiteObject, which must
' be set before the form is shown. When shown, the form clears every field, repaints, then loads
' the general identity, raw directory attributes, domains and adjacent sites, bridgehead servers,
' site links and subnets in turn. ADObject holds the site's directory entry: LoadGeneral creates
' it and LoadAttributes disposes and replaces it, so that order must hold. Selecting a site link
' lists that link's member sites from the collection stored in the row's Tag.
Imports System.DirectoryServices.ActiveDirectory

Public Class EasyADSiteProperties

    Private Sub ButOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButOK.Click
        Me.Close()
    End Sub



    Private Sub EasyADSiteProperties_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        ' Clearing first removes rows left from any earlier showing, because every Load routine
        ' only adds items; Refresh and DoEvents then paint the empty form before the directory
        ' queries block the UI thread.
        ClearData()
        Me.Refresh()
        Application.DoEvents()
        LoadData()

    End Sub

    Private Sub ClearData()
        TabProperties.SelectedTab = TabGeneral
        TxtObjectName.Text = ""
        TxtSite.Text = ""
        TxtLocation.Text = ""
        TxtLDAPName.Text = ""
        TxtGUID.Text = ""
        TxtPath.Text = ""
        TxtSchema.Text = ""
        LvAttributes.Items.Clear()
        TxtSiteName.Text = ""
        TxtIntersiteTopologyGenerator.Text = ""
        LvDomains.Items.Clear()
        LvAdjacentSites.Items.Clear()
        LvDomains.Items.Clear()
        LvAdjacentSites.Items.Clear()
        LvBHServers.Items.Clear()
        LvSiteLinks.Items.Clear()
        LvSubnets.Items.Clear()
        LvSitesInLink.Items.Clear()
    End Sub

    Private Sub LoadData()
        ' One Try covers all loaders, so the first failure skips every later one, while tabs
        ' already filled keep their rows.
        Try
            LoadGeneral()
            LoadAttributes()
            LoadSite()
            LoadBridgeheadServers()
            LoadLinks()
            LoadSubnets()
        Catch ex As Exception
            MessageBox.Show(Me, ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub LoadGeneral()
        TxtObjectName.Text = ADSiteObject.Name
        TxtSite.Text = ADSiteObject.Name.ToString
        TxtLocation.Text = ADSiteObject.Location
        ' This is where ADObject is first assigned; LoadAttributes disposes ADObject, so it relies
        ' on this line having run.
        ADObject = ADSiteObject.GetDirectoryEntry
        ' Only the first value of distinguishedName is read; an entry without that property throws
        ' here and LoadData stops.
        TxtLDAPName.Text = ADObject.Properties("distinguishedName")(0).ToString
        TxtGUID.Text = ADObject.Guid.ToString
        TxtPath.Text = ADObject.Path
        TxtSchema.Text = ADObject.SchemaClassName
    End Sub

    Private Sub LoadAttributes()
        ADObject.Dispose()
        ADObject = ADSiteObject.GetDirectoryEntry
        For Each P As System.DirectoryServices.PropertyValueCollection In _
                ADObject.Properties
            ' Values whose text starts with "System." are type names of non-text values, such as
            ' "System.Object[]" for a multi-valued attribute, so only readable values are listed.
            If Not P.Value.ToString.StartsWith("System.") Then
                Dim LvItem As New ListViewItem
                LvItem.Text = P.PropertyName
                LvItem.SubItems.Add(P.Value.ToString & " ")
                LvAttributes.Items.Add(LvItem)
            End If
        Next

    End Sub

    Private Sub LoadSite()
        TxtSiteName.Text = ADSiteObject.Name
        Try
            ' Any error while reading the topology generator is swallowed, leaving that box blank
            ' while domains and adjacent sites still load.
            TxtIntersiteTopologyGenerator.Text = ADSiteObject. _
                InterSiteTopologyGenerator.Name
        Catch ex As Exception
        End Try
        For Each D As Domain In ADSiteObject.Domains
            LvDomains.Items.Add(D.Name)
        Next
        For Each S As DirectoryServices.ActiveDirectory.ActiveDirectorySite In ADSiteObject.AdjacentSites
            Dim LvItem As New ListViewItem
            LvItem.Text = S.Name
            LvItem.SubItems.Add(S.Location)
            LvAdjacentSites.Items.Add(LvItem)
        Next
    End Sub

    Private Sub LoadBridgeheadServers()
        For Each BHS As System.DirectoryServices.ActiveDirectory. _
                    DirectoryServer In ADSiteObject.BridgeheadServers
            Dim LvItem As New ListViewItem
            LvItem.Text = BHS.Name
            LvItem.SubItems.Add(BHS.SiteName)
            LvBHServers.Items.Add(LvItem)
        Next
    End Sub

    Private Sub LoadLinks()
        For Each L As System.DirectoryServices.ActiveDirectory.ActiveDirectorySiteLink In _
            ADSiteObject.SiteLinks
            Dim LvItem As New Windows.Forms.ListViewItem
            LvItem.Text = L.Name
            LvItem.SubItems.Add(L.ReplicationInterval.ToString)
            LvItem.SubItems.Add(L.TransportType.ToString)
            ' The link's Sites collection is kept in Tag so the selection handler can list member
            ' sites from it.
            LvItem.Tag = L.Sites
            LvSiteLinks.Items.Add(LvItem)
        Next
    End Sub

    Private Sub LoadSubnets()
        For Each S As System.DirectoryServices.ActiveDirectory.ActiveDirectorySubnet In _
            ADSiteObject.Subnets
            Dim LvItem As New ListViewItem
            LvItem.Text = S.Name
            LvItem.SubItems.Add(S.Site.Name)
            LvItem.SubItems.Add(S.Location)
            LvSubnets.Items.Add(LvItem)
        Next
    End Sub


    Private Sub LvSiteLinks_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LvSiteLinks.SelectedIndexChanged
        ' Count is used as a Boolean, so any nonzero count proceeds; when the selection goes to
        ' zero items, the member-site list keeps its previous rows.
        If LvSiteLinks.SelectedItems.Count Then
            LvSitesInLink.Items.Clear()
            For Each S As System.DirectoryServices. _
                ActiveDirectory.ActiveDirectorySite In LvSiteLinks.SelectedItems(0).Tag
                Dim LvItem As New ListViewItem
                LvItem.Text = S.Name
                LvItem.SubItems.Add(S.Location)
                LvSitesInLink.Items.Add(LvItem)
            Next
        End If
    End Sub
End Class
