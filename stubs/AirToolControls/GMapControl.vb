' Stand-in for the GMap.NET map control (GMap.NET.WindowsForms.GMapControl) and its enums: there is
' no map renderer here, so it shows an empty area in its EmptyTileColor.
Namespace GMap.NET

    Public Enum MouseWheelZoomType
        MousePositionAndCenter
    End Enum
End Namespace

Namespace GMap.NET.WindowsForms

    Public Enum HelperLineOptions
        DontShow
    End Enum

    Public Enum ScaleModes
        [Integer]
    End Enum

    Public Class GMapControl
        Inherits Control

        Public Property Bearing As Single
        Public Property CanDragMap As Boolean
        Public Property EmptyTileColor As Color = Color.Navy
        Public Property GrayScaleMode As Boolean
        Public Property HelperLineOption As HelperLineOptions
        Public Property LevelsKeepInMemory As Integer
        Public Property MarkersEnabled As Boolean
        Public Property MaxZoom As Integer
        Public Property MinZoom As Integer
        Public Property MouseWheelZoomEnabled As Boolean
        Public Property MouseWheelZoomType As MouseWheelZoomType
        Public Property NegativeMode As Boolean
        Public Property PolygonsEnabled As Boolean
        Public Property RetryLoadTile As Integer
        Public Property RoutesEnabled As Boolean
        Public Property ScaleMode As ScaleModes
        Public Property SelectedAreaFillColor As Color
        Public Property ShowTileGridLines As Boolean
        Public Property Zoom As Double

        ''' <summary>
        ''' Paints only EmptyTileColor, and none of the properties above change anything, whereas
        ''' GMap.NET draws map tiles, markers and routes and applies these settings.
        ''' </summary>
        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            e.Graphics.Clear(EmptyTileColor)
        End Sub
    End Class
End Namespace
