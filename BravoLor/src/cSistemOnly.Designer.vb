<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class cSistemOnly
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(cSistemOnly))
        Me.rbZaporedno = New System.Windows.Forms.RadioButton
        Me.rbVzporedno = New System.Windows.Forms.RadioButton
        Me.lblVrsta = New System.Windows.Forms.Label
        Me.lblSteviloGen = New System.Windows.Forms.Label
        Me.lblNaziv = New System.Windows.Forms.Label
        Me.lblCona = New System.Windows.Forms.Label
        Me.lblVezava = New System.Windows.Forms.Label
        Me.pickCona = New Syncfusion.Windows.Forms.ButtonAdv
        Me.pickVrsta = New Syncfusion.Windows.Forms.ButtonAdv
        Me.rbPrioritetaDa = New System.Windows.Forms.RadioButton
        Me.rbPrioritetaNe = New System.Windows.Forms.RadioButton
        Me.pnlVezava = New System.Windows.Forms.Panel
        Me.pnlPrioriteta = New System.Windows.Forms.Panel
        Me.pnlToplaVoda = New System.Windows.Forms.Panel
        Me.rbTVDa = New System.Windows.Forms.RadioButton
        Me.rbTVNe = New System.Windows.Forms.RadioButton
        Me.lblToplaVoda = New System.Windows.Forms.Label
        Me.pnlBottom = New System.Windows.Forms.Panel
        Me.pnlGridCone = New System.Windows.Forms.Panel
        Me.lblTempHVEnota = New System.Windows.Forms.Label
        Me.lblTempTVEnota = New System.Windows.Forms.Label
        Me.txtTempHV = New BravoLor.cTextBox
        Me.txtTempTV = New BravoLor.cTextBox
        Me.lblTempHV = New System.Windows.Forms.Label
        Me.lblTempTV = New System.Windows.Forms.Label
        Me.cbPrivzete = New System.Windows.Forms.CheckBox
        Me.gridInput = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.txtSteviloGen = New BravoLor.cTextBox
        Me.txtVrsta = New BravoLor.cTextBox
        Me.txtNaziv = New BravoLor.cTextBox
        Me.txtCona = New BravoLor.cTextBox
        Me.txtSteviloHra = New BravoLor.cTextBox
        Me.lblSteviloHra = New System.Windows.Forms.Label
        Me.pnlVezava.SuspendLayout()
        Me.pnlPrioriteta.SuspendLayout()
        Me.pnlToplaVoda.SuspendLayout()
        Me.pnlBottom.SuspendLayout()
        Me.pnlGridCone.SuspendLayout()
        CType(Me.gridInput, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'rbZaporedno
        '
        Me.rbZaporedno.AutoSize = True
        Me.rbZaporedno.Enabled = False
        Me.rbZaporedno.Location = New System.Drawing.Point(264, 0)
        Me.rbZaporedno.Name = "rbZaporedno"
        Me.rbZaporedno.Size = New System.Drawing.Size(75, 17)
        Me.rbZaporedno.TabIndex = 56
        Me.rbZaporedno.TabStop = True
        Me.rbZaporedno.Tag = "1"
        Me.rbZaporedno.Text = "zaporedno"
        Me.rbZaporedno.UseVisualStyleBackColor = True
        '
        'rbVzporedno
        '
        Me.rbVzporedno.AutoSize = True
        Me.rbVzporedno.Enabled = False
        Me.rbVzporedno.Location = New System.Drawing.Point(182, 0)
        Me.rbVzporedno.Name = "rbVzporedno"
        Me.rbVzporedno.Size = New System.Drawing.Size(75, 17)
        Me.rbVzporedno.TabIndex = 55
        Me.rbVzporedno.TabStop = True
        Me.rbVzporedno.Tag = "0"
        Me.rbVzporedno.Text = "vzporedno"
        Me.rbVzporedno.UseVisualStyleBackColor = True
        '
        'lblVrsta
        '
        Me.lblVrsta.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblVrsta.ForeColor = System.Drawing.Color.DimGray
        Me.lblVrsta.Location = New System.Drawing.Point(8, 64)
        Me.lblVrsta.Name = "lblVrsta"
        Me.lblVrsta.Size = New System.Drawing.Size(168, 16)
        Me.lblVrsta.TabIndex = 65
        Me.lblVrsta.Text = "Vrsta ogrevalnega sistema"
        Me.lblVrsta.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblSteviloGen
        '
        Me.lblSteviloGen.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblSteviloGen.ForeColor = System.Drawing.Color.DimGray
        Me.lblSteviloGen.Location = New System.Drawing.Point(8, 117)
        Me.lblSteviloGen.Name = "lblSteviloGen"
        Me.lblSteviloGen.Size = New System.Drawing.Size(168, 16)
        Me.lblSteviloGen.TabIndex = 66
        Me.lblSteviloGen.Text = "Število generatorjev toplote"
        Me.lblSteviloGen.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblNaziv
        '
        Me.lblNaziv.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblNaziv.ForeColor = System.Drawing.Color.DimGray
        Me.lblNaziv.Location = New System.Drawing.Point(8, 16)
        Me.lblNaziv.Name = "lblNaziv"
        Me.lblNaziv.Size = New System.Drawing.Size(168, 16)
        Me.lblNaziv.TabIndex = 67
        Me.lblNaziv.Text = "Naziv"
        Me.lblNaziv.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblCona
        '
        Me.lblCona.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblCona.ForeColor = System.Drawing.Color.DimGray
        Me.lblCona.Location = New System.Drawing.Point(8, 40)
        Me.lblCona.Name = "lblCona"
        Me.lblCona.Size = New System.Drawing.Size(168, 16)
        Me.lblCona.TabIndex = 68
        Me.lblCona.Text = "Cona (e)"
        Me.lblCona.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblVezava
        '
        Me.lblVezava.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVezava.ForeColor = System.Drawing.Color.DimGray
        Me.lblVezava.Location = New System.Drawing.Point(106, 1)
        Me.lblVezava.Name = "lblVezava"
        Me.lblVezava.Size = New System.Drawing.Size(70, 16)
        Me.lblVezava.TabIndex = 70
        Me.lblVezava.Text = "Vezava GT"
        '
        'pickCona
        '
        Me.pickCona.Appearance = Syncfusion.Windows.Forms.ButtonAppearance.Office2007
        Me.pickCona.BorderStyleAdv = Syncfusion.Windows.Forms.ButtonAdvBorderStyle.RoundedCorners
        Me.pickCona.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.pickCona.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.pickCona.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.pickCona.Image = CType(resources.GetObject("pickCona.Image"), System.Drawing.Image)
        Me.pickCona.Location = New System.Drawing.Point(504, 40)
        Me.pickCona.Name = "pickCona"
        Me.pickCona.Size = New System.Drawing.Size(15, 15)
        Me.pickCona.TabIndex = 50
        Me.pickCona.UseVisualStyle = False
        Me.pickCona.Visible = False
        '
        'pickVrsta
        '
        Me.pickVrsta.Appearance = Syncfusion.Windows.Forms.ButtonAppearance.Office2007
        Me.pickVrsta.BorderStyleAdv = Syncfusion.Windows.Forms.ButtonAdvBorderStyle.RoundedCorners
        Me.pickVrsta.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.pickVrsta.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.pickVrsta.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.pickVrsta.Image = CType(resources.GetObject("pickVrsta.Image"), System.Drawing.Image)
        Me.pickVrsta.Location = New System.Drawing.Point(504, 64)
        Me.pickVrsta.Name = "pickVrsta"
        Me.pickVrsta.Size = New System.Drawing.Size(15, 15)
        Me.pickVrsta.TabIndex = 71
        Me.pickVrsta.UseVisualStyle = False
        Me.pickVrsta.Visible = False
        '
        'rbPrioritetaDa
        '
        Me.rbPrioritetaDa.AutoSize = True
        Me.rbPrioritetaDa.Enabled = False
        Me.rbPrioritetaDa.Location = New System.Drawing.Point(182, 3)
        Me.rbPrioritetaDa.Name = "rbPrioritetaDa"
        Me.rbPrioritetaDa.Size = New System.Drawing.Size(73, 17)
        Me.rbPrioritetaDa.TabIndex = 73
        Me.rbPrioritetaDa.TabStop = True
        Me.rbPrioritetaDa.Tag = "0"
        Me.rbPrioritetaDa.Text = "s prioriteto"
        Me.rbPrioritetaDa.UseVisualStyleBackColor = True
        '
        'rbPrioritetaNe
        '
        Me.rbPrioritetaNe.AutoSize = True
        Me.rbPrioritetaNe.Enabled = False
        Me.rbPrioritetaNe.Location = New System.Drawing.Point(264, 3)
        Me.rbPrioritetaNe.Name = "rbPrioritetaNe"
        Me.rbPrioritetaNe.Size = New System.Drawing.Size(88, 17)
        Me.rbPrioritetaNe.TabIndex = 74
        Me.rbPrioritetaNe.TabStop = True
        Me.rbPrioritetaNe.Tag = "0"
        Me.rbPrioritetaNe.Text = "brez prioritete"
        Me.rbPrioritetaNe.UseVisualStyleBackColor = True
        '
        'pnlVezava
        '
        Me.pnlVezava.Controls.Add(Me.lblVezava)
        Me.pnlVezava.Controls.Add(Me.rbVzporedno)
        Me.pnlVezava.Controls.Add(Me.rbZaporedno)
        Me.pnlVezava.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlVezava.Location = New System.Drawing.Point(0, 0)
        Me.pnlVezava.Name = "pnlVezava"
        Me.pnlVezava.Size = New System.Drawing.Size(544, 20)
        Me.pnlVezava.TabIndex = 75
        '
        'pnlPrioriteta
        '
        Me.pnlPrioriteta.Controls.Add(Me.rbPrioritetaDa)
        Me.pnlPrioriteta.Controls.Add(Me.rbPrioritetaNe)
        Me.pnlPrioriteta.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlPrioriteta.Location = New System.Drawing.Point(0, 20)
        Me.pnlPrioriteta.Name = "pnlPrioriteta"
        Me.pnlPrioriteta.Size = New System.Drawing.Size(544, 20)
        Me.pnlPrioriteta.TabIndex = 76
        Me.pnlPrioriteta.Visible = False
        '
        'pnlToplaVoda
        '
        Me.pnlToplaVoda.Controls.Add(Me.rbTVDa)
        Me.pnlToplaVoda.Controls.Add(Me.rbTVNe)
        Me.pnlToplaVoda.Enabled = False
        Me.pnlToplaVoda.Location = New System.Drawing.Point(184, 90)
        Me.pnlToplaVoda.Name = "pnlToplaVoda"
        Me.pnlToplaVoda.Padding = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.pnlToplaVoda.Size = New System.Drawing.Size(79, 20)
        Me.pnlToplaVoda.TabIndex = 77
        '
        'rbTVDa
        '
        Me.rbTVDa.AutoSize = True
        Me.rbTVDa.Dock = System.Windows.Forms.DockStyle.Left
        Me.rbTVDa.Location = New System.Drawing.Point(0, 0)
        Me.rbTVDa.Name = "rbTVDa"
        Me.rbTVDa.Size = New System.Drawing.Size(39, 19)
        Me.rbTVDa.TabIndex = 55
        Me.rbTVDa.TabStop = True
        Me.rbTVDa.Tag = "0"
        Me.rbTVDa.Text = "Da"
        Me.rbTVDa.UseVisualStyleBackColor = True
        '
        'rbTVNe
        '
        Me.rbTVNe.AutoSize = True
        Me.rbTVNe.Dock = System.Windows.Forms.DockStyle.Right
        Me.rbTVNe.Location = New System.Drawing.Point(40, 0)
        Me.rbTVNe.Name = "rbTVNe"
        Me.rbTVNe.Size = New System.Drawing.Size(39, 19)
        Me.rbTVNe.TabIndex = 56
        Me.rbTVNe.TabStop = True
        Me.rbTVNe.Tag = "1"
        Me.rbTVNe.Text = "Ne"
        Me.rbTVNe.UseVisualStyleBackColor = True
        '
        'lblToplaVoda
        '
        Me.lblToplaVoda.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblToplaVoda.ForeColor = System.Drawing.Color.DimGray
        Me.lblToplaVoda.Location = New System.Drawing.Point(106, 94)
        Me.lblToplaVoda.Name = "lblToplaVoda"
        Me.lblToplaVoda.Size = New System.Drawing.Size(70, 16)
        Me.lblToplaVoda.TabIndex = 78
        Me.lblToplaVoda.Text = "Topla voda"
        '
        'pnlBottom
        '
        Me.pnlBottom.Controls.Add(Me.pnlGridCone)
        Me.pnlBottom.Controls.Add(Me.pnlPrioriteta)
        Me.pnlBottom.Controls.Add(Me.pnlVezava)
        Me.pnlBottom.Location = New System.Drawing.Point(0, 139)
        Me.pnlBottom.Name = "pnlBottom"
        Me.pnlBottom.Size = New System.Drawing.Size(544, 344)
        Me.pnlBottom.TabIndex = 79
        '
        'pnlGridCone
        '
        Me.pnlGridCone.Controls.Add(Me.lblTempHVEnota)
        Me.pnlGridCone.Controls.Add(Me.lblTempTVEnota)
        Me.pnlGridCone.Controls.Add(Me.txtTempHV)
        Me.pnlGridCone.Controls.Add(Me.txtTempTV)
        Me.pnlGridCone.Controls.Add(Me.lblTempHV)
        Me.pnlGridCone.Controls.Add(Me.lblTempTV)
        Me.pnlGridCone.Controls.Add(Me.cbPrivzete)
        Me.pnlGridCone.Controls.Add(Me.gridInput)
        Me.pnlGridCone.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlGridCone.Location = New System.Drawing.Point(0, 40)
        Me.pnlGridCone.Name = "pnlGridCone"
        Me.pnlGridCone.Size = New System.Drawing.Size(544, 315)
        Me.pnlGridCone.TabIndex = 77
        '
        'lblTempHVEnota
        '
        Me.lblTempHVEnota.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblTempHVEnota.ForeColor = System.Drawing.Color.DimGray
        Me.lblTempHVEnota.Location = New System.Drawing.Point(483, 6)
        Me.lblTempHVEnota.Name = "lblTempHVEnota"
        Me.lblTempHVEnota.Size = New System.Drawing.Size(28, 16)
        Me.lblTempHVEnota.TabIndex = 116
        Me.lblTempHVEnota.Text = "°C"
        '
        'lblTempTVEnota
        '
        Me.lblTempTVEnota.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblTempTVEnota.ForeColor = System.Drawing.Color.DimGray
        Me.lblTempTVEnota.Location = New System.Drawing.Point(224, 6)
        Me.lblTempTVEnota.Name = "lblTempTVEnota"
        Me.lblTempTVEnota.Size = New System.Drawing.Size(28, 16)
        Me.lblTempTVEnota.TabIndex = 117
        Me.lblTempTVEnota.Text = "°C"
        '
        'txtTempHV
        '
        Me.txtTempHV.BackColor = System.Drawing.SystemColors.Window
        Me.txtTempHV.CheckInput = False
        Me.txtTempHV.Enabled = False
        Me.txtTempHV.ErrorMessage = "Volumen hranilnika 1 je obvezno polje"
        Me.txtTempHV.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtTempHV.InputFormat = BravoLor.cTextBox.eInputFormat.SteviloZDecimalko
        Me.txtTempHV.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtTempHV.Location = New System.Drawing.Point(443, 6)
        Me.txtTempHV.MaxLength = 32767
        Me.txtTempHV.MyBackColor = System.Drawing.Color.White
        Me.txtTempHV.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTempHV.MyReadOnly = False
        Me.txtTempHV.MyText = "0"
        Me.txtTempHV.Name = "txtTempHV"
        Me.txtTempHV.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtTempHV.SelectOnEnter = False
        Me.txtTempHV.Size = New System.Drawing.Size(34, 16)
        Me.txtTempHV.TabIndex = 115
        Me.txtTempHV.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'txtTempTV
        '
        Me.txtTempTV.BackColor = System.Drawing.SystemColors.Window
        Me.txtTempTV.CheckInput = False
        Me.txtTempTV.Enabled = False
        Me.txtTempTV.ErrorMessage = "Volumen hranilnika 1 je obvezno polje"
        Me.txtTempTV.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtTempTV.InputFormat = BravoLor.cTextBox.eInputFormat.SteviloZDecimalko
        Me.txtTempTV.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtTempTV.Location = New System.Drawing.Point(184, 6)
        Me.txtTempTV.MaxLength = 32767
        Me.txtTempTV.MyBackColor = System.Drawing.Color.White
        Me.txtTempTV.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTempTV.MyReadOnly = False
        Me.txtTempTV.MyText = "0"
        Me.txtTempTV.Name = "txtTempTV"
        Me.txtTempTV.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtTempTV.SelectOnEnter = False
        Me.txtTempTV.Size = New System.Drawing.Size(34, 16)
        Me.txtTempTV.TabIndex = 114
        Me.txtTempTV.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'lblTempHV
        '
        Me.lblTempHV.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblTempHV.ForeColor = System.Drawing.Color.DimGray
        Me.lblTempHV.Location = New System.Drawing.Point(267, 6)
        Me.lblTempHV.Name = "lblTempHV"
        Me.lblTempHV.Size = New System.Drawing.Size(168, 16)
        Me.lblTempHV.TabIndex = 112
        Me.lblTempHV.Text = "Temperatura hladne vode"
        Me.lblTempHV.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblTempTV
        '
        Me.lblTempTV.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblTempTV.ForeColor = System.Drawing.Color.DimGray
        Me.lblTempTV.Location = New System.Drawing.Point(8, 6)
        Me.lblTempTV.Name = "lblTempTV"
        Me.lblTempTV.Size = New System.Drawing.Size(168, 16)
        Me.lblTempTV.TabIndex = 113
        Me.lblTempTV.Text = "Temperatura tople vode"
        Me.lblTempTV.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cbPrivzete
        '
        Me.cbPrivzete.AutoSize = True
        Me.cbPrivzete.BackColor = System.Drawing.Color.Transparent
        Me.cbPrivzete.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cbPrivzete.Location = New System.Drawing.Point(363, 28)
        Me.cbPrivzete.Name = "cbPrivzete"
        Me.cbPrivzete.Size = New System.Drawing.Size(166, 17)
        Me.cbPrivzete.TabIndex = 111
        Me.cbPrivzete.Text = "Privzete vrednosti po projektu"
        Me.cbPrivzete.UseVisualStyleBackColor = False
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
        Me.gridInput.Location = New System.Drawing.Point(11, 51)
        Me.gridInput.Name = "gridInput"
        Me.gridInput.Rows.Count = 11
        Me.gridInput.Rows.DefaultSize = 20
        Me.gridInput.Rows.MaxSize = 30
        Me.gridInput.Rows.MinSize = 24
        Me.gridInput.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.gridInput.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Cell
        Me.gridInput.ShowButtons = C1.Win.C1FlexGrid.ShowButtonsEnum.Always
        Me.gridInput.ShowSortPosition = C1.Win.C1FlexGrid.ShowSortPositionEnum.None
        Me.gridInput.Size = New System.Drawing.Size(530, 255)
        Me.gridInput.StyleInfo = resources.GetString("gridInput.StyleInfo")
        Me.gridInput.TabIndex = 110
        '
        'txtSteviloGen
        '
        Me.txtSteviloGen.BackColor = System.Drawing.SystemColors.Window
        Me.txtSteviloGen.CheckInput = True
        Me.txtSteviloGen.Enabled = False
        Me.txtSteviloGen.ErrorMessage = "Neto ogrevana prostornina je obvezno vnosno polje"
        Me.txtSteviloGen.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtSteviloGen.InputFormat = BravoLor.cTextBox.eInputFormat.SteviloZDecimalko
        Me.txtSteviloGen.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtSteviloGen.Location = New System.Drawing.Point(184, 117)
        Me.txtSteviloGen.MaxLength = 32767
        Me.txtSteviloGen.MyBackColor = System.Drawing.Color.White
        Me.txtSteviloGen.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSteviloGen.MyReadOnly = False
        Me.txtSteviloGen.MyText = "1"
        Me.txtSteviloGen.Name = "txtSteviloGen"
        Me.txtSteviloGen.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtSteviloGen.SelectOnEnter = False
        Me.txtSteviloGen.Size = New System.Drawing.Size(34, 16)
        Me.txtSteviloGen.TabIndex = 69
        Me.txtSteviloGen.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'txtVrsta
        '
        Me.txtVrsta.BackColor = System.Drawing.SystemColors.Window
        Me.txtVrsta.CheckInput = True
        Me.txtVrsta.Enabled = False
        Me.txtVrsta.ErrorMessage = "Naziv je obvezno vnosno polje"
        Me.txtVrsta.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtVrsta.InputFormat = BravoLor.cTextBox.eInputFormat.Niz
        Me.txtVrsta.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtVrsta.Location = New System.Drawing.Point(184, 64)
        Me.txtVrsta.MaxLength = 50
        Me.txtVrsta.MyBackColor = System.Drawing.Color.White
        Me.txtVrsta.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtVrsta.MyReadOnly = False
        Me.txtVrsta.MyText = ""
        Me.txtVrsta.Name = "txtVrsta"
        Me.txtVrsta.SelectOnEnter = False
        Me.txtVrsta.Size = New System.Drawing.Size(334, 16)
        Me.txtVrsta.TabIndex = 61
        Me.txtVrsta.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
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
        Me.txtNaziv.Location = New System.Drawing.Point(184, 16)
        Me.txtNaziv.MaxLength = 50
        Me.txtNaziv.MyBackColor = System.Drawing.Color.White
        Me.txtNaziv.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNaziv.MyReadOnly = False
        Me.txtNaziv.MyText = ""
        Me.txtNaziv.Name = "txtNaziv"
        Me.txtNaziv.SelectOnEnter = False
        Me.txtNaziv.Size = New System.Drawing.Size(334, 16)
        Me.txtNaziv.TabIndex = 51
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
        Me.txtCona.Location = New System.Drawing.Point(184, 40)
        Me.txtCona.MaxLength = 50
        Me.txtCona.MyBackColor = System.Drawing.Color.White
        Me.txtCona.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtCona.MyReadOnly = True
        Me.txtCona.MyText = ""
        Me.txtCona.Name = "txtCona"
        Me.txtCona.SelectOnEnter = False
        Me.txtCona.Size = New System.Drawing.Size(334, 16)
        Me.txtCona.TabIndex = 52
        Me.txtCona.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'txtSteviloHra
        '
        Me.txtSteviloHra.BackColor = System.Drawing.SystemColors.Window
        Me.txtSteviloHra.CheckInput = False
        Me.txtSteviloHra.Enabled = False
        Me.txtSteviloHra.ErrorMessage = ""
        Me.txtSteviloHra.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtSteviloHra.InputFormat = BravoLor.cTextBox.eInputFormat.SteviloBrezDecimalke
        Me.txtSteviloHra.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtSteviloHra.Location = New System.Drawing.Point(436, 115)
        Me.txtSteviloHra.MaxLength = 1
        Me.txtSteviloHra.MyBackColor = System.Drawing.Color.White
        Me.txtSteviloHra.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSteviloHra.MyReadOnly = False
        Me.txtSteviloHra.MyText = "1"
        Me.txtSteviloHra.Name = "txtSteviloHra"
        Me.txtSteviloHra.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtSteviloHra.SelectOnEnter = False
        Me.txtSteviloHra.Size = New System.Drawing.Size(34, 16)
        Me.txtSteviloHra.TabIndex = 107
        Me.txtSteviloHra.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'lblSteviloHra
        '
        Me.lblSteviloHra.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblSteviloHra.ForeColor = System.Drawing.Color.DimGray
        Me.lblSteviloHra.Location = New System.Drawing.Point(262, 117)
        Me.lblSteviloHra.Name = "lblSteviloHra"
        Me.lblSteviloHra.Size = New System.Drawing.Size(168, 16)
        Me.lblSteviloHra.TabIndex = 106
        Me.lblSteviloHra.Text = "Število hranilnikov toplote"
        Me.lblSteviloHra.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cSistemOnly
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.txtSteviloHra)
        Me.Controls.Add(Me.lblSteviloHra)
        Me.Controls.Add(Me.pnlBottom)
        Me.Controls.Add(Me.lblToplaVoda)
        Me.Controls.Add(Me.pnlToplaVoda)
        Me.Controls.Add(Me.pickCona)
        Me.Controls.Add(Me.pickVrsta)
        Me.Controls.Add(Me.txtSteviloGen)
        Me.Controls.Add(Me.lblCona)
        Me.Controls.Add(Me.lblNaziv)
        Me.Controls.Add(Me.lblSteviloGen)
        Me.Controls.Add(Me.lblVrsta)
        Me.Controls.Add(Me.txtVrsta)
        Me.Controls.Add(Me.txtNaziv)
        Me.Controls.Add(Me.txtCona)
        Me.Name = "cSistemOnly"
        Me.Size = New System.Drawing.Size(544, 492)
        Me.pnlVezava.ResumeLayout(False)
        Me.pnlVezava.PerformLayout()
        Me.pnlPrioriteta.ResumeLayout(False)
        Me.pnlPrioriteta.PerformLayout()
        Me.pnlToplaVoda.ResumeLayout(False)
        Me.pnlToplaVoda.PerformLayout()
        Me.pnlBottom.ResumeLayout(False)
        Me.pnlGridCone.ResumeLayout(False)
        Me.pnlGridCone.PerformLayout()
        CType(Me.gridInput, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pickCona As Syncfusion.Windows.Forms.ButtonAdv
    Friend WithEvents txtNaziv As BravoLor.cTextBox
    Friend WithEvents txtCona As BravoLor.cTextBox
    Friend WithEvents rbZaporedno As System.Windows.Forms.RadioButton
    Friend WithEvents rbVzporedno As System.Windows.Forms.RadioButton
    Friend WithEvents txtVrsta As BravoLor.cTextBox
    Friend WithEvents lblVrsta As System.Windows.Forms.Label
    Friend WithEvents lblSteviloGen As System.Windows.Forms.Label
    Friend WithEvents lblNaziv As System.Windows.Forms.Label
    Friend WithEvents lblCona As System.Windows.Forms.Label
    Friend WithEvents txtSteviloGen As BravoLor.cTextBox
    Friend WithEvents lblVezava As System.Windows.Forms.Label
    Friend WithEvents pickVrsta As Syncfusion.Windows.Forms.ButtonAdv
    Friend WithEvents rbPrioritetaDa As System.Windows.Forms.RadioButton
    Friend WithEvents rbPrioritetaNe As System.Windows.Forms.RadioButton
    Friend WithEvents pnlVezava As System.Windows.Forms.Panel
    Friend WithEvents pnlPrioriteta As System.Windows.Forms.Panel
    Friend WithEvents pnlToplaVoda As System.Windows.Forms.Panel
    Friend WithEvents rbTVDa As System.Windows.Forms.RadioButton
    Friend WithEvents rbTVNe As System.Windows.Forms.RadioButton
    Friend WithEvents lblToplaVoda As System.Windows.Forms.Label
    Friend WithEvents pnlBottom As System.Windows.Forms.Panel
    Friend WithEvents pnlGridCone As System.Windows.Forms.Panel
    Friend WithEvents cbPrivzete As System.Windows.Forms.CheckBox
    Friend WithEvents lblTempHVEnota As System.Windows.Forms.Label
    Friend WithEvents lblTempTVEnota As System.Windows.Forms.Label
    Friend WithEvents txtTempHV As BravoLor.cTextBox
    Friend WithEvents txtTempTV As BravoLor.cTextBox
    Friend WithEvents lblTempHV As System.Windows.Forms.Label
    Friend WithEvents lblTempTV As System.Windows.Forms.Label
    Friend WithEvents txtSteviloHra As BravoLor.cTextBox
    Friend WithEvents lblSteviloHra As System.Windows.Forms.Label
    Friend WithEvents gridInput As C1.Win.C1FlexGrid.C1FlexGrid

End Class
