<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class cRSTVOnly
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(cRSTVOnly))
        Me.rbCrpalkeNe = New System.Windows.Forms.RadioButton()
        Me.rbCrpalkeDa = New System.Windows.Forms.RadioButton()
        Me.lblNaziv = New System.Windows.Forms.Label()
        Me.pnlCrpalke = New System.Windows.Forms.Panel()
        Me.lblCona = New System.Windows.Forms.Label()
        Me.lblCrpalke = New System.Windows.Forms.Label()
        Me.pickCona = New Syncfusion.Windows.Forms.ButtonAdv()
        Me.lblLegaRazvoda = New System.Windows.Forms.Label()
        Me.pickLegaRazvoda = New Syncfusion.Windows.Forms.ButtonAdv()
        Me.lblIzoliraniCevovodi = New System.Windows.Forms.Label()
        Me.pnlIzoliraniCevovodi = New System.Windows.Forms.Panel()
        Me.rbIzoliraniCevovodiDa = New System.Windows.Forms.RadioButton()
        Me.rbIzoliraniCevovodiNe = New System.Windows.Forms.RadioButton()
        Me.lblCirkulacija = New System.Windows.Forms.Label()
        Me.pnlCirkulacija = New System.Windows.Forms.Panel()
        Me.rbCirkulacijaDa = New System.Windows.Forms.RadioButton()
        Me.rbCirkulacijaNe = New System.Windows.Forms.RadioButton()
        Me.cbPrivzete = New System.Windows.Forms.CheckBox()
        Me.txtLegaRazvoda = New BravoLor.cTextBox()
        Me.txtCona = New BravoLor.cTextBox()
        Me.txtNaziv = New BravoLor.cTextBox()
        Me.gridInput = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.pnlCrpalke.SuspendLayout()
        Me.pnlIzoliraniCevovodi.SuspendLayout()
        Me.pnlCirkulacija.SuspendLayout()
        CType(Me.gridInput, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'rbCrpalkeNe
        '
        Me.rbCrpalkeNe.AutoSize = True
        Me.rbCrpalkeNe.Dock = System.Windows.Forms.DockStyle.Right
        Me.rbCrpalkeNe.Location = New System.Drawing.Point(52, 0)
        Me.rbCrpalkeNe.Name = "rbCrpalkeNe"
        Me.rbCrpalkeNe.Size = New System.Drawing.Size(39, 19)
        Me.rbCrpalkeNe.TabIndex = 56
        Me.rbCrpalkeNe.TabStop = True
        Me.rbCrpalkeNe.Tag = "1"
        Me.rbCrpalkeNe.Text = "Ne"
        Me.rbCrpalkeNe.UseVisualStyleBackColor = True
        '
        'rbCrpalkeDa
        '
        Me.rbCrpalkeDa.AutoSize = True
        Me.rbCrpalkeDa.Dock = System.Windows.Forms.DockStyle.Left
        Me.rbCrpalkeDa.Location = New System.Drawing.Point(0, 0)
        Me.rbCrpalkeDa.Name = "rbCrpalkeDa"
        Me.rbCrpalkeDa.Size = New System.Drawing.Size(39, 19)
        Me.rbCrpalkeDa.TabIndex = 55
        Me.rbCrpalkeDa.TabStop = True
        Me.rbCrpalkeDa.Tag = "0"
        Me.rbCrpalkeDa.Text = "Da"
        Me.rbCrpalkeDa.UseVisualStyleBackColor = True
        '
        'lblNaziv
        '
        Me.lblNaziv.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblNaziv.ForeColor = System.Drawing.Color.DimGray
        Me.lblNaziv.Location = New System.Drawing.Point(7, 41)
        Me.lblNaziv.Name = "lblNaziv"
        Me.lblNaziv.Size = New System.Drawing.Size(160, 16)
        Me.lblNaziv.TabIndex = 67
        Me.lblNaziv.Text = "Naziv"
        Me.lblNaziv.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'pnlCrpalke
        '
        Me.pnlCrpalke.Controls.Add(Me.rbCrpalkeDa)
        Me.pnlCrpalke.Controls.Add(Me.rbCrpalkeNe)
        Me.pnlCrpalke.Location = New System.Drawing.Point(173, 91)
        Me.pnlCrpalke.Name = "pnlCrpalke"
        Me.pnlCrpalke.Padding = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.pnlCrpalke.Size = New System.Drawing.Size(91, 20)
        Me.pnlCrpalke.TabIndex = 75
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
        'lblCrpalke
        '
        Me.lblCrpalke.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblCrpalke.ForeColor = System.Drawing.Color.DimGray
        Me.lblCrpalke.Location = New System.Drawing.Point(-22, 89)
        Me.lblCrpalke.Name = "lblCrpalke"
        Me.lblCrpalke.Size = New System.Drawing.Size(189, 28)
        Me.lblCrpalke.TabIndex = 106
        Me.lblCrpalke.Text = "Črpalke so v ogrevanih prostorih"
        Me.lblCrpalke.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'pickCona
        '
        Me.pickCona.Appearance = Syncfusion.Windows.Forms.ButtonAppearance.Office2007
        Me.pickCona.BorderStyleAdv = Syncfusion.Windows.Forms.ButtonAdvBorderStyle.[Single]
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
        'lblLegaRazvoda
        '
        Me.lblLegaRazvoda.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblLegaRazvoda.ForeColor = System.Drawing.Color.DimGray
        Me.lblLegaRazvoda.Location = New System.Drawing.Point(41, 146)
        Me.lblLegaRazvoda.Name = "lblLegaRazvoda"
        Me.lblLegaRazvoda.Size = New System.Drawing.Size(126, 16)
        Me.lblLegaRazvoda.TabIndex = 137
        Me.lblLegaRazvoda.Text = "Razvod pretežno v"
        Me.lblLegaRazvoda.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'pickLegaRazvoda
        '
        Me.pickLegaRazvoda.Appearance = Syncfusion.Windows.Forms.ButtonAppearance.Office2007
        Me.pickLegaRazvoda.BorderStyleAdv = Syncfusion.Windows.Forms.ButtonAdvBorderStyle.[Single]
        Me.pickLegaRazvoda.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.pickLegaRazvoda.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Silver
        Me.pickLegaRazvoda.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.pickLegaRazvoda.Image = CType(resources.GetObject("pickLegaRazvoda.Image"), System.Drawing.Image)
        Me.pickLegaRazvoda.Location = New System.Drawing.Point(333, 144)
        Me.pickLegaRazvoda.Name = "pickLegaRazvoda"
        Me.pickLegaRazvoda.Size = New System.Drawing.Size(15, 15)
        Me.pickLegaRazvoda.TabIndex = 138
        Me.pickLegaRazvoda.Visible = False
        '
        'lblIzoliraniCevovodi
        '
        Me.lblIzoliraniCevovodi.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblIzoliraniCevovodi.ForeColor = System.Drawing.Color.DimGray
        Me.lblIzoliraniCevovodi.Location = New System.Drawing.Point(53, 122)
        Me.lblIzoliraniCevovodi.Name = "lblIzoliraniCevovodi"
        Me.lblIzoliraniCevovodi.Size = New System.Drawing.Size(114, 16)
        Me.lblIzoliraniCevovodi.TabIndex = 136
        Me.lblIzoliraniCevovodi.Text = "Izolirani cevovodi"
        Me.lblIzoliraniCevovodi.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'pnlIzoliraniCevovodi
        '
        Me.pnlIzoliraniCevovodi.Controls.Add(Me.rbIzoliraniCevovodiDa)
        Me.pnlIzoliraniCevovodi.Controls.Add(Me.rbIzoliraniCevovodiNe)
        Me.pnlIzoliraniCevovodi.Location = New System.Drawing.Point(173, 116)
        Me.pnlIzoliraniCevovodi.Name = "pnlIzoliraniCevovodi"
        Me.pnlIzoliraniCevovodi.Padding = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.pnlIzoliraniCevovodi.Size = New System.Drawing.Size(91, 20)
        Me.pnlIzoliraniCevovodi.TabIndex = 135
        '
        'rbIzoliraniCevovodiDa
        '
        Me.rbIzoliraniCevovodiDa.AutoSize = True
        Me.rbIzoliraniCevovodiDa.Dock = System.Windows.Forms.DockStyle.Left
        Me.rbIzoliraniCevovodiDa.Location = New System.Drawing.Point(0, 0)
        Me.rbIzoliraniCevovodiDa.Name = "rbIzoliraniCevovodiDa"
        Me.rbIzoliraniCevovodiDa.Size = New System.Drawing.Size(39, 19)
        Me.rbIzoliraniCevovodiDa.TabIndex = 55
        Me.rbIzoliraniCevovodiDa.TabStop = True
        Me.rbIzoliraniCevovodiDa.Tag = "0"
        Me.rbIzoliraniCevovodiDa.Text = "Da"
        Me.rbIzoliraniCevovodiDa.UseVisualStyleBackColor = True
        '
        'rbIzoliraniCevovodiNe
        '
        Me.rbIzoliraniCevovodiNe.AutoSize = True
        Me.rbIzoliraniCevovodiNe.Dock = System.Windows.Forms.DockStyle.Right
        Me.rbIzoliraniCevovodiNe.Location = New System.Drawing.Point(52, 0)
        Me.rbIzoliraniCevovodiNe.Name = "rbIzoliraniCevovodiNe"
        Me.rbIzoliraniCevovodiNe.Size = New System.Drawing.Size(39, 19)
        Me.rbIzoliraniCevovodiNe.TabIndex = 56
        Me.rbIzoliraniCevovodiNe.TabStop = True
        Me.rbIzoliraniCevovodiNe.Tag = "1"
        Me.rbIzoliraniCevovodiNe.Text = "Ne"
        Me.rbIzoliraniCevovodiNe.UseVisualStyleBackColor = True
        '
        'lblCirkulacija
        '
        Me.lblCirkulacija.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblCirkulacija.ForeColor = System.Drawing.Color.DimGray
        Me.lblCirkulacija.Location = New System.Drawing.Point(96, 69)
        Me.lblCirkulacija.Name = "lblCirkulacija"
        Me.lblCirkulacija.Size = New System.Drawing.Size(71, 16)
        Me.lblCirkulacija.TabIndex = 141
        Me.lblCirkulacija.Text = "Cirkulacija"
        Me.lblCirkulacija.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'pnlCirkulacija
        '
        Me.pnlCirkulacija.Controls.Add(Me.rbCirkulacijaDa)
        Me.pnlCirkulacija.Controls.Add(Me.rbCirkulacijaNe)
        Me.pnlCirkulacija.Location = New System.Drawing.Point(173, 65)
        Me.pnlCirkulacija.Name = "pnlCirkulacija"
        Me.pnlCirkulacija.Padding = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.pnlCirkulacija.Size = New System.Drawing.Size(91, 20)
        Me.pnlCirkulacija.TabIndex = 140
        '
        'rbCirkulacijaDa
        '
        Me.rbCirkulacijaDa.AutoSize = True
        Me.rbCirkulacijaDa.Dock = System.Windows.Forms.DockStyle.Left
        Me.rbCirkulacijaDa.Location = New System.Drawing.Point(0, 0)
        Me.rbCirkulacijaDa.Name = "rbCirkulacijaDa"
        Me.rbCirkulacijaDa.Size = New System.Drawing.Size(39, 19)
        Me.rbCirkulacijaDa.TabIndex = 55
        Me.rbCirkulacijaDa.TabStop = True
        Me.rbCirkulacijaDa.Tag = "0"
        Me.rbCirkulacijaDa.Text = "Da"
        Me.rbCirkulacijaDa.UseVisualStyleBackColor = True
        '
        'rbCirkulacijaNe
        '
        Me.rbCirkulacijaNe.AutoSize = True
        Me.rbCirkulacijaNe.Dock = System.Windows.Forms.DockStyle.Right
        Me.rbCirkulacijaNe.Location = New System.Drawing.Point(52, 0)
        Me.rbCirkulacijaNe.Name = "rbCirkulacijaNe"
        Me.rbCirkulacijaNe.Size = New System.Drawing.Size(39, 19)
        Me.rbCirkulacijaNe.TabIndex = 56
        Me.rbCirkulacijaNe.TabStop = True
        Me.rbCirkulacijaNe.Tag = "1"
        Me.rbCirkulacijaNe.Text = "Ne"
        Me.rbCirkulacijaNe.UseVisualStyleBackColor = True
        '
        'cbPrivzete
        '
        Me.cbPrivzete.AutoSize = True
        Me.cbPrivzete.BackColor = System.Drawing.Color.Transparent
        Me.cbPrivzete.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cbPrivzete.Location = New System.Drawing.Point(423, 181)
        Me.cbPrivzete.Name = "cbPrivzete"
        Me.cbPrivzete.Size = New System.Drawing.Size(110, 17)
        Me.cbPrivzete.TabIndex = 142
        Me.cbPrivzete.Text = "Privzete vrednosti"
        Me.cbPrivzete.UseVisualStyleBackColor = False
        '
        'txtLegaRazvoda
        '
        Me.txtLegaRazvoda.BackColor = System.Drawing.SystemColors.Window
        Me.txtLegaRazvoda.CheckInput = True
        Me.txtLegaRazvoda.Enabled = False
        Me.txtLegaRazvoda.ErrorMessage = "Smer je obvezno vnosno polje"
        Me.txtLegaRazvoda.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtLegaRazvoda.InputFormat = BravoLor.cTextBox.eInputFormat.Niz
        Me.txtLegaRazvoda.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtLegaRazvoda.Location = New System.Drawing.Point(173, 146)
        Me.txtLegaRazvoda.MaxLength = 32767
        Me.txtLegaRazvoda.MyBackColor = System.Drawing.Color.White
        Me.txtLegaRazvoda.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtLegaRazvoda.MyReadOnly = True
        Me.txtLegaRazvoda.MyText = ""
        Me.txtLegaRazvoda.Name = "txtLegaRazvoda"
        Me.txtLegaRazvoda.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtLegaRazvoda.SelectOnEnter = False
        Me.txtLegaRazvoda.Size = New System.Drawing.Size(175, 16)
        Me.txtLegaRazvoda.TabIndex = 139
        Me.txtLegaRazvoda.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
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
        Me.txtCona.MyBackColor = System.Drawing.Color.White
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
        Me.txtNaziv.Location = New System.Drawing.Point(172, 41)
        Me.txtNaziv.MaxLength = 50
        Me.txtNaziv.MyBackColor = System.Drawing.Color.White
        Me.txtNaziv.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNaziv.MyReadOnly = False
        Me.txtNaziv.MyText = ""
        Me.txtNaziv.Name = "txtNaziv"
        Me.txtNaziv.SelectOnEnter = False
        Me.txtNaziv.Size = New System.Drawing.Size(344, 16)
        Me.txtNaziv.TabIndex = 52
        Me.txtNaziv.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        '
        'gridInput
        '
        Me.gridInput.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None
        Me.gridInput.AllowResizing = C1.Win.C1FlexGrid.AllowResizingEnum.None
        Me.gridInput.AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None
        Me.gridInput.BackColor = System.Drawing.Color.White
        Me.gridInput.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.None
        Me.gridInput.ColumnInfo = resources.GetString("gridInput.ColumnInfo")
        Me.gridInput.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.gridInput.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.gridInput.ForeColor = System.Drawing.Color.Black
        Me.gridInput.HighLight = C1.Win.C1FlexGrid.HighLightEnum.Never
        Me.gridInput.Location = New System.Drawing.Point(8, 204)
        Me.gridInput.Name = "gridInput"
        Me.gridInput.Rows.Count = 9
        Me.gridInput.Rows.DefaultSize = 20
        Me.gridInput.Rows.MaxSize = 30
        Me.gridInput.Rows.MinSize = 24
        Me.gridInput.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.gridInput.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Cell
        Me.gridInput.ShowButtons = C1.Win.C1FlexGrid.ShowButtonsEnum.Always
        Me.gridInput.ShowSortPosition = C1.Win.C1FlexGrid.ShowSortPositionEnum.None
        Me.gridInput.Size = New System.Drawing.Size(528, 288)
        Me.gridInput.StyleInfo = resources.GetString("gridInput.StyleInfo")
        Me.gridInput.TabIndex = 101
        '
        'cRSTVOnly
        '
        Me.Controls.Add(Me.cbPrivzete)
        Me.Controls.Add(Me.lblCirkulacija)
        Me.Controls.Add(Me.pnlCirkulacija)
        Me.Controls.Add(Me.lblLegaRazvoda)
        Me.Controls.Add(Me.pickLegaRazvoda)
        Me.Controls.Add(Me.txtLegaRazvoda)
        Me.Controls.Add(Me.lblIzoliraniCevovodi)
        Me.Controls.Add(Me.pnlIzoliraniCevovodi)
        Me.Controls.Add(Me.lblCrpalke)
        Me.Controls.Add(Me.pickCona)
        Me.Controls.Add(Me.lblCona)
        Me.Controls.Add(Me.txtCona)
        Me.Controls.Add(Me.gridInput)
        Me.Controls.Add(Me.pnlCrpalke)
        Me.Controls.Add(Me.lblNaziv)
        Me.Controls.Add(Me.txtNaziv)
        Me.Name = "cRSTVOnly"
        Me.Padding = New System.Windows.Forms.Padding(8, 0, 8, 0)
        Me.Size = New System.Drawing.Size(544, 492)
        Me.pnlCrpalke.ResumeLayout(False)
        Me.pnlCrpalke.PerformLayout()
        Me.pnlIzoliraniCevovodi.ResumeLayout(False)
        Me.pnlIzoliraniCevovodi.PerformLayout()
        Me.pnlCirkulacija.ResumeLayout(False)
        Me.pnlCirkulacija.PerformLayout()
        CType(Me.gridInput, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtNaziv As BravoLor.cTextBox
    Friend WithEvents rbCrpalkeNe As System.Windows.Forms.RadioButton
    Friend WithEvents rbCrpalkeDa As System.Windows.Forms.RadioButton
    Friend WithEvents lblNaziv As System.Windows.Forms.Label
    Friend WithEvents pnlCrpalke As System.Windows.Forms.Panel
    Friend WithEvents lblCona As System.Windows.Forms.Label
    Friend WithEvents txtCona As cTextBox
    Friend WithEvents pickCona As Syncfusion.Windows.Forms.ButtonAdv
    Friend WithEvents lblCrpalke As System.Windows.Forms.Label
    Friend WithEvents lblLegaRazvoda As System.Windows.Forms.Label
    Friend WithEvents pickLegaRazvoda As Syncfusion.Windows.Forms.ButtonAdv
    Friend WithEvents txtLegaRazvoda As BravoLor.cTextBox
    Friend WithEvents lblIzoliraniCevovodi As System.Windows.Forms.Label
    Friend WithEvents pnlIzoliraniCevovodi As System.Windows.Forms.Panel
    Friend WithEvents rbIzoliraniCevovodiDa As System.Windows.Forms.RadioButton
    Friend WithEvents rbIzoliraniCevovodiNe As System.Windows.Forms.RadioButton
    Friend WithEvents lblCirkulacija As System.Windows.Forms.Label
    Friend WithEvents pnlCirkulacija As System.Windows.Forms.Panel
    Friend WithEvents rbCirkulacijaDa As System.Windows.Forms.RadioButton
    Friend WithEvents rbCirkulacijaNe As System.Windows.Forms.RadioButton
    Friend WithEvents cbPrivzete As System.Windows.Forms.CheckBox
    Friend WithEvents gridInput As C1.Win.C1FlexGrid.C1FlexGrid
End Class
