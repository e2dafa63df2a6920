' Converts a delimited text file of coordinates, row by row, from a source to a target reference
' system, and writes each input row back with the converted coordinates appended. Choosing a file
' reads the whole file, guesses the field separator, and fills a preview grid and the column
' pickers. The test parse and the conversion then read the separator, header-row count and column
' choices again from the form. State shared by the handlers lives in the public fields: the file
' handlers set the input path, separator and column count, while the reference-system parameters
' must be set before a conversion because nothing here assigns them. The output starts with a '#'
' header block describing both systems, then a title row, then one line for each data line.
Imports System.IO
Imports Microsoft.VisualBasic.FileIO
Imports GeoLibrary
Imports ExtendedMath.Formattings
Imports System.Math

''' <summary>
''' Handlers read the controls when they run, and the public fields below carry values between
''' handlers.
''' </summary>
Public Class frmBatchConv

    ''' <summary>
    ''' Full path of the chosen input, set by BtInFile_Click. The conversion, the output-name
    ''' helpers and BtUpdate_Click read it, and it decides the folder the open dialog starts in.
    ''' </summary>
    Public SourceFile As String
    ''' <summary>
    ''' Single-character separator used both to split input rows and to join every appended output
    ''' field, so output lines use the input's own separator. Load, the separator combo and the
    ''' separator guess all set it.
    ''' </summary>
    Public SrcValSep As String
    ''' <summary>
    ''' True when the input columns hold angles (CbInType index 0). It picks which ParseInput
    ''' overload runs and whether the parsed values fill the geographic or the projected source
    ''' point.
    ''' </summary>
    Public SrcIsGeo As Boolean
    ''' <summary>
    ''' Largest field count found in any line for the chosen separator. It sizes the preview grid,
    ''' the column pickers and the test-parse field array, and with no header rows it sets how many
    ''' empty title fields come first.
    ''' </summary>
    Public MaxCount As Integer

    ''' <summary>
    ''' Which coordinate blocks the output carries and the axis order inside each one. Load sets
    ''' every flag to True, and the conversion and CompileFirstRow both read it.
    ''' </summary>
    Public RptFmt As ReportFormat

    ''' <summary>
    ''' Source ellipsoid, projection and shift to WGS 1984. No code in this class assigns them, so
    ''' they must hold values before BtConvert is clicked; the conversion and the output header both
    ''' read them.
    ''' </summary>
    Public SrcEllips As Ellipsoid
    Public SrcProj As ProjectionParam
    Public SrcShift As ConversionParameters

    ''' <summary>
    ''' Target counterparts of the source fields, passed to UpdateTargetCoords and written in the
    ''' target half of the header.
    ''' </summary>
    Public TgtEllips As Ellipsoid
    Public TgtProj As ProjectionParam
    Public TgtShift As ConversionParameters

#Region "FORMs METHODs"

    ''' <summary>
    ''' Fills the format combos, sets every default, then opens the input dialog straight away.
    ''' Setting a combo's SelectedIndex raises its SelectedIndexChanged handler when the index
    ''' changes, so the order of the steps below affects the final state.
    ''' </summary>
    Private Sub frmBatchConv_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        Me.Icon = My.Resources.MoonStar1

        Dim fmt As String
        Dim sig As String

        ' Each array starts with one slot and is filled by the list helper. The same names go into
        ' the source and target combos, so an index means the same format in both.
        Dim DmsFormats(0) As String
        Call ListDmsFormats(DmsFormats)
        CbSrcGeoFmt.Items.Clear()
        CbTgtGeoFmt.Items.Clear()
        For Each fmt In DmsFormats
            CbSrcGeoFmt.Items.Add(fmt)
            CbTgtGeoFmt.Items.Add(fmt)
        Next


        ' Metric sign names fill both metric combos and also CbAngleFormat, which holds metric
        ' signs while the input is projected.
        Dim MetricSigns(0) As String
        Call ListMetricSigns(MetricSigns)
        CbSrcMetricSign.Items.Clear()
        CbTgtMetricSign.Items.Clear()
        CbAngleFormat.Items.Clear()
        For Each sig In MetricSigns
            CbSrcMetricSign.Items.Add(sig)
            CbTgtMetricSign.Items.Add(sig)
            CbAngleFormat.Items.Add(sig)
        Next

        ' Defaults set before the combos; the SelectedIndex assignments below can replace them
        ' through their handlers. For example, CbValSep index 2 sets SrcValSep to a space.
        SrcValSep = vbTab
        SrcIsGeo = False

        CbAngleFormat.Enabled = True
        ' Index 0 of CbInType means geographic input and index 1 means projected; the angle-sign
        ' combo only applies to angular input.
        If SrcIsGeo Then
            CbInType.SelectedIndex = 0
            CbAngleSign.Enabled = True
        Else
            CbInType.SelectedIndex = 1
            CbAngleSign.Enabled = False
        End If
        CbAngleFormat.SelectedIndex = 0
        CbAngleSign.SelectedIndex = 0
        CbValSep.SelectedIndex = 2

        ' All four output blocks are on, with easting or longitude first in each.
        RptFmt.HasSourceMetric = True
        RptFmt.HasSourceGeographic = True
        RptFmt.HasTargetMetric = True
        RptFmt.HasTargetGeographic = True
        RptFmt.IsSourceEastFirst = True
        RptFmt.IsSourceLongitudeFirst = True
        RptFmt.IsTargetEastFirst = True
        RptFmt.IsTargetLongitudeFirst = True

        ' Default output formatting: first format and sign, 3 decimals for metres and 4 for
        ' angles, and the first axis-order choice.
        CbSrcMetricSign.SelectedIndex = 0
        CbSrcGeoFmt.SelectedIndex = 0
        CbSrcAngSign.SelectedIndex = 0
        NumSrcMetricDec.Value = 3
        NumSrcGeoDec.Value = 4
        CbSrcMetricOrder.SelectedIndex = 0
        CbSrcGeoOrder.SelectedIndex = 0

        CbTgtMetricSign.SelectedIndex = 0
        CbTgtGeoFmt.SelectedIndex = 0
        CbTgtAngSign.SelectedIndex = 0
        NumTgtMetricDec.Value = 3
        NumTgtGeoDec.Value = 4
        CbTgtMetricOrder.SelectedIndex = 0
        CbTgtGeoOrder.SelectedIndex = 0

        ' The buttons that read the input file are enabled once one is chosen.
        BtConvert.Enabled = False : btSelOut.Enabled = False : BtUpdate.Enabled = False

        ' The boxes mirror the RptFmt flags, and their CheckedChanged handlers keep each block's
        ' formatting controls enabled or disabled to match.
        CkInPrjCoords.Checked = RptFmt.HasSourceMetric
        CkInGeoCoords.Checked = RptFmt.HasSourceGeographic
        CkOutPrjCoords.Checked = RptFmt.HasTargetMetric
        CkOutGeoCoords.Checked = RptFmt.HasTargetGeographic

        ' Opens the input dialog during Load. If a file is chosen, the grid, separator and column
        ' pickers are filled before the form is first used.
        Call BtInFile.PerformClick()

    End Sub

#Region "SELECTED ITEM CHANGE METHODs"

    ''' <summary>
    ''' Switches the input between angles (index 0) and projected values. CbAngleFormat is shared by
    ''' both modes: it is refilled with DMS formats or metric signs and reset to its first item, so
    ''' an earlier choice is lost on every switch. Its index is later cast to DmsFormat or
    ''' MetricSign, so item order must match those enums.
    ''' </summary>
    Private Sub cbInType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CbInType.SelectedIndexChanged
        Dim Formats(0) As String
        Dim fmt As String
        If CbInType.SelectedIndex = 0 Then
            SrcIsGeo = True
            CbAngleSign.Enabled = True
            Call ListDmsFormats(Formats)
            CbAngleFormat.Items.Clear()
        Else
            SrcIsGeo = False
            CbAngleSign.Enabled = False
            Call ListMetricSigns(Formats)
            CbAngleFormat.Items.Clear()
        End If
        For Each fmt In Formats
            CbAngleFormat.Items.Add(fmt)
        Next
        CbAngleFormat.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Index order matches the guess in BtInFile_Click: 0 comma, 1 tab, 2 space, 3 semicolon, 4
    ''' pipe. Any other index leaves SrcValSep unchanged. Changing it does not re-split the preview;
    ''' BtUpdate_Click does that.
    ''' </summary>
    Private Sub cbValSep_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CbValSep.SelectedIndexChanged
        Select Case CbValSep.SelectedIndex
            Case 0 'comma
                SrcValSep = ","
            Case 1 'tab
                SrcValSep = vbTab
            Case 2 'space
                SrcValSep = " "
            Case 3 'semicomma
                SrcValSep = ";"
            Case 4 'pipe
                SrcValSep = "|"
        End Select
    End Sub

    ''' <summary>
    ''' Parses the first data row of the preview grid with the current column and format choices and
    ''' shows the result, so settings can be checked before converting. With 2 header rows, the grid
    ''' row at index 2 (the third line of the file) is parsed.
    ''' </summary>
    Private Sub btTestParse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtTestParse.Click
        'parse input
        Dim Fields(MaxCount - 1) As String
        Dim c As Integer

        Dim RowIdx As Integer
        RowIdx = NumHeaderRows.Value

        ' A missing cell, a short row or a row index past the grid throws here, because Value is
        ' Nothing or the index is out of range. That field then becomes an empty string for
        ' ParseInput.
        For c = 0 To MaxCount - 1
            Try
                Fields(c) = DgvParsedInput.Rows(RowIdx).Cells(c).Value.ToString
            Catch ex As Exception
                Fields(c) = ""
            End Try
        Next
        ' The east and north pickers list only real columns, so their index is the field index
        ' itself.
        Dim SrcCol(2) As Integer
        SrcCol(0) = CbEastCol.SelectedIndex
        SrcCol(1) = CbNorthCol.SelectedIndex
        SrcCol(2) = CbElevCol.SelectedIndex
        ' CbElevCol item 0 is "N.A.", so a selection k refers to column k-1, which ParseInput
        ' reads. A result of 0 is what ParseInput and the output blocks treat as no elevation.
        If SrcCol(2) <= 0 Then
            SrcCol(2) = 0
        End If

        ' Geographic results always use a fixed style with six decimals, whatever output format is
        ' chosen. The last FormatDMS argument is False for X and True for Y, as in every FormatDMS
        ' call in this class.
        If SrcIsGeo Then
            Dim AngFmt As DmsFormat = CbAngleFormat.SelectedIndex
            Dim AngSign As DmsSign = CbAngleSign.SelectedIndex
            Dim Crd As Point3D = ParseInput(Fields, SrcCol(0), SrcCol(1), SrcCol(2), AngFmt, AngSign)
            'update parsing results
            lblXparsed.Text = FormatDMS(Crd.X, DmsFormat.LatLon, DmsSign.Suffix, 6, False)
            lblYparsed.Text = FormatDMS(Crd.Y, DmsFormat.LatLon, DmsSign.Suffix, 6, True)
            ' Shows 'N.A.' when no elevation column is chosen, since ParseInput then returns 0 for
            ' Z.
            lblZparsed.Text = If(SrcCol(2) = 0, "N.A.", FormatNumber(Crd.Z, 4, TriState.True, TriState.False, TriState.False))
        Else
            ' In this mode CbAngleFormat holds metric signs, so its index is cast to MetricSign.
            ' Values show with 4 decimals, a leading zero and no grouping; for example 512345.6
            ' shows as 512345.6000.
            Dim MetricSgn As MetricSign = CbAngleFormat.SelectedIndex
            Dim Crd As Point3D = ParseInput(Fields, SrcCol(0), SrcCol(1), SrcCol(2), MetricSgn)

            'update parsing results
            lblXparsed.Text = FormatNumber(Crd.X, 4, TriState.True, TriState.False, TriState.False)
            lblYparsed.Text = FormatNumber(Crd.Y, 4, TriState.True, TriState.False, TriState.False)
            lblZparsed.Text = If(SrcCol(2) = 0, "N.A.", FormatNumber(Crd.Z, 4, TriState.True, TriState.False, TriState.False))
        End If
    End Sub


    ''' <summary>
    ''' This handler and the three below only enable or disable the formatting controls of one
    ''' output block to follow its check box.
    ''' </summary>
    Private Sub CkInPrjCoords_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CkInPrjCoords.CheckedChanged
        CbSrcMetricSign.Enabled = CkInPrjCoords.Checked
        NumSrcMetricDec.Enabled = CkInPrjCoords.Checked
        CbSrcMetricOrder.Enabled = CkInPrjCoords.Checked
    End Sub

    Private Sub CkInGeoCoords_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CkInGeoCoords.CheckedChanged
        CbSrcGeoFmt.Enabled = CkInGeoCoords.Checked
        CbSrcAngSign.Enabled = CkInGeoCoords.Checked
        NumSrcGeoDec.Enabled = CkInGeoCoords.Checked
        CbSrcGeoOrder.Enabled = CkInGeoCoords.Checked
    End Sub

    Private Sub CkOutPrjCoords_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CkOutPrjCoords.CheckedChanged
        CbTgtMetricSign.Enabled = CkOutPrjCoords.Checked
        NumTgtMetricDec.Enabled = CkOutPrjCoords.Checked
        CbTgtMetricOrder.Enabled = CkOutPrjCoords.Checked
    End Sub

    Private Sub cbOutLL_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CkOutGeoCoords.CheckedChanged
        CbTgtGeoFmt.Enabled = CkOutGeoCoords.Checked
        CbTgtAngSign.Enabled = CkOutGeoCoords.Checked
        NumTgtGeoDec.Enabled = CkOutGeoCoords.Checked
        CbTgtGeoOrder.Enabled = CkOutGeoCoords.Checked
    End Sub


#End Region

    ''' <summary>
    ''' Offers a save path in the input's folder, named GeoConv_ plus the input name. OK replaces
    ''' the path in lblOutFile; Cancel keeps the one LblInFile_TextChanged already proposed.
    ''' SourceFile is always set here, because this button is enabled only after a file is chosen.
    ''' </summary>
    Private Sub btSelOut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btSelOut.Click
        Dim SrcFile As FileInfo = FileIO.FileSystem.GetFileInfo(SourceFile)

        Dim outFile As New SaveFileDialog

        outFile.InitialDirectory = SrcFile.DirectoryName
        outFile.FileName = "GeoConv_" + SrcFile.Name
        outFile.Title = "Save as ..."
        outFile.Filter = "Text file (*.txt)|*.txt"
        outFile.FilterIndex = 1

        If outFile.ShowDialog() = System.Windows.Forms.DialogResult.OK Then

            lblOutFile.Text = outFile.FileName
            BtConvert.Enabled = True
        End If

    End Sub

#End Region

#Region "GET INPUT METHODs"

    ''' <summary>
    ''' Runs the conversion. It reads the format settings once, writes the header and title row,
    ''' then converts each remaining input line and writes it with the selected blocks appended. The
    ''' writer opens lblOutFile.Text with append False, so an existing file of that name is
    ''' overwritten.
    ''' </summary>
    Private Sub btConvert_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtConvert.Click

        Dim InAngFmt As DmsFormat
        Dim InAngSgn As DmsSign
        Dim InMetFmt As MetricSign

        ' Only the input-format variables for the current mode are set. The others keep their
        ' defaults and are passed to no call.
        If SrcIsGeo Then
            InAngFmt = CbAngleFormat.SelectedIndex
            InAngSgn = CbAngleSign.SelectedIndex
        Else
            InMetFmt = CbAngleFormat.SelectedIndex
        End If
        ' Combo indexes are cast straight to the library enums, so combo item order must match
        ' enum order. Decimal counts come from the up-down controls.
        Dim SrcGeoFmt As DmsFormat = CbSrcGeoFmt.SelectedIndex
        Dim TgtGeoFmt As DmsFormat = CbTgtGeoFmt.SelectedIndex
        Dim SrcAngSgn As DmsSign = CbSrcAngSign.SelectedIndex
        Dim TgtAngSgn As DmsSign = CbTgtAngSign.SelectedIndex
        Dim SrcMetSgn As MetricSign = CbSrcMetricSign.SelectedIndex
        Dim TgtMetSgn As MetricSign = CbTgtMetricSign.SelectedIndex
        Dim SrcMetDec As Integer = NumSrcMetricDec.Value
        Dim SrcGeoDec As Integer = NumSrcGeoDec.Value
        Dim TgtMetDec As Integer = NumTgtMetricDec.Value
        Dim TgtGeoDec As Integer = NumTgtGeoDec.Value

        ' Columns are mapped as in btTestParse_Click.
        Dim SrcCol(2) As Integer

        SrcCol(0) = CbEastCol.SelectedIndex
        SrcCol(1) = CbNorthCol.SelectedIndex
        SrcCol(2) = CbElevCol.SelectedIndex
        If SrcCol(2) <= 0 Then
            SrcCol(2) = 0
        End If

        ' Both files are closed at the end of these Using blocks, before the completion message,
        ' so the output is fully written when the message appears.
        Using sw As StreamWriter = New StreamWriter(lblOutFile.Text, False)

            ' The reader starts at the first input line. The '#' header block written next has no
            ' final line break of its own, because WriteLine supplies it.
            Using sr = New StreamReader(SourceFile)

                'write header
                sw.WriteLine(CompileInformations(SrcEllips, SrcProj, SrcShift, TgtEllips, TgtProj, TgtShift))

                Dim OutLine As String = CompileFirstRow(RptFmt, SrcValSep, SrcCol(2) <> 0)
                ' Example for no header rows: with MaxCount 3, three separators come before the
                ' titles. The first title is then field 3, the same index the first appended value
                ' gets in a three-field data row.
                If NumHeaderRows.Value = 0 Then
                    ' With no header row the titles still follow one empty field for each input
                    ' column, as the coordinates follow the input fields in the data rows.
                    OutLine = StrDup(MaxCount, SrcValSep) & CompileFirstRow(RptFmt, SrcValSep, SrcCol(2) <> 0)
                ElseIf NumHeaderRows.Value = 1 Then
                    OutLine = sr.ReadLine & SrcValSep & CompileFirstRow(RptFmt, SrcValSep, SrcCol(2) <> 0)
                Else
                    For c As Integer = 0 To CInt(NumHeaderRows.Value) - 2
                        sw.WriteLine(sr.ReadLine)
                    Next
                    OutLine = sr.ReadLine & SrcValSep & CompileFirstRow(RptFmt, SrcValSep, SrcCol(2) <> 0)
                End If
                sw.WriteLine(OutLine)


                ' Every line after the header rows is treated as data, blank ones included. Each
                ' is converted and written, even when parsing failed and gave a zero point.
                While Not sr.EndOfStream
                    '###
                    OutLine = ""

                    Dim SrcRow As String = sr.ReadLine
                    Dim Fields(0) As String
                    ' Consecutive separators give empty fields, so two spaces between values shift
                    ' every later column index by one.
                    Fields = Split(SrcRow, SrcValSep)

                    Dim SrcWGS84Coord As Point3D
                    Dim SrcGeoCoord As Point3D
                    Dim SrcMetCoord As Point3D
                    ' The parsed values go into the geographic or the projected point, as the
                    ' input is, and UpdateSourceCoords fills the other. Both branches yield the
                    ' point handed to UpdateTargetCoords.
                    If SrcIsGeo Then
                        SrcGeoCoord = ParseInput(Fields, SrcCol(0), SrcCol(1), SrcCol(2), InAngFmt, InAngSgn)
                        SrcWGS84Coord = UpdateSourceCoords(SrcGeoCoord, True, SrcEllips, SrcProj, SrcShift, SrcMetCoord, Nothing)
                    Else
                        SrcMetCoord = ParseInput(Fields, SrcCol(0), SrcCol(1), SrcCol(2), InMetFmt)
                        SrcWGS84Coord = UpdateSourceCoords(SrcMetCoord, False, SrcEllips, SrcProj, SrcShift, SrcGeoCoord, Nothing)
                    End If

                    ' UpdateTargetCoords takes the WGS 1984 point from the source step and the
                    ' target parameters. The geographic and projected target points passed to it
                    ' are the ones the target blocks below format.
                    Dim TgtWGS84Coord As Point3D
                    Dim TgtGeoCoord As Point3D
                    Dim TgtMetCoord As Point3D

                    Call UpdateTargetCoords(SrcWGS84Coord, TgtEllips, TgtProj, TgtShift, TgtGeoCoord, TgtMetCoord, TgtWGS84Coord)

                    ' Es and No hold the X and Y values of whichever block is being written, so in
                    ' the geographic blocks Es is the longitude and No the latitude.
                    Dim Es, No, El As String

                    ' Output starts with the untouched input line, so all input fields come before
                    ' the appended blocks.
                    OutLine = SrcRow

                    'write source metric coords (easting - northing - elevation)
                    If RptFmt.HasSourceMetric Then
                        ' Each block writes X and Y in the order its flag gives, then the
                        ' elevation only when an elevation column was chosen, using the block's
                        ' own decimal count. Blocks are written in this fixed order: source
                        ' projected, source geographic, target geographic, target projected.
                        Es = FormatMetric(SrcMetCoord.X, SrcMetSgn, SrcMetDec, False)
                        No = FormatMetric(SrcMetCoord.Y, SrcMetSgn, SrcMetDec, True)
                        El = FormatNumber(SrcMetCoord.Z, SrcMetDec, TriState.True, TriState.False, TriState.False)
                        If RptFmt.IsSourceEastFirst Then
                            OutLine = OutLine + SrcValSep + Es + SrcValSep + No
                        Else
                            OutLine = OutLine + SrcValSep + No + SrcValSep + Es
                        End If
                        If SrcCol(2) <> 0 Then
                            OutLine = OutLine + SrcValSep + El
                        End If
                    End If

                    'write source geographic coords (longitude - latitude - elevation)
                    If RptFmt.HasSourceGeographic Then
                        ' Geographic elevations use the angular decimal count; with the default of
                        ' 4, an elevation of 123.4 becomes 123.4000.
                        Es = FormatDMS(SrcGeoCoord.X, SrcGeoFmt, SrcAngSgn, SrcGeoDec, False)
                        No = FormatDMS(SrcGeoCoord.Y, SrcGeoFmt, SrcAngSgn, SrcGeoDec, True)
                        El = FormatNumber(SrcGeoCoord.Z, SrcGeoDec, TriState.True, TriState.False, TriState.False)
                        If RptFmt.IsSourceLongitudeFirst Then
                            OutLine = OutLine + SrcValSep + Es + SrcValSep + No
                        Else
                            OutLine = OutLine + SrcValSep + No + SrcValSep + Es
                        End If
                        If SrcCol(2) <> 0 Then
                            OutLine = OutLine + SrcValSep + El
                        End If
                    End If

                    'write target geographic coords (longitude - latitude - elevation)
                    If RptFmt.HasTargetGeographic Then
                        ' Target blocks use the target combos and decimals. Their elevation comes
                        ' from the converted target point, not from the input field.
                        Es = FormatDMS(TgtGeoCoord.X, TgtGeoFmt, TgtAngSgn, TgtGeoDec, False)
                        No = FormatDMS(TgtGeoCoord.Y, TgtGeoFmt, TgtAngSgn, TgtGeoDec, True)
                        El = FormatNumber(TgtGeoCoord.Z, TgtGeoDec, TriState.True, TriState.False, TriState.False)
                        If RptFmt.IsTargetLongitudeFirst Then
                            OutLine = OutLine + SrcValSep + Es + SrcValSep + No
                        Else
                            OutLine = OutLine + SrcValSep + No + SrcValSep + Es
                        End If
                        If SrcCol(2) <> 0 Then
                            OutLine = OutLine + SrcValSep + El
                        End If
                    End If

                    'write target metric coords (easting - northing - elevation)
                    If RptFmt.HasTargetMetric Then
                        ' The projected target block goes last on each line.
                        Es = FormatMetric(TgtMetCoord.X, TgtMetSgn, TgtMetDec, False)
                        No = FormatMetric(TgtMetCoord.Y, TgtMetSgn, TgtMetDec, True)
                        El = FormatNumber(TgtMetCoord.Z, TgtMetDec, TriState.True, TriState.False, TriState.False)
                        If RptFmt.IsTargetEastFirst Then
                            OutLine = OutLine + SrcValSep + Es + SrcValSep + No
                        Else
                            OutLine = OutLine + SrcValSep + No + SrcValSep + Es
                        End If
                        If SrcCol(2) <> 0 Then
                            OutLine = OutLine + SrcValSep + El
                        End If
                    End If
                    ' Exactly one output line is written for each input data line.
                    sw.WriteLine(OutLine)
                    '###
                End While
            End Using

        End Using

        MessageBox.Show("Batch conversion completed!", "Batch Conversion", MessageBoxButtons.OK, MessageBoxIcon.Information)

    End Sub

    ''' <summary>
    ''' Chooses the input file and prepares everything that depends on it. It reads all lines,
    ''' guesses the separator, fills the preview grid and column pickers, and resets the header-row
    ''' count. Cancelling the dialog changes nothing.
    ''' </summary>
    Private Sub BtInFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtInFile.Click
        '----------
        Dim folder As String
        ' In VB, a SourceFile that is Nothing or empty compares equal to Nothing. The dialog
        ' therefore starts on the desktop until a file is chosen, and again if the last file no
        ' longer exists.
        If SourceFile = Nothing Then
            folder = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
        Else
            If File.Exists(SourceFile) Then
                Dim SrcFile As FileInfo = FileIO.FileSystem.GetFileInfo(SourceFile)
                folder = SrcFile.DirectoryName
            Else
                folder = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
            End If
        End If
        '----------

        Dim InFile As New OpenFileDialog

        InFile.Title = "Load Coordinate File to convert..."
        InFile.CheckFileExists = True
        InFile.DefaultExt = "*.txt"
        InFile.InitialDirectory = folder
        InFile.Multiselect = False
        InFile.Filter = "Text files (*.txt)|*.txt|Comma Separated Value files (*.csv)|*.csv|All files (*.*)|*.*"
        InFile.FilterIndex = 1

        If InFile.ShowDialog = Windows.Forms.DialogResult.OK Then


            '------------------------------------
            SourceFile = InFile.FileName
            ' When the label's text changes, LblInFile_TextChanged proposes the output path in
            ' lblOutFile. Convert is enabled here at once, so that proposed path is used if no
            ' output file is chosen.
            LblInFile.Text = SourceFile
            BtConvert.Enabled = True : btSelOut.Enabled = True : BtUpdate.Enabled = True
            '------------------------------------

            '-------------
            Dim FileLines() As String = New String() {""}
            Dim SplitCommas() As String = New String() {""}
            Dim SplitTabs() As String = New String() {""}
            Dim SplitSpaces() As String = New String() {""}
            Dim SplitSemicommas() As String = New String() {""}
            Dim SplitBars() As String = New String() {""}
            '-------------
            Dim NumColumns(4) As Integer
            Dim Splitted() As String = New String() {""}
            Dim i As Integer
            Dim c As Integer
            '-------------

            'count records
            i = 0
            ' The whole file is kept in FileLines so the separator guess can look at every line and
            ' the grid can be filled without a second read.
            Using sr = New StreamReader(SourceFile)
                ' ReDim Preserve grows the array one line at a time. An empty file leaves i at 0,
                ' so the loops below that run to i - 1 do not execute.
                While Not sr.EndOfStream
                    ReDim Preserve FileLines(i)
                    FileLines(i) = sr.ReadLine
                    i += 1
                End While
            End Using

            'pick the maximum number of fields among all records
            For c = 0 To i - 1
                ' NumColumns holds one count per candidate separator, in CbValSep order, and each
                ' count keeps its maximum over the whole file. A line with none of a candidate's
                ' characters counts 1 for that candidate. For example, the line '10;20;30' gives 3
                ' for semicolon and 1 for the others.
                SplitCommas = Split(FileLines(c), ",")
                SplitTabs = Split(FileLines(c), vbTab)
                SplitSpaces = Split(FileLines(c), " ")
                SplitSemicommas = Split(FileLines(c), ";")
                SplitBars = Split(FileLines(c), "|")
                NumColumns(0) = If(NumColumns(0) > SplitCommas.Count, NumColumns(0), SplitCommas.Count)
                NumColumns(1) = If(NumColumns(1) > SplitTabs.Count, NumColumns(1), SplitTabs.Count)
                NumColumns(2) = If(NumColumns(2) > SplitSpaces.Count, NumColumns(2), SplitSpaces.Count)
                NumColumns(3) = If(NumColumns(3) > SplitSemicommas.Count, NumColumns(3), SplitSemicommas.Count)
                NumColumns(4) = If(NumColumns(4) > SplitBars.Count, NumColumns(4), SplitBars.Count)
            Next

            'discover the number of maximum available columns
            MaxCount = NumColumns(0)
            ' MaxCount becomes the largest of the five counts, for example 3 for a file of
            ' '10;20;30' lines.
            For c = 0 To 4
                If MaxCount < NumColumns(c) Then
                    MaxCount = NumColumns(c)
                End If
            Next

            'discover most likely delimiter
            Select Case MaxCount
                ' The first case equal to MaxCount wins, so ties are settled in the order comma,
                ' tab, space, semicolon, pipe. For example, 'a,b c' counts 2 for comma and 2 for
                ' space, so comma is picked. A file with none of these characters has all counts
                ' at 1 and also gets comma. Setting CbValSep's index also runs its handler, which
                ' sets the same separator.
                Case NumColumns(0)
                    SrcValSep = ","
                    Splitted = SplitCommas
                    CbValSep.SelectedIndex = 0
                Case NumColumns(1)
                    SrcValSep = vbTab
                    Splitted = SplitTabs
                    CbValSep.SelectedIndex = 1
                Case NumColumns(2)
                    SrcValSep = " "
                    Splitted = SplitSpaces
                    CbValSep.SelectedIndex = 2
                Case NumColumns(3)
                    SrcValSep = ";"
                    Splitted = SplitSemicommas
                    CbValSep.SelectedIndex = 3
                Case NumColumns(4)
                    SrcValSep = "|"
                    Splitted = SplitBars
                    CbValSep.SelectedIndex = 4
            End Select

            'pupulate preview table with the maximum number of columns
            DgvParsedInput.Columns.Clear()
            ' Grid and pickers are rebuilt for the guessed column count. CbElevCol gets 'N.A.' at
            ' index 0 ahead of the columns, which is why elevation index k stands for column k-1;
            ' the east and north pickers start directly at column 0.
            DgvParsedInput.Rows.Clear()
            CbEastCol.Items.Clear()
            CbNorthCol.Items.Clear()
            CbElevCol.Items.Clear()
            CbElevCol.Items.Add("N.A.")
            CbElevCol.SelectedIndex = 0
            For ColIdx = 0 To MaxCount - 1
                ' Columns are named col000, col001, and so on, with headers 'Column n', so picker
                ' index n and grid column n refer to the same field.
                DgvParsedInput.Columns.Add("col" + Format(ColIdx, "000"), "Column " & ColIdx)
                CbEastCol.Items.Add("Column " & ColIdx)
                CbNorthCol.Items.Add("Column " & ColIdx)
                CbElevCol.Items.Add("Column " & ColIdx)
            Next

            'populate table rows
            For RowIdx = 0 To i - 1
                ' Each line is split again on the chosen separator and its strings become the cell
                ' values. A line with fewer fields than MaxCount leaves its remaining cells empty.
                Splitted = Split(FileLines(RowIdx), SrcValSep)
                DgvParsedInput.Rows.Add(Splitted)
            Next

            'populate the presampling textbox with the first line
            If MaxCount > 2 Then
                ' Default picks: columns 0 and 1 for east and north when there are more than two
                ' columns, otherwise column 0 for both.
                CbEastCol.SelectedIndex = 0
                CbNorthCol.SelectedIndex = 1
            Else
                CbEastCol.SelectedIndex = 0
                CbNorthCol.SelectedIndex = 0
            End If

            ' The header-row maximum is the line count minus two. The value is reset to 0, so each
            ' newly chosen file starts with no header rows.
            NumHeaderRows.Maximum = i - 2
            NumHeaderRows.Value = 0

        End If
    End Sub

    ''' <summary>
    ''' Builds the '#' comment block that opens the output: the program version, then, for the
    ''' source and then the target system, the ellipsoid, the projection parameters and the datum
    ''' shift to WGS 1984. Each part is chosen by a Select Case. A projection or shift method
    ''' matched by no case adds only its heading line.
    ''' </summary>
    Private Function CompileInformations(ByVal SrcEll As Ellipsoid, ByVal SrcPrj As ProjectionParam, ByVal SrcCnv As ConversionParameters, _
                                           ByVal TgtEll As Ellipsoid, ByVal TgtPrj As ProjectionParam, ByVal TgtCnv As ConversionParameters) As String

        Dim Infos As String

        Infos = "#==============================================================================" + vbCrLf
        Infos = Infos + "#" + vbCrLf
        Infos = Infos + "# GeoCalc - Batch Conversion Tool  (v." + My.Application.Info.Version.ToString + ")" + vbCrLf
        Infos = Infos + "#" + vbCrLf
        Infos = Infos + "#==============================================================================" + vbCrLf
        Infos = Infos + "#" + vbCrLf
        Infos = Infos + "# Source Coordinates Reference System" + vbCrLf
        Infos = Infos + "#" + vbCrLf
        Infos = Infos + "#   Ellipsoid" + vbCrLf
        Infos = Infos + "#     EPSG Name:       " + SrcEll.Name + vbCrLf
        Infos = Infos + "#     EPSG Identifier: " + CStr(SrcEll.ID) + vbCrLf
        ' The semi-major axis is written with 4 decimals and the inverse flattening with 9, both
        ' without digit grouping.
        Infos = Infos + "#     Semi Mayor Axis: " + FormatNumber(SrcEll.SemiMayorAxis, 4, TriState.True, TriState.False, TriState.False) + vbCrLf
        Infos = Infos + "#     Inv.Flattening:  " + FormatNumber(SrcEll.InvFlattening, 9, TriState.True, TriState.False, TriState.False) + vbCrLf
        Infos = Infos + "#" + vbCrLf
        Infos = Infos + "#   Projection" + vbCrLf
        ' Projection method strings are matched exactly, case included. UTM lists its zone and
        ' hemisphere; the other methods list their origin, false offsets and scale.
        Select Case SrcPrj.Method
            Case "UTM"
                Infos = Infos + "#     Method:     Universal Transverse of Mercator" + vbCrLf
                Infos = Infos + "#     Zone:       " + CStr(SrcPrj.UTMzone) + vbCrLf
                If SrcPrj.IsNorthHemisphere Then
                    Infos = Infos + "#     Hemisphere: North" + vbCrLf
                Else
                    Infos = Infos + "#     Hemisphere: South" + vbCrLf
                End If
            Case "TMerc"
                Infos = Infos + "#     Method:                 Transverse of Mercator" + vbCrLf
                ' Origin angles use the DmsFormat.LonDecmin style with 2 decimals and no sign. The
                ' last argument is True for latitudes and False for longitudes.
                Infos = Infos + "#     Latitude of Origin:     " + FormatDMS(SrcPrj.LatOrigin, DmsFormat.LonDecmin, DmsSign.None, 2, True) + vbCrLf
                Infos = Infos + "#     Longitude of Origin:    " + FormatDMS(SrcPrj.LongOrigin, DmsFormat.LonDecmin, DmsSign.None, 2, False) + vbCrLf
                ' Offsets and scale factors use the format '0.000', so each has three decimals.
                Infos = Infos + "#     False Easting [m]:      " + Format(SrcPrj.FalseEasting, "0.000") + vbCrLf
                Infos = Infos + "#     False Northing [m]:     " + Format(SrcPrj.FalseNorthing, "0.000") + vbCrLf
                Infos = Infos + "#     Scale factor at Origin: " + Format(SrcPrj.OriginScale, "0.000") + vbCrLf
            Case "Merc"
                Infos = Infos + "#     Method:                 Mercator" + vbCrLf
                Infos = Infos + "#     Latitude of Origin:     " + FormatDMS(SrcPrj.LatOrigin, DmsFormat.LonDecmin, DmsSign.None, 2, True) + vbCrLf
                Infos = Infos + "#     Longitude of Origin:    " + FormatDMS(SrcPrj.LongOrigin, DmsFormat.LonDecmin, DmsSign.None, 2, False) + vbCrLf
                Infos = Infos + "#     False Easting [m]:      " + Format(SrcPrj.FalseEasting, "0.000") + vbCrLf
                Infos = Infos + "#     False Northing [m]:     " + Format(SrcPrj.FalseNorthing, "0.000") + vbCrLf
                Infos = Infos + "#     Scale factor at Origin: " + Format(SrcPrj.OriginScale, "0.000") + vbCrLf
            Case "LCC1"
                Infos = Infos + "#     Method:                 Lambert Conformal Conical with 1 parallel" + vbCrLf
                Infos = Infos + "#     Latitude of Origin:     " + FormatDMS(SrcPrj.LatOrigin, DmsFormat.LonDecmin, DmsSign.None, 2, True) + vbCrLf
                Infos = Infos + "#     Longitude of Origin:    " + FormatDMS(SrcPrj.LongOrigin, DmsFormat.LonDecmin, DmsSign.None, 2, False) + vbCrLf
                Infos = Infos + "#     False Easting [m]:      " + Format(SrcPrj.FalseEasting, "0.000") + vbCrLf
                Infos = Infos + "#     False Northing [m]:     " + Format(SrcPrj.FalseNorthing, "0.000") + vbCrLf
                Infos = Infos + "#     Scale factor at Origin: " + Format(SrcPrj.OriginScale, "0.000") + vbCrLf
            Case "LCC2"
                ' The two-parallel method lists both standard parallels and no scale factor.
                Infos = Infos + "#     Method:                            Lambert Conformal Conical with 2 parallels" + vbCrLf
                Infos = Infos + "#     Latitude of False Origin:          " + FormatDMS(SrcPrj.LatOrigin, DmsFormat.LonDecmin, DmsSign.None, 2, True) + vbCrLf
                Infos = Infos + "#     Longitude of False Origin:         " + FormatDMS(SrcPrj.LongOrigin, DmsFormat.LonDecmin, DmsSign.None, 2, False) + vbCrLf
                Infos = Infos + "#     Latitude of 1st Standard Parallel: " + FormatDMS(SrcPrj.FirstParallel, DmsFormat.LonDecmin, DmsSign.None, 2, True) + vbCrLf
                Infos = Infos + "#     Latitude of 2nd Standard Parallel: " + FormatDMS(SrcPrj.SecondParallel, DmsFormat.LonDecmin, DmsSign.None, 2, True) + vbCrLf
                Infos = Infos + "#     Easting at False Origin [m]:       " + Format(SrcPrj.FalseEasting, "0.000") + vbCrLf
                Infos = Infos + "#     Northing at False Origin [m]:      " + Format(SrcPrj.FalseNorthing, "0.000") + vbCrLf
        End Select
        Infos = Infos + "#" + vbCrLf
        Infos = Infos + "#   Source Datum to WGS 1984 Conversion Parameters" + vbCrLf
        ' The shift block is chosen by the first letter of the method name, in either case. 'G'
        ' lists the three translations; 'P' and 'C' add three rotations and a ppm scale; 'M' also
        ' adds the rotation origin. CStr writes each number in the current culture's default form.
        Select Case UCase(Microsoft.VisualBasic.Left(SrcCnv.Method, 1))
            Case "G"
                Infos = Infos + "#     Method:      " + SrcCnv.Method + vbCrLf
                Infos = Infos + "#     Delta X [m]: " + CStr(SrcCnv.DeltaX) + vbCrLf
                Infos = Infos + "#     Delta Y [m]: " + CStr(SrcCnv.DeltaY) + vbCrLf
                Infos = Infos + "#     Delta Z [m]: " + CStr(SrcCnv.DeltaZ) + vbCrLf
            Case "P", "C"
                Infos = Infos + "#     Method:             " + SrcCnv.Method + vbCrLf
                Infos = Infos + "#     Delta X [m]:        " + CStr(SrcCnv.DeltaX) + vbCrLf
                Infos = Infos + "#     Delta Y [m]:        " + CStr(SrcCnv.DeltaY) + vbCrLf
                Infos = Infos + "#     Delta Z [m]:        " + CStr(SrcCnv.DeltaZ) + vbCrLf
                Infos = Infos + "#     Rotation X [sec]:   " + CStr(SrcCnv.RotationXsec) + vbCrLf
                Infos = Infos + "#     Rotation Y [sec]:   " + CStr(SrcCnv.RotationYsec) + vbCrLf
                Infos = Infos + "#     Rotation Z [sec]:   " + CStr(SrcCnv.RotationZsec) + vbCrLf
                Infos = Infos + "#     Scale factor [ppm]: " + CStr(SrcCnv.ScaleFactorPPM) + vbCrLf
            Case "M"
                Infos = Infos + "#     Method:             " + SrcCnv.Method + vbCrLf
                Infos = Infos + "#     Delta X [m]:        " + CStr(SrcCnv.DeltaX) + vbCrLf
                Infos = Infos + "#     Delta Y [m]:        " + CStr(SrcCnv.DeltaY) + vbCrLf
                Infos = Infos + "#     Delta Z [m]:        " + CStr(SrcCnv.DeltaZ) + vbCrLf
                Infos = Infos + "#     Rotation X [sec]:   " + CStr(SrcCnv.RotationXsec) + vbCrLf
                Infos = Infos + "#     Rotation Y [sec]:   " + CStr(SrcCnv.RotationYsec) + vbCrLf
                Infos = Infos + "#     Rotation Z [sec]:   " + CStr(SrcCnv.RotationZsec) + vbCrLf
                Infos = Infos + "#     Scale factor [ppm]: " + CStr(SrcCnv.ScaleFactorPPM) + vbCrLf
                Infos = Infos + "#     Rot. Origin X [m]:  " + CStr(SrcCnv.RotationPointX) + vbCrLf
                Infos = Infos + "#     Rot. Origin Y [m]:  " + CStr(SrcCnv.RotationPointY) + vbCrLf
                Infos = Infos + "#     Rot. Origin Z [m]:  " + CStr(SrcCnv.RotationPointZ) + vbCrLf
        End Select
        Infos = Infos + "#" + vbCrLf
        Infos = Infos + "#==============================================================================" + vbCrLf
        Infos = Infos + "#" + vbCrLf
        ' The target half repeats the source layout with the target values.
        Infos = Infos + "# Target Coordinates Reference System" + vbCrLf
        Infos = Infos + "#" + vbCrLf
        Infos = Infos + "#   Ellipsoid" + vbCrLf
        Infos = Infos + "#     EPSG Name:       " + TgtEll.Name + vbCrLf
        Infos = Infos + "#     EPSG Identifier: " + CStr(TgtEll.ID) + vbCrLf
        Infos = Infos + "#     Semi Mayor Axis: " + FormatNumber(TgtEll.SemiMayorAxis, 4, TriState.True, TriState.False, TriState.False) + vbCrLf
        Infos = Infos + "#     Inv.Flattening:  " + FormatNumber(TgtEll.InvFlattening, 9, TriState.True, TriState.False, TriState.False) + vbCrLf
        Infos = Infos + "#" + vbCrLf
        Infos = Infos + "#   Projection" + vbCrLf
        Select Case TgtPrj.Method
            Case "UTM"
                Infos = Infos + "#     Method:     Universal Transverse of Mercator" + vbCrLf
                Infos = Infos + "#     Zone:       " + CStr(TgtPrj.UTMzone) + vbCrLf
                If TgtPrj.IsNorthHemisphere Then
                    Infos = Infos + "#     Hemisphere: North" + vbCrLf
                Else
                    Infos = Infos + "#     Hemisphere: South" + vbCrLf
                End If
            Case "TMerc"
                Infos = Infos + "#     Method:                 Transverse of Mercator" + vbCrLf
                Infos = Infos + "#     Latitude of Origin:     " + FormatDMS(TgtPrj.LatOrigin, DmsFormat.LonDecmin, DmsSign.None, 2, True) + vbCrLf
                Infos = Infos + "#     Longitude of Origin:    " + FormatDMS(TgtPrj.LongOrigin, DmsFormat.LonDecmin, DmsSign.None, 2, False) + vbCrLf
                Infos = Infos + "#     False Easting [m]:      " + Format(TgtPrj.FalseEasting, "0.000") + vbCrLf
                Infos = Infos + "#     False Northing [m]:     " + Format(TgtPrj.FalseNorthing, "0.000") + vbCrLf
                Infos = Infos + "#     Scale factor at Origin: " + Format(TgtPrj.OriginScale, "0.000") + vbCrLf
            Case "Merc"
                Infos = Infos + "#     Method:                 Mercator" + vbCrLf
                Infos = Infos + "#     Latitude of Origin:     " + FormatDMS(TgtPrj.LatOrigin, DmsFormat.LonDecmin, DmsSign.None, 2, True) + vbCrLf
                Infos = Infos + "#     Longitude of Origin:    " + FormatDMS(TgtPrj.LongOrigin, DmsFormat.LonDecmin, DmsSign.None, 2, False) + vbCrLf
                Infos = Infos + "#     False Easting [m]:      " + Format(TgtPrj.FalseEasting, "0.000") + vbCrLf
                Infos = Infos + "#     False Northing [m]:     " + Format(TgtPrj.FalseNorthing, "0.000") + vbCrLf
                Infos = Infos + "#     Scale factor at Origin: " + Format(TgtPrj.OriginScale, "0.000") + vbCrLf
            Case "LCC1"
                Infos = Infos + "#     Method:                 Lambert Conformal Conical with 1 parallel" + vbCrLf
                Infos = Infos + "#     Latitude of Origin:     " + FormatDMS(TgtPrj.LatOrigin, DmsFormat.LonDecmin, DmsSign.None, 2, True) + vbCrLf
                Infos = Infos + "#     Longitude of Origin:    " + FormatDMS(TgtPrj.LongOrigin, DmsFormat.LonDecmin, DmsSign.None, 2, False) + vbCrLf
                Infos = Infos + "#     False Easting [m]:      " + Format(TgtPrj.FalseEasting, "0.000") + vbCrLf
                Infos = Infos + "#     False Northing [m]:     " + Format(TgtPrj.FalseNorthing, "0.000") + vbCrLf
                Infos = Infos + "#     Scale factor at Origin: " + Format(TgtPrj.OriginScale, "0.000") + vbCrLf
            Case "LCC2"
                Infos = Infos + "#     Method:                            Lambert Conformal Conical with 2 parallels" + vbCrLf
                Infos = Infos + "#     Latitude of False Origin:          " + FormatDMS(TgtPrj.LatOrigin, DmsFormat.LonDecmin, DmsSign.None, 2, True) + vbCrLf
                Infos = Infos + "#     Longitude of False Origin:         " + FormatDMS(TgtPrj.LongOrigin, DmsFormat.LonDecmin, DmsSign.None, 2, False) + vbCrLf
                Infos = Infos + "#     Latitude of 1st Standard Parallel: " + FormatDMS(TgtPrj.FirstParallel, DmsFormat.LonDecmin, DmsSign.None, 2, True) + vbCrLf
                Infos = Infos + "#     Latitude of 2nd Standard Parallel: " + FormatDMS(TgtPrj.SecondParallel, DmsFormat.LonDecmin, DmsSign.None, 2, True) + vbCrLf
                Infos = Infos + "#     Easting at False Origin [m]:       " + Format(TgtPrj.FalseEasting, "0.000") + vbCrLf
                Infos = Infos + "#     Northing at False Origin [m]:      " + Format(TgtPrj.FalseNorthing, "0.000") + vbCrLf
        End Select
        Infos = Infos + "#" + vbCrLf
        Infos = Infos + "#   Target Datum to WGS 1984 Conversion Parameters" + vbCrLf
        Select Case UCase(Microsoft.VisualBasic.Left(TgtCnv.Method, 1))
            Case "G"
                Infos = Infos + "#     Method:      " + TgtCnv.Method + vbCrLf
                Infos = Infos + "#     Delta X [m]: " + CStr(TgtCnv.DeltaX) + vbCrLf
                Infos = Infos + "#     Delta Y [m]: " + CStr(TgtCnv.DeltaY) + vbCrLf
                Infos = Infos + "#     Delta Z [m]: " + CStr(TgtCnv.DeltaZ) + vbCrLf
            Case "P", "C"
                Infos = Infos + "#     Method:             " + TgtCnv.Method + vbCrLf
                Infos = Infos + "#     Delta X [m]:        " + CStr(TgtCnv.DeltaX) + vbCrLf
                Infos = Infos + "#     Delta Y [m]:        " + CStr(TgtCnv.DeltaY) + vbCrLf
                Infos = Infos + "#     Delta Z [m]:        " + CStr(TgtCnv.DeltaZ) + vbCrLf
                Infos = Infos + "#     Rotation X [sec]:   " + CStr(TgtCnv.RotationXsec) + vbCrLf
                Infos = Infos + "#     Rotation Y [sec]:   " + CStr(TgtCnv.RotationYsec) + vbCrLf
                Infos = Infos + "#     Rotation Z [sec]:   " + CStr(TgtCnv.RotationZsec) + vbCrLf
                Infos = Infos + "#     Scale factor [ppm]: " + CStr(TgtCnv.ScaleFactorPPM) + vbCrLf
            Case "M"
                Infos = Infos + "#     Method:             " + TgtCnv.Method + vbCrLf
                Infos = Infos + "#     Delta X [m]:        " + CStr(TgtCnv.DeltaX) + vbCrLf
                Infos = Infos + "#     Delta Y [m]:        " + CStr(TgtCnv.DeltaY) + vbCrLf
                Infos = Infos + "#     Delta Z [m]:        " + CStr(TgtCnv.DeltaZ) + vbCrLf
                Infos = Infos + "#     Rotation X [sec]:   " + CStr(TgtCnv.RotationXsec) + vbCrLf
                Infos = Infos + "#     Rotation Y [sec]:   " + CStr(TgtCnv.RotationYsec) + vbCrLf
                Infos = Infos + "#     Rotation Z [sec]:   " + CStr(TgtCnv.RotationZsec) + vbCrLf
                Infos = Infos + "#     Scale factor [ppm]: " + CStr(TgtCnv.ScaleFactorPPM) + vbCrLf
                Infos = Infos + "#     Rot. Origin X [m]:  " + CStr(TgtCnv.RotationPointX) + vbCrLf
                Infos = Infos + "#     Rot. Origin Y [m]:  " + CStr(TgtCnv.RotationPointY) + vbCrLf
                Infos = Infos + "#     Rot. Origin Z [m]:  " + CStr(TgtCnv.RotationPointZ) + vbCrLf
        End Select
        Infos = Infos + "#" + vbCrLf
        ' The closing rule line has no line break; the caller's WriteLine ends it.
        Infos = Infos + "#=============================================================================="

        Return Infos

    End Function

    ''' <summary>
    ''' Builds the title row for the appended coordinate columns in the order and axis order given
    ''' by RepFormat, with an elevation title in each block when the rows carry elevations.
    ''' </summary>
    Private Function CompileFirstRow(ByVal RepFormat As ReportFormat, ByVal FieldSep As String, ByVal HasElevation As Boolean) As String
        '--------------------------------------
        Dim FirstRow As String = ""
        '--------------------------------------
        If RepFormat.HasSourceMetric Then
            ' Every title is followed by FieldSep, and the final Left call removes the last one.
            If RepFormat.IsSourceEastFirst Then
                FirstRow = FirstRow + "Source Easting" + FieldSep + "Source Northing" + FieldSep
            Else
                FirstRow = FirstRow + "Source Northing" + FieldSep + "Source Easting" + FieldSep
            End If
            If HasElevation Then FirstRow = FirstRow + "Source Elevation" + FieldSep
        End If
        If RepFormat.HasSourceGeographic Then
            If RepFormat.IsSourceLongitudeFirst Then
                FirstRow = FirstRow + "Source Longitude" + FieldSep + "Source Latitude" + FieldSep
            Else
                FirstRow = FirstRow + "Source Latitude" + FieldSep + "Source Longitude" + FieldSep
            End If
            If HasElevation Then FirstRow = FirstRow + "Source Elevation" + FieldSep
        End If
        If RepFormat.HasTargetMetric Then
            If RepFormat.IsTargetLongitudeFirst Then
                FirstRow = FirstRow + "Target Longitude" + FieldSep + "Target Latitude" + FieldSep
            Else
                FirstRow = FirstRow + "Target Latitude" + FieldSep + "Target Longitude" + FieldSep
            End If
            If HasElevation Then FirstRow = FirstRow + "Target Elevation" + FieldSep
        End If
        If RepFormat.HasTargetGeographic Then
            If RepFormat.IsTargetEastFirst Then
                FirstRow = FirstRow + "Target Easting" + FieldSep + "Target Northing" + FieldSep
            Else
                FirstRow = FirstRow + "Target Northing" + FieldSep + "Target Easting" + FieldSep
            End If
            If HasElevation Then FirstRow = FirstRow + "Target Elevation" + FieldSep
        End If

        ' Only one character is cut, which is the whole trailing separator because every separator
        ' this form sets is one character. Example with tab and only source projected on: 'Source
        ' Easting<tab>Source Northing<tab>' becomes 'Source Easting<tab>Source Northing'.
        FirstRow = Microsoft.VisualBasic.Left(FirstRow, Len(FirstRow) - 1)
        Return FirstRow

    End Function

    ''' <summary>
    ''' Adds StrCount preview columns, named as in BtInFile_Click, and then one row from StrArray.
    ''' Existing columns are not cleared first.
    ''' </summary>
    Private Sub PopulatePreviewTable(ByVal StrArray() As String, ByVal StrCount As Integer)
        '----------------------
        Dim c As Integer
        '----------------------

        'format presampling table columns
        For c = 0 To StrCount - 1
            DgvParsedInput.Columns.Add("col" + Format(c, "000"), "Column " & c)
        Next

        'populate presampling textbox with the desired line 
        DgvParsedInput.Rows.Add(StrArray)

    End Sub

    ''' <summary>
    ''' Parses one row whose coordinates are angles. X and Y go through DmsParse with the given
    ''' format and sign, and Z is converted to a number from its text. Any exception, from a short
    ''' row, an unreadable angle or a non-numeric elevation, gives the point (0, 0, 0), so the
    ''' caller receives a zero point instead of an error.
    ''' </summary>
    Public Function ParseInput(ByVal StrArray() As String, ByVal Xcol As Integer, ByVal Ycol As Integer, ByVal Zcol As Integer, ByVal AngleFormat As DmsFormat, ByVal AngleSign As DmsSign) As Point3D

        Dim Crd As Point3D

        Try
            ' A row with too few fields, a blank line included, fails here like a bad value.
            Dim Xi As String = StrArray(Xcol)
            Dim Yi As String = StrArray(Ycol)
            ' A Zcol of 0 means no elevation column and gives an elevation of 0; Zcol k reads
            ' field k-1.
            Dim Zi As String = If(Zcol = 0, "0", StrArray(Zcol - 1))
            Crd.X = DmsParse(Xi, AngleFormat, AngleSign, True)
            Crd.Y = DmsParse(Yi, AngleFormat, AngleSign, True)
            Crd.Z = Zi
        Catch ex As Exception
            Crd.X = 0
            Crd.Y = 0
            Crd.Z = 0
        End Try

        Return Crd

    End Function

    ''' <summary>
    ''' Same as the angular overload but for projected values, read with MetricParse and the given
    ''' sign convention. A failure gives (0, 0, 0) the same way. For example, Zcol 3 reads field 2,
    ''' and Zcol 0 gives an elevation of 0.
    ''' </summary>
    Public Function ParseInput(ByVal StrArray() As String, ByVal Xcol As Integer, ByVal Ycol As Integer, ByVal Zcol As Integer, ByVal MetricFormat As MetricSign) As Point3D

        Dim Crd As Point3D

        Try
            Dim Xi As String = StrArray(Xcol)
            Dim Yi As String = StrArray(Ycol)
            Dim Zi As String = If(Zcol = 0, "0.0", StrArray(Zcol - 1))
            Crd.X = MetricParse(Xi, MetricFormat)
            Crd.Y = MetricParse(Yi, MetricFormat)
            Crd.Z = Zi
        Catch ex As Exception
            Crd.X = 0
            Crd.Y = 0
            Crd.Z = 0
        End Try

        Return Crd

    End Function

#End Region

#Region "LABELs TEXTCHANGED EVENTs"

    ''' <summary>
    ''' Proposes an output path next to the input: the input's folder, then 'GeoConv_', then its
    ''' name and extension. If that file exists, _1, _2 and so on are tried before the extension
    ''' until a free name is found. For example, ...\data\pts.txt gives ...\data\GeoConv_pts.txt, or
    ''' GeoConv_pts_1.txt when that one exists.
    ''' </summary>
    Private Sub LblInFile_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles LblInFile.TextChanged
        Dim Inc As Integer = 1
        Dim OutPath As String
        ' DirIdx is the position of the last directory separator, or 0 if there is none. So dir
        ' keeps its trailing separator and FileName is everything after it.
        Dim DirIdx As Integer = InStrRev(LblInFile.Text, IO.Path.DirectorySeparatorChar)
        Dim dir As String = Microsoft.VisualBasic.Left(LblInFile.Text, DirIdx)
        Dim DotIdx As Integer
        Dim Ext As String
        Dim FileName As String = Microsoft.VisualBasic.Right(LblInFile.Text, Len(LblInFile.Text) - DirIdx)
        DotIdx = InStrRev(FileName, ".")
        ' Ext keeps its dot; a name without one has no extension.
        If DotIdx = 0 Then DotIdx = Len(FileName) + 1
        Ext = Mid(FileName, DotIdx)
        FileName = Microsoft.VisualBasic.Left(FileName, DotIdx - 1)

        OutPath = dir + "GeoConv_" + FileName + Ext

        ' Inc starts at 1 and rises by one for each name already taken; the first free name is
        ' kept.
        If File.Exists(OutPath) Then
            Do
                OutPath = dir + "GeoConv_" + FileName + "_" + CStr(Inc) + Ext
                Inc += 1
            Loop Until Not File.Exists(OutPath)
        End If

        lblOutFile.Text = OutPath

    End Sub

#End Region

    ''' <summary>
    ''' Re-reads the input using the separator now chosen in CbValSep instead of guessing. It
    ''' rebuilds the grid, pickers and header-row count as BtInFile_Click does, so column choices
    ''' and header rows are reset and must be set again.
    ''' </summary>
    Private Sub BtUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtUpdate.Click

        Dim FileLines() As String = New String() {""}
        Dim SplitFields() As String = New String() {""}
        Dim NumColumns(4) As Integer
        Dim Splitted() As String = New String() {""}
        Dim i As Integer
        Dim c As Integer

        'count records
        i = 0
        Using sr = New StreamReader(SourceFile)
            While Not sr.EndOfStream
                ReDim Preserve FileLines(i)
                FileLines(i) = sr.ReadLine
                i += 1
            End While
        End Using

        'pick the maximum number of fields among all records
        For c = 0 To i - 1
            ' Counts fields for the chosen separator alone. For example, after switching to space,
            ' the line '1 2  3' counts 4, because the double space gives an empty field.
            SplitFields = Split(FileLines(c), SrcValSep)
            NumColumns(0) = If(NumColumns(0) > SplitFields.Count, NumColumns(0), SplitFields.Count)
        Next

        'discover the number of maximum available columns
        MaxCount = NumColumns(0)

        'pupulate preview table with the maximum number of columns
        DgvParsedInput.Columns.Clear()
        DgvParsedInput.Rows.Clear()
        CbEastCol.Items.Clear()
        CbNorthCol.Items.Clear()
        CbElevCol.Items.Clear()
        CbElevCol.Items.Add("N.A.")
        CbElevCol.SelectedIndex = 0
        Dim ColIdx As Integer
        For ColIdx = 0 To MaxCount - 1
            DgvParsedInput.Columns.Add("col" + Format(ColIdx, "000"), "Column " & ColIdx)
            CbEastCol.Items.Add("Column " & ColIdx)
            CbNorthCol.Items.Add("Column " & ColIdx)
            CbElevCol.Items.Add("Column " & ColIdx)
        Next

        'populate table rows
        For RowIdx As Integer = 0 To i - 1
            ' Rows are filled the same way as in BtInFile_Click, with short lines leaving their
            ' last cells empty.
            Splitted = Split(FileLines(RowIdx), SrcValSep)
            DgvParsedInput.Rows.Add(Splitted)
        Next

        'populate the presampling textbox with the first line
        If MaxCount > 2 Then
            CbEastCol.SelectedIndex = 0
            CbNorthCol.SelectedIndex = 1
        Else
            CbEastCol.SelectedIndex = 0
            CbNorthCol.SelectedIndex = 0
        End If

        ' Same header-row limit and reset as in BtInFile_Click.
        NumHeaderRows.Maximum = i - 2
        NumHeaderRows.Value = 0

    End Sub

End Class
