<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class cAnalizaSistemOVE
    Inherits System.Windows.Forms.UserControl

    'UserControl1 overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents pnlZgoraj As System.Windows.Forms.Panel
    Friend WithEvents pnlVsebina As System.Windows.Forms.Panel
    Friend WithEvents pnlDummy As System.Windows.Forms.Panel
    Friend WithEvents pnlPodatki As System.Windows.Forms.Panel
    Friend WithEvents lblHeader As BravoLor.cNaziv
    Friend WithEvents imListCone As System.Windows.Forms.ImageList
    Friend WithEvents lblLegenda As System.Windows.Forms.Label
    Friend WithEvents gridAnaliza As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnNazaj As System.Windows.Forms.Button

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(cAnalizaSistemOVE))
        Me.pnlZgoraj = New System.Windows.Forms.Panel()
        Me.pnlDummy = New System.Windows.Forms.Panel()
        Me.lblHeader = New BravoLor.cNaziv()
        Me.pnlVsebina = New System.Windows.Forms.Panel()
        Me.pnlPodatki = New System.Windows.Forms.Panel()
        Me.gridAnaliza = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnNazaj = New System.Windows.Forms.Button()
        Me.lblLegenda = New System.Windows.Forms.Label()
        Me.imListCone = New System.Windows.Forms.ImageList(Me.components)
        Me.pnlZgoraj.SuspendLayout()
        Me.pnlDummy.SuspendLayout()
        Me.pnlVsebina.SuspendLayout()
        Me.pnlPodatki.SuspendLayout()
        CType(Me.gridAnaliza, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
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
        Me.lblHeader.LabelText = "     Analiza sistema OVE"
        Me.lblHeader.LabelTextAlignment = System.Drawing.ContentAlignment.BottomLeft
        Me.lblHeader.Location = New System.Drawing.Point(0, 5)
        Me.lblHeader.Name = "lblHeader"
        Me.lblHeader.Size = New System.Drawing.Size(840, 16)
        Me.lblHeader.TabIndex = 25
        '
        'pnlVsebina
        '
        Me.pnlVsebina.BackColor = System.Drawing.Color.White
        Me.pnlVsebina.Controls.Add(Me.pnlPodatki)
        Me.pnlVsebina.Controls.Add(Me.Panel1)
        Me.pnlVsebina.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlVsebina.ForeColor = System.Drawing.Color.DimGray
        Me.pnlVsebina.Location = New System.Drawing.Point(0, 21)
        Me.pnlVsebina.Name = "pnlVsebina"
        Me.pnlVsebina.Size = New System.Drawing.Size(840, 517)
        Me.pnlVsebina.TabIndex = 2
        '
        'pnlPodatki
        '
        Me.pnlPodatki.Controls.Add(Me.gridAnaliza)
        Me.pnlPodatki.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlPodatki.Location = New System.Drawing.Point(0, 0)
        Me.pnlPodatki.Name = "pnlPodatki"
        Me.pnlPodatki.Padding = New System.Windows.Forms.Padding(5)
        Me.pnlPodatki.Size = New System.Drawing.Size(840, 484)
        Me.pnlPodatki.TabIndex = 23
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
        Me.gridAnaliza.Location = New System.Drawing.Point(5, 5)
        Me.gridAnaliza.Name = "gridAnaliza"
        Me.gridAnaliza.Rows.Count = 2
        Me.gridAnaliza.Rows.DefaultSize = 20
        Me.gridAnaliza.Rows.MinSize = 20
        Me.gridAnaliza.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.gridAnaliza.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
        Me.gridAnaliza.Size = New System.Drawing.Size(830, 474)
        Me.gridAnaliza.StyleInfo = resources.GetString("gridAnaliza.StyleInfo")
        Me.gridAnaliza.TabIndex = 89
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.btnNazaj)
        Me.Panel1.Controls.Add(Me.lblLegenda)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 484)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(840, 33)
        Me.Panel1.TabIndex = 66
        '
        'btnNazaj
        '
        Me.btnNazaj.BackColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.btnNazaj.FlatAppearance.BorderSize = 0
        Me.btnNazaj.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNazaj.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btnNazaj.ForeColor = System.Drawing.Color.White
        Me.btnNazaj.Location = New System.Drawing.Point(5, 7)
        Me.btnNazaj.Name = "btnNazaj"
        Me.btnNazaj.Size = New System.Drawing.Size(66, 20)
        Me.btnNazaj.TabIndex = 153
        Me.btnNazaj.Text = "Nazaj"
        Me.btnNazaj.UseVisualStyleBackColor = False
        '
        'lblLegenda
        '
        Me.lblLegenda.Dock = System.Windows.Forms.DockStyle.Right
        Me.lblLegenda.Location = New System.Drawing.Point(296, 0)
        Me.lblLegenda.Name = "lblLegenda"
        Me.lblLegenda.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblLegenda.Size = New System.Drawing.Size(544, 33)
        Me.lblLegenda.TabIndex = 65
        Me.lblLegenda.Text = resources.GetString("lblLegenda.Text")
        '
        'imListCone
        '
        Me.imListCone.ImageStream = CType(resources.GetObject("imListCone.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imListCone.TransparentColor = System.Drawing.Color.Transparent
        Me.imListCone.Images.SetKeyName(0, "")
        Me.imListCone.Images.SetKeyName(1, "")
        Me.imListCone.Images.SetKeyName(2, "")
        '
        'cAnalizaSistemOVE
        '
        Me.Controls.Add(Me.pnlVsebina)
        Me.Controls.Add(Me.pnlZgoraj)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Name = "cAnalizaSistemOVE"
        Me.Size = New System.Drawing.Size(840, 538)
        Me.pnlZgoraj.ResumeLayout(False)
        Me.pnlDummy.ResumeLayout(False)
        Me.pnlVsebina.ResumeLayout(False)
        Me.pnlPodatki.ResumeLayout(False)
        CType(Me.gridAnaliza, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
