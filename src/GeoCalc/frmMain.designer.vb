<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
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
        Me.components = New System.ComponentModel.Container()
        Me.btGeoIn = New System.Windows.Forms.Button()
        Me.cbSAfmt = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.SourceTable = New System.Windows.Forms.TableLayoutPanel()
        Me.lblSell = New System.Windows.Forms.Label()
        Me.tbSGeoLon = New System.Windows.Forms.TextBox()
        Me.tbSGeoLat = New System.Windows.Forms.TextBox()
        Me.btSgeo = New System.Windows.Forms.Button()
        Me.btPrjIn = New System.Windows.Forms.Button()
        Me.lblSprj = New System.Windows.Forms.Label()
        Me.btSprj = New System.Windows.Forms.Button()
        Me.tbSPrjLon = New System.Windows.Forms.TextBox()
        Me.tbSPrjLat = New System.Windows.Forms.TextBox()
        Me.tbSGelev = New System.Windows.Forms.TextBox()
        Me.tbSPelev = New System.Windows.Forms.TextBox()
        Me.btSrcConv = New System.Windows.Forms.Button()
        Me.lblSxyz = New System.Windows.Forms.Label()
        Me.lblSrcParam = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.CbSrcSign = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.lblTell = New System.Windows.Forms.Label()
        Me.btGeoOut = New System.Windows.Forms.Button()
        Me.cbTAfmt = New System.Windows.Forms.ComboBox()
        Me.tbTGeoLon = New System.Windows.Forms.TextBox()
        Me.tbTGeoLat = New System.Windows.Forms.TextBox()
        Me.btPrjOut = New System.Windows.Forms.Button()
        Me.lblTprj = New System.Windows.Forms.Label()
        Me.tbTPrjLon = New System.Windows.Forms.TextBox()
        Me.tbTPrjLat = New System.Windows.Forms.TextBox()
        Me.tbTGelev = New System.Windows.Forms.TextBox()
        Me.tbTPelev = New System.Windows.Forms.TextBox()
        Me.lblTxyz = New System.Windows.Forms.Label()
        Me.btTgtConv = New System.Windows.Forms.Button()
        Me.lblTgtParam = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.CbTgtSign = New System.Windows.Forms.ComboBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BatchConvItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TsEllDist = New System.Windows.Forms.ToolStripMenuItem()
        Me.SourceDatumToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SourceLoadItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SourceSaveItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TargetDatumToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TargetLoadItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TargetSaveItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.QuickGuideToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.StatusXYZ = New System.Windows.Forms.ToolStripStatusLabel()
        Me.StatusLL = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.SourceTable.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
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
        'cbSAfmt
        '
        Me.cbSAfmt.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cbSAfmt.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSAfmt.DropDownWidth = 120
        Me.cbSAfmt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbSAfmt.FormattingEnabled = True
        Me.cbSAfmt.Items.AddRange(New Object() {"dd:mm:ss.0000", "dd:mm.000000", "dd.000000000", "dd°mm'ss.0000""", "dd°mm.000000'", "dd.000000000°", "Radians"})
        Me.cbSAfmt.Location = New System.Drawing.Point(93, 51)
        Me.cbSAfmt.Name = "cbSAfmt"
        Me.cbSAfmt.Size = New System.Drawing.Size(158, 23)
        Me.cbSAfmt.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label1.AutoSize = True
        Me.SourceTable.SetColumnSpan(Me.Label1, 2)
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(34, 53)
        Me.Label1.Margin = New System.Windows.Forms.Padding(0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(56, 17)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Format:"
        '
        'SourceTable
        '
        Me.SourceTable.ColumnCount = 3
        Me.SourceTable.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.SourceTable.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.0!))
        Me.SourceTable.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 64.0!))
        Me.SourceTable.Controls.Add(Me.lblSell, 1, 0)
        Me.SourceTable.Controls.Add(Me.btGeoIn, 0, 0)
        Me.SourceTable.Controls.Add(Me.cbSAfmt, 2, 1)
        Me.SourceTable.Controls.Add(Me.tbSGeoLon, 2, 3)
        Me.SourceTable.Controls.Add(Me.tbSGeoLat, 2, 4)
        Me.SourceTable.Controls.Add(Me.btSgeo, 0, 3)
        Me.SourceTable.Controls.Add(Me.btPrjIn, 0, 7)
        Me.SourceTable.Controls.Add(Me.lblSprj, 1, 7)
        Me.SourceTable.Controls.Add(Me.btSprj, 0, 8)
        Me.SourceTable.Controls.Add(Me.tbSPrjLon, 2, 8)
        Me.SourceTable.Controls.Add(Me.tbSPrjLat, 2, 9)
        Me.SourceTable.Controls.Add(Me.tbSGelev, 2, 5)
        Me.SourceTable.Controls.Add(Me.tbSPelev, 2, 10)
        Me.SourceTable.Controls.Add(Me.btSrcConv, 0, 11)
        Me.SourceTable.Controls.Add(Me.lblSxyz, 0, 6)
        Me.SourceTable.Controls.Add(Me.lblSrcParam, 1, 11)
        Me.SourceTable.Controls.Add(Me.Label1, 0, 1)
        Me.SourceTable.Controls.Add(Me.Label2, 0, 2)
        Me.SourceTable.Controls.Add(Me.CbSrcSign, 2, 2)
        Me.SourceTable.Controls.Add(Me.Label3, 1, 3)
        Me.SourceTable.Controls.Add(Me.Label4, 1, 8)
        Me.SourceTable.Controls.Add(Me.Label5, 1, 4)
        Me.SourceTable.Controls.Add(Me.Label7, 1, 9)
        Me.SourceTable.Controls.Add(Me.Label6, 1, 5)
        Me.SourceTable.Controls.Add(Me.Label8, 1, 10)
        Me.SourceTable.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SourceTable.Location = New System.Drawing.Point(3, 16)
        Me.SourceTable.Margin = New System.Windows.Forms.Padding(5)
        Me.SourceTable.MinimumSize = New System.Drawing.Size(240, 220)
        Me.SourceTable.Name = "SourceTable"
        Me.SourceTable.RowCount = 13
        Me.SourceTable.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 48.0!))
        Me.SourceTable.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.SourceTable.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.SourceTable.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.SourceTable.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.SourceTable.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.SourceTable.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.SourceTable.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 48.0!))
        Me.SourceTable.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.SourceTable.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.SourceTable.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.SourceTable.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 70.0!))
        Me.SourceTable.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.SourceTable.Size = New System.Drawing.Size(254, 401)
        Me.SourceTable.TabIndex = 5
        '
        'lblSell
        '
        Me.lblSell.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SourceTable.SetColumnSpan(Me.lblSell, 2)
        Me.lblSell.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblSell.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSell.Location = New System.Drawing.Point(51, 1)
        Me.lblSell.Margin = New System.Windows.Forms.Padding(1)
        Me.lblSell.MaximumSize = New System.Drawing.Size(202, 46)
        Me.lblSell.Name = "lblSell"
        Me.lblSell.Size = New System.Drawing.Size(202, 46)
        Me.lblSell.TabIndex = 7
        Me.lblSell.Text = "Source Ellipsoid"
        Me.lblSell.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbSGeoLon
        '
        Me.tbSGeoLon.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tbSGeoLon.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbSGeoLon.Location = New System.Drawing.Point(93, 107)
        Me.tbSGeoLon.Name = "tbSGeoLon"
        Me.tbSGeoLon.Size = New System.Drawing.Size(158, 21)
        Me.tbSGeoLon.TabIndex = 2
        '
        'tbSGeoLat
        '
        Me.tbSGeoLat.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tbSGeoLat.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbSGeoLat.Location = New System.Drawing.Point(93, 133)
        Me.tbSGeoLat.Name = "tbSGeoLat"
        Me.tbSGeoLat.Size = New System.Drawing.Size(158, 21)
        Me.tbSGeoLat.TabIndex = 3
        '
        'btSgeo
        '
        Me.btSgeo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btSgeo.Image = My.Resources.Resources.arrow_green
        Me.btSgeo.Location = New System.Drawing.Point(1, 105)
        Me.btSgeo.Margin = New System.Windows.Forms.Padding(1)
        Me.btSgeo.Name = "btSgeo"
        Me.SourceTable.SetRowSpan(Me.btSgeo, 3)
        Me.btSgeo.Size = New System.Drawing.Size(48, 76)
        Me.btSgeo.TabIndex = 12
        Me.btSgeo.TabStop = False
        Me.btSgeo.UseVisualStyleBackColor = True
        '
        'btPrjIn
        '
        Me.btPrjIn.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btPrjIn.Image = My.Resources.Resources.setprj_32
        Me.btPrjIn.Location = New System.Drawing.Point(1, 203)
        Me.btPrjIn.Margin = New System.Windows.Forms.Padding(1)
        Me.btPrjIn.Name = "btPrjIn"
        Me.btPrjIn.Size = New System.Drawing.Size(48, 46)
        Me.btPrjIn.TabIndex = 5
        Me.btPrjIn.UseVisualStyleBackColor = True
        '
        'lblSprj
        '
        Me.lblSprj.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SourceTable.SetColumnSpan(Me.lblSprj, 2)
        Me.lblSprj.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblSprj.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSprj.Location = New System.Drawing.Point(51, 203)
        Me.lblSprj.Margin = New System.Windows.Forms.Padding(1)
        Me.lblSprj.MaximumSize = New System.Drawing.Size(202, 46)
        Me.lblSprj.Name = "lblSprj"
        Me.lblSprj.Size = New System.Drawing.Size(202, 46)
        Me.lblSprj.TabIndex = 14
        Me.lblSprj.Text = "Source Projection"
        Me.lblSprj.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btSprj
        '
        Me.btSprj.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btSprj.Image = My.Resources.Resources.arrow_grey
        Me.btSprj.Location = New System.Drawing.Point(1, 251)
        Me.btSprj.Margin = New System.Windows.Forms.Padding(1)
        Me.btSprj.Name = "btSprj"
        Me.SourceTable.SetRowSpan(Me.btSprj, 3)
        Me.btSprj.Size = New System.Drawing.Size(48, 76)
        Me.btSprj.TabIndex = 15
        Me.btSprj.TabStop = False
        Me.btSprj.UseVisualStyleBackColor = True
        '
        'tbSPrjLon
        '
        Me.tbSPrjLon.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tbSPrjLon.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbSPrjLon.Location = New System.Drawing.Point(93, 253)
        Me.tbSPrjLon.Name = "tbSPrjLon"
        Me.tbSPrjLon.Size = New System.Drawing.Size(158, 21)
        Me.tbSPrjLon.TabIndex = 6
        '
        'tbSPrjLat
        '
        Me.tbSPrjLat.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tbSPrjLat.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbSPrjLat.Location = New System.Drawing.Point(93, 279)
        Me.tbSPrjLat.Name = "tbSPrjLat"
        Me.tbSPrjLat.Size = New System.Drawing.Size(158, 21)
        Me.tbSPrjLat.TabIndex = 7
        '
        'tbSGelev
        '
        Me.tbSGelev.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tbSGelev.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbSGelev.Location = New System.Drawing.Point(93, 159)
        Me.tbSGelev.Name = "tbSGelev"
        Me.tbSGelev.Size = New System.Drawing.Size(158, 21)
        Me.tbSGelev.TabIndex = 4
        '
        'tbSPelev
        '
        Me.tbSPelev.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tbSPelev.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbSPelev.Location = New System.Drawing.Point(93, 305)
        Me.tbSPelev.Name = "tbSPelev"
        Me.tbSPelev.Size = New System.Drawing.Size(158, 21)
        Me.tbSPelev.TabIndex = 8
        '
        'btSrcConv
        '
        Me.btSrcConv.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btSrcConv.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btSrcConv.Image = My.Resources.Resources.ConvParamB_32
        Me.btSrcConv.Location = New System.Drawing.Point(1, 329)
        Me.btSrcConv.Margin = New System.Windows.Forms.Padding(1)
        Me.btSrcConv.Name = "btSrcConv"
        Me.btSrcConv.Size = New System.Drawing.Size(48, 68)
        Me.btSrcConv.TabIndex = 25
        Me.btSrcConv.Text = "Wgs84"
        Me.btSrcConv.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btSrcConv.UseVisualStyleBackColor = True
        '
        'lblSxyz
        '
        Me.lblSxyz.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblSxyz.AutoSize = True
        Me.SourceTable.SetColumnSpan(Me.lblSxyz, 3)
        Me.lblSxyz.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSxyz.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblSxyz.Location = New System.Drawing.Point(3, 185)
        Me.lblSxyz.Name = "lblSxyz"
        Me.lblSxyz.Size = New System.Drawing.Size(33, 13)
        Me.lblSxyz.TabIndex = 24
        Me.lblSxyz.Text = "X Y Z"
        '
        'lblSrcParam
        '
        Me.lblSrcParam.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblSrcParam.AutoSize = True
        Me.SourceTable.SetColumnSpan(Me.lblSrcParam, 2)
        Me.lblSrcParam.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSrcParam.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblSrcParam.Location = New System.Drawing.Point(53, 356)
        Me.lblSrcParam.MaximumSize = New System.Drawing.Size(202, 68)
        Me.lblSrcParam.Name = "lblSrcParam"
        Me.lblSrcParam.Size = New System.Drawing.Size(33, 13)
        Me.lblSrcParam.TabIndex = 26
        Me.lblSrcParam.Text = "X Y Z"
        '
        'Label2
        '
        Me.Label2.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label2.AutoSize = True
        Me.SourceTable.SetColumnSpan(Me.Label2, 2)
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(50, 81)
        Me.Label2.Margin = New System.Windows.Forms.Padding(0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(40, 17)
        Me.Label2.TabIndex = 27
        Me.Label2.Text = "Sign:"
        '
        'CbSrcSign
        '
        Me.CbSrcSign.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CbSrcSign.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbSrcSign.DropDownWidth = 120
        Me.CbSrcSign.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CbSrcSign.FormattingEnabled = True
        Me.CbSrcSign.Items.AddRange(New Object() {"+/-", "Prefix (E/W & N/S)", "Suffix (E/W & N/S)"})
        Me.CbSrcSign.Location = New System.Drawing.Point(93, 79)
        Me.CbSrcSign.Name = "CbSrcSign"
        Me.CbSrcSign.Size = New System.Drawing.Size(158, 23)
        Me.CbSrcSign.TabIndex = 28
        '
        'Label3
        '
        Me.Label3.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(54, 108)
        Me.Label3.Margin = New System.Windows.Forms.Padding(0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(36, 17)
        Me.Label3.TabIndex = 29
        Me.Label3.Text = "Lon:"
        '
        'Label4
        '
        Me.Label4.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(56, 254)
        Me.Label4.Margin = New System.Windows.Forms.Padding(0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(34, 17)
        Me.Label4.TabIndex = 30
        Me.Label4.Text = "E/X:"
        '
        'Label5
        '
        Me.Label5.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(58, 134)
        Me.Label5.Margin = New System.Windows.Forms.Padding(0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(32, 17)
        Me.Label5.TabIndex = 31
        Me.Label5.Text = "Lat:"
        '
        'Label7
        '
        Me.Label7.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(55, 280)
        Me.Label7.Margin = New System.Windows.Forms.Padding(0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(35, 17)
        Me.Label7.TabIndex = 33
        Me.Label7.Text = "N/Y:"
        '
        'Label6
        '
        Me.Label6.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(51, 160)
        Me.Label6.Margin = New System.Windows.Forms.Padding(0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(39, 17)
        Me.Label6.TabIndex = 32
        Me.Label6.Text = "Elev:"
        '
        'Label8
        '
        Me.Label8.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(69, 306)
        Me.Label8.Margin = New System.Windows.Forms.Padding(0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(21, 17)
        Me.Label8.TabIndex = 34
        Me.Label8.Text = "Z:"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.SourceTable)
        Me.GroupBox1.Location = New System.Drawing.Point(10, 30)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(10)
        Me.GroupBox1.MinimumSize = New System.Drawing.Size(260, 260)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(260, 420)
        Me.GroupBox1.TabIndex = 6
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Source Coordinates"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.TableLayoutPanel2)
        Me.GroupBox3.Location = New System.Drawing.Point(280, 30)
        Me.GroupBox3.Margin = New System.Windows.Forms.Padding(10)
        Me.GroupBox3.MinimumSize = New System.Drawing.Size(260, 260)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(260, 420)
        Me.GroupBox3.TabIndex = 8
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Target Coordinates"
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 3
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 64.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.lblTell, 1, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.btGeoOut, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.cbTAfmt, 2, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.tbTGeoLon, 2, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.tbTGeoLat, 2, 4)
        Me.TableLayoutPanel2.Controls.Add(Me.btPrjOut, 0, 7)
        Me.TableLayoutPanel2.Controls.Add(Me.lblTprj, 1, 7)
        Me.TableLayoutPanel2.Controls.Add(Me.tbTPrjLon, 2, 8)
        Me.TableLayoutPanel2.Controls.Add(Me.tbTPrjLat, 2, 9)
        Me.TableLayoutPanel2.Controls.Add(Me.tbTGelev, 2, 5)
        Me.TableLayoutPanel2.Controls.Add(Me.tbTPelev, 2, 10)
        Me.TableLayoutPanel2.Controls.Add(Me.lblTxyz, 0, 6)
        Me.TableLayoutPanel2.Controls.Add(Me.btTgtConv, 0, 11)
        Me.TableLayoutPanel2.Controls.Add(Me.lblTgtParam, 1, 11)
        Me.TableLayoutPanel2.Controls.Add(Me.Label9, 0, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.Label17, 0, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.CbTgtSign, 2, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.Label10, 1, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.Label11, 1, 8)
        Me.TableLayoutPanel2.Controls.Add(Me.Label12, 1, 4)
        Me.TableLayoutPanel2.Controls.Add(Me.Label13, 1, 9)
        Me.TableLayoutPanel2.Controls.Add(Me.Label14, 1, 5)
        Me.TableLayoutPanel2.Controls.Add(Me.Label15, 1, 10)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(3, 16)
        Me.TableLayoutPanel2.Margin = New System.Windows.Forms.Padding(5)
        Me.TableLayoutPanel2.MinimumSize = New System.Drawing.Size(240, 220)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 13
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 48.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 48.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 70.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(254, 401)
        Me.TableLayoutPanel2.TabIndex = 5
        '
        'lblTell
        '
        Me.lblTell.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TableLayoutPanel2.SetColumnSpan(Me.lblTell, 2)
        Me.lblTell.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblTell.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTell.Location = New System.Drawing.Point(51, 1)
        Me.lblTell.Margin = New System.Windows.Forms.Padding(1)
        Me.lblTell.MaximumSize = New System.Drawing.Size(202, 46)
        Me.lblTell.Name = "lblTell"
        Me.lblTell.Size = New System.Drawing.Size(202, 46)
        Me.lblTell.TabIndex = 7
        Me.lblTell.Text = "Target Ellipsoid"
        Me.lblTell.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btGeoOut
        '
        Me.btGeoOut.BackColor = System.Drawing.SystemColors.Control
        Me.btGeoOut.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btGeoOut.FlatAppearance.BorderSize = 0
        Me.btGeoOut.Image = My.Resources.Resources.setgeo_32
        Me.btGeoOut.Location = New System.Drawing.Point(1, 1)
        Me.btGeoOut.Margin = New System.Windows.Forms.Padding(1)
        Me.btGeoOut.Name = "btGeoOut"
        Me.btGeoOut.Size = New System.Drawing.Size(48, 46)
        Me.btGeoOut.TabIndex = 21
        Me.btGeoOut.UseVisualStyleBackColor = False
        '
        'cbTAfmt
        '
        Me.cbTAfmt.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cbTAfmt.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbTAfmt.DropDownWidth = 120
        Me.cbTAfmt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbTAfmt.FormattingEnabled = True
        Me.cbTAfmt.Items.AddRange(New Object() {"dd:mm:ss.0000", "dd:mm.000000", "dd.000000000", "dd°mm'ss.0000""", "dd°mm.000000'", "dd.000000000°", "Radians"})
        Me.cbTAfmt.Location = New System.Drawing.Point(93, 51)
        Me.cbTAfmt.Name = "cbTAfmt"
        Me.cbTAfmt.Size = New System.Drawing.Size(158, 23)
        Me.cbTAfmt.TabIndex = 22
        '
        'tbTGeoLon
        '
        Me.tbTGeoLon.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tbTGeoLon.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbTGeoLon.Location = New System.Drawing.Point(93, 107)
        Me.tbTGeoLon.Name = "tbTGeoLon"
        Me.tbTGeoLon.Size = New System.Drawing.Size(158, 21)
        Me.tbTGeoLon.TabIndex = 8
        Me.tbTGeoLon.TabStop = False
        '
        'tbTGeoLat
        '
        Me.tbTGeoLat.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tbTGeoLat.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbTGeoLat.Location = New System.Drawing.Point(93, 133)
        Me.tbTGeoLat.Name = "tbTGeoLat"
        Me.tbTGeoLat.Size = New System.Drawing.Size(158, 21)
        Me.tbTGeoLat.TabIndex = 9
        Me.tbTGeoLat.TabStop = False
        '
        'btPrjOut
        '
        Me.btPrjOut.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btPrjOut.Image = My.Resources.Resources.setprj_32
        Me.btPrjOut.Location = New System.Drawing.Point(1, 203)
        Me.btPrjOut.Margin = New System.Windows.Forms.Padding(1)
        Me.btPrjOut.Name = "btPrjOut"
        Me.btPrjOut.Size = New System.Drawing.Size(48, 46)
        Me.btPrjOut.TabIndex = 23
        Me.btPrjOut.UseVisualStyleBackColor = True
        '
        'lblTprj
        '
        Me.lblTprj.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TableLayoutPanel2.SetColumnSpan(Me.lblTprj, 2)
        Me.lblTprj.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblTprj.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTprj.Location = New System.Drawing.Point(51, 203)
        Me.lblTprj.Margin = New System.Windows.Forms.Padding(1)
        Me.lblTprj.MaximumSize = New System.Drawing.Size(202, 46)
        Me.lblTprj.Name = "lblTprj"
        Me.lblTprj.Size = New System.Drawing.Size(202, 46)
        Me.lblTprj.TabIndex = 14
        Me.lblTprj.Text = "Target Projection"
        Me.lblTprj.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbTPrjLon
        '
        Me.tbTPrjLon.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tbTPrjLon.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbTPrjLon.Location = New System.Drawing.Point(93, 253)
        Me.tbTPrjLon.Name = "tbTPrjLon"
        Me.tbTPrjLon.Size = New System.Drawing.Size(158, 21)
        Me.tbTPrjLon.TabIndex = 18
        Me.tbTPrjLon.TabStop = False
        '
        'tbTPrjLat
        '
        Me.tbTPrjLat.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tbTPrjLat.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbTPrjLat.Location = New System.Drawing.Point(93, 279)
        Me.tbTPrjLat.Name = "tbTPrjLat"
        Me.tbTPrjLat.Size = New System.Drawing.Size(158, 21)
        Me.tbTPrjLat.TabIndex = 19
        Me.tbTPrjLat.TabStop = False
        '
        'tbTGelev
        '
        Me.tbTGelev.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tbTGelev.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbTGelev.Location = New System.Drawing.Point(93, 159)
        Me.tbTGelev.Name = "tbTGelev"
        Me.tbTGelev.Size = New System.Drawing.Size(158, 21)
        Me.tbTGelev.TabIndex = 20
        Me.tbTGelev.TabStop = False
        '
        'tbTPelev
        '
        Me.tbTPelev.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tbTPelev.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbTPelev.Location = New System.Drawing.Point(93, 305)
        Me.tbTPelev.Name = "tbTPelev"
        Me.tbTPelev.Size = New System.Drawing.Size(158, 21)
        Me.tbTPelev.TabIndex = 21
        Me.tbTPelev.TabStop = False
        '
        'lblTxyz
        '
        Me.lblTxyz.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblTxyz.AutoSize = True
        Me.TableLayoutPanel2.SetColumnSpan(Me.lblTxyz, 3)
        Me.lblTxyz.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTxyz.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblTxyz.Location = New System.Drawing.Point(3, 185)
        Me.lblTxyz.Name = "lblTxyz"
        Me.lblTxyz.Size = New System.Drawing.Size(33, 13)
        Me.lblTxyz.TabIndex = 25
        Me.lblTxyz.Text = "X Y Z"
        '
        'btTgtConv
        '
        Me.btTgtConv.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btTgtConv.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btTgtConv.Image = My.Resources.Resources.ConvParamB_32
        Me.btTgtConv.Location = New System.Drawing.Point(1, 329)
        Me.btTgtConv.Margin = New System.Windows.Forms.Padding(1)
        Me.btTgtConv.Name = "btTgtConv"
        Me.btTgtConv.Size = New System.Drawing.Size(48, 68)
        Me.btTgtConv.TabIndex = 26
        Me.btTgtConv.Text = "Wgs84"
        Me.btTgtConv.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btTgtConv.UseVisualStyleBackColor = True
        '
        'lblTgtParam
        '
        Me.lblTgtParam.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblTgtParam.AutoSize = True
        Me.TableLayoutPanel2.SetColumnSpan(Me.lblTgtParam, 2)
        Me.lblTgtParam.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTgtParam.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblTgtParam.Location = New System.Drawing.Point(53, 356)
        Me.lblTgtParam.MaximumSize = New System.Drawing.Size(202, 68)
        Me.lblTgtParam.Name = "lblTgtParam"
        Me.lblTgtParam.Size = New System.Drawing.Size(33, 13)
        Me.lblTgtParam.TabIndex = 27
        Me.lblTgtParam.Text = "X Y Z"
        '
        'Label9
        '
        Me.Label9.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label9.AutoSize = True
        Me.TableLayoutPanel2.SetColumnSpan(Me.Label9, 2)
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(50, 81)
        Me.Label9.Margin = New System.Windows.Forms.Padding(0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(40, 17)
        Me.Label9.TabIndex = 28
        Me.Label9.Text = "Sign:"
        '
        'Label17
        '
        Me.Label17.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label17.AutoSize = True
        Me.TableLayoutPanel2.SetColumnSpan(Me.Label17, 2)
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(34, 53)
        Me.Label17.Margin = New System.Windows.Forms.Padding(0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(56, 17)
        Me.Label17.TabIndex = 4
        Me.Label17.Text = "Format:"
        '
        'CbTgtSign
        '
        Me.CbTgtSign.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CbTgtSign.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbTgtSign.DropDownWidth = 120
        Me.CbTgtSign.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CbTgtSign.FormattingEnabled = True
        Me.CbTgtSign.Items.AddRange(New Object() {"+/-", "Prefix (E/W & N/S)", "Suffix (E/W & N/S)"})
        Me.CbTgtSign.Location = New System.Drawing.Point(93, 79)
        Me.CbTgtSign.Name = "CbTgtSign"
        Me.CbTgtSign.Size = New System.Drawing.Size(158, 23)
        Me.CbTgtSign.TabIndex = 29
        '
        'Label10
        '
        Me.Label10.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(54, 108)
        Me.Label10.Margin = New System.Windows.Forms.Padding(0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(36, 17)
        Me.Label10.TabIndex = 30
        Me.Label10.Text = "Lon:"
        '
        'Label11
        '
        Me.Label11.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(56, 254)
        Me.Label11.Margin = New System.Windows.Forms.Padding(0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(34, 17)
        Me.Label11.TabIndex = 31
        Me.Label11.Text = "E/X:"
        '
        'Label12
        '
        Me.Label12.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(58, 134)
        Me.Label12.Margin = New System.Windows.Forms.Padding(0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(32, 17)
        Me.Label12.TabIndex = 32
        Me.Label12.Text = "Lat:"
        '
        'Label13
        '
        Me.Label13.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(55, 280)
        Me.Label13.Margin = New System.Windows.Forms.Padding(0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(35, 17)
        Me.Label13.TabIndex = 33
        Me.Label13.Text = "N/Y:"
        '
        'Label14
        '
        Me.Label14.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(51, 160)
        Me.Label14.Margin = New System.Windows.Forms.Padding(0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(39, 17)
        Me.Label14.TabIndex = 34
        Me.Label14.Text = "Elev:"
        '
        'Label15
        '
        Me.Label15.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(69, 306)
        Me.Label15.Margin = New System.Windows.Forms.Padding(0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(21, 17)
        Me.Label15.TabIndex = 35
        Me.Label15.Text = "Z:"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.SourceDatumToolStripMenuItem, Me.TargetDatumToolStripMenuItem, Me.HelpToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.MenuStrip1.Size = New System.Drawing.Size(550, 24)
        Me.MenuStrip1.TabIndex = 10
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BatchConvItem, Me.TsEllDist})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(37, 20)
        Me.FileToolStripMenuItem.Text = "File"
        '
        'BatchConvItem
        '
        Me.BatchConvItem.Name = "BatchConvItem"
        Me.BatchConvItem.Size = New System.Drawing.Size(176, 22)
        Me.BatchConvItem.Text = "Batch Conversion..."
        '
        'TsEllDist
        '
        Me.TsEllDist.Name = "TsEllDist"
        Me.TsEllDist.Size = New System.Drawing.Size(176, 22)
        Me.TsEllDist.Text = "Calculate Distance"
        '
        'SourceDatumToolStripMenuItem
        '
        Me.SourceDatumToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SourceLoadItem, Me.SourceSaveItem})
        Me.SourceDatumToolStripMenuItem.Name = "SourceDatumToolStripMenuItem"
        Me.SourceDatumToolStripMenuItem.Size = New System.Drawing.Size(94, 20)
        Me.SourceDatumToolStripMenuItem.Text = "Source Datum"
        '
        'SourceLoadItem
        '
        Me.SourceLoadItem.Image = My.Resources.Resources.apri
        Me.SourceLoadItem.Name = "SourceLoadItem"
        Me.SourceLoadItem.Size = New System.Drawing.Size(160, 22)
        Me.SourceLoadItem.Text = "Load from file ..."
        '
        'SourceSaveItem
        '
        Me.SourceSaveItem.Image = My.Resources.Resources.Save
        Me.SourceSaveItem.Name = "SourceSaveItem"
        Me.SourceSaveItem.Size = New System.Drawing.Size(160, 22)
        Me.SourceSaveItem.Text = "Save to file ..."
        '
        'TargetDatumToolStripMenuItem
        '
        Me.TargetDatumToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TargetLoadItem, Me.TargetSaveItem})
        Me.TargetDatumToolStripMenuItem.Name = "TargetDatumToolStripMenuItem"
        Me.TargetDatumToolStripMenuItem.Size = New System.Drawing.Size(92, 20)
        Me.TargetDatumToolStripMenuItem.Text = "Target Datum"
        '
        'TargetLoadItem
        '
        Me.TargetLoadItem.Image = My.Resources.Resources.apri
        Me.TargetLoadItem.Name = "TargetLoadItem"
        Me.TargetLoadItem.Size = New System.Drawing.Size(160, 22)
        Me.TargetLoadItem.Text = "Load from file ..."
        '
        'TargetSaveItem
        '
        Me.TargetSaveItem.Image = My.Resources.Resources.Save
        Me.TargetSaveItem.Name = "TargetSaveItem"
        Me.TargetSaveItem.Size = New System.Drawing.Size(160, 22)
        Me.TargetSaveItem.Text = "Save to file ..."
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.QuickGuideToolStripMenuItem, Me.AboutToolStripMenuItem})
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(44, 20)
        Me.HelpToolStripMenuItem.Text = "Help"
        '
        'QuickGuideToolStripMenuItem
        '
        Me.QuickGuideToolStripMenuItem.Name = "QuickGuideToolStripMenuItem"
        Me.QuickGuideToolStripMenuItem.Size = New System.Drawing.Size(139, 22)
        Me.QuickGuideToolStripMenuItem.Text = "Quick Guide"
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(139, 22)
        Me.AboutToolStripMenuItem.Text = "About"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.StatusXYZ, Me.StatusLL})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 460)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(550, 22)
        Me.StatusStrip1.TabIndex = 11
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(117, 17)
        Me.ToolStripStatusLabel1.Text = "WGS 84 Coordinates:"
        '
        'StatusXYZ
        '
        Me.StatusXYZ.Font = New System.Drawing.Font("Segoe UI", 7.0!)
        Me.StatusXYZ.Name = "StatusXYZ"
        Me.StatusXYZ.Size = New System.Drawing.Size(97, 17)
        Me.StatusXYZ.Text = "ToolStripStatusLabel1"
        '
        'StatusLL
        '
        Me.StatusLL.Font = New System.Drawing.Font("Segoe UI", 7.0!)
        Me.StatusLL.Name = "StatusLL"
        Me.StatusLL.Size = New System.Drawing.Size(97, 17)
        Me.StatusLL.Text = "ToolStripStatusLabel2"
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(550, 482)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.Name = "frmMain"
        Me.Text = "GeoCalc"
        Me.SourceTable.ResumeLayout(False)
        Me.SourceTable.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btGeoIn As System.Windows.Forms.Button
    Friend WithEvents cbSAfmt As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents SourceTable As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lblSell As System.Windows.Forms.Label
    Friend WithEvents tbSGeoLon As System.Windows.Forms.TextBox
    Friend WithEvents tbSGeoLat As System.Windows.Forms.TextBox
    Friend WithEvents btSgeo As System.Windows.Forms.Button
    Friend WithEvents btPrjIn As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents lblSprj As System.Windows.Forms.Label
    Friend WithEvents btSprj As System.Windows.Forms.Button
    Friend WithEvents tbSPrjLon As System.Windows.Forms.TextBox
    Friend WithEvents tbSPrjLat As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lblTell As System.Windows.Forms.Label
    Friend WithEvents btGeoOut As System.Windows.Forms.Button
    Friend WithEvents cbTAfmt As System.Windows.Forms.ComboBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents tbTGeoLon As System.Windows.Forms.TextBox
    Friend WithEvents tbTGeoLat As System.Windows.Forms.TextBox
    Friend WithEvents btPrjOut As System.Windows.Forms.Button
    Friend WithEvents lblTprj As System.Windows.Forms.Label
    Friend WithEvents tbTPrjLon As System.Windows.Forms.TextBox
    Friend WithEvents tbTPrjLat As System.Windows.Forms.TextBox
    Friend WithEvents tbSGelev As System.Windows.Forms.TextBox
    Friend WithEvents tbSPelev As System.Windows.Forms.TextBox
    Friend WithEvents tbTGelev As System.Windows.Forms.TextBox
    Friend WithEvents tbTPelev As System.Windows.Forms.TextBox
    Friend WithEvents lblSxyz As System.Windows.Forms.Label
    Friend WithEvents lblTxyz As System.Windows.Forms.Label
    Friend WithEvents btSrcConv As System.Windows.Forms.Button
    Friend WithEvents lblSrcParam As System.Windows.Forms.Label
    Friend WithEvents lblTgtParam As System.Windows.Forms.Label
    Friend WithEvents btTgtConv As System.Windows.Forms.Button
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents SourceDatumToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SourceLoadItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SourceSaveItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TargetDatumToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TargetLoadItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TargetSaveItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents StatusXYZ As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents StatusLL As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BatchConvItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TsEllDist As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents CbSrcSign As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents CbTgtSign As System.Windows.Forms.ComboBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents QuickGuideToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
