<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class cGTOnly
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(cGTOnly))
        Me.lblNaziv = New System.Windows.Forms.Label
        Me.lblVirEnergije = New System.Windows.Forms.Label
        Me.lblVrsta = New System.Windows.Forms.Label
        Me.pickVrsta = New Syncfusion.Windows.Forms.ButtonAdv
        Me.pickVir = New Syncfusion.Windows.Forms.ButtonAdv
        Me.pnlSub = New System.Windows.Forms.Panel
        Me.Label1 = New System.Windows.Forms.Label
        Me.cbavtomaticnoDelovanje = New System.Windows.Forms.CheckBox
        Me.pickCasDelovanja = New Syncfusion.Windows.Forms.ButtonAdv
        Me.pickNacinDelovanja = New Syncfusion.Windows.Forms.ButtonAdv
        Me.lblNacinDelovanja = New System.Windows.Forms.Label
        Me.cbDelovanje = New System.Windows.Forms.CheckBox
        Me.txtNacinDelovanja = New BravoLor.cTextBox
        Me.txtVrsta = New BravoLor.cTextBox
        Me.txtVir = New BravoLor.cTextBox
        Me.txtNaziv = New BravoLor.cTextBox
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
        'pickVrsta
        '
        Me.pickVrsta.Appearance = Syncfusion.Windows.Forms.ButtonAppearance.Flat
        Me.pickVrsta.BorderStyleAdv = Syncfusion.Windows.Forms.ButtonAdvBorderStyle.IceWhite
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
        Me.pickVir.Appearance = Syncfusion.Windows.Forms.ButtonAppearance.Flat
        Me.pickVir.BorderStyleAdv = Syncfusion.Windows.Forms.ButtonAdvBorderStyle.IceWhite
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
        Me.pnlSub.TabIndex = 122
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.DimGray
        Me.Label1.Location = New System.Drawing.Point(8, 88)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(120, 16)
        Me.Label1.TabIndex = 123
        Me.Label1.Text = "Delovanje"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Label1.Visible = False
        '
        'cbavtomaticnoDelovanje
        '
        Me.cbavtomaticnoDelovanje.AutoSize = True
        Me.cbavtomaticnoDelovanje.Location = New System.Drawing.Point(21, 87)
        Me.cbavtomaticnoDelovanje.Name = "cbavtomaticnoDelovanje"
        Me.cbavtomaticnoDelovanje.Size = New System.Drawing.Size(232, 17)
        Me.cbavtomaticnoDelovanje.TabIndex = 128
        Me.cbavtomaticnoDelovanje.Text = "Samodejno razmerje delovanja generatorjev"
        Me.cbavtomaticnoDelovanje.UseVisualStyleBackColor = True
        '
        'pickCasDelovanja
        '
        Me.pickCasDelovanja.Appearance = Syncfusion.Windows.Forms.ButtonAppearance.Flat
        Me.pickCasDelovanja.BorderStyleAdv = Syncfusion.Windows.Forms.ButtonAdvBorderStyle.IceWhite
        Me.pickCasDelovanja.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.pickCasDelovanja.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.pickCasDelovanja.Image = CType(resources.GetObject("pickCasDelovanja.Image"), System.Drawing.Image)
        Me.pickCasDelovanja.Location = New System.Drawing.Point(255, 83)
        Me.pickCasDelovanja.Name = "pickCasDelovanja"
        Me.pickCasDelovanja.Size = New System.Drawing.Size(21, 21)
        Me.pickCasDelovanja.TabIndex = 127
        Me.pickCasDelovanja.Visible = False
        '
        'pickNacinDelovanja
        '
        Me.pickNacinDelovanja.Appearance = Syncfusion.Windows.Forms.ButtonAppearance.Flat
        Me.pickNacinDelovanja.BorderStyleAdv = Syncfusion.Windows.Forms.ButtonAdvBorderStyle.IceWhite
        Me.pickNacinDelovanja.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.pickNacinDelovanja.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Silver
        Me.pickNacinDelovanja.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.pickNacinDelovanja.Image = CType(resources.GetObject("pickNacinDelovanja.Image"), System.Drawing.Image)
        Me.pickNacinDelovanja.Location = New System.Drawing.Point(505, 16)
        Me.pickNacinDelovanja.Name = "pickNacinDelovanja"
        Me.pickNacinDelovanja.Size = New System.Drawing.Size(15, 15)
        Me.pickNacinDelovanja.TabIndex = 130
        Me.pickNacinDelovanja.Visible = False
        '
        'lblNacinDelovanja
        '
        Me.lblNacinDelovanja.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblNacinDelovanja.ForeColor = System.Drawing.Color.DimGray
        Me.lblNacinDelovanja.Location = New System.Drawing.Point(282, 16)
        Me.lblNacinDelovanja.Name = "lblNacinDelovanja"
        Me.lblNacinDelovanja.Size = New System.Drawing.Size(97, 16)
        Me.lblNacinDelovanja.TabIndex = 129
        Me.lblNacinDelovanja.Text = "Namembnost"
        Me.lblNacinDelovanja.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cbDelovanje
        '
        Me.cbDelovanje.AutoSize = True
        Me.cbDelovanje.Location = New System.Drawing.Point(332, 88)
        Me.cbDelovanje.Name = "cbDelovanje"
        Me.cbDelovanje.Size = New System.Drawing.Size(188, 17)
        Me.cbDelovanje.TabIndex = 132
        Me.cbDelovanje.Text = "GT deluje samo v ogrevalni sezoni"
        Me.cbDelovanje.UseVisualStyleBackColor = True
        '
        'txtNacinDelovanja
        '
        Me.txtNacinDelovanja.BackColor = System.Drawing.SystemColors.Window
        Me.txtNacinDelovanja.CheckInput = True
        Me.txtNacinDelovanja.Enabled = False
        Me.txtNacinDelovanja.ErrorMessage = "Smer je obvezno vnosno polje"
        Me.txtNacinDelovanja.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtNacinDelovanja.InputFormat = BravoLor.cTextBox.eInputFormat.Niz
        Me.txtNacinDelovanja.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtNacinDelovanja.Location = New System.Drawing.Point(379, 16)
        Me.txtNacinDelovanja.MaxLength = 32767
        Me.txtNacinDelovanja.MyBackColor = System.Drawing.SystemColors.Window
        Me.txtNacinDelovanja.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNacinDelovanja.MyReadOnly = True
        Me.txtNacinDelovanja.MyText = ""
        Me.txtNacinDelovanja.Name = "txtNacinDelovanja"
        Me.txtNacinDelovanja.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtNacinDelovanja.SelectOnEnter = False
        Me.txtNacinDelovanja.Size = New System.Drawing.Size(141, 16)
        Me.txtNacinDelovanja.TabIndex = 131
        Me.txtNacinDelovanja.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.txtNacinDelovanja.Visible = False
        '
        'txtVrsta
        '
        Me.txtVrsta.BackColor = System.Drawing.SystemColors.Window
        Me.txtVrsta.CheckInput = True
        Me.txtVrsta.Enabled = False
        Me.txtVrsta.ErrorMessage = "Cona je obvezno vnosno polje"
        Me.txtVrsta.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtVrsta.InputFormat = BravoLor.cTextBox.eInputFormat.Niz
        Me.txtVrsta.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtVrsta.Location = New System.Drawing.Point(137, 64)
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
        Me.txtVir.InputFormat = BravoLor.cTextBox.eInputFormat.Niz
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
        Me.txtNaziv.InputFormat = BravoLor.cTextBox.eInputFormat.Niz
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
        'cGTOnly
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.pickNacinDelovanja)
        Me.Controls.Add(Me.lblNacinDelovanja)
        Me.Controls.Add(Me.txtNacinDelovanja)
        Me.Controls.Add(Me.cbDelovanje)
        Me.Controls.Add(Me.cbavtomaticnoDelovanje)
        Me.Controls.Add(Me.pickCasDelovanja)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.pnlSub)
        Me.Controls.Add(Me.pickVrsta)
        Me.Controls.Add(Me.txtVrsta)
        Me.Controls.Add(Me.lblVrsta)
        Me.Controls.Add(Me.pickVir)
        Me.Controls.Add(Me.lblVirEnergije)
        Me.Controls.Add(Me.txtVir)
        Me.Controls.Add(Me.lblNaziv)
        Me.Controls.Add(Me.txtNaziv)
        Me.Name = "cGTOnly"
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
    Friend WithEvents pnlSub As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cbavtomaticnoDelovanje As System.Windows.Forms.CheckBox
    Friend WithEvents pickCasDelovanja As Syncfusion.Windows.Forms.ButtonAdv
    Friend WithEvents pickNacinDelovanja As Syncfusion.Windows.Forms.ButtonAdv
    Friend WithEvents txtNacinDelovanja As cTextBox
    Friend WithEvents lblNacinDelovanja As System.Windows.Forms.Label
    Friend WithEvents cbDelovanje As System.Windows.Forms.CheckBox

End Class
