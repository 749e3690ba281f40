<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormChartConfig
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.ChartDatasetView = New System.Windows.Forms.DataGridView()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PanelRemBtn = New System.Windows.Forms.Panel()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.ChTextBoxDesc = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.ChTextTitle = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Panel7.SuspendLayout()
        Me.Panel4.SuspendLayout()
        CType(Me.ChartDatasetView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelRemBtn.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel7
        '
        Me.Panel7.BackColor = System.Drawing.Color.Transparent
        Me.Panel7.Controls.Add(Me.Panel4)
        Me.Panel7.Controls.Add(Me.PanelRemBtn)
        Me.Panel7.Controls.Add(Me.Panel3)
        Me.Panel7.Controls.Add(Me.Panel2)
        Me.Panel7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel7.Location = New System.Drawing.Point(0, 0)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(654, 381)
        Me.Panel7.TabIndex = 39
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.ChartDatasetView)
        Me.Panel4.Controls.Add(Me.Button1)
        Me.Panel4.Controls.Add(Me.Label1)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(0, 110)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Padding = New System.Windows.Forms.Padding(10)
        Me.Panel4.Size = New System.Drawing.Size(654, 222)
        Me.Panel4.TabIndex = 43
        '
        'ChartDatasetView
        '
        Me.ChartDatasetView.AllowUserToAddRows = False
        Me.ChartDatasetView.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.White
        Me.ChartDatasetView.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.ChartDatasetView.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.ChartDatasetView.BackgroundColor = System.Drawing.Color.White
        Me.ChartDatasetView.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.ControlLight
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ChartDatasetView.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.ChartDatasetView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.ChartDatasetView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ChartDatasetView.GridColor = System.Drawing.Color.WhiteSmoke
        Me.ChartDatasetView.Location = New System.Drawing.Point(175, 10)
        Me.ChartDatasetView.MultiSelect = False
        Me.ChartDatasetView.Name = "ChartDatasetView"
        Me.ChartDatasetView.ReadOnly = True
        Me.ChartDatasetView.RowHeadersVisible = False
        Me.ChartDatasetView.RowTemplate.Height = 32
        Me.ChartDatasetView.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.ChartDatasetView.Size = New System.Drawing.Size(469, 202)
        Me.ChartDatasetView.TabIndex = 0
        '
        'Button1
        '
        Me.Button1.Image = My.Resources.Resources.plus_241
        Me.Button1.Location = New System.Drawing.Point(13, 55)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(155, 34)
        Me.Button1.TabIndex = 39
        Me.Button1.Text = "Add Dataset"
        Me.Button1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 8.6!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(10, 10)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(165, 202)
        Me.Label1.TabIndex = 37
        Me.Label1.Text = "Chart Dataset"
        '
        'PanelRemBtn
        '
        Me.PanelRemBtn.Controls.Add(Me.Button3)
        Me.PanelRemBtn.Controls.Add(Me.Button2)
        Me.PanelRemBtn.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelRemBtn.Enabled = False
        Me.PanelRemBtn.Location = New System.Drawing.Point(0, 332)
        Me.PanelRemBtn.Name = "PanelRemBtn"
        Me.PanelRemBtn.Padding = New System.Windows.Forms.Padding(5)
        Me.PanelRemBtn.Size = New System.Drawing.Size(654, 49)
        Me.PanelRemBtn.TabIndex = 40
        '
        'Button3
        '
        Me.Button3.Dock = System.Windows.Forms.DockStyle.Right
        Me.Button3.Image = My.Resources.Resources.delete_sign_24
        Me.Button3.Location = New System.Drawing.Point(453, 5)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(99, 39)
        Me.Button3.TabIndex = 41
        Me.Button3.Text = "Delete"
        Me.Button3.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Dock = System.Windows.Forms.DockStyle.Right
        Me.Button2.Image = My.Resources.Resources.create_new_24
        Me.Button2.Location = New System.Drawing.Point(552, 5)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(97, 39)
        Me.Button2.TabIndex = 40
        Me.Button2.Text = "Edit"
        Me.Button2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.ChTextBoxDesc)
        Me.Panel3.Controls.Add(Me.Label3)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel3.Location = New System.Drawing.Point(0, 46)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Padding = New System.Windows.Forms.Padding(10)
        Me.Panel3.Size = New System.Drawing.Size(654, 64)
        Me.Panel3.TabIndex = 42
        '
        'ChTextBoxDesc
        '
        Me.ChTextBoxDesc.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ChTextBoxDesc.Location = New System.Drawing.Point(175, 10)
        Me.ChTextBoxDesc.Multiline = True
        Me.ChTextBoxDesc.Name = "ChTextBoxDesc"
        Me.ChTextBoxDesc.Size = New System.Drawing.Size(469, 44)
        Me.ChTextBoxDesc.TabIndex = 31
        '
        'Label3
        '
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 8.6!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(10, 10)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(165, 44)
        Me.Label3.TabIndex = 36
        Me.Label3.Text = "Description"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.ChTextTitle)
        Me.Panel2.Controls.Add(Me.Label6)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Padding = New System.Windows.Forms.Padding(10)
        Me.Panel2.Size = New System.Drawing.Size(654, 46)
        Me.Panel2.TabIndex = 41
        '
        'ChTextTitle
        '
        Me.ChTextTitle.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ChTextTitle.Location = New System.Drawing.Point(175, 10)
        Me.ChTextTitle.Name = "ChTextTitle"
        Me.ChTextTitle.Size = New System.Drawing.Size(469, 22)
        Me.ChTextTitle.TabIndex = 29
        '
        'Label6
        '
        Me.Label6.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 8.6!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(10, 10)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(165, 26)
        Me.Label6.TabIndex = 28
        Me.Label6.Text = "Header Title"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'FormChartConfig
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.Panel7)
        Me.Name = "FormChartConfig"
        Me.Size = New System.Drawing.Size(654, 381)
        Me.Panel7.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        CType(Me.ChartDatasetView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelRemBtn.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents ChTextTitle As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents ChTextBoxDesc As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents ChartDatasetView As System.Windows.Forms.DataGridView
    Friend WithEvents PanelRemBtn As System.Windows.Forms.Panel
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel

End Class
