<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EasyADReplicationHealth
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(EasyADReplicationHealth))
        Me.ButCopy = New System.Windows.Forms.Button()
        Me.Spinner = New System.Windows.Forms.PictureBox()
        Me.ButOK = New System.Windows.Forms.Button()
        Me.LvReport = New System.Windows.Forms.ListView()
        Me.ColDC = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColSource = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColLastSyncMessage = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.BwReport = New System.ComponentModel.BackgroundWorker()
        Me.ColConsecutive = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColLastSuccess = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColTransportType = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColPartition = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColIP = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColSite = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        CType(Me.Spinner, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ButCopy
        '
        Me.ButCopy.Location = New System.Drawing.Point(12, 415)
        Me.ButCopy.Name = "ButCopy"
        Me.ButCopy.Size = New System.Drawing.Size(75, 23)
        Me.ButCopy.TabIndex = 19
        Me.ButCopy.Text = "Copy"
        Me.ButCopy.UseVisualStyleBackColor = True
        '
        'Spinner
        '
        Me.Spinner.Image = My.Resources.Resources.spinner
        Me.Spinner.Location = New System.Drawing.Point(376, 390)
        Me.Spinner.Name = "Spinner"
        Me.Spinner.Size = New System.Drawing.Size(48, 48)
        Me.Spinner.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Spinner.TabIndex = 18
        Me.Spinner.TabStop = False
        Me.Spinner.Visible = False
        '
        'ButOK
        '
        Me.ButOK.Location = New System.Drawing.Point(713, 415)
        Me.ButOK.Name = "ButOK"
        Me.ButOK.Size = New System.Drawing.Size(75, 23)
        Me.ButOK.TabIndex = 17
        Me.ButOK.Text = "OK"
        Me.ButOK.UseVisualStyleBackColor = True
        '
        'LvReport
        '
        Me.LvReport.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColDC, Me.ColIP, Me.ColSite, Me.ColSource, Me.ColLastSyncMessage, Me.ColConsecutive, Me.ColLastSuccess, Me.ColTransportType, Me.ColPartition})
        Me.LvReport.HideSelection = False
        Me.LvReport.Location = New System.Drawing.Point(12, 12)
        Me.LvReport.Name = "LvReport"
        Me.LvReport.Size = New System.Drawing.Size(776, 372)
        Me.LvReport.TabIndex = 16
        Me.LvReport.UseCompatibleStateImageBehavior = False
        Me.LvReport.View = System.Windows.Forms.View.Details
        '
        'ColDC
        '
        Me.ColDC.Text = "Domain Controller"
        Me.ColDC.Width = 120
        '
        'ColSource
        '
        Me.ColSource.Text = "Source Server"
        Me.ColSource.Width = 120
        '
        'ColLastSyncMessage
        '
        Me.ColLastSyncMessage.Text = "Last Sync Message"
        Me.ColLastSyncMessage.Width = 120
        '
        'BwReport
        '
        Me.BwReport.WorkerReportsProgress = True
        '
        'ColConsecutive
        '
        Me.ColConsecutive.Text = "Consecutive Failures"
        Me.ColConsecutive.Width = 40
        '
        'ColLastSuccess
        '
        Me.ColLastSuccess.Text = "Last Successful Sync"
        Me.ColLastSuccess.Width = 100
        '
        'ColTransportType
        '
        Me.ColTransportType.Text = "Transport Type"
        '
        'ColPartition
        '
        Me.ColPartition.Text = "Partition"
        '
        'ColIP
        '
        Me.ColIP.Text = "IP"
        '
        'ColSite
        '
        Me.ColSite.Text = "Site"
        '
        'EasyADReplicationHealth
        '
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
        Me.Name = "EasyADReplicationHealth"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Replication Health"
        CType(Me.Spinner, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ButCopy As System.Windows.Forms.Button
    Friend WithEvents Spinner As System.Windows.Forms.PictureBox
    Friend WithEvents ButOK As System.Windows.Forms.Button
    Friend WithEvents LvReport As System.Windows.Forms.ListView
    Friend WithEvents ColDC As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColSource As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColLastSyncMessage As System.Windows.Forms.ColumnHeader
    Friend WithEvents BwReport As System.ComponentModel.BackgroundWorker
    Friend WithEvents ColConsecutive As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColLastSuccess As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColTransportType As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColPartition As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColIP As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColSite As System.Windows.Forms.ColumnHeader
End Class
