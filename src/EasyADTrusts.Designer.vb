<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EasyADTrusts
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(EasyADTrusts))
        Me.LvTrusts = New System.Windows.Forms.ListView()
        Me.ColSource = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColDestination = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColDirection = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColType = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ButOK = New System.Windows.Forms.Button()
        Me.Spinner = New System.Windows.Forms.PictureBox()
        Me.ButCopy = New System.Windows.Forms.Button()
        CType(Me.Spinner, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LvTrusts
        '
        Me.LvTrusts.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColSource, Me.ColDestination, Me.ColDirection, Me.ColType})
        Me.LvTrusts.HideSelection = False
        Me.LvTrusts.Location = New System.Drawing.Point(12, 12)
        Me.LvTrusts.Name = "LvTrusts"
        Me.LvTrusts.Size = New System.Drawing.Size(460, 483)
        Me.LvTrusts.TabIndex = 0
        Me.LvTrusts.UseCompatibleStateImageBehavior = False
        Me.LvTrusts.View = System.Windows.Forms.View.Details
        '
        'ColSource
        '
        Me.ColSource.Text = "Source"
        Me.ColSource.Width = 120
        '
        'ColDestination
        '
        Me.ColDestination.Text = "Destination"
        Me.ColDestination.Width = 120
        '
        'ColDirection
        '
        Me.ColDirection.Text = "Direction"
        Me.ColDirection.Width = 100
        '
        'ColType
        '
        Me.ColType.Text = "Type"
        Me.ColType.Width = 100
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
        Me.Spinner.Image = My.Resources.Resources.spinner
        Me.Spinner.Location = New System.Drawing.Point(217, 501)
        Me.Spinner.Name = "Spinner"
        Me.Spinner.Size = New System.Drawing.Size(48, 48)
        Me.Spinner.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Spinner.TabIndex = 12
        Me.Spinner.TabStop = False
        Me.Spinner.Visible = False
        '
        'ButCopy
        '
        Me.ButCopy.Location = New System.Drawing.Point(12, 526)
        Me.ButCopy.Name = "ButCopy"
        Me.ButCopy.Size = New System.Drawing.Size(75, 23)
        Me.ButCopy.TabIndex = 13
        Me.ButCopy.Text = "Copy"
        Me.ButCopy.UseVisualStyleBackColor = True
        '
        'EasyADTrusts
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(484, 561)
        Me.Controls.Add(Me.ButCopy)
        Me.Controls.Add(Me.ButOK)
        Me.Controls.Add(Me.LvTrusts)
        Me.Controls.Add(Me.Spinner)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "EasyADTrusts"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Trusts"
        CType(Me.Spinner, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LvTrusts As System.Windows.Forms.ListView
    Friend WithEvents ButOK As System.Windows.Forms.Button
    Friend WithEvents ColSource As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColDestination As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColDirection As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColType As System.Windows.Forms.ColumnHeader
    Friend WithEvents Spinner As System.Windows.Forms.PictureBox
    Friend WithEvents ButCopy As System.Windows.Forms.Button
End Class
