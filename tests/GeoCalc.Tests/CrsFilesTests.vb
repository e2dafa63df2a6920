Imports System.IO

''' <summary>
''' A CRS saved then loaded through CrsFiles, as the Source Datum and Target Datum menus call it.
''' </summary>
Public Class CrsFilesTests

    ''' <summary>
    ''' One arc-second in radians.
    ''' </summary>
    Private Shared ReadOnly Sec As Double = DegRad(1 / 3600.0)

    ''' <summary>
    ''' One projection per method. The one-parallel Lambert has scale 0.99, so a scale other than 1
    ''' must survive the file.
    ''' </summary>
    Private Shared ReadOnly Projections() As ProjectionParam = {
        ProjectionParam.SetUTM(33, False),
        ProjectionParam.SetTMerc(DegRad(49), DegRad(-2), 0.9996012717, 400000, -100000, "British National Grid"),
        ProjectionParam.SetMerc(DegRad(110), 0.997, 3900000, 900000, "NEIEZ"),
        ProjectionParam.SetLambertConical1parallel(DegRad(18), DegRad(-77), 0.99, 250000, 150000, "Jamaica"),
        ProjectionParam.SetLambertConical2parallels(DegRad(27.5), DegRad(-99), DegRad(28.25), DegRad(30.5), 600000, 4000000, "Texas")}

    ''' <summary>
    ''' One shift per argument form: translations only, position vector, coordinate frame, and a
    ''' shift with a rotation point. With i Mod 4, the fifth projection reuses Shifts(0).
    ''' </summary>
    Private Shared ReadOnly Shifts() As ConversionParameters = {
        ConversionParameters.SetConversion(-84.87, -96.49, -116.95, "ED50"),
        ConversionParameters.SetConversion(446.448, -125.157, 542.06, 0.15 * Sec, 0.247 * Sec, 0.842 * Sec, -20.489, True, "OSGB 1936"),
        ConversionParameters.SetConversion(-89.5, -93.8, -123.1, 0, 0, -0.156 * Sec, 1.2, False, "ED50"),
        ConversionParameters.SetConversion(-270.933, 115.599, -360.226, -5.266 * Sec, -1.238 * Sec, 2.381 * Sec, -5.109,
                                           2464351.59, -5783466.61, 974809.81, "La Canoa")}

    ''' <summary>
    ''' A fresh random folder for each file, so no earlier file is ever read back.
    ''' </summary>
    Private Shared Function TempFile(ByVal Name As String) As String
        Dim Dir As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(Dir)
        Return Path.Combine(Dir, Name)
    End Function

    ''' <summary>
    ''' The method is checked against the given tag, not Expected.Method, because a format can bring
    ''' a projection back under another method.
    ''' </summary>
    Private Shared Sub AssertSameProjection(ByVal Expected As ProjectionParam, ByVal Actual As ProjectionParam, ByVal Method As String)
        Assert.Equal(Method, Actual.Method)
        If Method = "UTM" Then
            Assert.Equal(Expected.UTMzone, Actual.UTMzone)
            Assert.Equal(Expected.IsNorthHemisphere, Actual.IsNorthHemisphere)
        End If
        ' Angles are compared to 12 decimals of a radian, false coordinates to 6 decimals of a
        ' metre.
        Assert.Equal(Expected.LatOrigin, Actual.LatOrigin, 12)
        Assert.Equal(Expected.LongOrigin, Actual.LongOrigin, 12)
        Assert.Equal(Expected.FalseEasting, Actual.FalseEasting, 6)
        Assert.Equal(Expected.FalseNorthing, Actual.FalseNorthing, 6)
        ' Scale is not compared for two-parallel Lambert.
        If Method <> "LCC2" Then Assert.Equal(Expected.OriginScale, Actual.OriginScale, 12)
        If Method.StartsWith("LCC") Then
            Assert.Equal(Expected.FirstParallel, Actual.FirstParallel, 12)
            Assert.Equal(Expected.SecondParallel, Actual.SecondParallel, 12)
        End If
    End Sub

    Private Shared Sub AssertSameShift(ByVal Expected As ConversionParameters, ByVal Actual As ConversionParameters, ByVal Method As String)
        Assert.Equal(Method, Actual.Method)
        Assert.Equal(Expected.DeltaX, Actual.DeltaX, 9)
        Assert.Equal(Expected.DeltaY, Actual.DeltaY, 9)
        Assert.Equal(Expected.DeltaZ, Actual.DeltaZ, 9)
        Assert.Equal(Expected.RotationXsec, Actual.RotationXsec, 9)
        Assert.Equal(Expected.RotationYsec, Actual.RotationYsec, 9)
        Assert.Equal(Expected.RotationZsec, Actual.RotationZsec, 9)
        Assert.Equal(Expected.ScaleFactorPPM, Actual.ScaleFactorPPM, 9)
        Assert.Equal(Expected.RotationPointX, Actual.RotationPointX, 6)
        Assert.Equal(Expected.RotationPointZ, Actual.RotationPointZ, 6)
    End Sub

    <Fact>
    Public Sub DatumFileCarriesEveryProjectionAndShift()
        For i As Integer = 0 To Projections.Length - 1
            Dim FileName As String = TempFile("Source.datum")
            Dim Shift As ConversionParameters = Shifts(i Mod Shifts.Length)
            ' Every case saves a .datum file on the ellipsoid with code 7004 and reads it back.
            Assert.True(CrsFiles.SaveDatum(FileName, New Ellipsoid(7004), Projections(i), Shift))
            Dim Ell As Ellipsoid = Nothing, Proj As ProjectionParam = Nothing, Conv As ConversionParameters = Nothing
            Assert.True(CrsFiles.LoadDatum(FileName, Ell, Proj, Conv))
            ' The loaded ellipsoid is identified by its name and code, and its inverse flattening
            ' must come back exactly.
            Assert.Equal("Bessel 1841 (7004)", Ell.Name & " (" & Ell.ID & ")")
            Assert.Equal(299.1528128, Ell.InvFlattening)
            AssertSameProjection(Projections(i), Proj, Projections(i).Method)
            AssertSameShift(Shift, Conv, Shift.Method)
        Next
    End Sub

    <Fact>
    Public Sub CrsxFileCarriesEveryProjectionAndShift()
        For i As Integer = 0 To Projections.Length - 1
            Dim FileName As String = TempFile("Target.crsx")
            Dim Shift As ConversionParameters = Shifts(i Mod Shifts.Length)
            ' Unlike the .datum test, this one also checks the projection name and the datum name
            ' after the round trip.
            Assert.True(CrsFiles.SaveDatumX(FileName, New Ellipsoid(7022), Projections(i), Shift))
            Dim Ell As Ellipsoid = Nothing, Proj As ProjectionParam = Nothing, Conv As ConversionParameters = Nothing
            Assert.True(CrsFiles.LoadDatumX(FileName, Ell, Proj, Conv))
            Assert.Equal("International 1924 (7022)", Ell.Name & " (" & Ell.ID & ")")
            AssertSameProjection(Projections(i), Proj, Projections(i).Method)
            Assert.Equal(Projections(i).Name, Proj.Name)
            AssertSameShift(Shift, Conv, Shift.Method)
            Assert.Equal(Shift.DatumName, Conv.DatumName)
        Next
    End Sub

    <Fact>
    Public Sub EsriPrjCarriesProjectionsAndSevenParameterShift()
        ' UTM comes back as its Transverse Mercator, a 3-parameter shift as a position vector
        ' without rotation, a coordinate frame rotation as the position vector with the opposite
        ' rotations, and Molodensky-Badekas as no shift
        Dim Methods() As String = {"TMerc", "TMerc", "Merc", "LCC1", "LCC2"}
        ' Merc carries the shift with a rotation point and LCC1 carries the coordinate frame
        ' shift. Every shift is compared under "PV7p".
        Dim Carried() As ConversionParameters = {Shifts(0), Shifts(1), Shifts(3), Shifts(2), Shifts(0)}
        Dim Expected() As ConversionParameters = {Shifts(0), Shifts(1), ConversionParameters.SetConversion(0, 0, 0, "La Canoa"), _
            ConversionParameters.SetConversion(-89.5, -93.8, -123.1, 0, 0, 0.156 * Sec, 1.2, True, "ED50"), Shifts(0)}
        For i As Integer = 0 To Projections.Length - 1
            Dim FileName As String = TempFile("Source.prj")
            ' The Airy ellipsoid read back from a .prj is checked by name and axis, not by code.
            Assert.True(CrsFiles.SaveEsriPrj(FileName, New Ellipsoid(7001), Projections(i), Carried(i)))
            Dim Ell As Ellipsoid = Nothing, Proj As ProjectionParam = Nothing, Conv As ConversionParameters = Nothing
            Assert.True(CrsFiles.LoadEsriPrj(FileName, Ell, Proj, Conv))
            Assert.Equal("Airy 1830", Ell.Name)
            Assert.Equal(6377563.396, Ell.SemiMayorAxis)
            AssertSameProjection(Projections(i), Proj, Methods(i))
            AssertSameShift(Expected(i), Conv, "PV7p")
        Next
    End Sub

    <Fact>
    Public Sub CrsxAndPrjFilesReadBackUnderACommaCulture()
        ' The culture is saved before switching to de-DE, which writes decimals with a comma. This
        ' checks that .crsx and .prj numbers are written and read without depending on culture.
        Dim Culture As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("de-DE")
        Try
            CrsxFileCarriesEveryProjectionAndShift()
            EsriPrjCarriesProjectionsAndSevenParameterShift()
        Finally
            ' Restored in Finally, so a failing assert cannot leave later tests running under
            ' de-DE.
            Threading.Thread.CurrentThread.CurrentCulture = Culture
        End Try
    End Sub

    <Fact>
    Public Sub BrokenFilesAreRefused()
        Dim Ell As Ellipsoid = Nothing, Proj As ProjectionParam = Nothing, Conv As ConversionParameters = Nothing
        Dim FileName As String = TempFile("Broken.datum")
        ' A .datum file with a line it does not know must make LoadDatum return False.
        File.WriteAllText(FileName, "Ellipsoid Code: 7030" & vbCrLf & "Ellipsoid Colour: blue" & vbCrLf)
        Assert.False(CrsFiles.LoadDatum(FileName, Ell, Proj, Conv))
        FileName = TempFile("Broken.crsx")
        File.WriteAllText(FileName, "Ellipsoid Code: 7030")
        Assert.False(CrsFiles.LoadDatumX(FileName, Ell, Proj, Conv))
        FileName = TempFile("Broken.prj")
        ' Stereographic is not one of the five methods, so the .prj is refused.
        File.WriteAllText(FileName, "PROJCS[""x"",GEOGCS[""y"",DATUM[""z"",SPHEROID[""WGS 84"",6378137,298.257223563]]],PROJECTION[""Stereographic""]]")
        Assert.False(CrsFiles.LoadEsriPrj(FileName, Ell, Proj, Conv))
        ' Ell, Proj and Conv pass ByRef through all three loads. These asserts check that they are
        ' still empty after the refusals.
        Assert.Null(Ell)
        Assert.Null(Proj.Method)
        Assert.Null(Conv.Method)
    End Sub

End Class
