<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class FormConfigureChart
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
        Me.PanelList = New System.Windows.Forms.Panel()
        Me.ListBoxDatasets = New System.Windows.Forms.ListBox()
        Me.PanelListButtons = New System.Windows.Forms.Panel()
        Me.ButtonAdd = New System.Windows.Forms.Button()
        Me.ButtonRemove = New System.Windows.Forms.Button()
        Me.DatasetPropertyGrid = New System.Windows.Forms.PropertyGrid()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.ButtonOk = New System.Windows.Forms.Button()
        Me.ButtonCancel = New System.Windows.Forms.Button()
        Me.PanelList.SuspendLayout()
        Me.PanelListButtons.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelList
        '
        Me.PanelList.Controls.Add(Me.ListBoxDatasets)
        Me.PanelList.Controls.Add(Me.PanelListButtons)
        Me.PanelList.Dock = System.Windows.Forms.DockStyle.Left
        Me.PanelList.Location = New System.Drawing.Point(0, 0)
        Me.PanelList.Name = "PanelList"
        Me.PanelList.Padding = New System.Windows.Forms.Padding(5)
        Me.PanelList.Size = New System.Drawing.Size(200, 414)
        Me.PanelList.TabIndex = 0
        '
        'ListBoxDatasets
        '
        Me.ListBoxDatasets.DisplayMember = "Title"
        Me.ListBoxDatasets.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListBoxDatasets.IntegralHeight = False
        Me.ListBoxDatasets.Location = New System.Drawing.Point(5, 5)
        Me.ListBoxDatasets.Name = "ListBoxDatasets"
        Me.ListBoxDatasets.Size = New System.Drawing.Size(190, 364)
        Me.ListBoxDatasets.TabIndex = 0
        '
        'PanelListButtons
        '
        Me.PanelListButtons.Controls.Add(Me.ButtonAdd)
        Me.PanelListButtons.Controls.Add(Me.ButtonRemove)
        Me.PanelListButtons.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelListButtons.Location = New System.Drawing.Point(5, 369)
        Me.PanelListButtons.Name = "PanelListButtons"
        Me.PanelListButtons.Padding = New System.Windows.Forms.Padding(0, 5, 0, 0)
        Me.PanelListButtons.Size = New System.Drawing.Size(190, 40)
        Me.PanelListButtons.TabIndex = 1
        '
        'ButtonAdd
        '
        Me.ButtonAdd.Dock = System.Windows.Forms.DockStyle.Left
        Me.ButtonAdd.Location = New System.Drawing.Point(0, 5)
        Me.ButtonAdd.Name = "ButtonAdd"
        Me.ButtonAdd.Size = New System.Drawing.Size(90, 35)
        Me.ButtonAdd.TabIndex = 0
        Me.ButtonAdd.Text = "Add Dataset"
        Me.ButtonAdd.UseVisualStyleBackColor = True
        '
        'ButtonRemove
        '
        Me.ButtonRemove.Dock = System.Windows.Forms.DockStyle.Right
        Me.ButtonRemove.Location = New System.Drawing.Point(100, 5)
        Me.ButtonRemove.Name = "ButtonRemove"
        Me.ButtonRemove.Size = New System.Drawing.Size(90, 35)
        Me.ButtonRemove.TabIndex = 1
        Me.ButtonRemove.Text = "Remove"
        Me.ButtonRemove.UseVisualStyleBackColor = True
        '
        'DatasetPropertyGrid
        '
        Me.DatasetPropertyGrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DatasetPropertyGrid.Location = New System.Drawing.Point(200, 0)
        Me.DatasetPropertyGrid.Name = "DatasetPropertyGrid"
        Me.DatasetPropertyGrid.PropertySort = System.Windows.Forms.PropertySort.NoSort
        Me.DatasetPropertyGrid.Size = New System.Drawing.Size(384, 414)
        Me.DatasetPropertyGrid.TabIndex = 1
        Me.DatasetPropertyGrid.ToolbarVisible = False
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Panel2.Controls.Add(Me.ButtonOk)
        Me.Panel2.Controls.Add(Me.ButtonCancel)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 414)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Padding = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.Panel2.Size = New System.Drawing.Size(584, 46)
        Me.Panel2.TabIndex = 2
        '
        'ButtonOk
        '
        Me.ButtonOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.ButtonOk.Dock = System.Windows.Forms.DockStyle.Right
        Me.ButtonOk.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.ButtonOk.Location = New System.Drawing.Point(497, 6)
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
        'FormConfigureChart
        '
        Me.AcceptButton = Me.ButtonOk
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.ButtonCancel
        Me.ClientSize = New System.Drawing.Size(584, 460)
        Me.Controls.Add(Me.DatasetPropertyGrid)
        Me.Controls.Add(Me.PanelList)
        Me.Controls.Add(Me.Panel2)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
        Me.Name = "FormConfigureChart"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Chart Datasets"
        Me.PanelList.ResumeLayout(False)
        Me.PanelListButtons.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelList As System.Windows.Forms.Panel
    Friend WithEvents ListBoxDatasets As System.Windows.Forms.ListBox
    Friend WithEvents PanelListButtons As System.Windows.Forms.Panel
    Friend WithEvents ButtonAdd As System.Windows.Forms.Button
    Friend WithEvents ButtonRemove As System.Windows.Forms.Button
    Friend WithEvents DatasetPropertyGrid As System.Windows.Forms.PropertyGrid
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents ButtonOk As System.Windows.Forms.Button
    Friend WithEvents ButtonCancel As System.Windows.Forms.Button
End Class
