<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EasyADForest
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(EasyADForest))
        Me.TvForest = New System.Windows.Forms.TreeView()
        Me.ConForest = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ConnectToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EasyADImageList = New System.Windows.Forms.ImageList(Me.components)
        Me.ButOK = New System.Windows.Forms.Button()
        Me.Spinner = New System.Windows.Forms.PictureBox()
        Me.ConForest.SuspendLayout()
        CType(Me.Spinner, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TvForest
        '
        Me.TvForest.ContextMenuStrip = Me.ConForest
        Me.TvForest.ImageIndex = 0
        Me.TvForest.ImageList = Me.EasyADImageList
        Me.TvForest.Location = New System.Drawing.Point(12, 12)
        Me.TvForest.Name = "TvForest"
        Me.TvForest.SelectedImageIndex = 0
        Me.TvForest.ShowNodeToolTips = True
        Me.TvForest.Size = New System.Drawing.Size(460, 483)
        Me.TvForest.TabIndex = 0
        '
        'ConForest
        '
        Me.ConForest.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ConnectToolStripMenuItem})
        Me.ConForest.Name = "ConForest"
        Me.ConForest.Size = New System.Drawing.Size(120, 26)
        '
        'ConnectToolStripMenuItem
        '
        Me.ConnectToolStripMenuItem.Name = "ConnectToolStripMenuItem"
        Me.ConnectToolStripMenuItem.Size = New System.Drawing.Size(119, 22)
        Me.ConnectToolStripMenuItem.Text = "Connect"
        '
        'EasyADImageList
        '
        Me.EasyADImageList.ImageStream = CType(resources.GetObject("EasyADImageList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.EasyADImageList.TransparentColor = System.Drawing.Color.Transparent
        Me.EasyADImageList.Images.SetKeyName(0, "server_client.png")
        Me.EasyADImageList.Images.SetKeyName(1, "elements_tree.png")
        '
        'ButOK
        '
        Me.ButOK.Location = New System.Drawing.Point(397, 526)
        Me.ButOK.Name = "ButOK"
        Me.ButOK.Size = New System.Drawing.Size(75, 23)
        Me.ButOK.TabIndex = 1
        Me.ButOK.Text = "OK"
        Me.ButOK.UseVisualStyleBackColor = True
        '
        'Spinner
        '
        Me.Spinner.Image = Global.EasyAD.My.Resources.Resources.spinner
        Me.Spinner.Location = New System.Drawing.Point(218, 501)
        Me.Spinner.Name = "Spinner"
        Me.Spinner.Size = New System.Drawing.Size(48, 48)
        Me.Spinner.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Spinner.TabIndex = 11
        Me.Spinner.TabStop = False
        Me.Spinner.Visible = False
        '
        'EasyADForest
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(484, 561)
        Me.Controls.Add(Me.ButOK)
        Me.Controls.Add(Me.TvForest)
        Me.Controls.Add(Me.Spinner)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "EasyADForest"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Forest Heirarchy"
        Me.ConForest.ResumeLayout(False)
        CType(Me.Spinner, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TvForest As System.Windows.Forms.TreeView
    Friend WithEvents ButOK As System.Windows.Forms.Button
    Friend WithEvents EasyADImageList As System.Windows.Forms.ImageList
    Friend WithEvents ConForest As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ConnectToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Spinner As System.Windows.Forms.PictureBox
End Class
