Imports MySql.Data.MySqlClient
Imports Newtonsoft.Json
Imports System.Security.Policy
Imports Newtonsoft.Json.Linq
Imports System.Text.RegularExpressions
'------- Place to Put any code that you think could be resued in other parts of your Application ----

Public Class AppFunc
    ''' <summary>
    ''' Connection string that each database method here passes to a new MySqlConnection; it must be
    ''' assigned on the instance before any of them runs.
    ''' </summary>
    Public constr As String = ""

    Public user_id As String
    Public user_type As String
    Public user_name As String
    ''' <summary>
    ''' Nothing gives "" and anything else gives its ToString(), so DBNull.Value also gives ""
    ''' because its ToString() is empty.
    ''' </summary>
    Public Shared Function SetDBRecordValue(value) As Object
        If value IsNot Nothing Then
            Return value.ToString()
        Else
            Return ""
        End If
    End Function
    '-------return list for displaying
    Public Function list_by_val(comd As String, field As String) As List(Of String)
        ' Only column 0 of each row is kept, as text, in row order. A query with no rows returns
        ' Nothing rather than an empty list, so callers must test for Nothing before iterating.
        Using conect As MySqlConnection = New MySqlConnection(constr)
        conect.Open()
        Dim cmd As MySqlCommand
        cmd = New MySqlCommand(comd, conect)
        Dim dr As MySqlDataReader
        dr = cmd.ExecuteReader()
        Dim ordersAfterCurrent As New List(Of String)
        If dr.HasRows Then
            While dr.Read()
                ordersAfterCurrent.Add(dr.GetValue(0).ToString)
            End While
            Return ordersAfterCurrent
        Else
            Return Nothing
        End If
        End Using
    End Function
    ''' <summary>
    ''' The adapter runs on the already-open connection, and the Using block closes it on return. A
    ''' query with no rows still gives a table with its columns and zero rows.
    ''' </summary>
    Public Function data_table(cmdt As String) As DataTable
        Using conect As MySqlConnection = New MySqlConnection(constr)
        conect.Open()
        Dim cmd As MySqlCommand
        cmd = New MySqlCommand(cmdt, conect)
        Dim da = New MySqlDataAdapter()
        da.SelectCommand = cmd
        Dim dt As New DataTable()
        da.Fill(dt)
        Return dt
        End Using

    End Function
    Public Sub exec_query(cmdt As String)
        Using conect As MySqlConnection = New MySqlConnection(constr)
        conect.Open()
        Dim cmd As MySqlCommand
        cmd = New MySqlCommand(cmdt, conect)
        cmd.ExecuteNonQuery()
        End Using
    End Sub
    ''' <summary>
    ''' The result is column 0 of row 0. Nothing comes back both when the query has no rows and when
    ''' anything throws, including a failed connection.
    ''' </summary>
    Public Function select_scalar(cmdtext As String) As String
        Try
            Dim conect As MySqlConnection = New MySqlConnection(constr)
            conect.Open()
            Dim cmd As MySqlCommand
            cmd = New MySqlCommand(cmdtext, conect)
            Dim val = cmd.ExecuteScalar()
            Return val
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
    Public Sub update_scalar(table As String, field As String, val As String, id As Integer)
        Using conect As MySqlConnection = New MySqlConnection(constr)
        Dim cmd As MySqlCommand
        conect.Open()
        ' Identifiers cannot be parameters, so table and field go into the text while the value
        ' and id are bound; ("users", "name", "Ann", 5) runs "UPDATE users SET name=@val WHERE
        ' id=@id" with @val = "Ann" and @id = "5".
        Dim sql As String = "UPDATE " & table & " SET " & field & "=@val WHERE id=@id"
        cmd = New MySqlCommand(sql, conect)
        cmd.Parameters.AddWithValue("@val", val)
        cmd.Parameters.AddWithValue("@id", id.ToString())
        cmd.ExecuteNonQuery()
        End Using
    End Sub

    ''' <summary>
    ''' Uses the first interface in GetAllNetworkInterfaces order and returns its address as
    ''' uppercase hex with no separators; an empty interface array makes nics(0) throw.
    ''' </summary>
    Public Shared Function GetMacAddress()
        Dim nics() As System.Net.NetworkInformation.NetworkInterface = System.Net.NetworkInformation.NetworkInterface.GetAllNetworkInterfaces()
        Return nics(0).GetPhysicalAddress.ToString()

    End Function
    ''' <summary>
    ''' Each row becomes one ArrayList of column texts by position, so a row (7, 'Ann', NULL)
    ''' becomes {"7", "Ann", ""}. No rows returns Nothing, and an exception shows the message box
    ''' and also returns Nothing.
    ''' </summary>
    Public Function db_rows_to_list(cmdtext) As List(Of ArrayList)

        Try
            Using conect As MySqlConnection = New MySqlConnection(constr)
            conect.Open()

            Dim cmd As MySqlCommand
            cmd = New MySqlCommand(cmdtext, conect)

            Dim dr As MySqlDataReader
            dr = cmd.ExecuteReader()
            Dim record_data_list As New List(Of ArrayList)
            If dr.HasRows Then
                Dim record_info As String = Nothing
                While dr.Read

                    Dim current_row_element As New ArrayList()
                    For i As Integer = 0 To dr.FieldCount - 1
                        current_row_element.Add(dr.GetValue(i).ToString())
                    Next

                    record_data_list.Add(current_row_element)
                End While
                Return record_data_list
            Else
                Return Nothing
            End If
            End Using

        Catch ex As Exception
            MsgBox("Error retrieving data the database; reason: " & ex.Message)
        End Try

        Return Nothing

    End Function
    ''' <summary>
    ''' Reads rows exactly as db_rows_to_list does, with the same Nothing results for no rows and
    ''' for errors.
    ''' </summary>
    Public Function list_row_field(cmdtext) As List(Of ArrayList)
        Try
            Using conect As MySqlConnection = New MySqlConnection(constr)
            conect.Open()
            Dim cmd As MySqlCommand
            cmd = New MySqlCommand(cmdtext, conect)
            Dim dr As MySqlDataReader
            dr = cmd.ExecuteReader()
            Dim record_data_list As New List(Of ArrayList)
            If dr.HasRows Then
                Dim record_info As String = Nothing
                While dr.Read
                    Dim current_row_element As New ArrayList()
                    For i As Integer = 0 To dr.FieldCount - 1
                        current_row_element.Add(dr.GetValue(i).ToString())
                    Next
                    record_data_list.Add(current_row_element)
                End While
                Return record_data_list
            Else
                Return Nothing
            End If
            End Using
        Catch ex As Exception
            MsgBox("Error retrieving data the database; reason: " & ex.Message)
        End Try
        Return Nothing

    End Function

    Public Function validate_number(val As String, name As String) As Boolean
        If IsNumeric(val) Then
            Return True
        Else
            MsgBox(name & "is not a number", MsgBoxStyle.Exclamation)
            Return False
        End If
    End Function

    Public Function validate_telephone(val As String) As Boolean
        Dim k_rgexpPhoneNumber As String
        Dim rgexp As Match
        ' The pattern allows an optional leading + followed only by digits. The length check
        ' counts the +, so "0123456789" (10) and "+123456789012" (13) pass, but "+12345678901"
        ' (12) fails with the message.
        k_rgexpPhoneNumber = "^\+?\d+$"
        rgexp = Regex.Match(val, k_rgexpPhoneNumber)
        ' Input that misses the pattern always ends in False; the message appears only when its
        ' length is outside 10 to 13.
        If rgexp.Success = False Then
            If val.Length < 10 Or val.Length > 13 Then
                MsgBox("The Telephone Number Is Not Valid", MsgBoxStyle.Exclamation)
                Return False
            End If
        Else
            If val.Length = 10 Or val.Length = 13 Then
                Return True
            Else
                MsgBox("The Telephone Number Is Not Valid", MsgBoxStyle.Exclamation)
                Return False
            End If

        End If
        Return False
    End Function

    Public Function validate_text_only(val As String, Optional min As Integer = 2, Optional max As Integer = 50, Optional dialog As Boolean = True, Optional name As String = "") As Boolean
        ' In VB, val = "" is also True when val is Nothing, so a missing value counts as empty.
        If val = "" Then

            If dialog Then
                MsgBox(name & "Cannot Be Null", MsgBoxStyle.Exclamation)
            End If
            Return False
        Else
            If val.Length < min Or val.Length > max Then
                If dialog Then
                    MsgBox(name & " Character Range Is Between " & min & " And " & max, MsgBoxStyle.Exclamation)
                End If

                Return False
            Else
                Dim k_rgexAlphaNum As String
                Dim rgex As Match
                ' A single digit anywhere fails, so "Ann2" passes the default 2–50 length test and
                ' is still rejected here. This message is shown whatever dialog is set to.
                k_rgexAlphaNum = "\d+"
                rgex = Regex.Match(val, k_rgexAlphaNum)
                If rgex.Success Then
                    MsgBox("Number Is not Supported In The " & name, MsgBoxStyle.Exclamation)
                    Return False
                Else
                    Return True
                End If
            End If
        End If
    End Function

    Public Function validate_email(emailaddress As String) As Boolean
        Dim k_rgexpEmail As String
        Dim rgex As Match
        k_rgexpEmail = "^[a-zA-Z][\w\.-]*[a-zA-Z0-9]@[a-zA-Z0-9][\w\.-]*[a-zA-Z0-9]\.[a-zA-Z][a-zA-Z\.]*[a-zA-Z]$"
        rgex = Regex.Match(emailaddress, k_rgexpEmail)
        If rgex.Success Then
            Return True
        Else
            MsgBox("The Email Is Not A Valid Email Address", MsgBoxStyle.Exclamation)
            Return False
        End If
    End Function

    Public Function validate_string(val As String, Optional min As Integer = 2, Optional max As Integer = 50, Optional dialog As Boolean = True, Optional name As String = "") As Boolean
        If val = "" Then

            If dialog Then
                MsgBox(name & " Cannot Be Null", MsgBoxStyle.Exclamation)
            End If
            Return False
        Else
            ' Bounds are inclusive: with the defaults, 2 and 50 characters pass, while 1 and 51
            ' fail.
            If val.Length < min Or val.Length > max Then
                If dialog Then
                    MsgBox(name & " Character Range Is Between " & min & " And " & max, MsgBoxStyle.Exclamation)
                End If

                Return False
            Else
                Return True
            End If
        End If
    End Function

    Public Function get_mysql_date_value(odate As Date) As String
        Dim date_result As String
        ' The parts are not zero-padded: month 3 and day 5 come out as "3" and "5", not "03" and
        ' "05".
        date_result = odate.Year.ToString + "-" + odate.Month.ToString + "-" + odate.Day.ToString
        Return date_result
    End Function

    '------md5 encrypt---
    Public Shared Function md5(txt As String) As String
        Dim md5Hasher As System.Security.Cryptography.MD5 = System.Security.Cryptography.MD5.Create
        ' Characters outside ASCII encode as "?", so inputs differing only in such characters hash
        ' alike. The "x2" format turns each of the 16 digest bytes into two lowercase hex
        ' characters, giving 32 characters in all.
        Dim ByteSource() As Byte = System.Text.Encoding.ASCII.GetBytes(txt)
        Dim ByteHash() As Byte = md5Hasher.ComputeHash(ByteSource)
        Dim res As String = ""
        For i As Integer = 0 To ByteHash.Length - 1
            res &= ByteHash(i).ToString("x2")
        Next
        Return res
    End Function

    ''' <summary>
    ''' A single shared generator, so colours requested in quick succession do not come from
    ''' generators seeded with the same clock value.
    ''' </summary>
    Private Shared ReadOnly rndColor As New Random

    Public Shared Function RandomColor(Optional ByVal MyAlpha As Integer = 255) As Color
        ' Next(110, 256) excludes 256, so each of red, green and blue lies in 110–255 and the
        ' colour stays light. Alpha must be 0–255, or FromArgb throws.
        Return Color.FromArgb(MyAlpha, rndColor.Next(110, 256), rndColor.Next(110, 256), rndColor.Next(110, 256))
    End Function

    '-----aes encrypt----

    Public Shared Function AES_Encrypt(ByVal input As String, ByVal pass As String) As String
        ' Any exception is swallowed and "" is returned. AES_Decrypt must build the key the same
        ' way and use the same mode, or existing ciphertext can no longer be read.
        Dim AES As New System.Security.Cryptography.RijndaelManaged
        Dim Hash_AES As New System.Security.Cryptography.MD5CryptoServiceProvider
        Dim encrypted As String = ""
        Try
            Dim hash(31) As Byte
            Dim temp As Byte() = Hash_AES.ComputeHash(System.Text.ASCIIEncoding.ASCII.GetBytes(pass))
            Array.Copy(temp, 0, hash, 0, 16)
            ' The second copy of the 16-byte digest starts at index 15, so index 15 holds the
            ' digest's first byte and index 31 keeps its initial value.
            Array.Copy(temp, 0, hash, 15, 16)
            AES.Key = hash
            ' ECB with the default PKCS7 padding makes the output a whole number of 16-byte
            ' blocks; a 5-character input gives one block, which is 24 Base64 characters.
            AES.Mode = Security.Cryptography.CipherMode.ECB
            Dim DESEncrypter As System.Security.Cryptography.ICryptoTransform = AES.CreateEncryptor
            Dim Buffer As Byte() = System.Text.ASCIIEncoding.ASCII.GetBytes(input)
            encrypted = Convert.ToBase64String(DESEncrypter.TransformFinalBlock(Buffer, 0, Buffer.Length))
            Return encrypted
        Catch ex As Exception

        End Try
        Return encrypted
    End Function


    '-----aes decrypt----

    Public Shared Function AES_Decrypt(ByVal input As String, ByVal pass As String) As String
        ' The input must be Base64 text from AES_Encrypt made with the same pass. Bad Base64 or a
        ' padding failure, which a wrong pass normally causes, is caught and returns "".
        Dim AES As New System.Security.Cryptography.RijndaelManaged
        Dim Hash_AES As New System.Security.Cryptography.MD5CryptoServiceProvider
        Dim decrypted As String = ""
        Try
            Dim hash(31) As Byte
            Dim temp As Byte() = Hash_AES.ComputeHash(System.Text.ASCIIEncoding.ASCII.GetBytes(pass))
            Array.Copy(temp, 0, hash, 0, 16)
            Array.Copy(temp, 0, hash, 15, 16)
            AES.Key = hash
            AES.Mode = Security.Cryptography.CipherMode.ECB
            Dim DESDecrypter As System.Security.Cryptography.ICryptoTransform = AES.CreateDecryptor
            Dim Buffer As Byte() = Convert.FromBase64String(input)
            decrypted = System.Text.ASCIIEncoding.ASCII.GetString(DESDecrypter.TransformFinalBlock(Buffer, 0, Buffer.Length))
            Return decrypted
        Catch ex As Exception
        End Try
        Return decrypted

    End Function

    Public Shared Function SanitizeStringVariable(str As String, Optional replacechrs As String = "_") As String
        ' Each character outside ASCII letters, digits and underscore is replaced one for one, so
        ' "first name!" becomes "first_name_".
        Return System.Text.RegularExpressions.Regex.Replace(str, "[^a-zA-Z0-9_]", replacechrs)
    End Function
    Public Shared Function MakeTextReadable(str As String) As String
        ' Dashes and underscores become spaces, then ProperCase capitalises each word and
        ' lowercases the rest, so "USER_ID" and "user-id" both give "User Id".
        Return StrConv(str.Replace("-", " ").Replace("_", " "), VbStrConv.ProperCase)
    End Function

    ''' <summary>
    ''' Clears a control's bindings before it is bound again. Mono keeps a cleared binding listening
    ''' to its control, so each is set to Never first, or an edit would reach every object bound
    ''' before. Mono also raises no TextChanged for a pick in a DropDownList combo box, so a pick
    ''' writes the combo box's bindings itself (before its SelectedIndexChanged handlers run).
    ''' </summary>
    Public Shared Sub ClearBindings(c As Control)
        For Each b As Binding In c.DataBindings
            b.DataSourceUpdateMode = DataSourceUpdateMode.Never
            b.ControlUpdateMode = ControlUpdateMode.Never
        Next
        c.DataBindings.Clear()
        If TypeOf c Is ComboBox Then
            ' Removing before adding keeps exactly one WriteBindings handler on a combo however
            ' often it is rebound; RemoveHandler does nothing when no handler is attached.
            RemoveHandler CType(c, ComboBox).SelectedValueChanged, AddressOf WriteBindings
            AddHandler CType(c, ComboBox).SelectedValueChanged, AddressOf WriteBindings
        End If
    End Sub

    Private Shared Sub WriteBindings(sender As Object, e As EventArgs)
        Dim combo As ComboBox = sender
        ' SelectedIndex is -1 when nothing is picked, such as after the list is cleared, and then
        ' nothing is written.
        If combo.SelectedIndex < 0 Then Return
        For Each b As Binding In combo.DataBindings
            ' Bindings left at Never are skipped, so WriteValue is not forced where data source
            ' updates are switched off.
            If b.DataSourceUpdateMode <> DataSourceUpdateMode.Never Then b.WriteValue()
        Next
    End Sub

End Class
