<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EasyADFind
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(EasyADFind))
        Me.TxtFind = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ButFind = New System.Windows.Forms.Button()
        Me.LvResults = New System.Windows.Forms.ListView()
        Me.ColName = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColType = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ConLV = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.PropertiesToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.EasyADImageList = New System.Windows.Forms.ImageList(Me.components)
        Me.ButOK = New System.Windows.Forms.Button()
        Me.BwFind = New System.ComponentModel.BackgroundWorker()
        Me.ButCopy = New System.Windows.Forms.Button()
        Me.Spinner = New System.Windows.Forms.PictureBox()
        Me.ConLV.SuspendLayout()
        CType(Me.Spinner, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TxtFind
        '
        Me.TxtFind.Location = New System.Drawing.Point(12, 25)
        Me.TxtFind.Name = "TxtFind"
        Me.TxtFind.Size = New System.Drawing.Size(329, 20)
        Me.TxtFind.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(30, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Find:"
        '
        'ButFind
        '
        Me.ButFind.Location = New System.Drawing.Point(347, 25)
        Me.ButFind.Name = "ButFind"
        Me.ButFind.Size = New System.Drawing.Size(75, 23)
        Me.ButFind.TabIndex = 2
        Me.ButFind.Text = "Find"
        Me.ButFind.UseVisualStyleBackColor = True
        '
        'LvResults
        '
        Me.LvResults.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColName, Me.ColType})
        Me.LvResults.ContextMenuStrip = Me.ConLV
        Me.LvResults.HideSelection = False
        Me.LvResults.Location = New System.Drawing.Point(12, 51)
        Me.LvResults.Name = "LvResults"
        Me.LvResults.Size = New System.Drawing.Size(410, 344)
        Me.LvResults.SmallImageList = Me.EasyADImageList
        Me.LvResults.TabIndex = 3
        Me.LvResults.UseCompatibleStateImageBehavior = False
        Me.LvResults.View = System.Windows.Forms.View.Details
        '
        'ColName
        '
        Me.ColName.Text = "Name"
        Me.ColName.Width = 200
        '
        'ColType
        '
        Me.ColType.Text = "Type"
        Me.ColType.Width = 200
        '
        'ConLV
        '
        Me.ConLV.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PropertiesToolStripMenuItem1})
        Me.ConLV.Name = "ConLV"
        Me.ConLV.Size = New System.Drawing.Size(128, 26)
        '
        'PropertiesToolStripMenuItem1
        '
        Me.PropertiesToolStripMenuItem1.Name = "PropertiesToolStripMenuItem1"
        Me.PropertiesToolStripMenuItem1.Size = New System.Drawing.Size(127, 22)
        Me.PropertiesToolStripMenuItem1.Text = "Properties"
        '
        'EasyADImageList
        '
        Me.EasyADImageList.ImageStream = CType(resources.GetObject("EasyADImageList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.EasyADImageList.TransparentColor = System.Drawing.Color.Transparent
        Me.EasyADImageList.Images.SetKeyName(0, "server_client.png")
        Me.EasyADImageList.Images.SetKeyName(1, "folder.png")
        Me.EasyADImageList.Images.SetKeyName(2, "folder_cubes.png")
        Me.EasyADImageList.Images.SetKeyName(3, "folder_open.png")
        Me.EasyADImageList.Images.SetKeyName(4, "workstation.png")
        Me.EasyADImageList.Images.SetKeyName(5, "user.png")
        Me.EasyADImageList.Images.SetKeyName(6, "users5.png")
        Me.EasyADImageList.Images.SetKeyName(7, "window_earth.png")
        Me.EasyADImageList.Images.SetKeyName(8, "server2.png")
        Me.EasyADImageList.Images.SetKeyName(9, "rack_servers.png")
        Me.EasyADImageList.Images.SetKeyName(10, "server_earth.png")
        Me.EasyADImageList.Images.SetKeyName(11, "window_gear.png")
        Me.EasyADImageList.Images.SetKeyName(12, "folder_network.png")
        Me.EasyADImageList.Images.SetKeyName(13, "printer_network.png")
        '
        'ButOK
        '
        Me.ButOK.Location = New System.Drawing.Point(347, 426)
        Me.ButOK.Name = "ButOK"
        Me.ButOK.Size = New System.Drawing.Size(75, 23)
        Me.ButOK.TabIndex = 4
        Me.ButOK.Text = "OK"
        Me.ButOK.UseVisualStyleBackColor = True
        '
        'BwFind
        '
        Me.BwFind.WorkerReportsProgress = True
        '
        'ButCopy
        '
        Me.ButCopy.Location = New System.Drawing.Point(12, 426)
        Me.ButCopy.Name = "ButCopy"
        Me.ButCopy.Size = New System.Drawing.Size(75, 23)
        Me.ButCopy.TabIndex = 12
        Me.ButCopy.Text = "Copy"
        Me.ButCopy.UseVisualStyleBackColor = True
        '
        'Spinner
        '
        Me.Spinner.Image = CType(resources.GetObject("Spinner.Image"), System.Drawing.Image)
        Me.Spinner.Location = New System.Drawing.Point(192, 401)
        Me.Spinner.Name = "Spinner"
        Me.Spinner.Size = New System.Drawing.Size(48, 48)
        Me.Spinner.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Spinner.TabIndex = 10
        Me.Spinner.TabStop = False
        Me.Spinner.Visible = False
        '
        'EasyADFind
        '
        Me.AcceptButton = Me.ButFind
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(434, 461)
        Me.Controls.Add(Me.ButCopy)
        Me.Controls.Add(Me.Spinner)
        Me.Controls.Add(Me.ButOK)
        Me.Controls.Add(Me.LvResults)
        Me.Controls.Add(Me.ButFind)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TxtFind)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "EasyADFind"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Find"
        Me.ConLV.ResumeLayout(False)
        CType(Me.Spinner, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TxtFind As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ButFind As System.Windows.Forms.Button
    Friend WithEvents LvResults As System.Windows.Forms.ListView
    Friend WithEvents ColName As System.Windows.Forms.ColumnHeader
    Friend WithEvents ButOK As System.Windows.Forms.Button
    Friend WithEvents Spinner As System.Windows.Forms.PictureBox
    Friend WithEvents ColType As System.Windows.Forms.ColumnHeader
    Friend WithEvents EasyADImageList As System.Windows.Forms.ImageList
    Friend WithEvents ConLV As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents PropertiesToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BwFind As System.ComponentModel.BackgroundWorker
    Friend WithEvents ButCopy As System.Windows.Forms.Button
End Class
