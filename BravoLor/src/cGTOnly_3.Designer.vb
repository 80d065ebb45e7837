<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class  cGTOnly_3
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(cGTOnly_3))
        Me.lblIzdelavaTC = New System.Windows.Forms.Label
        Me.lblVrstaTC = New System.Windows.Forms.Label
        Me.lblNamestitev = New System.Windows.Forms.Label
        Me.pickIzdelavaTC = New Syncfusion.Windows.Forms.ButtonAdv
        Me.pickVrstaTC = New Syncfusion.Windows.Forms.ButtonAdv
        Me.pickNamestitev = New Syncfusion.Windows.Forms.ButtonAdv
        Me.lblTempIzstop = New System.Windows.Forms.Label
        Me.pickTempIzstop = New Syncfusion.Windows.Forms.ButtonAdv
        Me.lblTempVira = New System.Windows.Forms.Label
        Me.pickTempVira = New Syncfusion.Windows.Forms.ButtonAdv
        Me.lblKarakteristika = New System.Windows.Forms.Label
        Me.lblDelovanjeTC = New System.Windows.Forms.Label
        Me.pickDelovanjeTC = New Syncfusion.Windows.Forms.ButtonAdv
        Me.pickKarakteristikaTC = New Syncfusion.Windows.Forms.ButtonAdv
        Me.cbKorekcija = New System.Windows.Forms.CheckBox
        Me.pnlBottom = New System.Windows.Forms.Panel
        Me.gridInput = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.cbPrivzete = New System.Windows.Forms.CheckBox
        Me.txtDelovanjeTC = New BravoLor.cTextBox
        Me.txtTempVira = New BravoLor.cTextBox
        Me.txtTempIzstop = New BravoLor.cTextBox
        Me.txtIzdelavaTC = New BravoLor.cTextBox
        Me.txtVrstaTC = New BravoLor.cTextBox
        Me.txtNamestitev = New BravoLor.cTextBox
        CType(Me.gridInput, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlBottom.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblIzdelavaTC
        '
        Me.lblIzdelavaTC.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblIzdelavaTC.ForeColor = System.Drawing.Color.DimGray
        Me.lblIzdelavaTC.Location = New System.Drawing.Point(2, 48)
        Me.lblIzdelavaTC.Name = "lblIzdelavaTC"
        Me.lblIzdelavaTC.Size = New System.Drawing.Size(126, 16)
        Me.lblIzdelavaTC.TabIndex = 114
        Me.lblIzdelavaTC.Text = "Leto izdelave"
        Me.lblIzdelavaTC.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblVrstaTC
        '
        Me.lblVrstaTC.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblVrstaTC.ForeColor = System.Drawing.Color.DimGray
        Me.lblVrstaTC.Location = New System.Drawing.Point(8, 24)
        Me.lblVrstaTC.Name = "lblVrstaTC"
        Me.lblVrstaTC.Size = New System.Drawing.Size(120, 16)
        Me.lblVrstaTC.TabIndex = 108
        Me.lblVrstaTC.Text = "Vrsta TČ"
        Me.lblVrstaTC.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblNamestitev
        '
        Me.lblNamestitev.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblNamestitev.ForeColor = System.Drawing.Color.DimGray
        Me.lblNamestitev.Location = New System.Drawing.Point(7, 0)
        Me.lblNamestitev.Name = "lblNamestitev"
        Me.lblNamestitev.Size = New System.Drawing.Size(120, 16)
        Me.lblNamestitev.TabIndex = 107
        Me.lblNamestitev.Text = "Namestitev"
        Me.lblNamestitev.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'pickIzdelavaTC
        '
        Me.pickIzdelavaTC.Appearance = Syncfusion.Windows.Forms.ButtonAppearance.Office2007
        Me.pickIzdelavaTC.BorderStyleAdv = Syncfusion.Windows.Forms.ButtonAdvBorderStyle.Office2007
        Me.pickIzdelavaTC.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.pickIzdelavaTC.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.pickIzdelavaTC.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.pickIzdelavaTC.Image = CType(resources.GetObject("pickIzdelavaTC.Image"), System.Drawing.Image)
        Me.pickIzdelavaTC.Location = New System.Drawing.Point(302, 46)
        Me.pickIzdelavaTC.Name = "pickIzdelavaTC"
        Me.pickIzdelavaTC.Size = New System.Drawing.Size(15, 15)
        Me.pickIzdelavaTC.TabIndex = 116
        Me.pickIzdelavaTC.UseVisualStyle = False
        Me.pickIzdelavaTC.Visible = False
        '
        'pickVrstaTC
        '
        Me.pickVrstaTC.Appearance = Syncfusion.Windows.Forms.ButtonAppearance.Office2007
        Me.pickVrstaTC.BorderStyleAdv = Syncfusion.Windows.Forms.ButtonAdvBorderStyle.Office2007
        Me.pickVrstaTC.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.pickVrstaTC.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.pickVrstaTC.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.pickVrstaTC.Image = CType(resources.GetObject("pickVrstaTC.Image"), System.Drawing.Image)
        Me.pickVrstaTC.Location = New System.Drawing.Point(505, 22)
        Me.pickVrstaTC.Name = "pickVrstaTC"
        Me.pickVrstaTC.Size = New System.Drawing.Size(15, 15)
        Me.pickVrstaTC.TabIndex = 111
        Me.pickVrstaTC.UseVisualStyle = False
        Me.pickVrstaTC.Visible = False
        '
        'pickNamestitev
        '
        Me.pickNamestitev.Appearance = Syncfusion.Windows.Forms.ButtonAppearance.Office2007
        Me.pickNamestitev.BorderStyleAdv = Syncfusion.Windows.Forms.ButtonAdvBorderStyle.Office2007
        Me.pickNamestitev.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.pickNamestitev.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.pickNamestitev.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.pickNamestitev.Image = CType(resources.GetObject("pickNamestitev.Image"), System.Drawing.Image)
        Me.pickNamestitev.Location = New System.Drawing.Point(505, -2)
        Me.pickNamestitev.Name = "pickNamestitev"
        Me.pickNamestitev.Size = New System.Drawing.Size(15, 15)
        Me.pickNamestitev.TabIndex = 109
        Me.pickNamestitev.UseVisualStyle = False
        Me.pickNamestitev.Visible = False
        '
        'lblTempIzstop
        '
        Me.lblTempIzstop.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblTempIzstop.ForeColor = System.Drawing.Color.DimGray
        Me.lblTempIzstop.Location = New System.Drawing.Point(2, 72)
        Me.lblTempIzstop.Name = "lblTempIzstop"
        Me.lblTempIzstop.Size = New System.Drawing.Size(238, 16)
        Me.lblTempIzstop.TabIndex = 117
        Me.lblTempIzstop.Text = "Izstopna temperatura grelne vode iz TČ"
        Me.lblTempIzstop.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'pickTempIzstop
        '
        Me.pickTempIzstop.Appearance = Syncfusion.Windows.Forms.ButtonAppearance.Office2007
        Me.pickTempIzstop.BorderStyleAdv = Syncfusion.Windows.Forms.ButtonAdvBorderStyle.Office2007
        Me.pickTempIzstop.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.pickTempIzstop.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Silver
        Me.pickTempIzstop.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.pickTempIzstop.Image = CType(resources.GetObject("pickTempIzstop.Image"), System.Drawing.Image)
        Me.pickTempIzstop.Location = New System.Drawing.Point(302, 70)
        Me.pickTempIzstop.Name = "pickTempIzstop"
        Me.pickTempIzstop.Size = New System.Drawing.Size(15, 15)
        Me.pickTempIzstop.TabIndex = 125
        Me.pickTempIzstop.Visible = False
        '
        'lblTempVira
        '
        Me.lblTempVira.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblTempVira.ForeColor = System.Drawing.Color.DimGray
        Me.lblTempVira.Location = New System.Drawing.Point(323, 72)
        Me.lblTempVira.Name = "lblTempVira"
        Me.lblTempVira.Size = New System.Drawing.Size(111, 16)
        Me.lblTempVira.TabIndex = 127
        Me.lblTempVira.Text = "Temperatura vira"
        Me.lblTempVira.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'pickTempVira
        '
        Me.pickTempVira.Appearance = Syncfusion.Windows.Forms.ButtonAppearance.Office2007
        Me.pickTempVira.BorderStyleAdv = Syncfusion.Windows.Forms.ButtonAdvBorderStyle.Office2007
        Me.pickTempVira.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.pickTempVira.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Silver
        Me.pickTempVira.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.pickTempVira.Image = CType(resources.GetObject("pickTempVira.Image"), System.Drawing.Image)
        Me.pickTempVira.Location = New System.Drawing.Point(505, 70)
        Me.pickTempVira.Name = "pickTempVira"
        Me.pickTempVira.Size = New System.Drawing.Size(15, 15)
        Me.pickTempVira.TabIndex = 129
        Me.pickTempVira.Visible = False
        '
        'lblKarakteristika
        '
        Me.lblKarakteristika.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblKarakteristika.ForeColor = System.Drawing.Color.DimGray
        Me.lblKarakteristika.Location = New System.Drawing.Point(2, 96)
        Me.lblKarakteristika.Name = "lblKarakteristika"
        Me.lblKarakteristika.Size = New System.Drawing.Size(126, 16)
        Me.lblKarakteristika.TabIndex = 130
        Me.lblKarakteristika.Text = "Karakteristika TČ"
        Me.lblKarakteristika.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblDelovanjeTC
        '
        Me.lblDelovanjeTC.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblDelovanjeTC.ForeColor = System.Drawing.Color.DimGray
        Me.lblDelovanjeTC.Location = New System.Drawing.Point(323, 48)
        Me.lblDelovanjeTC.Name = "lblDelovanjeTC"
        Me.lblDelovanjeTC.Size = New System.Drawing.Size(85, 16)
        Me.lblDelovanjeTC.TabIndex = 131
        Me.lblDelovanjeTC.Text = "Delovanje TČ"
        Me.lblDelovanjeTC.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'pickDelovanjeTC
        '
        Me.pickDelovanjeTC.Appearance = Syncfusion.Windows.Forms.ButtonAppearance.Office2007
        Me.pickDelovanjeTC.BorderStyleAdv = Syncfusion.Windows.Forms.ButtonAdvBorderStyle.Office2007
        Me.pickDelovanjeTC.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.pickDelovanjeTC.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Silver
        Me.pickDelovanjeTC.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.pickDelovanjeTC.Image = CType(resources.GetObject("pickDelovanjeTC.Image"), System.Drawing.Image)
        Me.pickDelovanjeTC.Location = New System.Drawing.Point(505, 46)
        Me.pickDelovanjeTC.Name = "pickDelovanjeTC"
        Me.pickDelovanjeTC.Size = New System.Drawing.Size(15, 15)
        Me.pickDelovanjeTC.TabIndex = 133
        Me.pickDelovanjeTC.Visible = False
        '
        'pickKarakteristikaTC
        '
        Me.pickKarakteristikaTC.Appearance = Syncfusion.Windows.Forms.ButtonAppearance.Office2007
        Me.pickKarakteristikaTC.BorderStyleAdv = Syncfusion.Windows.Forms.ButtonAdvBorderStyle.Office2007
        Me.pickKarakteristikaTC.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.pickKarakteristikaTC.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.pickKarakteristikaTC.Image = CType(resources.GetObject("pickKarakteristikaTC.Image"), System.Drawing.Image)
        Me.pickKarakteristikaTC.Location = New System.Drawing.Point(132, 93)
        Me.pickKarakteristikaTC.Name = "pickKarakteristikaTC"
        Me.pickKarakteristikaTC.Size = New System.Drawing.Size(21, 21)
        Me.pickKarakteristikaTC.TabIndex = 134
        '
        'cbKorekcija
        '
        Me.cbKorekcija.AutoSize = True
        Me.cbKorekcija.Enabled = False
        Me.cbKorekcija.Location = New System.Drawing.Point(8, 115)
        Me.cbKorekcija.Name = "cbKorekcija"
        Me.cbKorekcija.Size = New System.Drawing.Size(264, 17)
        Me.cbKorekcija.TabIndex = 135
        Me.cbKorekcija.Text = "Korekcija letne pogostosti temperatur glede na kraj"
        Me.cbKorekcija.UseVisualStyleBackColor = True
        '
        'gridInput
        '
        Me.gridInput.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None
        Me.gridInput.AllowResizing = C1.Win.C1FlexGrid.AllowResizingEnum.None
        Me.gridInput.AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None
        Me.gridInput.BackColor = System.Drawing.Color.White
        Me.gridInput.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.None
        Me.gridInput.ColumnInfo = resources.GetString("gridInput.ColumnInfo")
        Me.gridInput.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridInput.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.gridInput.ForeColor = System.Drawing.Color.Black
        Me.gridInput.HighLight = C1.Win.C1FlexGrid.HighLightEnum.Never
        Me.gridInput.Location = New System.Drawing.Point(0, 0)
        Me.gridInput.Name = "gridInput"
        Me.gridInput.Rows.Count = 8
        Me.gridInput.Rows.DefaultSize = 20
        Me.gridInput.Rows.MaxSize = 30
        Me.gridInput.Rows.MinSize = 24
        Me.gridInput.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.gridInput.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Cell
        Me.gridInput.ShowButtons = C1.Win.C1FlexGrid.ShowButtonsEnum.Always
        Me.gridInput.ShowSortPosition = C1.Win.C1FlexGrid.ShowSortPositionEnum.None
        Me.gridInput.Size = New System.Drawing.Size(528, 242)
        Me.gridInput.StyleInfo = resources.GetString("gridInput.StyleInfo")
        Me.gridInput.TabIndex = 112
        '
        'pnlBottom
        '
        Me.pnlBottom.Controls.Add(Me.gridInput)
        Me.pnlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlBottom.Location = New System.Drawing.Point(8, 138)
        Me.pnlBottom.Name = "pnlBottom"
        Me.pnlBottom.Size = New System.Drawing.Size(528, 242)
        Me.pnlBottom.TabIndex = 136
        '
        'cbPrivzete
        '
        Me.cbPrivzete.AutoSize = True
        Me.cbPrivzete.BackColor = System.Drawing.Color.Transparent
        Me.cbPrivzete.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cbPrivzete.Location = New System.Drawing.Point(365, 115)
        Me.cbPrivzete.Name = "cbPrivzete"
        Me.cbPrivzete.Size = New System.Drawing.Size(166, 17)
        Me.cbPrivzete.TabIndex = 137
        Me.cbPrivzete.Text = "Privzete vrednosti po projektu"
        Me.cbPrivzete.UseVisualStyleBackColor = False
        '
        'txtDelovanjeTC
        '
        Me.txtDelovanjeTC.BackColor = System.Drawing.SystemColors.Window
        Me.txtDelovanjeTC.CheckInput = True
        Me.txtDelovanjeTC.Enabled = False
        Me.txtDelovanjeTC.ErrorMessage = "Cona je obvezno vnosno polje"
        Me.txtDelovanjeTC.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtDelovanjeTC.InputFormat = BravoLor.cTextBox.eInputFormat.Niz
        Me.txtDelovanjeTC.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtDelovanjeTC.Location = New System.Drawing.Point(414, 48)
        Me.txtDelovanjeTC.MaxLength = 50
        Me.txtDelovanjeTC.MyBackColor = System.Drawing.Color.White
        Me.txtDelovanjeTC.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDelovanjeTC.MyReadOnly = True
        Me.txtDelovanjeTC.MyText = ""
        Me.txtDelovanjeTC.Name = "txtDelovanjeTC"
        Me.txtDelovanjeTC.SelectOnEnter = False
        Me.txtDelovanjeTC.Size = New System.Drawing.Size(106, 16)
        Me.txtDelovanjeTC.TabIndex = 132
        Me.txtDelovanjeTC.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'txtTempVira
        '
        Me.txtTempVira.BackColor = System.Drawing.SystemColors.Window
        Me.txtTempVira.CheckInput = True
        Me.txtTempVira.Enabled = False
        Me.txtTempVira.ErrorMessage = "Smer je obvezno vnosno polje"
        Me.txtTempVira.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtTempVira.InputFormat = BravoLor.cTextBox.eInputFormat.Niz
        Me.txtTempVira.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtTempVira.Location = New System.Drawing.Point(440, 72)
        Me.txtTempVira.MaxLength = 32767
        Me.txtTempVira.MyBackColor = System.Drawing.Color.White
        Me.txtTempVira.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTempVira.MyReadOnly = True
        Me.txtTempVira.MyText = ""
        Me.txtTempVira.Name = "txtTempVira"
        Me.txtTempVira.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtTempVira.SelectOnEnter = False
        Me.txtTempVira.Size = New System.Drawing.Size(80, 16)
        Me.txtTempVira.TabIndex = 128
        Me.txtTempVira.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'txtTempIzstop
        '
        Me.txtTempIzstop.BackColor = System.Drawing.SystemColors.Window
        Me.txtTempIzstop.CheckInput = True
        Me.txtTempIzstop.Enabled = False
        Me.txtTempIzstop.ErrorMessage = "Smer je obvezno vnosno polje"
        Me.txtTempIzstop.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtTempIzstop.InputFormat = BravoLor.cTextBox.eInputFormat.Niz
        Me.txtTempIzstop.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtTempIzstop.Location = New System.Drawing.Point(246, 72)
        Me.txtTempIzstop.MaxLength = 32767
        Me.txtTempIzstop.MyBackColor = System.Drawing.Color.White
        Me.txtTempIzstop.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTempIzstop.MyReadOnly = True
        Me.txtTempIzstop.MyText = ""
        Me.txtTempIzstop.Name = "txtTempIzstop"
        Me.txtTempIzstop.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtTempIzstop.SelectOnEnter = False
        Me.txtTempIzstop.Size = New System.Drawing.Size(71, 16)
        Me.txtTempIzstop.TabIndex = 126
        Me.txtTempIzstop.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'txtIzdelavaTC
        '
        Me.txtIzdelavaTC.BackColor = System.Drawing.SystemColors.Window
        Me.txtIzdelavaTC.CheckInput = True
        Me.txtIzdelavaTC.Enabled = False
        Me.txtIzdelavaTC.ErrorMessage = "Cona je obvezno vnosno polje"
        Me.txtIzdelavaTC.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtIzdelavaTC.InputFormat = BravoLor.cTextBox.eInputFormat.Niz
        Me.txtIzdelavaTC.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtIzdelavaTC.Location = New System.Drawing.Point(136, 48)
        Me.txtIzdelavaTC.MaxLength = 50
        Me.txtIzdelavaTC.MyBackColor = System.Drawing.Color.White
        Me.txtIzdelavaTC.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtIzdelavaTC.MyReadOnly = True
        Me.txtIzdelavaTC.MyText = ""
        Me.txtIzdelavaTC.Name = "txtIzdelavaTC"
        Me.txtIzdelavaTC.SelectOnEnter = False
        Me.txtIzdelavaTC.Size = New System.Drawing.Size(181, 16)
        Me.txtIzdelavaTC.TabIndex = 115
        Me.txtIzdelavaTC.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'txtVrstaTC
        '
        Me.txtVrstaTC.BackColor = System.Drawing.SystemColors.Window
        Me.txtVrstaTC.CheckInput = True
        Me.txtVrstaTC.Enabled = False
        Me.txtVrstaTC.ErrorMessage = "Cona je obvezno vnosno polje"
        Me.txtVrstaTC.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtVrstaTC.InputFormat = BravoLor.cTextBox.eInputFormat.Niz
        Me.txtVrstaTC.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtVrstaTC.Location = New System.Drawing.Point(136, 24)
        Me.txtVrstaTC.MaxLength = 50
        Me.txtVrstaTC.MyBackColor = System.Drawing.Color.White
        Me.txtVrstaTC.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtVrstaTC.MyReadOnly = True
        Me.txtVrstaTC.MyText = ""
        Me.txtVrstaTC.Name = "txtVrstaTC"
        Me.txtVrstaTC.SelectOnEnter = False
        Me.txtVrstaTC.Size = New System.Drawing.Size(384, 16)
        Me.txtVrstaTC.TabIndex = 110
        Me.txtVrstaTC.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'txtNamestitev
        '
        Me.txtNamestitev.BackColor = System.Drawing.SystemColors.Window
        Me.txtNamestitev.CheckInput = True
        Me.txtNamestitev.Enabled = False
        Me.txtNamestitev.ErrorMessage = "Naziv je obvezno vnosno polje"
        Me.txtNamestitev.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtNamestitev.InputFormat = BravoLor.cTextBox.eInputFormat.Niz
        Me.txtNamestitev.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtNamestitev.Location = New System.Drawing.Point(136, 0)
        Me.txtNamestitev.MaxLength = 50
        Me.txtNamestitev.MyBackColor = System.Drawing.Color.White
        Me.txtNamestitev.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNamestitev.MyReadOnly = False
        Me.txtNamestitev.MyText = ""
        Me.txtNamestitev.Name = "txtNamestitev"
        Me.txtNamestitev.SelectOnEnter = False
        Me.txtNamestitev.Size = New System.Drawing.Size(384, 16)
        Me.txtNamestitev.TabIndex = 106
        Me.txtNamestitev.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'cGTOnly_3
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.cbPrivzete)
        Me.Controls.Add(Me.pickDelovanjeTC)
        Me.Controls.Add(Me.pnlBottom)
        Me.Controls.Add(Me.txtDelovanjeTC)
        Me.Controls.Add(Me.lblDelovanjeTC)
        Me.Controls.Add(Me.cbKorekcija)
        Me.Controls.Add(Me.pickKarakteristikaTC)
        Me.Controls.Add(Me.lblKarakteristika)
        Me.Controls.Add(Me.pickTempVira)
        Me.Controls.Add(Me.txtTempVira)
        Me.Controls.Add(Me.lblTempVira)
        Me.Controls.Add(Me.pickTempIzstop)
        Me.Controls.Add(Me.txtTempIzstop)
        Me.Controls.Add(Me.lblTempIzstop)
        Me.Controls.Add(Me.pickIzdelavaTC)
        Me.Controls.Add(Me.txtIzdelavaTC)
        Me.Controls.Add(Me.lblIzdelavaTC)
        Me.Controls.Add(Me.pickVrstaTC)
        Me.Controls.Add(Me.txtVrstaTC)
        Me.Controls.Add(Me.pickNamestitev)
        Me.Controls.Add(Me.lblVrstaTC)
        Me.Controls.Add(Me.lblNamestitev)
        Me.Controls.Add(Me.txtNamestitev)
        Me.Name = "cGTOnly_3"
        Me.Padding = New System.Windows.Forms.Padding(8, 0, 8, 0)
        Me.Size = New System.Drawing.Size(544, 380)
        CType(Me.gridInput, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlBottom.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pickIzdelavaTC As Syncfusion.Windows.Forms.ButtonAdv
    Friend WithEvents txtIzdelavaTC As BravoLor.cTextBox
    Friend WithEvents lblIzdelavaTC As System.Windows.Forms.Label
    Friend WithEvents pickVrstaTC As Syncfusion.Windows.Forms.ButtonAdv
    Friend WithEvents txtVrstaTC As BravoLor.cTextBox
    Friend WithEvents pickNamestitev As Syncfusion.Windows.Forms.ButtonAdv
    Friend WithEvents lblVrstaTC As System.Windows.Forms.Label
    Friend WithEvents lblNamestitev As System.Windows.Forms.Label
    Friend WithEvents txtNamestitev As BravoLor.cTextBox
    Friend WithEvents lblTempIzstop As System.Windows.Forms.Label
    Friend WithEvents pickTempIzstop As Syncfusion.Windows.Forms.ButtonAdv
    Friend WithEvents txtTempIzstop As BravoLor.cTextBox
    Friend WithEvents lblTempVira As System.Windows.Forms.Label
    Friend WithEvents txtTempVira As BravoLor.cTextBox
    Friend WithEvents pickTempVira As Syncfusion.Windows.Forms.ButtonAdv
    Friend WithEvents lblKarakteristika As System.Windows.Forms.Label
    Friend WithEvents lblDelovanjeTC As System.Windows.Forms.Label
    Friend WithEvents txtDelovanjeTC As BravoLor.cTextBox
    Friend WithEvents pickDelovanjeTC As Syncfusion.Windows.Forms.ButtonAdv
    Friend WithEvents pickKarakteristikaTC As Syncfusion.Windows.Forms.ButtonAdv
    Friend WithEvents cbKorekcija As System.Windows.Forms.CheckBox
    Friend WithEvents pnlBottom As System.Windows.Forms.Panel
    Friend WithEvents cbPrivzete As System.Windows.Forms.CheckBox
    Friend WithEvents gridInput As C1.Win.C1FlexGrid.C1FlexGrid

End Class
