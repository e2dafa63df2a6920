''' <summary>
''' A map projection. Method is "UTM", "TMerc", "Merc", "LCC1" or "LCC2"; angles are in radians,
''' false coordinates in metres.
''' </summary>
Public Structure ProjectionParam
    ''' <summary>
    ''' Each Set function below fills this with its own tag. SetMerc and both Lambert functions
    ''' start from SetTMerc and then overwrite only this tag and their parallels.
    ''' </summary>
    Dim Method As String
    Dim Name As String
    ''' <summary>
    ''' Only SetUTM sets the zone. Every other method leaves it at 0.
    ''' </summary>
    Dim UTMzone As Integer
    Dim IsNorthHemisphere As Boolean
    Dim LatOrigin As Double
    Dim LongOrigin As Double
    Dim FirstParallel As Double
    Dim SecondParallel As Double
    ''' <summary>
    ''' SetLambertConical2parallels always stores 1.0 here, because the two parallels carry the
    ''' scale instead.
    ''' </summary>
    Dim OriginScale As Double
    Dim FalseEasting As Double
    Dim FalseNorthing As Double

    ''' <summary>
    ''' A UTM zone, with the values of its Transverse Mercator.
    ''' </summary>
    Public Shared Function SetUTM(ByVal Zone As Integer, ByVal IsNorth As Boolean) As ProjectionParam
        Dim P As New ProjectionParam
        P.Method = "UTM"
        ' Zone 32 north gives "UTM Zone 32N". Zone 33 south gives "UTM Zone 33S".
        P.Name = "UTM Zone " & Zone & If(IsNorth, "N", "S")
        P.UTMzone = Zone
        P.IsNorthHemisphere = IsNorth
        P.LatOrigin = 0.0
        ' The central meridian is 6·zone − 183 degrees. Zone 32 gives 9°, zone 33 gives 15° and
        ' zone 1 gives −177°. The result is converted to radians.
        P.LongOrigin = DegRad(6.0 * Zone - 183.0)
        P.OriginScale = 0.9996
        P.FalseEasting = 500000.0
        ' In the south a false northing of 10,000,000 m is added, so that points just south of the
        ' equator keep positive northings.
        P.FalseNorthing = If(IsNorth, 0.0, 10000000.0)
        Return P
    End Function

    Public Shared Function SetTMerc(ByVal LatOrigin As Double, ByVal LongOrigin As Double, ByVal Scale As Double, _
                                    ByVal FalseEasting As Double, ByVal FalseNorthing As Double, ByVal Name As String) As ProjectionParam
        Dim P As New ProjectionParam
        P.Method = "TMerc"
        P.Name = Name
        ' Projections other than UTM always count as northern. Any hemisphere offset for them has
        ' to come through the false northing the caller passes in.
        P.IsNorthHemisphere = True
        P.LatOrigin = LatOrigin
        P.LongOrigin = LongOrigin
        P.OriginScale = Scale
        P.FalseEasting = FalseEasting
        P.FalseNorthing = FalseNorthing
        Return P
    End Function

    Public Shared Function SetMerc(ByVal LongOrigin As Double, ByVal Scale As Double, _
                                   ByVal FalseEasting As Double, ByVal FalseNorthing As Double, ByVal Name As String) As ProjectionParam
        ' Mercator is built as a Transverse Mercator with latitude of origin 0. Only the method
        ' tag is changed afterwards.
        Dim P As ProjectionParam = SetTMerc(0.0, LongOrigin, Scale, FalseEasting, FalseNorthing, Name)
        P.Method = "Merc"
        Return P
    End Function

    ''' <summary>
    ''' Lambert Conic Conformal with one standard parallel, which is its latitude of origin.
    ''' </summary>
    Public Shared Function SetLambertConical1parallel(ByVal LatOrigin As Double, ByVal LongOrigin As Double, ByVal Scale As Double, _
                                                      ByVal FalseEasting As Double, ByVal FalseNorthing As Double, ByVal Name As String) As ProjectionParam
        ' With one standard parallel, the latitude of origin is also that parallel, so the same
        ' value goes into FirstParallel.
        Dim P As ProjectionParam = SetTMerc(LatOrigin, LongOrigin, Scale, FalseEasting, FalseNorthing, Name)
        P.Method = "LCC1"
        P.FirstParallel = LatOrigin
        Return P
    End Function

    Public Shared Function SetLambertConical2parallels(ByVal LatFalseOrigin As Double, ByVal LongFalseOrigin As Double, _
                                                       ByVal FirstParallel As Double, ByVal SecondParallel As Double, _
                                                       ByVal EastingFalseOrigin As Double, ByVal NorthingFalseOrigin As Double, ByVal Name As String) As ProjectionParam
        ' The false origin values fill the TMerc origin fields, and the scale is fixed at 1.0.
        ' SecondParallel is set only here, so it stays 0 for every other method.
        Dim P As ProjectionParam = SetTMerc(LatFalseOrigin, LongFalseOrigin, 1.0, EastingFalseOrigin, NorthingFalseOrigin, Name)
        P.Method = "LCC2"
        P.FirstParallel = FirstParallel
        P.SecondParallel = SecondParallel
        Return P
    End Function

End Structure
