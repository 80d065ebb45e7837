<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class cOkno
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents pnlVsebina As System.Windows.Forms.Panel
    Friend WithEvents pnlSeznam As Syncfusion.Windows.Forms.Tools.GradientPanel
    Friend WithEvents pnlPodatki As System.Windows.Forms.Panel
    Friend WithEvents btnBrisi As System.Windows.Forms.Button
    Friend WithEvents btnNov As System.Windows.Forms.Button
    Friend WithEvents btnUredi As System.Windows.Forms.Button
    Friend WithEvents txtNaziv As BravoLor.cTextBox
    Friend WithEvents lblNaziv As System.Windows.Forms.Label
    Friend WithEvents txtTip As BravoLor.cTextBox
    Friend WithEvents lblTip As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnPreklici As System.Windows.Forms.Button
    Friend WithEvents btnPotrdi As System.Windows.Forms.Button
    Friend WithEvents lblSmer As System.Windows.Forms.Label
    Friend WithEvents txtPovrsina As BravoLor.cTextBox
    Friend WithEvents lblPovrsina As System.Windows.Forms.Label
    Friend WithEvents txtSmer As BravoLor.cTextBox
    Friend WithEvents lblNaklon As System.Windows.Forms.Label
    Friend WithEvents txtNaklon As BravoLor.cTextBox
    Friend WithEvents lblSencenje As System.Windows.Forms.Label
    Friend WithEvents lblSencilaZunaj As System.Windows.Forms.Label
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtKot1 As BravoLor.cTextBox
    Friend WithEvents txtSencilaZunaj As BravoLor.cTextBox
    Friend WithEvents txtSencilaZnotraj As BravoLor.cTextBox
    Friend WithEvents lblSencilaZnotraj As System.Windows.Forms.Label
    Friend WithEvents txtTopPrehOkna As BravoLor.cTextBox
    Friend WithEvents txtEnergPrehOkna As BravoLor.cTextBox
    Friend WithEvents txtFaktorSencenja As BravoLor.cTextBox
    Friend WithEvents txtKot3 As BravoLor.cTextBox
    Friend WithEvents txtKot2 As BravoLor.cTextBox
    Friend WithEvents lblFaktorSencenja As System.Windows.Forms.Label
    Friend WithEvents lblEnergPrehodnost As System.Windows.Forms.Label
    Friend WithEvents lblEnota1 As System.Windows.Forms.Label
    Friend WithEvents lblTopoltnaPrehodnost As System.Windows.Forms.Label
    Friend WithEvents lblSencilaStalno As System.Windows.Forms.Label
    Friend WithEvents txtSencilaStalno As BravoLor.cTextBox
    Friend WithEvents lblZascita As System.Windows.Forms.Label
    Friend WithEvents pickSencilaZunaj As Syncfusion.Windows.Forms.ButtonAdv
    Friend WithEvents pickKot3 As Syncfusion.Windows.Forms.ButtonAdv
    Friend WithEvents pickSmer As Syncfusion.Windows.Forms.ButtonAdv
    Friend WithEvents pickTip As Syncfusion.Windows.Forms.ButtonAdv
    Friend WithEvents pickKot2 As Syncfusion.Windows.Forms.ButtonAdv
    Friend WithEvents pickKot1 As Syncfusion.Windows.Forms.ButtonAdv
    Friend WithEvents pickSencilaStalno As Syncfusion.Windows.Forms.ButtonAdv
    Friend WithEvents pickSenilaZnotraj As Syncfusion.Windows.Forms.ButtonAdv
    Friend WithEvents pickNaklon As Syncfusion.Windows.Forms.ButtonAdv
    Friend WithEvents lblOpozorilo As System.Windows.Forms.Label
    Friend WithEvents lblKlicaj As System.Windows.Forms.Label
    Friend WithEvents LblZascitaLegenda As System.Windows.Forms.Label
    Friend WithEvents cmDodaj As System.Windows.Forms.ContextMenu
    Friend WithEvents nmuNova As System.Windows.Forms.MenuItem
    Friend WithEvents mnuShranjena As System.Windows.Forms.MenuItem
    Friend WithEvents mnuPodvoji As System.Windows.Forms.MenuItem
    Friend WithEvents pnlHeader As System.Windows.Forms.Panel
    Friend WithEvents lblNaslov As BravoLor.cNaziv
    Friend WithEvents mnuQair As System.Windows.Forms.MenuItem
    Friend WithEvents lblDelezZasteklitve As System.Windows.Forms.Label
    Friend WithEvents txtDelezZasteklitve As BravoLor.cTextBox
    Friend WithEvents gridOkna As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents imList As System.Windows.Forms.ImageList
    Friend WithEvents txtZascita As BravoLor.cTextBox

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(cOkno))
        Me.pnlVsebina = New System.Windows.Forms.Panel()
        Me.pnlPodatki = New System.Windows.Forms.Panel()
        Me.txtDelezZasteklitve = New BravoLor.cTextBox()
        Me.lblDelezZasteklitve = New System.Windows.Forms.Label()
        Me.lblZascita = New System.Windows.Forms.Label()
        Me.lblKlicaj = New System.Windows.Forms.Label()
        Me.imList = New System.Windows.Forms.ImageList(Me.components)
        Me.lblOpozorilo = New System.Windows.Forms.Label()
        Me.pickKot2 = New Syncfusion.Windows.Forms.ButtonAdv()
        Me.pickKot1 = New Syncfusion.Windows.Forms.ButtonAdv()
        Me.pickSencilaStalno = New Syncfusion.Windows.Forms.ButtonAdv()
        Me.pickSenilaZnotraj = New Syncfusion.Windows.Forms.ButtonAdv()
        Me.pickSencilaZunaj = New Syncfusion.Windows.Forms.ButtonAdv()
        Me.pickKot3 = New Syncfusion.Windows.Forms.ButtonAdv()
        Me.pickNaklon = New Syncfusion.Windows.Forms.ButtonAdv()
        Me.pickSmer = New Syncfusion.Windows.Forms.ButtonAdv()
        Me.pickTip = New Syncfusion.Windows.Forms.ButtonAdv()
        Me.txtZascita = New BravoLor.cTextBox()
        Me.LblZascitaLegenda = New System.Windows.Forms.Label()
        Me.txtSencilaStalno = New BravoLor.cTextBox()
        Me.lblSencilaStalno = New System.Windows.Forms.Label()
        Me.txtFaktorSencenja = New BravoLor.cTextBox()
        Me.lblFaktorSencenja = New System.Windows.Forms.Label()
        Me.txtEnergPrehOkna = New BravoLor.cTextBox()
        Me.lblEnergPrehodnost = New System.Windows.Forms.Label()
        Me.lblEnota1 = New System.Windows.Forms.Label()
        Me.txtTopPrehOkna = New BravoLor.cTextBox()
        Me.lblTopoltnaPrehodnost = New System.Windows.Forms.Label()
        Me.txtSencilaZnotraj = New BravoLor.cTextBox()
        Me.lblSencilaZnotraj = New System.Windows.Forms.Label()
        Me.txtSencilaZunaj = New BravoLor.cTextBox()
        Me.txtKot3 = New BravoLor.cTextBox()
        Me.txtKot2 = New BravoLor.cTextBox()
        Me.txtKot1 = New BravoLor.cTextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblSencilaZunaj = New System.Windows.Forms.Label()
        Me.lblSencenje = New System.Windows.Forms.Label()
        Me.txtNaklon = New BravoLor.cTextBox()
        Me.lblNaklon = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtSmer = New BravoLor.cTextBox()
        Me.lblSmer = New System.Windows.Forms.Label()
        Me.txtPovrsina = New BravoLor.cTextBox()
        Me.lblPovrsina = New System.Windows.Forms.Label()
        Me.txtTip = New BravoLor.cTextBox()
        Me.lblTip = New System.Windows.Forms.Label()
        Me.txtNaziv = New BravoLor.cTextBox()
        Me.lblNaziv = New System.Windows.Forms.Label()
        Me.pnlHeader = New System.Windows.Forms.Panel()
        Me.lblNaslov = New BravoLor.cNaziv()
        Me.btnPreklici = New System.Windows.Forms.Button()
        Me.btnPotrdi = New System.Windows.Forms.Button()
        Me.pnlSeznam = New Syncfusion.Windows.Forms.Tools.GradientPanel()
        Me.gridOkna = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.btnBrisi = New System.Windows.Forms.Button()
        Me.btnNov = New System.Windows.Forms.Button()
        Me.cmDodaj = New System.Windows.Forms.ContextMenu()
        Me.nmuNova = New System.Windows.Forms.MenuItem()
        Me.mnuQair = New System.Windows.Forms.MenuItem()
        Me.mnuPodvoji = New System.Windows.Forms.MenuItem()
        Me.mnuShranjena = New System.Windows.Forms.MenuItem()
        Me.btnUredi = New System.Windows.Forms.Button()
        Me.pnlVsebina.SuspendLayout()
        Me.pnlPodatki.SuspendLayout()
        Me.pnlHeader.SuspendLayout()
        CType(Me.pnlSeznam, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlSeznam.SuspendLayout()
        CType(Me.gridOkna, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlVsebina
        '
        Me.pnlVsebina.BackColor = System.Drawing.Color.White
        Me.pnlVsebina.Controls.Add(Me.pnlPodatki)
        Me.pnlVsebina.Controls.Add(Me.pnlHeader)
        Me.pnlVsebina.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlVsebina.Location = New System.Drawing.Point(296, 0)
        Me.pnlVsebina.Name = "pnlVsebina"
        Me.pnlVsebina.Padding = New System.Windows.Forms.Padding(5, 8, 0, 0)
        Me.pnlVsebina.Size = New System.Drawing.Size(545, 673)
        Me.pnlVsebina.TabIndex = 2
        '
        'pnlPodatki
        '
        Me.pnlPodatki.BackColor = System.Drawing.Color.White
        Me.pnlPodatki.Controls.Add(Me.txtDelezZasteklitve)
        Me.pnlPodatki.Controls.Add(Me.lblDelezZasteklitve)
        Me.pnlPodatki.Controls.Add(Me.lblZascita)
        Me.pnlPodatki.Controls.Add(Me.lblKlicaj)
        Me.pnlPodatki.Controls.Add(Me.lblOpozorilo)
        Me.pnlPodatki.Controls.Add(Me.pickKot2)
        Me.pnlPodatki.Controls.Add(Me.pickKot1)
        Me.pnlPodatki.Controls.Add(Me.pickSencilaStalno)
        Me.pnlPodatki.Controls.Add(Me.pickSenilaZnotraj)
        Me.pnlPodatki.Controls.Add(Me.pickSencilaZunaj)
        Me.pnlPodatki.Controls.Add(Me.pickKot3)
        Me.pnlPodatki.Controls.Add(Me.pickNaklon)
        Me.pnlPodatki.Controls.Add(Me.pickSmer)
        Me.pnlPodatki.Controls.Add(Me.pickTip)
        Me.pnlPodatki.Controls.Add(Me.txtZascita)
        Me.pnlPodatki.Controls.Add(Me.LblZascitaLegenda)
        Me.pnlPodatki.Controls.Add(Me.txtSencilaStalno)
        Me.pnlPodatki.Controls.Add(Me.lblSencilaStalno)
        Me.pnlPodatki.Controls.Add(Me.txtFaktorSencenja)
        Me.pnlPodatki.Controls.Add(Me.lblFaktorSencenja)
        Me.pnlPodatki.Controls.Add(Me.txtEnergPrehOkna)
        Me.pnlPodatki.Controls.Add(Me.lblEnergPrehodnost)
        Me.pnlPodatki.Controls.Add(Me.lblEnota1)
        Me.pnlPodatki.Controls.Add(Me.txtTopPrehOkna)
        Me.pnlPodatki.Controls.Add(Me.lblTopoltnaPrehodnost)
        Me.pnlPodatki.Controls.Add(Me.txtSencilaZnotraj)
        Me.pnlPodatki.Controls.Add(Me.lblSencilaZnotraj)
        Me.pnlPodatki.Controls.Add(Me.txtSencilaZunaj)
        Me.pnlPodatki.Controls.Add(Me.txtKot3)
        Me.pnlPodatki.Controls.Add(Me.txtKot2)
        Me.pnlPodatki.Controls.Add(Me.txtKot1)
        Me.pnlPodatki.Controls.Add(Me.Label5)
        Me.pnlPodatki.Controls.Add(Me.Label4)
        Me.pnlPodatki.Controls.Add(Me.Label3)
        Me.pnlPodatki.Controls.Add(Me.lblSencilaZunaj)
        Me.pnlPodatki.Controls.Add(Me.lblSencenje)
        Me.pnlPodatki.Controls.Add(Me.txtNaklon)
        Me.pnlPodatki.Controls.Add(Me.lblNaklon)
        Me.pnlPodatki.Controls.Add(Me.Label2)
        Me.pnlPodatki.Controls.Add(Me.txtSmer)
        Me.pnlPodatki.Controls.Add(Me.lblSmer)
        Me.pnlPodatki.Controls.Add(Me.txtPovrsina)
        Me.pnlPodatki.Controls.Add(Me.lblPovrsina)
        Me.pnlPodatki.Controls.Add(Me.txtTip)
        Me.pnlPodatki.Controls.Add(Me.lblTip)
        Me.pnlPodatki.Controls.Add(Me.txtNaziv)
        Me.pnlPodatki.Controls.Add(Me.lblNaziv)
        Me.pnlPodatki.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlPodatki.Location = New System.Drawing.Point(5, 34)
        Me.pnlPodatki.Name = "pnlPodatki"
        Me.pnlPodatki.Size = New System.Drawing.Size(540, 639)
        Me.pnlPodatki.TabIndex = 23
        '
        'txtDelezZasteklitve
        '
        Me.txtDelezZasteklitve.BackColor = System.Drawing.SystemColors.Window
        Me.txtDelezZasteklitve.CheckInput = True
        Me.txtDelezZasteklitve.Enabled = False
        Me.txtDelezZasteklitve.ErrorMessage = "Delež zasteklitve je obvezno vnosno polje"
        Me.txtDelezZasteklitve.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtDelezZasteklitve.InputFormat = BravoLor.cTextBox.eInputFormat.SteviloZDecimalko
        Me.txtDelezZasteklitve.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtDelezZasteklitve.Location = New System.Drawing.Point(194, 88)
        Me.txtDelezZasteklitve.MaxLength = 32767
        Me.txtDelezZasteklitve.MyBackColor = System.Drawing.Color.White
        Me.txtDelezZasteklitve.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDelezZasteklitve.MyReadOnly = False
        Me.txtDelezZasteklitve.MyText = ""
        Me.txtDelezZasteklitve.Name = "txtDelezZasteklitve"
        Me.txtDelezZasteklitve.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtDelezZasteklitve.SelectOnEnter = False
        Me.txtDelezZasteklitve.Size = New System.Drawing.Size(80, 16)
        Me.txtDelezZasteklitve.TabIndex = 4
        Me.txtDelezZasteklitve.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'lblDelezZasteklitve
        '
        Me.lblDelezZasteklitve.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDelezZasteklitve.ForeColor = System.Drawing.Color.DimGray
        Me.lblDelezZasteklitve.Location = New System.Drawing.Point(66, 88)
        Me.lblDelezZasteklitve.Name = "lblDelezZasteklitve"
        Me.lblDelezZasteklitve.Size = New System.Drawing.Size(120, 16)
        Me.lblDelezZasteklitve.TabIndex = 114
        Me.lblDelezZasteklitve.Text = "Delež zasteklitve"
        Me.lblDelezZasteklitve.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblZascita
        '
        Me.lblZascita.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblZascita.ForeColor = System.Drawing.Color.DimGray
        Me.lblZascita.Location = New System.Drawing.Point(34, 382)
        Me.lblZascita.Name = "lblZascita"
        Me.lblZascita.Size = New System.Drawing.Size(152, 16)
        Me.lblZascita.TabIndex = 109
        Me.lblZascita.Text = "Zaščita pred soncem"
        Me.lblZascita.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKlicaj
        '
        Me.lblKlicaj.AutoSize = True
        Me.lblKlicaj.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblKlicaj.ForeColor = System.Drawing.Color.Red
        Me.lblKlicaj.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblKlicaj.ImageIndex = 0
        Me.lblKlicaj.ImageList = Me.imList
        Me.lblKlicaj.Location = New System.Drawing.Point(278, 382)
        Me.lblKlicaj.Name = "lblKlicaj"
        Me.lblKlicaj.Size = New System.Drawing.Size(16, 13)
        Me.lblKlicaj.TabIndex = 113
        Me.lblKlicaj.Text = "   "
        Me.lblKlicaj.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblKlicaj.Visible = False
        '
        'imList
        '
        Me.imList.ImageStream = CType(resources.GetObject("imList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imList.TransparentColor = System.Drawing.Color.Transparent
        Me.imList.Images.SetKeyName(0, "")
        Me.imList.Images.SetKeyName(1, "check.png")
        Me.imList.Images.SetKeyName(2, "Closed.png")
        '
        'lblOpozorilo
        '
        Me.lblOpozorilo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOpozorilo.ForeColor = System.Drawing.Color.DimGray
        Me.lblOpozorilo.Location = New System.Drawing.Point(191, 408)
        Me.lblOpozorilo.Name = "lblOpozorilo"
        Me.lblOpozorilo.Size = New System.Drawing.Size(339, 37)
        Me.lblOpozorilo.TabIndex = 112
        Me.lblOpozorilo.Text = "če pred oknom ni naravnih in drugih ovir zaščita pred soncem ni ustrezna. (vrednos" & _
            "t mora biti manjša od 0.5)"
        Me.lblOpozorilo.Visible = False
        '
        'pickKot2
        '
        Me.pickKot2.Appearance = Syncfusion.Windows.Forms.ButtonAppearance.Metro
        Me.pickKot2.BorderStyleAdv = Syncfusion.Windows.Forms.ButtonAdvBorderStyle.Dot
        Me.pickKot2.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.pickKot2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Silver
        Me.pickKot2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.pickKot2.Image = CType(resources.GetObject("pickKot2.Image"), System.Drawing.Image)
        Me.pickKot2.Location = New System.Drawing.Point(309, 214)
        Me.pickKot2.Name = "pickKot2"
        Me.pickKot2.Size = New System.Drawing.Size(15, 15)
        Me.pickKot2.TabIndex = 0
        Me.pickKot2.Visible = False
        '
        'pickKot1
        '
        Me.pickKot1.Appearance = Syncfusion.Windows.Forms.ButtonAppearance.Metro
        Me.pickKot1.BorderStyleAdv = Syncfusion.Windows.Forms.ButtonAdvBorderStyle.Dot
        Me.pickKot1.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.pickKot1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Silver
        Me.pickKot1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.pickKot1.Image = CType(resources.GetObject("pickKot1.Image"), System.Drawing.Image)
        Me.pickKot1.Location = New System.Drawing.Point(240, 214)
        Me.pickKot1.Name = "pickKot1"
        Me.pickKot1.Size = New System.Drawing.Size(15, 15)
        Me.pickKot1.TabIndex = 0
        Me.pickKot1.Visible = False
        '
        'pickSencilaStalno
        '
        Me.pickSencilaStalno.Appearance = Syncfusion.Windows.Forms.ButtonAppearance.Metro
        Me.pickSencilaStalno.BorderStyleAdv = Syncfusion.Windows.Forms.ButtonAdvBorderStyle.Dot
        Me.pickSencilaStalno.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.pickSencilaStalno.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Silver
        Me.pickSencilaStalno.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.pickSencilaStalno.Image = CType(resources.GetObject("pickSencilaStalno.Image"), System.Drawing.Image)
        Me.pickSencilaStalno.Location = New System.Drawing.Point(379, 286)
        Me.pickSencilaStalno.Name = "pickSencilaStalno"
        Me.pickSencilaStalno.Size = New System.Drawing.Size(15, 15)
        Me.pickSencilaStalno.TabIndex = 0
        Me.pickSencilaStalno.Visible = False
        '
        'pickSenilaZnotraj
        '
        Me.pickSenilaZnotraj.Appearance = Syncfusion.Windows.Forms.ButtonAppearance.Metro
        Me.pickSenilaZnotraj.BorderStyleAdv = Syncfusion.Windows.Forms.ButtonAdvBorderStyle.Dot
        Me.pickSenilaZnotraj.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.pickSenilaZnotraj.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Silver
        Me.pickSenilaZnotraj.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.pickSenilaZnotraj.Image = CType(resources.GetObject("pickSenilaZnotraj.Image"), System.Drawing.Image)
        Me.pickSenilaZnotraj.Location = New System.Drawing.Point(379, 262)
        Me.pickSenilaZnotraj.Name = "pickSenilaZnotraj"
        Me.pickSenilaZnotraj.Size = New System.Drawing.Size(15, 15)
        Me.pickSenilaZnotraj.TabIndex = 0
        Me.pickSenilaZnotraj.Visible = False
        '
        'pickSencilaZunaj
        '
        Me.pickSencilaZunaj.Appearance = Syncfusion.Windows.Forms.ButtonAppearance.Metro
        Me.pickSencilaZunaj.BorderStyleAdv = Syncfusion.Windows.Forms.ButtonAdvBorderStyle.Dot
        Me.pickSencilaZunaj.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.pickSencilaZunaj.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Silver
        Me.pickSencilaZunaj.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.pickSencilaZunaj.Image = CType(resources.GetObject("pickSencilaZunaj.Image"), System.Drawing.Image)
        Me.pickSencilaZunaj.Location = New System.Drawing.Point(379, 238)
        Me.pickSencilaZunaj.Name = "pickSencilaZunaj"
        Me.pickSencilaZunaj.Size = New System.Drawing.Size(15, 15)
        Me.pickSencilaZunaj.TabIndex = 0
        Me.pickSencilaZunaj.Visible = False
        '
        'pickKot3
        '
        Me.pickKot3.Appearance = Syncfusion.Windows.Forms.ButtonAppearance.Metro
        Me.pickKot3.BorderStyleAdv = Syncfusion.Windows.Forms.ButtonAdvBorderStyle.Dot
        Me.pickKot3.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.pickKot3.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Silver
        Me.pickKot3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.pickKot3.Image = CType(resources.GetObject("pickKot3.Image"), System.Drawing.Image)
        Me.pickKot3.Location = New System.Drawing.Point(379, 214)
        Me.pickKot3.Name = "pickKot3"
        Me.pickKot3.Size = New System.Drawing.Size(15, 15)
        Me.pickKot3.TabIndex = 0
        Me.pickKot3.Visible = False
        '
        'pickNaklon
        '
        Me.pickNaklon.Appearance = Syncfusion.Windows.Forms.ButtonAppearance.Metro
        Me.pickNaklon.BorderStyleAdv = Syncfusion.Windows.Forms.ButtonAdvBorderStyle.Dot
        Me.pickNaklon.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.pickNaklon.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Silver
        Me.pickNaklon.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.pickNaklon.Image = CType(resources.GetObject("pickNaklon.Image"), System.Drawing.Image)
        Me.pickNaklon.Location = New System.Drawing.Point(261, 135)
        Me.pickNaklon.Name = "pickNaklon"
        Me.pickNaklon.Size = New System.Drawing.Size(15, 15)
        Me.pickNaklon.TabIndex = 0
        Me.pickNaklon.Visible = False
        '
        'pickSmer
        '
        Me.pickSmer.Appearance = Syncfusion.Windows.Forms.ButtonAppearance.Metro
        Me.pickSmer.BorderStyleAdv = Syncfusion.Windows.Forms.ButtonAdvBorderStyle.Dot
        Me.pickSmer.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.pickSmer.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Silver
        Me.pickSmer.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.pickSmer.Image = CType(resources.GetObject("pickSmer.Image"), System.Drawing.Image)
        Me.pickSmer.Location = New System.Drawing.Point(260, 114)
        Me.pickSmer.Name = "pickSmer"
        Me.pickSmer.Size = New System.Drawing.Size(15, 15)
        Me.pickSmer.TabIndex = 0
        Me.pickSmer.Visible = False
        '
        'pickTip
        '
        Me.pickTip.Appearance = Syncfusion.Windows.Forms.ButtonAppearance.Metro
        Me.pickTip.BorderStyleAdv = Syncfusion.Windows.Forms.ButtonAdvBorderStyle.Dot
        Me.pickTip.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.pickTip.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Silver
        Me.pickTip.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.pickTip.Image = CType(resources.GetObject("pickTip.Image"), System.Drawing.Image)
        Me.pickTip.Location = New System.Drawing.Point(515, 40)
        Me.pickTip.Name = "pickTip"
        Me.pickTip.Size = New System.Drawing.Size(15, 15)
        Me.pickTip.TabIndex = 0
        Me.pickTip.Visible = False
        '
        'txtZascita
        '
        Me.txtZascita.BackColor = System.Drawing.SystemColors.Window
        Me.txtZascita.CheckInput = False
        Me.txtZascita.Enabled = False
        Me.txtZascita.ErrorMessage = ""
        Me.txtZascita.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtZascita.InputFormat = BravoLor.cTextBox.eInputFormat.SteviloZDecimalko
        Me.txtZascita.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtZascita.Location = New System.Drawing.Point(194, 382)
        Me.txtZascita.MaxLength = 32767
        Me.txtZascita.MyBackColor = System.Drawing.Color.White
        Me.txtZascita.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtZascita.MyReadOnly = True
        Me.txtZascita.MyText = ""
        Me.txtZascita.Name = "txtZascita"
        Me.txtZascita.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtZascita.SelectOnEnter = False
        Me.txtZascita.Size = New System.Drawing.Size(80, 16)
        Me.txtZascita.TabIndex = 16
        Me.txtZascita.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'LblZascitaLegenda
        '
        Me.LblZascitaLegenda.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LblZascitaLegenda.ForeColor = System.Drawing.Color.DimGray
        Me.LblZascitaLegenda.Location = New System.Drawing.Point(130, 395)
        Me.LblZascitaLegenda.Name = "LblZascitaLegenda"
        Me.LblZascitaLegenda.Size = New System.Drawing.Size(55, 15)
        Me.LblZascitaLegenda.TabIndex = 109
        Me.LblZascitaLegenda.Text = "(g.Fs.Fc)"
        Me.LblZascitaLegenda.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtSencilaStalno
        '
        Me.txtSencilaStalno.BackColor = System.Drawing.SystemColors.Window
        Me.txtSencilaStalno.CheckInput = True
        Me.txtSencilaStalno.Enabled = False
        Me.txtSencilaStalno.ErrorMessage = "Senčila spuščena je obvezno vnosno polje"
        Me.txtSencilaStalno.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtSencilaStalno.InputFormat = BravoLor.cTextBox.eInputFormat.Niz
        Me.txtSencilaStalno.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtSencilaStalno.Location = New System.Drawing.Point(194, 286)
        Me.txtSencilaStalno.MaxLength = 32767
        Me.txtSencilaStalno.MyBackColor = System.Drawing.Color.White
        Me.txtSencilaStalno.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSencilaStalno.MyReadOnly = True
        Me.txtSencilaStalno.MyText = ""
        Me.txtSencilaStalno.Name = "txtSencilaStalno"
        Me.txtSencilaStalno.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSencilaStalno.SelectOnEnter = False
        Me.txtSencilaStalno.Size = New System.Drawing.Size(200, 16)
        Me.txtSencilaStalno.TabIndex = 12
        Me.txtSencilaStalno.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'lblSencilaStalno
        '
        Me.lblSencilaStalno.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSencilaStalno.ForeColor = System.Drawing.Color.DimGray
        Me.lblSencilaStalno.Location = New System.Drawing.Point(34, 286)
        Me.lblSencilaStalno.Name = "lblSencilaStalno"
        Me.lblSencilaStalno.Size = New System.Drawing.Size(152, 16)
        Me.lblSencilaStalno.TabIndex = 106
        Me.lblSencilaStalno.Text = "Senčila spuščena"
        Me.lblSencilaStalno.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtFaktorSencenja
        '
        Me.txtFaktorSencenja.BackColor = System.Drawing.SystemColors.Window
        Me.txtFaktorSencenja.CheckInput = False
        Me.txtFaktorSencenja.Enabled = False
        Me.txtFaktorSencenja.ErrorMessage = ""
        Me.txtFaktorSencenja.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtFaktorSencenja.InputFormat = BravoLor.cTextBox.eInputFormat.SteviloZDecimalko
        Me.txtFaktorSencenja.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtFaktorSencenja.Location = New System.Drawing.Point(194, 358)
        Me.txtFaktorSencenja.MaxLength = 32767
        Me.txtFaktorSencenja.MyBackColor = System.Drawing.Color.White
        Me.txtFaktorSencenja.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtFaktorSencenja.MyReadOnly = True
        Me.txtFaktorSencenja.MyText = ""
        Me.txtFaktorSencenja.Name = "txtFaktorSencenja"
        Me.txtFaktorSencenja.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtFaktorSencenja.SelectOnEnter = False
        Me.txtFaktorSencenja.Size = New System.Drawing.Size(80, 16)
        Me.txtFaktorSencenja.TabIndex = 15
        Me.txtFaktorSencenja.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'lblFaktorSencenja
        '
        Me.lblFaktorSencenja.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFaktorSencenja.ForeColor = System.Drawing.Color.DimGray
        Me.lblFaktorSencenja.Location = New System.Drawing.Point(34, 358)
        Me.lblFaktorSencenja.Name = "lblFaktorSencenja"
        Me.lblFaktorSencenja.Size = New System.Drawing.Size(152, 16)
        Me.lblFaktorSencenja.TabIndex = 104
        Me.lblFaktorSencenja.Text = "Faktor senčenja (Fs)"
        Me.lblFaktorSencenja.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtEnergPrehOkna
        '
        Me.txtEnergPrehOkna.BackColor = System.Drawing.SystemColors.Window
        Me.txtEnergPrehOkna.CheckInput = False
        Me.txtEnergPrehOkna.Enabled = False
        Me.txtEnergPrehOkna.ErrorMessage = ""
        Me.txtEnergPrehOkna.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtEnergPrehOkna.InputFormat = BravoLor.cTextBox.eInputFormat.SteviloZDecimalko
        Me.txtEnergPrehOkna.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtEnergPrehOkna.Location = New System.Drawing.Point(194, 334)
        Me.txtEnergPrehOkna.MaxLength = 32767
        Me.txtEnergPrehOkna.MyBackColor = System.Drawing.Color.White
        Me.txtEnergPrehOkna.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtEnergPrehOkna.MyReadOnly = True
        Me.txtEnergPrehOkna.MyText = ""
        Me.txtEnergPrehOkna.Name = "txtEnergPrehOkna"
        Me.txtEnergPrehOkna.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtEnergPrehOkna.SelectOnEnter = False
        Me.txtEnergPrehOkna.Size = New System.Drawing.Size(80, 16)
        Me.txtEnergPrehOkna.TabIndex = 14
        Me.txtEnergPrehOkna.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'lblEnergPrehodnost
        '
        Me.lblEnergPrehodnost.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEnergPrehodnost.ForeColor = System.Drawing.Color.DimGray
        Me.lblEnergPrehodnost.Location = New System.Drawing.Point(1, 334)
        Me.lblEnergPrehodnost.Name = "lblEnergPrehodnost"
        Me.lblEnergPrehodnost.Size = New System.Drawing.Size(185, 16)
        Me.lblEnergPrehodnost.TabIndex = 101
        Me.lblEnergPrehodnost.Text = "Energijska prehodnost okna (g)"
        Me.lblEnergPrehodnost.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblEnota1
        '
        Me.lblEnota1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblEnota1.ForeColor = System.Drawing.Color.DimGray
        Me.lblEnota1.Location = New System.Drawing.Point(280, 310)
        Me.lblEnota1.Name = "lblEnota1"
        Me.lblEnota1.Size = New System.Drawing.Size(50, 16)
        Me.lblEnota1.TabIndex = 100
        Me.lblEnota1.Text = "W/m²K"
        Me.lblEnota1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtTopPrehOkna
        '
        Me.txtTopPrehOkna.BackColor = System.Drawing.SystemColors.Window
        Me.txtTopPrehOkna.CheckInput = False
        Me.txtTopPrehOkna.Enabled = False
        Me.txtTopPrehOkna.ErrorMessage = ""
        Me.txtTopPrehOkna.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtTopPrehOkna.InputFormat = BravoLor.cTextBox.eInputFormat.SteviloZDecimalko
        Me.txtTopPrehOkna.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtTopPrehOkna.Location = New System.Drawing.Point(194, 310)
        Me.txtTopPrehOkna.MaxLength = 32767
        Me.txtTopPrehOkna.MyBackColor = System.Drawing.Color.White
        Me.txtTopPrehOkna.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTopPrehOkna.MyReadOnly = True
        Me.txtTopPrehOkna.MyText = ""
        Me.txtTopPrehOkna.Name = "txtTopPrehOkna"
        Me.txtTopPrehOkna.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtTopPrehOkna.SelectOnEnter = False
        Me.txtTopPrehOkna.Size = New System.Drawing.Size(80, 16)
        Me.txtTopPrehOkna.TabIndex = 13
        Me.txtTopPrehOkna.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'lblTopoltnaPrehodnost
        '
        Me.lblTopoltnaPrehodnost.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTopoltnaPrehodnost.ForeColor = System.Drawing.Color.DimGray
        Me.lblTopoltnaPrehodnost.Location = New System.Drawing.Point(4, 310)
        Me.lblTopoltnaPrehodnost.Name = "lblTopoltnaPrehodnost"
        Me.lblTopoltnaPrehodnost.Size = New System.Drawing.Size(182, 16)
        Me.lblTopoltnaPrehodnost.TabIndex = 98
        Me.lblTopoltnaPrehodnost.Text = "Toplotna prehodnost okna (U)"
        Me.lblTopoltnaPrehodnost.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtSencilaZnotraj
        '
        Me.txtSencilaZnotraj.BackColor = System.Drawing.SystemColors.Window
        Me.txtSencilaZnotraj.CheckInput = True
        Me.txtSencilaZnotraj.Enabled = False
        Me.txtSencilaZnotraj.ErrorMessage = "Senčila na notranji strani je obvezno vnosno polje"
        Me.txtSencilaZnotraj.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtSencilaZnotraj.InputFormat = BravoLor.cTextBox.eInputFormat.Niz
        Me.txtSencilaZnotraj.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtSencilaZnotraj.Location = New System.Drawing.Point(194, 262)
        Me.txtSencilaZnotraj.MaxLength = 32767
        Me.txtSencilaZnotraj.MyBackColor = System.Drawing.Color.White
        Me.txtSencilaZnotraj.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSencilaZnotraj.MyReadOnly = True
        Me.txtSencilaZnotraj.MyText = ""
        Me.txtSencilaZnotraj.Name = "txtSencilaZnotraj"
        Me.txtSencilaZnotraj.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSencilaZnotraj.SelectOnEnter = False
        Me.txtSencilaZnotraj.Size = New System.Drawing.Size(200, 16)
        Me.txtSencilaZnotraj.TabIndex = 11
        Me.txtSencilaZnotraj.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'lblSencilaZnotraj
        '
        Me.lblSencilaZnotraj.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSencilaZnotraj.ForeColor = System.Drawing.Color.DimGray
        Me.lblSencilaZnotraj.Location = New System.Drawing.Point(34, 262)
        Me.lblSencilaZnotraj.Name = "lblSencilaZnotraj"
        Me.lblSencilaZnotraj.Size = New System.Drawing.Size(152, 16)
        Me.lblSencilaZnotraj.TabIndex = 95
        Me.lblSencilaZnotraj.Text = "Senčila na notranji strani"
        Me.lblSencilaZnotraj.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtSencilaZunaj
        '
        Me.txtSencilaZunaj.BackColor = System.Drawing.SystemColors.Window
        Me.txtSencilaZunaj.CheckInput = True
        Me.txtSencilaZunaj.Enabled = False
        Me.txtSencilaZunaj.ErrorMessage = "Senčila na zunanji strani je obvezno vnosno polje"
        Me.txtSencilaZunaj.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtSencilaZunaj.InputFormat = BravoLor.cTextBox.eInputFormat.Niz
        Me.txtSencilaZunaj.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtSencilaZunaj.Location = New System.Drawing.Point(194, 238)
        Me.txtSencilaZunaj.MaxLength = 32767
        Me.txtSencilaZunaj.MyBackColor = System.Drawing.Color.White
        Me.txtSencilaZunaj.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSencilaZunaj.MyReadOnly = True
        Me.txtSencilaZunaj.MyText = ""
        Me.txtSencilaZunaj.Name = "txtSencilaZunaj"
        Me.txtSencilaZunaj.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSencilaZunaj.SelectOnEnter = False
        Me.txtSencilaZunaj.Size = New System.Drawing.Size(200, 16)
        Me.txtSencilaZunaj.TabIndex = 10
        Me.txtSencilaZunaj.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'txtKot3
        '
        Me.txtKot3.BackColor = System.Drawing.SystemColors.Window
        Me.txtKot3.CheckInput = True
        Me.txtKot3.Enabled = False
        Me.txtKot3.ErrorMessage = "Kot3 je obvezno vnosno polje"
        Me.txtKot3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtKot3.InputFormat = BravoLor.cTextBox.eInputFormat.SteviloBrezDecimalke
        Me.txtKot3.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtKot3.Location = New System.Drawing.Point(333, 214)
        Me.txtKot3.MaxLength = 32767
        Me.txtKot3.MyBackColor = System.Drawing.Color.White
        Me.txtKot3.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtKot3.MyReadOnly = True
        Me.txtKot3.MyText = ""
        Me.txtKot3.Name = "txtKot3"
        Me.txtKot3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtKot3.SelectOnEnter = True
        Me.txtKot3.Size = New System.Drawing.Size(60, 16)
        Me.txtKot3.TabIndex = 9
        Me.txtKot3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtKot2
        '
        Me.txtKot2.BackColor = System.Drawing.SystemColors.Window
        Me.txtKot2.CheckInput = True
        Me.txtKot2.Enabled = False
        Me.txtKot2.ErrorMessage = "Kot2 je obvezno vnosno polje"
        Me.txtKot2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtKot2.InputFormat = BravoLor.cTextBox.eInputFormat.SteviloBrezDecimalke
        Me.txtKot2.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtKot2.Location = New System.Drawing.Point(263, 214)
        Me.txtKot2.MaxLength = 32767
        Me.txtKot2.MyBackColor = System.Drawing.Color.White
        Me.txtKot2.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtKot2.MyReadOnly = True
        Me.txtKot2.MyText = ""
        Me.txtKot2.Name = "txtKot2"
        Me.txtKot2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtKot2.SelectOnEnter = False
        Me.txtKot2.Size = New System.Drawing.Size(60, 16)
        Me.txtKot2.TabIndex = 8
        Me.txtKot2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtKot1
        '
        Me.txtKot1.BackColor = System.Drawing.SystemColors.Window
        Me.txtKot1.CheckInput = True
        Me.txtKot1.Enabled = False
        Me.txtKot1.ErrorMessage = "Kot1 je obvezno vnosno polje"
        Me.txtKot1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtKot1.InputFormat = BravoLor.cTextBox.eInputFormat.SteviloBrezDecimalke
        Me.txtKot1.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtKot1.Location = New System.Drawing.Point(194, 214)
        Me.txtKot1.MaxLength = 32767
        Me.txtKot1.MyBackColor = System.Drawing.Color.White
        Me.txtKot1.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtKot1.MyReadOnly = True
        Me.txtKot1.MyText = ""
        Me.txtKot1.Name = "txtKot1"
        Me.txtKot1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtKot1.SelectOnEnter = False
        Me.txtKot1.Size = New System.Drawing.Size(60, 16)
        Me.txtKot1.TabIndex = 7
        Me.txtKot1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label5
        '
        Me.Label5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label5.ImageIndex = 2
        Me.Label5.ImageList = Me.ImageList1
        Me.Label5.Location = New System.Drawing.Point(338, 162)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(50, 50)
        Me.Label5.TabIndex = 86
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Silver
        Me.ImageList1.Images.SetKeyName(0, "Sencenje_Z_Objekti_Final_A.jpg")
        Me.ImageList1.Images.SetKeyName(1, "Sencenje_Z_Objekti_Final_C.jpg")
        Me.ImageList1.Images.SetKeyName(2, "Sencenje_Z_Objekti_Final_B.jpg")
        '
        'Label4
        '
        Me.Label4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label4.ImageIndex = 1
        Me.Label4.ImageList = Me.ImageList1
        Me.Label4.Location = New System.Drawing.Point(268, 162)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(50, 50)
        Me.Label4.TabIndex = 85
        '
        'Label3
        '
        Me.Label3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label3.ImageIndex = 0
        Me.Label3.ImageList = Me.ImageList1
        Me.Label3.Location = New System.Drawing.Point(199, 162)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(50, 50)
        Me.Label3.TabIndex = 84
        '
        'lblSencilaZunaj
        '
        Me.lblSencilaZunaj.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSencilaZunaj.ForeColor = System.Drawing.Color.DimGray
        Me.lblSencilaZunaj.Location = New System.Drawing.Point(34, 238)
        Me.lblSencilaZunaj.Name = "lblSencilaZunaj"
        Me.lblSencilaZunaj.Size = New System.Drawing.Size(152, 16)
        Me.lblSencilaZunaj.TabIndex = 83
        Me.lblSencilaZunaj.Text = "Senčila na zunanji strani"
        Me.lblSencilaZunaj.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSencenje
        '
        Me.lblSencenje.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSencenje.ForeColor = System.Drawing.Color.DimGray
        Me.lblSencenje.Location = New System.Drawing.Point(66, 162)
        Me.lblSencenje.Name = "lblSencenje"
        Me.lblSencenje.Size = New System.Drawing.Size(120, 16)
        Me.lblSencenje.TabIndex = 82
        Me.lblSencenje.Text = "Senčenje z objekti"
        Me.lblSencenje.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtNaklon
        '
        Me.txtNaklon.BackColor = System.Drawing.SystemColors.Window
        Me.txtNaklon.CheckInput = True
        Me.txtNaklon.Enabled = False
        Me.txtNaklon.ErrorMessage = "Naklon je obvezno vnosno polje"
        Me.txtNaklon.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtNaklon.InputFormat = BravoLor.cTextBox.eInputFormat.SteviloZDecimalko
        Me.txtNaklon.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtNaklon.Location = New System.Drawing.Point(194, 138)
        Me.txtNaklon.MaxLength = 32767
        Me.txtNaklon.MyBackColor = System.Drawing.Color.White
        Me.txtNaklon.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNaklon.MyReadOnly = True
        Me.txtNaklon.MyText = ""
        Me.txtNaklon.Name = "txtNaklon"
        Me.txtNaklon.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtNaklon.SelectOnEnter = False
        Me.txtNaklon.Size = New System.Drawing.Size(80, 16)
        Me.txtNaklon.TabIndex = 6
        Me.txtNaklon.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'lblNaklon
        '
        Me.lblNaklon.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNaklon.ForeColor = System.Drawing.Color.DimGray
        Me.lblNaklon.Location = New System.Drawing.Point(66, 138)
        Me.lblNaklon.Name = "lblNaklon"
        Me.lblNaklon.Size = New System.Drawing.Size(120, 16)
        Me.lblNaklon.TabIndex = 80
        Me.lblNaklon.Text = "Naklon"
        Me.lblNaklon.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.DimGray
        Me.Label2.Location = New System.Drawing.Point(278, 64)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(36, 16)
        Me.Label2.TabIndex = 76
        Me.Label2.Text = "m²"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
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
        Me.txtSmer.Location = New System.Drawing.Point(194, 114)
        Me.txtSmer.MaxLength = 32767
        Me.txtSmer.MyBackColor = System.Drawing.Color.White
        Me.txtSmer.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSmer.MyReadOnly = True
        Me.txtSmer.MyText = ""
        Me.txtSmer.Name = "txtSmer"
        Me.txtSmer.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSmer.SelectOnEnter = False
        Me.txtSmer.Size = New System.Drawing.Size(80, 16)
        Me.txtSmer.TabIndex = 5
        Me.txtSmer.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'lblSmer
        '
        Me.lblSmer.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSmer.ForeColor = System.Drawing.Color.DimGray
        Me.lblSmer.Location = New System.Drawing.Point(26, 114)
        Me.lblSmer.Name = "lblSmer"
        Me.lblSmer.Size = New System.Drawing.Size(160, 16)
        Me.lblSmer.TabIndex = 71
        Me.lblSmer.Text = "Smer"
        Me.lblSmer.TextAlign = System.Drawing.ContentAlignment.MiddleRight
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
        Me.txtPovrsina.Location = New System.Drawing.Point(194, 64)
        Me.txtPovrsina.MaxLength = 32767
        Me.txtPovrsina.MyBackColor = System.Drawing.Color.White
        Me.txtPovrsina.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPovrsina.MyReadOnly = False
        Me.txtPovrsina.MyText = ""
        Me.txtPovrsina.Name = "txtPovrsina"
        Me.txtPovrsina.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtPovrsina.SelectOnEnter = False
        Me.txtPovrsina.Size = New System.Drawing.Size(80, 16)
        Me.txtPovrsina.TabIndex = 3
        Me.txtPovrsina.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'lblPovrsina
        '
        Me.lblPovrsina.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPovrsina.ForeColor = System.Drawing.Color.DimGray
        Me.lblPovrsina.Location = New System.Drawing.Point(66, 64)
        Me.lblPovrsina.Name = "lblPovrsina"
        Me.lblPovrsina.Size = New System.Drawing.Size(120, 16)
        Me.lblPovrsina.TabIndex = 69
        Me.lblPovrsina.Text = "Površina"
        Me.lblPovrsina.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtTip
        '
        Me.txtTip.BackColor = System.Drawing.SystemColors.Window
        Me.txtTip.CheckInput = True
        Me.txtTip.Enabled = False
        Me.txtTip.ErrorMessage = "Tip je obvezno vnoso polje"
        Me.txtTip.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtTip.InputFormat = BravoLor.cTextBox.eInputFormat.Niz
        Me.txtTip.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtTip.Location = New System.Drawing.Point(194, 40)
        Me.txtTip.MaxLength = 50
        Me.txtTip.MyBackColor = System.Drawing.Color.White
        Me.txtTip.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTip.MyReadOnly = True
        Me.txtTip.MyText = ""
        Me.txtTip.Name = "txtTip"
        Me.txtTip.SelectOnEnter = False
        Me.txtTip.Size = New System.Drawing.Size(336, 16)
        Me.txtTip.TabIndex = 2
        Me.txtTip.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'lblTip
        '
        Me.lblTip.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTip.ForeColor = System.Drawing.Color.DimGray
        Me.lblTip.Image = CType(resources.GetObject("lblTip.Image"), System.Drawing.Image)
        Me.lblTip.Location = New System.Drawing.Point(127, 40)
        Me.lblTip.Name = "lblTip"
        Me.lblTip.Size = New System.Drawing.Size(59, 16)
        Me.lblTip.TabIndex = 66
        Me.lblTip.Text = "Tip"
        Me.lblTip.TextAlign = System.Drawing.ContentAlignment.MiddleRight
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
        Me.txtNaziv.Location = New System.Drawing.Point(194, 16)
        Me.txtNaziv.MaxLength = 50
        Me.txtNaziv.MyBackColor = System.Drawing.Color.White
        Me.txtNaziv.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNaziv.MyReadOnly = False
        Me.txtNaziv.MyText = ""
        Me.txtNaziv.Name = "txtNaziv"
        Me.txtNaziv.SelectOnEnter = False
        Me.txtNaziv.Size = New System.Drawing.Size(336, 16)
        Me.txtNaziv.TabIndex = 1
        Me.txtNaziv.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'lblNaziv
        '
        Me.lblNaziv.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNaziv.ForeColor = System.Drawing.Color.DimGray
        Me.lblNaziv.Location = New System.Drawing.Point(66, 16)
        Me.lblNaziv.Name = "lblNaziv"
        Me.lblNaziv.Size = New System.Drawing.Size(120, 16)
        Me.lblNaziv.TabIndex = 47
        Me.lblNaziv.Text = "Naziv"
        Me.lblNaziv.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'pnlHeader
        '
        Me.pnlHeader.Controls.Add(Me.lblNaslov)
        Me.pnlHeader.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlHeader.Location = New System.Drawing.Point(5, 8)
        Me.pnlHeader.Name = "pnlHeader"
        Me.pnlHeader.Size = New System.Drawing.Size(540, 26)
        Me.pnlHeader.TabIndex = 81
        '
        'lblNaslov
        '
        Me.lblNaslov.BackColor = System.Drawing.Color.Transparent
        Me.lblNaslov.DrawLine = False
        Me.lblNaslov.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblNaslov.ForeColor = System.Drawing.Color.Black
        Me.lblNaslov.LabelFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblNaslov.LabelForeColor = System.Drawing.Color.Black
        Me.lblNaslov.LabelImage = Nothing
        Me.lblNaslov.LabelImageAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.lblNaslov.LabelLineColor = System.Drawing.Color.Silver
        Me.lblNaslov.LabelText = "Zasteklitev in vrata"
        Me.lblNaslov.LabelTextAlignment = System.Drawing.ContentAlignment.BottomLeft
        Me.lblNaslov.Location = New System.Drawing.Point(3, 7)
        Me.lblNaslov.Name = "lblNaslov"
        Me.lblNaslov.Size = New System.Drawing.Size(533, 16)
        Me.lblNaslov.TabIndex = 25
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
        Me.btnPreklici.TabIndex = 78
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
        Me.btnPotrdi.TabIndex = 77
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
        Me.pnlSeznam.Controls.Add(Me.gridOkna)
        Me.pnlSeznam.Controls.Add(Me.btnBrisi)
        Me.pnlSeznam.Controls.Add(Me.btnNov)
        Me.pnlSeznam.Controls.Add(Me.btnUredi)
        Me.pnlSeznam.Controls.Add(Me.btnPreklici)
        Me.pnlSeznam.Controls.Add(Me.btnPotrdi)
        Me.pnlSeznam.Dock = System.Windows.Forms.DockStyle.Left
        Me.pnlSeznam.Location = New System.Drawing.Point(0, 0)
        Me.pnlSeznam.Name = "pnlSeznam"
        Me.pnlSeznam.Padding = New System.Windows.Forms.Padding(5, 18, 5, 5)
        Me.pnlSeznam.Size = New System.Drawing.Size(296, 673)
        Me.pnlSeznam.TabIndex = 3
        '
        'gridOkna
        '
        Me.gridOkna.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None
        Me.gridOkna.AllowEditing = False
        Me.gridOkna.BackColor = System.Drawing.Color.Transparent
        Me.gridOkna.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.None
        Me.gridOkna.ColumnInfo = "0,0,0,0,0,100,Columns:"
        Me.gridOkna.Dock = System.Windows.Forms.DockStyle.Top
        Me.gridOkna.ExtendLastCol = True
        Me.gridOkna.FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.None
        Me.gridOkna.Location = New System.Drawing.Point(5, 18)
        Me.gridOkna.Name = "gridOkna"
        Me.gridOkna.Rows.Count = 1
        Me.gridOkna.Rows.DefaultSize = 20
        Me.gridOkna.Rows.MinSize = 25
        Me.gridOkna.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.gridOkna.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
        Me.gridOkna.Size = New System.Drawing.Size(284, 391)
        Me.gridOkna.StyleInfo = resources.GetString("gridOkna.StyleInfo")
        Me.gridOkna.TabIndex = 80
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
        Me.btnBrisi.TabIndex = 29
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
        Me.btnNov.TabIndex = 28
        Me.btnNov.Text = "Dodaj"
        Me.btnNov.UseVisualStyleBackColor = False
        Me.btnNov.Visible = False
        '
        'cmDodaj
        '
        Me.cmDodaj.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.nmuNova, Me.mnuQair, Me.mnuPodvoji, Me.mnuShranjena})
        '
        'nmuNova
        '
        Me.nmuNova.Index = 0
        Me.nmuNova.Text = "Novo"
        '
        'mnuQair
        '
        Me.mnuQair.Index = 1
        Me.mnuQair.Text = "Qbiss Air"
        '
        'mnuPodvoji
        '
        Me.mnuPodvoji.Index = 2
        Me.mnuPodvoji.Text = "Podvoji"
        '
        'mnuShranjena
        '
        Me.mnuShranjena.Index = 3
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
        Me.btnUredi.TabIndex = 27
        Me.btnUredi.Text = "Spremeni"
        Me.btnUredi.UseVisualStyleBackColor = False
        Me.btnUredi.Visible = False
        '
        'cOkno
        '
        Me.Controls.Add(Me.pnlVsebina)
        Me.Controls.Add(Me.pnlSeznam)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Name = "cOkno"
        Me.Size = New System.Drawing.Size(841, 673)
        Me.pnlVsebina.ResumeLayout(False)
        Me.pnlPodatki.ResumeLayout(False)
        Me.pnlPodatki.PerformLayout()
        Me.pnlHeader.ResumeLayout(False)
        CType(Me.pnlSeznam, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlSeznam.ResumeLayout(False)
        CType(Me.gridOkna, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
