''' <summary>
''' Lists the trust relationships of the shared domain or forest each time the window is shown,
''' choosing which one by EasyADShared.TRView and adding one row per trust with its source, target,
''' direction and type. A spinner stays visible during the load, and any failure is reported in a
''' message box and closes the window. The copy button passes the filled list to a shared clipboard
''' helper.
''' </summary>
Public Class EasyADTrusts

    Private Sub ButOK_Click(sender As Object, e As EventArgs) Handles ButOK.Click

        Me.Close()

    End Sub

    Private Sub EasyADTrusts_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown

        ' Clearing first stops a repeated showing from duplicating rows, and Refresh with DoEvents
        ' paints the spinner before the directory query blocks the UI thread.
        LvTrusts.Items.Clear()
        Spinner.Visible = True
        Me.Refresh()
        System.Windows.Forms.Application.DoEvents()

        Try
            ' Populate the list
            If (EasyADShared.TRView = EasyADShared.ADForestOrDomain.Domain) Then
                For Each aTrust As System.DirectoryServices.ActiveDirectory.TrustRelationshipInformation In EasyADShared.ADDomain.GetAllTrustRelationships
                    Dim anItem As New ListViewItem
                    anItem.Text = aTrust.SourceName.ToString
                    anItem.SubItems.Add(aTrust.TargetName.ToString)
                    anItem.SubItems.Add(aTrust.TrustDirection.ToString)
                    anItem.SubItems.Add(aTrust.TrustType.ToString)
                    LvTrusts.Items.Add(anItem)
                Next
            End If
            If (EasyADShared.TRView = EasyADShared.ADForestOrDomain.Forest) Then
                For Each aTrust As System.DirectoryServices.ActiveDirectory.TrustRelationshipInformation In EasyADShared.ADForest.GetAllTrustRelationships
                    Dim anItem As New ListViewItem
                    anItem.Text = aTrust.SourceName.ToString
                    anItem.SubItems.Add(aTrust.TargetName.ToString)
                    anItem.SubItems.Add(aTrust.TrustDirection.ToString)
                    anItem.SubItems.Add(aTrust.TrustType.ToString)
                    LvTrusts.Items.Add(anItem)
                Next
            End If

        Catch ex As Exception
            MessageBox.Show(Me, ex.Message, "Trust Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' Closing here does not end the method, so the spinner line below still runs.
            Me.Close()
        End Try

        Spinner.Visible = False

    End Sub

    Private Sub ButCopy_Click(sender As Object, e As EventArgs) Handles ButCopy.Click

        EasyADShared.CopyListViewToClipBoard(LvTrusts)

    End Sub

End Class
