<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class cHlaOnlyOld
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(cHlaOnlyOld))
        Me.lblVrstaHladilneNaprave = New System.Windows.Forms.Label
        Me.lblNaziv = New System.Windows.Forms.Label
        Me.lblCona = New System.Windows.Forms.Label
        Me.pickCona = New Syncfusion.Windows.Forms.ButtonAdv
        Me.pickVrstaHladilneNaprave = New Syncfusion.Windows.Forms.ButtonAdv
        Me.pickHladilniSistem = New Syncfusion.Windows.Forms.ButtonAdv
        Me.lblHladilniSistem = New System.Windows.Forms.Label
        Me.pickVirEnergije = New Syncfusion.Windows.Forms.ButtonAdv
        Me.lblVirEnergije = New System.Windows.Forms.Label
        Me.lblVrstaRegulacije = New System.Windows.Forms.Label
        Me.pickVrstaRegulacije = New Syncfusion.Windows.Forms.ButtonAdv
        Me.lblVrstaPrenosnika = New System.Windows.Forms.Label
        Me.pickVrstaPrenosnika = New Syncfusion.Windows.Forms.ButtonAdv
        Me.lblCasDelovanjaEnota = New System.Windows.Forms.Label
        Me.lblCasDelovanja = New System.Windows.Forms.Label
        Me.cbPrivzete = New System.Windows.Forms.CheckBox
        Me.txtCasDelovanja = New BravoLor.cTextBox
        Me.txtHladilniSistem = New BravoLor.cTextBox
        Me.txtVirEnergije = New BravoLor.cTextBox
        Me.txtVrstaPrenosnika = New BravoLor.cTextBox
        Me.txtVrstaRegulacije = New BravoLor.cTextBox
        Me.txtVrstaHladilneNaprave = New BravoLor.cTextBox
        Me.txtNaziv = New BravoLor.cTextBox
        Me.txtCona = New BravoLor.cTextBox
        Me.gridInput = New C1.Win.C1FlexGrid.C1FlexGrid
        CType(Me.gridInput, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.lblNaziv.Location = New System.Drawing.Point(3, 40)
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
        Me.lblCona.Location = New System.Drawing.Point(6, 15)
        Me.lblCona.Name = "lblCona"
        Me.lblCona.Size = New System.Drawing.Size(134, 16)
        Me.lblCona.TabIndex = 68
        Me.lblCona.Text = "Cona (e)"
        Me.lblCona.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'pickCona
        '
        Me.pickCona.Appearance = Syncfusion.Windows.Forms.ButtonAppearance.Office2007
        Me.pickCona.BorderStyleAdv = Syncfusion.Windows.Forms.ButtonAdvBorderStyle.RoundedFlat
        Me.pickCona.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.pickCona.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.pickCona.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.pickCona.Image = CType(resources.GetObject("pickCona.Image"), System.Drawing.Image)
        Me.pickCona.Location = New System.Drawing.Point(511, 14)
        Me.pickCona.Name = "pickCona"
        Me.pickCona.Size = New System.Drawing.Size(15, 15)
        Me.pickCona.TabIndex = 50
        Me.pickCona.UseVisualStyle = False
        Me.pickCona.Visible = False
        '
        'pickVrstaHladilneNaprave
        '
        Me.pickVrstaHladilneNaprave.Appearance = Syncfusion.Windows.Forms.ButtonAppearance.Office2007
        Me.pickVrstaHladilneNaprave.BorderStyleAdv = Syncfusion.Windows.Forms.ButtonAdvBorderStyle.RoundedFlat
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
        'pickHladilniSistem
        '
        Me.pickHladilniSistem.Appearance = Syncfusion.Windows.Forms.ButtonAppearance.Office2007
        Me.pickHladilniSistem.BorderStyleAdv = Syncfusion.Windows.Forms.ButtonAdvBorderStyle.RoundedFlat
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
        'pickVirEnergije
        '
        Me.pickVirEnergije.Appearance = Syncfusion.Windows.Forms.ButtonAppearance.Office2007
        Me.pickVirEnergije.BorderStyleAdv = Syncfusion.Windows.Forms.ButtonAdvBorderStyle.RoundedFlat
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
        Me.lblVrstaRegulacije.Location = New System.Drawing.Point(35, 170)
        Me.lblVrstaRegulacije.Name = "lblVrstaRegulacije"
        Me.lblVrstaRegulacije.Size = New System.Drawing.Size(105, 16)
        Me.lblVrstaRegulacije.TabIndex = 65
        Me.lblVrstaRegulacije.Text = "Vrsta regulacije"
        Me.lblVrstaRegulacije.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'pickVrstaRegulacije
        '
        Me.pickVrstaRegulacije.Appearance = Syncfusion.Windows.Forms.ButtonAppearance.Office2007
        Me.pickVrstaRegulacije.BorderStyleAdv = Syncfusion.Windows.Forms.ButtonAdvBorderStyle.RoundedFlat
        Me.pickVrstaRegulacije.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.pickVrstaRegulacije.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.pickVrstaRegulacije.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.pickVrstaRegulacije.Image = CType(resources.GetObject("pickVrstaRegulacije.Image"), System.Drawing.Image)
        Me.pickVrstaRegulacije.Location = New System.Drawing.Point(511, 165)
        Me.pickVrstaRegulacije.Name = "pickVrstaRegulacije"
        Me.pickVrstaRegulacije.Size = New System.Drawing.Size(15, 15)
        Me.pickVrstaRegulacije.TabIndex = 71
        Me.pickVrstaRegulacije.UseVisualStyle = False
        Me.pickVrstaRegulacije.Visible = False
        '
        'lblVrstaPrenosnika
        '
        Me.lblVrstaPrenosnika.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblVrstaPrenosnika.ForeColor = System.Drawing.Color.DimGray
        Me.lblVrstaPrenosnika.Location = New System.Drawing.Point(6, 243)
        Me.lblVrstaPrenosnika.Name = "lblVrstaPrenosnika"
        Me.lblVrstaPrenosnika.Size = New System.Drawing.Size(232, 16)
        Me.lblVrstaPrenosnika.TabIndex = 65
        Me.lblVrstaPrenosnika.Text = "Vrsta končnega prenosnika v prostoru"
        Me.lblVrstaPrenosnika.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'pickVrstaPrenosnika
        '
        Me.pickVrstaPrenosnika.Appearance = Syncfusion.Windows.Forms.ButtonAppearance.Office2007
        Me.pickVrstaPrenosnika.BorderStyleAdv = Syncfusion.Windows.Forms.ButtonAdvBorderStyle.RoundedFlat
        Me.pickVrstaPrenosnika.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.pickVrstaPrenosnika.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.pickVrstaPrenosnika.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.pickVrstaPrenosnika.Image = CType(resources.GetObject("pickVrstaPrenosnika.Image"), System.Drawing.Image)
        Me.pickVrstaPrenosnika.Location = New System.Drawing.Point(511, 241)
        Me.pickVrstaPrenosnika.Name = "pickVrstaPrenosnika"
        Me.pickVrstaPrenosnika.Size = New System.Drawing.Size(15, 15)
        Me.pickVrstaPrenosnika.TabIndex = 71
        Me.pickVrstaPrenosnika.UseVisualStyle = False
        Me.pickVrstaPrenosnika.Visible = False
        '
        'lblCasDelovanjaEnota
        '
        Me.lblCasDelovanjaEnota.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblCasDelovanjaEnota.ForeColor = System.Drawing.Color.DimGray
        Me.lblCasDelovanjaEnota.Location = New System.Drawing.Point(311, 268)
        Me.lblCasDelovanjaEnota.Name = "lblCasDelovanjaEnota"
        Me.lblCasDelovanjaEnota.Size = New System.Drawing.Size(24, 16)
        Me.lblCasDelovanjaEnota.TabIndex = 139
        Me.lblCasDelovanjaEnota.Text = "h/d"
        '
        'lblCasDelovanja
        '
        Me.lblCasDelovanja.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblCasDelovanja.ForeColor = System.Drawing.Color.DimGray
        Me.lblCasDelovanja.Location = New System.Drawing.Point(6, 267)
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
        Me.cbPrivzete.Location = New System.Drawing.Point(252, 299)
        Me.cbPrivzete.Name = "cbPrivzete"
        Me.cbPrivzete.Size = New System.Drawing.Size(273, 17)
        Me.cbPrivzete.TabIndex = 140
        Me.cbPrivzete.Text = "Privzete vrednosti glede na nazivno moč po projektu"
        Me.cbPrivzete.UseVisualStyleBackColor = False
        '
        'txtCasDelovanja
        '
        Me.txtCasDelovanja.BackColor = System.Drawing.SystemColors.Window
        Me.txtCasDelovanja.CheckInput = True
        Me.txtCasDelovanja.Enabled = False
        Me.txtCasDelovanja.ErrorMessage = "Naziv je obvezno vnosno polje"
        Me.txtCasDelovanja.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtCasDelovanja.InputFormat = BravoLor.cTextBox.eInputFormat.Niz
        Me.txtCasDelovanja.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtCasDelovanja.Location = New System.Drawing.Point(252, 267)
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
        'txtHladilniSistem
        '
        Me.txtHladilniSistem.BackColor = System.Drawing.SystemColors.Window
        Me.txtHladilniSistem.CheckInput = True
        Me.txtHladilniSistem.Enabled = False
        Me.txtHladilniSistem.ErrorMessage = "Cona je obvezno vnosno polje"
        Me.txtHladilniSistem.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtHladilniSistem.InputFormat = BravoLor.cTextBox.eInputFormat.Niz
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
        Me.txtVirEnergije.InputFormat = BravoLor.cTextBox.eInputFormat.Niz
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
        'txtVrstaPrenosnika
        '
        Me.txtVrstaPrenosnika.BackColor = System.Drawing.SystemColors.Window
        Me.txtVrstaPrenosnika.CheckInput = True
        Me.txtVrstaPrenosnika.Enabled = False
        Me.txtVrstaPrenosnika.ErrorMessage = "Naziv je obvezno vnosno polje"
        Me.txtVrstaPrenosnika.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtVrstaPrenosnika.InputFormat = BravoLor.cTextBox.eInputFormat.Niz
        Me.txtVrstaPrenosnika.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtVrstaPrenosnika.Location = New System.Drawing.Point(252, 243)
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
        'txtVrstaRegulacije
        '
        Me.txtVrstaRegulacije.BackColor = System.Drawing.SystemColors.Window
        Me.txtVrstaRegulacije.CheckInput = True
        Me.txtVrstaRegulacije.Enabled = False
        Me.txtVrstaRegulacije.ErrorMessage = "Naziv je obvezno vnosno polje"
        Me.txtVrstaRegulacije.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtVrstaRegulacije.InputFormat = BravoLor.cTextBox.eInputFormat.Niz
        Me.txtVrstaRegulacije.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtVrstaRegulacije.Location = New System.Drawing.Point(146, 167)
        Me.txtVrstaRegulacije.MaxLength = 50
        Me.txtVrstaRegulacije.MyBackColor = System.Drawing.Color.White
        Me.txtVrstaRegulacije.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtVrstaRegulacije.MyReadOnly = False
        Me.txtVrstaRegulacije.MyText = ""
        Me.txtVrstaRegulacije.Name = "txtVrstaRegulacije"
        Me.txtVrstaRegulacije.SelectOnEnter = False
        Me.txtVrstaRegulacije.Size = New System.Drawing.Size(380, 16)
        Me.txtVrstaRegulacije.TabIndex = 61
        Me.txtVrstaRegulacije.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'txtVrstaHladilneNaprave
        '
        Me.txtVrstaHladilneNaprave.BackColor = System.Drawing.SystemColors.Window
        Me.txtVrstaHladilneNaprave.CheckInput = True
        Me.txtVrstaHladilneNaprave.Enabled = False
        Me.txtVrstaHladilneNaprave.ErrorMessage = "Naziv je obvezno vnosno polje"
        Me.txtVrstaHladilneNaprave.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtVrstaHladilneNaprave.InputFormat = BravoLor.cTextBox.eInputFormat.Niz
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
        Me.txtNaziv.InputFormat = BravoLor.cTextBox.eInputFormat.Niz
        Me.txtNaziv.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtNaziv.Location = New System.Drawing.Point(146, 40)
        Me.txtNaziv.MaxLength = 50
        Me.txtNaziv.MyBackColor = System.Drawing.Color.White
        Me.txtNaziv.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNaziv.MyReadOnly = False
        Me.txtNaziv.MyText = ""
        Me.txtNaziv.Name = "txtNaziv"
        Me.txtNaziv.SelectOnEnter = False
        Me.txtNaziv.Size = New System.Drawing.Size(380, 16)
        Me.txtNaziv.TabIndex = 52
        Me.txtNaziv.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'txtCona
        '
        Me.txtCona.BackColor = System.Drawing.SystemColors.Window
        Me.txtCona.CheckInput = True
        Me.txtCona.Enabled = False
        Me.txtCona.ErrorMessage = "Cona je obvezno vnosno polje"
        Me.txtCona.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtCona.InputFormat = BravoLor.cTextBox.eInputFormat.Niz
        Me.txtCona.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtCona.Location = New System.Drawing.Point(146, 16)
        Me.txtCona.MaxLength = 50
        Me.txtCona.MyBackColor = System.Drawing.Color.White
        Me.txtCona.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtCona.MyReadOnly = True
        Me.txtCona.MyText = ""
        Me.txtCona.Name = "txtCona"
        Me.txtCona.SelectOnEnter = False
        Me.txtCona.Size = New System.Drawing.Size(380, 16)
        Me.txtCona.TabIndex = 51
        Me.txtCona.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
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
        Me.gridInput.Location = New System.Drawing.Point(6, 322)
        Me.gridInput.Name = "gridInput"
        Me.gridInput.Rows.Count = 4
        Me.gridInput.Rows.DefaultSize = 20
        Me.gridInput.Rows.MaxSize = 30
        Me.gridInput.Rows.MinSize = 24
        Me.gridInput.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.gridInput.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Cell
        Me.gridInput.ShowButtons = C1.Win.C1FlexGrid.ShowButtonsEnum.WhenEditing
        Me.gridInput.ShowSortPosition = C1.Win.C1FlexGrid.ShowSortPositionEnum.None
        Me.gridInput.Size = New System.Drawing.Size(528, 195)
        Me.gridInput.StyleInfo = resources.GetString("gridInput.StyleInfo")
        Me.gridInput.TabIndex = 102
        '
        'cHlaOnlyOld
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.cbPrivzete)
        Me.Controls.Add(Me.lblCasDelovanjaEnota)
        Me.Controls.Add(Me.lblCasDelovanja)
        Me.Controls.Add(Me.txtCasDelovanja)
        Me.Controls.Add(Me.pickHladilniSistem)
        Me.Controls.Add(Me.txtHladilniSistem)
        Me.Controls.Add(Me.lblHladilniSistem)
        Me.Controls.Add(Me.pickVirEnergije)
        Me.Controls.Add(Me.lblVirEnergije)
        Me.Controls.Add(Me.txtVirEnergije)
        Me.Controls.Add(Me.gridInput)
        Me.Controls.Add(Me.pickCona)
        Me.Controls.Add(Me.pickVrstaPrenosnika)
        Me.Controls.Add(Me.pickVrstaRegulacije)
        Me.Controls.Add(Me.pickVrstaHladilneNaprave)
        Me.Controls.Add(Me.lblCona)
        Me.Controls.Add(Me.lblNaziv)
        Me.Controls.Add(Me.lblVrstaPrenosnika)
        Me.Controls.Add(Me.txtVrstaPrenosnika)
        Me.Controls.Add(Me.lblVrstaRegulacije)
        Me.Controls.Add(Me.txtVrstaRegulacije)
        Me.Controls.Add(Me.lblVrstaHladilneNaprave)
        Me.Controls.Add(Me.txtVrstaHladilneNaprave)
        Me.Controls.Add(Me.txtNaziv)
        Me.Controls.Add(Me.txtCona)
        Me.Name = "cHlaOnly"
        Me.Size = New System.Drawing.Size(544, 519)
        CType(Me.gridInput, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pickCona As Syncfusion.Windows.Forms.ButtonAdv
    Friend WithEvents txtNaziv As BravoLor.cTextBox
    Friend WithEvents txtCona As BravoLor.cTextBox
    Friend WithEvents txtVrstaHladilneNaprave As BravoLor.cTextBox
    Friend WithEvents lblVrstaHladilneNaprave As System.Windows.Forms.Label
    Friend WithEvents lblNaziv As System.Windows.Forms.Label
    Friend WithEvents lblCona As System.Windows.Forms.Label
    Friend WithEvents pickVrstaHladilneNaprave As Syncfusion.Windows.Forms.ButtonAdv
    Friend WithEvents pickHladilniSistem As Syncfusion.Windows.Forms.ButtonAdv
    Friend WithEvents txtHladilniSistem As BravoLor.cTextBox
    Friend WithEvents lblHladilniSistem As System.Windows.Forms.Label
    Friend WithEvents pickVirEnergije As Syncfusion.Windows.Forms.ButtonAdv
    Friend WithEvents lblVirEnergije As System.Windows.Forms.Label
    Friend WithEvents txtVirEnergije As BravoLor.cTextBox
    Friend WithEvents txtVrstaRegulacije As BravoLor.cTextBox
    Friend WithEvents lblVrstaRegulacije As System.Windows.Forms.Label
    Friend WithEvents pickVrstaRegulacije As Syncfusion.Windows.Forms.ButtonAdv
    Friend WithEvents txtVrstaPrenosnika As BravoLor.cTextBox
    Friend WithEvents lblVrstaPrenosnika As System.Windows.Forms.Label
    Friend WithEvents pickVrstaPrenosnika As Syncfusion.Windows.Forms.ButtonAdv
    Friend WithEvents lblCasDelovanjaEnota As System.Windows.Forms.Label
    Friend WithEvents lblCasDelovanja As System.Windows.Forms.Label
    Friend WithEvents txtCasDelovanja As BravoLor.cTextBox
    Friend WithEvents cbPrivzete As System.Windows.Forms.CheckBox
    Friend WithEvents gridInput As C1.Win.C1FlexGrid.C1FlexGrid

End Class
