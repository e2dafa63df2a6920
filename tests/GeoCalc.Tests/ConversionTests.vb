''' <summary>
''' The point conversion through Functions, as the main window calls it. Reference figures come
''' from PROJ (cs2cs and cct) on the EPSG guidance-note examples.
''' </summary>
Public Class ConversionTests

    ''' <summary>
    ''' Zero translations, so a point stays on its own ellipsoid apart from projecting.
    ''' </summary>
    Private Shared ReadOnly NoShift As ConversionParameters = ConversionParameters.SetConversion(0, 0, 0, "WGS 84")

    ''' <summary>
    ''' Takes latitude first but stores longitude in X and latitude in Y, both in radians.
    ''' </summary>
    Private Shared Function Geo(ByVal LatDeg As Double, ByVal LonDeg As Double, Optional ByVal H As Double = 0) As Point3D
        Dim P As Point3D
        P.X = DegRad(LonDeg) : P.Y = DegRad(LatDeg) : P.Z = H
        Return P
    End Function

    ''' <summary>
    ''' Ellipsoid, projection, geographic point and its projected coordinates for each method.
    ''' </summary>
    Private Shared Sub ProjectionCase(ByVal Method As String, ByRef Ell As Ellipsoid, ByRef Proj As ProjectionParam, _
                                      ByRef G As Point3D, ByRef E As Double, ByRef N As Double)
        ' One US survey foot is 1200/3937 ≈ 0.3048006 m. A false easting of 2,000,000 ftUS is
        ' therefore ≈ 609,601.22 m.
        Const FtUS As Double = 1200.0 / 3937.0
        Select Case Method
            Case "UTM"
                Ell = New Ellipsoid(7030) : Proj = ProjectionParam.SetUTM(33, True)
                G = Geo(46.129047, 11.10998, 222) : E = 199496.671 : N = 5115745.259
            Case "TMerc"
                Ell = New Ellipsoid(7001)
                Proj = ProjectionParam.SetTMerc(DegRad(49), DegRad(-2), 0.9996012717, 400000, -100000, "British National Grid")
                G = Geo(50.5, 0.5) : E = 577274.9838 : N = 69740.4923
            Case "Merc"
                Ell = New Ellipsoid(7004) : Proj = ProjectionParam.SetMerc(DegRad(110), 0.997, 3900000, 900000, "NEIEZ")
                G = Geo(-3, 120) : E = 5009726.5833 : N = 569150.8186
            Case "LCC1"
                Ell = New Ellipsoid(7008)
                Proj = ProjectionParam.SetLambertConical1parallel(DegRad(18), DegRad(-77), 1, 250000, 150000, "Jamaica")
                G = Geo(17.932166667, -76.943683333) : E = 255966.5822 : N = 142493.5114
            Case "LCC2"
                Ell = New Ellipsoid(7008)
                Proj = ProjectionParam.SetLambertConical2parallels(DegRad(27 + 50 / 60.0), DegRad(-99), DegRad(28 + 23 / 60.0), _
                                                                   DegRad(30 + 17 / 60.0), 2000000 * FtUS, 0, "Texas South Central")
                ' The reference easting and northing are in US survey feet, so they are converted
                ' to metres to match Prj.
                G = Geo(28.5, -96) : E = 2963503.9128 * FtUS : N = 254759.8006 * FtUS
        End Select
    End Sub

    <Theory>
    <InlineData("UTM")>
    <InlineData("TMerc")>
    <InlineData("Merc")>
    <InlineData("LCC1")>
    <InlineData("LCC2")>
    Public Sub ProjectionMethodsMatchReferenceBothWays(ByVal Method As String)
        ' A Nothing structure is its default value. ProjectionCase fills everything for the five
        ' methods in the InlineData list.
        Dim Ell As Ellipsoid = Nothing, Proj As ProjectionParam = Nothing, G As Point3D, E, N As Double
        ProjectionCase(Method, Ell, Proj, G, E, N)
        Dim Prj, Xyz, Back As Point3D
        ' geographic input
        UpdateSourceCoords(G, True, Ell, Proj, NoShift, Prj, Xyz)
        Assert.Equal(E, Prj.X, 3)
        Assert.Equal(N, Prj.Y, 3)
        ' The height must pass into the projected point unchanged and exactly.
        Assert.Equal(G.Z, Prj.Z)
        ' projected input
        UpdateSourceCoords(Prj, False, Ell, Proj, NoShift, Back, Xyz)
        Assert.Equal(G.X, Back.X, 10)
        Assert.Equal(G.Y, Back.Y, 10)
    End Sub

    <Fact>
    Public Sub UtmZoneIsTakenFromZoneAndHemisphere()
        ' as the projection dialog leaves it when a zone is typed
        Dim Proj As ProjectionParam = ProjectionParam.SetUTM(32, True)
        ' LongOrigin stays at zone 32's 9° and FalseNorthing stays at 0. Getting zone 33 south
        ' back shows the projection comes from UTMzone and IsNorthHemisphere.
        Proj.UTMzone = 33
        Proj.IsNorthHemisphere = False
        Dim Prj, Xyz As Point3D
        UpdateSourceCoords(Geo(46.129047, 11.10998), True, New Ellipsoid(), Proj, NoShift, Prj, Xyz)
        Assert.Equal(199496.671, Prj.X, 3)
        ' The southern hemisphere adds 10,000,000 m to the northern-zone northing.
        Assert.Equal(5115745.259 + 10000000, Prj.Y, 3)
    End Sub

    <Theory>
    <InlineData("GC3p", 3657660.66, 255768.55, 5201386.61)>
    <InlineData("PV7p", 3657660.7741, 255778.43, 5201387.7491)>
    <InlineData("CF7p", 3657660.7741, 255778.43, 5201387.7491)>
    <InlineData("MB10p", 2550138.4507, -5749799.8506, 1053759.4089)>
    Public Sub ShiftMethodsMatchReferenceAndReverse(ByVal Method As String, ByVal X As Double, ByVal Y As Double, ByVal Z As Double)
        Dim Src As Point3D
        ' A geocentric point in metres. The MB10p case replaces it below.
        Src.X = 3657660.66 : Src.Y = 255768.55 : Src.Z = 5201382.11
        ' One arc-second in radians, which is the unit the shift rotations are given in.
        Dim Sec As Double = DegRad(1 / 3600.0)
        Dim Conv As ConversionParameters
        Select Case Method
            Case "GC3p"
                ' Only DZ = 4.5 is set, so Z goes from 5201382.11 to 5201386.61 while X and Y stay
                ' the same.
                Conv = ConversionParameters.SetConversion(0, 0, 4.5, "WGS 72")
            Case "PV7p"
                Conv = ConversionParameters.SetConversion(0, 0, 4.5, 0, 0, 0.554 * Sec, 0.219, True, "WGS 72")
            Case "CF7p"
                ' The coordinate frame case has the rotation with the opposite sign and the False
                ' flag. It expects the same WGS 84 point as the position vector case.
                Conv = ConversionParameters.SetConversion(0, 0, 4.5, 0, 0, -0.554 * Sec, 0.219, False, "WGS 72")
            Case Else
                Src.X = 2550408.96 : Src.Y = -5749912.26 : Src.Z = 1054119.7
                Conv = ConversionParameters.SetConversion(-270.933, 115.599, -360.226, -5.266 * Sec, -1.238 * Sec, 2.381 * Sec, -5.109, _
                                                          2464351.59, -5783466.61, 974809.81, "La Canoa")
        End Select
        Dim Ell As New Ellipsoid(7022)
        Dim Proj As ProjectionParam = ProjectionParam.SetUTM(20, True)
        Dim Prj, SrcXyz As Point3D
        ' The geocentric source is turned into geographic input. The returned WGS 84 point is
        ' compared to X, Y and Z in metres.
        Dim Wgs As Point3D = UpdateSourceCoords(XYZ2LL(Ell, Src), True, Ell, Proj, Conv, Prj, SrcXyz)
        Assert.Equal(X, Wgs.X, 3)
        Assert.Equal(Y, Wgs.Y, 3)
        Assert.Equal(Z, Wgs.Z, 3)
        ' the same shift as the target's takes the WGS 84 point back
        Dim TgtGeo, TgtPrj, TgtXyz As Point3D
        ' Using the source's shift as the target's must bring back the original geocentric and
        ' projected coordinates to 4 decimals.
        Assert.True(UpdateTargetCoords(Wgs, Ell, Proj, Conv, TgtGeo, TgtPrj, TgtXyz))
        Assert.Equal(Src.X, TgtXyz.X, 4)
        Assert.Equal(Src.Y, TgtXyz.Y, 4)
        Assert.Equal(Src.Z, TgtXyz.Z, 4)
        Assert.Equal(Prj.X, TgtPrj.X, 4)
        Assert.Equal(Prj.Y, TgtPrj.Y, 4)
    End Sub

End Class
