<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class cAnalizaCona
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(cAnalizaCona))
        Me.pnlZgoraj = New System.Windows.Forms.Panel()
        Me.lblZunanjiOvoj = New BravoLor.cNaziv()
        Me.pnlVsebina = New System.Windows.Forms.Panel()
        Me.tabAnaliza = New Syncfusion.Windows.Forms.Tools.TabControlAdv()
        Me.TabPageAdv1 = New Syncfusion.Windows.Forms.Tools.TabPageAdv()
        Me.cbQt = New System.Windows.Forms.CheckBox()
        Me.gridAnaliza = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.btnPrint = New System.Windows.Forms.Button()
        Me.cbPNas = New System.Windows.Forms.CheckBox()
        Me.cbPDej = New System.Windows.Forms.CheckBox()
        Me.cbKondenzat = New System.Windows.Forms.CheckBox()
        Me.cbTemp = New System.Windows.Forms.CheckBox()
        Me.TabPageAdv2 = New Syncfusion.Windows.Forms.Tools.TabPageAdv()
        Me.gridHlajenje = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.pnlPodatki = New System.Windows.Forms.Panel()
        Me.lblRabaH = New BravoLor.cNaziv()
        Me.txtRabaH = New BravoLor.cNaziv()
        Me.lblMocH = New BravoLor.cNaziv()
        Me.lblRabaH2E = New BravoLor.cNaziv()
        Me.txtMocH = New BravoLor.cNaziv()
        Me.lblRabaHE = New BravoLor.cNaziv()
        Me.CNaziv10 = New BravoLor.cNaziv()
        Me.txtRabaH3 = New BravoLor.cNaziv()
        Me.txtRabaH2 = New BravoLor.cNaziv()
        Me.lblMocHE = New BravoLor.cNaziv()
        Me.lblRabaH3E = New BravoLor.cNaziv()
        Me.lblRabaO2E = New BravoLor.cNaziv()
        Me.CNaziv2 = New BravoLor.cNaziv()
        Me.txtRabaO2 = New BravoLor.cNaziv()
        Me.txtMocH3 = New BravoLor.cNaziv()
        Me.lblRabaO3E = New BravoLor.cNaziv()
        Me.CNaziv7 = New BravoLor.cNaziv()
        Me.txtRabaO3 = New BravoLor.cNaziv()
        Me.lblMocH2E = New BravoLor.cNaziv()
        Me.lblRabaOE = New BravoLor.cNaziv()
        Me.lblTokEnota = New BravoLor.cNaziv()
        Me.txtRabaO = New BravoLor.cNaziv()
        Me.lblMocH3E = New BravoLor.cNaziv()
        Me.lblRabaO = New BravoLor.cNaziv()
        Me.txtfo = New BravoLor.cNaziv()
        Me.txtMocH2 = New BravoLor.cNaziv()
        Me.txtz = New BravoLor.cNaziv()
        Me.lblFo = New BravoLor.cNaziv()
        Me.lblUMaxEnota = New BravoLor.cNaziv()
        Me.CNaziv11 = New BravoLor.cNaziv()
        Me.txtUSrednji = New BravoLor.cNaziv()
        Me.lblMocO2E = New BravoLor.cNaziv()
        Me.lblUSrednji = New BravoLor.cNaziv()
        Me.txtMocO2 = New BravoLor.cNaziv()
        Me.CNaziv8 = New BravoLor.cNaziv()
        Me.lblMocO3E = New BravoLor.cNaziv()
        Me.CNaziv4 = New BravoLor.cNaziv()
        Me.txtMocO3 = New BravoLor.cNaziv()
        Me.CNaziv1 = New BravoLor.cNaziv()
        Me.lblMocOE = New BravoLor.cNaziv()
        Me.lblUenota = New BravoLor.cNaziv()
        Me.lblPovrsina = New BravoLor.cNaziv()
        Me.txtMocO = New BravoLor.cNaziv()
        Me.txtTransmisijskeIzgube = New BravoLor.cNaziv()
        Me.lblMocO = New BravoLor.cNaziv()
        Me.CNaziv3 = New BravoLor.cNaziv()
        Me.CNaziv9 = New BravoLor.cNaziv()
        Me.txtUSrednjiKorigiran = New BravoLor.cNaziv()
        Me.txtVentilacijskeIzgube = New BravoLor.cNaziv()
        Me.txtPovrsina = New BravoLor.cNaziv()
        Me.CNaziv5 = New BravoLor.cNaziv()
        Me.CNaziv6 = New BravoLor.cNaziv()
        Me.btnIzpis = New System.Windows.Forms.Button()
        Me.imListCone = New System.Windows.Forms.ImageList(Me.components)
        Me.pnlZgoraj.SuspendLayout()
        Me.pnlVsebina.SuspendLayout()
        CType(Me.tabAnaliza, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabAnaliza.SuspendLayout()
        Me.TabPageAdv1.SuspendLayout()
        CType(Me.gridAnaliza, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPageAdv2.SuspendLayout()
        CType(Me.gridHlajenje, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlPodatki.SuspendLayout()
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
        Me.lblZunanjiOvoj.LabelText = "Analiza cone"
        Me.lblZunanjiOvoj.LabelTextAlignment = System.Drawing.ContentAlignment.BottomLeft
        Me.lblZunanjiOvoj.Location = New System.Drawing.Point(5, 5)
        Me.lblZunanjiOvoj.Name = "lblZunanjiOvoj"
        Me.lblZunanjiOvoj.Size = New System.Drawing.Size(833, 16)
        Me.lblZunanjiOvoj.TabIndex = 25
        '
        'pnlVsebina
        '
        Me.pnlVsebina.BackColor = System.Drawing.Color.White
        Me.pnlVsebina.Controls.Add(Me.tabAnaliza)
        Me.pnlVsebina.Controls.Add(Me.pnlPodatki)
        Me.pnlVsebina.Controls.Add(Me.btnIzpis)
        Me.pnlVsebina.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlVsebina.ForeColor = System.Drawing.Color.DimGray
        Me.pnlVsebina.Location = New System.Drawing.Point(0, 21)
        Me.pnlVsebina.Name = "pnlVsebina"
        Me.pnlVsebina.Padding = New System.Windows.Forms.Padding(5, 10, 5, 0)
        Me.pnlVsebina.Size = New System.Drawing.Size(838, 652)
        Me.pnlVsebina.TabIndex = 2
        '
        'tabAnaliza
        '
        Me.tabAnaliza.ActiveTabColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.tabAnaliza.ActiveTabFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.tabAnaliza.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tabAnaliza.Controls.Add(Me.TabPageAdv1)
        Me.tabAnaliza.Controls.Add(Me.TabPageAdv2)
        Me.tabAnaliza.FocusOnTabClick = False
        Me.tabAnaliza.InactiveTabColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.tabAnaliza.ItemSize = New System.Drawing.Size(130, 22)
        Me.tabAnaliza.Location = New System.Drawing.Point(5, 391)
        Me.tabAnaliza.Name = "tabAnaliza"
        Me.tabAnaliza.Size = New System.Drawing.Size(830, 217)
        Me.tabAnaliza.TabGap = 1
        Me.tabAnaliza.TabIndex = 141
        Me.tabAnaliza.TabPanelBackColor = System.Drawing.Color.White
        Me.tabAnaliza.TabStyle = GetType(Syncfusion.Windows.Forms.Tools.TabRendererBlendDark)
        '
        'TabPageAdv1
        '
        Me.TabPageAdv1.Controls.Add(Me.cbQt)
        Me.TabPageAdv1.Controls.Add(Me.gridAnaliza)
        Me.TabPageAdv1.Controls.Add(Me.btnPrint)
        Me.TabPageAdv1.Controls.Add(Me.cbPNas)
        Me.TabPageAdv1.Controls.Add(Me.cbPDej)
        Me.TabPageAdv1.Controls.Add(Me.cbKondenzat)
        Me.TabPageAdv1.Controls.Add(Me.cbTemp)
        Me.TabPageAdv1.Image = Nothing
        Me.TabPageAdv1.ImageSize = New System.Drawing.Size(16, 16)
        Me.TabPageAdv1.Location = New System.Drawing.Point(0, 21)
        Me.TabPageAdv1.Name = "TabPageAdv1"
        Me.TabPageAdv1.Padding = New System.Windows.Forms.Padding(0, 5, 0, 0)
        Me.TabPageAdv1.ShowCloseButton = True
        Me.TabPageAdv1.Size = New System.Drawing.Size(830, 196)
        Me.TabPageAdv1.TabBackColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.TabPageAdv1.TabForeColor = System.Drawing.Color.Black
        Me.TabPageAdv1.TabIndex = 1
        Me.TabPageAdv1.Text = "Ogrevanje"
        Me.TabPageAdv1.ThemesEnabled = False
        '
        'cbQt
        '
        Me.cbQt.AutoSize = True
        Me.cbQt.Location = New System.Drawing.Point(322, 567)
        Me.cbQt.Name = "cbQt"
        Me.cbQt.Size = New System.Drawing.Size(217, 17)
        Me.cbQt.TabIndex = 146
        Me.cbQt.Tag = "10"
        Me.cbQt.Text = "mesečna količina kondenzata gc [kg/m²]"
        Me.cbQt.UseVisualStyleBackColor = True
        '
        'gridAnaliza
        '
        Me.gridAnaliza.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None
        Me.gridAnaliza.AllowEditing = False
        Me.gridAnaliza.AllowResizing = C1.Win.C1FlexGrid.AllowResizingEnum.None
        Me.gridAnaliza.AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None
        Me.gridAnaliza.BackColor = System.Drawing.Color.White
        Me.gridAnaliza.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.None
        Me.gridAnaliza.ColumnInfo = "0,0,0,0,0,90,Columns:"
        Me.gridAnaliza.Dock = System.Windows.Forms.DockStyle.Top
        Me.gridAnaliza.ExtendLastCol = True
        Me.gridAnaliza.FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.None
        Me.gridAnaliza.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.gridAnaliza.ForeColor = System.Drawing.Color.DimGray
        Me.gridAnaliza.HighLight = C1.Win.C1FlexGrid.HighLightEnum.Never
        Me.gridAnaliza.Location = New System.Drawing.Point(0, 5)
        Me.gridAnaliza.Name = "gridAnaliza"
        Me.gridAnaliza.Rows.Count = 2
        Me.gridAnaliza.Rows.DefaultSize = 20
        Me.gridAnaliza.Rows.MinSize = 20
        Me.gridAnaliza.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.gridAnaliza.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
        Me.gridAnaliza.Size = New System.Drawing.Size(830, 170)
        Me.gridAnaliza.StyleInfo = resources.GetString("gridAnaliza.StyleInfo")
        Me.gridAnaliza.TabIndex = 89
        '
        'btnPrint
        '
        Me.btnPrint.BackColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.btnPrint.FlatAppearance.BorderSize = 0
        Me.btnPrint.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPrint.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btnPrint.ForeColor = System.Drawing.Color.White
        Me.btnPrint.Location = New System.Drawing.Point(0, 594)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(62, 20)
        Me.btnPrint.TabIndex = 145
        Me.btnPrint.Text = "Tiskaj"
        Me.btnPrint.UseVisualStyleBackColor = False
        '
        'cbPNas
        '
        Me.cbPNas.AutoSize = True
        Me.cbPNas.Location = New System.Drawing.Point(620, 567)
        Me.cbPNas.Name = "cbPNas"
        Me.cbPNas.Size = New System.Drawing.Size(72, 17)
        Me.cbPNas.TabIndex = 144
        Me.cbPNas.Tag = "8"
        Me.cbPNas.Text = "pnas [Pa]"
        Me.cbPNas.UseVisualStyleBackColor = True
        '
        'cbPDej
        '
        Me.cbPDej.AutoSize = True
        Me.cbPDej.Location = New System.Drawing.Point(542, 567)
        Me.cbPDej.Name = "cbPDej"
        Me.cbPDej.Size = New System.Drawing.Size(70, 17)
        Me.cbPDej.TabIndex = 143
        Me.cbPDej.Tag = "7"
        Me.cbPDej.Text = "pdej [Pa]"
        Me.cbPDej.UseVisualStyleBackColor = True
        '
        'cbKondenzat
        '
        Me.cbKondenzat.AutoSize = True
        Me.cbKondenzat.Checked = True
        Me.cbKondenzat.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbKondenzat.Location = New System.Drawing.Point(107, 567)
        Me.cbKondenzat.Name = "cbKondenzat"
        Me.cbKondenzat.Size = New System.Drawing.Size(212, 17)
        Me.cbKondenzat.TabIndex = 142
        Me.cbKondenzat.Tag = "9"
        Me.cbKondenzat.Text = "skupna količina kondenzata Ma [kg/m²]"
        Me.cbKondenzat.UseVisualStyleBackColor = True
        '
        'cbTemp
        '
        Me.cbTemp.AutoSize = True
        Me.cbTemp.Checked = True
        Me.cbTemp.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbTemp.Location = New System.Drawing.Point(0, 567)
        Me.cbTemp.Name = "cbTemp"
        Me.cbTemp.Size = New System.Drawing.Size(109, 17)
        Me.cbTemp.TabIndex = 141
        Me.cbTemp.Tag = "6"
        Me.cbTemp.Text = "temperatura [°C]"
        Me.cbTemp.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cbTemp.UseVisualStyleBackColor = True
        '
        'TabPageAdv2
        '
        Me.TabPageAdv2.Controls.Add(Me.gridHlajenje)
        Me.TabPageAdv2.Image = Nothing
        Me.TabPageAdv2.ImageSize = New System.Drawing.Size(16, 16)
        Me.TabPageAdv2.Location = New System.Drawing.Point(0, 21)
        Me.TabPageAdv2.Name = "TabPageAdv2"
        Me.TabPageAdv2.Padding = New System.Windows.Forms.Padding(0, 5, 0, 0)
        Me.TabPageAdv2.ShowCloseButton = True
        Me.TabPageAdv2.Size = New System.Drawing.Size(830, 196)
        Me.TabPageAdv2.TabBackColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.TabPageAdv2.TabForeColor = System.Drawing.Color.Black
        Me.TabPageAdv2.TabIndex = 2
        Me.TabPageAdv2.Text = "Hlajenje"
        Me.TabPageAdv2.ThemesEnabled = False
        '
        'gridHlajenje
        '
        Me.gridHlajenje.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None
        Me.gridHlajenje.AllowEditing = False
        Me.gridHlajenje.AllowResizing = C1.Win.C1FlexGrid.AllowResizingEnum.None
        Me.gridHlajenje.AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None
        Me.gridHlajenje.BackColor = System.Drawing.Color.White
        Me.gridHlajenje.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.None
        Me.gridHlajenje.ColumnInfo = "0,0,0,0,0,90,Columns:"
        Me.gridHlajenje.Dock = System.Windows.Forms.DockStyle.Top
        Me.gridHlajenje.ExtendLastCol = True
        Me.gridHlajenje.FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.None
        Me.gridHlajenje.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.gridHlajenje.ForeColor = System.Drawing.Color.DimGray
        Me.gridHlajenje.HighLight = C1.Win.C1FlexGrid.HighLightEnum.Never
        Me.gridHlajenje.Location = New System.Drawing.Point(0, 5)
        Me.gridHlajenje.Name = "gridHlajenje"
        Me.gridHlajenje.Rows.Count = 2
        Me.gridHlajenje.Rows.DefaultSize = 20
        Me.gridHlajenje.Rows.MinSize = 20
        Me.gridHlajenje.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.gridHlajenje.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
        Me.gridHlajenje.Size = New System.Drawing.Size(830, 170)
        Me.gridHlajenje.StyleInfo = resources.GetString("gridHlajenje.StyleInfo")
        Me.gridHlajenje.TabIndex = 112
        '
        'pnlPodatki
        '
        Me.pnlPodatki.Controls.Add(Me.lblRabaH)
        Me.pnlPodatki.Controls.Add(Me.txtRabaH)
        Me.pnlPodatki.Controls.Add(Me.lblMocH)
        Me.pnlPodatki.Controls.Add(Me.lblRabaH2E)
        Me.pnlPodatki.Controls.Add(Me.txtMocH)
        Me.pnlPodatki.Controls.Add(Me.lblRabaHE)
        Me.pnlPodatki.Controls.Add(Me.CNaziv10)
        Me.pnlPodatki.Controls.Add(Me.txtRabaH3)
        Me.pnlPodatki.Controls.Add(Me.txtRabaH2)
        Me.pnlPodatki.Controls.Add(Me.lblMocHE)
        Me.pnlPodatki.Controls.Add(Me.lblRabaH3E)
        Me.pnlPodatki.Controls.Add(Me.lblRabaO2E)
        Me.pnlPodatki.Controls.Add(Me.CNaziv2)
        Me.pnlPodatki.Controls.Add(Me.txtRabaO2)
        Me.pnlPodatki.Controls.Add(Me.txtMocH3)
        Me.pnlPodatki.Controls.Add(Me.lblRabaO3E)
        Me.pnlPodatki.Controls.Add(Me.CNaziv7)
        Me.pnlPodatki.Controls.Add(Me.txtRabaO3)
        Me.pnlPodatki.Controls.Add(Me.lblMocH2E)
        Me.pnlPodatki.Controls.Add(Me.lblRabaOE)
        Me.pnlPodatki.Controls.Add(Me.lblTokEnota)
        Me.pnlPodatki.Controls.Add(Me.txtRabaO)
        Me.pnlPodatki.Controls.Add(Me.lblMocH3E)
        Me.pnlPodatki.Controls.Add(Me.lblRabaO)
        Me.pnlPodatki.Controls.Add(Me.txtfo)
        Me.pnlPodatki.Controls.Add(Me.txtMocH2)
        Me.pnlPodatki.Controls.Add(Me.txtz)
        Me.pnlPodatki.Controls.Add(Me.lblFo)
        Me.pnlPodatki.Controls.Add(Me.lblUMaxEnota)
        Me.pnlPodatki.Controls.Add(Me.CNaziv11)
        Me.pnlPodatki.Controls.Add(Me.txtUSrednji)
        Me.pnlPodatki.Controls.Add(Me.lblMocO2E)
        Me.pnlPodatki.Controls.Add(Me.lblUSrednji)
        Me.pnlPodatki.Controls.Add(Me.txtMocO2)
        Me.pnlPodatki.Controls.Add(Me.CNaziv8)
        Me.pnlPodatki.Controls.Add(Me.lblMocO3E)
        Me.pnlPodatki.Controls.Add(Me.CNaziv4)
        Me.pnlPodatki.Controls.Add(Me.txtMocO3)
        Me.pnlPodatki.Controls.Add(Me.CNaziv1)
        Me.pnlPodatki.Controls.Add(Me.lblMocOE)
        Me.pnlPodatki.Controls.Add(Me.lblUenota)
        Me.pnlPodatki.Controls.Add(Me.lblPovrsina)
        Me.pnlPodatki.Controls.Add(Me.txtMocO)
        Me.pnlPodatki.Controls.Add(Me.txtTransmisijskeIzgube)
        Me.pnlPodatki.Controls.Add(Me.lblMocO)
        Me.pnlPodatki.Controls.Add(Me.CNaziv3)
        Me.pnlPodatki.Controls.Add(Me.CNaziv9)
        Me.pnlPodatki.Controls.Add(Me.txtUSrednjiKorigiran)
        Me.pnlPodatki.Controls.Add(Me.txtVentilacijskeIzgube)
        Me.pnlPodatki.Controls.Add(Me.txtPovrsina)
        Me.pnlPodatki.Controls.Add(Me.CNaziv5)
        Me.pnlPodatki.Controls.Add(Me.CNaziv6)
        Me.pnlPodatki.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlPodatki.Location = New System.Drawing.Point(5, 10)
        Me.pnlPodatki.Name = "pnlPodatki"
        Me.pnlPodatki.Size = New System.Drawing.Size(828, 375)
        Me.pnlPodatki.TabIndex = 140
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
        Me.lblRabaH.Location = New System.Drawing.Point(0, 346)
        Me.lblRabaH.Name = "lblRabaH"
        Me.lblRabaH.Size = New System.Drawing.Size(346, 16)
        Me.lblRabaH.TabIndex = 117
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
        Me.txtRabaH.LabelTextAlignment = System.Drawing.ContentAlignment.BottomRight
        Me.txtRabaH.Location = New System.Drawing.Point(346, 346)
        Me.txtRabaH.Name = "txtRabaH"
        Me.txtRabaH.Size = New System.Drawing.Size(64, 16)
        Me.txtRabaH.TabIndex = 121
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
        Me.lblMocH.Location = New System.Drawing.Point(0, 262)
        Me.lblMocH.Name = "lblMocH"
        Me.lblMocH.Size = New System.Drawing.Size(346, 16)
        Me.lblMocH.TabIndex = 115
        '
        'lblRabaH2E
        '
        Me.lblRabaH2E.BackColor = System.Drawing.Color.Transparent
        Me.lblRabaH2E.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblRabaH2E.ForeColor = System.Drawing.Color.White
        Me.lblRabaH2E.LabelFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblRabaH2E.LabelForeColor = System.Drawing.Color.DimGray
        Me.lblRabaH2E.LabelImage = Nothing
        Me.lblRabaH2E.LabelImageAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.lblRabaH2E.LabelLineColor = System.Drawing.Color.Silver
        Me.lblRabaH2E.LabelText = "kWh/m²a"
        Me.lblRabaH2E.LabelTextAlignment = System.Drawing.ContentAlignment.BottomLeft
        Me.lblRabaH2E.Location = New System.Drawing.Point(532, 346)
        Me.lblRabaH2E.Name = "lblRabaH2E"
        Me.lblRabaH2E.Size = New System.Drawing.Size(60, 16)
        Me.lblRabaH2E.TabIndex = 131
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
        Me.txtMocH.LabelTextAlignment = System.Drawing.ContentAlignment.BottomRight
        Me.txtMocH.Location = New System.Drawing.Point(346, 262)
        Me.txtMocH.Name = "txtMocH"
        Me.txtMocH.Size = New System.Drawing.Size(64, 16)
        Me.txtMocH.TabIndex = 119
        '
        'lblRabaHE
        '
        Me.lblRabaHE.BackColor = System.Drawing.Color.Transparent
        Me.lblRabaHE.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblRabaHE.ForeColor = System.Drawing.Color.White
        Me.lblRabaHE.LabelFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblRabaHE.LabelForeColor = System.Drawing.Color.DimGray
        Me.lblRabaHE.LabelImage = Nothing
        Me.lblRabaHE.LabelImageAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.lblRabaHE.LabelLineColor = System.Drawing.Color.Silver
        Me.lblRabaHE.LabelText = "kWh/a"
        Me.lblRabaHE.LabelTextAlignment = System.Drawing.ContentAlignment.BottomLeft
        Me.lblRabaHE.Location = New System.Drawing.Point(410, 346)
        Me.lblRabaHE.Name = "lblRabaHE"
        Me.lblRabaHE.Size = New System.Drawing.Size(56, 16)
        Me.lblRabaHE.TabIndex = 127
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
        Me.CNaziv10.Location = New System.Drawing.Point(0, 298)
        Me.CNaziv10.Name = "CNaziv10"
        Me.CNaziv10.Size = New System.Drawing.Size(707, 16)
        Me.CNaziv10.TabIndex = 140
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
        Me.txtRabaH3.LabelTextAlignment = System.Drawing.ContentAlignment.BottomRight
        Me.txtRabaH3.Location = New System.Drawing.Point(592, 346)
        Me.txtRabaH3.Name = "txtRabaH3"
        Me.txtRabaH3.Size = New System.Drawing.Size(60, 16)
        Me.txtRabaH3.TabIndex = 128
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
        Me.txtRabaH2.LabelTextAlignment = System.Drawing.ContentAlignment.BottomRight
        Me.txtRabaH2.Location = New System.Drawing.Point(466, 346)
        Me.txtRabaH2.Name = "txtRabaH2"
        Me.txtRabaH2.Size = New System.Drawing.Size(66, 16)
        Me.txtRabaH2.TabIndex = 130
        '
        'lblMocHE
        '
        Me.lblMocHE.BackColor = System.Drawing.Color.Transparent
        Me.lblMocHE.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblMocHE.ForeColor = System.Drawing.Color.White
        Me.lblMocHE.LabelFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblMocHE.LabelForeColor = System.Drawing.Color.DimGray
        Me.lblMocHE.LabelImage = Nothing
        Me.lblMocHE.LabelImageAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.lblMocHE.LabelLineColor = System.Drawing.Color.Silver
        Me.lblMocHE.LabelText = "W"
        Me.lblMocHE.LabelTextAlignment = System.Drawing.ContentAlignment.BottomLeft
        Me.lblMocHE.Location = New System.Drawing.Point(410, 262)
        Me.lblMocHE.Name = "lblMocHE"
        Me.lblMocHE.Size = New System.Drawing.Size(56, 16)
        Me.lblMocHE.TabIndex = 127
        '
        'lblRabaH3E
        '
        Me.lblRabaH3E.BackColor = System.Drawing.Color.Transparent
        Me.lblRabaH3E.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblRabaH3E.ForeColor = System.Drawing.Color.White
        Me.lblRabaH3E.LabelFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblRabaH3E.LabelForeColor = System.Drawing.Color.DimGray
        Me.lblRabaH3E.LabelImage = Nothing
        Me.lblRabaH3E.LabelImageAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.lblRabaH3E.LabelLineColor = System.Drawing.Color.Silver
        Me.lblRabaH3E.LabelText = "kWh/m³a"
        Me.lblRabaH3E.LabelTextAlignment = System.Drawing.ContentAlignment.BottomLeft
        Me.lblRabaH3E.Location = New System.Drawing.Point(652, 346)
        Me.lblRabaH3E.Name = "lblRabaH3E"
        Me.lblRabaH3E.Size = New System.Drawing.Size(55, 16)
        Me.lblRabaH3E.TabIndex = 129
        '
        'lblRabaO2E
        '
        Me.lblRabaO2E.BackColor = System.Drawing.Color.Transparent
        Me.lblRabaO2E.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblRabaO2E.ForeColor = System.Drawing.Color.White
        Me.lblRabaO2E.LabelFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblRabaO2E.LabelForeColor = System.Drawing.Color.DimGray
        Me.lblRabaO2E.LabelImage = Nothing
        Me.lblRabaO2E.LabelImageAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.lblRabaO2E.LabelLineColor = System.Drawing.Color.Silver
        Me.lblRabaO2E.LabelText = "kWh/m²a"
        Me.lblRabaO2E.LabelTextAlignment = System.Drawing.ContentAlignment.BottomLeft
        Me.lblRabaO2E.Location = New System.Drawing.Point(532, 322)
        Me.lblRabaO2E.Name = "lblRabaO2E"
        Me.lblRabaO2E.Size = New System.Drawing.Size(60, 16)
        Me.lblRabaO2E.TabIndex = 131
        '
        'CNaziv2
        '
        Me.CNaziv2.BackColor = System.Drawing.Color.Transparent
        Me.CNaziv2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CNaziv2.ForeColor = System.Drawing.Color.White
        Me.CNaziv2.LabelFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CNaziv2.LabelForeColor = System.Drawing.Color.DimGray
        Me.CNaziv2.LabelImage = Nothing
        Me.CNaziv2.LabelImageAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.CNaziv2.LabelLineColor = System.Drawing.Color.Silver
        Me.CNaziv2.LabelText = "Splošni podatki"
        Me.CNaziv2.LabelTextAlignment = System.Drawing.ContentAlignment.BottomLeft
        Me.CNaziv2.Location = New System.Drawing.Point(0, 0)
        Me.CNaziv2.Name = "CNaziv2"
        Me.CNaziv2.Size = New System.Drawing.Size(460, 16)
        Me.CNaziv2.TabIndex = 111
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
        Me.txtRabaO2.LabelTextAlignment = System.Drawing.ContentAlignment.BottomRight
        Me.txtRabaO2.Location = New System.Drawing.Point(466, 322)
        Me.txtRabaO2.Name = "txtRabaO2"
        Me.txtRabaO2.Size = New System.Drawing.Size(66, 16)
        Me.txtRabaO2.TabIndex = 130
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
        Me.txtMocH3.LabelTextAlignment = System.Drawing.ContentAlignment.BottomRight
        Me.txtMocH3.Location = New System.Drawing.Point(592, 262)
        Me.txtMocH3.Name = "txtMocH3"
        Me.txtMocH3.Size = New System.Drawing.Size(60, 16)
        Me.txtMocH3.TabIndex = 128
        '
        'lblRabaO3E
        '
        Me.lblRabaO3E.BackColor = System.Drawing.Color.Transparent
        Me.lblRabaO3E.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblRabaO3E.ForeColor = System.Drawing.Color.White
        Me.lblRabaO3E.LabelFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblRabaO3E.LabelForeColor = System.Drawing.Color.DimGray
        Me.lblRabaO3E.LabelImage = Nothing
        Me.lblRabaO3E.LabelImageAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.lblRabaO3E.LabelLineColor = System.Drawing.Color.Silver
        Me.lblRabaO3E.LabelText = "kWh/m³a"
        Me.lblRabaO3E.LabelTextAlignment = System.Drawing.ContentAlignment.BottomLeft
        Me.lblRabaO3E.Location = New System.Drawing.Point(652, 322)
        Me.lblRabaO3E.Name = "lblRabaO3E"
        Me.lblRabaO3E.Size = New System.Drawing.Size(55, 16)
        Me.lblRabaO3E.TabIndex = 129
        '
        'CNaziv7
        '
        Me.CNaziv7.BackColor = System.Drawing.Color.Transparent
        Me.CNaziv7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CNaziv7.ForeColor = System.Drawing.Color.White
        Me.CNaziv7.LabelFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CNaziv7.LabelForeColor = System.Drawing.Color.DimGray
        Me.CNaziv7.LabelImage = Nothing
        Me.CNaziv7.LabelImageAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.CNaziv7.LabelLineColor = System.Drawing.Color.Silver
        Me.CNaziv7.LabelText = "-"
        Me.CNaziv7.LabelTextAlignment = System.Drawing.ContentAlignment.BottomLeft
        Me.CNaziv7.Location = New System.Drawing.Point(410, 70)
        Me.CNaziv7.Name = "CNaziv7"
        Me.CNaziv7.Size = New System.Drawing.Size(50, 16)
        Me.CNaziv7.TabIndex = 139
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
        Me.txtRabaO3.LabelTextAlignment = System.Drawing.ContentAlignment.BottomRight
        Me.txtRabaO3.Location = New System.Drawing.Point(592, 322)
        Me.txtRabaO3.Name = "txtRabaO3"
        Me.txtRabaO3.Size = New System.Drawing.Size(60, 16)
        Me.txtRabaO3.TabIndex = 128
        '
        'lblMocH2E
        '
        Me.lblMocH2E.BackColor = System.Drawing.Color.Transparent
        Me.lblMocH2E.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblMocH2E.ForeColor = System.Drawing.Color.White
        Me.lblMocH2E.LabelFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblMocH2E.LabelForeColor = System.Drawing.Color.DimGray
        Me.lblMocH2E.LabelImage = Nothing
        Me.lblMocH2E.LabelImageAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.lblMocH2E.LabelLineColor = System.Drawing.Color.Silver
        Me.lblMocH2E.LabelText = "W/m²"
        Me.lblMocH2E.LabelTextAlignment = System.Drawing.ContentAlignment.BottomLeft
        Me.lblMocH2E.Location = New System.Drawing.Point(532, 262)
        Me.lblMocH2E.Name = "lblMocH2E"
        Me.lblMocH2E.Size = New System.Drawing.Size(60, 16)
        Me.lblMocH2E.TabIndex = 131
        '
        'lblRabaOE
        '
        Me.lblRabaOE.BackColor = System.Drawing.Color.Transparent
        Me.lblRabaOE.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblRabaOE.ForeColor = System.Drawing.Color.White
        Me.lblRabaOE.LabelFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblRabaOE.LabelForeColor = System.Drawing.Color.DimGray
        Me.lblRabaOE.LabelImage = Nothing
        Me.lblRabaOE.LabelImageAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.lblRabaOE.LabelLineColor = System.Drawing.Color.Silver
        Me.lblRabaOE.LabelText = "kWh/a"
        Me.lblRabaOE.LabelTextAlignment = System.Drawing.ContentAlignment.BottomLeft
        Me.lblRabaOE.Location = New System.Drawing.Point(410, 322)
        Me.lblRabaOE.Name = "lblRabaOE"
        Me.lblRabaOE.Size = New System.Drawing.Size(56, 16)
        Me.lblRabaOE.TabIndex = 127
        '
        'lblTokEnota
        '
        Me.lblTokEnota.BackColor = System.Drawing.Color.Transparent
        Me.lblTokEnota.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblTokEnota.ForeColor = System.Drawing.Color.White
        Me.lblTokEnota.LabelFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblTokEnota.LabelForeColor = System.Drawing.Color.DimGray
        Me.lblTokEnota.LabelImage = Nothing
        Me.lblTokEnota.LabelImageAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.lblTokEnota.LabelLineColor = System.Drawing.Color.Silver
        Me.lblTokEnota.LabelText = "mˉ¹"
        Me.lblTokEnota.LabelTextAlignment = System.Drawing.ContentAlignment.BottomLeft
        Me.lblTokEnota.Location = New System.Drawing.Point(410, 46)
        Me.lblTokEnota.Name = "lblTokEnota"
        Me.lblTokEnota.Size = New System.Drawing.Size(50, 16)
        Me.lblTokEnota.TabIndex = 107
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
        Me.txtRabaO.LabelTextAlignment = System.Drawing.ContentAlignment.BottomRight
        Me.txtRabaO.Location = New System.Drawing.Point(346, 322)
        Me.txtRabaO.Name = "txtRabaO"
        Me.txtRabaO.Size = New System.Drawing.Size(64, 16)
        Me.txtRabaO.TabIndex = 120
        '
        'lblMocH3E
        '
        Me.lblMocH3E.BackColor = System.Drawing.Color.Transparent
        Me.lblMocH3E.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblMocH3E.ForeColor = System.Drawing.Color.White
        Me.lblMocH3E.LabelFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblMocH3E.LabelForeColor = System.Drawing.Color.DimGray
        Me.lblMocH3E.LabelImage = Nothing
        Me.lblMocH3E.LabelImageAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.lblMocH3E.LabelLineColor = System.Drawing.Color.Silver
        Me.lblMocH3E.LabelText = "W/m³"
        Me.lblMocH3E.LabelTextAlignment = System.Drawing.ContentAlignment.BottomLeft
        Me.lblMocH3E.Location = New System.Drawing.Point(652, 262)
        Me.lblMocH3E.Name = "lblMocH3E"
        Me.lblMocH3E.Size = New System.Drawing.Size(55, 16)
        Me.lblMocH3E.TabIndex = 129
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
        Me.lblRabaO.Location = New System.Drawing.Point(0, 322)
        Me.lblRabaO.Name = "lblRabaO"
        Me.lblRabaO.Size = New System.Drawing.Size(346, 16)
        Me.lblRabaO.TabIndex = 116
        '
        'txtfo
        '
        Me.txtfo.BackColor = System.Drawing.Color.Transparent
        Me.txtfo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtfo.ForeColor = System.Drawing.Color.White
        Me.txtfo.LabelFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtfo.LabelForeColor = System.Drawing.Color.DimGray
        Me.txtfo.LabelImage = Nothing
        Me.txtfo.LabelImageAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.txtfo.LabelLineColor = System.Drawing.Color.Silver
        Me.txtfo.LabelText = "0000"
        Me.txtfo.LabelTextAlignment = System.Drawing.ContentAlignment.BottomRight
        Me.txtfo.Location = New System.Drawing.Point(354, 46)
        Me.txtfo.Name = "txtfo"
        Me.txtfo.Size = New System.Drawing.Size(56, 16)
        Me.txtfo.TabIndex = 106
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
        Me.txtMocH2.LabelTextAlignment = System.Drawing.ContentAlignment.BottomRight
        Me.txtMocH2.Location = New System.Drawing.Point(466, 262)
        Me.txtMocH2.Name = "txtMocH2"
        Me.txtMocH2.Size = New System.Drawing.Size(66, 16)
        Me.txtMocH2.TabIndex = 130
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
        Me.txtz.LabelTextAlignment = System.Drawing.ContentAlignment.BottomRight
        Me.txtz.Location = New System.Drawing.Point(354, 70)
        Me.txtz.Name = "txtz"
        Me.txtz.Size = New System.Drawing.Size(56, 16)
        Me.txtz.TabIndex = 138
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
        Me.lblFo.Location = New System.Drawing.Point(0, 46)
        Me.lblFo.Name = "lblFo"
        Me.lblFo.Size = New System.Drawing.Size(354, 16)
        Me.lblFo.TabIndex = 105
        '
        'lblUMaxEnota
        '
        Me.lblUMaxEnota.BackColor = System.Drawing.Color.Transparent
        Me.lblUMaxEnota.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblUMaxEnota.ForeColor = System.Drawing.Color.White
        Me.lblUMaxEnota.LabelFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblUMaxEnota.LabelForeColor = System.Drawing.Color.DimGray
        Me.lblUMaxEnota.LabelImage = Nothing
        Me.lblUMaxEnota.LabelImageAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.lblUMaxEnota.LabelLineColor = System.Drawing.Color.Silver
        Me.lblUMaxEnota.LabelText = "W/m²K"
        Me.lblUMaxEnota.LabelTextAlignment = System.Drawing.ContentAlignment.BottomLeft
        Me.lblUMaxEnota.Location = New System.Drawing.Point(410, 94)
        Me.lblUMaxEnota.Name = "lblUMaxEnota"
        Me.lblUMaxEnota.Size = New System.Drawing.Size(50, 16)
        Me.lblUMaxEnota.TabIndex = 104
        '
        'CNaziv11
        '
        Me.CNaziv11.BackColor = System.Drawing.Color.Transparent
        Me.CNaziv11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CNaziv11.ForeColor = System.Drawing.Color.White
        Me.CNaziv11.LabelFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CNaziv11.LabelForeColor = System.Drawing.Color.DimGray
        Me.CNaziv11.LabelImage = Nothing
        Me.CNaziv11.LabelImageAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.CNaziv11.LabelLineColor = System.Drawing.Color.Silver
        Me.CNaziv11.LabelText = "Razmerje med površino oken in toplotnega ovoja stavbe (z)"
        Me.CNaziv11.LabelTextAlignment = System.Drawing.ContentAlignment.BottomLeft
        Me.CNaziv11.Location = New System.Drawing.Point(0, 70)
        Me.CNaziv11.Name = "CNaziv11"
        Me.CNaziv11.Size = New System.Drawing.Size(354, 16)
        Me.CNaziv11.TabIndex = 137
        '
        'txtUSrednji
        '
        Me.txtUSrednji.BackColor = System.Drawing.Color.Transparent
        Me.txtUSrednji.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtUSrednji.ForeColor = System.Drawing.Color.White
        Me.txtUSrednji.LabelFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtUSrednji.LabelForeColor = System.Drawing.Color.DimGray
        Me.txtUSrednji.LabelImage = Nothing
        Me.txtUSrednji.LabelImageAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.txtUSrednji.LabelLineColor = System.Drawing.Color.Silver
        Me.txtUSrednji.LabelText = "0000"
        Me.txtUSrednji.LabelTextAlignment = System.Drawing.ContentAlignment.BottomRight
        Me.txtUSrednji.Location = New System.Drawing.Point(354, 94)
        Me.txtUSrednji.Name = "txtUSrednji"
        Me.txtUSrednji.Size = New System.Drawing.Size(56, 16)
        Me.txtUSrednji.TabIndex = 103
        '
        'lblMocO2E
        '
        Me.lblMocO2E.BackColor = System.Drawing.Color.White
        Me.lblMocO2E.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblMocO2E.ForeColor = System.Drawing.Color.White
        Me.lblMocO2E.LabelFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblMocO2E.LabelForeColor = System.Drawing.Color.DimGray
        Me.lblMocO2E.LabelImage = Nothing
        Me.lblMocO2E.LabelImageAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.lblMocO2E.LabelLineColor = System.Drawing.Color.Silver
        Me.lblMocO2E.LabelText = "W/m²"
        Me.lblMocO2E.LabelTextAlignment = System.Drawing.ContentAlignment.BottomLeft
        Me.lblMocO2E.Location = New System.Drawing.Point(532, 238)
        Me.lblMocO2E.Name = "lblMocO2E"
        Me.lblMocO2E.Size = New System.Drawing.Size(60, 16)
        Me.lblMocO2E.TabIndex = 126
        '
        'lblUSrednji
        '
        Me.lblUSrednji.BackColor = System.Drawing.Color.Transparent
        Me.lblUSrednji.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblUSrednji.ForeColor = System.Drawing.Color.White
        Me.lblUSrednji.LabelFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblUSrednji.LabelForeColor = System.Drawing.Color.DimGray
        Me.lblUSrednji.LabelImage = Nothing
        Me.lblUSrednji.LabelImageAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.lblUSrednji.LabelLineColor = System.Drawing.Color.Silver
        Me.lblUSrednji.LabelText = "Količnik specifičnih transmisijskih toplotnih izgub (H't)"
        Me.lblUSrednji.LabelTextAlignment = System.Drawing.ContentAlignment.BottomLeft
        Me.lblUSrednji.Location = New System.Drawing.Point(0, 94)
        Me.lblUSrednji.Name = "lblUSrednji"
        Me.lblUSrednji.Size = New System.Drawing.Size(354, 16)
        Me.lblUSrednji.TabIndex = 102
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
        Me.txtMocO2.LabelTextAlignment = System.Drawing.ContentAlignment.BottomRight
        Me.txtMocO2.Location = New System.Drawing.Point(466, 238)
        Me.txtMocO2.Name = "txtMocO2"
        Me.txtMocO2.Size = New System.Drawing.Size(66, 16)
        Me.txtMocO2.TabIndex = 125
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
        Me.CNaziv8.LabelText = "Spec. transmisijske izgube  Ht"
        Me.CNaziv8.LabelTextAlignment = System.Drawing.ContentAlignment.BottomLeft
        Me.CNaziv8.Location = New System.Drawing.Point(0, 154)
        Me.CNaziv8.Name = "CNaziv8"
        Me.CNaziv8.Size = New System.Drawing.Size(346, 16)
        Me.CNaziv8.TabIndex = 108
        '
        'lblMocO3E
        '
        Me.lblMocO3E.BackColor = System.Drawing.Color.White
        Me.lblMocO3E.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblMocO3E.ForeColor = System.Drawing.Color.White
        Me.lblMocO3E.LabelFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblMocO3E.LabelForeColor = System.Drawing.Color.DimGray
        Me.lblMocO3E.LabelImage = Nothing
        Me.lblMocO3E.LabelImageAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.lblMocO3E.LabelLineColor = System.Drawing.Color.Silver
        Me.lblMocO3E.LabelText = "W/m³"
        Me.lblMocO3E.LabelTextAlignment = System.Drawing.ContentAlignment.BottomLeft
        Me.lblMocO3E.Location = New System.Drawing.Point(652, 238)
        Me.lblMocO3E.Name = "lblMocO3E"
        Me.lblMocO3E.Size = New System.Drawing.Size(55, 16)
        Me.lblMocO3E.TabIndex = 124
        '
        'CNaziv4
        '
        Me.CNaziv4.BackColor = System.Drawing.Color.Transparent
        Me.CNaziv4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CNaziv4.ForeColor = System.Drawing.Color.White
        Me.CNaziv4.LabelFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CNaziv4.LabelForeColor = System.Drawing.Color.DimGray
        Me.CNaziv4.LabelImage = Nothing
        Me.CNaziv4.LabelImageAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.CNaziv4.LabelLineColor = System.Drawing.Color.Silver
        Me.CNaziv4.LabelText = "W/m²K"
        Me.CNaziv4.LabelTextAlignment = System.Drawing.ContentAlignment.BottomLeft
        Me.CNaziv4.Location = New System.Drawing.Point(410, 118)
        Me.CNaziv4.Name = "CNaziv4"
        Me.CNaziv4.Size = New System.Drawing.Size(50, 16)
        Me.CNaziv4.TabIndex = 136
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
        Me.txtMocO3.LabelTextAlignment = System.Drawing.ContentAlignment.BottomRight
        Me.txtMocO3.Location = New System.Drawing.Point(592, 238)
        Me.txtMocO3.Name = "txtMocO3"
        Me.txtMocO3.Size = New System.Drawing.Size(60, 16)
        Me.txtMocO3.TabIndex = 123
        '
        'CNaziv1
        '
        Me.CNaziv1.BackColor = System.Drawing.Color.Transparent
        Me.CNaziv1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CNaziv1.ForeColor = System.Drawing.Color.White
        Me.CNaziv1.LabelFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CNaziv1.LabelForeColor = System.Drawing.Color.DimGray
        Me.CNaziv1.LabelImage = Nothing
        Me.CNaziv1.LabelImageAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.CNaziv1.LabelLineColor = System.Drawing.Color.Silver
        Me.CNaziv1.LabelText = "Spec. ventilacijske izgube Hv"
        Me.CNaziv1.LabelTextAlignment = System.Drawing.ContentAlignment.BottomLeft
        Me.CNaziv1.Location = New System.Drawing.Point(0, 178)
        Me.CNaziv1.Name = "CNaziv1"
        Me.CNaziv1.Size = New System.Drawing.Size(346, 16)
        Me.CNaziv1.TabIndex = 108
        '
        'lblMocOE
        '
        Me.lblMocOE.BackColor = System.Drawing.Color.White
        Me.lblMocOE.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblMocOE.ForeColor = System.Drawing.Color.White
        Me.lblMocOE.LabelFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblMocOE.LabelForeColor = System.Drawing.Color.DimGray
        Me.lblMocOE.LabelImage = Nothing
        Me.lblMocOE.LabelImageAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.lblMocOE.LabelLineColor = System.Drawing.Color.Silver
        Me.lblMocOE.LabelText = "W"
        Me.lblMocOE.LabelTextAlignment = System.Drawing.ContentAlignment.BottomLeft
        Me.lblMocOE.Location = New System.Drawing.Point(410, 238)
        Me.lblMocOE.Name = "lblMocOE"
        Me.lblMocOE.Size = New System.Drawing.Size(56, 16)
        Me.lblMocOE.TabIndex = 122
        '
        'lblUenota
        '
        Me.lblUenota.BackColor = System.Drawing.Color.Transparent
        Me.lblUenota.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblUenota.ForeColor = System.Drawing.Color.White
        Me.lblUenota.LabelFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblUenota.LabelForeColor = System.Drawing.Color.DimGray
        Me.lblUenota.LabelImage = Nothing
        Me.lblUenota.LabelImageAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.lblUenota.LabelLineColor = System.Drawing.Color.Silver
        Me.lblUenota.LabelText = "m²"
        Me.lblUenota.LabelTextAlignment = System.Drawing.ContentAlignment.BottomLeft
        Me.lblUenota.Location = New System.Drawing.Point(410, 22)
        Me.lblUenota.Name = "lblUenota"
        Me.lblUenota.Size = New System.Drawing.Size(50, 16)
        Me.lblUenota.TabIndex = 101
        '
        'lblPovrsina
        '
        Me.lblPovrsina.BackColor = System.Drawing.Color.Transparent
        Me.lblPovrsina.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblPovrsina.ForeColor = System.Drawing.Color.White
        Me.lblPovrsina.LabelFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblPovrsina.LabelForeColor = System.Drawing.Color.DimGray
        Me.lblPovrsina.LabelImage = Nothing
        Me.lblPovrsina.LabelImageAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.lblPovrsina.LabelLineColor = System.Drawing.Color.Silver
        Me.lblPovrsina.LabelText = "Površina ovoja (A)"
        Me.lblPovrsina.LabelTextAlignment = System.Drawing.ContentAlignment.BottomLeft
        Me.lblPovrsina.Location = New System.Drawing.Point(0, 22)
        Me.lblPovrsina.Name = "lblPovrsina"
        Me.lblPovrsina.Size = New System.Drawing.Size(354, 16)
        Me.lblPovrsina.TabIndex = 99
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
        Me.txtMocO.LabelTextAlignment = System.Drawing.ContentAlignment.BottomRight
        Me.txtMocO.Location = New System.Drawing.Point(346, 238)
        Me.txtMocO.Name = "txtMocO"
        Me.txtMocO.Size = New System.Drawing.Size(64, 16)
        Me.txtMocO.TabIndex = 118
        '
        'txtTransmisijskeIzgube
        '
        Me.txtTransmisijskeIzgube.BackColor = System.Drawing.Color.Transparent
        Me.txtTransmisijskeIzgube.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtTransmisijskeIzgube.ForeColor = System.Drawing.Color.White
        Me.txtTransmisijskeIzgube.LabelFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtTransmisijskeIzgube.LabelForeColor = System.Drawing.Color.DimGray
        Me.txtTransmisijskeIzgube.LabelImage = Nothing
        Me.txtTransmisijskeIzgube.LabelImageAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.txtTransmisijskeIzgube.LabelLineColor = System.Drawing.Color.Silver
        Me.txtTransmisijskeIzgube.LabelText = "0000"
        Me.txtTransmisijskeIzgube.LabelTextAlignment = System.Drawing.ContentAlignment.BottomRight
        Me.txtTransmisijskeIzgube.Location = New System.Drawing.Point(346, 154)
        Me.txtTransmisijskeIzgube.Name = "txtTransmisijskeIzgube"
        Me.txtTransmisijskeIzgube.Size = New System.Drawing.Size(64, 16)
        Me.txtTransmisijskeIzgube.TabIndex = 109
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
        Me.lblMocO.Location = New System.Drawing.Point(0, 238)
        Me.lblMocO.Name = "lblMocO"
        Me.lblMocO.Size = New System.Drawing.Size(346, 16)
        Me.lblMocO.TabIndex = 114
        '
        'CNaziv3
        '
        Me.CNaziv3.BackColor = System.Drawing.Color.Transparent
        Me.CNaziv3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CNaziv3.ForeColor = System.Drawing.Color.White
        Me.CNaziv3.LabelFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CNaziv3.LabelForeColor = System.Drawing.Color.DimGray
        Me.CNaziv3.LabelImage = Nothing
        Me.CNaziv3.LabelImageAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.CNaziv3.LabelLineColor = System.Drawing.Color.Silver
        Me.CNaziv3.LabelText = "Informativna moč ogrevanja/hlajenja"
        Me.CNaziv3.LabelTextAlignment = System.Drawing.ContentAlignment.BottomLeft
        Me.CNaziv3.Location = New System.Drawing.Point(0, 214)
        Me.CNaziv3.Name = "CNaziv3"
        Me.CNaziv3.Size = New System.Drawing.Size(707, 16)
        Me.CNaziv3.TabIndex = 113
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
        Me.CNaziv9.Location = New System.Drawing.Point(0, 118)
        Me.CNaziv9.Name = "CNaziv9"
        Me.CNaziv9.Size = New System.Drawing.Size(354, 16)
        Me.CNaziv9.TabIndex = 134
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
        Me.txtUSrednjiKorigiran.LabelTextAlignment = System.Drawing.ContentAlignment.BottomRight
        Me.txtUSrednjiKorigiran.Location = New System.Drawing.Point(354, 118)
        Me.txtUSrednjiKorigiran.Name = "txtUSrednjiKorigiran"
        Me.txtUSrednjiKorigiran.Size = New System.Drawing.Size(56, 16)
        Me.txtUSrednjiKorigiran.TabIndex = 135
        '
        'txtVentilacijskeIzgube
        '
        Me.txtVentilacijskeIzgube.BackColor = System.Drawing.Color.Transparent
        Me.txtVentilacijskeIzgube.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtVentilacijskeIzgube.ForeColor = System.Drawing.Color.White
        Me.txtVentilacijskeIzgube.LabelFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtVentilacijskeIzgube.LabelForeColor = System.Drawing.Color.DimGray
        Me.txtVentilacijskeIzgube.LabelImage = Nothing
        Me.txtVentilacijskeIzgube.LabelImageAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.txtVentilacijskeIzgube.LabelLineColor = System.Drawing.Color.Silver
        Me.txtVentilacijskeIzgube.LabelText = "0000"
        Me.txtVentilacijskeIzgube.LabelTextAlignment = System.Drawing.ContentAlignment.BottomRight
        Me.txtVentilacijskeIzgube.Location = New System.Drawing.Point(346, 178)
        Me.txtVentilacijskeIzgube.Name = "txtVentilacijskeIzgube"
        Me.txtVentilacijskeIzgube.Size = New System.Drawing.Size(64, 16)
        Me.txtVentilacijskeIzgube.TabIndex = 109
        '
        'txtPovrsina
        '
        Me.txtPovrsina.BackColor = System.Drawing.Color.Transparent
        Me.txtPovrsina.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtPovrsina.ForeColor = System.Drawing.Color.White
        Me.txtPovrsina.LabelFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtPovrsina.LabelForeColor = System.Drawing.Color.DimGray
        Me.txtPovrsina.LabelImage = Nothing
        Me.txtPovrsina.LabelImageAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.txtPovrsina.LabelLineColor = System.Drawing.Color.Silver
        Me.txtPovrsina.LabelText = "0000"
        Me.txtPovrsina.LabelTextAlignment = System.Drawing.ContentAlignment.BottomRight
        Me.txtPovrsina.Location = New System.Drawing.Point(354, 22)
        Me.txtPovrsina.Name = "txtPovrsina"
        Me.txtPovrsina.Size = New System.Drawing.Size(56, 16)
        Me.txtPovrsina.TabIndex = 100
        '
        'CNaziv5
        '
        Me.CNaziv5.BackColor = System.Drawing.Color.Transparent
        Me.CNaziv5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CNaziv5.ForeColor = System.Drawing.Color.White
        Me.CNaziv5.LabelFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CNaziv5.LabelForeColor = System.Drawing.Color.DimGray
        Me.CNaziv5.LabelImage = Nothing
        Me.CNaziv5.LabelImageAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.CNaziv5.LabelLineColor = System.Drawing.Color.Silver
        Me.CNaziv5.LabelText = "W/K"
        Me.CNaziv5.LabelTextAlignment = System.Drawing.ContentAlignment.BottomLeft
        Me.CNaziv5.Location = New System.Drawing.Point(410, 178)
        Me.CNaziv5.Name = "CNaziv5"
        Me.CNaziv5.Size = New System.Drawing.Size(50, 16)
        Me.CNaziv5.TabIndex = 110
        '
        'CNaziv6
        '
        Me.CNaziv6.BackColor = System.Drawing.Color.Transparent
        Me.CNaziv6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CNaziv6.ForeColor = System.Drawing.Color.White
        Me.CNaziv6.LabelFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CNaziv6.LabelForeColor = System.Drawing.Color.DimGray
        Me.CNaziv6.LabelImage = Nothing
        Me.CNaziv6.LabelImageAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.CNaziv6.LabelLineColor = System.Drawing.Color.Silver
        Me.CNaziv6.LabelText = "W/K"
        Me.CNaziv6.LabelTextAlignment = System.Drawing.ContentAlignment.BottomLeft
        Me.CNaziv6.Location = New System.Drawing.Point(410, 154)
        Me.CNaziv6.Name = "CNaziv6"
        Me.CNaziv6.Size = New System.Drawing.Size(50, 16)
        Me.CNaziv6.TabIndex = 110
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
        'cAnalizaCona
        '
        Me.Controls.Add(Me.pnlVsebina)
        Me.Controls.Add(Me.pnlZgoraj)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Name = "cAnalizaCona"
        Me.Size = New System.Drawing.Size(838, 673)
        Me.pnlZgoraj.ResumeLayout(False)
        Me.pnlVsebina.ResumeLayout(False)
        CType(Me.tabAnaliza, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabAnaliza.ResumeLayout(False)
        Me.TabPageAdv1.ResumeLayout(False)
        Me.TabPageAdv1.PerformLayout()
        CType(Me.gridAnaliza, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPageAdv2.ResumeLayout(False)
        CType(Me.gridHlajenje, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlPodatki.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlZgoraj As System.Windows.Forms.Panel
    Friend WithEvents pnlVsebina As System.Windows.Forms.Panel
    Friend WithEvents lblZunanjiOvoj As BravoLor.cNaziv
    Friend WithEvents imListCone As System.Windows.Forms.ImageList
    Friend WithEvents btnIzpis As System.Windows.Forms.Button
    Friend WithEvents lblTokEnota As BravoLor.cNaziv
    Friend WithEvents txtfo As BravoLor.cNaziv
    Friend WithEvents lblFo As BravoLor.cNaziv
    Friend WithEvents lblUMaxEnota As BravoLor.cNaziv
    Friend WithEvents txtUSrednji As BravoLor.cNaziv
    Friend WithEvents lblUSrednji As BravoLor.cNaziv
    Friend WithEvents lblUenota As BravoLor.cNaziv
    Friend WithEvents txtPovrsina As BravoLor.cNaziv
    Friend WithEvents lblPovrsina As BravoLor.cNaziv
    Friend WithEvents CNaziv6 As BravoLor.cNaziv
    Friend WithEvents txtTransmisijskeIzgube As BravoLor.cNaziv
    Friend WithEvents gridHlajenje As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents CNaziv2 As BravoLor.cNaziv
    Friend WithEvents CNaziv3 As BravoLor.cNaziv
    Friend WithEvents lblMocO As BravoLor.cNaziv
    Friend WithEvents lblRabaH As BravoLor.cNaziv
    Friend WithEvents lblRabaO As BravoLor.cNaziv
    Friend WithEvents lblMocH As BravoLor.cNaziv
    Friend WithEvents txtRabaH As BravoLor.cNaziv
    Friend WithEvents txtRabaO As BravoLor.cNaziv
    Friend WithEvents txtMocH As BravoLor.cNaziv
    Friend WithEvents txtMocO As BravoLor.cNaziv
    Friend WithEvents lblMocOE As BravoLor.cNaziv
    Friend WithEvents lblMocO2E As BravoLor.cNaziv
    Friend WithEvents txtMocO2 As BravoLor.cNaziv
    Friend WithEvents lblMocO3E As BravoLor.cNaziv
    Friend WithEvents txtMocO3 As BravoLor.cNaziv
    Friend WithEvents lblRabaH2E As BravoLor.cNaziv
    Friend WithEvents lblRabaO2E As BravoLor.cNaziv
    Friend WithEvents txtRabaH2 As BravoLor.cNaziv
    Friend WithEvents lblMocH2E As BravoLor.cNaziv
    Friend WithEvents lblRabaH3E As BravoLor.cNaziv
    Friend WithEvents txtRabaO2 As BravoLor.cNaziv
    Friend WithEvents txtRabaH3 As BravoLor.cNaziv
    Friend WithEvents lblRabaHE As BravoLor.cNaziv
    Friend WithEvents txtMocH2 As BravoLor.cNaziv
    Friend WithEvents lblRabaO3E As BravoLor.cNaziv
    Friend WithEvents lblMocH3E As BravoLor.cNaziv
    Friend WithEvents txtRabaO3 As BravoLor.cNaziv
    Friend WithEvents lblRabaOE As BravoLor.cNaziv
    Friend WithEvents txtMocH3 As BravoLor.cNaziv
    Friend WithEvents lblMocHE As BravoLor.cNaziv
    Friend WithEvents CNaziv5 As BravoLor.cNaziv
    Friend WithEvents txtVentilacijskeIzgube As BravoLor.cNaziv
    Friend WithEvents CNaziv1 As BravoLor.cNaziv
    Friend WithEvents CNaziv7 As BravoLor.cNaziv
    Friend WithEvents txtz As BravoLor.cNaziv
    Friend WithEvents CNaziv11 As BravoLor.cNaziv
    Friend WithEvents CNaziv4 As BravoLor.cNaziv
    Friend WithEvents txtUSrednjiKorigiran As BravoLor.cNaziv
    Friend WithEvents CNaziv9 As BravoLor.cNaziv
    Friend WithEvents gridAnaliza As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents pnlPodatki As System.Windows.Forms.Panel
    Friend WithEvents CNaziv10 As BravoLor.cNaziv
    Friend WithEvents tabAnaliza As Syncfusion.Windows.Forms.Tools.TabControlAdv
    Friend WithEvents TabPageAdv2 As Syncfusion.Windows.Forms.Tools.TabPageAdv
    Friend WithEvents TabPageAdv1 As Syncfusion.Windows.Forms.Tools.TabPageAdv
    Friend WithEvents cbQt As System.Windows.Forms.CheckBox
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents cbPNas As System.Windows.Forms.CheckBox
    Friend WithEvents cbPDej As System.Windows.Forms.CheckBox
    Friend WithEvents cbKondenzat As System.Windows.Forms.CheckBox
    Friend WithEvents cbTemp As System.Windows.Forms.CheckBox
    Friend WithEvents CNaziv8 As BravoLor.cNaziv
End Class
