<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class cOgrevalaOnly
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(cOgrevalaOnly))
        Me.lblNaziv = New System.Windows.Forms.Label
        Me.lblCona = New System.Windows.Forms.Label
        Me.pnlSub = New System.Windows.Forms.Panel
        Me.lblPokritjeEnergije = New System.Windows.Forms.Label
        Me.lblPogoni = New System.Windows.Forms.Label
        Me.pnlToplaVoda = New System.Windows.Forms.Panel
        Me.rbDa = New System.Windows.Forms.RadioButton
        Me.rbNe = New System.Windows.Forms.RadioButton
        Me.lblVrstaSistema = New System.Windows.Forms.Label
        Me.pickVrstaOgreval = New Syncfusion.Windows.Forms.ButtonAdv
        Me.pickCona = New Syncfusion.Windows.Forms.ButtonAdv
        Me.txtVrstaOgreval = New BravoLor.cTextBox
        Me.txtPokritjeEnergije = New BravoLor.cTextBox
        Me.txtCona = New BravoLor.cTextBox
        Me.txtNaziv = New BravoLor.cTextBox
        Me.pnlToplaVoda.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblNaziv
        '
        Me.lblNaziv.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblNaziv.ForeColor = System.Drawing.Color.DimGray
        Me.lblNaziv.Location = New System.Drawing.Point(7, 40)
        Me.lblNaziv.Name = "lblNaziv"
        Me.lblNaziv.Size = New System.Drawing.Size(160, 16)
        Me.lblNaziv.TabIndex = 67
        Me.lblNaziv.Text = "Naziv"
        Me.lblNaziv.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblCona
        '
        Me.lblCona.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblCona.ForeColor = System.Drawing.Color.DimGray
        Me.lblCona.Location = New System.Drawing.Point(7, 16)
        Me.lblCona.Name = "lblCona"
        Me.lblCona.Size = New System.Drawing.Size(160, 16)
        Me.lblCona.TabIndex = 104
        Me.lblCona.Text = "Cona (e)"
        Me.lblCona.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'pnlSub
        '
        Me.pnlSub.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlSub.Location = New System.Drawing.Point(0, 127)
        Me.pnlSub.Name = "pnlSub"
        Me.pnlSub.Size = New System.Drawing.Size(544, 365)
        Me.pnlSub.TabIndex = 123
        '
        'lblPokritjeEnergije
        '
        Me.lblPokritjeEnergije.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblPokritjeEnergije.ForeColor = System.Drawing.Color.DimGray
        Me.lblPokritjeEnergije.Location = New System.Drawing.Point(32, 59)
        Me.lblPokritjeEnergije.Name = "lblPokritjeEnergije"
        Me.lblPokritjeEnergije.Size = New System.Drawing.Size(260, 16)
        Me.lblPokritjeEnergije.TabIndex = 124
        Me.lblPokritjeEnergije.Text = "% pokritja energije izbrane vrste ogreval"
        Me.lblPokritjeEnergije.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblPogoni
        '
        Me.lblPogoni.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblPogoni.ForeColor = System.Drawing.Color.DimGray
        Me.lblPogoni.Location = New System.Drawing.Point(24, 83)
        Me.lblPogoni.Name = "lblPogoni"
        Me.lblPogoni.Size = New System.Drawing.Size(268, 16)
        Me.lblPogoni.TabIndex = 127
        Me.lblPogoni.Text = "Pogoni in regulacija so v ogrevanih prostorih"
        Me.lblPogoni.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'pnlToplaVoda
        '
        Me.pnlToplaVoda.Controls.Add(Me.rbDa)
        Me.pnlToplaVoda.Controls.Add(Me.rbNe)
        Me.pnlToplaVoda.Location = New System.Drawing.Point(298, 80)
        Me.pnlToplaVoda.Name = "pnlToplaVoda"
        Me.pnlToplaVoda.Padding = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.pnlToplaVoda.Size = New System.Drawing.Size(91, 20)
        Me.pnlToplaVoda.TabIndex = 126
        '
        'rbDa
        '
        Me.rbDa.AutoSize = True
        Me.rbDa.Dock = System.Windows.Forms.DockStyle.Left
        Me.rbDa.Location = New System.Drawing.Point(0, 0)
        Me.rbDa.Name = "rbDa"
        Me.rbDa.Size = New System.Drawing.Size(39, 19)
        Me.rbDa.TabIndex = 55
        Me.rbDa.TabStop = True
        Me.rbDa.Tag = "0"
        Me.rbDa.Text = "Da"
        Me.rbDa.UseVisualStyleBackColor = True
        '
        'rbNe
        '
        Me.rbNe.AutoSize = True
        Me.rbNe.Dock = System.Windows.Forms.DockStyle.Right
        Me.rbNe.Location = New System.Drawing.Point(52, 0)
        Me.rbNe.Name = "rbNe"
        Me.rbNe.Size = New System.Drawing.Size(39, 19)
        Me.rbNe.TabIndex = 56
        Me.rbNe.TabStop = True
        Me.rbNe.Tag = "1"
        Me.rbNe.Text = "Ne"
        Me.rbNe.UseVisualStyleBackColor = True
        '
        'lblVrstaSistema
        '
        Me.lblVrstaSistema.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblVrstaSistema.ForeColor = System.Drawing.Color.DimGray
        Me.lblVrstaSistema.Location = New System.Drawing.Point(10, 105)
        Me.lblVrstaSistema.Name = "lblVrstaSistema"
        Me.lblVrstaSistema.Size = New System.Drawing.Size(157, 16)
        Me.lblVrstaSistema.TabIndex = 128
        Me.lblVrstaSistema.Text = "Vrsta sistema ogrevanja"
        Me.lblVrstaSistema.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'pickVrstaOgreval
        '
        Me.pickVrstaOgreval.Appearance = Syncfusion.Windows.Forms.ButtonAppearance.Office2007
        Me.pickVrstaOgreval.BorderStyleAdv = Syncfusion.Windows.Forms.ButtonAdvBorderStyle.SolidThin
        Me.pickVrstaOgreval.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.pickVrstaOgreval.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.pickVrstaOgreval.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.pickVrstaOgreval.Image = CType(resources.GetObject("pickVrstaOgreval.Image"), System.Drawing.Image)
        Me.pickVrstaOgreval.Location = New System.Drawing.Point(505, 105)
        Me.pickVrstaOgreval.Name = "pickVrstaOgreval"
        Me.pickVrstaOgreval.Size = New System.Drawing.Size(15, 15)
        Me.pickVrstaOgreval.TabIndex = 130
        Me.pickVrstaOgreval.UseVisualStyle = False
        Me.pickVrstaOgreval.Visible = False
        '
        'pickCona
        '
        Me.pickCona.Appearance = Syncfusion.Windows.Forms.ButtonAppearance.Office2007
        Me.pickCona.BorderStyleAdv = Syncfusion.Windows.Forms.ButtonAdvBorderStyle.SolidThin
        Me.pickCona.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.pickCona.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.pickCona.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.pickCona.Image = CType(resources.GetObject("pickCona.Image"), System.Drawing.Image)
        Me.pickCona.Location = New System.Drawing.Point(505, 14)
        Me.pickCona.Name = "pickCona"
        Me.pickCona.Size = New System.Drawing.Size(15, 15)
        Me.pickCona.TabIndex = 105
        Me.pickCona.UseVisualStyle = False
        Me.pickCona.Visible = False
        '
        'txtVrstaOgreval
        '
        Me.txtVrstaOgreval.BackColor = System.Drawing.SystemColors.Window
        Me.txtVrstaOgreval.CheckInput = True
        Me.txtVrstaOgreval.Enabled = False
        Me.txtVrstaOgreval.ErrorMessage = ""
        Me.txtVrstaOgreval.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtVrstaOgreval.InputFormat = BravoLor.cTextBox.eInputFormat.Niz
        Me.txtVrstaOgreval.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtVrstaOgreval.Location = New System.Drawing.Point(172, 105)
        Me.txtVrstaOgreval.MaxLength = 50
        Me.txtVrstaOgreval.MyBackColor = System.Drawing.SystemColors.Window
        Me.txtVrstaOgreval.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtVrstaOgreval.MyReadOnly = True
        Me.txtVrstaOgreval.MyText = ""
        Me.txtVrstaOgreval.Name = "txtVrstaOgreval"
        Me.txtVrstaOgreval.SelectOnEnter = False
        Me.txtVrstaOgreval.Size = New System.Drawing.Size(344, 16)
        Me.txtVrstaOgreval.TabIndex = 129
        Me.txtVrstaOgreval.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'txtPokritjeEnergije
        '
        Me.txtPokritjeEnergije.BackColor = System.Drawing.SystemColors.Window
        Me.txtPokritjeEnergije.CheckInput = True
        Me.txtPokritjeEnergije.Enabled = False
        Me.txtPokritjeEnergije.ErrorMessage = ""
        Me.txtPokritjeEnergije.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtPokritjeEnergije.InputFormat = BravoLor.cTextBox.eInputFormat.SteviloBrezDecimalke
        Me.txtPokritjeEnergije.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtPokritjeEnergije.Location = New System.Drawing.Point(298, 59)
        Me.txtPokritjeEnergije.MaxLength = 50
        Me.txtPokritjeEnergije.MyBackColor = System.Drawing.SystemColors.Window
        Me.txtPokritjeEnergije.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPokritjeEnergije.MyReadOnly = False
        Me.txtPokritjeEnergije.MyText = ""
        Me.txtPokritjeEnergije.Name = "txtPokritjeEnergije"
        Me.txtPokritjeEnergije.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtPokritjeEnergije.SelectOnEnter = False
        Me.txtPokritjeEnergije.Size = New System.Drawing.Size(70, 16)
        Me.txtPokritjeEnergije.TabIndex = 125
        Me.txtPokritjeEnergije.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'txtCona
        '
        Me.txtCona.BackColor = System.Drawing.SystemColors.Window
        Me.txtCona.CheckInput = True
        Me.txtCona.Enabled = False
        Me.txtCona.ErrorMessage = ""
        Me.txtCona.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtCona.InputFormat = BravoLor.cTextBox.eInputFormat.Niz
        Me.txtCona.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtCona.Location = New System.Drawing.Point(172, 16)
        Me.txtCona.MaxLength = 50
        Me.txtCona.MyBackColor = System.Drawing.SystemColors.Window
        Me.txtCona.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtCona.MyReadOnly = True
        Me.txtCona.MyText = ""
        Me.txtCona.Name = "txtCona"
        Me.txtCona.SelectOnEnter = False
        Me.txtCona.Size = New System.Drawing.Size(344, 16)
        Me.txtCona.TabIndex = 103
        Me.txtCona.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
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
        Me.txtNaziv.Location = New System.Drawing.Point(172, 40)
        Me.txtNaziv.MaxLength = 50
        Me.txtNaziv.MyBackColor = System.Drawing.SystemColors.Window
        Me.txtNaziv.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNaziv.MyReadOnly = False
        Me.txtNaziv.MyText = ""
        Me.txtNaziv.Name = "txtNaziv"
        Me.txtNaziv.SelectOnEnter = False
        Me.txtNaziv.Size = New System.Drawing.Size(344, 16)
        Me.txtNaziv.TabIndex = 52
        Me.txtNaziv.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'cOgrevalaOnly
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.lblVrstaSistema)
        Me.Controls.Add(Me.pickVrstaOgreval)
        Me.Controls.Add(Me.txtVrstaOgreval)
        Me.Controls.Add(Me.lblPogoni)
        Me.Controls.Add(Me.pnlToplaVoda)
        Me.Controls.Add(Me.txtPokritjeEnergije)
        Me.Controls.Add(Me.lblPokritjeEnergije)
        Me.Controls.Add(Me.pnlSub)
        Me.Controls.Add(Me.pickCona)
        Me.Controls.Add(Me.lblCona)
        Me.Controls.Add(Me.txtCona)
        Me.Controls.Add(Me.lblNaziv)
        Me.Controls.Add(Me.txtNaziv)
        Me.Name = "cOgrevalaOnly"
        Me.Size = New System.Drawing.Size(544, 492)
        Me.pnlToplaVoda.ResumeLayout(False)
        Me.pnlToplaVoda.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents txtNaziv As BravoLor.cTextBox
    Friend WithEvents lblNaziv As System.Windows.Forms.Label
    Friend WithEvents lblCona As System.Windows.Forms.Label
    Friend WithEvents txtCona As BravoLor.cTextBox
    Friend WithEvents pickCona As Syncfusion.Windows.Forms.ButtonAdv
    Friend WithEvents pnlSub As System.Windows.Forms.Panel
    Friend WithEvents txtPokritjeEnergije As BravoLor.cTextBox
    Friend WithEvents lblPokritjeEnergije As System.Windows.Forms.Label
    Friend WithEvents lblPogoni As System.Windows.Forms.Label
    Friend WithEvents pnlToplaVoda As System.Windows.Forms.Panel
    Friend WithEvents rbDa As System.Windows.Forms.RadioButton
    Friend WithEvents rbNe As System.Windows.Forms.RadioButton
    Friend WithEvents lblVrstaSistema As System.Windows.Forms.Label
    Friend WithEvents pickVrstaOgreval As Syncfusion.Windows.Forms.ButtonAdv
    Friend WithEvents txtVrstaOgreval As BravoLor.cTextBox
End Class
