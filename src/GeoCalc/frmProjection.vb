''' <summary>
''' Lets the user pick one of five projection methods and edit its parameters in a fixed set of
''' seven labelled text boxes. ActiveProjParam is the shared state. UpdateParam draws it into the
''' boxes, the LostFocus handler reads the boxes back into it and redraws, and the method combo box
''' rewrites its Method before redrawing. Every accepted edit therefore round-trips, so a box ends
''' up showing the stored value in that method's own format. The caller reads SelectedProjection
''' after the dialog closes with OK or Cancel; neither button undoes edits already written to
''' ActiveProjParam.
''' </summary>
Public Class frmProjection
    ''' <summary>
    ''' The single record all handlers read and write; its Method string picks both the layout in
    ''' UpdateParam and the branch in SelectedProjection.
    ''' </summary>
    Public ActiveProjParam As ProjectionParam

    ''' <summary>
    ''' The dialog edits its own copy of the projection given.
    ''' </summary>
    Public Sub New(ByVal Projection As ProjectionParam)
        InitializeComponent()
        ' No redraw happens here; the boxes are filled from this value only when Load runs
        ' UpdateParam.
        ActiveProjParam = Projection
    End Sub

    ''' <summary>
    ''' The projection chosen; a UTM zone comes with its own Transverse Mercator values.
    ''' </summary>
    Public ReadOnly Property SelectedProjection As ProjectionParam
        Get
            ' For UTM the caller gets whatever SetUTM builds from zone and hemisphere, not
            ' ActiveProjParam itself; every other method returns the stored record as it is.
            If ActiveProjParam.Method = "UTM" Then
                Return ProjectionParam.SetUTM(ActiveProjParam.UTMzone, ActiveProjParam.IsNorthHemisphere)
            End If
            Return ActiveProjParam
        End Get
    End Property

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' Nothing is committed here: each box already wrote its value when it lost focus, and
        ' pressing the button takes focus before Click runs.
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        ' Cancel only sets the result, so ActiveProjParam keeps every value committed by earlier
        ' LostFocus events; a caller must not rely on it being unchanged after Cancel.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub frmProjection_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' Before this the boxes and combo hold designer defaults. The first assignment of
        ' SelectedIndex inside UpdateParam raises SelectedIndexChanged, which writes the same
        ' Method back and redraws once more.
        UpdateParam()
    End Sub

    ''' <summary>
    ''' Each box commits when it loses focus, so typed text reaches ActiveProjParam only then. The
    ''' box-to-field mapping in each case must match the layout UpdateParam builds for the same
    ''' method; for example, box 1 is longitude for Mercator but latitude for the others. Text that
    ''' cannot convert, including an empty box, is rejected: the redraw puts the stored value back.
    ''' </summary>
    Private Sub tbParam_LostFocus(sender As Object, e As System.EventArgs) Handles tbParam1.LostFocus, tbParam2.LostFocus, _
            tbParam3.LostFocus, tbParam4.LostFocus, tbParam5.LostFocus, tbParam6.LostFocus, tbParam7.LostFocus
        Try
            ' The combo index, not Method, picks the mapping: 0 Merc, 1 TMerc, 2 UTM, 3 LCC1, 4
            ' LCC2, the same order used in cbProjMethod_SelectedIndexChanged and UpdateParam.
            ' Assignments run top to bottom, so if box 3 fails for Mercator, LongOrigin and
            ' OriginScale already hold their new values and only later fields keep the old ones.
            Select Case Me.cbProjMethod.SelectedIndex
                Case 0
                    ActiveProjParam.Method = "Merc"
                    ' Angle boxes pass through DegRad on the way in and RadDeg on the way out;
                    ' scale and false offsets are stored exactly as parsed. CType parses with the
                    ' current culture, the same one Format uses on redraw, so a shown 03.000000
                    ' reads back as 3.
                    ActiveProjParam.LongOrigin = DegRad(CType(tbParam1.Text, Double))
                    ActiveProjParam.OriginScale = CType(tbParam2.Text, Double)
                    ActiveProjParam.FalseEasting = CType(tbParam3.Text, Double)
                    ActiveProjParam.FalseNorthing = CType(tbParam4.Text, Double)
                Case 1
                    ActiveProjParam.Method = "TMerc"
                    ActiveProjParam.LatOrigin = DegRad(CType(tbParam1.Text, Double))
                    ActiveProjParam.LongOrigin = DegRad(CType(tbParam2.Text, Double))
                    ActiveProjParam.OriginScale = CType(tbParam3.Text, Double)
                    ActiveProjParam.FalseEasting = CType(tbParam4.Text, Double)
                    ActiveProjParam.FalseNorthing = CType(tbParam5.Text, Double)
                Case 2
                    ActiveProjParam.Method = "UTM"
                    ' Zone text such as 05, as UpdateParam writes it, converts to 5; no range
                    ' check is made here.
                    ActiveProjParam.UTMzone = CType(tbParam1.Text, Integer)
                    ActiveProjParam.IsNorthHemisphere = False
                    ' Only the exact text N selects north; lowercase n, blank or anything else
                    ' counts as south and is redrawn as S.
                    If tbParam2.Text = "N" Then ActiveProjParam.IsNorthHemisphere = True
                Case 3
                    ActiveProjParam.Method = "LCC1"
                    ActiveProjParam.LatOrigin = DegRad(CType(tbParam1.Text, Double))
                    ActiveProjParam.LongOrigin = DegRad(CType(tbParam2.Text, Double))
                    ActiveProjParam.OriginScale = CType(tbParam3.Text, Double)
                    ActiveProjParam.FalseEasting = CType(tbParam4.Text, Double)
                    ActiveProjParam.FalseNorthing = CType(tbParam5.Text, Double)
                Case 4
                    ' LCC2 has no scale factor box, so OriginScale keeps whatever value it held before.
                    ActiveProjParam.Method = "LCC2"
                    ActiveProjParam.LatOrigin = DegRad(CType(tbParam1.Text, Double))
                    ActiveProjParam.LongOrigin = DegRad(CType(tbParam2.Text, Double))
                    ActiveProjParam.FirstParallel = DegRad(CType(tbParam3.Text, Double))
                    ActiveProjParam.SecondParallel = DegRad(CType(tbParam4.Text, Double))
                    ActiveProjParam.FalseEasting = CType(tbParam5.Text, Double)
                    ActiveProjParam.FalseNorthing = CType(tbParam6.Text, Double)
            End Select
        Catch ex As InvalidCastException
        End Try
        ' Redraw also normalises accepted text, for example 3 typed in a TMerc scale box comes
        ' back as 3.000000000.
        UpdateParam()
    End Sub
    ''' <summary>
    ''' Rebuilds the seven label and box pairs from ActiveProjParam.Method: names the used fields,
    ''' hides unused labels, blanks and disables unused boxes, and selects the matching combo entry.
    ''' The box order for each method must stay in step with tbParam_LostFocus. It always returns
    ''' True, so the result carries no information.
    ''' </summary>
    Function UpdateParam() As Boolean
        Select Case ActiveProjParam.Method
            Case "UTM"
                Me.cbProjMethod.SelectedIndex = 2
                Me.lblParam1.Text = "Zone:"
                Me.lblParam2.Text = "Hemisphere:"
                Me.lblParam3.Text = ""
                Me.lblParam4.Text = ""
                Me.lblParam5.Text = ""
                Me.lblParam6.Text = ""
                Me.lblParam7.Text = ""
                Me.lblParam1.Visible = True
                Me.lblParam2.Visible = True
                Me.lblParam3.Visible = False
                Me.lblParam4.Visible = False
                Me.lblParam5.Visible = False
                Me.lblParam6.Visible = False
                Me.lblParam7.Visible = False
                ' Format pads to two digits, so zone 5 shows as 05.
                Me.tbParam1.Text = Format(ActiveProjParam.UTMzone, "00")
                If ActiveProjParam.IsNorthHemisphere Then Me.tbParam2.Text = "N" Else Me.tbParam2.Text = "S"
                Me.tbParam3.Text = ""
                Me.tbParam4.Text = ""
                Me.tbParam5.Text = ""
                Me.tbParam6.Text = ""
                Me.tbParam7.Text = ""
                Me.tbParam1.Enabled = True
                Me.tbParam2.Enabled = True
                Me.tbParam3.Enabled = False
                Me.tbParam4.Enabled = False
                Me.tbParam5.Enabled = False
                Me.tbParam6.Enabled = False
                Me.tbParam7.Enabled = False
            Case "TMerc"
                Me.cbProjMethod.SelectedIndex = 1
                Me.lblParam1.Text = "Latitude of Origin:"
                Me.lblParam2.Text = "Longitude of Origin:"
                Me.lblParam3.Text = "Scale Factor at Origin:"
                Me.lblParam4.Text = "False Easting:"
                Me.lblParam5.Text = "False Northing:"
                Me.lblParam6.Text = ""
                Me.lblParam7.Text = ""
                Me.lblParam1.Visible = True
                Me.lblParam2.Visible = True
                Me.lblParam3.Visible = True
                Me.lblParam4.Visible = True
                Me.lblParam5.Visible = True
                Me.lblParam6.Visible = False
                Me.lblParam7.Visible = False
                ' Pattern 00.000000 gives six decimals and at least two integer digits, for
                ' example 3.5 shows as 03.500000 and -3.5 as -03.500000; values of 100 or more
                ' just widen.
                Me.tbParam1.Text = Format(RadDeg(ActiveProjParam.LatOrigin), "00.000000")
                Me.tbParam2.Text = Format(RadDeg(ActiveProjParam.LongOrigin), "00.000000")
                ' Nine decimals keep small scale differences visible, for example 0.9996 shows as
                ' 0.999600000.
                Me.tbParam3.Text = Format(ActiveProjParam.OriginScale, "0.000000000")
                ' Offsets keep three decimals, so 500000 shows as 500000.000 and finer digits are
                ' rounded in the box. Because any box losing focus rereads every box of the
                ' method, the rounded value is what gets stored after the next edit.
                Me.tbParam4.Text = Format(ActiveProjParam.FalseEasting, "0.000")
                Me.tbParam5.Text = Format(ActiveProjParam.FalseNorthing, "0.000")
                Me.tbParam6.Text = ""
                Me.tbParam7.Text = ""
                Me.tbParam1.Enabled = True
                Me.tbParam2.Enabled = True
                Me.tbParam3.Enabled = True
                Me.tbParam4.Enabled = True
                Me.tbParam5.Enabled = True
                Me.tbParam6.Enabled = False
                Me.tbParam7.Enabled = False
            Case "Merc"
                Me.cbProjMethod.SelectedIndex = 0
                Me.lblParam1.Text = "Longitude of Origin:"
                Me.lblParam2.Text = "Scale Factor at Origin:"
                Me.lblParam3.Text = "False Easting:"
                Me.lblParam4.Text = "False Northing:"
                Me.lblParam5.Text = ""
                Me.lblParam6.Text = ""
                Me.lblParam7.Text = ""
                Me.lblParam1.Visible = True
                Me.lblParam2.Visible = True
                Me.lblParam3.Visible = True
                Me.lblParam4.Visible = True
                Me.lblParam5.Visible = False
                Me.lblParam6.Visible = False
                Me.lblParam7.Visible = False
                ' For Mercator box 1 holds longitude, not latitude; LatOrigin is neither shown nor
                ' changed by this method.
                Me.tbParam1.Text = Format(RadDeg(ActiveProjParam.LongOrigin), "00.000000")
                Me.tbParam2.Text = Format(ActiveProjParam.OriginScale, "0.000000000")
                Me.tbParam3.Text = Format(ActiveProjParam.FalseEasting, "0.000")
                Me.tbParam4.Text = Format(ActiveProjParam.FalseNorthing, "0.000")
                Me.tbParam5.Text = ""
                Me.tbParam6.Text = ""
                Me.tbParam7.Text = ""
                Me.tbParam1.Enabled = True
                Me.tbParam2.Enabled = True
                Me.tbParam3.Enabled = True
                Me.tbParam4.Enabled = True
                Me.tbParam5.Enabled = False
                Me.tbParam6.Enabled = False
                Me.tbParam7.Enabled = False
            Case "LCC1"
                Me.cbProjMethod.SelectedIndex = 3
                Me.lblParam1.Text = "Latitude of Origin:"
                Me.lblParam2.Text = "Longitude of Origin:"
                Me.lblParam3.Text = "Scale Factor at Origin:"
                Me.lblParam4.Text = "False Easting:"
                Me.lblParam5.Text = "False Northing:"
                Me.lblParam6.Text = ""
                Me.lblParam7.Text = ""
                Me.lblParam1.Visible = True
                Me.lblParam2.Visible = True
                Me.lblParam3.Visible = True
                Me.lblParam4.Visible = True
                Me.lblParam5.Visible = True
                Me.lblParam6.Visible = False
                Me.lblParam7.Visible = False
                Me.tbParam1.Text = Format(RadDeg(ActiveProjParam.LatOrigin), "00.000000")
                Me.tbParam2.Text = Format(RadDeg(ActiveProjParam.LongOrigin), "00.000000")
                Me.tbParam3.Text = Format(ActiveProjParam.OriginScale, "0.000000000")
                Me.tbParam4.Text = Format(ActiveProjParam.FalseEasting, "0.000")
                Me.tbParam5.Text = Format(ActiveProjParam.FalseNorthing, "0.000")
                Me.tbParam6.Text = ""
                Me.tbParam7.Text = ""
                Me.tbParam1.Enabled = True
                Me.tbParam2.Enabled = True
                Me.tbParam3.Enabled = True
                Me.tbParam4.Enabled = True
                Me.tbParam5.Enabled = True
                Me.tbParam6.Enabled = False
                Me.tbParam7.Enabled = False
            Case "LCC2"
                Me.cbProjMethod.SelectedIndex = 4
                Me.lblParam1.Text = "Latitude of Origin:"
                Me.lblParam2.Text = "Longitude of Origin:"
                Me.lblParam3.Text = "Latitude of 1st parallel:"
                Me.lblParam4.Text = "Latitude of 2nd parallel"
                Me.lblParam5.Text = "False Easting:"
                Me.lblParam6.Text = "False Northing:"
                Me.lblParam7.Text = ""
                Me.lblParam1.Visible = True
                Me.lblParam2.Visible = True
                Me.lblParam3.Visible = True
                Me.lblParam4.Visible = True
                Me.lblParam5.Visible = True
                Me.lblParam6.Visible = True
                Me.lblParam7.Visible = False
                Me.tbParam1.Text = Format(RadDeg(ActiveProjParam.LatOrigin), "00.000000")
                Me.tbParam2.Text = Format(RadDeg(ActiveProjParam.LongOrigin), "00.000000")
                ' The two parallels take boxes 3 and 4, pushing false easting and northing down to
                ' boxes 5 and 6, and no scale factor box is shown.
                Me.tbParam3.Text = Format(RadDeg(ActiveProjParam.FirstParallel), "00.000000")
                Me.tbParam4.Text = Format(RadDeg(ActiveProjParam.SecondParallel), "00.000000")
                Me.tbParam5.Text = Format(ActiveProjParam.FalseEasting, "0.000")
                Me.tbParam6.Text = Format(ActiveProjParam.FalseNorthing, "0.000")
                Me.tbParam7.Text = ""
                Me.tbParam1.Enabled = True
                Me.tbParam2.Enabled = True
                Me.tbParam3.Enabled = True
                Me.tbParam4.Enabled = True
                Me.tbParam5.Enabled = True
                Me.tbParam6.Enabled = True
                Me.tbParam7.Enabled = False
            Case Else
                ' Any unrecognised Method falls back to the UTM layout. If the combo was not
                ' already on entry 2, this assignment raises SelectedIndexChanged, which sets
                ' Method to UTM and redraws through the UTM branch first; the lines below then
                ' overwrite those boxes.
                Me.cbProjMethod.SelectedIndex = 2
                Me.lblParam1.Text = "Zone:"
                Me.lblParam2.Text = "Hemisphere:"
                Me.lblParam3.Text = ""
                Me.lblParam4.Text = ""
                Me.lblParam5.Text = ""
                Me.lblParam6.Text = ""
                Me.lblParam7.Text = ""
                Me.lblParam1.Visible = True
                Me.lblParam2.Visible = True
                Me.lblParam3.Visible = False
                Me.lblParam4.Visible = False
                Me.lblParam5.Visible = False
                Me.lblParam6.Visible = False
                Me.lblParam7.Visible = False
                ' Zone 31 north appears only as text; ActiveProjParam's zone and hemisphere change
                ' only once a box loses focus and tbParam_LostFocus reads these boxes back.
                Me.tbParam1.Text = "31"
                Me.tbParam2.Text = "N"
                Me.tbParam3.Text = ""
                Me.tbParam4.Text = ""
                Me.tbParam5.Text = ""
                Me.tbParam6.Text = ""
                Me.tbParam7.Text = ""
                Me.tbParam1.Enabled = True
                Me.tbParam2.Enabled = True
                Me.tbParam3.Enabled = False
                Me.tbParam4.Enabled = False
                Me.tbParam5.Enabled = False
                Me.tbParam6.Enabled = False
                Me.tbParam7.Enabled = False
        End Select
        Return True
    End Function

    Private Sub cbProjMethod_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbProjMethod.SelectedIndexChanged
        ' Only Method changes; the other fields keep the values set under the previous method, so
        ' switching from TMerc to Merc shows the same longitude, scale and offsets in new box
        ' positions. Index -1 matches no case and only redraws.
        Select Case Me.cbProjMethod.SelectedIndex
            Case 0
                ActiveProjParam.Method = "Merc"
            Case 1
                ActiveProjParam.Method = "TMerc"
            Case 2
                ActiveProjParam.Method = "UTM"
            Case 3
                ActiveProjParam.Method = "LCC1"
            Case 4
                ActiveProjParam.Method = "LCC2"
        End Select
        ' Must run right after Method changes so the boxes take the new layout before the user
        ' edits them; otherwise LostFocus would read old-layout boxes with the new mapping.
        UpdateParam()
    End Sub
End Class
