<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class cSistemOgrevanje
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(cSistemOgrevanje))
        Me.pnlForm = New System.Windows.Forms.Panel()
        Me.tabSistem = New Syncfusion.Windows.Forms.Tools.TabControlAdv()
        Me.tpsistem = New Syncfusion.Windows.Forms.Tools.TabPageAdv()
        Me.tpGeneratorji = New Syncfusion.Windows.Forms.Tools.TabPageAdv()
        Me.tpHranilniki = New Syncfusion.Windows.Forms.Tools.TabPageAdv()
        Me.tpRazvodni = New Syncfusion.Windows.Forms.Tools.TabPageAdv()
        Me.tpOgrevala = New Syncfusion.Windows.Forms.Tools.TabPageAdv()
        Me.pnlRight = New Syncfusion.Windows.Forms.Tools.GradientPanel()
        Me.gbGrids = New System.Windows.Forms.GroupBox()
        Me.gridPovezani = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.pnlButtonsPovezani = New System.Windows.Forms.Panel()
        Me.btnBrisiPovezani = New System.Windows.Forms.Button()
        Me.btnNovPovezani = New System.Windows.Forms.Button()
        Me.btnUrediPovezani = New System.Windows.Forms.Button()
        Me.btnPotrdiPovezani = New System.Windows.Forms.Button()
        Me.btnPrekliciPovezani = New System.Windows.Forms.Button()
        Me.pnlSeznam = New Syncfusion.Windows.Forms.Tools.GradientPanel()
        Me.gridSistemi = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.pnlButtons = New System.Windows.Forms.Panel()
        Me.btnAnaliza = New System.Windows.Forms.Button()
        Me.btnBrisi = New System.Windows.Forms.Button()
        Me.btnNov = New System.Windows.Forms.Button()
        Me.cmNov = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuRocni = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuWizard = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnUredi = New System.Windows.Forms.Button()
        Me.btnPotrdi = New System.Windows.Forms.Button()
        Me.btnPreklici = New System.Windows.Forms.Button()
        Me.pnlForm.SuspendLayout()
        CType(Me.tabSistem, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabSistem.SuspendLayout()
        CType(Me.pnlRight, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlRight.SuspendLayout()
        Me.gbGrids.SuspendLayout()
        CType(Me.gridPovezani, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlButtonsPovezani.SuspendLayout()
        CType(Me.pnlSeznam, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlSeznam.SuspendLayout()
        CType(Me.gridSistemi, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlButtons.SuspendLayout()
        Me.cmNov.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlForm
        '
        Me.pnlForm.BackColor = System.Drawing.Color.Transparent
        Me.pnlForm.Controls.Add(Me.tabSistem)
        Me.pnlForm.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlForm.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.pnlForm.Location = New System.Drawing.Point(296, 0)
        Me.pnlForm.Name = "pnlForm"
        Me.pnlForm.Padding = New System.Windows.Forms.Padding(5, 18, 0, 0)
        Me.pnlForm.Size = New System.Drawing.Size(545, 673)
        Me.pnlForm.TabIndex = 2
        Me.pnlForm.Visible = False
        '
        'tabSistem
        '
        Me.tabSistem.ActiveTabColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.tabSistem.ActiveTabFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.tabSistem.BackColor = System.Drawing.Color.White
        Me.tabSistem.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tabSistem.BorderWidth = 1
        Me.tabSistem.Controls.Add(Me.tpsistem)
        Me.tabSistem.Controls.Add(Me.tpGeneratorji)
        Me.tabSistem.Controls.Add(Me.tpHranilniki)
        Me.tabSistem.Controls.Add(Me.tpRazvodni)
        Me.tabSistem.Controls.Add(Me.tpOgrevala)
        Me.tabSistem.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabSistem.FixedSingleBorderColor = System.Drawing.Color.Transparent
        Me.tabSistem.FocusOnTabClick = False
        Me.tabSistem.InactiveTabColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.tabSistem.Location = New System.Drawing.Point(5, 18)
        Me.tabSistem.Name = "tabSistem"
        Me.tabSistem.Office2007ColorScheme = CType(-1, Syncfusion.Windows.Forms.Office2007Theme)
        Me.tabSistem.Size = New System.Drawing.Size(540, 655)
        Me.tabSistem.TabIndex = 10
        Me.tabSistem.TabPanelBackColor = System.Drawing.Color.White
        Me.tabSistem.TabStyle = GetType(Syncfusion.Windows.Forms.Tools.TabRendererBlendDark)
        '
        'tpsistem
        '
        Me.tpsistem.BackColor = System.Drawing.Color.White
        Me.tpsistem.Image = Nothing
        Me.tpsistem.ImageSize = New System.Drawing.Size(16, 16)
        Me.tpsistem.Location = New System.Drawing.Point(0, 21)
        Me.tpsistem.Name = "tpsistem"
        Me.tpsistem.ShowCloseButton = True
        Me.tpsistem.Size = New System.Drawing.Size(540, 634)
        Me.tpsistem.TabBackColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.tpsistem.TabIndex = 1
        Me.tpsistem.Text = "Sistem ogrevanja"
        Me.tpsistem.ThemesEnabled = False
        '
        'tpGeneratorji
        '
        Me.tpGeneratorji.Image = Nothing
        Me.tpGeneratorji.ImageSize = New System.Drawing.Size(16, 16)
        Me.tpGeneratorji.Location = New System.Drawing.Point(0, 21)
        Me.tpGeneratorji.Name = "tpGeneratorji"
        Me.tpGeneratorji.ShowCloseButton = True
        Me.tpGeneratorji.Size = New System.Drawing.Size(540, 634)
        Me.tpGeneratorji.TabBackColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.tpGeneratorji.TabIndex = 2
        Me.tpGeneratorji.Text = "Generatorji"
        Me.tpGeneratorji.ThemesEnabled = False
        '
        'tpHranilniki
        '
        Me.tpHranilniki.Image = Nothing
        Me.tpHranilniki.ImageSize = New System.Drawing.Size(16, 16)
        Me.tpHranilniki.Location = New System.Drawing.Point(0, 21)
        Me.tpHranilniki.Name = "tpHranilniki"
        Me.tpHranilniki.ShowCloseButton = True
        Me.tpHranilniki.Size = New System.Drawing.Size(540, 634)
        Me.tpHranilniki.TabBackColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.tpHranilniki.TabIndex = 4
        Me.tpHranilniki.Text = "Hranilniki toplote"
        Me.tpHranilniki.ThemesEnabled = False
        '
        'tpRazvodni
        '
        Me.tpRazvodni.Image = Nothing
        Me.tpRazvodni.ImageSize = New System.Drawing.Size(16, 16)
        Me.tpRazvodni.Location = New System.Drawing.Point(0, 21)
        Me.tpRazvodni.Name = "tpRazvodni"
        Me.tpRazvodni.ShowCloseButton = True
        Me.tpRazvodni.Size = New System.Drawing.Size(540, 634)
        Me.tpRazvodni.TabBackColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.tpRazvodni.TabIndex = 3
        Me.tpRazvodni.Text = "Razvodni sistemi"
        Me.tpRazvodni.ThemesEnabled = False
        '
        'tpOgrevala
        '
        Me.tpOgrevala.Image = Nothing
        Me.tpOgrevala.ImageSize = New System.Drawing.Size(16, 16)
        Me.tpOgrevala.Location = New System.Drawing.Point(0, 21)
        Me.tpOgrevala.Name = "tpOgrevala"
        Me.tpOgrevala.ShowCloseButton = True
        Me.tpOgrevala.Size = New System.Drawing.Size(540, 634)
        Me.tpOgrevala.TabBackColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.tpOgrevala.TabIndex = 5
        Me.tpOgrevala.Text = "Ogrevala"
        Me.tpOgrevala.ThemesEnabled = False
        '
        'pnlRight
        '
        Me.pnlRight.BackColor = System.Drawing.Color.White
        Me.pnlRight.Border3DStyle = System.Windows.Forms.Border3DStyle.Flat
        Me.pnlRight.BorderColor = System.Drawing.Color.Gray
        Me.pnlRight.BorderSides = System.Windows.Forms.Border3DSide.Right
        Me.pnlRight.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlRight.Controls.Add(Me.pnlSeznam)
        Me.pnlRight.Dock = System.Windows.Forms.DockStyle.Left
        Me.pnlRight.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.pnlRight.Location = New System.Drawing.Point(0, 0)
        Me.pnlRight.Name = "pnlRight"
        Me.pnlRight.Size = New System.Drawing.Size(296, 673)
        Me.pnlRight.TabIndex = 3
        '
        'gbGrids
        '
        Me.gbGrids.Controls.Add(Me.gridPovezani)
        Me.gbGrids.Controls.Add(Me.pnlButtonsPovezani)
        Me.gbGrids.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbGrids.ForeColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.gbGrids.Location = New System.Drawing.Point(5, 198)
        Me.gbGrids.Name = "gbGrids"
        Me.gbGrids.Padding = New System.Windows.Forms.Padding(5, 10, 5, 5)
        Me.gbGrids.Size = New System.Drawing.Size(284, 438)
        Me.gbGrids.TabIndex = 42
        Me.gbGrids.TabStop = False
        Me.gbGrids.Text = "Povezani"
        Me.gbGrids.Visible = False
        '
        'gridPovezani
        '
        Me.gridPovezani.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None
        Me.gridPovezani.AllowEditing = False
        Me.gridPovezani.AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None
        Me.gridPovezani.BackColor = System.Drawing.Color.Transparent
        Me.gridPovezani.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.None
        Me.gridPovezani.ColumnInfo = "1,0,0,0,0,90,Columns:0{Width:190;Name:""Sistem"";Caption:""Povezani"";}" & Global.Microsoft.VisualBasic.ChrW(9)
        Me.gridPovezani.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridPovezani.ExtendLastCol = True
        Me.gridPovezani.FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.None
        Me.gridPovezani.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.gridPovezani.Location = New System.Drawing.Point(5, 24)
        Me.gridPovezani.Name = "gridPovezani"
        Me.gridPovezani.Rows.Count = 2
        Me.gridPovezani.Rows.DefaultSize = 20
        Me.gridPovezani.Rows.MinSize = 25
        Me.gridPovezani.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.gridPovezani.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
        Me.gridPovezani.Size = New System.Drawing.Size(274, 379)
        Me.gridPovezani.StyleInfo = resources.GetString("gridPovezani.StyleInfo")
        Me.gridPovezani.TabIndex = 30
        '
        'pnlButtonsPovezani
        '
        Me.pnlButtonsPovezani.Controls.Add(Me.btnBrisiPovezani)
        Me.pnlButtonsPovezani.Controls.Add(Me.btnNovPovezani)
        Me.pnlButtonsPovezani.Controls.Add(Me.btnUrediPovezani)
        Me.pnlButtonsPovezani.Controls.Add(Me.btnPotrdiPovezani)
        Me.pnlButtonsPovezani.Controls.Add(Me.btnPrekliciPovezani)
        Me.pnlButtonsPovezani.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlButtonsPovezani.Location = New System.Drawing.Point(5, 403)
        Me.pnlButtonsPovezani.Name = "pnlButtonsPovezani"
        Me.pnlButtonsPovezani.Size = New System.Drawing.Size(274, 30)
        Me.pnlButtonsPovezani.TabIndex = 31
        '
        'btnBrisiPovezani
        '
        Me.btnBrisiPovezani.BackColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.btnBrisiPovezani.FlatAppearance.BorderSize = 0
        Me.btnBrisiPovezani.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBrisiPovezani.ForeColor = System.Drawing.Color.White
        Me.btnBrisiPovezani.Location = New System.Drawing.Point(132, 10)
        Me.btnBrisiPovezani.Name = "btnBrisiPovezani"
        Me.btnBrisiPovezani.Size = New System.Drawing.Size(60, 20)
        Me.btnBrisiPovezani.TabIndex = 32
        Me.btnBrisiPovezani.Text = "Briši"
        Me.btnBrisiPovezani.UseVisualStyleBackColor = False
        Me.btnBrisiPovezani.Visible = False
        '
        'btnNovPovezani
        '
        Me.btnNovPovezani.BackColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.btnNovPovezani.FlatAppearance.BorderSize = 0
        Me.btnNovPovezani.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNovPovezani.ForeColor = System.Drawing.Color.White
        Me.btnNovPovezani.Location = New System.Drawing.Point(0, 10)
        Me.btnNovPovezani.Name = "btnNovPovezani"
        Me.btnNovPovezani.Size = New System.Drawing.Size(60, 20)
        Me.btnNovPovezani.TabIndex = 31
        Me.btnNovPovezani.Text = "Nov"
        Me.btnNovPovezani.UseVisualStyleBackColor = False
        '
        'btnUrediPovezani
        '
        Me.btnUrediPovezani.BackColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.btnUrediPovezani.FlatAppearance.BorderSize = 0
        Me.btnUrediPovezani.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnUrediPovezani.ForeColor = System.Drawing.Color.White
        Me.btnUrediPovezani.Location = New System.Drawing.Point(66, 10)
        Me.btnUrediPovezani.Name = "btnUrediPovezani"
        Me.btnUrediPovezani.Size = New System.Drawing.Size(60, 20)
        Me.btnUrediPovezani.TabIndex = 30
        Me.btnUrediPovezani.Text = "Spremeni"
        Me.btnUrediPovezani.UseVisualStyleBackColor = False
        Me.btnUrediPovezani.Visible = False
        '
        'btnPotrdiPovezani
        '
        Me.btnPotrdiPovezani.BackColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.btnPotrdiPovezani.FlatAppearance.BorderSize = 0
        Me.btnPotrdiPovezani.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPotrdiPovezani.ForeColor = System.Drawing.Color.White
        Me.btnPotrdiPovezani.Location = New System.Drawing.Point(0, 10)
        Me.btnPotrdiPovezani.Name = "btnPotrdiPovezani"
        Me.btnPotrdiPovezani.Size = New System.Drawing.Size(60, 20)
        Me.btnPotrdiPovezani.TabIndex = 33
        Me.btnPotrdiPovezani.Text = "Potrdi"
        Me.btnPotrdiPovezani.UseVisualStyleBackColor = False
        Me.btnPotrdiPovezani.Visible = False
        '
        'btnPrekliciPovezani
        '
        Me.btnPrekliciPovezani.BackColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.btnPrekliciPovezani.FlatAppearance.BorderSize = 0
        Me.btnPrekliciPovezani.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPrekliciPovezani.ForeColor = System.Drawing.Color.White
        Me.btnPrekliciPovezani.Location = New System.Drawing.Point(66, 10)
        Me.btnPrekliciPovezani.Name = "btnPrekliciPovezani"
        Me.btnPrekliciPovezani.Size = New System.Drawing.Size(60, 20)
        Me.btnPrekliciPovezani.TabIndex = 34
        Me.btnPrekliciPovezani.Text = "Prekliči"
        Me.btnPrekliciPovezani.UseVisualStyleBackColor = False
        Me.btnPrekliciPovezani.Visible = False
        '
        'pnlSeznam
        '
        Me.pnlSeznam.Border3DStyle = System.Windows.Forms.Border3DStyle.Flat
        Me.pnlSeznam.BorderColor = System.Drawing.Color.Silver
        Me.pnlSeznam.BorderSingle = System.Windows.Forms.ButtonBorderStyle.None
        Me.pnlSeznam.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.pnlSeznam.Controls.Add(Me.gbGrids)
        Me.pnlSeznam.Controls.Add(Me.gridSistemi)
        Me.pnlSeznam.Controls.Add(Me.pnlButtons)
        Me.pnlSeznam.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlSeznam.Location = New System.Drawing.Point(0, 0)
        Me.pnlSeznam.Name = "pnlSeznam"
        Me.pnlSeznam.Padding = New System.Windows.Forms.Padding(5, 18, 5, 5)
        Me.pnlSeznam.Size = New System.Drawing.Size(294, 671)
        Me.pnlSeznam.TabIndex = 43
        '
        'gridSistemi
        '
        Me.gridSistemi.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None
        Me.gridSistemi.AllowEditing = False
        Me.gridSistemi.AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None
        Me.gridSistemi.BackColor = System.Drawing.Color.Transparent
        Me.gridSistemi.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.None
        Me.gridSistemi.ColumnInfo = "1,0,0,0,0,90,Columns:0{Width:190;Name:""Sistem"";Caption:""Sistem"";}" & Global.Microsoft.VisualBasic.ChrW(9)
        Me.gridSistemi.Dock = System.Windows.Forms.DockStyle.Top
        Me.gridSistemi.ExtendLastCol = True
        Me.gridSistemi.FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.None
        Me.gridSistemi.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.gridSistemi.Location = New System.Drawing.Point(5, 18)
        Me.gridSistemi.Name = "gridSistemi"
        Me.gridSistemi.Rows.Count = 2
        Me.gridSistemi.Rows.DefaultSize = 20
        Me.gridSistemi.Rows.MinSize = 25
        Me.gridSistemi.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.gridSistemi.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
        Me.gridSistemi.Size = New System.Drawing.Size(284, 180)
        Me.gridSistemi.StyleInfo = resources.GetString("gridSistemi.StyleInfo")
        Me.gridSistemi.TabIndex = 29
        '
        'pnlButtons
        '
        Me.pnlButtons.Controls.Add(Me.btnAnaliza)
        Me.pnlButtons.Controls.Add(Me.btnBrisi)
        Me.pnlButtons.Controls.Add(Me.btnNov)
        Me.pnlButtons.Controls.Add(Me.btnUredi)
        Me.pnlButtons.Controls.Add(Me.btnPotrdi)
        Me.pnlButtons.Controls.Add(Me.btnPreklici)
        Me.pnlButtons.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlButtons.Location = New System.Drawing.Point(5, 636)
        Me.pnlButtons.Name = "pnlButtons"
        Me.pnlButtons.Size = New System.Drawing.Size(284, 30)
        Me.pnlButtons.TabIndex = 30
        '
        'btnAnaliza
        '
        Me.btnAnaliza.BackColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.btnAnaliza.FlatAppearance.BorderSize = 0
        Me.btnAnaliza.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAnaliza.ForeColor = System.Drawing.Color.White
        Me.btnAnaliza.Location = New System.Drawing.Point(198, 10)
        Me.btnAnaliza.Name = "btnAnaliza"
        Me.btnAnaliza.Size = New System.Drawing.Size(60, 20)
        Me.btnAnaliza.TabIndex = 35
        Me.btnAnaliza.Text = "Analiziraj"
        Me.btnAnaliza.UseVisualStyleBackColor = False
        Me.btnAnaliza.Visible = False
        '
        'btnBrisi
        '
        Me.btnBrisi.BackColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.btnBrisi.FlatAppearance.BorderSize = 0
        Me.btnBrisi.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBrisi.ForeColor = System.Drawing.Color.White
        Me.btnBrisi.Location = New System.Drawing.Point(132, 10)
        Me.btnBrisi.Name = "btnBrisi"
        Me.btnBrisi.Size = New System.Drawing.Size(60, 20)
        Me.btnBrisi.TabIndex = 32
        Me.btnBrisi.Text = "Briši"
        Me.btnBrisi.UseVisualStyleBackColor = False
        Me.btnBrisi.Visible = False
        '
        'btnNov
        '
        Me.btnNov.BackColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.btnNov.ContextMenuStrip = Me.cmNov
        Me.btnNov.FlatAppearance.BorderSize = 0
        Me.btnNov.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNov.ForeColor = System.Drawing.Color.White
        Me.btnNov.Location = New System.Drawing.Point(0, 10)
        Me.btnNov.Name = "btnNov"
        Me.btnNov.Size = New System.Drawing.Size(60, 20)
        Me.btnNov.TabIndex = 31
        Me.btnNov.Text = "Nov"
        Me.btnNov.UseVisualStyleBackColor = False
        '
        'cmNov
        '
        Me.cmNov.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuRocni, Me.mnuWizard})
        Me.cmNov.Name = "cmNov"
        Me.cmNov.Size = New System.Drawing.Size(214, 48)
        '
        'mnuRocni
        '
        Me.mnuRocni.Name = "mnuRocni"
        Me.mnuRocni.Size = New System.Drawing.Size(213, 22)
        Me.mnuRocni.Text = "Ročni vnos"
        '
        'mnuWizard
        '
        Me.mnuWizard.Name = "mnuWizard"
        Me.mnuWizard.Size = New System.Drawing.Size(213, 22)
        Me.mnuWizard.Text = "Vnos s pomočjo čarovnika"
        '
        'btnUredi
        '
        Me.btnUredi.BackColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.btnUredi.FlatAppearance.BorderSize = 0
        Me.btnUredi.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnUredi.ForeColor = System.Drawing.Color.White
        Me.btnUredi.Location = New System.Drawing.Point(66, 10)
        Me.btnUredi.Name = "btnUredi"
        Me.btnUredi.Size = New System.Drawing.Size(60, 20)
        Me.btnUredi.TabIndex = 30
        Me.btnUredi.Text = "Spremeni"
        Me.btnUredi.UseVisualStyleBackColor = False
        Me.btnUredi.Visible = False
        '
        'btnPotrdi
        '
        Me.btnPotrdi.BackColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.btnPotrdi.FlatAppearance.BorderSize = 0
        Me.btnPotrdi.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPotrdi.ForeColor = System.Drawing.Color.White
        Me.btnPotrdi.Location = New System.Drawing.Point(0, 10)
        Me.btnPotrdi.Name = "btnPotrdi"
        Me.btnPotrdi.Size = New System.Drawing.Size(60, 20)
        Me.btnPotrdi.TabIndex = 33
        Me.btnPotrdi.Text = "Potrdi"
        Me.btnPotrdi.UseVisualStyleBackColor = False
        Me.btnPotrdi.Visible = False
        '
        'btnPreklici
        '
        Me.btnPreklici.BackColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.btnPreklici.FlatAppearance.BorderSize = 0
        Me.btnPreklici.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPreklici.ForeColor = System.Drawing.Color.White
        Me.btnPreklici.Location = New System.Drawing.Point(66, 10)
        Me.btnPreklici.Name = "btnPreklici"
        Me.btnPreklici.Size = New System.Drawing.Size(60, 20)
        Me.btnPreklici.TabIndex = 34
        Me.btnPreklici.Text = "Prekliči"
        Me.btnPreklici.UseVisualStyleBackColor = False
        Me.btnPreklici.Visible = False
        '
        'cSistemOgrevanje
        '
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.pnlForm)
        Me.Controls.Add(Me.pnlRight)
        Me.Name = "cSistemOgrevanje"
        Me.Size = New System.Drawing.Size(841, 673)
        Me.pnlForm.ResumeLayout(False)
        CType(Me.tabSistem, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabSistem.ResumeLayout(False)
        CType(Me.pnlRight, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlRight.ResumeLayout(False)
        Me.gbGrids.ResumeLayout(False)
        CType(Me.gridPovezani, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlButtonsPovezani.ResumeLayout(False)
        CType(Me.pnlSeznam, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlSeznam.ResumeLayout(False)
        CType(Me.gridSistemi, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlButtons.ResumeLayout(False)
        Me.cmNov.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlForm As System.Windows.Forms.Panel
    Friend WithEvents pnlRight As Syncfusion.Windows.Forms.Tools.GradientPanel
    Friend WithEvents gbGrids As System.Windows.Forms.GroupBox
    Friend WithEvents tabSistem As Syncfusion.Windows.Forms.Tools.TabControlAdv
    Friend WithEvents tpsistem As Syncfusion.Windows.Forms.Tools.TabPageAdv
    Friend WithEvents tpGeneratorji As Syncfusion.Windows.Forms.Tools.TabPageAdv
    Friend WithEvents tpRazvodni As Syncfusion.Windows.Forms.Tools.TabPageAdv
    Friend WithEvents btnBrisi As System.Windows.Forms.Button
    Friend WithEvents btnNov As System.Windows.Forms.Button
    Friend WithEvents btnUredi As System.Windows.Forms.Button
    Friend WithEvents btnPotrdi As System.Windows.Forms.Button
    Friend WithEvents btnPreklici As System.Windows.Forms.Button
    Friend WithEvents pnlSeznam As Syncfusion.Windows.Forms.Tools.GradientPanel
    Friend WithEvents pnlButtons As System.Windows.Forms.Panel
    Friend WithEvents pnlButtonsPovezani As System.Windows.Forms.Panel
    Friend WithEvents btnBrisiPovezani As System.Windows.Forms.Button
    Friend WithEvents btnNovPovezani As System.Windows.Forms.Button
    Friend WithEvents btnPrekliciPovezani As System.Windows.Forms.Button
    Friend WithEvents btnUrediPovezani As System.Windows.Forms.Button
    Friend WithEvents btnPotrdiPovezani As System.Windows.Forms.Button
    Friend WithEvents gridPovezani As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents tpHranilniki As Syncfusion.Windows.Forms.Tools.TabPageAdv
    Friend WithEvents tpOgrevala As Syncfusion.Windows.Forms.Tools.TabPageAdv
    Friend WithEvents cmNov As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuRocni As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuWizard As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents gridSistemi As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents btnAnaliza As System.Windows.Forms.Button

End Class
