Imports C1.Win.C1FlexGrid


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class cSistemOVE
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents pnlForm As System.Windows.Forms.Panel
    Friend WithEvents pnlSeznam As Syncfusion.Windows.Forms.Tools.GradientPanel
    Friend WithEvents btnUredi As System.Windows.Forms.Button
    Friend WithEvents btnNov As System.Windows.Forms.Button
    Friend WithEvents btnBrisi As System.Windows.Forms.Button
    Friend WithEvents btnPotrdi As System.Windows.Forms.Button
    Friend WithEvents btnAnaliza As System.Windows.Forms.Button
    Friend WithEvents gridSistemi As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents pnlVsebina As System.Windows.Forms.Panel
    Friend WithEvents pnlHeader As System.Windows.Forms.Panel
    Friend WithEvents lblNaslov As BravoLor.cNaziv
    Friend WithEvents btnPreklici As System.Windows.Forms.Button

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(cSistemOVE))
        Me.pnlForm = New System.Windows.Forms.Panel()
        Me.btnPreklici = New System.Windows.Forms.Button()
        Me.btnPotrdi = New System.Windows.Forms.Button()
        Me.pnlSeznam = New Syncfusion.Windows.Forms.Tools.GradientPanel()
        Me.btnAnaliza = New System.Windows.Forms.Button()
        Me.btnBrisi = New System.Windows.Forms.Button()
        Me.btnNov = New System.Windows.Forms.Button()
        Me.btnUredi = New System.Windows.Forms.Button()
        Me.gridSistemi = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.pnlVsebina = New System.Windows.Forms.Panel()
        Me.pnlHeader = New System.Windows.Forms.Panel()
        Me.lblNaslov = New BravoLor.cNaziv()
        CType(Me.pnlSeznam, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlSeznam.SuspendLayout()
        CType(Me.gridSistemi, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlVsebina.SuspendLayout()
        Me.pnlHeader.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlForm
        '
        Me.pnlForm.BackColor = System.Drawing.Color.Transparent
        Me.pnlForm.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlForm.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.pnlForm.Location = New System.Drawing.Point(5, 34)
        Me.pnlForm.Name = "pnlForm"
        Me.pnlForm.Size = New System.Drawing.Size(540, 639)
        Me.pnlForm.TabIndex = 2
        '
        'btnPreklici
        '
        Me.btnPreklici.BackColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.btnPreklici.FlatAppearance.BorderSize = 0
        Me.btnPreklici.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPreklici.ForeColor = System.Drawing.Color.White
        Me.btnPreklici.Location = New System.Drawing.Point(76, 646)
        Me.btnPreklici.Name = "btnPreklici"
        Me.btnPreklici.Size = New System.Drawing.Size(66, 20)
        Me.btnPreklici.TabIndex = 28
        Me.btnPreklici.Text = "Prekliči"
        Me.btnPreklici.UseVisualStyleBackColor = False
        Me.btnPreklici.Visible = False
        '
        'btnPotrdi
        '
        Me.btnPotrdi.BackColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.btnPotrdi.FlatAppearance.BorderSize = 0
        Me.btnPotrdi.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPotrdi.ForeColor = System.Drawing.Color.White
        Me.btnPotrdi.Location = New System.Drawing.Point(4, 646)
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
        Me.pnlSeznam.Controls.Add(Me.btnAnaliza)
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
        'btnAnaliza
        '
        Me.btnAnaliza.BackColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.btnAnaliza.FlatAppearance.BorderSize = 0
        Me.btnAnaliza.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAnaliza.ForeColor = System.Drawing.Color.White
        Me.btnAnaliza.Location = New System.Drawing.Point(220, 646)
        Me.btnAnaliza.Name = "btnAnaliza"
        Me.btnAnaliza.Size = New System.Drawing.Size(60, 20)
        Me.btnAnaliza.TabIndex = 36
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
        Me.btnBrisi.Location = New System.Drawing.Point(148, 646)
        Me.btnBrisi.Name = "btnBrisi"
        Me.btnBrisi.Size = New System.Drawing.Size(66, 20)
        Me.btnBrisi.TabIndex = 26
        Me.btnBrisi.Text = "Briši"
        Me.btnBrisi.UseVisualStyleBackColor = False
        Me.btnBrisi.Visible = False
        '
        'btnNov
        '
        Me.btnNov.BackColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.btnNov.FlatAppearance.BorderSize = 0
        Me.btnNov.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNov.ForeColor = System.Drawing.Color.White
        Me.btnNov.Location = New System.Drawing.Point(4, 646)
        Me.btnNov.Name = "btnNov"
        Me.btnNov.Size = New System.Drawing.Size(66, 20)
        Me.btnNov.TabIndex = 25
        Me.btnNov.Text = "Nov"
        Me.btnNov.UseVisualStyleBackColor = False
        '
        'btnUredi
        '
        Me.btnUredi.BackColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.btnUredi.FlatAppearance.BorderSize = 0
        Me.btnUredi.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnUredi.ForeColor = System.Drawing.Color.White
        Me.btnUredi.Location = New System.Drawing.Point(76, 646)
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
        Me.gridSistemi.Size = New System.Drawing.Size(284, 512)
        Me.gridSistemi.StyleInfo = resources.GetString("gridSistemi.StyleInfo")
        Me.gridSistemi.TabIndex = 0
        '
        'pnlVsebina
        '
        Me.pnlVsebina.Controls.Add(Me.pnlForm)
        Me.pnlVsebina.Controls.Add(Me.pnlHeader)
        Me.pnlVsebina.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlVsebina.Location = New System.Drawing.Point(296, 0)
        Me.pnlVsebina.Name = "pnlVsebina"
        Me.pnlVsebina.Padding = New System.Windows.Forms.Padding(5, 8, 0, 0)
        Me.pnlVsebina.Size = New System.Drawing.Size(545, 673)
        Me.pnlVsebina.TabIndex = 4
        '
        'pnlHeader
        '
        Me.pnlHeader.Controls.Add(Me.lblNaslov)
        Me.pnlHeader.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlHeader.Location = New System.Drawing.Point(5, 8)
        Me.pnlHeader.Name = "pnlHeader"
        Me.pnlHeader.Size = New System.Drawing.Size(540, 26)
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
        Me.lblNaslov.LabelText = "Sistem OVE"
        Me.lblNaslov.LabelTextAlignment = System.Drawing.ContentAlignment.BottomLeft
        Me.lblNaslov.Location = New System.Drawing.Point(3, 7)
        Me.lblNaslov.Name = "lblNaslov"
        Me.lblNaslov.Size = New System.Drawing.Size(533, 16)
        Me.lblNaslov.TabIndex = 25
        '
        'cSistemOVE
        '
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.pnlVsebina)
        Me.Controls.Add(Me.pnlSeznam)
        Me.Name = "cSistemOVE"
        Me.Size = New System.Drawing.Size(841, 673)
        CType(Me.pnlSeznam, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlSeznam.ResumeLayout(False)
        CType(Me.gridSistemi, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlVsebina.ResumeLayout(False)
        Me.pnlHeader.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
