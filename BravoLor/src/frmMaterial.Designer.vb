<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMaterial
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Friend WithEvents btnPreklici As System.Windows.Forms.Button
    Friend WithEvents btnPotrdi As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents lblNaziv As System.Windows.Forms.Label
    Friend WithEvents pnlVnos As System.Windows.Forms.Panel
    Friend WithEvents lblNaslov As System.Windows.Forms.Label
    Friend WithEvents txtNaziv As cTextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtRo As cTextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtCp As cTextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtMi As cTextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtMvl As cTextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents cbKondenzacija As System.Windows.Forms.CheckBox
    Friend WithEvents cbLes As System.Windows.Forms.CheckBox
    Friend WithEvents txtLamb As cTextBox
    Friend WithEvents txtdr As cTextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents cbIzdelkiLes As System.Windows.Forms.CheckBox
    Friend WithEvents pnlButtons As System.Windows.Forms.Panel
    Friend WithEvents lbldr As System.Windows.Forms.Label
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.btnPreklici = New System.Windows.Forms.Button
        Me.btnPotrdi = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.lblNaziv = New System.Windows.Forms.Label
        Me.pnlVnos = New System.Windows.Forms.Panel
        Me.cbIzdelkiLes = New System.Windows.Forms.CheckBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.cbLes = New System.Windows.Forms.CheckBox
        Me.cbKondenzacija = New System.Windows.Forms.CheckBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.lbldr = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblNaslov = New System.Windows.Forms.Label
        Me.pnlButtons = New System.Windows.Forms.Panel
        Me.txtdr = New BravoLor.cTextBox
        Me.txtMvl = New BravoLor.cTextBox
        Me.txtMi = New BravoLor.cTextBox
        Me.txtCp = New BravoLor.cTextBox
        Me.txtRo = New BravoLor.cTextBox
        Me.txtLamb = New BravoLor.cTextBox
        Me.txtNaziv = New BravoLor.cTextBox
        Me.pnlVnos.SuspendLayout()
        Me.pnlButtons.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnPreklici
        '
        Me.btnPreklici.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnPreklici.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPreklici.Location = New System.Drawing.Point(233, 6)
        Me.btnPreklici.Name = "btnPreklici"
        Me.btnPreklici.Size = New System.Drawing.Size(75, 23)
        Me.btnPreklici.TabIndex = 30
        Me.btnPreklici.Text = "Prekliči"
        '
        'btnPotrdi
        '
        Me.btnPotrdi.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPotrdi.Location = New System.Drawing.Point(153, 6)
        Me.btnPotrdi.Name = "btnPotrdi"
        Me.btnPotrdi.Size = New System.Drawing.Size(75, 23)
        Me.btnPotrdi.TabIndex = 29
        Me.btnPotrdi.Text = "Potrdi"
        '
        'btnOK
        '
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnOK.Location = New System.Drawing.Point(195, 6)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 31
        Me.btnOK.Text = "OK"
        Me.btnOK.Visible = False
        '
        'lblNaziv
        '
        Me.lblNaziv.BackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.lblNaziv.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblNaziv.ForeColor = System.Drawing.Color.DimGray
        Me.lblNaziv.Location = New System.Drawing.Point(8, 32)
        Me.lblNaziv.Name = "lblNaziv"
        Me.lblNaziv.Size = New System.Drawing.Size(120, 16)
        Me.lblNaziv.TabIndex = 3
        Me.lblNaziv.Text = "Naziv"
        Me.lblNaziv.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'pnlVnos
        '
        Me.pnlVnos.BackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.pnlVnos.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlVnos.Controls.Add(Me.cbIzdelkiLes)
        Me.pnlVnos.Controls.Add(Me.Label14)
        Me.pnlVnos.Controls.Add(Me.cbLes)
        Me.pnlVnos.Controls.Add(Me.cbKondenzacija)
        Me.pnlVnos.Controls.Add(Me.Label13)
        Me.pnlVnos.Controls.Add(Me.txtdr)
        Me.pnlVnos.Controls.Add(Me.lbldr)
        Me.pnlVnos.Controls.Add(Me.Label11)
        Me.pnlVnos.Controls.Add(Me.txtMvl)
        Me.pnlVnos.Controls.Add(Me.Label12)
        Me.pnlVnos.Controls.Add(Me.Label7)
        Me.pnlVnos.Controls.Add(Me.txtMi)
        Me.pnlVnos.Controls.Add(Me.Label8)
        Me.pnlVnos.Controls.Add(Me.Label5)
        Me.pnlVnos.Controls.Add(Me.txtCp)
        Me.pnlVnos.Controls.Add(Me.Label6)
        Me.pnlVnos.Controls.Add(Me.Label3)
        Me.pnlVnos.Controls.Add(Me.txtRo)
        Me.pnlVnos.Controls.Add(Me.Label4)
        Me.pnlVnos.Controls.Add(Me.Label2)
        Me.pnlVnos.Controls.Add(Me.txtLamb)
        Me.pnlVnos.Controls.Add(Me.Label1)
        Me.pnlVnos.Controls.Add(Me.lblNaslov)
        Me.pnlVnos.Controls.Add(Me.txtNaziv)
        Me.pnlVnos.Controls.Add(Me.lblNaziv)
        Me.pnlVnos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlVnos.Location = New System.Drawing.Point(0, 0)
        Me.pnlVnos.Name = "pnlVnos"
        Me.pnlVnos.Size = New System.Drawing.Size(480, 278)
        Me.pnlVnos.TabIndex = 0
        '
        'cbIzdelkiLes
        '
        Me.cbIzdelkiLes.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cbIzdelkiLes.Location = New System.Drawing.Point(178, 207)
        Me.cbIzdelkiLes.Name = "cbIzdelkiLes"
        Me.cbIzdelkiLes.Size = New System.Drawing.Size(109, 24)
        Me.cbIzdelkiLes.TabIndex = 75
        Me.cbIzdelkiLes.Text = "Izdelek iz lesa"
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.DimGray
        Me.Label14.Location = New System.Drawing.Point(248, 128)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(72, 16)
        Me.Label14.TabIndex = 74
        Me.Label14.Text = "-"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cbLes
        '
        Me.cbLes.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cbLes.Location = New System.Drawing.Point(135, 207)
        Me.cbLes.Name = "cbLes"
        Me.cbLes.Size = New System.Drawing.Size(52, 24)
        Me.cbLes.TabIndex = 10
        Me.cbLes.Text = "Les"
        '
        'cbKondenzacija
        '
        Me.cbKondenzacija.Checked = True
        Me.cbKondenzacija.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbKondenzacija.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cbKondenzacija.Location = New System.Drawing.Point(135, 177)
        Me.cbKondenzacija.Name = "cbKondenzacija"
        Me.cbKondenzacija.Size = New System.Drawing.Size(215, 24)
        Me.cbKondenzacija.TabIndex = 9
        Me.cbKondenzacija.Text = "Kapilarni srk v materialu je mogoč"
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.DimGray
        Me.Label13.Location = New System.Drawing.Point(248, 155)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(72, 16)
        Me.Label13.TabIndex = 73
        Me.Label13.Text = "m"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbldr
        '
        Me.lbldr.BackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.lbldr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbldr.ForeColor = System.Drawing.Color.DimGray
        Me.lbldr.Location = New System.Drawing.Point(8, 155)
        Me.lbldr.Name = "lbldr"
        Me.lbldr.Size = New System.Drawing.Size(120, 16)
        Me.lbldr.TabIndex = 71
        Me.lbldr.Text = "dr"
        Me.lbldr.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.DimGray
        Me.Label11.Location = New System.Drawing.Point(248, 233)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(72, 16)
        Me.Label11.TabIndex = 70
        Me.Label11.Text = "%"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.DimGray
        Me.Label12.Location = New System.Drawing.Point(8, 233)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(120, 16)
        Me.Label12.TabIndex = 68
        Me.Label12.Text = "Xdov"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.DimGray
        Me.Label7.Location = New System.Drawing.Point(248, 128)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(72, 16)
        Me.Label7.TabIndex = 64
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.DimGray
        Me.Label8.Location = New System.Drawing.Point(8, 128)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(120, 16)
        Me.Label8.TabIndex = 62
        Me.Label8.Text = "Difuzijska upornost"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.DimGray
        Me.Label5.Location = New System.Drawing.Point(248, 80)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(72, 16)
        Me.Label5.TabIndex = 61
        Me.Label5.Text = "J/kgK"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.DimGray
        Me.Label6.Location = New System.Drawing.Point(8, 80)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(120, 16)
        Me.Label6.TabIndex = 59
        Me.Label6.Text = "Cp"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.DimGray
        Me.Label3.Location = New System.Drawing.Point(248, 56)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(72, 16)
        Me.Label3.TabIndex = 58
        Me.Label3.Text = "kg/m³"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.DimGray
        Me.Label4.Location = New System.Drawing.Point(8, 56)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(120, 16)
        Me.Label4.TabIndex = 56
        Me.Label4.Text = "Gostota"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.DimGray
        Me.Label2.Location = New System.Drawing.Point(248, 104)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(72, 16)
        Me.Label2.TabIndex = 55
        Me.Label2.Text = "W/mK"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.DimGray
        Me.Label1.Location = New System.Drawing.Point(-1, 104)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(129, 16)
        Me.Label1.TabIndex = 53
        Me.Label1.Text = "Toplotna prevodnost"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblNaslov
        '
        Me.lblNaslov.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(136, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.lblNaslov.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblNaslov.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblNaslov.ForeColor = System.Drawing.Color.White
        Me.lblNaslov.Location = New System.Drawing.Point(0, 0)
        Me.lblNaslov.Name = "lblNaslov"
        Me.lblNaslov.Size = New System.Drawing.Size(478, 23)
        Me.lblNaslov.TabIndex = 52
        Me.lblNaslov.Text = "Material"
        Me.lblNaslov.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnlButtons
        '
        Me.pnlButtons.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlButtons.Controls.Add(Me.btnPotrdi)
        Me.pnlButtons.Controls.Add(Me.btnOK)
        Me.pnlButtons.Controls.Add(Me.btnPreklici)
        Me.pnlButtons.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlButtons.Location = New System.Drawing.Point(0, 278)
        Me.pnlButtons.Name = "pnlButtons"
        Me.pnlButtons.Size = New System.Drawing.Size(480, 33)
        Me.pnlButtons.TabIndex = 1
        '
        'txtdr
        '
        Me.txtdr.BackColor = System.Drawing.SystemColors.Window
        Me.txtdr.CheckInput = True
        Me.txtdr.ErrorMessage = "dr je obvezno vnoso polje"
        Me.txtdr.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtdr.InputFormat = BravoLor.cTextBox.eInputFormat.SteviloZDecimalko
        Me.txtdr.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtdr.Location = New System.Drawing.Point(136, 155)
        Me.txtdr.MaxLength = 20
        Me.txtdr.MyBackColor = System.Drawing.Color.White
        Me.txtdr.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtdr.MyReadOnly = False
        Me.txtdr.MyText = "0,07"
        Me.txtdr.Name = "txtdr"
        Me.txtdr.SelectOnEnter = False
        Me.txtdr.Size = New System.Drawing.Size(104, 16)
        Me.txtdr.TabIndex = 8
        Me.txtdr.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'txtMvl
        '
        Me.txtMvl.BackColor = System.Drawing.SystemColors.Window
        Me.txtMvl.CheckInput = False
        Me.txtMvl.Enabled = False
        Me.txtMvl.ErrorMessage = "Xdov je obvezno vnoso polje"
        Me.txtMvl.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtMvl.InputFormat = BravoLor.cTextBox.eInputFormat.SteviloZDecimalko
        Me.txtMvl.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtMvl.Location = New System.Drawing.Point(136, 233)
        Me.txtMvl.MaxLength = 20
        Me.txtMvl.MyBackColor = System.Drawing.Color.White
        Me.txtMvl.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtMvl.MyReadOnly = True
        Me.txtMvl.MyText = ""
        Me.txtMvl.Name = "txtMvl"
        Me.txtMvl.SelectOnEnter = False
        Me.txtMvl.Size = New System.Drawing.Size(104, 16)
        Me.txtMvl.TabIndex = 7
        Me.txtMvl.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'txtMi
        '
        Me.txtMi.BackColor = System.Drawing.SystemColors.Window
        Me.txtMi.CheckInput = True
        Me.txtMi.ErrorMessage = "Difuzijska uporanost je obvezno vnoso polje"
        Me.txtMi.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtMi.InputFormat = BravoLor.cTextBox.eInputFormat.SteviloZDecimalko
        Me.txtMi.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtMi.Location = New System.Drawing.Point(136, 128)
        Me.txtMi.MaxLength = 20
        Me.txtMi.MyBackColor = System.Drawing.Color.White
        Me.txtMi.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtMi.MyReadOnly = False
        Me.txtMi.MyText = ""
        Me.txtMi.Name = "txtMi"
        Me.txtMi.SelectOnEnter = False
        Me.txtMi.Size = New System.Drawing.Size(104, 16)
        Me.txtMi.TabIndex = 5
        Me.txtMi.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'txtCp
        '
        Me.txtCp.BackColor = System.Drawing.SystemColors.Window
        Me.txtCp.CheckInput = True
        Me.txtCp.ErrorMessage = "Cp je obvezno vnoso polje"
        Me.txtCp.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtCp.InputFormat = BravoLor.cTextBox.eInputFormat.SteviloZDecimalko
        Me.txtCp.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtCp.Location = New System.Drawing.Point(136, 80)
        Me.txtCp.MaxLength = 20
        Me.txtCp.MyBackColor = System.Drawing.Color.White
        Me.txtCp.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtCp.MyReadOnly = False
        Me.txtCp.MyText = ""
        Me.txtCp.Name = "txtCp"
        Me.txtCp.SelectOnEnter = False
        Me.txtCp.Size = New System.Drawing.Size(104, 16)
        Me.txtCp.TabIndex = 3
        Me.txtCp.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'txtRo
        '
        Me.txtRo.BackColor = System.Drawing.SystemColors.Window
        Me.txtRo.CheckInput = True
        Me.txtRo.ErrorMessage = "Gostota je obvezno vnoso polje"
        Me.txtRo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtRo.InputFormat = BravoLor.cTextBox.eInputFormat.SteviloZDecimalko
        Me.txtRo.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtRo.Location = New System.Drawing.Point(136, 56)
        Me.txtRo.MaxLength = 20
        Me.txtRo.MyBackColor = System.Drawing.Color.White
        Me.txtRo.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtRo.MyReadOnly = False
        Me.txtRo.MyText = ""
        Me.txtRo.Name = "txtRo"
        Me.txtRo.SelectOnEnter = False
        Me.txtRo.Size = New System.Drawing.Size(104, 16)
        Me.txtRo.TabIndex = 2
        Me.txtRo.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'txtLamb
        '
        Me.txtLamb.BackColor = System.Drawing.SystemColors.Window
        Me.txtLamb.CheckInput = True
        Me.txtLamb.ErrorMessage = "Toplotna prevodnost je obvezno vnoso polje"
        Me.txtLamb.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtLamb.InputFormat = BravoLor.cTextBox.eInputFormat.SteviloZDecimalko
        Me.txtLamb.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtLamb.Location = New System.Drawing.Point(136, 104)
        Me.txtLamb.MaxLength = 20
        Me.txtLamb.MyBackColor = System.Drawing.Color.White
        Me.txtLamb.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtLamb.MyReadOnly = False
        Me.txtLamb.MyText = ""
        Me.txtLamb.Name = "txtLamb"
        Me.txtLamb.SelectOnEnter = False
        Me.txtLamb.Size = New System.Drawing.Size(104, 16)
        Me.txtLamb.TabIndex = 4
        Me.txtLamb.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'txtNaziv
        '
        Me.txtNaziv.BackColor = System.Drawing.SystemColors.Window
        Me.txtNaziv.CheckInput = True
        Me.txtNaziv.ErrorMessage = "Naziv je obvezno vnoso polje"
        Me.txtNaziv.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtNaziv.InputFormat = BravoLor.cTextBox.eInputFormat.Niz
        Me.txtNaziv.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtNaziv.Location = New System.Drawing.Point(136, 32)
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
        'frmMaterial
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 14)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(480, 311)
        Me.Controls.Add(Me.pnlVnos)
        Me.Controls.Add(Me.pnlButtons)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmMaterial"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Material"
        Me.pnlVnos.ResumeLayout(False)
        Me.pnlButtons.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
