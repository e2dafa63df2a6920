Public Module MathFunctions

    ''' <summary>
    ''' Degrees to radians.
    ''' </summary>
    Public Function DegRad(ByVal Degrees As Double) As Double
        Return Degrees * Math.PI / 180.0
    End Function

    ''' <summary>
    ''' Radians to degrees.
    ''' </summary>
    Public Function RadDeg(ByVal Radians As Double) As Double
        Return Radians * 180.0 / Math.PI
    End Function

End Module
