<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EasyADDCProperties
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(EasyADDCProperties))
        Me.ButOK = New System.Windows.Forms.Button()
        Me.TabProperties = New System.Windows.Forms.TabControl()
        Me.TabGeneral = New System.Windows.Forms.TabPage()
        Me.LvRoles = New System.Windows.Forms.ListView()
        Me.ColRoles = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.TxtSite = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TxtOS = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TxtGC = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TxtIP = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TxtForest = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TxtDomain = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TxtObjectName = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TabAttributes = New System.Windows.Forms.TabPage()
        Me.LvAttributes = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.TabConnections = New System.Windows.Forms.TabPage()
        Me.ButCopyTo = New System.Windows.Forms.Button()
        Me.ButCopyFrom = New System.Windows.Forms.Button()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.LvRepTo = New System.Windows.Forms.ListView()
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader6 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Label8 = New System.Windows.Forms.Label()
        Me.LvRepFrom = New System.Windows.Forms.ListView()
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.TabReplication = New System.Windows.Forms.TabPage()
        Me.ButCopyReplication = New System.Windows.Forms.Button()
        Me.LvNeighbors = New System.Windows.Forms.ListView()
        Me.ColumnHeader7 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader8 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader9 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader10 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.TabProperties.SuspendLayout()
        Me.TabGeneral.SuspendLayout()
        Me.TabAttributes.SuspendLayout()
        Me.TabConnections.SuspendLayout()
        Me.TabReplication.SuspendLayout()
        Me.SuspendLayout()
        '
        'ButOK
        '
        Me.ButOK.Location = New System.Drawing.Point(347, 526)
        Me.ButOK.Name = "ButOK"
        Me.ButOK.Size = New System.Drawing.Size(75, 23)
        Me.ButOK.TabIndex = 3
        Me.ButOK.Text = "OK"
        Me.ButOK.UseVisualStyleBackColor = True
        '
        'TabProperties
        '
        Me.TabProperties.Controls.Add(Me.TabGeneral)
        Me.TabProperties.Controls.Add(Me.TabAttributes)
        Me.TabProperties.Controls.Add(Me.TabConnections)
        Me.TabProperties.Controls.Add(Me.TabReplication)
        Me.TabProperties.Location = New System.Drawing.Point(12, 12)
        Me.TabProperties.Name = "TabProperties"
        Me.TabProperties.SelectedIndex = 0
        Me.TabProperties.Size = New System.Drawing.Size(410, 508)
        Me.TabProperties.TabIndex = 2
        '
        'TabGeneral
        '
        Me.TabGeneral.Controls.Add(Me.LvRoles)
        Me.TabGeneral.Controls.Add(Me.TxtSite)
        Me.TabGeneral.Controls.Add(Me.Label7)
        Me.TabGeneral.Controls.Add(Me.TxtOS)
        Me.TabGeneral.Controls.Add(Me.Label4)
        Me.TabGeneral.Controls.Add(Me.TxtGC)
        Me.TabGeneral.Controls.Add(Me.Label5)
        Me.TabGeneral.Controls.Add(Me.TxtIP)
        Me.TabGeneral.Controls.Add(Me.Label6)
        Me.TabGeneral.Controls.Add(Me.TxtForest)
        Me.TabGeneral.Controls.Add(Me.Label3)
        Me.TabGeneral.Controls.Add(Me.TxtDomain)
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
        'LvRoles
        '
        Me.LvRoles.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColRoles})
        Me.LvRoles.HideSelection = False
        Me.LvRoles.Location = New System.Drawing.Point(19, 236)
        Me.LvRoles.Name = "LvRoles"
        Me.LvRoles.Size = New System.Drawing.Size(363, 143)
        Me.LvRoles.TabIndex = 14
        Me.LvRoles.UseCompatibleStateImageBehavior = False
        Me.LvRoles.View = System.Windows.Forms.View.Details
        '
        'ColRoles
        '
        Me.ColRoles.Text = "Roles"
        Me.ColRoles.Width = 300
        '
        'TxtSite
        '
        Me.TxtSite.Location = New System.Drawing.Point(131, 187)
        Me.TxtSite.Name = "TxtSite"
        Me.TxtSite.ReadOnly = True
        Me.TxtSite.Size = New System.Drawing.Size(251, 20)
        Me.TxtSite.TabIndex = 13
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(16, 190)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(59, 13)
        Me.Label7.TabIndex = 12
        Me.Label7.Text = "Site Name:"
        '
        'TxtOS
        '
        Me.TxtOS.Location = New System.Drawing.Point(131, 161)
        Me.TxtOS.Name = "TxtOS"
        Me.TxtOS.ReadOnly = True
        Me.TxtOS.Size = New System.Drawing.Size(251, 20)
        Me.TxtOS.TabIndex = 11
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(16, 164)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(63, 13)
        Me.Label4.TabIndex = 10
        Me.Label4.Text = "OS Version:"
        '
        'TxtGC
        '
        Me.TxtGC.Location = New System.Drawing.Point(131, 135)
        Me.TxtGC.Name = "TxtGC"
        Me.TxtGC.ReadOnly = True
        Me.TxtGC.Size = New System.Drawing.Size(251, 20)
        Me.TxtGC.TabIndex = 9
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(16, 138)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(79, 13)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "Global Catalog:"
        '
        'TxtIP
        '
        Me.TxtIP.Location = New System.Drawing.Point(131, 109)
        Me.TxtIP.Name = "TxtIP"
        Me.TxtIP.ReadOnly = True
        Me.TxtIP.Size = New System.Drawing.Size(251, 20)
        Me.TxtIP.TabIndex = 7
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(16, 112)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(20, 13)
        Me.Label6.TabIndex = 6
        Me.Label6.Text = "IP:"
        '
        'TxtForest
        '
        Me.TxtForest.Location = New System.Drawing.Point(131, 71)
        Me.TxtForest.Name = "TxtForest"
        Me.TxtForest.ReadOnly = True
        Me.TxtForest.Size = New System.Drawing.Size(251, 20)
        Me.TxtForest.TabIndex = 5
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(16, 74)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(39, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Forest:"
        '
        'TxtDomain
        '
        Me.TxtDomain.Location = New System.Drawing.Point(131, 45)
        Me.TxtDomain.Name = "TxtDomain"
        Me.TxtDomain.ReadOnly = True
        Me.TxtDomain.Size = New System.Drawing.Size(251, 20)
        Me.TxtDomain.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(16, 48)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(46, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Domain:"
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
        Me.TabAttributes.Controls.Add(Me.LvAttributes)
        Me.TabAttributes.Location = New System.Drawing.Point(4, 22)
        Me.TabAttributes.Name = "TabAttributes"
        Me.TabAttributes.Size = New System.Drawing.Size(402, 482)
        Me.TabAttributes.TabIndex = 2
        Me.TabAttributes.Text = "Attributes"
        Me.TabAttributes.UseVisualStyleBackColor = True
        '
        'LvAttributes
        '
        Me.LvAttributes.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2})
        Me.LvAttributes.HideSelection = False
        Me.LvAttributes.Location = New System.Drawing.Point(3, 3)
        Me.LvAttributes.Name = "LvAttributes"
        Me.LvAttributes.Size = New System.Drawing.Size(396, 476)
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
        'TabConnections
        '
        Me.TabConnections.Controls.Add(Me.ButCopyTo)
        Me.TabConnections.Controls.Add(Me.ButCopyFrom)
        Me.TabConnections.Controls.Add(Me.Label9)
        Me.TabConnections.Controls.Add(Me.LvRepTo)
        Me.TabConnections.Controls.Add(Me.Label8)
        Me.TabConnections.Controls.Add(Me.LvRepFrom)
        Me.TabConnections.Location = New System.Drawing.Point(4, 22)
        Me.TabConnections.Name = "TabConnections"
        Me.TabConnections.Size = New System.Drawing.Size(402, 482)
        Me.TabConnections.TabIndex = 3
        Me.TabConnections.Text = "Connections"
        Me.TabConnections.UseVisualStyleBackColor = True
        '
        'ButCopyTo
        '
        Me.ButCopyTo.Location = New System.Drawing.Point(10, 453)
        Me.ButCopyTo.Name = "ButCopyTo"
        Me.ButCopyTo.Size = New System.Drawing.Size(75, 23)
        Me.ButCopyTo.TabIndex = 13
        Me.ButCopyTo.Text = "Copy"
        Me.ButCopyTo.UseVisualStyleBackColor = True
        '
        'ButCopyFrom
        '
        Me.ButCopyFrom.Location = New System.Drawing.Point(10, 218)
        Me.ButCopyFrom.Name = "ButCopyFrom"
        Me.ButCopyFrom.Size = New System.Drawing.Size(75, 23)
        Me.ButCopyFrom.TabIndex = 12
        Me.ButCopyFrom.Text = "Copy"
        Me.ButCopyFrom.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(9, 251)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(71, 13)
        Me.Label9.TabIndex = 4
        Me.Label9.Text = "Replicate To:"
        '
        'LvRepTo
        '
        Me.LvRepTo.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader5, Me.ColumnHeader6})
        Me.LvRepTo.HideSelection = False
        Me.LvRepTo.Location = New System.Drawing.Point(10, 267)
        Me.LvRepTo.Name = "LvRepTo"
        Me.LvRepTo.Size = New System.Drawing.Size(376, 180)
        Me.LvRepTo.TabIndex = 3
        Me.LvRepTo.UseCompatibleStateImageBehavior = False
        Me.LvRepTo.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "Name"
        Me.ColumnHeader5.Width = 240
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "Enabled"
        Me.ColumnHeader6.Width = 100
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(9, 16)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(81, 13)
        Me.Label8.TabIndex = 2
        Me.Label8.Text = "Replicate From:"
        '
        'LvRepFrom
        '
        Me.LvRepFrom.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader3, Me.ColumnHeader4})
        Me.LvRepFrom.HideSelection = False
        Me.LvRepFrom.Location = New System.Drawing.Point(10, 32)
        Me.LvRepFrom.Name = "LvRepFrom"
        Me.LvRepFrom.Size = New System.Drawing.Size(376, 180)
        Me.LvRepFrom.TabIndex = 1
        Me.LvRepFrom.UseCompatibleStateImageBehavior = False
        Me.LvRepFrom.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Name"
        Me.ColumnHeader3.Width = 240
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Enabled"
        Me.ColumnHeader4.Width = 100
        '
        'TabReplication
        '
        Me.TabReplication.Controls.Add(Me.ButCopyReplication)
        Me.TabReplication.Controls.Add(Me.LvNeighbors)
        Me.TabReplication.Location = New System.Drawing.Point(4, 22)
        Me.TabReplication.Name = "TabReplication"
        Me.TabReplication.Size = New System.Drawing.Size(402, 482)
        Me.TabReplication.TabIndex = 4
        Me.TabReplication.Text = "Replication"
        Me.TabReplication.UseVisualStyleBackColor = True
        '
        'ButCopyReplication
        '
        Me.ButCopyReplication.Location = New System.Drawing.Point(3, 456)
        Me.ButCopyReplication.Name = "ButCopyReplication"
        Me.ButCopyReplication.Size = New System.Drawing.Size(75, 23)
        Me.ButCopyReplication.TabIndex = 12
        Me.ButCopyReplication.Text = "Copy"
        Me.ButCopyReplication.UseVisualStyleBackColor = True
        '
        'LvNeighbors
        '
        Me.LvNeighbors.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader7, Me.ColumnHeader8, Me.ColumnHeader9, Me.ColumnHeader10})
        Me.LvNeighbors.HideSelection = False
        Me.LvNeighbors.Location = New System.Drawing.Point(3, 3)
        Me.LvNeighbors.Name = "LvNeighbors"
        Me.LvNeighbors.Size = New System.Drawing.Size(396, 447)
        Me.LvNeighbors.TabIndex = 1
        Me.LvNeighbors.UseCompatibleStateImageBehavior = False
        Me.LvNeighbors.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = "Neighbor"
        Me.ColumnHeader7.Width = 100
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.Text = "Last Sync Message"
        Me.ColumnHeader8.Width = 100
        '
        'ColumnHeader9
        '
        Me.ColumnHeader9.Text = "Consecutive Failures"
        Me.ColumnHeader9.Width = 100
        '
        'ColumnHeader10
        '
        Me.ColumnHeader10.Text = "Last Sync"
        Me.ColumnHeader10.Width = 80
        '
        'EasyADDCProperties
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(434, 561)
        Me.Controls.Add(Me.ButOK)
        Me.Controls.Add(Me.TabProperties)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "EasyADDCProperties"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Domain Controller Properties"
        Me.TabProperties.ResumeLayout(False)
        Me.TabGeneral.ResumeLayout(False)
        Me.TabGeneral.PerformLayout()
        Me.TabAttributes.ResumeLayout(False)
        Me.TabConnections.ResumeLayout(False)
        Me.TabConnections.PerformLayout()
        Me.TabReplication.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ButOK As System.Windows.Forms.Button
    Friend WithEvents TabProperties As System.Windows.Forms.TabControl
    Friend WithEvents TabGeneral As System.Windows.Forms.TabPage
    Friend WithEvents TxtOS As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TxtGC As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TxtIP As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TxtForest As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TxtDomain As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TxtObjectName As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TabAttributes As System.Windows.Forms.TabPage
    Friend WithEvents LvAttributes As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents TabConnections As System.Windows.Forms.TabPage
    Friend WithEvents TxtSite As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents LvRoles As System.Windows.Forms.ListView
    Friend WithEvents ColRoles As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents LvRepFrom As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents LvRepTo As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents TabReplication As System.Windows.Forms.TabPage
    Friend WithEvents LvNeighbors As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader7 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader8 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader9 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader10 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ButCopyTo As System.Windows.Forms.Button
    Friend WithEvents ButCopyFrom As System.Windows.Forms.Button
    Friend WithEvents ButCopyReplication As System.Windows.Forms.Button
End Class
