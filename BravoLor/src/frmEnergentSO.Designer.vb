<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEnergentSO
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

    Friend WithEvents pnlVnos As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnPotrdi As System.Windows.Forms.Button
    Friend WithEvents btnPreklici As System.Windows.Forms.Button
    Friend WithEvents lblLeto2 As System.Windows.Forms.Label
    Friend WithEvents txtLeto1 As BravoLor.cTextBox
    Friend WithEvents lblLeto1 As System.Windows.Forms.Label
    Friend WithEvents lblEnergent As System.Windows.Forms.Label
    Friend WithEvents pickEnergent As Syncfusion.Windows.Forms.ButtonAdv
    Friend WithEvents txtEnergent As BravoLor.cTextBox
    Friend WithEvents lblEnota1 As System.Windows.Forms.Label
    Friend WithEvents lblEnota3 As System.Windows.Forms.Label
    Friend WithEvents txtLeto3 As BravoLor.cTextBox
    Friend WithEvents lblLeto3 As System.Windows.Forms.Label
    Friend WithEvents lblEnota2 As System.Windows.Forms.Label
    Friend WithEvents txtLeto2 As BravoLor.cTextBox
    Friend WithEvents lblKurilnost As System.Windows.Forms.Label
    Friend WithEvents lblEnotaKurilnost As System.Windows.Forms.Label
    Friend WithEvents txtKurilnost As BravoLor.cTextBox
    Friend WithEvents lblSpecificneCO2 As System.Windows.Forms.Label
    Friend WithEvents lblFaktorPrimarna As System.Windows.Forms.Label
    Friend WithEvents lblEnotaOve As System.Windows.Forms.Label
    Friend WithEvents txtDelezOVE As BravoLor.cTextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtPretvorjenoT As BravoLor.cTextBox
    Friend WithEvents lblPretvorjenoT As System.Windows.Forms.Label
    Friend WithEvents txtSpecificneC02 As BravoLor.cTextBox
    Friend WithEvents txtFaktorPrimarna As BravoLor.cTextBox
    Friend WithEvents lblEnotaPrimarna As System.Windows.Forms.Label
    Friend WithEvents txtEmisije As BravoLor.cTextBox
    Friend WithEvents txtPrimarna As BravoLor.cTextBox
    Friend WithEvents lblEmisije As System.Windows.Forms.Label
    Friend WithEvents lblPrimarna As System.Windows.Forms.Label
    Friend WithEvents lblEnotaEmisije As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtOdvedenaT As BravoLor.cTextBox
    Friend WithEvents lblOdvedenaT As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtPretvorjenoE As BravoLor.cTextBox
    Friend WithEvents lblPretvorjenoE As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtOdvedenaE As BravoLor.cTextBox
    Friend WithEvents lblOdvedenaE As System.Windows.Forms.Label
    Friend WithEvents lblEnotaSpecC02 As System.Windows.Forms.Label
    Friend WithEvents lblNaslov As System.Windows.Forms.Label
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEnergentSO))
        Me.pnlVnos = New System.Windows.Forms.Panel()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtOdvedenaE = New BravoLor.cTextBox()
        Me.lblOdvedenaE = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtOdvedenaT = New BravoLor.cTextBox()
        Me.lblOdvedenaT = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtPretvorjenoE = New BravoLor.cTextBox()
        Me.lblPretvorjenoE = New System.Windows.Forms.Label()
        Me.pickEnergent = New Syncfusion.Windows.Forms.ButtonAdv()
        Me.lblEnotaEmisije = New System.Windows.Forms.Label()
        Me.lblEnergent = New System.Windows.Forms.Label()
        Me.txtEnergent = New BravoLor.cTextBox()
        Me.lblEnotaPrimarna = New System.Windows.Forms.Label()
        Me.txtEmisije = New BravoLor.cTextBox()
        Me.txtPrimarna = New BravoLor.cTextBox()
        Me.lblEmisije = New System.Windows.Forms.Label()
        Me.lblPrimarna = New System.Windows.Forms.Label()
        Me.txtSpecificneC02 = New BravoLor.cTextBox()
        Me.txtFaktorPrimarna = New BravoLor.cTextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtPretvorjenoT = New BravoLor.cTextBox()
        Me.lblPretvorjenoT = New System.Windows.Forms.Label()
        Me.lblEnotaOve = New System.Windows.Forms.Label()
        Me.txtDelezOVE = New BravoLor.cTextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblSpecificneCO2 = New System.Windows.Forms.Label()
        Me.lblFaktorPrimarna = New System.Windows.Forms.Label()
        Me.lblEnotaKurilnost = New System.Windows.Forms.Label()
        Me.txtKurilnost = New BravoLor.cTextBox()
        Me.lblKurilnost = New System.Windows.Forms.Label()
        Me.lblEnota3 = New System.Windows.Forms.Label()
        Me.txtLeto3 = New BravoLor.cTextBox()
        Me.lblLeto3 = New System.Windows.Forms.Label()
        Me.lblEnota2 = New System.Windows.Forms.Label()
        Me.txtLeto2 = New BravoLor.cTextBox()
        Me.lblEnota1 = New System.Windows.Forms.Label()
        Me.lblLeto2 = New System.Windows.Forms.Label()
        Me.txtLeto1 = New BravoLor.cTextBox()
        Me.lblLeto1 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnPreklici = New System.Windows.Forms.Button()
        Me.btnPotrdi = New System.Windows.Forms.Button()
        Me.lblNaslov = New System.Windows.Forms.Label()
        Me.lblEnotaSpecC02 = New System.Windows.Forms.Label()
        Me.pnlVnos.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlVnos
        '
        Me.pnlVnos.BackColor = System.Drawing.Color.White
        Me.pnlVnos.Controls.Add(Me.lblEnotaSpecC02)
        Me.pnlVnos.Controls.Add(Me.Label5)
        Me.pnlVnos.Controls.Add(Me.txtOdvedenaE)
        Me.pnlVnos.Controls.Add(Me.lblOdvedenaE)
        Me.pnlVnos.Controls.Add(Me.Label2)
        Me.pnlVnos.Controls.Add(Me.txtOdvedenaT)
        Me.pnlVnos.Controls.Add(Me.lblOdvedenaT)
        Me.pnlVnos.Controls.Add(Me.Label1)
        Me.pnlVnos.Controls.Add(Me.txtPretvorjenoE)
        Me.pnlVnos.Controls.Add(Me.lblPretvorjenoE)
        Me.pnlVnos.Controls.Add(Me.pickEnergent)
        Me.pnlVnos.Controls.Add(Me.lblEnotaEmisije)
        Me.pnlVnos.Controls.Add(Me.lblEnergent)
        Me.pnlVnos.Controls.Add(Me.txtEnergent)
        Me.pnlVnos.Controls.Add(Me.lblEnotaPrimarna)
        Me.pnlVnos.Controls.Add(Me.txtEmisije)
        Me.pnlVnos.Controls.Add(Me.txtPrimarna)
        Me.pnlVnos.Controls.Add(Me.lblEmisije)
        Me.pnlVnos.Controls.Add(Me.lblPrimarna)
        Me.pnlVnos.Controls.Add(Me.txtSpecificneC02)
        Me.pnlVnos.Controls.Add(Me.txtFaktorPrimarna)
        Me.pnlVnos.Controls.Add(Me.Label3)
        Me.pnlVnos.Controls.Add(Me.txtPretvorjenoT)
        Me.pnlVnos.Controls.Add(Me.lblPretvorjenoT)
        Me.pnlVnos.Controls.Add(Me.lblEnotaOve)
        Me.pnlVnos.Controls.Add(Me.txtDelezOVE)
        Me.pnlVnos.Controls.Add(Me.Label4)
        Me.pnlVnos.Controls.Add(Me.lblSpecificneCO2)
        Me.pnlVnos.Controls.Add(Me.lblFaktorPrimarna)
        Me.pnlVnos.Controls.Add(Me.lblEnotaKurilnost)
        Me.pnlVnos.Controls.Add(Me.txtKurilnost)
        Me.pnlVnos.Controls.Add(Me.lblKurilnost)
        Me.pnlVnos.Controls.Add(Me.lblEnota3)
        Me.pnlVnos.Controls.Add(Me.txtLeto3)
        Me.pnlVnos.Controls.Add(Me.lblLeto3)
        Me.pnlVnos.Controls.Add(Me.lblEnota2)
        Me.pnlVnos.Controls.Add(Me.txtLeto2)
        Me.pnlVnos.Controls.Add(Me.lblEnota1)
        Me.pnlVnos.Controls.Add(Me.lblLeto2)
        Me.pnlVnos.Controls.Add(Me.txtLeto1)
        Me.pnlVnos.Controls.Add(Me.lblLeto1)
        Me.pnlVnos.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlVnos.Location = New System.Drawing.Point(0, 23)
        Me.pnlVnos.Name = "pnlVnos"
        Me.pnlVnos.Size = New System.Drawing.Size(626, 367)
        Me.pnlVnos.TabIndex = 0
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.DimGray
        Me.Label5.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Label5.Location = New System.Drawing.Point(299, 282)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(96, 16)
        Me.Label5.TabIndex = 178
        Me.Label5.Text = "kWh"
        '
        'txtOdvedenaE
        '
        Me.txtOdvedenaE.BackColor = System.Drawing.SystemColors.Window
        Me.txtOdvedenaE.CheckInput = True
        Me.txtOdvedenaE.ErrorMessage = "Iz stavbe odvedena elektrika je obvezen podatek"
        Me.txtOdvedenaE.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtOdvedenaE.InputFormat = BravoLor.cTextBox.eInputFormat.SteviloZDecimalko
        Me.txtOdvedenaE.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtOdvedenaE.Location = New System.Drawing.Point(188, 282)
        Me.txtOdvedenaE.MaxLength = 32767
        Me.txtOdvedenaE.MyBackColor = System.Drawing.Color.White
        Me.txtOdvedenaE.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtOdvedenaE.MyReadOnly = False
        Me.txtOdvedenaE.MyText = ""
        Me.txtOdvedenaE.Name = "txtOdvedenaE"
        Me.txtOdvedenaE.SelectOnEnter = True
        Me.txtOdvedenaE.Size = New System.Drawing.Size(105, 16)
        Me.txtOdvedenaE.TabIndex = 177
        Me.txtOdvedenaE.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblOdvedenaE
        '
        Me.lblOdvedenaE.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblOdvedenaE.ForeColor = System.Drawing.Color.DimGray
        Me.lblOdvedenaE.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblOdvedenaE.Location = New System.Drawing.Point(3, 282)
        Me.lblOdvedenaE.Name = "lblOdvedenaE"
        Me.lblOdvedenaE.Size = New System.Drawing.Size(178, 16)
        Me.lblOdvedenaE.TabIndex = 176
        Me.lblOdvedenaE.Text = "Iz stavbe odvedena elektrika"
        Me.lblOdvedenaE.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.DimGray
        Me.Label2.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Label2.Location = New System.Drawing.Point(299, 258)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(96, 16)
        Me.Label2.TabIndex = 175
        Me.Label2.Text = "kWh"
        '
        'txtOdvedenaT
        '
        Me.txtOdvedenaT.BackColor = System.Drawing.SystemColors.Window
        Me.txtOdvedenaT.CheckInput = True
        Me.txtOdvedenaT.ErrorMessage = "Iz stavbe odvedena toplota je obvezen podatek"
        Me.txtOdvedenaT.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtOdvedenaT.InputFormat = BravoLor.cTextBox.eInputFormat.SteviloZDecimalko
        Me.txtOdvedenaT.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtOdvedenaT.Location = New System.Drawing.Point(188, 258)
        Me.txtOdvedenaT.MaxLength = 32767
        Me.txtOdvedenaT.MyBackColor = System.Drawing.Color.White
        Me.txtOdvedenaT.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtOdvedenaT.MyReadOnly = False
        Me.txtOdvedenaT.MyText = ""
        Me.txtOdvedenaT.Name = "txtOdvedenaT"
        Me.txtOdvedenaT.SelectOnEnter = True
        Me.txtOdvedenaT.Size = New System.Drawing.Size(105, 16)
        Me.txtOdvedenaT.TabIndex = 174
        Me.txtOdvedenaT.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblOdvedenaT
        '
        Me.lblOdvedenaT.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblOdvedenaT.ForeColor = System.Drawing.Color.DimGray
        Me.lblOdvedenaT.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblOdvedenaT.Location = New System.Drawing.Point(13, 258)
        Me.lblOdvedenaT.Name = "lblOdvedenaT"
        Me.lblOdvedenaT.Size = New System.Drawing.Size(168, 16)
        Me.lblOdvedenaT.TabIndex = 173
        Me.lblOdvedenaT.Text = "Iz stavbe odvedena toplota"
        Me.lblOdvedenaT.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.DimGray
        Me.Label1.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Label1.Location = New System.Drawing.Point(299, 234)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(96, 16)
        Me.Label1.TabIndex = 172
        Me.Label1.Text = "%"
        '
        'txtPretvorjenoE
        '
        Me.txtPretvorjenoE.BackColor = System.Drawing.SystemColors.Window
        Me.txtPretvorjenoE.CheckInput = False
        Me.txtPretvorjenoE.ErrorMessage = ""
        Me.txtPretvorjenoE.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtPretvorjenoE.InputFormat = BravoLor.cTextBox.eInputFormat.SteviloBrezDecimalke
        Me.txtPretvorjenoE.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtPretvorjenoE.Location = New System.Drawing.Point(188, 234)
        Me.txtPretvorjenoE.MaxLength = 32767
        Me.txtPretvorjenoE.MyBackColor = System.Drawing.Color.White
        Me.txtPretvorjenoE.MyForeColor = System.Drawing.Color.DimGray
        Me.txtPretvorjenoE.MyReadOnly = True
        Me.txtPretvorjenoE.MyText = ""
        Me.txtPretvorjenoE.Name = "txtPretvorjenoE"
        Me.txtPretvorjenoE.SelectOnEnter = True
        Me.txtPretvorjenoE.Size = New System.Drawing.Size(105, 16)
        Me.txtPretvorjenoE.TabIndex = 171
        Me.txtPretvorjenoE.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblPretvorjenoE
        '
        Me.lblPretvorjenoE.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblPretvorjenoE.ForeColor = System.Drawing.Color.DimGray
        Me.lblPretvorjenoE.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblPretvorjenoE.Location = New System.Drawing.Point(26, 234)
        Me.lblPretvorjenoE.Name = "lblPretvorjenoE"
        Me.lblPretvorjenoE.Size = New System.Drawing.Size(155, 16)
        Me.lblPretvorjenoE.TabIndex = 170
        Me.lblPretvorjenoE.Text = "Pretvorjeno v elektriko"
        Me.lblPretvorjenoE.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'pickEnergent
        '
        Me.pickEnergent.Appearance = CType(3, Syncfusion.Windows.Forms.ButtonAppearance)
        Me.pickEnergent.BorderStyleAdv = CType(9, Syncfusion.Windows.Forms.ButtonAdvBorderStyle)
        Me.pickEnergent.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.pickEnergent.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Silver
        Me.pickEnergent.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.pickEnergent.Image = CType(resources.GetObject("pickEnergent.Image"), System.Drawing.Image)
        Me.pickEnergent.Location = New System.Drawing.Point(442, 16)
        Me.pickEnergent.Name = "pickEnergent"
        Me.pickEnergent.Size = New System.Drawing.Size(15, 15)
        Me.pickEnergent.TabIndex = 138
        '
        'lblEnotaEmisije
        '
        Me.lblEnotaEmisije.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblEnotaEmisije.ForeColor = System.Drawing.Color.DimGray
        Me.lblEnotaEmisije.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblEnotaEmisije.Location = New System.Drawing.Point(300, 330)
        Me.lblEnotaEmisije.Name = "lblEnotaEmisije"
        Me.lblEnotaEmisije.Size = New System.Drawing.Size(96, 16)
        Me.lblEnotaEmisije.TabIndex = 169
        Me.lblEnotaEmisije.Text = "kg"
        '
        'lblEnergent
        '
        Me.lblEnergent.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblEnergent.ForeColor = System.Drawing.Color.DimGray
        Me.lblEnergent.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblEnergent.Location = New System.Drawing.Point(26, 16)
        Me.lblEnergent.Name = "lblEnergent"
        Me.lblEnergent.Size = New System.Drawing.Size(155, 16)
        Me.lblEnergent.TabIndex = 139
        Me.lblEnergent.Text = "Energent"
        Me.lblEnergent.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtEnergent
        '
        Me.txtEnergent.BackColor = System.Drawing.SystemColors.Window
        Me.txtEnergent.CheckInput = True
        Me.txtEnergent.ErrorMessage = "Energent je obvezno polje"
        Me.txtEnergent.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtEnergent.InputFormat = BravoLor.cTextBox.eInputFormat.Niz
        Me.txtEnergent.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtEnergent.Location = New System.Drawing.Point(189, 16)
        Me.txtEnergent.MaxLength = 32767
        Me.txtEnergent.MyBackColor = System.Drawing.Color.White
        Me.txtEnergent.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtEnergent.MyReadOnly = True
        Me.txtEnergent.MyText = ""
        Me.txtEnergent.Name = "txtEnergent"
        Me.txtEnergent.SelectOnEnter = False
        Me.txtEnergent.Size = New System.Drawing.Size(268, 16)
        Me.txtEnergent.TabIndex = 137
        Me.txtEnergent.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'lblEnotaPrimarna
        '
        Me.lblEnotaPrimarna.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblEnotaPrimarna.ForeColor = System.Drawing.Color.DimGray
        Me.lblEnotaPrimarna.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblEnotaPrimarna.Location = New System.Drawing.Point(300, 306)
        Me.lblEnotaPrimarna.Name = "lblEnotaPrimarna"
        Me.lblEnotaPrimarna.Size = New System.Drawing.Size(96, 16)
        Me.lblEnotaPrimarna.TabIndex = 168
        Me.lblEnotaPrimarna.Text = "kWh"
        '
        'txtEmisije
        '
        Me.txtEmisije.BackColor = System.Drawing.SystemColors.Window
        Me.txtEmisije.CheckInput = False
        Me.txtEmisije.ErrorMessage = ""
        Me.txtEmisije.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtEmisije.InputFormat = BravoLor.cTextBox.eInputFormat.SteviloZDecimalko
        Me.txtEmisije.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtEmisije.Location = New System.Drawing.Point(189, 330)
        Me.txtEmisije.MaxLength = 32767
        Me.txtEmisije.MyBackColor = System.Drawing.Color.White
        Me.txtEmisije.MyForeColor = System.Drawing.Color.DimGray
        Me.txtEmisije.MyReadOnly = True
        Me.txtEmisije.MyText = ""
        Me.txtEmisije.Name = "txtEmisije"
        Me.txtEmisije.SelectOnEnter = True
        Me.txtEmisije.Size = New System.Drawing.Size(105, 16)
        Me.txtEmisije.TabIndex = 167
        Me.txtEmisije.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtPrimarna
        '
        Me.txtPrimarna.BackColor = System.Drawing.SystemColors.Window
        Me.txtPrimarna.CheckInput = False
        Me.txtPrimarna.ErrorMessage = ""
        Me.txtPrimarna.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtPrimarna.InputFormat = BravoLor.cTextBox.eInputFormat.SteviloZDecimalko
        Me.txtPrimarna.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtPrimarna.Location = New System.Drawing.Point(189, 306)
        Me.txtPrimarna.MaxLength = 32767
        Me.txtPrimarna.MyBackColor = System.Drawing.Color.White
        Me.txtPrimarna.MyForeColor = System.Drawing.Color.DimGray
        Me.txtPrimarna.MyReadOnly = True
        Me.txtPrimarna.MyText = ""
        Me.txtPrimarna.Name = "txtPrimarna"
        Me.txtPrimarna.SelectOnEnter = True
        Me.txtPrimarna.Size = New System.Drawing.Size(105, 16)
        Me.txtPrimarna.TabIndex = 166
        Me.txtPrimarna.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblEmisije
        '
        Me.lblEmisije.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblEmisije.ForeColor = System.Drawing.Color.DimGray
        Me.lblEmisije.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblEmisije.Location = New System.Drawing.Point(26, 330)
        Me.lblEmisije.Name = "lblEmisije"
        Me.lblEmisije.Size = New System.Drawing.Size(155, 16)
        Me.lblEmisije.TabIndex = 165
        Me.lblEmisije.Text = "Emisije CO2"
        Me.lblEmisije.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblPrimarna
        '
        Me.lblPrimarna.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblPrimarna.ForeColor = System.Drawing.Color.DimGray
        Me.lblPrimarna.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblPrimarna.Location = New System.Drawing.Point(26, 306)
        Me.lblPrimarna.Name = "lblPrimarna"
        Me.lblPrimarna.Size = New System.Drawing.Size(155, 16)
        Me.lblPrimarna.TabIndex = 164
        Me.lblPrimarna.Text = "Primarna energija"
        Me.lblPrimarna.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtSpecificneC02
        '
        Me.txtSpecificneC02.BackColor = System.Drawing.SystemColors.Window
        Me.txtSpecificneC02.CheckInput = False
        Me.txtSpecificneC02.ErrorMessage = ""
        Me.txtSpecificneC02.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtSpecificneC02.InputFormat = BravoLor.cTextBox.eInputFormat.SteviloZDecimalko
        Me.txtSpecificneC02.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtSpecificneC02.Location = New System.Drawing.Point(189, 162)
        Me.txtSpecificneC02.MaxLength = 32767
        Me.txtSpecificneC02.MyBackColor = System.Drawing.Color.White
        Me.txtSpecificneC02.MyForeColor = System.Drawing.Color.DimGray
        Me.txtSpecificneC02.MyReadOnly = True
        Me.txtSpecificneC02.MyText = ""
        Me.txtSpecificneC02.Name = "txtSpecificneC02"
        Me.txtSpecificneC02.SelectOnEnter = True
        Me.txtSpecificneC02.Size = New System.Drawing.Size(105, 16)
        Me.txtSpecificneC02.TabIndex = 163
        Me.txtSpecificneC02.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtFaktorPrimarna
        '
        Me.txtFaktorPrimarna.BackColor = System.Drawing.SystemColors.Window
        Me.txtFaktorPrimarna.CheckInput = False
        Me.txtFaktorPrimarna.ErrorMessage = ""
        Me.txtFaktorPrimarna.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtFaktorPrimarna.InputFormat = BravoLor.cTextBox.eInputFormat.SteviloZDecimalko
        Me.txtFaktorPrimarna.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtFaktorPrimarna.Location = New System.Drawing.Point(189, 138)
        Me.txtFaktorPrimarna.MaxLength = 32767
        Me.txtFaktorPrimarna.MyBackColor = System.Drawing.Color.White
        Me.txtFaktorPrimarna.MyForeColor = System.Drawing.Color.DimGray
        Me.txtFaktorPrimarna.MyReadOnly = True
        Me.txtFaktorPrimarna.MyText = ""
        Me.txtFaktorPrimarna.Name = "txtFaktorPrimarna"
        Me.txtFaktorPrimarna.SelectOnEnter = True
        Me.txtFaktorPrimarna.Size = New System.Drawing.Size(105, 16)
        Me.txtFaktorPrimarna.TabIndex = 162
        Me.txtFaktorPrimarna.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.DimGray
        Me.Label3.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Label3.Location = New System.Drawing.Point(299, 210)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(96, 16)
        Me.Label3.TabIndex = 161
        Me.Label3.Text = "%"
        '
        'txtPretvorjenoT
        '
        Me.txtPretvorjenoT.BackColor = System.Drawing.SystemColors.Window
        Me.txtPretvorjenoT.CheckInput = True
        Me.txtPretvorjenoT.ErrorMessage = "Pretvorjeno v toploto je obvezen podatek"
        Me.txtPretvorjenoT.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtPretvorjenoT.InputFormat = BravoLor.cTextBox.eInputFormat.SteviloBrezDecimalke
        Me.txtPretvorjenoT.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtPretvorjenoT.Location = New System.Drawing.Point(188, 210)
        Me.txtPretvorjenoT.MaxLength = 32767
        Me.txtPretvorjenoT.MyBackColor = System.Drawing.Color.White
        Me.txtPretvorjenoT.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPretvorjenoT.MyReadOnly = False
        Me.txtPretvorjenoT.MyText = ""
        Me.txtPretvorjenoT.Name = "txtPretvorjenoT"
        Me.txtPretvorjenoT.SelectOnEnter = True
        Me.txtPretvorjenoT.Size = New System.Drawing.Size(105, 16)
        Me.txtPretvorjenoT.TabIndex = 160
        Me.txtPretvorjenoT.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblPretvorjenoT
        '
        Me.lblPretvorjenoT.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblPretvorjenoT.ForeColor = System.Drawing.Color.DimGray
        Me.lblPretvorjenoT.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblPretvorjenoT.Location = New System.Drawing.Point(26, 210)
        Me.lblPretvorjenoT.Name = "lblPretvorjenoT"
        Me.lblPretvorjenoT.Size = New System.Drawing.Size(155, 16)
        Me.lblPretvorjenoT.TabIndex = 159
        Me.lblPretvorjenoT.Text = "Pretvorjeno v toploto"
        Me.lblPretvorjenoT.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblEnotaOve
        '
        Me.lblEnotaOve.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblEnotaOve.ForeColor = System.Drawing.Color.DimGray
        Me.lblEnotaOve.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblEnotaOve.Location = New System.Drawing.Point(300, 186)
        Me.lblEnotaOve.Name = "lblEnotaOve"
        Me.lblEnotaOve.Size = New System.Drawing.Size(96, 16)
        Me.lblEnotaOve.TabIndex = 158
        Me.lblEnotaOve.Text = "%"
        '
        'txtDelezOVE
        '
        Me.txtDelezOVE.BackColor = System.Drawing.SystemColors.Window
        Me.txtDelezOVE.CheckInput = False
        Me.txtDelezOVE.ErrorMessage = ""
        Me.txtDelezOVE.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtDelezOVE.InputFormat = BravoLor.cTextBox.eInputFormat.SteviloZDecimalko
        Me.txtDelezOVE.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtDelezOVE.Location = New System.Drawing.Point(189, 186)
        Me.txtDelezOVE.MaxLength = 32767
        Me.txtDelezOVE.MyBackColor = System.Drawing.Color.White
        Me.txtDelezOVE.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDelezOVE.MyReadOnly = True
        Me.txtDelezOVE.MyText = ""
        Me.txtDelezOVE.Name = "txtDelezOVE"
        Me.txtDelezOVE.SelectOnEnter = True
        Me.txtDelezOVE.Size = New System.Drawing.Size(105, 16)
        Me.txtDelezOVE.TabIndex = 157
        Me.txtDelezOVE.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.DimGray
        Me.Label4.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Label4.Location = New System.Drawing.Point(26, 186)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(155, 16)
        Me.Label4.TabIndex = 156
        Me.Label4.Text = "Delež OVE"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblSpecificneCO2
        '
        Me.lblSpecificneCO2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblSpecificneCO2.ForeColor = System.Drawing.Color.DimGray
        Me.lblSpecificneCO2.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblSpecificneCO2.Location = New System.Drawing.Point(26, 162)
        Me.lblSpecificneCO2.Name = "lblSpecificneCO2"
        Me.lblSpecificneCO2.Size = New System.Drawing.Size(155, 16)
        Me.lblSpecificneCO2.TabIndex = 155
        Me.lblSpecificneCO2.Text = "Specifične emisije CO2"
        Me.lblSpecificneCO2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblFaktorPrimarna
        '
        Me.lblFaktorPrimarna.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblFaktorPrimarna.ForeColor = System.Drawing.Color.DimGray
        Me.lblFaktorPrimarna.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblFaktorPrimarna.Location = New System.Drawing.Point(26, 138)
        Me.lblFaktorPrimarna.Name = "lblFaktorPrimarna"
        Me.lblFaktorPrimarna.Size = New System.Drawing.Size(155, 16)
        Me.lblFaktorPrimarna.TabIndex = 154
        Me.lblFaktorPrimarna.Text = "Faktor primarne energije"
        Me.lblFaktorPrimarna.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblEnotaKurilnost
        '
        Me.lblEnotaKurilnost.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblEnotaKurilnost.ForeColor = System.Drawing.Color.DimGray
        Me.lblEnotaKurilnost.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblEnotaKurilnost.Location = New System.Drawing.Point(300, 116)
        Me.lblEnotaKurilnost.Name = "lblEnotaKurilnost"
        Me.lblEnotaKurilnost.Size = New System.Drawing.Size(96, 16)
        Me.lblEnotaKurilnost.TabIndex = 153
        Me.lblEnotaKurilnost.Text = "EnotaKurilnost"
        '
        'txtKurilnost
        '
        Me.txtKurilnost.BackColor = System.Drawing.SystemColors.Window
        Me.txtKurilnost.CheckInput = False
        Me.txtKurilnost.ErrorMessage = ""
        Me.txtKurilnost.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtKurilnost.InputFormat = BravoLor.cTextBox.eInputFormat.SteviloZDecimalko
        Me.txtKurilnost.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtKurilnost.Location = New System.Drawing.Point(189, 114)
        Me.txtKurilnost.MaxLength = 32767
        Me.txtKurilnost.MyBackColor = System.Drawing.Color.White
        Me.txtKurilnost.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtKurilnost.MyReadOnly = True
        Me.txtKurilnost.MyText = ""
        Me.txtKurilnost.Name = "txtKurilnost"
        Me.txtKurilnost.SelectOnEnter = True
        Me.txtKurilnost.Size = New System.Drawing.Size(105, 16)
        Me.txtKurilnost.TabIndex = 152
        Me.txtKurilnost.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblKurilnost
        '
        Me.lblKurilnost.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblKurilnost.ForeColor = System.Drawing.Color.DimGray
        Me.lblKurilnost.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblKurilnost.Location = New System.Drawing.Point(26, 116)
        Me.lblKurilnost.Name = "lblKurilnost"
        Me.lblKurilnost.Size = New System.Drawing.Size(155, 16)
        Me.lblKurilnost.TabIndex = 151
        Me.lblKurilnost.Text = "Zgorevalna toplota"
        Me.lblKurilnost.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblEnota3
        '
        Me.lblEnota3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblEnota3.ForeColor = System.Drawing.Color.DimGray
        Me.lblEnota3.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblEnota3.Location = New System.Drawing.Point(300, 90)
        Me.lblEnota3.Name = "lblEnota3"
        Me.lblEnota3.Size = New System.Drawing.Size(69, 16)
        Me.lblEnota3.TabIndex = 150
        Me.lblEnota3.Text = "Enota3"
        '
        'txtLeto3
        '
        Me.txtLeto3.BackColor = System.Drawing.SystemColors.Window
        Me.txtLeto3.CheckInput = False
        Me.txtLeto3.ErrorMessage = "Količina energenta je obvezno polje"
        Me.txtLeto3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtLeto3.InputFormat = BravoLor.cTextBox.eInputFormat.SteviloZDecimalko
        Me.txtLeto3.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtLeto3.Location = New System.Drawing.Point(189, 90)
        Me.txtLeto3.MaxLength = 32767
        Me.txtLeto3.MyBackColor = System.Drawing.Color.White
        Me.txtLeto3.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtLeto3.MyReadOnly = False
        Me.txtLeto3.MyText = ""
        Me.txtLeto3.Name = "txtLeto3"
        Me.txtLeto3.SelectOnEnter = True
        Me.txtLeto3.Size = New System.Drawing.Size(105, 16)
        Me.txtLeto3.TabIndex = 149
        Me.txtLeto3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblLeto3
        '
        Me.lblLeto3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblLeto3.ForeColor = System.Drawing.Color.DimGray
        Me.lblLeto3.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblLeto3.Location = New System.Drawing.Point(26, 90)
        Me.lblLeto3.Name = "lblLeto3"
        Me.lblLeto3.Size = New System.Drawing.Size(155, 16)
        Me.lblLeto3.TabIndex = 148
        Me.lblLeto3.Text = "Leto3"
        Me.lblLeto3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblEnota2
        '
        Me.lblEnota2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblEnota2.ForeColor = System.Drawing.Color.DimGray
        Me.lblEnota2.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblEnota2.Location = New System.Drawing.Point(300, 66)
        Me.lblEnota2.Name = "lblEnota2"
        Me.lblEnota2.Size = New System.Drawing.Size(69, 16)
        Me.lblEnota2.TabIndex = 147
        Me.lblEnota2.Text = "Enota2"
        '
        'txtLeto2
        '
        Me.txtLeto2.BackColor = System.Drawing.SystemColors.Window
        Me.txtLeto2.CheckInput = False
        Me.txtLeto2.ErrorMessage = "Količina energenta je obvezno polje"
        Me.txtLeto2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtLeto2.InputFormat = BravoLor.cTextBox.eInputFormat.SteviloZDecimalko
        Me.txtLeto2.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtLeto2.Location = New System.Drawing.Point(189, 66)
        Me.txtLeto2.MaxLength = 32767
        Me.txtLeto2.MyBackColor = System.Drawing.Color.White
        Me.txtLeto2.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtLeto2.MyReadOnly = False
        Me.txtLeto2.MyText = ""
        Me.txtLeto2.Name = "txtLeto2"
        Me.txtLeto2.SelectOnEnter = True
        Me.txtLeto2.Size = New System.Drawing.Size(105, 16)
        Me.txtLeto2.TabIndex = 146
        Me.txtLeto2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblEnota1
        '
        Me.lblEnota1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblEnota1.ForeColor = System.Drawing.Color.DimGray
        Me.lblEnota1.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblEnota1.Location = New System.Drawing.Point(300, 42)
        Me.lblEnota1.Name = "lblEnota1"
        Me.lblEnota1.Size = New System.Drawing.Size(69, 16)
        Me.lblEnota1.TabIndex = 145
        Me.lblEnota1.Text = "Enota1"
        '
        'lblLeto2
        '
        Me.lblLeto2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblLeto2.ForeColor = System.Drawing.Color.DimGray
        Me.lblLeto2.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblLeto2.Location = New System.Drawing.Point(26, 66)
        Me.lblLeto2.Name = "lblLeto2"
        Me.lblLeto2.Size = New System.Drawing.Size(155, 16)
        Me.lblLeto2.TabIndex = 144
        Me.lblLeto2.Text = "Leto2"
        Me.lblLeto2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtLeto1
        '
        Me.txtLeto1.BackColor = System.Drawing.SystemColors.Window
        Me.txtLeto1.CheckInput = True
        Me.txtLeto1.ErrorMessage = "Količina energenta je obvezno polje"
        Me.txtLeto1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtLeto1.InputFormat = BravoLor.cTextBox.eInputFormat.SteviloZDecimalko
        Me.txtLeto1.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtLeto1.Location = New System.Drawing.Point(189, 42)
        Me.txtLeto1.MaxLength = 32767
        Me.txtLeto1.MyBackColor = System.Drawing.Color.White
        Me.txtLeto1.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtLeto1.MyReadOnly = False
        Me.txtLeto1.MyText = ""
        Me.txtLeto1.Name = "txtLeto1"
        Me.txtLeto1.SelectOnEnter = True
        Me.txtLeto1.Size = New System.Drawing.Size(105, 16)
        Me.txtLeto1.TabIndex = 140
        Me.txtLeto1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblLeto1
        '
        Me.lblLeto1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblLeto1.ForeColor = System.Drawing.Color.DimGray
        Me.lblLeto1.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblLeto1.Location = New System.Drawing.Point(26, 42)
        Me.lblLeto1.Name = "lblLeto1"
        Me.lblLeto1.Size = New System.Drawing.Size(155, 16)
        Me.lblLeto1.TabIndex = 141
        Me.lblLeto1.Text = "Leto1"
        Me.lblLeto1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.pnlVnos)
        Me.Panel1.Controls.Add(Me.btnPreklici)
        Me.Panel1.Controls.Add(Me.btnPotrdi)
        Me.Panel1.Controls.Add(Me.lblNaslov)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(628, 437)
        Me.Panel1.TabIndex = 1
        '
        'btnPreklici
        '
        Me.btnPreklici.BackColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.btnPreklici.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnPreklici.FlatAppearance.BorderSize = 0
        Me.btnPreklici.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPreklici.ForeColor = System.Drawing.Color.White
        Me.btnPreklici.Location = New System.Drawing.Point(320, 404)
        Me.btnPreklici.Name = "btnPreklici"
        Me.btnPreklici.Size = New System.Drawing.Size(66, 20)
        Me.btnPreklici.TabIndex = 55
        Me.btnPreklici.Text = "Prekliči"
        Me.btnPreklici.UseVisualStyleBackColor = False
        '
        'btnPotrdi
        '
        Me.btnPotrdi.BackColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.btnPotrdi.FlatAppearance.BorderSize = 0
        Me.btnPotrdi.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPotrdi.ForeColor = System.Drawing.Color.White
        Me.btnPotrdi.Location = New System.Drawing.Point(247, 404)
        Me.btnPotrdi.Name = "btnPotrdi"
        Me.btnPotrdi.Size = New System.Drawing.Size(66, 20)
        Me.btnPotrdi.TabIndex = 54
        Me.btnPotrdi.Text = "Potrdi"
        Me.btnPotrdi.UseVisualStyleBackColor = False
        '
        'lblNaslov
        '
        Me.lblNaslov.BackColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.lblNaslov.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblNaslov.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblNaslov.ForeColor = System.Drawing.Color.White
        Me.lblNaslov.Location = New System.Drawing.Point(0, 0)
        Me.lblNaslov.Name = "lblNaslov"
        Me.lblNaslov.Size = New System.Drawing.Size(626, 23)
        Me.lblNaslov.TabIndex = 53
        Me.lblNaslov.Text = "Količina porabljenega energenta"
        Me.lblNaslov.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblEnotaSpecC02
        '
        Me.lblEnotaSpecC02.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblEnotaSpecC02.ForeColor = System.Drawing.Color.DimGray
        Me.lblEnotaSpecC02.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblEnotaSpecC02.Location = New System.Drawing.Point(299, 162)
        Me.lblEnotaSpecC02.Name = "lblEnotaSpecC02"
        Me.lblEnotaSpecC02.Size = New System.Drawing.Size(96, 16)
        Me.lblEnotaSpecC02.TabIndex = 179
        Me.lblEnotaSpecC02.Text = "kg/kWh"
        '
        'frmEnergentSO
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.btnPreklici
        Me.ClientSize = New System.Drawing.Size(628, 437)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmEnergentSO"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Energent"
        Me.pnlVnos.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
