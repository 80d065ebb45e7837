<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class cHlaOnly
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(cHlaOnly))
        Me.lblVrstaHladilneNaprave = New System.Windows.Forms.Label()
        Me.lblNaziv = New System.Windows.Forms.Label()
        Me.lblCona = New System.Windows.Forms.Label()
        Me.lblHladilniSistem = New System.Windows.Forms.Label()
        Me.lblVirEnergije = New System.Windows.Forms.Label()
        Me.lblVrstaRegulacije = New System.Windows.Forms.Label()
        Me.lblVrstaPrenosnika = New System.Windows.Forms.Label()
        Me.lblCasDelovanjaEnota = New System.Windows.Forms.Label()
        Me.lblCasDelovanja = New System.Windows.Forms.Label()
        Me.cbPrivzete = New System.Windows.Forms.CheckBox()
        Me.gridInput = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.pickHladilniSistem = New Syncfusion.Windows.Forms.ButtonAdv()
        Me.pickVirEnergije = New Syncfusion.Windows.Forms.ButtonAdv()
        Me.pickCona = New Syncfusion.Windows.Forms.ButtonAdv()
        Me.pickVrstaPrenosnika = New Syncfusion.Windows.Forms.ButtonAdv()
        Me.pickVrstaRegulacije = New Syncfusion.Windows.Forms.ButtonAdv()
        Me.pickVrstaHladilneNaprave = New Syncfusion.Windows.Forms.ButtonAdv()
        Me.pnlVrstaKomp = New System.Windows.Forms.Panel()
        Me.pickHladivo = New Syncfusion.Windows.Forms.ButtonAdv()
        Me.lblHladivo = New System.Windows.Forms.Label()
        Me.txtHladivo = New cTextBox()
        Me.pickVrstaKomp = New Syncfusion.Windows.Forms.ButtonAdv()
        Me.txtVrstaKomp = New cTextBox()
        Me.lblVrstaKomp = New System.Windows.Forms.Label()
        Me.pnlVrstaReg = New System.Windows.Forms.Panel()
        Me.pnlPretok = New System.Windows.Forms.Panel()
        Me.pickPretok = New Syncfusion.Windows.Forms.ButtonAdv()
        Me.lblPretok = New System.Windows.Forms.Label()
        Me.txtPretok = New cTextBox()
        Me.txtVrstaRegulacije = New cTextBox()
        Me.pnlKondenzator = New System.Windows.Forms.Panel()
        Me.rbGlusnikNe = New System.Windows.Forms.RadioButton()
        Me.rbGlusnikDa = New System.Windows.Forms.RadioButton()
        Me.lblGlusnik = New System.Windows.Forms.Label()
        Me.lblKondenzator = New System.Windows.Forms.Label()
        Me.pickKondenzator = New Syncfusion.Windows.Forms.ButtonAdv()
        Me.txtKondenzator = New cTextBox()
        Me.pnlPrenosnik = New System.Windows.Forms.Panel()
        Me.txtCasDelovanja = New cTextBox()
        Me.txtVrstaPrenosnika = New cTextBox()
        Me.gridContext = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuVeliki = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuZmerni = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuMali = New System.Windows.Forms.ToolStripMenuItem()
        Me.txtHladilniSistem = New cTextBox()
        Me.txtVirEnergije = New cTextBox()
        Me.txtVrstaHladilneNaprave = New cTextBox()
        Me.txtNaziv = New cTextBox()
        Me.txtCona = New cTextBox()
        CType(Me.gridInput, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlVrstaKomp.SuspendLayout()
        Me.pnlVrstaReg.SuspendLayout()
        Me.pnlPretok.SuspendLayout()
        Me.pnlKondenzator.SuspendLayout()
        Me.pnlPrenosnik.SuspendLayout()
        Me.gridContext.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblVrstaHladilneNaprave
        '
        Me.lblVrstaHladilneNaprave.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblVrstaHladilneNaprave.ForeColor = System.Drawing.Color.DimGray
        Me.lblVrstaHladilneNaprave.Location = New System.Drawing.Point(3, 112)
        Me.lblVrstaHladilneNaprave.Name = "lblVrstaHladilneNaprave"
        Me.lblVrstaHladilneNaprave.Size = New System.Drawing.Size(137, 16)
        Me.lblVrstaHladilneNaprave.TabIndex = 65
        Me.lblVrstaHladilneNaprave.Text = "Vrsta hladilne naprave"
        Me.lblVrstaHladilneNaprave.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblNaziv
        '
        Me.lblNaziv.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblNaziv.ForeColor = System.Drawing.Color.DimGray
        Me.lblNaziv.Location = New System.Drawing.Point(3, 16)
        Me.lblNaziv.Name = "lblNaziv"
        Me.lblNaziv.Size = New System.Drawing.Size(137, 16)
        Me.lblNaziv.TabIndex = 67
        Me.lblNaziv.Text = "Naziv"
        Me.lblNaziv.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblCona
        '
        Me.lblCona.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblCona.ForeColor = System.Drawing.Color.DimGray
        Me.lblCona.Location = New System.Drawing.Point(6, 40)
        Me.lblCona.Name = "lblCona"
        Me.lblCona.Size = New System.Drawing.Size(134, 16)
        Me.lblCona.TabIndex = 68
        Me.lblCona.Text = "Cona (e)"
        Me.lblCona.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblHladilniSistem
        '
        Me.lblHladilniSistem.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblHladilniSistem.ForeColor = System.Drawing.Color.DimGray
        Me.lblHladilniSistem.Location = New System.Drawing.Point(46, 88)
        Me.lblHladilniSistem.Name = "lblHladilniSistem"
        Me.lblHladilniSistem.Size = New System.Drawing.Size(94, 16)
        Me.lblHladilniSistem.TabIndex = 106
        Me.lblHladilniSistem.Text = "Hladilni sistem"
        Me.lblHladilniSistem.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblVirEnergije
        '
        Me.lblVirEnergije.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblVirEnergije.ForeColor = System.Drawing.Color.DimGray
        Me.lblVirEnergije.Location = New System.Drawing.Point(3, 64)
        Me.lblVirEnergije.Name = "lblVirEnergije"
        Me.lblVirEnergije.Size = New System.Drawing.Size(137, 16)
        Me.lblVirEnergije.TabIndex = 105
        Me.lblVirEnergije.Text = "Vir energije"
        Me.lblVirEnergije.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblVrstaRegulacije
        '
        Me.lblVrstaRegulacije.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblVrstaRegulacije.ForeColor = System.Drawing.Color.DimGray
        Me.lblVrstaRegulacije.Location = New System.Drawing.Point(35, 2)
        Me.lblVrstaRegulacije.Name = "lblVrstaRegulacije"
        Me.lblVrstaRegulacije.Size = New System.Drawing.Size(105, 16)
        Me.lblVrstaRegulacije.TabIndex = 65
        Me.lblVrstaRegulacije.Text = "Vrsta regulacije"
        Me.lblVrstaRegulacije.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblVrstaPrenosnika
        '
        Me.lblVrstaPrenosnika.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblVrstaPrenosnika.ForeColor = System.Drawing.Color.DimGray
        Me.lblVrstaPrenosnika.Location = New System.Drawing.Point(6, 2)
        Me.lblVrstaPrenosnika.Name = "lblVrstaPrenosnika"
        Me.lblVrstaPrenosnika.Size = New System.Drawing.Size(232, 16)
        Me.lblVrstaPrenosnika.TabIndex = 65
        Me.lblVrstaPrenosnika.Text = "Vrsta končnega prenosnika v prostoru"
        Me.lblVrstaPrenosnika.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblCasDelovanjaEnota
        '
        Me.lblCasDelovanjaEnota.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblCasDelovanjaEnota.ForeColor = System.Drawing.Color.DimGray
        Me.lblCasDelovanjaEnota.Location = New System.Drawing.Point(311, 27)
        Me.lblCasDelovanjaEnota.Name = "lblCasDelovanjaEnota"
        Me.lblCasDelovanjaEnota.Size = New System.Drawing.Size(24, 16)
        Me.lblCasDelovanjaEnota.TabIndex = 139
        Me.lblCasDelovanjaEnota.Text = "h/d"
        '
        'lblCasDelovanja
        '
        Me.lblCasDelovanja.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblCasDelovanja.ForeColor = System.Drawing.Color.DimGray
        Me.lblCasDelovanja.Location = New System.Drawing.Point(6, 26)
        Me.lblCasDelovanja.Name = "lblCasDelovanja"
        Me.lblCasDelovanja.Size = New System.Drawing.Size(232, 16)
        Me.lblCasDelovanja.TabIndex = 138
        Me.lblCasDelovanja.Text = "Čas delovanja hladilne naprave v dnevu"
        Me.lblCasDelovanja.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cbPrivzete
        '
        Me.cbPrivzete.AutoSize = True
        Me.cbPrivzete.BackColor = System.Drawing.Color.Transparent
        Me.cbPrivzete.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cbPrivzete.Location = New System.Drawing.Point(259, 51)
        Me.cbPrivzete.Name = "cbPrivzete"
        Me.cbPrivzete.Size = New System.Drawing.Size(273, 17)
        Me.cbPrivzete.TabIndex = 140
        Me.cbPrivzete.Text = "Privzete vrednosti glede na nazivno moč po projektu"
        Me.cbPrivzete.UseVisualStyleBackColor = False
        '
        'gridInput
        '
        Me.gridInput.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None
        Me.gridInput.AllowResizing = C1.Win.C1FlexGrid.AllowResizingEnum.None
        Me.gridInput.AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None
        Me.gridInput.BackColor = System.Drawing.Color.White
        Me.gridInput.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.None
        Me.gridInput.ColumnInfo = resources.GetString("gridInput.ColumnInfo")
        Me.gridInput.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.gridInput.ForeColor = System.Drawing.Color.Black
        Me.gridInput.HighLight = C1.Win.C1FlexGrid.HighLightEnum.Never
        Me.gridInput.Location = New System.Drawing.Point(10, 70)
        Me.gridInput.Name = "gridInput"
        Me.gridInput.Rows.Count = 8
        Me.gridInput.Rows.DefaultSize = 20
        Me.gridInput.Rows.MaxSize = 30
        Me.gridInput.Rows.MinSize = 24
        Me.gridInput.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.gridInput.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Cell
        Me.gridInput.ShowButtons = C1.Win.C1FlexGrid.ShowButtonsEnum.Always
        Me.gridInput.ShowSortPosition = C1.Win.C1FlexGrid.ShowSortPositionEnum.None
        Me.gridInput.Size = New System.Drawing.Size(528, 234)
        Me.gridInput.StyleInfo = resources.GetString("gridInput.StyleInfo")
        Me.gridInput.TabIndex = 102
        '
        'pickHladilniSistem
        '
        Me.pickHladilniSistem.Appearance = Syncfusion.Windows.Forms.ButtonAppearance.Office2003
        Me.pickHladilniSistem.BorderStyleAdv = Syncfusion.Windows.Forms.ButtonAdvBorderStyle.Bump
        Me.pickHladilniSistem.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.pickHladilniSistem.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.pickHladilniSistem.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.pickHladilniSistem.Image = CType(resources.GetObject("pickHladilniSistem.Image"), System.Drawing.Image)
        Me.pickHladilniSistem.Location = New System.Drawing.Point(511, 86)
        Me.pickHladilniSistem.Name = "pickHladilniSistem"
        Me.pickHladilniSistem.Size = New System.Drawing.Size(15, 15)
        Me.pickHladilniSistem.TabIndex = 108
        Me.pickHladilniSistem.UseVisualStyle = False
        Me.pickHladilniSistem.Visible = False
        '
        'pickVirEnergije
        '
        Me.pickVirEnergije.Appearance = Syncfusion.Windows.Forms.ButtonAppearance.Office2003
        Me.pickVirEnergije.BorderStyleAdv = Syncfusion.Windows.Forms.ButtonAdvBorderStyle.Bump
        Me.pickVirEnergije.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.pickVirEnergije.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.pickVirEnergije.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.pickVirEnergije.Image = CType(resources.GetObject("pickVirEnergije.Image"), System.Drawing.Image)
        Me.pickVirEnergije.Location = New System.Drawing.Point(511, 62)
        Me.pickVirEnergije.Name = "pickVirEnergije"
        Me.pickVirEnergije.Size = New System.Drawing.Size(15, 15)
        Me.pickVirEnergije.TabIndex = 103
        Me.pickVirEnergije.UseVisualStyle = False
        Me.pickVirEnergije.Visible = False
        '
        'pickCona
        '
        Me.pickCona.Appearance = Syncfusion.Windows.Forms.ButtonAppearance.Office2003
        Me.pickCona.BorderStyleAdv = Syncfusion.Windows.Forms.ButtonAdvBorderStyle.Bump
        Me.pickCona.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.pickCona.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.pickCona.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.pickCona.Image = CType(resources.GetObject("pickCona.Image"), System.Drawing.Image)
        Me.pickCona.Location = New System.Drawing.Point(511, 38)
        Me.pickCona.Name = "pickCona"
        Me.pickCona.Size = New System.Drawing.Size(15, 15)
        Me.pickCona.TabIndex = 50
        Me.pickCona.UseVisualStyle = False
        Me.pickCona.Visible = False
        '
        'pickVrstaPrenosnika
        '
        Me.pickVrstaPrenosnika.Appearance = Syncfusion.Windows.Forms.ButtonAppearance.Office2003
        Me.pickVrstaPrenosnika.BorderStyleAdv = Syncfusion.Windows.Forms.ButtonAdvBorderStyle.Bump
        Me.pickVrstaPrenosnika.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.pickVrstaPrenosnika.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.pickVrstaPrenosnika.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.pickVrstaPrenosnika.Image = CType(resources.GetObject("pickVrstaPrenosnika.Image"), System.Drawing.Image)
        Me.pickVrstaPrenosnika.Location = New System.Drawing.Point(511, 0)
        Me.pickVrstaPrenosnika.Name = "pickVrstaPrenosnika"
        Me.pickVrstaPrenosnika.Size = New System.Drawing.Size(15, 15)
        Me.pickVrstaPrenosnika.TabIndex = 71
        Me.pickVrstaPrenosnika.UseVisualStyle = False
        Me.pickVrstaPrenosnika.Visible = False
        '
        'pickVrstaRegulacije
        '
        Me.pickVrstaRegulacije.Appearance = Syncfusion.Windows.Forms.ButtonAppearance.Office2003
        Me.pickVrstaRegulacije.BorderStyleAdv = Syncfusion.Windows.Forms.ButtonAdvBorderStyle.Bump
        Me.pickVrstaRegulacije.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.pickVrstaRegulacije.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.pickVrstaRegulacije.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.pickVrstaRegulacije.Image = CType(resources.GetObject("pickVrstaRegulacije.Image"), System.Drawing.Image)
        Me.pickVrstaRegulacije.Location = New System.Drawing.Point(311, 0)
        Me.pickVrstaRegulacije.Name = "pickVrstaRegulacije"
        Me.pickVrstaRegulacije.Size = New System.Drawing.Size(15, 15)
        Me.pickVrstaRegulacije.TabIndex = 71
        Me.pickVrstaRegulacije.UseVisualStyle = False
        Me.pickVrstaRegulacije.Visible = False
        '
        'pickVrstaHladilneNaprave
        '
        Me.pickVrstaHladilneNaprave.Appearance = Syncfusion.Windows.Forms.ButtonAppearance.Office2003
        Me.pickVrstaHladilneNaprave.BorderStyleAdv = Syncfusion.Windows.Forms.ButtonAdvBorderStyle.Bump
        Me.pickVrstaHladilneNaprave.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.pickVrstaHladilneNaprave.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.pickVrstaHladilneNaprave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.pickVrstaHladilneNaprave.Image = CType(resources.GetObject("pickVrstaHladilneNaprave.Image"), System.Drawing.Image)
        Me.pickVrstaHladilneNaprave.Location = New System.Drawing.Point(511, 110)
        Me.pickVrstaHladilneNaprave.Name = "pickVrstaHladilneNaprave"
        Me.pickVrstaHladilneNaprave.Size = New System.Drawing.Size(15, 15)
        Me.pickVrstaHladilneNaprave.TabIndex = 71
        Me.pickVrstaHladilneNaprave.UseVisualStyle = False
        Me.pickVrstaHladilneNaprave.Visible = False
        '
        'pnlVrstaKomp
        '
        Me.pnlVrstaKomp.Controls.Add(Me.pickHladivo)
        Me.pnlVrstaKomp.Controls.Add(Me.lblHladivo)
        Me.pnlVrstaKomp.Controls.Add(Me.txtHladivo)
        Me.pnlVrstaKomp.Controls.Add(Me.pickVrstaKomp)
        Me.pnlVrstaKomp.Controls.Add(Me.txtVrstaKomp)
        Me.pnlVrstaKomp.Controls.Add(Me.lblVrstaKomp)
        Me.pnlVrstaKomp.Location = New System.Drawing.Point(0, 134)
        Me.pnlVrstaKomp.Name = "pnlVrstaKomp"
        Me.pnlVrstaKomp.Size = New System.Drawing.Size(544, 24)
        Me.pnlVrstaKomp.TabIndex = 141
        '
        'pickHladivo
        '
        Me.pickHladivo.Appearance = Syncfusion.Windows.Forms.ButtonAppearance.Office2003
        Me.pickHladivo.BorderStyleAdv = Syncfusion.Windows.Forms.ButtonAdvBorderStyle.Bump
        Me.pickHladivo.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.pickHladivo.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.pickHladivo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.pickHladivo.Image = CType(resources.GetObject("pickHladivo.Image"), System.Drawing.Image)
        Me.pickHladivo.Location = New System.Drawing.Point(511, 0)
        Me.pickHladivo.Name = "pickHladivo"
        Me.pickHladivo.Size = New System.Drawing.Size(15, 15)
        Me.pickHladivo.TabIndex = 71
        Me.pickHladivo.UseVisualStyle = False
        Me.pickHladivo.Visible = False
        '
        'lblHladivo
        '
        Me.lblHladivo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblHladivo.ForeColor = System.Drawing.Color.DimGray
        Me.lblHladivo.Location = New System.Drawing.Point(327, 2)
        Me.lblHladivo.Name = "lblHladivo"
        Me.lblHladivo.Size = New System.Drawing.Size(106, 16)
        Me.lblHladivo.TabIndex = 65
        Me.lblHladivo.Text = "Hladivo"
        Me.lblHladivo.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtHladivo
        '
        Me.txtHladivo.BackColor = System.Drawing.SystemColors.Window
        Me.txtHladivo.CheckInput = True
        Me.txtHladivo.Enabled = False
        Me.txtHladivo.ErrorMessage = "Naziv je obvezno vnosno polje"
        Me.txtHladivo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtHladivo.InputFormat = cTextBox.eInputFormat.Niz
        Me.txtHladivo.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtHladivo.Location = New System.Drawing.Point(436, 2)
        Me.txtHladivo.MaxLength = 50
        Me.txtHladivo.MyBackColor = System.Drawing.Color.White
        Me.txtHladivo.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtHladivo.MyReadOnly = False
        Me.txtHladivo.MyText = ""
        Me.txtHladivo.Name = "txtHladivo"
        Me.txtHladivo.SelectOnEnter = False
        Me.txtHladivo.Size = New System.Drawing.Size(90, 16)
        Me.txtHladivo.TabIndex = 61
        Me.txtHladivo.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'pickVrstaKomp
        '
        Me.pickVrstaKomp.Appearance = Syncfusion.Windows.Forms.ButtonAppearance.Office2003
        Me.pickVrstaKomp.BorderStyleAdv = Syncfusion.Windows.Forms.ButtonAdvBorderStyle.Bump
        Me.pickVrstaKomp.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.pickVrstaKomp.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.pickVrstaKomp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.pickVrstaKomp.Image = CType(resources.GetObject("pickVrstaKomp.Image"), System.Drawing.Image)
        Me.pickVrstaKomp.Location = New System.Drawing.Point(311, 0)
        Me.pickVrstaKomp.Name = "pickVrstaKomp"
        Me.pickVrstaKomp.Size = New System.Drawing.Size(15, 15)
        Me.pickVrstaKomp.TabIndex = 73
        Me.pickVrstaKomp.UseVisualStyle = False
        Me.pickVrstaKomp.Visible = False
        '
        'txtVrstaKomp
        '
        Me.txtVrstaKomp.BackColor = System.Drawing.SystemColors.Window
        Me.txtVrstaKomp.CheckInput = True
        Me.txtVrstaKomp.Enabled = False
        Me.txtVrstaKomp.ErrorMessage = "Naziv je obvezno vnosno polje"
        Me.txtVrstaKomp.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtVrstaKomp.InputFormat = cTextBox.eInputFormat.Niz
        Me.txtVrstaKomp.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtVrstaKomp.Location = New System.Drawing.Point(146, 2)
        Me.txtVrstaKomp.MaxLength = 50
        Me.txtVrstaKomp.MyBackColor = System.Drawing.Color.White
        Me.txtVrstaKomp.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtVrstaKomp.MyReadOnly = False
        Me.txtVrstaKomp.MyText = ""
        Me.txtVrstaKomp.Name = "txtVrstaKomp"
        Me.txtVrstaKomp.SelectOnEnter = False
        Me.txtVrstaKomp.Size = New System.Drawing.Size(180, 16)
        Me.txtVrstaKomp.TabIndex = 72
        Me.txtVrstaKomp.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'lblVrstaKomp
        '
        Me.lblVrstaKomp.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblVrstaKomp.ForeColor = System.Drawing.Color.DimGray
        Me.lblVrstaKomp.Location = New System.Drawing.Point(3, 2)
        Me.lblVrstaKomp.Name = "lblVrstaKomp"
        Me.lblVrstaKomp.Size = New System.Drawing.Size(137, 16)
        Me.lblVrstaKomp.TabIndex = 66
        Me.lblVrstaKomp.Text = "Vrsta kompresorja"
        Me.lblVrstaKomp.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'pnlVrstaReg
        '
        Me.pnlVrstaReg.Controls.Add(Me.pnlPretok)
        Me.pnlVrstaReg.Controls.Add(Me.lblVrstaRegulacije)
        Me.pnlVrstaReg.Controls.Add(Me.pickVrstaRegulacije)
        Me.pnlVrstaReg.Controls.Add(Me.txtVrstaRegulacije)
        Me.pnlVrstaReg.Location = New System.Drawing.Point(0, 158)
        Me.pnlVrstaReg.Name = "pnlVrstaReg"
        Me.pnlVrstaReg.Size = New System.Drawing.Size(544, 24)
        Me.pnlVrstaReg.TabIndex = 142
        '
        'pnlPretok
        '
        Me.pnlPretok.Controls.Add(Me.pickPretok)
        Me.pnlPretok.Controls.Add(Me.lblPretok)
        Me.pnlPretok.Controls.Add(Me.txtPretok)
        Me.pnlPretok.Location = New System.Drawing.Point(327, 0)
        Me.pnlPretok.Name = "pnlPretok"
        Me.pnlPretok.Size = New System.Drawing.Size(217, 24)
        Me.pnlPretok.TabIndex = 72
        '
        'pickPretok
        '
        Me.pickPretok.Appearance = Syncfusion.Windows.Forms.ButtonAppearance.Office2003
        Me.pickPretok.BorderStyleAdv = Syncfusion.Windows.Forms.ButtonAdvBorderStyle.Bump
        Me.pickPretok.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.pickPretok.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.pickPretok.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.pickPretok.Image = CType(resources.GetObject("pickPretok.Image"), System.Drawing.Image)
        Me.pickPretok.Location = New System.Drawing.Point(184, 0)
        Me.pickPretok.Name = "pickPretok"
        Me.pickPretok.Size = New System.Drawing.Size(15, 15)
        Me.pickPretok.TabIndex = 75
        Me.pickPretok.UseVisualStyle = False
        Me.pickPretok.Visible = False
        '
        'lblPretok
        '
        Me.lblPretok.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblPretok.ForeColor = System.Drawing.Color.DimGray
        Me.lblPretok.Location = New System.Drawing.Point(0, 2)
        Me.lblPretok.Name = "lblPretok"
        Me.lblPretok.Size = New System.Drawing.Size(106, 16)
        Me.lblPretok.TabIndex = 74
        Me.lblPretok.Text = "Pretok hlad. vode"
        Me.lblPretok.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtPretok
        '
        Me.txtPretok.BackColor = System.Drawing.SystemColors.Window
        Me.txtPretok.CheckInput = True
        Me.txtPretok.Enabled = False
        Me.txtPretok.ErrorMessage = "Naziv je obvezno vnosno polje"
        Me.txtPretok.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtPretok.InputFormat = cTextBox.eInputFormat.Niz
        Me.txtPretok.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtPretok.Location = New System.Drawing.Point(109, 2)
        Me.txtPretok.MaxLength = 50
        Me.txtPretok.MyBackColor = System.Drawing.Color.White
        Me.txtPretok.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPretok.MyReadOnly = False
        Me.txtPretok.MyText = ""
        Me.txtPretok.Name = "txtPretok"
        Me.txtPretok.SelectOnEnter = False
        Me.txtPretok.Size = New System.Drawing.Size(90, 16)
        Me.txtPretok.TabIndex = 73
        Me.txtPretok.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'txtVrstaRegulacije
        '
        Me.txtVrstaRegulacije.BackColor = System.Drawing.SystemColors.Window
        Me.txtVrstaRegulacije.CheckInput = True
        Me.txtVrstaRegulacije.Enabled = False
        Me.txtVrstaRegulacije.ErrorMessage = "Naziv je obvezno vnosno polje"
        Me.txtVrstaRegulacije.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtVrstaRegulacije.InputFormat = cTextBox.eInputFormat.Niz
        Me.txtVrstaRegulacije.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtVrstaRegulacije.Location = New System.Drawing.Point(146, 2)
        Me.txtVrstaRegulacije.MaxLength = 50
        Me.txtVrstaRegulacije.MyBackColor = System.Drawing.Color.White
        Me.txtVrstaRegulacije.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtVrstaRegulacije.MyReadOnly = False
        Me.txtVrstaRegulacije.MyText = ""
        Me.txtVrstaRegulacije.Name = "txtVrstaRegulacije"
        Me.txtVrstaRegulacije.SelectOnEnter = False
        Me.txtVrstaRegulacije.Size = New System.Drawing.Size(180, 16)
        Me.txtVrstaRegulacije.TabIndex = 61
        Me.txtVrstaRegulacije.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'pnlKondenzator
        '
        Me.pnlKondenzator.Controls.Add(Me.rbGlusnikNe)
        Me.pnlKondenzator.Controls.Add(Me.rbGlusnikDa)
        Me.pnlKondenzator.Controls.Add(Me.lblGlusnik)
        Me.pnlKondenzator.Controls.Add(Me.lblKondenzator)
        Me.pnlKondenzator.Controls.Add(Me.pickKondenzator)
        Me.pnlKondenzator.Controls.Add(Me.txtKondenzator)
        Me.pnlKondenzator.Location = New System.Drawing.Point(0, 182)
        Me.pnlKondenzator.Name = "pnlKondenzator"
        Me.pnlKondenzator.Size = New System.Drawing.Size(544, 24)
        Me.pnlKondenzator.TabIndex = 144
        '
        'rbGlusnikNe
        '
        Me.rbGlusnikNe.AutoSize = True
        Me.rbGlusnikNe.Location = New System.Drawing.Point(485, 1)
        Me.rbGlusnikNe.Name = "rbGlusnikNe"
        Me.rbGlusnikNe.Size = New System.Drawing.Size(39, 17)
        Me.rbGlusnikNe.TabIndex = 77
        Me.rbGlusnikNe.TabStop = True
        Me.rbGlusnikNe.Text = "Ne"
        Me.rbGlusnikNe.UseVisualStyleBackColor = True
        '
        'rbGlusnikDa
        '
        Me.rbGlusnikDa.AutoSize = True
        Me.rbGlusnikDa.Location = New System.Drawing.Point(440, 1)
        Me.rbGlusnikDa.Name = "rbGlusnikDa"
        Me.rbGlusnikDa.Size = New System.Drawing.Size(39, 17)
        Me.rbGlusnikDa.TabIndex = 76
        Me.rbGlusnikDa.TabStop = True
        Me.rbGlusnikDa.Text = "Da"
        Me.rbGlusnikDa.UseVisualStyleBackColor = True
        '
        'lblGlusnik
        '
        Me.lblGlusnik.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblGlusnik.ForeColor = System.Drawing.Color.DimGray
        Me.lblGlusnik.Location = New System.Drawing.Point(333, 2)
        Me.lblGlusnik.Name = "lblGlusnik"
        Me.lblGlusnik.Size = New System.Drawing.Size(100, 16)
        Me.lblGlusnik.TabIndex = 72
        Me.lblGlusnik.Text = "Dodatni glušnik"
        Me.lblGlusnik.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblKondenzator
        '
        Me.lblKondenzator.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblKondenzator.ForeColor = System.Drawing.Color.DimGray
        Me.lblKondenzator.Location = New System.Drawing.Point(0, 2)
        Me.lblKondenzator.Name = "lblKondenzator"
        Me.lblKondenzator.Size = New System.Drawing.Size(140, 16)
        Me.lblKondenzator.TabIndex = 65
        Me.lblKondenzator.Text = "Hlajenje kondenzatorja"
        Me.lblKondenzator.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'pickKondenzator
        '
        Me.pickKondenzator.Appearance = Syncfusion.Windows.Forms.ButtonAppearance.Office2003
        Me.pickKondenzator.BorderStyleAdv = Syncfusion.Windows.Forms.ButtonAdvBorderStyle.Bump
        Me.pickKondenzator.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.pickKondenzator.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.pickKondenzator.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.pickKondenzator.Image = CType(resources.GetObject("pickKondenzator.Image"), System.Drawing.Image)
        Me.pickKondenzator.Location = New System.Drawing.Point(311, 0)
        Me.pickKondenzator.Name = "pickKondenzator"
        Me.pickKondenzator.Size = New System.Drawing.Size(15, 15)
        Me.pickKondenzator.TabIndex = 71
        Me.pickKondenzator.UseVisualStyle = False
        Me.pickKondenzator.Visible = False
        '
        'txtKondenzator
        '
        Me.txtKondenzator.BackColor = System.Drawing.SystemColors.Window
        Me.txtKondenzator.CheckInput = True
        Me.txtKondenzator.Enabled = False
        Me.txtKondenzator.ErrorMessage = "Naziv je obvezno vnosno polje"
        Me.txtKondenzator.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtKondenzator.InputFormat = cTextBox.eInputFormat.Niz
        Me.txtKondenzator.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtKondenzator.Location = New System.Drawing.Point(146, 2)
        Me.txtKondenzator.MaxLength = 50
        Me.txtKondenzator.MyBackColor = System.Drawing.Color.White
        Me.txtKondenzator.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtKondenzator.MyReadOnly = False
        Me.txtKondenzator.MyText = ""
        Me.txtKondenzator.Name = "txtKondenzator"
        Me.txtKondenzator.SelectOnEnter = False
        Me.txtKondenzator.Size = New System.Drawing.Size(180, 16)
        Me.txtKondenzator.TabIndex = 61
        Me.txtKondenzator.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'pnlPrenosnik
        '
        Me.pnlPrenosnik.Controls.Add(Me.lblVrstaPrenosnika)
        Me.pnlPrenosnik.Controls.Add(Me.pickVrstaPrenosnika)
        Me.pnlPrenosnik.Controls.Add(Me.txtCasDelovanja)
        Me.pnlPrenosnik.Controls.Add(Me.lblCasDelovanja)
        Me.pnlPrenosnik.Controls.Add(Me.lblCasDelovanjaEnota)
        Me.pnlPrenosnik.Controls.Add(Me.cbPrivzete)
        Me.pnlPrenosnik.Controls.Add(Me.txtVrstaPrenosnika)
        Me.pnlPrenosnik.Controls.Add(Me.gridInput)
        Me.pnlPrenosnik.Location = New System.Drawing.Point(0, 206)
        Me.pnlPrenosnik.Name = "pnlPrenosnik"
        Me.pnlPrenosnik.Size = New System.Drawing.Size(544, 310)
        Me.pnlPrenosnik.TabIndex = 145
        '
        'txtCasDelovanja
        '
        Me.txtCasDelovanja.BackColor = System.Drawing.SystemColors.Window
        Me.txtCasDelovanja.CheckInput = True
        Me.txtCasDelovanja.Enabled = False
        Me.txtCasDelovanja.ErrorMessage = "Naziv je obvezno vnosno polje"
        Me.txtCasDelovanja.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtCasDelovanja.InputFormat = cTextBox.eInputFormat.Niz
        Me.txtCasDelovanja.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtCasDelovanja.Location = New System.Drawing.Point(252, 26)
        Me.txtCasDelovanja.MaxLength = 50
        Me.txtCasDelovanja.MyBackColor = System.Drawing.Color.White
        Me.txtCasDelovanja.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtCasDelovanja.MyReadOnly = False
        Me.txtCasDelovanja.MyText = ""
        Me.txtCasDelovanja.Name = "txtCasDelovanja"
        Me.txtCasDelovanja.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtCasDelovanja.SelectOnEnter = False
        Me.txtCasDelovanja.Size = New System.Drawing.Size(53, 16)
        Me.txtCasDelovanja.TabIndex = 137
        Me.txtCasDelovanja.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'txtVrstaPrenosnika
        '
        Me.txtVrstaPrenosnika.BackColor = System.Drawing.SystemColors.Window
        Me.txtVrstaPrenosnika.CheckInput = True
        Me.txtVrstaPrenosnika.Enabled = False
        Me.txtVrstaPrenosnika.ErrorMessage = "Naziv je obvezno vnosno polje"
        Me.txtVrstaPrenosnika.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtVrstaPrenosnika.InputFormat = cTextBox.eInputFormat.Niz
        Me.txtVrstaPrenosnika.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtVrstaPrenosnika.Location = New System.Drawing.Point(252, 2)
        Me.txtVrstaPrenosnika.MaxLength = 50
        Me.txtVrstaPrenosnika.MyBackColor = System.Drawing.Color.White
        Me.txtVrstaPrenosnika.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtVrstaPrenosnika.MyReadOnly = False
        Me.txtVrstaPrenosnika.MyText = ""
        Me.txtVrstaPrenosnika.Name = "txtVrstaPrenosnika"
        Me.txtVrstaPrenosnika.SelectOnEnter = False
        Me.txtVrstaPrenosnika.Size = New System.Drawing.Size(274, 16)
        Me.txtVrstaPrenosnika.TabIndex = 61
        Me.txtVrstaPrenosnika.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'gridContext
        '
        Me.gridContext.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuVeliki, Me.mnuZmerni, Me.mnuMali})
        Me.gridContext.Name = "gridContext"
        Me.gridContext.Size = New System.Drawing.Size(113, 70)
        '
        'mnuVeliki
        '
        Me.mnuVeliki.Name = "mnuVeliki"
        Me.mnuVeliki.Size = New System.Drawing.Size(112, 22)
        Me.mnuVeliki.Tag = "1"
        Me.mnuVeliki.Text = "Veliki"
        '
        'mnuZmerni
        '
        Me.mnuZmerni.Name = "mnuZmerni"
        Me.mnuZmerni.Size = New System.Drawing.Size(112, 22)
        Me.mnuZmerni.Tag = "2"
        Me.mnuZmerni.Text = "Zmerni"
        '
        'mnuMali
        '
        Me.mnuMali.Name = "mnuMali"
        Me.mnuMali.Size = New System.Drawing.Size(112, 22)
        Me.mnuMali.Tag = "3"
        Me.mnuMali.Text = "Majhni"
        '
        'txtHladilniSistem
        '
        Me.txtHladilniSistem.BackColor = System.Drawing.SystemColors.Window
        Me.txtHladilniSistem.CheckInput = True
        Me.txtHladilniSistem.Enabled = False
        Me.txtHladilniSistem.ErrorMessage = "Cona je obvezno vnosno polje"
        Me.txtHladilniSistem.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtHladilniSistem.InputFormat = cTextBox.eInputFormat.Niz
        Me.txtHladilniSistem.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtHladilniSistem.Location = New System.Drawing.Point(146, 88)
        Me.txtHladilniSistem.MaxLength = 50
        Me.txtHladilniSistem.MyBackColor = System.Drawing.Color.White
        Me.txtHladilniSistem.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtHladilniSistem.MyReadOnly = True
        Me.txtHladilniSistem.MyText = ""
        Me.txtHladilniSistem.Name = "txtHladilniSistem"
        Me.txtHladilniSistem.SelectOnEnter = False
        Me.txtHladilniSistem.Size = New System.Drawing.Size(380, 16)
        Me.txtHladilniSistem.TabIndex = 107
        Me.txtHladilniSistem.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'txtVirEnergije
        '
        Me.txtVirEnergije.BackColor = System.Drawing.SystemColors.Window
        Me.txtVirEnergije.CheckInput = True
        Me.txtVirEnergije.Enabled = False
        Me.txtVirEnergije.ErrorMessage = "Cona je obvezno vnosno polje"
        Me.txtVirEnergije.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtVirEnergije.InputFormat = cTextBox.eInputFormat.Niz
        Me.txtVirEnergije.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtVirEnergije.Location = New System.Drawing.Point(146, 64)
        Me.txtVirEnergije.MaxLength = 50
        Me.txtVirEnergije.MyBackColor = System.Drawing.Color.White
        Me.txtVirEnergije.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtVirEnergije.MyReadOnly = True
        Me.txtVirEnergije.MyText = ""
        Me.txtVirEnergije.Name = "txtVirEnergije"
        Me.txtVirEnergije.SelectOnEnter = False
        Me.txtVirEnergije.Size = New System.Drawing.Size(380, 16)
        Me.txtVirEnergije.TabIndex = 104
        Me.txtVirEnergije.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'txtVrstaHladilneNaprave
        '
        Me.txtVrstaHladilneNaprave.BackColor = System.Drawing.SystemColors.Window
        Me.txtVrstaHladilneNaprave.CheckInput = True
        Me.txtVrstaHladilneNaprave.Enabled = False
        Me.txtVrstaHladilneNaprave.ErrorMessage = "Naziv je obvezno vnosno polje"
        Me.txtVrstaHladilneNaprave.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtVrstaHladilneNaprave.InputFormat = cTextBox.eInputFormat.Niz
        Me.txtVrstaHladilneNaprave.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtVrstaHladilneNaprave.Location = New System.Drawing.Point(146, 112)
        Me.txtVrstaHladilneNaprave.MaxLength = 50
        Me.txtVrstaHladilneNaprave.MyBackColor = System.Drawing.Color.White
        Me.txtVrstaHladilneNaprave.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtVrstaHladilneNaprave.MyReadOnly = False
        Me.txtVrstaHladilneNaprave.MyText = ""
        Me.txtVrstaHladilneNaprave.Name = "txtVrstaHladilneNaprave"
        Me.txtVrstaHladilneNaprave.SelectOnEnter = False
        Me.txtVrstaHladilneNaprave.Size = New System.Drawing.Size(380, 16)
        Me.txtVrstaHladilneNaprave.TabIndex = 61
        Me.txtVrstaHladilneNaprave.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'txtNaziv
        '
        Me.txtNaziv.BackColor = System.Drawing.SystemColors.Window
        Me.txtNaziv.CheckInput = True
        Me.txtNaziv.Enabled = False
        Me.txtNaziv.ErrorMessage = "Naziv je obvezno vnosno polje"
        Me.txtNaziv.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtNaziv.InputFormat = cTextBox.eInputFormat.Niz
        Me.txtNaziv.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtNaziv.Location = New System.Drawing.Point(146, 16)
        Me.txtNaziv.MaxLength = 50
        Me.txtNaziv.MyBackColor = System.Drawing.Color.White
        Me.txtNaziv.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNaziv.MyReadOnly = False
        Me.txtNaziv.MyText = ""
        Me.txtNaziv.Name = "txtNaziv"
        Me.txtNaziv.SelectOnEnter = False
        Me.txtNaziv.Size = New System.Drawing.Size(380, 16)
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
        Me.txtCona.InputFormat = cTextBox.eInputFormat.Niz
        Me.txtCona.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtCona.Location = New System.Drawing.Point(146, 40)
        Me.txtCona.MaxLength = 50
        Me.txtCona.MyBackColor = System.Drawing.Color.White
        Me.txtCona.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtCona.MyReadOnly = True
        Me.txtCona.MyText = ""
        Me.txtCona.Name = "txtCona"
        Me.txtCona.SelectOnEnter = False
        Me.txtCona.Size = New System.Drawing.Size(380, 16)
        Me.txtCona.TabIndex = 52
        Me.txtCona.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'cHlaOnly
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.pnlPrenosnik)
        Me.Controls.Add(Me.pnlKondenzator)
        Me.Controls.Add(Me.pnlVrstaReg)
        Me.Controls.Add(Me.pnlVrstaKomp)
        Me.Controls.Add(Me.pickHladilniSistem)
        Me.Controls.Add(Me.txtHladilniSistem)
        Me.Controls.Add(Me.lblHladilniSistem)
        Me.Controls.Add(Me.pickVirEnergije)
        Me.Controls.Add(Me.lblVirEnergije)
        Me.Controls.Add(Me.txtVirEnergije)
        Me.Controls.Add(Me.pickCona)
        Me.Controls.Add(Me.pickVrstaHladilneNaprave)
        Me.Controls.Add(Me.lblCona)
        Me.Controls.Add(Me.lblNaziv)
        Me.Controls.Add(Me.lblVrstaHladilneNaprave)
        Me.Controls.Add(Me.txtVrstaHladilneNaprave)
        Me.Controls.Add(Me.txtNaziv)
        Me.Controls.Add(Me.txtCona)
        Me.Name = "cHlaOnly"
        Me.Size = New System.Drawing.Size(544, 519)
        CType(Me.gridInput, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlVrstaKomp.ResumeLayout(False)
        Me.pnlVrstaReg.ResumeLayout(False)
        Me.pnlPretok.ResumeLayout(False)
        Me.pnlKondenzator.ResumeLayout(False)
        Me.pnlKondenzator.PerformLayout()
        Me.pnlPrenosnik.ResumeLayout(False)
        Me.pnlPrenosnik.PerformLayout()
        Me.gridContext.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents pickCona As Syncfusion.Windows.Forms.ButtonAdv
    Friend WithEvents txtNaziv As cTextBox
    Friend WithEvents txtCona As cTextBox
    Friend WithEvents txtVrstaHladilneNaprave As cTextBox
    Friend WithEvents lblVrstaHladilneNaprave As System.Windows.Forms.Label
    Friend WithEvents lblNaziv As System.Windows.Forms.Label
    Friend WithEvents lblCona As System.Windows.Forms.Label
    Friend WithEvents pickVrstaHladilneNaprave As Syncfusion.Windows.Forms.ButtonAdv
    Friend WithEvents pickHladilniSistem As Syncfusion.Windows.Forms.ButtonAdv
    Friend WithEvents txtHladilniSistem As cTextBox
    Friend WithEvents lblHladilniSistem As System.Windows.Forms.Label
    Friend WithEvents pickVirEnergije As Syncfusion.Windows.Forms.ButtonAdv
    Friend WithEvents lblVirEnergije As System.Windows.Forms.Label
    Friend WithEvents txtVirEnergije As cTextBox
    Friend WithEvents txtVrstaRegulacije As cTextBox
    Friend WithEvents lblVrstaRegulacije As System.Windows.Forms.Label
    Friend WithEvents pickVrstaRegulacije As Syncfusion.Windows.Forms.ButtonAdv
    Friend WithEvents txtVrstaPrenosnika As cTextBox
    Friend WithEvents lblVrstaPrenosnika As System.Windows.Forms.Label
    Friend WithEvents pickVrstaPrenosnika As Syncfusion.Windows.Forms.ButtonAdv
    Friend WithEvents lblCasDelovanjaEnota As System.Windows.Forms.Label
    Friend WithEvents lblCasDelovanja As System.Windows.Forms.Label
    Friend WithEvents txtCasDelovanja As cTextBox
    Friend WithEvents cbPrivzete As System.Windows.Forms.CheckBox
    Friend WithEvents gridInput As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents pnlVrstaKomp As System.Windows.Forms.Panel
    Friend WithEvents lblVrstaKomp As System.Windows.Forms.Label
    Friend WithEvents pickVrstaKomp As Syncfusion.Windows.Forms.ButtonAdv
    Friend WithEvents txtVrstaKomp As cTextBox
    Friend WithEvents pnlVrstaReg As System.Windows.Forms.Panel
    Friend WithEvents lblHladivo As System.Windows.Forms.Label
    Friend WithEvents pickHladivo As Syncfusion.Windows.Forms.ButtonAdv
    Friend WithEvents txtHladivo As cTextBox
    Friend WithEvents pnlKondenzator As System.Windows.Forms.Panel
    Friend WithEvents lblKondenzator As System.Windows.Forms.Label
    Friend WithEvents pickKondenzator As Syncfusion.Windows.Forms.ButtonAdv
    Friend WithEvents txtKondenzator As cTextBox
    Friend WithEvents lblGlusnik As System.Windows.Forms.Label
    Friend WithEvents rbGlusnikNe As System.Windows.Forms.RadioButton
    Friend WithEvents rbGlusnikDa As System.Windows.Forms.RadioButton
    Friend WithEvents lblPretok As System.Windows.Forms.Label
    Friend WithEvents pickPretok As Syncfusion.Windows.Forms.ButtonAdv
    Friend WithEvents txtPretok As cTextBox
    Friend WithEvents pnlPrenosnik As System.Windows.Forms.Panel
    Friend WithEvents pnlPretok As System.Windows.Forms.Panel
    Friend WithEvents gridContext As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuVeliki As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuZmerni As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuMali As System.Windows.Forms.ToolStripMenuItem
End Class
