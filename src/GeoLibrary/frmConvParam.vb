''' <summary>
''' Edits the shift of a datum to WGS 84: the method and a box for each parameter it needs, the
''' rotations in arc-seconds. SelectedToWgs84 is the shift chosen, with the datum name kept.
''' </summary>
Public Class frmConvParam

    ''' <summary>
    ''' This starts as the shift passed in and is replaced only in OK_Button_Click. Cancel therefore
    ''' hands back the original unchanged.
    ''' </summary>
    Public SelectedToWgs84 As ConversionParameters

    Public Sub New(ByVal Current As ConversionParameters)
        InitializeComponent()
        SelectedToWgs84 = Current
        ' The boxes are written with CStr and read back with CDbl. Both use the current culture,
        ' so a value survives an unedited OK.
        tbDX.Text = CStr(Current.DeltaX)
        tbDY.Text = CStr(Current.DeltaY)
        tbDZ.Text = CStr(Current.DeltaZ)
        ' The rotation fields are shown as they are stored. OK treats the typed values as
        ' arc-seconds and converts them to radians.
        tbRX.Text = CStr(Current.RotationXsec)
        tbRY.Text = CStr(Current.RotationYsec)
        tbRZ.Text = CStr(Current.RotationZsec)
        tbScale.Text = CStr(Current.ScaleFactorPPM)
        tbXp.Text = CStr(Current.RotationPointX)
        tbYp.Text = CStr(Current.RotationPointY)
        tbZp.Text = CStr(Current.RotationPointZ)
        ' The list index comes from the first letter of Method: "PV7p" gives 1, "CF7p" gives 2 and
        ' "MB10p" gives 3. Anything else, including "GC3p" or an empty string, falls to 0. Setting
        ' the index fires cbMethod_SelectedIndexChanged, which enables the matching boxes.
        Select Case UCase(Microsoft.VisualBasic.Left(Current.Method, 1))
            Case "P" : cbMethod.SelectedIndex = 1
            Case "C" : cbMethod.SelectedIndex = 2
            Case "M" : cbMethod.SelectedIndex = 3
            Case Else : cbMethod.SelectedIndex = 0
        End Select
    End Sub

    ''' <summary>
    ''' Enables the boxes of the parameters that the method needs.
    ''' </summary>
    Private Sub cbMethod_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbMethod.SelectedIndexChanged
        ' Index 0 uses the translations alone. Indexes 1 and 2 add the rotations and the scale,
        ' and index 3 also adds the rotation point.
        Dim HasRotation As Boolean = cbMethod.SelectedIndex > 0
        tbRX.Enabled = HasRotation
        tbRY.Enabled = HasRotation
        tbRZ.Enabled = HasRotation
        tbScale.Enabled = HasRotation
        tbXp.Enabled = cbMethod.SelectedIndex = 3
        tbYp.Enabled = cbMethod.SelectedIndex = 3
        tbZp.Enabled = cbMethod.SelectedIndex = 3
    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' The datum name is read before SelectedToWgs84 is rebuilt, so each SetConversion below
        ' passes it on.
        Dim Datum As String = SelectedToWgs84.DatumName
        ' Arc-seconds go to degrees and then to radians. For example, 1″ is 1/3600° ≈ 4.848e-6
        ' rad.
        Dim rX As Double = DegRad(CDbl(tbRX.Text) / 3600.0)
        Dim rY As Double = DegRad(CDbl(tbRY.Text) / 3600.0)
        Dim rZ As Double = DegRad(CDbl(tbRZ.Text) / 3600.0)
        Select Case cbMethod.SelectedIndex
            Case 1, 2
                ' The Boolean is True for index 1 and False for index 2. The tests pair this flag
                ' with "PV7p" and "CF7p".
                SelectedToWgs84 = ConversionParameters.SetConversion(CDbl(tbDX.Text), CDbl(tbDY.Text), CDbl(tbDZ.Text), _
                                  rX, rY, rZ, CDbl(tbScale.Text), cbMethod.SelectedIndex = 1, Datum)
            Case 3
                SelectedToWgs84 = ConversionParameters.SetConversion(CDbl(tbDX.Text), CDbl(tbDY.Text), CDbl(tbDZ.Text), _
                                  rX, rY, rZ, CDbl(tbScale.Text), CDbl(tbXp.Text), CDbl(tbYp.Text), CDbl(tbZp.Text), Datum)
            Case Else
                SelectedToWgs84 = ConversionParameters.SetConversion(CDbl(tbDX.Text), CDbl(tbDY.Text), CDbl(tbDZ.Text), Datum)
        End Select
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

End Class
