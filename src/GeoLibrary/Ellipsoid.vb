''' <summary>
''' A reference ellipsoid. ID is its EPSG code, 9999 when it has none.
''' </summary>
Public Class Ellipsoid
    Public ID As Integer
    Public Name As String
    Public SemiMayorAxis As Double
    Public InvFlattening As Double
    Public Unit As String = "metre"

    ''' <summary>
    ''' WGS 84 (EPSG 7030).
    ''' </summary>
    Public Sub New()
        Me.New(7030, "WGS 84", 6378137.0, 298.257223563)
    End Sub

    ''' <summary>
    ''' The ellipsoid of that EPSG code from the list of EPSGellipsoids; WGS 84 when the code is
    ''' not in the list.
    ''' </summary>
    Public Sub New(ByVal Code As Integer)
        Me.New()
        Dim List() As Ellipsoid = Nothing
        EPSGellipsoids.PopulateArray(List)
        For Each Ell As Ellipsoid In List
            If Ell.ID = Code Then
                ID = Ell.ID
                Name = Ell.Name
                SemiMayorAxis = Ell.SemiMayorAxis
                InvFlattening = Ell.InvFlattening
            End If
        Next
    End Sub

    Public Sub New(ByVal ID As Integer, ByVal Name As String, ByVal SemiMayorAxis As Double, ByVal InvFlattening As Double)
        Me.ID = ID
        Me.Name = Name
        Me.SemiMayorAxis = SemiMayorAxis
        Me.InvFlattening = InvFlattening
    End Sub

End Class

''' <summary>
''' The common ellipsoids of the EPSG dataset, with the axis and inverse flattening it publishes.
''' </summary>
Public Module EPSGellipsoids

    ''' <summary>
    ''' Fills the list with the common EPSG ellipsoids and returns their count.
    ''' </summary>
    Public Function PopulateArray(ByRef List() As Ellipsoid) As Integer
        List = New Ellipsoid() { _
            New Ellipsoid(7001, "Airy 1830", 6377563.396, 299.3249646), _
            New Ellipsoid(7002, "Airy Modified 1849", 6377340.189, 299.3249646), _
            New Ellipsoid(7003, "Australian National Spheroid", 6378160.0, 298.25), _
            New Ellipsoid(7004, "Bessel 1841", 6377397.155, 299.1528128), _
            New Ellipsoid(7005, "Bessel Modified", 6377492.018, 299.1528128), _
            New Ellipsoid(7006, "Bessel Namibia", 6377483.865, 299.1528128), _
            New Ellipsoid(7008, "Clarke 1866", 6378206.4, 294.978698213898), _
            New Ellipsoid(7011, "Clarke 1880 (IGN)", 6378249.2, 293.466021293627), _
            New Ellipsoid(7012, "Clarke 1880 (RGS)", 6378249.145, 293.465), _
            New Ellipsoid(7013, "Clarke 1880 (Arc)", 6378249.145, 293.4663077), _
            New Ellipsoid(7015, "Everest 1830 (1937 Adjustment)", 6377276.345, 300.8017), _
            New Ellipsoid(7019, "GRS 1980", 6378137.0, 298.257222101), _
            New Ellipsoid(7020, "Helmert 1906", 6378200.0, 298.3), _
            New Ellipsoid(7021, "Indonesian National Spheroid", 6378160.0, 298.247), _
            New Ellipsoid(7022, "International 1924", 6378388.0, 297.0), _
            New Ellipsoid(7024, "Krassowsky 1940", 6378245.0, 298.3), _
            New Ellipsoid(7025, "NWL 9D", 6378145.0, 298.25), _
            New Ellipsoid(7029, "War Office", 6378300.0, 296.0), _
            New Ellipsoid(7030, "WGS 84", 6378137.0, 298.257223563), _
            New Ellipsoid(7036, "GRS 1967", 6378160.0, 298.247167427), _
            New Ellipsoid(7043, "WGS 72", 6378135.0, 298.26), _
            New Ellipsoid(7050, "GRS 1967 Modified", 6378160.0, 298.25)}
        Return List.Length
    End Function

End Module
