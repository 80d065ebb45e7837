<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPredgrevanje
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Zahtevano s strani Windows Form Designerja
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPredgrevanje))
        Me.btnPreklici = New System.Windows.Forms.Button()
        Me.btnPotrdi = New System.Windows.Forms.Button()
        Me.pnlVnos = New System.Windows.Forms.Panel()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.gridMesec = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.txtPHlProcent = New BravoLor.cTextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtPOgProcent = New BravoLor.cTextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lblNaslov = New System.Windows.Forms.Label()
        Me.pnlVnos.SuspendLayout()
        CType(Me.gridMesec, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnPreklici
        '
        Me.btnPreklici.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnPreklici.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPreklici.Location = New System.Drawing.Point(250, 373)
        Me.btnPreklici.Name = "btnPreklici"
        Me.btnPreklici.Size = New System.Drawing.Size(75, 23)
        Me.btnPreklici.TabIndex = 30
        Me.btnPreklici.Text = "Prekliči"
        '
        'btnPotrdi
        '
        Me.btnPotrdi.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPotrdi.Location = New System.Drawing.Point(170, 373)
        Me.btnPotrdi.Name = "btnPotrdi"
        Me.btnPotrdi.Size = New System.Drawing.Size(75, 23)
        Me.btnPotrdi.TabIndex = 29
        Me.btnPotrdi.Text = "Potrdi"
        '
        'pnlVnos
        '
        Me.pnlVnos.BackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.pnlVnos.Controls.Add(Me.Label5)
        Me.pnlVnos.Controls.Add(Me.Label3)
        Me.pnlVnos.Controls.Add(Me.Label2)
        Me.pnlVnos.Controls.Add(Me.gridMesec)
        Me.pnlVnos.Controls.Add(Me.txtPHlProcent)
        Me.pnlVnos.Controls.Add(Me.Label1)
        Me.pnlVnos.Controls.Add(Me.txtPOgProcent)
        Me.pnlVnos.Controls.Add(Me.Label4)
        Me.pnlVnos.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlVnos.Location = New System.Drawing.Point(0, 23)
        Me.pnlVnos.Name = "pnlVnos"
        Me.pnlVnos.Size = New System.Drawing.Size(493, 344)
        Me.pnlVnos.TabIndex = 0
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.DimGray
        Me.Label5.Location = New System.Drawing.Point(351, 38)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(24, 16)
        Me.Label5.TabIndex = 64
        Me.Label5.Text = "%"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.DimGray
        Me.Label3.Location = New System.Drawing.Point(351, 13)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(24, 16)
        Me.Label3.TabIndex = 63
        Me.Label3.Text = "%"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.DimGray
        Me.Label2.Location = New System.Drawing.Point(11, 64)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(299, 16)
        Me.Label2.TabIndex = 62
        Me.Label2.Text = "Dvig/znižanje temperature vpihovanega zraka pri:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'gridMesec
        '
        Me.gridMesec.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None
        Me.gridMesec.AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None
        Me.gridMesec.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.None
        Me.gridMesec.ColumnInfo = "3,0,0,0,0,90,Columns:"
        Me.gridMesec.HighLight = C1.Win.C1FlexGrid.HighLightEnum.WithFocus
        Me.gridMesec.Location = New System.Drawing.Point(11, 92)
        Me.gridMesec.Name = "gridMesec"
        Me.gridMesec.Rows.Count = 2
        Me.gridMesec.Rows.DefaultSize = 19
        Me.gridMesec.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.gridMesec.Size = New System.Drawing.Size(270, 249)
        Me.gridMesec.StyleInfo = resources.GetString("gridMesec.StyleInfo")
        Me.gridMesec.TabIndex = 61
        '
        'txtPHlProcent
        '
        Me.txtPHlProcent.BackColor = System.Drawing.SystemColors.Window
        Me.txtPHlProcent.CheckInput = False
        Me.txtPHlProcent.ErrorMessage = ""
        Me.txtPHlProcent.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtPHlProcent.InputFormat = BravoLor.cTextBox.eInputFormat.SteviloBrezDecimalke
        Me.txtPHlProcent.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtPHlProcent.Location = New System.Drawing.Point(289, 38)
        Me.txtPHlProcent.MaxLength = 20
        Me.txtPHlProcent.MyBackColor = System.Drawing.Color.White
        Me.txtPHlProcent.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPHlProcent.MyReadOnly = False
        Me.txtPHlProcent.MyText = ""
        Me.txtPHlProcent.Name = "txtPHlProcent"
        Me.txtPHlProcent.SelectOnEnter = False
        Me.txtPHlProcent.Size = New System.Drawing.Size(59, 16)
        Me.txtPHlProcent.TabIndex = 60
        Me.txtPHlProcent.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.DimGray
        Me.Label1.Location = New System.Drawing.Point(11, 38)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(272, 16)
        Me.Label1.TabIndex = 59
        Me.Label1.Text = "Delež vpihovanega zraka, ki ga predhladimo:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtPOgProcent
        '
        Me.txtPOgProcent.BackColor = System.Drawing.SystemColors.Window
        Me.txtPOgProcent.CheckInput = False
        Me.txtPOgProcent.ErrorMessage = ""
        Me.txtPOgProcent.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtPOgProcent.InputFormat = BravoLor.cTextBox.eInputFormat.SteviloBrezDecimalke
        Me.txtPOgProcent.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtPOgProcent.Location = New System.Drawing.Point(289, 13)
        Me.txtPOgProcent.MaxLength = 20
        Me.txtPOgProcent.MyBackColor = System.Drawing.Color.White
        Me.txtPOgProcent.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPOgProcent.MyReadOnly = False
        Me.txtPOgProcent.MyText = ""
        Me.txtPOgProcent.Name = "txtPOgProcent"
        Me.txtPOgProcent.SelectOnEnter = False
        Me.txtPOgProcent.Size = New System.Drawing.Size(59, 16)
        Me.txtPOgProcent.TabIndex = 57
        Me.txtPOgProcent.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.DimGray
        Me.Label4.Location = New System.Drawing.Point(11, 13)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(272, 16)
        Me.Label4.TabIndex = 58
        Me.Label4.Text = "Delež vpihovanega zraka, ki ga predgrevamo:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.pnlVnos)
        Me.Panel1.Controls.Add(Me.lblNaslov)
        Me.Panel1.Controls.Add(Me.btnPotrdi)
        Me.Panel1.Controls.Add(Me.btnPreklici)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(495, 411)
        Me.Panel1.TabIndex = 1
        '
        'lblNaslov
        '
        Me.lblNaslov.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(136, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.lblNaslov.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblNaslov.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblNaslov.ForeColor = System.Drawing.Color.White
        Me.lblNaslov.Location = New System.Drawing.Point(0, 0)
        Me.lblNaslov.Name = "lblNaslov"
        Me.lblNaslov.Size = New System.Drawing.Size(493, 23)
        Me.lblNaslov.TabIndex = 53
        Me.lblNaslov.Text = "Predgrevanje / Predhlajenje"
        Me.lblNaslov.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frmPredgrevanje
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(495, 411)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmPredgrevanje"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Predogr. Predhl."
        Me.pnlVnos.ResumeLayout(False)
        CType(Me.gridMesec, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents btnPreklici As System.Windows.Forms.Button
    Friend WithEvents btnPotrdi As System.Windows.Forms.Button
    Friend WithEvents pnlVnos As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents txtPHlProcent As BravoLor.cTextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtPOgProcent As BravoLor.cTextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents gridMesec As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents lblNaslov As System.Windows.Forms.Label
End Class
