<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class cAnalizaSistemPrezrac
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents pnlZgoraj As System.Windows.Forms.Panel
    Friend WithEvents pnlDummy As System.Windows.Forms.Panel
    Friend WithEvents lblHeader As BravoLor.cNaziv
    Friend WithEvents imListCone As System.Windows.Forms.ImageList

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(cAnalizaSistemPrezrac))
        Me.pnlZgoraj = New System.Windows.Forms.Panel
        Me.pnlDummy = New System.Windows.Forms.Panel
        Me.lblHeader = New BravoLor.cNaziv
        Me.imListCone = New System.Windows.Forms.ImageList(Me.components)
        Me.lblLegenda = New System.Windows.Forms.Panel
        Me.btnNazaj = New System.Windows.Forms.Button
        Me.pnlVsebina = New System.Windows.Forms.SplitContainer
        Me.gridAnaliza = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.pnlZgoraj.SuspendLayout()
        Me.pnlDummy.SuspendLayout()
        Me.lblLegenda.SuspendLayout()
        Me.pnlVsebina.Panel1.SuspendLayout()
        Me.pnlVsebina.SuspendLayout()
        CType(Me.gridAnaliza, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlZgoraj
        '
        Me.pnlZgoraj.BackColor = System.Drawing.Color.White
        Me.pnlZgoraj.Controls.Add(Me.pnlDummy)
        Me.pnlZgoraj.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlZgoraj.Location = New System.Drawing.Point(0, 0)
        Me.pnlZgoraj.Name = "pnlZgoraj"
        Me.pnlZgoraj.Size = New System.Drawing.Size(838, 21)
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
        Me.pnlDummy.Size = New System.Drawing.Size(838, 21)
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
        Me.lblHeader.LabelText = "     Analiza sistema prezračevanja"
        Me.lblHeader.LabelTextAlignment = System.Drawing.ContentAlignment.BottomLeft
        Me.lblHeader.Location = New System.Drawing.Point(0, 5)
        Me.lblHeader.Name = "lblHeader"
        Me.lblHeader.Size = New System.Drawing.Size(838, 16)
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
        Me.lblLegenda.Location = New System.Drawing.Point(0, 647)
        Me.lblLegenda.Name = "lblLegenda"
        Me.lblLegenda.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblLegenda.Size = New System.Drawing.Size(838, 26)
        Me.lblLegenda.TabIndex = 90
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
        Me.btnNazaj.TabIndex = 151
        Me.btnNazaj.Text = "Nazaj"
        Me.btnNazaj.UseVisualStyleBackColor = False
        '
        'pnlVsebina
        '
        Me.pnlVsebina.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlVsebina.Location = New System.Drawing.Point(0, 21)
        Me.pnlVsebina.Name = "pnlVsebina"
        '
        'pnlVsebina.Panel1
        '
        Me.pnlVsebina.Panel1.Controls.Add(Me.gridAnaliza)
        Me.pnlVsebina.Panel1.Padding = New System.Windows.Forms.Padding(5)
        Me.pnlVsebina.Panel2Collapsed = True
        Me.pnlVsebina.Size = New System.Drawing.Size(838, 626)
        Me.pnlVsebina.SplitterDistance = 190
        Me.pnlVsebina.SplitterWidth = 1
        Me.pnlVsebina.TabIndex = 91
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
        Me.gridAnaliza.Size = New System.Drawing.Size(828, 616)
        Me.gridAnaliza.StyleInfo = resources.GetString("gridAnaliza.StyleInfo")
        Me.gridAnaliza.TabIndex = 89
        '
        'cAnalizaSistemPrezrac
        '
        Me.Controls.Add(Me.pnlVsebina)
        Me.Controls.Add(Me.lblLegenda)
        Me.Controls.Add(Me.pnlZgoraj)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Name = "cAnalizaSistemPrezrac"
        Me.Size = New System.Drawing.Size(838, 673)
        Me.pnlZgoraj.ResumeLayout(False)
        Me.pnlDummy.ResumeLayout(False)
        Me.lblLegenda.ResumeLayout(False)
        Me.pnlVsebina.Panel1.ResumeLayout(False)
        Me.pnlVsebina.ResumeLayout(False)
        CType(Me.gridAnaliza, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblLegenda As System.Windows.Forms.Panel
    Friend WithEvents pnlVsebina As System.Windows.Forms.SplitContainer
    Friend WithEvents gridAnaliza As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents btnNazaj As System.Windows.Forms.Button

End Class
