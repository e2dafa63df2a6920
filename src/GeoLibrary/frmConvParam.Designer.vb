<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmConvParam
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cbMethod = New System.Windows.Forms.ComboBox()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.lblDX = New System.Windows.Forms.Label()
        Me.tbDX = New System.Windows.Forms.TextBox()
        Me.lblDY = New System.Windows.Forms.Label()
        Me.tbDY = New System.Windows.Forms.TextBox()
        Me.lblDZ = New System.Windows.Forms.Label()
        Me.tbDZ = New System.Windows.Forms.TextBox()
        Me.lblRX = New System.Windows.Forms.Label()
        Me.tbRX = New System.Windows.Forms.TextBox()
        Me.lblRY = New System.Windows.Forms.Label()
        Me.tbRY = New System.Windows.Forms.TextBox()
        Me.lblRZ = New System.Windows.Forms.Label()
        Me.tbRZ = New System.Windows.Forms.TextBox()
        Me.lblScale = New System.Windows.Forms.Label()
        Me.tbScale = New System.Windows.Forms.TextBox()
        Me.lblXp = New System.Windows.Forms.Label()
        Me.tbXp = New System.Windows.Forms.TextBox()
        Me.lblYp = New System.Windows.Forms.Label()
        Me.tbYp = New System.Windows.Forms.TextBox()
        Me.lblZp = New System.Windows.Forms.Label()
        Me.tbZp = New System.Windows.Forms.TextBox()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.OK_Button, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Cancel_Button, 1, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(237, 314)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(146, 29)
        Me.TableLayoutPanel1.TabIndex = 3
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.Location = New System.Drawing.Point(3, 3)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(67, 23)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = "OK"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(76, 3)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(67, 23)
        Me.Cancel_Button.TabIndex = 1
        Me.Cancel_Button.Text = "Cancel"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(46, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Method:"
        '
        'cbMethod
        '
        Me.cbMethod.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbMethod.FormattingEnabled = True
        Me.cbMethod.Items.AddRange(New Object() {"Geocentric Translation (3 param)", "Position Vector (7 param)", "Coordinate Frame Rotation (7 param)", "Molodensky-Badekas (10-param)"})
        Me.cbMethod.Location = New System.Drawing.Point(73, 6)
        Me.cbMethod.Name = "cbMethod"
        Me.cbMethod.Size = New System.Drawing.Size(310, 21)
        Me.cbMethod.TabIndex = 1
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 2
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.lblDX, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.tbDX, 1, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.lblDY, 0, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.tbDY, 1, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.lblDZ, 0, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.tbDZ, 1, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.lblRX, 0, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.tbRX, 1, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.lblRY, 0, 4)
        Me.TableLayoutPanel2.Controls.Add(Me.tbRY, 1, 4)
        Me.TableLayoutPanel2.Controls.Add(Me.lblRZ, 0, 5)
        Me.TableLayoutPanel2.Controls.Add(Me.tbRZ, 1, 5)
        Me.TableLayoutPanel2.Controls.Add(Me.lblScale, 0, 6)
        Me.TableLayoutPanel2.Controls.Add(Me.tbScale, 1, 6)
        Me.TableLayoutPanel2.Controls.Add(Me.lblXp, 0, 7)
        Me.TableLayoutPanel2.Controls.Add(Me.tbXp, 1, 7)
        Me.TableLayoutPanel2.Controls.Add(Me.lblYp, 0, 8)
        Me.TableLayoutPanel2.Controls.Add(Me.tbYp, 1, 8)
        Me.TableLayoutPanel2.Controls.Add(Me.lblZp, 0, 9)
        Me.TableLayoutPanel2.Controls.Add(Me.tbZp, 1, 9)
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(12, 36)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 11
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(371, 268)
        Me.TableLayoutPanel2.TabIndex = 2
        '
        'lblDX
        '
        Me.lblDX.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.lblDX.AutoSize = True
        Me.lblDX.Location = New System.Drawing.Point(60, 6)
        Me.lblDX.Name = "lblDX"
        Me.lblDX.Size = New System.Drawing.Size(122, 13)
        Me.lblDX.TabIndex = 0
        Me.lblDX.Text = "dX (m):"
        '
        'tbDX
        '
        Me.tbDX.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tbDX.Location = New System.Drawing.Point(188, 3)
        Me.tbDX.Name = "tbDX"
        Me.tbDX.Size = New System.Drawing.Size(180, 20)
        Me.tbDX.TabIndex = 1
        '
        'lblDY
        '
        Me.lblDY.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.lblDY.AutoSize = True
        Me.lblDY.Location = New System.Drawing.Point(60, 32)
        Me.lblDY.Name = "lblDY"
        Me.lblDY.Size = New System.Drawing.Size(122, 13)
        Me.lblDY.TabIndex = 2
        Me.lblDY.Text = "dY (m):"
        '
        'tbDY
        '
        Me.tbDY.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tbDY.Location = New System.Drawing.Point(188, 29)
        Me.tbDY.Name = "tbDY"
        Me.tbDY.Size = New System.Drawing.Size(180, 20)
        Me.tbDY.TabIndex = 3
        '
        'lblDZ
        '
        Me.lblDZ.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.lblDZ.AutoSize = True
        Me.lblDZ.Location = New System.Drawing.Point(60, 58)
        Me.lblDZ.Name = "lblDZ"
        Me.lblDZ.Size = New System.Drawing.Size(122, 13)
        Me.lblDZ.TabIndex = 4
        Me.lblDZ.Text = "dZ (m):"
        '
        'tbDZ
        '
        Me.tbDZ.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tbDZ.Location = New System.Drawing.Point(188, 55)
        Me.tbDZ.Name = "tbDZ"
        Me.tbDZ.Size = New System.Drawing.Size(180, 20)
        Me.tbDZ.TabIndex = 5
        '
        'lblRX
        '
        Me.lblRX.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.lblRX.AutoSize = True
        Me.lblRX.Location = New System.Drawing.Point(60, 84)
        Me.lblRX.Name = "lblRX"
        Me.lblRX.Size = New System.Drawing.Size(122, 13)
        Me.lblRX.TabIndex = 6
        Me.lblRX.Text = "rX (sec):"
        '
        'tbRX
        '
        Me.tbRX.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tbRX.Location = New System.Drawing.Point(188, 81)
        Me.tbRX.Name = "tbRX"
        Me.tbRX.Size = New System.Drawing.Size(180, 20)
        Me.tbRX.TabIndex = 7
        '
        'lblRY
        '
        Me.lblRY.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.lblRY.AutoSize = True
        Me.lblRY.Location = New System.Drawing.Point(60, 110)
        Me.lblRY.Name = "lblRY"
        Me.lblRY.Size = New System.Drawing.Size(122, 13)
        Me.lblRY.TabIndex = 8
        Me.lblRY.Text = "rY (sec):"
        '
        'tbRY
        '
        Me.tbRY.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tbRY.Location = New System.Drawing.Point(188, 107)
        Me.tbRY.Name = "tbRY"
        Me.tbRY.Size = New System.Drawing.Size(180, 20)
        Me.tbRY.TabIndex = 9
        '
        'lblRZ
        '
        Me.lblRZ.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.lblRZ.AutoSize = True
        Me.lblRZ.Location = New System.Drawing.Point(60, 136)
        Me.lblRZ.Name = "lblRZ"
        Me.lblRZ.Size = New System.Drawing.Size(122, 13)
        Me.lblRZ.TabIndex = 10
        Me.lblRZ.Text = "rZ (sec):"
        '
        'tbRZ
        '
        Me.tbRZ.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tbRZ.Location = New System.Drawing.Point(188, 133)
        Me.tbRZ.Name = "tbRZ"
        Me.tbRZ.Size = New System.Drawing.Size(180, 20)
        Me.tbRZ.TabIndex = 11
        '
        'lblScale
        '
        Me.lblScale.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.lblScale.AutoSize = True
        Me.lblScale.Location = New System.Drawing.Point(60, 162)
        Me.lblScale.Name = "lblScale"
        Me.lblScale.Size = New System.Drawing.Size(122, 13)
        Me.lblScale.TabIndex = 12
        Me.lblScale.Text = "Scale difference (ppm):"
        '
        'tbScale
        '
        Me.tbScale.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tbScale.Location = New System.Drawing.Point(188, 159)
        Me.tbScale.Name = "tbScale"
        Me.tbScale.Size = New System.Drawing.Size(180, 20)
        Me.tbScale.TabIndex = 13
        '
        'lblXp
        '
        Me.lblXp.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.lblXp.AutoSize = True
        Me.lblXp.Location = New System.Drawing.Point(60, 188)
        Me.lblXp.Name = "lblXp"
        Me.lblXp.Size = New System.Drawing.Size(122, 13)
        Me.lblXp.TabIndex = 14
        Me.lblXp.Text = "Xp (m):"
        '
        'tbXp
        '
        Me.tbXp.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tbXp.Location = New System.Drawing.Point(188, 185)
        Me.tbXp.Name = "tbXp"
        Me.tbXp.Size = New System.Drawing.Size(180, 20)
        Me.tbXp.TabIndex = 15
        '
        'lblYp
        '
        Me.lblYp.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.lblYp.AutoSize = True
        Me.lblYp.Location = New System.Drawing.Point(60, 214)
        Me.lblYp.Name = "lblYp"
        Me.lblYp.Size = New System.Drawing.Size(122, 13)
        Me.lblYp.TabIndex = 16
        Me.lblYp.Text = "Yp (m):"
        '
        'tbYp
        '
        Me.tbYp.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tbYp.Location = New System.Drawing.Point(188, 211)
        Me.tbYp.Name = "tbYp"
        Me.tbYp.Size = New System.Drawing.Size(180, 20)
        Me.tbYp.TabIndex = 17
        '
        'lblZp
        '
        Me.lblZp.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.lblZp.AutoSize = True
        Me.lblZp.Location = New System.Drawing.Point(60, 240)
        Me.lblZp.Name = "lblZp"
        Me.lblZp.Size = New System.Drawing.Size(122, 13)
        Me.lblZp.TabIndex = 18
        Me.lblZp.Text = "Zp (m):"
        '
        'tbZp
        '
        Me.tbZp.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tbZp.Location = New System.Drawing.Point(188, 237)
        Me.tbZp.Name = "tbZp"
        Me.tbZp.Size = New System.Drawing.Size(180, 20)
        Me.tbZp.TabIndex = 19
        '
        'frmConvParam
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(395, 355)
        Me.Controls.Add(Me.TableLayoutPanel2)
        Me.Controls.Add(Me.cbMethod)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmConvParam"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Datum Shift to WGS 84"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cbMethod As System.Windows.Forms.ComboBox
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lblDX As System.Windows.Forms.Label
    Friend WithEvents tbDX As System.Windows.Forms.TextBox
    Friend WithEvents lblDY As System.Windows.Forms.Label
    Friend WithEvents tbDY As System.Windows.Forms.TextBox
    Friend WithEvents lblDZ As System.Windows.Forms.Label
    Friend WithEvents tbDZ As System.Windows.Forms.TextBox
    Friend WithEvents lblRX As System.Windows.Forms.Label
    Friend WithEvents tbRX As System.Windows.Forms.TextBox
    Friend WithEvents lblRY As System.Windows.Forms.Label
    Friend WithEvents tbRY As System.Windows.Forms.TextBox
    Friend WithEvents lblRZ As System.Windows.Forms.Label
    Friend WithEvents tbRZ As System.Windows.Forms.TextBox
    Friend WithEvents lblScale As System.Windows.Forms.Label
    Friend WithEvents tbScale As System.Windows.Forms.TextBox
    Friend WithEvents lblXp As System.Windows.Forms.Label
    Friend WithEvents tbXp As System.Windows.Forms.TextBox
    Friend WithEvents lblYp As System.Windows.Forms.Label
    Friend WithEvents tbYp As System.Windows.Forms.TextBox
    Friend WithEvents lblZp As System.Windows.Forms.Label
    Friend WithEvents tbZp As System.Windows.Forms.TextBox

End Class
