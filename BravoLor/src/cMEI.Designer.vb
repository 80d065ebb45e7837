<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class cMEI
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents pnlVsebinaOut As System.Windows.Forms.Panel
    Friend WithEvents pnlSeznam As Syncfusion.Windows.Forms.Tools.GradientPanel
    Friend WithEvents btnUredi As System.Windows.Forms.Button
    Friend WithEvents btnNov As System.Windows.Forms.Button
    Friend WithEvents btnBrisi As System.Windows.Forms.Button
    Friend WithEvents btnPotrdi As System.Windows.Forms.Button
    Friend WithEvents btnPreklici As System.Windows.Forms.Button
    Friend WithEvents pnlVsebina As System.Windows.Forms.Panel
    Friend WithEvents pickObcina As Syncfusion.Windows.Forms.ButtonAdv
    Friend WithEvents lblLokacija As System.Windows.Forms.Label
    Friend WithEvents txtParcelnaSt As BravoLor.cTextBox
    Friend WithEvents lblParcelnaSt As System.Windows.Forms.Label
    Friend WithEvents txtKatastrskaObcina As BravoLor.cTextBox
    Friend WithEvents lblKatastrskaObcina As System.Windows.Forms.Label
    Friend WithEvents txtLokacijaY As BravoLor.cTextBox
    Friend WithEvents txtLokacijaX As BravoLor.cTextBox
    Friend WithEvents txtKraj As BravoLor.cTextBox
    Friend WithEvents lblY As System.Windows.Forms.Label
    Friend WithEvents lblX As System.Windows.Forms.Label
    Friend WithEvents lblKraj As System.Windows.Forms.Label
    Friend WithEvents txtUlica As BravoLor.cTextBox
    Friend WithEvents lblUlica As System.Windows.Forms.Label
    Friend WithEvents txtLeto As BravoLor.cTextBox
    Friend WithEvents txtNaziv As BravoLor.cTextBox
    Friend WithEvents lblInvestitor As System.Windows.Forms.Label
    Friend WithEvents lblNaziv As System.Windows.Forms.Label
    Friend WithEvents tabProjekt As Syncfusion.Windows.Forms.Tools.TabControlAdv
    Friend WithEvents tPageProjekt As Syncfusion.Windows.Forms.Tools.TabPageAdv
    Friend WithEvents tPageEnergent As Syncfusion.Windows.Forms.Tools.TabPageAdv
    Friend WithEvents gridEnergenti As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents lblIzdelovalec As System.Windows.Forms.Label
    Friend WithEvents lblStElaborata As System.Windows.Forms.Label
    Friend WithEvents txtIzdelovalec As BravoLor.cTextBox
    Friend WithEvents txtStElaborata As BravoLor.cTextBox
    Friend WithEvents gridMEI As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents lblStIzd As System.Windows.Forms.Label
    Friend WithEvents lblIzdOdg As System.Windows.Forms.Label
    Friend WithEvents lblEIIzd As System.Windows.Forms.Label
    Friend WithEvents txtIzde As BravoLor.cTextBox
    Friend WithEvents txtIzdOdg As BravoLor.cTextBox
    Friend WithEvents txtIzd As BravoLor.cTextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblEIIzde As System.Windows.Forms.Label
    Friend WithEvents txtIzdeSt As BravoLor.cTextBox
    Friend WithEvents txtIzdSt As BravoLor.cTextBox
    Friend WithEvents pickNamembnost As Syncfusion.Windows.Forms.ButtonAdv
    Friend WithEvents txtNamembnost As BravoLor.cTextBox
    Friend WithEvents lblNamembnost As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtZadnjeLeto As BravoLor.cTextBox
    Friend WithEvents GradientPanel1 As Syncfusion.Windows.Forms.Tools.GradientPanel
    Friend WithEvents btnDodajE As System.Windows.Forms.Button
    Friend WithEvents btnBrisiE As System.Windows.Forms.Button
    Friend WithEvents btnBrisiESO As System.Windows.Forms.Button
    Friend WithEvents btnDodajESO As System.Windows.Forms.Button
    Friend WithEvents GradientPanel2 As Syncfusion.Windows.Forms.Tools.GradientPanel
    Friend WithEvents gridEnergentiSo As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents txtPovrsina As BravoLor.cTextBox
    Friend WithEvents lblPovrsina As System.Windows.Forms.Label
    Friend WithEvents lblEnota7 As System.Windows.Forms.Label
    Friend WithEvents btnTiskaj As System.Windows.Forms.Button
    Friend WithEvents btnUrediE As System.Windows.Forms.Button
    Friend WithEvents tPageSoproizvodnja As Syncfusion.Windows.Forms.Tools.TabPageAdv
    Friend WithEvents btnUrediESO As System.Windows.Forms.Button
    Friend WithEvents imList As System.Windows.Forms.ImageList

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(cMEI))
        Me.imList = New System.Windows.Forms.ImageList(Me.components)
        Me.pnlVsebinaOut = New System.Windows.Forms.Panel
        Me.pnlVsebina = New System.Windows.Forms.Panel
        Me.btnTiskaj = New System.Windows.Forms.Button
        Me.tabProjekt = New Syncfusion.Windows.Forms.Tools.TabControlAdv
        Me.tPageProjekt = New Syncfusion.Windows.Forms.Tools.TabPageAdv
        Me.lblEnota7 = New System.Windows.Forms.Label
        Me.lblPovrsina = New System.Windows.Forms.Label
        Me.pickNamembnost = New Syncfusion.Windows.Forms.ButtonAdv
        Me.lblNamembnost = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblEIIzde = New System.Windows.Forms.Label
        Me.lblStIzd = New System.Windows.Forms.Label
        Me.lblIzdOdg = New System.Windows.Forms.Label
        Me.lblEIIzd = New System.Windows.Forms.Label
        Me.lblNaziv = New System.Windows.Forms.Label
        Me.lblInvestitor = New System.Windows.Forms.Label
        Me.lblUlica = New System.Windows.Forms.Label
        Me.lblKraj = New System.Windows.Forms.Label
        Me.lblKatastrskaObcina = New System.Windows.Forms.Label
        Me.lblParcelnaSt = New System.Windows.Forms.Label
        Me.lblY = New System.Windows.Forms.Label
        Me.lblX = New System.Windows.Forms.Label
        Me.lblIzdelovalec = New System.Windows.Forms.Label
        Me.lblStElaborata = New System.Windows.Forms.Label
        Me.pickObcina = New Syncfusion.Windows.Forms.ButtonAdv
        Me.lblLokacija = New System.Windows.Forms.Label
        Me.txtPovrsina = New BravoLor.cTextBox
        Me.txtNamembnost = New BravoLor.cTextBox
        Me.txtIzdeSt = New BravoLor.cTextBox
        Me.txtIzdSt = New BravoLor.cTextBox
        Me.txtIzde = New BravoLor.cTextBox
        Me.txtIzdOdg = New BravoLor.cTextBox
        Me.txtIzd = New BravoLor.cTextBox
        Me.txtLeto = New BravoLor.cTextBox
        Me.txtNaziv = New BravoLor.cTextBox
        Me.txtUlica = New BravoLor.cTextBox
        Me.txtKraj = New BravoLor.cTextBox
        Me.txtIzdelovalec = New BravoLor.cTextBox
        Me.txtKatastrskaObcina = New BravoLor.cTextBox
        Me.txtStElaborata = New BravoLor.cTextBox
        Me.txtParcelnaSt = New BravoLor.cTextBox
        Me.txtLokacijaY = New BravoLor.cTextBox
        Me.txtLokacijaX = New BravoLor.cTextBox
        Me.tPageEnergent = New Syncfusion.Windows.Forms.Tools.TabPageAdv
        Me.btnUrediE = New System.Windows.Forms.Button
        Me.btnBrisiE = New System.Windows.Forms.Button
        Me.GradientPanel1 = New Syncfusion.Windows.Forms.Tools.GradientPanel
        Me.gridEnergenti = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.btnDodajE = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtZadnjeLeto = New BravoLor.cTextBox
        Me.tPageSoproizvodnja = New Syncfusion.Windows.Forms.Tools.TabPageAdv
        Me.btnUrediESO = New System.Windows.Forms.Button
        Me.GradientPanel2 = New Syncfusion.Windows.Forms.Tools.GradientPanel
        Me.gridEnergentiSo = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.btnBrisiESO = New System.Windows.Forms.Button
        Me.btnDodajESO = New System.Windows.Forms.Button
        Me.btnPreklici = New System.Windows.Forms.Button
        Me.btnPotrdi = New System.Windows.Forms.Button
        Me.pnlSeznam = New Syncfusion.Windows.Forms.Tools.GradientPanel
        Me.btnBrisi = New System.Windows.Forms.Button
        Me.btnNov = New System.Windows.Forms.Button
        Me.btnUredi = New System.Windows.Forms.Button
        Me.gridMEI = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.pnlVsebinaOut.SuspendLayout()
        Me.pnlVsebina.SuspendLayout()
        CType(Me.tabProjekt, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabProjekt.SuspendLayout()
        Me.tPageProjekt.SuspendLayout()
        Me.tPageEnergent.SuspendLayout()
        CType(Me.GradientPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GradientPanel1.SuspendLayout()
        CType(Me.gridEnergenti, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tPageSoproizvodnja.SuspendLayout()
        CType(Me.GradientPanel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GradientPanel2.SuspendLayout()
        CType(Me.gridEnergentiSo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnlSeznam, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlSeznam.SuspendLayout()
        CType(Me.gridMEI, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.pnlVsebinaOut.Location = New System.Drawing.Point(228, 0)
        Me.pnlVsebinaOut.Name = "pnlVsebinaOut"
        Me.pnlVsebinaOut.Padding = New System.Windows.Forms.Padding(5, 18, 0, 0)
        Me.pnlVsebinaOut.Size = New System.Drawing.Size(754, 672)
        Me.pnlVsebinaOut.TabIndex = 2
        '
        'pnlVsebina
        '
        Me.pnlVsebina.BackColor = System.Drawing.Color.White
        Me.pnlVsebina.Controls.Add(Me.btnTiskaj)
        Me.pnlVsebina.Controls.Add(Me.tabProjekt)
        Me.pnlVsebina.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlVsebina.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.pnlVsebina.Location = New System.Drawing.Point(5, 18)
        Me.pnlVsebina.Name = "pnlVsebina"
        Me.pnlVsebina.Size = New System.Drawing.Size(749, 654)
        Me.pnlVsebina.TabIndex = 2
        Me.pnlVsebina.Visible = False
        '
        'btnTiskaj
        '
        Me.btnTiskaj.BackColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.btnTiskaj.FlatAppearance.BorderSize = 0
        Me.btnTiskaj.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnTiskaj.ForeColor = System.Drawing.Color.White
        Me.btnTiskaj.Location = New System.Drawing.Point(6, 629)
        Me.btnTiskaj.Name = "btnTiskaj"
        Me.btnTiskaj.Size = New System.Drawing.Size(120, 20)
        Me.btnTiskaj.TabIndex = 77
        Me.btnTiskaj.Text = "Izpis izkaznice"
        Me.btnTiskaj.UseVisualStyleBackColor = False
        '
        'tabProjekt
        '
        Me.tabProjekt.ActiveTabColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.tabProjekt.ActiveTabFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.tabProjekt.BackColor = System.Drawing.Color.White
        Me.tabProjekt.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tabProjekt.Controls.Add(Me.tPageProjekt)
        Me.tabProjekt.Controls.Add(Me.tPageEnergent)
        Me.tabProjekt.Controls.Add(Me.tPageSoproizvodnja)
        Me.tabProjekt.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.tabProjekt.Dock = System.Windows.Forms.DockStyle.Top
        Me.tabProjekt.FixedSingleBorderColor = System.Drawing.Color.Black
        Me.tabProjekt.FocusOnTabClick = False
        Me.tabProjekt.InactiveTabColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.tabProjekt.ItemSize = New System.Drawing.Size(115, 22)
        Me.tabProjekt.Location = New System.Drawing.Point(0, 0)
        Me.tabProjekt.Name = "tabProjekt"
        Me.tabProjekt.Size = New System.Drawing.Size(749, 617)
        Me.tabProjekt.TabIndex = 37
        Me.tabProjekt.TabPanelBackColor = System.Drawing.Color.White
        Me.tabProjekt.TabStyle = GetType(Syncfusion.Windows.Forms.Tools.TabRendererBlendDark)
        '
        'tPageProjekt
        '
        Me.tPageProjekt.BackColor = System.Drawing.Color.White
        Me.tPageProjekt.Controls.Add(Me.lblEnota7)
        Me.tPageProjekt.Controls.Add(Me.lblPovrsina)
        Me.tPageProjekt.Controls.Add(Me.pickNamembnost)
        Me.tPageProjekt.Controls.Add(Me.lblNamembnost)
        Me.tPageProjekt.Controls.Add(Me.Label1)
        Me.tPageProjekt.Controls.Add(Me.lblEIIzde)
        Me.tPageProjekt.Controls.Add(Me.lblStIzd)
        Me.tPageProjekt.Controls.Add(Me.lblIzdOdg)
        Me.tPageProjekt.Controls.Add(Me.lblEIIzd)
        Me.tPageProjekt.Controls.Add(Me.lblNaziv)
        Me.tPageProjekt.Controls.Add(Me.lblInvestitor)
        Me.tPageProjekt.Controls.Add(Me.lblUlica)
        Me.tPageProjekt.Controls.Add(Me.lblKraj)
        Me.tPageProjekt.Controls.Add(Me.lblKatastrskaObcina)
        Me.tPageProjekt.Controls.Add(Me.lblParcelnaSt)
        Me.tPageProjekt.Controls.Add(Me.lblY)
        Me.tPageProjekt.Controls.Add(Me.lblX)
        Me.tPageProjekt.Controls.Add(Me.lblIzdelovalec)
        Me.tPageProjekt.Controls.Add(Me.lblStElaborata)
        Me.tPageProjekt.Controls.Add(Me.pickObcina)
        Me.tPageProjekt.Controls.Add(Me.lblLokacija)
        Me.tPageProjekt.Controls.Add(Me.txtPovrsina)
        Me.tPageProjekt.Controls.Add(Me.txtNamembnost)
        Me.tPageProjekt.Controls.Add(Me.txtIzdeSt)
        Me.tPageProjekt.Controls.Add(Me.txtIzdSt)
        Me.tPageProjekt.Controls.Add(Me.txtIzde)
        Me.tPageProjekt.Controls.Add(Me.txtIzdOdg)
        Me.tPageProjekt.Controls.Add(Me.txtIzd)
        Me.tPageProjekt.Controls.Add(Me.txtLeto)
        Me.tPageProjekt.Controls.Add(Me.txtNaziv)
        Me.tPageProjekt.Controls.Add(Me.txtUlica)
        Me.tPageProjekt.Controls.Add(Me.txtKraj)
        Me.tPageProjekt.Controls.Add(Me.txtIzdelovalec)
        Me.tPageProjekt.Controls.Add(Me.txtKatastrskaObcina)
        Me.tPageProjekt.Controls.Add(Me.txtStElaborata)
        Me.tPageProjekt.Controls.Add(Me.txtParcelnaSt)
        Me.tPageProjekt.Controls.Add(Me.txtLokacijaY)
        Me.tPageProjekt.Controls.Add(Me.txtLokacijaX)
        Me.tPageProjekt.ForeColor = System.Drawing.SystemColors.WindowText
        Me.tPageProjekt.Image = Nothing
        Me.tPageProjekt.ImageSize = New System.Drawing.Size(16, 16)
        Me.tPageProjekt.Location = New System.Drawing.Point(0, 21)
        Me.tPageProjekt.Name = "tPageProjekt"
        Me.tPageProjekt.ShowCloseButton = False
        Me.tPageProjekt.Size = New System.Drawing.Size(749, 596)
        Me.tPageProjekt.TabBackColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.tPageProjekt.TabForeColor = System.Drawing.Color.Black
        Me.tPageProjekt.TabIndex = 1
        Me.tPageProjekt.Text = "Projekt"
        Me.tPageProjekt.ThemesEnabled = False
        '
        'lblEnota7
        '
        Me.lblEnota7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblEnota7.ForeColor = System.Drawing.Color.DimGray
        Me.lblEnota7.Location = New System.Drawing.Point(252, 210)
        Me.lblEnota7.Name = "lblEnota7"
        Me.lblEnota7.Size = New System.Drawing.Size(24, 16)
        Me.lblEnota7.TabIndex = 76
        Me.lblEnota7.Text = "m²"
        Me.lblEnota7.Visible = False
        '
        'lblPovrsina
        '
        Me.lblPovrsina.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblPovrsina.ForeColor = System.Drawing.Color.DimGray
        Me.lblPovrsina.Location = New System.Drawing.Point(10, 208)
        Me.lblPovrsina.Name = "lblPovrsina"
        Me.lblPovrsina.Size = New System.Drawing.Size(144, 16)
        Me.lblPovrsina.TabIndex = 36
        Me.lblPovrsina.Text = "Kondicionirana površina"
        Me.lblPovrsina.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'pickNamembnost
        '
        Me.pickNamembnost.Appearance = Syncfusion.Windows.Forms.ButtonAppearance.Metro
        Me.pickNamembnost.BorderStyleAdv = Syncfusion.Windows.Forms.ButtonAdvBorderStyle.Metro
        Me.pickNamembnost.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.pickNamembnost.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Silver
        Me.pickNamembnost.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.pickNamembnost.Image = CType(resources.GetObject("pickNamembnost.Image"), System.Drawing.Image)
        Me.pickNamembnost.Location = New System.Drawing.Point(483, 182)
        Me.pickNamembnost.Name = "pickNamembnost"
        Me.pickNamembnost.Size = New System.Drawing.Size(15, 15)
        Me.pickNamembnost.TabIndex = 35
        Me.pickNamembnost.Visible = False
        '
        'lblNamembnost
        '
        Me.lblNamembnost.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblNamembnost.ForeColor = System.Drawing.Color.DimGray
        Me.lblNamembnost.Location = New System.Drawing.Point(21, 184)
        Me.lblNamembnost.Name = "lblNamembnost"
        Me.lblNamembnost.Size = New System.Drawing.Size(133, 16)
        Me.lblNamembnost.TabIndex = 33
        Me.lblNamembnost.Text = "Namembnost"
        Me.lblNamembnost.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.DimGray
        Me.Label1.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Label1.Location = New System.Drawing.Point(294, 320)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(108, 16)
        Me.Label1.TabIndex = 32
        Me.Label1.Text = "Št. pooblastila"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Label1.UseCompatibleTextRendering = True
        '
        'lblEIIzde
        '
        Me.lblEIIzde.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblEIIzde.ForeColor = System.Drawing.Color.DimGray
        Me.lblEIIzde.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblEIIzde.Location = New System.Drawing.Point(44, 320)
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
        Me.lblStIzd.Location = New System.Drawing.Point(294, 298)
        Me.lblStIzd.Name = "lblStIzd"
        Me.lblStIzd.Size = New System.Drawing.Size(108, 16)
        Me.lblStIzd.TabIndex = 30
        Me.lblStIzd.Text = "Št. pooblastila"
        Me.lblStIzd.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblStIzd.UseCompatibleTextRendering = True
        '
        'lblIzdOdg
        '
        Me.lblIzdOdg.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblIzdOdg.ForeColor = System.Drawing.Color.DimGray
        Me.lblIzdOdg.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblIzdOdg.Location = New System.Drawing.Point(10, 298)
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
        Me.lblEIIzd.Location = New System.Drawing.Point(44, 276)
        Me.lblEIIzd.Name = "lblEIIzd"
        Me.lblEIIzd.Size = New System.Drawing.Size(108, 16)
        Me.lblEIIzd.TabIndex = 28
        Me.lblEIIzd.Text = "Izdajatelj EI"
        Me.lblEIIzd.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblEIIzd.UseCompatibleTextRendering = True
        '
        'lblNaziv
        '
        Me.lblNaziv.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblNaziv.ForeColor = System.Drawing.Color.DimGray
        Me.lblNaziv.Location = New System.Drawing.Point(18, 16)
        Me.lblNaziv.Name = "lblNaziv"
        Me.lblNaziv.Size = New System.Drawing.Size(136, 16)
        Me.lblNaziv.TabIndex = 0
        Me.lblNaziv.Text = "Naziv stavbe"
        Me.lblNaziv.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblInvestitor
        '
        Me.lblInvestitor.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblInvestitor.ForeColor = System.Drawing.Color.DimGray
        Me.lblInvestitor.Location = New System.Drawing.Point(18, 40)
        Me.lblInvestitor.Name = "lblInvestitor"
        Me.lblInvestitor.Size = New System.Drawing.Size(136, 16)
        Me.lblInvestitor.TabIndex = 1
        Me.lblInvestitor.Text = "Leto izgradnje"
        Me.lblInvestitor.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblUlica
        '
        Me.lblUlica.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblUlica.ForeColor = System.Drawing.Color.DimGray
        Me.lblUlica.Location = New System.Drawing.Point(18, 64)
        Me.lblUlica.Name = "lblUlica"
        Me.lblUlica.Size = New System.Drawing.Size(136, 16)
        Me.lblUlica.TabIndex = 4
        Me.lblUlica.Text = "Ulica"
        Me.lblUlica.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblKraj
        '
        Me.lblKraj.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblKraj.ForeColor = System.Drawing.Color.DimGray
        Me.lblKraj.Location = New System.Drawing.Point(83, 88)
        Me.lblKraj.Name = "lblKraj"
        Me.lblKraj.Size = New System.Drawing.Size(71, 16)
        Me.lblKraj.TabIndex = 6
        Me.lblKraj.Text = "Kraj"
        Me.lblKraj.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblKatastrskaObcina
        '
        Me.lblKatastrskaObcina.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblKatastrskaObcina.ForeColor = System.Drawing.Color.DimGray
        Me.lblKatastrskaObcina.Location = New System.Drawing.Point(18, 112)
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
        Me.lblParcelnaSt.Location = New System.Drawing.Point(18, 160)
        Me.lblParcelnaSt.Name = "lblParcelnaSt"
        Me.lblParcelnaSt.Size = New System.Drawing.Size(136, 16)
        Me.lblParcelnaSt.TabIndex = 12
        Me.lblParcelnaSt.Text = "Parcelna številka"
        Me.lblParcelnaSt.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblY
        '
        Me.lblY.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblY.ForeColor = System.Drawing.Color.DimGray
        Me.lblY.Location = New System.Drawing.Point(332, 136)
        Me.lblY.Name = "lblY"
        Me.lblY.Size = New System.Drawing.Size(15, 16)
        Me.lblY.TabIndex = 6
        Me.lblY.Text = "X"
        Me.lblY.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblX
        '
        Me.lblX.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblX.ForeColor = System.Drawing.Color.DimGray
        Me.lblX.Location = New System.Drawing.Point(160, 136)
        Me.lblX.Name = "lblX"
        Me.lblX.Size = New System.Drawing.Size(15, 16)
        Me.lblX.TabIndex = 6
        Me.lblX.Text = "Y"
        Me.lblX.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblIzdelovalec
        '
        Me.lblIzdelovalec.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblIzdelovalec.ForeColor = System.Drawing.Color.DimGray
        Me.lblIzdelovalec.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblIzdelovalec.Location = New System.Drawing.Point(46, 254)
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
        Me.lblStElaborata.Location = New System.Drawing.Point(74, 232)
        Me.lblStElaborata.Name = "lblStElaborata"
        Me.lblStElaborata.Size = New System.Drawing.Size(80, 16)
        Me.lblStElaborata.TabIndex = 25
        Me.lblStElaborata.Text = "Št. Elaborata"
        Me.lblStElaborata.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblStElaborata.UseCompatibleTextRendering = True
        '
        'pickObcina
        '
        Me.pickObcina.Appearance = Syncfusion.Windows.Forms.ButtonAppearance.Metro
        Me.pickObcina.BorderStyleAdv = Syncfusion.Windows.Forms.ButtonAdvBorderStyle.Metro
        Me.pickObcina.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.pickObcina.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Silver
        Me.pickObcina.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.pickObcina.Image = CType(resources.GetObject("pickObcina.Image"), System.Drawing.Image)
        Me.pickObcina.Location = New System.Drawing.Point(485, 112)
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
        Me.lblLokacija.Location = New System.Drawing.Point(53, 136)
        Me.lblLokacija.Name = "lblLokacija"
        Me.lblLokacija.Size = New System.Drawing.Size(99, 16)
        Me.lblLokacija.TabIndex = 25
        Me.lblLokacija.Text = "Lokacija kraja"
        Me.lblLokacija.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblLokacija.UseCompatibleTextRendering = True
        '
        'txtPovrsina
        '
        Me.txtPovrsina.BackColor = System.Drawing.SystemColors.Window
        Me.txtPovrsina.CheckInput = True
        Me.txtPovrsina.Enabled = False
        Me.txtPovrsina.ErrorMessage = "Kondicionirana površina je obvezen podatek"
        Me.txtPovrsina.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtPovrsina.InputFormat = BravoLor.cTextBox.eInputFormat.SteviloZDecimalko
        Me.txtPovrsina.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtPovrsina.Location = New System.Drawing.Point(162, 208)
        Me.txtPovrsina.MaxLength = 100
        Me.txtPovrsina.MyBackColor = System.Drawing.Color.White
        Me.txtPovrsina.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPovrsina.MyReadOnly = False
        Me.txtPovrsina.MyText = ""
        Me.txtPovrsina.Name = "txtPovrsina"
        Me.txtPovrsina.SelectOnEnter = False
        Me.txtPovrsina.Size = New System.Drawing.Size(84, 16)
        Me.txtPovrsina.TabIndex = 10
        Me.txtPovrsina.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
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
        Me.txtNamembnost.Location = New System.Drawing.Point(162, 184)
        Me.txtNamembnost.MaxLength = 50
        Me.txtNamembnost.MyBackColor = System.Drawing.Color.White
        Me.txtNamembnost.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNamembnost.MyReadOnly = True
        Me.txtNamembnost.MyText = ""
        Me.txtNamembnost.Name = "txtNamembnost"
        Me.txtNamembnost.SelectOnEnter = False
        Me.txtNamembnost.Size = New System.Drawing.Size(336, 16)
        Me.txtNamembnost.TabIndex = 9
        Me.txtNamembnost.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'txtIzdeSt
        '
        Me.txtIzdeSt.BackColor = System.Drawing.SystemColors.Window
        Me.txtIzdeSt.CheckInput = False
        Me.txtIzdeSt.Enabled = False
        Me.txtIzdeSt.ErrorMessage = ""
        Me.txtIzdeSt.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtIzdeSt.InputFormat = BravoLor.cTextBox.eInputFormat.Niz
        Me.txtIzdeSt.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtIzdeSt.Location = New System.Drawing.Point(406, 320)
        Me.txtIzdeSt.MaxLength = 50
        Me.txtIzdeSt.MyBackColor = System.Drawing.Color.White
        Me.txtIzdeSt.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtIzdeSt.MyReadOnly = False
        Me.txtIzdeSt.MyText = ""
        Me.txtIzdeSt.Name = "txtIzdeSt"
        Me.txtIzdeSt.SelectOnEnter = False
        Me.txtIzdeSt.Size = New System.Drawing.Size(92, 16)
        Me.txtIzdeSt.TabIndex = 17
        Me.txtIzdeSt.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'txtIzdSt
        '
        Me.txtIzdSt.BackColor = System.Drawing.SystemColors.Window
        Me.txtIzdSt.CheckInput = False
        Me.txtIzdSt.Enabled = False
        Me.txtIzdSt.ErrorMessage = ""
        Me.txtIzdSt.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtIzdSt.InputFormat = BravoLor.cTextBox.eInputFormat.Niz
        Me.txtIzdSt.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtIzdSt.Location = New System.Drawing.Point(406, 298)
        Me.txtIzdSt.MaxLength = 50
        Me.txtIzdSt.MyBackColor = System.Drawing.Color.White
        Me.txtIzdSt.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtIzdSt.MyReadOnly = False
        Me.txtIzdSt.MyText = ""
        Me.txtIzdSt.Name = "txtIzdSt"
        Me.txtIzdSt.SelectOnEnter = False
        Me.txtIzdSt.Size = New System.Drawing.Size(92, 16)
        Me.txtIzdSt.TabIndex = 15
        Me.txtIzdSt.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'txtIzde
        '
        Me.txtIzde.BackColor = System.Drawing.SystemColors.Window
        Me.txtIzde.CheckInput = False
        Me.txtIzde.Enabled = False
        Me.txtIzde.ErrorMessage = ""
        Me.txtIzde.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtIzde.InputFormat = BravoLor.cTextBox.eInputFormat.Niz
        Me.txtIzde.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtIzde.Location = New System.Drawing.Point(162, 320)
        Me.txtIzde.MaxLength = 100
        Me.txtIzde.MyBackColor = System.Drawing.Color.White
        Me.txtIzde.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtIzde.MyReadOnly = False
        Me.txtIzde.MyText = ""
        Me.txtIzde.Name = "txtIzde"
        Me.txtIzde.SelectOnEnter = False
        Me.txtIzde.Size = New System.Drawing.Size(125, 16)
        Me.txtIzde.TabIndex = 16
        Me.txtIzde.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'txtIzdOdg
        '
        Me.txtIzdOdg.BackColor = System.Drawing.SystemColors.Window
        Me.txtIzdOdg.CheckInput = False
        Me.txtIzdOdg.Enabled = False
        Me.txtIzdOdg.ErrorMessage = ""
        Me.txtIzdOdg.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtIzdOdg.InputFormat = BravoLor.cTextBox.eInputFormat.Niz
        Me.txtIzdOdg.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtIzdOdg.Location = New System.Drawing.Point(162, 298)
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
        Me.txtIzd.InputFormat = BravoLor.cTextBox.eInputFormat.Niz
        Me.txtIzd.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtIzd.Location = New System.Drawing.Point(162, 276)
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
        'txtLeto
        '
        Me.txtLeto.BackColor = System.Drawing.SystemColors.Window
        Me.txtLeto.CheckInput = False
        Me.txtLeto.Enabled = False
        Me.txtLeto.ErrorMessage = ""
        Me.txtLeto.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtLeto.InputFormat = BravoLor.cTextBox.eInputFormat.SteviloBrezDecimalke
        Me.txtLeto.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtLeto.Location = New System.Drawing.Point(162, 40)
        Me.txtLeto.MaxLength = 32767
        Me.txtLeto.MyBackColor = System.Drawing.Color.White
        Me.txtLeto.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtLeto.MyReadOnly = False
        Me.txtLeto.MyText = ""
        Me.txtLeto.Name = "txtLeto"
        Me.txtLeto.SelectOnEnter = False
        Me.txtLeto.Size = New System.Drawing.Size(336, 16)
        Me.txtLeto.TabIndex = 2
        Me.txtLeto.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'txtNaziv
        '
        Me.txtNaziv.BackColor = System.Drawing.SystemColors.Window
        Me.txtNaziv.CheckInput = True
        Me.txtNaziv.Enabled = False
        Me.txtNaziv.ErrorMessage = "Naziv je obvezno vnoso polje"
        Me.txtNaziv.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtNaziv.InputFormat = BravoLor.cTextBox.eInputFormat.Niz
        Me.txtNaziv.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtNaziv.Location = New System.Drawing.Point(162, 16)
        Me.txtNaziv.MaxLength = 32767
        Me.txtNaziv.MyBackColor = System.Drawing.Color.White
        Me.txtNaziv.MyForeColor = System.Drawing.SystemColors.MenuText
        Me.txtNaziv.MyReadOnly = False
        Me.txtNaziv.MyText = ""
        Me.txtNaziv.Name = "txtNaziv"
        Me.txtNaziv.SelectOnEnter = False
        Me.txtNaziv.Size = New System.Drawing.Size(336, 16)
        Me.txtNaziv.TabIndex = 1
        Me.txtNaziv.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'txtUlica
        '
        Me.txtUlica.BackColor = System.Drawing.SystemColors.Window
        Me.txtUlica.CheckInput = False
        Me.txtUlica.Enabled = False
        Me.txtUlica.ErrorMessage = "Ulica je obvezno vnosno polje"
        Me.txtUlica.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtUlica.InputFormat = BravoLor.cTextBox.eInputFormat.Niz
        Me.txtUlica.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtUlica.Location = New System.Drawing.Point(162, 64)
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
        Me.txtKraj.InputFormat = BravoLor.cTextBox.eInputFormat.Niz
        Me.txtKraj.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtKraj.Location = New System.Drawing.Point(162, 88)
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
        Me.txtIzdelovalec.InputFormat = BravoLor.cTextBox.eInputFormat.Niz
        Me.txtIzdelovalec.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtIzdelovalec.Location = New System.Drawing.Point(162, 254)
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
        Me.txtKatastrskaObcina.CheckInput = True
        Me.txtKatastrskaObcina.Enabled = False
        Me.txtKatastrskaObcina.ErrorMessage = "Katastrska občina je obvezno vnosno polje"
        Me.txtKatastrskaObcina.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtKatastrskaObcina.InputFormat = BravoLor.cTextBox.eInputFormat.Niz
        Me.txtKatastrskaObcina.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtKatastrskaObcina.Location = New System.Drawing.Point(162, 112)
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
        Me.txtStElaborata.InputFormat = BravoLor.cTextBox.eInputFormat.Niz
        Me.txtStElaborata.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtStElaborata.Location = New System.Drawing.Point(162, 232)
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
        'txtParcelnaSt
        '
        Me.txtParcelnaSt.BackColor = System.Drawing.SystemColors.Window
        Me.txtParcelnaSt.CheckInput = False
        Me.txtParcelnaSt.Enabled = False
        Me.txtParcelnaSt.ErrorMessage = "Parcelna številka je obvezno vnosno polje"
        Me.txtParcelnaSt.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtParcelnaSt.InputFormat = BravoLor.cTextBox.eInputFormat.Niz
        Me.txtParcelnaSt.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtParcelnaSt.Location = New System.Drawing.Point(162, 160)
        Me.txtParcelnaSt.MaxLength = 32767
        Me.txtParcelnaSt.MyBackColor = System.Drawing.Color.White
        Me.txtParcelnaSt.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtParcelnaSt.MyReadOnly = False
        Me.txtParcelnaSt.MyText = ""
        Me.txtParcelnaSt.Name = "txtParcelnaSt"
        Me.txtParcelnaSt.SelectOnEnter = False
        Me.txtParcelnaSt.Size = New System.Drawing.Size(336, 16)
        Me.txtParcelnaSt.TabIndex = 8
        Me.txtParcelnaSt.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'txtLokacijaY
        '
        Me.txtLokacijaY.BackColor = System.Drawing.SystemColors.Window
        Me.txtLokacijaY.CheckInput = True
        Me.txtLokacijaY.Enabled = False
        Me.txtLokacijaY.ErrorMessage = "Lokacija(X) je obvezno vnosno polje"
        Me.txtLokacijaY.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtLokacijaY.InputFormat = BravoLor.cTextBox.eInputFormat.SteviloBrezDecimalke
        Me.txtLokacijaY.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtLokacijaY.Location = New System.Drawing.Point(353, 136)
        Me.txtLokacijaY.MaxLength = 6
        Me.txtLokacijaY.MyBackColor = System.Drawing.Color.White
        Me.txtLokacijaY.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtLokacijaY.MyReadOnly = False
        Me.txtLokacijaY.MyText = ""
        Me.txtLokacijaY.Name = "txtLokacijaY"
        Me.txtLokacijaY.SelectOnEnter = False
        Me.txtLokacijaY.Size = New System.Drawing.Size(145, 16)
        Me.txtLokacijaY.TabIndex = 7
        Me.txtLokacijaY.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'txtLokacijaX
        '
        Me.txtLokacijaX.BackColor = System.Drawing.SystemColors.Window
        Me.txtLokacijaX.CheckInput = True
        Me.txtLokacijaX.Enabled = False
        Me.txtLokacijaX.ErrorMessage = "Lokacija(Y) je obvezno vnosno polje"
        Me.txtLokacijaX.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtLokacijaX.InputFormat = BravoLor.cTextBox.eInputFormat.SteviloBrezDecimalke
        Me.txtLokacijaX.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtLokacijaX.Location = New System.Drawing.Point(181, 136)
        Me.txtLokacijaX.MaxLength = 6
        Me.txtLokacijaX.MyBackColor = System.Drawing.Color.White
        Me.txtLokacijaX.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtLokacijaX.MyReadOnly = False
        Me.txtLokacijaX.MyText = ""
        Me.txtLokacijaX.Name = "txtLokacijaX"
        Me.txtLokacijaX.SelectOnEnter = False
        Me.txtLokacijaX.Size = New System.Drawing.Size(145, 16)
        Me.txtLokacijaX.TabIndex = 6
        Me.txtLokacijaX.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'tPageEnergent
        '
        Me.tPageEnergent.Controls.Add(Me.btnUrediE)
        Me.tPageEnergent.Controls.Add(Me.btnBrisiE)
        Me.tPageEnergent.Controls.Add(Me.GradientPanel1)
        Me.tPageEnergent.Controls.Add(Me.btnDodajE)
        Me.tPageEnergent.Controls.Add(Me.Label2)
        Me.tPageEnergent.Controls.Add(Me.txtZadnjeLeto)
        Me.tPageEnergent.Image = Nothing
        Me.tPageEnergent.ImageSize = New System.Drawing.Size(16, 16)
        Me.tPageEnergent.Location = New System.Drawing.Point(0, 21)
        Me.tPageEnergent.Name = "tPageEnergent"
        Me.tPageEnergent.ShowCloseButton = True
        Me.tPageEnergent.Size = New System.Drawing.Size(749, 596)
        Me.tPageEnergent.TabBackColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.tPageEnergent.TabIndex = 2
        Me.tPageEnergent.Text = "Podatki o energentih"
        Me.tPageEnergent.ThemesEnabled = False
        '
        'btnUrediE
        '
        Me.btnUrediE.BackColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.btnUrediE.FlatAppearance.BorderSize = 0
        Me.btnUrediE.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnUrediE.ForeColor = System.Drawing.Color.White
        Me.btnUrediE.Location = New System.Drawing.Point(78, 218)
        Me.btnUrediE.Name = "btnUrediE"
        Me.btnUrediE.Size = New System.Drawing.Size(66, 20)
        Me.btnUrediE.TabIndex = 33
        Me.btnUrediE.Text = "Uredi"
        Me.btnUrediE.UseVisualStyleBackColor = False
        Me.btnUrediE.Visible = False
        '
        'btnBrisiE
        '
        Me.btnBrisiE.BackColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.btnBrisiE.FlatAppearance.BorderSize = 0
        Me.btnBrisiE.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBrisiE.ForeColor = System.Drawing.Color.White
        Me.btnBrisiE.Location = New System.Drawing.Point(150, 218)
        Me.btnBrisiE.Name = "btnBrisiE"
        Me.btnBrisiE.Size = New System.Drawing.Size(66, 20)
        Me.btnBrisiE.TabIndex = 28
        Me.btnBrisiE.Text = "Briši"
        Me.btnBrisiE.UseVisualStyleBackColor = False
        Me.btnBrisiE.Visible = False
        '
        'GradientPanel1
        '
        Me.GradientPanel1.Border3DStyle = System.Windows.Forms.Border3DStyle.Flat
        Me.GradientPanel1.BorderColor = System.Drawing.Color.DarkGray
        Me.GradientPanel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.GradientPanel1.Controls.Add(Me.gridEnergenti)
        Me.GradientPanel1.Location = New System.Drawing.Point(5, 38)
        Me.GradientPanel1.Name = "GradientPanel1"
        Me.GradientPanel1.Size = New System.Drawing.Size(735, 174)
        Me.GradientPanel1.TabIndex = 27
        '
        'gridEnergenti
        '
        Me.gridEnergenti.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None
        Me.gridEnergenti.AllowEditing = False
        Me.gridEnergenti.AllowMergingFixed = C1.Win.C1FlexGrid.AllowMergingEnum.Free
        Me.gridEnergenti.AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None
        Me.gridEnergenti.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.None
        Me.gridEnergenti.ColumnInfo = resources.GetString("gridEnergenti.ColumnInfo")
        Me.gridEnergenti.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridEnergenti.FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.None
        Me.gridEnergenti.Location = New System.Drawing.Point(0, 0)
        Me.gridEnergenti.Name = "gridEnergenti"
        Me.gridEnergenti.Rows.Count = 2
        Me.gridEnergenti.Rows.DefaultSize = 20
        Me.gridEnergenti.Rows.Fixed = 2
        Me.gridEnergenti.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
        Me.gridEnergenti.Size = New System.Drawing.Size(733, 172)
        Me.gridEnergenti.StyleInfo = resources.GetString("gridEnergenti.StyleInfo")
        Me.gridEnergenti.TabIndex = 12
        '
        'btnDodajE
        '
        Me.btnDodajE.BackColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.btnDodajE.FlatAppearance.BorderSize = 0
        Me.btnDodajE.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDodajE.ForeColor = System.Drawing.Color.White
        Me.btnDodajE.Location = New System.Drawing.Point(6, 218)
        Me.btnDodajE.Name = "btnDodajE"
        Me.btnDodajE.Size = New System.Drawing.Size(66, 20)
        Me.btnDodajE.TabIndex = 26
        Me.btnDodajE.Text = "Dodaj"
        Me.btnDodajE.UseVisualStyleBackColor = False
        Me.btnDodajE.Visible = False
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.DimGray
        Me.Label2.Location = New System.Drawing.Point(1, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(75, 16)
        Me.Label2.TabIndex = 13
        Me.Label2.Text = "Zadnje leto"
        '
        'txtZadnjeLeto
        '
        Me.txtZadnjeLeto.BackColor = System.Drawing.SystemColors.Window
        Me.txtZadnjeLeto.CheckInput = False
        Me.txtZadnjeLeto.Enabled = False
        Me.txtZadnjeLeto.ErrorMessage = ""
        Me.txtZadnjeLeto.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtZadnjeLeto.InputFormat = BravoLor.cTextBox.eInputFormat.SteviloBrezDecimalke
        Me.txtZadnjeLeto.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtZadnjeLeto.Location = New System.Drawing.Point(82, 16)
        Me.txtZadnjeLeto.MaxLength = 32767
        Me.txtZadnjeLeto.MyBackColor = System.Drawing.Color.White
        Me.txtZadnjeLeto.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtZadnjeLeto.MyReadOnly = False
        Me.txtZadnjeLeto.MyText = "2012"
        Me.txtZadnjeLeto.Name = "txtZadnjeLeto"
        Me.txtZadnjeLeto.SelectOnEnter = False
        Me.txtZadnjeLeto.Size = New System.Drawing.Size(46, 16)
        Me.txtZadnjeLeto.TabIndex = 14
        Me.txtZadnjeLeto.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'tPageSoproizvodnja
        '
        Me.tPageSoproizvodnja.Controls.Add(Me.btnUrediESO)
        Me.tPageSoproizvodnja.Controls.Add(Me.GradientPanel2)
        Me.tPageSoproizvodnja.Controls.Add(Me.btnBrisiESO)
        Me.tPageSoproizvodnja.Controls.Add(Me.btnDodajESO)
        Me.tPageSoproizvodnja.Image = Nothing
        Me.tPageSoproizvodnja.ImageSize = New System.Drawing.Size(16, 16)
        Me.tPageSoproizvodnja.Location = New System.Drawing.Point(0, 21)
        Me.tPageSoproizvodnja.Name = "tPageSoproizvodnja"
        Me.tPageSoproizvodnja.ShowCloseButton = True
        Me.tPageSoproizvodnja.Size = New System.Drawing.Size(749, 596)
        Me.tPageSoproizvodnja.TabIndex = 3
        Me.tPageSoproizvodnja.Text = "Soproizvodnja"
        Me.tPageSoproizvodnja.ThemesEnabled = False
        '
        'btnUrediESO
        '
        Me.btnUrediESO.BackColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.btnUrediESO.FlatAppearance.BorderSize = 0
        Me.btnUrediESO.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnUrediESO.ForeColor = System.Drawing.Color.White
        Me.btnUrediESO.Location = New System.Drawing.Point(77, 266)
        Me.btnUrediESO.Name = "btnUrediESO"
        Me.btnUrediESO.Size = New System.Drawing.Size(66, 20)
        Me.btnUrediESO.TabIndex = 34
        Me.btnUrediESO.Text = "Uredi"
        Me.btnUrediESO.UseVisualStyleBackColor = False
        Me.btnUrediESO.Visible = False
        '
        'GradientPanel2
        '
        Me.GradientPanel2.Border3DStyle = System.Windows.Forms.Border3DStyle.Flat
        Me.GradientPanel2.BorderColor = System.Drawing.Color.DarkGray
        Me.GradientPanel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.GradientPanel2.Controls.Add(Me.gridEnergentiSo)
        Me.GradientPanel2.Location = New System.Drawing.Point(5, 38)
        Me.GradientPanel2.Name = "GradientPanel2"
        Me.GradientPanel2.Size = New System.Drawing.Size(733, 222)
        Me.GradientPanel2.TabIndex = 30
        '
        'gridEnergentiSo
        '
        Me.gridEnergentiSo.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None
        Me.gridEnergentiSo.AllowEditing = False
        Me.gridEnergentiSo.AllowMergingFixed = C1.Win.C1FlexGrid.AllowMergingEnum.Free
        Me.gridEnergentiSo.AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None
        Me.gridEnergentiSo.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.None
        Me.gridEnergentiSo.ColumnInfo = resources.GetString("gridEnergentiSo.ColumnInfo")
        Me.gridEnergentiSo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridEnergentiSo.FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.None
        Me.gridEnergentiSo.Location = New System.Drawing.Point(0, 0)
        Me.gridEnergentiSo.Name = "gridEnergentiSo"
        Me.gridEnergentiSo.Rows.Count = 2
        Me.gridEnergentiSo.Rows.DefaultSize = 20
        Me.gridEnergentiSo.Rows.Fixed = 2
        Me.gridEnergentiSo.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
        Me.gridEnergentiSo.Size = New System.Drawing.Size(731, 220)
        Me.gridEnergentiSo.StyleInfo = resources.GetString("gridEnergentiSo.StyleInfo")
        Me.gridEnergentiSo.TabIndex = 13
        '
        'btnBrisiESO
        '
        Me.btnBrisiESO.BackColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.btnBrisiESO.FlatAppearance.BorderSize = 0
        Me.btnBrisiESO.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBrisiESO.ForeColor = System.Drawing.Color.White
        Me.btnBrisiESO.Location = New System.Drawing.Point(149, 266)
        Me.btnBrisiESO.Name = "btnBrisiESO"
        Me.btnBrisiESO.Size = New System.Drawing.Size(66, 20)
        Me.btnBrisiESO.TabIndex = 32
        Me.btnBrisiESO.Text = "Briši"
        Me.btnBrisiESO.UseVisualStyleBackColor = False
        Me.btnBrisiESO.Visible = False
        '
        'btnDodajESO
        '
        Me.btnDodajESO.BackColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.btnDodajESO.FlatAppearance.BorderSize = 0
        Me.btnDodajESO.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDodajESO.ForeColor = System.Drawing.Color.White
        Me.btnDodajESO.Location = New System.Drawing.Point(5, 266)
        Me.btnDodajESO.Name = "btnDodajESO"
        Me.btnDodajESO.Size = New System.Drawing.Size(66, 20)
        Me.btnDodajESO.TabIndex = 31
        Me.btnDodajESO.Text = "Dodaj"
        Me.btnDodajESO.UseVisualStyleBackColor = False
        Me.btnDodajESO.Visible = False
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
        Me.pnlSeznam.Controls.Add(Me.btnBrisi)
        Me.pnlSeznam.Controls.Add(Me.btnNov)
        Me.pnlSeznam.Controls.Add(Me.btnUredi)
        Me.pnlSeznam.Controls.Add(Me.gridMEI)
        Me.pnlSeznam.Controls.Add(Me.btnPotrdi)
        Me.pnlSeznam.Controls.Add(Me.btnPreklici)
        Me.pnlSeznam.Dock = System.Windows.Forms.DockStyle.Left
        Me.pnlSeznam.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.pnlSeznam.Location = New System.Drawing.Point(0, 0)
        Me.pnlSeznam.Name = "pnlSeznam"
        Me.pnlSeznam.Padding = New System.Windows.Forms.Padding(5, 18, 5, 5)
        Me.pnlSeznam.Size = New System.Drawing.Size(228, 672)
        Me.pnlSeznam.TabIndex = 3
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
        Me.btnNov.FlatAppearance.BorderSize = 0
        Me.btnNov.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNov.ForeColor = System.Drawing.Color.White
        Me.btnNov.Location = New System.Drawing.Point(8, 646)
        Me.btnNov.Name = "btnNov"
        Me.btnNov.Size = New System.Drawing.Size(66, 20)
        Me.btnNov.TabIndex = 25
        Me.btnNov.Text = "Nova"
        Me.btnNov.UseVisualStyleBackColor = False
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
        'gridMEI
        '
        Me.gridMEI.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None
        Me.gridMEI.AllowEditing = False
        Me.gridMEI.BackColor = System.Drawing.Color.Transparent
        Me.gridMEI.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.None
        Me.gridMEI.ColumnInfo = "0,0,0,0,0,90,Columns:"
        Me.gridMEI.Dock = System.Windows.Forms.DockStyle.Top
        Me.gridMEI.ExtendLastCol = True
        Me.gridMEI.FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.None
        Me.gridMEI.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.gridMEI.ForeColor = System.Drawing.Color.Black
        Me.gridMEI.Location = New System.Drawing.Point(5, 18)
        Me.gridMEI.Name = "gridMEI"
        Me.gridMEI.Rows.Count = 2
        Me.gridMEI.Rows.DefaultSize = 20
        Me.gridMEI.Rows.MinSize = 20
        Me.gridMEI.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.gridMEI.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
        Me.gridMEI.Size = New System.Drawing.Size(216, 616)
        Me.gridMEI.StyleInfo = resources.GetString("gridMEI.StyleInfo")
        Me.gridMEI.TabIndex = 0
        '
        'cMEI
        '
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.pnlVsebinaOut)
        Me.Controls.Add(Me.pnlSeznam)
        Me.Name = "cMEI"
        Me.Size = New System.Drawing.Size(982, 672)
        Me.pnlVsebinaOut.ResumeLayout(False)
        Me.pnlVsebina.ResumeLayout(False)
        CType(Me.tabProjekt, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabProjekt.ResumeLayout(False)
        Me.tPageProjekt.ResumeLayout(False)
        Me.tPageEnergent.ResumeLayout(False)
        CType(Me.GradientPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GradientPanel1.ResumeLayout(False)
        CType(Me.gridEnergenti, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tPageSoproizvodnja.ResumeLayout(False)
        CType(Me.GradientPanel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GradientPanel2.ResumeLayout(False)
        CType(Me.gridEnergentiSo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnlSeznam, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlSeznam.ResumeLayout(False)
        CType(Me.gridMEI, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
