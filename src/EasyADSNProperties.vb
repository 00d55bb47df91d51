' Shows a read-only properties dialog for ADSNObject, filling its tabs from that object's
' directory entry and its Site. When the form is shown, ClearData empties every field and list,
' and then LoadData runs four loaders in a fixed order. The ADObject field is shared between the
' loaders: LoadGeneral sets it, and LoadAttributes disposes and replaces it. OK only closes the
' form.
Imports System.Windows.Forms

Public Class EasyADSNProperties
    Private Sub ButOK_Click(sender As Object, e As EventArgs) Handles ButOK.Click
        Me.Close()

    End Sub

    ''' <summary>
    ''' Clearing, refreshing and pumping pending messages before loading lets the form paint empty
    ''' before the directory queries run, which may be slow.
    ''' </summary>
    Private Sub EasyADSNProperties_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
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

        LvSiteServers.Items.Clear()

    End Sub

    Private Sub LoadData()
        Try
            ' One Try covers all four loaders, so the first exception skips the rest, shows its
            ' message, and leaves earlier sections filled.
            LoadGeneral()
            LoadAttributes()
            LoadSites()
            LoadSiteServers()
        Catch ex As Exception
            MessageBox.Show(Me, ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub LoadGeneral()
        TxtObjectName.Text = ADSNObject.Name
        TxtSite.Text = ADSNObject.Site.Name.ToString
        TxtLocation.Text = ADSNObject.Location

        ADObject = ADSNObject.GetDirectoryEntry
        ' Index (0) throws if distinguishedName has no value, which aborts the whole load.
        TxtLDAPName.Text = ADObject.Properties("distinguishedName")(0).ToString
        TxtGUID.Text = ADObject.Guid.ToString
        TxtPath.Text = ADObject.Path
        TxtSchema.Text = ADObject.SchemaClassName

    End Sub

    Private Sub LoadAttributes()
        ' This relies on LoadGeneral having already assigned ADObject.
        ADObject.Dispose()
        ADObject = ADSNObject.GetDirectoryEntry
        For Each p As DirectoryServices.PropertyValueCollection In ADObject.Properties
            ' A value whose ToString is a .NET type name (a byte array prints as "System.Byte[]")
            ' is skipped rather than listed.
            If p.Value.ToString.StartsWith("System.") = False Then
                Dim lvi As New ListViewItem
                lvi.Text = p.PropertyName
                lvi.SubItems.Add(p.Value.ToString & " ")
                LvAttributes.Items.Add(lvi)
            End If
        Next

    End Sub

    Private Sub LoadSites()
        TxtSiteName.Text = ADSNObject.Site.Name
        TxtIntersiteTopologyGenerator.Text = ADSNObject.Site.InterSiteTopologyGenerator.Name

        For Each d As DirectoryServices.ActiveDirectory.Domain In ADSNObject.Site.Domains
            LvDomains.Items.Add(d.Name)
        Next

        For Each adjsite As DirectoryServices.ActiveDirectory.ActiveDirectorySite In ADSNObject.Site.AdjacentSites
            Dim lvi As New ListViewItem
            lvi.Text = adjsite.Name
            lvi.SubItems.Add(adjsite.Location)
            LvAdjacentSites.Items.Add(lvi)
        Next

    End Sub

    Private Sub LoadSiteServers()
        ' Each row holds the server name and the server's own SiteName.
        For Each ds As DirectoryServices.ActiveDirectory.DirectoryServer In ADSNObject.Site.Servers
            Dim lvi As New ListViewItem
            lvi.Text = ds.Name
            lvi.SubItems.Add(ds.SiteName)
            LvSiteServers.Items.Add(lvi)
        Next


    End Sub
End Class
