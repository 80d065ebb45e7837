<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class cSistemMoj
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
    Friend WithEvents pnlForm As System.Windows.Forms.Panel
    Friend WithEvents pnlSeznam As System.Windows.Forms.Panel
    Friend WithEvents pnlDummy As System.Windows.Forms.Panel
    Friend WithEvents pnlDodatek As System.Windows.Forms.Panel
    Friend WithEvents lblSpisek As BravoLor.cNaziv
    Friend WithEvents lblSistem As BravoLor.cNaziv
    Friend WithEvents btnUredi As System.Windows.Forms.Button
    Friend WithEvents btnNov As System.Windows.Forms.Button
    Friend WithEvents btnBrisi As System.Windows.Forms.Button
    Friend WithEvents btnPotrdi As System.Windows.Forms.Button
    Friend WithEvents btnAnaliza As System.Windows.Forms.Button
    Friend WithEvents gridSistemi As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents btnPreklici As System.Windows.Forms.Button

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(cSistemMoj))
        Me.pnlZgoraj = New System.Windows.Forms.Panel
        Me.pnlDodatek = New System.Windows.Forms.Panel
        Me.lblSpisek = New BravoLor.cNaziv
        Me.pnlDummy = New System.Windows.Forms.Panel
        Me.lblSistem = New BravoLor.cNaziv
        Me.pnlForm = New System.Windows.Forms.Panel
        Me.btnPreklici = New System.Windows.Forms.Button
        Me.btnPotrdi = New System.Windows.Forms.Button
        Me.pnlSeznam = New System.Windows.Forms.Panel
        Me.gridSistemi = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.btnAnaliza = New System.Windows.Forms.Button
        Me.btnBrisi = New System.Windows.Forms.Button
        Me.btnNov = New System.Windows.Forms.Button
        Me.btnUredi = New System.Windows.Forms.Button
        Me.pnlZgoraj.SuspendLayout()
        Me.pnlDodatek.SuspendLayout()
        Me.pnlDummy.SuspendLayout()
        CType(Me.gridSistemi, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlSeznam.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlZgoraj
        '
        Me.pnlZgoraj.BackColor = System.Drawing.Color.White
        Me.pnlZgoraj.Controls.Add(Me.pnlDodatek)
        Me.pnlZgoraj.Controls.Add(Me.pnlDummy)
        Me.pnlZgoraj.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlZgoraj.Location = New System.Drawing.Point(0, 0)
        Me.pnlZgoraj.Name = "pnlZgoraj"
        Me.pnlZgoraj.Size = New System.Drawing.Size(840, 21)
        Me.pnlZgoraj.TabIndex = 1
        '
        'pnlDodatek
        '
        Me.pnlDodatek.BackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.pnlDodatek.Controls.Add(Me.lblSpisek)
        Me.pnlDodatek.Dock = System.Windows.Forms.DockStyle.Right
        Me.pnlDodatek.Location = New System.Drawing.Point(544, 0)
        Me.pnlDodatek.Name = "pnlDodatek"
        Me.pnlDodatek.Size = New System.Drawing.Size(296, 21)
        Me.pnlDodatek.TabIndex = 2
        '
        'lblSpisek
        '
        Me.lblSpisek.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblSpisek.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblSpisek.LabelFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblSpisek.LabelForeColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(131, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblSpisek.LabelImage = Nothing
        Me.lblSpisek.LabelImageAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.lblSpisek.LabelLineColor = System.Drawing.Color.Silver
        Me.lblSpisek.LabelText = "  Spisek sistemov"
        Me.lblSpisek.LabelTextAlignment = System.Drawing.ContentAlignment.BottomLeft
        Me.lblSpisek.Location = New System.Drawing.Point(0, 5)
        Me.lblSpisek.Name = "lblSpisek"
        Me.lblSpisek.Size = New System.Drawing.Size(296, 16)
        Me.lblSpisek.TabIndex = 24
        '
        'pnlDummy
        '
        Me.pnlDummy.BackColor = System.Drawing.Color.White
        Me.pnlDummy.Controls.Add(Me.lblSistem)
        Me.pnlDummy.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlDummy.Location = New System.Drawing.Point(0, 0)
        Me.pnlDummy.Name = "pnlDummy"
        Me.pnlDummy.Size = New System.Drawing.Size(840, 21)
        Me.pnlDummy.TabIndex = 1
        '
        'lblSistem
        '
        Me.lblSistem.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblSistem.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblSistem.LabelFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblSistem.LabelForeColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(131, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblSistem.LabelImage = Nothing
        Me.lblSistem.LabelImageAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.lblSistem.LabelLineColor = System.Drawing.Color.Silver
        Me.lblSistem.LabelText = "     Sistem"
        Me.lblSistem.LabelTextAlignment = System.Drawing.ContentAlignment.BottomLeft
        Me.lblSistem.Location = New System.Drawing.Point(0, 5)
        Me.lblSistem.Name = "lblSistem"
        Me.lblSistem.Size = New System.Drawing.Size(840, 16)
        Me.lblSistem.TabIndex = 25
        '
        'pnlForm
        '
        Me.pnlForm.BackColor = System.Drawing.Color.Transparent
        Me.pnlForm.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlForm.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.pnlForm.Location = New System.Drawing.Point(0, 21)
        Me.pnlForm.Name = "pnlForm"
        Me.pnlForm.Size = New System.Drawing.Size(544, 519)
        Me.pnlForm.TabIndex = 2
        '
        'btnPreklici
        '
        Me.btnPreklici.BackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(131, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnPreklici.FlatAppearance.BorderSize = 0
        Me.btnPreklici.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPreklici.ForeColor = System.Drawing.Color.White
        Me.btnPreklici.Location = New System.Drawing.Point(80, 478)
        Me.btnPreklici.Name = "btnPreklici"
        Me.btnPreklici.Size = New System.Drawing.Size(66, 20)
        Me.btnPreklici.TabIndex = 28
        Me.btnPreklici.Text = "Prekliči"
        Me.btnPreklici.UseVisualStyleBackColor = False
        Me.btnPreklici.Visible = False
        '
        'btnPotrdi
        '
        Me.btnPotrdi.BackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(131, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnPotrdi.FlatAppearance.BorderSize = 0
        Me.btnPotrdi.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPotrdi.ForeColor = System.Drawing.Color.White
        Me.btnPotrdi.Location = New System.Drawing.Point(8, 478)
        Me.btnPotrdi.Name = "btnPotrdi"
        Me.btnPotrdi.Size = New System.Drawing.Size(66, 20)
        Me.btnPotrdi.TabIndex = 27
        Me.btnPotrdi.Text = "Potrdi"
        Me.btnPotrdi.UseVisualStyleBackColor = False
        Me.btnPotrdi.Visible = False
        '
        'pnlSeznam
        '
        Me.pnlSeznam.BackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(239, Byte), Integer))
        '
        'gridSistemi
        '
        Me.gridSistemi.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None
        Me.gridSistemi.AllowEditing = False
        Me.gridSistemi.BackColor = System.Drawing.Color.Transparent
        Me.gridSistemi.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.None
        Me.gridSistemi.ColumnInfo = "1,0,0,0,0,90,Columns:0{Width:190;Name:""Sistem"";Caption:""Sistem"";}" & Global.Microsoft.VisualBasic.ChrW(9)
        Me.gridSistemi.ExtendLastCol = True
        Me.gridSistemi.FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.None
        Me.gridSistemi.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.gridSistemi.Location = New System.Drawing.Point(8, 16)
        Me.gridSistemi.Name = "gridSistemi"
        Me.gridSistemi.Rows.Count = 2
        Me.gridSistemi.Rows.DefaultSize = 20
        Me.gridSistemi.Rows.MinSize = 25
        Me.gridSistemi.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.gridSistemi.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
        Me.gridSistemi.Size = New System.Drawing.Size(280, 424)
        Me.gridSistemi.StyleInfo = resources.GetString("gridSistemi.StyleInfo")
        Me.gridSistemi.TabIndex = 0
        '
        'pnlSeznam
        '
        Me.pnlSeznam.Controls.Add(Me.btnAnaliza)
        Me.pnlSeznam.Controls.Add(Me.btnBrisi)
        Me.pnlSeznam.Controls.Add(Me.btnNov)
        Me.pnlSeznam.Controls.Add(Me.btnUredi)
        Me.pnlSeznam.Controls.Add(Me.gridSistemi)
        Me.pnlSeznam.Controls.Add(Me.btnPotrdi)
        Me.pnlSeznam.Controls.Add(Me.btnPreklici)
        Me.pnlSeznam.Dock = System.Windows.Forms.DockStyle.Right
        Me.pnlSeznam.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.pnlSeznam.Location = New System.Drawing.Point(544, 21)
        Me.pnlSeznam.Name = "pnlSeznam"
        Me.pnlSeznam.Size = New System.Drawing.Size(296, 519)
        Me.pnlSeznam.TabIndex = 3
        '
        'btnAnaliza
        '
        Me.btnAnaliza.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(136, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnAnaliza.FlatAppearance.BorderSize = 0
        Me.btnAnaliza.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAnaliza.ForeColor = System.Drawing.Color.White
        Me.btnAnaliza.Location = New System.Drawing.Point(224, 478)
        Me.btnAnaliza.Name = "btnAnaliza"
        Me.btnAnaliza.Size = New System.Drawing.Size(60, 20)
        Me.btnAnaliza.TabIndex = 37
        Me.btnAnaliza.Text = "Analiziraj"
        Me.btnAnaliza.UseVisualStyleBackColor = False
        Me.btnAnaliza.Visible = False
        '
        'btnBrisi
        '
        Me.btnBrisi.BackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(131, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnBrisi.FlatAppearance.BorderSize = 0
        Me.btnBrisi.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBrisi.ForeColor = System.Drawing.Color.White
        Me.btnBrisi.Location = New System.Drawing.Point(152, 478)
        Me.btnBrisi.Name = "btnBrisi"
        Me.btnBrisi.Size = New System.Drawing.Size(66, 20)
        Me.btnBrisi.TabIndex = 26
        Me.btnBrisi.Text = "Briši"
        Me.btnBrisi.UseVisualStyleBackColor = False
        Me.btnBrisi.Visible = False
        '
        'btnNov
        '
        Me.btnNov.BackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(131, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnNov.FlatAppearance.BorderSize = 0
        Me.btnNov.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNov.ForeColor = System.Drawing.Color.White
        Me.btnNov.Location = New System.Drawing.Point(8, 478)
        Me.btnNov.Name = "btnNov"
        Me.btnNov.Size = New System.Drawing.Size(66, 20)
        Me.btnNov.TabIndex = 25
        Me.btnNov.Text = "Nov"
        Me.btnNov.UseVisualStyleBackColor = False
        '
        'btnUredi
        '
        Me.btnUredi.BackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(131, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnUredi.FlatAppearance.BorderSize = 0
        Me.btnUredi.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnUredi.ForeColor = System.Drawing.Color.White
        Me.btnUredi.Location = New System.Drawing.Point(80, 478)
        Me.btnUredi.Name = "btnUredi"
        Me.btnUredi.Size = New System.Drawing.Size(66, 20)
        Me.btnUredi.TabIndex = 24
        Me.btnUredi.Text = "Spremeni"
        Me.btnUredi.UseVisualStyleBackColor = False
        Me.btnUredi.Visible = False
        '
        'cSistemMoj
        '
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.pnlForm)
        Me.Controls.Add(Me.pnlSeznam)
        Me.Controls.Add(Me.pnlZgoraj)
        Me.Name = "cSistemMoj"
        Me.Size = New System.Drawing.Size(840, 540)
        Me.pnlZgoraj.ResumeLayout(False)
        Me.pnlDodatek.ResumeLayout(False)
        Me.pnlDummy.ResumeLayout(False)
        CType(Me.gridSistemi, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlSeznam.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
