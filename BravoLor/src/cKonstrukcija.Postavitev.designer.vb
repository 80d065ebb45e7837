Partial Public Class cKonstrukcija
    Inherits System.Windows.Forms.UserControl

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(cKonstrukcija))
        Me.pnlVsebina = New System.Windows.Forms.Panel()
        Me.pnlPodatki = New System.Windows.Forms.Panel()
        Me.pickConaPovezana = New Syncfusion.Windows.Forms.ButtonAdv()
        Me.pickTempVlaznost = New Syncfusion.Windows.Forms.ButtonAdv()
        Me.txtPovrsina = New BravoLor.cTextBox()
        Me.pickSmer = New Syncfusion.Windows.Forms.ButtonAdv()
        Me.txtSmer = New BravoLor.cTextBox()
        Me.lblSmer = New System.Windows.Forms.Label()
        Me.lblTempVlaznost = New System.Windows.Forms.Label()
        Me.pickTip = New Syncfusion.Windows.Forms.ButtonAdv()
        Me.txtPovezanaCona = New BravoLor.cTextBox()
        Me.lblPovezanaCona = New System.Windows.Forms.Label()
        Me.lblEnota1 = New System.Windows.Forms.Label()
        Me.lblPovrsina = New System.Windows.Forms.Label()
        Me.txtNaziv = New BravoLor.cTextBox()
        Me.txtTip = New BravoLor.cTextBox()
        Me.lblNaziv = New System.Windows.Forms.Label()
        Me.lblTip = New System.Windows.Forms.Label()
        Me.gbSloji = New System.Windows.Forms.Panel()
        Me.btnDodajDorvino = New System.Windows.Forms.Button()
        Me.cmDORVINO = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.cmiQone = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmiQair = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmiTT = New System.Windows.Forms.ToolStripMenuItem()
        Me.lblQbiss = New CustomControl.OrientAbleTextControls.OrientedTextLabel()
        Me.btnUp = New System.Windows.Forms.Button()
        Me.btnDown = New System.Windows.Forms.Button()
        Me.lblUmax = New System.Windows.Forms.Label()
        Me.pickMaterial = New Syncfusion.Windows.Forms.ButtonAdv()
        Me.pickMatVSkupini = New Syncfusion.Windows.Forms.ButtonAdv()
        Me.pickSkupinaMat = New Syncfusion.Windows.Forms.ButtonAdv()
        Me.lblU = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btnBrisiSloj = New System.Windows.Forms.Button()
        Me.btnPopraviSloj = New System.Windows.Forms.Button()
        Me.btnVstaviSloj = New System.Windows.Forms.Button()
        Me.btnDodajSloj = New System.Windows.Forms.Button()
        Me.gridSloji = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.lblEnota5 = New System.Windows.Forms.Label()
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
        Me.cmDodaj = New System.Windows.Forms.ContextMenu()
        Me.nmuNova = New System.Windows.Forms.MenuItem()
        Me.mnuQOne = New System.Windows.Forms.MenuItem()
        Me.mnuQAir = New System.Windows.Forms.MenuItem()
        Me.mnuTTerm = New System.Windows.Forms.MenuItem()
        Me.mnuPodvoji = New System.Windows.Forms.MenuItem()
        Me.mnuShranjena = New System.Windows.Forms.MenuItem()
        Me.btnPotrdi = New System.Windows.Forms.Button()
        Me.btnPreklici = New System.Windows.Forms.Button()
        Me.pnlSeznam = New Syncfusion.Windows.Forms.Tools.GradientPanel()
        Me.btnAnaliza = New System.Windows.Forms.Button()
        Me.btnBrisi = New System.Windows.Forms.Button()
        Me.btnNov = New System.Windows.Forms.Button()
        Me.btnUredi = New System.Windows.Forms.Button()
        Me.gridKonstrukcije = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.imList = New System.Windows.Forms.ImageList(Me.components)
        Me.gKonstMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.PodvojiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.pnlVsebina.SuspendLayout()
        Me.pnlPodatki.SuspendLayout()
        Me.gbSloji.SuspendLayout()
        Me.cmDORVINO.SuspendLayout()
        CType(Me.gridSloji, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlHeader.SuspendLayout()
        CType(Me.pnlSeznam, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlSeznam.SuspendLayout()
        CType(Me.gridKonstrukcije, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gKonstMenu.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlVsebina
        '
        Me.pnlVsebina.BackColor = System.Drawing.Color.White
        Me.pnlVsebina.Controls.Add(Me.pnlPodatki)
        Me.pnlVsebina.Controls.Add(Me.pnlHeader)
        Me.pnlVsebina.Dock = System.Windows.Forms.DockStyle.Left
        Me.pnlVsebina.Location = New System.Drawing.Point(296, 0)
        Me.pnlVsebina.Name = "pnlVsebina"
        Me.pnlVsebina.Padding = New System.Windows.Forms.Padding(5, 8, 0, 0)
        Me.pnlVsebina.Size = New System.Drawing.Size(544, 673)
        Me.pnlVsebina.TabIndex = 2
        '
        'pnlPodatki
        '
        Me.pnlPodatki.BackColor = System.Drawing.Color.White
        Me.pnlPodatki.Controls.Add(Me.pickConaPovezana)
        Me.pnlPodatki.Controls.Add(Me.pickTempVlaznost)
        Me.pnlPodatki.Controls.Add(Me.txtPovrsina)
        Me.pnlPodatki.Controls.Add(Me.pickSmer)
        Me.pnlPodatki.Controls.Add(Me.txtSmer)
        Me.pnlPodatki.Controls.Add(Me.lblSmer)
        Me.pnlPodatki.Controls.Add(Me.lblTempVlaznost)
        Me.pnlPodatki.Controls.Add(Me.pickTip)
        Me.pnlPodatki.Controls.Add(Me.txtPovezanaCona)
        Me.pnlPodatki.Controls.Add(Me.lblPovezanaCona)
        Me.pnlPodatki.Controls.Add(Me.lblEnota1)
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
        Me.pnlPodatki.Padding = New System.Windows.Forms.Padding(6, 0, 0, 0)
        Me.pnlPodatki.Size = New System.Drawing.Size(539, 639)
        Me.pnlPodatki.TabIndex = 23
        '
        'pickConaPovezana
        '
        Me.pickConaPovezana.Appearance = Syncfusion.Windows.Forms.ButtonAppearance.Metro
        Me.pickConaPovezana.BorderStyleAdv = Syncfusion.Windows.Forms.ButtonAdvBorderStyle.Metro
        Me.pickConaPovezana.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.pickConaPovezana.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Silver
        Me.pickConaPovezana.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.pickConaPovezana.Image = CType(resources.GetObject("pickConaPovezana.Image"), System.Drawing.Image)
        Me.pickConaPovezana.Location = New System.Drawing.Point(495, 112)
        Me.pickConaPovezana.Name = "pickConaPovezana"
        Me.pickConaPovezana.Size = New System.Drawing.Size(15, 15)
        Me.pickConaPovezana.TabIndex = 115
        Me.pickConaPovezana.Visible = False
        '
        'pickTempVlaznost
        '
        Me.pickTempVlaznost.Appearance = Syncfusion.Windows.Forms.ButtonAppearance.Metro
        Me.pickTempVlaznost.BorderStyleAdv = Syncfusion.Windows.Forms.ButtonAdvBorderStyle.Metro
        Me.pickTempVlaznost.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.pickTempVlaznost.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.pickTempVlaznost.Image = CType(resources.GetObject("pickTempVlaznost.Image"), System.Drawing.Image)
        Me.pickTempVlaznost.Location = New System.Drawing.Point(170, 134)
        Me.pickTempVlaznost.Name = "pickTempVlaznost"
        Me.pickTempVlaznost.Size = New System.Drawing.Size(21, 21)
        Me.pickTempVlaznost.TabIndex = 5
        Me.pickTempVlaznost.Visible = False
        '
        'txtPovrsina
        '
        Me.txtPovrsina.BackColor = System.Drawing.SystemColors.Window
        Me.txtPovrsina.CheckInput = True
        Me.txtPovrsina.Enabled = False
        Me.txtPovrsina.ErrorMessage = "Površina je obvezno vnosno polje"
        Me.txtPovrsina.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtPovrsina.InputFormat = BravoLor.cTextBox.eInputFormat.SteviloZDecimalko
        Me.txtPovrsina.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtPovrsina.Location = New System.Drawing.Point(174, 64)
        Me.txtPovrsina.MaxLength = 32767
        Me.txtPovrsina.MyBackColor = System.Drawing.Color.White
        Me.txtPovrsina.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPovrsina.MyReadOnly = False
        Me.txtPovrsina.MyText = ""
        Me.txtPovrsina.Name = "txtPovrsina"
        Me.txtPovrsina.RightToLeft = System.Windows.Forms.RightToLeft.[Yes]
        Me.txtPovrsina.SelectOnEnter = False
        Me.txtPovrsina.Size = New System.Drawing.Size(74, 16)
        Me.txtPovrsina.TabIndex = 2
        Me.txtPovrsina.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'pickSmer
        '
        Me.pickSmer.Appearance = Syncfusion.Windows.Forms.ButtonAppearance.Metro
        Me.pickSmer.BorderStyleAdv = Syncfusion.Windows.Forms.ButtonAdvBorderStyle.Metro
        Me.pickSmer.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.pickSmer.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Silver
        Me.pickSmer.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.pickSmer.Image = CType(resources.GetObject("pickSmer.Image"), System.Drawing.Image)
        Me.pickSmer.Location = New System.Drawing.Point(239, 88)
        Me.pickSmer.Name = "pickSmer"
        Me.pickSmer.Size = New System.Drawing.Size(15, 15)
        Me.pickSmer.TabIndex = 120
        Me.pickSmer.Visible = False
        '
        'txtSmer
        '
        Me.txtSmer.BackColor = System.Drawing.SystemColors.Window
        Me.txtSmer.CheckInput = True
        Me.txtSmer.Enabled = False
        Me.txtSmer.ErrorMessage = "Smer je obvezno vnosno polje"
        Me.txtSmer.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtSmer.InputFormat = BravoLor.cTextBox.eInputFormat.Niz
        Me.txtSmer.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtSmer.Location = New System.Drawing.Point(174, 88)
        Me.txtSmer.MaxLength = 32767
        Me.txtSmer.MyBackColor = System.Drawing.Color.White
        Me.txtSmer.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSmer.MyReadOnly = True
        Me.txtSmer.MyText = ""
        Me.txtSmer.Name = "txtSmer"
        Me.txtSmer.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSmer.SelectOnEnter = False
        Me.txtSmer.Size = New System.Drawing.Size(80, 16)
        Me.txtSmer.TabIndex = 3
        Me.txtSmer.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'lblSmer
        '
        Me.lblSmer.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSmer.ForeColor = System.Drawing.Color.DimGray
        Me.lblSmer.Location = New System.Drawing.Point(14, 88)
        Me.lblSmer.Name = "lblSmer"
        Me.lblSmer.Size = New System.Drawing.Size(152, 16)
        Me.lblSmer.TabIndex = 118
        Me.lblSmer.Text = "Smer"
        Me.lblSmer.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTempVlaznost
        '
        Me.lblTempVlaznost.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblTempVlaznost.ForeColor = System.Drawing.Color.DimGray
        Me.lblTempVlaznost.Location = New System.Drawing.Point(0, 136)
        Me.lblTempVlaznost.Name = "lblTempVlaznost"
        Me.lblTempVlaznost.Size = New System.Drawing.Size(166, 16)
        Me.lblTempVlaznost.TabIndex = 116
        Me.lblTempVlaznost.Text = "Temp. in vlažnost not. zraka"
        Me.lblTempVlaznost.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'pickTip
        '
        Me.pickTip.Appearance = Syncfusion.Windows.Forms.ButtonAppearance.Metro
        Me.pickTip.BorderStyleAdv = Syncfusion.Windows.Forms.ButtonAdvBorderStyle.Metro
        Me.pickTip.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.pickTip.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Silver
        Me.pickTip.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.pickTip.Image = CType(resources.GetObject("pickTip.Image"), System.Drawing.Image)
        Me.pickTip.Location = New System.Drawing.Point(495, 40)
        Me.pickTip.Name = "pickTip"
        Me.pickTip.Size = New System.Drawing.Size(15, 15)
        Me.pickTip.TabIndex = 115
        Me.pickTip.Visible = False
        '
        'txtPovezanaCona
        '
        Me.txtPovezanaCona.BackColor = System.Drawing.SystemColors.Window
        Me.txtPovezanaCona.CheckInput = True
        Me.txtPovezanaCona.Enabled = False
        Me.txtPovezanaCona.ErrorMessage = "Meji na cono je obvezen podatek"
        Me.txtPovezanaCona.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtPovezanaCona.InputFormat = BravoLor.cTextBox.eInputFormat.Niz
        Me.txtPovezanaCona.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtPovezanaCona.Location = New System.Drawing.Point(174, 112)
        Me.txtPovezanaCona.MaxLength = 32767
        Me.txtPovezanaCona.MyBackColor = System.Drawing.Color.White
        Me.txtPovezanaCona.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPovezanaCona.MyReadOnly = True
        Me.txtPovezanaCona.MyText = ""
        Me.txtPovezanaCona.Name = "txtPovezanaCona"
        Me.txtPovezanaCona.SelectOnEnter = False
        Me.txtPovezanaCona.Size = New System.Drawing.Size(336, 16)
        Me.txtPovezanaCona.TabIndex = 4
        Me.txtPovezanaCona.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.txtPovezanaCona.Visible = False
        '
        'lblPovezanaCona
        '
        Me.lblPovezanaCona.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblPovezanaCona.ForeColor = System.Drawing.Color.DimGray
        Me.lblPovezanaCona.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblPovezanaCona.Location = New System.Drawing.Point(6, 112)
        Me.lblPovezanaCona.Name = "lblPovezanaCona"
        Me.lblPovezanaCona.Size = New System.Drawing.Size(160, 16)
        Me.lblPovezanaCona.TabIndex = 80
        Me.lblPovezanaCona.Text = "Meji na cono"
        Me.lblPovezanaCona.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblPovezanaCona.Visible = False
        '
        'lblEnota1
        '
        Me.lblEnota1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblEnota1.ForeColor = System.Drawing.Color.DimGray
        Me.lblEnota1.Location = New System.Drawing.Point(250, 64)
        Me.lblEnota1.Name = "lblEnota1"
        Me.lblEnota1.Size = New System.Drawing.Size(20, 16)
        Me.lblEnota1.TabIndex = 66
        Me.lblEnota1.Text = "m²"
        '
        'lblPovrsina
        '
        Me.lblPovrsina.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblPovrsina.ForeColor = System.Drawing.Color.DimGray
        Me.lblPovrsina.Location = New System.Drawing.Point(14, 64)
        Me.lblPovrsina.Name = "lblPovrsina"
        Me.lblPovrsina.Size = New System.Drawing.Size(152, 16)
        Me.lblPovrsina.TabIndex = 47
        Me.lblPovrsina.Text = "Površina"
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
        Me.txtNaziv.Location = New System.Drawing.Point(174, 16)
        Me.txtNaziv.MaxLength = 50
        Me.txtNaziv.MyBackColor = System.Drawing.Color.White
        Me.txtNaziv.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNaziv.MyReadOnly = False
        Me.txtNaziv.MyText = ""
        Me.txtNaziv.Name = "txtNaziv"
        Me.txtNaziv.SelectOnEnter = False
        Me.txtNaziv.Size = New System.Drawing.Size(336, 16)
        Me.txtNaziv.TabIndex = 0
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
        Me.txtTip.Location = New System.Drawing.Point(174, 40)
        Me.txtTip.MaxLength = 50
        Me.txtTip.MyBackColor = System.Drawing.Color.White
        Me.txtTip.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTip.MyReadOnly = True
        Me.txtTip.MyText = ""
        Me.txtTip.Name = "txtTip"
        Me.txtTip.SelectOnEnter = False
        Me.txtTip.Size = New System.Drawing.Size(336, 16)
        Me.txtTip.TabIndex = 1
        Me.txtTip.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'lblNaziv
        '
        Me.lblNaziv.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblNaziv.ForeColor = System.Drawing.Color.DimGray
        Me.lblNaziv.Location = New System.Drawing.Point(14, 16)
        Me.lblNaziv.Name = "lblNaziv"
        Me.lblNaziv.Size = New System.Drawing.Size(152, 16)
        Me.lblNaziv.TabIndex = 44
        Me.lblNaziv.Text = "Naziv"
        Me.lblNaziv.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblTip
        '
        Me.lblTip.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblTip.ForeColor = System.Drawing.Color.DimGray
        Me.lblTip.Location = New System.Drawing.Point(14, 40)
        Me.lblTip.Name = "lblTip"
        Me.lblTip.Size = New System.Drawing.Size(152, 16)
        Me.lblTip.TabIndex = 43
        Me.lblTip.Text = "Tip konstrukcije"
        Me.lblTip.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'gbSloji
        '
        Me.gbSloji.Controls.Add(Me.btnDodajDorvino)
        Me.gbSloji.Controls.Add(Me.lblQbiss)
        Me.gbSloji.Controls.Add(Me.btnUp)
        Me.gbSloji.Controls.Add(Me.btnDown)
        Me.gbSloji.Controls.Add(Me.lblUmax)
        Me.gbSloji.Controls.Add(Me.pickMaterial)
        Me.gbSloji.Controls.Add(Me.pickMatVSkupini)
        Me.gbSloji.Controls.Add(Me.pickSkupinaMat)
        Me.gbSloji.Controls.Add(Me.lblU)
        Me.gbSloji.Controls.Add(Me.Label3)
        Me.gbSloji.Controls.Add(Me.Label2)
        Me.gbSloji.Controls.Add(Me.btnBrisiSloj)
        Me.gbSloji.Controls.Add(Me.btnPopraviSloj)
        Me.gbSloji.Controls.Add(Me.btnVstaviSloj)
        Me.gbSloji.Controls.Add(Me.btnDodajSloj)
        Me.gbSloji.Controls.Add(Me.gridSloji)
        Me.gbSloji.Controls.Add(Me.lblEnota5)
        Me.gbSloji.Controls.Add(Me.txtDebelina)
        Me.gbSloji.Controls.Add(Me.lblDebelina)
        Me.gbSloji.Controls.Add(Me.txtMaterial)
        Me.gbSloji.Controls.Add(Me.lblMaterial)
        Me.gbSloji.Controls.Add(Me.lblMatVSkupini)
        Me.gbSloji.Controls.Add(Me.txtMatVSkupini)
        Me.gbSloji.Controls.Add(Me.txtSkupinaMat)
        Me.gbSloji.Controls.Add(Me.lblSkupinaMat)
        Me.gbSloji.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.gbSloji.Enabled = False
        Me.gbSloji.Location = New System.Drawing.Point(6, 160)
        Me.gbSloji.Name = "gbSloji"
        Me.gbSloji.Size = New System.Drawing.Size(533, 479)
        Me.gbSloji.TabIndex = 79
        Me.gbSloji.Visible = False
        '
        'btnDodajDorvino
        '
        Me.btnDodajDorvino.BackColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.btnDodajDorvino.ContextMenuStrip = Me.cmDORVINO
        Me.btnDodajDorvino.FlatAppearance.BorderSize = 0
        Me.btnDodajDorvino.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDodajDorvino.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btnDodajDorvino.ForeColor = System.Drawing.Color.White
        Me.btnDodajDorvino.Location = New System.Drawing.Point(16, 453)
        Me.btnDodajDorvino.Name = "btnDodajDorvino"
        Me.btnDodajDorvino.Size = New System.Drawing.Size(83, 20)
        Me.btnDodajDorvino.TabIndex = 124
        Me.btnDodajDorvino.Text = "Dodaj DORVINO"
        Me.btnDodajDorvino.UseVisualStyleBackColor = False
        Me.btnDodajDorvino.Visible = False
        '
        'cmDORVINO
        '
        Me.cmDORVINO.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmiQone, Me.cmiQair, Me.cmiTT})
        Me.cmDORVINO.Name = "cmDORVINO"
        Me.cmDORVINO.Size = New System.Drawing.Size(132, 70)
        '
        'cmiQone
        '
        Me.cmiQone.Name = "cmiQone"
        Me.cmiQone.Size = New System.Drawing.Size(131, 22)
        Me.cmiQone.Text = "Qbiss One"
        '
        'cmiQair
        '
        Me.cmiQair.Name = "cmiQair"
        Me.cmiQair.Size = New System.Drawing.Size(131, 22)
        Me.cmiQair.Text = "Qbiss Air"
        '
        'cmiTT
        '
        Me.cmiTT.Name = "cmiTT"
        Me.cmiTT.Size = New System.Drawing.Size(131, 22)
        Me.cmiTT.Text = "Trimoterm"
        '
        'lblQbiss
        '
        Me.lblQbiss.BackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.lblQbiss.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblQbiss.ForeColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.lblQbiss.Location = New System.Drawing.Point(1, 164)
        Me.lblQbiss.Name = "lblQbiss"
        Me.lblQbiss.RotationAngle = 270.0R
        Me.lblQbiss.Size = New System.Drawing.Size(14, 60)
        Me.lblQbiss.TabIndex = 123
        Me.lblQbiss.Text = "Qbiss One"
        Me.lblQbiss.TextDirection = CustomControl.OrientAbleTextControls.Direction.Clockwise
        Me.lblQbiss.TextOrientation = CustomControl.OrientAbleTextControls.Orientation.Rotate
        Me.lblQbiss.Visible = False
        '
        'btnUp
        '
        Me.btnUp.BackColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.btnUp.FlatAppearance.BorderSize = 0
        Me.btnUp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnUp.Font = New System.Drawing.Font("Wingdings 3", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.btnUp.ForeColor = System.Drawing.Color.White
        Me.btnUp.Image = CType(resources.GetObject("btnUp.Image"), System.Drawing.Image)
        Me.btnUp.Location = New System.Drawing.Point(484, 454)
        Me.btnUp.Name = "btnUp"
        Me.btnUp.Padding = New System.Windows.Forms.Padding(0, 0, 0, 2)
        Me.btnUp.Size = New System.Drawing.Size(28, 20)
        Me.btnUp.TabIndex = 117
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
        Me.btnDown.Location = New System.Drawing.Point(450, 454)
        Me.btnDown.Name = "btnDown"
        Me.btnDown.Padding = New System.Windows.Forms.Padding(0, 0, 0, 2)
        Me.btnDown.Size = New System.Drawing.Size(28, 20)
        Me.btnDown.TabIndex = 116
        Me.btnDown.UseVisualStyleBackColor = False
        Me.btnDown.Visible = False
        '
        'lblUmax
        '
        Me.lblUmax.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblUmax.Location = New System.Drawing.Point(403, 120)
        Me.lblUmax.Name = "lblUmax"
        Me.lblUmax.Size = New System.Drawing.Size(118, 16)
        Me.lblUmax.TabIndex = 92
        '
        'pickMaterial
        '
        Me.pickMaterial.Appearance = Syncfusion.Windows.Forms.ButtonAppearance.Metro
        Me.pickMaterial.BorderStyleAdv = Syncfusion.Windows.Forms.ButtonAdvBorderStyle.Metro
        Me.pickMaterial.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.pickMaterial.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Silver
        Me.pickMaterial.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.pickMaterial.Image = CType(resources.GetObject("pickMaterial.Image"), System.Drawing.Image)
        Me.pickMaterial.Location = New System.Drawing.Point(489, 64)
        Me.pickMaterial.Name = "pickMaterial"
        Me.pickMaterial.Size = New System.Drawing.Size(15, 15)
        Me.pickMaterial.TabIndex = 115
        Me.pickMaterial.Visible = False
        '
        'pickMatVSkupini
        '
        Me.pickMatVSkupini.Appearance = Syncfusion.Windows.Forms.ButtonAppearance.Metro
        Me.pickMatVSkupini.BorderStyleAdv = Syncfusion.Windows.Forms.ButtonAdvBorderStyle.Metro
        Me.pickMatVSkupini.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.pickMatVSkupini.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Silver
        Me.pickMatVSkupini.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.pickMatVSkupini.Image = CType(resources.GetObject("pickMatVSkupini.Image"), System.Drawing.Image)
        Me.pickMatVSkupini.Location = New System.Drawing.Point(489, 40)
        Me.pickMatVSkupini.Name = "pickMatVSkupini"
        Me.pickMatVSkupini.Size = New System.Drawing.Size(15, 15)
        Me.pickMatVSkupini.TabIndex = 115
        Me.pickMatVSkupini.Visible = False
        '
        'pickSkupinaMat
        '
        Me.pickSkupinaMat.Appearance = Syncfusion.Windows.Forms.ButtonAppearance.Metro
        Me.pickSkupinaMat.BorderStyleAdv = Syncfusion.Windows.Forms.ButtonAdvBorderStyle.Metro
        Me.pickSkupinaMat.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.pickSkupinaMat.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Silver
        Me.pickSkupinaMat.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.pickSkupinaMat.Image = CType(resources.GetObject("pickSkupinaMat.Image"), System.Drawing.Image)
        Me.pickSkupinaMat.Location = New System.Drawing.Point(489, 16)
        Me.pickSkupinaMat.Name = "pickSkupinaMat"
        Me.pickSkupinaMat.Size = New System.Drawing.Size(15, 15)
        Me.pickSkupinaMat.TabIndex = 115
        Me.pickSkupinaMat.Visible = False
        '
        'lblU
        '
        Me.lblU.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblU.Location = New System.Drawing.Point(240, 120)
        Me.lblU.Name = "lblU"
        Me.lblU.Size = New System.Drawing.Size(98, 16)
        Me.lblU.TabIndex = 93
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.DimGray
        Me.Label3.Location = New System.Drawing.Point(357, 120)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(49, 13)
        Me.Label3.TabIndex = 91
        Me.Label3.Text = "Umax="
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.DimGray
        Me.Label2.Location = New System.Drawing.Point(214, 120)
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
        Me.btnBrisiSloj.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btnBrisiSloj.ForeColor = System.Drawing.Color.White
        Me.btnBrisiSloj.Location = New System.Drawing.Point(297, 454)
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
        Me.btnPopraviSloj.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btnPopraviSloj.ForeColor = System.Drawing.Color.White
        Me.btnPopraviSloj.Location = New System.Drawing.Point(233, 454)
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
        Me.btnVstaviSloj.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btnVstaviSloj.ForeColor = System.Drawing.Color.White
        Me.btnVstaviSloj.Location = New System.Drawing.Point(169, 454)
        Me.btnVstaviSloj.Name = "btnVstaviSloj"
        Me.btnVstaviSloj.Size = New System.Drawing.Size(56, 20)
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
        Me.btnDodajSloj.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btnDodajSloj.ForeColor = System.Drawing.Color.White
        Me.btnDodajSloj.Location = New System.Drawing.Point(105, 454)
        Me.btnDodajSloj.Name = "btnDodajSloj"
        Me.btnDodajSloj.Size = New System.Drawing.Size(56, 20)
        Me.btnDodajSloj.TabIndex = 86
        Me.btnDodajSloj.Text = "Dodaj"
        Me.btnDodajSloj.UseVisualStyleBackColor = False
        Me.btnDodajSloj.Visible = False
        '
        'gridSloji
        '
        Me.gridSloji.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None
        Me.gridSloji.AllowEditing = False
        Me.gridSloji.AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None
        Me.gridSloji.BackColor = System.Drawing.Color.Transparent
        Me.gridSloji.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.None
        Me.gridSloji.ColumnInfo = "0,0,0,0,0,90,Columns:"
        Me.gridSloji.DrawMode = C1.Win.C1FlexGrid.DrawModeEnum.OwnerDraw
        Me.gridSloji.ExtendLastCol = True
        Me.gridSloji.FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.None
        Me.gridSloji.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.gridSloji.ForeColor = System.Drawing.Color.Black
        Me.gridSloji.Location = New System.Drawing.Point(16, 144)
        Me.gridSloji.Name = "gridSloji"
        Me.gridSloji.Rows.Count = 2
        Me.gridSloji.Rows.DefaultSize = 20
        Me.gridSloji.Rows.MinSize = 20
        Me.gridSloji.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.gridSloji.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
        Me.gridSloji.Size = New System.Drawing.Size(496, 300)
        Me.gridSloji.StyleInfo = resources.GetString("gridSloji.StyleInfo")
        Me.gridSloji.TabIndex = 85
        '
        'lblEnota5
        '
        Me.lblEnota5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblEnota5.ForeColor = System.Drawing.Color.DimGray
        Me.lblEnota5.Location = New System.Drawing.Point(280, 88)
        Me.lblEnota5.Name = "lblEnota5"
        Me.lblEnota5.Size = New System.Drawing.Size(48, 16)
        Me.lblEnota5.TabIndex = 84
        Me.lblEnota5.Text = "cm"
        '
        'txtDebelina
        '
        Me.txtDebelina.BackColor = System.Drawing.SystemColors.Window
        Me.txtDebelina.CheckInput = True
        Me.txtDebelina.ErrorMessage = "Debelina je obvezno vnosno polje"
        Me.txtDebelina.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtDebelina.InputFormat = BravoLor.cTextBox.eInputFormat.SteviloZDecimalko
        Me.txtDebelina.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtDebelina.Location = New System.Drawing.Point(168, 88)
        Me.txtDebelina.MaxLength = 20
        Me.txtDebelina.MyBackColor = System.Drawing.Color.White
        Me.txtDebelina.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDebelina.MyReadOnly = False
        Me.txtDebelina.MyText = ""
        Me.txtDebelina.Name = "txtDebelina"
        Me.txtDebelina.SelectOnEnter = True
        Me.txtDebelina.Size = New System.Drawing.Size(104, 16)
        Me.txtDebelina.TabIndex = 13
        Me.txtDebelina.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblDebelina
        '
        Me.lblDebelina.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblDebelina.ForeColor = System.Drawing.Color.DimGray
        Me.lblDebelina.Location = New System.Drawing.Point(24, 88)
        Me.lblDebelina.Name = "lblDebelina"
        Me.lblDebelina.Size = New System.Drawing.Size(136, 16)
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
        Me.txtMaterial.Location = New System.Drawing.Point(168, 64)
        Me.txtMaterial.MaxLength = 32767
        Me.txtMaterial.MyBackColor = System.Drawing.Color.White
        Me.txtMaterial.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtMaterial.MyReadOnly = True
        Me.txtMaterial.MyText = ""
        Me.txtMaterial.Name = "txtMaterial"
        Me.txtMaterial.SelectOnEnter = False
        Me.txtMaterial.Size = New System.Drawing.Size(336, 16)
        Me.txtMaterial.TabIndex = 12
        Me.txtMaterial.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'lblMaterial
        '
        Me.lblMaterial.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblMaterial.ForeColor = System.Drawing.Color.DimGray
        Me.lblMaterial.Image = My.Resources.Resources.infoIcon
        Me.lblMaterial.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblMaterial.Location = New System.Drawing.Point(91, 64)
        Me.lblMaterial.Name = "lblMaterial"
        Me.lblMaterial.Size = New System.Drawing.Size(69, 16)
        Me.lblMaterial.TabIndex = 79
        Me.lblMaterial.Text = "Material"
        Me.lblMaterial.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblMatVSkupini
        '
        Me.lblMatVSkupini.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblMatVSkupini.ForeColor = System.Drawing.Color.DimGray
        Me.lblMatVSkupini.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblMatVSkupini.Location = New System.Drawing.Point(16, 40)
        Me.lblMatVSkupini.Name = "lblMatVSkupini"
        Me.lblMatVSkupini.Size = New System.Drawing.Size(144, 16)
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
        Me.txtMatVSkupini.Location = New System.Drawing.Point(168, 40)
        Me.txtMatVSkupini.MaxLength = 32767
        Me.txtMatVSkupini.MyBackColor = System.Drawing.Color.White
        Me.txtMatVSkupini.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtMatVSkupini.MyReadOnly = True
        Me.txtMatVSkupini.MyText = ""
        Me.txtMatVSkupini.Name = "txtMatVSkupini"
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
        Me.txtSkupinaMat.Location = New System.Drawing.Point(168, 16)
        Me.txtSkupinaMat.MaxLength = 32767
        Me.txtSkupinaMat.MyBackColor = System.Drawing.Color.White
        Me.txtSkupinaMat.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSkupinaMat.MyReadOnly = True
        Me.txtSkupinaMat.MyText = ""
        Me.txtSkupinaMat.Name = "txtSkupinaMat"
        Me.txtSkupinaMat.SelectOnEnter = False
        Me.txtSkupinaMat.Size = New System.Drawing.Size(336, 16)
        Me.txtSkupinaMat.TabIndex = 10
        Me.txtSkupinaMat.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'lblSkupinaMat
        '
        Me.lblSkupinaMat.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblSkupinaMat.ForeColor = System.Drawing.Color.DimGray
        Me.lblSkupinaMat.Location = New System.Drawing.Point(24, 16)
        Me.lblSkupinaMat.Name = "lblSkupinaMat"
        Me.lblSkupinaMat.Size = New System.Drawing.Size(136, 16)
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
        Me.pnlHeader.Size = New System.Drawing.Size(539, 26)
        Me.pnlHeader.TabIndex = 80
        Me.pnlHeader.Visible = False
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
        'cmDodaj
        '
        Me.cmDodaj.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.nmuNova, Me.mnuQOne, Me.mnuQAir, Me.mnuTTerm, Me.mnuPodvoji, Me.mnuShranjena})
        '
        'nmuNova
        '
        Me.nmuNova.Index = 0
        Me.nmuNova.Text = "Novo"
        '
        'mnuQOne
        '
        Me.mnuQOne.Index = 1
        Me.mnuQOne.Text = "Qbiss One"
        '
        'mnuQAir
        '
        Me.mnuQAir.Index = 2
        Me.mnuQAir.Text = "Qbiss Air"
        '
        'mnuTTerm
        '
        Me.mnuTTerm.Index = 3
        Me.mnuTTerm.Text = "Trimoterm"
        '
        'mnuPodvoji
        '
        Me.mnuPodvoji.Index = 4
        Me.mnuPodvoji.Text = "Podvoji"
        '
        'mnuShranjena
        '
        Me.mnuShranjena.Index = 5
        Me.mnuShranjena.Text = "Shranjeno"
        '
        'btnPotrdi
        '
        Me.btnPotrdi.BackColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.btnPotrdi.FlatAppearance.BorderSize = 0
        Me.btnPotrdi.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPotrdi.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btnPotrdi.ForeColor = System.Drawing.Color.White
        Me.btnPotrdi.Location = New System.Drawing.Point(8, 646)
        Me.btnPotrdi.Name = "btnPotrdi"
        Me.btnPotrdi.Size = New System.Drawing.Size(66, 20)
        Me.btnPotrdi.TabIndex = 63
        Me.btnPotrdi.Text = "Potrdi"
        Me.btnPotrdi.UseVisualStyleBackColor = False
        Me.btnPotrdi.Visible = False
        '
        'btnPreklici
        '
        Me.btnPreklici.BackColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.btnPreklici.FlatAppearance.BorderSize = 0
        Me.btnPreklici.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPreklici.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btnPreklici.ForeColor = System.Drawing.Color.White
        Me.btnPreklici.Location = New System.Drawing.Point(80, 646)
        Me.btnPreklici.Name = "btnPreklici"
        Me.btnPreklici.Size = New System.Drawing.Size(66, 20)
        Me.btnPreklici.TabIndex = 64
        Me.btnPreklici.Text = "Prekliči"
        Me.btnPreklici.UseVisualStyleBackColor = False
        Me.btnPreklici.Visible = False
        '
        'pnlSeznam
        '
        Me.pnlSeznam.BackColor = System.Drawing.Color.White
        Me.pnlSeznam.Border3DStyle = System.Windows.Forms.Border3DStyle.Flat
        Me.pnlSeznam.BorderColor = System.Drawing.Color.Gray
        Me.pnlSeznam.BorderSides = System.Windows.Forms.Border3DSide.Right
        Me.pnlSeznam.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlSeznam.Controls.Add(Me.btnAnaliza)
        Me.pnlSeznam.Controls.Add(Me.btnBrisi)
        Me.pnlSeznam.Controls.Add(Me.btnNov)
        Me.pnlSeznam.Controls.Add(Me.btnUredi)
        Me.pnlSeznam.Controls.Add(Me.gridKonstrukcije)
        Me.pnlSeznam.Controls.Add(Me.btnPreklici)
        Me.pnlSeznam.Controls.Add(Me.btnPotrdi)
        Me.pnlSeznam.Dock = System.Windows.Forms.DockStyle.Left
        Me.pnlSeznam.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.pnlSeznam.Location = New System.Drawing.Point(0, 0)
        Me.pnlSeznam.Name = "pnlSeznam"
        Me.pnlSeznam.Padding = New System.Windows.Forms.Padding(5, 18, 5, 5)
        Me.pnlSeznam.Size = New System.Drawing.Size(296, 673)
        Me.pnlSeznam.TabIndex = 3
        '
        'btnAnaliza
        '
        Me.btnAnaliza.BackColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.btnAnaliza.FlatAppearance.BorderSize = 0
        Me.btnAnaliza.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAnaliza.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btnAnaliza.ForeColor = System.Drawing.Color.White
        Me.btnAnaliza.Location = New System.Drawing.Point(224, 646)
        Me.btnAnaliza.Name = "btnAnaliza"
        Me.btnAnaliza.Size = New System.Drawing.Size(66, 20)
        Me.btnAnaliza.TabIndex = 27
        Me.btnAnaliza.Text = "Analiziraj"
        Me.btnAnaliza.UseVisualStyleBackColor = False
        '
        'btnBrisi
        '
        Me.btnBrisi.BackColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.btnBrisi.FlatAppearance.BorderSize = 0
        Me.btnBrisi.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBrisi.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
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
        Me.btnNov.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btnNov.ForeColor = System.Drawing.Color.White
        Me.btnNov.Location = New System.Drawing.Point(8, 646)
        Me.btnNov.Name = "btnNov"
        Me.btnNov.Size = New System.Drawing.Size(66, 20)
        Me.btnNov.TabIndex = 25
        Me.btnNov.Text = "Dodaj"
        Me.btnNov.UseVisualStyleBackColor = False
        '
        'btnUredi
        '
        Me.btnUredi.BackColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.btnUredi.FlatAppearance.BorderSize = 0
        Me.btnUredi.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnUredi.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btnUredi.ForeColor = System.Drawing.Color.White
        Me.btnUredi.Location = New System.Drawing.Point(80, 646)
        Me.btnUredi.Name = "btnUredi"
        Me.btnUredi.Size = New System.Drawing.Size(66, 20)
        Me.btnUredi.TabIndex = 24
        Me.btnUredi.Text = "Spremeni"
        Me.btnUredi.UseVisualStyleBackColor = False
        Me.btnUredi.Visible = False
        '
        'gridKonstrukcije
        '
        Me.gridKonstrukcije.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None
        Me.gridKonstrukcije.AllowEditing = False
        Me.gridKonstrukcije.BackColor = System.Drawing.Color.Transparent
        Me.gridKonstrukcije.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.None
        Me.gridKonstrukcije.ColumnInfo = "0,0,0,0,0,90,Columns:"
        Me.gridKonstrukcije.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.gridKonstrukcije.Dock = System.Windows.Forms.DockStyle.Top
        Me.gridKonstrukcije.ExtendLastCol = True
        Me.gridKonstrukcije.FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.None
        Me.gridKonstrukcije.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.gridKonstrukcije.ForeColor = System.Drawing.Color.Black
        Me.gridKonstrukcije.Location = New System.Drawing.Point(5, 18)
        Me.gridKonstrukcije.Name = "gridKonstrukcije"
        Me.gridKonstrukcije.Rows.Count = 1
        Me.gridKonstrukcije.Rows.DefaultSize = 20
        Me.gridKonstrukcije.Rows.MinSize = 25
        Me.gridKonstrukcije.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.gridKonstrukcije.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
        Me.gridKonstrukcije.Size = New System.Drawing.Size(284, 613)
        Me.gridKonstrukcije.StyleInfo = resources.GetString("gridKonstrukcije.StyleInfo")
        Me.gridKonstrukcije.TabIndex = 0
        '
        'imList
        '
        Me.imList.ImageStream = CType(resources.GetObject("imList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imList.TransparentColor = System.Drawing.Color.Transparent
        Me.imList.Images.SetKeyName(0, "")
        Me.imList.Images.SetKeyName(1, "check.png")
        Me.imList.Images.SetKeyName(2, "Closed.png")
        '
        'gKonstMenu
        '
        Me.gKonstMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PodvojiToolStripMenuItem})
        Me.gKonstMenu.Name = "gKonstMenu"
        Me.gKonstMenu.Size = New System.Drawing.Size(115, 26)
        '
        'PodvojiToolStripMenuItem
        '
        Me.PodvojiToolStripMenuItem.Name = "PodvojiToolStripMenuItem"
        Me.PodvojiToolStripMenuItem.Size = New System.Drawing.Size(114, 22)
        Me.PodvojiToolStripMenuItem.Text = "Podvoji"
        '
        'cKonstrukcija
        '
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.pnlVsebina)
        Me.Controls.Add(Me.pnlSeznam)
        Me.Name = "cKonstrukcija"
        Me.Size = New System.Drawing.Size(841, 673)
        Me.pnlVsebina.ResumeLayout(False)
        Me.pnlPodatki.ResumeLayout(False)
        Me.gbSloji.ResumeLayout(False)
        Me.gbSloji.PerformLayout()
        Me.cmDORVINO.ResumeLayout(False)
        CType(Me.gridSloji, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlHeader.ResumeLayout(False)
        CType(Me.pnlSeznam, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlSeznam.ResumeLayout(False)
        CType(Me.gridKonstrukcije, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gKonstMenu.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
