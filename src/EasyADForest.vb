Imports System.DirectoryServices.ActiveDirectory
Public Class EasyADForest

    Private Sub EasyADForest_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        'Clear the contents of the TreeView.
        TvForest.Nodes.Clear()

        'Show the wait spinner
        Spinner.Visible = True

        'Refresh and process events between the main form and the spinner animation until completed.
        Me.Refresh()
        ' The directory calls below run on the UI thread, so the spinner must be painted now or it
        ' will not appear before they block.
        Application.DoEvents()

        'Create the root Node
        Dim NewNode As New TreeNode
        NewNode.Text = EasyADShared.ADForest.Name
        TvForest.Nodes.Add(NewNode)

        Try
            'Create a child node for each trust relationship
            For Each objChildTrust As TrustRelationshipInformation In EasyADShared.ADForest.GetAllTrustRelationships()
                Dim TrustNode As New TreeNode
                TrustNode.Text = objChildTrust.TargetName.ToString
                TrustNode.ToolTipText = objChildTrust.TrustType.ToString & " - " & objChildTrust.TrustDirection.ToString
                ' Image 1 marks trust nodes, and domain nodes keep the tree's default image 0.
                TrustNode.ImageIndex = 1
                TrustNode.SelectedImageIndex = 1
                NewNode.Nodes.Add(TrustNode)
            Next
        Catch ex As Exception
            MessageBox.Show(Me, ex.Message, "Trust Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        'Load the child domains of the forest root, and each further domain tree under a node of its own
        For Each objChildDomain As Domain In EasyADShared.ADForest.Domains
            If IsNothing(objChildDomain.Parent) Then
                Dim TreeRoot As TreeNode = NewNode
                If objChildDomain.Name <> EasyADShared.ADForest.Name Then TreeRoot = NewNode.Nodes.Add(objChildDomain.Name)
                LoadChildren(TreeRoot, objChildDomain)
            End If
        Next

        'Expand the root node.
        NewNode.Expand()

        'Hide the wait spinner
        Spinner.Visible = False
    End Sub

    ''' <summary>
    ''' Under each domain, its trust nodes come first and its child domains follow, recursing to any
    ''' depth.
    ''' </summary>
    Private Sub LoadChildren(ByVal node As TreeNode, ByVal dom As Domain)
        For Each objChildDomain As Domain In dom.Children
            Dim childNode As New TreeNode
            ' A failed trust lookup is reported, but the domain node and its child domains are
            ' still added.
            Try
                For Each objChildTrust As TrustRelationshipInformation In objChildDomain.GetAllTrustRelationships()
                    Dim TrustNode As New TreeNode
                    TrustNode.Text = objChildTrust.TargetName.ToString
                    TrustNode.ToolTipText = objChildTrust.TrustType.ToString & " - " & objChildTrust.TrustDirection.ToString
                    TrustNode.ImageIndex = 1
                    TrustNode.SelectedImageIndex = 1
                    childNode.Nodes.Add(TrustNode)
                Next
            Catch ex As Exception
                MessageBox.Show(Me, ex.Message, "Trust Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
            childNode.Text = objChildDomain.Name
            LoadChildren(childNode, objChildDomain)
            node.Nodes.Add(childNode)
        Next
    End Sub

    Private Sub ButOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButOK.Click
        Close()
    End Sub

    ''' <summary>
    ''' The chosen text may be the forest name, a domain name or a trust target name.
    ''' </summary>
    Private Sub ConnectToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConnectToolStripMenuItem.Click
        'Return the selected node.
        EasyADShared.StrClickedDomain = TvForest.SelectedNode.Text
        'Close the forest form.
        Close()
    End Sub

    ''' <summary>
    ''' A right-click does not select a TreeView node on its own, so this keeps the Connect menu
    ''' acting on the node under the mouse.
    ''' </summary>
    Private Sub TvForest_NodeMouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles TvForest.NodeMouseClick
        If e.Button = MouseButtons.Right Then
            'Select the node that was clicked
            TvForest.SelectedNode = e.Node
        End If
    End Sub
End Class
