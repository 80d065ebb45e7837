<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Osnovni
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.pnlLeft = New Syncfusion.Windows.Forms.Tools.GradientPanel
        Me.lblProjekt = New BravoLor.cLabel
        Me.lblCona = New BravoLor.cLabel
        Me.lblKonstrukcije = New BravoLor.cLabel
        Me.lblStrehe = New BravoLor.cLabel
        Me.lblTla = New BravoLor.cLabel
        Me.lblOkna = New BravoLor.cLabel
        Me.lblToplotniMostovi = New BravoLor.cLabel
        Me.lblNotranje = New BravoLor.cLabel
        Me.lblPredelniZid = New BravoLor.cLabel
        Me.lblZunanjiOvoj = New BravoLor.cLabel
        Me.lblAnalizaKonstrukcij = New BravoLor.cLabel
        Me.lblAnalizaCona = New BravoLor.cLabel
        Me.lblAnalizaStavba = New BravoLor.cLabel
        Me.lblOgrevanje = New BravoLor.cLabel
        Me.lblToplaVoda = New BravoLor.cLabel
        Me.lblHlajenje = New BravoLor.cLabel
        Me.lblPrezracevanje = New BravoLor.cLabel
        Me.lblOVE = New BravoLor.cLabel
        Me.lblSolarniSistem = New BravoLor.cLabel
        Me.lblRazsvetljava = New BravoLor.cLabel
        Me.lblIzkaz = New BravoLor.cLabel
        Me.lblMojSistem = New BravoLor.cLabel
        Me.lblDorvinoPanel = New BravoLor.cLabel
        Me.pnlNaslov = New Syncfusion.Windows.Forms.Tools.GradientPanel
        Me.lblNaslovProjekt = New System.Windows.Forms.Label
        Me.lblNaslovCona = New System.Windows.Forms.Label
        Me.btnCona = New Syncfusion.Windows.Forms.ButtonAdv
        Me.pnlBody = New System.Windows.Forms.Panel
        CType(Me.pnlLeft, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlLeft.SuspendLayout()
        CType(Me.pnlNaslov, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlNaslov.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlLeft
        '
        Me.pnlLeft.BackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.pnlLeft.BorderColor = System.Drawing.Color.Gray
        Me.pnlLeft.BorderSides = System.Windows.Forms.Border3DSide.Right
        Me.pnlLeft.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlLeft.Controls.Add(Me.lblDorvinoPanel)
        Me.pnlLeft.Controls.Add(Me.lblMojSistem)
        Me.pnlLeft.Controls.Add(Me.lblIzkaz)
        Me.pnlLeft.Controls.Add(Me.lblRazsvetljava)
        Me.pnlLeft.Controls.Add(Me.lblSolarniSistem)
        Me.pnlLeft.Controls.Add(Me.lblOVE)
        Me.pnlLeft.Controls.Add(Me.lblPrezracevanje)
        Me.pnlLeft.Controls.Add(Me.lblHlajenje)
        Me.pnlLeft.Controls.Add(Me.lblToplaVoda)
        Me.pnlLeft.Controls.Add(Me.lblOgrevanje)
        Me.pnlLeft.Controls.Add(Me.lblAnalizaStavba)
        Me.pnlLeft.Controls.Add(Me.lblAnalizaCona)
        Me.pnlLeft.Controls.Add(Me.lblAnalizaKonstrukcij)
        Me.pnlLeft.Controls.Add(Me.lblZunanjiOvoj)
        Me.pnlLeft.Controls.Add(Me.lblPredelniZid)
        Me.pnlLeft.Controls.Add(Me.lblNotranje)
        Me.pnlLeft.Controls.Add(Me.lblToplotniMostovi)
        Me.pnlLeft.Controls.Add(Me.lblOkna)
        Me.pnlLeft.Controls.Add(Me.lblTla)
        Me.pnlLeft.Controls.Add(Me.lblStrehe)
        Me.pnlLeft.Controls.Add(Me.lblKonstrukcije)
        Me.pnlLeft.Controls.Add(Me.lblCona)
        Me.pnlLeft.Controls.Add(Me.lblProjekt)
        Me.pnlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.pnlLeft.Location = New System.Drawing.Point(0, 0)
        Me.pnlLeft.Name = "pnlLeft"
        Me.pnlLeft.Padding = New System.Windows.Forms.Padding(0, 10, 0, 0)
        Me.pnlLeft.Size = New System.Drawing.Size(200, 700)
        Me.pnlLeft.TabIndex = 0
        '
        'lblProjekt
        '
        Me.lblProjekt.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblProjekt.Name = "lblProjekt"
        Me.lblProjekt.Tag = ""
        Me.lblProjekt.Text = "Projekt"
        '
        'lblCona
        '
        Me.lblCona.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblCona.Name = "lblCona"
        Me.lblCona.Tag = "P"
        Me.lblCona.Text = "Cone"
        '
        'lblKonstrukcije
        '
        Me.lblKonstrukcije.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblKonstrukcije.Name = "lblKonstrukcije"
        Me.lblKonstrukcije.Tag = "C"
        Me.lblKonstrukcije.Text = "Zunanje konstrukcije"
        '
        'lblStrehe
        '
        Me.lblStrehe.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblStrehe.Name = "lblStrehe"
        Me.lblStrehe.Tag = "C"
        Me.lblStrehe.Text = "Strehe"
        '
        'lblTla
        '
        Me.lblTla.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblTla.Name = "lblTla"
        Me.lblTla.Tag = "C"
        Me.lblTla.Text = "Tla"
        '
        'lblOkna
        '
        Me.lblOkna.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblOkna.Name = "lblOkna"
        Me.lblOkna.Tag = "C"
        Me.lblOkna.Text = "Okna in vrata"
        '
        'lblToplotniMostovi
        '
        Me.lblToplotniMostovi.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblToplotniMostovi.Name = "lblToplotniMostovi"
        Me.lblToplotniMostovi.Tag = "C"
        Me.lblToplotniMostovi.Text = "Toplotni mostovi"
        '
        'lblNotranje
        '
        Me.lblNotranje.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblNotranje.Name = "lblNotranje"
        Me.lblNotranje.Tag = "C"
        Me.lblNotranje.Text = "Notranje konstrukcije"
        '
        'lblPredelniZid
        '
        Me.lblPredelniZid.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblPredelniZid.Name = "lblPredelniZid"
        Me.lblPredelniZid.Tag = "C"
        Me.lblPredelniZid.Text = "Predelni zid"
        '
        'lblZunanjiOvoj
        '
        Me.lblZunanjiOvoj.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblZunanjiOvoj.Name = "lblZunanjiOvoj"
        Me.lblZunanjiOvoj.Tag = "C"
        Me.lblZunanjiOvoj.Text = "Zunanji ovoj neogrevanega prostora"
        '
        'lblAnalizaKonstrukcij
        '
        Me.lblAnalizaKonstrukcij.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblAnalizaKonstrukcij.Name = "lblAnalizaKonstrukcij"
        Me.lblAnalizaKonstrukcij.Tag = "C"
        Me.lblAnalizaKonstrukcij.Text = "Analiza konstrukcij"
        '
        'lblAnalizaCona
        '
        Me.lblAnalizaCona.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblAnalizaCona.Name = "lblAnalizaCona"
        Me.lblAnalizaCona.Tag = "C"
        Me.lblAnalizaCona.Text = "Analiza cone"
        '
        'lblAnalizaStavba
        '
        Me.lblAnalizaStavba.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblAnalizaStavba.Name = "lblAnalizaStavba"
        Me.lblAnalizaStavba.Tag = "P"
        Me.lblAnalizaStavba.Text = "Analiza stavbe"
        '
        'lblOgrevanje
        '
        Me.lblOgrevanje.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblOgrevanje.Name = "lblOgrevanje"
        Me.lblOgrevanje.Tag = "PS"
        Me.lblOgrevanje.Text = "Ogrevanje"
        '
        'lblToplaVoda
        '
        Me.lblToplaVoda.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblToplaVoda.Name = "lblToplaVoda"
        Me.lblToplaVoda.Tag = "PS"
        Me.lblToplaVoda.Text = "Topla voda"
        '
        'lblHlajenje
        '
        Me.lblHlajenje.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblHlajenje.Name = "lblHlajenje"
        Me.lblHlajenje.Tag = "PS"
        Me.lblHlajenje.Text = "Hlajenje"
        '
        'lblPrezracevanje
        '
        Me.lblPrezracevanje.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblPrezracevanje.Name = "lblPrezracevanje"
        Me.lblPrezracevanje.Tag = "PS"
        Me.lblPrezracevanje.Text = "Prezračevanje"
        '
        'lblOVE
        '
        Me.lblOVE.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblOVE.Name = "lblOVE"
        Me.lblOVE.Tag = "PS"
        Me.lblOVE.Text = "Obnovljivi viri energije"
        '
        'lblSolarniSistem
        '
        Me.lblSolarniSistem.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblSolarniSistem.Name = "lblSolarniSistem"
        Me.lblSolarniSistem.Tag = "PS"
        Me.lblSolarniSistem.Text = "Sončni sprejemniki"
        '
        'lblRazsvetljava
        '
        Me.lblRazsvetljava.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblRazsvetljava.Name = "lblRazsvetljava"
        Me.lblRazsvetljava.Tag = "PS"
        Me.lblRazsvetljava.Text = "Razsvetljava"
        '
        'lblIzkaz
        '
        Me.lblIzkaz.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblIzkaz.Name = "lblIzkaz"
        Me.lblIzkaz.Tag = "P"
        Me.lblIzkaz.Text = "Izkaz energijskih lastnosti"
        '
        'lblMojSistem
        '
        Me.lblMojSistem.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblMojSistem.Name = "lblMojSistem"
        Me.lblMojSistem.Tag = "PSD"
        Me.lblMojSistem.Text = "Moj sistem prezračevanja"
        '
        'lblDorvinoPanel
        '
        Me.lblDorvinoPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblDorvinoPanel.Name = "lblDorvinoPanel"
        Me.lblDorvinoPanel.Tag = "D"
        Me.lblDorvinoPanel.Text = "Paneli (generator)"
        '
        'pnlNaslov
        '
        Me.pnlNaslov.BackColor = System.Drawing.Color.White
        Me.pnlNaslov.BorderColor = System.Drawing.Color.Gray
        Me.pnlNaslov.BorderSides = System.Windows.Forms.Border3DSide.Bottom
        Me.pnlNaslov.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlNaslov.Controls.Add(Me.btnCona)
        Me.pnlNaslov.Controls.Add(Me.lblNaslovCona)
        Me.pnlNaslov.Controls.Add(Me.lblNaslovProjekt)
        Me.pnlNaslov.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlNaslov.Location = New System.Drawing.Point(200, 0)
        Me.pnlNaslov.Name = "pnlNaslov"
        Me.pnlNaslov.Size = New System.Drawing.Size(840, 28)
        Me.pnlNaslov.TabIndex = 1
        '
        'lblNaslovProjekt
        '
        Me.lblNaslovProjekt.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblNaslovProjekt.ForeColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(131, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblNaslovProjekt.Location = New System.Drawing.Point(8, 6)
        Me.lblNaslovProjekt.Name = "lblNaslovProjekt"
        Me.lblNaslovProjekt.Size = New System.Drawing.Size(420, 16)
        '
        'lblNaslovCona
        '
        Me.lblNaslovCona.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblNaslovCona.ForeColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.lblNaslovCona.Location = New System.Drawing.Point(440, 6)
        Me.lblNaslovCona.Name = "lblNaslovCona"
        Me.lblNaslovCona.Size = New System.Drawing.Size(300, 16)
        '
        'btnCona
        '
        Me.btnCona.BackColor = System.Drawing.Color.White
        Me.btnCona.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.btnCona.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCona.Location = New System.Drawing.Point(744, 3)
        Me.btnCona.Name = "btnCona"
        Me.btnCona.Size = New System.Drawing.Size(80, 21)
        Me.btnCona.TabIndex = 0
        Me.btnCona.Text = "Izbira cone"
        Me.btnCona.Visible = False
        '
        'pnlBody
        '
        Me.pnlBody.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlBody.Location = New System.Drawing.Point(200, 28)
        Me.pnlBody.Name = "pnlBody"
        Me.pnlBody.Size = New System.Drawing.Size(840, 672)
        Me.pnlBody.TabIndex = 2
        '
        'Osnovni
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1040, 700)
        Me.Controls.Add(Me.pnlBody)
        Me.Controls.Add(Me.pnlNaslov)
        Me.Controls.Add(Me.pnlLeft)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Name = "Osnovni"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "BravoLor - Izračun rabe energije po PURES-u"
        CType(Me.pnlLeft, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlLeft.ResumeLayout(False)
        CType(Me.pnlNaslov, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlNaslov.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlLeft As Syncfusion.Windows.Forms.Tools.GradientPanel
    Friend WithEvents lblProjekt As BravoLor.cLabel
    Friend WithEvents lblCona As BravoLor.cLabel
    Friend WithEvents lblKonstrukcije As BravoLor.cLabel
    Friend WithEvents lblStrehe As BravoLor.cLabel
    Friend WithEvents lblTla As BravoLor.cLabel
    Friend WithEvents lblOkna As BravoLor.cLabel
    Friend WithEvents lblToplotniMostovi As BravoLor.cLabel
    Friend WithEvents lblNotranje As BravoLor.cLabel
    Friend WithEvents lblPredelniZid As BravoLor.cLabel
    Friend WithEvents lblZunanjiOvoj As BravoLor.cLabel
    Friend WithEvents lblAnalizaKonstrukcij As BravoLor.cLabel
    Friend WithEvents lblAnalizaCona As BravoLor.cLabel
    Friend WithEvents lblAnalizaStavba As BravoLor.cLabel
    Friend WithEvents lblOgrevanje As BravoLor.cLabel
    Friend WithEvents lblToplaVoda As BravoLor.cLabel
    Friend WithEvents lblHlajenje As BravoLor.cLabel
    Friend WithEvents lblPrezracevanje As BravoLor.cLabel
    Friend WithEvents lblOVE As BravoLor.cLabel
    Friend WithEvents lblSolarniSistem As BravoLor.cLabel
    Friend WithEvents lblRazsvetljava As BravoLor.cLabel
    Friend WithEvents lblIzkaz As BravoLor.cLabel
    Friend WithEvents lblMojSistem As BravoLor.cLabel
    Friend WithEvents lblDorvinoPanel As BravoLor.cLabel
    Friend WithEvents pnlNaslov As Syncfusion.Windows.Forms.Tools.GradientPanel
    Friend WithEvents lblNaslovProjekt As System.Windows.Forms.Label
    Friend WithEvents lblNaslovCona As System.Windows.Forms.Label
    Friend WithEvents btnCona As Syncfusion.Windows.Forms.ButtonAdv
    Friend WithEvents pnlBody As System.Windows.Forms.Panel
End Class
