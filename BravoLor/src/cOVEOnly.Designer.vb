<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class cOVEOnly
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(cOVEOnly))
        Me.lblTipCelic = New System.Windows.Forms.Label
        Me.lblNaziv = New System.Windows.Forms.Label
        Me.pickTipCelic = New Syncfusion.Windows.Forms.ButtonAdv
        Me.lblNacinVgradnje = New System.Windows.Forms.Label
        Me.pickNacinVgradnje = New Syncfusion.Windows.Forms.ButtonAdv
        Me.pickNaklon = New Syncfusion.Windows.Forms.ButtonAdv
        Me.pickSmer = New Syncfusion.Windows.Forms.ButtonAdv
        Me.lblNaklon = New System.Windows.Forms.Label
        Me.lblSmer = New System.Windows.Forms.Label
        Me.lblElektrikaVmrezje = New System.Windows.Forms.Label
        Me.pnlOddajaVOmrezje = New System.Windows.Forms.Panel
        Me.radOddajaVOmrezjeDa = New System.Windows.Forms.RadioButton
        Me.radOddajaVOmrezjeNe = New System.Windows.Forms.RadioButton
        Me.lblTip = New System.Windows.Forms.Label
        Me.lblPovrsina = New System.Windows.Forms.Label
        Me.lblPovrsinaEnota = New System.Windows.Forms.Label
        Me.txtNaklon = New BravoLor.cTextBox
        Me.txtSmer = New BravoLor.cTextBox
        Me.txtNacinVgradnje = New BravoLor.cTextBox
        Me.txtTip = New BravoLor.cTextBox
        Me.txtPovrsina = New BravoLor.cTextBox
        Me.txtTipCelic = New BravoLor.cTextBox
        Me.txtNaziv = New BravoLor.cTextBox
        Me.pnlOddajaVOmrezje.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblTipCelic
        '
        Me.lblTipCelic.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblTipCelic.ForeColor = System.Drawing.Color.DimGray
        Me.lblTipCelic.Location = New System.Drawing.Point(13, 66)
        Me.lblTipCelic.Name = "lblTipCelic"
        Me.lblTipCelic.Size = New System.Drawing.Size(111, 16)
        Me.lblTipCelic.TabIndex = 65
        Me.lblTipCelic.Text = "Tip celic"
        Me.lblTipCelic.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblNaziv
        '
        Me.lblNaziv.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblNaziv.ForeColor = System.Drawing.Color.DimGray
        Me.lblNaziv.Location = New System.Drawing.Point(13, 16)
        Me.lblNaziv.Name = "lblNaziv"
        Me.lblNaziv.Size = New System.Drawing.Size(111, 16)
        Me.lblNaziv.TabIndex = 67
        Me.lblNaziv.Text = "Naziv"
        Me.lblNaziv.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'pickTipCelic
        '
        Me.pickTipCelic.Appearance = CType(3, Syncfusion.Windows.Forms.ButtonAppearance)
        Me.pickTipCelic.BorderStyleAdv = CType(9, Syncfusion.Windows.Forms.ButtonAdvBorderStyle)
        Me.pickTipCelic.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.pickTipCelic.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.pickTipCelic.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.pickTipCelic.Image = CType(resources.GetObject("pickTipCelic.Image"), System.Drawing.Image)
        Me.pickTipCelic.Location = New System.Drawing.Point(512, 66)
        Me.pickTipCelic.Name = "pickTipCelic"
        Me.pickTipCelic.Size = New System.Drawing.Size(15, 15)
        Me.pickTipCelic.TabIndex = 71
        Me.pickTipCelic.UseVisualStyle = False
        Me.pickTipCelic.Visible = False
        '
        'lblNacinVgradnje
        '
        Me.lblNacinVgradnje.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblNacinVgradnje.ForeColor = System.Drawing.Color.DimGray
        Me.lblNacinVgradnje.Location = New System.Drawing.Point(13, 125)
        Me.lblNacinVgradnje.Name = "lblNacinVgradnje"
        Me.lblNacinVgradnje.Size = New System.Drawing.Size(111, 16)
        Me.lblNacinVgradnje.TabIndex = 65
        Me.lblNacinVgradnje.Text = "Način vgradnje"
        Me.lblNacinVgradnje.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'pickNacinVgradnje
        '
        Me.pickNacinVgradnje.Appearance = CType(3, Syncfusion.Windows.Forms.ButtonAppearance)
        Me.pickNacinVgradnje.BorderStyleAdv = CType(9, Syncfusion.Windows.Forms.ButtonAdvBorderStyle)
        Me.pickNacinVgradnje.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.pickNacinVgradnje.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.pickNacinVgradnje.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.pickNacinVgradnje.Image = CType(resources.GetObject("pickNacinVgradnje.Image"), System.Drawing.Image)
        Me.pickNacinVgradnje.Location = New System.Drawing.Point(512, 125)
        Me.pickNacinVgradnje.Name = "pickNacinVgradnje"
        Me.pickNacinVgradnje.Size = New System.Drawing.Size(15, 15)
        Me.pickNacinVgradnje.TabIndex = 71
        Me.pickNacinVgradnje.UseVisualStyle = False
        Me.pickNacinVgradnje.Visible = False
        '
        'pickNaklon
        '
        Me.pickNaklon.Appearance = CType(3, Syncfusion.Windows.Forms.ButtonAppearance)
        Me.pickNaklon.BorderStyleAdv = CType(9, Syncfusion.Windows.Forms.ButtonAdvBorderStyle)
        Me.pickNaklon.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.pickNaklon.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Silver
        Me.pickNaklon.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.pickNaklon.Image = CType(resources.GetObject("pickNaklon.Image"), System.Drawing.Image)
        Me.pickNaklon.Location = New System.Drawing.Point(419, 148)
        Me.pickNaklon.Name = "pickNaklon"
        Me.pickNaklon.Size = New System.Drawing.Size(15, 15)
        Me.pickNaklon.TabIndex = 129
        Me.pickNaklon.Visible = False
        '
        'pickSmer
        '
        Me.pickSmer.Appearance = CType(3, Syncfusion.Windows.Forms.ButtonAppearance)
        Me.pickSmer.BorderStyleAdv = CType(9, Syncfusion.Windows.Forms.ButtonAdvBorderStyle)
        Me.pickSmer.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.pickSmer.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Silver
        Me.pickSmer.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.pickSmer.Image = CType(resources.GetObject("pickSmer.Image"), System.Drawing.Image)
        Me.pickSmer.Location = New System.Drawing.Point(195, 148)
        Me.pickSmer.Name = "pickSmer"
        Me.pickSmer.Size = New System.Drawing.Size(15, 15)
        Me.pickSmer.TabIndex = 128
        Me.pickSmer.Visible = False
        '
        'lblNaklon
        '
        Me.lblNaklon.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNaklon.ForeColor = System.Drawing.Color.DimGray
        Me.lblNaklon.Location = New System.Drawing.Point(285, 150)
        Me.lblNaklon.Name = "lblNaklon"
        Me.lblNaklon.Size = New System.Drawing.Size(58, 16)
        Me.lblNaklon.TabIndex = 133
        Me.lblNaklon.Text = "Naklon"
        Me.lblNaklon.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSmer
        '
        Me.lblSmer.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSmer.ForeColor = System.Drawing.Color.DimGray
        Me.lblSmer.Location = New System.Drawing.Point(16, 150)
        Me.lblSmer.Name = "lblSmer"
        Me.lblSmer.Size = New System.Drawing.Size(108, 16)
        Me.lblSmer.TabIndex = 132
        Me.lblSmer.Text = "Smer"
        Me.lblSmer.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblElektrikaVmrezje
        '
        Me.lblElektrikaVmrezje.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblElektrikaVmrezje.ForeColor = System.Drawing.Color.DimGray
        Me.lblElektrikaVmrezje.Location = New System.Drawing.Point(35, 180)
        Me.lblElektrikaVmrezje.Name = "lblElektrikaVmrezje"
        Me.lblElektrikaVmrezje.Size = New System.Drawing.Size(286, 16)
        Me.lblElektrikaVmrezje.TabIndex = 135
        Me.lblElektrikaVmrezje.Text = "PV sistem oddaja električno energijo v omrežje"
        '
        'pnlOddajaVOmrezje
        '
        Me.pnlOddajaVOmrezje.Controls.Add(Me.radOddajaVOmrezjeDa)
        Me.pnlOddajaVOmrezje.Controls.Add(Me.radOddajaVOmrezjeNe)
        Me.pnlOddajaVOmrezje.Location = New System.Drawing.Point(355, 176)
        Me.pnlOddajaVOmrezje.Name = "pnlOddajaVOmrezje"
        Me.pnlOddajaVOmrezje.Padding = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.pnlOddajaVOmrezje.Size = New System.Drawing.Size(79, 20)
        Me.pnlOddajaVOmrezje.TabIndex = 134
        '
        'radOddajaVOmrezjeDa
        '
        Me.radOddajaVOmrezjeDa.AutoSize = True
        Me.radOddajaVOmrezjeDa.Dock = System.Windows.Forms.DockStyle.Left
        Me.radOddajaVOmrezjeDa.Location = New System.Drawing.Point(0, 0)
        Me.radOddajaVOmrezjeDa.Name = "radOddajaVOmrezjeDa"
        Me.radOddajaVOmrezjeDa.Size = New System.Drawing.Size(39, 19)
        Me.radOddajaVOmrezjeDa.TabIndex = 55
        Me.radOddajaVOmrezjeDa.TabStop = True
        Me.radOddajaVOmrezjeDa.Tag = "0"
        Me.radOddajaVOmrezjeDa.Text = "Da"
        Me.radOddajaVOmrezjeDa.UseVisualStyleBackColor = True
        '
        'radOddajaVOmrezjeNe
        '
        Me.radOddajaVOmrezjeNe.AutoSize = True
        Me.radOddajaVOmrezjeNe.Dock = System.Windows.Forms.DockStyle.Right
        Me.radOddajaVOmrezjeNe.Location = New System.Drawing.Point(40, 0)
        Me.radOddajaVOmrezjeNe.Name = "radOddajaVOmrezjeNe"
        Me.radOddajaVOmrezjeNe.Size = New System.Drawing.Size(39, 19)
        Me.radOddajaVOmrezjeNe.TabIndex = 56
        Me.radOddajaVOmrezjeNe.TabStop = True
        Me.radOddajaVOmrezjeNe.Tag = "1"
        Me.radOddajaVOmrezjeNe.Text = "Ne"
        Me.radOddajaVOmrezjeNe.UseVisualStyleBackColor = True
        '
        'lblTip
        '
        Me.lblTip.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblTip.ForeColor = System.Drawing.Color.DimGray
        Me.lblTip.Location = New System.Drawing.Point(13, 41)
        Me.lblTip.Name = "lblTip"
        Me.lblTip.Size = New System.Drawing.Size(111, 16)
        Me.lblTip.TabIndex = 67
        Me.lblTip.Text = "Tip"
        Me.lblTip.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblPovrsina
        '
        Me.lblPovrsina.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblPovrsina.ForeColor = System.Drawing.Color.DimGray
        Me.lblPovrsina.Location = New System.Drawing.Point(13, 95)
        Me.lblPovrsina.Name = "lblPovrsina"
        Me.lblPovrsina.Size = New System.Drawing.Size(111, 16)
        Me.lblPovrsina.TabIndex = 67
        Me.lblPovrsina.Text = "Površina"
        Me.lblPovrsina.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblPovrsinaEnota
        '
        Me.lblPovrsinaEnota.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblPovrsinaEnota.ForeColor = System.Drawing.Color.DimGray
        Me.lblPovrsinaEnota.Location = New System.Drawing.Point(192, 95)
        Me.lblPovrsinaEnota.Name = "lblPovrsinaEnota"
        Me.lblPovrsinaEnota.Size = New System.Drawing.Size(24, 16)
        Me.lblPovrsinaEnota.TabIndex = 136
        Me.lblPovrsinaEnota.Text = "m²"
        '
        'txtNaklon
        '
        Me.txtNaklon.BackColor = System.Drawing.SystemColors.Window
        Me.txtNaklon.CheckInput = True
        Me.txtNaklon.Enabled = False
        Me.txtNaklon.ErrorMessage = "Naklon je obvezno vnosno polje"
        Me.txtNaklon.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtNaklon.InputFormat = BravoLor.cTextBox.eInputFormat.SteviloZDecimalko
        Me.txtNaklon.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtNaklon.Location = New System.Drawing.Point(354, 150)
        Me.txtNaklon.MaxLength = 32767
        Me.txtNaklon.MyBackColor = System.Drawing.SystemColors.Window
        Me.txtNaklon.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNaklon.MyReadOnly = True
        Me.txtNaklon.MyText = ""
        Me.txtNaklon.Name = "txtNaklon"
        Me.txtNaklon.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtNaklon.SelectOnEnter = False
        Me.txtNaklon.Size = New System.Drawing.Size(80, 16)
        Me.txtNaklon.TabIndex = 131
        Me.txtNaklon.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'txtSmer
        '
        Me.txtSmer.BackColor = System.Drawing.SystemColors.Window
        Me.txtSmer.CheckInput = True
        Me.txtSmer.Enabled = False
        Me.txtSmer.ErrorMessage = "Smer je obvezno vnosno polje"
        Me.txtSmer.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtSmer.InputFormat = BravoLor.cTextBox.eInputFormat.Niz
        Me.txtSmer.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtSmer.Location = New System.Drawing.Point(130, 150)
        Me.txtSmer.MaxLength = 32767
        Me.txtSmer.MyBackColor = System.Drawing.SystemColors.Window
        Me.txtSmer.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSmer.MyReadOnly = True
        Me.txtSmer.MyText = ""
        Me.txtSmer.Name = "txtSmer"
        Me.txtSmer.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSmer.SelectOnEnter = False
        Me.txtSmer.Size = New System.Drawing.Size(80, 16)
        Me.txtSmer.TabIndex = 130
        Me.txtSmer.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'txtNacinVgradnje
        '
        Me.txtNacinVgradnje.BackColor = System.Drawing.SystemColors.Window
        Me.txtNacinVgradnje.CheckInput = True
        Me.txtNacinVgradnje.Enabled = False
        Me.txtNacinVgradnje.ErrorMessage = "Naziv je obvezno vnosno polje"
        Me.txtNacinVgradnje.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtNacinVgradnje.InputFormat = BravoLor.cTextBox.eInputFormat.Niz
        Me.txtNacinVgradnje.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtNacinVgradnje.Location = New System.Drawing.Point(130, 125)
        Me.txtNacinVgradnje.MaxLength = 50
        Me.txtNacinVgradnje.MyBackColor = System.Drawing.SystemColors.Window
        Me.txtNacinVgradnje.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNacinVgradnje.MyReadOnly = False
        Me.txtNacinVgradnje.MyText = ""
        Me.txtNacinVgradnje.Name = "txtNacinVgradnje"
        Me.txtNacinVgradnje.SelectOnEnter = False
        Me.txtNacinVgradnje.Size = New System.Drawing.Size(397, 16)
        Me.txtNacinVgradnje.TabIndex = 61
        Me.txtNacinVgradnje.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'txtTip
        '
        Me.txtTip.BackColor = System.Drawing.SystemColors.Window
        Me.txtTip.CheckInput = True
        Me.txtTip.Enabled = False
        Me.txtTip.ErrorMessage = "Naziv je obvezno vnosno polje"
        Me.txtTip.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtTip.InputFormat = BravoLor.cTextBox.eInputFormat.Niz
        Me.txtTip.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtTip.Location = New System.Drawing.Point(130, 41)
        Me.txtTip.MaxLength = 50
        Me.txtTip.MyBackColor = System.Drawing.SystemColors.Window
        Me.txtTip.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTip.MyReadOnly = False
        Me.txtTip.MyText = "Fotonapetostni sistem"
        Me.txtTip.Name = "txtTip"
        Me.txtTip.SelectOnEnter = False
        Me.txtTip.Size = New System.Drawing.Size(397, 16)
        Me.txtTip.TabIndex = 52
        Me.txtTip.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'txtPovrsina
        '
        Me.txtPovrsina.BackColor = System.Drawing.SystemColors.Window
        Me.txtPovrsina.CheckInput = True
        Me.txtPovrsina.Enabled = False
        Me.txtPovrsina.ErrorMessage = "Naziv je obvezno vnosno polje"
        Me.txtPovrsina.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtPovrsina.InputFormat = BravoLor.cTextBox.eInputFormat.Niz
        Me.txtPovrsina.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtPovrsina.Location = New System.Drawing.Point(130, 95)
        Me.txtPovrsina.MaxLength = 50
        Me.txtPovrsina.MyBackColor = System.Drawing.SystemColors.Window
        Me.txtPovrsina.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPovrsina.MyReadOnly = False
        Me.txtPovrsina.MyText = ""
        Me.txtPovrsina.Name = "txtPovrsina"
        Me.txtPovrsina.SelectOnEnter = False
        Me.txtPovrsina.Size = New System.Drawing.Size(53, 16)
        Me.txtPovrsina.TabIndex = 52
        Me.txtPovrsina.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'txtTipCelic
        '
        Me.txtTipCelic.BackColor = System.Drawing.SystemColors.Window
        Me.txtTipCelic.CheckInput = True
        Me.txtTipCelic.Enabled = False
        Me.txtTipCelic.ErrorMessage = "Naziv je obvezno vnosno polje"
        Me.txtTipCelic.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtTipCelic.InputFormat = BravoLor.cTextBox.eInputFormat.Niz
        Me.txtTipCelic.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtTipCelic.Location = New System.Drawing.Point(130, 66)
        Me.txtTipCelic.MaxLength = 50
        Me.txtTipCelic.MyBackColor = System.Drawing.SystemColors.Window
        Me.txtTipCelic.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTipCelic.MyReadOnly = False
        Me.txtTipCelic.MyText = ""
        Me.txtTipCelic.Name = "txtTipCelic"
        Me.txtTipCelic.SelectOnEnter = False
        Me.txtTipCelic.Size = New System.Drawing.Size(397, 16)
        Me.txtTipCelic.TabIndex = 61
        Me.txtTipCelic.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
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
        Me.txtNaziv.Location = New System.Drawing.Point(130, 16)
        Me.txtNaziv.MaxLength = 50
        Me.txtNaziv.MyBackColor = System.Drawing.SystemColors.Window
        Me.txtNaziv.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNaziv.MyReadOnly = False
        Me.txtNaziv.MyText = ""
        Me.txtNaziv.Name = "txtNaziv"
        Me.txtNaziv.SelectOnEnter = False
        Me.txtNaziv.Size = New System.Drawing.Size(397, 16)
        Me.txtNaziv.TabIndex = 52
        Me.txtNaziv.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'cOVEOnly
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.lblPovrsinaEnota)
        Me.Controls.Add(Me.lblElektrikaVmrezje)
        Me.Controls.Add(Me.pnlOddajaVOmrezje)
        Me.Controls.Add(Me.pickNaklon)
        Me.Controls.Add(Me.pickSmer)
        Me.Controls.Add(Me.txtNaklon)
        Me.Controls.Add(Me.lblNaklon)
        Me.Controls.Add(Me.txtSmer)
        Me.Controls.Add(Me.lblSmer)
        Me.Controls.Add(Me.pickNacinVgradnje)
        Me.Controls.Add(Me.pickTipCelic)
        Me.Controls.Add(Me.lblTip)
        Me.Controls.Add(Me.lblPovrsina)
        Me.Controls.Add(Me.lblNaziv)
        Me.Controls.Add(Me.lblNacinVgradnje)
        Me.Controls.Add(Me.txtNacinVgradnje)
        Me.Controls.Add(Me.lblTipCelic)
        Me.Controls.Add(Me.txtTip)
        Me.Controls.Add(Me.txtPovrsina)
        Me.Controls.Add(Me.txtTipCelic)
        Me.Controls.Add(Me.txtNaziv)
        Me.Name = "cOVEOnly"
        Me.Size = New System.Drawing.Size(544, 519)
        Me.pnlOddajaVOmrezje.ResumeLayout(False)
        Me.pnlOddajaVOmrezje.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents txtNaziv As BravoLor.cTextBox
    Friend WithEvents txtTipCelic As BravoLor.cTextBox
    Friend WithEvents lblTipCelic As System.Windows.Forms.Label
    Friend WithEvents lblNaziv As System.Windows.Forms.Label
    Friend WithEvents pickTipCelic As Syncfusion.Windows.Forms.ButtonAdv
    Friend WithEvents txtNacinVgradnje As BravoLor.cTextBox
    Friend WithEvents lblNacinVgradnje As System.Windows.Forms.Label
    Friend WithEvents pickNacinVgradnje As Syncfusion.Windows.Forms.ButtonAdv
    Friend WithEvents pickNaklon As Syncfusion.Windows.Forms.ButtonAdv
    Friend WithEvents pickSmer As Syncfusion.Windows.Forms.ButtonAdv
    Friend WithEvents txtNaklon As BravoLor.cTextBox
    Friend WithEvents lblNaklon As System.Windows.Forms.Label
    Friend WithEvents txtSmer As BravoLor.cTextBox
    Friend WithEvents lblSmer As System.Windows.Forms.Label
    Friend WithEvents lblElektrikaVmrezje As System.Windows.Forms.Label
    Friend WithEvents pnlOddajaVOmrezje As System.Windows.Forms.Panel
    Friend WithEvents radOddajaVOmrezjeDa As System.Windows.Forms.RadioButton
    Friend WithEvents radOddajaVOmrezjeNe As System.Windows.Forms.RadioButton
    Friend WithEvents txtTip As BravoLor.cTextBox
    Friend WithEvents lblTip As System.Windows.Forms.Label
    Friend WithEvents txtPovrsina As BravoLor.cTextBox
    Friend WithEvents lblPovrsina As System.Windows.Forms.Label
    Friend WithEvents lblPovrsinaEnota As System.Windows.Forms.Label

End Class
