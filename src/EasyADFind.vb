''' <summary>
''' Searches the directory for entries whose common name or account name contains the typed text and
''' lists them, with copying, column sorting and a properties view for the selected entry. Find
''' disables the inputs and starts BwFind with the text; its DoWork builds an escaped LDAP filter,
''' and for each hit converts the entry to a ListViewItem, hands it over through the shared
''' LviResult field and waits until ProgressChanged has added it and cleared the field.
''' RunWorkerCompleted re-enables the controls and shows any error the search raised.
''' </summary>
Public Class EasyADFind
    ''' <summary>
    ''' -1 matches no column index, so the first header click is always treated as a new column and
    ''' sorts ascending.
    ''' </summary>
    Private sortColumn As Integer = -1
    Private LviResult As ListViewItem

	Private Sub EasyADFind_Shown(sender As Object, e As System.EventArgs) Handles Me.Shown
		TxtFind.Text = ""
		LvResults.Items.Clear()
	End Sub

	Private Sub ButFind_Click(sender As System.Object, e As System.EventArgs) Handles ButFind.Click
		Spinner.Visible = True
		ButFind.Enabled = False
		ButCopy.Enabled = False
		ButOK.Enabled = False
		TxtFind.Enabled = False
		LvResults.Items.Clear()
		BwFind.RunWorkerAsync(TxtFind.Text)
	End Sub

	Private Sub ButOK_Click(sender As System.Object, e As System.EventArgs) Handles ButOK.Click
		Me.Close()
	End Sub

	Private Sub PropertiesToolStripMenuItem1_Click(sender As System.Object, e As System.EventArgs) Handles PropertiesToolStripMenuItem1.Click
		' A nonzero count converts to True, so this runs only when a row is selected.
		If LvResults.SelectedItems.Count Then
			' Each row's Tag holds the entry path, which is reopened here before the modal
			' properties dialog is shown.
			ADObject = GetDirectoryEntry(LvResults.SelectedItems(0).Tag.ToString)
			EasyADProperties.ShowDialog()
		End If
	End Sub

	' Escapes the characters that would change the structure of an LDAP filter; * stays a wildcard.
	Private Function EscapeLdapFilterValue(Value As String) As String
		If String.IsNullOrEmpty(Value) Then Return ""
		' Backslash is replaced first so the backslashes added by later replacements are not
		' escaped again; for example "a(b" becomes "a\28b".
		Return Value.Replace("\", "\5c").Replace("(", "\28").Replace(")", "\29").Replace(ChrW(0), "\00")
	End Function

	Private Sub BwFind_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BwFind.DoWork
		Dim ADDirectoryEntry As System.DirectoryServices.DirectoryEntry = GetDirectoryEntry(ADDomain.GetDirectoryEntry.Path)
		Dim SearchText As String = EscapeLdapFilterValue(CStr(e.Argument))
		' For "jo" the filter is (|(&(objectClass=person)(cn=*jo*))(sAMAccountName=*jo*)),
		' matching persons by name or any object by account name.
		Dim ADDirectorySearcher As New System.DirectoryServices.DirectorySearcher(ADDirectoryEntry, "(|(&(objectClass=person)(cn=*" & SearchText & "*))(sAMAccountName=*" & SearchText & "*))")
		Dim ADSearchResCollection As System.DirectoryServices.SearchResultCollection = ADDirectorySearcher.FindAll
		For Each ADSearchRes As System.DirectoryServices.SearchResult In ADSearchResCollection
			Dim ADObject As System.DirectoryServices.DirectoryEntry = GetDirectoryEntry(ADSearchRes.Path)
			LviResult = DirectoryEntryToListViewItem(ADObject)
			' The event's percentage is unused; the report only signals that LviResult holds the
			' next item.
			BwFind.ReportProgress(0)
			' The loop spins until ProgressChanged sets LviResult to Nothing, so one item is in
			' flight at a time and the field is not overwritten before it is added.
			While Not IsNothing(LviResult)
				Application.DoEvents()
			End While
			ADObject.Dispose()
		Next
		ADSearchResCollection.Dispose()
		ADDirectorySearcher.Dispose()
		ADDirectoryEntry.Dispose()
	End Sub

	Private Sub BwFind_ProgressChanged(sender As Object, e As System.ComponentModel.ProgressChangedEventArgs) Handles BwFind.ProgressChanged
		LvResults.Items.Add(LviResult)
		' Clearing the field releases the worker waiting in DoWork.
		LviResult = Nothing
		Application.DoEvents()
	End Sub

	Private Sub BwFind_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BwFind.RunWorkerCompleted
		Spinner.Visible = False
		ButFind.Enabled = True
		ButCopy.Enabled = True
		ButOK.Enabled = True
		TxtFind.Enabled = True
		If e.Error IsNot Nothing Then
			MessageBox.Show(Me, e.Error.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
		End If
	End Sub

	Private Sub ButCopy_Click(sender As System.Object, e As System.EventArgs) Handles ButCopy.Click
		CopyListViewToClipBoard(LvResults)
	End Sub

	Private Sub LvResults_ColumnClick(sender As System.Object, e As System.Windows.Forms.ColumnClickEventArgs) Handles LvResults.ColumnClick
		' Determine whether the column is already the column that is being sorted.
		If (e.Column <> sortColumn) Then
			' If this is a new column, set the sort column to this column.
			sortColumn = e.Column
			' Set the sort order to ascending by default.
			LvResults.Sorting = System.Windows.Forms.SortOrder.Ascending
		Else
			' If the column is already the sort column, reverse the sort order.
			If LvResults.Sorting = System.Windows.Forms.SortOrder.Ascending Then
				LvResults.Sorting = System.Windows.Forms.SortOrder.Descending
			Else
				LvResults.Sorting = System.Windows.Forms.SortOrder.Ascending
			End If
		End If
		' Perform the sort with these new sort options.
		LvResults.Sort()

		' The comparer gets the clicked column and the order just chosen above.
		LvResults.ListViewItemSorter = New ListViewItemComparer(e.Column, LvResults.Sorting)
	End Sub

End Class
