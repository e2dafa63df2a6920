<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBatchConv
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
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

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.lblYparsed = New System.Windows.Forms.Label()
        Me.lblZparsed = New System.Windows.Forms.Label()
        Me.lblSrcYtext = New System.Windows.Forms.Label()
        Me.lblSrcZtext = New System.Windows.Forms.Label()
        Me.CbNorthCol = New System.Windows.Forms.ComboBox()
        Me.CbElevCol = New System.Windows.Forms.ComboBox()
        Me.CbTgtGeoFmt = New System.Windows.Forms.ComboBox()
        Me.CbTgtAngSign = New System.Windows.Forms.ComboBox()
        Me.CbSrcAngSign = New System.Windows.Forms.ComboBox()
        Me.CbSrcGeoFmt = New System.Windows.Forms.ComboBox()
        Me.CbSrcMetricSign = New System.Windows.Forms.ComboBox()
        Me.CbTgtMetricSign = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.CbSrcMetricOrder = New System.Windows.Forms.ComboBox()
        Me.CbTgtMetricOrder = New System.Windows.Forms.ComboBox()
        Me.CbSrcGeoOrder = New System.Windows.Forms.ComboBox()
        Me.CbTgtGeoOrder = New System.Windows.Forms.ComboBox()
        Me.NumSrcMetricDec = New System.Windows.Forms.NumericUpDown()
        Me.NumSrcGeoDec = New System.Windows.Forms.NumericUpDown()
        Me.NumTgtMetricDec = New System.Windows.Forms.NumericUpDown()
        Me.NumTgtGeoDec = New System.Windows.Forms.NumericUpDown()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.CkInPrjCoords = New System.Windows.Forms.CheckBox()
        Me.CkInGeoCoords = New System.Windows.Forms.CheckBox()
        Me.CkOutPrjCoords = New System.Windows.Forms.CheckBox()
        Me.CkOutGeoCoords = New System.Windows.Forms.CheckBox()
        Me.CbEastCol = New System.Windows.Forms.ComboBox()
        Me.lblSrcXtext = New System.Windows.Forms.Label()
        Me.lblXparsed = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.DgvParsedInput = New System.Windows.Forms.DataGridView()
        Me.BtConvert = New System.Windows.Forms.Button()
        Me.CbValSep = New System.Windows.Forms.ComboBox()
        Me.lblOutFile = New System.Windows.Forms.Label()
        Me.btSelOut = New System.Windows.Forms.Button()
        Me.LblInFile = New System.Windows.Forms.Label()
        Me.BtInFile = New System.Windows.Forms.Button()
        Me.NumHeaderRows = New System.Windows.Forms.NumericUpDown()
        Me.CbInType = New System.Windows.Forms.ComboBox()
        Me.CbAngleFormat = New System.Windows.Forms.ComboBox()
        Me.CbAngleSign = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.BtTestParse = New System.Windows.Forms.Button()
        Me.BtUpdate = New System.Windows.Forms.Button()
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.NumSrcMetricDec, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumSrcGeoDec, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumTgtMetricDec, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumTgtGeoDec, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DgvParsedInput, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumHeaderRows, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 6
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 9.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 13.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 21.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 21.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.lblYparsed, 3, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.lblZparsed, 4, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.lblSrcYtext, 3, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.lblSrcZtext, 4, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.CbNorthCol, 3, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.CbElevCol, 4, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.CbTgtGeoFmt, 4, 14)
        Me.TableLayoutPanel1.Controls.Add(Me.CbTgtAngSign, 3, 14)
        Me.TableLayoutPanel1.Controls.Add(Me.CbSrcAngSign, 3, 12)
        Me.TableLayoutPanel1.Controls.Add(Me.CbSrcGeoFmt, 4, 12)
        Me.TableLayoutPanel1.Controls.Add(Me.CbSrcMetricSign, 3, 11)
        Me.TableLayoutPanel1.Controls.Add(Me.CbTgtMetricSign, 3, 13)
        Me.TableLayoutPanel1.Controls.Add(Me.Label6, 3, 10)
        Me.TableLayoutPanel1.Controls.Add(Me.Label7, 4, 10)
        Me.TableLayoutPanel1.Controls.Add(Me.Label10, 5, 10)
        Me.TableLayoutPanel1.Controls.Add(Me.CbSrcMetricOrder, 5, 11)
        Me.TableLayoutPanel1.Controls.Add(Me.CbTgtMetricOrder, 5, 13)
        Me.TableLayoutPanel1.Controls.Add(Me.CbSrcGeoOrder, 5, 12)
        Me.TableLayoutPanel1.Controls.Add(Me.CbTgtGeoOrder, 5, 14)
        Me.TableLayoutPanel1.Controls.Add(Me.NumSrcMetricDec, 2, 11)
        Me.TableLayoutPanel1.Controls.Add(Me.NumSrcGeoDec, 2, 12)
        Me.TableLayoutPanel1.Controls.Add(Me.NumTgtMetricDec, 2, 13)
        Me.TableLayoutPanel1.Controls.Add(Me.NumTgtGeoDec, 2, 14)
        Me.TableLayoutPanel1.Controls.Add(Me.Label1, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Label5, 0, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.Label9, 0, 10)
        Me.TableLayoutPanel1.Controls.Add(Me.CkInPrjCoords, 0, 11)
        Me.TableLayoutPanel1.Controls.Add(Me.CkInGeoCoords, 0, 12)
        Me.TableLayoutPanel1.Controls.Add(Me.CkOutPrjCoords, 0, 13)
        Me.TableLayoutPanel1.Controls.Add(Me.CkOutGeoCoords, 0, 14)
        Me.TableLayoutPanel1.Controls.Add(Me.CbEastCol, 1, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.lblSrcXtext, 1, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.lblXparsed, 1, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.Label8, 2, 10)
        Me.TableLayoutPanel1.Controls.Add(Me.DgvParsedInput, 0, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.BtConvert, 1, 16)
        Me.TableLayoutPanel1.Controls.Add(Me.CbValSep, 2, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.lblOutFile, 1, 9)
        Me.TableLayoutPanel1.Controls.Add(Me.btSelOut, 0, 9)
        Me.TableLayoutPanel1.Controls.Add(Me.LblInFile, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.BtInFile, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.NumHeaderRows, 2, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.CbInType, 5, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.CbAngleFormat, 5, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.CbAngleSign, 5, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.Label4, 4, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Label2, 4, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Label3, 4, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.Label11, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.BtTestParse, 5, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.BtUpdate, 1, 3)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(5, 5)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 18
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 54.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 22.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 54.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 10.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(614, 567)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'lblYparsed
        '
        Me.lblYparsed.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblYparsed.AutoSize = True
        Me.lblYparsed.Location = New System.Drawing.Point(274, 286)
        Me.lblYparsed.Name = "lblYparsed"
        Me.lblYparsed.Size = New System.Drawing.Size(43, 13)
        Me.lblYparsed.TabIndex = 11
        Me.lblYparsed.Text = "000000"
        '
        'lblZparsed
        '
        Me.lblZparsed.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblZparsed.AutoSize = True
        Me.lblZparsed.Location = New System.Drawing.Point(411, 286)
        Me.lblZparsed.Name = "lblZparsed"
        Me.lblZparsed.Size = New System.Drawing.Size(25, 13)
        Me.lblZparsed.TabIndex = 12
        Me.lblZparsed.Text = "000"
        '
        'lblSrcYtext
        '
        Me.lblSrcYtext.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.lblSrcYtext.AutoSize = True
        Me.lblSrcYtext.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSrcYtext.Location = New System.Drawing.Point(237, 239)
        Me.lblSrcYtext.Name = "lblSrcYtext"
        Me.lblSrcYtext.Size = New System.Drawing.Size(118, 15)
        Me.lblSrcYtext.TabIndex = 7
        Me.lblSrcYtext.Text = "Northing/Latitude"
        '
        'lblSrcZtext
        '
        Me.lblSrcZtext.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.lblSrcZtext.AutoSize = True
        Me.lblSrcZtext.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSrcZtext.Location = New System.Drawing.Point(391, 239)
        Me.lblSrcZtext.Name = "lblSrcZtext"
        Me.lblSrcZtext.Size = New System.Drawing.Size(66, 15)
        Me.lblSrcZtext.TabIndex = 8
        Me.lblSrcZtext.Text = "Elevation"
        '
        'CbNorthCol
        '
        Me.CbNorthCol.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbNorthCol.FormattingEnabled = True
        Me.CbNorthCol.Location = New System.Drawing.Point(235, 257)
        Me.CbNorthCol.Name = "CbNorthCol"
        Me.CbNorthCol.Size = New System.Drawing.Size(121, 21)
        Me.CbNorthCol.TabIndex = 38
        '
        'CbElevCol
        '
        Me.CbElevCol.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbElevCol.FormattingEnabled = True
        Me.CbElevCol.Location = New System.Drawing.Point(363, 257)
        Me.CbElevCol.Name = "CbElevCol"
        Me.CbElevCol.Size = New System.Drawing.Size(121, 21)
        Me.CbElevCol.TabIndex = 39
        '
        'CbTgtGeoFmt
        '
        Me.CbTgtGeoFmt.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbTgtGeoFmt.FormattingEnabled = True
        Me.CbTgtGeoFmt.Items.AddRange(New Object() {"dd:mm:ss.0000", "dd:mm.000000", "dd.000000000", "dd°mm'ss.0000""", "dd°mm.000000'", "dd.000000000°", "Radians"})
        Me.CbTgtGeoFmt.Location = New System.Drawing.Point(363, 497)
        Me.CbTgtGeoFmt.Name = "CbTgtGeoFmt"
        Me.CbTgtGeoFmt.Size = New System.Drawing.Size(122, 21)
        Me.CbTgtGeoFmt.TabIndex = 23
        '
        'CbTgtAngSign
        '
        Me.CbTgtAngSign.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbTgtAngSign.FormattingEnabled = True
        Me.CbTgtAngSign.Items.AddRange(New Object() {"+/-", "Prefix (E/W & N/S)", "Suffix (E/W & N/S)"})
        Me.CbTgtAngSign.Location = New System.Drawing.Point(235, 497)
        Me.CbTgtAngSign.Name = "CbTgtAngSign"
        Me.CbTgtAngSign.Size = New System.Drawing.Size(122, 21)
        Me.CbTgtAngSign.TabIndex = 26
        '
        'CbSrcAngSign
        '
        Me.CbSrcAngSign.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbSrcAngSign.FormattingEnabled = True
        Me.CbSrcAngSign.Items.AddRange(New Object() {"+/-", "Prefix (E/W & N/S)", "Suffix (E/W & N/S)"})
        Me.CbSrcAngSign.Location = New System.Drawing.Point(235, 445)
        Me.CbSrcAngSign.Name = "CbSrcAngSign"
        Me.CbSrcAngSign.Size = New System.Drawing.Size(122, 21)
        Me.CbSrcAngSign.TabIndex = 27
        '
        'CbSrcGeoFmt
        '
        Me.CbSrcGeoFmt.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbSrcGeoFmt.FormattingEnabled = True
        Me.CbSrcGeoFmt.Items.AddRange(New Object() {"dd:mm:ss.0000", "dd:mm.000000", "dd.000000000", "dd°mm'ss.0000""", "dd°mm.000000'", "dd.000000000°", "Radians"})
        Me.CbSrcGeoFmt.Location = New System.Drawing.Point(363, 445)
        Me.CbSrcGeoFmt.Name = "CbSrcGeoFmt"
        Me.CbSrcGeoFmt.Size = New System.Drawing.Size(122, 21)
        Me.CbSrcGeoFmt.TabIndex = 20
        '
        'CbSrcMetricSign
        '
        Me.CbSrcMetricSign.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbSrcMetricSign.FormattingEnabled = True
        Me.CbSrcMetricSign.Items.AddRange(New Object() {"Plus / Minus", "Suffix (m)", "Prefix (E/W & N/S)", "Suffix (E/W & N/S)", "Suffix (mE/mW & mN/mS)", "Prefix (E/W & N/S) & Suffix (m)"})
        Me.CbSrcMetricSign.Location = New System.Drawing.Point(235, 419)
        Me.CbSrcMetricSign.Name = "CbSrcMetricSign"
        Me.CbSrcMetricSign.Size = New System.Drawing.Size(121, 21)
        Me.CbSrcMetricSign.TabIndex = 42
        '
        'CbTgtMetricSign
        '
        Me.CbTgtMetricSign.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbTgtMetricSign.FormattingEnabled = True
        Me.CbTgtMetricSign.Items.AddRange(New Object() {"Plus / Minus", "Suffix (m)", "Prefix (E/W & N/S)", "Suffix (E/W & N/S)", "Suffix (mE/mW & mN/mS)", "Prefix (E/W & N/S) & Suffix (m)"})
        Me.CbTgtMetricSign.Location = New System.Drawing.Point(235, 471)
        Me.CbTgtMetricSign.Name = "CbTgtMetricSign"
        Me.CbTgtMetricSign.Size = New System.Drawing.Size(121, 21)
        Me.CbTgtMetricSign.TabIndex = 43
        '
        'Label6
        '
        Me.Label6.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(256, 400)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(80, 16)
        Me.Label6.TabIndex = 44
        Me.Label6.Text = "Sign Format"
        '
        'Label7
        '
        Me.Label7.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(380, 400)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(88, 16)
        Me.Label7.TabIndex = 45
        Me.Label7.Text = "Angle Format"
        '
        'Label10
        '
        Me.Label10.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(516, 400)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(70, 16)
        Me.Label10.TabIndex = 48
        Me.Label10.Text = "Axis Order"
        '
        'CbSrcMetricOrder
        '
        Me.CbSrcMetricOrder.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbSrcMetricOrder.FormattingEnabled = True
        Me.CbSrcMetricOrder.Items.AddRange(New Object() {"Easting | Northing", "Northing | Easting"})
        Me.CbSrcMetricOrder.Location = New System.Drawing.Point(491, 419)
        Me.CbSrcMetricOrder.Name = "CbSrcMetricOrder"
        Me.CbSrcMetricOrder.Size = New System.Drawing.Size(120, 21)
        Me.CbSrcMetricOrder.TabIndex = 49
        '
        'CbTgtMetricOrder
        '
        Me.CbTgtMetricOrder.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbTgtMetricOrder.FormattingEnabled = True
        Me.CbTgtMetricOrder.Items.AddRange(New Object() {"Easting | Northing", "Northing | Easting"})
        Me.CbTgtMetricOrder.Location = New System.Drawing.Point(491, 471)
        Me.CbTgtMetricOrder.Name = "CbTgtMetricOrder"
        Me.CbTgtMetricOrder.Size = New System.Drawing.Size(120, 21)
        Me.CbTgtMetricOrder.TabIndex = 50
        '
        'CbSrcGeoOrder
        '
        Me.CbSrcGeoOrder.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbSrcGeoOrder.FormattingEnabled = True
        Me.CbSrcGeoOrder.Items.AddRange(New Object() {"Longitude | Latitude", "Latitude | Longitude"})
        Me.CbSrcGeoOrder.Location = New System.Drawing.Point(491, 445)
        Me.CbSrcGeoOrder.Name = "CbSrcGeoOrder"
        Me.CbSrcGeoOrder.Size = New System.Drawing.Size(120, 21)
        Me.CbSrcGeoOrder.TabIndex = 51
        '
        'CbTgtGeoOrder
        '
        Me.CbTgtGeoOrder.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbTgtGeoOrder.FormattingEnabled = True
        Me.CbTgtGeoOrder.Items.AddRange(New Object() {"Longitude | Latitude", "Latitude | Longitude"})
        Me.CbTgtGeoOrder.Location = New System.Drawing.Point(491, 497)
        Me.CbTgtGeoOrder.Name = "CbTgtGeoOrder"
        Me.CbTgtGeoOrder.Size = New System.Drawing.Size(120, 21)
        Me.CbTgtGeoOrder.TabIndex = 52
        '
        'NumSrcMetricDec
        '
        Me.NumSrcMetricDec.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumSrcMetricDec.Location = New System.Drawing.Point(156, 419)
        Me.NumSrcMetricDec.Maximum = New Decimal(New Integer() {20, 0, 0, 0})
        Me.NumSrcMetricDec.Name = "NumSrcMetricDec"
        Me.NumSrcMetricDec.Size = New System.Drawing.Size(73, 21)
        Me.NumSrcMetricDec.TabIndex = 53
        Me.NumSrcMetricDec.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'NumSrcGeoDec
        '
        Me.NumSrcGeoDec.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumSrcGeoDec.Location = New System.Drawing.Point(156, 445)
        Me.NumSrcGeoDec.Maximum = New Decimal(New Integer() {20, 0, 0, 0})
        Me.NumSrcGeoDec.Name = "NumSrcGeoDec"
        Me.NumSrcGeoDec.Size = New System.Drawing.Size(73, 21)
        Me.NumSrcGeoDec.TabIndex = 54
        Me.NumSrcGeoDec.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'NumTgtMetricDec
        '
        Me.NumTgtMetricDec.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumTgtMetricDec.Location = New System.Drawing.Point(156, 471)
        Me.NumTgtMetricDec.Maximum = New Decimal(New Integer() {20, 0, 0, 0})
        Me.NumTgtMetricDec.Name = "NumTgtMetricDec"
        Me.NumTgtMetricDec.Size = New System.Drawing.Size(73, 21)
        Me.NumTgtMetricDec.TabIndex = 55
        Me.NumTgtMetricDec.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'NumTgtGeoDec
        '
        Me.NumTgtGeoDec.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumTgtGeoDec.Location = New System.Drawing.Point(156, 497)
        Me.NumTgtGeoDec.Maximum = New Decimal(New Integer() {20, 0, 0, 0})
        Me.NumTgtGeoDec.Name = "NumTgtGeoDec"
        Me.NumTgtGeoDec.Size = New System.Drawing.Size(73, 21)
        Me.NumTgtGeoDec.TabIndex = 56
        Me.NumTgtGeoDec.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label1.AutoSize = True
        Me.TableLayoutPanel1.SetColumnSpan(Me.Label1, 2)
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(40, 59)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(110, 15)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Field Separator:"
        '
        'Label5
        '
        Me.Label5.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(43, 285)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(52, 15)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "Result:"
        '
        'Label9
        '
        Me.Label9.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(8, 400)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(81, 16)
        Me.Label9.TabIndex = 47
        Me.Label9.Text = "Coordinates"
        '
        'CkInPrjCoords
        '
        Me.CkInPrjCoords.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.CkInPrjCoords.AutoSize = True
        Me.TableLayoutPanel1.SetColumnSpan(Me.CkInPrjCoords, 2)
        Me.CkInPrjCoords.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CkInPrjCoords.Location = New System.Drawing.Point(3, 419)
        Me.CkInPrjCoords.Margin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.CkInPrjCoords.Name = "CkInPrjCoords"
        Me.CkInPrjCoords.Size = New System.Drawing.Size(120, 19)
        Me.CkInPrjCoords.TabIndex = 18
        Me.CkInPrjCoords.Text = "Source Projected"
        Me.CkInPrjCoords.UseVisualStyleBackColor = True
        '
        'CkInGeoCoords
        '
        Me.CkInGeoCoords.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.CkInGeoCoords.AutoSize = True
        Me.TableLayoutPanel1.SetColumnSpan(Me.CkInGeoCoords, 2)
        Me.CkInGeoCoords.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CkInGeoCoords.Location = New System.Drawing.Point(3, 445)
        Me.CkInGeoCoords.Margin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.CkInGeoCoords.Name = "CkInGeoCoords"
        Me.CkInGeoCoords.Size = New System.Drawing.Size(132, 19)
        Me.CkInGeoCoords.TabIndex = 19
        Me.CkInGeoCoords.Text = "Source Geographic"
        Me.CkInGeoCoords.UseVisualStyleBackColor = True
        '
        'CkOutPrjCoords
        '
        Me.CkOutPrjCoords.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.CkOutPrjCoords.AutoSize = True
        Me.TableLayoutPanel1.SetColumnSpan(Me.CkOutPrjCoords, 2)
        Me.CkOutPrjCoords.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CkOutPrjCoords.Location = New System.Drawing.Point(3, 471)
        Me.CkOutPrjCoords.Margin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.CkOutPrjCoords.Name = "CkOutPrjCoords"
        Me.CkOutPrjCoords.Size = New System.Drawing.Size(116, 19)
        Me.CkOutPrjCoords.TabIndex = 21
        Me.CkOutPrjCoords.Text = "Target Projected"
        Me.CkOutPrjCoords.UseVisualStyleBackColor = True
        '
        'CkOutGeoCoords
        '
        Me.CkOutGeoCoords.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.CkOutGeoCoords.AutoSize = True
        Me.TableLayoutPanel1.SetColumnSpan(Me.CkOutGeoCoords, 2)
        Me.CkOutGeoCoords.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CkOutGeoCoords.Location = New System.Drawing.Point(3, 497)
        Me.CkOutGeoCoords.Margin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.CkOutGeoCoords.Name = "CkOutGeoCoords"
        Me.CkOutGeoCoords.Size = New System.Drawing.Size(128, 19)
        Me.CkOutGeoCoords.TabIndex = 22
        Me.CkOutGeoCoords.Text = "Target Geographic"
        Me.CkOutGeoCoords.UseVisualStyleBackColor = True
        '
        'CbEastCol
        '
        Me.TableLayoutPanel1.SetColumnSpan(Me.CbEastCol, 2)
        Me.CbEastCol.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbEastCol.FormattingEnabled = True
        Me.CbEastCol.Location = New System.Drawing.Point(101, 257)
        Me.CbEastCol.Name = "CbEastCol"
        Me.CbEastCol.Size = New System.Drawing.Size(121, 21)
        Me.CbEastCol.TabIndex = 37
        '
        'lblSrcXtext
        '
        Me.lblSrcXtext.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.lblSrcXtext.AutoSize = True
        Me.TableLayoutPanel1.SetColumnSpan(Me.lblSrcXtext, 2)
        Me.lblSrcXtext.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSrcXtext.Location = New System.Drawing.Point(103, 239)
        Me.lblSrcXtext.Name = "lblSrcXtext"
        Me.lblSrcXtext.Size = New System.Drawing.Size(123, 15)
        Me.lblSrcXtext.TabIndex = 6
        Me.lblSrcXtext.Text = "Easting/Longitude"
        '
        'lblXparsed
        '
        Me.lblXparsed.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblXparsed.AutoSize = True
        Me.TableLayoutPanel1.SetColumnSpan(Me.lblXparsed, 2)
        Me.lblXparsed.Location = New System.Drawing.Point(143, 286)
        Me.lblXparsed.Name = "lblXparsed"
        Me.lblXparsed.Size = New System.Drawing.Size(43, 13)
        Me.lblXparsed.TabIndex = 10
        Me.lblXparsed.Text = "000000"
        '
        'Label8
        '
        Me.Label8.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(160, 400)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(65, 16)
        Me.Label8.TabIndex = 46
        Me.Label8.Text = "Decimals"
        '
        'DgvParsedInput
        '
        Me.DgvParsedInput.AllowUserToAddRows = False
        Me.DgvParsedInput.AllowUserToDeleteRows = False
        Me.DgvParsedInput.AllowUserToOrderColumns = True
        Me.DgvParsedInput.AllowUserToResizeRows = False
        Me.DgvParsedInput.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.TableLayoutPanel1.SetColumnSpan(Me.DgvParsedInput, 6)
        Me.DgvParsedInput.Location = New System.Drawing.Point(3, 135)
        Me.DgvParsedInput.Name = "DgvParsedInput"
        Me.DgvParsedInput.ReadOnly = True
        Me.DgvParsedInput.Size = New System.Drawing.Size(608, 94)
        Me.DgvParsedInput.TabIndex = 35
        '
        'BtConvert
        '
        Me.TableLayoutPanel1.SetColumnSpan(Me.BtConvert, 4)
        Me.BtConvert.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtConvert.Location = New System.Drawing.Point(98, 530)
        Me.BtConvert.Margin = New System.Windows.Forms.Padding(0)
        Me.BtConvert.Name = "BtConvert"
        Me.BtConvert.Size = New System.Drawing.Size(390, 30)
        Me.BtConvert.TabIndex = 24
        Me.BtConvert.Text = "Start conversion"
        Me.BtConvert.UseVisualStyleBackColor = True
        '
        'CbValSep
        '
        Me.CbValSep.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbValSep.FormattingEnabled = True
        Me.CbValSep.Items.AddRange(New Object() {"Comma", "Tab", "Space", "Semicolon", "Vertical bar"})
        Me.CbValSep.Location = New System.Drawing.Point(155, 56)
        Me.CbValSep.Margin = New System.Windows.Forms.Padding(2)
        Me.CbValSep.Name = "CbValSep"
        Me.CbValSep.Size = New System.Drawing.Size(75, 21)
        Me.CbValSep.TabIndex = 3
        '
        'lblOutFile
        '
        Me.lblOutFile.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TableLayoutPanel1.SetColumnSpan(Me.lblOutFile, 5)
        Me.lblOutFile.Location = New System.Drawing.Point(100, 334)
        Me.lblOutFile.Margin = New System.Windows.Forms.Padding(2)
        Me.lblOutFile.Name = "lblOutFile"
        Me.lblOutFile.Size = New System.Drawing.Size(485, 48)
        Me.lblOutFile.TabIndex = 16
        Me.lblOutFile.Text = "Output.txt"
        Me.lblOutFile.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btSelOut
        '
        Me.btSelOut.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btSelOut.Image = My.Resources.Save
        Me.btSelOut.Location = New System.Drawing.Point(0, 332)
        Me.btSelOut.Margin = New System.Windows.Forms.Padding(0)
        Me.btSelOut.Name = "btSelOut"
        Me.btSelOut.Size = New System.Drawing.Size(98, 50)
        Me.btSelOut.TabIndex = 17
        Me.btSelOut.Text = "Output File..."
        Me.btSelOut.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btSelOut.UseVisualStyleBackColor = True
        '
        'LblInFile
        '
        Me.LblInFile.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TableLayoutPanel1.SetColumnSpan(Me.LblInFile, 5)
        Me.LblInFile.Location = New System.Drawing.Point(100, 2)
        Me.LblInFile.Margin = New System.Windows.Forms.Padding(2)
        Me.LblInFile.Name = "LblInFile"
        Me.LblInFile.Size = New System.Drawing.Size(512, 50)
        Me.LblInFile.TabIndex = 33
        Me.LblInFile.Text = "Input.txt"
        Me.LblInFile.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'BtInFile
        '
        Me.BtInFile.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtInFile.Image = My.Resources.apri
        Me.BtInFile.Location = New System.Drawing.Point(0, 0)
        Me.BtInFile.Margin = New System.Windows.Forms.Padding(0)
        Me.BtInFile.Name = "BtInFile"
        Me.BtInFile.Size = New System.Drawing.Size(98, 54)
        Me.BtInFile.TabIndex = 34
        Me.BtInFile.Text = "Input File..."
        Me.BtInFile.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.BtInFile.UseVisualStyleBackColor = True
        '
        'NumHeaderRows
        '
        Me.NumHeaderRows.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumHeaderRows.Location = New System.Drawing.Point(156, 83)
        Me.NumHeaderRows.Maximum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.NumHeaderRows.Name = "NumHeaderRows"
        Me.NumHeaderRows.Size = New System.Drawing.Size(73, 21)
        Me.NumHeaderRows.TabIndex = 57
        Me.NumHeaderRows.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CbInType
        '
        Me.CbInType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbInType.FormattingEnabled = True
        Me.CbInType.Items.AddRange(New Object() {"Geographic", "Projected"})
        Me.CbInType.Location = New System.Drawing.Point(490, 56)
        Me.CbInType.Margin = New System.Windows.Forms.Padding(2)
        Me.CbInType.Name = "CbInType"
        Me.CbInType.Size = New System.Drawing.Size(122, 21)
        Me.CbInType.TabIndex = 1
        '
        'CbAngleFormat
        '
        Me.CbAngleFormat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbAngleFormat.FormattingEnabled = True
        Me.CbAngleFormat.Location = New System.Drawing.Point(490, 82)
        Me.CbAngleFormat.Margin = New System.Windows.Forms.Padding(2)
        Me.CbAngleFormat.Name = "CbAngleFormat"
        Me.CbAngleFormat.Size = New System.Drawing.Size(122, 21)
        Me.CbAngleFormat.TabIndex = 2
        '
        'CbAngleSign
        '
        Me.CbAngleSign.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbAngleSign.FormattingEnabled = True
        Me.CbAngleSign.Items.AddRange(New Object() {"+/-", "Prefix (E/W & N/S)", "Suffix (E/W & N/S)"})
        Me.CbAngleSign.Location = New System.Drawing.Point(491, 109)
        Me.CbAngleSign.Name = "CbAngleSign"
        Me.CbAngleSign.Size = New System.Drawing.Size(120, 21)
        Me.CbAngleSign.TabIndex = 25
        '
        'Label4
        '
        Me.Label4.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(395, 59)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(90, 15)
        Me.Label4.TabIndex = 40
        Me.Label4.Text = "Coords Type:"
        '
        'Label2
        '
        Me.Label2.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(380, 85)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(105, 15)
        Me.Label2.TabIndex = 58
        Me.Label2.Text = "Coords Format:"
        '
        'Label3
        '
        Me.Label3.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(396, 111)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(89, 15)
        Me.Label3.TabIndex = 59
        Me.Label3.Text = "Coords Sign:"
        '
        'Label11
        '
        Me.Label11.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label11.AutoSize = True
        Me.TableLayoutPanel1.SetColumnSpan(Me.Label11, 2)
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(53, 85)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(97, 15)
        Me.Label11.TabIndex = 60
        Me.Label11.Text = "Header Rows:"
        '
        'BtTestParse
        '
        Me.BtTestParse.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtTestParse.Location = New System.Drawing.Point(488, 254)
        Me.BtTestParse.Margin = New System.Windows.Forms.Padding(0)
        Me.BtTestParse.Name = "BtTestParse"
        Me.BtTestParse.Size = New System.Drawing.Size(126, 26)
        Me.BtTestParse.TabIndex = 14
        Me.BtTestParse.Text = "Test Parse"
        Me.BtTestParse.UseVisualStyleBackColor = True
        '
        'BtUpdate
        '
        Me.TableLayoutPanel1.SetColumnSpan(Me.BtUpdate, 2)
        Me.BtUpdate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtUpdate.Location = New System.Drawing.Point(98, 106)
        Me.BtUpdate.Margin = New System.Windows.Forms.Padding(0)
        Me.BtUpdate.Name = "BtUpdate"
        Me.BtUpdate.Size = New System.Drawing.Size(128, 26)
        Me.BtUpdate.TabIndex = 36
        Me.BtUpdate.Text = "Update Preview"
        Me.BtUpdate.UseVisualStyleBackColor = True
        '
        'frmBatchConv
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(624, 577)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmBatchConv"
        Me.Padding = New System.Windows.Forms.Padding(5)
        Me.Text = "Batch Conversion"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        CType(Me.NumSrcMetricDec, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumSrcGeoDec, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumTgtMetricDec, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumTgtGeoDec, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DgvParsedInput, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumHeaderRows, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents CbInType As System.Windows.Forms.ComboBox
    Friend WithEvents CbAngleFormat As System.Windows.Forms.ComboBox
    Friend WithEvents CbValSep As System.Windows.Forms.ComboBox
    Friend WithEvents lblSrcXtext As System.Windows.Forms.Label
    Friend WithEvents lblSrcYtext As System.Windows.Forms.Label
    Friend WithEvents lblSrcZtext As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lblXparsed As System.Windows.Forms.Label
    Friend WithEvents lblYparsed As System.Windows.Forms.Label
    Friend WithEvents lblZparsed As System.Windows.Forms.Label
    Friend WithEvents BtTestParse As System.Windows.Forms.Button
    Friend WithEvents lblOutFile As System.Windows.Forms.Label
    Friend WithEvents btSelOut As System.Windows.Forms.Button
    Friend WithEvents CkInPrjCoords As System.Windows.Forms.CheckBox
    Friend WithEvents CbSrcGeoFmt As System.Windows.Forms.ComboBox
    Friend WithEvents CbTgtGeoFmt As System.Windows.Forms.ComboBox
    Friend WithEvents CkInGeoCoords As System.Windows.Forms.CheckBox
    Friend WithEvents CkOutPrjCoords As System.Windows.Forms.CheckBox
    Friend WithEvents CkOutGeoCoords As System.Windows.Forms.CheckBox
    Friend WithEvents BtConvert As System.Windows.Forms.Button
    Friend WithEvents CbAngleSign As System.Windows.Forms.ComboBox
    Friend WithEvents CbSrcAngSign As System.Windows.Forms.ComboBox
    Friend WithEvents CbTgtAngSign As System.Windows.Forms.ComboBox
    Friend WithEvents LblInFile As System.Windows.Forms.Label
    Friend WithEvents BtInFile As System.Windows.Forms.Button
    Friend WithEvents BtUpdate As System.Windows.Forms.Button
    Friend WithEvents DgvParsedInput As System.Windows.Forms.DataGridView
    Friend WithEvents CbEastCol As System.Windows.Forms.ComboBox
    Friend WithEvents CbNorthCol As System.Windows.Forms.ComboBox
    Friend WithEvents CbElevCol As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents CbSrcMetricSign As System.Windows.Forms.ComboBox
    Friend WithEvents CbTgtMetricSign As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents CbSrcMetricOrder As System.Windows.Forms.ComboBox
    Friend WithEvents CbTgtMetricOrder As System.Windows.Forms.ComboBox
    Friend WithEvents CbSrcGeoOrder As System.Windows.Forms.ComboBox
    Friend WithEvents CbTgtGeoOrder As System.Windows.Forms.ComboBox
    Friend WithEvents NumSrcMetricDec As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumSrcGeoDec As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumTgtMetricDec As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumTgtGeoDec As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumHeaderRows As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
End Class
