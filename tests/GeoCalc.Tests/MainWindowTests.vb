<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Class MainWindowTests

    <Fact>
    Public Sub StartingPointIsShownInUtm32AndUtm33()
        Dim Main As New frmMain()
        Main.Show()
        ' Longitude 11.10998, latitude 46.129047, 222 m on WGS 84, converted by another tool
        Assert.Equal("662998.9936", Main.tbSPrjLon.Text)
        Assert.Equal("5110549.7945", Main.tbSPrjLat.Text)
        Assert.Equal("199496.6710", Main.tbTPrjLon.Text)
        Assert.Equal("5115745.2590", Main.tbTPrjLat.Text)
        Assert.Equal("222.0000", Main.tbTPelev.Text)
        Assert.Equal("UTM Zone 32 North", Main.lblSprj.Text)
        Assert.Equal("UTM Zone 33 North", Main.lblTprj.Text)
        ' The status bar shows the geocentric point and the point in symbol degrees, minutes and
        ' seconds.
        Assert.Equal("X:4345157.26 Y:853271.98 Z:4575360.07", Main.StatusXYZ.Text)
        Assert.Equal("11°06'35.928""E 46°07'44.569""N 222.00", Main.StatusLL.Text)
        Main.Close()
    End Sub

    <Fact>
    Public Sub EmptyOrWrongTextKeepsTheSourcePoint()
        Dim Main As New frmMain()
        Main.Show()
        ' Text that does not parse and an empty box are both replaced by the point's stored
        ' values.
        Main.tbSGeoLat.Text = "north" : Main.tbSGelev.Text = ""
        RunHandler(Main, "GeoCoords_LostFocus")
        Assert.Equal("+46:07:44.5692", Main.tbSGeoLat.Text)
        Assert.Equal("222.0000", Main.tbSGelev.Text)
        ' Only the unreadable easting falls back. The northing, changed by 100 m, is kept.
        Main.tbSPrjLon.Text = "" : Main.tbSPrjLat.Text = "5110649.7945"
        RunHandler(Main, "PrjCoords_LostFocus")
        Assert.Equal("662998.9936", Main.tbSPrjLon.Text)
        Assert.Equal("5110649.7945", Main.tbSPrjLat.Text)
        Main.Close()
    End Sub

End Class
