' A map centre (latitude and longitude) with an integer zoom, plus preset positions for the world,
' the USA and Canada.
Option Explicit On 
Option Strict On

Public Class MapPosition
    ''' <summary>
    ''' These are public fields, so callers can change them without setPosition, and nothing checks
    ''' their ranges.
    ''' </summary>
    Public lat As Double
    Public lon As Double
    Public zoom As Integer
    Public Sub setPosition(ByVal lat_arg As Double, ByVal lon_arg As Double, ByVal zoom_arg As Integer)
        lat = lat_arg
        lon = lon_arg
        zoom = zoom_arg
    End Sub
    Public Sub New(ByVal lat As Double, ByVal lon As Double, ByVal zoom As Integer)
        setPosition(lat, lon, zoom)
    End Sub
    ''' <summary>
    ''' Copies the fields of a fresh Canada() result, so a default position is latitude 45.4208,
    ''' longitude -75.69 at zoom 4.
    ''' </summary>
    Public Sub New()
        Dim defaultPosition As MapPosition = Canada()
        lat = defaultPosition.lat
        lon = defaultPosition.lon
        zoom = defaultPosition.zoom
    End Sub
    Public Shared Function USA() As MapPosition
        Return New MapPosition(40, -97, 4)
    End Function
    Public Shared Function World() As MapPosition
        Return New MapPosition(0, 0, 1)
    End Function
    Public Shared Function Canada() As MapPosition
        Return New MapPosition(45.4208, -75.69, 4)
    End Function
End Class
