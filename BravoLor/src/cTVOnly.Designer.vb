<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class cTVOnly
    Inherits System.Windows.Forms.UserControl

    'UserControl reminja Dispose, ki počisti seznam komponent.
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

    'Zahtevano s strani načrtovalnika obrazca Windows
    Private components As System.ComponentModel.IContainer

    'OPOMBA: naslednji postopek je zahtevan s strani načrtovalnika obrazca Windows
    'Z njim lahko upravljate v načrtovalniku obrazca Windows.  
    'Z urejevalnikom kode ne spreminjajte.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(cTVOnly))
        Me.lblSteviloGen = New System.Windows.Forms.Label()
        Me.lblNaziv = New System.Windows.Forms.Label()
        Me.lblCona = New System.Windows.Forms.Label()
        Me.lblVolH1 = New System.Windows.Forms.Label()
        Me.lblVolH1Enota = New System.Windows.Forms.Label()
        Me.lblSteviloHra = New System.Windows.Forms.Label()
        Me.lblVolH2 = New System.Windows.Forms.Label()
        Me.lblVolH2Enota = New System.Windows.Forms.Label()
        Me.cbPrivzete = New System.Windows.Forms.CheckBox()
        Me.pickCona = New Syncfusion.Windows.Forms.ButtonAdv()
        Me.lblTempTV = New System.Windows.Forms.Label()
        Me.lblTempTVEnota = New System.Windows.Forms.Label()
        Me.lblTempHV = New System.Windows.Forms.Label()
        Me.lblTempHVEnota = New System.Windows.Forms.Label()
        Me.txtVolH2 = New BravoLor.cTextBox()
        Me.txtVolH1 = New BravoLor.cTextBox()
        Me.txtSteviloHra = New BravoLor.cTextBox()
        Me.txtTempHV = New BravoLor.cTextBox()
        Me.txtTempTV = New BravoLor.cTextBox()
        Me.txtSteviloGen = New BravoLor.cTextBox()
        Me.txtNaziv = New BravoLor.cTextBox()
        Me.txtCona = New BravoLor.cTextBox()
        Me.gridInput = New C1.Win.C1FlexGrid.C1FlexGrid()
        CType(Me.gridInput, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblSteviloGen
        '
        Me.lblSteviloGen.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblSteviloGen.ForeColor = System.Drawing.Color.DimGray
        Me.lblSteviloGen.Location = New System.Drawing.Point(8, 64)
        Me.lblSteviloGen.Name = "lblSteviloGen"
        Me.lblSteviloGen.Size = New System.Drawing.Size(168, 16)
        Me.lblSteviloGen.TabIndex = 66
        Me.lblSteviloGen.Text = "Število generatorjev toplote"
        Me.lblSteviloGen.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblNaziv
        '
        Me.lblNaziv.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblNaziv.ForeColor = System.Drawing.Color.DimGray
        Me.lblNaziv.Location = New System.Drawing.Point(8, 16)
        Me.lblNaziv.Name = "lblNaziv"
        Me.lblNaziv.Size = New System.Drawing.Size(168, 16)
        Me.lblNaziv.TabIndex = 67
        Me.lblNaziv.Text = "Naziv"
        Me.lblNaziv.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblCona
        '
        Me.lblCona.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblCona.ForeColor = System.Drawing.Color.DimGray
        Me.lblCona.Location = New System.Drawing.Point(8, 40)
        Me.lblCona.Name = "lblCona"
        Me.lblCona.Size = New System.Drawing.Size(168, 16)
        Me.lblCona.TabIndex = 68
        Me.lblCona.Text = "Cona (e)"
        Me.lblCona.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblVolH1
        '
        Me.lblVolH1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblVolH1.ForeColor = System.Drawing.Color.DimGray
        Me.lblVolH1.Location = New System.Drawing.Point(8, 108)
        Me.lblVolH1.Name = "lblVolH1"
        Me.lblVolH1.Size = New System.Drawing.Size(168, 16)
        Me.lblVolH1.TabIndex = 77
        Me.lblVolH1.Text = "Prostornina hranilnika H1"
        Me.lblVolH1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblVolH1Enota
        '
        Me.lblVolH1Enota.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblVolH1Enota.ForeColor = System.Drawing.Color.DimGray
        Me.lblVolH1Enota.Location = New System.Drawing.Point(224, 108)
        Me.lblVolH1Enota.Name = "lblVolH1Enota"
        Me.lblVolH1Enota.Size = New System.Drawing.Size(28, 16)
        Me.lblVolH1Enota.TabIndex = 79
        Me.lblVolH1Enota.Text = "l"
        '
        'lblSteviloHra
        '
        Me.lblSteviloHra.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblSteviloHra.ForeColor = System.Drawing.Color.DimGray
        Me.lblSteviloHra.Location = New System.Drawing.Point(269, 64)
        Me.lblSteviloHra.Name = "lblSteviloHra"
        Me.lblSteviloHra.Size = New System.Drawing.Size(168, 16)
        Me.lblSteviloHra.TabIndex = 104
        Me.lblSteviloHra.Text = "Število hranilnikov toplote"
        Me.lblSteviloHra.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblVolH2
        '
        Me.lblVolH2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblVolH2.ForeColor = System.Drawing.Color.DimGray
        Me.lblVolH2.Location = New System.Drawing.Point(269, 108)
        Me.lblVolH2.Name = "lblVolH2"
        Me.lblVolH2.Size = New System.Drawing.Size(168, 16)
        Me.lblVolH2.TabIndex = 106
        Me.lblVolH2.Text = "Volumen hranilnika H2"
        Me.lblVolH2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblVolH2Enota
        '
        Me.lblVolH2Enota.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblVolH2Enota.ForeColor = System.Drawing.Color.DimGray
        Me.lblVolH2Enota.Location = New System.Drawing.Point(481, 104)
        Me.lblVolH2Enota.Name = "lblVolH2Enota"
        Me.lblVolH2Enota.Size = New System.Drawing.Size(28, 16)
        Me.lblVolH2Enota.TabIndex = 108
        Me.lblVolH2Enota.Text = "l"
        '
        'cbPrivzete
        '
        Me.cbPrivzete.AutoSize = True
        Me.cbPrivzete.BackColor = System.Drawing.Color.Transparent
        Me.cbPrivzete.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cbPrivzete.Location = New System.Drawing.Point(365, 136)
        Me.cbPrivzete.Name = "cbPrivzete"
        Me.cbPrivzete.Size = New System.Drawing.Size(166, 17)
        Me.cbPrivzete.TabIndex = 109
        Me.cbPrivzete.Text = "Privzete vrednosti po projektu"
        Me.cbPrivzete.UseVisualStyleBackColor = False
        '
        'pickCona
        '
        Me.pickCona.Appearance = CType(3, Syncfusion.Windows.Forms.ButtonAppearance)
        Me.pickCona.BorderStyleAdv = CType(9, Syncfusion.Windows.Forms.ButtonAdvBorderStyle)
        Me.pickCona.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.pickCona.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.pickCona.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.pickCona.Image = CType(resources.GetObject("pickCona.Image"), System.Drawing.Image)
        Me.pickCona.Location = New System.Drawing.Point(504, 40)
        Me.pickCona.Name = "pickCona"
        Me.pickCona.Size = New System.Drawing.Size(15, 15)
        Me.pickCona.TabIndex = 50
        Me.pickCona.UseVisualStyle = False
        Me.pickCona.Visible = False
        '
        'lblTempTV
        '
        Me.lblTempTV.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblTempTV.ForeColor = System.Drawing.Color.DimGray
        Me.lblTempTV.Location = New System.Drawing.Point(8, 86)
        Me.lblTempTV.Name = "lblTempTV"
        Me.lblTempTV.Size = New System.Drawing.Size(168, 16)
        Me.lblTempTV.TabIndex = 77
        Me.lblTempTV.Text = "Temperatura tople vode"
        Me.lblTempTV.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblTempTVEnota
        '
        Me.lblTempTVEnota.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblTempTVEnota.ForeColor = System.Drawing.Color.DimGray
        Me.lblTempTVEnota.Location = New System.Drawing.Point(224, 86)
        Me.lblTempTVEnota.Name = "lblTempTVEnota"
        Me.lblTempTVEnota.Size = New System.Drawing.Size(28, 16)
        Me.lblTempTVEnota.TabIndex = 79
        Me.lblTempTVEnota.Text = "°C"
        '
        'lblTempHV
        '
        Me.lblTempHV.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblTempHV.ForeColor = System.Drawing.Color.DimGray
        Me.lblTempHV.Location = New System.Drawing.Point(267, 86)
        Me.lblTempHV.Name = "lblTempHV"
        Me.lblTempHV.Size = New System.Drawing.Size(168, 16)
        Me.lblTempHV.TabIndex = 77
        Me.lblTempHV.Text = "Temperatura hladne vode"
        Me.lblTempHV.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblTempHVEnota
        '
        Me.lblTempHVEnota.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblTempHVEnota.ForeColor = System.Drawing.Color.DimGray
        Me.lblTempHVEnota.Location = New System.Drawing.Point(483, 86)
        Me.lblTempHVEnota.Name = "lblTempHVEnota"
        Me.lblTempHVEnota.Size = New System.Drawing.Size(28, 16)
        Me.lblTempHVEnota.TabIndex = 79
        Me.lblTempHVEnota.Text = "°C"
        '
        'txtVolH2
        '
        Me.txtVolH2.BackColor = System.Drawing.SystemColors.Window
        Me.txtVolH2.CheckInput = False
        Me.txtVolH2.Enabled = False
        Me.txtVolH2.ErrorMessage = "Volumen hranilnika 2 je obvezno polje"
        Me.txtVolH2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtVolH2.InputFormat = BravoLor.cTextBox.eInputFormat.SteviloZDecimalko
        Me.txtVolH2.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtVolH2.Location = New System.Drawing.Point(443, 104)
        Me.txtVolH2.MaxLength = 32767
        Me.txtVolH2.MyBackColor = System.Drawing.Color.White
        Me.txtVolH2.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtVolH2.MyReadOnly = False
        Me.txtVolH2.MyText = "1"
        Me.txtVolH2.Name = "txtVolH2"
        Me.txtVolH2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtVolH2.SelectOnEnter = False
        Me.txtVolH2.Size = New System.Drawing.Size(34, 16)
        Me.txtVolH2.TabIndex = 107
        Me.txtVolH2.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'txtVolH1
        '
        Me.txtVolH1.BackColor = System.Drawing.SystemColors.Window
        Me.txtVolH1.CheckInput = False
        Me.txtVolH1.Enabled = False
        Me.txtVolH1.ErrorMessage = "Volumen hranilnika 1 je obvezno polje"
        Me.txtVolH1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtVolH1.InputFormat = BravoLor.cTextBox.eInputFormat.SteviloZDecimalko
        Me.txtVolH1.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtVolH1.Location = New System.Drawing.Point(184, 108)
        Me.txtVolH1.MaxLength = 32767
        Me.txtVolH1.MyBackColor = System.Drawing.Color.White
        Me.txtVolH1.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtVolH1.MyReadOnly = False
        Me.txtVolH1.MyText = "0"
        Me.txtVolH1.Name = "txtVolH1"
        Me.txtVolH1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtVolH1.SelectOnEnter = False
        Me.txtVolH1.Size = New System.Drawing.Size(34, 16)
        Me.txtVolH1.TabIndex = 78
        Me.txtVolH1.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'txtSteviloHra
        '
        Me.txtSteviloHra.BackColor = System.Drawing.SystemColors.Window
        Me.txtSteviloHra.CheckInput = False
        Me.txtSteviloHra.Enabled = False
        Me.txtSteviloHra.ErrorMessage = ""
        Me.txtSteviloHra.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtSteviloHra.InputFormat = BravoLor.cTextBox.eInputFormat.SteviloBrezDecimalke
        Me.txtSteviloHra.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtSteviloHra.Location = New System.Drawing.Point(443, 62)
        Me.txtSteviloHra.MaxLength = 1
        Me.txtSteviloHra.MyBackColor = System.Drawing.Color.White
        Me.txtSteviloHra.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSteviloHra.MyReadOnly = False
        Me.txtSteviloHra.MyText = "1"
        Me.txtSteviloHra.Name = "txtSteviloHra"
        Me.txtSteviloHra.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtSteviloHra.SelectOnEnter = False
        Me.txtSteviloHra.Size = New System.Drawing.Size(34, 16)
        Me.txtSteviloHra.TabIndex = 105
        Me.txtSteviloHra.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'txtTempHV
        '
        Me.txtTempHV.BackColor = System.Drawing.SystemColors.Window
        Me.txtTempHV.CheckInput = False
        Me.txtTempHV.Enabled = False
        Me.txtTempHV.ErrorMessage = "Volumen hranilnika 1 je obvezno polje"
        Me.txtTempHV.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtTempHV.InputFormat = BravoLor.cTextBox.eInputFormat.SteviloZDecimalko
        Me.txtTempHV.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtTempHV.Location = New System.Drawing.Point(443, 86)
        Me.txtTempHV.MaxLength = 32767
        Me.txtTempHV.MyBackColor = System.Drawing.Color.White
        Me.txtTempHV.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTempHV.MyReadOnly = False
        Me.txtTempHV.MyText = "0"
        Me.txtTempHV.Name = "txtTempHV"
        Me.txtTempHV.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtTempHV.SelectOnEnter = False
        Me.txtTempHV.Size = New System.Drawing.Size(34, 16)
        Me.txtTempHV.TabIndex = 78
        Me.txtTempHV.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'txtTempTV
        '
        Me.txtTempTV.BackColor = System.Drawing.SystemColors.Window
        Me.txtTempTV.CheckInput = False
        Me.txtTempTV.Enabled = False
        Me.txtTempTV.ErrorMessage = "Volumen hranilnika 1 je obvezno polje"
        Me.txtTempTV.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtTempTV.InputFormat = BravoLor.cTextBox.eInputFormat.SteviloZDecimalko
        Me.txtTempTV.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtTempTV.Location = New System.Drawing.Point(184, 86)
        Me.txtTempTV.MaxLength = 32767
        Me.txtTempTV.MyBackColor = System.Drawing.Color.White
        Me.txtTempTV.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTempTV.MyReadOnly = False
        Me.txtTempTV.MyText = "0"
        Me.txtTempTV.Name = "txtTempTV"
        Me.txtTempTV.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtTempTV.SelectOnEnter = False
        Me.txtTempTV.Size = New System.Drawing.Size(34, 16)
        Me.txtTempTV.TabIndex = 78
        Me.txtTempTV.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'txtSteviloGen
        '
        Me.txtSteviloGen.BackColor = System.Drawing.SystemColors.Window
        Me.txtSteviloGen.CheckInput = False
        Me.txtSteviloGen.Enabled = False
        Me.txtSteviloGen.ErrorMessage = ""
        Me.txtSteviloGen.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtSteviloGen.InputFormat = BravoLor.cTextBox.eInputFormat.SteviloBrezDecimalke
        Me.txtSteviloGen.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtSteviloGen.Location = New System.Drawing.Point(184, 64)
        Me.txtSteviloGen.MaxLength = 32767
        Me.txtSteviloGen.MyBackColor = System.Drawing.Color.White
        Me.txtSteviloGen.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSteviloGen.MyReadOnly = False
        Me.txtSteviloGen.MyText = "1"
        Me.txtSteviloGen.Name = "txtSteviloGen"
        Me.txtSteviloGen.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtSteviloGen.SelectOnEnter = False
        Me.txtSteviloGen.Size = New System.Drawing.Size(34, 16)
        Me.txtSteviloGen.TabIndex = 69
        Me.txtSteviloGen.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'txtNaziv
        '
        Me.txtNaziv.BackColor = System.Drawing.SystemColors.Window
        Me.txtNaziv.CheckInput = True
        Me.txtNaziv.Enabled = False
        Me.txtNaziv.ErrorMessage = "Naziv je obvezno vnosno polje"
        Me.txtNaziv.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtNaziv.InputFormat = BravoLor.cTextBox.eInputFormat.Niz
        Me.txtNaziv.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtNaziv.Location = New System.Drawing.Point(184, 16)
        Me.txtNaziv.MaxLength = 50
        Me.txtNaziv.MyBackColor = System.Drawing.Color.White
        Me.txtNaziv.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNaziv.MyReadOnly = False
        Me.txtNaziv.MyText = ""
        Me.txtNaziv.Name = "txtNaziv"
        Me.txtNaziv.SelectOnEnter = False
        Me.txtNaziv.Size = New System.Drawing.Size(334, 16)
        Me.txtNaziv.TabIndex = 51
        Me.txtNaziv.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'txtCona
        '
        Me.txtCona.BackColor = System.Drawing.SystemColors.Window
        Me.txtCona.CheckInput = True
        Me.txtCona.Enabled = False
        Me.txtCona.ErrorMessage = "Cona je obvezno vnosno polje"
        Me.txtCona.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtCona.InputFormat = BravoLor.cTextBox.eInputFormat.Niz
        Me.txtCona.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtCona.Location = New System.Drawing.Point(184, 40)
        Me.txtCona.MaxLength = 50
        Me.txtCona.MyBackColor = System.Drawing.Color.White
        Me.txtCona.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtCona.MyReadOnly = True
        Me.txtCona.MyText = ""
        Me.txtCona.Name = "txtCona"
        Me.txtCona.SelectOnEnter = False
        Me.txtCona.Size = New System.Drawing.Size(334, 16)
        Me.txtCona.TabIndex = 52
        Me.txtCona.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'gridInput
        '
        Me.gridInput.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None
        Me.gridInput.AllowResizing = C1.Win.C1FlexGrid.AllowResizingEnum.None
        Me.gridInput.AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None
        Me.gridInput.BackColor = System.Drawing.Color.White
        Me.gridInput.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.None
        Me.gridInput.ColumnInfo = resources.GetString("gridInput.ColumnInfo")
        Me.gridInput.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.gridInput.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.gridInput.ForeColor = System.Drawing.Color.Black
        Me.gridInput.HighLight = C1.Win.C1FlexGrid.HighLightEnum.Never
        Me.gridInput.Location = New System.Drawing.Point(8, 158)
        Me.gridInput.Name = "gridInput"
        Me.gridInput.Rows.Count = 11
        Me.gridInput.Rows.DefaultSize = 20
        Me.gridInput.Rows.MaxSize = 30
        Me.gridInput.Rows.MinSize = 24
        Me.gridInput.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.gridInput.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Cell
        Me.gridInput.ShowButtons = CType(2, C1.Win.C1FlexGrid.ShowButtonsEnum)
        Me.gridInput.ShowSortPosition = C1.Win.C1FlexGrid.ShowSortPositionEnum.None
        Me.gridInput.Size = New System.Drawing.Size(528, 334)
        Me.gridInput.StyleInfo = resources.GetString("gridInput.StyleInfo")
        Me.gridInput.TabIndex = 103
        '
        'cTVOnly
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.gridInput)
        Me.Controls.Add(Me.cbPrivzete)
        Me.Controls.Add(Me.lblVolH2Enota)
        Me.Controls.Add(Me.txtVolH2)
        Me.Controls.Add(Me.lblVolH2)
        Me.Controls.Add(Me.txtSteviloHra)
        Me.Controls.Add(Me.lblSteviloHra)
        Me.Controls.Add(Me.lblTempHVEnota)
        Me.Controls.Add(Me.lblTempTVEnota)
        Me.Controls.Add(Me.lblVolH1Enota)
        Me.Controls.Add(Me.txtTempHV)
        Me.Controls.Add(Me.txtTempTV)
        Me.Controls.Add(Me.txtVolH1)
        Me.Controls.Add(Me.lblTempHV)
        Me.Controls.Add(Me.lblTempTV)
        Me.Controls.Add(Me.lblVolH1)
        Me.Controls.Add(Me.pickCona)
        Me.Controls.Add(Me.txtSteviloGen)
        Me.Controls.Add(Me.lblCona)
        Me.Controls.Add(Me.lblNaziv)
        Me.Controls.Add(Me.lblSteviloGen)
        Me.Controls.Add(Me.txtNaziv)
        Me.Controls.Add(Me.txtCona)
        Me.Name = "cTVOnly"
        Me.Padding = New System.Windows.Forms.Padding(8, 0, 5, 0)
        Me.Size = New System.Drawing.Size(541, 492)
        CType(Me.gridInput, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pickCona As Syncfusion.Windows.Forms.ButtonAdv
    Friend WithEvents txtNaziv As cTextBox
    Friend WithEvents txtCona As cTextBox
    Friend WithEvents lblSteviloGen As System.Windows.Forms.Label
    Friend WithEvents lblNaziv As System.Windows.Forms.Label
    Friend WithEvents lblCona As System.Windows.Forms.Label
    Friend WithEvents txtSteviloGen As cTextBox
    Friend WithEvents lblVolH1 As System.Windows.Forms.Label
    Friend WithEvents txtVolH1 As cTextBox
    Friend WithEvents lblVolH1Enota As System.Windows.Forms.Label
    Friend WithEvents lblSteviloHra As System.Windows.Forms.Label
    Friend WithEvents txtSteviloHra As cTextBox
    Friend WithEvents lblVolH2 As System.Windows.Forms.Label
    Friend WithEvents txtVolH2 As cTextBox
    Friend WithEvents lblVolH2Enota As System.Windows.Forms.Label
    Friend WithEvents cbPrivzete As System.Windows.Forms.CheckBox
    Friend WithEvents lblTempTV As System.Windows.Forms.Label
    Friend WithEvents txtTempTV As cTextBox
    Friend WithEvents lblTempTVEnota As System.Windows.Forms.Label
    Friend WithEvents lblTempHV As System.Windows.Forms.Label
    Friend WithEvents txtTempHV As cTextBox
    Friend WithEvents lblTempHVEnota As System.Windows.Forms.Label
    Friend WithEvents gridInput As C1.Win.C1FlexGrid.C1FlexGrid

End Class
