<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class cAnalizaStavba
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

    Friend WithEvents pnlZgoraj As System.Windows.Forms.Panel
    Friend WithEvents pnlVsebina As System.Windows.Forms.Panel
    Friend WithEvents lblZunanjiOvoj As BravoLor.cNaziv
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents imListCone As System.Windows.Forms.ImageList
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(cAnalizaStavba))
        Me.pnlZgoraj = New System.Windows.Forms.Panel()
        Me.pnlVsebina = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.cbPravilnik2014 = New System.Windows.Forms.CheckBox()
        Me.btnIzpis = New System.Windows.Forms.Button()
        Me.imListCone = New System.Windows.Forms.ImageList(Me.components)
        Me.imList = New System.Windows.Forms.ImageList(Me.components)
        Me.lblCheckKonstrukcije = New BravoLor.cNaziv()
        Me.CNaziv32 = New BravoLor.cNaziv()
        Me.CNaziv31 = New BravoLor.cNaziv()
        Me.CNaziv21 = New BravoLor.cNaziv()
        Me.lblSH_P = New BravoLor.cNaziv()
        Me.lblSH_D = New BravoLor.cNaziv()
        Me.lblCheckHlad = New BravoLor.cNaziv()
        Me.lblCheckToplota = New BravoLor.cNaziv()
        Me.lblST_D = New BravoLor.cNaziv()
        Me.lblST_P = New BravoLor.cNaziv()
        Me.CNaziv30 = New BravoLor.cNaziv()
        Me.CNaziv8 = New BravoLor.cNaziv()
        Me.lblUTM_P = New BravoLor.cNaziv()
        Me.CNaziv13 = New BravoLor.cNaziv()
        Me.lblUTM_D = New BravoLor.cNaziv()
        Me.lblCheckU = New BravoLor.cNaziv()
        Me.CNaziv20 = New BravoLor.cNaziv()
        Me.lblRabaH = New BravoLor.cNaziv()
        Me.txtRabaH = New BravoLor.cNaziv()
        Me.lblMocH = New BravoLor.cNaziv()
        Me.txtMocH = New BravoLor.cNaziv()
        Me.CNaziv10 = New BravoLor.cNaziv()
        Me.txtRabaH3 = New BravoLor.cNaziv()
        Me.txtRabaH2 = New BravoLor.cNaziv()
        Me.txtRabaO2 = New BravoLor.cNaziv()
        Me.txtMocH3 = New BravoLor.cNaziv()
        Me.txtRabaO3 = New BravoLor.cNaziv()
        Me.txtRabaO = New BravoLor.cNaziv()
        Me.lblRabaO = New BravoLor.cNaziv()
        Me.txtMocH2 = New BravoLor.cNaziv()
        Me.txtMocO2 = New BravoLor.cNaziv()
        Me.txtMocO3 = New BravoLor.cNaziv()
        Me.txtMocO = New BravoLor.cNaziv()
        Me.lblMocO = New BravoLor.cNaziv()
        Me.CNaziv7 = New BravoLor.cNaziv()
        Me.CNaziv9 = New BravoLor.cNaziv()
        Me.txtUSrednjiKorigiran = New BravoLor.cNaziv()
        Me.CNaziv5 = New BravoLor.cNaziv()
        Me.txtNamembnost = New BravoLor.cNaziv()
        Me.CNaziv3 = New BravoLor.cNaziv()
        Me.CNaziv1 = New BravoLor.cNaziv()
        Me.lblBivalnaPovrsina = New BravoLor.cNaziv()
        Me.txtz = New BravoLor.cNaziv()
        Me.txtBivalnaPovrsina = New BravoLor.cNaziv()
        Me.CNaziv2 = New BravoLor.cNaziv()
        Me.lblBrutoVolumen = New BravoLor.cNaziv()
        Me.txtFo = New BravoLor.cNaziv()
        Me.txtNetoVolumen = New BravoLor.cNaziv()
        Me.lblFo = New BravoLor.cNaziv()
        Me.lblPovrsinaOvoja = New BravoLor.cNaziv()
        Me.txtPovrsinaOvoja = New BravoLor.cNaziv()
        Me.lblZunanjiOvoj = New BravoLor.cNaziv()
        Me.pnlZgoraj.SuspendLayout()
        Me.pnlVsebina.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlZgoraj
        '
        Me.pnlZgoraj.BackColor = System.Drawing.Color.White
        Me.pnlZgoraj.Controls.Add(Me.lblZunanjiOvoj)
        Me.pnlZgoraj.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlZgoraj.Location = New System.Drawing.Point(0, 0)
        Me.pnlZgoraj.Name = "pnlZgoraj"
        Me.pnlZgoraj.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.pnlZgoraj.Size = New System.Drawing.Size(838, 21)
        Me.pnlZgoraj.TabIndex = 1
        '
        'pnlVsebina
        '
        Me.pnlVsebina.BackColor = System.Drawing.Color.White
        Me.pnlVsebina.Controls.Add(Me.Panel1)
        Me.pnlVsebina.Controls.Add(Me.cbPravilnik2014)
        Me.pnlVsebina.Controls.Add(Me.btnIzpis)
        Me.pnlVsebina.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlVsebina.Location = New System.Drawing.Point(0, 21)
        Me.pnlVsebina.Name = "pnlVsebina"
        Me.pnlVsebina.Padding = New System.Windows.Forms.Padding(5, 10, 5, 0)
        Me.pnlVsebina.Size = New System.Drawing.Size(838, 652)
        Me.pnlVsebina.TabIndex = 2
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.lblCheckKonstrukcije)
        Me.Panel1.Controls.Add(Me.CNaziv32)
        Me.Panel1.Controls.Add(Me.CNaziv31)
        Me.Panel1.Controls.Add(Me.CNaziv21)
        Me.Panel1.Controls.Add(Me.lblSH_P)
        Me.Panel1.Controls.Add(Me.lblSH_D)
        Me.Panel1.Controls.Add(Me.lblCheckHlad)
        Me.Panel1.Controls.Add(Me.lblCheckToplota)
        Me.Panel1.Controls.Add(Me.lblST_D)
        Me.Panel1.Controls.Add(Me.lblST_P)
        Me.Panel1.Controls.Add(Me.CNaziv30)
        Me.Panel1.Controls.Add(Me.CNaziv8)
        Me.Panel1.Controls.Add(Me.lblUTM_P)
        Me.Panel1.Controls.Add(Me.CNaziv13)
        Me.Panel1.Controls.Add(Me.lblUTM_D)
        Me.Panel1.Controls.Add(Me.lblCheckU)
        Me.Panel1.Controls.Add(Me.CNaziv20)
        Me.Panel1.Controls.Add(Me.lblRabaH)
        Me.Panel1.Controls.Add(Me.txtRabaH)
        Me.Panel1.Controls.Add(Me.lblMocH)
        Me.Panel1.Controls.Add(Me.txtMocH)
        Me.Panel1.Controls.Add(Me.CNaziv10)
        Me.Panel1.Controls.Add(Me.txtRabaH3)
        Me.Panel1.Controls.Add(Me.txtRabaH2)
        Me.Panel1.Controls.Add(Me.txtRabaO2)
        Me.Panel1.Controls.Add(Me.txtMocH3)
        Me.Panel1.Controls.Add(Me.txtRabaO3)
        Me.Panel1.Controls.Add(Me.txtRabaO)
        Me.Panel1.Controls.Add(Me.lblRabaO)
        Me.Panel1.Controls.Add(Me.txtMocH2)
        Me.Panel1.Controls.Add(Me.txtMocO2)
        Me.Panel1.Controls.Add(Me.txtMocO3)
        Me.Panel1.Controls.Add(Me.txtMocO)
        Me.Panel1.Controls.Add(Me.lblMocO)
        Me.Panel1.Controls.Add(Me.CNaziv7)
        Me.Panel1.Controls.Add(Me.CNaziv9)
        Me.Panel1.Controls.Add(Me.txtUSrednjiKorigiran)
        Me.Panel1.Controls.Add(Me.CNaziv5)
        Me.Panel1.Controls.Add(Me.txtNamembnost)
        Me.Panel1.Controls.Add(Me.CNaziv3)
        Me.Panel1.Controls.Add(Me.CNaziv1)
        Me.Panel1.Controls.Add(Me.lblBivalnaPovrsina)
        Me.Panel1.Controls.Add(Me.txtz)
        Me.Panel1.Controls.Add(Me.txtBivalnaPovrsina)
        Me.Panel1.Controls.Add(Me.CNaziv2)
        Me.Panel1.Controls.Add(Me.lblBrutoVolumen)
        Me.Panel1.Controls.Add(Me.txtFo)
        Me.Panel1.Controls.Add(Me.txtNetoVolumen)
        Me.Panel1.Controls.Add(Me.lblFo)
        Me.Panel1.Controls.Add(Me.lblPovrsinaOvoja)
        Me.Panel1.Controls.Add(Me.txtPovrsinaOvoja)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(5, 10)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(828, 609)
        Me.Panel1.TabIndex = 66
        '
        'cbPravilnik2014
        '
        Me.cbPravilnik2014.AutoSize = True
        Me.cbPravilnik2014.Location = New System.Drawing.Point(651, 628)
        Me.cbPravilnik2014.Name = "cbPravilnik2014"
        Me.cbPravilnik2014.Size = New System.Drawing.Size(185, 17)
        Me.cbPravilnik2014.TabIndex = 65
        Me.cbPravilnik2014.Text = "Kriteriji po pravilniku po letu 2014"
        Me.cbPravilnik2014.UseVisualStyleBackColor = True
        '
        'btnIzpis
        '
        Me.btnIzpis.BackColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.btnIzpis.FlatAppearance.BorderSize = 0
        Me.btnIzpis.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnIzpis.ForeColor = System.Drawing.Color.White
        Me.btnIzpis.Location = New System.Drawing.Point(5, 625)
        Me.btnIzpis.Name = "btnIzpis"
        Me.btnIzpis.Size = New System.Drawing.Size(120, 20)
        Me.btnIzpis.TabIndex = 64
        Me.btnIzpis.Text = "Izpis"
        Me.btnIzpis.UseVisualStyleBackColor = False
        '
        'imListCone
        '
        Me.imListCone.ImageStream = CType(resources.GetObject("imListCone.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imListCone.TransparentColor = System.Drawing.Color.Transparent
        Me.imListCone.Images.SetKeyName(0, "")
        Me.imListCone.Images.SetKeyName(1, "")
        Me.imListCone.Images.SetKeyName(2, "")
        '
        'imList
        '
        Me.imList.ImageStream = CType(resources.GetObject("imList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imList.TransparentColor = System.Drawing.Color.Transparent
        Me.imList.Images.SetKeyName(0, "")
        Me.imList.Images.SetKeyName(1, "check.png")
        Me.imList.Images.SetKeyName(2, "Closed.png")
        '
        'lblCheckKonstrukcije
        '
        Me.lblCheckKonstrukcije.BackColor = System.Drawing.Color.Transparent
        Me.lblCheckKonstrukcije.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblCheckKonstrukcije.ForeColor = System.Drawing.Color.White
        Me.lblCheckKonstrukcije.LabelFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblCheckKonstrukcije.LabelForeColor = System.Drawing.Color.DimGray
        Me.lblCheckKonstrukcije.LabelImage = Nothing
        Me.lblCheckKonstrukcije.LabelImageAlignment = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblCheckKonstrukcije.LabelLineColor = System.Drawing.Color.Silver
        Me.lblCheckKonstrukcije.LabelText = ""
        Me.lblCheckKonstrukcije.LabelTextAlignment = System.Drawing.ContentAlignment.BottomLeft
        Me.lblCheckKonstrukcije.Location = New System.Drawing.Point(596, 430)
        Me.lblCheckKonstrukcije.Name = "lblCheckKonstrukcije"
        Me.lblCheckKonstrukcije.Size = New System.Drawing.Size(110, 16)
        Me.lblCheckKonstrukcije.TabIndex = 199
        '
        'CNaziv32
        '
        Me.CNaziv32.BackColor = System.Drawing.Color.Transparent
        Me.CNaziv32.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CNaziv32.ForeColor = System.Drawing.Color.White
        Me.CNaziv32.LabelFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CNaziv32.LabelForeColor = System.Drawing.Color.DimGray
        Me.CNaziv32.LabelImage = Nothing
        Me.CNaziv32.LabelImageAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.CNaziv32.LabelLineColor = System.Drawing.Color.Silver
        Me.CNaziv32.LabelText = "Dovoljeno"
        Me.CNaziv32.LabelTextAlignment = System.Drawing.ContentAlignment.BottomLeft
        Me.CNaziv32.Location = New System.Drawing.Point(486, 406)
        Me.CNaziv32.Name = "CNaziv32"
        Me.CNaziv32.Size = New System.Drawing.Size(220, 16)
        Me.CNaziv32.TabIndex = 198
        '
        'CNaziv31
        '
        Me.CNaziv31.BackColor = System.Drawing.Color.Transparent
        Me.CNaziv31.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CNaziv31.ForeColor = System.Drawing.Color.White
        Me.CNaziv31.LabelFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CNaziv31.LabelForeColor = System.Drawing.Color.DimGray
        Me.CNaziv31.LabelImage = Nothing
        Me.CNaziv31.LabelImageAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.CNaziv31.LabelLineColor = System.Drawing.Color.Silver
        Me.CNaziv31.LabelText = "Po projektu"
        Me.CNaziv31.LabelTextAlignment = System.Drawing.ContentAlignment.BottomLeft
        Me.CNaziv31.Location = New System.Drawing.Point(376, 406)
        Me.CNaziv31.Name = "CNaziv31"
        Me.CNaziv31.Size = New System.Drawing.Size(110, 16)
        Me.CNaziv31.TabIndex = 197
        '
        'CNaziv21
        '
        Me.CNaziv21.BackColor = System.Drawing.Color.Transparent
        Me.CNaziv21.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CNaziv21.ForeColor = System.Drawing.Color.White
        Me.CNaziv21.LabelFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CNaziv21.LabelForeColor = System.Drawing.Color.DimGray
        Me.CNaziv21.LabelImage = Nothing
        Me.CNaziv21.LabelImageAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.CNaziv21.LabelLineColor = System.Drawing.Color.Silver
        Me.CNaziv21.LabelText = "Specifični letni potrebni hlad za hlajenje"
        Me.CNaziv21.LabelTextAlignment = System.Drawing.ContentAlignment.BottomLeft
        Me.CNaziv21.Location = New System.Drawing.Point(0, 502)
        Me.CNaziv21.Name = "CNaziv21"
        Me.CNaziv21.Size = New System.Drawing.Size(376, 16)
        Me.CNaziv21.TabIndex = 188
        '
        'lblSH_P
        '
        Me.lblSH_P.BackColor = System.Drawing.Color.Transparent
        Me.lblSH_P.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblSH_P.ForeColor = System.Drawing.Color.White
        Me.lblSH_P.LabelFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblSH_P.LabelForeColor = System.Drawing.Color.DimGray
        Me.lblSH_P.LabelImage = Nothing
        Me.lblSH_P.LabelImageAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.lblSH_P.LabelLineColor = System.Drawing.Color.Silver
        Me.lblSH_P.LabelText = "0000"
        Me.lblSH_P.LabelTextAlignment = System.Drawing.ContentAlignment.BottomLeft
        Me.lblSH_P.Location = New System.Drawing.Point(376, 502)
        Me.lblSH_P.Name = "lblSH_P"
        Me.lblSH_P.Size = New System.Drawing.Size(110, 16)
        Me.lblSH_P.TabIndex = 190
        '
        'lblSH_D
        '
        Me.lblSH_D.BackColor = System.Drawing.Color.Transparent
        Me.lblSH_D.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblSH_D.ForeColor = System.Drawing.Color.White
        Me.lblSH_D.LabelFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblSH_D.LabelForeColor = System.Drawing.Color.DimGray
        Me.lblSH_D.LabelImage = Nothing
        Me.lblSH_D.LabelImageAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.lblSH_D.LabelLineColor = System.Drawing.Color.Silver
        Me.lblSH_D.LabelText = "0000"
        Me.lblSH_D.LabelTextAlignment = System.Drawing.ContentAlignment.BottomLeft
        Me.lblSH_D.Location = New System.Drawing.Point(486, 502)
        Me.lblSH_D.Name = "lblSH_D"
        Me.lblSH_D.Size = New System.Drawing.Size(110, 16)
        Me.lblSH_D.TabIndex = 193
        '
        'lblCheckHlad
        '
        Me.lblCheckHlad.BackColor = System.Drawing.Color.Transparent
        Me.lblCheckHlad.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblCheckHlad.ForeColor = System.Drawing.Color.White
        Me.lblCheckHlad.LabelFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblCheckHlad.LabelForeColor = System.Drawing.Color.DimGray
        Me.lblCheckHlad.LabelImage = Nothing
        Me.lblCheckHlad.LabelImageAlignment = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblCheckHlad.LabelLineColor = System.Drawing.Color.Silver
        Me.lblCheckHlad.LabelText = ""
        Me.lblCheckHlad.LabelTextAlignment = System.Drawing.ContentAlignment.BottomLeft
        Me.lblCheckHlad.Location = New System.Drawing.Point(596, 502)
        Me.lblCheckHlad.Name = "lblCheckHlad"
        Me.lblCheckHlad.Size = New System.Drawing.Size(110, 16)
        Me.lblCheckHlad.TabIndex = 196
        '
        'lblCheckToplota
        '
        Me.lblCheckToplota.BackColor = System.Drawing.Color.Transparent
        Me.lblCheckToplota.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblCheckToplota.ForeColor = System.Drawing.Color.White
        Me.lblCheckToplota.LabelFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblCheckToplota.LabelForeColor = System.Drawing.Color.DimGray
        Me.lblCheckToplota.LabelImage = Nothing
        Me.lblCheckToplota.LabelImageAlignment = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblCheckToplota.LabelLineColor = System.Drawing.Color.Silver
        Me.lblCheckToplota.LabelText = ""
        Me.lblCheckToplota.LabelTextAlignment = System.Drawing.ContentAlignment.BottomLeft
        Me.lblCheckToplota.Location = New System.Drawing.Point(596, 478)
        Me.lblCheckToplota.Name = "lblCheckToplota"
        Me.lblCheckToplota.Size = New System.Drawing.Size(110, 16)
        Me.lblCheckToplota.TabIndex = 195
        '
        'lblST_D
        '
        Me.lblST_D.BackColor = System.Drawing.Color.Transparent
        Me.lblST_D.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblST_D.ForeColor = System.Drawing.Color.White
        Me.lblST_D.LabelFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblST_D.LabelForeColor = System.Drawing.Color.DimGray
        Me.lblST_D.LabelImage = Nothing
        Me.lblST_D.LabelImageAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.lblST_D.LabelLineColor = System.Drawing.Color.Silver
        Me.lblST_D.LabelText = "0000"
        Me.lblST_D.LabelTextAlignment = System.Drawing.ContentAlignment.BottomLeft
        Me.lblST_D.Location = New System.Drawing.Point(486, 478)
        Me.lblST_D.Name = "lblST_D"
        Me.lblST_D.Size = New System.Drawing.Size(110, 16)
        Me.lblST_D.TabIndex = 194
        '
        'lblST_P
        '
        Me.lblST_P.BackColor = System.Drawing.Color.Transparent
        Me.lblST_P.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblST_P.ForeColor = System.Drawing.Color.White
        Me.lblST_P.LabelFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblST_P.LabelForeColor = System.Drawing.Color.DimGray
        Me.lblST_P.LabelImage = Nothing
        Me.lblST_P.LabelImageAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.lblST_P.LabelLineColor = System.Drawing.Color.Silver
        Me.lblST_P.LabelText = "0000"
        Me.lblST_P.LabelTextAlignment = System.Drawing.ContentAlignment.BottomLeft
        Me.lblST_P.Location = New System.Drawing.Point(376, 478)
        Me.lblST_P.Name = "lblST_P"
        Me.lblST_P.Size = New System.Drawing.Size(110, 16)
        Me.lblST_P.TabIndex = 189
        '
        'CNaziv30
        '
        Me.CNaziv30.BackColor = System.Drawing.Color.Transparent
        Me.CNaziv30.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CNaziv30.ForeColor = System.Drawing.Color.White
        Me.CNaziv30.LabelFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CNaziv30.LabelForeColor = System.Drawing.Color.DimGray
        Me.CNaziv30.LabelImage = Nothing
        Me.CNaziv30.LabelImageAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.CNaziv30.LabelLineColor = System.Drawing.Color.Silver
        Me.CNaziv30.LabelText = "Specifična letna potrebna toplota za ogrevanje"
        Me.CNaziv30.LabelTextAlignment = System.Drawing.ContentAlignment.BottomLeft
        Me.CNaziv30.Location = New System.Drawing.Point(0, 478)
        Me.CNaziv30.Name = "CNaziv30"
        Me.CNaziv30.Size = New System.Drawing.Size(376, 16)
        Me.CNaziv30.TabIndex = 187
        '
        'CNaziv8
        '
        Me.CNaziv8.BackColor = System.Drawing.Color.Transparent
        Me.CNaziv8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CNaziv8.ForeColor = System.Drawing.Color.White
        Me.CNaziv8.LabelFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CNaziv8.LabelForeColor = System.Drawing.Color.DimGray
        Me.CNaziv8.LabelImage = Nothing
        Me.CNaziv8.LabelImageAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.CNaziv8.LabelLineColor = System.Drawing.Color.Silver
        Me.CNaziv8.LabelText = "Količnik specifičnih transmisijskih toplotnih izgub z toplotnimi mostovi (H't)"
        Me.CNaziv8.LabelTextAlignment = System.Drawing.ContentAlignment.BottomLeft
        Me.CNaziv8.Location = New System.Drawing.Point(0, 454)
        Me.CNaziv8.Name = "CNaziv8"
        Me.CNaziv8.Size = New System.Drawing.Size(376, 16)
        Me.CNaziv8.TabIndex = 177
        '
        'lblUTM_P
        '
        Me.lblUTM_P.BackColor = System.Drawing.Color.Transparent
        Me.lblUTM_P.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblUTM_P.ForeColor = System.Drawing.Color.White
        Me.lblUTM_P.LabelFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblUTM_P.LabelForeColor = System.Drawing.Color.DimGray
        Me.lblUTM_P.LabelImage = Nothing
        Me.lblUTM_P.LabelImageAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.lblUTM_P.LabelLineColor = System.Drawing.Color.Silver
        Me.lblUTM_P.LabelText = "0000"
        Me.lblUTM_P.LabelTextAlignment = System.Drawing.ContentAlignment.BottomLeft
        Me.lblUTM_P.Location = New System.Drawing.Point(376, 454)
        Me.lblUTM_P.Name = "lblUTM_P"
        Me.lblUTM_P.Size = New System.Drawing.Size(110, 16)
        Me.lblUTM_P.TabIndex = 179
        '
        'CNaziv13
        '
        Me.CNaziv13.BackColor = System.Drawing.Color.Transparent
        Me.CNaziv13.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CNaziv13.ForeColor = System.Drawing.Color.White
        Me.CNaziv13.LabelFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CNaziv13.LabelForeColor = System.Drawing.Color.DimGray
        Me.CNaziv13.LabelImage = Nothing
        Me.CNaziv13.LabelImageAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.CNaziv13.LabelLineColor = System.Drawing.Color.Silver
        Me.CNaziv13.LabelText = "Ustreznost"
        Me.CNaziv13.LabelTextAlignment = System.Drawing.ContentAlignment.BottomLeft
        Me.CNaziv13.Location = New System.Drawing.Point(0, 406)
        Me.CNaziv13.Name = "CNaziv13"
        Me.CNaziv13.Size = New System.Drawing.Size(379, 16)
        Me.CNaziv13.TabIndex = 186
        '
        'lblUTM_D
        '
        Me.lblUTM_D.BackColor = System.Drawing.Color.Transparent
        Me.lblUTM_D.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblUTM_D.ForeColor = System.Drawing.Color.White
        Me.lblUTM_D.LabelFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblUTM_D.LabelForeColor = System.Drawing.Color.DimGray
        Me.lblUTM_D.LabelImage = Nothing
        Me.lblUTM_D.LabelImageAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.lblUTM_D.LabelLineColor = System.Drawing.Color.Silver
        Me.lblUTM_D.LabelText = "0000"
        Me.lblUTM_D.LabelTextAlignment = System.Drawing.ContentAlignment.BottomLeft
        Me.lblUTM_D.Location = New System.Drawing.Point(486, 454)
        Me.lblUTM_D.Name = "lblUTM_D"
        Me.lblUTM_D.Size = New System.Drawing.Size(110, 16)
        Me.lblUTM_D.TabIndex = 182
        '
        'lblCheckU
        '
        Me.lblCheckU.BackColor = System.Drawing.Color.Transparent
        Me.lblCheckU.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblCheckU.ForeColor = System.Drawing.Color.White
        Me.lblCheckU.LabelFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblCheckU.LabelForeColor = System.Drawing.Color.DimGray
        Me.lblCheckU.LabelImage = Nothing
        Me.lblCheckU.LabelImageAlignment = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblCheckU.LabelLineColor = System.Drawing.Color.Silver
        Me.lblCheckU.LabelText = ""
        Me.lblCheckU.LabelTextAlignment = System.Drawing.ContentAlignment.BottomLeft
        Me.lblCheckU.Location = New System.Drawing.Point(596, 454)
        Me.lblCheckU.Name = "lblCheckU"
        Me.lblCheckU.Size = New System.Drawing.Size(110, 16)
        Me.lblCheckU.TabIndex = 185
        '
        'CNaziv20
        '
        Me.CNaziv20.BackColor = System.Drawing.Color.Transparent
        Me.CNaziv20.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CNaziv20.ForeColor = System.Drawing.Color.White
        Me.CNaziv20.LabelFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CNaziv20.LabelForeColor = System.Drawing.Color.DimGray
        Me.CNaziv20.LabelImage = Nothing
        Me.CNaziv20.LabelImageAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.CNaziv20.LabelLineColor = System.Drawing.Color.Silver
        Me.CNaziv20.LabelText = "Gradbene konstrukcije ustrezajo zahtevam"
        Me.CNaziv20.LabelTextAlignment = System.Drawing.ContentAlignment.BottomLeft
        Me.CNaziv20.Location = New System.Drawing.Point(0, 430)
        Me.CNaziv20.Name = "CNaziv20"
        Me.CNaziv20.Size = New System.Drawing.Size(621, 16)
        Me.CNaziv20.TabIndex = 176
        '
        'lblRabaH
        '
        Me.lblRabaH.BackColor = System.Drawing.Color.Transparent
        Me.lblRabaH.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblRabaH.ForeColor = System.Drawing.Color.White
        Me.lblRabaH.LabelFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblRabaH.LabelForeColor = System.Drawing.Color.DimGray
        Me.lblRabaH.LabelImage = Nothing
        Me.lblRabaH.LabelImageAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.lblRabaH.LabelLineColor = System.Drawing.Color.Silver
        Me.lblRabaH.LabelText = "Hladilna toplota (QNC)"
        Me.lblRabaH.LabelTextAlignment = System.Drawing.ContentAlignment.BottomLeft
        Me.lblRabaH.Location = New System.Drawing.Point(0, 370)
        Me.lblRabaH.Name = "lblRabaH"
        Me.lblRabaH.Size = New System.Drawing.Size(376, 16)
        Me.lblRabaH.TabIndex = 150
        '
        'txtRabaH
        '
        Me.txtRabaH.BackColor = System.Drawing.Color.Transparent
        Me.txtRabaH.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtRabaH.ForeColor = System.Drawing.Color.White
        Me.txtRabaH.LabelFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtRabaH.LabelForeColor = System.Drawing.Color.DimGray
        Me.txtRabaH.LabelImage = Nothing
        Me.txtRabaH.LabelImageAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.txtRabaH.LabelLineColor = System.Drawing.Color.Silver
        Me.txtRabaH.LabelText = "0000"
        Me.txtRabaH.LabelTextAlignment = System.Drawing.ContentAlignment.BottomLeft
        Me.txtRabaH.Location = New System.Drawing.Point(376, 370)
        Me.txtRabaH.Name = "txtRabaH"
        Me.txtRabaH.Size = New System.Drawing.Size(110, 16)
        Me.txtRabaH.TabIndex = 154
        '
        'lblMocH
        '
        Me.lblMocH.BackColor = System.Drawing.Color.White
        Me.lblMocH.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblMocH.ForeColor = System.Drawing.Color.White
        Me.lblMocH.LabelFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblMocH.LabelForeColor = System.Drawing.Color.DimGray
        Me.lblMocH.LabelImage = Nothing
        Me.lblMocH.LabelImageAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.lblMocH.LabelLineColor = System.Drawing.Color.Silver
        Me.lblMocH.LabelText = "Informativna hladilna obremenitev"
        Me.lblMocH.LabelTextAlignment = System.Drawing.ContentAlignment.BottomLeft
        Me.lblMocH.Location = New System.Drawing.Point(0, 286)
        Me.lblMocH.Name = "lblMocH"
        Me.lblMocH.Size = New System.Drawing.Size(376, 16)
        Me.lblMocH.TabIndex = 148
        '
        'txtMocH
        '
        Me.txtMocH.BackColor = System.Drawing.Color.Transparent
        Me.txtMocH.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtMocH.ForeColor = System.Drawing.Color.White
        Me.txtMocH.LabelFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtMocH.LabelForeColor = System.Drawing.Color.DimGray
        Me.txtMocH.LabelImage = Nothing
        Me.txtMocH.LabelImageAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.txtMocH.LabelLineColor = System.Drawing.Color.Silver
        Me.txtMocH.LabelText = "0000"
        Me.txtMocH.LabelTextAlignment = System.Drawing.ContentAlignment.BottomLeft
        Me.txtMocH.Location = New System.Drawing.Point(376, 286)
        Me.txtMocH.Name = "txtMocH"
        Me.txtMocH.Size = New System.Drawing.Size(110, 16)
        Me.txtMocH.TabIndex = 152
        '
        'CNaziv10
        '
        Me.CNaziv10.BackColor = System.Drawing.Color.Transparent
        Me.CNaziv10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CNaziv10.ForeColor = System.Drawing.Color.White
        Me.CNaziv10.LabelFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CNaziv10.LabelForeColor = System.Drawing.Color.DimGray
        Me.CNaziv10.LabelImage = Nothing
        Me.CNaziv10.LabelImageAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.CNaziv10.LabelLineColor = System.Drawing.Color.Silver
        Me.CNaziv10.LabelText = "Letna potrebna toplota za ogrevanje/hlajenje"
        Me.CNaziv10.LabelTextAlignment = System.Drawing.ContentAlignment.BottomLeft
        Me.CNaziv10.Location = New System.Drawing.Point(0, 322)
        Me.CNaziv10.Name = "CNaziv10"
        Me.CNaziv10.Size = New System.Drawing.Size(707, 16)
        Me.CNaziv10.TabIndex = 175
        '
        'txtRabaH3
        '
        Me.txtRabaH3.BackColor = System.Drawing.Color.Transparent
        Me.txtRabaH3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtRabaH3.ForeColor = System.Drawing.Color.White
        Me.txtRabaH3.LabelFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtRabaH3.LabelForeColor = System.Drawing.Color.DimGray
        Me.txtRabaH3.LabelImage = Nothing
        Me.txtRabaH3.LabelImageAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.txtRabaH3.LabelLineColor = System.Drawing.Color.Silver
        Me.txtRabaH3.LabelText = "0000"
        Me.txtRabaH3.LabelTextAlignment = System.Drawing.ContentAlignment.BottomLeft
        Me.txtRabaH3.Location = New System.Drawing.Point(596, 370)
        Me.txtRabaH3.Name = "txtRabaH3"
        Me.txtRabaH3.Size = New System.Drawing.Size(110, 16)
        Me.txtRabaH3.TabIndex = 163
        '
        'txtRabaH2
        '
        Me.txtRabaH2.BackColor = System.Drawing.Color.Transparent
        Me.txtRabaH2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtRabaH2.ForeColor = System.Drawing.Color.White
        Me.txtRabaH2.LabelFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtRabaH2.LabelForeColor = System.Drawing.Color.DimGray
        Me.txtRabaH2.LabelImage = Nothing
        Me.txtRabaH2.LabelImageAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.txtRabaH2.LabelLineColor = System.Drawing.Color.Silver
        Me.txtRabaH2.LabelText = "0000"
        Me.txtRabaH2.LabelTextAlignment = System.Drawing.ContentAlignment.BottomLeft
        Me.txtRabaH2.Location = New System.Drawing.Point(486, 370)
        Me.txtRabaH2.Name = "txtRabaH2"
        Me.txtRabaH2.Size = New System.Drawing.Size(110, 16)
        Me.txtRabaH2.TabIndex = 170
        '
        'txtRabaO2
        '
        Me.txtRabaO2.BackColor = System.Drawing.Color.Transparent
        Me.txtRabaO2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtRabaO2.ForeColor = System.Drawing.Color.White
        Me.txtRabaO2.LabelFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtRabaO2.LabelForeColor = System.Drawing.Color.DimGray
        Me.txtRabaO2.LabelImage = Nothing
        Me.txtRabaO2.LabelImageAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.txtRabaO2.LabelLineColor = System.Drawing.Color.Silver
        Me.txtRabaO2.LabelText = "0000"
        Me.txtRabaO2.LabelTextAlignment = System.Drawing.ContentAlignment.BottomLeft
        Me.txtRabaO2.Location = New System.Drawing.Point(486, 346)
        Me.txtRabaO2.Name = "txtRabaO2"
        Me.txtRabaO2.Size = New System.Drawing.Size(110, 16)
        Me.txtRabaO2.TabIndex = 169
        '
        'txtMocH3
        '
        Me.txtMocH3.BackColor = System.Drawing.Color.Transparent
        Me.txtMocH3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtMocH3.ForeColor = System.Drawing.Color.White
        Me.txtMocH3.LabelFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtMocH3.LabelForeColor = System.Drawing.Color.DimGray
        Me.txtMocH3.LabelImage = Nothing
        Me.txtMocH3.LabelImageAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.txtMocH3.LabelLineColor = System.Drawing.Color.Silver
        Me.txtMocH3.LabelText = "0000"
        Me.txtMocH3.LabelTextAlignment = System.Drawing.ContentAlignment.BottomLeft
        Me.txtMocH3.Location = New System.Drawing.Point(596, 286)
        Me.txtMocH3.Name = "txtMocH3"
        Me.txtMocH3.Size = New System.Drawing.Size(110, 16)
        Me.txtMocH3.TabIndex = 165
        '
        'txtRabaO3
        '
        Me.txtRabaO3.BackColor = System.Drawing.Color.Transparent
        Me.txtRabaO3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtRabaO3.ForeColor = System.Drawing.Color.White
        Me.txtRabaO3.LabelFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtRabaO3.LabelForeColor = System.Drawing.Color.DimGray
        Me.txtRabaO3.LabelImage = Nothing
        Me.txtRabaO3.LabelImageAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.txtRabaO3.LabelLineColor = System.Drawing.Color.Silver
        Me.txtRabaO3.LabelText = "0000"
        Me.txtRabaO3.LabelTextAlignment = System.Drawing.ContentAlignment.BottomLeft
        Me.txtRabaO3.Location = New System.Drawing.Point(596, 346)
        Me.txtRabaO3.Name = "txtRabaO3"
        Me.txtRabaO3.Size = New System.Drawing.Size(110, 16)
        Me.txtRabaO3.TabIndex = 164
        '
        'txtRabaO
        '
        Me.txtRabaO.BackColor = System.Drawing.Color.Transparent
        Me.txtRabaO.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtRabaO.ForeColor = System.Drawing.Color.White
        Me.txtRabaO.LabelFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtRabaO.LabelForeColor = System.Drawing.Color.DimGray
        Me.txtRabaO.LabelImage = Nothing
        Me.txtRabaO.LabelImageAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.txtRabaO.LabelLineColor = System.Drawing.Color.Silver
        Me.txtRabaO.LabelText = "0000"
        Me.txtRabaO.LabelTextAlignment = System.Drawing.ContentAlignment.BottomLeft
        Me.txtRabaO.Location = New System.Drawing.Point(376, 346)
        Me.txtRabaO.Name = "txtRabaO"
        Me.txtRabaO.Size = New System.Drawing.Size(110, 16)
        Me.txtRabaO.TabIndex = 153
        '
        'lblRabaO
        '
        Me.lblRabaO.BackColor = System.Drawing.Color.Transparent
        Me.lblRabaO.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblRabaO.ForeColor = System.Drawing.Color.White
        Me.lblRabaO.LabelFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblRabaO.LabelForeColor = System.Drawing.Color.DimGray
        Me.lblRabaO.LabelImage = Nothing
        Me.lblRabaO.LabelImageAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.lblRabaO.LabelLineColor = System.Drawing.Color.Silver
        Me.lblRabaO.LabelText = "Toplota za gretje (QNH)"
        Me.lblRabaO.LabelTextAlignment = System.Drawing.ContentAlignment.BottomLeft
        Me.lblRabaO.Location = New System.Drawing.Point(0, 346)
        Me.lblRabaO.Name = "lblRabaO"
        Me.lblRabaO.Size = New System.Drawing.Size(376, 16)
        Me.lblRabaO.TabIndex = 149
        '
        'txtMocH2
        '
        Me.txtMocH2.BackColor = System.Drawing.Color.Transparent
        Me.txtMocH2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtMocH2.ForeColor = System.Drawing.Color.White
        Me.txtMocH2.LabelFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtMocH2.LabelForeColor = System.Drawing.Color.DimGray
        Me.txtMocH2.LabelImage = Nothing
        Me.txtMocH2.LabelImageAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.txtMocH2.LabelLineColor = System.Drawing.Color.Silver
        Me.txtMocH2.LabelText = "0000"
        Me.txtMocH2.LabelTextAlignment = System.Drawing.ContentAlignment.BottomLeft
        Me.txtMocH2.Location = New System.Drawing.Point(486, 286)
        Me.txtMocH2.Name = "txtMocH2"
        Me.txtMocH2.Size = New System.Drawing.Size(110, 16)
        Me.txtMocH2.TabIndex = 171
        '
        'txtMocO2
        '
        Me.txtMocO2.BackColor = System.Drawing.Color.White
        Me.txtMocO2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtMocO2.ForeColor = System.Drawing.Color.White
        Me.txtMocO2.LabelFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtMocO2.LabelForeColor = System.Drawing.Color.DimGray
        Me.txtMocO2.LabelImage = Nothing
        Me.txtMocO2.LabelImageAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.txtMocO2.LabelLineColor = System.Drawing.Color.Silver
        Me.txtMocO2.LabelText = "0000"
        Me.txtMocO2.LabelTextAlignment = System.Drawing.ContentAlignment.BottomLeft
        Me.txtMocO2.Location = New System.Drawing.Point(486, 262)
        Me.txtMocO2.Name = "txtMocO2"
        Me.txtMocO2.Size = New System.Drawing.Size(110, 16)
        Me.txtMocO2.TabIndex = 158
        '
        'txtMocO3
        '
        Me.txtMocO3.BackColor = System.Drawing.Color.White
        Me.txtMocO3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtMocO3.ForeColor = System.Drawing.Color.White
        Me.txtMocO3.LabelFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtMocO3.LabelForeColor = System.Drawing.Color.DimGray
        Me.txtMocO3.LabelImage = Nothing
        Me.txtMocO3.LabelImageAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.txtMocO3.LabelLineColor = System.Drawing.Color.Silver
        Me.txtMocO3.LabelText = "0000"
        Me.txtMocO3.LabelTextAlignment = System.Drawing.ContentAlignment.BottomLeft
        Me.txtMocO3.Location = New System.Drawing.Point(596, 262)
        Me.txtMocO3.Name = "txtMocO3"
        Me.txtMocO3.Size = New System.Drawing.Size(110, 16)
        Me.txtMocO3.TabIndex = 156
        '
        'txtMocO
        '
        Me.txtMocO.BackColor = System.Drawing.Color.White
        Me.txtMocO.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtMocO.ForeColor = System.Drawing.Color.White
        Me.txtMocO.LabelFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtMocO.LabelForeColor = System.Drawing.Color.DimGray
        Me.txtMocO.LabelImage = Nothing
        Me.txtMocO.LabelImageAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.txtMocO.LabelLineColor = System.Drawing.Color.Silver
        Me.txtMocO.LabelText = "0000"
        Me.txtMocO.LabelTextAlignment = System.Drawing.ContentAlignment.BottomLeft
        Me.txtMocO.Location = New System.Drawing.Point(376, 262)
        Me.txtMocO.Name = "txtMocO"
        Me.txtMocO.Size = New System.Drawing.Size(110, 16)
        Me.txtMocO.TabIndex = 151
        '
        'lblMocO
        '
        Me.lblMocO.BackColor = System.Drawing.Color.White
        Me.lblMocO.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblMocO.ForeColor = System.Drawing.Color.White
        Me.lblMocO.LabelFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblMocO.LabelForeColor = System.Drawing.Color.DimGray
        Me.lblMocO.LabelImage = Nothing
        Me.lblMocO.LabelImageAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.lblMocO.LabelLineColor = System.Drawing.Color.Silver
        Me.lblMocO.LabelText = "Informativna toplotna obremenitev"
        Me.lblMocO.LabelTextAlignment = System.Drawing.ContentAlignment.BottomLeft
        Me.lblMocO.Location = New System.Drawing.Point(0, 262)
        Me.lblMocO.Name = "lblMocO"
        Me.lblMocO.Size = New System.Drawing.Size(376, 16)
        Me.lblMocO.TabIndex = 147
        '
        'CNaziv7
        '
        Me.CNaziv7.BackColor = System.Drawing.Color.Transparent
        Me.CNaziv7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CNaziv7.ForeColor = System.Drawing.Color.White
        Me.CNaziv7.LabelFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CNaziv7.LabelForeColor = System.Drawing.Color.DimGray
        Me.CNaziv7.LabelImage = Nothing
        Me.CNaziv7.LabelImageAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.CNaziv7.LabelLineColor = System.Drawing.Color.Silver
        Me.CNaziv7.LabelText = "Informativna moč ogrevanja/hlajenja"
        Me.CNaziv7.LabelTextAlignment = System.Drawing.ContentAlignment.BottomLeft
        Me.CNaziv7.Location = New System.Drawing.Point(0, 238)
        Me.CNaziv7.Name = "CNaziv7"
        Me.CNaziv7.Size = New System.Drawing.Size(707, 16)
        Me.CNaziv7.TabIndex = 146
        '
        'CNaziv9
        '
        Me.CNaziv9.BackColor = System.Drawing.Color.Transparent
        Me.CNaziv9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CNaziv9.ForeColor = System.Drawing.Color.White
        Me.CNaziv9.LabelFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CNaziv9.LabelForeColor = System.Drawing.Color.DimGray
        Me.CNaziv9.LabelImage = Nothing
        Me.CNaziv9.LabelImageAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.CNaziv9.LabelLineColor = System.Drawing.Color.Silver
        Me.CNaziv9.LabelText = "Količnik specifičnih transmisijskih toplotnih izgub z toplotnimi mostovi (H't)"
        Me.CNaziv9.LabelTextAlignment = System.Drawing.ContentAlignment.BottomLeft
        Me.CNaziv9.Location = New System.Drawing.Point(0, 202)
        Me.CNaziv9.Name = "CNaziv9"
        Me.CNaziv9.Size = New System.Drawing.Size(376, 16)
        Me.CNaziv9.TabIndex = 143
        '
        'txtUSrednjiKorigiran
        '
        Me.txtUSrednjiKorigiran.BackColor = System.Drawing.Color.Transparent
        Me.txtUSrednjiKorigiran.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtUSrednjiKorigiran.ForeColor = System.Drawing.Color.White
        Me.txtUSrednjiKorigiran.LabelFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtUSrednjiKorigiran.LabelForeColor = System.Drawing.Color.DimGray
        Me.txtUSrednjiKorigiran.LabelImage = Nothing
        Me.txtUSrednjiKorigiran.LabelImageAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.txtUSrednjiKorigiran.LabelLineColor = System.Drawing.Color.Silver
        Me.txtUSrednjiKorigiran.LabelText = "0000"
        Me.txtUSrednjiKorigiran.LabelTextAlignment = System.Drawing.ContentAlignment.BottomLeft
        Me.txtUSrednjiKorigiran.Location = New System.Drawing.Point(376, 202)
        Me.txtUSrednjiKorigiran.Name = "txtUSrednjiKorigiran"
        Me.txtUSrednjiKorigiran.Size = New System.Drawing.Size(330, 16)
        Me.txtUSrednjiKorigiran.TabIndex = 144
        '
        'CNaziv5
        '
        Me.CNaziv5.BackColor = System.Drawing.Color.Transparent
        Me.CNaziv5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CNaziv5.ForeColor = System.Drawing.Color.White
        Me.CNaziv5.LabelFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CNaziv5.LabelForeColor = System.Drawing.Color.DimGray
        Me.CNaziv5.LabelImage = Nothing
        Me.CNaziv5.LabelImageAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.CNaziv5.LabelLineColor = System.Drawing.Color.Silver
        Me.CNaziv5.LabelText = "Transmisijske toplotne izgube"
        Me.CNaziv5.LabelTextAlignment = System.Drawing.ContentAlignment.BottomLeft
        Me.CNaziv5.Location = New System.Drawing.Point(0, 180)
        Me.CNaziv5.Name = "CNaziv5"
        Me.CNaziv5.Size = New System.Drawing.Size(707, 16)
        Me.CNaziv5.TabIndex = 142
        '
        'txtNamembnost
        '
        Me.txtNamembnost.BackColor = System.Drawing.Color.Transparent
        Me.txtNamembnost.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtNamembnost.ForeColor = System.Drawing.Color.White
        Me.txtNamembnost.LabelFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtNamembnost.LabelForeColor = System.Drawing.Color.DimGray
        Me.txtNamembnost.LabelImage = Nothing
        Me.txtNamembnost.LabelImageAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.txtNamembnost.LabelLineColor = System.Drawing.Color.Silver
        Me.txtNamembnost.LabelText = ""
        Me.txtNamembnost.LabelTextAlignment = System.Drawing.ContentAlignment.BottomLeft
        Me.txtNamembnost.Location = New System.Drawing.Point(376, 144)
        Me.txtNamembnost.Name = "txtNamembnost"
        Me.txtNamembnost.Size = New System.Drawing.Size(330, 16)
        Me.txtNamembnost.TabIndex = 141
        '
        'CNaziv3
        '
        Me.CNaziv3.BackColor = System.Drawing.Color.Transparent
        Me.CNaziv3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CNaziv3.ForeColor = System.Drawing.Color.White
        Me.CNaziv3.LabelFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CNaziv3.LabelForeColor = System.Drawing.Color.DimGray
        Me.CNaziv3.LabelImage = Nothing
        Me.CNaziv3.LabelImageAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.CNaziv3.LabelLineColor = System.Drawing.Color.Silver
        Me.CNaziv3.LabelText = "Namembnost"
        Me.CNaziv3.LabelTextAlignment = System.Drawing.ContentAlignment.BottomLeft
        Me.CNaziv3.Location = New System.Drawing.Point(0, 144)
        Me.CNaziv3.Name = "CNaziv3"
        Me.CNaziv3.Size = New System.Drawing.Size(376, 16)
        Me.CNaziv3.TabIndex = 140
        '
        'CNaziv1
        '
        Me.CNaziv1.BackColor = System.Drawing.Color.Transparent
        Me.CNaziv1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CNaziv1.ForeColor = System.Drawing.Color.White
        Me.CNaziv1.LabelFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CNaziv1.LabelForeColor = System.Drawing.Color.DimGray
        Me.CNaziv1.LabelImage = Nothing
        Me.CNaziv1.LabelImageAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.CNaziv1.LabelLineColor = System.Drawing.Color.Silver
        Me.CNaziv1.LabelText = "Splošni podatki"
        Me.CNaziv1.LabelTextAlignment = System.Drawing.ContentAlignment.BottomLeft
        Me.CNaziv1.Location = New System.Drawing.Point(0, 0)
        Me.CNaziv1.Name = "CNaziv1"
        Me.CNaziv1.Size = New System.Drawing.Size(707, 16)
        Me.CNaziv1.TabIndex = 112
        '
        'lblBivalnaPovrsina
        '
        Me.lblBivalnaPovrsina.BackColor = System.Drawing.Color.Transparent
        Me.lblBivalnaPovrsina.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblBivalnaPovrsina.ForeColor = System.Drawing.Color.White
        Me.lblBivalnaPovrsina.LabelFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblBivalnaPovrsina.LabelForeColor = System.Drawing.Color.DimGray
        Me.lblBivalnaPovrsina.LabelImage = Nothing
        Me.lblBivalnaPovrsina.LabelImageAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.lblBivalnaPovrsina.LabelLineColor = System.Drawing.Color.Silver
        Me.lblBivalnaPovrsina.LabelText = "Uporabna površina"
        Me.lblBivalnaPovrsina.LabelTextAlignment = System.Drawing.ContentAlignment.BottomLeft
        Me.lblBivalnaPovrsina.Location = New System.Drawing.Point(0, 24)
        Me.lblBivalnaPovrsina.Name = "lblBivalnaPovrsina"
        Me.lblBivalnaPovrsina.Size = New System.Drawing.Size(376, 16)
        Me.lblBivalnaPovrsina.TabIndex = 127
        '
        'txtz
        '
        Me.txtz.BackColor = System.Drawing.Color.Transparent
        Me.txtz.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtz.ForeColor = System.Drawing.Color.White
        Me.txtz.LabelFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtz.LabelForeColor = System.Drawing.Color.DimGray
        Me.txtz.LabelImage = Nothing
        Me.txtz.LabelImageAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.txtz.LabelLineColor = System.Drawing.Color.Silver
        Me.txtz.LabelText = "0000"
        Me.txtz.LabelTextAlignment = System.Drawing.ContentAlignment.BottomLeft
        Me.txtz.Location = New System.Drawing.Point(376, 120)
        Me.txtz.Name = "txtz"
        Me.txtz.Size = New System.Drawing.Size(330, 16)
        Me.txtz.TabIndex = 139
        '
        'txtBivalnaPovrsina
        '
        Me.txtBivalnaPovrsina.BackColor = System.Drawing.Color.Transparent
        Me.txtBivalnaPovrsina.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtBivalnaPovrsina.ForeColor = System.Drawing.Color.White
        Me.txtBivalnaPovrsina.LabelFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtBivalnaPovrsina.LabelForeColor = System.Drawing.Color.DimGray
        Me.txtBivalnaPovrsina.LabelImage = Nothing
        Me.txtBivalnaPovrsina.LabelImageAlignment = System.Drawing.ContentAlignment.MiddleLeft
        Me.txtBivalnaPovrsina.LabelLineColor = System.Drawing.Color.Silver
        Me.txtBivalnaPovrsina.LabelText = "0000"
        Me.txtBivalnaPovrsina.LabelTextAlignment = System.Drawing.ContentAlignment.BottomLeft
        Me.txtBivalnaPovrsina.Location = New System.Drawing.Point(376, 24)
        Me.txtBivalnaPovrsina.Name = "txtBivalnaPovrsina"
        Me.txtBivalnaPovrsina.Size = New System.Drawing.Size(330, 16)
        Me.txtBivalnaPovrsina.TabIndex = 128
        '
        'CNaziv2
        '
        Me.CNaziv2.BackColor = System.Drawing.Color.Transparent
        Me.CNaziv2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CNaziv2.ForeColor = System.Drawing.Color.White
        Me.CNaziv2.LabelFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CNaziv2.LabelForeColor = System.Drawing.Color.DimGray
        Me.CNaziv2.LabelImage = Nothing
        Me.CNaziv2.LabelImageAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.CNaziv2.LabelLineColor = System.Drawing.Color.Silver
        Me.CNaziv2.LabelText = "Razmerje med površino oken in toplotnega ovoja stavbe (z)"
        Me.CNaziv2.LabelTextAlignment = System.Drawing.ContentAlignment.BottomLeft
        Me.CNaziv2.Location = New System.Drawing.Point(0, 120)
        Me.CNaziv2.Name = "CNaziv2"
        Me.CNaziv2.Size = New System.Drawing.Size(376, 16)
        Me.CNaziv2.TabIndex = 138
        '
        'lblBrutoVolumen
        '
        Me.lblBrutoVolumen.BackColor = System.Drawing.Color.Transparent
        Me.lblBrutoVolumen.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblBrutoVolumen.ForeColor = System.Drawing.Color.White
        Me.lblBrutoVolumen.LabelFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblBrutoVolumen.LabelForeColor = System.Drawing.Color.DimGray
        Me.lblBrutoVolumen.LabelImage = Nothing
        Me.lblBrutoVolumen.LabelImageAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.lblBrutoVolumen.LabelLineColor = System.Drawing.Color.Silver
        Me.lblBrutoVolumen.LabelText = "Neto ogrevana prostornina"
        Me.lblBrutoVolumen.LabelTextAlignment = System.Drawing.ContentAlignment.BottomLeft
        Me.lblBrutoVolumen.Location = New System.Drawing.Point(0, 48)
        Me.lblBrutoVolumen.Name = "lblBrutoVolumen"
        Me.lblBrutoVolumen.Size = New System.Drawing.Size(376, 16)
        Me.lblBrutoVolumen.TabIndex = 130
        '
        'txtFo
        '
        Me.txtFo.BackColor = System.Drawing.Color.Transparent
        Me.txtFo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtFo.ForeColor = System.Drawing.Color.White
        Me.txtFo.LabelFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtFo.LabelForeColor = System.Drawing.Color.DimGray
        Me.txtFo.LabelImage = Nothing
        Me.txtFo.LabelImageAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.txtFo.LabelLineColor = System.Drawing.Color.Silver
        Me.txtFo.LabelText = "0000"
        Me.txtFo.LabelTextAlignment = System.Drawing.ContentAlignment.BottomLeft
        Me.txtFo.Location = New System.Drawing.Point(376, 96)
        Me.txtFo.Name = "txtFo"
        Me.txtFo.Size = New System.Drawing.Size(330, 16)
        Me.txtFo.TabIndex = 136
        '
        'txtNetoVolumen
        '
        Me.txtNetoVolumen.BackColor = System.Drawing.Color.Transparent
        Me.txtNetoVolumen.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtNetoVolumen.ForeColor = System.Drawing.Color.White
        Me.txtNetoVolumen.LabelFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtNetoVolumen.LabelForeColor = System.Drawing.Color.DimGray
        Me.txtNetoVolumen.LabelImage = Nothing
        Me.txtNetoVolumen.LabelImageAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.txtNetoVolumen.LabelLineColor = System.Drawing.Color.Silver
        Me.txtNetoVolumen.LabelText = "0000"
        Me.txtNetoVolumen.LabelTextAlignment = System.Drawing.ContentAlignment.BottomLeft
        Me.txtNetoVolumen.Location = New System.Drawing.Point(376, 48)
        Me.txtNetoVolumen.Name = "txtNetoVolumen"
        Me.txtNetoVolumen.Size = New System.Drawing.Size(330, 16)
        Me.txtNetoVolumen.TabIndex = 131
        '
        'lblFo
        '
        Me.lblFo.BackColor = System.Drawing.Color.Transparent
        Me.lblFo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblFo.ForeColor = System.Drawing.Color.White
        Me.lblFo.LabelFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblFo.LabelForeColor = System.Drawing.Color.DimGray
        Me.lblFo.LabelImage = Nothing
        Me.lblFo.LabelImageAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.lblFo.LabelLineColor = System.Drawing.Color.Silver
        Me.lblFo.LabelText = "Faktor oblike stavbe (fo)"
        Me.lblFo.LabelTextAlignment = System.Drawing.ContentAlignment.BottomLeft
        Me.lblFo.Location = New System.Drawing.Point(0, 96)
        Me.lblFo.Name = "lblFo"
        Me.lblFo.Size = New System.Drawing.Size(376, 16)
        Me.lblFo.TabIndex = 135
        '
        'lblPovrsinaOvoja
        '
        Me.lblPovrsinaOvoja.BackColor = System.Drawing.Color.Transparent
        Me.lblPovrsinaOvoja.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblPovrsinaOvoja.ForeColor = System.Drawing.Color.White
        Me.lblPovrsinaOvoja.LabelFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblPovrsinaOvoja.LabelForeColor = System.Drawing.Color.DimGray
        Me.lblPovrsinaOvoja.LabelImage = Nothing
        Me.lblPovrsinaOvoja.LabelImageAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.lblPovrsinaOvoja.LabelLineColor = System.Drawing.Color.Silver
        Me.lblPovrsinaOvoja.LabelText = "Površina ovoja"
        Me.lblPovrsinaOvoja.LabelTextAlignment = System.Drawing.ContentAlignment.BottomLeft
        Me.lblPovrsinaOvoja.Location = New System.Drawing.Point(0, 72)
        Me.lblPovrsinaOvoja.Name = "lblPovrsinaOvoja"
        Me.lblPovrsinaOvoja.Size = New System.Drawing.Size(376, 16)
        Me.lblPovrsinaOvoja.TabIndex = 127
        '
        'txtPovrsinaOvoja
        '
        Me.txtPovrsinaOvoja.BackColor = System.Drawing.Color.Transparent
        Me.txtPovrsinaOvoja.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtPovrsinaOvoja.ForeColor = System.Drawing.Color.White
        Me.txtPovrsinaOvoja.LabelFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtPovrsinaOvoja.LabelForeColor = System.Drawing.Color.DimGray
        Me.txtPovrsinaOvoja.LabelImage = Nothing
        Me.txtPovrsinaOvoja.LabelImageAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.txtPovrsinaOvoja.LabelLineColor = System.Drawing.Color.Silver
        Me.txtPovrsinaOvoja.LabelText = "0000"
        Me.txtPovrsinaOvoja.LabelTextAlignment = System.Drawing.ContentAlignment.BottomLeft
        Me.txtPovrsinaOvoja.Location = New System.Drawing.Point(376, 72)
        Me.txtPovrsinaOvoja.Name = "txtPovrsinaOvoja"
        Me.txtPovrsinaOvoja.Size = New System.Drawing.Size(330, 16)
        Me.txtPovrsinaOvoja.TabIndex = 128
        '
        'lblZunanjiOvoj
        '
        Me.lblZunanjiOvoj.BackColor = System.Drawing.Color.Transparent
        Me.lblZunanjiOvoj.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblZunanjiOvoj.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblZunanjiOvoj.ForeColor = System.Drawing.Color.Black
        Me.lblZunanjiOvoj.LabelFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblZunanjiOvoj.LabelForeColor = System.Drawing.Color.Black
        Me.lblZunanjiOvoj.LabelImage = Nothing
        Me.lblZunanjiOvoj.LabelImageAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.lblZunanjiOvoj.LabelLineColor = System.Drawing.Color.Silver
        Me.lblZunanjiOvoj.LabelText = "Analiza stavbe"
        Me.lblZunanjiOvoj.LabelTextAlignment = System.Drawing.ContentAlignment.BottomLeft
        Me.lblZunanjiOvoj.Location = New System.Drawing.Point(5, 5)
        Me.lblZunanjiOvoj.Name = "lblZunanjiOvoj"
        Me.lblZunanjiOvoj.Size = New System.Drawing.Size(833, 16)
        Me.lblZunanjiOvoj.TabIndex = 25
        '
        'cAnalizaStavba
        '
        Me.Controls.Add(Me.pnlVsebina)
        Me.Controls.Add(Me.pnlZgoraj)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Name = "cAnalizaStavba"
        Me.Size = New System.Drawing.Size(838, 673)
        Me.pnlZgoraj.ResumeLayout(False)
        Me.pnlVsebina.ResumeLayout(False)
        Me.pnlVsebina.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents imList As System.Windows.Forms.ImageList
    Friend WithEvents lblPovrsinaOvoja As BravoLor.cNaziv
    Friend WithEvents btnIzpis As System.Windows.Forms.Button
    Friend WithEvents txtFo As BravoLor.cNaziv
    Friend WithEvents lblFo As BravoLor.cNaziv
    Friend WithEvents txtNetoVolumen As BravoLor.cNaziv
    Friend WithEvents lblBrutoVolumen As BravoLor.cNaziv
    Friend WithEvents txtBivalnaPovrsina As BravoLor.cNaziv
    Friend WithEvents lblBivalnaPovrsina As BravoLor.cNaziv
    Friend WithEvents txtPovrsinaOvoja As BravoLor.cNaziv
    Friend WithEvents txtz As BravoLor.cNaziv
    Friend WithEvents CNaziv2 As BravoLor.cNaziv
    Friend WithEvents txtNamembnost As BravoLor.cNaziv
    Friend WithEvents CNaziv3 As BravoLor.cNaziv
    Friend WithEvents cbPravilnik2014 As System.Windows.Forms.CheckBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents CNaziv1 As BravoLor.cNaziv
    Friend WithEvents CNaziv5 As BravoLor.cNaziv
    Friend WithEvents CNaziv9 As BravoLor.cNaziv
    Friend WithEvents txtUSrednjiKorigiran As BravoLor.cNaziv
    Friend WithEvents lblRabaH As BravoLor.cNaziv
    Friend WithEvents txtRabaH As BravoLor.cNaziv
    Friend WithEvents lblMocH As BravoLor.cNaziv
    Friend WithEvents txtMocH As BravoLor.cNaziv
    Friend WithEvents CNaziv10 As BravoLor.cNaziv
    Friend WithEvents txtRabaH3 As BravoLor.cNaziv
    Friend WithEvents txtRabaH2 As BravoLor.cNaziv
    Friend WithEvents txtRabaO2 As BravoLor.cNaziv
    Friend WithEvents txtMocH3 As BravoLor.cNaziv
    Friend WithEvents txtRabaO3 As BravoLor.cNaziv
    Friend WithEvents txtRabaO As BravoLor.cNaziv
    Friend WithEvents lblRabaO As BravoLor.cNaziv
    Friend WithEvents txtMocH2 As BravoLor.cNaziv
    Friend WithEvents txtMocO2 As BravoLor.cNaziv
    Friend WithEvents txtMocO3 As BravoLor.cNaziv
    Friend WithEvents txtMocO As BravoLor.cNaziv
    Friend WithEvents lblMocO As BravoLor.cNaziv
    Friend WithEvents CNaziv7 As BravoLor.cNaziv
    Friend WithEvents CNaziv32 As BravoLor.cNaziv
    Friend WithEvents CNaziv31 As BravoLor.cNaziv
    Friend WithEvents CNaziv21 As BravoLor.cNaziv
    Friend WithEvents lblSH_P As BravoLor.cNaziv
    Friend WithEvents lblSH_D As BravoLor.cNaziv
    Friend WithEvents lblCheckHlad As BravoLor.cNaziv
    Friend WithEvents lblCheckToplota As BravoLor.cNaziv
    Friend WithEvents lblST_D As BravoLor.cNaziv
    Friend WithEvents lblST_P As BravoLor.cNaziv
    Friend WithEvents CNaziv30 As BravoLor.cNaziv
    Friend WithEvents CNaziv8 As BravoLor.cNaziv
    Friend WithEvents lblUTM_P As BravoLor.cNaziv
    Friend WithEvents CNaziv13 As BravoLor.cNaziv
    Friend WithEvents lblUTM_D As BravoLor.cNaziv
    Friend WithEvents lblCheckU As BravoLor.cNaziv
    Friend WithEvents CNaziv20 As BravoLor.cNaziv
    Friend WithEvents lblCheckKonstrukcije As BravoLor.cNaziv
End Class
