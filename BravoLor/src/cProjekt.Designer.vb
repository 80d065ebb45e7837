<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class cProjekt
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(cProjekt))
        Me.imList = New System.Windows.Forms.ImageList(Me.components)
        Me.pnlVsebinaOut = New System.Windows.Forms.Panel()
        Me.pnlVsebina = New System.Windows.Forms.Panel()
        Me.tabProjekt = New Syncfusion.Windows.Forms.Tools.TabControlAdv()
        Me.tPageProjekt = New Syncfusion.Windows.Forms.Tools.TabPageAdv()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblEIIzde = New System.Windows.Forms.Label()
        Me.lblStIzd = New System.Windows.Forms.Label()
        Me.lblIzdOdg = New System.Windows.Forms.Label()
        Me.lblEIIzd = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.rbIzveden = New System.Windows.Forms.RadioButton()
        Me.rbPGD = New System.Windows.Forms.RadioButton()
        Me.lblStatus = New System.Windows.Forms.Label()
        Me.lblNaziv = New System.Windows.Forms.Label()
        Me.lblInvestitor = New System.Windows.Forms.Label()
        Me.lblUlica = New System.Windows.Forms.Label()
        Me.rbEnaConaNe = New System.Windows.Forms.RadioButton()
        Me.rbEnaConaDa = New System.Windows.Forms.RadioButton()
        Me.lblKraj = New System.Windows.Forms.Label()
        Me.lblStcon = New System.Windows.Forms.Label()
        Me.lblKatastrskaObcina = New System.Windows.Forms.Label()
        Me.lblParcelnaSt = New System.Windows.Forms.Label()
        Me.lblEtaznost = New System.Windows.Forms.Label()
        Me.lblY = New System.Windows.Forms.Label()
        Me.lblX = New System.Windows.Forms.Label()
        Me.lblIzdelovalec = New System.Windows.Forms.Label()
        Me.lblStElaborata = New System.Windows.Forms.Label()
        Me.lblPodjetje = New System.Windows.Forms.Label()
        Me.lblProjektant = New System.Windows.Forms.Label()
        Me.pickObcina = New Syncfusion.Windows.Forms.ButtonAdv()
        Me.lblLokacija = New System.Windows.Forms.Label()
        Me.ttabMet = New Syncfusion.Windows.Forms.Tools.TabPageAdv()
        Me.lblEnergijaSevanja = New System.Windows.Forms.Label()
        Me.gridMesec = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.pickPodnebje = New Syncfusion.Windows.Forms.ButtonAdv()
        Me.lblTempPrima = New System.Windows.Forms.Label()
        Me.lblPodnebje = New System.Windows.Forms.Label()
        Me.lblTempProjekt = New System.Windows.Forms.Label()
        Me.btnPreklici = New System.Windows.Forms.Button()
        Me.btnPotrdi = New System.Windows.Forms.Button()
        Me.pnlSeznam = New Syncfusion.Windows.Forms.Tools.GradientPanel()
        Me.btnIzvozi = New System.Windows.Forms.Button()
        Me.btnBrisi = New System.Windows.Forms.Button()
        Me.btnNov = New System.Windows.Forms.Button()
        Me.cmNov = New System.Windows.Forms.ContextMenu()
        Me.mnuNov = New System.Windows.Forms.MenuItem()
        Me.mnuPodvoji = New System.Windows.Forms.MenuItem()
        Me.mnuUvozi = New System.Windows.Forms.MenuItem()
        Me.btnUredi = New System.Windows.Forms.Button()
        Me.gridProjekti = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.txtIzdeSt = New cTextBox()
        Me.txtIzdSt = New cTextBox()
        Me.txtIzde = New cTextBox()
        Me.txtIzdOdg = New cTextBox()
        Me.txtIzd = New cTextBox()
        Me.txtInvestitor = New cTextBox()
        Me.txtNaziv = New cTextBox()
        Me.txtUlica = New cTextBox()
        Me.txtKraj = New cTextBox()
        Me.txtIzdelovalec = New cTextBox()
        Me.txtKatastrskaObcina = New cTextBox()
        Me.txtStElaborata = New cTextBox()
        Me.txtPodjetje = New cTextBox()
        Me.txtParcelnaSt = New cTextBox()
        Me.txtProjektant = New cTextBox()
        Me.txtLokacijaY = New cTextBox()
        Me.txtEtaza = New cTextBox()
        Me.txtLokacijaX = New cTextBox()
        Me.txtEnergijaSevanja = New cTextBox()
        Me.txtPodnebje = New cTextBox()
        Me.txtTempPrim = New cTextBox()
        Me.txtTempProjekt = New cTextBox()
        Me.pnlVsebinaOut.SuspendLayout()
        Me.pnlVsebina.SuspendLayout()
        CType(Me.tabProjekt, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabProjekt.SuspendLayout()
        Me.tPageProjekt.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.ttabMet.SuspendLayout()
        CType(Me.gridMesec, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnlSeznam, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlSeznam.SuspendLayout()
        CType(Me.gridProjekti, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'imList
        '
        Me.imList.ImageStream = CType(resources.GetObject("imList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imList.TransparentColor = System.Drawing.Color.White
        Me.imList.Images.SetKeyName(0, "")
        '
        'pnlVsebinaOut
        '
        Me.pnlVsebinaOut.BackColor = System.Drawing.Color.Transparent
        Me.pnlVsebinaOut.Controls.Add(Me.pnlVsebina)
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
        Me.pnlVsebina.Controls.Add(Me.tabProjekt)
        Me.pnlVsebina.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlVsebina.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.pnlVsebina.Location = New System.Drawing.Point(5, 18)
        Me.pnlVsebina.Name = "pnlVsebina"
        Me.pnlVsebina.Size = New System.Drawing.Size(539, 654)
        Me.pnlVsebina.TabIndex = 2
        Me.pnlVsebina.Visible = False
        '
        'tabProjekt
        '
        Me.tabProjekt.ActiveTabColor = System.Drawing.Color.FromArgb(82, 138, 194)
        Me.tabProjekt.ActiveTabFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.tabProjekt.BackColor = System.Drawing.Color.White
        Me.tabProjekt.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tabProjekt.Controls.Add(Me.tPageProjekt)
        Me.tabProjekt.Controls.Add(Me.ttabMet)
        Me.tabProjekt.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.tabProjekt.Dock = System.Windows.Forms.DockStyle.Top
        Me.tabProjekt.FixedSingleBorderColor = System.Drawing.Color.Black
        Me.tabProjekt.FocusOnTabClick = False
        Me.tabProjekt.InactiveTabColor = System.Drawing.Color.FromArgb(82, 138, 194)
        Me.tabProjekt.ItemSize = New System.Drawing.Size(115, 22)
        Me.tabProjekt.Location = New System.Drawing.Point(0, 0)
        Me.tabProjekt.Name = "tabProjekt"
        Me.tabProjekt.Size = New System.Drawing.Size(539, 659)
        Me.tabProjekt.TabIndex = 37
        Me.tabProjekt.TabPanelBackColor = System.Drawing.Color.White
        Me.tabProjekt.TabStyle = GetType(Syncfusion.Windows.Forms.Tools.TabRendererBlendDark)
        '
        'tPageProjekt
        '
        Me.tPageProjekt.BackColor = System.Drawing.Color.White
        Me.tPageProjekt.Controls.Add(Me.txtIzdeSt)
        Me.tPageProjekt.Controls.Add(Me.txtIzdSt)
        Me.tPageProjekt.Controls.Add(Me.txtIzde)
        Me.tPageProjekt.Controls.Add(Me.txtIzdOdg)
        Me.tPageProjekt.Controls.Add(Me.txtIzd)
        Me.tPageProjekt.Controls.Add(Me.Label1)
        Me.tPageProjekt.Controls.Add(Me.lblEIIzde)
        Me.tPageProjekt.Controls.Add(Me.lblStIzd)
        Me.tPageProjekt.Controls.Add(Me.lblIzdOdg)
        Me.tPageProjekt.Controls.Add(Me.lblEIIzd)
        Me.tPageProjekt.Controls.Add(Me.Panel1)
        Me.tPageProjekt.Controls.Add(Me.lblStatus)
        Me.tPageProjekt.Controls.Add(Me.lblNaziv)
        Me.tPageProjekt.Controls.Add(Me.lblInvestitor)
        Me.tPageProjekt.Controls.Add(Me.lblUlica)
        Me.tPageProjekt.Controls.Add(Me.rbEnaConaNe)
        Me.tPageProjekt.Controls.Add(Me.rbEnaConaDa)
        Me.tPageProjekt.Controls.Add(Me.lblKraj)
        Me.tPageProjekt.Controls.Add(Me.lblStcon)
        Me.tPageProjekt.Controls.Add(Me.lblKatastrskaObcina)
        Me.tPageProjekt.Controls.Add(Me.lblParcelnaSt)
        Me.tPageProjekt.Controls.Add(Me.lblEtaznost)
        Me.tPageProjekt.Controls.Add(Me.lblY)
        Me.tPageProjekt.Controls.Add(Me.lblX)
        Me.tPageProjekt.Controls.Add(Me.lblIzdelovalec)
        Me.tPageProjekt.Controls.Add(Me.lblStElaborata)
        Me.tPageProjekt.Controls.Add(Me.lblPodjetje)
        Me.tPageProjekt.Controls.Add(Me.lblProjektant)
        Me.tPageProjekt.Controls.Add(Me.pickObcina)
        Me.tPageProjekt.Controls.Add(Me.lblLokacija)
        Me.tPageProjekt.Controls.Add(Me.txtInvestitor)
        Me.tPageProjekt.Controls.Add(Me.txtNaziv)
        Me.tPageProjekt.Controls.Add(Me.txtUlica)
        Me.tPageProjekt.Controls.Add(Me.txtKraj)
        Me.tPageProjekt.Controls.Add(Me.txtIzdelovalec)
        Me.tPageProjekt.Controls.Add(Me.txtKatastrskaObcina)
        Me.tPageProjekt.Controls.Add(Me.txtStElaborata)
        Me.tPageProjekt.Controls.Add(Me.txtPodjetje)
        Me.tPageProjekt.Controls.Add(Me.txtParcelnaSt)
        Me.tPageProjekt.Controls.Add(Me.txtProjektant)
        Me.tPageProjekt.Controls.Add(Me.txtLokacijaY)
        Me.tPageProjekt.Controls.Add(Me.txtEtaza)
        Me.tPageProjekt.Controls.Add(Me.txtLokacijaX)
        Me.tPageProjekt.ForeColor = System.Drawing.SystemColors.WindowText
        Me.tPageProjekt.Image = Nothing
        Me.tPageProjekt.ImageSize = New System.Drawing.Size(16, 16)
        Me.tPageProjekt.Location = New System.Drawing.Point(0, 21)
        Me.tPageProjekt.Name = "tPageProjekt"
        Me.tPageProjekt.ShowCloseButton = False
        Me.tPageProjekt.Size = New System.Drawing.Size(539, 638)
        Me.tPageProjekt.TabBackColor = System.Drawing.Color.FromArgb(82, 138, 194)
        Me.tPageProjekt.TabForeColor = System.Drawing.Color.Black
        Me.tPageProjekt.TabIndex = 1
        Me.tPageProjekt.Text = "Podatki o projektu"
        Me.tPageProjekt.ThemesEnabled = False
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.DimGray
        Me.Label1.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Label1.Location = New System.Drawing.Point(284, 340)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(108, 16)
        Me.Label1.TabIndex = 18
        Me.Label1.Text = "Št. pooblastila"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Label1.UseCompatibleTextRendering = True
        '
        'lblEIIzde
        '
        Me.lblEIIzde.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblEIIzde.ForeColor = System.Drawing.Color.DimGray
        Me.lblEIIzde.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblEIIzde.Location = New System.Drawing.Point(34, 340)
        Me.lblEIIzde.Name = "lblEIIzde"
        Me.lblEIIzde.Size = New System.Drawing.Size(108, 16)
        Me.lblEIIzde.TabIndex = 31
        Me.lblEIIzde.Text = "Izdelovalec EI"
        Me.lblEIIzde.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblEIIzde.UseCompatibleTextRendering = True
        '
        'lblStIzd
        '
        Me.lblStIzd.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblStIzd.ForeColor = System.Drawing.Color.DimGray
        Me.lblStIzd.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblStIzd.Location = New System.Drawing.Point(284, 318)
        Me.lblStIzd.Name = "lblStIzd"
        Me.lblStIzd.Size = New System.Drawing.Size(108, 16)
        Me.lblStIzd.TabIndex = 15
        Me.lblStIzd.Text = "Št. pooblastila"
        Me.lblStIzd.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblStIzd.UseCompatibleTextRendering = True
        '
        'lblIzdOdg
        '
        Me.lblIzdOdg.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblIzdOdg.ForeColor = System.Drawing.Color.DimGray
        Me.lblIzdOdg.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblIzdOdg.Location = New System.Drawing.Point(0, 318)
        Me.lblIzdOdg.Name = "lblIzdOdg"
        Me.lblIzdOdg.Size = New System.Drawing.Size(143, 16)
        Me.lblIzdOdg.TabIndex = 29
        Me.lblIzdOdg.Text = "Odgovorna oseba izd. EI"
        Me.lblIzdOdg.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblIzdOdg.UseCompatibleTextRendering = True
        '
        'lblEIIzd
        '
        Me.lblEIIzd.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblEIIzd.ForeColor = System.Drawing.Color.DimGray
        Me.lblEIIzd.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblEIIzd.Location = New System.Drawing.Point(34, 296)
        Me.lblEIIzd.Name = "lblEIIzd"
        Me.lblEIIzd.Size = New System.Drawing.Size(108, 16)
        Me.lblEIIzd.TabIndex = 28
        Me.lblEIIzd.Text = "Izdajatelj EI"
        Me.lblEIIzd.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblEIIzd.UseCompatibleTextRendering = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.rbIzveden)
        Me.Panel1.Controls.Add(Me.rbPGD)
        Me.Panel1.Location = New System.Drawing.Point(152, 362)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(336, 16)
        Me.Panel1.TabIndex = 20
        '
        'rbIzveden
        '
        Me.rbIzveden.Enabled = False
        Me.rbIzveden.Location = New System.Drawing.Point(70, 0)
        Me.rbIzveden.Name = "rbIzveden"
        Me.rbIzveden.Size = New System.Drawing.Size(72, 16)
        Me.rbIzveden.TabIndex = 1
        Me.rbIzveden.Text = "Izvedeno"
        '
        'rbPGD
        '
        Me.rbPGD.Enabled = False
        Me.rbPGD.Location = New System.Drawing.Point(1, 0)
        Me.rbPGD.Name = "rbPGD"
        Me.rbPGD.Size = New System.Drawing.Size(60, 16)
        Me.rbPGD.TabIndex = 0
        Me.rbPGD.Text = "za PGD"
        '
        'lblStatus
        '
        Me.lblStatus.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblStatus.ForeColor = System.Drawing.Color.DimGray
        Me.lblStatus.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblStatus.Location = New System.Drawing.Point(36, 362)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(108, 16)
        Me.lblStatus.TabIndex = 30
        Me.lblStatus.Text = "Status projekta"
        Me.lblStatus.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblStatus.UseCompatibleTextRendering = True
        '
        'lblNaziv
        '
        Me.lblNaziv.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblNaziv.ForeColor = System.Drawing.Color.DimGray
        Me.lblNaziv.Location = New System.Drawing.Point(10, 16)
        Me.lblNaziv.Name = "lblNaziv"
        Me.lblNaziv.Size = New System.Drawing.Size(134, 16)
        Me.lblNaziv.TabIndex = 0
        Me.lblNaziv.Tag = "Naziv projekta"
        Me.lblNaziv.Text = "Naziv projekta"
        Me.lblNaziv.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblInvestitor
        '
        Me.lblInvestitor.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblInvestitor.ForeColor = System.Drawing.Color.DimGray
        Me.lblInvestitor.Location = New System.Drawing.Point(8, 184)
        Me.lblInvestitor.Name = "lblInvestitor"
        Me.lblInvestitor.Size = New System.Drawing.Size(136, 16)
        Me.lblInvestitor.TabIndex = 1
        Me.lblInvestitor.Text = "Investitor"
        Me.lblInvestitor.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblUlica
        '
        Me.lblUlica.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblUlica.ForeColor = System.Drawing.Color.DimGray
        Me.lblUlica.Location = New System.Drawing.Point(8, 64)
        Me.lblUlica.Name = "lblUlica"
        Me.lblUlica.Size = New System.Drawing.Size(136, 16)
        Me.lblUlica.TabIndex = 4
        Me.lblUlica.Text = "Ulica"
        Me.lblUlica.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'rbEnaConaNe
        '
        Me.rbEnaConaNe.Enabled = False
        Me.rbEnaConaNe.Location = New System.Drawing.Point(194, 384)
        Me.rbEnaConaNe.Name = "rbEnaConaNe"
        Me.rbEnaConaNe.Size = New System.Drawing.Size(48, 16)
        Me.rbEnaConaNe.TabIndex = 25
        Me.rbEnaConaNe.Text = "Ne"
        '
        'rbEnaConaDa
        '
        Me.rbEnaConaDa.Enabled = False
        Me.rbEnaConaDa.Location = New System.Drawing.Point(153, 384)
        Me.rbEnaConaDa.Name = "rbEnaConaDa"
        Me.rbEnaConaDa.Size = New System.Drawing.Size(48, 16)
        Me.rbEnaConaDa.TabIndex = 21
        Me.rbEnaConaDa.Text = "Da"
        '
        'lblKraj
        '
        Me.lblKraj.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblKraj.ForeColor = System.Drawing.Color.DimGray
        Me.lblKraj.Location = New System.Drawing.Point(73, 88)
        Me.lblKraj.Name = "lblKraj"
        Me.lblKraj.Size = New System.Drawing.Size(71, 16)
        Me.lblKraj.TabIndex = 6
        Me.lblKraj.Text = "Kraj"
        Me.lblKraj.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblStcon
        '
        Me.lblStcon.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblStcon.ForeColor = System.Drawing.Color.DimGray
        Me.lblStcon.Location = New System.Drawing.Point(7, 384)
        Me.lblStcon.Name = "lblStcon"
        Me.lblStcon.Size = New System.Drawing.Size(136, 16)
        Me.lblStcon.TabIndex = 14
        Me.lblStcon.Text = "Več kot ena cona"
        Me.lblStcon.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblKatastrskaObcina
        '
        Me.lblKatastrskaObcina.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblKatastrskaObcina.ForeColor = System.Drawing.Color.DimGray
        Me.lblKatastrskaObcina.Location = New System.Drawing.Point(8, 112)
        Me.lblKatastrskaObcina.Name = "lblKatastrskaObcina"
        Me.lblKatastrskaObcina.Size = New System.Drawing.Size(136, 16)
        Me.lblKatastrskaObcina.TabIndex = 8
        Me.lblKatastrskaObcina.Text = "Katastrska občina"
        Me.lblKatastrskaObcina.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblParcelnaSt
        '
        Me.lblParcelnaSt.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblParcelnaSt.ForeColor = System.Drawing.Color.DimGray
        Me.lblParcelnaSt.Location = New System.Drawing.Point(8, 136)
        Me.lblParcelnaSt.Name = "lblParcelnaSt"
        Me.lblParcelnaSt.Size = New System.Drawing.Size(136, 16)
        Me.lblParcelnaSt.TabIndex = 12
        Me.lblParcelnaSt.Text = "Parcelna številka"
        Me.lblParcelnaSt.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblEtaznost
        '
        Me.lblEtaznost.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblEtaznost.ForeColor = System.Drawing.Color.DimGray
        Me.lblEtaznost.Location = New System.Drawing.Point(8, 160)
        Me.lblEtaznost.Name = "lblEtaznost"
        Me.lblEtaznost.Size = New System.Drawing.Size(136, 16)
        Me.lblEtaznost.TabIndex = 13
        Me.lblEtaznost.Text = "Etažnost"
        Me.lblEtaznost.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblY
        '
        Me.lblY.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblY.ForeColor = System.Drawing.Color.DimGray
        Me.lblY.Location = New System.Drawing.Point(310, 40)
        Me.lblY.Name = "lblY"
        Me.lblY.Size = New System.Drawing.Size(27, 16)
        Me.lblY.TabIndex = 6
        Me.lblY.Tag = "X"
        Me.lblY.Text = "X"
        Me.lblY.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblX
        '
        Me.lblX.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblX.ForeColor = System.Drawing.Color.DimGray
        Me.lblX.Location = New System.Drawing.Point(140, 40)
        Me.lblX.Name = "lblX"
        Me.lblX.Size = New System.Drawing.Size(25, 16)
        Me.lblX.TabIndex = 6
        Me.lblX.Tag = "Y"
        Me.lblX.Text = "Y"
        Me.lblX.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblIzdelovalec
        '
        Me.lblIzdelovalec.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblIzdelovalec.ForeColor = System.Drawing.Color.DimGray
        Me.lblIzdelovalec.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblIzdelovalec.Location = New System.Drawing.Point(36, 274)
        Me.lblIzdelovalec.Name = "lblIzdelovalec"
        Me.lblIzdelovalec.Size = New System.Drawing.Size(108, 16)
        Me.lblIzdelovalec.TabIndex = 25
        Me.lblIzdelovalec.Text = "Elaborat izdelal"
        Me.lblIzdelovalec.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblIzdelovalec.UseCompatibleTextRendering = True
        '
        'lblStElaborata
        '
        Me.lblStElaborata.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblStElaborata.ForeColor = System.Drawing.Color.DimGray
        Me.lblStElaborata.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblStElaborata.Location = New System.Drawing.Point(64, 252)
        Me.lblStElaborata.Name = "lblStElaborata"
        Me.lblStElaborata.Size = New System.Drawing.Size(80, 16)
        Me.lblStElaborata.TabIndex = 25
        Me.lblStElaborata.Text = "Št. Elaborata"
        Me.lblStElaborata.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblStElaborata.UseCompatibleTextRendering = True
        '
        'lblPodjetje
        '
        Me.lblPodjetje.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblPodjetje.ForeColor = System.Drawing.Color.DimGray
        Me.lblPodjetje.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblPodjetje.Location = New System.Drawing.Point(22, 230)
        Me.lblPodjetje.Name = "lblPodjetje"
        Me.lblPodjetje.Size = New System.Drawing.Size(122, 16)
        Me.lblPodjetje.TabIndex = 25
        Me.lblPodjetje.Text = "Projektivno podjetje"
        Me.lblPodjetje.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblPodjetje.UseCompatibleTextRendering = True
        '
        'lblProjektant
        '
        Me.lblProjektant.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblProjektant.ForeColor = System.Drawing.Color.DimGray
        Me.lblProjektant.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblProjektant.Location = New System.Drawing.Point(64, 208)
        Me.lblProjektant.Name = "lblProjektant"
        Me.lblProjektant.Size = New System.Drawing.Size(80, 16)
        Me.lblProjektant.TabIndex = 25
        Me.lblProjektant.Text = "Projektant          "
        Me.lblProjektant.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblProjektant.UseCompatibleTextRendering = True
        '
        'pickObcina
        '
        Me.pickObcina.Appearance = Syncfusion.Windows.Forms.ButtonAppearance.Office2007
        Me.pickObcina.BorderStyleAdv = Syncfusion.Windows.Forms.ButtonAdvBorderStyle.Bump
        Me.pickObcina.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.pickObcina.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Silver
        Me.pickObcina.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.pickObcina.Image = CType(resources.GetObject("pickObcina.Image"), System.Drawing.Image)
        Me.pickObcina.Location = New System.Drawing.Point(475, 112)
        Me.pickObcina.Name = "pickObcina"
        Me.pickObcina.Size = New System.Drawing.Size(15, 15)
        Me.pickObcina.TabIndex = 0
        Me.pickObcina.Visible = False
        '
        'lblLokacija
        '
        Me.lblLokacija.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblLokacija.ForeColor = System.Drawing.Color.DimGray
        Me.lblLokacija.Image = CType(resources.GetObject("lblLokacija.Image"), System.Drawing.Image)
        Me.lblLokacija.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblLokacija.Location = New System.Drawing.Point(42, 40)
        Me.lblLokacija.Name = "lblLokacija"
        Me.lblLokacija.Size = New System.Drawing.Size(100, 16)
        Me.lblLokacija.TabIndex = 25
        Me.lblLokacija.Tag = ""
        Me.lblLokacija.Text = "Lokacija kraja"
        Me.lblLokacija.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblLokacija.UseCompatibleTextRendering = True
        '
        'ttabMet
        '
        Me.ttabMet.Controls.Add(Me.lblEnergijaSevanja)
        Me.ttabMet.Controls.Add(Me.gridMesec)
        Me.ttabMet.Controls.Add(Me.pickPodnebje)
        Me.ttabMet.Controls.Add(Me.lblTempPrima)
        Me.ttabMet.Controls.Add(Me.lblPodnebje)
        Me.ttabMet.Controls.Add(Me.lblTempProjekt)
        Me.ttabMet.Controls.Add(Me.txtEnergijaSevanja)
        Me.ttabMet.Controls.Add(Me.txtPodnebje)
        Me.ttabMet.Controls.Add(Me.txtTempPrim)
        Me.ttabMet.Controls.Add(Me.txtTempProjekt)
        Me.ttabMet.Image = Nothing
        Me.ttabMet.ImageSize = New System.Drawing.Size(16, 16)
        Me.ttabMet.Location = New System.Drawing.Point(0, 21)
        Me.ttabMet.Name = "ttabMet"
        Me.ttabMet.ShowCloseButton = True
        Me.ttabMet.Size = New System.Drawing.Size(539, 638)
        Me.ttabMet.TabBackColor = System.Drawing.Color.FromArgb(82, 138, 194)
        Me.ttabMet.TabIndex = 2
        Me.ttabMet.Text = "Meteorološki podatki"
        Me.ttabMet.ThemesEnabled = False
        '
        'lblEnergijaSevanja
        '
        Me.lblEnergijaSevanja.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblEnergijaSevanja.ForeColor = System.Drawing.Color.DimGray
        Me.lblEnergijaSevanja.Location = New System.Drawing.Point(3, 88)
        Me.lblEnergijaSevanja.Name = "lblEnergijaSevanja"
        Me.lblEnergijaSevanja.Size = New System.Drawing.Size(141, 16)
        Me.lblEnergijaSevanja.TabIndex = 14
        Me.lblEnergijaSevanja.Text = "Energija son. obsevanja"
        Me.lblEnergijaSevanja.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'gridMesec
        '
        Me.gridMesec.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None
        Me.gridMesec.AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None
        Me.gridMesec.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.None
        Me.gridMesec.ColumnInfo = "3,0,0,0,0,100,Columns:"
        Me.gridMesec.Enabled = False
        Me.gridMesec.Location = New System.Drawing.Point(8, 138)
        Me.gridMesec.Name = "gridMesec"
        Me.gridMesec.Rows.Count = 2
        Me.gridMesec.Rows.DefaultSize = 20
        Me.gridMesec.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.gridMesec.Size = New System.Drawing.Size(350, 265)
        Me.gridMesec.StyleInfo = resources.GetString("gridMesec.StyleInfo")
        Me.gridMesec.TabIndex = 12
        '
        'pickPodnebje
        '
        Me.pickPodnebje.Appearance = Syncfusion.Windows.Forms.ButtonAppearance.Office2007
        Me.pickPodnebje.BorderStyleAdv = Syncfusion.Windows.Forms.ButtonAdvBorderStyle.Bump
        Me.pickPodnebje.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.pickPodnebje.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Silver
        Me.pickPodnebje.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.pickPodnebje.Image = CType(resources.GetObject("pickPodnebje.Image"), System.Drawing.Image)
        Me.pickPodnebje.Location = New System.Drawing.Point(475, 16)
        Me.pickPodnebje.Name = "pickPodnebje"
        Me.pickPodnebje.Size = New System.Drawing.Size(15, 15)
        Me.pickPodnebje.TabIndex = 0
        Me.pickPodnebje.Visible = False
        '
        'lblTempPrima
        '
        Me.lblTempPrima.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblTempPrima.ForeColor = System.Drawing.Color.DimGray
        Me.lblTempPrima.Location = New System.Drawing.Point(8, 40)
        Me.lblTempPrima.Name = "lblTempPrima"
        Me.lblTempPrima.Size = New System.Drawing.Size(136, 16)
        Me.lblTempPrima.TabIndex = 9
        Me.lblTempPrima.Text = "Temp. primanjkljaj"
        Me.lblTempPrima.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblPodnebje
        '
        Me.lblPodnebje.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblPodnebje.ForeColor = System.Drawing.Color.DimGray
        Me.lblPodnebje.Location = New System.Drawing.Point(8, 16)
        Me.lblPodnebje.Name = "lblPodnebje"
        Me.lblPodnebje.Size = New System.Drawing.Size(136, 16)
        Me.lblPodnebje.TabIndex = 8
        Me.lblPodnebje.Text = "Podnebje"
        Me.lblPodnebje.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblTempProjekt
        '
        Me.lblTempProjekt.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblTempProjekt.ForeColor = System.Drawing.Color.DimGray
        Me.lblTempProjekt.Location = New System.Drawing.Point(3, 64)
        Me.lblTempProjekt.Name = "lblTempProjekt"
        Me.lblTempProjekt.Size = New System.Drawing.Size(141, 16)
        Me.lblTempProjekt.TabIndex = 11
        Me.lblTempProjekt.Text = "Projektna temperatura"
        Me.lblTempProjekt.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'btnPreklici
        '
        Me.btnPreklici.BackColor = System.Drawing.Color.FromArgb(82, 138, 194)
        Me.btnPreklici.FlatAppearance.BorderSize = 0
        Me.btnPreklici.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPreklici.ForeColor = System.Drawing.Color.White
        Me.btnPreklici.Location = New System.Drawing.Point(80, 646)
        Me.btnPreklici.Name = "btnPreklici"
        Me.btnPreklici.Size = New System.Drawing.Size(66, 20)
        Me.btnPreklici.TabIndex = 28
        Me.btnPreklici.Text = "Prekliči"
        Me.btnPreklici.UseVisualStyleBackColor = False
        Me.btnPreklici.Visible = False
        '
        'btnPotrdi
        '
        Me.btnPotrdi.BackColor = System.Drawing.Color.FromArgb(82, 138, 194)
        Me.btnPotrdi.FlatAppearance.BorderSize = 0
        Me.btnPotrdi.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPotrdi.ForeColor = System.Drawing.Color.White
        Me.btnPotrdi.Location = New System.Drawing.Point(8, 646)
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
        Me.pnlSeznam.Controls.Add(Me.btnIzvozi)
        Me.pnlSeznam.Controls.Add(Me.btnBrisi)
        Me.pnlSeznam.Controls.Add(Me.btnNov)
        Me.pnlSeznam.Controls.Add(Me.btnUredi)
        Me.pnlSeznam.Controls.Add(Me.gridProjekti)
        Me.pnlSeznam.Controls.Add(Me.btnPotrdi)
        Me.pnlSeznam.Controls.Add(Me.btnPreklici)
        Me.pnlSeznam.Dock = System.Windows.Forms.DockStyle.Left
        Me.pnlSeznam.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.pnlSeznam.Location = New System.Drawing.Point(0, 0)
        Me.pnlSeznam.Name = "pnlSeznam"
        Me.pnlSeznam.Padding = New System.Windows.Forms.Padding(5, 18, 5, 5)
        Me.pnlSeznam.Size = New System.Drawing.Size(296, 672)
        Me.pnlSeznam.TabIndex = 3
        '
        'btnIzvozi
        '
        Me.btnIzvozi.BackColor = System.Drawing.Color.FromArgb(82, 138, 194)
        Me.btnIzvozi.FlatAppearance.BorderSize = 0
        Me.btnIzvozi.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnIzvozi.ForeColor = System.Drawing.Color.White
        Me.btnIzvozi.Location = New System.Drawing.Point(224, 646)
        Me.btnIzvozi.Name = "btnIzvozi"
        Me.btnIzvozi.Size = New System.Drawing.Size(66, 20)
        Me.btnIzvozi.TabIndex = 27
        Me.btnIzvozi.Text = "Izvozi"
        Me.btnIzvozi.UseVisualStyleBackColor = False
        Me.btnIzvozi.Visible = False
        '
        'btnBrisi
        '
        Me.btnBrisi.BackColor = System.Drawing.Color.FromArgb(82, 138, 194)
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
        Me.btnNov.BackColor = System.Drawing.Color.FromArgb(82, 138, 194)
        Me.btnNov.ContextMenu = Me.cmNov
        Me.btnNov.FlatAppearance.BorderSize = 0
        Me.btnNov.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNov.ForeColor = System.Drawing.Color.White
        Me.btnNov.Location = New System.Drawing.Point(8, 646)
        Me.btnNov.Name = "btnNov"
        Me.btnNov.Size = New System.Drawing.Size(66, 20)
        Me.btnNov.TabIndex = 25
        Me.btnNov.Text = "Nov"
        Me.btnNov.UseVisualStyleBackColor = False
        '
        'cmNov
        '
        Me.cmNov.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuNov, Me.mnuPodvoji, Me.mnuUvozi})
        '
        'mnuNov
        '
        Me.mnuNov.Index = 0
        Me.mnuNov.Text = "Nov"
        '
        'mnuPodvoji
        '
        Me.mnuPodvoji.Index = 1
        Me.mnuPodvoji.Text = "Podvoji"
        '
        'mnuUvozi
        '
        Me.mnuUvozi.Index = 2
        Me.mnuUvozi.Text = "Uvozi"
        '
        'btnUredi
        '
        Me.btnUredi.BackColor = System.Drawing.Color.FromArgb(82, 138, 194)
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
        'gridProjekti
        '
        Me.gridProjekti.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None
        Me.gridProjekti.AllowEditing = False
        Me.gridProjekti.BackColor = System.Drawing.Color.Transparent
        Me.gridProjekti.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.None
        Me.gridProjekti.ColumnInfo = "0,0,0,0,0,90,Columns:"
        Me.gridProjekti.Dock = System.Windows.Forms.DockStyle.Top
        Me.gridProjekti.ExtendLastCol = True
        Me.gridProjekti.FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.None
        Me.gridProjekti.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.gridProjekti.ForeColor = System.Drawing.Color.Black
        Me.gridProjekti.Location = New System.Drawing.Point(5, 18)
        Me.gridProjekti.Name = "gridProjekti"
        Me.gridProjekti.Rows.Count = 2
        Me.gridProjekti.Rows.DefaultSize = 20
        Me.gridProjekti.Rows.MinSize = 20
        Me.gridProjekti.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.gridProjekti.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
        Me.gridProjekti.Size = New System.Drawing.Size(284, 616)
        Me.gridProjekti.StyleInfo = resources.GetString("gridProjekti.StyleInfo")
        Me.gridProjekti.TabIndex = 0
        '
        'txtIzdeSt
        '
        Me.txtIzdeSt.BackColor = System.Drawing.SystemColors.Window
        Me.txtIzdeSt.CheckInput = False
        Me.txtIzdeSt.Enabled = False
        Me.txtIzdeSt.ErrorMessage = ""
        Me.txtIzdeSt.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtIzdeSt.InputFormat = cTextBox.eInputFormat.Niz
        Me.txtIzdeSt.LineColor = System.Drawing.Color.FromArgb(193, 206, 213)
        Me.txtIzdeSt.Location = New System.Drawing.Point(396, 340)
        Me.txtIzdeSt.MaxLength = 50
        Me.txtIzdeSt.MyBackColor = System.Drawing.Color.White
        Me.txtIzdeSt.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtIzdeSt.MyReadOnly = False
        Me.txtIzdeSt.MyText = ""
        Me.txtIzdeSt.Name = "txtIzdeSt"
        Me.txtIzdeSt.SelectOnEnter = False
        Me.txtIzdeSt.Size = New System.Drawing.Size(92, 16)
        Me.txtIzdeSt.TabIndex = 19
        Me.txtIzdeSt.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'txtIzdSt
        '
        Me.txtIzdSt.BackColor = System.Drawing.SystemColors.Window
        Me.txtIzdSt.CheckInput = False
        Me.txtIzdSt.Enabled = False
        Me.txtIzdSt.ErrorMessage = ""
        Me.txtIzdSt.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtIzdSt.InputFormat = cTextBox.eInputFormat.Niz
        Me.txtIzdSt.LineColor = System.Drawing.Color.FromArgb(193, 206, 213)
        Me.txtIzdSt.Location = New System.Drawing.Point(396, 318)
        Me.txtIzdSt.MaxLength = 50
        Me.txtIzdSt.MyBackColor = System.Drawing.Color.White
        Me.txtIzdSt.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtIzdSt.MyReadOnly = False
        Me.txtIzdSt.MyText = ""
        Me.txtIzdSt.Name = "txtIzdSt"
        Me.txtIzdSt.SelectOnEnter = False
        Me.txtIzdSt.Size = New System.Drawing.Size(92, 16)
        Me.txtIzdSt.TabIndex = 16
        Me.txtIzdSt.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'txtIzde
        '
        Me.txtIzde.BackColor = System.Drawing.SystemColors.Window
        Me.txtIzde.CheckInput = False
        Me.txtIzde.Enabled = False
        Me.txtIzde.ErrorMessage = ""
        Me.txtIzde.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtIzde.InputFormat = cTextBox.eInputFormat.Niz
        Me.txtIzde.LineColor = System.Drawing.Color.FromArgb(193, 206, 213)
        Me.txtIzde.Location = New System.Drawing.Point(152, 340)
        Me.txtIzde.MaxLength = 100
        Me.txtIzde.MyBackColor = System.Drawing.Color.White
        Me.txtIzde.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtIzde.MyReadOnly = False
        Me.txtIzde.MyText = ""
        Me.txtIzde.Name = "txtIzde"
        Me.txtIzde.SelectOnEnter = False
        Me.txtIzde.Size = New System.Drawing.Size(125, 16)
        Me.txtIzde.TabIndex = 17
        Me.txtIzde.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'txtIzdOdg
        '
        Me.txtIzdOdg.BackColor = System.Drawing.SystemColors.Window
        Me.txtIzdOdg.CheckInput = False
        Me.txtIzdOdg.Enabled = False
        Me.txtIzdOdg.ErrorMessage = ""
        Me.txtIzdOdg.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtIzdOdg.InputFormat = cTextBox.eInputFormat.Niz
        Me.txtIzdOdg.LineColor = System.Drawing.Color.FromArgb(193, 206, 213)
        Me.txtIzdOdg.Location = New System.Drawing.Point(152, 318)
        Me.txtIzdOdg.MaxLength = 100
        Me.txtIzdOdg.MyBackColor = System.Drawing.Color.White
        Me.txtIzdOdg.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtIzdOdg.MyReadOnly = False
        Me.txtIzdOdg.MyText = ""
        Me.txtIzdOdg.Name = "txtIzdOdg"
        Me.txtIzdOdg.SelectOnEnter = False
        Me.txtIzdOdg.Size = New System.Drawing.Size(125, 16)
        Me.txtIzdOdg.TabIndex = 14
        Me.txtIzdOdg.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'txtIzd
        '
        Me.txtIzd.BackColor = System.Drawing.SystemColors.Window
        Me.txtIzd.CheckInput = False
        Me.txtIzd.Enabled = False
        Me.txtIzd.ErrorMessage = ""
        Me.txtIzd.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtIzd.InputFormat = cTextBox.eInputFormat.Niz
        Me.txtIzd.LineColor = System.Drawing.Color.FromArgb(193, 206, 213)
        Me.txtIzd.Location = New System.Drawing.Point(152, 296)
        Me.txtIzd.MaxLength = 32767
        Me.txtIzd.MyBackColor = System.Drawing.Color.White
        Me.txtIzd.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtIzd.MyReadOnly = False
        Me.txtIzd.MyText = ""
        Me.txtIzd.Name = "txtIzd"
        Me.txtIzd.SelectOnEnter = False
        Me.txtIzd.Size = New System.Drawing.Size(336, 16)
        Me.txtIzd.TabIndex = 13
        Me.txtIzd.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'txtInvestitor
        '
        Me.txtInvestitor.BackColor = System.Drawing.SystemColors.Window
        Me.txtInvestitor.CheckInput = False
        Me.txtInvestitor.Enabled = False
        Me.txtInvestitor.ErrorMessage = "Investitor je obvezno polje"
        Me.txtInvestitor.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtInvestitor.InputFormat = cTextBox.eInputFormat.Niz
        Me.txtInvestitor.LineColor = System.Drawing.Color.FromArgb(193, 206, 213)
        Me.txtInvestitor.Location = New System.Drawing.Point(152, 184)
        Me.txtInvestitor.MaxLength = 32767
        Me.txtInvestitor.MyBackColor = System.Drawing.Color.White
        Me.txtInvestitor.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtInvestitor.MyReadOnly = False
        Me.txtInvestitor.MyText = ""
        Me.txtInvestitor.Name = "txtInvestitor"
        Me.txtInvestitor.SelectOnEnter = False
        Me.txtInvestitor.Size = New System.Drawing.Size(336, 16)
        Me.txtInvestitor.TabIndex = 8
        Me.txtInvestitor.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'txtNaziv
        '
        Me.txtNaziv.BackColor = System.Drawing.SystemColors.Window
        Me.txtNaziv.CheckInput = True
        Me.txtNaziv.Enabled = False
        Me.txtNaziv.ErrorMessage = "Naziv je obvezno vnoso polje"
        Me.txtNaziv.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtNaziv.InputFormat = cTextBox.eInputFormat.Niz
        Me.txtNaziv.LineColor = System.Drawing.Color.FromArgb(193, 206, 213)
        Me.txtNaziv.Location = New System.Drawing.Point(152, 16)
        Me.txtNaziv.MaxLength = 32767
        Me.txtNaziv.MyBackColor = System.Drawing.Color.White
        Me.txtNaziv.MyForeColor = System.Drawing.SystemColors.MenuText
        Me.txtNaziv.MyReadOnly = False
        Me.txtNaziv.MyText = ""
        Me.txtNaziv.Name = "txtNaziv"
        Me.txtNaziv.SelectOnEnter = False
        Me.txtNaziv.Size = New System.Drawing.Size(336, 16)
        Me.txtNaziv.TabIndex = 0
        Me.txtNaziv.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'txtUlica
        '
        Me.txtUlica.BackColor = System.Drawing.SystemColors.Window
        Me.txtUlica.CheckInput = False
        Me.txtUlica.Enabled = False
        Me.txtUlica.ErrorMessage = "Ulica je obvezno vnosno polje"
        Me.txtUlica.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtUlica.InputFormat = cTextBox.eInputFormat.Niz
        Me.txtUlica.LineColor = System.Drawing.Color.FromArgb(193, 206, 213)
        Me.txtUlica.Location = New System.Drawing.Point(152, 64)
        Me.txtUlica.MaxLength = 32767
        Me.txtUlica.MyBackColor = System.Drawing.Color.White
        Me.txtUlica.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtUlica.MyReadOnly = False
        Me.txtUlica.MyText = ""
        Me.txtUlica.Name = "txtUlica"
        Me.txtUlica.SelectOnEnter = False
        Me.txtUlica.Size = New System.Drawing.Size(336, 16)
        Me.txtUlica.TabIndex = 3
        Me.txtUlica.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'txtKraj
        '
        Me.txtKraj.BackColor = System.Drawing.SystemColors.Window
        Me.txtKraj.CheckInput = False
        Me.txtKraj.Enabled = False
        Me.txtKraj.ErrorMessage = "Kraj je obvezno vnosno polje"
        Me.txtKraj.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtKraj.InputFormat = cTextBox.eInputFormat.Niz
        Me.txtKraj.LineColor = System.Drawing.Color.FromArgb(193, 206, 213)
        Me.txtKraj.Location = New System.Drawing.Point(152, 88)
        Me.txtKraj.MaxLength = 32767
        Me.txtKraj.MyBackColor = System.Drawing.Color.White
        Me.txtKraj.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtKraj.MyReadOnly = False
        Me.txtKraj.MyText = ""
        Me.txtKraj.Name = "txtKraj"
        Me.txtKraj.SelectOnEnter = False
        Me.txtKraj.Size = New System.Drawing.Size(336, 16)
        Me.txtKraj.TabIndex = 4
        Me.txtKraj.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'txtIzdelovalec
        '
        Me.txtIzdelovalec.BackColor = System.Drawing.SystemColors.Window
        Me.txtIzdelovalec.CheckInput = False
        Me.txtIzdelovalec.Enabled = False
        Me.txtIzdelovalec.ErrorMessage = "Elaborat izdelal je obvezno vnosno polje"
        Me.txtIzdelovalec.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtIzdelovalec.InputFormat = cTextBox.eInputFormat.Niz
        Me.txtIzdelovalec.LineColor = System.Drawing.Color.FromArgb(193, 206, 213)
        Me.txtIzdelovalec.Location = New System.Drawing.Point(152, 274)
        Me.txtIzdelovalec.MaxLength = 32767
        Me.txtIzdelovalec.MyBackColor = System.Drawing.Color.White
        Me.txtIzdelovalec.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtIzdelovalec.MyReadOnly = False
        Me.txtIzdelovalec.MyText = ""
        Me.txtIzdelovalec.Name = "txtIzdelovalec"
        Me.txtIzdelovalec.SelectOnEnter = False
        Me.txtIzdelovalec.Size = New System.Drawing.Size(336, 16)
        Me.txtIzdelovalec.TabIndex = 12
        Me.txtIzdelovalec.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'txtKatastrskaObcina
        '
        Me.txtKatastrskaObcina.BackColor = System.Drawing.SystemColors.Window
        Me.txtKatastrskaObcina.CheckInput = False
        Me.txtKatastrskaObcina.Enabled = False
        Me.txtKatastrskaObcina.ErrorMessage = "Katastrska občina je obvezno vnosno polje"
        Me.txtKatastrskaObcina.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtKatastrskaObcina.InputFormat = cTextBox.eInputFormat.Niz
        Me.txtKatastrskaObcina.LineColor = System.Drawing.Color.FromArgb(193, 206, 213)
        Me.txtKatastrskaObcina.Location = New System.Drawing.Point(152, 112)
        Me.txtKatastrskaObcina.MaxLength = 32767
        Me.txtKatastrskaObcina.MyBackColor = System.Drawing.Color.White
        Me.txtKatastrskaObcina.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtKatastrskaObcina.MyReadOnly = True
        Me.txtKatastrskaObcina.MyText = ""
        Me.txtKatastrskaObcina.Name = "txtKatastrskaObcina"
        Me.txtKatastrskaObcina.SelectOnEnter = False
        Me.txtKatastrskaObcina.Size = New System.Drawing.Size(336, 16)
        Me.txtKatastrskaObcina.TabIndex = 5
        Me.txtKatastrskaObcina.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'txtStElaborata
        '
        Me.txtStElaborata.BackColor = System.Drawing.SystemColors.Window
        Me.txtStElaborata.CheckInput = False
        Me.txtStElaborata.Enabled = False
        Me.txtStElaborata.ErrorMessage = "Št. elaborata je obvezno vnosno polje"
        Me.txtStElaborata.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtStElaborata.InputFormat = cTextBox.eInputFormat.Niz
        Me.txtStElaborata.LineColor = System.Drawing.Color.FromArgb(193, 206, 213)
        Me.txtStElaborata.Location = New System.Drawing.Point(152, 252)
        Me.txtStElaborata.MaxLength = 32767
        Me.txtStElaborata.MyBackColor = System.Drawing.Color.White
        Me.txtStElaborata.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtStElaborata.MyReadOnly = False
        Me.txtStElaborata.MyText = ""
        Me.txtStElaborata.Name = "txtStElaborata"
        Me.txtStElaborata.SelectOnEnter = False
        Me.txtStElaborata.Size = New System.Drawing.Size(336, 16)
        Me.txtStElaborata.TabIndex = 11
        Me.txtStElaborata.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'txtPodjetje
        '
        Me.txtPodjetje.BackColor = System.Drawing.SystemColors.Window
        Me.txtPodjetje.CheckInput = False
        Me.txtPodjetje.Enabled = False
        Me.txtPodjetje.ErrorMessage = "Projektivno podjetje je obvezno vnosno polje"
        Me.txtPodjetje.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtPodjetje.InputFormat = cTextBox.eInputFormat.Niz
        Me.txtPodjetje.LineColor = System.Drawing.Color.FromArgb(193, 206, 213)
        Me.txtPodjetje.Location = New System.Drawing.Point(152, 230)
        Me.txtPodjetje.MaxLength = 32767
        Me.txtPodjetje.MyBackColor = System.Drawing.Color.White
        Me.txtPodjetje.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPodjetje.MyReadOnly = False
        Me.txtPodjetje.MyText = ""
        Me.txtPodjetje.Name = "txtPodjetje"
        Me.txtPodjetje.SelectOnEnter = False
        Me.txtPodjetje.Size = New System.Drawing.Size(336, 16)
        Me.txtPodjetje.TabIndex = 10
        Me.txtPodjetje.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'txtParcelnaSt
        '
        Me.txtParcelnaSt.BackColor = System.Drawing.SystemColors.Window
        Me.txtParcelnaSt.CheckInput = False
        Me.txtParcelnaSt.Enabled = False
        Me.txtParcelnaSt.ErrorMessage = "Parcelna številka je obvezno vnosno polje"
        Me.txtParcelnaSt.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtParcelnaSt.InputFormat = cTextBox.eInputFormat.Niz
        Me.txtParcelnaSt.LineColor = System.Drawing.Color.FromArgb(193, 206, 213)
        Me.txtParcelnaSt.Location = New System.Drawing.Point(152, 136)
        Me.txtParcelnaSt.MaxLength = 32767
        Me.txtParcelnaSt.MyBackColor = System.Drawing.Color.White
        Me.txtParcelnaSt.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtParcelnaSt.MyReadOnly = False
        Me.txtParcelnaSt.MyText = ""
        Me.txtParcelnaSt.Name = "txtParcelnaSt"
        Me.txtParcelnaSt.SelectOnEnter = False
        Me.txtParcelnaSt.Size = New System.Drawing.Size(336, 16)
        Me.txtParcelnaSt.TabIndex = 6
        Me.txtParcelnaSt.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'txtProjektant
        '
        Me.txtProjektant.BackColor = System.Drawing.SystemColors.Window
        Me.txtProjektant.CheckInput = False
        Me.txtProjektant.Enabled = False
        Me.txtProjektant.ErrorMessage = "Projektant je obvezno vnosno polje"
        Me.txtProjektant.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtProjektant.InputFormat = cTextBox.eInputFormat.Niz
        Me.txtProjektant.LineColor = System.Drawing.Color.FromArgb(193, 206, 213)
        Me.txtProjektant.Location = New System.Drawing.Point(152, 208)
        Me.txtProjektant.MaxLength = 32767
        Me.txtProjektant.MyBackColor = System.Drawing.Color.White
        Me.txtProjektant.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtProjektant.MyReadOnly = False
        Me.txtProjektant.MyText = ""
        Me.txtProjektant.Name = "txtProjektant"
        Me.txtProjektant.SelectOnEnter = False
        Me.txtProjektant.Size = New System.Drawing.Size(336, 16)
        Me.txtProjektant.TabIndex = 9
        Me.txtProjektant.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'txtLokacijaY
        '
        Me.txtLokacijaY.BackColor = System.Drawing.SystemColors.Window
        Me.txtLokacijaY.CheckInput = True
        Me.txtLokacijaY.Enabled = False
        Me.txtLokacijaY.ErrorMessage = "Lokacija(X) je obvezno vnosno polje"
        Me.txtLokacijaY.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtLokacijaY.InputFormat = cTextBox.eInputFormat.SteviloBrezDecimalke
        Me.txtLokacijaY.LineColor = System.Drawing.Color.FromArgb(193, 206, 213)
        Me.txtLokacijaY.Location = New System.Drawing.Point(343, 40)
        Me.txtLokacijaY.MaxLength = 6
        Me.txtLokacijaY.MyBackColor = System.Drawing.Color.White
        Me.txtLokacijaY.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtLokacijaY.MyReadOnly = False
        Me.txtLokacijaY.MyText = ""
        Me.txtLokacijaY.Name = "txtLokacijaY"
        Me.txtLokacijaY.SelectOnEnter = False
        Me.txtLokacijaY.Size = New System.Drawing.Size(145, 16)
        Me.txtLokacijaY.TabIndex = 2
        Me.txtLokacijaY.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'txtEtaza
        '
        Me.txtEtaza.BackColor = System.Drawing.SystemColors.Window
        Me.txtEtaza.CheckInput = False
        Me.txtEtaza.Enabled = False
        Me.txtEtaza.ErrorMessage = "Etažnost je obvezno vnosno polje"
        Me.txtEtaza.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtEtaza.InputFormat = cTextBox.eInputFormat.Niz
        Me.txtEtaza.LineColor = System.Drawing.Color.FromArgb(193, 206, 213)
        Me.txtEtaza.Location = New System.Drawing.Point(152, 160)
        Me.txtEtaza.MaxLength = 20
        Me.txtEtaza.MyBackColor = System.Drawing.Color.White
        Me.txtEtaza.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtEtaza.MyReadOnly = False
        Me.txtEtaza.MyText = ""
        Me.txtEtaza.Name = "txtEtaza"
        Me.txtEtaza.SelectOnEnter = False
        Me.txtEtaza.Size = New System.Drawing.Size(336, 16)
        Me.txtEtaza.TabIndex = 7
        Me.txtEtaza.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'txtLokacijaX
        '
        Me.txtLokacijaX.BackColor = System.Drawing.SystemColors.Window
        Me.txtLokacijaX.CheckInput = True
        Me.txtLokacijaX.Enabled = False
        Me.txtLokacijaX.ErrorMessage = "Lokacija(Y) je obvezno vnosno polje"
        Me.txtLokacijaX.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtLokacijaX.InputFormat = cTextBox.eInputFormat.SteviloBrezDecimalke
        Me.txtLokacijaX.LineColor = System.Drawing.Color.FromArgb(193, 206, 213)
        Me.txtLokacijaX.Location = New System.Drawing.Point(171, 40)
        Me.txtLokacijaX.MaxLength = 6
        Me.txtLokacijaX.MyBackColor = System.Drawing.Color.White
        Me.txtLokacijaX.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtLokacijaX.MyReadOnly = False
        Me.txtLokacijaX.MyText = ""
        Me.txtLokacijaX.Name = "txtLokacijaX"
        Me.txtLokacijaX.SelectOnEnter = False
        Me.txtLokacijaX.Size = New System.Drawing.Size(133, 16)
        Me.txtLokacijaX.TabIndex = 1
        Me.txtLokacijaX.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'txtEnergijaSevanja
        '
        Me.txtEnergijaSevanja.BackColor = System.Drawing.SystemColors.Window
        Me.txtEnergijaSevanja.CheckInput = False
        Me.txtEnergijaSevanja.Enabled = False
        Me.txtEnergijaSevanja.ErrorMessage = ""
        Me.txtEnergijaSevanja.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtEnergijaSevanja.InputFormat = cTextBox.eInputFormat.Niz
        Me.txtEnergijaSevanja.LineColor = System.Drawing.Color.FromArgb(193, 206, 213)
        Me.txtEnergijaSevanja.Location = New System.Drawing.Point(152, 88)
        Me.txtEnergijaSevanja.MaxLength = 32767
        Me.txtEnergijaSevanja.MyBackColor = System.Drawing.Color.White
        Me.txtEnergijaSevanja.MyForeColor = System.Drawing.Color.Black
        Me.txtEnergijaSevanja.MyReadOnly = True
        Me.txtEnergijaSevanja.MyText = ""
        Me.txtEnergijaSevanja.Name = "txtEnergijaSevanja"
        Me.txtEnergijaSevanja.SelectOnEnter = False
        Me.txtEnergijaSevanja.Size = New System.Drawing.Size(336, 16)
        Me.txtEnergijaSevanja.TabIndex = 13
        Me.txtEnergijaSevanja.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'txtPodnebje
        '
        Me.txtPodnebje.BackColor = System.Drawing.SystemColors.Window
        Me.txtPodnebje.CheckInput = True
        Me.txtPodnebje.Enabled = False
        Me.txtPodnebje.ErrorMessage = "Podnebje je obvezno vnosno polje"
        Me.txtPodnebje.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtPodnebje.InputFormat = cTextBox.eInputFormat.Niz
        Me.txtPodnebje.LineColor = System.Drawing.Color.FromArgb(193, 206, 213)
        Me.txtPodnebje.Location = New System.Drawing.Point(152, 16)
        Me.txtPodnebje.MaxLength = 32767
        Me.txtPodnebje.MyBackColor = System.Drawing.Color.White
        Me.txtPodnebje.MyForeColor = System.Drawing.Color.Black
        Me.txtPodnebje.MyReadOnly = True
        Me.txtPodnebje.MyText = ""
        Me.txtPodnebje.Name = "txtPodnebje"
        Me.txtPodnebje.SelectOnEnter = False
        Me.txtPodnebje.Size = New System.Drawing.Size(336, 16)
        Me.txtPodnebje.TabIndex = 9
        Me.txtPodnebje.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'txtTempPrim
        '
        Me.txtTempPrim.BackColor = System.Drawing.SystemColors.Window
        Me.txtTempPrim.CheckInput = False
        Me.txtTempPrim.Enabled = False
        Me.txtTempPrim.ErrorMessage = ""
        Me.txtTempPrim.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtTempPrim.InputFormat = cTextBox.eInputFormat.Niz
        Me.txtTempPrim.LineColor = System.Drawing.Color.FromArgb(193, 206, 213)
        Me.txtTempPrim.Location = New System.Drawing.Point(152, 40)
        Me.txtTempPrim.MaxLength = 32767
        Me.txtTempPrim.MyBackColor = System.Drawing.Color.White
        Me.txtTempPrim.MyForeColor = System.Drawing.Color.Black
        Me.txtTempPrim.MyReadOnly = True
        Me.txtTempPrim.MyText = ""
        Me.txtTempPrim.Name = "txtTempPrim"
        Me.txtTempPrim.SelectOnEnter = False
        Me.txtTempPrim.Size = New System.Drawing.Size(336, 16)
        Me.txtTempPrim.TabIndex = 8
        Me.txtTempPrim.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'txtTempProjekt
        '
        Me.txtTempProjekt.BackColor = System.Drawing.SystemColors.Window
        Me.txtTempProjekt.CheckInput = False
        Me.txtTempProjekt.Enabled = False
        Me.txtTempProjekt.ErrorMessage = ""
        Me.txtTempProjekt.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtTempProjekt.InputFormat = cTextBox.eInputFormat.Niz
        Me.txtTempProjekt.LineColor = System.Drawing.Color.FromArgb(193, 206, 213)
        Me.txtTempProjekt.Location = New System.Drawing.Point(152, 64)
        Me.txtTempProjekt.MaxLength = 32767
        Me.txtTempProjekt.MyBackColor = System.Drawing.Color.White
        Me.txtTempProjekt.MyForeColor = System.Drawing.Color.Black
        Me.txtTempProjekt.MyReadOnly = True
        Me.txtTempProjekt.MyText = ""
        Me.txtTempProjekt.Name = "txtTempProjekt"
        Me.txtTempProjekt.SelectOnEnter = False
        Me.txtTempProjekt.Size = New System.Drawing.Size(336, 16)
        Me.txtTempProjekt.TabIndex = 10
        Me.txtTempProjekt.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'cProjekt
        '
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.pnlVsebinaOut)
        Me.Controls.Add(Me.pnlSeznam)
        Me.Name = "cProjekt"
        Me.Size = New System.Drawing.Size(840, 672)
        Me.pnlVsebinaOut.ResumeLayout(False)
        Me.pnlVsebina.ResumeLayout(False)
        CType(Me.tabProjekt, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabProjekt.ResumeLayout(False)
        Me.tPageProjekt.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.ttabMet.ResumeLayout(False)
        CType(Me.gridMesec, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnlSeznam, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlSeznam.ResumeLayout(False)
        CType(Me.gridProjekti, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents pnlVsebinaOut As System.Windows.Forms.Panel
    Friend WithEvents pnlSeznam As Syncfusion.Windows.Forms.Tools.GradientPanel
    Friend WithEvents btnUredi As System.Windows.Forms.Button
    Friend WithEvents btnNov As System.Windows.Forms.Button
    Friend WithEvents btnBrisi As System.Windows.Forms.Button
    Friend WithEvents cmNov As System.Windows.Forms.ContextMenu
    Friend WithEvents btnPotrdi As System.Windows.Forms.Button
    Friend WithEvents btnPreklici As System.Windows.Forms.Button
    Friend WithEvents btnIzvozi As System.Windows.Forms.Button
    Friend WithEvents mnuNov As System.Windows.Forms.MenuItem
    Friend WithEvents mnuPodvoji As System.Windows.Forms.MenuItem
    Friend WithEvents mnuUvozi As System.Windows.Forms.MenuItem
    Friend WithEvents pnlVsebina As System.Windows.Forms.Panel
    Friend WithEvents pickPodnebje As Syncfusion.Windows.Forms.ButtonAdv
    Friend WithEvents pickObcina As Syncfusion.Windows.Forms.ButtonAdv
    Friend WithEvents rbEnaConaNe As System.Windows.Forms.RadioButton
    Friend WithEvents rbEnaConaDa As System.Windows.Forms.RadioButton
    Friend WithEvents lblLokacija As System.Windows.Forms.Label
    Friend WithEvents lblProjektant As System.Windows.Forms.Label
    Friend WithEvents txtProjektant As cTextBox
    Friend WithEvents txtEtaza As cTextBox
    Friend WithEvents txtParcelnaSt As cTextBox
    Friend WithEvents txtTempProjekt As cTextBox
    Friend WithEvents txtTempPrim As cTextBox
    Friend WithEvents lblStcon As System.Windows.Forms.Label
    Friend WithEvents lblEtaznost As System.Windows.Forms.Label
    Friend WithEvents lblParcelnaSt As System.Windows.Forms.Label
    Friend WithEvents lblTempProjekt As System.Windows.Forms.Label
    Friend WithEvents txtPodnebje As cTextBox
    Friend WithEvents txtKatastrskaObcina As cTextBox
    Friend WithEvents lblTempPrima As System.Windows.Forms.Label
    Friend WithEvents lblPodnebje As System.Windows.Forms.Label
    Friend WithEvents lblKatastrskaObcina As System.Windows.Forms.Label
    Friend WithEvents txtLokacijaY As cTextBox
    Friend WithEvents txtLokacijaX As cTextBox
    Friend WithEvents txtKraj As cTextBox
    Friend WithEvents lblY As System.Windows.Forms.Label
    Friend WithEvents lblX As System.Windows.Forms.Label
    Friend WithEvents lblKraj As System.Windows.Forms.Label
    Friend WithEvents txtUlica As cTextBox
    Friend WithEvents lblUlica As System.Windows.Forms.Label
    Friend WithEvents txtInvestitor As cTextBox
    Friend WithEvents txtNaziv As cTextBox
    Friend WithEvents lblInvestitor As System.Windows.Forms.Label
    Friend WithEvents lblNaziv As System.Windows.Forms.Label
    Friend WithEvents tabProjekt As Syncfusion.Windows.Forms.Tools.TabControlAdv
    Friend WithEvents tPageProjekt As Syncfusion.Windows.Forms.Tools.TabPageAdv
    Friend WithEvents ttabMet As Syncfusion.Windows.Forms.Tools.TabPageAdv
    Friend WithEvents gridMesec As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents lblEnergijaSevanja As System.Windows.Forms.Label
    Friend WithEvents txtEnergijaSevanja As cTextBox
    Friend WithEvents lblIzdelovalec As System.Windows.Forms.Label
    Friend WithEvents lblStElaborata As System.Windows.Forms.Label
    Friend WithEvents lblPodjetje As System.Windows.Forms.Label
    Friend WithEvents txtIzdelovalec As cTextBox
    Friend WithEvents txtStElaborata As cTextBox
    Friend WithEvents txtPodjetje As cTextBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents rbIzveden As System.Windows.Forms.RadioButton
    Friend WithEvents rbPGD As System.Windows.Forms.RadioButton
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents gridProjekti As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents lblStIzd As System.Windows.Forms.Label
    Friend WithEvents lblIzdOdg As System.Windows.Forms.Label
    Friend WithEvents lblEIIzd As System.Windows.Forms.Label
    Friend WithEvents txtIzde As cTextBox
    Friend WithEvents txtIzdOdg As cTextBox
    Friend WithEvents txtIzd As cTextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblEIIzde As System.Windows.Forms.Label
    Friend WithEvents txtIzdeSt As cTextBox
    Friend WithEvents txtIzdSt As cTextBox
    Friend WithEvents imList As System.Windows.Forms.ImageList
End Class
