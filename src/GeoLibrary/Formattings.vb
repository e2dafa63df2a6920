Imports System.Globalization

Namespace Global.ExtendedMath

    ''' <summary>
    ''' Angles as text in degrees, minutes and seconds, and metres as text, with their sign styles;
    ''' and the reading of such text back. The decimal separator is always the point.
    ''' </summary>
    Public Module Formattings

        ''' <summary>
        ''' The angle formats, in the order of the designers' format lists. LatLon, LonDecmin and
        ''' DdMm_mmDot are further names of three of them.
        ''' </summary>
        Public Enum DmsFormat
            DdMmSs = 0
            DdMm = 1
            Dd = 2
            DdMmSsSymbols = 3
            DdMmSymbols = 4
            DdSymbol = 5
            Radians = 6
            LatLon = 3
            LonDecmin = 4
            DdMm_mmDot = 1
        End Enum

        ''' <summary>
        ''' The sign styles, in the order of the designers' sign lists; None writes no sign mark
        ''' but a minus on negative values.
        ''' </summary>
        Public Enum DmsSign
            PlusMinus = 0
            Prefix = 1
            Suffix = 2
            None = 3
        End Enum

        ''' <summary>
        ''' The sign styles of metric values, in the order of the designers' metric lists.
        ''' </summary>
        Public Enum MetricSign
            PlusMinus = 0
            SuffixMetre = 1
            Prefix = 2
            Suffix = 3
            SuffixMetreLetter = 4
            PrefixSuffixMetre = 5
        End Enum

        Public Sub ListDmsFormats(ByRef List() As String)
            List = New String() {"dd:mm:ss.0000", "dd:mm.000000", "dd.000000000", "dd°mm'ss.0000""", _
                                  "dd°mm.000000'", "dd.000000000°", "Radians"}
        End Sub

        Public Sub ListDmsSigns(ByRef List() As String)
            List = New String() {"+/-", "Prefix (E/W & N/S)", "Suffix (E/W & N/S)"}
        End Sub

        Public Sub ListMetricSigns(ByRef List() As String)
            List = New String() {"Plus / Minus", "Suffix (m)", "Prefix (E/W & N/S)", "Suffix (E/W & N/S)", _
                                 "Suffix (mE/mW & mN/mS)", "Prefix (E/W & N/S) & Suffix (m)"}
        End Sub

        ''' <summary>
        ''' The angle, in radians, as text in that format and sign style, with that many decimals
        ''' on its last field. Rounding carries into the minutes and degrees.
        ''' </summary>
        Public Function FormatDMS(ByVal Angle As Double, ByVal Format As DmsFormat, _
                                  Optional ByVal Sign As DmsSign = DmsSign.Suffix, Optional ByVal Decimals As Integer = 2, _
                                  Optional ByVal IsLatitude As Boolean = False) As String
            Dim Text As String
            Dim Degrees As Decimal = CDec(Math.Abs(GeoLibrary.MathFunctions.RadDeg(Angle)))
            Dim Scale As Decimal = CDec(10 ^ Decimals)
            Select Case Format
                Case DmsFormat.DdMmSs, DmsFormat.DdMmSsSymbols
                    Dim Units As Decimal = Math.Round(Degrees * 3600D * Scale)
                    Dim d As Decimal = Decimal.Floor(Units / (3600D * Scale))
                    Dim m As Decimal = Decimal.Floor((Units - d * 3600D * Scale) / (60D * Scale))
                    Dim s As String = Fraction(Units - (d * 3600D + m * 60D) * Scale, Scale, Decimals)
                    If Format = DmsFormat.DdMmSs Then
                        Text = d.ToString("00") & ":" & m.ToString("00") & ":" & s
                    Else
                        Text = d.ToString("00") & "°" & m.ToString("00") & "'" & s & """"
                    End If
                Case DmsFormat.DdMm, DmsFormat.DdMmSymbols
                    Dim Units As Decimal = Math.Round(Degrees * 60D * Scale)
                    Dim d As Decimal = Decimal.Floor(Units / (60D * Scale))
                    Dim m As String = Fraction(Units - d * 60D * Scale, Scale, Decimals)
                    Text = d.ToString("00") & If(Format = DmsFormat.DdMm, ":" & m, "°" & m & "'")
                Case DmsFormat.Radians
                    Text = Fraction(Math.Round(CDec(Math.Abs(Angle)) * Scale), Scale, Decimals, "0")
                Case Else
                    Text = Fraction(Math.Round(Degrees * Scale), Scale, Decimals)
                    If Format = DmsFormat.DdSymbol Then Text &= "°"
            End Select
            Return AddSign(Text, Angle < 0, Sign, If(IsLatitude, "N", "E"), If(IsLatitude, "S", "W"))
        End Function

        ''' <summary>
        ''' A whole number of units of 1/Scale as text with that many decimals, its integer part
        ''' at least two digits long unless another format is given.
        ''' </summary>
        Private Function Fraction(ByVal Units As Decimal, ByVal Scale As Decimal, ByVal Decimals As Integer, _
                                  Optional ByVal WholeFormat As String = "00") As String
            Dim Whole As Decimal = Decimal.Floor(Units / Scale)
            If Decimals <= 0 Then Return Whole.ToString(WholeFormat)
            Return Whole.ToString(WholeFormat) & "." & (Units - Whole * Scale).ToString(New String("0"c, Decimals))
        End Function

        Private Function AddSign(ByVal Text As String, ByVal IsNegative As Boolean, ByVal Sign As DmsSign, _
                                 ByVal Positive As String, ByVal Negative As String) As String
            Select Case Sign
                Case DmsSign.Prefix
                    Return If(IsNegative, Negative, Positive) & Text
                Case DmsSign.Suffix
                    Return Text & If(IsNegative, Negative, Positive)
                Case DmsSign.None
                    Return If(IsNegative, "-", "") & Text
                Case Else
                    Return If(IsNegative, "-", "+") & Text
            End Select
        End Function

        ''' <summary>
        ''' Reads back an angle written by FormatDMS in that format and sign style: W and S, or a
        ''' minus, make it negative. Returns radians, or degrees where InRadians is False. Text it
        ''' cannot read throws a FormatException.
        ''' </summary>
        Public Function DmsParse(ByVal Text As String, ByVal Format As DmsFormat, ByVal Sign As DmsSign, ByVal InRadians As Boolean) As Double
            Dim IsNegative As Boolean
            Dim Parts() As String = SplitNumber(Text, "°'"":", IsNegative)
            Dim Value As Double = 0.0
            For i As Integer = 0 To Parts.Length - 1
                Value += Double.Parse(Parts(i), NumberStyles.Float, CultureInfo.InvariantCulture) / 60.0 ^ i
            Next
            If IsNegative Then Value = -Value
            If Format = DmsFormat.Radians Then
                Return If(InRadians, Value, GeoLibrary.MathFunctions.RadDeg(Value))
            End If
            Return If(InRadians, GeoLibrary.MathFunctions.DegRad(Value), Value)
        End Function

        ''' <summary>
        ''' The number fields of the text, split at the separators, with its sign marks taken off;
        ''' throws a FormatException when there is no field or more than three.
        ''' </summary>
        Private Function SplitNumber(ByVal Text As String, ByVal Separators As String, ByRef IsNegative As Boolean) As String()
            Dim Clean As String = UCase(Trim(Text))
            IsNegative = Clean.Contains("-") Or Clean.Contains("W") Or Clean.Contains("S")
            For Each Mark As Char In "+-NSEWM"
                Clean = Clean.Replace(Mark, " "c)
            Next
            Dim Parts() As String = Clean.Split((Separators & " ").ToCharArray(), StringSplitOptions.RemoveEmptyEntries)
            If Parts.Length = 0 Or Parts.Length > 3 Then Throw New FormatException("Not a coordinate: " & Text)
            Return Parts
        End Function

        ''' <summary>
        ''' A value in metres as text in that sign style, with that many decimals: E/W for an
        ''' easting, N/S for a northing.
        ''' </summary>
        Public Function FormatMetric(ByVal Value As Double, ByVal Sign As MetricSign, ByVal Decimals As Integer, ByVal IsNorthing As Boolean) As String
            Dim Text As String = Math.Abs(Value).ToString("F" & Decimals, CultureInfo.InvariantCulture)
            Dim Positive As String = If(IsNorthing, "N", "E")
            Dim Negative As String = If(IsNorthing, "S", "W")
            Select Case Sign
                Case MetricSign.SuffixMetre
                    Return AddSign(Text, Value < 0, DmsSign.None, "", "") & "m"
                Case MetricSign.Prefix
                    Return AddSign(Text, Value < 0, DmsSign.Prefix, Positive, Negative)
                Case MetricSign.Suffix
                    Return AddSign(Text, Value < 0, DmsSign.Suffix, Positive, Negative)
                Case MetricSign.SuffixMetreLetter
                    Return AddSign(Text, Value < 0, DmsSign.Suffix, "m" & Positive, "m" & Negative)
                Case MetricSign.PrefixSuffixMetre
                    Return AddSign(Text, Value < 0, DmsSign.Prefix, Positive, Negative) & "m"
                Case Else
                    Return AddSign(Text, Value < 0, DmsSign.PlusMinus, "", "")
            End Select
        End Function

        ''' <summary>
        ''' Reads back a value written by FormatMetric: W and S, or a minus, make it negative.
        ''' </summary>
        Public Function MetricParse(ByVal Text As String, ByVal Sign As MetricSign) As Double
            Dim IsNegative As Boolean
            Dim Parts() As String = SplitNumber(Text, "", IsNegative)
            If Parts.Length > 1 Then Throw New FormatException("Not a distance: " & Text)
            Dim Value As Double = Double.Parse(Parts(0), NumberStyles.Float, CultureInfo.InvariantCulture)
            Return If(IsNegative, -Value, Value)
        End Function

    End Module

End Namespace
