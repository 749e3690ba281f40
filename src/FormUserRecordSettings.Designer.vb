<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class FormUserRecordSettings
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
        Me.PanelTables = New System.Windows.Forms.Panel()
        Me.ListBoxTables = New System.Windows.Forms.ListBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PanelRight = New System.Windows.Forms.Panel()
        Me.RolesGridView = New System.Windows.Forms.DataGridView()
        Me.ColumnRole = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnList = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.ColumnEdit = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.ColumnDelete = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.PanelSettings = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ComboBoxUserIDField = New System.Windows.Forms.ComboBox()
        Me.ComboBoxUserIDType = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ComboBoxAssignField = New System.Windows.Forms.ComboBox()
        Me.ComboBoxAssignType = New System.Windows.Forms.ComboBox()
        Me.CheckBoxListUserRecordsOnly = New System.Windows.Forms.CheckBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.ButtonOk = New System.Windows.Forms.Button()
        Me.PanelTables.SuspendLayout()
        Me.PanelRight.SuspendLayout()
        CType(Me.RolesGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelSettings.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelTables
        '
        Me.PanelTables.Controls.Add(Me.ListBoxTables)
        Me.PanelTables.Controls.Add(Me.Label1)
        Me.PanelTables.Dock = System.Windows.Forms.DockStyle.Left
        Me.PanelTables.Location = New System.Drawing.Point(0, 0)
        Me.PanelTables.Name = "PanelTables"
        Me.PanelTables.Padding = New System.Windows.Forms.Padding(10)
        Me.PanelTables.Size = New System.Drawing.Size(180, 414)
        Me.PanelTables.TabIndex = 0
        '
        'ListBoxTables
        '
        Me.ListBoxTables.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListBoxTables.IntegralHeight = False
        Me.ListBoxTables.Location = New System.Drawing.Point(10, 35)
        Me.ListBoxTables.Name = "ListBoxTables"
        Me.ListBoxTables.Size = New System.Drawing.Size(160, 369)
        Me.ListBoxTables.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label1.Location = New System.Drawing.Point(10, 10)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(160, 25)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Tables"
        '
        'PanelRight
        '
        Me.PanelRight.Controls.Add(Me.RolesGridView)
        Me.PanelRight.Controls.Add(Me.PanelSettings)
        Me.PanelRight.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelRight.Location = New System.Drawing.Point(180, 0)
        Me.PanelRight.Name = "PanelRight"
        Me.PanelRight.Padding = New System.Windows.Forms.Padding(0, 10, 10, 10)
        Me.PanelRight.Size = New System.Drawing.Size(464, 414)
        Me.PanelRight.TabIndex = 1
        '
        'RolesGridView
        '
        Me.RolesGridView.AllowUserToAddRows = False
        Me.RolesGridView.AllowUserToDeleteRows = False
        Me.RolesGridView.AllowUserToResizeRows = False
        Me.RolesGridView.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.RolesGridView.BackgroundColor = System.Drawing.Color.White
        Me.RolesGridView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.RolesGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColumnRole, Me.ColumnList, Me.ColumnEdit, Me.ColumnDelete})
        Me.RolesGridView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RolesGridView.Location = New System.Drawing.Point(0, 150)
        Me.RolesGridView.Name = "RolesGridView"
        Me.RolesGridView.RowHeadersVisible = False
        Me.RolesGridView.Size = New System.Drawing.Size(454, 254)
        Me.RolesGridView.TabIndex = 1
        '
        'ColumnRole
        '
        Me.ColumnRole.DataPropertyName = "Role"
        Me.ColumnRole.HeaderText = "Role"
        Me.ColumnRole.Name = "ColumnRole"
        Me.ColumnRole.ReadOnly = True
        '
        'ColumnList
        '
        Me.ColumnList.DataPropertyName = "List"
        Me.ColumnList.FillWeight = 60.0!
        Me.ColumnList.HeaderText = "List / View"
        Me.ColumnList.Name = "ColumnList"
        '
        'ColumnEdit
        '
        Me.ColumnEdit.DataPropertyName = "Edit"
        Me.ColumnEdit.FillWeight = 60.0!
        Me.ColumnEdit.HeaderText = "Edit"
        Me.ColumnEdit.Name = "ColumnEdit"
        '
        'ColumnDelete
        '
        Me.ColumnDelete.DataPropertyName = "Delete"
        Me.ColumnDelete.FillWeight = 60.0!
        Me.ColumnDelete.HeaderText = "Delete"
        Me.ColumnDelete.Name = "ColumnDelete"
        '
        'PanelSettings
        '
        Me.PanelSettings.Controls.Add(Me.Label2)
        Me.PanelSettings.Controls.Add(Me.ComboBoxUserIDField)
        Me.PanelSettings.Controls.Add(Me.ComboBoxUserIDType)
        Me.PanelSettings.Controls.Add(Me.Label3)
        Me.PanelSettings.Controls.Add(Me.ComboBoxAssignField)
        Me.PanelSettings.Controls.Add(Me.ComboBoxAssignType)
        Me.PanelSettings.Controls.Add(Me.CheckBoxListUserRecordsOnly)
        Me.PanelSettings.Controls.Add(Me.Label4)
        Me.PanelSettings.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelSettings.Location = New System.Drawing.Point(0, 10)
        Me.PanelSettings.Name = "PanelSettings"
        Me.PanelSettings.Size = New System.Drawing.Size(454, 140)
        Me.PanelSettings.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(0, 10)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(120, 15)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "User Record Field"
        '
        'ComboBoxUserIDField
        '
        Me.ComboBoxUserIDField.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxUserIDField.Location = New System.Drawing.Point(130, 6)
        Me.ComboBoxUserIDField.Name = "ComboBoxUserIDField"
        Me.ComboBoxUserIDField.Size = New System.Drawing.Size(180, 23)
        Me.ComboBoxUserIDField.TabIndex = 1
        '
        'ComboBoxUserIDType
        '
        Me.ComboBoxUserIDType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxUserIDType.Items.AddRange(New Object() {"USER_ID", "USER_NAME"})
        Me.ComboBoxUserIDType.Location = New System.Drawing.Point(320, 6)
        Me.ComboBoxUserIDType.Name = "ComboBoxUserIDType"
        Me.ComboBoxUserIDType.Size = New System.Drawing.Size(120, 23)
        Me.ComboBoxUserIDType.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(0, 45)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(120, 15)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Assigned User Field"
        '
        'ComboBoxAssignField
        '
        Me.ComboBoxAssignField.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxAssignField.Location = New System.Drawing.Point(130, 41)
        Me.ComboBoxAssignField.Name = "ComboBoxAssignField"
        Me.ComboBoxAssignField.Size = New System.Drawing.Size(180, 23)
        Me.ComboBoxAssignField.TabIndex = 4
        '
        'ComboBoxAssignType
        '
        Me.ComboBoxAssignType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxAssignType.Items.AddRange(New Object() {"USER_ID", "USER_NAME"})
        Me.ComboBoxAssignType.Location = New System.Drawing.Point(320, 41)
        Me.ComboBoxAssignType.Name = "ComboBoxAssignType"
        Me.ComboBoxAssignType.Size = New System.Drawing.Size(120, 23)
        Me.ComboBoxAssignType.TabIndex = 5
        '
        'CheckBoxListUserRecordsOnly
        '
        Me.CheckBoxListUserRecordsOnly.AutoSize = True
        Me.CheckBoxListUserRecordsOnly.Location = New System.Drawing.Point(130, 78)
        Me.CheckBoxListUserRecordsOnly.Name = "CheckBoxListUserRecordsOnly"
        Me.CheckBoxListUserRecordsOnly.Size = New System.Drawing.Size(200, 19)
        Me.CheckBoxListUserRecordsOnly.TabIndex = 6
        Me.CheckBoxListUserRecordsOnly.Text = "List user records only"
        Me.CheckBoxListUserRecordsOnly.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(0, 115)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(250, 15)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "Record access by role (needs a user role field)"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Panel2.Controls.Add(Me.ButtonOk)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 414)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Padding = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.Panel2.Size = New System.Drawing.Size(644, 46)
        Me.Panel2.TabIndex = 2
        '
        'ButtonOk
        '
        Me.ButtonOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.ButtonOk.Dock = System.Windows.Forms.DockStyle.Right
        Me.ButtonOk.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.ButtonOk.Location = New System.Drawing.Point(557, 6)
        Me.ButtonOk.Name = "ButtonOk"
        Me.ButtonOk.Size = New System.Drawing.Size(82, 34)
        Me.ButtonOk.TabIndex = 0
        Me.ButtonOk.Text = "Close"
        Me.ButtonOk.UseVisualStyleBackColor = True
        '
        'FormUserRecordSettings
        '
        Me.AcceptButton = Me.ButtonOk
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.ButtonOk
        Me.ClientSize = New System.Drawing.Size(644, 460)
        Me.Controls.Add(Me.PanelRight)
        Me.Controls.Add(Me.PanelTables)
        Me.Controls.Add(Me.Panel2)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
        Me.Name = "FormUserRecordSettings"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "User Record Management"
        Me.PanelTables.ResumeLayout(False)
        Me.PanelRight.ResumeLayout(False)
        CType(Me.RolesGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelSettings.ResumeLayout(False)
        Me.PanelSettings.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelTables As System.Windows.Forms.Panel
    Friend WithEvents ListBoxTables As System.Windows.Forms.ListBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PanelRight As System.Windows.Forms.Panel
    Friend WithEvents RolesGridView As System.Windows.Forms.DataGridView
    Friend WithEvents ColumnRole As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnList As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents ColumnEdit As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents ColumnDelete As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents PanelSettings As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxUserIDField As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBoxUserIDType As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxAssignField As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBoxAssignType As System.Windows.Forms.ComboBox
    Friend WithEvents CheckBoxListUserRecordsOnly As System.Windows.Forms.CheckBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents ButtonOk As System.Windows.Forms.Button
End Class
