' Lists the domain controllers of the current domain, or of every domain in the forest, in a
' sortable ListView, depending on EasyADShared.DCView. GetDCs clears the list, disables the
' buttons and starts the BackgroundWorker. DoWork builds one item at a time in the shared field
' LviDC, raises ReportProgress, and waits until ProgressChanged, on the UI thread, has added the
' item and set the field to Nothing. RunWorkerCompleted restores the buttons and hides the
' spinner.
Imports System.ComponentModel
Imports System.DirectoryServices.ActiveDirectory
Imports System.Windows.Forms

Public Class EasyADDomainControllers
    ''' <summary>
    ''' Index of the column last sorted on; -1 means no column yet, so the first click always sorts
    ''' ascending.
    ''' </summary>
    Private sortColumn As Integer = -1
    ''' <summary>
    ''' Hand-off slot between the worker and the UI thread: Nothing means the last item was added
    ''' and the next may be built.
    ''' </summary>
    Private LviDC As New ListViewItem


    Private Sub EasyADDomainControllers_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        GetDCs()
    End Sub
    ''' <summary>
    ''' The buttons stay disabled until RunWorkerCompleted, so Refresh cannot start the worker while
    ''' it is busy.
    ''' </summary>
    Private Sub GetDCs()
        DisableButtons()
        Spinner.Visible = True
        LvDCs.Items.Clear()
        BwDCs.RunWorkerAsync()
    End Sub

    Private Sub ButOK_Click(sender As Object, e As EventArgs) Handles ButOK.Click
        Me.Close()
    End Sub

    Private Sub ButRefresh_Click(sender As Object, e As EventArgs) Handles ButRefresh.Click
        GetDCs()
    End Sub

    ''' <summary>
    ''' Example: clicking column 2 twice sorts it ascending, then descending; clicking column 3 next
    ''' resets to ascending.
    ''' </summary>
    Private Sub LvDCs_ColumnClick(sender As Object, e As ColumnClickEventArgs) Handles LvDCs.ColumnClick
        'Determine whether the column is the same as the last column clicked.
        If e.Column <> sortColumn Then
            'Set the sort column to the new column.
            sortColumn = e.Column
            'Set the sort order to ascending by default.
            LvDCs.Sorting = Windows.Forms.SortOrder.Ascending
        Else
            ' Determine what the last sort order was and change it.
            If LvDCs.Sorting = Windows.Forms.SortOrder.Ascending Then
                LvDCs.Sorting = Windows.Forms.SortOrder.Descending
            Else
                LvDCs.Sorting = Windows.Forms.SortOrder.Ascending
            End If
        End If
        ' Call the sort method to manually sort.
        LvDCs.Sort()
        ' Set the ListViewItemSorter property to a new ListViewItemComparer
        ' object. Setting this property immediately sorts the
        ' ListView using the ListViewItemComparer object.
        LvDCs.ListViewItemSorter = New ListViewItemComparer(e.Column, LvDCs.Sorting)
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

    Private Sub PropertiesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PropertiesToolStripMenuItem.Click
        ' The first selected item's DomainController, kept in Tag, is passed through
        ' EasyADShared.ADDCObject for the properties dialog to read.
        If LvDCs.SelectedItems.Count = 0 Then Exit Sub
        EasyADShared.ADDCObject = LvDCs.SelectedItems(0).Tag
        EasyADDCProperties.ShowDialog()
    End Sub


    Private Sub ButCopy_Click(sender As Object, e As EventArgs) Handles ButCopy.Click
        EasyADShared.CopyListViewToClipBoard(LvDCs)
    End Sub

    Private Sub BwDCs_DoWork(sender As Object, e As DoWorkEventArgs) Handles BwDCs.DoWork
        If EasyADShared.DCView = EasyADShared.ADForestOrDomain.Domain Then
            For Each dc As DomainController In EasyADShared.ADDomain.DomainControllers
                ' An exception while reading one controller skips it, and the loop continues with
                ' the next.
                Try
                    LviDC = New ListViewItem()
                    LviDC.Text = dc.Name
                    LviDC.SubItems.Add(dc.SiteName)
                    ' Role names are joined with a trailing space, for example "PdcRole RidRole ".
                    Dim roles As String = ""
                    For Each role As ActiveDirectoryRole In dc.Roles
                        roles += role.ToString & " "
                    Next
                    LviDC.SubItems.Add(roles)
                    LviDC.SubItems.Add(dc.IPAddress)
                    LviDC.SubItems.Add(dc.OSVersion)
                    LviDC.ImageIndex = 0
                    LviDC.Tag = dc

                    ' The progress value is unused; the event only signals that LviDC is ready.
                    BwDCs.ReportProgress(0)
                    ' Waits until ProgressChanged clears LviDC, so each item is added before the
                    ' field is overwritten.
                    While Not IsNothing(LviDC)
                        Application.DoEvents()
                    End While
                Catch ex As Exception
                End Try
            Next
        End If
        If EasyADShared.DCView = EasyADShared.ADForestOrDomain.Forest Then
            ' Walks each domain of the forest and fills rows the same way as the domain branch.
            For Each domain As Domain In EasyADShared.ADForest.Domains
                For Each dc As DomainController In domain.DomainControllers
                    Try
                        LviDC = New ListViewItem()
                        LviDC.Text = dc.Name
                        LviDC.SubItems.Add(dc.SiteName)
                        Dim roles As String = ""
                        For Each role As ActiveDirectoryRole In dc.Roles
                            roles += role.ToString & " "
                        Next
                        LviDC.SubItems.Add(roles)
                        LviDC.SubItems.Add(dc.IPAddress)
                        LviDC.SubItems.Add(dc.OSVersion)
                        LviDC.ImageIndex = 0
                        LviDC.Tag = dc

                        BwDCs.ReportProgress(0)
                        While Not IsNothing(LviDC)
                            Application.DoEvents()
                        End While
                    Catch ex As Exception
                    End Try
                Next
            Next
        End If

    End Sub

    Private Sub BwDCs_RunWorkerCompleted(sender As Object, e As RunWorkerCompletedEventArgs) Handles BwDCs.RunWorkerCompleted
        EnableButtons()
        Spinner.Visible = False
        ' e.Error holds an exception that escaped DoWork, such as one from enumerating domains
        ' outside the per-controller Try.
        If e.Error IsNot Nothing Then
            MessageBox.Show(Me, e.Error.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

    Private Sub BwDCs_ProgressChanged(sender As Object, e As ProgressChangedEventArgs) Handles BwDCs.ProgressChanged
        ' Runs on the UI thread; clearing LviDC releases the worker's wait loop.
        LvDCs.Items.Add(LviDC)
        LviDC = Nothing
        Application.DoEvents()

    End Sub
End Class
