<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTipOkno
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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
        Me.btnPreklici = New System.Windows.Forms.Button
        Me.btnPotrdi = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.lblNaziv = New System.Windows.Forms.Label
        Me.pnlVnos = New System.Windows.Forms.Panel
        Me.pnlSplosnoSpodaj = New System.Windows.Forms.Panel
        Me.lblToplotnaPrehodnost = New System.Windows.Forms.Label
        Me.txtTopPrehOkna = New BravoLor.cTextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.pnlOknoOnly = New System.Windows.Forms.Panel
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtEnergPrehZasteklitve = New BravoLor.cTextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtTopPrehZasteklitve = New BravoLor.cTextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtTopPrehOkvirja = New BravoLor.cTextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.pnlSplosnoZgoraj = New System.Windows.Forms.Panel
        Me.radJeOknoDA = New System.Windows.Forms.RadioButton
        Me.radJeOknoNE = New System.Windows.Forms.RadioButton
        Me.txtNaziv = New BravoLor.cTextBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.lblNaslov = New System.Windows.Forms.Label
        Me.btnBrisi = New System.Windows.Forms.Button
        Me.pnlVnos.SuspendLayout()
        Me.pnlSplosnoSpodaj.SuspendLayout()
        Me.pnlOknoOnly.SuspendLayout()
        Me.pnlSplosnoZgoraj.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnPreklici
        '
        Me.btnPreklici.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnPreklici.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPreklici.Location = New System.Drawing.Point(351, 224)
        Me.btnPreklici.Name = "btnPreklici"
        Me.btnPreklici.Size = New System.Drawing.Size(75, 23)
        Me.btnPreklici.TabIndex = 30
        Me.btnPreklici.Text = "Prekliči"
        '
        'btnPotrdi
        '
        Me.btnPotrdi.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPotrdi.Location = New System.Drawing.Point(190, 224)
        Me.btnPotrdi.Name = "btnPotrdi"
        Me.btnPotrdi.Size = New System.Drawing.Size(75, 23)
        Me.btnPotrdi.TabIndex = 29
        Me.btnPotrdi.Text = "Potrdi"
        '
        'btnOK
        '
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnOK.Location = New System.Drawing.Point(270, 224)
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
        Me.lblNaziv.Location = New System.Drawing.Point(145, 33)
        Me.lblNaziv.Name = "lblNaziv"
        Me.lblNaziv.Size = New System.Drawing.Size(120, 16)
        Me.lblNaziv.TabIndex = 3
        Me.lblNaziv.Text = "Naziv"
        Me.lblNaziv.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'pnlVnos
        '
        Me.pnlVnos.BackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.pnlVnos.Controls.Add(Me.pnlSplosnoSpodaj)
        Me.pnlVnos.Controls.Add(Me.pnlOknoOnly)
        Me.pnlVnos.Controls.Add(Me.pnlSplosnoZgoraj)
        Me.pnlVnos.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlVnos.Location = New System.Drawing.Point(0, 23)
        Me.pnlVnos.Name = "pnlVnos"
        Me.pnlVnos.Size = New System.Drawing.Size(626, 188)
        Me.pnlVnos.TabIndex = 0
        '
        'pnlSplosnoSpodaj
        '
        Me.pnlSplosnoSpodaj.Controls.Add(Me.lblToplotnaPrehodnost)
        Me.pnlSplosnoSpodaj.Controls.Add(Me.txtTopPrehOkna)
        Me.pnlSplosnoSpodaj.Controls.Add(Me.Label11)
        Me.pnlSplosnoSpodaj.Controls.Add(Me.Label13)
        Me.pnlSplosnoSpodaj.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlSplosnoSpodaj.Location = New System.Drawing.Point(0, 128)
        Me.pnlSplosnoSpodaj.Name = "pnlSplosnoSpodaj"
        Me.pnlSplosnoSpodaj.Size = New System.Drawing.Size(626, 40)
        Me.pnlSplosnoSpodaj.TabIndex = 82
        '
        'lblToplotnaPrehodnost
        '
        Me.lblToplotnaPrehodnost.BackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.lblToplotnaPrehodnost.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblToplotnaPrehodnost.ForeColor = System.Drawing.Color.DimGray
        Me.lblToplotnaPrehodnost.Location = New System.Drawing.Point(19, 1)
        Me.lblToplotnaPrehodnost.Name = "lblToplotnaPrehodnost"
        Me.lblToplotnaPrehodnost.Size = New System.Drawing.Size(246, 16)
        Me.lblToplotnaPrehodnost.TabIndex = 68
        Me.lblToplotnaPrehodnost.Text = "Toplotna prehodnost vrat"
        Me.lblToplotnaPrehodnost.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtTopPrehOkna
        '
        Me.txtTopPrehOkna.BackColor = System.Drawing.SystemColors.Window
        Me.txtTopPrehOkna.CheckInput = True
        Me.txtTopPrehOkna.ErrorMessage = "Toplotna prehodnost vrat je obvezno vnoso polje"
        Me.txtTopPrehOkna.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtTopPrehOkna.InputFormat = BravoLor.cTextBox.eInputFormat.SteviloZDecimalko
        Me.txtTopPrehOkna.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtTopPrehOkna.Location = New System.Drawing.Point(271, 1)
        Me.txtTopPrehOkna.MaxLength = 20
        Me.txtTopPrehOkna.MyBackColor = System.Drawing.Color.White
        Me.txtTopPrehOkna.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTopPrehOkna.MyReadOnly = False
        Me.txtTopPrehOkna.MyText = ""
        Me.txtTopPrehOkna.Name = "txtTopPrehOkna"
        Me.txtTopPrehOkna.SelectOnEnter = False
        Me.txtTopPrehOkna.Size = New System.Drawing.Size(104, 16)
        Me.txtTopPrehOkna.TabIndex = 7
        Me.txtTopPrehOkna.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.DimGray
        Me.Label11.Location = New System.Drawing.Point(383, 1)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(72, 16)
        Me.Label11.TabIndex = 70
        Me.Label11.Text = "W/m²K"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.DimGray
        Me.Label13.Location = New System.Drawing.Point(383, 25)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(72, 16)
        Me.Label13.TabIndex = 73
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pnlOknoOnly
        '
        Me.pnlOknoOnly.Controls.Add(Me.Label4)
        Me.pnlOknoOnly.Controls.Add(Me.Label1)
        Me.pnlOknoOnly.Controls.Add(Me.txtEnergPrehZasteklitve)
        Me.pnlOknoOnly.Controls.Add(Me.Label2)
        Me.pnlOknoOnly.Controls.Add(Me.txtTopPrehZasteklitve)
        Me.pnlOknoOnly.Controls.Add(Me.Label3)
        Me.pnlOknoOnly.Controls.Add(Me.Label14)
        Me.pnlOknoOnly.Controls.Add(Me.Label6)
        Me.pnlOknoOnly.Controls.Add(Me.txtTopPrehOkvirja)
        Me.pnlOknoOnly.Controls.Add(Me.Label5)
        Me.pnlOknoOnly.Controls.Add(Me.Label7)
        Me.pnlOknoOnly.Controls.Add(Me.Label9)
        Me.pnlOknoOnly.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlOknoOnly.Location = New System.Drawing.Point(0, 55)
        Me.pnlOknoOnly.Name = "pnlOknoOnly"
        Me.pnlOknoOnly.Size = New System.Drawing.Size(626, 73)
        Me.pnlOknoOnly.TabIndex = 80
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.DimGray
        Me.Label4.Location = New System.Drawing.Point(16, 1)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(249, 16)
        Me.Label4.TabIndex = 56
        Me.Label4.Text = "Toplotna prehodnost zasteklitve"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.DimGray
        Me.Label1.Location = New System.Drawing.Point(19, 49)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(246, 16)
        Me.Label1.TabIndex = 53
        Me.Label1.Text = "Energijska prehodnost zasteklitve (g)"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtEnergPrehZasteklitve
        '
        Me.txtEnergPrehZasteklitve.BackColor = System.Drawing.SystemColors.Window
        Me.txtEnergPrehZasteklitve.CheckInput = True
        Me.txtEnergPrehZasteklitve.ErrorMessage = "Energijska preh. je obvezno vnoso polje"
        Me.txtEnergPrehZasteklitve.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtEnergPrehZasteklitve.InputFormat = BravoLor.cTextBox.eInputFormat.SteviloZDecimalko
        Me.txtEnergPrehZasteklitve.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtEnergPrehZasteklitve.Location = New System.Drawing.Point(271, 49)
        Me.txtEnergPrehZasteklitve.MaxLength = 20
        Me.txtEnergPrehZasteklitve.MyBackColor = System.Drawing.Color.White
        Me.txtEnergPrehZasteklitve.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtEnergPrehZasteklitve.MyReadOnly = False
        Me.txtEnergPrehZasteklitve.MyText = ""
        Me.txtEnergPrehZasteklitve.Name = "txtEnergPrehZasteklitve"
        Me.txtEnergPrehZasteklitve.SelectOnEnter = False
        Me.txtEnergPrehZasteklitve.Size = New System.Drawing.Size(104, 16)
        Me.txtEnergPrehZasteklitve.TabIndex = 4
        Me.txtEnergPrehZasteklitve.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.DimGray
        Me.Label2.Location = New System.Drawing.Point(383, 49)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(72, 16)
        Me.Label2.TabIndex = 55
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtTopPrehZasteklitve
        '
        Me.txtTopPrehZasteklitve.BackColor = System.Drawing.SystemColors.Window
        Me.txtTopPrehZasteklitve.CheckInput = True
        Me.txtTopPrehZasteklitve.ErrorMessage = "Toplotna preh. zasteklitve je obvezno vnoso polje"
        Me.txtTopPrehZasteklitve.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtTopPrehZasteklitve.InputFormat = BravoLor.cTextBox.eInputFormat.SteviloZDecimalko
        Me.txtTopPrehZasteklitve.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtTopPrehZasteklitve.Location = New System.Drawing.Point(271, 1)
        Me.txtTopPrehZasteklitve.MaxLength = 20
        Me.txtTopPrehZasteklitve.MyBackColor = System.Drawing.Color.White
        Me.txtTopPrehZasteklitve.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTopPrehZasteklitve.MyReadOnly = False
        Me.txtTopPrehZasteklitve.MyText = ""
        Me.txtTopPrehZasteklitve.Name = "txtTopPrehZasteklitve"
        Me.txtTopPrehZasteklitve.SelectOnEnter = False
        Me.txtTopPrehZasteklitve.Size = New System.Drawing.Size(104, 16)
        Me.txtTopPrehZasteklitve.TabIndex = 2
        Me.txtTopPrehZasteklitve.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.DimGray
        Me.Label3.Location = New System.Drawing.Point(383, 1)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(72, 16)
        Me.Label3.TabIndex = 58
        Me.Label3.Text = "W/m²K"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.DimGray
        Me.Label14.Location = New System.Drawing.Point(381, 49)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(72, 16)
        Me.Label14.TabIndex = 74
        Me.Label14.Text = "-"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.DimGray
        Me.Label6.Location = New System.Drawing.Point(16, 25)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(249, 16)
        Me.Label6.TabIndex = 59
        Me.Label6.Text = "Toplotna prehodnost okenskega okvirja"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtTopPrehOkvirja
        '
        Me.txtTopPrehOkvirja.BackColor = System.Drawing.SystemColors.Window
        Me.txtTopPrehOkvirja.CheckInput = True
        Me.txtTopPrehOkvirja.ErrorMessage = "Toplotna preh. okenskega je obvezno vnoso polje"
        Me.txtTopPrehOkvirja.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtTopPrehOkvirja.InputFormat = BravoLor.cTextBox.eInputFormat.SteviloZDecimalko
        Me.txtTopPrehOkvirja.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtTopPrehOkvirja.Location = New System.Drawing.Point(271, 25)
        Me.txtTopPrehOkvirja.MaxLength = 20
        Me.txtTopPrehOkvirja.MyBackColor = System.Drawing.Color.White
        Me.txtTopPrehOkvirja.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTopPrehOkvirja.MyReadOnly = False
        Me.txtTopPrehOkvirja.MyText = ""
        Me.txtTopPrehOkvirja.Name = "txtTopPrehOkvirja"
        Me.txtTopPrehOkvirja.SelectOnEnter = False
        Me.txtTopPrehOkvirja.Size = New System.Drawing.Size(104, 16)
        Me.txtTopPrehOkvirja.TabIndex = 3
        Me.txtTopPrehOkvirja.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.DimGray
        Me.Label5.Location = New System.Drawing.Point(383, 25)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(72, 16)
        Me.Label5.TabIndex = 61
        Me.Label5.Text = "W/m²K"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.DimGray
        Me.Label7.Location = New System.Drawing.Point(383, 73)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(72, 16)
        Me.Label7.TabIndex = 64
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.DimGray
        Me.Label9.Location = New System.Drawing.Point(383, 97)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(72, 16)
        Me.Label9.TabIndex = 67
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pnlSplosnoZgoraj
        '
        Me.pnlSplosnoZgoraj.Controls.Add(Me.radJeOknoDA)
        Me.pnlSplosnoZgoraj.Controls.Add(Me.lblNaziv)
        Me.pnlSplosnoZgoraj.Controls.Add(Me.radJeOknoNE)
        Me.pnlSplosnoZgoraj.Controls.Add(Me.txtNaziv)
        Me.pnlSplosnoZgoraj.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlSplosnoZgoraj.Location = New System.Drawing.Point(0, 0)
        Me.pnlSplosnoZgoraj.Name = "pnlSplosnoZgoraj"
        Me.pnlSplosnoZgoraj.Size = New System.Drawing.Size(626, 55)
        Me.pnlSplosnoZgoraj.TabIndex = 81
        '
        'radJeOknoDA
        '
        Me.radJeOknoDA.AutoSize = True
        Me.radJeOknoDA.Location = New System.Drawing.Point(268, 3)
        Me.radJeOknoDA.Name = "radJeOknoDA"
        Me.radJeOknoDA.Size = New System.Drawing.Size(51, 17)
        Me.radJeOknoDA.TabIndex = 78
        Me.radJeOknoDA.TabStop = True
        Me.radJeOknoDA.Text = "Okno"
        Me.radJeOknoDA.UseVisualStyleBackColor = True
        '
        'radJeOknoNE
        '
        Me.radJeOknoNE.AutoSize = True
        Me.radJeOknoNE.Location = New System.Drawing.Point(325, 3)
        Me.radJeOknoNE.Name = "radJeOknoNE"
        Me.radJeOknoNE.Size = New System.Drawing.Size(50, 17)
        Me.radJeOknoNE.TabIndex = 79
        Me.radJeOknoNE.TabStop = True
        Me.radJeOknoNE.Text = "Vrata"
        Me.radJeOknoNE.UseVisualStyleBackColor = True
        '
        'txtNaziv
        '
        Me.txtNaziv.BackColor = System.Drawing.SystemColors.Window
        Me.txtNaziv.CheckInput = True
        Me.txtNaziv.ErrorMessage = "Naziv je obvezno vnoso polje"
        Me.txtNaziv.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtNaziv.InputFormat = BravoLor.cTextBox.eInputFormat.Niz
        Me.txtNaziv.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtNaziv.Location = New System.Drawing.Point(271, 33)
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
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.pnlVnos)
        Me.Panel1.Controls.Add(Me.lblNaslov)
        Me.Panel1.Controls.Add(Me.btnBrisi)
        Me.Panel1.Controls.Add(Me.btnPotrdi)
        Me.Panel1.Controls.Add(Me.btnOK)
        Me.Panel1.Controls.Add(Me.btnPreklici)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(628, 270)
        Me.Panel1.TabIndex = 1
        '
        'lblNaslov
        '
        Me.lblNaslov.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(136, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.lblNaslov.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblNaslov.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblNaslov.ForeColor = System.Drawing.Color.White
        Me.lblNaslov.Location = New System.Drawing.Point(0, 0)
        Me.lblNaslov.Name = "lblNaslov"
        Me.lblNaslov.Size = New System.Drawing.Size(626, 23)
        Me.lblNaslov.TabIndex = 53
        Me.lblNaslov.Text = "Tip okna ali vrat"
        Me.lblNaslov.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnBrisi
        '
        Me.btnBrisi.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBrisi.Location = New System.Drawing.Point(270, 224)
        Me.btnBrisi.Name = "btnBrisi"
        Me.btnBrisi.Size = New System.Drawing.Size(75, 23)
        Me.btnBrisi.TabIndex = 29
        Me.btnBrisi.Text = "Briši"
        '
        'frmTipOkno
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(628, 270)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmTipOkno"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Tip okna"
        Me.pnlVnos.ResumeLayout(False)
        Me.pnlSplosnoSpodaj.ResumeLayout(False)
        Me.pnlOknoOnly.ResumeLayout(False)
        Me.pnlSplosnoZgoraj.ResumeLayout(False)
        Me.pnlSplosnoZgoraj.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnPreklici As System.Windows.Forms.Button
    Friend WithEvents btnPotrdi As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents lblNaziv As System.Windows.Forms.Label
    Friend WithEvents pnlVnos As System.Windows.Forms.Panel
    Friend WithEvents txtNaziv As BravoLor.cTextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents lblToplotnaPrehodnost As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtTopPrehOkvirja As BravoLor.cTextBox
    Friend WithEvents txtTopPrehZasteklitve As BravoLor.cTextBox
    Friend WithEvents txtEnergPrehZasteklitve As BravoLor.cTextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtTopPrehOkna As BravoLor.cTextBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lblNaslov As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents radJeOknoNE As System.Windows.Forms.RadioButton
    Friend WithEvents radJeOknoDA As System.Windows.Forms.RadioButton
    Friend WithEvents pnlSplosnoSpodaj As System.Windows.Forms.Panel
    Friend WithEvents pnlOknoOnly As System.Windows.Forms.Panel
    Friend WithEvents pnlSplosnoZgoraj As System.Windows.Forms.Panel
    Friend WithEvents btnBrisi As System.Windows.Forms.Button
End Class
