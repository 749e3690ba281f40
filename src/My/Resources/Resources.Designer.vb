Option Strict On
Option Explicit On


Namespace My.Resources
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),  _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()>  _
    Friend Module Resources
        
        Private resourceMan As Global.System.Resources.ResourceManager
        
        Private resourceCulture As Global.System.Globalization.CultureInfo
        
        '<summary>
        '  Returns the cached ResourceManager instance used by this class.
        '</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("VueRad.Resources", GetType(Resources).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property
        
        '<summary>
        '  Overrides the current thread's CurrentUICulture property for all
        '  resource lookups using this strongly typed resource class.
        '</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set
                resourceCulture = value
            End Set
        End Property
        
        Friend ReadOnly Property _001_youtube() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("001-youtube", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property _008_twitter() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("008-twitter", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property _009_tumblr() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("009-tumblr", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property _015_skype() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("015-skype", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property _033_google_plus() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("033-google-plus", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property _036_facebook() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("036-facebook", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property _57bZJHyk() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("57bZJHyk", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property about_48() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("about-48", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property Abstract2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Abstract2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property accept_database_24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("accept_database-24", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property accept_database_241() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("accept_database-241", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property accept_database_242() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("accept_database-242", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property add_column_24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("add_column-24", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property add_database_24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("add_database-24", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property add_database_48() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("add_database-48", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property add_property_24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("add_property-24", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property add_property_48() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("add_property-48", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property add_row_24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("add_row-24", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property add_user_48() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("add_user-48", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property addfolder48() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("addfolder48", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property address_book_48() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("address_book-48", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property administrative_tools_24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("administrative_tools-24", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property administrative_tools_48() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("administrative_tools-48", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property administrator_24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("administrator-24", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property administrator_48() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("administrator-48", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property aws() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("aws", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property binoculars_24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("binoculars-24", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property Buy_Now_Button() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Buy-Now-Button", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property BuyNow1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("BuyNow1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property camcorder_pro_24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("camcorder_pro-24", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property camcorder_pro_32() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("camcorder_pro-32", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property camcorder_pro_48() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("camcorder_pro-48", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property cancel_24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cancel-24", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property cancel_48() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cancel-48", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property checklist_24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("checklist-24", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property collaborator_48() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("collaborator-48", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property conference_24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("conference-24", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property conference_48() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("conference-48", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property connector2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("connector2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property connectore() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("connectore", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property copy_24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("copy-24", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property create_new_24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("create_new-24", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property createnew48() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("createnew48", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property css_24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("css-24", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property css_48() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("css-48", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property data_configuration_24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("data_configuration-24", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property data_encryption_24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("data_encryption-24", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property database_48() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("database-48", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property delete_sign_24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("delete_sign-24", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property delete_sign_48() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("delete_sign-48", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property devices() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("devices", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property document_48() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("document-48", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property documents_folder_48() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("documents_folder-48", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property domain_32() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("domain-32", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property down_24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("down-24", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property down_48() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("down-48", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property download() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("download", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property empty_trash_24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("empty_trash-24", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property error_48() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("error-48", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property expand_arrow_24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("expand_arrow-24", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property expand2_48() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("expand2-48", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property external_link_48() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("external_link-48", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property file_24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("file-24", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property flow_chart_24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flow_chart-24", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property folder_24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("folder-24", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property frame_24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("frame-24", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property full_trash_24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("full_trash-24", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property globe_24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("globe-24", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property globe48() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("globe48", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property grid_48() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("grid-48", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property home_48() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("home-48", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property img1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("img1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property img2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("img2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property info_24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("info-24", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property info_48() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("info-48", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property insert_table_24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("insert_table-24", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property internet_folder_24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("internet_folder-24", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property internet_folder_32() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("internet_folder-32", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property internet_folder_48() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("internet_folder-48", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property js_24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("js-24", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property js_48() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("js-48", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property left_32() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("left-32", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property linechart48() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("linechart48", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property link_24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("link-24", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property list_24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("list-24", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property list_241() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("list-241", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property lock_24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("lock-24", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property mbg1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("mbg1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property mbg2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("mbg2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property mbg3() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("mbg3", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property menu_24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("menu-24", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property money_transfer_48() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("money_transfer-48", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property newphpradlogo() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("newphpradlogo", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property next_32() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("next-32", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property numprevnext() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("numprevnext", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property numprevnext1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("numprevnext1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property ok_24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ok-24", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property ok_48() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ok-48", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property open_in_browser_48() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("open_in_browser-48", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property opened_folder_48() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("opened_folder-48", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property overview_pages_48() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("overview_pages-48", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property pagecount() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("pagecount", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property pagecount1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("pagecount1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property parallel_tasks_48() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("parallel_tasks-48", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property phpradlogo3() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("phpradlogo3", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property piechart48() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("piechart48", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property plus_24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("plus-24", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property plus_241() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("plus-241", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property plus48() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("plus48", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property previous_32() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("previous-32", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property prevnext() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("prevnext", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property prevonly() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("prevonly", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property puzzle_24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("puzzle-24", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property racism_48() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("racism-48", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property radarchart48() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("radarchart48", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property rating_32() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("rating-32", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property rating_48() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("rating-48", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property recordcount() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("recordcount", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property recordcount1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("recordcount1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property recordlimit() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("recordlimit", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property recordlimit1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("recordlimit1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property refresh_24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("refresh-24", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property report_card_24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("report_card-24", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property reviewer_48() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("reviewer-48", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property right_32() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("right-32", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property save_as_48() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("save_as-48", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property save48() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("save48", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property search_24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("search-24", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property serial_tasks_48() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("serial_tasks-48", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property settings_24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("settings-24", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property settings3_24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("settings3-24", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property settings48() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("settings48", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property showproperty48() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("showproperty48", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property sql_24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("sql-24", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property sql_server() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("sql-server", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property stok() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("stok", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property synchronize_24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("synchronize-24", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property system_task_24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("system_task-24", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property template_24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("template-24", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property todo_list_48() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("todo_list-48", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property top_navigation_toolbar_24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("top_navigation_toolbar-24", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property unlock_24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("unlock-24", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property up_24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("up-24", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property up_48() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("up-48", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property upload_48() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("upload-48", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property view_details_24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("view_details-24", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property view_details_48() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("view_details-48", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
