''' <summary>
''' Conversions between geographic, geocentric and projected coordinates, datum shifts and the
''' geodesic distance. Geographic points hold longitude in X and latitude in Y, in radians.
''' </summary>
Public Module GeoFunction

    ''' <summary>
    ''' Geographic to geocentric coordinates on that ellipsoid.
    ''' </summary>
    Public Function LL2XYZ(ByVal Ell As Ellipsoid, ByVal Geo As Point3D) As Point3D
        ' N is the prime vertical radius of curvature. At latitude 0, SinLat is 0 and N equals a,
        ' so longitude 0, latitude 0 and height 0 on WGS 84 give X = 6378137, Y = 0, Z = 0.
        Dim a As Double = Ell.SemiMayorAxis
        Dim e2 As Double = Eccentricity2(Ell)
        Dim SinLat As Double = Math.Sin(Geo.Y)
        Dim N As Double = a / Math.Sqrt(1.0 - e2 * SinLat * SinLat)
        Dim P As Point3D
        P.X = (N + Geo.Z) * Math.Cos(Geo.Y) * Math.Cos(Geo.X)
        P.Y = (N + Geo.Z) * Math.Cos(Geo.Y) * Math.Sin(Geo.X)
        ' The factor 1 − e2 puts the pole on the semi-minor axis: at latitude 90°, N(1 − e2) =
        ' a·√(1 − e2) = b, because 1 − e2 equals (1 − f)².
        P.Z = (N * (1.0 - e2) + Geo.Z) * SinLat
        Return P
    End Function

    ''' <summary>
    ''' Geocentric to geographic coordinates on that ellipsoid, by iteration on the latitude.
    ''' </summary>
    Public Function XYZ2LL(ByVal Ell As Ellipsoid, ByVal Xyz As Point3D) As Point3D
        Dim a As Double = Ell.SemiMayorAxis
        Dim e2 As Double = Eccentricity2(Ell)
        ' p is the distance from the polar axis. The start latitude is exact for a point on the
        ' ellipsoid surface, where h is zero.
        Dim p As Double = Math.Sqrt(Xyz.X * Xyz.X + Xyz.Y * Xyz.Y)
        Dim Lat As Double = Math.Atan2(Xyz.Z, p * (1.0 - e2))
        Dim N, h, SinLat As Double
        ' Ten fixed passes refine height and latitude in turn, each from the latitude of the
        ' previous pass, with no convergence test.
        For i As Integer = 1 To 10
            SinLat = Math.Sin(Lat)
            N = a / Math.Sqrt(1.0 - e2 * SinLat * SinLat)
            h = p * Math.Cos(Lat) + Xyz.Z * SinLat - a * a / N
            Lat = Math.Atan2(Xyz.Z, p * (1.0 - e2 * N / (N + h)))
        Next
        SinLat = Math.Sin(Lat)
        N = a / Math.Sqrt(1.0 - e2 * SinLat * SinLat)
        Dim Geo As Point3D
        Geo.X = Math.Atan2(Xyz.Y, Xyz.X)
        Geo.Y = Lat
        ' The height is recomputed from the final latitude, so it matches the latitude returned.
        Geo.Z = p * Math.Cos(Lat) + Xyz.Z * SinLat - a * a / N
        Return Geo
    End Function

    ''' <summary>
    ''' Applies the shift to WGS 84 (ToWgs84 True) or its exact reverse (False): geocentric
    ''' translation (EPSG 9603), position vector (9606), coordinate frame rotation (9607) and
    ''' Molodensky-Badekas (9636). Any other method leaves the point as it is.
    ''' </summary>
    Public Function XYZ2XYZ(ByVal Conv As ConversionParameters, ByVal Xyz As Point3D, ByVal ToWgs84 As Boolean) As Point3D
        Dim rX As Double = Conv.RotationXrad
        Dim rY As Double = Conv.RotationYrad
        Dim rZ As Double = Conv.RotationZrad
        Dim Pivot As Point3D
        ' Position vector keeps the rotations as given. Coordinate frame and Molodensky-Badekas
        ' negate them, so one matrix serves both sign conventions. Geocentric translation zeroes
        ' them, making R the identity.
        Select Case Conv.Method
            Case "GC3p"
                rX = 0.0 : rY = 0.0 : rZ = 0.0
            Case "PV7p"
            Case "CF7p"
                rX = -rX : rY = -rY : rZ = -rZ
            Case "MB10p"
                rX = -rX : rY = -rY : rZ = -rZ
                ' Only Molodensky-Badekas sets the pivot. Elsewhere it keeps its zero default, so
                ' subtracting and re-adding it changes nothing.
                Pivot.X = Conv.RotationPointX : Pivot.Y = Conv.RotationPointY : Pivot.Z = Conv.RotationPointZ
            Case Else
                Return Xyz
        End Select
        ' A scale difference of 2.5 ppm gives M = 1.0000025. Geocentric translation ignores
        ' ScaleFactorPPM and uses 1.
        Dim M As Double = If(Conv.Method = "GC3p", 1.0, 1.0 + Conv.ScaleFactorPPM * 0.000001)
        ' Position vector rotation matrix
        Dim R(,) As Double = {{1.0, -rZ, rY}, {rZ, 1.0, -rX}, {-rY, rX, 1.0}}
        Dim V() As Double = {Xyz.X - Pivot.X, Xyz.Y - Pivot.Y, Xyz.Z - Pivot.Z}
        Dim W(2) As Double
        ' Forward: result = M·R·(input − pivot) + translation + pivot. For geocentric translation
        ' this reduces to adding DeltaX, DeltaY and DeltaZ.
        If ToWgs84 Then
            For i As Integer = 0 To 2
                W(i) = M * (R(i, 0) * V(0) + R(i, 1) * V(1) + R(i, 2) * V(2))
            Next
            W(0) += Conv.DeltaX : W(1) += Conv.DeltaY : W(2) += Conv.DeltaZ
        Else
            ' The reverse undoes the forward steps in opposite order. R is the small-angle matrix,
            ' not orthogonal, so its transpose would not undo it exactly.
            V(0) = (V(0) - Conv.DeltaX) / M : V(1) = (V(1) - Conv.DeltaY) / M : V(2) = (V(2) - Conv.DeltaZ) / M
            ' Solve R W = V by Cramer's rule
            Dim D As Double = Det3(R, Nothing, -1)
            For i As Integer = 0 To 2
                ' Unknown i is the determinant with column i replaced by V, divided by D. For
                ' geocentric translation R is the identity and W equals V.
                W(i) = Det3(R, V, i) / D
            Next
        End If
        Dim P As Point3D
        P.X = W(0) + Pivot.X
        P.Y = W(1) + Pivot.Y
        P.Z = W(2) + Pivot.Z
        Return P
    End Function

    ''' <summary>
    ''' Determinant of the matrix A, with its column Col replaced by V when Col is 0 to 2.
    ''' </summary>
    Private Function Det3(ByVal A(,) As Double, ByVal V() As Double, ByVal Col As Integer) As Double
        Dim B(2, 2) As Double
        For i As Integer = 0 To 2
            For j As Integer = 0 To 2
                B(i, j) = If(j = Col, V(i), A(i, j))
            Next
        Next
        Return B(0, 0) * (B(1, 1) * B(2, 2) - B(1, 2) * B(2, 1)) _
             - B(0, 1) * (B(1, 0) * B(2, 2) - B(1, 2) * B(2, 0)) _
             + B(0, 2) * (B(1, 0) * B(2, 1) - B(1, 1) * B(2, 0))
    End Function

    ''' <summary>
    ''' Geographic to projected coordinates; the height passes through. UTM takes its values from
    ''' UTMzone and IsNorthHemisphere. An unknown method gives easting and northing zero.
    ''' </summary>
    Public Function LL2EN(ByVal Ell As Ellipsoid, ByVal Proj As ProjectionParam, ByVal Geo As Point3D) As Point3D
        Dim P As Point3D
        ' The height passes through. Easting and northing keep their zero default when no method
        ' matches.
        P.Z = Geo.Z
        Select Case Proj.Method
            Case "UTM"
                TMercForward(Ell, UTMparam(Proj), Geo, P)
            Case "TMerc"
                TMercForward(Ell, Proj, Geo, P)
            Case "Merc"
                Dim a As Double = Ell.SemiMayorAxis
                Dim e As Double = Math.Sqrt(Eccentricity2(Ell))
                Dim SinLat As Double = Math.Sin(Geo.Y)
                ' Easting grows linearly with the longitude difference. This method does not use
                ' the latitude of origin.
                P.X = Proj.FalseEasting + a * Proj.OriginScale * (Geo.X - Proj.LongOrigin)
                ' The logarithm is the isometric latitude. It is zero at the equator, so an
                ' equatorial point gets northing FalseNorthing.
                P.Y = Proj.FalseNorthing + a * Proj.OriginScale * _
                      Math.Log(Math.Tan(Math.PI / 4.0 + Geo.Y / 2.0) * Math.Pow((1.0 - e * SinLat) / (1.0 + e * SinLat), e / 2.0))
            Case "LCC1", "LCC2"
                Dim n, F, r0 As Double
                LccConstants(Ell, Proj, n, F, r0)
                ' r is the radius from the cone apex and Theta the angle about it. At the origin r
                ' equals r0 and Theta is 0, giving exactly (FalseEasting, FalseNorthing).
                Dim r As Double = F * Math.Pow(LccT(Ell, Geo.Y), n)
                Dim Theta As Double = n * (Geo.X - Proj.LongOrigin)
                P.X = Proj.FalseEasting + r * Math.Sin(Theta)
                P.Y = Proj.FalseNorthing + r0 - r * Math.Cos(Theta)
        End Select
        Return P
    End Function

    ''' <summary>
    ''' Projected to geographic coordinates; the reverse of LL2EN.
    ''' </summary>
    Public Function EN2LL(ByVal Ell As Ellipsoid, ByVal Proj As ProjectionParam, ByVal Prj As Point3D) As Point3D
        Dim G As Point3D
        G.Z = Prj.Z
        Select Case Proj.Method
            Case "UTM"
                TMercReverse(Ell, UTMparam(Proj), Prj, G)
            Case "TMerc"
                TMercReverse(Ell, Proj, Prj, G)
            Case "Merc"
                Dim a As Double = Ell.SemiMayorAxis
                ' t = exp(−ψ), with ψ the isometric latitude recovered from the northing. The
                ' conformal latitude π/2 − 2·atan(t) then converts to geodetic. Northing
                ' FalseNorthing gives t = 1 and latitude 0.
                Dim t As Double = Math.Exp((Proj.FalseNorthing - Prj.Y) / (a * Proj.OriginScale))
                G.Y = ConformalToGeodetic(Ell, Math.PI / 2.0 - 2.0 * Math.Atan(t))
                G.X = (Prj.X - Proj.FalseEasting) / (a * Proj.OriginScale) + Proj.LongOrigin
            Case "LCC1", "LCC2"
                Dim n, F, r0 As Double
                LccConstants(Ell, Proj, n, F, r0)
                Dim dE As Double = Prj.X - Proj.FalseEasting
                Dim dN As Double = r0 - (Prj.Y - Proj.FalseNorthing)
                ' r takes the sign of n, as the forward r does through F, so r/F stays positive
                ' for the power. Theta flips both arguments for a southern cone for the same
                ' reason.
                Dim r As Double = Math.Sign(n) * Math.Sqrt(dE * dE + dN * dN)
                Dim Theta As Double = If(n > 0, Math.Atan2(dE, dN), Math.Atan2(-dE, -dN))
                Dim t As Double = Math.Pow(r / F, 1.0 / n)
                G.Y = ConformalToGeodetic(Ell, Math.PI / 2.0 - 2.0 * Math.Atan(t))
                G.X = Theta / n + Proj.LongOrigin
        End Select
        Return G
    End Function

    ''' <summary>
    ''' The geodesic distance in metres by Vincenty's inverse formula, with the azimuths in
    ''' radians at the start point and, in the direction of travel, at the end point. Where the
    ''' iteration does not converge (nearly antipodal points) all three are NaN.
    ''' </summary>
    Public Function EllDistance(ByVal Ell As Ellipsoid, ByVal P1 As Point3D, ByVal P2 As Point3D, _
                                ByRef Azi12 As Double, ByRef Azi21 As Double) As Double
        Dim a As Double = Ell.SemiMayorAxis
        Dim f As Double = 1.0 / Ell.InvFlattening
        Dim b As Double = a * (1.0 - f)
        ' L is the longitude difference. Lambda, its counterpart on the auxiliary sphere, starts
        ' at L and is refined by the loop. U1 and U2 are reduced latitudes.
        Dim L As Double = P2.X - P1.X
        Dim U1 As Double = Math.Atan((1.0 - f) * Math.Tan(P1.Y))
        Dim U2 As Double = Math.Atan((1.0 - f) * Math.Tan(P2.Y))
        Dim SinU1 As Double = Math.Sin(U1), CosU1 As Double = Math.Cos(U1)
        Dim SinU2 As Double = Math.Sin(U2), CosU2 As Double = Math.Cos(U2)
        Dim Lambda As Double = L, LambdaP As Double
        Dim SinSigma, CosSigma, Sigma, SinAlpha, Cos2Alpha, Cos2SigmaM, C As Double
        Dim Iter As Integer = 0
        Do
            Dim SinLambda As Double = Math.Sin(Lambda), CosLambda As Double = Math.Cos(Lambda)
            SinSigma = Math.Sqrt((CosU2 * SinLambda) ^ 2 + (CosU1 * SinU2 - SinU1 * CosU2 * CosLambda) ^ 2)
            If SinSigma = 0.0 Then
                ' coincident points
                Azi12 = 0.0 : Azi21 = 0.0
                Return 0.0
            End If
            CosSigma = SinU1 * SinU2 + CosU1 * CosU2 * CosLambda
            Sigma = Math.Atan2(SinSigma, CosSigma)
            SinAlpha = CosU1 * CosU2 * SinLambda / SinSigma
            Cos2Alpha = 1.0 - SinAlpha * SinAlpha
            ' Cos2Alpha of zero means a line along the equator, so the term is set to 0 rather
            ' than dividing by zero.
            Cos2SigmaM = If(Cos2Alpha = 0.0, 0.0, CosSigma - 2.0 * SinU1 * SinU2 / Cos2Alpha)
            C = f / 16.0 * Cos2Alpha * (4.0 + f * (4.0 - 3.0 * Cos2Alpha))
            LambdaP = Lambda
            Lambda = L + (1.0 - C) * f * SinAlpha * _
                     (Sigma + C * SinSigma * (Cos2SigmaM + C * CosSigma * (-1.0 + 2.0 * Cos2SigmaM * Cos2SigmaM)))
            Iter += 1
        Loop While Math.Abs(Lambda - LambdaP) > 0.000000000001 And Iter < 200
        ' A change still above the tolerance means the passes ran out, so distance and both
        ' azimuths become NaN.
        If Math.Abs(Lambda - LambdaP) > 0.000000000001 Then
            Azi12 = Double.NaN : Azi21 = Double.NaN
            Return Double.NaN
        End If
        ' uSq, AA and BB are the series terms that turn the spherical arc Sigma into metres as
        ' b·AA·(Sigma − DeltaSigma).
        Dim uSq As Double = Cos2Alpha * (a * a - b * b) / (b * b)
        Dim AA As Double = 1.0 + uSq / 16384.0 * (4096.0 + uSq * (-768.0 + uSq * (320.0 - 175.0 * uSq)))
        Dim BB As Double = uSq / 1024.0 * (256.0 + uSq * (-128.0 + uSq * (74.0 - 47.0 * uSq)))
        Dim DeltaSigma As Double = BB * SinSigma * (Cos2SigmaM + BB / 4.0 * (CosSigma * (-1.0 + 2.0 * Cos2SigmaM * Cos2SigmaM) - _
                                   BB / 6.0 * Cos2SigmaM * (-3.0 + 4.0 * SinSigma * SinSigma) * (-3.0 + 4.0 * Cos2SigmaM * Cos2SigmaM)))
        Azi12 = Math.Atan2(CosU2 * Math.Sin(Lambda), CosU1 * SinU2 - SinU1 * CosU2 * Math.Cos(Lambda))
        Azi21 = Math.Atan2(CosU1 * Math.Sin(Lambda), -SinU1 * CosU2 + CosU1 * SinU2 * Math.Cos(Lambda))
        Return b * AA * (Sigma - DeltaSigma)
    End Function

    Private Function Eccentricity2(ByVal Ell As Ellipsoid) As Double
        ' e² = f(2 − f). For WGS 84, f ≈ 0.0033528 gives e² ≈ 0.0066944.
        Dim f As Double = 1.0 / Ell.InvFlattening
        Return f * (2.0 - f)
    End Function

    ''' <summary>
    ''' The Transverse Mercator of a UTM zone.
    ''' </summary>
    Private Function UTMparam(ByVal Proj As ProjectionParam) As ProjectionParam
        ' The central meridian is 6·zone − 183 degrees, so zone 31 gives 3° and zone 1 gives
        ' −177°. Southern zones get a false northing of 10,000,000 m.
        Return ProjectionParam.SetTMerc(0.0, DegRad(6.0 * Proj.UTMzone - 183.0), 0.9996, 500000.0, _
                                        If(Proj.IsNorthHemisphere, 0.0, 10000000.0), Proj.Name)
    End Function

    ''' <summary>
    ''' The series constants of the Transverse Mercator (EPSG 9807, Krueger's series to n^4):
    ''' B, the forward (h) or reverse coefficients, and the meridian distance M0 of the origin.
    ''' </summary>
    Private Sub TMercConstants(ByVal Ell As Ellipsoid, ByVal Proj As ProjectionParam, ByVal Reverse As Boolean, _
                               ByRef B As Double, ByRef h() As Double, ByRef M0 As Double)
        Dim f As Double = 1.0 / Ell.InvFlattening
        ' n is the third flattening. B is the rectifying radius that scales ξ and η into metres.
        Dim n As Double = f / (2.0 - f)
        B = Ell.SemiMayorAxis / (1.0 + n) * (1.0 + n ^ 2 / 4.0 + n ^ 4 / 64.0)
        Dim hf() As Double = {n / 2.0 - 2.0 / 3.0 * n ^ 2 + 5.0 / 16.0 * n ^ 3 + 41.0 / 180.0 * n ^ 4, _
                              13.0 / 48.0 * n ^ 2 - 3.0 / 5.0 * n ^ 3 + 557.0 / 1440.0 * n ^ 4, _
                              61.0 / 240.0 * n ^ 3 - 103.0 / 140.0 * n ^ 4, _
                              49561.0 / 161280.0 * n ^ 4}
        Dim hr() As Double = {n / 2.0 - 2.0 / 3.0 * n ^ 2 + 37.0 / 96.0 * n ^ 3 - 1.0 / 360.0 * n ^ 4, _
                              1.0 / 48.0 * n ^ 2 + 1.0 / 15.0 * n ^ 3 - 437.0 / 1440.0 * n ^ 4, _
                              17.0 / 480.0 * n ^ 3 - 37.0 / 840.0 * n ^ 4, _
                              4397.0 / 161280.0 * n ^ 4}
        ' h takes the forward or reverse coefficients. M0 below always uses the forward ones,
        ' since it is a forward value at the origin.
        h = If(Reverse, hr, hf)
        ' On the central meridian η is zero and the cosh factors are 1, so M0 = B·ξ of the origin.
        ' A latitude of origin 0, as in UTM, gives M0 = 0.
        Dim Xi0 As Double = Math.Asin(Math.Sin(ConformalLatitude(Ell, Proj.LatOrigin)))
        Dim Xi As Double = Xi0
        For i As Integer = 1 To 4
            Xi += hf(i - 1) * Math.Sin(2 * i * Xi0)
        Next
        M0 = B * Xi
    End Sub

    Private Sub TMercForward(ByVal Ell As Ellipsoid, ByVal Proj As ProjectionParam, ByVal Geo As Point3D, ByRef P As Point3D)
        Dim B, M0 As Double
        Dim h() As Double = Nothing
        TMercConstants(Ell, Proj, False, B, h, M0)
        Dim Beta As Double = ConformalLatitude(Ell, Geo.Y)
        ' Eta0 and Xi0 are the spherical Transverse Mercator coordinates of the conformal
        ' latitude. The loop adds the four Krüger series terms.
        Dim Eta0 As Double = Atanh(Math.Cos(Beta) * Math.Sin(Geo.X - Proj.LongOrigin))
        Dim Xi0 As Double = Math.Asin(Math.Sin(Beta) * Math.Cosh(Eta0))
        Dim Xi As Double = Xi0, Eta As Double = Eta0
        For i As Integer = 1 To 4
            Xi += h(i - 1) * Math.Sin(2 * i * Xi0) * Math.Cosh(2 * i * Eta0)
            Eta += h(i - 1) * Math.Cos(2 * i * Xi0) * Math.Sinh(2 * i * Eta0)
        Next
        ' A point on the central meridian at the latitude of origin has Eta 0 and B·Xi = M0, so it
        ' maps to (FalseEasting, FalseNorthing).
        P.X = Proj.FalseEasting + Proj.OriginScale * B * Eta
        P.Y = Proj.FalseNorthing + Proj.OriginScale * (B * Xi - M0)
    End Sub

    Private Sub TMercReverse(ByVal Ell As Ellipsoid, ByVal Proj As ProjectionParam, ByVal Prj As Point3D, ByRef G As Point3D)
        Dim B, M0 As Double
        Dim h() As Double = Nothing
        TMercConstants(Ell, Proj, True, B, h, M0)
        Dim Eta1 As Double = (Prj.X - Proj.FalseEasting) / (B * Proj.OriginScale)
        ' Adding OriginScale·M0 before dividing turns the northing back into ξ measured from the
        ' equator.
        Dim Xi1 As Double = ((Prj.Y - Proj.FalseNorthing) + Proj.OriginScale * M0) / (B * Proj.OriginScale)
        Dim Xi0 As Double = Xi1, Eta0 As Double = Eta1
        For i As Integer = 1 To 4
            Xi0 -= h(i - 1) * Math.Sin(2 * i * Xi1) * Math.Cosh(2 * i * Eta1)
            Eta0 -= h(i - 1) * Math.Cos(2 * i * Xi1) * Math.Sinh(2 * i * Eta1)
        Next
        Dim Beta As Double = Math.Asin(Math.Sin(Xi0) / Math.Cosh(Eta0))
        G.Y = ConformalToGeodetic(Ell, Beta)
        ' Asin limits the result to within ±90° of the central meridian.
        G.X = Proj.LongOrigin + Math.Asin(Math.Tanh(Eta0) / Math.Cos(Beta))
    End Sub

    ''' <summary>
    ''' The conformal latitude of a geodetic latitude.
    ''' </summary>
    Private Function ConformalLatitude(ByVal Ell As Ellipsoid, ByVal Lat As Double) As Double
        Dim e As Double = Math.Sqrt(Eccentricity2(Ell))
        ' Q is the isometric latitude, and Atan(Sinh(Q)) turns it into the conformal latitude.
        ' Latitude 0 gives 0.
        Dim Q As Double = Asinh(Math.Tan(Lat)) - e * Atanh(e * Math.Sin(Lat))
        Return Math.Atan(Math.Sinh(Q))
    End Function

    ''' <summary>
    ''' The geodetic latitude of a conformal latitude, by iteration.
    ''' </summary>
    Private Function ConformalToGeodetic(ByVal Ell As Ellipsoid, ByVal Beta As Double) As Double
        Dim e As Double = Math.Sqrt(Eccentricity2(Ell))
        Dim Q1 As Double = Asinh(Math.Tan(Beta))
        Dim Q As Double = Q1
        ' Solves Q = Q1 + e·atanh(e·tanh Q) by fifteen fixed passes with no convergence test. The
        ' final Q equals Asinh(Tan(φ)) for the geodetic latitude φ returned below.
        For i As Integer = 1 To 15
            Q = Q1 + e * Atanh(e * Math.Tanh(Q))
        Next
        Return Math.Atan(Math.Sinh(Q))
    End Function

    ''' <summary>
    ''' The t of the Lambert Conic Conformal at a latitude.
    ''' </summary>
    Private Function LccT(ByVal Ell As Ellipsoid, ByVal Lat As Double) As Double
        Dim e As Double = Math.Sqrt(Eccentricity2(Ell))
        Dim SinLat As Double = Math.Sin(Lat)
        ' t is 1 at the equator and falls to 0 at the north pole, where Tan(π/4 − Lat/2) is 0.
        Return Math.Tan(Math.PI / 4.0 - Lat / 2.0) / Math.Pow((1.0 - e * SinLat) / (1.0 + e * SinLat), e / 2.0)
    End Function

    ''' <summary>
    ''' The cone constant n, a F k0 (as F) and the radius r0 of the origin of a Lambert Conic
    ''' Conformal with one (EPSG 9801) or two (EPSG 9802) standard parallels.
    ''' </summary>
    Private Sub LccConstants(ByVal Ell As Ellipsoid, ByVal Proj As ProjectionParam, ByRef n As Double, ByRef F As Double, ByRef r0 As Double)
        Dim e2 As Double = Eccentricity2(Ell)
        Dim m1, t1 As Double
        Dim k0 As Double = 1.0
        ' With one standard parallel the origin latitude is that parallel and OriginScale its
        ' scale. With two, k0 stays 1 and the origin latitude serves only r0.
        If Proj.Method = "LCC1" Then
            n = Math.Sin(Proj.LatOrigin)
            m1 = Math.Cos(Proj.LatOrigin) / Math.Sqrt(1.0 - e2 * Math.Sin(Proj.LatOrigin) ^ 2)
            t1 = LccT(Ell, Proj.LatOrigin)
            k0 = Proj.OriginScale
        Else
            m1 = Math.Cos(Proj.FirstParallel) / Math.Sqrt(1.0 - e2 * Math.Sin(Proj.FirstParallel) ^ 2)
            Dim m2 As Double = Math.Cos(Proj.SecondParallel) / Math.Sqrt(1.0 - e2 * Math.Sin(Proj.SecondParallel) ^ 2)
            t1 = LccT(Ell, Proj.FirstParallel)
            Dim t2 As Double = LccT(Ell, Proj.SecondParallel)
            ' Equal parallels would make the logarithm ratio 0/0, so n falls back to the sine of
            ' that parallel.
            n = If(Proj.FirstParallel = Proj.SecondParallel, Math.Sin(Proj.FirstParallel), _
                   (Math.Log(m1) - Math.Log(m2)) / (Math.Log(t1) - Math.Log(t2)))
        End If
        ' F carries the sign of n, so for a southern cone F and every r are negative.
        F = Ell.SemiMayorAxis * k0 * m1 / (n * Math.Pow(t1, n))
        r0 = F * Math.Pow(LccT(Ell, Proj.LatOrigin), n)
    End Sub

    Private Function Asinh(ByVal x As Double) As Double
        ' Working on |x| and restoring the sign avoids the cancellation in x + √(x² + 1) for large
        ' negative x. An x of 0 gives 0.
        Return Math.Sign(x) * Math.Log(Math.Abs(x) + Math.Sqrt(x * x + 1.0))
    End Function

    Private Function Atanh(ByVal x As Double) As Double
        ' x = ±1 gives an infinite result, and |x| > 1 gives NaN.
        Return 0.5 * Math.Log((1.0 + x) / (1.0 - x))
    End Function

End Module
