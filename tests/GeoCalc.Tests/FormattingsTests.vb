''' <summary>
''' Checks the angle and metric text helpers in both directions. Each DmsFormat and MetricSign style
''' is compared with fixed texts. Then each text is parsed back to the original value, so
''' FormatDMS/DmsParse and FormatMetric/MetricParse must stay inverses. Further tests cover rounding
''' that carries into the next unit and text that is no number.
''' </summary>
Public Class FormattingsTests

    <Theory>
    <InlineData(DmsFormat.DdMmSs, "+11:06:35.9280", "S46:07:44.5692")>
    <InlineData(DmsFormat.DdMm, "+11:06.598800", "S46:07.742820")>
    <InlineData(DmsFormat.Dd, "+11.109980000", "S46.129047000")>
    <InlineData(DmsFormat.DdMmSsSymbols, "+11°06'35.9280""", "S46°07'44.5692""")>
    <InlineData(DmsFormat.DdMmSymbols, "+11°06.598800'", "S46°07.742820'")>
    <InlineData(DmsFormat.DdSymbol, "+11.109980000°", "S46.129047000°")>
    <InlineData(DmsFormat.Radians, "+0.193905731", "S0.805103751")>
    Public Sub EachFormatAndSignStyleReadsBackWhatItWrites(ByVal Fmt As DmsFormat, ByVal Lon As String, ByVal SouthLat As String)
        ' Decimals depend on the smallest unit: 4 for seconds, 6 for minutes, 9 for degrees and
        ' radians.
        Dim Decimals As Integer = If(Fmt = DmsFormat.DdMmSs Or Fmt = DmsFormat.DdMmSsSymbols, 4, If(Fmt = DmsFormat.DdMm Or Fmt = DmsFormat.DdMmSymbols, 6, 9))
        ' The last argument selects the letter pair. True gives N/S, as in S46 here, and False
        ' gives E/W, as in the W on the suffix check below.
        Assert.Equal(Lon, FormatDMS(DegRad(11.10998), Fmt, DmsSign.PlusMinus, Decimals, False))
        Assert.Equal(SouthLat, FormatDMS(DegRad(-46.129047), Fmt, DmsSign.Prefix, Decimals, True))
        For Each Sign As DmsSign In {DmsSign.PlusMinus, DmsSign.Prefix, DmsSign.Suffix, DmsSign.None}
            For Each Angle As Double In {11.10998, -11.10998, 46.129047, -46.129047}
                ' Angles above 20° are written as latitudes, so both letter pairs are parsed back.
                ' The tolerance is 9 decimal places in radians.
                Dim Text As String = FormatDMS(DegRad(Angle), Fmt, Sign, Decimals, Math.Abs(Angle) > 20)
                Assert.Equal(DegRad(Angle), DmsParse(Text, Fmt, Sign, True), 9)
            Next
        Next
        Assert.Equal("11:06:35.9280W", FormatDMS(DegRad(-11.10998), DmsFormat.DdMmSs, DmsSign.Suffix, 4, False))
        ' DmsSign.None still writes a minus for negative values.
        Assert.Equal("-46:07:44.5692", FormatDMS(DegRad(-46.129047), DmsFormat.DdMmSs, DmsSign.None, 4, True))
    End Sub

    <Fact>
    Public Sub RoundingCarriesIntoMinutesAndDegrees()
        ' 59.99999" rounds at 4 decimals to 60.0000, which carries to 11:00:00.0000. Decimal
        ' minutes 59.9999998 round at 2 decimals to 60.00, which carries to 11°00.00'.
        Dim Angle As Double = DegRad(10 + 59 / 60.0 + 59.99999 / 3600)
        Assert.Equal("+11:00:00.0000", FormatDMS(Angle, DmsFormat.DdMmSs, DmsSign.PlusMinus, 4, False))
        Assert.Equal("11°00.00'E", FormatDMS(Angle, DmsFormat.LonDecmin, DmsSign.Suffix, 2, False))
    End Sub

    <Fact>
    Public Sub TextThatIsNoAngleThrows()
        Assert.Throws(Of FormatException)(Function() DmsParse("abc", DmsFormat.DdMmSs, DmsSign.PlusMinus, True))
        ' An empty string throws rather than reading as zero.
        Assert.Throws(Of FormatException)(Function() DmsParse("", DmsFormat.Dd, DmsSign.PlusMinus, True))
        Assert.Throws(Of FormatException)(Function() MetricParse("12a", MetricSign.PlusMinus))
    End Sub

    <Theory>
    <InlineData(MetricSign.PlusMinus, "+1234.568", "-98.700")>
    <InlineData(MetricSign.SuffixMetre, "1234.568m", "-98.700m")>
    <InlineData(MetricSign.Prefix, "E1234.568", "S98.700")>
    <InlineData(MetricSign.Suffix, "1234.568E", "98.700S")>
    <InlineData(MetricSign.SuffixMetreLetter, "1234.568mE", "98.700mS")>
    <InlineData(MetricSign.PrefixSuffixMetre, "E1234.568m", "S98.700m")>
    Public Sub EachMetricStyleReadsBackWhatItWrites(ByVal Sign As MetricSign, ByVal Easting As String, ByVal SouthNorthing As String)
        Assert.Equal(Easting, FormatMetric(1234.5678, Sign, 3, False))
        ' Letter styles write S and drop the minus, while the plain metre style keeps the minus.
        ' Both must parse back to −98.7.
        Assert.Equal(SouthNorthing, FormatMetric(-98.7, Sign, 3, True))
        Assert.Equal(1234.568, MetricParse(Easting, Sign), 6)
        Assert.Equal(-98.7, MetricParse(SouthNorthing, Sign), 6)
        ' −5.25 with False must round-trip in every style, using the W letter where a style has
        ' letters.
        Assert.Equal(-5.25, MetricParse(FormatMetric(-5.25, Sign, 2, False), Sign), 6)
    End Sub

End Class
