<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EasyADDomainControllers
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(EasyADDomainControllers))
        Me.LvDCs = New System.Windows.Forms.ListView()
        Me.ColName = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColSite = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColRoles = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColIP = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ConLV = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.PropertiesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EasyADImageList = New System.Windows.Forms.ImageList(Me.components)
        Me.ButOK = New System.Windows.Forms.Button()
        Me.ButRefresh = New System.Windows.Forms.Button()
        Me.ButCopy = New System.Windows.Forms.Button()
        Me.BwDCs = New System.ComponentModel.BackgroundWorker()
        Me.Spinner = New System.Windows.Forms.PictureBox()
        Me.ColOS = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ConLV.SuspendLayout()
        CType(Me.Spinner, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LvDCs
        '
        Me.LvDCs.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColName, Me.ColSite, Me.ColRoles, Me.ColIP, Me.ColOS})
        Me.LvDCs.ContextMenuStrip = Me.ConLV
        Me.LvDCs.HideSelection = False
        Me.LvDCs.LargeImageList = Me.EasyADImageList
        Me.LvDCs.Location = New System.Drawing.Point(12, 12)
        Me.LvDCs.Name = "LvDCs"
        Me.LvDCs.Size = New System.Drawing.Size(510, 383)
        Me.LvDCs.SmallImageList = Me.EasyADImageList
        Me.LvDCs.TabIndex = 0
        Me.LvDCs.UseCompatibleStateImageBehavior = False
        Me.LvDCs.View = System.Windows.Forms.View.Details
        '
        'ColName
        '
        Me.ColName.Text = "Name"
        Me.ColName.Width = 120
        '
        'ColSite
        '
        Me.ColSite.Text = "Site"
        Me.ColSite.Width = 100
        '
        'ColRoles
        '
        Me.ColRoles.Text = "Roles"
        Me.ColRoles.Width = 120
        '
        'ColIP
        '
        Me.ColIP.Text = "IP"
        '
        'ConLV
        '
        Me.ConLV.BackColor = System.Drawing.Color.White
        Me.ConLV.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PropertiesToolStripMenuItem})
        Me.ConLV.Name = "ConTV"
        Me.ConLV.Size = New System.Drawing.Size(128, 26)
        '
        'PropertiesToolStripMenuItem
        '
        Me.PropertiesToolStripMenuItem.Name = "PropertiesToolStripMenuItem"
        Me.PropertiesToolStripMenuItem.Size = New System.Drawing.Size(127, 22)
        Me.PropertiesToolStripMenuItem.Text = "Properties"
        '
        'EasyADImageList
        '
        Me.EasyADImageList.ImageStream = CType(resources.GetObject("EasyADImageList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.EasyADImageList.TransparentColor = System.Drawing.Color.Transparent
        Me.EasyADImageList.Images.SetKeyName(0, "server2.png")
        '
        'ButOK
        '
        Me.ButOK.Location = New System.Drawing.Point(447, 426)
        Me.ButOK.Name = "ButOK"
        Me.ButOK.Size = New System.Drawing.Size(75, 23)
        Me.ButOK.TabIndex = 1
        Me.ButOK.Text = "OK"
        Me.ButOK.UseVisualStyleBackColor = True
        '
        'ButRefresh
        '
        Me.ButRefresh.Location = New System.Drawing.Point(12, 401)
        Me.ButRefresh.Name = "ButRefresh"
        Me.ButRefresh.Size = New System.Drawing.Size(75, 23)
        Me.ButRefresh.TabIndex = 2
        Me.ButRefresh.Text = "Refresh"
        Me.ButRefresh.UseVisualStyleBackColor = True
        '
        'ButCopy
        '
        Me.ButCopy.Location = New System.Drawing.Point(12, 426)
        Me.ButCopy.Name = "ButCopy"
        Me.ButCopy.Size = New System.Drawing.Size(75, 23)
        Me.ButCopy.TabIndex = 11
        Me.ButCopy.Text = "Copy"
        Me.ButCopy.UseVisualStyleBackColor = True
        '
        'BwDCs
        '
        Me.BwDCs.WorkerReportsProgress = True
        '
        'Spinner
        '
        Me.Spinner.Image = My.Resources.Resources.spinner
        Me.Spinner.Location = New System.Drawing.Point(250, 401)
        Me.Spinner.Name = "Spinner"
        Me.Spinner.Size = New System.Drawing.Size(48, 48)
        Me.Spinner.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Spinner.TabIndex = 10
        Me.Spinner.TabStop = False
        Me.Spinner.Visible = False
        '
        'ColOS
        '
        Me.ColOS.Text = "OS"
        Me.ColOS.Width = 100
        '
        'EasyADDomainControllers
        '
        Me.AcceptButton = Me.ButOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(534, 461)
        Me.Controls.Add(Me.ButCopy)
        Me.Controls.Add(Me.ButRefresh)
        Me.Controls.Add(Me.ButOK)
        Me.Controls.Add(Me.LvDCs)
        Me.Controls.Add(Me.Spinner)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "EasyADDomainControllers"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Domain Controllers"
        Me.ConLV.ResumeLayout(False)
        CType(Me.Spinner, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LvDCs As System.Windows.Forms.ListView
    Friend WithEvents ColName As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColRoles As System.Windows.Forms.ColumnHeader
    Friend WithEvents ButOK As System.Windows.Forms.Button
    Friend WithEvents ButRefresh As System.Windows.Forms.Button
    Friend WithEvents ColSite As System.Windows.Forms.ColumnHeader
    Friend WithEvents ConLV As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents PropertiesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EasyADImageList As System.Windows.Forms.ImageList
    Friend WithEvents Spinner As System.Windows.Forms.PictureBox
    Friend WithEvents ButCopy As System.Windows.Forms.Button
    Friend WithEvents BwDCs As System.ComponentModel.BackgroundWorker
    Friend WithEvents ColIP As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColOS As System.Windows.Forms.ColumnHeader
End Class
