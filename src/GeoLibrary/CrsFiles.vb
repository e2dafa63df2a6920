' Reads and writes one coordinate reference system in three file layouts: a text file of "Label:
' value" lines, an XML document with a CRS root, and an ESRI-style WKT .prj string. The system is
' made of an ellipsoid, a map projection and a datum conversion. Each layout has a Save function
' that flattens the three objects to text, and a Load function that parses the text and rebuilds
' the objects through the Ellipsoid constructor and the ProjectionParam and ConversionParameters
' factory methods, handing them back through ByRef arguments. The XML and WKT paths convert object
' angles to degrees or arc seconds and back with MathFunctions. They route their Double values
' through NumberText and NumberValue, so the invariant decimal point never collides with the
' commas that separate values. The text layout writes object values unconverted and relies on the
' current culture; no state is shared between calls.
Imports System.IO

''' <summary>
''' All six public functions take a file name plus an Ellipsoid, a ProjectionParam and a
''' ConversionParameters, passed ByVal to the Save functions and ByRef to the Load functions, and
''' return a Boolean. The Save functions return True once written and let I/O exceptions propagate;
''' the Load functions return False for input they decline, and how much of the ByRef output is
''' already replaced by then differs per function, as noted on each.
''' </summary>
Public Module CrsFiles

    ''' <summary>
    ''' Numbers in the .crsx and .prj files take a decimal point whatever the culture, so that the
    ''' comma lists split back as written.
    ''' </summary>
    Private Function NumberText(ByVal Value As Double) As String
        Return Value.ToString(Globalization.CultureInfo.InvariantCulture)
    End Function

    ''' <summary>
    ''' Parses with NumberStyles.Float and the invariant culture, so surrounding white space, a
    ''' sign, a decimal point and an exponent are accepted, as in " -1.5e3 " giving -1500, but a
    ''' group separator is not; text that does not parse raises FormatException, which the XML
    ''' loader turns into False and the .prj loader lets propagate.
    ''' </summary>
    Private Function NumberValue(ByVal Text As String) As Double
        Return Double.Parse(Text, Globalization.NumberStyles.Float, Globalization.CultureInfo.InvariantCulture)
    End Function

#Region "ASCII"

    ''' <summary>
    ''' Writes one line per field in a fixed order, label before the first colon; LoadDatum matches
    ''' these labels after trimming and upper-casing, so a label changed here must change in its
    ''' Select Case too. The file is replaced, not appended to.
    ''' </summary>
    Function SaveDatum(ByVal FileName As String, ByVal Ellipsoid As Ellipsoid, ByVal Projection As ProjectionParam, ByVal ConversionParam As ConversionParameters) As Boolean

        'saves the new Datum, Ellipsoid, Projection and Conversion information into a text file 

        Dim Ok As Boolean = False

        Using sw As New StreamWriter(FileName)
            sw.WriteLine("Ellipsoid Code: " & Ellipsoid.ID)
            sw.WriteLine("Ellipsoid Name: " & Ellipsoid.Name)
            ' Doubles become text through string concatenation, which follows the current culture,
            ' so a comma-decimal culture writes an inverse flattening such as 298,257223563;
            ' LoadDatum reads them back with CDbl under the current culture.
            sw.WriteLine("Ellipsoid Semi Major Axis: " & Ellipsoid.SemiMayorAxis)
            sw.WriteLine("Ellipsoid Inverse Flattening: " & Ellipsoid.InvFlattening)
            sw.WriteLine("Ellipsoid Unit: " & Ellipsoid.Unit)
            sw.WriteLine("Projection Method: " & Projection.Method)
            sw.WriteLine("Projection UTM Zone: " & Projection.UTMzone)
            ' IsNorthHemisphere is a Boolean, so the line reads True or False, which CBool in
            ' LoadDatum accepts.
            sw.WriteLine("Projection Hemisphere: " & Projection.IsNorthHemisphere)
            ' Origin angles and the two parallels are written exactly as the projection holds
            ' them, and LoadDatum hands them back to the factory methods unchanged, so neither
            ' side converts units.
            sw.WriteLine("Projection Origin Latitude: " & Projection.LatOrigin)
            sw.WriteLine("Projection Origin Longitude: " & Projection.LongOrigin)
            sw.WriteLine("Projection First Parallel: " & Projection.FirstParallel)
            sw.WriteLine("Projection Second Parallel: " & Projection.SecondParallel)
            sw.WriteLine("Projection Scale Factor: " & Projection.OriginScale)
            sw.WriteLine("Projection False East: " & Projection.FalseEasting)
            sw.WriteLine("Projection False North: " & Projection.FalseNorthing)
            ' LoadDatum keys the conversion on the first character only, so a method text starting
            ' with G, P, C or M picks the geocentric, position vector, coordinate frame or
            ' Molodensky-Badekas case.
            sw.WriteLine("Conversion Method: " & ConversionParam.Method)
            sw.WriteLine("Conversion Delta X: " & ConversionParam.DeltaX)
            sw.WriteLine("Conversion Delta Y: " & ConversionParam.DeltaY)
            sw.WriteLine("Conversion Delta Z: " & ConversionParam.DeltaZ)
            ' Rotations go out from the Rad properties, and LoadDatum passes them to SetConversion
            ' without conversion.
            sw.WriteLine("Conversion Rotation X: " & ConversionParam.RotationXrad)
            sw.WriteLine("Conversion Rotation Y: " & ConversionParam.RotationYrad)
            sw.WriteLine("Conversion Rotation Z: " & ConversionParam.RotationZrad)
            sw.WriteLine("Conversion Scale Factor: " & ConversionParam.ScaleFactorPPM)
            ' The reference point is written for every method, while LoadDatum passes it on only
            ' in the M case.
            sw.WriteLine("Conversion Ref.Point X: " & ConversionParam.RotationPointX)
            sw.WriteLine("Conversion Ref.Point Y: " & ConversionParam.RotationPointY)
            sw.WriteLine("Conversion Ref.Point Z: " & ConversionParam.RotationPointZ)
        End Using

        Return True

    End Function

    ''' <summary>
    ''' Splits each line at its first colon into a label and a value and stores the value in a local
    ''' that starts from a default; a repeated label overwrites the earlier value, and labels may
    ''' come in any order. The Ellipsoid, Projection and ConversionParam arguments are replaced only
    ''' after the whole file is read, so a False result or an exception leaves all three as the
    ''' caller passed them.
    ''' </summary>
    Function LoadDatum(ByVal FileName As String, ByRef Ellipsoid As Ellipsoid, ByRef Projection As ProjectionParam, ByRef ConversionParam As ConversionParameters) As Boolean

        'loads the description of a new Datum from an ASCII text file and fills the Datum, Ellipsoid and Projection and Conversion data

        'local variables
        Const inidef As String = "nd"
        ' Declared outside the Try so the Finally block can dispose it on every exit, including
        ' the early Return False inside the loop.
        Dim sr As StreamReader
        Dim S, Field As String
        Dim Key As Integer
        ' Defaults for labels the file lacks: an ellipsoid named WGS 84 with code 9999 and the
        ' axis and flattening below, UTM zone 31 north, and a geocentric conversion with zero
        ' shift; the other Doubles start at zero.
        Dim UTMzone As Integer = 31

        'defaults
        Dim ellipsoidName As String = "WGS 84"
        Dim ellipsoidID As Integer = 9999
        Dim majoraxis As Double = 6378137.0
        Dim invflat As Double = 298.25722356
        Dim unit As String = "metre"
        Dim projmethod As String = "UTM"
        Dim centrallong As Double
        Dim latorig As Double

        Dim firstparallel As Double
        Dim secondparallel As Double
        Dim northhemis As Boolean = True
        Dim scale As Double
        Dim falseeast As Double
        Dim falsenorth As Double
        Dim delx As Double = 0.0
        Dim dely As Double = 0.0
        Dim delz As Double = 0.0
        Dim ppm As Double
        Dim rotx As Double
        Dim roty As Double
        Dim rotz As Double
        Dim method As String = "G"
        Dim refpointX As Double
        Dim refpointY As Double
        Dim refpointZ As Double

        'read datum from file
        sr = New StreamReader(FileName)

        Try

            ' EndOfStream is checked before each read, so an empty file skips the loop and returns
            ' the defaults with True.
            Do Until sr.EndOfStream

                S = sr.ReadLine()             'get next text line from file

                ' InStr is 1-based: for "Projection UTM Zone: 33", Key is 20, Left(S, 19) gives
                ' "Projection UTM Zone", and Mid(S, 21) trimmed gives "33". Only the first colon
                ' splits, so any later colons stay in the value.
                Key = InStr(S, ":", CompareMethod.Text)   'locate key
                Field = Left(S, Key - 1)        'extract field
                Field = UCase(Trim(Field))        'trim and put field in uppercase

                ' Labels compare in upper case, so their case in the file does not matter, but the
                ' spacing inside a label must match exactly.
                Select Case Field
                    Case "ELLIPSOID CODE"
                        ' CInt and CDbl parse with the current culture, like the concatenation in
                        ' SaveDatum; CInt rounds a fractional code to an integer.
                        ellipsoidID = CInt(Trim(Mid(S, Key + 1)))
                    Case "ELLIPSOID NAME"
                        ellipsoidName = Trim(Mid(S, Key + 1))
                    Case "ELLIPSOID SEMI MAJOR AXIS"
                        majoraxis = CDbl(Trim(Mid(S, Key + 1)))
                    Case "ELLIPSOID INVERSE FLATTENING"
                        invflat = CDbl(Trim(Mid(S, Key + 1)))
                    Case "ELLIPSOID UNIT"
                        unit = Trim(Mid(S, Key + 1))
                    Case "PROJECTION METHOD"
                        projmethod = Trim(Mid(S, Key + 1))
                    Case "PROJECTION UTM ZONE"
                        UTMzone = CInt(Trim(Mid(S, Key + 1)))
                    Case "PROJECTION HEMISPHERE"
                        northhemis = CBool(Trim(Mid(S, Key + 1)))
                    Case "PROJECTION ORIGIN LATITUDE"
                        latorig = CDbl(Trim(Mid(S, Key + 1)))
                    Case "PROJECTION ORIGIN LONGITUDE"
                        centrallong = CDbl(Trim(Mid(S, Key + 1)))
                    Case "PROJECTION FIRST PARALLEL"
                        firstparallel = CDbl(Trim(Mid(S, Key + 1)))
                    Case "PROJECTION SECOND PARALLEL"
                        secondparallel = CDbl(Trim(Mid(S, Key + 1)))
                    Case "PROJECTION SCALE FACTOR"
                        scale = CDbl(Trim(Mid(S, Key + 1)))
                    Case "PROJECTION FALSE EAST"
                        falseeast = CDbl(Trim(Mid(S, Key + 1)))
                    Case "PROJECTION FALSE NORTH"
                        falsenorth = CDbl(Trim(Mid(S, Key + 1)))
                    Case "CONVERSION METHOD"
                        method = Trim(Mid(S, Key + 1))
                    Case "CONVERSION DELTA X"
                        delx = CDbl(Trim(Mid(S, Key + 1)))
                    Case "CONVERSION DELTA Y"
                        dely = CDbl(Trim(Mid(S, Key + 1)))
                    Case "CONVERSION DELTA Z"
                        delz = CDbl(Trim(Mid(S, Key + 1)))
                    Case "CONVERSION ROTATION X"
                        rotx = CDbl(Trim(Mid(S, Key + 1)))
                    Case "CONVERSION ROTATION Y"
                        roty = CDbl(Trim(Mid(S, Key + 1)))
                    Case "CONVERSION ROTATION Z"
                        rotz = CDbl(Trim(Mid(S, Key + 1)))
                    Case "CONVERSION SCALE FACTOR"
                        ppm = CDbl(Trim(Mid(S, Key + 1)))
                    Case "CONVERSION REF.POINT X"
                        refpointX = CDbl(Trim(Mid(S, Key + 1)))
                    Case "CONVERSION REF.POINT Y"
                        refpointY = CDbl(Trim(Mid(S, Key + 1)))
                    Case "CONVERSION REF.POINT Z"
                        refpointZ = CDbl(Trim(Mid(S, Key + 1)))
                    ' Any unlisted label stops the read at once with False; the Finally block
                    ' still closes the reader and the ByRef arguments stay untouched.
                    Case Else
                        Return False
                End Select

            Loop

        Finally
            If Not (sr Is Nothing) Then sr.Dispose()
        End Try

        'convert to Ellipsoid structure 
        Ellipsoid = New GeoLibrary.Ellipsoid(ellipsoidID, ellipsoidName, majoraxis, invflat)

        'convert to Projection structure 
        Select Case projmethod
            ' Method names compare exactly and case-sensitively, unlike the labels above. The
            ' ASCII layout stores no projection or datum name, so the constant inidef fills the
            ' name argument of every factory call; UTM uses only the zone and hemisphere.
            Case "UTM"
                Projection = ProjectionParam.SetUTM(UTMzone, northhemis)
            Case "TMerc"
                Projection = ProjectionParam.SetTMerc(latorig, centrallong, scale, falseeast, falsenorth, inidef)
            Case "Merc"
                Projection = ProjectionParam.SetMerc(centrallong, scale, falseeast, falsenorth, inidef)
            Case "LCC1"
                Projection = ProjectionParam.SetLambertConical1parallel(latorig, centrallong, scale, falseeast, falsenorth, inidef)
            Case "LCC2"
                Projection = ProjectionParam.SetLambertConical2parallels(latorig, centrallong, firstparallel, secondparallel, falseeast, falsenorth, inidef)
            ' A method text not listed, including a case variant such as "tmerc", produces UTM
            ' zone 32 north rather than the zone read from the file.
            Case Else
                Projection = ProjectionParam.SetUTM(32, True)
        End Select

        'convert to ConversionParameters
        Select Case Left(method, 1)
            ' Left(method, 1) takes the first character, so "PV7p" and "P" both select the
            ' position vector set; the test is case-sensitive, so a lowercase first letter falls
            ' to Case Else.
            Case "G" 'pure geocentric
                ConversionParam = ConversionParameters.SetConversion(delx, dely, delz, inidef)
            Case "P" 'position vector
                ' The Boolean argument separates position vector (True) from coordinate frame
                ' (False); the two calls are otherwise identical.
                ConversionParam = ConversionParameters.SetConversion(delx, dely, delz, rotx, roty, rotz, ppm, True, inidef)
            Case "C" 'coordinate frame
                ConversionParam = ConversionParameters.SetConversion(delx, dely, delz, rotx, roty, rotz, ppm, False, inidef)
            Case "M" 'molodensky-badekas
                ConversionParam = ConversionParameters.SetConversion(delx, dely, delz, rotx, roty, rotz, ppm, refpointX, refpointY, refpointZ, inidef)
            ' An unrecognized first letter yields a zero geocentric shift, whatever shift values
            ' the file held.
            Case Else
                'user-defined transformation is not allowed in this routine!
                ConversionParam = ConversionParameters.SetConversion(0, 0, 0, inidef)
        End Select

        Return True

    End Function

#End Region

#Region "XML"

    ''' <summary>
    ''' Loads the XML layout written by SaveDatumX in guarded stages: parse the document, read the
    ''' root version, then the ellipsoid, projection and conversion sections. Each stage catches
    ''' every exception and returns False, so a missing element, missing attribute or bad number
    ''' anywhere ends the load, while ByRef arguments assigned by an earlier stage keep their new
    ''' values. An argument whose section is absent, or a projection whose method matches no case,
    ''' is never assigned and keeps the caller's value.
    ''' </summary>
    Function LoadDatumX(ByVal FileName As String, ByRef Ellipsoid As Ellipsoid, ByRef Projection As ProjectionParam, ByRef ConversionParam As ConversionParameters) As Boolean

        'loads the description of a new Datum from an XML text file and fills the Datum, Ellipsoid and Projection and Conversion data

        'defaults
        Dim ellipsoidName As String = "WGS 84"
        ' inidef doubles as the projection and datum name when the file's version is 0.1 or lower.
        Const inidef As String = "nd"
        ' Version number from the root's version attribute; it decides whether the projcs and
        ' datum name elements are read.
        Dim vers As Decimal
        Dim eps As String = inidef
        Dim datumeps As String = inidef

        Dim ellipsoidID As Integer = 9999
        Dim majoraxis As Double = 6378137.0
        Dim invflat As Double = 298.25722356
        Dim unit As String = "metre"
        Dim projmethod As String = "UTM"

        Dim UTMzone As Integer = 31
        Dim centrallong, latorig, standparA, standparB As Double
        Dim northhemis As Boolean = True
        Dim scale As Double
        Dim falseeast As Double
        Dim falsenorth As Double
        Dim method As String = "G"
        Dim delx As Double = 0.0
        Dim dely As Double = 0.0
        Dim delz As Double = 0.0
        Dim ppm As Double
        Dim rotx, roty, rotz As Double
        Dim refpointX, refpointY, refpointZ As Double
        Dim datEllips, datprojcs, datconv As XElement
        Dim datasplit(0) As String
        Dim latlongunit, hemisphere As String
        Dim cdocument As XDocument

        'read datum from file
        Try
            ' XDocument.Load throws for a missing file or malformed XML; either way False is
            ' returned before any argument is touched.
            cdocument = XDocument.Load(FileName)
        Catch ex As Exception
            Return False
        End Try

        Try

            ' A missing version attribute makes Attribute return Nothing and .Value then throws,
            ' so a file without a version is rejected; the invariant culture makes "0.2" read as
            ' 0.2 in any locale.
            vers = Decimal.Parse(cdocument.Root.Attribute("version").Value, Globalization.CultureInfo.InvariantCulture)

        Catch ex As Exception
            Return False
        End Try


        'get ellipsoid data
        Try

            ' Descendants searches the whole tree, so an ellipsoid element at any depth counts;
            ' each one with child elements replaces Ellipsoid, leaving the last in document order,
            ' and an empty one is skipped.
            For Each datEllips In cdocument.Descendants("ellipsoid")

                If datEllips.HasElements Then

                    ' Once an ellipsoid has children, code, name, semimajoraxis and
                    ' inverseflattening are all required; Element returns Nothing for a missing
                    ' one, reading its Value throws, and the Catch turns that into False.
                    ellipsoidID = CInt(datEllips.Element("code").Value)
                    ellipsoidName = datEllips.Element("name").Value
                    majoraxis = NumberValue(datEllips.Element("semimajoraxis").Value)
                    invflat = NumberValue(datEllips.Element("inverseflattening").Value)

                    Ellipsoid = New Ellipsoid(ellipsoidID, ellipsoidName, majoraxis, invflat)

                End If

            Next

        Catch ex As Exception
            Return False
        End Try

        'get projection
        Try

            ' Same last-one-wins rule as the ellipsoid; a projection element is read only when it
            ' has an attribute and at least one child element.
            For Each datprojcs In cdocument.Descendants("projection")

                If datprojcs.HasAttributes Then

                    projmethod = datprojcs.Attribute("method").Value

                    If datprojcs.HasElements Then

                        ' Version gate: a file marked 0.2 reads its projcs child as the projection
                        ' name, while one marked 0.1 or lower uses inidef and needs no projcs
                        ' child.
                        eps = If(vers > 0.1, datprojcs.Element("projcs").Value, inidef)

                        ' The method attribute is upper-cased, so "TMerc", "TMERC" and "tmerc" all
                        ' match; an unlisted method leaves Projection unassigned.
                        Select Case UCase(projmethod)
                            Case "UTM"
                                UTMzone = CInt(datprojcs.Element("zone").Value)
                                hemisphere = datprojcs.Element("hemisphere").Value
                                ' Only the first letter of hemisphere counts, ignoring case:
                                ' "North" or "n" give north, anything else south.
                                If UCase(Left(hemisphere, 1)) = "N" Then northhemis = True Else northhemis = False
                                Projection = ProjectionParam.SetUTM(UTMzone, northhemis)
                            Case "TMERC"
                                Dim angleElement As XElement = datprojcs.Element("origin")
                                latlongunit = angleElement.Attribute("unit").Value
                                ' origin holds longitude then latitude, as SaveDatumX writes it.
                                ' Fewer than two comma-separated values throws and returns False.
                                datasplit = Split(angleElement.Value, ",")
                                centrallong = NumberValue(datasplit(0))
                                latorig = NumberValue(datasplit(1))
                                ' The unit attribute is required; when it starts with D in either
                                ' case, both angles are converted from degrees with
                                ' MathFunctions.DegRad, otherwise they are passed on as written.
                                If UCase(Left(latlongunit, 1)) = "D" Then
                                    latorig = MathFunctions.DegRad(latorig)
                                    centrallong = MathFunctions.DegRad(centrallong)
                                End If
                                scale = NumberValue(datprojcs.Element("scalefactor").Value)
                                ' falsecoords holds easting then northing as two comma-separated
                                ' numbers.
                                datasplit = Split(datprojcs.Element("falsecoords").Value, ",")
                                falseeast = NumberValue(datasplit(0))
                                falsenorth = NumberValue(datasplit(1))
                                Projection = ProjectionParam.SetTMerc(latorig, centrallong, scale, falseeast, falsenorth, eps)
                            Case "MERC"
                                Dim angleElement As XElement = datprojcs.Element("origin")
                                latlongunit = angleElement.Attribute("unit").Value
                                datasplit = Split(angleElement.Value, ",")
                                centrallong = NumberValue(datasplit(0))
                                latorig = NumberValue(datasplit(1))
                                If UCase(Left(latlongunit, 1)) = "D" Then
                                    latorig = MathFunctions.DegRad(latorig)
                                    centrallong = MathFunctions.DegRad(centrallong)
                                End If
                                scale = NumberValue(datprojcs.Element("scalefactor").Value)
                                datasplit = Split(datprojcs.Element("falsecoords").Value, ",")
                                falseeast = NumberValue(datasplit(0))
                                falsenorth = NumberValue(datasplit(1))
                                Projection = ProjectionParam.SetMerc(centrallong, scale, falseeast, falsenorth, eps)
                            Case "LCC1"
                                Dim angleElement As XElement = datprojcs.Element("origin")
                                latlongunit = angleElement.Attribute("unit").Value
                                datasplit = Split(angleElement.Value, ",")
                                centrallong = NumberValue(datasplit(0))
                                latorig = NumberValue(datasplit(1))
                                If UCase(Left(latlongunit, 1)) = "D" Then
                                    latorig = MathFunctions.DegRad(latorig)
                                    centrallong = MathFunctions.DegRad(centrallong)
                                End If
                                scale = NumberValue(datprojcs.Element("scalefactor").Value)
                                datasplit = Split(datprojcs.Element("falsecoords").Value, ",")
                                falseeast = NumberValue(datasplit(0))
                                falsenorth = NumberValue(datasplit(1))
                                Projection = ProjectionParam.SetLambertConical1parallel(latorig, centrallong, scale, falseeast, falsenorth, eps)
                            ' LCC2 reads no scalefactor element; its shape comes from the
                            ' stdparallel pair, first then second, which carries its own unit
                            ' attribute and is converted independently of the origin's unit.
                            Case "LCC2"
                                Dim angleElement As XElement = datprojcs.Element("origin")
                                latlongunit = angleElement.Attribute("unit").Value
                                datasplit = Split(angleElement.Value, ",")
                                centrallong = NumberValue(datasplit(0))
                                latorig = NumberValue(datasplit(1))
                                If UCase(Left(latlongunit, 1)) = "D" Then
                                    latorig = MathFunctions.DegRad(latorig)
                                    centrallong = MathFunctions.DegRad(centrallong)
                                End If
                                angleElement = datprojcs.Element("stdparallel")
                                latlongunit = angleElement.Attribute("unit").Value
                                datasplit = Split(angleElement.Value, ",")
                                standparA = NumberValue(datasplit(0))
                                standparB = NumberValue(datasplit(1))
                                If UCase(Left(latlongunit, 1)) = "D" Then
                                    standparA = MathFunctions.DegRad(standparA)
                                    standparB = MathFunctions.DegRad(standparB)
                                End If
                                datasplit = Split(datprojcs.Element("falsecoords").Value, ",")
                                falseeast = NumberValue(datasplit(0))
                                falsenorth = NumberValue(datasplit(1))
                                Projection = ProjectionParam.SetLambertConical2parallels(latorig, centrallong, standparA, standparB, falseeast, falsenorth, eps)
                        End Select

                    End If

                End If

            Next

        Catch ex As Exception
            Return False
        End Try

        'get conversion parameters
        Try

            ' Conversion elements follow the same last-one-wins rule; one is read only when it has
            ' an attribute, and method must be among its attributes.
            For Each datconv In cdocument.Descendants("conversion")

                If datconv.HasAttributes Then

                    ' Only the upper-cased first letter of the method attribute is kept, so
                    ' "PV7p", "CF7p", "GC3p" and "MB10p" become P, C, G and M.
                    method = UCase(Left(datconv.Attribute("method").Value, 1))

                    ' For any version above 0.1 the datum child is required and names the
                    ' conversion.
                    datumeps = If(vers > 0.1, datconv.Element("datum").Value, inidef)

                    Select Case UCase(Left(method, 1))

                        Case "G" 'pure geocentric

                            ' shift holds the X, Y and Z deltas as three comma-separated numbers,
                            ' passed to SetConversion unchanged; fewer than three throws and
                            ' returns False.
                            datasplit = Split(datconv.Element("shift").Value, ",")
                            delx = NumberValue(datasplit(0))
                            dely = NumberValue(datasplit(1))
                            delz = NumberValue(datasplit(2))

                            ConversionParam = ConversionParameters.SetConversion(delx, dely, delz, datumeps)

                        Case "P", "C" 'position vector or coordinates frame

                            'full
                            datasplit = Split(datconv.Element("shift").Value, ",")
                            delx = NumberValue(datasplit(0))
                            dely = NumberValue(datasplit(1))
                            delz = NumberValue(datasplit(2))
                            datasplit = Split(datconv.Element("rotation").Value, ",")
                            rotx = NumberValue(datasplit(0))
                            roty = NumberValue(datasplit(1))
                            rotz = NumberValue(datasplit(2))
                            latlongunit = datconv.Element("rotation").Attribute("unit").Value
                            ' Rotation units match on their first three letters, ignoring case:
                            ' DEG means degrees, SEC means arc seconds, so 1.5 becomes 1.5 / 3600
                            ' = 0.000416667 degrees before DegRad; any other unit is passed on as
                            ' written.
                            Select Case UCase(Left(latlongunit, 3))
                                Case "DEG"
                                    rotx = MathFunctions.DegRad(rotx)
                                    roty = MathFunctions.DegRad(roty)
                                    rotz = MathFunctions.DegRad(rotz)
                                Case "SEC"
                                    rotx = MathFunctions.DegRad(rotx / 3600.0)
                                    roty = MathFunctions.DegRad(roty / 3600.0)
                                    rotz = MathFunctions.DegRad(rotz / 3600.0)
                            End Select
                            ' scalefactor is passed on as written, matching the ScaleFactorPPM
                            ' value SaveDatumX stores.
                            ppm = NumberValue(datconv.Element("scalefactor").Value)
                            ' method is already a single upper-case letter, so this test separates
                            ' P (True) from C (False).
                            If method = "P" Then
                                ConversionParam = ConversionParameters.SetConversion(delx, dely, delz, rotx, roty, rotz, ppm, True, datumeps)
                            Else
                                ConversionParam = ConversionParameters.SetConversion(delx, dely, delz, rotx, roty, rotz, ppm, False, datumeps)
                            End If

                        Case "M" 'abriged Molodensky

                            'full
                            datasplit = Split(datconv.Element("shift").Value, ",")
                            delx = NumberValue(datasplit(0))
                            dely = NumberValue(datasplit(1))
                            delz = NumberValue(datasplit(2))
                            datasplit = Split(datconv.Element("rotation").Value, ",")
                            rotx = NumberValue(datasplit(0))
                            roty = NumberValue(datasplit(1))
                            rotz = NumberValue(datasplit(2))
                            latlongunit = datconv.Element("rotation").Attribute("unit").Value
                            Select Case UCase(Left(latlongunit, 3))
                                Case "DEG"
                                    rotx = MathFunctions.DegRad(rotx)
                                    roty = MathFunctions.DegRad(roty)
                                    rotz = MathFunctions.DegRad(rotz)
                                Case "SEC"
                                    rotx = MathFunctions.DegRad(rotx / 3600.0)
                                    roty = MathFunctions.DegRad(roty / 3600.0)
                                    rotz = MathFunctions.DegRad(rotz / 3600.0)
                            End Select
                            ppm = NumberValue(datconv.Element("scalefactor").Value)
                            ' Molodensky-Badekas adds a referencepoint element with X, Y and Z;
                            ' every other child is read as in the P and C case.
                            datasplit = Split(datconv.Element("referencepoint").Value, ",")
                            refpointX = NumberValue(datasplit(0))
                            refpointY = NumberValue(datasplit(1))
                            refpointZ = NumberValue(datasplit(2))
                            ConversionParam = ConversionParameters.SetConversion(delx, dely, delz, rotx, roty, rotz, ppm, refpointX, refpointY, refpointZ, datumeps)

                        ' Any other first letter yields a zero shift, still named from the datum
                        ' element.
                        Case Else
                            'undefined 
                            ConversionParam = ConversionParameters.SetConversion(0, 0, 0, datumeps)
                    End Select

                End If

            Next

        Catch ex As Exception
            ' A failure here returns False even though Ellipsoid and Projection may already have
            ' been replaced by the stages above.
            Return False
        End Try

        Return True

    End Function

    ''' <summary>
    ''' Builds a CRS root with version 0.2 and three children, ellipsoid, projection and conversion,
    ''' in that order, then saves the document over FileName. Angles go out in degrees and rotations
    ''' in arc seconds, each with a unit attribute that LoadDatumX uses to convert back; the result
    ''' is True unless saving throws.
    ''' </summary>
    Function SaveDatumX(ByVal FileName As String, ByVal Ellipsoid As Ellipsoid, ByVal Projection As ProjectionParam, ByVal ConversionParam As ConversionParameters) As Boolean
        'saves the new Datum, Ellipsoid, Projection and Conversion information into an XML file 

        Const vers = "0.2"   'current version

        Dim xdoc As New XDocument
        Dim rootElement As XElement
        Dim rotationElement As XElement
        Dim conversionElement As XElement
        Dim codeElement As XElement
        Dim flatteningElement As XElement
        Dim nameElement As XElement
        Dim axisElement As XElement
        Dim ellipsoidElement As New XElement("ellipsoid")
        Dim projectionElement As New XElement("projection")

        rootElement = New XElement("CRS")
        ' The version written here is above 0.1, so LoadDatumX also reads the projcs and datum
        ' name elements this function adds.
        rootElement.SetAttributeValue("version", vers)

        'ellipsoid tags

        codeElement = New XElement("code")
        ' The code goes out with CStr and comes back with CInt; the two Doubles go through
        ' NumberText so the invariant NumberValue in the loader parses them.
        codeElement.Value = CStr(Ellipsoid.ID)
        nameElement = New XElement("name")
        nameElement.Value = Ellipsoid.Name
        axisElement = New XElement("semimajoraxis")
        axisElement.Value = NumberText(Ellipsoid.SemiMayorAxis)
        flatteningElement = New XElement("inverseflattening")
        flatteningElement.Value = NumberText(Ellipsoid.InvFlattening)

        ellipsoidElement.Add(codeElement)
        ellipsoidElement.Add(nameElement)
        ellipsoidElement.Add(axisElement)
        ellipsoidElement.Add(flatteningElement)

        rootElement.Add(ellipsoidElement)

        'projection tags - add projcs for geocoding
        projectionElement.Add(New XElement("projcs", Projection.Name))

        ' Method is compared in upper case, so these cases match however it is capitalised, and
        ' the attribute takes a fixed spelling that the loader upper-cases again. projcs was added
        ' before this Select, so it is always the first child.
        Select Case UCase(Projection.Method)
            Case "UTM"

                projectionElement.SetAttributeValue("method", "UTM")
                projectionElement.Add(New XElement("zone", CStr(Projection.UTMzone)))
                projectionElement.Add(New XElement("hemisphere", If(Projection.IsNorthHemisphere, "North", "South")))

            Case "TMERC"

                projectionElement.SetAttributeValue("method", "TMerc")
                ' origin is longitude then latitude in degrees, e.g. "9,0" for longitude 9 and
                ' latitude 0, tagged unit deg so the loader's D test converts it back.
                Dim originElement = New XElement("origin", NumberText(MathFunctions.RadDeg(Projection.LongOrigin)) & "," & NumberText(MathFunctions.RadDeg(Projection.LatOrigin)))
                originElement.SetAttributeValue("unit", "deg")
                projectionElement.Add(originElement)
                projectionElement.Add(New XElement("scalefactor", NumberText(Projection.OriginScale)))
                projectionElement.Add(New XElement("falsecoords", NumberText(Projection.FalseEasting) & "," & NumberText(Projection.FalseNorthing)))

            Case "MERC"

                projectionElement.SetAttributeValue("method", "Merc")
                ' Merc builds the same origin, scalefactor and falsecoords elements as TMerc,
                ' setting each Value after construction instead of in the constructor.
                Dim originElement = New XElement("origin")
                originElement.SetAttributeValue("unit", "deg")
                originElement.Value = NumberText(MathFunctions.RadDeg(Projection.LongOrigin)) & "," & NumberText(MathFunctions.RadDeg(Projection.LatOrigin))
                Dim scaleElement = New XElement("scalefactor")
                scaleElement.Value = NumberText(Projection.OriginScale)
                Dim falseCoordsElement = New XElement("falsecoords")
                falseCoordsElement.Value = NumberText(Projection.FalseEasting) & "," & NumberText(Projection.FalseNorthing)

                projectionElement.Add(originElement)
                projectionElement.Add(scaleElement)
                projectionElement.Add(falseCoordsElement)

            Case "LCC1"

                projectionElement.SetAttributeValue("method", "LCC1")
                Dim originElement = New XElement("origin", NumberText(MathFunctions.RadDeg(Projection.LongOrigin)) & "," & NumberText(MathFunctions.RadDeg(Projection.LatOrigin)))
                originElement.SetAttributeValue("unit", "deg")
                projectionElement.Add(originElement)
                projectionElement.Add(New XElement("scalefactor", NumberText(Projection.OriginScale)))
                projectionElement.Add(New XElement("falsecoords", NumberText(Projection.FalseEasting) & "," & NumberText(Projection.FalseNorthing)))

            ' LCC2 writes no scalefactor, matching LoadDatumX, which reads none for this method.
            Case "LCC2"

                projectionElement.SetAttributeValue("method", "LCC2")
                Dim originElement = New XElement("origin", NumberText(MathFunctions.RadDeg(Projection.LongOrigin)) & "," & NumberText(MathFunctions.RadDeg(Projection.LatOrigin)))
                originElement.SetAttributeValue("unit", "deg")
                projectionElement.Add(originElement)
                Dim parallelElement = New XElement("stdparallel", NumberText(MathFunctions.RadDeg(Projection.FirstParallel)) & "," & NumberText(MathFunctions.RadDeg(Projection.SecondParallel)))
                parallelElement.SetAttributeValue("unit", "deg")
                projectionElement.Add(parallelElement)
                projectionElement.Add(New XElement("falsecoords", NumberText(Projection.FalseEasting) & "," & NumberText(Projection.FalseNorthing)))

            ' Any other method is written as UTM zone 31 north, whatever the projection's own
            ' parameters.
            Case Else

                projectionElement.SetAttributeValue("method", "UTM")
                projectionElement.Add(New XElement("zone", "31"))
                projectionElement.Add(New XElement("hemisphere", "North"))

        End Select


        rootElement.Add(projectionElement)


        'conversion tags
        conversionElement = New XElement("conversion")
        ' The method attribute carries ShortMethod, whose first letter drives the conversion case
        ' in LoadDatumX.
        conversionElement.Add(New XElement("datum", ConversionParam.DatumName))
        conversionElement.SetAttributeValue("method", ConversionParam.ShortMethod)

        ' The rotation element is built once in arc seconds and attached only in the 7- and
        ' 10-parameter cases below; in the others it is dropped.
        rotationElement = New XElement("rotation")
        rotationElement.SetAttributeValue("unit", "sec")
        rotationElement.Value = NumberText(ConversionParam.RotationXsec) & "," & NumberText(ConversionParam.RotationYsec) & "," & NumberText(ConversionParam.RotationZsec)

        ' ShortMethod is compared exactly, so only these spellings choose a layout; any other
        ' value writes the shift alone, as for GC3p.
        Select Case ConversionParam.ShortMethod
            Case "GC3p"  'shift or pure Geocentric
                conversionElement.Add(New XElement("shift", NumberText(ConversionParam.DeltaX) & "," & NumberText(ConversionParam.DeltaY) & "," & NumberText(ConversionParam.DeltaZ)))
            Case "PV7p", "CF7p"
                'position vector or coordinate frame
                conversionElement.Add(New XElement("shift", NumberText(ConversionParam.DeltaX) & "," & NumberText(ConversionParam.DeltaY) & "," & NumberText(ConversionParam.DeltaZ)))
                conversionElement.Add(rotationElement)
                conversionElement.Add(New XElement("scalefactor", NumberText(ConversionParam.ScaleFactorPPM)))
            Case "MB10p"
                'Molodensky-Badekas or Transformation by Grid Interpolation
                conversionElement.Add(New XElement("shift", NumberText(ConversionParam.DeltaX) & "," & NumberText(ConversionParam.DeltaY) & "," & NumberText(ConversionParam.DeltaZ)))
                conversionElement.Add(rotationElement)
                conversionElement.Add(New XElement("scalefactor", NumberText(ConversionParam.ScaleFactorPPM)))
                conversionElement.Add(New XElement("referencepoint", NumberText(ConversionParam.RotationPointX) & "," & NumberText(ConversionParam.RotationPointY) & "," & NumberText(ConversionParam.RotationPointZ)))
            Case Else
                conversionElement.Add(New XElement("shift", NumberText(ConversionParam.DeltaX) & "," & NumberText(ConversionParam.DeltaY) & "," & NumberText(ConversionParam.DeltaZ)))

        End Select

        rootElement.Add(conversionElement)

        ' The declaration gives XML 1.0, UTF-8 and standalone yes; Save replaces FileName, and
        ' SaveOptions.None indents the output.
        xdoc.Declaration = New XDeclaration("1.0", "UTF-8", "yes")

        xdoc.Add(rootElement)
        xdoc.Save(FileName, SaveOptions.None)

        Return True

    End Function

#End Region

#Region "ESRI"

    ''' <summary>
    ''' Reads a WKT .prj by flattening the whole text into one list of comma-separated tokens and
    ''' walking it once, recognising keywords and consuming the values after each. Values start from
    ''' defaults and are overwritten by the keywords found; the ByRef arguments are replaced only at
    ''' the end. The conversion is always a position vector set from the TOWGS84 values, or zeros
    ''' without one, named from DATUM. An unrecognized PROJECTION name returns False at once with
    ''' the arguments untouched; other bad input raises exceptions out of this function.
    ''' </summary>
    Function LoadEsriPrj(ByVal FileName As String, ByRef Ellipsoid As Ellipsoid, ByRef Projection As ProjectionParam, ByRef ConversionParam As ConversionParameters) As Boolean

        'Loads the Ellipsoid Datum description from an ESRI .prj file with wkt projection definition
        Dim S As String
        Dim paramName As String

        Dim delX As Double = 0.0
        Dim delY As Double = 0.0
        Dim delZ As Double = 0.0
        Dim ppm As Double = 0.0
        Dim rotX As Double = 0.0
        Dim rotY As Double = 0.0
        Dim rotZ As Double = 0.0
        Dim method As String = "GC3p"  'default

        Dim proj As String

        'defaults
        Const inidef As String = "nd"
        ' The projection numbers matter only after PROJECTION selects a method other than UTM,
        ' because SetUTM takes just the zone and hemisphere.
        Dim spheroidName As String = "CUSTOM"
        Dim ellEpsg As Integer = 9999
        Dim majoraxis As Double = 6378137.0
        Dim invflat As Double = 298.257223563
        Dim projcs As String = inidef
        Dim projmethod As String = "UTM"
        Dim utmzone As Integer = 31
        Dim northhemis As Boolean = True
        Dim centrallong As Double = 3.0
        Dim latorig As Double = 0.0
        Dim firstparallel As Double = 0.0
        Dim secondparallel As Double = 0.0
        Dim scale As Double = 0.9996
        Dim falseeast As Double = 500000.0
        Dim falsenorth As Double = 0.0
        Dim datumname As String = inidef


        'get file contents 
        Using ltfile As New StreamReader(FileName)
            ' ReadToEnd takes the whole file at once, and the Using block closes the reader before
            ' parsing starts.
            S = ltfile.ReadToEnd
        End Using

        'remove newline characters
        S = Replace(S, vbCr, "")
        S = Replace(S, vbLf, "")
        ' Opening brackets become commas and closing brackets and quotes vanish, so
        ' SPHEROID["Sph",6378000.5,300.0] turns into SPHEROID,Sph,6378000.5,300.0: a keyword
        ' followed by its values in order. The nesting is lost, and the walk below relies only on
        ' this order.
        S = Replace(S, "[", ",")
        S = Replace(S, "]", "")
        S = Replace(S, """", "")

        'put file contents in array of tokens
        Dim data(0) As String
        Dim i, ndata As Integer

        ' Split returns a one-element array for empty text, so ndata is at least 0; an empty file
        ' runs the loop once, matches nothing and returns the defaults with True.
        data = Split(S, ",")
        ndata = data.Count - 1

        ' Each branch adds to i the number of value tokens it consumed, and Next then moves one
        ' more, so after SPHEROID at index 4 the walk resumes at index 8. Keywords compare exactly
        ' and case-sensitively, so a token with surrounding spaces is stepped over like any
        ' unlisted token.
        For i = 0 To ndata

            ' COMPD_CS and GEOGCS names are skipped, while the PROJCS name becomes the projection
            ' name.
            If (data(i) = "COMPD_CS") Then
                i += 1
            ElseIf (data(i) = "PROJCS") Then
                projcs = data(i + 1)
                i += 1
            ElseIf (data(i) = "GEOGCS") Then
                i += 1
            ElseIf (data(i) = "SPHEROID") Then
                ' SPHEROID is followed by its name, semi-major axis and inverse flattening.
                spheroidName = data(i + 1)
                majoraxis = NumberValue(data(i + 2))
                invflat = NumberValue(data(i + 3))
                i += 3
            ElseIf (data(i) = "DATUM") Then
                datumname = data(i + 1)
                i += 1
            ElseIf (data(i) = "TOWGS84") Then
                'datum transformation parameters 
                delX = NumberValue(data(i + 1))
                delY = NumberValue(data(i + 2))
                delZ = NumberValue(data(i + 3))
                ' TOWGS84 holds seven values: three shifts, three rotations in arc seconds and a
                ' ppm scale; a rotation of 0.36 becomes 0.0001 degrees before DegRad.
                rotX = MathFunctions.DegRad(NumberValue(data(i + 4)) / 3600.0)
                rotY = MathFunctions.DegRad(NumberValue(data(i + 5)) / 3600.0)
                rotZ = MathFunctions.DegRad(NumberValue(data(i + 6)) / 3600.0)
                ppm = NumberValue(data(i + 7))
                i += 7
            ElseIf (data(i) = "PROJECTION") Then
                ' Projection names compare in lower case, spelled with spaces or underscores; a
                ' Lambert conic is provisionally LCC2 and settled after the walk.
                proj = LCase(data(i + 1))
                If ((proj = "transverse mercator") Or (proj = "transverse_mercator")) Then
                    projmethod = "TMerc"
                ElseIf ((proj = "lambert conformal conic") Or (proj = "lambert_conformal_conic")) Then
                    projmethod = "LCC2"
                ElseIf (proj = "mercator") Then
                    projmethod = "Merc"
                Else
                    'not recognized
                    Return False
                End If
                i += 1
            ElseIf (data(i) = "PARAMETER") Then

                ' PARAMETER is followed by a name and one value; angle parameters arrive in
                ' degrees and go through DegRad, while distances and the scale factor are used as
                ' written.
                paramName = LCase(data(i + 1))

                If (paramName = "central_meridian") Then
                    centrallong = MathFunctions.DegRad(NumberValue(data(i + 2)))
                ElseIf (paramName = "scale_factor") Then
                    scale = NumberValue(data(i + 2))
                ElseIf (paramName = "standard_parallel_1") Then
                    firstparallel = MathFunctions.DegRad(NumberValue(data(i + 2)))
                ElseIf (paramName = "standard_parallel_2") Then
                    secondparallel = MathFunctions.DegRad(NumberValue(data(i + 2)))
                ElseIf (paramName = "latitude_of_origin") Then
                    latorig = MathFunctions.DegRad(NumberValue(data(i + 2)))
                ElseIf (paramName = "false_easting") Then
                    falseeast = NumberValue(data(i + 2))
                ElseIf (paramName = "false_northing") Then
                    falsenorth = NumberValue(data(i + 2))
                End If

                ' Unlisted parameter names are ignored, but their value token is still skipped.
                i += 2

            ElseIf (data(i) = "AUTHORITY") Then
                'ignored
                i += 2
            ElseIf (data(i) = "AXIS") Then
                'ignored
                i += 2
            ElseIf (data(i) = "PRIMEM") Then
                'ignored
                i += 2
            Else
                'not needed or ignored: UNIT, GEOCCS, VERT_CS
            End If

        Next

        'convert to Ellipsoid structure 
        If Not ellEpsg = 9999 Then
            Ellipsoid = New Ellipsoid(ellEpsg)
        Else
            ' With code 9999 the ellipsoid is built from the parsed SPHEROID name, axis and
            ' inverse flattening, or from the defaults when no SPHEROID appeared.
            Ellipsoid = New Ellipsoid(ellEpsg, spheroidName, majoraxis, invflat)
        End If

        'convert to Projection structure 
        If projmethod = "UTM" Then
            ' Without a PROJECTION keyword the method stays UTM, giving zone 31 north whatever
            ' PARAMETER entries were read.
            Projection = ProjectionParam.SetUTM(utmzone, northhemis)
        ElseIf projmethod = "TMerc" Then
            Projection = ProjectionParam.SetTMerc(latorig, centrallong, scale, falseeast, falsenorth, projcs)
        ElseIf projmethod = "Merc" Then
            Projection = ProjectionParam.SetMerc(centrallong, scale, falseeast, falsenorth, projcs)
        ElseIf projmethod = "LCC2" Then
            'assumed 2 standard parallels are different, at all events -> 2SP selected
            If firstparallel <> secondparallel And secondparallel <> 0.0 Then
                ' Parallels of 33 and 45 degrees take this two-parallel form; 45 and 45, or a
                ' missing standard_parallel_2 left at 0, take the one-parallel form with the scale
                ' factor instead.
                Projection = ProjectionParam.SetLambertConical2parallels(latorig, centrallong, firstparallel, secondparallel, falseeast, falsenorth, projcs)
            Else
                'if only one standard parallel is provided
                Projection = ProjectionParam.SetLambertConical1parallel(latorig, centrallong, scale, falseeast, falsenorth, projcs)
            End If
        End If

        'convert to ConversionParameters structure 
        ConversionParam = ConversionParameters.SetConversion(delX, delY, delZ, rotX, rotY, rotZ, ppm, True, datumname)

        Return True

    End Function
    ''' <summary>
    ''' Builds the whole WKT text in one string and writes it without a line break: PROJCS wraps
    ''' GEOGCS (DATUM with SPHEROID and optional TOWGS84, then PRIMEM and a degree UNIT), followed
    ''' by PROJECTION, its PARAMETER entries and a metre UNIT. Angles are written in degrees and
    ''' rotations in arc seconds, the units LoadEsriPrj expects.
    ''' </summary>
    Function SaveEsriPrj(ByVal FileName As String, ByVal Ellipsoid As Ellipsoid, ByVal Projection As ProjectionParam, ByVal ConversionParam As ConversionParameters) As Boolean

        'saves ESRI WKT projection definition

        'define string containing wkt projection definition
        Dim S As String
        ' Brackets are opened here and closed piecemeal below: SPHEROID after its values or its
        ' AUTHORITY, DATUM after TOWGS84 or alone, GEOGCS after its UNIT, and PROJCS with the
        ' final UNIT.
        S = "PROJCS["""
        S = S & Projection.Name & ""","

        S = S & "GEOGCS["""
        ' GEOGCS and DATUM both take the conversion's DatumName; LoadEsriPrj reads the name back
        ' from DATUM.
        S = S & ConversionParam.DatumName & ""","
        S = S & "DATUM["""
        S = S & ConversionParam.DatumName & ""","
        S = S & "SPHEROID[""" & Ellipsoid.Name & ""","
        S = S & NumberText(Ellipsoid.SemiMayorAxis) & ","
        S = S & NumberText(Ellipsoid.InvFlattening)

        ' An ID of 9999 closes SPHEROID without AUTHORITY; any other ID, say 1234, appends
        ' ,AUTHORITY["EPSG","1234"]] and closes both.
        If Ellipsoid.ID = 9999 Then
            'ESRI ellipsoid - no EPSG code available
            S = S & "]"
        Else
            'ESRI ellipsoid - identified as EPSG-based ellipsoid via an EPSG code
            S = S & ",AUTHORITY[""EPSG"",""" & Ellipsoid.ID & """]]"
        End If

        ' Method is compared exactly; every value except MB10p writes a seven-value TOWGS84, so a
        ' GC3p set writes its three shifts followed by its rotation and scale values.
        If ConversionParam.Method <> "MB10p" Then
            'some datums have a temporary geocentric transformation defined that is not based on parameters, but on a grid.
            'these datums have no 7 parameters and cannot be defined through WKT.

            S = S & ",TOWGS84["
            S = S & NumberText(ConversionParam.DeltaX) & ","        'delX
            S = S & NumberText(ConversionParam.DeltaY) & ","        'delY
            S = S & NumberText(ConversionParam.DeltaZ) & ","        'delZ
            ' Rotations are written in arc seconds, matching the division by 3600 in LoadEsriPrj.
            ' TOWGS84 holds position vector rotations, so a coordinate frame rotation changes sign.
            Dim RotSign As Double = If(ConversionParam.Method = "CF7p", -1.0, 1.0)
            S = S & NumberText(RotSign * ConversionParam.RotationXsec) & ","  'rotX
            S = S & NumberText(RotSign * ConversionParam.RotationYsec) & ","  'rotY
            S = S & NumberText(RotSign * ConversionParam.RotationZsec) & ","  'rotZ
            S = S & NumberText(ConversionParam.ScaleFactorPPM) & "]],"

        Else
            'ESRI datum with grid transformation: geocentric parameters are set equal to zero!
            S = S & "],"
        End If

        ' PRIMEM and the degree UNIT are fixed text; the ]], after UNIT closes GEOGCS.
        S = S & "PRIMEM[""Greenwich"",0.0],"
        S = S & "UNIT[""Degree"",0.0174532925199433]],"


        ' Projection.Method is compared case-sensitively; a value outside these cases writes no
        ' PROJECTION or PARAMETER entries. UTM shares the Transverse_Mercator form with TMerc, so
        ' LoadEsriPrj reads a saved UTM back as TMerc with the same false coordinates, meridian
        ' and scale.
        Select Case Projection.Method  'projection method

            Case "UTM", "TMerc"

                S = S & "PROJECTION[""Transverse_Mercator""],"
                S = S & "PARAMETER[""false_easting""," & NumberText(Projection.FalseEasting) & "],"
                S = S & "PARAMETER[""false_northing""," & NumberText(Projection.FalseNorthing) & "],"
                S = S & "PARAMETER[""central_meridian""," & NumberText(MathFunctions.RadDeg(Projection.LongOrigin)) & "],"
                S = S & "PARAMETER[""scale_factor""," & NumberText(Projection.OriginScale) & "],"
                S = S & "PARAMETER[""latitude_of_origin""," & NumberText(MathFunctions.RadDeg(Projection.LatOrigin)) & "],"

            ' Mercator writes no latitude_of_origin, and the SetMerc call in LoadEsriPrj takes
            ' none.
            Case "Merc"

                S = S & "PROJECTION[""Mercator""],"
                S = S & "PARAMETER[""false_easting""," & NumberText(Projection.FalseEasting) & "],"
                S = S & "PARAMETER[""false_northing""," & NumberText(Projection.FalseNorthing) & "],"
                S = S & "PARAMETER[""central_meridian""," & NumberText(MathFunctions.RadDeg(Projection.LongOrigin)) & "],"
                S = S & "PARAMETER[""scale_factor""," & NumberText(Projection.OriginScale) & "],"

            ' LCC1 writes only standard_parallel_1 plus a scale factor, so on reload
            ' standard_parallel_2 stays 0 and LoadEsriPrj picks the one-parallel form again.
            Case "LCC1"

                S = S & "PROJECTION[""Lambert_Conformal_Conic""],"
                S = S & "PARAMETER[""false_easting""," & NumberText(Projection.FalseEasting) & "],"
                S = S & "PARAMETER[""false_northing""," & NumberText(Projection.FalseNorthing) & "],"
                S = S & "PARAMETER[""central_meridian""," & NumberText(MathFunctions.RadDeg(Projection.LongOrigin)) & "],"
                S = S & "PARAMETER[""standard_parallel_1""," & NumberText(MathFunctions.RadDeg(Projection.FirstParallel)) & "],"
                S = S & "PARAMETER[""scale_factor""," & NumberText(Projection.OriginScale) & "],"
                S = S & "PARAMETER[""latitude_of_origin""," & NumberText(MathFunctions.RadDeg(Projection.LatOrigin)) & "],"

            ' LCC2 writes both parallels and no scale factor; LoadEsriPrj picks the two-parallel
            ' form when they differ and the second is not zero.
            Case "LCC2"

                S = S & "PROJECTION[""Lambert_Conformal_Conic""],"
                S = S & "PARAMETER[""false_easting""," & NumberText(Projection.FalseEasting) & "],"
                S = S & "PARAMETER[""false_northing""," & NumberText(Projection.FalseNorthing) & "],"
                S = S & "PARAMETER[""central_meridian""," & NumberText(MathFunctions.RadDeg(Projection.LongOrigin)) & "],"
                S = S & "PARAMETER[""standard_parallel_1""," & NumberText(MathFunctions.RadDeg(Projection.FirstParallel)) & "],"
                S = S & "PARAMETER[""standard_parallel_2""," & NumberText(MathFunctions.RadDeg(Projection.SecondParallel)) & "],"
                S = S & "PARAMETER[""latitude_of_origin""," & NumberText(MathFunctions.RadDeg(Projection.LatOrigin)) & "],"

        End Select

        ' The linear UNIT ends the parameter list, and its second bracket closes PROJCS.
        S = S & "UNIT[""Meter"",1.0]]"

        ' StreamWriter replaces any existing file, and the Using block flushes and closes it
        ' before True is returned.
        Using sw As New StreamWriter(FileName)
            sw.Write(S)
        End Using

        Return True

    End Function

#End Region

End Module
