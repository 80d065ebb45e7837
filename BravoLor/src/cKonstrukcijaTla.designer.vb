Partial Class cKonstrukcijaTla
    Inherits System.Windows.Forms.UserControl

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(cKonstrukcijaTla))
        Me.pnlVsebina = New System.Windows.Forms.Panel()
        Me.pnlPodatki = New System.Windows.Forms.Panel()
        Me.pickPrevodnostIzolacije = New Syncfusion.Windows.Forms.ButtonAdv()
        Me.pickPrevodnostTal = New Syncfusion.Windows.Forms.ButtonAdv()
        Me.pickTip = New Syncfusion.Windows.Forms.ButtonAdv()
        Me.lblEnota8 = New System.Windows.Forms.Label()
        Me.txtTempMedij = New BravoLor.cTextBox()
        Me.lblTempMedij = New System.Windows.Forms.Label()
        Me.txtGlobinaKleti = New BravoLor.cTextBox()
        Me.lblGlobinaKleti = New System.Windows.Forms.Label()
        Me.lblEnota7 = New System.Windows.Forms.Label()
        Me.lblEnota6 = New System.Windows.Forms.Label()
        Me.lblEnota5 = New System.Windows.Forms.Label()
        Me.txtPrevodnostIzolacije = New BravoLor.cTextBox()
        Me.lblPrevodnostIzolacije = New System.Windows.Forms.Label()
        Me.txtGlobinaIzolacije = New BravoLor.cTextBox()
        Me.lblGlobinaIzolacije = New System.Windows.Forms.Label()
        Me.lblenota4 = New System.Windows.Forms.Label()
        Me.lblDebelinaIzolacije = New System.Windows.Forms.Label()
        Me.txtDebelinaIzolacije = New BravoLor.cTextBox()
        Me.txtPrevodnostTal = New BravoLor.cTextBox()
        Me.lblPrevodnostTal = New System.Windows.Forms.Label()
        Me.lblenota3 = New System.Windows.Forms.Label()
        Me.txtObseg = New BravoLor.cTextBox()
        Me.lblObseg = New System.Windows.Forms.Label()
        Me.lblEnota2 = New System.Windows.Forms.Label()
        Me.txtDebelinaZidu = New BravoLor.cTextBox()
        Me.lblDebelinaZid = New System.Windows.Forms.Label()
        Me.lblEnota1 = New System.Windows.Forms.Label()
        Me.txtPovrsina = New BravoLor.cTextBox()
        Me.lblPovrsina = New System.Windows.Forms.Label()
        Me.txtNaziv = New BravoLor.cTextBox()
        Me.txtTip = New BravoLor.cTextBox()
        Me.lblNaziv = New System.Windows.Forms.Label()
        Me.lblTip = New System.Windows.Forms.Label()
        Me.gbSloji = New System.Windows.Forms.Panel()
        Me.btnUp = New System.Windows.Forms.Button()
        Me.btnDown = New System.Windows.Forms.Button()
        Me.pickMaterial = New Syncfusion.Windows.Forms.ButtonAdv()
        Me.pickMatVSkupini = New Syncfusion.Windows.Forms.ButtonAdv()
        Me.pickSkupinaMat = New Syncfusion.Windows.Forms.ButtonAdv()
        Me.lblU = New System.Windows.Forms.Label()
        Me.lblUmax = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btnBrisiSloj = New System.Windows.Forms.Button()
        Me.btnPopraviSloj = New System.Windows.Forms.Button()
        Me.btnVstaviSloj = New System.Windows.Forms.Button()
        Me.btnDodajSloj = New System.Windows.Forms.Button()
        Me.gridSloji = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.lblEnota10 = New System.Windows.Forms.Label()
        Me.txtDebelina = New BravoLor.cTextBox()
        Me.lblDebelina = New System.Windows.Forms.Label()
        Me.txtMaterial = New BravoLor.cTextBox()
        Me.lblMaterial = New System.Windows.Forms.Label()
        Me.lblMatVSkupini = New System.Windows.Forms.Label()
        Me.txtMatVSkupini = New BravoLor.cTextBox()
        Me.txtSkupinaMat = New BravoLor.cTextBox()
        Me.lblSkupinaMat = New System.Windows.Forms.Label()
        Me.pnlHeader = New System.Windows.Forms.Panel()
        Me.lblKonstrukcija = New BravoLor.cNaziv()
        Me.btnPreklici = New System.Windows.Forms.Button()
        Me.btnPotrdi = New System.Windows.Forms.Button()
        Me.pnlSeznam = New Syncfusion.Windows.Forms.Tools.GradientPanel()
        Me.gridKonstrukcije = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.btnAnaliza = New System.Windows.Forms.Button()
        Me.btnBrisi = New System.Windows.Forms.Button()
        Me.btnNov = New System.Windows.Forms.Button()
        Me.cmDodaj = New System.Windows.Forms.ContextMenu()
        Me.nmuNova = New System.Windows.Forms.MenuItem()
        Me.mnuPodvoji = New System.Windows.Forms.MenuItem()
        Me.mnuShranjena = New System.Windows.Forms.MenuItem()
        Me.btnUredi = New System.Windows.Forms.Button()
        Me.pnlImage = New System.Windows.Forms.Panel()
        Me.imList = New System.Windows.Forms.ImageList(Me.components)
        Me.lblLinkKonstrukcija = New System.Windows.Forms.Label()
        Me.txtLinkKonstrukcija = New BravoLor.cTextBox()
        Me.pickLinkKonstrukcija = New Syncfusion.Windows.Forms.ButtonAdv()
        Me.pnlVsebina.SuspendLayout()
        Me.pnlPodatki.SuspendLayout()
        Me.gbSloji.SuspendLayout()
        CType(Me.gridSloji, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlHeader.SuspendLayout()
        CType(Me.pnlSeznam, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlSeznam.SuspendLayout()
        CType(Me.gridKonstrukcije, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlVsebina
        '
        Me.pnlVsebina.BackColor = System.Drawing.Color.White
        Me.pnlVsebina.Controls.Add(Me.pnlPodatki)
        Me.pnlVsebina.Controls.Add(Me.pnlHeader)
        Me.pnlVsebina.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlVsebina.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.pnlVsebina.Location = New System.Drawing.Point(296, 0)
        Me.pnlVsebina.Name = "pnlVsebina"
        Me.pnlVsebina.Padding = New System.Windows.Forms.Padding(5, 8, 0, 0)
        Me.pnlVsebina.Size = New System.Drawing.Size(545, 673)
        Me.pnlVsebina.TabIndex = 2
        '
        'pnlPodatki
        '
        Me.pnlPodatki.BackColor = System.Drawing.Color.White
        Me.pnlPodatki.Controls.Add(Me.pickLinkKonstrukcija)
        Me.pnlPodatki.Controls.Add(Me.txtLinkKonstrukcija)
        Me.pnlPodatki.Controls.Add(Me.lblLinkKonstrukcija)
        Me.pnlPodatki.Controls.Add(Me.pickPrevodnostIzolacije)
        Me.pnlPodatki.Controls.Add(Me.pickPrevodnostTal)
        Me.pnlPodatki.Controls.Add(Me.pickTip)
        Me.pnlPodatki.Controls.Add(Me.lblEnota8)
        Me.pnlPodatki.Controls.Add(Me.txtTempMedij)
        Me.pnlPodatki.Controls.Add(Me.lblTempMedij)
        Me.pnlPodatki.Controls.Add(Me.txtGlobinaKleti)
        Me.pnlPodatki.Controls.Add(Me.lblGlobinaKleti)
        Me.pnlPodatki.Controls.Add(Me.lblEnota7)
        Me.pnlPodatki.Controls.Add(Me.lblEnota6)
        Me.pnlPodatki.Controls.Add(Me.lblEnota5)
        Me.pnlPodatki.Controls.Add(Me.txtPrevodnostIzolacije)
        Me.pnlPodatki.Controls.Add(Me.lblPrevodnostIzolacije)
        Me.pnlPodatki.Controls.Add(Me.txtGlobinaIzolacije)
        Me.pnlPodatki.Controls.Add(Me.lblGlobinaIzolacije)
        Me.pnlPodatki.Controls.Add(Me.lblenota4)
        Me.pnlPodatki.Controls.Add(Me.lblDebelinaIzolacije)
        Me.pnlPodatki.Controls.Add(Me.txtDebelinaIzolacije)
        Me.pnlPodatki.Controls.Add(Me.txtPrevodnostTal)
        Me.pnlPodatki.Controls.Add(Me.lblPrevodnostTal)
        Me.pnlPodatki.Controls.Add(Me.lblenota3)
        Me.pnlPodatki.Controls.Add(Me.txtObseg)
        Me.pnlPodatki.Controls.Add(Me.lblObseg)
        Me.pnlPodatki.Controls.Add(Me.lblEnota2)
        Me.pnlPodatki.Controls.Add(Me.txtDebelinaZidu)
        Me.pnlPodatki.Controls.Add(Me.lblDebelinaZid)
        Me.pnlPodatki.Controls.Add(Me.lblEnota1)
        Me.pnlPodatki.Controls.Add(Me.txtPovrsina)
        Me.pnlPodatki.Controls.Add(Me.lblPovrsina)
        Me.pnlPodatki.Controls.Add(Me.txtNaziv)
        Me.pnlPodatki.Controls.Add(Me.txtTip)
        Me.pnlPodatki.Controls.Add(Me.lblNaziv)
        Me.pnlPodatki.Controls.Add(Me.lblTip)
        Me.pnlPodatki.Controls.Add(Me.gbSloji)
        Me.pnlPodatki.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlPodatki.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.pnlPodatki.Location = New System.Drawing.Point(5, 34)
        Me.pnlPodatki.Name = "pnlPodatki"
        Me.pnlPodatki.Size = New System.Drawing.Size(540, 639)
        Me.pnlPodatki.TabIndex = 23
        Me.pnlPodatki.Visible = False
        '
        'pickPrevodnostIzolacije
        '
        Me.pickPrevodnostIzolacije.Appearance = CType(3, Syncfusion.Windows.Forms.ButtonAppearance)
        Me.pickPrevodnostIzolacije.BorderStyleAdv = CType(9, Syncfusion.Windows.Forms.ButtonAdvBorderStyle)
        Me.pickPrevodnostIzolacije.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.pickPrevodnostIzolacije.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Silver
        Me.pickPrevodnostIzolacije.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.pickPrevodnostIzolacije.Image = CType(resources.GetObject("pickPrevodnostIzolacije.Image"), System.Drawing.Image)
        Me.pickPrevodnostIzolacije.Location = New System.Drawing.Point(473, 112)
        Me.pickPrevodnostIzolacije.Name = "pickPrevodnostIzolacije"
        Me.pickPrevodnostIzolacije.Size = New System.Drawing.Size(15, 15)
        Me.pickPrevodnostIzolacije.TabIndex = 0
        Me.pickPrevodnostIzolacije.Visible = False
        '
        'pickPrevodnostTal
        '
        Me.pickPrevodnostTal.Appearance = CType(3, Syncfusion.Windows.Forms.ButtonAppearance)
        Me.pickPrevodnostTal.BorderStyleAdv = CType(9, Syncfusion.Windows.Forms.ButtonAdvBorderStyle)
        Me.pickPrevodnostTal.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.pickPrevodnostTal.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Silver
        Me.pickPrevodnostTal.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.pickPrevodnostTal.Image = CType(resources.GetObject("pickPrevodnostTal.Image"), System.Drawing.Image)
        Me.pickPrevodnostTal.Location = New System.Drawing.Point(217, 135)
        Me.pickPrevodnostTal.Name = "pickPrevodnostTal"
        Me.pickPrevodnostTal.Size = New System.Drawing.Size(15, 15)
        Me.pickPrevodnostTal.TabIndex = 0
        Me.pickPrevodnostTal.Visible = False
        '
        'pickTip
        '
        Me.pickTip.Appearance = CType(3, Syncfusion.Windows.Forms.ButtonAppearance)
        Me.pickTip.BorderStyleAdv = CType(9, Syncfusion.Windows.Forms.ButtonAdvBorderStyle)
        Me.pickTip.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.pickTip.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Silver
        Me.pickTip.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.pickTip.Image = CType(resources.GetObject("pickTip.Image"), System.Drawing.Image)
        Me.pickTip.Location = New System.Drawing.Point(513, 40)
        Me.pickTip.Name = "pickTip"
        Me.pickTip.Size = New System.Drawing.Size(15, 15)
        Me.pickTip.TabIndex = 0
        Me.pickTip.Visible = False
        '
        'lblEnota8
        '
        Me.lblEnota8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblEnota8.ForeColor = System.Drawing.Color.DimGray
        Me.lblEnota8.Location = New System.Drawing.Point(492, 64)
        Me.lblEnota8.Name = "lblEnota8"
        Me.lblEnota8.Size = New System.Drawing.Size(40, 16)
        Me.lblEnota8.TabIndex = 102
        Me.lblEnota8.Text = "°C"
        Me.lblEnota8.Visible = False
        '
        'txtTempMedij
        '
        Me.txtTempMedij.BackColor = System.Drawing.SystemColors.Window
        Me.txtTempMedij.CheckInput = True
        Me.txtTempMedij.Enabled = False
        Me.txtTempMedij.ErrorMessage = "Temperatura grelnega medija je obvezno vnosno polje"
        Me.txtTempMedij.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtTempMedij.InputFormat = BravoLor.cTextBox.eInputFormat.SteviloZDecimalko
        Me.txtTempMedij.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtTempMedij.Location = New System.Drawing.Point(408, 64)
        Me.txtTempMedij.MaxLength = 32767
        Me.txtTempMedij.MyBackColor = System.Drawing.Color.White
        Me.txtTempMedij.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTempMedij.MyReadOnly = False
        Me.txtTempMedij.MyText = ""
        Me.txtTempMedij.Name = "txtTempMedij"
        Me.txtTempMedij.SelectOnEnter = False
        Me.txtTempMedij.Size = New System.Drawing.Size(80, 16)
        Me.txtTempMedij.TabIndex = 7
        Me.txtTempMedij.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtTempMedij.Visible = False
        '
        'lblTempMedij
        '
        Me.lblTempMedij.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblTempMedij.ForeColor = System.Drawing.Color.DimGray
        Me.lblTempMedij.Location = New System.Drawing.Point(264, 64)
        Me.lblTempMedij.Name = "lblTempMedij"
        Me.lblTempMedij.Size = New System.Drawing.Size(136, 16)
        Me.lblTempMedij.TabIndex = 101
        Me.lblTempMedij.Text = "Temp. greln. medija"
        Me.lblTempMedij.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblTempMedij.Visible = False
        '
        'txtGlobinaKleti
        '
        Me.txtGlobinaKleti.BackColor = System.Drawing.SystemColors.Window
        Me.txtGlobinaKleti.CheckInput = True
        Me.txtGlobinaKleti.Enabled = False
        Me.txtGlobinaKleti.ErrorMessage = "Globina kleti je obvezno vnosno polje"
        Me.txtGlobinaKleti.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtGlobinaKleti.InputFormat = BravoLor.cTextBox.eInputFormat.SteviloZDecimalko
        Me.txtGlobinaKleti.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtGlobinaKleti.Location = New System.Drawing.Point(408, 88)
        Me.txtGlobinaKleti.MaxLength = 32767
        Me.txtGlobinaKleti.MyBackColor = System.Drawing.Color.White
        Me.txtGlobinaKleti.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtGlobinaKleti.MyReadOnly = False
        Me.txtGlobinaKleti.MyText = ""
        Me.txtGlobinaKleti.Name = "txtGlobinaKleti"
        Me.txtGlobinaKleti.SelectOnEnter = False
        Me.txtGlobinaKleti.Size = New System.Drawing.Size(80, 16)
        Me.txtGlobinaKleti.TabIndex = 8
        Me.txtGlobinaKleti.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtGlobinaKleti.Visible = False
        '
        'lblGlobinaKleti
        '
        Me.lblGlobinaKleti.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblGlobinaKleti.ForeColor = System.Drawing.Color.DimGray
        Me.lblGlobinaKleti.Location = New System.Drawing.Point(280, 88)
        Me.lblGlobinaKleti.Name = "lblGlobinaKleti"
        Me.lblGlobinaKleti.Size = New System.Drawing.Size(120, 16)
        Me.lblGlobinaKleti.TabIndex = 99
        Me.lblGlobinaKleti.Text = "Globina kleti"
        Me.lblGlobinaKleti.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblGlobinaKleti.Visible = False
        '
        'lblEnota7
        '
        Me.lblEnota7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblEnota7.ForeColor = System.Drawing.Color.DimGray
        Me.lblEnota7.Location = New System.Drawing.Point(492, 112)
        Me.lblEnota7.Name = "lblEnota7"
        Me.lblEnota7.Size = New System.Drawing.Size(40, 16)
        Me.lblEnota7.TabIndex = 97
        Me.lblEnota7.Text = "W/mK"
        Me.lblEnota7.Visible = False
        '
        'lblEnota6
        '
        Me.lblEnota6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblEnota6.ForeColor = System.Drawing.Color.DimGray
        Me.lblEnota6.Location = New System.Drawing.Point(492, 88)
        Me.lblEnota6.Name = "lblEnota6"
        Me.lblEnota6.Size = New System.Drawing.Size(24, 16)
        Me.lblEnota6.TabIndex = 96
        Me.lblEnota6.Text = "cm"
        Me.lblEnota6.Visible = False
        '
        'lblEnota5
        '
        Me.lblEnota5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblEnota5.ForeColor = System.Drawing.Color.DimGray
        Me.lblEnota5.Location = New System.Drawing.Point(492, 64)
        Me.lblEnota5.Name = "lblEnota5"
        Me.lblEnota5.Size = New System.Drawing.Size(24, 16)
        Me.lblEnota5.TabIndex = 95
        Me.lblEnota5.Text = "cm"
        Me.lblEnota5.Visible = False
        '
        'txtPrevodnostIzolacije
        '
        Me.txtPrevodnostIzolacije.BackColor = System.Drawing.SystemColors.Window
        Me.txtPrevodnostIzolacije.CheckInput = True
        Me.txtPrevodnostIzolacije.Enabled = False
        Me.txtPrevodnostIzolacije.ErrorMessage = "Prevodnost izolacije je obvezno vnosno polje"
        Me.txtPrevodnostIzolacije.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtPrevodnostIzolacije.InputFormat = BravoLor.cTextBox.eInputFormat.SteviloZDecimalko
        Me.txtPrevodnostIzolacije.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtPrevodnostIzolacije.Location = New System.Drawing.Point(408, 112)
        Me.txtPrevodnostIzolacije.MaxLength = 32767
        Me.txtPrevodnostIzolacije.MyBackColor = System.Drawing.Color.White
        Me.txtPrevodnostIzolacije.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPrevodnostIzolacije.MyReadOnly = True
        Me.txtPrevodnostIzolacije.MyText = ""
        Me.txtPrevodnostIzolacije.Name = "txtPrevodnostIzolacije"
        Me.txtPrevodnostIzolacije.SelectOnEnter = True
        Me.txtPrevodnostIzolacije.Size = New System.Drawing.Size(80, 16)
        Me.txtPrevodnostIzolacije.TabIndex = 9
        Me.txtPrevodnostIzolacije.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.txtPrevodnostIzolacije.Visible = False
        '
        'lblPrevodnostIzolacije
        '
        Me.lblPrevodnostIzolacije.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblPrevodnostIzolacije.ForeColor = System.Drawing.Color.DimGray
        Me.lblPrevodnostIzolacije.Location = New System.Drawing.Point(280, 112)
        Me.lblPrevodnostIzolacije.Name = "lblPrevodnostIzolacije"
        Me.lblPrevodnostIzolacije.Size = New System.Drawing.Size(120, 16)
        Me.lblPrevodnostIzolacije.TabIndex = 93
        Me.lblPrevodnostIzolacije.Text = "Prevodnost izolacije"
        Me.lblPrevodnostIzolacije.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblPrevodnostIzolacije.Visible = False
        '
        'txtGlobinaIzolacije
        '
        Me.txtGlobinaIzolacije.BackColor = System.Drawing.SystemColors.Window
        Me.txtGlobinaIzolacije.CheckInput = True
        Me.txtGlobinaIzolacije.Enabled = False
        Me.txtGlobinaIzolacije.ErrorMessage = "Globina izolacije je obvezno vnosno polje"
        Me.txtGlobinaIzolacije.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtGlobinaIzolacije.InputFormat = BravoLor.cTextBox.eInputFormat.SteviloZDecimalko
        Me.txtGlobinaIzolacije.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtGlobinaIzolacije.Location = New System.Drawing.Point(408, 88)
        Me.txtGlobinaIzolacije.MaxLength = 32767
        Me.txtGlobinaIzolacije.MyBackColor = System.Drawing.Color.White
        Me.txtGlobinaIzolacije.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtGlobinaIzolacije.MyReadOnly = False
        Me.txtGlobinaIzolacije.MyText = ""
        Me.txtGlobinaIzolacije.Name = "txtGlobinaIzolacije"
        Me.txtGlobinaIzolacije.SelectOnEnter = False
        Me.txtGlobinaIzolacije.Size = New System.Drawing.Size(80, 16)
        Me.txtGlobinaIzolacije.TabIndex = 8
        Me.txtGlobinaIzolacije.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtGlobinaIzolacije.Visible = False
        '
        'lblGlobinaIzolacije
        '
        Me.lblGlobinaIzolacije.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblGlobinaIzolacije.ForeColor = System.Drawing.Color.DimGray
        Me.lblGlobinaIzolacije.Location = New System.Drawing.Point(280, 88)
        Me.lblGlobinaIzolacije.Name = "lblGlobinaIzolacije"
        Me.lblGlobinaIzolacije.Size = New System.Drawing.Size(120, 16)
        Me.lblGlobinaIzolacije.TabIndex = 91
        Me.lblGlobinaIzolacije.Text = "Globina izolacije"
        Me.lblGlobinaIzolacije.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblGlobinaIzolacije.Visible = False
        '
        'lblenota4
        '
        Me.lblenota4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblenota4.ForeColor = System.Drawing.Color.DimGray
        Me.lblenota4.Location = New System.Drawing.Point(236, 136)
        Me.lblenota4.Name = "lblenota4"
        Me.lblenota4.Size = New System.Drawing.Size(40, 16)
        Me.lblenota4.TabIndex = 90
        Me.lblenota4.Text = "W/mK"
        Me.lblenota4.Visible = False
        '
        'lblDebelinaIzolacije
        '
        Me.lblDebelinaIzolacije.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblDebelinaIzolacije.ForeColor = System.Drawing.Color.DimGray
        Me.lblDebelinaIzolacije.Location = New System.Drawing.Point(272, 64)
        Me.lblDebelinaIzolacije.Name = "lblDebelinaIzolacije"
        Me.lblDebelinaIzolacije.Size = New System.Drawing.Size(128, 16)
        Me.lblDebelinaIzolacije.TabIndex = 89
        Me.lblDebelinaIzolacije.Text = "Debelina izolacije"
        Me.lblDebelinaIzolacije.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblDebelinaIzolacije.Visible = False
        '
        'txtDebelinaIzolacije
        '
        Me.txtDebelinaIzolacije.BackColor = System.Drawing.SystemColors.Window
        Me.txtDebelinaIzolacije.CheckInput = True
        Me.txtDebelinaIzolacije.Enabled = False
        Me.txtDebelinaIzolacije.ErrorMessage = "Debelina izolacije je obvezno vnosno polje"
        Me.txtDebelinaIzolacije.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtDebelinaIzolacije.InputFormat = BravoLor.cTextBox.eInputFormat.SteviloZDecimalko
        Me.txtDebelinaIzolacije.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtDebelinaIzolacije.Location = New System.Drawing.Point(408, 64)
        Me.txtDebelinaIzolacije.MaxLength = 32767
        Me.txtDebelinaIzolacije.MyBackColor = System.Drawing.Color.White
        Me.txtDebelinaIzolacije.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDebelinaIzolacije.MyReadOnly = False
        Me.txtDebelinaIzolacije.MyText = ""
        Me.txtDebelinaIzolacije.Name = "txtDebelinaIzolacije"
        Me.txtDebelinaIzolacije.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtDebelinaIzolacije.SelectOnEnter = False
        Me.txtDebelinaIzolacije.Size = New System.Drawing.Size(80, 16)
        Me.txtDebelinaIzolacije.TabIndex = 7
        Me.txtDebelinaIzolacije.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtDebelinaIzolacije.Visible = False
        '
        'txtPrevodnostTal
        '
        Me.txtPrevodnostTal.BackColor = System.Drawing.SystemColors.Window
        Me.txtPrevodnostTal.CheckInput = True
        Me.txtPrevodnostTal.Enabled = False
        Me.txtPrevodnostTal.ErrorMessage = "Prevodnost tal je obvezno vnosno polje"
        Me.txtPrevodnostTal.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtPrevodnostTal.InputFormat = BravoLor.cTextBox.eInputFormat.SteviloZDecimalko
        Me.txtPrevodnostTal.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtPrevodnostTal.Location = New System.Drawing.Point(152, 136)
        Me.txtPrevodnostTal.MaxLength = 32767
        Me.txtPrevodnostTal.MyBackColor = System.Drawing.Color.White
        Me.txtPrevodnostTal.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPrevodnostTal.MyReadOnly = True
        Me.txtPrevodnostTal.MyText = ""
        Me.txtPrevodnostTal.Name = "txtPrevodnostTal"
        Me.txtPrevodnostTal.SelectOnEnter = False
        Me.txtPrevodnostTal.Size = New System.Drawing.Size(80, 16)
        Me.txtPrevodnostTal.TabIndex = 6
        Me.txtPrevodnostTal.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.txtPrevodnostTal.Visible = False
        '
        'lblPrevodnostTal
        '
        Me.lblPrevodnostTal.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblPrevodnostTal.ForeColor = System.Drawing.Color.DimGray
        Me.lblPrevodnostTal.Location = New System.Drawing.Point(16, 136)
        Me.lblPrevodnostTal.Name = "lblPrevodnostTal"
        Me.lblPrevodnostTal.Size = New System.Drawing.Size(128, 16)
        Me.lblPrevodnostTal.TabIndex = 86
        Me.lblPrevodnostTal.Text = "Prevodnost tal"
        Me.lblPrevodnostTal.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblPrevodnostTal.Visible = False
        '
        'lblenota3
        '
        Me.lblenota3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblenota3.ForeColor = System.Drawing.Color.DimGray
        Me.lblenota3.Location = New System.Drawing.Point(236, 112)
        Me.lblenota3.Name = "lblenota3"
        Me.lblenota3.Size = New System.Drawing.Size(24, 16)
        Me.lblenota3.TabIndex = 85
        Me.lblenota3.Text = "m"
        Me.lblenota3.Visible = False
        '
        'txtObseg
        '
        Me.txtObseg.BackColor = System.Drawing.SystemColors.Window
        Me.txtObseg.CheckInput = True
        Me.txtObseg.Enabled = False
        Me.txtObseg.ErrorMessage = "Obseg je obvezno vnosno polje"
        Me.txtObseg.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtObseg.InputFormat = BravoLor.cTextBox.eInputFormat.SteviloZDecimalko
        Me.txtObseg.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtObseg.Location = New System.Drawing.Point(152, 112)
        Me.txtObseg.MaxLength = 32767
        Me.txtObseg.MyBackColor = System.Drawing.Color.White
        Me.txtObseg.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtObseg.MyReadOnly = False
        Me.txtObseg.MyText = ""
        Me.txtObseg.Name = "txtObseg"
        Me.txtObseg.SelectOnEnter = False
        Me.txtObseg.Size = New System.Drawing.Size(80, 16)
        Me.txtObseg.TabIndex = 5
        Me.txtObseg.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtObseg.Visible = False
        '
        'lblObseg
        '
        Me.lblObseg.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblObseg.ForeColor = System.Drawing.Color.DimGray
        Me.lblObseg.Location = New System.Drawing.Point(16, 112)
        Me.lblObseg.Name = "lblObseg"
        Me.lblObseg.Size = New System.Drawing.Size(128, 16)
        Me.lblObseg.TabIndex = 83
        Me.lblObseg.Text = "Obseg"
        Me.lblObseg.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblObseg.Visible = False
        '
        'lblEnota2
        '
        Me.lblEnota2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblEnota2.ForeColor = System.Drawing.Color.DimGray
        Me.lblEnota2.Location = New System.Drawing.Point(236, 88)
        Me.lblEnota2.Name = "lblEnota2"
        Me.lblEnota2.Size = New System.Drawing.Size(24, 16)
        Me.lblEnota2.TabIndex = 82
        Me.lblEnota2.Text = "cm"
        Me.lblEnota2.Visible = False
        '
        'txtDebelinaZidu
        '
        Me.txtDebelinaZidu.BackColor = System.Drawing.SystemColors.Window
        Me.txtDebelinaZidu.CheckInput = True
        Me.txtDebelinaZidu.Enabled = False
        Me.txtDebelinaZidu.ErrorMessage = "Debelina zidu je obvezno vnosno polje"
        Me.txtDebelinaZidu.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtDebelinaZidu.InputFormat = BravoLor.cTextBox.eInputFormat.SteviloZDecimalko
        Me.txtDebelinaZidu.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtDebelinaZidu.Location = New System.Drawing.Point(152, 88)
        Me.txtDebelinaZidu.MaxLength = 32767
        Me.txtDebelinaZidu.MyBackColor = System.Drawing.Color.White
        Me.txtDebelinaZidu.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDebelinaZidu.MyReadOnly = False
        Me.txtDebelinaZidu.MyText = ""
        Me.txtDebelinaZidu.Name = "txtDebelinaZidu"
        Me.txtDebelinaZidu.SelectOnEnter = False
        Me.txtDebelinaZidu.Size = New System.Drawing.Size(80, 16)
        Me.txtDebelinaZidu.TabIndex = 4
        Me.txtDebelinaZidu.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtDebelinaZidu.Visible = False
        '
        'lblDebelinaZid
        '
        Me.lblDebelinaZid.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblDebelinaZid.ForeColor = System.Drawing.Color.DimGray
        Me.lblDebelinaZid.Location = New System.Drawing.Point(16, 88)
        Me.lblDebelinaZid.Name = "lblDebelinaZid"
        Me.lblDebelinaZid.Size = New System.Drawing.Size(128, 16)
        Me.lblDebelinaZid.TabIndex = 80
        Me.lblDebelinaZid.Text = "Debelina zidu"
        Me.lblDebelinaZid.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblDebelinaZid.Visible = False
        '
        'lblEnota1
        '
        Me.lblEnota1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblEnota1.ForeColor = System.Drawing.Color.DimGray
        Me.lblEnota1.Location = New System.Drawing.Point(236, 64)
        Me.lblEnota1.Name = "lblEnota1"
        Me.lblEnota1.Size = New System.Drawing.Size(24, 16)
        Me.lblEnota1.TabIndex = 66
        Me.lblEnota1.Text = "m²"
        '
        'txtPovrsina
        '
        Me.txtPovrsina.BackColor = System.Drawing.SystemColors.Window
        Me.txtPovrsina.CheckInput = True
        Me.txtPovrsina.Enabled = False
        Me.txtPovrsina.ErrorMessage = "Površina tal je obvezno vnosno polje"
        Me.txtPovrsina.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtPovrsina.InputFormat = BravoLor.cTextBox.eInputFormat.SteviloZDecimalko
        Me.txtPovrsina.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtPovrsina.Location = New System.Drawing.Point(152, 64)
        Me.txtPovrsina.MaxLength = 32767
        Me.txtPovrsina.MyBackColor = System.Drawing.Color.White
        Me.txtPovrsina.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPovrsina.MyReadOnly = False
        Me.txtPovrsina.MyText = ""
        Me.txtPovrsina.Name = "txtPovrsina"
        Me.txtPovrsina.SelectOnEnter = False
        Me.txtPovrsina.Size = New System.Drawing.Size(80, 16)
        Me.txtPovrsina.TabIndex = 3
        Me.txtPovrsina.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblPovrsina
        '
        Me.lblPovrsina.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblPovrsina.ForeColor = System.Drawing.Color.DimGray
        Me.lblPovrsina.Location = New System.Drawing.Point(16, 64)
        Me.lblPovrsina.Name = "lblPovrsina"
        Me.lblPovrsina.Size = New System.Drawing.Size(128, 16)
        Me.lblPovrsina.TabIndex = 47
        Me.lblPovrsina.Text = "Povrsina tal"
        Me.lblPovrsina.TextAlign = System.Drawing.ContentAlignment.TopRight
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
        Me.txtNaziv.Location = New System.Drawing.Point(152, 16)
        Me.txtNaziv.MaxLength = 50
        Me.txtNaziv.MyBackColor = System.Drawing.Color.White
        Me.txtNaziv.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNaziv.MyReadOnly = False
        Me.txtNaziv.MyText = ""
        Me.txtNaziv.Name = "txtNaziv"
        Me.txtNaziv.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtNaziv.SelectOnEnter = False
        Me.txtNaziv.Size = New System.Drawing.Size(376, 16)
        Me.txtNaziv.TabIndex = 1
        Me.txtNaziv.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'txtTip
        '
        Me.txtTip.BackColor = System.Drawing.SystemColors.Window
        Me.txtTip.CheckInput = True
        Me.txtTip.Enabled = False
        Me.txtTip.ErrorMessage = "Tip Konstrukcije je obvezno vnoso polje"
        Me.txtTip.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtTip.InputFormat = BravoLor.cTextBox.eInputFormat.Niz
        Me.txtTip.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtTip.Location = New System.Drawing.Point(152, 40)
        Me.txtTip.MaxLength = 50
        Me.txtTip.MyBackColor = System.Drawing.Color.White
        Me.txtTip.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTip.MyReadOnly = True
        Me.txtTip.MyText = ""
        Me.txtTip.Name = "txtTip"
        Me.txtTip.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtTip.SelectOnEnter = False
        Me.txtTip.Size = New System.Drawing.Size(376, 16)
        Me.txtTip.TabIndex = 2
        Me.txtTip.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'lblNaziv
        '
        Me.lblNaziv.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblNaziv.ForeColor = System.Drawing.Color.DimGray
        Me.lblNaziv.Location = New System.Drawing.Point(16, 16)
        Me.lblNaziv.Name = "lblNaziv"
        Me.lblNaziv.Size = New System.Drawing.Size(128, 16)
        Me.lblNaziv.TabIndex = 44
        Me.lblNaziv.Text = "Naziv"
        Me.lblNaziv.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblTip
        '
        Me.lblTip.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblTip.ForeColor = System.Drawing.Color.DimGray
        Me.lblTip.Location = New System.Drawing.Point(16, 40)
        Me.lblTip.Name = "lblTip"
        Me.lblTip.Size = New System.Drawing.Size(128, 16)
        Me.lblTip.TabIndex = 43
        Me.lblTip.Text = "Tip konstrukcije"
        Me.lblTip.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'gbSloji
        '
        Me.gbSloji.Controls.Add(Me.btnUp)
        Me.gbSloji.Controls.Add(Me.btnDown)
        Me.gbSloji.Controls.Add(Me.pickMaterial)
        Me.gbSloji.Controls.Add(Me.pickMatVSkupini)
        Me.gbSloji.Controls.Add(Me.pickSkupinaMat)
        Me.gbSloji.Controls.Add(Me.lblU)
        Me.gbSloji.Controls.Add(Me.lblUmax)
        Me.gbSloji.Controls.Add(Me.Label3)
        Me.gbSloji.Controls.Add(Me.Label2)
        Me.gbSloji.Controls.Add(Me.btnBrisiSloj)
        Me.gbSloji.Controls.Add(Me.btnPopraviSloj)
        Me.gbSloji.Controls.Add(Me.btnVstaviSloj)
        Me.gbSloji.Controls.Add(Me.btnDodajSloj)
        Me.gbSloji.Controls.Add(Me.gridSloji)
        Me.gbSloji.Controls.Add(Me.lblEnota10)
        Me.gbSloji.Controls.Add(Me.txtDebelina)
        Me.gbSloji.Controls.Add(Me.lblDebelina)
        Me.gbSloji.Controls.Add(Me.txtMaterial)
        Me.gbSloji.Controls.Add(Me.lblMaterial)
        Me.gbSloji.Controls.Add(Me.lblMatVSkupini)
        Me.gbSloji.Controls.Add(Me.txtMatVSkupini)
        Me.gbSloji.Controls.Add(Me.txtSkupinaMat)
        Me.gbSloji.Controls.Add(Me.lblSkupinaMat)
        Me.gbSloji.Enabled = False
        Me.gbSloji.Location = New System.Drawing.Point(8, 168)
        Me.gbSloji.Name = "gbSloji"
        Me.gbSloji.Size = New System.Drawing.Size(528, 471)
        Me.gbSloji.TabIndex = 10
        Me.gbSloji.Visible = False
        '
        'btnUp
        '
        Me.btnUp.BackColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.btnUp.FlatAppearance.BorderSize = 0
        Me.btnUp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnUp.Font = New System.Drawing.Font("Wingdings 3", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.btnUp.ForeColor = System.Drawing.Color.White
        Me.btnUp.Image = CType(resources.GetObject("btnUp.Image"), System.Drawing.Image)
        Me.btnUp.Location = New System.Drawing.Point(492, 445)
        Me.btnUp.Name = "btnUp"
        Me.btnUp.Padding = New System.Windows.Forms.Padding(0, 0, 0, 3)
        Me.btnUp.Size = New System.Drawing.Size(28, 20)
        Me.btnUp.TabIndex = 119
        Me.btnUp.UseVisualStyleBackColor = False
        Me.btnUp.Visible = False
        '
        'btnDown
        '
        Me.btnDown.BackColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.btnDown.FlatAppearance.BorderSize = 0
        Me.btnDown.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDown.Font = New System.Drawing.Font("Wingdings 3", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.btnDown.ForeColor = System.Drawing.Color.White
        Me.btnDown.Image = CType(resources.GetObject("btnDown.Image"), System.Drawing.Image)
        Me.btnDown.Location = New System.Drawing.Point(458, 445)
        Me.btnDown.Name = "btnDown"
        Me.btnDown.Padding = New System.Windows.Forms.Padding(0, 0, 0, 2)
        Me.btnDown.Size = New System.Drawing.Size(28, 20)
        Me.btnDown.TabIndex = 118
        Me.btnDown.UseVisualStyleBackColor = False
        Me.btnDown.Visible = False
        '
        'pickMaterial
        '
        Me.pickMaterial.Appearance = CType(3, Syncfusion.Windows.Forms.ButtonAppearance)
        Me.pickMaterial.BorderStyleAdv = CType(9, Syncfusion.Windows.Forms.ButtonAdvBorderStyle)
        Me.pickMaterial.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.pickMaterial.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Silver
        Me.pickMaterial.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.pickMaterial.Image = CType(resources.GetObject("pickMaterial.Image"), System.Drawing.Image)
        Me.pickMaterial.Location = New System.Drawing.Point(464, 50)
        Me.pickMaterial.Name = "pickMaterial"
        Me.pickMaterial.Size = New System.Drawing.Size(15, 15)
        Me.pickMaterial.TabIndex = 0
        Me.pickMaterial.Visible = False
        '
        'pickMatVSkupini
        '
        Me.pickMatVSkupini.Appearance = CType(3, Syncfusion.Windows.Forms.ButtonAppearance)
        Me.pickMatVSkupini.BorderStyleAdv = CType(9, Syncfusion.Windows.Forms.ButtonAdvBorderStyle)
        Me.pickMatVSkupini.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.pickMatVSkupini.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Silver
        Me.pickMatVSkupini.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.pickMatVSkupini.Image = CType(resources.GetObject("pickMatVSkupini.Image"), System.Drawing.Image)
        Me.pickMatVSkupini.Location = New System.Drawing.Point(464, 26)
        Me.pickMatVSkupini.Name = "pickMatVSkupini"
        Me.pickMatVSkupini.Size = New System.Drawing.Size(15, 15)
        Me.pickMatVSkupini.TabIndex = 0
        Me.pickMatVSkupini.Visible = False
        '
        'pickSkupinaMat
        '
        Me.pickSkupinaMat.Appearance = CType(3, Syncfusion.Windows.Forms.ButtonAppearance)
        Me.pickSkupinaMat.BorderStyleAdv = CType(9, Syncfusion.Windows.Forms.ButtonAdvBorderStyle)
        Me.pickSkupinaMat.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.pickSkupinaMat.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Silver
        Me.pickSkupinaMat.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.pickSkupinaMat.Image = CType(resources.GetObject("pickSkupinaMat.Image"), System.Drawing.Image)
        Me.pickSkupinaMat.Location = New System.Drawing.Point(464, 2)
        Me.pickSkupinaMat.Name = "pickSkupinaMat"
        Me.pickSkupinaMat.Size = New System.Drawing.Size(15, 15)
        Me.pickSkupinaMat.TabIndex = 0
        Me.pickSkupinaMat.Visible = False
        '
        'lblU
        '
        Me.lblU.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblU.Location = New System.Drawing.Point(240, 97)
        Me.lblU.Name = "lblU"
        Me.lblU.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblU.Size = New System.Drawing.Size(98, 16)
        Me.lblU.TabIndex = 93
        '
        'lblUmax
        '
        Me.lblUmax.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblUmax.Location = New System.Drawing.Point(403, 97)
        Me.lblUmax.Name = "lblUmax"
        Me.lblUmax.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblUmax.Size = New System.Drawing.Size(118, 16)
        Me.lblUmax.TabIndex = 92
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.DimGray
        Me.Label3.Location = New System.Drawing.Point(357, 97)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(49, 13)
        Me.Label3.TabIndex = 91
        Me.Label3.Text = "Umax="
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.DimGray
        Me.Label2.Location = New System.Drawing.Point(214, 97)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(24, 13)
        Me.Label2.TabIndex = 90
        Me.Label2.Text = "U="
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'btnBrisiSloj
        '
        Me.btnBrisiSloj.BackColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.btnBrisiSloj.FlatAppearance.BorderSize = 0
        Me.btnBrisiSloj.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBrisiSloj.ForeColor = System.Drawing.Color.White
        Me.btnBrisiSloj.Location = New System.Drawing.Point(192, 445)
        Me.btnBrisiSloj.Name = "btnBrisiSloj"
        Me.btnBrisiSloj.Size = New System.Drawing.Size(56, 20)
        Me.btnBrisiSloj.TabIndex = 89
        Me.btnBrisiSloj.Text = "Briši"
        Me.btnBrisiSloj.UseVisualStyleBackColor = False
        Me.btnBrisiSloj.Visible = False
        '
        'btnPopraviSloj
        '
        Me.btnPopraviSloj.BackColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.btnPopraviSloj.FlatAppearance.BorderSize = 0
        Me.btnPopraviSloj.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPopraviSloj.ForeColor = System.Drawing.Color.White
        Me.btnPopraviSloj.Location = New System.Drawing.Point(128, 445)
        Me.btnPopraviSloj.Name = "btnPopraviSloj"
        Me.btnPopraviSloj.Size = New System.Drawing.Size(56, 20)
        Me.btnPopraviSloj.TabIndex = 88
        Me.btnPopraviSloj.Text = "Popravi"
        Me.btnPopraviSloj.UseVisualStyleBackColor = False
        Me.btnPopraviSloj.Visible = False
        '
        'btnVstaviSloj
        '
        Me.btnVstaviSloj.BackColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.btnVstaviSloj.FlatAppearance.BorderSize = 0
        Me.btnVstaviSloj.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnVstaviSloj.ForeColor = System.Drawing.Color.White
        Me.btnVstaviSloj.Location = New System.Drawing.Point(72, 445)
        Me.btnVstaviSloj.Name = "btnVstaviSloj"
        Me.btnVstaviSloj.Size = New System.Drawing.Size(48, 20)
        Me.btnVstaviSloj.TabIndex = 87
        Me.btnVstaviSloj.Text = "Vstavi"
        Me.btnVstaviSloj.UseVisualStyleBackColor = False
        Me.btnVstaviSloj.Visible = False
        '
        'btnDodajSloj
        '
        Me.btnDodajSloj.BackColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.btnDodajSloj.FlatAppearance.BorderSize = 0
        Me.btnDodajSloj.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDodajSloj.ForeColor = System.Drawing.Color.White
        Me.btnDodajSloj.Location = New System.Drawing.Point(16, 445)
        Me.btnDodajSloj.Name = "btnDodajSloj"
        Me.btnDodajSloj.Size = New System.Drawing.Size(48, 20)
        Me.btnDodajSloj.TabIndex = 86
        Me.btnDodajSloj.Text = "Dodaj"
        Me.btnDodajSloj.UseVisualStyleBackColor = False
        Me.btnDodajSloj.Visible = False
        '
        'gridSloji
        '
        Me.gridSloji.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None
        Me.gridSloji.AllowEditing = False
        Me.gridSloji.BackColor = System.Drawing.Color.White
        Me.gridSloji.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.None
        Me.gridSloji.ColumnInfo = "0,0,0,0,0,100,Columns:"
        Me.gridSloji.ExtendLastCol = True
        Me.gridSloji.FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.None
        Me.gridSloji.Location = New System.Drawing.Point(16, 120)
        Me.gridSloji.Name = "gridSloji"
        Me.gridSloji.Rows.Count = 2
        Me.gridSloji.Rows.DefaultSize = 20
        Me.gridSloji.Rows.MinSize = 20
        Me.gridSloji.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.gridSloji.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
        Me.gridSloji.Size = New System.Drawing.Size(496, 184)
        Me.gridSloji.StyleInfo = resources.GetString("gridSloji.StyleInfo")
        Me.gridSloji.TabIndex = 85
        '
        'lblEnota10
        '
        Me.lblEnota10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblEnota10.ForeColor = System.Drawing.Color.DimGray
        Me.lblEnota10.Location = New System.Drawing.Point(256, 74)
        Me.lblEnota10.Name = "lblEnota10"
        Me.lblEnota10.Size = New System.Drawing.Size(48, 16)
        Me.lblEnota10.TabIndex = 84
        Me.lblEnota10.Text = "cm"
        '
        'txtDebelina
        '
        Me.txtDebelina.BackColor = System.Drawing.SystemColors.Window
        Me.txtDebelina.CheckInput = True
        Me.txtDebelina.ErrorMessage = "Debelina je obvezno vnosno polje"
        Me.txtDebelina.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtDebelina.InputFormat = BravoLor.cTextBox.eInputFormat.SteviloZDecimalko
        Me.txtDebelina.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtDebelina.Location = New System.Drawing.Point(144, 74)
        Me.txtDebelina.MaxLength = 20
        Me.txtDebelina.MyBackColor = System.Drawing.Color.White
        Me.txtDebelina.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDebelina.MyReadOnly = False
        Me.txtDebelina.MyText = ""
        Me.txtDebelina.Name = "txtDebelina"
        Me.txtDebelina.SelectOnEnter = False
        Me.txtDebelina.Size = New System.Drawing.Size(104, 16)
        Me.txtDebelina.TabIndex = 13
        Me.txtDebelina.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblDebelina
        '
        Me.lblDebelina.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblDebelina.ForeColor = System.Drawing.Color.DimGray
        Me.lblDebelina.Location = New System.Drawing.Point(2, 74)
        Me.lblDebelina.Name = "lblDebelina"
        Me.lblDebelina.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDebelina.Size = New System.Drawing.Size(135, 16)
        Me.lblDebelina.TabIndex = 82
        Me.lblDebelina.Text = "Debelina sloja"
        Me.lblDebelina.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtMaterial
        '
        Me.txtMaterial.BackColor = System.Drawing.SystemColors.Window
        Me.txtMaterial.CheckInput = True
        Me.txtMaterial.ErrorMessage = "Material je obvezno vnosno polje"
        Me.txtMaterial.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtMaterial.InputFormat = BravoLor.cTextBox.eInputFormat.Niz
        Me.txtMaterial.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtMaterial.Location = New System.Drawing.Point(144, 50)
        Me.txtMaterial.MaxLength = 32767
        Me.txtMaterial.MyBackColor = System.Drawing.Color.White
        Me.txtMaterial.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtMaterial.MyReadOnly = True
        Me.txtMaterial.MyText = ""
        Me.txtMaterial.Name = "txtMaterial"
        Me.txtMaterial.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtMaterial.SelectOnEnter = False
        Me.txtMaterial.Size = New System.Drawing.Size(336, 16)
        Me.txtMaterial.TabIndex = 12
        Me.txtMaterial.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'lblMaterial
        '
        Me.lblMaterial.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblMaterial.ForeColor = System.Drawing.Color.DimGray
        Me.lblMaterial.Image = My.Resources.infoIcon
        Me.lblMaterial.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblMaterial.Location = New System.Drawing.Point(64, 50)
        Me.lblMaterial.Name = "lblMaterial"
        Me.lblMaterial.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMaterial.Size = New System.Drawing.Size(73, 16)
        Me.lblMaterial.TabIndex = 79
        Me.lblMaterial.Text = "Material"
        Me.lblMaterial.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblMatVSkupini
        '
        Me.lblMatVSkupini.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblMatVSkupini.ForeColor = System.Drawing.Color.DimGray
        Me.lblMatVSkupini.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblMatVSkupini.Location = New System.Drawing.Point(2, 26)
        Me.lblMatVSkupini.Name = "lblMatVSkupini"
        Me.lblMatVSkupini.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMatVSkupini.Size = New System.Drawing.Size(135, 16)
        Me.lblMatVSkupini.TabIndex = 74
        Me.lblMatVSkupini.Text = "Material v skupini"
        Me.lblMatVSkupini.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtMatVSkupini
        '
        Me.txtMatVSkupini.BackColor = System.Drawing.SystemColors.Window
        Me.txtMatVSkupini.CheckInput = False
        Me.txtMatVSkupini.ErrorMessage = ""
        Me.txtMatVSkupini.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtMatVSkupini.InputFormat = BravoLor.cTextBox.eInputFormat.Niz
        Me.txtMatVSkupini.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtMatVSkupini.Location = New System.Drawing.Point(144, 26)
        Me.txtMatVSkupini.MaxLength = 32767
        Me.txtMatVSkupini.MyBackColor = System.Drawing.Color.White
        Me.txtMatVSkupini.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtMatVSkupini.MyReadOnly = True
        Me.txtMatVSkupini.MyText = ""
        Me.txtMatVSkupini.Name = "txtMatVSkupini"
        Me.txtMatVSkupini.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtMatVSkupini.SelectOnEnter = False
        Me.txtMatVSkupini.Size = New System.Drawing.Size(336, 16)
        Me.txtMatVSkupini.TabIndex = 11
        Me.txtMatVSkupini.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'txtSkupinaMat
        '
        Me.txtSkupinaMat.BackColor = System.Drawing.SystemColors.Window
        Me.txtSkupinaMat.CheckInput = False
        Me.txtSkupinaMat.ErrorMessage = ""
        Me.txtSkupinaMat.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtSkupinaMat.InputFormat = BravoLor.cTextBox.eInputFormat.Niz
        Me.txtSkupinaMat.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtSkupinaMat.Location = New System.Drawing.Point(144, 2)
        Me.txtSkupinaMat.MaxLength = 32767
        Me.txtSkupinaMat.MyBackColor = System.Drawing.Color.White
        Me.txtSkupinaMat.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSkupinaMat.MyReadOnly = True
        Me.txtSkupinaMat.MyText = ""
        Me.txtSkupinaMat.Name = "txtSkupinaMat"
        Me.txtSkupinaMat.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSkupinaMat.SelectOnEnter = False
        Me.txtSkupinaMat.Size = New System.Drawing.Size(336, 16)
        Me.txtSkupinaMat.TabIndex = 10
        Me.txtSkupinaMat.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'lblSkupinaMat
        '
        Me.lblSkupinaMat.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblSkupinaMat.ForeColor = System.Drawing.Color.DimGray
        Me.lblSkupinaMat.Location = New System.Drawing.Point(2, 2)
        Me.lblSkupinaMat.Name = "lblSkupinaMat"
        Me.lblSkupinaMat.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSkupinaMat.Size = New System.Drawing.Size(135, 16)
        Me.lblSkupinaMat.TabIndex = 55
        Me.lblSkupinaMat.Text = "Skupina materialov"
        Me.lblSkupinaMat.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'pnlHeader
        '
        Me.pnlHeader.Controls.Add(Me.lblKonstrukcija)
        Me.pnlHeader.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlHeader.Location = New System.Drawing.Point(5, 8)
        Me.pnlHeader.Name = "pnlHeader"
        Me.pnlHeader.Size = New System.Drawing.Size(540, 26)
        Me.pnlHeader.TabIndex = 81
        '
        'lblKonstrukcija
        '
        Me.lblKonstrukcija.BackColor = System.Drawing.Color.Transparent
        Me.lblKonstrukcija.DrawLine = False
        Me.lblKonstrukcija.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblKonstrukcija.ForeColor = System.Drawing.Color.Black
        Me.lblKonstrukcija.LabelFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblKonstrukcija.LabelForeColor = System.Drawing.Color.Black
        Me.lblKonstrukcija.LabelImage = Nothing
        Me.lblKonstrukcija.LabelImageAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.lblKonstrukcija.LabelLineColor = System.Drawing.Color.Silver
        Me.lblKonstrukcija.LabelText = "Konstrukcija"
        Me.lblKonstrukcija.LabelTextAlignment = System.Drawing.ContentAlignment.BottomLeft
        Me.lblKonstrukcija.Location = New System.Drawing.Point(3, 7)
        Me.lblKonstrukcija.Name = "lblKonstrukcija"
        Me.lblKonstrukcija.Size = New System.Drawing.Size(533, 16)
        Me.lblKonstrukcija.TabIndex = 25
        '
        'btnPreklici
        '
        Me.btnPreklici.BackColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.btnPreklici.FlatAppearance.BorderSize = 0
        Me.btnPreklici.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPreklici.ForeColor = System.Drawing.Color.White
        Me.btnPreklici.Location = New System.Drawing.Point(80, 646)
        Me.btnPreklici.Name = "btnPreklici"
        Me.btnPreklici.Size = New System.Drawing.Size(66, 20)
        Me.btnPreklici.TabIndex = 64
        Me.btnPreklici.Text = "Prekliči"
        Me.btnPreklici.UseVisualStyleBackColor = False
        Me.btnPreklici.Visible = False
        '
        'btnPotrdi
        '
        Me.btnPotrdi.BackColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.btnPotrdi.FlatAppearance.BorderSize = 0
        Me.btnPotrdi.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPotrdi.ForeColor = System.Drawing.Color.White
        Me.btnPotrdi.Location = New System.Drawing.Point(8, 646)
        Me.btnPotrdi.Name = "btnPotrdi"
        Me.btnPotrdi.Size = New System.Drawing.Size(66, 20)
        Me.btnPotrdi.TabIndex = 63
        Me.btnPotrdi.Text = "Potrdi"
        Me.btnPotrdi.UseVisualStyleBackColor = False
        Me.btnPotrdi.Visible = False
        '
        'pnlSeznam
        '
        Me.pnlSeznam.BackColor = System.Drawing.Color.White
        Me.pnlSeznam.Border3DStyle = System.Windows.Forms.Border3DStyle.Flat
        Me.pnlSeznam.BorderColor = System.Drawing.Color.Gray
        Me.pnlSeznam.BorderSides = System.Windows.Forms.Border3DSide.Right
        Me.pnlSeznam.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlSeznam.Controls.Add(Me.gridKonstrukcije)
        Me.pnlSeznam.Controls.Add(Me.btnAnaliza)
        Me.pnlSeznam.Controls.Add(Me.btnBrisi)
        Me.pnlSeznam.Controls.Add(Me.btnNov)
        Me.pnlSeznam.Controls.Add(Me.btnUredi)
        Me.pnlSeznam.Controls.Add(Me.btnPreklici)
        Me.pnlSeznam.Controls.Add(Me.btnPotrdi)
        Me.pnlSeznam.Controls.Add(Me.pnlImage)
        Me.pnlSeznam.Dock = System.Windows.Forms.DockStyle.Left
        Me.pnlSeznam.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.pnlSeznam.Location = New System.Drawing.Point(0, 0)
        Me.pnlSeznam.Name = "pnlSeznam"
        Me.pnlSeznam.Padding = New System.Windows.Forms.Padding(5, 18, 5, 5)
        Me.pnlSeznam.Size = New System.Drawing.Size(296, 673)
        Me.pnlSeznam.TabIndex = 3
        '
        'gridKonstrukcije
        '
        Me.gridKonstrukcije.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None
        Me.gridKonstrukcije.AllowEditing = False
        Me.gridKonstrukcije.BackColor = System.Drawing.Color.Transparent
        Me.gridKonstrukcije.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.None
        Me.gridKonstrukcije.ColumnInfo = "0,0,0,0,0,100,Columns:"
        Me.gridKonstrukcije.Dock = System.Windows.Forms.DockStyle.Top
        Me.gridKonstrukcije.ExtendLastCol = True
        Me.gridKonstrukcije.FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.None
        Me.gridKonstrukcije.Location = New System.Drawing.Point(5, 18)
        Me.gridKonstrukcije.Name = "gridKonstrukcije"
        Me.gridKonstrukcije.Rows.Count = 1
        Me.gridKonstrukcije.Rows.DefaultSize = 20
        Me.gridKonstrukcije.Rows.MinSize = 25
        Me.gridKonstrukcije.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.gridKonstrukcije.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
        Me.gridKonstrukcije.Size = New System.Drawing.Size(284, 391)
        Me.gridKonstrukcije.StyleInfo = resources.GetString("gridKonstrukcije.StyleInfo")
        Me.gridKonstrukcije.TabIndex = 0
        '
        'btnAnaliza
        '
        Me.btnAnaliza.BackColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.btnAnaliza.FlatAppearance.BorderSize = 0
        Me.btnAnaliza.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAnaliza.ForeColor = System.Drawing.Color.White
        Me.btnAnaliza.Location = New System.Drawing.Point(224, 646)
        Me.btnAnaliza.Name = "btnAnaliza"
        Me.btnAnaliza.Size = New System.Drawing.Size(66, 20)
        Me.btnAnaliza.TabIndex = 27
        Me.btnAnaliza.Text = "Izpis"
        Me.btnAnaliza.UseVisualStyleBackColor = False
        '
        'btnBrisi
        '
        Me.btnBrisi.BackColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.btnBrisi.FlatAppearance.BorderSize = 0
        Me.btnBrisi.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBrisi.ForeColor = System.Drawing.Color.White
        Me.btnBrisi.Location = New System.Drawing.Point(152, 646)
        Me.btnBrisi.Name = "btnBrisi"
        Me.btnBrisi.Size = New System.Drawing.Size(66, 20)
        Me.btnBrisi.TabIndex = 26
        Me.btnBrisi.Text = "Briši"
        Me.btnBrisi.UseVisualStyleBackColor = False
        Me.btnBrisi.Visible = False
        '
        'btnNov
        '
        Me.btnNov.BackColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.btnNov.ContextMenu = Me.cmDodaj
        Me.btnNov.FlatAppearance.BorderSize = 0
        Me.btnNov.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNov.ForeColor = System.Drawing.Color.White
        Me.btnNov.Location = New System.Drawing.Point(8, 646)
        Me.btnNov.Name = "btnNov"
        Me.btnNov.Size = New System.Drawing.Size(66, 20)
        Me.btnNov.TabIndex = 25
        Me.btnNov.Text = "Dodaj"
        Me.btnNov.UseVisualStyleBackColor = False
        '
        'cmDodaj
        '
        Me.cmDodaj.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.nmuNova, Me.mnuPodvoji, Me.mnuShranjena})
        '
        'nmuNova
        '
        Me.nmuNova.Index = 0
        Me.nmuNova.Text = "Novo"
        '
        'mnuPodvoji
        '
        Me.mnuPodvoji.Index = 1
        Me.mnuPodvoji.Text = "Podvoji"
        '
        'mnuShranjena
        '
        Me.mnuShranjena.Index = 2
        Me.mnuShranjena.Text = "Shranjeno"
        '
        'btnUredi
        '
        Me.btnUredi.BackColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.btnUredi.FlatAppearance.BorderSize = 0
        Me.btnUredi.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnUredi.ForeColor = System.Drawing.Color.White
        Me.btnUredi.Location = New System.Drawing.Point(80, 646)
        Me.btnUredi.Name = "btnUredi"
        Me.btnUredi.Size = New System.Drawing.Size(66, 20)
        Me.btnUredi.TabIndex = 24
        Me.btnUredi.Text = "Spremeni"
        Me.btnUredi.UseVisualStyleBackColor = False
        Me.btnUredi.Visible = False
        '
        'pnlImage
        '
        Me.pnlImage.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.pnlImage.Location = New System.Drawing.Point(5, 18)
        Me.pnlImage.Name = "pnlImage"
        Me.pnlImage.Size = New System.Drawing.Size(285, 180)
        Me.pnlImage.TabIndex = 65
        Me.pnlImage.Visible = False
        '
        'imList
        '
        Me.imList.ImageStream = CType(resources.GetObject("imList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imList.TransparentColor = System.Drawing.Color.Transparent
        Me.imList.Images.SetKeyName(0, "")
        Me.imList.Images.SetKeyName(1, "check.png")
        Me.imList.Images.SetKeyName(2, "Closed.png")
        '
        'lblLinkKonstrukcija
        '
        Me.lblLinkKonstrukcija.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblLinkKonstrukcija.ForeColor = System.Drawing.Color.DimGray
        Me.lblLinkKonstrukcija.Location = New System.Drawing.Point(264, 64)
        Me.lblLinkKonstrukcija.Name = "lblLinkKonstrukcija"
        Me.lblLinkKonstrukcija.Size = New System.Drawing.Size(136, 16)
        Me.lblLinkKonstrukcija.TabIndex = 103
        Me.lblLinkKonstrukcija.Text = "Tla v vkopani kleti"
        Me.lblLinkKonstrukcija.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblLinkKonstrukcija.Visible = False
        '
        'txtLinkKonstrukcija
        '
        Me.txtLinkKonstrukcija.BackColor = System.Drawing.SystemColors.Window
        Me.txtLinkKonstrukcija.CheckInput = False
        Me.txtLinkKonstrukcija.Enabled = False
        Me.txtLinkKonstrukcija.ErrorMessage = ""
        Me.txtLinkKonstrukcija.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtLinkKonstrukcija.InputFormat = BravoLor.cTextBox.eInputFormat.Niz
        Me.txtLinkKonstrukcija.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtLinkKonstrukcija.Location = New System.Drawing.Point(408, 64)
        Me.txtLinkKonstrukcija.MaxLength = 50
        Me.txtLinkKonstrukcija.MyBackColor = System.Drawing.Color.White
        Me.txtLinkKonstrukcija.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtLinkKonstrukcija.MyReadOnly = True
        Me.txtLinkKonstrukcija.MyText = ""
        Me.txtLinkKonstrukcija.Name = "txtLinkKonstrukcija"
        Me.txtLinkKonstrukcija.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtLinkKonstrukcija.SelectOnEnter = False
        Me.txtLinkKonstrukcija.Size = New System.Drawing.Size(120, 16)
        Me.txtLinkKonstrukcija.TabIndex = 104
        Me.txtLinkKonstrukcija.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'pickLinkKonstrukcija
        '
        Me.pickLinkKonstrukcija.Appearance = CType(3, Syncfusion.Windows.Forms.ButtonAppearance)
        Me.pickLinkKonstrukcija.BorderStyleAdv = CType(9, Syncfusion.Windows.Forms.ButtonAdvBorderStyle)
        Me.pickLinkKonstrukcija.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.pickLinkKonstrukcija.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Silver
        Me.pickLinkKonstrukcija.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.pickLinkKonstrukcija.Image = CType(resources.GetObject("pickLinkKonstrukcija.Image"), System.Drawing.Image)
        Me.pickLinkKonstrukcija.Location = New System.Drawing.Point(513, 64)
        Me.pickLinkKonstrukcija.Name = "pickLinkKonstrukcija"
        Me.pickLinkKonstrukcija.Size = New System.Drawing.Size(15, 15)
        Me.pickLinkKonstrukcija.TabIndex = 105
        Me.pickLinkKonstrukcija.Visible = False
        '
        'cKonstrukcijaTla
        '
        Me.Controls.Add(Me.pnlVsebina)
        Me.Controls.Add(Me.pnlSeznam)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Name = "cKonstrukcijaTla"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Size = New System.Drawing.Size(841, 673)
        Me.pnlVsebina.ResumeLayout(False)
        Me.pnlPodatki.ResumeLayout(False)
        Me.gbSloji.ResumeLayout(False)
        CType(Me.gridSloji, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlHeader.ResumeLayout(False)
        CType(Me.pnlSeznam, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlSeznam.ResumeLayout(False)
        CType(Me.gridKonstrukcije, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents pnlVsebina As System.Windows.Forms.Panel
    Friend WithEvents pnlPodatki As System.Windows.Forms.Panel
    Friend WithEvents pickPrevodnostIzolacije As Syncfusion.Windows.Forms.ButtonAdv
    Friend WithEvents pickPrevodnostTal As Syncfusion.Windows.Forms.ButtonAdv
    Friend WithEvents pickTip As Syncfusion.Windows.Forms.ButtonAdv
    Friend WithEvents lblEnota8 As System.Windows.Forms.Label
    Friend WithEvents txtTempMedij As BravoLor.cTextBox
    Friend WithEvents lblTempMedij As System.Windows.Forms.Label
    Friend WithEvents txtGlobinaKleti As BravoLor.cTextBox
    Friend WithEvents lblGlobinaKleti As System.Windows.Forms.Label
    Friend WithEvents lblEnota7 As System.Windows.Forms.Label
    Friend WithEvents lblEnota6 As System.Windows.Forms.Label
    Friend WithEvents lblEnota5 As System.Windows.Forms.Label
    Friend WithEvents txtPrevodnostIzolacije As BravoLor.cTextBox
    Friend WithEvents lblPrevodnostIzolacije As System.Windows.Forms.Label
    Friend WithEvents txtGlobinaIzolacije As BravoLor.cTextBox
    Friend WithEvents lblGlobinaIzolacije As System.Windows.Forms.Label
    Friend WithEvents lblenota4 As System.Windows.Forms.Label
    Friend WithEvents lblDebelinaIzolacije As System.Windows.Forms.Label
    Friend WithEvents txtDebelinaIzolacije As BravoLor.cTextBox
    Friend WithEvents txtPrevodnostTal As BravoLor.cTextBox
    Friend WithEvents lblPrevodnostTal As System.Windows.Forms.Label
    Friend WithEvents lblenota3 As System.Windows.Forms.Label
    Friend WithEvents txtObseg As BravoLor.cTextBox
    Friend WithEvents lblObseg As System.Windows.Forms.Label
    Friend WithEvents lblEnota2 As System.Windows.Forms.Label
    Friend WithEvents txtDebelinaZidu As BravoLor.cTextBox
    Friend WithEvents lblDebelinaZid As System.Windows.Forms.Label
    Friend WithEvents lblEnota1 As System.Windows.Forms.Label
    Friend WithEvents txtPovrsina As BravoLor.cTextBox
    Friend WithEvents lblPovrsina As System.Windows.Forms.Label
    Friend WithEvents txtNaziv As BravoLor.cTextBox
    Friend WithEvents txtTip As BravoLor.cTextBox
    Friend WithEvents lblNaziv As System.Windows.Forms.Label
    Friend WithEvents lblTip As System.Windows.Forms.Label
    Friend WithEvents gbSloji As System.Windows.Forms.Panel
    Friend WithEvents btnUp As System.Windows.Forms.Button
    Friend WithEvents btnDown As System.Windows.Forms.Button
    Friend WithEvents pickMaterial As Syncfusion.Windows.Forms.ButtonAdv
    Friend WithEvents pickMatVSkupini As Syncfusion.Windows.Forms.ButtonAdv
    Friend WithEvents pickSkupinaMat As Syncfusion.Windows.Forms.ButtonAdv
    Friend WithEvents lblU As System.Windows.Forms.Label
    Friend WithEvents lblUmax As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnBrisiSloj As System.Windows.Forms.Button
    Friend WithEvents btnPopraviSloj As System.Windows.Forms.Button
    Friend WithEvents btnVstaviSloj As System.Windows.Forms.Button
    Friend WithEvents btnDodajSloj As System.Windows.Forms.Button
    Friend WithEvents gridSloji As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents lblEnota10 As System.Windows.Forms.Label
    Friend WithEvents txtDebelina As BravoLor.cTextBox
    Friend WithEvents lblDebelina As System.Windows.Forms.Label
    Friend WithEvents txtMaterial As BravoLor.cTextBox
    Friend WithEvents lblMaterial As System.Windows.Forms.Label
    Friend WithEvents lblMatVSkupini As System.Windows.Forms.Label
    Friend WithEvents txtMatVSkupini As BravoLor.cTextBox
    Friend WithEvents txtSkupinaMat As BravoLor.cTextBox
    Friend WithEvents lblSkupinaMat As System.Windows.Forms.Label
    Friend WithEvents pnlHeader As System.Windows.Forms.Panel
    Friend WithEvents lblKonstrukcija As cNaziv
    Friend WithEvents btnPreklici As System.Windows.Forms.Button
    Friend WithEvents btnPotrdi As System.Windows.Forms.Button
    Friend WithEvents pnlSeznam As Syncfusion.Windows.Forms.Tools.GradientPanel
    Friend WithEvents gridKonstrukcije As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents btnAnaliza As System.Windows.Forms.Button
    Friend WithEvents btnBrisi As System.Windows.Forms.Button
    Friend WithEvents btnNov As System.Windows.Forms.Button
    Friend WithEvents cmDodaj As System.Windows.Forms.ContextMenu
    Private WithEvents nmuNova As System.Windows.Forms.MenuItem
    Private WithEvents mnuPodvoji As System.Windows.Forms.MenuItem
    Private WithEvents mnuShranjena As System.Windows.Forms.MenuItem
    Friend WithEvents btnUredi As System.Windows.Forms.Button
    Friend WithEvents pnlImage As System.Windows.Forms.Panel
    Private WithEvents imList As System.Windows.Forms.ImageList
    Friend WithEvents lblLinkKonstrukcija As System.Windows.Forms.Label
    Friend WithEvents txtLinkKonstrukcija As BravoLor.cTextBox
    Friend WithEvents pickLinkKonstrukcija As Syncfusion.Windows.Forms.ButtonAdv
End Class
