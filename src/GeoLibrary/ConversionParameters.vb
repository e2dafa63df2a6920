''' <summary>
''' The shift from a datum to WGS 84. Method is "GC3p" (geocentric translation), "PV7p" (position
''' vector), "CF7p" (coordinate frame rotation) or "MB10p" (Molodensky-Badekas). Rotations are
''' held in radians, the scale difference in parts per million.
''' </summary>
Public Structure ConversionParameters
    Dim Method As String
    Dim DatumName As String
    Dim DeltaX As Double
    Dim DeltaY As Double
    Dim DeltaZ As Double
    Dim RotationXrad As Double
    Dim RotationYrad As Double
    Dim RotationZrad As Double
    Dim ScaleFactorPPM As Double
    Dim RotationPointX As Double
    Dim RotationPointY As Double
    Dim RotationPointZ As Double

    Public ReadOnly Property ShortMethod As String
        Get
            Return Method
        End Get
    End Property

    Public ReadOnly Property RotationXsec As Double
        Get
            Return RadDeg(RotationXrad) * 3600.0
        End Get
    End Property

    Public ReadOnly Property RotationYsec As Double
        Get
            Return RadDeg(RotationYrad) * 3600.0
        End Get
    End Property

    Public ReadOnly Property RotationZsec As Double
        Get
            Return RadDeg(RotationZrad) * 3600.0
        End Get
    End Property

    ''' <summary>
    ''' Geocentric translation.
    ''' </summary>
    Public Shared Function SetConversion(ByVal dX As Double, ByVal dY As Double, ByVal dZ As Double, ByVal Datum As String) As ConversionParameters
        Dim C As New ConversionParameters
        C.Method = "GC3p"
        C.DatumName = Datum
        C.DeltaX = dX
        C.DeltaY = dY
        C.DeltaZ = dZ
        Return C
    End Function

    ''' <summary>
    ''' Position vector or coordinate frame rotation; rotations in radians.
    ''' </summary>
    Public Shared Function SetConversion(ByVal dX As Double, ByVal dY As Double, ByVal dZ As Double, _
                                         ByVal rX As Double, ByVal rY As Double, ByVal rZ As Double, ByVal ppm As Double, _
                                         ByVal IsPositionVector As Boolean, ByVal Datum As String) As ConversionParameters
        Dim C As ConversionParameters = SetConversion(dX, dY, dZ, Datum)
        C.Method = If(IsPositionVector, "PV7p", "CF7p")
        C.RotationXrad = rX
        C.RotationYrad = rY
        C.RotationZrad = rZ
        C.ScaleFactorPPM = ppm
        Return C
    End Function

    ''' <summary>
    ''' Molodensky-Badekas: a coordinate frame rotation about the point Xp, Yp, Zp.
    ''' </summary>
    Public Shared Function SetConversion(ByVal dX As Double, ByVal dY As Double, ByVal dZ As Double, _
                                         ByVal rX As Double, ByVal rY As Double, ByVal rZ As Double, ByVal ppm As Double, _
                                         ByVal Xp As Double, ByVal Yp As Double, ByVal Zp As Double, ByVal Datum As String) As ConversionParameters
        Dim C As ConversionParameters = SetConversion(dX, dY, dZ, rX, rY, rZ, ppm, False, Datum)
        C.Method = "MB10p"
        C.RotationPointX = Xp
        C.RotationPointY = Yp
        C.RotationPointZ = Zp
        Return C
    End Function

End Structure
