<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class cAnalizaKonstrukcij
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
    Friend WithEvents pnlVsebina As System.Windows.Forms.Panel
    Friend WithEvents lblZunanjiOvoj As BravoLor.cNaziv
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Friend WithEvents imListCone As System.Windows.Forms.ImageList
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents gridKonstOvoj As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents imList As System.Windows.Forms.ImageList
    Friend WithEvents btnTiskaj As System.Windows.Forms.Button

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(cAnalizaKonstrukcij))
        Me.pnlZgoraj = New System.Windows.Forms.Panel()
        Me.lblZunanjiOvoj = New BravoLor.cNaziv()
        Me.pnlVsebina = New System.Windows.Forms.Panel()
        Me.gridKonstOvoj = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.btnTiskaj = New System.Windows.Forms.Button()
        Me.imListCone = New System.Windows.Forms.ImageList(Me.components)
        Me.imList = New System.Windows.Forms.ImageList(Me.components)
        Me.pnlZgoraj.SuspendLayout()
        Me.pnlVsebina.SuspendLayout()
        CType(Me.gridKonstOvoj, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlZgoraj
        '
        Me.pnlZgoraj.BackColor = System.Drawing.Color.White
        Me.pnlZgoraj.Controls.Add(Me.lblZunanjiOvoj)
        Me.pnlZgoraj.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlZgoraj.Location = New System.Drawing.Point(0, 0)
        Me.pnlZgoraj.Name = "pnlZgoraj"
        Me.pnlZgoraj.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.pnlZgoraj.Size = New System.Drawing.Size(838, 21)
        Me.pnlZgoraj.TabIndex = 1
        '
        'lblZunanjiOvoj
        '
        Me.lblZunanjiOvoj.BackColor = System.Drawing.Color.Transparent
        Me.lblZunanjiOvoj.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblZunanjiOvoj.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblZunanjiOvoj.ForeColor = System.Drawing.Color.Black
        Me.lblZunanjiOvoj.LabelFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblZunanjiOvoj.LabelForeColor = System.Drawing.Color.Black
        Me.lblZunanjiOvoj.LabelImage = Nothing
        Me.lblZunanjiOvoj.LabelImageAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.lblZunanjiOvoj.LabelLineColor = System.Drawing.Color.Silver
        Me.lblZunanjiOvoj.LabelText = "Analiza konstrukcij"
        Me.lblZunanjiOvoj.LabelTextAlignment = System.Drawing.ContentAlignment.BottomLeft
        Me.lblZunanjiOvoj.Location = New System.Drawing.Point(5, 5)
        Me.lblZunanjiOvoj.Name = "lblZunanjiOvoj"
        Me.lblZunanjiOvoj.Size = New System.Drawing.Size(833, 16)
        Me.lblZunanjiOvoj.TabIndex = 25
        '
        'pnlVsebina
        '
        Me.pnlVsebina.BackColor = System.Drawing.Color.White
        Me.pnlVsebina.Controls.Add(Me.gridKonstOvoj)
        Me.pnlVsebina.Controls.Add(Me.Button1)
        Me.pnlVsebina.Controls.Add(Me.btnTiskaj)
        Me.pnlVsebina.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlVsebina.Location = New System.Drawing.Point(0, 21)
        Me.pnlVsebina.Name = "pnlVsebina"
        Me.pnlVsebina.Padding = New System.Windows.Forms.Padding(5, 10, 5, 0)
        Me.pnlVsebina.Size = New System.Drawing.Size(838, 652)
        Me.pnlVsebina.TabIndex = 2
        '
        'gridKonstOvoj
        '
        Me.gridKonstOvoj.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None
        Me.gridKonstOvoj.AllowEditing = False
        Me.gridKonstOvoj.AllowMerging = C1.Win.C1FlexGrid.AllowMergingEnum.Free
        Me.gridKonstOvoj.AllowResizing = C1.Win.C1FlexGrid.AllowResizingEnum.None
        Me.gridKonstOvoj.AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None
        Me.gridKonstOvoj.BackColor = System.Drawing.Color.White
        Me.gridKonstOvoj.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.None
        Me.gridKonstOvoj.ColumnInfo = "0,0,0,0,0,90,Columns:"
        Me.gridKonstOvoj.Dock = System.Windows.Forms.DockStyle.Top
        Me.gridKonstOvoj.ExtendLastCol = True
        Me.gridKonstOvoj.FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.None
        Me.gridKonstOvoj.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.gridKonstOvoj.ForeColor = System.Drawing.Color.DimGray
        Me.gridKonstOvoj.HighLight = C1.Win.C1FlexGrid.HighLightEnum.Never
        Me.gridKonstOvoj.Location = New System.Drawing.Point(5, 10)
        Me.gridKonstOvoj.Name = "gridKonstOvoj"
        Me.gridKonstOvoj.Rows.Count = 2
        Me.gridKonstOvoj.Rows.DefaultSize = 20
        Me.gridKonstOvoj.Rows.MinSize = 20
        Me.gridKonstOvoj.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.gridKonstOvoj.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
        Me.gridKonstOvoj.ShowButtons = C1.Win.C1FlexGrid.ShowButtonsEnum.WhenEditing
        Me.gridKonstOvoj.Size = New System.Drawing.Size(828, 608)
        Me.gridKonstOvoj.StyleInfo = resources.GetString("gridKonstOvoj.StyleInfo")
        Me.gridKonstOvoj.TabIndex = 89
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.Button1.FlatAppearance.BorderSize = 0
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.ForeColor = System.Drawing.Color.White
        Me.Button1.Location = New System.Drawing.Point(131, 625)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(137, 20)
        Me.Button1.TabIndex = 65
        Me.Button1.Text = "Izpis analize konststrukcij"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'btnTiskaj
        '
        Me.btnTiskaj.BackColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.btnTiskaj.FlatAppearance.BorderSize = 0
        Me.btnTiskaj.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnTiskaj.ForeColor = System.Drawing.Color.White
        Me.btnTiskaj.Location = New System.Drawing.Point(5, 625)
        Me.btnTiskaj.Name = "btnTiskaj"
        Me.btnTiskaj.Size = New System.Drawing.Size(120, 20)
        Me.btnTiskaj.TabIndex = 65
        Me.btnTiskaj.Text = "Izpis konstrukcij"
        Me.btnTiskaj.UseVisualStyleBackColor = False
        '
        'imListCone
        '
        Me.imListCone.ImageStream = CType(resources.GetObject("imListCone.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imListCone.TransparentColor = System.Drawing.Color.Transparent
        Me.imListCone.Images.SetKeyName(0, "")
        Me.imListCone.Images.SetKeyName(1, "")
        Me.imListCone.Images.SetKeyName(2, "")
        '
        'imList
        '
        Me.imList.ImageStream = CType(resources.GetObject("imList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imList.TransparentColor = System.Drawing.Color.Transparent
        Me.imList.Images.SetKeyName(0, "")
        Me.imList.Images.SetKeyName(1, "check.png")
        Me.imList.Images.SetKeyName(2, "Closed.png")
        '
        'cAnalizaKonstrukcij
        '
        Me.Controls.Add(Me.pnlVsebina)
        Me.Controls.Add(Me.pnlZgoraj)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Name = "cAnalizaKonstrukcij"
        Me.Size = New System.Drawing.Size(838, 673)
        Me.pnlZgoraj.ResumeLayout(False)
        Me.pnlVsebina.ResumeLayout(False)
        CType(Me.gridKonstOvoj, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
