' Collects a new project's name, folder, site address, database, icon pack and language, then on
' Create Project writes them into FormHome's shared state and calls FormHome.ConnectProject(True)
' before closing. Field defaults come from FormHome.AppSettings, and the option buttons and text
' boxes keep SelectedDatabase, SelectedIcon, SiteLoc and dbconstr current as the user edits.
' SetConnectionString has to run before GetSelectedDatabase, because the database object is built
' from dbconstr. The database listing and database creation paths both connect, do their work and
' close in a Finally block. For SQLite, ConnectSqliteDB resolves, copies or creates the file, and
' an empty result stops project creation.
Imports System.IO

Public Class FormNewProject
    ''' <summary>
    ''' Trailing backslashes are trimmed and exactly one is appended, so "C:\xampp\htdocs\\" becomes
    ''' "C:\xampp\htdocs\". SetProjectDir appends the project name to this, and Button3 replaces it
    ''' with the browsed folder.
    ''' </summary>
    Dim SiteLoc As String = FormHome.AppSettings.ProjectDefaultDirectory.Trim().Trim("\") & "\"
    ''' <summary>
    ''' Written only by SetConnectionString; read by GetSelectedDatabase and stored as the project
    ''' connection string by the server-database branch of Button1.
    ''' </summary>
    Dim dbconstr As String = ""
    ''' <summary>
    ''' Set once the database list has been filled, so later clicks on the list do not query the
    ''' server again; OptionMysql_CheckedChanged clears it when the database type changes.
    ''' </summary>
    Dim hasloadedDB As Boolean = False
    Dim lDb As List(Of String)
    ''' <summary>
    ''' Holds the connection used only while listing databases in TxtDatabaseName_GotFocus.
    ''' </summary>
    Dim ActiveDB As iDB
    ''' <summary>
    ''' Once an option button is checked this holds that button's text, and the comparisons
    ''' throughout use "SQLITE", "MSSQL", "POSTGRE" and "MYSQL".
    ''' </summary>
    Dim SelectedDatabase As String = FormHome.AppSettings.Database
    ''' <summary>
    ''' Settings names are mapped to the short codes used for SelectedIcon. Load preselects
    ''' "fa", "mi" and "dp" and treats every other code as Simple Line.
    ''' </summary>
    Dim SelectedIcon As String = FormHome.AppSettings.DefaultIconPack.Replace("Material Icons", "mi").Replace("FontAwesome Icons", "fa").Replace("SimpleLine Icons", "sl").Replace("Dripicon Icons", "dp")
    ''' <summary>
    ''' Nothing in this form changes this, so every project created here is saved with this
    ''' framework.
    ''' </summary>
    Dim SelectedFramework As String = "Bootstrap-4"

    ''' <summary>
    ''' Returns a new, unconnected object built from the current dbconstr. Any value other than
    ''' POSTGRE, SQLITE or MSSQL, including "MYSQL", falls through to MySqlDB. The caller must call
    ''' Connect and Close itself.
    ''' </summary>
    Function GetSelectedDatabase() As iDB
        If SelectedDatabase = "POSTGRE" Then
            Return New PostgreDB(dbconstr)
        ElseIf SelectedDatabase = "SQLITE" Then
            Return New SqliteDB(dbconstr)
        ElseIf SelectedDatabase = "MSSQL" Then
            Return New MSSqlDB(dbconstr)
        Else
            Return New MySqlDB(dbconstr)
        End If
    End Function

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Validates the name, then takes either the SQLite path or the server path. Both paths ask
    ''' before reusing an existing folder, and declining leaves the form open with nothing saved.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        If TxtProjectName.Text.Trim = "" Then
            MsgBox("Please Enter Project Name", MsgBoxStyle.Information, "Missing Project Name")
            TxtProjectName.Focus()
            Return
        End If
        ' The folder check runs before ConnectSqliteDB, so a file copied or created into the
        ' folder does not trigger the overwrite prompt.
        If SelectedDatabase = "SQLITE" Then
            Dim allow As Boolean = False
            If Not CheckProjectDirExit() Then
                allow = True
            Else
                Dim msg As MsgBoxResult = MsgBox("'" & TxtProjectLocation.Text & "' - Already Exit Would Like to Overwrite its Content With the New Project When you Publish the Project", MsgBoxStyle.YesNo, "Folder Already Exits")
                If msg = MsgBoxResult.Yes Then
                    allow = True
                End If
            End If
            If allow Then
                ' ConnectSqliteDB may rewrite TxtSqliteFile with an absolute or copied path. The
                ' assignments below therefore read the resolved path rather than the typed one.
                Dim dbfile As String = ConnectSqliteDB(TxtSqliteFile.Text)
                If dbfile <> "" Then
                    FormHome.SystemConfig.DatabaseType = SelectedDatabase
                    FormHome.ProjectName = TxtProjectName.Text
                    ' Trailing slashes of either kind are removed and one backslash is added, so
                    ' "C:\site/" becomes "C:\site\".
                    FormHome.ProjectDir = TxtProjectLocation.Text.TrimEnd("/"c, "\"c) & "\"

                    ' For SQLite, the stored connection string is the bare file path, not
                    ' dbconstr.
                    FormHome.SystemConfig.ConnectionString = TxtSqliteFile.Text
                    FormHome.SystemConfig.PromptOnDirectoryChange = False
                    FormHome.SystemConfig.SystemLocation = FormHome.ProjectDir
                    ' The stored name uses forward slashes and is relative to the project folder when the file is
                    ' inside it ("C:\site\db\app.sqlite" with location "C:\site" gives "db/app.sqlite"), else its full path.
                    FormHome.ProjectDatabaseName = dbfile.Replace("/", "\").Replace(TxtProjectLocation.Text.Replace("/", "\").TrimEnd("\"c) & "\", "").Replace("\", "/")
                    FormHome.ProjectDatabaseConnectionString = FormHome.SystemConfig.ConnectionString
                    FormHome.SystemConfig.SiteAddr = TxtSiteAddr.Text
                    FormHome.SystemConfig.IconPack = SelectedIcon
                    FormHome.SystemConfig.Framework = SelectedFramework
                    FormHome.SystemConfig.DefaultLanguage = TxtLanguage.Text
                    FormHome.SystemConfig.EnableMultiLanguage = TxtEnableMultilang.Checked
                    FormHome.ConnectProject(True)
                    Me.Close()
                End If
            End If
        Else
            ' Server databases need a database name. SetConnectionString is re-run so the stored
            ' dbconstr reflects the final field values.
            If TxtDatabaseName.Text <> "" Then
                SetConnectionString()

                Dim allow As Boolean = False
                If Not CheckProjectDirExit() Then
                    allow = True
                Else
                    Dim msg As MsgBoxResult = MsgBox("'" & TxtProjectLocation.Text & "' - Already Exit Would Like to Overwrite its Content With the New Project When you Publish the Project", MsgBoxStyle.YesNo, "Folder Already Exits")
                    If msg = MsgBoxResult.Yes Then
                        allow = True
                    End If
                End If
                If allow Then
                    FormHome.SystemConfig.DatabaseType = SelectedDatabase
                    FormHome.ProjectDatabaseName = TxtDatabaseName.Text
                    FormHome.ProjectDatabaseServer = TxtDBServer.Text
                    FormHome.ProjectDatabaseUser = TxtDbUsername.Text
                    FormHome.ProjectDatabaseUserPassword = TxtDbPaasword.Text
                    FormHome.ProjectDatabasePort = TxtPort.Text
                    FormHome.ProjectName = TxtProjectName.Text
                    FormHome.ProjectDir = TxtProjectLocation.Text.TrimEnd("/"c, "\"c) & "\"
                    FormHome.SystemConfig.ConnectionString = dbconstr
                    FormHome.ProjectDatabaseConnectionString = FormHome.SystemConfig.ConnectionString
                    FormHome.SystemConfig.IconPack = SelectedIcon
                    FormHome.SystemConfig.Framework = SelectedFramework
                    FormHome.SystemConfig.SiteAddr = TxtSiteAddr.Text

                    FormHome.SystemConfig.DefaultLanguage = TxtLanguage.Text
                    FormHome.SystemConfig.EnableMultiLanguage = TxtEnableMultilang.Checked
                    FormHome.ConnectProject(True)
                    Me.Close()
                End If
            Else
                MsgBox("Please Select a Database", MsgBoxStyle.Information, "No Database Selected")
            End If
        End If

    End Sub

    ''' <summary>
    ''' Tests only whether the folder exists, not whether it holds anything, so an empty existing
    ''' folder still prompts.
    ''' </summary>
    Function CheckProjectDirExit() As Boolean
        Return My.Computer.FileSystem.DirectoryExists(TxtProjectLocation.Text)
    End Function


    ''' <summary>
    ''' The location is rebuilt only when the web server option is checked, through SetProjectDir.
    ''' </summary>
    Private Sub TxtProjectName_TextChanged(sender As Object, e As EventArgs) Handles TxtProjectName.TextChanged
        SetProjectDir()
    End Sub

    ''' <summary>
    ''' Checking the icon and database options here fires their CheckedChanged handlers, which set
    ''' SelectedDatabase, panel visibility and the port and user defaults. Setting
    ''' TxtProjectLocation fires the site address update.
    ''' </summary>
    Private Sub FormNewProject_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        TxtProjectName.Text = ""
        If SelectedIcon = "fa" Then
            OptionIconFA.Checked = True
        ElseIf SelectedIcon = "mi" Then
            OptionIconMI.Checked = True
        ElseIf SelectedIcon = "dp" Then
            OptionIconDrip.Checked = True
        Else
            OptionIconSL.Checked = True
        End If

        If SelectedDatabase = "MYSQL" Then
            OptionMysql.Checked = True
        ElseIf SelectedDatabase = "SQLITE" Then
            OptionSqlite.Checked = True
        ElseIf SelectedDatabase = "MSSQL" Then
            Optionmssql.Checked = True
        Else
            Optionpostgre.Checked = True
        End If

        TxtDbUsername.Text = FormHome.AppSettings.DatabaseUsername
        TxtPort.Text = FormHome.AppSettings.DatabasePort
        TxtDbPaasword.Text = FormHome.AppSettings.DatabasePassword
        TxtDBServer.Text = FormHome.AppSettings.DatabaseHost
        TxtLanguage.Items.Clear()
        For Each lang As AppLanguage In FormHome.CodeLang
            TxtLanguage.Items.Add(lang.Name)
        Next
        TxtLanguage.SelectedItem = FormHome.AppSettings.DefaultLanguage

        ' This is a shared property, so it turns off the cross-thread check for every control in
        ' the process, not only this form.
        Control.CheckForIllegalCrossThreadCalls = False
        TxtProjectLocation.Text = SiteLoc
        ' Builds dbconstr from the default server fields; TxtDatabaseName is still empty here, so
        ' the database part is blank.
        SetConnectionString()
    End Sub

    ''' <summary>
    ''' MSSQL joins server and port with a comma, while MYSQL and POSTGRE share the last branch with
    ''' a separate Port key. For example, server "localhost", port "3306", user "root" and database
    ''' "shop" give "Server=localhost;Port=3306;User ID=root; Password=...; Database=shop".
    ''' </summary>
    Private Sub SetConnectionString()
        If SelectedDatabase = "SQLITE" Then
            dbconstr = "Data Source=" & TxtSqliteFile.Text & ";Version=3"
        ElseIf SelectedDatabase = "MSSQL" Then
            If TxtPort.Text = "" Then
                dbconstr = "Data Source=" & TxtDBServer.Text & ";User ID=" & TxtDbUsername.Text & "; Password=" & TxtDbPaasword.Text & ";Initial Catalog=" & TxtDatabaseName.Text
            Else
                dbconstr = "Data Source=" & TxtDBServer.Text & "," & TxtPort.Text & ";User ID=" & TxtDbUsername.Text & "; Password=" & TxtDbPaasword.Text & ";Initial Catalog=" & TxtDatabaseName.Text
            End If
        Else
            If TxtPort.Text = "" Then
                dbconstr = "Server=" & TxtDBServer.Text & ";User ID=" & TxtDbUsername.Text & "; Password=" & TxtDbPaasword.Text & ";Database=" & TxtDatabaseName.Text
            Else
                dbconstr = "Server=" & TxtDBServer.Text & ";Port=" & TxtPort.Text & ";User ID=" & TxtDbUsername.Text & "; Password=" & TxtDbPaasword.Text & "; Database=" & TxtDatabaseName.Text
            End If
        End If
    End Sub

    ''' <summary>
    ''' Only SiteLoc changes here; the location text follows only when the web server option is
    ''' checked.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        If FormHome.FolderBrowserDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then 'server directory
            SiteLoc = FormHome.FolderBrowserDialog1.SelectedPath & "\"
            SetProjectDir()
        End If
    End Sub
    ''' <summary>
    ''' The name is trimmed, lowercased and stripped of spaces: " My Shop " with SiteLoc
    ''' "C:\xampp\htdocs\" gives "C:\xampp\htdocs\myshop".
    ''' </summary>
    Public Sub SetProjectDir()
        If RadioWebserver.Checked Then
            Dim reslocname = TxtProjectName.Text.Trim.ToLower.Replace(" ", "")
            TxtProjectLocation.Text = SiteLoc & reslocname
        End If
    End Sub

    ''' <summary>
    ''' Wired to MouseClick despite its name. It loads the list only while hasloadedDB is false and
    ''' a server is entered.
    ''' </summary>
    Private Sub TxtDatabaseName_GotFocus(sender As Object, e As EventArgs) Handles TxtDatabaseName.MouseClick
        Try
            If Not hasloadedDB And (TxtDBServer.Text <> "") Then
                TxtDatabaseName.Items.Clear()
                TxtDatabaseName.Text = ""
                SetConnectionString()
                Me.Cursor = Cursors.AppStarting
                ActiveDB = GetSelectedDatabase()
                ActiveDB.Connect()
                Try
                    ' rs is typed Object, so HasRows, Read and GetString are late bound on
                    ' whatever reader ShowDatabases returns.
                    Dim rs As Object = ActiveDB.ShowDatabases()
                    If rs IsNot Nothing Then
                        If rs.HasRows Then
                            Do While rs.Read()
                                ' information_schema is skipped in any letter case.
                                If rs.GetString(0).ToLower <> "information_schema" Then
                                    TxtDatabaseName.Items.Add(rs.GetString(0))
                                End If
                            Loop
                            ' The flag is set only when rows were found; on an empty or Nothing
                            ' result it stays false, so the next click queries again.
                            hasloadedDB = True
                            TxtDatabaseName.DroppedDown = True
                        Else
                            MsgBox("No Database Found")
                        End If
                    End If
                Finally
                    ' The inner Finally closes the connection even when reading throws; the
                    ' exception then reaches the outer Catch, which restores the cursor.
                    ActiveDB.Close()
                End Try
                Me.Cursor = Cursors.Default
            End If
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox("Error Message:" & vbCrLf & ex.Message, MsgBoxStyle.Exclamation, "Error Loading Databases")
        End Try
    End Sub

    Private Sub TxtProjectLocation_TextChanged() Handles TxtProjectLocation.TextChanged
        Dim apploc As String = TxtProjectLocation.Text.Trim().Trim("\")
        Dim thisweb As String = TxtSiteAddr.Text
        If thisweb.StartsWith("http://localhost/") Or thisweb = "" Then
            Dim dirname As String = Path.GetFileName(apploc)
            If dirname = "htdocs" Or dirname = "www" Then
                dirname = ""
            End If
            TxtSiteAddr.Text = "http://localhost/" & dirname
        End If
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TxtDatabaseName.SelectedIndexChanged
    End Sub

    Private Sub PictureBox1_Click(sender As Object, e As EventArgs) Handles PictureBox1.Click
        MsgBox("Please make sure that project folder is inside your apache document root." & vbCrLf & vbCrLf &
               "If you are using XAMPP " & vbCrLf &
               "c:\xampp\htdocs\yourprojectname" & vbCrLf & vbCrLf &
               "If you are using WAMP " & vbCrLf &
               "c:\wamp\www\yourprojectname", MsgBoxStyle.OkOnly, "Project Location Directory")
    End Sub

    Private Sub PictureBox2_Click(sender As Object, e As EventArgs) Handles PictureBox2.Click
        MsgBox("Please specify apache web server URL." & vbCrLf &
               "http://localhost/yourprojectdirname/" & vbCrLf & vbCrLf &
               "Please sepecify the port number if your are running with a port" & vbCrLf &
               "http://localhost:8080/yourprojectdirname/", MsgBoxStyle.OkOnly, "Project Site Address")
    End Sub

    ''' <summary>
    ''' Creates the database on the server described by the current fields. On success the new name
    ''' is added to the list and selected. The success message is reached only when no exception
    ''' jumps to the Catch.
    ''' </summary>
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        If FormNewDatabase.ShowDialog = DialogResult.OK Then
            Dim newdatabasename As String = FormNewDatabase.DbName
            Try
                ' The connection string includes whatever database name is currently entered,
                ' which may be empty.
                SetConnectionString()
                Me.Cursor = Cursors.AppStarting
                Dim db As iDB = GetSelectedDatabase()
                db.Connect()
                Try
                    db.CreateDatabase(newdatabasename)
                    TxtDatabaseName.Items.Add(newdatabasename)
                    TxtDatabaseName.Text = newdatabasename
                Finally
                    db.Close()
                End Try
                Me.Cursor = Cursors.Default
                MsgBox("New Database '" & newdatabasename & "' Created. Click on Create Project to Continue", MsgBoxStyle.Information)
            Catch ex As Exception
                Me.Cursor = Cursors.Default
                MsgBox("Error Message:" & vbCrLf & ex.Message, MsgBoxStyle.Exclamation, "Error Creating Database")
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Runs for both the button being unchecked and the one being checked, and only the checked one
    ''' acts. sender is late bound, so the option buttons' texts must match the database strings
    ''' compared elsewhere.
    ''' </summary>
    Private Sub OptionMysql_CheckedChanged(sender As Object, e As EventArgs) Handles OptionMysql.CheckedChanged, OptionSqlite.CheckedChanged, Optionpostgre.CheckedChanged, Optionmssql.CheckedChanged
        If sender.Checked Then
            hasloadedDB = False
            If sender.Text = "SQLITE" Then
                BoxSqlite.Visible = True
                BoxDB.Visible = False
            Else
                BoxSqlite.Visible = False
                BoxDB.Visible = True
            End If
            ' The database-specific handlers below also run for these buttons and adjust the port,
            ' user and create-button defaults.
            SelectedDatabase = sender.Text
        End If
    End Sub

    ''' <summary>
    ''' Bound to Click rather than CheckedChanged. All four buttons are inspected, so the code
    ''' stored follows whichever button ends up checked.
    ''' </summary>
    Private Sub OptionIconMI_CheckedChanged(sender As Object, e As EventArgs) Handles OptionIconMI.Click, OptionIconFA.Click, OptionIconSL.Click, OptionIconDrip.Click
        If sender.Checked Then
            If OptionIconFA.Checked Then
                SelectedIcon = "fa"
            End If
            If OptionIconMI.Checked Then
                SelectedIcon = "mi"
            End If
            If OptionIconSL.Checked Then
                SelectedIcon = "sl"
            End If
            If OptionIconDrip.Checked Then
                SelectedIcon = "dp"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Only fills in the path; resolving, copying or creating the file waits until Create Project
    ''' calls ConnectSqliteDB.
    ''' </summary>
    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        If OpenFileDialog1.ShowDialog = DialogResult.OK Then
            TxtSqliteFile.Text = OpenFileDialog1.FileName
        End If
    End Sub

    ''' <summary>
    ''' Returns the final database path, or "" when the name is blank or the user declines to create
    ''' the file, or when creating the new file fails. Button1 uses "" to stop project creation.
    ''' When copying an outside file fails, the current text box value is still returned.
    ''' </summary>
    Private Function ConnectSqliteDB(ByVal dbpath As String) As String
        Try
            ' Normalize the path to use consistent slashes
            dbpath = dbpath.Replace("/", "\")
            ' Blank input is rejected after slash normalisation and focus returns to the file box.
            If dbpath = "" Then
                MsgBox("Please Select Existing Database File or Enter New Name to Create it")
                TxtSqliteFile.Focus()
                Return ""
            End If
            ' Check if the path is a rooted path (absolute path)
            If Not Path.IsPathRooted(dbpath) Then
                ' Convert relative path to absolute path using the project location as the base directory
                Dim basePath As String = TxtProjectLocation.Text
                ' Relative names without an extension get ".sqlite": "app" with location
                ' "C:\site\myshop" becomes "C:\site\myshop\app.sqlite".
                If Path.HasExtension(dbpath) Then
                    dbpath = Path.Combine(basePath, dbpath)
                Else
                    dbpath = Path.Combine(basePath, dbpath & ".sqlite")
                End If
                ' Update the text box with the absolute path
                TxtSqliteFile.Text = dbpath
            End If
            If File.Exists(dbpath) Then
                Dim projectLocation As String = TxtProjectLocation.Text.Replace("/", "\")

                ' Check if the database is within the project directory
                If Not dbpath.StartsWith(projectLocation.TrimEnd("\"c) & "\") Then
                    Dim msg As MsgBoxResult = MsgBox("The database is not in the project directory. Would you like to copy it to the project directory?", MsgBoxStyle.YesNo, "Copy DB to Project Directory")
                    If msg = MsgBoxResult.Yes Then
                        ' Copy the database file to the project directory
                        Dim sourceFilePath As String = dbpath
                        Dim destFilePath As String = ""
                        Dim destDirPath As String = projectLocation  ' The project folder

                        Try
                            ' Ensure the target directory exists, create it if necessary
                            If Not Directory.Exists(Path.Combine(destDirPath, "db")) Then
                                My.Computer.FileSystem.CreateDirectory(Path.Combine(destDirPath, "db"))
                            End If
                            ' With location "C:\site\myshop" this gives
                            ' "C:\site\myshop\db\app.sqlite". A file of the same name already
                            ' there is reused, not overwritten.
                            destFilePath = Path.Combine(destDirPath, "db/" & Path.GetFileName(dbpath)).Replace("/", "\")

                            ' Copy the file to the project directory unless it is already there
                            If Not File.Exists(destFilePath) Then
                                My.Computer.FileSystem.CopyFile(sourceFilePath, destFilePath)
                            End If

                            ' Update the text box with the new path after copying
                            TxtSqliteFile.Text = destFilePath
                        Catch ex As Exception
                            MsgBox(ex.Message)
                        End Try
                    Else
                        ' The absolute path is kept even when the user declines to copy an outside
                        ' file.
                        TxtSqliteFile.Text = dbpath
                    End If
                Else
                    TxtSqliteFile.Text = dbpath
                End If
            Else
                ' A missing file is created only after the user confirms; declining returns "" and
                ' stops project creation.
                Dim msg As MsgBoxResult = MsgBox("The sqlite database does not exit, Would you like to create it ?", MsgBoxStyle.YesNo, "New Sqlite Database")
                If msg = MsgBoxResult.Yes Then
                    ''create the file 
                    Try ' Create subdirectories if necessary
                        Dim dirPath As String = Path.GetDirectoryName(dbpath)
                        If Not Directory.Exists(dirPath) Then
                            ' The directory is created first so the file can be placed in nested
                            ' subfolders that do not yet exist.
                            My.Computer.FileSystem.CreateDirectory(dirPath)
                        End If
                        SqliteDB.CreateFile(dbpath)
                        TxtSqliteFile.Text = dbpath
                        MsgBox("New Database created: [" & dbpath & "]", MsgBoxStyle.Information)
                    Catch ex As Exception
                        MsgBox(ex.Message)
                        Return ""
                    End Try
                Else
                    Return ""
                End If
            End If
        Catch ex As Exception
            ' Errors other than creation failures are shown and fall through to return the current
            ' text box value.
            MsgBox(ex.Message)
        End Try
        ' Returning the text box value lets the caller see any path this function rewrote.
        Return TxtSqliteFile.Text
    End Function

    Private Sub RadioWebserver_CheckedChanged(sender As Object, e As EventArgs) Handles RadioWebserver.CheckedChanged
        If RadioWebserver.Checked Then
            LabelSiteSample.Text = "http://localhost/projectdir/"
            Dim apploc As String = TxtProjectLocation.Text.Trim().Trim("\")
            Dim dirname As String = Path.GetFileName(apploc) & "/"
            TxtSiteAddr.Text = "http://localhost/" & dirname
        End If
    End Sub

    ''' <summary>
    ''' Keeps an existing address that already names a port and otherwise sets the internal server
    ''' default.
    ''' </summary>
    Private Sub RadioInternalServer_CheckedChanged(sender As Object, e As EventArgs) Handles RadioInternalServer.CheckedChanged
        If RadioInternalServer.Checked Then
            LabelSiteSample.Text = "http://localhost:8005/"
            If Not TxtSiteAddr.Text.Contains("localhost:") Then
                TxtSiteAddr.Text = "http://localhost:8005/"
            End If
        End If
    End Sub


    Private Sub OptionSqlite_CheckedChanged(sender As Object, e As EventArgs) Handles OptionSqlite.CheckedChanged

    End Sub

    ''' <summary>
    ''' PostgreSQL defaults: port 5432 is filled only when the port is empty, and a "root" or blank
    ''' user becomes "postgres". The create-database button is hidden.
    ''' </summary>
    Private Sub Optionpostgre_CheckedChanged(sender As Object, e As EventArgs) Handles Optionpostgre.CheckedChanged
        If Optionpostgre.Checked Then
            PanelCreateDBBtn.Visible = False
        End If

        If Optionpostgre.Checked And TxtPort.Text = "" Then
            TxtPort.Text = "5432"
        End If
        If Optionpostgre.Checked And (TxtDbUsername.Text = "root" Or TxtDbUsername.Text = "") Then
            TxtDbUsername.Text = "postgres"
        End If
    End Sub

    ''' <summary>
    ''' Clears the user, server and port fields and hides the create-database button.
    ''' </summary>
    Private Sub Optionmssql_CheckedChanged_1(sender As Object, e As EventArgs) Handles Optionmssql.CheckedChanged
        If Optionmssql.Checked Then
            TxtDbUsername.Text = ""
            TxtDBServer.Text = ""
            TxtPort.Text = ""
            PanelCreateDBBtn.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Undoes the PostgreSQL defaults: port 5432 is cleared and a "postgres" or blank user becomes
    ''' "root". The create-database button is shown again.
    ''' </summary>
    Private Sub OptionMysql_CheckedChanged_1(sender As Object, e As EventArgs) Handles OptionMysql.CheckedChanged
        If OptionMysql.Checked And TxtPort.Text = "5432" Then
            TxtPort.Text = ""
        End If
        If OptionMysql.Checked And (TxtDbUsername.Text = "postgres" Or TxtDbUsername.Text = "") Then
            TxtDbUsername.Text = "root"
        End If
        If OptionMysql.Checked Then
            PanelCreateDBBtn.Visible = True
        End If
    End Sub
End Class
