<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class cIzkazStavbe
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(cIzkazStavbe))
        Me.pnlZgoraj = New System.Windows.Forms.Panel()
        Me.lblHeader = New BravoLor.cNaziv()
        Me.pnlVsebina = New System.Windows.Forms.SplitContainer()
        Me.CNaziv3 = New BravoLor.cNaziv()
        Me.CNaziv32 = New BravoLor.cNaziv()
        Me.CNaziv31 = New BravoLor.cNaziv()
        Me.lblMocH = New BravoLor.cNaziv()
        Me.txtMocH = New BravoLor.cNaziv()
        Me.txtMocH3 = New BravoLor.cNaziv()
        Me.txtMocH2 = New BravoLor.cNaziv()
        Me.txtMocO2 = New BravoLor.cNaziv()
        Me.txtMocO3 = New BravoLor.cNaziv()
        Me.txtMocO = New BravoLor.cNaziv()
        Me.lblMocO = New BravoLor.cNaziv()
        Me.CNaziv5 = New BravoLor.cNaziv()
        Me.lblCO2_D = New BravoLor.cNaziv()
        Me.lblCO2_P = New BravoLor.cNaziv()
        Me.CNaziv11 = New BravoLor.cNaziv()
        Me.lblOVE_Check = New BravoLor.cNaziv()
        Me.lblOVE_D = New BravoLor.cNaziv()
        Me.lblOVE_P = New BravoLor.cNaziv()
        Me.CNaziv7 = New BravoLor.cNaziv()
        Me.lblQpAu_Check = New BravoLor.cNaziv()
        Me.lblQpAu_D = New BravoLor.cNaziv()
        Me.lblQpAu_P = New BravoLor.cNaziv()
        Me.lblQp = New BravoLor.cNaziv()
        Me.CNaziv10 = New BravoLor.cNaziv()
        Me.lblQNHAu_Check = New BravoLor.cNaziv()
        Me.lblQNHAu_D = New BravoLor.cNaziv()
        Me.lblQNHAu_P = New BravoLor.cNaziv()
        Me.lblQNH = New BravoLor.cNaziv()
        Me.CNaziv9 = New BravoLor.cNaziv()
        Me.lblHT_Check = New BravoLor.cNaziv()
        Me.lblHT_D = New BravoLor.cNaziv()
        Me.lblHT_P = New BravoLor.cNaziv()
        Me.lblHT = New BravoLor.cNaziv()
        Me.CNaziv4 = New BravoLor.cNaziv()
        Me.lblHlajenaPovrsina = New BravoLor.cNaziv()
        Me.CNaziv2 = New BravoLor.cNaziv()
        Me.CNaziv1 = New BravoLor.cNaziv()
        Me.lblBivalnaPovrsina = New BravoLor.cNaziv()
        Me.txtBivalnaPovrsina = New BravoLor.cNaziv()
        Me.btnIzkaznica = New System.Windows.Forms.Button()
        Me.btnElaborat = New System.Windows.Forms.Button()
        Me.btnIzkaz = New System.Windows.Forms.Button()
        Me.gridToplotaElektrika = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.imList = New System.Windows.Forms.ImageList(Me.components)
        Me.pnlZgoraj.SuspendLayout()
        Me.pnlVsebina.Panel1.SuspendLayout()
        Me.pnlVsebina.SuspendLayout()
        CType(Me.gridToplotaElektrika, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlZgoraj
        '
        Me.pnlZgoraj.BackColor = System.Drawing.Color.White
        Me.pnlZgoraj.Controls.Add(Me.lblHeader)
        Me.pnlZgoraj.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlZgoraj.Location = New System.Drawing.Point(0, 0)
        Me.pnlZgoraj.Name = "pnlZgoraj"
        Me.pnlZgoraj.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.pnlZgoraj.Size = New System.Drawing.Size(838, 21)
        Me.pnlZgoraj.TabIndex = 1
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
        Me.lblHeader.LabelText = "Izkaz stavbe"
        Me.lblHeader.LabelTextAlignment = System.Drawing.ContentAlignment.BottomLeft
        Me.lblHeader.Location = New System.Drawing.Point(5, 5)
        Me.lblHeader.Name = "lblHeader"
        Me.lblHeader.Size = New System.Drawing.Size(833, 16)
        Me.lblHeader.TabIndex = 25
        '
        'pnlVsebina
        '
        Me.pnlVsebina.BackColor = System.Drawing.Color.White
        Me.pnlVsebina.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlVsebina.Location = New System.Drawing.Point(0, 21)
        Me.pnlVsebina.Name = "pnlVsebina"
        '
        'pnlVsebina.Panel1
        '
        Me.pnlVsebina.Panel1.Controls.Add(Me.CNaziv3)
        Me.pnlVsebina.Panel1.Controls.Add(Me.CNaziv32)
        Me.pnlVsebina.Panel1.Controls.Add(Me.CNaziv31)
        Me.pnlVsebina.Panel1.Controls.Add(Me.lblMocH)
        Me.pnlVsebina.Panel1.Controls.Add(Me.txtMocH)
        Me.pnlVsebina.Panel1.Controls.Add(Me.txtMocH3)
        Me.pnlVsebina.Panel1.Controls.Add(Me.txtMocH2)
        Me.pnlVsebina.Panel1.Controls.Add(Me.txtMocO2)
        Me.pnlVsebina.Panel1.Controls.Add(Me.txtMocO3)
        Me.pnlVsebina.Panel1.Controls.Add(Me.txtMocO)
        Me.pnlVsebina.Panel1.Controls.Add(Me.lblMocO)
        Me.pnlVsebina.Panel1.Controls.Add(Me.CNaziv5)
        Me.pnlVsebina.Panel1.Controls.Add(Me.lblCO2_D)
        Me.pnlVsebina.Panel1.Controls.Add(Me.lblCO2_P)
        Me.pnlVsebina.Panel1.Controls.Add(Me.CNaziv11)
        Me.pnlVsebina.Panel1.Controls.Add(Me.lblOVE_Check)
        Me.pnlVsebina.Panel1.Controls.Add(Me.lblOVE_D)
        Me.pnlVsebina.Panel1.Controls.Add(Me.lblOVE_P)
        Me.pnlVsebina.Panel1.Controls.Add(Me.CNaziv7)
        Me.pnlVsebina.Panel1.Controls.Add(Me.lblQpAu_Check)
        Me.pnlVsebina.Panel1.Controls.Add(Me.lblQpAu_D)
        Me.pnlVsebina.Panel1.Controls.Add(Me.lblQpAu_P)
        Me.pnlVsebina.Panel1.Controls.Add(Me.lblQp)
        Me.pnlVsebina.Panel1.Controls.Add(Me.CNaziv10)
        Me.pnlVsebina.Panel1.Controls.Add(Me.lblQNHAu_Check)
        Me.pnlVsebina.Panel1.Controls.Add(Me.lblQNHAu_D)
        Me.pnlVsebina.Panel1.Controls.Add(Me.lblQNHAu_P)
        Me.pnlVsebina.Panel1.Controls.Add(Me.lblQNH)
        Me.pnlVsebina.Panel1.Controls.Add(Me.CNaziv9)
        Me.pnlVsebina.Panel1.Controls.Add(Me.lblHT_Check)
        Me.pnlVsebina.Panel1.Controls.Add(Me.lblHT_D)
        Me.pnlVsebina.Panel1.Controls.Add(Me.lblHT_P)
        Me.pnlVsebina.Panel1.Controls.Add(Me.lblHT)
        Me.pnlVsebina.Panel1.Controls.Add(Me.CNaziv4)
        Me.pnlVsebina.Panel1.Controls.Add(Me.lblHlajenaPovrsina)
        Me.pnlVsebina.Panel1.Controls.Add(Me.CNaziv2)
        Me.pnlVsebina.Panel1.Controls.Add(Me.CNaziv1)
        Me.pnlVsebina.Panel1.Controls.Add(Me.lblBivalnaPovrsina)
        Me.pnlVsebina.Panel1.Controls.Add(Me.txtBivalnaPovrsina)
        Me.pnlVsebina.Panel1.Controls.Add(Me.btnIzkaznica)
        Me.pnlVsebina.Panel1.Controls.Add(Me.btnElaborat)
        Me.pnlVsebina.Panel1.Controls.Add(Me.btnIzkaz)
        Me.pnlVsebina.Panel1.Controls.Add(Me.gridToplotaElektrika)
        Me.pnlVsebina.Panel1.Padding = New System.Windows.Forms.Padding(5)
        Me.pnlVsebina.Panel2Collapsed = True
        Me.pnlVsebina.Size = New System.Drawing.Size(838, 652)
        Me.pnlVsebina.SplitterDistance = 190
        Me.pnlVsebina.SplitterWidth = 1
        Me.pnlVsebina.TabIndex = 91
        '
        'CNaziv3
        '
        Me.CNaziv3.BackColor = System.Drawing.Color.White
        Me.CNaziv3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CNaziv3.ForeColor = System.Drawing.Color.White
        Me.CNaziv3.LabelFont = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CNaziv3.LabelForeColor = System.Drawing.Color.DimGray
        Me.CNaziv3.LabelImage = Nothing
        Me.CNaziv3.LabelImageAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.CNaziv3.LabelLineColor = System.Drawing.Color.Silver
        Me.CNaziv3.LabelText = "2"
        Me.CNaziv3.LabelTextAlignment = System.Drawing.ContentAlignment.BottomLeft
        Me.CNaziv3.Location = New System.Drawing.Point(79, 212)
        Me.CNaziv3.Name = "CNaziv3"
        Me.CNaziv3.Size = New System.Drawing.Size(412, 16)
        Me.CNaziv3.TabIndex = 216
        '
        'CNaziv32
        '
        Me.CNaziv32.BackColor = System.Drawing.Color.Transparent
        Me.CNaziv32.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CNaziv32.ForeColor = System.Drawing.Color.White
        Me.CNaziv32.LabelFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CNaziv32.LabelForeColor = System.Drawing.Color.DimGray
        Me.CNaziv32.LabelImage = Nothing
        Me.CNaziv32.LabelImageAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.CNaziv32.LabelLineColor = System.Drawing.Color.Silver
        Me.CNaziv32.LabelText = "Dovoljeno"
        Me.CNaziv32.LabelTextAlignment = System.Drawing.ContentAlignment.BottomLeft
        Me.CNaziv32.Location = New System.Drawing.Point(601, 92)
        Me.CNaziv32.Name = "CNaziv32"
        Me.CNaziv32.Size = New System.Drawing.Size(152, 16)
        Me.CNaziv32.TabIndex = 215
        '
        'CNaziv31
        '
        Me.CNaziv31.BackColor = System.Drawing.Color.Transparent
        Me.CNaziv31.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CNaziv31.ForeColor = System.Drawing.Color.White
        Me.CNaziv31.LabelFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CNaziv31.LabelForeColor = System.Drawing.Color.DimGray
        Me.CNaziv31.LabelImage = Nothing
        Me.CNaziv31.LabelImageAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.CNaziv31.LabelLineColor = System.Drawing.Color.Silver
        Me.CNaziv31.LabelText = "Po projektu"
        Me.CNaziv31.LabelTextAlignment = System.Drawing.ContentAlignment.BottomLeft
        Me.CNaziv31.Location = New System.Drawing.Point(491, 92)
        Me.CNaziv31.Name = "CNaziv31"
        Me.CNaziv31.Size = New System.Drawing.Size(110, 16)
        Me.CNaziv31.TabIndex = 214
        '
        'lblMocH
        '
        Me.lblMocH.BackColor = System.Drawing.Color.White
        Me.lblMocH.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblMocH.ForeColor = System.Drawing.Color.White
        Me.lblMocH.LabelFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblMocH.LabelForeColor = System.Drawing.Color.DimGray
        Me.lblMocH.LabelImage = Nothing
        Me.lblMocH.LabelImageAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.lblMocH.LabelLineColor = System.Drawing.Color.Silver
        Me.lblMocH.LabelText = "Informativna hladilna obremenitev"
        Me.lblMocH.LabelTextAlignment = System.Drawing.ContentAlignment.BottomLeft
        Me.lblMocH.Location = New System.Drawing.Point(5, 296)
        Me.lblMocH.Name = "lblMocH"
        Me.lblMocH.Size = New System.Drawing.Size(376, 16)
        Me.lblMocH.TabIndex = 207
        '
        'txtMocH
        '
        Me.txtMocH.BackColor = System.Drawing.Color.Transparent
        Me.txtMocH.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtMocH.ForeColor = System.Drawing.Color.White
        Me.txtMocH.LabelFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtMocH.LabelForeColor = System.Drawing.Color.DimGray
        Me.txtMocH.LabelImage = Nothing
        Me.txtMocH.LabelImageAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.txtMocH.LabelLineColor = System.Drawing.Color.Silver
        Me.txtMocH.LabelText = "0000"
        Me.txtMocH.LabelTextAlignment = System.Drawing.ContentAlignment.BottomLeft
        Me.txtMocH.Location = New System.Drawing.Point(381, 296)
        Me.txtMocH.Name = "txtMocH"
        Me.txtMocH.Size = New System.Drawing.Size(110, 16)
        Me.txtMocH.TabIndex = 209
        '
        'txtMocH3
        '
        Me.txtMocH3.BackColor = System.Drawing.Color.Transparent
        Me.txtMocH3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtMocH3.ForeColor = System.Drawing.Color.White
        Me.txtMocH3.LabelFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtMocH3.LabelForeColor = System.Drawing.Color.DimGray
        Me.txtMocH3.LabelImage = Nothing
        Me.txtMocH3.LabelImageAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.txtMocH3.LabelLineColor = System.Drawing.Color.Silver
        Me.txtMocH3.LabelText = "0000"
        Me.txtMocH3.LabelTextAlignment = System.Drawing.ContentAlignment.BottomLeft
        Me.txtMocH3.Location = New System.Drawing.Point(601, 296)
        Me.txtMocH3.Name = "txtMocH3"
        Me.txtMocH3.Size = New System.Drawing.Size(152, 16)
        Me.txtMocH3.TabIndex = 212
        '
        'txtMocH2
        '
        Me.txtMocH2.BackColor = System.Drawing.Color.Transparent
        Me.txtMocH2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtMocH2.ForeColor = System.Drawing.Color.White
        Me.txtMocH2.LabelFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtMocH2.LabelForeColor = System.Drawing.Color.DimGray
        Me.txtMocH2.LabelImage = Nothing
        Me.txtMocH2.LabelImageAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.txtMocH2.LabelLineColor = System.Drawing.Color.Silver
        Me.txtMocH2.LabelText = "0000"
        Me.txtMocH2.LabelTextAlignment = System.Drawing.ContentAlignment.BottomLeft
        Me.txtMocH2.Location = New System.Drawing.Point(491, 296)
        Me.txtMocH2.Name = "txtMocH2"
        Me.txtMocH2.Size = New System.Drawing.Size(110, 16)
        Me.txtMocH2.TabIndex = 213
        '
        'txtMocO2
        '
        Me.txtMocO2.BackColor = System.Drawing.Color.White
        Me.txtMocO2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtMocO2.ForeColor = System.Drawing.Color.White
        Me.txtMocO2.LabelFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtMocO2.LabelForeColor = System.Drawing.Color.DimGray
        Me.txtMocO2.LabelImage = Nothing
        Me.txtMocO2.LabelImageAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.txtMocO2.LabelLineColor = System.Drawing.Color.Silver
        Me.txtMocO2.LabelText = "0000"
        Me.txtMocO2.LabelTextAlignment = System.Drawing.ContentAlignment.BottomLeft
        Me.txtMocO2.Location = New System.Drawing.Point(491, 272)
        Me.txtMocO2.Name = "txtMocO2"
        Me.txtMocO2.Size = New System.Drawing.Size(110, 16)
        Me.txtMocO2.TabIndex = 211
        '
        'txtMocO3
        '
        Me.txtMocO3.BackColor = System.Drawing.Color.White
        Me.txtMocO3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtMocO3.ForeColor = System.Drawing.Color.White
        Me.txtMocO3.LabelFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtMocO3.LabelForeColor = System.Drawing.Color.DimGray
        Me.txtMocO3.LabelImage = Nothing
        Me.txtMocO3.LabelImageAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.txtMocO3.LabelLineColor = System.Drawing.Color.Silver
        Me.txtMocO3.LabelText = "0000"
        Me.txtMocO3.LabelTextAlignment = System.Drawing.ContentAlignment.BottomLeft
        Me.txtMocO3.Location = New System.Drawing.Point(601, 272)
        Me.txtMocO3.Name = "txtMocO3"
        Me.txtMocO3.Size = New System.Drawing.Size(152, 16)
        Me.txtMocO3.TabIndex = 210
        '
        'txtMocO
        '
        Me.txtMocO.BackColor = System.Drawing.Color.White
        Me.txtMocO.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtMocO.ForeColor = System.Drawing.Color.White
        Me.txtMocO.LabelFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtMocO.LabelForeColor = System.Drawing.Color.DimGray
        Me.txtMocO.LabelImage = Nothing
        Me.txtMocO.LabelImageAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.txtMocO.LabelLineColor = System.Drawing.Color.Silver
        Me.txtMocO.LabelText = "0000"
        Me.txtMocO.LabelTextAlignment = System.Drawing.ContentAlignment.BottomLeft
        Me.txtMocO.Location = New System.Drawing.Point(381, 272)
        Me.txtMocO.Name = "txtMocO"
        Me.txtMocO.Size = New System.Drawing.Size(110, 16)
        Me.txtMocO.TabIndex = 208
        '
        'lblMocO
        '
        Me.lblMocO.BackColor = System.Drawing.Color.White
        Me.lblMocO.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblMocO.ForeColor = System.Drawing.Color.White
        Me.lblMocO.LabelFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblMocO.LabelForeColor = System.Drawing.Color.DimGray
        Me.lblMocO.LabelImage = Nothing
        Me.lblMocO.LabelImageAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.lblMocO.LabelLineColor = System.Drawing.Color.Silver
        Me.lblMocO.LabelText = "Informativna toplotna obremenitev"
        Me.lblMocO.LabelTextAlignment = System.Drawing.ContentAlignment.BottomLeft
        Me.lblMocO.Location = New System.Drawing.Point(5, 272)
        Me.lblMocO.Name = "lblMocO"
        Me.lblMocO.Size = New System.Drawing.Size(376, 16)
        Me.lblMocO.TabIndex = 206
        '
        'CNaziv5
        '
        Me.CNaziv5.BackColor = System.Drawing.Color.Transparent
        Me.CNaziv5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CNaziv5.ForeColor = System.Drawing.Color.White
        Me.CNaziv5.LabelFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CNaziv5.LabelForeColor = System.Drawing.Color.DimGray
        Me.CNaziv5.LabelImage = Nothing
        Me.CNaziv5.LabelImageAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.CNaziv5.LabelLineColor = System.Drawing.Color.Silver
        Me.CNaziv5.LabelText = "Informativna moč ogrevanja/hlajenja"
        Me.CNaziv5.LabelTextAlignment = System.Drawing.ContentAlignment.BottomLeft
        Me.CNaziv5.Location = New System.Drawing.Point(5, 248)
        Me.CNaziv5.Name = "CNaziv5"
        Me.CNaziv5.Size = New System.Drawing.Size(748, 16)
        Me.CNaziv5.TabIndex = 205
        '
        'lblCO2_D
        '
        Me.lblCO2_D.BackColor = System.Drawing.Color.White
        Me.lblCO2_D.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblCO2_D.ForeColor = System.Drawing.Color.White
        Me.lblCO2_D.LabelFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblCO2_D.LabelForeColor = System.Drawing.Color.DimGray
        Me.lblCO2_D.LabelImage = Nothing
        Me.lblCO2_D.LabelImageAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.lblCO2_D.LabelLineColor = System.Drawing.Color.Silver
        Me.lblCO2_D.LabelText = "0000"
        Me.lblCO2_D.LabelTextAlignment = System.Drawing.ContentAlignment.BottomLeft
        Me.lblCO2_D.Location = New System.Drawing.Point(601, 212)
        Me.lblCO2_D.Name = "lblCO2_D"
        Me.lblCO2_D.Size = New System.Drawing.Size(152, 16)
        Me.lblCO2_D.TabIndex = 203
        '
        'lblCO2_P
        '
        Me.lblCO2_P.BackColor = System.Drawing.Color.White
        Me.lblCO2_P.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblCO2_P.ForeColor = System.Drawing.Color.White
        Me.lblCO2_P.LabelFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblCO2_P.LabelForeColor = System.Drawing.Color.DimGray
        Me.lblCO2_P.LabelImage = Nothing
        Me.lblCO2_P.LabelImageAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.lblCO2_P.LabelLineColor = System.Drawing.Color.Silver
        Me.lblCO2_P.LabelText = "0000"
        Me.lblCO2_P.LabelTextAlignment = System.Drawing.ContentAlignment.BottomLeft
        Me.lblCO2_P.Location = New System.Drawing.Point(491, 212)
        Me.lblCO2_P.Name = "lblCO2_P"
        Me.lblCO2_P.Size = New System.Drawing.Size(110, 16)
        Me.lblCO2_P.TabIndex = 202
        '
        'CNaziv11
        '
        Me.CNaziv11.BackColor = System.Drawing.Color.White
        Me.CNaziv11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CNaziv11.ForeColor = System.Drawing.Color.White
        Me.CNaziv11.LabelFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CNaziv11.LabelForeColor = System.Drawing.Color.DimGray
        Me.CNaziv11.LabelImage = Nothing
        Me.CNaziv11.LabelImageAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.CNaziv11.LabelLineColor = System.Drawing.Color.Silver
        Me.CNaziv11.LabelText = "Letni izpust CO"
        Me.CNaziv11.LabelTextAlignment = System.Drawing.ContentAlignment.BottomLeft
        Me.CNaziv11.Location = New System.Drawing.Point(5, 212)
        Me.CNaziv11.Name = "CNaziv11"
        Me.CNaziv11.Size = New System.Drawing.Size(79, 16)
        Me.CNaziv11.TabIndex = 201
        '
        'lblOVE_Check
        '
        Me.lblOVE_Check.BackColor = System.Drawing.Color.Transparent
        Me.lblOVE_Check.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblOVE_Check.ForeColor = System.Drawing.Color.White
        Me.lblOVE_Check.LabelFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblOVE_Check.LabelForeColor = System.Drawing.Color.DimGray
        Me.lblOVE_Check.LabelImage = Nothing
        Me.lblOVE_Check.LabelImageAlignment = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblOVE_Check.LabelLineColor = System.Drawing.Color.Silver
        Me.lblOVE_Check.LabelText = ""
        Me.lblOVE_Check.LabelTextAlignment = System.Drawing.ContentAlignment.BottomLeft
        Me.lblOVE_Check.Location = New System.Drawing.Point(711, 188)
        Me.lblOVE_Check.Name = "lblOVE_Check"
        Me.lblOVE_Check.Size = New System.Drawing.Size(42, 16)
        Me.lblOVE_Check.TabIndex = 200
        '
        'lblOVE_D
        '
        Me.lblOVE_D.BackColor = System.Drawing.Color.White
        Me.lblOVE_D.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblOVE_D.ForeColor = System.Drawing.Color.White
        Me.lblOVE_D.LabelFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblOVE_D.LabelForeColor = System.Drawing.Color.DimGray
        Me.lblOVE_D.LabelImage = Nothing
        Me.lblOVE_D.LabelImageAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.lblOVE_D.LabelLineColor = System.Drawing.Color.Silver
        Me.lblOVE_D.LabelText = "0000"
        Me.lblOVE_D.LabelTextAlignment = System.Drawing.ContentAlignment.BottomLeft
        Me.lblOVE_D.Location = New System.Drawing.Point(601, 188)
        Me.lblOVE_D.Name = "lblOVE_D"
        Me.lblOVE_D.Size = New System.Drawing.Size(110, 16)
        Me.lblOVE_D.TabIndex = 199
        '
        'lblOVE_P
        '
        Me.lblOVE_P.BackColor = System.Drawing.Color.White
        Me.lblOVE_P.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblOVE_P.ForeColor = System.Drawing.Color.White
        Me.lblOVE_P.LabelFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblOVE_P.LabelForeColor = System.Drawing.Color.DimGray
        Me.lblOVE_P.LabelImage = Nothing
        Me.lblOVE_P.LabelImageAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.lblOVE_P.LabelLineColor = System.Drawing.Color.Silver
        Me.lblOVE_P.LabelText = "0000"
        Me.lblOVE_P.LabelTextAlignment = System.Drawing.ContentAlignment.BottomLeft
        Me.lblOVE_P.Location = New System.Drawing.Point(491, 188)
        Me.lblOVE_P.Name = "lblOVE_P"
        Me.lblOVE_P.Size = New System.Drawing.Size(110, 16)
        Me.lblOVE_P.TabIndex = 198
        '
        'CNaziv7
        '
        Me.CNaziv7.BackColor = System.Drawing.Color.White
        Me.CNaziv7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CNaziv7.ForeColor = System.Drawing.Color.White
        Me.CNaziv7.LabelFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CNaziv7.LabelForeColor = System.Drawing.Color.DimGray
        Me.CNaziv7.LabelImage = Nothing
        Me.CNaziv7.LabelImageAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.CNaziv7.LabelLineColor = System.Drawing.Color.Silver
        Me.CNaziv7.LabelText = "Delež obnovljivih virov energije (fOVE )"
        Me.CNaziv7.LabelTextAlignment = System.Drawing.ContentAlignment.BottomLeft
        Me.CNaziv7.Location = New System.Drawing.Point(5, 188)
        Me.CNaziv7.Name = "CNaziv7"
        Me.CNaziv7.Size = New System.Drawing.Size(486, 16)
        Me.CNaziv7.TabIndex = 197
        '
        'lblQpAu_Check
        '
        Me.lblQpAu_Check.BackColor = System.Drawing.Color.Transparent
        Me.lblQpAu_Check.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblQpAu_Check.ForeColor = System.Drawing.Color.White
        Me.lblQpAu_Check.LabelFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblQpAu_Check.LabelForeColor = System.Drawing.Color.DimGray
        Me.lblQpAu_Check.LabelImage = Nothing
        Me.lblQpAu_Check.LabelImageAlignment = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblQpAu_Check.LabelLineColor = System.Drawing.Color.Silver
        Me.lblQpAu_Check.LabelText = ""
        Me.lblQpAu_Check.LabelTextAlignment = System.Drawing.ContentAlignment.BottomLeft
        Me.lblQpAu_Check.Location = New System.Drawing.Point(711, 164)
        Me.lblQpAu_Check.Name = "lblQpAu_Check"
        Me.lblQpAu_Check.Size = New System.Drawing.Size(42, 16)
        Me.lblQpAu_Check.TabIndex = 196
        '
        'lblQpAu_D
        '
        Me.lblQpAu_D.BackColor = System.Drawing.Color.White
        Me.lblQpAu_D.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblQpAu_D.ForeColor = System.Drawing.Color.White
        Me.lblQpAu_D.LabelFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblQpAu_D.LabelForeColor = System.Drawing.Color.DimGray
        Me.lblQpAu_D.LabelImage = Nothing
        Me.lblQpAu_D.LabelImageAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.lblQpAu_D.LabelLineColor = System.Drawing.Color.Silver
        Me.lblQpAu_D.LabelText = "0000"
        Me.lblQpAu_D.LabelTextAlignment = System.Drawing.ContentAlignment.BottomLeft
        Me.lblQpAu_D.Location = New System.Drawing.Point(601, 164)
        Me.lblQpAu_D.Name = "lblQpAu_D"
        Me.lblQpAu_D.Size = New System.Drawing.Size(110, 16)
        Me.lblQpAu_D.TabIndex = 195
        '
        'lblQpAu_P
        '
        Me.lblQpAu_P.BackColor = System.Drawing.Color.White
        Me.lblQpAu_P.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblQpAu_P.ForeColor = System.Drawing.Color.White
        Me.lblQpAu_P.LabelFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblQpAu_P.LabelForeColor = System.Drawing.Color.DimGray
        Me.lblQpAu_P.LabelImage = Nothing
        Me.lblQpAu_P.LabelImageAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.lblQpAu_P.LabelLineColor = System.Drawing.Color.Silver
        Me.lblQpAu_P.LabelText = "0000"
        Me.lblQpAu_P.LabelTextAlignment = System.Drawing.ContentAlignment.BottomLeft
        Me.lblQpAu_P.Location = New System.Drawing.Point(491, 164)
        Me.lblQpAu_P.Name = "lblQpAu_P"
        Me.lblQpAu_P.Size = New System.Drawing.Size(110, 16)
        Me.lblQpAu_P.TabIndex = 194
        '
        'lblQp
        '
        Me.lblQp.BackColor = System.Drawing.Color.White
        Me.lblQp.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblQp.ForeColor = System.Drawing.Color.White
        Me.lblQp.LabelFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblQp.LabelForeColor = System.Drawing.Color.DimGray
        Me.lblQp.LabelImage = Nothing
        Me.lblQp.LabelImageAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.lblQp.LabelLineColor = System.Drawing.Color.Silver
        Me.lblQp.LabelText = "0000"
        Me.lblQp.LabelTextAlignment = System.Drawing.ContentAlignment.BottomLeft
        Me.lblQp.Location = New System.Drawing.Point(381, 164)
        Me.lblQp.Name = "lblQp"
        Me.lblQp.Size = New System.Drawing.Size(110, 16)
        Me.lblQp.TabIndex = 193
        '
        'CNaziv10
        '
        Me.CNaziv10.BackColor = System.Drawing.Color.White
        Me.CNaziv10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CNaziv10.ForeColor = System.Drawing.Color.White
        Me.CNaziv10.LabelFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CNaziv10.LabelForeColor = System.Drawing.Color.DimGray
        Me.CNaziv10.LabelImage = Nothing
        Me.CNaziv10.LabelImageAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.CNaziv10.LabelLineColor = System.Drawing.Color.Silver
        Me.CNaziv10.LabelText = "Potrebna primarna energija za delovanje stavbe (Qp)"
        Me.CNaziv10.LabelTextAlignment = System.Drawing.ContentAlignment.BottomLeft
        Me.CNaziv10.Location = New System.Drawing.Point(5, 164)
        Me.CNaziv10.Name = "CNaziv10"
        Me.CNaziv10.Size = New System.Drawing.Size(376, 16)
        Me.CNaziv10.TabIndex = 192
        '
        'lblQNHAu_Check
        '
        Me.lblQNHAu_Check.BackColor = System.Drawing.Color.Transparent
        Me.lblQNHAu_Check.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblQNHAu_Check.ForeColor = System.Drawing.Color.White
        Me.lblQNHAu_Check.LabelFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblQNHAu_Check.LabelForeColor = System.Drawing.Color.DimGray
        Me.lblQNHAu_Check.LabelImage = Nothing
        Me.lblQNHAu_Check.LabelImageAlignment = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblQNHAu_Check.LabelLineColor = System.Drawing.Color.Silver
        Me.lblQNHAu_Check.LabelText = ""
        Me.lblQNHAu_Check.LabelTextAlignment = System.Drawing.ContentAlignment.BottomLeft
        Me.lblQNHAu_Check.Location = New System.Drawing.Point(711, 140)
        Me.lblQNHAu_Check.Name = "lblQNHAu_Check"
        Me.lblQNHAu_Check.Size = New System.Drawing.Size(42, 16)
        Me.lblQNHAu_Check.TabIndex = 191
        '
        'lblQNHAu_D
        '
        Me.lblQNHAu_D.BackColor = System.Drawing.Color.White
        Me.lblQNHAu_D.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblQNHAu_D.ForeColor = System.Drawing.Color.White
        Me.lblQNHAu_D.LabelFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblQNHAu_D.LabelForeColor = System.Drawing.Color.DimGray
        Me.lblQNHAu_D.LabelImage = Nothing
        Me.lblQNHAu_D.LabelImageAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.lblQNHAu_D.LabelLineColor = System.Drawing.Color.Silver
        Me.lblQNHAu_D.LabelText = "0000"
        Me.lblQNHAu_D.LabelTextAlignment = System.Drawing.ContentAlignment.BottomLeft
        Me.lblQNHAu_D.Location = New System.Drawing.Point(601, 140)
        Me.lblQNHAu_D.Name = "lblQNHAu_D"
        Me.lblQNHAu_D.Size = New System.Drawing.Size(110, 16)
        Me.lblQNHAu_D.TabIndex = 190
        '
        'lblQNHAu_P
        '
        Me.lblQNHAu_P.BackColor = System.Drawing.Color.White
        Me.lblQNHAu_P.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblQNHAu_P.ForeColor = System.Drawing.Color.White
        Me.lblQNHAu_P.LabelFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblQNHAu_P.LabelForeColor = System.Drawing.Color.DimGray
        Me.lblQNHAu_P.LabelImage = Nothing
        Me.lblQNHAu_P.LabelImageAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.lblQNHAu_P.LabelLineColor = System.Drawing.Color.Silver
        Me.lblQNHAu_P.LabelText = "0000"
        Me.lblQNHAu_P.LabelTextAlignment = System.Drawing.ContentAlignment.BottomLeft
        Me.lblQNHAu_P.Location = New System.Drawing.Point(491, 140)
        Me.lblQNHAu_P.Name = "lblQNHAu_P"
        Me.lblQNHAu_P.Size = New System.Drawing.Size(110, 16)
        Me.lblQNHAu_P.TabIndex = 189
        '
        'lblQNH
        '
        Me.lblQNH.BackColor = System.Drawing.Color.White
        Me.lblQNH.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblQNH.ForeColor = System.Drawing.Color.White
        Me.lblQNH.LabelFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblQNH.LabelForeColor = System.Drawing.Color.DimGray
        Me.lblQNH.LabelImage = Nothing
        Me.lblQNH.LabelImageAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.lblQNH.LabelLineColor = System.Drawing.Color.Silver
        Me.lblQNH.LabelText = "0000"
        Me.lblQNH.LabelTextAlignment = System.Drawing.ContentAlignment.BottomLeft
        Me.lblQNH.Location = New System.Drawing.Point(381, 140)
        Me.lblQNH.Name = "lblQNH"
        Me.lblQNH.Size = New System.Drawing.Size(110, 16)
        Me.lblQNH.TabIndex = 188
        '
        'CNaziv9
        '
        Me.CNaziv9.BackColor = System.Drawing.Color.White
        Me.CNaziv9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CNaziv9.ForeColor = System.Drawing.Color.White
        Me.CNaziv9.LabelFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CNaziv9.LabelForeColor = System.Drawing.Color.DimGray
        Me.CNaziv9.LabelImage = Nothing
        Me.CNaziv9.LabelImageAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.CNaziv9.LabelLineColor = System.Drawing.Color.Silver
        Me.CNaziv9.LabelText = "Toplota za gretje (QNH)"
        Me.CNaziv9.LabelTextAlignment = System.Drawing.ContentAlignment.BottomLeft
        Me.CNaziv9.Location = New System.Drawing.Point(5, 140)
        Me.CNaziv9.Name = "CNaziv9"
        Me.CNaziv9.Size = New System.Drawing.Size(376, 16)
        Me.CNaziv9.TabIndex = 187
        '
        'lblHT_Check
        '
        Me.lblHT_Check.BackColor = System.Drawing.Color.Transparent
        Me.lblHT_Check.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblHT_Check.ForeColor = System.Drawing.Color.White
        Me.lblHT_Check.LabelFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblHT_Check.LabelForeColor = System.Drawing.Color.DimGray
        Me.lblHT_Check.LabelImage = Nothing
        Me.lblHT_Check.LabelImageAlignment = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblHT_Check.LabelLineColor = System.Drawing.Color.Silver
        Me.lblHT_Check.LabelText = ""
        Me.lblHT_Check.LabelTextAlignment = System.Drawing.ContentAlignment.BottomLeft
        Me.lblHT_Check.Location = New System.Drawing.Point(711, 116)
        Me.lblHT_Check.Name = "lblHT_Check"
        Me.lblHT_Check.Size = New System.Drawing.Size(42, 16)
        Me.lblHT_Check.TabIndex = 186
        '
        'lblHT_D
        '
        Me.lblHT_D.BackColor = System.Drawing.Color.White
        Me.lblHT_D.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblHT_D.ForeColor = System.Drawing.Color.White
        Me.lblHT_D.LabelFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblHT_D.LabelForeColor = System.Drawing.Color.DimGray
        Me.lblHT_D.LabelImage = Nothing
        Me.lblHT_D.LabelImageAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.lblHT_D.LabelLineColor = System.Drawing.Color.Silver
        Me.lblHT_D.LabelText = "0000"
        Me.lblHT_D.LabelTextAlignment = System.Drawing.ContentAlignment.BottomLeft
        Me.lblHT_D.Location = New System.Drawing.Point(601, 116)
        Me.lblHT_D.Name = "lblHT_D"
        Me.lblHT_D.Size = New System.Drawing.Size(110, 16)
        Me.lblHT_D.TabIndex = 162
        '
        'lblHT_P
        '
        Me.lblHT_P.BackColor = System.Drawing.Color.White
        Me.lblHT_P.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblHT_P.ForeColor = System.Drawing.Color.White
        Me.lblHT_P.LabelFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblHT_P.LabelForeColor = System.Drawing.Color.DimGray
        Me.lblHT_P.LabelImage = Nothing
        Me.lblHT_P.LabelImageAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.lblHT_P.LabelLineColor = System.Drawing.Color.Silver
        Me.lblHT_P.LabelText = "0000"
        Me.lblHT_P.LabelTextAlignment = System.Drawing.ContentAlignment.BottomLeft
        Me.lblHT_P.Location = New System.Drawing.Point(491, 116)
        Me.lblHT_P.Name = "lblHT_P"
        Me.lblHT_P.Size = New System.Drawing.Size(110, 16)
        Me.lblHT_P.TabIndex = 161
        '
        'lblHT
        '
        Me.lblHT.BackColor = System.Drawing.Color.White
        Me.lblHT.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblHT.ForeColor = System.Drawing.Color.White
        Me.lblHT.LabelFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblHT.LabelForeColor = System.Drawing.Color.DimGray
        Me.lblHT.LabelImage = Nothing
        Me.lblHT.LabelImageAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.lblHT.LabelLineColor = System.Drawing.Color.Silver
        Me.lblHT.LabelText = "Količnik specifičnih transmisijskih toplotnih izgub z toplotnimi mostovi (H't)"
        Me.lblHT.LabelTextAlignment = System.Drawing.ContentAlignment.BottomLeft
        Me.lblHT.Location = New System.Drawing.Point(5, 116)
        Me.lblHT.Name = "lblHT"
        Me.lblHT.Size = New System.Drawing.Size(486, 16)
        Me.lblHT.TabIndex = 159
        '
        'CNaziv4
        '
        Me.CNaziv4.BackColor = System.Drawing.Color.Transparent
        Me.CNaziv4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CNaziv4.ForeColor = System.Drawing.Color.White
        Me.CNaziv4.LabelFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CNaziv4.LabelForeColor = System.Drawing.Color.DimGray
        Me.CNaziv4.LabelImage = Nothing
        Me.CNaziv4.LabelImageAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.CNaziv4.LabelLineColor = System.Drawing.Color.Silver
        Me.CNaziv4.LabelText = "Kazalniki energetske učinkovitosti stavbe"
        Me.CNaziv4.LabelTextAlignment = System.Drawing.ContentAlignment.BottomLeft
        Me.CNaziv4.Location = New System.Drawing.Point(5, 92)
        Me.CNaziv4.Name = "CNaziv4"
        Me.CNaziv4.Size = New System.Drawing.Size(486, 16)
        Me.CNaziv4.TabIndex = 134
        '
        'lblHlajenaPovrsina
        '
        Me.lblHlajenaPovrsina.BackColor = System.Drawing.Color.Transparent
        Me.lblHlajenaPovrsina.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblHlajenaPovrsina.ForeColor = System.Drawing.Color.White
        Me.lblHlajenaPovrsina.LabelFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblHlajenaPovrsina.LabelForeColor = System.Drawing.Color.DimGray
        Me.lblHlajenaPovrsina.LabelImage = Nothing
        Me.lblHlajenaPovrsina.LabelImageAlignment = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblHlajenaPovrsina.LabelLineColor = System.Drawing.Color.Silver
        Me.lblHlajenaPovrsina.LabelText = "0000"
        Me.lblHlajenaPovrsina.LabelTextAlignment = System.Drawing.ContentAlignment.BottomLeft
        Me.lblHlajenaPovrsina.Location = New System.Drawing.Point(381, 58)
        Me.lblHlajenaPovrsina.Name = "lblHlajenaPovrsina"
        Me.lblHlajenaPovrsina.Size = New System.Drawing.Size(372, 16)
        Me.lblHlajenaPovrsina.TabIndex = 133
        '
        'CNaziv2
        '
        Me.CNaziv2.BackColor = System.Drawing.Color.Transparent
        Me.CNaziv2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CNaziv2.ForeColor = System.Drawing.Color.White
        Me.CNaziv2.LabelFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CNaziv2.LabelForeColor = System.Drawing.Color.DimGray
        Me.CNaziv2.LabelImage = Nothing
        Me.CNaziv2.LabelImageAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.CNaziv2.LabelLineColor = System.Drawing.Color.Silver
        Me.CNaziv2.LabelText = "Hlajena površina"
        Me.CNaziv2.LabelTextAlignment = System.Drawing.ContentAlignment.BottomLeft
        Me.CNaziv2.Location = New System.Drawing.Point(5, 58)
        Me.CNaziv2.Name = "CNaziv2"
        Me.CNaziv2.Size = New System.Drawing.Size(376, 16)
        Me.CNaziv2.TabIndex = 132
        '
        'CNaziv1
        '
        Me.CNaziv1.BackColor = System.Drawing.Color.Transparent
        Me.CNaziv1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CNaziv1.ForeColor = System.Drawing.Color.White
        Me.CNaziv1.LabelFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CNaziv1.LabelForeColor = System.Drawing.Color.DimGray
        Me.CNaziv1.LabelImage = Nothing
        Me.CNaziv1.LabelImageAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.CNaziv1.LabelLineColor = System.Drawing.Color.Silver
        Me.CNaziv1.LabelText = "Splošni podatki"
        Me.CNaziv1.LabelTextAlignment = System.Drawing.ContentAlignment.BottomLeft
        Me.CNaziv1.Location = New System.Drawing.Point(5, 10)
        Me.CNaziv1.Name = "CNaziv1"
        Me.CNaziv1.Size = New System.Drawing.Size(748, 16)
        Me.CNaziv1.TabIndex = 129
        '
        'lblBivalnaPovrsina
        '
        Me.lblBivalnaPovrsina.BackColor = System.Drawing.Color.Transparent
        Me.lblBivalnaPovrsina.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblBivalnaPovrsina.ForeColor = System.Drawing.Color.White
        Me.lblBivalnaPovrsina.LabelFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblBivalnaPovrsina.LabelForeColor = System.Drawing.Color.DimGray
        Me.lblBivalnaPovrsina.LabelImage = Nothing
        Me.lblBivalnaPovrsina.LabelImageAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.lblBivalnaPovrsina.LabelLineColor = System.Drawing.Color.Silver
        Me.lblBivalnaPovrsina.LabelText = "Ogrevana površina"
        Me.lblBivalnaPovrsina.LabelTextAlignment = System.Drawing.ContentAlignment.BottomLeft
        Me.lblBivalnaPovrsina.Location = New System.Drawing.Point(5, 34)
        Me.lblBivalnaPovrsina.Name = "lblBivalnaPovrsina"
        Me.lblBivalnaPovrsina.Size = New System.Drawing.Size(376, 16)
        Me.lblBivalnaPovrsina.TabIndex = 130
        '
        'txtBivalnaPovrsina
        '
        Me.txtBivalnaPovrsina.BackColor = System.Drawing.Color.Transparent
        Me.txtBivalnaPovrsina.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtBivalnaPovrsina.ForeColor = System.Drawing.Color.White
        Me.txtBivalnaPovrsina.LabelFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtBivalnaPovrsina.LabelForeColor = System.Drawing.Color.DimGray
        Me.txtBivalnaPovrsina.LabelImage = Nothing
        Me.txtBivalnaPovrsina.LabelImageAlignment = System.Drawing.ContentAlignment.MiddleLeft
        Me.txtBivalnaPovrsina.LabelLineColor = System.Drawing.Color.Silver
        Me.txtBivalnaPovrsina.LabelText = "0000"
        Me.txtBivalnaPovrsina.LabelTextAlignment = System.Drawing.ContentAlignment.BottomLeft
        Me.txtBivalnaPovrsina.Location = New System.Drawing.Point(381, 34)
        Me.txtBivalnaPovrsina.Name = "txtBivalnaPovrsina"
        Me.txtBivalnaPovrsina.Size = New System.Drawing.Size(372, 16)
        Me.txtBivalnaPovrsina.TabIndex = 131
        '
        'btnIzkaznica
        '
        Me.btnIzkaznica.BackColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.btnIzkaznica.FlatAppearance.BorderSize = 0
        Me.btnIzkaznica.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnIzkaznica.ForeColor = System.Drawing.Color.White
        Me.btnIzkaznica.Location = New System.Drawing.Point(226, 626)
        Me.btnIzkaznica.Name = "btnIzkaznica"
        Me.btnIzkaznica.Size = New System.Drawing.Size(95, 20)
        Me.btnIzkaznica.TabIndex = 91
        Me.btnIzkaznica.Text = "Energ. izkaznica"
        Me.btnIzkaznica.UseVisualStyleBackColor = False
        '
        'btnElaborat
        '
        Me.btnElaborat.BackColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.btnElaborat.FlatAppearance.BorderSize = 0
        Me.btnElaborat.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnElaborat.ForeColor = System.Drawing.Color.White
        Me.btnElaborat.Location = New System.Drawing.Point(117, 626)
        Me.btnElaborat.Name = "btnElaborat"
        Me.btnElaborat.Size = New System.Drawing.Size(105, 20)
        Me.btnElaborat.TabIndex = 91
        Me.btnElaborat.Text = "Elaborat URE"
        Me.btnElaborat.UseVisualStyleBackColor = False
        '
        'btnIzkaz
        '
        Me.btnIzkaz.BackColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.btnIzkaz.FlatAppearance.BorderSize = 0
        Me.btnIzkaz.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnIzkaz.ForeColor = System.Drawing.Color.White
        Me.btnIzkaz.Location = New System.Drawing.Point(5, 626)
        Me.btnIzkaz.Name = "btnIzkaz"
        Me.btnIzkaz.Size = New System.Drawing.Size(106, 20)
        Me.btnIzkaz.TabIndex = 91
        Me.btnIzkaz.Text = "Izkaz stavbe"
        Me.btnIzkaz.UseVisualStyleBackColor = False
        '
        'gridToplotaElektrika
        '
        Me.gridToplotaElektrika.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None
        Me.gridToplotaElektrika.AllowEditing = False
        Me.gridToplotaElektrika.AllowResizing = C1.Win.C1FlexGrid.AllowResizingEnum.None
        Me.gridToplotaElektrika.AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None
        Me.gridToplotaElektrika.BackColor = System.Drawing.Color.White
        Me.gridToplotaElektrika.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.FixedSingle
        Me.gridToplotaElektrika.ColumnInfo = "0,0,0,0,0,90,Columns:"
        Me.gridToplotaElektrika.Cursor = System.Windows.Forms.Cursors.Default
        Me.gridToplotaElektrika.ExtendLastCol = True
        Me.gridToplotaElektrika.FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.None
        Me.gridToplotaElektrika.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.gridToplotaElektrika.ForeColor = System.Drawing.Color.DimGray
        Me.gridToplotaElektrika.HighLight = C1.Win.C1FlexGrid.HighLightEnum.Never
        Me.gridToplotaElektrika.Location = New System.Drawing.Point(5, 329)
        Me.gridToplotaElektrika.Name = "gridToplotaElektrika"
        Me.gridToplotaElektrika.Rows.Count = 2
        Me.gridToplotaElektrika.Rows.DefaultSize = 20
        Me.gridToplotaElektrika.Rows.MinSize = 20
        Me.gridToplotaElektrika.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.gridToplotaElektrika.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
        Me.gridToplotaElektrika.Size = New System.Drawing.Size(830, 291)
        Me.gridToplotaElektrika.StyleInfo = resources.GetString("gridToplotaElektrika.StyleInfo")
        Me.gridToplotaElektrika.TabIndex = 89
        '
        'imList
        '
        Me.imList.ImageStream = CType(resources.GetObject("imList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imList.TransparentColor = System.Drawing.Color.Transparent
        Me.imList.Images.SetKeyName(0, "")
        Me.imList.Images.SetKeyName(1, "check.png")
        Me.imList.Images.SetKeyName(2, "Closed.png")
        '
        'cIzkazStavbe
        '
        Me.Controls.Add(Me.pnlVsebina)
        Me.Controls.Add(Me.pnlZgoraj)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Name = "cIzkazStavbe"
        Me.Size = New System.Drawing.Size(838, 673)
        Me.pnlZgoraj.ResumeLayout(False)
        Me.pnlVsebina.Panel1.ResumeLayout(False)
        Me.pnlVsebina.ResumeLayout(False)
        CType(Me.gridToplotaElektrika, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlZgoraj As System.Windows.Forms.Panel
    Friend WithEvents lblHeader As cNaziv
    Friend WithEvents pnlVsebina As System.Windows.Forms.SplitContainer
    Friend WithEvents btnIzkaz As System.Windows.Forms.Button
    Friend WithEvents btnElaborat As System.Windows.Forms.Button
    Friend WithEvents btnIzkaznica As System.Windows.Forms.Button
    Friend WithEvents gridToplotaElektrika As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents CNaziv1 As BravoLor.cNaziv
    Friend WithEvents lblBivalnaPovrsina As BravoLor.cNaziv
    Friend WithEvents txtBivalnaPovrsina As BravoLor.cNaziv
    Friend WithEvents CNaziv4 As BravoLor.cNaziv
    Friend WithEvents lblHlajenaPovrsina As BravoLor.cNaziv
    Friend WithEvents CNaziv2 As BravoLor.cNaziv
    Friend WithEvents lblHT_D As BravoLor.cNaziv
    Friend WithEvents lblHT_P As BravoLor.cNaziv
    Friend WithEvents lblHT As BravoLor.cNaziv
    Friend WithEvents lblHT_Check As BravoLor.cNaziv
    Friend WithEvents lblQNHAu_Check As BravoLor.cNaziv
    Friend WithEvents lblQNHAu_D As BravoLor.cNaziv
    Friend WithEvents lblQNHAu_P As BravoLor.cNaziv
    Friend WithEvents lblQNH As BravoLor.cNaziv
    Friend WithEvents CNaziv9 As BravoLor.cNaziv
    Friend WithEvents lblQpAu_Check As BravoLor.cNaziv
    Friend WithEvents lblQpAu_D As BravoLor.cNaziv
    Friend WithEvents lblQpAu_P As BravoLor.cNaziv
    Friend WithEvents lblQp As BravoLor.cNaziv
    Friend WithEvents CNaziv10 As BravoLor.cNaziv
    Friend WithEvents lblOVE_Check As BravoLor.cNaziv
    Friend WithEvents lblOVE_D As BravoLor.cNaziv
    Friend WithEvents lblOVE_P As BravoLor.cNaziv
    Friend WithEvents CNaziv7 As BravoLor.cNaziv
    Friend WithEvents lblCO2_D As BravoLor.cNaziv
    Friend WithEvents lblCO2_P As BravoLor.cNaziv
    Friend WithEvents CNaziv11 As BravoLor.cNaziv
    Friend WithEvents lblMocH As BravoLor.cNaziv
    Friend WithEvents txtMocH As BravoLor.cNaziv
    Friend WithEvents txtMocH3 As BravoLor.cNaziv
    Friend WithEvents txtMocH2 As BravoLor.cNaziv
    Friend WithEvents txtMocO2 As BravoLor.cNaziv
    Friend WithEvents txtMocO3 As BravoLor.cNaziv
    Friend WithEvents txtMocO As BravoLor.cNaziv
    Friend WithEvents lblMocO As BravoLor.cNaziv
    Friend WithEvents CNaziv5 As BravoLor.cNaziv
    Friend WithEvents CNaziv32 As BravoLor.cNaziv
    Friend WithEvents imList As System.Windows.Forms.ImageList
    Friend WithEvents CNaziv3 As cNaziv
    Friend WithEvents CNaziv31 As cNaziv

End Class
