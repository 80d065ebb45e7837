<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class wizTPOkna
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(wizTPOkna))
        Me.tTipBtn = New System.Windows.Forms.ToolTip(Me.components)
        Me.GradientPanel1 = New Syncfusion.Windows.Forms.Tools.GradientPanel
        Me.btnPreklici = New System.Windows.Forms.Button
        Me.btnNaprej = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.pnlSelectImages = New Syncfusion.Windows.Forms.Tools.GradientPanel
        Me.FlowLayout1 = New Syncfusion.Windows.Forms.Tools.FlowLayout(Me.components)
        Me.pnlPodatki = New Syncfusion.Windows.Forms.Tools.GradientPanel
        Me.pnlInput = New System.Windows.Forms.Panel
        Me.lblOpozoriloTransparentni = New System.Windows.Forms.Label
        Me.lblSirina = New System.Windows.Forms.Label
        Me.lblVisina = New System.Windows.Forms.Label
        Me.pickVrstaPanela = New Syncfusion.Windows.Forms.ButtonAdv
        Me.lblVrsta = New System.Windows.Forms.Label
        Me.lblVrstaStekla = New System.Windows.Forms.Label
        Me.lblDimnezija = New System.Windows.Forms.Label
        Me.pickPropustnost = New Syncfusion.Windows.Forms.ButtonAdv
        Me.pickVelikost = New Syncfusion.Windows.Forms.ButtonAdv
        Me.pnlOpozorilo = New System.Windows.Forms.Panel
        Me.lblOPozorilo1 = New System.Windows.Forms.Label
        Me.lblOpozorilo = New System.Windows.Forms.Label
        Me.pnlOpis = New System.Windows.Forms.Panel
        Me.lblOpis = New System.Windows.Forms.Label
        Me.lblOpisNaslov = New System.Windows.Forms.Label
        Me.pnlLogo = New System.Windows.Forms.Panel
        Me.pnlslika = New System.Windows.Forms.Panel
        Me.txtSirina = New BravoLor.cTextBox
        Me.txtVisina = New BravoLor.cTextBox
        Me.txtVrstaPanela = New BravoLor.cTextBox
        Me.txtPropustnost = New BravoLor.cTextBox
        Me.txtDimnezija = New BravoLor.cTextBox
        CType(Me.GradientPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GradientPanel1.SuspendLayout()
        CType(Me.pnlSelectImages, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FlowLayout1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnlPodatki, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlPodatki.SuspendLayout()
        Me.pnlInput.SuspendLayout()
        Me.pnlOpozorilo.SuspendLayout()
        Me.pnlOpis.SuspendLayout()
        Me.pnlLogo.SuspendLayout()
        Me.SuspendLayout()
        '
        'GradientPanel1
        '
        Me.GradientPanel1.Border3DStyle = System.Windows.Forms.Border3DStyle.Flat
        Me.GradientPanel1.BorderSingle = System.Windows.Forms.ButtonBorderStyle.None
        Me.GradientPanel1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.GradientPanel1.Controls.Add(Me.btnPreklici)
        Me.GradientPanel1.Controls.Add(Me.btnNaprej)
        Me.GradientPanel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.GradientPanel1.Location = New System.Drawing.Point(0, 534)
        Me.GradientPanel1.Name = "GradientPanel1"
        Me.GradientPanel1.Size = New System.Drawing.Size(910, 39)
        Me.GradientPanel1.TabIndex = 9
        '
        'btnPreklici
        '
        Me.btnPreklici.BackColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.btnPreklici.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnPreklici.FlatAppearance.BorderSize = 0
        Me.btnPreklici.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPreklici.ForeColor = System.Drawing.Color.White
        Me.btnPreklici.Location = New System.Drawing.Point(828, 8)
        Me.btnPreklici.Name = "btnPreklici"
        Me.btnPreklici.Size = New System.Drawing.Size(75, 23)
        Me.btnPreklici.TabIndex = 1
        Me.btnPreklici.Text = "Prekliči"
        Me.btnPreklici.UseVisualStyleBackColor = False
        '
        'btnNaprej
        '
        Me.btnNaprej.BackColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.btnNaprej.FlatAppearance.BorderSize = 0
        Me.btnNaprej.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNaprej.ForeColor = System.Drawing.Color.White
        Me.btnNaprej.Location = New System.Drawing.Point(747, 8)
        Me.btnNaprej.Name = "btnNaprej"
        Me.btnNaprej.Size = New System.Drawing.Size(75, 23)
        Me.btnNaprej.TabIndex = 0
        Me.btnNaprej.Text = "Naprej >>"
        Me.btnNaprej.UseVisualStyleBackColor = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(238, 310)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(0, 13)
        Me.Label2.TabIndex = 10
        '
        'pnlSelectImages
        '
        Me.pnlSelectImages.AutoScroll = True
        Me.pnlSelectImages.BackColor = System.Drawing.Color.White
        Me.pnlSelectImages.BorderColor = System.Drawing.Color.DimGray
        Me.pnlSelectImages.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlSelectImages.Dock = System.Windows.Forms.DockStyle.Left
        Me.pnlSelectImages.Location = New System.Drawing.Point(0, 0)
        Me.pnlSelectImages.Name = "pnlSelectImages"
        Me.pnlSelectImages.Size = New System.Drawing.Size(550, 534)
        Me.pnlSelectImages.TabIndex = 11
        '
        'FlowLayout1
        '
        Me.FlowLayout1.Alignment = Syncfusion.Windows.Forms.Tools.FlowAlignment.Center
        Me.FlowLayout1.BottomMargin = 5
        Me.FlowLayout1.ContainerControl = Me.pnlSelectImages
        Me.FlowLayout1.HorzFarMargin = 5
        Me.FlowLayout1.HorzNearMargin = 5
        Me.FlowLayout1.TopMargin = 5
        '
        'pnlPodatki
        '
        Me.pnlPodatki.BackColor = System.Drawing.Color.White
        Me.pnlPodatki.BackgroundColor = New Syncfusion.Drawing.BrushInfo(System.Drawing.SystemColors.Window)
        Me.pnlPodatki.Border3DStyle = System.Windows.Forms.Border3DStyle.Flat
        Me.pnlPodatki.BorderColor = System.Drawing.Color.DimGray
        Me.pnlPodatki.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlPodatki.Controls.Add(Me.pnlInput)
        Me.pnlPodatki.Controls.Add(Me.pnlOpozorilo)
        Me.pnlPodatki.Controls.Add(Me.pnlOpis)
        Me.pnlPodatki.Controls.Add(Me.pnlLogo)
        Me.pnlPodatki.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlPodatki.Location = New System.Drawing.Point(550, 0)
        Me.pnlPodatki.Name = "pnlPodatki"
        Me.pnlPodatki.Size = New System.Drawing.Size(360, 534)
        Me.pnlPodatki.TabIndex = 12
        '
        'pnlInput
        '
        Me.pnlInput.Controls.Add(Me.lblOpozoriloTransparentni)
        Me.pnlInput.Controls.Add(Me.txtSirina)
        Me.pnlInput.Controls.Add(Me.lblSirina)
        Me.pnlInput.Controls.Add(Me.lblVisina)
        Me.pnlInput.Controls.Add(Me.txtVisina)
        Me.pnlInput.Controls.Add(Me.pickVrstaPanela)
        Me.pnlInput.Controls.Add(Me.lblVrsta)
        Me.pnlInput.Controls.Add(Me.lblVrstaStekla)
        Me.pnlInput.Controls.Add(Me.txtVrstaPanela)
        Me.pnlInput.Controls.Add(Me.lblDimnezija)
        Me.pnlInput.Controls.Add(Me.pickPropustnost)
        Me.pnlInput.Controls.Add(Me.pickVelikost)
        Me.pnlInput.Controls.Add(Me.txtPropustnost)
        Me.pnlInput.Controls.Add(Me.txtDimnezija)
        Me.pnlInput.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlInput.Location = New System.Drawing.Point(0, 362)
        Me.pnlInput.Name = "pnlInput"
        Me.pnlInput.Size = New System.Drawing.Size(358, 170)
        Me.pnlInput.TabIndex = 129
        Me.pnlInput.Visible = False
        '
        'lblOpozoriloTransparentni
        '
        Me.lblOpozoriloTransparentni.Location = New System.Drawing.Point(5, 135)
        Me.lblOpozoriloTransparentni.Name = "lblOpozoriloTransparentni"
        Me.lblOpozoriloTransparentni.Size = New System.Drawing.Size(348, 33)
        Me.lblOpozoriloTransparentni.TabIndex = 136
        Me.lblOpozoriloTransparentni.Text = "Izbrani element je prozoren/prosojen, zato bo shranjen med elemente zasteklitev i" & _
            "n vrat."
        Me.lblOpozoriloTransparentni.Visible = False
        '
        'lblSirina
        '
        Me.lblSirina.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblSirina.ForeColor = System.Drawing.Color.DimGray
        Me.lblSirina.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblSirina.Location = New System.Drawing.Point(212, 60)
        Me.lblSirina.Name = "lblSirina"
        Me.lblSirina.Size = New System.Drawing.Size(68, 16)
        Me.lblSirina.TabIndex = 134
        Me.lblSirina.Text = "Širina (m)"
        '
        'lblVisina
        '
        Me.lblVisina.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblVisina.ForeColor = System.Drawing.Color.DimGray
        Me.lblVisina.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblVisina.Location = New System.Drawing.Point(5, 60)
        Me.lblVisina.Name = "lblVisina"
        Me.lblVisina.Size = New System.Drawing.Size(83, 16)
        Me.lblVisina.TabIndex = 133
        Me.lblVisina.Text = "Višina (m)"
        '
        'pickVrstaPanela
        '
        Me.pickVrstaPanela.Appearance = Syncfusion.Windows.Forms.ButtonAppearance.Office2007
        Me.pickVrstaPanela.BorderStyleAdv = Syncfusion.Windows.Forms.ButtonAdvBorderStyle.RoundedShadow
        Me.pickVrstaPanela.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.pickVrstaPanela.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Silver
        Me.pickVrstaPanela.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.pickVrstaPanela.Image = CType(resources.GetObject("pickVrstaPanela.Image"), System.Drawing.Image)
        Me.pickVrstaPanela.Location = New System.Drawing.Point(335, 10)
        Me.pickVrstaPanela.Name = "pickVrstaPanela"
        Me.pickVrstaPanela.Size = New System.Drawing.Size(15, 15)
        Me.pickVrstaPanela.TabIndex = 118
        '
        'lblVrsta
        '
        Me.lblVrsta.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblVrsta.ForeColor = System.Drawing.Color.DimGray
        Me.lblVrsta.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblVrsta.Location = New System.Drawing.Point(5, 12)
        Me.lblVrsta.Name = "lblVrsta"
        Me.lblVrsta.Size = New System.Drawing.Size(114, 16)
        Me.lblVrsta.TabIndex = 117
        Me.lblVrsta.Text = "Izolativno jedro"
        '
        'lblVrstaStekla
        '
        Me.lblVrstaStekla.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblVrstaStekla.ForeColor = System.Drawing.Color.DimGray
        Me.lblVrstaStekla.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblVrstaStekla.Location = New System.Drawing.Point(5, 84)
        Me.lblVrstaStekla.Name = "lblVrstaStekla"
        Me.lblVrstaStekla.Size = New System.Drawing.Size(83, 32)
        Me.lblVrstaStekla.TabIndex = 132
        Me.lblVrstaStekla.Text = "Propustnost zasteklitve"
        '
        'lblDimnezija
        '
        Me.lblDimnezija.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblDimnezija.ForeColor = System.Drawing.Color.DimGray
        Me.lblDimnezija.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblDimnezija.Location = New System.Drawing.Point(5, 36)
        Me.lblDimnezija.Name = "lblDimnezija"
        Me.lblDimnezija.Size = New System.Drawing.Size(114, 16)
        Me.lblDimnezija.TabIndex = 128
        Me.lblDimnezija.Text = "Velikost elementa"
        Me.lblDimnezija.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pickPropustnost
        '
        Me.pickPropustnost.Appearance = Syncfusion.Windows.Forms.ButtonAppearance.Office2007
        Me.pickPropustnost.BorderStyleAdv = Syncfusion.Windows.Forms.ButtonAdvBorderStyle.RoundedShadow
        Me.pickPropustnost.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.pickPropustnost.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Silver
        Me.pickPropustnost.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.pickPropustnost.Image = CType(resources.GetObject("pickPropustnost.Image"), System.Drawing.Image)
        Me.pickPropustnost.Location = New System.Drawing.Point(335, 84)
        Me.pickPropustnost.Name = "pickPropustnost"
        Me.pickPropustnost.Size = New System.Drawing.Size(15, 15)
        Me.pickPropustnost.TabIndex = 122
        '
        'pickVelikost
        '
        Me.pickVelikost.Appearance = Syncfusion.Windows.Forms.ButtonAppearance.Office2007
        Me.pickVelikost.BorderStyleAdv = Syncfusion.Windows.Forms.ButtonAdvBorderStyle.RoundedShadow
        Me.pickVelikost.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.pickVelikost.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Silver
        Me.pickVelikost.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.pickVelikost.Image = CType(resources.GetObject("pickVelikost.Image"), System.Drawing.Image)
        Me.pickVelikost.Location = New System.Drawing.Point(335, 34)
        Me.pickVelikost.Name = "pickVelikost"
        Me.pickVelikost.Size = New System.Drawing.Size(15, 15)
        Me.pickVelikost.TabIndex = 121
        '
        'pnlOpozorilo
        '
        Me.pnlOpozorilo.Controls.Add(Me.lblOPozorilo1)
        Me.pnlOpozorilo.Controls.Add(Me.lblOpozorilo)
        Me.pnlOpozorilo.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlOpozorilo.Location = New System.Drawing.Point(0, 316)
        Me.pnlOpozorilo.Name = "pnlOpozorilo"
        Me.pnlOpozorilo.Padding = New System.Windows.Forms.Padding(5)
        Me.pnlOpozorilo.Size = New System.Drawing.Size(358, 46)
        Me.pnlOpozorilo.TabIndex = 130
        '
        'lblOPozorilo1
        '
        Me.lblOPozorilo1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblOPozorilo1.Location = New System.Drawing.Point(5, 18)
        Me.lblOPozorilo1.Name = "lblOPozorilo1"
        Me.lblOPozorilo1.Size = New System.Drawing.Size(348, 23)
        Me.lblOPozorilo1.TabIndex = 1
        Me.lblOPozorilo1.Text = "Potrebno je definirati toplotne mostove!"
        '
        'lblOpozorilo
        '
        Me.lblOpozorilo.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblOpozorilo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblOpozorilo.Location = New System.Drawing.Point(5, 5)
        Me.lblOpozorilo.Name = "lblOpozorilo"
        Me.lblOpozorilo.Size = New System.Drawing.Size(348, 13)
        Me.lblOpozorilo.TabIndex = 0
        Me.lblOpozorilo.Text = "OPOZORILO:"
        '
        'pnlOpis
        '
        Me.pnlOpis.Controls.Add(Me.lblOpis)
        Me.pnlOpis.Controls.Add(Me.lblOpisNaslov)
        Me.pnlOpis.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlOpis.Location = New System.Drawing.Point(0, 93)
        Me.pnlOpis.Name = "pnlOpis"
        Me.pnlOpis.Padding = New System.Windows.Forms.Padding(5)
        Me.pnlOpis.Size = New System.Drawing.Size(358, 223)
        Me.pnlOpis.TabIndex = 127
        '
        'lblOpis
        '
        Me.lblOpis.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblOpis.Location = New System.Drawing.Point(5, 27)
        Me.lblOpis.Name = "lblOpis"
        Me.lblOpis.Size = New System.Drawing.Size(348, 191)
        Me.lblOpis.TabIndex = 2
        Me.lblOpis.Text = "Opis"
        '
        'lblOpisNaslov
        '
        Me.lblOpisNaslov.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblOpisNaslov.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblOpisNaslov.Location = New System.Drawing.Point(5, 5)
        Me.lblOpisNaslov.Name = "lblOpisNaslov"
        Me.lblOpisNaslov.Size = New System.Drawing.Size(348, 22)
        Me.lblOpisNaslov.TabIndex = 1
        Me.lblOpisNaslov.Text = "OPIS:"
        '
        'pnlLogo
        '
        Me.pnlLogo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.pnlLogo.Controls.Add(Me.pnlslika)
        Me.pnlLogo.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlLogo.Location = New System.Drawing.Point(0, 0)
        Me.pnlLogo.Name = "pnlLogo"
        Me.pnlLogo.Size = New System.Drawing.Size(358, 93)
        Me.pnlLogo.TabIndex = 126
        '
        'pnlslika
        '
        Me.pnlslika.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.pnlslika.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlslika.Location = New System.Drawing.Point(0, 0)
        Me.pnlslika.Name = "pnlslika"
        Me.pnlslika.Size = New System.Drawing.Size(358, 53)
        Me.pnlslika.TabIndex = 0
        '
        'txtSirina
        '
        Me.txtSirina.BackColor = System.Drawing.SystemColors.Window
        Me.txtSirina.CheckInput = True
        Me.txtSirina.ErrorMessage = ""
        Me.txtSirina.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtSirina.InputFormat = BravoLor.cTextBox.eInputFormat.SteviloZDecimalko
        Me.txtSirina.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtSirina.Location = New System.Drawing.Point(288, 60)
        Me.txtSirina.MaxLength = 32767
        Me.txtSirina.MyBackColor = System.Drawing.Color.White
        Me.txtSirina.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSirina.MyReadOnly = True
        Me.txtSirina.MyText = ""
        Me.txtSirina.Name = "txtSirina"
        Me.txtSirina.SelectOnEnter = False
        Me.txtSirina.Size = New System.Drawing.Size(60, 16)
        Me.txtSirina.TabIndex = 135
        Me.txtSirina.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'txtVisina
        '
        Me.txtVisina.BackColor = System.Drawing.SystemColors.Window
        Me.txtVisina.CheckInput = True
        Me.txtVisina.ErrorMessage = ""
        Me.txtVisina.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtVisina.InputFormat = BravoLor.cTextBox.eInputFormat.SteviloZDecimalko
        Me.txtVisina.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtVisina.Location = New System.Drawing.Point(120, 60)
        Me.txtVisina.MaxLength = 32767
        Me.txtVisina.MyBackColor = System.Drawing.Color.White
        Me.txtVisina.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtVisina.MyReadOnly = True
        Me.txtVisina.MyText = ""
        Me.txtVisina.Name = "txtVisina"
        Me.txtVisina.SelectOnEnter = False
        Me.txtVisina.Size = New System.Drawing.Size(60, 16)
        Me.txtVisina.TabIndex = 133
        Me.txtVisina.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'txtVrstaPanela
        '
        Me.txtVrstaPanela.BackColor = System.Drawing.SystemColors.Window
        Me.txtVrstaPanela.CheckInput = True
        Me.txtVrstaPanela.ErrorMessage = ""
        Me.txtVrstaPanela.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtVrstaPanela.InputFormat = BravoLor.cTextBox.eInputFormat.Niz
        Me.txtVrstaPanela.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtVrstaPanela.Location = New System.Drawing.Point(120, 12)
        Me.txtVrstaPanela.MaxLength = 32767
        Me.txtVrstaPanela.MyBackColor = System.Drawing.Color.White
        Me.txtVrstaPanela.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtVrstaPanela.MyReadOnly = True
        Me.txtVrstaPanela.MyText = ""
        Me.txtVrstaPanela.Name = "txtVrstaPanela"
        Me.txtVrstaPanela.SelectOnEnter = False
        Me.txtVrstaPanela.Size = New System.Drawing.Size(228, 16)
        Me.txtVrstaPanela.TabIndex = 116
        Me.txtVrstaPanela.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'txtPropustnost
        '
        Me.txtPropustnost.BackColor = System.Drawing.SystemColors.Window
        Me.txtPropustnost.CheckInput = True
        Me.txtPropustnost.ErrorMessage = ""
        Me.txtPropustnost.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtPropustnost.InputFormat = BravoLor.cTextBox.eInputFormat.Niz
        Me.txtPropustnost.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtPropustnost.Location = New System.Drawing.Point(120, 84)
        Me.txtPropustnost.MaxLength = 32767
        Me.txtPropustnost.MyBackColor = System.Drawing.Color.White
        Me.txtPropustnost.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPropustnost.MyReadOnly = True
        Me.txtPropustnost.MyText = ""
        Me.txtPropustnost.Name = "txtPropustnost"
        Me.txtPropustnost.SelectOnEnter = False
        Me.txtPropustnost.Size = New System.Drawing.Size(228, 16)
        Me.txtPropustnost.TabIndex = 123
        Me.txtPropustnost.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'txtDimnezija
        '
        Me.txtDimnezija.BackColor = System.Drawing.SystemColors.Window
        Me.txtDimnezija.CheckInput = True
        Me.txtDimnezija.ErrorMessage = ""
        Me.txtDimnezija.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtDimnezija.InputFormat = BravoLor.cTextBox.eInputFormat.Niz
        Me.txtDimnezija.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtDimnezija.Location = New System.Drawing.Point(120, 36)
        Me.txtDimnezija.MaxLength = 32767
        Me.txtDimnezija.MyBackColor = System.Drawing.Color.White
        Me.txtDimnezija.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDimnezija.MyReadOnly = True
        Me.txtDimnezija.MyText = ""
        Me.txtDimnezija.Name = "txtDimnezija"
        Me.txtDimnezija.SelectOnEnter = False
        Me.txtDimnezija.Size = New System.Drawing.Size(228, 16)
        Me.txtDimnezija.TabIndex = 119
        Me.txtDimnezija.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'wizTPOkna
        '
        Me.AcceptButton = Me.btnNaprej
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(910, 573)
        Me.ControlBox = False
        Me.Controls.Add(Me.pnlPodatki)
        Me.Controls.Add(Me.pnlSelectImages)
        Me.Controls.Add(Me.GradientPanel1)
        Me.Controls.Add(Me.Label2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "wizTPOkna"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Izbira Qbiss Air elementa"
        CType(Me.GradientPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GradientPanel1.ResumeLayout(False)
        CType(Me.pnlSelectImages, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FlowLayout1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnlPodatki, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlPodatki.ResumeLayout(False)
        Me.pnlInput.ResumeLayout(False)
        Me.pnlOpozorilo.ResumeLayout(False)
        Me.pnlOpis.ResumeLayout(False)
        Me.pnlLogo.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tTipBtn As System.Windows.Forms.ToolTip
    Friend WithEvents GradientPanel1 As Syncfusion.Windows.Forms.Tools.GradientPanel
    Friend WithEvents btnPreklici As System.Windows.Forms.Button
    Friend WithEvents btnNaprej As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents FlowLayout1 As Syncfusion.Windows.Forms.Tools.FlowLayout
    Friend WithEvents pnlPodatki As Syncfusion.Windows.Forms.Tools.GradientPanel
    Friend WithEvents pickVrstaPanela As Syncfusion.Windows.Forms.ButtonAdv
    Friend WithEvents txtVrstaPanela As BravoLor.cTextBox
    Friend WithEvents pickVelikost As Syncfusion.Windows.Forms.ButtonAdv
    Friend WithEvents txtDimnezija As BravoLor.cTextBox
    Friend WithEvents pickPropustnost As Syncfusion.Windows.Forms.ButtonAdv
    Friend WithEvents txtPropustnost As BravoLor.cTextBox
    Friend WithEvents pnlSelectImages As Syncfusion.Windows.Forms.Tools.GradientPanel
    Friend WithEvents lblDimnezija As System.Windows.Forms.Label
    Friend WithEvents txtVisina As BravoLor.cTextBox
    Friend WithEvents lblVrstaStekla As System.Windows.Forms.Label
    Friend WithEvents lblVrsta As System.Windows.Forms.Label
    Friend WithEvents pnlInput As System.Windows.Forms.Panel
    Friend WithEvents txtSirina As BravoLor.cTextBox
    Friend WithEvents lblSirina As System.Windows.Forms.Label
    Friend WithEvents lblVisina As System.Windows.Forms.Label
    Friend WithEvents pnlLogo As System.Windows.Forms.Panel
    Friend WithEvents pnlslika As System.Windows.Forms.Panel
    Friend WithEvents pnlOpis As System.Windows.Forms.Panel
    Friend WithEvents lblOpis As System.Windows.Forms.Label
    Friend WithEvents lblOpisNaslov As System.Windows.Forms.Label
    Friend WithEvents pnlOpozorilo As System.Windows.Forms.Panel
    Friend WithEvents lblOPozorilo1 As System.Windows.Forms.Label
    Friend WithEvents lblOpozorilo As System.Windows.Forms.Label
    Friend WithEvents lblOpozoriloTransparentni As System.Windows.Forms.Label
End Class
