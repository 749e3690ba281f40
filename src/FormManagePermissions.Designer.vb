<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class FormManagePermissions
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
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.ComboBoxRoleField = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PanelRoles = New System.Windows.Forms.Panel()
        Me.ListBoxRoles = New System.Windows.Forms.ListBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.PanelRoleButtons = New System.Windows.Forms.Panel()
        Me.ButtonAddRole = New System.Windows.Forms.Button()
        Me.ButtonRemoveRole = New System.Windows.Forms.Button()
        Me.PermissionsGridView = New System.Windows.Forms.DataGridView()
        Me.ColumnTable = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnPage = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnAllowed = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.ButtonOk = New System.Windows.Forms.Button()
        Me.Panel1.SuspendLayout()
        Me.PanelRoles.SuspendLayout()
        Me.PanelRoleButtons.SuspendLayout()
        CType(Me.PermissionsGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.ComboBoxRoleField)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Padding = New System.Windows.Forms.Padding(10)
        Me.Panel1.Size = New System.Drawing.Size(584, 45)
        Me.Panel1.TabIndex = 0
        '
        'ComboBoxRoleField
        '
        Me.ComboBoxRoleField.Dock = System.Windows.Forms.DockStyle.Left
        Me.ComboBoxRoleField.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxRoleField.Location = New System.Drawing.Point(140, 10)
        Me.ComboBoxRoleField.Name = "ComboBoxRoleField"
        Me.ComboBoxRoleField.Size = New System.Drawing.Size(200, 23)
        Me.ComboBoxRoleField.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label1.Location = New System.Drawing.Point(10, 10)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(130, 25)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "User Role Field"
        '
        'PanelRoles
        '
        Me.PanelRoles.Controls.Add(Me.ListBoxRoles)
        Me.PanelRoles.Controls.Add(Me.Label2)
        Me.PanelRoles.Controls.Add(Me.PanelRoleButtons)
        Me.PanelRoles.Dock = System.Windows.Forms.DockStyle.Left
        Me.PanelRoles.Location = New System.Drawing.Point(0, 45)
        Me.PanelRoles.Name = "PanelRoles"
        Me.PanelRoles.Padding = New System.Windows.Forms.Padding(10, 0, 10, 5)
        Me.PanelRoles.Size = New System.Drawing.Size(200, 369)
        Me.PanelRoles.TabIndex = 1
        '
        'ListBoxRoles
        '
        Me.ListBoxRoles.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListBoxRoles.IntegralHeight = False
        Me.ListBoxRoles.Location = New System.Drawing.Point(10, 25)
        Me.ListBoxRoles.Name = "ListBoxRoles"
        Me.ListBoxRoles.Size = New System.Drawing.Size(180, 299)
        Me.ListBoxRoles.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label2.Location = New System.Drawing.Point(10, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(180, 25)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Roles"
        '
        'PanelRoleButtons
        '
        Me.PanelRoleButtons.Controls.Add(Me.ButtonAddRole)
        Me.PanelRoleButtons.Controls.Add(Me.ButtonRemoveRole)
        Me.PanelRoleButtons.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelRoleButtons.Location = New System.Drawing.Point(10, 324)
        Me.PanelRoleButtons.Name = "PanelRoleButtons"
        Me.PanelRoleButtons.Padding = New System.Windows.Forms.Padding(0, 5, 0, 0)
        Me.PanelRoleButtons.Size = New System.Drawing.Size(180, 40)
        Me.PanelRoleButtons.TabIndex = 2
        '
        'ButtonAddRole
        '
        Me.ButtonAddRole.Dock = System.Windows.Forms.DockStyle.Left
        Me.ButtonAddRole.Location = New System.Drawing.Point(0, 5)
        Me.ButtonAddRole.Name = "ButtonAddRole"
        Me.ButtonAddRole.Size = New System.Drawing.Size(85, 35)
        Me.ButtonAddRole.TabIndex = 0
        Me.ButtonAddRole.Text = "Add Role"
        Me.ButtonAddRole.UseVisualStyleBackColor = True
        '
        'ButtonRemoveRole
        '
        Me.ButtonRemoveRole.Dock = System.Windows.Forms.DockStyle.Right
        Me.ButtonRemoveRole.Location = New System.Drawing.Point(95, 5)
        Me.ButtonRemoveRole.Name = "ButtonRemoveRole"
        Me.ButtonRemoveRole.Size = New System.Drawing.Size(85, 35)
        Me.ButtonRemoveRole.TabIndex = 1
        Me.ButtonRemoveRole.Text = "Remove"
        Me.ButtonRemoveRole.UseVisualStyleBackColor = True
        '
        'PermissionsGridView
        '
        Me.PermissionsGridView.AllowUserToAddRows = False
        Me.PermissionsGridView.AllowUserToDeleteRows = False
        Me.PermissionsGridView.AllowUserToResizeRows = False
        Me.PermissionsGridView.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.PermissionsGridView.BackgroundColor = System.Drawing.Color.White
        Me.PermissionsGridView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.PermissionsGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColumnTable, Me.ColumnPage, Me.ColumnAllowed})
        Me.PermissionsGridView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PermissionsGridView.Location = New System.Drawing.Point(200, 45)
        Me.PermissionsGridView.Name = "PermissionsGridView"
        Me.PermissionsGridView.RowHeadersVisible = False
        Me.PermissionsGridView.Size = New System.Drawing.Size(384, 369)
        Me.PermissionsGridView.TabIndex = 2
        '
        'ColumnTable
        '
        Me.ColumnTable.DataPropertyName = "PageName"
        Me.ColumnTable.HeaderText = "Table"
        Me.ColumnTable.Name = "ColumnTable"
        Me.ColumnTable.ReadOnly = True
        '
        'ColumnPage
        '
        Me.ColumnPage.DataPropertyName = "PageAction"
        Me.ColumnPage.HeaderText = "Page"
        Me.ColumnPage.Name = "ColumnPage"
        Me.ColumnPage.ReadOnly = True
        '
        'ColumnAllowed
        '
        Me.ColumnAllowed.DataPropertyName = "Permision"
        Me.ColumnAllowed.FillWeight = 50.0!
        Me.ColumnAllowed.HeaderText = "Allowed"
        Me.ColumnAllowed.Name = "ColumnAllowed"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Panel2.Controls.Add(Me.ButtonOk)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 414)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Padding = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.Panel2.Size = New System.Drawing.Size(584, 46)
        Me.Panel2.TabIndex = 3
        '
        'ButtonOk
        '
        Me.ButtonOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.ButtonOk.Dock = System.Windows.Forms.DockStyle.Right
        Me.ButtonOk.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.ButtonOk.Location = New System.Drawing.Point(497, 6)
        Me.ButtonOk.Name = "ButtonOk"
        Me.ButtonOk.Size = New System.Drawing.Size(82, 34)
        Me.ButtonOk.TabIndex = 0
        Me.ButtonOk.Text = "Close"
        Me.ButtonOk.UseVisualStyleBackColor = True
        '
        'FormManagePermissions
        '
        Me.AcceptButton = Me.ButtonOk
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.ButtonOk
        Me.ClientSize = New System.Drawing.Size(584, 460)
        Me.Controls.Add(Me.PermissionsGridView)
        Me.Controls.Add(Me.PanelRoles)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel2)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
        Me.Name = "FormManagePermissions"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Roles && Permissions"
        Me.Panel1.ResumeLayout(False)
        Me.PanelRoles.ResumeLayout(False)
        Me.PanelRoleButtons.ResumeLayout(False)
        CType(Me.PermissionsGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents ComboBoxRoleField As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PanelRoles As System.Windows.Forms.Panel
    Friend WithEvents ListBoxRoles As System.Windows.Forms.ListBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents PanelRoleButtons As System.Windows.Forms.Panel
    Friend WithEvents ButtonAddRole As System.Windows.Forms.Button
    Friend WithEvents ButtonRemoveRole As System.Windows.Forms.Button
    Friend WithEvents PermissionsGridView As System.Windows.Forms.DataGridView
    Friend WithEvents ColumnTable As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnPage As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnAllowed As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents ButtonOk As System.Windows.Forms.Button
End Class
