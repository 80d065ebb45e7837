<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class cSolarniSistem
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(cSolarniSistem))
        Me.pnlZgoraj = New System.Windows.Forms.Panel()
        Me.pnlDodatek = New System.Windows.Forms.Panel()
        Me.lblSpisek = New cNaziv()
        Me.pnlDummy = New System.Windows.Forms.Panel()
        Me.lblSistem = New cNaziv()
        Me.pnlVsebina = New System.Windows.Forms.Panel()
        Me.pnlInput = New System.Windows.Forms.Panel()
        Me.lblStStanovanj = New System.Windows.Forms.Label()
        Me.lblToplotniDobitkiEnota = New System.Windows.Forms.Label()
        Me.lblPovrsinaSSE = New System.Windows.Forms.Label()
        Me.lblPovrsinaSSEEnota = New System.Windows.Forms.Label()
        Me.txtStStanovanj = New cTextBox()
        Me.txtPovrsinaSSE = New cTextBox()
        Me.txtToplotniDobitki = New cTextBox()
        Me.lblToplotniDobitki = New System.Windows.Forms.Label()
        Me.rbSSEBrez = New System.Windows.Forms.RadioButton()
        Me.rbSSERavni = New System.Windows.Forms.RadioButton()
        Me.rbSSEVakuumski = New System.Windows.Forms.RadioButton()
        Me.lblSSE = New System.Windows.Forms.Label()
        Me.imList = New System.Windows.Forms.ImageList(Me.components)
        Me.pnlVsebinaOut = New System.Windows.Forms.Panel()
        Me.btnPreklici = New System.Windows.Forms.Button()
        Me.btnPotrdi = New System.Windows.Forms.Button()
        Me.pnlSeznam = New System.Windows.Forms.Panel()
        Me.btnBrisi = New System.Windows.Forms.Button()
        Me.btnNov = New System.Windows.Forms.Button()
        Me.btnUredi = New System.Windows.Forms.Button()
        Me.imStatus = New System.Windows.Forms.ImageList(Me.components)
        Me.pnlZgoraj.SuspendLayout()
        Me.pnlDodatek.SuspendLayout()
        Me.pnlDummy.SuspendLayout()
        Me.pnlVsebina.SuspendLayout()
        Me.pnlInput.SuspendLayout()
        Me.pnlVsebinaOut.SuspendLayout()
        Me.pnlSeznam.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlZgoraj
        '
        Me.pnlZgoraj.BackColor = System.Drawing.Color.White
        Me.pnlZgoraj.Controls.Add(Me.pnlDodatek)
        Me.pnlZgoraj.Controls.Add(Me.pnlDummy)
        Me.pnlZgoraj.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlZgoraj.Location = New System.Drawing.Point(0, 0)
        Me.pnlZgoraj.Name = "pnlZgoraj"
        Me.pnlZgoraj.Size = New System.Drawing.Size(840, 21)
        Me.pnlZgoraj.TabIndex = 1
        '
        'pnlDodatek
        '
        Me.pnlDodatek.BackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.pnlDodatek.Controls.Add(Me.lblSpisek)
        Me.pnlDodatek.Dock = System.Windows.Forms.DockStyle.Right
        Me.pnlDodatek.Location = New System.Drawing.Point(544, 0)
        Me.pnlDodatek.Name = "pnlDodatek"
        Me.pnlDodatek.Size = New System.Drawing.Size(296, 21)
        Me.pnlDodatek.TabIndex = 2
        '
        'lblSpisek
        '
        Me.lblSpisek.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblSpisek.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblSpisek.LabelFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblSpisek.LabelForeColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(131, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblSpisek.LabelImage = Nothing
        Me.lblSpisek.LabelImageAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.lblSpisek.LabelLineColor = System.Drawing.Color.Silver
        Me.lblSpisek.LabelText = ""
        Me.lblSpisek.LabelTextAlignment = System.Drawing.ContentAlignment.BottomLeft
        Me.lblSpisek.Location = New System.Drawing.Point(0, 5)
        Me.lblSpisek.Name = "lblSpisek"
        Me.lblSpisek.Size = New System.Drawing.Size(296, 16)
        Me.lblSpisek.TabIndex = 25
        '
        'pnlDummy
        '
        Me.pnlDummy.BackColor = System.Drawing.Color.White
        Me.pnlDummy.Controls.Add(Me.lblSistem)
        Me.pnlDummy.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlDummy.Location = New System.Drawing.Point(0, 0)
        Me.pnlDummy.Name = "pnlDummy"
        Me.pnlDummy.Size = New System.Drawing.Size(840, 21)
        Me.pnlDummy.TabIndex = 1
        '
        'lblSistem
        '
        Me.lblSistem.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblSistem.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblSistem.LabelFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblSistem.LabelForeColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(131, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblSistem.LabelImage = Nothing
        Me.lblSistem.LabelImageAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.lblSistem.LabelLineColor = System.Drawing.Color.Silver
        Me.lblSistem.LabelText = "     Solarni sistem"
        Me.lblSistem.LabelTextAlignment = System.Drawing.ContentAlignment.BottomLeft
        Me.lblSistem.Location = New System.Drawing.Point(0, 5)
        Me.lblSistem.Name = "lblSistem"
        Me.lblSistem.Size = New System.Drawing.Size(840, 16)
        Me.lblSistem.TabIndex = 25
        '
        'pnlVsebina
        '
        Me.pnlVsebina.BackColor = System.Drawing.Color.White
        Me.pnlVsebina.Controls.Add(Me.pnlInput)
        Me.pnlVsebina.Controls.Add(Me.rbSSEBrez)
        Me.pnlVsebina.Controls.Add(Me.rbSSERavni)
        Me.pnlVsebina.Controls.Add(Me.rbSSEVakuumski)
        Me.pnlVsebina.Controls.Add(Me.lblSSE)
        Me.pnlVsebina.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlVsebina.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.pnlVsebina.Location = New System.Drawing.Point(0, 0)
        Me.pnlVsebina.Name = "pnlVsebina"
        Me.pnlVsebina.Size = New System.Drawing.Size(544, 511)
        Me.pnlVsebina.TabIndex = 2
        '
        'pnlInput
        '
        Me.pnlInput.Controls.Add(Me.lblStStanovanj)
        Me.pnlInput.Controls.Add(Me.lblToplotniDobitkiEnota)
        Me.pnlInput.Controls.Add(Me.lblPovrsinaSSE)
        Me.pnlInput.Controls.Add(Me.lblPovrsinaSSEEnota)
        Me.pnlInput.Controls.Add(Me.txtStStanovanj)
        Me.pnlInput.Controls.Add(Me.txtPovrsinaSSE)
        Me.pnlInput.Controls.Add(Me.txtToplotniDobitki)
        Me.pnlInput.Controls.Add(Me.lblToplotniDobitki)
        Me.pnlInput.Location = New System.Drawing.Point(3, 92)
        Me.pnlInput.Name = "pnlInput"
        Me.pnlInput.Size = New System.Drawing.Size(361, 117)
        Me.pnlInput.TabIndex = 99
        '
        'lblStStanovanj
        '
        Me.lblStStanovanj.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStStanovanj.ForeColor = System.Drawing.Color.DimGray
        Me.lblStStanovanj.Location = New System.Drawing.Point(3, 9)
        Me.lblStStanovanj.Name = "lblStStanovanj"
        Me.lblStStanovanj.Size = New System.Drawing.Size(174, 16)
        Me.lblStStanovanj.TabIndex = 49
        Me.lblStStanovanj.Text = "Število stanovanjskih enot"
        Me.lblStStanovanj.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblToplotniDobitkiEnota
        '
        Me.lblToplotniDobitkiEnota.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblToplotniDobitkiEnota.ForeColor = System.Drawing.Color.DimGray
        Me.lblToplotniDobitkiEnota.Location = New System.Drawing.Point(313, 61)
        Me.lblToplotniDobitkiEnota.Name = "lblToplotniDobitkiEnota"
        Me.lblToplotniDobitkiEnota.Size = New System.Drawing.Size(38, 16)
        Me.lblToplotniDobitkiEnota.TabIndex = 98
        Me.lblToplotniDobitkiEnota.Text = "kWh/a"
        '
        'lblPovrsinaSSE
        '
        Me.lblPovrsinaSSE.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPovrsinaSSE.ForeColor = System.Drawing.Color.DimGray
        Me.lblPovrsinaSSE.Location = New System.Drawing.Point(3, 35)
        Me.lblPovrsinaSSE.Name = "lblPovrsinaSSE"
        Me.lblPovrsinaSSE.Size = New System.Drawing.Size(174, 21)
        Me.lblPovrsinaSSE.TabIndex = 49
        Me.lblPovrsinaSSE.Text = "Površina"
        Me.lblPovrsinaSSE.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblPovrsinaSSEEnota
        '
        Me.lblPovrsinaSSEEnota.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblPovrsinaSSEEnota.ForeColor = System.Drawing.Color.DimGray
        Me.lblPovrsinaSSEEnota.Location = New System.Drawing.Point(312, 35)
        Me.lblPovrsinaSSEEnota.Name = "lblPovrsinaSSEEnota"
        Me.lblPovrsinaSSEEnota.Size = New System.Drawing.Size(38, 16)
        Me.lblPovrsinaSSEEnota.TabIndex = 98
        Me.lblPovrsinaSSEEnota.Text = "m²"
        '
        'txtStStanovanj
        '
        Me.txtStStanovanj.BackColor = System.Drawing.SystemColors.Window
        Me.txtStStanovanj.CheckInput = True
        Me.txtStStanovanj.Enabled = False
        Me.txtStStanovanj.ErrorMessage = "Št. st. enot je obvezno vnosno polje"
        Me.txtStStanovanj.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtStStanovanj.InputFormat = cTextBox.eInputFormat.SteviloBrezDecimalke
        Me.txtStStanovanj.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtStStanovanj.Location = New System.Drawing.Point(183, 9)
        Me.txtStStanovanj.MaxLength = 50
        Me.txtStStanovanj.MyBackColor = System.Drawing.SystemColors.Window
        Me.txtStStanovanj.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtStStanovanj.MyReadOnly = False
        Me.txtStStanovanj.MyText = ""
        Me.txtStStanovanj.Name = "txtStStanovanj"
        Me.txtStStanovanj.SelectOnEnter = False
        Me.txtStStanovanj.Size = New System.Drawing.Size(123, 16)
        Me.txtStStanovanj.TabIndex = 4
        Me.txtStStanovanj.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtPovrsinaSSE
        '
        Me.txtPovrsinaSSE.BackColor = System.Drawing.SystemColors.Window
        Me.txtPovrsinaSSE.CheckInput = True
        Me.txtPovrsinaSSE.Enabled = False
        Me.txtPovrsinaSSE.ErrorMessage = "Površina je obvezno vnosno polje"
        Me.txtPovrsinaSSE.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtPovrsinaSSE.InputFormat = cTextBox.eInputFormat.SteviloZDecimalko
        Me.txtPovrsinaSSE.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtPovrsinaSSE.Location = New System.Drawing.Point(183, 35)
        Me.txtPovrsinaSSE.MaxLength = 50
        Me.txtPovrsinaSSE.MyBackColor = System.Drawing.SystemColors.Window
        Me.txtPovrsinaSSE.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPovrsinaSSE.MyReadOnly = False
        Me.txtPovrsinaSSE.MyText = ""
        Me.txtPovrsinaSSE.Name = "txtPovrsinaSSE"
        Me.txtPovrsinaSSE.SelectOnEnter = False
        Me.txtPovrsinaSSE.Size = New System.Drawing.Size(123, 16)
        Me.txtPovrsinaSSE.TabIndex = 5
        Me.txtPovrsinaSSE.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtToplotniDobitki
        '
        Me.txtToplotniDobitki.BackColor = System.Drawing.SystemColors.Window
        Me.txtToplotniDobitki.CheckInput = True
        Me.txtToplotniDobitki.Enabled = False
        Me.txtToplotniDobitki.ErrorMessage = "Topl. Dobitki je obvezno vnosno polje"
        Me.txtToplotniDobitki.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtToplotniDobitki.InputFormat = cTextBox.eInputFormat.Niz
        Me.txtToplotniDobitki.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtToplotniDobitki.Location = New System.Drawing.Point(184, 61)
        Me.txtToplotniDobitki.MaxLength = 50
        Me.txtToplotniDobitki.MyBackColor = System.Drawing.SystemColors.Window
        Me.txtToplotniDobitki.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtToplotniDobitki.MyReadOnly = True
        Me.txtToplotniDobitki.MyText = ""
        Me.txtToplotniDobitki.Name = "txtToplotniDobitki"
        Me.txtToplotniDobitki.SelectOnEnter = False
        Me.txtToplotniDobitki.Size = New System.Drawing.Size(123, 16)
        Me.txtToplotniDobitki.TabIndex = 6
        Me.txtToplotniDobitki.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblToplotniDobitki
        '
        Me.lblToplotniDobitki.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblToplotniDobitki.ForeColor = System.Drawing.Color.DimGray
        Me.lblToplotniDobitki.Location = New System.Drawing.Point(4, 61)
        Me.lblToplotniDobitki.Name = "lblToplotniDobitki"
        Me.lblToplotniDobitki.Size = New System.Drawing.Size(174, 30)
        Me.lblToplotniDobitki.TabIndex = 49
        Me.lblToplotniDobitki.Text = "Toplotni dobitki solarnega sistema"
        Me.lblToplotniDobitki.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'rbSSEBrez
        '
        Me.rbSSEBrez.AutoSize = True
        Me.rbSSEBrez.Enabled = False
        Me.rbSSEBrez.Location = New System.Drawing.Point(187, 25)
        Me.rbSSEBrez.Name = "rbSSEBrez"
        Me.rbSSEBrez.Size = New System.Drawing.Size(172, 17)
        Me.rbSSEBrez.TabIndex = 1
        Me.rbSSEBrez.TabStop = True
        Me.rbSSEBrez.Text = "Stavba brez solarnega sistema"
        Me.rbSSEBrez.UseVisualStyleBackColor = True
        '
        'rbSSERavni
        '
        Me.rbSSERavni.AutoSize = True
        Me.rbSSERavni.Enabled = False
        Me.rbSSERavni.Location = New System.Drawing.Point(187, 46)
        Me.rbSSERavni.Name = "rbSSERavni"
        Me.rbSSERavni.Size = New System.Drawing.Size(177, 17)
        Me.rbSSERavni.TabIndex = 2
        Me.rbSSERavni.TabStop = True
        Me.rbSSERavni.Text = "Ravni, črno pleskani sprejemniki"
        Me.rbSSERavni.UseVisualStyleBackColor = True
        '
        'rbSSEVakuumski
        '
        Me.rbSSEVakuumski.AutoSize = True
        Me.rbSSEVakuumski.Enabled = False
        Me.rbSSEVakuumski.Location = New System.Drawing.Point(187, 69)
        Me.rbSSEVakuumski.Name = "rbSSEVakuumski"
        Me.rbSSEVakuumski.Size = New System.Drawing.Size(130, 17)
        Me.rbSSEVakuumski.TabIndex = 3
        Me.rbSSEVakuumski.TabStop = True
        Me.rbSSEVakuumski.Text = "Vakuumski sprejemniki"
        Me.rbSSEVakuumski.UseVisualStyleBackColor = True
        '
        'lblSSE
        '
        Me.lblSSE.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSSE.ForeColor = System.Drawing.Color.DimGray
        Me.lblSSE.Location = New System.Drawing.Point(7, 25)
        Me.lblSSE.Name = "lblSSE"
        Me.lblSSE.Size = New System.Drawing.Size(174, 16)
        Me.lblSSE.TabIndex = 49
        Me.lblSSE.Text = "Tip Solarnega sistema"
        Me.lblSSE.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'imList
        '
        Me.imList.ImageStream = CType(resources.GetObject("imList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imList.TransparentColor = System.Drawing.Color.White
        Me.imList.Images.SetKeyName(0, "blank.png")
        Me.imList.Images.SetKeyName(1, "down1.gif")
        Me.imList.Images.SetKeyName(2, "no.gif")
        '
        'pnlVsebinaOut
        '
        Me.pnlVsebinaOut.BackColor = System.Drawing.Color.Transparent
        Me.pnlVsebinaOut.Controls.Add(Me.pnlVsebina)
        Me.pnlVsebinaOut.Dock = System.Windows.Forms.DockStyle.Left
        Me.pnlVsebinaOut.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.pnlVsebinaOut.Location = New System.Drawing.Point(0, 21)
        Me.pnlVsebinaOut.Name = "pnlVsebinaOut"
        Me.pnlVsebinaOut.Size = New System.Drawing.Size(544, 511)
        Me.pnlVsebinaOut.TabIndex = 2
        '
        'btnPreklici
        '
        Me.btnPreklici.BackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(131, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnPreklici.FlatAppearance.BorderSize = 0
        Me.btnPreklici.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPreklici.ForeColor = System.Drawing.Color.White
        Me.btnPreklici.Location = New System.Drawing.Point(80, 478)
        Me.btnPreklici.Name = "btnPreklici"
        Me.btnPreklici.Size = New System.Drawing.Size(66, 20)
        Me.btnPreklici.TabIndex = 28
        Me.btnPreklici.Text = "Prekliči"
        Me.btnPreklici.UseVisualStyleBackColor = False
        Me.btnPreklici.Visible = False
        '
        'btnPotrdi
        '
        Me.btnPotrdi.BackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(131, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnPotrdi.FlatAppearance.BorderSize = 0
        Me.btnPotrdi.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPotrdi.ForeColor = System.Drawing.Color.White
        Me.btnPotrdi.Location = New System.Drawing.Point(8, 478)
        Me.btnPotrdi.Name = "btnPotrdi"
        Me.btnPotrdi.Size = New System.Drawing.Size(66, 20)
        Me.btnPotrdi.TabIndex = 27
        Me.btnPotrdi.Text = "Potrdi"
        Me.btnPotrdi.UseVisualStyleBackColor = False
        Me.btnPotrdi.Visible = False
        '
        'pnlSeznam
        '
        Me.pnlSeznam.BackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.pnlSeznam.Controls.Add(Me.btnBrisi)
        Me.pnlSeznam.Controls.Add(Me.btnNov)
        Me.pnlSeznam.Controls.Add(Me.btnUredi)
        Me.pnlSeznam.Controls.Add(Me.btnPotrdi)
        Me.pnlSeznam.Controls.Add(Me.btnPreklici)
        Me.pnlSeznam.Dock = System.Windows.Forms.DockStyle.Right
        Me.pnlSeznam.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.pnlSeznam.Location = New System.Drawing.Point(544, 21)
        Me.pnlSeznam.Name = "pnlSeznam"
        Me.pnlSeznam.Size = New System.Drawing.Size(296, 511)
        Me.pnlSeznam.TabIndex = 3
        '
        'btnBrisi
        '
        Me.btnBrisi.BackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(131, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnBrisi.FlatAppearance.BorderSize = 0
        Me.btnBrisi.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBrisi.ForeColor = System.Drawing.Color.White
        Me.btnBrisi.Location = New System.Drawing.Point(80, 478)
        Me.btnBrisi.Name = "btnBrisi"
        Me.btnBrisi.Size = New System.Drawing.Size(66, 20)
        Me.btnBrisi.TabIndex = 30
        Me.btnBrisi.Text = "Briši"
        Me.btnBrisi.UseVisualStyleBackColor = False
        Me.btnBrisi.Visible = False
        '
        'btnNov
        '
        Me.btnNov.BackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(131, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnNov.FlatAppearance.BorderSize = 0
        Me.btnNov.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNov.ForeColor = System.Drawing.Color.White
        Me.btnNov.Location = New System.Drawing.Point(8, 478)
        Me.btnNov.Name = "btnNov"
        Me.btnNov.Size = New System.Drawing.Size(66, 20)
        Me.btnNov.TabIndex = 29
        Me.btnNov.Text = "Dodaj"
        Me.btnNov.UseVisualStyleBackColor = False
        '
        'btnUredi
        '
        Me.btnUredi.BackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(131, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnUredi.FlatAppearance.BorderSize = 0
        Me.btnUredi.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnUredi.ForeColor = System.Drawing.Color.White
        Me.btnUredi.Location = New System.Drawing.Point(8, 478)
        Me.btnUredi.Name = "btnUredi"
        Me.btnUredi.Size = New System.Drawing.Size(66, 20)
        Me.btnUredi.TabIndex = 24
        Me.btnUredi.Text = "Spremeni"
        Me.btnUredi.UseVisualStyleBackColor = False
        '
        'imStatus
        '
        Me.imStatus.ImageStream = CType(resources.GetObject("imStatus.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imStatus.TransparentColor = System.Drawing.Color.Transparent
        Me.imStatus.Images.SetKeyName(0, "")
        Me.imStatus.Images.SetKeyName(1, "yes.png")
        Me.imStatus.Images.SetKeyName(2, "no.png")
        '
        'cSolarniSistem
        '
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.pnlSeznam)
        Me.Controls.Add(Me.pnlVsebinaOut)
        Me.Controls.Add(Me.pnlZgoraj)
        Me.Name = "cSolarniSistem"
        Me.Size = New System.Drawing.Size(840, 532)
        Me.pnlZgoraj.ResumeLayout(False)
        Me.pnlDodatek.ResumeLayout(False)
        Me.pnlDummy.ResumeLayout(False)
        Me.pnlVsebina.ResumeLayout(False)
        Me.pnlVsebina.PerformLayout()
        Me.pnlInput.ResumeLayout(False)
        Me.pnlVsebinaOut.ResumeLayout(False)
        Me.pnlSeznam.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlZgoraj As System.Windows.Forms.Panel
    Friend WithEvents pnlVsebina As System.Windows.Forms.Panel
    Friend WithEvents pnlVsebinaOut As System.Windows.Forms.Panel
    Friend WithEvents pnlSeznam As System.Windows.Forms.Panel
    Friend WithEvents pnlDummy As System.Windows.Forms.Panel
    Friend WithEvents pnlDodatek As System.Windows.Forms.Panel
    Friend WithEvents lblSistem As cNaziv
    Friend WithEvents btnUredi As System.Windows.Forms.Button
    Friend WithEvents btnPotrdi As System.Windows.Forms.Button
    Friend WithEvents btnPreklici As System.Windows.Forms.Button
    Friend WithEvents lblStStanovanj As System.Windows.Forms.Label
    Friend WithEvents imStatus As System.Windows.Forms.ImageList
    Friend WithEvents lblSSE As System.Windows.Forms.Label
    Friend WithEvents rbSSEVakuumski As System.Windows.Forms.RadioButton
    Friend WithEvents rbSSERavni As System.Windows.Forms.RadioButton
    Friend WithEvents lblPovrsinaSSE As System.Windows.Forms.Label
    Friend WithEvents lblToplotniDobitki As System.Windows.Forms.Label
    Friend WithEvents txtToplotniDobitki As cTextBox
    Friend WithEvents txtPovrsinaSSE As cTextBox
    Friend WithEvents txtStStanovanj As cTextBox
    Friend WithEvents lblToplotniDobitkiEnota As System.Windows.Forms.Label
    Friend WithEvents lblPovrsinaSSEEnota As System.Windows.Forms.Label
    Friend WithEvents btnNov As System.Windows.Forms.Button
    Friend WithEvents btnBrisi As System.Windows.Forms.Button
    Friend WithEvents lblSpisek As cNaziv
    Friend WithEvents rbSSEBrez As System.Windows.Forms.RadioButton
    Friend WithEvents pnlInput As System.Windows.Forms.Panel
    Friend WithEvents imList As System.Windows.Forms.ImageList

End Class
