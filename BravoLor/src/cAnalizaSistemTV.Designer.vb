<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class cAnalizaSistemTV
    Inherits System.Windows.Forms.UserControl

    'UserControl je prepisal metodo Dispose, da počisti komponentni seznam.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Zahtevan med oblikovanjem obrazcev s Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents pnlZgoraj As System.Windows.Forms.Panel
    Friend WithEvents pnlDummy As System.Windows.Forms.Panel
    Friend WithEvents lblHeader As cNaziv
    Friend WithEvents imListCone As System.Windows.Forms.ImageList
    Friend WithEvents lblLegenda As System.Windows.Forms.Panel
    Friend WithEvents pnlVsebina As System.Windows.Forms.SplitContainer
    Friend WithEvents gridAnaliza As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents pnlTabs As System.Windows.Forms.Panel
    Friend WithEvents lblSlika As System.Windows.Forms.Label
    Friend WithEvents lblAnaliza As System.Windows.Forms.Label
    Friend WithEvents btnNazaj As System.Windows.Forms.Button

    'Opomba: spodnja procedura je zahtevana s strani oblikovalca Windows Forms
    'Uporabite lahko oblikovalec Windows Forms za spreminjanje tega postopka.
    'Ne spreminjajte tega postopka s pomočjo urejevalnika izvorne kode.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(cAnalizaSistemTV))
        Me.pnlZgoraj = New System.Windows.Forms.Panel()
        Me.pnlDummy = New System.Windows.Forms.Panel()
        Me.lblHeader = New BravoLor.cNaziv()
        Me.imListCone = New System.Windows.Forms.ImageList(Me.components)
        Me.lblLegenda = New System.Windows.Forms.Panel()
        Me.btnNazaj = New System.Windows.Forms.Button()
        Me.pnlVsebina = New System.Windows.Forms.SplitContainer()
        Me.gridAnaliza = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.pnlTabs = New System.Windows.Forms.Panel()
        Me.lblSlika = New System.Windows.Forms.Label()
        Me.lblAnaliza = New System.Windows.Forms.Label()
        Me.pnlZgoraj.SuspendLayout()
        Me.pnlDummy.SuspendLayout()
        Me.lblLegenda.SuspendLayout()
        Me.pnlVsebina.Panel1.SuspendLayout()
        Me.pnlVsebina.SuspendLayout()
        CType(Me.gridAnaliza, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlTabs.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlZgoraj
        '
        Me.pnlZgoraj.BackColor = System.Drawing.Color.White
        Me.pnlZgoraj.Controls.Add(Me.pnlDummy)
        Me.pnlZgoraj.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlZgoraj.Location = New System.Drawing.Point(0, 0)
        Me.pnlZgoraj.Name = "pnlZgoraj"
        Me.pnlZgoraj.Size = New System.Drawing.Size(840, 21)
        Me.pnlZgoraj.TabIndex = 1
        '
        'pnlDummy
        '
        Me.pnlDummy.BackColor = System.Drawing.Color.White
        Me.pnlDummy.Controls.Add(Me.lblHeader)
        Me.pnlDummy.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlDummy.ForeColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(131, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.pnlDummy.Location = New System.Drawing.Point(0, 0)
        Me.pnlDummy.Name = "pnlDummy"
        Me.pnlDummy.Size = New System.Drawing.Size(840, 21)
        Me.pnlDummy.TabIndex = 1
        '
        'lblHeader
        '
        Me.lblHeader.BackColor = System.Drawing.Color.Transparent
        Me.lblHeader.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblHeader.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblHeader.ForeColor = System.Drawing.Color.Black
        Me.lblHeader.LabelFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblHeader.LabelForeColor = System.Drawing.Color.Black
        Me.lblHeader.LabelImage = Nothing
        Me.lblHeader.LabelImageAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.lblHeader.LabelLineColor = System.Drawing.Color.Silver
        Me.lblHeader.LabelText = "     Analiza sistema tople vode"
        Me.lblHeader.LabelTextAlignment = System.Drawing.ContentAlignment.BottomLeft
        Me.lblHeader.Location = New System.Drawing.Point(0, 5)
        Me.lblHeader.Name = "lblHeader"
        Me.lblHeader.Size = New System.Drawing.Size(840, 16)
        Me.lblHeader.TabIndex = 25
        '
        'imListCone
        '
        Me.imListCone.ImageStream = CType(resources.GetObject("imListCone.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imListCone.TransparentColor = System.Drawing.Color.Transparent
        Me.imListCone.Images.SetKeyName(0, "")
        Me.imListCone.Images.SetKeyName(1, "")
        Me.imListCone.Images.SetKeyName(2, "")
        '
        'lblLegenda
        '
        Me.lblLegenda.BackColor = System.Drawing.Color.White
        Me.lblLegenda.Controls.Add(Me.btnNazaj)
        Me.lblLegenda.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblLegenda.Location = New System.Drawing.Point(0, 512)
        Me.lblLegenda.Name = "lblLegenda"
        Me.lblLegenda.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblLegenda.Size = New System.Drawing.Size(840, 26)
        Me.lblLegenda.TabIndex = 66
        '
        'btnNazaj
        '
        Me.btnNazaj.BackColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.btnNazaj.FlatAppearance.BorderSize = 0
        Me.btnNazaj.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNazaj.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btnNazaj.ForeColor = System.Drawing.Color.White
        Me.btnNazaj.Location = New System.Drawing.Point(5, 0)
        Me.btnNazaj.Name = "btnNazaj"
        Me.btnNazaj.Size = New System.Drawing.Size(66, 20)
        Me.btnNazaj.TabIndex = 153
        Me.btnNazaj.Text = "Nazaj"
        Me.btnNazaj.UseVisualStyleBackColor = False
        '
        'pnlVsebina
        '
        Me.pnlVsebina.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlVsebina.Location = New System.Drawing.Point(0, 51)
        Me.pnlVsebina.Name = "pnlVsebina"
        '
        'pnlVsebina.Panel1
        '
        Me.pnlVsebina.Panel1.Controls.Add(Me.gridAnaliza)
        Me.pnlVsebina.Panel1.Padding = New System.Windows.Forms.Padding(5, 0, 5, 5)
        Me.pnlVsebina.Panel2Collapsed = True
        Me.pnlVsebina.Size = New System.Drawing.Size(840, 461)
        Me.pnlVsebina.SplitterDistance = 190
        Me.pnlVsebina.SplitterWidth = 1
        Me.pnlVsebina.TabIndex = 90
        '
        'gridAnaliza
        '
        Me.gridAnaliza.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None
        Me.gridAnaliza.AllowEditing = False
        Me.gridAnaliza.AllowResizing = C1.Win.C1FlexGrid.AllowResizingEnum.None
        Me.gridAnaliza.AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None
        Me.gridAnaliza.BackColor = System.Drawing.Color.White
        Me.gridAnaliza.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.None
        Me.gridAnaliza.ColumnInfo = "0,0,0,0,0,90,Columns:"
        Me.gridAnaliza.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridAnaliza.ExtendLastCol = True
        Me.gridAnaliza.FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.None
        Me.gridAnaliza.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.gridAnaliza.ForeColor = System.Drawing.Color.DimGray
        Me.gridAnaliza.HighLight = C1.Win.C1FlexGrid.HighLightEnum.Never
        Me.gridAnaliza.Location = New System.Drawing.Point(5, 0)
        Me.gridAnaliza.Name = "gridAnaliza"
        Me.gridAnaliza.Rows.Count = 2
        Me.gridAnaliza.Rows.DefaultSize = 20
        Me.gridAnaliza.Rows.MinSize = 20
        Me.gridAnaliza.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.gridAnaliza.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
        Me.gridAnaliza.Size = New System.Drawing.Size(830, 456)
        Me.gridAnaliza.StyleInfo = resources.GetString("gridAnaliza.StyleInfo")
        Me.gridAnaliza.TabIndex = 89
        '
        'pnlTabs
        '
        Me.pnlTabs.BackColor = System.Drawing.Color.White
        Me.pnlTabs.Controls.Add(Me.lblSlika)
        Me.pnlTabs.Controls.Add(Me.lblAnaliza)
        Me.pnlTabs.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlTabs.Location = New System.Drawing.Point(0, 21)
        Me.pnlTabs.Name = "pnlTabs"
        Me.pnlTabs.Size = New System.Drawing.Size(840, 30)
        Me.pnlTabs.TabIndex = 93
        '
        'lblSlika
        '
        Me.lblSlika.BackColor = System.Drawing.Color.Transparent
        Me.lblSlika.ForeColor = System.Drawing.Color.White
        Me.lblSlika.Image = CType(resources.GetObject("lblSlika.Image"), System.Drawing.Image)
        Me.lblSlika.Location = New System.Drawing.Point(59, 8)
        Me.lblSlika.Name = "lblSlika"
        Me.lblSlika.Size = New System.Drawing.Size(53, 20)
        Me.lblSlika.TabIndex = 146
        Me.lblSlika.Text = "Slika"
        Me.lblSlika.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblAnaliza
        '
        Me.lblAnaliza.BackColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.lblAnaliza.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblAnaliza.ForeColor = System.Drawing.Color.White
        Me.lblAnaliza.Image = CType(resources.GetObject("lblAnaliza.Image"), System.Drawing.Image)
        Me.lblAnaliza.Location = New System.Drawing.Point(5, 8)
        Me.lblAnaliza.Name = "lblAnaliza"
        Me.lblAnaliza.Size = New System.Drawing.Size(53, 20)
        Me.lblAnaliza.TabIndex = 145
        Me.lblAnaliza.Text = "Analiza"
        Me.lblAnaliza.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cAnalizaSistemTV
        '
        Me.Controls.Add(Me.pnlVsebina)
        Me.Controls.Add(Me.pnlTabs)
        Me.Controls.Add(Me.lblLegenda)
        Me.Controls.Add(Me.pnlZgoraj)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Name = "cAnalizaSistemTV"
        Me.Size = New System.Drawing.Size(840, 538)
        Me.pnlZgoraj.ResumeLayout(False)
        Me.pnlDummy.ResumeLayout(False)
        Me.lblLegenda.ResumeLayout(False)
        Me.pnlVsebina.Panel1.ResumeLayout(False)
        Me.pnlVsebina.ResumeLayout(False)
        CType(Me.gridAnaliza, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlTabs.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
