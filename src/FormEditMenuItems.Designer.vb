<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class FormEditMenuItems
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
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.ButtonAddItem = New System.Windows.Forms.Button()
        Me.ButtonAddSubItem = New System.Windows.Forms.Button()
        Me.ButtonRemove = New System.Windows.Forms.Button()
        Me.MenuTreeView = New System.Windows.Forms.TreeView()
        Me.PanelEdit = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TxtPath = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Txtlabel = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TxtIcon = New System.Windows.Forms.TextBox()
        Me.ButtonPickIcon = New System.Windows.Forms.Button()
        Me.Panel3.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.PanelEdit.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.SystemColors.Control
        Me.Panel3.Controls.Add(Me.Label1)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(560, 39)
        Me.Panel3.TabIndex = 29
        '
        'Label1
        '
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.Label1.Size = New System.Drawing.Size(540, 39)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Menu Items"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Panel2.Controls.Add(Me.Button1)
        Me.Panel2.Controls.Add(Me.Button2)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 369)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Padding = New System.Windows.Forms.Padding(5)
        Me.Panel2.Size = New System.Drawing.Size(560, 46)
        Me.Panel2.TabIndex = 28
        '
        'Button1
        '
        Me.Button1.Dock = System.Windows.Forms.DockStyle.Right
        Me.Button1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Button1.Location = New System.Drawing.Point(465, 5)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(90, 36)
        Me.Button1.TabIndex = 2
        Me.Button1.Text = "Okay"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button2.Dock = System.Windows.Forms.DockStyle.Left
        Me.Button2.Location = New System.Drawing.Point(5, 5)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(90, 36)
        Me.Button2.TabIndex = 1
        Me.Button2.Text = "Close"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.ButtonAddItem)
        Me.Panel1.Controls.Add(Me.ButtonAddSubItem)
        Me.Panel1.Controls.Add(Me.ButtonRemove)
        Me.Panel1.Controls.Add(Me.MenuTreeView)
        Me.Panel1.Controls.Add(Me.PanelEdit)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 39)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Padding = New System.Windows.Forms.Padding(10)
        Me.Panel1.Size = New System.Drawing.Size(560, 330)
        Me.Panel1.TabIndex = 30
        '
        'ButtonAddItem
        '
        Me.ButtonAddItem.Location = New System.Drawing.Point(12, 10)
        Me.ButtonAddItem.Size = New System.Drawing.Size(100, 34)
        Me.ButtonAddItem.TabIndex = 1
        Me.ButtonAddItem.Text = "Add Item"
        Me.ButtonAddItem.UseVisualStyleBackColor = True
        Me.ButtonAddItem.Name = "ButtonAddItem"
        '
        'ButtonAddSubItem
        '
        Me.ButtonAddSubItem.Location = New System.Drawing.Point(117, 10)
        Me.ButtonAddSubItem.Size = New System.Drawing.Size(110, 34)
        Me.ButtonAddSubItem.TabIndex = 2
        Me.ButtonAddSubItem.Text = "Add Sub Item"
        Me.ButtonAddSubItem.UseVisualStyleBackColor = True
        Me.ButtonAddSubItem.Name = "ButtonAddSubItem"
        '
        'ButtonRemove
        '
        Me.ButtonRemove.Location = New System.Drawing.Point(232, 10)
        Me.ButtonRemove.Size = New System.Drawing.Size(90, 34)
        Me.ButtonRemove.TabIndex = 3
        Me.ButtonRemove.Text = "Remove"
        Me.ButtonRemove.UseVisualStyleBackColor = True
        Me.ButtonRemove.Name = "ButtonRemove"
        '
        'MenuTreeView
        '
        Me.MenuTreeView.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.MenuTreeView.HideSelection = False
        Me.MenuTreeView.Location = New System.Drawing.Point(12, 50)
        Me.MenuTreeView.Size = New System.Drawing.Size(230, 268)
        Me.MenuTreeView.TabIndex = 4
        Me.MenuTreeView.Name = "MenuTreeView"
        '
        'PanelEdit
        '
        Me.PanelEdit.Controls.Add(Me.ButtonPickIcon)
        Me.PanelEdit.Controls.Add(Me.TxtIcon)
        Me.PanelEdit.Controls.Add(Me.Label4)
        Me.PanelEdit.Controls.Add(Me.Txtlabel)
        Me.PanelEdit.Controls.Add(Me.Label3)
        Me.PanelEdit.Controls.Add(Me.TxtPath)
        Me.PanelEdit.Controls.Add(Me.Label2)
        Me.PanelEdit.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelEdit.Enabled = False
        Me.PanelEdit.Location = New System.Drawing.Point(252, 50)
        Me.PanelEdit.Size = New System.Drawing.Size(298, 268)
        Me.PanelEdit.TabIndex = 5
        Me.PanelEdit.Name = "PanelEdit"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(0, 0)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Path"
        Me.Label2.Name = "Label2"
        '
        'TxtPath
        '
        Me.TxtPath.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtPath.Location = New System.Drawing.Point(3, 22)
        Me.TxtPath.Size = New System.Drawing.Size(292, 27)
        Me.TxtPath.TabIndex = 1
        Me.TxtPath.Name = "TxtPath"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(0, 56)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Label"
        Me.Label3.Name = "Label3"
        '
        'Txtlabel
        '
        Me.Txtlabel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Txtlabel.Location = New System.Drawing.Point(3, 78)
        Me.Txtlabel.Size = New System.Drawing.Size(292, 27)
        Me.Txtlabel.TabIndex = 2
        Me.Txtlabel.Name = "Txtlabel"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(0, 112)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Icon"
        Me.Label4.Name = "Label4"
        '
        'TxtIcon
        '
        Me.TxtIcon.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtIcon.Location = New System.Drawing.Point(3, 134)
        Me.TxtIcon.Size = New System.Drawing.Size(252, 27)
        Me.TxtIcon.TabIndex = 3
        Me.TxtIcon.Name = "TxtIcon"
        '
        'ButtonPickIcon
        '
        Me.ButtonPickIcon.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonPickIcon.Location = New System.Drawing.Point(259, 131)
        Me.ButtonPickIcon.Size = New System.Drawing.Size(36, 34)
        Me.ButtonPickIcon.TabIndex = 4
        Me.ButtonPickIcon.Text = "..."
        Me.ButtonPickIcon.UseVisualStyleBackColor = True
        Me.ButtonPickIcon.Name = "ButtonPickIcon"
        '
        'FormEditMenuItems
        '
        Me.AcceptButton = Me.Button1
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.Button2
        Me.ClientSize = New System.Drawing.Size(560, 415)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel2)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
        Me.Name = "FormEditMenuItems"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Menu Items"
        Me.Panel3.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.PanelEdit.ResumeLayout(False)
        Me.PanelEdit.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents ButtonAddItem As System.Windows.Forms.Button
    Friend WithEvents ButtonAddSubItem As System.Windows.Forms.Button
    Friend WithEvents ButtonRemove As System.Windows.Forms.Button
    Friend WithEvents MenuTreeView As System.Windows.Forms.TreeView
    Friend WithEvents PanelEdit As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TxtPath As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Txtlabel As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TxtIcon As System.Windows.Forms.TextBox
    Friend WithEvents ButtonPickIcon As System.Windows.Forms.Button
End Class
