' Fills a tabbed dialog with details of the domain controller held in EasyADShared.ADDCObject:
' general facts and roles, the attributes of its directory entry, inbound and outbound replication
' connections, and replication neighbours. When the form is shown, ClearData empties every control
' and then LoadData runs the four loaders in order. The copy buttons pass one list view each to
' EasyADShared.CopyListViewToClipBoard.
Imports System.DirectoryServices.ActiveDirectory

Public Class EasyADDCProperties

    Private Sub ButOK_Click(sender As System.Object, e As System.EventArgs) Handles ButOK.Click
        Me.Close()
    End Sub

    Private Sub EasyADDCProperties_Shown(sender As Object, e As System.EventArgs) Handles MyBase.Shown
        ' ClearData runs on every Shown, so reopening the form does not add duplicate rows.
        ' Refresh and DoEvents paint the empty form before LoadData blocks the UI thread.
        Call ClearData()
        Me.Refresh()
        Application.DoEvents()
        Call LoadData()
    End Sub

    Private Sub ClearData()

        TabProperties.SelectedTab = TabGeneral

        TxtObjectName.Text = ""
        TxtDomain.Text = ""
        TxtForest.Text = ""
        TxtIP.Text = ""
        TxtGC.Text = ""
        TxtOS.Text = ""
        TxtSite.Text = ""
        LvRoles.Items.Clear()

        LvAttributes.Items.Clear()

        LvRepFrom.Items.Clear()
        LvRepTo.Items.Clear()
        LvNeighbors.Items.Clear()

    End Sub

    Private Sub LoadData()
        ' One Try covers all four loaders. An exception stops the later ones, keeps rows already
        ' added, and is shown as a message box over this form.
        Try

            Call LoadGeneral()
            Call LoadAttributes()
            Call LoadConnections()
            Call LoadNeighbors()

        Catch ex As Exception
            MessageBox.Show(Me, ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub LoadGeneral()

        TxtObjectName.Text = EasyADShared.ADDCObject.Name
        TxtDomain.Text = EasyADShared.ADDCObject.Domain.ToString()
        TxtForest.Text = EasyADShared.ADDCObject.Forest.ToString()
        TxtIP.Text = EasyADShared.ADDCObject.IPAddress
        TxtGC.Text = EasyADShared.ADDCObject.IsGlobalCatalog
        TxtOS.Text = EasyADShared.ADDCObject.OSVersion
        TxtSite.Text = EasyADShared.ADDCObject.SiteName

        For Each objRole As ActiveDirectoryRole In EasyADShared.ADDCObject.Roles

            Dim item As New ListViewItem()
            item.Text = objRole.ToString()
            LvRoles.Items.Add(item)

        Next objRole

    End Sub

    Private Sub LoadAttributes()

        ' This replaces the shared EasyADShared.ADObject with the controller's entry, so any other
        ' code that reads it afterwards sees this entry.
        EasyADShared.ADObject = EasyADShared.ADDCObject.GetDirectoryEntry

        For Each objProperty As DirectoryServices.PropertyValueCollection In EasyADShared.ADObject.Properties

            ' Values whose ToString is only a type name, such as a multi-valued property whose
            ' value is an Object array and prints "System.Object[]", are skipped. Only values that
            ' read as text are listed.
            If Not objProperty.Value.ToString().StartsWith("System.") Then

                Dim item As New ListViewItem()
                item.Text = objProperty.PropertyName
                item.SubItems.Add(objProperty.Value.ToString() & " ")

                LvAttributes.Items.Add(item)

            End If

        Next objProperty
    End Sub

    Private Sub LoadConnections()

        ' Inbound connections are listed by source server and outbound ones by destination server,
        ' so each row names the other end of the link.
        For Each objConnection As ReplicationConnection In EasyADShared.ADDCObject.InboundConnections

            Dim item As New ListViewItem()
            item.Text = objConnection.SourceServer
            item.SubItems.Add(objConnection.Enabled.ToString)

            LvRepFrom.Items.Add(item)

        Next objConnection

        For Each objConnection As ReplicationConnection In EasyADShared.ADDCObject.OutboundConnections

            Dim item As New ListViewItem()
            item.Text = objConnection.DestinationServer
            item.SubItems.Add(objConnection.Enabled.ToString)

            LvRepTo.Items.Add(item)

        Next objConnection

    End Sub

    Private Sub LoadNeighbors()

        For Each Neighbor As ReplicationNeighbor In EasyADShared.ADDCObject.GetAllReplicationNeighbors

            Dim item As New ListViewItem()
            item.Text = Neighbor.SourceServer
            item.SubItems.Add(Neighbor.LastSyncMessage)
            ' Columns are name, last sync message, consecutive failures and last successful sync
            ' time.
            item.SubItems.Add(Neighbor.ConsecutiveFailureCount)
            item.SubItems.Add(Neighbor.LastSuccessfulSync.ToString)

            LvNeighbors.Items.Add(item)

        Next Neighbor
    End Sub


    Private Sub ButCopyFrom_Click(sender As System.Object, e As System.EventArgs) Handles ButCopyFrom.Click
        EasyADShared.CopyListViewToClipBoard(LvRepFrom)
    End Sub

    Private Sub ButCopyTo_Click(sender As System.Object, e As System.EventArgs) Handles ButCopyTo.Click
        EasyADShared.CopyListViewToClipBoard(LvRepTo)
    End Sub

    Private Sub ButCopyReplication_Click(sender As Object, e As System.EventArgs) Handles ButCopyReplication.Click
        EasyADShared.CopyListViewToClipBoard(LvNeighbors)
    End Sub
End Class
