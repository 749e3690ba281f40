' Describes a map for the property grid in three groups. The first sets display options: zoom, CSS
' size, controls and layer type. The second names the current design page's fields that supply
' each marker's latitude, longitude, address and label, picked through
' CurrentDesignPageFieldsList. The third holds the text run for map and marker clicks. Marker icon
' and info window settings accept either literal text or script that refers to data. The
' constructor fills the info window template from a stored code view.
Imports System.ComponentModel

<Serializable()> _
Public Class GoogleMap

    ''' <summary>
    ''' Zoom is kept as text; nothing in this class checks the 1 to 22 range.
    ''' </summary>
    <Category("01. Map Settings")>
    <Browsable(True)>
    <Description("Default map zoom level. Ranges from 1 to 22")> _
    Public Property DefaultZoom As String = "15"

    <Category("01. Map Settings")>
    <Browsable(True)>
    <Description("Style the display of the map with CSS Properties")> _
    Public Property CSSStyle As String = "width: 100%; height: 80vh;"

    <Category("01. Map Settings")>
    <Browsable(True)>
    <Description("Show or hide map zoom control")> _
    Public Property ShowZoomControl As Boolean = True

    <Category("01. Map Settings")>
    <Browsable(True)>
    <Description("Show or hide map Full Screen control")> _
    Public Property ShowFullScreenControl As Boolean = True

    <Category("01. Map Settings")>
    <Browsable(True)>
    <Description("Show or hide street view control")> _
    Public Property ShowStreetViewControl As Boolean = True

    <Category("01. Map Settings")>
    <Browsable(True)>
    <Description("Show or hide map type control")> _
    Public Property ShowMapTypeControl As Boolean = True

    ''' <summary>
    ''' Values come from GoogleMapTypeIdList; "Roadmap" is used until another is picked.
    ''' </summary>
    <Category("01. Map Settings")>
    <Browsable(True)>
    <TypeConverter(GetType(GoogleMapTypeIdList))>
    <Description("Deafult map layer type")> _
    Public Property DefaultMapLayer As String = "Roadmap"

    <Category("02. Map Marker Setting")>
    <Browsable(True)>
    <Description("Latitude Field")> _
    <TypeConverter(GetType(CurrentDesignPageFieldsList))> _
    Public Property LatitudeField As String = ""


    <Category("02. Map Marker Setting")>
    <Browsable(True)>
    <Description("Longitude Field")> _
    <TypeConverter(GetType(CurrentDesignPageFieldsList))> _
    Public Property LongitudeField As String = ""

    <Category("02. Map Marker Setting")>
    <Browsable(True)>
    <Description("Address Field. This will be used to get the place details if Latitude and Longitude Fields are not provided.")> _
    <TypeConverter(GetType(CurrentDesignPageFieldsList))> _
    Public Property AddressField As String = ""

    <Category("02. Map Marker Setting")>
    <Browsable(True)>
    <Description("Marker label text field.")> _
    <TypeConverter(GetType(CurrentDesignPageFieldsList))> _
    Public Property MarkerLabelField As String = ""

    <Category("02. Map Marker Setting")>
    <Browsable(True)>
    <Description("Add marker for place record")> _
    Public Property AddMarkerForEachplace As Boolean = True

    <Category("02. Map Marker Setting")>
    <Browsable(True)>
    <Description("Set marker image, eg. 'assets/images/mypin.png' OR function(){ return this.setPhotoUrl(data.userphoto,50,50) }")> _
    Public Property MarkerIcon As String = ""

    <Category("02. Map Marker Setting")>
    <Browsable(True)>
    <Description("Make the markers to be draggable")> _
    Public Property Draggable As Boolean = True

    <Category("02. Map Marker Setting")>
    <Browsable(True)>
    <Description("Info window content in string format eg. '<h4>'+ data.username + '</h4>' ")> _
    Public Property InfoWindowContent As String = ""

    <Category("03. Map Events")>
    <Browsable(True)>
    <Description("Action on map click")> _
    <TypeConverter(GetType(TabOrientationType))> _
    Public Property MapOnClickEvent As String = ""

    ''' <summary>
    ''' The default is two calls separated by a semicolon, while MapOnClickEvent starts empty.
    ''' </summary>
    <Category("03. Map Events")>
    <Browsable(True)>
    <TypeConverter(GetType(TabOrientationType))> _
    <Description("Action on map click")> _
    Public Property MarkerOnClickEvent As String = "openInfoWindow();setCurrentPlace()"

    Sub New()
        ' VB runs property initializers before the constructor body, so this replaces the empty
        ' InfoWindowContent default. The lookup has no Try, so an exception from CodeViews reaches
        ' whoever creates the GoogleMap.
        InfoWindowContent = CStr(FormHome.CodeViews("googlemapinfowindowcontent"))
    End Sub

End Class
