''' <summary>
''' A point in three dimensions. Geographic points hold longitude in X and latitude in Y, both in
''' radians, and the height in Z; projected points easting in X and northing in Y; geocentric
''' points X, Y and Z in metres.
''' </summary>
Public Structure Point3D
    Dim X As Double
    Dim Y As Double
    Dim Z As Double
End Structure
