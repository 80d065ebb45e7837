Imports C1.Win.C1FlexGrid

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class cToplotniMost
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents pnlVsebina As System.Windows.Forms.Panel
    Friend WithEvents pnlSeznam As Syncfusion.Windows.Forms.Tools.GradientPanel
    Friend WithEvents pnlPodatki As System.Windows.Forms.Panel
    Friend WithEvents btnBrisi As System.Windows.Forms.Button
    Friend WithEvents btnNov As System.Windows.Forms.Button
    Friend WithEvents btnUredi As System.Windows.Forms.Button
    Friend WithEvents btnPreklici As System.Windows.Forms.Button
    Friend WithEvents rbDolocitev As System.Windows.Forms.RadioButton
    Friend WithEvents rbPovecanje As System.Windows.Forms.RadioButton
    Friend WithEvents pickPicture As Syncfusion.Windows.Forms.ButtonAdv
    Friend WithEvents pickTip As Syncfusion.Windows.Forms.ButtonAdv
    Friend WithEvents lblEnotaDolzina As System.Windows.Forms.Label
    Friend WithEvents lblEnotaPrehodnost As System.Windows.Forms.Label
    Friend WithEvents pboxTip As System.Windows.Forms.PictureBox
    Friend WithEvents txtPrehodnost As BravoLor.cTextBox
    Friend WithEvents lblPrehodnost As System.Windows.Forms.Label
    Friend WithEvents txtDolzina As BravoLor.cTextBox
    Friend WithEvents lblDolzina As System.Windows.Forms.Label
    Friend WithEvents txtTip As BravoLor.cTextBox
    Friend WithEvents lblTip As System.Windows.Forms.Label
    Friend WithEvents txtNaziv As BravoLor.cTextBox
    Friend WithEvents lblNaziv As System.Windows.Forms.Label
    Friend WithEvents pnlIzbira As System.Windows.Forms.Panel
    Friend WithEvents rbNedefinirano As System.Windows.Forms.RadioButton
    Friend WithEvents cmDodaj As System.Windows.Forms.ContextMenu
    Friend WithEvents nmuNova As System.Windows.Forms.MenuItem
    Friend WithEvents mnuPodvoji As System.Windows.Forms.MenuItem
    Friend WithEvents pnlHeader As System.Windows.Forms.Panel
    Friend WithEvents lblNaslov As cNaziv
    Friend WithEvents txtDebelina As cTextBox
    Friend WithEvents lblDebelina As System.Windows.Forms.Label
    Friend WithEvents pnlDebelina As System.Windows.Forms.Panel
    Friend WithEvents pickDebelina As Syncfusion.Windows.Forms.ButtonAdv
    Friend WithEvents lblEnotaDebelina As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(cToplotniMost))
        Me.rbDolocitev = New System.Windows.Forms.RadioButton
        Me.rbPovecanje = New System.Windows.Forms.RadioButton
        Me.pnlVsebina = New System.Windows.Forms.Panel
        Me.pnlPodatki = New System.Windows.Forms.Panel
        Me.Label1 = New System.Windows.Forms.Label
        Me.pnlDebelina = New System.Windows.Forms.Panel
        Me.pickDebelina = New Syncfusion.Windows.Forms.ButtonAdv
        Me.lblDebelina = New System.Windows.Forms.Label
        Me.lblEnotaDebelina = New System.Windows.Forms.Label
        Me.txtDebelina = New BravoLor.cTextBox
        Me.pickPicture = New Syncfusion.Windows.Forms.ButtonAdv
        Me.pickTip = New Syncfusion.Windows.Forms.ButtonAdv
        Me.lblEnotaDolzina = New System.Windows.Forms.Label
        Me.lblEnotaPrehodnost = New System.Windows.Forms.Label
        Me.pboxTip = New System.Windows.Forms.PictureBox
        Me.txtPrehodnost = New BravoLor.cTextBox
        Me.lblPrehodnost = New System.Windows.Forms.Label
        Me.txtDolzina = New BravoLor.cTextBox
        Me.lblDolzina = New System.Windows.Forms.Label
        Me.txtTip = New BravoLor.cTextBox
        Me.lblTip = New System.Windows.Forms.Label
        Me.txtNaziv = New BravoLor.cTextBox
        Me.lblNaziv = New System.Windows.Forms.Label
        Me.pnlIzbira = New System.Windows.Forms.Panel
        Me.rbNedefinirano = New System.Windows.Forms.RadioButton
        Me.pnlHeader = New System.Windows.Forms.Panel
        Me.lblNaslov = New BravoLor.cNaziv
        Me.btnPreklici = New System.Windows.Forms.Button
        Me.btnPotrdi = New System.Windows.Forms.Button
        Me.pnlSeznam = New Syncfusion.Windows.Forms.Tools.GradientPanel
        Me.gridTM = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.btnBrisi = New System.Windows.Forms.Button
        Me.btnNov = New System.Windows.Forms.Button
        Me.cmDodaj = New System.Windows.Forms.ContextMenu
        Me.nmuNova = New System.Windows.Forms.MenuItem
        Me.mnuPodvoji = New System.Windows.Forms.MenuItem
        Me.btnUredi = New System.Windows.Forms.Button
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.pnlVsebina.SuspendLayout()
        Me.pnlPodatki.SuspendLayout()
        Me.pnlDebelina.SuspendLayout()
        CType(Me.pboxTip, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlIzbira.SuspendLayout()
        Me.pnlHeader.SuspendLayout()
        CType(Me.pnlSeznam, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlSeznam.SuspendLayout()
        CType(Me.gridTM, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'rbDolocitev
        '
        Me.rbDolocitev.ForeColor = System.Drawing.Color.Black
        Me.rbDolocitev.Location = New System.Drawing.Point(88, 64)
        Me.rbDolocitev.Name = "rbDolocitev"
        Me.rbDolocitev.Size = New System.Drawing.Size(158, 16)
        Me.rbDolocitev.TabIndex = 1
        Me.rbDolocitev.Text = "Določitev toplotnih mostov "
        '
        'rbPovecanje
        '
        Me.rbPovecanje.ForeColor = System.Drawing.Color.Black
        Me.rbPovecanje.Location = New System.Drawing.Point(88, 42)
        Me.rbPovecanje.Name = "rbPovecanje"
        Me.rbPovecanje.Size = New System.Drawing.Size(344, 16)
        Me.rbPovecanje.TabIndex = 2
        Me.rbPovecanje.Text = "Povečanje toplotne prehodnosti ovoja stavbe za 0,06 W/m²K"
        '
        'pnlVsebina
        '
        Me.pnlVsebina.BackColor = System.Drawing.Color.White
        Me.pnlVsebina.Controls.Add(Me.pnlPodatki)
        Me.pnlVsebina.Controls.Add(Me.pnlIzbira)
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
        Me.pnlPodatki.Controls.Add(Me.Label1)
        Me.pnlPodatki.Controls.Add(Me.pnlDebelina)
        Me.pnlPodatki.Controls.Add(Me.pickPicture)
        Me.pnlPodatki.Controls.Add(Me.pickTip)
        Me.pnlPodatki.Controls.Add(Me.lblEnotaDolzina)
        Me.pnlPodatki.Controls.Add(Me.lblEnotaPrehodnost)
        Me.pnlPodatki.Controls.Add(Me.pboxTip)
        Me.pnlPodatki.Controls.Add(Me.txtPrehodnost)
        Me.pnlPodatki.Controls.Add(Me.lblPrehodnost)
        Me.pnlPodatki.Controls.Add(Me.txtDolzina)
        Me.pnlPodatki.Controls.Add(Me.lblDolzina)
        Me.pnlPodatki.Controls.Add(Me.txtTip)
        Me.pnlPodatki.Controls.Add(Me.lblTip)
        Me.pnlPodatki.Controls.Add(Me.txtNaziv)
        Me.pnlPodatki.Controls.Add(Me.lblNaziv)
        Me.pnlPodatki.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlPodatki.Location = New System.Drawing.Point(5, 174)
        Me.pnlPodatki.Name = "pnlPodatki"
        Me.pnlPodatki.Size = New System.Drawing.Size(540, 499)
        Me.pnlPodatki.TabIndex = 23
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.DimGray
        Me.Label1.Location = New System.Drawing.Point(109, 61)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(64, 16)
        Me.Label1.TabIndex = 94
        Me.Label1.Text = "Vrsta"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'pnlDebelina
        '
        Me.pnlDebelina.Controls.Add(Me.pickDebelina)
        Me.pnlDebelina.Controls.Add(Me.lblDebelina)
        Me.pnlDebelina.Controls.Add(Me.lblEnotaDebelina)
        Me.pnlDebelina.Controls.Add(Me.txtDebelina)
        Me.pnlDebelina.Location = New System.Drawing.Point(109, 132)
        Me.pnlDebelina.Name = "pnlDebelina"
        Me.pnlDebelina.Size = New System.Drawing.Size(206, 20)
        Me.pnlDebelina.TabIndex = 4
        Me.pnlDebelina.Visible = False
        '
        'pickDebelina
        '
        Me.pickDebelina.Appearance = Syncfusion.Windows.Forms.ButtonAppearance.Office2007
        Me.pickDebelina.BorderStyleAdv = Syncfusion.Windows.Forms.ButtonAdvBorderStyle.OfficeStyle
        Me.pickDebelina.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.pickDebelina.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Silver
        Me.pickDebelina.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.pickDebelina.Image = CType(resources.GetObject("pickDebelina.Image"), System.Drawing.Image)
        Me.pickDebelina.Location = New System.Drawing.Point(137, 0)
        Me.pickDebelina.Name = "pickDebelina"
        Me.pickDebelina.Size = New System.Drawing.Size(15, 15)
        Me.pickDebelina.TabIndex = 4
        Me.pickDebelina.Visible = False
        '
        'lblDebelina
        '
        Me.lblDebelina.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblDebelina.ForeColor = System.Drawing.Color.DimGray
        Me.lblDebelina.Location = New System.Drawing.Point(0, 2)
        Me.lblDebelina.Name = "lblDebelina"
        Me.lblDebelina.Size = New System.Drawing.Size(64, 16)
        Me.lblDebelina.TabIndex = 89
        Me.lblDebelina.Text = "Debelina"
        Me.lblDebelina.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblEnotaDebelina
        '
        Me.lblEnotaDebelina.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblEnotaDebelina.ForeColor = System.Drawing.Color.DimGray
        Me.lblEnotaDebelina.Location = New System.Drawing.Point(156, 2)
        Me.lblEnotaDebelina.Name = "lblEnotaDebelina"
        Me.lblEnotaDebelina.Size = New System.Drawing.Size(36, 16)
        Me.lblEnotaDebelina.TabIndex = 92
        Me.lblEnotaDebelina.Text = "mm"
        Me.lblEnotaDebelina.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtDebelina
        '
        Me.txtDebelina.BackColor = System.Drawing.SystemColors.Window
        Me.txtDebelina.CheckInput = False
        Me.txtDebelina.Enabled = False
        Me.txtDebelina.ErrorMessage = ""
        Me.txtDebelina.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtDebelina.InputFormat = BravoLor.cTextBox.eInputFormat.SteviloZDecimalko
        Me.txtDebelina.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtDebelina.Location = New System.Drawing.Point(72, 2)
        Me.txtDebelina.MaxLength = 50
        Me.txtDebelina.MyBackColor = System.Drawing.Color.White
        Me.txtDebelina.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDebelina.MyReadOnly = True
        Me.txtDebelina.MyText = ""
        Me.txtDebelina.Name = "txtDebelina"
        Me.txtDebelina.SelectOnEnter = False
        Me.txtDebelina.Size = New System.Drawing.Size(80, 16)
        Me.txtDebelina.TabIndex = 4
        Me.txtDebelina.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'pickPicture
        '
        Me.pickPicture.Appearance = Syncfusion.Windows.Forms.ButtonAppearance.Office2007
        Me.pickPicture.BorderStyleAdv = Syncfusion.Windows.Forms.ButtonAdvBorderStyle.OfficeStyle
        Me.pickPicture.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.pickPicture.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Silver
        Me.pickPicture.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.pickPicture.Image = CType(resources.GetObject("pickPicture.Image"), System.Drawing.Image)
        Me.pickPicture.Location = New System.Drawing.Point(243, 65)
        Me.pickPicture.Name = "pickPicture"
        Me.pickPicture.Size = New System.Drawing.Size(15, 60)
        Me.pickPicture.TabIndex = 3
        Me.pickPicture.Visible = False
        '
        'pickTip
        '
        Me.pickTip.Appearance = Syncfusion.Windows.Forms.ButtonAppearance.Office2007
        Me.pickTip.BorderStyleAdv = Syncfusion.Windows.Forms.ButtonAdvBorderStyle.OfficeStyle
        Me.pickTip.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.pickTip.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Silver
        Me.pickTip.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.pickTip.Image = CType(resources.GetObject("pickTip.Image"), System.Drawing.Image)
        Me.pickTip.Location = New System.Drawing.Point(502, 37)
        Me.pickTip.Name = "pickTip"
        Me.pickTip.Size = New System.Drawing.Size(15, 15)
        Me.pickTip.TabIndex = 0
        Me.pickTip.Visible = False
        '
        'lblEnotaDolzina
        '
        Me.lblEnotaDolzina.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblEnotaDolzina.ForeColor = System.Drawing.Color.DimGray
        Me.lblEnotaDolzina.Location = New System.Drawing.Point(265, 180)
        Me.lblEnotaDolzina.Name = "lblEnotaDolzina"
        Me.lblEnotaDolzina.Size = New System.Drawing.Size(36, 16)
        Me.lblEnotaDolzina.TabIndex = 88
        Me.lblEnotaDolzina.Text = "m"
        Me.lblEnotaDolzina.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblEnotaPrehodnost
        '
        Me.lblEnotaPrehodnost.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblEnotaPrehodnost.ForeColor = System.Drawing.Color.DimGray
        Me.lblEnotaPrehodnost.Location = New System.Drawing.Point(265, 156)
        Me.lblEnotaPrehodnost.Name = "lblEnotaPrehodnost"
        Me.lblEnotaPrehodnost.Size = New System.Drawing.Size(36, 16)
        Me.lblEnotaPrehodnost.TabIndex = 87
        Me.lblEnotaPrehodnost.Text = "W/mK"
        Me.lblEnotaPrehodnost.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pboxTip
        '
        Me.pboxTip.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pboxTip.Location = New System.Drawing.Point(181, 66)
        Me.pboxTip.Name = "pboxTip"
        Me.pboxTip.Size = New System.Drawing.Size(60, 60)
        Me.pboxTip.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pboxTip.TabIndex = 86
        Me.pboxTip.TabStop = False
        '
        'txtPrehodnost
        '
        Me.txtPrehodnost.BackColor = System.Drawing.SystemColors.Window
        Me.txtPrehodnost.CheckInput = True
        Me.txtPrehodnost.Enabled = False
        Me.txtPrehodnost.ErrorMessage = "Toplotna prehodnost je obvezno vnosno polje"
        Me.txtPrehodnost.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtPrehodnost.InputFormat = BravoLor.cTextBox.eInputFormat.SteviloZDecimalko
        Me.txtPrehodnost.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtPrehodnost.Location = New System.Drawing.Point(181, 156)
        Me.txtPrehodnost.MaxLength = 32767
        Me.txtPrehodnost.MyBackColor = System.Drawing.Color.White
        Me.txtPrehodnost.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPrehodnost.MyReadOnly = False
        Me.txtPrehodnost.MyText = ""
        Me.txtPrehodnost.Name = "txtPrehodnost"
        Me.txtPrehodnost.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPrehodnost.SelectOnEnter = False
        Me.txtPrehodnost.Size = New System.Drawing.Size(80, 16)
        Me.txtPrehodnost.TabIndex = 5
        Me.txtPrehodnost.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblPrehodnost
        '
        Me.lblPrehodnost.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblPrehodnost.ForeColor = System.Drawing.Color.DimGray
        Me.lblPrehodnost.Location = New System.Drawing.Point(0, 156)
        Me.lblPrehodnost.Name = "lblPrehodnost"
        Me.lblPrehodnost.Size = New System.Drawing.Size(174, 16)
        Me.lblPrehodnost.TabIndex = 84
        Me.lblPrehodnost.Text = "Linijska top. prehodnost (ψ)"
        Me.lblPrehodnost.TextAlign = System.Drawing.ContentAlignment.MiddleRight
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
        Me.txtDolzina.Location = New System.Drawing.Point(181, 180)
        Me.txtDolzina.MaxLength = 32767
        Me.txtDolzina.MyBackColor = System.Drawing.Color.White
        Me.txtDolzina.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDolzina.MyReadOnly = False
        Me.txtDolzina.MyText = ""
        Me.txtDolzina.Name = "txtDolzina"
        Me.txtDolzina.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtDolzina.SelectOnEnter = False
        Me.txtDolzina.Size = New System.Drawing.Size(80, 16)
        Me.txtDolzina.TabIndex = 5
        Me.txtDolzina.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'lblDolzina
        '
        Me.lblDolzina.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblDolzina.ForeColor = System.Drawing.Color.DimGray
        Me.lblDolzina.Location = New System.Drawing.Point(53, 180)
        Me.lblDolzina.Name = "lblDolzina"
        Me.lblDolzina.Size = New System.Drawing.Size(120, 16)
        Me.lblDolzina.TabIndex = 82
        Me.lblDolzina.Text = "Dolžina"
        Me.lblDolzina.TextAlign = System.Drawing.ContentAlignment.MiddleRight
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
        Me.txtTip.Location = New System.Drawing.Point(181, 37)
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
        Me.lblTip.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblTip.ForeColor = System.Drawing.Color.DimGray
        Me.lblTip.Location = New System.Drawing.Point(109, 37)
        Me.lblTip.Name = "lblTip"
        Me.lblTip.Size = New System.Drawing.Size(64, 16)
        Me.lblTip.TabIndex = 80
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
        Me.txtNaziv.Location = New System.Drawing.Point(181, 13)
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
        Me.lblNaziv.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblNaziv.ForeColor = System.Drawing.Color.DimGray
        Me.lblNaziv.Location = New System.Drawing.Point(109, 13)
        Me.lblNaziv.Name = "lblNaziv"
        Me.lblNaziv.Size = New System.Drawing.Size(64, 16)
        Me.lblNaziv.TabIndex = 78
        Me.lblNaziv.Text = "Naziv"
        Me.lblNaziv.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'pnlIzbira
        '
        Me.pnlIzbira.BackColor = System.Drawing.Color.White
        Me.pnlIzbira.Controls.Add(Me.rbDolocitev)
        Me.pnlIzbira.Controls.Add(Me.rbNedefinirano)
        Me.pnlIzbira.Controls.Add(Me.rbPovecanje)
        Me.pnlIzbira.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlIzbira.Location = New System.Drawing.Point(5, 34)
        Me.pnlIzbira.Name = "pnlIzbira"
        Me.pnlIzbira.Size = New System.Drawing.Size(540, 140)
        Me.pnlIzbira.TabIndex = 24
        '
        'rbNedefinirano
        '
        Me.rbNedefinirano.ForeColor = System.Drawing.Color.Black
        Me.rbNedefinirano.Location = New System.Drawing.Point(88, 20)
        Me.rbNedefinirano.Name = "rbNedefinirano"
        Me.rbNedefinirano.Size = New System.Drawing.Size(344, 16)
        Me.rbNedefinirano.TabIndex = 2
        Me.rbNedefinirano.Text = "Linijski toplotni mostovi s toplotno prehodnostjo <0,01 W/mK"
        Me.rbNedefinirano.Visible = False
        '
        'pnlHeader
        '
        Me.pnlHeader.Controls.Add(Me.lblNaslov)
        Me.pnlHeader.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlHeader.Location = New System.Drawing.Point(5, 8)
        Me.pnlHeader.Name = "pnlHeader"
        Me.pnlHeader.Size = New System.Drawing.Size(540, 26)
        Me.pnlHeader.TabIndex = 82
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
        Me.lblNaslov.LabelText = "Toplotni mostovi"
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
        Me.pnlSeznam.Controls.Add(Me.gridTM)
        Me.pnlSeznam.Controls.Add(Me.btnBrisi)
        Me.pnlSeznam.Controls.Add(Me.btnNov)
        Me.pnlSeznam.Controls.Add(Me.btnUredi)
        Me.pnlSeznam.Controls.Add(Me.btnPotrdi)
        Me.pnlSeznam.Controls.Add(Me.btnPreklici)
        Me.pnlSeznam.Dock = System.Windows.Forms.DockStyle.Left
        Me.pnlSeznam.Location = New System.Drawing.Point(0, 0)
        Me.pnlSeznam.Name = "pnlSeznam"
        Me.pnlSeznam.Padding = New System.Windows.Forms.Padding(5, 18, 5, 5)
        Me.pnlSeznam.Size = New System.Drawing.Size(296, 673)
        Me.pnlSeznam.TabIndex = 3
        '
        'gridTM
        '
        Me.gridTM.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None
        Me.gridTM.AllowEditing = False
        Me.gridTM.BackColor = System.Drawing.Color.Transparent
        Me.gridTM.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.None
        Me.gridTM.ColumnInfo = "0,0,0,0,0,100,Columns:"
        Me.gridTM.Dock = System.Windows.Forms.DockStyle.Top
        Me.gridTM.ExtendLastCol = True
        Me.gridTM.FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.None
        Me.gridTM.Location = New System.Drawing.Point(5, 18)
        Me.gridTM.Name = "gridTM"
        Me.gridTM.Rows.Count = 1
        Me.gridTM.Rows.DefaultSize = 20
        Me.gridTM.Rows.MinSize = 25
        Me.gridTM.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.gridTM.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
        Me.gridTM.Size = New System.Drawing.Size(284, 391)
        Me.gridTM.StyleInfo = resources.GetString("gridTM.StyleInfo")
        Me.gridTM.TabIndex = 79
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
        Me.cmDodaj.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.nmuNova, Me.mnuPodvoji})
        '
        'nmuNova
        '
        Me.nmuNova.Index = 0
        Me.nmuNova.Text = "Nov"
        '
        'mnuPodvoji
        '
        Me.mnuPodvoji.Index = 1
        Me.mnuPodvoji.Text = "Podvoji"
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
        'cToplotniMost
        '
        Me.Controls.Add(Me.pnlVsebina)
        Me.Controls.Add(Me.pnlSeznam)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Name = "cToplotniMost"
        Me.Size = New System.Drawing.Size(841, 673)
        Me.pnlVsebina.ResumeLayout(False)
        Me.pnlPodatki.ResumeLayout(False)
        Me.pnlDebelina.ResumeLayout(False)
        CType(Me.pboxTip, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlIzbira.ResumeLayout(False)
        Me.pnlHeader.ResumeLayout(False)
        CType(Me.pnlSeznam, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlSeznam.ResumeLayout(False)
        CType(Me.gridTM, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents gridTM As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents btnPotrdi As System.Windows.Forms.Button

End Class
