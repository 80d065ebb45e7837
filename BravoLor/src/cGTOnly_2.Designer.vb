<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class cGTOnly_2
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(cGTOnly_2))
        Me.lblNacin = New System.Windows.Forms.Label
        Me.lblVrstaSSE = New System.Windows.Forms.Label
        Me.lblPovrsinaSSE = New System.Windows.Forms.Label
        Me.pickOgrevanjeH = New Syncfusion.Windows.Forms.ButtonAdv
        Me.pickVrstaSSE = New Syncfusion.Windows.Forms.ButtonAdv
        Me.lblEnota7 = New System.Windows.Forms.Label
        Me.pickNaklon = New Syncfusion.Windows.Forms.ButtonAdv
        Me.pickSmer = New Syncfusion.Windows.Forms.ButtonAdv
        Me.lblNaklon = New System.Windows.Forms.Label
        Me.lblSmer = New System.Windows.Forms.Label
        Me.cbPrivzete = New System.Windows.Forms.CheckBox
        Me.txtNaklon = New BravoLor.cTextBox
        Me.txtSmer = New BravoLor.cTextBox
        Me.txtPovrsinaSSE = New BravoLor.cTextBox
        Me.txtOgrevanjeH = New BravoLor.cTextBox
        Me.txtVrstaSSE = New BravoLor.cTextBox
        Me.gridInput = New C1.Win.C1FlexGrid.C1FlexGrid
        CType(Me.gridInput, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblNacin
        '
        Me.lblNacin.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblNacin.ForeColor = System.Drawing.Color.DimGray
        Me.lblNacin.Location = New System.Drawing.Point(2, 96)
        Me.lblNacin.Name = "lblNacin"
        Me.lblNacin.Size = New System.Drawing.Size(126, 16)
        Me.lblNacin.TabIndex = 114
        Me.lblNacin.Text = "Ogrevanje hranilnika"
        Me.lblNacin.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblVrstaSSE
        '
        Me.lblVrstaSSE.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblVrstaSSE.ForeColor = System.Drawing.Color.DimGray
        Me.lblVrstaSSE.Location = New System.Drawing.Point(8, 24)
        Me.lblVrstaSSE.Name = "lblVrstaSSE"
        Me.lblVrstaSSE.Size = New System.Drawing.Size(120, 16)
        Me.lblVrstaSSE.TabIndex = 108
        Me.lblVrstaSSE.Text = "Vrsta SSE"
        Me.lblVrstaSSE.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblPovrsinaSSE
        '
        Me.lblPovrsinaSSE.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblPovrsinaSSE.ForeColor = System.Drawing.Color.DimGray
        Me.lblPovrsinaSSE.Location = New System.Drawing.Point(7, 0)
        Me.lblPovrsinaSSE.Name = "lblPovrsinaSSE"
        Me.lblPovrsinaSSE.Size = New System.Drawing.Size(120, 16)
        Me.lblPovrsinaSSE.TabIndex = 107
        Me.lblPovrsinaSSE.Text = "Površina SSE"
        Me.lblPovrsinaSSE.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'pickOgrevanjeH
        '
        Me.pickOgrevanjeH.Appearance = Syncfusion.Windows.Forms.ButtonAppearance.Office2007
        Me.pickOgrevanjeH.BorderStyleAdv = Syncfusion.Windows.Forms.ButtonAdvBorderStyle.Control
        Me.pickOgrevanjeH.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.pickOgrevanjeH.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.pickOgrevanjeH.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.pickOgrevanjeH.Image = CType(resources.GetObject("pickOgrevanjeH.Image"), System.Drawing.Image)
        Me.pickOgrevanjeH.Location = New System.Drawing.Point(505, 94)
        Me.pickOgrevanjeH.Name = "pickOgrevanjeH"
        Me.pickOgrevanjeH.Size = New System.Drawing.Size(15, 15)
        Me.pickOgrevanjeH.TabIndex = 111
        Me.pickOgrevanjeH.UseVisualStyle = False
        Me.pickOgrevanjeH.Visible = False
        '
        'pickVrstaSSE
        '
        Me.pickVrstaSSE.Appearance = Syncfusion.Windows.Forms.ButtonAppearance.Office2007
        Me.pickVrstaSSE.BorderStyleAdv = Syncfusion.Windows.Forms.ButtonAdvBorderStyle.Control
        Me.pickVrstaSSE.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.pickVrstaSSE.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.pickVrstaSSE.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.pickVrstaSSE.Image = CType(resources.GetObject("pickVrstaSSE.Image"), System.Drawing.Image)
        Me.pickVrstaSSE.Location = New System.Drawing.Point(505, 22)
        Me.pickVrstaSSE.Name = "pickVrstaSSE"
        Me.pickVrstaSSE.Size = New System.Drawing.Size(15, 15)
        Me.pickVrstaSSE.TabIndex = 109
        Me.pickVrstaSSE.UseVisualStyle = False
        Me.pickVrstaSSE.Visible = False
        '
        'lblEnota7
        '
        Me.lblEnota7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblEnota7.ForeColor = System.Drawing.Color.DimGray
        Me.lblEnota7.Location = New System.Drawing.Point(212, 0)
        Me.lblEnota7.Name = "lblEnota7"
        Me.lblEnota7.Size = New System.Drawing.Size(24, 16)
        Me.lblEnota7.TabIndex = 121
        Me.lblEnota7.Text = "m²"
        '
        'pickNaklon
        '
        Me.pickNaklon.Appearance = Syncfusion.Windows.Forms.ButtonAppearance.Office2007
        Me.pickNaklon.BorderStyleAdv = Syncfusion.Windows.Forms.ButtonAdvBorderStyle.Control
        Me.pickNaklon.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.pickNaklon.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Silver
        Me.pickNaklon.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.pickNaklon.Image = CType(resources.GetObject("pickNaklon.Image"), System.Drawing.Image)
        Me.pickNaklon.Location = New System.Drawing.Point(201, 70)
        Me.pickNaklon.Name = "pickNaklon"
        Me.pickNaklon.Size = New System.Drawing.Size(15, 15)
        Me.pickNaklon.TabIndex = 123
        Me.pickNaklon.Visible = False
        '
        'pickSmer
        '
        Me.pickSmer.Appearance = Syncfusion.Windows.Forms.ButtonAppearance.Office2007
        Me.pickSmer.BorderStyleAdv = Syncfusion.Windows.Forms.ButtonAdvBorderStyle.Control
        Me.pickSmer.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.pickSmer.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Silver
        Me.pickSmer.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.pickSmer.Image = CType(resources.GetObject("pickSmer.Image"), System.Drawing.Image)
        Me.pickSmer.Location = New System.Drawing.Point(201, 46)
        Me.pickSmer.Name = "pickSmer"
        Me.pickSmer.Size = New System.Drawing.Size(15, 15)
        Me.pickSmer.TabIndex = 122
        Me.pickSmer.Visible = False
        '
        'lblNaklon
        '
        Me.lblNaklon.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNaklon.ForeColor = System.Drawing.Color.DimGray
        Me.lblNaklon.Location = New System.Drawing.Point(5, 72)
        Me.lblNaklon.Name = "lblNaklon"
        Me.lblNaklon.Size = New System.Drawing.Size(120, 16)
        Me.lblNaklon.TabIndex = 127
        Me.lblNaklon.Text = "Naklon"
        Me.lblNaklon.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSmer
        '
        Me.lblSmer.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSmer.ForeColor = System.Drawing.Color.DimGray
        Me.lblSmer.Location = New System.Drawing.Point(8, 48)
        Me.lblSmer.Name = "lblSmer"
        Me.lblSmer.Size = New System.Drawing.Size(120, 16)
        Me.lblSmer.TabIndex = 126
        Me.lblSmer.Text = "Smer"
        Me.lblSmer.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbPrivzete
        '
        Me.cbPrivzete.AutoSize = True
        Me.cbPrivzete.BackColor = System.Drawing.Color.Transparent
        Me.cbPrivzete.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cbPrivzete.Location = New System.Drawing.Point(364, 133)
        Me.cbPrivzete.Name = "cbPrivzete"
        Me.cbPrivzete.Size = New System.Drawing.Size(166, 17)
        Me.cbPrivzete.TabIndex = 128
        Me.cbPrivzete.Text = "Privzete vrednosti po projektu"
        Me.cbPrivzete.UseVisualStyleBackColor = False
        '
        'txtNaklon
        '
        Me.txtNaklon.BackColor = System.Drawing.SystemColors.Window
        Me.txtNaklon.CheckInput = True
        Me.txtNaklon.Enabled = False
        Me.txtNaklon.ErrorMessage = "Naklon je obvezno vnosno polje"
        Me.txtNaklon.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtNaklon.InputFormat = BravoLor.cTextBox.eInputFormat.SteviloZDecimalko
        Me.txtNaklon.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtNaklon.Location = New System.Drawing.Point(136, 72)
        Me.txtNaklon.MaxLength = 32767
        Me.txtNaklon.MyBackColor = System.Drawing.Color.White
        Me.txtNaklon.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNaklon.MyReadOnly = True
        Me.txtNaklon.MyText = ""
        Me.txtNaklon.Name = "txtNaklon"
        Me.txtNaklon.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtNaklon.SelectOnEnter = False
        Me.txtNaklon.Size = New System.Drawing.Size(80, 16)
        Me.txtNaklon.TabIndex = 125
        Me.txtNaklon.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'txtSmer
        '
        Me.txtSmer.BackColor = System.Drawing.SystemColors.Window
        Me.txtSmer.CheckInput = True
        Me.txtSmer.Enabled = False
        Me.txtSmer.ErrorMessage = "Smer je obvezno vnosno polje"
        Me.txtSmer.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtSmer.InputFormat = BravoLor.cTextBox.eInputFormat.Niz
        Me.txtSmer.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtSmer.Location = New System.Drawing.Point(136, 48)
        Me.txtSmer.MaxLength = 32767
        Me.txtSmer.MyBackColor = System.Drawing.Color.White
        Me.txtSmer.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSmer.MyReadOnly = True
        Me.txtSmer.MyText = ""
        Me.txtSmer.Name = "txtSmer"
        Me.txtSmer.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSmer.SelectOnEnter = False
        Me.txtSmer.Size = New System.Drawing.Size(80, 16)
        Me.txtSmer.TabIndex = 124
        Me.txtSmer.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'txtPovrsinaSSE
        '
        Me.txtPovrsinaSSE.BackColor = System.Drawing.SystemColors.Window
        Me.txtPovrsinaSSE.CheckInput = True
        Me.txtPovrsinaSSE.Enabled = False
        Me.txtPovrsinaSSE.ErrorMessage = ""
        Me.txtPovrsinaSSE.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtPovrsinaSSE.InputFormat = BravoLor.cTextBox.eInputFormat.SteviloZDecimalko
        Me.txtPovrsinaSSE.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtPovrsinaSSE.Location = New System.Drawing.Point(136, 0)
        Me.txtPovrsinaSSE.MaxLength = 50
        Me.txtPovrsinaSSE.MyBackColor = System.Drawing.Color.White
        Me.txtPovrsinaSSE.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPovrsinaSSE.MyReadOnly = False
        Me.txtPovrsinaSSE.MyText = ""
        Me.txtPovrsinaSSE.Name = "txtPovrsinaSSE"
        Me.txtPovrsinaSSE.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtPovrsinaSSE.SelectOnEnter = False
        Me.txtPovrsinaSSE.Size = New System.Drawing.Size(70, 16)
        Me.txtPovrsinaSSE.TabIndex = 120
        Me.txtPovrsinaSSE.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'txtOgrevanjeH
        '
        Me.txtOgrevanjeH.BackColor = System.Drawing.SystemColors.Window
        Me.txtOgrevanjeH.CheckInput = True
        Me.txtOgrevanjeH.Enabled = False
        Me.txtOgrevanjeH.ErrorMessage = "Cona je obvezno vnosno polje"
        Me.txtOgrevanjeH.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtOgrevanjeH.InputFormat = BravoLor.cTextBox.eInputFormat.Niz
        Me.txtOgrevanjeH.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtOgrevanjeH.Location = New System.Drawing.Point(136, 96)
        Me.txtOgrevanjeH.MaxLength = 50
        Me.txtOgrevanjeH.MyBackColor = System.Drawing.Color.White
        Me.txtOgrevanjeH.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtOgrevanjeH.MyReadOnly = True
        Me.txtOgrevanjeH.MyText = ""
        Me.txtOgrevanjeH.Name = "txtOgrevanjeH"
        Me.txtOgrevanjeH.SelectOnEnter = False
        Me.txtOgrevanjeH.Size = New System.Drawing.Size(384, 16)
        Me.txtOgrevanjeH.TabIndex = 110
        Me.txtOgrevanjeH.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'txtVrstaSSE
        '
        Me.txtVrstaSSE.BackColor = System.Drawing.SystemColors.Window
        Me.txtVrstaSSE.CheckInput = True
        Me.txtVrstaSSE.Enabled = False
        Me.txtVrstaSSE.ErrorMessage = "Naziv je obvezno vnosno polje"
        Me.txtVrstaSSE.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtVrstaSSE.InputFormat = BravoLor.cTextBox.eInputFormat.Niz
        Me.txtVrstaSSE.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtVrstaSSE.Location = New System.Drawing.Point(136, 24)
        Me.txtVrstaSSE.MaxLength = 50
        Me.txtVrstaSSE.MyBackColor = System.Drawing.Color.White
        Me.txtVrstaSSE.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtVrstaSSE.MyReadOnly = False
        Me.txtVrstaSSE.MyText = ""
        Me.txtVrstaSSE.Name = "txtVrstaSSE"
        Me.txtVrstaSSE.SelectOnEnter = False
        Me.txtVrstaSSE.Size = New System.Drawing.Size(384, 16)
        Me.txtVrstaSSE.TabIndex = 106
        Me.txtVrstaSSE.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'gridInput
        '
        Me.gridInput.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None
        Me.gridInput.AllowResizing = C1.Win.C1FlexGrid.AllowResizingEnum.None
        Me.gridInput.AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None
        Me.gridInput.BackColor = System.Drawing.Color.White
        Me.gridInput.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.None
        Me.gridInput.ColumnInfo = resources.GetString("gridInput.ColumnInfo")
        Me.gridInput.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.gridInput.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.gridInput.ForeColor = System.Drawing.Color.Black
        Me.gridInput.HighLight = C1.Win.C1FlexGrid.HighLightEnum.Never
        Me.gridInput.Location = New System.Drawing.Point(8, 156)
        Me.gridInput.Name = "gridInput"
        Me.gridInput.Rows.Count = 3
        Me.gridInput.Rows.DefaultSize = 20
        Me.gridInput.Rows.MaxSize = 30
        Me.gridInput.Rows.MinSize = 24
        Me.gridInput.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.gridInput.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Cell
        Me.gridInput.ShowButtons = C1.Win.C1FlexGrid.ShowButtonsEnum.WhenEditing
        Me.gridInput.ShowSortPosition = C1.Win.C1FlexGrid.ShowSortPositionEnum.None
        Me.gridInput.Size = New System.Drawing.Size(528, 224)
        Me.gridInput.StyleInfo = resources.GetString("gridInput.StyleInfo")
        Me.gridInput.TabIndex = 112
        '
        'cGTOnly_2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.cbPrivzete)
        Me.Controls.Add(Me.pickNaklon)
        Me.Controls.Add(Me.pickSmer)
        Me.Controls.Add(Me.txtNaklon)
        Me.Controls.Add(Me.lblNaklon)
        Me.Controls.Add(Me.txtSmer)
        Me.Controls.Add(Me.lblSmer)
        Me.Controls.Add(Me.lblEnota7)
        Me.Controls.Add(Me.txtPovrsinaSSE)
        Me.Controls.Add(Me.lblNacin)
        Me.Controls.Add(Me.gridInput)
        Me.Controls.Add(Me.pickOgrevanjeH)
        Me.Controls.Add(Me.txtOgrevanjeH)
        Me.Controls.Add(Me.pickVrstaSSE)
        Me.Controls.Add(Me.lblVrstaSSE)
        Me.Controls.Add(Me.lblPovrsinaSSE)
        Me.Controls.Add(Me.txtVrstaSSE)
        Me.Name = "cGTOnly_2"
        Me.Padding = New System.Windows.Forms.Padding(8, 0, 8, 0)
        Me.Size = New System.Drawing.Size(544, 380)
        CType(Me.gridInput, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblNacin As System.Windows.Forms.Label
    Friend WithEvents pickOgrevanjeH As Syncfusion.Windows.Forms.ButtonAdv
    Friend WithEvents txtOgrevanjeH As BravoLor.cTextBox
    Friend WithEvents pickVrstaSSE As Syncfusion.Windows.Forms.ButtonAdv
    Friend WithEvents lblVrstaSSE As System.Windows.Forms.Label
    Friend WithEvents lblPovrsinaSSE As System.Windows.Forms.Label
    Friend WithEvents txtVrstaSSE As BravoLor.cTextBox
    Friend WithEvents txtPovrsinaSSE As BravoLor.cTextBox
    Friend WithEvents lblEnota7 As System.Windows.Forms.Label
    Friend WithEvents pickNaklon As Syncfusion.Windows.Forms.ButtonAdv
    Friend WithEvents pickSmer As Syncfusion.Windows.Forms.ButtonAdv
    Friend WithEvents txtNaklon As BravoLor.cTextBox
    Friend WithEvents lblNaklon As System.Windows.Forms.Label
    Friend WithEvents txtSmer As BravoLor.cTextBox
    Friend WithEvents lblSmer As System.Windows.Forms.Label
    Friend WithEvents cbPrivzete As System.Windows.Forms.CheckBox
    Friend WithEvents gridInput As C1.Win.C1FlexGrid.C1FlexGrid
End Class
