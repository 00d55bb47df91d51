<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EasyADProperties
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(EasyADProperties))
        Me.TabProperties = New System.Windows.Forms.TabControl()
        Me.TabGeneral = New System.Windows.Forms.TabPage()
        Me.TxtSchema = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TxtPath = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TxtGUID = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TxtLDAPName = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TxtCanonicalName = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TxtObjectName = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TabAttributes = New System.Windows.Forms.TabPage()
        Me.ButCopy = New System.Windows.Forms.Button()
        Me.LvAttributes = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ButOK = New System.Windows.Forms.Button()
        Me.TabMember = New System.Windows.Forms.TabPage()
        Me.LvMember = New System.Windows.Forms.ListView()
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.TabMemberOf = New System.Windows.Forms.TabPage()
        Me.LvMemberOf = New System.Windows.Forms.ListView()
        Me.ColName = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColDescription = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.TabHidden = New System.Windows.Forms.TabControl()
        Me.TabProperties.SuspendLayout()
        Me.TabGeneral.SuspendLayout()
        Me.TabAttributes.SuspendLayout()
        Me.TabMember.SuspendLayout()
        Me.TabMemberOf.SuspendLayout()
        Me.TabHidden.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabProperties
        '
        Me.TabProperties.Controls.Add(Me.TabGeneral)
        Me.TabProperties.Controls.Add(Me.TabAttributes)
        Me.TabProperties.Location = New System.Drawing.Point(12, 12)
        Me.TabProperties.Name = "TabProperties"
        Me.TabProperties.SelectedIndex = 0
        Me.TabProperties.Size = New System.Drawing.Size(410, 508)
        Me.TabProperties.TabIndex = 0
        '
        'TabGeneral
        '
        Me.TabGeneral.Controls.Add(Me.TxtSchema)
        Me.TabGeneral.Controls.Add(Me.Label4)
        Me.TabGeneral.Controls.Add(Me.TxtPath)
        Me.TabGeneral.Controls.Add(Me.Label5)
        Me.TabGeneral.Controls.Add(Me.TxtGUID)
        Me.TabGeneral.Controls.Add(Me.Label6)
        Me.TabGeneral.Controls.Add(Me.TxtLDAPName)
        Me.TabGeneral.Controls.Add(Me.Label3)
        Me.TabGeneral.Controls.Add(Me.TxtCanonicalName)
        Me.TabGeneral.Controls.Add(Me.Label2)
        Me.TabGeneral.Controls.Add(Me.TxtObjectName)
        Me.TabGeneral.Controls.Add(Me.Label1)
        Me.TabGeneral.Location = New System.Drawing.Point(4, 22)
        Me.TabGeneral.Name = "TabGeneral"
        Me.TabGeneral.Padding = New System.Windows.Forms.Padding(3)
        Me.TabGeneral.Size = New System.Drawing.Size(402, 482)
        Me.TabGeneral.TabIndex = 0
        Me.TabGeneral.Text = "General"
        Me.TabGeneral.UseVisualStyleBackColor = True
        '
        'TxtSchema
        '
        Me.TxtSchema.Location = New System.Drawing.Point(131, 161)
        Me.TxtSchema.Name = "TxtSchema"
        Me.TxtSchema.ReadOnly = True
        Me.TxtSchema.Size = New System.Drawing.Size(251, 20)
        Me.TxtSchema.TabIndex = 11
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(16, 164)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(77, 13)
        Me.Label4.TabIndex = 10
        Me.Label4.Text = "Schema Class:"
        '
        'TxtPath
        '
        Me.TxtPath.Location = New System.Drawing.Point(131, 135)
        Me.TxtPath.Name = "TxtPath"
        Me.TxtPath.ReadOnly = True
        Me.TxtPath.Size = New System.Drawing.Size(251, 20)
        Me.TxtPath.TabIndex = 9
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(16, 138)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(32, 13)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "Path:"
        '
        'TxtGUID
        '
        Me.TxtGUID.Location = New System.Drawing.Point(131, 109)
        Me.TxtGUID.Name = "TxtGUID"
        Me.TxtGUID.ReadOnly = True
        Me.TxtGUID.Size = New System.Drawing.Size(251, 20)
        Me.TxtGUID.TabIndex = 7
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(16, 112)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(37, 13)
        Me.Label6.TabIndex = 6
        Me.Label6.Text = "GUID:"
        '
        'TxtLDAPName
        '
        Me.TxtLDAPName.Location = New System.Drawing.Point(131, 71)
        Me.TxtLDAPName.Name = "TxtLDAPName"
        Me.TxtLDAPName.ReadOnly = True
        Me.TxtLDAPName.Size = New System.Drawing.Size(251, 20)
        Me.TxtLDAPName.TabIndex = 5
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(16, 74)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(69, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "LDAP Name:"
        '
        'TxtCanonicalName
        '
        Me.TxtCanonicalName.Location = New System.Drawing.Point(131, 45)
        Me.TxtCanonicalName.Name = "TxtCanonicalName"
        Me.TxtCanonicalName.ReadOnly = True
        Me.TxtCanonicalName.Size = New System.Drawing.Size(251, 20)
        Me.TxtCanonicalName.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(16, 48)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(88, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Canonical Name:"
        '
        'TxtObjectName
        '
        Me.TxtObjectName.Location = New System.Drawing.Point(131, 19)
        Me.TxtObjectName.Name = "TxtObjectName"
        Me.TxtObjectName.ReadOnly = True
        Me.TxtObjectName.Size = New System.Drawing.Size(251, 20)
        Me.TxtObjectName.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(16, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(72, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Object Name:"
        '
        'TabAttributes
        '
        Me.TabAttributes.Controls.Add(Me.ButCopy)
        Me.TabAttributes.Controls.Add(Me.LvAttributes)
        Me.TabAttributes.Location = New System.Drawing.Point(4, 22)
        Me.TabAttributes.Name = "TabAttributes"
        Me.TabAttributes.Size = New System.Drawing.Size(402, 482)
        Me.TabAttributes.TabIndex = 2
        Me.TabAttributes.Text = "Attributes"
        Me.TabAttributes.UseVisualStyleBackColor = True
        '
        'ButCopy
        '
        Me.ButCopy.Location = New System.Drawing.Point(3, 453)
        Me.ButCopy.Name = "ButCopy"
        Me.ButCopy.Size = New System.Drawing.Size(75, 23)
        Me.ButCopy.TabIndex = 12
        Me.ButCopy.Text = "Copy"
        Me.ButCopy.UseVisualStyleBackColor = True
        '
        'LvAttributes
        '
        Me.LvAttributes.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2})
        Me.LvAttributes.HideSelection = False
        Me.LvAttributes.Location = New System.Drawing.Point(3, 3)
        Me.LvAttributes.Name = "LvAttributes"
        Me.LvAttributes.Size = New System.Drawing.Size(396, 444)
        Me.LvAttributes.TabIndex = 0
        Me.LvAttributes.UseCompatibleStateImageBehavior = False
        Me.LvAttributes.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Name"
        Me.ColumnHeader1.Width = 120
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Value"
        Me.ColumnHeader2.Width = 240
        '
        'ButOK
        '
        Me.ButOK.Location = New System.Drawing.Point(347, 526)
        Me.ButOK.Name = "ButOK"
        Me.ButOK.Size = New System.Drawing.Size(75, 23)
        Me.ButOK.TabIndex = 1
        Me.ButOK.Text = "OK"
        Me.ButOK.UseVisualStyleBackColor = True
        '
        'TabMember
        '
        Me.TabMember.Controls.Add(Me.LvMember)
        Me.TabMember.Location = New System.Drawing.Point(4, 22)
        Me.TabMember.Name = "TabMember"
        Me.TabMember.Size = New System.Drawing.Size(402, 482)
        Me.TabMember.TabIndex = 4
        Me.TabMember.Text = "Members"
        Me.TabMember.UseVisualStyleBackColor = True
        '
        'LvMember
        '
        Me.LvMember.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader3, Me.ColumnHeader4})
        Me.LvMember.HideSelection = False
        Me.LvMember.Location = New System.Drawing.Point(3, 3)
        Me.LvMember.Name = "LvMember"
        Me.LvMember.Size = New System.Drawing.Size(393, 473)
        Me.LvMember.TabIndex = 1
        Me.LvMember.UseCompatibleStateImageBehavior = False
        Me.LvMember.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Name"
        Me.ColumnHeader3.Width = 120
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Description"
        Me.ColumnHeader4.Width = 240
        '
        'TabMemberOf
        '
        Me.TabMemberOf.Controls.Add(Me.LvMemberOf)
        Me.TabMemberOf.Location = New System.Drawing.Point(4, 22)
        Me.TabMemberOf.Name = "TabMemberOf"
        Me.TabMemberOf.Padding = New System.Windows.Forms.Padding(3)
        Me.TabMemberOf.Size = New System.Drawing.Size(402, 482)
        Me.TabMemberOf.TabIndex = 1
        Me.TabMemberOf.Text = "Member Of"
        Me.TabMemberOf.UseVisualStyleBackColor = True
        '
        'LvMemberOf
        '
        Me.LvMemberOf.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColName, Me.ColDescription})
        Me.LvMemberOf.HideSelection = False
        Me.LvMemberOf.Location = New System.Drawing.Point(3, 3)
        Me.LvMemberOf.Name = "LvMemberOf"
        Me.LvMemberOf.Size = New System.Drawing.Size(393, 473)
        Me.LvMemberOf.TabIndex = 0
        Me.LvMemberOf.UseCompatibleStateImageBehavior = False
        Me.LvMemberOf.View = System.Windows.Forms.View.Details
        '
        'ColName
        '
        Me.ColName.Text = "Name"
        Me.ColName.Width = 120
        '
        'ColDescription
        '
        Me.ColDescription.Text = "Description"
        Me.ColDescription.Width = 240
        '
        'TabHidden
        '
        Me.TabHidden.Controls.Add(Me.TabMemberOf)
        Me.TabHidden.Controls.Add(Me.TabMember)
        Me.TabHidden.Location = New System.Drawing.Point(482, 12)
        Me.TabHidden.Name = "TabHidden"
        Me.TabHidden.SelectedIndex = 0
        Me.TabHidden.Size = New System.Drawing.Size(410, 508)
        Me.TabHidden.TabIndex = 2
        '
        'EasyADProperties
        '
        Me.AcceptButton = Me.ButOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(434, 561)
        Me.Controls.Add(Me.TabHidden)
        Me.Controls.Add(Me.ButOK)
        Me.Controls.Add(Me.TabProperties)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "EasyADProperties"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Properties"
        Me.TabProperties.ResumeLayout(False)
        Me.TabGeneral.ResumeLayout(False)
        Me.TabGeneral.PerformLayout()
        Me.TabAttributes.ResumeLayout(False)
        Me.TabMember.ResumeLayout(False)
        Me.TabMemberOf.ResumeLayout(False)
        Me.TabHidden.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TabProperties As System.Windows.Forms.TabControl
    Friend WithEvents TabGeneral As System.Windows.Forms.TabPage
    Friend WithEvents ButOK As System.Windows.Forms.Button
    Friend WithEvents TabAttributes As System.Windows.Forms.TabPage
    Friend WithEvents TxtLDAPName As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TxtCanonicalName As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TxtObjectName As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents LvAttributes As ListView
    Friend WithEvents ColumnHeader1 As ColumnHeader
    Friend WithEvents ColumnHeader2 As ColumnHeader
    Friend WithEvents TxtSchema As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents TxtPath As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents TxtGUID As TextBox
    Friend WithEvents Label6 As Label
    Friend WithEvents ButCopy As Button
    Friend WithEvents TabMember As TabPage
    Friend WithEvents LvMember As ListView
    Friend WithEvents ColumnHeader3 As ColumnHeader
    Friend WithEvents ColumnHeader4 As ColumnHeader
    Friend WithEvents TabMemberOf As TabPage
    Friend WithEvents LvMemberOf As ListView
    Friend WithEvents ColName As ColumnHeader
    Friend WithEvents ColDescription As ColumnHeader
    Friend WithEvents TabHidden As TabControl
End Class
