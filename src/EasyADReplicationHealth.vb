Imports System.DirectoryServices.ActiveDirectory
Imports System.ComponentModel

Public Class EasyADReplicationHealth
    ''' <summary>
    ''' Holds one row at a time, handed from the worker to the UI thread. Nothing means the UI
    ''' thread has added the last row and the worker may build the next.
    ''' </summary>
    Dim LviResult As ListViewItem
    Private Sub EasyADReplicationHealth_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        LvReport.Items.Clear()
        RunReport()
    End Sub

    Private Sub RunReport()
        'Using all components of the UI, disable what we dont want them to do, and enable the stuff that we want them to be able to do
        ButOK.Enabled = False
        ' OK and Copy stay off until the worker completes, so the list is neither copied
        ' half-filled nor closed mid-run.
        ButCopy.Enabled = False
        Spinner.Visible = True

        'Run the report
        BwReport.RunWorkerAsync()

    End Sub

    Private Sub BwReport_DoWork(sender As Object, e As DoWorkEventArgs) Handles BwReport.DoWork
        'Are we runnig a domain report?
        If RHView = ADReplicationScope.Domain Then
            'Loop each domain controller
            For Each DChild As DomainController In ADDomain.DomainControllers
                'Loop each sevrer that the current domain controller is replicating with
                For Each DChildNeighbor As System.DirectoryServices.ActiveDirectory.ReplicationNeighbor In DChild.GetAllReplicationNeighbors
                    'Reset the listviewitem
                    LviResult = New ListViewItem
                    ' Sub-items must be added in the same order as the LvReport columns: IP, Site,
                    ' Source, Last Sync Message, Failures, Last Success, Transport, Partition.
                    LviResult.Text = DChild.Name
                    LviResult.SubItems.Add(DChild.IPAddress.ToString)
                    LviResult.SubItems.Add(DChild.SiteName.ToString)
                    LviResult.SubItems.Add(DChildNeighbor.SourceServer)
                    LviResult.SubItems.Add(DChildNeighbor.LastSyncMessage)
                    LviResult.SubItems.Add(DChildNeighbor.ConsecutiveFailureCount)
                    LviResult.SubItems.Add(DChildNeighbor.LastSuccessfulSync.ToString)
                    LviResult.SubItems.Add(DChildNeighbor.TransportType.ToString)
                    LviResult.SubItems.Add(DChildNeighbor.PartitionName.ToString)
                    'Make a progress report
                    BwReport.ReportProgress(0)
                    ' Wait here until ProgressChanged has added this row and cleared LviResult.
                    ' Otherwise the next neighbor would overwrite the row before the UI thread
                    ' reads it.
                    Do Until IsNothing(LviResult) = True
                        Application.DoEvents()
                    Loop
                Next
            Next
        End If

        ' Each scope has its own block, and only the one matching RHView produces rows.
        If RHView = ADReplicationScope.Forest Then
            'Loop each domain inthe forest
            For Each DChild As Domain In ADForest.Domains
                'Loop each domain controller
                For Each DChildDC As DomainController In DChild.DomainControllers
                    'Loop each sevrer that the current domain controller is replicating with
                    For Each DChildNeighbor As System.DirectoryServices.ActiveDirectory.ReplicationNeighbor In DChildDC.GetAllReplicationNeighbors
                        'Reset the listviewitem
                        LviResult = New ListViewItem
                        LviResult.Text = DChildDC.Name
                        LviResult.SubItems.Add(DChildDC.IPAddress.ToString)
                        LviResult.SubItems.Add(DChildDC.SiteName.ToString)
                        LviResult.SubItems.Add(DChildNeighbor.SourceServer)
                        LviResult.SubItems.Add(DChildNeighbor.LastSyncMessage)
                        LviResult.SubItems.Add(DChildNeighbor.ConsecutiveFailureCount)
                        LviResult.SubItems.Add(DChildNeighbor.LastSuccessfulSync.ToString)
                        LviResult.SubItems.Add(DChildNeighbor.TransportType.ToString)
                        LviResult.SubItems.Add(DChildNeighbor.PartitionName.ToString)
                        'Make a progress report
                        BwReport.ReportProgress(0)
                        ' Same handshake as above: wait until the UI thread has taken this row.
                        Do Until IsNothing(LviResult) = True
                            Application.DoEvents()
                        Loop
                    Next
                Next
            Next
        End If
        If RHView = ADReplicationScope.GlobalCatalog Then
            'Loop each GC
            For Each DChild As DomainController In ADForest.GlobalCatalogs
                For Each DChildNeighbor As System.DirectoryServices.ActiveDirectory.ReplicationNeighbor In DChild.GetAllReplicationNeighbors
                    'Reset the listviewitem
                    LviResult = New ListViewItem
                    LviResult.Text = DChild.Name
                    LviResult.SubItems.Add(DChild.IPAddress.ToString)
                    LviResult.SubItems.Add(DChild.SiteName.ToString)
                    LviResult.SubItems.Add(DChildNeighbor.SourceServer)
                    LviResult.SubItems.Add(DChildNeighbor.LastSyncMessage)
                    LviResult.SubItems.Add(DChildNeighbor.ConsecutiveFailureCount)
                    LviResult.SubItems.Add(DChildNeighbor.LastSuccessfulSync.ToString)
                    LviResult.SubItems.Add(DChildNeighbor.TransportType.ToString)
                    LviResult.SubItems.Add(DChildNeighbor.PartitionName.ToString)
                    'Make a progress report
                    BwReport.ReportProgress(0)
                    ' Same handshake: wait until the UI thread has taken this row.
                    Do Until IsNothing(LviResult) = True
                        Application.DoEvents()
                    Loop
                Next
            Next
        End If

    End Sub

    Private Sub BwReport_ProgressChanged(sender As Object, e As ProgressChangedEventArgs) Handles BwReport.ProgressChanged
        ' This runs on the UI thread, so it can touch LvReport. The percentage passed to
        ' ReportProgress is never used.
        LvReport.Items.Add(LviResult)
        ' Clearing LviResult releases the worker's wait loop.
        LviResult = Nothing
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' This runs whether DoWork finished or threw, so the buttons always come back, and an error
    ''' is shown so that a cut-short list is not taken for the whole report.
    ''' </summary>
    Private Sub BwReport_RunWorkerCompleted(sender As Object, e As RunWorkerCompletedEventArgs) Handles BwReport.RunWorkerCompleted
        'The report is done, more or less, enable the UI compenents the user would expect to now be enable.
        ButOK.Enabled = True
        ButCopy.Enabled = True
        Spinner.Visible = False
        If e.Error IsNot Nothing Then
            MessageBox.Show(Me, e.Error.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

    Private Sub ButCopy_Click(sender As Object, e As EventArgs) Handles ButCopy.Click
        'Send the listview to clipboard
        CopyListViewToClipBoard(LvReport)
    End Sub

    Private Sub ButOK_Click(sender As Object, e As EventArgs) Handles ButOK.Click
        Close()
    End Sub
End Class
