<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class cZunanjiOvoj
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents pnlVsebina As System.Windows.Forms.Panel
    Friend WithEvents pnlPodatki As System.Windows.Forms.Panel
    Friend WithEvents btnBrisi As System.Windows.Forms.Button
    Friend WithEvents btnUredi As System.Windows.Forms.Button
    Friend WithEvents btnNov As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblEnota1 As System.Windows.Forms.Label
    Friend WithEvents btnPreklici As System.Windows.Forms.Button
    Friend WithEvents btnPotrdi As System.Windows.Forms.Button
    Friend WithEvents txtPovrsina As cTextBox
    Friend WithEvents lblPovrsina As System.Windows.Forms.Label
    Friend WithEvents txtUcalc As cTextBox
    Friend WithEvents lblUcalc As System.Windows.Forms.Label
    Friend WithEvents pnlSeznam As Syncfusion.Windows.Forms.Tools.GradientPanel
    Friend WithEvents pnlHeader As System.Windows.Forms.Panel
    Friend WithEvents lblZunanjiOvoj As BravoLor.cNaziv
    Friend WithEvents imListCone As System.Windows.Forms.ImageList

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(cZunanjiOvoj))
        Me.pnlVsebina = New System.Windows.Forms.Panel
        Me.pnlPodatki = New System.Windows.Forms.Panel
        Me.pnlHeader = New System.Windows.Forms.Panel
        Me.lblZunanjiOvoj = New BravoLor.cNaziv
        Me.btnBrisi = New System.Windows.Forms.Button
        Me.btnUredi = New System.Windows.Forms.Button
        Me.btnNov = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.lblEnota1 = New System.Windows.Forms.Label
        Me.btnPreklici = New System.Windows.Forms.Button
        Me.btnPotrdi = New System.Windows.Forms.Button
        Me.txtPovrsina = New BravoLor.cTextBox
        Me.lblPovrsina = New System.Windows.Forms.Label
        Me.txtUcalc = New BravoLor.cTextBox
        Me.lblUcalc = New System.Windows.Forms.Label
        Me.imListCone = New System.Windows.Forms.ImageList(Me.components)
        Me.pnlSeznam = New Syncfusion.Windows.Forms.Tools.GradientPanel
        Me.pnlVsebina.SuspendLayout()
        Me.pnlPodatki.SuspendLayout()
        Me.pnlHeader.SuspendLayout()
        CType(Me.pnlSeznam, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlVsebina
        '
        Me.pnlVsebina.BackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.pnlVsebina.Controls.Add(Me.pnlPodatki)
        Me.pnlVsebina.Dock = System.Windows.Forms.DockStyle.Left
        Me.pnlVsebina.Location = New System.Drawing.Point(296, 0)
        Me.pnlVsebina.Name = "pnlVsebina"
        Me.pnlVsebina.Size = New System.Drawing.Size(544, 538)
        Me.pnlVsebina.TabIndex = 2
        '
        'pnlPodatki
        '
        Me.pnlPodatki.BackColor = System.Drawing.Color.White
        Me.pnlPodatki.Controls.Add(Me.pnlHeader)
        Me.pnlPodatki.Controls.Add(Me.btnBrisi)
        Me.pnlPodatki.Controls.Add(Me.btnUredi)
        Me.pnlPodatki.Controls.Add(Me.btnNov)
        Me.pnlPodatki.Controls.Add(Me.Label2)
        Me.pnlPodatki.Controls.Add(Me.lblEnota1)
        Me.pnlPodatki.Controls.Add(Me.btnPreklici)
        Me.pnlPodatki.Controls.Add(Me.btnPotrdi)
        Me.pnlPodatki.Controls.Add(Me.txtPovrsina)
        Me.pnlPodatki.Controls.Add(Me.lblPovrsina)
        Me.pnlPodatki.Controls.Add(Me.txtUcalc)
        Me.pnlPodatki.Controls.Add(Me.lblUcalc)
        Me.pnlPodatki.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlPodatki.Location = New System.Drawing.Point(0, 0)
        Me.pnlPodatki.Name = "pnlPodatki"
        Me.pnlPodatki.Padding = New System.Windows.Forms.Padding(5, 8, 0, 0)
        Me.pnlPodatki.Size = New System.Drawing.Size(544, 538)
        Me.pnlPodatki.TabIndex = 23
        '
        'pnlHeader
        '
        Me.pnlHeader.Controls.Add(Me.lblZunanjiOvoj)
        Me.pnlHeader.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlHeader.Location = New System.Drawing.Point(5, 8)
        Me.pnlHeader.Name = "pnlHeader"
        Me.pnlHeader.Size = New System.Drawing.Size(539, 26)
        Me.pnlHeader.TabIndex = 81
        '
        'lblZunanjiOvoj
        '
        Me.lblZunanjiOvoj.BackColor = System.Drawing.Color.Transparent
        Me.lblZunanjiOvoj.DrawLine = False
        Me.lblZunanjiOvoj.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblZunanjiOvoj.ForeColor = System.Drawing.Color.Black
        Me.lblZunanjiOvoj.LabelFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblZunanjiOvoj.LabelForeColor = System.Drawing.Color.Black
        Me.lblZunanjiOvoj.LabelImage = Nothing
        Me.lblZunanjiOvoj.LabelImageAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.lblZunanjiOvoj.LabelLineColor = System.Drawing.Color.Silver
        Me.lblZunanjiOvoj.LabelText = "Zunanji ovoj"
        Me.lblZunanjiOvoj.LabelTextAlignment = System.Drawing.ContentAlignment.BottomLeft
        Me.lblZunanjiOvoj.Location = New System.Drawing.Point(3, 7)
        Me.lblZunanjiOvoj.Name = "lblZunanjiOvoj"
        Me.lblZunanjiOvoj.Size = New System.Drawing.Size(533, 16)
        Me.lblZunanjiOvoj.TabIndex = 25
        '
        'btnBrisi
        '
        Me.btnBrisi.BackColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.btnBrisi.FlatAppearance.BorderSize = 0
        Me.btnBrisi.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBrisi.ForeColor = System.Drawing.Color.White
        Me.btnBrisi.Location = New System.Drawing.Point(80, 104)
        Me.btnBrisi.Name = "btnBrisi"
        Me.btnBrisi.Size = New System.Drawing.Size(66, 20)
        Me.btnBrisi.TabIndex = 70
        Me.btnBrisi.Text = "Briši"
        Me.btnBrisi.UseVisualStyleBackColor = False
        '
        'btnUredi
        '
        Me.btnUredi.BackColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.btnUredi.FlatAppearance.BorderSize = 0
        Me.btnUredi.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnUredi.ForeColor = System.Drawing.Color.White
        Me.btnUredi.Location = New System.Drawing.Point(8, 104)
        Me.btnUredi.Name = "btnUredi"
        Me.btnUredi.Size = New System.Drawing.Size(66, 20)
        Me.btnUredi.TabIndex = 69
        Me.btnUredi.Text = "Spremeni"
        Me.btnUredi.UseVisualStyleBackColor = False
        '
        'btnNov
        '
        Me.btnNov.BackColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.btnNov.FlatAppearance.BorderSize = 0
        Me.btnNov.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNov.ForeColor = System.Drawing.Color.White
        Me.btnNov.Location = New System.Drawing.Point(8, 104)
        Me.btnNov.Name = "btnNov"
        Me.btnNov.Size = New System.Drawing.Size(56, 20)
        Me.btnNov.TabIndex = 68
        Me.btnNov.Text = "Določi"
        Me.btnNov.UseVisualStyleBackColor = False
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.DimGray
        Me.Label2.Location = New System.Drawing.Point(224, 40)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(80, 16)
        Me.Label2.TabIndex = 67
        Me.Label2.Text = "W/m²k"
        '
        'lblEnota1
        '
        Me.lblEnota1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblEnota1.ForeColor = System.Drawing.Color.DimGray
        Me.lblEnota1.Location = New System.Drawing.Point(224, 64)
        Me.lblEnota1.Name = "lblEnota1"
        Me.lblEnota1.Size = New System.Drawing.Size(24, 16)
        Me.lblEnota1.TabIndex = 66
        Me.lblEnota1.Text = "m²"
        '
        'btnPreklici
        '
        Me.btnPreklici.BackColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.btnPreklici.FlatAppearance.BorderSize = 0
        Me.btnPreklici.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPreklici.ForeColor = System.Drawing.Color.White
        Me.btnPreklici.Location = New System.Drawing.Point(80, 104)
        Me.btnPreklici.Name = "btnPreklici"
        Me.btnPreklici.Size = New System.Drawing.Size(66, 20)
        Me.btnPreklici.TabIndex = 64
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
        Me.btnPotrdi.Location = New System.Drawing.Point(8, 104)
        Me.btnPotrdi.Name = "btnPotrdi"
        Me.btnPotrdi.Size = New System.Drawing.Size(66, 20)
        Me.btnPotrdi.TabIndex = 63
        Me.btnPotrdi.Text = "Potrdi"
        Me.btnPotrdi.UseVisualStyleBackColor = False
        Me.btnPotrdi.Visible = False
        '
        'txtPovrsina
        '
        Me.txtPovrsina.BackColor = System.Drawing.SystemColors.Window
        Me.txtPovrsina.CheckInput = True
        Me.txtPovrsina.Enabled = False
        Me.txtPovrsina.ErrorMessage = "Površina je obvezno vnosno polje"
        Me.txtPovrsina.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtPovrsina.InputFormat = BravoLor.cTextBox.eInputFormat.SteviloZDecimalko
        Me.txtPovrsina.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtPovrsina.Location = New System.Drawing.Point(112, 64)
        Me.txtPovrsina.MaxLength = 32767
        Me.txtPovrsina.MyBackColor = System.Drawing.Color.White
        Me.txtPovrsina.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPovrsina.MyReadOnly = False
        Me.txtPovrsina.MyText = ""
        Me.txtPovrsina.Name = "txtPovrsina"
        Me.txtPovrsina.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPovrsina.SelectOnEnter = False
        Me.txtPovrsina.Size = New System.Drawing.Size(104, 16)
        Me.txtPovrsina.TabIndex = 2
        Me.txtPovrsina.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblPovrsina
        '
        Me.lblPovrsina.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblPovrsina.ForeColor = System.Drawing.Color.DimGray
        Me.lblPovrsina.Location = New System.Drawing.Point(16, 64)
        Me.lblPovrsina.Name = "lblPovrsina"
        Me.lblPovrsina.Size = New System.Drawing.Size(88, 16)
        Me.lblPovrsina.TabIndex = 47
        Me.lblPovrsina.Text = "Povrsina"
        Me.lblPovrsina.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtUcalc
        '
        Me.txtUcalc.BackColor = System.Drawing.SystemColors.Window
        Me.txtUcalc.CheckInput = True
        Me.txtUcalc.Enabled = False
        Me.txtUcalc.ErrorMessage = "U je obvezno vnosno polje"
        Me.txtUcalc.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtUcalc.InputFormat = BravoLor.cTextBox.eInputFormat.SteviloZDecimalko
        Me.txtUcalc.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtUcalc.Location = New System.Drawing.Point(112, 40)
        Me.txtUcalc.MaxLength = 50
        Me.txtUcalc.MyBackColor = System.Drawing.Color.White
        Me.txtUcalc.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtUcalc.MyReadOnly = False
        Me.txtUcalc.MyText = ""
        Me.txtUcalc.Name = "txtUcalc"
        Me.txtUcalc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtUcalc.SelectOnEnter = False
        Me.txtUcalc.Size = New System.Drawing.Size(104, 16)
        Me.txtUcalc.TabIndex = 1
        Me.txtUcalc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblUcalc
        '
        Me.lblUcalc.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblUcalc.ForeColor = System.Drawing.Color.DimGray
        Me.lblUcalc.Location = New System.Drawing.Point(16, 40)
        Me.lblUcalc.Name = "lblUcalc"
        Me.lblUcalc.Size = New System.Drawing.Size(88, 16)
        Me.lblUcalc.TabIndex = 44
        Me.lblUcalc.Text = "U"
        Me.lblUcalc.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'imListCone
        '
        Me.imListCone.ImageStream = CType(resources.GetObject("imListCone.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imListCone.TransparentColor = System.Drawing.Color.Transparent
        Me.imListCone.Images.SetKeyName(0, "")
        Me.imListCone.Images.SetKeyName(1, "")
        Me.imListCone.Images.SetKeyName(2, "")
        '
        'pnlSeznam
        '
        Me.pnlSeznam.BackColor = System.Drawing.Color.White
        Me.pnlSeznam.Border3DStyle = System.Windows.Forms.Border3DStyle.Flat
        Me.pnlSeznam.BorderColor = System.Drawing.Color.Gray
        Me.pnlSeznam.BorderSides = System.Windows.Forms.Border3DSide.Right
        Me.pnlSeznam.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlSeznam.Dock = System.Windows.Forms.DockStyle.Left
        Me.pnlSeznam.Location = New System.Drawing.Point(0, 0)
        Me.pnlSeznam.Name = "pnlSeznam"
        Me.pnlSeznam.Size = New System.Drawing.Size(296, 538)
        Me.pnlSeznam.TabIndex = 3
        '
        'cZunanjiOvoj
        '
        Me.Controls.Add(Me.pnlVsebina)
        Me.Controls.Add(Me.pnlSeznam)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Name = "cZunanjiOvoj"
        Me.Size = New System.Drawing.Size(840, 538)
        Me.pnlVsebina.ResumeLayout(False)
        Me.pnlPodatki.ResumeLayout(False)
        Me.pnlHeader.ResumeLayout(False)
        CType(Me.pnlSeznam, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
