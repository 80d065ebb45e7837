<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class cOgrevalaOnly_2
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(cOgrevalaOnly_2))
        Me.lblRegulacija = New System.Windows.Forms.Label
        Me.lblVrsta = New System.Windows.Forms.Label
        Me.lblNacinVgradnje = New System.Windows.Forms.Label
        Me.pickNacinVgradnje = New Syncfusion.Windows.Forms.ButtonAdv
        Me.pickRegulacija = New Syncfusion.Windows.Forms.ButtonAdv
        Me.pickVrstaRegulatorja = New Syncfusion.Windows.Forms.ButtonAdv
        Me.txtNacinVgradnje = New cTextBox
        Me.txtRegulacija = New cTextBox
        Me.txtVrstaRegulatorja = New cTextBox
        Me.lblSistem = New System.Windows.Forms.Label
        Me.pickSistem = New Syncfusion.Windows.Forms.ButtonAdv
        Me.txtSistem = New cTextBox
        Me.gridInput = New C1.Win.C1FlexGrid.C1FlexGrid
        CType(Me.gridInput, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblRegulacija
        '
        Me.lblRegulacija.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblRegulacija.ForeColor = System.Drawing.Color.DimGray
        Me.lblRegulacija.Location = New System.Drawing.Point(7, 29)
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
        Me.lblNacinVgradnje.Location = New System.Drawing.Point(7, 55)
        Me.lblNacinVgradnje.Name = "lblNacinVgradnje"
        Me.lblNacinVgradnje.Size = New System.Drawing.Size(160, 16)
        Me.lblNacinVgradnje.TabIndex = 107
        Me.lblNacinVgradnje.Text = "Način vgradnje ogreval"
        Me.lblNacinVgradnje.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'pickNacinVgradnje
        '
        Me.pickNacinVgradnje.Appearance = Syncfusion.Windows.Forms.ButtonAppearance.Command
        Me.pickNacinVgradnje.BorderStyleAdv = Syncfusion.Windows.Forms.ButtonAdvBorderStyle.Default
        Me.pickNacinVgradnje.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.pickNacinVgradnje.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.pickNacinVgradnje.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.pickNacinVgradnje.Image = CType(resources.GetObject("pickNacinVgradnje.Image"), System.Drawing.Image)
        Me.pickNacinVgradnje.Location = New System.Drawing.Point(505, 53)
        Me.pickNacinVgradnje.Name = "pickNacinVgradnje"
        Me.pickNacinVgradnje.Size = New System.Drawing.Size(15, 15)
        Me.pickNacinVgradnje.TabIndex = 109
        Me.pickNacinVgradnje.UseVisualStyle = False
        Me.pickNacinVgradnje.Visible = False
        '
        'pickRegulacija
        '
        Me.pickRegulacija.Appearance = Syncfusion.Windows.Forms.ButtonAppearance.Command
        Me.pickRegulacija.BorderStyleAdv = Syncfusion.Windows.Forms.ButtonAdvBorderStyle.Default
        Me.pickRegulacija.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.pickRegulacija.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.pickRegulacija.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.pickRegulacija.Image = CType(resources.GetObject("pickRegulacija.Image"), System.Drawing.Image)
        Me.pickRegulacija.Location = New System.Drawing.Point(505, 27)
        Me.pickRegulacija.Name = "pickRegulacija"
        Me.pickRegulacija.Size = New System.Drawing.Size(15, 15)
        Me.pickRegulacija.TabIndex = 84
        Me.pickRegulacija.UseVisualStyle = False
        Me.pickRegulacija.Visible = False
        '
        'pickVrstaRegulatorja
        '
        Me.pickVrstaRegulatorja.Appearance = Syncfusion.Windows.Forms.ButtonAppearance.Command
        Me.pickVrstaRegulatorja.BorderStyleAdv = Syncfusion.Windows.Forms.ButtonAdvBorderStyle.Default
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
        'txtNacinVgradnje
        '
        Me.txtNacinVgradnje.BackColor = System.Drawing.SystemColors.Window
        Me.txtNacinVgradnje.CheckInput = True
        Me.txtNacinVgradnje.Enabled = False
        Me.txtNacinVgradnje.ErrorMessage = ""
        Me.txtNacinVgradnje.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtNacinVgradnje.InputFormat = BravoLor.cTextBox.eInputFormat.Niz
        Me.txtNacinVgradnje.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtNacinVgradnje.Location = New System.Drawing.Point(172, 55)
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
        Me.txtRegulacija.Location = New System.Drawing.Point(172, 29)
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
        'lblSistem
        '
        Me.lblSistem.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblSistem.ForeColor = System.Drawing.Color.DimGray
        Me.lblSistem.Location = New System.Drawing.Point(7, 79)
        Me.lblSistem.Name = "lblSistem"
        Me.lblSistem.Size = New System.Drawing.Size(160, 16)
        Me.lblSistem.TabIndex = 113
        Me.lblSistem.Text = "Sistem"
        Me.lblSistem.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'pickSistem
        '
        Me.pickSistem.Appearance = Syncfusion.Windows.Forms.ButtonAppearance.Command
        Me.pickSistem.BorderStyleAdv = Syncfusion.Windows.Forms.ButtonAdvBorderStyle.Default
        Me.pickSistem.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.pickSistem.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.pickSistem.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.pickSistem.Image = CType(resources.GetObject("pickSistem.Image"), System.Drawing.Image)
        Me.pickSistem.Location = New System.Drawing.Point(505, 77)
        Me.pickSistem.Name = "pickSistem"
        Me.pickSistem.Size = New System.Drawing.Size(15, 15)
        Me.pickSistem.TabIndex = 115
        Me.pickSistem.UseVisualStyle = False
        Me.pickSistem.Visible = False
        '
        'txtSistem
        '
        Me.txtSistem.BackColor = System.Drawing.SystemColors.Window
        Me.txtSistem.CheckInput = True
        Me.txtSistem.Enabled = False
        Me.txtSistem.ErrorMessage = ""
        Me.txtSistem.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtSistem.InputFormat = BravoLor.cTextBox.eInputFormat.Niz
        Me.txtSistem.LineColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.txtSistem.Location = New System.Drawing.Point(172, 79)
        Me.txtSistem.MaxLength = 50
        Me.txtSistem.MyBackColor = System.Drawing.Color.White
        Me.txtSistem.MyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSistem.MyReadOnly = True
        Me.txtSistem.MyText = ""
        Me.txtSistem.Name = "txtSistem"
        Me.txtSistem.SelectOnEnter = False
        Me.txtSistem.Size = New System.Drawing.Size(344, 16)
        Me.txtSistem.TabIndex = 114
        Me.txtSistem.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'cOgrevalaOnly_2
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
        Me.gridInput.Location = New System.Drawing.Point(8, 114)
        Me.gridInput.Name = "gridInput"
        Me.gridInput.Rows.Count = 3
        Me.gridInput.Rows.DefaultSize = 20
        Me.gridInput.Rows.MaxSize = 30
        Me.gridInput.Rows.MinSize = 24
        Me.gridInput.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.gridInput.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Cell
        Me.gridInput.ShowButtons = C1.Win.C1FlexGrid.ShowButtonsEnum.Always
        Me.gridInput.ShowSortPosition = C1.Win.C1FlexGrid.ShowSortPositionEnum.None
        Me.gridInput.Size = New System.Drawing.Size(528, 238)
        Me.gridInput.StyleInfo = resources.GetString("gridInput.StyleInfo")
        Me.gridInput.TabIndex = 101
        '
        'cOgrevalaOnly_2
        '
        Me.Controls.Add(Me.lblSistem)
        Me.Controls.Add(Me.pickSistem)
        Me.Controls.Add(Me.txtSistem)
        Me.Controls.Add(Me.pickNacinVgradnje)
        Me.Controls.Add(Me.txtNacinVgradnje)
        Me.Controls.Add(Me.lblNacinVgradnje)
        Me.Controls.Add(Me.gridInput)
        Me.Controls.Add(Me.pickRegulacija)
        Me.Controls.Add(Me.txtRegulacija)
        Me.Controls.Add(Me.pickVrstaRegulatorja)
        Me.Controls.Add(Me.txtVrstaRegulatorja)
        Me.Controls.Add(Me.lblVrsta)
        Me.Controls.Add(Me.lblRegulacija)
        Me.Name = "cOgrevalaOnly_2"
        Me.Padding = New System.Windows.Forms.Padding(8, 0, 8, 4)
        Me.Size = New System.Drawing.Size(544, 356)
        CType(Me.gridInput, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblRegulacija As System.Windows.Forms.Label
    Friend WithEvents lblVrsta As System.Windows.Forms.Label
    Friend WithEvents txtVrstaRegulatorja As cTextBox
    Friend WithEvents pickVrstaRegulatorja As Syncfusion.Windows.Forms.ButtonAdv
    Friend WithEvents txtRegulacija As cTextBox
    Friend WithEvents pickRegulacija As Syncfusion.Windows.Forms.ButtonAdv
    Friend WithEvents pickNacinVgradnje As Syncfusion.Windows.Forms.ButtonAdv
    Friend WithEvents txtNacinVgradnje As cTextBox
    Friend WithEvents lblNacinVgradnje As System.Windows.Forms.Label
    Friend WithEvents lblSistem As System.Windows.Forms.Label
    Friend WithEvents pickSistem As Syncfusion.Windows.Forms.ButtonAdv
    Friend WithEvents txtSistem As cTextBox
    Friend WithEvents gridInput As C1.Win.C1FlexGrid.C1FlexGrid
End Class
