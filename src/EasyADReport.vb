Imports System.DirectoryServices

''' <summary>
''' Report window that runs EasyADShared.StrLDAPQuery from the ADDomain root and fills LvReport one
''' object at a time from a background worker.
''' </summary>
Public Class EasyADReport

    ''' <summary>
    ''' Holds the current result from the background query.
    ''' </summary>
    Dim LviResult As ListViewItem

    ''' <summary>
    ''' Closes the form when the OK button is pressed.
    ''' </summary>
    Private Sub ButOK_Click(sender As System.Object, e As System.EventArgs) Handles ButOK.Click
        ' Close the form.
        Me.Close()
    End Sub

    ''' <summary>
    ''' Shown fires on every display, so the list is cleared first to avoid duplicate rows.
    ''' </summary>
    Private Sub EasyADReport_Shown(sender As Object, e As System.EventArgs) Handles Me.Shown
        ' Clear the list view of any existing items (This may happen if this form is shown more than once...)
        LvReport.Items.Clear()

        ' Call the method to run the report.
        RunReport()
    End Sub

    ''' <summary>
    ''' Runs the AD report with the current Filter and SearchBase.
    ''' </summary>
    Private Sub RunReport()

        ' Disable the OK and Copy buttons so the user can't click on them.
        ButOK.Enabled = False
        ' The buttons stay disabled until RunWorkerCompleted, so the form can't be closed and a
        ' partial list can't be copied mid-run.
        ButCopy.Enabled = False

        ' Enable the spinning wait cursor.
        Spinner.Visible = True

        ' Start the report as a background process.
        BwReport.RunWorkerAsync()

    End Sub

    ''' <summary>
    ''' Runs on the worker thread and must not touch the controls; each item is handed over through
    ''' LviResult.
    ''' </summary>
    Private Sub BwReport_DoWork(sender As System.Object, e As System.ComponentModel.DoWorkEventArgs) Handles BwReport.DoWork

        ' The BwReport_DoWork method does the actual work of filling in the list view with the AD objects.  This is all done as a Background Process
        ' so that the UI doesn't get gummed up.

        ' Get the directory entry where the search starts
        Dim deSearch As DirectoryEntry = EasyADShared.GetDirectoryEntry(EasyADShared.ADDomain.GetDirectoryEntry.Path)

        ' Query
        Dim StrQuery As String = EasyADShared.StrLDAPQuery

        ' create the directory searcher
        Dim dsSearcher As New DirectorySearcher(deSearch, StrQuery)

        ' Return all found results
        Dim srcResults As SearchResultCollection = dsSearcher.FindAll

        ' Now, find the directory entries for each search result
        For Each res As SearchResult In srcResults

            ' Get the directory entry object that matches the search result
            Dim oDe As DirectoryEntry

            ' Set oDE to that directory entry object.
            oDe = EasyADShared.GetDirectoryEntry(res.Path)

            ' Call EasyADShared.DirectoryEntryToListviewItem, and update the progress.
            LviResult = EasyADShared.DirectoryEntryToListViewItem(oDe)
            ' LviResult must be set before this call, because ProgressChanged reads it on the UI
            ' thread.
            BwReport.ReportProgress(0)

            ' Wait until the item has been added to the list view.
            Do Until IsNothing(LviResult)
                ' Waits here until ProgressChanged clears LviResult, so only one item is ever in
                ' flight.
                Application.DoEvents()
            Loop

        Next
        srcResults.Dispose()
        dsSearcher.Dispose()

    End Sub

    ''' <summary>
    ''' BwReport_ProgressChanged adds the LviItem to the LvReport.
    ''' </summary>
    Private Sub BwReport_ProgressChanged(sender As Object, e As System.ComponentModel.ProgressChangedEventArgs) Handles BwReport.ProgressChanged
        LvReport.Items.Add(LviResult)
        ' Clearing the field is what releases the worker loop to move on to the next result.
        LviResult = Nothing
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' BwReport_RunWorkerComplete enables the UI (OK and Copy buttons and disables the spinning wait cursor)
    ''' </summary>
    Private Sub BwReport_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BwReport.RunWorkerCompleted
        ' Re-enable the UI.
        ButOK.Enabled = True
        ButCopy.Enabled = True
        ' RunWorkerCompleted is raised even if DoWork throws, so the UI is always restored, and
        ' the error is shown so that a cut-short list is not taken for the whole report.
        Spinner.Visible = False
        If e.Error IsNot Nothing Then
            MessageBox.Show(Me, e.Error.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

    Private Sub ButCopy_Click(sender As Object, e As System.EventArgs) Handles ButCopy.Click
        ' Copy the current listview contents to the clipboard.
        EasyADShared.CopyListViewToClipBoard(LvReport)
    End Sub

    Private Sub PropertiesToolStripMenuItem1_Click(sender As System.Object, e As System.EventArgs) Handles PropertiesToolStripMenuItem1.Click
        ' Only the first selected item is used, and its Tag text is passed to GetDirectoryEntry.
        If LvReport.SelectedItems.Count <> 0 Then
            ' Set EasyADShared.ADObject to the selected object.
            EasyADShared.ADObject = EasyADShared.GetDirectoryEntry(LvReport.SelectedItems(0).Tag.ToString)

            ' Show the EasyADProperties form as a dialog.
            EasyADProperties.ShowDialog()
        End If
    End Sub
End Class
