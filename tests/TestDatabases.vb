Imports MySql.Data.MySqlClient
Imports Npgsql
Imports System.Data.SQLite

''' <summary>
''' Makes a throwaway "shop" database on the local test servers (started by .ci/services) or in a
''' SQLite file: categories and products (related by products.category_id) and a view of both.
''' </summary>
Public Module TestDatabases
    ''' <summary>
    ''' When the environment variable is set it replaces the whole default string, and it must end
    ''' with ";" because CreateShop and Connection append "Database=...;" straight onto it.
    ''' </summary>
    Public ReadOnly MySqlServer As String = If(Environment.GetEnvironmentVariable("VUERAD_MYSQL"), "Server=127.0.0.1;Port=13306;Uid=vuerad;Pwd=vuerad;")
    Public ReadOnly PostgreServer As String = If(Environment.GetEnvironmentVariable("VUERAD_PG"), "Server=127.0.0.1;Port=15432;User Id=vuerad;Password=vuerad;")

    ''' <summary>
    ''' One batch of statements sent in a single command. The inserts rely on the categories getting
    ''' ids 1 and 2 in insert order, so Atlas (12.50) falls under Books and Chess (20) under Games,
    ''' and product_list joins them that way.
    ''' </summary>
    Private Const MySqlShop As String = "CREATE TABLE categories (id INT AUTO_INCREMENT PRIMARY KEY, name VARCHAR(100) NOT NULL, status VARCHAR(20) DEFAULT 'active');" &
        "CREATE TABLE products (id INT AUTO_INCREMENT PRIMARY KEY, title VARCHAR(150), price DECIMAL(10,2) DEFAULT 0, category_id INT, FOREIGN KEY (category_id) REFERENCES categories(id));" &
        "CREATE VIEW product_list AS SELECT p.id, p.title, c.name AS category FROM products p JOIN categories c ON c.id = p.category_id;" &
        "INSERT INTO categories (name) VALUES ('Books'), ('Games');" &
        "INSERT INTO products (title, price, category_id) VALUES ('Atlas', 12.50, 1), ('Chess', 20, 2);"
    ''' <summary>
    ''' Same shop as the MySQL script, with SERIAL keys and the foreign key written on the column.
    ''' </summary>
    Private Const PostgreShop As String = "CREATE TABLE categories (id SERIAL PRIMARY KEY, name VARCHAR(100) NOT NULL, status VARCHAR(20) DEFAULT 'active');" &
        "CREATE TABLE products (id SERIAL PRIMARY KEY, title VARCHAR(150), price DECIMAL(10,2) DEFAULT 0, category_id INT REFERENCES categories(id));" &
        "CREATE VIEW product_list AS SELECT p.id, p.title, c.name AS category FROM products p JOIN categories c ON c.id = p.category_id;" &
        "INSERT INTO categories (name) VALUES ('Books'), ('Games');" &
        "INSERT INTO products (title, price, category_id) VALUES ('Atlas', 12.50, 1), ('Chess', 20, 2);"
    ''' <summary>
    ''' Same shop again, with SQLite's AUTOINCREMENT keys.
    ''' </summary>
    Private Const SqliteShop As String = "CREATE TABLE categories (id INTEGER PRIMARY KEY AUTOINCREMENT, name VARCHAR(100) NOT NULL, status VARCHAR(20) DEFAULT 'active');" &
        "CREATE TABLE products (id INTEGER PRIMARY KEY AUTOINCREMENT, title VARCHAR(150), price DECIMAL(10,2) DEFAULT 0, category_id INTEGER REFERENCES categories(id));" &
        "CREATE VIEW product_list AS SELECT p.id, p.title, c.name AS category FROM products p JOIN categories c ON c.id = p.category_id;" &
        "INSERT INTO categories (name) VALUES ('Books'), ('Games');" &
        "INSERT INTO products (title, price, category_id) VALUES ('Atlas', 12.50, 1), ('Chess', 20, 2);"

    ''' <summary>Creates the shop on the given kind ("MYSQL", "POSTGRE" or "SQLITE"); returns the database name, or the file path for SQLite.</summary>
    Public Function CreateShop(kind As String, Optional folder As String = Nothing) As String
        ' "vr_" plus ten hex digits of a new Guid gives a fresh name on each call, made only of
        ' letters, digits and "_" so it can go unquoted into CREATE DATABASE.
        Dim name = "vr_" & Guid.NewGuid().ToString("N").Substring(0, 10)
        Select Case kind
            Case "MYSQL"
                ' The first connection names no database, so it can create one; the second opens
                ' the new database to build the shop in it.
                Run(New MySqlConnection(MySqlServer), "CREATE DATABASE " & name)
                Run(New MySqlConnection(MySqlServer & "Database=" & name & ";"), MySqlShop)
            Case "POSTGRE"
                ' PostgreSQL needs a database to connect to, so the creating connection uses
                ' "postgres".
                Run(New NpgsqlConnection(PostgreServer & "Database=postgres;"), "CREATE DATABASE " & name)
                Run(New NpgsqlConnection(PostgreServer & "Database=" & name & ";"), PostgreShop)
            ' Any other kind, including an empty or misspelled one, falls to SQLite.
            Case Else
                ' With no folder the file goes in the temp folder; the folder is made first so
                ' that a path not yet there can hold the file.
                Dim file = Path.Combine(If(folder, Path.GetTempPath()), name & ".sqlite")
                Directory.CreateDirectory(Path.GetDirectoryName(file))
                Run(New SQLiteConnection("Data Source=" & file), SqliteShop)
                ' The full path is returned because Connection uses the whole value as the Data
                ' Source.
                Return file
        End Select
        Return name
    End Function

    ''' <summary>Runs SQL on the shop and returns the first column of every row.</summary>
    Public Function Query(kind As String, database As String, sql As String) As List(Of String)
        Dim result As New List(Of String)
        Using c = Connection(kind, database)
            c.Open()
            Using cmd = c.CreateCommand()
                cmd.CommandText = sql
                Using r = cmd.ExecuteReader()
                    While r.Read()
                        ' Only the first column is read; Convert.ToString turns a database null
                        ' into an empty string.
                        result.Add(Convert.ToString(r.GetValue(0)))
                    End While
                End Using
            End Using
        End Using
        Return result
    End Function

    ''' <summary>
    ''' Returns an unopened connection that the caller must open and dispose, as Query does.
    ''' </summary>
    Public Function Connection(kind As String, database As String) As Common.DbConnection
        Select Case kind
            Case "MYSQL" : Return New MySqlConnection(MySqlServer & "Database=" & database & ";")
            Case "POSTGRE" : Return New NpgsqlConnection(PostgreServer & "Database=" & database & ";")
            Case Else : Return New SQLiteConnection("Data Source=" & database)
        End Select
    End Function

    ''' <summary>
    ''' Run takes over the connection it is given and disposes it when the statements end or fail.
    ''' </summary>
    Private Sub Run(c As Common.DbConnection, sql As String)
        Using c
            c.Open()
            Using cmd = c.CreateCommand()
                cmd.CommandText = sql
                cmd.ExecuteNonQuery()
            End Using
        End Using
    End Sub
End Module
