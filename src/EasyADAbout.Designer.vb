<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EasyADAbout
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(EasyADAbout))
        Me.butOK = New System.Windows.Forms.Button()
        Me.lblVersion = New System.Windows.Forms.Label()
        Me.VisitLorveNo = New System.Windows.Forms.LinkLabel()
        Me.lblCopyright = New System.Windows.Forms.Label()
        Me.lblNonCommercial = New System.Windows.Forms.Label()
        Me.lblName = New System.Windows.Forms.Label()
        Me.lblQuestion = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.OrdersLorveNo = New System.Windows.Forms.LinkLabel()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'butOK
        '
        Me.butOK.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.butOK.Location = New System.Drawing.Point(284, 368)
        Me.butOK.Name = "butOK"
        Me.butOK.Size = New System.Drawing.Size(75, 23)
        Me.butOK.TabIndex = 38
        Me.butOK.Text = "OK"
        Me.butOK.UseVisualStyleBackColor = True
        '
        'lblVersion
        '
        Me.lblVersion.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVersion.Location = New System.Drawing.Point(146, 66)
        Me.lblVersion.Name = "lblVersion"
        Me.lblVersion.Size = New System.Drawing.Size(229, 18)
        Me.lblVersion.TabIndex = 37
        Me.lblVersion.Text = "Version: "
        '
        'VisitLorveNo
        '
        Me.VisitLorveNo.Location = New System.Drawing.Point(-2, 200)
        Me.VisitLorveNo.Name = "VisitLorveNo"
        Me.VisitLorveNo.Size = New System.Drawing.Size(377, 23)
        Me.VisitLorveNo.TabIndex = 36
        Me.VisitLorveNo.TabStop = True
        Me.VisitLorveNo.Text = "For more tools, utilities and information visit LorveNo online."
        Me.VisitLorveNo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblCopyright
        '
        Me.lblCopyright.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCopyright.Location = New System.Drawing.Point(-5, 319)
        Me.lblCopyright.Name = "lblCopyright"
        Me.lblCopyright.Size = New System.Drawing.Size(380, 29)
        Me.lblCopyright.TabIndex = 35
        Me.lblCopyright.Text = "© Copyright LorveNo 2020. All Rights Reserved."
        Me.lblCopyright.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblNonCommercial
        '
        Me.lblNonCommercial.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNonCommercial.Location = New System.Drawing.Point(150, 111)
        Me.lblNonCommercial.Name = "lblNonCommercial"
        Me.lblNonCommercial.Size = New System.Drawing.Size(225, 29)
        Me.lblNonCommercial.TabIndex = 34
        Me.lblNonCommercial.Text = "Free for Non-Commercial Use"
        Me.lblNonCommercial.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblName
        '
        Me.lblName.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblName.Location = New System.Drawing.Point(146, 44)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(229, 22)
        Me.lblName.TabIndex = 33
        Me.lblName.Text = "Easy Active Directory Browser"
        '
        'lblQuestion
        '
        Me.lblQuestion.Font = New System.Drawing.Font("Segoe UI Semibold", 14.25!, System.Drawing.FontStyle.Bold)
        Me.lblQuestion.Location = New System.Drawing.Point(146, 12)
        Me.lblQuestion.Name = "lblQuestion"
        Me.lblQuestion.Size = New System.Drawing.Size(229, 32)
        Me.lblQuestion.TabIndex = 32
        Me.lblQuestion.Text = "EasyAD"
        '
        'PictureBox1
        '
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox1.Image = My.Resources.Resources.server_client
        Me.PictureBox1.InitialImage = Nothing
        Me.PictureBox1.Location = New System.Drawing.Point(12, 12)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(128, 128)
        Me.PictureBox1.TabIndex = 31
        Me.PictureBox1.TabStop = False
        '
        'OrdersLorveNo
        '
        Me.OrdersLorveNo.Location = New System.Drawing.Point(-2, 254)
        Me.OrdersLorveNo.Name = "OrdersLorveNo"
        Me.OrdersLorveNo.Size = New System.Drawing.Size(377, 30)
        Me.OrdersLorveNo.TabIndex = 39
        Me.OrdersLorveNo.TabStop = True
        Me.OrdersLorveNo.Text = "For commercial pricing please contact" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "orders@lorveno.example"
        Me.OrdersLorveNo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'EasyADAbout
        '
        Me.AcceptButton = Me.butOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.butOK
        Me.ClientSize = New System.Drawing.Size(371, 403)
        Me.Controls.Add(Me.OrdersLorveNo)
        Me.Controls.Add(Me.butOK)
        Me.Controls.Add(Me.lblVersion)
        Me.Controls.Add(Me.VisitLorveNo)
        Me.Controls.Add(Me.lblCopyright)
        Me.Controls.Add(Me.lblNonCommercial)
        Me.Controls.Add(Me.lblName)
        Me.Controls.Add(Me.lblQuestion)
        Me.Controls.Add(Me.PictureBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "EasyADAbout"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "About"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents butOK As System.Windows.Forms.Button
    Friend WithEvents lblVersion As System.Windows.Forms.Label
    Friend WithEvents VisitLorveNo As System.Windows.Forms.LinkLabel
    Friend WithEvents lblCopyright As System.Windows.Forms.Label
    Friend WithEvents lblNonCommercial As System.Windows.Forms.Label
    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents lblQuestion As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents OrdersLorveNo As System.Windows.Forms.LinkLabel

End Class
