' Turns one dashboard component into the markup text of a generated Vue page. It does this by
' filling placeholders in text templates read from CodeViews and CodeSys. SetAllPageContent checks
' the component's CompType, casts Component to the matching type, substitutes that type's settings
' and appends the result. Row and Column hand their children to SetPageSectionComponent and
' SetPageColumnComponent, and TabPage calls SetAllPageContent again for each child of each page.
' Several branches also change shared state: CurrentWorkingActionPage's mixins and script,
' IncludeGoogleMap, includechartplugin, and the Vue data, watch and API filter lists filled
' through the AddTo helpers. Errors are logged rather than thrown.
Imports System.ComponentModel
Imports System.IO
Imports System.Net.Mail
Imports System.Runtime.InteropServices
Imports System.Text.RegularExpressions
Imports FastColoredTextBoxNS
Imports Microsoft.VisualBasic.PowerPacks
Imports MySql.Data.MySqlClient
Imports Newtonsoft.Json
Imports Npgsql

Partial Public Class FormHome
	Inherits Form

	''' <summary>
	''' Returns the markup for comp, or an empty string when its CompType matches no branch or the
	''' chosen branch decides to emit nothing. Each If tests CompType on its own, and comp is never
	''' reassigned, so at most one branch runs. isinformwizard and additionalprops are read only by
	''' the SubPage branch (add and edit pages) and by the TabPage panel template. The TabPage
	''' branch supplies them when it recurses into wizard steps. Any exception goes to Writelog, and
	''' whatever text was built up to that point still passes through ReplacePagePseudoIcons and is
	''' returned.
	''' </summary>
	Private Function SetAllPageContent(comp As DashboardComponents, Optional ByVal isinformwizard As Boolean = False, Optional ByVal additionalprops As String = "") As String
		Dim str = ""
		Try
			' The map branch does two jobs. It returns the filled map template, and it injects a
			' marker loader into CurrentWorkingActionPage.VueComponentScript. That script must
			' therefore already hold the googlemapmarkerloadfunction and
			' googlemappageinitstatments slots when this runs.
			If comp.CompType = "GoogleMap" Then
				Dim map As GoogleMap = comp.Component
				Dim _tempv = CStr(CodeViews("googlemap"))
				_tempv = ReplacePseudoCode(_tempv, "zoom", map.DefaultZoom, False, False)
				_tempv = ReplacePseudoCode(_tempv, "draggable", map.Draggable.ToString.ToLower, False, False)
				_tempv = ReplacePseudoCode(_tempv, "cssstyle", map.CSSStyle, False, False)
				' uiconfig lists only the controls that are switched off. Every entry after the
				' first starts with a comma, so when the map type control is shown the text can
				' begin with a stray comma, which the trim below removes.
				Dim uiconfig = ""
				If map.ShowMapTypeControl = False Then
					uiconfig &= "mapTypeControl:false"
				End If
				If map.ShowStreetViewControl = False Then
					uiconfig &= ", streetViewControl:false"
				End If
				If map.ShowZoomControl = False Then
					uiconfig &= ", zoomControl:false"
				End If
				If map.ShowFullScreenControl = False Then
					uiconfig &= ", fullscreenControl:false"
				End If
				' Example: with only street view and zoom hidden, uiconfig is ",
				' streetViewControl:false, zoomControl:false". Trimming spaces, then commas, then
				' spaces again gives "{ streetViewControl:false, zoomControl:false }". With every
				' control shown the result is "{  }", an empty options object.
				uiconfig = "{ " & uiconfig.Trim.Trim(",").Trim & " }"
				_tempv = ReplacePseudoCode(_tempv, "mapoptions", uiconfig, False, False)
				str &= _tempv
				' Both settings are shared state that is read elsewhere during generation. The
				' flag asks for the map include, and the mixin name is added to the current action
				' page's component mixins.
				IncludeGoogleMap = True
				CurrentWorkingActionPage.VueComponentMixins.Add("GoogleMapMixin")

				'add markers to map
				Dim marker = ""
				Dim latlng = ""
				Dim labelfield = ""
				Dim iconfield = ""
				Dim infocontent = ""
				If CurrentWorkingActionPage.Type.ToLower = "list" Then
					marker = CStr(CodeSys("googlemapmarkerslistinit"))
				Else
					marker = CStr(CodeSys("googlemapmarkerslistinit"))
				End If

				' Coordinates win over an address, and both latitude and longitude fields must be
				' set to use them. With only an address field, the marker gets a fixed starting
				' position, and a geocodeAddress call on the record's address is placed in the
				' geocodecall slot. With neither, latlng stays empty.
				If map.LatitudeField <> "" And map.LongitudeField <> "" Then
					' "data." makes the field refer to each record in the generated script. For
					' example, fields lat and lng give "{lat: data.lat, lng: data.lng }".
					latlng = "{lat: data." & map.LatitudeField & ", lng: data." & map.LongitudeField & " }"
				ElseIf map.AddressField <> "" Then
					latlng = "{lat: 5.559256, lng: -0.275351}"
					marker = ReplacePseudoCode(marker, "geocodecall", "this.geocodeAddress(data." & map.AddressField & ",marker)", False, False)
				End If

				' Label, icon and info content each fall back to the script literal '' so that
				' every slot receives an expression even when the setting is blank.
				If map.MarkerLabelField <> "" Then
					labelfield = "data." & map.MarkerLabelField
				Else
					labelfield = "''"
				End If

				If map.MarkerIcon <> "" Then
					iconfield = map.MarkerIcon
				Else
					iconfield = "''"
				End If
				If map.InfoWindowContent <> "" Then
					infocontent = map.InfoWindowContent
				Else
					infocontent = "''"
				End If
				' The marker template is filled first, then pasted whole into the page script, and
				' a setMapMarkers call is added to the page's init statements so the markers load
				' when the page starts.
				marker = ReplacePseudoCode(marker, "position", latlng, False, False)
				marker = ReplacePseudoCode(marker, "label", labelfield, False, False)
				marker = ReplacePseudoCode(marker, "image", iconfield, False, False)
				marker = ReplacePseudoCode(marker, "infocontent", infocontent, False, False)
				CurrentWorkingActionPage.VueComponentScript = ReplacePseudoCode(CurrentWorkingActionPage.VueComponentScript, "googlemapmarkerloadfunction", marker, False, False)
				CurrentWorkingActionPage.VueComponentScript = ReplacePseudoCode(CurrentWorkingActionPage.VueComponentScript, "googlemappageinitstatments", "this.setMapMarkers()", False, False)

			End If
			' Rows and columns that have no child components add nothing. Otherwise their own
			' helpers render the children.
			If comp.CompType = "Row" Then
				Dim row As PageSectionsComponents = comp.Component
				If row.Components.Count > 0 Then
					str &= SetPageSectionComponent(row)
				End If
			End If
			If comp.CompType = "Column" Then
				Dim col As SectionsColumnsComponents = comp.Component
				If col.Components.Count > 0 Then
					str &= SetPageColumnComponent(col)
				End If
			End If
			' One loop renders every grouped display. DisplayAs picks both the outer template
			' ("<displayas>group") and the per-page template ("<displayas>panel"). For example,
			' DisplayAs "FormWizard" reads "formwizardgroup" and "formwizardpanel".
			If comp.CompType = "TabPage" Then
				Dim tabcontainer As TabPageComponent = comp.Component
				If tabcontainer.Pages.Count > 0 Then
					' The group template is fetched before the loop, but it is only filled and
					' emitted if the pages produce any text.
					Dim allpagescontainer = CStr(CodeViews(tabcontainer.DisplayAs.ToLower & "group"))

					Dim allpages = ""
					Dim pagecount = 1
					Dim isfromwizard = False
					If tabcontainer.DisplayAs = "FormWizard" Then
						isfromwizard = True
					End If
					For Each _t As TabPage In tabcontainer.Pages
						Dim pagecontainer = CStr(CodeViews(tabcontainer.DisplayAs.ToLower & "panel"))

						Dim nextbutton = ""
						Dim pagecontent = ""

						' A wizard step is scanned for an add or edit subpage. The scan stops at
						' the first one found, and such a step is then left without the generic
						' next button.
						Dim hadactioncompnent = False
						If isfromwizard Then
							For Each _c2 As DashboardComponents In _t.Components
								If _c2.CompType = "SubPage" Then
									Dim subpage As PageComponent = _c2.Component
									If subpage.ActPage.Type.ToLower = "add" Or subpage.ActPage.Type.ToLower = "edit" Then
										hadactioncompnent = True
										Exit For
									End If
								End If
							Next
						End If

						' Only wizard steps get the next button.
						If isfromwizard And hadactioncompnent = False Then
							nextbutton = CStr(CodeViews("wizardnextbtn"))
						End If

						'add tab page content
						For Each _c As DashboardComponents In _t.Components
							Dim cprop = ""
							If isfromwizard Then
								If _t.SubmitOnNext Then
									cprop = " submit-action=""submitandmovenext"""
								Else
									cprop = " submit-action=""movenext"""
								End If
								cprop &= " submitbuttontext=""" & _t.NextButtonText & """"
							End If
							Dim pcontent = SetAllPageContent(_c, isfromwizard, cprop)
							pagecontent &= pcontent
						Next
						' The next button follows the step's components, once per step. Steps
						' holding an add or edit subpage get none.
						pagecontent &= nextbutton
						' The panel template is filled from the page's settings. headertext reuses
						' ButtonText, so a tab caption and an accordion header show the same text.
						pagecontainer = ReplacePseudoCode(pagecontainer, "modalbuttontext", _t.ModalButtonText, False, False)
						pagecontainer = ReplacePseudoCode(pagecontainer, "buttontext", _t.ButtonText, False, False)
						pagecontainer = ReplacePseudoCode(pagecontainer, "buttonclass", _t.ModalButtonClass, False, False)
						pagecontainer = ReplacePseudoCode(pagecontainer, "headertext", _t.ButtonText, False, False)
						' The test is a substring match, so any wrapper class containing "card"
						' selects card-header. Every other class gets page-header.
						If _t.AccordionWrapperClass.Contains("card") Then
							pagecontainer = ReplacePseudoCode(pagecontainer, "wrapperclasscardheader", "card-header", False, False)
						Else
							pagecontainer = ReplacePseudoCode(pagecontainer, "wrapperclasscardheader", "page-header", False, False)
						End If
						pagecontainer = ReplacePseudoCode(pagecontainer, "wrapperclass", _t.AccordionWrapperClass, False, False)
						pagecontainer = ReplacePseudoCode(pagecontainer, "backdrop", _t.ModalBackdrop.ToString.ToLower, False, False)
						' Both size and width take ModalSizeOrWidth. Which slot the panel template
						' actually contains decides how that value is used.
						pagecontainer = ReplacePseudoCode(pagecontainer, "size", _t.ModalSizeOrWidth, True, False)
						pagecontainer = ReplacePseudoCode(pagecontainer, "width", _t.ModalSizeOrWidth, False, False)
						pagecontainer = ReplacePseudoCode(pagecontainer, "okaytext", _t.ModalOkayButtonText, False, False)
						pagecontainer = ReplacePseudoCode(pagecontainer, "canceltext", _t.ModalCancelButtonText, False, False)
						' content receives this page's rendered children followed by the next
						' button, if the page has one.
						pagecontainer = ReplacePseudoCode(pagecontainer, "content", pagecontent, False, False)
						' number is the 1-based position of the page within this container.
						pagecontainer = ReplacePseudoCode(pagecontainer, "number", CStr(pagecount), False, False)
						' Double quotes inside the icon markup are swapped for single quotes, and
						' a trailing space separates the icon from the text that follows it.
						pagecontainer = ReplacePseudoCode(pagecontainer, "icon", _t.ButtonIcon.Replace("""", "'") & " ", False, False)
						' additionalprops is the value passed into this call, meaning it comes
						' from an enclosing wizard. It is not the cprop built for this container's
						' own children.
						pagecontainer = ReplacePseudoCode(pagecontainer, "additionalprops", additionalprops, False, False)
						pagecontainer = ReplacePseudoCode(pagecontainer, "stepnextbutton", _t.NextButtonText, False, False)
						' When SubmitOnNext is off, the submit-action placeholder is not replaced
						' here.
						If _t.SubmitOnNext Then
							pagecontainer = ReplacePseudoCode(pagecontainer, "submit-action", "submitandmovenext", False, False)
						End If
						' Each page gets its own name from its place: Modal1, Modal2 and so on.
						Dim modalname = "Modal" & CStr(pagecount)
						pagecontainer = ReplacePseudoCode(pagecontainer, "modalname", modalname, False, False)

						' This runs after all per-page substitutions, and whatever the regex
						' matches is removed. Any per-page value must therefore be substituted
						' above this line, or it will not reach the output.
						pagecontainer = regReplacePseudoCode.Replace(pagecontainer, "")

						allpages &= pagecontainer

						pagecount += 1

					Next

					' The group header settings are applied only when at least one page produced
					' text.
					If allpages <> "" Then
						allpagescontainer = ReplacePseudoCode(allpagescontainer, "wizardtitle", tabcontainer.HeaderTitle, False, False)
						allpagescontainer = ReplacePseudoCode(allpagescontainer, "wizardsubtitle", tabcontainer.HeaderSubTitle, False, False)

						' shape takes the lower-cased WizardStyle, and vertical takes the
						' lower-cased TabOrientation.
						allpagescontainer = ReplacePseudoCode(allpagescontainer, "shape", tabcontainer.WizardStyle.ToLower, False, False)

						' The pills, justified and card slots are filled only when their option is
						' on. When it is off, those placeholders are not replaced here.
						If tabcontainer.NavType.ToLower = "nav-pills" Then
							allpagescontainer = ReplacePseudoCode(allpagescontainer, "pills", "pills", False, False)
						End If
						If tabcontainer.Justfied Then
							allpagescontainer = ReplacePseudoCode(allpagescontainer, "justified", "nav-fill", False, False)
						End If
						If tabcontainer.Card Then
							allpagescontainer = ReplacePseudoCode(allpagescontainer, "card", "card", False, False)
						End If

						allpagescontainer = ReplacePseudoCode(allpagescontainer, "vertical", tabcontainer.TabOrientation.ToLower, False, False)
						allpagescontainer = ReplacePseudoCode(allpagescontainer, "allcontent", allpages, False, False)
						allpagescontainer = ReplacePseudoCode(allpagescontainer, "wizardtitle", tabcontainer.HeaderTitle, False, False)
						allpagescontainer = ReplacePseudoCode(allpagescontainer, "wizardsubtitle", tabcontainer.HeaderSubTitle, False, False)
						' ThemeColor becomes HTML color text in lower case: a color name for known
						' colors, otherwise hex. For example, RGB 52,152,219 gives "#3498db".
						allpagescontainer = ReplacePseudoCode(allpagescontainer, "color", ColorTranslator.ToHtml(tabcontainer.ThemeColor).ToLower, False, False)

						str &= allpagescontainer
					End If

				End If
			End If

			' AddComponentModelCountFunction registers the count function for this component
			' before its view is built. A ProgressStyle containing "Radial" uses the progress
			' view; anything else uses the plain count view.
			If comp.CompType = "RecordCount" Then
				Dim rec As RecordCountComponent = comp.Component
				AddComponentModelCountFunction(rec)
				' The display style defaults to "alert" and is lower-cased when set.
				Dim tstyle = "alert"
				If rec.DisplayStyle <> "" Then
					tstyle = rec.DisplayStyle.ToLower
				End If
				Dim _tempv = ""
				If rec.ProgressStyle.Contains("Radial") Then
					_tempv = CStr(CodeViews("record_progress_view"))
				Else
					_tempv = CStr(CodeViews("record_count_view"))
				End If
				' A style containing "Flex" gets the flex layout with a diameter of 60. Every
				' other style gets the box layout with a diameter of 90.
				If rec.ProgressStyle.Contains("Flex") Then
					_tempv = ReplacePseudoCode(_tempv, "layout", "flex", False, False)
					_tempv = ReplacePseudoCode(_tempv, "diameter", ":diameter=""60""", False, False)
				Else
					_tempv = ReplacePseudoCode(_tempv, "layout", "box", False, False)
					_tempv = ReplacePseudoCode(_tempv, "diameter", ":diameter=""90""", False, False)
				End If

				' An empty Link falls back to "#".
				Dim link = "#"
				Dim routep = ""
				If rec.Link <> "" Then
					link = rec.Link
				End If

				_tempv = ReplacePseudoCode(_tempv, "icon", rec.Icon, False, False)
				_tempv = ReplacePseudoCode(_tempv, "title", rec.Title, False, False)
				_tempv = ReplacePseudoCode(_tempv, "name", rec.Name, False, False)
				_tempv = ReplacePseudoCode(_tempv, "link", link, False, False)
				' Prefix and suffix are substituted only when they are set. They are among the few
				' calls here that pass True as the fourth argument.
				If rec.ValuePrefix <> "" Then
					_tempv = ReplacePseudoCode(_tempv, "prefix", rec.ValuePrefix, True, False)
				End If
				If rec.ValueSuffix <> "" Then
					_tempv = ReplacePseudoCode(_tempv, "suffix", rec.ValueSuffix, True, False)
				End If
				' progressmax is added as a bound prop whenever ProgressStyle is anything other
				' than exactly "None". For example, a maximum of 100 gives ':progressmax="100"'.
				If rec.ProgressStyle <> "None" Then
					_tempv = ReplacePseudoCode(_tempv, "progressmax", ":progressmax=""" & CStr(rec.ProgressMaxValue) & """", False, False)
				End If
				_tempv = ReplacePseudoCode(_tempv, "desc", rec.Description, False, False)
				_tempv = ReplacePseudoCode(_tempv, "animateclass", rec.AnimateClass, False, False)
				_tempv = ReplacePseudoCode(_tempv, "cssstyle", tstyle, False, False)
				_tempv = ReplacePseudoCode(_tempv, "variant", rec.CssClass, False, False)
				str &= _tempv
			End If

			' A main page component produces markup only when IncludePage is set. It then fills in
			' the enter animation and the wrapper class.
			If comp.CompType = "MainPage" Then
				Dim mpage As MainPageComponent = comp.Component
				If mpage.IncludePage Then
					Dim _tempv = CStr(CodeViews("mainpage_include_view"))
					_tempv = ReplacePseudoCode(_tempv, "enterclass", mpage.PageEnterAnimation, False, False)
					_tempv = ReplacePseudoCode(_tempv, "wrapperclass", mpage.WrapperClass, False, False)
					str &= _tempv
				End If
			End If

			If comp.CompType = "SearchField" Then
				Dim search As SearchComponent = comp.Component
				Dim _tempv = CStr(CodeViews("searchcomponent"))

				' The placeholder text goes through SetDefaultHtmlTranslation under the key
				' "search_placeholder", with no extra name part.
				_tempv = ReplacePseudoCode(_tempv, "placeholder", SetDefaultHtmlTranslation("search_placeholder", search.Placeholder, ""), False, False)

				str &= _tempv
			End If

			' A button becomes either a routed link or, when OpenAsModal is set, a modal that
			' loads a page component. The path is first normalised to a single leading slash: "
			' /orders/list/ " becomes "/orders/list".
			If comp.CompType = "Button" Then
				Dim btn As ButtonComponent = comp.Component

				Dim pathstr = CStr(CodeViews("buttoncomponent"))
				' On list pages the v-if ties the button to the list's addbutton flag. The modal
				' branch reloads its own template, so this v-if survives only for non-modal
				' buttons.
				If CurrentWorkingActionPage.Type.ToLower = "list" And btn.IncludeIfAddbutton Then
					pathstr = ReplacePseudoCode(pathstr, "ifaddbutton", "v-if=""addbutton""", False, False)
				End If

				Dim link = "/" & btn.LinkPath.Trim.Trim("/")
				If btn.OpenAsModal Then
					pathstr = CStr(CodeViews("buttoncomponentmodal"))

					Dim modalcomppath = ""
					Dim propstr = ""
					' A path with at least two segments names the modal component: the first
					' segment in lower case plus the second in proper case. For example,
					' "/Orders/LIST" gives "ordersList". Any further segments are ignored.
					If link.Trim.Trim("/").Contains("/") Then
						Dim pathparsed = link.Trim.Trim("/").Split("/")
						modalcomppath = pathparsed.First.ToLower & StrConv(pathparsed.ElementAt(1).ToLower, VbStrConv.ProperCase)
						pathstr = ReplacePseudoCode(pathstr, "path", modalcomppath, False, False)
						propstr = ""
						' The props are built as script object entries. A FilterValue starting
						' with ":" is a script expression and is inserted bare, with colons
						' trimmed from both ends. A value without a leading quote is wrapped in
						' single quotes, and an already quoted value is used as is. For example,
						' FilterBy customerid with ":row.id" gives "customerid: row.id".
						If btn.FilterBy <> "" Then
							propstr = btn.FilterBy & ": "
							If btn.FilterValue.Trim.StartsWith(":") Then
								propstr &= btn.FilterValue.Trim.Trim(":")
							ElseIf btn.FilterValue.Trim.StartsWith("'") = False Then
								propstr &= "'" & btn.FilterValue & "'"
							Else
								propstr &= btn.FilterValue
							End If
						End If
						If btn.OrderyBy <> "" Then
							propstr &= ", sortby: '" & btn.OrderyBy & "'"
						End If

						' RecordID is inserted as an expression after its colons are trimmed. For
						' example, ":row.id" gives ", id: row.id".
						If btn.RecordID <> "" Then
							propstr &= ", id: " & btn.RecordID.Trim.Trim(":") & ""
						End If

						If btn.OrderType <> "" Then
							propstr &= ", sorttype: '" & btn.OrderType.ToLower & "'"
						End If

						' Any leading or trailing commas are trimmed and exactly one comma is put
						' back in front, so the props can follow whatever the template already
						' holds. This also works when FilterBy is empty and propstr starts with ",
						' sortby".
						If propstr <> "" Then
							propstr = ", " & propstr.Trim.Trim(",")
							pathstr = ReplacePseudoCode(pathstr, "props", propstr, False, False)
						End If
					Else
						' With a single segment, the whole lower-cased link, including its leading
						' slash, is used as the component path.
						modalcomppath = link.ToLower

						pathstr = ReplacePseudoCode(pathstr, "path", modalcomppath, False, False)
					End If

				Else

					' Without a modal, the link becomes a quoted script string expression. A ":"
					' filter value closes the string and concatenates the expression. For example,
					' "/orders" with FilterBy status, FilterValue ":s" and OrderyBy date ends up
					' as "'/orders/status/' + s + '?sortby=date'".
					If btn.FilterBy <> "" Then
						link &= "/" & btn.FilterBy & "/"
						If btn.FilterValue.Trim.StartsWith(":") Then
							link &= "' + " & btn.FilterValue.Trim.Trim(":")
						Else
							link &= btn.FilterValue.Trim
						End If
					End If

					' After an expression, the query string must start a new quoted piece with " +
					' '". Otherwise it is simply appended inside the still-open string. Either
					' way, the closing quote is added once at the end.
					If btn.OrderyBy <> "" Then
						If link.Contains("' +") Then
							link &= " + '?sortby=" & btn.OrderyBy
						Else
							link &= "?sortby=" & btn.OrderyBy
						End If
						If btn.OrderType <> "" Then
							link &= "&sorttype=" & btn.OrderType.ToLower
						End If
						link &= "'"
					Else
						' With no sort, a closing quote is needed only when the string is still
						' open. After " + expression" the string was already closed before the
						' concatenation. For example, "/orders/status/open" becomes
						' "'/orders/status/open'".
						If link.Contains("' +") = False Then
							link &= "'"
						End If
					End If

					' The opening quote goes in last, so every path above is written without it.
					If link.StartsWith("'") = False Then
						link = "'" & link
					End If

					pathstr = ReplacePseudoCode(pathstr, "path", link, False, False)
				End If

				' The translation key's name part is LinkPath with slashes replaced by
				' underscores, so buttons that share a path share a key.
				pathstr = ReplacePseudoCode(pathstr, "text", SetDefaultHtmlTranslation("btn", btn.Text, btn.LinkPath.Replace("/", "_")), False, False)
				pathstr = ReplacePseudoCode(pathstr, "class", btn.ButtonClass, False, False)
				pathstr = ReplacePseudoCode(pathstr, "icon", btn.Icon, False, False)
				str &= pathstr
			End If

			' IsSqlQuery decides the template. A SQL datasource uses the full select component,
			' with the placeholder set as a tag prop. Any other datasource uses the simple select,
			' with the placeholder substituted into the text.
			If comp.CompType = "SelectField" Then
				Dim select1 As SelectFieldComponent = comp.Component
				Dim selectview = ""
				'check if datasource comes from sql query or other datasource
				If IsSqlQuery(select1.Datasource) Then
					selectview = CStr(CodeViews("selectcomponent"))

					SetVueComponentTagProp(selectview, "placeholder", "placeholder", SetDefaultHtmlTranslation("select_placeholder", select1.Placeholder, ""))

				Else
					selectview = CStr(CodeViews("simpleselectcomponent"))
					selectview = ReplacePseudoCode(selectview, "placeholder", SetDefaultHtmlTranslation("select_placeholder", select1.Placeholder, ""), False, False)
				End If
				' BuildDataComponentTag binds the datasource, field and table into the tag. Its
				' last argument is False here but True for the choice, drop-down and nav lists.
				BuildDataComponentTag(selectview, select1.Datasource, select1.FieldName, select1.TableName, False)
				selectview = ReplacePseudoCode(selectview, "wrapperclass", select1.WrapperClass, False, False)

				' The title block is inserted only when Label is set.
				If select1.Label <> "" Then
					Dim _tempv2 = CStr(CodeViews("anycomponenttitle"))
					_tempv2 = ReplacePseudoCode(_tempv2, "text", select1.Label, False, False)
					selectview = ReplacePseudoCode(selectview, "title", _tempv2, False, False)
				End If
				If select1.WrapperClass.Contains("card") Then
					selectview = ReplacePseudoCode(selectview, "wrapperheaderclass", "card-header", False, False)
					selectview = ReplacePseudoCode(selectview, "wrappertitleclass", "card-title", False, False)
					selectview = ReplacePseudoCode(selectview, "wrapperbodyclass", "card-body", False, False)
				Else
					selectview = ReplacePseudoCode(selectview, "wrapperheaderclass", "page-header", False, False)
				End If
				' With a field name the select becomes a page filter. It gets a v-model, an
				' empty-string Vue data entry, a watcher, and an API filter using "=" on the
				' table-qualified column. Without a field name none of these are registered.
				If select1.FieldName <> "" Then
					SetComponetVModelName(selectview, select1.FieldName)

					AddToVueDataList(select1.FieldName, "''")
					AddToVueSingleWatchList(select1.FieldName, "vuewatchfunction", select1.SingleFilter, select1.FilterResultText)
					AddToApiFilterList(select1.FieldName, SetDBFieldNameWithTable(select1.FieldName), "=", "dbfilterrequest")
				End If
				str &= selectview
			End If

			' A date field uses the date component. Its placeholder is set as a tag prop under the
			' "select_placeholder" translation key.
			If comp.CompType = "DateField" Then
				Dim datefield As DateFieldComponent = comp.Component
				Dim selectview = CStr(CodeViews("datecomponent"))
				SetVueComponentTagProp(selectview, "placeholder", "placeholder", SetDefaultHtmlTranslation("select_placeholder", datefield.Placeholder, ""))
				selectview = ReplacePseudoCode(selectview, "wrapperclass", datefield.WrapperClass, False, False)

				Dim fieldformat = ""
				' DateFormat sets four things together. "TimeOnly" stores H:i:S, shows H:i and
				' hides the calendar. "DateOnly" stores Y-m-d with no time. Any other value stores
				' and shows both date and time.
				If datefield.DateFormat = "TimeOnly" Then
					fieldformat = "H:i:S"
					selectview = ReplacePseudoCode(selectview, "enabletime", "true", False, False)
					selectview = ReplacePseudoCode(selectview, "altformat", "H:i", False, False)
					selectview = ReplacePseudoCode(selectview, "nocalender", "true", False, False)
				ElseIf datefield.DateFormat = "DateOnly" Then
					fieldformat = "Y-m-d"
					selectview = ReplacePseudoCode(selectview, "enabletime", "false", False, False)
					selectview = ReplacePseudoCode(selectview, "altformat", "M j, Y", False, False)
					selectview = ReplacePseudoCode(selectview, "nocalender", "false", False, False)
				Else
					fieldformat = "Y-m-d H:i:S"
					selectview = ReplacePseudoCode(selectview, "enabletime", "true", False, False)
					selectview = ReplacePseudoCode(selectview, "altformat", "M j, Y - H:i", False, False)
					selectview = ReplacePseudoCode(selectview, "nocalender", "false", False, False)
				End If
				selectview = ReplacePseudoCode(selectview, "format", fieldformat, False, False)
				selectview = ReplacePseudoCode(selectview, "inline", datefield.InlineDisplay.ToString.ToLower, False, False)
				selectview = ReplacePseudoCode(selectview, "mode", datefield.DateMode.ToLower, False, False)
				Dim _tempv2 = CStr(CodeViews("anycomponenttitle"))
				_tempv2 = ReplacePseudoCode(_tempv2, "text", datefield.Label, False, False)
				selectview = ReplacePseudoCode(selectview, "title", _tempv2, False, False)
				If datefield.WrapperClass.Contains("card") Then
					selectview = ReplacePseudoCode(selectview, "wrapperheaderclass", "card-header", False, False)
					selectview = ReplacePseudoCode(selectview, "wrappertitleclass", "card-title", False, False)
					selectview = ReplacePseudoCode(selectview, "wrapperbodyclass", "card-body", False, False)
				Else
					selectview = ReplacePseudoCode(selectview, "wrapperheaderclass", "page-header", False, False)
				End If
				If datefield.FieldName <> "" Then
					SetComponetVModelName(selectview, datefield.FieldName)

					AddToVueDataList(datefield.FieldName, "''")
					' The SQL wrapper is DATE when DateFormat contains "Date" and TIME otherwise.
					' For example, "TimeOnly" filters on TIME(column) and "DateOnly" filters on
					' DATE(column).
					Dim timedfunc = "DATE"
					If datefield.DateFormat.Contains("Date") = False Then
						timedfunc = "TIME"
					End If
					' DateMode picks the watcher and the filter. "single" uses the configured
					' Comparator and "multiple" uses IN. "range" registers two filters named
					' <field>startdate and <field>enddate, with >= and <=; for example, field
					' created gives createdstartdate and createdenddate. Any other mode gets a
					' data entry but no watcher or filter.
					If datefield.DateMode.ToLower = "single" Then
						AddToVueSingleWatchList(datefield.FieldName, "vuewatchfunction", datefield.SingleFilter, datefield.FilterResultText)
						AddToApiFilterList(datefield.FieldName, timedfunc & "(" & SetDBFieldNameWithTable(datefield.FieldName) & ")", datefield.Comparator, "dbfilterrequest")
					ElseIf datefield.DateMode.ToLower = "multiple" Then
						AddToVueSingleWatchList(datefield.FieldName, "vuemultipledatewatchfunction", datefield.SingleFilter, datefield.FilterResultText)
						AddToApiFilterList(datefield.FieldName, timedfunc & "(" & SetDBFieldNameWithTable(datefield.FieldName) & ")", "IN", "dbfilterrequestwithINclause")
					ElseIf datefield.DateMode.ToLower = "range" Then
						AddToVueSingleWatchList(datefield.FieldName, "vuedaterangewatchfunction", datefield.SingleFilter, datefield.FilterResultText)
						AddToApiFilterList(datefield.FieldName & "startdate", timedfunc & "(" & SetDBFieldNameWithTable(datefield.FieldName) & ")", ">=", "dbfilterrequest")
						AddToApiFilterList(datefield.FieldName & "enddate", timedfunc & "(" & SetDBFieldNameWithTable(datefield.FieldName) & ")", "<=", "dbfilterrequest")
					End If

				End If
				str &= selectview
			End If

			If comp.CompType = "RangeField" Then
				Dim ran As RangeFieldComponent = comp.Component

				' A range field renders a slider. Its min, max, interval and fixed values are set
				' as bound props, written as number or boolean text.
				Dim rangeview = CStr(CodeViews("rangecomponent"))
				rangeview = ReplacePseudoCode(rangeview, "wrapperclass", ran.WrapperClass, False, False)

				Dim _tempv2 = CStr(CodeViews("anycomponenttitle"))
				_tempv2 = ReplacePseudoCode(_tempv2, "text", ran.Label, False, False)
				rangeview = ReplacePseudoCode(rangeview, "title", _tempv2, False, False)

				If ran.WrapperClass.Contains("card") Then
					rangeview = ReplacePseudoCode(rangeview, "wrapperheaderclass", "card-header", False, False)
					rangeview = ReplacePseudoCode(rangeview, "wrappertitleclass", "card-title", False, False)
					rangeview = ReplacePseudoCode(rangeview, "wrapperbodyclass", "card-body", False, False)
				Else
					rangeview = ReplacePseudoCode(rangeview, "wrapperheaderclass", "page-header", False, False)
				End If
				SetVueComponentTagProp(rangeview, "min", ":min", CStr(ran.MinValue))
				SetVueComponentTagProp(rangeview, "max", ":max", CStr(ran.MaxValue))
				SetVueComponentTagProp(rangeview, "interval", ":interval", CStr(ran.Interval))
				SetVueComponentTagProp(rangeview, "fixed", ":fixed", ran.FixedSelection.ToString.ToLower)
				' Height and width are set only when they are positive. Zero leaves the
				' component's own sizing in place.
				If ran.Height > 0 Then
					SetVueComponentTagProp(rangeview, "height", ":height", ran.Height.ToString.ToLower)
				End If
				If ran.Width > 0 Then
					SetVueComponentTagProp(rangeview, "width", ":width", ran.Width.ToString.ToLower)
				End If
				' The tooltip background is the configured Color as HTML color text, placed in a
				' bound style object.
				Dim tooltipbgcolor = ColorTranslator.ToHtml(ran.Color)
				SetVueComponentTagProp(rangeview, "bgstyle", ":bg-style", "{backgroundColor: '" & tooltipbgcolor & "'}")

				' Piecewise dots are 12px when the slider is vertical. Otherwise they are twice
				' the slider height, so a height of 4 gives 8px dots and a height of 0 gives 0px.
				If ran.ShowLabel Then
					Dim px = 12
					If ran.VerticalMode = False Then
						px = ran.Height * 2
					End If
					SetVueComponentTagProp(rangeview, "piecewisestyle", ":piecewise-style", "{backgroundColor: '#ccc', width: '" & CStr(px) & "px', height: '" & CStr(px) & "px'}")
					SetVueComponentTagProp(rangeview, "piecewiseactivestyle", ":piecewise-active-style", "{backgroundColor: '#3498db'}")
					SetVueComponentTagProp(rangeview, "piecewiselabel", ":piecewise-label", "true")
					SetVueComponentTagProp(rangeview, "piecewise", ":piecewise", "true")
					SetVueComponentTagProp(rangeview, "labelactivestyle", ":label-active-style", "{color: '#3498db'}")
				End If

				If ran.VerticalMode Then
					SetVueComponentTagProp(rangeview, "direction", "direction", "vertical")
				End If

				If ran.FieldName <> "" Then
					SetComponetVModelName(rangeview, ran.FieldName)

					Dim defaults = ran.DefaultSelected
					' A double range stores an array and filters on both ends. An empty default
					' becomes "[0,10]". The filters <field>start and <field>end use >= and <= on
					' the same column.
					If ran.DoubleRange Then
						If defaults = "" Then
							defaults = "0,10"
						End If
						AddToVueDataList(ran.FieldName, "[" & defaults & "]")
						AddToVueSingleWatchList(ran.FieldName, "vuedoublerangewatchfunction", ran.SingleFilter, ran.FilterResultText)
						AddToApiFilterList(ran.FieldName & "start", SetDBFieldNameWithTable(ran.FieldName), ">=", "dbfilterrequest")
						AddToApiFilterList(ran.FieldName & "end", SetDBFieldNameWithTable(ran.FieldName), "<=", "dbfilterrequest")
					Else
						' A single range uses DefaultSelected as written as the initial data
						' expression, and filters with SingleRangeComparator.
						AddToVueDataList(ran.FieldName, defaults)
						AddToVueSingleWatchList(ran.FieldName, "vuesinglerangewatchfunction", ran.SingleFilter, ran.FilterResultText)
						AddToApiFilterList(ran.FieldName, SetDBFieldNameWithTable(ran.FieldName), ran.SingleRangeComparator, "dbfilterrequest")
					End If

				End If
				str &= rangeview
			End If

			' A checkbox list becomes a multi-value filter. Its selections are matched with an IN
			' clause through the "dbfilterrequestwithINclause" request template.
			If comp.CompType = "MultiChoiceField" Then
				Dim checklist As MultiChoiceListComponent = comp.Component
				Dim _tempv1 = CStr(CodeViews("checkboxlistcomponent"))
				BuildDataComponentTag(_tempv1, checklist.Datasource, checklist.FieldName, checklist.TableName, True)
				_tempv1 = ReplacePseudoCode(_tempv1, "wrapperclass", checklist.WrapperClass, False, False)
				SetVueComponentTagProp(_tempv1, "checkclass", "checkclass", checklist.CheckboxClass)
				SetVueComponentTagProp(_tempv1, "btnvertical", ":btnvertical", checklist.ButtonGroupVertical.ToString.ToLower)
				SetVueComponentTagProp(_tempv1, "btnvariant", "btnvariant", checklist.ButtonGroupVariant)
				_tempv1 = ReplacePseudoCode(_tempv1, "isbutton", checklist.DisplayAsButtonGroup.ToString.ToLower, False, False)

				Dim _tempv2 = CStr(CodeViews("anycomponenttitle"))
				_tempv2 = ReplacePseudoCode(_tempv2, "text", checklist.Label, False, False)
				_tempv1 = ReplacePseudoCode(_tempv1, "title", _tempv2, False, False)

				If checklist.WrapperClass.Contains("card") Then
					_tempv1 = ReplacePseudoCode(_tempv1, "wrapperheaderclass", "card-header", False, False)
					_tempv1 = ReplacePseudoCode(_tempv1, "wrappertitleclass", "card-title", False, False)
					_tempv1 = ReplacePseudoCode(_tempv1, "wrapperbodyclass", "card-body", False, False)
				Else
					_tempv1 = ReplacePseudoCode(_tempv1, "wrapperheaderclass", "page-header", False, False)
				End If
				If checklist.FieldName <> "" Then
					' The filter message is added only when FilterResultText is set. It is built
					' from the CodeSys "filterMsgSet" template and placed in the filtertextmsg
					' slot.
					If checklist.FilterResultText <> "" Then
						Dim msgstr = CStr(CodeSys("filterMsgSet"))
						msgstr = ReplacePseudoCode(msgstr, "filtermsgtext", checklist.FilterResultText, False, False)
						_tempv1 = ReplacePseudoCode(_tempv1, "filtertextmsg", msgstr, False, False)
					End If

					SetComponetVModelName(_tempv1, checklist.FieldName)

					AddToVueDataList(checklist.FieldName, "''")
					AddToVueSingleWatchList(checklist.FieldName, "vuemultichoicewatchfunction", checklist.SingleFilter, checklist.FilterResultText)
					AddToApiFilterList(checklist.FieldName, SetDBFieldNameWithTable(checklist.FieldName), "IN", "dbfilterrequestwithINclause")
				End If
				str &= _tempv1
			End If

			' A radio list is built like the checkbox list. It has a single value, so it uses the
			' plain watcher and an "=" filter.
			If comp.CompType = "SingleChoiceField" Then
				Dim radiolist As SingleChoiceListComponent = comp.Component
				Dim _tempv1 = CStr(CodeViews("radiobuttonlistcomponent"))
				BuildDataComponentTag(_tempv1, radiolist.Datasource, radiolist.FieldName, radiolist.TableName, True)
				_tempv1 = ReplacePseudoCode(_tempv1, "wrapperclass", radiolist.WrapperClass, False, False)
				SetVueComponentTagProp(_tempv1, "checkclass", "checkclass", radiolist.CheckboxClass)
				SetVueComponentTagProp(_tempv1, "btnvertical", ":btnvertical", radiolist.ButtonGroupVertical.ToString.ToLower)
				SetVueComponentTagProp(_tempv1, "btnvariant", "btnvariant", radiolist.ButtonGroupVariant)

				Dim _tempv2 = CStr(CodeViews("anycomponenttitle"))
				_tempv2 = ReplacePseudoCode(_tempv2, "text", radiolist.Label, False, False)
				_tempv1 = ReplacePseudoCode(_tempv1, "title", _tempv2, False, False)

				If radiolist.WrapperClass.Contains("card") Then
					_tempv1 = ReplacePseudoCode(_tempv1, "wrapperheaderclass", "card-header", False, False)
					_tempv1 = ReplacePseudoCode(_tempv1, "wrappertitleclass", "card-title", False, False)
					_tempv1 = ReplacePseudoCode(_tempv1, "wrapperbodyclass", "card-body", False, False)
				Else
					_tempv1 = ReplacePseudoCode(_tempv1, "wrapperheaderclass", "page-header", False, False)
				End If
				_tempv1 = ReplacePseudoCode(_tempv1, "isbutton", radiolist.DisplayAsButtonGroup.ToString.ToLower, False, False)

				If radiolist.FieldName <> "" Then
					If radiolist.FilterResultText <> "" Then
						Dim msgstr = CStr(CodeSys("filterMsgSet"))
						msgstr = ReplacePseudoCode(msgstr, "filtermsgtext", radiolist.FilterResultText, False, False)
						_tempv1 = ReplacePseudoCode(_tempv1, "filtertextmsg", msgstr, False, False)
					End If

					SetComponetVModelName(_tempv1, radiolist.FieldName)

					AddToVueDataList(radiolist.FieldName, "''")
					AddToVueSingleWatchList(radiolist.FieldName, "vuewatchfunction", radiolist.SingleFilter, radiolist.FilterResultText)
					AddToApiFilterList(radiolist.FieldName, SetDBFieldNameWithTable(radiolist.FieldName), "=", "dbfilterrequest")
				End If
				str &= _tempv1
			End If

			' A drop-down list filters with the configured Comparator instead of a fixed "=".
			' ResetItemValue is set as its defaultitem prop.
			If comp.CompType = "DropDownMenuField" Then
				Dim droplist As DropDownMenuListComponent = comp.Component
				Dim _tempv1 = CStr(CodeViews("dropmenulistcomponent"))
				BuildDataComponentTag(_tempv1, droplist.Datasource, droplist.FieldName, droplist.TableName, True)
				_tempv1 = ReplacePseudoCode(_tempv1, "wrapperclass", droplist.WrapperClass, False, False)
				_tempv1 = ReplacePseudoCode(_tempv1, "btnicon", droplist.ButtonIcon, False, False)
				_tempv1 = ReplacePseudoCode(_tempv1, "btntext", droplist.ButtonText, False, False)
				SetVueComponentTagProp(_tempv1, "defaultitem", "defaultitem", droplist.ResetItemValue)
				SetVueComponentTagProp(_tempv1, "variant", "variant", droplist.ButtonVariant)
				SetVueComponentTagProp(_tempv1, "size", "size", droplist.ButtonSize)
				_tempv1 = ReplacePseudoCode(_tempv1, "btntext", droplist.ButtonText, False, False)
				If droplist.WrapperClass.Contains("card") Then
					_tempv1 = ReplacePseudoCode(_tempv1, "wrapperheaderclass", "card-header", False, False)
					_tempv1 = ReplacePseudoCode(_tempv1, "wrappertitleclass", "card-title", False, False)
					_tempv1 = ReplacePseudoCode(_tempv1, "wrapperbodyclass", "card-body", False, False)
				Else
					_tempv1 = ReplacePseudoCode(_tempv1, "wrapperheaderclass", "page-header", False, False)
				End If

				If droplist.FieldName <> "" Then
					If droplist.FilterResultText <> "" Then
						Dim msgstr = CStr(CodeSys("filterMsgSet"))
						msgstr = ReplacePseudoCode(msgstr, "filtermsgtext", droplist.FilterResultText, False, False)
						_tempv1 = ReplacePseudoCode(_tempv1, "filtertextmsg", msgstr, False, False)
					End If
					SetComponetVModelName(_tempv1, droplist.FieldName)

					AddToVueDataList(droplist.FieldName, "''")
					AddToVueSingleWatchList(droplist.FieldName, "vuewatchfunction", droplist.SingleFilter, droplist.FilterResultText)
					AddToApiFilterList(droplist.FieldName, SetDBFieldNameWithTable(droplist.FieldName), droplist.Comparator, "dbfilterrequest")
				End If
				str &= _tempv1
			End If

			' A nav list is a filter that shows its items as tabs or pills. Fill and justify are
			' set only for horizontal navs.
			If comp.CompType = "NavMenuField" Then
				Dim nav As NavMenuListComponent = comp.Component
				Dim _tempv1 = CStr(CodeViews("navlistlistcomponent"))
				BuildDataComponentTag(_tempv1, nav.Datasource, nav.FieldName, nav.TableName, True)
				SetVueComponentTagProp(_tempv1, "defaultitem", "defaultitem", nav.ResetItemValue)
				SetVueComponentTagProp(_tempv1, "vertical", ":vertical", nav.Vertical.ToString.ToLower)
				If nav.Vertical = False Then
					SetVueComponentTagProp(_tempv1, "fill", ":fill", nav.Fill.ToString.ToLower)
					SetVueComponentTagProp(_tempv1, "justify", ":justify", nav.Justify.ToString.ToLower)
				End If
				' An exact NavType of "nav-pills" sets :pill; any other value sets :tab.
				If nav.NavType = "nav-pills" Then
					SetVueComponentTagProp(_tempv1, "navtype", ":pill", "true")
				Else
					SetVueComponentTagProp(_tempv1, "navtype", ":tab", "true")
				End If
				_tempv1 = ReplacePseudoCode(_tempv1, "wrapperclass", nav.WrapperClass, False, False)

				Dim _tempv2 = CStr(CodeViews("anycomponenttitle"))
				_tempv2 = ReplacePseudoCode(_tempv2, "text", nav.Label, False, False)
				_tempv1 = ReplacePseudoCode(_tempv1, "title", _tempv2, False, False)

				If nav.WrapperClass.Contains("card") Then
					_tempv1 = ReplacePseudoCode(_tempv1, "wrapperheaderclass", "card-header", False, False)
					_tempv1 = ReplacePseudoCode(_tempv1, "wrappertitleclass", "card-title", False, False)
					_tempv1 = ReplacePseudoCode(_tempv1, "wrapperbodyclass", "card-body", False, False)
				Else
					_tempv1 = ReplacePseudoCode(_tempv1, "wrapperheaderclass", "page-header", False, False)
				End If

				If nav.FieldName <> "" Then
					If nav.FilterResultText <> "" Then
						Dim msgstr = CStr(CodeSys("filterMsgSet"))
						msgstr = ReplacePseudoCode(msgstr, "filtermsgtext", nav.FilterResultText, False, False)
						_tempv1 = ReplacePseudoCode(_tempv1, "filtertextmsg", msgstr, False, False)
					End If
					SetComponetVModelName(_tempv1, nav.FieldName)

					AddToVueDataList(nav.FieldName, "''")
					AddToVueSingleWatchList(nav.FieldName, "vuewatchfunction", nav.SingleFilter, nav.FilterResultText)
					AddToApiFilterList(nav.FieldName, SetDBFieldNameWithTable(nav.FieldName), "=", "dbfilterrequest")
				End If
				str &= _tempv1
			End If

			' The target action page is found in ActiveTables by table name and page name,
			' ignoring case. If either lookup finds nothing, the next access throws, the outer
			' handler logs the error, and only the text built so far is returned.
			If comp.CompType = "SubPage" Then
				Dim subcomp As PageComponent = comp.Component
				Dim _tempv = CStr(CodeViews("page_include_view"))
				_tempv = ReplacePseudoCode(_tempv, "wrapperclass", subcomp.WrapperClass, False, False)
				Dim pagecon = ActiveTables.FirstOrDefault(Function(c) c.Name.ToLower = subcomp.TableName.ToLower).ActionPages.FirstOrDefault(Function(c) c.Name.ToLower = subcomp.PageName.ToLower)
				Dim link = subcomp.Link
				_tempv = ReplacePseudoCode(_tempv, "path", link, False, False)

				' A setting that starts with ":" becomes a bound prop with the colon removed. For
				' example, HeaderTitle ":title" gives ' :headertitle="title"', while "Orders"
				' gives ' headertitle="Orders"'.
				Dim cprops = ""
				If pagecon.Type.ToLower = "list" Then
					If subcomp.ListComponent.HeaderTitle.Trim.StartsWith(":") Then
						cprops &= " :headertitle=""" & subcomp.ListComponent.HeaderTitle.Trim.Remove(0, 1) & """"
					Else
						cprops &= " headertitle=""" & subcomp.ListComponent.HeaderTitle & """"
					End If
					If subcomp.ListComponent.EmptyRecordMessage.Trim.StartsWith(":") Then
						cprops &= " :emptyrecordmsg=""" & subcomp.ListComponent.EmptyRecordMessage.Trim.Remove(0, 1) & """"
					Else
						cprops &= " emptyrecordmsg=""" & subcomp.ListComponent.EmptyRecordMessage & """"
					End If

					If subcomp.ListComponent.PageLimit.Trim.StartsWith(":") Then
						cprops &= " :limit=""" & subcomp.ListComponent.PageLimit.Trim.Remove(0, 1) & """"
					Else
						' PageLimit is always written as a bound :limit. The ":" test only decides
						' whether a leading colon is stripped first.
						cprops &= " :limit=""" & subcomp.ListComponent.PageLimit & """"
					End If

					If subcomp.ListComponent.FilterBy.Trim.StartsWith(":") Then
						cprops &= " :fieldname=""" & subcomp.ListComponent.FilterBy.Trim.Remove(0, 1) & """"
					Else
						cprops &= " fieldname=""" & subcomp.ListComponent.FilterBy & """"
					End If

					If subcomp.ListComponent.FilterValue.Trim.StartsWith(":") Then
						cprops &= " :fieldvalue=""" & subcomp.ListComponent.FilterValue.Trim.Remove(0, 1) & """"
					Else
						cprops &= " fieldvalue=""" & subcomp.ListComponent.FilterValue & """"
					End If

					If subcomp.ListComponent.OrderyBy.Trim.StartsWith(":") Then
						cprops &= " :sortby=""" & subcomp.ListComponent.OrderyBy.Trim.Remove(0, 1) & """"
					Else
						cprops &= " sortby=""" & subcomp.ListComponent.OrderyBy & """"
					End If

					If subcomp.ListComponent.OrderType.Trim.StartsWith(":") Then
						cprops &= " :sorttype=""" & subcomp.ListComponent.OrderType.Trim.Remove(0, 1) & """"
					Else
						cprops &= " sorttype=""" & subcomp.ListComponent.OrderType & """"
					End If

					' Boolean list options are always written as bound props with lower-case
					' "true" or "false".
					cprops &= " :showheader=""" & subcomp.ListComponent.ShowHeader.ToString.ToLower & """"
					cprops &= " :addbutton=""" & subcomp.ListComponent.AddButton.ToString.ToLower & """"
					cprops &= " :editbutton=""" & subcomp.ListComponent.EditButton.ToString.ToLower & """"
					cprops &= " :viewbutton=""" & subcomp.ListComponent.ViewButton.ToString.ToLower & """"
					cprops &= " :deletebutton=""" & subcomp.ListComponent.DeleteButton.ToString.ToLower & """"
					cprops &= " :exportbutton=""" & subcomp.ListComponent.ExportButton.ToString.ToLower & """"
					cprops &= " :importbutton=""" & subcomp.ListComponent.ImportButton.ToString.ToLower & """"
					cprops &= " :searchfield=""" & subcomp.ListComponent.SearchField.ToString.ToLower & """"
					cprops &= " :listsequence=""" & subcomp.ListComponent.ListSequence.ToString.ToLower & """"
					cprops &= " :multicheckbox=""" & subcomp.ListComponent.IncludeCheckbox.ToString.ToLower & """"
					cprops &= " :paginate=""" & subcomp.ListComponent.Pagination.ToString.ToLower & """"

					Dim tablelayout = ""
					If subcomp.ListComponent.TableHoverable Then
						tablelayout = "table-hover"
					End If
					If subcomp.ListComponent.TableStriped Then
						tablelayout &= " table-striped"
					End If
					If subcomp.ListComponent.TableBorderStyle.ToLower = "none" Then
						tablelayout &= " table-borderless"
					ElseIf subcomp.ListComponent.TableBorderStyle.ToLower = "both" Then
						tablelayout &= " table-bordered"
					End If
					If subcomp.ListComponent.TableDark Then
						tablelayout &= " table-dark"
					End If
					If subcomp.ListComponent.TableCompact Then
						tablelayout &= " table-sm"
					End If

				ElseIf pagecon.Type.ToLower = "view" Then
					If subcomp.ViewComponent.RecordID.Trim.StartsWith(":") Then
						cprops &= " :id=""" & subcomp.ViewComponent.RecordID.Trim.Remove(0, 1) & """"
					Else
						cprops &= " id=""" & subcomp.ViewComponent.RecordID & """"
					End If

					' A view header title wrapped in square brackets becomes a bound prop. The
					' brackets themselves are removed later, when the props string is cleaned.
					If subcomp.ViewComponent.HeaderTitle.Trim.StartsWith("[") And subcomp.ViewComponent.HeaderTitle.Trim.EndsWith("]") Then
						cprops &= " :headertitle=""" & subcomp.ViewComponent.HeaderTitle & """"
					Else
						cprops &= " headertitle=""" & subcomp.ViewComponent.HeaderTitle & """"
					End If

					cprops &= " :showheader=""" & subcomp.ViewComponent.ShowHeader.ToString.ToLower & """"
					cprops &= " :editbutton=""" & subcomp.ViewComponent.EditButton.ToString.ToLower & """"
					cprops &= " :deletebutton=""" & subcomp.ViewComponent.DeleteButton.ToString.ToLower & """"
					cprops &= " :exportbutton=""" & subcomp.ViewComponent.ExportButton.ToString.ToLower & """"

				ElseIf pagecon.Type.ToLower = "edit" Then

					If subcomp.EditComponent.HeaderTitle.Trim.StartsWith(":") Then
						cprops &= " :headertitle=""" & subcomp.EditComponent.HeaderTitle.Trim.Remove(0, 1) & """"
					Else
						cprops &= " headertitle=""" & subcomp.EditComponent.HeaderTitle & """"
					End If

					If subcomp.EditComponent.RecordID.Trim.StartsWith(":") Then
						cprops &= " :id=""" & subcomp.EditComponent.RecordID.Trim.Remove(0, 1) & """"
					Else
						cprops &= " id=""" & subcomp.EditComponent.RecordID & """"
					End If
					' Inside a wizard, an edit page is flagged with "informwizard", followed by
					' the submit props passed in from the enclosing wizard step.
					If isinformwizard Then
						cprops &= " informwizard" & additionalprops
					End If

					cprops &= vbNewLine & vbTab & ":showheader=""" & subcomp.EditComponent.ShowHeader.ToString.ToLower & """"

					Dim matchmodel = ""
					' Each field binding that has both a name and a value becomes an object entry
					' keyed by the sanitized field name. A value starting with ":" is appended
					' directly, so its colon acts as the key separator. For example, for a
					' sanitized name status, ":this.s" gives "status:this.s," and "open" gives
					' "status: 'open',".
					For Each ff As FieldValueBind In subcomp.EditComponent.FieldDataBind
						If ff.Value <> "" And ff.FieldName <> "" Then
							If ff.Value.Trim.StartsWith(":") Then
								matchmodel &= AppFunc.SanitizeStringVariable(ff.FieldName, "_") & "" & ff.Value & ","
							Else
								matchmodel &= AppFunc.SanitizeStringVariable(ff.FieldName, "_") & ": '" & ff.Value & "',"
							End If

						End If
					Next

					' The trailing comma is trimmed and the entries are wrapped in braces for a
					' bound :model-bind prop.
					If matchmodel <> "" Then
						matchmodel = matchmodel.Trim.Trim(",")
						cprops &= " :model-bind=""{" & matchmodel & "}"""
					End If

				ElseIf pagecon.Type.ToLower = "add" Then
					' Add pages get the same wizard flag and model binding as edit pages, but no
					' header title or record id.
					If isinformwizard Then
						cprops &= " informwizard" & additionalprops
					End If
					cprops &= " :showheader=""" & subcomp.AddComponent.ShowHeader.ToString.ToLower & """"

					Dim matchmodel = ""
					For Each ff As FieldValueBind In subcomp.AddComponent.FieldDataBind
						If ff.Value <> "" And ff.FieldName <> "" Then
							If ff.Value.Trim.StartsWith(":") Then
								matchmodel &= AppFunc.SanitizeStringVariable(ff.FieldName, "_") & "" & ff.Value & ","
							Else
								matchmodel &= AppFunc.SanitizeStringVariable(ff.FieldName, "_") & ": '" & ff.Value & "',"
							End If

						End If
					Next

					If matchmodel <> "" Then
						matchmodel = matchmodel.Trim.Trim(",")
						cprops &= " :model-bind=""{" & matchmodel & "}"""
					End If
				End If

				' This strips square brackets that sit right against a quote, anywhere in the
				' props. For example, ' :headertitle="[item.name]"' becomes '
				' :headertitle="item.name"'.
				cprops = cprops.Replace("""[", """").Replace("]""", """")
				' The component tag is the table name, a hyphen, and the page name with
				' underscores removed, all in lower case. For example, table Orders and page
				' order_list give "orders-orderlist".
				Dim tagname = subcomp.TableName.ToLower & "-" & subcomp.PageName.Replace("_", "")
				tagname = tagname.ToLower
				_tempv = ReplacePseudoCode(_tempv, "vuecomponentnametag", tagname, False, False)
				' For list subpages, a literal resetgrid="true" in the include template is flipped
				' to false.
				If subcomp.ActPage.Type.ToLower = "list" Then
					_tempv = _tempv.Replace(":resetgrid=""true""", ":resetgrid=""false""")
				End If
				_tempv = ReplacePseudoCode(_tempv, "allcomponentprops", cprops, False, False)

				str &= _tempv
			End If

			' Custom code is not run through any template. It is wrapped in a div with the
			' __gridcolsize class and appended as is.
			If comp.CompType = "CustomView" Then
				Dim cus As CustomHtmlComponent = comp.Component
				Dim cuscomp = "<div class=""__gridcolsize"">" & cus.CustomCode & "</div>"
				str &= cuscomp
			End If

			If comp.CompType = "Header" Then
				Dim head As HeaderElementComponent = comp.Component
				Dim headcomp = CStr(CodeViews("htmlelement"))
				headcomp = ReplacePseudoCode(headcomp, "tag", head.Tag, False, False)
				' The header text is translated under "header_title", using the header's Name as
				' the key part. A class is set only when CssClass is not empty.
				headcomp = ReplacePseudoCode(headcomp, "text", SetDefaultHtmlTranslation("header_title", head.Text, head.Name), False, False)
				If head.CssClass <> "" Then
					headcomp = ReplacePseudoCode(headcomp, "class", head.CssClass, True, False)
				End If
				str &= headcomp
			End If

			' A static menu is rendered only when it has items. Its Style is mapped without regard
			' to case: "nav tab", "nav pill" and "nav bar" each get their own classes, and any
			' other style leaves the class empty.
			If comp.CompType = "Menu" Then
				Dim menu As MenuComponent = comp.Component
				If menu.MenuItems.Count > 0 Then
					Dim menuitem = ""
					Dim stylec = ""
					Dim menucontainer = ""
					Dim menuheadertitle = ""

					menucontainer = CStr(CodeViews("page_menu_include"))
					If menu.MenuHeaderTitle <> "" Then
						menuheadertitle = CStr(CodeViews("menutitleheader"))
						menuheadertitle = ReplacePseudoCode(menuheadertitle, "titletext", menu.MenuHeaderTitle, False, False)
						menucontainer = ReplacePseudoCode(menucontainer, "menuheadertitle", menuheadertitle, False, False)
					End If
					If menu.Style.ToLower = "nav tab" Then
						stylec = "nav nav-tabs"
					ElseIf menu.Style.ToLower = "nav pill" Then
						stylec = "nav nav-pills"
					ElseIf menu.Style.ToLower = "nav bar" Then
						stylec = "nav navbar-nav"
					End If
					If menu.Stacked Then
						' The stacked class text is appended directly, so any separating space has
						' to come from the navstackclass template value itself.
						stylec &= CodeViews("navstackclass")
					End If
					If menu.Fixed Then
						menucontainer = ReplacePseudoCode(menucontainer, "menufixedpositionclass", CStr(CodeViews("menufixedpositionclass")), False, False)
						menucontainer = ReplacePseudoCode(menucontainer, "menufixedpositionattr", "data-spy=""affix""", False, False)
					End If

					' Only one level of submenus is rendered. An item with children becomes a
					' drop-down of those children, and anything below them is not read. Every path
					' gets exactly one leading slash, so "reports" and "//reports" both become
					' "/reports".
					For Each _m As ProjectMenu In menu.MenuItems
						If _m.submenu.Count > 0 Then
							Dim _tempv = CStr(CodeViews("dropdownmenuitem"))
							_tempv = ReplacePseudoCode(_tempv, "label", _m.label, False, False)
							_tempv = ReplacePseudoCode(_tempv, "icon", _m.icon, False, False)
							Dim menuitems = ""
							For Each __m As ProjectMenu In _m.submenu
								Dim _tempsub = CStr(CodeViews("dropdownmenuitemlist"))
								Dim pathstr = "/" & __m.path.TrimStart("/")
								_tempsub = ReplacePseudoCode(_tempsub, "icon", __m.icon, False, False)
								_tempsub = ReplacePseudoCode(_tempsub, "label", __m.label, False, False)
								_tempsub = ReplacePseudoCode(_tempsub, "path", pathstr, False, False)
								menuitems &= _tempsub
							Next
							_tempv = ReplacePseudoCode(_tempv, "menus", menuitems, False, False)
							menuitem &= _tempv
						Else
							Dim _tempv = CStr(CodeViews("menuitemlist"))
							Dim pathstr = "/" & _m.path.TrimStart("/")
							_tempv = ReplacePseudoCode(_tempv, "icon", _m.icon, False, False)
							_tempv = ReplacePseudoCode(_tempv, "label", _m.label, False, False)
							_tempv = ReplacePseudoCode(_tempv, "path", pathstr, False, False)
							menuitem &= _tempv
						End If
					Next
					menucontainer = ReplacePseudoCode(menucontainer, "menus", menuitem, False, False)
					menucontainer = ReplacePseudoCode(menucontainer, "menustyleclass", stylec, False, False)
					' The same style class fills both the menustyleclass and menuclass slots.
					menucontainer = ReplacePseudoCode(menucontainer, "menuclass", stylec, False, False)

					If menu.WrapperClass.Contains("card") Then
						menucontainer = ReplacePseudoCode(menucontainer, "wrapperclasscardheader", "card-header", False, False)
						menucontainer = ReplacePseudoCode(menucontainer, "wrapperclasscardfooter", "card-footer", False, False)
						menucontainer = ReplacePseudoCode(menucontainer, "wrapperclasscardbody", "card-body", False, False)
					Else
						menucontainer = ReplacePseudoCode(menucontainer, "wrapperclasscardheader", "page-header", False, False)
						menucontainer = ReplacePseudoCode(menucontainer, "wrapperclasscardfooter", "page-footer", False, False)
						menucontainer = ReplacePseudoCode(menucontainer, "wrapperclasscardbody", "page-body", False, False)
					End If
					menucontainer = ReplacePseudoCode(menucontainer, "wrapperclass", menu.WrapperClass, False, False)
					str &= menucontainer
				End If
			End If

			' A dynamic menu needs a datasource. Its SQL is parsed and registered as a model query
			' function named after the sanitized menu name, and the name that this returns is what
			' the template uses to load the items.
			If comp.CompType = "DynamicMenu" Then
				Dim menu As DynamicMenuComponent = comp.Component
				If menu.Datasource <> "" Then
					Dim stylec = ""
					Dim menucontainer = CStr(CodeViews("page_dynamicmenu_include"))
					If menu.MobileResponsive = False Then
						menucontainer = ReplacePseudoCode(menucontainer, "responsive", ":responsive=""false""", False, False)
					End If
					If menu.MenuHeaderTitle <> "" Then
						menucontainer = ReplacePseudoCode(menucontainer, "menuheadertitle", menu.MenuHeaderTitle, False, False)
					End If
					If menu.Style.ToLower = "nav tab" Then
						stylec = "nav nav-tabs"
					ElseIf menu.Style.ToLower = "nav pill" Then
						stylec = "nav nav-pills"
					ElseIf menu.Style.ToLower = "nav bar" Then
						stylec = "nav navbar-nav"
					End If
					If menu.Stacked Then
						stylec &= CodeViews("navstackclass")
					End If
					If menu.Fixed Then
						menucontainer = ReplacePseudoCode(menucontainer, "menufixedpositionclass", CStr(CodeViews("menufixedpositionclass")), False, False)
						menucontainer = ReplacePseudoCode(menucontainer, "menufixedpositionattr", "data-spy=""affix""", False, False)
					End If

					menucontainer = ReplacePseudoCode(menucontainer, "path", menu.MenuLinkPath, False, False)
					menucontainer = ReplacePseudoCode(menucontainer, "label", menu.MenuLabel, False, False)
					menucontainer = ReplacePseudoCode(menucontainer, "value", menu.MenuValue, False, False)
					If menu.Icon <> "" Then
						menucontainer = ReplacePseudoCode(menucontainer, "icon", menu.Icon, False, False)
					End If
					menucontainer = ReplacePseudoCode(menucontainer, "menustyleclass", stylec, False, False)
					Dim sqlcode = ParseSqlQuery(menu.Datasource).ToString
					Dim menuname = AddComponentModelSqlQueryFunction(AppFunc.SanitizeStringVariable(menu.Name, "_"), sqlcode, "rawQuery", "")
					menucontainer = ReplacePseudoCode(menucontainer, "menuname", menuname, False, False)

					If menu.WrapperClass.Contains("card") Then
						menucontainer = ReplacePseudoCode(menucontainer, "wrapperclasscardheader", "card-header", False, False)
						menucontainer = ReplacePseudoCode(menucontainer, "wrapperclasscardfooter", "card-footer", False, False)
						menucontainer = ReplacePseudoCode(menucontainer, "wrapperclasscardbody", "card-body", False, False)
					Else
						menucontainer = ReplacePseudoCode(menucontainer, "wrapperclasscardheader", "page-header", False, False)
						menucontainer = ReplacePseudoCode(menucontainer, "wrapperclasscardfooter", "page-footer", False, False)
						menucontainer = ReplacePseudoCode(menucontainer, "wrapperclasscardbody", "page-body", False, False)
					End If

					menucontainer = ReplacePseudoCode(menucontainer, "wrapperclass", menu.WrapperClass, False, False)
					str &= menucontainer
				End If
			End If

			' The chart plugin flag is set before any check, so even a chart without datasets
			' turns it on. Errors in this branch are handled by the inner Try: their stack trace
			' goes to SetPublishLog and the method goes on to resolve icons and return.
			If comp.CompType = "Chart" Then
				includechartplugin = True
				Try
					Dim chart As ChartComponent = comp.Component
					If chart.DataSet.Count > 0 Then
						' The chart's data function is registered only when the chart has at least
						' one dataset, just like its markup.
						AddComponentModelChartFunction(chart)
						' The chart type name is normalised: lower case, with "chart" and spaces
						' removed. For example, "Bar Chart" gives "bar", and "Polar Area Chart"
						' gives "polararea", which is then fixed to "polarArea".
						Dim chartype = chart.Type.ToLower.Replace("chart", "").Replace(" ", "")
						chartype = chartype.Replace("polararea", "polarArea")
						Dim chartname = chart.ChartName
						Dim _tempv = CStr(CodeViews("chart_view"))
						_tempv = ReplacePseudoCode(_tempv, "title", chart.Title, False, False)
						_tempv = ReplacePseudoCode(_tempv, "name", chartname, False, False)
						_tempv = ReplacePseudoCode(_tempv, "description", chart.Description, False, False)
						_tempv = ReplacePseudoCode(_tempv, "charttype", chartype, False, False)
						_tempv = ReplacePseudoCode(_tempv, "wrapperclass", chart.WrapperClass, False, False)
						' Bar and line charts have their own option templates. Every other type
						' shares otherchart_option.
						If chartype = "bar" Then
							_tempv = ReplacePseudoCode(_tempv, "chartoption", CStr(CodeViews("barchart_option")), False, False)
						ElseIf chartype = "line" Then
							_tempv = ReplacePseudoCode(_tempv, "chartoption", CStr(CodeViews("linechart_option")), False, False)
						Else
							_tempv = ReplacePseudoCode(_tempv, "chartoption", CStr(CodeViews("otherchart_option")), False, False)
						End If

						Dim adatasets = ""
						Dim _place = 1
						For Each _d As ChartDataset In chart.DataSet
							Dim dsetview = ""
							' Pie and doughnut use the pie dataset template and bar uses the bar
							' template. Every other type uses the point template. num is the
							' dataset's 1-based position.
							If chartype = "pie" Or chartype = "doughnut" Then
								dsetview = CStr(CodeViews("chart_dataset_pie"))
							ElseIf chartype = "bar" Then
								dsetview = CStr(CodeViews("chart_dataset_bar"))
							Else
								dsetview = CStr(CodeViews("chart_dataset_point"))
							End If
							dsetview = ReplacePseudoCode(dsetview, "datasettitle", _d.Title, False, False)
							dsetview = ReplacePseudoCode(dsetview, "num", CStr(_place), False, False)

							' Colors are upper-cased so that the NOCOLOR and DEFAULT checks ignore
							' case, and then the rgb and rgba prefixes are put back in lower case.
							' For example, "rgba(255,0,0,0.5)" is unchanged, while "#3498db"
							' becomes "#3498DB".
							Dim bgcolor = _d.BackgroundColor.ToUpper.Replace("RGBA", "rgba").Replace("RGB", "rgb")
							Dim hbgcolor = _d.PointBackgroundColor.ToUpper.Replace("RGBA", "rgba").Replace("RGB", "rgb")
							Dim bcolor = _d.BorderColor.ToUpper.Replace("RGBA", "rgba").Replace("RGB", "rgb")
							' An empty or NOCOLOR background turns fill off and leaves out
							' backgroundColor. Any other value turns fill on.
							If bgcolor = "" Or bgcolor = "NOCOLOR" Then
								dsetview = ReplacePseudoCode(dsetview, "fill", "fill:false,", False, False)
							Else
								dsetview = ReplacePseudoCode(dsetview, "fill", "fill:true,", False, False)
								dsetview = ReplacePseudoCode(dsetview, "backgroundColor", "backgroundColor:'" & bgcolor & "',", False, False)
							End If

							' Border and point colors are emitted only when they are set, not
							' NOCOLOR and not DEFAULT.
							If bcolor <> "" And bcolor <> "NOCOLOR" And bcolor <> "DEFAULT" Then
								dsetview = ReplacePseudoCode(dsetview, "borderColor", "borderColor:'" & bcolor & "',", False, False)
							End If

							If hbgcolor <> "" And hbgcolor <> "NOCOLOR" And hbgcolor <> "DEFAULT" Then
								dsetview = ReplacePseudoCode(dsetview, "pointBackgroundColor", "pointBackgroundColor:'" & hbgcolor & "',", False, False)
							End If
							Dim datalabel = _d.BorderWidth

							dsetview = ReplacePseudoCode(dsetview, "pointRadius", "pointRadius:" & CStr(_d.PointRadius) & ",", False, False)
							dsetview = ReplacePseudoCode(dsetview, "pointStyle", "pointStyle:'" & _d.PointStyle & "',", False, False)
							dsetview = ReplacePseudoCode(dsetview, "borderWidth", "borderWidth:" & CStr(datalabel) & ",", False, False)
							dsetview = ReplacePseudoCode(dsetview, "lineTension", "lineTension:" & CStr(_d.LineTension) & ",", False, False)
							dsetview = ReplacePseudoCode(dsetview, "steppedLine", "steppedLine:" & _d.SteppedLine.ToString.ToLower & ",", False, False)
							adatasets &= dsetview
							_place += 1
						Next
						' Commas at either end of the combined dataset text are trimmed before it
						' is inserted.
						adatasets = adatasets.Trim.Trim(",")
						_tempv = ReplacePseudoCode(_tempv, "datasets", adatasets, False, False)
						' datapath uses ChartName, the same value as the name slot.
						_tempv = ReplacePseudoCode(_tempv, "datapath", chart.ChartName, False, False)
						str &= _tempv
					End If

				Catch ex As Exception
					SetPublishLog(ex.StackTrace)
				End Try

			End If

		Catch ex As Exception
			Writelog(ex.Message, True)
		End Try

		' This runs even after a caught error. Markup returned by the recursive TabPage calls has
		' already passed through it once before being appended here.
		str = ReplacePagePseudoIcons(str)

		Return str
	End Function

End Class
