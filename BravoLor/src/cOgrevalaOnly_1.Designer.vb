<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class cOgrevalaOnly_1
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(cOgrevalaOnly_1))
        Me.lblVrstaVentilatorja = New System.Windows.Forms.Label()
        Me.lblRegulacija = New System.Windows.Forms.Label()
        Me.lblVrsta = New System.Windows.Forms.Label()
        Me.lblNacinVgradnje = New System.Windows.Forms.Label()
        Me.pickNacinVgradnje = New Syncfusion.Windows.Forms.ButtonAdv()
        Me.pickRegulacija = New Syncfusion.Windows.Forms.ButtonAdv()
        Me.pickVrstaRegulatorja = New Syncfusion.Windows.Forms.ButtonAdv()
        Me.pickVrstaVentilatorja = New Syncfusion.Windows.Forms.ButtonAdv()
        Me.txtNacinVgradnje = New BravoLor.cTextBox()
        Me.txtRegulacija = New BravoLor.cTextBox()
        Me.txtVrstaRegulatorja = New BravoLor.cTextBox()
        Me.txtVrstaVentilatorja = New BravoLor.cTextBox()
        Me.gridInput = New C1.Win.C1FlexGrid.C1FlexGrid()
        CType(Me.gridInput, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblVrstaVentilatorja
        '
        Me.lblVrstaVentilatorja.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblVrstaVentilatorja.ForeColor = System.Drawing.Color.DimGray
        Me.lblVrstaVentilatorja.Location = New System.Drawing.Point(7, 28)
        Me.lblVrstaVentilatorja.Name = "lblVrstaVentilatorja"
        Me.lblVrstaVentilatorja.Size = New System.Drawing.Size(160, 16)
        Me.lblVrstaVentilatorja.TabIndex = 65
        Me.lblVrstaVentilatorja.Text = "Vrsta ventilatorja"
        Me.lblVrstaVentilatorja.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblRegulacija
        '
        Me.lblRegulacija.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblRegulacija.ForeColor = System.Drawing.Color.DimGray
        Me.lblRegulacija.Location = New System.Drawing.Point(7, 52)
        Me.lblRegulacija.Name = "lblRegulacija"
        Me.lblRegulacija.Size = New System.Drawing.Size(160, 16)
        Me.lblRegulacija.TabIndex = 66
        Me.lblRegulacija.Text = "Regulacija  temp. prostora"
        Me.lblRegulacija.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblVrsta
        '
        Me.lblVrsta.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblVrsta.ForeColor = System.Drawing.Color.DimGray
        Me.lblVrsta.Location = New System.Drawing.Point(7, 4)
        Me.lblVrsta.Name = "lblVrsta"
        Me.lblVrsta.Size = New System.Drawing.Size(160, 16)
        Me.lblVrsta.TabIndex = 80
        Me.lblVrsta.Text = "Vrsta regulatorja"
        Me.lblVrsta.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblNacinVgradnje
        '
        Me.lblNacinVgradnje.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblNacinVgradnje.ForeColor = System.Drawing.Color.DimGray
        Me.lblNacinVgradnje.Location = New System.Drawing.Point(7, 78)
        Me.lblNacinVgradnje.Name = "lblNacinVgradnje"
        Me.lblNacinVgradnje.Size = New System.Drawing.Size(160, 16)
        Me.lblNacinVgradnje.TabIndex = 107
        Me.lblNacinVgradnje.Text = "Način vgradnje ogreval"
        Me.lblNacinVgradnje.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'pickNacinVgradnje
        '
        Me.pickNacinVgradnje.Appearance = Syncfusion.Windows.Forms.ButtonAppearance.Office2007
        Me.pickNacinVgradnje.BorderStyleAdv = Syncfusion.Windows.Forms.ButtonAdvBorderStyle.O2K7Custom
        Me.pickNacinVgradnje.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.pickNacinVgradnje.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.pickNacinVgradnje.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.pickNacinVgradnje.Image = CType(resources.GetObject("pickNacinVgradnje.Image"), System.Drawing.Image)
        Me.pickNacinVgradnje.Location = New System.Drawing.Point(505, 76)
        Me.pickNacinVgradnje.Name = "pickNacinVgradnje"
        Me.pickNacinVgradnje.Size = New System.Drawing.Size(15, 15)
        Me.pickNacinVgradnje.TabIndex = 109
        Me.pickNacinVgradnje.UseVisualStyle = False
        Me.pickNacinVgradnje.Visible = False
        '
        'pickRegulacija
        '
        Me.pickRegulacija.Appearance = Syncfusion.Windows.Forms.ButtonAppearance.Office2007
        Me.pickRegulacija.BorderStyleAdv = Syncfusion.Windows.Forms.ButtonAdvBorderStyle.O2K7Custom
        Me.pickRegulacija.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.pickRegulacija.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.pickRegulacija.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.pickRegulacija.Image = CType(resources.GetObject("pickRegulacija.Image"), System.Drawing.Image)
        Me.pickRegulacija.Location = New System.Drawing.Point(505, 50)
        Me.pickRegulacija.Name = "pickRegulacija"
        Me.pickRegulacija.Size = New System.Drawing.Size(15, 15)
        Me.pickRegulacija.TabIndex = 84
        Me.pickRegulacija.UseVisualStyle = False
        Me.pickRegulacija.Visible = False
        '
        'pickVrstaRegulatorja
        '
        Me.pickVrstaRegulatorja.Appearance = Syncfusion.Windows.Forms.ButtonAppearance.Office2007
        Me.pickVrstaRegulatorja.BorderStyleAdv = Syncfusion.Windows.Forms.ButtonAdvBorderStyle.O2K7Custom
        Me.pickVrstaRegulatorja.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.pickVrstaRegulatorja.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.pickVrstaRegulatorja.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.pickVrstaRegulatorja.Image = CType(resources.GetObject("pickVrstaRegulatorja.Image"), System.Drawing.Image)
        Me.pickVrstaRegulatorja.Location = New System.Drawing.Point(505, 2)
        Me.pickVrstaRegulatorja.Name = "pickVrstaRegulatorja"
        Me.pickVrstaRegulatorja.Size = New System.Drawing.Size(15, 15)
        Me.pickVrstaRegulatorja.TabIndex = 82
        Me.pickVrstaRegulatorja.UseVisualStyle = False
        Me.pickVrstaRegulatorja.Visible = False
        '
        'pickVrstaVentilatorja
        '
        Me.pickVrstaVentilatorja.Appearance = Syncfusion.Windows.Forms.ButtonAppearance.Office2007
        Me.pickVrstaVentilatorja.BorderStyleAdv = Syncfusion.Windows.Forms.ButtonAdvBorderStyle.O2K7Custom
        Me.pickVrstaVentilatorja.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.pickVrstaVentilatorja.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.pickVrstaVentilatorja.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.pickVrstaVentilatorja.Image = CType(resources.GetObject("pickVrstaVentilatorja.Image"), System.Drawing.Image)
        Me.pickVrstaVentilatorja.Location = New System.Drawing.Point(505, 26)
        Me.pickVrstaVentilatorja.Name = "pickVrstaVentilatorja"
        Me.pickVrstaVentilatorja.Size = New System.Drawing.Size(15, 15)
        Me.pickVrstaVentilatorja.TabIndex = 71
        Me.pickVrstaVentilatorja.UseVisualStyle = False
        Me.pickVrstaVentilatorja.Visible = False
        '
        'txtNacinVgradnje
        '
        Me.txtNacinVgradnje.BackColor = System.Drawing.SystemColors.Window
        Me.txtNacinVgradnje.CheckInput = True
        Me.txtNacinVgradnje.Enabled = False
        Me.txtNacinVgradnje.ErrorMessage = ""
        Me.txtNacinVgradnje.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtNacinVgradnje.InputFormat = BravoLor.cTextBox.eInputFormat.Niz
        Me.txtNacinVgradnje.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtNacinVgradnje.Location = New System.Drawing.Point(172, 78)
        Me.txtNacinVgradnje.MaxLength = 50
        Me.txtNacinVgradnje.MyBackColor = System.Drawing.Color.White
        Me.txtNacinVgradnje.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNacinVgradnje.MyReadOnly = True
        Me.txtNacinVgradnje.MyText = ""
        Me.txtNacinVgradnje.Name = "txtNacinVgradnje"
        Me.txtNacinVgradnje.SelectOnEnter = False
        Me.txtNacinVgradnje.Size = New System.Drawing.Size(344, 16)
        Me.txtNacinVgradnje.TabIndex = 108
        Me.txtNacinVgradnje.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'txtRegulacija
        '
        Me.txtRegulacija.BackColor = System.Drawing.SystemColors.Window
        Me.txtRegulacija.CheckInput = True
        Me.txtRegulacija.Enabled = False
        Me.txtRegulacija.ErrorMessage = ""
        Me.txtRegulacija.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtRegulacija.InputFormat = BravoLor.cTextBox.eInputFormat.Niz
        Me.txtRegulacija.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtRegulacija.Location = New System.Drawing.Point(172, 52)
        Me.txtRegulacija.MaxLength = 50
        Me.txtRegulacija.MyBackColor = System.Drawing.Color.White
        Me.txtRegulacija.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtRegulacija.MyReadOnly = True
        Me.txtRegulacija.MyText = ""
        Me.txtRegulacija.Name = "txtRegulacija"
        Me.txtRegulacija.SelectOnEnter = False
        Me.txtRegulacija.Size = New System.Drawing.Size(344, 16)
        Me.txtRegulacija.TabIndex = 83
        Me.txtRegulacija.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'txtVrstaRegulatorja
        '
        Me.txtVrstaRegulatorja.BackColor = System.Drawing.SystemColors.Window
        Me.txtVrstaRegulatorja.CheckInput = True
        Me.txtVrstaRegulatorja.Enabled = False
        Me.txtVrstaRegulatorja.ErrorMessage = ""
        Me.txtVrstaRegulatorja.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtVrstaRegulatorja.InputFormat = BravoLor.cTextBox.eInputFormat.Niz
        Me.txtVrstaRegulatorja.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtVrstaRegulatorja.Location = New System.Drawing.Point(172, 4)
        Me.txtVrstaRegulatorja.MaxLength = 50
        Me.txtVrstaRegulatorja.MyBackColor = System.Drawing.Color.White
        Me.txtVrstaRegulatorja.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtVrstaRegulatorja.MyReadOnly = True
        Me.txtVrstaRegulatorja.MyText = ""
        Me.txtVrstaRegulatorja.Name = "txtVrstaRegulatorja"
        Me.txtVrstaRegulatorja.SelectOnEnter = False
        Me.txtVrstaRegulatorja.Size = New System.Drawing.Size(344, 16)
        Me.txtVrstaRegulatorja.TabIndex = 81
        Me.txtVrstaRegulatorja.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'txtVrstaVentilatorja
        '
        Me.txtVrstaVentilatorja.BackColor = System.Drawing.SystemColors.Window
        Me.txtVrstaVentilatorja.CheckInput = True
        Me.txtVrstaVentilatorja.Enabled = False
        Me.txtVrstaVentilatorja.ErrorMessage = ""
        Me.txtVrstaVentilatorja.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtVrstaVentilatorja.InputFormat = BravoLor.cTextBox.eInputFormat.Niz
        Me.txtVrstaVentilatorja.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtVrstaVentilatorja.Location = New System.Drawing.Point(172, 28)
        Me.txtVrstaVentilatorja.MaxLength = 50
        Me.txtVrstaVentilatorja.MyBackColor = System.Drawing.Color.White
        Me.txtVrstaVentilatorja.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtVrstaVentilatorja.MyReadOnly = False
        Me.txtVrstaVentilatorja.MyText = ""
        Me.txtVrstaVentilatorja.Name = "txtVrstaVentilatorja"
        Me.txtVrstaVentilatorja.SelectOnEnter = False
        Me.txtVrstaVentilatorja.Size = New System.Drawing.Size(344, 16)
        Me.txtVrstaVentilatorja.TabIndex = 61
        Me.txtVrstaVentilatorja.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'cOgrevalaOnly_1
        '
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
        Me.gridInput.Location = New System.Drawing.Point(8, 108)
        Me.gridInput.Name = "gridInput"
        Me.gridInput.Rows.Count = 4
        Me.gridInput.Rows.DefaultSize = 20
        Me.gridInput.Rows.MaxSize = 30
        Me.gridInput.Rows.MinSize = 24
        Me.gridInput.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.gridInput.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Cell
        Me.gridInput.ShowButtons = C1.Win.C1FlexGrid.ShowButtonsEnum.Always
        Me.gridInput.ShowSortPosition = C1.Win.C1FlexGrid.ShowSortPositionEnum.None
        Me.gridInput.Size = New System.Drawing.Size(528, 253)
        Me.gridInput.StyleInfo = resources.GetString("gridInput.StyleInfo")
        Me.gridInput.TabIndex = 101
        '
        'cOgrevalaOnly_1
        '
        Me.Controls.Add(Me.pickNacinVgradnje)
        Me.Controls.Add(Me.txtNacinVgradnje)
        Me.Controls.Add(Me.lblNacinVgradnje)
        Me.Controls.Add(Me.gridInput)
        Me.Controls.Add(Me.pickRegulacija)
        Me.Controls.Add(Me.txtRegulacija)
        Me.Controls.Add(Me.pickVrstaRegulatorja)
        Me.Controls.Add(Me.txtVrstaRegulatorja)
        Me.Controls.Add(Me.lblVrsta)
        Me.Controls.Add(Me.pickVrstaVentilatorja)
        Me.Controls.Add(Me.lblRegulacija)
        Me.Controls.Add(Me.lblVrstaVentilatorja)
        Me.Controls.Add(Me.txtVrstaVentilatorja)
        Me.Name = "cOgrevalaOnly_1"
        Me.Padding = New System.Windows.Forms.Padding(8, 0, 8, 4)
        Me.Size = New System.Drawing.Size(544, 365)
        CType(Me.gridInput, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents txtVrstaVentilatorja As BravoLor.cTextBox
    Friend WithEvents lblVrstaVentilatorja As System.Windows.Forms.Label
    Friend WithEvents lblRegulacija As System.Windows.Forms.Label
    Friend WithEvents pickVrstaVentilatorja As Syncfusion.Windows.Forms.ButtonAdv
    Friend WithEvents lblVrsta As System.Windows.Forms.Label
    Friend WithEvents txtVrstaRegulatorja As BravoLor.cTextBox
    Friend WithEvents pickVrstaRegulatorja As Syncfusion.Windows.Forms.ButtonAdv
    Friend WithEvents txtRegulacija As BravoLor.cTextBox
    Friend WithEvents pickRegulacija As Syncfusion.Windows.Forms.ButtonAdv
    Friend WithEvents pickNacinVgradnje As Syncfusion.Windows.Forms.ButtonAdv
    Friend WithEvents txtNacinVgradnje As BravoLor.cTextBox
    Friend WithEvents lblNacinVgradnje As System.Windows.Forms.Label
    Friend WithEvents gridInput As C1.Win.C1FlexGrid.C1FlexGrid

End Class
