<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class FormMultiLanguageSupport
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
        Me.CheckBoxEnableMultiLanguage = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ComboBoxDefaultLanguage = New System.Windows.Forms.ComboBox()
        Me.PanelLanguages = New System.Windows.Forms.Panel()
        Me.ListBoxLanguages = New System.Windows.Forms.ListBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ButtonAddLanguage = New System.Windows.Forms.Button()
        Me.PhrasesGridView = New System.Windows.Forms.DataGridView()
        Me.ColumnName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnPhrase = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.ButtonOk = New System.Windows.Forms.Button()
        Me.ButtonCancel = New System.Windows.Forms.Button()
        Me.Panel1.SuspendLayout()
        Me.PanelLanguages.SuspendLayout()
        CType(Me.PhrasesGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.CheckBoxEnableMultiLanguage)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.ComboBoxDefaultLanguage)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(684, 75)
        Me.Panel1.TabIndex = 0
        '
        'CheckBoxEnableMultiLanguage
        '
        Me.CheckBoxEnableMultiLanguage.AutoSize = True
        Me.CheckBoxEnableMultiLanguage.Location = New System.Drawing.Point(10, 10)
        Me.CheckBoxEnableMultiLanguage.Name = "CheckBoxEnableMultiLanguage"
        Me.CheckBoxEnableMultiLanguage.Size = New System.Drawing.Size(200, 19)
        Me.CheckBoxEnableMultiLanguage.TabIndex = 0
        Me.CheckBoxEnableMultiLanguage.Text = "Enable Multi-Language Support"
        Me.CheckBoxEnableMultiLanguage.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(10, 44)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(110, 15)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Default Language"
        '
        'ComboBoxDefaultLanguage
        '
        Me.ComboBoxDefaultLanguage.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxDefaultLanguage.Location = New System.Drawing.Point(140, 40)
        Me.ComboBoxDefaultLanguage.Name = "ComboBoxDefaultLanguage"
        Me.ComboBoxDefaultLanguage.Size = New System.Drawing.Size(180, 23)
        Me.ComboBoxDefaultLanguage.TabIndex = 2
        '
        'PanelLanguages
        '
        Me.PanelLanguages.Controls.Add(Me.ListBoxLanguages)
        Me.PanelLanguages.Controls.Add(Me.Label2)
        Me.PanelLanguages.Controls.Add(Me.ButtonAddLanguage)
        Me.PanelLanguages.Dock = System.Windows.Forms.DockStyle.Left
        Me.PanelLanguages.Location = New System.Drawing.Point(0, 75)
        Me.PanelLanguages.Name = "PanelLanguages"
        Me.PanelLanguages.Padding = New System.Windows.Forms.Padding(10, 0, 10, 10)
        Me.PanelLanguages.Size = New System.Drawing.Size(180, 389)
        Me.PanelLanguages.TabIndex = 1
        '
        'ListBoxLanguages
        '
        Me.ListBoxLanguages.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListBoxLanguages.IntegralHeight = False
        Me.ListBoxLanguages.Location = New System.Drawing.Point(10, 25)
        Me.ListBoxLanguages.Name = "ListBoxLanguages"
        Me.ListBoxLanguages.Size = New System.Drawing.Size(160, 319)
        Me.ListBoxLanguages.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label2.Location = New System.Drawing.Point(10, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(160, 25)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Languages"
        '
        'ButtonAddLanguage
        '
        Me.ButtonAddLanguage.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.ButtonAddLanguage.Location = New System.Drawing.Point(10, 344)
        Me.ButtonAddLanguage.Name = "ButtonAddLanguage"
        Me.ButtonAddLanguage.Size = New System.Drawing.Size(160, 35)
        Me.ButtonAddLanguage.TabIndex = 2
        Me.ButtonAddLanguage.Text = "Add Language"
        Me.ButtonAddLanguage.UseVisualStyleBackColor = True
        '
        'PhrasesGridView
        '
        Me.PhrasesGridView.AllowUserToAddRows = False
        Me.PhrasesGridView.AllowUserToDeleteRows = False
        Me.PhrasesGridView.AllowUserToResizeRows = False
        Me.PhrasesGridView.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.PhrasesGridView.BackgroundColor = System.Drawing.Color.White
        Me.PhrasesGridView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.PhrasesGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColumnName, Me.ColumnPhrase})
        Me.PhrasesGridView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PhrasesGridView.Location = New System.Drawing.Point(180, 75)
        Me.PhrasesGridView.Name = "PhrasesGridView"
        Me.PhrasesGridView.RowHeadersVisible = False
        Me.PhrasesGridView.Size = New System.Drawing.Size(504, 389)
        Me.PhrasesGridView.TabIndex = 2
        '
        'ColumnName
        '
        Me.ColumnName.DataPropertyName = "Name"
        Me.ColumnName.HeaderText = "Name"
        Me.ColumnName.Name = "ColumnName"
        Me.ColumnName.ReadOnly = True
        '
        'ColumnPhrase
        '
        Me.ColumnPhrase.DataPropertyName = "Phrase"
        Me.ColumnPhrase.FillWeight = 200.0!
        Me.ColumnPhrase.HeaderText = "Phrase"
        Me.ColumnPhrase.Name = "ColumnPhrase"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Panel2.Controls.Add(Me.ButtonOk)
        Me.Panel2.Controls.Add(Me.ButtonCancel)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 464)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Padding = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.Panel2.Size = New System.Drawing.Size(684, 46)
        Me.Panel2.TabIndex = 3
        '
        'ButtonOk
        '
        Me.ButtonOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.ButtonOk.Dock = System.Windows.Forms.DockStyle.Right
        Me.ButtonOk.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.ButtonOk.Location = New System.Drawing.Point(597, 6)
        Me.ButtonOk.Name = "ButtonOk"
        Me.ButtonOk.Size = New System.Drawing.Size(82, 34)
        Me.ButtonOk.TabIndex = 1
        Me.ButtonOk.Text = "Okay"
        Me.ButtonOk.UseVisualStyleBackColor = True
        '
        'ButtonCancel
        '
        Me.ButtonCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ButtonCancel.Dock = System.Windows.Forms.DockStyle.Left
        Me.ButtonCancel.Location = New System.Drawing.Point(5, 6)
        Me.ButtonCancel.Name = "ButtonCancel"
        Me.ButtonCancel.Size = New System.Drawing.Size(85, 34)
        Me.ButtonCancel.TabIndex = 0
        Me.ButtonCancel.Text = "Close"
        Me.ButtonCancel.UseVisualStyleBackColor = True
        '
        'FormMultiLanguageSupport
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.ButtonCancel
        Me.ClientSize = New System.Drawing.Size(684, 510)
        Me.Controls.Add(Me.PhrasesGridView)
        Me.Controls.Add(Me.PanelLanguages)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel2)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
        Me.Name = "FormMultiLanguageSupport"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Multi-Language Support"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.PanelLanguages.ResumeLayout(False)
        CType(Me.PhrasesGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents CheckBoxEnableMultiLanguage As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxDefaultLanguage As System.Windows.Forms.ComboBox
    Friend WithEvents PanelLanguages As System.Windows.Forms.Panel
    Friend WithEvents ListBoxLanguages As System.Windows.Forms.ListBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ButtonAddLanguage As System.Windows.Forms.Button
    Friend WithEvents PhrasesGridView As System.Windows.Forms.DataGridView
    Friend WithEvents ColumnName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnPhrase As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents ButtonOk As System.Windows.Forms.Button
    Friend WithEvents ButtonCancel As System.Windows.Forms.Button
End Class
