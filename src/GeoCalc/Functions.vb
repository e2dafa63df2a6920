' Helper routines for a coordinate converter: splitting delimited input text, carrying a point
' through source and target coordinate systems, and describing a datum shift as text.
' UpdateSourceCoords derives a source point's projected and geocentric forms and returns its
' shifted geocentric point, and UpdateTargetCoords turns a geocentric point into the target's
' geocentric, geographic and projected forms. Both call XYZ2XYZ with the same ConversionParameters
' but opposite flags (True for source, False for target).
Imports GeoLibrary

Module Functions

    ''' <summary>
    ''' Parse the inString with the delimiter into rowString.
    ''' </summary>
    ''' <param name="rowStrings">Row array of parsed strings</param>
    ''' <param name="inString">Source string to parse</param>
    ''' <param name="Delimiter">Test delimiter</param>
    ''' <returns>True if successfully parse </returns>
    Public Function ParseString(ByVal rowStrings() As String, _
                    ByVal inString As String, ByVal Delimiter As String) As Boolean

        ' The caller supplies rowStrings, sized for every token. The array is a reference, so
        ' filled slots reach the caller, and a short array throws when iCount passes its upper
        ' bound.
        Dim iPos As Integer
        ' Starts at -1 so the first kept token lands in slot 0, and -1 after the loop means
        ' nothing was stored.
        Dim iCount As Integer = -1
        Dim tmpString As String

        Do
            ' CompareMethod.Text matches letters case-insensitively; a result of 0 means no
            ' delimiter is left and ends the loop.
            iPos = InStr(inString, Delimiter, CompareMethod.Text)

            tmpString = ""
            If iPos Then
                tmpString = Left(inString, iPos - 1)
                ' Drops the token and one delimiter character. For "a,,b" with ",", the rest
                ' becomes ",b", which then gives an empty token.
                inString = Mid(inString, iPos + 1)
            Else
                tmpString = inString
            End If

            'Save string in the array
            If Len(tmpString) Then
                iCount += 1
                rowStrings(iCount) = tmpString
            End If

        Loop Until (iPos = 0)

        ' An empty or all-delimiter inString stores nothing and returns False.
        If iCount > -1 Then
            ParseString = True
        Else
            ParseString = False
        End If

    End Function

    ''' <summary>
    ''' Update source geographic and projected coordinates
    ''' </summary>
    Public Function UpdateSourceCoords(ByVal RefPoint As Point3D, ByVal IsInputGeo As Boolean, _
        ByVal SrcEllips As Ellipsoid, ByVal SrcProj As ProjectionParam, ByVal ConvParam As ConversionParameters, _
        ByRef NewSrcPoint As Point3D, ByRef NewSrcXYZ As Point3D) As Point3D

        'Is input in geographic coordinates
        Dim SrcXyzPoint As Point3D
        ' When IsInputGeo is True, RefPoint holds geographic values and is projected forward.
        ' Otherwise it holds projected values and is inverted first, since LL2XYZ needs the
        ' geographic point.
        If IsInputGeo Then
            NewSrcPoint = LL2EN(SrcEllips, SrcProj, RefPoint)
            NewSrcXYZ = LL2XYZ(SrcEllips, RefPoint)
            SrcXyzPoint = XYZ2XYZ(ConvParam, NewSrcXYZ, True)
        Else
            NewSrcPoint = EN2LL(SrcEllips, SrcProj, RefPoint)
            NewSrcXYZ = LL2XYZ(SrcEllips, NewSrcPoint)
            SrcXyzPoint = XYZ2XYZ(ConvParam, NewSrcXYZ, True)
        End If

        Return SrcXyzPoint

    End Function

    ''' <summary>
    ''' Update target geographic and projected coordinates
    ''' </summary>
    Public Function UpdateTargetCoords(ByVal RefPoint As Point3D, _
        ByVal TgtEllips As Ellipsoid, ByVal TgtProj As ProjectionParam, ByVal ConvParam As ConversionParameters, _
        ByRef TgtGeoPoint As Point3D, ByRef TgtPrjPoint As Point3D, ByRef TgtXyzPoint As Point3D) As Boolean

        ' The steps must run in this order because each one uses the previous result: shifted
        ' geocentric, then geographic, then projected.
        TgtXyzPoint = XYZ2XYZ(ConvParam, RefPoint, False)
        TgtGeoPoint = XYZ2LL(TgtEllips, TgtXyzPoint)
        TgtPrjPoint = LL2EN(TgtEllips, TgtProj, TgtGeoPoint)

        ' Reports True whatever the inputs are.
        Return True

    End Function

    ''' <summary>
    ''' Returns a string with the paramaters 
    ''' </summary>
    Public Function FormatConvParam(ByVal ConvParam As ConversionParameters) As String

        Dim sConvParam As String
        ' Only the first letter of Method picks the layout, regardless of case, so "position
        ' vector" and "P" both select "P". An empty Method falls through to the empty result.
        Dim ConvMethod As String = UCase(Left(ConvParam.Method, 1))

        If ConvMethod = "G" Then
            sConvParam = "Geocentric Translation (3 param)" + vbCrLf + _
                         "dX:" + Format(ConvParam.DeltaX, "0.000") + _
                         " dY:" + Format(ConvParam.DeltaY, "0.000") + _
                         " dZ:" + Format(ConvParam.DeltaZ, "0.000")
        ElseIf ConvMethod = "P" Then
            sConvParam = "Position Vector (7 param)" + vbCrLf + _
                         "dX:" + Format(ConvParam.DeltaX, "0.000") + _
                         " dY:" + Format(ConvParam.DeltaY, "0.000") + _
                         " dZ:" + Format(ConvParam.DeltaZ, "0.000") + vbCrLf
            ' Stored radian rotations go through RadDeg and are multiplied by 3600 before being
            ' printed with three decimals.
            sConvParam = sConvParam + _
                         "rX:" + Format(RadDeg(ConvParam.RotationXrad) * 3600, "0.000") + _
                         " rY:" + Format(RadDeg(ConvParam.RotationYrad) * 3600, "0.000") + _
                         " rZ:" + Format(RadDeg(ConvParam.RotationZrad) * 3600, "0.000") + vbCrLf
            sConvParam = sConvParam + _
                         "Scale Diff (ppm):" + Format(ConvParam.ScaleFactorPPM, "0.0000")
        ElseIf ConvMethod = "C" Then
            sConvParam = "Coordinate Frame Rotation (7 param)" + vbCrLf + _
                         "dX:" + Format(ConvParam.DeltaX, "0.000") + _
                         " dY:" + Format(ConvParam.DeltaY, "0.000") + _
                         " dZ:" + Format(ConvParam.DeltaZ, "0.000") + vbCrLf
            sConvParam = sConvParam + _
                         "rX:" + Format(RadDeg(ConvParam.RotationXrad) * 3600, "0.000") + _
                         " rY:" + Format(RadDeg(ConvParam.RotationYrad) * 3600, "0.000") + _
                         " rZ:" + Format(RadDeg(ConvParam.RotationZrad) * 3600, "0.000") + vbCrLf
            sConvParam = sConvParam + _
                         "Scale Diff (ppm):" + Format(ConvParam.ScaleFactorPPM, "0.0000")
        ElseIf ConvMethod = "M" Then
            sConvParam = "Molodensky-Badekas (10-param)" + vbCrLf + _
                         "dX:" + Format(ConvParam.DeltaX, "0.000") + _
                         " dY:" + Format(ConvParam.DeltaY, "0.000") + _
                         " dZ:" + Format(ConvParam.DeltaZ, "0.000") + vbCrLf
            sConvParam = sConvParam + _
                         "rX:" + Format(RadDeg(ConvParam.RotationXrad) * 3600, "0.000") + _
                         " rY:" + Format(RadDeg(ConvParam.RotationYrad) * 3600, "0.000") + _
                         " rZ:" + Format(RadDeg(ConvParam.RotationZrad) * 3600, "0.000") + vbCrLf
            sConvParam = sConvParam + _
                         "Scale Diff (ppm):" + Format(ConvParam.ScaleFactorPPM, "0.0000") + vbCrLf
            ' Only this branch appends the rotation point, to two decimals. Each section except
            ' the last ends with vbCrLf, so the text never ends with a line break.
            sConvParam = sConvParam + _
                         "Xp:" + Format(ConvParam.RotationPointX, "0.00") + _
                         " Yp:" + Format(ConvParam.RotationPointY, "0.00") + _
                         " Zp:" + Format(ConvParam.RotationPointZ, "0.00")
        Else
            'None
            sConvParam = ""
        End If

        Return sConvParam

    End Function


End Module
