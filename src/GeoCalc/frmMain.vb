Imports ExtendedMath
Imports GeoLibrary

''' <summary>
''' Main form. A source point entered as geographic or projected coordinates becomes source
''' geocentric XYZ. The source shift takes it to WGS 84 geocentric (WgsXYZpoint), then the target
''' shift takes it to target XYZ, geographic and projected coordinates. The target boxes only
''' display results.
''' </summary>
Public Class frmMain
    'Variables used for input and output
    Public IsGeoEast, IsGeoNorth As Boolean 's/w assumes Lon/Lat, East/North coord order for Geographic and Projected CRS
    ''' <summary>
    ''' Geographic points hold longitude in X and latitude in Y, both in radians (see DegRad at
    ''' load), with height in Z. Projected points hold easting in X and northing in Y.
    ''' </summary>
    Public SourceGeoPoint, SourcePrjPoint, SourceXYZPoint As Point3D 'Source Point definition
    Public TargetGeoPoint, TargetPrjPoint, TargetXYZPoint As Point3D 'Target Point definition
    ''' <summary>
    ''' The shared WGS 84 geocentric point. A change on the target side leaves it as it is; any
    ''' change on the source side recomputes it.
    ''' </summary>
    Public WgsXYZpoint, WgsGeoPoint As Point3D 'WGS 84 Point definition
    Public EPSGellipsoids() As Ellipsoid 'the EPSG list of common Ellipsoids 
    ''' <summary>
    ''' Wgs84Ellipsoid is set once at load and is used only to turn WgsXYZpoint into WgsGeoPoint.
    ''' </summary>
    Public SourceEllipsoid, TargetEllipsoid, Wgs84Ellipsoid As Ellipsoid 'Main reference ellipsoid for computations
    Public SourceProjection, TargetProjection As ProjectionParam 'Projection Parameters
    Public SourceToWGS84, TargetToWGS84 As ConversionParameters 'Datum conversion parameters
    Public WorkDir As String 'the working directory
    ''' <summary>
    ''' These are stored from the combo SelectedIndex, so their values follow the combo item order.
    ''' </summary>
    Public SrcFormat, TgtFormat As Formattings.DmsFormat 'the format of the displayed geodetic coordinates 
    Public SrcSign, TgtSign As Formattings.DmsSign ' the sign format
    ''' <summary>
    ''' Decimal places passed to FormatDMS; UpdateFields derives them from the selected format.
    ''' </summary>
    Public SrcAngDec, TgtAngDec As Integer 'the length of the displayed angle     

    ''' <summary>
    ''' Sets the starting state: one point shown in UTM 32 on the source side and in UTM 33 on the
    ''' target side, then fills every field.
    ''' </summary>
    Private Sub frmMain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        Me.Icon = My.Resources.MoonStar1
        Me.Text = "GeoCalc v." & My.Application.Info.Version.ToString()
        'set booleans for north and east projection and coordinates order in tables
        'if these are set true the order will be latitude longitude 
        IsGeoEast = True
        IsGeoNorth = True
        'get the full name of the executable file
        WorkDir = Reflection.Assembly.GetEntryAssembly.Location
        'find last index of the \
        Dim lngCharIndex As Integer = InStrRev(WorkDir, "\")
        'get substring that ends with last "\"
        WorkDir = Strings.Left(WorkDir, lngCharIndex)
        'get the common Ellipsoids that are referenced by the EPSG database     
        GeoLibrary.EPSGellipsoids.PopulateArray(EPSGellipsoids)

        'initialize Ellipsoids and projection for computation (EPSG 7030, WGS 84)
        SourceEllipsoid = New Ellipsoid(7030)
        ' Both sides start on EPSG 7030, so source and target differ only by UTM zone, 32 and 33.
        TargetEllipsoid = New Ellipsoid(7030)
        SourceProjection = GeoLibrary.ProjectionParam.SetUTM(32, True)
        TargetProjection = GeoLibrary.ProjectionParam.SetUTM(33, True)
        ' Wgs84Ellipsoid takes the value while SourceEllipsoid still holds EPSG 7030. Later
        ' ellipsoid choices assign SourceEllipsoid anew and leave this variable unchanged.
        Wgs84Ellipsoid = SourceEllipsoid
        SourceToWGS84 = GeoLibrary.ConversionParameters.SetConversion(0.0, 0.0, 0.0, "WGS 84")
        ' Both shifts start at zero, so the WGS 84 step changes nothing until parameters are set.
        TargetToWGS84 = SourceToWGS84
        'set geographic coordinates (WGS 84)
        SourceGeoPoint.X = MathFunctions.DegRad(11.10998)
        SourceGeoPoint.Y = MathFunctions.DegRad(46.129047)
        SourceGeoPoint.Z = 222
        'transform the geographic coordinate to 3D geocentric
        SourceXYZPoint = GeoFunction.LL2XYZ(SourceEllipsoid, SourceGeoPoint)
        'transform the geographic coordinates to projected coordinates for current ellipsoid
        SourcePrjPoint = GeoFunction.LL2EN(SourceEllipsoid, SourceProjection, SourceGeoPoint)
        'manually set the geodetic parameter of this application
        WgsGeoPoint = SourceGeoPoint
        ' The last argument gives the direction as used throughout this form. True maps source XYZ
        ' into WGS 84, and False maps WGS 84 XYZ into the target system.
        WgsXYZpoint = GeoFunction.XYZ2XYZ(SourceToWGS84, SourceXYZPoint, True)
        TargetXYZPoint = GeoFunction.XYZ2XYZ(TargetToWGS84, WgsXYZpoint, False)
        TargetGeoPoint = GeoFunction.XYZ2LL(TargetEllipsoid, TargetXYZPoint)
        'transform the geographic coordinates to projected coordinates for current ellipsoid
        TargetPrjPoint = GeoFunction.LL2EN(TargetEllipsoid, TargetProjection, TargetGeoPoint)

        'list the names of the formattings for lat long
        Dim FormatsList(0) As String
        Formattings.ListDmsFormats(FormatsList)
        ' The designer item lists are replaced so that a combo index is a Formattings.DmsFormat
        ' value. SrcFormat and TgtFormat are taken straight from SelectedIndex, so the list order
        ' has to match that enum.
        cbSAfmt.Items.Clear()
        cbTAfmt.Items.Clear()
        For Each DmsFmt As String In FormatsList
            cbSAfmt.Items.Add(DmsFmt)
            cbTAfmt.Items.Add(DmsFmt)
        Next

        'set to the defined format
        cbSAfmt.SelectedIndex = 0
        ' Each SelectedIndex assignment in this group raises SelectedIndexChanged, which runs
        ' UpdateFields. Every point, WgsXYZpoint and WgsGeoPoint must therefore already be
        ' computed above these lines.
        cbTAfmt.SelectedIndex = 0 ' DMS format and NR number of decimals
        CbSrcSign.SelectedIndex = 0
        CbTgtSign.SelectedIndex = 0 ' sign for output

        ' These repeat what UpdateFields already stored during the selection changes; index 0 gets
        ' 4 decimals there as well.
        SrcFormat = cbSAfmt.SelectedIndex
        TgtFormat = cbTAfmt.SelectedIndex
        SrcSign = CbSrcSign.SelectedIndex
        TgtSign = CbTgtSign.SelectedIndex
        SrcAngDec = 4
        TgtAngDec = 4

        lblSell.Text = SourceEllipsoid.Name & " (" & SourceEllipsoid.ID & ")"
        Select Case SourceProjection.Method
            Case "UTM"
                'write informations about projection
                lblSprj.Text = "UTM Zone " & SourceProjection.UTMzone
                If SourceProjection.IsNorthHemisphere Then
                    lblSprj.Text = lblSprj.Text & " North"
                Else
                    lblSprj.Text = lblSprj.Text & " South"
                End If
            Case "TM"
                'write informations about projection
                lblSprj.Text = "TM Origin:" & Formattings.FormatDMS(SourceProjection.LatOrigin, Formattings.DmsFormat.Dd, Formattings.DmsSign.PlusMinus, 2, True)
                lblSprj.Text = lblSprj.Text & " " & Formattings.FormatDMS(SourceProjection.LongOrigin, Formattings.DmsFormat.Dd, Formattings.DmsSign.PlusMinus, 2, False)
                lblSprj.Text = lblSprj.Text & " Offset:" & Format(SourceProjection.FalseEasting, "0.000")
                lblSprj.Text = lblSprj.Text & " " & Format(SourceProjection.FalseNorthing, "0.000")
            Case "LCC"
                lblSprj.Text = "LCC"
        End Select

        'populate the geodetic coordinates
        tbSGeoLon.Text = Formattings.FormatDMS(SourceGeoPoint.X, SrcFormat, SrcSign, SrcAngDec, False)
        tbSGeoLat.Text = Formattings.FormatDMS(SourceGeoPoint.Y, SrcFormat, SrcSign, SrcAngDec, True)
        tbSGelev.Text = Format(SourceGeoPoint.Z, "0.0000")
        'populate the projected coordinates
        tbSPrjLon.Text = Format(SourcePrjPoint.X, "0.0000")
        tbSPrjLat.Text = Format(SourcePrjPoint.Y, "0.0000")
        tbSPelev.Text = Format(SourcePrjPoint.Z, "0.0000")
        ' The form opens in geographic input mode, so the projected source boxes are disabled.
        ' Handlers read tbSGeoLat.Enabled to decide which source form is the input and which ones
        ' are derived.
        tbSPrjLat.Enabled = False
        tbSPrjLon.Enabled = False
        tbSPelev.Enabled = False
        ' Written without formatting here; the next UpdateFields call writes it with three
        ' decimals.
        lblSxyz.Text = "X:" & SourceXYZPoint.X & " Y:" & SourceXYZPoint.Y & " Z:" & SourceXYZPoint.Z
        lblSrcParam.Text = FormatConvParam(SourceToWGS84)

        lblTell.Text = TargetEllipsoid.Name & " (" & TargetEllipsoid.ID & ")"
        Select Case TargetProjection.Method
            Case "UTM"
                'write informations about projection
                lblTprj.Text = "UTM Zone " & TargetProjection.UTMzone
                If TargetProjection.IsNorthHemisphere Then
                    lblTprj.Text = lblTprj.Text & " North"
                Else
                    lblTprj.Text = lblTprj.Text & " South"
                End If
            Case "TM"
                'write informations about projection
                lblTprj.Text = "TM Origin:" & Formattings.FormatDMS(TargetProjection.LatOrigin, Formattings.DmsFormat.Dd, Formattings.DmsSign.Suffix, 2, True)
                lblTprj.Text = lblTprj.Text & " " & Formattings.FormatDMS(TargetProjection.LongOrigin, Formattings.DmsFormat.Dd, Formattings.DmsSign.Suffix, 2, False)
                lblTprj.Text = lblTprj.Text & " Offset:" & Format(TargetProjection.FalseEasting, "0.000")
                lblTprj.Text = lblTprj.Text & " " & Format(TargetProjection.FalseNorthing, "0.000")
            Case "LCC"
                lblSprj.Text = "LCC"
        End Select

        'populate the geodetic coordinates
        tbTGeoLon.Text = Formattings.FormatDMS(TargetGeoPoint.X, TgtFormat, TgtSign, TgtAngDec, False)
        tbTGeoLat.Text = Formattings.FormatDMS(TargetGeoPoint.Y, TgtFormat, TgtSign, TgtAngDec, True)
        tbTGelev.Text = Format(TargetGeoPoint.Z, "0.0000")
        'populate the projected coordinates
        tbTPrjLon.Text = Format(TargetPrjPoint.X, "0.0000")
        tbTPrjLat.Text = Format(TargetPrjPoint.Y, "0.0000")
        tbTPelev.Text = Format(TargetPrjPoint.Z, "0.0000")
        ' Target boxes stay disabled because they only show results.
        tbTGeoLon.Enabled = False
        tbTGeoLat.Enabled = False
        tbTGelev.Enabled = False
        tbTPrjLon.Enabled = False
        tbTPrjLat.Enabled = False
        tbTPelev.Enabled = False
        lblTxyz.Text = "X:" & TargetXYZPoint.X & " Y:" & TargetXYZPoint.Y & " Z:" & TargetXYZPoint.Z
        lblTgtParam.Text = FormatConvParam(TargetToWGS84)

    End Sub

    ''' <summary>
    ''' Whichever of the three boxes loses focus, all three are reparsed. The source, WGS 84 and
    ''' target points are then recomputed and every field is refreshed.
    ''' </summary>
    Private Sub GeoCoords_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbSGeoLon.LostFocus, tbSGelev.LostFocus, tbSGeoLat.LostFocus
        'called when a geographic coordinate is changed

        'read the source geographic coordinates
        ' Text that is no angle, an empty box included, is rejected: the point keeps its value and
        ' UpdateFields below writes it back.
        Try
            SourceGeoPoint.X = Formattings.DmsParse(tbSGeoLon.Text, SrcFormat, SrcSign, True)
            'write again in tables correctly formatted
            tbSGeoLon.Text = Formattings.FormatDMS(SourceGeoPoint.X, SrcFormat, SrcSign, SrcAngDec, False)
            SourceGeoPoint.Y = Formattings.DmsParse(tbSGeoLat.Text, SrcFormat, SrcSign, True)
            ' Writing the text back right after parsing puts it in the chosen format and sign style,
            ' so the box shows what was stored.
            tbSGeoLat.Text = Formattings.FormatDMS(SourceGeoPoint.Y, SrcFormat, SrcSign, SrcAngDec, True)
        Catch ex As FormatException
        End Try
        ' The height is read with the current culture's decimal separator. If its text does not
        ' parse, the previous height is kept.
        Dim dbl As Double
        If Double.TryParse(tbSGelev.Text, dbl) Then SourceGeoPoint.Z = dbl

        ' True marks the geographic point as the input. The returned WGS 84 geocentric point feeds
        ' the target update.
        WgsXYZpoint = UpdateSourceCoords(SourceGeoPoint, True, SourceEllipsoid, SourceProjection, _
                                         SourceToWGS84, SourcePrjPoint, SourceXYZPoint)

        UpdateTargetCoords(WgsXYZpoint, TargetEllipsoid, TargetProjection, TargetToWGS84, _
                                         TargetGeoPoint, TargetPrjPoint, TargetXYZPoint)

        ' WgsGeoPoint has to be refreshed before UpdateFields, because UpdateFields shows it in
        ' the status bar.
        WgsGeoPoint = GeoFunction.XYZ2LL(Wgs84Ellipsoid, WgsXYZpoint)
        UpdateFields()

    End Sub

    Private Sub PrjCoords_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbSPrjLon.LostFocus, tbSPrjLat.LostFocus, tbSPelev.LostFocus
        'called when a projected coordinate is changed

        'read the source projected coordinates
        ' Same rules as the height box: current-culture parsing, and a box whose text does not
        ' parse keeps its previous value.
        Dim dbl As Double
        If Double.TryParse(tbSPrjLon.Text, dbl) Then SourcePrjPoint.X = dbl
        If Double.TryParse(tbSPrjLat.Text, dbl) Then SourcePrjPoint.Y = dbl
        If Double.TryParse(tbSPelev.Text, dbl) Then SourcePrjPoint.Z = dbl

        ' False marks the projected point as the input, so the geographic and XYZ source points
        ' are the derived ones.
        WgsXYZpoint = UpdateSourceCoords(SourcePrjPoint, False, SourceEllipsoid, SourceProjection, _
                                         SourceToWGS84, SourceGeoPoint, SourceXYZPoint)

        UpdateTargetCoords(WgsXYZpoint, TargetEllipsoid, TargetProjection, TargetToWGS84, _
                            TargetGeoPoint, TargetPrjPoint, TargetXYZPoint)

        WgsGeoPoint = GeoFunction.XYZ2LL(Wgs84Ellipsoid, WgsXYZpoint)
        UpdateFields()

    End Sub

    Private Sub btSgeo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btSgeo.Click
        'If the geodetic input is selected
        'Enables geodetic coordinates inputs and label to be detected as input
        btSgeo.Image = My.Resources.arrow_green
        ' Only switches the input mode. No point is recomputed until a box loses focus or a
        ' setting changes.
        btSprj.Image = My.Resources.arrow_grey
        ' tbSGeoLat.Enabled is the flag the other handlers read as geographic input mode.
        tbSGeoLat.Enabled = True
        tbSGeoLon.Enabled = True
        tbSGelev.Enabled = True
        tbSPelev.Enabled = False
        tbSPrjLon.Enabled = False
        tbSPrjLat.Enabled = False

    End Sub

    Private Sub btSprj_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btSprj.Click
        'If the projected input is selected
        'Disable geographic inputs and label
        btSgeo.Image = My.Resources.arrow_grey
        btSprj.Image = My.Resources.arrow_green
        ' Disabling tbSGeoLat is what makes the other handlers treat the projected point as the
        ' input.
        tbSGeoLat.Enabled = False
        tbSGeoLon.Enabled = False
        tbSGelev.Enabled = False
        tbSPelev.Enabled = True
        tbSPrjLon.Enabled = True
        tbSPrjLat.Enabled = True
    End Sub

    ''' <summary>
    ''' Rewrites every box and label from the stored points. It does no coordinate math, so callers
    ''' must recompute the points first. It also reads the combos for format, sign and decimals, and
    ''' always returns True.
    ''' </summary>
    Public Function UpdateFields() As Boolean

        'Select ang decimals
        Select Case cbSAfmt.SelectedIndex
            ' Decimal places by format index. For example, index 1 gives 6 decimals and index 2
            ' gives 9; any index not listed gets 9.
            Case 0, 3, 7
                SrcAngDec = 4
            Case 1, 4, 8, 10
                SrcAngDec = 6
            Case Else
                SrcAngDec = 9
        End Select
        SrcFormat = cbSAfmt.SelectedIndex
        SrcSign = CbSrcSign.SelectedIndex
        'Update the geodetic coordinates
        tbSGeoLon.Text = Formattings.FormatDMS(SourceGeoPoint.X, SrcFormat, SrcSign, SrcAngDec, False)
        tbSGeoLat.Text = Formattings.FormatDMS(SourceGeoPoint.Y, SrcFormat, SrcSign, SrcAngDec, True)
        tbSGelev.Text = Format(SourceGeoPoint.Z, "0.0000")
        'Update the projected coordinates
        tbSPrjLon.Text = Format(SourcePrjPoint.X, "0.0000")
        tbSPrjLat.Text = Format(SourcePrjPoint.Y, "0.0000")
        tbSPelev.Text = Format(SourcePrjPoint.Z, "0.0000")
        'Update the 3D geocentric coordinates
        lblSxyz.Text = "X:" & Format(SourceXYZPoint.X, "0.000") & " Y:" & Format(SourceXYZPoint.Y, "0.000") & _
                       " Z:" & Format(SourceXYZPoint.Z, "0.000")
        lblSrcParam.Text = FormatConvParam(SourceToWGS84)

        'WGS 84 screen
        StatusXYZ.Text = "X:" & Format(WgsXYZpoint.X, "0.00") & " Y:" & Format(WgsXYZpoint.Y, "0.00") & _
                           " Z:" & Format(WgsXYZpoint.Z, "0.00")

        ' The status bar uses its own fixed format, sign style and 3 decimals, independent of the
        ' combos.
        StatusLL.Text = Formattings.FormatDMS(WgsGeoPoint.X, Formattings.DmsFormat.DdMmSsSymbols, Formattings.DmsSign.Suffix, 3, False)
        StatusLL.Text = StatusLL.Text & " " & Formattings.FormatDMS(WgsGeoPoint.Y, Formattings.DmsFormat.DdMmSsSymbols, Formattings.DmsSign.Suffix, 3, True)
        StatusLL.Text = StatusLL.Text & " " & Format(WgsGeoPoint.Z, "0.00")

        'Target Display part
        Select Case cbTAfmt.SelectedIndex
            Case 0, 3
                TgtAngDec = 4
            Case 1, 4
                TgtAngDec = 6
            Case Else
                TgtAngDec = 9
        End Select
        TgtFormat = cbTAfmt.SelectedIndex
        TgtSign = CbTgtSign.SelectedIndex
        'Update the geodetic coordinates
        tbTGeoLon.Text = Formattings.FormatDMS(TargetGeoPoint.X, TgtFormat, TgtSign, TgtAngDec, False)
        tbTGeoLat.Text = Formattings.FormatDMS(TargetGeoPoint.Y, TgtFormat, TgtSign, TgtAngDec, True)
        tbTGelev.Text = Format(TargetGeoPoint.Z, "0.0000")
        'Update the projected coordinates
        tbTPrjLon.Text = Format(TargetPrjPoint.X, "0.0000")
        tbTPrjLat.Text = Format(TargetPrjPoint.Y, "0.0000")
        tbTPelev.Text = Format(TargetPrjPoint.Z, "0.0000")
        'Update the 3D geocentric coordinates
        lblTxyz.Text = "X:" & Format(TargetXYZPoint.X, "0.000") & " Y:" & Format(TargetXYZPoint.Y, "0.000") & _
                       " Z:" & Format(TargetXYZPoint.Z, "0.000")
        lblTgtParam.Text = FormatConvParam(TargetToWGS84)

        Return True
    End Function

    Private Sub btGeoIn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btGeoIn.Click
        'allows to select the current Ellipsoid for computation    
        Dim InFrmEll As New frmEllipsoid(SourceEllipsoid)
        If InFrmEll.ShowDialog = Windows.Forms.DialogResult.OK Then
            SourceEllipsoid = InFrmEll.SelectedEllipsoid
            ' The input form stays fixed and the other source forms are recomputed on the new
            ' ellipsoid. As a result, the geocentric and WGS 84 points move.
            If tbSGeoLat.Enabled Then
                'source point was geographic
                WgsXYZpoint = UpdateSourceCoords(SourceGeoPoint, True, SourceEllipsoid, SourceProjection, _
                                                 SourceToWGS84, SourcePrjPoint, SourceXYZPoint)
            Else
                WgsXYZpoint = UpdateSourceCoords(SourcePrjPoint, False, SourceEllipsoid, SourceProjection, _
                                                 SourceToWGS84, SourceGeoPoint, SourceXYZPoint)
            End If
            lblSell.Text = SourceEllipsoid.Name & " (" & SourceEllipsoid.ID & ")"

            UpdateTargetCoords(WgsXYZpoint, TargetEllipsoid, TargetProjection, TargetToWGS84, _
                               TargetGeoPoint, TargetPrjPoint, TargetXYZPoint)
            WgsGeoPoint = GeoFunction.XYZ2LL(Wgs84Ellipsoid, WgsXYZpoint)
            UpdateFields()
        End If

    End Sub

    Private Sub btGeoOut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btGeoOut.Click
        'allows to select the current Ellipsoid for computation    
        Dim InFrmEll As New frmEllipsoid(TargetEllipsoid)
        If InFrmEll.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' Only the target side is recomputed; WgsXYZpoint and WgsGeoPoint stay as they are.
            TargetEllipsoid = InFrmEll.SelectedEllipsoid
            'WGS 84 as middle geocentric system
            UpdateTargetCoords(WgsXYZpoint, TargetEllipsoid, TargetProjection, TargetToWGS84, _
                               TargetGeoPoint, TargetPrjPoint, TargetXYZPoint)
            lblTell.Text = TargetEllipsoid.Name & " (" & TargetEllipsoid.ID & ")"
            UpdateFields()
        End If

    End Sub

    ''' <summary>
    ''' One handler serves the four sign and format combos. It only redraws, since these choices
    ''' change the display, not the coordinates.
    ''' </summary>
    Private Sub Afmt_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CbSrcSign.SelectedIndexChanged, CbTgtSign.SelectedIndexChanged, cbTAfmt.SelectedIndexChanged, cbSAfmt.SelectedIndexChanged
        UpdateFields()
    End Sub

    Private Sub btPrjIn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btPrjIn.Click
        Dim InFrmPrj As New frmProjection(SourceProjection)
        If InFrmPrj.ShowDialog = Windows.Forms.DialogResult.OK Then
            SourceProjection = InFrmPrj.SelectedProjection
            ' Same input-mode rule as for the ellipsoid: the active form is kept and the rest is
            ' recomputed.
            If tbSGeoLat.Enabled Then
                'source point was geographic
                WgsXYZpoint = UpdateSourceCoords(SourceGeoPoint, True, SourceEllipsoid, SourceProjection, _
                                                  SourceToWGS84, SourcePrjPoint, SourceXYZPoint)
            Else
                WgsXYZpoint = UpdateSourceCoords(SourcePrjPoint, False, SourceEllipsoid, SourceProjection, _
                                                  SourceToWGS84, SourceGeoPoint, SourceXYZPoint)
            End If
            UpdateTargetCoords(WgsXYZpoint, TargetEllipsoid, TargetProjection, TargetToWGS84, _
                               TargetGeoPoint, TargetPrjPoint, TargetXYZPoint)
            WgsGeoPoint = GeoFunction.XYZ2LL(Wgs84Ellipsoid, WgsXYZpoint)
            UpdateFields()
            'published the changes
            Select Case SourceProjection.Method
                ' A Method not listed here leaves the previous label text in place.
                Case "UTM"
                    'write informations about projection
                    lblSprj.Text = "UTM Zone " & SourceProjection.UTMzone
                    If SourceProjection.IsNorthHemisphere Then
                        lblSprj.Text = lblSprj.Text & " North"
                    Else
                        lblSprj.Text = lblSprj.Text & " South"
                    End If
                Case "TMerc"
                    'write informations about projection
                    lblSprj.Text = "Transverse of Mercator"
                Case "Merc"
                    lblSprj.Text = "Mercator"
                Case "LCC1"
                    lblSprj.Text = "Lambert Conic Conformal (1SP)"
                Case "LCC2"
                    lblSprj.Text = "Lambert Conic Conformal (2SP)"
            End Select
        End If
    End Sub

    Private Sub btPrjOut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btPrjOut.Click
        Dim InFrmPrj As New frmProjection(TargetProjection)
        If InFrmPrj.ShowDialog = Windows.Forms.DialogResult.OK Then
            TargetProjection = InFrmPrj.SelectedProjection
            ' Target-only change, so the existing WGS 84 point is reused.
            UpdateTargetCoords(WgsXYZpoint, TargetEllipsoid, TargetProjection, TargetToWGS84, _
                               TargetGeoPoint, TargetPrjPoint, TargetXYZPoint)
            UpdateFields()
            'published the changes
            Select Case TargetProjection.Method
                Case "UTM"
                    'write informations about projection
                    lblTprj.Text = "UTM Zone " & TargetProjection.UTMzone
                    If TargetProjection.IsNorthHemisphere Then
                        lblTprj.Text = lblTprj.Text & " North"
                    Else
                        lblTprj.Text = lblTprj.Text & " South"
                    End If
                Case "TMerc"
                    'write informations about projection
                    lblTprj.Text = "Transverse of Mercator"
                Case "Merc"
                    lblTprj.Text = "Mercator"
                Case "LCC1"
                    lblTprj.Text = "Lambert Conic Conformal (1SP)"
                Case "LCC2"
                    lblTprj.Text = "Lambert Conic Conformal (2SP)"
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Opens the shift editor. On OK, the source side is recomputed first, then the target side
    ''' from the new WGS 84 point.
    ''' </summary>
    Private Sub btSrcConv_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btSrcConv.Click
        Dim InFrmConv As New frmConvParam(SourceToWGS84)
        If InFrmConv.ShowDialog = Windows.Forms.DialogResult.OK Then
            'Transformation to WGS84
            SourceToWGS84 = InFrmConv.SelectedToWgs84
            lblSrcParam.Text = FormatConvParam(SourceToWGS84)
            'update the source x,y,z coordinates
            If tbSGeoLat.Enabled Then
                'source point was geographic
                'just update the source xyz and projected coords
                WgsXYZpoint = UpdateSourceCoords(SourceGeoPoint, True, SourceEllipsoid, SourceProjection, _
                                                 SourceToWGS84, SourcePrjPoint, SourceXYZPoint)
            Else
                'source point was projected
                'just update the source xyz and geographic coords
                WgsXYZpoint = UpdateSourceCoords(SourcePrjPoint, False, SourceEllipsoid, SourceProjection, _
                                                 SourceToWGS84, SourceGeoPoint, SourceXYZPoint)
            End If
            ' A new source shift moves the WGS 84 point, so the target is recomputed from it.
            UpdateTargetCoords(WgsXYZpoint, TargetEllipsoid, TargetProjection, TargetToWGS84, _
                                TargetGeoPoint, TargetPrjPoint, TargetXYZPoint)
            WgsGeoPoint = GeoFunction.XYZ2LL(Wgs84Ellipsoid, WgsXYZpoint)
            UpdateFields()
        End If

    End Sub

    Private Sub btTgtConv_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btTgtConv.Click
        Dim InFrmConv As New frmConvParam(TargetToWGS84)
        If InFrmConv.ShowDialog = Windows.Forms.DialogResult.OK Then
            TargetToWGS84 = InFrmConv.SelectedToWgs84
            lblTgtParam.Text = FormatConvParam(TargetToWGS84)
            UpdateTargetCoords(WgsXYZpoint, TargetEllipsoid, TargetProjection, TargetToWGS84, _
                                TargetGeoPoint, TargetPrjPoint, TargetXYZPoint)
            UpdateFields()
        End If
    End Sub

    Private Sub SourceSaveItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SourceSaveItem.Click
        'Save the specified Datum defined parameters: A, B, inv.flat (and name) for the ellipsoid + proj type 
        'with parameters in .datum
        'crs, prj, wkt file 
        Dim SaveDialog As New SaveFileDialog()
        Dim strPath, strFilter, strFilepath As String
        Dim blnSaveResult As Boolean = False
        'set default location for files
        strPath = WorkDir & "crs"

        'Check if the default directory is available
        If Not (IO.Directory.Exists(strPath)) Then
            'First change crs directory location 
            strPath = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData)
            ' Start folder search: crs beside the executable, then three shared application-data
            ' folders in turn, then the Desktop. The first folder that exists becomes the dialog's
            ' start folder.
            strPath &= "\PelreRo Software\GeoCalc\crs"
            If Not (IO.Directory.Exists(strPath)) Then
                'try another default directory
                strPath = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData)
                strPath &= "\PelreRo Software\RoutePlanner\crs"
                If Not (IO.Directory.Exists(strPath)) Then
                    'try another default directory
                    strPath = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData)
                    strPath &= "\PelreRo Software\NavImport\crs"
                    If Not (IO.Directory.Exists(strPath)) Then
                        strPath = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
                    End If
                End If
            End If
        End If

        'Define file type
        strFilter = "Datum Parameters File (*.datum)|*.datum"
        strFilter &= "|Coordinate Reference System (*.crsx)|*.crsx"
        strFilter &= "|ESRI Coordinate System File (*.prj)|*.prj"
        'set variables
        SaveDialog.Title = "Save Source Coordinate Reference System Parameters"
        SaveDialog.InitialDirectory = strPath
        SaveDialog.DefaultExt = "*.crsx"
        SaveDialog.Filter = strFilter
        SaveDialog.FilterIndex = 2
        SaveDialog.FileName = "Source.crsx"

        If (SaveDialog.ShowDialog() = System.Windows.Forms.DialogResult.OK) Then
            'retrieves full pathname for the file
            strFilepath = SaveDialog.FileName
            'saves data based on selected filter
            Select Case SaveDialog.FilterIndex
                ' FilterIndex is 1-based and follows the filter order: 1 is .datum (handled by
                ' Case Else), 2 is the crs group and 3 is .prj.
                Case 2
                    blnSaveResult = GeoLibrary.CrsFiles.SaveDatumX(strFilepath, SourceEllipsoid, SourceProjection, SourceToWGS84)
                Case 3
                    blnSaveResult = GeoLibrary.CrsFiles.SaveEsriPrj(strFilepath, SourceEllipsoid, SourceProjection, SourceToWGS84)
                Case Else
                    blnSaveResult = GeoLibrary.CrsFiles.SaveDatum(strFilepath, SourceEllipsoid, SourceProjection, SourceToWGS84)
            End Select
            If blnSaveResult = True Then
                MessageBox.Show("Coordinate Reference System Parameters Saved!", "Save Source Coordinate Reference System Parameters", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                MessageBox.Show("ERROR!!!!!!", "Save Source Coordinate Reference System Parameters", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End If
    End Sub

    Private Sub SourceLoadItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SourceLoadItem.Click
        'load and define all parameters from a file
        Dim OpenDialog As New OpenFileDialog
        Dim strPath, strFilter, strFilepath As String
        Dim blnLoadDatum As Boolean = False

        'set default location for files
        strPath = WorkDir & "crs"
        'check if the default directory is available
        If Not (IO.Directory.Exists(strPath)) Then
            'First change crs directory location 
            strPath = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData)
            strPath &= "\PelreRo Software\GeoCalc\crs"
            If Not (IO.Directory.Exists(strPath)) Then
                strPath = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData)
                strPath &= "\PelreRo Software\RoutePlanner\crs"
                If Not (IO.Directory.Exists(strPath)) Then
                    strPath = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData)
                    strPath &= "\PelreRo Software\NavImport\crs"
                    If Not (IO.Directory.Exists(strPath)) Then
                        strPath = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
                    End If
                End If
            End If
        End If

        'define file types
        strFilter = "Datum Parameters File (*.datum)|*.datum"
        strFilter &= "|Coordinate Reference System (*.crs, *.crsx)|*.crs;*.crsx"
        strFilter &= "|ESRI Coordinate System File (*.prj)|*.prj"
        'set variables
        OpenDialog.Title = "Load Source Coordinate Reference System Parameters"
        OpenDialog.InitialDirectory = strPath
        OpenDialog.DefaultExt = "*.crsx"
        OpenDialog.Filter = strFilter
        OpenDialog.FilterIndex = 2

        If OpenDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
            'retrieves the full pathname for the file
            strFilepath = OpenDialog.FileName
            'loads data based on selected filter
            Select Case OpenDialog.FilterIndex
                Case 2
                    ' When these calls return True, the form takes SourceEllipsoid,
                    ' SourceProjection and SourceToWGS84 as the loaded settings and recomputes
                    ' from them.
                    blnLoadDatum = GeoLibrary.CrsFiles.LoadDatumX(strFilepath, SourceEllipsoid, SourceProjection, SourceToWGS84)
                Case 3
                    blnLoadDatum = GeoLibrary.CrsFiles.LoadEsriPrj(strFilepath, SourceEllipsoid, SourceProjection, SourceToWGS84)
                Case Else
                    blnLoadDatum = GeoLibrary.CrsFiles.LoadDatum(strFilepath, SourceEllipsoid, SourceProjection, SourceToWGS84)
            End Select
            ' When loading reports failure, nothing is recomputed or relabelled.
            If blnLoadDatum = True Then
                'update the source x,y,z coordinates
                If tbSGeoLat.Enabled Then
                    'source point was geographic
                    'just update the source xyz and projected coords
                    WgsXYZpoint = UpdateSourceCoords(SourceGeoPoint, True, SourceEllipsoid, SourceProjection, _
                                                     SourceToWGS84, SourcePrjPoint, SourceXYZPoint)
                Else
                    'source point was projected
                    'just update the source xyz and geographic coords
                    WgsXYZpoint = UpdateSourceCoords(SourcePrjPoint, False, SourceEllipsoid, SourceProjection, _
                                                     SourceToWGS84, SourceGeoPoint, SourceXYZPoint)
                End If

                UpdateTargetCoords(WgsXYZpoint, TargetEllipsoid, TargetProjection, TargetToWGS84, _
                                    TargetGeoPoint, TargetPrjPoint, TargetXYZPoint)

                'show the name of EPGS name of ellipsoid
                lblSell.Text = SourceEllipsoid.Name & " (" & SourceEllipsoid.ID & ")"
                'show the appropriate inforamation of projection
                Select Case SourceProjection.Method
                    Case "UTM"
                        'write informations about projection
                        lblSprj.Text = "UTM Zone " & SourceProjection.UTMzone
                        If SourceProjection.IsNorthHemisphere Then
                            lblSprj.Text = lblSprj.Text & " North"
                        Else
                            lblSprj.Text = lblSprj.Text & " South"
                        End If
                    Case "TMerc"
                        'write informations about projection
                        lblSprj.Text = "Transverse of Mercator"
                    Case "Merc"
                        lblSprj.Text = "Mercator"
                    Case "LCC1"
                        lblSprj.Text = "Lambert Conformal Conic (1SP)"
                    Case "LCC2"
                        lblSprj.Text = "Lambert Conformal Conic (2SP)"
                End Select
                'Show the conversion parameters
                lblSrcParam.Text = FormatConvParam(SourceToWGS84)
                'Update the geodetic parameters of this application
                WgsGeoPoint = GeoFunction.XYZ2LL(Wgs84Ellipsoid, WgsXYZpoint)
                UpdateFields()
                MessageBox.Show("Coordinate Reference System Parameters Loaded!", "Load Source Coordinate Reference System Parameters", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                MessageBox.Show("ERROR!!!!!!", "Load Source Coordinate Reference System Parameters", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End If
    End Sub

    Private Sub TargetSaveItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TargetSaveItem.Click
        'Save the specified Datum defined parameters: A, B, inv.flat (and name) for the ellipsoid + proj type 
        'with parameters in .datum
        'crs, prj, wkt file 
        Dim SaveDialog As New SaveFileDialog()
        Dim strPath, strFilter, strFilepath As String
        Dim blnSaveResult As Boolean = False
        'set default location for files
        strPath = WorkDir & "crs"

        'Check if the default directory is available
        If Not (IO.Directory.Exists(strPath)) Then
            'First change crs directory location 
            strPath = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData)
            strPath &= "\PelreRo Software\GeoCalc\crs"
            If Not (IO.Directory.Exists(strPath)) Then
                'try another default directory
                strPath = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData)
                strPath &= "\PelreRo Software\RoutePlanner\crs"
                If Not (IO.Directory.Exists(strPath)) Then
                    'try another default directory
                    strPath = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData)
                    strPath &= "\PelreRo Software\NavImport\crs"
                    If Not (IO.Directory.Exists(strPath)) Then
                        strPath = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
                    End If
                End If
            End If
        End If

        'Define file type
        strFilter = "Datum Parameters File (*.datum)|*.datum"
        strFilter &= "|Coordinate Reference System (*.crs, *.crsx)|*.crs;*.crsx"
        strFilter &= "|ESRI Coordinate System File (*.prj)|*.prj"
        'set variables
        SaveDialog.Title = "Save Target Coordinate Reference System Parameters"
        SaveDialog.InitialDirectory = strPath
        SaveDialog.DefaultExt = "*.crsx"
        SaveDialog.Filter = strFilter
        SaveDialog.FilterIndex = 2
        SaveDialog.FileName = "Target.crsx"

        If (SaveDialog.ShowDialog() = System.Windows.Forms.DialogResult.OK) Then
            'retrieves full pathname for the file
            strFilepath = SaveDialog.FileName
            'saves data based on selected filter
            Select Case SaveDialog.FilterIndex
                Case 2
                    blnSaveResult = GeoLibrary.CrsFiles.SaveDatumX(strFilepath, TargetEllipsoid, TargetProjection, TargetToWGS84)
                Case 3
                    blnSaveResult = GeoLibrary.CrsFiles.SaveEsriPrj(strFilepath, TargetEllipsoid, TargetProjection, TargetToWGS84)
                Case Else
                    blnSaveResult = GeoLibrary.CrsFiles.SaveDatum(strFilepath, TargetEllipsoid, TargetProjection, TargetToWGS84)
            End Select
            If blnSaveResult = True Then
                MessageBox.Show("Coordinate Reference System Parameters Saved!", "Save Target Coordinate Reference System Parameters", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                MessageBox.Show("ERROR!!!!!!", "Save Target Coordinate Reference System Parameters", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End If
    End Sub

    Private Sub TargetLoadItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TargetLoadItem.Click
        'load and define all parameters from a file
        Dim OpenDialog As New OpenFileDialog
        Dim strPath, strFilter, strFilepath As String
        Dim blnLoadDatum As Boolean = False

        'set default location for files
        strPath = WorkDir & "crs"
        'check if the default directory is available
        If Not (IO.Directory.Exists(strPath)) Then
            'First change crs directory location 
            strPath = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData)
            strPath &= "\PelreRo Software\GeoCalc\crs"
            If Not (IO.Directory.Exists(strPath)) Then
                strPath = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData)
                strPath &= "\PelreRo Software\RoutePlanner\crs"
                If Not (IO.Directory.Exists(strPath)) Then
                    strPath = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData)
                    strPath &= "\PelreRo Software\NavImport\crs"
                    If Not (IO.Directory.Exists(strPath)) Then
                        strPath = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
                    End If
                End If
            End If
        End If

        'define file types
        strFilter = "Datum Parameters File (*.datum)|*.datum"
        strFilter &= "|Coordinate Reference System (*.crs, *.crsx)|*.crs;*.crsx"
        strFilter &= "|ESRI Coordinate System File (*.prj)|*.prj"
        'set variables
        OpenDialog.Title = "Load Target Coordinate Reference System Parameters"
        OpenDialog.InitialDirectory = strPath
        OpenDialog.DefaultExt = "*.crsx"
        OpenDialog.Filter = strFilter
        OpenDialog.FilterIndex = 2

        If OpenDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
            'retrieves the full pathname for the file
            strFilepath = OpenDialog.FileName
            'loads data based on selected filter
            Select Case OpenDialog.FilterIndex
                Case 2
                    blnLoadDatum = GeoLibrary.CrsFiles.LoadDatumX(strFilepath, TargetEllipsoid, TargetProjection, TargetToWGS84)
                Case 3
                    blnLoadDatum = GeoLibrary.CrsFiles.LoadEsriPrj(strFilepath, TargetEllipsoid, TargetProjection, TargetToWGS84)
                Case Else
                    blnLoadDatum = GeoLibrary.CrsFiles.LoadDatum(strFilepath, TargetEllipsoid, TargetProjection, TargetToWGS84)
            End Select
            ' Only the target settings changed, so the existing WgsXYZpoint is reused.
            If blnLoadDatum = True Then
                'update the target x,y,z coordinates
                UpdateTargetCoords(WgsXYZpoint, TargetEllipsoid, TargetProjection, TargetToWGS84, _
                                    TargetGeoPoint, TargetPrjPoint, TargetXYZPoint)
                'show the name of EPGS name of ellipsoid
                lblTell.Text = TargetEllipsoid.Name & " (" & TargetEllipsoid.ID & ")"
                'Show the conversion parameters
                lblTgtParam.Text = FormatConvParam(TargetToWGS84)
                'show the appropriate inforamation of projection
                Select Case TargetProjection.Method
                    Case "UTM"
                        'write informations about projection
                        lblTprj.Text = "UTM Zone " & TargetProjection.UTMzone
                        If TargetProjection.IsNorthHemisphere Then
                            lblTprj.Text = lblTprj.Text & " North"
                        Else
                            lblTprj.Text = lblTprj.Text & " South"
                        End If
                    Case "TMerc"
                        'write informations about projection
                        lblTprj.Text = "Transverse of Mercator"
                    Case "Merc"
                        lblTprj.Text = "Mercator"
                    Case "LCC1"
                        lblTprj.Text = "Lambert Conformal Conic (1SP)"
                    Case "LCC2"
                        lblTprj.Text = "Lambert Conformal Conic (2SP)"
                End Select
                UpdateFields()
                MessageBox.Show("Coordinate Reference System Parameters Loaded!", "Load Target Coordinate Reference System Parameters", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                MessageBox.Show("ERROR!!!!!!", "Load Target Coordinate Reference System Parameters", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End If
    End Sub

    'mouse over tooltips subs
    Private Sub btGeoIn_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btGeoIn.MouseHover
        ToolTip1.Show("Set the Ellipsoid", btGeoIn)
    End Sub

    Private Sub btGeoOut_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btGeoOut.MouseHover
        ToolTip1.Show("Set the Ellipsoid", btGeoOut)
    End Sub

    Private Sub btPrjIn_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btPrjIn.MouseHover
        ToolTip1.Show("Set the Projection", btPrjIn)
    End Sub

    Private Sub btPrjOut_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btPrjOut.MouseHover
        ToolTip1.Show("Set the Projection", btPrjOut)
    End Sub

    Private Sub btSrcConv_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btSrcConv.MouseHover
        ToolTip1.Show("Set the Conversion Parameters", btSrcConv)
    End Sub

    Private Sub btTgtConv_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btTgtConv.MouseHover
        ToolTip1.Show("Set the Conversion Parameters", btTgtConv)
    End Sub


    ''' <summary>
    ''' Hands the current source and target settings to the batch form before showing it modally.
    ''' </summary>
    Private Sub BatchConvItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BatchConvItem.Click
        Dim formBatch As New frmBatchConv
        formBatch.SrcEllips = SourceEllipsoid
        formBatch.SrcProj = SourceProjection
        formBatch.SrcShift = SourceToWGS84
        formBatch.TgtEllips = TargetEllipsoid
        formBatch.TgtProj = TargetProjection
        formBatch.TgtShift = TargetToWGS84
        formBatch.ShowDialog()
    End Sub

    Private Sub TsEllDist_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TsEllDist.Click
        Dim formDist As New frmDist
        ' The distance tool receives the source ellipsoid and projection only.
        formDist.ActiveEll = SourceEllipsoid
        formDist.ActiveProj = SourceProjection
        formDist.ShowDialog()
    End Sub

    Private Sub QuickGuideToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles QuickGuideToolStripMenuItem.Click
        Dim HtmlPath As String
        ' WorkDir keeps its trailing backslash, so C:\Tools\GeoCalc.exe gives C:\Tools\ and
        ' docs\readme.htm is appended directly. If the path has no backslash, InStrRev returns 0
        ' and WorkDir is empty.
        HtmlPath = WorkDir & "docs\readme.htm"
        ' Process.Start with a file path opens the file in the program associated with its type.
        System.Diagnostics.Process.Start(HtmlPath)
    End Sub

    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        dlgAbout.ShowDialog()
    End Sub


End Class
