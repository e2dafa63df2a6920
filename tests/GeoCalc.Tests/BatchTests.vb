Imports System.IO

''' <summary>
''' A coordinate file converted by the batch window's own handlers, with the main window's
''' starting systems: UTM 32 on WGS 84 to UTM 33 on WGS 84 shifted by a position vector.
''' </summary>
Public Class BatchTests

    ''' <summary>
    ''' This same ellipsoid serves as both source and target, so any difference between the two
    ''' sides comes only from the projections and the shifts.
    ''' </summary>
    Private Shared ReadOnly Wgs84 As New Ellipsoid()
    Private Shared ReadOnly NoShift As ConversionParameters = ConversionParameters.SetConversion(0, 0, 0, "WGS 84")
    ''' <summary>
    ''' The target shift has translations, a rotation of 0.554″ about Z in radians, 1.5 ppm of scale
    ''' and the True flag. The converted file's header reports it as "PV7p".
    ''' </summary>
    Private Shared ReadOnly TgtShift As ConversionParameters = _
        ConversionParameters.SetConversion(-84.87, -96.49, -116.95, 0, 0, DegRad(0.554 / 3600), 1.5, True, "Other")

    ''' <summary>
    ''' Writes the file, opens the batch window on it and previews it with that separator, as
    ''' File > Batch Conversion and the file dialog would.
    ''' </summary>
    Private Shared Function OpenBatch(ByVal Lines() As String, ByVal Separator As Integer) As frmBatchConv
        ' Each call gets a fresh random folder, so the output file GeoConv_pts.txt never meets an
        ' earlier run's file.
        Dim Dir As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(Dir)
        Dim InFile As String = Path.Combine(Dir, "pts.txt")
        File.WriteAllLines(InFile, Lines)
        Dim Batch As New frmBatchConv()
        ' These systems must match the ones Appended uses, or the expected columns would not equal
        ' the file's columns.
        Batch.SrcEllips = Wgs84 : Batch.SrcProj = ProjectionParam.SetUTM(32, True) : Batch.SrcShift = NoShift
        Batch.TgtEllips = Wgs84 : Batch.TgtProj = ProjectionParam.SetUTM(33, True) : Batch.TgtShift = TgtShift
        ' The window with this title that opens during Show is closed, just as a cancelled file
        ' dialog would be.
        Using New DialogAnswer(Of Form)(Sub(Dlg) Dlg.Close(), "Load Coordinate File to convert...")
            Batch.Show()
        End Using
        ' with the file dialog cancelled there is no file to convert
        Assert.False(Batch.BtConvert.Enabled)
        ' The file is set by hand after the cancelled dialog. The next assert shows the output
        ' name is built in the same folder with the prefix "GeoConv_".
        Batch.SourceFile = InFile
        Batch.LblInFile.Text = InFile
        Assert.Equal(Path.Combine(Dir, "GeoConv_pts.txt"), Batch.lblOutFile.Text)
        ' The tests use index 0 for commas and index 1 for tabs.
        Batch.CbValSep.SelectedIndex = Separator
        ' The preview runs first and the header count is set afterwards. The projected test then
        ' changes it back to 0.
        RunHandler(Batch, "BtUpdate_Click")
        Batch.NumHeaderRows.Value = 1
        Return Batch
    End Function

    Private Shared Function Convert(ByVal Batch As frmBatchConv) As String()
        ' Closes the "Batch Conversion" message box that the conversion shows, so the handler can
        ' return.
        Using New DialogAnswer(Of Form)(Sub(Box) Box.Close(), "Batch Conversion")
            RunHandler(Batch, "btConvert_Click")
        End Using
        ' The output path is read back from the label checked in OpenBatch.
        Return File.ReadAllLines(Batch.lblOutFile.Text)
    End Function

    ''' <summary>
    ''' The values that the batch appends for a source point, from Functions' conversion.
    ''' </summary>
    Private Shared Function Appended(ByVal Geo As Point3D, ByVal Sep As String) As String
        ' Runs the same chain as the batch: source point to WGS 84 through UTM 32, then on to UTM
        ' 33 with TgtShift.
        Dim Prj, Xyz, TgtGeo, TgtPrj, TgtXyz As Point3D
        Dim Wgs As Point3D = UpdateSourceCoords(Geo, True, Wgs84, ProjectionParam.SetUTM(32, True), NoShift, Prj, Xyz)
        UpdateTargetCoords(Wgs, Wgs84, ProjectionParam.SetUTM(33, True), TgtShift, TgtGeo, TgtPrj, TgtXyz)
        ' The values come in the order of the header's appended columns: source easting, northing
        ' and elevation; source longitude, latitude and elevation; target longitude, latitude and
        ' elevation; target easting, northing and elevation. Metric values use 3 decimals, seconds
        ' of arc use 4, and geographic heights use 4.
        Return String.Join(Sep, {FormatMetric(Prj.X, MetricSign.PlusMinus, 3, False), FormatMetric(Prj.Y, MetricSign.PlusMinus, 3, True), _
            FormatNumber(Prj.Z, 3, TriState.True, TriState.False, TriState.False), _
            FormatDMS(Geo.X, DmsFormat.DdMmSs, DmsSign.PlusMinus, 4, False), FormatDMS(Geo.Y, DmsFormat.DdMmSs, DmsSign.PlusMinus, 4, True), _
            FormatNumber(Geo.Z, 4, TriState.True, TriState.False, TriState.False), _
            FormatDMS(TgtGeo.X, DmsFormat.DdMmSs, DmsSign.PlusMinus, 4, False), FormatDMS(TgtGeo.Y, DmsFormat.DdMmSs, DmsSign.PlusMinus, 4, True), _
            FormatNumber(TgtGeo.Z, 4, TriState.True, TriState.False, TriState.False), _
            FormatMetric(TgtPrj.X, MetricSign.PlusMinus, 3, False), FormatMetric(TgtPrj.Y, MetricSign.PlusMinus, 3, True), _
            FormatNumber(TgtPrj.Z, 3, TriState.True, TriState.False, TriState.False)})
    End Function

    ''' <summary>
    ''' Parses DMS strings into a Point3D with longitude in X and latitude in Y, matching what the
    ''' batch reads from its columns.
    ''' </summary>
    Private Shared Function Geo(ByVal Lon As String, ByVal Lat As String, ByVal H As Double) As Point3D
        Dim P As Point3D
        P.X = DmsParse(Lon, DmsFormat.DdMmSs, DmsSign.PlusMinus, True)
        P.Y = DmsParse(Lat, DmsFormat.DdMmSs, DmsSign.PlusMinus, True)
        P.Z = H
        Return P
    End Function

    <Fact>
    Public Sub GeographicFileWithTabsIsConvertedAndBadRowGivesZeros()
        Dim T As String = vbTab
        Dim Batch As frmBatchConv = OpenBatch({"Name" & T & "Lon" & T & "Lat" & T & "H", _
                                               "P1" & T & "+11:06:35.9280" & T & "+46:07:44.5692" & T & "222", _
                                               "P2" & T & "x" & T & "+46:00:00" & T & "10", _
                                               "P3" & T & "+09:30:00.0000" & T & "+45:15:30.5000" & T & "1500.5"}, 1)
        ' Geographic input is used here. The expected rows carry the heights 222 and 1500.5, which
        ' shows that elevation index 4 picks the H column.
        Batch.CbInType.SelectedIndex = 0
        Batch.CbEastCol.SelectedIndex = 1 : Batch.CbNorthCol.SelectedIndex = 2 : Batch.CbElevCol.SelectedIndex = 4
        ' The parse preview formats the first data row with six decimals of seconds and hemisphere
        ' letters.
        RunHandler(Batch, "btTestParse_Click")
        Assert.Equal("11°06'35.928000""E", Batch.lblXparsed.Text)
        Assert.Equal("46°07'44.569200""N", Batch.lblYparsed.Text)
        Dim Out() As String = Convert(Batch)
        ' The output opens with lines starting "#" that describe both systems. The title row is
        ' the first line without "#".
        Dim Title As Integer = Array.FindIndex(Out, Function(L) Not L.StartsWith("#"))
        Assert.Contains("#     Zone:       32", Out)
        Assert.Contains("#     Method:             PV7p", Out)
        Assert.Equal("Name" & T & "Lon" & T & "Lat" & T & "H" & T & "Source Easting" & T & "Source Northing" & T & "Source Elevation" & T & _
                     "Source Longitude" & T & "Source Latitude" & T & "Source Elevation" & T & "Target Longitude" & T & "Target Latitude" & T & _
                     "Target Elevation" & T & "Target Easting" & T & "Target Northing" & T & "Target Elevation", Out(Title))
        ' The title row is followed by one output row for each of the 3 data rows.
        Assert.Equal(Title + 4, Out.Length)
        Assert.Equal("P1" & T & "+11:06:35.9280" & T & "+46:07:44.5692" & T & "222" & T & _
                     Appended(Geo("+11:06:35.9280", "+46:07:44.5692", 222), T), Out(Title + 1))
        ' Ties the expected P1 row to fixed figures, so the test does not rest on Functions alone.
        Assert.StartsWith("+662998.994" & T & "+5110549.794" & T & "222.000", Appended(Geo("+11:06:35.9280", "+46:07:44.5692", 222), T))
        ' "x" cannot be parsed, so P2 gets the values of a point with longitude 0, latitude 0 and
        ' height 0, run through the same chain.
        Assert.Equal("P2" & T & "x" & T & "+46:00:00" & T & "10" & T & Appended(New Point3D(), T), Out(Title + 2))
        Assert.Equal("P3" & T & "+09:30:00.0000" & T & "+45:15:30.5000" & T & "1500.5" & T & _
                     Appended(Geo("+09:30:00.0000", "+45:15:30.5000", 1500.5), T), Out(Title + 3))
        Batch.Close()
    End Sub

    <Fact>
    Public Sub ProjectedFileWithCommasIsConverted()
        ' no header row, and a blank last line
        Dim Batch As frmBatchConv = OpenBatch({"662998.9936,5110549.7945", "500000,5000000", "700000.5,5200000.25", ""}, 0)
        Batch.NumHeaderRows.Value = 0
        Batch.CbInType.SelectedIndex = 1
        Batch.CbEastCol.SelectedIndex = 0 : Batch.CbNorthCol.SelectedIndex = 1
        RunHandler(Batch, "btTestParse_Click")
        Assert.Equal("662998.9936", Batch.lblXparsed.Text)
        Assert.Equal("N.A.", Batch.lblZparsed.Text)
        Dim Out() As String = Convert(Batch)
        Dim Title As Integer = Array.FindIndex(Out, Function(L) Not L.StartsWith("#"))
        ' With no header row, the two input columns get empty titles, which gives the two leading
        ' commas.
        Assert.StartsWith(",,Source Easting,Source Northing,Source Longitude", Out(Title))
        Assert.Equal(Title + 5, Out.Length)
        Dim Rows() As String = {"662998.9936,5110549.7945", "500000,5000000", "700000.5,5200000.25"}
        For i As Integer = 0 To 2
            Dim Prj As Point3D
            Prj.X = CDbl(Rows(i).Split(","c)(0)) : Prj.Y = CDbl(Rows(i).Split(","c)(1))
            ' The reference geographic point is the inverse UTM 32 projection of each row's
            ' easting and northing.
            Dim G As Point3D = EN2LL(Wgs84, ProjectionParam.SetUTM(32, True), Prj)
            ' without an elevation column no heights are appended
            Dim Expected() As String = Appended(G, ",").Split(","c)
            Assert.Equal(Rows(i) & "," & String.Join(",", {Expected(0), Expected(1), Expected(3), Expected(4), Expected(6), Expected(7), Expected(9), Expected(10)}), Out(Title + 1 + i))
        Next
        ' The first row is P1 of the tab test, so it must give back that point's longitude and
        ' latitude.
        Assert.StartsWith("662998.9936,5110549.7945,+662998.994,+5110549.795,+11:06:35.9280,+46:07:44.5692,", Out(Title + 1))
        Batch.Close()
    End Sub

End Class
