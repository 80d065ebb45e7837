<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class cGTVOnly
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(cGTVOnly))
        Me.lblNaziv = New System.Windows.Forms.Label()
        Me.lblVirEnergije = New System.Windows.Forms.Label()
        Me.lblVrsta = New System.Windows.Forms.Label()
        Me.pickCasDelovanja = New Syncfusion.Windows.Forms.ButtonAdv()
        Me.pickVrsta = New Syncfusion.Windows.Forms.ButtonAdv()
        Me.pickVir = New Syncfusion.Windows.Forms.ButtonAdv()
        Me.pnlSub = New System.Windows.Forms.Panel()
        Me.cbavtomaticnoDelovanje = New System.Windows.Forms.CheckBox()
        Me.txtVrsta = New cTextBox()
        Me.txtVir = New cTextBox()
        Me.txtNaziv = New cTextBox()
        Me.SuspendLayout()
        '
        'lblNaziv
        '
        Me.lblNaziv.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblNaziv.ForeColor = System.Drawing.Color.DimGray
        Me.lblNaziv.Location = New System.Drawing.Point(8, 16)
        Me.lblNaziv.Name = "lblNaziv"
        Me.lblNaziv.Size = New System.Drawing.Size(120, 16)
        Me.lblNaziv.TabIndex = 67
        Me.lblNaziv.Text = "Naziv"
        Me.lblNaziv.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblVirEnergije
        '
        Me.lblVirEnergije.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblVirEnergije.ForeColor = System.Drawing.Color.DimGray
        Me.lblVirEnergije.Location = New System.Drawing.Point(8, 40)
        Me.lblVirEnergije.Name = "lblVirEnergije"
        Me.lblVirEnergije.Size = New System.Drawing.Size(120, 16)
        Me.lblVirEnergije.TabIndex = 79
        Me.lblVirEnergije.Text = "Vir energije"
        Me.lblVirEnergije.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblVrsta
        '
        Me.lblVrsta.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblVrsta.ForeColor = System.Drawing.Color.DimGray
        Me.lblVrsta.Location = New System.Drawing.Point(7, 64)
        Me.lblVrsta.Name = "lblVrsta"
        Me.lblVrsta.Size = New System.Drawing.Size(120, 16)
        Me.lblVrsta.TabIndex = 80
        Me.lblVrsta.Text = "Vrsta generatorja"
        Me.lblVrsta.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'pickCasDelovanja
        '
        Me.pickCasDelovanja.Appearance = Syncfusion.Windows.Forms.ButtonAppearance.ThemesOffice2007
        Me.pickCasDelovanja.BorderStyleAdv = Syncfusion.Windows.Forms.ButtonAdvBorderStyle.None
        Me.pickCasDelovanja.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.pickCasDelovanja.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.pickCasDelovanja.Image = CType(resources.GetObject("pickCasDelovanja.Image"), System.Drawing.Image)
        Me.pickCasDelovanja.Location = New System.Drawing.Point(261, 85)
        Me.pickCasDelovanja.Name = "pickCasDelovanja"
        Me.pickCasDelovanja.Size = New System.Drawing.Size(21, 21)
        Me.pickCasDelovanja.TabIndex = 120
        Me.pickCasDelovanja.Visible = False
        '
        'pickVrsta
        '
        Me.pickVrsta.Appearance = Syncfusion.Windows.Forms.ButtonAppearance.ThemesOffice2007
        Me.pickVrsta.BorderStyleAdv = Syncfusion.Windows.Forms.ButtonAdvBorderStyle.None
        Me.pickVrsta.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.pickVrsta.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.pickVrsta.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.pickVrsta.Image = CType(resources.GetObject("pickVrsta.Image"), System.Drawing.Image)
        Me.pickVrsta.Location = New System.Drawing.Point(505, 62)
        Me.pickVrsta.Name = "pickVrsta"
        Me.pickVrsta.Size = New System.Drawing.Size(15, 15)
        Me.pickVrsta.TabIndex = 82
        Me.pickVrsta.UseVisualStyle = False
        Me.pickVrsta.Visible = False
        '
        'pickVir
        '
        Me.pickVir.Appearance = Syncfusion.Windows.Forms.ButtonAppearance.ThemesOffice2007
        Me.pickVir.BorderStyleAdv = Syncfusion.Windows.Forms.ButtonAdvBorderStyle.None
        Me.pickVir.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.pickVir.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.pickVir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.pickVir.Image = CType(resources.GetObject("pickVir.Image"), System.Drawing.Image)
        Me.pickVir.Location = New System.Drawing.Point(505, 38)
        Me.pickVir.Name = "pickVir"
        Me.pickVir.Size = New System.Drawing.Size(15, 15)
        Me.pickVir.TabIndex = 77
        Me.pickVir.UseVisualStyle = False
        Me.pickVir.Visible = False
        '
        'pnlSub
        '
        Me.pnlSub.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlSub.Location = New System.Drawing.Point(0, 112)
        Me.pnlSub.Name = "pnlSub"
        Me.pnlSub.Size = New System.Drawing.Size(544, 380)
        Me.pnlSub.TabIndex = 121
        '
        'cbavtomaticnoDelovanje
        '
        Me.cbavtomaticnoDelovanje.AutoSize = True
        Me.cbavtomaticnoDelovanje.Location = New System.Drawing.Point(22, 86)
        Me.cbavtomaticnoDelovanje.Name = "cbavtomaticnoDelovanje"
        Me.cbavtomaticnoDelovanje.Size = New System.Drawing.Size(232, 17)
        Me.cbavtomaticnoDelovanje.TabIndex = 122
        Me.cbavtomaticnoDelovanje.Text = "Samodejno razmerje delovanja generatorjev"
        Me.cbavtomaticnoDelovanje.UseVisualStyleBackColor = True
        '
        'txtVrsta
        '
        Me.txtVrsta.BackColor = System.Drawing.SystemColors.Window
        Me.txtVrsta.CheckInput = True
        Me.txtVrsta.Enabled = False
        Me.txtVrsta.ErrorMessage = "Cona je obvezno vnosno polje"
        Me.txtVrsta.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtVrsta.InputFormat = cTextBox.eInputFormat.Niz
        Me.txtVrsta.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtVrsta.Location = New System.Drawing.Point(136, 64)
        Me.txtVrsta.MaxLength = 50
        Me.txtVrsta.MyBackColor = System.Drawing.SystemColors.Window
        Me.txtVrsta.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtVrsta.MyReadOnly = True
        Me.txtVrsta.MyText = ""
        Me.txtVrsta.Name = "txtVrsta"
        Me.txtVrsta.SelectOnEnter = False
        Me.txtVrsta.Size = New System.Drawing.Size(384, 16)
        Me.txtVrsta.TabIndex = 81
        Me.txtVrsta.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'txtVir
        '
        Me.txtVir.BackColor = System.Drawing.SystemColors.Window
        Me.txtVir.CheckInput = True
        Me.txtVir.Enabled = False
        Me.txtVir.ErrorMessage = "Cona je obvezno vnosno polje"
        Me.txtVir.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtVir.InputFormat = cTextBox.eInputFormat.Niz
        Me.txtVir.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtVir.Location = New System.Drawing.Point(136, 40)
        Me.txtVir.MaxLength = 50
        Me.txtVir.MyBackColor = System.Drawing.SystemColors.Window
        Me.txtVir.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtVir.MyReadOnly = True
        Me.txtVir.MyText = ""
        Me.txtVir.Name = "txtVir"
        Me.txtVir.SelectOnEnter = False
        Me.txtVir.Size = New System.Drawing.Size(384, 16)
        Me.txtVir.TabIndex = 78
        Me.txtVir.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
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
        Me.txtNaziv.Location = New System.Drawing.Point(136, 16)
        Me.txtNaziv.MaxLength = 50
        Me.txtNaziv.MyBackColor = System.Drawing.SystemColors.Window
        Me.txtNaziv.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNaziv.MyReadOnly = False
        Me.txtNaziv.MyText = ""
        Me.txtNaziv.Name = "txtNaziv"
        Me.txtNaziv.SelectOnEnter = False
        Me.txtNaziv.Size = New System.Drawing.Size(384, 16)
        Me.txtNaziv.TabIndex = 52
        Me.txtNaziv.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'cGTVOnly
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.cbavtomaticnoDelovanje)
        Me.Controls.Add(Me.pnlSub)
        Me.Controls.Add(Me.pickCasDelovanja)
        Me.Controls.Add(Me.pickVrsta)
        Me.Controls.Add(Me.txtVrsta)
        Me.Controls.Add(Me.lblVrsta)
        Me.Controls.Add(Me.pickVir)
        Me.Controls.Add(Me.lblVirEnergije)
        Me.Controls.Add(Me.txtVir)
        Me.Controls.Add(Me.lblNaziv)
        Me.Controls.Add(Me.txtNaziv)
        Me.Name = "cGTVOnly"
        Me.Size = New System.Drawing.Size(544, 492)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtNaziv As BravoLor.cTextBox
    Friend WithEvents lblNaziv As System.Windows.Forms.Label
    Friend WithEvents pickVir As Syncfusion.Windows.Forms.ButtonAdv
    Friend WithEvents lblVirEnergije As System.Windows.Forms.Label
    Friend WithEvents txtVir As BravoLor.cTextBox
    Friend WithEvents lblVrsta As System.Windows.Forms.Label
    Friend WithEvents txtVrsta As BravoLor.cTextBox
    Friend WithEvents pickVrsta As Syncfusion.Windows.Forms.ButtonAdv
    Friend WithEvents pickCasDelovanja As Syncfusion.Windows.Forms.ButtonAdv
    Friend WithEvents pnlSub As System.Windows.Forms.Panel
    Friend WithEvents cbavtomaticnoDelovanje As System.Windows.Forms.CheckBox
End Class
