<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormSetPagination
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
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.CheckBox4 = New System.Windows.Forms.CheckBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.rangelimit = New System.Windows.Forms.NumericUpDown()
        Me.pagelimit = New System.Windows.Forms.CheckBox()
        Me.pagecount = New System.Windows.Forms.CheckBox()
        Me.recordcount = New System.Windows.Forms.CheckBox()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.numinfintescroll = New System.Windows.Forms.RadioButton()
        Me.numloadmorebtn = New System.Windows.Forms.RadioButton()
        Me.prevnextonly = New System.Windows.Forms.RadioButton()
        Me.numprevnext = New System.Windows.Forms.RadioButton()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.PanelPagination = New System.Windows.Forms.Panel()
        Me.TextBoxButtontext = New System.Windows.Forms.TextBox()
        Me.TextBoxScrollOffset = New System.Windows.Forms.NumericUpDown()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.PanelInfiniteScroll = New System.Windows.Forms.Panel()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.TxtRecordCompleted1 = New System.Windows.Forms.TextBox()
        Me.PanelLoadmoreBtn = New System.Windows.Forms.Panel()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TxtRecordCompleted2 = New System.Windows.Forms.TextBox()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.IndText = New System.Windows.Forms.TextBox()
        Me.IndPosition = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.IndSize = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.IndColor = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.IndType = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.rangelimit, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel4.SuspendLayout()
        Me.Panel5.SuspendLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelPagination.SuspendLayout()
        CType(Me.TextBoxScrollOffset, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelInfiniteScroll.SuspendLayout()
        Me.PanelLoadmoreBtn.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.Panel2.Controls.Add(Me.CheckBox4)
        Me.Panel2.Controls.Add(Me.Button1)
        Me.Panel2.Controls.Add(Me.Button2)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 476)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Panel2.Size = New System.Drawing.Size(860, 48)
        Me.Panel2.TabIndex = 29
        '
        'CheckBox4
        '
        Me.CheckBox4.AutoSize = True
        Me.CheckBox4.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox4.ForeColor = System.Drawing.Color.CadetBlue
        Me.CheckBox4.Location = New System.Drawing.Point(291, 13)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Size = New System.Drawing.Size(277, 24)
        Me.CheckBox4.TabIndex = 3
        Me.CheckBox4.Text = "Apply Current Settings to All Pages"
        Me.CheckBox4.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Button1.Dock = System.Windows.Forms.DockStyle.Right
        Me.Button1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Button1.Image = My.Resources.Resources.ok_24
        Me.Button1.Location = New System.Drawing.Point(768, 5)
        Me.Button1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(88, 38)
        Me.Button1.TabIndex = 2
        Me.Button1.Text = "Okay"
        Me.Button1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button2.Dock = System.Windows.Forms.DockStyle.Left
        Me.Button2.Location = New System.Drawing.Point(4, 5)
        Me.Button2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(101, 38)
        Me.Button2.TabIndex = 1
        Me.Button2.Text = "Close"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.SystemColors.Control
        Me.Panel3.Controls.Add(Me.Panel1)
        Me.Panel3.Controls.Add(Me.pagelimit)
        Me.Panel3.Controls.Add(Me.pagecount)
        Me.Panel3.Controls.Add(Me.recordcount)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(846, 44)
        Me.Panel3.TabIndex = 30
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.rangelimit)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel1.Location = New System.Drawing.Point(545, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(301, 44)
        Me.Panel1.TabIndex = 8
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label4.Location = New System.Drawing.Point(17, 13)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(88, 19)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "Range Limit"
        '
        'rangelimit
        '
        Me.rangelimit.Location = New System.Drawing.Point(121, 13)
        Me.rangelimit.Name = "rangelimit"
        Me.rangelimit.Size = New System.Drawing.Size(64, 25)
        Me.rangelimit.TabIndex = 6
        '
        'pagelimit
        '
        Me.pagelimit.AutoSize = True
        Me.pagelimit.Checked = True
        Me.pagelimit.CheckState = System.Windows.Forms.CheckState.Checked
        Me.pagelimit.Font = New System.Drawing.Font("Segoe UI", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pagelimit.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.pagelimit.Location = New System.Drawing.Point(370, 11)
        Me.pagelimit.Name = "pagelimit"
        Me.pagelimit.Size = New System.Drawing.Size(116, 23)
        Me.pagelimit.TabIndex = 3
        Me.pagelimit.Tag = "3"
        Me.pagelimit.Text = "Record Limit"
        Me.pagelimit.UseVisualStyleBackColor = True
        '
        'pagecount
        '
        Me.pagecount.AutoSize = True
        Me.pagecount.Checked = True
        Me.pagecount.CheckState = System.Windows.Forms.CheckState.Checked
        Me.pagecount.Font = New System.Drawing.Font("Segoe UI", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pagecount.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.pagecount.Location = New System.Drawing.Point(12, 11)
        Me.pagecount.Name = "pagecount"
        Me.pagecount.Size = New System.Drawing.Size(108, 23)
        Me.pagecount.TabIndex = 2
        Me.pagecount.Tag = "1"
        Me.pagecount.Text = "Page Count"
        Me.pagecount.UseVisualStyleBackColor = True
        '
        'recordcount
        '
        Me.recordcount.AutoSize = True
        Me.recordcount.Checked = True
        Me.recordcount.CheckState = System.Windows.Forms.CheckState.Checked
        Me.recordcount.Font = New System.Drawing.Font("Segoe UI", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.recordcount.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.recordcount.Location = New System.Drawing.Point(206, 11)
        Me.recordcount.Name = "recordcount"
        Me.recordcount.Size = New System.Drawing.Size(122, 23)
        Me.recordcount.TabIndex = 1
        Me.recordcount.Tag = "2"
        Me.recordcount.Text = "Record Count"
        Me.recordcount.UseVisualStyleBackColor = True
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Panel4.Controls.Add(Me.numinfintescroll)
        Me.Panel4.Controls.Add(Me.numloadmorebtn)
        Me.Panel4.Controls.Add(Me.prevnextonly)
        Me.Panel4.Controls.Add(Me.numprevnext)
        Me.Panel4.Controls.Add(Me.Label2)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel4.Location = New System.Drawing.Point(0, 0)
        Me.Panel4.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(860, 62)
        Me.Panel4.TabIndex = 31
        '
        'numinfintescroll
        '
        Me.numinfintescroll.AutoSize = True
        Me.numinfintescroll.Dock = System.Windows.Forms.DockStyle.Left
        Me.numinfintescroll.Font = New System.Drawing.Font("Segoe UI", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numinfintescroll.Location = New System.Drawing.Point(692, 0)
        Me.numinfintescroll.Name = "numinfintescroll"
        Me.numinfintescroll.Padding = New System.Windows.Forms.Padding(9, 11, 9, 11)
        Me.numinfintescroll.Size = New System.Drawing.Size(136, 62)
        Me.numinfintescroll.TabIndex = 5
        Me.numinfintescroll.Text = "Infinite Scroll"
        Me.numinfintescroll.UseVisualStyleBackColor = True
        '
        'numloadmorebtn
        '
        Me.numloadmorebtn.AutoSize = True
        Me.numloadmorebtn.Dock = System.Windows.Forms.DockStyle.Left
        Me.numloadmorebtn.Font = New System.Drawing.Font("Segoe UI", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numloadmorebtn.Location = New System.Drawing.Point(523, 0)
        Me.numloadmorebtn.Name = "numloadmorebtn"
        Me.numloadmorebtn.Padding = New System.Windows.Forms.Padding(9, 11, 9, 11)
        Me.numloadmorebtn.Size = New System.Drawing.Size(169, 62)
        Me.numloadmorebtn.TabIndex = 4
        Me.numloadmorebtn.Text = "Load More Button"
        Me.numloadmorebtn.UseVisualStyleBackColor = True
        '
        'prevnextonly
        '
        Me.prevnextonly.AutoSize = True
        Me.prevnextonly.Dock = System.Windows.Forms.DockStyle.Left
        Me.prevnextonly.Font = New System.Drawing.Font("Segoe UI", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.prevnextonly.Location = New System.Drawing.Point(377, 0)
        Me.prevnextonly.Name = "prevnextonly"
        Me.prevnextonly.Padding = New System.Windows.Forms.Padding(9, 11, 9, 11)
        Me.prevnextonly.Size = New System.Drawing.Size(146, 62)
        Me.prevnextonly.TabIndex = 3
        Me.prevnextonly.Text = "PrevNext Only"
        Me.prevnextonly.UseVisualStyleBackColor = True
        '
        'numprevnext
        '
        Me.numprevnext.AutoSize = True
        Me.numprevnext.Checked = True
        Me.numprevnext.Dock = System.Windows.Forms.DockStyle.Left
        Me.numprevnext.Font = New System.Drawing.Font("Segoe UI", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numprevnext.Location = New System.Drawing.Point(205, 0)
        Me.numprevnext.Name = "numprevnext"
        Me.numprevnext.Padding = New System.Windows.Forms.Padding(9, 11, 9, 11)
        Me.numprevnext.Size = New System.Drawing.Size(172, 62)
        Me.numprevnext.TabIndex = 0
        Me.numprevnext.TabStop = True
        Me.numprevnext.Text = "Numeric PrevNext"
        Me.numprevnext.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label2.Location = New System.Drawing.Point(0, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(205, 62)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Select Pagination Style"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.PictureBox4)
        Me.Panel5.Controls.Add(Me.PictureBox3)
        Me.Panel5.Controls.Add(Me.PictureBox2)
        Me.Panel5.Controls.Add(Me.PictureBox1)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel5.Location = New System.Drawing.Point(0, 44)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(846, 52)
        Me.Panel5.TabIndex = 32
        '
        'PictureBox4
        '
        Me.PictureBox4.BackColor = System.Drawing.Color.WhiteSmoke
        Me.PictureBox4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox4.Image = My.Resources.Resources.numprevnext1
        Me.PictureBox4.Location = New System.Drawing.Point(516, 0)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(330, 52)
        Me.PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox4.TabIndex = 3
        Me.PictureBox4.TabStop = False
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.WhiteSmoke
        Me.PictureBox3.Dock = System.Windows.Forms.DockStyle.Left
        Me.PictureBox3.Image = My.Resources.Resources.recordlimit1
        Me.PictureBox3.Location = New System.Drawing.Point(353, 0)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(163, 52)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox3.TabIndex = 2
        Me.PictureBox3.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.PictureBox2.Dock = System.Windows.Forms.DockStyle.Left
        Me.PictureBox2.Image = My.Resources.Resources.recordcount1
        Me.PictureBox2.Location = New System.Drawing.Point(183, 0)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(170, 52)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox2.TabIndex = 1
        Me.PictureBox2.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Left
        Me.PictureBox1.Image = My.Resources.Resources.pagecount1
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(183, 52)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'PanelPagination
        '
        Me.PanelPagination.Controls.Add(Me.Panel5)
        Me.PanelPagination.Controls.Add(Me.Panel3)
        Me.PanelPagination.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelPagination.Location = New System.Drawing.Point(3, 3)
        Me.PanelPagination.Name = "PanelPagination"
        Me.PanelPagination.Size = New System.Drawing.Size(846, 92)
        Me.PanelPagination.TabIndex = 33
        '
        'TextBoxButtontext
        '
        Me.TextBoxButtontext.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxButtontext.Location = New System.Drawing.Point(139, 46)
        Me.TextBoxButtontext.Name = "TextBoxButtontext"
        Me.TextBoxButtontext.Size = New System.Drawing.Size(277, 30)
        Me.TextBoxButtontext.TabIndex = 34
        '
        'TextBoxScrollOffset
        '
        Me.TextBoxScrollOffset.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxScrollOffset.Location = New System.Drawing.Point(254, 31)
        Me.TextBoxScrollOffset.Name = "TextBoxScrollOffset"
        Me.TextBoxScrollOffset.Size = New System.Drawing.Size(127, 34)
        Me.TextBoxScrollOffset.TabIndex = 35
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(152, 40)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(96, 20)
        Me.Label1.TabIndex = 36
        Me.Label1.Text = "Scroll Ofsset"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(135, 23)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(171, 20)
        Me.Label3.TabIndex = 37
        Me.Label3.Text = "Load More Button Text"
        '
        'PanelInfiniteScroll
        '
        Me.PanelInfiniteScroll.Controls.Add(Me.Label11)
        Me.PanelInfiniteScroll.Controls.Add(Me.TxtRecordCompleted1)
        Me.PanelInfiniteScroll.Controls.Add(Me.Label1)
        Me.PanelInfiniteScroll.Controls.Add(Me.TextBoxScrollOffset)
        Me.PanelInfiniteScroll.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelInfiniteScroll.Location = New System.Drawing.Point(3, 3)
        Me.PanelInfiniteScroll.Name = "PanelInfiniteScroll"
        Me.PanelInfiniteScroll.Size = New System.Drawing.Size(846, 92)
        Me.PanelInfiniteScroll.TabIndex = 38
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(433, 17)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(203, 20)
        Me.Label11.TabIndex = 41
        Me.Label11.Text = "Record Completed Message"
        '
        'TxtRecordCompleted1
        '
        Me.TxtRecordCompleted1.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtRecordCompleted1.Location = New System.Drawing.Point(437, 40)
        Me.TxtRecordCompleted1.Name = "TxtRecordCompleted1"
        Me.TxtRecordCompleted1.Size = New System.Drawing.Size(277, 30)
        Me.TxtRecordCompleted1.TabIndex = 40
        '
        'PanelLoadmoreBtn
        '
        Me.PanelLoadmoreBtn.Controls.Add(Me.Label10)
        Me.PanelLoadmoreBtn.Controls.Add(Me.TxtRecordCompleted2)
        Me.PanelLoadmoreBtn.Controls.Add(Me.Label3)
        Me.PanelLoadmoreBtn.Controls.Add(Me.TextBoxButtontext)
        Me.PanelLoadmoreBtn.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelLoadmoreBtn.Location = New System.Drawing.Point(3, 3)
        Me.PanelLoadmoreBtn.Name = "PanelLoadmoreBtn"
        Me.PanelLoadmoreBtn.Size = New System.Drawing.Size(846, 92)
        Me.PanelLoadmoreBtn.TabIndex = 39
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(433, 23)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(203, 20)
        Me.Label10.TabIndex = 39
        Me.Label10.Text = "Record Completed Message"
        '
        'TxtRecordCompleted2
        '
        Me.TxtRecordCompleted2.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtRecordCompleted2.Location = New System.Drawing.Point(437, 46)
        Me.TxtRecordCompleted2.Name = "TxtRecordCompleted2"
        Me.TxtRecordCompleted2.Size = New System.Drawing.Size(277, 30)
        Me.TxtRecordCompleted2.TabIndex = 38
        '
        'TabControl1
        '
        Me.TabControl1.Appearance = System.Windows.Forms.TabAppearance.FlatButtons
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.TabControl1.ItemSize = New System.Drawing.Size(1, 0)
        Me.TabControl1.Location = New System.Drawing.Point(0, 62)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(860, 131)
        Me.TabControl1.TabIndex = 38
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.PanelPagination)
        Me.TabPage1.Location = New System.Drawing.Point(4, 29)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(852, 98)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.PanelLoadmoreBtn)
        Me.TabPage2.Location = New System.Drawing.Point(4, 29)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(852, 98)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.PanelInfiniteScroll)
        Me.TabPage3.Location = New System.Drawing.Point(4, 29)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(852, 98)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.IndText)
        Me.GroupBox1.Controls.Add(Me.IndPosition)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.IndSize)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.IndColor)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.IndType)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Font = New System.Drawing.Font("Segoe UI", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(128, 218)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(575, 172)
        Me.GroupBox1.TabIndex = 39
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Load Indicator Settings"
        '
        'IndText
        '
        Me.IndText.Location = New System.Drawing.Point(207, 119)
        Me.IndText.Name = "IndText"
        Me.IndText.Size = New System.Drawing.Size(335, 25)
        Me.IndText.TabIndex = 10
        '
        'IndPosition
        '
        Me.IndPosition.FormattingEnabled = True
        Me.IndPosition.Items.AddRange(New Object() {"static", "parallax white", "parallax dark", "fullpage-parallax white", "fullpage-parallax dark"})
        Me.IndPosition.Location = New System.Drawing.Point(26, 119)
        Me.IndPosition.Name = "IndPosition"
        Me.IndPosition.Size = New System.Drawing.Size(160, 25)
        Me.IndPosition.TabIndex = 9
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.Label9.Location = New System.Drawing.Point(22, 97)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(127, 19)
        Me.Label9.TabIndex = 8
        Me.Label9.Text = "Indicator Position"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.Label8.Location = New System.Drawing.Point(203, 97)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(95, 19)
        Me.Label8.TabIndex = 6
        Me.Label8.Text = "Loading Text"
        '
        'IndSize
        '
        Me.IndSize.FormattingEnabled = True
        Me.IndSize.Items.AddRange(New Object() {"10px", "15px", "20px", "24px", "28px", "32px", "36px", "40px", "42px", "48px", "50px", "56px", "60px", "70px", "80px", "90px", "100px"})
        Me.IndSize.Location = New System.Drawing.Point(382, 60)
        Me.IndSize.Name = "IndSize"
        Me.IndSize.Size = New System.Drawing.Size(160, 25)
        Me.IndSize.TabIndex = 5
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.Label7.Location = New System.Drawing.Point(378, 38)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(100, 19)
        Me.Label7.TabIndex = 4
        Me.Label7.Text = "Indicator Size"
        '
        'IndColor
        '
        Me.IndColor.FormattingEnabled = True
        Me.IndColor.Items.AddRange(New Object() {"red", "blue", "green", "gray", "white", "orange", "#333", "#888888", "#000000"})
        Me.IndColor.Location = New System.Drawing.Point(207, 60)
        Me.IndColor.Name = "IndColor"
        Me.IndColor.Size = New System.Drawing.Size(160, 25)
        Me.IndColor.TabIndex = 3
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.Label6.Location = New System.Drawing.Point(203, 38)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(110, 19)
        Me.Label6.TabIndex = 2
        Me.Label6.Text = "Indicator Color"
        '
        'IndType
        '
        Me.IndType.FormattingEnabled = True
        Me.IndType.Items.AddRange(New Object() {"pulse-loader", "grid-loader", "clip-loader", "rise-loader", "beat-loader", "sync-loader", "rotate-loader", "fade-loader", "pacman-loader", "square-loader", "scale-loader", "skew-loader", "moon-loader", "ring-loader", "bounce-loader", "dot-loader"})
        Me.IndType.Location = New System.Drawing.Point(26, 60)
        Me.IndType.Name = "IndType"
        Me.IndType.Size = New System.Drawing.Size(160, 25)
        Me.IndType.TabIndex = 1
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.Label5.Location = New System.Drawing.Point(22, 38)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(105, 19)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "Indicator Type"
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(323, 415)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(334, 25)
        Me.TextBox1.TabIndex = 41
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.Label12.Location = New System.Drawing.Point(124, 418)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(179, 19)
        Me.Label12.TabIndex = 40
        Me.Label12.Text = "Pagination Wrapper Classes"
        '
        'FormSetPagination
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(120.0!, 120.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(860, 524)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel4)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MinimizeBox = False
        Me.Name = "FormSetPagination"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Setup Page Pagination"
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.rangelimit, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelPagination.ResumeLayout(False)
        CType(Me.TextBoxScrollOffset, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelInfiniteScroll.ResumeLayout(False)
        Me.PanelInfiniteScroll.PerformLayout()
        Me.PanelLoadmoreBtn.ResumeLayout(False)
        Me.PanelLoadmoreBtn.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents pagelimit As System.Windows.Forms.CheckBox
    Friend WithEvents pagecount As System.Windows.Forms.CheckBox
    Friend WithEvents recordcount As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents rangelimit As System.Windows.Forms.NumericUpDown
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents prevnextonly As System.Windows.Forms.RadioButton
    Friend WithEvents numprevnext As System.Windows.Forms.RadioButton
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents numinfintescroll As System.Windows.Forms.RadioButton
    Friend WithEvents numloadmorebtn As System.Windows.Forms.RadioButton
    Friend WithEvents PanelPagination As System.Windows.Forms.Panel
    Friend WithEvents TextBoxButtontext As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxScrollOffset As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents PanelInfiniteScroll As System.Windows.Forms.Panel
    Friend WithEvents PanelLoadmoreBtn As System.Windows.Forms.Panel
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents IndSize As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents IndColor As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents IndType As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents IndText As System.Windows.Forms.TextBox
    Friend WithEvents IndPosition As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents TxtRecordCompleted2 As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents TxtRecordCompleted1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
End Class
