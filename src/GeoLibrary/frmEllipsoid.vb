''' <summary>
''' Picks an ellipsoid from the EPSG list; SelectedEllipsoid is the one chosen, or the one given
''' when none is selected.
''' </summary>
Public Class frmEllipsoid

    ''' <summary>
    ''' Filled by EPSGellipsoids.PopulateArray. The list box gets one item per entry in the same
    ''' order, so a list index is also an index into this array.
    ''' </summary>
    Private EllipsoidList() As Ellipsoid
    Public SelectedEllipsoid As Ellipsoid

    Public Sub New(ByVal Current As Ellipsoid)
        InitializeComponent()
        SelectedEllipsoid = Current
        EPSGellipsoids.PopulateArray(EllipsoidList)
        For Each Ell As Ellipsoid In EllipsoidList
            lbEllipsoids.Items.Add(Ell.Name & " (" & Ell.ID & ")")
            ' Preselects the entry whose ID matches the given ellipsoid. If nothing matches,
            ' nothing is selected and OK keeps Current.
            If Ell.ID = Current.ID Then lbEllipsoids.SelectedIndex = lbEllipsoids.Items.Count - 1
        Next
        ShowAxes(Current)
    End Sub

    ''' <summary>
    ''' Shows the semi-major axis to 3 decimals and the inverse flattening to 9.
    ''' </summary>
    Private Sub ShowAxes(ByVal Ell As Ellipsoid)
        lblAxis.Text = Format(Ell.SemiMayorAxis, "0.000") & " m"
        lblInvFlat.Text = Format(Ell.InvFlattening, "0.000000000")
    End Sub

    Private Sub lbEllipsoids_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbEllipsoids.SelectedIndexChanged
        ' SelectedIndex is −1 when nothing is selected, and no array entry exists for it.
        If lbEllipsoids.SelectedIndex >= 0 Then ShowAxes(EllipsoidList(lbEllipsoids.SelectedIndex))
    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        If lbEllipsoids.SelectedIndex >= 0 Then SelectedEllipsoid = EllipsoidList(lbEllipsoids.SelectedIndex)
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

End Class
