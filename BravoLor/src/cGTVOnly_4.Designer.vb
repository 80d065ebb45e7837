<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class cGTVOnly_4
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(cGTVOnly_4))
        Me.lblRazredIzolacijeTP = New System.Windows.Forms.Label
        Me.lblVrstaTP = New System.Windows.Forms.Label
        Me.lblNamestitev = New System.Windows.Forms.Label
        Me.pickRazredIzolacijeTP = New Syncfusion.Windows.Forms.ButtonAdv
        Me.pickVrstaTP = New Syncfusion.Windows.Forms.ButtonAdv
        Me.pickNamestitev = New Syncfusion.Windows.Forms.ButtonAdv
        Me.lblNacinOgrevanjaTP = New System.Windows.Forms.Label
        Me.pickNacinOgrevanjaTP = New Syncfusion.Windows.Forms.ButtonAdv
        Me.cbPrivzete = New System.Windows.Forms.CheckBox
        Me.txtNacinOgrevanjaTP = New cTextBox
        Me.txtRazredIzolacijeTP = New cTextBox
        Me.txtVrstaTP = New cTextBox
        Me.txtNamestitev = New cTextBox
        Me.gridInput = New C1.Win.C1FlexGrid.C1FlexGrid
        CType(Me.gridInput, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblRazredIzolacijeTP
        '
        Me.lblRazredIzolacijeTP.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblRazredIzolacijeTP.ForeColor = System.Drawing.Color.DimGray
        Me.lblRazredIzolacijeTP.Location = New System.Drawing.Point(2, 48)
        Me.lblRazredIzolacijeTP.Name = "lblRazredIzolacijeTP"
        Me.lblRazredIzolacijeTP.Size = New System.Drawing.Size(176, 16)
        Me.lblRazredIzolacijeTP.TabIndex = 114
        Me.lblRazredIzolacijeTP.Text = "Razred izolacije komponent"
        Me.lblRazredIzolacijeTP.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblVrstaTP
        '
        Me.lblVrstaTP.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblVrstaTP.ForeColor = System.Drawing.Color.DimGray
        Me.lblVrstaTP.Location = New System.Drawing.Point(13, 22)
        Me.lblVrstaTP.Name = "lblVrstaTP"
        Me.lblVrstaTP.Size = New System.Drawing.Size(135, 16)
        Me.lblVrstaTP.TabIndex = 108
        Me.lblVrstaTP.Text = "Vrsta toplotne postaje"
        Me.lblVrstaTP.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblNamestitev
        '
        Me.lblNamestitev.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblNamestitev.ForeColor = System.Drawing.Color.DimGray
        Me.lblNamestitev.Location = New System.Drawing.Point(11, 0)
        Me.lblNamestitev.Name = "lblNamestitev"
        Me.lblNamestitev.Size = New System.Drawing.Size(190, 16)
        Me.lblNamestitev.TabIndex = 107
        Me.lblNamestitev.Text = "Namestitev generatorja toplote"
        Me.lblNamestitev.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'pickRazredIzolacijeTP
        '
        Me.pickRazredIzolacijeTP.Appearance = Syncfusion.Windows.Forms.ButtonAppearance.Metro
        Me.pickRazredIzolacijeTP.BorderStyleAdv = Syncfusion.Windows.Forms.ButtonAdvBorderStyle.Metro
        Me.pickRazredIzolacijeTP.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.pickRazredIzolacijeTP.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.pickRazredIzolacijeTP.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.pickRazredIzolacijeTP.Image = CType(resources.GetObject("pickRazredIzolacijeTP.Image"), System.Drawing.Image)
        Me.pickRazredIzolacijeTP.Location = New System.Drawing.Point(505, 46)
        Me.pickRazredIzolacijeTP.Name = "pickRazredIzolacijeTP"
        Me.pickRazredIzolacijeTP.Size = New System.Drawing.Size(15, 15)
        Me.pickRazredIzolacijeTP.TabIndex = 116
        Me.pickRazredIzolacijeTP.UseVisualStyle = False
        Me.pickRazredIzolacijeTP.Visible = False
        '
        'pickVrstaTP
        '
        Me.pickVrstaTP.Appearance = Syncfusion.Windows.Forms.ButtonAppearance.Metro
        Me.pickVrstaTP.BorderStyleAdv = Syncfusion.Windows.Forms.ButtonAdvBorderStyle.Metro
        Me.pickVrstaTP.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.pickVrstaTP.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.pickVrstaTP.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.pickVrstaTP.Image = CType(resources.GetObject("pickVrstaTP.Image"), System.Drawing.Image)
        Me.pickVrstaTP.Location = New System.Drawing.Point(505, 22)
        Me.pickVrstaTP.Name = "pickVrstaTP"
        Me.pickVrstaTP.Size = New System.Drawing.Size(15, 15)
        Me.pickVrstaTP.TabIndex = 111
        Me.pickVrstaTP.UseVisualStyle = False
        Me.pickVrstaTP.Visible = False
        '
        'pickNamestitev
        '
        Me.pickNamestitev.Appearance = Syncfusion.Windows.Forms.ButtonAppearance.Metro
        Me.pickNamestitev.BorderStyleAdv = Syncfusion.Windows.Forms.ButtonAdvBorderStyle.Metro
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
        'lblNacinOgrevanjaTP
        '
        Me.lblNacinOgrevanjaTP.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblNacinOgrevanjaTP.ForeColor = System.Drawing.Color.DimGray
        Me.lblNacinOgrevanjaTP.Location = New System.Drawing.Point(6, 72)
        Me.lblNacinOgrevanjaTP.Name = "lblNacinOgrevanjaTP"
        Me.lblNacinOgrevanjaTP.Size = New System.Drawing.Size(162, 16)
        Me.lblNacinOgrevanjaTP.TabIndex = 117
        Me.lblNacinOgrevanjaTP.Text = "Način ogrevanja hranilnika"
        Me.lblNacinOgrevanjaTP.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'pickNacinOgrevanjaTP
        '
        Me.pickNacinOgrevanjaTP.Appearance = Syncfusion.Windows.Forms.ButtonAppearance.Metro
        Me.pickNacinOgrevanjaTP.BorderStyleAdv = Syncfusion.Windows.Forms.ButtonAdvBorderStyle.Metro
        Me.pickNacinOgrevanjaTP.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.pickNacinOgrevanjaTP.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Silver
        Me.pickNacinOgrevanjaTP.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.pickNacinOgrevanjaTP.Image = CType(resources.GetObject("pickNacinOgrevanjaTP.Image"), System.Drawing.Image)
        Me.pickNacinOgrevanjaTP.Location = New System.Drawing.Point(505, 72)
        Me.pickNacinOgrevanjaTP.Name = "pickNacinOgrevanjaTP"
        Me.pickNacinOgrevanjaTP.Size = New System.Drawing.Size(15, 15)
        Me.pickNacinOgrevanjaTP.TabIndex = 125
        Me.pickNacinOgrevanjaTP.Visible = False
        '
        'cbPrivzete
        '
        Me.cbPrivzete.AutoSize = True
        Me.cbPrivzete.BackColor = System.Drawing.Color.Transparent
        Me.cbPrivzete.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cbPrivzete.Location = New System.Drawing.Point(255, 107)
        Me.cbPrivzete.Name = "cbPrivzete"
        Me.cbPrivzete.Size = New System.Drawing.Size(273, 17)
        Me.cbPrivzete.TabIndex = 127
        Me.cbPrivzete.Text = "Privzete vrednosti glede na nazivno moč po projektu"
        Me.cbPrivzete.UseVisualStyleBackColor = False
        '
        'txtNacinOgrevanjaTP
        '
        Me.txtNacinOgrevanjaTP.BackColor = System.Drawing.SystemColors.Window
        Me.txtNacinOgrevanjaTP.CheckInput = True
        Me.txtNacinOgrevanjaTP.Enabled = False
        Me.txtNacinOgrevanjaTP.ErrorMessage = "Smer je obvezno vnosno polje"
        Me.txtNacinOgrevanjaTP.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtNacinOgrevanjaTP.InputFormat = cTextBox.eInputFormat.Niz
        Me.txtNacinOgrevanjaTP.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtNacinOgrevanjaTP.Location = New System.Drawing.Point(184, 72)
        Me.txtNacinOgrevanjaTP.MaxLength = 32767
        Me.txtNacinOgrevanjaTP.MyBackColor = System.Drawing.Color.White
        Me.txtNacinOgrevanjaTP.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNacinOgrevanjaTP.MyReadOnly = True
        Me.txtNacinOgrevanjaTP.MyText = ""
        Me.txtNacinOgrevanjaTP.Name = "txtNacinOgrevanjaTP"
        Me.txtNacinOgrevanjaTP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtNacinOgrevanjaTP.SelectOnEnter = False
        Me.txtNacinOgrevanjaTP.Size = New System.Drawing.Size(336, 16)
        Me.txtNacinOgrevanjaTP.TabIndex = 126
        Me.txtNacinOgrevanjaTP.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'txtRazredIzolacijeTP
        '
        Me.txtRazredIzolacijeTP.BackColor = System.Drawing.SystemColors.Window
        Me.txtRazredIzolacijeTP.CheckInput = True
        Me.txtRazredIzolacijeTP.Enabled = False
        Me.txtRazredIzolacijeTP.ErrorMessage = "Cona je obvezno vnosno polje"
        Me.txtRazredIzolacijeTP.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtRazredIzolacijeTP.InputFormat = cTextBox.eInputFormat.Niz
        Me.txtRazredIzolacijeTP.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtRazredIzolacijeTP.Location = New System.Drawing.Point(184, 48)
        Me.txtRazredIzolacijeTP.MaxLength = 50
        Me.txtRazredIzolacijeTP.MyBackColor = System.Drawing.Color.White
        Me.txtRazredIzolacijeTP.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtRazredIzolacijeTP.MyReadOnly = True
        Me.txtRazredIzolacijeTP.MyText = ""
        Me.txtRazredIzolacijeTP.Name = "txtRazredIzolacijeTP"
        Me.txtRazredIzolacijeTP.SelectOnEnter = False
        Me.txtRazredIzolacijeTP.Size = New System.Drawing.Size(336, 16)
        Me.txtRazredIzolacijeTP.TabIndex = 115
        Me.txtRazredIzolacijeTP.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'txtVrstaTP
        '
        Me.txtVrstaTP.BackColor = System.Drawing.SystemColors.Window
        Me.txtVrstaTP.CheckInput = True
        Me.txtVrstaTP.Enabled = False
        Me.txtVrstaTP.ErrorMessage = "Cona je obvezno vnosno polje"
        Me.txtVrstaTP.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtVrstaTP.InputFormat = cTextBox.eInputFormat.Niz
        Me.txtVrstaTP.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtVrstaTP.Location = New System.Drawing.Point(149, 24)
        Me.txtVrstaTP.MaxLength = 50
        Me.txtVrstaTP.MyBackColor = System.Drawing.Color.White
        Me.txtVrstaTP.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtVrstaTP.MyReadOnly = True
        Me.txtVrstaTP.MyText = ""
        Me.txtVrstaTP.Name = "txtVrstaTP"
        Me.txtVrstaTP.SelectOnEnter = False
        Me.txtVrstaTP.Size = New System.Drawing.Size(371, 16)
        Me.txtVrstaTP.TabIndex = 110
        Me.txtVrstaTP.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'txtNamestitev
        '
        Me.txtNamestitev.BackColor = System.Drawing.SystemColors.Window
        Me.txtNamestitev.CheckInput = True
        Me.txtNamestitev.Enabled = False
        Me.txtNamestitev.ErrorMessage = "Naziv je obvezno vnosno polje"
        Me.txtNamestitev.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtNamestitev.InputFormat = cTextBox.eInputFormat.Niz
        Me.txtNamestitev.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtNamestitev.Location = New System.Drawing.Point(207, 0)
        Me.txtNamestitev.MaxLength = 50
        Me.txtNamestitev.MyBackColor = System.Drawing.Color.White
        Me.txtNamestitev.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNamestitev.MyReadOnly = False
        Me.txtNamestitev.MyText = ""
        Me.txtNamestitev.Name = "txtNamestitev"
        Me.txtNamestitev.SelectOnEnter = False
        Me.txtNamestitev.Size = New System.Drawing.Size(313, 16)
        Me.txtNamestitev.TabIndex = 106
        Me.txtNamestitev.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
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
        Me.gridInput.Location = New System.Drawing.Point(8, 130)
        Me.gridInput.Name = "gridInput"
        Me.gridInput.Rows.Count = 3
        Me.gridInput.Rows.DefaultSize = 20
        Me.gridInput.Rows.MaxSize = 30
        Me.gridInput.Rows.MinSize = 24
        Me.gridInput.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.gridInput.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Cell
        Me.gridInput.ShowButtons = C1.Win.C1FlexGrid.ShowButtonsEnum.Always
        Me.gridInput.ShowSortPosition = C1.Win.C1FlexGrid.ShowSortPositionEnum.None
        Me.gridInput.Size = New System.Drawing.Size(528, 250)
        Me.gridInput.StyleInfo = resources.GetString("gridInput.StyleInfo")
        Me.gridInput.TabIndex = 112
        '
        'cGTVOnly_4
        '
        Me.Controls.Add(Me.cbPrivzete)
        Me.Controls.Add(Me.pickNacinOgrevanjaTP)
        Me.Controls.Add(Me.txtNacinOgrevanjaTP)
        Me.Controls.Add(Me.lblNacinOgrevanjaTP)
        Me.Controls.Add(Me.pickRazredIzolacijeTP)
        Me.Controls.Add(Me.txtRazredIzolacijeTP)
        Me.Controls.Add(Me.lblRazredIzolacijeTP)
        Me.Controls.Add(Me.gridInput)
        Me.Controls.Add(Me.pickVrstaTP)
        Me.Controls.Add(Me.txtVrstaTP)
        Me.Controls.Add(Me.pickNamestitev)
        Me.Controls.Add(Me.lblVrstaTP)
        Me.Controls.Add(Me.lblNamestitev)
        Me.Controls.Add(Me.txtNamestitev)
        Me.Name = "cGTVOnly_4"
        Me.Padding = New System.Windows.Forms.Padding(8, 0, 8, 0)
        Me.Size = New System.Drawing.Size(544, 380)
        CType(Me.gridInput, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pickRazredIzolacijeTP As Syncfusion.Windows.Forms.ButtonAdv
    Friend WithEvents txtRazredIzolacijeTP As cTextBox
    Friend WithEvents lblRazredIzolacijeTP As System.Windows.Forms.Label
    Friend WithEvents pickVrstaTP As Syncfusion.Windows.Forms.ButtonAdv
    Friend WithEvents txtVrstaTP As cTextBox
    Friend WithEvents pickNamestitev As Syncfusion.Windows.Forms.ButtonAdv
    Friend WithEvents lblVrstaTP As System.Windows.Forms.Label
    Friend WithEvents lblNamestitev As System.Windows.Forms.Label
    Friend WithEvents txtNamestitev As cTextBox
    Friend WithEvents lblNacinOgrevanjaTP As System.Windows.Forms.Label
    Friend WithEvents pickNacinOgrevanjaTP As Syncfusion.Windows.Forms.ButtonAdv
    Friend WithEvents txtNacinOgrevanjaTP As cTextBox
    Friend WithEvents cbPrivzete As System.Windows.Forms.CheckBox
    Friend WithEvents gridInput As C1.Win.C1FlexGrid.C1FlexGrid
End Class
