''' <summary>
''' Drives the distance window only through its own handlers. A helper builds the window on a given
''' ellipsoid with UTM 32 north, then points are typed into the latitude and longitude boxes. Each
''' point is committed by running its LostFocus handler. BtCompute_Click then fills two sets of
''' labels, V and K, with distance and both azimuths. The tests cover the default pair, a long line
''' against known figures, a south point with an empty box, and a nearly antipodal pair where V
''' gives NaN but K still gives a distance.
''' </summary>
Public Class DistanceTests

    ''' <summary>
    ''' The distance window as File > Calculate Distance opens it, on the main window's source
    ''' ellipsoid and projection.
    ''' </summary>
    Private Shared Function OpenDistanceWindow(ByVal Ell As Ellipsoid) As frmDist
        Dim Dist As New frmDist()
        Dist.ActiveEll = Ell
        Dist.ActiveProj = ProjectionParam.SetUTM(32, True)
        Dist.Show()
        Return Dist
    End Function

    Private Shared Sub TypePoints(ByVal Dist As frmDist, ByVal Lat1 As String, ByVal Lon1 As String, ByVal Lat2 As String, ByVal Lon2 As String)
        Dist.TbLat1.Text = Lat1 : Dist.TbLon1.Text = Lon1
        RunHandler(Dist, "TbGeo1_LostFocus")
        Dist.TbLat2.Text = Lat2 : Dist.TbLon2.Text = Lon2
        RunHandler(Dist, "TbGeo2_LostFocus")
    End Sub

    <Fact>
    Public Sub DefaultPairIsOneArcMinuteNorth()
        Dim Dist As frmDist = OpenDistanceWindow(New Ellipsoid())
        RunHandler(Dist, "BtCompute_Click")
        ' Both sets must agree on the default pair: 1842.905 m due north, so both azimuths are 0.
        Assert.Equal(1842.905, CDbl(Dist.LbVDist.Text), 3)
        Assert.Equal(1842.905, CDbl(Dist.LbKDist.Text), 3)
        Assert.Equal(0.0, CDbl(Dist.LbVAzi1.Text), 6)
        Assert.Equal(0.0, CDbl(Dist.LbKAzi1.Text), 6)
        Dist.Close()
    End Sub

    <Fact>
    Public Sub LongLineMatchesPublishedFigures()
        ' Flinders Peak to Buninyong on GRS 1980: 54972.271 m, 306°52'05.37", 307°10'25.07"
        Dim Dist As frmDist = OpenDistanceWindow(New Ellipsoid(7019))
        TypePoints(Dist, "-37:57:03.7203", "+144:25:29.5244", "-37:39:10.1561", "+143:55:35.3839")
        RunHandler(Dist, "BtCompute_Click")
        Assert.Equal(54972.271, CDbl(Dist.LbVDist.Text), 3)
        ' K is checked against V rather than the published figure, so the two results must agree
        ' to the millimetre.
        Assert.Equal(CDbl(Dist.LbKDist.Text), CDbl(Dist.LbVDist.Text), 3)
        ' The published azimuth 306°52'05.37" becomes 306 + 0.866667 + 0.001492 ≈ 306.868158
        ' decimal degrees, compared to 5 places.
        Assert.Equal(306 + 52 / 60.0 + 5.37 / 3600, CDbl(Dist.LbVAzi1.Text), 5)
        Assert.Equal(307 + 10 / 60.0 + 25.07 / 3600, CDbl(Dist.LbVAzi2.Text), 5)
        Assert.Equal(CDbl(Dist.LbKAzi1.Text), CDbl(Dist.LbVAzi1.Text), 7)
        Assert.Equal(CDbl(Dist.LbKAzi2.Text), CDbl(Dist.LbVAzi2.Text), 7)
        Dist.Close()
    End Sub

    <Fact>
    Public Sub SouthOfTheGridOriginAndEmptyBoxesKeepThePoint()
        Dim Dist As frmDist = OpenDistanceWindow(New Ellipsoid())
        Dist.TbLat1.Text = "-00:30:00"
        RunHandler(Dist, "TbGeo1_LostFocus")
        ' With the projection set to north, −0°30' gives a negative northing of about −59226 m
        ' instead of a false-northing value.
        Assert.StartsWith("-59226.", Dist.TbNorth1.Text)
        ' the negative northing read back from its box stays south
        RunHandler(Dist, "TbPrj1_LostFocus")
        Assert.Equal("-00:30:00.0000", Dist.TbLat1.Text)
        ' An empty longitude box is refilled with the point's stored longitude instead of failing.
        Dist.TbLon1.Text = ""
        RunHandler(Dist, "TbGeo1_LostFocus")
        Assert.Equal("+30:00:00.0000", Dist.TbLon1.Text)
        Dist.Close()
    End Sub

    <Fact>
    Public Sub NearlyAntipodalPairEndsWithNaN()
        Dim Dist As frmDist = OpenDistanceWindow(New Ellipsoid())
        TypePoints(Dist, "+00:00:00", "+00:00:00", "+00:30:00", "+179:42:00")
        RunHandler(Dist, "BtCompute_Click")
        ' The V result prints as NaN for this pair. K still returns more than 19,900 km, close to
        ' half of Earth's circumference.
        Assert.Equal("NaN", Dist.LbVDist.Text)
        Assert.True(CDbl(Dist.LbKDist.Text) > 19900000)
        Dist.Close()
    End Sub

End Class
