' Brings the connected database in line with a designed list of tables by building DDL text, for
' PostgreSQL and SQLite, with MySQL-style builders for single statements alongside. Each sync
' method compares every designed table and field with the existing tables in ActiveTables and with
' the rename lists of FormManageDb. It appends statements to command strings grouped by kind. Once
' the comparison is done, it runs the groups in a fixed order through ExecuteNoneQuery, which
' adapts the text to the selected database type and reports failures in a message box. The builder
' functions only return statement text and execute nothing themselves.
Imports FastColoredTextBoxNS
Imports System.Data.SQLite
Imports MySql.Data.MySqlClient
Imports Newtonsoft.Json

Partial Public Class FormHome
    Inherits Form

    'Query Variable 

    'Create All Table

    Public Sub PostgresDBSYnc(UnSyncTbs As List(Of DBTable))
        ' With existing tables, a designed table matched by name is compared field by field. An
        ' unmatched one is created unless it is the new name of a pending table rename.
        If ActiveTables.Count > 0 Then
            For Each tb In UnSyncTbs
                Dim ActiveTBTable = ActiveTables.FirstOrDefault(Function(x) x.Name = tb.Name)
                If ActiveTBTable IsNot Nothing Then
                    'table exist 
                    'In both check for unsync column.
                    For Each fd In tb.Fields.FindAll(Function(x) x.FieldName <> "")
                        ' A field is matched only by its exact name; a designed field with a
                        ' different name is handled below, either as a new column or as a rename.
                        Dim SyncField = ActiveTBTable.Fields.FirstOrDefault(Function(x) x.FieldName = fd.FieldName)
                        If SyncField IsNot Nothing Then
                            'Field Exist the field need to be sync
                            Dim ChnageQueryComand As String = ""

                            ' The column is left alone only when type, size, nullability,
                            ' auto-increment and default all match. Any single difference rebuilds
                            ' the whole change, starting with the type clause.
                            If SyncField.FieldType = fd.FieldType And SyncField.Size = fd.Size And SyncField.Null = fd.Null And SyncField.AutoIncrement = fd.AutoIncrement And SyncField.DefaultValue = fd.DefaultValue Then
                                ChnageQueryComand = ""
                            Else
                                ' An auto-increment field gets SERIAL in place of a TYPE clause.
                                If fd.AutoIncrement Then
                                    ChnageQueryComand &= " SERIAL "
                                Else
                                    ' As in CreateDbTableFieldPostgre, int never gets a size, so
                                    ' "int" with size 11 gives "TYPE int".
                                    If fd.Size = "" Or fd.FieldType.ToLower = "int" Then
                                        ChnageQueryComand &= " TYPE " & fd.FieldType
                                    Else
                                        ChnageQueryComand &= " TYPE " & fd.FieldType & "(" & fd.Size & ")"
                                    End If
                                End If
                                ' PostgreSQL sets the default and nullability in ALTER COLUMN
                                ' actions of their own, joined to the TYPE action by commas.
                                If SyncField.DefaultValue <> fd.DefaultValue Then
                                    ' CURRENT_TIMESTAMP is an expression and stays unquoted; any
                                    ' other default is written as a quoted literal.
                                    If fd.DefaultValue = "CURRENT_TIMESTAMP" Then
                                        ChnageQueryComand &= ", ALTER COLUMN `" & SyncField.FieldName & "` SET DEFAULT " & fd.DefaultValue
                                    Else
                                        ChnageQueryComand &= ", ALTER COLUMN `" & SyncField.FieldName & "` SET DEFAULT '" & fd.DefaultValue & "'"
                                    End If
                                End If
                                'if Null value is different
                                If (SyncField.Null <> fd.Null) Then
                                    If fd.Null = False Then
                                        ChnageQueryComand &= ", ALTER COLUMN `" & SyncField.FieldName & "` SET NOT NULL "
                                    Else
                                        ChnageQueryComand &= ", ALTER COLUMN `" & SyncField.FieldName & "` DROP NOT NULL "
                                    End If
                                End If
                            End If
                            'if key added or changed
                            If Not SyncField.KeyType = fd.KeyType Then
                                ' Key changes go straight into AllAlterCommand, so they are
                                ' emitted even when the column definition itself is unchanged.
                                ' Only INDEX, PRIMARY and UNIQUE produce a statement; a key
                                ' changed to blank emits nothing.
                                If fd.KeyType = "INDEX" Then
                                    AllAlterCommand &= "CREATE INDEX ON `" & ActiveTBTable.Name & "` (`" & fd.FieldName & "`);"
                                ElseIf fd.KeyType = "PRIMARY" Then
                                    ' A table can have only one primary key, so an existing one is
                                    ' dropped before the new one is added, by the name PostgreSQL
                                    ' gives it, table_pkey.
                                    If ActiveTBTable.HasPrimaryKey And (Not ActiveTBTable.PrimaryKey = "") Then
                                        AllAlterCommand &= "ALTER TABLE `" & ActiveTBTable.Name & "` DROP CONSTRAINT `" & ActiveTBTable.Name & "_pkey`; ALTER TABLE `" & ActiveTBTable.Name & "` Add PRIMARY KEY (" & fd.FieldName & ");"
                                    Else
                                        AllAlterCommand &= "ALTER TABLE `" & ActiveTBTable.Name & "` Add PRIMARY KEY (`" & fd.FieldName & "`);"
                                    End If
                                ElseIf fd.KeyType = "UNIQUE" Then
                                    AllAlterCommand &= "ALTER TABLE `" & ActiveTBTable.Name & "` ADD UNIQUE (`" & fd.FieldName & "`);"
                                End If
                            End If
                            'Changed if key selected and changed from index key
                            If ChnageQueryComand <> "" Then
                                ' The column change is prepended, so it runs ahead of the key
                                ' statements just appended for this field and of everything
                                ' gathered earlier. Example: price numeric size 10 with a new
                                ' default 0 gives ALTER TABLE `t` ALTER COLUMN  `price`  TYPE
                                ' numeric(10), ALTER COLUMN `price` SET DEFAULT '0'; and
                                ' ExecuteNoneQuery later removes the backticks.
                                AllAlterCommand = "ALTER TABLE `" & ActiveTBTable.Name & "` ALTER COLUMN " & " `" & SyncField.FieldName & "` " & ChnageQueryComand & ";" & AllAlterCommand
                            End If

                        Else
                            'New Field create Alter script
                            If Not FormManageDb.Renamefieldlist.Contains(fd) Then
                                Dim AddFieldExist = ActiveTBTable.Fields.Exists(Function(x) x.FieldName = fd.FieldName)
                                If Not AddFieldExist Then
                                    ' A field that is neither found by name nor listed as a rename
                                    ' is added with its full PostgreSQL definition. An INDEX key
                                    ' follows as a separate CREATE INDEX, because the column
                                    ' definition cannot carry one.
                                    AllAlterCommand &= "ALTER TABLE `" & ActiveTBTable.Name & "` ADD COLUMN  `" & fd.FieldName & "` " & CreateDbTableFieldPostgre(fd) & ";"
                                    If fd.KeyType = "INDEX" Then AllAlterCommand &= "CREATE INDEX ON `" & ActiveTBTable.Name & "` (`" & fd.FieldName & "`);"
                                End If
                            Else
                                ' A renamed field is looked up by its old name; if that column is
                                ' no longer present, nothing is emitted for it.
                                Dim renamefd = ActiveTBTable.Fields.FirstOrDefault(Function(x) x.FieldName = fd.oldFieldName)
                                If renamefd IsNot Nothing Then
                                    'Rename Possible No NEed To alter just rename requst 
                                    AllRenameFieldCommand &= RenameDBTableFIeldPostgre(fd)
                                End If
                            End If
                        End If
                    Next
                    ' Second pass, over the existing columns: a column absent from the design that
                    ' is not the old name of a rename is dropped. Rename sources are skipped
                    ' because their column is renamed rather than removed.
                    For Each fd In ActiveTBTable.Fields
                        Dim extist = tb.Fields.Exists(Function(x) x.FieldName = fd.FieldName)
                        Dim isRenamefield = FormManageDb.Renamefieldlist.Exists(Function(x) x.oldFieldName = fd.FieldName)
                        If extist = False And isRenamefield = False Then
                            AllDropTableFieldCommand &= DropDBTableFIeldPostgre(fd)
                        End If
                    Next
                Else
                    'table no exist add new table script 
                    Dim IsTableRenameRequest = FormManageDb.Renametablelist.Exists(Function(x) x.Value = tb.Name)
                    ' Table renames keep the old name in Label and the new name in Value. The new
                    ' name is not created here, since the rename statement brings that table into
                    ' being.
                    If IsTableRenameRequest = False Then
                        AllCreateTableCommand &= CreateDbTablePostgre(tb)
                    End If
                End If
            Next
            '##### DELETED TABLE OR Rename Table Request
            For Each table In ActiveTables
                ' Only objects whose type contains table, in any letter case, can be dropped; any
                ' other kind is left in place.
                If table.Type.ToLower.Contains("table") Then
                    Dim unsyn = UnSyncTbs.FirstOrDefault(Function(x) x.Name = table.Name)
                    Dim renametable = FormManageDb.Renametablelist.Exists(Function(x) x.Label = table.Name)
                    ' An existing table is dropped only when no designed table has its name and it
                    ' is not the source of a rename.
                    If unsyn Is Nothing And renametable = False Then
                        AllDropTableCommand &= DropDBTablePostgre(table)
                    End If
                End If
            Next
            If FormManageDb.Renametablelist.Count > 0 Then
                For Each item In FormManageDb.Renametablelist
                    ' A rename entry with either name blank is ignored.
                    If item.Label <> "" And item.Value <> "" Then
                        RenameAllDropTableCommand &= "ALTER TABLE `" & item.Label & "` RENAME TO `" & item.Value & "`;"
                    End If
                Next
            End If
        Else
            ' With no existing tables, the rename lists are ignored and each designed table is
            ' created.
            For Each tb In UnSyncTbs
                AllCreateTableCommand &= CreateDbTablePostgre(tb)
            Next
        End If
        ' Batches run in this order: table renames, table drops, creates, field renames, field
        ' drops, then column and key changes. Renaming first lets the later statements address
        ' tables and columns by their new names. Each batch is one ExecuteNoneQuery call, and a
        ' failure there only shows a message, so the following batches still run.
        If RenameAllDropTableCommand <> "" Then
            ExecuteNoneQuery(RenameAllDropTableCommand)
        End If
        If AllDropTableCommand <> "" Then
            ExecuteNoneQuery(AllDropTableCommand)
        End If
        If AllCreateTableCommand <> "" Then
            ExecuteNoneQuery(AllCreateTableCommand)
        End If
        If AllRenameFieldCommand <> "" Then
            ExecuteNoneQuery(AllRenameFieldCommand)
        End If
        If AllDropTableFieldCommand <> "" Then
            ExecuteNoneQuery(AllDropTableFieldCommand)
        End If
        If AllAlterCommand <> "" Then
            ExecuteNoneQuery(AllAlterCommand)
        End If
    End Sub

    ''' <summary>
    ''' Compares the design in the same way as PostgresDBSYnc. Differences that SQLite cannot apply
    ''' in place are turned into a rebuild of the table, not ALTER statements.
    ''' </summary>
    Public Sub SqliteDBSYnc(UnSyncTbs As List(Of DBTable))
        ' reInsertTbs collects the rebuild scripts. Unlike the other command strings it is local,
        ' so it starts empty on each call.
        Dim reInsertTbs As String = ""
        If ActiveTables.Count > 0 Then
            For Each tb In UnSyncTbs
                Dim ActiveTBTable = ActiveTables.FirstOrDefault(Function(x) x.Name = tb.Name)
                If ActiveTBTable IsNot Nothing Then
                    'table exist
                    'In both check for unsync column
                    Dim exfd = tb.Fields.FindAll(Function(x) x.FieldName <> "")
                    ' This flag is set by the first difference SQLite cannot apply in place. Each
                    ' Exit For below stops the scan there, since one reason is enough to rebuild.
                    Dim reCreateTbl As Boolean = False
                    For Each fd In exfd
                        Dim SyncField = ActiveTBTable.Fields.FirstOrDefault(Function(x) x.FieldName = fd.FieldName)
                        If SyncField IsNot Nothing Then
                            'Field Exist the field need to be sync
                            If Not SyncField.FieldType = fd.FieldType Or Not SyncField.Size = fd.Size Or Not SyncField.Null = fd.Null Or Not SyncField.AutoIncrement = fd.AutoIncrement Or Not SyncField.DefaultValue = fd.DefaultValue Then
                                'not equal need to be recreate table
                                reCreateTbl = True
                                Exit For
                            Else
                                ' A key change alone also forces a rebuild, because SQLite cannot
                                ' add or remove a key on an existing column.
                                If Not SyncField.KeyType = fd.KeyType Then
                                    reCreateTbl = True
                                    Exit For
                                End If
                            End If
                        Else
                            'New Field create Alter script
                            If Not FormManageDb.Renamefieldlist.Contains(fd) Then
                                Dim AddFieldExist = ActiveTBTable.Fields.Exists(Function(x) x.FieldName = fd.FieldName)
                                If Not AddFieldExist Then
                                    ' New columns are added with type and size only, so varchar
                                    ' with size 50 gives varchar (50). Nullability, default and
                                    ' key are left out of the ADD COLUMN.
                                    Dim fdtype = fd.FieldType
                                    If fd.Size <> "" Then
                                        fdtype &= " (" & fd.Size & ")"
                                    End If
                                    AllAlterCommand &= "ALTER TABLE `" & ActiveTBTable.Name & "` ADD COLUMN  `" & fd.FieldName & "` " & fdtype & ";"
                                End If
                            Else
                                ' A rename whose old column still exists is carried out by the
                                ' rebuild, where the copy step reads the old column into the new
                                ' name.
                                Dim renamefd = ActiveTBTable.Fields.FirstOrDefault(Function(x) x.FieldName = fd.oldFieldName)
                                If renamefd IsNot Nothing Then
                                    'Rename Possible No NEed To alter just rename requst 
                                    reCreateTbl = True
                                    Exit For
                                End If
                            End If
                        End If
                    Next
                    ' An existing column that the design removes, and that is not a rename source,
                    ' also forces a rebuild; the rebuilt table simply lacks that column.
                    For Each fd In ActiveTBTable.Fields
                        Dim extist = tb.Fields.Exists(Function(x) x.FieldName = fd.FieldName)
                        Dim isRenamefield = FormManageDb.Renamefieldlist.Exists(Function(x) x.oldFieldName = fd.FieldName)
                        If extist = False And isRenamefield = False Then
                            reCreateTbl = True
                            Exit For
                        End If
                    Next
                    ' SQLite has no statement for changing a column's type, nullability, default
                    ' or key, or for removing a column. Any such difference rebuilds the table
                    ' instead: rename it to old_<name>, create the designed table, copy the rows,
                    ' then drop the old copy. legacy_alter_table keeps the rename from pointing views
                    ' and other tables' foreign keys at old_<name>, which is dropped at the end.
                    Dim pre_pra = "PRAGMA foreign_keys=off;PRAGMA legacy_alter_table=ON;"
                    Dim renametable = "ALTER TABLE " & tb.Name & " RENAME TO old_" & tb.Name & ";"
                    ' The script parts are built for every matched table but used only when
                    ' reCreateTbl is set.
                    Dim create_new_tbl = CreateDbTableSqlite(tb)
                    Dim insall_data = ""
                    Dim insall_into = ""
                    For Each fd In exfd
                        ' Each designed field that has a column in the existing table is copied by
                        ' name, a renamed field from its old column. New fields get no value.
                        Dim fromfd = If(FormManageDb.Renamefieldlist.Contains(fd), fd.OldFieldName, fd.FieldName)
                        If ActiveTBTable.Fields.Exists(Function(x) x.FieldName = fromfd) Then
                            insall_into &= fd.FieldName & ", "
                            insall_data &= fromfd & ", "
                        End If
                    Next
                    ' Trim removes the trailing space and then the trailing comma, so id, name,
                    ' followed by a space becomes id, name.
                    insall_data = insall_data.Trim.Trim(",".ToCharArray)
                    insall_into = insall_into.Trim.Trim(",".ToCharArray)
                    If insall_data <> "" Then
                        ' Example: table users with id kept and nm renamed to name gives INSERT
                        ' INTO users (id, name) SELECT id, nm FROM old_users;
                        Dim insert = "INSERT INTO " & tb.Name & " (" & insall_into & ") SELECT " & insall_data & " FROM old_" & tb.Name & ";"
                        Dim drop = "DROP TABLE IF EXISTS old_" & tb.Name & ";"
                        Dim pos_pra = "PRAGMA legacy_alter_table=OFF;PRAGMA foreign_keys=on;"
                        ' The rebuild script is only added when a rebuild was flagged and at least
                        ' one column is copied.
                        If reCreateTbl Then
                            reInsertTbs &= pre_pra & renametable & create_new_tbl & insert & drop & pos_pra
                        End If
                    End If
                Else
                    'table no exist add new table script 
                    Dim IsTableRenameRequest = FormManageDb.Renametablelist.Exists(Function(x) x.Value = tb.Name)
                    If IsTableRenameRequest = False Then
                        AllCreateTableCommand &= CreateDbTableSqlite(tb)
                    End If
                End If
            Next
            '##### DELETED TABLE OR Rename Table Request
            For Each table In ActiveTables
                If table.Type.ToLower.Contains("table") Then
                    Dim unsyn = UnSyncTbs.FirstOrDefault(Function(x) x.Name = table.Name)
                    Dim renametable = FormManageDb.Renametablelist.Exists(Function(x) x.Label = table.Name)
                    If unsyn Is Nothing And renametable = False Then
                        AllDropTableCommand &= DropDBTableSqlite(table)
                    End If
                End If
            Next
            If FormManageDb.Renametablelist.Count > 0 Then
                For Each item In FormManageDb.Renametablelist
                    If item.Label <> "" And item.Value <> "" Then
                        RenameAllDropTableCommand &= "ALTER TABLE `" & item.Label & "` RENAME TO `" & item.Value & "`;"
                    End If
                Next
            End If
        Else
            For Each tb In UnSyncTbs
                AllCreateTableCommand &= CreateDbTableSqlite(tb)
            Next
        End If
        ' The order differs from PostgreSQL. There are no field rename or field drop batches,
        ' because those go through the rebuild, which runs last, after any ADD COLUMN statements.
        If RenameAllDropTableCommand <> "" Then
            ExecuteNoneQuery(RenameAllDropTableCommand)
        End If
        If AllDropTableCommand <> "" Then
            ExecuteNoneQuery(AllDropTableCommand)
        End If
        If AllCreateTableCommand <> "" Then
            ExecuteNoneQuery(AllCreateTableCommand)
        End If
        If AllAlterCommand <> "" Then
            ExecuteNoneQuery(AllAlterCommand)
        End If
        If reInsertTbs <> "" Then
            ExecuteNoneQuery(reInsertTbs)
        End If
    End Sub

    ''' <summary>
    ''' Runs one batch of statements on the selected database. MySQL text passes unchanged and
    ''' SQLite text is wrapped in a single transaction. PostgreSQL text loses every backtick, which
    ''' lets the PostgreSQL builders quote names MySQL-style, and CHARACTERVARYING becomes VARCHAR.
    ''' </summary>
    Public Sub ExecuteNoneQuery(sql As String)
        Try
            If (SystemConfig.DatabaseType = "MYSQL") Then
            Else
                If (SystemConfig.DatabaseType = "SQLITE") Then
                    ' Example: DROP TABLE IF EXISTS `a`; becomes BEGIN TRANSACTION;DROP TABLE IF
                    ' EXISTS `a`; ;COMMIT; and the extra semicolon leaves an empty statement.
                    sql = "BEGIN TRANSACTION;" & sql & ";COMMIT;"
                Else
                    If (SystemConfig.DatabaseType = "POSTGRE") Then
                        sql = sql.Replace("`", "")
                        sql = sql.Replace("CHARACTERVARYING", "VARCHAR")
                    End If
                End If
            End If
            Dim postgret As iDB
            postgret = GetSelectedDatabase()
            postgret.ExecuteNonReader(sql)
        Catch e As Exception
            ' Any exception is shown together with the full SQL text and then swallowed, so the
            ' caller cannot tell that the batch failed.
            MsgBox("Error Executing Query :- '" & sql & "'" & vbNewLine & "Error message:" & e.Message, MsgBoxStyle.Critical, "Sql Query Error")
        End Try
    End Sub

    ''' <summary>
    ''' Builds a MySQL-style CREATE TABLE with a backtick-quoted name. Fields with a blank name are
    ''' skipped, and a table with no named field gives an empty string, so callers append nothing.
    ''' </summary>
    Public Function CreateDbTable(tb As DBTable) As String
        Dim crete_command As String = ""
        Dim tablehavfields = tb.Fields.FindAll(Function(x) x.FieldName <> "")
        If tablehavfields.Count > 0 Then
            crete_command = "CREATE TABLE `" & tb.Name & "` ("
            Dim exfd = tb.Fields.FindAll(Function(x) x.FieldName <> "")
            For Each fd In exfd
                crete_command &= fd.FieldName & " " & CreateDbTableField(fd) & ","
            Next
            ' Trim drops the comma after the last column; the start of the text holds no comma.
            crete_command = crete_command.Trim(",".ToCharArray) & ");"
        End If
        Return crete_command
    End Function

    ''' <summary>
    ''' Builds the part of a column definition after its name, in the order type, size, default,
    ''' nullability, auto_increment, key. Example: int, size 11, not null, auto-increment, PRIMARY
    ''' gives int (11) NOT NULL  auto_increment  PRIMARY KEY with surrounding spaces.
    ''' </summary>
    Public Function CreateDbTableField(fd As TableField) As String
        Dim AlterSection As String = ""
        AlterSection &= " " & fd.FieldType
        If fd.Size <> "" Then
            AlterSection &= " (" & fd.Size & ")"
        Else
            AlterSection &= " "
        End If

        If fd.DefaultValue <> "" Then
            If fd.DefaultValue.ToUpper = "CURRENT_TIMESTAMP" Then
                AlterSection &= " DEFAULT " & fd.DefaultValue
            Else
                AlterSection &= " DEFAULT '" & fd.DefaultValue & "'"
            End If

        End If
        If fd.Null = False Then
            AlterSection &= " NOT NULL "
        Else
            AlterSection &= " NULL "
        End If

        If fd.AutoIncrement Then
            AlterSection &= " auto_increment "
        End If
        If fd.KeyType <> "" Then
            If fd.KeyType = "INDEX" Then
                ' INDEX and UNIQUE start with a comma, which closes the column and adds a
                ' table-level entry, so this text fits only inside a CREATE TABLE column list.
                AlterSection &= " , INDEX (`" & fd.FieldName & "`) "
            ElseIf fd.KeyType = "PRIMARY" Then
                AlterSection &= " PRIMARY KEY "
            ElseIf fd.KeyType = "UNIQUE" Then
                AlterSection &= " , UNIQUE (`" & fd.FieldName & "`) "
            End If
        End If
        Return AlterSection
    End Function

    ''' <summary>
    ''' Builds a MySQL CHANGE COLUMN that moves OldFieldName to FieldName and restates the type,
    ''' with the size in parentheses when one is set. The table name comes from the field's
    ''' FieldTable and is not quoted.
    ''' </summary>
    Public Function RenameDBTableFIeld([field] As TableField) As String
        ' ALTER TABLE 't1' CHANGE COLUMN 'c2' 'c4' INT NOT NULL DEFAULT '1' ; 
        Dim RenameField_COmmand As String
        Dim field_section As String = ""
        If [field].Size = "" Then
            field_section = [field].FieldType
        Else
            field_section = [field].FieldType & "(" & [field].Size & ")"
        End If

        RenameField_COmmand = "ALTER TABLE " & [field].FieldTable.Name & " CHANGE COLUMN `" & [field].OldFieldName & "` `" & [field].FieldName & "` " & field_section & ";"
        Return RenameField_COmmand
    End Function

    Public Function DropDBTableFIeld(fd As TableField) As String
        Dim drop_field_table As String
        ' Names are backtick-quoted for MySQL; the trailing space lets several drops be joined
        ' into one batch.
        drop_field_table = "ALTER TABLE `" & fd.FieldTable.Name & "` DROP COLUMN `" & fd.FieldName & "`; "
        Return drop_field_table
    End Function

    Public Function DropDBTable(tb As DBTable) As String
        Dim drop_table As String
        ' IF EXISTS lets the drop pass when the table is already gone.
        drop_table = "DROP TABLE IF EXISTS `" & tb.Name & "`; "
        Return drop_table
    End Function

#Region "Postgre"

    ''' <summary>
    ''' PostgreSQL CREATE TABLE with unquoted names and the same blank-name filtering as
    ''' CreateDbTable. One CREATE INDEX per INDEX field follows the table, so the returned text can
    ''' hold several statements.
    ''' </summary>
    Public Function CreateDbTablePostgre(tb As DBTable) As String
        Dim crete_command As String = ""
        Dim tablehavfields = tb.Fields.FindAll(Function(x) x.FieldName <> "")
        If tablehavfields.Count > 0 Then
            crete_command = "CREATE TABLE " & tb.Name & " ("
            Dim exfd = tb.Fields.FindAll(Function(x) x.FieldName <> "")
            For Each fd In exfd
                crete_command &= fd.FieldName & " " & CreateDbTableFieldPostgre(fd) & ","
            Next
            crete_command = crete_command.Trim(",".ToCharArray) & ");"
            For Each fd In exfd.FindAll(Function(x) x.KeyType = "INDEX")
                crete_command &= "CREATE INDEX ON " & tb.Name & " (" & fd.FieldName & ");"
            Next
        End If
        Return crete_command
    End Function

    ''' <summary>
    ''' Builds the PostgreSQL column definition after its name; auto-increment replaces the type
    ''' with serial. Example: varchar, size 40, default x, nullable, UNIQUE gives varchar (40)
    ''' DEFAULT 'x' NULL  UNIQUE with surrounding spaces.
    ''' </summary>
    Public Function CreateDbTableFieldPostgre(fd As TableField) As String
        Dim AlterSection As String = ""
        If fd.AutoIncrement Then
            AlterSection &= " serial"
        Else
            AlterSection &= " " & fd.FieldType
        End If
        If fd.Size <> "" And fd.FieldType.ToLower <> "int" Then
            AlterSection &= " (" & fd.Size & ")"
        Else
            AlterSection &= " "
        End If

        If fd.DefaultValue <> "" Then
            If fd.DefaultValue.ToUpper = "CURRENT_TIMESTAMP" Then
                AlterSection &= " DEFAULT " & fd.DefaultValue
            Else
                AlterSection &= " DEFAULT '" & fd.DefaultValue & "'"
            End If

        End If
        If fd.Null = False Then
            AlterSection &= " NOT NULL "
        Else
            AlterSection &= " NULL "
        End If

        ' PostgreSQL has no index clause in a column; the CREATE TABLE and ADD COLUMN statements
        ' are followed by a CREATE INDEX for an INDEX key instead.
        If fd.KeyType <> "" Then
            If fd.KeyType = "PRIMARY" Then
                AlterSection &= " PRIMARY KEY "
            ElseIf fd.KeyType = "UNIQUE" Then
                AlterSection &= " UNIQUE "
            End If
        End If
        Return AlterSection
    End Function

    Public Function RenameDBTableFIeldPostgre([field] As TableField) As String
        ' ALTER TABLE 't1' CHANGE COLUMN 'c2' 'c4' INT NOT NULL DEFAULT '1' ; 

        Dim RenameSection, AlterSection, RenameField_COmmand As String
        Dim field_data = [field].FieldType
        If [field].Size <> "" And [field].FieldType.ToLower <> "int" Then
            field_data &= " (" & [field].Size & ") "
        End If
        ' The rename comes first and the type change second, because the ALTER COLUMN names the
        ' column by its new name. Example: nm renamed to name, varchar size 50, in table t gives
        ' ALTER TABLE t RENAME COLUMN nm to name;ALTER TABLE t ALTER COLUMN name TYPE varchar (50)
        ' ;
        RenameSection = "ALTER TABLE " & [field].FieldTable.Name & " RENAME COLUMN " & [field].OldFieldName & " to " & [field].FieldName & ";"
        AlterSection = "ALTER TABLE " & [field].FieldTable.Name & " ALTER COLUMN " & [field].FieldName & " TYPE " & field_data & ";"
        RenameField_COmmand = RenameSection & AlterSection
        Return RenameField_COmmand
    End Function

    Public Function DropDBTableFIeldPostgre(fd As TableField) As String
        Dim drop_field_table As String
        ' Backticks are written here and removed by ExecuteNoneQuery before PostgreSQL receives
        ' the text.
        drop_field_table = "ALTER TABLE `" & fd.FieldTable.Name & "` DROP COLUMN `" & fd.FieldName & "`; "
        Return drop_field_table
    End Function

    Public Function DropDBTablePostgre(tb As DBTable) As String
        Dim drop_table As String
        ' As with the column drop, ExecuteNoneQuery strips the backticks, and IF EXISTS lets a
        ' missing table pass.
        drop_table = "DROP TABLE IF EXISTS `" & tb.Name & "`; "
        Return drop_table
    End Function

#End Region

End Class
