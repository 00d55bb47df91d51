' Shows a read-only properties dialog for the directory object in ADObject. When the form is
' shown, ClearData empties every field and drops both membership tabs, and the form repaints
' before LoadData reads the object. LoadData fills the general fields and walks every property of
' the object. memberOf and member values are bound as entries and listed with their description on
' their own tabs, and each tab is added back only when that property exists. All other properties
' fill the attribute list.
Imports System.DirectoryServices

Public Class EasyADProperties

    Private Sub ButOK_Click(sender As Object, e As EventArgs) Handles ButOK.Click
        Me.Close()
    End Sub

    Private Sub EasyADProperties_Shown(sender As Object, e As EventArgs) Handles Me.Shown

        ' ClearData must run before LoadData: it removes the membership tabs so only ShowMemberOf
        ' and ShowMember can add them back, and it empties the lists so showing the form again
        ' does not duplicate rows.
        Call ClearData()
        Me.Refresh()
        ' Lets the emptied form paint before the directory lookups in LoadData, which may be slow.
        Application.DoEvents()
        Call LoadData()

    End Sub


    Private Sub ClearData()

        TabProperties.TabPages.Remove(TabMemberOf)
        TabProperties.TabPages.Remove(TabMember)
        TabProperties.SelectedTab = TabGeneral

        LvMemberOf.Items.Clear()
        LvMember.Items.Clear()
        TxtObjectName.Text = ""
        TxtCanonicalName.Text = ""
        TxtLDAPName.Text = ""
        TxtGUID.Text = ""
        TxtPath.Text = ""
        TxtSchema.Text = ""
        LvAttributes.Items.Clear()

    End Sub


    Private Sub LoadData()

        TxtObjectName.Text = ADObject.Name
        Try
            ' With no node selected in the main form's tree, the exception is swallowed and the
            ' box stays empty.
            TxtCanonicalName.Text = My.Forms.EasyAD.TvContainers.SelectedNode.FullPath
        Catch ex As Exception
        End Try
        TxtLDAPName.Text = ADObject.Properties("distinguishedName")(0).ToString
        TxtGUID.Text = ADObject.Guid.ToString
        TxtPath.Text = ADObject.Path
        TxtSchema.Text = ADObject.SchemaClassName


        For Each Attribut As PropertyValueCollection In ADObject.Properties
            ' Multi-valued properties arrive as arrays whose text is a type name, for example
            ' "System.Object[]" for a user in two groups. They are kept out of the attribute list,
            ' but memberOf and member still go to their tabs.
            If Not Attribut.Value.ToString.StartsWith("System.") Then
                If Attribut.PropertyName = "memberOf" Then
                    Call ShowMemberOf(Attribut.Value)
                ElseIf Attribut.PropertyName = "member" Then
                    Call ShowMember(Attribut.Value)
                Else
                    Dim AttributeItem As New ListViewItem
                    AttributeItem.Text = Attribut.PropertyName
                    AttributeItem.SubItems.Add(Attribut.Value.ToString & " ")
                    LvAttributes.Items.Add(AttributeItem)
                End If
            Else
                If Attribut.PropertyName = "memberOf" Then
                    Call ShowMemberOf(Attribut.Value)
                ElseIf Attribut.PropertyName = "member" Then
                    Call ShowMember(Attribut.Value)
                End If
            End If
        Next
    End Sub

    Private Sub ShowMemberOf(ObjMemberOf As Object)
        Dim strMemberOf As String
        Dim deMemberOf As DirectoryEntry
        Dim LviItem As ListViewItem
        ' A single value arrives as a String and several as an array. Each value is a
        ' distinguished name bound under the domain name, a "/" in it escaped as the path needs.
        If ObjMemberOf.GetType.ToString = "System.String" Then
            strMemberOf = ObjMemberOf
            deMemberOf = GetDirectoryEntry("LDAP://" & ADDomain.Name & "/" & strMemberOf.Replace("/", "\/"))
            LviItem = New ListViewItem
            ' An entry name is its relative name, so "CN=Sales" is shown as "Sales".
            LviItem.Text = deMemberOf.Name.Replace("CN=", "")
            Try
                ' A group with no description throws on index (0), and the row keeps only the name
                ' column.
                LviItem.SubItems.Add(deMemberOf.Properties("description")(0).ToString & " ")
            Catch ex As Exception
            End Try
            LvMemberOf.Items.Add(LviItem)
            deMemberOf.Dispose()

        Else
            ' Each element is taken as a distinguished name string.
            For Each strMemberOf In ObjMemberOf
                deMemberOf = GetDirectoryEntry("LDAP://" & ADDomain.Name & "/" & strMemberOf.Replace("/", "\/"))
                LviItem = New ListViewItem
                LviItem.Text = deMemberOf.Name.Replace("CN=", "")
                Try
                    LviItem.SubItems.Add(deMemberOf.Properties("description")(0).ToString & " ")
                Catch ex As Exception
                End Try
                LvMemberOf.Items.Add(LviItem)
                deMemberOf.Dispose()

            Next
        End If
        ' Added once, after all rows, so the tab appears only for objects that have memberOf.
        TabProperties.TabPages.Add(TabMemberOf)

    End Sub

    ''' <summary>
    ''' Works like ShowMemberOf for the member property, filling LvMember and the Members tab.
    ''' </summary>
    Private Sub ShowMember(ObjMember As Object)
        Dim strMember As String
        Dim deMember As DirectoryEntry
        Dim LviItem As ListViewItem
        If ObjMember.GetType.ToString = "System.String" Then
            strMember = ObjMember
            deMember = GetDirectoryEntry("LDAP://" & ADDomain.Name & "/" & strMember.Replace("/", "\/"))
            LviItem = New ListViewItem
            LviItem.Text = deMember.Name.Replace("CN=", "")
            Try
                LviItem.SubItems.Add(deMember.Properties("description")(0).ToString & " ")
            Catch ex As Exception
            End Try
            LvMember.Items.Add(LviItem)
            deMember.Dispose()

        Else
            For Each strMember In ObjMember
                deMember = GetDirectoryEntry("LDAP://" & ADDomain.Name & "/" & strMember.Replace("/", "\/"))
                LviItem = New ListViewItem
                LviItem.Text = deMember.Name.Replace("CN=", "")
                Try
                    LviItem.SubItems.Add(deMember.Properties("description")(0).ToString & " ")
                Catch ex As Exception
                End Try
                LvMember.Items.Add(LviItem)
                deMember.Dispose()

            Next
        End If
        TabProperties.TabPages.Add(TabMember)

    End Sub

    Private Sub ButCopy_Click(sender As Object, e As EventArgs) Handles ButCopy.Click

        ' Copies only the attribute list, not the membership lists.
        Call CopyListViewToClipBoard(LvAttributes)

    End Sub
End Class
