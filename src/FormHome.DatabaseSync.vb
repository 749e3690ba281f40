' Keeps the in-memory project model (ActiveTables, their fields, action pages and menu entries) in
' step with a live database, and sends edited table definitions back to the database as DDL.
' SyncDataBase reads the database's table list and each table's columns. It adds what the project
' lacks, updates matching fields, and removes project tables and fields the database no longer
' has. StartDBSyncUpdate clears the shared command strings and picks a per-engine builder from
' SystemConfig.DatabaseType, such as MySqlDBSYnc. It then calls SyncDataBase so the project
' reloads what the database now holds. MySqlDBSYnc compares the edited tables with ActiveTables,
' collects rename, drop, create and alter statements in the shared strings, and runs them in a
' fixed order.
Imports Microsoft.VisualBasic
Imports System.Windows.Forms
Imports System.Drawing
Imports System
Imports System.Data
Imports FastColoredTextBoxNS
Imports MySql.Data.MySqlClient
Imports Npgsql
Imports System.Data.SQLite
Imports Newtonsoft.Json
Imports System.Text

Partial Public Class FormHome
    Inherits Form

    ''' <summary>
    ''' Its DatabaseType value chooses the builder in StartDBSyncUpdate; only the exact strings
    ''' "MYSQL", "SQLITE" and "POSTGRE" match, and any other value builds and runs no statements.
    ''' </summary>
    Public SystemConfig As SystemConfigurationSettings
    ''' <summary>
    ''' Holds the connection that reads the table list during SyncDataBase; it is a field so the
    ''' Catch block there can still close it after a failure.
    ''' </summary>
    Public ActiveDB As iDB

    ''' <summary>
    ''' Returns True when the pass finishes, including when the connection string is empty (no
    ''' database work at all) or the database has no tables; returns False only after an exception
    ''' has been shown to the user.
    ''' </summary>
    Public Function SyncDataBase() As Boolean
        Dim Synced As Boolean = False
        Me.Cursor = Cursors.WaitCursor
        Try
            ' An exception inside the Try is shown in a message and gives False, and the cursor is
            ' still reset below.
            FlashFooterMsg("Syncing Database ...")
            ' With an empty connection string every database step is skipped, yet Synced still
            ' becomes True and the tree view is refreshed.
            If ProjectDatabaseConnectionString <> "" Then
                ActiveDB = GetSelectedDatabase()
                ActiveDB.Connect()
                ' Each row gives the table name in column 0, and column 1 becomes the second
                ' DBTable constructor argument when the table is new to the project.
                Dim DBTablesDr = ActiveDB.ShowDataBaseTables

                If DBTablesDr.HasRows = True Then

                    Dim ProjectTbCounter As Integer = 0
                    ' Every name the database reports is collected here so that project tables
                    ' missing from the database can be found after the loop.
                    Dim AllDbTableNames As New List(Of String)
                    While DBTablesDr.Read
                        Dim ChlThTb As String = DBTablesDr.GetString(0)
                        ' The lookup is by exact name; a table the project lacks is created,
                        ' appended to ActiveTables and then gets its fields from the database
                        ' below, like any other table.
                        Dim ProjChildTable As DBTable = (From Tb As DBTable In ActiveTables Where Tb.Name = ChlThTb).FirstOrDefault
                        AllDbTableNames.Add(ChlThTb)
                        'compares database to project
                        If ProjChildTable Is Nothing Then

                            Dim TbName As String = ChlThTb
                            ProjChildTable = New DBTable(TbName, DBTablesDr.GetString(1))
                            ActiveTables.Add(ProjChildTable)

                            ' Only the first menu group receives an entry for a new table; with no
                            ' menu groups the table is added without a menu item.
                            If ProjectMenuCollection.Count > 0 Then
                                Dim MenuGroup1 As ProjectMenuObject = ProjectMenuCollection.First
                                MenuGroup1.MenuList.Add(New ProjectMenu(AppFunc.SanitizeStringVariable(ProjChildTable.Name, "_"), ProjChildTable.DisplayLabel))
                            End If


                        End If

                        ' A second connection is opened for each table so the field query can run
                        ' while the table reader on ActiveDB is still open; the Finally below
                        ' closes it for every table, even when field handling throws.
                        Dim ProjDBtb As iDB = GetSelectedDatabase()
                        ProjDBtb.Connect()
                        Try
                        Dim ProjectDbTableFields = ProjDBtb.ExplainTablesFields(ProjChildTable)


                        ' When the database reports no fields, the project table's fields and
                        ' action pages are left as they are.
                        If ProjectDbTableFields.Count > 0 Then
                            Dim DbTableFieldNames As New List(Of String)
                            Dim TbFldName As String = ""
                            For Each tblefld As TableField In ProjectDbTableFields

                                TbFldName = tblefld.FieldName
                                DbTableFieldNames.Add(TbFldName)

                                Dim samefld As TableField = (From Fld As TableField In ProjChildTable.Fields Where Fld.FieldName = TbFldName).FirstOrDefault

                                ' keytp is only "PRI" or empty and is used only when a new project
                                ' field is built.
                                Dim keytp As String = ""
                                If tblefld.PrimaryKey = True Then
                                    keytp = "PRI"
                                End If

                                Dim ExtraInfo = tblefld.ExtraFieldInfo
                                Dim dftval = tblefld.DefaultValue

                                ' For a field both sides have, the database overwrites type, key,
                                ' auto-increment, null and size. The default is copied only into a
                                ' project field that has none, so a project default survives.
                                ' Extra info is copied only when the database value is non-empty.
                                If samefld IsNot Nothing Then
                                    samefld.PrimaryKey = tblefld.PrimaryKey
                                    If dftval <> "" And samefld.DefaultValue = "" Then
                                        samefld.DefaultValue = dftval
                                    End If
                                    If ExtraInfo <> "" Then
                                        samefld.ExtraFieldInfo = ExtraInfo
                                    End If
                                    samefld.DataType = tblefld.DataType
                                    samefld.FieldType = tblefld.FieldType
                                    samefld.KeyType = tblefld.KeyType
                                    samefld.AutoIncrement = tblefld.AutoIncrement
                                    samefld.Null = tblefld.Null
                                    samefld.Size = tblefld.Size


                                Else

                                    ' These four column names are never added to the project from
                                    ' the database. A project field with one of these names is
                                    ' still updated above, and because the name is in
                                    ' DbTableFieldNames it is not removed below.
                                    If TbFldName <> "email_status" And
                                TbFldName <> "password_reset_key" And
                                TbFldName <> "password_salt" And
                                TbFldName <> "login_session_key" Then
                                        Dim NewProjTbFld As New TableField(tblefld.FieldName, tblefld.DataType, ProjChildTable, tblefld.DefaultValue, tblefld.ExtraFieldInfo, keytp)
                                        ProjChildTable.Fields.Add(NewProjTbFld)
                                    End If


                                End If


                            Next

                            'Compares Project to database
                            For Each dbfl As TableField In ProjChildTable.Fields
                                ' Every project field, including ones just added, is placed on
                                ' each list, view and add page that lacks it. Pages of type "edit"
                                ' are not handled in this pass, though the removal pass below
                                ' covers them.
                                For Each AcPg As ActionPage In ProjChildTable.ActionPages
                                    ' A failure on one page is shown in a message box and the loop
                                    ' moves on to the next page.
                                    Try
                                        If AcPg.Type.ToLower = "list" Then
                                            If AcPg.ListFields.Exists(Function(ly As ActionListField) ly.FieldName = dbfl.FieldName) Then
                                            Else
                                                AcPg.ListFields.Add(New ActionListField(dbfl.FieldName, ProjChildTable, AcPg, False, ""))
                                            End If

                                        ElseIf AcPg.Type.ToLower = "view" Then
                                            If AcPg.ViewFields.Exists(Function(ly As ActionViewField) ly.FieldName = dbfl.FieldName) Then
                                            Else
                                                AcPg.ViewFields.Add(New ActionViewField(dbfl.FieldName, ProjChildTable, AcPg, False))
                                            End If
                                        ElseIf AcPg.Type.ToLower = "add" Then

                                            If AcPg.FormFields.Exists(Function(ly As ActionFormField) ly.FieldName = dbfl.FieldName) Then
                                            Else
                                                AcPg.FormFields.Add(New ActionFormField(dbfl.FieldName, dbfl.DataType, ProjChildTable, dbfl.DefaultValue, dbfl.ExtraFieldInfo))
                                            End If

                                        End If

                                    Catch ex As Exception
                                        MsgBox(ex.Message)
                                    End Try

                                Next
                            Next
                            ' Names are gathered first and removed afterwards, because removing
                            ' items from ProjChildTable.Fields while enumerating it would throw.
                            Dim RemoveFldNames As New List(Of String)
                            For Each xfld As TableField In ProjChildTable.Fields
                                If DbTableFieldNames.Contains(xfld.FieldName) Then
                                Else
                                    RemoveFldNames.Add(xfld.FieldName)
                                End If

                            Next


                            For Each FdNmx As String In RemoveFldNames
                                Dim projFld As TableField = (From dfl As TableField In ProjChildTable.Fields Where dfl.FieldName = FdNmx).FirstOrDefault

                                For Each AcPg As ActionPage In ProjChildTable.ActionPages
                                    Try
                                        If AcPg.Type.ToLower = "list" Then
                                            ' When a page does not hold the field, FirstOrDefault
                                            ' yields Nothing and List.Remove just returns False.
                                            ' Any exception here is ignored silently, unlike in
                                            ' the pass above.
                                            AcPg.ListFields.Remove((From lsFd As ActionListField In AcPg.ListFields Where lsFd.FieldName = FdNmx).FirstOrDefault)
                                        ElseIf AcPg.Type.ToLower = "view" Then
                                            AcPg.ViewFields.Remove((From vwFd As ActionViewField In AcPg.ViewFields Where vwFd.FieldName = FdNmx).FirstOrDefault)
                                        ElseIf AcPg.Type.ToLower = "add" Or AcPg.Type.ToLower = "edit" Then
                                            AcPg.FormFields.Remove((From frmFd As ActionFormField In AcPg.FormFields Where frmFd.FieldName = FdNmx).FirstOrDefault)
                                        End If
                                    Catch ex As Exception

                                    End Try

                                Next

                                ' The field leaves the table only after it has been taken off
                                ' every action page, so no page keeps an entry for a column the
                                ' database lacks.
                                ProjChildTable.Fields.Remove(projFld)
                            Next

                        End If

                        Finally
                        ProjDBtb.Close()
                        End Try
                    End While
                    'check for tables existing in project but not in database
                    Dim RemoveTableNames As New List(Of String)
                    ' Project tables the database did not list are removed, except custom views,
                    ' which exist only in the project.
                    For Each prtble As DBTable In ActiveTables
                        If AllDbTableNames.Contains(prtble.Name) = False And prtble.Type.ToLower <> "customview" Then
                            RemoveTableNames.Add(prtble.Name)
                        End If
                    Next

                    For Each rmName As String In RemoveTableNames
                        ' Removing a table also removes the menu entries whose DataTable equals
                        ' its name, across all menu groups.
                        Dim prtb As DBTable = (From dtb As DBTable In ActiveTables Where dtb.Name = rmName).FirstOrDefault
                        ActiveTables.Remove(prtb)
                        For Each mn As ProjectMenuObject In ProjectMenuCollection
                            mn.MenuList.RemoveAll(Function(MnLst As ProjectMenu) MnLst.DataTable = rmName)
                        Next

                    Next

                    For Each tbale As DBTable In ActiveTables

                        ' Once the table list is settled, each custom view that has SQL text
                        ' rebuilds its fields through UpdateCustomFields.
                        If tbale.Type.ToLower = "customview" And tbale.CustomSqlText <> "" Then
                            tbale.UpdateCustomFields()
                        End If
                    Next

                Else
                    ' A database with no tables empties the project table list completely, custom
                    ' views included, and the function still returns True.
                    ActiveTables.Clear()
                    MsgBox("Database Has No Tables. Please Add Table To Continue")
                End If

                ActiveDB.Close()

            End If
            Synced = True

            ' The grid is detached so it no longer shows field objects that the pass above may
            ' have removed.
            ActiveActionFieldsDataGridView.DataSource = Nothing
            FlashFooterMsg("Database Syncing Completed Successfully !")
            UpdateDatabaseTreeView()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Database Sync Error")
            Try
                ' Closing is wrapped in its own Try so a second failure cannot escape the error
                ' handler.
                If ActiveDB IsNot Nothing Then ActiveDB.Close()
            Catch
            End Try
        End Try
        Me.Cursor = Cursors.Default
        Return Synced

    End Function

    ''' <summary>
    ''' The six shared command strings are reset first so statements from an earlier publish are not
    ''' run again. The success message is flashed before SyncDataBase runs, and the result returned
    ''' is whatever that sync reports.
    ''' </summary>
    Public Function StartDBSyncUpdate(ByVal UnSyncTbs As List(Of DBTable)) As Boolean
        AllCreateTableCommand = ""
        AllDropTableCommand = ""
        AllDropTableFieldCommand = ""
        AllAlterCommand = ""
        RenameAllDropTableCommand = ""
        AllRenameFieldCommand = ""
        Me.Cursor = Cursors.WaitCursor
        FlashFooterMsg("Publishing Database Changes ...")

        ' The match is exact and case-sensitive, so "mysql" selects no builder.
        If SystemConfig.DatabaseType = "MYSQL" Then
            MySqlDBSYnc(UnSyncTbs)
        ElseIf SystemConfig.DatabaseType = "SQLITE" Then
            SqliteDBSYnc(UnSyncTbs)
        ElseIf SystemConfig.DatabaseType = "POSTGRE" Then
            PostgresDBSYnc(UnSyncTbs)
        End If
        FlashFooterMsg("Database Publishing Completed Successfully !")
        Return SyncDataBase()
    End Function


    ''' <summary>
    ''' UnSyncTbs is the edited target definition, and ActiveTables is the database as last synced.
    ''' When ActiveTables is empty, every edited table is created and no renames or drops are built.
    ''' </summary>
    Public Sub MySqlDBSYnc(ByVal UnSyncTbs As List(Of DBTable))
        If ActiveTables.Count > 0 Then


            For Each UnSyncTbl As DBTable In UnSyncTbs
                ' An edited table not found in ActiveTables is created, unless it is the new name
                ' (Value) of a pending table rename, in which case the RENAME statement brings it
                ' into being.
                Dim ActiveTb As DBTable = (From TB As DBTable In ActiveTables Where TB.Name = UnSyncTbl.Name).FirstOrDefault
                If ActiveTb IsNot Nothing Then

                    'Field Name Check
                    Dim TbFlds As List(Of TableField) = UnSyncTbl.Fields.FindAll(Function(FD As TableField) FD.FieldName <> "")
                    For Each tbFd As TableField In TbFlds

                        Dim NewTbFll As TableField = (From dbTblF As TableField In ActiveTb.Fields Where dbTblF.FieldName = tbFd.FieldName).FirstOrDefault

                        If NewTbFll IsNot Nothing Then
                            'modify and alter Field
                            Dim Changes As String = ""
                            ' KeyType is left out of this check and is handled on its own below.
                            ' When any of these five values differs, the MODIFY clause restates
                            ' the type, for example FieldType "varchar" with Size "50" gives "
                            ' varchar(50)". The default and null clauses are added only when those
                            ' values changed.
                            If NewTbFll.FieldType = tbFd.FieldType And NewTbFll.Size = tbFd.Size And NewTbFll.Null = tbFd.Null And NewTbFll.AutoIncrement = tbFd.AutoIncrement And NewTbFll.DefaultValue = tbFd.DefaultValue Then
                                Changes = ""
                            Else
                                If tbFd.Size = "" Then
                                    Changes += " " & tbFd.FieldType
                                Else

                                    Changes += " " & tbFd.FieldType & "(" & tbFd.Size & ")"
                                End If

                                If NewTbFll.DefaultValue <> tbFd.DefaultValue Then
                                    If tbFd.DefaultValue = "CURRENT_TIMESTAMP" Then
                                        Changes += " DEFAULT " & tbFd.DefaultValue
                                    Else
                                        ' Single quotes are doubled, so a default of O'Neil
                                        ' becomes 'O''Neil'; CURRENT_TIMESTAMP is left unquoted so
                                        ' MySQL reads it as an expression.
                                        Changes += " DEFAULT '" & Replace(tbFd.DefaultValue, "'", "''") & "'"
                                    End If

                                End If
                                If NewTbFll.Null <> tbFd.Null Then

                                    If tbFd.Null = False Then
                                        Changes += " NOT NULL "
                                    Else
                                        Changes += " NULL "
                                    End If
                                End If
                            End If
                            ' A difference in AutoIncrement already fails the check above, so the
                            ' type is already in Changes before this keyword is added; a column
                            ' that loses it is restated without it.
                            If NewTbFll.AutoIncrement <> tbFd.AutoIncrement And tbFd.AutoIncrement Then
                                Changes += " auto_increment "
                            End If

                            ' A key change adds a separate statement; only INDEX, PRIMARY and
                            ' UNIQUE produce one, so changing to any other key value queues
                            ' nothing.
                            If NewTbFll.KeyType <> tbFd.KeyType Then

                                'add unique, primary or index command
                                If tbFd.KeyType = "INDEX" Then
                                    AllAlterCommand += "ALTER TABLE `" & ActiveTb.Name & "` ADD  INDEX (`" & tbFd.FieldName & "`);"
                                ElseIf tbFd.KeyType = "PRIMARY" Then
                                    If ActiveTb.HasPrimaryKey = True And ActiveTb.PrimaryKey <> "" Then
                                        ' An existing primary key is dropped first because a MySQL
                                        ' table can hold only one.
                                        AllAlterCommand += "ALTER TABLE `" & ActiveTb.Name & "` DROP PRIMARY KEY; " & "ALTER TABLE `" & ActiveTb.Name & "` Add PRIMARY KEY (`" & tbFd.FieldName & "`);"

                                    Else

                                        AllAlterCommand += "ALTER TABLE `" & ActiveTb.Name & "` Add PRIMARY KEY (`" & tbFd.FieldName & "`);"
                                    End If
                                ElseIf tbFd.KeyType = "UNIQUE" Then
                                    'add unique command
                                    AllAlterCommand += "ALTER TABLE `" & ActiveTb.Name & "` ADD UNIQUE (`" & tbFd.FieldName & "`);"
                                End If

                            End If

                            If Changes <> "" Then
                                'alter command from Changes 
                                AllAlterCommand = "ALTER TABLE `" & ActiveTb.Name & "` MODIFY COLUMN  `" & NewTbFll.FieldName & "` " & Changes & ";" & AllAlterCommand
                            End If

                        Else
                            'check renamed field, do not delete, do not add, do not modify.
                            If FormManageDb.Renamefieldlist.Contains(tbFd) = False Then
                                Dim ExistsInDbTable As Boolean = ActiveTb.Fields.Exists(Function(FDL As TableField) FDL.FieldName = tbFd.FieldName)
                                If ExistsInDbTable = False Then
                                    'run alter command to add field
                                    AllAlterCommand += "ALTER TABLE `" & ActiveTb.Name & "` ADD COLUMN  `" & tbFd.FieldName & "` " & CreateDbTableField(tbFd) & ";"
                                End If
                            Else
                                'rename Field 
                                Dim ExistNew As TableField = (From tfi As TableField In ActiveTb.Fields Where tfi.FieldName = tbFd.OldFieldName).FirstOrDefault

                                ' A rename is queued only when the database still holds the field
                                ' under its old name.
                                If ExistNew IsNot Nothing Then
                                    'rename field 
                                    AllRenameFieldCommand += RenameDBTableFIeld(tbFd)
                                End If
                            End If
                        End If

                    Next
                    ' Database columns with no counterpart in the edited table are dropped, unless
                    ' they are the old name of a pending field rename.
                    For Each AcTBfld As TableField In ActiveTb.Fields

                        Dim existsnow As Boolean = UnSyncTbl.Fields.Exists(Function(acFD As TableField) acFD.FieldName = AcTBfld.FieldName)
                        ' A field whose name is the source of a rename is kept, so it is not
                        ' dropped and re-created.
                        Dim renameexists As Boolean = FormManageDb.Renamefieldlist.Exists(Function(ln As TableField) ln.OldFieldName = AcTBfld.FieldName)

                        If existsnow = False And renameexists = False Then
                            AllDropTableFieldCommand += DropDBTableFIeld(AcTBfld)
                        End If

                    Next
                Else
                    'adds to all create command if does not exist
                    Dim renameexists As Boolean = FormManageDb.Renametablelist.Exists(Function(ln As LabelValue) ln.Value = UnSyncTbl.Name)

                    'check rename table first........before creating
                    If renameexists = False Then
                        AllCreateTableCommand += CreateDbTable(UnSyncTbl)
                    End If
                End If
            Next


            ' Only entries whose type contains "table" can be dropped, so custom views are never
            ' dropped. Renametablelist's Label holds the old name, which protects a renamed table
            ' from being dropped.
            For Each acDbt As DBTable In ActiveTables
                If acDbt.Type.ToLower.Contains("table") Then
                    Dim existsnow As DBTable = (From dbTb As DBTable In UnSyncTbs Where dbTb.Name = acDbt.Name).FirstOrDefault

                    Dim renameexists As Boolean = FormManageDb.Renametablelist.Exists(Function(ln As LabelValue) ln.Label = acDbt.Name)


                    If existsnow Is Nothing And renameexists = False Then
                        AllDropTableCommand += DropDBTable(acDbt)
                    End If
                End If
            Next

            'RENAME TABLE channels TO channels_Copy;
            If FormManageDb.Renametablelist.Count > 0 Then

                For Each rnFields As LabelValue In FormManageDb.Renametablelist
                    ' Label is the old table name and Value is the new one; a pair with either
                    ' side empty is skipped.
                    If rnFields.Label <> "" And rnFields.Value <> "" Then
                        'code to rename tablename
                        RenameAllDropTableCommand += "RENAME TABLE `" & rnFields.Label & "` TO `" & rnFields.Value & "`;"

                    End If

                Next

            End If

        Else
            ' With no tables known, every edited table is created from scratch.
            For Each UnSyncTbl As DBTable In UnSyncTbs

                AllCreateTableCommand += CreateDbTable(UnSyncTbl)
            Next
        End If


        'add command changes
        If RenameAllDropTableCommand <> "" Then
            ' Order matters: table renames run first so renamed tables exist under their new
            ' names. Drops come before creates, then field renames and field drops, and the alters
            ' run last against the renamed columns. Each group is one string holding several
            ' statements.
            ExecuteNoneQuery(RenameAllDropTableCommand)
        End If
        If AllDropTableCommand <> "" Then
            ExecuteNoneQuery(AllDropTableCommand)
        End If

        'then check new table command changes
        If AllCreateTableCommand <> "" Then
            ExecuteNoneQuery(AllCreateTableCommand)
        End If

        'check rename field command changes
        If AllRenameFieldCommand <> "" Then
            ExecuteNoneQuery(AllRenameFieldCommand)
        End If

        'check Drop field command changes

        If AllDropTableFieldCommand <> "" Then
            ExecuteNoneQuery(AllDropTableFieldCommand)
        End If

        'then alter command changes
        If AllAlterCommand <> "" Then
            ExecuteNoneQuery(AllAlterCommand)
        End If

    End Sub

End Class
