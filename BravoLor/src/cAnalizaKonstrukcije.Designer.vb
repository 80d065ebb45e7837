<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class cAnalizaKonstrukcije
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(cAnalizaKonstrukcije))
        Me.pnlZgoraj = New System.Windows.Forms.Panel()
        Me.pnlVsebina = New System.Windows.Forms.Panel()
        Me.tabAnaliza = New Syncfusion.Windows.Forms.Tools.TabControlAdv()
        Me.TabPageAdv1 = New Syncfusion.Windows.Forms.Tools.TabPageAdv()
        Me.btnNazaj = New System.Windows.Forms.Button()
        Me.cbQt = New System.Windows.Forms.CheckBox()
        Me.btnPrint = New System.Windows.Forms.Button()
        Me.cbPNas = New System.Windows.Forms.CheckBox()
        Me.cbPDej = New System.Windows.Forms.CheckBox()
        Me.cbKondenzat = New System.Windows.Forms.CheckBox()
        Me.cbTemp = New System.Windows.Forms.CheckBox()
        Me.gridAnaliza = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.TabPageAdv2 = New Syncfusion.Windows.Forms.Tools.TabPageAdv()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.rb12 = New System.Windows.Forms.RadioButton()
        Me.rb11 = New System.Windows.Forms.RadioButton()
        Me.rb10 = New System.Windows.Forms.RadioButton()
        Me.rb9 = New System.Windows.Forms.RadioButton()
        Me.rb8 = New System.Windows.Forms.RadioButton()
        Me.rb7 = New System.Windows.Forms.RadioButton()
        Me.rb6 = New System.Windows.Forms.RadioButton()
        Me.rb5 = New System.Windows.Forms.RadioButton()
        Me.rb4 = New System.Windows.Forms.RadioButton()
        Me.rb3 = New System.Windows.Forms.RadioButton()
        Me.rb2 = New System.Windows.Forms.RadioButton()
        Me.rb1 = New System.Windows.Forms.RadioButton()
        Me.pnlGrafTemp = New System.Windows.Forms.Panel()
        Me.TabPageAdv3 = New Syncfusion.Windows.Forms.Tools.TabPageAdv()
        Me.lblTlakD = New System.Windows.Forms.Label()
        Me.lblTlakN = New System.Windows.Forms.Label()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.rbk12 = New System.Windows.Forms.RadioButton()
        Me.rbk11 = New System.Windows.Forms.RadioButton()
        Me.rbk10 = New System.Windows.Forms.RadioButton()
        Me.rbk09 = New System.Windows.Forms.RadioButton()
        Me.rbk08 = New System.Windows.Forms.RadioButton()
        Me.rbk07 = New System.Windows.Forms.RadioButton()
        Me.rbk06 = New System.Windows.Forms.RadioButton()
        Me.rbk05 = New System.Windows.Forms.RadioButton()
        Me.rbk04 = New System.Windows.Forms.RadioButton()
        Me.rbk03 = New System.Windows.Forms.RadioButton()
        Me.rbk02 = New System.Windows.Forms.RadioButton()
        Me.rbk01 = New System.Windows.Forms.RadioButton()
        Me.pnlGrafDifuzija = New System.Windows.Forms.Panel()
        Me.ImStatus = New System.Windows.Forms.ImageList(Me.components)
        Me.lblKondenzacijaLesChk = New BravoLor.cNaziv()
        Me.txtKondenzacijaLes = New BravoLor.cNaziv()
        Me.lblKondenzacijaLes = New BravoLor.cNaziv()
        Me.lblFaktorPovrsineChk = New BravoLor.cNaziv()
        Me.txtFaktorPovrsine = New BravoLor.cNaziv()
        Me.lblFaktorPovrsine = New BravoLor.cNaziv()
        Me.lblKondenzacijaKonstrukcijaChk = New BravoLor.cNaziv()
        Me.lblKondenzacijaPovrsinaChk = New BravoLor.cNaziv()
        Me.txtKondenzacijaKonstrukcijaChk = New BravoLor.cNaziv()
        Me.txtKondenzacijaPovrsinaChk = New BravoLor.cNaziv()
        Me.lblKondenzatEnota = New BravoLor.cNaziv()
        Me.txtMaxKondenzat = New BravoLor.cNaziv()
        Me.lblTok = New BravoLor.cNaziv()
        Me.lblUMaxEnota = New BravoLor.cNaziv()
        Me.txtUmax = New BravoLor.cNaziv()
        Me.lblUMax = New BravoLor.cNaziv()
        Me.lblUenota = New BravoLor.cNaziv()
        Me.txtU = New BravoLor.cNaziv()
        Me.lblU = New BravoLor.cNaziv()
        Me.lblPovzetek = New BravoLor.cNaziv()
        Me.CNaziv4 = New BravoLor.cNaziv()
        Me.txtMinFaktorPovrsineMesec = New BravoLor.cNaziv()
        Me.CNaziv3 = New BravoLor.cNaziv()
        Me.txtFaktorPovrsineMesec = New BravoLor.cNaziv()
        Me.lblMinFaktorPovrsineMesec = New BravoLor.cNaziv()
        Me.lblFaktorPovrsineMesec = New BravoLor.cNaziv()
        Me.Graf1 = New BravoLor.graf()
        Me.lblTopVpojnostEnota = New BravoLor.cNaziv()
        Me.txtTopVpojnost = New BravoLor.cNaziv()
        Me.lblTopVpojnost = New BravoLor.cNaziv()
        Me.lblTempPovrsinaEnota = New BravoLor.cNaziv()
        Me.txtTempPovrsina = New BravoLor.cNaziv()
        Me.lnlTempPovrsina = New BravoLor.cNaziv()
        Me.CNaziv10 = New BravoLor.cNaziv()
        Me.Graf2 = New BravoLor.graf()
        Me.CNaziv2 = New BravoLor.cNaziv()
        Me.txtKondenzat = New BravoLor.cNaziv()
        Me.lblKondenzat = New BravoLor.cNaziv()
        Me.txtKondenzacijaKonstrukcija = New BravoLor.cNaziv()
        Me.lblKondenzacijaKonstrukcija = New BravoLor.cNaziv()
        Me.txtKondenzacijaPovrsina = New BravoLor.cNaziv()
        Me.lblKondenzacijaPovrsina = New BravoLor.cNaziv()
        Me.CNaziv7 = New BravoLor.cNaziv()
        Me.lblControlHeader = New BravoLor.cNaziv()
        Me.pnlZgoraj.SuspendLayout()
        Me.pnlVsebina.SuspendLayout()
        CType(Me.tabAnaliza, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabAnaliza.SuspendLayout()
        Me.TabPageAdv1.SuspendLayout()
        CType(Me.gridAnaliza, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPageAdv2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.pnlGrafTemp.SuspendLayout()
        Me.TabPageAdv3.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.pnlGrafDifuzija.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlZgoraj
        '
        Me.pnlZgoraj.BackColor = System.Drawing.Color.White
        Me.pnlZgoraj.Controls.Add(Me.lblControlHeader)
        Me.pnlZgoraj.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlZgoraj.Location = New System.Drawing.Point(2, 0)
        Me.pnlZgoraj.Name = "pnlZgoraj"
        Me.pnlZgoraj.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.pnlZgoraj.Size = New System.Drawing.Size(836, 21)
        Me.pnlZgoraj.TabIndex = 1
        '
        'pnlVsebina
        '
        Me.pnlVsebina.BackColor = System.Drawing.Color.White
        Me.pnlVsebina.Controls.Add(Me.tabAnaliza)
        Me.pnlVsebina.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlVsebina.Location = New System.Drawing.Point(2, 21)
        Me.pnlVsebina.Name = "pnlVsebina"
        Me.pnlVsebina.Padding = New System.Windows.Forms.Padding(5, 10, 0, 0)
        Me.pnlVsebina.Size = New System.Drawing.Size(836, 652)
        Me.pnlVsebina.TabIndex = 2
        '
        'tabAnaliza
        '
        Me.tabAnaliza.ActiveTabColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.tabAnaliza.ActiveTabFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.tabAnaliza.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tabAnaliza.Controls.Add(Me.TabPageAdv1)
        Me.tabAnaliza.Controls.Add(Me.TabPageAdv2)
        Me.tabAnaliza.Controls.Add(Me.TabPageAdv3)
        Me.tabAnaliza.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabAnaliza.FocusOnTabClick = False
        Me.tabAnaliza.InactiveTabColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.tabAnaliza.ItemSize = New System.Drawing.Size(130, 22)
        Me.tabAnaliza.Location = New System.Drawing.Point(5, 10)
        Me.tabAnaliza.Name = "tabAnaliza"
        Me.tabAnaliza.Size = New System.Drawing.Size(831, 642)
        Me.tabAnaliza.TabGap = 1
        Me.tabAnaliza.TabIndex = 38
        Me.tabAnaliza.TabPanelBackColor = System.Drawing.Color.White
        Me.tabAnaliza.TabStyle = GetType(Syncfusion.Windows.Forms.Tools.TabRendererBlendDark)
        '
        'TabPageAdv1
        '
        Me.TabPageAdv1.Controls.Add(Me.btnNazaj)
        Me.TabPageAdv1.Controls.Add(Me.cbQt)
        Me.TabPageAdv1.Controls.Add(Me.btnPrint)
        Me.TabPageAdv1.Controls.Add(Me.cbPNas)
        Me.TabPageAdv1.Controls.Add(Me.cbPDej)
        Me.TabPageAdv1.Controls.Add(Me.cbKondenzat)
        Me.TabPageAdv1.Controls.Add(Me.cbTemp)
        Me.TabPageAdv1.Controls.Add(Me.gridAnaliza)
        Me.TabPageAdv1.Controls.Add(Me.lblKondenzacijaLesChk)
        Me.TabPageAdv1.Controls.Add(Me.txtKondenzacijaLes)
        Me.TabPageAdv1.Controls.Add(Me.lblKondenzacijaLes)
        Me.TabPageAdv1.Controls.Add(Me.lblFaktorPovrsineChk)
        Me.TabPageAdv1.Controls.Add(Me.txtFaktorPovrsine)
        Me.TabPageAdv1.Controls.Add(Me.lblFaktorPovrsine)
        Me.TabPageAdv1.Controls.Add(Me.lblKondenzacijaKonstrukcijaChk)
        Me.TabPageAdv1.Controls.Add(Me.lblKondenzacijaPovrsinaChk)
        Me.TabPageAdv1.Controls.Add(Me.txtKondenzacijaKonstrukcijaChk)
        Me.TabPageAdv1.Controls.Add(Me.txtKondenzacijaPovrsinaChk)
        Me.TabPageAdv1.Controls.Add(Me.lblKondenzatEnota)
        Me.TabPageAdv1.Controls.Add(Me.txtMaxKondenzat)
        Me.TabPageAdv1.Controls.Add(Me.lblTok)
        Me.TabPageAdv1.Controls.Add(Me.lblUMaxEnota)
        Me.TabPageAdv1.Controls.Add(Me.txtUmax)
        Me.TabPageAdv1.Controls.Add(Me.lblUMax)
        Me.TabPageAdv1.Controls.Add(Me.lblUenota)
        Me.TabPageAdv1.Controls.Add(Me.txtU)
        Me.TabPageAdv1.Controls.Add(Me.lblU)
        Me.TabPageAdv1.Controls.Add(Me.lblPovzetek)
        Me.TabPageAdv1.Image = Nothing
        Me.TabPageAdv1.ImageSize = New System.Drawing.Size(16, 16)
        Me.TabPageAdv1.Location = New System.Drawing.Point(0, 21)
        Me.TabPageAdv1.Name = "TabPageAdv1"
        Me.TabPageAdv1.ShowCloseButton = True
        Me.TabPageAdv1.Size = New System.Drawing.Size(831, 621)
        Me.TabPageAdv1.TabBackColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.TabPageAdv1.TabForeColor = System.Drawing.Color.Black
        Me.TabPageAdv1.TabIndex = 1
        Me.TabPageAdv1.Text = "Analiza"
        Me.TabPageAdv1.ThemesEnabled = False
        '
        'btnNazaj
        '
        Me.btnNazaj.BackColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.btnNazaj.FlatAppearance.BorderSize = 0
        Me.btnNazaj.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNazaj.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btnNazaj.ForeColor = System.Drawing.Color.White
        Me.btnNazaj.Location = New System.Drawing.Point(66, 594)
        Me.btnNazaj.Name = "btnNazaj"
        Me.btnNazaj.Size = New System.Drawing.Size(62, 20)
        Me.btnNazaj.TabIndex = 150
        Me.btnNazaj.Text = "Nazaj"
        Me.btnNazaj.UseVisualStyleBackColor = False
        '
        'cbQt
        '
        Me.cbQt.AutoSize = True
        Me.cbQt.Location = New System.Drawing.Point(322, 562)
        Me.cbQt.Name = "cbQt"
        Me.cbQt.Size = New System.Drawing.Size(217, 17)
        Me.cbQt.TabIndex = 146
        Me.cbQt.Tag = "10"
        Me.cbQt.Text = "mesečna količina kondenzata gc [kg/m²]"
        Me.cbQt.UseVisualStyleBackColor = True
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
        Me.btnPrint.Text = "Izpis"
        Me.btnPrint.UseVisualStyleBackColor = False
        '
        'cbPNas
        '
        Me.cbPNas.AutoSize = True
        Me.cbPNas.Location = New System.Drawing.Point(620, 562)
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
        Me.cbPDej.Location = New System.Drawing.Point(542, 562)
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
        Me.cbKondenzat.Location = New System.Drawing.Point(107, 562)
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
        Me.cbTemp.Location = New System.Drawing.Point(0, 562)
        Me.cbTemp.Name = "cbTemp"
        Me.cbTemp.Size = New System.Drawing.Size(109, 17)
        Me.cbTemp.TabIndex = 141
        Me.cbTemp.Tag = "6"
        Me.cbTemp.Text = "temperatura [°C]"
        Me.cbTemp.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cbTemp.UseVisualStyleBackColor = True
        '
        'gridAnaliza
        '
        Me.gridAnaliza.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None
        Me.gridAnaliza.AllowEditing = False
        Me.gridAnaliza.AllowMerging = C1.Win.C1FlexGrid.AllowMergingEnum.FixedOnly
        Me.gridAnaliza.AllowResizing = C1.Win.C1FlexGrid.AllowResizingEnum.None
        Me.gridAnaliza.AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None
        Me.gridAnaliza.BackColor = System.Drawing.Color.Transparent
        Me.gridAnaliza.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.None
        Me.gridAnaliza.ColumnInfo = "0,0,0,0,0,90,Columns:"
        Me.gridAnaliza.ExtendLastCol = True
        Me.gridAnaliza.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.gridAnaliza.ForeColor = System.Drawing.Color.DimGray
        Me.gridAnaliza.HighLight = C1.Win.C1FlexGrid.HighLightEnum.Never
        Me.gridAnaliza.Location = New System.Drawing.Point(0, 210)
        Me.gridAnaliza.Name = "gridAnaliza"
        Me.gridAnaliza.Rows.Count = 2
        Me.gridAnaliza.Rows.DefaultSize = 20
        Me.gridAnaliza.Rows.Fixed = 2
        Me.gridAnaliza.Rows.MinSize = 20
        Me.gridAnaliza.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
        Me.gridAnaliza.Size = New System.Drawing.Size(823, 340)
        Me.gridAnaliza.StyleInfo = resources.GetString("gridAnaliza.StyleInfo")
        Me.gridAnaliza.TabIndex = 89
        '
        'TabPageAdv2
        '
        Me.TabPageAdv2.Controls.Add(Me.CNaziv4)
        Me.TabPageAdv2.Controls.Add(Me.txtMinFaktorPovrsineMesec)
        Me.TabPageAdv2.Controls.Add(Me.CNaziv3)
        Me.TabPageAdv2.Controls.Add(Me.txtFaktorPovrsineMesec)
        Me.TabPageAdv2.Controls.Add(Me.lblMinFaktorPovrsineMesec)
        Me.TabPageAdv2.Controls.Add(Me.lblFaktorPovrsineMesec)
        Me.TabPageAdv2.Controls.Add(Me.Panel1)
        Me.TabPageAdv2.Controls.Add(Me.pnlGrafTemp)
        Me.TabPageAdv2.Controls.Add(Me.lblTopVpojnostEnota)
        Me.TabPageAdv2.Controls.Add(Me.txtTopVpojnost)
        Me.TabPageAdv2.Controls.Add(Me.lblTopVpojnost)
        Me.TabPageAdv2.Controls.Add(Me.lblTempPovrsinaEnota)
        Me.TabPageAdv2.Controls.Add(Me.txtTempPovrsina)
        Me.TabPageAdv2.Controls.Add(Me.lnlTempPovrsina)
        Me.TabPageAdv2.Controls.Add(Me.CNaziv10)
        Me.TabPageAdv2.Image = Nothing
        Me.TabPageAdv2.ImageSize = New System.Drawing.Size(16, 16)
        Me.TabPageAdv2.Location = New System.Drawing.Point(0, 21)
        Me.TabPageAdv2.Name = "TabPageAdv2"
        Me.TabPageAdv2.ShowCloseButton = True
        Me.TabPageAdv2.Size = New System.Drawing.Size(831, 621)
        Me.TabPageAdv2.TabBackColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.TabPageAdv2.TabForeColor = System.Drawing.Color.Black
        Me.TabPageAdv2.TabIndex = 2
        Me.TabPageAdv2.Text = "Temperature v konst."
        Me.TabPageAdv2.ThemesEnabled = False
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.rb12)
        Me.Panel1.Controls.Add(Me.rb11)
        Me.Panel1.Controls.Add(Me.rb10)
        Me.Panel1.Controls.Add(Me.rb9)
        Me.Panel1.Controls.Add(Me.rb8)
        Me.Panel1.Controls.Add(Me.rb7)
        Me.Panel1.Controls.Add(Me.rb6)
        Me.Panel1.Controls.Add(Me.rb5)
        Me.Panel1.Controls.Add(Me.rb4)
        Me.Panel1.Controls.Add(Me.rb3)
        Me.Panel1.Controls.Add(Me.rb2)
        Me.Panel1.Controls.Add(Me.rb1)
        Me.Panel1.Location = New System.Drawing.Point(0, 512)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(831, 33)
        Me.Panel1.TabIndex = 140
        '
        'rb12
        '
        Me.rb12.AutoSize = True
        Me.rb12.Location = New System.Drawing.Point(527, 8)
        Me.rb12.Name = "rb12"
        Me.rb12.Size = New System.Drawing.Size(43, 17)
        Me.rb12.TabIndex = 11
        Me.rb12.TabStop = True
        Me.rb12.Tag = "12"
        Me.rb12.Text = "Dec"
        Me.rb12.UseVisualStyleBackColor = True
        '
        'rb11
        '
        Me.rb11.AutoSize = True
        Me.rb11.Location = New System.Drawing.Point(480, 8)
        Me.rb11.Name = "rb11"
        Me.rb11.Size = New System.Drawing.Size(44, 17)
        Me.rb11.TabIndex = 10
        Me.rb11.TabStop = True
        Me.rb11.Tag = "11"
        Me.rb11.Text = "Nov"
        Me.rb11.UseVisualStyleBackColor = True
        '
        'rb10
        '
        Me.rb10.AutoSize = True
        Me.rb10.Location = New System.Drawing.Point(433, 8)
        Me.rb10.Name = "rb10"
        Me.rb10.Size = New System.Drawing.Size(42, 17)
        Me.rb10.TabIndex = 9
        Me.rb10.TabStop = True
        Me.rb10.Tag = "10"
        Me.rb10.Text = "Okt"
        Me.rb10.UseVisualStyleBackColor = True
        '
        'rb9
        '
        Me.rb9.AutoSize = True
        Me.rb9.Location = New System.Drawing.Point(386, 8)
        Me.rb9.Name = "rb9"
        Me.rb9.Size = New System.Drawing.Size(43, 17)
        Me.rb9.TabIndex = 8
        Me.rb9.TabStop = True
        Me.rb9.Tag = "09"
        Me.rb9.Text = "Sep"
        Me.rb9.UseVisualStyleBackColor = True
        '
        'rb8
        '
        Me.rb8.AutoSize = True
        Me.rb8.Location = New System.Drawing.Point(339, 8)
        Me.rb8.Name = "rb8"
        Me.rb8.Size = New System.Drawing.Size(44, 17)
        Me.rb8.TabIndex = 7
        Me.rb8.TabStop = True
        Me.rb8.Tag = "08"
        Me.rb8.Text = "Avg"
        Me.rb8.UseVisualStyleBackColor = True
        '
        'rb7
        '
        Me.rb7.AutoSize = True
        Me.rb7.Location = New System.Drawing.Point(292, 8)
        Me.rb7.Name = "rb7"
        Me.rb7.Size = New System.Drawing.Size(38, 17)
        Me.rb7.TabIndex = 6
        Me.rb7.TabStop = True
        Me.rb7.Tag = "07"
        Me.rb7.Text = "Jul"
        Me.rb7.UseVisualStyleBackColor = True
        '
        'rb6
        '
        Me.rb6.AutoSize = True
        Me.rb6.Location = New System.Drawing.Point(244, 8)
        Me.rb6.Name = "rb6"
        Me.rb6.Size = New System.Drawing.Size(42, 17)
        Me.rb6.TabIndex = 5
        Me.rb6.TabStop = True
        Me.rb6.Tag = "06"
        Me.rb6.Text = "Jun"
        Me.rb6.UseVisualStyleBackColor = True
        '
        'rb5
        '
        Me.rb5.AutoSize = True
        Me.rb5.Location = New System.Drawing.Point(197, 8)
        Me.rb5.Name = "rb5"
        Me.rb5.Size = New System.Drawing.Size(42, 17)
        Me.rb5.TabIndex = 4
        Me.rb5.TabStop = True
        Me.rb5.Tag = "05"
        Me.rb5.Text = "Maj"
        Me.rb5.UseVisualStyleBackColor = True
        '
        'rb4
        '
        Me.rb4.AutoSize = True
        Me.rb4.Location = New System.Drawing.Point(150, 8)
        Me.rb4.Name = "rb4"
        Me.rb4.Size = New System.Drawing.Size(42, 17)
        Me.rb4.TabIndex = 3
        Me.rb4.TabStop = True
        Me.rb4.Tag = "04"
        Me.rb4.Text = "Apr"
        Me.rb4.UseVisualStyleBackColor = True
        '
        'rb3
        '
        Me.rb3.AutoSize = True
        Me.rb3.Location = New System.Drawing.Point(103, 8)
        Me.rb3.Name = "rb3"
        Me.rb3.Size = New System.Drawing.Size(43, 17)
        Me.rb3.TabIndex = 2
        Me.rb3.TabStop = True
        Me.rb3.Tag = "03"
        Me.rb3.Text = "Mar"
        Me.rb3.UseVisualStyleBackColor = True
        '
        'rb2
        '
        Me.rb2.AutoSize = True
        Me.rb2.Location = New System.Drawing.Point(56, 8)
        Me.rb2.Name = "rb2"
        Me.rb2.Size = New System.Drawing.Size(43, 17)
        Me.rb2.TabIndex = 1
        Me.rb2.TabStop = True
        Me.rb2.Tag = "02"
        Me.rb2.Text = "Feb"
        Me.rb2.UseVisualStyleBackColor = True
        '
        'rb1
        '
        Me.rb1.AutoSize = True
        Me.rb1.Location = New System.Drawing.Point(9, 8)
        Me.rb1.Name = "rb1"
        Me.rb1.Size = New System.Drawing.Size(42, 17)
        Me.rb1.TabIndex = 0
        Me.rb1.TabStop = True
        Me.rb1.Tag = "01"
        Me.rb1.Text = "Jan"
        Me.rb1.UseVisualStyleBackColor = True
        '
        'pnlGrafTemp
        '
        Me.pnlGrafTemp.Controls.Add(Me.Graf1)
        Me.pnlGrafTemp.Location = New System.Drawing.Point(0, 210)
        Me.pnlGrafTemp.Name = "pnlGrafTemp"
        Me.pnlGrafTemp.Size = New System.Drawing.Size(831, 296)
        Me.pnlGrafTemp.TabIndex = 104
        '
        'TabPageAdv3
        '
        Me.TabPageAdv3.Controls.Add(Me.lblTlakD)
        Me.TabPageAdv3.Controls.Add(Me.lblTlakN)
        Me.TabPageAdv3.Controls.Add(Me.Panel4)
        Me.TabPageAdv3.Controls.Add(Me.Panel3)
        Me.TabPageAdv3.Controls.Add(Me.Panel2)
        Me.TabPageAdv3.Controls.Add(Me.pnlGrafDifuzija)
        Me.TabPageAdv3.Controls.Add(Me.CNaziv2)
        Me.TabPageAdv3.Controls.Add(Me.txtKondenzat)
        Me.TabPageAdv3.Controls.Add(Me.lblKondenzat)
        Me.TabPageAdv3.Controls.Add(Me.txtKondenzacijaKonstrukcija)
        Me.TabPageAdv3.Controls.Add(Me.lblKondenzacijaKonstrukcija)
        Me.TabPageAdv3.Controls.Add(Me.txtKondenzacijaPovrsina)
        Me.TabPageAdv3.Controls.Add(Me.lblKondenzacijaPovrsina)
        Me.TabPageAdv3.Controls.Add(Me.CNaziv7)
        Me.TabPageAdv3.Image = Nothing
        Me.TabPageAdv3.ImageSize = New System.Drawing.Size(16, 16)
        Me.TabPageAdv3.Location = New System.Drawing.Point(0, 21)
        Me.TabPageAdv3.Name = "TabPageAdv3"
        Me.TabPageAdv3.ShowCloseButton = True
        Me.TabPageAdv3.Size = New System.Drawing.Size(831, 621)
        Me.TabPageAdv3.TabBackColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.TabPageAdv3.TabForeColor = System.Drawing.Color.Black
        Me.TabPageAdv3.TabIndex = 3
        Me.TabPageAdv3.Text = "Difuzija vodne pare"
        Me.TabPageAdv3.ThemesEnabled = False
        '
        'lblTlakD
        '
        Me.lblTlakD.AutoSize = True
        Me.lblTlakD.Location = New System.Drawing.Point(697, 192)
        Me.lblTlakD.Name = "lblTlakD"
        Me.lblTlakD.Size = New System.Drawing.Size(124, 13)
        Me.lblTlakD.TabIndex = 148
        Me.lblTlakD.Text = "Parcialni tlak vodne pare"
        '
        'lblTlakN
        '
        Me.lblTlakN.AutoSize = True
        Me.lblTlakN.Location = New System.Drawing.Point(697, 173)
        Me.lblTlakN.Name = "lblTlakN"
        Me.lblTlakN.Size = New System.Drawing.Size(132, 13)
        Me.lblTlakN.TabIndex = 147
        Me.lblTlakN.Text = "Tlak nasičenja vodne pare"
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.DarkBlue
        Me.Panel4.Location = New System.Drawing.Point(601, 179)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(90, 2)
        Me.Panel4.TabIndex = 146
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.Red
        Me.Panel3.Location = New System.Drawing.Point(601, 199)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(90, 2)
        Me.Panel3.TabIndex = 145
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.rbk12)
        Me.Panel2.Controls.Add(Me.rbk11)
        Me.Panel2.Controls.Add(Me.rbk10)
        Me.Panel2.Controls.Add(Me.rbk09)
        Me.Panel2.Controls.Add(Me.rbk08)
        Me.Panel2.Controls.Add(Me.rbk07)
        Me.Panel2.Controls.Add(Me.rbk06)
        Me.Panel2.Controls.Add(Me.rbk05)
        Me.Panel2.Controls.Add(Me.rbk04)
        Me.Panel2.Controls.Add(Me.rbk03)
        Me.Panel2.Controls.Add(Me.rbk02)
        Me.Panel2.Controls.Add(Me.rbk01)
        Me.Panel2.Location = New System.Drawing.Point(0, 512)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(831, 33)
        Me.Panel2.TabIndex = 141
        '
        'rbk12
        '
        Me.rbk12.AutoSize = True
        Me.rbk12.Location = New System.Drawing.Point(527, 8)
        Me.rbk12.Name = "rbk12"
        Me.rbk12.Size = New System.Drawing.Size(43, 17)
        Me.rbk12.TabIndex = 11
        Me.rbk12.TabStop = True
        Me.rbk12.Tag = "12"
        Me.rbk12.Text = "Dec"
        Me.rbk12.UseVisualStyleBackColor = True
        '
        'rbk11
        '
        Me.rbk11.AutoSize = True
        Me.rbk11.Location = New System.Drawing.Point(480, 8)
        Me.rbk11.Name = "rbk11"
        Me.rbk11.Size = New System.Drawing.Size(44, 17)
        Me.rbk11.TabIndex = 10
        Me.rbk11.TabStop = True
        Me.rbk11.Tag = "11"
        Me.rbk11.Text = "Nov"
        Me.rbk11.UseVisualStyleBackColor = True
        '
        'rbk10
        '
        Me.rbk10.AutoSize = True
        Me.rbk10.Location = New System.Drawing.Point(433, 8)
        Me.rbk10.Name = "rbk10"
        Me.rbk10.Size = New System.Drawing.Size(42, 17)
        Me.rbk10.TabIndex = 9
        Me.rbk10.TabStop = True
        Me.rbk10.Tag = "10"
        Me.rbk10.Text = "Okt"
        Me.rbk10.UseVisualStyleBackColor = True
        '
        'rbk09
        '
        Me.rbk09.AutoSize = True
        Me.rbk09.Location = New System.Drawing.Point(386, 8)
        Me.rbk09.Name = "rbk09"
        Me.rbk09.Size = New System.Drawing.Size(43, 17)
        Me.rbk09.TabIndex = 8
        Me.rbk09.TabStop = True
        Me.rbk09.Tag = "09"
        Me.rbk09.Text = "Sep"
        Me.rbk09.UseVisualStyleBackColor = True
        '
        'rbk08
        '
        Me.rbk08.AutoSize = True
        Me.rbk08.Location = New System.Drawing.Point(339, 8)
        Me.rbk08.Name = "rbk08"
        Me.rbk08.Size = New System.Drawing.Size(44, 17)
        Me.rbk08.TabIndex = 7
        Me.rbk08.TabStop = True
        Me.rbk08.Tag = "08"
        Me.rbk08.Text = "Avg"
        Me.rbk08.UseVisualStyleBackColor = True
        '
        'rbk07
        '
        Me.rbk07.AutoSize = True
        Me.rbk07.Location = New System.Drawing.Point(292, 8)
        Me.rbk07.Name = "rbk07"
        Me.rbk07.Size = New System.Drawing.Size(38, 17)
        Me.rbk07.TabIndex = 6
        Me.rbk07.TabStop = True
        Me.rbk07.Tag = "07"
        Me.rbk07.Text = "Jul"
        Me.rbk07.UseVisualStyleBackColor = True
        '
        'rbk06
        '
        Me.rbk06.AutoSize = True
        Me.rbk06.Location = New System.Drawing.Point(244, 8)
        Me.rbk06.Name = "rbk06"
        Me.rbk06.Size = New System.Drawing.Size(42, 17)
        Me.rbk06.TabIndex = 5
        Me.rbk06.TabStop = True
        Me.rbk06.Tag = "06"
        Me.rbk06.Text = "Jun"
        Me.rbk06.UseVisualStyleBackColor = True
        '
        'rbk05
        '
        Me.rbk05.AutoSize = True
        Me.rbk05.Location = New System.Drawing.Point(197, 8)
        Me.rbk05.Name = "rbk05"
        Me.rbk05.Size = New System.Drawing.Size(42, 17)
        Me.rbk05.TabIndex = 4
        Me.rbk05.TabStop = True
        Me.rbk05.Tag = "05"
        Me.rbk05.Text = "Maj"
        Me.rbk05.UseVisualStyleBackColor = True
        '
        'rbk04
        '
        Me.rbk04.AutoSize = True
        Me.rbk04.Location = New System.Drawing.Point(150, 8)
        Me.rbk04.Name = "rbk04"
        Me.rbk04.Size = New System.Drawing.Size(42, 17)
        Me.rbk04.TabIndex = 3
        Me.rbk04.TabStop = True
        Me.rbk04.Tag = "04"
        Me.rbk04.Text = "Apr"
        Me.rbk04.UseVisualStyleBackColor = True
        '
        'rbk03
        '
        Me.rbk03.AutoSize = True
        Me.rbk03.Location = New System.Drawing.Point(103, 8)
        Me.rbk03.Name = "rbk03"
        Me.rbk03.Size = New System.Drawing.Size(43, 17)
        Me.rbk03.TabIndex = 2
        Me.rbk03.TabStop = True
        Me.rbk03.Tag = "03"
        Me.rbk03.Text = "Mar"
        Me.rbk03.UseVisualStyleBackColor = True
        '
        'rbk02
        '
        Me.rbk02.AutoSize = True
        Me.rbk02.Location = New System.Drawing.Point(56, 8)
        Me.rbk02.Name = "rbk02"
        Me.rbk02.Size = New System.Drawing.Size(43, 17)
        Me.rbk02.TabIndex = 1
        Me.rbk02.TabStop = True
        Me.rbk02.Tag = "02"
        Me.rbk02.Text = "Feb"
        Me.rbk02.UseVisualStyleBackColor = True
        '
        'rbk01
        '
        Me.rbk01.AutoSize = True
        Me.rbk01.Location = New System.Drawing.Point(9, 8)
        Me.rbk01.Name = "rbk01"
        Me.rbk01.Size = New System.Drawing.Size(42, 17)
        Me.rbk01.TabIndex = 0
        Me.rbk01.TabStop = True
        Me.rbk01.Tag = "01"
        Me.rbk01.Text = "Jan"
        Me.rbk01.UseVisualStyleBackColor = True
        '
        'pnlGrafDifuzija
        '
        Me.pnlGrafDifuzija.Controls.Add(Me.Graf2)
        Me.pnlGrafDifuzija.Location = New System.Drawing.Point(0, 210)
        Me.pnlGrafDifuzija.Name = "pnlGrafDifuzija"
        Me.pnlGrafDifuzija.Size = New System.Drawing.Size(831, 296)
        Me.pnlGrafDifuzija.TabIndex = 106
        '
        'ImStatus
        '
        Me.ImStatus.ImageStream = CType(resources.GetObject("ImStatus.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImStatus.TransparentColor = System.Drawing.Color.Transparent
        Me.ImStatus.Images.SetKeyName(0, "blank.png")
        Me.ImStatus.Images.SetKeyName(1, "check.png")
        Me.ImStatus.Images.SetKeyName(2, "Closed.png")
        '
        'lblKondenzacijaLesChk
        '
        Me.lblKondenzacijaLesChk.BackColor = System.Drawing.Color.Transparent
        Me.lblKondenzacijaLesChk.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblKondenzacijaLesChk.ForeColor = System.Drawing.Color.White
        Me.lblKondenzacijaLesChk.LabelFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblKondenzacijaLesChk.LabelForeColor = System.Drawing.Color.DimGray
        Me.lblKondenzacijaLesChk.LabelImage = Nothing
        Me.lblKondenzacijaLesChk.LabelImageAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.lblKondenzacijaLesChk.LabelLineColor = System.Drawing.Color.Silver
        Me.lblKondenzacijaLesChk.LabelText = ""
        Me.lblKondenzacijaLesChk.LabelTextAlignment = System.Drawing.ContentAlignment.BottomLeft
        Me.lblKondenzacijaLesChk.Location = New System.Drawing.Point(239, 178)
        Me.lblKondenzacijaLesChk.Name = "lblKondenzacijaLesChk"
        Me.lblKondenzacijaLesChk.Size = New System.Drawing.Size(289, 16)
        Me.lblKondenzacijaLesChk.TabIndex = 149
        Me.lblKondenzacijaLesChk.Visible = False
        '
        'txtKondenzacijaLes
        '
        Me.txtKondenzacijaLes.BackColor = System.Drawing.Color.Transparent
        Me.txtKondenzacijaLes.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtKondenzacijaLes.ForeColor = System.Drawing.Color.White
        Me.txtKondenzacijaLes.LabelFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtKondenzacijaLes.LabelForeColor = System.Drawing.Color.DimGray
        Me.txtKondenzacijaLes.LabelImage = Nothing
        Me.txtKondenzacijaLes.LabelImageAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.txtKondenzacijaLes.LabelLineColor = System.Drawing.Color.Silver
        Me.txtKondenzacijaLes.LabelText = "0000"
        Me.txtKondenzacijaLes.LabelTextAlignment = System.Drawing.ContentAlignment.BottomRight
        Me.txtKondenzacijaLes.Location = New System.Drawing.Point(188, 178)
        Me.txtKondenzacijaLes.Name = "txtKondenzacijaLes"
        Me.txtKondenzacijaLes.Size = New System.Drawing.Size(51, 16)
        Me.txtKondenzacijaLes.TabIndex = 148
        Me.txtKondenzacijaLes.Visible = False
        '
        'lblKondenzacijaLes
        '
        Me.lblKondenzacijaLes.BackColor = System.Drawing.Color.Transparent
        Me.lblKondenzacijaLes.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblKondenzacijaLes.ForeColor = System.Drawing.Color.White
        Me.lblKondenzacijaLes.LabelFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblKondenzacijaLes.LabelForeColor = System.Drawing.Color.DimGray
        Me.lblKondenzacijaLes.LabelImage = Nothing
        Me.lblKondenzacijaLes.LabelImageAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.lblKondenzacijaLes.LabelLineColor = System.Drawing.Color.Silver
        Me.lblKondenzacijaLes.LabelText = "Kondenzacija v lesu"
        Me.lblKondenzacijaLes.LabelTextAlignment = System.Drawing.ContentAlignment.BottomLeft
        Me.lblKondenzacijaLes.Location = New System.Drawing.Point(0, 178)
        Me.lblKondenzacijaLes.Name = "lblKondenzacijaLes"
        Me.lblKondenzacijaLes.Size = New System.Drawing.Size(191, 16)
        Me.lblKondenzacijaLes.TabIndex = 147
        Me.lblKondenzacijaLes.Visible = False
        '
        'lblFaktorPovrsineChk
        '
        Me.lblFaktorPovrsineChk.BackColor = System.Drawing.Color.Transparent
        Me.lblFaktorPovrsineChk.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblFaktorPovrsineChk.ForeColor = System.Drawing.Color.White
        Me.lblFaktorPovrsineChk.LabelFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblFaktorPovrsineChk.LabelForeColor = System.Drawing.Color.DimGray
        Me.lblFaktorPovrsineChk.LabelImage = Nothing
        Me.lblFaktorPovrsineChk.LabelImageAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.lblFaktorPovrsineChk.LabelLineColor = System.Drawing.Color.Silver
        Me.lblFaktorPovrsineChk.LabelText = ""
        Me.lblFaktorPovrsineChk.LabelTextAlignment = System.Drawing.ContentAlignment.BottomLeft
        Me.lblFaktorPovrsineChk.Location = New System.Drawing.Point(239, 155)
        Me.lblFaktorPovrsineChk.Name = "lblFaktorPovrsineChk"
        Me.lblFaktorPovrsineChk.Size = New System.Drawing.Size(289, 16)
        Me.lblFaktorPovrsineChk.TabIndex = 138
        '
        'txtFaktorPovrsine
        '
        Me.txtFaktorPovrsine.BackColor = System.Drawing.Color.Transparent
        Me.txtFaktorPovrsine.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtFaktorPovrsine.ForeColor = System.Drawing.Color.White
        Me.txtFaktorPovrsine.LabelFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtFaktorPovrsine.LabelForeColor = System.Drawing.Color.DimGray
        Me.txtFaktorPovrsine.LabelImage = Nothing
        Me.txtFaktorPovrsine.LabelImageAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.txtFaktorPovrsine.LabelLineColor = System.Drawing.Color.Silver
        Me.txtFaktorPovrsine.LabelText = "0000"
        Me.txtFaktorPovrsine.LabelTextAlignment = System.Drawing.ContentAlignment.BottomRight
        Me.txtFaktorPovrsine.Location = New System.Drawing.Point(188, 155)
        Me.txtFaktorPovrsine.Name = "txtFaktorPovrsine"
        Me.txtFaktorPovrsine.Size = New System.Drawing.Size(51, 16)
        Me.txtFaktorPovrsine.TabIndex = 137
        '
        'lblFaktorPovrsine
        '
        Me.lblFaktorPovrsine.BackColor = System.Drawing.Color.Transparent
        Me.lblFaktorPovrsine.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblFaktorPovrsine.ForeColor = System.Drawing.Color.White
        Me.lblFaktorPovrsine.LabelFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblFaktorPovrsine.LabelForeColor = System.Drawing.Color.DimGray
        Me.lblFaktorPovrsine.LabelImage = Nothing
        Me.lblFaktorPovrsine.LabelImageAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.lblFaktorPovrsine.LabelLineColor = System.Drawing.Color.Silver
        Me.lblFaktorPovrsine.LabelText = "Faktor površinske temperature"
        Me.lblFaktorPovrsine.LabelTextAlignment = System.Drawing.ContentAlignment.BottomLeft
        Me.lblFaktorPovrsine.Location = New System.Drawing.Point(0, 155)
        Me.lblFaktorPovrsine.Name = "lblFaktorPovrsine"
        Me.lblFaktorPovrsine.Size = New System.Drawing.Size(191, 16)
        Me.lblFaktorPovrsine.TabIndex = 136
        '
        'lblKondenzacijaKonstrukcijaChk
        '
        Me.lblKondenzacijaKonstrukcijaChk.BackColor = System.Drawing.Color.Transparent
        Me.lblKondenzacijaKonstrukcijaChk.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblKondenzacijaKonstrukcijaChk.ForeColor = System.Drawing.Color.White
        Me.lblKondenzacijaKonstrukcijaChk.LabelFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblKondenzacijaKonstrukcijaChk.LabelForeColor = System.Drawing.Color.DimGray
        Me.lblKondenzacijaKonstrukcijaChk.LabelImage = Nothing
        Me.lblKondenzacijaKonstrukcijaChk.LabelImageAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.lblKondenzacijaKonstrukcijaChk.LabelLineColor = System.Drawing.Color.Silver
        Me.lblKondenzacijaKonstrukcijaChk.LabelText = "Kondenzacija v konstrukciji"
        Me.lblKondenzacijaKonstrukcijaChk.LabelTextAlignment = System.Drawing.ContentAlignment.BottomLeft
        Me.lblKondenzacijaKonstrukcijaChk.Location = New System.Drawing.Point(0, 131)
        Me.lblKondenzacijaKonstrukcijaChk.Name = "lblKondenzacijaKonstrukcijaChk"
        Me.lblKondenzacijaKonstrukcijaChk.Size = New System.Drawing.Size(239, 16)
        Me.lblKondenzacijaKonstrukcijaChk.TabIndex = 130
        '
        'lblKondenzacijaPovrsinaChk
        '
        Me.lblKondenzacijaPovrsinaChk.BackColor = System.Drawing.Color.Transparent
        Me.lblKondenzacijaPovrsinaChk.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblKondenzacijaPovrsinaChk.ForeColor = System.Drawing.Color.White
        Me.lblKondenzacijaPovrsinaChk.LabelFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblKondenzacijaPovrsinaChk.LabelForeColor = System.Drawing.Color.DimGray
        Me.lblKondenzacijaPovrsinaChk.LabelImage = Nothing
        Me.lblKondenzacijaPovrsinaChk.LabelImageAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.lblKondenzacijaPovrsinaChk.LabelLineColor = System.Drawing.Color.Silver
        Me.lblKondenzacijaPovrsinaChk.LabelText = "Kondenzacija na površini"
        Me.lblKondenzacijaPovrsinaChk.LabelTextAlignment = System.Drawing.ContentAlignment.BottomLeft
        Me.lblKondenzacijaPovrsinaChk.Location = New System.Drawing.Point(0, 107)
        Me.lblKondenzacijaPovrsinaChk.Name = "lblKondenzacijaPovrsinaChk"
        Me.lblKondenzacijaPovrsinaChk.Size = New System.Drawing.Size(239, 16)
        Me.lblKondenzacijaPovrsinaChk.TabIndex = 129
        '
        'txtKondenzacijaKonstrukcijaChk
        '
        Me.txtKondenzacijaKonstrukcijaChk.BackColor = System.Drawing.Color.Transparent
        Me.txtKondenzacijaKonstrukcijaChk.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtKondenzacijaKonstrukcijaChk.ForeColor = System.Drawing.Color.White
        Me.txtKondenzacijaKonstrukcijaChk.LabelFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtKondenzacijaKonstrukcijaChk.LabelForeColor = System.Drawing.Color.DimGray
        Me.txtKondenzacijaKonstrukcijaChk.LabelImage = Nothing
        Me.txtKondenzacijaKonstrukcijaChk.LabelImageAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.txtKondenzacijaKonstrukcijaChk.LabelLineColor = System.Drawing.Color.Silver
        Me.txtKondenzacijaKonstrukcijaChk.LabelText = "0000"
        Me.txtKondenzacijaKonstrukcijaChk.LabelTextAlignment = System.Drawing.ContentAlignment.BottomLeft
        Me.txtKondenzacijaKonstrukcijaChk.Location = New System.Drawing.Point(239, 131)
        Me.txtKondenzacijaKonstrukcijaChk.Name = "txtKondenzacijaKonstrukcijaChk"
        Me.txtKondenzacijaKonstrukcijaChk.Size = New System.Drawing.Size(289, 16)
        Me.txtKondenzacijaKonstrukcijaChk.TabIndex = 124
        '
        'txtKondenzacijaPovrsinaChk
        '
        Me.txtKondenzacijaPovrsinaChk.BackColor = System.Drawing.Color.Transparent
        Me.txtKondenzacijaPovrsinaChk.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtKondenzacijaPovrsinaChk.ForeColor = System.Drawing.Color.White
        Me.txtKondenzacijaPovrsinaChk.LabelFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtKondenzacijaPovrsinaChk.LabelForeColor = System.Drawing.Color.DimGray
        Me.txtKondenzacijaPovrsinaChk.LabelImage = Nothing
        Me.txtKondenzacijaPovrsinaChk.LabelImageAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.txtKondenzacijaPovrsinaChk.LabelLineColor = System.Drawing.Color.Silver
        Me.txtKondenzacijaPovrsinaChk.LabelText = "0000"
        Me.txtKondenzacijaPovrsinaChk.LabelTextAlignment = System.Drawing.ContentAlignment.BottomLeft
        Me.txtKondenzacijaPovrsinaChk.Location = New System.Drawing.Point(239, 107)
        Me.txtKondenzacijaPovrsinaChk.Name = "txtKondenzacijaPovrsinaChk"
        Me.txtKondenzacijaPovrsinaChk.Size = New System.Drawing.Size(289, 16)
        Me.txtKondenzacijaPovrsinaChk.TabIndex = 125
        '
        'lblKondenzatEnota
        '
        Me.lblKondenzatEnota.BackColor = System.Drawing.Color.Transparent
        Me.lblKondenzatEnota.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblKondenzatEnota.ForeColor = System.Drawing.Color.White
        Me.lblKondenzatEnota.LabelFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblKondenzatEnota.LabelForeColor = System.Drawing.Color.DimGray
        Me.lblKondenzatEnota.LabelImage = Nothing
        Me.lblKondenzatEnota.LabelImageAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.lblKondenzatEnota.LabelLineColor = System.Drawing.Color.Silver
        Me.lblKondenzatEnota.LabelText = "kg/m²"
        Me.lblKondenzatEnota.LabelTextAlignment = System.Drawing.ContentAlignment.BottomLeft
        Me.lblKondenzatEnota.Location = New System.Drawing.Point(239, 85)
        Me.lblKondenzatEnota.Name = "lblKondenzatEnota"
        Me.lblKondenzatEnota.Size = New System.Drawing.Size(289, 16)
        Me.lblKondenzatEnota.TabIndex = 126
        '
        'txtMaxKondenzat
        '
        Me.txtMaxKondenzat.BackColor = System.Drawing.Color.Transparent
        Me.txtMaxKondenzat.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtMaxKondenzat.ForeColor = System.Drawing.Color.White
        Me.txtMaxKondenzat.LabelFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtMaxKondenzat.LabelForeColor = System.Drawing.Color.DimGray
        Me.txtMaxKondenzat.LabelImage = Nothing
        Me.txtMaxKondenzat.LabelImageAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.txtMaxKondenzat.LabelLineColor = System.Drawing.Color.Silver
        Me.txtMaxKondenzat.LabelText = "0000"
        Me.txtMaxKondenzat.LabelTextAlignment = System.Drawing.ContentAlignment.BottomRight
        Me.txtMaxKondenzat.Location = New System.Drawing.Point(188, 85)
        Me.txtMaxKondenzat.Name = "txtMaxKondenzat"
        Me.txtMaxKondenzat.Size = New System.Drawing.Size(51, 16)
        Me.txtMaxKondenzat.TabIndex = 123
        '
        'lblTok
        '
        Me.lblTok.BackColor = System.Drawing.Color.Transparent
        Me.lblTok.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblTok.ForeColor = System.Drawing.Color.White
        Me.lblTok.LabelFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblTok.LabelForeColor = System.Drawing.Color.DimGray
        Me.lblTok.LabelImage = Nothing
        Me.lblTok.LabelImageAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.lblTok.LabelLineColor = System.Drawing.Color.Silver
        Me.lblTok.LabelText = "Največja mesečna količina kondenzata"
        Me.lblTok.LabelTextAlignment = System.Drawing.ContentAlignment.BottomLeft
        Me.lblTok.Location = New System.Drawing.Point(0, 85)
        Me.lblTok.Name = "lblTok"
        Me.lblTok.Size = New System.Drawing.Size(191, 16)
        Me.lblTok.TabIndex = 122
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
        Me.lblUMaxEnota.Location = New System.Drawing.Point(239, 61)
        Me.lblUMaxEnota.Name = "lblUMaxEnota"
        Me.lblUMaxEnota.Size = New System.Drawing.Size(289, 16)
        Me.lblUMaxEnota.TabIndex = 121
        '
        'txtUmax
        '
        Me.txtUmax.BackColor = System.Drawing.Color.Transparent
        Me.txtUmax.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtUmax.ForeColor = System.Drawing.Color.White
        Me.txtUmax.LabelFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtUmax.LabelForeColor = System.Drawing.Color.DimGray
        Me.txtUmax.LabelImage = Nothing
        Me.txtUmax.LabelImageAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.txtUmax.LabelLineColor = System.Drawing.Color.Silver
        Me.txtUmax.LabelText = "0000"
        Me.txtUmax.LabelTextAlignment = System.Drawing.ContentAlignment.BottomRight
        Me.txtUmax.Location = New System.Drawing.Point(188, 61)
        Me.txtUmax.Name = "txtUmax"
        Me.txtUmax.Size = New System.Drawing.Size(51, 16)
        Me.txtUmax.TabIndex = 120
        '
        'lblUMax
        '
        Me.lblUMax.BackColor = System.Drawing.Color.Transparent
        Me.lblUMax.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblUMax.ForeColor = System.Drawing.Color.White
        Me.lblUMax.LabelFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblUMax.LabelForeColor = System.Drawing.Color.DimGray
        Me.lblUMax.LabelImage = Nothing
        Me.lblUMax.LabelImageAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.lblUMax.LabelLineColor = System.Drawing.Color.Silver
        Me.lblUMax.LabelText = "Umax"
        Me.lblUMax.LabelTextAlignment = System.Drawing.ContentAlignment.BottomLeft
        Me.lblUMax.Location = New System.Drawing.Point(0, 61)
        Me.lblUMax.Name = "lblUMax"
        Me.lblUMax.Size = New System.Drawing.Size(188, 16)
        Me.lblUMax.TabIndex = 119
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
        Me.lblUenota.LabelText = "W/m²K"
        Me.lblUenota.LabelTextAlignment = System.Drawing.ContentAlignment.BottomLeft
        Me.lblUenota.Location = New System.Drawing.Point(239, 37)
        Me.lblUenota.Name = "lblUenota"
        Me.lblUenota.Size = New System.Drawing.Size(289, 16)
        Me.lblUenota.TabIndex = 118
        '
        'txtU
        '
        Me.txtU.BackColor = System.Drawing.Color.Transparent
        Me.txtU.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtU.ForeColor = System.Drawing.Color.White
        Me.txtU.LabelFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtU.LabelForeColor = System.Drawing.Color.DimGray
        Me.txtU.LabelImage = Nothing
        Me.txtU.LabelImageAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.txtU.LabelLineColor = System.Drawing.Color.Silver
        Me.txtU.LabelText = "0000"
        Me.txtU.LabelTextAlignment = System.Drawing.ContentAlignment.BottomRight
        Me.txtU.Location = New System.Drawing.Point(188, 37)
        Me.txtU.Name = "txtU"
        Me.txtU.Size = New System.Drawing.Size(51, 16)
        Me.txtU.TabIndex = 117
        '
        'lblU
        '
        Me.lblU.BackColor = System.Drawing.Color.Transparent
        Me.lblU.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblU.ForeColor = System.Drawing.Color.White
        Me.lblU.LabelFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblU.LabelForeColor = System.Drawing.Color.DimGray
        Me.lblU.LabelImage = Nothing
        Me.lblU.LabelImageAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.lblU.LabelLineColor = System.Drawing.Color.Silver
        Me.lblU.LabelText = "U"
        Me.lblU.LabelTextAlignment = System.Drawing.ContentAlignment.BottomLeft
        Me.lblU.Location = New System.Drawing.Point(0, 37)
        Me.lblU.Name = "lblU"
        Me.lblU.Size = New System.Drawing.Size(188, 16)
        Me.lblU.TabIndex = 116
        '
        'lblPovzetek
        '
        Me.lblPovzetek.BackColor = System.Drawing.Color.Transparent
        Me.lblPovzetek.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblPovzetek.ForeColor = System.Drawing.Color.White
        Me.lblPovzetek.LabelFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblPovzetek.LabelForeColor = System.Drawing.Color.Black
        Me.lblPovzetek.LabelImage = Nothing
        Me.lblPovzetek.LabelImageAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.lblPovzetek.LabelLineColor = System.Drawing.Color.Silver
        Me.lblPovzetek.LabelText = "Povzetek analize"
        Me.lblPovzetek.LabelTextAlignment = System.Drawing.ContentAlignment.BottomLeft
        Me.lblPovzetek.Location = New System.Drawing.Point(0, 13)
        Me.lblPovzetek.Name = "lblPovzetek"
        Me.lblPovzetek.Size = New System.Drawing.Size(528, 16)
        Me.lblPovzetek.TabIndex = 115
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
        Me.CNaziv4.LabelText = ""
        Me.CNaziv4.LabelTextAlignment = System.Drawing.ContentAlignment.BottomLeft
        Me.CNaziv4.Location = New System.Drawing.Point(244, 109)
        Me.CNaziv4.Name = "CNaziv4"
        Me.CNaziv4.Size = New System.Drawing.Size(284, 16)
        Me.CNaziv4.TabIndex = 146
        '
        'txtMinFaktorPovrsineMesec
        '
        Me.txtMinFaktorPovrsineMesec.BackColor = System.Drawing.Color.Transparent
        Me.txtMinFaktorPovrsineMesec.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtMinFaktorPovrsineMesec.ForeColor = System.Drawing.Color.White
        Me.txtMinFaktorPovrsineMesec.LabelFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtMinFaktorPovrsineMesec.LabelForeColor = System.Drawing.Color.DimGray
        Me.txtMinFaktorPovrsineMesec.LabelImage = Nothing
        Me.txtMinFaktorPovrsineMesec.LabelImageAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.txtMinFaktorPovrsineMesec.LabelLineColor = System.Drawing.Color.Silver
        Me.txtMinFaktorPovrsineMesec.LabelText = "0000"
        Me.txtMinFaktorPovrsineMesec.LabelTextAlignment = System.Drawing.ContentAlignment.BottomRight
        Me.txtMinFaktorPovrsineMesec.Location = New System.Drawing.Point(197, 109)
        Me.txtMinFaktorPovrsineMesec.Name = "txtMinFaktorPovrsineMesec"
        Me.txtMinFaktorPovrsineMesec.Size = New System.Drawing.Size(47, 16)
        Me.txtMinFaktorPovrsineMesec.TabIndex = 145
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
        Me.CNaziv3.LabelText = ""
        Me.CNaziv3.LabelTextAlignment = System.Drawing.ContentAlignment.BottomLeft
        Me.CNaziv3.Location = New System.Drawing.Point(244, 85)
        Me.CNaziv3.Name = "CNaziv3"
        Me.CNaziv3.Size = New System.Drawing.Size(284, 16)
        Me.CNaziv3.TabIndex = 144
        '
        'txtFaktorPovrsineMesec
        '
        Me.txtFaktorPovrsineMesec.BackColor = System.Drawing.Color.Transparent
        Me.txtFaktorPovrsineMesec.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtFaktorPovrsineMesec.ForeColor = System.Drawing.Color.White
        Me.txtFaktorPovrsineMesec.LabelFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtFaktorPovrsineMesec.LabelForeColor = System.Drawing.Color.DimGray
        Me.txtFaktorPovrsineMesec.LabelImage = Nothing
        Me.txtFaktorPovrsineMesec.LabelImageAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.txtFaktorPovrsineMesec.LabelLineColor = System.Drawing.Color.Silver
        Me.txtFaktorPovrsineMesec.LabelText = "0000"
        Me.txtFaktorPovrsineMesec.LabelTextAlignment = System.Drawing.ContentAlignment.BottomRight
        Me.txtFaktorPovrsineMesec.Location = New System.Drawing.Point(193, 85)
        Me.txtFaktorPovrsineMesec.Name = "txtFaktorPovrsineMesec"
        Me.txtFaktorPovrsineMesec.Size = New System.Drawing.Size(51, 16)
        Me.txtFaktorPovrsineMesec.TabIndex = 143
        '
        'lblMinFaktorPovrsineMesec
        '
        Me.lblMinFaktorPovrsineMesec.BackColor = System.Drawing.Color.Transparent
        Me.lblMinFaktorPovrsineMesec.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblMinFaktorPovrsineMesec.ForeColor = System.Drawing.Color.White
        Me.lblMinFaktorPovrsineMesec.LabelFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblMinFaktorPovrsineMesec.LabelForeColor = System.Drawing.Color.DimGray
        Me.lblMinFaktorPovrsineMesec.LabelImage = Nothing
        Me.lblMinFaktorPovrsineMesec.LabelImageAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.lblMinFaktorPovrsineMesec.LabelLineColor = System.Drawing.Color.Silver
        Me.lblMinFaktorPovrsineMesec.LabelText = "Minimalni faktor površinske temperature"
        Me.lblMinFaktorPovrsineMesec.LabelTextAlignment = System.Drawing.ContentAlignment.BottomLeft
        Me.lblMinFaktorPovrsineMesec.Location = New System.Drawing.Point(0, 109)
        Me.lblMinFaktorPovrsineMesec.Name = "lblMinFaktorPovrsineMesec"
        Me.lblMinFaktorPovrsineMesec.Size = New System.Drawing.Size(203, 16)
        Me.lblMinFaktorPovrsineMesec.TabIndex = 142
        '
        'lblFaktorPovrsineMesec
        '
        Me.lblFaktorPovrsineMesec.BackColor = System.Drawing.Color.Transparent
        Me.lblFaktorPovrsineMesec.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblFaktorPovrsineMesec.ForeColor = System.Drawing.Color.White
        Me.lblFaktorPovrsineMesec.LabelFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblFaktorPovrsineMesec.LabelForeColor = System.Drawing.Color.DimGray
        Me.lblFaktorPovrsineMesec.LabelImage = Nothing
        Me.lblFaktorPovrsineMesec.LabelImageAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.lblFaktorPovrsineMesec.LabelLineColor = System.Drawing.Color.Silver
        Me.lblFaktorPovrsineMesec.LabelText = "Faktor površinske temperature"
        Me.lblFaktorPovrsineMesec.LabelTextAlignment = System.Drawing.ContentAlignment.BottomLeft
        Me.lblFaktorPovrsineMesec.Location = New System.Drawing.Point(0, 85)
        Me.lblFaktorPovrsineMesec.Name = "lblFaktorPovrsineMesec"
        Me.lblFaktorPovrsineMesec.Size = New System.Drawing.Size(203, 16)
        Me.lblFaktorPovrsineMesec.TabIndex = 141
        '
        'Graf1
        '
        Me.Graf1.BackColor = System.Drawing.Color.White
        Me.Graf1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Graf1.isInit = False
        Me.Graf1.Location = New System.Drawing.Point(0, 0)
        Me.Graf1.Name = "Graf1"
        Me.Graf1.Size = New System.Drawing.Size(831, 296)
        Me.Graf1.TabIndex = 0
        '
        'lblTopVpojnostEnota
        '
        Me.lblTopVpojnostEnota.BackColor = System.Drawing.Color.Transparent
        Me.lblTopVpojnostEnota.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblTopVpojnostEnota.ForeColor = System.Drawing.Color.White
        Me.lblTopVpojnostEnota.LabelFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblTopVpojnostEnota.LabelForeColor = System.Drawing.Color.DimGray
        Me.lblTopVpojnostEnota.LabelImage = Nothing
        Me.lblTopVpojnostEnota.LabelImageAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.lblTopVpojnostEnota.LabelLineColor = System.Drawing.Color.Silver
        Me.lblTopVpojnostEnota.LabelText = "kJ/m²Ks0.5"
        Me.lblTopVpojnostEnota.LabelTextAlignment = System.Drawing.ContentAlignment.BottomLeft
        Me.lblTopVpojnostEnota.Location = New System.Drawing.Point(244, 61)
        Me.lblTopVpojnostEnota.Name = "lblTopVpojnostEnota"
        Me.lblTopVpojnostEnota.Size = New System.Drawing.Size(284, 16)
        Me.lblTopVpojnostEnota.TabIndex = 103
        '
        'txtTopVpojnost
        '
        Me.txtTopVpojnost.BackColor = System.Drawing.Color.Transparent
        Me.txtTopVpojnost.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtTopVpojnost.ForeColor = System.Drawing.Color.White
        Me.txtTopVpojnost.LabelFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtTopVpojnost.LabelForeColor = System.Drawing.Color.DimGray
        Me.txtTopVpojnost.LabelImage = Nothing
        Me.txtTopVpojnost.LabelImageAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.txtTopVpojnost.LabelLineColor = System.Drawing.Color.Silver
        Me.txtTopVpojnost.LabelText = "0000"
        Me.txtTopVpojnost.LabelTextAlignment = System.Drawing.ContentAlignment.BottomRight
        Me.txtTopVpojnost.Location = New System.Drawing.Point(188, 61)
        Me.txtTopVpojnost.Name = "txtTopVpojnost"
        Me.txtTopVpojnost.Size = New System.Drawing.Size(56, 16)
        Me.txtTopVpojnost.TabIndex = 102
        '
        'lblTopVpojnost
        '
        Me.lblTopVpojnost.BackColor = System.Drawing.Color.Transparent
        Me.lblTopVpojnost.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblTopVpojnost.ForeColor = System.Drawing.Color.White
        Me.lblTopVpojnost.LabelFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblTopVpojnost.LabelForeColor = System.Drawing.Color.DimGray
        Me.lblTopVpojnost.LabelImage = Nothing
        Me.lblTopVpojnost.LabelImageAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.lblTopVpojnost.LabelLineColor = System.Drawing.Color.Silver
        Me.lblTopVpojnost.LabelText = "Topolotna vpojnost notranjega sloja"
        Me.lblTopVpojnost.LabelTextAlignment = System.Drawing.ContentAlignment.BottomLeft
        Me.lblTopVpojnost.Location = New System.Drawing.Point(0, 61)
        Me.lblTopVpojnost.Name = "lblTopVpojnost"
        Me.lblTopVpojnost.Size = New System.Drawing.Size(192, 16)
        Me.lblTopVpojnost.TabIndex = 101
        '
        'lblTempPovrsinaEnota
        '
        Me.lblTempPovrsinaEnota.BackColor = System.Drawing.Color.Transparent
        Me.lblTempPovrsinaEnota.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblTempPovrsinaEnota.ForeColor = System.Drawing.Color.White
        Me.lblTempPovrsinaEnota.LabelFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblTempPovrsinaEnota.LabelForeColor = System.Drawing.Color.DimGray
        Me.lblTempPovrsinaEnota.LabelImage = Nothing
        Me.lblTempPovrsinaEnota.LabelImageAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.lblTempPovrsinaEnota.LabelLineColor = System.Drawing.Color.Silver
        Me.lblTempPovrsinaEnota.LabelText = "°C"
        Me.lblTempPovrsinaEnota.LabelTextAlignment = System.Drawing.ContentAlignment.BottomLeft
        Me.lblTempPovrsinaEnota.Location = New System.Drawing.Point(244, 37)
        Me.lblTempPovrsinaEnota.Name = "lblTempPovrsinaEnota"
        Me.lblTempPovrsinaEnota.Size = New System.Drawing.Size(284, 16)
        Me.lblTempPovrsinaEnota.TabIndex = 100
        '
        'txtTempPovrsina
        '
        Me.txtTempPovrsina.BackColor = System.Drawing.Color.Transparent
        Me.txtTempPovrsina.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtTempPovrsina.ForeColor = System.Drawing.Color.White
        Me.txtTempPovrsina.LabelFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtTempPovrsina.LabelForeColor = System.Drawing.Color.DimGray
        Me.txtTempPovrsina.LabelImage = Nothing
        Me.txtTempPovrsina.LabelImageAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.txtTempPovrsina.LabelLineColor = System.Drawing.Color.Silver
        Me.txtTempPovrsina.LabelText = "0000"
        Me.txtTempPovrsina.LabelTextAlignment = System.Drawing.ContentAlignment.BottomRight
        Me.txtTempPovrsina.Location = New System.Drawing.Point(188, 37)
        Me.txtTempPovrsina.Name = "txtTempPovrsina"
        Me.txtTempPovrsina.Size = New System.Drawing.Size(56, 16)
        Me.txtTempPovrsina.TabIndex = 99
        '
        'lnlTempPovrsina
        '
        Me.lnlTempPovrsina.BackColor = System.Drawing.Color.Transparent
        Me.lnlTempPovrsina.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lnlTempPovrsina.ForeColor = System.Drawing.Color.White
        Me.lnlTempPovrsina.LabelFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lnlTempPovrsina.LabelForeColor = System.Drawing.Color.DimGray
        Me.lnlTempPovrsina.LabelImage = Nothing
        Me.lnlTempPovrsina.LabelImageAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.lnlTempPovrsina.LabelLineColor = System.Drawing.Color.Silver
        Me.lnlTempPovrsina.LabelText = "Temperatura površine znotraj"
        Me.lnlTempPovrsina.LabelTextAlignment = System.Drawing.ContentAlignment.BottomLeft
        Me.lnlTempPovrsina.Location = New System.Drawing.Point(0, 37)
        Me.lnlTempPovrsina.Name = "lnlTempPovrsina"
        Me.lnlTempPovrsina.Size = New System.Drawing.Size(192, 16)
        Me.lnlTempPovrsina.TabIndex = 98
        '
        'CNaziv10
        '
        Me.CNaziv10.BackColor = System.Drawing.Color.Transparent
        Me.CNaziv10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CNaziv10.ForeColor = System.Drawing.Color.White
        Me.CNaziv10.LabelFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CNaziv10.LabelForeColor = System.Drawing.Color.Black
        Me.CNaziv10.LabelImage = Nothing
        Me.CNaziv10.LabelImageAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.CNaziv10.LabelLineColor = System.Drawing.Color.Silver
        Me.CNaziv10.LabelText = "Povzetek analize"
        Me.CNaziv10.LabelTextAlignment = System.Drawing.ContentAlignment.BottomLeft
        Me.CNaziv10.Location = New System.Drawing.Point(0, 13)
        Me.CNaziv10.Name = "CNaziv10"
        Me.CNaziv10.Size = New System.Drawing.Size(528, 16)
        Me.CNaziv10.TabIndex = 97
        '
        'Graf2
        '
        Me.Graf2.BackColor = System.Drawing.Color.White
        Me.Graf2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Graf2.isInit = False
        Me.Graf2.Location = New System.Drawing.Point(0, 0)
        Me.Graf2.Name = "Graf2"
        Me.Graf2.Size = New System.Drawing.Size(831, 296)
        Me.Graf2.TabIndex = 1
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
        Me.CNaziv2.LabelText = "kg/m²"
        Me.CNaziv2.LabelTextAlignment = System.Drawing.ContentAlignment.MiddleLeft
        Me.CNaziv2.Location = New System.Drawing.Point(228, 37)
        Me.CNaziv2.Name = "CNaziv2"
        Me.CNaziv2.Size = New System.Drawing.Size(300, 16)
        Me.CNaziv2.TabIndex = 144
        '
        'txtKondenzat
        '
        Me.txtKondenzat.BackColor = System.Drawing.Color.Transparent
        Me.txtKondenzat.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtKondenzat.ForeColor = System.Drawing.Color.White
        Me.txtKondenzat.LabelFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtKondenzat.LabelForeColor = System.Drawing.Color.DimGray
        Me.txtKondenzat.LabelImage = Nothing
        Me.txtKondenzat.LabelImageAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.txtKondenzat.LabelLineColor = System.Drawing.Color.Silver
        Me.txtKondenzat.LabelText = "0000"
        Me.txtKondenzat.LabelTextAlignment = System.Drawing.ContentAlignment.MiddleLeft
        Me.txtKondenzat.Location = New System.Drawing.Point(188, 37)
        Me.txtKondenzat.Name = "txtKondenzat"
        Me.txtKondenzat.Size = New System.Drawing.Size(40, 16)
        Me.txtKondenzat.TabIndex = 143
        '
        'lblKondenzat
        '
        Me.lblKondenzat.BackColor = System.Drawing.Color.Transparent
        Me.lblKondenzat.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblKondenzat.ForeColor = System.Drawing.Color.White
        Me.lblKondenzat.LabelFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblKondenzat.LabelForeColor = System.Drawing.Color.DimGray
        Me.lblKondenzat.LabelImage = Nothing
        Me.lblKondenzat.LabelImageAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.lblKondenzat.LabelLineColor = System.Drawing.Color.Silver
        Me.lblKondenzat.LabelText = "Količina kondenzata"
        Me.lblKondenzat.LabelTextAlignment = System.Drawing.ContentAlignment.BottomLeft
        Me.lblKondenzat.Location = New System.Drawing.Point(0, 37)
        Me.lblKondenzat.Name = "lblKondenzat"
        Me.lblKondenzat.Size = New System.Drawing.Size(188, 16)
        Me.lblKondenzat.TabIndex = 142
        '
        'txtKondenzacijaKonstrukcija
        '
        Me.txtKondenzacijaKonstrukcija.BackColor = System.Drawing.Color.Transparent
        Me.txtKondenzacijaKonstrukcija.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtKondenzacijaKonstrukcija.ForeColor = System.Drawing.Color.White
        Me.txtKondenzacijaKonstrukcija.LabelFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtKondenzacijaKonstrukcija.LabelForeColor = System.Drawing.Color.DimGray
        Me.txtKondenzacijaKonstrukcija.LabelImage = Nothing
        Me.txtKondenzacijaKonstrukcija.LabelImageAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.txtKondenzacijaKonstrukcija.LabelLineColor = System.Drawing.Color.Silver
        Me.txtKondenzacijaKonstrukcija.LabelText = "0000"
        Me.txtKondenzacijaKonstrukcija.LabelTextAlignment = System.Drawing.ContentAlignment.BottomLeft
        Me.txtKondenzacijaKonstrukcija.Location = New System.Drawing.Point(188, 85)
        Me.txtKondenzacijaKonstrukcija.Name = "txtKondenzacijaKonstrukcija"
        Me.txtKondenzacijaKonstrukcija.Size = New System.Drawing.Size(340, 16)
        Me.txtKondenzacijaKonstrukcija.TabIndex = 105
        '
        'lblKondenzacijaKonstrukcija
        '
        Me.lblKondenzacijaKonstrukcija.BackColor = System.Drawing.Color.Transparent
        Me.lblKondenzacijaKonstrukcija.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblKondenzacijaKonstrukcija.ForeColor = System.Drawing.Color.White
        Me.lblKondenzacijaKonstrukcija.LabelFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblKondenzacijaKonstrukcija.LabelForeColor = System.Drawing.Color.DimGray
        Me.lblKondenzacijaKonstrukcija.LabelImage = Nothing
        Me.lblKondenzacijaKonstrukcija.LabelImageAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.lblKondenzacijaKonstrukcija.LabelLineColor = System.Drawing.Color.Silver
        Me.lblKondenzacijaKonstrukcija.LabelText = "Kondenzacija v konstrukciji"
        Me.lblKondenzacijaKonstrukcija.LabelTextAlignment = System.Drawing.ContentAlignment.BottomLeft
        Me.lblKondenzacijaKonstrukcija.Location = New System.Drawing.Point(0, 85)
        Me.lblKondenzacijaKonstrukcija.Name = "lblKondenzacijaKonstrukcija"
        Me.lblKondenzacijaKonstrukcija.Size = New System.Drawing.Size(188, 16)
        Me.lblKondenzacijaKonstrukcija.TabIndex = 104
        '
        'txtKondenzacijaPovrsina
        '
        Me.txtKondenzacijaPovrsina.BackColor = System.Drawing.Color.Transparent
        Me.txtKondenzacijaPovrsina.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtKondenzacijaPovrsina.ForeColor = System.Drawing.Color.White
        Me.txtKondenzacijaPovrsina.LabelFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtKondenzacijaPovrsina.LabelForeColor = System.Drawing.Color.DimGray
        Me.txtKondenzacijaPovrsina.LabelImage = Nothing
        Me.txtKondenzacijaPovrsina.LabelImageAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.txtKondenzacijaPovrsina.LabelLineColor = System.Drawing.Color.Silver
        Me.txtKondenzacijaPovrsina.LabelText = "0000"
        Me.txtKondenzacijaPovrsina.LabelTextAlignment = System.Drawing.ContentAlignment.BottomLeft
        Me.txtKondenzacijaPovrsina.Location = New System.Drawing.Point(188, 61)
        Me.txtKondenzacijaPovrsina.Name = "txtKondenzacijaPovrsina"
        Me.txtKondenzacijaPovrsina.Size = New System.Drawing.Size(340, 16)
        Me.txtKondenzacijaPovrsina.TabIndex = 103
        '
        'lblKondenzacijaPovrsina
        '
        Me.lblKondenzacijaPovrsina.BackColor = System.Drawing.Color.Transparent
        Me.lblKondenzacijaPovrsina.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblKondenzacijaPovrsina.ForeColor = System.Drawing.Color.White
        Me.lblKondenzacijaPovrsina.LabelFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblKondenzacijaPovrsina.LabelForeColor = System.Drawing.Color.DimGray
        Me.lblKondenzacijaPovrsina.LabelImage = Nothing
        Me.lblKondenzacijaPovrsina.LabelImageAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.lblKondenzacijaPovrsina.LabelLineColor = System.Drawing.Color.Silver
        Me.lblKondenzacijaPovrsina.LabelText = "Kondenzacija na površini"
        Me.lblKondenzacijaPovrsina.LabelTextAlignment = System.Drawing.ContentAlignment.BottomLeft
        Me.lblKondenzacijaPovrsina.Location = New System.Drawing.Point(0, 61)
        Me.lblKondenzacijaPovrsina.Name = "lblKondenzacijaPovrsina"
        Me.lblKondenzacijaPovrsina.Size = New System.Drawing.Size(188, 16)
        Me.lblKondenzacijaPovrsina.TabIndex = 102
        '
        'CNaziv7
        '
        Me.CNaziv7.BackColor = System.Drawing.Color.Transparent
        Me.CNaziv7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CNaziv7.ForeColor = System.Drawing.Color.White
        Me.CNaziv7.LabelFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CNaziv7.LabelForeColor = System.Drawing.Color.Black
        Me.CNaziv7.LabelImage = Nothing
        Me.CNaziv7.LabelImageAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.CNaziv7.LabelLineColor = System.Drawing.Color.Silver
        Me.CNaziv7.LabelText = "Povzetek analize"
        Me.CNaziv7.LabelTextAlignment = System.Drawing.ContentAlignment.BottomLeft
        Me.CNaziv7.Location = New System.Drawing.Point(0, 13)
        Me.CNaziv7.Name = "CNaziv7"
        Me.CNaziv7.Size = New System.Drawing.Size(528, 16)
        Me.CNaziv7.TabIndex = 101
        '
        'lblControlHeader
        '
        Me.lblControlHeader.BackColor = System.Drawing.Color.Transparent
        Me.lblControlHeader.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblControlHeader.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblControlHeader.ForeColor = System.Drawing.Color.Black
        Me.lblControlHeader.LabelFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblControlHeader.LabelForeColor = System.Drawing.Color.Black
        Me.lblControlHeader.LabelImage = Nothing
        Me.lblControlHeader.LabelImageAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.lblControlHeader.LabelLineColor = System.Drawing.Color.Silver
        Me.lblControlHeader.LabelText = "Analiza konstrukcije"
        Me.lblControlHeader.LabelTextAlignment = System.Drawing.ContentAlignment.BottomLeft
        Me.lblControlHeader.Location = New System.Drawing.Point(5, 0)
        Me.lblControlHeader.Name = "lblControlHeader"
        Me.lblControlHeader.Size = New System.Drawing.Size(831, 21)
        Me.lblControlHeader.TabIndex = 26
        '
        'cAnalizaKonstrukcije
        '
        Me.Controls.Add(Me.pnlVsebina)
        Me.Controls.Add(Me.pnlZgoraj)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Name = "cAnalizaKonstrukcije"
        Me.Padding = New System.Windows.Forms.Padding(2, 0, 0, 0)
        Me.Size = New System.Drawing.Size(838, 673)
        Me.pnlZgoraj.ResumeLayout(False)
        Me.pnlVsebina.ResumeLayout(False)
        CType(Me.tabAnaliza, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabAnaliza.ResumeLayout(False)
        Me.TabPageAdv1.ResumeLayout(False)
        Me.TabPageAdv1.PerformLayout()
        CType(Me.gridAnaliza, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPageAdv2.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.pnlGrafTemp.ResumeLayout(False)
        Me.TabPageAdv3.ResumeLayout(False)
        Me.TabPageAdv3.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.pnlGrafDifuzija.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents pnlZgoraj As System.Windows.Forms.Panel
    Friend WithEvents pnlVsebina As System.Windows.Forms.Panel
    Friend WithEvents lblControlHeader As BravoLor.cNaziv
    Friend WithEvents tabAnaliza As Syncfusion.Windows.Forms.Tools.TabControlAdv
    Friend WithEvents TabPageAdv1 As Syncfusion.Windows.Forms.Tools.TabPageAdv
    Friend WithEvents TabPageAdv2 As Syncfusion.Windows.Forms.Tools.TabPageAdv
    Friend WithEvents TabPageAdv3 As Syncfusion.Windows.Forms.Tools.TabPageAdv
    Friend WithEvents lblFaktorPovrsineChk As BravoLor.cNaziv
    Friend WithEvents txtFaktorPovrsine As BravoLor.cNaziv
    Friend WithEvents lblFaktorPovrsine As BravoLor.cNaziv
    Friend WithEvents lblKondenzacijaKonstrukcijaChk As BravoLor.cNaziv
    Friend WithEvents lblKondenzacijaPovrsinaChk As BravoLor.cNaziv
    Friend WithEvents txtKondenzacijaKonstrukcijaChk As BravoLor.cNaziv
    Friend WithEvents txtKondenzacijaPovrsinaChk As BravoLor.cNaziv
    Friend WithEvents lblKondenzatEnota As BravoLor.cNaziv
    Friend WithEvents txtMaxKondenzat As BravoLor.cNaziv
    Friend WithEvents lblTok As BravoLor.cNaziv
    Friend WithEvents lblUMaxEnota As BravoLor.cNaziv
    Friend WithEvents txtUmax As BravoLor.cNaziv
    Friend WithEvents lblUMax As BravoLor.cNaziv
    Friend WithEvents lblUenota As BravoLor.cNaziv
    Friend WithEvents txtU As BravoLor.cNaziv
    Friend WithEvents lblU As BravoLor.cNaziv
    Friend WithEvents ImStatus As System.Windows.Forms.ImageList
    Friend WithEvents pnlGrafTemp As System.Windows.Forms.Panel
    Friend WithEvents Graf1 As BravoLor.graf
    Friend WithEvents lblTopVpojnostEnota As BravoLor.cNaziv
    Friend WithEvents txtTopVpojnost As BravoLor.cNaziv
    Friend WithEvents lblTopVpojnost As BravoLor.cNaziv
    Friend WithEvents lblTempPovrsinaEnota As BravoLor.cNaziv
    Friend WithEvents txtTempPovrsina As BravoLor.cNaziv
    Friend WithEvents lnlTempPovrsina As BravoLor.cNaziv
    Friend WithEvents CNaziv10 As BravoLor.cNaziv
    Friend WithEvents pnlGrafDifuzija As System.Windows.Forms.Panel
    Friend WithEvents Graf2 As BravoLor.graf
    Friend WithEvents txtKondenzacijaKonstrukcija As BravoLor.cNaziv
    Friend WithEvents lblKondenzacijaKonstrukcija As BravoLor.cNaziv
    Friend WithEvents txtKondenzacijaPovrsina As BravoLor.cNaziv
    Friend WithEvents lblKondenzacijaPovrsina As BravoLor.cNaziv
    Friend WithEvents CNaziv7 As BravoLor.cNaziv
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents rb12 As System.Windows.Forms.RadioButton
    Friend WithEvents rb11 As System.Windows.Forms.RadioButton
    Friend WithEvents rb10 As System.Windows.Forms.RadioButton
    Friend WithEvents rb9 As System.Windows.Forms.RadioButton
    Friend WithEvents rb8 As System.Windows.Forms.RadioButton
    Friend WithEvents rb7 As System.Windows.Forms.RadioButton
    Friend WithEvents rb6 As System.Windows.Forms.RadioButton
    Friend WithEvents rb5 As System.Windows.Forms.RadioButton
    Friend WithEvents rb4 As System.Windows.Forms.RadioButton
    Friend WithEvents rb3 As System.Windows.Forms.RadioButton
    Friend WithEvents rb2 As System.Windows.Forms.RadioButton
    Friend WithEvents rb1 As System.Windows.Forms.RadioButton
    Friend WithEvents cbKondenzat As System.Windows.Forms.CheckBox
    Friend WithEvents cbTemp As System.Windows.Forms.CheckBox
    Friend WithEvents cbPNas As System.Windows.Forms.CheckBox
    Friend WithEvents cbPDej As System.Windows.Forms.CheckBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents rbk12 As System.Windows.Forms.RadioButton
    Friend WithEvents rbk11 As System.Windows.Forms.RadioButton
    Friend WithEvents rbk10 As System.Windows.Forms.RadioButton
    Friend WithEvents rbk09 As System.Windows.Forms.RadioButton
    Friend WithEvents rbk08 As System.Windows.Forms.RadioButton
    Friend WithEvents rbk07 As System.Windows.Forms.RadioButton
    Friend WithEvents rbk06 As System.Windows.Forms.RadioButton
    Friend WithEvents rbk05 As System.Windows.Forms.RadioButton
    Friend WithEvents rbk04 As System.Windows.Forms.RadioButton
    Friend WithEvents rbk03 As System.Windows.Forms.RadioButton
    Friend WithEvents rbk02 As System.Windows.Forms.RadioButton
    Friend WithEvents rbk01 As System.Windows.Forms.RadioButton
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents cbQt As System.Windows.Forms.CheckBox
    Friend WithEvents txtKondenzat As BravoLor.cNaziv
    Friend WithEvents lblKondenzat As BravoLor.cNaziv
    Friend WithEvents CNaziv2 As BravoLor.cNaziv
    Friend WithEvents lblKondenzacijaLes As cNaziv
    Friend WithEvents txtKondenzacijaLes As cNaziv
    Friend WithEvents lblMinFaktorPovrsineMesec As cNaziv
    Friend WithEvents lblFaktorPovrsineMesec As cNaziv
    Friend WithEvents CNaziv3 As cNaziv
    Friend WithEvents txtFaktorPovrsineMesec As cNaziv
    Friend WithEvents CNaziv4 As cNaziv
    Friend WithEvents txtMinFaktorPovrsineMesec As cNaziv
    Friend WithEvents lblKondenzacijaLesChk As cNaziv
    Friend WithEvents gridAnaliza As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents lblTlakD As System.Windows.Forms.Label
    Friend WithEvents lblTlakN As System.Windows.Forms.Label
    Friend WithEvents btnNazaj As System.Windows.Forms.Button
    Friend WithEvents lblPovzetek As cNaziv
End Class
