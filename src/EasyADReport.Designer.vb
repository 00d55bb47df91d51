<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EasyADReport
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(EasyADReport))
        Me.LvReport = New System.Windows.Forms.ListView()
        Me.ButOK = New System.Windows.Forms.Button()
        Me.BwReport = New System.ComponentModel.BackgroundWorker()
        Me.ButCopy = New System.Windows.Forms.Button()
        Me.ColName = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColType = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColDescription = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.EasyADImageList = New System.Windows.Forms.ImageList(Me.components)
        Me.ConLV = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.PropertiesToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Spinner = New System.Windows.Forms.PictureBox()
        Me.ConLV.SuspendLayout()
        CType(Me.Spinner, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LvReport
        '
        Me.LvReport.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColName, Me.ColType, Me.ColDescription})
        Me.LvReport.ContextMenuStrip = Me.ConLV
        Me.LvReport.HideSelection = False
        Me.LvReport.Location = New System.Drawing.Point(12, 12)
        Me.LvReport.Name = "LvReport"
        Me.LvReport.Size = New System.Drawing.Size(776, 372)
        Me.LvReport.SmallImageList = Me.EasyADImageList
        Me.LvReport.TabIndex = 0
        Me.LvReport.UseCompatibleStateImageBehavior = False
        Me.LvReport.View = System.Windows.Forms.View.Details
        '
        'ButOK
        '
        Me.ButOK.Location = New System.Drawing.Point(713, 415)
        Me.ButOK.Name = "ButOK"
        Me.ButOK.Size = New System.Drawing.Size(75, 23)
        Me.ButOK.TabIndex = 5
        Me.ButOK.Text = "OK"
        Me.ButOK.UseVisualStyleBackColor = True
        '
        'BwReport
        '
        Me.BwReport.WorkerReportsProgress = True
        '
        'ButCopy
        '
        Me.ButCopy.Location = New System.Drawing.Point(12, 415)
        Me.ButCopy.Name = "ButCopy"
        Me.ButCopy.Size = New System.Drawing.Size(75, 23)
        Me.ButCopy.TabIndex = 15
        Me.ButCopy.Text = "Copy"
        Me.ButCopy.UseVisualStyleBackColor = True
        '
        'ColName
        '
        Me.ColName.Text = "Name"
        Me.ColName.Width = 180
        '
        'ColType
        '
        Me.ColType.Text = "Type"
        Me.ColType.Width = 120
        '
        'ColDescription
        '
        Me.ColDescription.Text = "Description"
        Me.ColDescription.Width = 400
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
        'Spinner
        '
        Me.Spinner.Image = My.Resources.Resources.spinner
        Me.Spinner.Location = New System.Drawing.Point(376, 390)
        Me.Spinner.Name = "Spinner"
        Me.Spinner.Size = New System.Drawing.Size(48, 48)
        Me.Spinner.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Spinner.TabIndex = 14
        Me.Spinner.TabStop = False
        Me.Spinner.Visible = False
        '
        'EasyADReport
        '
        Me.AcceptButton = Me.ButOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(800, 450)
        Me.Controls.Add(Me.ButCopy)
        Me.Controls.Add(Me.Spinner)
        Me.Controls.Add(Me.ButOK)
        Me.Controls.Add(Me.LvReport)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "EasyADReport"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Report"
        Me.ConLV.ResumeLayout(False)
        CType(Me.Spinner, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LvReport As System.Windows.Forms.ListView
    Friend WithEvents ButOK As System.Windows.Forms.Button
    Friend WithEvents BwReport As System.ComponentModel.BackgroundWorker
    Friend WithEvents ButCopy As System.Windows.Forms.Button
    Friend WithEvents Spinner As System.Windows.Forms.PictureBox
    Friend WithEvents ColName As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColType As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColDescription As System.Windows.Forms.ColumnHeader
    Friend WithEvents EasyADImageList As System.Windows.Forms.ImageList
    Friend WithEvents ConLV As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents PropertiesToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
End Class
