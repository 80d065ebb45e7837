<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CalcViriP
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents pnlMain As System.Windows.Forms.Panel
    Friend WithEvents btnPreklici As System.Windows.Forms.Button
    Friend WithEvents bntOK As System.Windows.Forms.Button
    Friend WithEvents lblEnota5 As System.Windows.Forms.Label
    Friend WithEvents txtNocViri As BravoLor.cTextBox
    Friend WithEvents lblEnota4 As System.Windows.Forms.Label
    Friend WithEvents txtDanViri As BravoLor.cTextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtNocUr As BravoLor.cTextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtDanUr As BravoLor.cTextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtStLjudi As BravoLor.cTextBox
    Friend WithEvents txtMocNaprav As BravoLor.cTextBox
    Friend WithEvents txtRazsvetljava As BravoLor.cTextBox
    Friend WithEvents lblRazsvetljava As System.Windows.Forms.Label
    Friend WithEvents lblStLjudi As System.Windows.Forms.Label
    Friend WithEvents lblMocNaprav As System.Windows.Forms.Label
    Friend WithEvents lblEnota7 As System.Windows.Forms.Label
    Friend WithEvents lnlEnota6 As System.Windows.Forms.Label
    Friend WithEvents lblNaslov As System.Windows.Forms.Label

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.pnlMain = New System.Windows.Forms.Panel()
        Me.lblNaslov = New System.Windows.Forms.Label()
        Me.btnPreklici = New System.Windows.Forms.Button()
        Me.bntOK = New System.Windows.Forms.Button()
        Me.lblEnota5 = New System.Windows.Forms.Label()
        Me.txtNocViri = New BravoLor.cTextBox()
        Me.lblEnota4 = New System.Windows.Forms.Label()
        Me.txtDanViri = New BravoLor.cTextBox()
        Me.lblEnota7 = New System.Windows.Forms.Label()
        Me.lnlEnota6 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtStLjudi = New BravoLor.cTextBox()
        Me.txtMocNaprav = New BravoLor.cTextBox()
        Me.txtRazsvetljava = New BravoLor.cTextBox()
        Me.txtNocUr = New BravoLor.cTextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblRazsvetljava = New System.Windows.Forms.Label()
        Me.lblStLjudi = New System.Windows.Forms.Label()
        Me.lblMocNaprav = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtDanUr = New BravoLor.cTextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.pnlMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlMain
        '
        Me.pnlMain.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlMain.Controls.Add(Me.lblNaslov)
        Me.pnlMain.Controls.Add(Me.btnPreklici)
        Me.pnlMain.Controls.Add(Me.bntOK)
        Me.pnlMain.Controls.Add(Me.lblEnota5)
        Me.pnlMain.Controls.Add(Me.txtNocViri)
        Me.pnlMain.Controls.Add(Me.lblEnota4)
        Me.pnlMain.Controls.Add(Me.txtDanViri)
        Me.pnlMain.Controls.Add(Me.lblEnota7)
        Me.pnlMain.Controls.Add(Me.lnlEnota6)
        Me.pnlMain.Controls.Add(Me.Label4)
        Me.pnlMain.Controls.Add(Me.txtStLjudi)
        Me.pnlMain.Controls.Add(Me.txtMocNaprav)
        Me.pnlMain.Controls.Add(Me.txtRazsvetljava)
        Me.pnlMain.Controls.Add(Me.txtNocUr)
        Me.pnlMain.Controls.Add(Me.Label3)
        Me.pnlMain.Controls.Add(Me.lblRazsvetljava)
        Me.pnlMain.Controls.Add(Me.lblStLjudi)
        Me.pnlMain.Controls.Add(Me.lblMocNaprav)
        Me.pnlMain.Controls.Add(Me.Label2)
        Me.pnlMain.Controls.Add(Me.txtDanUr)
        Me.pnlMain.Controls.Add(Me.Label1)
        Me.pnlMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlMain.Location = New System.Drawing.Point(0, 0)
        Me.pnlMain.Name = "pnlMain"
        Me.pnlMain.Size = New System.Drawing.Size(215, 192)
        Me.pnlMain.TabIndex = 39
        '
        'lblNaslov
        '
        Me.lblNaslov.BackColor = System.Drawing.Color.FromArgb(0, 136, 206)
        Me.lblNaslov.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblNaslov.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblNaslov.ForeColor = System.Drawing.Color.White
        Me.lblNaslov.Location = New System.Drawing.Point(0, 0)
        Me.lblNaslov.Name = "lblNaslov"
        Me.lblNaslov.Size = New System.Drawing.Size(213, 23)
        Me.lblNaslov.TabIndex = 51
        Me.lblNaslov.Text = "Notranji viri"
        Me.lblNaslov.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnPreklici
        '
        Me.btnPreklici.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnPreklici.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPreklici.Location = New System.Drawing.Point(104, 155)
        Me.btnPreklici.Name = "btnPreklici"
        Me.btnPreklici.Size = New System.Drawing.Size(56, 23)
        Me.btnPreklici.TabIndex = 50
        Me.btnPreklici.Text = "Prekliči"
        '
        'bntOK
        '
        Me.bntOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.bntOK.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bntOK.Location = New System.Drawing.Point(40, 155)
        Me.bntOK.Name = "bntOK"
        Me.bntOK.Size = New System.Drawing.Size(56, 23)
        Me.bntOK.TabIndex = 49
        Me.bntOK.Text = "Izračun"
        '
        'lblEnota5
        '
        Me.lblEnota5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblEnota5.ForeColor = System.Drawing.Color.DimGray
        Me.lblEnota5.Location = New System.Drawing.Point(144, 120)
        Me.lblEnota5.Name = "lblEnota5"
        Me.lblEnota5.Size = New System.Drawing.Size(40, 16)
        Me.lblEnota5.TabIndex = 48
        Me.lblEnota5.Text = "W/m²"
        '
        'txtNocViri
        '
        Me.txtNocViri.BackColor = System.Drawing.SystemColors.Window
        Me.txtNocViri.CheckInput = False
        Me.txtNocViri.ErrorMessage = ""
        Me.txtNocViri.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtNocViri.InputFormat = BravoLor.cTextBox.eInputFormat.SteviloZDecimalko
        Me.txtNocViri.LineColor = System.Drawing.Color.FromArgb(193, 206, 213)
        Me.txtNocViri.Location = New System.Drawing.Point(104, 120)
        Me.txtNocViri.MaxLength = 32767
        Me.txtNocViri.MyBackColor = System.Drawing.SystemColors.Window
        Me.txtNocViri.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNocViri.MyReadOnly = False
        Me.txtNocViri.MyText = "19"
        Me.txtNocViri.Name = "txtNocViri"
        Me.txtNocViri.SelectOnEnter = False
        Me.txtNocViri.Size = New System.Drawing.Size(40, 16)
        Me.txtNocViri.TabIndex = 47
        Me.txtNocViri.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblEnota4
        '
        Me.lblEnota4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblEnota4.ForeColor = System.Drawing.Color.DimGray
        Me.lblEnota4.Location = New System.Drawing.Point(144, 32)
        Me.lblEnota4.Name = "lblEnota4"
        Me.lblEnota4.Size = New System.Drawing.Size(40, 16)
        Me.lblEnota4.TabIndex = 46
        Me.lblEnota4.Text = "W/m²"
        '
        'txtDanViri
        '
        Me.txtDanViri.BackColor = System.Drawing.SystemColors.Window
        Me.txtDanViri.CheckInput = False
        Me.txtDanViri.ErrorMessage = ""
        Me.txtDanViri.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtDanViri.InputFormat = BravoLor.cTextBox.eInputFormat.SteviloZDecimalko
        Me.txtDanViri.LineColor = System.Drawing.Color.FromArgb(193, 206, 213)
        Me.txtDanViri.Location = New System.Drawing.Point(104, 32)
        Me.txtDanViri.MaxLength = 32767
        Me.txtDanViri.MyBackColor = System.Drawing.SystemColors.Window
        Me.txtDanViri.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDanViri.MyReadOnly = True
        Me.txtDanViri.MyText = "22"
        Me.txtDanViri.Name = "txtDanViri"
        Me.txtDanViri.SelectOnEnter = False
        Me.txtDanViri.Size = New System.Drawing.Size(40, 16)
        Me.txtDanViri.TabIndex = 45
        Me.txtDanViri.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblEnota7
        '
        Me.lblEnota7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblEnota7.ForeColor = System.Drawing.Color.DimGray
        Me.lblEnota7.Location = New System.Drawing.Point(144, 76)
        Me.lblEnota7.Name = "lblEnota7"
        Me.lblEnota7.Size = New System.Drawing.Size(19, 16)
        Me.lblEnota7.TabIndex = 44
        Me.lblEnota7.Text = "W"
        '
        'lnlEnota6
        '
        Me.lnlEnota6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lnlEnota6.ForeColor = System.Drawing.Color.DimGray
        Me.lnlEnota6.Location = New System.Drawing.Point(144, 54)
        Me.lnlEnota6.Name = "lnlEnota6"
        Me.lnlEnota6.Size = New System.Drawing.Size(42, 16)
        Me.lnlEnota6.TabIndex = 44
        Me.lnlEnota6.Text = "W/m²"
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.DimGray
        Me.Label4.Location = New System.Drawing.Point(80, 120)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(16, 16)
        Me.Label4.TabIndex = 44
        Me.Label4.Text = "h"
        '
        'txtStLjudi
        '
        Me.txtStLjudi.BackColor = System.Drawing.SystemColors.Window
        Me.txtStLjudi.CheckInput = False
        Me.txtStLjudi.ErrorMessage = ""
        Me.txtStLjudi.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtStLjudi.InputFormat = BravoLor.cTextBox.eInputFormat.Niz
        Me.txtStLjudi.LineColor = System.Drawing.Color.FromArgb(193, 206, 213)
        Me.txtStLjudi.Location = New System.Drawing.Point(104, 98)
        Me.txtStLjudi.MaxLength = 32767
        Me.txtStLjudi.MyBackColor = System.Drawing.SystemColors.Window
        Me.txtStLjudi.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtStLjudi.MyReadOnly = False
        Me.txtStLjudi.MyText = "0"
        Me.txtStLjudi.Name = "txtStLjudi"
        Me.txtStLjudi.SelectOnEnter = False
        Me.txtStLjudi.Size = New System.Drawing.Size(40, 16)
        Me.txtStLjudi.TabIndex = 43
        Me.txtStLjudi.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtMocNaprav
        '
        Me.txtMocNaprav.BackColor = System.Drawing.SystemColors.Window
        Me.txtMocNaprav.CheckInput = False
        Me.txtMocNaprav.ErrorMessage = ""
        Me.txtMocNaprav.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtMocNaprav.InputFormat = BravoLor.cTextBox.eInputFormat.Niz
        Me.txtMocNaprav.LineColor = System.Drawing.Color.FromArgb(193, 206, 213)
        Me.txtMocNaprav.Location = New System.Drawing.Point(104, 76)
        Me.txtMocNaprav.MaxLength = 32767
        Me.txtMocNaprav.MyBackColor = System.Drawing.SystemColors.Window
        Me.txtMocNaprav.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtMocNaprav.MyReadOnly = False
        Me.txtMocNaprav.MyText = "0"
        Me.txtMocNaprav.Name = "txtMocNaprav"
        Me.txtMocNaprav.SelectOnEnter = False
        Me.txtMocNaprav.Size = New System.Drawing.Size(40, 16)
        Me.txtMocNaprav.TabIndex = 43
        Me.txtMocNaprav.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtRazsvetljava
        '
        Me.txtRazsvetljava.BackColor = System.Drawing.SystemColors.Window
        Me.txtRazsvetljava.CheckInput = False
        Me.txtRazsvetljava.ErrorMessage = ""
        Me.txtRazsvetljava.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtRazsvetljava.InputFormat = BravoLor.cTextBox.eInputFormat.Niz
        Me.txtRazsvetljava.LineColor = System.Drawing.Color.FromArgb(193, 206, 213)
        Me.txtRazsvetljava.Location = New System.Drawing.Point(104, 54)
        Me.txtRazsvetljava.MaxLength = 32767
        Me.txtRazsvetljava.MyBackColor = System.Drawing.SystemColors.Window
        Me.txtRazsvetljava.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtRazsvetljava.MyReadOnly = False
        Me.txtRazsvetljava.MyText = "0"
        Me.txtRazsvetljava.Name = "txtRazsvetljava"
        Me.txtRazsvetljava.SelectOnEnter = False
        Me.txtRazsvetljava.Size = New System.Drawing.Size(40, 16)
        Me.txtRazsvetljava.TabIndex = 43
        Me.txtRazsvetljava.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtNocUr
        '
        Me.txtNocUr.BackColor = System.Drawing.SystemColors.Window
        Me.txtNocUr.CheckInput = False
        Me.txtNocUr.ErrorMessage = ""
        Me.txtNocUr.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtNocUr.InputFormat = BravoLor.cTextBox.eInputFormat.Niz
        Me.txtNocUr.LineColor = System.Drawing.Color.FromArgb(193, 206, 213)
        Me.txtNocUr.Location = New System.Drawing.Point(48, 120)
        Me.txtNocUr.MaxLength = 32767
        Me.txtNocUr.MyBackColor = System.Drawing.SystemColors.Window
        Me.txtNocUr.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNocUr.MyReadOnly = True
        Me.txtNocUr.MyText = "12"
        Me.txtNocUr.Name = "txtNocUr"
        Me.txtNocUr.SelectOnEnter = False
        Me.txtNocUr.Size = New System.Drawing.Size(24, 16)
        Me.txtNocUr.TabIndex = 43
        Me.txtNocUr.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.DimGray
        Me.Label3.Location = New System.Drawing.Point(80, 32)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(16, 16)
        Me.Label3.TabIndex = 42
        Me.Label3.Text = "h"
        '
        'lblRazsvetljava
        '
        Me.lblRazsvetljava.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblRazsvetljava.ForeColor = System.Drawing.Color.DimGray
        Me.lblRazsvetljava.Location = New System.Drawing.Point(27, 54)
        Me.lblRazsvetljava.Name = "lblRazsvetljava"
        Me.lblRazsvetljava.Size = New System.Drawing.Size(80, 16)
        Me.lblRazsvetljava.TabIndex = 41
        Me.lblRazsvetljava.Text = "Razsvetljava"
        '
        'lblStLjudi
        '
        Me.lblStLjudi.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblStLjudi.ForeColor = System.Drawing.Color.DimGray
        Me.lblStLjudi.Location = New System.Drawing.Point(27, 98)
        Me.lblStLjudi.Name = "lblStLjudi"
        Me.lblStLjudi.Size = New System.Drawing.Size(80, 16)
        Me.lblStLjudi.TabIndex = 41
        Me.lblStLjudi.Text = "Število ljudi"
        '
        'lblMocNaprav
        '
        Me.lblMocNaprav.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblMocNaprav.ForeColor = System.Drawing.Color.DimGray
        Me.lblMocNaprav.Location = New System.Drawing.Point(27, 76)
        Me.lblMocNaprav.Name = "lblMocNaprav"
        Me.lblMocNaprav.Size = New System.Drawing.Size(80, 16)
        Me.lblMocNaprav.TabIndex = 41
        Me.lblMocNaprav.Text = "Moč naprav"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.DimGray
        Me.Label2.Location = New System.Drawing.Point(16, 120)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(32, 16)
        Me.Label2.TabIndex = 41
        Me.Label2.Text = "Noč"
        '
        'txtDanUr
        '
        Me.txtDanUr.BackColor = System.Drawing.SystemColors.Window
        Me.txtDanUr.CheckInput = False
        Me.txtDanUr.ErrorMessage = ""
        Me.txtDanUr.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtDanUr.InputFormat = BravoLor.cTextBox.eInputFormat.SteviloBrezDecimalke
        Me.txtDanUr.LineColor = System.Drawing.Color.FromArgb(193, 206, 213)
        Me.txtDanUr.Location = New System.Drawing.Point(48, 32)
        Me.txtDanUr.MaxLength = 32767
        Me.txtDanUr.MyBackColor = System.Drawing.SystemColors.Window
        Me.txtDanUr.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDanUr.MyReadOnly = False
        Me.txtDanUr.MyText = "12"
        Me.txtDanUr.Name = "txtDanUr"
        Me.txtDanUr.SelectOnEnter = False
        Me.txtDanUr.Size = New System.Drawing.Size(24, 16)
        Me.txtDanUr.TabIndex = 40
        Me.txtDanUr.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.DimGray
        Me.Label1.Location = New System.Drawing.Point(16, 32)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(32, 16)
        Me.Label1.TabIndex = 39
        Me.Label1.Text = "Dan"
        '
        'CalcViriP
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.FromArgb(243, 243, 243)
        Me.ClientSize = New System.Drawing.Size(215, 192)
        Me.Controls.Add(Me.pnlMain)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "CalcViriP"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Notranja temperatura"
        Me.pnlMain.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
