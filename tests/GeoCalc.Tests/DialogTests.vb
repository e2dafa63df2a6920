''' <summary>
''' The ellipsoid, projection and shift dialogs as the main window's buttons open them.
''' </summary>
Public Class DialogTests

    Private Shared Function OpenMain() As frmMain
        Dim Main As New frmMain()
        Main.Show()
        Return Main
    End Function

    <Fact>
    Public Sub EllipsoidChosenMovesTargetAndCancelKeepsIt()
        Dim Main As frmMain = OpenMain()
        ' DialogAnswer starts its timer before btGeoIn_Click opens the modal dialog, and the timer
        ' keeps ticking inside that modal loop. The action then picks Bessel and cancels. Leaving
        ' the Using disposes the timer and rethrows any assertion that failed inside the action.
        Using New DialogAnswer(Of frmEllipsoid)(Sub(Dlg)
                                                     Dlg.lbEllipsoids.SelectedIndex = Dlg.lbEllipsoids.FindStringExact("Bessel 1841 (7004)")
                                                     RunHandler(Dlg, "Cancel_Button_Click")
                                                 End Sub)
            RunHandler(Main, "btGeoIn_Click")
        End Using
        ' After Cancel, the label and the target easting still hold the startup values that
        ' MainWindowTests also checks.
        Assert.Equal("WGS 84 (7030)", Main.lblSell.Text)
        Assert.Equal("199496.6710", Main.tbTPrjLon.Text)
        Using New DialogAnswer(Of frmEllipsoid)(Sub(Dlg)
                                                     ' The first check reads the current ellipsoid before
                                                     ' the selection changes. The second shows that
                                                     ' selecting an entry updates the inverse flattening
                                                     ' label at once, before OK is pressed.
                                                     Assert.Equal("6378137.000 m", Dlg.lblAxis.Text)
                                                     Dlg.lbEllipsoids.SelectedIndex = Dlg.lbEllipsoids.FindStringExact("Bessel 1841 (7004)")
                                                     Assert.Equal("299.152812800", Dlg.lblInvFlat.Text)
                                                     RunHandler(Dlg, "OK_Button_Click")
                                                 End Sub)
            RunHandler(Main, "btGeoIn_Click")
        End Using
        ' OK applies the selection. Easting moves by 3.2561 m (199499.9271 − 199496.6710),
        ' northing by 66.4228 m, and elevation falls from 222 to −483.3426.
        Assert.Equal("Bessel 1841 (7004)", Main.lblSell.Text)
        ' the same longitude and latitude on Bessel 1841, in UTM 33 on WGS 84 (PROJ cct)
        Assert.Equal("199499.9271", Main.tbTPrjLon.Text)
        Assert.Equal("5115811.6818", Main.tbTPrjLat.Text)
        Assert.Equal("-483.3426", Main.tbTPelev.Text)
        Main.Close()
    End Sub

    <Fact>
    Public Sub ProjectionChosenMovesTargetAndCancelKeepsIt()
        Dim Main As frmMain = OpenMain()
        ' One setup is shared so that Cancel and OK see identical input. The LostFocus handler is
        ' run by hand because setting Text from code moves no focus.
        Dim SetTMerc As Action(Of frmProjection) = Sub(Dlg)
                                                       Dlg.cbProjMethod.SelectedIndex = 1
                                                       Dlg.tbParam1.Text = "46" : Dlg.tbParam2.Text = "11" : Dlg.tbParam3.Text = "1"
                                                       Dlg.tbParam4.Text = "0" : Dlg.tbParam5.Text = "0"
                                                       RunHandler(Dlg, "tbParam_LostFocus")
                                                   End Sub
        Using New DialogAnswer(Of frmProjection)(Sub(Dlg)
                                                      SetTMerc(Dlg)
                                                      RunHandler(Dlg, "Cancel_Button_Click")
                                                  End Sub)
            RunHandler(Main, "btPrjOut_Click")
        End Using
        ' Cancel leaves the target projection object as UTM zone 33.
        Assert.Equal("UTM", Main.TargetProjection.Method)
        Assert.Equal(33, Main.TargetProjection.UTMzone)
        Assert.Equal("199496.6710", Main.tbTPrjLon.Text)
        Using New DialogAnswer(Of frmProjection)(Sub(Dlg)
                                                      ' The dialog opens with the current zone in the
                                                      ' first parameter box, before SetTMerc overwrites
                                                      ' it.
                                                      Assert.Equal("33", Dlg.tbParam1.Text)
                                                      SetTMerc(Dlg)
                                                      RunHandler(Dlg, "OK_Button_Click")
                                                  End Sub)
            RunHandler(Main, "btPrjOut_Click")
        End Using
        Assert.Equal("Transverse of Mercator", Main.lblTprj.Text)
        ' Transverse Mercator at 46N 11E, scale 1 (PROJ cct)
        Assert.Equal("8499.5861", Main.tbTPrjLon.Text)
        ' Both values are small because the point lies about 0.11° east and 0.13° north of the 46N
        ' 11E origin.
        Assert.Equal("14349.7877", Main.tbTPrjLat.Text)
        Main.Close()
    End Sub

    <Fact>
    Public Sub EmptyProjectionBoxKeepsItsValue()
        ' The dialog is built directly from UTM 33 north parameters, with no main window.
        Dim Dlg As New frmProjection(ProjectionParam.SetUTM(33, True))
        Dlg.Show()
        Dlg.cbProjMethod.SelectedIndex = 1
        Dlg.tbParam4.Text = "100" : Dlg.tbParam5.Text = ""
        RunHandler(Dlg, "tbParam_LostFocus")
        ' LostFocus rewrites 100 with three decimals. The empty box is refilled with the value the
        ' dialog held for it, here 0.000, instead of failing.
        Assert.Equal("100.000", Dlg.tbParam4.Text)
        Assert.Equal("0.000", Dlg.tbParam5.Text)
        Dlg.Close()
    End Sub

    <Fact>
    Public Sub ShiftChosenMovesWgs84PointAndCancelKeepsIt()
        Dim Main As frmMain = OpenMain()
        ' Index 1 needs seven values: three translations, three rotations and a scale.
        Dim SetPositionVector As Action(Of frmConvParam) = Sub(Dlg)
                                                               Dlg.cbMethod.SelectedIndex = 1
                                                               Dlg.tbDX.Text = "-84.87" : Dlg.tbDY.Text = "-96.49" : Dlg.tbDZ.Text = "-116.95"
                                                               Dlg.tbRX.Text = "0.1" : Dlg.tbRY.Text = "-0.2" : Dlg.tbRZ.Text = "0.554"
                                                               Dlg.tbScale.Text = "1.5"
                                                           End Sub
        Using New DialogAnswer(Of frmConvParam)(Sub(Dlg)
                                                     SetPositionVector(Dlg)
                                                     RunHandler(Dlg, "Cancel_Button_Click")
                                                 End Sub)
            RunHandler(Main, "btSrcConv_Click")
        End Using
        ' Cancel leaves the startup method code and the startup geocentric point unchanged.
        Assert.Equal("GC3p", Main.SourceToWGS84.Method)
        Assert.Equal("X:4345157.26 Y:853271.98 Z:4575360.07", Main.StatusXYZ.Text)
        Using New DialogAnswer(Of frmConvParam)(Sub(Dlg)
                                                     ' Rotation boxes are disabled for the startup method
                                                     ' and enabled once index 1 is selected. tbXp stays
                                                     ' disabled for this method.
                                                     Assert.False(Dlg.tbRX.Enabled)
                                                     SetPositionVector(Dlg)
                                                     Assert.True(Dlg.tbRX.Enabled)
                                                     Assert.False(Dlg.tbXp.Enabled)
                                                     RunHandler(Dlg, "OK_Button_Click")
                                                 End Sub)
            RunHandler(Main, "btSrcConv_Click")
        End Using
        ' OK stores the method code and names WGS 84 as the datum. Only the start of the label is
        ' checked.
        Assert.Equal("PV7p", Main.SourceToWGS84.Method)
        Assert.Equal("WGS 84", Main.SourceToWGS84.DatumName)
        Assert.StartsWith("Position Vector (7 param)", Main.lblSrcParam.Text)
        ' the source point shifted by PROJ's Helmert, position vector convention
        Assert.Equal("X:4345072.17 Y:853186.22 Z:4575254.61", Main.StatusXYZ.Text)
        ' X falls by 85.09 m against a −84.87 m translation, Y by 85.76 m and Z by 105.46 m. The
        ' rest of each change comes from the rotations and the scale.
        Main.Close()
    End Sub

End Class
