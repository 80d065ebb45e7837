<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CalcPomoc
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
    Friend WithEvents txtNocTemp As BravoLor.cTextBox
    Friend WithEvents lblEnota4 As System.Windows.Forms.Label
    Friend WithEvents txtDanTemp As BravoLor.cTextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtNocUr As BravoLor.cTextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtDanUr As BravoLor.cTextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblNaslov As System.Windows.Forms.Label
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.pnlMain = New System.Windows.Forms.Panel
        Me.lblNaslov = New System.Windows.Forms.Label
        Me.btnPreklici = New System.Windows.Forms.Button
        Me.bntOK = New System.Windows.Forms.Button
        Me.lblEnota5 = New System.Windows.Forms.Label
        Me.txtNocTemp = New BravoLor.cTextBox
        Me.lblEnota4 = New System.Windows.Forms.Label
        Me.txtDanTemp = New BravoLor.cTextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtNocUr = New BravoLor.cTextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtDanUr = New BravoLor.cTextBox
        Me.Label1 = New System.Windows.Forms.Label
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
        Me.pnlMain.Controls.Add(Me.txtNocTemp)
        Me.pnlMain.Controls.Add(Me.lblEnota4)
        Me.pnlMain.Controls.Add(Me.txtDanTemp)
        Me.pnlMain.Controls.Add(Me.Label4)
        Me.pnlMain.Controls.Add(Me.txtNocUr)
        Me.pnlMain.Controls.Add(Me.Label3)
        Me.pnlMain.Controls.Add(Me.Label2)
        Me.pnlMain.Controls.Add(Me.txtDanUr)
        Me.pnlMain.Controls.Add(Me.Label1)
        Me.pnlMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlMain.Location = New System.Drawing.Point(0, 0)
        Me.pnlMain.Name = "pnlMain"
        Me.pnlMain.Size = New System.Drawing.Size(202, 130)
        Me.pnlMain.TabIndex = 39
        '
        'lblNaslov
        '
        Me.lblNaslov.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(136, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.lblNaslov.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblNaslov.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblNaslov.ForeColor = System.Drawing.Color.White
        Me.lblNaslov.Location = New System.Drawing.Point(0, 0)
        Me.lblNaslov.Name = "lblNaslov"
        Me.lblNaslov.Size = New System.Drawing.Size(200, 23)
        Me.lblNaslov.TabIndex = 51
        Me.lblNaslov.Text = "Notranja temperatura"
        Me.lblNaslov.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnPreklici
        '
        Me.btnPreklici.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnPreklici.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPreklici.Location = New System.Drawing.Point(104, 88)
        Me.btnPreklici.Name = "btnPreklici"
        Me.btnPreklici.Size = New System.Drawing.Size(56, 23)
        Me.btnPreklici.TabIndex = 50
        Me.btnPreklici.Text = "Prekliči"
        '
        'bntOK
        '
        Me.bntOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.bntOK.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bntOK.Location = New System.Drawing.Point(40, 88)
        Me.bntOK.Name = "bntOK"
        Me.bntOK.Size = New System.Drawing.Size(56, 23)
        Me.bntOK.TabIndex = 49
        Me.bntOK.Text = "Izračun"
        '
        'lblEnota5
        '
        Me.lblEnota5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblEnota5.ForeColor = System.Drawing.Color.DimGray
        Me.lblEnota5.Location = New System.Drawing.Point(144, 56)
        Me.lblEnota5.Name = "lblEnota5"
        Me.lblEnota5.Size = New System.Drawing.Size(40, 16)
        Me.lblEnota5.TabIndex = 48
        Me.lblEnota5.Text = "°C"
        '
        'txtNocTemp
        '
        Me.txtNocTemp.BackColor = System.Drawing.SystemColors.Window
        Me.txtNocTemp.CheckInput = False
        Me.txtNocTemp.ErrorMessage = ""
        Me.txtNocTemp.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtNocTemp.InputFormat = BravoLor.cTextBox.eInputFormat.SteviloZDecimalko
        Me.txtNocTemp.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtNocTemp.Location = New System.Drawing.Point(104, 56)
        Me.txtNocTemp.MaxLength = 32767
        Me.txtNocTemp.MyBackColor = System.Drawing.SystemColors.Window
        Me.txtNocTemp.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNocTemp.MyReadOnly = False
        Me.txtNocTemp.MyText = "19"
        Me.txtNocTemp.Name = "txtNocTemp"
        Me.txtNocTemp.SelectOnEnter = False
        Me.txtNocTemp.Size = New System.Drawing.Size(40, 16)
        Me.txtNocTemp.TabIndex = 47
        Me.txtNocTemp.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblEnota4
        '
        Me.lblEnota4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblEnota4.ForeColor = System.Drawing.Color.DimGray
        Me.lblEnota4.Location = New System.Drawing.Point(144, 32)
        Me.lblEnota4.Name = "lblEnota4"
        Me.lblEnota4.Size = New System.Drawing.Size(40, 16)
        Me.lblEnota4.TabIndex = 46
        Me.lblEnota4.Text = "°C"
        '
        'txtDanTemp
        '
        Me.txtDanTemp.BackColor = System.Drawing.SystemColors.Window
        Me.txtDanTemp.CheckInput = False
        Me.txtDanTemp.ErrorMessage = ""
        Me.txtDanTemp.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtDanTemp.InputFormat = BravoLor.cTextBox.eInputFormat.SteviloZDecimalko
        Me.txtDanTemp.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtDanTemp.Location = New System.Drawing.Point(104, 32)
        Me.txtDanTemp.MaxLength = 32767
        Me.txtDanTemp.MyBackColor = System.Drawing.SystemColors.Window
        Me.txtDanTemp.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDanTemp.MyReadOnly = False
        Me.txtDanTemp.MyText = "22"
        Me.txtDanTemp.Name = "txtDanTemp"
        Me.txtDanTemp.SelectOnEnter = False
        Me.txtDanTemp.Size = New System.Drawing.Size(40, 16)
        Me.txtDanTemp.TabIndex = 45
        Me.txtDanTemp.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.DimGray
        Me.Label4.Location = New System.Drawing.Point(80, 56)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(16, 16)
        Me.Label4.TabIndex = 44
        Me.Label4.Text = "h"
        '
        'txtNocUr
        '
        Me.txtNocUr.BackColor = System.Drawing.SystemColors.Window
        Me.txtNocUr.CheckInput = False
        Me.txtNocUr.ErrorMessage = ""
        Me.txtNocUr.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtNocUr.InputFormat = BravoLor.cTextBox.eInputFormat.Niz
        Me.txtNocUr.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtNocUr.Location = New System.Drawing.Point(48, 56)
        Me.txtNocUr.MaxLength = 32767
        Me.txtNocUr.MyBackColor = System.Drawing.SystemColors.Window
        Me.txtNocUr.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNocUr.MyReadOnly = True
        Me.txtNocUr.MyText = "8"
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
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.DimGray
        Me.Label2.Location = New System.Drawing.Point(16, 56)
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
        Me.txtDanUr.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtDanUr.Location = New System.Drawing.Point(48, 32)
        Me.txtDanUr.MaxLength = 32767
        Me.txtDanUr.MyBackColor = System.Drawing.SystemColors.Window
        Me.txtDanUr.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDanUr.MyReadOnly = False
        Me.txtDanUr.MyText = "16"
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
        'CalcPomoc
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(202, 130)
        Me.Controls.Add(Me.pnlMain)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "CalcPomoc"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Notranja temperatura"
        Me.pnlMain.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
