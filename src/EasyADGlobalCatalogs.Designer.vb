<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EasyADGlobalCatalogs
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(EasyADGlobalCatalogs))
        Me.ButRefresh = New System.Windows.Forms.Button()
        Me.ButOK = New System.Windows.Forms.Button()
        Me.LvGCs = New System.Windows.Forms.ListView()
        Me.ColName = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColSite = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColRoles = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.EasyADImageList = New System.Windows.Forms.ImageList(Me.components)
        Me.ButCopy = New System.Windows.Forms.Button()
        Me.BwGCs = New System.ComponentModel.BackgroundWorker()
        Me.ColIP = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Spinner = New System.Windows.Forms.PictureBox()
        CType(Me.Spinner, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ButRefresh
        '
        Me.ButRefresh.Location = New System.Drawing.Point(12, 401)
        Me.ButRefresh.Name = "ButRefresh"
        Me.ButRefresh.Size = New System.Drawing.Size(75, 23)
        Me.ButRefresh.TabIndex = 5
        Me.ButRefresh.Text = "Refresh"
        Me.ButRefresh.UseVisualStyleBackColor = True
        '
        'ButOK
        '
        Me.ButOK.Location = New System.Drawing.Point(497, 426)
        Me.ButOK.Name = "ButOK"
        Me.ButOK.Size = New System.Drawing.Size(75, 23)
        Me.ButOK.TabIndex = 4
        Me.ButOK.Text = "OK"
        Me.ButOK.UseVisualStyleBackColor = True
        '
        'LvGCs
        '
        Me.LvGCs.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColName, Me.ColSite, Me.ColRoles, Me.ColIP})
        Me.LvGCs.HideSelection = False
        Me.LvGCs.Location = New System.Drawing.Point(12, 12)
        Me.LvGCs.Name = "LvGCs"
        Me.LvGCs.Size = New System.Drawing.Size(560, 383)
        Me.LvGCs.SmallImageList = Me.EasyADImageList
        Me.LvGCs.TabIndex = 3
        Me.LvGCs.UseCompatibleStateImageBehavior = False
        Me.LvGCs.View = System.Windows.Forms.View.Details
        '
        'ColName
        '
        Me.ColName.Text = "Name"
        Me.ColName.Width = 180
        '
        'ColSite
        '
        Me.ColSite.Text = "Site"
        Me.ColSite.Width = 100
        '
        'ColRoles
        '
        Me.ColRoles.Text = "Roles"
        Me.ColRoles.Width = 160
        '
        'EasyADImageList
        '
        Me.EasyADImageList.ImageStream = CType(resources.GetObject("EasyADImageList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.EasyADImageList.TransparentColor = System.Drawing.Color.Transparent
        Me.EasyADImageList.Images.SetKeyName(0, "server2.png")
        '
        'ButCopy
        '
        Me.ButCopy.Location = New System.Drawing.Point(12, 426)
        Me.ButCopy.Name = "ButCopy"
        Me.ButCopy.Size = New System.Drawing.Size(75, 23)
        Me.ButCopy.TabIndex = 13
        Me.ButCopy.Text = "Copy"
        Me.ButCopy.UseVisualStyleBackColor = True
        '
        'BwGCs
        '
        Me.BwGCs.WorkerReportsProgress = True
        '
        'ColIP
        '
        Me.ColIP.Text = "IP"
        Me.ColIP.Width = 120
        '
        'Spinner
        '
        Me.Spinner.Image = My.Resources.Resources.spinner
        Me.Spinner.Location = New System.Drawing.Point(268, 401)
        Me.Spinner.Name = "Spinner"
        Me.Spinner.Size = New System.Drawing.Size(48, 48)
        Me.Spinner.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Spinner.TabIndex = 12
        Me.Spinner.TabStop = False
        Me.Spinner.Visible = False
        '
        'EasyADGlobalCatalogs
        '
        Me.AcceptButton = Me.ButOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(584, 461)
        Me.Controls.Add(Me.ButCopy)
        Me.Controls.Add(Me.ButRefresh)
        Me.Controls.Add(Me.ButOK)
        Me.Controls.Add(Me.LvGCs)
        Me.Controls.Add(Me.Spinner)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "EasyADGlobalCatalogs"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Global Catalogs"
        CType(Me.Spinner, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents ButRefresh As System.Windows.Forms.Button
    Friend WithEvents ButOK As System.Windows.Forms.Button
    Friend WithEvents LvGCs As System.Windows.Forms.ListView
    Friend WithEvents ColName As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColSite As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColRoles As System.Windows.Forms.ColumnHeader
    Friend WithEvents Spinner As System.Windows.Forms.PictureBox
    Friend WithEvents ButCopy As System.Windows.Forms.Button
    Friend WithEvents BwGCs As System.ComponentModel.BackgroundWorker
    Friend WithEvents EasyADImageList As System.Windows.Forms.ImageList
    Friend WithEvents ColIP As System.Windows.Forms.ColumnHeader

End Class
