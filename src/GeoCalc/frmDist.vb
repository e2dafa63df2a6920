' Keeps two points, each stored in both geographic and projected form under one active ellipsoid
' and projection, and computes the geodesic between them by two solvers. A toggle per point
' chooses which form the user edits. Leaving an edited box parses it, converts it to the other
' form with LL2EN or EN2LL, and UpdateFields rewrites every box from the stored points. Changing
' the ellipsoid or projection reconverts each point from whichever form is editable. BtCompute
' runs GeoFunction.EllDistance and GeodesicKarney.GenInverse on the geographic forms and shows
' both results side by side.
Imports GeoLibrary
Imports ExtendedMath

Public Class frmDist
    ''' <summary>
    ''' Filled by the caller before the form loads; Load substitutes a default when it is left
    ''' Nothing, so later handlers use it without a null check.
    ''' </summary>
    Public ActiveEll As Ellipsoid
    Public ActiveProj As ProjectionParam
    ''' <summary>
    ''' Each point is held twice: geographic (X longitude, Y latitude, Z height) and projected (X
    ''' easting, Y northing, Z height). Every edit handler rewrites the other form, so the pair
    ''' stays consistent with ActiveEll and ActiveProj.
    ''' </summary>
    Dim P1prj, P1geo As Point3D
    Dim P2prj, P2geo As Point3D
    ''' <summary>
    ''' Set by the toggle buttons. The reprojection in btGeoIn_Click and btPrjIn_Click tests
    ''' TbLon1.Enabled and TbLon2.Enabled instead; the same buttons keep those in step.
    ''' </summary>
    Dim IsInput1Geo, IsInput2Geo As Boolean
    Dim IsEllCustom As Boolean

    Private Sub frmDist_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = My.Resources.MoonStar1
        Me.Text = "Compute Geodesic Distance"

        ' If the Ellipsoid was not input, then assume WGS84
        If IsNothing(ActiveEll) Then ActiveEll = New Ellipsoid()
        ' If the Projection was not input then assume UTM 36:North
        If IsNothing(ActiveProj) Then ActiveProj = ProjectionParam.SetUTM(36, True)

        ' Set up a value
        P1geo.X = DegRad(30.0) : P1geo.Y = DegRad(0.0) : P1geo.Z = 0
        ' Both default points lie on the meridian at 30 degrees, with latitudes 0 and 1/60 degree,
        ' so they start one arc-minute apart.
        P2geo.X = DegRad(30.0) : P2geo.Y = DegRad(1 / 60.0) : P2geo.Z = 0
        ' The projected forms are derived here so both forms agree before the first display.
        P1prj = LL2EN(ActiveEll, ActiveProj, P1geo)
        P2prj = LL2EN(ActiveEll, ActiveProj, P2geo)


        ' Load the coordinate formats in the ComboBoxes
        Dim frmts(0) As String
        ' The one-element array is only a starting buffer for ListDmsFormats. The same variable is
        ' then reused for ListDmsSigns, so the format loop must finish before that call.
        ListDmsFormats(frmts)
        CbAngleFmt1.Items.Clear()
        CbAngleFmt2.Items.Clear()
        For Each F As String In frmts
            CbAngleFmt1.Items.Add(F)
            CbAngleFmt2.Items.Add(F)
        Next
        ' Load teh coordinate sign formats in both CB
        ListDmsSigns(frmts)
        CbAngSign1.Items.Clear()
        CbAngSign2.Items.Clear()
        For Each F As String In frmts
            CbAngSign1.Items.Add(F)
            CbAngSign2.Items.Add(F)
        Next

        ' Selecting index 0 fires CbAngleFmt1_SelectedIndexChanged, which calls UpdateFields
        ' before Load has finished. That is why the points and ActiveProj are set earlier in Load.
        CbAngleFmt1.SelectedIndex = 0
        CbAngleFmt2.SelectedIndex = 0
        CbAngSign1.SelectedIndex = 0
        CbAngSign2.SelectedIndex = 0
        IsInput1Geo = True
        IsInput2Geo = True

        ' Set the buttons
        BtGeo1.Image = My.Resources.arrow_green
        BtGeo2.Image = My.Resources.arrow_green
        BtPrj1.Image = My.Resources.arrow_grey
        BtPrj2.Image = My.Resources.arrow_grey

        ' Disable the projected coord
        TbEast1.Enabled = False : TbEast2.Enabled = False
        TbNorth1.Enabled = False : TbNorth2.Enabled = False
        TbElev1p.Enabled = False : TbElev2p.Enabled = False
        ' Results
        LbKa12.Enabled = False
        LbKAzi1.Enabled = False : LbKAzi2.Enabled = False
        LbKDist.Enabled = False : LbKm12.Enabled = False
        LbKMm12.Enabled = False : LbKMm21.Enabled = False
        LbKSs12.Enabled = False

        ' Initialize all elements of form
        UpdateFields()
    End Sub

    ' Update the source CRS with the ellipsoid and projection
    Private Function UpdateFields() As Boolean
        ' Source Ellipsoid
        lblSell.Text = ActiveEll.Name & " (" & CStr(ActiveEll.ID) & ")"

        'Source projection
        lblSprj.Text = ""
        ' The description is chosen by ActiveProj.Method; a method not listed falls to Case Else
        ' and shows only its raw name.
        Select Case ActiveProj.Method
            Case "UTM"
                lblSprj.Text = "U.T.M. projection" & vbCrLf
                lblSprj.Text = lblSprj.Text & "Zone " & CStr(ActiveProj.UTMzone)
                If ActiveProj.IsNorthHemisphere Then
                    lblSprj.Text = lblSprj.Text & " North"
                Else : lblSprj.Text = lblSprj.Text & " South"
                End If
            Case "TMerc"
                lblSprj.Text = "Transverse Mercator projection" & vbCrLf
                ' The last FormatDMS argument is True for latitude-type values and False for
                ' longitudes, the same convention the point boxes use below.
                lblSprj.Text = lblSprj.Text & "Origin:" & FormatDMS(ActiveProj.LatOrigin, DmsFormat.DdMm_mmDot, , , True)
                lblSprj.Text = lblSprj.Text & " " & FormatDMS(ActiveProj.LongOrigin, DmsFormat.DdMm_mmDot, , , False) & vbCrLf
                lblSprj.Text = lblSprj.Text & "False Easting:" & Format(ActiveProj.FalseEasting, "0.000")
                lblSprj.Text = lblSprj.Text & " False Northing:" & Format(ActiveProj.FalseNorthing, "0.000")
            Case "Merc"
                lblSprj.Text = "Mercator projection" & vbCrLf
                lblSprj.Text = lblSprj.Text & "Origin:" & FormatDMS(ActiveProj.LatOrigin, DmsFormat.DdMm_mmDot, , , True)
                lblSprj.Text = lblSprj.Text & " " & FormatDMS(ActiveProj.LongOrigin, DmsFormat.DdMm_mmDot, , , False) & vbCrLf
                lblSprj.Text = lblSprj.Text & "False Easting:" & Format(ActiveProj.FalseEasting, "0.000") & " False Northing:" & Format(ActiveProj.FalseNorthing, "0.000") & vbCrLf
                lblSprj.Text = lblSprj.Text & "Scale factor at Origin:" & Format(ActiveProj.OriginScale, "0.000000")
            Case "LCC1"
                lblSprj.Text = "Lambert Conformal Conical projection (1 standard parallel)" & vbCrLf
                lblSprj.Text = lblSprj.Text & "Origin:" & FormatDMS(ActiveProj.LatOrigin, DmsFormat.DdMm_mmDot, , , True)
                lblSprj.Text = lblSprj.Text & " " & FormatDMS(ActiveProj.LongOrigin, DmsFormat.DdMm_mmDot, , , False) & vbCrLf
                lblSprj.Text = lblSprj.Text & "False Easting:" & Format(ActiveProj.FalseEasting, "0.000") & " False Northing:" & Format(ActiveProj.FalseNorthing, "0.000") & vbCrLf
                lblSprj.Text = lblSprj.Text & "Scale factor at Origin:" & Format(ActiveProj.OriginScale, "0.000000")
            Case "LCC2"
                lblSprj.Text = "Lambert Conformal Conical projection (2 standard parallels)" & vbCrLf
                lblSprj.Text = lblSprj.Text & "Origin:" & FormatDMS(ActiveProj.LatOrigin, DmsFormat.DdMm_mmDot, , , True)
                lblSprj.Text = lblSprj.Text & " " & FormatDMS(ActiveProj.LongOrigin, DmsFormat.DdMm_mmDot, , , False) & vbCrLf
                lblSprj.Text = lblSprj.Text & "1st parallel:" & FormatDMS(ActiveProj.FirstParallel, DmsFormat.DdMm_mmDot, , , True)
                lblSprj.Text = lblSprj.Text & " 2nd parallel" & FormatDMS(ActiveProj.SecondParallel, DmsFormat.DdMm_mmDot, , , True) & vbCrLf
                lblSprj.Text = lblSprj.Text & "False Easting:" & Format(ActiveProj.FalseEasting, "0.000") & " False Northing:" & Format(ActiveProj.FalseNorthing, "0.000") & vbCrLf
            Case Else
                lblSprj.Text = ActiveProj.Method
        End Select

        ' Points
        Dim F1, F2 As Formattings.DmsFormat
        Dim S1, S2 As Formattings.DmsSign
        Dim decPlaces1, decPlaces2 As Integer
        ' Decimal places follow the chosen format index: 0, 3 or 7 give 4; 1, 4, 8 or 10 give 6;
        ' any other index, for example 2, gives 9. The same table is repeated in both geographic
        ' LostFocus handlers, so a change to the format list must be made in all three places.
        Select Case CbAngleFmt1.SelectedIndex
            Case 0, 3, 7 : decPlaces1 = 4
            Case 1, 4, 8, 10 : decPlaces1 = 6
            Case Else : decPlaces1 = 9
        End Select
        ' SelectedIndex is cast directly to the enum, so the combo order built from ListDmsFormats
        ' must match DmsFormat's numbering; the sign list must likewise match DmsSign.
        F1 = CbAngleFmt1.SelectedIndex
        S1 = CbAngSign1.SelectedIndex

        Select Case CbAngleFmt2.SelectedIndex
            Case 0, 3, 7 : decPlaces2 = 4
            Case 1, 4, 8, 10 : decPlaces2 = 6
            Case Else : decPlaces2 = 9
        End Select
        F2 = CbAngleFmt2.SelectedIndex
        S2 = CbAngSign2.SelectedIndex

        ' Start point
        TbLon1.Text = FormatDMS(P1geo.X, F1, S1, decPlaces1, False)
        TbLat1.Text = FormatDMS(P1geo.Y, F1, S1, decPlaces1, True)
        TbElev1g.Text = Format(P1geo.Z, "0.000")
        TbEast1.Text = Format(P1prj.X, "0.000") : TbNorth1.Text = Format(P1prj.Y, "0.000")
        TbElev1p.Text = Format(P1prj.Z, "0.000")

        ' End point
        TbLon2.Text = FormatDMS(P2geo.X, F2, S2, decPlaces2, False)
        TbLat2.Text = FormatDMS(P2geo.Y, F2, S2, decPlaces2, True)
        TbElev2g.Text = Format(P2geo.Z, "0.000")
        TbEast2.Text = Format(P2prj.X, "0.000") : TbNorth2.Text = Format(P2prj.Y, "0.000")
        TbElev2p.Text = Format(P2prj.Z, "0.000")

        ' Always True; no caller reads the result.
        Return True
    End Function


    ''' <summary>
    ''' Makes geographic the editable form of point 1. The stored values are untouched, and the
    ''' projected boxes become inputs again only through BtPrj1.
    ''' </summary>
    Private Sub BtGeo1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtGeo1.Click
        ' Click on geo input for end point 1
        IsInput1Geo = True

        ' Update the toogles
        BtGeo1.Image = My.Resources.arrow_green
        BtPrj1.Image = My.Resources.arrow_grey

        ' Enable/disable INPUT
        TbLon1.Enabled = True : TbLat1.Enabled = True : TbElev1g.Enabled = True
        TbEast1.Enabled = False : TbNorth1.Enabled = False : TbElev1p.Enabled = False

    End Sub

    ''' <summary>
    ''' Mirror of BtGeo1_Click for point 2.
    ''' </summary>
    Private Sub BtGeo2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtGeo2.Click
        ' Click on geo input for end point 2
        IsInput2Geo = True

        ' Update the toogles
        BtGeo2.Image = My.Resources.arrow_green
        BtPrj2.Image = My.Resources.arrow_grey

        ' Enable/disable INPUT
        TbLon2.Enabled = True : TbLat2.Enabled = True : TbElev2g.Enabled = True
        TbEast2.Enabled = False : TbNorth2.Enabled = False : TbElev2p.Enabled = False

    End Sub

    Private Sub BtPrj1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtPrj1.Click
        ' From here on, point 1 is edited as easting, northing and height, and its geographic form
        ' is derived by EN2LL in TbPrj1_LostFocus.
        IsInput1Geo = False

        ' Update the toogles
        BtGeo1.Image = My.Resources.arrow_grey
        BtPrj1.Image = My.Resources.arrow_green

        ' Enable/disable INPUT
        TbLon1.Enabled = False : TbLat1.Enabled = False : TbElev1g.Enabled = False
        TbEast1.Enabled = True : TbNorth1.Enabled = True : TbElev1p.Enabled = True
    End Sub

    Private Sub BtPrj2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtPrj2.Click
        ' Mirror of BtPrj1_Click for point 2.
        IsInput2Geo = False

        ' Update the toogles
        BtGeo2.Image = My.Resources.arrow_grey
        BtPrj2.Image = My.Resources.arrow_green

        ' Enable/disable INPUT
        TbLon2.Enabled = False : TbLat2.Enabled = False : TbElev2g.Enabled = False
        TbEast2.Enabled = True : TbNorth2.Enabled = True : TbElev2p.Enabled = True

    End Sub

    ''' <summary>
    ''' Runs when any of point 1's three geographic boxes loses focus, and reparses all three, not
    ''' only the box that was left.
    ''' </summary>
    Private Sub TbGeo1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TbLon1.LostFocus, TbLat1.LostFocus, TbElev1g.LostFocus
        Dim F As Formattings.DmsFormat
        Dim S As Formattings.DmsSign
        Dim decPlaces As Integer

        ' Parse the data from the textbox
        Select Case CbAngleFmt1.SelectedIndex
            Case 0, 3, 7 : decPlaces = 4
            Case 1, 4, 8, 10 : decPlaces = 6
            Case Else : decPlaces = 9
        End Select
        F = CbAngleFmt1.SelectedIndex
        S = CbAngSign1.SelectedIndex

        ' Longitude is parsed before latitude inside one Try. A bad longitude skips the latitude
        ' as well, while a bad latitude keeps the new longitude already stored. Only
        ' FormatException is caught.
        Dim dms As Double
        ' Text that is no angle, an empty box included, is rejected: UpdateFields below writes the
        ' stored value back.
        Try
            ' Longitude
            dms = DmsParse(TbLon1.Text, F, S, True) : P1geo.X = dms : TbLon1.Text = FormatDMS(dms, F, S, decPlaces, False)
            ' Latitude
            dms = DmsParse(TbLat1.Text, F, S, True) : P1geo.Y = dms : TbLat1.Text = FormatDMS(dms, F, S, decPlaces, True)
        Catch ex As FormatException
        End Try
        ' Ellipsoidal Height
        Dim dbl As Double
        ' Height is parsed separately. A non-numeric height keeps the previous P1geo.Z while valid
        ' angles are still accepted.
        If Double.TryParse(TbElev1g.Text, dbl) Then P1geo.Z = dbl
        ' The projected form is recomputed even when nothing parsed, so P1prj always follows the
        ' current P1geo, ActiveEll and ActiveProj.
        P1prj = LL2EN(ActiveEll, ActiveProj, P1geo)

        UpdateFields()
    End Sub

    ''' <summary>
    ''' Same steps as TbGeo1_LostFocus, using point 2 and its own format and sign lists.
    ''' </summary>
    Private Sub TbGeo2_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TbLon2.LostFocus, TbLat2.LostFocus, TbElev2g.LostFocus

        Dim F As Formattings.DmsFormat
        Dim S As Formattings.DmsSign
        Dim decPlaces As Integer

        ' Parse the data from the textbox
        Select Case CbAngleFmt2.SelectedIndex
            Case 0, 3, 7 : decPlaces = 4
            Case 1, 4, 8, 10 : decPlaces = 6
            Case Else : decPlaces = 9
        End Select
        F = CbAngleFmt2.SelectedIndex
        S = CbAngSign2.SelectedIndex

        Dim dms As Double
        Try
            ' Longitude
            dms = DmsParse(TbLon2.Text, F, S, True) : P2geo.X = dms : TbLon2.Text = FormatDMS(dms, F, S, decPlaces, False)
            ' Latitude
            dms = DmsParse(TbLat2.Text, F, S, True) : P2geo.Y = dms : TbLat2.Text = FormatDMS(dms, F, S, decPlaces, True)
        Catch ex As FormatException
        End Try
        ' Ellipsoidal Height
        Dim dbl As Double
        If Double.TryParse(TbElev2g.Text, dbl) Then P2geo.Z = dbl
        P2prj = LL2EN(ActiveEll, ActiveProj, P2geo)

        UpdateFields()
    End Sub

    Private Sub TbPrj1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TbEast1.LostFocus, TbNorth1.LostFocus, TbElev1p.LostFocus
        ' Parse the data from the textbox into projected coordinates
        Dim dbl As Double
        ' Easting, northing and height are parsed independently with the current culture's number
        ' format. An unparsable value keeps its previous number while the others still update, and
        ' EN2LL then derives the geographic form from the result.
        If Double.TryParse(TbEast1.Text, dbl) Then P1prj.X = dbl
        If Double.TryParse(TbNorth1.Text, dbl) Then P1prj.Y = dbl
        If Double.TryParse(TbElev1p.Text, dbl) Then P1prj.Z = dbl
        P1geo = EN2LL(ActiveEll, ActiveProj, P1prj)

        UpdateFields()
    End Sub

    Private Sub TbPrj2_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TbEast2.LostFocus, TbNorth2.LostFocus, TbElev2p.LostFocus
        ' Parse the data from the textbox into projected coordinates
        Dim dbl As Double
        ' Mirror of TbPrj1_LostFocus for point 2.
        If Double.TryParse(TbEast2.Text, dbl) Then P2prj.X = dbl
        If Double.TryParse(TbNorth2.Text, dbl) Then P2prj.Y = dbl
        If Double.TryParse(TbElev2p.Text, dbl) Then P2prj.Z = dbl
        P2geo = EN2LL(ActiveEll, ActiveProj, P2prj)

        UpdateFields()
    End Sub

    Private Sub BtCompute_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtCompute.Click
        ' VSolve azimuth and distance
        Dim azi12, azi21, vdist, arc12 As Double
        ' Both solvers use only the geographic forms; projected input matters only through the
        ' P1geo and P2geo it produced. EllDistance returns the distance and fills azi12 and azi21,
        ' which go through RadDeg before display.
        vdist = GeoFunction.EllDistance(ActiveEll, P1geo, P2geo, azi12, azi21)

        ' Negative azimuths are shifted into 0 to 360: for example, -0.5 degrees shows as
        ' 359.500000000.
        LbVAzi1.Text = Format(IIf(azi12 < 0, 360 + RadDeg(azi12), RadDeg(azi12)), "0.000000000")
        LbVAzi2.Text = Format(IIf(azi21 < 0, 360 + RadDeg(azi21), RadDeg(azi21)), "0.000000000")
        LbVDist.Text = Format(vdist, "0.000000000")

        ' Karney solve
        Dim lat1, lat2 As Double
        Dim lon1, lon2, azi1, azi2, Distance As Double
        Dim GeodesicMask As UInt32 = &H7F80UI ' All the mask to calculate all the coefficients
        Dim ReducedLength As Double = 0
        Dim M12, M21, S12 As Double ' Geodesic scale and area

        ' Convert input Lat/Long in Degree
        lon1 = RadDeg(P1geo.X)
        lat1 = RadDeg(P1geo.Y)
        lon2 = RadDeg(P2geo.X)
        lat2 = RadDeg(P2geo.Y)

        ' arc12 is the return value. The distance, both azimuths, the reduced length, the two
        ' geodesic scales and the area come back through the arguments after the mask.
        arc12 = GeodesicKarney.GenInverse(ActiveEll, lat1, lon1, lat2, lon2, GeodesicMask, Distance, azi1, azi2, _
                                   ReducedLength, M12, M21, S12)
        ' Each result is checked for NaN on its own, so one undefined value does not blank the
        ' rest. The labels are written even though Load disabled them.
        If Double.IsNaN(arc12) Then LbKa12.Text = "NaN" Else LbKa12.Text = Format(arc12, "0.000000000")
        If Double.IsNaN(Distance) Then LbKDist.Text = "NaN" Else LbKDist.Text = Format(Distance, "0.000000000")
        ' Karney azimuths are already in degrees, so only the 360 shift is applied, unlike the
        ' first solution.
        If Double.IsNaN(azi1) Then LbKAzi1.Text = "NaN" Else LbKAzi1.Text = Format(IIf(azi1 < 0, 360 + azi1, azi1), "0.000000000")
        If Double.IsNaN(azi2) Then LbKAzi2.Text = "NaN" Else LbKAzi2.Text = Format(IIf(azi2 < 0, 360 + azi2, azi2), "0.000000000")
        If Double.IsNaN(ReducedLength) Then LbKm12.Text = "NaN" Else LbKm12.Text = Format(ReducedLength, "0.000000000")
        If Double.IsNaN(M12) Then LbKMm12.Text = "NaN" Else LbKMm12.Text = Format(M12, "0.000000000")
        If Double.IsNaN(M21) Then LbKMm21.Text = "NaN" Else LbKMm21.Text = Format(M21, "0.000000000")
        ' The area is displayed divided by 1,000,000.
        If Double.IsNaN(S12) Then LbKSs12.Text = "NaN" Else LbKSs12.Text = Format(S12 / 1000000, "0.000000000")

    End Sub

    Private Sub btGeoIn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btGeoIn.Click
        Dim dlgEll As New GeoLibrary.frmEllipsoid(ActiveEll)
        ' The dialog starts from the current ellipsoid; any result other than OK leaves everything
        ' unchanged. On OK, the editable form of each point is kept and the other is recomputed
        ' under the new ellipsoid, so the user's own input never shifts.
        If dlgEll.ShowDialog() = Windows.Forms.DialogResult.OK Then

            ' Update ellipsoid
            ActiveEll = dlgEll.SelectedEllipsoid

            ' Project/unproject the points
            If TbLon1.Enabled Then P1prj = GeoLibrary.GeoFunction.LL2EN(ActiveEll, ActiveProj, P1geo) _
                Else P1geo = GeoLibrary.GeoFunction.EN2LL(ActiveEll, ActiveProj, P1prj)
            If TbLon2.Enabled Then P2prj = GeoLibrary.GeoFunction.LL2EN(ActiveEll, ActiveProj, P2geo) _
                Else P2geo = GeoLibrary.GeoFunction.EN2LL(ActiveEll, ActiveProj, P2prj)

            ' The refresh also updates the ellipsoid name shown in lblSell.
            UpdateFields()
        End If
    End Sub

    Private Sub btPrjIn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btPrjIn.Click
        Dim dlgPrj As New frmProjection(ActiveProj)
        ' Same rule as btGeoIn_Click: the editable form of each point is kept and the other is
        ' recomputed under the newly chosen projection.
        If dlgPrj.ShowDialog() = Windows.Forms.DialogResult.OK Then

            ' Update projection
            ActiveProj = dlgPrj.SelectedProjection

            ' Project/unproject the points
            If TbLon1.Enabled Then P1prj = GeoLibrary.GeoFunction.LL2EN(ActiveEll, ActiveProj, P1geo) _
                Else P1geo = GeoLibrary.GeoFunction.EN2LL(ActiveEll, ActiveProj, P1prj)
            If TbLon2.Enabled Then P2prj = GeoLibrary.GeoFunction.LL2EN(ActiveEll, ActiveProj, P2geo) _
                Else P2geo = GeoLibrary.GeoFunction.EN2LL(ActiveEll, ActiveProj, P2prj)

            UpdateFields()
        End If
    End Sub


    ''' <summary>
    ''' Only the two format lists are wired here; a change in a sign list shows the next time
    ''' UpdateFields runs.
    ''' </summary>
    Private Sub CbAngleFmt1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CbAngleFmt1.SelectedIndexChanged, _
                CbAngleFmt2.SelectedIndexChanged
        ' Using the less efficient code, but any time something change, the coordinates in both listed CRS are updated
        UpdateFields()
    End Sub
End Class
