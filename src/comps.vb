' Defines five serializable settings classes whose public properties are edited in a designer
' property grid: a numeric range filter and four list-style filters (multi choice, single choice,
' drop-down menu and nav menu). The System.ComponentModel attributes drive that grid: Category
' groups properties, Description supplies help text, TypeConverter and Editor attach custom value
' pickers, and Browsable(False) hides a property. In each class, the FieldName setter also
' rewrites FilterResultText from the chosen field, so binding a field replaces that text. In the
' range class, DoubleRange and DefaultSelected each adjust the stored default, so the order in
' which those two are assigned changes the result.
Imports System.Drawing.Design


''' <summary>
''' Settings for a range filter bound to one field, holding either a single value or, when
''' DoubleRange is True, a comma-separated pair of values.
''' </summary>
<Serializable()> _
Public Class RangeFieldComponent

#Region " CONTROL PROPERTIES "

	Private _vheight As Integer = 6

	''' <summary>
	''' _defsel holds the default selection as text: one number in single mode, or two
	''' comma-separated values such as "0,10" in double mode. It starts in the pair form because
	''' _doubler starts True.
	''' </summary>
	Private _defsel As String = "0,10"
	Private _field As String = ""
	Private _doubler As Boolean = True
	''' <summary>
	''' Category names carry number prefixes because the property grid sorts categories
	''' alphabetically, which puts "01. Data Bind" before "02. Component Design".
	''' </summary>
	<System.ComponentModel.Description("Bind the control to a database table field")> _
	<System.ComponentModel.TypeConverterAttribute(GetType(CurrentDesignPageFieldsList))> _
	<System.ComponentModel.Category("01. Data Bind")> _
Public Property FieldName() As String
		Get
			Return _field
		End Get
		Set(ByVal value As String)

			' An empty name clears the binding but leaves FilterResultText as it was. Any other
			' name overwrites whatever FilterResultText held, including text typed there by hand.
			If value <> "" Then
				' Builds the text as a quoted-literal concatenation. For field price, where
				' MakeTextReadable returns X, the result is 'X : <b>' + this.price + '</b>'. Only
				' the label part is made readable; the raw name follows this. unquoted. The same
				' rule is repeated in every class here, so a change must be copied to each.
				Me.FilterResultText = ("'" + AppFunc.MakeTextReadable(value) + " : <b>' + this." + value + " + '</b>'")
			End If
			_field = value
		End Set
	End Property

	<System.ComponentModel.Category("01. Data Bind")> _
	<System.ComponentModel.Description("Filter record based on the component current value only")> _
Public Property SingleFilter() As Boolean = True
	<System.ComponentModel.Description("Set the control to have double range input.")> _
	<System.ComponentModel.Category("01. Data Bind")> _
Public Property DoubleRange() As Boolean
		Get
			Return _doubler
		End Get
		Set(ByVal value As Boolean)
			' _doubler is stored before the adjustments below so that the DefaultSelected setter,
			' called in the single branch, already sees the new mode.
			_doubler = value
			' Switching to single mode resets the default to "0" through DefaultSelected. That
			' setter accepts it because _doubler is already False and "0" is numeric, and any pair
			' such as "5,10" is discarded.
			If value = True Then
				'setting it to double
				If Me.DefaultSelected <> "" Then
					' Only a lone number gets a second value, so "5" becomes "5,10". A value that
					' already contains a comma is kept, and non-numeric text without a comma is
					' left as it is.
					If Me.DefaultSelected.Contains(",") = False And IsNumeric(Me.DefaultSelected) Then
						_defsel = Me.DefaultSelected & ",10"
					End If
				Else
					' An empty default becomes the initial pair "0,10".
					_defsel = "0,10"
				End If
			Else
				'set to single
				Me.DefaultSelected = "0"
			End If
		End Set
	End Property

	<System.ComponentModel.Category("01. Data Bind")> _
	<System.ComponentModel.Description("Comparator which is used to match the date. e.g =, <=, >=, !=. Please note this is only applicable to Single RangeMode")> _
Public Property SingleRangeComparator() As String = "<="
	''' <summary>
	''' MinValue, MaxValue and Interval are stored as given. This class does not compare them with
	''' each other or with DefaultSelected.
	''' </summary>
	<System.ComponentModel.Description("Minimum value of the range")> _
	<System.ComponentModel.Category("01. Data Bind")> _
Public Property MinValue() As Single = 0

	<System.ComponentModel.Category("01. Data Bind")> _
	<System.ComponentModel.Description("Maximum value of the range")> _
Public Property MaxValue() As Single = 100
	<System.ComponentModel.Description("Range indicator interval")> _
	<System.ComponentModel.Category("01. Data Bind")> _
Public Property Interval() As Single = 10

	<System.ComponentModel.Category("01. Data Bind")> _
	<System.ComponentModel.Description("Fixed selection based on the default value. Only for double range")> _
Public Property FixedSelection() As Boolean = False

	<System.ComponentModel.Category("01. Data Bind")> _
	<System.ComponentModel.Description("Default range value")> _
Public Property DefaultSelected() As String
		Get
			Return _defsel
		End Get
		Set(value As String)
			' The result depends on DoubleRange at the moment of assignment, so order matters.
			' With DoubleRange False, assigning "0,10" is rejected as non-numeric, while the same
			' text is accepted once DoubleRange is True.
			If DoubleRange = True Then

				If value <> "" Then
					If value.Contains(",") = False Then
						' A single value in double mode is paired with 10, so "3" becomes "3,10".
						' This happens whether or not the text is a number.
						_defsel = value & ",10"
					Else
						_defsel = value
					End If
				Else
					' Empty text is stored as-is in double mode. Setting DoubleRange to True
					' afterwards turns that empty default into "0,10".
					_defsel = value
				End If
			Else
				'single range must not have comma
				If IsNumeric(value) Then

					_defsel = value
				Else
					' A non-numeric value shows a modal message box and leaves _defsel unchanged;
					' the caller gets no exception.
					MsgBox("Value must be a number")
				End If
			End If
		End Set
	End Property

#End Region

	<System.ComponentModel.Category("02. Component Design")> _
	<System.ComponentModel.Description("Control title")> _
Public Property Label() As String = ""

	<System.ComponentModel.Description("Set range to vertical mode")> _
	<System.ComponentModel.Category("02. Component Design")> _
Public Property VerticalMode() As Boolean
		Get
			Return vmode
		End Get
		Set(ByVal value As Boolean)
			vmode = value
			' Dimensions are swapped only while they still hold the stock values. A height of 6
			' becomes height 300 and width 6. Going back restores height 6 and width 0, but only
			' if the height is still 300, so any custom size is left alone.
			If value = True Then
				'change the height
				If Me.Height = 6 Then
					Me.Height = 300
					Me.Width = 6
				End If
			Else
				If Me.Height = 300 Then
					Me.Height = 6
					Me.Width = 0
				End If
			End If
		End Set
	End Property
	''' <summary>
	''' Color has no Category or Description attributes, so the grid lists it in its default group
	''' rather than with the other design settings.
	''' </summary>
	Public Property Color() As System.Drawing.Color = System.Drawing.Color.WhiteSmoke
	''' <summary>
	''' Width is 0 by default and in horizontal mode; VerticalMode sets it to 6 and back to 0.
	''' </summary>
	<System.ComponentModel.Description("Height of the range")> _
	<System.ComponentModel.Category("02. Component Design")> _
Public Property Width() As Integer = 0
	<System.ComponentModel.Description("Height of the range")> _
	<System.ComponentModel.Category("02. Component Design")> _
Public Property Height() As Integer = 6
	''' <summary>
	''' A class-level Dim is Private; vmode backs VerticalMode.
	''' </summary>
	Dim vmode As Boolean = False

	<System.ComponentModel.Description("Show label on each marker of the range")> _
	<System.ComponentModel.Category("02. Component Design")> _
Public Property ShowLabel() As Boolean = True


	''' <summary>
	''' The FieldName setter rewrites this text whenever a non-empty field is chosen, so anything
	''' entered here before picking a field is lost.
	''' </summary>
	<System.ComponentModel.Description("Title to display for the current filter result")> _
	<System.ComponentModel.Category("02. Component Design")> _
Public Property FilterResultText() As String = ""

	''' <summary>
	''' Holds space-separated CSS class names. The range default adds card styling that the list
	''' components' default "mb-4" lacks.
	''' </summary>
	<System.ComponentModel.Category("02. Component Design")> _
	<System.ComponentModel.Description("Class for the component parent")> _
	Public Property WrapperClass() As String = "card p-2 mb-4"
End Class

''' <summary>
''' Settings for a checkbox-list filter bound to one field, which can be shown as a button group
''' instead. It follows the same FieldName and FilterResultText rule as the range class.
''' </summary>
<Serializable()> _
Public Class MultiChoiceListComponent

	''' <summary>
	''' A class-level Dim makes _field private; it backs FieldName.
	''' </summary>
	Dim _field As String = ""

	<System.ComponentModel.Description("Bind the control to a database table field")> _
	<System.ComponentModel.TypeConverterAttribute(GetType(CurrentDesignPageFieldsList))> _
	<System.ComponentModel.Category("01. Data Bind")> _
	Public Property FieldName() As String
		Get
			Return _field
		End Get
		Set(ByVal value As String)

			If value <> "" Then
				Me.FilterResultText = ("'" + AppFunc.MakeTextReadable(value) + " : <b>' + this." + value + " + '</b>'")
			End If
			_field = value
		End Set
	End Property

	<System.ComponentModel.Category("01. Data Bind")> _
	<System.ComponentModel.Description("Filter record based on the component current value only")> _
Public Property SingleFilter() As Boolean = True


	''' <summary>
	''' The Editor attribute makes the grid open CustomPropertyEditor to edit Datasource, and the
	''' result is kept as a plain string.
	''' </summary>
	<System.ComponentModel.Editor(GetType(CustomPropertyEditor), GetType(System.Drawing.Design.UITypeEditor))> _
	<System.ComponentModel.Category("01. Data Bind")> _
		<System.ComponentModel.Description("Set Datasource For The Control")> _
		Public Property Datasource As String = ""

	<System.ComponentModel.Category("02. Component Design")> _
		<System.ComponentModel.Description("Control title")> _
		 Public Property Label() As String = ""

	<System.ComponentModel.Category("02. Component Design")> _
		 <System.ComponentModel.Description("Display each checkbox as a buttongroup")> _
		 Public Property DisplayAsButtonGroup() As Boolean = False

	<System.ComponentModel.Category("02. Component Design")>
	<System.ComponentModel.TypeConverterAttribute(GetType(CssVisualClassList))> _
		 <System.ComponentModel.Description("Button group background style")> _
		 Public Property ButtonGroupVariant() As String = "primary"

	<System.ComponentModel.Category("02. Component Design")>
	<System.ComponentModel.Description("Button group in vertical mode. Only if DisplayAsButtonGroup is True")> _
	Public Property ButtonGroupVertical() As Boolean = False

	<System.ComponentModel.Category("02. Component Design")>
	<System.ComponentModel.Description("Title to display for the current filter result")>
	Public Property FilterResultText() As String = ""

	''' <summary>
	''' Browsable(False) hides TableName from the grid. It stays public and part of the object's
	''' fields, so only code can set it.
	''' </summary>
	<System.ComponentModel.Browsable(False)> _
	Public Property TableName As String = ""

	<System.ComponentModel.Category("02. Component Design")>
	<System.ComponentModel.Description("Checkbox class to use if DisplayAsButtonGroup is False")> _
	Public Property CheckboxClass() As String = "btn btn-light btn-sm m-1"

	<System.ComponentModel.Category("02. Component Design")>
	<System.ComponentModel.Description("Class for the component parent")> _
	Public Property WrapperClass() As String = "mb-4"
End Class

''' <summary>
''' Has the same members and defaults as MultiChoiceListComponent; only the declaration order and
''' the extra attributes on TableName differ.
''' </summary>
<Serializable()> _
Public Class SingleChoiceListComponent

	Dim _field As String = ""

	<System.ComponentModel.Description("Bind the control to a database table field")> _
	<System.ComponentModel.TypeConverterAttribute(GetType(CurrentDesignPageFieldsList))> _
	<System.ComponentModel.Category("01. Data Bind")> _
	Public Property FieldName() As String
		Get
			Return _field
		End Get
		Set(ByVal value As String)

			If value <> "" Then
				Me.FilterResultText = ("'" + AppFunc.MakeTextReadable(value) + " : <b>' + this." + value + " + '</b>'")
			End If
			_field = value
		End Set
	End Property

	<System.ComponentModel.Category("01. Data Bind")> _
	<System.ComponentModel.Description("Filter record based on the component current value only")> _
	Public Property SingleFilter() As Boolean = True

	<System.ComponentModel.Editor(GetType(CustomPropertyEditor), GetType(System.Drawing.Design.UITypeEditor))> _
	<System.ComponentModel.Category("01. Data Bind")> _
		<System.ComponentModel.Description("Set Datasource For The Control")> _
		Public Property Datasource As String = ""

	<System.ComponentModel.Category("02. Component Design")> _
		<System.ComponentModel.Description("Control title")> _
		Public Property Label() As String = ""

	<System.ComponentModel.Category("02. Component Design")> _
	<System.ComponentModel.Description("Title to display for the current filter result")> _
	Public Property FilterResultText() As String = ""

	<System.ComponentModel.Category("02. Component Design")> _
		<System.ComponentModel.Description("Display each checkbox as a buttongroup")> _
		Public Property DisplayAsButtonGroup() As Boolean = False

	<System.ComponentModel.Category("02. Component Design")>
	<System.ComponentModel.Description("Button group background style")>
	<System.ComponentModel.TypeConverterAttribute(GetType(CssVisualClassList))> _
		Public Property ButtonGroupVariant() As String = "primary"

	<System.ComponentModel.Category("02. Component Design")>
	<System.ComponentModel.Description("Button group in vertical mode. Only if DisplayAsButtonGroup is True")> _
	Public Property ButtonGroupVertical() As Boolean = False

	''' <summary>
	''' Because Browsable is False, the category, description and converter on TableName have no
	''' effect in the grid.
	''' </summary>
	<System.ComponentModel.Browsable(False)> _
	<System.ComponentModel.TypeConverterAttribute(GetType(CurrentDesignPageFieldsList))> _
	<System.ComponentModel.Category("01. Data Bind")> _
	<System.ComponentModel.Description("Bind the control to a database table field")> _
	Public Property TableName As String = ""

	<System.ComponentModel.Category("02. Component Design")>
	<System.ComponentModel.Description("Checkbox class to use if DisplayAsButtonGroup is False")> _
	Public Property CheckboxClass() As String = "btn btn-light btn-sm m-1"

	<System.ComponentModel.Category("02. Component Design")>
	<System.ComponentModel.Description("Class for the component parent")> _
		Public Property WrapperClass() As String = "mb-4"
End Class

''' <summary>
''' Settings for a drop-down button filter. On top of the shared FieldName rule, it adds a
''' Comparator, button text, icon and style, and a hidden ButtonSize.
''' </summary>
<Serializable()> _
Public Class DropDownMenuListComponent

	Dim _field As String = ""

	<System.ComponentModel.Description("Bind the control to a database table field")> _
	<System.ComponentModel.TypeConverterAttribute(GetType(CurrentDesignPageFieldsList))> _
	<System.ComponentModel.Category("01. Data Bind")> _
	Public Property FieldName() As String
		Get
			Return _field
		End Get
		Set(ByVal value As String)

			If value <> "" Then
				Me.FilterResultText = ("'" + AppFunc.MakeTextReadable(value) + " : <b>' + this." + value + " + '</b>'")
			End If
			_field = value
		End Set
	End Property

	<System.ComponentModel.Category("01. Data Bind")> _
	<System.ComponentModel.Description("Filter record based on the component current value only")> _
	Public Property SingleFilter() As Boolean = True

	<System.ComponentModel.Category("01. Data Bind")> _
	<System.ComponentModel.Description("Comparator which is used to match the date. e.g =, <=, >=, !=")> _
	Public Property Comparator() As String = "="

	<System.ComponentModel.Category("01. Data Bind")> _
	<System.ComponentModel.Description("Title to display for the current filter result")> _
	Public Property FilterResultText() As String = ""

	<System.ComponentModel.Editor(GetType(CustomPropertyEditor), GetType(System.Drawing.Design.UITypeEditor))> _
	<System.ComponentModel.Category("01. Data Bind")> _
		<System.ComponentModel.Description("Set Datasource For The Control")> _
		Public Property Datasource As String = ""

	''' <summary>
	''' DisplayName changes only the grid caption to "Reset Item Text"; code still refers to
	''' ResetItemValue.
	''' </summary>
	<System.ComponentModel.Category("02. Component Design")> _
		<System.ComponentModel.DisplayName("Reset Item Text")> _
		Public Property ResetItemValue() As String = ""

	<System.ComponentModel.Category("02. Component Design")>
	<System.ComponentModel.Description("Button Text")> _
		<System.ComponentModel.DisplayName("Button Text")> _
		Public Property ButtonText() As String = "Drop Down"

	''' <summary>
	''' The icon is picked through IconPickerEditor and kept as a plain string.
	''' </summary>
	<System.ComponentModel.Editor(GetType(IconPickerEditor), GetType(System.Drawing.Design.UITypeEditor))> _
	<System.ComponentModel.Category("02. Component Design")>
	<System.ComponentModel.Description("Button Icon")> _
	Public Property ButtonIcon() As String = ""

	<System.ComponentModel.Category("02. Component Design")> _
	<System.ComponentModel.Description("Drop Down Button Style")> _
	<System.ComponentModel.TypeConverterAttribute(GetType(CssVisualClassList))> _
	Public Property ButtonVariant() As String = "primary"

	''' <summary>
	''' ButtonSize is hidden from the grid, so it stays "sm" unless code changes it.
	''' </summary>
	<System.ComponentModel.Browsable(False)> _
	Public Property ButtonSize() As String = "sm"

	<System.ComponentModel.Browsable(False)> _
	Public Property TableName As String = ""

	''' <summary>
	''' Uses the WrapperClassListConverter for editing, and its default "mb-2" gives a smaller
	''' margin than the list components' "mb-4".
	''' </summary>
	<System.ComponentModel.Category("02. Component Design")> _
		<System.ComponentModel.Description("Checkbox class to use if DisplayAsButtonGroup is False")> _
			<System.ComponentModel.TypeConverterAttribute(GetType(WrapperClassListConverter))> _
		Public Property WrapperClass() As String = "mb-2"
End Class

''' <summary>
''' Settings for a navigation-menu filter. In the grid, Label appears as "Header Title".
''' </summary>
<Serializable()> _
Public Class NavMenuListComponent

	Dim _field As String = ""

	<System.ComponentModel.Description("Bind the control to a database table field")> _
	<System.ComponentModel.TypeConverterAttribute(GetType(CurrentDesignPageFieldsList))> _
	<System.ComponentModel.Category("01. Data Bind")> _
	Public Property FieldName() As String
		Get
			Return _field
		End Get
		Set(ByVal value As String)

			If value <> "" Then
				Me.FilterResultText = ("'" + AppFunc.MakeTextReadable(value) + " : <b>' + this." + value + " + '</b>'")
			End If
			_field = value
		End Set
	End Property

	<System.ComponentModel.Description("Filter record based on the component current value only")> _
	<System.ComponentModel.Category("01. Data Bind")> _
	Public Property SingleFilter() As Boolean = True

	<System.ComponentModel.Description("Set Datasource For The Control")> _
	<System.ComponentModel.Category("01. Data Bind")> _
	<System.ComponentModel.Editor(GetType(CustomPropertyEditor), GetType(System.Drawing.Design.UITypeEditor))> _
	Public Property Datasource As String = ""

	<System.ComponentModel.Description("Header Title")> _
	<System.ComponentModel.Category("02. Component Design")> _
	<System.ComponentModel.DisplayName("Header Title")> _
	Public Property Label() As String = ""

	<System.ComponentModel.Description("Title to display for the current filter result")> _
	<System.ComponentModel.Category("02. Component Design")> _
	Public Property FilterResultText() As String = ""

	<System.ComponentModel.Category("02. Component Design")> _
		<System.ComponentModel.DisplayName("Reset Item Text")> _
		Public Property ResetItemValue() As String = ""

	<System.ComponentModel.Browsable(False)> _
	Public Property TableName As String = ""

	<System.ComponentModel.Category("02. Component Design")> _
		<System.ComponentModel.Description("Checkbox class to use if DisplayAsButtonGroup is False")> _
			<System.ComponentModel.TypeConverterAttribute(GetType(WrapperClassListConverter))> _
		Public Property WrapperClass() As String = "mb-2"

	''' <summary>
	''' Justify, Fill and Vertical carry only a category, so the grid shows them without help text.
	''' </summary>
	<System.ComponentModel.Category("02. Component Design")> _
	Public Property Justify() As Boolean = False

	<System.ComponentModel.Category("02. Component Design")> _
	Public Property Fill() As Boolean = False

	<System.ComponentModel.Category("02. Component Design")> _
	Public Property Vertical() As Boolean = False


	''' <summary>
	''' NavType defaults to "nav-pills" and is edited through the TabPageNavType converter.
	''' </summary>
	<System.ComponentModel.Category("02. Component Design")> _
	<System.ComponentModel.TypeConverterAttribute(GetType(TabPageNavType))> _
	Public Property NavType() As String = "nav-pills"

End Class
