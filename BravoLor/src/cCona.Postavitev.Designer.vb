Partial Class cCona
    Inherits System.Windows.Forms.UserControl

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(cCona))
        Me.pnlVsebinaOut = New System.Windows.Forms.Panel
        Me.pnlVsebina = New System.Windows.Forms.Panel
        Me.calcNeto = New Syncfusion.Windows.Forms.ButtonAdv
        Me.lblStEtaz = New System.Windows.Forms.Label
        Me.lblStStanovanj = New System.Windows.Forms.Label
        Me.lblSirina = New System.Windows.Forms.Label
        Me.lblEnotaSirina = New System.Windows.Forms.Label
        Me.lblDolzina = New System.Windows.Forms.Label
        Me.lblEnotaDolzina = New System.Windows.Forms.Label
        Me.pickPred = New Syncfusion.Windows.Forms.ButtonAdv
        Me.pnlPred = New System.Windows.Forms.Panel
        Me.rbpn = New System.Windows.Forms.RadioButton
        Me.rbpd = New System.Windows.Forms.RadioButton
        Me.lblPred = New System.Windows.Forms.Label
        Me.lblEnota7 = New System.Windows.Forms.Label
        Me.calcTempP = New Syncfusion.Windows.Forms.ButtonAdv
        Me.lblEnotaTempP = New System.Windows.Forms.Label
        Me.lblNotranjiViriP = New System.Windows.Forms.Label
        Me.lblNotranjaTempP = New System.Windows.Forms.Label
        Me.pickZavetrovanost = New Syncfusion.Windows.Forms.ButtonAdv
        Me.pickLega = New Syncfusion.Windows.Forms.ButtonAdv
        Me.pickPrezracevanje = New Syncfusion.Windows.Forms.ButtonAdv
        Me.pickcNacin = New Syncfusion.Windows.Forms.ButtonAdv
        Me.pickCona = New Syncfusion.Windows.Forms.ButtonAdv
        Me.pickTesnost = New Syncfusion.Windows.Forms.ButtonAdv
        Me.pickIzmenjavaP = New Syncfusion.Windows.Forms.ButtonAdv
        Me.pickIzmenjava = New Syncfusion.Windows.Forms.ButtonAdv
        Me.calcViriP = New Syncfusion.Windows.Forms.ButtonAdv
        Me.calcViri = New Syncfusion.Windows.Forms.ButtonAdv
        Me.calcTemp = New Syncfusion.Windows.Forms.ButtonAdv
        Me.pickNamembnost = New Syncfusion.Windows.Forms.ButtonAdv
        Me.lblIzkoristekVracanjaEnota = New System.Windows.Forms.Label
        Me.lblIzmenjavaZraka50Enota = New System.Windows.Forms.Label
        Me.lblKolicinaZrakaEnotaP = New System.Windows.Forms.Label
        Me.lblKolicinaZrakaEnota = New System.Windows.Forms.Label
        Me.lblEnotaIzmenjavaZP = New System.Windows.Forms.Label
        Me.lblEnotaIzmenjavaZ = New System.Windows.Forms.Label
        Me.lblIzkoristekVracanja = New System.Windows.Forms.Label
        Me.lblZavetrovanost = New System.Windows.Forms.Label
        Me.lblLega = New System.Windows.Forms.Label
        Me.lblImenjave50Pa = New System.Windows.Forms.Label
        Me.lblKolicinaZraka = New System.Windows.Forms.Label
        Me.lblKolicinaZrakaP = New System.Windows.Forms.Label
        Me.lblSteviloIzmenjavP = New System.Windows.Forms.Label
        Me.lblSteviloIzmenjav = New System.Windows.Forms.Label
        Me.lblPrezracevanje = New System.Windows.Forms.Label
        Me.lblTesnost = New System.Windows.Forms.Label
        Me.lblEnota6 = New System.Windows.Forms.Label
        Me.lblVlaznost = New System.Windows.Forms.Label
        Me.lblPovezanaCona = New System.Windows.Forms.Label
        Me.lblEnota5P = New System.Windows.Forms.Label
        Me.lblEnota5 = New System.Windows.Forms.Label
        Me.rbOgrevanaNe = New System.Windows.Forms.RadioButton
        Me.rbOgrevanaDa = New System.Windows.Forms.RadioButton
        Me.lblEnota4 = New System.Windows.Forms.Label
        Me.lblEnota3 = New System.Windows.Forms.Label
        Me.lblEnota2 = New System.Windows.Forms.Label
        Me.lblEnota1 = New System.Windows.Forms.Label
        Me.lblNacinGradnje = New System.Windows.Forms.Label
        Me.lblNotranjiViri = New System.Windows.Forms.Label
        Me.lblRefPovrsina = New System.Windows.Forms.Label
        Me.lblNotranjaTemp = New System.Windows.Forms.Label
        Me.lblOgrevano = New System.Windows.Forms.Label
        Me.lblNetoPovrsina = New System.Windows.Forms.Label
        Me.lblNetoProstor = New System.Windows.Forms.Label
        Me.lblBrutoProstor = New System.Windows.Forms.Label
        Me.lblVisinaEtaze = New System.Windows.Forms.Label
        Me.lblVisinaEnota = New System.Windows.Forms.Label
        Me.lblNaziv = New System.Windows.Forms.Label
        Me.lblNamembnost = New System.Windows.Forms.Label
        Me.pnlHeader = New System.Windows.Forms.Panel
        Me.lblHeader = New System.Windows.Forms.Label
        Me.btnPreklici = New System.Windows.Forms.Button
        Me.btnPotrdi = New System.Windows.Forms.Button
        Me.pnlSeznam = New Syncfusion.Windows.Forms.Tools.GradientPanel
        Me.btnBrisi = New System.Windows.Forms.Button
        Me.btnNov = New System.Windows.Forms.Button
        Me.btnUredi = New System.Windows.Forms.Button
        Me.gridCone = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.txtStEtaz = New BravoLor.cTextBox
        Me.txtStStanovanj = New BravoLor.cTextBox
        Me.txtSirina = New BravoLor.cTextBox
        Me.txtDolzina = New BravoLor.cTextBox
        Me.txtNotranjaTempP = New BravoLor.cTextBox
        Me.txtIzkoristekVracanja = New BravoLor.cTextBox
        Me.txtZavetrovanost = New BravoLor.cTextBox
        Me.txtLega = New BravoLor.cTextBox
        Me.txtIzmenjavaZraka50 = New BravoLor.cTextBox
        Me.txtKolicinaZrakaP = New BravoLor.cTextBox
        Me.txtKolicinaZraka = New BravoLor.cTextBox
        Me.txtIzmenjavaZrakaP = New BravoLor.cTextBox
        Me.txtIzmenjavaZraka = New BravoLor.cTextBox
        Me.txtPrezracevanje = New BravoLor.cTextBox
        Me.txtTesnost = New BravoLor.cTextBox
        Me.txtVlaznost = New BravoLor.cTextBox
        Me.txtPovezanaCona = New BravoLor.cTextBox
        Me.txtNotranjiViriP = New BravoLor.cTextBox
        Me.txtNacinGradnje = New BravoLor.cTextBox
        Me.txtNotranjiViri = New BravoLor.cTextBox
        Me.txtRefPovrsina = New BravoLor.cTextBox
        Me.txtNotranjaTemp = New BravoLor.cTextBox
        Me.txtNetoPovrsina = New BravoLor.cTextBox
        Me.txtNetoProstor = New BravoLor.cTextBox
        Me.txtBrutoProstor = New BravoLor.cTextBox
        Me.txtVisina = New BravoLor.cTextBox
        Me.txtNaziv = New BravoLor.cTextBox
        Me.txtNamembnost = New BravoLor.cTextBox
        Me.pnlVsebinaOut.SuspendLayout()
        Me.pnlVsebina.SuspendLayout()
        Me.pnlPred.SuspendLayout()
        Me.pnlHeader.SuspendLayout()
        CType(Me.pnlSeznam, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlSeznam.SuspendLayout()
        CType(Me.gridCone, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlVsebinaOut
        '
        Me.pnlVsebinaOut.BackColor = System.Drawing.Color.Transparent
        Me.pnlVsebinaOut.Controls.Add(Me.pnlVsebina)
        Me.pnlVsebinaOut.Controls.Add(Me.pnlHeader)
        Me.pnlVsebinaOut.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlVsebinaOut.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.pnlVsebinaOut.Location = New System.Drawing.Point(296, 0)
        Me.pnlVsebinaOut.Name = "pnlVsebinaOut"
        Me.pnlVsebinaOut.Padding = New System.Windows.Forms.Padding(5, 18, 0, 0)
        Me.pnlVsebinaOut.Size = New System.Drawing.Size(544, 672)
        Me.pnlVsebinaOut.TabIndex = 2
        '
        'pnlVsebina
        '
        Me.pnlVsebina.BackColor = System.Drawing.Color.White
        Me.pnlVsebina.Controls.Add(Me.calcNeto)
        Me.pnlVsebina.Controls.Add(Me.txtStEtaz)
        Me.pnlVsebina.Controls.Add(Me.lblStEtaz)
        Me.pnlVsebina.Controls.Add(Me.txtStStanovanj)
        Me.pnlVsebina.Controls.Add(Me.lblStStanovanj)
        Me.pnlVsebina.Controls.Add(Me.lblSirina)
        Me.pnlVsebina.Controls.Add(Me.lblEnotaSirina)
        Me.pnlVsebina.Controls.Add(Me.txtSirina)
        Me.pnlVsebina.Controls.Add(Me.lblDolzina)
        Me.pnlVsebina.Controls.Add(Me.lblEnotaDolzina)
        Me.pnlVsebina.Controls.Add(Me.txtDolzina)
        Me.pnlVsebina.Controls.Add(Me.pickPred)
        Me.pnlVsebina.Controls.Add(Me.pnlPred)
        Me.pnlVsebina.Controls.Add(Me.lblPred)
        Me.pnlVsebina.Controls.Add(Me.lblEnota7)
        Me.pnlVsebina.Controls.Add(Me.calcTempP)
        Me.pnlVsebina.Controls.Add(Me.lblEnotaTempP)
        Me.pnlVsebina.Controls.Add(Me.txtNotranjaTempP)
        Me.pnlVsebina.Controls.Add(Me.lblNotranjiViriP)
        Me.pnlVsebina.Controls.Add(Me.lblNotranjaTempP)
        Me.pnlVsebina.Controls.Add(Me.pickZavetrovanost)
        Me.pnlVsebina.Controls.Add(Me.pickLega)
        Me.pnlVsebina.Controls.Add(Me.pickPrezracevanje)
        Me.pnlVsebina.Controls.Add(Me.pickcNacin)
        Me.pnlVsebina.Controls.Add(Me.pickCona)
        Me.pnlVsebina.Controls.Add(Me.pickTesnost)
        Me.pnlVsebina.Controls.Add(Me.pickIzmenjavaP)
        Me.pnlVsebina.Controls.Add(Me.pickIzmenjava)
        Me.pnlVsebina.Controls.Add(Me.calcViriP)
        Me.pnlVsebina.Controls.Add(Me.calcViri)
        Me.pnlVsebina.Controls.Add(Me.calcTemp)
        Me.pnlVsebina.Controls.Add(Me.pickNamembnost)
        Me.pnlVsebina.Controls.Add(Me.lblIzkoristekVracanjaEnota)
        Me.pnlVsebina.Controls.Add(Me.txtIzkoristekVracanja)
        Me.pnlVsebina.Controls.Add(Me.txtZavetrovanost)
        Me.pnlVsebina.Controls.Add(Me.txtLega)
        Me.pnlVsebina.Controls.Add(Me.lblIzmenjavaZraka50Enota)
        Me.pnlVsebina.Controls.Add(Me.txtIzmenjavaZraka50)
        Me.pnlVsebina.Controls.Add(Me.lblKolicinaZrakaEnotaP)
        Me.pnlVsebina.Controls.Add(Me.lblKolicinaZrakaEnota)
        Me.pnlVsebina.Controls.Add(Me.txtKolicinaZrakaP)
        Me.pnlVsebina.Controls.Add(Me.txtKolicinaZraka)
        Me.pnlVsebina.Controls.Add(Me.lblEnotaIzmenjavaZP)
        Me.pnlVsebina.Controls.Add(Me.lblEnotaIzmenjavaZ)
        Me.pnlVsebina.Controls.Add(Me.txtIzmenjavaZrakaP)
        Me.pnlVsebina.Controls.Add(Me.txtIzmenjavaZraka)
        Me.pnlVsebina.Controls.Add(Me.lblIzkoristekVracanja)
        Me.pnlVsebina.Controls.Add(Me.lblZavetrovanost)
        Me.pnlVsebina.Controls.Add(Me.lblLega)
        Me.pnlVsebina.Controls.Add(Me.lblImenjave50Pa)
        Me.pnlVsebina.Controls.Add(Me.lblKolicinaZraka)
        Me.pnlVsebina.Controls.Add(Me.lblKolicinaZrakaP)
        Me.pnlVsebina.Controls.Add(Me.lblSteviloIzmenjavP)
        Me.pnlVsebina.Controls.Add(Me.lblSteviloIzmenjav)
        Me.pnlVsebina.Controls.Add(Me.txtPrezracevanje)
        Me.pnlVsebina.Controls.Add(Me.lblPrezracevanje)
        Me.pnlVsebina.Controls.Add(Me.txtTesnost)
        Me.pnlVsebina.Controls.Add(Me.lblTesnost)
        Me.pnlVsebina.Controls.Add(Me.lblEnota6)
        Me.pnlVsebina.Controls.Add(Me.txtVlaznost)
        Me.pnlVsebina.Controls.Add(Me.lblVlaznost)
        Me.pnlVsebina.Controls.Add(Me.txtPovezanaCona)
        Me.pnlVsebina.Controls.Add(Me.lblPovezanaCona)
        Me.pnlVsebina.Controls.Add(Me.lblEnota5P)
        Me.pnlVsebina.Controls.Add(Me.lblEnota5)
        Me.pnlVsebina.Controls.Add(Me.rbOgrevanaNe)
        Me.pnlVsebina.Controls.Add(Me.rbOgrevanaDa)
        Me.pnlVsebina.Controls.Add(Me.lblEnota4)
        Me.pnlVsebina.Controls.Add(Me.lblEnota3)
        Me.pnlVsebina.Controls.Add(Me.lblEnota2)
        Me.pnlVsebina.Controls.Add(Me.lblEnota1)
        Me.pnlVsebina.Controls.Add(Me.lblNacinGradnje)
        Me.pnlVsebina.Controls.Add(Me.txtNotranjiViriP)
        Me.pnlVsebina.Controls.Add(Me.txtNacinGradnje)
        Me.pnlVsebina.Controls.Add(Me.txtNotranjiViri)
        Me.pnlVsebina.Controls.Add(Me.txtRefPovrsina)
        Me.pnlVsebina.Controls.Add(Me.txtNotranjaTemp)
        Me.pnlVsebina.Controls.Add(Me.lblNotranjiViri)
        Me.pnlVsebina.Controls.Add(Me.lblRefPovrsina)
        Me.pnlVsebina.Controls.Add(Me.lblNotranjaTemp)
        Me.pnlVsebina.Controls.Add(Me.txtNetoPovrsina)
        Me.pnlVsebina.Controls.Add(Me.lblOgrevano)
        Me.pnlVsebina.Controls.Add(Me.lblNetoPovrsina)
        Me.pnlVsebina.Controls.Add(Me.txtNetoProstor)
        Me.pnlVsebina.Controls.Add(Me.lblNetoProstor)
        Me.pnlVsebina.Controls.Add(Me.txtBrutoProstor)
        Me.pnlVsebina.Controls.Add(Me.txtVisina)
        Me.pnlVsebina.Controls.Add(Me.lblBrutoProstor)
        Me.pnlVsebina.Controls.Add(Me.lblVisinaEtaze)
        Me.pnlVsebina.Controls.Add(Me.lblVisinaEnota)
        Me.pnlVsebina.Controls.Add(Me.txtNaziv)
        Me.pnlVsebina.Controls.Add(Me.txtNamembnost)
        Me.pnlVsebina.Controls.Add(Me.lblNaziv)
        Me.pnlVsebina.Controls.Add(Me.lblNamembnost)
        Me.pnlVsebina.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlVsebina.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.pnlVsebina.Location = New System.Drawing.Point(5, 34)
        Me.pnlVsebina.Name = "pnlVsebina"
        Me.pnlVsebina.Size = New System.Drawing.Size(539, 638)
        Me.pnlVsebina.TabIndex = 2
        '
        'calcNeto
        '
        Me.calcNeto.Appearance = Syncfusion.Windows.Forms.ButtonAppearance.Metro
        Me.calcNeto.BorderStyleAdv = Syncfusion.Windows.Forms.ButtonAdvBorderStyle.RoundedCorners
        Me.calcNeto.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.calcNeto.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.calcNeto.Image = CType(resources.GetObject("calcNeto.Image"), System.Drawing.Image)
        Me.calcNeto.Location = New System.Drawing.Point(320, 83)
        Me.calcNeto.Name = "calcNeto"
        Me.calcNeto.Size = New System.Drawing.Size(16, 21)
        Me.calcNeto.TabIndex = 86
        Me.calcNeto.Visible = False
        '
        'lblStEtaz
        '
        Me.lblStEtaz.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblStEtaz.ForeColor = System.Drawing.Color.DimGray
        Me.lblStEtaz.Location = New System.Drawing.Point(418, 40)
        Me.lblStEtaz.Name = "lblStEtaz"
        Me.lblStEtaz.Size = New System.Drawing.Size(56, 16)
        Me.lblStEtaz.TabIndex = 84
        Me.lblStEtaz.Text = "Št. etaž"
        Me.lblStEtaz.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblStEtaz.Visible = False
        '
        'lblStStanovanj
        '
        Me.lblStStanovanj.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblStStanovanj.ForeColor = System.Drawing.Color.DimGray
        Me.lblStStanovanj.Location = New System.Drawing.Point(359, 136)
        Me.lblStStanovanj.Name = "lblStStanovanj"
        Me.lblStStanovanj.Size = New System.Drawing.Size(97, 16)
        Me.lblStStanovanj.TabIndex = 82
        Me.lblStStanovanj.Text = "Št. stanovanj"
        Me.lblStStanovanj.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblStStanovanj.Visible = False
        '
        'lblSirina
        '
        Me.lblSirina.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblSirina.ForeColor = System.Drawing.Color.DimGray
        Me.lblSirina.Location = New System.Drawing.Point(377, 88)
        Me.lblSirina.Name = "lblSirina"
        Me.lblSirina.Size = New System.Drawing.Size(80, 16)
        Me.lblSirina.TabIndex = 81
        Me.lblSirina.Text = "Širina"
        Me.lblSirina.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblSirina.Visible = False
        '
        'lblEnotaSirina
        '
        Me.lblEnotaSirina.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblEnotaSirina.ForeColor = System.Drawing.Color.DimGray
        Me.lblEnotaSirina.Location = New System.Drawing.Point(508, 88)
        Me.lblEnotaSirina.Name = "lblEnotaSirina"
        Me.lblEnotaSirina.Size = New System.Drawing.Size(14, 16)
        Me.lblEnotaSirina.TabIndex = 80
        Me.lblEnotaSirina.Text = "m"
        Me.lblEnotaSirina.Visible = False
        '
        'lblDolzina
        '
        Me.lblDolzina.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblDolzina.ForeColor = System.Drawing.Color.DimGray
        Me.lblDolzina.Location = New System.Drawing.Point(377, 112)
        Me.lblDolzina.Name = "lblDolzina"
        Me.lblDolzina.Size = New System.Drawing.Size(80, 16)
        Me.lblDolzina.TabIndex = 81
        Me.lblDolzina.Text = "Dolžina"
        Me.lblDolzina.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblDolzina.Visible = False
        '
        'lblEnotaDolzina
        '
        Me.lblEnotaDolzina.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblEnotaDolzina.ForeColor = System.Drawing.Color.DimGray
        Me.lblEnotaDolzina.Location = New System.Drawing.Point(508, 112)
        Me.lblEnotaDolzina.Name = "lblEnotaDolzina"
        Me.lblEnotaDolzina.Size = New System.Drawing.Size(14, 16)
        Me.lblEnotaDolzina.TabIndex = 80
        Me.lblEnotaDolzina.Text = "m"
        Me.lblEnotaDolzina.Visible = False
        '
        'pickPred
        '
        Me.pickPred.Appearance = Syncfusion.Windows.Forms.ButtonAppearance.Metro
        Me.pickPred.BorderStyleAdv = Syncfusion.Windows.Forms.ButtonAdvBorderStyle.RoundedCorners
        Me.pickPred.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.pickPred.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.pickPred.Image = CType(resources.GetObject("pickPred.Image"), System.Drawing.Image)
        Me.pickPred.Location = New System.Drawing.Point(274, 446)
        Me.pickPred.Name = "pickPred"
        Me.pickPred.Size = New System.Drawing.Size(21, 21)
        Me.pickPred.TabIndex = 78
        Me.pickPred.Visible = False
        '
        'pnlPred
        '
        Me.pnlPred.Controls.Add(Me.rbpn)
        Me.pnlPred.Controls.Add(Me.rbpd)
        Me.pnlPred.Enabled = False
        Me.pnlPred.Location = New System.Drawing.Point(182, 444)
        Me.pnlPred.Name = "pnlPred"
        Me.pnlPred.Size = New System.Drawing.Size(91, 24)
        Me.pnlPred.TabIndex = 30
        Me.pnlPred.Visible = False
        '
        'rbpn
        '
        Me.rbpn.Location = New System.Drawing.Point(40, 0)
        Me.rbpn.Name = "rbpn"
        Me.rbpn.Size = New System.Drawing.Size(40, 24)
        Me.rbpn.TabIndex = 9
        Me.rbpn.Text = "Ne"
        '
        'rbpd
        '
        Me.rbpd.Location = New System.Drawing.Point(0, 0)
        Me.rbpd.Name = "rbpd"
        Me.rbpd.Size = New System.Drawing.Size(40, 24)
        Me.rbpd.TabIndex = 8
        Me.rbpd.Text = "Da"
        '
        'lblPred
        '
        Me.lblPred.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblPred.ForeColor = System.Drawing.Color.DimGray
        Me.lblPred.Location = New System.Drawing.Point(8, 448)
        Me.lblPred.Name = "lblPred"
        Me.lblPred.Size = New System.Drawing.Size(168, 16)
        Me.lblPred.TabIndex = 76
        Me.lblPred.Text = "Predgrevanje/predhlajenje"
        Me.lblPred.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblPred.Visible = False
        '
        'lblEnota7
        '
        Me.lblEnota7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblEnota7.ForeColor = System.Drawing.Color.DimGray
        Me.lblEnota7.Location = New System.Drawing.Point(290, 136)
        Me.lblEnota7.Name = "lblEnota7"
        Me.lblEnota7.Size = New System.Drawing.Size(24, 16)
        Me.lblEnota7.TabIndex = 75
        Me.lblEnota7.Text = "m²"
        Me.lblEnota7.Visible = False
        '
        'calcTempP
        '
        Me.calcTempP.Appearance = Syncfusion.Windows.Forms.ButtonAppearance.Metro
        Me.calcTempP.BorderStyleAdv = Syncfusion.Windows.Forms.ButtonAdvBorderStyle.RoundedCorners
        Me.calcTempP.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.calcTempP.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.calcTempP.Image = CType(resources.GetObject("calcTempP.Image"), System.Drawing.Image)
        Me.calcTempP.Location = New System.Drawing.Point(502, 179)
        Me.calcTempP.Name = "calcTempP"
        Me.calcTempP.Size = New System.Drawing.Size(22, 21)
        Me.calcTempP.TabIndex = 0
        Me.calcTempP.Visible = False
        '
        'lblEnotaTempP
        '
        Me.lblEnotaTempP.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblEnotaTempP.ForeColor = System.Drawing.Color.DimGray
        Me.lblEnotaTempP.Location = New System.Drawing.Point(472, 184)
        Me.lblEnotaTempP.Name = "lblEnotaTempP"
        Me.lblEnotaTempP.Size = New System.Drawing.Size(24, 16)
        Me.lblEnotaTempP.TabIndex = 74
        Me.lblEnotaTempP.Text = "°C"
        Me.lblEnotaTempP.Visible = False
        '
        'lblNotranjiViriP
        '
        Me.lblNotranjiViriP.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblNotranjiViriP.ForeColor = System.Drawing.Color.DimGray
        Me.lblNotranjiViriP.Location = New System.Drawing.Point(337, 208)
        Me.lblNotranjiViriP.Name = "lblNotranjiViriP"
        Me.lblNotranjiViriP.Size = New System.Drawing.Size(40, 16)
        Me.lblNotranjiViriP.TabIndex = 72
        Me.lblNotranjiViriP.Text = "poleti"
        Me.lblNotranjiViriP.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblNotranjiViriP.Visible = False
        '
        'lblNotranjaTempP
        '
        Me.lblNotranjaTempP.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblNotranjaTempP.ForeColor = System.Drawing.Color.DimGray
        Me.lblNotranjaTempP.Location = New System.Drawing.Point(337, 184)
        Me.lblNotranjaTempP.Name = "lblNotranjaTempP"
        Me.lblNotranjaTempP.Size = New System.Drawing.Size(40, 16)
        Me.lblNotranjaTempP.TabIndex = 72
        Me.lblNotranjaTempP.Text = "poleti"
        Me.lblNotranjaTempP.Visible = False
        '
        'pickZavetrovanost
        '
        Me.pickZavetrovanost.Appearance = Syncfusion.Windows.Forms.ButtonAppearance.Metro
        Me.pickZavetrovanost.BorderStyleAdv = Syncfusion.Windows.Forms.ButtonAdvBorderStyle.RoundedCorners
        Me.pickZavetrovanost.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.pickZavetrovanost.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Silver
        Me.pickZavetrovanost.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.pickZavetrovanost.Image = CType(resources.GetObject("pickZavetrovanost.Image"), System.Drawing.Image)
        Me.pickZavetrovanost.Location = New System.Drawing.Point(505, 400)
        Me.pickZavetrovanost.Name = "pickZavetrovanost"
        Me.pickZavetrovanost.Size = New System.Drawing.Size(15, 15)
        Me.pickZavetrovanost.TabIndex = 0
        Me.pickZavetrovanost.Visible = False
        '
        'pickLega
        '
        Me.pickLega.Appearance = Syncfusion.Windows.Forms.ButtonAppearance.Metro
        Me.pickLega.BorderStyleAdv = Syncfusion.Windows.Forms.ButtonAdvBorderStyle.RoundedCorners
        Me.pickLega.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.pickLega.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Silver
        Me.pickLega.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.pickLega.Image = CType(resources.GetObject("pickLega.Image"), System.Drawing.Image)
        Me.pickLega.Location = New System.Drawing.Point(505, 376)
        Me.pickLega.Name = "pickLega"
        Me.pickLega.Size = New System.Drawing.Size(15, 15)
        Me.pickLega.TabIndex = 0
        Me.pickLega.Visible = False
        '
        'pickPrezracevanje
        '
        Me.pickPrezracevanje.Appearance = Syncfusion.Windows.Forms.ButtonAppearance.Metro
        Me.pickPrezracevanje.BorderStyleAdv = Syncfusion.Windows.Forms.ButtonAdvBorderStyle.RoundedCorners
        Me.pickPrezracevanje.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.pickPrezracevanje.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Silver
        Me.pickPrezracevanje.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.pickPrezracevanje.Image = CType(resources.GetObject("pickPrezracevanje.Image"), System.Drawing.Image)
        Me.pickPrezracevanje.Location = New System.Drawing.Point(505, 280)
        Me.pickPrezracevanje.Name = "pickPrezracevanje"
        Me.pickPrezracevanje.Size = New System.Drawing.Size(15, 15)
        Me.pickPrezracevanje.TabIndex = 0
        Me.pickPrezracevanje.Visible = False
        '
        'pickcNacin
        '
        Me.pickcNacin.Appearance = Syncfusion.Windows.Forms.ButtonAppearance.Metro
        Me.pickcNacin.BorderStyleAdv = Syncfusion.Windows.Forms.ButtonAdvBorderStyle.RoundedCorners
        Me.pickcNacin.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.pickcNacin.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Silver
        Me.pickcNacin.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.pickcNacin.Image = CType(resources.GetObject("pickcNacin.Image"), System.Drawing.Image)
        Me.pickcNacin.Location = New System.Drawing.Point(505, 232)
        Me.pickcNacin.Name = "pickcNacin"
        Me.pickcNacin.Size = New System.Drawing.Size(15, 15)
        Me.pickcNacin.TabIndex = 71
        Me.pickcNacin.Visible = False
        '
        'pickCona
        '
        Me.pickCona.Appearance = Syncfusion.Windows.Forms.ButtonAppearance.Metro
        Me.pickCona.BorderStyleAdv = Syncfusion.Windows.Forms.ButtonAdvBorderStyle.RoundedCorners
        Me.pickCona.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.pickCona.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Silver
        Me.pickCona.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.pickCona.Image = CType(resources.GetObject("pickCona.Image"), System.Drawing.Image)
        Me.pickCona.Location = New System.Drawing.Point(505, 112)
        Me.pickCona.Name = "pickCona"
        Me.pickCona.Size = New System.Drawing.Size(15, 15)
        Me.pickCona.TabIndex = 0
        Me.pickCona.Visible = False
        '
        'pickTesnost
        '
        Me.pickTesnost.Appearance = Syncfusion.Windows.Forms.ButtonAppearance.Metro
        Me.pickTesnost.BorderStyleAdv = Syncfusion.Windows.Forms.ButtonAdvBorderStyle.RoundedCorners
        Me.pickTesnost.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.pickTesnost.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Silver
        Me.pickTesnost.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.pickTesnost.Image = CType(resources.GetObject("pickTesnost.Image"), System.Drawing.Image)
        Me.pickTesnost.Location = New System.Drawing.Point(505, 64)
        Me.pickTesnost.Name = "pickTesnost"
        Me.pickTesnost.Size = New System.Drawing.Size(15, 15)
        Me.pickTesnost.TabIndex = 75
        Me.pickTesnost.Visible = False
        '
        'pickIzmenjavaP
        '
        Me.pickIzmenjavaP.Appearance = Syncfusion.Windows.Forms.ButtonAppearance.Metro
        Me.pickIzmenjavaP.BorderStyleAdv = Syncfusion.Windows.Forms.ButtonAdvBorderStyle.RoundedCorners
        Me.pickIzmenjavaP.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.pickIzmenjavaP.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.pickIzmenjavaP.Image = CType(resources.GetObject("pickIzmenjavaP.Image"), System.Drawing.Image)
        Me.pickIzmenjavaP.Location = New System.Drawing.Point(502, 299)
        Me.pickIzmenjavaP.Name = "pickIzmenjavaP"
        Me.pickIzmenjavaP.Size = New System.Drawing.Size(22, 21)
        Me.pickIzmenjavaP.TabIndex = 0
        Me.pickIzmenjavaP.Visible = False
        '
        'pickIzmenjava
        '
        Me.pickIzmenjava.Appearance = Syncfusion.Windows.Forms.ButtonAppearance.Metro
        Me.pickIzmenjava.BorderStyleAdv = Syncfusion.Windows.Forms.ButtonAdvBorderStyle.RoundedCorners
        Me.pickIzmenjava.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.pickIzmenjava.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.pickIzmenjava.Image = CType(resources.GetObject("pickIzmenjava.Image"), System.Drawing.Image)
        Me.pickIzmenjava.Location = New System.Drawing.Point(320, 299)
        Me.pickIzmenjava.Name = "pickIzmenjava"
        Me.pickIzmenjava.Size = New System.Drawing.Size(16, 21)
        Me.pickIzmenjava.TabIndex = 0
        Me.pickIzmenjava.Visible = False
        '
        'calcViriP
        '
        Me.calcViriP.Appearance = Syncfusion.Windows.Forms.ButtonAppearance.Metro
        Me.calcViriP.BorderStyleAdv = Syncfusion.Windows.Forms.ButtonAdvBorderStyle.RoundedCorners
        Me.calcViriP.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.calcViriP.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.calcViriP.Image = CType(resources.GetObject("calcViriP.Image"), System.Drawing.Image)
        Me.calcViriP.Location = New System.Drawing.Point(502, 203)
        Me.calcViriP.Name = "calcViriP"
        Me.calcViriP.Size = New System.Drawing.Size(22, 21)
        Me.calcViriP.TabIndex = 0
        Me.calcViriP.Visible = False
        '
        'calcViri
        '
        Me.calcViri.Appearance = Syncfusion.Windows.Forms.ButtonAppearance.Metro
        Me.calcViri.BorderStyleAdv = Syncfusion.Windows.Forms.ButtonAdvBorderStyle.RoundedCorners
        Me.calcViri.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.calcViri.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.calcViri.Image = CType(resources.GetObject("calcViri.Image"), System.Drawing.Image)
        Me.calcViri.Location = New System.Drawing.Point(320, 203)
        Me.calcViri.Name = "calcViri"
        Me.calcViri.Size = New System.Drawing.Size(16, 21)
        Me.calcViri.TabIndex = 0
        Me.calcViri.Visible = False
        '
        'calcTemp
        '
        Me.calcTemp.Appearance = Syncfusion.Windows.Forms.ButtonAppearance.Metro
        Me.calcTemp.BorderStyleAdv = Syncfusion.Windows.Forms.ButtonAdvBorderStyle.RoundedCorners
        Me.calcTemp.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.calcTemp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.calcTemp.Image = CType(resources.GetObject("calcTemp.Image"), System.Drawing.Image)
        Me.calcTemp.Location = New System.Drawing.Point(320, 179)
        Me.calcTemp.Name = "calcTemp"
        Me.calcTemp.Size = New System.Drawing.Size(16, 21)
        Me.calcTemp.TabIndex = 0
        Me.calcTemp.Visible = False
        '
        'pickNamembnost
        '
        Me.pickNamembnost.Appearance = Syncfusion.Windows.Forms.ButtonAppearance.Metro
        Me.pickNamembnost.BorderStyleAdv = Syncfusion.Windows.Forms.ButtonAdvBorderStyle.RoundedCorners
        Me.pickNamembnost.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.pickNamembnost.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Silver
        Me.pickNamembnost.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.pickNamembnost.Image = CType(resources.GetObject("pickNamembnost.Image"), System.Drawing.Image)
        Me.pickNamembnost.Location = New System.Drawing.Point(400, 38)
        Me.pickNamembnost.Name = "pickNamembnost"
        Me.pickNamembnost.Size = New System.Drawing.Size(15, 15)
        Me.pickNamembnost.TabIndex = 0
        Me.pickNamembnost.Visible = False
        '
        'lblIzkoristekVracanjaEnota
        '
        Me.lblIzkoristekVracanjaEnota.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblIzkoristekVracanjaEnota.ForeColor = System.Drawing.Color.DimGray
        Me.lblIzkoristekVracanjaEnota.Location = New System.Drawing.Point(296, 424)
        Me.lblIzkoristekVracanjaEnota.Name = "lblIzkoristekVracanjaEnota"
        Me.lblIzkoristekVracanjaEnota.Size = New System.Drawing.Size(32, 16)
        Me.lblIzkoristekVracanjaEnota.TabIndex = 70
        Me.lblIzkoristekVracanjaEnota.Text = "%"
        Me.lblIzkoristekVracanjaEnota.Visible = False
        '
        'lblIzmenjavaZraka50Enota
        '
        Me.lblIzmenjavaZraka50Enota.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblIzmenjavaZraka50Enota.ForeColor = System.Drawing.Color.DimGray
        Me.lblIzmenjavaZraka50Enota.Location = New System.Drawing.Point(290, 352)
        Me.lblIzmenjavaZraka50Enota.Name = "lblIzmenjavaZraka50Enota"
        Me.lblIzmenjavaZraka50Enota.Size = New System.Drawing.Size(32, 16)
        Me.lblIzmenjavaZraka50Enota.TabIndex = 64
        Me.lblIzmenjavaZraka50Enota.Text = "hˉ¹"
        Me.lblIzmenjavaZraka50Enota.Visible = False
        '
        'lblKolicinaZrakaEnotaP
        '
        Me.lblKolicinaZrakaEnotaP.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblKolicinaZrakaEnotaP.ForeColor = System.Drawing.Color.DimGray
        Me.lblKolicinaZrakaEnotaP.Location = New System.Drawing.Point(478, 328)
        Me.lblKolicinaZrakaEnotaP.Name = "lblKolicinaZrakaEnotaP"
        Me.lblKolicinaZrakaEnotaP.Size = New System.Drawing.Size(32, 16)
        Me.lblKolicinaZrakaEnotaP.TabIndex = 62
        Me.lblKolicinaZrakaEnotaP.Text = "m³/h"
        Me.lblKolicinaZrakaEnotaP.Visible = False
        '
        'lblKolicinaZrakaEnota
        '
        Me.lblKolicinaZrakaEnota.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblKolicinaZrakaEnota.ForeColor = System.Drawing.Color.DimGray
        Me.lblKolicinaZrakaEnota.Location = New System.Drawing.Point(290, 328)
        Me.lblKolicinaZrakaEnota.Name = "lblKolicinaZrakaEnota"
        Me.lblKolicinaZrakaEnota.Size = New System.Drawing.Size(32, 16)
        Me.lblKolicinaZrakaEnota.TabIndex = 62
        Me.lblKolicinaZrakaEnota.Text = "m³/h"
        Me.lblKolicinaZrakaEnota.Visible = False
        '
        'lblEnotaIzmenjavaZP
        '
        Me.lblEnotaIzmenjavaZP.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblEnotaIzmenjavaZP.ForeColor = System.Drawing.Color.DimGray
        Me.lblEnotaIzmenjavaZP.Location = New System.Drawing.Point(478, 304)
        Me.lblEnotaIzmenjavaZP.Name = "lblEnotaIzmenjavaZP"
        Me.lblEnotaIzmenjavaZP.Size = New System.Drawing.Size(32, 16)
        Me.lblEnotaIzmenjavaZP.TabIndex = 59
        Me.lblEnotaIzmenjavaZP.Text = "hˉ¹"
        Me.lblEnotaIzmenjavaZP.Visible = False
        '
        'lblEnotaIzmenjavaZ
        '
        Me.lblEnotaIzmenjavaZ.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblEnotaIzmenjavaZ.ForeColor = System.Drawing.Color.DimGray
        Me.lblEnotaIzmenjavaZ.Location = New System.Drawing.Point(290, 304)
        Me.lblEnotaIzmenjavaZ.Name = "lblEnotaIzmenjavaZ"
        Me.lblEnotaIzmenjavaZ.Size = New System.Drawing.Size(32, 16)
        Me.lblEnotaIzmenjavaZ.TabIndex = 59
        Me.lblEnotaIzmenjavaZ.Text = "hˉ¹"
        Me.lblEnotaIzmenjavaZ.Visible = False
        '
        'lblIzkoristekVracanja
        '
        Me.lblIzkoristekVracanja.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblIzkoristekVracanja.ForeColor = System.Drawing.Color.DimGray
        Me.lblIzkoristekVracanja.Location = New System.Drawing.Point(8, 424)
        Me.lblIzkoristekVracanja.Name = "lblIzkoristekVracanja"
        Me.lblIzkoristekVracanja.Size = New System.Drawing.Size(168, 16)
        Me.lblIzkoristekVracanja.TabIndex = 57
        Me.lblIzkoristekVracanja.Text = "Izkoristek vračanja toplote"
        Me.lblIzkoristekVracanja.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblIzkoristekVracanja.Visible = False
        '
        'lblZavetrovanost
        '
        Me.lblZavetrovanost.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblZavetrovanost.ForeColor = System.Drawing.Color.DimGray
        Me.lblZavetrovanost.Location = New System.Drawing.Point(8, 400)
        Me.lblZavetrovanost.Name = "lblZavetrovanost"
        Me.lblZavetrovanost.Size = New System.Drawing.Size(168, 16)
        Me.lblZavetrovanost.TabIndex = 56
        Me.lblZavetrovanost.Text = "Zavetrovanost fasad"
        Me.lblZavetrovanost.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblZavetrovanost.Visible = False
        '
        'lblLega
        '
        Me.lblLega.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblLega.ForeColor = System.Drawing.Color.DimGray
        Me.lblLega.Location = New System.Drawing.Point(8, 376)
        Me.lblLega.Name = "lblLega"
        Me.lblLega.Size = New System.Drawing.Size(168, 16)
        Me.lblLega.TabIndex = 55
        Me.lblLega.Text = "Lega"
        Me.lblLega.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblLega.Visible = False
        '
        'lblImenjave50Pa
        '
        Me.lblImenjave50Pa.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblImenjave50Pa.ForeColor = System.Drawing.Color.DimGray
        Me.lblImenjave50Pa.Location = New System.Drawing.Point(8, 352)
        Me.lblImenjave50Pa.Name = "lblImenjave50Pa"
        Me.lblImenjave50Pa.Size = New System.Drawing.Size(168, 16)
        Me.lblImenjave50Pa.TabIndex = 54
        Me.lblImenjave50Pa.Text = "Tesnost pri 50 Pa"
        Me.lblImenjave50Pa.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblImenjave50Pa.Visible = False
        '
        'lblKolicinaZraka
        '
        Me.lblKolicinaZraka.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblKolicinaZraka.ForeColor = System.Drawing.Color.DimGray
        Me.lblKolicinaZraka.Location = New System.Drawing.Point(8, 328)
        Me.lblKolicinaZraka.Name = "lblKolicinaZraka"
        Me.lblKolicinaZraka.Size = New System.Drawing.Size(168, 16)
        Me.lblKolicinaZraka.TabIndex = 53
        Me.lblKolicinaZraka.Text = "Prezračevanje pozimi"
        Me.lblKolicinaZraka.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblKolicinaZraka.Visible = False
        '
        'lblKolicinaZrakaP
        '
        Me.lblKolicinaZrakaP.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblKolicinaZrakaP.ForeColor = System.Drawing.Color.DimGray
        Me.lblKolicinaZrakaP.Location = New System.Drawing.Point(337, 328)
        Me.lblKolicinaZrakaP.Name = "lblKolicinaZrakaP"
        Me.lblKolicinaZrakaP.Size = New System.Drawing.Size(40, 16)
        Me.lblKolicinaZrakaP.TabIndex = 52
        Me.lblKolicinaZrakaP.Text = "poleti"
        Me.lblKolicinaZrakaP.Visible = False
        '
        'lblSteviloIzmenjavP
        '
        Me.lblSteviloIzmenjavP.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblSteviloIzmenjavP.ForeColor = System.Drawing.Color.DimGray
        Me.lblSteviloIzmenjavP.Location = New System.Drawing.Point(337, 304)
        Me.lblSteviloIzmenjavP.Name = "lblSteviloIzmenjavP"
        Me.lblSteviloIzmenjavP.Size = New System.Drawing.Size(40, 16)
        Me.lblSteviloIzmenjavP.TabIndex = 52
        Me.lblSteviloIzmenjavP.Text = "poleti"
        Me.lblSteviloIzmenjavP.Visible = False
        '
        'lblSteviloIzmenjav
        '
        Me.lblSteviloIzmenjav.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblSteviloIzmenjav.ForeColor = System.Drawing.Color.DimGray
        Me.lblSteviloIzmenjav.Location = New System.Drawing.Point(8, 304)
        Me.lblSteviloIzmenjav.Name = "lblSteviloIzmenjav"
        Me.lblSteviloIzmenjav.Size = New System.Drawing.Size(168, 16)
        Me.lblSteviloIzmenjav.TabIndex = 52
        Me.lblSteviloIzmenjav.Text = "Št. izmenjav zraka pozimi"
        Me.lblSteviloIzmenjav.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblSteviloIzmenjav.Visible = False
        '
        'lblPrezracevanje
        '
        Me.lblPrezracevanje.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblPrezracevanje.ForeColor = System.Drawing.Color.DimGray
        Me.lblPrezracevanje.Location = New System.Drawing.Point(8, 280)
        Me.lblPrezracevanje.Name = "lblPrezracevanje"
        Me.lblPrezracevanje.Size = New System.Drawing.Size(168, 16)
        Me.lblPrezracevanje.TabIndex = 49
        Me.lblPrezracevanje.Text = "Prezračevanje"
        Me.lblPrezracevanje.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblPrezracevanje.Visible = False
        '
        'lblTesnost
        '
        Me.lblTesnost.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblTesnost.ForeColor = System.Drawing.Color.DimGray
        Me.lblTesnost.Location = New System.Drawing.Point(8, 64)
        Me.lblTesnost.Name = "lblTesnost"
        Me.lblTesnost.Size = New System.Drawing.Size(168, 16)
        Me.lblTesnost.TabIndex = 46
        Me.lblTesnost.Text = "Tesnost zunanjega ovoja"
        Me.lblTesnost.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblTesnost.Visible = False
        '
        'lblEnota6
        '
        Me.lblEnota6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblEnota6.ForeColor = System.Drawing.Color.DimGray
        Me.lblEnota6.Location = New System.Drawing.Point(291, 257)
        Me.lblEnota6.Name = "lblEnota6"
        Me.lblEnota6.Size = New System.Drawing.Size(48, 15)
        Me.lblEnota6.TabIndex = 45
        Me.lblEnota6.Text = "%"
        Me.lblEnota6.Visible = False
        '
        'lblVlaznost
        '
        Me.lblVlaznost.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblVlaznost.ForeColor = System.Drawing.Color.DimGray
        Me.lblVlaznost.Location = New System.Drawing.Point(8, 256)
        Me.lblVlaznost.Name = "lblVlaznost"
        Me.lblVlaznost.Size = New System.Drawing.Size(168, 16)
        Me.lblVlaznost.TabIndex = 43
        Me.lblVlaznost.Text = "Vlažnost zraka"
        Me.lblVlaznost.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblVlaznost.Visible = False
        '
        'lblPovezanaCona
        '
        Me.lblPovezanaCona.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblPovezanaCona.ForeColor = System.Drawing.Color.DimGray
        Me.lblPovezanaCona.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblPovezanaCona.Location = New System.Drawing.Point(16, 112)
        Me.lblPovezanaCona.Name = "lblPovezanaCona"
        Me.lblPovezanaCona.Size = New System.Drawing.Size(160, 16)
        Me.lblPovezanaCona.TabIndex = 40
        Me.lblPovezanaCona.Text = "Meji na cono"
        Me.lblPovezanaCona.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblPovezanaCona.Visible = False
        '
        'lblEnota5P
        '
        Me.lblEnota5P.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblEnota5P.ForeColor = System.Drawing.Color.DimGray
        Me.lblEnota5P.Location = New System.Drawing.Point(472, 208)
        Me.lblEnota5P.Name = "lblEnota5P"
        Me.lblEnota5P.Size = New System.Drawing.Size(38, 16)
        Me.lblEnota5P.TabIndex = 37
        Me.lblEnota5P.Text = "W/m²"
        Me.lblEnota5P.Visible = False
        '
        'lblEnota5
        '
        Me.lblEnota5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblEnota5.ForeColor = System.Drawing.Color.DimGray
        Me.lblEnota5.Location = New System.Drawing.Point(290, 208)
        Me.lblEnota5.Name = "lblEnota5"
        Me.lblEnota5.Size = New System.Drawing.Size(34, 16)
        Me.lblEnota5.TabIndex = 37
        Me.lblEnota5.Text = "W/m²"
        Me.lblEnota5.Visible = False
        '
        'rbOgrevanaNe
        '
        Me.rbOgrevanaNe.Enabled = False
        Me.rbOgrevanaNe.Location = New System.Drawing.Point(224, 158)
        Me.rbOgrevanaNe.Name = "rbOgrevanaNe"
        Me.rbOgrevanaNe.Size = New System.Drawing.Size(40, 24)
        Me.rbOgrevanaNe.TabIndex = 13
        Me.rbOgrevanaNe.Text = "Ne"
        Me.rbOgrevanaNe.Visible = False
        '
        'rbOgrevanaDa
        '
        Me.rbOgrevanaDa.Enabled = False
        Me.rbOgrevanaDa.Location = New System.Drawing.Point(184, 158)
        Me.rbOgrevanaDa.Name = "rbOgrevanaDa"
        Me.rbOgrevanaDa.Size = New System.Drawing.Size(40, 24)
        Me.rbOgrevanaDa.TabIndex = 12
        Me.rbOgrevanaDa.Text = "Da"
        Me.rbOgrevanaDa.Visible = False
        '
        'lblEnota4
        '
        Me.lblEnota4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblEnota4.ForeColor = System.Drawing.Color.DimGray
        Me.lblEnota4.Location = New System.Drawing.Point(290, 184)
        Me.lblEnota4.Name = "lblEnota4"
        Me.lblEnota4.Size = New System.Drawing.Size(24, 16)
        Me.lblEnota4.TabIndex = 33
        Me.lblEnota4.Text = "°C"
        Me.lblEnota4.Visible = False
        '
        'lblEnota3
        '
        Me.lblEnota3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblEnota3.ForeColor = System.Drawing.Color.DimGray
        Me.lblEnota3.Location = New System.Drawing.Point(290, 112)
        Me.lblEnota3.Name = "lblEnota3"
        Me.lblEnota3.Size = New System.Drawing.Size(24, 16)
        Me.lblEnota3.TabIndex = 32
        Me.lblEnota3.Text = "m²"
        Me.lblEnota3.Visible = False
        '
        'lblEnota2
        '
        Me.lblEnota2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblEnota2.ForeColor = System.Drawing.Color.DimGray
        Me.lblEnota2.Location = New System.Drawing.Point(290, 88)
        Me.lblEnota2.Name = "lblEnota2"
        Me.lblEnota2.Size = New System.Drawing.Size(24, 16)
        Me.lblEnota2.TabIndex = 31
        Me.lblEnota2.Text = "m³"
        Me.lblEnota2.Visible = False
        '
        'lblEnota1
        '
        Me.lblEnota1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblEnota1.ForeColor = System.Drawing.Color.DimGray
        Me.lblEnota1.Location = New System.Drawing.Point(290, 64)
        Me.lblEnota1.Name = "lblEnota1"
        Me.lblEnota1.Size = New System.Drawing.Size(24, 16)
        Me.lblEnota1.TabIndex = 30
        Me.lblEnota1.Text = "m³"
        Me.lblEnota1.Visible = False
        '
        'lblNacinGradnje
        '
        Me.lblNacinGradnje.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblNacinGradnje.ForeColor = System.Drawing.Color.DimGray
        Me.lblNacinGradnje.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblNacinGradnje.Location = New System.Drawing.Point(16, 232)
        Me.lblNacinGradnje.Name = "lblNacinGradnje"
        Me.lblNacinGradnje.Size = New System.Drawing.Size(160, 16)
        Me.lblNacinGradnje.TabIndex = 25
        Me.lblNacinGradnje.Text = "Način gradnje"
        Me.lblNacinGradnje.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblNacinGradnje.Visible = False
        '
        'lblNotranjiViri
        '
        Me.lblNotranjiViri.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblNotranjiViri.ForeColor = System.Drawing.Color.DimGray
        Me.lblNotranjiViri.Location = New System.Drawing.Point(8, 208)
        Me.lblNotranjiViri.Name = "lblNotranjiViri"
        Me.lblNotranjiViri.Size = New System.Drawing.Size(168, 16)
        Me.lblNotranjiViri.TabIndex = 13
        Me.lblNotranjiViri.Text = "Notranji viri pozimi"
        Me.lblNotranjiViri.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblNotranjiViri.Visible = False
        '
        'lblRefPovrsina
        '
        Me.lblRefPovrsina.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblRefPovrsina.ForeColor = System.Drawing.Color.DimGray
        Me.lblRefPovrsina.Location = New System.Drawing.Point(3, 136)
        Me.lblRefPovrsina.Name = "lblRefPovrsina"
        Me.lblRefPovrsina.Size = New System.Drawing.Size(173, 16)
        Me.lblRefPovrsina.TabIndex = 12
        Me.lblRefPovrsina.Text = "Referenčna površina"
        Me.lblRefPovrsina.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblRefPovrsina.Visible = False
        '
        'lblNotranjaTemp
        '
        Me.lblNotranjaTemp.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblNotranjaTemp.ForeColor = System.Drawing.Color.DimGray
        Me.lblNotranjaTemp.Location = New System.Drawing.Point(3, 184)
        Me.lblNotranjaTemp.Name = "lblNotranjaTemp"
        Me.lblNotranjaTemp.Size = New System.Drawing.Size(173, 16)
        Me.lblNotranjaTemp.TabIndex = 11
        Me.lblNotranjaTemp.Text = "Notranja temperatura pozimi"
        Me.lblNotranjaTemp.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblNotranjaTemp.Visible = False
        '
        'lblOgrevano
        '
        Me.lblOgrevano.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblOgrevano.ForeColor = System.Drawing.Color.DimGray
        Me.lblOgrevano.Location = New System.Drawing.Point(8, 160)
        Me.lblOgrevano.Name = "lblOgrevano"
        Me.lblOgrevano.Size = New System.Drawing.Size(168, 16)
        Me.lblOgrevano.TabIndex = 9
        Me.lblOgrevano.Text = "Ogrevana s prekinitvami"
        Me.lblOgrevano.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblOgrevano.Visible = False
        '
        'lblNetoPovrsina
        '
        Me.lblNetoPovrsina.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblNetoPovrsina.ForeColor = System.Drawing.Color.DimGray
        Me.lblNetoPovrsina.Location = New System.Drawing.Point(8, 112)
        Me.lblNetoPovrsina.Name = "lblNetoPovrsina"
        Me.lblNetoPovrsina.Size = New System.Drawing.Size(168, 16)
        Me.lblNetoPovrsina.TabIndex = 8
        Me.lblNetoPovrsina.Text = "Neto uporabna površina"
        Me.lblNetoPovrsina.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblNetoPovrsina.Visible = False
        '
        'lblNetoProstor
        '
        Me.lblNetoProstor.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblNetoProstor.ForeColor = System.Drawing.Color.DimGray
        Me.lblNetoProstor.Location = New System.Drawing.Point(8, 88)
        Me.lblNetoProstor.Name = "lblNetoProstor"
        Me.lblNetoProstor.Size = New System.Drawing.Size(168, 16)
        Me.lblNetoProstor.TabIndex = 6
        Me.lblNetoProstor.Text = "Neto ogrevana prostornina"
        Me.lblNetoProstor.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblNetoProstor.Visible = False
        '
        'lblBrutoProstor
        '
        Me.lblBrutoProstor.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblBrutoProstor.ForeColor = System.Drawing.Color.DimGray
        Me.lblBrutoProstor.Location = New System.Drawing.Point(8, 64)
        Me.lblBrutoProstor.Name = "lblBrutoProstor"
        Me.lblBrutoProstor.Size = New System.Drawing.Size(168, 16)
        Me.lblBrutoProstor.TabIndex = 4
        Me.lblBrutoProstor.Text = "Bruto ogrevana prostornina"
        Me.lblBrutoProstor.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblBrutoProstor.Visible = False
        '
        'lblVisinaEtaze
        '
        Me.lblVisinaEtaze.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblVisinaEtaze.ForeColor = System.Drawing.Color.DimGray
        Me.lblVisinaEtaze.Location = New System.Drawing.Point(377, 64)
        Me.lblVisinaEtaze.Name = "lblVisinaEtaze"
        Me.lblVisinaEtaze.Size = New System.Drawing.Size(80, 16)
        Me.lblVisinaEtaze.TabIndex = 4
        Me.lblVisinaEtaze.Text = "Višina etaže"
        Me.lblVisinaEtaze.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblVisinaEtaze.Visible = False
        '
        'lblVisinaEnota
        '
        Me.lblVisinaEnota.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblVisinaEnota.ForeColor = System.Drawing.Color.DimGray
        Me.lblVisinaEnota.Location = New System.Drawing.Point(508, 64)
        Me.lblVisinaEnota.Name = "lblVisinaEnota"
        Me.lblVisinaEnota.Size = New System.Drawing.Size(14, 16)
        Me.lblVisinaEnota.TabIndex = 4
        Me.lblVisinaEnota.Text = "m"
        Me.lblVisinaEnota.Visible = False
        '
        'lblNaziv
        '
        Me.lblNaziv.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblNaziv.ForeColor = System.Drawing.Color.DimGray
        Me.lblNaziv.Location = New System.Drawing.Point(8, 16)
        Me.lblNaziv.Name = "lblNaziv"
        Me.lblNaziv.Size = New System.Drawing.Size(168, 16)
        Me.lblNaziv.TabIndex = 1
        Me.lblNaziv.Text = "Naziv"
        Me.lblNaziv.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblNamembnost
        '
        Me.lblNamembnost.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblNamembnost.ForeColor = System.Drawing.Color.DimGray
        Me.lblNamembnost.Location = New System.Drawing.Point(8, 40)
        Me.lblNamembnost.Name = "lblNamembnost"
        Me.lblNamembnost.Size = New System.Drawing.Size(168, 16)
        Me.lblNamembnost.TabIndex = 0
        Me.lblNamembnost.Text = "Namembnost"
        Me.lblNamembnost.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'pnlHeader
        '
        Me.pnlHeader.Controls.Add(Me.lblHeader)
        Me.pnlHeader.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlHeader.Location = New System.Drawing.Point(5, 18)
        Me.pnlHeader.Name = "pnlHeader"
        Me.pnlHeader.Size = New System.Drawing.Size(539, 16)
        Me.pnlHeader.TabIndex = 3
        '
        'lblHeader
        '
        Me.lblHeader.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblHeader.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblHeader.ForeColor = System.Drawing.Color.Black
        Me.lblHeader.Location = New System.Drawing.Point(0, 0)
        Me.lblHeader.Name = "lblHeader"
        Me.lblHeader.Size = New System.Drawing.Size(539, 16)
        Me.lblHeader.TabIndex = 0
        Me.lblHeader.Text = "Podatki o coni"
        Me.lblHeader.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'btnPreklici
        '
        Me.btnPreklici.BackColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.btnPreklici.FlatAppearance.BorderSize = 0
        Me.btnPreklici.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPreklici.ForeColor = System.Drawing.Color.White
        Me.btnPreklici.Location = New System.Drawing.Point(78, 646)
        Me.btnPreklici.Name = "btnPreklici"
        Me.btnPreklici.Size = New System.Drawing.Size(66, 20)
        Me.btnPreklici.TabIndex = 28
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
        Me.btnPotrdi.Location = New System.Drawing.Point(6, 646)
        Me.btnPotrdi.Name = "btnPotrdi"
        Me.btnPotrdi.Size = New System.Drawing.Size(66, 20)
        Me.btnPotrdi.TabIndex = 27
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
        Me.pnlSeznam.Controls.Add(Me.btnBrisi)
        Me.pnlSeznam.Controls.Add(Me.btnNov)
        Me.pnlSeznam.Controls.Add(Me.btnUredi)
        Me.pnlSeznam.Controls.Add(Me.gridCone)
        Me.pnlSeznam.Controls.Add(Me.btnPreklici)
        Me.pnlSeznam.Controls.Add(Me.btnPotrdi)
        Me.pnlSeznam.Dock = System.Windows.Forms.DockStyle.Left
        Me.pnlSeznam.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.pnlSeznam.Location = New System.Drawing.Point(0, 0)
        Me.pnlSeznam.Name = "pnlSeznam"
        Me.pnlSeznam.Padding = New System.Windows.Forms.Padding(5, 18, 5, 5)
        Me.pnlSeznam.Size = New System.Drawing.Size(296, 672)
        Me.pnlSeznam.TabIndex = 3
        '
        'btnBrisi
        '
        Me.btnBrisi.BackColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.btnBrisi.FlatAppearance.BorderSize = 0
        Me.btnBrisi.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBrisi.ForeColor = System.Drawing.Color.White
        Me.btnBrisi.Location = New System.Drawing.Point(150, 646)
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
        'btnUredi
        '
        Me.btnUredi.BackColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.btnUredi.FlatAppearance.BorderSize = 0
        Me.btnUredi.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnUredi.ForeColor = System.Drawing.Color.White
        Me.btnUredi.Location = New System.Drawing.Point(78, 646)
        Me.btnUredi.Name = "btnUredi"
        Me.btnUredi.Size = New System.Drawing.Size(66, 20)
        Me.btnUredi.TabIndex = 24
        Me.btnUredi.Text = "Spremeni"
        Me.btnUredi.UseVisualStyleBackColor = False
        Me.btnUredi.Visible = False
        '
        'gridCone
        '
        Me.gridCone.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None
        Me.gridCone.AllowEditing = False
        Me.gridCone.BackColor = System.Drawing.Color.Transparent
        Me.gridCone.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.None
        Me.gridCone.ColumnInfo = "0,0,0,0,0,100,Columns:"
        Me.gridCone.Dock = System.Windows.Forms.DockStyle.Top
        Me.gridCone.ExtendLastCol = True
        Me.gridCone.FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.None
        Me.gridCone.ForeColor = System.Drawing.Color.Black
        Me.gridCone.Location = New System.Drawing.Point(5, 18)
        Me.gridCone.Name = "gridCone"
        Me.gridCone.Rows.Count = 2
        Me.gridCone.Rows.DefaultSize = 20
        Me.gridCone.Rows.MinSize = 20
        Me.gridCone.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.gridCone.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
        Me.gridCone.Size = New System.Drawing.Size(284, 596)
        Me.gridCone.StyleInfo = resources.GetString("gridCone.StyleInfo")
        Me.gridCone.TabIndex = 0
        '
        'txtStEtaz
        '
        Me.txtStEtaz.BackColor = System.Drawing.SystemColors.Window
        Me.txtStEtaz.CheckInput = True
        Me.txtStEtaz.Enabled = False
        Me.txtStEtaz.ErrorMessage = "Število etaž je obvezno vnosno polje"
        Me.txtStEtaz.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtStEtaz.InputFormat = BravoLor.cTextBox.eInputFormat.SteviloZDecimalko
        Me.txtStEtaz.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtStEtaz.Location = New System.Drawing.Point(476, 38)
        Me.txtStEtaz.MaxLength = 32767
        Me.txtStEtaz.MyBackColor = System.Drawing.Color.White
        Me.txtStEtaz.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtStEtaz.MyReadOnly = False
        Me.txtStEtaz.MyText = "1"
        Me.txtStEtaz.Name = "txtStEtaz"
        Me.txtStEtaz.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtStEtaz.SelectOnEnter = False
        Me.txtStEtaz.Size = New System.Drawing.Size(43, 16)
        Me.txtStEtaz.TabIndex = 2
        Me.txtStEtaz.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.txtStEtaz.Visible = False
        '
        'txtStStanovanj
        '
        Me.txtStStanovanj.BackColor = System.Drawing.SystemColors.Window
        Me.txtStStanovanj.CheckInput = True
        Me.txtStStanovanj.Enabled = False
        Me.txtStStanovanj.ErrorMessage = "Število stanovanj je obvezno vnosno polje"
        Me.txtStStanovanj.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtStStanovanj.InputFormat = BravoLor.cTextBox.eInputFormat.SteviloBrezDecimalke
        Me.txtStStanovanj.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtStStanovanj.Location = New System.Drawing.Point(463, 136)
        Me.txtStStanovanj.MaxLength = 32767
        Me.txtStStanovanj.MyBackColor = System.Drawing.Color.White
        Me.txtStStanovanj.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtStStanovanj.MyReadOnly = False
        Me.txtStStanovanj.MyText = "1"
        Me.txtStStanovanj.Name = "txtStStanovanj"
        Me.txtStStanovanj.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtStStanovanj.SelectOnEnter = False
        Me.txtStStanovanj.Size = New System.Drawing.Size(43, 16)
        Me.txtStStanovanj.TabIndex = 11
        Me.txtStStanovanj.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.txtStStanovanj.Visible = False
        '
        'txtSirina
        '
        Me.txtSirina.BackColor = System.Drawing.SystemColors.Window
        Me.txtSirina.CheckInput = True
        Me.txtSirina.Enabled = False
        Me.txtSirina.ErrorMessage = "Širina je obvezno vnosno polje"
        Me.txtSirina.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtSirina.InputFormat = BravoLor.cTextBox.eInputFormat.SteviloZDecimalko
        Me.txtSirina.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtSirina.Location = New System.Drawing.Point(463, 88)
        Me.txtSirina.MaxLength = 32767
        Me.txtSirina.MyBackColor = System.Drawing.Color.White
        Me.txtSirina.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSirina.MyReadOnly = False
        Me.txtSirina.MyText = ""
        Me.txtSirina.Name = "txtSirina"
        Me.txtSirina.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtSirina.SelectOnEnter = False
        Me.txtSirina.Size = New System.Drawing.Size(43, 16)
        Me.txtSirina.TabIndex = 8
        Me.txtSirina.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.txtSirina.Visible = False
        '
        'txtDolzina
        '
        Me.txtDolzina.BackColor = System.Drawing.SystemColors.Window
        Me.txtDolzina.CheckInput = True
        Me.txtDolzina.Enabled = False
        Me.txtDolzina.ErrorMessage = "Dolžina je obvezno vnosno polje"
        Me.txtDolzina.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtDolzina.InputFormat = BravoLor.cTextBox.eInputFormat.SteviloZDecimalko
        Me.txtDolzina.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtDolzina.Location = New System.Drawing.Point(463, 112)
        Me.txtDolzina.MaxLength = 32767
        Me.txtDolzina.MyBackColor = System.Drawing.Color.White
        Me.txtDolzina.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDolzina.MyReadOnly = False
        Me.txtDolzina.MyText = ""
        Me.txtDolzina.Name = "txtDolzina"
        Me.txtDolzina.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtDolzina.SelectOnEnter = False
        Me.txtDolzina.Size = New System.Drawing.Size(43, 16)
        Me.txtDolzina.TabIndex = 9
        Me.txtDolzina.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.txtDolzina.Visible = False
        '
        'txtNotranjaTempP
        '
        Me.txtNotranjaTempP.BackColor = System.Drawing.SystemColors.Window
        Me.txtNotranjaTempP.CheckInput = True
        Me.txtNotranjaTempP.Enabled = False
        Me.txtNotranjaTempP.ErrorMessage = "Notranja temperatura je obvezno vnosno polje"
        Me.txtNotranjaTempP.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtNotranjaTempP.InputFormat = BravoLor.cTextBox.eInputFormat.SteviloZDecimalko
        Me.txtNotranjaTempP.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtNotranjaTempP.Location = New System.Drawing.Point(380, 184)
        Me.txtNotranjaTempP.MaxLength = 32767
        Me.txtNotranjaTempP.MyBackColor = System.Drawing.Color.White
        Me.txtNotranjaTempP.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNotranjaTempP.MyReadOnly = True
        Me.txtNotranjaTempP.MyText = ""
        Me.txtNotranjaTempP.Name = "txtNotranjaTempP"
        Me.txtNotranjaTempP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtNotranjaTempP.SelectOnEnter = False
        Me.txtNotranjaTempP.Size = New System.Drawing.Size(90, 16)
        Me.txtNotranjaTempP.TabIndex = 15
        Me.txtNotranjaTempP.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtNotranjaTempP.Visible = False
        '
        'txtIzkoristekVracanja
        '
        Me.txtIzkoristekVracanja.BackColor = System.Drawing.SystemColors.Window
        Me.txtIzkoristekVracanja.CheckInput = True
        Me.txtIzkoristekVracanja.Enabled = False
        Me.txtIzkoristekVracanja.ErrorMessage = "izkoristek vračanja toplote je obvezno vnosno polje"
        Me.txtIzkoristekVracanja.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtIzkoristekVracanja.InputFormat = BravoLor.cTextBox.eInputFormat.SteviloZDecimalko
        Me.txtIzkoristekVracanja.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtIzkoristekVracanja.Location = New System.Drawing.Point(184, 424)
        Me.txtIzkoristekVracanja.MaxLength = 20
        Me.txtIzkoristekVracanja.MyBackColor = System.Drawing.Color.White
        Me.txtIzkoristekVracanja.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtIzkoristekVracanja.MyReadOnly = False
        Me.txtIzkoristekVracanja.MyText = ""
        Me.txtIzkoristekVracanja.Name = "txtIzkoristekVracanja"
        Me.txtIzkoristekVracanja.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtIzkoristekVracanja.SelectOnEnter = False
        Me.txtIzkoristekVracanja.Size = New System.Drawing.Size(104, 16)
        Me.txtIzkoristekVracanja.TabIndex = 28
        Me.txtIzkoristekVracanja.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.txtIzkoristekVracanja.Visible = False
        '
        'txtZavetrovanost
        '
        Me.txtZavetrovanost.BackColor = System.Drawing.SystemColors.Window
        Me.txtZavetrovanost.CheckInput = True
        Me.txtZavetrovanost.Enabled = False
        Me.txtZavetrovanost.ErrorMessage = "Zavetrovanost je obvezno vnosno polje"
        Me.txtZavetrovanost.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtZavetrovanost.InputFormat = BravoLor.cTextBox.eInputFormat.Niz
        Me.txtZavetrovanost.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtZavetrovanost.Location = New System.Drawing.Point(184, 400)
        Me.txtZavetrovanost.MaxLength = 32767
        Me.txtZavetrovanost.MyBackColor = System.Drawing.Color.White
        Me.txtZavetrovanost.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtZavetrovanost.MyReadOnly = True
        Me.txtZavetrovanost.MyText = ""
        Me.txtZavetrovanost.Name = "txtZavetrovanost"
        Me.txtZavetrovanost.SelectOnEnter = False
        Me.txtZavetrovanost.Size = New System.Drawing.Size(336, 16)
        Me.txtZavetrovanost.TabIndex = 27
        Me.txtZavetrovanost.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.txtZavetrovanost.Visible = False
        '
        'txtLega
        '
        Me.txtLega.BackColor = System.Drawing.SystemColors.Window
        Me.txtLega.CheckInput = True
        Me.txtLega.Enabled = False
        Me.txtLega.ErrorMessage = "Lega je obvezno vnosno polje"
        Me.txtLega.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtLega.InputFormat = BravoLor.cTextBox.eInputFormat.Niz
        Me.txtLega.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtLega.Location = New System.Drawing.Point(184, 376)
        Me.txtLega.MaxLength = 32767
        Me.txtLega.MyBackColor = System.Drawing.Color.White
        Me.txtLega.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtLega.MyReadOnly = True
        Me.txtLega.MyText = ""
        Me.txtLega.Name = "txtLega"
        Me.txtLega.SelectOnEnter = False
        Me.txtLega.Size = New System.Drawing.Size(336, 16)
        Me.txtLega.TabIndex = 26
        Me.txtLega.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.txtLega.Visible = False
        '
        'txtIzmenjavaZraka50
        '
        Me.txtIzmenjavaZraka50.BackColor = System.Drawing.SystemColors.Window
        Me.txtIzmenjavaZraka50.CheckInput = True
        Me.txtIzmenjavaZraka50.Enabled = False
        Me.txtIzmenjavaZraka50.ErrorMessage = "Število izmenjav zraka pri 50 Pa je obvezno vnosno polje"
        Me.txtIzmenjavaZraka50.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtIzmenjavaZraka50.InputFormat = BravoLor.cTextBox.eInputFormat.SteviloZDecimalko
        Me.txtIzmenjavaZraka50.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtIzmenjavaZraka50.Location = New System.Drawing.Point(184, 352)
        Me.txtIzmenjavaZraka50.MaxLength = 20
        Me.txtIzmenjavaZraka50.MyBackColor = System.Drawing.Color.White
        Me.txtIzmenjavaZraka50.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtIzmenjavaZraka50.MyReadOnly = False
        Me.txtIzmenjavaZraka50.MyText = ""
        Me.txtIzmenjavaZraka50.Name = "txtIzmenjavaZraka50"
        Me.txtIzmenjavaZraka50.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtIzmenjavaZraka50.SelectOnEnter = False
        Me.txtIzmenjavaZraka50.Size = New System.Drawing.Size(104, 16)
        Me.txtIzmenjavaZraka50.TabIndex = 25
        Me.txtIzmenjavaZraka50.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.txtIzmenjavaZraka50.Visible = False
        '
        'txtKolicinaZrakaP
        '
        Me.txtKolicinaZrakaP.BackColor = System.Drawing.SystemColors.Window
        Me.txtKolicinaZrakaP.CheckInput = True
        Me.txtKolicinaZrakaP.Enabled = False
        Me.txtKolicinaZrakaP.ErrorMessage = "Količina zraka za prezračevanje je obvezno vnosno polje"
        Me.txtKolicinaZrakaP.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtKolicinaZrakaP.InputFormat = BravoLor.cTextBox.eInputFormat.SteviloZDecimalko
        Me.txtKolicinaZrakaP.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtKolicinaZrakaP.Location = New System.Drawing.Point(380, 328)
        Me.txtKolicinaZrakaP.MaxLength = 20
        Me.txtKolicinaZrakaP.MyBackColor = System.Drawing.Color.White
        Me.txtKolicinaZrakaP.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtKolicinaZrakaP.MyReadOnly = True
        Me.txtKolicinaZrakaP.MyText = ""
        Me.txtKolicinaZrakaP.Name = "txtKolicinaZrakaP"
        Me.txtKolicinaZrakaP.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtKolicinaZrakaP.SelectOnEnter = False
        Me.txtKolicinaZrakaP.Size = New System.Drawing.Size(94, 16)
        Me.txtKolicinaZrakaP.TabIndex = 24
        Me.txtKolicinaZrakaP.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.txtKolicinaZrakaP.Visible = False
        '
        'txtKolicinaZraka
        '
        Me.txtKolicinaZraka.BackColor = System.Drawing.SystemColors.Window
        Me.txtKolicinaZraka.CheckInput = True
        Me.txtKolicinaZraka.Enabled = False
        Me.txtKolicinaZraka.ErrorMessage = "Količina zraka za prezračevanje je obvezno vnosno polje"
        Me.txtKolicinaZraka.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtKolicinaZraka.InputFormat = BravoLor.cTextBox.eInputFormat.SteviloZDecimalko
        Me.txtKolicinaZraka.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtKolicinaZraka.Location = New System.Drawing.Point(184, 328)
        Me.txtKolicinaZraka.MaxLength = 20
        Me.txtKolicinaZraka.MyBackColor = System.Drawing.Color.White
        Me.txtKolicinaZraka.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtKolicinaZraka.MyReadOnly = True
        Me.txtKolicinaZraka.MyText = ""
        Me.txtKolicinaZraka.Name = "txtKolicinaZraka"
        Me.txtKolicinaZraka.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtKolicinaZraka.SelectOnEnter = False
        Me.txtKolicinaZraka.Size = New System.Drawing.Size(104, 16)
        Me.txtKolicinaZraka.TabIndex = 23
        Me.txtKolicinaZraka.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.txtKolicinaZraka.Visible = False
        '
        'txtIzmenjavaZrakaP
        '
        Me.txtIzmenjavaZrakaP.BackColor = System.Drawing.SystemColors.Window
        Me.txtIzmenjavaZrakaP.CheckInput = True
        Me.txtIzmenjavaZrakaP.Enabled = False
        Me.txtIzmenjavaZrakaP.ErrorMessage = "Število izmenjav zraka je obvezno vnosno polje"
        Me.txtIzmenjavaZrakaP.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtIzmenjavaZrakaP.InputFormat = BravoLor.cTextBox.eInputFormat.SteviloZDecimalko
        Me.txtIzmenjavaZrakaP.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtIzmenjavaZrakaP.Location = New System.Drawing.Point(380, 304)
        Me.txtIzmenjavaZrakaP.MaxLength = 20
        Me.txtIzmenjavaZrakaP.MyBackColor = System.Drawing.Color.White
        Me.txtIzmenjavaZrakaP.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtIzmenjavaZrakaP.MyReadOnly = True
        Me.txtIzmenjavaZrakaP.MyText = ""
        Me.txtIzmenjavaZrakaP.Name = "txtIzmenjavaZrakaP"
        Me.txtIzmenjavaZrakaP.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtIzmenjavaZrakaP.SelectOnEnter = False
        Me.txtIzmenjavaZrakaP.Size = New System.Drawing.Size(94, 16)
        Me.txtIzmenjavaZrakaP.TabIndex = 22
        Me.txtIzmenjavaZrakaP.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.txtIzmenjavaZrakaP.Visible = False
        '
        'txtIzmenjavaZraka
        '
        Me.txtIzmenjavaZraka.BackColor = System.Drawing.SystemColors.Window
        Me.txtIzmenjavaZraka.CheckInput = True
        Me.txtIzmenjavaZraka.Enabled = False
        Me.txtIzmenjavaZraka.ErrorMessage = "Število izmenjav zraka je obvezno vnosno polje"
        Me.txtIzmenjavaZraka.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtIzmenjavaZraka.InputFormat = BravoLor.cTextBox.eInputFormat.SteviloZDecimalko
        Me.txtIzmenjavaZraka.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtIzmenjavaZraka.Location = New System.Drawing.Point(184, 304)
        Me.txtIzmenjavaZraka.MaxLength = 20
        Me.txtIzmenjavaZraka.MyBackColor = System.Drawing.Color.White
        Me.txtIzmenjavaZraka.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtIzmenjavaZraka.MyReadOnly = True
        Me.txtIzmenjavaZraka.MyText = ""
        Me.txtIzmenjavaZraka.Name = "txtIzmenjavaZraka"
        Me.txtIzmenjavaZraka.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtIzmenjavaZraka.SelectOnEnter = False
        Me.txtIzmenjavaZraka.Size = New System.Drawing.Size(104, 16)
        Me.txtIzmenjavaZraka.TabIndex = 21
        Me.txtIzmenjavaZraka.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.txtIzmenjavaZraka.Visible = False
        '
        'txtPrezracevanje
        '
        Me.txtPrezracevanje.BackColor = System.Drawing.SystemColors.Window
        Me.txtPrezracevanje.CheckInput = True
        Me.txtPrezracevanje.Enabled = False
        Me.txtPrezracevanje.ErrorMessage = "Prezračevanje je obvezno vnosno polje"
        Me.txtPrezracevanje.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtPrezracevanje.InputFormat = BravoLor.cTextBox.eInputFormat.Niz
        Me.txtPrezracevanje.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtPrezracevanje.Location = New System.Drawing.Point(184, 280)
        Me.txtPrezracevanje.MaxLength = 32767
        Me.txtPrezracevanje.MyBackColor = System.Drawing.Color.White
        Me.txtPrezracevanje.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPrezracevanje.MyReadOnly = True
        Me.txtPrezracevanje.MyText = ""
        Me.txtPrezracevanje.Name = "txtPrezracevanje"
        Me.txtPrezracevanje.SelectOnEnter = False
        Me.txtPrezracevanje.Size = New System.Drawing.Size(336, 16)
        Me.txtPrezracevanje.TabIndex = 20
        Me.txtPrezracevanje.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.txtPrezracevanje.Visible = False
        '
        'txtTesnost
        '
        Me.txtTesnost.BackColor = System.Drawing.SystemColors.Window
        Me.txtTesnost.CheckInput = True
        Me.txtTesnost.Enabled = False
        Me.txtTesnost.ErrorMessage = "Tesnost je obvezno vnosno polje"
        Me.txtTesnost.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtTesnost.InputFormat = BravoLor.cTextBox.eInputFormat.Niz
        Me.txtTesnost.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtTesnost.Location = New System.Drawing.Point(184, 64)
        Me.txtTesnost.MaxLength = 32767
        Me.txtTesnost.MyBackColor = System.Drawing.Color.White
        Me.txtTesnost.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTesnost.MyReadOnly = True
        Me.txtTesnost.MyText = ""
        Me.txtTesnost.Name = "txtTesnost"
        Me.txtTesnost.SelectOnEnter = False
        Me.txtTesnost.Size = New System.Drawing.Size(336, 16)
        Me.txtTesnost.TabIndex = 4
        Me.txtTesnost.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.txtTesnost.Visible = False
        '
        'txtVlaznost
        '
        Me.txtVlaznost.BackColor = System.Drawing.SystemColors.Window
        Me.txtVlaznost.CheckInput = True
        Me.txtVlaznost.Enabled = False
        Me.txtVlaznost.ErrorMessage = "Vlažnost je obvezno vnosno polje"
        Me.txtVlaznost.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtVlaznost.InputFormat = BravoLor.cTextBox.eInputFormat.SteviloBrezDecimalke
        Me.txtVlaznost.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtVlaznost.Location = New System.Drawing.Point(184, 256)
        Me.txtVlaznost.MaxLength = 20
        Me.txtVlaznost.MyBackColor = System.Drawing.Color.White
        Me.txtVlaznost.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtVlaznost.MyReadOnly = False
        Me.txtVlaznost.MyText = ""
        Me.txtVlaznost.Name = "txtVlaznost"
        Me.txtVlaznost.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtVlaznost.SelectOnEnter = False
        Me.txtVlaznost.Size = New System.Drawing.Size(104, 16)
        Me.txtVlaznost.TabIndex = 19
        Me.txtVlaznost.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.txtVlaznost.Visible = False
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
        Me.txtPovezanaCona.Location = New System.Drawing.Point(184, 112)
        Me.txtPovezanaCona.MaxLength = 32767
        Me.txtPovezanaCona.MyBackColor = System.Drawing.Color.White
        Me.txtPovezanaCona.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPovezanaCona.MyReadOnly = True
        Me.txtPovezanaCona.MyText = ""
        Me.txtPovezanaCona.Name = "txtPovezanaCona"
        Me.txtPovezanaCona.SelectOnEnter = False
        Me.txtPovezanaCona.Size = New System.Drawing.Size(336, 16)
        Me.txtPovezanaCona.TabIndex = 8
        Me.txtPovezanaCona.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.txtPovezanaCona.Visible = False
        '
        'txtNotranjiViriP
        '
        Me.txtNotranjiViriP.BackColor = System.Drawing.SystemColors.Window
        Me.txtNotranjiViriP.CheckInput = True
        Me.txtNotranjiViriP.Enabled = False
        Me.txtNotranjiViriP.ErrorMessage = "Notranji viri je obvezno vnosno polje"
        Me.txtNotranjiViriP.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtNotranjiViriP.InputFormat = BravoLor.cTextBox.eInputFormat.SteviloZDecimalko
        Me.txtNotranjiViriP.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtNotranjiViriP.Location = New System.Drawing.Point(380, 208)
        Me.txtNotranjiViriP.MaxLength = 20
        Me.txtNotranjiViriP.MyBackColor = System.Drawing.Color.White
        Me.txtNotranjiViriP.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNotranjiViriP.MyReadOnly = True
        Me.txtNotranjiViriP.MyText = ""
        Me.txtNotranjiViriP.Name = "txtNotranjiViriP"
        Me.txtNotranjiViriP.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtNotranjiViriP.SelectOnEnter = False
        Me.txtNotranjiViriP.Size = New System.Drawing.Size(90, 16)
        Me.txtNotranjiViriP.TabIndex = 17
        Me.txtNotranjiViriP.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.txtNotranjiViriP.Visible = False
        '
        'txtNacinGradnje
        '
        Me.txtNacinGradnje.BackColor = System.Drawing.SystemColors.Window
        Me.txtNacinGradnje.CheckInput = True
        Me.txtNacinGradnje.Enabled = False
        Me.txtNacinGradnje.ErrorMessage = "Način gradnje je obvezno vnosno polje"
        Me.txtNacinGradnje.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtNacinGradnje.InputFormat = BravoLor.cTextBox.eInputFormat.Niz
        Me.txtNacinGradnje.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtNacinGradnje.Location = New System.Drawing.Point(184, 232)
        Me.txtNacinGradnje.MaxLength = 32767
        Me.txtNacinGradnje.MyBackColor = System.Drawing.Color.White
        Me.txtNacinGradnje.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNacinGradnje.MyReadOnly = True
        Me.txtNacinGradnje.MyText = ""
        Me.txtNacinGradnje.Name = "txtNacinGradnje"
        Me.txtNacinGradnje.SelectOnEnter = False
        Me.txtNacinGradnje.Size = New System.Drawing.Size(336, 16)
        Me.txtNacinGradnje.TabIndex = 18
        Me.txtNacinGradnje.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.txtNacinGradnje.Visible = False
        '
        'txtNotranjiViri
        '
        Me.txtNotranjiViri.BackColor = System.Drawing.SystemColors.Window
        Me.txtNotranjiViri.CheckInput = True
        Me.txtNotranjiViri.Enabled = False
        Me.txtNotranjiViri.ErrorMessage = "Notranji viri je obvezno vnosno polje"
        Me.txtNotranjiViri.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtNotranjiViri.InputFormat = BravoLor.cTextBox.eInputFormat.SteviloZDecimalko
        Me.txtNotranjiViri.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtNotranjiViri.Location = New System.Drawing.Point(184, 208)
        Me.txtNotranjiViri.MaxLength = 20
        Me.txtNotranjiViri.MyBackColor = System.Drawing.Color.White
        Me.txtNotranjiViri.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNotranjiViri.MyReadOnly = True
        Me.txtNotranjiViri.MyText = ""
        Me.txtNotranjiViri.Name = "txtNotranjiViri"
        Me.txtNotranjiViri.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtNotranjiViri.SelectOnEnter = False
        Me.txtNotranjiViri.Size = New System.Drawing.Size(104, 16)
        Me.txtNotranjiViri.TabIndex = 16
        Me.txtNotranjiViri.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.txtNotranjiViri.Visible = False
        '
        'txtRefPovrsina
        '
        Me.txtRefPovrsina.BackColor = System.Drawing.SystemColors.Window
        Me.txtRefPovrsina.CheckInput = False
        Me.txtRefPovrsina.Enabled = False
        Me.txtRefPovrsina.ErrorMessage = ""
        Me.txtRefPovrsina.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtRefPovrsina.InputFormat = BravoLor.cTextBox.eInputFormat.SteviloZDecimalko
        Me.txtRefPovrsina.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtRefPovrsina.Location = New System.Drawing.Point(184, 136)
        Me.txtRefPovrsina.MaxLength = 32767
        Me.txtRefPovrsina.MyBackColor = System.Drawing.Color.White
        Me.txtRefPovrsina.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtRefPovrsina.MyReadOnly = False
        Me.txtRefPovrsina.MyText = ""
        Me.txtRefPovrsina.Name = "txtRefPovrsina"
        Me.txtRefPovrsina.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtRefPovrsina.SelectOnEnter = False
        Me.txtRefPovrsina.Size = New System.Drawing.Size(104, 16)
        Me.txtRefPovrsina.TabIndex = 10
        Me.txtRefPovrsina.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.txtRefPovrsina.Visible = False
        '
        'txtNotranjaTemp
        '
        Me.txtNotranjaTemp.BackColor = System.Drawing.SystemColors.Window
        Me.txtNotranjaTemp.CheckInput = True
        Me.txtNotranjaTemp.Enabled = False
        Me.txtNotranjaTemp.ErrorMessage = "Notranja temperatura je obvezno vnosno polje"
        Me.txtNotranjaTemp.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtNotranjaTemp.InputFormat = BravoLor.cTextBox.eInputFormat.SteviloZDecimalko
        Me.txtNotranjaTemp.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtNotranjaTemp.Location = New System.Drawing.Point(184, 184)
        Me.txtNotranjaTemp.MaxLength = 32767
        Me.txtNotranjaTemp.MyBackColor = System.Drawing.Color.White
        Me.txtNotranjaTemp.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNotranjaTemp.MyReadOnly = True
        Me.txtNotranjaTemp.MyText = ""
        Me.txtNotranjaTemp.Name = "txtNotranjaTemp"
        Me.txtNotranjaTemp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtNotranjaTemp.SelectOnEnter = False
        Me.txtNotranjaTemp.Size = New System.Drawing.Size(104, 16)
        Me.txtNotranjaTemp.TabIndex = 14
        Me.txtNotranjaTemp.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtNotranjaTemp.Visible = False
        '
        'txtNetoPovrsina
        '
        Me.txtNetoPovrsina.BackColor = System.Drawing.SystemColors.Window
        Me.txtNetoPovrsina.CheckInput = True
        Me.txtNetoPovrsina.Enabled = False
        Me.txtNetoPovrsina.ErrorMessage = "Neto ogrevana površina je obvezno vnosno polje"
        Me.txtNetoPovrsina.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtNetoPovrsina.InputFormat = BravoLor.cTextBox.eInputFormat.SteviloZDecimalko
        Me.txtNetoPovrsina.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtNetoPovrsina.Location = New System.Drawing.Point(184, 112)
        Me.txtNetoPovrsina.MaxLength = 32767
        Me.txtNetoPovrsina.MyBackColor = System.Drawing.Color.White
        Me.txtNetoPovrsina.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNetoPovrsina.MyReadOnly = False
        Me.txtNetoPovrsina.MyText = ""
        Me.txtNetoPovrsina.Name = "txtNetoPovrsina"
        Me.txtNetoPovrsina.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtNetoPovrsina.SelectOnEnter = False
        Me.txtNetoPovrsina.Size = New System.Drawing.Size(104, 16)
        Me.txtNetoPovrsina.TabIndex = 6
        Me.txtNetoPovrsina.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.txtNetoPovrsina.Visible = False
        '
        'txtNetoProstor
        '
        Me.txtNetoProstor.BackColor = System.Drawing.SystemColors.Window
        Me.txtNetoProstor.CheckInput = True
        Me.txtNetoProstor.Enabled = False
        Me.txtNetoProstor.ErrorMessage = "Neto ogrevana prostornina je obvezno vnosno polje"
        Me.txtNetoProstor.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtNetoProstor.InputFormat = BravoLor.cTextBox.eInputFormat.SteviloZDecimalko
        Me.txtNetoProstor.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtNetoProstor.Location = New System.Drawing.Point(184, 88)
        Me.txtNetoProstor.MaxLength = 32767
        Me.txtNetoProstor.MyBackColor = System.Drawing.Color.White
        Me.txtNetoProstor.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNetoProstor.MyReadOnly = False
        Me.txtNetoProstor.MyText = ""
        Me.txtNetoProstor.Name = "txtNetoProstor"
        Me.txtNetoProstor.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtNetoProstor.SelectOnEnter = False
        Me.txtNetoProstor.Size = New System.Drawing.Size(104, 16)
        Me.txtNetoProstor.TabIndex = 5
        Me.txtNetoProstor.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.txtNetoProstor.Visible = False
        '
        'txtBrutoProstor
        '
        Me.txtBrutoProstor.BackColor = System.Drawing.SystemColors.Window
        Me.txtBrutoProstor.CheckInput = True
        Me.txtBrutoProstor.Enabled = False
        Me.txtBrutoProstor.ErrorMessage = "Bruto ogrevana prostornina je obvezno vnosno polje"
        Me.txtBrutoProstor.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtBrutoProstor.InputFormat = BravoLor.cTextBox.eInputFormat.SteviloZDecimalko
        Me.txtBrutoProstor.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtBrutoProstor.Location = New System.Drawing.Point(184, 64)
        Me.txtBrutoProstor.MaxLength = 32767
        Me.txtBrutoProstor.MyBackColor = System.Drawing.Color.White
        Me.txtBrutoProstor.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtBrutoProstor.MyReadOnly = False
        Me.txtBrutoProstor.MyText = ""
        Me.txtBrutoProstor.Name = "txtBrutoProstor"
        Me.txtBrutoProstor.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtBrutoProstor.SelectOnEnter = False
        Me.txtBrutoProstor.Size = New System.Drawing.Size(104, 16)
        Me.txtBrutoProstor.TabIndex = 4
        Me.txtBrutoProstor.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.txtBrutoProstor.Visible = False
        '
        'txtVisina
        '
        Me.txtVisina.BackColor = System.Drawing.SystemColors.Window
        Me.txtVisina.CheckInput = True
        Me.txtVisina.Enabled = False
        Me.txtVisina.ErrorMessage = "Višina je obvezno vnosno polje"
        Me.txtVisina.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtVisina.InputFormat = BravoLor.cTextBox.eInputFormat.SteviloZDecimalko
        Me.txtVisina.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtVisina.Location = New System.Drawing.Point(463, 64)
        Me.txtVisina.MaxLength = 32767
        Me.txtVisina.MyBackColor = System.Drawing.Color.White
        Me.txtVisina.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtVisina.MyReadOnly = False
        Me.txtVisina.MyText = ""
        Me.txtVisina.Name = "txtVisina"
        Me.txtVisina.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtVisina.SelectOnEnter = False
        Me.txtVisina.Size = New System.Drawing.Size(43, 16)
        Me.txtVisina.TabIndex = 7
        Me.txtVisina.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.txtVisina.Visible = False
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
        Me.txtNaziv.Size = New System.Drawing.Size(336, 16)
        Me.txtNaziv.TabIndex = 0
        Me.txtNaziv.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'txtNamembnost
        '
        Me.txtNamembnost.BackColor = System.Drawing.SystemColors.Window
        Me.txtNamembnost.CheckInput = True
        Me.txtNamembnost.Enabled = False
        Me.txtNamembnost.ErrorMessage = "Namembnost je obvezno vnoso polje"
        Me.txtNamembnost.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtNamembnost.InputFormat = BravoLor.cTextBox.eInputFormat.Niz
        Me.txtNamembnost.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtNamembnost.Location = New System.Drawing.Point(184, 40)
        Me.txtNamembnost.MaxLength = 50
        Me.txtNamembnost.MyBackColor = System.Drawing.Color.White
        Me.txtNamembnost.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNamembnost.MyReadOnly = True
        Me.txtNamembnost.MyText = ""
        Me.txtNamembnost.Name = "txtNamembnost"
        Me.txtNamembnost.SelectOnEnter = False
        Me.txtNamembnost.Size = New System.Drawing.Size(230, 16)
        Me.txtNamembnost.TabIndex = 1
        Me.txtNamembnost.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'cCona
        '
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.pnlVsebinaOut)
        Me.Controls.Add(Me.pnlSeznam)
        Me.Name = "cCona"
        Me.Size = New System.Drawing.Size(840, 672)
        Me.pnlVsebinaOut.ResumeLayout(False)
        Me.pnlVsebina.ResumeLayout(False)
        Me.pnlPred.ResumeLayout(False)
        Me.pnlHeader.ResumeLayout(False)
        CType(Me.pnlSeznam, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlSeznam.ResumeLayout(False)
        CType(Me.gridCone, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
