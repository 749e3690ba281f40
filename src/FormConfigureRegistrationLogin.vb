''' <summary>
''' Edits the shared login and registration settings held in FormHome.LoginRegistrationConfig and
''' applies them to the chosen login table. On load, controls are two-way bound to that settings
''' object with OnPropertyChanged, so the object already holds every edit before Button1_Click reads
''' it. The table combo fills the field combos, and the email and verification handlers enable,
''' disable or clear dependent options. Button1_Click then creates or removes the account pages,
''' adjusts password, email, username and photo fields on every page, adds missing database columns,
''' seeds the index page with a welcome note and login box, and stores the unprotected page list.
''' </summary>
Public Class FormConfigureRegistrationLogin

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        Try
            ' A blank table turns the feature off and drops the Index page; Exit Try skips all the
            ' setup below but still reaches Me.Close. Missing required fields instead leave
            ' through Exit Sub, so the form stays open for correction.
            If txttable.Text = "" Then
                FormHome.LoginRegistrationConfig.isConfigured = False
                FormHome.PageCombobox.Items.Remove("Index")
                Exit Try
            ElseIf txtusername.Text = "" Or txtpassword.Text = "" Or txtuserid.Text = "" Or txtemail.Text = "" Then
                MsgBox("Please Select The Username Field, Password Field, Email Field And UserID Field", MsgBoxStyle.Exclamation, "Missing Required Fields")
                Exit Sub
            Else
                FormHome.LoginRegistrationConfig.isConfigured = True
                If Not FormHome.PageCombobox.Items.Contains("Index") Then
                    FormHome.PageCombobox.Items.Add("Index")
                End If
            End If

            ' ## Make Sure All The Needed Pages Are Created
            Dim CurrentTable As DBTable = FormHome.ActiveTables.FirstOrDefault(Function(d) d.Name = FormHome.LoginRegistrationConfig.LoginTable)
            ' This inner Try shows its own message and lets the field, column and index steps
            ' below still run when page creation fails.
            Try
                If FormHome.LoginRegistrationConfig.AllowUserToRegister Then
                    ' Each page is created only when no page of that name exists, so saving twice
                    ' adds no duplicates. Each form or view field is built from every column of
                    ' the table.
                    If CurrentTable.ActionPages.Find(Function(j) j.Name = "UserRegister") Is Nothing Then
                        Dim RegisterActionPage = New ActionPage("UserRegister", "add", CurrentTable)
                        For Each c In CurrentTable.Fields
                            RegisterActionPage.FormFields.Add(New ActionFormField(c.FieldName, c.DataType, CurrentTable, c.DefaultValue, c.ExtraFieldInfo))
                        Next

                        FormHome.LoginRegistrationConfig.RegisterActionPage = RegisterActionPage
                        ' All three pages are inserted at index 2. If all are created in one save,
                        ' the later inserts push the earlier ones down: index 2 holds AccountEdit,
                        ' 3 AccountView and 4 UserRegister.
                        CurrentTable.ActionPages.Insert(2, FormHome.LoginRegistrationConfig.RegisterActionPage)
                    End If
                    If CurrentTable.ActionPages.Find(Function(j) j.Name = "AccountView") Is Nothing Then
                        Dim AccountViewPage = New ActionPage("AccountView", "view", CurrentTable)
                        For Each c In CurrentTable.Fields
                            AccountViewPage.ViewFields.Add(New ActionViewField(c.FieldName, CurrentTable, AccountViewPage, False))
                        Next
                        FormHome.LoginRegistrationConfig.AccountViewActionPage = AccountViewPage
                        CurrentTable.ActionPages.Insert(2, FormHome.LoginRegistrationConfig.AccountViewActionPage)
                    End If
                    If CurrentTable.ActionPages.Find(Function(j) j.Name = "AccountEdit") Is Nothing Then
                        Dim AccountEditPage = New ActionPage("AccountEdit", "edit", CurrentTable)
                        For Each c In CurrentTable.Fields
                            AccountEditPage.FormFields.Add(New ActionFormField(c.FieldName, c.DataType, CurrentTable, c.DefaultValue, c.ExtraFieldInfo))
                        Next
                        FormHome.LoginRegistrationConfig.AccountEditActionPage = AccountEditPage
                        CurrentTable.ActionPages.Insert(2, FormHome.LoginRegistrationConfig.AccountEditActionPage)
                    End If
                Else
                    ' With registration off, the three pages remembered in the config are taken
                    ' off the table. List.Remove just returns False for a page that is not in the
                    ' list.
                    CurrentTable.ActionPages.Remove(FormHome.LoginRegistrationConfig.RegisterActionPage)
                    CurrentTable.ActionPages.Remove(FormHome.LoginRegistrationConfig.AccountViewActionPage)
                    CurrentTable.ActionPages.Remove(FormHome.LoginRegistrationConfig.AccountEditActionPage)
                End If
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try

            ' Make Sure All The Needed Fields Are Included
            Dim PasswordFormField As ActionFormField = Nothing

            ' Field rules are keyed on page type, not page name, so they apply to every add, edit,
            ' list and view page of the table, including the generated account pages.
            For Each aPage As ActionPage In CurrentTable.ActionPages
                If aPage.Type.ToLower() = "add" Then
                    ' // Make Sure The Password Field Is A Password Textbox With Re-Type Option
                    aPage.FormFields.FirstOrDefault(Function(m) m.FieldName = FormHome.LoginRegistrationConfig.PasswordField).FormTag = "Textbox"
                    aPage.FormFields.FirstOrDefault(Function(m) m.FieldName = FormHome.LoginRegistrationConfig.PasswordField).TextboxType = "Password"
                    aPage.FormFields.FirstOrDefault(Function(m) m.FieldName = FormHome.LoginRegistrationConfig.PasswordField).TextBoxPasswordProperties.PasswordConfirmation = True
                    ' After the loop this holds the password field of the last add page in
                    ' ActionPages order. It stays Nothing when the table has no add page, and then
                    ' the column widening below is skipped.
                    PasswordFormField = aPage.FormFields.FirstOrDefault(Function(m) m.FieldName = FormHome.LoginRegistrationConfig.PasswordField)

                    ' // Make Sure The Email Field Make It A Unique Email Text Field If It Is Not Blank
                    If FormHome.LoginRegistrationConfig.EmailField <> "" Then
                        aPage.FormFields.FirstOrDefault(Function(m) m.FieldName = FormHome.LoginRegistrationConfig.EmailField).FormTag = "Textbox"
                        aPage.FormFields.FirstOrDefault(Function(m) m.FieldName = FormHome.LoginRegistrationConfig.EmailField).TextboxType = "Email"
                        aPage.FormFields.FirstOrDefault(Function(m) m.FieldName = FormHome.LoginRegistrationConfig.EmailField).CheckDuplicate = True
                    End If

                    ' // Make Sure The UserName Field Is Unique
                    aPage.FormFields.FirstOrDefault(Function(m) m.FieldName = FormHome.LoginRegistrationConfig.UserNameField).CheckDuplicate = True

                    If FormHome.LoginRegistrationConfig.PhotoField <> "" Then
                        aPage.FormFields.FirstOrDefault(Function(m) m.FieldName = FormHome.LoginRegistrationConfig.PhotoField).FormTag = "File"
                        ' Allowed extensions come from entry 1 of
                        ' FormHome.FileUploadExtensionList, lowercased.
                        aPage.FormFields.FirstOrDefault(Function(m) m.FieldName = FormHome.LoginRegistrationConfig.PhotoField).FileProperties.AllowedFileExtentions = FormHome.FileUploadExtensionList.GetValue(1).ToString.ToLower()
                    End If
                ElseIf aPage.Type.ToLower() = "edit" Then
                    ' // Set The Email Edit Option To False If Email Field Is Not Blank
                    If FormHome.LoginRegistrationConfig.EmailField <> "" Then
                        ' The EditPage flags are set on form fields of the first add page whose
                        ' name is not userregister, not on this edit page. Type is matched
                        ' case-sensitively here, while the loop lowercases it.
                        aPage.Table.ActionPages.FirstOrDefault(Function(d) d.Type = "add" And d.Name.ToLower <> "userregister").FormFields.
                        FirstOrDefault(Function(m) m.FieldName = FormHome.LoginRegistrationConfig.EmailField).EditPage = False
                    End If
                    aPage.Table.ActionPages.FirstOrDefault(Function(d) d.Type = "add" And d.Name.ToLower <> "userregister").FormFields.
                    FirstOrDefault(Function(m) m.FieldName = FormHome.LoginRegistrationConfig.PasswordField).EditPage = False
                ElseIf aPage.Type.ToLower() = "list" Then
                    ' Password values are hidden from list and view output. A photo column, when
                    ' one is chosen, is shown as an image.
                    aPage.ListFields.FirstOrDefault(Function(m) m.FieldName = FormHome.LoginRegistrationConfig.PasswordField).Output = False
                    If FormHome.LoginRegistrationConfig.PhotoField <> "" Then
                        aPage.ListFields.FirstOrDefault(Function(m) m.FieldName = FormHome.LoginRegistrationConfig.PhotoField).ListTagProperty.DisplayType = "Image"
                    End If
                ElseIf aPage.Type.ToLower() = "view" Then
                    aPage.ViewFields.FirstOrDefault(Function(m) m.FieldName = FormHome.LoginRegistrationConfig.PasswordField).Output = False
                    If FormHome.LoginRegistrationConfig.PhotoField <> "" Then
                        aPage.ViewFields.FirstOrDefault(Function(m) m.FieldName = FormHome.LoginRegistrationConfig.PhotoField).ViewTagProperty.DisplayType = "Image"
                    End If
                End If
            Next

            ' Entries in this list take the form "table--column". A column is added only when its
            ' entry is absent. Example: login table users needs "users--email_status" for the
            ' email_status column to be skipped.
            Dim TableFields As List(Of String) = FormHome.LoginRegistrationConfig.PHPRadPseudoFields
            ' // Make Sure Some Fields Are Added
            Try
                ' Each column change has its own Try with an empty Catch, so one failure does not
                ' stop the others. The inner Finally closes the connection even when AddColumn or
                ' ModifyColumn throws.
                If TableFields.Contains(FormHome.LoginRegistrationConfig.LoginTable & "--login_session_key") = False Then
                    Dim db As iDB = FormHome.GetSelectedDatabase()
                    Try
                        db.Connect()
                        db.AddColumn(CurrentTable.Name, "login_session_key", "VARCHAR(255) NULL")
                    Finally
                        db.Close()
                    End Try
                End If
            Catch ex As Exception

            End Try

            Try
                If TableFields.Contains(FormHome.LoginRegistrationConfig.LoginTable & "--email_status") = False Then
                    Dim db As iDB = FormHome.GetSelectedDatabase()
                    Try
                        db.Connect()
                        db.AddColumn(CurrentTable.Name, "email_status", "VARCHAR(20) NULL")
                    Finally
                        db.Close()
                    End Try
                End If
            Catch ex As Exception

            End Try

            Try
                ' Example: a password field with MaxLength 50 is widened to VARCHAR(255) and set
                ' to 255. A field with MaxLength 60 or more is left as it is. MaxLength changes
                ' only after ModifyColumn returns without error.
                If PasswordFormField IsNot Nothing AndAlso PasswordFormField.MaxLength < 60 Then
                    Dim db As iDB = FormHome.GetSelectedDatabase()
                    Try
                        db.Connect()
                        db.ModifyColumn(CurrentTable.Name, FormHome.LoginRegistrationConfig.PasswordField, "VARCHAR(255) NULL")
                        PasswordFormField.MaxLength = 255
                    Finally
                        db.Close()
                    End Try
                End If
            Catch ex As Exception

            End Try

            Try
                If TableFields.Contains(FormHome.LoginRegistrationConfig.LoginTable & "--password_reset_key") = False Then
                    Dim db As iDB = FormHome.GetSelectedDatabase()
                    Try
                        db.Connect()
                        db.AddColumn(CurrentTable.Name, "password_reset_key", "VARCHAR(255) NULL")
                    Finally
                        db.Close()
                    End Try
                End If
            Catch ex As Exception

            End Try

            ' // Create The Index Custom Code With Welcome Note
            Dim HasMainPageIndex As Boolean = False
            Try
                ' Exit Try leaves both loops at the first MainPage component found anywhere in the
                ' index sections. A later save therefore adds no second welcome note or login box.
                For Each d As PageSectionsComponents In FormHome.IndexPageSections
                    For Each cc As SectionsColumnsComponents In d.Components
                        If cc.Components.FindAll(Function(dd) dd.CompType = "MainPage").Count > 0 Then
                            HasMainPageIndex = True
                            Exit Try
                        End If
                    Next
                Next
            Catch ex As Exception

            End Try

            ' Both new columns go into the first index section: an 8-wide welcome note and a
            ' 4-wide login card, together filling the 12-column Bootstrap row.
            If HasMainPageIndex = False Then
                ' // Add The Custom Welcome Note
                Dim IndexCustomCode = New CustomHtmlComponent
                IndexCustomCode.CustomCode = FormHome.CodeViews("indexpagewelcomenote")
                Dim cc = New SectionsColumnsComponents
                cc.ColumnWidth = "col-sm-8"
                cc.Components.Add(New DashboardComponents(IndexCustomCode, "CustomView"))
                ' // Add Main Page Compoent
                FormHome.IndexPageSections.First.Components.Add(cc)
                Dim li As MainPageComponent = New MainPageComponent("Login")
                li.WrapperClass = "bg-light card card-body"
                Dim c1 = New SectionsColumnsComponents
                c1.ColumnWidth = "col-sm-4"
                c1.Components.Add(New DashboardComponents(li, "MainPage"))
                FormHome.IndexPageSections.First.Components.Add(c1)
            End If

            ' // Set The List Of NoAuth Pages
            FormHome.LoginRegistrationConfig.ExcludeAuthList.Clear()
            For Each item In AuthListCheckListbox.CheckedItems
                FormHome.LoginRegistrationConfig.ExcludeAuthList.Add(item)
            Next


        Catch ex As Exception
            ' Any other error is shown, and the form still closes below.
            MsgBox(ex.Message)
        End Try
        Me.Close()
    End Sub

    ''' <summary>
    ''' Loads the table list, binds the settings to the controls and builds the auth exclusion
    ''' checklist. Errors here are swallowed, and the form opens partly filled.
    ''' </summary>
    Private Sub FormConfigureRegistrationLogin_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Try
            ' These run before the DataBindings.Add calls below, because Windows Forms rejects a
            ' second binding on the same control property when the form is loaded again.
            ClearBindings(txtusername)
            ClearBindings(txtpassword)
            ClearBindings(txttable)
            ClearBindings(txtuserid)
            ClearBindings(txtemail)
            ClearBindings(txtphoto)

            ClearBindings(TxtAuthJWT)
            ClearBindings(TxtAuthSession)
            ClearBindings(ComboBoxAuthMethod)
            ClearBindings(CheckboxPasswordreset)
            ClearBindings(CheckBoxallowuserreg)
            ClearBindings(CheckboxRememberMe)
            ClearBindings(CheckBoxLoginAfterRegistration)
            ClearBindings(txtregemailverification)

            txttable.Items.Clear()
            ' The blank first entry lets the user turn the feature off. It also offsets every
            ' table by one, which txttable_SelectedIndexChanged relies on.
            txttable.Items.Add("")
            For Each table As DBTable In FormHome.ActiveTables
                txttable.Items.Add(table.Name)
            Next

            txtusername.DataBindings.Add("Text", FormHome.LoginRegistrationConfig, "UserNameField", True, DataSourceUpdateMode.OnPropertyChanged)
            txtpassword.DataBindings.Add("Text", FormHome.LoginRegistrationConfig, "PasswordField", True, DataSourceUpdateMode.OnPropertyChanged)
            txttable.DataBindings.Add("Text", FormHome.LoginRegistrationConfig, "LoginTable", True, DataSourceUpdateMode.OnPropertyChanged)
            txtemail.DataBindings.Add("Text", FormHome.LoginRegistrationConfig, "EmailField", True, DataSourceUpdateMode.OnPropertyChanged)
            txtphoto.DataBindings.Add("Text", FormHome.LoginRegistrationConfig, "PhotoField", True, DataSourceUpdateMode.OnPropertyChanged)

            ' Both auth option controls bind their Checked state to the same SecurityScheme
            ' property.
            TxtAuthJWT.DataBindings.Add("Checked", FormHome.LoginRegistrationConfig, "SecurityScheme", True, DataSourceUpdateMode.OnPropertyChanged)
            TxtAuthSession.DataBindings.Add("Checked", FormHome.LoginRegistrationConfig, "SecurityScheme", True, DataSourceUpdateMode.OnPropertyChanged)

            txtuserid.DataBindings.Add("Text", FormHome.LoginRegistrationConfig, "UserIDField", True, DataSourceUpdateMode.OnPropertyChanged)
            ComboBoxAuthMethod.DataBindings.Add("Text", FormHome.LoginRegistrationConfig, "AuthMethod", True, DataSourceUpdateMode.OnPropertyChanged)
            CheckboxPasswordreset.DataBindings.Add("Checked", FormHome.LoginRegistrationConfig, "PasswordReset", True, DataSourceUpdateMode.OnPropertyChanged)
            CheckBoxallowuserreg.DataBindings.Add("Checked", FormHome.LoginRegistrationConfig, "AllowUserToRegister", True, DataSourceUpdateMode.OnPropertyChanged)
            CheckboxRememberMe.DataBindings.Add("Checked", FormHome.LoginRegistrationConfig, "RemeberMe", True, DataSourceUpdateMode.OnPropertyChanged)
            CheckBoxLoginAfterRegistration.DataBindings.Add("Checked", FormHome.LoginRegistrationConfig, "AutoLoginRegistration", True, DataSourceUpdateMode.OnPropertyChanged)
            txtregemailverification.DataBindings.Add("Checked", FormHome.LoginRegistrationConfig, "EnableEmailVerification", True, DataSourceUpdateMode.OnPropertyChanged)

            ' // Now Write The Checklist Items
            AuthListCheckListbox.Items.Clear()
            ' Saved exclusions are added first as checked, so they stay listed even if their page
            ' no longer exists.
            For Each item In FormHome.LoginRegistrationConfig.ExcludeAuthList
                AuthListCheckListbox.Items.Add(item, True)
            Next

            For Each t As DBTable In FormHome.ActiveTables
                For Each p As ActionPage In t.ActionPages
                    ' Example: a table whose sanitized name is users with a page named List gives
                    ' "users/list". Paths already excluded are skipped, so none is listed twice.
                    Dim pstring As String = (AppFunc.SanitizeStringVariable(t.Name, "_") & "/" & p.Name).ToLower()
                    If FormHome.LoginRegistrationConfig.ExcludeAuthList.Contains(pstring) = False Then
                        AuthListCheckListbox.Items.Add(pstring, False)
                    End If
                Next
            Next
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Refreshes the field choices whenever another login table is picked. A blank pick disables
    ''' the field and option groups.
    ''' </summary>
    Private Sub txttable_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles txttable.SelectedIndexChanged

        If txttable.Text = "" Then
            GroupBoxAllFields.Enabled = False
            GroupBox3.Enabled = False
            Exit Sub
        End If

        GroupBoxAllFields.Enabled = True
        GroupBox3.Enabled = True

        ' Subtracts the blank first entry. Example: the third item, index 2, maps to
        ' ActiveTables(1).
        Dim tableindex As Integer = txttable.SelectedIndex - 1

        txtusername.Items.Clear()
        txtpassword.Items.Clear()
        txtemail.Items.Clear()
        txtphoto.Items.Clear()
        txtuserid.Items.Clear()
        ' Only email and photo get a blank entry, which makes them optional. Username, password
        ' and user ID must name a column.
        txtemail.Items.Add("")
        txtphoto.Items.Add("")

        For Each c As TableField In FormHome.ActiveTables(tableindex).Fields
            txtusername.Items.Add(c.FieldName)
            txtpassword.Items.Add(c.FieldName)
            txtemail.Items.Add(c.FieldName)
            txtuserid.Items.Add(c.FieldName)
            txtphoto.Items.Add(c.FieldName)
        Next

        GroupBoxAllFields.Enabled = True
        ' After the item lists are rebuilt, the stored field names are written back into the
        ' combos, so the saved choices stay shown.
        txtusername.Text = FormHome.LoginRegistrationConfig.UserNameField
        txtpassword.Text = FormHome.LoginRegistrationConfig.PasswordField
        txtemail.Text = FormHome.LoginRegistrationConfig.EmailField
        txtphoto.Text = FormHome.LoginRegistrationConfig.PhotoField
        txtuserid.Text = FormHome.LoginRegistrationConfig.UserIDField
    End Sub

    ''' <summary>
    ''' Registration and password reset both need an email column. Clearing the email unchecks and
    ''' locks registration, and choosing one re-checks it. Through the binding, that change reaches
    ''' AllowUserToRegister and decides whether Button1_Click creates or removes the account pages.
    ''' </summary>
    Private Sub txtemail_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles txtemail.SelectedIndexChanged
        If txtemail.Text = "" Then
            CheckboxPasswordreset.Enabled = False
            CheckBoxallowuserreg.Checked = False
            CheckBoxallowuserreg.Enabled = False
            GroupBox4.Enabled = False
        Else
            CheckboxPasswordreset.Enabled = True
            CheckBoxallowuserreg.Checked = True
            CheckBoxallowuserreg.Enabled = True
            GroupBox4.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Also runs when txtemail_SelectedIndexChanged changes the checkbox in code, so GroupBox1
    ''' follows the registration setting either way.
    ''' </summary>
    Private Sub CheckBox2_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CheckBoxallowuserreg.CheckedChanged
        If CheckBoxallowuserreg.Checked = True Then
            GroupBox1.Enabled = True
        Else
            GroupBox1.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Email verification and auto-login after registration exclude each other. Turning
    ''' verification on clears auto-login both in the config and on its checkbox, and locks that
    ''' checkbox until verification is turned off.
    ''' </summary>
    Private Sub txtregemailverification_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles txtregemailverification.CheckedChanged
        If txtregemailverification.Checked Then
            FormHome.LoginRegistrationConfig.AutoLoginRegistration = False
            CheckBoxLoginAfterRegistration.Checked = False
            CheckBoxLoginAfterRegistration.Enabled = False
            txtregemailverification.Checked = True
        Else
            CheckBoxLoginAfterRegistration.Enabled = True
        End If
    End Sub

End Class
