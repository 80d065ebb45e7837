<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class wizTPKUpdate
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(wizTPKUpdate))
        Me.tTipBtn = New System.Windows.Forms.ToolTip(Me.components)
        Me.GradientPanel1 = New Syncfusion.Windows.Forms.Tools.GradientPanel()
        Me.btnPreklici = New System.Windows.Forms.Button()
        Me.btnNaprej = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.FlowLayout1 = New Syncfusion.Windows.Forms.Tools.FlowLayout(Me.components)
        Me.pnlPodatki = New Syncfusion.Windows.Forms.Tools.GradientPanel()
        Me.pnlInput = New System.Windows.Forms.Panel()
        Me.pickIzolacija = New Syncfusion.Windows.Forms.ButtonAdv()
        Me.lblenota = New System.Windows.Forms.Label()
        Me.pickDebelina = New Syncfusion.Windows.Forms.ButtonAdv()
        Me.GradientPanel2 = New Syncfusion.Windows.Forms.Tools.GradientPanel()
        Me.lblPlocevinaZ = New System.Windows.Forms.Label()
        Me.txtIzolacijaDsp = New BravoLor.cTextBox()
        Me.pickPlocevinaZ = New Syncfusion.Windows.Forms.ButtonAdv()
        Me.txtPlocevinaZ = New BravoLor.cTextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblPlocevinaN = New System.Windows.Forms.Label()
        Me.pickPlocevinaN = New Syncfusion.Windows.Forms.ButtonAdv()
        Me.txtPlocevinaN = New BravoLor.cTextBox()
        Me.lblDebelina = New System.Windows.Forms.Label()
        Me.txtDebelina = New BravoLor.cTextBox()
        Me.lblVrsta = New System.Windows.Forms.Label()
        Me.txtIzolacija = New BravoLor.cTextBox()
        Me.pnlLogo = New System.Windows.Forms.Panel()
        Me.pnlslika = New System.Windows.Forms.Panel()
        CType(Me.GradientPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GradientPanel1.SuspendLayout()
        CType(Me.FlowLayout1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnlPodatki, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlPodatki.SuspendLayout()
        Me.pnlInput.SuspendLayout()
        CType(Me.GradientPanel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GradientPanel2.SuspendLayout()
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
        Me.GradientPanel1.Location = New System.Drawing.Point(0, 355)
        Me.GradientPanel1.Name = "GradientPanel1"
        Me.GradientPanel1.Size = New System.Drawing.Size(371, 39)
        Me.GradientPanel1.TabIndex = 9
        '
        'btnPreklici
        '
        Me.btnPreklici.BackColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.btnPreklici.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnPreklici.FlatAppearance.BorderSize = 0
        Me.btnPreklici.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPreklici.ForeColor = System.Drawing.Color.White
        Me.btnPreklici.Location = New System.Drawing.Point(293, 8)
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
        Me.btnNaprej.Location = New System.Drawing.Point(212, 8)
        Me.btnNaprej.Name = "btnNaprej"
        Me.btnNaprej.Size = New System.Drawing.Size(75, 23)
        Me.btnNaprej.TabIndex = 0
        Me.btnNaprej.Text = "Popravi"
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
        'FlowLayout1
        '
        Me.FlowLayout1.Alignment = Syncfusion.Windows.Forms.Tools.FlowAlignment.Center
        Me.FlowLayout1.BottomMargin = 5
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
        Me.pnlPodatki.Controls.Add(Me.pnlLogo)
        Me.pnlPodatki.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlPodatki.Location = New System.Drawing.Point(0, 0)
        Me.pnlPodatki.Name = "pnlPodatki"
        Me.pnlPodatki.Size = New System.Drawing.Size(371, 355)
        Me.pnlPodatki.TabIndex = 12
        '
        'pnlInput
        '
        Me.pnlInput.Controls.Add(Me.pickIzolacija)
        Me.pnlInput.Controls.Add(Me.lblenota)
        Me.pnlInput.Controls.Add(Me.pickDebelina)
        Me.pnlInput.Controls.Add(Me.GradientPanel2)
        Me.pnlInput.Controls.Add(Me.lblDebelina)
        Me.pnlInput.Controls.Add(Me.txtDebelina)
        Me.pnlInput.Controls.Add(Me.lblVrsta)
        Me.pnlInput.Controls.Add(Me.txtIzolacija)
        Me.pnlInput.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlInput.Location = New System.Drawing.Point(0, 93)
        Me.pnlInput.Name = "pnlInput"
        Me.pnlInput.Size = New System.Drawing.Size(369, 260)
        Me.pnlInput.TabIndex = 129
        '
        'pickIzolacija
        '
        Me.pickIzolacija.Appearance = Syncfusion.Windows.Forms.ButtonAppearance.Metro
        Me.pickIzolacija.BorderStyleAdv = Syncfusion.Windows.Forms.ButtonAdvBorderStyle.Metro
        Me.pickIzolacija.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.pickIzolacija.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Silver
        Me.pickIzolacija.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.pickIzolacija.Image = CType(resources.GetObject("pickIzolacija.Image"), System.Drawing.Image)
        Me.pickIzolacija.Location = New System.Drawing.Point(335, 36)
        Me.pickIzolacija.Name = "pickIzolacija"
        Me.pickIzolacija.Size = New System.Drawing.Size(15, 15)
        Me.pickIzolacija.TabIndex = 122
        '
        'lblenota
        '
        Me.lblenota.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblenota.ForeColor = System.Drawing.Color.DimGray
        Me.lblenota.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblenota.Location = New System.Drawing.Point(192, 12)
        Me.lblenota.Name = "lblenota"
        Me.lblenota.Size = New System.Drawing.Size(34, 16)
        Me.lblenota.TabIndex = 129
        Me.lblenota.Text = "mm"
        '
        'pickDebelina
        '
        Me.pickDebelina.Appearance = Syncfusion.Windows.Forms.ButtonAppearance.Metro
        Me.pickDebelina.BorderStyleAdv = Syncfusion.Windows.Forms.ButtonAdvBorderStyle.Metro
        Me.pickDebelina.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.pickDebelina.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Silver
        Me.pickDebelina.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.pickDebelina.Image = CType(resources.GetObject("pickDebelina.Image"), System.Drawing.Image)
        Me.pickDebelina.Location = New System.Drawing.Point(175, 11)
        Me.pickDebelina.Name = "pickDebelina"
        Me.pickDebelina.Size = New System.Drawing.Size(15, 15)
        Me.pickDebelina.TabIndex = 118
        '
        'GradientPanel2
        '
        Me.GradientPanel2.BorderColor = System.Drawing.Color.DimGray
        Me.GradientPanel2.BorderSides = System.Windows.Forms.Border3DSide.Top
        Me.GradientPanel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.GradientPanel2.Controls.Add(Me.lblPlocevinaZ)
        Me.GradientPanel2.Controls.Add(Me.txtIzolacijaDsp)
        Me.GradientPanel2.Controls.Add(Me.pickPlocevinaZ)
        Me.GradientPanel2.Controls.Add(Me.txtPlocevinaZ)
        Me.GradientPanel2.Controls.Add(Me.Label4)
        Me.GradientPanel2.Controls.Add(Me.lblPlocevinaN)
        Me.GradientPanel2.Controls.Add(Me.pickPlocevinaN)
        Me.GradientPanel2.Controls.Add(Me.txtPlocevinaN)
        Me.GradientPanel2.Location = New System.Drawing.Point(0, 58)
        Me.GradientPanel2.Name = "GradientPanel2"
        Me.GradientPanel2.Size = New System.Drawing.Size(358, 109)
        Me.GradientPanel2.TabIndex = 128
        '
        'lblPlocevinaZ
        '
        Me.lblPlocevinaZ.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblPlocevinaZ.ForeColor = System.Drawing.Color.DimGray
        Me.lblPlocevinaZ.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblPlocevinaZ.Location = New System.Drawing.Point(5, 58)
        Me.lblPlocevinaZ.Name = "lblPlocevinaZ"
        Me.lblPlocevinaZ.Size = New System.Drawing.Size(105, 16)
        Me.lblPlocevinaZ.TabIndex = 136
        Me.lblPlocevinaZ.Text = "Pločevina zunaj"
        Me.lblPlocevinaZ.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtIzolacijaDsp
        '
        Me.txtIzolacijaDsp.BackColor = System.Drawing.SystemColors.Window
        Me.txtIzolacijaDsp.CheckInput = True
        Me.txtIzolacijaDsp.ErrorMessage = "Material je obvezno vnosno polje"
        Me.txtIzolacijaDsp.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtIzolacijaDsp.InputFormat = BravoLor.cTextBox.eInputFormat.Niz
        Me.txtIzolacijaDsp.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtIzolacijaDsp.Location = New System.Drawing.Point(120, 34)
        Me.txtIzolacijaDsp.MaxLength = 32767
        Me.txtIzolacijaDsp.MyBackColor = System.Drawing.Color.White
        Me.txtIzolacijaDsp.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtIzolacijaDsp.MyReadOnly = True
        Me.txtIzolacijaDsp.MyText = ""
        Me.txtIzolacijaDsp.Name = "txtIzolacijaDsp"
        Me.txtIzolacijaDsp.SelectOnEnter = False
        Me.txtIzolacijaDsp.Size = New System.Drawing.Size(230, 16)
        Me.txtIzolacijaDsp.TabIndex = 130
        Me.txtIzolacijaDsp.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'pickPlocevinaZ
        '
        Me.pickPlocevinaZ.Appearance = Syncfusion.Windows.Forms.ButtonAppearance.Metro
        Me.pickPlocevinaZ.BorderStyleAdv = Syncfusion.Windows.Forms.ButtonAdvBorderStyle.Metro
        Me.pickPlocevinaZ.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.pickPlocevinaZ.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Silver
        Me.pickPlocevinaZ.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.pickPlocevinaZ.Image = CType(resources.GetObject("pickPlocevinaZ.Image"), System.Drawing.Image)
        Me.pickPlocevinaZ.Location = New System.Drawing.Point(335, 56)
        Me.pickPlocevinaZ.Name = "pickPlocevinaZ"
        Me.pickPlocevinaZ.Size = New System.Drawing.Size(15, 15)
        Me.pickPlocevinaZ.TabIndex = 135
        '
        'txtPlocevinaZ
        '
        Me.txtPlocevinaZ.BackColor = System.Drawing.SystemColors.Window
        Me.txtPlocevinaZ.CheckInput = True
        Me.txtPlocevinaZ.ErrorMessage = "Material je obvezno vnosno polje"
        Me.txtPlocevinaZ.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtPlocevinaZ.InputFormat = BravoLor.cTextBox.eInputFormat.Niz
        Me.txtPlocevinaZ.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtPlocevinaZ.Location = New System.Drawing.Point(120, 58)
        Me.txtPlocevinaZ.MaxLength = 32767
        Me.txtPlocevinaZ.MyBackColor = System.Drawing.Color.White
        Me.txtPlocevinaZ.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPlocevinaZ.MyReadOnly = True
        Me.txtPlocevinaZ.MyText = ""
        Me.txtPlocevinaZ.Name = "txtPlocevinaZ"
        Me.txtPlocevinaZ.SelectOnEnter = False
        Me.txtPlocevinaZ.Size = New System.Drawing.Size(230, 16)
        Me.txtPlocevinaZ.TabIndex = 133
        Me.txtPlocevinaZ.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.DimGray
        Me.Label4.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Label4.Location = New System.Drawing.Point(5, 34)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(106, 16)
        Me.Label4.TabIndex = 132
        Me.Label4.Text = "Toplotna izolacija"
        '
        'lblPlocevinaN
        '
        Me.lblPlocevinaN.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblPlocevinaN.ForeColor = System.Drawing.Color.DimGray
        Me.lblPlocevinaN.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblPlocevinaN.Location = New System.Drawing.Point(5, 10)
        Me.lblPlocevinaN.Name = "lblPlocevinaN"
        Me.lblPlocevinaN.Size = New System.Drawing.Size(105, 16)
        Me.lblPlocevinaN.TabIndex = 128
        Me.lblPlocevinaN.Text = "Pločevina znotraj"
        Me.lblPlocevinaN.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pickPlocevinaN
        '
        Me.pickPlocevinaN.Appearance = Syncfusion.Windows.Forms.ButtonAppearance.Metro
        Me.pickPlocevinaN.BorderStyleAdv = Syncfusion.Windows.Forms.ButtonAdvBorderStyle.Metro
        Me.pickPlocevinaN.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.pickPlocevinaN.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Silver
        Me.pickPlocevinaN.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.pickPlocevinaN.Image = CType(resources.GetObject("pickPlocevinaN.Image"), System.Drawing.Image)
        Me.pickPlocevinaN.Location = New System.Drawing.Point(335, 8)
        Me.pickPlocevinaN.Name = "pickPlocevinaN"
        Me.pickPlocevinaN.Size = New System.Drawing.Size(15, 15)
        Me.pickPlocevinaN.TabIndex = 121
        '
        'txtPlocevinaN
        '
        Me.txtPlocevinaN.BackColor = System.Drawing.SystemColors.Window
        Me.txtPlocevinaN.CheckInput = True
        Me.txtPlocevinaN.ErrorMessage = "Material je obvezno vnosno polje"
        Me.txtPlocevinaN.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtPlocevinaN.InputFormat = BravoLor.cTextBox.eInputFormat.Niz
        Me.txtPlocevinaN.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtPlocevinaN.Location = New System.Drawing.Point(120, 10)
        Me.txtPlocevinaN.MaxLength = 32767
        Me.txtPlocevinaN.MyBackColor = System.Drawing.Color.White
        Me.txtPlocevinaN.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPlocevinaN.MyReadOnly = True
        Me.txtPlocevinaN.MyText = ""
        Me.txtPlocevinaN.Name = "txtPlocevinaN"
        Me.txtPlocevinaN.SelectOnEnter = False
        Me.txtPlocevinaN.Size = New System.Drawing.Size(230, 16)
        Me.txtPlocevinaN.TabIndex = 119
        Me.txtPlocevinaN.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'lblDebelina
        '
        Me.lblDebelina.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblDebelina.ForeColor = System.Drawing.Color.DimGray
        Me.lblDebelina.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblDebelina.Location = New System.Drawing.Point(5, 12)
        Me.lblDebelina.Name = "lblDebelina"
        Me.lblDebelina.Size = New System.Drawing.Size(114, 16)
        Me.lblDebelina.TabIndex = 117
        Me.lblDebelina.Text = "Debelina elementa"
        '
        'txtDebelina
        '
        Me.txtDebelina.BackColor = System.Drawing.SystemColors.Window
        Me.txtDebelina.CheckInput = True
        Me.txtDebelina.ErrorMessage = "Material je obvezno vnosno polje"
        Me.txtDebelina.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtDebelina.InputFormat = BravoLor.cTextBox.eInputFormat.Niz
        Me.txtDebelina.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtDebelina.Location = New System.Drawing.Point(120, 12)
        Me.txtDebelina.MaxLength = 32767
        Me.txtDebelina.MyBackColor = System.Drawing.Color.White
        Me.txtDebelina.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDebelina.MyReadOnly = True
        Me.txtDebelina.MyText = ""
        Me.txtDebelina.Name = "txtDebelina"
        Me.txtDebelina.SelectOnEnter = False
        Me.txtDebelina.Size = New System.Drawing.Size(69, 16)
        Me.txtDebelina.TabIndex = 116
        Me.txtDebelina.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'lblVrsta
        '
        Me.lblVrsta.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblVrsta.ForeColor = System.Drawing.Color.DimGray
        Me.lblVrsta.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblVrsta.Location = New System.Drawing.Point(5, 36)
        Me.lblVrsta.Name = "lblVrsta"
        Me.lblVrsta.Size = New System.Drawing.Size(114, 16)
        Me.lblVrsta.TabIndex = 127
        Me.lblVrsta.Text = "Vrsta elementa"
        '
        'txtIzolacija
        '
        Me.txtIzolacija.BackColor = System.Drawing.SystemColors.Window
        Me.txtIzolacija.CheckInput = True
        Me.txtIzolacija.ErrorMessage = "Material je obvezno vnosno polje"
        Me.txtIzolacija.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtIzolacija.InputFormat = BravoLor.cTextBox.eInputFormat.Niz
        Me.txtIzolacija.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtIzolacija.Location = New System.Drawing.Point(120, 36)
        Me.txtIzolacija.MaxLength = 32767
        Me.txtIzolacija.MyBackColor = System.Drawing.Color.White
        Me.txtIzolacija.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtIzolacija.MyReadOnly = True
        Me.txtIzolacija.MyText = ""
        Me.txtIzolacija.Name = "txtIzolacija"
        Me.txtIzolacija.SelectOnEnter = False
        Me.txtIzolacija.Size = New System.Drawing.Size(230, 16)
        Me.txtIzolacija.TabIndex = 123
        Me.txtIzolacija.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'pnlLogo
        '
        Me.pnlLogo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.pnlLogo.Controls.Add(Me.pnlslika)
        Me.pnlLogo.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlLogo.Location = New System.Drawing.Point(0, 0)
        Me.pnlLogo.Name = "pnlLogo"
        Me.pnlLogo.Size = New System.Drawing.Size(369, 93)
        Me.pnlLogo.TabIndex = 125
        '
        'pnlslika
        '
        Me.pnlslika.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.pnlslika.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlslika.Location = New System.Drawing.Point(0, 0)
        Me.pnlslika.Name = "pnlslika"
        Me.pnlslika.Size = New System.Drawing.Size(369, 53)
        Me.pnlslika.TabIndex = 0
        '
        'wizTPKUpdate
        '
        Me.AcceptButton = Me.btnNaprej
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(371, 394)
        Me.ControlBox = False
        Me.Controls.Add(Me.pnlPodatki)
        Me.Controls.Add(Me.GradientPanel1)
        Me.Controls.Add(Me.Label2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "wizTPKUpdate"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Popravki Qbiss One panela"
        CType(Me.GradientPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GradientPanel1.ResumeLayout(False)
        CType(Me.FlowLayout1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnlPodatki, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlPodatki.ResumeLayout(False)
        Me.pnlInput.ResumeLayout(False)
        CType(Me.GradientPanel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GradientPanel2.ResumeLayout(False)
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
    Friend WithEvents pickDebelina As Syncfusion.Windows.Forms.ButtonAdv
    Friend WithEvents txtDebelina As BravoLor.cTextBox
    Friend WithEvents pickPlocevinaN As Syncfusion.Windows.Forms.ButtonAdv
    Friend WithEvents txtPlocevinaN As BravoLor.cTextBox
    Friend WithEvents pickIzolacija As Syncfusion.Windows.Forms.ButtonAdv
    Friend WithEvents txtIzolacija As BravoLor.cTextBox
    Friend WithEvents pnlLogo As System.Windows.Forms.Panel
    Friend WithEvents lblVrsta As System.Windows.Forms.Label
    Friend WithEvents GradientPanel2 As Syncfusion.Windows.Forms.Tools.GradientPanel
    Friend WithEvents lblPlocevinaN As System.Windows.Forms.Label
    Friend WithEvents lblPlocevinaZ As System.Windows.Forms.Label
    Friend WithEvents pickPlocevinaZ As Syncfusion.Windows.Forms.ButtonAdv
    Friend WithEvents txtPlocevinaZ As BravoLor.cTextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lblDebelina As System.Windows.Forms.Label
    Friend WithEvents pnlInput As System.Windows.Forms.Panel
    Friend WithEvents pnlslika As System.Windows.Forms.Panel
    Friend WithEvents lblenota As System.Windows.Forms.Label
    Friend WithEvents txtIzolacijaDsp As BravoLor.cTextBox
End Class
