' Lists the forest's global catalogs in a ListView, loading them on a BackgroundWorker when the
' form is shown or Refresh is clicked. The worker builds one row at a time in the shared field
' LviGC, calls ReportProgress, and waits until the UI-thread handler has added the row and cleared
' the field, so rows are handed over one by one. Buttons stay disabled and the spinner visible
' from the start of a load until RunWorkerCompleted.
Imports System.ComponentModel
Imports System.DirectoryServices
Imports System.DirectoryServices.ActiveDirectory

Public Class EasyADGlobalCatalogs
    ''' <summary>
    ''' Holds the row being passed from the worker to the UI thread; Nothing means the previous row
    ''' has been taken.
    ''' </summary>
    Dim LviGC As New ListViewItem

    Private Sub EasyADGlobalCatalogs_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown
        GetGCs()
    End Sub

    Private Sub GetGCs()

        Spinner.Visible = True

        ' Disabling Refresh keeps a second load from starting while the worker is busy, since
        ' RunWorkerAsync throws if called then.
        DisableButtons()
        LvGCs.Items.Clear()

        BwGCs.RunWorkerAsync()

    End Sub

    ''' <summary>
    ''' -1 means no column is sorted yet, so the first click on any column sorts ascending.
    ''' </summary>
    Private sortColumn As Integer = -1

    Private Sub LvGCs_ColumnClick(ByVal sender As Object, ByVal e As ColumnClickEventArgs) Handles LvGCs.ColumnClick
        ' A new column starts ascending; repeated clicks on the same column alternate, e.g. three
        ' clicks give ascending, descending, ascending.
        If e.Column <> sortColumn Then
            sortColumn = e.Column
            LvGCs.Sorting = SortOrder.Ascending
        Else
            If LvGCs.Sorting = SortOrder.Ascending Then
                LvGCs.Sorting = SortOrder.Descending
            Else
                LvGCs.Sorting = SortOrder.Ascending
            End If
        End If
        LvGCs.Sort()
        ' Set the ListViewItemSorter property to a new ListViewItemComparer
        ' object. Setting this property immediately sorts the 
        ' ListView using the ListViewItemComparer object.
        LvGCs.ListViewItemSorter = New ListViewItemComparer(e.Column, _
                                                             LvGCs.Sorting)
    End Sub

    Private Sub DisableButtons()
        ButOK.Enabled = False
        ButCopy.Enabled = False
        ButRefresh.Enabled = False
    End Sub

    Private Sub EnableButtons()
        ButOK.Enabled = True
        ButCopy.Enabled = True
        ButRefresh.Enabled = True
    End Sub

    Private Sub ButOK_Click(sender As Object, e As EventArgs) Handles ButOK.Click
        Close()
    End Sub

    Private Sub ButRefresh_Click(sender As Object, e As EventArgs) Handles ButRefresh.Click
        GetGCs()
    End Sub

    Private Sub ButCopy_Click(sender As Object, e As EventArgs) Handles ButCopy.Click
        EasyADShared.CopyListViewToClipBoard(LvGCs)
    End Sub

    Private Sub BwGCs_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BwGCs.DoWork

        ' EasyADShared.GCView picks the query: All lists every global catalog, Discoverable only
        ' the discoverable ones, and any other value leaves the list empty.
        If EasyADShared.GCView = EasyADShared.ADGlobalCatalog.All Then

            For Each GC As GlobalCatalog In EasyADShared.ADForest.FindAllGlobalCatalogs

                ' A failure reading one catalog is caught and that catalog skipped, so the rest
                ' are still listed.
                Try

                    LviGC = New ListViewItem
                    LviGC.Text = GC.Name
                    LviGC.ImageIndex = 0
                    LviGC.SubItems.Add(GC.SiteName)

                    ' Each role name is followed by a space, e.g. two roles give "PdcRole RidRole
                    ' ".
                    Dim GCRoles As String = ""
                    For Each GCRole As ActiveDirectoryRole In GC.Roles
                        GCRoles &= GCRole.ToString & " "
                    Next

                    LviGC.SubItems.Add(GCRoles)

                    LviGC.SubItems.Add(GC.IPAddress)

                    ' ProgressChanged runs on the UI thread; this loop waits until it sets LviGC
                    ' to Nothing, so the next row is not built over one not yet added.
                    BwGCs.ReportProgress(0)
                    While Not IsNothing(LviGC)
                        Application.DoEvents()
                    End While
                    GC.Dispose()

                Catch ex As Exception
                End Try

            Next

        End If

        If EasyADShared.GCView = EasyADShared.ADGlobalCatalog.Discoverable Then

            For Each GC As GlobalCatalog In EasyADShared.ADForest.FindAllDiscoverableGlobalCatalogs

                Try
                    LviGC = New ListViewItem
                    LviGC.Text = GC.Name
                    LviGC.ImageIndex = 0
                    LviGC.SubItems.Add(GC.SiteName)

                    Dim GCRoles As String = ""
                    For Each GCRole As ActiveDirectoryRole In GC.Roles
                        GCRoles &= GCRole.ToString & " "
                    Next

                    LviGC.SubItems.Add(GCRoles)

                    LviGC.SubItems.Add(GC.IPAddress)

                    Application.DoEvents()
                    BwGCs.ReportProgress(0)
                    While Not IsNothing(LviGC)
                        Application.DoEvents()
                    End While
                    GC.Dispose()

                Catch ex As Exception
                End Try

            Next

        End If

    End Sub

    Private Sub BwGCs_ProgressChanged(sender As Object, e As System.ComponentModel.ProgressChangedEventArgs) Handles BwGCs.ProgressChanged
        ' Clearing the field after adding releases the waiting loop in DoWork.
        LvGCs.Items.Add(LviGC)
        LviGC = Nothing
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' This runs even if DoWork throws, so the buttons always come back, and the error is shown.
    ''' </summary>
    Private Sub BwGCs_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BwGCs.RunWorkerCompleted
        Spinner.Visible = False

        EnableButtons()
        ' Only failures outside the per-catalog Try blocks, such as the forest query itself, reach
        ' e.Error.
        If e.Error IsNot Nothing Then
            MessageBox.Show(Me, e.Error.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

End Class
