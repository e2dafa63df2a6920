<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDist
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
        Me.GbCRS = New System.Windows.Forms.GroupBox()
        Me.SourceTable = New System.Windows.Forms.TableLayoutPanel()
        Me.lblSell = New System.Windows.Forms.Label()
        Me.btGeoIn = New System.Windows.Forms.Button()
        Me.btPrjIn = New System.Windows.Forms.Button()
        Me.lblSprj = New System.Windows.Forms.Label()
        Me.GbStartPoint = New System.Windows.Forms.GroupBox()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.CbAngleFmt1 = New System.Windows.Forms.ComboBox()
        Me.TbLon1 = New System.Windows.Forms.TextBox()
        Me.TbLat1 = New System.Windows.Forms.TextBox()
        Me.BtGeo1 = New System.Windows.Forms.Button()
        Me.BtPrj1 = New System.Windows.Forms.Button()
        Me.TbEast1 = New System.Windows.Forms.TextBox()
        Me.TbNorth1 = New System.Windows.Forms.TextBox()
        Me.TbElev1g = New System.Windows.Forms.TextBox()
        Me.TbElev1p = New System.Windows.Forms.TextBox()
        Me.CbAngSign1 = New System.Windows.Forms.ComboBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.GbEndPoint = New System.Windows.Forms.GroupBox()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.CbAngleFmt2 = New System.Windows.Forms.ComboBox()
        Me.TbLon2 = New System.Windows.Forms.TextBox()
        Me.TbLat2 = New System.Windows.Forms.TextBox()
        Me.BtGeo2 = New System.Windows.Forms.Button()
        Me.BtPrj2 = New System.Windows.Forms.Button()
        Me.TbEast2 = New System.Windows.Forms.TextBox()
        Me.TbNorth2 = New System.Windows.Forms.TextBox()
        Me.TbElev2g = New System.Windows.Forms.TextBox()
        Me.TbElev2p = New System.Windows.Forms.TextBox()
        Me.CbAngSign2 = New System.Windows.Forms.ComboBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GbResults = New System.Windows.Forms.GroupBox()
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.LbKDist = New System.Windows.Forms.Label()
        Me.LbKAzi1 = New System.Windows.Forms.Label()
        Me.LbKAzi2 = New System.Windows.Forms.Label()
        Me.LbKm12 = New System.Windows.Forms.Label()
        Me.LbKMm12 = New System.Windows.Forms.Label()
        Me.LbKMm21 = New System.Windows.Forms.Label()
        Me.LbKSs12 = New System.Windows.Forms.Label()
        Me.LbVDist = New System.Windows.Forms.Label()
        Me.LbVAzi1 = New System.Windows.Forms.Label()
        Me.LbVAzi2 = New System.Windows.Forms.Label()
        Me.LbKa12 = New System.Windows.Forms.Label()
        Me.BtCompute = New System.Windows.Forms.Button()
        Me.GbCRS.SuspendLayout()
        Me.SourceTable.SuspendLayout()
        Me.GbStartPoint.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.GbEndPoint.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.GbResults.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'GbCRS
        '
        Me.GbCRS.Controls.Add(Me.SourceTable)
        Me.GbCRS.Location = New System.Drawing.Point(10, 10)
        Me.GbCRS.Margin = New System.Windows.Forms.Padding(10)
        Me.GbCRS.MinimumSize = New System.Drawing.Size(260, 120)
        Me.GbCRS.Name = "GbCRS"
        Me.GbCRS.Size = New System.Drawing.Size(532, 120)
        Me.GbCRS.TabIndex = 7
        Me.GbCRS.TabStop = False
        Me.GbCRS.Text = "Coordinate Reference System"
        '
        'SourceTable
        '
        Me.SourceTable.ColumnCount = 2
        Me.SourceTable.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.SourceTable.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.SourceTable.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.SourceTable.Controls.Add(Me.lblSell, 1, 0)
        Me.SourceTable.Controls.Add(Me.btGeoIn, 0, 0)
        Me.SourceTable.Controls.Add(Me.btPrjIn, 0, 1)
        Me.SourceTable.Controls.Add(Me.lblSprj, 1, 1)
        Me.SourceTable.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SourceTable.Location = New System.Drawing.Point(3, 16)
        Me.SourceTable.Margin = New System.Windows.Forms.Padding(5)
        Me.SourceTable.MinimumSize = New System.Drawing.Size(240, 98)
        Me.SourceTable.Name = "SourceTable"
        Me.SourceTable.RowCount = 3
        Me.SourceTable.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 48.0!))
        Me.SourceTable.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 48.0!))
        Me.SourceTable.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.SourceTable.Size = New System.Drawing.Size(526, 101)
        Me.SourceTable.TabIndex = 5
        '
        'lblSell
        '
        Me.lblSell.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSell.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblSell.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSell.Location = New System.Drawing.Point(51, 1)
        Me.lblSell.Margin = New System.Windows.Forms.Padding(1)
        Me.lblSell.Name = "lblSell"
        Me.lblSell.Size = New System.Drawing.Size(474, 46)
        Me.lblSell.TabIndex = 7
        Me.lblSell.Text = "Source Ellipsoid"
        Me.lblSell.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btGeoIn
        '
        Me.btGeoIn.BackColor = System.Drawing.SystemColors.Control
        Me.btGeoIn.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btGeoIn.FlatAppearance.BorderSize = 0
        Me.btGeoIn.Image = My.Resources.Resources.setgeo_32
        Me.btGeoIn.Location = New System.Drawing.Point(1, 1)
        Me.btGeoIn.Margin = New System.Windows.Forms.Padding(1)
        Me.btGeoIn.Name = "btGeoIn"
        Me.btGeoIn.Size = New System.Drawing.Size(48, 46)
        Me.btGeoIn.TabIndex = 0
        Me.btGeoIn.UseVisualStyleBackColor = False
        '
        'btPrjIn
        '
        Me.btPrjIn.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btPrjIn.Image = My.Resources.Resources.setprj_32
        Me.btPrjIn.Location = New System.Drawing.Point(1, 49)
        Me.btPrjIn.Margin = New System.Windows.Forms.Padding(1)
        Me.btPrjIn.Name = "btPrjIn"
        Me.btPrjIn.Size = New System.Drawing.Size(48, 46)
        Me.btPrjIn.TabIndex = 1
        Me.btPrjIn.UseVisualStyleBackColor = True
        '
        'lblSprj
        '
        Me.lblSprj.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSprj.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblSprj.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSprj.Location = New System.Drawing.Point(51, 49)
        Me.lblSprj.Margin = New System.Windows.Forms.Padding(1)
        Me.lblSprj.Name = "lblSprj"
        Me.lblSprj.Size = New System.Drawing.Size(474, 46)
        Me.lblSprj.TabIndex = 14
        Me.lblSprj.Text = "Source Projection"
        Me.lblSprj.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GbStartPoint
        '
        Me.GbStartPoint.Controls.Add(Me.TableLayoutPanel1)
        Me.GbStartPoint.Location = New System.Drawing.Point(10, 135)
        Me.GbStartPoint.Margin = New System.Windows.Forms.Padding(10)
        Me.GbStartPoint.MinimumSize = New System.Drawing.Size(260, 190)
        Me.GbStartPoint.Name = "GbStartPoint"
        Me.GbStartPoint.Size = New System.Drawing.Size(260, 231)
        Me.GbStartPoint.TabIndex = 8
        Me.GbStartPoint.TabStop = False
        Me.GbStartPoint.Text = "Start Point Coordinates"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 3
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 18.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 62.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.CbAngleFmt1, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.TbLon1, 2, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.TbLat1, 2, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.BtGeo1, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.BtPrj1, 0, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.TbEast1, 2, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.TbNorth1, 2, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.TbElev1g, 2, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.TbElev1p, 2, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.CbAngSign1, 2, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Label13, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Label14, 1, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.Label15, 1, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.Label16, 1, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.Label17, 1, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.Label18, 1, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.Label3, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label11, 0, 1)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(3, 16)
        Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(5)
        Me.TableLayoutPanel1.MinimumSize = New System.Drawing.Size(240, 184)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 9
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(254, 212)
        Me.TableLayoutPanel1.TabIndex = 5
        '
        'CbAngleFmt1
        '
        Me.CbAngleFmt1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CbAngleFmt1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbAngleFmt1.DropDownWidth = 120
        Me.CbAngleFmt1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CbAngleFmt1.FormattingEnabled = True
        Me.CbAngleFmt1.Items.AddRange(New Object() {"dd:mm:ss.0000", "dd:mm.000000", "dd.000000000", "dd°mm'ss.0000""", "dd°mm.000000'", "dd.000000000°", "Radians"})
        Me.CbAngleFmt1.Location = New System.Drawing.Point(98, 3)
        Me.CbAngleFmt1.Name = "CbAngleFmt1"
        Me.CbAngleFmt1.Size = New System.Drawing.Size(153, 23)
        Me.CbAngleFmt1.TabIndex = 2
        '
        'TbLon1
        '
        Me.TbLon1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TbLon1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TbLon1.Location = New System.Drawing.Point(98, 59)
        Me.TbLon1.Name = "TbLon1"
        Me.TbLon1.Size = New System.Drawing.Size(153, 21)
        Me.TbLon1.TabIndex = 2
        '
        'TbLat1
        '
        Me.TbLat1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TbLat1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TbLat1.Location = New System.Drawing.Point(98, 85)
        Me.TbLat1.Name = "TbLat1"
        Me.TbLat1.Size = New System.Drawing.Size(153, 21)
        Me.TbLat1.TabIndex = 3
        '
        'BtGeo1
        '
        Me.BtGeo1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtGeo1.Image = My.Resources.Resources.arrow_green
        Me.BtGeo1.Location = New System.Drawing.Point(1, 57)
        Me.BtGeo1.Margin = New System.Windows.Forms.Padding(1)
        Me.BtGeo1.Name = "BtGeo1"
        Me.TableLayoutPanel1.SetRowSpan(Me.BtGeo1, 3)
        Me.BtGeo1.Size = New System.Drawing.Size(48, 76)
        Me.BtGeo1.TabIndex = 12
        Me.BtGeo1.TabStop = False
        Me.BtGeo1.UseVisualStyleBackColor = True
        '
        'BtPrj1
        '
        Me.BtPrj1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtPrj1.Image = My.Resources.Resources.arrow_grey
        Me.BtPrj1.Location = New System.Drawing.Point(1, 135)
        Me.BtPrj1.Margin = New System.Windows.Forms.Padding(1)
        Me.BtPrj1.Name = "BtPrj1"
        Me.TableLayoutPanel1.SetRowSpan(Me.BtPrj1, 3)
        Me.BtPrj1.Size = New System.Drawing.Size(48, 76)
        Me.BtPrj1.TabIndex = 15
        Me.BtPrj1.TabStop = False
        Me.BtPrj1.UseVisualStyleBackColor = True
        '
        'TbEast1
        '
        Me.TbEast1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TbEast1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TbEast1.Location = New System.Drawing.Point(98, 137)
        Me.TbEast1.Name = "TbEast1"
        Me.TbEast1.Size = New System.Drawing.Size(153, 21)
        Me.TbEast1.TabIndex = 6
        '
        'TbNorth1
        '
        Me.TbNorth1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TbNorth1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TbNorth1.Location = New System.Drawing.Point(98, 163)
        Me.TbNorth1.Name = "TbNorth1"
        Me.TbNorth1.Size = New System.Drawing.Size(153, 21)
        Me.TbNorth1.TabIndex = 7
        '
        'TbElev1g
        '
        Me.TbElev1g.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TbElev1g.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TbElev1g.Location = New System.Drawing.Point(98, 111)
        Me.TbElev1g.Name = "TbElev1g"
        Me.TbElev1g.Size = New System.Drawing.Size(153, 21)
        Me.TbElev1g.TabIndex = 4
        '
        'TbElev1p
        '
        Me.TbElev1p.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TbElev1p.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TbElev1p.Location = New System.Drawing.Point(98, 189)
        Me.TbElev1p.Name = "TbElev1p"
        Me.TbElev1p.Size = New System.Drawing.Size(153, 21)
        Me.TbElev1p.TabIndex = 8
        '
        'CbAngSign1
        '
        Me.CbAngSign1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CbAngSign1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbAngSign1.DropDownWidth = 120
        Me.CbAngSign1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CbAngSign1.FormattingEnabled = True
        Me.CbAngSign1.Items.AddRange(New Object() {"Plus/Minus", "Prefix", "Suffix"})
        Me.CbAngSign1.Location = New System.Drawing.Point(98, 31)
        Me.CbAngSign1.Name = "CbAngSign1"
        Me.CbAngSign1.Size = New System.Drawing.Size(153, 23)
        Me.CbAngSign1.TabIndex = 23
        '
        'Label13
        '
        Me.Label13.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(57, 60)
        Me.Label13.Margin = New System.Windows.Forms.Padding(0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(38, 17)
        Me.Label13.TabIndex = 24
        Me.Label13.Text = "E/W:"
        '
        'Label14
        '
        Me.Label14.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(60, 86)
        Me.Label14.Margin = New System.Windows.Forms.Padding(0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(35, 17)
        Me.Label14.TabIndex = 25
        Me.Label14.Text = "N/S:"
        '
        'Label15
        '
        Me.Label15.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(74, 112)
        Me.Label15.Margin = New System.Windows.Forms.Padding(0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(21, 17)
        Me.Label15.TabIndex = 26
        Me.Label15.Text = "Z:"
        '
        'Label16
        '
        Me.Label16.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(57, 138)
        Me.Label16.Margin = New System.Windows.Forms.Padding(0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(38, 17)
        Me.Label16.TabIndex = 27
        Me.Label16.Text = "E/W:"
        '
        'Label17
        '
        Me.Label17.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(60, 164)
        Me.Label17.Margin = New System.Windows.Forms.Padding(0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(35, 17)
        Me.Label17.TabIndex = 28
        Me.Label17.Text = "N/S:"
        '
        'Label18
        '
        Me.Label18.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(74, 190)
        Me.Label18.Margin = New System.Windows.Forms.Padding(0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(21, 17)
        Me.Label18.TabIndex = 29
        Me.Label18.Text = "Z:"
        '
        'Label3
        '
        Me.Label3.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label3.AutoSize = True
        Me.TableLayoutPanel1.SetColumnSpan(Me.Label3, 2)
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(39, 5)
        Me.Label3.Margin = New System.Windows.Forms.Padding(0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(56, 17)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Format:"
        '
        'Label11
        '
        Me.Label11.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label11.AutoSize = True
        Me.TableLayoutPanel1.SetColumnSpan(Me.Label11, 2)
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(55, 33)
        Me.Label11.Margin = New System.Windows.Forms.Padding(0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(40, 17)
        Me.Label11.TabIndex = 22
        Me.Label11.Text = "Sign:"
        '
        'GbEndPoint
        '
        Me.GbEndPoint.Controls.Add(Me.TableLayoutPanel2)
        Me.GbEndPoint.Location = New System.Drawing.Point(282, 135)
        Me.GbEndPoint.Margin = New System.Windows.Forms.Padding(10)
        Me.GbEndPoint.MinimumSize = New System.Drawing.Size(260, 190)
        Me.GbEndPoint.Name = "GbEndPoint"
        Me.GbEndPoint.Size = New System.Drawing.Size(260, 231)
        Me.GbEndPoint.TabIndex = 9
        Me.GbEndPoint.TabStop = False
        Me.GbEndPoint.Text = "End Point Coordinates"
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 3
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 18.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 62.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.CbAngleFmt2, 2, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.TbLon2, 2, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.TbLat2, 2, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.BtGeo2, 0, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.BtPrj2, 0, 5)
        Me.TableLayoutPanel2.Controls.Add(Me.TbEast2, 2, 5)
        Me.TableLayoutPanel2.Controls.Add(Me.TbNorth2, 2, 6)
        Me.TableLayoutPanel2.Controls.Add(Me.TbElev2g, 2, 4)
        Me.TableLayoutPanel2.Controls.Add(Me.TbElev2p, 2, 7)
        Me.TableLayoutPanel2.Controls.Add(Me.CbAngSign2, 2, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.Label19, 1, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.Label20, 1, 5)
        Me.TableLayoutPanel2.Controls.Add(Me.Label21, 1, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.Label22, 1, 6)
        Me.TableLayoutPanel2.Controls.Add(Me.Label23, 1, 4)
        Me.TableLayoutPanel2.Controls.Add(Me.Label24, 1, 7)
        Me.TableLayoutPanel2.Controls.Add(Me.Label12, 0, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.Label1, 0, 0)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(3, 16)
        Me.TableLayoutPanel2.Margin = New System.Windows.Forms.Padding(5)
        Me.TableLayoutPanel2.MinimumSize = New System.Drawing.Size(240, 184)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 9
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(254, 212)
        Me.TableLayoutPanel2.TabIndex = 5
        '
        'CbAngleFmt2
        '
        Me.CbAngleFmt2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CbAngleFmt2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbAngleFmt2.DropDownWidth = 120
        Me.CbAngleFmt2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CbAngleFmt2.FormattingEnabled = True
        Me.CbAngleFmt2.Items.AddRange(New Object() {"dd:mm:ss.0000", "dd:mm.000000", "dd.000000000", "dd°mm'ss.0000""", "dd°mm.000000'", "dd.000000000°", "Radians"})
        Me.CbAngleFmt2.Location = New System.Drawing.Point(98, 3)
        Me.CbAngleFmt2.Name = "CbAngleFmt2"
        Me.CbAngleFmt2.Size = New System.Drawing.Size(153, 23)
        Me.CbAngleFmt2.TabIndex = 1
        '
        'TbLon2
        '
        Me.TbLon2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TbLon2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TbLon2.Location = New System.Drawing.Point(98, 59)
        Me.TbLon2.Name = "TbLon2"
        Me.TbLon2.Size = New System.Drawing.Size(153, 21)
        Me.TbLon2.TabIndex = 2
        '
        'TbLat2
        '
        Me.TbLat2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TbLat2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TbLat2.Location = New System.Drawing.Point(98, 85)
        Me.TbLat2.Name = "TbLat2"
        Me.TbLat2.Size = New System.Drawing.Size(153, 21)
        Me.TbLat2.TabIndex = 3
        '
        'BtGeo2
        '
        Me.BtGeo2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtGeo2.Image = My.Resources.Resources.arrow_green
        Me.BtGeo2.Location = New System.Drawing.Point(1, 57)
        Me.BtGeo2.Margin = New System.Windows.Forms.Padding(1)
        Me.BtGeo2.Name = "BtGeo2"
        Me.TableLayoutPanel2.SetRowSpan(Me.BtGeo2, 3)
        Me.BtGeo2.Size = New System.Drawing.Size(48, 76)
        Me.BtGeo2.TabIndex = 12
        Me.BtGeo2.TabStop = False
        Me.BtGeo2.UseVisualStyleBackColor = True
        '
        'BtPrj2
        '
        Me.BtPrj2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtPrj2.Image = My.Resources.Resources.arrow_grey
        Me.BtPrj2.Location = New System.Drawing.Point(1, 135)
        Me.BtPrj2.Margin = New System.Windows.Forms.Padding(1)
        Me.BtPrj2.Name = "BtPrj2"
        Me.TableLayoutPanel2.SetRowSpan(Me.BtPrj2, 3)
        Me.BtPrj2.Size = New System.Drawing.Size(48, 76)
        Me.BtPrj2.TabIndex = 15
        Me.BtPrj2.TabStop = False
        Me.BtPrj2.UseVisualStyleBackColor = True
        '
        'TbEast2
        '
        Me.TbEast2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TbEast2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TbEast2.Location = New System.Drawing.Point(98, 137)
        Me.TbEast2.Name = "TbEast2"
        Me.TbEast2.Size = New System.Drawing.Size(153, 21)
        Me.TbEast2.TabIndex = 6
        '
        'TbNorth2
        '
        Me.TbNorth2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TbNorth2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TbNorth2.Location = New System.Drawing.Point(98, 163)
        Me.TbNorth2.Name = "TbNorth2"
        Me.TbNorth2.Size = New System.Drawing.Size(153, 21)
        Me.TbNorth2.TabIndex = 7
        '
        'TbElev2g
        '
        Me.TbElev2g.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TbElev2g.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TbElev2g.Location = New System.Drawing.Point(98, 111)
        Me.TbElev2g.Name = "TbElev2g"
        Me.TbElev2g.Size = New System.Drawing.Size(153, 21)
        Me.TbElev2g.TabIndex = 4
        '
        'TbElev2p
        '
        Me.TbElev2p.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TbElev2p.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TbElev2p.Location = New System.Drawing.Point(98, 189)
        Me.TbElev2p.Name = "TbElev2p"
        Me.TbElev2p.Size = New System.Drawing.Size(153, 21)
        Me.TbElev2p.TabIndex = 8
        '
        'CbAngSign2
        '
        Me.CbAngSign2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CbAngSign2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbAngSign2.DropDownWidth = 120
        Me.CbAngSign2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CbAngSign2.FormattingEnabled = True
        Me.CbAngSign2.Items.AddRange(New Object() {"Plus/Minus", "Prefix", "Suffix"})
        Me.CbAngSign2.Location = New System.Drawing.Point(98, 31)
        Me.CbAngSign2.Name = "CbAngSign2"
        Me.CbAngSign2.Size = New System.Drawing.Size(153, 23)
        Me.CbAngSign2.TabIndex = 24
        '
        'Label19
        '
        Me.Label19.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(57, 60)
        Me.Label19.Margin = New System.Windows.Forms.Padding(0)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(38, 17)
        Me.Label19.TabIndex = 26
        Me.Label19.Text = "E/W:"
        '
        'Label20
        '
        Me.Label20.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(57, 138)
        Me.Label20.Margin = New System.Windows.Forms.Padding(0)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(38, 17)
        Me.Label20.TabIndex = 27
        Me.Label20.Text = "E/W:"
        '
        'Label21
        '
        Me.Label21.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(60, 86)
        Me.Label21.Margin = New System.Windows.Forms.Padding(0)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(35, 17)
        Me.Label21.TabIndex = 28
        Me.Label21.Text = "N/S:"
        '
        'Label22
        '
        Me.Label22.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(60, 164)
        Me.Label22.Margin = New System.Windows.Forms.Padding(0)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(35, 17)
        Me.Label22.TabIndex = 29
        Me.Label22.Text = "N/S:"
        '
        'Label23
        '
        Me.Label23.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(74, 112)
        Me.Label23.Margin = New System.Windows.Forms.Padding(0)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(21, 17)
        Me.Label23.TabIndex = 30
        Me.Label23.Text = "Z:"
        '
        'Label24
        '
        Me.Label24.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(74, 190)
        Me.Label24.Margin = New System.Windows.Forms.Padding(0)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(21, 17)
        Me.Label24.TabIndex = 31
        Me.Label24.Text = "Z:"
        '
        'Label12
        '
        Me.Label12.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label12.AutoSize = True
        Me.TableLayoutPanel2.SetColumnSpan(Me.Label12, 2)
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(55, 33)
        Me.Label12.Margin = New System.Windows.Forms.Padding(0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(40, 17)
        Me.Label12.TabIndex = 25
        Me.Label12.Text = "Sign:"
        '
        'Label1
        '
        Me.Label1.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label1.AutoSize = True
        Me.TableLayoutPanel2.SetColumnSpan(Me.Label1, 2)
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(39, 5)
        Me.Label1.Margin = New System.Windows.Forms.Padding(0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(56, 17)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Format:"
        '
        'GbResults
        '
        Me.GbResults.Controls.Add(Me.TableLayoutPanel3)
        Me.GbResults.Location = New System.Drawing.Point(10, 410)
        Me.GbResults.Name = "GbResults"
        Me.GbResults.Size = New System.Drawing.Size(532, 85)
        Me.GbResults.TabIndex = 10
        Me.GbResults.TabStop = False
        Me.GbResults.Text = "Results"
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.ColumnCount = 3
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel3.Controls.Add(Me.Label10, 0, 7)
        Me.TableLayoutPanel3.Controls.Add(Me.Label2, 0, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.Label4, 0, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.Label5, 0, 2)
        Me.TableLayoutPanel3.Controls.Add(Me.Label6, 0, 3)
        Me.TableLayoutPanel3.Controls.Add(Me.Label7, 0, 4)
        Me.TableLayoutPanel3.Controls.Add(Me.Label8, 0, 5)
        Me.TableLayoutPanel3.Controls.Add(Me.Label9, 0, 6)
        Me.TableLayoutPanel3.Controls.Add(Me.LbKDist, 1, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.LbKAzi1, 1, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.LbKAzi2, 1, 2)
        Me.TableLayoutPanel3.Controls.Add(Me.LbKm12, 1, 3)
        Me.TableLayoutPanel3.Controls.Add(Me.LbKMm12, 1, 4)
        Me.TableLayoutPanel3.Controls.Add(Me.LbKMm21, 1, 5)
        Me.TableLayoutPanel3.Controls.Add(Me.LbKSs12, 1, 6)
        Me.TableLayoutPanel3.Controls.Add(Me.LbVDist, 2, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.LbVAzi1, 2, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.LbVAzi2, 2, 2)
        Me.TableLayoutPanel3.Controls.Add(Me.LbKa12, 1, 7)
        Me.TableLayoutPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(3, 16)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 8
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 22.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 22.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 22.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 22.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 22.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 22.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 22.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(526, 66)
        Me.TableLayoutPanel3.TabIndex = 0
        '
        'Label10
        '
        Me.Label10.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(63, 154)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(109, 13)
        Me.Label10.TabIndex = 17
        Me.Label10.Text = "Arc Length (degrees):"
        '
        'Label2
        '
        Me.Label2.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(120, 4)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(52, 13)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Distance:"
        '
        'Label4
        '
        Me.Label4.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(122, 26)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(50, 13)
        Me.Label4.TabIndex = 1
        Me.Label4.Text = "Azimut 1:"
        '
        'Label5
        '
        Me.Label5.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(122, 48)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(50, 13)
        Me.Label5.TabIndex = 2
        Me.Label5.Text = "Azimut 2:"
        '
        'Label6
        '
        Me.Label6.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(22, 70)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(150, 13)
        Me.Label6.TabIndex = 3
        Me.Label6.Text = "Reduced Length of Geodesic:"
        '
        'Label7
        '
        Me.Label7.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(69, 92)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(103, 13)
        Me.Label7.TabIndex = 4
        Me.Label7.Text = "Geodesic Scale 1-2:"
        '
        'Label8
        '
        Me.Label8.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(69, 114)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(103, 13)
        Me.Label8.TabIndex = 5
        Me.Label8.Text = "Geodesic Scale 2-1:"
        '
        'Label9
        '
        Me.Label9.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(15, 136)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(157, 13)
        Me.Label9.TabIndex = 6
        Me.Label9.Text = "Area under the Geodesic (km2):"
        '
        'LbKDist
        '
        Me.LbKDist.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.LbKDist.AutoSize = True
        Me.LbKDist.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Strikeout, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LbKDist.Location = New System.Drawing.Point(246, 6)
        Me.LbKDist.Name = "LbKDist"
        Me.LbKDist.Size = New System.Drawing.Size(32, 9)
        Me.LbKDist.TabIndex = 7
        Me.LbKDist.Text = "LbKDist"
        '
        'LbKAzi1
        '
        Me.LbKAzi1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.LbKAzi1.AutoSize = True
        Me.LbKAzi1.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Strikeout, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LbKAzi1.Location = New System.Drawing.Point(246, 28)
        Me.LbKAzi1.Name = "LbKAzi1"
        Me.LbKAzi1.Size = New System.Drawing.Size(33, 9)
        Me.LbKAzi1.TabIndex = 8
        Me.LbKAzi1.Text = "LbKAzi1"
        '
        'LbKAzi2
        '
        Me.LbKAzi2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.LbKAzi2.AutoSize = True
        Me.LbKAzi2.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Strikeout, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LbKAzi2.Location = New System.Drawing.Point(246, 50)
        Me.LbKAzi2.Name = "LbKAzi2"
        Me.LbKAzi2.Size = New System.Drawing.Size(33, 9)
        Me.LbKAzi2.TabIndex = 9
        Me.LbKAzi2.Text = "LbKAzi2"
        '
        'LbKm12
        '
        Me.LbKm12.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.LbKm12.AutoSize = True
        Me.LbKm12.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Strikeout, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LbKm12.Location = New System.Drawing.Point(246, 72)
        Me.LbKm12.Name = "LbKm12"
        Me.LbKm12.Size = New System.Drawing.Size(33, 9)
        Me.LbKm12.TabIndex = 10
        Me.LbKm12.Text = "LbKm12"
        '
        'LbKMm12
        '
        Me.LbKMm12.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.LbKMm12.AutoSize = True
        Me.LbKMm12.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Strikeout, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LbKMm12.Location = New System.Drawing.Point(242, 94)
        Me.LbKMm12.Name = "LbKMm12"
        Me.LbKMm12.Size = New System.Drawing.Size(40, 9)
        Me.LbKMm12.TabIndex = 11
        Me.LbKMm12.Text = "LbKMm12"
        '
        'LbKMm21
        '
        Me.LbKMm21.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.LbKMm21.AutoSize = True
        Me.LbKMm21.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Strikeout, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LbKMm21.Location = New System.Drawing.Point(242, 116)
        Me.LbKMm21.Name = "LbKMm21"
        Me.LbKMm21.Size = New System.Drawing.Size(40, 9)
        Me.LbKMm21.TabIndex = 12
        Me.LbKMm21.Text = "LbKMm21"
        '
        'LbKSs12
        '
        Me.LbKSs12.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.LbKSs12.AutoSize = True
        Me.LbKSs12.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Strikeout, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LbKSs12.Location = New System.Drawing.Point(245, 138)
        Me.LbKSs12.Name = "LbKSs12"
        Me.LbKSs12.Size = New System.Drawing.Size(35, 9)
        Me.LbKSs12.TabIndex = 13
        Me.LbKSs12.Text = "LbKSs12"
        '
        'LbVDist
        '
        Me.LbVDist.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.LbVDist.AutoSize = True
        Me.LbVDist.Location = New System.Drawing.Point(416, 4)
        Me.LbVDist.Name = "LbVDist"
        Me.LbVDist.Size = New System.Drawing.Size(44, 13)
        Me.LbVDist.TabIndex = 14
        Me.LbVDist.Text = "LbVDist"
        '
        'LbVAzi1
        '
        Me.LbVAzi1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.LbVAzi1.AutoSize = True
        Me.LbVAzi1.Location = New System.Drawing.Point(415, 26)
        Me.LbVAzi1.Name = "LbVAzi1"
        Me.LbVAzi1.Size = New System.Drawing.Size(46, 13)
        Me.LbVAzi1.TabIndex = 15
        Me.LbVAzi1.Text = "LbVAzi1"
        '
        'LbVAzi2
        '
        Me.LbVAzi2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.LbVAzi2.AutoSize = True
        Me.LbVAzi2.Location = New System.Drawing.Point(415, 48)
        Me.LbVAzi2.Name = "LbVAzi2"
        Me.LbVAzi2.Size = New System.Drawing.Size(46, 13)
        Me.LbVAzi2.TabIndex = 16
        Me.LbVAzi2.Text = "LbVAzi2"
        '
        'LbKa12
        '
        Me.LbKa12.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.LbKa12.AutoSize = True
        Me.LbKa12.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Strikeout, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LbKa12.Location = New System.Drawing.Point(247, 156)
        Me.LbKa12.Name = "LbKa12"
        Me.LbKa12.Size = New System.Drawing.Size(30, 9)
        Me.LbKa12.TabIndex = 18
        Me.LbKa12.Text = "LbKa12"
        '
        'BtCompute
        '
        Me.BtCompute.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtCompute.Location = New System.Drawing.Point(10, 375)
        Me.BtCompute.Name = "BtCompute"
        Me.BtCompute.Size = New System.Drawing.Size(532, 30)
        Me.BtCompute.TabIndex = 11
        Me.BtCompute.Text = "Compute Distance"
        Me.BtCompute.UseVisualStyleBackColor = True
        '
        'frmDist
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(554, 507)
        Me.Controls.Add(Me.BtCompute)
        Me.Controls.Add(Me.GbResults)
        Me.Controls.Add(Me.GbEndPoint)
        Me.Controls.Add(Me.GbStartPoint)
        Me.Controls.Add(Me.GbCRS)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "frmDist"
        Me.Text = "frmDist"
        Me.GbCRS.ResumeLayout(False)
        Me.SourceTable.ResumeLayout(False)
        Me.GbStartPoint.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.GbEndPoint.ResumeLayout(False)
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        Me.GbResults.ResumeLayout(False)
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.TableLayoutPanel3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GbCRS As System.Windows.Forms.GroupBox
    Friend WithEvents SourceTable As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lblSell As System.Windows.Forms.Label
    Friend WithEvents btGeoIn As System.Windows.Forms.Button
    Friend WithEvents btPrjIn As System.Windows.Forms.Button
    Friend WithEvents lblSprj As System.Windows.Forms.Label
    Friend WithEvents GbStartPoint As System.Windows.Forms.GroupBox
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents CbAngleFmt1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TbLon1 As System.Windows.Forms.TextBox
    Friend WithEvents TbLat1 As System.Windows.Forms.TextBox
    Friend WithEvents BtGeo1 As System.Windows.Forms.Button
    Friend WithEvents BtPrj1 As System.Windows.Forms.Button
    Friend WithEvents TbEast1 As System.Windows.Forms.TextBox
    Friend WithEvents TbNorth1 As System.Windows.Forms.TextBox
    Friend WithEvents TbElev1g As System.Windows.Forms.TextBox
    Friend WithEvents TbElev1p As System.Windows.Forms.TextBox
    Friend WithEvents GbEndPoint As System.Windows.Forms.GroupBox
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents CbAngleFmt2 As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TbLon2 As System.Windows.Forms.TextBox
    Friend WithEvents TbLat2 As System.Windows.Forms.TextBox
    Friend WithEvents BtGeo2 As System.Windows.Forms.Button
    Friend WithEvents BtPrj2 As System.Windows.Forms.Button
    Friend WithEvents TbEast2 As System.Windows.Forms.TextBox
    Friend WithEvents TbNorth2 As System.Windows.Forms.TextBox
    Friend WithEvents TbElev2g As System.Windows.Forms.TextBox
    Friend WithEvents TbElev2p As System.Windows.Forms.TextBox
    Friend WithEvents GbResults As System.Windows.Forms.GroupBox
    Friend WithEvents TableLayoutPanel3 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents BtCompute As System.Windows.Forms.Button
    Friend WithEvents LbKDist As System.Windows.Forms.Label
    Friend WithEvents LbKAzi1 As System.Windows.Forms.Label
    Friend WithEvents LbKAzi2 As System.Windows.Forms.Label
    Friend WithEvents LbKm12 As System.Windows.Forms.Label
    Friend WithEvents LbKMm12 As System.Windows.Forms.Label
    Friend WithEvents LbKMm21 As System.Windows.Forms.Label
    Friend WithEvents LbKSs12 As System.Windows.Forms.Label
    Friend WithEvents LbVDist As System.Windows.Forms.Label
    Friend WithEvents LbVAzi1 As System.Windows.Forms.Label
    Friend WithEvents LbVAzi2 As System.Windows.Forms.Label
    Friend WithEvents LbKa12 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents CbAngSign1 As System.Windows.Forms.ComboBox
    Friend WithEvents CbAngSign2 As System.Windows.Forms.ComboBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
End Class
