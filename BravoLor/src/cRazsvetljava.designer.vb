<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class cRazsvetljava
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(cRazsvetljava))
        Me.pnlVsebina = New System.Windows.Forms.Panel()
        Me.pickNamembnost = New Syncfusion.Windows.Forms.ButtonAdv()
        Me.pickCona = New Syncfusion.Windows.Forms.ButtonAdv()
        Me.gridInput = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.txtNamembnost = New BravoLor.cTextBox()
        Me.txtCona = New BravoLor.cTextBox()
        Me.lblNamembnost = New System.Windows.Forms.Label()
        Me.lblCona = New System.Windows.Forms.Label()
        Me.imList = New System.Windows.Forms.ImageList(Me.components)
        Me.pnlVsebinaOut = New System.Windows.Forms.Panel()
        Me.pnlHeader = New System.Windows.Forms.Panel()
        Me.lblNaslov = New BravoLor.cNaziv()
        Me.btnPreklici = New System.Windows.Forms.Button()
        Me.btnPotrdi = New System.Windows.Forms.Button()
        Me.pnlSeznam = New Syncfusion.Windows.Forms.Tools.GradientPanel()
        Me.btnBrisi = New System.Windows.Forms.Button()
        Me.btnNov = New System.Windows.Forms.Button()
        Me.btnUredi = New System.Windows.Forms.Button()
        Me.gridSistemi = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.imStatus = New System.Windows.Forms.ImageList(Me.components)
        Me.pnlVsebina.SuspendLayout()
        CType(Me.gridInput, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlVsebinaOut.SuspendLayout()
        Me.pnlHeader.SuspendLayout()
        CType(Me.pnlSeznam, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlSeznam.SuspendLayout()
        CType(Me.gridSistemi, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlVsebina
        '
        Me.pnlVsebina.BackColor = System.Drawing.Color.White
        Me.pnlVsebina.Controls.Add(Me.pickNamembnost)
        Me.pnlVsebina.Controls.Add(Me.pickCona)
        Me.pnlVsebina.Controls.Add(Me.gridInput)
        Me.pnlVsebina.Controls.Add(Me.txtNamembnost)
        Me.pnlVsebina.Controls.Add(Me.txtCona)
        Me.pnlVsebina.Controls.Add(Me.lblNamembnost)
        Me.pnlVsebina.Controls.Add(Me.lblCona)
        Me.pnlVsebina.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlVsebina.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.pnlVsebina.Location = New System.Drawing.Point(5, 34)
        Me.pnlVsebina.Name = "pnlVsebina"
        Me.pnlVsebina.Size = New System.Drawing.Size(539, 639)
        Me.pnlVsebina.TabIndex = 2
        '
        'pickNamembnost
        '
        Me.pickNamembnost.Appearance = Syncfusion.Windows.Forms.ButtonAppearance.Office2003
        Me.pickNamembnost.BorderStyleAdv = Syncfusion.Windows.Forms.ButtonAdvBorderStyle.Bump
        Me.pickNamembnost.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.pickNamembnost.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Silver
        Me.pickNamembnost.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.pickNamembnost.Image = CType(resources.GetObject("pickNamembnost.Image"), System.Drawing.Image)
        Me.pickNamembnost.Location = New System.Drawing.Point(470, 69)
        Me.pickNamembnost.Name = "pickNamembnost"
        Me.pickNamembnost.Size = New System.Drawing.Size(15, 15)
        Me.pickNamembnost.TabIndex = 0
        Me.pickNamembnost.Visible = False
        '
        'pickCona
        '
        Me.pickCona.Appearance = Syncfusion.Windows.Forms.ButtonAppearance.Office2003
        Me.pickCona.BorderStyleAdv = Syncfusion.Windows.Forms.ButtonAdvBorderStyle.Bump
        Me.pickCona.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.pickCona.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Silver
        Me.pickCona.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.pickCona.Image = CType(resources.GetObject("pickCona.Image"), System.Drawing.Image)
        Me.pickCona.Location = New System.Drawing.Point(470, 41)
        Me.pickCona.Name = "pickCona"
        Me.pickCona.Size = New System.Drawing.Size(15, 15)
        Me.pickCona.TabIndex = 0
        Me.pickCona.Visible = False
        '
        'gridInput
        '
        Me.gridInput.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None
        Me.gridInput.AllowResizing = C1.Win.C1FlexGrid.AllowResizingEnum.None
        Me.gridInput.AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None
        Me.gridInput.BackColor = System.Drawing.Color.White
        Me.gridInput.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.None
        Me.gridInput.ColumnInfo = resources.GetString("gridInput.ColumnInfo")
        Me.gridInput.Enabled = False
        Me.gridInput.ExtendLastCol = True
        Me.gridInput.FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.None
        Me.gridInput.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.gridInput.ForeColor = System.Drawing.Color.DimGray
        Me.gridInput.HighLight = C1.Win.C1FlexGrid.HighLightEnum.Never
        Me.gridInput.Location = New System.Drawing.Point(10, 88)
        Me.gridInput.Name = "gridInput"
        Me.gridInput.Rows.Count = 9
        Me.gridInput.Rows.DefaultSize = 20
        Me.gridInput.Rows.Fixed = 0
        Me.gridInput.Rows.MinSize = 35
        Me.gridInput.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.gridInput.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
        Me.gridInput.ShowCursor = True
        Me.gridInput.Size = New System.Drawing.Size(517, 315)
        Me.gridInput.StyleInfo = resources.GetString("gridInput.StyleInfo")
        Me.gridInput.TabIndex = 3
        '
        'txtNamembnost
        '
        Me.txtNamembnost.BackColor = System.Drawing.SystemColors.Window
        Me.txtNamembnost.CheckInput = True
        Me.txtNamembnost.Enabled = False
        Me.txtNamembnost.ErrorMessage = "Namembnost je obvezno vnosno polje"
        Me.txtNamembnost.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtNamembnost.InputFormat = BravoLor.cTextBox.eInputFormat.Niz
        Me.txtNamembnost.LineColor = System.Drawing.Color.FromArgb(193, 206, 213)
        Me.txtNamembnost.Location = New System.Drawing.Point(128, 68)
        Me.txtNamembnost.MaxLength = 50
        Me.txtNamembnost.MyBackColor = System.Drawing.Color.White
        Me.txtNamembnost.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNamembnost.MyReadOnly = True
        Me.txtNamembnost.MyText = ""
        Me.txtNamembnost.Name = "txtNamembnost"
        Me.txtNamembnost.SelectOnEnter = False
        Me.txtNamembnost.Size = New System.Drawing.Size(336, 16)
        Me.txtNamembnost.TabIndex = 2
        Me.txtNamembnost.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'txtCona
        '
        Me.txtCona.BackColor = System.Drawing.SystemColors.Window
        Me.txtCona.CheckInput = True
        Me.txtCona.Enabled = False
        Me.txtCona.ErrorMessage = "Cona je obvezno vnosno polje"
        Me.txtCona.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtCona.InputFormat = BravoLor.cTextBox.eInputFormat.Niz
        Me.txtCona.LineColor = System.Drawing.Color.FromArgb(193, 206, 213)
        Me.txtCona.Location = New System.Drawing.Point(128, 40)
        Me.txtCona.MaxLength = 50
        Me.txtCona.MyBackColor = System.Drawing.Color.White
        Me.txtCona.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtCona.MyReadOnly = True
        Me.txtCona.MyText = ""
        Me.txtCona.Name = "txtCona"
        Me.txtCona.SelectOnEnter = False
        Me.txtCona.Size = New System.Drawing.Size(336, 16)
        Me.txtCona.TabIndex = 1
        Me.txtCona.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'lblNamembnost
        '
        Me.lblNamembnost.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNamembnost.ForeColor = System.Drawing.Color.DimGray
        Me.lblNamembnost.Location = New System.Drawing.Point(7, 68)
        Me.lblNamembnost.Name = "lblNamembnost"
        Me.lblNamembnost.Size = New System.Drawing.Size(120, 16)
        Me.lblNamembnost.TabIndex = 49
        Me.lblNamembnost.Text = "Namembnost"
        Me.lblNamembnost.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblCona
        '
        Me.lblCona.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCona.ForeColor = System.Drawing.Color.DimGray
        Me.lblCona.Location = New System.Drawing.Point(7, 40)
        Me.lblCona.Name = "lblCona"
        Me.lblCona.Size = New System.Drawing.Size(120, 16)
        Me.lblCona.TabIndex = 49
        Me.lblCona.Text = "Cona"
        Me.lblCona.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'imList
        '
        Me.imList.ImageStream = CType(resources.GetObject("imList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imList.TransparentColor = System.Drawing.Color.White
        Me.imList.Images.SetKeyName(0, "blank.png")
        Me.imList.Images.SetKeyName(1, "down1.gif")
        Me.imList.Images.SetKeyName(2, "no.gif")
        '
        'pnlVsebinaOut
        '
        Me.pnlVsebinaOut.BackColor = System.Drawing.Color.Transparent
        Me.pnlVsebinaOut.Controls.Add(Me.pnlVsebina)
        Me.pnlVsebinaOut.Controls.Add(Me.pnlHeader)
        Me.pnlVsebinaOut.Dock = System.Windows.Forms.DockStyle.Left
        Me.pnlVsebinaOut.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.pnlVsebinaOut.Location = New System.Drawing.Point(296, 0)
        Me.pnlVsebinaOut.Name = "pnlVsebinaOut"
        Me.pnlVsebinaOut.Padding = New System.Windows.Forms.Padding(5, 8, 0, 0)
        Me.pnlVsebinaOut.Size = New System.Drawing.Size(544, 673)
        Me.pnlVsebinaOut.TabIndex = 2
        '
        'pnlHeader
        '
        Me.pnlHeader.Controls.Add(Me.lblNaslov)
        Me.pnlHeader.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlHeader.Location = New System.Drawing.Point(5, 8)
        Me.pnlHeader.Name = "pnlHeader"
        Me.pnlHeader.Size = New System.Drawing.Size(539, 26)
        Me.pnlHeader.TabIndex = 83
        '
        'lblNaslov
        '
        Me.lblNaslov.BackColor = System.Drawing.Color.Transparent
        Me.lblNaslov.DrawLine = False
        Me.lblNaslov.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblNaslov.ForeColor = System.Drawing.Color.Black
        Me.lblNaslov.LabelFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblNaslov.LabelForeColor = System.Drawing.Color.Black
        Me.lblNaslov.LabelImage = Nothing
        Me.lblNaslov.LabelImageAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.lblNaslov.LabelLineColor = System.Drawing.Color.Silver
        Me.lblNaslov.LabelText = "Sistem razsvetljave"
        Me.lblNaslov.LabelTextAlignment = System.Drawing.ContentAlignment.BottomLeft
        Me.lblNaslov.Location = New System.Drawing.Point(3, 7)
        Me.lblNaslov.Name = "lblNaslov"
        Me.lblNaslov.Size = New System.Drawing.Size(533, 16)
        Me.lblNaslov.TabIndex = 25
        '
        'btnPreklici
        '
        Me.btnPreklici.BackColor = System.Drawing.Color.FromArgb(82, 138, 194)
        Me.btnPreklici.FlatAppearance.BorderSize = 0
        Me.btnPreklici.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPreklici.ForeColor = System.Drawing.Color.White
        Me.btnPreklici.Location = New System.Drawing.Point(80, 646)
        Me.btnPreklici.Name = "btnPreklici"
        Me.btnPreklici.Size = New System.Drawing.Size(66, 20)
        Me.btnPreklici.TabIndex = 28
        Me.btnPreklici.Text = "Prekliči"
        Me.btnPreklici.UseVisualStyleBackColor = False
        Me.btnPreklici.Visible = False
        '
        'btnPotrdi
        '
        Me.btnPotrdi.BackColor = System.Drawing.Color.FromArgb(82, 138, 194)
        Me.btnPotrdi.FlatAppearance.BorderSize = 0
        Me.btnPotrdi.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPotrdi.ForeColor = System.Drawing.Color.White
        Me.btnPotrdi.Location = New System.Drawing.Point(8, 646)
        Me.btnPotrdi.Name = "btnPotrdi"
        Me.btnPotrdi.Size = New System.Drawing.Size(66, 20)
        Me.btnPotrdi.TabIndex = 27
        Me.btnPotrdi.Text = "Potrdi"
        Me.btnPotrdi.UseVisualStyleBackColor = False
        Me.btnPotrdi.Visible = False
        '
        'pnlSeznam
        '
        Me.pnlSeznam.BackColor = System.Drawing.Color.White
        Me.pnlSeznam.Border3DStyle = System.Windows.Forms.Border3DStyle.Flat
        Me.pnlSeznam.BorderColor = System.Drawing.Color.Gray
        Me.pnlSeznam.BorderSides = System.Windows.Forms.Border3DSide.Right
        Me.pnlSeznam.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlSeznam.Controls.Add(Me.btnBrisi)
        Me.pnlSeznam.Controls.Add(Me.btnNov)
        Me.pnlSeznam.Controls.Add(Me.btnUredi)
        Me.pnlSeznam.Controls.Add(Me.gridSistemi)
        Me.pnlSeznam.Controls.Add(Me.btnPotrdi)
        Me.pnlSeznam.Controls.Add(Me.btnPreklici)
        Me.pnlSeznam.Dock = System.Windows.Forms.DockStyle.Left
        Me.pnlSeznam.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.pnlSeznam.Location = New System.Drawing.Point(0, 0)
        Me.pnlSeznam.Name = "pnlSeznam"
        Me.pnlSeznam.Padding = New System.Windows.Forms.Padding(5, 18, 5, 5)
        Me.pnlSeznam.Size = New System.Drawing.Size(296, 673)
        Me.pnlSeznam.TabIndex = 3
        '
        'btnBrisi
        '
        Me.btnBrisi.BackColor = System.Drawing.Color.FromArgb(82, 138, 194)
        Me.btnBrisi.FlatAppearance.BorderSize = 0
        Me.btnBrisi.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBrisi.ForeColor = System.Drawing.Color.White
        Me.btnBrisi.Location = New System.Drawing.Point(152, 646)
        Me.btnBrisi.Name = "btnBrisi"
        Me.btnBrisi.Size = New System.Drawing.Size(66, 20)
        Me.btnBrisi.TabIndex = 26
        Me.btnBrisi.Text = "Briši"
        Me.btnBrisi.UseVisualStyleBackColor = False
        Me.btnBrisi.Visible = False
        '
        'btnNov
        '
        Me.btnNov.BackColor = System.Drawing.Color.FromArgb(82, 138, 194)
        Me.btnNov.FlatAppearance.BorderSize = 0
        Me.btnNov.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNov.ForeColor = System.Drawing.Color.White
        Me.btnNov.Location = New System.Drawing.Point(8, 646)
        Me.btnNov.Name = "btnNov"
        Me.btnNov.Size = New System.Drawing.Size(66, 20)
        Me.btnNov.TabIndex = 25
        Me.btnNov.Text = "Nov"
        Me.btnNov.UseVisualStyleBackColor = False
        '
        'btnUredi
        '
        Me.btnUredi.BackColor = System.Drawing.Color.FromArgb(82, 138, 194)
        Me.btnUredi.FlatAppearance.BorderSize = 0
        Me.btnUredi.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnUredi.ForeColor = System.Drawing.Color.White
        Me.btnUredi.Location = New System.Drawing.Point(80, 646)
        Me.btnUredi.Name = "btnUredi"
        Me.btnUredi.Size = New System.Drawing.Size(66, 20)
        Me.btnUredi.TabIndex = 24
        Me.btnUredi.Text = "Spremeni"
        Me.btnUredi.UseVisualStyleBackColor = False
        Me.btnUredi.Visible = False
        '
        'gridSistemi
        '
        Me.gridSistemi.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None
        Me.gridSistemi.AllowEditing = False
        Me.gridSistemi.AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None
        Me.gridSistemi.BackColor = System.Drawing.Color.Transparent
        Me.gridSistemi.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.None
        Me.gridSistemi.ColumnInfo = "2,0,0,0,0,90,Columns:0{Width:190;Name:""Sistem"";Caption:""Sistem"";}" & vbTab & "1{Width:75;Name:""Tip"";Caption:""Tip"";Style:""TextAlign:CenterCenter;"";StyleFixed:""TextAlign:CenterCenter;"";}" & vbTab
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
        Me.gridSistemi.Size = New System.Drawing.Size(284, 424)
        Me.gridSistemi.StyleInfo = resources.GetString("gridSistemi.StyleInfo")
        Me.gridSistemi.TabIndex = 0
        '
        'imStatus
        '
        Me.imStatus.ImageStream = CType(resources.GetObject("imStatus.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imStatus.TransparentColor = System.Drawing.Color.Transparent
        Me.imStatus.Images.SetKeyName(0, "")
        Me.imStatus.Images.SetKeyName(1, "check.png")
        Me.imStatus.Images.SetKeyName(2, "Closed.png")
        '
        'cRazsvetljava
        '
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.pnlVsebinaOut)
        Me.Controls.Add(Me.pnlSeznam)
        Me.Name = "cRazsvetljava"
        Me.Size = New System.Drawing.Size(841, 673)
        Me.pnlVsebina.ResumeLayout(False)
        CType(Me.gridInput, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlVsebinaOut.ResumeLayout(False)
        Me.pnlHeader.ResumeLayout(False)
        CType(Me.pnlSeznam, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlSeznam.ResumeLayout(False)
        CType(Me.gridSistemi, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents pnlVsebina As System.Windows.Forms.Panel
    Friend WithEvents pnlVsebinaOut As System.Windows.Forms.Panel
    Friend WithEvents pnlSeznam As Syncfusion.Windows.Forms.Tools.GradientPanel
    Friend WithEvents btnUredi As System.Windows.Forms.Button
    Friend WithEvents btnNov As System.Windows.Forms.Button
    Friend WithEvents btnBrisi As System.Windows.Forms.Button
    Friend WithEvents btnPotrdi As System.Windows.Forms.Button
    Friend WithEvents btnPreklici As System.Windows.Forms.Button
    Friend WithEvents txtCona As BravoLor.cTextBox
    Friend WithEvents lblCona As System.Windows.Forms.Label
    Friend WithEvents pickCona As Syncfusion.Windows.Forms.ButtonAdv
    Friend WithEvents pickNamembnost As Syncfusion.Windows.Forms.ButtonAdv
    Friend WithEvents txtNamembnost As BravoLor.cTextBox
    Friend WithEvents lblNamembnost As System.Windows.Forms.Label
    Friend WithEvents gridSistemi As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents gridInput As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents pnlHeader As System.Windows.Forms.Panel
    Friend WithEvents lblNaslov As BravoLor.cNaziv
    Friend WithEvents imStatus As System.Windows.Forms.ImageList
    Friend WithEvents imList As System.Windows.Forms.ImageList
End Class
