<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmProjektant
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents pnlVnos As System.Windows.Forms.Panel
    Friend WithEvents txtSifra As BravoLor.cTextBox
    Friend WithEvents lblSifra As System.Windows.Forms.Label
    Friend WithEvents lblImePriimek As System.Windows.Forms.Label
    Friend WithEvents txtImePriimek As BravoLor.cTextBox
    Friend WithEvents lblNaslov As System.Windows.Forms.Label
    Friend WithEvents txtNaslov As BravoLor.cTextBox
    Friend WithEvents txtKraj As BravoLor.cTextBox
    Friend WithEvents lblKraj As System.Windows.Forms.Label
    Friend WithEvents lblTelefon As System.Windows.Forms.Label
    Friend WithEvents txtTelefon As BravoLor.cTextBox
    Friend WithEvents lblGSM As System.Windows.Forms.Label
    Friend WithEvents txtGSM As BravoLor.cTextBox
    Friend WithEvents lblFax As System.Windows.Forms.Label
    Friend WithEvents txtFax As BravoLor.cTextBox
    Friend WithEvents btnPreklici As System.Windows.Forms.Button
    Friend WithEvents btnPotrdi As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.pnlVnos = New System.Windows.Forms.Panel
        Me.lblFax = New System.Windows.Forms.Label
        Me.txtFax = New BravoLor.cTextBox
        Me.lblGSM = New System.Windows.Forms.Label
        Me.txtGSM = New BravoLor.cTextBox
        Me.lblTelefon = New System.Windows.Forms.Label
        Me.txtTelefon = New BravoLor.cTextBox
        Me.lblKraj = New System.Windows.Forms.Label
        Me.txtKraj = New BravoLor.cTextBox
        Me.txtNaslov = New BravoLor.cTextBox
        Me.lblNaslov = New System.Windows.Forms.Label
        Me.txtImePriimek = New BravoLor.cTextBox
        Me.lblImePriimek = New System.Windows.Forms.Label
        Me.txtSifra = New BravoLor.cTextBox
        Me.lblSifra = New System.Windows.Forms.Label
        Me.btnPreklici = New System.Windows.Forms.Button
        Me.btnPotrdi = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.pnlVnos.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlVnos
        '
        Me.pnlVnos.Controls.Add(Me.lblFax)
        Me.pnlVnos.Controls.Add(Me.txtFax)
        Me.pnlVnos.Controls.Add(Me.lblGSM)
        Me.pnlVnos.Controls.Add(Me.txtGSM)
        Me.pnlVnos.Controls.Add(Me.lblTelefon)
        Me.pnlVnos.Controls.Add(Me.txtTelefon)
        Me.pnlVnos.Controls.Add(Me.lblKraj)
        Me.pnlVnos.Controls.Add(Me.txtKraj)
        Me.pnlVnos.Controls.Add(Me.txtNaslov)
        Me.pnlVnos.Controls.Add(Me.lblNaslov)
        Me.pnlVnos.Controls.Add(Me.txtImePriimek)
        Me.pnlVnos.Controls.Add(Me.lblImePriimek)
        Me.pnlVnos.Controls.Add(Me.txtSifra)
        Me.pnlVnos.Controls.Add(Me.lblSifra)
        Me.pnlVnos.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlVnos.Location = New System.Drawing.Point(0, 0)
        Me.pnlVnos.Name = "pnlVnos"
        Me.pnlVnos.Size = New System.Drawing.Size(504, 192)
        Me.pnlVnos.TabIndex = 0
        '
        'lblFax
        '
        Me.lblFax.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblFax.ForeColor = System.Drawing.Color.DimGray
        Me.lblFax.Location = New System.Drawing.Point(8, 160)
        Me.lblFax.Name = "lblFax"
        Me.lblFax.Size = New System.Drawing.Size(136, 16)
        Me.lblFax.TabIndex = 16
        Me.lblFax.Text = "Fax"
        Me.lblFax.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtFax
        '
        Me.txtFax.BackColor = System.Drawing.SystemColors.Window
        Me.txtFax.CheckInput = False
        Me.txtFax.ErrorMessage = ""
        Me.txtFax.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtFax.InputFormat = BravoLor.cTextBox.eInputFormat.Niz
        Me.txtFax.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtFax.Location = New System.Drawing.Point(152, 160)
        Me.txtFax.MaxLength = 20
        Me.txtFax.MyBackColor = System.Drawing.SystemColors.Window
        Me.txtFax.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtFax.MyReadOnly = False
        Me.txtFax.MyText = ""
        Me.txtFax.Name = "txtFax"
        Me.txtFax.SelectOnEnter = False
        Me.txtFax.Size = New System.Drawing.Size(336, 16)
        Me.txtFax.TabIndex = 15
        Me.txtFax.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'lblGSM
        '
        Me.lblGSM.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblGSM.ForeColor = System.Drawing.Color.DimGray
        Me.lblGSM.Location = New System.Drawing.Point(8, 136)
        Me.lblGSM.Name = "lblGSM"
        Me.lblGSM.Size = New System.Drawing.Size(136, 16)
        Me.lblGSM.TabIndex = 14
        Me.lblGSM.Text = "GSM"
        Me.lblGSM.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtGSM
        '
        Me.txtGSM.BackColor = System.Drawing.SystemColors.Window
        Me.txtGSM.CheckInput = False
        Me.txtGSM.ErrorMessage = ""
        Me.txtGSM.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtGSM.InputFormat = BravoLor.cTextBox.eInputFormat.Niz
        Me.txtGSM.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtGSM.Location = New System.Drawing.Point(152, 136)
        Me.txtGSM.MaxLength = 20
        Me.txtGSM.MyBackColor = System.Drawing.SystemColors.Window
        Me.txtGSM.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtGSM.MyReadOnly = False
        Me.txtGSM.MyText = ""
        Me.txtGSM.Name = "txtGSM"
        Me.txtGSM.SelectOnEnter = False
        Me.txtGSM.Size = New System.Drawing.Size(336, 16)
        Me.txtGSM.TabIndex = 13
        Me.txtGSM.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'lblTelefon
        '
        Me.lblTelefon.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblTelefon.ForeColor = System.Drawing.Color.DimGray
        Me.lblTelefon.Location = New System.Drawing.Point(8, 112)
        Me.lblTelefon.Name = "lblTelefon"
        Me.lblTelefon.Size = New System.Drawing.Size(136, 16)
        Me.lblTelefon.TabIndex = 12
        Me.lblTelefon.Text = "Telefon"
        Me.lblTelefon.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtTelefon
        '
        Me.txtTelefon.BackColor = System.Drawing.SystemColors.Window
        Me.txtTelefon.CheckInput = False
        Me.txtTelefon.ErrorMessage = ""
        Me.txtTelefon.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtTelefon.InputFormat = BravoLor.cTextBox.eInputFormat.Niz
        Me.txtTelefon.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtTelefon.Location = New System.Drawing.Point(152, 112)
        Me.txtTelefon.MaxLength = 20
        Me.txtTelefon.MyBackColor = System.Drawing.SystemColors.Window
        Me.txtTelefon.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTelefon.MyReadOnly = False
        Me.txtTelefon.MyText = ""
        Me.txtTelefon.Name = "txtTelefon"
        Me.txtTelefon.SelectOnEnter = False
        Me.txtTelefon.Size = New System.Drawing.Size(336, 16)
        Me.txtTelefon.TabIndex = 11
        Me.txtTelefon.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'lblKraj
        '
        Me.lblKraj.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblKraj.ForeColor = System.Drawing.Color.DimGray
        Me.lblKraj.Location = New System.Drawing.Point(8, 88)
        Me.lblKraj.Name = "lblKraj"
        Me.lblKraj.Size = New System.Drawing.Size(136, 16)
        Me.lblKraj.TabIndex = 10
        Me.lblKraj.Text = "Kraj"
        Me.lblKraj.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtKraj
        '
        Me.txtKraj.BackColor = System.Drawing.SystemColors.Window
        Me.txtKraj.CheckInput = False
        Me.txtKraj.ErrorMessage = ""
        Me.txtKraj.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtKraj.InputFormat = BravoLor.cTextBox.eInputFormat.Niz
        Me.txtKraj.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtKraj.Location = New System.Drawing.Point(152, 88)
        Me.txtKraj.MaxLength = 50
        Me.txtKraj.MyBackColor = System.Drawing.SystemColors.Window
        Me.txtKraj.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtKraj.MyReadOnly = False
        Me.txtKraj.MyText = ""
        Me.txtKraj.Name = "txtKraj"
        Me.txtKraj.SelectOnEnter = False
        Me.txtKraj.Size = New System.Drawing.Size(336, 16)
        Me.txtKraj.TabIndex = 9
        Me.txtKraj.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'txtNaslov
        '
        Me.txtNaslov.BackColor = System.Drawing.SystemColors.Window
        Me.txtNaslov.CheckInput = False
        Me.txtNaslov.ErrorMessage = ""
        Me.txtNaslov.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtNaslov.InputFormat = BravoLor.cTextBox.eInputFormat.Niz
        Me.txtNaslov.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtNaslov.Location = New System.Drawing.Point(152, 64)
        Me.txtNaslov.MaxLength = 50
        Me.txtNaslov.MyBackColor = System.Drawing.SystemColors.Window
        Me.txtNaslov.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNaslov.MyReadOnly = False
        Me.txtNaslov.MyText = ""
        Me.txtNaslov.Name = "txtNaslov"
        Me.txtNaslov.SelectOnEnter = False
        Me.txtNaslov.Size = New System.Drawing.Size(336, 16)
        Me.txtNaslov.TabIndex = 8
        Me.txtNaslov.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'lblNaslov
        '
        Me.lblNaslov.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblNaslov.ForeColor = System.Drawing.Color.DimGray
        Me.lblNaslov.Location = New System.Drawing.Point(8, 64)
        Me.lblNaslov.Name = "lblNaslov"
        Me.lblNaslov.Size = New System.Drawing.Size(136, 16)
        Me.lblNaslov.TabIndex = 7
        Me.lblNaslov.Text = "Naslov"
        Me.lblNaslov.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtImePriimek
        '
        Me.txtImePriimek.BackColor = System.Drawing.SystemColors.Window
        Me.txtImePriimek.CheckInput = True
        Me.txtImePriimek.ErrorMessage = "Ime in priimek je obvezno vnoso polje"
        Me.txtImePriimek.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtImePriimek.InputFormat = BravoLor.cTextBox.eInputFormat.Niz
        Me.txtImePriimek.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtImePriimek.Location = New System.Drawing.Point(152, 40)
        Me.txtImePriimek.MaxLength = 100
        Me.txtImePriimek.MyBackColor = System.Drawing.SystemColors.Window
        Me.txtImePriimek.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtImePriimek.MyReadOnly = False
        Me.txtImePriimek.MyText = ""
        Me.txtImePriimek.Name = "txtImePriimek"
        Me.txtImePriimek.SelectOnEnter = False
        Me.txtImePriimek.Size = New System.Drawing.Size(336, 16)
        Me.txtImePriimek.TabIndex = 6
        Me.txtImePriimek.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'lblImePriimek
        '
        Me.lblImePriimek.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblImePriimek.ForeColor = System.Drawing.Color.DimGray
        Me.lblImePriimek.Location = New System.Drawing.Point(8, 40)
        Me.lblImePriimek.Name = "lblImePriimek"
        Me.lblImePriimek.Size = New System.Drawing.Size(136, 16)
        Me.lblImePriimek.TabIndex = 5
        Me.lblImePriimek.Text = "Ime in priimek"
        Me.lblImePriimek.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtSifra
        '
        Me.txtSifra.BackColor = System.Drawing.SystemColors.Window
        Me.txtSifra.CheckInput = True
        Me.txtSifra.ErrorMessage = "Šifra je obvezno vnoso polje"
        Me.txtSifra.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtSifra.InputFormat = BravoLor.cTextBox.eInputFormat.Niz
        Me.txtSifra.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtSifra.Location = New System.Drawing.Point(152, 16)
        Me.txtSifra.MaxLength = 20
        Me.txtSifra.MyBackColor = System.Drawing.SystemColors.Window
        Me.txtSifra.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSifra.MyReadOnly = False
        Me.txtSifra.MyText = ""
        Me.txtSifra.Name = "txtSifra"
        Me.txtSifra.SelectOnEnter = False
        Me.txtSifra.Size = New System.Drawing.Size(336, 16)
        Me.txtSifra.TabIndex = 4
        Me.txtSifra.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'lblSifra
        '
        Me.lblSifra.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblSifra.ForeColor = System.Drawing.Color.DimGray
        Me.lblSifra.Location = New System.Drawing.Point(8, 16)
        Me.lblSifra.Name = "lblSifra"
        Me.lblSifra.Size = New System.Drawing.Size(136, 16)
        Me.lblSifra.TabIndex = 3
        Me.lblSifra.Text = "Šifra projektanta"
        Me.lblSifra.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnPreklici
        '
        Me.btnPreklici.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnPreklici.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPreklici.Location = New System.Drawing.Point(256, 208)
        Me.btnPreklici.Name = "btnPreklici"
        Me.btnPreklici.Size = New System.Drawing.Size(75, 22)
        Me.btnPreklici.TabIndex = 30
        Me.btnPreklici.Text = "Prekliči"
        '
        'btnPotrdi
        '
        Me.btnPotrdi.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPotrdi.Location = New System.Drawing.Point(176, 208)
        Me.btnPotrdi.Name = "btnPotrdi"
        Me.btnPotrdi.Size = New System.Drawing.Size(75, 22)
        Me.btnPotrdi.TabIndex = 29
        Me.btnPotrdi.Text = "Potrdi"
        '
        'btnOK
        '
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnOK.Location = New System.Drawing.Point(216, 208)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 22)
        Me.btnOK.TabIndex = 31
        Me.btnOK.Text = "OK"
        Me.btnOK.Visible = False
        '
        'frmProjektant
        '
        Me.AcceptButton = Me.btnPotrdi
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.CancelButton = Me.btnPreklici
        Me.ClientSize = New System.Drawing.Size(504, 246)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnPreklici)
        Me.Controls.Add(Me.btnPotrdi)
        Me.Controls.Add(Me.pnlVnos)
        Me.Name = "frmProjektant"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Projektant"
        Me.pnlVnos.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
