<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormNewProject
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormNewProject))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.LabelSiteSample = New System.Windows.Forms.Label()
        Me.TxtSiteAddr = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TxtProjectLocation = New System.Windows.Forms.TextBox()
        Me.TxtProjectName = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.RadioInternalServer = New System.Windows.Forms.RadioButton()
        Me.RadioWebserver = New System.Windows.Forms.RadioButton()
        Me.BoxDB = New System.Windows.Forms.GroupBox()
        Me.PanelCreateDBBtn = New System.Windows.Forms.Panel()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.TxtDatabaseName = New System.Windows.Forms.ComboBox()
        Me.LinkLabel2 = New System.Windows.Forms.LinkLabel()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TxtPort = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TxtDbPaasword = New System.Windows.Forms.TextBox()
        Me.TxtDbUsername = New System.Windows.Forms.TextBox()
        Me.TxtDBServer = New System.Windows.Forms.TextBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Optionmssql = New System.Windows.Forms.RadioButton()
        Me.Optionpostgre = New System.Windows.Forms.RadioButton()
        Me.OptionMysql = New System.Windows.Forms.RadioButton()
        Me.BoxSqlite = New System.Windows.Forms.GroupBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.TxtSqliteFile = New System.Windows.Forms.TextBox()
        Me.OptionSqlite = New System.Windows.Forms.RadioButton()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.OptionIconDrip = New System.Windows.Forms.RadioButton()
        Me.OptionIconSL = New System.Windows.Forms.RadioButton()
        Me.OptionIconFA = New System.Windows.Forms.RadioButton()
        Me.OptionIconMI = New System.Windows.Forms.RadioButton()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.TxtEnableMultilang = New System.Windows.Forms.CheckBox()
        Me.TxtLanguage = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.BoxDB.SuspendLayout()
        Me.PanelCreateDBBtn.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.BoxSqlite.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.PictureBox2)
        Me.GroupBox1.Controls.Add(Me.PictureBox1)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.LabelSiteSample)
        Me.GroupBox1.Controls.Add(Me.TxtSiteAddr)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Button3)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.TxtProjectLocation)
        Me.GroupBox1.Controls.Add(Me.TxtProjectName)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(39, 75)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(550, 211)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Project Information"
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(145, 149)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(29, 26)
        Me.PictureBox2.TabIndex = 12
        Me.PictureBox2.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(145, 87)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(29, 26)
        Me.PictureBox1.TabIndex = 11
        Me.PictureBox1.TabStop = False
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Segoe UI", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.LightSeaGreen
        Me.Label11.Location = New System.Drawing.Point(176, 117)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(285, 19)
        Me.Label11.TabIndex = 10
        Me.Label11.Text = "Example : C:\xampp\htdocs\projectname"
        '
        'LabelSiteSample
        '
        Me.LabelSiteSample.AutoSize = True
        Me.LabelSiteSample.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelSiteSample.ForeColor = System.Drawing.Color.Gray
        Me.LabelSiteSample.Location = New System.Drawing.Point(176, 179)
        Me.LabelSiteSample.Name = "LabelSiteSample"
        Me.LabelSiteSample.Size = New System.Drawing.Size(188, 20)
        Me.LabelSiteSample.TabIndex = 9
        Me.LabelSiteSample.Text = "http://localhost/projectdir/"
        '
        'TxtSiteAddr
        '
        Me.TxtSiteAddr.Location = New System.Drawing.Point(180, 149)
        Me.TxtSiteAddr.Name = "TxtSiteAddr"
        Me.TxtSiteAddr.Size = New System.Drawing.Size(340, 27)
        Me.TxtSiteAddr.TabIndex = 8
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 8.6!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ButtonShadow
        Me.Label4.Location = New System.Drawing.Point(17, 152)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(96, 20)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "Site Address"
        '
        'Button3
        '
        Me.Button3.Font = New System.Drawing.Font("Segoe UI", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.Location = New System.Drawing.Point(472, 90)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(48, 26)
        Me.Button3.TabIndex = 6
        Me.Button3.Text = "..."
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 8.6!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ButtonShadow
        Me.Label3.Location = New System.Drawing.Point(17, 90)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(122, 20)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Project Location"
        '
        'TxtProjectLocation
        '
        Me.TxtProjectLocation.Location = New System.Drawing.Point(180, 87)
        Me.TxtProjectLocation.Name = "TxtProjectLocation"
        Me.TxtProjectLocation.Size = New System.Drawing.Size(287, 27)
        Me.TxtProjectLocation.TabIndex = 2
        '
        'TxtProjectName
        '
        Me.TxtProjectName.Location = New System.Drawing.Point(180, 34)
        Me.TxtProjectName.Name = "TxtProjectName"
        Me.TxtProjectName.Size = New System.Drawing.Size(340, 27)
        Me.TxtProjectName.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 8.6!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ButtonShadow
        Me.Label2.Location = New System.Drawing.Point(17, 37)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(104, 20)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Project Name"
        '
        'RadioInternalServer
        '
        Me.RadioInternalServer.AutoSize = True
        Me.RadioInternalServer.ForeColor = System.Drawing.SystemColors.ButtonShadow
        Me.RadioInternalServer.Location = New System.Drawing.Point(215, 55)
        Me.RadioInternalServer.Name = "RadioInternalServer"
        Me.RadioInternalServer.Size = New System.Drawing.Size(163, 23)
        Me.RadioInternalServer.TabIndex = 14
        Me.RadioInternalServer.Text = "PHP Internal Server"
        Me.RadioInternalServer.UseVisualStyleBackColor = True
        '
        'RadioWebserver
        '
        Me.RadioWebserver.AutoSize = True
        Me.RadioWebserver.Checked = True
        Me.RadioWebserver.ForeColor = System.Drawing.SystemColors.ButtonShadow
        Me.RadioWebserver.Location = New System.Drawing.Point(21, 55)
        Me.RadioWebserver.Name = "RadioWebserver"
        Me.RadioWebserver.Size = New System.Drawing.Size(174, 23)
        Me.RadioWebserver.TabIndex = 13
        Me.RadioWebserver.TabStop = True
        Me.RadioWebserver.Text = "Web Server (Apache)"
        Me.RadioWebserver.UseVisualStyleBackColor = True
        '
        'BoxDB
        '
        Me.BoxDB.Controls.Add(Me.PanelCreateDBBtn)
        Me.BoxDB.Controls.Add(Me.TxtDatabaseName)
        Me.BoxDB.Controls.Add(Me.LinkLabel2)
        Me.BoxDB.Controls.Add(Me.Label10)
        Me.BoxDB.Controls.Add(Me.TxtPort)
        Me.BoxDB.Controls.Add(Me.Label9)
        Me.BoxDB.Controls.Add(Me.Label8)
        Me.BoxDB.Controls.Add(Me.Label7)
        Me.BoxDB.Controls.Add(Me.Label6)
        Me.BoxDB.Controls.Add(Me.TxtDbPaasword)
        Me.BoxDB.Controls.Add(Me.TxtDbUsername)
        Me.BoxDB.Controls.Add(Me.TxtDBServer)
        Me.BoxDB.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BoxDB.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.BoxDB.Location = New System.Drawing.Point(21, 114)
        Me.BoxDB.Name = "BoxDB"
        Me.BoxDB.Size = New System.Drawing.Size(499, 255)
        Me.BoxDB.TabIndex = 3
        Me.BoxDB.TabStop = False
        Me.BoxDB.Text = "Database Server Configuration"
        '
        'PanelCreateDBBtn
        '
        Me.PanelCreateDBBtn.Controls.Add(Me.Label12)
        Me.PanelCreateDBBtn.Controls.Add(Me.Button4)
        Me.PanelCreateDBBtn.Location = New System.Drawing.Point(175, 197)
        Me.PanelCreateDBBtn.Name = "PanelCreateDBBtn"
        Me.PanelCreateDBBtn.Size = New System.Drawing.Size(302, 52)
        Me.PanelCreateDBBtn.TabIndex = 22
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.Label12.Location = New System.Drawing.Point(25, 10)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(58, 20)
        Me.Label12.TabIndex = 21
        Me.Label12.Text = "-- Or --"
        '
        'Button4
        '
        Me.Button4.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Button4.FlatAppearance.BorderSize = 2
        Me.Button4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button4.Font = New System.Drawing.Font("Segoe UI", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button4.ForeColor = System.Drawing.Color.SteelBlue
        Me.Button4.Image = CType(resources.GetObject("Button4.Image"), System.Drawing.Image)
        Me.Button4.Location = New System.Drawing.Point(88, 3)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(205, 43)
        Me.Button4.TabIndex = 20
        Me.Button4.Text = "Create New Database"
        Me.Button4.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button4.UseVisualStyleBackColor = True
        '
        'TxtDatabaseName
        '
        Me.TxtDatabaseName.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.TxtDatabaseName.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.TxtDatabaseName.FormattingEnabled = True
        Me.TxtDatabaseName.IntegralHeight = False
        Me.TxtDatabaseName.Location = New System.Drawing.Point(175, 164)
        Me.TxtDatabaseName.Name = "TxtDatabaseName"
        Me.TxtDatabaseName.Size = New System.Drawing.Size(292, 28)
        Me.TxtDatabaseName.TabIndex = 19
        '
        'LinkLabel2
        '
        Me.LinkLabel2.AutoSize = True
        Me.LinkLabel2.Font = New System.Drawing.Font("Segoe UI", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel2.Location = New System.Drawing.Point(366, 20)
        Me.LinkLabel2.Name = "LinkLabel2"
        Me.LinkLabel2.Size = New System.Drawing.Size(81, 19)
        Me.LinkLabel2.TabIndex = 18
        Me.LinkLabel2.TabStop = True
        Me.LinkLabel2.Text = "If Different"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(322, 45)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(39, 20)
        Me.Label10.TabIndex = 16
        Me.Label10.Text = "Port"
        '
        'TxtPort
        '
        Me.TxtPort.Location = New System.Drawing.Point(367, 42)
        Me.TxtPort.Name = "TxtPort"
        Me.TxtPort.Size = New System.Drawing.Size(100, 27)
        Me.TxtPort.TabIndex = 15
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Segoe UI", 8.6!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ButtonShadow
        Me.Label9.Location = New System.Drawing.Point(17, 164)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(74, 20)
        Me.Label9.TabIndex = 14
        Me.Label9.Text = "Database"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Segoe UI", 8.6!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ButtonShadow
        Me.Label8.Location = New System.Drawing.Point(17, 128)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(76, 20)
        Me.Label8.TabIndex = 13
        Me.Label8.Text = "Password"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Segoe UI", 8.6!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ButtonShadow
        Me.Label7.Location = New System.Drawing.Point(17, 85)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(41, 20)
        Me.Label7.TabIndex = 12
        Me.Label7.Text = "User"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 8.6!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ButtonShadow
        Me.Label6.Location = New System.Drawing.Point(17, 45)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(54, 20)
        Me.Label6.TabIndex = 11
        Me.Label6.Text = "Server"
        '
        'TxtDbPaasword
        '
        Me.TxtDbPaasword.Location = New System.Drawing.Point(175, 125)
        Me.TxtDbPaasword.Name = "TxtDbPaasword"
        Me.TxtDbPaasword.Size = New System.Drawing.Size(292, 27)
        Me.TxtDbPaasword.TabIndex = 9
        '
        'TxtDbUsername
        '
        Me.TxtDbUsername.Location = New System.Drawing.Point(175, 82)
        Me.TxtDbUsername.Name = "TxtDbUsername"
        Me.TxtDbUsername.Size = New System.Drawing.Size(292, 27)
        Me.TxtDbUsername.TabIndex = 8
        Me.TxtDbUsername.Text = "root"
        '
        'TxtDBServer
        '
        Me.TxtDBServer.Location = New System.Drawing.Point(175, 42)
        Me.TxtDBServer.Name = "TxtDBServer"
        Me.TxtDBServer.Size = New System.Drawing.Size(144, 27)
        Me.TxtDBServer.TabIndex = 7
        Me.TxtDBServer.Text = "localhost"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel2.Controls.Add(Me.Button2)
        Me.Panel2.Controls.Add(Me.Button1)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 622)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Padding = New System.Windows.Forms.Padding(10)
        Me.Panel2.Size = New System.Drawing.Size(1189, 64)
        Me.Panel2.TabIndex = 4
        '
        'Button2
        '
        Me.Button2.Dock = System.Windows.Forms.DockStyle.Left
        Me.Button2.Image = CType(resources.GetObject("Button2.Image"), System.Drawing.Image)
        Me.Button2.Location = New System.Drawing.Point(10, 10)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(99, 44)
        Me.Button2.TabIndex = 1
        Me.Button2.Text = "Cancel"
        Me.Button2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Dock = System.Windows.Forms.DockStyle.Right
        Me.Button1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.Location = New System.Drawing.Point(1033, 10)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(146, 44)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "Create Project"
        Me.Button1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button1.UseVisualStyleBackColor = True
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "bootstrap_0.png")
        Me.ImageList1.Images.SetKeyName(1, "bootstrap-stack.png")
        Me.ImageList1.Images.SetKeyName(2, "download (1).png")
        Me.ImageList1.Images.SetKeyName(3, "postgresql.png")
        Me.ImageList1.Images.SetKeyName(4, "Sqlite-square-icon.svg.png")
        Me.ImageList1.Images.SetKeyName(5, "unnamed.png")
        Me.ImageList1.Images.SetKeyName(6, "1_M20GkaLW-OBcz6-ifDAJE2g.png")
        Me.ImageList1.Images.SetKeyName(7, "4553.png")
        Me.ImageList1.Images.SetKeyName(8, "font-awesome@128.png")
        Me.ImageList1.Images.SetKeyName(9, "development.png")
        Me.ImageList1.Images.SetKeyName(10, "sql-server.png")
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Optionmssql)
        Me.GroupBox4.Controls.Add(Me.Optionpostgre)
        Me.GroupBox4.Controls.Add(Me.OptionMysql)
        Me.GroupBox4.Controls.Add(Me.BoxSqlite)
        Me.GroupBox4.Controls.Add(Me.OptionSqlite)
        Me.GroupBox4.Controls.Add(Me.BoxDB)
        Me.GroupBox4.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.Location = New System.Drawing.Point(616, 75)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(550, 381)
        Me.GroupBox4.TabIndex = 9
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Select Database."
        '
        'Optionmssql
        '
        Me.Optionmssql.Appearance = System.Windows.Forms.Appearance.Button
        Me.Optionmssql.BackColor = System.Drawing.Color.Transparent
        Me.Optionmssql.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Optionmssql.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Optionmssql.ImageKey = "sql-server.png"
        Me.Optionmssql.ImageList = Me.ImageList1
        Me.Optionmssql.Location = New System.Drawing.Point(417, 20)
        Me.Optionmssql.Name = "Optionmssql"
        Me.Optionmssql.Size = New System.Drawing.Size(118, 88)
        Me.Optionmssql.TabIndex = 12
        Me.Optionmssql.Tag = ""
        Me.Optionmssql.Text = "MSSQL"
        Me.Optionmssql.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Optionmssql.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Optionmssql.UseVisualStyleBackColor = False
        Me.Optionmssql.Visible = False
        '
        'Optionpostgre
        '
        Me.Optionpostgre.Appearance = System.Windows.Forms.Appearance.Button
        Me.Optionpostgre.BackColor = System.Drawing.Color.Transparent
        Me.Optionpostgre.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Optionpostgre.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Optionpostgre.ImageIndex = 3
        Me.Optionpostgre.ImageList = Me.ImageList1
        Me.Optionpostgre.Location = New System.Drawing.Point(296, 20)
        Me.Optionpostgre.Name = "Optionpostgre"
        Me.Optionpostgre.Size = New System.Drawing.Size(112, 88)
        Me.Optionpostgre.TabIndex = 6
        Me.Optionpostgre.Tag = ""
        Me.Optionpostgre.Text = "POSTGRE"
        Me.Optionpostgre.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Optionpostgre.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Optionpostgre.UseVisualStyleBackColor = False
        '
        'OptionMysql
        '
        Me.OptionMysql.Appearance = System.Windows.Forms.Appearance.Button
        Me.OptionMysql.BackColor = System.Drawing.Color.Transparent
        Me.OptionMysql.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.OptionMysql.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OptionMysql.ImageIndex = 9
        Me.OptionMysql.ImageList = Me.ImageList1
        Me.OptionMysql.Location = New System.Drawing.Point(21, 20)
        Me.OptionMysql.Name = "OptionMysql"
        Me.OptionMysql.Size = New System.Drawing.Size(118, 88)
        Me.OptionMysql.TabIndex = 5
        Me.OptionMysql.Tag = ""
        Me.OptionMysql.Text = "MYSQL"
        Me.OptionMysql.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.OptionMysql.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.OptionMysql.UseVisualStyleBackColor = False
        '
        'BoxSqlite
        '
        Me.BoxSqlite.Controls.Add(Me.Label16)
        Me.BoxSqlite.Controls.Add(Me.Label15)
        Me.BoxSqlite.Controls.Add(Me.Label13)
        Me.BoxSqlite.Controls.Add(Me.Button5)
        Me.BoxSqlite.Controls.Add(Me.Label20)
        Me.BoxSqlite.Controls.Add(Me.TxtSqliteFile)
        Me.BoxSqlite.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BoxSqlite.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BoxSqlite.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.BoxSqlite.Location = New System.Drawing.Point(21, 113)
        Me.BoxSqlite.Name = "BoxSqlite"
        Me.BoxSqlite.Size = New System.Drawing.Size(499, 150)
        Me.BoxSqlite.TabIndex = 10
        Me.BoxSqlite.TabStop = False
        Me.BoxSqlite.Text = "Database Server Configuration"
        Me.BoxSqlite.Visible = False
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Segoe UI", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label16.Location = New System.Drawing.Point(28, 102)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(231, 19)
        Me.Label16.TabIndex = 15
        Me.Label16.Text = "Enter DB name to create new one"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Segoe UI", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Blue
        Me.Label15.Location = New System.Drawing.Point(24, 103)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(0, 19)
        Me.Label15.TabIndex = 14
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Segoe UI", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.LightSeaGreen
        Me.Label13.Location = New System.Drawing.Point(175, 43)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(113, 19)
        Me.Label13.TabIndex = 13
        Me.Label13.Text = "New or Existing"
        '
        'Button5
        '
        Me.Button5.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button5.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Button5.Location = New System.Drawing.Point(419, 66)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(58, 33)
        Me.Button5.TabIndex = 12
        Me.Button5.Text = "..."
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Segoe UI", 8.6!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.SystemColors.ButtonShadow
        Me.Label20.Location = New System.Drawing.Point(24, 42)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(117, 20)
        Me.Label20.TabIndex = 11
        Me.Label20.Text = "Sqlite Database"
        '
        'TxtSqliteFile
        '
        Me.TxtSqliteFile.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtSqliteFile.Location = New System.Drawing.Point(28, 69)
        Me.TxtSqliteFile.Name = "TxtSqliteFile"
        Me.TxtSqliteFile.Size = New System.Drawing.Size(385, 27)
        Me.TxtSqliteFile.TabIndex = 7
        '
        'OptionSqlite
        '
        Me.OptionSqlite.Appearance = System.Windows.Forms.Appearance.Button
        Me.OptionSqlite.BackColor = System.Drawing.Color.Transparent
        Me.OptionSqlite.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.OptionSqlite.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OptionSqlite.ImageIndex = 4
        Me.OptionSqlite.ImageList = Me.ImageList1
        Me.OptionSqlite.Location = New System.Drawing.Point(163, 20)
        Me.OptionSqlite.Name = "OptionSqlite"
        Me.OptionSqlite.Size = New System.Drawing.Size(116, 88)
        Me.OptionSqlite.TabIndex = 7
        Me.OptionSqlite.Tag = ""
        Me.OptionSqlite.Text = "SQLITE"
        Me.OptionSqlite.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.OptionSqlite.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.OptionSqlite.UseVisualStyleBackColor = False
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.OptionIconDrip)
        Me.GroupBox6.Controls.Add(Me.OptionIconSL)
        Me.GroupBox6.Controls.Add(Me.OptionIconFA)
        Me.GroupBox6.Controls.Add(Me.OptionIconMI)
        Me.GroupBox6.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox6.Location = New System.Drawing.Point(616, 472)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(550, 130)
        Me.GroupBox6.TabIndex = 11
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Choose Icon Pack"
        '
        'OptionIconDrip
        '
        Me.OptionIconDrip.Appearance = System.Windows.Forms.Appearance.Button
        Me.OptionIconDrip.BackColor = System.Drawing.Color.Transparent
        Me.OptionIconDrip.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.OptionIconDrip.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OptionIconDrip.Image = My.Resources.Resources.grid_48
        Me.OptionIconDrip.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.OptionIconDrip.Location = New System.Drawing.Point(399, 26)
        Me.OptionIconDrip.Name = "OptionIconDrip"
        Me.OptionIconDrip.Size = New System.Drawing.Size(121, 90)
        Me.OptionIconDrip.TabIndex = 12
        Me.OptionIconDrip.Text = "Drip Icons"
        Me.OptionIconDrip.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.OptionIconDrip.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.OptionIconDrip.UseVisualStyleBackColor = False
        '
        'OptionIconSL
        '
        Me.OptionIconSL.Appearance = System.Windows.Forms.Appearance.Button
        Me.OptionIconSL.BackColor = System.Drawing.Color.Transparent
        Me.OptionIconSL.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.OptionIconSL.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OptionIconSL.Image = My.Resources.Resources.external_link_48
        Me.OptionIconSL.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.OptionIconSL.Location = New System.Drawing.Point(272, 26)
        Me.OptionIconSL.Name = "OptionIconSL"
        Me.OptionIconSL.Size = New System.Drawing.Size(121, 90)
        Me.OptionIconSL.TabIndex = 11
        Me.OptionIconSL.Text = "Simple Line"
        Me.OptionIconSL.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.OptionIconSL.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.OptionIconSL.UseVisualStyleBackColor = False
        '
        'OptionIconFA
        '
        Me.OptionIconFA.Appearance = System.Windows.Forms.Appearance.Button
        Me.OptionIconFA.BackColor = System.Drawing.Color.Transparent
        Me.OptionIconFA.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.OptionIconFA.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OptionIconFA.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.OptionIconFA.ImageIndex = 8
        Me.OptionIconFA.ImageList = Me.ImageList1
        Me.OptionIconFA.Location = New System.Drawing.Point(145, 26)
        Me.OptionIconFA.Name = "OptionIconFA"
        Me.OptionIconFA.Size = New System.Drawing.Size(121, 90)
        Me.OptionIconFA.TabIndex = 10
        Me.OptionIconFA.Text = "Font Awesome"
        Me.OptionIconFA.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.OptionIconFA.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.OptionIconFA.UseVisualStyleBackColor = False
        '
        'OptionIconMI
        '
        Me.OptionIconMI.Appearance = System.Windows.Forms.Appearance.Button
        Me.OptionIconMI.BackColor = System.Drawing.Color.Transparent
        Me.OptionIconMI.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.OptionIconMI.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OptionIconMI.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.OptionIconMI.ImageIndex = 5
        Me.OptionIconMI.ImageList = Me.ImageList1
        Me.OptionIconMI.Location = New System.Drawing.Point(18, 26)
        Me.OptionIconMI.Name = "OptionIconMI"
        Me.OptionIconMI.Size = New System.Drawing.Size(121, 90)
        Me.OptionIconMI.TabIndex = 9
        Me.OptionIconMI.Text = "Material Icons"
        Me.OptionIconMI.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.OptionIconMI.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.OptionIconMI.UseVisualStyleBackColor = False
        '
        'SaveFileDialog1
        '
        Me.SaveFileDialog1.DefaultExt = "sqlite"
        Me.SaveFileDialog1.Filter = "Db Files|*.sqlite|All Files|*.*"
        Me.SaveFileDialog1.OverwritePrompt = False
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.CheckFileExists = False
        Me.OpenFileDialog1.CheckPathExists = False
        Me.OpenFileDialog1.DefaultExt = "sqlite"
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        Me.OpenFileDialog1.Filter = "Db Files|*.sqlite;*.db;*.db3;*.sql|All Files|*.*"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label14)
        Me.GroupBox2.Controls.Add(Me.TxtEnableMultilang)
        Me.GroupBox2.Controls.Add(Me.TxtLanguage)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(39, 291)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(546, 165)
        Me.GroupBox2.TabIndex = 23
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Project Language"
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Segoe UI", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.SystemColors.AppWorkspace
        Me.Label14.Location = New System.Drawing.Point(176, 106)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(340, 44)
        Me.Label14.TabIndex = 23
        Me.Label14.Text = "This will allow users to change language and will separate the language text from" & _
    " page views."
        '
        'TxtEnableMultilang
        '
        Me.TxtEnableMultilang.AutoSize = True
        Me.TxtEnableMultilang.ForeColor = System.Drawing.Color.Black
        Me.TxtEnableMultilang.Location = New System.Drawing.Point(176, 80)
        Me.TxtEnableMultilang.Name = "TxtEnableMultilang"
        Me.TxtEnableMultilang.Size = New System.Drawing.Size(182, 23)
        Me.TxtEnableMultilang.TabIndex = 22
        Me.TxtEnableMultilang.Text = "Enable Multi Language"
        Me.TxtEnableMultilang.UseVisualStyleBackColor = True
        '
        'TxtLanguage
        '
        Me.TxtLanguage.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.TxtLanguage.FormattingEnabled = True
        Me.TxtLanguage.IntegralHeight = False
        Me.TxtLanguage.Location = New System.Drawing.Point(176, 32)
        Me.TxtLanguage.Name = "TxtLanguage"
        Me.TxtLanguage.Size = New System.Drawing.Size(340, 27)
        Me.TxtLanguage.TabIndex = 21
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 8.6!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ButtonShadow
        Me.Label5.Location = New System.Drawing.Point(13, 35)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(133, 20)
        Me.Label5.TabIndex = 20
        Me.Label5.Text = "Default Language"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.RadioInternalServer)
        Me.GroupBox3.Controls.Add(Me.RadioWebserver)
        Me.GroupBox3.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(39, 472)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(544, 116)
        Me.GroupBox3.TabIndex = 24
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Server"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label1.Font = New System.Drawing.Font("Calibri", 16.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label1.Image = CType(resources.GetObject("Label1.Image"), System.Drawing.Image)
        Me.Label1.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Padding = New System.Windows.Forms.Padding(20, 0, 0, 0)
        Me.Label1.Size = New System.Drawing.Size(1189, 58)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Create New Project"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'FormNewProject
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(120.0!, 120.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1189, 686)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.GroupBox6)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormNewProject"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Create New Project"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.BoxDB.ResumeLayout(False)
        Me.BoxDB.PerformLayout()
        Me.PanelCreateDBBtn.ResumeLayout(False)
        Me.PanelCreateDBBtn.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.BoxSqlite.ResumeLayout(False)
        Me.BoxSqlite.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents BoxDB As System.Windows.Forms.GroupBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents TxtProjectName As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TxtProjectLocation As System.Windows.Forms.TextBox
    Friend WithEvents TxtDbPaasword As System.Windows.Forms.TextBox
    Friend WithEvents TxtDbUsername As System.Windows.Forms.TextBox
    Friend WithEvents TxtDBServer As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents TxtPort As System.Windows.Forms.TextBox
    Friend WithEvents LinkLabel2 As System.Windows.Forms.LinkLabel
    Friend WithEvents TxtDatabaseName As System.Windows.Forms.ComboBox
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
    Friend WithEvents TxtSiteAddr As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents LabelSiteSample As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents OptionMysql As System.Windows.Forms.RadioButton
    Friend WithEvents Optionpostgre As System.Windows.Forms.RadioButton
    Friend WithEvents OptionSqlite As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents BoxSqlite As System.Windows.Forms.GroupBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents TxtSqliteFile As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents OptionIconFA As System.Windows.Forms.RadioButton
    Friend WithEvents OptionIconMI As System.Windows.Forms.RadioButton
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents OptionIconSL As System.Windows.Forms.RadioButton
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents RadioInternalServer As System.Windows.Forms.RadioButton
    Friend WithEvents RadioWebserver As System.Windows.Forms.RadioButton
    Friend WithEvents PanelCreateDBBtn As System.Windows.Forms.Panel
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents TxtEnableMultilang As System.Windows.Forms.CheckBox
    Friend WithEvents TxtLanguage As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Optionmssql As System.Windows.Forms.RadioButton
    Friend WithEvents OptionIconDrip As RadioButton
End Class
