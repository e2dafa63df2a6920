''' <summary>
''' Shows the program's title, version and description.
''' </summary>
Public Class dlgAbout

    ''' <summary>
    ''' Fills the caption and labels from the assembly's title, version and description each time
    ''' the dialog loads.
    ''' </summary>
    Private Sub dlgAbout_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = "About " & My.Application.Info.Title
        Me.LabelProductName.Text = My.Application.Info.Title
        Me.LabelVersion.Text = "Version " & My.Application.Info.Version.ToString()
        Me.LabelDescription.Text = My.Application.Info.Description
    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' A caller that opened the dialog with ShowDialog receives OK as its result.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

End Class
