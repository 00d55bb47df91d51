<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EasyADUpdate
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(EasyADUpdate))
        Me.Message = New System.Windows.Forms.Label()
        Me.LorveNoLink = New System.Windows.Forms.LinkLabel()
        Me.SuspendLayout()
        '
        'Message
        '
        Me.Message.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Message.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Message.Location = New System.Drawing.Point(0, 0)
        Me.Message.Name = "Message"
        Me.Message.Size = New System.Drawing.Size(384, 161)
        Me.Message.TabIndex = 0
        Me.Message.Text = "Checking for update"
        Me.Message.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LorveNoLink
        '
        Me.LorveNoLink.Location = New System.Drawing.Point(0, 118)
        Me.LorveNoLink.Name = "LorveNoLink"
        Me.LorveNoLink.Size = New System.Drawing.Size(382, 23)
        Me.LorveNoLink.TabIndex = 1
        Me.LorveNoLink.TabStop = True
        Me.LorveNoLink.Text = "Visit www.lorveno.example to download the latest version"
        Me.LorveNoLink.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.LorveNoLink.Visible = False
        '
        'EasyADUpdate
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(384, 161)
        Me.Controls.Add(Me.LorveNoLink)
        Me.Controls.Add(Me.Message)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "EasyADUpdate"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "EasyAD Update"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Message As System.Windows.Forms.Label
    Friend WithEvents LorveNoLink As System.Windows.Forms.LinkLabel
End Class
