Imports GeographicLib

''' <summary>
''' Karney's solution of the inverse geodesic problem, handed on to the package GeographicLib.NET.
''' </summary>
Public Class GeodesicKarney

    ''' <summary>
    ''' The geodesic between two points on the ellipsoid, in degrees: returns the arc length a12 in
    ''' degrees, with the distance s12 and the reduced length m12 in metres, the azimuths in
    ''' degrees, the geodesic scales M12 and M21 and the area S12 in square metres.
    ''' </summary>
    Public Shared Function GenInverse(ByVal Ell As Ellipsoid, ByVal lat1 As Double, ByVal lon1 As Double, _
                                      ByVal lat2 As Double, ByVal lon2 As Double, ByVal outmask As UInteger, _
                                      ByRef Distance As Double, ByRef azi1 As Double, ByRef azi2 As Double, _
                                      ByRef ReducedLength As Double, ByRef Scale12 As Double, ByRef Scale21 As Double, _
                                      ByRef Area As Double) As Double
        Dim Geod As New Geodesic(Ell.SemiMayorAxis, 1.0 / Ell.InvFlattening)
        Return Geod.GenInverse(lat1, lon1, lat2, lon2, CType(outmask, GeodesicFlags), Distance, azi1, azi2, ReducedLength, Scale12, Scale21, Area)
    End Function

End Class
